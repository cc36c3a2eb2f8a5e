Imports System.Data.OleDb
Imports System.IO
Imports System.Security.Cryptography
Imports System.Xml
Partial Public Class MenuPage
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Uploads a return folder in two passes. The main form goes first and sets the receipt number
    ''' in lblRcpt. Each annexure file is then sent under that receipt.
    ''' </summary>
    Private Sub btnUpload_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnUpload.Click


        ' The password, PAN and folder are checked in that order, before any certificate lookup or
        ' service call.
        If Len(Trim(txtPwd.Text)) = 0 Then
            MsgBox("Please Enter e-Return Password")
            Exit Sub
        End If

        If Len(Trim(txtPan.Text)) = 0 Then
            MsgBox("Please Enter PAN Number")
            Exit Sub
        End If

        If Len(Trim(txtXml.Text)) = 0 Then
            MsgBox("Please Select XML Folder")
            Exit Sub
        End If
        Dim IsDigital As Boolean
        Dim certSerialNumber As String
        Dim certThumbprint As String
        Dim certSubjectDname As String = String.Empty
        Dim certificateItem As String = String.Empty
        ' CheckBox1 turns on digital signing. The certificate fields below are passed to every
        ' upload call in both passes.
        If CheckBox1.Checked = True Then
            IsDigital = True
            ' Index 0 counts as "no certificate chosen". Return here stops the upload before
            ' anything is sent.
            If CMBNew_DigiSign.SelectedIndex <> 0 Then

                Dim iStore As New CAPICOM.Store()

                iStore.Open(CAPICOM.CAPICOM_STORE_LOCATION.CAPICOM_CURRENT_USER_STORE, "My", CAPICOM.CAPICOM_STORE_OPEN_MODE.CAPICOM_STORE_OPEN_READ_ONLY)

                For Each cert As CAPICOM.Certificate In iStore.Certificates

                    certificateItem = cert.GetInfo(CAPICOM.CAPICOM_CERT_INFO_TYPE.CAPICOM_CERT_INFO_SUBJECT_SIMPLE_NAME)

                    ' Matching follows the same Text and "serial,thumbprint" Value rule as
                    ' certificate registration. If nothing matches, IsDigital stays True while the
                    ' three cert variables stay Nothing or empty.
                    If Trim(CMBNew_DigiSign.SelectedItem.text) = Trim(certificateItem) And Trim(CMBNew_DigiSign.SelectedItem.value) = cert.SerialNumber + "," + cert.Thumbprint.ToString() Then
                        certThumbprint = cert.Thumbprint.ToString()
                        certSerialNumber = cert.SerialNumber
                        certSubjectDname = cert.GetInfo(CAPICOM.CAPICOM_CERT_INFO_TYPE.CAPICOM_CERT_INFO_SUBJECT_SIMPLE_NAME)
                    End If
                Next

                iStore.Close()
            Else
                MsgBox("Please Select Digital Certificate")
                Return
            End If
        Else
            IsDigital = False
        End If
        ' The version check runs before any file is read. Answering No aborts, while Yes continues
        ' with the current tool version.
        If FileUploadRef.IsUpdatedTool("LOADFORM52XMLFILE", ToolVersion) = False Then
            If MsgBox("New Version of Tool is available.This version of Tool may not be supported for Existing Returns." & vbNewLine & "Click YES to continue with this version and NO to abort.", vbYesNo) = MsgBoxResult.No Then
                lblRcptMsg.Text = "File Upload has been Aborted."
                Return
            End If
        End If

        lblRcptMsg.Text = ""
        Dim ReturnXml As String = String.Empty
        ' One nonce serves the whole upload. It is combined with the password and TIN for the
        ' main-form hash.
        Dim RandomSecurityNumber As String = RandomNumber(100000, 999999)
        Dim _diTarget As New DirectoryInfo(Trim(txtXml.Text))
        ' GetFiles does not promise any order. That is why the main form gets its own loop ahead
        ' of the annexure loop: lblRcpt must hold the receipt before any annexure is sent.
        Dim arrFiObjects As FileInfo() = _diTarget.GetFiles("*.xml")
        lblmsg.Text = String.Empty

        For Each fiFile As FileInfo In arrFiObjects


            Dim Form52MainForm As New XmlDocument
            ' UCase makes the file-name match case-insensitive. Any other .xml file in the folder
            ' is ignored in both passes.
            If UCase(fiFile.Name) = "FORM52MAINFORM.XML" Then
                Form52MainForm.Load(fiFile.FullName)
                Dim root As XmlElement = Form52MainForm.DocumentElement
                Dim elemList As XmlNodeList = root.GetElementsByTagName("Record")

                ' The first child of the first Record element is read as the dealer TIN. The
                ' existing-return check below also uses the second child, so the file needs at
                ' least one Record with two children.
                Dim DealerTin As String = elemList(0).ChildNodes(0).InnerText.Trim()
                Dim HashCode As String = UCase(Me.GetMD5Hash(LCase(Me.GetMD5Hash(txtPwd.Text + DealerTin)) & RandomSecurityNumber))

                ' An unregistered TIN ends the whole upload, so no annexure is sent. lblIsValid
                ' keeps its previous value.
                If FileUploadRef.IsRegistered(DealerTin) = False Then
                    lblRcptMsg.Text = "You are a New User.Please visit http://ereturn.example and register in e-Return Filing." & vbNewLine
                    Return
                End If
                Dim ReturnForm52val As String = FileUploadRef.IsExistingReturnForm52(elemList(0).ChildNodes(0).InnerText.Trim(), elemList(0).ChildNodes(1).InnerText.Trim(), "Form52")
                ' The reply is split on "~" into receipt and flag. For example,
                ' "12345678901234~True" gives arr(0) = the receipt and arr(1) = "True". A reply
                ' without "~" makes GetValue(1) throw.
                Dim arr As Array = ReturnForm52val.Split("~")
                ' "False" starts a new return. "True" asks the user what to do. Any other flag
                ' also falls through to a new upload at 739.
                If Trim(arr.GetValue(1)) = "False" Then
                    ReturnXml = FileUploadRef.New_UploadEReturnFile_Form52(Form52MainForm, RandomSecurityNumber, HashCode, ToolVersion, Trim(txtPan.Text), "LOADFORM52XMLFILE", "Form52Main", IsDigital, certThumbprint, certSubjectDname, certSerialNumber)
                ElseIf Trim(arr.GetValue(1)) = "True" Then
                    If MsgBox("Receipt Number " + Trim(arr.GetValue(0)) + " already exist for this period." & vbNewLine & vbNewLine + _
                              "Click YES to Upload return on Existing Receipt Number " & vbNewLine + _
                              "Click No to Upload Return on New Receipt Number", MsgBoxStyle.YesNo, "Previous Receipt Found.") = MsgBoxResult.Yes Then
                        ' Choosing Yes puts the existing receipt into lblRcpt before the upload. A
                        ' plain "SUCCESS" reply then keeps that receipt for the annexures.
                        lblRcpt.Text = Trim(arr.GetValue(0))
                        ReturnXml = FileUploadRef.New_UploadRemXmlFile_Form52(Form52MainForm, Trim(lblRcpt.Text), "LOADFORM52XMLFILE", "Form52Main", ToolVersion, HashCode, RandomSecurityNumber, Me.IsValid, IsDigital, certThumbprint, certSubjectDname, certSerialNumber)
                    Else
                        ReturnXml = FileUploadRef.New_UploadEReturnFile_Form52(Form52MainForm, RandomSecurityNumber, HashCode, ToolVersion, Trim(txtPan.Text), "LOADFORM52XMLFILE", "Form52Main", IsDigital, certThumbprint, certSubjectDname, certSerialNumber)
                    End If
                    ' This line is only reached in the "True" branch, so it is the only case that
                    ' logs a separate "Form-52 Main Form" reply line.
                    lblRcptMsg.Text = lblRcptMsg.Text + ">> Form-52 Main Form : " & ReturnXml & vbNewLine
                Else
                    ReturnXml = FileUploadRef.New_UploadEReturnFile_Form52(Form52MainForm, RandomSecurityNumber, HashCode, ToolVersion, Trim(txtPan.Text), "LOADFORM52XMLFILE", "Form52Main", IsDigital, certThumbprint, certSubjectDname, certSerialNumber)
                End If
                ' A reply under 15 characters counts as success. It is either "SUCCESS" or a
                ' receipt number; a 14-digit receipt has length 14. Longer replies are shown as
                ' error text, and the Return stops before the annexure pass.
                If ReturnXml.Length < 15 Then
                    lblmsg.Visible = True
                    lblmsg.Text = "Please note down your Receipt Number for any Future References "
                    lblRcptMsg.Text = lblRcptMsg.Text + ">> Main Form : Success" + vbNewLine
                    If UCase(Trim(ReturnXml)) <> "SUCCESS" Then lblRcpt.Text = Trim(ReturnXml)
                    ' IsValid stays True for the rest of the form's life and is passed on later
                    ' existing-receipt uploads. lblIsValid goes back to "False" at the end of this
                    ' handler.
                    Me.IsValid = True
                    lblIsValid.Text = "True"
                Else
                    lblRcptMsg.Text = lblRcptMsg.Text + Trim(ReturnXml) + vbNewLine
                    Return
                End If
            End If

        Next


        ' The second pass sends each annexure under the receipt in lblRcpt. If the folder has no
        ' main form file, the first pass does nothing and lblRcpt keeps whatever it held before.
        For Each fiFile As FileInfo In arrFiObjects

            If UCase(fiFile.Name) = "FORM52ANNEXURE1.XML" Then
                Dim doc As New XmlDocument

                doc.Load(fiFile.FullName)
                ' Each block passes a key for the upload and a display label for the log.
                ' UploadXMLFiles' reply text is appended, so lblRcptMsg keeps a running log in
                ' file-enumeration order.
                lblRcptMsg.Text = Me.lblRcptMsg.Text & UploadXMLFiles(doc, Trim(lblRcpt.Text), Trim(txtPwd.Text), "LOADFORM52XMLFILE", "Form52Annexure1", "Form LII Annexure 1", ToolVersion, IsDigital, certThumbprint, certSubjectDname, certSerialNumber)
            End If
            If UCase(fiFile.Name) = "FORM52ANNEXURE2.XML" Then
                Dim doc As New XmlDocument

                doc.Load(fiFile.FullName)
                lblRcptMsg.Text = Me.lblRcptMsg.Text & UploadXMLFiles(doc, Trim(lblRcpt.Text), Trim(txtPwd.Text), "LOADFORM52XMLFILE", "Form52Annexure2", "Form LII Annexure 2", ToolVersion, IsDigital, certThumbprint, certSubjectDname, certSerialNumber)
            End If
            If UCase(fiFile.Name) = "FORM52ANNEXURE3.XML" Then
                Dim doc As New XmlDocument

                doc.Load(fiFile.FullName)
                lblRcptMsg.Text = Me.lblRcptMsg.Text & UploadXMLFiles(doc, Trim(lblRcpt.Text), Trim(txtPwd.Text), "LOADFORM52XMLFILE", "Form52Annexure3", "Form LII Annexure 3", ToolVersion, IsDigital, certThumbprint, certSubjectDname, certSerialNumber)
            End If
            If UCase(fiFile.Name) = "FORM52ANNEXURE4.XML" Then
                Dim doc As New XmlDocument

                doc.Load(fiFile.FullName)
                lblRcptMsg.Text = Me.lblRcptMsg.Text & UploadXMLFiles(doc, Trim(lblRcpt.Text), Trim(txtPwd.Text), "LOADFORM52XMLFILE", "Form52Annexure4", "Form LII Annexure 4", ToolVersion, IsDigital, certThumbprint, certSubjectDname, certSerialNumber)
            End If
            If UCase(fiFile.Name) = "FORM52ANNEXURE5.XML" Then
                Dim doc As New XmlDocument

                doc.Load(fiFile.FullName)
                lblRcptMsg.Text = Me.lblRcptMsg.Text & UploadXMLFiles(doc, Trim(lblRcpt.Text), Trim(txtPwd.Text), "LOADFORM52XMLFILE", "Form52Annexure5", "Form LII Annexure 5", ToolVersion, IsDigital, certThumbprint, certSubjectDname, certSerialNumber)
            End If
            ' The ANNEXURE5A name must be matched exactly. It does not also match ANNEXURE5,
            ' because the whole upper-cased name is compared.
            If UCase(fiFile.Name) = "FORM52ANNEXURE5A.XML" Then
                Dim doc As New XmlDocument

                doc.Load(fiFile.FullName)
                lblRcptMsg.Text = Me.lblRcptMsg.Text & UploadXMLFiles(doc, Trim(lblRcpt.Text), Trim(txtPwd.Text), "LOADFORM52XMLFILE", "Form52Annexure5a", "Form LII Annexure 5a", ToolVersion, IsDigital, certThumbprint, certSubjectDname, certSerialNumber)
            End If
            If UCase(fiFile.Name) = "FORM52ANNEXURE6.XML" Then
                Dim doc As New XmlDocument

                doc.Load(fiFile.FullName)
                lblRcptMsg.Text = Me.lblRcptMsg.Text & UploadXMLFiles(doc, Trim(lblRcpt.Text), Trim(txtPwd.Text), "LOADFORM52XMLFILE", "Form52Annexure6", "Form LII Annexure 6", ToolVersion, IsDigital, certThumbprint, certSubjectDname, certSerialNumber)
            End If

            If UCase(fiFile.Name) = "FORM52ANNEXURE7.XML" Then
                Dim doc As New XmlDocument

                doc.Load(fiFile.FullName)
                lblRcptMsg.Text = Me.lblRcptMsg.Text & UploadXMLFiles(doc, Trim(lblRcpt.Text), Trim(txtPwd.Text), "LOADFORM52XMLFILE", "Form52Annexure7", "Form LII Annexure 7", ToolVersion, IsDigital, certThumbprint, certSubjectDname, certSerialNumber)
            End If
            If UCase(fiFile.Name) = "FORM52ANNEXURE8A.XML" Then
                Dim doc As New XmlDocument

                doc.Load(fiFile.FullName)
                lblRcptMsg.Text = Me.lblRcptMsg.Text & UploadXMLFiles(doc, Trim(lblRcpt.Text), Trim(txtPwd.Text), "LOADFORM52XMLFILE", "Form52Annexure8a", "Form LII Annexure 8a", ToolVersion, IsDigital, certThumbprint, certSubjectDname, certSerialNumber)
            End If
            If UCase(fiFile.Name) = "FORM52ANNEXURE8B.XML" Then
                Dim doc As New XmlDocument

                doc.Load(fiFile.FullName)
                lblRcptMsg.Text = Me.lblRcptMsg.Text & UploadXMLFiles(doc, Trim(lblRcpt.Text), Trim(txtPwd.Text), "LOADFORM52XMLFILE", "Form52Annexure8b", "Form LII Annexure 8b", ToolVersion, IsDigital, certThumbprint, certSubjectDname, certSerialNumber)
            End If
            If UCase(fiFile.Name) = "FORM52ANNEXURE8C.XML" Then
                Dim doc As New XmlDocument

                doc.Load(fiFile.FullName)
                lblRcptMsg.Text = Me.lblRcptMsg.Text & UploadXMLFiles(doc, Trim(lblRcpt.Text), Trim(txtPwd.Text), "LOADFORM52XMLFILE", "Form52Annexure8c", "Form LII Annexure 8c", ToolVersion, IsDigital, certThumbprint, certSubjectDname, certSerialNumber)
            End If

            If UCase(fiFile.Name) = "FORM52ANNEXURE8D.XML" Then
                Dim doc As New XmlDocument

                doc.Load(fiFile.FullName)
                lblRcptMsg.Text = Me.lblRcptMsg.Text & UploadXMLFiles(doc, Trim(lblRcpt.Text), Trim(txtPwd.Text), "LOADFORM52XMLFILE", "Form52Annexure8d", "Form LII Annexure 8d", ToolVersion, IsDigital, certThumbprint, certSubjectDname, certSerialNumber)
            End If

            If UCase(fiFile.Name) = "FORM52ANNEXUREA.XML" Then
                Dim doc As New XmlDocument

                doc.Load(fiFile.FullName)
                lblRcptMsg.Text = Me.lblRcptMsg.Text & UploadXMLFiles(doc, Trim(lblRcpt.Text), Trim(txtPwd.Text), "LOADFORM52XMLFILE", "Form52AnnexureA", "Form LII Annexure A", ToolVersion, IsDigital, certThumbprint, certSubjectDname, certSerialNumber)
            End If


            If UCase(fiFile.Name) = "FORM52ANNEXUREB.XML" Then
                Dim doc As New XmlDocument

                doc.Load(fiFile.FullName)
                lblRcptMsg.Text = Me.lblRcptMsg.Text & UploadXMLFiles(doc, Trim(lblRcpt.Text), Trim(txtPwd.Text), "LOADFORM52XMLFILE", "Form52AnnexureB", "Form LII Annexure B", ToolVersion, IsDigital, certThumbprint, certSubjectDname, certSerialNumber)
            End If
            If UCase(fiFile.Name) = "FORM52ANNEXUREC.XML" Then
                Dim doc As New XmlDocument

                doc.Load(fiFile.FullName)
                lblRcptMsg.Text = Me.lblRcptMsg.Text & UploadXMLFiles(doc, Trim(lblRcpt.Text), Trim(txtPwd.Text), "LOADFORM52XMLFILE", "Form52AnnexureC", "Form LII Annexure C", ToolVersion, IsDigital, certThumbprint, certSubjectDname, certSerialNumber)
            End If
            If UCase(fiFile.Name) = "FORM52ANNEXURED.XML" Then
                Dim doc As New XmlDocument

                doc.Load(fiFile.FullName)
                lblRcptMsg.Text = Me.lblRcptMsg.Text & UploadXMLFiles(doc, Trim(lblRcpt.Text), Trim(txtPwd.Text), "LOADFORM52XMLFILE", "Form52AnnexureD", "Form LII Annexure D", ToolVersion, IsDigital, certThumbprint, certSubjectDname, certSerialNumber)
            End If
            If UCase(fiFile.Name) = "FORM52ANNEXUREE.XML" Then
                Dim doc As New XmlDocument

                doc.Load(fiFile.FullName)
                lblRcptMsg.Text = Me.lblRcptMsg.Text & UploadXMLFiles(doc, Trim(lblRcpt.Text), Trim(txtPwd.Text), "LOADFORM52XMLFILE", "Form52AnnexureE", "Form LII Annexure E", ToolVersion, IsDigital, certThumbprint, certSubjectDname, certSerialNumber)
            End If

            ' The commission-agent and branch-detail files follow the same pattern. Only the file
            ' name, upload key and display label differ.
            If UCase(fiFile.Name) = "FORM52COMMAGENT.XML" Then
                Dim doc As New XmlDocument

                doc.Load(fiFile.FullName)
                lblRcptMsg.Text = Me.lblRcptMsg.Text & UploadXMLFiles(doc, Trim(lblRcpt.Text), Trim(txtPwd.Text), "LOADFORM52XMLFILE", "Form52CommAgent", "Form LII Comm Agent", ToolVersion, IsDigital, certThumbprint, certSubjectDname, certSerialNumber)
            End If
            If UCase(fiFile.Name) = "FORM52BRANCHDETAIL.XML" Then
                Dim doc As New XmlDocument

                doc.Load(fiFile.FullName)
                lblRcptMsg.Text = Me.lblRcptMsg.Text & UploadXMLFiles(doc, Trim(lblRcpt.Text), Trim(txtPwd.Text), "LOADFORM52XMLFILE", "Form52BranchDetail", "Form LII Branch Detail", ToolVersion, IsDigital, certThumbprint, certSubjectDname, certSerialNumber)
            End If

        Next
        ' This is reached only when the handler runs to the end. The early Returns at 689, 697,
        ' 722 and 750 leave lblIsValid as it was.
        lblIsValid.Text = "False"
    End Sub


End Class
