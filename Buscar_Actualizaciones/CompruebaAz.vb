Imports System.Configuration
Imports System.ServiceModel
Imports Buscar_Actualizaciones.ActualizacionesAzure

Namespace Global.Buscar_Actualizaciones

    ''' <summary>
    ''' The update check that the till and the maintenance menu run on closing: it asks the maker's
    ''' licence and update service (the setting ServicioActualizaciones gives its address) for the
    ''' newest version of the program whose code the caller set in cod_tipo_programa, and tells the
    ''' user when that version is newer than the running one. The callers keep no instance, so the
    ''' constructor does the work; without an address, or with the service out of reach, there is
    ''' no update.
    ''' </summary>
    Public Class CompruebaAz
        Public ReadOnly VersionNueva As String = ""
        Public ReadOnly HayActualizacion As Boolean

        Public Sub New(bd As Utilidades.ConexionBD, utilidades As Utilidades.Utilidades1, extra As String)
            Dim direccion = ConfigurationManager.AppSettings("ServicioActualizaciones")
            If String.IsNullOrEmpty(direccion) Then Return
            Dim fabrica As New ChannelFactory(Of IService1)(New BasicHttpBinding(), New EndpointAddress(direccion))
            Try
                VersionNueva = fabrica.CreateChannel().ObtenerVersionNueva(utilidades.cod_tipo_programa)
                fabrica.Close()
            Catch ex As Exception When TypeOf ex Is CommunicationException OrElse TypeOf ex Is TimeoutException
                fabrica.Abort()
                Return
            End Try
            Dim nueva As Version = Nothing
            HayActualizacion = Version.TryParse(VersionNueva, nueva) AndAlso nueva > Version.Parse(New Utilidades.VariablesIniciales().VersionAplicacion)
            If HayActualizacion Then MessageBox.Show("Hay una nueva versión del programa: " & VersionNueva, Application.ProductName, MessageBoxButtons.OK, MessageBoxIcon.Information)
        End Sub
    End Class

End Namespace
