Imports System.ComponentModel
Imports System.Web.Services
Imports System.Web.Services.Protocols
Imports System.Xml.Serialization

Namespace SongListGenerator.com.privitrasystems.www
    
    ''' <summary>
    ''' SOAP client for the licensing and account service, built on SoapHttpClientProtocol. Each
    ''' remote operation comes in three forms that all send the same request. The blocking form goes
    ''' through Invoke. The Begin/End pair is built on IAsyncResult. The event-based XxxAsync call
    ''' delivers its answer through the matching XxxCompleted event. In every form the reply is an
    ''' object array, and element 0 is cast to the declared return type. A SOAP fault or transport
    ''' failure is thrown by the blocking and End calls; the event-based form reports it through the
    ''' Error of the event args instead.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.0.30319.1"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Web.Services.WebServiceBindingAttribute(Name:="WebServicesSoap", [Namespace]:="http://www.privitrasystems.com/webservices")>  _
    Public Class WebServices
        Inherits System.Web.Services.Protocols.SoapHttpClientProtocol
        
        ''' <summary>
        ''' Completion callback for VersionCheckAsync. It is created on first use and reused
        ''' afterwards, and each field below does the same for one other operation. InvokeAsync
        ''' calls the stored delegate when the request ends, through the SynchronizationContext
        ''' captured when the call began. On a Windows Forms UI thread the XxxCompleted event is
        ''' therefore raised back on that thread, so handlers may touch controls directly. Calls
        ''' started from a thread with no such context complete on a pool thread instead.
        ''' </summary>
        Private VersionCheckOperationCompleted As System.Threading.SendOrPostCallback
        
        Private KeyCheckV3OperationCompleted As System.Threading.SendOrPostCallback
        
        Private ActivateLicenseV3OperationCompleted As System.Threading.SendOrPostCallback
        
        Private ActivateLicenseConfirmV3OperationCompleted As System.Threading.SendOrPostCallback
        
        Private DeActivateLicenseV3OperationCompleted As System.Threading.SendOrPostCallback
        
        Private ConnectionTestV3OperationCompleted As System.Threading.SendOrPostCallback
        
        Private CheckKeyOperationCompleted As System.Threading.SendOrPostCallback
        
        Private SL_IsEmailValidOperationCompleted As System.Threading.SendOrPostCallback
        
        Private SL_IsLoginValidOperationCompleted As System.Threading.SendOrPostCallback
        
        Private SL_GetAccountExpDateOperationCompleted As System.Threading.SendOrPostCallback
        
        Private SL_IsAccountExpiredOperationCompleted As System.Threading.SendOrPostCallback
        
        Private SL_GetAccountNameOperationCompleted As System.Threading.SendOrPostCallback
        
        Private SL_SetAccountNameOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' False only while UseDefaultCredentials was switched on automatically by the constructor
        ''' for a localhost endpoint. It becomes true once the constructor saw a non-local endpoint,
        ''' or once any caller assigned UseDefaultCredentials through this class. The Url setter
        ''' reads it to decide whether it may switch the credentials back off.
        ''' </summary>
        Private useDefaultCredentialsSetExplicitly As Boolean
        
        ''' <summary>
        ''' Points the proxy at the endpoint stored in the application settings, so moving to
        ''' another server is a settings change, not a code change. The assignment runs through the
        ''' shadowing Url setter below before the localhost test is made.
        ''' </summary>
        Public Sub New()
            MyBase.New
            Me.Url = My.MySettings.Default.Song_List_Generator_com_privitrasystems_www_WebServices
            ' A localhost endpoint on port 1024 or above, as judged by
            ' IsLocalFileSystemWebService, gets the current Windows credentials. Any other
            ' endpoint leaves the base default in place.
            If (Me.IsLocalFileSystemWebService(Me.Url) = true) Then
                ' This goes through the shadowing property, which also marks the choice as
                ' explicit. The reset on the following line must stay after this assignment.
                ' Otherwise a later move to a remote Url would keep sending the default
                ' credentials.
                Me.UseDefaultCredentials = true
                Me.useDefaultCredentialsSetExplicitly = false
            Else
                ' Any other endpoint, including Nothing or an empty setting, marks the choice as
                ' explicit. The flag is never cleared again on this instance, so later Url changes
                ' never touch UseDefaultCredentials.
                Me.useDefaultCredentialsSetExplicitly = true
            End If
        End Sub
        
        Public Shadows Property Url() As String
            Get
                Return MyBase.Url
            End Get
            Set
                ' Tests MyBase.Url, the address still in force, so this check has to run before
                ' the assignment below replaces it. AndAlso short-circuits, so the new value is
                ' parsed only when the first two conditions already hold.
                If (((Me.IsLocalFileSystemWebService(MyBase.Url) = true)  _
                            AndAlso (Me.useDefaultCredentialsSetExplicitly = false))  _
                            AndAlso (Me.IsLocalFileSystemWebService(value) = false)) Then
                    ' Writes the base property directly so the explicit flag stays false. Nothing
                    ' in this setter turns the credentials back on if a later assignment returns
                    ' to a localhost address.
                    MyBase.UseDefaultCredentials = false
                End If
                MyBase.Url = value
            End Set
        End Property
        
        ''' <summary>
        ''' Shadows the base property so that every assignment through this class counts as the
        ''' caller's own choice. After any such assignment the Url setter leaves the credentials
        ''' alone, whatever address is assigned.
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
        ''' Raised when a VersionCheckAsync call ends. This event and the ones below carry typed
        ''' args built from the base InvokeCompletedEventArgs: the raw result array, any error, the
        ''' cancelled flag and the userState given to the XxxAsync call. The userState lets a
        ''' handler tell overlapping calls apart. An event with no handlers attached is simply not
        ''' raised.
        ''' </summary>
        Public Event VersionCheckCompleted As VersionCheckCompletedEventHandler
        
        Public Event KeyCheckV3Completed As KeyCheckV3CompletedEventHandler
        
        Public Event ActivateLicenseV3Completed As ActivateLicenseV3CompletedEventHandler
        
        Public Event ActivateLicenseConfirmV3Completed As ActivateLicenseConfirmV3CompletedEventHandler
        
        Public Event DeActivateLicenseV3Completed As DeActivateLicenseV3CompletedEventHandler
        
        Public Event ConnectionTestV3Completed As ConnectionTestV3CompletedEventHandler
        
        Public Event CheckKeyCompleted As CheckKeyCompletedEventHandler
        
        Public Event SL_IsEmailValidCompleted As SL_IsEmailValidCompletedEventHandler
        
        Public Event SL_IsLoginValidCompleted As SL_IsLoginValidCompletedEventHandler
        
        Public Event SL_GetAccountExpDateCompleted As SL_GetAccountExpDateCompletedEventHandler
        
        Public Event SL_IsAccountExpiredCompleted As SL_IsAccountExpiredCompletedEventHandler
        
        Public Event SL_GetAccountNameCompleted As SL_GetAccountNameCompletedEventHandler
        
        Public Event SL_SetAccountNameCompleted As SL_SetAccountNameCompletedEventHandler
        
        ''' <summary>
        ''' Blocking call: the calling thread waits for the whole round trip, so on the UI thread
        ''' the form stops responding until the reply or a failure arrives. The attribute supplies
        ''' the SOAPAction and the wrapped, literal document format of the request; editing it
        ''' changes what is sent on the wire.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://www.privitrasystems.com/webservices/VersionCheck", RequestNamespace:="http://www.privitrasystems.com/webservices", ResponseNamespace:="http://www.privitrasystems.com/webservices", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function VersionCheck(ByVal ProductID As String) As VersionInfo
            ' The name passed to Invoke must equal this method's own name, because the base class
            ' finds the method's SOAP attribute and parameter list by that name. Renaming the
            ' method alone would make every call fail. Array elements are matched to the method's
            ' parameters by position.
            Dim results() As Object = Me.Invoke("VersionCheck", New Object() {ProductID})
            ' Element 0 of the reply array holds the deserialized return value; the cast only
            ' restores its declared type.
            Return CType(results(0),VersionInfo)
        End Function
        
        ''' <summary>
        ''' Starts the same request without waiting. The callback runs on a thread other than the
        ''' caller's. EndVersionCheck must then be given this same IAsyncResult to collect the reply
        ''' or the exception.
        ''' </summary>
        Public Function BeginVersionCheck(ByVal ProductID As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("VersionCheck", New Object() {ProductID}, callback, asyncState)
        End Function
        
        ''' <summary>
        ''' Blocks until the request started by BeginVersionCheck finishes, then returns its reply
        ''' or throws its failure.
        ''' </summary>
        Public Function EndVersionCheck(ByVal asyncResult As System.IAsyncResult) As VersionInfo
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),VersionInfo)
        End Function
        
        ''' <summary>
        ''' Event-based call with no userState. The result arrives only through
        ''' VersionCheckCompleted, so a handler must be attached before the reply arrives or the
        ''' result is lost.
        ''' </summary>
        Public Overloads Sub VersionCheckAsync(ByVal ProductID As String)
            Me.VersionCheckAsync(ProductID, Nothing)
        End Sub
        
        ''' <summary>
        ''' userState comes back in the event args and is the key CancelAsync uses to stop this
        ''' particular call. The base class refuses to start a second call while another with the
        ''' same non-null userState is still outstanding, so overlapping calls need distinct state
        ''' objects.
        ''' </summary>
        Public Overloads Sub VersionCheckAsync(ByVal ProductID As String, ByVal userState As Object)
            ' The delegate is built on the first event-based call and reused by every later one,
            ' so each proxy holds at most one per operation.
            If (Me.VersionCheckOperationCompleted Is Nothing) Then
                Me.VersionCheckOperationCompleted = AddressOf Me.OnVersionCheckOperationCompleted
            End If
            Me.InvokeAsync("VersionCheck", New Object() {ProductID}, Me.VersionCheckOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Runs when InvokeAsync finishes, in the context captured when the call started. arg is
        ''' the InvokeCompletedEventArgs the base class passes, so the cast holds. Its results,
        ''' error, cancelled flag and userState are handed to the typed args.
        ''' </summary>
        Private Sub OnVersionCheckOperationCompleted(ByVal arg As Object)
            ' VersionCheckCompletedEvent is the backing delegate field Visual Basic creates for
            ' the event. Nothing means no handler is attached; then no args object is built and
            ' any error from the request goes unseen.
            If (Not (Me.VersionCheckCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent VersionCheckCompleted(Me, New VersionCheckCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Sends the whole objActivateLicenseV3 as a single argument and returns the service's Long
        ''' exactly as received, with no check or mapping in this class.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://www.privitrasystems.com/webservices/KeyCheckV3", RequestNamespace:="http://www.privitrasystems.com/webservices", ResponseNamespace:="http://www.privitrasystems.com/webservices", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function KeyCheckV3(ByVal oAL As objActivateLicenseV3) As Long
            Dim results() As Object = Me.Invoke("KeyCheckV3", New Object() {oAL})
            Return CType(results(0),Long)
        End Function
        
        ''' <summary>
        ''' Begin/End pair for KeyCheckV3. The IAsyncResult returned here must go to EndKeyCheckV3
        ''' on the same proxy instance.
        ''' </summary>
        Public Function BeginKeyCheckV3(ByVal oAL As objActivateLicenseV3, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("KeyCheckV3", New Object() {oAL}, callback, asyncState)
        End Function
        
        ''' <summary>
        ''' Unboxes element 0 to Long. A failed request throws here, not in BeginKeyCheckV3, which
        ''' only starts the send.
        ''' </summary>
        Public Function EndKeyCheckV3(ByVal asyncResult As System.IAsyncResult) As Long
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),Long)
        End Function
        
        Public Overloads Sub KeyCheckV3Async(ByVal oAL As objActivateLicenseV3)
            Me.KeyCheckV3Async(oAL, Nothing)
        End Sub
        
        ''' <summary>
        ''' The request object and userState go to InvokeAsync together. The object is serialized
        ''' when the request is written, so changing it before that point can alter what is sent.
        ''' </summary>
        Public Overloads Sub KeyCheckV3Async(ByVal oAL As objActivateLicenseV3, ByVal userState As Object)
            If (Me.KeyCheckV3OperationCompleted Is Nothing) Then
                Me.KeyCheckV3OperationCompleted = AddressOf Me.OnKeyCheckV3OperationCompleted
            End If
            Me.InvokeAsync("KeyCheckV3", New Object() {oAL}, Me.KeyCheckV3OperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' When KeyCheckV3Completed has no handler, the completion is dropped and the Long reply is
        ''' never read.
        ''' </summary>
        Private Sub OnKeyCheckV3OperationCompleted(ByVal arg As Object)
            If (Not (Me.KeyCheckV3CompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent KeyCheckV3Completed(Me, New KeyCheckV3CompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Takes the same request object as KeyCheckV3 but returns a ReturnMessageV3 rather than a
        ''' bare Long.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://www.privitrasystems.com/webservices/ActivateLicenseV3", RequestNamespace:="http://www.privitrasystems.com/webservices", ResponseNamespace:="http://www.privitrasystems.com/webservices", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function ActivateLicenseV3(ByVal oAL As objActivateLicenseV3) As ReturnMessageV3
            Dim results() As Object = Me.Invoke("ActivateLicenseV3", New Object() {oAL})
            Return CType(results(0),ReturnMessageV3)
        End Function
        
        Public Function BeginActivateLicenseV3(ByVal oAL As objActivateLicenseV3, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("ActivateLicenseV3", New Object() {oAL}, callback, asyncState)
        End Function
        
        ''' <summary>
        ''' Gives back the ReturnMessageV3 of the call started by BeginActivateLicenseV3, or throws
        ''' the failure that ended it.
        ''' </summary>
        Public Function EndActivateLicenseV3(ByVal asyncResult As System.IAsyncResult) As ReturnMessageV3
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),ReturnMessageV3)
        End Function
        
        Public Overloads Sub ActivateLicenseV3Async(ByVal oAL As objActivateLicenseV3)
            Me.ActivateLicenseV3Async(oAL, Nothing)
        End Sub
        
        ''' <summary>
        ''' Starts ActivateLicenseV3 and returns at once. The ReturnMessageV3 reaches the caller
        ''' only through ActivateLicenseV3Completed.
        ''' </summary>
        Public Overloads Sub ActivateLicenseV3Async(ByVal oAL As objActivateLicenseV3, ByVal userState As Object)
            If (Me.ActivateLicenseV3OperationCompleted Is Nothing) Then
                Me.ActivateLicenseV3OperationCompleted = AddressOf Me.OnActivateLicenseV3OperationCompleted
            End If
            Me.InvokeAsync("ActivateLicenseV3", New Object() {oAL}, Me.ActivateLicenseV3OperationCompleted, userState)
        End Sub
        
        Private Sub OnActivateLicenseV3OperationCompleted(ByVal arg As Object)
            If (Not (Me.ActivateLicenseV3CompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent ActivateLicenseV3Completed(Me, New ActivateLicenseV3CompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' The three strings are sent in the order ProductID, KeyName, ComputerName. Invoke matches
        ''' array positions to parameters, so the array must keep the signature's order or values
        ''' land in the wrong fields.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://www.privitrasystems.com/webservices/ActivateLicenseConfirmV3", RequestNamespace:="http://www.privitrasystems.com/webservices", ResponseNamespace:="http://www.privitrasystems.com/webservices", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function ActivateLicenseConfirmV3(ByVal ProductID As String, ByVal KeyName As String, ByVal ComputerName As String) As ReturnMessageV3
            Dim results() As Object = Me.Invoke("ActivateLicenseConfirmV3", New Object() {ProductID, KeyName, ComputerName})
            Return CType(results(0),ReturnMessageV3)
        End Function
        
        ''' <summary>
        ''' The three strings come first, then callback and asyncState. Those last two stay on the
        ''' client and are never sent.
        ''' </summary>
        Public Function BeginActivateLicenseConfirmV3(ByVal ProductID As String, ByVal KeyName As String, ByVal ComputerName As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("ActivateLicenseConfirmV3", New Object() {ProductID, KeyName, ComputerName}, callback, asyncState)
        End Function
        
        Public Function EndActivateLicenseConfirmV3(ByVal asyncResult As System.IAsyncResult) As ReturnMessageV3
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),ReturnMessageV3)
        End Function
        
        Public Overloads Sub ActivateLicenseConfirmV3Async(ByVal ProductID As String, ByVal KeyName As String, ByVal ComputerName As String)
            Me.ActivateLicenseConfirmV3Async(ProductID, KeyName, ComputerName, Nothing)
        End Sub
        
        ''' <summary>
        ''' Same three strings as the blocking form, in the same order, followed by the userState
        ''' that identifies this call.
        ''' </summary>
        Public Overloads Sub ActivateLicenseConfirmV3Async(ByVal ProductID As String, ByVal KeyName As String, ByVal ComputerName As String, ByVal userState As Object)
            If (Me.ActivateLicenseConfirmV3OperationCompleted Is Nothing) Then
                Me.ActivateLicenseConfirmV3OperationCompleted = AddressOf Me.OnActivateLicenseConfirmV3OperationCompleted
            End If
            Me.InvokeAsync("ActivateLicenseConfirmV3", New Object() {ProductID, KeyName, ComputerName}, Me.ActivateLicenseConfirmV3OperationCompleted, userState)
        End Sub
        
        Private Sub OnActivateLicenseConfirmV3OperationCompleted(ByVal arg As Object)
            If (Not (Me.ActivateLicenseConfirmV3CompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent ActivateLicenseConfirmV3Completed(Me, New ActivateLicenseConfirmV3CompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Takes the same three strings, in the same order, as ActivateLicenseConfirmV3 and returns
        ''' the same ReturnMessageV3 type.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://www.privitrasystems.com/webservices/DeActivateLicenseV3", RequestNamespace:="http://www.privitrasystems.com/webservices", ResponseNamespace:="http://www.privitrasystems.com/webservices", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function DeActivateLicenseV3(ByVal ProductID As String, ByVal KeyName As String, ByVal ComputerName As String) As ReturnMessageV3
            Dim results() As Object = Me.Invoke("DeActivateLicenseV3", New Object() {ProductID, KeyName, ComputerName})
            Return CType(results(0),ReturnMessageV3)
        End Function
        
        Public Function BeginDeActivateLicenseV3(ByVal ProductID As String, ByVal KeyName As String, ByVal ComputerName As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("DeActivateLicenseV3", New Object() {ProductID, KeyName, ComputerName}, callback, asyncState)
        End Function
        
        ''' <summary>
        ''' Completes a BeginDeActivateLicenseV3 call. Calling it before the request is done blocks
        ''' the caller until it is.
        ''' </summary>
        Public Function EndDeActivateLicenseV3(ByVal asyncResult As System.IAsyncResult) As ReturnMessageV3
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),ReturnMessageV3)
        End Function
        
        Public Overloads Sub DeActivateLicenseV3Async(ByVal ProductID As String, ByVal KeyName As String, ByVal ComputerName As String)
            Me.DeActivateLicenseV3Async(ProductID, KeyName, ComputerName, Nothing)
        End Sub
        
        ''' <summary>
        ''' The completion delegate is bound once and then shared by every DeActivateLicenseV3Async
        ''' call on this proxy. Only userState distinguishes concurrent calls.
        ''' </summary>
        Public Overloads Sub DeActivateLicenseV3Async(ByVal ProductID As String, ByVal KeyName As String, ByVal ComputerName As String, ByVal userState As Object)
            If (Me.DeActivateLicenseV3OperationCompleted Is Nothing) Then
                Me.DeActivateLicenseV3OperationCompleted = AddressOf Me.OnDeActivateLicenseV3OperationCompleted
            End If
            Me.InvokeAsync("DeActivateLicenseV3", New Object() {ProductID, KeyName, ComputerName}, Me.DeActivateLicenseV3OperationCompleted, userState)
        End Sub
        
        Private Sub OnDeActivateLicenseV3OperationCompleted(ByVal arg As Object)
            If (Not (Me.DeActivateLicenseV3CompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent DeActivateLicenseV3Completed(Me, New DeActivateLicenseV3CompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Takes no arguments. A missing connection therefore shows up as an exception from Invoke,
        ''' not as a value inside the ReturnMessageV3.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://www.privitrasystems.com/webservices/ConnectionTestV3", RequestNamespace:="http://www.privitrasystems.com/webservices", ResponseNamespace:="http://www.privitrasystems.com/webservices", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function ConnectionTestV3() As ReturnMessageV3
            ' New Object(-1) {} is an array with upper bound -1, that is zero elements, so the
            ' request body carries no parameters.
            Dim results() As Object = Me.Invoke("ConnectionTestV3", New Object(-1) {})
            Return CType(results(0),ReturnMessageV3)
        End Function
        
        Public Function BeginConnectionTestV3(ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("ConnectionTestV3", New Object(-1) {}, callback, asyncState)
        End Function
        
        Public Function EndConnectionTestV3(ByVal asyncResult As System.IAsyncResult) As ReturnMessageV3
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),ReturnMessageV3)
        End Function
        
        Public Overloads Sub ConnectionTestV3Async()
            Me.ConnectionTestV3Async(Nothing)
        End Sub
        
        ''' <summary>
        ''' The overload without userState passes Nothing here. Such a call cannot be singled out by
        ''' CancelAsync with a real state object.
        ''' </summary>
        Public Overloads Sub ConnectionTestV3Async(ByVal userState As Object)
            If (Me.ConnectionTestV3OperationCompleted Is Nothing) Then
                Me.ConnectionTestV3OperationCompleted = AddressOf Me.OnConnectionTestV3OperationCompleted
            End If
            Me.InvokeAsync("ConnectionTestV3", New Object(-1) {}, Me.ConnectionTestV3OperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' ConnectionTestV3Completed is raised only if a handler exists. Without one, a failed
        ''' connection test is neither thrown nor reported.
        ''' </summary>
        Private Sub OnConnectionTestV3OperationCompleted(ByVal arg As Object)
            If (Not (Me.ConnectionTestV3CompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent ConnectionTestV3Completed(Me, New ConnectionTestV3CompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Returns a Long like KeyCheckV3, but takes three separate strings rather than the request
        ''' object.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://www.privitrasystems.com/webservices/CheckKey", RequestNamespace:="http://www.privitrasystems.com/webservices", ResponseNamespace:="http://www.privitrasystems.com/webservices", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function CheckKey(ByVal ProductCode As String, ByVal RegName As String, ByVal ComputerName As String) As Long
            Dim results() As Object = Me.Invoke("CheckKey", New Object() {ProductCode, RegName, ComputerName})
            Return CType(results(0),Long)
        End Function
        
        Public Function BeginCheckKey(ByVal ProductCode As String, ByVal RegName As String, ByVal ComputerName As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("CheckKey", New Object() {ProductCode, RegName, ComputerName}, callback, asyncState)
        End Function
        
        ''' <summary>
        ''' Unboxes element 0 to Long for the call begun by BeginCheckKey.
        ''' </summary>
        Public Function EndCheckKey(ByVal asyncResult As System.IAsyncResult) As Long
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),Long)
        End Function
        
        Public Overloads Sub CheckKeyAsync(ByVal ProductCode As String, ByVal RegName As String, ByVal ComputerName As String)
            Me.CheckKeyAsync(ProductCode, RegName, ComputerName, Nothing)
        End Sub
        
        Public Overloads Sub CheckKeyAsync(ByVal ProductCode As String, ByVal RegName As String, ByVal ComputerName As String, ByVal userState As Object)
            If (Me.CheckKeyOperationCompleted Is Nothing) Then
                Me.CheckKeyOperationCompleted = AddressOf Me.OnCheckKeyOperationCompleted
            End If
            Me.InvokeAsync("CheckKey", New Object() {ProductCode, RegName, ComputerName}, Me.CheckKeyOperationCompleted, userState)
        End Sub
        
        Private Sub OnCheckKeyOperationCompleted(ByVal arg As Object)
            If (Not (Me.CheckKeyCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent CheckKeyCompleted(Me, New CheckKeyCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Sends only the address. The service's Boolean answer is returned unchanged.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://www.privitrasystems.com/webservices/SL_IsEmailValid", RequestNamespace:="http://www.privitrasystems.com/webservices", ResponseNamespace:="http://www.privitrasystems.com/webservices", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function SL_IsEmailValid(ByVal Email As String) As Boolean
            Dim results() As Object = Me.Invoke("SL_IsEmailValid", New Object() {Email})
            Return CType(results(0),Boolean)
        End Function
        
        Public Function BeginSL_IsEmailValid(ByVal Email As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("SL_IsEmailValid", New Object() {Email}, callback, asyncState)
        End Function
        
        ''' <summary>
        ''' Returns the Boolean of the call started by BeginSL_IsEmailValid, or throws its failure.
        ''' </summary>
        Public Function EndSL_IsEmailValid(ByVal asyncResult As System.IAsyncResult) As Boolean
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),Boolean)
        End Function
        
        Public Overloads Sub SL_IsEmailValidAsync(ByVal Email As String)
            Me.SL_IsEmailValidAsync(Email, Nothing)
        End Sub
        
        Public Overloads Sub SL_IsEmailValidAsync(ByVal Email As String, ByVal userState As Object)
            If (Me.SL_IsEmailValidOperationCompleted Is Nothing) Then
                Me.SL_IsEmailValidOperationCompleted = AddressOf Me.OnSL_IsEmailValidOperationCompleted
            End If
            Me.InvokeAsync("SL_IsEmailValid", New Object() {Email}, Me.SL_IsEmailValidOperationCompleted, userState)
        End Sub
        
        Private Sub OnSL_IsEmailValidOperationCompleted(ByVal arg As Object)
            If (Not (Me.SL_IsEmailValidCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent SL_IsEmailValidCompleted(Me, New SL_IsEmailValidCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Email and Password travel in the request body exactly as given; nothing in this class
        ''' transforms them.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://www.privitrasystems.com/webservices/SL_IsLoginValid", RequestNamespace:="http://www.privitrasystems.com/webservices", ResponseNamespace:="http://www.privitrasystems.com/webservices", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function SL_IsLoginValid(ByVal Email As String, ByVal Password As String) As Boolean
            Dim results() As Object = Me.Invoke("SL_IsLoginValid", New Object() {Email, Password})
            Return CType(results(0),Boolean)
        End Function
        
        Public Function BeginSL_IsLoginValid(ByVal Email As String, ByVal Password As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("SL_IsLoginValid", New Object() {Email, Password}, callback, asyncState)
        End Function
        
        Public Function EndSL_IsLoginValid(ByVal asyncResult As System.IAsyncResult) As Boolean
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),Boolean)
        End Function
        
        Public Overloads Sub SL_IsLoginValidAsync(ByVal Email As String, ByVal Password As String)
            Me.SL_IsLoginValidAsync(Email, Password, Nothing)
        End Sub
        
        ''' <summary>
        ''' Both strings are held in the argument array until the request is written. userState,
        ''' like in the other XxxAsync calls, stays local.
        ''' </summary>
        Public Overloads Sub SL_IsLoginValidAsync(ByVal Email As String, ByVal Password As String, ByVal userState As Object)
            If (Me.SL_IsLoginValidOperationCompleted Is Nothing) Then
                Me.SL_IsLoginValidOperationCompleted = AddressOf Me.OnSL_IsLoginValidOperationCompleted
            End If
            Me.InvokeAsync("SL_IsLoginValid", New Object() {Email, Password}, Me.SL_IsLoginValidOperationCompleted, userState)
        End Sub
        
        Private Sub OnSL_IsLoginValidOperationCompleted(ByVal arg As Object)
            If (Not (Me.SL_IsLoginValidCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent SL_IsLoginValidCompleted(Me, New SL_IsLoginValidCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Returns the expiry as a Date deserialized from the reply. No time-zone adjustment is
        ''' made in this class.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://www.privitrasystems.com/webservices/SL_GetAccountExpDate", RequestNamespace:="http://www.privitrasystems.com/webservices", ResponseNamespace:="http://www.privitrasystems.com/webservices", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function SL_GetAccountExpDate(ByVal Email As String, ByVal Password As String) As Date
            Dim results() As Object = Me.Invoke("SL_GetAccountExpDate", New Object() {Email, Password})
            ' CType unboxes element 0 to Date.
            Return CType(results(0),Date)
        End Function
        
        Public Function BeginSL_GetAccountExpDate(ByVal Email As String, ByVal Password As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("SL_GetAccountExpDate", New Object() {Email, Password}, callback, asyncState)
        End Function
        
        Public Function EndSL_GetAccountExpDate(ByVal asyncResult As System.IAsyncResult) As Date
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),Date)
        End Function
        
        Public Overloads Sub SL_GetAccountExpDateAsync(ByVal Email As String, ByVal Password As String)
            Me.SL_GetAccountExpDateAsync(Email, Password, Nothing)
        End Sub
        
        Public Overloads Sub SL_GetAccountExpDateAsync(ByVal Email As String, ByVal Password As String, ByVal userState As Object)
            If (Me.SL_GetAccountExpDateOperationCompleted Is Nothing) Then
                Me.SL_GetAccountExpDateOperationCompleted = AddressOf Me.OnSL_GetAccountExpDateOperationCompleted
            End If
            Me.InvokeAsync("SL_GetAccountExpDate", New Object() {Email, Password}, Me.SL_GetAccountExpDateOperationCompleted, userState)
        End Sub
        
        Private Sub OnSL_GetAccountExpDateOperationCompleted(ByVal arg As Object)
            If (Not (Me.SL_GetAccountExpDateCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent SL_GetAccountExpDateCompleted(Me, New SL_GetAccountExpDateCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' No local clock is read here. The Boolean is the service's own verdict on expiry for this
        ''' login pair.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://www.privitrasystems.com/webservices/SL_IsAccountExpired", RequestNamespace:="http://www.privitrasystems.com/webservices", ResponseNamespace:="http://www.privitrasystems.com/webservices", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function SL_IsAccountExpired(ByVal Email As String, ByVal Password As String) As Boolean
            Dim results() As Object = Me.Invoke("SL_IsAccountExpired", New Object() {Email, Password})
            Return CType(results(0),Boolean)
        End Function
        
        Public Function BeginSL_IsAccountExpired(ByVal Email As String, ByVal Password As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("SL_IsAccountExpired", New Object() {Email, Password}, callback, asyncState)
        End Function
        
        Public Function EndSL_IsAccountExpired(ByVal asyncResult As System.IAsyncResult) As Boolean
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),Boolean)
        End Function
        
        Public Overloads Sub SL_IsAccountExpiredAsync(ByVal Email As String, ByVal Password As String)
            Me.SL_IsAccountExpiredAsync(Email, Password, Nothing)
        End Sub
        
        ''' <summary>
        ''' Answers through SL_IsAccountExpiredCompleted. A handler should check Error and Cancelled
        ''' before reading the result.
        ''' </summary>
        Public Overloads Sub SL_IsAccountExpiredAsync(ByVal Email As String, ByVal Password As String, ByVal userState As Object)
            If (Me.SL_IsAccountExpiredOperationCompleted Is Nothing) Then
                Me.SL_IsAccountExpiredOperationCompleted = AddressOf Me.OnSL_IsAccountExpiredOperationCompleted
            End If
            Me.InvokeAsync("SL_IsAccountExpired", New Object() {Email, Password}, Me.SL_IsAccountExpiredOperationCompleted, userState)
        End Sub
        
        Private Sub OnSL_IsAccountExpiredOperationCompleted(ByVal arg As Object)
            If (Not (Me.SL_IsAccountExpiredCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent SL_IsAccountExpiredCompleted(Me, New SL_IsAccountExpiredCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Returns a String. When element 0 is Nothing, CType passes Nothing through, so callers
        ''' must allow for a Nothing name.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://www.privitrasystems.com/webservices/SL_GetAccountName", RequestNamespace:="http://www.privitrasystems.com/webservices", ResponseNamespace:="http://www.privitrasystems.com/webservices", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function SL_GetAccountName(ByVal Email As String, ByVal Password As String) As String
            Dim results() As Object = Me.Invoke("SL_GetAccountName", New Object() {Email, Password})
            Return CType(results(0),String)
        End Function
        
        Public Function BeginSL_GetAccountName(ByVal Email As String, ByVal Password As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("SL_GetAccountName", New Object() {Email, Password}, callback, asyncState)
        End Function
        
        ''' <summary>
        ''' Same cast as the blocking form, applied to the reply of the call begun by
        ''' BeginSL_GetAccountName.
        ''' </summary>
        Public Function EndSL_GetAccountName(ByVal asyncResult As System.IAsyncResult) As String
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function
        
        Public Overloads Sub SL_GetAccountNameAsync(ByVal Email As String, ByVal Password As String)
            Me.SL_GetAccountNameAsync(Email, Password, Nothing)
        End Sub
        
        Public Overloads Sub SL_GetAccountNameAsync(ByVal Email As String, ByVal Password As String, ByVal userState As Object)
            If (Me.SL_GetAccountNameOperationCompleted Is Nothing) Then
                Me.SL_GetAccountNameOperationCompleted = AddressOf Me.OnSL_GetAccountNameOperationCompleted
            End If
            Me.InvokeAsync("SL_GetAccountName", New Object() {Email, Password}, Me.SL_GetAccountNameOperationCompleted, userState)
        End Sub
        
        Private Sub OnSL_GetAccountNameOperationCompleted(ByVal arg As Object)
            If (Not (Me.SL_GetAccountNameCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent SL_GetAccountNameCompleted(Me, New SL_GetAccountNameCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Sends the new name together with the login pair. The Boolean comes back unchanged, while
        ''' a failure in transit throws rather than returning False.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://www.privitrasystems.com/webservices/SL_SetAccountName", RequestNamespace:="http://www.privitrasystems.com/webservices", ResponseNamespace:="http://www.privitrasystems.com/webservices", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function SL_SetAccountName(ByVal Email As String, ByVal Password As String, ByVal NewAccountName As String) As Boolean
            Dim results() As Object = Me.Invoke("SL_SetAccountName", New Object() {Email, Password, NewAccountName})
            Return CType(results(0),Boolean)
        End Function
        
        Public Function BeginSL_SetAccountName(ByVal Email As String, ByVal Password As String, ByVal NewAccountName As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("SL_SetAccountName", New Object() {Email, Password, NewAccountName}, callback, asyncState)
        End Function
        
        Public Function EndSL_SetAccountName(ByVal asyncResult As System.IAsyncResult) As Boolean
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),Boolean)
        End Function
        
        Public Overloads Sub SL_SetAccountNameAsync(ByVal Email As String, ByVal Password As String, ByVal NewAccountName As String)
            Me.SL_SetAccountNameAsync(Email, Password, NewAccountName, Nothing)
        End Sub
        
        ''' <summary>
        ''' The three strings keep the order Email, Password, NewAccountName in the argument array,
        ''' matching the parameter order.
        ''' </summary>
        Public Overloads Sub SL_SetAccountNameAsync(ByVal Email As String, ByVal Password As String, ByVal NewAccountName As String, ByVal userState As Object)
            If (Me.SL_SetAccountNameOperationCompleted Is Nothing) Then
                Me.SL_SetAccountNameOperationCompleted = AddressOf Me.OnSL_SetAccountNameOperationCompleted
            End If
            Me.InvokeAsync("SL_SetAccountName", New Object() {Email, Password, NewAccountName}, Me.SL_SetAccountNameOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Raises SL_SetAccountNameCompleted with the Boolean reply, if any handler is attached.
        ''' </summary>
        Private Sub OnSL_SetAccountNameOperationCompleted(ByVal arg As Object)
            If (Not (Me.SL_SetAccountNameCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent SL_SetAccountNameCompleted(Me, New SL_SetAccountNameCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Forwards to the base class to cancel the event-based call started with this userState;
        ''' its Completed event then reports Cancelled. It has no effect on blocking or Begin/End
        ''' calls.
        ''' </summary>
        Public Shadows Sub CancelAsync(ByVal userState As Object)
            MyBase.CancelAsync(userState)
        End Sub
        
        Private Function IsLocalFileSystemWebService(ByVal url As String) As Boolean
            If ((url Is Nothing)  _
                        OrElse (url Is String.Empty)) Then
                Return false
            End If
            ' New System.Uri throws UriFormatException for a relative or malformed address. That
            ' exception passes out to whichever constructor or Url assignment called this.
            Dim wsUri As System.Uri = New System.Uri(url)
            If ((wsUri.Port >= 1024)  _
                        AndAlso (String.Compare(wsUri.Host, "localHost", System.StringComparison.OrdinalIgnoreCase) = 0)) Then
                Return true
            End If
            Return false
        End Function
    End Class
    
End Namespace
