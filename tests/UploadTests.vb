Imports System.IO
Imports ReturnForm52

''' <summary>Uploads and certificate registration through MenuPage's handlers, against the stand-in service that tests/run starts.</summary>
Public Class UploadTests

    ''' <summary>
    ''' This is the dealer TIN written into the generated XML. The unregistered-TIN test replaces it
    ''' there.
    ''' </summary>
    Const Tin As String = "10012345678"
    ''' <summary>
    ''' The certificate is found by this display text in ComboBox4's items.
    ''' </summary>
    Const Certificate As String = "ReturnForm52 Test Dealer"

    ''' <summary>
    ''' Clears Messages, presses btnUpload answering every message box with Answer (No by default),
    ''' and returns the report label's text.
    ''' </summary>
    Private Function Upload(ByVal Menu As MenuPage, Optional ByVal Answer As DialogResult = DialogResult.No) As String
        Messages.Clear()
        Click(Menu, "btnUpload", Answer)
        Return Menu.lblRcptMsg.Text
    End Function

    ''' <summary>
    ''' Checks only the two annexures' success lines; callers check the main form's line themselves
    ''' where they need it.
    ''' </summary>
    Private Sub AssertAllUploaded(ByVal Report As String)
        For Each Sheet In {"Annexure 2", "Annexure E"}
            Assert.Contains(">> Form LII " & Sheet & " : Success", Report)
        Next
    End Sub

    <Fact>
    Public Sub ANewReturnGetsAReceiptAndEveryAnnexureIsUploadedOnIt()
        Using Menu = MenuReadyToUpload("D")
            Dim Report = Upload(Menu)
            Assert.Matches("^\d{14}$", Menu.lblRcpt.Text)
            Assert.Contains(">> Main Form : Success", Report)
            AssertAllUploaded(Report)
            ' Field returns an Object, so IsExistingReturnForm52 is a late-bound call. The service
            ' is expected to answer with the new receipt plus "~True" for this TIN, year and form.
            Assert.Equal(Menu.lblRcpt.Text & "~True", Field(Menu, "FileUploadRef").IsExistingReturnForm52(Tin, "2025-2026", "Form52"))
        End Using
    End Sub

    <Fact>
    Public Sub ARegisteredCertificateShowsItsDetailsAndSignsANewReturn()
        Using Menu = MenuReadyToUpload("D")
            Dim Combo = Find(Of ComboBox)(Menu, "ComboBox4")
            ' FindIndex gives -1 when no item has this text. That clears the selection, so the
            ' asserts below fail.
            Combo.SelectedIndex = Combo.Items.Cast(Of ListItem)().ToList().FindIndex(Function(i) i.Text = Certificate)
            Assert.Equal(Certificate, Menu.Label39.Text)
            ' Label49 is expected to hold exactly forty upper-case hexadecimal characters.
            Assert.Matches("^[0-9A-F]{40}$", Menu.Label49.Text)
            Assert.True(Menu.btn_registerdc.Enabled)
            Menu.txt_tindr.Text = Tin
            Menu.txtDCPwd.Text = "wrong"
            Messages.Clear()
            ' Registration first refuses a wrong e-Return password, then accepts the dealer's
            ' password and reports the certificate and the TIN.
            Click(Menu, "btn_registerdc")
            Assert.Equal({"Invalid e-Return Password. Please enter the correct password."}, Messages)
            Menu.txtDCPwd.Text = "dealer123"
            Messages.Clear()
            Click(Menu, "btn_registerdc")
            Assert.Equal({"Digital Certificate " & Certificate & " has been registered for TIN " & Tin & "."}, Messages)

            ' CheckBox1 enables the signing combo. Its index is copied from ComboBox4, so both
            ' lists are expected to hold the certificates in the same order.
            Menu.CheckBox1.Checked = True
            Assert.True(Menu.CMBNew_DigiSign.Enabled)
            Menu.CMBNew_DigiSign.SelectedIndex = Combo.SelectedIndex
            Dim Report = Upload(Menu)
            Assert.Matches("^\d{14}$", Menu.lblRcpt.Text)
            AssertAllUploaded(Report)
        End Using
    End Sub

    <Fact>
    Public Sub PendingFilesGoOnAnExistingReceiptAsDealerAndAsFC()
        ' The receipt and XML folder come from one upload and are reused for both user types. So
        ' each pass adds the annexures to the same receipt again.
        Dim Receipt As String
        Dim Xml As String
        Using Menu = MenuReadyToUpload("D")
            Upload(Menu)
            Receipt = Menu.lblRcpt.Text
            Xml = Menu.txtXml.Text
        End Using
        For Each UserType In {"D", "F"}
            Using Menu = NewMenu(UserType)
                Menu.txtURcpt.Text = Receipt
                Menu.txtXMLFold.Text = Xml
                Menu.txtUPwd.Text = "wrong"
                ' For the dealer, a wrong password fails at Annexure 2. For the FC, txtUPwd stays
                ' "wrong", yet the FC login alone is expected to let the pending files through.
                Click(Menu, "Button4")
                If UserType = "D" Then
                    Assert.Contains(">> Form LII Annexure 2 : Invalid Password.", Menu.txtmsg1.Text)
                    Menu.txtUPwd.Text = "dealer123"
                Else
                    Menu.txtFCUP_UserId.Text = "FC0001"
                    Menu.txtFCUP_Pwd.Text = "fc123"
                End If
                Click(Menu, "Button4")
                Assert.Contains(">> Form LII Annexure 2 : Success", Menu.txtmsg1.Text)
                Assert.Contains(">> Form LII Annexure E : Success", Menu.txtmsg1.Text)
                ' This number has fourteen digits but was never issued, so each annexure must be
                ' refused with the number quoted.
                Menu.txtURcpt.Text = "52000000000000"
                Click(Menu, "Button4")
                Assert.Contains(">> Form LII Annexure 2 : Invalid Receipt Number 52000000000000.", Menu.txtmsg1.Text)
            End Using
        Next
    End Sub

    <Fact>
    Public Sub AWrongPasswordOrAnUnregisteredTinGetsNoReceipt()
        Using Menu = MenuReadyToUpload("D")
            Menu.txtPwd.Text = "wrong"
            ' A wrong password issues no receipt. The main form's XML is then edited on disk to an
            ' unknown TIN. With the password still wrong, the new-user message is what comes back.
            Assert.Contains("Invalid e-Return Password.", Upload(Menu))
            Assert.Equal("", Menu.lblRcpt.Text)
            Dim Main = Path.Combine(Menu.txtXml.Text, "Form52MainForm.xml")
            File.WriteAllText(Main, File.ReadAllText(Main).Replace(Tin, "10099999999"))
            Assert.StartsWith("You are a New User.", Upload(Menu))
            Assert.Equal("", Menu.lblRcpt.Text)
        End Using
    End Sub

    <Fact>
    Public Sub AnExistingReceiptIsUsedOnYesAndANewOneIssuedOnNo()
        Using Menu = MenuReadyToUpload("D")
            Upload(Menu)
            Dim First = Menu.lblRcpt.Text
            ' A second upload for the same period asks about the existing receipt. Yes reuses it
            ' and uploads every annexure onto it; No issues a different one.
            Dim Report = Upload(Menu, DialogResult.Yes)
            Assert.Contains("Receipt Number " & First & " already exist for this period.", String.Join("", Messages))
            Assert.Equal(First, Menu.lblRcpt.Text)
            AssertAllUploaded(Report)
            Upload(Menu, DialogResult.No)
            Assert.Matches("^\d{14}$", Menu.lblRcpt.Text)
            Assert.NotEqual(First, Menu.lblRcpt.Text)
        End Using
    End Sub

    <Fact>
    Public Sub AnOlderToolVersionAbortsOnNo()
        ' RF52_ACCOUNTS names the accounts file the service reads. The tool version in it is
        ' raised, and Finally writes the saved text back so later tests see the original even if
        ' an assert fails.
        Dim Accounts = Environment.GetEnvironmentVariable("RF52_ACCOUNTS")
        Dim Saved = File.ReadAllText(Accounts)
        Try
            File.WriteAllText(Accounts, Saved.Replace("TOOL,TOOL6.0", "TOOL,TOOL7.0"))
            Using Menu = MenuReadyToUpload("D")
                ' Answering No to the new-version question must abort the upload before any
                ' receipt is issued.
                Assert.Equal("File Upload has been Aborted.", Upload(Menu, DialogResult.No))
                Assert.StartsWith("New Version of Tool is available.", Messages(0))
                Assert.Equal("", Menu.lblRcpt.Text)
            End Using
        Finally
            File.WriteAllText(Accounts, Saved)
        End Try
    End Sub

End Class
