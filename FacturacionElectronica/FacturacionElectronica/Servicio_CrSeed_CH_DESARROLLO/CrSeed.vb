' Declares the client contract for a SOAP service that takes no arguments and answers each call
' with a single string: three version parts, a seed and a state. Each operation uses RPC style
' with SOAP encoding through the XmlSerializer. Each one appears twice, as a blocking call and as
' a Task-returning call that WCF folds into the same operation.
Imports System.Xml.Serialization
Imports System.ServiceModel

Namespace FacturacionElectronica.Servicio_CrSeed_CH_DESARROLLO
    
    ''' <summary>
    ''' ConfigurationName must match the contract attribute of a client endpoint in configuration.
    ''' Renaming either side stops the proxy from finding its binding and address.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
     System.ServiceModel.ServiceContractAttribute(Namespace:="http://DefaultNamespace", ConfigurationName:="Servicio_CrSeed_CH_DESARROLLO.CrSeed")>  _
    Public Interface CrSeed
        
        ''' <summary>
        ''' An empty Action sends no SOAPAction value, so the server picks the operation from the
        ''' body element. A ReplyAction of an asterisk accepts whatever action the reply carries.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="", ReplyAction:="*"),  _
         System.ServiceModel.XmlSerializerFormatAttribute(SupportFaults:=true, Style:=System.ServiceModel.OperationFormatStyle.Rpc, Use:=System.ServiceModel.OperationFormatUse.Encoded)>  _
        Function getVersionMayor() As <System.ServiceModel.MessageParameterAttribute(Name:="getVersionMayorReturn")> String
        
        ''' <summary>
        ''' This shares the operation with getVersionMayor through the Async suffix, so the two must
        ''' keep matching names and attribute values.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="", ReplyAction:="*")>  _
        Function getVersionMayorAsync() As <System.ServiceModel.MessageParameterAttribute(Name:="getVersionMayorReturn")> System.Threading.Tasks.Task(Of String)
        
        ''' <summary>
        ''' It has the same RPC encoded shape as getVersionMayor, and the reply string is read from
        ''' the getVersionMenorReturn element.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="", ReplyAction:="*"),  _
         System.ServiceModel.XmlSerializerFormatAttribute(SupportFaults:=true, Style:=System.ServiceModel.OperationFormatStyle.Rpc, Use:=System.ServiceModel.OperationFormatUse.Encoded)>  _
        Function getVersionMenor() As <System.ServiceModel.MessageParameterAttribute(Name:="getVersionMenorReturn")> String
        
        <System.ServiceModel.OperationContractAttribute(Action:="", ReplyAction:="*")>  _
        Function getVersionMenorAsync() As <System.ServiceModel.MessageParameterAttribute(Name:="getVersionMenorReturn")> System.Threading.Tasks.Task(Of String)
        
        <System.ServiceModel.OperationContractAttribute(Action:="", ReplyAction:="*"),  _
         System.ServiceModel.XmlSerializerFormatAttribute(SupportFaults:=true, Style:=System.ServiceModel.OperationFormatStyle.Rpc, Use:=System.ServiceModel.OperationFormatUse.Encoded)>  _
        Function getVersionPatch() As <System.ServiceModel.MessageParameterAttribute(Name:="getVersionPatchReturn")> String
        
        <System.ServiceModel.OperationContractAttribute(Action:="", ReplyAction:="*")>  _
        Function getVersionPatchAsync() As <System.ServiceModel.MessageParameterAttribute(Name:="getVersionPatchReturn")> System.Threading.Tasks.Task(Of String)
        
        ''' <summary>
        ''' The seed comes back as plain text, and any structure inside it is left to the caller to
        ''' parse.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="", ReplyAction:="*"),  _
         System.ServiceModel.XmlSerializerFormatAttribute(SupportFaults:=true, Style:=System.ServiceModel.OperationFormatStyle.Rpc, Use:=System.ServiceModel.OperationFormatUse.Encoded)>  _
        Function getSeed() As <System.ServiceModel.MessageParameterAttribute(Name:="getSeedReturn")> String
        
        <System.ServiceModel.OperationContractAttribute(Action:="", ReplyAction:="*")>  _
        Function getSeedAsync() As <System.ServiceModel.MessageParameterAttribute(Name:="getSeedReturn")> System.Threading.Tasks.Task(Of String)
        
        ''' <summary>
        ''' SupportFaults makes fault details use the XmlSerializer too, matching the encoded
        ''' message bodies.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="", ReplyAction:="*"),  _
         System.ServiceModel.XmlSerializerFormatAttribute(SupportFaults:=true, Style:=System.ServiceModel.OperationFormatStyle.Rpc, Use:=System.ServiceModel.OperationFormatUse.Encoded)>  _
        Function getState() As <System.ServiceModel.MessageParameterAttribute(Name:="getStateReturn")> String
        
        <System.ServiceModel.OperationContractAttribute(Action:="", ReplyAction:="*")>  _
        Function getStateAsync() As <System.ServiceModel.MessageParameterAttribute(Name:="getStateReturn")> System.Threading.Tasks.Task(Of String)
    End Interface
    
End Namespace
