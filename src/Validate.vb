Imports System.Data.OleDb
Imports System.Web.Services.Protocols
Imports System.IO
Imports System.Net.Mail
Imports System.Collections.Generic
Imports System.Data.SqlClient
Imports Ionic.Zip
Imports System.Security.Cryptography

''' <summary>
''' Module members are shared by every caller, so the streams, paths and error lists below always
''' hold the state of the last sheet processed; calls that write files have to run one at a time.
''' </summary>
Module Validate

#Region " Variables Declaration "

    ''' <summary>
    ''' Return buffer shared by every Func* validator: each one resets it to an empty string on
    ''' entry, appends one line per broken rule (each ending in vbCrLf) and returns it, so a result
    ''' must be used before the next validator call overwrites it.
    ''' </summary>
    Dim FuncError As String
    ''' <summary>
    ''' Messages for the cell being checked. The check loops clear it before each cell and append
    ''' the result of every validator that applies, and a non-empty value marks the cell as failed.
    ''' </summary>
    Dim ErrorMessage As String
    ''' <summary>
    ''' Receives the zero-padded form of a 10-character TIN inside FuncTin and FuncSTin, in the case
    ''' where that is why the length test did not match.
    ''' </summary>
    Dim ExcelValue As String
#End Region

#Region "Declarations For Main Form"
    ''' <summary>
    ''' RowErrMain and ColErrMain are parallel lists: the entry at index i in each gives the
    ''' zero-based DataTable row and column of one failing cell, so they are always added to
    ''' together. A row with several failing cells appears once per cell. This module adds entries
    ''' but does not remove them, so results from earlier runs stay unless a caller clears the
    ''' lists.
    ''' </summary>
    Public RowErrMain As New ArrayList
    Public ColErrMain As New ArrayList
#End Region

#Region "Declarations For Annexure 1 Sheet"
    ''' <summary>
    ''' Same parallel row/column layout for the sheet tag Annexure_1, filled by CheckValues and
    ''' CheckGridValues.
    ''' </summary>
    Public RowErrAnnx1 As New ArrayList
    Public ColErrAnnx1 As New ArrayList
#End Region

#Region "Declarations For Annexure 2 Sheet"
    Public RowErrAnnx2 As New ArrayList
    Public ColErrAnnx2 As New ArrayList
#End Region

#Region "Declarations For Annexure 3 Sheet"
    Public RowErrAnnx3 As New ArrayList
    Public ColErrAnnx3 As New ArrayList
#End Region

#Region "Declarations For Annexure 4 Sheet"
    Public RowErrAnnx4 As New ArrayList
    Public ColErrAnnx4 As New ArrayList
#End Region

#Region "Declarations For Annexure 5 Sheet"
    Public RowErrAnnx5 As New ArrayList
    Public ColErrAnnx5 As New ArrayList
#End Region

#Region "Declarations For Annexure 5a Sheet"
    Public RowErrAnnx5a As New ArrayList
    Public ColErrAnnx5a As New ArrayList
#End Region

#Region "Declarations For Annexure 6 Sheet"
    Public RowErrAnnx6 As New ArrayList
    Public ColErrAnnx6 As New ArrayList
#End Region

#Region "Declarations For Annexure 7 Sheet"
    Public RowErrAnnx7 As New ArrayList
    Public ColErrAnnx7 As New ArrayList
#End Region

#Region "Declarations For Annexure 8a Sheet"
    Public RowErrAnnx8a As New ArrayList
    Public ColErrAnnx8a As New ArrayList
#End Region

#Region "Declarations For Annexure 8b Sheet"
    Public RowErrAnnx8b As New ArrayList
    Public ColErrAnnx8b As New ArrayList
#End Region

#Region "Declarations For Annexure 8c Sheet"
    Public RowErrAnnx8c As New ArrayList
    Public ColErrAnnx8c As New ArrayList
#End Region

#Region "Declarations For Annexure 8d Sheet"
    ''' <summary>
    ''' Also filled by ChkAnnx8d, which stores the field's row index and a fixed column 1, the
    ''' column its values are read from.
    ''' </summary>
    Public RowErrAnnx8d As New ArrayList
    Public ColErrAnnx8d As New ArrayList
#End Region

#Region "Declarations For Annexure A Sheet"
    ''' <summary>
    ''' Selected by the lower-case tag "Annexure_a"; the lists for B to E below use the same casing
    ''' in their tags.
    ''' </summary>
    Public RowErrAnnxA As New ArrayList
    Public ColErrAnnxA As New ArrayList
#End Region

#Region "Declarations For Annexure B Sheet"
    Public RowErrAnnxB As New ArrayList
    Public ColErrAnnxB As New ArrayList
#End Region

#Region "Declarations For Annexure C Sheet"
    Public RowErrAnnxC As New ArrayList
    Public ColErrAnnxC As New ArrayList
#End Region

#Region "Declarations For Annexure D Sheet"
    Public RowErrAnnxD As New ArrayList
    Public ColErrAnnxD As New ArrayList
#End Region

#Region "Declarations For Annexure E Sheet"
    Public RowErrAnnxE As New ArrayList
    Public ColErrAnnxE As New ArrayList
#End Region

