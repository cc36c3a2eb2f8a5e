Imports System.IO
Imports System.Xml
Imports ReturnForm52.Connection_quality
Imports ReturnForm52.ConnectState

Partial Public Class MenuPage
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Uploads each recognised annexure XML in the chosen folder to the receipt typed in txtURcpt,
    ''' optionally with a certificate's details, and shows one result line per file in txtmsg1.
    ''' lblIsValid's text works as a "True"/"False" flag shared with UploadXMLFiles. It is reset
    ''' here, may be set by the visible group boxes, is switched to "True" by the first successful
    ''' upload, and is reset again at the end.
    ''' </summary>
    Private Sub Button4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button4.Click
        Dim CN As String = String.Empty
        Dim SubjectName As String = String.Empty
        Dim ThumbPrint As String = String.Empty
        Dim SerialNo As String = String.Empty
        Dim IsSigned As Boolean
        ' Reset first, so a run stopped early by the checks below leaves the flag at "False".
        lblIsValid.Text = "False"
        ' Trim plus Len rejects a blank or all-space path. This is the only check on the folder
        ' before GetFiles reads it.
        If Len(Trim(txtXMLFold.Text)) = 0 Then
            MsgBox("Please Select XML Folder")
            Exit Sub
        End If
        If CheckBox2.Checked = True Then
            IsSigned = True
            ' Index 0 is the "Select" placeholder that GetCertificateItems puts first, so a real
            ' certificate must be chosen whenever signing is ticked.
            If CmbPendingDigiSign.SelectedIndex <> 0 Then
                Dim cert As CAPICOM.Certificate
                Dim csStore As New CAPICOM.Store()
                csStore.Open(CAPICOM.CAPICOM_STORE_LOCATION.CAPICOM_CURRENT_USER_STORE, "My", CAPICOM.CAPICOM_STORE_OPEN_MODE.CAPICOM_STORE_OPEN_READ_ONLY)
                ' The combo item's value has the form "SerialNumber,Thumbprint", as built by
                ' GetCertificateItems, so a match needs both the simple subject name and that pair
                ' to agree. The loop does not stop at a match. If nothing matches, ThumbPrint,
                ' SerialNo and SubjectName stay empty while IsSigned is still True.
                For Each cert In csStore.Certificates
                    CN = cert.GetInfo(CAPICOM.CAPICOM_CERT_INFO_TYPE.CAPICOM_CERT_INFO_SUBJECT_SIMPLE_NAME)
                    If Trim(CmbPendingDigiSign.SelectedItem.text) = Trim(CN) And Trim(CmbPendingDigiSign.SelectedItem.value) = cert.SerialNumber & "," & cert.Thumbprint.ToString() Then
                        ThumbPrint = cert.Thumbprint.ToString()
                        SerialNo = cert.SerialNumber()
                        SubjectName = cert.GetInfo(CAPICOM.CAPICOM_CERT_INFO_TYPE.CAPICOM_CERT_INFO_SUBJECT_SIMPLE_NAME)
                    End If
                Next
                csStore.Close()
            Else
                MsgBox("Please Select Digital Certificate")
                Exit Sub
            End If
        Else
            IsSigned = False
        End If
        txtmsg1.Text = ""
        ' IsUpdatedTool is asked about the "LOADFORM52XMLFILE" table and the running ToolVersion.
        ' A False answer only warns, and the user may carry on with this version.
        If FileUploadRef.IsUpdatedTool("LOADFORM52XMLFILE", ToolVersion) = False Then
            If MsgBox("New Version of Tool is available.This version of Tool may not be supported for Existing Returns." & vbCrLf & "Click YES to continue with this version and NO to abort.", vbYesNo) = vbNo Then
                txtmsg1.Text = "File Upload has been Aborted."
                Exit Sub
            End If
        End If

        Dim di As New IO.DirectoryInfo(Trim(txtXMLFold.Text))
        Dim fiFile As IO.FileInfo
        ' GetFiles returns the .xml files directly in the folder, without subfolders. A path that
        ' does not exist makes it throw before anything is uploaded.
        Dim arrFiObjects() As IO.FileInfo = di.GetFiles("*.xml")
        Dim XMLDoc As Xml.XmlDocument

        ' When GroupBoxCSC or GroupBoxFC is visible, the flag starts at "True", which lets
        ' UploadXMLFiles skip building the hash key if IsValid is also True. Otherwise it starts
        ' at "False" and lblmsg is cleared.
        If Me.GroupBoxCSC.Visible = True Then
            lblIsValid.Text = "True"
        Else
            lblmsg.Text = String.Empty
            lblIsValid.Text = "False"
        End If
        If Me.GroupBoxFC.Visible = True Then
            lblIsValid.Text = "True"
        End If

        ' Files are visited in the order GetFiles returns them, not the order of the checks below.
        ' UCase makes the name match case-insensitive, and only the nineteen names tested here are
        ' uploaded, so any other .xml file in the folder is ignored. Each match loads a fresh
        ' XmlDocument and passes its own column name and sheet label.
        For Each fiFile In arrFiObjects
            If UCase(fiFile.Name) = "FORM52ANNEXURE1.XML" Then
                XMLDoc = New Xml.XmlDocument()
                XMLDoc.Load(fiFile.FullName)
                ' Each result is appended, so txtmsg1 ends up with one ">> sheet : reply" line per
                ' uploaded file, or a bare exception message where an upload failed.
                txtmsg1.Text = txtmsg1.Text & UploadXMLFiles(XMLDoc, Trim(txtURcpt.Text), Trim(txtUPwd.Text), "LOADFORM52XMLFILE", "Form52Annexure1", "Form LII Annexure 1", ToolVersion, IsSigned, ThumbPrint, SubjectName, SerialNo)
            End If
            If UCase(fiFile.Name) = "FORM52ANNEXURE2.XML" Then
                XMLDoc = New Xml.XmlDocument()
                XMLDoc.Load(fiFile.FullName)
                txtmsg1.Text = txtmsg1.Text & UploadXMLFiles(XMLDoc, Trim(txtURcpt.Text), Trim(txtUPwd.Text), "LOADFORM52XMLFILE", "Form52Annexure2", "Form LII Annexure 2", ToolVersion, IsSigned, ThumbPrint, SubjectName, SerialNo)
            End If
            If UCase(fiFile.Name) = "FORM52ANNEXURE3.XML" Then
                XMLDoc = New Xml.XmlDocument()
                XMLDoc.Load(fiFile.FullName)
                txtmsg1.Text = txtmsg1.Text & UploadXMLFiles(XMLDoc, Trim(txtURcpt.Text), Trim(txtUPwd.Text), "LOADFORM52XMLFILE", "Form52Annexure3", "Form LII Annexure 3", ToolVersion, IsSigned, ThumbPrint, SubjectName, SerialNo)
            End If
            If UCase(fiFile.Name) = "FORM52ANNEXURE4.XML" Then
                XMLDoc = New Xml.XmlDocument()
                XMLDoc.Load(fiFile.FullName)
                txtmsg1.Text = txtmsg1.Text & UploadXMLFiles(XMLDoc, Trim(txtURcpt.Text), Trim(txtUPwd.Text), "LOADFORM52XMLFILE", "Form52Annexure4", "Form LII Annexure 4", ToolVersion, IsSigned, ThumbPrint, SubjectName, SerialNo)
            End If
            If UCase(fiFile.Name) = "FORM52ANNEXURE5.XML" Then
                XMLDoc = New Xml.XmlDocument()
                XMLDoc.Load(fiFile.FullName)
                txtmsg1.Text = txtmsg1.Text & UploadXMLFiles(XMLDoc, Trim(txtURcpt.Text), Trim(txtUPwd.Text), "LOADFORM52XMLFILE", "Form52Annexure5", "Form LII Annexure 5", ToolVersion, IsSigned, ThumbPrint, SubjectName, SerialNo)
            End If
            If UCase(fiFile.Name) = "FORM52ANNEXURE5A.XML" Then
                XMLDoc = New Xml.XmlDocument()
                XMLDoc.Load(fiFile.FullName)
                txtmsg1.Text = txtmsg1.Text & UploadXMLFiles(XMLDoc, Trim(txtURcpt.Text), Trim(txtUPwd.Text), "LOADFORM52XMLFILE", "Form52Annexure5a", "Form LII Annexure 5a", ToolVersion, IsSigned, ThumbPrint, SubjectName, SerialNo)
            End If
            If UCase(fiFile.Name) = "FORM52ANNEXURE6.XML" Then
                XMLDoc = New Xml.XmlDocument()
                XMLDoc.Load(fiFile.FullName)
                txtmsg1.Text = txtmsg1.Text & UploadXMLFiles(XMLDoc, Trim(txtURcpt.Text), Trim(txtUPwd.Text), "LOADFORM52XMLFILE", "Form52Annexure6", "Form LII Annexure 6", ToolVersion, IsSigned, ThumbPrint, SubjectName, SerialNo)
            End If
            If UCase(fiFile.Name) = "FORM52ANNEXURE7.XML" Then
                XMLDoc = New Xml.XmlDocument()
                XMLDoc.Load(fiFile.FullName)
                txtmsg1.Text = txtmsg1.Text & UploadXMLFiles(XMLDoc, Trim(txtURcpt.Text), Trim(txtUPwd.Text), "LOADFORM52XMLFILE", "Form52Annexure7", "Form LII Annexure 7", ToolVersion, IsSigned, ThumbPrint, SubjectName, SerialNo)
            End If
            If UCase(fiFile.Name) = "FORM52ANNEXURE8A.XML" Then
                XMLDoc = New Xml.XmlDocument()
                XMLDoc.Load(fiFile.FullName)
                txtmsg1.Text = txtmsg1.Text & UploadXMLFiles(XMLDoc, Trim(txtURcpt.Text), Trim(txtUPwd.Text), "LOADFORM52XMLFILE", "Form52Annexure8a", "Form LII Annexure 8a", ToolVersion, IsSigned, ThumbPrint, SubjectName, SerialNo)
            End If
            If UCase(fiFile.Name) = "FORM52ANNEXURE8B.XML" Then
                XMLDoc = New Xml.XmlDocument()
                XMLDoc.Load(fiFile.FullName)
                txtmsg1.Text = txtmsg1.Text & UploadXMLFiles(XMLDoc, Trim(txtURcpt.Text), Trim(txtUPwd.Text), "LOADFORM52XMLFILE", "Form52Annexure8b", "Form LII Annexure 8b", ToolVersion, IsSigned, ThumbPrint, SubjectName, SerialNo)
            End If
            If UCase(fiFile.Name) = "FORM52ANNEXURE8C.XML" Then
                XMLDoc = New Xml.XmlDocument()
                XMLDoc.Load(fiFile.FullName)
                txtmsg1.Text = txtmsg1.Text & UploadXMLFiles(XMLDoc, Trim(txtURcpt.Text), Trim(txtUPwd.Text), "LOADFORM52XMLFILE", "Form52Annexure8c", "Form LII Annexure 8c", ToolVersion, IsSigned, ThumbPrint, SubjectName, SerialNo)
            End If

            If UCase(fiFile.Name) = "FORM52ANNEXURE8D.XML" Then
                XMLDoc = New Xml.XmlDocument()
                XMLDoc.Load(fiFile.FullName)
                txtmsg1.Text = txtmsg1.Text & UploadXMLFiles(XMLDoc, Trim(txtURcpt.Text), Trim(txtUPwd.Text), "LOADFORM52XMLFILE", "Form52Annexure8d", "Form LII Annexure 8d", ToolVersion, IsSigned, ThumbPrint, SubjectName, SerialNo)
            End If
            If UCase(fiFile.Name) = "FORM52ANNEXUREA.XML" Then
                XMLDoc = New Xml.XmlDocument()
                XMLDoc.Load(fiFile.FullName)
                txtmsg1.Text = txtmsg1.Text & UploadXMLFiles(XMLDoc, Trim(txtURcpt.Text), Trim(txtUPwd.Text), "LOADFORM52XMLFILE", "Form52AnnexureA", "Form LII Annexure A", ToolVersion, IsSigned, ThumbPrint, SubjectName, SerialNo)
            End If
            If UCase(fiFile.Name) = "FORM52ANNEXUREB.XML" Then
                XMLDoc = New Xml.XmlDocument()
                XMLDoc.Load(fiFile.FullName)
                txtmsg1.Text = txtmsg1.Text & UploadXMLFiles(XMLDoc, Trim(txtURcpt.Text), Trim(txtUPwd.Text), "LOADFORM52XMLFILE", "Form52AnnexureB", "Form LII Annexure B", ToolVersion, IsSigned, ThumbPrint, SubjectName, SerialNo)
            End If
            If UCase(fiFile.Name) = "FORM52ANNEXUREC.XML" Then
                XMLDoc = New Xml.XmlDocument()
                XMLDoc.Load(fiFile.FullName)
                txtmsg1.Text = txtmsg1.Text & UploadXMLFiles(XMLDoc, Trim(txtURcpt.Text), Trim(txtUPwd.Text), "LOADFORM52XMLFILE", "Form52AnnexureC", "Form LII Annexure C", ToolVersion, IsSigned, ThumbPrint, SubjectName, SerialNo)
            End If
            If UCase(fiFile.Name) = "FORM52ANNEXURED.XML" Then
                XMLDoc = New Xml.XmlDocument()
                XMLDoc.Load(fiFile.FullName)
                txtmsg1.Text = txtmsg1.Text & UploadXMLFiles(XMLDoc, Trim(txtURcpt.Text), Trim(txtUPwd.Text), "LOADFORM52XMLFILE", "Form52AnnexureD", "Form LII Annexure D", ToolVersion, IsSigned, ThumbPrint, SubjectName, SerialNo)
            End If
            If UCase(fiFile.Name) = "FORM52ANNEXUREE.XML" Then
                XMLDoc = New Xml.XmlDocument()
                XMLDoc.Load(fiFile.FullName)
                txtmsg1.Text = txtmsg1.Text & UploadXMLFiles(XMLDoc, Trim(txtURcpt.Text), Trim(txtUPwd.Text), "LOADFORM52XMLFILE", "Form52AnnexureE", "Form LII Annexure E", ToolVersion, IsSigned, ThumbPrint, SubjectName, SerialNo)
            End If
            If UCase(fiFile.Name) = "FORM52COMMAGENT.XML" Then
                XMLDoc = New Xml.XmlDocument()
                XMLDoc.Load(fiFile.FullName)
                txtmsg1.Text = txtmsg1.Text & UploadXMLFiles(XMLDoc, Trim(txtURcpt.Text), Trim(txtUPwd.Text), "LOADFORM52XMLFILE", "Form52CommAgent", "Form LII Comm Agent", ToolVersion, IsSigned, ThumbPrint, SubjectName, SerialNo)
            End If
            If UCase(fiFile.Name) = "FORM52BRANCHDETAIL.XML" Then
                XMLDoc = New Xml.XmlDocument()
                XMLDoc.Load(fiFile.FullName)
                txtmsg1.Text = txtmsg1.Text & UploadXMLFiles(XMLDoc, Trim(txtURcpt.Text), Trim(txtUPwd.Text), "LOADFORM52XMLFILE", "Form52BranchDetail", "Form LII Branch Detail", ToolVersion, IsSigned, ThumbPrint, SubjectName, SerialNo)
            End If
        Next
        ' Reset at the end, so the next click starts from "False" whatever the last upload
        ' returned.
        lblIsValid.Text = "False"

    End Sub

    ''' <summary>
    ''' Sends one loaded XML document through FileUploadRef.New_UploadRemXmlFile_Form52 and returns
    ''' a line of text for the caller to append. The dealer TIN is read from the document itself,
    ''' and a hash key is built from it unless the lblIsValid flag and IsValid both say True. Any
    ''' exception, including one from a document without Record elements, is caught, and its message
    ''' is returned in place of the result line.
    ''' </summary>
    Public Function UploadXMLFiles(ByVal XMLDOC As Xml.XmlDocument, ByVal RcptNo As String, ByVal DealerPWD As String, ByVal TableName As String, ByVal ColumnName As String, ByVal SheetName As String, ByVal ToolVersion As String, ByVal IsDigitallySigned As Boolean, ByVal ThumbPrint As String, ByVal CN As String, ByVal SerialNo As String) As String

        Dim RetMsg As String = String.Empty
        Dim DealerTin As String = String.Empty
        Dim HashKey As String = ""
        Dim NewRetStr As String
        Dim SaltKey As String
        Try
            Dim xmlNode As XmlElement
            Dim xmlNodeList As XmlNodeList
            xmlNode = XMLDOC.DocumentElement
            ' GetElementsByTagName searches all descendants of the root element, not only its
            ' direct children.
            xmlNodeList = xmlNode.GetElementsByTagName("Record")

            ' A new salt is taken for each file and passed to the upload call next to the key, so
            ' the salt that went into the hash travels with it.
            SaltKey = RandomNumber(100000, 999999)

            If (lblIsValid.Text = "False") Or IsValid = False Then
                ' The TIN is the text of the first child node of the first Record. With no Record,
                ' xmlNodeList(0) gives Nothing, the next member access throws, and the Catch
                ' returns that message.
                DealerTin = xmlNodeList(0).ChildNodes(0).InnerText.Trim
                ' The key comes from two GetMD5Hash passes: the first over the password followed
                ' by the TIN, the second over that result in lower case followed by the salt. The
                ' final result is upper-cased. For example, password "pw", TIN "12345678901" and
                ' salt "123456" give UCase(GetMD5Hash(LCase(GetMD5Hash("pw12345678901")) &
                ' "123456")). IIf maps a Nothing password to "", so then the TIN alone goes into
                ' the first pass.
                HashKey = UCase(GetMD5Hash(LCase(GetMD5Hash(IIf(String.IsNullOrEmpty(DealerPWD), "", DealerPWD) & DealerTin)) & SaltKey))

                If GroupBoxFC.Visible = True Then
                    ' When GroupBoxFC is visible, the key is rebuilt from txtFCUP_UserId and
                    ' txtFCUP_Pwd in place of the dealer password and TIN, with the same salt.
                    ' DealerTin is still read above, so a document without Record fails in this
                    ' case too.
                    HashKey = UCase(GetMD5Hash(LCase(GetMD5Hash(txtFCUP_UserId.Text & txtFCUP_Pwd.Text)) & SaltKey))
                End If

            End If
            ' An empty key is sent as "-". CBool turns the flag's "True" or "False" text into the
            ' Boolean the upload call takes, so the label must hold one of those two strings when
            ' this line runs.
            NewRetStr = FileUploadRef.New_UploadRemXmlFile_Form52(XMLDOC, Trim(RcptNo), TableName, ColumnName, ToolVersion, IIf(String.IsNullOrEmpty(HashKey), "-", HashKey), SaltKey, CBool(lblIsValid.Text), IsDigitallySigned, ThumbPrint, CN, SerialNo)
            RetMsg = ">> " & SheetName & " : " & NewRetStr & vbCrLf

            ' The comparison ignores case. A success switches the flag to "True", so later files
            ' in Button4_Click's loop skip the hash when IsValid is also True.
            If UCase(NewRetStr) = "SUCCESS" Then
                lblIsValid.Text = "True"
            End If
        Catch ex As Exception
            ' This message has no ">> sheet :" prefix and no trailing line break, so in txtmsg1 it
            ' runs straight into the next file's line.
            RetMsg = ex.Message.ToString()
        End Try
        UploadXMLFiles = RetMsg

    End Function

    ''' <summary>
    ''' Lets the user pick the folder that Button4_Click scans for annexure XML files. Cancelling
    ''' leaves txtXMLFold unchanged.
    ''' </summary>
    Private Sub Button3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button3.Click
        FolderBrowserDialog1.RootFolder = System.Environment.SpecialFolder.Desktop
        If FolderBrowserDialog1.ShowDialog = Windows.Forms.DialogResult.OK Then
            txtXMLFold.Text = FolderBrowserDialog1.SelectedPath
        End If
    End Sub

    ''' <summary>
    ''' Lists the certificates in the current user's personal "My" store, opened read-only, for a
    ''' selection combo. Item 0 is the "Select" placeholder. Each later item shows the certificate's
    ''' simple subject name and carries "SerialNumber,Thumbprint" as its value, the exact form
    ''' Button4_Click compares against.
    ''' </summary>
    Public Function GetCertificateItems() As List(Of ListItem)
        Dim AllItems = New List(Of ListItem)()
        Dim csStore As New CAPICOM.Store()
        Dim SubjectName As String
        Dim ThumbPrint As String
        Dim SerialNo As String
        AllItems.Add(New ListItem(0, "Select"))
        csStore.Open(CAPICOM.CAPICOM_STORE_LOCATION.CAPICOM_CURRENT_USER_STORE, "My", CAPICOM.CAPICOM_STORE_OPEN_MODE.CAPICOM_STORE_OPEN_READ_ONLY)

        For Each cert As CAPICOM.Certificate In csStore.Certificates
            SubjectName = cert.GetInfo(CAPICOM.CAPICOM_CERT_INFO_TYPE.CAPICOM_CERT_INFO_SUBJECT_SIMPLE_NAME)
            ThumbPrint = cert.Thumbprint.ToString()
            SerialNo = cert.SerialNumber()
            AllItems.Add(New ListItem(SerialNo & "," & ThumbPrint, SubjectName))
        Next
        csStore.Close()
        GetCertificateItems = AllItems
    End Function
    ''' <summary>
    ''' Ties CMBNew_DigiSign's Enabled state to CheckBox1.
    ''' </summary>
    Private Sub CheckBox1_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CheckBox1.CheckedChanged
        If (CheckBox1.Checked = True) Then
            CMBNew_DigiSign.Enabled = True
        Else
            CMBNew_DigiSign.Enabled = False
        End If
    End Sub

    ''' <summary>
    ''' Ties CmbPendingDigiSign's Enabled state to CheckBox2, the same box Button4_Click reads to
    ''' decide whether the upload is signed.
    ''' </summary>
    Private Sub CheckBox2_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CheckBox2.CheckedChanged
        If (CheckBox2.Checked = True) Then
            CmbPendingDigiSign.Enabled = True

        Else
            CmbPendingDigiSign.Enabled = False
        End If

    End Sub
End Class
