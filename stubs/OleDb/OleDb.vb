' Stand-in for the Microsoft ACE Excel OLE DB provider behind System.Data.OleDb, which Mono does
' not implement. Compiled into ReturnForm52 where the OS isn't Windows; only the members that the
' program calls. It reads .xlsx workbooks through ExcelDataReader and answers the one query form
' the program sends, SELECT [TOP n] * FROM [Sheet$], with cells as text (IMEX=1), empty cells as
' DBNull and, with HDR=NO, columns named F1..Fn.
Imports System.Globalization
Imports System.IO
Imports System.Text.RegularExpressions
Imports ExcelDataReader

Namespace Global.System.Data.OleDb

    Public Class OleDbConnection
        Public Property ConnectionString As String = String.Empty
        Friend IsOpen As Boolean

        Friend ReadOnly Property DataSource As String
            Get
                Return Regex.Match(ConnectionString, "Data Source=([^;]*)", RegexOptions.IgnoreCase).Groups(1).Value.Trim()
            End Get
        End Property

        Friend ReadOnly Property HasHeaders As Boolean
            Get
                Return Not Regex.IsMatch(ConnectionString, "HDR\s*=\s*NO", RegexOptions.IgnoreCase)
            End Get
        End Property

        ''' <summary>
        ''' Only checks that the Data Source file exists; Provider and Extended Properties go
        ''' unchecked, and a second Open is allowed, where System.Data.OleDb throws
        ''' InvalidOperationException on an already open connection.
        ''' </summary>
        Public Sub Open()
            If Not File.Exists(DataSource) Then Throw New OleDbException("The Microsoft Access database engine could not find the object '" & DataSource & "'.")
            IsOpen = True
        End Sub

        Public Sub Close()
            IsOpen = False
        End Sub
    End Class

    ''' <summary>
    ''' Derives from Exception, unlike System.Data.OleDb's OleDbException, which derives from
    ''' DbException, so a catch of DbException misses it here.
    ''' </summary>
    Public Class OleDbException
        Inherits Exception

        Public Sub New(ByVal Message As String)
            MyBase.New(Message)
        End Sub
    End Class

    Public Class OleDbCommand
        Public Property CommandText As String
        Public Property Connection As OleDbConnection

        Public Sub New()
        End Sub

        Public Sub New(ByVal CommandText As String, ByVal Connection As OleDbConnection)
            Me.CommandText = CommandText
            Me.Connection = Connection
        End Sub
    End Class

    Public Class OleDbDataAdapter
        Public Property SelectCommand As OleDbCommand

        Public Function Fill(ByVal DataSet As DataSet, ByVal SrcTable As String) As Integer
            Dim Conn As OleDbConnection = SelectCommand.Connection
            ' Fill throws on a closed connection here, whereas DbDataAdapter.Fill opens a closed
            ' connection itself and closes it again afterwards.
            If Conn Is Nothing OrElse Not Conn.IsOpen Then Throw New InvalidOperationException("Fill: the connection is not open.")
            Dim Query As Match = Regex.Match(If(SelectCommand.CommandText, ""), "^\s*SELECT\s+(?:TOP\s+(\d+)\s+)?\*\s+FROM\s+\[([^\]]+)\$\]\s*$", RegexOptions.IgnoreCase)
            If Not Query.Success Then Throw New OleDbException("Syntax error in query: " & SelectCommand.CommandText)
            Dim Top As Integer = If(Query.Groups(1).Success, CInt(Query.Groups(1).Value), Integer.MaxValue)
            Dim Table As DataTable = If(DataSet.Tables.Contains(SrcTable), DataSet.Tables(SrcTable), DataSet.Tables.Add(SrcTable))
            Dim Added As Integer = 0
            Using Stream As FileStream = File.Open(Conn.DataSource, FileMode.Open, FileAccess.Read, FileShare.ReadWrite), Reader As IExcelDataReader = ExcelReaderFactory.CreateReader(Stream)
                Do
                    If String.Equals(Reader.Name, Query.Groups(2).Value, StringComparison.OrdinalIgnoreCase) Then
                        Dim Rows As New List(Of Object())
                        While Reader.Read()
                            Dim Cells(Reader.FieldCount - 1) As Object
                            For i As Integer = 0 To Reader.FieldCount - 1
                                Dim Value As Object = Reader.GetValue(i)
                                Dim Text As String = If(Value Is Nothing, "", Convert.ToString(Value, CultureInfo.InvariantCulture))
                                Cells(i) = If(Text = "", DBNull.Value, Text)
                            Next
                            Rows.Add(Cells)
                        End While
                        ' Trailing rows with no value at all lie outside the sheet's used range.
                        While Rows.Count > 0 AndAlso Array.TrueForAll(Rows(Rows.Count - 1), Function(c) c Is DBNull.Value)
                            Rows.RemoveAt(Rows.Count - 1)
                        End While
                        Dim Width As Integer = If(Rows.Count = 0, 0, Rows.Max(Function(r) r.Length))
                        For i As Integer = Table.Columns.Count To Width - 1
                            Dim Name As String = "F" & (i + 1)
                            If Conn.HasHeaders AndAlso Rows.Count > 0 AndAlso i < Rows(0).Length AndAlso Not Rows(0)(i) Is DBNull.Value Then Name = CStr(Rows(0)(i))
                            If Table.Columns.Contains(Name) Then Name = "F" & (i + 1)
                            Table.Columns.Add(Name, GetType(String))
                        Next
                        For r As Integer = If(Conn.HasHeaders, 1, 0) To Rows.Count - 1
                            If Added >= Top Then Exit For
                            Dim Row As DataRow = Table.NewRow()
                            For i As Integer = 0 To Rows(r).Length - 1
                                Row(i) = Rows(r)(i)
                            Next
                            Table.Rows.Add(Row)
                            Added += 1
                        Next
                        Return Added
                    End If
                Loop While Reader.NextResult()
            End Using
            Throw New OleDbException("The Microsoft Access database engine could not find the object '" & Query.Groups(2).Value & "$'.")
        End Function
    End Class

End Namespace
