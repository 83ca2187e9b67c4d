Imports PanelTactil

''' <summary>
''' The restore window (014), opened as the start opens it. Its modal dialogs (the zip picker and
''' the messages) are answered from a timer, as a user would answer them.
''' </summary>
Public Class BaseRestaurarCopiaSeguridadPruebas

    ''' <summary>Answers each modal dialog: the picker with zip (Cancel when Nothing), a message with OK, noting its text.</summary>
    Private Class Dialogos
        Implements IDisposable
        Public ReadOnly Mensajes As New List(Of String)
        Public Selectores As Integer
        Private ReadOnly _reloj As New Timer With {.Interval = 100}

        Public Sub New(zip As String)
            AddHandler _reloj.Tick, Sub()
                                        For Each f In Application.OpenForms.Cast(Of Form)().Where(Function(x) x.Modal).ToList()
                                            If f.GetType().Name = "MessageBoxForm" Then
                                                Mensajes.Add(CStr(f.GetType().GetField("msgbox_text", Reflection.BindingFlags.Instance Or Reflection.BindingFlags.NonPublic).GetValue(f)))
                                                f.Close()
                                            ElseIf zip Is Nothing Then
                                                Selectores += 1
                                                CType(f.CancelButton, Button).PerformClick()
                                            Else
                                                Selectores += 1
                                                f.Controls.OfType(Of ComboBox)().First(Function(c) c.DropDownStyle = ComboBoxStyle.DropDown).Text = zip
                                                CType(f.AcceptButton, Button).PerformClick()
                                            End If
                                        Next
                                    End Sub
            _reloj.Start()
        End Sub

        Public Sub Dispose() Implements IDisposable.Dispose
            _reloj.Dispose()
        End Sub
    End Class

    Private Shared Function Control(Of T As Control)(f As Form, nombre As String) As T
        Return CType(f.Controls.Find(nombre, True).Single(), T)
    End Function

    Private Shared Function Abrir() As Form
        Dim f = TPV.Inicio.AbrirParte("RestaurarCopiaSeguridad")
        f.Show()
        Application.DoEvents()
        Return f
    End Function

    ''' <summary>First click of Aceptar shows the password panel; the second one checks the password typed.</summary>
    Private Shared Function Confirmar(f As Form, clave As String, zip As String) As Dialogos
        Dim d As New Dialogos(zip)
        Control(Of TextBox)(f, "txtClave").Text = clave
        Control(Of Button)(f, "cmdAceptar").PerformClick()
        d.Dispose()
        Return d
    End Function

    Private Shared Function Valor(sql As String) As Object
        Dim bd = ConexionBD.AbrirConexion()
        Dim t = bd.ConsultaBD_DataTable(sql)
        bd._conexion.Close()
        Return If(t.Rows.Count = 0, Nothing, t.Rows(0)(0))
    End Function

    Private Shared ReadOnly Property Anterior As String
        Get
            Return IO.Path.Combine(Application.StartupPath, Application.ProductName & "_anterior.accdb")
        End Get
    End Property

    <Fact>
    Public Sub ConLaClaveDelDirectorRestauraLaCopiaYGuardaLaAnterior()
        Dim bd = Base.Nueva()
        bd.GrabacionBD("INSERT INTO Relaciones_Fijas (indice, DatoA) VALUES ('Director', 'secreta'), ('Copia', 'si')")
        Dim carpeta = IO.Path.Combine(IO.Path.GetTempPath(), "copia014")
        IO.Directory.CreateDirectory(carpeta)
        IO.File.Copy(ConexionBD.RutaBaseDatos(), IO.Path.Combine(carpeta, "TPV.mdb"), True)
        Dim zip = IO.Path.Combine(carpeta, "copia.zip")
        Using z As New Ionic.Zip.ZipFile()
            z.AddFile(IO.Path.Combine(carpeta, "TPV.mdb"), "")
            z.Save(zip)
        End Using
        bd.GrabacionBD("UPDATE Relaciones_Fijas SET DatoA = 'no' WHERE indice = 'Copia'")
        IO.File.WriteAllText(Anterior, "")

        Dim f = Abrir()
        Control(Of Button)(f, "cmdAceptar").PerformClick()
        Assert.True(Control(Of Panel)(f, "frPidePassword").Visible)
        Assert.False(Control(Of Panel)(f, "frInfo").Visible)
        Dim d = Confirmar(f, "secreta", zip)

        Assert.Equal({"La copia de seguridad ha sido restaurada con éxito. Necesita reiniciar el programa."}, d.Mensajes)
        Assert.True(f.IsDisposed)
        Assert.Equal("si", Valor("SELECT DatoA FROM Relaciones_Fijas WHERE indice = 'Copia'"))
        ' The file that was live is kept as _anterior, replacing an older one.
        IO.File.Copy(Anterior, ConexionBD.RutaBaseDatos(), True)
        Assert.Equal("no", Valor("SELECT DatoA FROM Relaciones_Fijas WHERE indice = 'Copia'"))
        IO.File.Delete(Anterior)
        IO.Directory.Delete(carpeta, True)
    End Sub

    <Fact>
    Public Sub UnaClaveErroneaNoHaceNadaYSinZipNoSeRestaura()
        Dim bd = Base.Nueva()
        bd.GrabacionBD("INSERT INTO Relaciones_Fijas (indice, DatoA) VALUES ('Director', 'secreta')")
        Using f = Abrir()
            Control(Of Button)(f, "cmdAceptar").PerformClick()
            Dim d = Confirmar(f, "otra", Nothing)
            Assert.Equal(0, d.Selectores)
            Assert.Empty(d.Mensajes)

            d = Confirmar(f, "secreta", Nothing)
            Assert.Equal(1, d.Selectores)
            Assert.Equal({"La copia de seguridad no ha podido ser restaurada compruebe que el archivo seleccionado es correcto."}, d.Mensajes)
            Assert.False(f.IsDisposed)
            Assert.False(IO.File.Exists(Anterior))
            Assert.Equal("secreta", Valor("SELECT DatoA FROM Relaciones_Fijas WHERE indice = 'Director'"))
        End Using
    End Sub

    <Fact>
    Public Sub UnZipDañadoNoBorraLosDatos()
        Dim bd = Base.Nueva()
        bd.GrabacionBD("INSERT INTO Relaciones_Fijas (indice, DatoA) VALUES ('Director', 'secreta')")
        Dim zip = IO.Path.Combine(IO.Path.GetTempPath(), "dañada014.zip")
        IO.File.WriteAllText(zip, "no es un zip")
        Using f = Abrir()
            Control(Of Button)(f, "cmdAceptar").PerformClick()
            Dim d = Confirmar(f, "secreta", zip)
            Assert.StartsWith("4 Error al restaurar copia: ", d.Mensajes(0))
            Assert.Equal("La copia de seguridad no ha podido ser restaurada compruebe que el archivo seleccionado es correcto.", d.Mensajes(1))
            Assert.Equal("secreta", Valor("SELECT DatoA FROM Relaciones_Fijas WHERE indice = 'Director'"))
        End Using
        IO.File.Delete(Anterior)
        IO.File.Delete(zip)
    End Sub

    <Fact>
    Public Sub ElegirUnEmpleadoPideSuClaveEnLugarDeLaDelDirector()
        Dim bd = Base.Nueva()
        bd.GrabacionBD("INSERT INTO Relaciones_Fijas (indice, DatoA) VALUES ('Director', 'secreta')")
        bd.GrabacionBD("INSERT INTO empleados (codigo, nombre, apellidos, color, codigocliente, clave, baja) VALUES (1, 'Ana', 'Sanz', NULL, 0, 'a1', False), (2, 'Luis', 'Gil', 16711680, 0, 'l2', False), (3, 'Eva', 'Mora', NULL, 0, 'e3', True)")
        Using f = Abrir()
            Dim botones As New List(Of ObjetoPanel)
            Dim buscar As Action(Of Control) = Sub(c)
                                                   If TypeOf c Is ObjetoPanel Then botones.Add(CType(c, ObjetoPanel))
                                                   For Each h As Control In c.Controls : buscar(h) : Next
                                               End Sub
            buscar(Control(Of PanelTactil.PanelTactil)(f, "panelEmpleados"))
            Assert.Equal({"Ana Sanz", "Luis Gil"}, botones.OrderBy(Function(b) b.TextoLabel).Select(Function(b) b.TextoLabel))
            Dim luis = botones.Single(Function(b) b.TextoLabel = "Luis Gil")
            ' A stored colour is made opaque; one with no colour takes the first default.
            Assert.Equal(Color.FromArgb(255, 255, 0, 0).ToArgb(), luis.ColorBoton.ToArgb())
            Dim col = CType(Base.Campo(f, "col"), Colorear)
            Assert.Equal(col.ObtenercolorZoom4().ToArgb(), botones.Single(Function(b) b.TextoLabel = "Ana Sanz").ColorBoton.ToArgb())

            Control(Of Button)(f, "cmdAceptar").PerformClick()
            luis.Controls.OfType(Of Button)().Single().PerformClick()
            Assert.Equal("Luis Gil", Control(Of Label)(f, "lblNomUsuario").Text)
            Assert.Equal(0, Confirmar(f, "secreta", Nothing).Selectores)
            Assert.Equal(1, Confirmar(f, "l2", Nothing).Selectores)
        End Using
    End Sub

    <Fact>
    Public Sub CancelarCierraLaVentana()
        Base.Nueva()
        Dim f = Abrir()
        Control(Of Button)(f, "cmdCancelar").PerformClick()
        Assert.True(f.IsDisposed)
    End Sub

    <Fact>
    Public Sub SeEscalaAlTamañoGuardadoYCadaArrastreDesdeElAnterior()
        Base.Nueva().GrabacionBD("INSERT INTO utlDimensiones (Ancho, Alto) VALUES (1000, 750)")
        Using f = Abrir()
            Assert.Equal(New Size(1000, 750), f.Size)
            Dim cancelar = Control(Of Button)(f, "cmdCancelar")
            Dim anchoInicial = cancelar.Width
            Dim arrastrar = Sub(ancho As Integer, alto As Integer)
                                Base.Lanzar(f, "frm_Principal_ResizeBegin", f, EventArgs.Empty)
                                f.Size = New Size(ancho, alto)
                                Base.Lanzar(f, "frm_Principal_ResizeEnd", f, EventArgs.Empty)
                                Assert.Equal(New Size(ancho, alto), f.Size)
                            End Sub
            arrastrar(500, 375)
            Assert.InRange(cancelar.Width, anchoInicial \ 2 - 2, anchoInicial \ 2 + 2)
            arrastrar(1000, 750)
            Assert.InRange(cancelar.Width, anchoInicial - 2, anchoInicial + 2)
        End Using
    End Sub
End Class