#Region "Declarations For Comm Agent Sheet"
    ''' <summary>
    ''' Filled for the tag CommAgent by the two grid check methods.
    ''' </summary>
    Public RowErrCommAgent As New ArrayList
    Public ColErrCommAgent As New ArrayList
#End Region

#Region "Declarations For Branch Detail Sheet"
    ''' <summary>
    ''' Filled for the tag Branch_Detail, whose files are named Form52Branch_Detail.txt and
    ''' Form52BranchDetail.xml.
    ''' </summary>
    Public RowErrBranchDetail As New ArrayList
    Public ColErrBranchDetail As New ArrayList
#End Region

    ''' <summary>
    ''' Dealer TIN of the sheet being checked, taken from the first data row (or from the TIN field
    ''' of the main form) before its cells are validated. FuncTin requires a field named "Dealer
    ''' TIN" to equal it, and FuncSTin requires a seller TIN to differ from it. A 10-character value
    ''' not starting with "0" is stored with a leading zero, e.g. "1234567890" becomes
    ''' "01234567890".
    ''' </summary>
    Public TinGlobal As String
    ''' <summary>
    ''' Assessment year of the sheet being checked, read alongside TinGlobal; FuncYear rejects any
    ''' year cell that differs from it.
    ''' </summary>
    Public YearGlobal As String
    Public PeriodGlobal As String
    Public MonthGlobal As String
    Public QuarterGlobal As String
    ''' <summary>
    ''' Lookup data for ChkCommCode: column 0 of Tables(0) holds the valid commodity codes. It has
    ''' to be loaded before a sheet with a CommCode column is checked, because Tables(0) is read
    ''' without a count check.
    ''' </summary>
    Public DSXML As New DataSet

#Region " Check Values and Generate XML's "

    Public Filename As String
    Public XMLFileName1 As String
    Public XMLFileName2 As String
    Public path1 As String
    Public ZIPXMLName As String
    ''' <summary>
    ''' Scripting runtime object that creates the XML and error files. Every check method sets it to
    ''' Nothing once its files are written, so it must be assigned again before the next check call.
    ''' </summary>
    Public fso1 As Scripting.FileSystemObject
    ''' <summary>
    ''' Output stream of the XML file currently being written. GenerateXML, OpenRootTag and
    ''' CloseRootTag write to whichever file the last check method opened.
    ''' </summary>
    Public XMLFile As Scripting.TextStream
    ''' <summary>
    ''' Error text stream. A heading line and the messages for each failing row go here, and the
    ''' file is deleted again when the sheet has no errors.
    ''' </summary>
    Private ErrorFile As Scripting.TextStream
    Public FolderCHK As String
    Public XMLFolderPath As String
    Public ProcessCount As Integer
    Public ChkInstance As Boolean
    Public DIRName As String
    ''' <summary>
    ''' Full path of the current error file, kept so it can be deleted after a clean pass.
    ''' </summary>
    Private ErrorFilePath As String
    ''' <summary>
    ''' Full path of the current XML file, kept so it can be deleted after a failed pass or handed
    ''' to CreateZipFile after a clean one.
    ''' </summary>
    Private XmlFilePath As String

    ''' <summary>
    ''' Validates a sheet that holds one record per DataTable row. ColumnType, ColumnLength,
    ''' ColumnName and ColumnXmlTag are parallel lists with one entry per column, and
    ''' ColumnType.Count sets how many DataTable columns are read, so the table needs at least that
    ''' many. Returns True after deleting the error file and zipping the XML when no cell fails, and
    ''' False after deleting the XML when any cell fails.
    ''' </summary>
    Public Function CheckValues(ByVal DTab As DataTable, ByVal ColumnType As ArrayList, ByVal ColumnLength As ArrayList, _
                          ByVal ColumnName As ArrayList, ByVal ColumnXmlTag As ArrayList, ByVal XMLRootTag As String, _
                          ByVal DirectoryName As String) As Boolean
        Dim RowError As Boolean
        Dim blnFlag As Boolean = False
        Dim RowNumber As Integer
        Dim RowValue As String
        Dim ColNumber As Integer

        ' An empty table skips all file work, and the function result then keeps the Boolean
        ' default False.
        If DTab.Rows.Count > 0 Then

            ' XMLRootTag picks the file pair and the error lists, and is also written as the XML
            ' root element, so it has to be one of the sheet names listed here. CreateTextFile
            ' with True overwrites files left from a previous run.
            Select Case XMLRootTag

                Case "Main_Form"
                    ErrorFilePath = DirectoryName & "\Form52Errors\Form52Main_Form.txt"
                    XmlFilePath = DirectoryName & "\XML\Form52MainForm.xml"
                    XMLFile = fso1.CreateTextFile(XmlFilePath, True)
                    ErrorFile = fso1.CreateTextFile(ErrorFilePath, True)

                Case "Annexure_1"
                    ErrorFilePath = DirectoryName & "\Form52Errors\Form52Annexure_1.txt"
                    XmlFilePath = DirectoryName & "\XML\Form52Annexure1.xml"
                    XMLFile = fso1.CreateTextFile(XmlFilePath, True)
                    ErrorFile = fso1.CreateTextFile(ErrorFilePath, True)

                Case "Annexure_2"
                    ErrorFilePath = DirectoryName & "\Form52Errors\Form52Annexure_2.txt"
                    XmlFilePath = DirectoryName & "\XML\Form52Annexure2.xml"
                    XMLFile = fso1.CreateTextFile(XmlFilePath, True)
                    ErrorFile = fso1.CreateTextFile(ErrorFilePath, True)

                Case "Annexure_3"
                    ErrorFilePath = DirectoryName & "\Form52Errors\Form52Annexure_3.txt"
                    XmlFilePath = DirectoryName & "\XML\Form52Annexure3.xml"
                    XMLFile = fso1.CreateTextFile(XmlFilePath, True)
                    ErrorFile = fso1.CreateTextFile(ErrorFilePath, True)

                Case "Annexure_4"
                    ErrorFilePath = DirectoryName & "\Form52Errors\Form52Annexure_4.txt"
                    XmlFilePath = DirectoryName & "\XML\Form52Annexure4.xml"
                    XMLFile = fso1.CreateTextFile(XmlFilePath, True)
                    ErrorFile = fso1.CreateTextFile(ErrorFilePath, True)

                Case "Annexure_5"
                    ErrorFilePath = DirectoryName & "\Form52Errors\Form52Annexure_5.txt"
                    XmlFilePath = DirectoryName & "\XML\Form52Annexure5.xml"
                    XMLFile = fso1.CreateTextFile(XmlFilePath, True)
                    ErrorFile = fso1.CreateTextFile(ErrorFilePath, True)

                Case "Annexure_5a"
                    ErrorFilePath = DirectoryName & "\Form52Errors\Form52Annexure_5a.txt"
                    XmlFilePath = DirectoryName & "\XML\Form52Annexure5a.xml"
                    XMLFile = fso1.CreateTextFile(XmlFilePath, True)
                    ErrorFile = fso1.CreateTextFile(ErrorFilePath, True)

                Case "Annexure_6"
                    ErrorFilePath = DirectoryName & "\Form52Errors\Form52Annexure_6.txt"
                    XmlFilePath = DirectoryName & "\XML\Form52Annexure6.xml"
                    XMLFile = fso1.CreateTextFile(XmlFilePath, True)
                    ErrorFile = fso1.CreateTextFile(ErrorFilePath, True)

                Case "Annexure_7"
                    ErrorFilePath = DirectoryName & "\Form52Errors\Form52Annexure_7.txt"
                    XmlFilePath = DirectoryName & "\XML\Form52Annexure7.xml"
                    XMLFile = fso1.CreateTextFile(XmlFilePath, True)
                    ErrorFile = fso1.CreateTextFile(ErrorFilePath, True)

                Case "Annexure_8a"
                    ErrorFilePath = DirectoryName & "\Form52Errors\Form52Annexure_8a.txt"
                    XmlFilePath = DirectoryName & "\XML\Form52Annexure8a.xml"
                    XMLFile = fso1.CreateTextFile(XmlFilePath, True)
                    ErrorFile = fso1.CreateTextFile(ErrorFilePath, True)

                Case "Annexure_8b"
                    ErrorFilePath = DirectoryName & "\Form52Errors\Form52Annexure_8b.txt"
                    XmlFilePath = DirectoryName & "\XML\Form52Annexure8b.xml"
                    XMLFile = fso1.CreateTextFile(XmlFilePath, True)
                    ErrorFile = fso1.CreateTextFile(ErrorFilePath, True)

                Case "Annexure_8c"
                    ErrorFilePath = DirectoryName & "\Form52Errors\Form52Annexure_8c.txt"
                    XmlFilePath = DirectoryName & "\XML\Form52Annexure8c.xml"
                    XMLFile = fso1.CreateTextFile(XmlFilePath, True)
                    ErrorFile = fso1.CreateTextFile(ErrorFilePath, True)

                Case "Annexure_8d"
                    ErrorFilePath = DirectoryName & "\Form52Errors\Form52Annexure_8d.txt"
                    XmlFilePath = DirectoryName & "\XML\Form52Annexure8d.xml"
                    XMLFile = fso1.CreateTextFile(XmlFilePath, True)
                    ErrorFile = fso1.CreateTextFile(ErrorFilePath, True)

                Case "Annexure_a"
                    ErrorFilePath = DirectoryName & "\Form52Errors\Form52Annexure_A.txt"
                    XmlFilePath = DirectoryName & "\XML\Form52AnnexureA.xml"
                    XMLFile = fso1.CreateTextFile(XmlFilePath, True)
                    ErrorFile = fso1.CreateTextFile(ErrorFilePath, True)

                Case "Annexure_b"
                    ErrorFilePath = DirectoryName & "\Form52Errors\Form52Annexure_B.txt"
                    XmlFilePath = DirectoryName & "\XML\Form52AnnexureB.xml"
                    XMLFile = fso1.CreateTextFile(XmlFilePath, True)
                    ErrorFile = fso1.CreateTextFile(ErrorFilePath, True)

                Case "Annexure_c"
                    ErrorFilePath = DirectoryName & "\Form52Errors\Form52Annexure_C.txt"
                    XmlFilePath = DirectoryName & "\XML\Form52AnnexureC.xml"
                    XMLFile = fso1.CreateTextFile(XmlFilePath, True)
                    ErrorFile = fso1.CreateTextFile(ErrorFilePath, True)

                Case "Annexure_d"
                    ErrorFilePath = DirectoryName & "\Form52Errors\Form52Annexure_D.txt"
                    XmlFilePath = DirectoryName & "\XML\Form52AnnexureD.xml"
                    XMLFile = fso1.CreateTextFile(XmlFilePath, True)
                    ErrorFile = fso1.CreateTextFile(ErrorFilePath, True)

                Case "Annexure_e"
                    ErrorFilePath = DirectoryName & "\Form52Errors\Form52Annexure_E.txt"
                    XmlFilePath = DirectoryName & "\XML\Form52AnnexureE.xml"
                    XMLFile = fso1.CreateTextFile(XmlFilePath, True)
                    ErrorFile = fso1.CreateTextFile(ErrorFilePath, True)

                Case "CommAgent"
                    ErrorFilePath = DirectoryName & "\Form52Errors\Form52CommAgent.txt"
                    XmlFilePath = DirectoryName & "\XML\Form52CommAgent.xml"
                    XMLFile = fso1.CreateTextFile(XmlFilePath, True)
                    ErrorFile = fso1.CreateTextFile(ErrorFilePath, True)

                Case "Branch_Detail"
                    ErrorFilePath = DirectoryName & "\Form52Errors\Form52Branch_Detail.txt"
                    XmlFilePath = DirectoryName & "\XML\Form52BranchDetail.xml"
                    XMLFile = fso1.CreateTextFile(XmlFilePath, True)
                    ErrorFile = fso1.CreateTextFile(ErrorFilePath, True)

            End Select

            ' The XML is built as plain text lines, so element names come straight from XMLRootTag
            ' and ColumnXmlTag without any checking.
            XMLFile.WriteLine("<?xml version='1.0'?>")
            XMLFile.WriteLine("<" & XMLRootTag & ">")


            ' Every row becomes one <Record> element whatever its errors, because the XML is only
            ' kept when the whole sheet passes.
            For RowNumber = 0 To DTab.Rows.Count - 1

                ' Reset per row so the "Errors in Line Number" heading is written once per failing
                ' row, just before its first message.
                RowError = False
                XMLFile.WriteLine("<Record>")

                For ColNumber = 0 To ColumnType.Count - 1

                    RowValue = String.Empty

                    ErrorMessage = String.Empty

                    ' On the first row, TinGlobal and YearGlobal are read again from columns 0 and
                    ' 1 at every column step. They therefore hold the first row's values before
                    ' its column 0 TIN and column 1 year are validated, and later rows are checked
                    ' against those same values.
                    If RowNumber = 0 Then
                        TinGlobal = Trim(IIf(IsDBNull(DTab.Rows(0).Item(0)), "", DTab.Rows(0).Item(0)))
                        YearGlobal = Trim(IIf(IsDBNull(DTab.Rows(0).Item(1)), "", DTab.Rows(0).Item(1)))
                        ' Restores a leading zero that a numeric spreadsheet cell drops. Only a
                        ' 10-character value not starting with "0" is padded, so "1234567890"
                        ' becomes "01234567890", while "123456789" and "0123456789" are left as
                        ' they are.
                        If Mid(TinGlobal, 1, 1) <> "0" And Len(TinGlobal) = 10 Then
                            TinGlobal = "0" & TinGlobal
                        End If
                    End If

                    ' DBNull cells become an empty string so the blank checks in the validators
                    ' catch them, and surrounding spaces are trimmed before both validation and
                    ' XML output.
                    RowValue = Trim(IIf(IsDBNull(DTab.Rows(RowNumber).Item(ColNumber)), "", DTab.Rows(RowNumber).Item(ColNumber)))
                    ' Seller TINs are padded by the same rule as the dealer TIN, so FuncSTin
                    ' compares like with like against the padded TinGlobal.
                    If (ColumnType(ColNumber) = "TIN" Or ColumnType(ColNumber) = "STin") Then
                        If Mid(RowValue, 1, 1) <> "0" And Len(RowValue) = 10 Then
                            RowValue = "0" & RowValue
                        End If
                    End If
                    ' Each type string is tested on its own, so a column whose type matches none
                    ' of these tests is written to the XML without validation.
                    If ColumnType(ColNumber) = "TIN" Then
                        ErrorMessage = ErrorMessage & FuncTin(RowValue, ColumnLength(ColNumber), ColumnName(ColNumber))
                    End If
                    If ColumnType(ColNumber) = "AYear" Then
                        ErrorMessage = ErrorMessage & FuncYear(RowValue, ColumnLength(ColNumber), ColumnName(ColNumber))
                    End If
                    ' Single-digit day and month parts are zero-padded so FuncDate's fixed
                    ' positions line up: "5/7/2010" becomes "05/07/2010". Only a value that splits
                    ' into exactly three parts on "/" is rebuilt, and the rebuilt value is also
                    ' what goes into the XML. A value like "5-7-2010" is not padded here, since
                    ' FuncDate changes "-" to "/" only in its own copy.
                    If ColumnType(ColNumber) = "Date" Then
                        If Not String.IsNullOrEmpty(RowValue) Then
                            Dim strAry() As String = Split(RowValue, "/")
                            If strAry.Length = 3 Then
                                If Len(strAry(0)) = 1 Then
                                    strAry(0) = "0" & strAry(0)
                                End If
                                If Len(strAry(1)) = 1 Then
                                    strAry(1) = "0" & strAry(1)
                                End If
                                RowValue = strAry(0) & "/" & strAry(1) & "/" & strAry(2)
                            End If
                        End If
                        ErrorMessage = ErrorMessage & FuncDate(RowValue, ColumnLength(ColNumber), ColumnName(ColNumber))
                    End If
                    If ColumnType(ColNumber) = "Char" Then
                        ErrorMessage = ErrorMessage & FuncCharChk(RowValue, ColumnLength(ColNumber), ColumnName(ColNumber))
                    End If
                    If ColumnType(ColNumber) = "Number" Then
                        ErrorMessage = ErrorMessage & FuncNumericChkWithMaxLen(RowValue, ColumnLength(ColNumber), ColumnName(ColNumber))
                    End If
                    If ColumnType(ColNumber) = "NegNumber" Then
                        ErrorMessage = ErrorMessage & FuncWithNegValues(RowValue, ColumnLength(ColNumber), ColumnName(ColNumber))
                    End If
                    If ColumnType(ColNumber) = "NumberWithFixLen" Then
                        ErrorMessage = ErrorMessage & FuncNumericChkWithFixLen(RowValue, ColumnLength(ColNumber), ColumnName(ColNumber))
                    End If
                    If ColumnType(ColNumber) = "SaleOrPurchase" Then
                        ErrorMessage = ErrorMessage & FuncSaleOrPurchase(RowValue, ColumnLength(ColNumber), ColumnName(ColNumber))
                    End If
                    If ColumnType(ColNumber) = "VatOrNonVat" Then
                        ErrorMessage = ErrorMessage & FuncVatOrNonVat(RowValue, ColumnLength(ColNumber), ColumnName(ColNumber))
                    End If
                    If ColumnType(ColNumber) = "CommCode" Then
                        ErrorMessage = ErrorMessage & FuncCommCode(RowValue, ColumnLength(ColNumber), ColumnName(ColNumber))
                    End If
                    If ColumnType(ColNumber) = "Type" Then
                        ErrorMessage = ErrorMessage & FuncType(RowValue, ColumnLength(ColNumber), ColumnName(ColNumber))
                    End If
                    If ColumnType(ColNumber) = "STin" Then
                        ErrorMessage = ErrorMessage & FuncSTin(RowValue, ColumnLength(ColNumber), ColumnName(ColNumber))
                    End If
                    If ColumnType(ColNumber) = "EXUPTin" Then
                        ErrorMessage = ErrorMessage & FuncEXUPTin(RowValue, ColumnLength(ColNumber), ColumnName(ColNumber))
                    End If

                    ' A column with an empty name is still validated but left out of the XML.
                    ' SecurityElement.Escape turns characters such as <, >, & and quotes into XML
                    ' entities, so cell text cannot break the markup.
                    If Not ColumnName(ColNumber) = String.Empty Then
                        XMLFile.WriteLine("<" & ColumnXmlTag(ColNumber) & ">" & System.Security.SecurityElement.Escape(RowValue) & "</" & ColumnXmlTag(ColNumber) & ">")
                    End If


                    If Not String.IsNullOrEmpty(ErrorMessage) Then
                        If Not RowError Then
                            ErrorFile.WriteLine("Errors in Line Number : " & RowNumber + 2 & vbCrLf)
                            RowError = True
                        End If
                        ErrorFile.WriteLine("   " & ErrorMessage)
                        ' One failing cell fails the whole sheet, but the loops continue so the
                        ' error file lists every problem in a single pass.
                        blnFlag = True

                        ' Records the failing cell in the list pair of the sheet named by
                        ' XMLRootTag; the column stored is the DataTable column index.
                        Select Case XMLRootTag

                            Case "Main_Form"
                                RowErrMain.Add(RowNumber)
                                ColErrMain.Add(ColNumber)

                            Case "Annexure_1"
                                RowErrAnnx1.Add(RowNumber)
                                ColErrAnnx1.Add(ColNumber)

                            Case "Annexure_2"
                                RowErrAnnx2.Add(RowNumber)
                                ColErrAnnx2.Add(ColNumber)

                            Case "Annexure_3"
                                RowErrAnnx3.Add(RowNumber)
                                ColErrAnnx3.Add(ColNumber)

                            Case "Annexure_4"
                                RowErrAnnx4.Add(RowNumber)
                                ColErrAnnx4.Add(ColNumber)

                            Case "Annexure_5"
                                RowErrAnnx5.Add(RowNumber)
                                ColErrAnnx5.Add(ColNumber)

                            Case "Annexure_5a"
                                RowErrAnnx5a.Add(RowNumber)
                                ColErrAnnx5a.Add(ColNumber)

                            Case "Annexure_6"
                                RowErrAnnx6.Add(RowNumber)
                                ColErrAnnx6.Add(ColNumber)

                            Case "Annexure_7"
                                RowErrAnnx7.Add(RowNumber)
                                ColErrAnnx7.Add(ColNumber)

                            Case "Annexure_8a"
                                RowErrAnnx8a.Add(RowNumber)
                                ColErrAnnx8a.Add(ColNumber)

                            Case "Annexure_8b"
                                RowErrAnnx8b.Add(RowNumber)
                                ColErrAnnx8b.Add(ColNumber)

                            Case "Annexure_8c"
                                RowErrAnnx8c.Add(RowNumber)
                                ColErrAnnx8c.Add(ColNumber)

                            Case "Annexure_8d"
                                RowErrAnnx8d.Add(RowNumber)
                                ColErrAnnx8d.Add(ColNumber)

                            Case "Annexure_a"
                                RowErrAnnxA.Add(RowNumber)
                                ColErrAnnxA.Add(ColNumber)

                            Case "Annexure_b"
                                RowErrAnnxB.Add(RowNumber)
                                ColErrAnnxB.Add(ColNumber)

                            Case "Annexure_c"
                                RowErrAnnxC.Add(RowNumber)
                                ColErrAnnxC.Add(ColNumber)

                            Case "Annexure_d"
                                RowErrAnnxD.Add(RowNumber)
                                ColErrAnnxD.Add(ColNumber)

                            Case "Annexure_e"
                                RowErrAnnxE.Add(RowNumber)
                                ColErrAnnxE.Add(ColNumber)

                            Case "CommAgent"
                                RowErrCommAgent.Add(RowNumber)
                                ColErrCommAgent.Add(ColNumber)

                            Case "Branch_Detail"
                                RowErrBranchDetail.Add(RowNumber)
                                ColErrBranchDetail.Add(ColNumber)

                        End Select

                    End If


                Next
                ' The record is closed even for rows with errors, keeping the text well-formed
                ' until the file is deleted.
                XMLFile.WriteLine("</Record>")


            Next

            ' Both streams are closed before Kill, so neither file is still held open when one of
            ' them is deleted.
            XMLFile.WriteLine("</" & XMLRootTag & ">")
            ' Cleared after every call; the next call relies on the caller supplying a fresh
            ' FileSystemObject.
            fso1 = Nothing
            XMLFile.Close()
            ErrorFile.Close()

            XMLFile = Nothing
            ErrorFile = Nothing

            ' Exactly one of the two files survives: the error file when anything failed,
            ' otherwise the XML, which is also zipped.
            If blnFlag = True Then
                Kill(XmlFilePath)
                CheckValues = False
            Else
                Kill(ErrorFilePath)
                ' The archive takes the XML file's base name, e.g. Form52Annexure1.xml becomes
                ' ZIP\Form52Annexure1.zip under DirectoryName. The trailing backslash matters
                ' because CreateZipFile joins the path and the name without a separator.
                Call CreateZipFile(DirectoryName & "\ZIP\", Path.GetFileNameWithoutExtension(XmlFilePath) & ".zip", XmlFilePath)
                CheckValues = True
            End If
        End If
    End Function
#End Region

#Region " Check Main Form "

    ''' <summary>
    ''' Validates the main form, whose sheet has one field per DataTable row: the value is in column
    ''' 1, and the four lists are indexed by row number, so they need an entry for every row. All
    ''' fields go into a single &lt;Record&gt;. Checked types are TIN, AYear, Char, Number and Date.
    ''' Outcome and file handling follow CheckValues, with a fixed ZIP name.
    ''' </summary>
    Public Function ChkMainForm(ByVal DTab As DataTable, ByVal ColumnType As ArrayList, ByVal ColumnLength As ArrayList, _
                          ByVal ColumnName As ArrayList, ByVal ColumnXmlTag As ArrayList, ByVal XMLRootTag As String, _
                          ByVal DirectoryName As String) As Boolean
        Dim RowError As Boolean
        Dim blnFlag As Boolean = False
        Dim RowValue As String
        Dim DateSplitValue() As String

        If DTab.Rows.Count > 0 Then

            RowError = False
            ErrorFilePath = DirectoryName & "\Form52Errors\Form52Main_Form.txt"
            XmlFilePath = DirectoryName & "\XML\Form52MainForm.xml"

            XMLFile = fso1.CreateTextFile(XmlFilePath, True)
            ErrorFile = fso1.CreateTextFile(ErrorFilePath, True)
            XMLFile.WriteLine("<?xml version='1.0'?>")
            XMLFile.WriteLine("<" & XMLRootTag & ">")
            XMLFile.WriteLine("<Record>")

            ' Rows 0 and 1 are read directly, so a non-empty table needs at least two rows or this
            ' raises. The TIN and AYear rows later overwrite these values with their own padded
            ' cell values.
            TinGlobal = Trim(IIf(IsDBNull(DTab.Rows(0).Item(1)), "", DTab.Rows(0).Item(1)))
            YearGlobal = Trim(IIf(IsDBNull(DTab.Rows(1).Item(1)), "", DTab.Rows(1).Item(1)))
            If Mid(TinGlobal, 1, 1) <> "0" And Len(TinGlobal) = 10 Then
                TinGlobal = "0" & TinGlobal
            End If

            For RowNumber = 0 To DTab.Rows.Count - 1

                RowValue = String.Empty
                ErrorMessage = String.Empty

                ' Column 1 holds each field's value; column 0 is not read here.
                RowValue = Trim(IIf(IsDBNull(DTab.Rows(RowNumber).Item(1)), "", DTab.Rows(RowNumber).Item(1)))

                If (ColumnType(RowNumber) = "TIN" Or ColumnType(RowNumber) = "STin") Then
                    If Mid(RowValue, 1, 1) <> "0" And Len(RowValue) = 10 Then
                        RowValue = "0" & RowValue
                    End If
                End If

                ' TinGlobal is set before FuncTin runs, so the "Dealer TIN" comparison is made
                ' against this same row's value, and any seller TIN rows after it are compared
                ' with it.
                If ColumnType(RowNumber) = "TIN" Then
                    TinGlobal = RowValue
                    ErrorMessage = ErrorMessage & FuncTin(RowValue, ColumnLength(RowNumber), ColumnName(RowNumber))
                End If
                ' Likewise, YearGlobal is taken from this row before FuncYear compares against it.
                If ColumnType(RowNumber) = "AYear" Then
                    YearGlobal = RowValue
                    ErrorMessage = ErrorMessage & FuncYear(RowValue, ColumnLength(RowNumber), ColumnName(RowNumber))
                End If
                If ColumnType(RowNumber) = "Char" Then
                    ErrorMessage = ErrorMessage & FuncCharChk(Trim(RowValue), ColumnLength(RowNumber), ColumnName(RowNumber))
                End If
                If ColumnType(RowNumber) = "Number" Then
                    ErrorMessage = ErrorMessage & FuncNumericChkWithMaxLen(RowValue, ColumnLength(RowNumber), ColumnName(RowNumber))
                End If
                ' Date parts are padded as in CheckValues, e.g. "1/4/2010" becomes "01/04/2010".
                ' An empty value splits into one part and is passed on unchanged, and FuncDate
                ' then reports it as blank.
                If ColumnType(RowNumber) = "Date" Then
                    DateSplitValue = Split(RowValue, "/")
                    If DateSplitValue.Length = 3 Then
                        If Len(DateSplitValue(0)) = 1 Then
                            DateSplitValue(0) = "0" & DateSplitValue(0)
                        End If
                        If Len(DateSplitValue(1)) = 1 Then
                            DateSplitValue(1) = "0" & DateSplitValue(1)
                        End If

                        RowValue = DateSplitValue(0) & "/" & DateSplitValue(1) & "/" & DateSplitValue(2)
                    End If


                    ErrorMessage = ErrorMessage & FuncDate(RowValue, ColumnLength(RowNumber), ColumnName(RowNumber))
                End If

                ' Here a field goes into the XML when its ColumnLength is non-zero, not when its
                ' ColumnName is non-empty. A field with length 0 is read and validated but not
                ' written, and CInt raises if the list entry is not numeric.
                If Not CInt(ColumnLength(RowNumber)) = 0 Then
                    XMLFile.WriteLine("<" & ColumnXmlTag(RowNumber) & ">" & System.Security.SecurityElement.Escape(RowValue) & "</" & ColumnXmlTag(RowNumber) & ">")
                End If

                ' RowError is set once and not reset in this loop. The error file therefore has a
                ' single heading carrying the line number of the first failing field, followed by
                ' the messages of every failing field.
                If Not String.IsNullOrEmpty(ErrorMessage) Then
                    If Not RowError Then
                        ErrorFile.WriteLine("Errors in Line Number : " & RowNumber + 2 & vbCrLf)
                        RowError = True
                    End If


                    ErrorFile.WriteLine("   " & ErrorMessage)
                    blnFlag = True

                    Select Case XMLRootTag

                        Case "Main_Form"
                            RowErrMain.Add(RowNumber)
                            ' Column 1 is stored because every field value comes from DataTable
                            ' column 1.
                            ColErrMain.Add(1)

                    End Select

                End If
            Next
            ' One record for the whole form, closed after the last field.
            XMLFile.WriteLine("</Record>")
            XMLFile.WriteLine("</" & XMLRootTag & ">")

            fso1 = Nothing
            XMLFile.Close()
            ErrorFile.Close()

            XMLFile = Nothing
            ErrorFile = Nothing

            If blnFlag = True Then
                Kill(XmlFilePath)
                ChkMainForm = False
            Else
                Kill(ErrorFilePath)
                ' Fixed archive name, which equals the XML file's base name.
                Call CreateZipFile(DirectoryName & "\ZIP\", "Form52MainForm.zip", XmlFilePath)
                ChkMainForm = True
            End If
        End If


    End Function
#End Region


    ''' <summary>
    ''' Validates Annexure 8d with the same one-field-per-row layout as ChkMainForm: values come
    ''' from column 1, the lists are indexed by row, the XML holds one &lt;Record&gt;, and the file
    ''' outcome follows the other check methods. Only TIN, AYear, Char and Number types are checked,
    ''' so a field of any other type is written without validation.
    ''' </summary>
    Public Function ChkAnnx8d(ByVal DTab As DataTable, ByVal ColumnType As ArrayList, ByVal ColumnLength As ArrayList, _
                          ByVal ColumnName As ArrayList, ByVal ColumnXmlTag As ArrayList, ByVal XMLRootTag As String, _
                          ByVal DirectoryName As String) As Boolean
        Dim RowError As Boolean
        Dim blnFlag As Boolean = False
        Dim RowValue As String

        If DTab.Rows.Count > 0 Then

            ' Set once for the whole sheet, so the error file gets a single heading for the first
            ' failing field.
            RowError = False
            ErrorFilePath = DirectoryName & "\Form52Errors\Form52Annexure_8d.txt"
            XmlFilePath = DirectoryName & "\XML\Form52Annexure8d.xml"

            XMLFile = fso1.CreateTextFile(XmlFilePath, True)
            ErrorFile = fso1.CreateTextFile(ErrorFilePath, True)
            XMLFile.WriteLine("<?xml version='1.0'?>")
            XMLFile.WriteLine("<" & XMLRootTag & ">")
            XMLFile.WriteLine("<Record>")
            ' As in ChkMainForm, reading Rows(1) requires at least two rows.
            TinGlobal = Trim(IIf(IsDBNull(DTab.Rows(0).Item(1)), "", DTab.Rows(0).Item(1)))
            YearGlobal = Trim(IIf(IsDBNull(DTab.Rows(1).Item(1)), "", DTab.Rows(1).Item(1)))
            If Mid(TinGlobal, 1, 1) <> "0" And Len(TinGlobal) = 10 Then
                TinGlobal = "0" & TinGlobal
            End If

            For RowNumber = 0 To DTab.Rows.Count - 1

                RowValue = String.Empty
                ErrorMessage = String.Empty

                ' Rows beyond the column lists are neither validated nor written to the XML.
                If RowNumber < ColumnLength.Count Then
                    ' Every value is read from column 1, matching the single-column field layout.
                    RowValue = Trim(IIf(IsDBNull(DTab.Rows(RowNumber).Item(1)), "", DTab.Rows(RowNumber).Item(1)))

                    If (ColumnType(RowNumber) = "TIN" Or ColumnType(RowNumber) = "STin") Then
                        If Mid(RowValue, 1, 1) <> "0" And Len(RowValue) = 10 Then
                            RowValue = "0" & RowValue
                        End If
                    End If

                    If ColumnType(RowNumber) = "TIN" Then
                        TinGlobal = RowValue
                        ErrorMessage = ErrorMessage & FuncTin(RowValue, ColumnLength(RowNumber), ColumnName(RowNumber))
                    End If
                    If ColumnType(RowNumber) = "AYear" Then
                        YearGlobal = RowValue
                        ErrorMessage = ErrorMessage & FuncYear(RowValue, ColumnLength(RowNumber), ColumnName(RowNumber))
                    End If
                    If ColumnType(RowNumber) = "Char" Then
                        ErrorMessage = ErrorMessage & FuncCharChk(Trim(RowValue), ColumnLength(RowNumber), ColumnName(RowNumber))
                    End If
                    If ColumnType(RowNumber) = "Number" Then
                        ErrorMessage = ErrorMessage & FuncNumericChkWithMaxLen(RowValue, ColumnLength(RowNumber), ColumnName(RowNumber))
                    End If

                    ' A field with ColumnLength 0 is left out of the XML, as in ChkMainForm.
                    If Not CInt(ColumnLength(RowNumber)) = 0 Then
                        XMLFile.WriteLine("<" & ColumnXmlTag(RowNumber) & ">" & System.Security.SecurityElement.Escape(RowValue) & "</" & ColumnXmlTag(RowNumber) & ">")
                    End If

                    If Not String.IsNullOrEmpty(ErrorMessage) Then
                        If Not RowError Then
                            ErrorFile.WriteLine("Errors in Line Number : " & RowNumber + 2 & vbCrLf)
                            RowError = True
                        End If
                        ErrorFile.WriteLine("   " & ErrorMessage)
                        blnFlag = True

                        Select Case XMLRootTag

                            Case "Annexure_8d"
                                RowErrAnnx8d.Add(RowNumber)
                                ColErrAnnx8d.Add(1)

                        End Select
                    End If
                End If

            Next
            XMLFile.WriteLine("</Record>")
            XMLFile.WriteLine("</" & XMLRootTag & ">")


            fso1 = Nothing
            XMLFile.Close()
            ErrorFile.Close()

            XMLFile = Nothing
            ErrorFile = Nothing

            If blnFlag = True Then
                Kill(XmlFilePath)
                ChkAnnx8d = False
            Else
                Kill(ErrorFilePath)
                ' Fixed archive name that matches Form52Annexure8d.xml.
                Call CreateZipFile(DirectoryName & "\ZIP\", "Form52Annexure8d.zip", XmlFilePath)
                ChkAnnx8d = True
            End If
        End If

    End Function


    ''' <summary>
    ''' The same grid pass as CheckValues, except that NegNumber and NumberWithFixLen columns are
    ''' not type-checked.
    ''' </summary>
    Public Function CheckGridValues(ByVal DTab As DataTable, ByVal ColumnType As ArrayList, ByVal ColumnLength As ArrayList, _
                          ByVal ColumnName As ArrayList, ByVal ColumnXmlTag As ArrayList, ByVal XMLRootTag As String, _
                          ByVal DirectoryName As String) As Boolean
        ' Compared with CheckValues, this method reads TinGlobal and YearGlobal only at their own
        ' column steps on the first row, and its Date branch splits even an empty value, where the
        ' split leaves it unchanged.
        Dim RowError As Boolean
        Dim blnFlag As Boolean = False
        Dim RowNumber As Integer
        Dim RowValue As String
        Dim ColNumber As Integer

        ' An empty table leaves the files untouched and the result False.
        If DTab.Rows.Count > 0 Then

            Select Case XMLRootTag

                Case "Main_Form"
                    ErrorFilePath = DirectoryName & "\Form52Errors\Form52Main_Form.txt"
                    XmlFilePath = DirectoryName & "\XML\Form52MainForm.xml"
                    XMLFile = fso1.CreateTextFile(XmlFilePath, True)
                    ErrorFile = fso1.CreateTextFile(ErrorFilePath, True)

                Case "Annexure_1"
                    ErrorFilePath = DirectoryName & "\Form52Errors\Form52Annexure_1.txt"
                    XmlFilePath = DirectoryName & "\XML\Form52Annexure1.xml"
                    XMLFile = fso1.CreateTextFile(XmlFilePath, True)
                    ErrorFile = fso1.CreateTextFile(ErrorFilePath, True)

                Case "Annexure_2"
                    ErrorFilePath = DirectoryName & "\Form52Errors\Form52Annexure_2.txt"
                    XmlFilePath = DirectoryName & "\XML\Form52Annexure2.xml"
                    XMLFile = fso1.CreateTextFile(XmlFilePath, True)
                    ErrorFile = fso1.CreateTextFile(ErrorFilePath, True)

                Case "Annexure_3"
                    ErrorFilePath = DirectoryName & "\Form52Errors\Form52Annexure_3.txt"
                    XmlFilePath = DirectoryName & "\XML\Form52Annexure3.xml"
                    XMLFile = fso1.CreateTextFile(XmlFilePath, True)
                    ErrorFile = fso1.CreateTextFile(ErrorFilePath, True)

                Case "Annexure_4"
                    ErrorFilePath = DirectoryName & "\Form52Errors\Form52Annexure_4.txt"
                    XmlFilePath = DirectoryName & "\XML\Form52Annexure4.xml"
                    XMLFile = fso1.CreateTextFile(XmlFilePath, True)
                    ErrorFile = fso1.CreateTextFile(ErrorFilePath, True)

                Case "Annexure_5"
                    ErrorFilePath = DirectoryName & "\Form52Errors\Form52Annexure_5.txt"
                    XmlFilePath = DirectoryName & "\XML\Form52Annexure5.xml"
                    XMLFile = fso1.CreateTextFile(XmlFilePath, True)
                    ErrorFile = fso1.CreateTextFile(ErrorFilePath, True)

                Case "Annexure_5a"
                    ErrorFilePath = DirectoryName & "\Form52Errors\Form52Annexure_5a.txt"
                    XmlFilePath = DirectoryName & "\XML\Form52Annexure5a.xml"
                    XMLFile = fso1.CreateTextFile(XmlFilePath, True)
                    ErrorFile = fso1.CreateTextFile(ErrorFilePath, True)

                Case "Annexure_6"
                    ErrorFilePath = DirectoryName & "\Form52Errors\Form52Annexure_6.txt"
                    XmlFilePath = DirectoryName & "\XML\Form52Annexure6.xml"
                    XMLFile = fso1.CreateTextFile(XmlFilePath, True)
                    ErrorFile = fso1.CreateTextFile(ErrorFilePath, True)

                Case "Annexure_7"
                    ErrorFilePath = DirectoryName & "\Form52Errors\Form52Annexure_7.txt"
                    XmlFilePath = DirectoryName & "\XML\Form52Annexure7.xml"
                    XMLFile = fso1.CreateTextFile(XmlFilePath, True)
                    ErrorFile = fso1.CreateTextFile(ErrorFilePath, True)

                Case "Annexure_8a"
                    ErrorFilePath = DirectoryName & "\Form52Errors\Form52Annexure_8a.txt"
                    XmlFilePath = DirectoryName & "\XML\Form52Annexure8a.xml"
                    XMLFile = fso1.CreateTextFile(XmlFilePath, True)
                    ErrorFile = fso1.CreateTextFile(ErrorFilePath, True)

                Case "Annexure_8b"
                    ErrorFilePath = DirectoryName & "\Form52Errors\Form52Annexure_8b.txt"
                    XmlFilePath = DirectoryName & "\XML\Form52Annexure8b.xml"
                    XMLFile = fso1.CreateTextFile(XmlFilePath, True)
                    ErrorFile = fso1.CreateTextFile(ErrorFilePath, True)

                Case "Annexure_8c"
                    ErrorFilePath = DirectoryName & "\Form52Errors\Form52Annexure_8c.txt"
                    XmlFilePath = DirectoryName & "\XML\Form52Annexure8c.xml"
                    XMLFile = fso1.CreateTextFile(XmlFilePath, True)
                    ErrorFile = fso1.CreateTextFile(ErrorFilePath, True)

                Case "Annexure_8d"
                    ErrorFilePath = DirectoryName & "\Form52Errors\Form52Annexure_8d.txt"
                    XmlFilePath = DirectoryName & "\XML\Form52Annexure8d.xml"
                    XMLFile = fso1.CreateTextFile(XmlFilePath, True)
                    ErrorFile = fso1.CreateTextFile(ErrorFilePath, True)

                Case "Annexure_a"
                    ErrorFilePath = DirectoryName & "\Form52Errors\Form52Annexure_A.txt"
                    XmlFilePath = DirectoryName & "\XML\Form52AnnexureA.xml"
                    XMLFile = fso1.CreateTextFile(XmlFilePath, True)
                    ErrorFile = fso1.CreateTextFile(ErrorFilePath, True)

                Case "Annexure_b"
                    ErrorFilePath = DirectoryName & "\Form52Errors\Form52Annexure_B.txt"
                    XmlFilePath = DirectoryName & "\XML\Form52AnnexureB.xml"
                    XMLFile = fso1.CreateTextFile(XmlFilePath, True)
                    ErrorFile = fso1.CreateTextFile(ErrorFilePath, True)

                Case "Annexure_c"
                    ErrorFilePath = DirectoryName & "\Form52Errors\Form52Annexure_C.txt"
                    XmlFilePath = DirectoryName & "\XML\Form52AnnexureC.xml"
                    XMLFile = fso1.CreateTextFile(XmlFilePath, True)
                    ErrorFile = fso1.CreateTextFile(ErrorFilePath, True)

                Case "Annexure_d"
                    ErrorFilePath = DirectoryName & "\Form52Errors\Form52Annexure_D.txt"
                    XmlFilePath = DirectoryName & "\XML\Form52AnnexureD.xml"
                    XMLFile = fso1.CreateTextFile(XmlFilePath, True)
                    ErrorFile = fso1.CreateTextFile(ErrorFilePath, True)

                Case "Annexure_e"
                    ErrorFilePath = DirectoryName & "\Form52Errors\Form52Annexure_E.txt"
                    XmlFilePath = DirectoryName & "\XML\Form52AnnexureE.xml"
                    XMLFile = fso1.CreateTextFile(XmlFilePath, True)
                    ErrorFile = fso1.CreateTextFile(ErrorFilePath, True)

                Case "CommAgent"
                    ErrorFilePath = DirectoryName & "\Form52Errors\Form52CommAgent.txt"
                    XmlFilePath = DirectoryName & "\XML\Form52CommAgent.xml"
                    XMLFile = fso1.CreateTextFile(XmlFilePath, True)
                    ErrorFile = fso1.CreateTextFile(ErrorFilePath, True)

                Case "Branch_Detail"
                    ErrorFilePath = DirectoryName & "\Form52Errors\Form52Branch_Detail.txt"
                    XmlFilePath = DirectoryName & "\XML\Form52BranchDetail.xml"
                    XMLFile = fso1.CreateTextFile(XmlFilePath, True)
                    ErrorFile = fso1.CreateTextFile(ErrorFilePath, True)

            End Select

            XMLFile.WriteLine("<?xml version='1.0'?>")
            XMLFile.WriteLine("<" & XMLRootTag & ">")


            ' One <Record> per row, as in CheckValues; any error still fails the whole sheet.
            For RowNumber = 0 To DTab.Rows.Count - 1

                RowError = False
                XMLFile.WriteLine("<Record>")

                For ColNumber = 0 To ColumnType.Count - 1

                    RowValue = String.Empty

                    ErrorMessage = String.Empty

                    If RowNumber = 0 Then
                        ' TinGlobal is read and padded at column 0, before that column is checked.
                        Select Case ColNumber
                            Case 0
                                TinGlobal = Trim(IIf(IsDBNull(DTab.Rows(RowNumber).Item(ColNumber)), "", DTab.Rows(RowNumber).Item(ColNumber)))
                                If Mid(TinGlobal, 1, 1) <> "0" And Len(TinGlobal) = 10 Then
                                    TinGlobal = "0" & TinGlobal
                                End If
                            ' YearGlobal is set at column 1 before that column's value goes
                            ' through FuncYear, so the first row's year matches itself and later
                            ' rows have to equal it.
                            Case 1
                                YearGlobal = Trim(IIf(IsDBNull(DTab.Rows(RowNumber).Item(ColNumber)), "", DTab.Rows(RowNumber).Item(ColNumber)))
                        End Select
                    End If

                    RowValue = Trim(IIf(IsDBNull(DTab.Rows(RowNumber).Item(ColNumber)), "", DTab.Rows(RowNumber).Item(ColNumber)))
                    If (ColumnType(ColNumber) = "TIN" Or ColumnType(ColNumber) = "STin") Then
                        If Mid(RowValue, 1, 1) <> "0" And Len(RowValue) = 10 Then
                            RowValue = "0" & RowValue
                        End If
                    End If
                    If ColumnType(ColNumber) = "TIN" Then
                        ErrorMessage = ErrorMessage & FuncTin(RowValue, ColumnLength(ColNumber), ColumnName(ColNumber))
                    End If
                    If ColumnType(ColNumber) = "AYear" Then
                        ErrorMessage = ErrorMessage & FuncYear(RowValue, ColumnLength(ColNumber), ColumnName(ColNumber))
                    End If
                    ' No empty check comes before the split here; an empty value gives one part
                    ' and reaches FuncDate unchanged, which reports it as blank.
                    If ColumnType(ColNumber) = "Date" Then
                        Dim strAry() As String = Split(RowValue, "/")
                        If strAry.Length = 3 Then
                            If Len(strAry(0)) = 1 Then
                                strAry(0) = "0" & strAry(0)
                            End If
                            If Len(strAry(1)) = 1 Then
                                strAry(1) = "0" & strAry(1)
                            End If
                            RowValue = strAry(0) & "/" & strAry(1) & "/" & strAry(2)
                        End If

                        ErrorMessage = ErrorMessage & FuncDate(RowValue, ColumnLength(ColNumber), ColumnName(ColNumber))
                    End If
                    If ColumnType(ColNumber) = "Char" Then
                        ErrorMessage = ErrorMessage & FuncCharChk(RowValue, ColumnLength(ColNumber), ColumnName(ColNumber))
                    End If
                    If ColumnType(ColNumber) = "Number" Then
                        ErrorMessage = ErrorMessage & FuncNumericChkWithMaxLen(RowValue, ColumnLength(ColNumber), ColumnName(ColNumber))
                    End If
                    If ColumnType(ColNumber) = "CommCode" Then
                        ErrorMessage = ErrorMessage & FuncCommCode(RowValue, ColumnLength(ColNumber), ColumnName(ColNumber))
                    End If
                    If ColumnType(ColNumber) = "SaleOrPurchase" Then
                        ErrorMessage = ErrorMessage & FuncSaleOrPurchase(RowValue, ColumnLength(ColNumber), ColumnName(ColNumber))
                    End If
                    If ColumnType(ColNumber) = "VatOrNonVat" Then
                        ErrorMessage = ErrorMessage & FuncVatOrNonVat(RowValue, ColumnLength(ColNumber), ColumnName(ColNumber))
                    End If
                    If ColumnType(ColNumber) = "Type" Then
                        ErrorMessage = ErrorMessage & FuncType(RowValue, ColumnLength(ColNumber), ColumnName(ColNumber))
                    End If
                    If ColumnType(ColNumber) = "STin" Then
                        ErrorMessage = ErrorMessage & FuncSTin(RowValue, ColumnLength(ColNumber), ColumnName(ColNumber))
                    End If
                    If ColumnType(ColNumber) = "EXUPTin" Then
                        ErrorMessage = ErrorMessage & FuncEXUPTin(RowValue, ColumnLength(ColNumber), ColumnName(ColNumber))
                    End If

                    ' Only named columns go into the XML, as in CheckValues.
                    If Not ColumnName(ColNumber) = String.Empty Then
                        XMLFile.WriteLine("<" & ColumnXmlTag(ColNumber) & ">" & System.Security.SecurityElement.Escape(RowValue) & "</" & ColumnXmlTag(ColNumber) & ">")
                    End If


                    If Not String.IsNullOrEmpty(ErrorMessage) Then
                        If Not RowError Then
                            ErrorFile.WriteLine("Errors in Line Number : " & RowNumber + 2 & vbCrLf)
                            RowError = True
                        End If
                        ErrorFile.WriteLine("   " & ErrorMessage)
                        blnFlag = True

                        Select Case XMLRootTag

                            Case "Main_Form"
                                RowErrMain.Add(RowNumber)
                                ColErrMain.Add(ColNumber)

                            Case "Annexure_1"
                                RowErrAnnx1.Add(RowNumber)
                                ColErrAnnx1.Add(ColNumber)

                            Case "Annexure_2"
                                RowErrAnnx2.Add(RowNumber)
                                ColErrAnnx2.Add(ColNumber)

                            Case "Annexure_3"
                                RowErrAnnx3.Add(RowNumber)
                                ColErrAnnx3.Add(ColNumber)

                            Case "Annexure_4"
                                RowErrAnnx4.Add(RowNumber)
                                ColErrAnnx4.Add(ColNumber)

                            Case "Annexure_5"
                                RowErrAnnx5.Add(RowNumber)
                                ColErrAnnx5.Add(ColNumber)

                            Case "Annexure_5a"
                                RowErrAnnx5a.Add(RowNumber)
                                ColErrAnnx5a.Add(ColNumber)

                            Case "Annexure_6"
                                RowErrAnnx6.Add(RowNumber)
                                ColErrAnnx6.Add(ColNumber)

                            Case "Annexure_7"
                                RowErrAnnx7.Add(RowNumber)
                                ColErrAnnx7.Add(ColNumber)

                            Case "Annexure_8a"
                                RowErrAnnx8a.Add(RowNumber)
                                ColErrAnnx8a.Add(ColNumber)

                            Case "Annexure_8b"
                                RowErrAnnx8b.Add(RowNumber)
                                ColErrAnnx8b.Add(ColNumber)

                            Case "Annexure_8c"
                                RowErrAnnx8c.Add(RowNumber)
                                ColErrAnnx8c.Add(ColNumber)

                            Case "Annexure_8d"
                                RowErrAnnx8d.Add(RowNumber)
                                ColErrAnnx8d.Add(ColNumber)

                            Case "Annexure_a"
                                RowErrAnnxA.Add(RowNumber)
                                ColErrAnnxA.Add(ColNumber)

                            Case "Annexure_b"
                                RowErrAnnxB.Add(RowNumber)
                                ColErrAnnxB.Add(ColNumber)

                            Case "Annexure_c"
                                RowErrAnnxC.Add(RowNumber)
                                ColErrAnnxC.Add(ColNumber)

                            Case "Annexure_d"
                                RowErrAnnxD.Add(RowNumber)
                                ColErrAnnxD.Add(ColNumber)

                            Case "Annexure_e"
                                RowErrAnnxE.Add(RowNumber)
                                ColErrAnnxE.Add(ColNumber)

                            Case "CommAgent"
                                RowErrCommAgent.Add(RowNumber)
                                ColErrCommAgent.Add(ColNumber)

                            Case "Branch_Detail"
                                RowErrBranchDetail.Add(RowNumber)
                                ColErrBranchDetail.Add(ColNumber)

                        End Select
                    End If


                Next
                XMLFile.WriteLine("</Record>")


            Next

            XMLFile.WriteLine("</" & XMLRootTag & ">")
            fso1 = Nothing
            XMLFile.Close()
            ErrorFile.Close()

            XMLFile = Nothing
            ErrorFile = Nothing

            ' On any failure the error file is kept and the XML deleted; otherwise the XML is
            ' zipped under its own base name.
            If blnFlag = True Then
                Kill(XmlFilePath)
                CheckGridValues = False
            Else
                Kill(ErrorFilePath)
                Call CreateZipFile(DirectoryName & "\ZIP\", Path.GetFileNameWithoutExtension(XmlFilePath) & ".zip", XmlFilePath)
                CheckGridValues = True
            End If
        End If
    End Function

#Region " Check TIN Number Validation "

    ''' <summary>
    ''' Checks a TIN cell and returns one message line per broken rule, or an empty string. A blank
    ''' value reports only that it is blank. Otherwise a field named exactly "Dealer TIN" must equal
    ''' TinGlobal, the length must equal FieldLength, and the value must pass IsNumeric. Several
    ''' rules can fail together, e.g. "12A4" with FieldLength 11 returns both a length message and a
    ''' numeric message.
    ''' </summary>
    Public Function FuncTin(ByVal DealerTin As String, ByVal FieldLength As Integer, ByVal FieldName As String) As String
        FuncError = ""

        If String.IsNullOrEmpty(DealerTin) Or DealerTin = "" Then
            FuncError = FuncError & FieldName & " cannot be Blank " & vbCrLf
        Else
            ' The name match is exact, so only that column label triggers the comparison with the
            ' sheet's dealer TIN.
            If FieldName = "Dealer TIN" Then
                If Not DealerTin = TinGlobal Then
                    FuncError = FuncError & " Invalid " & FieldName & vbCrLf
                End If
            End If

            ' A 10-character value not starting with "0" is not reported as the wrong length; its
            ' padded form goes to ExcelValue instead. The check methods pad such values before
            ' calling, so with FieldLength 11, "1234567890" arrives as "01234567890" and passes.
            If Not Len(DealerTin) = FieldLength Then
                If Mid(DealerTin, 1, 1) <> "0" And Len(DealerTin) = 10 Then
                    ExcelValue = "0" & DealerTin
                Else
                    FuncError = FuncError & " Length of " & FieldName & " Must be " & FieldLength & vbCrLf
                End If
            End If

            If Not IsNumeric(DealerTin) Then
                FuncError = FuncError & " " & FieldName & " Must be Numeric." & vbCrLf
            End If

        End If

        Return FuncError
    End Function

