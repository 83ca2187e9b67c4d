' Declares the WCF service contract through which the client reaches a remote service whose
' operations handle licenses, promotions, program versions and messages. Each method maps to one
' SOAP operation named by its Action URI, and a channel or client built on this interface turns
' the arguments into a request message and the reply into the return value. Operations that yield
' several results use ByRef parameters: WCF carries their values in the reply and writes them back
' into the caller's variables once the call returns. The interface holds no state of its own.
Imports System.ServiceModel



''' <summary>
''' ConfigurationName is the key the client endpoint configuration must use in its contract
''' attribute, so renaming the interface alone does not break configuration lookup, but changing
''' this string does.
''' </summary>
<System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
 System.ServiceModel.ServiceContractAttribute(ConfigurationName:="ActualizacionesAzure.IService1")>  _
Public Interface IService1
    
    ''' <summary>
    ''' The ByRef parameters from fechaCaducidad_anterior through NumCompradosPromocion, and
    ''' Licencia itself, travel in both the request and the reply, so the caller must pass variables
    ''' rather than expressions to receive the returned values; the Boolean is a separate result.
    ''' </summary>
    <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/IService1/ActualizarDemo", ReplyAction:="http://tempuri.org/IService1/ActualizarDemoResponse")>  _
    Function ActualizarDemo(ByRef Licencia As String, ByVal disco As String, ByVal procesador As String, ByVal nroAccesos As Long, ByVal direccion As String, ByVal ciudad As String, ByVal pais As String, ByVal programa As Integer, ByVal email As String, ByVal fechaInstalacion As Date, ByVal fechaCaducidad As Date, ByVal tipoLicencia As Integer, ByVal version As String, ByVal nroFacturas As Long, ByVal Nombre As String, ByVal telefono As String, ByVal mensaje As String, ByVal SitioDescarga As String, ByRef fechaCaducidad_anterior As Date, ByRef tipoLicencia_anterior As Integer, ByRef descuento As Double, ByRef id As Long, ByRef codMensaje As Integer, ByRef codigoPromocion As String, ByRef FechaPromocion As Date, ByRef FechaFinPromocion As Date, ByRef TipoPromocion As String, ByRef DescuentoPromocion As Double, ByRef HorasPromocion As Long, ByRef EstadoPromocion As String, ByRef NumCompradosPromocion As Long) As Boolean
    
    ''' <summary>
    ''' Takes no arguments, so a call still makes a full round trip that only returns a Boolean.
    ''' </summary>
    <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/IService1/EstaActivo", ReplyAction:="http://tempuri.org/IService1/EstaActivoResponse")>  _
    Function EstaActivo() As Boolean
    
    ''' <summary>
    ''' Returns the result as a String built from a day count, an expiry date, a program code and a
    ''' license type.
    ''' </summary>
    <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/IService1/GenerarLicencia", ReplyAction:="http://tempuri.org/IService1/GenerarLicenciaResponse")>  _
    Function GenerarLicencia(ByVal nroDias As Integer, ByVal fechaCaducidad As Date, ByVal programa As Integer, ByVal Tipolicencia As Integer) As String
    
    ''' <summary>
    ''' Takes the same inputs as GenerarLicencia but is dispatched as a separate operation with its
    ''' own Action, so the two cannot be merged on the client without the service matching.
    ''' </summary>
    <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/IService1/GenerarLicencia_SoloNumeros", ReplyAction:="http://tempuri.org/IService1/GenerarLicencia_SoloNumerosResponse")>  _
    Function GenerarLicencia_SoloNumeros(ByVal nroDias As Integer, ByVal fechaCaducidad As Date, ByVal programa As Integer, ByVal Tipolicencia As Integer) As String
    
    ''' <summary>
    ''' DatoTPV, codMensaje and id are ByRef and come back in the reply alongside the Boolean
    ''' result; programa is a String here, unlike the Integer used by most other operations.
    ''' </summary>
    <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/IService1/RegistrarLicencia", ReplyAction:="http://tempuri.org/IService1/RegistrarLicenciaResponse")>  _
    Function RegistrarLicencia(ByVal registro As String, ByVal disco As String, ByVal procesador As String, ByVal programa As String, ByRef DatoTPV As String, ByRef codMensaje As Integer, ByRef id As Long) As Boolean
    
    ''' <summary>
    ''' Takes a long list of machine, contact and usage values by value and returns DatoTPV, ID,
    ''' codMensaje and the eight promotion fields by reference, matching the promotion outputs of
    ''' ActualizarDemo.
    ''' </summary>
    <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/IService1/ComprobarLicencia", ReplyAction:="http://tempuri.org/IService1/ComprobarLicenciaResponse")>  _
    Function ComprobarLicencia(ByVal registro As String, ByVal disco As String, ByVal procesador As String, ByVal programa As String, ByVal nroAccesos As Long, ByVal direccion As String, ByVal ciudad As String, ByVal pais As String, ByVal email As String, ByVal version As String, ByVal nroFacturas As Long, ByVal Nombre As String, ByVal telefono As String, ByVal fechaInstalacion As Date, ByVal fechaCaducidad As Date, ByVal tipoLicencia As Integer, ByRef DatoTPV As String, ByRef ID As Long, ByRef codMensaje As Integer, ByRef codigoPromocion As String, ByRef FechaPromocion As Date, ByRef FechaFinPromocion As Date, ByRef TipoPromocion As String, ByRef DescuentoPromocion As Double, ByRef HorasPromocion As Long, ByRef EstadoPromocion As String, ByRef NumCompradosPromocion As Long) As Boolean
    
    ''' <summary>
    ''' Parameter order is fixed by the contract: DatoTPV and codMensaje are returned by reference
    ''' in the middle of the list, followed by further by-value inputs, so callers must keep
    ''' positional arguments aligned.
    ''' </summary>
    <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/IService1/GrabarLicencia", ReplyAction:="http://tempuri.org/IService1/GrabarLicenciaResponse")>  _
    Function GrabarLicencia(ByVal licencia As String, ByVal fechaInstalacion As Date, ByVal fechaCaducidad As Date, ByVal programa As Integer, ByVal Tipolicencia As Integer, ByVal ciudad As String, ByVal pais As String, ByVal email As String, ByVal nombre As String, ByVal telefono As String, ByRef DatoTPV As String, ByRef codMensaje As Integer, ByVal Disco As String, ByVal proc As String, ByVal version As String, ByVal nroAccesos As Long, ByVal nroVentas As Long, ByVal numLicenciaTemp As String) As Boolean
    
    ''' <summary>
    ''' All inputs are by value, so the only information returned is the Boolean.
    ''' </summary>
    <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/IService1/LicenciaActiva", ReplyAction:="http://tempuri.org/IService1/LicenciaActivaResponse")>  _
    Function LicenciaActiva(ByVal Licencia As String, ByVal disco As String, ByVal procesador As String, ByVal nroAccesos As Long, ByVal ciudad As String, ByVal pais As String, ByVal programa As Integer, ByVal email As String, ByVal fechaCaducidad As Date, ByVal tipoLicencia As Integer, ByVal version As String, ByVal nroFacturas As Long, ByVal Nombre As String, ByVal telefono As String, ByVal mensaje As String) As Boolean
    
    ''' <summary>
    ''' Sends profile and discount data for a registration and program; only the Boolean comes back.
    ''' </summary>
    <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/IService1/ActualizarInfoFacebook", ReplyAction:="http://tempuri.org/IService1/ActualizarInfoFacebookResponse")>  _
    Function ActualizarInfoFacebook(ByVal registro As String, ByVal programa As Integer, ByVal tabla As String, ByVal nick As String, ByVal descuento As Double, ByVal fechaAltaFacebook As Date, ByVal email As String, ByVal nomPrograma As String) As Boolean
    
    <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/IService1/EliminarLicencia", ReplyAction:="http://tempuri.org/IService1/EliminarLicenciaResponse")>  _
    Function EliminarLicencia(ByVal licencia As String, ByVal programa As Integer) As Boolean
    
    ''' <summary>
    ''' Takes no input and returns an Integer as its only result.
    ''' </summary>
    <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/IService1/CambiarEstadoLicenciasCaducadas", ReplyAction:="http://tempuri.org/IService1/CambiarEstadoLicenciasCaducadasResponse")>  _
    Function CambiarEstadoLicenciasCaducadas() As Integer
    
    ''' <summary>
    ''' Returns a System.Data.DataTable, which WCF must serialize in full, so its schema travels
    ''' with the data in the reply.
    ''' </summary>
    <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/IService1/MostrarLicencias_Amarillo", ReplyAction:="http://tempuri.org/IService1/MostrarLicencias_AmarilloResponse")>  _
    Function MostrarLicencias_Amarillo() As System.Data.DataTable
    
    <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/IService1/Pruebas", ReplyAction:="http://tempuri.org/IService1/PruebasResponse")>  _
    Function Pruebas() As Boolean
    
    ''' <summary>
    ''' Declared as a Sub, so results reach the caller only through the ByRef disco and procesador
    ''' arguments.
    ''' </summary>
    <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/IService1/ObtenerDiscoYProcesadorXNroLicencia_Programa", ReplyAction:="http://tempuri.org/IService1/ObtenerDiscoYProcesadorXNroLicencia_ProgramaResponse")>  _
    Sub ObtenerDiscoYProcesadorXNroLicencia_Programa(ByVal registro As String, ByVal codPrograma As Integer, ByRef disco As String, ByRef procesador As String)
    
    ''' <summary>
    ''' Requests a String for a given program code.
    ''' </summary>
    <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/IService1/ObtenerVersionNueva", ReplyAction:="http://tempuri.org/IService1/ObtenerVersionNuevaResponse")>  _
    Function ObtenerVersionNueva(ByVal codPrograma As Integer) As String
    
    ''' <summary>
    ''' Returns a String looked up from a temporary license value and a program code.
    ''' </summary>
    <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/IService1/ObtenerLicencia_X_LicenciaTemporal", ReplyAction:="http://tempuri.org/IService1/ObtenerLicencia_X_LicenciaTemporalResponse")>  _
    Function ObtenerLicencia_X_LicenciaTemporal(ByVal licTemporal As String, ByVal codPrograma As Integer) As String
    
    ''' <summary>
    ''' codMensaje is passed ByVal here, so unlike the other operations that take it, any value the
    ''' service sets is not written back to the caller.
    ''' </summary>
    <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/IService1/GenerarNuevaLicencia", ReplyAction:="http://tempuri.org/IService1/GenerarNuevaLicenciaResponse")>  _
    Function GenerarNuevaLicencia(ByVal licencia As String, ByVal fechaCaducidad As Date, ByVal programa As Integer, ByVal Tipolicencia As Integer, ByVal ciudad As String, ByVal pais As String, ByVal email As String, ByVal nombre As String, ByVal telefono As String, ByVal numLicenciaTemp As String, ByVal codMensaje As Integer) As Boolean
    
    <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/IService1/GuardarEstadoPromocion", ReplyAction:="http://tempuri.org/IService1/GuardarEstadoPromocionResponse")>  _
    Function GuardarEstadoPromocion(ByVal estado As String, ByVal serie As String, ByVal codPromocion As Long) As Boolean
    
    ''' <summary>
    ''' Sends a series value and returns a String; changing this Action URI would stop the service
    ''' from dispatching the request.
    ''' </summary>
    <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/IService1/ObtenerMensaje", ReplyAction:="http://tempuri.org/IService1/ObtenerMensajeResponse")>  _
    Function ObtenerMensaje(ByVal serie As String) As String
End Interface
