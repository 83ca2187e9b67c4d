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

    ''' <summary>
    ''' The menu's constructor reads the disk from Garratec.mdb in the current folder, then asks for
    ''' the data file: cancelling that dialog gives up building the window as a cancel.
    ''' </summary>
    <Fact>
    Public Sub DesdeElMenuCancelarLaBaseNoConstruyeLaVentana()
        Base.Nueva()
        Dim antes = Environment.CurrentDirectory
        Dim carpeta = IO.Path.Combine(IO.Path.GetTempPath(), "condiciones-menu")
        IO.Directory.CreateDirectory(carpeta)
        IO.File.WriteAllBytes(IO.Path.Combine(carpeta, "Garratec.mdb"), {})
        Environment.CurrentDirectory = carpeta
        Try
            Using cn As New OleDbConnection("Provider=Microsoft.ACE.OLEDB.12.0;Data Source=Garratec.mdb;")
                cn.Open()
                Call New ConexionBD(cn).GrabacionBD("CREATE TABLE discos (disco TEXT(50), conexion TEXT(50), procesador TEXT(50))")
            End Using
            Dim creada As Form = Nothing
            Assert.Throws(Of OperationCanceledException)(
                Sub() Dialogo.Responder(Sub() creada = New CondicionesUso.frmPrincipal(), Sub(d) CType(d.CancelButton, Button).PerformClick()))
            Assert.Null(creada)
        Finally
            Environment.CurrentDirectory = antes
            IO.Directory.Delete(carpeta, True)
        End Try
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