#End Region

#Region " Check Asessment Year Validation "

    ''' <summary>
    ''' Checks an assessment year written like "2009-2010": not blank, equal to YearGlobal,
    ''' FieldLength characters long, the second year one more than the first, and a "-" at position
    ''' 5. With "2009-2010" and FieldLength 9 every test passes; "2009-2011" fails the
    ''' consecutive-year test; "2009/2010" fails only the format test because Val still reads both
    ''' years.
    ''' </summary>
    Public Function FuncYear(ByVal AssessmentYear As String, ByVal FieldLength As Integer, ByVal FieldName As String) As String
        FuncError = ""

        If String.IsNullOrEmpty(AssessmentYear) Or AssessmentYear = "" Then
            FuncError = FuncError & FieldName & " cannot be Blank " & vbCrLf
        Else

            If Not AssessmentYear = YearGlobal Then
                FuncError = FuncError & " Invalid " & FieldName & vbCrLf
            End If

            If Not Len(AssessmentYear) = FieldLength Then
                FuncError = FuncError & " Length of " & FieldName & " must be " & FieldLength & vbCrLf


            End If

            ' Val reads leading digits and returns 0 when there are none, so for "ABCD-EFGH" the
            ' test compares 0 + 1 with 0 and reports the year as invalid.
            If Not (Val(Mid(AssessmentYear, 1, 4)) + 1) = Val(Mid(AssessmentYear, 6, 4)) Then
                FuncError = FuncError & " Invalid " & FieldName & vbCrLf
            End If


            If Not Mid(AssessmentYear, 5, 1) = "-" Then
                FuncError = FuncError & " " & FieldName & " Must be in the format 2009-2010" & vbCrLf
            End If

        End If
        Return FuncError
    End Function

#End Region

#Region " Check Date Fields Validation "

    ''' <summary>
    ''' Checks a dd/mm/yyyy date. "-" and "." are first turned into "/" in this copy only, so
    ''' "05-07-2010" is checked as "05/07/2010". The value must be FieldLength long and have "/" at
    ''' positions 3 and 6. The day, month and year parts must be numeric, with a day of 1 to 31, a
    ''' month of 1 to 12 and a year of at least 1, and the whole value must finally pass IsDate.
    ''' </summary>
    Public Function FuncDate(ByVal Fieldvalue As String, ByVal FieldLength As Integer, ByVal FieldName As String) As String

        Fieldvalue = Replace(Fieldvalue, "-", "/")
        Fieldvalue = Replace(Fieldvalue, ".", "/")
        FuncError = ""

        If String.IsNullOrEmpty(Fieldvalue) Or Fieldvalue = "" Then
            FuncError = FuncError & FieldName & " cannot be Blank " & vbCrLf
        Else

            If Not Len(Fieldvalue) = FieldLength Then

                FuncError = FuncError & " Length of " & FieldName & " Must be maximum.Must be in dd/mm/yyyy format. " & vbCrLf
            End If

            ' The numeric and range tests run only when both separators are in place, and CInt
            ' below only sees parts that already passed IsNumeric.
            If Not Mid(Fieldvalue, 3, 1) = "/" Or Not Mid(Fieldvalue, 6, 1) = "/" Then
                FuncError = FuncError & " " & FieldName & " Must be in dd/mm/yyyy format." & vbCrLf
            Else
                If Not IsNumeric(Mid(Fieldvalue, 1, 2)) Or Not IsNumeric(Mid(Fieldvalue, 4, 2)) Or Not IsNumeric(Mid(Fieldvalue, 7, 4)) Then
                    FuncError = FuncError & " Invalid " & FieldName & ". Must be valid date in dd/mm/yyyy format." & vbCrLf
                Else
                    If CInt((Mid(Fieldvalue, 1, 2))) < 1 Or CInt((Mid(Fieldvalue, 1, 2))) > 31 Then
                        FuncError = FuncError & " Invalid " & FieldName & ". Day must be between 1 and 31." & vbCrLf
                    End If
                    If CInt((Mid(Fieldvalue, 4, 2))) < 1 Or CInt((Mid(Fieldvalue, 4, 2))) > 12 Then
                        FuncError = FuncError & " Invalid " & FieldName & ". Month must be between 1 and 12." & vbCrLf
                    End If

                    If Val(Mid(Fieldvalue, 7, 4)) < 1 Then
                        FuncError = FuncError & " Invalid " & FieldName & ". Year is Wrong." & vbCrLf
                    End If
                    ' IsDate catches combinations the range tests allow, such as "31/04/2010". It
                    ' parses with the current culture's date order, so whether a value with a day
                    ' above 12, e.g. "25/12/2010", passes depends on the machine's regional
                    ' settings.
                    If Not IsDate(Fieldvalue) Then
                        FuncError = FuncError & " Invalid " & FieldName & "." & vbCrLf
                    End If

                End If
            End If
        End If

        Return FuncError
    End Function

    ''' <summary>
    ''' Builds a Date from a slash-separated string read as month/day/year, e.g. "02/14/2010" gives
    ''' 14 February. Any exception returns False, such as too few parts, a non-numeric part or
    ''' "02/30/2010". The part order differs from the dd/mm/yyyy layout that FuncDate checks.
    ''' </summary>
    Private Function ValidateDate(ByVal dateString As String) As Boolean
        Dim thisDate As Date
        Dim dateArray() As String
        Try
            dateArray = dateString.Split("/")

            thisDate = New Date(Convert.ToInt32(dateArray(2)), Convert.ToInt32(dateArray(0)), Convert.ToInt32(dateArray(1)))
            Return True
        Catch ex As Exception
            Return False
        End Try



    End Function

