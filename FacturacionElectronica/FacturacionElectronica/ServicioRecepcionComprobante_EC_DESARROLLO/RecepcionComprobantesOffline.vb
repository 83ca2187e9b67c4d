' Declares the client contract for a SOAP receipt service with a single operation that takes a
' validarComprobante request message and returns a validarComprobanteResponse. WCF folds the
' blocking method and the Task-returning method into one operation through the Async suffix. The
' XmlSerializer handles the document-style message bodies.
Imports System.Xml.Serialization
Imports System.ServiceModel

Namespace FacturacionElectronica.ServicioRecepcionComprobante_EC_DESARROLLO
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
     System.ServiceModel.ServiceContractAttribute(Namespace:="http://ec.gob.sri.ws.recepcion", ConfigurationName:="ServicioRecepcionComprobante_EC_DESARROLLO.RecepcionComprobantesOffline")>  _
    Public Interface RecepcionComprobantesOffline
        
        ''' <summary>
        ''' ServiceKnownType registers the mensaje and comprobante arrays so the XmlSerializer can
        ''' read them inside the response. MessageParameter names the reply part
        ''' RespuestaRecepcionComprobante, which must match what the server sends.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="", ReplyAction:="*"),  _
         System.ServiceModel.XmlSerializerFormatAttribute(SupportFaults:=true),  _
         System.ServiceModel.ServiceKnownTypeAttribute(GetType(FacturacionElectronica.ServicioRecepcionComprobante_EC_DESARROLLO.mensaje())),  _
         System.ServiceModel.ServiceKnownTypeAttribute(GetType(FacturacionElectronica.ServicioRecepcionComprobante_EC_DESARROLLO.comprobante()))>  _
        Function validarComprobante(ByVal request As FacturacionElectronica.ServicioRecepcionComprobante_EC_DESARROLLO.validarComprobante) As <System.ServiceModel.MessageParameterAttribute(Name:="RespuestaRecepcionComprobante")> FacturacionElectronica.ServicioRecepcionComprobante_EC_DESARROLLO.validarComprobanteResponse
        
        ''' <summary>
        ''' This method takes the same request type as validarComprobante, because the Async pairing
        ''' needs matching parameters.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="", ReplyAction:="*")>  _
        Function validarComprobanteAsync(ByVal request As FacturacionElectronica.ServicioRecepcionComprobante_EC_DESARROLLO.validarComprobante) As System.Threading.Tasks.Task(Of FacturacionElectronica.ServicioRecepcionComprobante_EC_DESARROLLO.validarComprobanteResponse)
    End Interface
    
End Namespace
