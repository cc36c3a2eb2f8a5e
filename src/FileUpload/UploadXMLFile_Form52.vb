Option Strict Off
Option Explicit On

Imports System
Imports System.ComponentModel
Imports System.Data
Imports System.Diagnostics
Imports System.Web.Services
Imports System.Web.Services.Protocols
Imports System.Xml.Serialization

Namespace FileUpload
    
    ''' <summary>
    ''' SOAP client for the UploadXMLFile_Form52Soap binding. DebuggerStepThrough makes the debugger
    ''' step over its members. DesignerCategory("code") makes Visual Studio open the file in the
    ''' code editor rather than a designer.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.9221.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Web.Services.WebServiceBindingAttribute(Name:="UploadXMLFile_Form52Soap", [Namespace]:="http://tempuri.org/")>  _
    Public Class UploadXMLFile_Form52
        Inherits System.Web.Services.Protocols.SoapHttpClientProtocol
        
        ''' <summary>
        ''' One cached completion callback per operation, each filled in lazily by that operation's
        ''' Async method.
        ''' </summary>
        Private IsRegisteredOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' Like the field above it, this starts as Nothing and is set by the userState overload of
        ''' RegDigitalSignAsync on its first call. Nothing in the class clears it again, so one
        ''' delegate serves every later call on this proxy.
        ''' </summary>
        Private RegDigitalSignOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' Its callback, OnUpdateDigitalIDOperationCompleted, is the only completion method here
        ''' that builds plain AsyncCompletedEventArgs instead of a class with a Result property,
        ''' because UpdateDigitalID returns nothing.
        ''' </summary>
        Private UpdateDigitalIDOperationCompleted As System.Threading.SendOrPostCallback
        
        Private IsUpdatedToolOperationCompleted As System.Threading.SendOrPostCallback
        
        Private IsExistingReturnForm52OperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' Each upload operation keeps its own callback field and event. A pending
        ''' New_UploadEReturnFile_Form52 call and a pending New_UploadRemXmlFile_Form52 call
        ''' therefore report through different events, even when both run at once.
        ''' </summary>
        Private New_UploadEReturnFile_Form52OperationCompleted As System.Threading.SendOrPostCallback
        
        Private New_UploadRemXmlFile_Form52OperationCompleted As System.Threading.SendOrPostCallback
        
        Private FC_TemporaryReceiptReport_Form52OperationCompleted As System.Threading.SendOrPostCallback
        
        Private ifFCReceiptExist_Form52OperationCompleted As System.Threading.SendOrPostCallback
        
        Private FC_New_UploadRemXmlFile_Form52OperationCompleted As System.Threading.SendOrPostCallback
        
        Private FC_ZeroReturnOperationCompleted As System.Threading.SendOrPostCallback
        
        Private FC_GetReceiptNumber_Form52OperationCompleted As System.Threading.SendOrPostCallback
        
        Private FC_AcknowledgementReport_Form52OperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' Each of the fourteen callback fields is read and written only inside its own operation's
        ''' userState overload. Adding an operation means adding a field, an event, a blocking
        ''' method, two Async overloads and a completion method, plus an args class and a delegate
        ''' if the operation returns a value.
        ''' </summary>
        Private is_ValidReceiptOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' True once a caller set UseDefaultCredentials or the proxy started on a non-local
        ''' address. While it is False, moving Url off localhost switches default credentials off.
        ''' </summary>
        Private useDefaultCredentialsSetExplicitly As Boolean
        
        ''' <summary>
        ''' Url is assigned before the test below, so the test reads the configured address. A
        ''' configured value that is not an absolute URI stops construction at that test, and no
        ''' proxy is returned.
        ''' </summary>
        Public Sub New()
            MyBase.New
            ' The address comes from the application settings entry of this name. At this point
            ' MyBase.Url is still unset, so the Url setter's first test is False and the
            ' credentials are not touched.
            Me.Url = My.MySettings.Default.ReturnForm24_FileUpload_UploadXMLFile_Form52
            ' Only a localhost address on port 1024 or above gets default credentials here. The
            ' flag stays False so that a later move to a non-local Url can withdraw them.
            If (Me.IsLocalFileSystemWebService(Me.Url) = true) Then
                ' Writing through the shadowing property sets the flag to True as a side effect,
                ' which is why the next line resets it to False at once.
                Me.UseDefaultCredentials = true
                Me.useDefaultCredentialsSetExplicitly = false
            Else
                ' For any other start address the flag is True. Changing Url later then never
                ' alters UseDefaultCredentials, which keeps the base class value unless a caller
                ' sets it.
                Me.useDefaultCredentialsSetExplicitly = true
            End If
        End Sub
        
        ''' <summary>
        ''' This is Shadows, not Overrides, so the credential bookkeeping runs only when the
        ''' property is reached through a reference typed as UploadXMLFile_Form52. Code that holds
        ''' the proxy as SoapHttpClientProtocol sets the base property and skips this logic.
        ''' </summary>
        Public Shadows Property Url() As String
            Get
                ' Both the getter and the base property read the same stored value, so a caller
                ' gets the same address whichever type it uses. Only writes behave differently.
                Return MyBase.Url
            End Get
            Set
                ' The tests read the old address, so they must run before the assignment below.
                ' Take a base Url on localhost port 8080 with the flag False, and a new value on
                ' another host. The three tests give True, True and True, so default credentials
                ' go off. If the new value is localhost on port 9000, the third test fails and the
                ' credentials stay as they are. If the base Url is Nothing, the first test is
                ' False and AndAlso stops there, so the new value is never parsed in this setter.
                If (((Me.IsLocalFileSystemWebService(MyBase.Url) = true)  _
                            AndAlso (Me.useDefaultCredentialsSetExplicitly = false))  _
                            AndAlso (Me.IsLocalFileSystemWebService(value) = false)) Then
                    ' This writes the base property directly so useDefaultCredentialsSetExplicitly
                    ' stays False. Going through Me.UseDefaultCredentials would mark the setting
                    ' as explicit, and later address changes would then leave it alone.
                    MyBase.UseDefaultCredentials = false
                End If
                ' MyBase.Url is the address that every later Invoke and InvokeAsync posts to. A
                ' change here affects only calls started after it.
                MyBase.Url = value
            End Set
        End Property
        
        ''' <summary>
        ''' This is Shadows like Url, so only calls through this class's type record that the value
        ''' was chosen explicitly.
        ''' </summary>
        Public Shadows Property UseDefaultCredentials() As Boolean
            Get
                ' Reads go straight to the base value. Only the setter records that a caller made
                ' a choice.
                Return MyBase.UseDefaultCredentials
            End Get
            Set
                MyBase.UseDefaultCredentials = value
                ' After a caller sets this, the Url setter never turns default credentials off
                ' again, even when the address moves away from localhost.
                Me.useDefaultCredentialsSetExplicitly = true
            End Set
        End Property
        
        ''' <summary>
        ''' Each event fires once per Async call, and only if a handler is attached when the call
        ''' completes.
        ''' </summary>
        Public Event IsRegisteredCompleted As IsRegisteredCompletedEventHandler
        
        Public Event RegDigitalSignCompleted As RegDigitalSignCompletedEventHandler
        
        ''' <summary>
        ''' Handlers of this event get AsyncCompletedEventArgs, which has no Result. A call
        ''' succeeded when Error is Nothing and Cancelled is False.
        ''' </summary>
        Public Event UpdateDigitalIDCompleted As UpdateDigitalIDCompletedEventHandler
        
        Public Event IsUpdatedToolCompleted As IsUpdatedToolCompletedEventHandler
        
        Public Event IsExistingReturnForm52Completed As IsExistingReturnForm52CompletedEventHandler
        
        Public Event New_UploadEReturnFile_Form52Completed As New_UploadEReturnFile_Form52CompletedEventHandler
        
        Public Event New_UploadRemXmlFile_Form52Completed As New_UploadRemXmlFile_Form52CompletedEventHandler
        
        ''' <summary>
        ''' This event and FC_AcknowledgementReport_Form52Completed are the two whose Result is a
        ''' DataSet. Every other event with a Result carries a String or a Boolean.
        ''' </summary>
        Public Event FC_TemporaryReceiptReport_Form52Completed As FC_TemporaryReceiptReport_Form52CompletedEventHandler
        
        Public Event ifFCReceiptExist_Form52Completed As ifFCReceiptExist_Form52CompletedEventHandler
        
        Public Event FC_New_UploadRemXmlFile_Form52Completed As FC_New_UploadRemXmlFile_Form52CompletedEventHandler
        
        Public Event FC_ZeroReturnCompleted As FC_ZeroReturnCompletedEventHandler
        
        Public Event FC_GetReceiptNumber_Form52Completed As FC_GetReceiptNumber_Form52CompletedEventHandler
        
        Public Event FC_AcknowledgementReport_Form52Completed As FC_AcknowledgementReport_Form52CompletedEventHandler
        
        Public Event is_ValidReceiptCompleted As is_ValidReceiptCompletedEventHandler
        
        ''' <summary>
        ''' Document/literal wrapped means the request element is IsRegistered in the tempuri.org
        ''' namespace, and each child element is named after a parameter. Renaming tinNumber here
        ''' changes what the server receives. The first argument is also the SOAPAction header value
        ''' and must match the server.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/IsRegistered", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function IsRegistered(ByVal tinNumber As String) As Boolean
            ' Invoke blocks until the response arrives or Timeout elapses, which is 100 seconds
            ' unless changed. Called on the UI thread, it freezes the form for that time. A SOAP
            ' fault is thrown as SoapException and a transport failure as WebException. The values
            ' must stay in the order of the method's parameters, because they are matched by
            ' position.
            Dim results() As Object = Me.Invoke("IsRegistered", New Object() {tinNumber})
            ' Element 0 is the return value. If it were Nothing, CType under Option Strict Off
            ' would give False rather than throw.
            Return CType(results(0),Boolean)
        End Function
        
        ''' <summary>
        ''' With Nothing as userState, the Completed event cannot tell this call apart from others
        ''' started the same way.
        ''' </summary>
        Public Overloads Sub IsRegisteredAsync(ByVal tinNumber As String)
            ' This overload only adds a Nothing userState. Every Async pair in the class has this
            ' same shape, so changing one operation's parameters means editing both of its
            ' overloads.
            Me.IsRegisteredAsync(tinNumber, Nothing)
        End Sub
        
        Public Overloads Sub IsRegisteredAsync(ByVal tinNumber As String, ByVal userState As Object)
            ' The callback delegate is created on first use and kept in the field, so every later
            ' call reuses the same instance.
            If (Me.IsRegisteredOperationCompleted Is Nothing) Then
                ' AddressOf binds to this instance, so the completion raises the event on the
                ' proxy that started the call and never on another proxy of the same type.
                Me.IsRegisteredOperationCompleted = AddressOf Me.OnIsRegisteredOperationCompleted
            End If
            ' InvokeAsync returns at once. A userState that is not Nothing must be unique among
            ' calls still pending on this proxy, or the base class throws ArgumentException. Use a
            ' distinct object per call to run several at once and to cancel one through
            ' CancelAsync. Completion is posted through the synchronization context captured here,
            ' so a call started on the Windows Forms UI thread raises its event on that thread.
            Me.InvokeAsync("IsRegistered", New Object() {tinNumber}, Me.IsRegisteredOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' arg is typed Object because SendOrPostCallback fixes that signature. The cast below is
        ''' what makes its Results, Error, Cancelled and UserState readable.
        ''' </summary>
        Private Sub OnIsRegisteredOperationCompleted(ByVal arg As Object)
            ' IsRegisteredCompletedEvent is the hidden backing field VB creates for the event.
            ' With no handler attached, the outcome of the call is dropped without notice,
            ' including any error.
            If (Not (Me.IsRegisteredCompletedEvent) Is Nothing) Then
                ' arg is the InvokeCompletedEventArgs the base class builds for this call. Its
                ' Results is Nothing when Error is set, so handlers must check Error and Cancelled
                ' before reading the result.
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' The four values pass through unchanged. On the new args, reading Result throws
                ' instead of returning a value whenever Error is set or Cancelled is True.
                RaiseEvent IsRegisteredCompleted(Me, New IsRegisteredCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Each of the eleven parameter names below becomes a child element name in the request.
        ''' That makes tin_no, EncryptedPass and the rest, with their exact casing, part of what the
        ''' server must accept.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/RegDigitalSign", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function RegDigitalSign(ByVal tin_no As String, ByVal EncryptedPass As String, ByVal key As String, ByVal CertName As String, ByVal ThumbPrint As String, ByVal Issuer As String, ByVal SerialNumber As String, ByVal ValidFromDate As String, ByVal ValidToDate As String, ByVal PublicKey As String, ByVal SignAlgo As String) As String
            ' The array holds all eleven strings in signature order. Swapping two of them, such as
            ' ValidFromDate and ValidToDate, still compiles and is sent, and only the server can
            ' notice.
            Dim results() As Object = Me.Invoke("RegDigitalSign", New Object() {tin_no, EncryptedPass, key, CertName, ThumbPrint, Issuer, SerialNumber, ValidFromDate, ValidToDate, PublicKey, SignAlgo})
            ' A Nothing in element 0 converts to Nothing, not to an empty string, so callers that
            ' compare the result need to allow for Nothing.
            Return CType(results(0),String)
        End Function
        
        Public Overloads Sub RegDigitalSignAsync(ByVal tin_no As String, ByVal EncryptedPass As String, ByVal key As String, ByVal CertName As String, ByVal ThumbPrint As String, ByVal Issuer As String, ByVal SerialNumber As String, ByVal ValidFromDate As String, ByVal ValidToDate As String, ByVal PublicKey As String, ByVal SignAlgo As String)
            Me.RegDigitalSignAsync(tin_no, EncryptedPass, key, CertName, ThumbPrint, Issuer, SerialNumber, ValidFromDate, ValidToDate, PublicKey, SignAlgo, Nothing)
        End Sub
        
        ''' <summary>
        ''' The Object array in this overload must match the one in RegDigitalSign in content and
        ''' order. The two are written out separately and nothing ties them together.
        ''' </summary>
        Public Overloads Sub RegDigitalSignAsync(ByVal tin_no As String, ByVal EncryptedPass As String, ByVal key As String, ByVal CertName As String, ByVal ThumbPrint As String, ByVal Issuer As String, ByVal SerialNumber As String, ByVal ValidFromDate As String, ByVal ValidToDate As String, ByVal PublicKey As String, ByVal SignAlgo As String, ByVal userState As Object)
            If (Me.RegDigitalSignOperationCompleted Is Nothing) Then
                Me.RegDigitalSignOperationCompleted = AddressOf Me.OnRegDigitalSignOperationCompleted
            End If
            Me.InvokeAsync("RegDigitalSign", New Object() {tin_no, EncryptedPass, key, CertName, ThumbPrint, Issuer, SerialNumber, ValidFromDate, ValidToDate, PublicKey, SignAlgo}, Me.RegDigitalSignOperationCompleted, userState)
        End Sub
        
        Private Sub OnRegDigitalSignOperationCompleted(ByVal arg As Object)
            ' The handler test happens at completion, not at start. A handler attached after
            ' RegDigitalSignAsync returned but before the response arrived still receives the
            ' event.
            If (Not (Me.RegDigitalSignCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent RegDigitalSignCompleted(Me, New RegDigitalSignCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' The operation has no return element, so the method is a Sub. The six strings go out in
        ''' the order Receipt, tabName, ThumbPrint, CertName, SerialNo, TINNumber.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/UpdateDigitalID", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Sub UpdateDigitalID(ByVal Receipt As String, ByVal tabName As String, ByVal ThumbPrint As String, ByVal CertName As String, ByVal SerialNo As String, ByVal TINNumber As String)
            ' No result is read back. Only an exception tells the caller that the update did not
            ' go through.
            Me.Invoke("UpdateDigitalID", New Object() {Receipt, tabName, ThumbPrint, CertName, SerialNo, TINNumber})
        End Sub
        
        Public Overloads Sub UpdateDigitalIDAsync(ByVal Receipt As String, ByVal tabName As String, ByVal ThumbPrint As String, ByVal CertName As String, ByVal SerialNo As String, ByVal TINNumber As String)
            Me.UpdateDigitalIDAsync(Receipt, tabName, ThumbPrint, CertName, SerialNo, TINNumber, Nothing)
        End Sub
        
        ''' <summary>
        ''' As with the blocking form, nothing comes back but status. The Completed event is the
        ''' only place where an error from this call can be seen.
        ''' </summary>
        Public Overloads Sub UpdateDigitalIDAsync(ByVal Receipt As String, ByVal tabName As String, ByVal ThumbPrint As String, ByVal CertName As String, ByVal SerialNo As String, ByVal TINNumber As String, ByVal userState As Object)
            If (Me.UpdateDigitalIDOperationCompleted Is Nothing) Then
                Me.UpdateDigitalIDOperationCompleted = AddressOf Me.OnUpdateDigitalIDOperationCompleted
            End If
            Me.InvokeAsync("UpdateDigitalID", New Object() {Receipt, tabName, ThumbPrint, CertName, SerialNo, TINNumber}, Me.UpdateDigitalIDOperationCompleted, userState)
        End Sub
        
        Private Sub OnUpdateDigitalIDOperationCompleted(ByVal arg As Object)
            ' Without a handler, a failed UpdateDigitalIDAsync call leaves no trace at all,
            ' because there is not even a result to inspect.
            If (Not (Me.UpdateDigitalIDCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' This operation returns nothing, so the event carries plain
                ' AsyncCompletedEventArgs with only Error, Cancelled and UserState.
                RaiseEvent UpdateDigitalIDCompleted(Me, New System.ComponentModel.AsyncCompletedEventArgs(invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Two strings go out, TableName then ToolID. The Boolean answer is read from element 0 in
        ''' the same way as in IsRegistered.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/IsUpdatedTool", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function IsUpdatedTool(ByVal TableName As String, ByVal ToolID As String) As Boolean
            Dim results() As Object = Me.Invoke("IsUpdatedTool", New Object() {TableName, ToolID})
            Return CType(results(0),Boolean)
        End Function
        
        Public Overloads Sub IsUpdatedToolAsync(ByVal TableName As String, ByVal ToolID As String)
            Me.IsUpdatedToolAsync(TableName, ToolID, Nothing)
        End Sub
        
        Public Overloads Sub IsUpdatedToolAsync(ByVal TableName As String, ByVal ToolID As String, ByVal userState As Object)
            If (Me.IsUpdatedToolOperationCompleted Is Nothing) Then
                Me.IsUpdatedToolOperationCompleted = AddressOf Me.OnIsUpdatedToolOperationCompleted
            End If
            Me.InvokeAsync("IsUpdatedTool", New Object() {TableName, ToolID}, Me.IsUpdatedToolOperationCompleted, userState)
        End Sub
        
        Private Sub OnIsUpdatedToolOperationCompleted(ByVal arg As Object)
            If (Not (Me.IsUpdatedToolCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent IsUpdatedToolCompleted(Me, New IsUpdatedToolCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Unlike IsRegistered, this check returns a String, so callers compare its text. Which
        ''' values it can take is decided by the server.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/IsExistingReturnForm52", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function IsExistingReturnForm52(ByVal tinNumber As String, ByVal Assessment_year As String, ByVal FormName As String) As String
            ' Three values go out in order: tinNumber, Assessment_year and FormName. The second
            ' element is named Assessment_year exactly, underscore included.
            Dim results() As Object = Me.Invoke("IsExistingReturnForm52", New Object() {tinNumber, Assessment_year, FormName})
            Return CType(results(0),String)
        End Function
        
        Public Overloads Sub IsExistingReturnForm52Async(ByVal tinNumber As String, ByVal Assessment_year As String, ByVal FormName As String)
            Me.IsExistingReturnForm52Async(tinNumber, Assessment_year, FormName, Nothing)
        End Sub
        
        Public Overloads Sub IsExistingReturnForm52Async(ByVal tinNumber As String, ByVal Assessment_year As String, ByVal FormName As String, ByVal userState As Object)
            If (Me.IsExistingReturnForm52OperationCompleted Is Nothing) Then
                Me.IsExistingReturnForm52OperationCompleted = AddressOf Me.OnIsExistingReturnForm52OperationCompleted
            End If
            Me.InvokeAsync("IsExistingReturnForm52", New Object() {tinNumber, Assessment_year, FormName}, Me.IsExistingReturnForm52OperationCompleted, userState)
        End Sub
        
        Private Sub OnIsExistingReturnForm52OperationCompleted(ByVal arg As Object)
            If (Not (Me.IsExistingReturnForm52CompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent IsExistingReturnForm52Completed(Me, New IsExistingReturnForm52CompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' fileContents is written into the request body as an XML element, not as escaped text.
        ''' The Boolean IsDigitallySign is serialized as true or false. Every other value is sent as
        ''' element text exactly as given, and the string returned is whatever the server sends
        ''' back. Large files are still bound by Timeout.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/New_UploadEReturnFile_Form52", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function New_UploadEReturnFile_Form52(ByVal fileContents As System.Xml.XmlNode, ByVal Key As String, ByVal dealPassword As String, ByVal ToolID As String, ByVal PAN As String, ByVal tabName As String, ByVal fldName As String, ByVal IsDigitallySign As Boolean, ByVal ThumbPrint As String, ByVal CertName As String, ByVal SerialNo As String) As String
            ' IsDigitallySign is eighth, between fldName and ThumbPrint, and is boxed into the
            ' Object array. Its position, like that of the XmlNode in first place, must match the
            ' signature.
            Dim results() As Object = Me.Invoke("New_UploadEReturnFile_Form52", New Object() {fileContents, Key, dealPassword, ToolID, PAN, tabName, fldName, IsDigitallySign, ThumbPrint, CertName, SerialNo})
            Return CType(results(0),String)
        End Function
        
        ''' <summary>
        ''' This form suits one upload at a time. To run several uploads at once, use the overload
        ''' below with a distinct userState for each.
        ''' </summary>
        Public Overloads Sub New_UploadEReturnFile_Form52Async(ByVal fileContents As System.Xml.XmlNode, ByVal Key As String, ByVal dealPassword As String, ByVal ToolID As String, ByVal PAN As String, ByVal tabName As String, ByVal fldName As String, ByVal IsDigitallySign As Boolean, ByVal ThumbPrint As String, ByVal CertName As String, ByVal SerialNo As String)
            Me.New_UploadEReturnFile_Form52Async(fileContents, Key, dealPassword, ToolID, PAN, tabName, fldName, IsDigitallySign, ThumbPrint, CertName, SerialNo, Nothing)
        End Sub
        
        Public Overloads Sub New_UploadEReturnFile_Form52Async(ByVal fileContents As System.Xml.XmlNode, ByVal Key As String, ByVal dealPassword As String, ByVal ToolID As String, ByVal PAN As String, ByVal tabName As String, ByVal fldName As String, ByVal IsDigitallySign As Boolean, ByVal ThumbPrint As String, ByVal CertName As String, ByVal SerialNo As String, ByVal userState As Object)
            If (Me.New_UploadEReturnFile_Form52OperationCompleted Is Nothing) Then
                Me.New_UploadEReturnFile_Form52OperationCompleted = AddressOf Me.OnNew_UploadEReturnFile_Form52OperationCompleted
            End If
            Me.InvokeAsync("New_UploadEReturnFile_Form52", New Object() {fileContents, Key, dealPassword, ToolID, PAN, tabName, fldName, IsDigitallySign, ThumbPrint, CertName, SerialNo}, Me.New_UploadEReturnFile_Form52OperationCompleted, userState)
        End Sub
        
        Private Sub OnNew_UploadEReturnFile_Form52OperationCompleted(ByVal arg As Object)
            If (Not (Me.New_UploadEReturnFile_Form52CompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent New_UploadEReturnFile_Form52Completed(Me, New New_UploadEReturnFile_Form52CompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' The twelve values must keep this order in both Invoke arrays and in both Async
        ''' overloads, because they are matched to parameters by position.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/New_UploadRemXmlFile_Form52", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function New_UploadRemXmlFile_Form52(ByVal fileContents As System.Xml.XmlNode, ByVal Receipt As String, ByVal tabName As String, ByVal FieldStore As String, ByVal ToolID As String, ByVal PWD As String, ByVal key As String, ByVal Isvalidated As Boolean, ByVal IsDigitallySign As Boolean, ByVal ThumbPrint As String, ByVal CertName As String, ByVal SerialNo As String) As String
            ' Twelve values, with the two Booleans Isvalidated and IsDigitallySign next to each
            ' other in eighth and ninth place. Swapping them compiles and sends both flags
            ' reversed, with no warning.
            Dim results() As Object = Me.Invoke("New_UploadRemXmlFile_Form52", New Object() {fileContents, Receipt, tabName, FieldStore, ToolID, PWD, key, Isvalidated, IsDigitallySign, ThumbPrint, CertName, SerialNo})
            Return CType(results(0),String)
        End Function
        
        Public Overloads Sub New_UploadRemXmlFile_Form52Async(ByVal fileContents As System.Xml.XmlNode, ByVal Receipt As String, ByVal tabName As String, ByVal FieldStore As String, ByVal ToolID As String, ByVal PWD As String, ByVal key As String, ByVal Isvalidated As Boolean, ByVal IsDigitallySign As Boolean, ByVal ThumbPrint As String, ByVal CertName As String, ByVal SerialNo As String)
            Me.New_UploadRemXmlFile_Form52Async(fileContents, Receipt, tabName, FieldStore, ToolID, PWD, key, Isvalidated, IsDigitallySign, ThumbPrint, CertName, SerialNo, Nothing)
        End Sub
        
        ''' <summary>
        ''' Every parameter name and position matches the blocking form.
        ''' FC_New_UploadRemXmlFile_Form52Async has the same list except for the extra FcUserName.
        ''' </summary>
        Public Overloads Sub New_UploadRemXmlFile_Form52Async(ByVal fileContents As System.Xml.XmlNode, ByVal Receipt As String, ByVal tabName As String, ByVal FieldStore As String, ByVal ToolID As String, ByVal PWD As String, ByVal key As String, ByVal Isvalidated As Boolean, ByVal IsDigitallySign As Boolean, ByVal ThumbPrint As String, ByVal CertName As String, ByVal SerialNo As String, ByVal userState As Object)
            If (Me.New_UploadRemXmlFile_Form52OperationCompleted Is Nothing) Then
                Me.New_UploadRemXmlFile_Form52OperationCompleted = AddressOf Me.OnNew_UploadRemXmlFile_Form52OperationCompleted
            End If
            Me.InvokeAsync("New_UploadRemXmlFile_Form52", New Object() {fileContents, Receipt, tabName, FieldStore, ToolID, PWD, key, Isvalidated, IsDigitallySign, ThumbPrint, CertName, SerialNo}, Me.New_UploadRemXmlFile_Form52OperationCompleted, userState)
        End Sub
        
        Private Sub OnNew_UploadRemXmlFile_Form52OperationCompleted(ByVal arg As Object)
            If (Not (Me.New_UploadRemXmlFile_Form52CompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent New_UploadRemXmlFile_Form52Completed(Me, New New_UploadRemXmlFile_Form52CompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Returns a DataSet built from the response, as FC_AcknowledgementReport_Form52 does. The
        ''' blocking form holds the calling thread until the whole report has arrived.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/FC_TemporaryReceiptReport_Form52", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function FC_TemporaryReceiptReport_Form52(ByVal ReceiptNo As String, ByVal FCUserId As String, ByVal FcPwd As String, ByVal key As String) As System.Data.DataSet
            ' Four strings go out: ReceiptNo, FCUserId, FcPwd and key. The serializer builds the
            ' DataSet from the response, and CType only casts the object it produced.
            Dim results() As Object = Me.Invoke("FC_TemporaryReceiptReport_Form52", New Object() {ReceiptNo, FCUserId, FcPwd, key})
            ' If element 0 is Nothing, the caller gets Nothing rather than an empty DataSet, so
            ' test for Nothing before reading its tables.
            Return CType(results(0),System.Data.DataSet)
        End Function
        
        Public Overloads Sub FC_TemporaryReceiptReport_Form52Async(ByVal ReceiptNo As String, ByVal FCUserId As String, ByVal FcPwd As String, ByVal key As String)
            Me.FC_TemporaryReceiptReport_Form52Async(ReceiptNo, FCUserId, FcPwd, key, Nothing)
        End Sub
        
        Public Overloads Sub FC_TemporaryReceiptReport_Form52Async(ByVal ReceiptNo As String, ByVal FCUserId As String, ByVal FcPwd As String, ByVal key As String, ByVal userState As Object)
            If (Me.FC_TemporaryReceiptReport_Form52OperationCompleted Is Nothing) Then
                Me.FC_TemporaryReceiptReport_Form52OperationCompleted = AddressOf Me.OnFC_TemporaryReceiptReport_Form52OperationCompleted
            End If
            Me.InvokeAsync("FC_TemporaryReceiptReport_Form52", New Object() {ReceiptNo, FCUserId, FcPwd, key}, Me.FC_TemporaryReceiptReport_Form52OperationCompleted, userState)
        End Sub
        
        Private Sub OnFC_TemporaryReceiptReport_Form52OperationCompleted(ByVal arg As Object)
            If (Not (Me.FC_TemporaryReceiptReport_Form52CompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' The DataSet stays inside the args until a handler reads Result. The args keep a
                ' reference to the results array for as long as the handler holds them.
                RaiseEvent FC_TemporaryReceiptReport_Form52Completed(Me, New FC_TemporaryReceiptReport_Form52CompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/ifFCReceiptExist_Form52", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function ifFCReceiptExist_Form52(ByVal TempRcNo As String, ByVal FCID As String) As String
            ' The answer is a String, not a Boolean, so callers compare its text. Only TempRcNo
            ' and FCID are sent.
            Dim results() As Object = Me.Invoke("ifFCReceiptExist_Form52", New Object() {TempRcNo, FCID})
            Return CType(results(0),String)
        End Function
        
        Public Overloads Sub ifFCReceiptExist_Form52Async(ByVal TempRcNo As String, ByVal FCID As String)
            Me.ifFCReceiptExist_Form52Async(TempRcNo, FCID, Nothing)
        End Sub
        
        Public Overloads Sub ifFCReceiptExist_Form52Async(ByVal TempRcNo As String, ByVal FCID As String, ByVal userState As Object)
            If (Me.ifFCReceiptExist_Form52OperationCompleted Is Nothing) Then
                Me.ifFCReceiptExist_Form52OperationCompleted = AddressOf Me.OnifFCReceiptExist_Form52OperationCompleted
            End If
            Me.InvokeAsync("ifFCReceiptExist_Form52", New Object() {TempRcNo, FCID}, Me.ifFCReceiptExist_Form52OperationCompleted, userState)
        End Sub
        
        Private Sub OnifFCReceiptExist_Form52OperationCompleted(ByVal arg As Object)
            If (Not (Me.ifFCReceiptExist_Form52CompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent ifFCReceiptExist_Form52Completed(Me, New ifFCReceiptExist_Form52CompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' This has the same list as New_UploadRemXmlFile_Form52 with FcUserName inserted second.
        ''' Callers that switch between the two must shift every later argument.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/FC_New_UploadRemXmlFile_Form52", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function FC_New_UploadRemXmlFile_Form52(ByVal fileContents As System.Xml.XmlNode, ByVal FcUserName As String, ByVal Receipt As String, ByVal tabName As String, ByVal FieldStore As String, ByVal ToolID As String, ByVal PWD As String, ByVal key As String, ByVal Isvalidated As Boolean, ByVal IsDigitallySign As Boolean, ByVal ThumbPrint As String, ByVal CertName As String, ByVal SerialNo As String) As String
            ' Thirteen values go out. Compared with New_UploadRemXmlFile_Form52, every item after
            ' fileContents moves down one place, so here Isvalidated is ninth and IsDigitallySign
            ' tenth.
            Dim results() As Object = Me.Invoke("FC_New_UploadRemXmlFile_Form52", New Object() {fileContents, FcUserName, Receipt, tabName, FieldStore, ToolID, PWD, key, Isvalidated, IsDigitallySign, ThumbPrint, CertName, SerialNo})
            Return CType(results(0),String)
        End Function
        
        Public Overloads Sub FC_New_UploadRemXmlFile_Form52Async(ByVal fileContents As System.Xml.XmlNode, ByVal FcUserName As String, ByVal Receipt As String, ByVal tabName As String, ByVal FieldStore As String, ByVal ToolID As String, ByVal PWD As String, ByVal key As String, ByVal Isvalidated As Boolean, ByVal IsDigitallySign As Boolean, ByVal ThumbPrint As String, ByVal CertName As String, ByVal SerialNo As String)
            Me.FC_New_UploadRemXmlFile_Form52Async(fileContents, FcUserName, Receipt, tabName, FieldStore, ToolID, PWD, key, Isvalidated, IsDigitallySign, ThumbPrint, CertName, SerialNo, Nothing)
        End Sub
        
        Public Overloads Sub FC_New_UploadRemXmlFile_Form52Async(ByVal fileContents As System.Xml.XmlNode, ByVal FcUserName As String, ByVal Receipt As String, ByVal tabName As String, ByVal FieldStore As String, ByVal ToolID As String, ByVal PWD As String, ByVal key As String, ByVal Isvalidated As Boolean, ByVal IsDigitallySign As Boolean, ByVal ThumbPrint As String, ByVal CertName As String, ByVal SerialNo As String, ByVal userState As Object)
            If (Me.FC_New_UploadRemXmlFile_Form52OperationCompleted Is Nothing) Then
                Me.FC_New_UploadRemXmlFile_Form52OperationCompleted = AddressOf Me.OnFC_New_UploadRemXmlFile_Form52OperationCompleted
            End If
            Me.InvokeAsync("FC_New_UploadRemXmlFile_Form52", New Object() {fileContents, FcUserName, Receipt, tabName, FieldStore, ToolID, PWD, key, Isvalidated, IsDigitallySign, ThumbPrint, CertName, SerialNo}, Me.FC_New_UploadRemXmlFile_Form52OperationCompleted, userState)
        End Sub
        
        Private Sub OnFC_New_UploadRemXmlFile_Form52OperationCompleted(ByVal arg As Object)
            If (Not (Me.FC_New_UploadRemXmlFile_Form52CompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent FC_New_UploadRemXmlFile_Form52Completed(Me, New FC_New_UploadRemXmlFile_Form52CompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Year, month, quarter and the other figures are all strings. Nothing here checks their
        ''' format or range before they are sent.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/FC_ZeroReturn", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function FC_ZeroReturn(ByVal FCUserID As String, ByVal EncryptedPass As String, ByVal Key As String, ByVal ReceiptNo As String, ByVal FormName As String, ByVal tinNumber As String, ByVal du_year As String, ByVal taxPeriod As String, ByVal du_month As String, ByVal du_quarter As String, ByVal ITCBFrwd As String, ByVal ITCCFrwd As String) As String
            ' Twelve strings go out. Here du_year is seventh and taxPeriod eighth, the reverse of
            ' FC_GetReceiptNumber_Form52, where taxPeriod is seventh and du_year eighth. Copying
            ' arguments from one call to the other needs care.
            Dim results() As Object = Me.Invoke("FC_ZeroReturn", New Object() {FCUserID, EncryptedPass, Key, ReceiptNo, FormName, tinNumber, du_year, taxPeriod, du_month, du_quarter, ITCBFrwd, ITCCFrwd})
            Return CType(results(0),String)
        End Function
        
        Public Overloads Sub FC_ZeroReturnAsync(ByVal FCUserID As String, ByVal EncryptedPass As String, ByVal Key As String, ByVal ReceiptNo As String, ByVal FormName As String, ByVal tinNumber As String, ByVal du_year As String, ByVal taxPeriod As String, ByVal du_month As String, ByVal du_quarter As String, ByVal ITCBFrwd As String, ByVal ITCCFrwd As String)
            Me.FC_ZeroReturnAsync(FCUserID, EncryptedPass, Key, ReceiptNo, FormName, tinNumber, du_year, taxPeriod, du_month, du_quarter, ITCBFrwd, ITCCFrwd, Nothing)
        End Sub
        
        Public Overloads Sub FC_ZeroReturnAsync(ByVal FCUserID As String, ByVal EncryptedPass As String, ByVal Key As String, ByVal ReceiptNo As String, ByVal FormName As String, ByVal tinNumber As String, ByVal du_year As String, ByVal taxPeriod As String, ByVal du_month As String, ByVal du_quarter As String, ByVal ITCBFrwd As String, ByVal ITCCFrwd As String, ByVal userState As Object)
            If (Me.FC_ZeroReturnOperationCompleted Is Nothing) Then
                Me.FC_ZeroReturnOperationCompleted = AddressOf Me.OnFC_ZeroReturnOperationCompleted
            End If
            Me.InvokeAsync("FC_ZeroReturn", New Object() {FCUserID, EncryptedPass, Key, ReceiptNo, FormName, tinNumber, du_year, taxPeriod, du_month, du_quarter, ITCBFrwd, ITCCFrwd}, Me.FC_ZeroReturnOperationCompleted, userState)
        End Sub
        
        Private Sub OnFC_ZeroReturnOperationCompleted(ByVal arg As Object)
            If (Not (Me.FC_ZeroReturnCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent FC_ZeroReturnCompleted(Me, New FC_ZeroReturnCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' All seventeen values are strings and are sent unchecked. The Invoke and InvokeAsync
        ''' arrays must list them in the same order as this signature.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/FC_GetReceiptNumber_Form52", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function FC_GetReceiptNumber_Form52(ByVal FCUserID As String, ByVal FCPwd As String, ByVal Key As String, ByVal LoadFormTableName As String, ByVal ToolID As String, ByVal tinNumber As String, ByVal taxPeriod As String, ByVal du_year As String, ByVal du_month As String, ByVal du_quarter As String, ByVal NoOfchallan As String, ByVal ChallanAmt As String, ByVal PanNo As String, ByVal ExpectedDateOfUploading As String, ByVal ReturnFormName As String, ByVal ExpectedRecords As String, ByVal IsDigitisedByFC As String) As String
            ' Seventeen strings go out in signature order. NoOfchallan, ChallanAmt and
            ' ExpectedRecords are strings too, so numbers are sent in whatever text form the
            ' caller gives them. IsDigitisedByFC is text as well, not a Boolean.
            Dim results() As Object = Me.Invoke("FC_GetReceiptNumber_Form52", New Object() {FCUserID, FCPwd, Key, LoadFormTableName, ToolID, tinNumber, taxPeriod, du_year, du_month, du_quarter, NoOfchallan, ChallanAmt, PanNo, ExpectedDateOfUploading, ReturnFormName, ExpectedRecords, IsDigitisedByFC})
            ' The String returned is whatever the server sends. Nothing here parses or checks it
            ' before the caller sees it.
            Return CType(results(0),String)
        End Function
        
        Public Overloads Sub FC_GetReceiptNumber_Form52Async(ByVal FCUserID As String, ByVal FCPwd As String, ByVal Key As String, ByVal LoadFormTableName As String, ByVal ToolID As String, ByVal tinNumber As String, ByVal taxPeriod As String, ByVal du_year As String, ByVal du_month As String, ByVal du_quarter As String, ByVal NoOfchallan As String, ByVal ChallanAmt As String, ByVal PanNo As String, ByVal ExpectedDateOfUploading As String, ByVal ReturnFormName As String, ByVal ExpectedRecords As String, ByVal IsDigitisedByFC As String)
            Me.FC_GetReceiptNumber_Form52Async(FCUserID, FCPwd, Key, LoadFormTableName, ToolID, tinNumber, taxPeriod, du_year, du_month, du_quarter, NoOfchallan, ChallanAmt, PanNo, ExpectedDateOfUploading, ReturnFormName, ExpectedRecords, IsDigitisedByFC, Nothing)
        End Sub
        
        Public Overloads Sub FC_GetReceiptNumber_Form52Async(ByVal FCUserID As String, ByVal FCPwd As String, ByVal Key As String, ByVal LoadFormTableName As String, ByVal ToolID As String, ByVal tinNumber As String, ByVal taxPeriod As String, ByVal du_year As String, ByVal du_month As String, ByVal du_quarter As String, ByVal NoOfchallan As String, ByVal ChallanAmt As String, ByVal PanNo As String, ByVal ExpectedDateOfUploading As String, ByVal ReturnFormName As String, ByVal ExpectedRecords As String, ByVal IsDigitisedByFC As String, ByVal userState As Object)
            If (Me.FC_GetReceiptNumber_Form52OperationCompleted Is Nothing) Then
                Me.FC_GetReceiptNumber_Form52OperationCompleted = AddressOf Me.OnFC_GetReceiptNumber_Form52OperationCompleted
            End If
            ' This array must be edited together with the one in FC_GetReceiptNumber_Form52. With
            ' seventeen items that are all strings, an order mistake is easy to make and the
            ' compiler does not catch it.
            Me.InvokeAsync("FC_GetReceiptNumber_Form52", New Object() {FCUserID, FCPwd, Key, LoadFormTableName, ToolID, tinNumber, taxPeriod, du_year, du_month, du_quarter, NoOfchallan, ChallanAmt, PanNo, ExpectedDateOfUploading, ReturnFormName, ExpectedRecords, IsDigitisedByFC}, Me.FC_GetReceiptNumber_Form52OperationCompleted, userState)
        End Sub
        
        Private Sub OnFC_GetReceiptNumber_Form52OperationCompleted(ByVal arg As Object)
            If (Not (Me.FC_GetReceiptNumber_Form52CompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent FC_GetReceiptNumber_Form52Completed(Me, New FC_GetReceiptNumber_Form52CompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/FC_AcknowledgementReport_Form52", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function FC_AcknowledgementReport_Form52(ByVal Receipt_no As String, ByVal FCUserId As String, ByVal FcPwd As String, ByVal key As String, ByVal FormName As String) As System.Data.DataSet
            ' Five strings go out. The first element is named Receipt_no here, while
            ' FC_TemporaryReceiptReport_Form52 calls it ReceiptNo, and FormName follows key.
            Dim results() As Object = Me.Invoke("FC_AcknowledgementReport_Form52", New Object() {Receipt_no, FCUserId, FcPwd, key, FormName})
            ' As with the temporary report, the cast returns Nothing when element 0 is Nothing.
            Return CType(results(0),System.Data.DataSet)
        End Function
        
        Public Overloads Sub FC_AcknowledgementReport_Form52Async(ByVal Receipt_no As String, ByVal FCUserId As String, ByVal FcPwd As String, ByVal key As String, ByVal FormName As String)
            Me.FC_AcknowledgementReport_Form52Async(Receipt_no, FCUserId, FcPwd, key, FormName, Nothing)
        End Sub
        
        Public Overloads Sub FC_AcknowledgementReport_Form52Async(ByVal Receipt_no As String, ByVal FCUserId As String, ByVal FcPwd As String, ByVal key As String, ByVal FormName As String, ByVal userState As Object)
            If (Me.FC_AcknowledgementReport_Form52OperationCompleted Is Nothing) Then
                Me.FC_AcknowledgementReport_Form52OperationCompleted = AddressOf Me.OnFC_AcknowledgementReport_Form52OperationCompleted
            End If
            Me.InvokeAsync("FC_AcknowledgementReport_Form52", New Object() {Receipt_no, FCUserId, FcPwd, key, FormName}, Me.FC_AcknowledgementReport_Form52OperationCompleted, userState)
        End Sub
        
        Private Sub OnFC_AcknowledgementReport_Form52OperationCompleted(ByVal arg As Object)
            If (Not (Me.FC_AcknowledgementReport_Form52CompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent FC_AcknowledgementReport_Form52Completed(Me, New FC_AcknowledgementReport_Form52CompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Under Option Strict Off, a Nothing result would read as False here, the same as a
        ''' receipt the server rejects.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/is_ValidReceipt", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function is_ValidReceipt(ByVal TIN As String, ByVal RcNO As String, ByVal ASYear As String, ByVal period As String, ByVal Month As String, ByVal quarter As String) As Boolean
            ' Six strings go out in the order TIN, RcNO, ASYear, period, Month, quarter. Each
            ' element is spelled as its parameter, so RcNO and ASYear keep their casing on the
            ' wire.
            Dim results() As Object = Me.Invoke("is_ValidReceipt", New Object() {TIN, RcNO, ASYear, period, Month, quarter})
            Return CType(results(0),Boolean)
        End Function
        
        Public Overloads Sub is_ValidReceiptAsync(ByVal TIN As String, ByVal RcNO As String, ByVal ASYear As String, ByVal period As String, ByVal Month As String, ByVal quarter As String)
            Me.is_ValidReceiptAsync(TIN, RcNO, ASYear, period, Month, quarter, Nothing)
        End Sub
        
        Public Overloads Sub is_ValidReceiptAsync(ByVal TIN As String, ByVal RcNO As String, ByVal ASYear As String, ByVal period As String, ByVal Month As String, ByVal quarter As String, ByVal userState As Object)
            If (Me.is_ValidReceiptOperationCompleted Is Nothing) Then
                Me.is_ValidReceiptOperationCompleted = AddressOf Me.Onis_ValidReceiptOperationCompleted
            End If
            Me.InvokeAsync("is_ValidReceipt", New Object() {TIN, RcNO, ASYear, period, Month, quarter}, Me.is_ValidReceiptOperationCompleted, userState)
        End Sub
        
        Private Sub Onis_ValidReceiptOperationCompleted(ByVal arg As Object)
            If (Not (Me.is_ValidReceiptCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Handlers should test Error before reading Result. A transport failure read
                ' through Result surfaces as TargetInvocationException, not as False.
                RaiseEvent is_ValidReceiptCompleted(Me, New is_ValidReceiptCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' The base CancelAsync is Protected, and this makes it public. It cancels only the pending
        ''' call that was started with this same userState object, whose Completed event then
        ''' reports Cancelled.
        ''' </summary>
        Public Shadows Sub CancelAsync(ByVal userState As Object)
            MyBase.CancelAsync(userState)
        End Sub
        
        ''' <summary>
        ''' Decides whether the Windows credentials of the current user are sent automatically.
        ''' Nothing gives False.
        ''' </summary>
        Private Function IsLocalFileSystemWebService(ByVal url As String) As Boolean
            ' A Nothing address returns False here, before New Uri, which would throw
            ' ArgumentNullException on it. The Url setter depends on this during construction,
            ' while MyBase.Url is still unset.
            If ((url Is Nothing)  _
                        OrElse (url Is String.Empty)) Then
                Return false
            End If
            ' Any other string must parse as an absolute URI, or New Uri throws
            ' UriFormatException. That exception surfaces from the constructor or from the Url
            ' setter.
            Dim wsUri As System.Uri = New System.Uri(url)
            ' Both tests must pass. Localhost on port 8080 gives True. LOCALHOST on port 1024 also
            ' gives True, because the comparison ignores case and the bound includes 1024. An http
            ' address on localhost with no port gives Port 80 and so returns False, and the same
            ' holds for https with its default port 443.
            If ((wsUri.Port >= 1024)  _
                        AndAlso (String.Compare(wsUri.Host, "localHost", System.StringComparison.OrdinalIgnoreCase) = 0)) Then
                Return true
            End If
            ' Every other address that parses falls through to False here, including loopback
            ' written as a numeric address, because Host then differs from the name being
            ' compared.
            Return false
        End Function
    End Class
    
    ''' <summary>
    ''' Every handler delegate takes sender As Object. OnIsRegisteredOperationCompleted passes Me as
    ''' sender, so a handler can cast sender back to UploadXMLFile_Form52 to reach the proxy.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.9221.0")>  _
    Public Delegate Sub IsRegisteredCompletedEventHandler(ByVal sender As Object, ByVal e As IsRegisteredCompletedEventArgs)
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.9221.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Partial Public Class IsRegisteredCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        ''' <summary>
        ''' Holds a reference to the results array taken from InvokeCompletedEventArgs. Element 0 is
        ''' the Boolean returned by IsRegistered, and only Result reads it.
        ''' </summary>
        Private results() As Object
        
        ''' <summary>
        ''' Being Friend, this constructor can be called only from within this assembly. The three
        ''' base arguments become Error, Cancelled and UserState, which handlers can read without
        ''' touching Result.
        ''' </summary>
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        ''' <summary>
        ''' RaiseExceptionIfNecessary throws first when the call failed or was cancelled:
        ''' TargetInvocationException wrapping Error for a failure, or InvalidOperationException for
        ''' a cancel. The cast below therefore runs only after a successful call.
        ''' </summary>
        Public ReadOnly Property Result() As Boolean
            Get
                Me.RaiseExceptionIfNecessary
                Return CType(Me.results(0),Boolean)
            End Get
        End Property
    End Class
    
    ''' <summary>
    ''' Carries the String result of RegDigitalSign. Handlers follow the same order: check Error and
    ''' Cancelled, then read Result.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.9221.0")>  _
    Public Delegate Sub RegDigitalSignCompletedEventHandler(ByVal sender As Object, ByVal e As RegDigitalSignCompletedEventArgs)
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.9221.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Partial Public Class RegDigitalSignCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        ''' <summary>
        ''' The same single-array layout as the IsRegistered args. Here Result reads element 0 as a
        ''' String.
        ''' </summary>
        Private results() As Object
        
        ''' <summary>
        ''' Called from OnRegDigitalSignOperationCompleted with the four values of
        ''' InvokeCompletedEventArgs passed through unchanged.
        ''' </summary>
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        ''' <summary>
        ''' CType to String turns a Nothing element into Nothing. On a failed or cancelled call,
        ''' reading this property throws instead of returning.
        ''' </summary>
        Public ReadOnly Property Result() As String
            Get
                Me.RaiseExceptionIfNecessary
                Return CType(Me.results(0),String)
            End Get
        End Property
    End Class
    
    ''' <summary>
    ''' UpdateDigitalID has no args class of its own. Its handler receives the library type
    ''' AsyncCompletedEventArgs, so there is no Result to read.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.9221.0")>  _
    Public Delegate Sub UpdateDigitalIDCompletedEventHandler(ByVal sender As Object, ByVal e As System.ComponentModel.AsyncCompletedEventArgs)
    
    ''' <summary>
    ''' Carries the Boolean result of IsUpdatedTool, built in OnIsUpdatedToolOperationCompleted.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.9221.0")>  _
    Public Delegate Sub IsUpdatedToolCompletedEventHandler(ByVal sender As Object, ByVal e As IsUpdatedToolCompletedEventArgs)
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.9221.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Partial Public Class IsUpdatedToolCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        Private results() As Object
        
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        ''' <summary>
        ''' Under Option Strict Off, a Nothing element would convert to False, which looks the same
        ''' as a server answer of False.
        ''' </summary>
        Public ReadOnly Property Result() As Boolean
            Get
                Me.RaiseExceptionIfNecessary
                Return CType(Me.results(0),Boolean)
            End Get
        End Property
    End Class
    
    ''' <summary>
    ''' Carries the String result of IsExistingReturnForm52. Handlers compare its text, just as
    ''' callers of the blocking form do.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.9221.0")>  _
    Public Delegate Sub IsExistingReturnForm52CompletedEventHandler(ByVal sender As Object, ByVal e As IsExistingReturnForm52CompletedEventArgs)
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.9221.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Partial Public Class IsExistingReturnForm52CompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        Private results() As Object
        
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        ''' <summary>
        ''' Reading this on a cancelled call throws InvalidOperationException, so a handler that
        ''' allows cancellation must test Cancelled first.
        ''' </summary>
        Public ReadOnly Property Result() As String
            Get
                Me.RaiseExceptionIfNecessary
                Return CType(Me.results(0),String)
            End Get
        End Property
    End Class
    
    ''' <summary>
    ''' Carries the String the server returns for New_UploadEReturnFile_Form52, or an Error if the
    ''' upload failed in transport or raised a SOAP fault.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.9221.0")>  _
    Public Delegate Sub New_UploadEReturnFile_Form52CompletedEventHandler(ByVal sender As Object, ByVal e As New_UploadEReturnFile_Form52CompletedEventArgs)
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.9221.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Partial Public Class New_UploadEReturnFile_Form52CompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        Private results() As Object
        
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        ''' <summary>
        ''' A SOAP fault reaches here wrapped. After TargetInvocationException is caught, its
        ''' InnerException holds the SoapException.
        ''' </summary>
        Public ReadOnly Property Result() As String
            Get
                Me.RaiseExceptionIfNecessary
                Return CType(Me.results(0),String)
            End Get
        End Property
    End Class
    
    ''' <summary>
    ''' Carries the String result of New_UploadRemXmlFile_Form52. Its layout matches the args of the
    ''' other upload operations.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.9221.0")>  _
    Public Delegate Sub New_UploadRemXmlFile_Form52CompletedEventHandler(ByVal sender As Object, ByVal e As New_UploadRemXmlFile_Form52CompletedEventArgs)
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.9221.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Partial Public Class New_UploadRemXmlFile_Form52CompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        Private results() As Object
        
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        ''' <summary>
        ''' The String is passed on unchanged from element 0, and nothing in this getter trims or
        ''' checks it.
        ''' </summary>
        Public ReadOnly Property Result() As String
            Get
                Me.RaiseExceptionIfNecessary
                Return CType(Me.results(0),String)
            End Get
        End Property
    End Class
    
    ''' <summary>
    ''' Carries the DataSet built from the FC_TemporaryReceiptReport_Form52 response.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.9221.0")>  _
    Public Delegate Sub FC_TemporaryReceiptReport_Form52CompletedEventHandler(ByVal sender As Object, ByVal e As FC_TemporaryReceiptReport_Form52CompletedEventArgs)
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.9221.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Partial Public Class FC_TemporaryReceiptReport_Form52CompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        Private results() As Object
        
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        ''' <summary>
        ''' The DataSet returned is the same object held in the results array, so every read of
        ''' Result in a handler returns the same instance.
        ''' </summary>
        Public ReadOnly Property Result() As System.Data.DataSet
            Get
                Me.RaiseExceptionIfNecessary
                Return CType(Me.results(0),System.Data.DataSet)
            End Get
        End Property
    End Class
    
    ''' <summary>
    ''' Carries the String answer of ifFCReceiptExist_Form52, built in
    ''' OnifFCReceiptExist_Form52OperationCompleted.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.9221.0")>  _
    Public Delegate Sub ifFCReceiptExist_Form52CompletedEventHandler(ByVal sender As Object, ByVal e As ifFCReceiptExist_Form52CompletedEventArgs)
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.9221.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Partial Public Class ifFCReceiptExist_Form52CompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        Private results() As Object
        
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        ''' <summary>
        ''' The text is passed on as received. Whether a call succeeded is told by Error, not by the
        ''' content of this String.
        ''' </summary>
        Public ReadOnly Property Result() As String
            Get
                Me.RaiseExceptionIfNecessary
                Return CType(Me.results(0),String)
            End Get
        End Property
    End Class
    
    ''' <summary>
    ''' Carries the String result of FC_New_UploadRemXmlFile_Form52. It has the same shape as the
    ''' args for New_UploadRemXmlFile_Form52 but is a separate type, so handlers for the two are not
    ''' interchangeable.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.9221.0")>  _
    Public Delegate Sub FC_New_UploadRemXmlFile_Form52CompletedEventHandler(ByVal sender As Object, ByVal e As FC_New_UploadRemXmlFile_Form52CompletedEventArgs)
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.9221.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Partial Public Class FC_New_UploadRemXmlFile_Form52CompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        Private results() As Object
        
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        ''' <summary>
        ''' This getter reads element 0 only after the error check has passed.
        ''' </summary>
        Public ReadOnly Property Result() As String
            Get
                Me.RaiseExceptionIfNecessary
                Return CType(Me.results(0),String)
            End Get
        End Property
    End Class
    
    ''' <summary>
    ''' Carries the String result of FC_ZeroReturn, built in OnFC_ZeroReturnOperationCompleted.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.9221.0")>  _
    Public Delegate Sub FC_ZeroReturnCompletedEventHandler(ByVal sender As Object, ByVal e As FC_ZeroReturnCompletedEventArgs)
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.9221.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Partial Public Class FC_ZeroReturnCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        Private results() As Object
        
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        ''' <summary>
        ''' Cast with CType. A Nothing element yields Nothing, which the handler should tell apart
        ''' from text sent by the server.
        ''' </summary>
        Public ReadOnly Property Result() As String
            Get
                Me.RaiseExceptionIfNecessary
                Return CType(Me.results(0),String)
            End Get
        End Property
    End Class
    
    ''' <summary>
    ''' Carries the String result of FC_GetReceiptNumber_Form52. A handler that started several
    ''' calls tells them apart by UserState.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.9221.0")>  _
    Public Delegate Sub FC_GetReceiptNumber_Form52CompletedEventHandler(ByVal sender As Object, ByVal e As FC_GetReceiptNumber_Form52CompletedEventArgs)
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.9221.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Partial Public Class FC_GetReceiptNumber_Form52CompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        Private results() As Object
        
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        ''' <summary>
        ''' Reached only after RaiseExceptionIfNecessary has passed, so Result is read only for a
        ''' call that finished without error or cancellation.
        ''' </summary>
        Public ReadOnly Property Result() As String
            Get
                Me.RaiseExceptionIfNecessary
                Return CType(Me.results(0),String)
            End Get
        End Property
    End Class
    
    ''' <summary>
    ''' Carries the DataSet from FC_AcknowledgementReport_Form52. It is a separate type from the
    ''' temporary report's args, even though both return a DataSet.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.9221.0")>  _
    Public Delegate Sub FC_AcknowledgementReport_Form52CompletedEventHandler(ByVal sender As Object, ByVal e As FC_AcknowledgementReport_Form52CompletedEventArgs)
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.9221.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Partial Public Class FC_AcknowledgementReport_Form52CompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        Private results() As Object
        
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        ''' <summary>
        ''' The getter casts but does not copy, so changes a handler makes to the DataSet show in
        ''' every later read of Result on these args.
        ''' </summary>
        Public ReadOnly Property Result() As System.Data.DataSet
            Get
                Me.RaiseExceptionIfNecessary
                Return CType(Me.results(0),System.Data.DataSet)
            End Get
        End Property
    End Class
    
    ''' <summary>
    ''' Carries the Boolean result of is_ValidReceipt, built in Onis_ValidReceiptOperationCompleted.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.9221.0")>  _
    Public Delegate Sub is_ValidReceiptCompletedEventHandler(ByVal sender As Object, ByVal e As is_ValidReceiptCompletedEventArgs)
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.9221.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Partial Public Class is_ValidReceiptCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        Private results() As Object
        
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        ''' <summary>
        ''' As in the blocking form, a Nothing element would read as False here. Only Error and
        ''' Cancelled separate a failed call from a receipt the server rejects.
        ''' </summary>
        Public ReadOnly Property Result() As Boolean
            Get
                Me.RaiseExceptionIfNecessary
                Return CType(Me.results(0),Boolean)
            End Get
        End Property
    End Class
    
End Namespace
