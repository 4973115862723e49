Imports System
Imports System.ComponentModel
Imports System.Data
Imports System.Diagnostics
Imports System.Web.Services
Imports System.Web.Services.Protocols
Imports System.Xml.Serialization
Imports Microsoft.VisualBasic

Namespace eStockOnlineActivation
    
    ''' <summary>
    ''' SOAP client for the activation web service. Each operation has a blocking method and two
    ''' Async overloads. The blocking method throws SoapException when the service returns a fault
    ''' and WebException on transport failure. The Async overloads return at once and report through
    ''' a Completed event. Requests are built in the tempuri namespace under the ActivationSoap
    ''' binding, so the service must use the same names.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.0.30319.17929"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Web.Services.WebServiceBindingAttribute(Name:="ActivationSoap", [Namespace]:="http://tempuri.org/")>  _
    Public Class Activation
        Inherits System.Web.Services.Protocols.SoapHttpClientProtocol
        
        ''' <summary>
        ''' These callback delegates are one per operation. Each is created on the first Async call
        ''' of its operation and reused by every later call.
        ''' </summary>
        Private GetCustomerRecordByProductSerialOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' The callback stored here reads the GetCustomerRecordCompleted event only when the
        ''' response arrives, so a handler added after GetCustomerRecordAsync starts but before the
        ''' reply still runs.
        ''' </summary>
        Private GetCustomerRecordOperationCompleted As System.Threading.SendOrPostCallback
        
        Private InsertCustomerRecordOperationCompleted As System.Threading.SendOrPostCallback
        
        Private InsertCustomerRecordByProductSerialOperationCompleted As System.Threading.SendOrPostCallback
        
        Private GenerateActivationCodeNewOperationCompleted As System.Threading.SendOrPostCallback
        
        Private GenerateActivationCodeOperationCompleted As System.Threading.SendOrPostCallback
        
        Private UserAuthenticationOperationCompleted As System.Threading.SendOrPostCallback
        
        Private IsValidWebCredentialOperationCompleted As System.Threading.SendOrPostCallback
        
        Private IsValidProductSerialNumberOperationCompleted As System.Threading.SendOrPostCallback
        
        Private IsValidProductSerialNumberAlreadyActivatedOperationCompleted As System.Threading.SendOrPostCallback
        
        Private IsValidProductSerialNumberByEmailOperationCompleted As System.Threading.SendOrPostCallback
        
        Private GenerateModuleCodeOperationCompleted As System.Threading.SendOrPostCallback
        
        Private GenerateModuleCodeUsingProductSerialNumberOperationCompleted As System.Threading.SendOrPostCallback
        
        Private GetMemberRecordOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' SaveActivationCodeAsync fills this field. The Results array its callback forwards has
        ''' the same layout the blocking SaveActivationCode unpacks: the Integer return, then
        ''' RequestCode, then LicenseID.
        ''' </summary>
        Private SaveActivationCodeOperationCompleted As System.Threading.SendOrPostCallback
        
        Private SavePDAActivationCodeOperationCompleted As System.Threading.SendOrPostCallback
        
        Private SaveActivationCodeNewOperationCompleted As System.Threading.SendOrPostCallback
        
        Private DeActivationOperationCompleted As System.Threading.SendOrPostCallback
        
        Private GetOrderQtyOperationCompleted As System.Threading.SendOrPostCallback
        
        Private IsEmailAlreadyRegisterOperationCompleted As System.Threading.SendOrPostCallback
        
        Private GetActivatedActivationCodeOperationCompleted As System.Threading.SendOrPostCallback
        
        Private GetInstalledCountOperationCompleted As System.Threading.SendOrPostCallback
        
        Private SaveModuleOperationCompleted As System.Threading.SendOrPostCallback
        
        Private PreGenProductSerialNumberOperationCompleted As System.Threading.SendOrPostCallback
        
        Private GetPackageModuleByProductSerialOperationCompleted As System.Threading.SendOrPostCallback
        
        Private EncryptOrderCodeOperationCompleted As System.Threading.SendOrPostCallback
        
        Private DecryptOrderCodeOperationCompleted As System.Threading.SendOrPostCallback
        
        Private EncryptMD5OperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' This field serves the operation named Activation, which the public methods expose as
        ''' CallActivation. It points to OnActivationOperationCompleted, which raises
        ''' CallActivationCompleted.
        ''' </summary>
        Private ActivationOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' This field belongs to ActivationNew. That is a separate service operation from
        ''' Activation, even though both take nineteen strings, so the two callbacks and events stay
        ''' apart.
        ''' </summary>
        Private ActivationNewOperationCompleted As System.Threading.SendOrPostCallback
        
        Private GetPurchasedSummaryOperationCompleted As System.Threading.SendOrPostCallback
        
        Private GetPurchasedSummaryNewOperationCompleted As System.Threading.SendOrPostCallback
        
        Private GetActivationRecordOperationCompleted As System.Threading.SendOrPostCallback
        
        Private GetActivationRecordByProductIDOperationCompleted As System.Threading.SendOrPostCallback
        
        Private GenerateMobileActivationCodeOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' IsActivationCodeCorrectGenAsync fills this field. Its callback raises
        ''' IsActivationCodeCorrectGenCompleted with the service's String at Results index 0.
        ''' </summary>
        Private IsActivationCodeCorrectGenOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' Tracks whether UseDefaultCredentials counts as the caller's own choice. While it is
        ''' False, the Url setter may switch default credentials off when the endpoint moves from a
        ''' local high-port address to any other address. Once it is True, the Url setter never
        ''' touches credentials again.
        ''' </summary>
        Private useDefaultCredentialsSetExplicitly As Boolean
        
        ''' <summary>
        ''' The settings value is read only once, here. A later change to the setting does not move
        ''' an existing instance; it keeps this endpoint until Url is assigned again.
        ''' </summary>
        <System.Diagnostics.DebuggerStepThroughAttribute()>  _
        Public Sub New()
            ' The base constructor runs before any assignment below, so URL and credentials start
            ' from the base class defaults before the settings value is applied.
            MyBase.New
            ' The endpoint is read from the application settings value
            ' clsActivationManager_com_lansalor_www_Activation, so pointing the client at another
            ' server is a settings change. The assignment goes through the shadowing setter below
            ' while the credential flag still holds its default False.
            Me.Url = My.MySettings.Default.clsActivationManager_com_lansalor_www_Activation
            ' When the configured endpoint is a local high-port address, default Windows
            ' credentials are switched on automatically. The flag is left False so that a later
            ' move to a remote URL can switch them off again.
            If (Me.IsLocalFileSystemWebService(Me.Url) = true) Then
                ' This goes through the shadowing UseDefaultCredentials property, which marks the
                ' value as chosen by the caller. The next line undoes that mark.
                Me.UseDefaultCredentials = true
                ' This must come after the line above. The UseDefaultCredentials setter has just
                ' set this flag to True. Left True, it would stop the Url setter from ever
                ' switching default credentials off when the endpoint later moves to a remote
                ' host.
                Me.useDefaultCredentialsSetExplicitly = false
            Else
                ' For any other endpoint the flag is set True, so later Url changes never alter
                ' UseDefaultCredentials. Credentials stay at the base default unless the caller
                ' sets them.
                Me.useDefaultCredentialsSetExplicitly = true
            End If
        End Sub
        
        ''' <summary>
        ''' Shadows the base Url so that each change of endpoint can adjust UseDefaultCredentials.
        ''' Shadows is not an override. Code that sets Url through a SoapHttpClientProtocol or
        ''' WebClientProtocol reference reaches the base property directly and skips this
        ''' adjustment.
        ''' </summary>
        Public Shadows Property Url() As String
            <System.Diagnostics.DebuggerStepThroughAttribute()>  _
            Get
                ' Reads are not adjusted. The getter returns whatever the base holds, including a
                ' value set through a base-class reference that skipped the credential logic in
                ' the setter below.
                Return MyBase.Url
            End Get
            <System.Diagnostics.DebuggerStepThroughAttribute()>  _
            Set
                ' All three conditions must hold. The current URL is local, credentials were
                ' switched on by the constructor rather than by the caller, and the new URL is not
                ' local. Moving from one local high-port URL to another keeps default credentials
                ' on. Moving from a remote URL to a local one never switches them on here.
                If (((Me.IsLocalFileSystemWebService(MyBase.Url) = true)  _
                            AndAlso (Me.useDefaultCredentialsSetExplicitly = false))  _
                            AndAlso (Me.IsLocalFileSystemWebService(value) = false)) Then
                    ' This writes MyBase directly so the flag stays False. Going through the
                    ' shadowing property would mark the setting as the caller's choice.
                    MyBase.UseDefaultCredentials = false
                End If
                ' The base URL is assigned only after the check, because the check reads the old
                ' URL from MyBase.Url.
                MyBase.Url = value
            End Set
        End Property
        
        ''' <summary>
        ''' Shadows the base property only to record that the caller chose a value; reads pass
        ''' straight through. Setting it through a base-class reference does not update the flag, so
        ''' the Url setter may still switch it off later.
        ''' </summary>
        Public Shadows Property UseDefaultCredentials() As Boolean
            <System.Diagnostics.DebuggerStepThroughAttribute()>  _
            Get
                ' Reading needs no flag logic. The value returned is the one requests use,
                ' whichever reference set it.
                Return MyBase.UseDefaultCredentials
            End Get
            <System.Diagnostics.DebuggerStepThroughAttribute()>  _
            Set
                ' The flag below is set even when the value assigned equals the current one. A
                ' no-op assignment still stops the Url setter from ever switching credentials off
                ' later.
                MyBase.UseDefaultCredentials = value
                ' Nothing in this class sets the flag back to False. After any explicit
                ' assignment, later Url changes leave the caller's choice in place.
                Me.useDefaultCredentialsSetExplicitly = true
            End Set
        End Property
        
        ''' <summary>
        ''' Each Completed event is raised only for the matching Async call, never for the blocking
        ''' method. InvokeAsync reports through the synchronization context that was current when
        ''' the call started. In a Windows Forms app, a call started on the UI thread therefore has
        ''' its handlers run on that thread.
        ''' </summary>
        Public Event GetCustomerRecordByProductSerialCompleted As GetCustomerRecordByProductSerialCompletedEventHandler
        
        ''' <summary>
        ''' GetCustomerRecordAsync raises this. The arguments carry the CustomerTable at Results
        ''' index 0, which is Nothing when the response had no record element.
        ''' </summary>
        Public Event GetCustomerRecordCompleted As GetCustomerRecordCompletedEventHandler
        
        ''' <summary>
        ''' Handlers read the Integer return at Results index 0 and the service's CompanyID at index
        ''' 1. This is the same layout the blocking InsertCustomerRecord unpacks.
        ''' </summary>
        Public Event InsertCustomerRecordCompleted As InsertCustomerRecordCompletedEventHandler
        
        ''' <summary>
        ''' This event uses the same Results layout as InsertCustomerRecordCompleted: the Integer
        ''' return first, then the CompanyID the service sent back.
        ''' </summary>
        Public Event InsertCustomerRecordByProductSerialCompleted As InsertCustomerRecordByProductSerialCompletedEventHandler
        
        ''' <summary>
        ''' The activation code from the four-argument operation arrives as a String at Results
        ''' index 0.
        ''' </summary>
        Public Event GenerateActivationCodeNewCompleted As GenerateActivationCodeNewCompletedEventHandler
        
        ''' <summary>
        ''' Only GenerateActivationCodeAsync raises this. Calls to GenerateActivationCodeNewAsync
        ''' report through GenerateActivationCodeNewCompleted instead, although both results are
        ''' Strings.
        ''' </summary>
        Public Event GenerateActivationCodeCompleted As GenerateActivationCodeCompletedEventHandler
        
        ''' <summary>
        ''' This event carries the Integer status the service returned for the email, password and
        ''' order code sent. The service decides what each value means.
        ''' </summary>
        Public Event UserAuthenticationCompleted As UserAuthenticationCompletedEventHandler
        
        ''' <summary>
        ''' This event carries the Integer from IsValidWebCredential. Handlers that test it as a
        ''' Boolean would treat every non-zero status alike.
        ''' </summary>
        Public Event IsValidWebCredentialCompleted As IsValidWebCredentialCompletedEventHandler
        
        ''' <summary>
        ''' Results index 0 holds the service's text about the serial number, and handlers must
        ''' interpret it themselves.
        ''' </summary>
        Public Event IsValidProductSerialNumberCompleted As IsValidProductSerialNumberCompletedEventHandler
        
        ''' <summary>
        ''' This event is kept apart from IsValidProductSerialNumberCompleted. A handler attached to
        ''' one does not hear calls made to the other operation.
        ''' </summary>
        Public Event IsValidProductSerialNumberAlreadyActivatedCompleted As IsValidProductSerialNumberAlreadyActivatedCompletedEventHandler
        
        ''' <summary>
        ''' The text result of the serial-and-email check arrives at Results index 0.
        ''' </summary>
        Public Event IsValidProductSerialNumberByEmailCompleted As IsValidProductSerialNumberByEmailCompletedEventHandler
        
        ''' <summary>
        ''' This event carries the String the service produced from the OrderID sent.
        ''' </summary>
        Public Event GenerateModuleCodeCompleted As GenerateModuleCodeCompletedEventHandler
        
        ''' <summary>
        ''' This event carries the String the service produced from the ProductSerialNumber sent. It
        ''' is raised separately from GenerateModuleCodeCompleted.
        ''' </summary>
        Public Event GenerateModuleCodeUsingProductSerialNumberCompleted As GenerateModuleCodeUsingProductSerialNumberCompletedEventHandler
        
        ''' <summary>
        ''' The CustomerTable for the email and password sent arrives at Results index 0, or Nothing
        ''' when the response held none.
        ''' </summary>
        Public Event GetMemberRecordCompleted As GetMemberRecordCompletedEventHandler
        
        ''' <summary>
        ''' Handlers get three Results entries: the Integer return, then the service's RequestCode
        ''' as a String, then LicenseID as an Integer.
        ''' </summary>
        Public Event SaveActivationCodeCompleted As SaveActivationCodeCompletedEventHandler
        
        ''' <summary>
        ''' This event has the same three-entry Results layout as SaveActivationCodeCompleted, but
        ''' it belongs to the PDA operation.
        ''' </summary>
        Public Event SavePDAActivationCodeCompleted As SavePDAActivationCodeCompletedEventHandler
        
        ''' <summary>
        ''' This event has the same three-entry Results layout as SaveActivationCodeCompleted, and
        ''' it is raised only by SaveActivationCodeNewAsync.
        ''' </summary>
        Public Event SaveActivationCodeNewCompleted As SaveActivationCodeNewCompletedEventHandler
        
        ''' <summary>
        ''' This event carries the Integer the service returned for the uninstall code.
        ''' </summary>
        Public Event DeActivationCompleted As DeActivationCompletedEventHandler
        
        ''' <summary>
        ''' The order quantity arrives as an Integer at Results index 0. A missing value reads as 0.
        ''' </summary>
        Public Event GetOrderQtyCompleted As GetOrderQtyCompletedEventHandler
        
        ''' <summary>
        ''' This event carries the service's text about whether the email is registered. It is a
        ''' String, not a Boolean.
        ''' </summary>
        Public Event IsEmailAlreadyRegisterCompleted As IsEmailAlreadyRegisterCompletedEventHandler
        
        ''' <summary>
        ''' The activation code found for the two machine values and the serial arrives as a String.
        ''' </summary>
        Public Event GetActivatedActivationCodeCompleted As GetActivatedActivationCodeCompletedEventHandler
        
        ''' <summary>
        ''' The installed count arrives as an Integer at Results index 0.
        ''' </summary>
        Public Event GetInstalledCountCompleted As GetInstalledCountCompletedEventHandler
        
        ''' <summary>
        ''' This event carries the Integer the service returned after saving the package for the
        ''' order.
        ''' </summary>
        Public Event SaveModuleCompleted As SaveModuleCompletedEventHandler
        
        ''' <summary>
        ''' This event carries the Integer result of the pre-generation request for the order code.
        ''' </summary>
        Public Event PreGenProductSerialNumberCompleted As PreGenProductSerialNumberCompletedEventHandler
        
        ''' <summary>
        ''' The package and module text for the serial arrives as a String at Results index 0.
        ''' </summary>
        Public Event GetPackageModuleByProductSerialCompleted As GetPackageModuleByProductSerialCompletedEventHandler
        
        ''' <summary>
        ''' The service's encoded form of the order code arrives as a String. Nothing is computed on
        ''' this side.
        ''' </summary>
        Public Event EncryptOrderCodeCompleted As EncryptOrderCodeCompletedEventHandler
        
        ''' <summary>
        ''' This event carries the String the service produced when decoding the order code.
        ''' </summary>
        Public Event DecryptOrderCodeCompleted As DecryptOrderCodeCompletedEventHandler
        
        ''' <summary>
        ''' This event carries the String the service computed from the input string.
        ''' </summary>
        Public Event EncryptMD5Completed As EncryptMD5CompletedEventHandler
        
        ''' <summary>
        ''' Named after the CallActivation method, while the SOAP operation it reports on is
        ''' Activation.
        ''' </summary>
        Public Event CallActivationCompleted As CallActivationCompletedEventHandler
        
        ''' <summary>
        ''' This event carries the String from the ActivationNew operation. CallActivation results
        ''' report through CallActivationCompleted instead.
        ''' </summary>
        Public Event ActivationNewCompleted As ActivationNewCompletedEventHandler
        
        ''' <summary>
        ''' The DataTable read from the response arrives at Results index 0.
        ''' </summary>
        Public Event GetPurchasedSummaryCompleted As GetPurchasedSummaryCompletedEventHandler
        
        ''' <summary>
        ''' This event carries the DataTable from GetPurchasedSummaryNew. Handlers for
        ''' GetPurchasedSummaryCompleted do not receive it.
        ''' </summary>
        Public Event GetPurchasedSummaryNewCompleted As GetPurchasedSummaryNewCompletedEventHandler
        
        ''' <summary>
        ''' The DataTable of activation records for the order code arrives at Results index 0.
        ''' </summary>
        Public Event GetActivationRecordCompleted As GetActivationRecordCompletedEventHandler
        
        ''' <summary>
        ''' This event carries the DataTable for the order code and product ID pair.
        ''' </summary>
        Public Event GetActivationRecordByProductIDCompleted As GetActivationRecordByProductIDCompletedEventHandler
        
        ''' <summary>
        ''' The mobile activation code for the device and module arrives as a String.
        ''' </summary>
        Public Event GenerateMobileActivationCodeCompleted As GenerateMobileActivationCodeCompletedEventHandler
        
        ''' <summary>
        ''' This event carries the service's text verdict for the code and hash sent.
        ''' </summary>
        Public Event IsActivationCodeCorrectGenCompleted As IsActivationCodeCorrectGenCompletedEventHandler
        
        ''' <summary>
        ''' The wrapped literal style makes each parameter name the XML element name in the request.
        ''' Renaming ProductSerialNumber changes what is sent, and the service would no longer
        ''' receive the value. This rule holds for every operation in the class.
        ''' </summary>
        <System.Diagnostics.DebuggerStepThroughAttribute(),  _
         System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/GetCustomerRecordByProductSerial", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GetCustomerRecordByProductSerial(ByVal ProductSerialNumber As String) As CustomerTable
                ' The string names the SOAP operation. The values are paired with the method's
                ' parameters by position.
                Dim results() As Object = Me.Invoke("GetCustomerRecordByProductSerial", New Object() {ProductSerialNumber})
                ' Only index 0 exists here, because this operation has no ByRef parameters. If one
                ' were added, its value would follow at index 1.
                Return CType(results(0),CustomerTable)
        End Function
        
        ''' <summary>
        ''' This overload passes Nothing as userState. Calls made through it cannot be told apart in
        ''' the handler, and none of them can be cancelled on its own.
        ''' </summary>
        <System.Diagnostics.DebuggerStepThroughAttribute()>  _
        Public Overloads Sub GetCustomerRecordByProductSerialAsync(ByVal ProductSerialNumber As String)
            ' This overload forwards to the userState overload, so the delegate set-up there
            ' covers calls made through this one too.
            Me.GetCustomerRecordByProductSerialAsync(ProductSerialNumber, Nothing)
        End Sub
        
        ''' <summary>
        ''' The base class rejects, with ArgumentException, a non-Nothing userState that is still in
        ''' use by a pending call. Give each concurrent call its own userState if it may need to be
        ''' cancelled or identified.
        ''' </summary>
        <System.Diagnostics.DebuggerStepThroughAttribute()>  _
        Public Overloads Sub GetCustomerRecordByProductSerialAsync(ByVal ProductSerialNumber As String, ByVal userState As Object)
            ' The delegate is bound once and kept, so repeated calls do not allocate a new
            ' callback.
            If (Me.GetCustomerRecordByProductSerialOperationCompleted Is Nothing) Then
                ' AddressOf binds to this instance. The callback therefore raises events on the
                ' same client object that started the call.
                Me.GetCustomerRecordByProductSerialOperationCompleted = AddressOf Me.OnGetCustomerRecordByProductSerialOperationCompleted
            End If
            ' InvokeAsync returns before the request is answered. A SOAP fault or a transport
            ' failure reaches the callback in its arguments; it is not thrown back to this caller.
            Me.InvokeAsync("GetCustomerRecordByProductSerial", New Object() {ProductSerialNumber}, Me.GetCustomerRecordByProductSerialOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' This runs when InvokeAsync finishes, whether the call succeeded, failed or was
        ''' cancelled. A failure arrives in invokeArgs.Error instead of being thrown.
        ''' </summary>
        Private Sub OnGetCustomerRecordByProductSerialOperationCompleted(ByVal e As Object)
            ' This reads the hidden backing field that Visual Basic creates for the event. With no
            ' subscriber, the result is dropped and no event arguments are built.
            If (Not (Me.GetCustomerRecordByProductSerialCompletedEvent) Is Nothing) Then
                ' The base class always passes InvokeCompletedEventArgs to this callback. It
                ' carries Results, Error, Cancelled and UserState, and all four are forwarded
                ' unchanged.
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(e,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' When Error is set or Cancelled is True, the results are not a usable response.
                RaiseEvent GetCustomerRecordByProductSerialCompleted(Me, New GetCustomerRecordByProductSerialCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' The parameter name LicenseID is the request element name, so it must keep this exact
        ''' spelling.
        ''' </summary>
        <System.Diagnostics.DebuggerStepThroughAttribute(),  _
         System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/GetCustomerRecord", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GetCustomerRecord(ByVal LicenseID As String) As CustomerTable
                ' The array holds one value because the operation takes one parameter. A parameter
                ' added to the signature must be added here in the same position.
                Dim results() As Object = Me.Invoke("GetCustomerRecord", New Object() {LicenseID})
                ' A response without a customer element gives Nothing here, because CType of
                ' Nothing to a class type is Nothing.
                Return CType(results(0),CustomerTable)
        End Function
        
        <System.Diagnostics.DebuggerStepThroughAttribute()>  _
        Public Overloads Sub GetCustomerRecordAsync(ByVal LicenseID As String)
            ' Nothing is passed as userState. In a handler, these calls differ only by their
            ' results.
            Me.GetCustomerRecordAsync(LicenseID, Nothing)
        End Sub
        
        <System.Diagnostics.DebuggerStepThroughAttribute()>  _
        Public Overloads Sub GetCustomerRecordAsync(ByVal LicenseID As String, ByVal userState As Object)
            ' Only the first call through either overload creates the delegate. The If leaves an
            ' existing one in place.
            If (Me.GetCustomerRecordOperationCompleted Is Nothing) Then
                Me.GetCustomerRecordOperationCompleted = AddressOf Me.OnGetCustomerRecordOperationCompleted
            End If
            ' The same operation name and value order as the blocking method are used, so both
            ' paths send the same request body.
            Me.InvokeAsync("GetCustomerRecord", New Object() {LicenseID}, Me.GetCustomerRecordOperationCompleted, userState)
        End Sub
        
        Private Sub OnGetCustomerRecordOperationCompleted(ByVal e As Object)
            ' The event is tested when the response arrives, not when the call starts. Removing
            ' every handler before the reply drops the result silently.
            If (Not (Me.GetCustomerRecordCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(e,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' The sender passed is this client, so one handler can serve several Activation
                ' instances and tell them apart by sender.
                RaiseEvent GetCustomerRecordCompleted(Me, New GetCustomerRecordCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' CompanyID is ByRef. Its current value is sent with the request, and the value in the
        ''' response overwrites the caller's variable when the call returns.
        ''' </summary>
        <System.Diagnostics.DebuggerStepThroughAttribute(),  _
         System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/InsertCustomerRecord", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function InsertCustomerRecord(ByVal RequestCode As String, ByVal tCustomer As CustomerTable, ByRef CompanyID As Integer) As Integer
                ' The array order must match the parameter order, because the base class pairs
                ' each value with a parameter by position.
                Dim results() As Object = Me.Invoke("InsertCustomerRecord", New Object() {RequestCode, tCustomer, CompanyID})
                ' The response array holds the return value at index 0, followed by the ByRef
                ' values in parameter order. CompanyID is the only ByRef here, so it sits at index
                ' 1. CType turns a Nothing entry into 0 for Integer, so a missing value cannot be
                ' told apart from 0.
                CompanyID = CType(results(1),Integer)
                ' The return and CompanyID come from the same array, so the order of the two
                ' assignments does not affect either value.
                Return CType(results(0),Integer)
        End Function
        
        ''' <summary>
        ''' Here CompanyID is ByVal, unlike in the blocking method. The caller's variable is never
        ''' updated, and the service's CompanyID must be read from the Completed arguments.
        ''' </summary>
        <System.Diagnostics.DebuggerStepThroughAttribute()>  _
        Public Overloads Sub InsertCustomerRecordAsync(ByVal RequestCode As String, ByVal tCustomer As CustomerTable, ByVal CompanyID As Integer)
            Me.InsertCustomerRecordAsync(RequestCode, tCustomer, CompanyID, Nothing)
        End Sub
        
        <System.Diagnostics.DebuggerStepThroughAttribute()>  _
        Public Overloads Sub InsertCustomerRecordAsync(ByVal RequestCode As String, ByVal tCustomer As CustomerTable, ByVal CompanyID As Integer, ByVal userState As Object)
            If (Me.InsertCustomerRecordOperationCompleted Is Nothing) Then
                Me.InsertCustomerRecordOperationCompleted = AddressOf Me.OnInsertCustomerRecordOperationCompleted
            End If
            ' The three values keep the blocking call's order, so the request body is the same.
            ' Only the way the reply is delivered differs.
            Me.InvokeAsync("InsertCustomerRecord", New Object() {RequestCode, tCustomer, CompanyID}, Me.InsertCustomerRecordOperationCompleted, userState)
        End Sub
        
        Private Sub OnInsertCustomerRecordOperationCompleted(ByVal e As Object)
            If (Not (Me.InsertCustomerRecordCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(e,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' The typed arguments wrap the whole Results array, so both the return value and
                ' the returned CompanyID are available to the handler.
                RaiseEvent InsertCustomerRecordCompleted(Me, New InsertCustomerRecordCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Like InsertCustomerRecord, CompanyID is sent and then overwritten with the value the
        ''' service returns.
        ''' </summary>
        <System.Diagnostics.DebuggerStepThroughAttribute(),  _
         System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/InsertCustomerRecordByProductSerial", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function InsertCustomerRecordByProductSerial(ByVal ProductSerial As String, ByRef CompanyID As Integer) As Integer
                ' ProductSerial is sent first and CompanyID second. Their element names come from
                ' these parameter names, not from the Insert operation's other parameters.
                Dim results() As Object = Me.Invoke("InsertCustomerRecordByProductSerial", New Object() {ProductSerial, CompanyID})
                ' The single ByRef value is at index 1, after the return value at index 0.
                CompanyID = CType(results(1),Integer)
                ' Indexes 0 and 1 both hold Integers. Swapping them would still compile but would
                ' exchange the return value and CompanyID.
                Return CType(results(0),Integer)
        End Function
        
        ''' <summary>
        ''' CompanyID is ByVal in both Async overloads. The value the service returns is at Results
        ''' index 1 of the Completed arguments.
        ''' </summary>
        <System.Diagnostics.DebuggerStepThroughAttribute()>  _
        Public Overloads Sub InsertCustomerRecordByProductSerialAsync(ByVal ProductSerial As String, ByVal CompanyID As Integer)
            Me.InsertCustomerRecordByProductSerialAsync(ProductSerial, CompanyID, Nothing)
        End Sub
        
        <System.Diagnostics.DebuggerStepThroughAttribute()>  _
        Public Overloads Sub InsertCustomerRecordByProductSerialAsync(ByVal ProductSerial As String, ByVal CompanyID As Integer, ByVal userState As Object)
            If (Me.InsertCustomerRecordByProductSerialOperationCompleted Is Nothing) Then
                Me.InsertCustomerRecordByProductSerialOperationCompleted = AddressOf Me.OnInsertCustomerRecordByProductSerialOperationCompleted
            End If
            ' Two values are sent, matching the blocking method's order, so the service sees the
            ' same request either way.
            Me.InvokeAsync("InsertCustomerRecordByProductSerial", New Object() {ProductSerial, CompanyID}, Me.InsertCustomerRecordByProductSerialOperationCompleted, userState)
        End Sub
        
        Private Sub OnInsertCustomerRecordByProductSerialOperationCompleted(ByVal e As Object)
            If (Not (Me.InsertCustomerRecordByProductSerialCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(e,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Handlers receive the return and CompanyID together, because the arguments carry
                ' the whole Results array.
                RaiseEvent InsertCustomerRecordByProductSerialCompleted(Me, New InsertCustomerRecordByProductSerialCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' The four String values are sent in this order. Swapping LicenseType, RequestCode,
        ''' ModuleCode or PackageCode compiles but sends each value under the wrong element.
        ''' </summary>
        <System.Diagnostics.DebuggerStepThroughAttribute(),  _
         System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/GenerateActivationCodeNew", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GenerateActivationCodeNew(ByVal LicenseType As String, ByVal RequestCode As String, ByVal ModuleCode As String, ByVal PackageCode As String) As String
                Dim results() As Object = Me.Invoke("GenerateActivationCodeNew", New Object() {LicenseType, RequestCode, ModuleCode, PackageCode})
                ' A String result of Nothing means the response held no result element, because
                ' CType passes Nothing through for String.
                Return CType(results(0),String)
        End Function
        
        <System.Diagnostics.DebuggerStepThroughAttribute()>  _
        Public Overloads Sub GenerateActivationCodeNewAsync(ByVal LicenseType As String, ByVal RequestCode As String, ByVal ModuleCode As String, ByVal PackageCode As String)
            ' The four strings keep their positions when forwarded. PackageCode stays last, and
            ' the userState Nothing is appended after it.
            Me.GenerateActivationCodeNewAsync(LicenseType, RequestCode, ModuleCode, PackageCode, Nothing)
        End Sub
        
        <System.Diagnostics.DebuggerStepThroughAttribute()>  _
        Public Overloads Sub GenerateActivationCodeNewAsync(ByVal LicenseType As String, ByVal RequestCode As String, ByVal ModuleCode As String, ByVal PackageCode As String, ByVal userState As Object)
            If (Me.GenerateActivationCodeNewOperationCompleted Is Nothing) Then
                Me.GenerateActivationCodeNewOperationCompleted = AddressOf Me.OnGenerateActivationCodeNewOperationCompleted
            End If
            ' This is a second place where the four-value order must match the parameter list.
            ' Changing the blocking method's order without this one would make the two paths send
            ' different requests.
            Me.InvokeAsync("GenerateActivationCodeNew", New Object() {LicenseType, RequestCode, ModuleCode, PackageCode}, Me.GenerateActivationCodeNewOperationCompleted, userState)
        End Sub
        
        Private Sub OnGenerateActivationCodeNewOperationCompleted(ByVal e As Object)
            If (Not (Me.GenerateActivationCodeNewCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(e,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent GenerateActivationCodeNewCompleted(Me, New GenerateActivationCodeNewCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' This has the same first three parameters as GenerateActivationCodeNew, without
        ''' PackageCode; it is a separate operation on the service.
        ''' </summary>
        <System.Diagnostics.DebuggerStepThroughAttribute(),  _
         System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/GenerateActivationCode", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GenerateActivationCode(ByVal LicenseType As String, ByVal RequestCode As String, ByVal ModuleCode As String) As String
                ' This call is sent as the GenerateActivationCode operation. Switching a caller to
                ' GenerateActivationCodeNew changes which service operation runs, not just how
                ' many arguments are sent.
                Dim results() As Object = Me.Invoke("GenerateActivationCode", New Object() {LicenseType, RequestCode, ModuleCode})
                Return CType(results(0),String)
        End Function
        
        <System.Diagnostics.DebuggerStepThroughAttribute()>  _
        Public Overloads Sub GenerateActivationCodeAsync(ByVal LicenseType As String, ByVal RequestCode As String, ByVal ModuleCode As String)
            Me.GenerateActivationCodeAsync(LicenseType, RequestCode, ModuleCode, Nothing)
        End Sub
        
        <System.Diagnostics.DebuggerStepThroughAttribute()>  _
        Public Overloads Sub GenerateActivationCodeAsync(ByVal LicenseType As String, ByVal RequestCode As String, ByVal ModuleCode As String, ByVal userState As Object)
            If (Me.GenerateActivationCodeOperationCompleted Is Nothing) Then
                Me.GenerateActivationCodeOperationCompleted = AddressOf Me.OnGenerateActivationCodeOperationCompleted
            End If
            ' Three values are sent, with no PackageCode element, which keeps this request
            ' distinct from the New variant's.
            Me.InvokeAsync("GenerateActivationCode", New Object() {LicenseType, RequestCode, ModuleCode}, Me.GenerateActivationCodeOperationCompleted, userState)
        End Sub
        
        Private Sub OnGenerateActivationCodeOperationCompleted(ByVal e As Object)
            If (Not (Me.GenerateActivationCodeCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(e,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' These arguments are a different type from
                ' GenerateActivationCodeNewCompletedEventArgs. Code that handles both must be
                ' written twice or take a shared base type.
                RaiseEvent GenerateActivationCodeCompleted(Me, New GenerateActivationCodeCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' The Integer result is defined by the service; this class passes it through unchanged. If
        ''' the value is absent, CType yields 0.
        ''' </summary>
        <System.Diagnostics.DebuggerStepThroughAttribute(),  _
         System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/UserAuthentication", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function UserAuthentication(ByVal Email As String, ByVal Password As String, ByVal OrderCode As String) As Integer
                ' Email, Password and OrderCode go into the request body as plain element values.
                Dim results() As Object = Me.Invoke("UserAuthentication", New Object() {Email, Password, OrderCode})
                Return CType(results(0),Integer)
        End Function
        
        <System.Diagnostics.DebuggerStepThroughAttribute()>  _
        Public Overloads Sub UserAuthenticationAsync(ByVal Email As String, ByVal Password As String, ByVal OrderCode As String)
            ' The three credential values are forwarded in the same order, and Nothing is added as
            ' userState.
            Me.UserAuthenticationAsync(Email, Password, OrderCode, Nothing)
        End Sub
        
        <System.Diagnostics.DebuggerStepThroughAttribute()>  _
        Public Overloads Sub UserAuthenticationAsync(ByVal Email As String, ByVal Password As String, ByVal OrderCode As String, ByVal userState As Object)
            If (Me.UserAuthenticationOperationCompleted Is Nothing) Then
                Me.UserAuthenticationOperationCompleted = AddressOf Me.OnUserAuthenticationOperationCompleted
            End If
            ' Email, Password and OrderCode keep the blocking method's order. The service pairs
            ' them with its own parameters by the element names built from these names.
            Me.InvokeAsync("UserAuthentication", New Object() {Email, Password, OrderCode}, Me.UserAuthenticationOperationCompleted, userState)
        End Sub
        
        Private Sub OnUserAuthenticationOperationCompleted(ByVal e As Object)
            If (Not (Me.UserAuthenticationCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(e,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' The Integer status reaches the handler through Results. Reading it while Error
                ' is set gives no status from the service.
                RaiseEvent UserAuthenticationCompleted(Me, New UserAuthenticationCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' The result is an Integer status chosen by the service, not a Boolean, despite the Is
        ''' prefix.
        ''' </summary>
        <System.Diagnostics.DebuggerStepThroughAttribute(),  _
         System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/IsValidWebCredential", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function IsValidWebCredential(ByVal Email As String, ByVal Password As String) As Integer
                Dim results() As Object = Me.Invoke("IsValidWebCredential", New Object() {Email, Password})
                ' CType unboxes the deserialized Integer. A Nothing entry becomes 0, so a missing
                ' result and a status of 0 look the same.
                Return CType(results(0),Integer)
        End Function
        
        <System.Diagnostics.DebuggerStepThroughAttribute()>  _
        Public Overloads Sub IsValidWebCredentialAsync(ByVal Email As String, ByVal Password As String)
            Me.IsValidWebCredentialAsync(Email, Password, Nothing)
        End Sub
        
        <System.Diagnostics.DebuggerStepThroughAttribute()>  _
        Public Overloads Sub IsValidWebCredentialAsync(ByVal Email As String, ByVal Password As String, ByVal userState As Object)
            If (Me.IsValidWebCredentialOperationCompleted Is Nothing) Then
                Me.IsValidWebCredentialOperationCompleted = AddressOf Me.OnIsValidWebCredentialOperationCompleted
            End If
            ' Two values are sent, Email then Password. Swapping the arguments at a call site
            ' compiles and sends each under the other's element.
            Me.InvokeAsync("IsValidWebCredential", New Object() {Email, Password}, Me.IsValidWebCredentialOperationCompleted, userState)
        End Sub
        
        Private Sub OnIsValidWebCredentialOperationCompleted(ByVal e As Object)
            If (Not (Me.IsValidWebCredentialCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(e,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' The status arrives at Results index 0 of the forwarded array.
                RaiseEvent IsValidWebCredentialCompleted(Me, New IsValidWebCredentialCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' This returns the service's text, not a Boolean. The caller must interpret the string,
        ''' and Nothing is possible when the element is absent.
        ''' </summary>
        <System.Diagnostics.DebuggerStepThroughAttribute(),  _
         System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/IsValidProductSerialNumber", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function IsValidProductSerialNumber(ByVal ProductSerial As String) As String
                Dim results() As Object = Me.Invoke("IsValidProductSerialNumber", New Object() {ProductSerial})
                ' A non-empty string is whatever text the service chose. This method does no
                ' parsing or checking of it.
                Return CType(results(0),String)
        End Function
        
        <System.Diagnostics.DebuggerStepThroughAttribute()>  _
        Public Overloads Sub IsValidProductSerialNumberAsync(ByVal ProductSerial As String)
            Me.IsValidProductSerialNumberAsync(ProductSerial, Nothing)
        End Sub
        
        <System.Diagnostics.DebuggerStepThroughAttribute()>  _
        Public Overloads Sub IsValidProductSerialNumberAsync(ByVal ProductSerial As String, ByVal userState As Object)
            If (Me.IsValidProductSerialNumberOperationCompleted Is Nothing) Then
                Me.IsValidProductSerialNumberOperationCompleted = AddressOf Me.OnIsValidProductSerialNumberOperationCompleted
            End If
            ' Only the serial is sent. Each concurrent call is told apart only by its userState,
            ' since all of them share this one callback.
            Me.InvokeAsync("IsValidProductSerialNumber", New Object() {ProductSerial}, Me.IsValidProductSerialNumberOperationCompleted, userState)
        End Sub
        
        Private Sub OnIsValidProductSerialNumberOperationCompleted(ByVal e As Object)
            If (Not (Me.IsValidProductSerialNumberCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(e,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' The text answer reaches handlers unchanged at Results index 0.
                RaiseEvent IsValidProductSerialNumberCompleted(Me, New IsValidProductSerialNumberCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Like IsValidProductSerialNumber, this returns text for the caller to interpret, not a
        ''' Boolean.
        ''' </summary>
        <System.Diagnostics.DebuggerStepThroughAttribute(),  _
         System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/IsValidProductSerialNumberAlreadyActivated", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function IsValidProductSerialNumberAlreadyActivated(ByVal ProductSerial As String) As String
                Dim results() As Object = Me.Invoke("IsValidProductSerialNumberAlreadyActivated", New Object() {ProductSerial})
                ' The service's text about prior activation is returned as is. Compare it with
                ' what the service documents, not with a Boolean.
                Return CType(results(0),String)
        End Function
        
        <System.Diagnostics.DebuggerStepThroughAttribute()>  _
        Public Overloads Sub IsValidProductSerialNumberAlreadyActivatedAsync(ByVal ProductSerial As String)
            Me.IsValidProductSerialNumberAlreadyActivatedAsync(ProductSerial, Nothing)
        End Sub
        
        <System.Diagnostics.DebuggerStepThroughAttribute()>  _
        Public Overloads Sub IsValidProductSerialNumberAlreadyActivatedAsync(ByVal ProductSerial As String, ByVal userState As Object)
            If (Me.IsValidProductSerialNumberAlreadyActivatedOperationCompleted Is Nothing) Then
                Me.IsValidProductSerialNumberAlreadyActivatedOperationCompleted = AddressOf Me.OnIsValidProductSerialNumberAlreadyActivatedOperationCompleted
            End If
            ' This is a separate operation from IsValidProductSerialNumber, so its requests and
            ' replies never mix with that one's, even when sent together.
            Me.InvokeAsync("IsValidProductSerialNumberAlreadyActivated", New Object() {ProductSerial}, Me.IsValidProductSerialNumberAlreadyActivatedOperationCompleted, userState)
        End Sub
        
        Private Sub OnIsValidProductSerialNumberAlreadyActivatedOperationCompleted(ByVal e As Object)
            If (Not (Me.IsValidProductSerialNumberAlreadyActivatedCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(e,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Handlers for this event receive only this operation's results, even when both
                ' serial checks are running at once.
                RaiseEvent IsValidProductSerialNumberAlreadyActivatedCompleted(Me, New IsValidProductSerialNumberAlreadyActivatedCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' The parameter order is ProductSerial then Email, and the request array keeps that order.
        ''' </summary>
        <System.Diagnostics.DebuggerStepThroughAttribute(),  _
         System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/IsValidProductSerialNumberByEmail", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function IsValidProductSerialNumberByEmail(ByVal ProductSerial As String, ByVal Email As String) As String
                Dim results() As Object = Me.Invoke("IsValidProductSerialNumberByEmail", New Object() {ProductSerial, Email})
                ' The single result sits at index 0. Neither parameter is ByRef, so nothing is
                ' written back to the caller.
                Return CType(results(0),String)
        End Function
        
        <System.Diagnostics.DebuggerStepThroughAttribute()>  _
        Public Overloads Sub IsValidProductSerialNumberByEmailAsync(ByVal ProductSerial As String, ByVal Email As String)
            ' Both values are forwarded in the same order, with Nothing as userState.
            Me.IsValidProductSerialNumberByEmailAsync(ProductSerial, Email, Nothing)
        End Sub
        
        <System.Diagnostics.DebuggerStepThroughAttribute()>  _
        Public Overloads Sub IsValidProductSerialNumberByEmailAsync(ByVal ProductSerial As String, ByVal Email As String, ByVal userState As Object)
            If (Me.IsValidProductSerialNumberByEmailOperationCompleted Is Nothing) Then
                Me.IsValidProductSerialNumberByEmailOperationCompleted = AddressOf Me.OnIsValidProductSerialNumberByEmailOperationCompleted
            End If
            ' Two values are sent, ProductSerial then Email. The Completed arguments carry only
            ' the String answer.
            Me.InvokeAsync("IsValidProductSerialNumberByEmail", New Object() {ProductSerial, Email}, Me.IsValidProductSerialNumberByEmailOperationCompleted, userState)
        End Sub
        
        Private Sub OnIsValidProductSerialNumberByEmailOperationCompleted(ByVal e As Object)
            If (Not (Me.IsValidProductSerialNumberByEmailCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(e,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent IsValidProductSerialNumberByEmailCompleted(Me, New IsValidProductSerialNumberByEmailCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' OrderID is the element name sent; it differs from the OrderCode used by other
        ''' operations, and each must stay as the service expects.
        ''' </summary>
        <System.Diagnostics.DebuggerStepThroughAttribute(),  _
         System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/GenerateModuleCode", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GenerateModuleCode(ByVal OrderID As String) As String
                Dim results() As Object = Me.Invoke("GenerateModuleCode", New Object() {OrderID})
                ' The returned module code is a String. Nothing means the response held no result
                ' element.
                Return CType(results(0),String)
        End Function
        
        <System.Diagnostics.DebuggerStepThroughAttribute()>  _
        Public Overloads Sub GenerateModuleCodeAsync(ByVal OrderID As String)
            Me.GenerateModuleCodeAsync(OrderID, Nothing)
        End Sub
        
        <System.Diagnostics.DebuggerStepThroughAttribute()>  _
        Public Overloads Sub GenerateModuleCodeAsync(ByVal OrderID As String, ByVal userState As Object)
            If (Me.GenerateModuleCodeOperationCompleted Is Nothing) Then
                Me.GenerateModuleCodeOperationCompleted = AddressOf Me.OnGenerateModuleCodeOperationCompleted
            End If
            ' Only OrderID is sent. The result arrives through GenerateModuleCodeCompleted, not
            ' through any return value here.
            Me.InvokeAsync("GenerateModuleCode", New Object() {OrderID}, Me.GenerateModuleCodeOperationCompleted, userState)
        End Sub
        
        Private Sub OnGenerateModuleCodeOperationCompleted(ByVal e As Object)
            If (Not (Me.GenerateModuleCodeCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(e,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' The module code reaches handlers at Results index 0.
                RaiseEvent GenerateModuleCodeCompleted(Me, New GenerateModuleCodeCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' The element name ProductSerialNumber differs from ProductSerial in other operations.
        ''' Each operation's spelling must be kept exactly.
        ''' </summary>
        <System.Diagnostics.DebuggerStepThroughAttribute(),  _
         System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/GenerateModuleCodeUsingProductSerialNumber", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GenerateModuleCodeUsingProductSerialNumber(ByVal ProductSerialNumber As String) As String
                Dim results() As Object = Me.Invoke("GenerateModuleCodeUsingProductSerialNumber", New Object() {ProductSerialNumber})
                ' This result is a String, as in GenerateModuleCode. The two operations differ in
                ' the element they send, not in the type they return.
                Return CType(results(0),String)
        End Function
        
        <System.Diagnostics.DebuggerStepThroughAttribute()>  _
        Public Overloads Sub GenerateModuleCodeUsingProductSerialNumberAsync(ByVal ProductSerialNumber As String)
            Me.GenerateModuleCodeUsingProductSerialNumberAsync(ProductSerialNumber, Nothing)
        End Sub
        
        <System.Diagnostics.DebuggerStepThroughAttribute()>  _
        Public Overloads Sub GenerateModuleCodeUsingProductSerialNumberAsync(ByVal ProductSerialNumber As String, ByVal userState As Object)
            If (Me.GenerateModuleCodeUsingProductSerialNumberOperationCompleted Is Nothing) Then
                Me.GenerateModuleCodeUsingProductSerialNumberOperationCompleted = AddressOf Me.OnGenerateModuleCodeUsingProductSerialNumberOperationCompleted
            End If
            ' A single value is sent, under the ProductSerialNumber element.
            Me.InvokeAsync("GenerateModuleCodeUsingProductSerialNumber", New Object() {ProductSerialNumber}, Me.GenerateModuleCodeUsingProductSerialNumberOperationCompleted, userState)
        End Sub
        
        Private Sub OnGenerateModuleCodeUsingProductSerialNumberOperationCompleted(ByVal e As Object)
            If (Not (Me.GenerateModuleCodeUsingProductSerialNumberCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(e,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' This event is raised separately from GenerateModuleCodeCompleted, so handlers
                ' for the OrderID variant do not see these results.
                RaiseEvent GenerateModuleCodeUsingProductSerialNumberCompleted(Me, New GenerateModuleCodeUsingProductSerialNumberCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Returns a CustomerTable built from the response, or Nothing if the response has no such
        ''' element.
        ''' </summary>
        <System.Diagnostics.DebuggerStepThroughAttribute(),  _
         System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/GetMemberRecord", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GetMemberRecord(ByVal Email As String, ByVal Password As String) As CustomerTable
                Dim results() As Object = Me.Invoke("GetMemberRecord", New Object() {Email, Password})
                ' CType to CustomerTable casts the deserialized object. A response with no record
                ' element yields Nothing, so check for it before reading members.
                Return CType(results(0),CustomerTable)
        End Function
        
        <System.Diagnostics.DebuggerStepThroughAttribute()>  _
        Public Overloads Sub GetMemberRecordAsync(ByVal Email As String, ByVal Password As String)
            Me.GetMemberRecordAsync(Email, Password, Nothing)
        End Sub
        
        <System.Diagnostics.DebuggerStepThroughAttribute()>  _
        Public Overloads Sub GetMemberRecordAsync(ByVal Email As String, ByVal Password As String, ByVal userState As Object)
            If (Me.GetMemberRecordOperationCompleted Is Nothing) Then
                Me.GetMemberRecordOperationCompleted = AddressOf Me.OnGetMemberRecordOperationCompleted
            End If
            ' Email and Password are sent in that order. The CustomerTable comes back only through
            ' the Completed event.
            Me.InvokeAsync("GetMemberRecord", New Object() {Email, Password}, Me.GetMemberRecordOperationCompleted, userState)
        End Sub
        
        Private Sub OnGetMemberRecordOperationCompleted(ByVal e As Object)
            If (Not (Me.GetMemberRecordCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(e,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Handlers get the CustomerTable at Results index 0, or Nothing when the service
                ' returned no record.
                RaiseEvent GetMemberRecordCompleted(Me, New GetMemberRecordCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' RequestCode and LicenseID are both ByRef. Their current values are sent, and the values
        ''' the service returns overwrite the caller's variables.
        ''' </summary>
        <System.Diagnostics.DebuggerStepThroughAttribute(),  _
         System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/SaveActivationCode", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function SaveActivationCode(ByVal ActivationCode As String, ByRef RequestCode As String, ByVal OrderCode As String, ByVal CompanyID As Integer, ByRef LicenseID As Integer) As Integer
                ' RequestCode and LicenseID are sent with their current values even though they
                ' are ByRef. The service receives them as input as well as returning new values.
                Dim results() As Object = Me.Invoke("SaveActivationCode", New Object() {ActivationCode, RequestCode, OrderCode, CompanyID, LicenseID})
                ' ByRef values follow the return value in parameter order, not by type.
                ' RequestCode comes before LicenseID, so it is index 1 and LicenseID is index 2.
                RequestCode = CType(results(1),String)
                ' CType gives 0 when this entry is Nothing.
                LicenseID = CType(results(2),Integer)
                ' Index 0 is always the operation's return value.
                Return CType(results(0),Integer)
        End Function
        
        ''' <summary>
        ''' RequestCode and LicenseID are ByVal in the Async overloads. Both updated values come
        ''' back at Results index 1 and index 2 of the Completed arguments.
        ''' </summary>
        <System.Diagnostics.DebuggerStepThroughAttribute()>  _
        Public Overloads Sub SaveActivationCodeAsync(ByVal ActivationCode As String, ByVal RequestCode As String, ByVal OrderCode As String, ByVal CompanyID As Integer, ByVal LicenseID As Integer)
            Me.SaveActivationCodeAsync(ActivationCode, RequestCode, OrderCode, CompanyID, LicenseID, Nothing)
        End Sub
        
        <System.Diagnostics.DebuggerStepThroughAttribute()>  _
        Public Overloads Sub SaveActivationCodeAsync(ByVal ActivationCode As String, ByVal RequestCode As String, ByVal OrderCode As String, ByVal CompanyID As Integer, ByVal LicenseID As Integer, ByVal userState As Object)
            If (Me.SaveActivationCodeOperationCompleted Is Nothing) Then
                Me.SaveActivationCodeOperationCompleted = AddressOf Me.OnSaveActivationCodeOperationCompleted
            End If
            ' Five values are sent in the blocking method's order. CompanyID and LicenseID are
            ' both Integers, so swapping them would compile unnoticed.
            Me.InvokeAsync("SaveActivationCode", New Object() {ActivationCode, RequestCode, OrderCode, CompanyID, LicenseID}, Me.SaveActivationCodeOperationCompleted, userState)
        End Sub
        
        Private Sub OnSaveActivationCodeOperationCompleted(ByVal e As Object)
            If (Not (Me.SaveActivationCodeCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(e,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' The handler's Results holds three entries: the Integer return, the returned
                ' RequestCode and the returned LicenseID.
                RaiseEvent SaveActivationCodeCompleted(Me, New SaveActivationCodeCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' This has the same result layout as SaveActivationCode. The third argument is
        ''' ProductSerialNumber instead of OrderCode.
        ''' </summary>
        <System.Diagnostics.DebuggerStepThroughAttribute(),  _
         System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/SavePDAActivationCode", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function SavePDAActivationCode(ByVal ActivationCode As String, ByRef RequestCode As String, ByVal ProductSerialNumber As String, ByVal CompanyID As Integer, ByRef LicenseID As Integer) As Integer
                ' ProductSerialNumber is sent third, where SaveActivationCode sends OrderCode. The
                ' element name follows the parameter name, so the service receives a differently
                ' named field.
                Dim results() As Object = Me.Invoke("SavePDAActivationCode", New Object() {ActivationCode, RequestCode, ProductSerialNumber, CompanyID, LicenseID})
                ' RequestCode is index 1 and LicenseID is index 2, in parameter order after the
                ' return value.
                RequestCode = CType(results(1),String)
                ' CType yields 0 if this entry is Nothing. A LicenseID of 0 can therefore mean
                ' either a value of zero or one the service did not return.
                LicenseID = CType(results(2),Integer)
                Return CType(results(0),Integer)
        End Function
        
        ''' <summary>
        ''' RequestCode and LicenseID are ByVal here. Read the returned values from Results index 1
        ''' and index 2 in the Completed handler.
        ''' </summary>
        <System.Diagnostics.DebuggerStepThroughAttribute()>  _
        Public Overloads Sub SavePDAActivationCodeAsync(ByVal ActivationCode As String, ByVal RequestCode As String, ByVal ProductSerialNumber As String, ByVal CompanyID As Integer, ByVal LicenseID As Integer)
            Me.SavePDAActivationCodeAsync(ActivationCode, RequestCode, ProductSerialNumber, CompanyID, LicenseID, Nothing)
        End Sub
        
        <System.Diagnostics.DebuggerStepThroughAttribute()>  _
        Public Overloads Sub SavePDAActivationCodeAsync(ByVal ActivationCode As String, ByVal RequestCode As String, ByVal ProductSerialNumber As String, ByVal CompanyID As Integer, ByVal LicenseID As Integer, ByVal userState As Object)
            If (Me.SavePDAActivationCodeOperationCompleted Is Nothing) Then
                Me.SavePDAActivationCodeOperationCompleted = AddressOf Me.OnSavePDAActivationCodeOperationCompleted
            End If
            ' The five values keep the blocking method's order, ProductSerialNumber in third
            ' place.
            Me.InvokeAsync("SavePDAActivationCode", New Object() {ActivationCode, RequestCode, ProductSerialNumber, CompanyID, LicenseID}, Me.SavePDAActivationCodeOperationCompleted, userState)
        End Sub
        
        Private Sub OnSavePDAActivationCodeOperationCompleted(ByVal e As Object)
            If (Not (Me.SavePDAActivationCodeCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(e,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' These arguments carry the same three-entry array as the SaveActivationCode
                ' event, but they are of a different type.
                RaiseEvent SavePDAActivationCodeCompleted(Me, New SavePDAActivationCodeCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' This has the same parameters and result layout as SavePDAActivationCode, but is sent as
        ''' a separate operation.
        ''' </summary>
        <System.Diagnostics.DebuggerStepThroughAttribute(),  _
         System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/SaveActivationCodeNew", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function SaveActivationCodeNew(ByVal ActivationCode As String, ByRef RequestCode As String, ByVal ProductSerialNumber As String, ByVal CompanyID As Integer, ByRef LicenseID As Integer) As Integer
                ' The parameters match SavePDAActivationCode exactly. Only the operation name
                ' passed to Invoke differs, and that decides which service operation runs.
                Dim results() As Object = Me.Invoke("SaveActivationCodeNew", New Object() {ActivationCode, RequestCode, ProductSerialNumber, CompanyID, LicenseID})
                ' RequestCode is index 1 and LicenseID is index 2, following the return value at
                ' index 0.
                RequestCode = CType(results(1),String)
                ' As in the other save methods, a missing LicenseID becomes 0.
                LicenseID = CType(results(2),Integer)
                Return CType(results(0),Integer)
        End Function
        
        ''' <summary>
        ''' Updated RequestCode and LicenseID values are not written to the caller's variables here.
        ''' They arrive in the Completed arguments at Results index 1 and index 2.
        ''' </summary>
        <System.Diagnostics.DebuggerStepThroughAttribute()>  _
        Public Overloads Sub SaveActivationCodeNewAsync(ByVal ActivationCode As String, ByVal RequestCode As String, ByVal ProductSerialNumber As String, ByVal CompanyID As Integer, ByVal LicenseID As Integer)
            Me.SaveActivationCodeNewAsync(ActivationCode, RequestCode, ProductSerialNumber, CompanyID, LicenseID, Nothing)
        End Sub
        
        <System.Diagnostics.DebuggerStepThroughAttribute()>  _
        Public Overloads Sub SaveActivationCodeNewAsync(ByVal ActivationCode As String, ByVal RequestCode As String, ByVal ProductSerialNumber As String, ByVal CompanyID As Integer, ByVal LicenseID As Integer, ByVal userState As Object)
            If (Me.SaveActivationCodeNewOperationCompleted Is Nothing) Then
                Me.SaveActivationCodeNewOperationCompleted = AddressOf Me.OnSaveActivationCodeNewOperationCompleted
            End If
            ' This request is the same as SavePDAActivationCode's except for the operation name.
            Me.InvokeAsync("SaveActivationCodeNew", New Object() {ActivationCode, RequestCode, ProductSerialNumber, CompanyID, LicenseID}, Me.SaveActivationCodeNewOperationCompleted, userState)
        End Sub
        
        Private Sub OnSaveActivationCodeNewOperationCompleted(ByVal e As Object)
            If (Not (Me.SaveActivationCodeNewCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(e,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Handlers read the return, RequestCode and LicenseID from Results in that order.
                RaiseEvent SaveActivationCodeNewCompleted(Me, New SaveActivationCodeNewCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' The Integer result comes from the service; a missing value becomes 0 through CType.
        ''' </summary>
        <System.Diagnostics.DebuggerStepThroughAttribute(),  _
         System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/DeActivation", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function DeActivation(ByVal UnInstallCode As String) As Integer
                Dim results() As Object = Me.Invoke("DeActivation", New Object() {UnInstallCode})
                ' The Integer return is the only output. UnInstallCode is ByVal, and nothing is
                ' written back.
                Return CType(results(0),Integer)
        End Function
        
        <System.Diagnostics.DebuggerStepThroughAttribute()>  _
        Public Overloads Sub DeActivationAsync(ByVal UnInstallCode As String)
            Me.DeActivationAsync(UnInstallCode, Nothing)
        End Sub
        
        <System.Diagnostics.DebuggerStepThroughAttribute()>  _
        Public Overloads Sub DeActivationAsync(ByVal UnInstallCode As String, ByVal userState As Object)
            If (Me.DeActivationOperationCompleted Is Nothing) Then
                Me.DeActivationOperationCompleted = AddressOf Me.OnDeActivationOperationCompleted
            End If
            ' One value is sent, the uninstall code, and the Integer answer comes through
            ' DeActivationCompleted.
            Me.InvokeAsync("DeActivation", New Object() {UnInstallCode}, Me.DeActivationOperationCompleted, userState)
        End Sub
        
        Private Sub OnDeActivationOperationCompleted(ByVal e As Object)
            If (Not (Me.DeActivationCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(e,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' The Integer result reaches handlers at Results index 0.
                RaiseEvent DeActivationCompleted(Me, New DeActivationCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' A missing result also reads as 0, the same as a real quantity of zero.
        ''' </summary>
        <System.Diagnostics.DebuggerStepThroughAttribute(),  _
         System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/GetOrderQty", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GetOrderQty(ByVal OrderCode As String) As Integer
                Dim results() As Object = Me.Invoke("GetOrderQty", New Object() {OrderCode})
                ' For example, a reply holding 5 gives 5 here, and a reply with no result element
                ' gives 0.
                Return CType(results(0),Integer)
        End Function
        
        <System.Diagnostics.DebuggerStepThroughAttribute()>  _
        Public Overloads Sub GetOrderQtyAsync(ByVal OrderCode As String)
            Me.GetOrderQtyAsync(OrderCode, Nothing)
        End Sub
        
        <System.Diagnostics.DebuggerStepThroughAttribute()>  _
        Public Overloads Sub GetOrderQtyAsync(ByVal OrderCode As String, ByVal userState As Object)
            If (Me.GetOrderQtyOperationCompleted Is Nothing) Then
                Me.GetOrderQtyOperationCompleted = AddressOf Me.OnGetOrderQtyOperationCompleted
            End If
            ' Only the order code is sent. The quantity comes back through GetOrderQtyCompleted.
            Me.InvokeAsync("GetOrderQty", New Object() {OrderCode}, Me.GetOrderQtyOperationCompleted, userState)
        End Sub
        
        Private Sub OnGetOrderQtyOperationCompleted(ByVal e As Object)
            If (Not (Me.GetOrderQtyCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(e,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' The quantity sits at Results index 0 of the arguments passed on.
                RaiseEvent GetOrderQtyCompleted(Me, New GetOrderQtyCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Despite the Is prefix, this returns a String for the caller to interpret.
        ''' </summary>
        <System.Diagnostics.DebuggerStepThroughAttribute(),  _
         System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/IsEmailAlreadyRegister", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function IsEmailAlreadyRegister(ByVal Email As String) As String
                Dim results() As Object = Me.Invoke("IsEmailAlreadyRegister", New Object() {Email})
                ' The text is returned unchanged. This class does not compare it with any expected
                ' value.
                Return CType(results(0),String)
        End Function
        
        <System.Diagnostics.DebuggerStepThroughAttribute()>  _
        Public Overloads Sub IsEmailAlreadyRegisterAsync(ByVal Email As String)
            Me.IsEmailAlreadyRegisterAsync(Email, Nothing)
        End Sub
        
        <System.Diagnostics.DebuggerStepThroughAttribute()>  _
        Public Overloads Sub IsEmailAlreadyRegisterAsync(ByVal Email As String, ByVal userState As Object)
            If (Me.IsEmailAlreadyRegisterOperationCompleted Is Nothing) Then
                Me.IsEmailAlreadyRegisterOperationCompleted = AddressOf Me.OnIsEmailAlreadyRegisterOperationCompleted
            End If
            ' One value is sent, the email, and the textual answer comes back through
            ' IsEmailAlreadyRegisterCompleted.
            Me.InvokeAsync("IsEmailAlreadyRegister", New Object() {Email}, Me.IsEmailAlreadyRegisterOperationCompleted, userState)
        End Sub
        
        Private Sub OnIsEmailAlreadyRegisterOperationCompleted(ByVal e As Object)
            If (Not (Me.IsEmailAlreadyRegisterCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(e,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Handlers read the service's text from Results index 0.
                RaiseEvent IsEmailAlreadyRegisterCompleted(Me, New IsEmailAlreadyRegisterCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' The lowercase names machineid1 and machineid2 are the element names on the wire.
        ''' Changing their case changes the request, because XML names are case-sensitive.
        ''' </summary>
        <System.Diagnostics.DebuggerStepThroughAttribute(),  _
         System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/GetActivatedActivationCode", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GetActivatedActivationCode(ByVal machineid1 As String, ByVal machineid2 As String, ByVal ProductSerial As String) As String
                Dim results() As Object = Me.Invoke("GetActivatedActivationCode", New Object() {machineid1, machineid2, ProductSerial})
                ' The activation code comes back as a String, or Nothing when the response has no
                ' result element.
                Return CType(results(0),String)
        End Function
        
        <System.Diagnostics.DebuggerStepThroughAttribute()>  _
        Public Overloads Sub GetActivatedActivationCodeAsync(ByVal machineid1 As String, ByVal machineid2 As String, ByVal ProductSerial As String)
            ' The three values are forwarded in the same order, with Nothing added as userState.
            Me.GetActivatedActivationCodeAsync(machineid1, machineid2, ProductSerial, Nothing)
        End Sub
        
        <System.Diagnostics.DebuggerStepThroughAttribute()>  _
        Public Overloads Sub GetActivatedActivationCodeAsync(ByVal machineid1 As String, ByVal machineid2 As String, ByVal ProductSerial As String, ByVal userState As Object)
            If (Me.GetActivatedActivationCodeOperationCompleted Is Nothing) Then
                Me.GetActivatedActivationCodeOperationCompleted = AddressOf Me.OnGetActivatedActivationCodeOperationCompleted
            End If
            ' The three values keep the order machineid1, machineid2, ProductSerial. Swapping the
            ' two machine values compiles and sends each under the other's element.
            Me.InvokeAsync("GetActivatedActivationCode", New Object() {machineid1, machineid2, ProductSerial}, Me.GetActivatedActivationCodeOperationCompleted, userState)
        End Sub
        
        Private Sub OnGetActivatedActivationCodeOperationCompleted(ByVal e As Object)
            If (Not (Me.GetActivatedActivationCodeCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(e,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' The activation code reaches handlers at Results index 0.
                RaiseEvent GetActivatedActivationCodeCompleted(Me, New GetActivatedActivationCodeCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' A missing result reads as 0, which cannot be told apart from a real count of zero.
        ''' </summary>
        <System.Diagnostics.DebuggerStepThroughAttribute(),  _
         System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/GetInstalledCount", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GetInstalledCount(ByVal OrderCode As String) As Integer
                Dim results() As Object = Me.Invoke("GetInstalledCount", New Object() {OrderCode})
                ' The count is unboxed from the response, and a Nothing entry gives 0.
                Return CType(results(0),Integer)
        End Function
        
        <System.Diagnostics.DebuggerStepThroughAttribute()>  _
        Public Overloads Sub GetInstalledCountAsync(ByVal OrderCode As String)
            Me.GetInstalledCountAsync(OrderCode, Nothing)
        End Sub
        
        <System.Diagnostics.DebuggerStepThroughAttribute()>  _
        Public Overloads Sub GetInstalledCountAsync(ByVal OrderCode As String, ByVal userState As Object)
            If (Me.GetInstalledCountOperationCompleted Is Nothing) Then
                Me.GetInstalledCountOperationCompleted = AddressOf Me.OnGetInstalledCountOperationCompleted
            End If
            ' Only the order code is sent. The count arrives through GetInstalledCountCompleted.
            Me.InvokeAsync("GetInstalledCount", New Object() {OrderCode}, Me.GetInstalledCountOperationCompleted, userState)
        End Sub
        
        Private Sub OnGetInstalledCountOperationCompleted(ByVal e As Object)
            If (Not (Me.GetInstalledCountCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(e,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' The count sits at Results index 0 of the forwarded array.
                RaiseEvent GetInstalledCountCompleted(Me, New GetInstalledCountCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' The parameter order is PackageCode then OrderCode, and the array below keeps that order.
        ''' </summary>
        <System.Diagnostics.DebuggerStepThroughAttribute(),  _
         System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/SaveModule", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function SaveModule(ByVal PackageCode As String, ByVal OrderCode As String) As Integer
                Dim results() As Object = Me.Invoke("SaveModule", New Object() {PackageCode, OrderCode})
                ' The Integer comes from the service, and a missing value becomes 0.
                Return CType(results(0),Integer)
        End Function
        
        <System.Diagnostics.DebuggerStepThroughAttribute()>  _
        Public Overloads Sub SaveModuleAsync(ByVal PackageCode As String, ByVal OrderCode As String)
            ' PackageCode and OrderCode are forwarded in that order, with Nothing as userState.
            Me.SaveModuleAsync(PackageCode, OrderCode, Nothing)
        End Sub
        
        <System.Diagnostics.DebuggerStepThroughAttribute()>  _
        Public Overloads Sub SaveModuleAsync(ByVal PackageCode As String, ByVal OrderCode As String, ByVal userState As Object)
            If (Me.SaveModuleOperationCompleted Is Nothing) Then
                Me.SaveModuleOperationCompleted = AddressOf Me.OnSaveModuleOperationCompleted
            End If
            ' The order here matches the blocking method. Both arguments are Strings, so a swap
            ' would not be caught at compile time.
            Me.InvokeAsync("SaveModule", New Object() {PackageCode, OrderCode}, Me.SaveModuleOperationCompleted, userState)
        End Sub
        
        Private Sub OnSaveModuleOperationCompleted(ByVal e As Object)
            If (Not (Me.SaveModuleCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(e,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' The Integer result reaches handlers at Results index 0.
                RaiseEvent SaveModuleCompleted(Me, New SaveModuleCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Returns the service's Integer result; CType turns a missing value into 0.
        ''' </summary>
        <System.Diagnostics.DebuggerStepThroughAttribute(),  _
         System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/PreGenProductSerialNumber", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function PreGenProductSerialNumber(ByVal OrderCode As String) As Integer
                Dim results() As Object = Me.Invoke("PreGenProductSerialNumber", New Object() {OrderCode})
                ' The single Integer is the only output, and the order code is not written back.
                Return CType(results(0),Integer)
        End Function
        
        <System.Diagnostics.DebuggerStepThroughAttribute()>  _
        Public Overloads Sub PreGenProductSerialNumberAsync(ByVal OrderCode As String)
            Me.PreGenProductSerialNumberAsync(OrderCode, Nothing)
        End Sub
        
        <System.Diagnostics.DebuggerStepThroughAttribute()>  _
        Public Overloads Sub PreGenProductSerialNumberAsync(ByVal OrderCode As String, ByVal userState As Object)
            If (Me.PreGenProductSerialNumberOperationCompleted Is Nothing) Then
                Me.PreGenProductSerialNumberOperationCompleted = AddressOf Me.OnPreGenProductSerialNumberOperationCompleted
            End If
            ' One value is sent, and the Integer answer comes through
            ' PreGenProductSerialNumberCompleted.
            Me.InvokeAsync("PreGenProductSerialNumber", New Object() {OrderCode}, Me.PreGenProductSerialNumberOperationCompleted, userState)
        End Sub
        
        Private Sub OnPreGenProductSerialNumberOperationCompleted(ByVal e As Object)
            If (Not (Me.PreGenProductSerialNumberCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(e,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' The Integer result sits at Results index 0.
                RaiseEvent PreGenProductSerialNumberCompleted(Me, New PreGenProductSerialNumberCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Returns text from the service, or Nothing when the element is absent.
        ''' </summary>
        <System.Diagnostics.DebuggerStepThroughAttribute(),  _
         System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/GetPackageModuleByProductSerial", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GetPackageModuleByProductSerial(ByVal ProductSerial As String) As String
                Dim results() As Object = Me.Invoke("GetPackageModuleByProductSerial", New Object() {ProductSerial})
                ' The text describing the package and module is returned as the service sent it.
                Return CType(results(0),String)
        End Function
        
        <System.Diagnostics.DebuggerStepThroughAttribute()>  _
        Public Overloads Sub GetPackageModuleByProductSerialAsync(ByVal ProductSerial As String)
            Me.GetPackageModuleByProductSerialAsync(ProductSerial, Nothing)
        End Sub
        
        <System.Diagnostics.DebuggerStepThroughAttribute()>  _
        Public Overloads Sub GetPackageModuleByProductSerialAsync(ByVal ProductSerial As String, ByVal userState As Object)
            If (Me.GetPackageModuleByProductSerialOperationCompleted Is Nothing) Then
                Me.GetPackageModuleByProductSerialOperationCompleted = AddressOf Me.OnGetPackageModuleByProductSerialOperationCompleted
            End If
            ' Only the serial is sent, and the text answer comes through
            ' GetPackageModuleByProductSerialCompleted.
            Me.InvokeAsync("GetPackageModuleByProductSerial", New Object() {ProductSerial}, Me.GetPackageModuleByProductSerialOperationCompleted, userState)
        End Sub
        
        Private Sub OnGetPackageModuleByProductSerialOperationCompleted(ByVal e As Object)
            If (Not (Me.GetPackageModuleByProductSerialCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(e,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Handlers read the text from Results index 0.
                RaiseEvent GetPackageModuleByProductSerialCompleted(Me, New GetPackageModuleByProductSerialCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' The work is done by the service, so every call needs a working connection; the input
        ''' travels in the request.
        ''' </summary>
        <System.Diagnostics.DebuggerStepThroughAttribute(),  _
         System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/EncryptOrderCode", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function EncryptOrderCode(ByVal OrderCode As String) As String
                Dim results() As Object = Me.Invoke("EncryptOrderCode", New Object() {OrderCode})
                ' The encoded string is the service's output, returned unchanged.
                Return CType(results(0),String)
        End Function
        
        <System.Diagnostics.DebuggerStepThroughAttribute()>  _
        Public Overloads Sub EncryptOrderCodeAsync(ByVal OrderCode As String)
            Me.EncryptOrderCodeAsync(OrderCode, Nothing)
        End Sub
        
        <System.Diagnostics.DebuggerStepThroughAttribute()>  _
        Public Overloads Sub EncryptOrderCodeAsync(ByVal OrderCode As String, ByVal userState As Object)
            If (Me.EncryptOrderCodeOperationCompleted Is Nothing) Then
                Me.EncryptOrderCodeOperationCompleted = AddressOf Me.OnEncryptOrderCodeOperationCompleted
            End If
            ' The order code travels in the request, and the encoded form arrives through
            ' EncryptOrderCodeCompleted.
            Me.InvokeAsync("EncryptOrderCode", New Object() {OrderCode}, Me.EncryptOrderCodeOperationCompleted, userState)
        End Sub
        
        Private Sub OnEncryptOrderCodeOperationCompleted(ByVal e As Object)
            If (Not (Me.EncryptOrderCodeCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(e,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' The encoded string reaches handlers at Results index 0.
                RaiseEvent EncryptOrderCodeCompleted(Me, New EncryptOrderCodeCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' This is a separate remote call, paired by name with EncryptOrderCode.
        ''' </summary>
        <System.Diagnostics.DebuggerStepThroughAttribute(),  _
         System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/DecryptOrderCode", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function DecryptOrderCode(ByVal OrderCode As String) As String
                Dim results() As Object = Me.Invoke("DecryptOrderCode", New Object() {OrderCode})
                ' The decoded string is the service's output. Nothing comes back when the response
                ' has no result element.
                Return CType(results(0),String)
        End Function
        
        <System.Diagnostics.DebuggerStepThroughAttribute()>  _
        Public Overloads Sub DecryptOrderCodeAsync(ByVal OrderCode As String)
            Me.DecryptOrderCodeAsync(OrderCode, Nothing)
        End Sub
        
        <System.Diagnostics.DebuggerStepThroughAttribute()>  _
        Public Overloads Sub DecryptOrderCodeAsync(ByVal OrderCode As String, ByVal userState As Object)
            If (Me.DecryptOrderCodeOperationCompleted Is Nothing) Then
                Me.DecryptOrderCodeOperationCompleted = AddressOf Me.OnDecryptOrderCodeOperationCompleted
            End If
            ' The decoded string arrives through DecryptOrderCodeCompleted, not as a return value.
            Me.InvokeAsync("DecryptOrderCode", New Object() {OrderCode}, Me.DecryptOrderCodeOperationCompleted, userState)
        End Sub
        
        Private Sub OnDecryptOrderCodeOperationCompleted(ByVal e As Object)
            If (Not (Me.DecryptOrderCodeCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(e,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Handlers read the decoded string from Results index 0.
                RaiseEvent DecryptOrderCodeCompleted(Me, New DecryptOrderCodeCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' The string is sent to the service and the result comes back in the response. Nothing is
        ''' computed locally.
        ''' </summary>
        <System.Diagnostics.DebuggerStepThroughAttribute(),  _
         System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/EncryptMD5", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function EncryptMD5(ByVal str As String) As String
                Dim results() As Object = Me.Invoke("EncryptMD5", New Object() {str})
                ' The digest string is the service's output, returned as received.
                Return CType(results(0),String)
        End Function
        
        <System.Diagnostics.DebuggerStepThroughAttribute()>  _
        Public Overloads Sub EncryptMD5Async(ByVal str As String)
            Me.EncryptMD5Async(str, Nothing)
        End Sub
        
        <System.Diagnostics.DebuggerStepThroughAttribute()>  _
        Public Overloads Sub EncryptMD5Async(ByVal str As String, ByVal userState As Object)
            If (Me.EncryptMD5OperationCompleted Is Nothing) Then
                Me.EncryptMD5OperationCompleted = AddressOf Me.OnEncryptMD5OperationCompleted
            End If
            ' The input string travels in the request, and the service's result comes through
            ' EncryptMD5Completed.
            Me.InvokeAsync("EncryptMD5", New Object() {str}, Me.EncryptMD5OperationCompleted, userState)
        End Sub
        
        Private Sub OnEncryptMD5OperationCompleted(ByVal e As Object)
            If (Not (Me.EncryptMD5CompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(e,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' The resulting string reaches handlers at Results index 0.
                RaiseEvent EncryptMD5Completed(Me, New EncryptMD5CompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' The method is named CallActivation, but the attributes keep the wire names Activation,
        ''' ActivationResponse and ActivationResult. Renaming this method does not change the
        ''' request the service receives. Changing those attribute values does.
        ''' </summary>
        <System.Diagnostics.DebuggerStepThroughAttribute(),  _
         System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/Activation", RequestElementName:="Activation", RequestNamespace:="http://tempuri.org/", ResponseElementName:="ActivationResponse", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function CallActivation(ByVal Email As String, ByVal Password As String, ByVal OrderCode As String, ByVal RequestCode As String, ByVal CompanyName As String, ByVal Address1 As String, ByVal Address2 As String, ByVal Address3 As String, ByVal Address4 As String, ByVal City As String, ByVal State As String, ByVal Postcode As String, ByVal Country As String, ByVal ContactPerson As String, ByVal Position As String, ByVal CountryCode As String, ByVal PhoneNo As String, ByVal FaxNo As String, ByVal CompanyURL As String) As <System.Xml.Serialization.XmlElementAttribute("ActivationResult")> String
                ' Invoke is given the operation name Activation, not the method name; keep it
                ' matched to the SOAP attribute above. The 19 values are paired with the
                ' parameters by position. Swapping two of these String arguments still compiles,
                ' but each value is then sent under the other's element name.
                Dim results() As Object = Me.Invoke("Activation", New Object() {Email, Password, OrderCode, RequestCode, CompanyName, Address1, Address2, Address3, Address4, City, State, Postcode, Country, ContactPerson, Position, CountryCode, PhoneNo, FaxNo, CompanyURL})
                ' The result is read from index 0. Its element name in the response is
                ' ActivationResult, as set on the return type above.
                Return CType(results(0),String)
        End Function
        
        <System.Diagnostics.DebuggerStepThroughAttribute()>  _
        Public Overloads Sub CallActivationAsync(ByVal Email As String, ByVal Password As String, ByVal OrderCode As String, ByVal RequestCode As String, ByVal CompanyName As String, ByVal Address1 As String, ByVal Address2 As String, ByVal Address3 As String, ByVal Address4 As String, ByVal City As String, ByVal State As String, ByVal Postcode As String, ByVal Country As String, ByVal ContactPerson As String, ByVal Position As String, ByVal CountryCode As String, ByVal PhoneNo As String, ByVal FaxNo As String, ByVal CompanyURL As String)
            ' All nineteen strings are forwarded by position, followed by Nothing as userState.
            ' Adding a parameter means updating this call, the overload below and the blocking
            ' method in the same order.
            Me.CallActivationAsync(Email, Password, OrderCode, RequestCode, CompanyName, Address1, Address2, Address3, Address4, City, State, Postcode, Country, ContactPerson, Position, CountryCode, PhoneNo, FaxNo, CompanyURL, Nothing)
        End Sub
        
        ''' <summary>
        ''' This overload uses ActivationOperationCompleted and OnActivationOperationCompleted,
        ''' named after the operation rather than after the CallActivation method.
        ''' </summary>
        <System.Diagnostics.DebuggerStepThroughAttribute()>  _
        Public Overloads Sub CallActivationAsync(ByVal Email As String, ByVal Password As String, ByVal OrderCode As String, ByVal RequestCode As String, ByVal CompanyName As String, ByVal Address1 As String, ByVal Address2 As String, ByVal Address3 As String, ByVal Address4 As String, ByVal City As String, ByVal State As String, ByVal Postcode As String, ByVal Country As String, ByVal ContactPerson As String, ByVal Position As String, ByVal CountryCode As String, ByVal PhoneNo As String, ByVal FaxNo As String, ByVal CompanyURL As String, ByVal userState As Object)
            ' The field and the handler keep the operation name Activation, while the public event
            ' is CallActivationCompleted. Anyone searching by one name must look for the other as
            ' well.
            If (Me.ActivationOperationCompleted Is Nothing) Then
                Me.ActivationOperationCompleted = AddressOf Me.OnActivationOperationCompleted
            End If
            ' The operation name here must match the one in the blocking method. Otherwise the
            ' Async and blocking paths would call different service operations.
            Me.InvokeAsync("Activation", New Object() {Email, Password, OrderCode, RequestCode, CompanyName, Address1, Address2, Address3, Address4, City, State, Postcode, Country, ContactPerson, Position, CountryCode, PhoneNo, FaxNo, CompanyURL}, Me.ActivationOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' This raises CallActivationCompleted, not an event named after the operation.
        ''' </summary>
        Private Sub OnActivationOperationCompleted(ByVal e As Object)
            ' This reads the backing field of CallActivationCompleted, the event the public API
            ' exposes, not a field named after the operation.
            If (Not (Me.CallActivationCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(e,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Handlers receive the activation result String at Results index 0 of these
                ' arguments.
                RaiseEvent CallActivationCompleted(Me, New CallActivationCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' This takes the same 19 parameters as CallActivation, except the third is
        ''' ProductSerialNumber instead of OrderCode. Its result element uses the default name
        ''' derived from the operation.
        ''' </summary>
        <System.Diagnostics.DebuggerStepThroughAttribute(),  _
         System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/ActivationNew", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function ActivationNew(ByVal Email As String, ByVal Password As String, ByVal ProductSerialNumber As String, ByVal RequestCode As String, ByVal CompanyName As String, ByVal Address1 As String, ByVal Address2 As String, ByVal Address3 As String, ByVal Address4 As String, ByVal City As String, ByVal State As String, ByVal Postcode As String, ByVal Country As String, ByVal ContactPerson As String, ByVal Position As String, ByVal CountryCode As String, ByVal PhoneNo As String, ByVal FaxNo As String, ByVal CompanyURL As String) As String
                ' The values are paired with the parameters by position, so the array order must
                ' stay the same as the parameter list.
                Dim results() As Object = Me.Invoke("ActivationNew", New Object() {Email, Password, ProductSerialNumber, RequestCode, CompanyName, Address1, Address2, Address3, Address4, City, State, Postcode, Country, ContactPerson, Position, CountryCode, PhoneNo, FaxNo, CompanyURL})
                ' The result element takes its default name from the operation, unlike
                ' CallActivation's, which is set explicitly by an attribute.
                Return CType(results(0),String)
        End Function
        
        <System.Diagnostics.DebuggerStepThroughAttribute()>  _
        Public Overloads Sub ActivationNewAsync(ByVal Email As String, ByVal Password As String, ByVal ProductSerialNumber As String, ByVal RequestCode As String, ByVal CompanyName As String, ByVal Address1 As String, ByVal Address2 As String, ByVal Address3 As String, ByVal Address4 As String, ByVal City As String, ByVal State As String, ByVal Postcode As String, ByVal Country As String, ByVal ContactPerson As String, ByVal Position As String, ByVal CountryCode As String, ByVal PhoneNo As String, ByVal FaxNo As String, ByVal CompanyURL As String)
            ' The nineteen strings are forwarded by position, with ProductSerialNumber third, and
            ' Nothing is appended as userState.
            Me.ActivationNewAsync(Email, Password, ProductSerialNumber, RequestCode, CompanyName, Address1, Address2, Address3, Address4, City, State, Postcode, Country, ContactPerson, Position, CountryCode, PhoneNo, FaxNo, CompanyURL, Nothing)
        End Sub
        
        <System.Diagnostics.DebuggerStepThroughAttribute()>  _
        Public Overloads Sub ActivationNewAsync(ByVal Email As String, ByVal Password As String, ByVal ProductSerialNumber As String, ByVal RequestCode As String, ByVal CompanyName As String, ByVal Address1 As String, ByVal Address2 As String, ByVal Address3 As String, ByVal Address4 As String, ByVal City As String, ByVal State As String, ByVal Postcode As String, ByVal Country As String, ByVal ContactPerson As String, ByVal Position As String, ByVal CountryCode As String, ByVal PhoneNo As String, ByVal FaxNo As String, ByVal CompanyURL As String, ByVal userState As Object)
            If (Me.ActivationNewOperationCompleted Is Nothing) Then
                Me.ActivationNewOperationCompleted = AddressOf Me.OnActivationNewOperationCompleted
            End If
            ' The array must match the blocking method's array value for value. A mismatch would
            ' make the two paths send different fields.
            Me.InvokeAsync("ActivationNew", New Object() {Email, Password, ProductSerialNumber, RequestCode, CompanyName, Address1, Address2, Address3, Address4, City, State, Postcode, Country, ContactPerson, Position, CountryCode, PhoneNo, FaxNo, CompanyURL}, Me.ActivationNewOperationCompleted, userState)
        End Sub
        
        Private Sub OnActivationNewOperationCompleted(ByVal e As Object)
            If (Not (Me.ActivationNewCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(e,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Handlers read the String result at Results index 0.
                RaiseEvent ActivationNewCompleted(Me, New ActivationNewCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' The DataTable is built from the XML in the response, including its schema. A table whose
        ''' schema is missing from the response cannot be read.
        ''' </summary>
        <System.Diagnostics.DebuggerStepThroughAttribute(),  _
         System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/GetPurchasedSummary", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GetPurchasedSummary(ByVal Email As String) As System.Data.DataTable
                Dim results() As Object = Me.Invoke("GetPurchasedSummary", New Object() {Email})
                ' CType casts to DataTable without copying rows. Nothing comes back when the
                ' response holds no result element.
                Return CType(results(0),System.Data.DataTable)
        End Function
        
        <System.Diagnostics.DebuggerStepThroughAttribute()>  _
        Public Overloads Sub GetPurchasedSummaryAsync(ByVal Email As String)
            Me.GetPurchasedSummaryAsync(Email, Nothing)
        End Sub
        
        <System.Diagnostics.DebuggerStepThroughAttribute()>  _
        Public Overloads Sub GetPurchasedSummaryAsync(ByVal Email As String, ByVal userState As Object)
            If (Me.GetPurchasedSummaryOperationCompleted Is Nothing) Then
                Me.GetPurchasedSummaryOperationCompleted = AddressOf Me.OnGetPurchasedSummaryOperationCompleted
            End If
            ' Only the email is sent, and the DataTable arrives through
            ' GetPurchasedSummaryCompleted.
            Me.InvokeAsync("GetPurchasedSummary", New Object() {Email}, Me.GetPurchasedSummaryOperationCompleted, userState)
        End Sub
        
        Private Sub OnGetPurchasedSummaryOperationCompleted(ByVal e As Object)
            If (Not (Me.GetPurchasedSummaryCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(e,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' The DataTable reaches handlers at Results index 0.
                RaiseEvent GetPurchasedSummaryCompleted(Me, New GetPurchasedSummaryCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Same shape as GetPurchasedSummary; the service decides how the two results differ.
        ''' </summary>
        <System.Diagnostics.DebuggerStepThroughAttribute(),  _
         System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/GetPurchasedSummaryNew", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GetPurchasedSummaryNew(ByVal Email As String) As System.Data.DataTable
                Dim results() As Object = Me.Invoke("GetPurchasedSummaryNew", New Object() {Email})
                ' This uses the same cast as GetPurchasedSummary. The difference lies only in the
                ' operation name sent.
                Return CType(results(0),System.Data.DataTable)
        End Function
        
        <System.Diagnostics.DebuggerStepThroughAttribute()>  _
        Public Overloads Sub GetPurchasedSummaryNewAsync(ByVal Email As String)
            Me.GetPurchasedSummaryNewAsync(Email, Nothing)
        End Sub
        
        <System.Diagnostics.DebuggerStepThroughAttribute()>  _
        Public Overloads Sub GetPurchasedSummaryNewAsync(ByVal Email As String, ByVal userState As Object)
            If (Me.GetPurchasedSummaryNewOperationCompleted Is Nothing) Then
                Me.GetPurchasedSummaryNewOperationCompleted = AddressOf Me.OnGetPurchasedSummaryNewOperationCompleted
            End If
            ' The operation name is the only thing that separates this request from
            ' GetPurchasedSummary's.
            Me.InvokeAsync("GetPurchasedSummaryNew", New Object() {Email}, Me.GetPurchasedSummaryNewOperationCompleted, userState)
        End Sub
        
        Private Sub OnGetPurchasedSummaryNewOperationCompleted(ByVal e As Object)
            If (Not (Me.GetPurchasedSummaryNewCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(e,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Handlers read the DataTable from Results index 0.
                RaiseEvent GetPurchasedSummaryNewCompleted(Me, New GetPurchasedSummaryNewCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Returns a DataTable read from the response, or Nothing if the result element is absent.
        ''' </summary>
        <System.Diagnostics.DebuggerStepThroughAttribute(),  _
         System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/GetActivationRecord", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GetActivationRecord(ByVal OrderCode As String) As System.Data.DataTable
                Dim results() As Object = Me.Invoke("GetActivationRecord", New Object() {OrderCode})
                ' The table's rows and columns are whatever the service put in the response.
                Return CType(results(0),System.Data.DataTable)
        End Function
        
        <System.Diagnostics.DebuggerStepThroughAttribute()>  _
        Public Overloads Sub GetActivationRecordAsync(ByVal OrderCode As String)
            Me.GetActivationRecordAsync(OrderCode, Nothing)
        End Sub
        
        <System.Diagnostics.DebuggerStepThroughAttribute()>  _
        Public Overloads Sub GetActivationRecordAsync(ByVal OrderCode As String, ByVal userState As Object)
            If (Me.GetActivationRecordOperationCompleted Is Nothing) Then
                Me.GetActivationRecordOperationCompleted = AddressOf Me.OnGetActivationRecordOperationCompleted
            End If
            ' Only the order code is sent, and the table arrives through
            ' GetActivationRecordCompleted.
            Me.InvokeAsync("GetActivationRecord", New Object() {OrderCode}, Me.GetActivationRecordOperationCompleted, userState)
        End Sub
        
        Private Sub OnGetActivationRecordOperationCompleted(ByVal e As Object)
            If (Not (Me.GetActivationRecordCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(e,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' The DataTable reaches handlers at Results index 0.
                RaiseEvent GetActivationRecordCompleted(Me, New GetActivationRecordCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' OrderCode comes first and ProdID second, and the array below keeps that order.
        ''' </summary>
        <System.Diagnostics.DebuggerStepThroughAttribute(),  _
         System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/GetActivationRecordByProductID", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GetActivationRecordByProductID(ByVal OrderCode As String, ByVal ProdID As String) As System.Data.DataTable
                Dim results() As Object = Me.Invoke("GetActivationRecordByProductID", New Object() {OrderCode, ProdID})
                ' The table comes back for the pair of codes sent, or Nothing when the result
                ' element is absent.
                Return CType(results(0),System.Data.DataTable)
        End Function
        
        <System.Diagnostics.DebuggerStepThroughAttribute()>  _
        Public Overloads Sub GetActivationRecordByProductIDAsync(ByVal OrderCode As String, ByVal ProdID As String)
            Me.GetActivationRecordByProductIDAsync(OrderCode, ProdID, Nothing)
        End Sub
        
        <System.Diagnostics.DebuggerStepThroughAttribute()>  _
        Public Overloads Sub GetActivationRecordByProductIDAsync(ByVal OrderCode As String, ByVal ProdID As String, ByVal userState As Object)
            If (Me.GetActivationRecordByProductIDOperationCompleted Is Nothing) Then
                Me.GetActivationRecordByProductIDOperationCompleted = AddressOf Me.OnGetActivationRecordByProductIDOperationCompleted
            End If
            ' OrderCode is sent first and ProdID second. Both are Strings, so swapping them would
            ' compile unnoticed.
            Me.InvokeAsync("GetActivationRecordByProductID", New Object() {OrderCode, ProdID}, Me.GetActivationRecordByProductIDOperationCompleted, userState)
        End Sub
        
        Private Sub OnGetActivationRecordByProductIDOperationCompleted(ByVal e As Object)
            If (Not (Me.GetActivationRecordByProductIDCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(e,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Handlers read the DataTable from Results index 0.
                RaiseEvent GetActivationRecordByProductIDCompleted(Me, New GetActivationRecordByProductIDCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' The element names deviceID and ModuleCode must keep this exact case.
        ''' </summary>
        <System.Diagnostics.DebuggerStepThroughAttribute(),  _
         System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/GenerateMobileActivationCode", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GenerateMobileActivationCode(ByVal deviceID As String, ByVal ModuleCode As String) As String
                Dim results() As Object = Me.Invoke("GenerateMobileActivationCode", New Object() {deviceID, ModuleCode})
                ' The mobile code is returned as the service's String, unchanged.
                Return CType(results(0),String)
        End Function
        
        <System.Diagnostics.DebuggerStepThroughAttribute()>  _
        Public Overloads Sub GenerateMobileActivationCodeAsync(ByVal deviceID As String, ByVal ModuleCode As String)
            Me.GenerateMobileActivationCodeAsync(deviceID, ModuleCode, Nothing)
        End Sub
        
        <System.Diagnostics.DebuggerStepThroughAttribute()>  _
        Public Overloads Sub GenerateMobileActivationCodeAsync(ByVal deviceID As String, ByVal ModuleCode As String, ByVal userState As Object)
            If (Me.GenerateMobileActivationCodeOperationCompleted Is Nothing) Then
                Me.GenerateMobileActivationCodeOperationCompleted = AddressOf Me.OnGenerateMobileActivationCodeOperationCompleted
            End If
            ' Two values are sent, deviceID then ModuleCode, and the code arrives through
            ' GenerateMobileActivationCodeCompleted.
            Me.InvokeAsync("GenerateMobileActivationCode", New Object() {deviceID, ModuleCode}, Me.GenerateMobileActivationCodeOperationCompleted, userState)
        End Sub
        
        Private Sub OnGenerateMobileActivationCodeOperationCompleted(ByVal e As Object)
            If (Not (Me.GenerateMobileActivationCodeCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(e,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' The code reaches handlers at Results index 0.
                RaiseEvent GenerateMobileActivationCodeCompleted(Me, New GenerateMobileActivationCodeCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' PDAactivationCode and HashMacAddress are sent under exactly these names, including their
        ''' case.
        ''' </summary>
        <System.Diagnostics.DebuggerStepThroughAttribute(),  _
         System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/IsActivationCodeCorrectGen", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function IsActivationCodeCorrectGen(ByVal PDAactivationCode As String, ByVal HashMacAddress As String) As String
                Dim results() As Object = Me.Invoke("IsActivationCodeCorrectGen", New Object() {PDAactivationCode, HashMacAddress})
                ' The verdict is text from the service, returned without interpretation.
                Return CType(results(0),String)
        End Function
        
        <System.Diagnostics.DebuggerStepThroughAttribute()>  _
        Public Overloads Sub IsActivationCodeCorrectGenAsync(ByVal PDAactivationCode As String, ByVal HashMacAddress As String)
            Me.IsActivationCodeCorrectGenAsync(PDAactivationCode, HashMacAddress, Nothing)
        End Sub
        
        <System.Diagnostics.DebuggerStepThroughAttribute()>  _
        Public Overloads Sub IsActivationCodeCorrectGenAsync(ByVal PDAactivationCode As String, ByVal HashMacAddress As String, ByVal userState As Object)
            If (Me.IsActivationCodeCorrectGenOperationCompleted Is Nothing) Then
                Me.IsActivationCodeCorrectGenOperationCompleted = AddressOf Me.OnIsActivationCodeCorrectGenOperationCompleted
            End If
            ' The code and hash keep the blocking method's order, and the text answer comes
            ' through IsActivationCodeCorrectGenCompleted.
            Me.InvokeAsync("IsActivationCodeCorrectGen", New Object() {PDAactivationCode, HashMacAddress}, Me.IsActivationCodeCorrectGenOperationCompleted, userState)
        End Sub
        
        Private Sub OnIsActivationCodeCorrectGenOperationCompleted(ByVal e As Object)
            If (Not (Me.IsActivationCodeCorrectGenCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(e,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Handlers read the text verdict from Results index 0.
                RaiseEvent IsActivationCodeCorrectGenCompleted(Me, New IsActivationCodeCorrectGenCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Forwards to the base class. Only the pending call started with this userState is
        ''' cancelled. Its Completed event still fires, with Cancelled set to True.
        ''' </summary>
        <System.Diagnostics.DebuggerStepThroughAttribute()>  _
        Public Shadows Sub CancelAsync(ByVal userState As Object)
            ' Shadows is used here rather than Overrides. A call through a base-class reference
            ' reaches the same base method, so cancellation behaves the same either way.
            MyBase.CancelAsync(userState)
        End Sub
        
        ''' <summary>
        ''' Decides whether an endpoint URL is a service on this machine. Only an absolute URL whose
        ''' host is the name localhost, in any letter case, on a port of 1024 or above counts. A
        ''' Nothing URL returns False without parsing.
        ''' </summary>
        Private Function IsLocalFileSystemWebService(ByVal serviceUrl As String) As Boolean
            ' Nothing is checked first so that New Uri is never given Nothing. An unset setting
            ' passes through the constructor and the Url setter without failing here.
            If ((serviceUrl Is Nothing)  _
                        OrElse (serviceUrl Is String.Empty)) Then
                ' Returning False treats a missing URL as remote. The constructor then marks
                ' credentials as the caller's choice, and the Url setter leaves them alone
                ' afterwards.
                Return false
            End If
            ' New Uri throws UriFormatException for a relative or malformed string. A bad URL
            ' therefore fails here, from the constructor or the Url setter, before any request is
            ' sent.
            Dim wsUri As System.Uri = New System.Uri(serviceUrl)
            ' An address without an explicit port takes the scheme's default. A localhost http URL
            ' with no port has port 80 and returns False, while the same URL on port 8080 returns
            ' True. A numeric loopback address does not match the host-name test, so it also
            ' returns False.
            If ((wsUri.Port >= 1024)  _
                        AndAlso (String.Compare(wsUri.Host, "localHost", System.StringComparison.OrdinalIgnoreCase) = 0)) Then
                ' For example, a localhost URL on port 8080 has Port 8080, which is 1024 or above,
                ' and Host localhost, which matches ignoring case, so the result is True.
                Return true
            End If
            ' Any host other than localhost ends here whatever its port. For example, a remote
            ' host on port 8080 passes the port test but fails the name test.
            Return false
        End Function
    End Class
    
    
    ''' <summary>
    ''' Each delegate follows the standard .NET event shape: a sender plus one typed arguments
    ''' object. Each is tied to exactly one arguments type, so a handler's second parameter must be
    ''' that specific type. The GeneratedCode attribute marks these declarations as the web
    ''' reference tool's output. Regenerating the reference rewrites this file, so hand edits here
    ''' do not survive and belong in a separate file.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.0.30319.17929")>  _
    Public Delegate Sub ActivationNewCompletedEventHandler(ByVal sender As Object, ByVal e As ActivationNewCompletedEventArgs)
    
    ''' <summary>
    ''' Only the CallActivationCompleted event uses this delegate. OnActivationOperationCompleted
    ''' raises it, so the delegate follows the method's name while the callback follows the
    ''' operation's.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.0.30319.17929")>  _
    Public Delegate Sub CallActivationCompletedEventHandler(ByVal sender As Object, ByVal e As CallActivationCompletedEventArgs)
    
    ''' <summary>
    ''' The DeActivationCompleted event uses this type. Handlers receive
    ''' DeActivationCompletedEventArgs, whose Results holds the Integer reply.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.0.30319.17929")>  _
    Public Delegate Sub DeActivationCompletedEventHandler(ByVal sender As Object, ByVal e As DeActivationCompletedEventArgs)
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.0.30319.17929")>  _
    Public Delegate Sub DecryptOrderCodeCompletedEventHandler(ByVal sender As Object, ByVal e As DecryptOrderCodeCompletedEventArgs)
    
    ''' <summary>
    ''' The EncryptMD5Completed event uses this type. Visual Basic's relaxed delegate conversion
    ''' also lets AddHandler attach a Sub with no parameters when the arguments are not needed.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.0.30319.17929")>  _
    Public Delegate Sub EncryptMD5CompletedEventHandler(ByVal sender As Object, ByVal e As EncryptMD5CompletedEventArgs)
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.0.30319.17929")>  _
    Public Delegate Sub EncryptOrderCodeCompletedEventHandler(ByVal sender As Object, ByVal e As EncryptOrderCodeCompletedEventArgs)
    
    ''' <summary>
    ''' The GenerateActivationCodeCompleted event uses this type. Only the three-argument
    ''' operation's callback raises it.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.0.30319.17929")>  _
    Public Delegate Sub GenerateActivationCodeCompletedEventHandler(ByVal sender As Object, ByVal e As GenerateActivationCodeCompletedEventArgs)
    
    ''' <summary>
    ''' This New variant is its own delegate with its own arguments type, not an overload of the one
    ''' above. A handler written for the GenerateActivationCode arguments cannot be attached where
    ''' this type is expected, and the reverse also holds.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.0.30319.17929")>  _
    Public Delegate Sub GenerateActivationCodeNewCompletedEventHandler(ByVal sender As Object, ByVal e As GenerateActivationCodeNewCompletedEventArgs)
    
    ''' <summary>
    ''' The GenerateMobileActivationCodeCompleted event uses this type. It is raised from
    ''' OnGenerateMobileActivationCodeOperationCompleted.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.0.30319.17929")>  _
    Public Delegate Sub GenerateMobileActivationCodeCompletedEventHandler(ByVal sender As Object, ByVal e As GenerateMobileActivationCodeCompletedEventArgs)
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.0.30319.17929")>  _
    Public Delegate Sub GenerateModuleCodeCompletedEventHandler(ByVal sender As Object, ByVal e As GenerateModuleCodeCompletedEventArgs)
    
    ''' <summary>
    ''' Only the serial-number variant of module code generation uses this type. The OrderID variant
    ''' has its own delegate above.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.0.30319.17929")>  _
    Public Delegate Sub GenerateModuleCodeUsingProductSerialNumberCompletedEventHandler(ByVal sender As Object, ByVal e As GenerateModuleCodeUsingProductSerialNumberCompletedEventArgs)
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.0.30319.17929")>  _
    Public Delegate Sub GetActivatedActivationCodeCompletedEventHandler(ByVal sender As Object, ByVal e As GetActivatedActivationCodeCompletedEventArgs)
    
    ''' <summary>
    ''' The GetActivationRecordByProductIDCompleted event uses this type. Its arguments carry a
    ''' DataTable in Results.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.0.30319.17929")>  _
    Public Delegate Sub GetActivationRecordByProductIDCompletedEventHandler(ByVal sender As Object, ByVal e As GetActivationRecordByProductIDCompletedEventArgs)
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.0.30319.17929")>  _
    Public Delegate Sub GetActivationRecordCompletedEventHandler(ByVal sender As Object, ByVal e As GetActivationRecordCompletedEventArgs)
    
    ''' <summary>
    ''' This type matches the first event declared in Activation. Its arguments carry a
    ''' CustomerTable result.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.0.30319.17929")>  _
    Public Delegate Sub GetCustomerRecordByProductSerialCompletedEventHandler(ByVal sender As Object, ByVal e As GetCustomerRecordByProductSerialCompletedEventArgs)
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.0.30319.17929")>  _
    Public Delegate Sub GetCustomerRecordCompletedEventHandler(ByVal sender As Object, ByVal e As GetCustomerRecordCompletedEventArgs)
    
    ''' <summary>
    ''' The GetInstalledCountCompleted event uses this type. Its arguments carry an Integer result.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.0.30319.17929")>  _
    Public Delegate Sub GetInstalledCountCompletedEventHandler(ByVal sender As Object, ByVal e As GetInstalledCountCompletedEventArgs)
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.0.30319.17929")>  _
    Public Delegate Sub GetMemberRecordCompletedEventHandler(ByVal sender As Object, ByVal e As GetMemberRecordCompletedEventArgs)
    
    ''' <summary>
    ''' The GetOrderQtyCompleted event uses this type. Its arguments carry the Integer quantity.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.0.30319.17929")>  _
    Public Delegate Sub GetOrderQtyCompletedEventHandler(ByVal sender As Object, ByVal e As GetOrderQtyCompletedEventArgs)
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.0.30319.17929")>  _
    Public Delegate Sub GetPackageModuleByProductSerialCompletedEventHandler(ByVal sender As Object, ByVal e As GetPackageModuleByProductSerialCompletedEventArgs)
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.0.30319.17929")>  _
    Public Delegate Sub GetPurchasedSummaryCompletedEventHandler(ByVal sender As Object, ByVal e As GetPurchasedSummaryCompletedEventArgs)
    
    ''' <summary>
    ''' GetPurchasedSummaryNew is a separate delegate with a separate arguments type from
    ''' GetPurchasedSummary. Switching a caller between the two means changing the handler's
    ''' parameter type too.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.0.30319.17929")>  _
    Public Delegate Sub GetPurchasedSummaryNewCompletedEventHandler(ByVal sender As Object, ByVal e As GetPurchasedSummaryNewCompletedEventArgs)
    
    ''' <summary>
    ''' The InsertCustomerRecordByProductSerialCompleted event uses this type. Its Results also
    ''' carries the returned CompanyID at index 1.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.0.30319.17929")>  _
    Public Delegate Sub InsertCustomerRecordByProductSerialCompletedEventHandler(ByVal sender As Object, ByVal e As InsertCustomerRecordByProductSerialCompletedEventArgs)
    
    ''' <summary>
    ''' The InsertCustomerRecordCompleted event uses this type. Its Results holds the Integer return
    ''' and then CompanyID.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.0.30319.17929")>  _
    Public Delegate Sub InsertCustomerRecordCompletedEventHandler(ByVal sender As Object, ByVal e As InsertCustomerRecordCompletedEventArgs)
    
    ''' <summary>
    ''' The IsActivationCodeCorrectGenCompleted event uses this type. It is raised from the last
    ''' callback in Activation.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.0.30319.17929")>  _
    Public Delegate Sub IsActivationCodeCorrectGenCompletedEventHandler(ByVal sender As Object, ByVal e As IsActivationCodeCorrectGenCompletedEventArgs)
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.0.30319.17929")>  _
    Public Delegate Sub IsEmailAlreadyRegisterCompletedEventHandler(ByVal sender As Object, ByVal e As IsEmailAlreadyRegisterCompletedEventArgs)
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.0.30319.17929")>  _
    Public Delegate Sub IsValidProductSerialNumberAlreadyActivatedCompletedEventHandler(ByVal sender As Object, ByVal e As IsValidProductSerialNumberAlreadyActivatedCompletedEventArgs)
    
    ''' <summary>
    ''' The IsValidProductSerialNumberByEmailCompleted event uses this type. It stays apart from the
    ''' two other serial-check delegates.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.0.30319.17929")>  _
    Public Delegate Sub IsValidProductSerialNumberByEmailCompletedEventHandler(ByVal sender As Object, ByVal e As IsValidProductSerialNumberByEmailCompletedEventArgs)
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.0.30319.17929")>  _
    Public Delegate Sub IsValidProductSerialNumberCompletedEventHandler(ByVal sender As Object, ByVal e As IsValidProductSerialNumberCompletedEventArgs)
    
    ''' <summary>
    ''' The IsValidWebCredentialCompleted event uses this type. Its arguments carry the Integer
    ''' status.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.0.30319.17929")>  _
    Public Delegate Sub IsValidWebCredentialCompletedEventHandler(ByVal sender As Object, ByVal e As IsValidWebCredentialCompletedEventArgs)
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.0.30319.17929")>  _
    Public Delegate Sub PreGenProductSerialNumberCompletedEventHandler(ByVal sender As Object, ByVal e As PreGenProductSerialNumberCompletedEventArgs)
    
    ''' <summary>
    ''' The SaveActivationCodeCompleted event uses this type. Its Results holds the return,
    ''' RequestCode and LicenseID.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.0.30319.17929")>  _
    Public Delegate Sub SaveActivationCodeCompletedEventHandler(ByVal sender As Object, ByVal e As SaveActivationCodeCompletedEventArgs)
    
    ''' <summary>
    ''' SaveActivationCodeNew and SaveActivationCode are distinct delegates bound to distinct
    ''' arguments types. A handler for one does not fit the other.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.0.30319.17929")>  _
    Public Delegate Sub SaveActivationCodeNewCompletedEventHandler(ByVal sender As Object, ByVal e As SaveActivationCodeNewCompletedEventArgs)
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.0.30319.17929")>  _
    Public Delegate Sub SaveModuleCompletedEventHandler(ByVal sender As Object, ByVal e As SaveModuleCompletedEventArgs)
    
    ''' <summary>
    ''' The SavePDAActivationCodeCompleted event uses this type. It has the same Results layout as
    ''' the other save delegates but a separate arguments type.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.0.30319.17929")>  _
    Public Delegate Sub SavePDAActivationCodeCompletedEventHandler(ByVal sender As Object, ByVal e As SavePDAActivationCodeCompletedEventArgs)
    
    ''' <summary>
    ''' The UserAuthenticationCompleted event uses this type. Its arguments carry the Integer status
    ''' for the credentials sent.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.0.30319.17929")>  _
    Public Delegate Sub UserAuthenticationCompletedEventHandler(ByVal sender As Object, ByVal e As UserAuthenticationCompletedEventArgs)
    
End Namespace
