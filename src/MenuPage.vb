' Declares instance state for a Windows Forms menu form: database connection and SQL strings,
' drawing objects and text measurements, plus a shared version constant.
Imports System.Security.Cryptography.X509Certificates
Imports System.Drawing.Drawing2D
Imports iTextSharp.text
Imports iTextSharp.text.pdf

Partial Public Class MenuPage
    Inherits System.Windows.Forms.Form

    Dim DBConnection As String
    Dim SQL As String

    Dim widthX As Single
    Dim g As System.Drawing.Graphics
    Dim xmlst As String

    Dim fo As System.Drawing.Font
    Dim strScroll As String
    Dim strwidth As SizeF
    Dim douX As Double
    ''' <summary>
    ''' Const members are implicitly Shared, so other code can read this value through the class
    ''' name without a form instance.
    ''' </summary>
    Public Const ToolVersion As String = "TOOL6.0"

End Class
