Imports System.ServiceModel

Namespace SongListGenerator.com.PriteTro
    
    ''' <summary>
    ''' Request message for WebServicesSoap.UploadSLGZipFile. It is not wrapped by WCF itself: the
    ''' single body member is the wrapper element, so the SOAP body carries
    ''' &lt;UploadSLGZipFile xmlns="http://tempuri.org/"&gt; with AccountName, Password and binData
    ''' inside it.
    ''' </summary>
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
     System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced),  _
     System.ServiceModel.MessageContractAttribute(IsWrapped:=false)>  _
    Partial Public Class UploadSLGZipFileRequest
        
        <System.ServiceModel.MessageBodyMemberAttribute(Name:="UploadSLGZipFile", [Namespace]:="http://tempuri.org/", Order:=0)>  _
        Public Body As UploadSLGZipFileRequestBody
        
        Public Sub New()
            MyBase.New
        End Sub
        
        Public Sub New(ByVal Body As UploadSLGZipFileRequestBody)
            MyBase.New
            Me.Body = Body
        End Sub
    End Class
    
    ''' <summary>
    ''' The parts of the upload request. The element order on the wire follows Order, so it must
    ''' stay AccountName, Password, binData. binData is written as base64 text.
    ''' </summary>
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
     System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced),  _
     System.Runtime.Serialization.DataContractAttribute([Namespace]:="http://tempuri.org/")>  _
    Partial Public Class UploadSLGZipFileRequestBody
        
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false)>  _
        Public AccountName As String
        
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=1)>  _
        Public Password As String
        
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=2)>  _
        Public binData() As Byte
        
        Public Sub New()
            MyBase.New
        End Sub
        
        Public Sub New(ByVal AccountName As String, ByVal Password As String, ByVal binData() As Byte)
            MyBase.New
            Me.AccountName = AccountName
            Me.Password = Password
            Me.binData = binData
        End Sub
    End Class
    
    ''' <summary>
    ''' Response message for WebServicesSoap.UploadSLGZipFile; its body element is
    ''' &lt;UploadSLGZipFileResponse xmlns="http://tempuri.org/"&gt;.
    ''' </summary>
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
     System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced),  _
     System.ServiceModel.MessageContractAttribute(IsWrapped:=false)>  _
    Partial Public Class UploadSLGZipFileResponse
        
        <System.ServiceModel.MessageBodyMemberAttribute(Name:="UploadSLGZipFileResponse", [Namespace]:="http://tempuri.org/", Order:=0)>  _
        Public Body As UploadSLGZipFileResponseBody
        
        Public Sub New()
            MyBase.New
        End Sub
        
        Public Sub New(ByVal Body As UploadSLGZipFileResponseBody)
            MyBase.New
            Me.Body = Body
        End Sub
    End Class
    
    ''' <summary>
    ''' A missing UploadSLGZipFileResult element leaves the field at False, so an empty reply reads
    ''' as a failed upload.
    ''' </summary>
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
     System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced),  _
     System.Runtime.Serialization.DataContractAttribute([Namespace]:="http://tempuri.org/")>  _
    Partial Public Class UploadSLGZipFileResponseBody
        
        <System.Runtime.Serialization.DataMemberAttribute(Order:=0)>  _
        Public UploadSLGZipFileResult As Boolean
        
        Public Sub New()
            MyBase.New
        End Sub
        
        Public Sub New(ByVal UploadSLGZipFileResult As Boolean)
            MyBase.New
            Me.UploadSLGZipFileResult = UploadSLGZipFileResult
        End Sub
    End Class
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0")>  _
    Public Interface WebServicesSoapChannel
        Inherits WebServicesSoap, System.ServiceModel.IClientChannel
    End Interface
    
    ''' <summary>
    ''' WCF client for WebServicesSoap. The parameterless constructor takes the one client endpoint
    ''' configured for contract "com.PriteTro.WebServicesSoap" in the application configuration
    ''' file (system.serviceModel/client), so the address and the message size limits are set
    ''' there. The other constructors name an endpoint or supply binding and address in code.
    ''' </summary>
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0")>  _
    Partial Public Class WebServicesSoapClient
        Inherits System.ServiceModel.ClientBase(Of WebServicesSoap)
        Implements WebServicesSoap
        
        Public Sub New()
            Me.New(ConfiguredEndpoint())
        End Sub
        
        ''' <summary>
        ''' The endpoint is read from the program's configuration file itself: under Mono, once a
        ''' WebServices proxy has been made, configuration sections are looked up in System.Web's
        ''' settings, which hold none of the program's client endpoints.
        ''' </summary>
        Private Sub New(ByVal endpoint As System.ServiceModel.Configuration.ChannelEndpointElement)
            MyBase.New(New System.ServiceModel.BasicHttpBinding(), New System.ServiceModel.EndpointAddress(endpoint.Address))
            ConfiguredSection().Bindings.BasicHttpBinding.Bindings(endpoint.BindingConfiguration).ApplyConfiguration(MyBase.Endpoint.Binding)
        End Sub
        
        Private Shared Function ConfiguredSection() As System.ServiceModel.Configuration.ServiceModelSectionGroup
            Return System.ServiceModel.Configuration.ServiceModelSectionGroup.GetSectionGroup(System.Configuration.ConfigurationManager.OpenExeConfiguration(System.Configuration.ConfigurationUserLevel.None))
        End Function
        
        Private Shared Function ConfiguredEndpoint() As System.ServiceModel.Configuration.ChannelEndpointElement
            For Each endpoint As System.ServiceModel.Configuration.ChannelEndpointElement In ConfiguredSection().Client.Endpoints
                If endpoint.Contract = "com.PriteTro.WebServicesSoap" Then Return endpoint
            Next
            Throw New InvalidOperationException("No client endpoint for com.PriteTro.WebServicesSoap in the configuration file.")
        End Function
        
        Public Sub New(ByVal endpointConfigurationName As String)
            MyBase.New(endpointConfigurationName)
        End Sub
        
        Public Sub New(ByVal endpointConfigurationName As String, ByVal remoteAddress As String)
            MyBase.New(endpointConfigurationName, remoteAddress)
        End Sub
        
        Public Sub New(ByVal endpointConfigurationName As String, ByVal remoteAddress As System.ServiceModel.EndpointAddress)
            MyBase.New(endpointConfigurationName, remoteAddress)
        End Sub
        
        Public Sub New(ByVal binding As System.ServiceModel.Channels.Binding, ByVal remoteAddress As System.ServiceModel.EndpointAddress)
            MyBase.New(binding, remoteAddress)
        End Sub
        
        Public Sub UpdateCaches() Implements WebServicesSoap.UpdateCaches
            MyBase.Channel.UpdateCaches
        End Sub
        
        ''' <summary>
        ''' The contract's message form of the call; callers normally use the three-argument
        ''' overload below.
        ''' </summary>
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Function com_PriteTro_WebServicesSoap_UploadSLGZipFile(ByVal request As UploadSLGZipFileRequest) As UploadSLGZipFileResponse Implements WebServicesSoap.UploadSLGZipFile
            Return MyBase.Channel.UploadSLGZipFile(request)
        End Function
        
        ''' <summary>
        ''' Sends the zip bytes for the account and returns the service's verdict. A fault or
        ''' transport failure is thrown, not turned into False.
        ''' </summary>
        Public Function UploadSLGZipFile(ByVal AccountName As String, ByVal Password As String, ByVal binData() As Byte) As Boolean
            Dim inValue As UploadSLGZipFileRequest = New UploadSLGZipFileRequest()
            inValue.Body = New UploadSLGZipFileRequestBody()
            inValue.Body.AccountName = AccountName
            inValue.Body.Password = Password
            inValue.Body.binData = binData
            ' Called from the window's thread, Mono's channel can wait for a reply it posts back to
            ' that same busy thread; the call is made with no synchronization context, then it is put back.
            Dim windowContext As System.Threading.SynchronizationContext = System.Threading.SynchronizationContext.Current
            System.Threading.SynchronizationContext.SetSynchronizationContext(Nothing)
            Try
                Dim retVal As UploadSLGZipFileResponse = CType(Me,WebServicesSoap).UploadSLGZipFile(inValue)
                Return retVal.Body.UploadSLGZipFileResult
            Finally
                System.Threading.SynchronizationContext.SetSynchronizationContext(windowContext)
            End Try
        End Function
    End Class
    
End Namespace
