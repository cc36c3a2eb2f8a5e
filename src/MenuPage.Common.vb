' Loads worksheets from the Excel workbook chosen in OpenFileDialog1 into a grid for review, and
' sets up the form's tabs and combo boxes. Each link handler runs a SELECT on one sheet through
' SqlDataFunctions.LoadData and passes the rows, together with that sheet's row and column errors
' from ReturnForm52.Validate, to GridData. All the handlers share the dt table and SQL string, so
' a workbook must be chosen before any link is clicked. Load disables the sheet links and binds
' the certificate lists, and SetUserType then removes the tabs and panels that don't apply to the
' given user type.
Imports System.Data
Imports System.Data.Odbc
Imports System.IO
Imports System.Data.OleDb
Imports System.Net
Imports Microsoft.VisualBasic
Imports System.Security.Cryptography.MD5
Imports System.Text


Partial Public Class MenuPage
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Declared WithEvents here; MenuPage_Load fills it with its own certificate list from
    ''' GetCertificateItems.
    ''' </summary>
    Private WithEvents ComboBox4 As System.Windows.Forms.ComboBox

    ''' <summary>
    ''' Each sheet link follows the same pattern: it releases the previous table, reads every row of
    ''' one worksheet, and shows it in GridData with the errors found for that sheet.
    ''' </summary>
    Private Sub LinkAnnx8d_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles LinkAnnx8d.LinkClicked
        Try
            ' If dt is Nothing at this point, the exception is caught below and the user sees only
            ' the generic message.
            dt.Clear()
            dt.Dispose()
            SQL = "SELECT * FROM [Annexure_8d$]"
            ' Sheet names in the query use the Excel form [Name$], so the text must match the
            ' worksheet tab exactly.
            dt = SqlDataFunctions.LoadData(OpenFileDialog1.FileName, SQL, "Data")
            ' The link is hidden once its sheet has been shown.
            LinkAnnx8d.Visible = False
            GridData.Show()
            GridData.LoadDatagrid(dt, "Annexure_8d", ReturnForm52.Validate.RowErrAnnx8d, ReturnForm52.Validate.ColErrAnnx8d)
        Catch ex As Exception
            ' Any failure, including a missing sheet or unreadable data, ends in this one message,
            ' and the original exception text is dropped.
            MsgBox("An Error Occured in the application.Please check the data in your excel sheet.If the problem persist,please contact Commercial Taxes Department", MsgBoxStyle.Critical)
            Exit Sub
        End Try
    End Sub

    Private Sub LinkAnnxA_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles LinkAnnxA.LinkClicked
        Try
            dt.Clear()
            dt.Dispose()
            SQL = "SELECT * FROM [Annexure_a$]"
            dt = SqlDataFunctions.LoadData(OpenFileDialog1.FileName, SQL, "Data")
            LinkAnnxA.Visible = False
            GridData.Show()
            GridData.LoadDatagrid(dt, "Annexure_a", ReturnForm52.Validate.RowErrAnnxA, ReturnForm52.Validate.ColErrAnnxA)
        Catch ex As Exception
            MsgBox("An Error Occured in the application.Please check the data in your excel sheet.If the problem persist,please contact Commercial Taxes Department", MsgBoxStyle.Critical)
            Exit Sub
        End Try
    End Sub
    Private Sub LinkAnnxB_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles LinkAnnxB.LinkClicked
        Try
            dt.Clear()
            dt.Dispose()
            SQL = "SELECT * FROM [Annexure_b$]"
            dt = SqlDataFunctions.LoadData(OpenFileDialog1.FileName, SQL, "Data")
            LinkAnnxB.Visible = False
            GridData.Show()
            GridData.LoadDatagrid(dt, "Annexure_b", ReturnForm52.Validate.RowErrAnnxB, ReturnForm52.Validate.ColErrAnnxB)
        Catch ex As Exception
            MsgBox("An Error Occured in the application.Please check the data in your excel sheet.If the problem persist,please contact Commercial Taxes Department", MsgBoxStyle.Critical)
            Exit Sub
        End Try
    End Sub
    ''' <summary>
    ''' The query here has a double space, which SQL ignores; it reads the whole Annexure_c sheet
    ''' like the other handlers.
    ''' </summary>
    Private Sub LinkAnnxC_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles LinkAnnxC.LinkClicked
        Try
            dt.Clear()
            dt.Dispose()
            SQL = "SELECT  * FROM [Annexure_c$]"
            dt = SqlDataFunctions.LoadData(OpenFileDialog1.FileName, SQL, "Data")
            LinkAnnxC.Visible = False
            GridData.Show()
            GridData.LoadDatagrid(dt, "Annexure_c", ReturnForm52.Validate.RowErrAnnxC, ReturnForm52.Validate.ColErrAnnxC)
        Catch ex As Exception
            MsgBox("An Error Occured in the application.Please check the data in your excel sheet.If the problem persist,please contact Commercial Taxes Department", MsgBoxStyle.Critical)
            Exit Sub
        End Try
    End Sub
    Private Sub LinkAnnxD_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles LinkAnnxD.LinkClicked
        Try
            dt.Clear()
            dt.Dispose()
            SQL = "SELECT * FROM [Annexure_d$]"
            dt = SqlDataFunctions.LoadData(OpenFileDialog1.FileName, SQL, "Data")
            LinkAnnxD.Visible = False
            GridData.Show()
            GridData.LoadDatagrid(dt, "Annexure_d", ReturnForm52.Validate.RowErrAnnxD, ReturnForm52.Validate.ColErrAnnxD)
        Catch ex As Exception
            MsgBox("An Error Occured in the application.Please check the data in your excel sheet.If the problem persist,please contact Commercial Taxes Department", MsgBoxStyle.Critical)
            Exit Sub
        End Try
    End Sub
    Private Sub LinkAnnxE_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles LinkAnnxE.LinkClicked
        Try
            dt.Clear()
            dt.Dispose()
            SQL = "SELECT * FROM [Annexure_e$]"
            dt = SqlDataFunctions.LoadData(OpenFileDialog1.FileName, SQL, "Data")
            LinkAnnxE.Visible = False
            GridData.Show()
            GridData.LoadDatagrid(dt, "Annexure_e", ReturnForm52.Validate.RowErrAnnxE, ReturnForm52.Validate.ColErrAnnxE)
        Catch ex As Exception
            MsgBox("An Error Occured in the application.Please check the data in your excel sheet.If the problem persist,please contact Commercial Taxes Department", MsgBoxStyle.Critical)
            Exit Sub
        End Try
    End Sub

    Private Sub LinkCommAgent_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles LinkCommAgent.LinkClicked
        Try
            dt.Clear()
            dt.Dispose()
            SQL = "SELECT * FROM [CommAgent$]"
            dt = SqlDataFunctions.LoadData(OpenFileDialog1.FileName, SQL, "Data")
            LinkCommAgent.Visible = False
            GridData.Show()
            GridData.LoadDatagrid(dt, "CommAgent", ReturnForm52.Validate.RowErrCommAgent, ReturnForm52.Validate.ColErrCommAgent)
        Catch ex As Exception
            MsgBox("An Error Occured in the application.Please check the data in your excel sheet.If the problem persist,please contact Commercial Taxes Department", MsgBoxStyle.Critical)
            Exit Sub
        End Try
    End Sub

    Private Sub Linkbranchdetail_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles Linkbranchdetail.LinkClicked
        Try
            dt.Clear()
            dt.Dispose()
            SQL = "SELECT * FROM [Branch_Detail$]"
            dt = SqlDataFunctions.LoadData(OpenFileDialog1.FileName, SQL, "Data")
            Linkbranchdetail.Visible = False
            GridData.Show()
            GridData.LoadDatagrid(dt, "Branch_Detail", ReturnForm52.Validate.RowErrBranchDetail, ReturnForm52.Validate.ColErrBranchDetail)
        Catch ex As Exception
            MsgBox("An Error Occured in the application.Please check the data in your excel sheet.If the problem persist,please contact Commercial Taxes Department", MsgBoxStyle.Critical)
            Exit Sub
        End Try
    End Sub
    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        ' Validation runs only if an XML folder sits next to the chosen workbook, for example
        ' C:\Returns\XML for C:\Returns\data.xls.
        If Directory.Exists(Path.GetDirectoryName(OpenFileDialog1.FileName).ToString + "\XML") Then
            ' If validation fails, the handler returns without filling txtXml or changing tabs, so
            ' the user stays on the current tab.
            If Not ReturnForm52.Validate.ValidateExcelData(Trim(Path.GetDirectoryName(OpenFileDialog1.FileName).ToString + "\XML")) Then
                Exit Sub
            End If
            txtXml.Text = Path.GetDirectoryName(OpenFileDialog1.FileName).ToString + "\XML"
        End If
        ' The next tab is selected whether or not an XML folder was found.
        TabControl1.SelectTab(TabControl1.SelectedIndex + 1)

    End Sub

    ''' <summary>
    ''' Returns the MD5 of the string as 32 uppercase hex characters. The 16 hash bytes become text
    ''' like "AB-12-…" and the dashes are removed. The input is encoded with Encoding.Default, the
    ''' machine's ANSI code page, so non-ASCII text can hash differently on machines with other code
    ''' pages.
    ''' </summary>
    Private Function GetMD5Hash(ByVal rawString As String) As String
        Dim objProvider As System.Security.Cryptography.MD5
        objProvider = System.Security.Cryptography.MD5.Create()
        Dim ret As String = BitConverter.ToString(objProvider.ComputeHash(System.Text.Encoding.Default.GetBytes(rawString))).Replace("-", String.Empty)
        Return ret
    End Function

    ''' <summary>
    ''' Random.Next treats max as exclusive, so RandomNumber(1, 10) returns a value from 1 to 9.
    ''' </summary>
    Private Function RandomNumber(ByVal min As Integer, ByVal max As Integer) As Integer
        Dim random As New Random()
        Return random.Next(min, max)
    End Function

    Private Sub btnBrowse_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnBrowse.Click
        ' The dialog's tree starts at the Desktop, and the chosen path replaces whatever was in
        ' txtXml.
        OpenFolder.RootFolder = Environment.SpecialFolder.Desktop ''Or it's "Computer"
        If OpenFolder.ShowDialog() = Windows.Forms.DialogResult.OK Then
            txtXml.Text = OpenFolder.SelectedPath
        End If
    End Sub

    ''' <summary>
    ''' Returns True only when a GET to a public site returns HTTP 200. Every exception, including
    ''' timeouts and DNS failures, gives False.
    ''' </summary>
    Function GotInternet() As Boolean
        Dim ReturnValue As Boolean = False        ''Gets a value determining whether the machine has an internet connection
        Try
            Dim Req As HttpWebRequest = HttpWebRequest.Create("http://www.google.com")
            Dim Resp As HttpWebResponse = Req.GetResponse()
            Req.Abort()   ''   Just to be clean
            If Resp.StatusCode = HttpStatusCode.OK Then ReturnValue = True
        Catch ex As WebException
            ReturnValue = False  ''   This means the request timed out, or we're not connected to the internet
        Catch ex As Exception
            ReturnValue = False  ''   Something weird happened: respond as if we aren't connected to the internet
        End Try
        Return ReturnValue
    End Function

    ''' <summary>
    ''' Closing this form exits the whole application, so any other open forms close with it.
    ''' </summary>
    Private Sub MenuPage_FormClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
        Application.Exit()
    End Sub


    ''' <summary>
    ''' All sheet links start disabled; other code must enable them once a workbook has been read.
    ''' </summary>
    Private Sub MenuPage_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Try
            LinkAnnx1.Enabled = False
            Linkmain.Enabled = False
            LinkAnnx2.Enabled = False
            LinkAnnx3.Enabled = False
            LinkAnnx4.Enabled = False
            LinkAnnx5.Enabled = False
            LinkAnnx5a.Enabled = False
            LinkAnnx6.Enabled = False
            LinkAnnx7.Enabled = False
            LinkCommAgent.Enabled = False
            LinkAnnx8a.Enabled = False
            LinkAnnx8b.Enabled = False

            LinkAnnx8c.Enabled = False
            LinkAnnx8d.Enabled = False
            LinkAnnxA.Enabled = False
            LinkAnnxB.Enabled = False
            LinkAnnxC.Enabled = False
            LinkAnnxD.Enabled = False
            LinkAnnxE.Enabled = False
            Linkbranchdetail.Enabled = False
            CMBNew_DigiSign.Enabled = False
            CmbPendingDigiSign.Enabled = False

            ' Items is cleared before DataSource is set, because a list control can't hold manual
            ' items and a data source at the same time.
            ComboBox4.Items.Clear()
            ' Each combo gets its own list from GetCertificateItems, so moving the selection in
            ' one doesn't move it in the others. Items show their Text and return their Value.
            Me.ComboBox4.DataSource = GetCertificateItems()
            Me.ComboBox4.DisplayMember = "Text"
            Me.ComboBox4.ValueMember = "Value"


            CMBNew_DigiSign.Items.Clear()
            Me.CMBNew_DigiSign.DataSource = GetCertificateItems()
            Me.CMBNew_DigiSign.DisplayMember = "Text"
            Me.CMBNew_DigiSign.ValueMember = "Value"

            CmbPendingDigiSign.Items.Clear()
            Me.CmbPendingDigiSign.DataSource = GetCertificateItems()
            Me.CmbPendingDigiSign.DisplayMember = "Text"
            Me.CmbPendingDigiSign.ValueMember = "Value"
            ' The two signing combos stay disabled after binding; binding does not enable them.
            CMBNew_DigiSign.Enabled = False
            CmbPendingDigiSign.Enabled = False


            FC_ComboAssYear.Items.Clear()
            ' Builds seven "start-end" year pairs from newest to oldest. For current year Y, the
            ' first entry is "Y-(Y+1)" and the last is "(Y-6)-(Y-5)".
            For i As Integer = (DateTime.Now.Year + 1) To (DateTime.Now.Year - 5) Step -1
                FC_ComboAssYear.Items.Add((i - 1).ToString + "-" + i.ToString)
            Next
            ' Index 1 selects "(Y-1)-Y", the pair that ends in the current year, as the default.
            FC_ComboAssYear.SelectedIndex = 1

            FC_ComboMonth.Enabled = False
            FC_ComboQuarter.Enabled = False

            ' Month and quarter start disabled on their first item. These lists are filled outside
            ' this method, and if either is empty the index assignment throws and the catch shows
            ' the message.
            FC_ComboMonth.SelectedIndex = 0
            FC_ComboQuarter.SelectedIndex = 0

        Catch ex As Exception
            MsgBox(ex.Message)
            Exit Sub
        End Try
    End Sub


    ''' <summary>
    ''' Only "F", "C" and "D" change the layout. Any other value, including Nothing, leaves every
    ''' tab and group box as built.
    ''' </summary>
    Friend Sub SetUserType(ByVal UserType As String)
        If UserType = "F" Then
            ' For "F", TabPage2 is removed and TabPage3 becomes the upload page, with dealer and
            ' CSC panels hidden.
            TabControl1.TabPages.Remove(TabPage2)
            TabPage3.Text = "Upload Files"
            ' The leading spaces push the title right, on top of the centre alignment set on the
            ' next line.
            Label24.Text = "              Upload Files"
            Label24.TextAlign = ContentAlignment.MiddleCenter
            GroupBoxDealer.Visible = False
            GroupBoxCSC.Visible = False
            GroupBoxCSCRPT.Visible = False

            Label18.Text = "Please enter Temporary Receipt Number :"

        ElseIf UserType = "C" Then

            ' For "C", TabPage2 and TabPage7 are removed and only the CSC panels stay visible.
            TabControl1.TabPages.Remove(TabPage2)
            TabControl1.TabPages.Remove(TabPage7)

            GroupBoxDealer.Visible = False
            GroupBoxFC.Visible = False
            GroupBoxFCRPT.Visible = False

        ElseIf UserType = "D" Then

            ' For "D", TabPage6 and TabPage7 are removed. GroupBoxCSCRPT and GroupBoxFCRPT keep
            ' the visibility they already had.
            TabControl1.TabPages.Remove(TabPage6)
            TabControl1.TabPages.Remove(TabPage7)
            GroupBoxCSC.Visible = False
            GroupBoxFC.Visible = False
        End If
    End Sub

End Class