#End Region

#Region " Check Numeric Validation "

    ''' <summary>
    ''' Checks a non-negative number with a maximum length. Each broken rule adds its own line: not
    ''' numeric, containing one of &amp; * # ; ' or a comma, below zero, or longer than FieldLength.
    ''' Length counts every character, so "12.50" is 5 long and fails a FieldLength of 4, while "-5"
    ''' fails only the negative test.
    ''' </summary>
    Public Function FuncNumericChkWithMaxLen(ByVal Fieldvalue As String, ByVal FieldLength As Integer, ByVal FieldName As String) As String
        FuncError = ""

        If String.IsNullOrEmpty(Fieldvalue) Or Fieldvalue = "" Then
            FuncError = FuncError & FieldName & " cannot be Blank " & vbCrLf
        Else
            If Not IsNumeric(Fieldvalue) Then
                FuncError = FuncError & " " & FieldName & " Must be Numeric." & vbCrLf
            End If

            ' VB's IsNumeric accepts a thousands separator such as "1,000", so the comma in this
            ' list is what rejects it.
            If (InStr(Fieldvalue, "&") <> 0) Or (InStr(Fieldvalue, "*") <> 0) Or _
             (InStr(Fieldvalue, "#") <> 0) Or (InStr(Fieldvalue, ";") <> 0) Or (InStr(Fieldvalue, "'") <> 0) Or (InStr(Fieldvalue, ",") <> 0) Then
                FuncError = FuncError & FieldName & " should not contain special characters. " & vbCrLf
            End If

            ' CDbl runs only after IsNumeric succeeded, so a text value cannot raise here.
            If IsNumeric(Fieldvalue) Then
                If CDbl(Fieldvalue) < 0 Then
                    FuncError = FuncError & FieldName & " cannot be Negative " & vbCrLf
                End If
            End If

            If Len(Fieldvalue) > FieldLength Then
                FuncError = FuncError & " Length of " & FieldName & " Must be maximum " & FieldLength & vbCrLf
            End If
        End If

        Return FuncError
    End Function
    ''' <summary>
    ''' Works like FuncNumericChkWithMaxLen, but negative values pass. The sign counts toward the
    ''' length, so "-1234" fails a FieldLength of 4.
    ''' </summary>
    Public Function FuncWithNegValues(ByVal Fieldvalue As String, ByVal FieldLength As Integer, ByVal FieldName As String) As String
        FuncError = ""

        If String.IsNullOrEmpty(Fieldvalue) Or Fieldvalue = "" Then
            FuncError = FuncError & FieldName & " cannot be Blank " & vbCrLf
        Else
            If (InStr(Fieldvalue, "&") <> 0) Or (InStr(Fieldvalue, "*") <> 0) Or (InStr(Fieldvalue, "#") <> 0) Or (InStr(Fieldvalue, ";") <> 0) Or _
              (InStr(Fieldvalue, "'") <> 0) Or (InStr(Fieldvalue, ",") <> 0) Then
                FuncError = FuncError & FieldName & " should not contain special characters. " & vbCrLf
            End If
            If Len(Fieldvalue) > FieldLength Then
                FuncError = FuncError & " Length of " & FieldName & " Must be maximum " & FieldLength & vbCrLf
            End If

            If Not IsNumeric(Fieldvalue) Then
                FuncError = FuncError & " " & FieldName & " Must be Numeric." & vbCrLf
            End If
        End If

        Return FuncError
    End Function
