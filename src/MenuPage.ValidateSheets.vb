Imports System.IO
Imports System.Data.OleDb
Imports System.Drawing.Color
Imports Ionic.Zip


Partial Public Class MenuPage
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Lets the user pick the workbook. Its folder becomes DIRName, where GridData writes its
    ''' Form52Errors, XML and ZIP folders.
    ''' </summary>
    Private Sub LinkLabel1_LinkClicked(ByVal sender As System.Object, _
    ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) _
    Handles LinkLabel1.LinkClicked
        ' The filter lets the dialog offer .xls files as well as .xlsx, yet the validation
        ' handlers below go on only when the chosen file is named ReturnForm52.xlsx, so picking
        ' any other workbook here only leads to the "Incorrect file" message later.
        OpenFileDialog1.Filter = "Excel Files (*.xlsx;*.xls)|*.xlsx;*.xls"
        ' Cancelling the dialog leaves TextBox1 and DIRName as they were, so the handlers keep
        ' working on the workbook chosen before.
        If OpenFileDialog1.ShowDialog() = Windows.Forms.DialogResult.OK Then
            ' The handlers in this file read the path back from OpenFileDialog1.FileName, not from
            ' TextBox1, so TextBox1 only displays the choice. Typing into it does not change which
            ' workbook is checked or loaded.
            TextBox1.Text = OpenFileDialog1.FileName
            ReturnForm52.Validate.DIRName = Path.GetDirectoryName(OpenFileDialog1.FileName)
        End If
    End Sub

    ''' <summary>
    ''' Validates the Main_Form sheet of the chosen workbook with ChkMainForm, which leaves either
    ''' an error file under Form52Errors or XML under XML beside the workbook. It then sets
    ''' Linkmain, lblerr and PB21 to match. After errors, Linkmain stays clickable, and its click
    ''' handler opens GridData on this sheet with the Main_Form error lists. The annexure handlers
    ''' below follow the same sequence with their own sheet, lists and controls.
    ''' </summary>
    Private Sub LinkMainForm_LinkClicked(ByVal sender As System.Object, _
    ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) _
    Handles LinkMainForm.LinkClicked
        ' Everything from the name check to the status update sits inside one Try, so a failure at
        ' any step shows the generic message and leaves the controls as the last step before the
        ' failure set them.
        Try
            ' fso1 is a shared field on Validate. It is replaced on every click, before the folder
            ' checks below call through it.
            ReturnForm52.Validate.fso1 = New Scripting.FileSystemObject
            ' UCase makes the comparison case-insensitive, so "returnform52.xlsx" passes. Only the
            ' file name is compared, so a copy of the workbook in any folder is accepted.
            If (UCase(Path.GetFileName(OpenFileDialog1.FileName)) <> "RETURNFORM52.XLSX") And _
            (UCase(Path.GetFileName(OpenFileDialog1.FileName)) <> "RETURNFORM52.XLSX") Then
                MsgBox("Sorry, Incorrect file selected", vbCritical, "File not correct")
                Exit Sub
            End If

            ' The three output folders are created beside the workbook before the sheet is even
            ' opened, and any that already exist are left as they are. This way Form52Errors and
            ' XML exist whichever way the check turns out.
            If Not (ReturnForm52.Validate.fso1.FolderExists(Path.GetDirectoryName(OpenFileDialog1.FileName) + "\Form52Errors")) Then
                ReturnForm52.Validate.fso1.CreateFolder(Path.GetDirectoryName(OpenFileDialog1.FileName) + "\Form52Errors")
            End If
            If Not (ReturnForm52.Validate.fso1.FolderExists(Path.GetDirectoryName(OpenFileDialog1.FileName) + "\XML")) Then
                ReturnForm52.Validate.fso1.CreateFolder(Path.GetDirectoryName(OpenFileDialog1.FileName) + "\XML")
            End If
            If Not (ReturnForm52.Validate.fso1.FolderExists(Path.GetDirectoryName(OpenFileDialog1.FileName) + "\ZIP")) Then
                ReturnForm52.Validate.fso1.CreateFolder(Path.GetDirectoryName(OpenFileDialog1.FileName) + "\ZIP")
            End If

            ' The layout check runs before dt is touched, so a workbook with an unexpected
            ' Main_Form layout stops here and keeps the table loaded by the previous click.
            If Not ReturnForm52.Validate.ChkValidExcelFile(OpenFileDialog1.FileName, "Main_Form", 2) Then
                lblerr.ForeColor = Color.Red
                lblerr.Text = "Invalid Excel File.Please download Latest Excel Files from www.taxportal.example"
                lblerr.Visible = True
                Exit Sub
            End If

            ' The old table is cleared and disposed before LoadData assigns a new one, so the rows
            ' of whatever sheet was opened last are released first.
            dt.Clear()
            dt.Dispose()
            ' SQL is a field shared by all the handlers in this file. Each handler overwrites it
            ' right before its own LoadData call, so its earlier value never matters.
            SQL = "SELECT * FROM [Main_Form$]"
            ' The sheet name in the SQL and the third argument must agree with the name passed to
            ' ChkValidExcelFile above and to ChkMainForm below.
            dt = SqlDataFunctions.LoadData(OpenFileDialog1.FileName, SQL, "Main_Form")

            ' The four lists are read by position. Entry i of fldlist, fldlength, fldname and
            ' fldtag all describe column i of the sheet. Main_Form has four entries: dealer TIN,
            ' assessment year and the two tax-period dates.
            Dim fldlist As New ArrayList
            Dim fldlength As New ArrayList
            Dim fldname As New ArrayList
            Dim fldtag As New ArrayList

            ' "TIN" with length 11 and "AYear" with length 9 open every list in this file, so the
            ' first two columns of each sheet get the same checks.
            fldlist.Add("TIN")
            fldlist.Add("AYear")
            ' Both period columns use the "Date" type with length 10. Only their display names and
            ' tags tell them apart in the error file and XML.
            fldlist.Add("Date")
            fldlist.Add("Date")

            fldlength.Add("11")
            fldlength.Add("9")
            fldlength.Add("10")
            fldlength.Add("10")

            fldname.Add("Dealer TIN")
            fldname.Add("Assessment Year")
            fldname.Add("Taxperiod begin from ")
            fldname.Add("Taxpriod ending on ")

            ' Main_Form uses the lowercase tags "tin" and "assessment_year". Annexure_1 to
            ' Annexure_3 use them too, while the later sheets switch to "DealerTin" and "AssYear".
            fldtag.Add("tin")
            fldtag.Add("assessment_year")
            fldtag.Add("TaxperiodStarton")
            fldtag.Add("TaxperiodEndon")

            ' With no rows, only the link text changes. lblerr and PB21 keep whatever an earlier
            ' run left, and the folders created above stay in place.
            If dt.Rows.Count = 0 Then
                Linkmain.Text = "No Data Found.."
                Exit Sub
            End If

            ' Main_Form is checked by ChkMainForm rather than CheckValues. It receives the same
            ' four lists, the sheet name and the workbook's folder.
            If Not ReturnForm52.Validate.ChkMainForm(dt, fldlist, fldlength, fldname, fldtag, "Main_Form", Path.GetDirectoryName(OpenFileDialog1.FileName).ToString) Then
                lblerr.Text = "Error Found.Please refer to error file at " + Path.GetDirectoryName(OpenFileDialog1.FileName).ToString + "\Form52Errors"
                lblerr.ForeColor = Color.Red
                lblerr.Visible = True
                ' Leaving Linkmain enabled with the text "Remove Errors" makes it the way into
                ' Linkmain_LinkClicked, which shows this sheet in GridData next to the Main_Form
                ' error lists.
                Linkmain.Enabled = True
                Linkmain.Text = "Remove Errors"
                PB21.Visible = True
                ' The failure state shows PB21's ErrorImage. The success branch reloads
                ' "PB21.Image" from MenuPage's resources to show the normal picture again.
                PB21.Image = PB21.ErrorImage
            Else
                lblerr.Text = "XML Files created at " + Path.GetDirectoryName(OpenFileDialog1.FileName).ToString + "\XML"
                lblerr.ForeColor = Color.Green
                lblerr.Visible = True
                ' Disabled on success, so Linkmain_LinkClicked cannot be reached from this link
                ' until a later failed run enables it again.
                Linkmain.Enabled = False
                Linkmain.Text = "Success"
                Linkmain.ForeColor = Color.Green
                PB21.Visible = True
                ' A new ComponentResourceManager is built for this single lookup of the image
                ' stored under "PB21.Image" for MenuPage. CType turns the returned object into an
                ' Image.
                PB21.Image = CType(New System.ComponentModel.ComponentResourceManager(GetType(MenuPage)).GetObject("PB21.Image"), System.Drawing.Image)
            End If

        Catch ex As Exception
            ' Every exception lands here, including a failed folder creation, a Clear on dt when
            ' it holds no table, and errors inside LoadData or ChkMainForm. The exception text
            ' itself is not shown to the user.
            MsgBox("An Error Occured in the application.Please check the data in your excel sheet.If the problem persist,please contact Commercial Taxes Department", MsgBoxStyle.Critical)
        End Try
    End Sub

    ''' <summary>
    ''' Validates the Annexure_1 sheet, ten columns, through CheckValues, and reports on LinkAnnx1,
    ''' lblerr and PB2 the same way the Main_Form handler does. When errors are found, LinkAnnx1
    ''' stays enabled, and its click handler opens the sheet in GridData with RowErrAnnx1 and
    ''' ColErrAnnx1.
    ''' </summary>
    Private Sub lnkAnnexure1_LinkClicked(ByVal sender As System.Object, _
    ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) _
    Handles lnkAnnexure1.LinkClicked
        Try
            ' As in every validation handler, fso1 is replaced on each click, so nothing from an
            ' earlier handler's run carries over.
            ReturnForm52.Validate.fso1 = New Scripting.FileSystemObject
            If (UCase(Path.GetFileName(OpenFileDialog1.FileName)) <> "RETURNFORM52.XLSX") And _
            (UCase(Path.GetFileName(OpenFileDialog1.FileName)) <> "RETURNFORM52.XLSX") Then
                MsgBox("Sorry, Incorrect file selected", vbCritical, "File not correct")
                Exit Sub
            End If

            ' Creating Form52Errors, XML and ZIP here means the path printed in lblerr below
            ' exists whether or not errors are found.
            If Not (ReturnForm52.Validate.fso1.FolderExists(Path.GetDirectoryName(OpenFileDialog1.FileName) + "\Form52Errors")) Then
                ReturnForm52.Validate.fso1.CreateFolder(Path.GetDirectoryName(OpenFileDialog1.FileName) + "\Form52Errors")
            End If
            If Not (ReturnForm52.Validate.fso1.FolderExists(Path.GetDirectoryName(OpenFileDialog1.FileName) + "\XML")) Then
                ReturnForm52.Validate.fso1.CreateFolder(Path.GetDirectoryName(OpenFileDialog1.FileName) + "\XML")
            End If
            If Not (ReturnForm52.Validate.fso1.FolderExists(Path.GetDirectoryName(OpenFileDialog1.FileName) + "\ZIP")) Then
                ReturnForm52.Validate.fso1.CreateFolder(Path.GetDirectoryName(OpenFileDialog1.FileName) + "\ZIP")
            End If

            ' The 10 here equals the number of entries in each of the four lists built below.
            ' Changing the sheet's columns means changing both.
            If Not ReturnForm52.Validate.ChkValidExcelFile(OpenFileDialog1.FileName, "Annexure_1", 10) Then
                lblerr.ForeColor = Color.Red
                lblerr.Text = "Invalid Excel File.Please download Latest Excel Files from www.taxportal.example"
                lblerr.Visible = True
                Exit Sub
            End If

            dt.Clear()
            dt.Dispose()
            ' The bracketed name must match "Annexure_1" as passed to ChkValidExcelFile above and
            ' CheckValues below.
            SQL = "SELECT * FROM [Annexure_1$]"
            dt = SqlDataFunctions.LoadData(OpenFileDialog1.FileName, SQL, "Annexure_1")

            Dim fldlist As New ArrayList
            Dim fldlength As New ArrayList
            Dim fldname As New ArrayList
            Dim fldtag As New ArrayList

            ' Column order: TIN, year, form name, then six count and amount columns. The entries
            ' below keep that order in all four lists.
            fldlist.Add("TIN")
            fldlist.Add("AYear")
            fldlist.Add("Char")
            fldlist.Add("Char")
            fldlist.Add("Char")
            fldlist.Add("Char")
            ' Index 6, the amount covered, is the only "Number" column, with the 18-character
            ' length used for amounts across this file. The opening, received, used, lost,
            ' surrendered and closing counts around it are "Char" with length 20.
            fldlist.Add("Number")
            fldlist.Add("Char")
            fldlist.Add("Char")
            fldlist.Add("Char")

            fldlength.Add("11")
            fldlength.Add("9")
            fldlength.Add("250")
            fldlength.Add("20")
            fldlength.Add("20")
            fldlength.Add("20")
            fldlength.Add("18")
            fldlength.Add("20")
            fldlength.Add("20")
            fldlength.Add("20")

            fldname.Add("Dealer TIN")
            fldname.Add("Assessment Year")
            fldname.Add("Form Name")
            fldname.Add("Opening Balance No.")
            fldname.Add("Received No.")
            fldname.Add("Used No.")
            fldname.Add("Used amount Coveded")
            fldname.Add("Lost/Destroyed No.")
            fldname.Add("Surrendered Total No.")
            fldname.Add("Closing balance Total no.")

            fldtag.Add("tin")
            fldtag.Add("assessment_year")
            fldtag.Add("fname")
            fldtag.Add("openbalanceno")
            fldtag.Add("receivedno")
            fldtag.Add("usedno")
            fldtag.Add("amountcovered")
            fldtag.Add("lostno")
            fldtag.Add("surrenderedno")
            fldtag.Add("closingbalanceno")

            ' An empty sheet leaves lblerr and PB2 as they were. Only LinkAnnx1's text changes,
            ' and no error file or XML is written.
            If dt.Rows.Count = 0 Then
                LinkAnnx1.Text = "No Data Found.."
                Exit Sub
            End If

            ' CheckValues receives the workbook's folder. The messages in both branches point to
            ' its Form52Errors or XML subfolder.
            If Not ReturnForm52.Validate.CheckValues(dt, fldlist, fldlength, fldname, fldtag, "Annexure_1", Path.GetDirectoryName(OpenFileDialog1.FileName).ToString) Then
                lblerr.Text = "Error Found.Please refer to error file at " + Path.GetDirectoryName(OpenFileDialog1.FileName).ToString + "\Form52Errors"
                lblerr.ForeColor = Color.Red
                lblerr.Visible = True
                ' After a failed check, LinkAnnx1 is the link whose click handler,
                ' LinkAnnx1_LinkClicked, loads the sheet again and shows it in GridData.
                LinkAnnx1.Enabled = True
                LinkAnnx1.Text = "Remove Errors"
                PB2.Visible = True
                ' ErrorImage marks the failed state. The success branch reloads "PB2.Image" from
                ' MenuPage's resources.
                PB2.Image = PB2.ErrorImage
            Else
                lblerr.Text = "XML Files created at " + Path.GetDirectoryName(OpenFileDialog1.FileName).ToString + "\XML"
                lblerr.ForeColor = Color.Green
                lblerr.Visible = True
                ' Disabled on success, so the grid view for Annexure_1 cannot be opened from this
                ' link after a clean check.
                LinkAnnx1.Enabled = False
                LinkAnnx1.Text = "Success"
                LinkAnnx1.ForeColor = Color.Green
                PB2.Visible = True
                PB2.Image = CType(New System.ComponentModel.ComponentResourceManager(GetType(MenuPage)).GetObject("PB2.Image"), System.Drawing.Image)
            End If

        Catch ex As Exception
            ' Any exception, from the folder calls through CheckValues, ends in this message, and
            ' ex itself is not shown.
            MsgBox("An Error Occured in the application.Please check the data in your excel sheet.If the problem persist,please contact Commercial Taxes Department", MsgBoxStyle.Critical)
        End Try
    End Sub

    ''' <summary>
    ''' Validates Annexure_2 through CheckValues with six columns, reporting on LinkAnnx2, lblerr
    ''' and PB4. Its four lists are identical to those in the Annexure_3 handler. Only the sheet
    ''' name, the link and the image differ.
    ''' </summary>
    Private Sub lnkAnnexure2_LinkClicked(ByVal sender As System.Object, _
    ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) _
    Handles lnkAnnexure2.LinkClicked
        Try
            ReturnForm52.Validate.fso1 = New Scripting.FileSystemObject
            ' The same case-insensitive name check as in the other handlers. Only a file named
            ' ReturnForm52.xlsx gets past it.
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

            ' Six equals the entries per list below. The layout check happens before any data is
            ' read.
            If Not ReturnForm52.Validate.ChkValidExcelFile(OpenFileDialog1.FileName, "Annexure_2", 6) Then
                lblerr.ForeColor = Color.Red
                lblerr.Text = "Invalid Excel File.Please download Latest Excel Files from www.taxportal.example"
                lblerr.Visible = True
                Exit Sub
            End If

            dt.Clear()
            dt.Dispose()
            ' Reads the worksheet named Annexure_2. The same name is passed to ChkValidExcelFile
            ' and CheckValues and must change together with this one.
            SQL = "SELECT * FROM [Annexure_2$]"
            dt = SqlDataFunctions.LoadData(OpenFileDialog1.FileName, SQL, "Annexure_2")

            Dim fldlist As New ArrayList
            Dim fldlength As New ArrayList
            Dim fldname As New ArrayList
            Dim fldtag As New ArrayList

            fldlist.Add("TIN")
            fldlist.Add("AYear")
            ' The commodity code allows 3 characters and the Vat/Non-Vat flag 7, both checked as
            ' "Char".
            fldlist.Add("Char")
            fldlist.Add("Char")
            fldlist.Add("Char")
            fldlist.Add("Number")

            fldlength.Add("11")
            fldlength.Add("9")
            fldlength.Add("3")
            fldlength.Add("7")
            fldlength.Add("200")
            fldlength.Add("18")

            fldname.Add("Dealer TIN")
            fldname.Add("Assessment Year")
            fldname.Add("Comm Code")
            fldname.Add("VatNonVat")
            ' Index 4 has an empty display name and an empty tag, but it still has the "Char" type
            ' and length 200. That keeps the sixth column, Amount, at index 5 in all four lists.
            fldname.Add("")
            fldname.Add("Amount")

            fldtag.Add("tin")
            fldtag.Add("assessment_year")
            fldtag.Add("comm_code")
            fldtag.Add("vat_nonvat")
            fldtag.Add("")
            ' "tax_amount" is the one "Number" column on this sheet, with length 18.
            fldtag.Add("tax_amount")

            ' With no rows, LinkAnnx2 shows "No Data Found.." and PB4 and lblerr are left
            ' unchanged.
            If dt.Rows.Count = 0 Then
                LinkAnnx2.Text = "No Data Found.."
                Exit Sub
            End If

            ' A False result means CheckValues found at least one problem. The message then sends
            ' the user to Form52Errors beside the workbook.
            If Not ReturnForm52.Validate.CheckValues(dt, fldlist, fldlength, fldname, fldtag, "Annexure_2", Path.GetDirectoryName(OpenFileDialog1.FileName).ToString) Then
                lblerr.Text = "Error Found.Please refer to error file at " + Path.GetDirectoryName(OpenFileDialog1.FileName).ToString + "\Form52Errors"
                lblerr.ForeColor = Color.Red
                lblerr.Visible = True
                ' On errors, LinkAnnx2 stays enabled and leads to LinkAnnx2_LinkClicked, which
                ' shows this sheet in the grid with RowErrAnnx2 and ColErrAnnx2.
                LinkAnnx2.Enabled = True
                LinkAnnx2.Text = "Remove Errors"
                PB4.Visible = True
                PB4.Image = PB4.ErrorImage
            Else
                lblerr.Text = "XML Files created at " + Path.GetDirectoryName(OpenFileDialog1.FileName).ToString + "\XML"
                lblerr.ForeColor = Color.Green
                lblerr.Visible = True
                ' A clean check disables LinkAnnx2, so its grid view cannot be opened afterwards.
                LinkAnnx2.Enabled = False
                LinkAnnx2.Text = "Success"
                LinkAnnx2.ForeColor = Color.Green
                PB4.Visible = True
                PB4.Image = CType(New System.ComponentModel.ComponentResourceManager(GetType(MenuPage)).GetObject("PB4.Image"), System.Drawing.Image)
            End If

        Catch ex As Exception
            ' Errors in loading or checking Annexure_2 reach this same generic message as every
            ' other handler's.
            MsgBox("An Error Occured in the application.Please check the data in your excel sheet.If the problem persist,please contact Commercial Taxes Department", MsgBoxStyle.Critical)
        End Try
    End Sub

    ''' <summary>
    ''' Applies the Annexure_2 handler's lists unchanged to the Annexure_3 sheet, with LinkAnnx3 and
    ''' PB5 showing the outcome. Errors leave LinkAnnx3 enabled so it can open the grid view.
    ''' </summary>
    Private Sub lnkAnnexure3_LinkClicked(ByVal sender As System.Object, _
    ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) _
    Handles lnkAnnexure3.LinkClicked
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

            ' Six columns, as in Annexure_2. The count and the four lists below must stay in step.
            If Not ReturnForm52.Validate.ChkValidExcelFile(OpenFileDialog1.FileName, "Annexure_3", 6) Then
                lblerr.ForeColor = Color.Red
                lblerr.Text = "Invalid Excel File.Please download Latest Excel Files from www.taxportal.example"
                lblerr.Visible = True
                Exit Sub
            End If

            dt.Clear()
            dt.Dispose()
            ' Reads the worksheet named Annexure_3.
            SQL = "SELECT * FROM [Annexure_3$]"
            dt = SqlDataFunctions.LoadData(OpenFileDialog1.FileName, SQL, "Annexure_3")

            Dim fldlist As New ArrayList
            Dim fldlength As New ArrayList
            Dim fldname As New ArrayList
            Dim fldtag As New ArrayList

            fldlist.Add("TIN")
            fldlist.Add("AYear")
            fldlist.Add("Char")
            fldlist.Add("Char")
            fldlist.Add("Char")
            fldlist.Add("Number")

            fldlength.Add("11")
            fldlength.Add("9")
            fldlength.Add("3")
            fldlength.Add("7")
            fldlength.Add("200")
            fldlength.Add("18")

            fldname.Add("Dealer TIN")
            fldname.Add("Assessment Year")
            fldname.Add("Comm Code")
            fldname.Add("VatNonVat")
            ' As in Annexure_2, the fifth entry has no name or tag but keeps its type and length,
            ' so Amount stays at index 5.
            fldname.Add("")
            fldname.Add("Amount")

            fldtag.Add("tin")
            fldtag.Add("assessment_year")
            fldtag.Add("comm_code")
            fldtag.Add("vat_nonvat")
            fldtag.Add("")
            fldtag.Add("tax_amount")

            ' An empty sheet changes only LinkAnnx3's text.
            If dt.Rows.Count = 0 Then
                LinkAnnx3.Text = "No Data Found.."
                Exit Sub
            End If

            ' The sheet name passed to CheckValues matches the one in the SQL and in the
            ' ChkValidExcelFile call. If the sheet is renamed, all three must change together.
            If Not ReturnForm52.Validate.CheckValues(dt, fldlist, fldlength, fldname, fldtag, "Annexure_3", Path.GetDirectoryName(OpenFileDialog1.FileName).ToString) Then
                lblerr.Text = "Error Found.Please refer to error file at " + Path.GetDirectoryName(OpenFileDialog1.FileName).ToString + "\Form52Errors"
                lblerr.ForeColor = Color.Red
                lblerr.Visible = True
                LinkAnnx3.Enabled = True
                LinkAnnx3.Text = "Remove Errors"
                ' The failure state uses PB5's ErrorImage. Success reloads "PB5.Image" from the
                ' form's resources.
                PB5.Visible = True
                PB5.Image = PB5.ErrorImage
            Else
                lblerr.Text = "XML Files created at " + Path.GetDirectoryName(OpenFileDialog1.FileName).ToString + "\XML"
                lblerr.ForeColor = Color.Green
                lblerr.Visible = True
                ' Disabled after a clean check, so LinkAnnx3_LinkClicked is reachable only after a
                ' failed one.
                LinkAnnx3.Enabled = False
                LinkAnnx3.Text = "Success"
                LinkAnnx3.ForeColor = Color.Green
                PB5.Visible = True
                PB5.Image = CType(New System.ComponentModel.ComponentResourceManager(GetType(MenuPage)).GetObject("PB5.Image"), System.Drawing.Image)
            End If

        Catch ex As Exception
            ' The same catch-all as the other handlers. The user sees one fixed message whatever
            ' failed.
            MsgBox("An Error Occured in the application.Please check the data in your excel sheet.If the problem persist,please contact Commercial Taxes Department", MsgBoxStyle.Critical)
        End Try
    End Sub

    ''' <summary>
    ''' Validates Annexure_4, seven columns covering purchases by commodity, and reports on
    ''' LinkAnnx4, lblerr and PB6.
    ''' </summary>
    Private Sub lnkAnnexure4_LinkClicked(ByVal sender As System.Object, _
    ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) _
    Handles lnkAnnexure4.LinkClicked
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

            ' The 7 here equals the seven entries in each list below.
            If Not ReturnForm52.Validate.ChkValidExcelFile(OpenFileDialog1.FileName, "Annexure_4", 7) Then
                lblerr.ForeColor = Color.Red
                lblerr.Text = "Invalid Excel File.Please download Latest Excel Files from www.taxportal.example"
                lblerr.Visible = True
                Exit Sub
            End If

            dt.Clear()
            dt.Dispose()
            ' Reads the worksheet named Annexure_4.
            SQL = "SELECT * FROM [Annexure_4$]"
            dt = SqlDataFunctions.LoadData(OpenFileDialog1.FileName, SQL, "Annexure_4")

            Dim fldlist As New ArrayList
            Dim fldlength As New ArrayList
            Dim fldname As New ArrayList
            Dim fldtag As New ArrayList

            fldlist.Add("TIN")
            fldlist.Add("AYear")
            ' The third column is a free "Char" of up to 7 characters, although its heading lists
            ' V, NV and AT. Annexure_5 checks the same heading with the "VatOrNonVat" type
            ' instead.
            fldlist.Add("Char")
            fldlist.Add("Char")
            ' Tax rate, purchase turnover and purchase tax are all "Number" with length 18.
            fldlist.Add("Number")
            fldlist.Add("Number")
            fldlist.Add("Number")

            fldlength.Add("11")
            fldlength.Add("9")
            fldlength.Add("7")
            fldlength.Add("200")
            fldlength.Add("18")
            fldlength.Add("18")
            fldlength.Add("18")

            fldname.Add("Dealer TIN")
            fldname.Add("Assessment Year")
            fldname.Add("Vat/Non-Vat/Additional Tax (V/NV/AT)")
            fldname.Add("Commodity Name")
            fldname.Add("Tax Rate")
            fldname.Add("Turnover on Purchase")
            fldname.Add("Purchase Tax Amount")

            ' From this sheet on, the first two tags are "DealerTin" and "AssYear" instead of
            ' "tin" and "assessment_year", so the same two columns carry different tags on
            ' different sheets.
            fldtag.Add("DealerTin")
            fldtag.Add("AssYear")
            fldtag.Add("vat_nonvat")
            fldtag.Add("CommName")
            fldtag.Add("TaxRate")
            fldtag.Add("PurchaseAmount")
            fldtag.Add("PurchaseTaxAmount")

            ' With no rows, only LinkAnnx4's text changes.
            If dt.Rows.Count = 0 Then
                LinkAnnx4.Text = "No Data Found.."
                Exit Sub
            End If

            ' The outcome decides whether the Form52Errors or the XML folder is named in lblerr.
            If Not ReturnForm52.Validate.CheckValues(dt, fldlist, fldlength, fldname, fldtag, "Annexure_4", Path.GetDirectoryName(OpenFileDialog1.FileName).ToString) Then
                lblerr.Text = "Error Found.Please refer to error file at " + Path.GetDirectoryName(OpenFileDialog1.FileName).ToString + "\Form52Errors"
                lblerr.ForeColor = Color.Red
                lblerr.Visible = True
                ' LinkAnnx4 stays enabled on errors, and its click opens the grid view with
                ' RowErrAnnx4 and ColErrAnnx4.
                LinkAnnx4.Enabled = True
                LinkAnnx4.Text = "Remove Errors"
                PB6.Visible = True
                PB6.Image = PB6.ErrorImage
            Else
                lblerr.Text = "XML Files created at " + Path.GetDirectoryName(OpenFileDialog1.FileName).ToString + "\XML"
                lblerr.ForeColor = Color.Green
                lblerr.Visible = True
                ' Disabled on success.
                LinkAnnx4.Enabled = False
                LinkAnnx4.Text = "Success"
                LinkAnnx4.ForeColor = Color.Green
                PB6.Visible = True
                PB6.Image = CType(New System.ComponentModel.ComponentResourceManager(GetType(MenuPage)).GetObject("PB6.Image"), System.Drawing.Image)
            End If

        Catch ex As Exception
            ' Exceptions from any step end here with the generic message.
            MsgBox("An Error Occured in the application.Please check the data in your excel sheet.If the problem persist,please contact Commercial Taxes Department", MsgBoxStyle.Critical)
        End Try
    End Sub

    ''' <summary>
    ''' Validates Annexure_5, seven columns covering sales by commodity, and reports on LinkAnnx5,
    ''' lblerr and PB7. Its layout mirrors Annexure_4 with sale tags in place of purchase tags.
    ''' </summary>
    Private Sub lnkAnnexure5_LinkClicked(ByVal sender As System.Object, _
    ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) _
    Handles lnkAnnexure5.LinkClicked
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

            ' Seven, equal to the list lengths below.
            If Not ReturnForm52.Validate.ChkValidExcelFile(OpenFileDialog1.FileName, "Annexure_5", 7) Then
                lblerr.ForeColor = Color.Red
                lblerr.Text = "Invalid Excel File.Please download Latest Excel Files from www.taxportal.example"
                lblerr.Visible = True
                Exit Sub
            End If

            dt.Clear()
            dt.Dispose()
            ' Reads the worksheet named Annexure_5.
            SQL = "SELECT * FROM [Annexure_5$]"
            dt = SqlDataFunctions.LoadData(OpenFileDialog1.FileName, SQL, "Annexure_5")

            Dim fldlist As New ArrayList
            Dim fldlength As New ArrayList
            Dim fldname As New ArrayList
            Dim fldtag As New ArrayList

            fldlist.Add("TIN")
            fldlist.Add("AYear")
            ' "VatOrNonVat" with length 2 is a dedicated type for this column, where Annexure_4
            ' uses "Char" with length 7 under the same heading.
            fldlist.Add("VatOrNonVat")
            fldlist.Add("Char")
            ' The last three columns are "Number" with length 18, as in Annexure_4.
            fldlist.Add("Number")
            fldlist.Add("Number")
            fldlist.Add("Number")

            fldlength.Add("11")
            fldlength.Add("9")
            fldlength.Add("2")
            fldlength.Add("200")
            fldlength.Add("18")
            fldlength.Add("18")
            fldlength.Add("18")

            fldname.Add("Dealer TIN")
            fldname.Add("Assessment Year")
            fldname.Add("Vat/Non-Vat/Additional Tax (V/NV/AT)")
            fldname.Add("Commodity Name")
            fldname.Add("Tax Rate")
            fldname.Add("Sale Amount")
            fldname.Add("Sale Tax Amount")

            fldtag.Add("DealerTin")
            fldtag.Add("AssYear")
            fldtag.Add("vat_nonvat")
            fldtag.Add("CommName")
            fldtag.Add("TaxRate")
            ' SaleAmount and SaleTaxAmount take the places of Annexure_4's PurchaseAmount and
            ' PurchaseTaxAmount.
            fldtag.Add("SaleAmount")
            fldtag.Add("SaleTaxAmount")

            ' An empty sheet changes only LinkAnnx5's text.
            If dt.Rows.Count = 0 Then
                LinkAnnx5.Text = "No Data Found.."
                Exit Sub
            End If

            ' Returns False when any row fails a check. The error branch then leaves LinkAnnx5
            ' clickable for the grid view.
            If Not ReturnForm52.Validate.CheckValues(dt, fldlist, fldlength, fldname, fldtag, "Annexure_5", Path.GetDirectoryName(OpenFileDialog1.FileName).ToString) Then
                lblerr.Text = "Error Found.Please refer to error file at " + Path.GetDirectoryName(OpenFileDialog1.FileName).ToString + "\Form52Errors"
                lblerr.ForeColor = Color.Red
                lblerr.Visible = True
                ' The link stays enabled after errors, so the user can open
                ' LinkAnnx5_LinkClicked's grid view.
                LinkAnnx5.Enabled = True
                LinkAnnx5.Text = "Remove Errors"
                PB7.Visible = True
                PB7.Image = PB7.ErrorImage
            Else
                lblerr.Text = "XML Files created at " + Path.GetDirectoryName(OpenFileDialog1.FileName).ToString + "\XML"
                lblerr.ForeColor = Color.Green
                lblerr.Visible = True
                LinkAnnx5.Enabled = False
                LinkAnnx5.Text = "Success"
                LinkAnnx5.ForeColor = Color.Green
                PB7.Visible = True
                PB7.Image = CType(New System.ComponentModel.ComponentResourceManager(GetType(MenuPage)).GetObject("PB7.Image"), System.Drawing.Image)
            End If

        Catch ex As Exception
            ' The generic message covers every failure in this handler.
            MsgBox("An Error Occured in the application.Please check the data in your excel sheet.If the problem persist,please contact Commercial Taxes Department", MsgBoxStyle.Critical)
        End Try
    End Sub

    ''' <summary>
    ''' Validates Annexure_5a, six columns, and reports on LinkAnnx5a, lblerr and PB8. The sheet
    ''' name keeps its lowercase "a" in the SQL, the layout check and CheckValues alike.
    ''' </summary>
    Private Sub lnkAnnexure5a_LinkClicked(ByVal sender As System.Object, _
    ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) _
    Handles lnkAnnexure5a.LinkClicked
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

            ' Six columns, equal to the list lengths below.
            If Not ReturnForm52.Validate.ChkValidExcelFile(OpenFileDialog1.FileName, "Annexure_5a", 6) Then
                lblerr.ForeColor = Color.Red
                lblerr.Text = "Invalid Excel File.Please download Latest Excel Files from www.taxportal.example"
                lblerr.Visible = True
                Exit Sub
            End If

            dt.Clear()
            dt.Dispose()
            ' Reads the worksheet named Annexure_5a.
            SQL = "SELECT * FROM [Annexure_5a$]"
            dt = SqlDataFunctions.LoadData(OpenFileDialog1.FileName, SQL, "Annexure_5a")

            Dim fldlist As New ArrayList
            Dim fldlength As New ArrayList
            Dim fldname As New ArrayList
            Dim fldtag As New ArrayList

            fldlist.Add("TIN")
            fldlist.Add("AYear")
            ' The third column holds the C/NC/AT category as a "Char" of up to 7 characters,
            ' tagged sales_nonsales.
            fldlist.Add("Char")
            ' Tax rate, sale amount and sale tax are "Number" with length 18.
            fldlist.Add("Number")
            fldlist.Add("Number")
            fldlist.Add("Number")

            fldlength.Add("11")
            fldlength.Add("9")
            fldlength.Add("7")
            fldlength.Add("18")
            fldlength.Add("18")
            fldlength.Add("18")

            fldname.Add("Dealer TIN")
            fldname.Add("Assessment Year")
            fldname.Add("Central Sales covered/Not Covered/Other(C/NC/AT)")
            fldname.Add("Tax Rate")
            fldname.Add("Sale Amount")
            fldname.Add("Sale Tax Amount")

            fldtag.Add("DealerTin")
            fldtag.Add("AssYear")
            fldtag.Add("sales_nonsales")
            fldtag.Add("TaxRate")
            fldtag.Add("SaleAmount")
            fldtag.Add("SaleTaxAmount")

            ' With no rows, only LinkAnnx5a's text changes.
            If dt.Rows.Count = 0 Then
                LinkAnnx5a.Text = "No Data Found.."
                Exit Sub
            End If

            ' On failure the error branch leaves LinkAnnx5a enabled, so it can open the grid view
            ' with RowErrAnnx5a and ColErrAnnx5a.
            If Not ReturnForm52.Validate.CheckValues(dt, fldlist, fldlength, fldname, fldtag, "Annexure_5a", Path.GetDirectoryName(OpenFileDialog1.FileName).ToString) Then
                lblerr.Text = "Error Found.Please refer to error file at " + Path.GetDirectoryName(OpenFileDialog1.FileName).ToString + "\Form52Errors"
                lblerr.ForeColor = Color.Red
                lblerr.Visible = True
                LinkAnnx5a.Enabled = True
                LinkAnnx5a.Text = "Remove Errors"
                PB8.Visible = True
                PB8.Image = PB8.ErrorImage
            Else
                lblerr.Text = "XML Files created at " + Path.GetDirectoryName(OpenFileDialog1.FileName).ToString + "\XML"
                lblerr.ForeColor = Color.Green
                lblerr.Visible = True
                ' Disabled after a clean check.
                LinkAnnx5a.Enabled = False
                LinkAnnx5a.Text = "Success"
                LinkAnnx5a.ForeColor = Color.Green
                PB8.Visible = True
                PB8.Image = CType(New System.ComponentModel.ComponentResourceManager(GetType(MenuPage)).GetObject("PB8.Image"), System.Drawing.Image)
            End If

        Catch ex As Exception
            ' Every exception in this handler reaches the same message.
            MsgBox("An Error Occured in the application.Please check the data in your excel sheet.If the problem persist,please contact Commercial Taxes Department", MsgBoxStyle.Critical)
        End Try
    End Sub

    ''' <summary>
    ''' Validates Annexure_6, five columns of opening and closing stock per commodity, and reports
    ''' on LinkAnnx6, lblerr and PB9.
    ''' </summary>
    Private Sub lnkAnnexure6_LinkClicked(ByVal sender As System.Object, _
    ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) _
    Handles lnkAnnexure6.LinkClicked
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

            ' Five, equal to the list lengths below.
            If Not ReturnForm52.Validate.ChkValidExcelFile(OpenFileDialog1.FileName, "Annexure_6", 5) Then
                lblerr.ForeColor = Color.Red
                lblerr.Text = "Invalid Excel File.Please download Latest Excel Files from www.taxportal.example"
                lblerr.Visible = True
                Exit Sub
            End If

            dt.Clear()
            dt.Dispose()
            ' Reads the worksheet named Annexure_6.
            SQL = "SELECT * FROM [Annexure_6$]"
            dt = SqlDataFunctions.LoadData(OpenFileDialog1.FileName, SQL, "Annexure_6")

            Dim fldlist As New ArrayList
            Dim fldlength As New ArrayList
            Dim fldname As New ArrayList
            Dim fldtag As New ArrayList

            fldlist.Add("TIN")
            fldlist.Add("AYear")
            ' The commodity name allows 200 characters, as on Annexure_4 and Annexure_5.
            fldlist.Add("Char")
            ' Opening and closing stock are both "Number" with length 18.
            fldlist.Add("Number")
            fldlist.Add("Number")

            fldlength.Add("11")
            fldlength.Add("9")
            fldlength.Add("200")
            fldlength.Add("18")
            fldlength.Add("18")

            fldname.Add("Dealer TIN")
            fldname.Add("Assessment Year")
            fldname.Add("Commodity Name")
            fldname.Add("Opening Stock")
            fldname.Add("Closing Stock")

            fldtag.Add("DealerTin")
            fldtag.Add("AssYear")
            fldtag.Add("CommName")
            fldtag.Add("OpenStock")
            fldtag.Add("ClosingStock")

            ' An empty sheet changes only LinkAnnx6's text.
            If dt.Rows.Count = 0 Then
                LinkAnnx6.Text = "No Data Found.."
                Exit Sub
            End If

            ' A failed check leaves LinkAnnx6 enabled, leading to LinkAnnx6_LinkClicked.
            If Not ReturnForm52.Validate.CheckValues(dt, fldlist, fldlength, fldname, fldtag, "Annexure_6", Path.GetDirectoryName(OpenFileDialog1.FileName).ToString) Then
                lblerr.Text = "Error Found.Please refer to error file at " + Path.GetDirectoryName(OpenFileDialog1.FileName).ToString + "\Form52Errors"
                lblerr.ForeColor = Color.Red
                lblerr.Visible = True
                LinkAnnx6.Enabled = True
                LinkAnnx6.Text = "Remove Errors"
                PB9.Visible = True
                PB9.Image = PB9.ErrorImage
            Else
                lblerr.Text = "XML Files created at " + Path.GetDirectoryName(OpenFileDialog1.FileName).ToString + "\XML"
                lblerr.ForeColor = Color.Green
                lblerr.Visible = True
                ' Disabled on success.
                LinkAnnx6.Enabled = False
                LinkAnnx6.Text = "Success"
                LinkAnnx6.ForeColor = Color.Green
                PB9.Visible = True
                PB9.Image = CType(New System.ComponentModel.ComponentResourceManager(GetType(MenuPage)).GetObject("PB9.Image"), System.Drawing.Image)
            End If

        Catch ex As Exception
            ' The shared catch-all message for this sheet.
            MsgBox("An Error Occured in the application.Please check the data in your excel sheet.If the problem persist,please contact Commercial Taxes Department", MsgBoxStyle.Critical)
        End Try
    End Sub

    ''' <summary>
    ''' Validates Annexure_7, five columns, and reports on LinkAnnx7, lblerr and PB10.
    ''' </summary>
    Private Sub lnkAnnexure7_LinkClicked(ByVal sender As System.Object, _
    ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) _
    Handles lnkAnnexure7.LinkClicked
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

            ' Five, equal to the list lengths below.
            If Not ReturnForm52.Validate.ChkValidExcelFile(OpenFileDialog1.FileName, "Annexure_7", 5) Then
                lblerr.ForeColor = Color.Red
                lblerr.Text = "Invalid Excel File.Please download Latest Excel Files from www.taxportal.example"
                lblerr.Visible = True
                Exit Sub
            End If

            dt.Clear()
            dt.Dispose()
            ' Reads the worksheet named Annexure_7.
            SQL = "SELECT * FROM [Annexure_7$]"
            dt = SqlDataFunctions.LoadData(OpenFileDialog1.FileName, SQL, "Annexure_7")

            Dim fldlist As New ArrayList
            Dim fldlength As New ArrayList
            Dim fldname As New ArrayList
            Dim fldtag As New ArrayList

            fldlist.Add("TIN")
            fldlist.Add("AYear")
            fldlist.Add("Char")
            fldlist.Add("Char")
            fldlist.Add("Number")

            fldlength.Add("11")
            fldlength.Add("9")
            ' Code allows 8 characters. Index 3 then has length 250 with an empty name and tag,
            ' like the unnamed column on Annexure_2 and Annexure_3, which keeps Amount at index 4.
            fldlength.Add("8")
            fldlength.Add("250")
            ' Amount is the only "Number" column here.
            fldlength.Add("18")

            fldname.Add("Dealer TIN")
            fldname.Add("Assessment Year")
            fldname.Add("Code")
            fldname.Add("")
            fldname.Add("Amount")

            fldtag.Add("DealerTin")
            fldtag.Add("AssYear")
            fldtag.Add("Code")
            fldtag.Add("")
            fldtag.Add("Amount")

            ' With no rows, only LinkAnnx7's text changes.
            If dt.Rows.Count = 0 Then
                LinkAnnx7.Text = "No Data Found.."
                Exit Sub
            End If

            ' On False, LinkAnnx7 stays clickable for the grid view.
            If Not ReturnForm52.Validate.CheckValues(dt, fldlist, fldlength, fldname, fldtag, "Annexure_7", Path.GetDirectoryName(OpenFileDialog1.FileName).ToString) Then
                lblerr.Text = "Error Found.Please refer to error file at " + Path.GetDirectoryName(OpenFileDialog1.FileName).ToString + "\Form52Errors"
                lblerr.ForeColor = Color.Red
                lblerr.Visible = True
                LinkAnnx7.Enabled = True
                LinkAnnx7.Text = "Remove Errors"
                PB10.Visible = True
                PB10.Image = PB10.ErrorImage
            Else
                lblerr.Text = "XML Files created at " + Path.GetDirectoryName(OpenFileDialog1.FileName).ToString + "\XML"
                lblerr.ForeColor = Color.Green
                lblerr.Visible = True
                ' Disabled after a clean check.
                LinkAnnx7.Enabled = False
                LinkAnnx7.Text = "Success"
                LinkAnnx7.ForeColor = Color.Green
                PB10.Visible = True
                PB10.Image = CType(New System.ComponentModel.ComponentResourceManager(GetType(MenuPage)).GetObject("PB10.Image"), System.Drawing.Image)
            End If

        Catch ex As Exception
            ' Any failure here shows the generic message.
            MsgBox("An Error Occured in the application.Please check the data in your excel sheet.If the problem persist,please contact Commercial Taxes Department", MsgBoxStyle.Critical)
        End Try
    End Sub

    ''' <summary>
    ''' Validates Annexure_8a, nine columns describing payments with bank details, and reports on
    ''' LinkAnnx8a, lblerr and PB11.
    ''' </summary>
    Private Sub lnkAnnexure8a_LinkClicked(ByVal sender As System.Object, _
    ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) _
    Handles lnkAnnexure8a.LinkClicked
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

            ' Nine, equal to the list lengths below.
            If Not ReturnForm52.Validate.ChkValidExcelFile(OpenFileDialog1.FileName, "Annexure_8a", 9) Then
                lblerr.ForeColor = Color.Red
                lblerr.Text = "Invalid Excel File.Please download Latest Excel Files from www.taxportal.example"
                lblerr.Visible = True
                Exit Sub
            End If

            dt.Clear()
            dt.Dispose()
            ' Reads the worksheet named Annexure_8a.
            SQL = "SELECT * FROM [Annexure_8a$]"
            dt = SqlDataFunctions.LoadData(OpenFileDialog1.FileName, SQL, "Annexure_8a")

            Dim fldlist As New ArrayList
            Dim fldlength As New ArrayList
            Dim fldname As New ArrayList
            Dim fldtag As New ArrayList

            fldlist.Add("TIN")
            fldlist.Add("AYear")
            ' Month is a "Char" limited to 3 characters. The amount after it is "Number" with
            ' length 18.
            fldlist.Add("Char")
            fldlist.Add("Number")
            ' TC Number is a "Char" of 20. The column after it is a "Date" of length 10, the
            ' length every "Date" column in this file uses.
            fldlist.Add("Char")
            fldlist.Add("Date")
            fldlist.Add("Char")
            fldlist.Add("Char")
            fldlist.Add("Char")

            fldlength.Add("11")
            fldlength.Add("9")
            fldlength.Add("3")
            fldlength.Add("18")
            fldlength.Add("20")
            fldlength.Add("10")
            ' Bank name, branch name and branch address take up to 200, 250 and 250 characters.
            fldlength.Add("200")
            fldlength.Add("250")
            fldlength.Add("250")

            fldname.Add("Dealer TIN")
            fldname.Add("Assessment Year")
            fldname.Add("Month")
            fldname.Add("Amount")
            fldname.Add("TC Number")
            fldname.Add("Date")
            fldname.Add("Name of Bank")
            fldname.Add("Name  of  the  Branch")
            fldname.Add("Address  of  the  Branch")

            fldtag.Add("DealerTin")
            fldtag.Add("AssYear")
            fldtag.Add("Month")
            fldtag.Add("Amount")
            fldtag.Add("TCno")
            fldtag.Add("Date")
            fldtag.Add("BankName")
            fldtag.Add("Name_Branch")
            fldtag.Add("Address_Branch")

            ' An empty sheet changes only LinkAnnx8a's text.
            If dt.Rows.Count = 0 Then
                LinkAnnx8a.Text = "No Data Found.."
                Exit Sub
            End If

            ' On errors, LinkAnnx8a stays enabled and opens the grid view with RowErrAnnx8a and
            ' ColErrAnnx8a.
            If Not ReturnForm52.Validate.CheckValues(dt, fldlist, fldlength, fldname, fldtag, "Annexure_8a", Path.GetDirectoryName(OpenFileDialog1.FileName).ToString) Then
                lblerr.Text = "Error Found.Please refer to error file at " + Path.GetDirectoryName(OpenFileDialog1.FileName).ToString + "\Form52Errors"
                lblerr.ForeColor = Color.Red
                lblerr.Visible = True
                LinkAnnx8a.Enabled = True
                LinkAnnx8a.Text = "Remove Errors"
                PB11.Visible = True
                PB11.Image = PB11.ErrorImage
            Else
                lblerr.Text = "XML Files created at " + Path.GetDirectoryName(OpenFileDialog1.FileName).ToString + "\XML"
                lblerr.ForeColor = Color.Green
                lblerr.Visible = True
                ' Disabled on success.
                LinkAnnx8a.Enabled = False
                LinkAnnx8a.Text = "Success"
                LinkAnnx8a.ForeColor = Color.Green
                PB11.Visible = True
                PB11.Image = CType(New System.ComponentModel.ComponentResourceManager(GetType(MenuPage)).GetObject("PB11.Image"), System.Drawing.Image)
            End If

        Catch ex As Exception
            ' The generic message covers every failure here.
            MsgBox("An Error Occured in the application.Please check the data in your excel sheet.If the problem persist,please contact Commercial Taxes Department", MsgBoxStyle.Critical)
        End Try
    End Sub

    ''' <summary>
    ''' Validates Annexure_8b, seven columns, and reports on LinkAnnx8b, lblerr and PB12.
    ''' </summary>
    Private Sub lnkAnnexure8b_LinkClicked(ByVal sender As System.Object, _
    ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) _
    Handles lnkAnnexure8b.LinkClicked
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

            ' Seven, equal to the list lengths below.
            If Not ReturnForm52.Validate.ChkValidExcelFile(OpenFileDialog1.FileName, "Annexure_8b", 7) Then
                lblerr.ForeColor = Color.Red
                lblerr.Text = "Invalid Excel File.Please download Latest Excel Files from www.taxportal.example"
                lblerr.Visible = True
                Exit Sub
            End If

            dt.Clear()
            dt.Dispose()
            ' Reads the worksheet named Annexure_8b.
            SQL = "SELECT * FROM [Annexure_8b$]"
            dt = SqlDataFunctions.LoadData(OpenFileDialog1.FileName, SQL, "Annexure_8b")

            Dim fldlist As New ArrayList
            Dim fldlength As New ArrayList
            Dim fldname As New ArrayList
            Dim fldtag As New ArrayList

            fldlist.Add("TIN")
            fldlist.Add("AYear")
            fldlist.Add("Char")
            fldlist.Add("Number")
            fldlist.Add("Char")
            fldlist.Add("Char")
            fldlist.Add("Date")

            fldlength.Add("11")
            fldlength.Add("9")
            ' Month again allows 3 characters, as on Annexure_8a.
            fldlength.Add("3")
            fldlength.Add("18")
            ' "Year from which adjusted" is a "Char" limited to 4 characters, not the 9-character
            ' "AYear" type used in the second column.
            fldlength.Add("4")
            ' Order number is a "Char" of 20, followed by its "Date" of 10.
            fldlength.Add("20")
            fldlength.Add("10")

            fldname.Add("Dealer TIN")
            fldname.Add("Assessment Year")
            fldname.Add("Month")
            fldname.Add("Amount")
            fldname.Add("Year from which adjusted")
            fldname.Add("Order No.")
            fldname.Add("Date")

            fldtag.Add("DealerTin")
            fldtag.Add("AssYear")
            fldtag.Add("Month")
            fldtag.Add("Amount")
            fldtag.Add("Year")
            fldtag.Add("Orderno")
            fldtag.Add("Date")

            ' With no rows, only LinkAnnx8b's text changes.
            If dt.Rows.Count = 0 Then
                LinkAnnx8b.Text = "No Data Found.."
                Exit Sub
            End If

            ' On a failed check, LinkAnnx8b stays enabled for LinkAnnx8b_LinkClicked.
            If Not ReturnForm52.Validate.CheckValues(dt, fldlist, fldlength, fldname, fldtag, "Annexure_8b", Path.GetDirectoryName(OpenFileDialog1.FileName).ToString) Then
                lblerr.Text = "Error Found.Please refer to error file at " + Path.GetDirectoryName(OpenFileDialog1.FileName).ToString + "\Form52Errors"
                lblerr.ForeColor = Color.Red
                lblerr.Visible = True
                LinkAnnx8b.Enabled = True
                LinkAnnx8b.Text = "Remove Errors"
                PB12.Visible = True
                PB12.Image = PB12.ErrorImage
            Else
                lblerr.Text = "XML Files created at " + Path.GetDirectoryName(OpenFileDialog1.FileName).ToString + "\XML"
                lblerr.ForeColor = Color.Green
                lblerr.Visible = True
                ' Disabled after a clean check.
                LinkAnnx8b.Enabled = False
                LinkAnnx8b.Text = "Success"
                LinkAnnx8b.ForeColor = Color.Green
                PB12.Visible = True
                PB12.Image = CType(New System.ComponentModel.ComponentResourceManager(GetType(MenuPage)).GetObject("PB12.Image"), System.Drawing.Image)
            End If

        Catch ex As Exception
            ' The shared catch-all message.
            MsgBox("An Error Occured in the application.Please check the data in your excel sheet.If the problem persist,please contact Commercial Taxes Department", MsgBoxStyle.Critical)
        End Try
    End Sub

    ''' <summary>
    ''' Validates Annexure_8c, six columns about contractees, and reports on LinkAnnx8c, lblerr and
    ''' PB13.
    ''' </summary>
    Private Sub lnkAnnexure8c_LinkClicked(ByVal sender As System.Object, _
    ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) _
    Handles lnkAnnexure8c.LinkClicked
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

            ' Six, equal to the list lengths below.
            If Not ReturnForm52.Validate.ChkValidExcelFile(OpenFileDialog1.FileName, "Annexure_8c", 6) Then
                lblerr.ForeColor = Color.Red
                lblerr.Text = "Invalid Excel File.Please download Latest Excel Files from www.taxportal.example"
                lblerr.Visible = True
                Exit Sub
            End If

            dt.Clear()
            dt.Dispose()
            ' Reads the worksheet named Annexure_8c.
            SQL = "SELECT * FROM [Annexure_8c$]"
            dt = SqlDataFunctions.LoadData(OpenFileDialog1.FileName, SQL, "Annexure_8c")

            Dim fldlist As New ArrayList
            Dim fldlength As New ArrayList
            Dim fldname As New ArrayList
            Dim fldtag As New ArrayList

            fldlist.Add("TIN")
            fldlist.Add("AYear")
            ' Contractee name and address each allow 250 characters.
            fldlist.Add("Char")
            fldlist.Add("Char")
            ' Amount and Printed No. are both "Char" with length 20, so on this sheet Amount does
            ' not get the "Number" type given to amounts elsewhere in this file.
            fldlist.Add("Char")
            fldlist.Add("Char")

            fldlength.Add("11")
            fldlength.Add("9")
            fldlength.Add("250")
            fldlength.Add("250")
            fldlength.Add("20")
            fldlength.Add("20")

            fldname.Add("Dealer TIN")
            fldname.Add("Assessment Year")
            fldname.Add("Name of  the Contractee")
            fldname.Add("Address of  the Contractee")
            fldname.Add("Amount")
            fldname.Add("Printed No.")

            fldtag.Add("DealerTin")
            fldtag.Add("AssYear")
            fldtag.Add("Name_contractee")
            fldtag.Add("Address_contractee")
            fldtag.Add("Amount")
            fldtag.Add("Printedno")

            ' An empty sheet changes only LinkAnnx8c's text.
            If dt.Rows.Count = 0 Then
                LinkAnnx8c.Text = "No Data Found.."
                Exit Sub
            End If

            ' On errors, LinkAnnx8c stays enabled and opens the grid view with RowErrAnnx8c and
            ' ColErrAnnx8c.
            If Not ReturnForm52.Validate.CheckValues(dt, fldlist, fldlength, fldname, fldtag, "Annexure_8c", Path.GetDirectoryName(OpenFileDialog1.FileName).ToString) Then
                lblerr.Text = "Error Found.Please refer to error file at " + Path.GetDirectoryName(OpenFileDialog1.FileName).ToString + "\Form52Errors"
                lblerr.ForeColor = Color.Red
                lblerr.Visible = True
                LinkAnnx8c.Enabled = True
                LinkAnnx8c.Text = "Remove Errors"
                PB13.Visible = True
                PB13.Image = PB13.ErrorImage
            Else
                lblerr.Text = "XML Files created at " + Path.GetDirectoryName(OpenFileDialog1.FileName).ToString + "\XML"
                lblerr.ForeColor = Color.Green
                lblerr.Visible = True
                ' Disabled on success.
                LinkAnnx8c.Enabled = False
                LinkAnnx8c.Text = "Success"
                LinkAnnx8c.ForeColor = Color.Green
                PB13.Visible = True
                PB13.Image = CType(New System.ComponentModel.ComponentResourceManager(GetType(MenuPage)).GetObject("PB13.Image"), System.Drawing.Image)
            End If

        Catch ex As Exception
            ' Any exception ends in the generic message.
            MsgBox("An Error Occured in the application.Please check the data in your excel sheet.If the problem persist,please contact Commercial Taxes Department", MsgBoxStyle.Critical)
        End Try
    End Sub

    ''' <summary>
    ''' Validates Annexure_8d with ChkAnnx8d instead of CheckValues, and reports on LinkAnnx8d,
    ''' lblerr and PB14. The sheet carries three amount columns after the TIN and year.
    ''' </summary>
    Private Sub lnkAnnexure8d_LinkClicked(ByVal sender As System.Object, _
    ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) _
    Handles lnkAnnexure8d.LinkClicked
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

            If Not ReturnForm52.Validate.ChkValidExcelFile(OpenFileDialog1.FileName, "Annexure_8d", 2) Then
                lblerr.ForeColor = Color.Red
                lblerr.Text = "Invalid Excel File.Please download Latest Excel Files from www.taxportal.example"
                lblerr.Visible = True
                Exit Sub
            End If

            dt.Clear()
            dt.Dispose()
            ' Reads the worksheet named Annexure_8d.
            SQL = "SELECT * FROM [Annexure_8d$]"
            dt = SqlDataFunctions.LoadData(OpenFileDialog1.FileName, SQL, "Annexure_8d")

            Dim fldlist As New ArrayList
            Dim fldlength As New ArrayList
            Dim fldname As New ArrayList
            Dim fldtag As New ArrayList

            fldlist.Add("TIN")
            fldlist.Add("AYear")
            ' The three amount columns are "Char" with length 1000 rather than "Number" with
            ' length 18.
            fldlist.Add("Char")
            fldlist.Add("Char")
            fldlist.Add("Char")

            fldlength.Add("11")
            fldlength.Add("9")
            fldlength.Add("1000")
            fldlength.Add("1000")
            fldlength.Add("1000")

            fldname.Add("Dealer TIN")
            fldname.Add("Assessment Year")
            fldname.Add("Amount of Tax deposits in excess to admissible tax")
            fldname.Add("Amount of Total ITC carried forward ")
            fldname.Add("Amount of ITC to be claimed in respect of Capital Goods")

            fldtag.Add("DealerTin")
            fldtag.Add("AssYear")
            fldtag.Add("tax_excess_to_admissible_tax")
            fldtag.Add("TotalAmount_ITC")
            fldtag.Add("ITCAmount_claimed")

            ' With no rows, only LinkAnnx8d's text changes.
            If dt.Rows.Count = 0 Then
                LinkAnnx8d.Text = "No Data Found.."
                Exit Sub
            End If

            ' ChkAnnx8d takes the same arguments as CheckValues: the table, the four lists, the
            ' sheet name and the workbook's folder.
            If Not ReturnForm52.Validate.ChkAnnx8d(dt, fldlist, fldlength, fldname, fldtag, "Annexure_8d", Path.GetDirectoryName(OpenFileDialog1.FileName).ToString) Then
                lblerr.Text = "Error Found.Please refer to error file at " + Path.GetDirectoryName(OpenFileDialog1.FileName).ToString + "\Form52Errors"
                lblerr.ForeColor = Color.Red
                lblerr.Visible = True
                ' LinkAnnx8d stays enabled and reads "Remove Errors" after a failed check.
                LinkAnnx8d.Enabled = True
                LinkAnnx8d.Text = "Remove Errors"
                PB14.Visible = True
                PB14.Image = PB14.ErrorImage
            Else
                lblerr.Text = "XML Files created at " + Path.GetDirectoryName(OpenFileDialog1.FileName).ToString + "\XML"
                lblerr.ForeColor = Color.Green
                lblerr.Visible = True
                ' Disabled on success.
                LinkAnnx8d.Enabled = False
                LinkAnnx8d.Text = "Success"
                LinkAnnx8d.ForeColor = Color.Green
                PB14.Visible = True
                PB14.Image = CType(New System.ComponentModel.ComponentResourceManager(GetType(MenuPage)).GetObject("PB14.Image"), System.Drawing.Image)
            End If

        Catch ex As Exception
            ' The shared catch-all message.
            MsgBox("An Error Occured in the application.Please check the data in your excel sheet.If the problem persist,please contact Commercial Taxes Department", MsgBoxStyle.Critical)
        End Try
    End Sub

    ''' <summary>
    ''' Validates Annexure_a, eight columns about purchases backed by forms, and reports on
    ''' LinkAnnxA, lblerr and PB15. The sheet name is spelled with a lowercase "a" in all three
    ''' calls.
    ''' </summary>
    Private Sub lnkAnnexureA_LinkClicked(ByVal sender As System.Object, _
    ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) _
    Handles lnkAnnexureA.LinkClicked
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

            ' Eight, equal to the list lengths below.
            If Not ReturnForm52.Validate.ChkValidExcelFile(OpenFileDialog1.FileName, "Annexure_a", 8) Then
                lblerr.ForeColor = Color.Red
                lblerr.Text = "Invalid Excel File.Please download Latest Excel Files from www.taxportal.example"
                lblerr.Visible = True
                Exit Sub
            End If

            dt.Clear()
            dt.Dispose()
            ' Reads the worksheet named Annexure_a.
            SQL = "SELECT * FROM [Annexure_a$]"
            dt = SqlDataFunctions.LoadData(OpenFileDialog1.FileName, SQL, "Annexure_a")

            Dim fldlist As New ArrayList
            Dim fldlength As New ArrayList
            Dim fldname As New ArrayList
            Dim fldtag As New ArrayList

            fldlist.Add("TIN")
            fldlist.Add("AYear")
            fldlist.Add("Char")
            ' "No.of Form-38/D/E/F" is a "Char" of 20. The invoice number after it is a "Number"
            ' of length 18.
            fldlist.Add("Char")
            fldlist.Add("Number")
            ' The date column has length 10. Commodity name allows 200 characters and goods value
            ' is "Number" with length 18.
            fldlist.Add("Date")
            fldlist.Add("Char")
            fldlist.Add("Number")

            fldlength.Add("11")
            fldlength.Add("9")
            fldlength.Add("250")
            fldlength.Add("20")
            fldlength.Add("18")
            fldlength.Add("10")
            fldlength.Add("200")
            fldlength.Add("18")

            fldname.Add("Dealer TIN")
            fldname.Add("Assessment Year")
            fldname.Add("Name of the Seller")
            fldname.Add("No.of Form-38/D/E/F")
            fldname.Add("Invoice no./Bill no./Challan no")
            fldname.Add("Date")
            fldname.Add("Name of the Commodity")
            fldname.Add("Value of goods")

            fldtag.Add("DealerTin")
            fldtag.Add("AssYear")
            fldtag.Add("Seller_name")
            fldtag.Add("No_of_Forms_38DEF")
            fldtag.Add("Invoiceno")
            fldtag.Add("Date")
            fldtag.Add("Commodity_name")
            fldtag.Add("Goods_value")

            ' An empty sheet changes only LinkAnnxA's text.
            If dt.Rows.Count = 0 Then
                LinkAnnxA.Text = "No Data Found.."
                Exit Sub
            End If

            ' On False, LinkAnnxA stays enabled with "Remove Errors".
            If Not ReturnForm52.Validate.CheckValues(dt, fldlist, fldlength, fldname, fldtag, "Annexure_a", Path.GetDirectoryName(OpenFileDialog1.FileName).ToString) Then
                lblerr.Text = "Error Found.Please refer to error file at " + Path.GetDirectoryName(OpenFileDialog1.FileName).ToString + "\Form52Errors"
                lblerr.ForeColor = Color.Red
                lblerr.Visible = True
                LinkAnnxA.Enabled = True
                LinkAnnxA.Text = "Remove Errors"
                PB15.Visible = True
                PB15.Image = PB15.ErrorImage
            Else
                lblerr.Text = "XML Files created at " + Path.GetDirectoryName(OpenFileDialog1.FileName).ToString + "\XML"
                lblerr.ForeColor = Color.Green
                lblerr.Visible = True
                ' Disabled on success.
                LinkAnnxA.Enabled = False
                LinkAnnxA.Text = "Success"
                LinkAnnxA.ForeColor = Color.Green
                PB15.Visible = True
                PB15.Image = CType(New System.ComponentModel.ComponentResourceManager(GetType(MenuPage)).GetObject("PB15.Image"), System.Drawing.Image)
            End If

        Catch ex As Exception
            ' The generic message covers every failure.
            MsgBox("An Error Occured in the application.Please check the data in your excel sheet.If the problem persist,please contact Commercial Taxes Department", MsgBoxStyle.Critical)
        End Try
    End Sub

    ''' <summary>
    ''' Validates Annexure_b, eight columns, and reports on LinkAnnxB, lblerr and PB16. Its types
    ''' and lengths match Annexure_a. Only the form-count heading and tag differ.
    ''' </summary>
    Private Sub lnkAnnexureB_LinkClicked(ByVal sender As System.Object, _
    ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) _
    Handles lnkAnnexureB.LinkClicked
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

            ' Eight, the same count as Annexure_a.
            If Not ReturnForm52.Validate.ChkValidExcelFile(OpenFileDialog1.FileName, "Annexure_b", 8) Then
                lblerr.ForeColor = Color.Red
                lblerr.Text = "Invalid Excel File.Please download Latest Excel Files from www.taxportal.example"
                lblerr.Visible = True
                Exit Sub
            End If

            dt.Clear()
            dt.Dispose()
            ' Reads the worksheet named Annexure_b.
            SQL = "SELECT * FROM [Annexure_b$]"
            dt = SqlDataFunctions.LoadData(OpenFileDialog1.FileName, SQL, "Annexure_b")

            Dim fldlist As New ArrayList
            Dim fldlength As New ArrayList
            Dim fldname As New ArrayList
            Dim fldtag As New ArrayList

            fldlist.Add("TIN")
            fldlist.Add("AYear")
            fldlist.Add("Char")
            fldlist.Add("Char")
            fldlist.Add("Number")
            fldlist.Add("Date")
            fldlist.Add("Char")
            fldlist.Add("Number")

            fldlength.Add("11")
            fldlength.Add("9")
            fldlength.Add("250")
            fldlength.Add("20")
            fldlength.Add("18")
            fldlength.Add("10")
            fldlength.Add("200")
            fldlength.Add("18")

            fldname.Add("Dealer TIN")
            fldname.Add("Assessment Year")
            fldname.Add("Name of the Seller")
            fldname.Add("No of Form C/F/H/I")
            fldname.Add("Invoice no./Bill no./Challan no")
            fldname.Add("Date")
            fldname.Add("Name of the Commodity")
            fldname.Add("Value of goods")

            fldtag.Add("DealerTin")
            fldtag.Add("AssYear")
            fldtag.Add("Seller_name")
            ' No_of_Forms_CFHI takes the place of Annexure_a's No_of_Forms_38DEF. The other tags
            ' are identical.
            fldtag.Add("No_of_Forms_CFHI")
            fldtag.Add("Invoiceno")
            fldtag.Add("Date")
            fldtag.Add("Commodity_name")
            fldtag.Add("Goods_value")

            ' With no rows, only LinkAnnxB's text changes.
            If dt.Rows.Count = 0 Then
                LinkAnnxB.Text = "No Data Found.."
                Exit Sub
            End If

            ' A failed check leaves LinkAnnxB enabled.
            If Not ReturnForm52.Validate.CheckValues(dt, fldlist, fldlength, fldname, fldtag, "Annexure_b", Path.GetDirectoryName(OpenFileDialog1.FileName).ToString) Then
                lblerr.Text = "Error Found.Please refer to error file at " + Path.GetDirectoryName(OpenFileDialog1.FileName).ToString + "\Form52Errors"
                lblerr.ForeColor = Color.Red
                lblerr.Visible = True
                LinkAnnxB.Enabled = True
                LinkAnnxB.Text = "Remove Errors"
                PB16.Visible = True
                PB16.Image = PB16.ErrorImage
            Else
                lblerr.Text = "XML Files created at " + Path.GetDirectoryName(OpenFileDialog1.FileName).ToString + "\XML"
                lblerr.ForeColor = Color.Green
                lblerr.Visible = True
                ' Disabled after a clean check.
                LinkAnnxB.Enabled = False
                LinkAnnxB.Text = "Success"
                LinkAnnxB.ForeColor = Color.Green
                PB16.Visible = True
                PB16.Image = CType(New System.ComponentModel.ComponentResourceManager(GetType(MenuPage)).GetObject("PB16.Image"), System.Drawing.Image)
            End If

        Catch ex As Exception
            ' Any exception reaches the generic message.
            MsgBox("An Error Occured in the application.Please check the data in your excel sheet.If the problem persist,please contact Commercial Taxes Department", MsgBoxStyle.Critical)
        End Try
    End Sub

    ''' <summary>
    ''' Validates Annexure_c, ten columns about sales to purchasers, and reports on LinkAnnxC,
    ''' lblerr and PB17.
    ''' </summary>
    Private Sub lnkAnnexureC_LinkClicked(ByVal sender As System.Object, _
    ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) _
    Handles lnkAnnexureC.LinkClicked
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

            ' Ten, equal to the list lengths below.
            If Not ReturnForm52.Validate.ChkValidExcelFile(OpenFileDialog1.FileName, "Annexure_c", 10) Then
                lblerr.ForeColor = Color.Red
                lblerr.Text = "Invalid Excel File.Please download Latest Excel Files from www.taxportal.example"
                lblerr.Visible = True
                Exit Sub
            End If

            dt.Clear()
            dt.Dispose()
            ' Reads the worksheet named Annexure_c.
            SQL = "SELECT * FROM [Annexure_c$]"
            dt = SqlDataFunctions.LoadData(OpenFileDialog1.FileName, SQL, "Annexure_c")

            Dim fldlist As New ArrayList
            Dim fldlength As New ArrayList
            Dim fldname As New ArrayList
            Dim fldtag As New ArrayList

            fldlist.Add("TIN")
            fldlist.Add("AYear")
            fldlist.Add("Char")
            ' "STin" is a separate type from "TIN" and is used for the purchaser's TIN, with the
            ' same length of 11.
            fldlist.Add("STin")
            fldlist.Add("Char")
            fldlist.Add("Char")
            fldlist.Add("Number")
            fldlist.Add("Date")
            fldlist.Add("Char")
            fldlist.Add("Number")

            fldlength.Add("11")
            fldlength.Add("9")
            fldlength.Add("250")
            fldlength.Add("11")
            ' The Form-XXI number allows 20 characters and the E-I/E-II/J number 18, both as
            ' "Char".
            fldlength.Add("20")
            fldlength.Add("18")
            ' The bill or challan number is "Number" with length 18, like the invoice numbers on
            ' Annexure_a and Annexure_b.
            fldlength.Add("18")
            fldlength.Add("10")
            fldlength.Add("200")
            fldlength.Add("18")

            fldname.Add("Dealer TIN")
            fldname.Add("Assessment Year")
            fldname.Add("Name of the Purchaser")
            fldname.Add("Purchaser TIN")
            fldname.Add("No of Form-XXI")
            fldname.Add("No of Form-E-I,E-II,J")
            fldname.Add("Bill No/Challan no")
            fldname.Add("Date")
            fldname.Add("Name of the Commodity")
            fldname.Add("Value of goods")

            fldtag.Add("DealerTin")
            fldtag.Add("AssYear")
            fldtag.Add("PurchaserName")
            fldtag.Add("PurchaserTin")
            fldtag.Add("No_of_FormXXI")
            fldtag.Add("No_of_Forms_EIEIIJ")
            fldtag.Add("Billno")
            fldtag.Add("Date")
            fldtag.Add("Commodity_name")
            fldtag.Add("Goods_value")

            ' An empty sheet changes only LinkAnnxC's text.
            If dt.Rows.Count = 0 Then
                LinkAnnxC.Text = "No Data Found.."
                Exit Sub
            End If

            ' On errors, LinkAnnxC stays clickable with "Remove Errors".
            If Not ReturnForm52.Validate.CheckValues(dt, fldlist, fldlength, fldname, fldtag, "Annexure_c", Path.GetDirectoryName(OpenFileDialog1.FileName).ToString) Then
                lblerr.Text = "Error Found.Please refer to error file at " + Path.GetDirectoryName(OpenFileDialog1.FileName).ToString + "\Form52Errors"
                lblerr.ForeColor = Color.Red
                lblerr.Visible = True
                LinkAnnxC.Enabled = True
                LinkAnnxC.Text = "Remove Errors"
                PB17.Visible = True
                PB17.Image = PB17.ErrorImage
            Else
                lblerr.Text = "XML Files created at " + Path.GetDirectoryName(OpenFileDialog1.FileName).ToString + "\XML"
                lblerr.ForeColor = Color.Green
                lblerr.Visible = True
                ' Disabled on success.
                LinkAnnxC.Enabled = False
                LinkAnnxC.Text = "Success"
                LinkAnnxC.ForeColor = Color.Green
                PB17.Visible = True
                PB17.Image = CType(New System.ComponentModel.ComponentResourceManager(GetType(MenuPage)).GetObject("PB17.Image"), System.Drawing.Image)
            End If

        Catch ex As Exception
            ' The shared catch-all message.
            MsgBox("An Error Occured in the application.Please check the data in your excel sheet.If the problem persist,please contact Commercial Taxes Department", MsgBoxStyle.Critical)
        End Try
    End Sub

    ''' <summary>
    ''' Validates Annexure_d, ten columns about contractors and tax deducted, and reports on
    ''' LinkAnnxD, lblerr and PB18.
    ''' </summary>
    Private Sub lnkAnnexureD_LinkClicked(ByVal sender As System.Object, _
    ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) _
    Handles lnkAnnexureD.LinkClicked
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

            ' Ten, equal to the list lengths below.
            If Not ReturnForm52.Validate.ChkValidExcelFile(OpenFileDialog1.FileName, "Annexure_d", 10) Then
                lblerr.ForeColor = Color.Red
                lblerr.Text = "Invalid Excel File.Please download Latest Excel Files from www.taxportal.example"
                lblerr.Visible = True
                Exit Sub
            End If

            dt.Clear()
            dt.Dispose()
            ' Reads the worksheet named Annexure_d.
            SQL = "SELECT * FROM [Annexure_d$]"
            dt = SqlDataFunctions.LoadData(OpenFileDialog1.FileName, SQL, "Annexure_d")

            Dim fldlist As New ArrayList
            Dim fldlength As New ArrayList
            Dim fldname As New ArrayList
            Dim fldtag As New ArrayList

            fldlist.Add("TIN")
            fldlist.Add("AYear")
            fldlist.Add("Char")
            ' Contractor name and address each allow 250 characters. The certificate number before
            ' them allows 20.
            fldlist.Add("Char")
            fldlist.Add("Char")
            ' The contractor's TIN uses the "STin" type here, at index 5 rather than index 3 as on
            ' Annexure_c.
            fldlist.Add("STin")
            fldlist.Add("Number")
            ' Gross amount paid, TDS deducted and TDS deposited are three "Number" columns of
            ' length 18, followed by the deposit date.
            fldlist.Add("Number")
            fldlist.Add("Number")
            fldlist.Add("Date")

            fldlength.Add("11")
            fldlength.Add("9")
            fldlength.Add("20")
            fldlength.Add("250")
            fldlength.Add("250")
            fldlength.Add("11")
            fldlength.Add("18")
            fldlength.Add("18")
            fldlength.Add("18")
            fldlength.Add("10")

            fldname.Add("Dealer TIN")
            fldname.Add("Assessment Year")
            fldname.Add("Certificate Form XXXI No.")
            fldname.Add("Contractor Name")
            fldname.Add("Contractor Address")
            fldname.Add("Contractor TIN")
            fldname.Add("Gross Amount Paid")
            fldname.Add("TDS deducted")
            fldname.Add("TDS Deposited")
            fldname.Add("Date of deposit in bank/treasury")

            fldtag.Add("DealerTin")
            fldtag.Add("AssYear")
            fldtag.Add("Form38No")
            fldtag.Add("ContractorName")
            fldtag.Add("ContractorAddress")
            fldtag.Add("ContractorTin")
            fldtag.Add("GrossAmountPaid")
            fldtag.Add("TDSdeducted")
            fldtag.Add("TDSDeposited")
            fldtag.Add("DepositedDate")

            ' With no rows, only LinkAnnxD's text changes.
            If dt.Rows.Count = 0 Then
                LinkAnnxD.Text = "No Data Found.."
                Exit Sub
            End If

            ' A failed check leaves LinkAnnxD enabled.
            If Not ReturnForm52.Validate.CheckValues(dt, fldlist, fldlength, fldname, fldtag, "Annexure_d", Path.GetDirectoryName(OpenFileDialog1.FileName).ToString) Then
                lblerr.Text = "Error Found.Please refer to error file at " + Path.GetDirectoryName(OpenFileDialog1.FileName).ToString + "\Form52Errors"
                lblerr.ForeColor = Color.Red
                lblerr.Visible = True
                LinkAnnxD.Enabled = True
                LinkAnnxD.Text = "Remove Errors"
                PB18.Visible = True
                PB18.Image = PB18.ErrorImage
            Else
                lblerr.Text = "XML Files created at " + Path.GetDirectoryName(OpenFileDialog1.FileName).ToString + "\XML"
                lblerr.ForeColor = Color.Green
                lblerr.Visible = True
                ' Disabled on success.
                LinkAnnxD.Enabled = False
                LinkAnnxD.Text = "Success"
                LinkAnnxD.ForeColor = Color.Green
                PB18.Visible = True
                PB18.Image = CType(New System.ComponentModel.ComponentResourceManager(GetType(MenuPage)).GetObject("PB18.Image"), System.Drawing.Image)
            End If

        Catch ex As Exception
            ' Any failure shows the generic message.
            MsgBox("An Error Occured in the application.Please check the data in your excel sheet.If the problem persist,please contact Commercial Taxes Department", MsgBoxStyle.Critical)
        End Try
    End Sub

    ''' <summary>
    ''' Checks the Annexure_e sheet. It either writes an error file under Form52Errors or writes XML
    ''' under XML, both beside the selected workbook, then sets the link, label and icon to match
    ''' the outcome.
    ''' </summary>
    Private Sub lnkAnnexureE_LinkClicked(ByVal sender As System.Object, _
ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles lnkAnnexureE.LinkClicked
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
            ' Stamp number and corresponding number allow 25 characters each, more than the 20 and
            ' 18 that Annexure_c gives its form numbers.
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
                ' The red state is shown with the PictureBox's ErrorImage. The success branch puts
                ' back the designer's Image.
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
                PB19.Image = CType(New System.ComponentModel.ComponentResourceManager(GetType(MenuPage)).GetObject("PB19.Image"), System.Drawing.Image)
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
            ' The certificate number allows 25 characters. The date after it is the usual
            ' 10-character "Date".
            fldlength.Add("25")
            fldlength.Add("10")
            ' Goods value and tax paid are both "Number" with length 18.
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
                PB20.Image = CType(New System.ComponentModel.ComponentResourceManager(GetType(MenuPage)).GetObject("PB20.Image"), System.Drawing.Image)
            End If

        Catch ex As Exception
            MsgBox("An Error Occured in the application.Please check the data in your excel sheet.If the problem persist,please contact Commercial Taxes Department", MsgBoxStyle.Critical)
        End Try
    End Sub

    ''' <summary>
    ''' Same flow again, for the Branch_Detail sheet's four columns.
    ''' </summary>
    Private Sub lnkBranchDetail_LinkClicked(ByVal sender As System.Object, _
    ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles lnkBranchDetail.LinkClicked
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
            ' The branch name takes up to 200 characters and the address up to 250, both as
            ' "Char".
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
                PB22.Image = CType(New System.ComponentModel.ComponentResourceManager(GetType(MenuPage)).GetObject("PB22.Image"), System.Drawing.Image)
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
    ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles Linkmain.LinkClicked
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

    ''' <summary>
    ''' Grid view of Annexure_2. It is reachable once the Annexure_2 check has failed and left
    ''' LinkAnnx2 enabled.
    ''' </summary>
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

    ''' <summary>
    ''' Grid view of Annexure_3 with RowErrAnnx3 and ColErrAnnx3, reachable once the Annexure_3
    ''' check has failed.
    ''' </summary>
    Private Sub LinkAnnx3_LinkClicked(ByVal sender As System.Object, _
    ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) _
    Handles LinkAnnx3.LinkClicked
        Try
            dt.Clear()
            dt.Dispose()
            SQL = "SELECT * FROM [Annexure_3$]"
            ' The rows are read from the workbook again here, while the error lists come from the
            ' last check of this sheet. They line up only as long as the sheet has not been edited
            ' since that check.
            dt = SqlDataFunctions.LoadData(OpenFileDialog1.FileName, SQL, "Data")

            ' Hiding the link means this sheet's grid opens once per validation run from this
            ' form.
            LinkAnnx3.Visible = False
            GridData.Show()
            GridData.LoadDatagrid(dt, "Annexure_3", ReturnForm52.Validate.RowErrAnnx3, ReturnForm52.Validate.ColErrAnnx3)
        Catch ex As Exception
            MsgBox("An Error Occured in the application.Please check the data in your excel sheet.If the problem persist,please contact Commercial Taxes Department", MsgBoxStyle.Critical)
        End Try
    End Sub
    ''' <summary>
    ''' Grid view of Annexure_4 with RowErrAnnx4 and ColErrAnnx4, reached through LinkAnnx4 after a
    ''' failed check.
    ''' </summary>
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
            ' The sheet name and the RowErrAnnx4 and ColErrAnnx4 pair must both refer to
            ' Annexure_4, or the grid would show another sheet's errors.
            GridData.LoadDatagrid(dt, "Annexure_4", ReturnForm52.Validate.RowErrAnnx4, ReturnForm52.Validate.ColErrAnnx4)
        Catch ex As Exception
            MsgBox("An Error Occured in the application.Please check the data in your excel sheet.If the problem persist,please contact Commercial Taxes Department", MsgBoxStyle.Critical)
        End Try
    End Sub
    ''' <summary>
    ''' Grid view of Annexure_5 with RowErrAnnx5 and ColErrAnnx5, reached through LinkAnnx5 after a
    ''' failed check.
    ''' </summary>
    Private Sub LinkAnnx5_LinkClicked(ByVal sender As System.Object, _
    ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) _
    Handles LinkAnnx5.LinkClicked
        Try
            dt.Clear()
            dt.Dispose()
            SQL = "SELECT * FROM [Annexure_5$]"
            ' The table loaded here takes the place of whatever dt held before, including a table
            ' loaded by a validation handler.
            dt = SqlDataFunctions.LoadData(OpenFileDialog1.FileName, SQL, "Data")

            LinkAnnx5.Visible = False
            GridData.Show()
            GridData.LoadDatagrid(dt, "Annexure_5", ReturnForm52.Validate.RowErrAnnx5, ReturnForm52.Validate.ColErrAnnx5)
        Catch ex As Exception
            MsgBox("An Error Occured in the application.Please check the data in your excel sheet.If the problem persist,please contact Commercial Taxes Department", MsgBoxStyle.Critical)
        End Try
    End Sub

    ''' <summary>
    ''' Grid view of Annexure_5a with RowErrAnnx5a and ColErrAnnx5a, reached through LinkAnnx5a
    ''' after a failed check.
    ''' </summary>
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
            ' The lowercase "a" in "Annexure_5a" matches the spelling used in the SQL above and in
            ' the validation handler.
            GridData.LoadDatagrid(dt, "Annexure_5a", ReturnForm52.Validate.RowErrAnnx5a, ReturnForm52.Validate.ColErrAnnx5a)
        Catch ex As Exception
            MsgBox("An Error Occured in the application.Please check the data in your excel sheet.If the problem persist,please contact Commercial Taxes Department", MsgBoxStyle.Critical)
        End Try
    End Sub
    ''' <summary>
    ''' Grid view of Annexure_6 with RowErrAnnx6 and ColErrAnnx6, reached through LinkAnnx6 after a
    ''' failed check.
    ''' </summary>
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
            ' GridData is shown before its data is loaded, so the form is already visible when
            ' LoadDatagrid fills it.
            GridData.LoadDatagrid(dt, "Annexure_6", ReturnForm52.Validate.RowErrAnnx6, ReturnForm52.Validate.ColErrAnnx6)
        Catch ex As Exception
            MsgBox("An Error Occured in the application.Please check the data in your excel sheet.If the problem persist,please contact Commercial Taxes Department", MsgBoxStyle.Critical)
        End Try
    End Sub


    ''' <summary>
    ''' Grid view of Annexure_7 with RowErrAnnx7 and ColErrAnnx7, reached through LinkAnnx7 after a
    ''' failed check.
    ''' </summary>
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
            ' A failed load here shows the same generic message as the validation handlers, and
            ' the link stays visible because the exception comes before the line that hides it.
            MsgBox("An Error Occured in the application.Please check the data in your excel sheet.If the problem persist,please contact Commercial Taxes Department", MsgBoxStyle.Critical)
        End Try
    End Sub

    ''' <summary>
    ''' Grid view of Annexure_8a with RowErrAnnx8a and ColErrAnnx8a, reached through LinkAnnx8a
    ''' after a failed check.
    ''' </summary>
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
            ' The error pair passed here belongs to Annexure_8a, the same sheet the SQL above
            ' reads.
            GridData.LoadDatagrid(dt, "Annexure_8a", ReturnForm52.Validate.RowErrAnnx8a, ReturnForm52.Validate.ColErrAnnx8a)
        Catch ex As Exception
            MsgBox("An Error Occured in the application.Please check the data in your excel sheet.If the problem persist,please contact Commercial Taxes Department", MsgBoxStyle.Critical)
        End Try
    End Sub
    ''' <summary>
    ''' Grid view of Annexure_8b. Same steps as the other annexure handlers.
    ''' </summary>
    Private Sub LinkAnnx8b_LinkClicked(ByVal sender As System.Object, _
    ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles LinkAnnx8b.LinkClicked
        Try
            dt.Clear()
            dt.Dispose()
            SQL = "SELECT * FROM [Annexure_8b$]"
            dt = SqlDataFunctions.LoadData(OpenFileDialog1.FileName, SQL, "Data")

            ' Hidden once the grid opens, so this sheet's grid view is opened once per validation
            ' run.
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
    ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles LinkAnnx8c.LinkClicked
        Try
            dt.Clear()
            dt.Dispose()
            SQL = "SELECT * FROM [Annexure_8c$]"
            dt = SqlDataFunctions.LoadData(OpenFileDialog1.FileName, SQL, "Data")

            ' As with the other grid links, hiding LinkAnnx8c leaves the validation link as the
            ' way to check the sheet again.
            LinkAnnx8c.Visible = False
            GridData.Show()
            GridData.LoadDatagrid(dt, "Annexure_8c", ReturnForm52.Validate.RowErrAnnx8c, ReturnForm52.Validate.ColErrAnnx8c)
        Catch ex As Exception
            MsgBox("An Error Occured in the application.Please check the data in your excel sheet.If the problem persist,please contact Commercial Taxes Department", MsgBoxStyle.Critical)
        End Try
    End Sub

End Class
