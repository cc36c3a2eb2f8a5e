' Holds the menu form's constructor and disposal, plus fields for an OLE DB connection, command,
' adapter and table and helper objects for the rest of the class.
Imports System.Data
Imports System.Data.OleDb

Partial Public Class MenuPage
    Inherits System.Windows.Forms.Form

    Dim Conn As New OleDbConnection
    Dim Comm As New OleDbCommand
    Dim da As New OleDbDataAdapter
    Dim dt As New DataTable
    Dim SqlDataFunctions As New DataFunctions
    Dim FileUploadRef As New FileUpload.UploadXMLFile_Form52
    Dim str As String = String.Empty
    Dim heightY As Single = 0.0F
    Dim IsValid As Boolean = False

    Public Sub New()
        InitializeComponent()
    End Sub

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            ' Kept in Finally so the base form is still disposed even if releasing components
            ' throws.
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Required by the Windows Form Designer

End Class