#End Region

#Region " Check NumericWith Fix Length Validation "
    ''' <summary>
    ''' Checks a number that must be exactly FieldLength long, with the same special-character list
    ''' as the other numeric checks. A value longer than FieldLength is measured after Format is
    ''' applied with FieldLength itself as the format string, while a shorter or equal value is
    ''' measured as typed; e.g. "12345" with FieldLength 6 reports a length error.
    ''' </summary>
    Public Function FuncNumericChkWithFixLen(ByVal Fieldvalue As String, ByVal FieldLength As Integer, ByVal FieldName As String) As String
        FuncError = ""

        If String.IsNullOrEmpty(Fieldvalue) Or Fieldvalue = "" Then
            FuncError = FuncError & FieldName & " cannot be Blank " & vbCrLf
        Else
            If (InStr(Fieldvalue, "&") <> 0) Or (InStr(Fieldvalue, "*") <> 0) Or (InStr(Fieldvalue, "#") <> 0) Or (InStr(Fieldvalue, ";") <> 0) _
             Or (InStr(Fieldvalue, "'") <> 0) Or (InStr(Fieldvalue, ",") <> 0) Then
                FuncError = FuncError & FieldName & " should not contain special characters. " & vbCrLf
            End If

            Dim ValueLength As Long
            Dim FormatString As String

            If Len(Fieldvalue) > FieldLength Then
                FormatString = Format(FieldLength, "0")
                ValueLength = Len(Format(Fieldvalue, FormatString))
            Else
                ValueLength = Len(Fieldvalue)
            End If

            If Not ValueLength = FieldLength Then
                FuncError = FuncError & " Length of " & FieldName & " Must be " & FieldLength & vbCrLf
            End If

            If Not IsNumeric(Fieldvalue) Then
                FuncError = FuncError & " " & FieldName & " Must be Numeric." & vbCrLf
            End If
        End If

        Return FuncError
    End Function

