' Menu buttons of the main TPV form open the stock, orders, movements, listings and
' internal-consumption screens, and they also build employee tiles for a touch panel. Every menu
' handler except the listings one first calls CheckLicense. When that returns True, the handler
' shows the expired-module notice modally and then closes this form instead of opening anything.
' The tile builder reads employees through _connection, picks each tile's colour from the row or
' from a four-colour palette, and wraps the row in a RecordInfo stored as the tile's Valor.
' AppState supplies the connection, code, category, resize settings, step and colours that every
' screen and tile receives.
Imports Utilidades.ConfRegional
Imports Utilidades.ConexionBD
Imports PanelTactil
Imports System.IO
Imports PanelTactil.PanelDatos
Imports Utilidades.SistPrevio
Imports AppShared
Partial Public Class frmPrincipalTPV
    Inherits System.Windows.Forms.Form

#Region "Declaraciones"
#End Region

#Region "Eventos"

#Region "Objetos COM"

    ''' <summary>
    ''' CheckLicense returning True means the licence check failed, so the same notice-then-close
    ''' sequence appears in each guarded handler below.
    ''' </summary>
    Private Sub OnDevolucionClick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdDevolucion.Click
        If CheckLicense() = True Then
            Dim frmCad As New Avisos.frmModCaducado(AppState.MainConnection, AppState.CurrentCode, AppState.CurrentCategory, AppState.ResizeSettings, AppState.CurrentStep)
            frmCad.ShowDialog()
            Me.Close()
        Else
            ' A new frmStockBase is built on each click with mode 1 and the button caption, and it
            ' is shown modally.
            Dim frm As New frmStockBase(1, cmdDevolucion.Text)
            Dim resp = frm.ShowDialog()
        End If
    End Sub

    Private Sub OnMovimientosClick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdMovimientos.Click

        If CheckLicense() = True Then
            Dim frmCad As New Avisos.frmModCaducado(AppState.MainConnection, AppState.CurrentCode, AppState.CurrentCategory, AppState.ResizeSettings, AppState.CurrentStep)
            Dim res As DialogResult = frmCad.ShowDialog()
            Me.Close()
        Else
            ' Show is modeless, so the main menu stays usable while the movements screen is open;
            ' Instance decides whether an existing window is reused.
            Dim frm As frmMovimientos = frmMovimientos.Instance(True, "")
            frm.Show()
        End If
    End Sub

    Private Sub OnPedidosClick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdPedidos.Click
        If CheckLicense() = True Then
            Dim frmCad As New Avisos.frmModCaducado(AppState.MainConnection, AppState.CurrentCode, AppState.CurrentCategory, AppState.ResizeSettings, AppState.CurrentStep)
            frmCad.ShowDialog()
            Me.Close()
        Else
            ' Receives the same five AppState values as the notice form and blocks the menu until
            ' it closes.
            Dim frm As Pedidos.frmPrincipal = Pedidos.frmPrincipal.Instance(AppState.MainConnection, AppState.CurrentCode, AppState.CurrentCategory, AppState.ResizeSettings, AppState.CurrentStep)

            Dim rest = frm.ShowDialog()
        End If
    End Sub

    Private Sub OnEntradaClick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdEntradaSinPedido.Click
        If CheckLicense() = True Then
            Dim frmCad As New Avisos.frmModCaducado(AppState.MainConnection, AppState.CurrentCode, AppState.CurrentCategory, AppState.ResizeSettings, AppState.CurrentStep)
            Dim resu = frmCad.ShowDialog()
            Me.Close()
        Else

            ' Opens the same stock form as returns, but with mode 3 and this button's caption.
            Dim frm As New frmStockBase(3, cmdEntradaSinPedido.Text)
            Dim res = frm.ShowDialog()
        End If
    End Sub

    Private Sub OnEntradaPedidoClick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdPedidoPrevio.Click
        If CheckLicense() = True Then
            Dim frmCad As New Avisos.frmModCaducado(AppState.MainConnection, AppState.CurrentCode, AppState.CurrentCategory, AppState.ResizeSettings, AppState.CurrentStep)
            frmCad.ShowDialog()
            Me.Close()
        Else
            Dim frm As Pedidos.frmEntradaPedido = Pedidos.frmEntradaPedido.Instance(AppState.MainConnection, AppState.CurrentCode, AppState.CurrentCategory, AppState.ResizeSettings, AppState.CurrentStep)
            Dim resp = frm.ShowDialog()
        End If
    End Sub

    ''' <summary>
    ''' Unlike the other menu buttons, this handler opens the listings module directly, with no
    ''' licence check, and modelessly.
    ''' </summary>
    Private Sub OnListadosClick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdListados.Click
        Dim Modulo As Listados_Principal.frmPrincipal = Listados_Principal.frmPrincipal.Instance(AppState.MainConnection,
                                                                            AppState.CurrentCode, AppState.CurrentCategory,
                                                                            AppState.ResizeSettings, AppState.CurrentStep)
        Modulo.Show()
    End Sub

    Private Sub OnStockBarPaint(ByVal sender As Object, ByVal e As System.Windows.Forms.PaintEventArgs) Handles fr_menu.Paint, frEntradas.Paint
        ' The gradient is drawn only when the active key contains "C.T.A"; otherwise the panels
        ' keep their normal background.
        If AppState.ActiveKey.Contains("C.T.A") Then

            Dim posY As Integer = 62
            Dim posx As Integer = 0
            ' sender is late-bound, so Width and Height are resolved at run time from whichever
            ' panel is painting.
            Dim ancho As Integer = sender.Width
            Dim alto As Integer = sender.Height
            Dim ColorSup As Color = Color.White
            Dim ColorHijo As Color = AppState.ColorSettings.ObtenercolorHijo
            ' The gradient runs vertically from white at y=62 to the child colour at 62 plus the
            ' panel height.
            Dim deg As Drawing2D.LinearGradientBrush = New Drawing2D.LinearGradientBrush(New Point(posx, posY), _
                                                                                         New Point(posx, posY + alto), ColorSup, ColorHijo)


            ' For a 300x400 panel the fill covers (0,62) to (300,462), so the top 62 pixels keep
            ' the panel's own background and the part past the bottom is clipped.
            e.Graphics.FillRectangle(deg, posx, posY, ancho, alto)
            ' The brush holds a GDI resource, so it is released after every paint.
            deg.Dispose()

            posY += alto + 10
        End If

    End Sub

    Private Sub ApplyLabelColors(sender As Object, e As PaintEventArgs) Handles Label4.Paint
        ' Both colours are reapplied on every paint of Label4.
        sender.BackColor = Color.Transparent
        sender.ForeColor = Color.Black
    End Sub
    Private Sub OnToggleInternalPanelClick(sender As Object, e As EventArgs) Handles cmdCInterno.Click
        If CheckLicense() = True Then
            Dim frmCad As New Avisos.frmModCaducado(AppState.MainConnection, AppState.CurrentCode, AppState.CurrentCategory, AppState.ResizeSettings, AppState.CurrentStep)
            frmCad.ShowDialog()
            Me.Close()
        Else
            ' This only makes the internal-consumption panel visible; nothing in this handler
            ' hides it again.
            frConsInterno.Visible = True
        End If
    End Sub
