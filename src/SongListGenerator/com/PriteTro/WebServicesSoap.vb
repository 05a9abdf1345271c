Imports System.ServiceModel

Namespace SongListGenerator.com.PriteTro
    
    ''' <summary>
    ''' WCF client contract. ConfigurationName must match the contract name used in the client
    ''' endpoint configuration, or the channel cannot be created.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
     System.ServiceModel.ServiceContractAttribute(ConfigurationName:="com.PriteTro.WebServicesSoap")>  _
    Public Interface WebServicesSoap
        
        ''' <summary>
        ''' The Action must match the service's SOAP action. ReplyAction "*" means the reply action
        ''' is not checked.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/UpdateCaches", ReplyAction:="*")>  _
        Sub UpdateCaches()
        
        ''' <summary>
        ''' The request and response are message types, not plain parameters.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/UploadSLGZipFile", ReplyAction:="*")>  _
        Function UploadSLGZipFile(ByVal request As UploadSLGZipFileRequest) As UploadSLGZipFileResponse
    End Interface
    
End Namespace