#End Region

#Region " Check Character Validation"

    ''' <summary>
    ''' Checks free text: it may be empty, must be at most FieldLength characters and must not
    ''' contain &amp; * # ; or '. Commas are allowed here, unlike in the numeric checks, so "Main
    ''' Road, Block 4" passes with FieldLength 30.
    ''' </summary>
    Public Function FuncCharChk(ByVal Fieldvalue As String, ByVal FieldLength As Integer, ByVal FieldName As String) As String

        FuncError = ""

        If Len(Fieldvalue) > FieldLength Then
            FuncError = FuncError & " Length of " & FieldName & " Must be maximum " & FieldLength & vbCrLf
        End If

        If (InStr(Fieldvalue, "&") <> 0) Or (InStr(Fieldvalue, "*") <> 0) Or (InStr(Fieldvalue, "#") <> 0) Or (InStr(Fieldvalue, ";") <> 0) _
         Or (InStr(Fieldvalue, "'") <> 0) Then
            FuncError = FuncError & FieldName & " should not contain special characters. " & vbCrLf
        End If

        Return FuncError
    End Function

#End Region

#Region "Check Commodity Code Validation"
    ''' <summary>
    ''' Checks a commodity code: not blank, exactly 8 characters, and present in the DSXML list. The
    ''' length test uses a fixed 8, and FieldLength only appears in the message text. A blank value
    ''' skips the list lookup.
    ''' </summary>
    Public Function FuncCommCode(ByVal Fieldvalue As String, ByVal FieldLength As Integer, ByVal FieldName As String) As String
        FuncError = ""

        If String.IsNullOrEmpty(Fieldvalue) Or Fieldvalue = "" Then
            FuncError = FuncError & FieldName & " cannot be Blank " & vbCrLf
        Else
            If Not Len(Fieldvalue) = 8 Then
                FuncError = FuncError & " Length of " & FieldName & " Must be " & FieldLength & "." & vbCrLf

            End If

            If Not ChkCommCode(Fieldvalue) Then
                FuncError = FuncError & " Invalid " & FieldName & ".Please refer to the list of Commodity Codes to get correct Commodity Codes." & vbCrLf
            End If
        End If

        Return FuncError
    End Function

    ''' <summary>
    ''' Scans every row of DSXML.Tables(0) and compares column 0 with the code after trimming both.
    ''' There is no early exit, duplicate codes do no harm, and an empty table gives False.
    ''' </summary>
    Public Function ChkCommCode(ByVal CommCode As String) As Boolean
        Dim CFlag As Boolean = False
        For Each Row As DataRow In DSXML.Tables(0).Rows
            If Trim(Row(0).ToString) = Trim(CommCode) Then
                CFlag = True
            End If

        Next
        Return CFlag
    End Function
#End Region

#Region " Check Sale or Purchase Validation"
    ''' <summary>
    ''' Accepts only "S" or "P" in either case and requires the length to equal FieldLength. With
    ''' FieldLength 1, "s" passes, while "Sale" fails both tests.
    ''' </summary>
    Public Function FuncSaleOrPurchase(ByVal Fieldvalue As String, ByVal FieldLength As Integer, ByVal FieldName As String) As String
        FuncError = ""

        If String.IsNullOrEmpty(Fieldvalue) Or Fieldvalue = "" Then
            FuncError = FuncError & FieldName & " cannot be Blank " & vbCrLf
        Else
            If Not Len(Fieldvalue) = FieldLength Then
                FuncError = FuncError & " Length of " & FieldName & " Must be " & FieldLength & vbCrLf
            End If

            If Not UCase(Fieldvalue) = "S" And Not UCase(Fieldvalue) = "P" Then
                FuncError = FuncError & " " & FieldName & " Must be either S or P.S for Sale and P for Purchase." & vbCrLf
            End If
        End If

        Return FuncError
    End Function
#End Region

#Region " Check Vat or Non-Vat Validation"

    ''' <summary>
    ''' Accepts only "V", "NV" or "AT", ignoring case. FieldLength is not tested, and any other
    ''' value such as "VAT" returns the single message listing the choices.
    ''' </summary>
    Public Function FuncVatOrNonVat(ByVal Fieldvalue As String, ByVal FieldLength As Integer, ByVal FieldName As String) As String
        FuncError = ""

        If String.IsNullOrEmpty(Fieldvalue) Or Fieldvalue = "" Then
            FuncError = FuncError & FieldName & " cannot be Blank " & vbCrLf
        Else
            If Not UCase(Fieldvalue) = "V" And Not UCase(Fieldvalue) = "NV" And Not UCase(Fieldvalue) = "AT" Then
                FuncError = FuncError & " " & FieldName & " Must be either V or NV or AT for Vat and NV for Non-Vat or AT for Additional Tax." & vbCrLf
            End If
        End If

        Return FuncError
    End Function
#End Region

#Region " Check ReturnType Validation "
    ''' <summary>
    ''' Takes the two allowed values from the field's own label: ChkValue1 is the one character
    ''' after the first "(", and ChkValue2 is FieldLength characters after the first "/". With
    ''' FieldName "Return Type (O/R)" and FieldLength 1, they are "O" and "R", so "o" or "R" pass.
    ''' Without "(" in the label, InStr returns 0 and ChkValue1 becomes the label's first character.
    ''' </summary>
    Public Function FuncType(ByVal Fieldvalue As String, ByVal FieldLength As Integer, ByVal FieldName As String) As String
        FuncError = ""

        If String.IsNullOrEmpty(Fieldvalue) Or Fieldvalue = "" Then
            FuncError = FuncError & FieldName & " cannot be Blank " & vbCrLf
        Else
            Dim ChkValue1 As String = Mid(FieldName, InStr(FieldName, "(") + 1, 1)
            Dim ChkValue2 As String = Mid(FieldName, InStr(FieldName, "/") + 1, FieldLength)

            If String.IsNullOrEmpty(Fieldvalue) Or Fieldvalue = "" Then
                FuncError = FuncError & " " & FieldName & " Must be either " & ChkValue1 & " or " & ChkValue2 & vbCrLf
            End If

            If Not UCase(Fieldvalue) = UCase(ChkValue1) And Not UCase(Fieldvalue) = UCase(ChkValue2) Then
                FuncError = FuncError & " " & FieldName & " Must be either " & ChkValue1 & " or " & ChkValue2 & vbCrLf
            End If
        End If

        Return FuncError
    End Function
#End Region

