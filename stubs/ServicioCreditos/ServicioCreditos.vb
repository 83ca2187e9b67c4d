' Stand-in for the maker's mail-credits web service (ServicioCorreosWCF.IService1), a billing
' service that is not rebuilt here: it is up, and every account has no credits (unpaid) unless a
' test's own call gives it some through Creditos. It answers over SOAP (BasicHttpBinding) at the
' address of ServicioCorreos' setting ServicioCreditos, or at the one given on the command line.
Imports System.ServiceModel
Imports ServicioCorreos.ServicioCorreosWCF

<ServiceBehavior(InstanceContextMode:=InstanceContextMode.Single, ConcurrencyMode:=ConcurrencyMode.Multiple, UseSynchronizationContext:=False)>
Public Class ServicioCreditos
    Implements IService1

    ''' <summary>The credits of each account: none unless a test sets them.</summary>
    Public ReadOnly Creditos As New Concurrent.ConcurrentDictionary(Of String, Integer)

    Public Function EstaActivo() As Boolean Implements IService1.EstaActivo
        Return True
    End Function

    Public Function CorreosDisponibles(cuenta As String) As Integer Implements IService1.CorreosDisponibles
        Dim n As Integer
        Return If(Creditos.TryGetValue(cuenta, n), n, 0)
    End Function

    ''' <summary>Charges the mails sent to the account and returns the credits left.</summary>
    Public Function ActualizarCreditos(cuenta As String, enviados As Integer) As Integer Implements IService1.ActualizarCreditos
        Return Creditos.AddOrUpdate(cuenta, -enviados, Function(c, n) n - enviados)
    End Function

    ''' <summary>Starts answering at direccion; closing the host stops it.</summary>
    Public Function Iniciar(direccion As String) As ServiceHost
        Dim host As New ServiceHost(Me)
        host.AddServiceEndpoint(GetType(IService1), New BasicHttpBinding(), direccion)
        host.Open()
        Return host
    End Function

    Public Shared Sub Main(args As String())
        Dim direccion = If(args.Length > 0, args(0), ServicioCorreos.My.MySettings.Default.ServicioCreditos)
        Using host = New ServicioCreditos().Iniciar(direccion)
            Console.WriteLine("Mail-credits stand-in at " & direccion)
            Threading.Thread.Sleep(Threading.Timeout.Infinite)
        End Using
    End Sub
End Class
