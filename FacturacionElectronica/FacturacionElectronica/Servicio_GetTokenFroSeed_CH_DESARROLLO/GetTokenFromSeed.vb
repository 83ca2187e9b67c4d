' Declares the client contract for a SOAP token service. One operation sends an XML document as a
' string and gets a string back, and the others return version parts and a state without
' arguments. Operations use RPC style with SOAP encoding through the XmlSerializer, and each
' Task-returning method pairs with its blocking twin by the Async suffix.
Imports System.Xml.Serialization
Imports System.ServiceModel

Namespace FacturacionElectronica.Servicio_GetTokenFroSeed_CH_DESARROLLO
    
    ''' <summary>
    ''' ConfigurationName is what ties this interface to its client endpoint settings, and the order
    ''' of the attributes has no effect.
    ''' </summary>
    <System.ServiceModel.ServiceContractAttribute(Namespace:="http://DefaultNamespace", ConfigurationName:="Servicio_GetTokenFroSeed_CH_DESARROLLO.GetTokenFromSeed"),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0")>  _
    Public Interface GetTokenFromSeed
        
        ''' <summary>
        ''' pszXml travels as an encoded string parameter, so its markup is escaped as text inside
        ''' the SOAP body rather than inserted as elements. The caller must pass the whole document
        ''' already serialized.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="", ReplyAction:="*"),  _
         System.ServiceModel.XmlSerializerFormatAttribute(SupportFaults:=true, Style:=System.ServiceModel.OperationFormatStyle.Rpc, Use:=System.ServiceModel.OperationFormatUse.Encoded)>  _
        Function getToken(ByVal pszXml As String) As <System.ServiceModel.MessageParameterAttribute(Name:="getTokenReturn")> String
        
        ''' <summary>
        ''' This method takes the same pszXml argument as getToken, since a paired async method must
        ''' mirror the blocking method's parameters.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="", ReplyAction:="*")>  _
        Function getTokenAsync(ByVal pszXml As String) As <System.ServiceModel.MessageParameterAttribute(Name:="getTokenReturn")> System.Threading.Tasks.Task(Of String)
        
        ''' <summary>
        ''' It has the same shape as the matching CrSeed operation but lives in a separate
        ''' namespace, so the proxies of the two contracts are distinct types.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="", ReplyAction:="*"),  _
         System.ServiceModel.XmlSerializerFormatAttribute(SupportFaults:=true, Style:=System.ServiceModel.OperationFormatStyle.Rpc, Use:=System.ServiceModel.OperationFormatUse.Encoded)>  _
        Function getVersionMayor() As <System.ServiceModel.MessageParameterAttribute(Name:="getVersionMayorReturn")> String
        
        <System.ServiceModel.OperationContractAttribute(Action:="", ReplyAction:="*")>  _
        Function getVersionMayorAsync() As <System.ServiceModel.MessageParameterAttribute(Name:="getVersionMayorReturn")> System.Threading.Tasks.Task(Of String)
        
        <System.ServiceModel.OperationContractAttribute(Action:="", ReplyAction:="*"),  _
         System.ServiceModel.XmlSerializerFormatAttribute(SupportFaults:=true, Style:=System.ServiceModel.OperationFormatStyle.Rpc, Use:=System.ServiceModel.OperationFormatUse.Encoded)>  _
        Function getVersionMenor() As <System.ServiceModel.MessageParameterAttribute(Name:="getVersionMenorReturn")> String
        
        <System.ServiceModel.OperationContractAttribute(Action:="", ReplyAction:="*")>  _
        Function getVersionMenorAsync() As <System.ServiceModel.MessageParameterAttribute(Name:="getVersionMenorReturn")> System.Threading.Tasks.Task(Of String)
        
        ''' <summary>
        ''' The reply is read from the getVersionPatchReturn element named by MessageParameter.
        ''' Renaming it breaks reading the server's reply.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="", ReplyAction:="*"),  _
         System.ServiceModel.XmlSerializerFormatAttribute(SupportFaults:=true, Style:=System.ServiceModel.OperationFormatStyle.Rpc, Use:=System.ServiceModel.OperationFormatUse.Encoded)>  _
        Function getVersionPatch() As <System.ServiceModel.MessageParameterAttribute(Name:="getVersionPatchReturn")> String
        
        <System.ServiceModel.OperationContractAttribute(Action:="", ReplyAction:="*")>  _
        Function getVersionPatchAsync() As <System.ServiceModel.MessageParameterAttribute(Name:="getVersionPatchReturn")> System.Threading.Tasks.Task(Of String)
        
        ''' <summary>
        ''' The state is returned as plain text, and callers compare or parse the string themselves.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="", ReplyAction:="*"),  _
         System.ServiceModel.XmlSerializerFormatAttribute(SupportFaults:=true, Style:=System.ServiceModel.OperationFormatStyle.Rpc, Use:=System.ServiceModel.OperationFormatUse.Encoded)>  _
        Function getState() As <System.ServiceModel.MessageParameterAttribute(Name:="getStateReturn")> String
        
        <System.ServiceModel.OperationContractAttribute(Action:="", ReplyAction:="*")>  _
        Function getStateAsync() As <System.ServiceModel.MessageParameterAttribute(Name:="getStateReturn")> System.Threading.Tasks.Task(Of String)
    End Interface
    
End Namespace
