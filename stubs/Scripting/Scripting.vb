' Stand-in for the Scripting.FileSystemObject COM library (scrrun.dll), which Mono does not have.
' Only the members that ReturnForm52 calls, over System.IO.
Imports System.IO

Public Class FileSystemObject

    Public Function FolderExists(ByVal FolderSpec As String) As Boolean
        Return Directory.Exists(FolderSpec)
    End Function

    ' Like the COM library, creating a folder that already exists is an error.
    Public Sub CreateFolder(ByVal Path As String)
        If Directory.Exists(Path) Then Throw New IOException("File already exists: " & Path)
        Directory.CreateDirectory(Path)
    End Sub

    ' Without Overwrite an existing file is an error, as in the COM library.
    Public Function CreateTextFile(ByVal FileName As String, Optional ByVal Overwrite As Boolean = True) As TextStream
        If Not Overwrite AndAlso File.Exists(FileName) Then Throw New IOException("File already exists: " & FileName)
        Return New TextStream(New StreamWriter(FileName, False))
    End Function
End Class

Public Class TextStream
    Private ReadOnly Writer As StreamWriter

    Friend Sub New(ByVal Writer As StreamWriter)
        Me.Writer = Writer
        Me.Writer.NewLine = vbCrLf
    End Sub

    Public Sub WriteLine(Optional ByVal Text As String = "")
        Writer.WriteLine(Text)
    End Sub

    Public Sub Close()
        Writer.Close()
    End Sub
End Class
