''' <summary>The About window (001) as the start opens it.</summary>
Public Class AcercaDePruebas
    Private Shared Function Abrir() As Form
        Base.Nueva()
        Dim f = TPV.Inicio.AbrirParte("AcercaDe")
        f.Show()
        Application.DoEvents()
        Return f
    End Function

    Private Shared Function Control(f As Form, nombre As String) As Control
        Return f.Controls.Find(nombre, True).Single()
    End Function

    Private Shared Sub Pulsar(f As Form, nombre As String)
        CType(Control(f, nombre), Button).PerformClick()
    End Sub

    Private Shared Sub CerrarLasDemas(f As Form)
        For Each otra In Application.OpenForms.Cast(Of Form)().Where(Function(o) o IsNot f).ToList()
            otra.Close()
        Next
    End Sub

    <Fact>
    Public Sub MuestraLaVersionYLaLicencia()
        Using f = Abrir()
            Assert.Equal(Application.ProductVersion, Control(f, "lblVersion").Text)
            Assert.Equal(Application.ProductVersion, Control(f, "lblVersionTPV").Text)
            Dim actualizacion = Control(f, "lblUltimaActualizacion").Text
            Assert.Equal(IO.File.GetLastWriteTime(Application.ExecutablePath).ToShortDateString, actualizacion)
            Assert.Equal(actualizacion, Control(f, "Label43").Text)
            ' Unlicensed: the licence type's description is hidden and there is no expiry date.
            Assert.Equal("", Control(f, "lblTipoReg").Text)
            Assert.Equal("", Control(f, "lblFechaCad").Text)
        End Using
    End Sub

    <Fact>
    Public Sub CondicionesAbreLasCondicionesDeUso()
        Using f = Abrir()
            Pulsar(f, "cmdCondiciones")
            Assert.Single(Application.OpenForms.OfType(Of CondicionesUso.frmPrincipal)())
            CerrarLasDemas(f)
        End Using
    End Sub

    <Fact>
    Public Sub ElRegistroEsRechazadoPorElServidorDeLicencias()
        Using f = Abrir()
            Dim estadoAntes As String = Nothing, estadoDespues As String = Nothing, sigueAbierta As Boolean
            Dim registro = Base.PulsarConDialogo(CType(Control(f, "cmdRegistro"), Button),
                Sub(r)
                    estadoAntes = Control(r, "lblEstado").Text
                    Control(r, "txtRegistro").Text = "1234-5678"
                    Pulsar(r, "cmdRegistrar")
                    estadoDespues = Control(r, "lblEstado").Text
                    sigueAbierta = r.Visible
                    Pulsar(r, "cmd_Salir")
                End Sub)
            Assert.IsType(Of Inicio.frm_RegistroAZ)(registro)
            Assert.NotEqual(estadoAntes, estadoDespues)
            Assert.True(sigueAbierta)
            Assert.Equal(DialogResult.Cancel, registro.DialogResult)
        End Using
    End Sub

    <Fact>
    Public Sub LaAyudaNoAbreNadaSinElNombreOcultoDelArchivo()
        Using f = Abrir()
            Pulsar(f, "cmd_Ayuda")
            Pulsar(f, "cmdAyudaHtml")
            Assert.Single(Application.OpenForms.Cast(Of Form)())
        End Using
    End Sub

    <Fact>
    Public Sub LaBanderaAbreLaConfiguracionRegional()
        Using f = Abrir()
            Base.Lanzar(f, "Bandera_Click", f, EventArgs.Empty)
            Assert.Single(Application.OpenForms.OfType(Of ConfRegional.frm_Principal)())
            CerrarLasDemas(f)
        End Using
    End Sub

    <Fact>
    Public Sub ElZoomReduceLaVentana()
        Using f = Abrir()
            Dim antes = f.Size
            Dim salir = Control(f, "cmd_Salir")
            Dim anchoSalir = salir.Width
            Pulsar(f, "fr_Zoom1")
            Assert.Equal(CInt(antes.Width * 0.8), f.Width)
            Assert.InRange(salir.Width, CInt(anchoSalir * 0.8) - 1, CInt(anchoSalir * 0.8) + 1)
        End Using
    End Sub

    <Fact>
    Public Sub ElSiguienteEsquemaDeColorSeGuardaYSeAplica()
        Using f = Abrir()
            Dim antes = f.BackColor
            Pulsar(f, "fr_Zoom2")
            Dim bd = ConexionBD.AbrirConexion()
            Dim indice = bd.ConsultaBD_DataTable("SELECT Indice FROM utlColores WHERE Formulario = 'AcercaDeAcercaDe.frm_Principal'")
            Assert.Equal(1, CInt(indice.Rows.Cast(Of DataRow)().Single()(0)))
            Assert.NotEqual(antes, f.BackColor)
            Assert.Equal(New Colorear(bd._conexion, "", "", "AcercaDeAcercaDe.frm_Principal").ObtenerColorPadre(), f.BackColor)
        End Using
    End Sub

    <Fact>
    Public Sub LasEtiquetasDeAyudaSeVenAlPasarPorEncima()
        Using f = Abrir()
            For Each par In {"Bandera lblInfo_bandera", "fr_Zoom1 LblInfo_Zoom1", "fr_Zoom2 LblInfo_Zoom2", "fr_Zoom3 LblInfo_Zoom3", "fr_Zoom4 LblInfo_Zoom4"}.Select(Function(t) t.Split(" "c))
                Dim etiqueta = Control(f, par(1))
                Assert.False(etiqueta.Visible)
                Base.Lanzar(f, par(0) & "_MouseMove", f, New MouseEventArgs(MouseButtons.None, 0, 1, 1, 0))
                Assert.True(etiqueta.Visible)
                Base.Lanzar(f, par(0) & "_MouseLeave", f, EventArgs.Empty)
                Assert.False(etiqueta.Visible)
            Next
        End Using
    End Sub

    <Fact>
    Public Sub InstanceDaLaMismaVentanaHastaQueSeSale()
        Dim bd = Base.Nueva()
        Dim tamaño As New Redimensionar(bd._conexion, "", "")
        Dim primera = AcercaDe.frm_Principal.Instance(bd._conexion, "", "", "", tamaño, "es")
        primera.Show()
        Assert.Same(primera, AcercaDe.frm_Principal.Instance(bd._conexion, "", "", "", tamaño, "es"))
        Pulsar(primera, "cmd_Salir")
        Dim segunda = AcercaDe.frm_Principal.Instance(bd._conexion, "", "", "", tamaño, "es")
        Assert.NotSame(primera, segunda)
        segunda.Dispose()
    End Sub
End Class
