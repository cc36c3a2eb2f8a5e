Imports System.IO
Imports System.Data.OleDb
Imports System.Drawing.Color
Imports Ionic.Zip


Partial Public Class MenuPage
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Checks the Annexure_e sheet. It either writes an error file under Form52Errors or writes XML
    ''' under XML, both beside the selected workbook, then sets the link, label and icon to match
    ''' the outcome.
    ''' </summary>
    Private Sub lnkAnnexureE_LinkClicked(ByVal sender As System.Object, _
ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs)
        Try
            ' Assigned on every click, before the folder checks below call through it.
            ReturnForm52.Validate.fso1 = New Scripting.FileSystemObject
            ' UCase makes the name check case-insensitive, so "ReturnForm52.xlsx" passes. Only
            ' that file name is accepted, and the folder it sits in does not matter.
            If (UCase(Path.GetFileName(OpenFileDialog1.FileName)) <> "RETURNFORM52.XLSX") And _
            (UCase(Path.GetFileName(OpenFileDialog1.FileName)) <> "RETURNFORM52.XLSX") Then
                MsgBox("Sorry, Incorrect file selected", vbCritical, "File not correct")
                Exit Sub
            End If

            ' The output folders are created before any validation runs, because the messages
            ' below send the user to Form52Errors or XML whatever the outcome. ZIP is created here
            ' as well, although this handler never writes to it.
            If Not (ReturnForm52.Validate.fso1.FolderExists(Path.GetDirectoryName(OpenFileDialog1.FileName) + "\Form52Errors")) Then
                ReturnForm52.Validate.fso1.CreateFolder(Path.GetDirectoryName(OpenFileDialog1.FileName) + "\Form52Errors")
            End If
            If Not (ReturnForm52.Validate.fso1.FolderExists(Path.GetDirectoryName(OpenFileDialog1.FileName) + "\XML")) Then
                ReturnForm52.Validate.fso1.CreateFolder(Path.GetDirectoryName(OpenFileDialog1.FileName) + "\XML")
            End If
            If Not (ReturnForm52.Validate.fso1.FolderExists(Path.GetDirectoryName(OpenFileDialog1.FileName) + "\ZIP")) Then
                ReturnForm52.Validate.fso1.CreateFolder(Path.GetDirectoryName(OpenFileDialog1.FileName) + "\ZIP")
            End If

            ' The 10 must equal the number of entries in each list built below. A sheet with a
            ' different layout stops here, before anything is loaded.
            If Not ReturnForm52.Validate.ChkValidExcelFile(OpenFileDialog1.FileName, "Annexure_e", 10) Then
                lblerr.ForeColor = Color.Red
                lblerr.Text = "Invalid Excel File.Please download Latest Excel Files from www.taxportal.example"
                lblerr.Visible = True
                Exit Sub
            End If

            ' The previous sheet's table is released before LoadData puts a new table in its
            ' place. dt must already hold a table at this point, otherwise Clear throws and the
            ' catch below shows the generic message.
            dt.Clear()
            dt.Dispose()
            ' In OLE DB queries against Excel, a sheet name followed by $ addresses the whole
            ' worksheet.
            SQL = "SELECT * FROM [Annexure_e$]"
            dt = SqlDataFunctions.LoadData(OpenFileDialog1.FileName, SQL, "Annexure_e")

            ' These four lists run in parallel. Entry i in each one describes column i of the
            ' sheet: its type check, maximum length, display name and XML tag. For example, index
            ' 3 is "STin", "11", "Purchaser TIN" and "PurchaserTin". Adding, removing or
            ' reordering a column means changing all four lists, plus the count passed to
            ' ChkValidExcelFile.
            Dim fldlist As New ArrayList
            Dim fldlength As New ArrayList
            Dim fldname As New ArrayList
            Dim fldtag As New ArrayList

            fldlist.Add("TIN")
            fldlist.Add("AYear")
            fldlist.Add("Char")
            fldlist.Add("STin")
            fldlist.Add("Char")
            fldlist.Add("Char")
            fldlist.Add("Number")
            fldlist.Add("Date")
            fldlist.Add("Char")
            fldlist.Add("Number")

            ' Lengths are stored as strings, in the same order as fldlist.
            fldlength.Add("11")
            fldlength.Add("9")
            fldlength.Add("250")
            fldlength.Add("11")
            fldlength.Add("25")
            fldlength.Add("25")
            fldlength.Add("18")
            fldlength.Add("10")
            fldlength.Add("200")
            fldlength.Add("18")

            fldname.Add("Dealer TIN")
            fldname.Add("Assessment Year")
            fldname.Add("Purchaser Name")
            fldname.Add("Purchaser TIN")
            fldname.Add("O.C.Stamp No")
            fldname.Add("Corresponding no")
            fldname.Add("Bill No")
            fldname.Add("Date")
            fldname.Add("Commodity Name")
            fldname.Add("Goods Value")

            fldtag.Add("DealerTin")
            fldtag.Add("AssYear")
            fldtag.Add("PurchaserName")
            fldtag.Add("PurchaserTin")
            fldtag.Add("StampNo")
            fldtag.Add("Correspondingno")
            fldtag.Add("BillNo")
            fldtag.Add("Date")
            fldtag.Add("CommodityName")
            fldtag.Add("GoodsValue")

            ' An empty sheet stops before CheckValues, so no error file or XML is written and
            ' lblerr keeps its earlier text.
            If dt.Rows.Count = 0 Then
                LinkAnnxE.Text = "No Data Found.."
                Exit Sub
            End If

            ' The folder passed here is the workbook's own folder. The messages below assume the
            ' output lands in its Form52Errors and XML subfolders.
            If Not ReturnForm52.Validate.CheckValues(dt, fldlist, fldlength, fldname, fldtag, "Annexure_e", Path.GetDirectoryName(OpenFileDialog1.FileName).ToString) Then
                lblerr.Text = "Error Found.Please refer to error file at " + Path.GetDirectoryName(OpenFileDialog1.FileName).ToString + "\Form52Errors"
                lblerr.ForeColor = Color.Red
                lblerr.Visible = True
                ' The link stays enabled after errors, so the user can run the check again once
                ' the sheet is corrected.
                LinkAnnxE.Enabled = True
                LinkAnnxE.Text = "Remove Errors"
                PB19.Visible = True
                ' The red state is shown with the PictureBox's ErrorImage. The success branch only
                ' makes the box visible and keeps whatever Image it already had.
                PB19.Image = PB19.ErrorImage
            Else
                lblerr.Text = "XML Files created at " + Path.GetDirectoryName(OpenFileDialog1.FileName).ToString + "\XML"
                lblerr.ForeColor = Color.Green
                lblerr.Visible = True
                ' On success the link is disabled, so the same sheet cannot be processed twice
                ' from this form.
                LinkAnnxE.Enabled = False
                LinkAnnxE.Text = "Success"
                LinkAnnxE.ForeColor = Color.Green
                PB19.Visible = True
            End If

        Catch ex As Exception
            ' Every failure ends here, including folder creation, the OLE DB load and the checks.
            ' The exception detail is not shown to the user.
            MsgBox("An Error Occured in the application.Please check the data in your excel sheet.If the problem persist,please contact Commercial Taxes Department", MsgBoxStyle.Critical)
        End Try
    End Sub


    ''' <summary>
    ''' Same flow as the Annexure_e handler, applied to the CommAgent sheet's seven columns.
    ''' </summary>
    Private Sub lnkcommAgent_LinkClicked(ByVal sender As System.Object, _
    ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) _
    Handles lnkcommAgent.LinkClicked
        Try

            ReturnForm52.Validate.fso1 = New Scripting.FileSystemObject
            If (UCase(Path.GetFileName(OpenFileDialog1.FileName)) <> "RETURNFORM52.XLSX") And _
            (UCase(Path.GetFileName(OpenFileDialog1.FileName)) <> "RETURNFORM52.XLSX") Then
                MsgBox("Sorry, Incorrect file selected", vbCritical, "File not correct")
                Exit Sub
            End If

            If Not (ReturnForm52.Validate.fso1.FolderExists(Path.GetDirectoryName(OpenFileDialog1.FileName) + "\Form52Errors")) Then
                ReturnForm52.Validate.fso1.CreateFolder(Path.GetDirectoryName(OpenFileDialog1.FileName) + "\Form52Errors")
            End If
            If Not (ReturnForm52.Validate.fso1.FolderExists(Path.GetDirectoryName(OpenFileDialog1.FileName) + "\XML")) Then
                ReturnForm52.Validate.fso1.CreateFolder(Path.GetDirectoryName(OpenFileDialog1.FileName) + "\XML")
            End If
            If Not (ReturnForm52.Validate.fso1.FolderExists(Path.GetDirectoryName(OpenFileDialog1.FileName) + "\ZIP")) Then
                ReturnForm52.Validate.fso1.CreateFolder(Path.GetDirectoryName(OpenFileDialog1.FileName) + "\ZIP")
            End If

            ' 7 matches the seven entries in each list below.
            If Not ReturnForm52.Validate.ChkValidExcelFile(OpenFileDialog1.FileName, "CommAgent", 7) Then
                lblerr.ForeColor = Color.Red
                lblerr.Text = "Invalid Excel File.Please download Latest Excel Files from www.taxportal.example"
                lblerr.Visible = True
                Exit Sub
            End If

            dt.Clear()
            dt.Dispose()
            SQL = "SELECT * FROM [CommAgent$]"
            dt = SqlDataFunctions.LoadData(OpenFileDialog1.FileName, SQL, "CommAgent")

            Dim fldlist As New ArrayList
            Dim fldlength As New ArrayList
            Dim fldname As New ArrayList
            Dim fldtag As New ArrayList

            fldlist.Add("TIN")
            fldlist.Add("AYear")
            fldlist.Add("Char")
            fldlist.Add("Date")
            fldlist.Add("Number")
            fldlist.Add("Number")
            ' SaleOrPurchase with length 1 pairs with the "Type (S/P)" heading, so the column
            ' holds a single character.
            fldlist.Add("SaleOrPurchase")

            fldlength.Add("11")
            fldlength.Add("9")
            fldlength.Add("25")
            fldlength.Add("10")
            fldlength.Add("18")
            fldlength.Add("18")
            fldlength.Add("1")

            fldname.Add("Dealer TIN")
            fldname.Add("Assessment Year")
            fldname.Add("Certificate No.")
            fldname.Add("Date")
            fldname.Add("Goods Value")
            fldname.Add("Tax Amount Paid")
            fldname.Add("Type (S/P)")

            fldtag.Add("DealerTin")
            fldtag.Add("AssYear")
            fldtag.Add("CertificateNo")
            fldtag.Add("Date")
            fldtag.Add("GoodsValue")
            fldtag.Add("TaxAmountPaid")
            fldtag.Add("Type")

            ' With no rows, only the link text changes.
            If dt.Rows.Count = 0 Then
                LinkCommAgent.Text = "No Data Found.."
                Exit Sub
            End If

            If Not ReturnForm52.Validate.CheckValues(dt, fldlist, fldlength, fldname, fldtag, "CommAgent", Path.GetDirectoryName(OpenFileDialog1.FileName).ToString) Then
                lblerr.Text = "Error Found.Please refer to error file at " + Path.GetDirectoryName(OpenFileDialog1.FileName).ToString + "\Form52Errors"
                lblerr.ForeColor = Color.Red
                lblerr.Visible = True
                LinkCommAgent.Enabled = True
                LinkCommAgent.Text = "Remove Errors"
                PB20.Visible = True
                PB20.Image = PB20.ErrorImage
            Else
                lblerr.Text = "XML Files created at " + Path.GetDirectoryName(OpenFileDialog1.FileName).ToString + "\XML"
                lblerr.ForeColor = Color.Green
                lblerr.Visible = True
                LinkCommAgent.Enabled = False
                LinkCommAgent.Text = "Success"
                LinkCommAgent.ForeColor = Color.Green
                PB20.Visible = True
            End If

        Catch ex As Exception
            MsgBox("An Error Occured in the application.Please check the data in your excel sheet.If the problem persist,please contact Commercial Taxes Department", MsgBoxStyle.Critical)
        End Try
    End Sub

    ''' <summary>
    ''' Same flow again, for the Branch_Detail sheet's four columns.
    ''' </summary>
    Private Sub lnkBranchDetail_LinkClicked(ByVal sender As System.Object, _
    ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs)
        Try
            ReturnForm52.Validate.fso1 = New Scripting.FileSystemObject
            If (UCase(Path.GetFileName(OpenFileDialog1.FileName)) <> "RETURNFORM52.XLSX") And _
           (UCase(Path.GetFileName(OpenFileDialog1.FileName)) <> "RETURNFORM52.XLSX") Then
                MsgBox("Sorry, Incorrect file selected", vbCritical, "File not correct")
                Exit Sub
            End If

            If Not (ReturnForm52.Validate.fso1.FolderExists(Path.GetDirectoryName(OpenFileDialog1.FileName) + "\Form52Errors")) Then
                ReturnForm52.Validate.fso1.CreateFolder(Path.GetDirectoryName(OpenFileDialog1.FileName) + "\Form52Errors")
            End If
            If Not (ReturnForm52.Validate.fso1.FolderExists(Path.GetDirectoryName(OpenFileDialog1.FileName) + "\XML")) Then
                ReturnForm52.Validate.fso1.CreateFolder(Path.GetDirectoryName(OpenFileDialog1.FileName) + "\XML")
            End If
            If Not (ReturnForm52.Validate.fso1.FolderExists(Path.GetDirectoryName(OpenFileDialog1.FileName) + "\ZIP")) Then
                ReturnForm52.Validate.fso1.CreateFolder(Path.GetDirectoryName(OpenFileDialog1.FileName) + "\ZIP")
            End If

            ' 4 matches the four entries in each list below.
            If Not ReturnForm52.Validate.ChkValidExcelFile(OpenFileDialog1.FileName, "Branch_Detail", 4) Then
                lblerr.ForeColor = Color.Red
                lblerr.Text = "Invalid Excel File.Please download Latest Excel Files from www.taxportal.example"
                lblerr.Visible = True
                Exit Sub
            End If

            dt.Clear()
            dt.Dispose()
            SQL = "SELECT * FROM [Branch_Detail$]"
            dt = SqlDataFunctions.LoadData(OpenFileDialog1.FileName, SQL, "Branch_Detail")

            Dim fldlist As New ArrayList
            Dim fldlength As New ArrayList
            Dim fldname As New ArrayList
            Dim fldtag As New ArrayList

            ' Dealer TIN and Assessment Year lead every list, with lengths 11 and 9, matching the
            ' other sheets.
            fldlist.Add("TIN")
            fldlist.Add("AYear")
            fldlist.Add("Char")
            fldlist.Add("Char")

            fldlength.Add("11")
            fldlength.Add("9")
            fldlength.Add("200")
            fldlength.Add("250")

            fldname.Add("Dealer TIN")
            fldname.Add("Assessment Year")
            fldname.Add("Branch Name")
            fldname.Add("Branch Address")

            fldtag.Add("DealerTin")
            fldtag.Add("AssYear")
            fldtag.Add("BranchName")
            fldtag.Add("BranchAddress")

            If dt.Rows.Count = 0 Then
                Linkbranchdetail.Text = "No Data Found.."
                Exit Sub
            End If

            If Not ReturnForm52.Validate.CheckValues(dt, fldlist, fldlength, fldname, fldtag, "Branch_Detail", Path.GetDirectoryName(OpenFileDialog1.FileName).ToString) Then
                lblerr.Text = "Error Found.Please refer to error file at " + Path.GetDirectoryName(OpenFileDialog1.FileName).ToString + "\Form52Errors"
                lblerr.ForeColor = Color.Red
                lblerr.Visible = True
                Linkbranchdetail.Enabled = True
                Linkbranchdetail.Text = "Remove Errors"
                PB22.Visible = True
                PB22.Image = PB22.ErrorImage
            Else
                lblerr.Text = "XML Files created at " + Path.GetDirectoryName(OpenFileDialog1.FileName).ToString + "\XML"
                lblerr.ForeColor = Color.Green
                lblerr.Visible = True
                Linkbranchdetail.Enabled = False
                Linkbranchdetail.Text = "Success"
                Linkbranchdetail.ForeColor = Color.Green
                PB22.Visible = True
            End If

        Catch ex As Exception
            MsgBox("An Error Occured in the application.Please check the data in your excel sheet.If the problem persist,please contact Commercial Taxes Department", MsgBoxStyle.Critical)
        End Try
    End Sub


    ''' <summary>
    ''' This handler and the ones below it only display a sheet in the grid. Nothing is validated or
    ''' written here.
    ''' </summary>
    Private Sub Linkmain_LinkClicked(ByVal sender As System.Object, _
    ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs)
        Try
            dt.Clear()
            dt.Dispose()
            SQL = "SELECT * FROM [Main_Form$]"
            ' The third argument is "Main_Form" here, but "Data" in the annexure handlers.
            ' LoadData receives it as given.
            dt = SqlDataFunctions.LoadData(OpenFileDialog1.FileName, SQL, "Main_Form")

            ' The link is hidden once the grid opens, so each sheet is opened only once from this
            ' form.
            Linkmain.Visible = False
            GridData.Show()
            ' The row and column error lists passed here are the pair kept on Validate for this
            ' particular sheet. Each handler below passes its own matching pair, and mixing them
            ' up would show another sheet's errors.
            GridData.LoadDatagrid(dt, "Main_Form", ReturnForm52.Validate.RowErrMain, ReturnForm52.Validate.ColErrMain)
        Catch ex As Exception
            MsgBox("An Error Occured in the application.Please check the data in your excel sheet.If the problem persist,please contact Commercial Taxes Department", MsgBoxStyle.Critical)
        End Try
    End Sub


    ''' <summary>
    ''' Grid view of Annexure_1. Same steps as the Main_Form handler.
    ''' </summary>
    Private Sub LinkAnnx1_LinkClicked(ByVal sender As System.Object, _
    ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) _
    Handles LinkAnnx1.LinkClicked
        Try
            dt.Clear()
            dt.Dispose()
            SQL = "SELECT * FROM [Annexure_1$]"
            dt = SqlDataFunctions.LoadData(OpenFileDialog1.FileName, SQL, "Annexure_1")

            LinkAnnx1.Visible = False
            GridData.Show()
            GridData.LoadDatagrid(dt, "Annexure_1", ReturnForm52.Validate.RowErrAnnx1, ReturnForm52.Validate.ColErrAnnx1)
        Catch ex As Exception
            MsgBox("An Error Occured in the application.Please check the data in your excel sheet.If the problem persist,please contact Commercial Taxes Department", MsgBoxStyle.Critical)
        End Try
    End Sub

    Private Sub LinkAnnx2_LinkClicked(ByVal sender As System.Object, _
    ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) _
    Handles LinkAnnx2.LinkClicked
        Try
            dt.Clear()
            dt.Dispose()
            SQL = "SELECT * FROM [Annexure_2$]"
            ' Annexure handlers pass "Data" as the third LoadData argument.
            dt = SqlDataFunctions.LoadData(OpenFileDialog1.FileName, SQL, "Data")

            LinkAnnx2.Visible = False
            GridData.Show()
            ' RowErrAnnx2 and ColErrAnnx2 belong to Annexure_2. Keep each pair matched to the
            ' sheet named in the SQL above.
            GridData.LoadDatagrid(dt, "Annexure_2", ReturnForm52.Validate.RowErrAnnx2, ReturnForm52.Validate.ColErrAnnx2)
        Catch ex As Exception
            MsgBox("An Error Occured in the application.Please check the data in your excel sheet.If the problem persist,please contact Commercial Taxes Department", MsgBoxStyle.Critical)
        End Try
    End Sub

    Private Sub LinkAnnx3_LinkClicked(ByVal sender As System.Object, _
    ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) _
    Handles LinkAnnx3.LinkClicked
        Try
            dt.Clear()
            dt.Dispose()
            SQL = "SELECT * FROM [Annexure_3$]"
            dt = SqlDataFunctions.LoadData(OpenFileDialog1.FileName, SQL, "Data")

            LinkAnnx3.Visible = False
            GridData.Show()
            GridData.LoadDatagrid(dt, "Annexure_3", ReturnForm52.Validate.RowErrAnnx3, ReturnForm52.Validate.ColErrAnnx3)
        Catch ex As Exception
            MsgBox("An Error Occured in the application.Please check the data in your excel sheet.If the problem persist,please contact Commercial Taxes Department", MsgBoxStyle.Critical)
        End Try
    End Sub
    Private Sub LinkAnnx4_LinkClicked(ByVal sender As System.Object, _
    ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) _
    Handles LinkAnnx4.LinkClicked
        Try
            dt.Clear()
            dt.Dispose()
            SQL = "SELECT * FROM [Annexure_4$]"
            dt = SqlDataFunctions.LoadData(OpenFileDialog1.FileName, SQL, "Data")

            LinkAnnx4.Visible = False
            GridData.Show()
            GridData.LoadDatagrid(dt, "Annexure_4", ReturnForm52.Validate.RowErrAnnx4, ReturnForm52.Validate.ColErrAnnx4)
        Catch ex As Exception
            MsgBox("An Error Occured in the application.Please check the data in your excel sheet.If the problem persist,please contact Commercial Taxes Department", MsgBoxStyle.Critical)
        End Try
    End Sub
    Private Sub LinkAnnx5_LinkClicked(ByVal sender As System.Object, _
    ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) _
    Handles LinkAnnx5.LinkClicked
        Try
            dt.Clear()
            dt.Dispose()
            SQL = "SELECT * FROM [Annexure_5$]"
            dt = SqlDataFunctions.LoadData(OpenFileDialog1.FileName, SQL, "Data")

            LinkAnnx5.Visible = False
            GridData.Show()
            GridData.LoadDatagrid(dt, "Annexure_5", ReturnForm52.Validate.RowErrAnnx5, ReturnForm52.Validate.ColErrAnnx5)
        Catch ex As Exception
            MsgBox("An Error Occured in the application.Please check the data in your excel sheet.If the problem persist,please contact Commercial Taxes Department", MsgBoxStyle.Critical)
        End Try
    End Sub

    Private Sub LinkAnnx5a_LinkClicked(ByVal sender As System.Object, _
    ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) _
    Handles LinkAnnx5a.LinkClicked
        Try
            dt.Clear()
            dt.Dispose()
            SQL = "SELECT * FROM [Annexure_5a$]"
            dt = SqlDataFunctions.LoadData(OpenFileDialog1.FileName, SQL, "Data")

            LinkAnnx5a.Visible = False
            GridData.Show()
            GridData.LoadDatagrid(dt, "Annexure_5a", ReturnForm52.Validate.RowErrAnnx5a, ReturnForm52.Validate.ColErrAnnx5a)
        Catch ex As Exception
            MsgBox("An Error Occured in the application.Please check the data in your excel sheet.If the problem persist,please contact Commercial Taxes Department", MsgBoxStyle.Critical)
        End Try
    End Sub
    Private Sub LinkAnnx6_LinkClicked(ByVal sender As System.Object, _
    ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) _
    Handles LinkAnnx6.LinkClicked
        Try
            dt.Clear()
            dt.Dispose()
            SQL = "SELECT * FROM [Annexure_6$]"
            dt = SqlDataFunctions.LoadData(OpenFileDialog1.FileName, SQL, "Data")

            LinkAnnx6.Visible = False
            GridData.Show()
            GridData.LoadDatagrid(dt, "Annexure_6", ReturnForm52.Validate.RowErrAnnx6, ReturnForm52.Validate.ColErrAnnx6)
        Catch ex As Exception
            MsgBox("An Error Occured in the application.Please check the data in your excel sheet.If the problem persist,please contact Commercial Taxes Department", MsgBoxStyle.Critical)
        End Try
    End Sub


    Private Sub LinkAnnx7_LinkClicked(ByVal sender As System.Object, _
    ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) _
    Handles LinkAnnx7.LinkClicked
        Try
            dt.Clear()
            dt.Dispose()
            SQL = "SELECT * FROM [Annexure_7$]"
            dt = SqlDataFunctions.LoadData(OpenFileDialog1.FileName, SQL, "Data")

            LinkAnnx7.Visible = False
            GridData.Show()
            GridData.LoadDatagrid(dt, "Annexure_7", ReturnForm52.Validate.RowErrAnnx7, ReturnForm52.Validate.ColErrAnnx7)
        Catch ex As Exception
            MsgBox("An Error Occured in the application.Please check the data in your excel sheet.If the problem persist,please contact Commercial Taxes Department", MsgBoxStyle.Critical)
        End Try
    End Sub

    Private Sub LinkAnnx8a_LinkClicked(ByVal sender As System.Object, _
    ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) _
    Handles LinkAnnx8a.LinkClicked
        Try
            dt.Clear()
            dt.Dispose()
            SQL = "SELECT * FROM [Annexure_8a$]"
            dt = SqlDataFunctions.LoadData(OpenFileDialog1.FileName, SQL, "Data")

            LinkAnnx8a.Visible = False
            GridData.Show()
            GridData.LoadDatagrid(dt, "Annexure_8a", ReturnForm52.Validate.RowErrAnnx8a, ReturnForm52.Validate.ColErrAnnx8a)
        Catch ex As Exception
            MsgBox("An Error Occured in the application.Please check the data in your excel sheet.If the problem persist,please contact Commercial Taxes Department", MsgBoxStyle.Critical)
        End Try
    End Sub
    ''' <summary>
    ''' Grid view of Annexure_8b. Same steps as the other annexure handlers.
    ''' </summary>
    Private Sub LinkAnnx8b_LinkClicked(ByVal sender As System.Object, _
    ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs)
        Try
            dt.Clear()
            dt.Dispose()
            SQL = "SELECT * FROM [Annexure_8b$]"
            dt = SqlDataFunctions.LoadData(OpenFileDialog1.FileName, SQL, "Data")

            LinkAnnx8b.Visible = False
            GridData.Show()
            GridData.LoadDatagrid(dt, "Annexure_8b", ReturnForm52.Validate.RowErrAnnx8b, ReturnForm52.Validate.ColErrAnnx8b)
        Catch ex As Exception
            MsgBox("An Error Occured in the application.Please check the data in your excel sheet.If the problem persist,please contact Commercial Taxes Department", MsgBoxStyle.Critical)
        End Try
    End Sub
    ''' <summary>
    ''' Grid view of Annexure_8c. Same steps as the other annexure handlers.
    ''' </summary>
    Private Sub LinkAnnx8c_LinkClicked(ByVal sender As System.Object, _
    ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs)
        Try
            dt.Clear()
            dt.Dispose()
            SQL = "SELECT * FROM [Annexure_8c$]"
            dt = SqlDataFunctions.LoadData(OpenFileDialog1.FileName, SQL, "Data")

            LinkAnnx8c.Visible = False
            GridData.Show()
            GridData.LoadDatagrid(dt, "Annexure_8c", ReturnForm52.Validate.RowErrAnnx8c, ReturnForm52.Validate.ColErrAnnx8c)
        Catch ex As Exception
            MsgBox("An Error Occured in the application.Please check the data in your excel sheet.If the problem persist,please contact Commercial Taxes Department", MsgBoxStyle.Critical)
        End Try
    End Sub

End Class
