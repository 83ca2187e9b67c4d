''' <summary>The shared library's rules that every part's windows rest on.</summary>
Public Class UtilidadesPruebas
    <Fact>
    Public Sub CadaFormularioGuardaSuEsquemaDeColor()
        Dim bd = Base.Nueva()
        Dim c As New Colorear(bd._conexion, "", "", "Prueba.Formulario")
        Dim f As New Form()
        Dim p As New Panel()
        Dim b As New Button()
        p.Controls.Add(b)
        f.Controls.Add(p)
        c.ColorearFormulario(f)
        Dim antes = f.BackColor
        Assert.Equal(c.ObtenercolorHijo(), p.BackColor)
        Assert.Equal(c.ObtenerColor_MarcoBoton(), b.FlatAppearance.BorderColor)
        c.AumentarIndicecol()
        c.ColorearFormulario(f)
        Assert.NotEqual(antes, f.BackColor)
        Assert.Equal(1, New Colorear(bd._conexion, "", "", "Prueba.Formulario").ObtenerIndicecol())
        Assert.Equal(0, New Colorear(bd._conexion, "", "", "Otro").ObtenerIndicecol())
    End Sub

    <Fact>
    Public Sub ElTamañoGuardadoEscalaLosControles()
        Dim bd = Base.Nueva()
        Dim r As New Redimensionar(bd._conexion, "", "")
        Dim ancho As Double = 0, alto As Double = 0
        r.ObtenerDimensiones(ancho, alto)
        Assert.Equal(0.0, ancho)
        bd.GrabacionBD("INSERT INTO utlDimensiones (Ancho, Alto) VALUES (1000, 750)")
        r.ObtenerDimensiones(ancho, alto)
        Dim f As New Form() With {.Size = New Size(800, 600)}
        Dim b As New Button() With {.Bounds = New Rectangle(80, 60, 100, 40)}
        f.Controls.Add(b)
        r.CambiarTamaño(f, f.Width, f.Height, ancho, alto)
        Assert.Equal(New Rectangle(100, 75, 125, 50), b.Bounds)
        r.CambiarTamaño(f, f.Width, f.Height, 0, 0)
        Assert.Equal(New Rectangle(100, 75, 125, 50), b.Bounds)
    End Sub

    <Fact>
    Public Sub LosFiltrosDeTeclasSoloDejanNumeros()
        Dim c As New Comprobaciones()
        Dim caja As New TextBox() With {.Text = "12"}
        caja.SelectionStart = 2
        Assert.Equal("5"c, c.textoSoloNumeros("5"c))
        Assert.Equal(Nothing, c.textoSoloNumeros("a"c))
        Dim separador = c.textoNumerico("."c, caja, 2)
        Assert.NotEqual(Nothing, separador)
        caja.Text = "12" & separador & "34"
        caja.SelectionStart = caja.Text.Length
        Assert.Equal(Nothing, c.textoNumerico("5"c, caja, 2))
        Assert.Equal(Nothing, c.textoNumerico(","c, caja, 2))
        Assert.Equal(Nothing, c.textoNumerico("."c, New TextBox(), 0))
    End Sub
End Class
