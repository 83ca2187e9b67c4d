Imports System.ServiceModel

''' <summary>
''' Stand-in for the maker's licence and update service (the ActualizacionesAzure reference of
''' 005): a SOAP service on this machine, at the address given to Iniciar (or on the command line:
''' ActualizacionesAzure.exe address). It holds only the operations the program calls, and it
''' refuses them all: no licence, no version to offer. It writes each request to the console and
''' keeps it in Peticiones.
''' </summary>
<ServiceContract(Name:="IService1")>
Public Interface IService1
    <OperationContract(Action:="http://tempuri.org/IService1/ObtenerVersionNueva", ReplyAction:="http://tempuri.org/IService1/ObtenerVersionNuevaResponse")>
    Function ObtenerVersionNueva(codPrograma As Integer) As String
End Interface

<ServiceBehavior(InstanceContextMode:=InstanceContextMode.Single, ConcurrencyMode:=ConcurrencyMode.Single)>
Public Class Servidor
    Implements IService1

    Public ReadOnly Peticiones As New List(Of String)

    Public Function ObtenerVersionNueva(codPrograma As Integer) As String Implements IService1.ObtenerVersionNueva
        Anotar("ObtenerVersionNueva " & codPrograma)
        Return ""
    End Function

    Private Sub Anotar(peticion As String)
        SyncLock Peticiones
            Peticiones.Add(peticion)
        End SyncLock
        Console.WriteLine(peticion & ": refused")
    End Sub

    ''' <summary>Opens the service at direccion; the caller closes the host it gets.</summary>
    Public Shared Function Iniciar(servicio As Servidor, direccion As String) As ServiceHost
        Dim host As New ServiceHost(servicio)
        host.AddServiceEndpoint(GetType(IService1), New BasicHttpBinding(), direccion)
        host.Open()
        Return host
    End Function

    Public Shared Sub Main(args As String())
        Using host = Iniciar(New Servidor(), args(0))
            Console.WriteLine("Listening on " & args(0))
            Threading.Thread.Sleep(Threading.Timeout.Infinite)
        End Using
    End Sub
End Class
