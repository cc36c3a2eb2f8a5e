Imports System.IO
Imports ReturnForm52

''' <summary>The acknowledgement report and the FC temporary receipt, against the stand-in service that tests/run starts.</summary>
Public Class ReportTests

    ''' <summary>The text that a PDF written by Reports shows on its first page.</summary>
    Private Function PdfText(ByVal Receipt As String) As String
        ' The PDF is looked for on the user's Desktop under "Form52_" plus the receipt number. For
        ' example, receipt 52000000000001 is read from Form52_52000000000001.pdf.
        Dim Pdf = Path.Combine(Environment.GetFolderPath(Environment.SpecialFolder.Desktop), "Form52_" & Receipt & ".pdf")
        ' Only page 1's content stream is read, as ASCII. So the Contains checks below find a
        ' phrase only when it is written on the first page as one unbroken string.
        Return Text.Encoding.ASCII.GetString(New iTextSharp.text.pdf.PdfReader(Pdf).GetPageContent(1))
    End Function

    <Fact>
    Public Sub TheAcknowledgementOfAnUploadedReceiptIsSavedAsAPdf()
        ' Declared outside the Using so the receipt outlives the dealer form, which is disposed
        ' before the FC menu opens.
        Dim Receipt As String
        ' Every message box the upload shows is answered No. UploadTests shows that No is the
        ' answer that gets a new receipt rather than reusing an old one.
        Using Dealer = MenuReadyToUpload("D")
            Click(Dealer, "btnUpload", DialogResult.No)
            Receipt = Dealer.lblRcpt.Text
        End Using
        Using Menu = NewMenu("F")
            ' The FC credentials are typed on the upload tab. The print-report link is expected to
            ' switch tabs and carry the ID over into txtRptNFCID.
            Menu.txtFCUP_UserId.Text = "FC0001"
            Menu.txtFCUP_Pwd.Text = "fc123"
            Click(Menu, "lnkFCUP_PrintReport")
            Assert.Equal("Print Reports", Menu.TabControl1.SelectedTab.Text)
            Assert.Equal("FC0001", Menu.txtRptNFCID.Text)

            ' btnRptAck is pressed three times: first with a receipt number of the wrong form,
            ' then with the right receipt and a wrong password, then with both right. Messages is
            ' cleared each time so each assert sees only that press's boxes.
            Menu.txtRptReceiptNo.Text = "1234"
            Messages.Clear()
            Click(Menu, "btnRptAck")
            Assert.Equal({"Invalid Receipt No."}, Messages)

            Menu.txtRptReceiptNo.Text = Receipt
            Menu.txtRptNFCpwd.Text = "wrong"
            Messages.Clear()
            Click(Menu, "btnRptAck")
            Assert.Equal({"Records Not Found...!!!"}, Messages)

            Menu.txtRptNFCpwd.Text = "fc123"
            Messages.Clear()
            Click(Menu, "btnRptAck")
            Assert.Equal({"Report Has been saved on your Desktop.!!"}, Messages)
            Dim Pdf = PdfText(Receipt)
            ' Besides the receipt and the FC ID, the PDF must name the three files that
            ' MenuReadyToUpload made and uploaded: the main form and the two annexures.
            For Each Shown In {"Receipt Number : " & Receipt, "FC ID : FC0001", "Form52Main", "Form52Annexure2", "Form52AnnexureE"}
                Assert.Contains(Shown, Pdf)
            Next
        End Using
    End Sub

    <Fact>
    Public Sub ATemporaryReceiptIsIssuedFromTheTabsFieldsAndPrinted()
        Using Menu = NewMenu("F")
            Menu.txtFCRC_FcUserId.Text = "FC0001"
            Menu.txtFCRC_FcPwd.Text = "fc123"
            ' Every required field except the TIN is filled. The first press must therefore fail
            ' on the TIN alone, and the next press on the still unchosen month.
            Menu.txtFCRC_challanamt.Text = "2500"
            Menu.txtFCRC_Panno.Text = "ABCDE1234F"
            Menu.txtFCRC_ExpectedNoRec.Text = "40"
            ' The monthly radio button is expected to enable the month combo, which must have a
            ' selection before a receipt is issued.
            Menu.FCRC_RBMonth.Checked = True
            Assert.True(Menu.FC_ComboMonth.Enabled)
            Messages.Clear()
            Click(Menu, "Button5")
            Assert.Equal({"Please Enter TIN Number"}, Messages)
            Menu.txtFCRC_Tinno.Text = "10055555555"
            Messages.Clear()
            Click(Menu, "Button5")
            Assert.Equal({"Please Select Month"}, Messages)
            ' Index 1 is expected to print as "April" in the PDF below, so this test depends on
            ' the order of the combo's list.
            Menu.FC_ComboMonth.SelectedIndex = 1

            Click(Menu, "Button5")
            Dim Receipt = Menu.lblFCRC_receiptNo.Text
            Assert.Matches("^\d{14}$", Receipt)
            Assert.True(Menu.lblFCRC_receiptNo.Visible)
            Assert.True(Menu.lnkFCRC_PrintRC.Visible)
            Messages.Clear()
            Click(Menu, "lnkFCRC_PrintRC")
            Assert.Equal({"Report Has been saved on your Desktop.!!"}, Messages)
            Dim Pdf = PdfText(Receipt)
            ' The assessment year is read back from the combo rather than fixed, so the test holds
            ' whatever year the form selects by default.
            For Each Shown In {"10055555555", Menu.FC_ComboAssYear.Text, "April", "2500", "40"}
                Assert.Contains(Shown, Pdf)
            Next

            ' After a wrong password, the test expects the error text in the receipt label itself
            ' and the print link to be hidden again.
            Menu.txtFCRC_FcPwd.Text = "wrong"
            Click(Menu, "Button5")
            Assert.Equal("Invalid FC User ID or Password.", Menu.lblFCRC_receiptNo.Text)
            Assert.False(Menu.lnkFCRC_PrintRC.Visible)
        End Using
    End Sub

    <Fact>
    Public Sub NotDigitisedClearsAndLocksTheExpectedRecords()
        Using Menu = NewMenu("F")
            ' Not digitised is expected to force the expected-records box to "0" and lock it.
            ' Switching back to Yes must empty the box and unlock it.
            Menu.FCRC_RBDigitisedNo.Checked = True
            Assert.Equal("0", Menu.txtFCRC_ExpectedNoRec.Text)
            Assert.False(Menu.txtFCRC_ExpectedNoRec.Enabled)
            Menu.FCRC_RBDigitisedYes.Checked = True
            Assert.Equal("", Menu.txtFCRC_ExpectedNoRec.Text)
            Assert.True(Menu.txtFCRC_ExpectedNoRec.Enabled)
        End Using
    End Sub

End Class
