Imports System.ComponentModel
Imports System.Web.Services
Imports System.Web.Services.Protocols
Imports System.Xml.Serialization

Namespace Release40
    
    ''' <summary>
    ''' SOAP client for one web service binding, built on SoapHttpClientProtocol, which handles XML
    ''' serialization, the HTTP transport and the async bookkeeping. Every operation follows the
    ''' same shape: a blocking method that calls Invoke, two Async overloads that call InvokeAsync,
    ''' one cached callback field, a private completion handler and a public Completed event. Async
    ''' callers get results only through those events. Adding an operation means adding all six
    ''' parts with identical operation names in the SOAP action, the Invoke string and the callback
    ''' wiring.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.42"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Web.Services.WebServiceBindingAttribute(Name:="v40Soap", [Namespace]:="Ixbetix.WebService")>  _
    Public Class v40
        Inherits System.Web.Services.Protocols.SoapHttpClientProtocol
        
        ''' <summary>
        ''' Completion callbacks start as Nothing and are created on the first async call of their
        ''' operation. Each is then reused for every later call, so one delegate instance per
        ''' operation serves all pending requests.
        ''' </summary>
        Private Authorize_v40OperationCompleted As System.Threading.SendOrPostCallback
        
        Private CreateNewUserOperationCompleted As System.Threading.SendOrPostCallback
        
        Private CreateNewUser2OperationCompleted As System.Threading.SendOrPostCallback
        
        Private SendEmailWithLostPasswordOperationCompleted As System.Threading.SendOrPostCallback
        
        Private GetUpdateListOperationCompleted As System.Threading.SendOrPostCallback
        
        Private RegisterUseOperationCompleted As System.Threading.SendOrPostCallback
        
        Private GetLanguageFilesListOperationCompleted As System.Threading.SendOrPostCallback
        
        Private ApplicationSearchOperationCompleted As System.Threading.SendOrPostCallback
        
        Private ApplicationDetailsOperationCompleted As System.Threading.SendOrPostCallback
        
        Private ApplicationListForSearchOperationCompleted As System.Threading.SendOrPostCallback
        
        Private SearchForImagesOperationCompleted As System.Threading.SendOrPostCallback
        
        Private GetUpdateInformationOperationCompleted As System.Threading.SendOrPostCallback
        
        Private UpdateStatDetailsOperationCompleted As System.Threading.SendOrPostCallback
        
        Private SendExceptionMailOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' False only when the constructor turned on default credentials by itself because the
        ''' endpoint was local. The Url setter reads it to decide whether it may undo that automatic
        ''' choice. Any explicit assignment through UseDefaultCredentials sets it to True for good.
        ''' </summary>
        Private useDefaultCredentialsSetExplicitly As Boolean
        
        ''' <summary>
        ''' The endpoint comes from application settings and is assigned through the shadowing Url
        ''' property. At this point the base URL is not yet local, so the setter only stores the
        ''' value.
        ''' </summary>
        Public Sub New()
            MyBase.New
            Me.Url = My.MySettings.Default.Common_v40_v40
            ' For a local endpoint, default Windows credentials are switched on. The flag is
            ' cleared afterwards because the UseDefaultCredentials setter has just set it to True.
            ' Reversing these two lines would leave the flag True, and a later move to a remote
            ' URL would then keep sending default credentials.
            If (Me.IsLocalFileSystemWebService(Me.Url) = true) Then
                Me.UseDefaultCredentials = true
                Me.useDefaultCredentialsSetExplicitly = false
            Else
                ' A non-local starting endpoint is treated as an explicit credential choice, so
                ' later Url changes never touch UseDefaultCredentials.
                Me.useDefaultCredentialsSetExplicitly = true
            End If
        End Sub
        
        ''' <summary>
        ''' Shadows the base Url so that moving away from a local endpoint can withdraw the
        ''' credentials the constructor enabled automatically.
        ''' </summary>
        Public Shadows Property Url() As String
            Get
                Return MyBase.Url
            End Get
            Set
                If (((Me.IsLocalFileSystemWebService(MyBase.Url) = true)  _
                            AndAlso (Me.useDefaultCredentialsSetExplicitly = false))  _
                            AndAlso (Me.IsLocalFileSystemWebService(value) = false)) Then
                    MyBase.UseDefaultCredentials = false
                End If
                ' Stored only after the check, because the check must see the old URL in
                ' MyBase.Url.
                MyBase.Url = value
            End Set
        End Property
        
        ''' <summary>
        ''' Shadowed so that every assignment, including False, records an explicit choice that
        ''' later URL changes must respect.
        ''' </summary>
        Public Shadows Property UseDefaultCredentials() As Boolean
            Get
                Return MyBase.UseDefaultCredentials
            End Get
            Set
                MyBase.UseDefaultCredentials = value
                Me.useDefaultCredentialsSetExplicitly = true
            End Set
        End Property
        
        ''' <summary>
        ''' Completed events are raised only for calls started through the Async methods, never for
        ''' the blocking ones. The base class posts completion through the SynchronizationContext
        ''' captured when the call started. A call started on a Windows Forms UI thread therefore
        ''' raises its event back on that thread.
        ''' </summary>
        Public Event Authorize_v40Completed As Authorize_v40CompletedEventHandler
        
        Public Event CreateNewUserCompleted As CreateNewUserCompletedEventHandler
        
        Public Event CreateNewUser2Completed As CreateNewUser2CompletedEventHandler
        
        Public Event SendEmailWithLostPasswordCompleted As SendEmailWithLostPasswordCompletedEventHandler
        
        Public Event GetUpdateListCompleted As GetUpdateListCompletedEventHandler
        
        Public Event RegisterUseCompleted As RegisterUseCompletedEventHandler
        
        Public Event GetLanguageFilesListCompleted As GetLanguageFilesListCompletedEventHandler
        
        Public Event ApplicationSearchCompleted As ApplicationSearchCompletedEventHandler
        
        Public Event ApplicationDetailsCompleted As ApplicationDetailsCompletedEventHandler
        
        Public Event ApplicationListForSearchCompleted As ApplicationListForSearchCompletedEventHandler
        
        Public Event SearchForImagesCompleted As SearchForImagesCompletedEventHandler
        
        Public Event GetUpdateInformationCompleted As GetUpdateInformationCompletedEventHandler
        
        Public Event UpdateStatDetailsCompleted As UpdateStatDetailsCompletedEventHandler
        
        Public Event SendExceptionMailCompleted As SendExceptionMailCompletedEventHandler
        
        ''' <summary>
        ''' Blocking call. Result is ByRef because the service returns it as a second output next to
        ''' the return value, and both travel as XML elements with Result encoded as base64. The
        ''' SOAP action and namespaces in the attribute must match the service contract, or the
        ''' server will not route the request.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("Ixbetix.WebService/Authorize_v40", RequestNamespace:="Ixbetix.WebService", ResponseNamespace:="Ixbetix.WebService", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function Authorize_v40(ByVal AccessPassword As String, ByVal Email As String, ByVal Password As String, ByVal MAC As String, ByVal Key As String, <System.Xml.Serialization.XmlElementAttribute(DataType:="base64Binary")> ByRef Result() As Byte) As Object
            ' Invoke serializes the array in order as the wrapped request elements, so the order
            ' must match the parameter list and the service. Invoke returns the return value at
            ' index 0, followed by the ByRef outputs in declaration order.
            Dim results() As Object = Me.Invoke("Authorize_v40", New Object() {AccessPassword, Email, Password, MAC, Key, Result})
            ' The caller's array is replaced by the bytes the server sent back, whatever was
            ' passed in. The replacement may be Nothing if the response carries no bytes.
            Result = CType(results(1),Byte())
            ' The return value keeps whatever type the XML serializer produced for an untyped
            ' element. Callers must inspect it rather than assume a specific type.
            Return CType(results(0),Object)
        End Function
        
        ''' <summary>
        ''' Passes Nothing as userState. The base class keys pending calls by state, so starting a
        ''' second call of this kind with no state while one is still pending is rejected. Supply
        ''' distinct states to run calls side by side.
        ''' </summary>
        Public Overloads Sub Authorize_v40Async(ByVal AccessPassword As String, ByVal Email As String, ByVal Password As String, ByVal MAC As String, ByVal Key As String, ByVal Result As Byte())
            Me.Authorize_v40Async(AccessPassword, Email, Password, MAC, Key, Result, Nothing)
        End Sub
        
        ''' <summary>
        ''' Result is ByVal here, so the server's returned bytes never reach this argument. They are
        ''' available only in the completion event arguments built from invokeArgs.Results.
        ''' </summary>
        Public Overloads Sub Authorize_v40Async(ByVal AccessPassword As String, ByVal Email As String, ByVal Password As String, ByVal MAC As String, ByVal Key As String, ByVal Result As Byte(), ByVal userState As Object)
            ' Created once and reused, which avoids allocating a new delegate for every call.
            If (Me.Authorize_v40OperationCompleted Is Nothing) Then
                Me.Authorize_v40OperationCompleted = AddressOf Me.OnAuthorize_v40OperationCompleted
            End If
            ' Returns immediately. The base class runs the request in the background and later
            ' calls the completion callback with an InvokeCompletedEventArgs carrying results,
            ' error, cancellation flag and the same userState.
            Me.InvokeAsync("Authorize_v40", New Object() {AccessPassword, Email, Password, MAC, Key, Result}, Me.Authorize_v40OperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Authorize_v40CompletedEvent is the hidden field Visual Basic creates for the event. When
        ''' it is Nothing no handler is attached, and the outcome, including any error, is dropped
        ''' silently.
        ''' </summary>
        Private Sub OnAuthorize_v40OperationCompleted(ByVal arg As Object)
            If (Not (Me.Authorize_v40CompletedEvent) Is Nothing) Then
                ' The base class always passes InvokeCompletedEventArgs to these callbacks, so the
                ' cast holds for callbacks wired through InvokeAsync.
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Results, Error, Cancelled and UserState are forwarded unchanged. When Error is
                ' set or the call was cancelled, Results may not hold usable values.
                RaiseEvent Authorize_v40Completed(Me, New Authorize_v40CompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Sends fourteen fields as one wrapped request, with Computers as the only integer. The
        ''' server's reply is returned as a single string, and the code gives it no further meaning.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("Ixbetix.WebService/CreateNewUser", RequestNamespace:="Ixbetix.WebService", ResponseNamespace:="Ixbetix.WebService", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function CreateNewUser(ByVal AccessPassword As String, ByVal Email As String, ByVal Password As String, ByVal CompanyName As String, ByVal Name As String, ByVal Address As String, ByVal City As String, ByVal Zip As String, ByVal State As String, ByVal Phone As String, ByVal Country As String, ByVal Computers As Integer, ByVal MacAddress As String, ByVal HeardFrom As String) As String
            ' Element order follows the parameter list exactly. Inserting or reordering a
            ' parameter changes the request the service receives.
            Dim results() As Object = Me.Invoke("CreateNewUser", New Object() {AccessPassword, Email, Password, CompanyName, Name, Address, City, Zip, State, Phone, Country, Computers, MacAddress, HeardFrom})
            Return CType(results(0),String)
        End Function
        
        ''' <summary>
        ''' Same as the overload below with no userState, so only one stateless call of this kind
        ''' may be pending at a time.
        ''' </summary>
        Public Overloads Sub CreateNewUserAsync(ByVal AccessPassword As String, ByVal Email As String, ByVal Password As String, ByVal CompanyName As String, ByVal Name As String, ByVal Address As String, ByVal City As String, ByVal Zip As String, ByVal State As String, ByVal Phone As String, ByVal Country As String, ByVal Computers As Integer, ByVal MacAddress As String, ByVal HeardFrom As String)
            Me.CreateNewUserAsync(AccessPassword, Email, Password, CompanyName, Name, Address, City, Zip, State, Phone, Country, Computers, MacAddress, HeardFrom, Nothing)
        End Sub
        
        ''' <summary>
        ''' The arguments are packed in the same order as the blocking version. The string reply
        ''' arrives only through CreateNewUserCompleted.
        ''' </summary>
        Public Overloads Sub CreateNewUserAsync(ByVal AccessPassword As String, ByVal Email As String, ByVal Password As String, ByVal CompanyName As String, ByVal Name As String, ByVal Address As String, ByVal City As String, ByVal Zip As String, ByVal State As String, ByVal Phone As String, ByVal Country As String, ByVal Computers As Integer, ByVal MacAddress As String, ByVal HeardFrom As String, ByVal userState As Object)
            If (Me.CreateNewUserOperationCompleted Is Nothing) Then
                Me.CreateNewUserOperationCompleted = AddressOf Me.OnCreateNewUserOperationCompleted
            End If
            Me.InvokeAsync("CreateNewUser", New Object() {AccessPassword, Email, Password, CompanyName, Name, Address, City, Zip, State, Phone, Country, Computers, MacAddress, HeardFrom}, Me.CreateNewUserOperationCompleted, userState)
        End Sub
        
        Private Sub OnCreateNewUserOperationCompleted(ByVal arg As Object)
            If (Not (Me.CreateNewUserCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent CreateNewUserCompleted(Me, New CreateNewUserCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Same fields as CreateNewUser with TypeOfCafe appended last. It uses its own SOAP action,
        ''' so the two operations stay independent on the server.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("Ixbetix.WebService/CreateNewUser2", RequestNamespace:="Ixbetix.WebService", ResponseNamespace:="Ixbetix.WebService", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function CreateNewUser2(ByVal AccessPassword As String, ByVal Email As String, ByVal Password As String, ByVal CompanyName As String, ByVal Name As String, ByVal Address As String, ByVal City As String, ByVal Zip As String, ByVal State As String, ByVal Phone As String, ByVal Country As String, ByVal Computers As Integer, ByVal MacAddress As String, ByVal HeardFrom As String, ByVal TypeOfCafe As Integer) As String
            Dim results() As Object = Me.Invoke("CreateNewUser2", New Object() {AccessPassword, Email, Password, CompanyName, Name, Address, City, Zip, State, Phone, Country, Computers, MacAddress, HeardFrom, TypeOfCafe})
            Return CType(results(0),String)
        End Function
        
        ''' <summary>
        ''' Forwards with Nothing as userState, under the same one-pending-call rule as the other
        ''' stateless overloads.
        ''' </summary>
        Public Overloads Sub CreateNewUser2Async(ByVal AccessPassword As String, ByVal Email As String, ByVal Password As String, ByVal CompanyName As String, ByVal Name As String, ByVal Address As String, ByVal City As String, ByVal Zip As String, ByVal State As String, ByVal Phone As String, ByVal Country As String, ByVal Computers As Integer, ByVal MacAddress As String, ByVal HeardFrom As String, ByVal TypeOfCafe As Integer)
            Me.CreateNewUser2Async(AccessPassword, Email, Password, CompanyName, Name, Address, City, Zip, State, Phone, Country, Computers, MacAddress, HeardFrom, TypeOfCafe, Nothing)
        End Sub
        
        Public Overloads Sub CreateNewUser2Async(ByVal AccessPassword As String, ByVal Email As String, ByVal Password As String, ByVal CompanyName As String, ByVal Name As String, ByVal Address As String, ByVal City As String, ByVal Zip As String, ByVal State As String, ByVal Phone As String, ByVal Country As String, ByVal Computers As Integer, ByVal MacAddress As String, ByVal HeardFrom As String, ByVal TypeOfCafe As Integer, ByVal userState As Object)
            If (Me.CreateNewUser2OperationCompleted Is Nothing) Then
                Me.CreateNewUser2OperationCompleted = AddressOf Me.OnCreateNewUser2OperationCompleted
            End If
            ' TypeOfCafe must stay at the end of the array to match the blocking call and the
            ' service contract.
            Me.InvokeAsync("CreateNewUser2", New Object() {AccessPassword, Email, Password, CompanyName, Name, Address, City, Zip, State, Phone, Country, Computers, MacAddress, HeardFrom, TypeOfCafe}, Me.CreateNewUser2OperationCompleted, userState)
        End Sub
        
        Private Sub OnCreateNewUser2OperationCompleted(ByVal arg As Object)
            If (Not (Me.CreateNewUser2CompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent CreateNewUser2Completed(Me, New CreateNewUser2CompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Sends only the access password and the email address, and returns the server's Boolean
        ''' reply.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("Ixbetix.WebService/SendEmailWithLostPassword", RequestNamespace:="Ixbetix.WebService", ResponseNamespace:="Ixbetix.WebService", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function SendEmailWithLostPassword(ByVal AccessPassword As String, ByVal Email As String) As Boolean
            Dim results() As Object = Me.Invoke("SendEmailWithLostPassword", New Object() {AccessPassword, Email})
            ' The Boolean comes straight from the deserialized response element at index 0.
            Return CType(results(0),Boolean)
        End Function
        
        Public Overloads Sub SendEmailWithLostPasswordAsync(ByVal AccessPassword As String, ByVal Email As String)
            Me.SendEmailWithLostPasswordAsync(AccessPassword, Email, Nothing)
        End Sub
        
        Public Overloads Sub SendEmailWithLostPasswordAsync(ByVal AccessPassword As String, ByVal Email As String, ByVal userState As Object)
            If (Me.SendEmailWithLostPasswordOperationCompleted Is Nothing) Then
                Me.SendEmailWithLostPasswordOperationCompleted = AddressOf Me.OnSendEmailWithLostPasswordOperationCompleted
            End If
            ' The Boolean outcome is delivered only through SendEmailWithLostPasswordCompleted.
            Me.InvokeAsync("SendEmailWithLostPassword", New Object() {AccessPassword, Email}, Me.SendEmailWithLostPasswordOperationCompleted, userState)
        End Sub
        
        Private Sub OnSendEmailWithLostPasswordOperationCompleted(ByVal arg As Object)
            If (Not (Me.SendEmailWithLostPasswordCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent SendEmailWithLostPasswordCompleted(Me, New SendEmailWithLostPasswordCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Type is passed through unchanged, and the reply is a single string whose format this
        ''' class does not interpret.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("Ixbetix.WebService/GetUpdateList", RequestNamespace:="Ixbetix.WebService", ResponseNamespace:="Ixbetix.WebService", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GetUpdateList(ByVal AccessPassword As String, ByVal Type As String) As String
            Dim results() As Object = Me.Invoke("GetUpdateList", New Object() {AccessPassword, Type})
            Return CType(results(0),String)
        End Function
        
        ''' <summary>
        ''' Stateless overload; supply a userState to allow overlapping requests for different Type
        ''' values.
        ''' </summary>
        Public Overloads Sub GetUpdateListAsync(ByVal AccessPassword As String, ByVal Type As String)
            Me.GetUpdateListAsync(AccessPassword, Type, Nothing)
        End Sub
        
        Public Overloads Sub GetUpdateListAsync(ByVal AccessPassword As String, ByVal Type As String, ByVal userState As Object)
            If (Me.GetUpdateListOperationCompleted Is Nothing) Then
                Me.GetUpdateListOperationCompleted = AddressOf Me.OnGetUpdateListOperationCompleted
            End If
            Me.InvokeAsync("GetUpdateList", New Object() {AccessPassword, Type}, Me.GetUpdateListOperationCompleted, userState)
        End Sub
        
        Private Sub OnGetUpdateListOperationCompleted(ByVal arg As Object)
            If (Not (Me.GetUpdateListCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent GetUpdateListCompleted(Me, New GetUpdateListCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Marked OneWay, so the attribute has no response namespace and the service sends back no
        ''' reply body. The blocking call returns once the request is accepted, and server-side
        ''' processing errors do not come back to the caller. ServerStartDate is serialized as an
        ''' XML dateTime.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("Ixbetix.WebService/RegisterUse", RequestNamespace:="Ixbetix.WebService", OneWay:=true, Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Sub RegisterUse(ByVal ClientHeadline As String, ByVal Email As String, ByVal Password As String, ByVal Licenses As Integer, ByVal InternalIP As String, ByVal Version As String, ByVal ServerStartDate As Date, ByVal ServerUptimeMinutes As Integer, ByVal ServerStartups As Integer, ByVal ServerLogins As Integer, ByVal ServerLanguage As String, ByVal RegisterType As String)
            ' The result array is ignored because a one-way operation has no outputs.
            Me.Invoke("RegisterUse", New Object() {ClientHeadline, Email, Password, Licenses, InternalIP, Version, ServerStartDate, ServerUptimeMinutes, ServerStartups, ServerLogins, ServerLanguage, RegisterType})
        End Sub
        
        Public Overloads Sub RegisterUseAsync(ByVal ClientHeadline As String, ByVal Email As String, ByVal Password As String, ByVal Licenses As Integer, ByVal InternalIP As String, ByVal Version As String, ByVal ServerStartDate As Date, ByVal ServerUptimeMinutes As Integer, ByVal ServerStartups As Integer, ByVal ServerLogins As Integer, ByVal ServerLanguage As String, ByVal RegisterType As String)
            Me.RegisterUseAsync(ClientHeadline, Email, Password, Licenses, InternalIP, Version, ServerStartDate, ServerUptimeMinutes, ServerStartups, ServerLogins, ServerLanguage, RegisterType, Nothing)
        End Sub
        
        Public Overloads Sub RegisterUseAsync(ByVal ClientHeadline As String, ByVal Email As String, ByVal Password As String, ByVal Licenses As Integer, ByVal InternalIP As String, ByVal Version As String, ByVal ServerStartDate As Date, ByVal ServerUptimeMinutes As Integer, ByVal ServerStartups As Integer, ByVal ServerLogins As Integer, ByVal ServerLanguage As String, ByVal RegisterType As String, ByVal userState As Object)
            If (Me.RegisterUseOperationCompleted Is Nothing) Then
                Me.RegisterUseOperationCompleted = AddressOf Me.OnRegisterUseOperationCompleted
            End If
            ' The completion callback still fires for one-way calls and can report transport
            ' errors or cancellation, just no results.
            Me.InvokeAsync("RegisterUse", New Object() {ClientHeadline, Email, Password, Licenses, InternalIP, Version, ServerStartDate, ServerUptimeMinutes, ServerStartups, ServerLogins, ServerLanguage, RegisterType}, Me.RegisterUseOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Raised with a plain AsyncCompletedEventArgs because there are no results to carry.
        ''' </summary>
        Private Sub OnRegisterUseOperationCompleted(ByVal arg As Object)
            If (Not (Me.RegisterUseCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent RegisterUseCompleted(Me, New System.ComponentModel.AsyncCompletedEventArgs(invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Takes no arguments and returns a string array deserialized from the repeated elements of
        ''' the response.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("Ixbetix.WebService/GetLanguageFilesList", RequestNamespace:="Ixbetix.WebService", ResponseNamespace:="Ixbetix.WebService", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GetLanguageFilesList() As String()
            ' An array with upper bound -1 has zero elements, so the request body carries only the
            ' operation's wrapper element.
            Dim results() As Object = Me.Invoke("GetLanguageFilesList", New Object(-1) {})
            Return CType(results(0),String())
        End Function
        
        Public Overloads Sub GetLanguageFilesListAsync()
            Me.GetLanguageFilesListAsync(Nothing)
        End Sub
        
        Public Overloads Sub GetLanguageFilesListAsync(ByVal userState As Object)
            If (Me.GetLanguageFilesListOperationCompleted Is Nothing) Then
                Me.GetLanguageFilesListOperationCompleted = AddressOf Me.OnGetLanguageFilesListOperationCompleted
            End If
            ' Uses the same empty argument array as the blocking call. The array of names arrives
            ' through GetLanguageFilesListCompleted.
            Me.InvokeAsync("GetLanguageFilesList", New Object(-1) {}, Me.GetLanguageFilesListOperationCompleted, userState)
        End Sub
        
        Private Sub OnGetLanguageFilesListOperationCompleted(ByVal arg As Object)
            If (Not (Me.GetLanguageFilesListCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent GetLanguageFilesListCompleted(Me, New GetLanguageFilesListCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' The search string is sent as given, and the result is a single string the code does not
        ''' parse.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("Ixbetix.WebService/ApplicationSearch", RequestNamespace:="Ixbetix.WebService", ResponseNamespace:="Ixbetix.WebService", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function ApplicationSearch(ByVal AccessPassword As String, ByVal SearchString As String) As String
            Dim results() As Object = Me.Invoke("ApplicationSearch", New Object() {AccessPassword, SearchString})
            Return CType(results(0),String)
        End Function
        
        Public Overloads Sub ApplicationSearchAsync(ByVal AccessPassword As String, ByVal SearchString As String)
            Me.ApplicationSearchAsync(AccessPassword, SearchString, Nothing)
        End Sub
        
        Public Overloads Sub ApplicationSearchAsync(ByVal AccessPassword As String, ByVal SearchString As String, ByVal userState As Object)
            If (Me.ApplicationSearchOperationCompleted Is Nothing) Then
                Me.ApplicationSearchOperationCompleted = AddressOf Me.OnApplicationSearchOperationCompleted
            End If
            Me.InvokeAsync("ApplicationSearch", New Object() {AccessPassword, SearchString}, Me.ApplicationSearchOperationCompleted, userState)
        End Sub
        
        Private Sub OnApplicationSearchOperationCompleted(ByVal arg As Object)
            If (Not (Me.ApplicationSearchCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent ApplicationSearchCompleted(Me, New ApplicationSearchCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Returns a DataSet that the XML serializer rebuilds from the schema and data in the
        ''' response, with tables and columns defined by the server.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("Ixbetix.WebService/ApplicationDetails", RequestNamespace:="Ixbetix.WebService", ResponseNamespace:="Ixbetix.WebService", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function ApplicationDetails(ByVal AccessPassword As String, ByVal ApplicationName As String) As System.Data.DataSet
            Dim results() As Object = Me.Invoke("ApplicationDetails", New Object() {AccessPassword, ApplicationName})
            ' The cast fails only if the response element does not deserialize as a DataSet. An
            ' empty result still arrives as a DataSet object or as Nothing.
            Return CType(results(0),System.Data.DataSet)
        End Function
        
        Public Overloads Sub ApplicationDetailsAsync(ByVal AccessPassword As String, ByVal ApplicationName As String)
            Me.ApplicationDetailsAsync(AccessPassword, ApplicationName, Nothing)
        End Sub
        
        Public Overloads Sub ApplicationDetailsAsync(ByVal AccessPassword As String, ByVal ApplicationName As String, ByVal userState As Object)
            If (Me.ApplicationDetailsOperationCompleted Is Nothing) Then
                Me.ApplicationDetailsOperationCompleted = AddressOf Me.OnApplicationDetailsOperationCompleted
            End If
            Me.InvokeAsync("ApplicationDetails", New Object() {AccessPassword, ApplicationName}, Me.ApplicationDetailsOperationCompleted, userState)
        End Sub
        
        Private Sub OnApplicationDetailsOperationCompleted(ByVal arg As Object)
            If (Not (Me.ApplicationDetailsCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent ApplicationDetailsCompleted(Me, New ApplicationDetailsCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Filter is passed through unchanged, and the server's matches come back as a DataSet.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("Ixbetix.WebService/ApplicationListForSearch", RequestNamespace:="Ixbetix.WebService", ResponseNamespace:="Ixbetix.WebService", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function ApplicationListForSearch(ByVal AccessPassword As String, ByVal Filter As String) As System.Data.DataSet
            Dim results() As Object = Me.Invoke("ApplicationListForSearch", New Object() {AccessPassword, Filter})
            Return CType(results(0),System.Data.DataSet)
        End Function
        
        Public Overloads Sub ApplicationListForSearchAsync(ByVal AccessPassword As String, ByVal Filter As String)
            Me.ApplicationListForSearchAsync(AccessPassword, Filter, Nothing)
        End Sub
        
        Public Overloads Sub ApplicationListForSearchAsync(ByVal AccessPassword As String, ByVal Filter As String, ByVal userState As Object)
            If (Me.ApplicationListForSearchOperationCompleted Is Nothing) Then
                Me.ApplicationListForSearchOperationCompleted = AddressOf Me.OnApplicationListForSearchOperationCompleted
            End If
            Me.InvokeAsync("ApplicationListForSearch", New Object() {AccessPassword, Filter}, Me.ApplicationListForSearchOperationCompleted, userState)
        End Sub
        
        Private Sub OnApplicationListForSearchOperationCompleted(ByVal arg As Object)
            If (Not (Me.ApplicationListForSearchCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent ApplicationListForSearchCompleted(Me, New ApplicationListForSearchCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Takes the same inputs as ApplicationDetails but calls a different action, and returns
        ''' the image information as a DataSet.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("Ixbetix.WebService/SearchForImages", RequestNamespace:="Ixbetix.WebService", ResponseNamespace:="Ixbetix.WebService", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function SearchForImages(ByVal AccessPassword As String, ByVal ApplicationName As String) As System.Data.DataSet
            Dim results() As Object = Me.Invoke("SearchForImages", New Object() {AccessPassword, ApplicationName})
            Return CType(results(0),System.Data.DataSet)
        End Function
        
        Public Overloads Sub SearchForImagesAsync(ByVal AccessPassword As String, ByVal ApplicationName As String)
            Me.SearchForImagesAsync(AccessPassword, ApplicationName, Nothing)
        End Sub
        
        Public Overloads Sub SearchForImagesAsync(ByVal AccessPassword As String, ByVal ApplicationName As String, ByVal userState As Object)
            If (Me.SearchForImagesOperationCompleted Is Nothing) Then
                Me.SearchForImagesOperationCompleted = AddressOf Me.OnSearchForImagesOperationCompleted
            End If
            Me.InvokeAsync("SearchForImages", New Object() {AccessPassword, ApplicationName}, Me.SearchForImagesOperationCompleted, userState)
        End Sub
        
        Private Sub OnSearchForImagesOperationCompleted(ByVal arg As Object)
            If (Not (Me.SearchForImagesCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent SearchForImagesCompleted(Me, New SearchForImagesCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Takes no arguments, like GetLanguageFilesList, and returns a single string.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("Ixbetix.WebService/GetUpdateInformation", RequestNamespace:="Ixbetix.WebService", ResponseNamespace:="Ixbetix.WebService", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GetUpdateInformation() As String
            Dim results() As Object = Me.Invoke("GetUpdateInformation", New Object(-1) {})
            Return CType(results(0),String)
        End Function
        
        Public Overloads Sub GetUpdateInformationAsync()
            Me.GetUpdateInformationAsync(Nothing)
        End Sub
        
        Public Overloads Sub GetUpdateInformationAsync(ByVal userState As Object)
            If (Me.GetUpdateInformationOperationCompleted Is Nothing) Then
                Me.GetUpdateInformationOperationCompleted = AddressOf Me.OnGetUpdateInformationOperationCompleted
            End If
            ' Sends the zero-element argument array. The string arrives through
            ' GetUpdateInformationCompleted.
            Me.InvokeAsync("GetUpdateInformation", New Object(-1) {}, Me.GetUpdateInformationOperationCompleted, userState)
        End Sub
        
        Private Sub OnGetUpdateInformationOperationCompleted(ByVal arg As Object)
            If (Not (Me.GetUpdateInformationCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent GetUpdateInformationCompleted(Me, New GetUpdateInformationCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Also OneWay: the caller learns nothing about how the server handled the data. Uptime is
        ''' a Long while the other counts are Integer. Each string array is serialized as a list of
        ''' child elements inside its own parameter element.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("Ixbetix.WebService/UpdateStatDetails", RequestNamespace:="Ixbetix.WebService", OneWay:=true, Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Sub UpdateStatDetails(ByVal LicenseEmail As String, ByVal GuestVisitors As Integer, ByVal MemberVisitors As Integer, ByVal AverageStayTime As Integer, ByVal NumberOfMembers As Integer, ByVal Country As String, ByVal NumberOfLicenses As Integer, ByVal IPAddress As String, ByVal ExecutableVersion As String, ByVal Uptime As Long, ByVal MostPopularGames() As String, ByVal ClientIPAddresses() As String)
            ' Twelve values in declaration order. The two arrays are sent as they are, and the
            ' result array is ignored.
            Me.Invoke("UpdateStatDetails", New Object() {LicenseEmail, GuestVisitors, MemberVisitors, AverageStayTime, NumberOfMembers, Country, NumberOfLicenses, IPAddress, ExecutableVersion, Uptime, MostPopularGames, ClientIPAddresses})
        End Sub
        
        Public Overloads Sub UpdateStatDetailsAsync(ByVal LicenseEmail As String, ByVal GuestVisitors As Integer, ByVal MemberVisitors As Integer, ByVal AverageStayTime As Integer, ByVal NumberOfMembers As Integer, ByVal Country As String, ByVal NumberOfLicenses As Integer, ByVal IPAddress As String, ByVal ExecutableVersion As String, ByVal Uptime As Long, ByVal MostPopularGames() As String, ByVal ClientIPAddresses() As String)
            Me.UpdateStatDetailsAsync(LicenseEmail, GuestVisitors, MemberVisitors, AverageStayTime, NumberOfMembers, Country, NumberOfLicenses, IPAddress, ExecutableVersion, Uptime, MostPopularGames, ClientIPAddresses, Nothing)
        End Sub
        
        Public Overloads Sub UpdateStatDetailsAsync(ByVal LicenseEmail As String, ByVal GuestVisitors As Integer, ByVal MemberVisitors As Integer, ByVal AverageStayTime As Integer, ByVal NumberOfMembers As Integer, ByVal Country As String, ByVal NumberOfLicenses As Integer, ByVal IPAddress As String, ByVal ExecutableVersion As String, ByVal Uptime As Long, ByVal MostPopularGames() As String, ByVal ClientIPAddresses() As String, ByVal userState As Object)
            If (Me.UpdateStatDetailsOperationCompleted Is Nothing) Then
                Me.UpdateStatDetailsOperationCompleted = AddressOf Me.OnUpdateStatDetailsOperationCompleted
            End If
            ' Completion reports only transport errors or cancellation, since the operation has no
            ' outputs.
            Me.InvokeAsync("UpdateStatDetails", New Object() {LicenseEmail, GuestVisitors, MemberVisitors, AverageStayTime, NumberOfMembers, Country, NumberOfLicenses, IPAddress, ExecutableVersion, Uptime, MostPopularGames, ClientIPAddresses}, Me.UpdateStatDetailsOperationCompleted, userState)
        End Sub
        
        Private Sub OnUpdateStatDetailsOperationCompleted(ByVal arg As Object)
            If (Not (Me.UpdateStatDetailsCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent UpdateStatDetailsCompleted(Me, New System.ComponentModel.AsyncCompletedEventArgs(invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Not one-way even though it returns nothing. The blocking call waits for the server's
        ''' empty reply, so a SOAP fault surfaces here as an exception. ImgBytes is sent
        ''' base64-encoded, so the request grows by about a third of the byte count.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("Ixbetix.WebService/SendExceptionMail", RequestNamespace:="Ixbetix.WebService", ResponseNamespace:="Ixbetix.WebService", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Sub SendExceptionMail(ByVal Sender As String, ByVal Recipient As String, ByVal Subject As String, ByVal Body As String, <System.Xml.Serialization.XmlElementAttribute(DataType:="base64Binary")> ByVal ImgBytes() As Byte)
            ' The empty reply produces a result array that is not needed.
            Me.Invoke("SendExceptionMail", New Object() {Sender, Recipient, Subject, Body, ImgBytes})
        End Sub
        
        Public Overloads Sub SendExceptionMailAsync(ByVal Sender As String, ByVal Recipient As String, ByVal Subject As String, ByVal Body As String, ByVal ImgBytes() As Byte)
            Me.SendExceptionMailAsync(Sender, Recipient, Subject, Body, ImgBytes, Nothing)
        End Sub
        
        ''' <summary>
        ''' Failures, including server faults, come back only as Error in
        ''' SendExceptionMailCompleted.
        ''' </summary>
        Public Overloads Sub SendExceptionMailAsync(ByVal Sender As String, ByVal Recipient As String, ByVal Subject As String, ByVal Body As String, ByVal ImgBytes() As Byte, ByVal userState As Object)
            If (Me.SendExceptionMailOperationCompleted Is Nothing) Then
                Me.SendExceptionMailOperationCompleted = AddressOf Me.OnSendExceptionMailOperationCompleted
            End If
            Me.InvokeAsync("SendExceptionMail", New Object() {Sender, Recipient, Subject, Body, ImgBytes}, Me.SendExceptionMailOperationCompleted, userState)
        End Sub
        
        Private Sub OnSendExceptionMailOperationCompleted(ByVal arg As Object)
            If (Not (Me.SendExceptionMailCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Uses a plain AsyncCompletedEventArgs because the operation returns no value.
                RaiseEvent SendExceptionMailCompleted(Me, New System.ComponentModel.AsyncCompletedEventArgs(invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Cancels the pending async call registered under this userState. Its Completed event is
        ''' still raised, with Cancelled set. Calls started without a state share one key, so
        ''' passing Nothing targets that stateless call.
        ''' </summary>
        Public Shadows Sub CancelAsync(ByVal userState As Object)
            MyBase.CancelAsync(userState)
        End Sub
        
        Private Function IsLocalFileSystemWebService(ByVal url As String) As Boolean
            ' A missing URL counts as not local, and parsing is skipped.
            If ((url Is Nothing)  _
                        OrElse (url Is String.Empty)) Then
                Return false
            End If
            ' New Uri throws UriFormatException for a relative or malformed URL. That exception
            ' propagates out of the constructor or the Url setter, before any value is stored.
            Dim wsUri As System.Uri = New System.Uri(url)
            If ((wsUri.Port >= 1024)  _
                        AndAlso (String.Compare(wsUri.Host, "localHost", System.StringComparison.OrdinalIgnoreCase) = 0)) Then
                Return true
            End If
            ' Any other host or port keeps the caller's credential settings unchanged.
            Return false
        End Function
    End Class
    
End Namespace
