''' <summary>The terms-of-use window (017), opened as the start and 001 open it.</summary>
Public Class CondicionesUsoPruebas
    <Fact>
    Public Sub SeAbreConLasCondicionesYSeCierraConSalir()
        Base.Nueva()
        Dim f = TPV.Inicio.AbrirParte("CondicionesUso")
        f.Show()
        Application.DoEvents()
        Dim panel = f.Controls.Find("Panel2", True).Single()
        Assert.Equal(8, panel.Controls.OfType(Of Label)().Count(Function(l) l.Visible AndAlso l.Width > 0))
        Dim salir = CType(f.Controls.Find("cmd_Salir", True).Single(), Button)
        salir.PerformClick()
        Assert.True(f.IsDisposed)
    End Sub

    <Fact>
    Public Sub SeTraduceSiElIdiomaNoEsCastellano()
        Dim bd = Base.Nueva()
        bd.GrabacionBD("UPDATE UltimaConexion SET Idioma = 'en'")
        bd.GrabacionBD("INSERT INTO Traducciones (Formulario, Control, Idioma, Texto) VALUES ('frmPrincipal', 'lblTitulo', 'en', 'T')")
        Using f = TPV.Inicio.AbrirParte("CondicionesUso")
            Assert.Equal("T", f.Controls.Find("lblTitulo", True).Single().Text)
        End Using
        bd.GrabacionBD("UPDATE UltimaConexion SET Idioma = 'es'")
        Using f = TPV.Inicio.AbrirParte("CondicionesUso")
            Assert.Equal("", f.Controls.Find("lblTitulo", True).Single().Text)
        End Using
    End Sub

    <Fact>
    Public Sub SeEscalaAlTamañoGuardadoYAlArrastrarlo()
        Dim bd = Base.Nueva()
        bd.GrabacionBD("INSERT INTO utlDimensiones (Ancho, Alto) VALUES (1000, 750)")
        Using f = TPV.Inicio.AbrirParte("CondicionesUso")
            Assert.Equal(New Size(1000, 750), f.Size)
            Dim salir = f.Controls.Find("cmd_Salir", True).Single()
            Dim antes = salir.Width
            Base.Lanzar(f, "frmPrincipal_ResizeBegin", f, EventArgs.Empty)
            f.Size = New Size(500, 375)
            Base.Lanzar(f, "frmPrincipal_ResizeEnd", f, EventArgs.Empty)
            Assert.Equal(New Size(500, 375), f.Size)
            Assert.InRange(salir.Width, antes \ 2 - 2, antes \ 2 + 2)
        End Using
    End Sub
End Class
