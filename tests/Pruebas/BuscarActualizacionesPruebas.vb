Imports System.Configuration

''' <summary>The update check (005) as the till and the maintenance menu run it on closing.</summary>
Public Class BuscarActualizacionesPruebas
    Private Shared Function Utilidades(bd As ConexionBD) As Utilidades1
        Dim v As New Utilidades1(bd, "", "", "Tintoreria", Application.StartupPath)
        v.cod_tipo_programa = 39
        Dim proc As String = ""
        Call New VariablesIniciales().localizarProcesador(proc)
        v.procAzure = proc
        Return v
    End Function

    <Fact>
    Public Sub PreguntaAlServicioPorLaVersionDelProgramaYNoHayActualizacion()
        Dim bd = Base.Nueva()
        Dim servicio As New ActualizacionesAzure.Servidor()
        Dim host = ActualizacionesAzure.Servidor.Iniciar(servicio, ConfigurationManager.AppSettings("ServicioActualizaciones"))
        Try
            Dim u As New Buscar_Actualizaciones.CompruebaAz(bd, Utilidades(bd), "")
            Assert.Equal({"ObtenerVersionNueva 39"}, servicio.Peticiones)
            Assert.False(u.HayActualizacion)
        Finally
            host.Close()
        End Try
    End Sub

    <Fact>
    Public Sub SinServicioAlAlcanceNoHayActualizacionNiError()
        Dim bd = Base.Nueva()
        Dim u As New Buscar_Actualizaciones.CompruebaAz(bd, Utilidades(bd), "")
        Assert.False(u.HayActualizacion)
        Assert.Equal("", u.VersionNueva)
    End Sub
End Class
