''' <summary>
''' This form shows one sheet of the return in a grid, marks rows and cells that failed validation,
''' and lets the user edit and re-validate in place. LoadDatagrid must run first, because it stores
''' the sheet name that the validate button depends on.
''' </summary>
Public Class GridData


    ''' <summary>
    ''' Binds the sheet's table to the grid, stores its trimmed name in the hidden label, and paints
    ''' the rows and cells listed in ErrRow and ErrCol. BtnChkData_Click later reads both the label
    ''' and the grid, so this method must run before the user can click the button. The two error
    ''' lists are only read here and never changed.
    ''' </summary>
    Sub LoadDatagrid(ByVal dt As DataTable, ByVal SheetName As String, ByVal ErrRow As ArrayList, ByVal ErrCol As ArrayList)

        ' Any failure while binding or painting is reported with one generic message. The cells
        ' painted before the failure keep their colour.
        Try
            ' This removes the column from the caller's own table, not a copy, before binding. It
            ' is then absent from the grid and from the table BtnChkData_Click rebuilds. If the
            ' table has no NICSO column, Remove throws, the catch below shows the message, and the
            ' grid is never bound.
            dt.Columns.Remove("NICSO")
            ' Once bound to the caller's table, cell edits committed in the grid go straight into
            ' that table. That lasts until ValidateData rebinds the grid to a copy, after which
            ' the caller's table no longer follows the grid.
            DataGridView1.DataSource = dt
            ' The label is hidden and only carries the sheet name to BtnChkData_Click, which hands
            ' it to ValidateData to pick the column rules. The name has to match one of the Case
            ' labels there, or nothing is checked.
            Me.lblSheetname.Text = Trim(SheetName) 'This is invisble
            ' ErrRow and ErrCol are paired by position: entry i gives a grid row index and the
            ' column of the bad cell in that row. If ErrCol is shorter than ErrRow, or an index is
            ' out of range, the exception ends the loop and the remaining highlights are not
            ' drawn.
            If ErrRow.Count > 0 Then
                ' Each pass of the outer loop handles one error entry, and the inner loop walks
                ' every grid column of row ErrRow(i). For example, with five columns, ErrRow = {3}
                ' and ErrCol = {2}: cells 0 to 4 of row 3 turn blue, then cell 2 of row 3 turns
                ' red. Entries that point at the same row add no new rows to the grid.
                For i = 0 To ErrRow.Count - 1
                    ' The column count is read after binding and after NICSO was removed. The loop
                    ' therefore covers exactly the columns the user sees.
                    For j = 0 To DataGridView1.Columns.Count - 1
                        ' Within each entry the whole row is painted first and the bad cell is
                        ' painted red after it. Swapping the two steps would let the row colour
                        ' cover the red cell.
                        DataGridView1.Item(j, ErrRow(i)).Style.BackColor = Color.CornflowerBlue
                    Next
                    ' ErrRow(i) and ErrCol(i) come out of the ArrayLists as Object and are
                    ' converted when passed to Item. Each entry must hold a value the grid accepts
                    ' as a row index or column reference, or the call throws.
                    DataGridView1.Item(ErrCol(i), ErrRow(i)).Style.BackColor = Color.Red
                Next
            End If

        Catch ex As Exception
            ' MsgBox is modal, and the method then returns normally, so the caller carries on as
            ' if loading had worked. The form keeps whatever was bound and painted before the
            ' failure, and the label may still be empty if binding was what failed.
            MsgBox("An Error Occured in the application.Please check the data in your excel sheet.If the problem persist,please contact Commercial Taxes Department", MsgBoxStyle.Critical)
        End Try

    End Sub

    ''' <summary>
    ''' This variant is used after re-validating from this form. It does not remove NICSO, because
    ''' the table passed in is rebuilt from the grid's own columns, which already lack it. Removing
    ''' a missing column would throw. It also leaves the hidden sheet name untouched.
    ''' </summary>
    Sub LoadDatagridFromSamePage(ByVal dt As DataTable, ByVal ErrRow As ArrayList, ByVal ErrCol As ArrayList)

        ' Does the same binding and painting as LoadDatagrid, minus the column removal and the
        ' label update. ValidateData calls it after every completed check, whether the check
        ' passed or failed.
        Try
            ' From here on, committed grid edits go into dtab, the string-typed copy built by
            ' BtnChkData_Click. The next click copies those edited values into yet another fresh
            ' table.
            DataGridView1.DataSource = dt
            ' An empty ErrRow skips painting entirely, so the grid shows the rebound data in
            ' default colours. When the lists hold entries, ErrCol needs at least as many items as
            ' ErrRow, since both are read at the same position.
            If ErrRow.Count > 0 Then
                For i = 0 To ErrRow.Count - 1
                    For j = 0 To DataGridView1.Columns.Count - 1
                        ' ErrRow(i) must be below the grid's row count. That count equals
                        ' dtab.Rows.Count, because the grid was bound to dtab just above.
                        DataGridView1.Item(j, ErrRow(i)).Style.BackColor = Color.CornflowerBlue
                    Next
                    ' Row and column indexes recorded against the checked table land on the same
                    ' cells here. The table that was checked is the very dtab now bound, and its
                    ' rows were copied in grid order.
                    DataGridView1.Item(ErrCol(i), ErrRow(i)).Style.BackColor = Color.Red
                Next
            End If

        Catch ex As Exception
            ' ValidateData sets lblErr before calling this method. When this message appears, the
            ' label already shows the result text, while the grid may be only partly painted or
            ' still bound to its earlier source.
            MsgBox("An Error Occured in the application.Please check the data in your excel sheet.If the problem persist,please contact Commercial Taxes Department", MsgBoxStyle.Critical)
        End Try

    End Sub

    ''' <summary>
    ''' Copies the grid's current cell values into a fresh table, makes sure the output folders
    ''' exist, and then hands the table and the stored sheet name to ValidateData. It reads cells
    ''' rather than the bound table, so it works the same whether the grid is bound to the caller's
    ''' table or to a copy from an earlier click.
    ''' </summary>
    Private Sub BtnChkData_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnChkData.Click
        Dim drow As DataRow
        ' A new table is made on every click, so columns and rows from an earlier click never pile
        ' up. Each run checks only the grid as it stands at that moment.
        Dim dtb As New DataTable
        Try
            ' Columns are taken in the order of the grid's Columns collection, not their on-screen
            ' DisplayIndex. A column the user dragged elsewhere still lands at its original
            ' position in dtb. Two grid columns with the same DataPropertyName would make Add
            ' throw, and the catch below would report it before any folder is made.
            For i = 0 To DataGridView1.Columns.Count - 1
                ' Columns are named by DataPropertyName so the copy keeps the bound table's column
                ' names rather than the header text. Columns.Add with only a name creates String
                ' columns, so the original column types are not carried over.
                dtb.Columns.Add(DataGridView1.Columns(i).DataPropertyName)
            Next
            ' AllowUserToAddRows is False in the designer, so Rows.Count holds only data rows and
            ' no blank new-row entry is copied. Rows are copied in grid order, so row k of dtb is
            ' grid row k. This lets the error row indexes from validation be painted back onto the
            ' same rows.
            For k = 0 To DataGridView1.Rows.Count - 1
                ' NewRow gives a detached row that already has dtb's columns. Nothing reaches the
                ' table until Rows.Add below. If a read fails partway through, that row is never
                ' added and the catch ends the click before any folder is created or any check
                ' runs.
                drow = dtb.NewRow
                ' Every dtb column is a String column, so cell values of other types are converted
                ' to text as they are stored. The checks therefore see text rather than numbers or
                ' dates.
                For m = 0 To DataGridView1.Columns.Count - 1
                    ' Cells are read by index m, which follows the order of the Columns
                    ' collection, the same order the columns were added above.
                    drow(m) = DataGridView1.Rows(k).Cells(m).Value()
                Next

                ' An empty grid gives a table with columns but no rows, and ValidateData still
                ' runs on it. The outcome then depends only on what that sheet's check does with
                ' no rows.
                dtb.Rows.Add(drow)
            Next

            ' The output folders under DIRName are created before validating, since the error file
            ' and the XML and ZIP files are written into them. FolderExists is checked first
            ' because CreateFolder raises an error for a folder that already exists. CreateFolder
            ' makes only one level, so DIRName itself must already exist. If creation fails, the
            ' catch shows the generic message and no validation runs.
            fso1 = New Scripting.FileSystemObject
            ' Each path is built by joining DIRName with a name that starts with a backslash. For
            ' example, a folder D gives D\Form52Errors. The + and & operators used across these
            ' lines both simply join the two strings.
            If Not fso1.FolderExists(DIRName + "\Form52Errors") Then
                fso1.CreateFolder((DIRName) + "\Form52Errors")
            End If
            ' Each folder is tested on its own. On a later click, folders that already exist are
            ' skipped and only a missing one is created again.
            If Not fso1.FolderExists(DIRName & "\XML") Then
                fso1.CreateFolder(DIRName + "\XML")
            End If
            If Not fso1.FolderExists(DIRName & "\ZIP") Then
                fso1.CreateFolder(DIRName + "\ZIP")
            End If

            ' The name is trimmed again here, as it was when stored, before it is compared against
            ' the Case labels.
            Call ValidateData(Trim(lblSheetname.Text), dtb)

        Catch ex As Exception
            ' This also catches failures while copying the grid or creating folders. ValidateData
            ' has its own catch, so its errors show the same message from there instead.
            MsgBox("An Error Occured in the application.Please check the data in your excel sheet.If the problem persist,please contact Commercial Taxes Department", MsgBoxStyle.Critical)
        End Try

    End Sub

  



    ''' <summary>
    ''' Validates one sheet's table and redraws the grid from it. For each known sheet it builds
    ''' four lists in the same column order: a type tag, a maximum length kept as a string, the
    ''' label used in error messages, and the column name in the table. For example, the first
    ''' Main_Form column has tag "TIN", length "11", label "Dealer TIN" and column "tin". Main_Form
    ''' is checked by ChkMainForm and Annexure_8d by ChkAnnx8d. Every other sheet goes through
    ''' CheckGridValues. There is no Case Else, so an unlisted sheet name leaves the grid and lblErr
    ''' unchanged and shows no message.
    ''' </summary>
    Sub ValidateData(ByVal SheetName As String, ByVal dtab As DataTable)
        ' A single Try covers building the lists, the check call and the label updates for
        ' whichever Case runs. A failure anywhere in a Case abandons the rest of that Case.
        Try
            ' Every Case follows the same pattern: build four parallel lists, clear that sheet's
            ' own pair of error lists, run the check, then set lblErr and rebind. Position i in
            ' each list describes the same column. To add a sheet, write a new Case with all four
            ' lists the same length and a matching pair of error lists.
            Select Case SheetName

                ' Main_Form has the shortest rule set apart from Branch_Detail: the dealer TIN,
                ' the assessment year and two dates. In every Case in this method, the TIN entry
                ' has length 11, the assessment-year entry 9, every Date entry 10 and every Number
                ' entry 18.
                Case "Main_Form"

                    ' The four lists are created fresh inside each Case, so no entries carry over
                    ' from another sheet or an earlier click.
                    Dim lstFieldType, lstSize, lstErrName, lstDtFieldname As New ArrayList


                    ' The first two tags are TIN and AYear in every Case. What varies from sheet
                    ' to sheet is the tail of the list, and here that tail is two Date columns.
                    lstFieldType.Add("TIN")
                    lstFieldType.Add("AYear")
                    lstFieldType.Add("Date")
                    lstFieldType.Add("Date")

                    ' The limits are stored as strings, not integers, in every Case. The checks
                    ' receive "11" and "9" as text together with the other lists.
                    lstSize.Add("11")
                    lstSize.Add("9")
                    lstSize.Add("10")
                    lstSize.Add("10")

                    ' The two date labels end with a trailing space. They are passed as written,
                    ' so any message built from them keeps that space.
                    lstErrName.Add("Dealer TIN")
                    lstErrName.Add("Assessment Year")
                    lstErrName.Add("Taxperiod begin from ")
                    lstErrName.Add("Taxpriod ending on ")

                    ' Main_Form and Annexures 1 to 3 use the lower-case names tin and
                    ' assessment_year. From Annexure_4 on, the names are DealerTin and AssYear.
                    ' Each name has to equal a column name in dtab, and those names come from the
                    ' grid columns' DataPropertyName.
                    lstDtFieldname.Add("tin")
                    lstDtFieldname.Add("assessment_year")
                    lstDtFieldname.Add("TaxperiodStarton")
                    lstDtFieldname.Add("TaxperiodEndon")

                    ' Each Case clears its own sheet's row and column error lists before the
                    ' check. The highlights drawn afterwards then come only from this run and not
                    ' from an earlier click.
                    RowErrMain.Clear()
                    ColErrMain.Clear()
                    ' In both branches the grid is rebound to the validated copy. Binding to a new
                    ' table replaces the grid rows, so colours from an earlier run are dropped
                    ' before the new highlights are painted.
                    If Not ChkMainForm(dtab, lstFieldType, lstSize, lstErrName, lstDtFieldname, SheetName, DIRName.ToString) Then
                        ' The failure text points to the Form52Errors folder that BtnChkData_Click
                        ' made sure exists. The path is rebuilt from DIRName each time the message
                        ' is shown.
                        lblErr.Text = "Error Found.Please refer to error file at " + DIRName.ToString + "\Form52Errors"
                        lblErr.ForeColor = Color.Red
                        lblErr.Visible = True
                        ' Only the check runs between the two Clear calls and this line. Any row
                        ' and column entries painted here were therefore added during that check.
                        LoadDatagridFromSamePage(dtab, RowErrMain, ColErrMain)
                    Else
                        ' The label's text and colour depend only on the Boolean the check
                        ' returned. This branch still rebinds the grid with the same error pair,
                        ' so the grid always ends up bound to dtab once a check completes.
                        lblErr.Text = "XML Files created at " + DIRName.ToString + "\XML"
                        lblErr.ForeColor = Color.Green
                        lblErr.Visible = True
                        LoadDatagridFromSamePage(dtab, RowErrMain, ColErrMain)
                    End If

                ' Annexure_1 has ten columns. After the TIN and the year come a 250-character form
                ' name, three 20-character counts, one Number of length 18 for the amount covered,
                ' and three more 20-character counts. All six count columns are tagged Char, so
                ' they are checked under the Char rules rather than the Number rules.
                Case "Annexure_1"

                    Dim lstFieldType, lstSize, lstErrName, lstDtFieldname As New ArrayList

                    lstFieldType.Add("TIN")
                    lstFieldType.Add("AYear")
                    lstFieldType.Add("Char")
                    lstFieldType.Add("Char")
                    lstFieldType.Add("Char")
                    lstFieldType.Add("Char")
                    lstFieldType.Add("Number")
                    lstFieldType.Add("Char")
                    lstFieldType.Add("Char")
                    lstFieldType.Add("Char")

                    ' The lengths line up position by position with the tags above. For example,
                    ' the seventh entry pairs Number with "18", the label "Used amount Coveded"
                    ' and the column amountcovered.
                    lstSize.Add("11")
                    lstSize.Add("9")
                    lstSize.Add("250")
                    lstSize.Add("20")
                    lstSize.Add("20")
                    lstSize.Add("20")
                    lstSize.Add("18")
                    lstSize.Add("20")
                    lstSize.Add("20")
                    lstSize.Add("20")


                    lstErrName.Add("Dealer TIN")
                    lstErrName.Add("Assessment Year")
                    lstErrName.Add("Form Name")
                    lstErrName.Add("Opening Balance No.")
                    lstErrName.Add("Received No.")
                    lstErrName.Add("Used No.")
                    lstErrName.Add("Used amount Coveded")
                    lstErrName.Add("Lost/Destroyed No.")
                    lstErrName.Add("Surrendered Total No.")
                    lstErrName.Add("Closing balance Total no.")

                    lstDtFieldname.Add("tin")
                    lstDtFieldname.Add("assessment_year")
                    lstDtFieldname.Add("fname")
                    lstDtFieldname.Add("openbalanceno")
                    lstDtFieldname.Add("receivedno")
                    lstDtFieldname.Add("usedno")
                    lstDtFieldname.Add("amountcovered")
                    lstDtFieldname.Add("lostno")
                    lstDtFieldname.Add("surrenderedno")
                    lstDtFieldname.Add("closingbalanceno")

                    RowErrAnnx1.Clear()
                    ColErrAnnx1.Clear()
                    ' Annexure_1 goes through the shared CheckGridValues with the same seven
                    ' arguments as every other general sheet. Only the lists and the sheet name
                    ' passed in differ.
                    If Not CheckGridValues(dtab, lstFieldType, lstSize, lstErrName, lstDtFieldname, SheetName, DIRName.ToString) Then
                        lblErr.Text = "Error Found.Please refer to error file at " + DIRName.ToString + "\Form52Errors"
                        lblErr.ForeColor = Color.Red
                        lblErr.Visible = True
                        LoadDatagridFromSamePage(dtab, RowErrAnnx1, ColErrAnnx1)
                    Else
                        lblErr.Text = "XML Files created at " + DIRName.ToString + "\XML"
                        lblErr.ForeColor = Color.Green
                        lblErr.Visible = True
                        LoadDatagridFromSamePage(dtab, RowErrAnnx1, ColErrAnnx1)
                    End If

                ' Annexure_2 has six entries: TIN, year, comm_code as Char 3, vat_nonvat as Char
                ' 7, a fifth entry and the tax amount as Number 18.
                Case "Annexure_2"

                    Dim lstFieldType, lstSize, lstErrName, lstDtFieldname As New ArrayList

                    lstFieldType.Add("TIN")
                    lstFieldType.Add("AYear")
                    lstFieldType.Add("Char")
                    lstFieldType.Add("Char")
                    lstFieldType.Add("Char")
                    lstFieldType.Add("Number")

                    lstSize.Add("11")
                    lstSize.Add("9")
                    lstSize.Add("3")
                    lstSize.Add("7")
                    lstSize.Add("200")
                    lstSize.Add("18")


                    lstErrName.Add("Dealer TIN")
                    lstErrName.Add("Assessment Year")
                    lstErrName.Add("Comm Code")
                    lstErrName.Add("VatNonVat")
                    ' The fifth entry has an empty label and an empty column name but still
                    ' carries the Char tag and length 200. It keeps the four lists aligned, so the
                    ' sixth position still pairs Number, 18, Amount and tax_amount.
                    lstErrName.Add("")
                    lstErrName.Add("Amount")

                    lstDtFieldname.Add("tin")
                    lstDtFieldname.Add("assessment_year")
                    lstDtFieldname.Add("comm_code")
                    lstDtFieldname.Add("vat_nonvat")
                    lstDtFieldname.Add("")
                    lstDtFieldname.Add("tax_amount")


                    RowErrAnnx2.Clear()
                    ColErrAnnx2.Clear()
                    If Not CheckGridValues(dtab, lstFieldType, lstSize, lstErrName, lstDtFieldname, SheetName, DIRName.ToString) Then
                        lblErr.Text = "Error Found.Please refer to error file at " + DIRName.ToString + "\Form52Errors"
                        lblErr.ForeColor = Color.Red
                        lblErr.Visible = True
                        LoadDatagridFromSamePage(dtab, RowErrAnnx2, ColErrAnnx2)
                    Else
                        lblErr.Text = "XML Files created at " + DIRName.ToString + "\XML"
                        lblErr.ForeColor = Color.Green
                        lblErr.Visible = True
                        LoadDatagridFromSamePage(dtab, RowErrAnnx2, ColErrAnnx2)
                    End If


                ' Annexure_3 uses the same column rules as Annexure_2: same tags, lengths, labels
                ' and column names.
                Case "Annexure_3"

                    Dim lstFieldType, lstSize, lstErrName, lstDtFieldname As New ArrayList

                    lstFieldType.Add("TIN")
                    lstFieldType.Add("AYear")
                    lstFieldType.Add("Char")
                    lstFieldType.Add("Char")
                    lstFieldType.Add("Char")
                    lstFieldType.Add("Number")

                    lstSize.Add("11")
                    lstSize.Add("9")
                    lstSize.Add("3")
                    lstSize.Add("7")
                    lstSize.Add("200")
                    lstSize.Add("18")


                    lstErrName.Add("Dealer TIN")
                    lstErrName.Add("Assessment Year")
                    lstErrName.Add("Comm Code")
                    lstErrName.Add("VatNonVat")
                    lstErrName.Add("")
                    lstErrName.Add("Amount")

                    lstDtFieldname.Add("tin")
                    lstDtFieldname.Add("assessment_year")
                    lstDtFieldname.Add("comm_code")
                    lstDtFieldname.Add("vat_nonvat")
                    lstDtFieldname.Add("")
                    lstDtFieldname.Add("tax_amount")

                    ' Annexure_3 clears and paints its own RowErrAnnx3 and ColErrAnnx3. Checking
                    ' it leaves the entries recorded for Annexure_2 untouched, even though the two
                    ' sheets share the same rules.
                    RowErrAnnx3.Clear()
                    ColErrAnnx3.Clear()
                    If Not CheckGridValues(dtab, lstFieldType, lstSize, lstErrName, lstDtFieldname, SheetName, DIRName.ToString) Then
                        lblErr.Text = "Error Found.Please refer to error file at " + DIRName.ToString + "\Form52Errors"
                        lblErr.ForeColor = Color.Red
                        lblErr.Visible = True
                        LoadDatagridFromSamePage(dtab, RowErrAnnx3, ColErrAnnx3)
                    Else
                        lblErr.Text = "XML Files created at " + DIRName.ToString + "\XML"
                        lblErr.ForeColor = Color.Green
                        lblErr.Visible = True
                        LoadDatagridFromSamePage(dtab, RowErrAnnx3, ColErrAnnx3)
                    End If

                ' Annexure_4 has seven columns. After the TIN and the year come a V/NV/AT code as
                ' Char 7, a commodity name as Char 200, and then the tax rate, the purchase
                ' turnover and the purchase tax, all as Number 18.
                Case "Annexure_4"

                    Dim lstFieldType, lstSize, lstErrName, lstDtFieldname As New ArrayList

                    lstFieldType.Add("TIN")
                    lstFieldType.Add("AYear")
                    lstFieldType.Add("Char")
                    lstFieldType.Add("Char")
                    lstFieldType.Add("Number")
                    lstFieldType.Add("Number")
                    lstFieldType.Add("Number")

                    lstSize.Add("11")
                    lstSize.Add("9")
                    lstSize.Add("7")
                    lstSize.Add("200")
                    lstSize.Add("18")
                    lstSize.Add("18")
                    lstSize.Add("18")

                    lstErrName.Add("Dealer TIN")
                    lstErrName.Add("Assessment Year")
                    lstErrName.Add("Vat/Non-Vat/Additional Tax (V/NV/AT)")
                    lstErrName.Add("Commodity Name")
                    lstErrName.Add("Tax Rate")
                    lstErrName.Add("Turnover on Purchase")
                    lstErrName.Add("Purchase Tax Amount")

                    lstDtFieldname.Add("DealerTin")
                    lstDtFieldname.Add("AssYear")
                    lstDtFieldname.Add("vat_nonvat")
                    lstDtFieldname.Add("CommName")
                    lstDtFieldname.Add("TaxRate")
                    lstDtFieldname.Add("PurchaseAmount")
                    lstDtFieldname.Add("PurchaseTaxAmount")

                    RowErrAnnx4.Clear()
                    ColErrAnnx4.Clear()
                    If Not CheckGridValues(dtab, lstFieldType, lstSize, lstErrName, lstDtFieldname, SheetName, DIRName.ToString) Then
                        lblErr.Text = "Error Found.Please refer to error file at " + DIRName.ToString + "\Form52Errors"
                        lblErr.ForeColor = Color.Red
                        lblErr.Visible = True
                        LoadDatagridFromSamePage(dtab, RowErrAnnx4, ColErrAnnx4)
                    Else
                        lblErr.Text = "XML Files created at " + DIRName.ToString + "\XML"
                        lblErr.ForeColor = Color.Green
                        lblErr.Visible = True
                        LoadDatagridFromSamePage(dtab, RowErrAnnx4, ColErrAnnx4)
                    End If

                ' Annexure_5 differs from Annexure_4 in the third column, which uses the
                ' VatOrNonVat tag with length 2 instead of Char 7. Its two amount columns are the
                ' sale figures SaleAmount and SaleTaxAmount rather than purchase figures.
                Case "Annexure_5"

                    Dim lstFieldType, lstSize, lstErrName, lstDtFieldname As New ArrayList

                    lstFieldType.Add("TIN")
                    lstFieldType.Add("AYear")
                    ' VatOrNonVat is used only on this sheet. Its length of 2 is shorter than the
                    ' 7 allowed for the same vat_nonvat column on Annexure_4.
                    lstFieldType.Add("VatOrNonVat")
                    lstFieldType.Add("Char")
                    lstFieldType.Add("Number")
                    lstFieldType.Add("Number")
                    lstFieldType.Add("Number")

                    lstSize.Add("11")
                    lstSize.Add("9")
                    lstSize.Add("2")
                    lstSize.Add("200")
                    lstSize.Add("18")
                    lstSize.Add("18")
                    lstSize.Add("18")

                    lstErrName.Add("Dealer TIN")
                    lstErrName.Add("Assessment Year")
                    lstErrName.Add("Vat/Non-Vat/Additional Tax (V/NV/AT)")
                    lstErrName.Add("Commodity Name")
                    lstErrName.Add("Tax Rate")
                    lstErrName.Add("Sale Amount")
                    lstErrName.Add("Sale Tax Amount")

                    lstDtFieldname.Add("DealerTin")
                    lstDtFieldname.Add("AssYear")
                    lstDtFieldname.Add("vat_nonvat")
                    lstDtFieldname.Add("CommName")
                    lstDtFieldname.Add("TaxRate")
                    lstDtFieldname.Add("SaleAmount")
                    lstDtFieldname.Add("SaleTaxAmount")

                    RowErrAnnx5.Clear()
                    ColErrAnnx5.Clear()
                    If Not CheckGridValues(dtab, lstFieldType, lstSize, lstErrName, lstDtFieldname, SheetName, DIRName.ToString) Then
                        lblErr.Text = "Error Found.Please refer to error file at " + DIRName.ToString + "\Form52Errors"
                        lblErr.ForeColor = Color.Red
                        lblErr.Visible = True
                        LoadDatagridFromSamePage(dtab, RowErrAnnx5, ColErrAnnx5)
                    Else
                        lblErr.Text = "XML Files created at " + DIRName.ToString + "\XML"
                        lblErr.ForeColor = Color.Green
                        lblErr.Visible = True
                        LoadDatagridFromSamePage(dtab, RowErrAnnx5, ColErrAnnx5)
                    End If

                ' Annexure_5a has no commodity column, so its list has six entries. The third is
                ' sales_nonsales, a C/NC/AT code held as Char 7, followed by three Number 18
                ' columns for the rate and the sale amounts.
                Case "Annexure_5a"

                    Dim lstFieldType, lstSize, lstErrName, lstDtFieldname As New ArrayList

                    lstFieldType.Add("TIN")
                    lstFieldType.Add("AYear")
                    lstFieldType.Add("Char")
                    lstFieldType.Add("Number")
                    lstFieldType.Add("Number")
                    lstFieldType.Add("Number")

                    lstSize.Add("11")
                    lstSize.Add("9")
                    lstSize.Add("7")
                    lstSize.Add("18")
                    lstSize.Add("18")
                    lstSize.Add("18")

                    lstErrName.Add("Dealer TIN")
                    lstErrName.Add("Assessment Year")
                    lstErrName.Add("Central Sales covered/Not Covered/Other(C/NC/AT)")
                    lstErrName.Add("Tax Rate")
                    lstErrName.Add("Sale Amount")
                    lstErrName.Add("Sale Tax Amount")

                    lstDtFieldname.Add("DealerTin")
                    lstDtFieldname.Add("AssYear")
                    lstDtFieldname.Add("sales_nonsales")
                    lstDtFieldname.Add("TaxRate")
                    lstDtFieldname.Add("SaleAmount")
                    lstDtFieldname.Add("SaleTaxAmount")

                    RowErrAnnx5a.Clear()
                    ColErrAnnx5a.Clear()
                    If Not CheckGridValues(dtab, lstFieldType, lstSize, lstErrName, lstDtFieldname, SheetName, DIRName.ToString) Then
                        lblErr.Text = "Error Found.Please refer to error file at " + DIRName.ToString + "\Form52Errors"
                        lblErr.ForeColor = Color.Red
                        lblErr.Visible = True
                        LoadDatagridFromSamePage(dtab, RowErrAnnx5a, ColErrAnnx5a)
                    Else
                        lblErr.Text = "XML Files created at " + DIRName.ToString + "\XML"
                        lblErr.ForeColor = Color.Green
                        lblErr.Visible = True
                        LoadDatagridFromSamePage(dtab, RowErrAnnx5a, ColErrAnnx5a)
                    End If

                ' Annexure_6 has five columns: TIN, year, a commodity name as Char 200, and
                ' opening and closing stock as Number 18.
                Case "Annexure_6"

                    Dim lstFieldType, lstSize, lstErrName, lstDtFieldname As New ArrayList

                    lstFieldType.Add("TIN")
                    lstFieldType.Add("AYear")
                    lstFieldType.Add("Char")
                    lstFieldType.Add("Number")
                    lstFieldType.Add("Number")
                   
                    lstSize.Add("11")
                    lstSize.Add("9")
                    lstSize.Add("200")
                    lstSize.Add("18")
                    lstSize.Add("18")
                    
                    lstErrName.Add("Dealer TIN")
                    lstErrName.Add("Assessment Year")
                    lstErrName.Add("Commodity Name")
                    lstErrName.Add("Opening Stock")
                    lstErrName.Add("Closing Stock")
                    
                    lstDtFieldname.Add("DealerTin")
                    lstDtFieldname.Add("AssYear")
                    lstDtFieldname.Add("CommName")
                    lstDtFieldname.Add("OpenStock")
                    lstDtFieldname.Add("ClosingStock")
                   
                    RowErrAnnx6.Clear()
                    ColErrAnnx6.Clear()
                    If Not CheckGridValues(dtab, lstFieldType, lstSize, lstErrName, lstDtFieldname, SheetName, DIRName.ToString) Then
                        lblErr.Text = "Error Found.Please refer to error file at " + DIRName.ToString + "\Form52Errors"
                        lblErr.ForeColor = Color.Red
                        lblErr.Visible = True
                        LoadDatagridFromSamePage(dtab, RowErrAnnx6, ColErrAnnx6)
                    Else
                        lblErr.Text = "XML Files created at " + DIRName.ToString + "\XML"
                        lblErr.ForeColor = Color.Green
                        lblErr.Visible = True
                        LoadDatagridFromSamePage(dtab, RowErrAnnx6, ColErrAnnx6)
                    End If


                ' Annexure_7 has a code as Char 8 in third place. Its fourth entry, like the fifth
                ' on Annexure_2, has an empty label and column name with Char 250, and the Number
                ' 18 amount comes last.
                Case "Annexure_7"

                    Dim lstFieldType, lstSize, lstErrName, lstDtFieldname As New ArrayList

                    lstFieldType.Add("TIN")
                    lstFieldType.Add("AYear")
                    lstFieldType.Add("Char")
                    lstFieldType.Add("Char")
                    lstFieldType.Add("Number")

                    lstSize.Add("11")
                    lstSize.Add("9")
                    lstSize.Add("8")
                    lstSize.Add("250")
                    lstSize.Add("18")


                    lstErrName.Add("Dealer TIN")
                    lstErrName.Add("Assessment Year")
                    lstErrName.Add("Code")
                    lstErrName.Add("")
                    lstErrName.Add("Amount")

                    lstDtFieldname.Add("DealerTin")
                    lstDtFieldname.Add("AssYear")
                    lstDtFieldname.Add("Code")
                    lstDtFieldname.Add("")
                    lstDtFieldname.Add("Amount")

                    RowErrAnnx7.Clear()
                    ColErrAnnx7.Clear()
                    If Not CheckGridValues(dtab, lstFieldType, lstSize, lstErrName, lstDtFieldname, SheetName, DIRName.ToString) Then
                        lblErr.Text = "Error Found.Please refer to error file at " + DIRName.ToString + "\Form52Errors"
                        lblErr.ForeColor = Color.Red
                        lblErr.Visible = True
                        LoadDatagridFromSamePage(dtab, RowErrAnnx7, ColErrAnnx7)
                    Else
                        lblErr.Text = "XML Files created at " + DIRName.ToString + "\XML"
                        lblErr.ForeColor = Color.Green
                        lblErr.Visible = True
                        LoadDatagridFromSamePage(dtab, RowErrAnnx7, ColErrAnnx7)
                    End If

                ' Annexure_8a has nine columns. Month is held as Char 3, followed by the amount as
                ' Number 18, a TC number as Char 20 and a Date of length 10. The bank name, branch
                ' name and branch address close the list as Char 200, 250 and 250.
                Case "Annexure_8a"

                    Dim lstFieldType, lstSize, lstErrName, lstDtFieldname As New ArrayList

                    lstFieldType.Add("TIN")
                    lstFieldType.Add("AYear")
                    lstFieldType.Add("Char")
                    lstFieldType.Add("Number")
                    lstFieldType.Add("Char")
                    lstFieldType.Add("Date")
                    lstFieldType.Add("Char")
                    lstFieldType.Add("Char")
                    lstFieldType.Add("Char")

                    lstSize.Add("11")
                    lstSize.Add("9")
                    lstSize.Add("3")
                    lstSize.Add("18")
                    lstSize.Add("20")
                    lstSize.Add("10")
                    lstSize.Add("200")
                    lstSize.Add("250")
                    lstSize.Add("250")

                    lstErrName.Add("Dealer TIN")
                    lstErrName.Add("Assessment Year")
                    lstErrName.Add("Month")
                    lstErrName.Add("Amount")
                    lstErrName.Add("TC Number")
                    lstErrName.Add("Date")
                    lstErrName.Add("Name of Bank")
                    lstErrName.Add("Name  of  the  Branch")
                    lstErrName.Add("Address  of  the  Branch")

                    lstDtFieldname.Add("DealerTin")
                    lstDtFieldname.Add("AssYear")
                    lstDtFieldname.Add("Month")
                    lstDtFieldname.Add("Amount")
                    lstDtFieldname.Add("TCno")
                    lstDtFieldname.Add("Date")
                    lstDtFieldname.Add("BankName")
                    lstDtFieldname.Add("Name_Branch")
                    lstDtFieldname.Add("Address_Branch")

                    RowErrAnnx8a.Clear()
                    ColErrAnnx8a.Clear()
                    If Not CheckGridValues(dtab, lstFieldType, lstSize, lstErrName, lstDtFieldname, SheetName, DIRName.ToString) Then
                        lblErr.Text = "Error Found.Please refer to error file at " + DIRName.ToString + "\Form52Errors"
                        lblErr.ForeColor = Color.Red
                        lblErr.Visible = True
                        LoadDatagridFromSamePage(dtab, RowErrAnnx8a, ColErrAnnx8a)
                    Else
                        lblErr.Text = "XML Files created at " + DIRName.ToString + "\XML"
                        lblErr.ForeColor = Color.Green
                        lblErr.Visible = True
                        LoadDatagridFromSamePage(dtab, RowErrAnnx8a, ColErrAnnx8a)
                    End If

                ' Annexure_8b has seven columns. It shares the Month (Char 3) and Amount (Number
                ' 18) pair with Annexure_8a, then takes the year it adjusts from as Char 4, an
                ' order number as Char 20, and the Date last.
                Case "Annexure_8b"

                    Dim lstFieldType, lstSize, lstErrName, lstDtFieldname As New ArrayList

                    lstFieldType.Add("TIN")
                    lstFieldType.Add("AYear")
                    lstFieldType.Add("Char")
                    lstFieldType.Add("Number")
                    lstFieldType.Add("Char")
                    lstFieldType.Add("Char")
                    lstFieldType.Add("Date")

                    lstSize.Add("11")
                    lstSize.Add("9")
                    lstSize.Add("3")
                    lstSize.Add("18")
                    lstSize.Add("4")
                    lstSize.Add("20")
                    lstSize.Add("10")


                    lstErrName.Add("Dealer TIN")
                    lstErrName.Add("Assessment Year")
                    lstErrName.Add("Month")
                    lstErrName.Add("Amount")
                    lstErrName.Add("Year from which adjusted")
                    lstErrName.Add("Order No.")
                    lstErrName.Add("Date")

                    lstDtFieldname.Add("DealerTin")
                    lstDtFieldname.Add("AssYear")
                    lstDtFieldname.Add("Month")
                    lstDtFieldname.Add("Amount")
                    lstDtFieldname.Add("Year")
                    lstDtFieldname.Add("Orderno")
                    lstDtFieldname.Add("Date")

                    RowErrAnnx8b.Clear()
                    ColErrAnnx8b.Clear()
                    If Not CheckGridValues(dtab, lstFieldType, lstSize, lstErrName, lstDtFieldname, SheetName, DIRName.ToString) Then
                        lblErr.Text = "Error Found.Please refer to error file at " + DIRName.ToString + "\Form52Errors"
                        lblErr.ForeColor = Color.Red
                        lblErr.Visible = True
                        LoadDatagridFromSamePage(dtab, RowErrAnnx8b, ColErrAnnx8b)
                    Else
                        lblErr.Text = "XML Files created at " + DIRName.ToString + "\XML"
                        lblErr.ForeColor = Color.Green
                        lblErr.Visible = True
                        LoadDatagridFromSamePage(dtab, RowErrAnnx8b, ColErrAnnx8b)
                    End If

                ' On Annexure_8c every column after the year is tagged Char, including the one
                ' labelled Amount, which has length 20. On this sheet the amount is checked as
                ' text with a length limit.
                Case "Annexure_8c"

                    Dim lstFieldType, lstSize, lstErrName, lstDtFieldname As New ArrayList

                    lstFieldType.Add("TIN")
                    lstFieldType.Add("AYear")
                    lstFieldType.Add("Char")
                    lstFieldType.Add("Char")
                    lstFieldType.Add("Char")
                    lstFieldType.Add("Char")
                    

                    lstSize.Add("11")
                    lstSize.Add("9")
                    lstSize.Add("250")
                    lstSize.Add("250")
                    lstSize.Add("20")
                    lstSize.Add("20")


                    lstErrName.Add("Dealer TIN")
                    lstErrName.Add("Assessment Year")
                    lstErrName.Add("Name of  the Contractee")
                    lstErrName.Add("Address of  the Contractee")
                    lstErrName.Add("Amount")
                    lstErrName.Add("Printed No.")
                    
                    lstDtFieldname.Add("DealerTin")
                    lstDtFieldname.Add("AssYear")
                    lstDtFieldname.Add("Name_contractee")
                    lstDtFieldname.Add("Address_contractee")
                    lstDtFieldname.Add("Amount")
                    lstDtFieldname.Add("Printedno")

                    RowErrAnnx8c.Clear()
                    ColErrAnnx8c.Clear()
                    If Not CheckGridValues(dtab, lstFieldType, lstSize, lstErrName, lstDtFieldname, SheetName, DIRName.ToString) Then
                        lblErr.Text = "Error Found.Please refer to error file at " + DIRName.ToString + "\Form52Errors"
                        lblErr.ForeColor = Color.Red
                        lblErr.Visible = True
                        LoadDatagridFromSamePage(dtab, RowErrAnnx8c, ColErrAnnx8c)
                    Else
                        lblErr.Text = "XML Files created at " + DIRName.ToString + "\XML"
                        lblErr.ForeColor = Color.Green
                        lblErr.Visible = True
                        LoadDatagridFromSamePage(dtab, RowErrAnnx8c, ColErrAnnx8c)
                    End If

                ' Annexure_8d is the one general annexure sent to ChkAnnx8d instead of
                ' CheckGridValues, with the same argument list. Its three amount columns are
                ' tagged Char with length 1000.
                Case "Annexure_8d"

                    Dim lstFieldType, lstSize, lstErrName, lstDtFieldname As New ArrayList

                    lstFieldType.Add("TIN")
                    lstFieldType.Add("AYear")
                    lstFieldType.Add("Char")
                    lstFieldType.Add("Char")
                    lstFieldType.Add("Char")
                  

                    lstSize.Add("11")
                    lstSize.Add("9")
                    lstSize.Add("1000")
                    lstSize.Add("1000")
                    lstSize.Add("1000")
                   
                    lstErrName.Add("Dealer TIN")
                    lstErrName.Add("Assessment Year")
                    lstErrName.Add("Amount of Tax deposits in excess to admissible tax")
                    lstErrName.Add("Amount of Total ITC carried forward ")
                    lstErrName.Add("Amount of ITC to be claimed in respect of Capital Goods")

                    lstDtFieldname.Add("DealerTin")
                    lstDtFieldname.Add("AssYear")
                    lstDtFieldname.Add("tax_excess_to_admissible_tax")
                    lstDtFieldname.Add("TotalAmount_ITC")
                    lstDtFieldname.Add("ITCAmount_claimed")

                    RowErrAnnx8d.Clear()
                    ColErrAnnx8d.Clear()
                    ' The result is handled exactly as for the other sheets. Only the check
                    ' function and the RowErrAnnx8d and ColErrAnnx8d pair differ.
                    If Not ChkAnnx8d(dtab, lstFieldType, lstSize, lstErrName, lstDtFieldname, SheetName, DIRName.ToString) Then
                        lblErr.Text = "Error Found.Please refer to error file at " + DIRName.ToString + "\Form52Errors"
                        lblErr.ForeColor = Color.Red
                        lblErr.Visible = True
                        LoadDatagridFromSamePage(dtab, RowErrAnnx8d, ColErrAnnx8d)
                    Else
                        lblErr.Text = "XML Files created at " + DIRName.ToString + "\XML"
                        lblErr.ForeColor = Color.Green
                        lblErr.Visible = True
                        LoadDatagridFromSamePage(dtab, RowErrAnnx8d, ColErrAnnx8d)
                    End If


                ' Annexure_a has eight columns: the seller's name as Char 250, a form count as
                ' Char 20, and the invoice or bill number as Number 18. These are followed by a
                ' Date, a commodity name as Char 200 and the goods value as Number 18.
                Case "Annexure_a"

                    Dim lstFieldType, lstSize, lstErrName, lstDtFieldname As New ArrayList

                    lstFieldType.Add("TIN")
                    lstFieldType.Add("AYear")
                    lstFieldType.Add("Char")
                    lstFieldType.Add("Char")
                    lstFieldType.Add("Number")
                    lstFieldType.Add("Date")
                    lstFieldType.Add("Char")
                    lstFieldType.Add("Number")

                    lstSize.Add("11")
                    lstSize.Add("9")
                    lstSize.Add("250")
                    lstSize.Add("20")
                    lstSize.Add("18")
                    lstSize.Add("10")
                    lstSize.Add("200")
                    lstSize.Add("18")

                    lstErrName.Add("Dealer TIN")
                    lstErrName.Add("Assessment Year")
                    lstErrName.Add("Name of the Seller")
                    lstErrName.Add("No.of Form-38/D/E/F")
                    lstErrName.Add("Invoice no./Bill no./Challan no")
                    lstErrName.Add("Date")
                    lstErrName.Add("Name of the Commodity")
                    lstErrName.Add("Value of goods")

                    lstDtFieldname.Add("DealerTin")
                    lstDtFieldname.Add("AssYear")
                    lstDtFieldname.Add("Seller_name")
                    lstDtFieldname.Add("No_of_Forms_38DEF")
                    lstDtFieldname.Add("Invoiceno")
                    lstDtFieldname.Add("Date")
                    lstDtFieldname.Add("Commodity_name")
                    lstDtFieldname.Add("Goods_value")

                    RowErrAnnxA.Clear()
                    ColErrAnnxA.Clear()
                    If Not CheckGridValues(dtab, lstFieldType, lstSize, lstErrName, lstDtFieldname, SheetName, DIRName.ToString) Then
                        lblErr.Text = "Error Found.Please refer to error file at " + DIRName.ToString + "\Form52Errors"
                        lblErr.ForeColor = Color.Red
                        lblErr.Visible = True
                        LoadDatagridFromSamePage(dtab, RowErrAnnxA, ColErrAnnxA)
                    Else
                        lblErr.Text = "XML Files created at " + DIRName.ToString + "\XML"
                        lblErr.ForeColor = Color.Green
                        lblErr.Visible = True
                        LoadDatagridFromSamePage(dtab, RowErrAnnxA, ColErrAnnxA)
                    End If

                ' Annexure_b has the same tags, lengths and column names as Annexure_a, except for
                ' the fourth column. That column's label and name are No of Form C/F/H/I and
                ' No_of_Forms_CFHI.
                Case "Annexure_b"

                    Dim lstFieldType, lstSize, lstErrName, lstDtFieldname As New ArrayList

                    lstFieldType.Add("TIN")
                    lstFieldType.Add("AYear")
                    lstFieldType.Add("Char")
                    lstFieldType.Add("Char")
                    lstFieldType.Add("Number")
                    lstFieldType.Add("Date")
                    lstFieldType.Add("Char")
                    lstFieldType.Add("Number")

                    lstSize.Add("11")
                    lstSize.Add("9")
                    lstSize.Add("250")
                    lstSize.Add("20")
                    lstSize.Add("18")
                    lstSize.Add("10")
                    lstSize.Add("200")
                    lstSize.Add("18")

                    lstErrName.Add("Dealer TIN")
                    lstErrName.Add("Assessment Year")
                    lstErrName.Add("Name of the Seller")
                    lstErrName.Add("No of Form C/F/H/I")
                    lstErrName.Add("Invoice no./Bill no./Challan no")
                    lstErrName.Add("Date")
                    lstErrName.Add("Name of the Commodity")
                    lstErrName.Add("Value of goods")

                    lstDtFieldname.Add("DealerTin")
                    lstDtFieldname.Add("AssYear")
                    lstDtFieldname.Add("Seller_name")
                    lstDtFieldname.Add("No_of_Forms_CFHI")
                    lstDtFieldname.Add("Invoiceno")
                    lstDtFieldname.Add("Date")
                    lstDtFieldname.Add("Commodity_name")
                    lstDtFieldname.Add("Goods_value")


                    RowErrAnnxB.Clear()
                    ColErrAnnxB.Clear()
                    If Not CheckGridValues(dtab, lstFieldType, lstSize, lstErrName, lstDtFieldname, SheetName, DIRName.ToString) Then
                        lblErr.Text = "Error Found.Please refer to error file at " + DIRName.ToString + "\Form52Errors"
                        lblErr.ForeColor = Color.Red
                        lblErr.Visible = True
                        LoadDatagridFromSamePage(dtab, RowErrAnnxB, ColErrAnnxB)
                    Else
                        lblErr.Text = "XML Files created at " + DIRName.ToString + "\XML"
                        lblErr.ForeColor = Color.Green
                        lblErr.Visible = True
                        LoadDatagridFromSamePage(dtab, RowErrAnnxB, ColErrAnnxB)
                    End If

                ' Annexure_c has ten columns. The purchaser's TIN is the fourth, tagged STin. Two
                ' form counts follow as Char 20 and Char 18, and the bill number is Number 18,
                ' ahead of the Date, the commodity and the goods value.
                Case "Annexure_c"


                    Dim lstFieldType, lstSize, lstErrName, lstDtFieldname As New ArrayList

                    lstFieldType.Add("TIN")
                    lstFieldType.Add("AYear")
                    lstFieldType.Add("Char")
                    ' STin is the tag for a second TIN column in the row, kept apart from the
                    ' dealer's own TIN tag. It uses the same length of 11.
                    lstFieldType.Add("STin")
                    lstFieldType.Add("Char")
                    lstFieldType.Add("Char")
                    lstFieldType.Add("Number")
                    lstFieldType.Add("Date")
                    lstFieldType.Add("Char")
                    lstFieldType.Add("Number")

                    lstSize.Add("11")
                    lstSize.Add("9")
                    lstSize.Add("250")
                    lstSize.Add("11")
                    lstSize.Add("20")
                    lstSize.Add("18")
                    lstSize.Add("18")
                    lstSize.Add("10")
                    lstSize.Add("200")
                    lstSize.Add("18")

                    lstErrName.Add("Dealer TIN")
                    lstErrName.Add("Assessment Year")
                    lstErrName.Add("Name of the Purchaser")
                    lstErrName.Add("Purchaser TIN")
                    lstErrName.Add("No of Form-XXI")
                    lstErrName.Add("No of Form-E-I,E-II,J")
                    lstErrName.Add("Bill No/Challan no")
                    lstErrName.Add("Date")
                    lstErrName.Add("Name of the Commodity")
                    lstErrName.Add("Value of goods")

                    lstDtFieldname.Add("DealerTin")
                    lstDtFieldname.Add("AssYear")
                    lstDtFieldname.Add("PurchaserName")
                    lstDtFieldname.Add("PurchaserTin")
                    lstDtFieldname.Add("No_of_FormXXI")
                    lstDtFieldname.Add("No_of_Forms_EIEIIJ")
                    lstDtFieldname.Add("Billno")
                    lstDtFieldname.Add("Date")
                    lstDtFieldname.Add("Commodity_name")
                    lstDtFieldname.Add("Goods_value")

                    RowErrAnnxC.Clear()
                    ColErrAnnxC.Clear()
                    If Not CheckGridValues(dtab, lstFieldType, lstSize, lstErrName, lstDtFieldname, SheetName, DIRName.ToString) Then
                        lblErr.Text = "Error Found.Please refer to error file at " + DIRName.ToString + "\Form52Errors"
                        lblErr.ForeColor = Color.Red
                        lblErr.Visible = True
                        LoadDatagridFromSamePage(dtab, RowErrAnnxC, ColErrAnnxC)
                    Else
                        lblErr.Text = "XML Files created at " + DIRName.ToString + "\XML"
                        lblErr.ForeColor = Color.Green
                        lblErr.Visible = True
                        LoadDatagridFromSamePage(dtab, RowErrAnnxC, ColErrAnnxC)
                    End If

                ' On Annexure_d the STin column comes sixth, as ContractorTin. Before it are the
                ' certificate number (Char 20) and the contractor's name and address (Char 250
                ' each), and after it three Number 18 amounts and the deposit Date.
                Case "Annexure_d"

                    Dim lstFieldType, lstSize, lstErrName, lstDtFieldname As New ArrayList

                    lstFieldType.Add("TIN")
                    lstFieldType.Add("AYear")
                    lstFieldType.Add("Char")
                    lstFieldType.Add("Char")
                    lstFieldType.Add("Char")
                    lstFieldType.Add("STin")
                    lstFieldType.Add("Number")
                    lstFieldType.Add("Number")
                    lstFieldType.Add("Number")
                    lstFieldType.Add("Date")


                    lstSize.Add("11")
                    lstSize.Add("9")
                    lstSize.Add("20")
                    lstSize.Add("250")
                    lstSize.Add("250")
                    lstSize.Add("11")
                    lstSize.Add("18")
                    lstSize.Add("18")
                    lstSize.Add("18")
                    lstSize.Add("10")

                    lstErrName.Add("Dealer TIN")
                    lstErrName.Add("Assessment Year")
                    lstErrName.Add("Certificate Form XXXI No.")
                    lstErrName.Add("Contractor Name")
                    lstErrName.Add("Contractor Address")
                    lstErrName.Add("Contractor TIN")
                    lstErrName.Add("Gross Amount Paid")
                    lstErrName.Add("TDS deducted")
                    lstErrName.Add("TDS Deposited")
                    lstErrName.Add("Date of deposit in bank/treasury")

                    lstDtFieldname.Add("DealerTin")
                    lstDtFieldname.Add("AssYear")
                    lstDtFieldname.Add("Form38No")
                    lstDtFieldname.Add("ContractorName")
                    lstDtFieldname.Add("ContractorAddress")
                    lstDtFieldname.Add("ContractorTin")
                    lstDtFieldname.Add("GrossAmountPaid")
                    lstDtFieldname.Add("TDSdeducted")
                    lstDtFieldname.Add("TDSDeposited")
                    lstDtFieldname.Add("DepositedDate")

                    RowErrAnnxD.Clear()
                    ColErrAnnxD.Clear()
                    If Not CheckGridValues(dtab, lstFieldType, lstSize, lstErrName, lstDtFieldname, SheetName, DIRName.ToString) Then
                        lblErr.Text = "Error Found.Please refer to error file at " + DIRName.ToString + "\Form52Errors"
                        lblErr.ForeColor = Color.Red
                        lblErr.Visible = True
                        LoadDatagridFromSamePage(dtab, RowErrAnnxD, ColErrAnnxD)
                    Else
                        lblErr.Text = "XML Files created at " + DIRName.ToString + "\XML"
                        lblErr.ForeColor = Color.Green
                        lblErr.Visible = True
                        LoadDatagridFromSamePage(dtab, RowErrAnnxD, ColErrAnnxD)
                    End If

                ' Annexure_e has the same tag order as Annexure_c. The fifth and sixth columns are
                ' both Char 25 here, and the column names differ.
                Case "Annexure_e"


                    Dim lstFieldType, lstSize, lstErrName, lstDtFieldname As New ArrayList

                    lstFieldType.Add("TIN")
                    lstFieldType.Add("AYear")
                    lstFieldType.Add("Char")
                    lstFieldType.Add("STin")
                    lstFieldType.Add("Char")
                    lstFieldType.Add("Char")
                    lstFieldType.Add("Number")
                    lstFieldType.Add("Date")
                    lstFieldType.Add("Char")
                    lstFieldType.Add("Number")

                    lstSize.Add("11")
                    lstSize.Add("9")
                    lstSize.Add("250")
                    lstSize.Add("11")
                    lstSize.Add("25")
                    lstSize.Add("25")
                    lstSize.Add("18")
                    lstSize.Add("10")
                    lstSize.Add("200")
                    lstSize.Add("18")

                    lstErrName.Add("Dealer TIN")
                    lstErrName.Add("Assessment Year")
                    lstErrName.Add("Purchaser Name")
                    lstErrName.Add("Purchaser TIN")
                    lstErrName.Add("O.C.Stamp No")
                    lstErrName.Add("Corresponding no")
                    lstErrName.Add("Bill No")
                    lstErrName.Add("Date")
                    lstErrName.Add("Commodity Name")
                    lstErrName.Add("Goods Value")

                    lstDtFieldname.Add("DealerTin")
                    lstDtFieldname.Add("AssYear")
                    lstDtFieldname.Add("PurchaserName")
                    lstDtFieldname.Add("PurchaserTin")
                    lstDtFieldname.Add("StampNo")
                    lstDtFieldname.Add("Correspondingno")
                    lstDtFieldname.Add("BillNo")
                    lstDtFieldname.Add("Date")
                    lstDtFieldname.Add("CommodityName")
                    lstDtFieldname.Add("GoodsValue")

                    RowErrAnnxE.Clear()
                    ColErrAnnxE.Clear()
                    If Not CheckGridValues(dtab, lstFieldType, lstSize, lstErrName, lstDtFieldname, SheetName, DIRName.ToString) Then
                        lblErr.Text = "Error Found.Please refer to error file at " + DIRName.ToString + "\Form52Errors"
                        lblErr.ForeColor = Color.Red
                        lblErr.Visible = True
                        LoadDatagridFromSamePage(dtab, RowErrAnnxE, ColErrAnnxE)
                    Else
                        lblErr.Text = "XML Files created at " + DIRName.ToString + "\XML"
                        lblErr.ForeColor = Color.Green
                        lblErr.Visible = True
                        LoadDatagridFromSamePage(dtab, RowErrAnnxE, ColErrAnnxE)
                    End If

                ' CommAgent ends with a SaleOrPurchase tag of length 1, labelled Type (S/P). The
                ' tag is used only on this sheet. Its Date sits fourth, between the certificate
                ' number and the two Number 18 amounts.
                Case "CommAgent"

                    Dim lstFieldType, lstSize, lstErrName, lstDtFieldname As New ArrayList

                    lstFieldType.Add("TIN")
                    lstFieldType.Add("AYear")
                    lstFieldType.Add("Char")
                    lstFieldType.Add("Date")
                    lstFieldType.Add("Number")
                    lstFieldType.Add("Number")
                    ' SaleOrPurchase is a tag of its own, separate from Char. The check chooses
                    ' its rule from this tag, while the length of 1 is carried separately in
                    ' lstSize.
                    lstFieldType.Add("SaleOrPurchase")


                    lstSize.Add("11")
                    lstSize.Add("9")
                    lstSize.Add("25")
                    lstSize.Add("10")
                    lstSize.Add("18")
                    lstSize.Add("18")
                    lstSize.Add("1")


                    lstErrName.Add("Dealer TIN")
                    lstErrName.Add("Assessment Year")
                    lstErrName.Add("Certificate No.")
                    lstErrName.Add("Date")
                    lstErrName.Add("Goods Value")
                    lstErrName.Add("Tax Amount Paid")
                    lstErrName.Add("Type (S/P)")

                    lstDtFieldname.Add("DealerTin")
                    lstDtFieldname.Add("AssYear")
                    lstDtFieldname.Add("CertificateNo")
                    lstDtFieldname.Add("Date")
                    lstDtFieldname.Add("GoodsValue")
                    lstDtFieldname.Add("TaxAmountPaid")
                    lstDtFieldname.Add("Type")

                    RowErrCommAgent.Clear()
                    ColErrCommAgent.Clear()
                    If Not CheckGridValues(dtab, lstFieldType, lstSize, lstErrName, lstDtFieldname, SheetName, DIRName.ToString) Then
                        lblErr.Text = "Error Found.Please refer to error file at " + DIRName.ToString + "\Form52Errors"
                        lblErr.ForeColor = Color.Red
                        lblErr.Visible = True
                        LoadDatagridFromSamePage(dtab, RowErrCommAgent, ColErrCommAgent)
                    Else
                        lblErr.Text = "XML Files created at " + DIRName.ToString + "\XML"
                        lblErr.ForeColor = Color.Green
                        lblErr.Visible = True
                        LoadDatagridFromSamePage(dtab, RowErrCommAgent, ColErrCommAgent)
                    End If


                ' Branch_Detail has the fewest entries, four: the TIN, the year, a branch name as
                ' Char 200 and a branch address as Char 250.
                Case "Branch_Detail"


                    Dim lstFieldType, lstSize, lstErrName, lstDtFieldname As New ArrayList

                    lstFieldType.Add("TIN")
                    lstFieldType.Add("AYear")
                    lstFieldType.Add("Char")
                    lstFieldType.Add("Char")

                    lstSize.Add("11")
                    lstSize.Add("9")
                    lstSize.Add("200")
                    lstSize.Add("250")

                    lstErrName.Add("Dealer TIN")
                    lstErrName.Add("Assessment Year")
                    lstErrName.Add("Branch Name")
                    lstErrName.Add("Branch Address")

                    lstDtFieldname.Add("DealerTin")
                    lstDtFieldname.Add("AssYear")
                    lstDtFieldname.Add("BranchName")
                    lstDtFieldname.Add("BranchAddress")

                    RowErrBranchDetail.Clear()
                    ColErrBranchDetail.Clear()
                    ' Branch_Detail uses CheckGridValues and its own RowErrBranchDetail and
                    ' ColErrBranchDetail pair, like every other sheet except Main_Form and
                    ' Annexure_8d.
                    If Not CheckGridValues(dtab, lstFieldType, lstSize, lstErrName, lstDtFieldname, SheetName, DIRName.ToString) Then
                        lblErr.Text = "Error Found.Please refer to error file at " + DIRName.ToString + "\Form52Errors"
                        lblErr.ForeColor = Color.Red
                        lblErr.Visible = True
                        LoadDatagridFromSamePage(dtab, RowErrBranchDetail, ColErrBranchDetail)
                    Else
                        lblErr.Text = "XML Files created at " + DIRName.ToString + "\XML"
                        lblErr.ForeColor = Color.Green
                        lblErr.Visible = True
                        LoadDatagridFromSamePage(dtab, RowErrBranchDetail, ColErrBranchDetail)
                    End If

            End Select
        Catch ex As Exception
            ' Exceptions reaching here come from building the lists or from the check call, since
            ' LoadDatagridFromSamePage catches its own. In that case lblErr keeps the text from
            ' any earlier run and the grid keeps its earlier contents.
            MsgBox("An Error Occured in the application.Please check the data in your excel sheet.If the problem persist,please contact Commercial Taxes Department", MsgBoxStyle.Critical)
        End Try

    End Sub



    ''' <summary>
    ''' Closing runs no check and writes nothing. Committed edits stay in whichever table the grid
    ''' was last bound to: the caller's table before the first check, or the latest copy after it.
    ''' </summary>
    Private Sub LinkLabel1_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles LinkLabel1.LinkClicked
        Me.Close()
    End Sub
End Class
