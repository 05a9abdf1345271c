Imports System.ComponentModel
Imports System.Web.Services
Imports System.Web.Services.Protocols
Imports System.Xml.Serialization

Namespace SongListGenerator.com.privitrasystems.www
    
    ''' <summary>
    ''' Data object returned by the version check. Its XmlType namespace must match the service's
    ''' schema namespace, or XmlSerializer will not map the returned elements onto it and every
    ''' property will stay Nothing. The Serializable attribute and the implicit parameterless
    ''' constructor let a serializer create and fill it.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.0.30319.233"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute(Namespace:="http://www.privitrasystems.com/webservices")>  _
    Public Class VersionInfo
        
        ''' <summary>
        ''' Each private field backs one public property, and XmlSerializer reads and writes through
        ''' those properties. If a response leaves out an element, the field stays Nothing rather
        ''' than becoming an empty string.
        ''' </summary>
        Private versionStringField As String
        
        Private productPageURLField As String
        
        Private downloadURLField As String
        
        Private clickOnceURLField As String
        
        Private updateInfoField As String
        
        ''' <summary>
        ''' Holds the version text exactly as the service sends it. Nothing here parses or compares
        ''' it, so callers must handle Nothing and whatever format arrives.
        ''' </summary>
        Public Property VersionString() As String
            Get
                Return Me.versionStringField
            End Get
            Set
                Me.versionStringField = value
            End Set
        End Property
        
        ''' <summary>
        ''' ProductPageURL, DownloadURL and ClickOnceURL are plain strings that are not checked
        ''' here. Any of them is Nothing when the service omits it, so check for that before opening
        ''' or navigating to one.
        ''' </summary>
        Public Property ProductPageURL() As String
            Get
                Return Me.productPageURLField
            End Get
            Set
                Me.productPageURLField = value
            End Set
        End Property
        
        Public Property DownloadURL() As String
            Get
                Return Me.downloadURLField
            End Get
            Set
                Me.downloadURLField = value
            End Set
        End Property
        
        Public Property ClickOnceURL() As String
            Get
                Return Me.clickOnceURLField
            End Get
            Set
                Me.clickOnceURLField = value
            End Set
        End Property
        
        ''' <summary>
        ''' Free text from the service, stored unchanged, with the same Nothing-when-omitted rule as
        ''' the other strings.
        ''' </summary>
        Public Property UpdateInfo() As String
            Get
                Return Me.updateInfoField
            End Get
            Set
                Me.updateInfoField = value
            End Set
        End Property
    End Class
    
    ''' <summary>
    ''' Result type shared by the ActivateLicenseV3, ActivateLicenseConfirmV3, DeActivateLicenseV3
    ''' and ConnectionTestV3 completions, as their Result properties show. A single object carries
    ''' an outcome flag, a message and a Long value together.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.0.30319.233"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute(Namespace:="http://www.privitrasystems.com/webservices")>  _
    Public Class ReturnMessageV3
        
        ''' <summary>
        ''' Boolean is a value type, so a response that omits this element deserializes to False and
        ''' cannot be told apart from an explicit False.
        ''' </summary>
        Private succeededField As Boolean
        
        Private messageField As String
        
        ''' <summary>
        ''' Kept as a raw Long with no conversion in this class. An omitted element leaves it at 0,
        ''' which looks the same as a sent 0.
        ''' </summary>
        Private expDateBinField As Long
        
        ''' <summary>
        ''' Read Succeeded first and treat Message and ExpDateBin according to it. This class sets
        ''' no rule linking the three values.
        ''' </summary>
        Public Property Succeeded() As Boolean
            Get
                Return Me.succeededField
            End Get
            Set
                Me.succeededField = value
            End Set
        End Property
        
        Public Property Message() As String
            Get
                Return Me.messageField
            End Get
            Set
                Me.messageField = value
            End Set
        End Property
        
        Public Property ExpDateBin() As Long
            Get
                Return Me.expDateBinField
            End Get
            Set
                Me.expDateBinField = value
            End Set
        End Property
    End Class
    
    ''' <summary>
    ''' Data object carrying a key name, a product identifier and details of the computer and
    ''' operating system. If its String properties are left as Nothing, XmlSerializer leaves those
    ''' elements out of the XML it writes. TotalPhysicalMemoryMB is a value type, so it is always
    ''' written.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.0.30319.233"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute(Namespace:="http://www.privitrasystems.com/webservices")>  _
    Public Class objActivateLicenseV3
        
        ''' <summary>
        ''' Backs KeyName. Like the other String fields it starts as Nothing until a caller sets it,
        ''' so every value the caller needs sent must be assigned explicitly.
        ''' </summary>
        Private keyNameField As String
        
        Private productIDField As String
        
        Private computerNameField As String
        
        Private oSFullNameField As String
        
        Private oSPlatformField As String
        
        Private oSVersionField As String
        
        ''' <summary>
        ''' Because this is a Long it is written even when never set, and the receiving side then
        ''' sees 0 rather than a missing value.
        ''' </summary>
        Private totalPhysicalMemoryMBField As Long
        
        Public Property KeyName() As String
            Get
                Return Me.keyNameField
            End Get
            Set
                Me.keyNameField = value
            End Set
        End Property
        
        Public Property ProductID() As String
            Get
                Return Me.productIDField
            End Get
            Set
                Me.productIDField = value
            End Set
        End Property
        
        Public Property ComputerName() As String
            Get
                Return Me.computerNameField
            End Get
            Set
                Me.computerNameField = value
            End Set
        End Property
        
        ''' <summary>
        ''' OSFullName, OSPlatform and OSVersion are separate free-form strings. Nothing here ties
        ''' them together or checks their format.
        ''' </summary>
        Public Property OSFullName() As String
            Get
                Return Me.oSFullNameField
            End Get
            Set
                Me.oSFullNameField = value
            End Set
        End Property
        
        Public Property OSPlatform() As String
            Get
                Return Me.oSPlatformField
            End Get
            Set
                Me.oSPlatformField = value
            End Set
        End Property
        
        Public Property OSVersion() As String
            Get
                Return Me.oSVersionField
            End Get
            Set
                Me.oSVersionField = value
            End Set
        End Property
        
        Public Property TotalPhysicalMemoryMB() As Long
            Get
                Return Me.totalPhysicalMemoryMBField
            End Get
            Set
                Me.totalPhysicalMemoryMBField = value
            End Set
        End Property
    End Class
    
    ''' <summary>
    ''' Passes the outcome of an asynchronous VersionCheck call to handlers of
    ''' VersionCheckCompletedEventHandler. Result gives the first returned value typed as
    ''' VersionInfo.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.0.30319.1"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class VersionCheckCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        ''' <summary>
        ''' Return values of the call, in order. Only index 0 is read, and only after the error and
        ''' cancellation checks pass, so the array needs at least one element whenever the call
        ''' succeeded.
        ''' </summary>
        Private results() As Object
        
        ''' <summary>
        ''' Declared Friend, so only code in this assembly can construct one. The exception,
        ''' cancelled flag and user state go straight to AsyncCompletedEventArgs, which exposes them
        ''' as Error, Cancelled and UserState.
        ''' </summary>
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        Public ReadOnly Property Result() As VersionInfo
            Get
                ' AsyncCompletedEventArgs.RaiseExceptionIfNecessary throws a
                ' TargetInvocationException wrapping Error when an error was recorded, and
                ' otherwise throws InvalidOperationException when Cancelled is True. A handler
                ' should therefore test e.Error and e.Cancelled before it reads Result.
                Me.RaiseExceptionIfNecessary
                ' Direct cast of the first result. A Nothing entry yields Nothing, so the handler
                ' still needs a null check even after a successful call.
                Return CType(Me.results(0),VersionInfo)
            End Get
        End Property
    End Class
    
    ''' <summary>
    ''' Same completion pattern, but the result is a Long.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.0.30319.1"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class KeyCheckV3CompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        Private results() As Object
        
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        ''' <summary>
        ''' Uses the same guard as VersionCheckCompletedEventArgs before touching the results array.
        ''' </summary>
        Public ReadOnly Property Result() As Long
            Get
                Me.RaiseExceptionIfNecessary
                ' CType turns a Nothing entry into 0, so the handler cannot tell an absent value
                ' from a real 0.
                Return CType(Me.results(0),Long)
            End Get
        End Property
    End Class
    
    ''' <summary>
    ''' Result is a ReturnMessageV3. Once no transport error or cancellation occurred, the handler
    ''' sees the service's Succeeded flag, Message and ExpDateBin together.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.0.30319.1"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class ActivateLicenseV3CompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        Private results() As Object
        
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        Public ReadOnly Property Result() As ReturnMessageV3
            Get
                Me.RaiseExceptionIfNecessary
                ' A successful call can still carry Succeeded = False, so the handler checks both
                ' the transport outcome and this flag.
                Return CType(Me.results(0),ReturnMessageV3)
            End Get
        End Property
    End Class
    
    ''' <summary>
    ''' Has the same shape and result type as ActivateLicenseV3CompletedEventArgs, so the two
    ''' completions can be handled the same way.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.0.30319.1"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class ActivateLicenseConfirmV3CompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        Private results() As Object
        
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        Public ReadOnly Property Result() As ReturnMessageV3
            Get
                Me.RaiseExceptionIfNecessary
                Return CType(Me.results(0),ReturnMessageV3)
            End Get
        End Property
    End Class
    
    ''' <summary>
    ''' The third completion that returns a ReturnMessageV3, with the same guard and cast as the
    ''' activation classes above.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.0.30319.1"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class DeActivateLicenseV3CompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        Private results() As Object
        
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        Public ReadOnly Property Result() As ReturnMessageV3
            Get
                Me.RaiseExceptionIfNecessary
                Return CType(Me.results(0),ReturnMessageV3)
            End Get
        End Property
    End Class
    
    ''' <summary>
    ''' Also returns a ReturnMessageV3. Reading Result still throws if the call failed or was
    ''' cancelled, so a transport failure shows up through Error rather than through Succeeded.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.0.30319.1"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class ConnectionTestV3CompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        Private results() As Object
        
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        Public ReadOnly Property Result() As ReturnMessageV3
            Get
                Me.RaiseExceptionIfNecessary
                Return CType(Me.results(0),ReturnMessageV3)
            End Get
        End Property
    End Class
    
    ''' <summary>
    ''' Long result, with the same conversion rule as KeyCheckV3CompletedEventArgs.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.0.30319.1"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class CheckKeyCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        Private results() As Object
        
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        Public ReadOnly Property Result() As Long
            Get
                Me.RaiseExceptionIfNecessary
                ' A Nothing entry becomes 0 here as well.
                Return CType(Me.results(0),Long)
            End Get
        End Property
    End Class
    
    ''' <summary>
    ''' Boolean result. CType turns a Nothing entry into False.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.0.30319.1"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class SL_IsEmailValidCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        Private results() As Object
        
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        Public ReadOnly Property Result() As Boolean
            Get
                Me.RaiseExceptionIfNecessary
                ' Because of that conversion, False can mean either an explicit answer or a
                ' missing value.
                Return CType(Me.results(0),Boolean)
            End Get
        End Property
    End Class
    
    ''' <summary>
    ''' Same Boolean pattern as SL_IsEmailValidCompletedEventArgs.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.0.30319.1"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class SL_IsLoginValidCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        Private results() As Object
        
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        Public ReadOnly Property Result() As Boolean
            Get
                Me.RaiseExceptionIfNecessary
                Return CType(Me.results(0),Boolean)
            End Get
        End Property
    End Class
    
    ''' <summary>
    ''' Date result taken from the first returned value.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.0.30319.1"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class SL_GetAccountExpDateCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        Private results() As Object
        
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        Public ReadOnly Property Result() As Date
            Get
                Me.RaiseExceptionIfNecessary
                ' CType turns a Nothing entry into the default Date value, so a handler should
                ' compare against that value before treating the result as a real date.
                Return CType(Me.results(0),Date)
            End Get
        End Property
    End Class
    
    ''' <summary>
    ''' Boolean result. A missing value reads as False.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.0.30319.1"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class SL_IsAccountExpiredCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        Private results() As Object
        
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        Public ReadOnly Property Result() As Boolean
            Get
                Me.RaiseExceptionIfNecessary
                Return CType(Me.results(0),Boolean)
            End Get
        End Property
    End Class
    
    ''' <summary>
    ''' String result. Unlike the value-typed results, a Nothing entry stays Nothing.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.0.30319.1"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class SL_GetAccountNameCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        Private results() As Object
        
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        Public ReadOnly Property Result() As String
            Get
                Me.RaiseExceptionIfNecessary
                ' A non-String entry would go through Visual Basic string conversion instead of
                ' failing the cast.
                Return CType(Me.results(0),String)
            End Get
        End Property
    End Class
    
    ''' <summary>
    ''' Boolean result with the same Nothing-to-False rule as the other Boolean completions.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.0.30319.1"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class SL_SetAccountNameCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        Private results() As Object
        
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        Public ReadOnly Property Result() As Boolean
            Get
                Me.RaiseExceptionIfNecessary
                Return CType(Me.results(0),Boolean)
            End Get
        End Property
    End Class
    
    ''' <summary>
    ''' Handler signature for the VersionCheck completion. Each delegate below takes its own
    ''' event-args type, so a handler written for one call's result type cannot be attached to
    ''' another call's event.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.0.30319.1")>  _
    Public Delegate Sub VersionCheckCompletedEventHandler(ByVal sender As Object, ByVal e As VersionCheckCompletedEventArgs)
    
    ''' <summary>
    ''' KeyCheckV3 handlers receive a Long result through KeyCheckV3CompletedEventArgs.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.0.30319.1")>  _
    Public Delegate Sub KeyCheckV3CompletedEventHandler(ByVal sender As Object, ByVal e As KeyCheckV3CompletedEventArgs)
    
    ''' <summary>
    ''' The activation, confirmation, deactivation and connection-test handlers all read a
    ''' ReturnMessageV3 from their event args.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.0.30319.1")>  _
    Public Delegate Sub ActivateLicenseV3CompletedEventHandler(ByVal sender As Object, ByVal e As ActivateLicenseV3CompletedEventArgs)
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.0.30319.1")>  _
    Public Delegate Sub ActivateLicenseConfirmV3CompletedEventHandler(ByVal sender As Object, ByVal e As ActivateLicenseConfirmV3CompletedEventArgs)
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.0.30319.1")>  _
    Public Delegate Sub DeActivateLicenseV3CompletedEventHandler(ByVal sender As Object, ByVal e As DeActivateLicenseV3CompletedEventArgs)
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.0.30319.1")>  _
    Public Delegate Sub ConnectionTestV3CompletedEventHandler(ByVal sender As Object, ByVal e As ConnectionTestV3CompletedEventArgs)
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.0.30319.1")>  _
    Public Delegate Sub CheckKeyCompletedEventHandler(ByVal sender As Object, ByVal e As CheckKeyCompletedEventArgs)
    
    ''' <summary>
    ''' The SL_ delegates follow the same two-argument pattern, pairing sender with the matching
    ''' event-args type.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.0.30319.1")>  _
    Public Delegate Sub SL_IsEmailValidCompletedEventHandler(ByVal sender As Object, ByVal e As SL_IsEmailValidCompletedEventArgs)
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.0.30319.1")>  _
    Public Delegate Sub SL_IsLoginValidCompletedEventHandler(ByVal sender As Object, ByVal e As SL_IsLoginValidCompletedEventArgs)
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.0.30319.1")>  _
    Public Delegate Sub SL_GetAccountExpDateCompletedEventHandler(ByVal sender As Object, ByVal e As SL_GetAccountExpDateCompletedEventArgs)
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.0.30319.1")>  _
    Public Delegate Sub SL_IsAccountExpiredCompletedEventHandler(ByVal sender As Object, ByVal e As SL_IsAccountExpiredCompletedEventArgs)
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.0.30319.1")>  _
    Public Delegate Sub SL_GetAccountNameCompletedEventHandler(ByVal sender As Object, ByVal e As SL_GetAccountNameCompletedEventArgs)
    
    ''' <summary>
    ''' Last handler signature. Its event args expose a Boolean Result.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.0.30319.1")>  _
    Public Delegate Sub SL_SetAccountNameCompletedEventHandler(ByVal sender As Object, ByVal e As SL_SetAccountNameCompletedEventArgs)
    
End Namespace
