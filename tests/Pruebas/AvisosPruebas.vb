''' <summary>The database warning (003) as the start opens it, and the licence notices as the parts open them.</summary>
Public Class AvisosPruebas
    Private Shared Function PulsarYCerrarDialogo(boton As Button) As Form
        Return Base.PulsarConDialogo(boton, Sub(f) CType(f.Controls.Find("cmdAceptar", True).Single(), Button).PerformClick())
    End Function

    <Fact>
    Public Sub ElAvisoDeBaseDeDatosSeAbreYSeCierraConButton2()
        Base.Nueva()
        Dim f = TPV.Inicio.AbrirParte("Avisos")
        f.Show()
        Application.DoEvents()
        Assert.Equal("500 MB", f.Controls.Find("Label6", True).Single().Text)
        Assert.Equal("TPV", CType(f, Avisos.frmAvisoBaseDatos).obtenerNombreBD())
        CType(f.Controls.Find("Button2", True).Single(), Button).PerformClick()
        Assert.True(f.IsDisposed)
    End Sub

    <Fact>
    Public Sub ComprarAbreLaInformacionDeSqlServer()
        Base.Nueva()
        Using f = TPV.Inicio.AbrirParte("Avisos")
            f.Show()
            Dim info = PulsarYCerrarDialogo(CType(f.Controls.Find("cmdComprar", True).Single(), Button))
            Assert.IsType(Of Avisos.frmAvisoInfoSqlServer)(info)
            Assert.True(info.IsDisposed OrElse Not info.Visible)
            Assert.True(f.Visible)
        End Using
    End Sub

    <Fact>
    Public Sub ElAvisoSeColoreaYSoloSeTraduceFueraDelCastellano()
        Dim bd = Base.Nueva()
        bd.GrabacionBD("INSERT INTO utlColores (Formulario, Indice) VALUES ('Avisos_Avisos.frmAvisoBaseDatos', 5)")
        bd.GrabacionBD("UPDATE UltimaConexion SET Idioma = 'en'")
        bd.GrabacionBD("INSERT INTO Traducciones (Formulario, Control, Idioma, Texto) VALUES ('frmAvisoBaseDatos', 'Label4', 'en', 'T')")
        Dim tamaño As New Redimensionar(bd._conexion, "", "")
        Using f As New Avisos.frmAvisoBaseDatos(bd._conexion, "", "", tamaño, "en")
            Assert.Equal(New Colorear(bd._conexion, "", "", "Avisos_Avisos.frmAvisoBaseDatos").ObtenerColorPadre(), f.BackColor)
            Assert.Equal("T", f.Controls.Find("Label4", True).Single().Text)
        End Using
        For Each idioma In {"Español", " "}
            Using f As New Avisos.frmAvisoBaseDatos(bd._conexion, "", "", tamaño, idioma)
                Assert.Equal("¿Deseas continuar?", f.Controls.Find("Label4", True).Single().Text)
            End Using
        Next
    End Sub

    <Fact>
    Public Sub ElAvisoDeLicenciaCaducadaAvisaYSeCierra()
        Dim bd = Base.Nueva()
        Using f As New Avisos.frmModCaducado(bd._conexion, "", "", New Redimensionar(bd._conexion, "", ""), "es")
            Dim boton As New Button
            AddHandler boton.Click, Sub() f.ShowDialog()
            Dim visto = PulsarYCerrarDialogo(boton)
            Assert.Same(f, visto)
            Assert.Equal(DialogResult.Cancel, f.DialogResult)
            Assert.Equal(1, f.Controls.OfType(Of Button)().Count())
            Assert.NotEqual("", f.Controls.Find("lblMensaje", True).Single().Text)
        End Using
    End Sub

    <Fact>
    Public Sub ElAvisoDeLimiteNombraLoQueSeHaLlenado()
        Dim bd = Base.Nueva()
        Dim tamaño As New Redimensionar(bd._conexion, "", "")
        Using conClientes As New Avisos.frmAvisoLimite(bd._conexion, "", "", tamaño, "es", "Clientes"),
              sinNombre As New Avisos.frmAvisoLimite(bd._conexion, "", "", tamaño, "es", "")
            Dim texto = conClientes.Controls.Find("lblMensaje", True).Single().Text
            Assert.EndsWith("(Clientes)", texto)
            Assert.Equal(sinNombre.Controls.Find("lblMensaje", True).Single().Text & vbCrLf & "(Clientes)", texto)
            Assert.Equal(1, conClientes.Controls.OfType(Of Button)().Count())
        End Using
    End Sub
End Class