#Region " Check Seller TIN Number Validation "

    ''' <summary>
    ''' Checks a seller or purchaser TIN with the same blank, length and numeric rules as FuncTin,
    ''' but requires the value to differ from TinGlobal, so a sheet cannot list the dealer's own TIN
    ''' here.
    ''' </summary>
    Public Function FuncSTin(ByVal DealerTin As String, ByVal FieldLength As Integer, ByVal FieldName As String) As String
        FuncError = ""

        If String.IsNullOrEmpty(DealerTin) Or DealerTin = "" Then
            FuncError = FuncError & FieldName & " cannot be Blank " & vbCrLf
        Else
            If DealerTin = TinGlobal Then
                FuncError = FuncError & " Invalid " & FieldName & ".Seller/Purchase TIN should be different from Dealer TIN" & vbCrLf
            End If

            If Not Len(DealerTin) = FieldLength Then
                If Mid(DealerTin, 1, 1) <> "0" And Len(DealerTin) = 10 Then
                    ExcelValue = "0" & DealerTin
                Else
                    FuncError = FuncError & " Length of " & FieldName & " Must be " & FieldLength & vbCrLf
                End If
            End If

            If Not IsNumeric(DealerTin) Then
                FuncError = FuncError & " " & FieldName & " Must be Numeric." & vbCrLf
            End If
        End If

        Return FuncError
    End Function

#End Region


#Region " Check EXUP TIN Number Validation "

    ''' <summary>
    ''' Checks an 11-character numeric TIN. The check methods do not pad this type, so a 10-digit
    ''' value gets the length message, and FieldLength plays no part.
    ''' </summary>
    Public Function FuncEXUPTin(ByVal EXUPTin As String, ByVal FieldLength As Integer, ByVal FieldName As String) As String
        FuncError = ""

        If String.IsNullOrEmpty(EXUPTin) Or EXUPTin = "" Then
            FuncError = FuncError & FieldName & " cannot be Blank " & vbCrLf
        Else

            If Not IsNumeric(EXUPTin) Then
                FuncError = FuncError & " " & FieldName & " Must be Numeric." & vbCrLf
            End If

            If Not Len(EXUPTin) = 11 Then
                FuncError = FuncError & " " & FieldName & " Must be 11 digits only." & vbCrLf
            End If
        End If

        Return FuncError
    End Function

#End Region

    ''' <summary>
    ''' Writes one element to the currently open XMLFile. RSData is trimmed but not passed through
    ''' SecurityElement.Escape, so characters such as &lt; or &amp; go into the file as they are.
    ''' </summary>
    Public Sub GenerateXML(ByVal RSData As String, ByVal TagXML As String)
        XMLFile.WriteLine("<" & TagXML & ">" & Trim(RSData) & "</" & TagXML & ">")
    End Sub

    ''' <summary>
    ''' Flags "1" and "2" both open a &lt;Record&gt;. Any other flag writes nothing and appends
    ''' "Invalid Type" to ErrorMessage, which the check loops reset before each cell.
    ''' </summary>
    Public Sub OpenRootTag(ByVal XMLFileFlag As String)
        If XMLFileFlag = "1" Then
            XMLFile.WriteLine("<Record>")
        ElseIf XMLFileFlag = "2" Then
            XMLFile.WriteLine("<Record>")
        Else
            ErrorMessage = ErrorMessage & "Invalid Type"
        End If
    End Sub

    ''' <summary>
    ''' Closes a &lt;Record&gt; for flags "1" and "2" and ignores any other value.
    ''' </summary>
    Public Sub CloseRootTag(ByVal XMLFileFlag As String)
        If XMLFileFlag = "1" Then
            XMLFile.WriteLine("</Record>")
        ElseIf XMLFileFlag = "2" Then
            XMLFile.WriteLine("</Record>")
        End If
    End Sub



#Region " ChkExcelVer "
    ''' <summary>
    ''' The connection uses HDR=NO, so the sheet's first line comes back as data row 0, and TOP 1
    ''' reads only that line. The result is True only when the cell at ColumnIndex equals "MIVEZA"
    ''' exactly. IMEX=1 makes ACE return mixed-type columns as text. A sheet with no rows raises an
    ''' error at Rows(0) instead of returning False.
    ''' </summary>
    Public Function ChkValidExcelFile(ByVal file As String, ByVal Sheet As String, ByVal ColumnIndex As Integer) As Boolean
        Dim oconn As OleDb.OleDbConnection = New OleDb.OleDbConnection
        Dim ocmd As OleDb.OleDbCommand = New OleDb.OleDbCommand
        Dim oda As OleDbDataAdapter = New OleDb.OleDbDataAdapter
        Dim dtst As New DataSet
        ' The workbook path is placed directly in the connection string; "Excel 12.0 Xml" is the
        ' ACE setting for .xlsx workbooks.
        oconn.ConnectionString = "Provider=Microsoft.ACE.OLEDB.12.0;Data Source=" & file & ";Extended Properties=""Excel 12.0 Xml;MaxScanRows=0;HDR=NO;IMEX=1;"";Persist Security Info=False"
        Dim Sql As String = String.Empty
        ' Sheet has to be one of the names below; for any other value Sql stays empty and the
        ' command has no statement to run.
        If Sheet = "Main_Form" Then
            Sql = "SELECT  top 1 * FROM [Main_Form$]"
        End If

        If Sheet = "Annexure_1" Then
            Sql = "SELECT  top 1 * FROM [Annexure_1$]"
        End If
        If Sheet = "Annexure_2" Then
            Sql = "SELECT top 1 * FROM [Annexure_2$]"
        End If
        If Sheet = "Annexure_3" Then
            Sql = "SELECT top 1 * FROM [Annexure_3$]"
        End If
        If Sheet = "Annexure_4" Then
            Sql = "SELECT top 1 * FROM [Annexure_4$]"
        End If
        If Sheet = "Annexure_5" Then
            Sql = "SELECT top 1 * FROM [Annexure_5$]"
        End If
        If Sheet = "Annexure_5a" Then
            Sql = "SELECT top 1 * FROM [Annexure_5a$]"
        End If
        If Sheet = "Annexure_6" Then
            Sql = "SELECT top 1 * FROM [Annexure_6$]"
        End If
        If Sheet = "Annexure_7" Then
            Sql = "SELECT top 1 * FROM [Annexure_7$]"
        End If
        If Sheet = "Annexure_8a" Then
            Sql = "SELECT top 1 * FROM [Annexure_8a$]"
        End If
        If Sheet = "Annexure_8b" Then
            Sql = "SELECT top 1 * FROM [Annexure_8b$]"
        End If
        If Sheet = "Annexure_8c" Then
            Sql = "SELECT top 1 * FROM [Annexure_8c$]"
        End If
        If Sheet = "Annexure_8d" Then
            Sql = "SELECT top 1 * FROM [Annexure_8d$]"
        End If
        If Sheet = "Annexure_a" Then
            Sql = "SELECT top 1 * FROM [Annexure_a$]"
        End If
        If Sheet = "Annexure_b" Then
            Sql = "SELECT top 1 * FROM [Annexure_b$]"
        End If
        If Sheet = "Annexure_c" Then
            Sql = "SELECT top 1 * FROM [Annexure_c$]"
        End If
        If Sheet = "Annexure_d" Then
            Sql = "SELECT top 1 * FROM [Annexure_d$]"
        End If
        If Sheet = "Annexure_e" Then
            Sql = "SELECT top 1 * FROM [Annexure_e$]"
        End If
        If Sheet = "CommAgent" Then
            Sql = "SELECT top 1 * FROM [CommAgent$]"
        End If
        If Sheet = "Branch_Detail" Then
            Sql = "SELECT top 1 * FROM [Branch_Detail$]"
        End If
        ' Finally closes the connection even when Open or Fill throws, and the exception still
        ' reaches the caller.
        Try
            oconn.Open()
            ocmd = New OleDb.OleDbCommand(Sql, oconn)
            oda.SelectCommand = ocmd
            oda.Fill(dtst, "Data")
        Finally
            oconn.Close()
        End Try

        ' IIf turns a DBNull cell into an empty string, so a blank marker cell compares unequal
        ' instead of failing; a ColumnIndex past the last column raises.
        If IIf(IsDBNull(dtst.Tables("Data").Rows(0).Item(ColumnIndex)), "", dtst.Tables("Data").Rows(0).Item(ColumnIndex)) = "MIVEZA" Then
            ChkValidExcelFile = True
        Else
            ChkValidExcelFile = False
        End If

    End Function
#End Region