#End Region

#Region "Funciones"

    ''' <summary>
    ''' Returns one ObjetoPanel per employee row, in reader order, using the query that SQLBusca
    ''' builds for "Empleados" with the argument "2".
    ''' </summary>
    Public Function CargarListaEmpleados() As List(Of Object)


        Dim numElementos As Integer = 0

        CargarListaEmpleados = New List(Of Object)
        Dim Sql As String = AppState.SQLBusca("Empleados", , "2")

        Dim Empleados As OleDb.OleDbDataReader = _connection.ConsultaBD(Sql)
        Dim ColorBotonSup As Color
        Dim numI As Integer
        Dim ObjetoEntrada As AppState.RecordInfo
        Dim Obj As ObjetoPanel

        ' The Finally block closes the reader even if building a tile throws partway through the
        ' rows.
        Try
        While Empleados.Read

            If Empleados("Color_Tactil").ToString.Length > 8 Then
                ' A stored value longer than 8 characters is read as an ARGB integer; its alpha is
                ' replaced with 206, so the tile is slightly translucent.
                ColorBotonSup = Color.FromArgb(206, Color.FromArgb(CInt(Empleados("Color_Tactil"))))
            Else
                ' The position counts every row read, including those with their own colour, and
                ' cycles through the four palette colours: the fifth tile (index 4) takes the first.
                numI = numElementos Mod 4

                ColorBotonSup = GetZoomColor(numI)
            End If

            ' The record built from the row becomes the tile's Valor, which is how a selected tile
            ' leads back to its employee.
            ObjetoEntrada = New AppState.RecordInfo(Empleados("idempleado").ToString,
                                               Empleados("nombre").ToString, Empleados("apellido1").ToString,
                                               Empleados("apellido2").ToString, Empleados("telefono").ToString,
                                               Empleados("direccion").ToString, Empleados("n_tarjeta").ToString, 128)


            ' Up to the first two characters of apellido1 are shown. apellido2 goes in as the image
            ' name, which loads only if it is longer than 20 characters and the file exists under
            ' Recursos.
            Obj = CrearObjetoPanel(ObjetoEntrada, "", IIf(IsDBNull(Empleados("apellido2")), "", Empleados("apellido2")), AppState.PrimaryColor, AppState.SecondaryColor, ColorBotonSup, _
                           Empleados("nombre") & " " & Microsoft.VisualBasic.Strings.Left(Empleados("apellido1").ToString, 2) & ".")
            ' numElementos is incremented only after the add, so the first tile takes palette
            ' index 0. Example: nombre "A" and apellido1 "Bcd" give the label "A Bc.".
            CargarListaEmpleados.Add(Obj)
            numElementos += 1

        End While
        Finally
            Empleados.Close()
        End Try


    End Function

    ''' <summary>
    ''' Palette indexes map in reverse: 0 gives Zoom4 and 3 gives Zoom1.
    ''' </summary>
    Private Function GetZoomColor(ByVal Objeto) As Color
        Select Case Objeto
            Case 0
                GetZoomColor = AppState.ColorSettings.ObtenercolorZoom4
            Case 1
                GetZoomColor = AppState.ColorSettings.ObtenercolorZoom3
            Case 2
                GetZoomColor = AppState.ColorSettings.ObtenercolorZoom2
            Case 3
                GetZoomColor = AppState.ColorSettings.ObtenercolorZoom1
            ' Any other index leaves the result at Color.Empty, which CrearObjetoPanel then turns
            ' into a transparent button.
            Case Else
        End Select
    End Function

    ''' <summary>
    ''' Builds a tile from a value, texts, an optional image and three colours; an empty colour
    ''' falls back to transparent for the button and black for the text and frame.
    ''' </summary>
    Public Function CrearObjetoPanel(ByVal Valor As Object, ByVal TextoBoton As String,
                                     ByVal imagen As String, ByVal ColorMarcoBoton As Color,
                                     ByVal ColorLetra As Color, ByVal ColorBoton As Color,
                                     Optional ByVal textolabel As String = "",
                                     Optional ByVal visibleLabel As Boolean = False) As ObjetoPanel
        Dim ObjetoEntrada As New ObjetoPanel
        ObjetoEntrada.VisibleLabel = visibleLabel
        ' Names of 20 characters or fewer never load an image, and a missing file is skipped
        ' silently.
        If imagen.Length > 20 Then
            If File.Exists(Application.StartupPath & "\Recursos\" & imagen) Then
                Dim RutaImagen As String = Application.StartupPath & "\Recursos\" & imagen
                ' Image.FromFile keeps the file open for as long as the image is alive.
                ObjetoEntrada.ImagenPictureBox = Image.FromFile(RutaImagen)
            End If

        End If

        If ColorBoton.IsEmpty Then
            ObjetoEntrada.ColorBoton = Color.Transparent
        Else
            ObjetoEntrada.ColorBoton = ColorBoton
        End If

        ObjetoEntrada.AlineacionTextoLabel = ContentAlignment.MiddleCenter
        If ColorLetra.IsEmpty Then
            ObjetoEntrada.ColorLetraLabel = Color.Black
        Else
            ObjetoEntrada.ColorLetraLabel = ColorLetra
        End If

        ' The button text always uses the same colour as the label text, including the black
        ' fallback.
        ObjetoEntrada.ColorLetraBoton = ObjetoEntrada.ColorLetraLabel

        ObjetoEntrada.ModoTamañoImagenPictureBox = PictureBoxSizeMode.CenterImage
        If ColorMarcoBoton.IsEmpty Then
            ObjetoEntrada.ColorMarcoBoton = Color.Black
        Else
            ObjetoEntrada.ColorMarcoBoton = ColorMarcoBoton
        End If

        ObjetoEntrada.TextoLabel = textolabel
        ' Each tile gets its own 12-point bold font in the application's font family.
        ObjetoEntrada.FuenteTextoBoton = New Font(AppState.NOMBREFUENTE, 12, FontStyle.Bold)
        ObjetoEntrada.TextoBoton = TextoBoton

        ObjetoEntrada.Anchor = AnchorStyles.Left Or AnchorStyles.Top
        ObjetoEntrada.Valor = Valor

        Return ObjetoEntrada
    End Function

    ''' <summary>
    ''' Returns True only when the licence type is 2 and ComprobarFechas(2) returns True; type 1 and
    ''' every other type give False. A new Utilidades1 is created on every call.
    ''' </summary>
    Private Function CheckLicense() As Boolean
        Dim util As New Utilidades.Utilidades1(_connection, AppState.CurrentCode, AppState.CurrentCategory, AppState.ActiveKey, Application.StartupPath)
        Dim tipoLic As String = CStr(util.ObtenerTipoLic())
        Dim resultado As Boolean = False
        ' CDbl raises an exception if the licence type text is not numeric.
        If CDbl(tipoLic) = 1 Then
            resultado = False
        ElseIf CDbl(tipoLic) = 2 Then
            resultado = util.ComprobarFechas(CInt(tipoLic))
        End If
        Return resultado
    End Function

#End Region

#End Region
End Class
