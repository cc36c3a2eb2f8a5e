' Stand-in for the tax department's e-Return SOAP web service (UploadXMLFile_Form52.asmx), which
' can't be reached from here. A console program answering SOAP 1.1 document/literal requests in
' the namespace http://tempuri.org/ on 127.0.0.1, for the operations that ReturnForm52 calls.
' Registered dealers, FC users and the current tool version come from accounts.txt (read again on
' every call); receipts, uploaded sheets and registered certificates are kept in a folder.
' Any other request gets 200, so that with http_proxy pointing here the program's internet check
' passes.
'   mono EReturnService.exe <port> <store folder> [accounts file]
Imports System.IO
Imports System.Net
Imports System.Net.Sockets
Imports System.Security.Cryptography
Imports System.Text
Imports System.Threading
Imports System.Xml

Module Program

    Const Tns As String = "http://tempuri.org/"
    Const SoapNs As String = "http://schemas.xmlsoap.org/soap/envelope/"
    Dim Store As String
    Dim AccountsFile As String
    ReadOnly Gate As New Object

    Sub Main(ByVal args As String())
        Store = Path.GetFullPath(args(1))
        AccountsFile = If(args.Length > 2, args(2), Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "accounts.txt"))
        Directory.CreateDirectory(Store)
        Dim Listener As New TcpListener(IPAddress.Loopback, CInt(args(0)))
        Listener.Start()
        Console.WriteLine("EReturnService listening on http://127.0.0.1:" & args(0) & "/")
        Do
            Dim Client As TcpClient = Listener.AcceptTcpClient()
            ThreadPool.QueueUserWorkItem(Sub() Serve(Client))
        Loop
    End Sub

    Private Sub Serve(ByVal Client As TcpClient)
        Try
            Using Stream As NetworkStream = Client.GetStream()
                Dim Head As New StringBuilder
                Do Until Head.ToString().EndsWith(vbCrLf & vbCrLf)
                    Dim b As Integer = Stream.ReadByte()
                    If b < 0 Then Exit Sub
                    Head.Append(ChrW(b))
                Loop
                Dim Lines As String() = Head.ToString().Split(New String() {vbCrLf}, StringSplitOptions.RemoveEmptyEntries)
                Dim Headers As New Dictionary(Of String, String)(StringComparer.OrdinalIgnoreCase)
                For Each Line As String In Lines.Skip(1)
                    Dim i As Integer = Line.IndexOf(":"c)
                    If i > 0 Then Headers(Line.Substring(0, i).Trim()) = Line.Substring(i + 1).Trim()
                Next
                If Headers.ContainsKey("Expect") Then Send(Stream, "HTTP/1.1 100 Continue" & vbCrLf & vbCrLf, Nothing)
                ' The body is read only by Content-Length, so a chunked request, which an ASP.NET
                ' web service host accepts, gets an empty body here; LoadXml then fails and the
                ' client gets a 500 fault.
                Dim Body(If(Headers.ContainsKey("Content-Length"), CInt(Headers("Content-Length")), 0) - 1) As Byte
                Dim Read As Integer = 0
                While Read < Body.Length
                    Dim n As Integer = Stream.Read(Body, Read, Body.Length - Read)
                    If n <= 0 Then Exit While
                    Read += n
                End While
                Dim Status As String = "200 OK"
                Dim Answer As Byte() = Encoding.UTF8.GetBytes("OK")
                Dim ContentType As String = "text/plain"
                ' Only the Body element picks the operation and the SOAPAction value is never
                ' compared, whereas an ASP.NET web service dispatches on SOAPAction by default.
                If Lines(0).StartsWith("POST") AndAlso Headers.ContainsKey("SOAPAction") Then
                    ContentType = "text/xml; charset=utf-8"
                    Try
                        SyncLock Gate
                            Answer = Soap(Encoding.UTF8.GetString(Body))
                        End SyncLock
                    Catch ex As Exception
                        Status = "500 Internal Server Error"
                        Answer = Fault(ex.Message)
                    End Try
                End If
                ' Every answer closes the connection, unlike a keep-alive HTTP/1.1 host, so each
                ' SOAP call needs its own TCP connection.
                Send(Stream, "HTTP/1.1 " & Status & vbCrLf & "Content-Type: " & ContentType & vbCrLf & "Content-Length: " & Answer.Length & vbCrLf & "Connection: close" & vbCrLf & vbCrLf, Answer)
            End Using
        Catch ex As IOException
        Finally
            Client.Close()
        End Try
    End Sub

    Private Sub Send(ByVal Stream As Stream, ByVal Head As String, ByVal Body As Byte())
        Dim Bytes As Byte() = Encoding.ASCII.GetBytes(Head)
        Stream.Write(Bytes, 0, Bytes.Length)
        If Body IsNot Nothing Then Stream.Write(Body, 0, Body.Length)
        Stream.Flush()
    End Sub

    ''' <summary>Answers one SOAP request: the operation is the Body's element, its parameters its children.</summary>
    Private Function Soap(ByVal Request As String) As Byte()
        Dim Doc As New XmlDocument
        Doc.LoadXml(Request)
        Dim Operation As XmlElement = Doc.GetElementsByTagName("Body", SoapNs)(0).ChildNodes.OfType(Of XmlElement)().First()
        Dim P As New Dictionary(Of String, XmlElement)
        For Each Param As XmlElement In Operation.ChildNodes.OfType(Of XmlElement)()
            P(Param.LocalName) = Param
        Next
        Dim Arg = Function(Name As String) If(P.ContainsKey(Name), P(Name).InnerText, "")
        Dim Result As Object
        Select Case Operation.LocalName
            Case "IsUpdatedTool" : Result = (Arg("ToolID") = Account("TOOL").Keys.First())
            Case "IsRegistered" : Result = Account("D").ContainsKey(Arg("tinNumber"))
            Case "IsExistingReturnForm52" : Result = ExistingReturn(Arg("tinNumber"), Arg("Assessment_year"))
            Case "New_UploadEReturnFile_Form52" : Result = NewReturn(P("fileContents"), Arg("Key"), Arg("dealPassword"), Arg("PAN"), Arg("fldName"), Arg("IsDigitallySign") = "true", Arg("ThumbPrint"))
            Case "New_UploadRemXmlFile_Form52" : Result = UploadSheet(P("fileContents"), Arg("Receipt"), Arg("FieldStore"), Arg("PWD"), Arg("key"), Arg("Isvalidated") = "true")
            Case "FC_GetReceiptNumber_Form52" : Result = TemporaryReceipt(Arg("FCUserID"), Arg("FCPwd"), Arg("Key"), New Dictionary(Of String, String) From {{"TIN", Arg("tinNumber")}, {"Assessment Year", Arg("du_year")}, {"Period", Arg("taxPeriod")}, {"Month", Arg("du_month")}, {"Quarter", Arg("du_quarter")}, {"No. of Challans", Arg("NoOfchallan")}, {"Challan Amount", Arg("ChallanAmt")}, {"PAN", Arg("PanNo")}, {"Expected Date of Uploading", Arg("ExpectedDateOfUploading")}, {"Expected Records", Arg("ExpectedRecords")}, {"Digitised by FC", Arg("IsDigitisedByFC")}, {"FC User ID", Arg("FCUserID")}})
            Case "FC_TemporaryReceiptReport_Form52" : Result = TemporaryReceiptReport(Arg("ReceiptNo"), Arg("FCUserId"), Arg("FcPwd"), Arg("key"))
            Case "FC_AcknowledgementReport_Form52" : Result = AcknowledgementReport(Arg("Receipt_no"), Arg("FCUserId"), Arg("FcPwd"), Arg("key"))
            Case "RegDigitalSign" : Result = RegisterCertificate(Arg("tin_no"), Arg("EncryptedPass"), Arg("key"), Arg("CertName"), Arg("ThumbPrint"), Arg("SerialNumber"), Arg("ValidFromDate"), Arg("ValidToDate"))
            Case Else : Throw New InvalidOperationException("Unknown operation " & Operation.LocalName)
        End Select
        Dim Out As New MemoryStream
        Using W As XmlWriter = XmlWriter.Create(Out, New XmlWriterSettings With {.Encoding = New UTF8Encoding(False)})
            W.WriteStartElement("soap", "Envelope", SoapNs)
            W.WriteStartElement("soap", "Body", SoapNs)
            W.WriteStartElement(Operation.LocalName & "Response", Tns)
            W.WriteStartElement(Operation.LocalName & "Result", Tns)
            If TypeOf Result Is DataSet Then
                CType(Result, DataSet).WriteXmlSchema(W)
                CType(Result, DataSet).WriteXml(W, XmlWriteMode.DiffGram)
            ElseIf TypeOf Result Is Boolean Then
                W.WriteString(If(CBool(Result), "true", "false"))
            Else
                W.WriteString(CStr(Result))
            End If
            W.WriteEndDocument()
        End Using
        Return Out.ToArray()
    End Function

    Private Function Fault(ByVal Message As String) As Byte()
        Return Encoding.UTF8.GetBytes("<soap:Envelope xmlns:soap=""" & SoapNs & """><soap:Body><soap:Fault><faultcode>soap:Server</faultcode><faultstring>" & Global.System.Security.SecurityElement.Escape(Message) & "</faultstring></soap:Fault></soap:Body></soap:Envelope>")
    End Function

    ''' <summary>The accounts of one kind (TOOL, D or F) from accounts.txt: id to password.</summary>
    Private Function Account(ByVal Kind As String) As Dictionary(Of String, String)
        Dim Found As New Dictionary(Of String, String)
        For Each Line As String In File.ReadAllLines(AccountsFile)
            Dim Parts As String() = Line.Split(","c)
            If Not Line.StartsWith("#") AndAlso Parts(0).Trim() = Kind Then Found(Parts(1).Trim()) = If(Parts.Length > 2, Parts(2).Trim(), "")
        Next
        Return Found
    End Function

    ''' <summary>The program's GetMD5Hash: MD5 of the ANSI bytes, as upper-case hex.</summary>
    Private Function MD5Hex(ByVal Text As String) As String
        Using Provider As MD5 = MD5.Create()
            Return BitConverter.ToString(Provider.ComputeHash(Encoding.Default.GetBytes(Text))).Replace("-", String.Empty)
        End Using
    End Function

    ''' <summary>The program's password hash: of LCase(MD5(first &amp; second)) &amp; key, upper case.</summary>
    Private Function Hash(ByVal First As String, ByVal Second As String, ByVal Key As String) As String
        Return UCase(MD5Hex(LCase(MD5Hex(First & Second)) & Key))
    End Function

    Private Function DealerChecks(ByVal Tin As String, ByVal Hashed As String, ByVal Key As String) As Boolean
        Dim Dealers = Account("D")
        Return Dealers.ContainsKey(Tin) AndAlso Hashed = Hash(Dealers(Tin), Tin, Key)
    End Function

    ''' <summary>An FC user's report hash, as btnRptAck makes it: of password &amp; user ID.</summary>
    Private Function FCChecks(ByVal User As String, ByVal Hashed As String, ByVal Key As String) As Boolean
        Dim FC = Account("F")
        Return FC.ContainsKey(User) AndAlso Hashed = Hash(FC(User), User, Key)
    End Function

    ''' <summary>The TIN and year of a sheet's XML: the first two fields of its first Record.</summary>
    Private Function TinAndYear(ByVal FileContents As XmlElement) As String()
        Dim First As XmlElement = CType(FileContents.GetElementsByTagName("Record")(0), XmlElement)
        Dim Fields = First.ChildNodes.OfType(Of XmlElement)().ToList()
        Return {Fields(0).InnerText.Trim(), Fields(1).InnerText.Trim()}
    End Function

    Private Function ReceiptFolder(ByVal Receipt As String) As String
        Return Path.Combine(Store, Receipt)
    End Function

    ''' <summary>A receipt's details (tin, year, ...), or Nothing for an unknown one.</summary>
    Private Function Receipt(ByVal Number As String) As Dictionary(Of String, String)
        Dim Details As String = Path.Combine(ReceiptFolder(Number), "receipt.txt")
        If Number.Length <> 14 OrElse Not File.Exists(Details) Then Return Nothing
        Return File.ReadAllLines(Details).Select(Function(l) l.Split(New Char() {"="c}, 2)).ToDictionary(Function(kv) kv(0), Function(kv) kv(1))
    End Function

    Private Function IssueReceipt(ByVal Details As Dictionary(Of String, String)) As String
        Dim Number As String = "52" & Date.Now.ToString("yyMMdd") & (Directory.GetDirectories(Store).Length + 1).ToString("000000")
        Directory.CreateDirectory(ReceiptFolder(Number))
        Details("Receipt No") = Number
        Details("Issued On") = Date.Now.ToString("dd/MM/yyyy HH:mm")
        File.WriteAllLines(Path.Combine(ReceiptFolder(Number), "receipt.txt"), Details.Select(Function(kv) kv.Key & "=" & kv.Value))
        Return Number
    End Function

    Private Function Receipts() As IEnumerable(Of Dictionary(Of String, String))
        Return Directory.GetDirectories(Store).OrderBy(Function(d) d).Select(Function(d) Receipt(Path.GetFileName(d))).Where(Function(r) r IsNot Nothing)
    End Function

    Private Function ExistingReturn(ByVal Tin As String, ByVal Year As String) As String
        Dim Last = Receipts().LastOrDefault(Function(r) r("TIN") = Tin AndAlso r("Assessment Year") = Year)
        Return If(Last Is Nothing, "~False", Last("Receipt No") & "~True")
    End Function

    Private Function NewReturn(ByVal FileContents As XmlElement, ByVal Key As String, ByVal Hashed As String, ByVal Pan As String, ByVal Sheet As String, ByVal Signed As Boolean, ByVal Thumbprint As String) As String
        Dim Ids As String() = TinAndYear(FileContents)
        If Not Account("D").ContainsKey(Ids(0)) Then Return "TIN " & Ids(0) & " is not registered for e-Return Filing."
        If Not DealerChecks(Ids(0), Hashed, Key) Then Return "Invalid e-Return Password. Please enter the correct password."
        If Signed AndAlso Not Certificates().Any(Function(c) c(0) = Ids(0) AndAlso c(1) = Thumbprint) Then Return "Digital Certificate is not registered for TIN " & Ids(0) & "."
        Dim Number As String = IssueReceipt(New Dictionary(Of String, String) From {{"TIN", Ids(0)}, {"Assessment Year", Ids(1)}, {"PAN", Pan}})
        Keep(FileContents, Number, Sheet)
        Return Number
    End Function

    Private Function UploadSheet(ByVal FileContents As XmlElement, ByVal Number As String, ByVal Sheet As String, ByVal Hashed As String, ByVal Key As String, ByVal Validated As Boolean) As String
        Dim Details = Receipt(Number)
        If Details Is Nothing Then Return "Invalid Receipt Number " & Number & "."
        Dim Ids As String() = TinAndYear(FileContents)
        If Ids(0) <> Details("TIN") Then Return "TIN " & Ids(0) & " does not match Receipt Number " & Number & "."
        If Not Validated Then
            Dim FC = Account("F")
            If Not DealerChecks(Ids(0), Hashed, Key) AndAlso Not FC.Any(Function(u) Hashed = Hash(u.Key, u.Value, Key)) Then Return "Invalid Password."
        End If
        Keep(FileContents, Number, Sheet)
        Return "Success"
    End Function

    Private Sub Keep(ByVal FileContents As XmlElement, ByVal Number As String, ByVal Sheet As String)
        Dim Doc As New XmlDocument
        Doc.AppendChild(Doc.ImportNode(FileContents.ChildNodes.OfType(Of XmlElement)().First(), True))
        Doc.Save(Path.Combine(ReceiptFolder(Number), Path.GetFileName(Sheet) & ".xml"))
    End Sub

    ''' <summary>Issues an FC's temporary receipt for a TIN and period, or gives the one already kept for it.</summary>
    Private Function TemporaryReceipt(ByVal User As String, ByVal Hashed As String, ByVal Key As String, ByVal Details As Dictionary(Of String, String)) As String
        If Not FCChecks(User, Hashed, Key) Then Return "Invalid FC User ID or Password."
        If Details("TIN") = "" OrElse Details("Assessment Year") = "" Then Return "TIN and Assessment Year are required."
        Dim Kept = Receipts().FirstOrDefault(Function(r) r.ContainsKey("Period") AndAlso {"TIN", "Assessment Year", "Period", "Month", "Quarter"}.All(Function(k) r(k) = Details(k)))
        Return If(Kept IsNot Nothing, Kept("Receipt No"), IssueReceipt(Details))
    End Function

    Private Function Report(ByVal Rows As IEnumerable(Of Dictionary(Of String, String))) As DataSet
        Dim Answer As New DataSet
        Dim Data As DataTable = Answer.Tables.Add("Data")
        For Each Row In Rows
            For Each Name In Row.Keys.Where(Function(k) Not Data.Columns.Contains(k))
                Data.Columns.Add(Name)
            Next
            Dim Added As DataRow = Data.NewRow()
            For Each kv In Row
                Added(kv.Key) = kv.Value
            Next
            Data.Rows.Add(Added)
        Next
        Return Answer
    End Function

    ''' <summary>The details of a temporary receipt; without a "Data" table for a wrong FC user or receipt.</summary>
    Private Function TemporaryReceiptReport(ByVal Number As String, ByVal User As String, ByVal Hashed As String, ByVal Key As String) As DataSet
        Dim Details = Receipt(Number)
        If Not FCChecks(User, Hashed, Key) OrElse Details Is Nothing OrElse Not Details.ContainsKey("Period") Then Return New DataSet
        ' The receipt number and the FC user head the printed receipt already.
        Return Report({Details.Where(Function(kv) kv.Key <> "Receipt No" AndAlso kv.Key <> "FC User ID").ToDictionary(Function(kv) kv.Key, Function(kv) kv.Value)})
    End Function

    ''' <summary>What was uploaded on a receipt, a row a sheet; without a "Data" table for a wrong FC user or receipt.</summary>
    Private Function AcknowledgementReport(ByVal Number As String, ByVal User As String, ByVal Hashed As String, ByVal Key As String) As DataSet
        Dim Details = Receipt(Number)
        If Not FCChecks(User, Hashed, Key) OrElse Details Is Nothing Then Return New DataSet
        Return Report(Directory.GetFiles(ReceiptFolder(Number), "*.xml").OrderBy(Function(f) f).Select(Function(f) New Dictionary(Of String, String) From {
            {"TIN", Details("TIN")}, {"Assessment Year", Details("Assessment Year")}, {"Sheet", Path.GetFileNameWithoutExtension(f)},
            {"Records", CStr(XDocument.Load(f).Descendants("Record").Count())}, {"Uploaded On", File.GetLastWriteTime(f).ToString("dd/MM/yyyy HH:mm")}}))
    End Function

    Private Function Certificates() As IEnumerable(Of String())
        Dim Registered As String = Path.Combine(Store, "certificates.txt")
        Return If(File.Exists(Registered), File.ReadAllLines(Registered).Select(Function(l) l.Split("|"c)), Enumerable.Empty(Of String())())
    End Function

    Private Function RegisterCertificate(ByVal Tin As String, ByVal Hashed As String, ByVal Key As String, ByVal Name As String, ByVal Thumbprint As String, ByVal Serial As String, ByVal ValidFrom As String, ByVal ValidTo As String) As String
        If Not Account("D").ContainsKey(Tin) Then Return "TIN " & Tin & " is not registered for e-Return Filing."
        If Not DealerChecks(Tin, Hashed, Key) Then Return "Invalid e-Return Password. Please enter the correct password."
        If Thumbprint = "" Then Return "Invalid Digital Certificate."
        File.AppendAllLines(Path.Combine(Store, "certificates.txt"), {String.Join("|", Tin, Thumbprint, Serial, Name, ValidFrom, ValidTo)})
        Return "Digital Certificate " & Name & " has been registered for TIN " & Tin & "."
    End Function

End Module
