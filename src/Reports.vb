Imports System.IO
Imports iTextSharp.text
Imports iTextSharp.text.pdf

''' <summary>
''' Writes the service's report data to a PDF on the user's Desktop, named after the receipt.
''' </summary>
Public Class Reports

    ''' <summary>
    ''' ReportData must hold a table named "Data": its column names become the grid's bold heading
    ''' row and each of its rows one grid line, under the receipt number and FCID headings.
    ''' </summary>
    Public Sub FC_PrintAckReceipt(ByVal ReportData As DataSet, ByVal ReceiptNo As String, ByVal FCID As String)
        Dim Desktop As String = Environment.GetFolderPath(Environment.SpecialFolder.Desktop)
        Directory.CreateDirectory(Desktop)
        ' FileMode.Create below overwrites an earlier PDF for the same receipt number instead of
        ' failing.
        Dim FileName As String = Path.Combine(Desktop, "Form52_" & ReceiptNo & ".pdf")
        Dim Data As DataTable = ReportData.Tables("Data")
        Dim Doc As New Document(PageSize.A4.Rotate())
        Using Output As New FileStream(FileName, FileMode.Create)
            PdfWriter.GetInstance(Doc, Output)
            Doc.Open()
            Doc.Add(New Paragraph("Return Form-52 : Acknowledgement Receipt", FontFactory.GetFont(FontFactory.HELVETICA_BOLD, 14.0F)))
            Doc.Add(New Paragraph("Receipt Number : " & ReceiptNo))
            Doc.Add(New Paragraph("FC ID : " & FCID))
            Doc.Add(New Paragraph(" "))
            ' PdfPTable wraps to a new row after Columns.Count cells, so the headings and each
            ' row's ItemArray, one value per column, line up.
            Dim Grid As New PdfPTable(Data.Columns.Count)
            Grid.WidthPercentage = 100
            For Each Column As DataColumn In Data.Columns
                Grid.AddCell(New Phrase(Column.ColumnName, FontFactory.GetFont(FontFactory.HELVETICA_BOLD, 8.0F)))
            Next
            For Each Row As DataRow In Data.Rows
                For Each Item As Object In Row.ItemArray
                    ' A DBNull value prints as an empty cell, since its ToString gives an empty
                    ' string.
                    Grid.AddCell(New Phrase(Item.ToString, FontFactory.GetFont(FontFactory.HELVETICA, 8.0F)))
                Next
            Next
            Doc.Add(Grid)
            Doc.Close()
        End Using
    End Sub

End Class