#Region " Create Zip File"
    ''' <summary>
    ''' Packs one file into a new ZIP with the Ionic (DotNetZip) library. Save writes to the storage
    ''' path and name joined as given, so the path needs its trailing backslash, and Using disposes
    ''' the ZipFile after saving.
    ''' </summary>
    Public Sub CreateZipFile(ByVal zipFileStoragePath As String, ByVal zipFileName As String, ByVal fileToCompress As String)

        Using zip As ZipFile = New ZipFile()
            ' The password is set before AddFile, so the entry added next is protected with it.
            zip.Password = "ZIP_PASSWORD_PLACEHOLDER"
            ' The empty directory argument places the file at the archive root without its folder
            ' path.
            zip.AddFile(Path.GetFullPath(fileToCompress), "")
            zip.Save(zipFileStoragePath & zipFileName)
        End Using
    End Sub
#End Region

#Region " Validate Excel Data"
    ''' <summary>
    ''' Reads back the XML files the check methods produced in XMLPath and cross-checks them. Files
    ''' are matched by name without regard to case; each known one is loaded with DataSet.ReadXml,
    ''' and its first table is copied. A sheet whose file is absent keeps an empty DataTable and is
    ''' skipped. Returns False when the main form is missing or any loaded sheet's first TIN or year
    ''' differs from the main form's, after showing the collected messages.
    ''' </summary>
    Public Function ValidateExcelData(ByVal XMLPath As String) As Boolean
        Dim strMessage As String = String.Empty
        Dim DS As New DataSet
        Dim DTMain As New DataTable
        Dim DTAnnx1 As New DataTable
        Dim DTAnnx2 As New DataTable
        Dim DTAnnx3 As New DataTable
        Dim DTAnnx4 As New DataTable
        Dim DTAnnx5 As New DataTable
        Dim DTAnnx5a As New DataTable
        Dim DTAnnx6 As New DataTable
        Dim DTAnnx7 As New DataTable
        Dim DTAnnx8a As New DataTable
        Dim DTAnnx8b As New DataTable
        Dim DTAnnx8c As New DataTable
        Dim DTAnnx8d As New DataTable
        Dim DTAnnxA As New DataTable
        Dim DTAnnxB As New DataTable
        Dim DTAnnxC As New DataTable
        Dim DTAnnxD As New DataTable
        Dim DTAnnxE As New DataTable
        Dim DTCommAgent As New DataTable
        Dim DTBranchDetail As New DataTable
        ' Only the top level of the folder is searched for *.xml files.
        Dim DirXMLFile As DirectoryInfo = New DirectoryInfo(Trim(XMLPath))
        Dim FileXML As FileInfo() = DirXMLFile.GetFiles("*.xml")
        Dim AllSheetsMatch As Boolean = True
        Dim XMLFile As FileInfo
        Dim DealerTinMain As String = String.Empty
        Dim AssessmentYearMain As String = String.Empty
        ' Each match builds a new DataSet so tables from different files never mix, and Copy keeps
        ' the table after DS is replaced on the next match.
        For Each XMLFile In FileXML
            If UCase(XMLFile.Name) = UCase("Form52MainForm.XML") Then
                DS = New DataSet
                DS.Clear()
                DS.Dispose()
                ' ReadXml infers the schema, so column order follows the element order of the
                ' first record; Item(0) and Item(1) below are the first two tags written for each
                ' sheet.
                DS.ReadXml(XMLPath & "\Form52MainForm.xml")
                DTMain = DS.Tables(0).Copy
            End If
            If UCase(XMLFile.Name) = UCase("Form52Annexure1.XML") Then
                DS = New DataSet
                DS.Clear()
                DS.Dispose()
                DS.ReadXml(XMLPath & "\Form52Annexure1.xml")
                DTAnnx1 = DS.Tables(0).Copy
            End If
            If UCase(XMLFile.Name) = UCase("Form52Annexure2.XML") Then
                DS = New DataSet
                DS.Clear()
                DS.Dispose()
                DS.ReadXml(XMLPath & "\Form52Annexure2.xml")
                DTAnnx2 = DS.Tables(0).Copy
            End If
            If UCase(XMLFile.Name) = UCase("Form52Annexure3.XML") Then
                DS = New DataSet
                DS.Clear()
                DS.Dispose()
                DS.ReadXml(XMLPath & "\Form52Annexure3.xml")
                DTAnnx3 = DS.Tables(0).Copy
            End If
            If UCase(XMLFile.Name) = UCase("Form52Annexure4.XML") Then
                DS = New DataSet
                DS.Clear()
                DS.Dispose()
                DS.ReadXml(XMLPath & "\Form52Annexure4.xml")
                DTAnnx4 = DS.Tables(0).Copy
            End If
            If UCase(XMLFile.Name) = UCase("Form52Annexure5.XML") Then
                DS = New DataSet
                DS.Clear()
                DS.Dispose()
                DS.ReadXml(XMLPath & "\Form52Annexure5.xml")
                DTAnnx5 = DS.Tables(0).Copy
            End If
            If UCase(XMLFile.Name) = UCase("Form52Annexure5a.XML") Then
                DS = New DataSet
                DS.Clear()
                DS.Dispose()
                DS.ReadXml(XMLPath & "\Form52Annexure5a.xml")
                DTAnnx5a = DS.Tables(0).Copy
            End If
            If UCase(XMLFile.Name) = UCase("Form52Annexure6.XML") Then
                DS = New DataSet
                DS.Clear()
                DS.Dispose()
                DS.ReadXml(XMLPath & "\Form52Annexure6.xml")
                DTAnnx6 = DS.Tables(0).Copy
            End If
            If UCase(XMLFile.Name) = UCase("Form52Annexure7.XML") Then
                DS = New DataSet
                DS.Clear()
                DS.Dispose()
                DS.ReadXml(XMLPath & "\Form52Annexure7.xml")
                DTAnnx7 = DS.Tables(0).Copy
            End If
            If UCase(XMLFile.Name) = UCase("Form52Annexure8a.XML") Then
                DS = New DataSet
                DS.Clear()
                DS.Dispose()
                DS.ReadXml(XMLPath & "\Form52Annexure8a.xml")
                DTAnnx8a = DS.Tables(0).Copy
            End If
            If UCase(XMLFile.Name) = UCase("Form52Annexure8b.XML") Then
                DS = New DataSet
                DS.Clear()
                DS.Dispose()
                DS.ReadXml(XMLPath & "\Form52Annexure8b.xml")
                DTAnnx8b = DS.Tables(0).Copy
            End If
            If UCase(XMLFile.Name) = UCase("Form52Annexure8c.XML") Then
                DS = New DataSet
                DS.Clear()
                DS.Dispose()
                DS.ReadXml(XMLPath & "\Form52Annexure8c.xml")
                DTAnnx8c = DS.Tables(0).Copy
            End If
            If UCase(XMLFile.Name) = UCase("Form52Annexure8d.XML") Then
                DS = New DataSet
                DS.Clear()
                DS.Dispose()
                DS.ReadXml(XMLPath & "\Form52Annexure8d.xml")
                DTAnnx8d = DS.Tables(0).Copy
            End If
            If UCase(XMLFile.Name) = UCase("Form52AnnexureA.XML") Then
                DS = New DataSet
                DS.Clear()
                DS.Dispose()
                DS.ReadXml(XMLPath & "\Form52AnnexureA.xml")
                DTAnnxA = DS.Tables(0).Copy
            End If
            If UCase(XMLFile.Name) = UCase("Form52AnnexureB.XML") Then
                DS = New DataSet
                DS.Clear()
                DS.Dispose()
                DS.ReadXml(XMLPath & "\Form52AnnexureB.xml")
                DTAnnxB = DS.Tables(0).Copy
            End If
            If UCase(XMLFile.Name) = UCase("Form52AnnexureC.XML") Then
                DS = New DataSet
                DS.Clear()
                DS.Dispose()
                DS.ReadXml(XMLPath & "\Form52AnnexureC.xml")
                DTAnnxC = DS.Tables(0).Copy
            End If
            If UCase(XMLFile.Name) = UCase("Form52AnnexureD.xml") Then
                DS = New DataSet
                DS.Clear()
                DS.Dispose()
                DS.ReadXml(XMLPath & "\Form52AnnexureD.xml")
                DTAnnxD = DS.Tables(0).Copy
            End If
            If UCase(XMLFile.Name) = UCase("Form52AnnexureE.xml") Then
                DS = New DataSet
                DS.Clear()
                DS.Dispose()
                DS.ReadXml(XMLPath & "\Form52AnnexureE.xml")
                DTAnnxE = DS.Tables(0).Copy
            End If
            If UCase(XMLFile.Name) = UCase("Form52CommAgent.xml") Then
                DS = New DataSet
                DS.Clear()
                DS.Dispose()
                DS.ReadXml(XMLPath & "\Form52CommAgent.xml")
                DTCommAgent = DS.Tables(0).Copy
            End If
            If UCase(XMLFile.Name) = UCase("Form52BranchDetail.xml") Then
                DS = New DataSet
                DS.Clear()
                DS.Dispose()
                DS.ReadXml(XMLPath & "\Form52BranchDetail.xml")
                DTBranchDetail = DS.Tables(0).Copy
            End If
        Next
        ' A missing or empty main form is reported at once in its own message box. The same line
        ' stays in strMessage and is shown again in the summary below.
        If DTMain.Rows.Count = 0 Then
            strMessage = strMessage & ">> Main Form is Mandatory to upload" & vbCrLf
            MsgBox(strMessage)
            AllSheetsMatch = False
        End If
        ' The main form's first two fields, trimmed, are the reference values every other sheet is
        ' compared with.
        If DTMain.Rows.Count > 0 Then
            DealerTinMain = Trim(DTMain.Rows(0).Item(0).ToString)
            AssessmentYearMain = Trim(DTMain.Rows(0).Item(1).ToString)
        End If
        ' A sheet fails if either its TIN or its year differs. When the main form is absent, both
        ' references are empty, so any loaded sheet with non-empty values is also reported.
        If DTAnnx1.Rows.Count > 0 Then
            If Not DTAnnx1.Rows(0).Item(0).ToString = DealerTinMain Or Not DTAnnx1.Rows(0).Item(1).ToString = AssessmentYearMain Then
                strMessage = strMessage & ">> Tin Number/Assessment Year  in Annexure1 Sheet does not Match with Main Form." & vbCrLf
                AllSheetsMatch = False
            End If
        End If
        If DTAnnx2.Rows.Count > 0 Then
            If Not DTAnnx2.Rows(0).Item(0).ToString = DealerTinMain Or Not DTAnnx2.Rows(0).Item(1).ToString = AssessmentYearMain Then
                strMessage = strMessage & ">> Tin Number/Assessment Year  in Annexure2  Sheet does not Match with Main Form." & vbCrLf
                AllSheetsMatch = False
            End If
        End If
        If DTAnnx3.Rows.Count > 0 Then
            If Not DTAnnx3.Rows(0).Item(0).ToString = DealerTinMain Or Not DTAnnx3.Rows(0).Item(1).ToString = AssessmentYearMain Then
                strMessage = strMessage & ">> Tin Number/Assessment Year   in Annexure-3 Sheet does not Match with Main Form." & vbCrLf
                AllSheetsMatch = False
            End If
        End If
        If DTAnnx4.Rows.Count > 0 Then
            If Not DTAnnx4.Rows(0).Item(0).ToString = DealerTinMain Or Not DTAnnx4.Rows(0).Item(1).ToString = AssessmentYearMain Then
                strMessage = strMessage & ">> Tin Number/Assessment Year  in Annexure-4 Sheet does not Match with Main Form." & vbCrLf
                AllSheetsMatch = False
            End If
        End If
        If DTAnnx5.Rows.Count > 0 Then
            If Not DTAnnx5.Rows(0).Item(0).ToString = DealerTinMain Or Not DTAnnx5.Rows(0).Item(1).ToString = AssessmentYearMain Then
                strMessage = strMessage & ">> Tin Number/Assessment Year  in Annexure-5 Sheet does not Match with Main Form." & vbCrLf
                AllSheetsMatch = False
            End If
        End If

        If DTAnnx5a.Rows.Count > 0 Then
            If Not DTAnnx5a.Rows(0).Item(0).ToString = DealerTinMain Or Not DTAnnx5a.Rows(0).Item(1).ToString = AssessmentYearMain Then
                strMessage = strMessage & ">> Tin Number/Assessment Year in Annexure-5a Sheet does not Match with Main Form." & vbCrLf
                AllSheetsMatch = False
            End If
        End If

        If DTAnnx6.Rows.Count > 0 Then
            If Not DTAnnx6.Rows(0).Item(0).ToString = DealerTinMain Or Not DTAnnx6.Rows(0).Item(1).ToString = AssessmentYearMain Then
                strMessage = strMessage & ">> Tin Number/Assessment Year in Annexure-6 Sheet does not Match with Main Form." & vbCrLf
                AllSheetsMatch = False
            End If
        End If
        If DTAnnx7.Rows.Count > 0 Then
            If Not DTAnnx7.Rows(0).Item(0).ToString = DealerTinMain Or Not DTAnnx7.Rows(0).Item(1).ToString = AssessmentYearMain Then
                strMessage = strMessage & ">> Tin Number/Assessment Year in Annexure-7 Sheet does not Match with Main Form." & vbCrLf
                AllSheetsMatch = False
            End If
        End If
        If DTAnnx8a.Rows.Count > 0 Then
            If Not DTAnnx8a.Rows(0).Item(0).ToString = DealerTinMain Or Not DTAnnx8a.Rows(0).Item(1).ToString = AssessmentYearMain Then
                strMessage = strMessage & ">> Tin Number/Assessment Year in Annexure-8a Sheet does not Match with Main Form." & vbCrLf
                AllSheetsMatch = False
            End If
        End If

        If DTAnnx8b.Rows.Count > 0 Then
            If Not DTAnnx8b.Rows(0).Item(0).ToString = DealerTinMain Or Not DTAnnx8b.Rows(0).Item(1).ToString = AssessmentYearMain Then
                strMessage = strMessage & ">> Tin Number/Assessment Year in Annexure-8b Sheet does not Match with Main Form." & vbCrLf
                AllSheetsMatch = False
            End If
        End If

        If DTAnnx8c.Rows.Count > 0 Then
            If Not DTAnnx8c.Rows(0).Item(0).ToString = DealerTinMain Or Not DTAnnx8c.Rows(0).Item(1).ToString = AssessmentYearMain Then
                strMessage = strMessage & ">> Tin Number/Assessment Year in Annexure-8c Sheet does not Match with Main Form." & vbCrLf
                AllSheetsMatch = False
            End If
        End If

        If DTAnnx8d.Rows.Count > 0 Then
            If Not DTAnnx8d.Rows(0).Item(0).ToString = DealerTinMain Or Not DTAnnx8d.Rows(0).Item(1).ToString = AssessmentYearMain Then
                strMessage = strMessage & ">> Tin Number/Assessment Year  in Annexure-8d Sheet does not Match with Main Form." & vbCrLf
                AllSheetsMatch = False
            End If
        End If
        If DTAnnxA.Rows.Count > 0 Then
            If Not DTAnnxA.Rows(0).Item(0).ToString = DealerTinMain Or Not DTAnnxA.Rows(0).Item(1).ToString = AssessmentYearMain Then
                strMessage = strMessage & ">> Tin Number/Assessment Year  in Annexure-A Sheet does not Match with Main Form." & vbCrLf
                AllSheetsMatch = False
            End If
        End If
        If DTAnnxB.Rows.Count > 0 Then
            If Not DTAnnxB.Rows(0).Item(0).ToString = DealerTinMain Or Not DTAnnxB.Rows(0).Item(1).ToString = AssessmentYearMain Then
                strMessage = strMessage & ">> Tin Number/Assessment Year  in Annexure-B Sheet does not Match with Main Form." & vbCrLf
                AllSheetsMatch = False
            End If
        End If
        If DTAnnxC.Rows.Count > 0 Then
            If Not DTAnnxC.Rows(0).Item(0).ToString = DealerTinMain Or Not DTAnnxC.Rows(0).Item(1).ToString = AssessmentYearMain Then
                strMessage = strMessage & ">> Tin Number/Assessment Year  in Annexure-C Sheet does not Match with Main Form." & vbCrLf
                AllSheetsMatch = False
            End If
        End If
        If DTAnnxD.Rows.Count > 0 Then
            If Not DTAnnxD.Rows(0).Item(0).ToString = DealerTinMain Or Not DTAnnxD.Rows(0).Item(1).ToString = AssessmentYearMain Then
                strMessage = strMessage & ">> Tin Number/Assessment Year  in Annexure-D Sheet does not Match with Main Form." & vbCrLf
                AllSheetsMatch = False
            End If
        End If
        If DTAnnxE.Rows.Count > 0 Then
            If Not DTAnnxE.Rows(0).Item(0).ToString = DealerTinMain Or Not DTAnnxE.Rows(0).Item(1).ToString = AssessmentYearMain Then
                strMessage = strMessage & ">> Tin Number/Assessment Year  in Annexure-E Sheet does not Match with Main Form." & vbCrLf
                AllSheetsMatch = False
            End If
        End If
        If DTCommAgent.Rows.Count > 0 Then
            If Not DTCommAgent.Rows(0).Item(0).ToString = DealerTinMain Or Not DTCommAgent.Rows(0).Item(1).ToString = AssessmentYearMain Then
                strMessage = strMessage & ">> Tin Number/Assessment Year in CommAgent Sheet does not Match with Main Form." & vbCrLf
                AllSheetsMatch = False
            End If
        End If
        If DTBranchDetail.Rows.Count > 0 Then
            If Not DTBranchDetail.Rows(0).Item(0).ToString = DealerTinMain Or Not DTBranchDetail.Rows(0).Item(1).ToString = AssessmentYearMain Then
                strMessage = strMessage & ">> Tin Number/Assessment Year in BranchDetail Sheet does not Match with Main Form." & vbCrLf
                AllSheetsMatch = False
            End If
        End If
        ' All mismatch lines are shown together with one closing instruction, and any message at
        ' all forces a False result.
        If Len(Trim(strMessage)) > 0 Then
            strMessage = strMessage & "Please Rectify these Errors,Validate and Create ZIP's Again and then try to Upload Files"
            MsgBox(strMessage)
            AllSheetsMatch = False
        End If

        Return AllSheetsMatch
    End Function
#End Region

End Module
