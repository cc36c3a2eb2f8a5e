Imports System.Data.OleDb

''' <summary>
''' Reads one worksheet of the workbook through the ACE provider. The first line of the sheet gives
''' the column names (HDR=YES), and the table comes back under the name the caller passes.
''' </summary>
Public Class DataFunctions

    Public Function LoadData(ByVal file As String, ByVal Sql As String, ByVal TableName As String) As DataTable
        Dim oconn As OleDbConnection = New OleDbConnection
        Dim oda As OleDbDataAdapter = New OleDbDataAdapter
        Dim dtst As New DataSet
        oconn.ConnectionString = "Provider=Microsoft.ACE.OLEDB.12.0;Data Source=" & file & ";Extended Properties=""Excel 12.0 Xml;MaxScanRows=0;HDR=YES;IMEX=1;"";Persist Security Info=False"
        oconn.Open()
        oda.SelectCommand = New OleDbCommand(Sql, oconn)
        oda.Fill(dtst, TableName)
        oconn.Close()
        LoadData = dtst.Tables(TableName)
    End Function

End Class
