Imports Ionic.Zip

Partial Public Class MenuPage
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Fetches the acknowledgement data for one receipt number and hands it to Reports for
    ''' printing. It uses the credentials typed into the report tab.
    ''' </summary>
    Private Sub btnRptAck_Click(sender As System.Object, e As System.EventArgs) Handles btnRptAck.Click
        Dim ReceiptNo As String
        Dim Reports As Reports = New Reports
        Dim My_DataSet As DataSet = New DataSet

        ' The internet check runs before any input check, so an offline user gets this message
        ' even when the receipt number is also invalid. GotInternet can block the UI thread until
        ' its request times out.
        If GotInternet() = False Then
            MsgBox("You are NOT connected to Internet")
            Exit Sub
        End If

        ' Or evaluates both sides, and either failure rejects the input. The receipt number must
        ' be exactly 14 characters and pass IsNumeric, so "12345678901234" is accepted.
        If (txtRptReceiptNo.Text.Length <> 14) Or (IsNumeric(txtRptReceiptNo.Text) = False) Then
            MsgBox("Invalid Receipt No.")
            Exit Sub
        End If

        ' RandomNumber's upper bound is exclusive, so this gives a six-digit value from 100000 to
        ' 999998. The value is converted implicitly to String.
        Dim strRandom As String = RandomNumber(100000, 999999)
        Dim NfcId As String = txtRptNFCID.Text
        ' This is a two-stage hash. The inner MD5 of password & ID is lowercased, the six-digit
        ' nonce is appended (32 + 6 = 38 characters), and that string is hashed again and
        ' uppercased. The same strRandom goes into the call below with the hash.
        Dim FCPwd As String = UCase(GetMD5Hash(LCase(GetMD5Hash(txtRptNFCpwd.Text & NfcId)) & strRandom))

        ReceiptNo = Me.txtRptReceiptNo.Text
        My_DataSet = FileUploadRef.FC_AcknowledgementReport_Form52(ReceiptNo, txtRptNFCID.Text, FCPwd, strRandom, "Form52")

        ' When "Data" exists but has zero rows, neither message appears. Only a missing "Data"
        ' table reports "Records Not Found".
        If My_DataSet.Tables.Contains("Data") Then
            If My_DataSet.Tables(0).Rows.Count > 0 Then

                Reports.FC_PrintAckReceipt(My_DataSet, ReceiptNo, txtRptNFCID.Text)
                MessageBox.Show("Report Has been saved on your Desktop.!!")

            End If

        Else
            MessageBox.Show("Records Not Found...!!!")
        End If
    End Sub

    ''' <summary>
    ''' None of these period handlers tests Checked, so each also runs when its button is being
    ''' cleared. Resetting to index 0 puts the combo back on the entry Button5 treats as "not
    ''' selected".
    ''' </summary>
    Private Sub FCRC_RBMonth_CheckedChanged(sender As System.Object, e As System.EventArgs) Handles FCRC_RBMonth.CheckedChanged
        FC_ComboMonth.SelectedIndex = 0
        FC_ComboMonth.Enabled = True
        FC_ComboQuarter.Enabled = False
    End Sub

    Private Sub FCRC_RBQuarter_CheckedChanged(sender As System.Object, e As System.EventArgs) Handles FCRC_RBQuarter.CheckedChanged
        FC_ComboQuarter.SelectedIndex = 0
        FC_ComboMonth.Enabled = False
        FC_ComboQuarter.Enabled = True
    End Sub

    ''' <summary>
    ''' For a yearly period, both combos stay on index 0 and are disabled, but Button5 still sends
    ''' their text.
    ''' </summary>
    Private Sub FCRC_RBYear_CheckedChanged(sender As System.Object, e As System.EventArgs) Handles FCRC_RBYear.CheckedChanged
        FC_ComboMonth.SelectedIndex = 0
        FC_ComboQuarter.SelectedIndex = 0
        FC_ComboMonth.Enabled = False
        FC_ComboQuarter.Enabled = False
    End Sub

    ''' <summary>
    ''' The receipt number is taken from the link's Name property, so Name must hold that number
    ''' when the link is clicked. The credentials are copied so the report tab's handler can rebuild
    ''' the hash.
    ''' </summary>
    Private Sub lnkFCUP_PrintReport_LinkClicked(sender As System.Object, e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles lnkFCUP_PrintReport.LinkClicked
        txtRptReceiptNo.Text = lnkFCUP_PrintReport.Name
        txtRptNFCID.Text = txtFCUP_UserId.Text
        txtRptNFCpwd.Text = txtFCUP_Pwd.Text
        ' Moving to the next index assumes the report tab sits directly after the current one in
        ' the tab order left by SetUserType.
        TabControl1.SelectTab(TabControl1.SelectedIndex + 1)
    End Sub

    Private Sub FCRC_RBDigitisedNo_CheckedChanged(sender As System.Object, e As System.EventArgs) Handles FCRC_RBDigitisedNo.CheckedChanged
        ' Setting "0" here keeps the empty-count check in Button5 from blocking undigitised
        ' returns. The date picker is reset to now, and that date is still sent at 618.
        txtFCRC_ExpectedNoRec.Text = 0
        txtFCRC_ExpectedNoRec.Enabled = False
        FCRC_DatePicker.Enabled = False
        FCRC_DatePicker.Value = Date.Now
    End Sub

    Private Sub FCRC_RBDigitisedYes_CheckedChanged(sender As System.Object, e As System.EventArgs) Handles FCRC_RBDigitisedYes.CheckedChanged
        ' Clearing the count forces the user to type a value before Button5 will proceed.
        txtFCRC_ExpectedNoRec.Text = ""
        txtFCRC_ExpectedNoRec.Enabled = True
        FCRC_DatePicker.Enabled = True
    End Sub

    ''' <summary>
    ''' Finds the certificate chosen in ComboBox4 in the current user's "My" store, then sends its
    ''' details to RegDigitalSign along with a hash of the password and TIN.
    ''' </summary>
    Private Sub btn_registerdc_Click(sender As System.Object, e As System.EventArgs) Handles btn_registerdc.Click
        Dim subjectName As String = String.Empty
        Dim ValidFromDate As Date
        Dim ValidToDate As Date
        Dim myThumbprint As String
        Dim myIssuerName As String
        Dim MySerial As String
        Dim PubKeyAlgorithm As String
        Dim validfrom As String
        Dim validto As String

        ' Index 0 counts as "no certificate chosen".
        If Me.ComboBox4.SelectedIndex = 0 Then
            MsgBox("Please Select Digital Certificate")
            Exit Sub
        End If

        Dim strRandom As String = RandomNumber(100000, 999999)
        ' + on two Strings concatenates, so this is the same two-stage hash as the report
        ' handlers, built from the certificate password and TIN.
        Dim HashCode As String = UCase(GetMD5Hash(LCase(GetMD5Hash(Me.txtDCPwd.Text + Me.txt_tindr.Text)) & strRandom))

        If Not Me.ComboBox4.SelectedIndex = 0 Then
            Dim certStore As New CAPICOM.Store()

            certStore.Open(CAPICOM.CAPICOM_STORE_LOCATION.CAPICOM_CURRENT_USER_STORE, "My", CAPICOM.CAPICOM_STORE_OPEN_MODE.CAPICOM_STORE_OPEN_READ_ONLY)

            ' A certificate matches only when the item's Text equals its simple subject name and
            ' the item's Value equals "serial,thumbprint". Both members are read late-bound. If
            ' several certificates match, the last one wins.
            For Each Cert As CAPICOM.Certificate In certStore.Certificates
                subjectName = Cert.GetInfo(CAPICOM.CAPICOM_CERT_INFO_TYPE.CAPICOM_CERT_INFO_SUBJECT_SIMPLE_NAME)
                If Trim(Me.ComboBox4.SelectedItem.text) = Trim(subjectName) And _
                   Trim(Me.ComboBox4.SelectedItem.value) = Cert.SerialNumber & "," & Cert.Thumbprint.ToString Then

                    label39.Text = subjectName.ToString

                    label42.Text = Cert.GetInfo(CAPICOM.CAPICOM_CERT_INFO_TYPE.CAPICOM_CERT_INFO_ISSUER_DNS_NAME)

                    label44.Text = Cert.ValidFromDate.ToString
                    label48.Text = Cert.ValidToDate.ToString
                    label49.Text = Cert.Thumbprint.ToString
                    ' The dates round-trip through ToString and CDate, so they are parsed in the
                    ' current culture.
                    ValidFromDate = CDate(Cert.ValidFromDate.ToString)
                    ValidToDate = CDate(Cert.ValidToDate.ToString)
                    myThumbprint = Cert.Thumbprint.ToString
                    MySerial = Cert.SerialNumber
                    myIssuerName = Cert.GetInfo(CAPICOM.CAPICOM_CERT_INFO_TYPE.CAPICOM_CERT_INFO_ISSUER_DNS_NAME)
                    PubKeyAlgorithm = Cert.PublicKey().Algorithm.FriendlyName
                End If
            Next

            ' If no certificate matched, the Date locals keep their default, 1/1/0001, and the
            ' String locals stay Nothing. Those values are still sent at 534.
            certStore.Close()

        Else
            MsgBox("Please Select Digital Certificate")
            Exit Sub
        End If

        ' The date is built as month/day/year without zero padding. Month 3 and day 5 give "3/5/"
        ' followed by the four-digit year. This differs from the dd/MM/yyyy format used at 618.
        validfrom = ValidFromDate.Month & "/" & ValidFromDate.Day & "/" & ValidFromDate.Year
        validto = ValidToDate.Month & "/" & ValidToDate.Day & "/" & ValidToDate.Year

        ' The service's reply is shown as-is, whether it reports success or failure. label39
        ' supplies the subject name, so it must have been filled by the loop above.
        MsgBox(FileUploadRef.RegDigitalSign(txt_tindr.Text, HashCode, strRandom, label39.Text, myThumbprint, myIssuerName, MySerial, validfrom, validto, "", PubKeyAlgorithm))


    End Sub

    ''' <summary>
    ''' Shows the details of the chosen certificate. Register is enabled only when that certificate
    ''' is still found in the store.
    ''' </summary>
    Private Sub ComboBox4_SelectedIndexChanged(sender As System.Object, e As System.EventArgs) Handles ComboBox4.SelectedIndexChanged

        If ComboBox4.SelectedIndex <> 0 Then

            Dim certStore As New CAPICOM.Store()

            ' The labels are cleared and the button disabled before the search. A certificate
            ' missing from the store then leaves nothing stale on screen. Choosing index 0 skips
            ' all of this, so the previous details and button state remain.
            label39.Text = String.Empty
            label42.Text = String.Empty
            label44.Text = String.Empty
            label48.Text = String.Empty
            label49.Text = String.Empty
            btn_registerdc.Enabled = False

            certStore.Open(CAPICOM.CAPICOM_STORE_LOCATION.CAPICOM_CURRENT_USER_STORE, "My", CAPICOM.CAPICOM_STORE_OPEN_MODE.CAPICOM_STORE_OPEN_READ_ONLY)

            For Each Cert As CAPICOM.Certificate In certStore.Certificates

                Dim subjectName As String = String.Empty
                Dim thumbprint As String = String.Empty
                Dim serial As String = String.Empty

                subjectName = Cert.GetInfo(CAPICOM.CAPICOM_CERT_INFO_TYPE.CAPICOM_CERT_INFO_SUBJECT_SIMPLE_NAME)
                thumbprint = Cert.Thumbprint.ToString
                serial = Cert.SerialNumber
                If Trim(Me.ComboBox4.SelectedItem.text) = Trim(subjectName) And _
                   Trim(Me.ComboBox4.SelectedItem.value) = serial & "," & thumbprint Then
                    label39.Text = subjectName.ToString
                    label42.Text = Cert.GetInfo(CAPICOM.CAPICOM_CERT_INFO_TYPE.CAPICOM_CERT_INFO_ISSUER_DNS_NAME)
                    label44.Text = Cert.ValidFromDate.ToString
                    label48.Text = Cert.ValidToDate.ToString
                    label49.Text = Cert.Thumbprint.ToString
                    btn_registerdc.Enabled = True

                End If
            Next

            certStore.Close()

        End If
    End Sub

    ''' <summary>
    ''' Requests a temporary receipt number. The checks run in the order the fields are reported to
    ''' the user, and each failure stops at the first missing value.
    ''' </summary>
    Private Sub Button5_Click(sender As System.Object, e As System.EventArgs) Handles Button5.Click
        If Len(Trim(txtFCRC_FcUserId.Text)) = 0 Then
            MsgBox("Please Enter FC User ID")
            Exit Sub
        End If
        If Len(Trim(txtFCRC_FcPwd.Text)) = 0 Then
            MsgBox("Please Enter FC Password")
            Exit Sub
        End If
        If Len(Trim(txtFCRC_Tinno.Text)) = 0 Then
            MsgBox("Please Enter TIN Number")
            Exit Sub
        End If
        ' The month and quarter checks apply only while their period button is checked. A yearly
        ' period needs no extra selection.
        If FCRC_RBMonth.Checked And FC_ComboMonth.SelectedIndex = 0 Then
            MsgBox("Please Select Month")
            Exit Sub
        End If
        If FCRC_RBQuarter.Checked And FC_ComboQuarter.SelectedIndex = 0 Then
            MsgBox("Please Select Quarter")
            Exit Sub
        End If
        If Len(Trim(txtFCRC_challanamt.Text)) = 0 Then
            MsgBox("Please Enter Challan Amount")
            Exit Sub
        End If
        If Len(Trim(txtFCRC_Panno.Text)) = 0 Then
            MsgBox("Please Enter PAN Number")
            Exit Sub
        End If
        If Len(Trim(txtFCRC_ExpectedNoRec.Text)) = 0 Then
            MsgBox("Please Enter Expected No. of Records")
            Exit Sub
        End If

        Dim strRandom As String = RandomNumber(100000, 999999)
        Dim FCPwd As String = UCase(GetMD5Hash(LCase(GetMD5Hash(txtFCRC_FcPwd.Text & txtFCRC_FcUserId.Text)) & strRandom))
        ' This yields "M", "Q" or "Y". Year is the fallback when neither of the other buttons is
        ' checked.
        Dim Period As String = IIf(FCRC_RBMonth.Checked, "M", IIf(FCRC_RBQuarter.Checked, "Q", "Y"))

        ' The month and quarter texts are sent whatever the period, including the index-0 entries
        ' reset by the period handlers. The date is formatted as dd/MM/yyyy, and the digitised
        ' flag is sent as "Y" or "N".
        lblFCRC_receiptNo.Text = FileUploadRef.FC_GetReceiptNumber_Form52(Trim(txtFCRC_FcUserId.Text), FCPwd, strRandom, "LOADFORM52XMLFILE", ToolVersion, Trim(txtFCRC_Tinno.Text), Period, FC_ComboAssYear.Text, FC_ComboMonth.Text, FC_ComboQuarter.Text, "", Trim(txtFCRC_challanamt.Text), Trim(txtFCRC_Panno.Text), FCRC_DatePicker.Value.ToString("dd/MM/yyyy"), "Form52", Trim(txtFCRC_ExpectedNoRec.Text), IIf(FCRC_RBDigitisedYes.Checked, "Y", "N"))
        lblFCRC_receiptNo.Visible = True
        ' A numeric reply is taken as a receipt number and unlocks printing. Any other reply stays
        ' visible in the label without the print link.
        lnkFCRC_PrintRC.Visible = IsNumeric(lblFCRC_receiptNo.Text)
    End Sub

    Private Sub lnkFCRC_PrintRC_LinkClicked(sender As System.Object, e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles lnkFCRC_PrintRC.LinkClicked
        Dim Reports As Reports = New Reports
        Dim strRandom As String = RandomNumber(100000, 999999)
        ' A fresh nonce and hash are built from the text boxes as they are now, so editing the
        ' user ID or password after requesting the receipt changes what is sent.
        Dim FCPwd As String = UCase(GetMD5Hash(LCase(GetMD5Hash(txtFCRC_FcPwd.Text & txtFCRC_FcUserId.Text)) & strRandom))
        Dim My_DataSet As DataSet = FileUploadRef.FC_TemporaryReceiptReport_Form52(lblFCRC_receiptNo.Text, Trim(txtFCRC_FcUserId.Text), FCPwd, strRandom)

        ' Unlike the acknowledgement report, this only checks for the "Data" table and does not
        ' check the row count before printing.
        If My_DataSet.Tables.Contains("Data") Then
            Reports.FC_PrintAckReceipt(My_DataSet, lblFCRC_receiptNo.Text, txtFCRC_FcUserId.Text)
            MessageBox.Show("Report Has been saved on your Desktop.!!")
        Else
            MessageBox.Show("Records Not Found...!!!")
        End If
    End Sub
End Class
