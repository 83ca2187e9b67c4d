''' <summary>
''' Pruebas de 006 Caja (la caja): su carga, el zoom, la salida y la pantalla limpia
''' de una venta nueva.
''' </summary>
Public Class CajaPruebas

    ''' <summary>La caja como la construye la parte, sin mostrarla: su carga ya hecha.</summary>
    Private Shared Function Caja(bd As ConexionBD) As Caja.frm_Caja
        Dim f As New Caja.frm_Caja(bd._conexion, "", "", New Redimensionar(bd._conexion, "", ""), "ESP")
        Base.Lanzar(f, "HandleFormLoad", f, EventArgs.Empty)
        Return f
    End Function

    Private Shared Function Control(Of T As Control)(f As Control, nombre As String) As T
        Return CType(f.Controls.Find(nombre, True).Single(), T)
    End Function

    <Fact>
    Public Sub Zoom_ReduceLaCajaACuatroQuintos()
        Dim f = Caja(Base.Nueva())
        f.Size = New Size(1000, 700)
        Base.Lanzar(f, "OnZoom1Click", Nothing, EventArgs.Empty)
        Assert.Equal(New Size(800, 560), f.Size)
        f.Dispose()
    End Sub

    <Fact>
    Public Sub Salir_CierraLaCaja()
        Dim f = Caja(Base.Nueva())
        Base.Lanzar(f, "ValidarCierreCaja", Nothing, EventArgs.Empty)
        Assert.True(f.IsDisposed)
    End Sub

    <Fact>
    Public Sub VentaNuevaSinCliente_LimpiaLaPantalla()
        Dim f = Caja(Base.Nueva())
        Base.Lanzar(f, "LimpiarPantalla")
        Assert.Equal(-1, CInt(Control(Of TextBox)(f, "txtnomCliente").Tag))
        Assert.False(Control(Of Button)(f, "cmdTerminarVenta").Visible)
        f.Dispose()
    End Sub
End Class
