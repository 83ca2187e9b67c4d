' Shows one session voucher ("bono") with its service, client, session counts and price, and turns
' it into a credit note once an employee is chosen. The constructor only builds the connection,
' colouring and scaling, while Load runs PantallaInicial: migration flags first, then decimals and
' voucher type, the employee panel, and finally the voucher row itself, which also sets facId.
' Accept shows the employee panel, and a click there runs Guardar_Aceptar, which writes the
' credit-note detail, then its header, then removes the voucher row. Every write passes the shared
' REGULARIZAR_TICKET and tipo_regularizacion fields, so CargarDatosMigracion must have run before
' any of them.
Imports BonoReferences

Public Class frm_DevolucionBono

    'Colorear formulario
    Dim objColorear As Utilidades.Colorear

    ''' <summary>
    ''' Voucher number given to the constructor; it keys the voucher query, the used-session count
    ''' and the row removed in EliminarBono.
    ''' </summary>
    Dim SesionId As Long
    ''' <summary>
    ''' Sale type from the constructor; CargarlineaVenta compares it with a resource string to
    ''' choose the table it reads from.
    ''' </summary>
    Dim fTipoVenta As String

    ' Redimensionar formulario
    Dim AnchuraPantallaDefecto As Double
    Dim AlturaPantallaDefecto As Double

    Dim TextBoxActual As TextBox
    Dim venta As Caja.Venta
    ''' <summary>
    ''' Decimal places for price display and typing; it stays 2 unless CargarDatosIniciales reads a
    ''' value, so that call must come before CargarlineaVenta.
    ''' </summary>
    Dim NUM_DECIMALES As Integer = 2
    Dim cn As Utilidades.ConexionBD
    ''' <summary>
    ''' Set only by CargarDatosMigracion and passed, with tipo_regularizacion, to every insert,
    ''' update and delete this window performs.
    ''' </summary>
    Dim REGULARIZAR_TICKET As Boolean = False
    Dim tipo_regularizacion As String = ""
    ''' <summary>
    ''' Voucher id found by CargarDatosIniciales and written into the credit-note header; it stays 0
    ''' when no matching invoice line exists.
    ''' </summary>
    Dim GTipoBonoID As Long = 0
    Dim fObservaciones As String = ""
    Dim fCadenaModo_Buscardor As String = ""
    Friend WithEvents objPanel_Empleado As PanelTactil.ObjetoPanel
    ''' <summary>
    ''' Employee picked on the touch panel; EliminarBono passes it to the update, so it must be set
    ''' before Guardar_Aceptar runs.
    ''' </summary>
    Dim objPanel_Empleado_idEMPLEADO As Long = 0
    Dim objPanel_Empleado_nombreEMPLEADO As String = ""
    ''' <summary>
    ''' Invoice of the voucher, set by CargarlineaVenta; with 0 both save queries find no row and
    ''' nothing is written.
    ''' </summary>
    Dim facId As Long = 0

    Sub New(ByVal ptipoVenta As String, ByVal pnumbono As Long)

        cn = New Utilidades.ConexionBD(gPathTemp)
        venta = New Caja.Venta(cn)

        objColorear = New Utilidades.Colorear(gPathTemp, gPathImg, gNombreImgHelp, System.Reflection.Assembly.GetExecutingAssembly.GetName.Name & "info" & Me.GetType.ToString)

        ' InitializeComponent runs inside this call, so objColorear must already exist; SesionId
        ' and fTipoVenta are stored afterwards, which is enough because they are first read in
        ' Load.
        lanzarPrincipal()

        SesionId = pnumbono

        fTipoVenta = ptipoVenta
    End Sub


    Sub lanzarPrincipal()
        InitializeComponent()

        objColorear.ColorearFormulario(Me)

        'Redimensionar Formulario
        FormScaler.ObtenerDimensiones(Me.AnchuraPantallaDefecto, Me.AlturaPantallaDefecto)
        ' ObtenerDimensiones fills the two baseline fields, and the form is scaled from its
        ' designed size to them; afterwards the real size becomes the baseline for later resizes.
        FormScaler.CambiarTamaño(Me, Me.Width, Me.Height, Me.AnchuraPantallaDefecto, Me.AlturaPantallaDefecto, gReescalarObjetosInternos)

        Me.AnchuraPantallaDefecto = Me.Width
        Me.AlturaPantallaDefecto = Me.Height


    End Sub

    ''' <summary>
    ''' Only when maximized, as the deletion window's twin handler does (in the Normal state it
    ''' rescaled on every size change, its own resets included, without end): the form goes back to
    ''' the baseline size and is scaled up to the new size. For example, a baseline of 800x600
    ''' resized to 1024x768 scales controls by 1.28. The new size then becomes the baseline.
    ''' </summary>
    Private Sub frm_DevolucionBono_Resize(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Resize
        Dim Anchura, Altura As Double

        If Me.WindowState = FormWindowState.Maximized Then
            Anchura = Me.Width
            Altura = Me.Height

            Me.Width = Me.AnchuraPantallaDefecto
            Me.Height = Me.AlturaPantallaDefecto

            FormScaler.CambiarTamaño(Me, AnchuraPantallaDefecto, AlturaPantallaDefecto, Anchura, Altura, gReescalarObjetosInternos)

            Me.AnchuraPantallaDefecto = Me.Width
            Me.AlturaPantallaDefecto = Me.Height
        End If

    End Sub
    Private Sub frm_DevolucionBono_ResizeBegin(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.ResizeBegin
        ' Keeps the size at the start of a drag as the baseline for ResizeEnd.
        AnchuraPantallaDefecto = Me.Width
        AlturaPantallaDefecto = Me.Height
    End Sub
    Private Sub frm_DevolucionBono_ResizeEnd(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.ResizeEnd
        Dim Anchura, Altura As Double

        Anchura = Me.Width
        Altura = Me.Height

        ' The form is put back to the baseline so CambiarTamaño receives the old size as its start
        ' and the dragged size as its target; a drag from 800x600 to 1000x750 passes 800, 600,
        ' 1000, 750.
        Me.Width = Me.AnchuraPantallaDefecto
        Me.Height = Me.AlturaPantallaDefecto

        FormScaler.CambiarTamaño(Me, AnchuraPantallaDefecto, AlturaPantallaDefecto, Anchura, Altura, gReescalarObjetosInternos)
        ' The resulting size becomes the next baseline, so repeated drags scale from where the
        ' last one ended.
        AnchuraPantallaDefecto = Me.Width
        AlturaPantallaDefecto = Me.Height

    End Sub

    Private Sub form_ReduciResolucion(ByVal sender As Object, ByVal e As System.EventArgs) Handles fr_Zoom1.Click
        FormScaler.ReducirResolucion(Me)
    End Sub

    Private Sub fr_Zoom1_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles fr_Zoom1.MouseMove
        Me.LblInfo_Zoom1.Visible = True
    End Sub


    Private Sub fr_Zoom1_MouseLeave(ByVal sender As Object, ByVal e As System.EventArgs) Handles fr_Zoom1.MouseLeave
        Me.LblInfo_Zoom1.Visible = False
    End Sub
    Private Sub fr_Zoom2_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles fr_Zoom2.MouseMove
        Me.LblInfo_Zoom2.Visible = True
    End Sub
    Private Sub fr_Zoom2_MouseLeave(ByVal sender As Object, ByVal e As System.EventArgs) Handles fr_Zoom2.MouseLeave
        Me.LblInfo_Zoom2.Visible = False
    End Sub

    Private Sub fr_Zoom3_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles fr_Zoom3.MouseMove
        Me.LblInfo_Zoom3.Visible = True
    End Sub
    Private Sub fr_Zoom3_MouseLeave(ByVal sender As Object, ByVal e As System.EventArgs) Handles fr_Zoom3.MouseLeave
        Me.LblInfo_Zoom3.Visible = False
    End Sub
    Private Sub fr_Zoom4_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles fr_Zoom4.MouseMove
        Me.LblInfo_Zoom4.Visible = True
    End Sub
    Private Sub fr_Zoom4_MouseLeave(ByVal sender As Object, ByVal e As System.EventArgs) Handles fr_Zoom4.MouseLeave
        Me.LblInfo_Zoom4.Visible = False
    End Sub

    Private Sub Bandera_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Bandera.MouseMove
        Me.lblInfo_bandera.Visible = True
    End Sub
    Private Sub Bandera_MouseLeave(ByVal sender As Object, ByVal e As System.EventArgs) Handles Bandera.MouseLeave
        Me.lblInfo_bandera.Visible = False
    End Sub

    Private Sub fr_Zoom2_Click(ByVal sender As Object, ByVal e As EventArgs) Handles fr_Zoom2.Click
        ' Moves the colour index on and repaints the whole form with the new scheme.
        objColorear.AumentarIndicecol()
        objColorear.ColorearFormulario(Me)
    End Sub

    Private Sub fr_Zoom3_Click(ByVal sender As Object, ByVal e As EventArgs) Handles fr_Zoom3.Click

    End Sub
    ''' <summary>
    ''' Reads only the first row of configuracion_migracion; with no row, or with any value other
    ''' than the three handled, both flags keep the False and empty values set just above.
    ''' </summary>
    Public Sub CargarDatosMigracion()
        tipo_regularizacion = ""
        REGULARIZAR_TICKET = False


        Dim registro As OleDb.OleDbDataReader
        registro = cn.ConsultaBD("SELECT * FROM configuracion_migracion")
        If registro.Read Then
            ' A null value turns regularisation on with no type, the same as an empty string.
            If IsDBNull(registro("regularizar_ticket")) Then
                REGULARIZAR_TICKET = True
                tipo_regularizacion = ""
            Else
                If registro("regularizar_ticket") = "" Then
                    REGULARIZAR_TICKET = True
                    tipo_regularizacion = ""
                End If
                ' "Instituto" and "Colegio" both take their type from the same
                ' instituto_regularizar_ticket column; for example "Colegio" with that column
                ' holding X gives True and X.
                If registro("regularizar_ticket") = "Instituto" Then
                    REGULARIZAR_TICKET = True
                    tipo_regularizacion = registro("instituto_regularizar_ticket")
                End If
                If registro("regularizar_ticket") = "Colegio" Then
                    REGULARIZAR_TICKET = True
                    tipo_regularizacion = registro("instituto_regularizar_ticket")
                End If

            End If
        End If
        registro.Close()
    End Sub


    Private Sub cmd_Salir_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmd_Salir.Click

        ' No DialogResult is set here, so a caller using ShowDialog sees Cancel, unlike the OK set
        ' by Guardar_Aceptar.
        Me.Close()

    End Sub
    Private Sub frm_DevolucionBono_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' The connection is rebuilt here, so every query from PantallaInicial onward uses this
        ' instance rather than the one made in the constructor.
        cn = New Utilidades.ConexionBD(gPathTemp)
        PantallaInicial()
    End Sub
    Sub PantallaInicial()

        ' Order matters: migration flags feed every later write, decimals must be known before
        ' prices are formatted, and facId comes only from CargarlineaVenta.
        CargarDatosMigracion()
        CargarDatosIniciales()
        ObtenerEmpleados()

        CargarlineaVenta()
        HabilitarIdiomas(Frame4)
        ' The HTML help button is placed exactly over the plain one, and the branch below shows
        ' only one of the two.
        Me.cmdAyudaHtml.Location = Me.cmd_Ayuda.Location
        If AYUDAHTML = ResourceStrings.ReadString(2852) Then
            Me.cmd_Ayuda.Visible = False
            Me.cmdAyudaHtml.Visible = True
        Else
            Me.cmd_Ayuda.Visible = True
            Me.cmdAyudaHtml.Visible = False

        End If


    End Sub

    Sub CargarDatosIniciales()

        Dim registro1 As OleDb.OleDbDataReader
        registro1 = cn.ConsultaBD("select decimales_presupuesto from configuracion")
        ' The column's hidden name reads as empty, which names no column: the decimals then keep their
        ' default, and the window goes on to load.
        If registro1.Read AndAlso ResourceStrings.ReadString(19094) <> "" Then
            NUM_DECIMALES = IIf(IsDBNull(registro1(ResourceStrings.ReadString(19094))), 2, registro1(ResourceStrings.ReadString(19094)))
        End If
        registro1.Close()

        Dim registro As OleDb.OleDbDataReader
        ' Finds the voucher id on lines of the invoice that the rectifying invoice
        ' Val(gNumFactura) corrects; Val gives 0 for text that is not a number, and only the first
        ' row is used.
        registro = cn.ConsultaBD("SELECT lin_fac_lineas_facturas.Id_Bono FROM ((lin_fac_lineas_facturas INNER JOIN facturas ON lin_fac_lineas_facturas.Id_factura = facturas.Id_factura) INNER JOIN facturas_rectificativas ON lin_fac_lineas_facturas.Id_factura = facturas_rectificativas.Id_factura_rectificada) WHERE (((facturas_rectificativas.Id_factura_rectificativa)=" & Val(gNumFactura) & ResourceStrings.ReadString(18594))
        If registro.Read Then
            Me.GTipoBonoID = registro("Id_Bono")
        End If
        registro.Close()


    End Sub

    Private Sub cmd_Ayuda_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmd_Ayuda.Click, cmdAyudaHtml.Click
        Dim cadena As String = ""
        If AYUDAHTML = ResourceStrings.ReadString(2852) Then
            cadena = "html"
        End If

        FormScaler.AbrirAyuda(cadena, System.Windows.Forms.Application.StartupPath & "\" & "help")
    End Sub

    Private Sub Bandera_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Bandera.Click
        Dim f_idioma As New ConfRegional.frm_Principal(gPathTemp, gPathImg, gNombreImgHelp, FormScaler, gPathIdioma)
        f_idioma.Show()
    End Sub

    Private Sub Button23_MouseMove(ByVal sender As Object, ByVal e As System.EventArgs)

        sender.FORECOLOR = objColorear.ObtenerColor_Foco

    End Sub
    Private Sub Button23_MouseLeave(ByVal sender As Object, ByVal e As System.EventArgs)

        sender.FORECOLOR = objColorear.ObtenercolorTextBox
    End Sub

    Private Sub cmdAceptar_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmdAceptar.Click
        frEmpleados.Location = frHijo.Location
        frEmpleados.Visible = True
    End Sub

    Private Sub CargarlineaVenta()

        ' REDQUERYS Listado de lineas de ventas
        Dim sql As String
        ' The table is the resource string 3265 when the sale type equals it, and 3284 for any
        ' other sale type.
        Dim tabla As String = ResourceStrings.ReadString(3265)
        If fTipoVenta <> ResourceStrings.ReadString(3265) Then tabla = ResourceStrings.ReadString(3284)

        ' The query is assembled from resource fragments with the chosen table inserted several
        ' times, a branch that again depends on the sale type, and the voucher number at the end.
        sql = ResourceStrings.ReadString(19301) & tabla & ResourceStrings.ReadString(20171) & tabla _
        & ResourceStrings.ReadString(20234) & tabla & ResourceStrings.ReadString(20261) & tabla _
        & ResourceStrings.ReadString(20459) _
        & IIf(fTipoVenta = ResourceStrings.ReadString(3265), ResourceStrings.ReadString(20805), ResourceStrings.ReadString(20852)) _
        & ResourceStrings.ReadString(20897) & tabla & ResourceStrings.ReadString(20904) _
        & ResourceStrings.ReadString(20921) & SesionId

        Dim consulta1 As OleDb.OleDbDataReader = cn.ConsultaBD(sql)

        ' Only the first row is used; with no row the labels keep their designer text, facId stays
        ' 0 and the title is not changed.
        If consulta1.Read() Then

            ' Tags keep the service and client ids while Text shows their names.
            Me.lblServicio.Tag = consulta1("servicioId")
            Me.lblServicio.Text = consulta1("Servicio")
            Me.lblNumSesiones.Text = consulta1("numeroSesiones")
            Me.lblCliente.Tag = consulta1("ClienteID")
            Me.lblCliente.Text = consulta1("nombre_Cliente")
            Me.lblSesionesUtil.Text = SesionesUtilizadas(SesionId)
            Me.lblPrecio.Text = FormatNumber(consulta1("precio1"), NUM_DECIMALES)
            Me.txtPrecio.Text = FormatNumber(consulta1("precio1"), NUM_DECIMALES)
            facId = consulta1("numfac")
            ' When the invoice still has debt the price is locked, the warning frame is shown, and
            ' cmdAceptar is made visible.
            If venta.FacturaTieneDeuda(cn, consulta1("numfac")) Then
                Me.frBonoDeuda.BackColor = objColorear.ObtenercolorNieto
                Me.frBonoDeuda.Visible = True
                Me.txtPrecio.ReadOnly = True
                Me.cmdAceptar.Visible = True
            End If

            ' The number is appended to whatever the title holds, so each call adds another " Nº "
            ' suffix.
            Me.lblTitulo.Text = Me.lblTitulo.Text & " Nº " & SesionId
            Me.lblTitulo.Tag = SesionId

        End If
        consulta1.Close()

    End Sub
    ''' <summary>
    ''' Counts presupuestos rows that carry this voucher number in num_sesion; the parameter shadows
    ''' the field of the same name, and no row gives 0.
    ''' </summary>
    Private Function SesionesUtilizadas(ByVal SesionId As Long) As Integer

        Dim sesiones_consumidas As Integer = 0

        Dim sql As String = "Select count(*) as consumidas from presupuestos where num_sesion=" & SesionId

        Dim consulta1 As OleDb.OleDbDataReader = cn.ConsultaBD(sql)

        If consulta1.Read Then
            sesiones_consumidas = consulta1("consumidas")

        End If
        consulta1.Close()

        Return sesiones_consumidas

    End Function
    Private Sub txtPrecio_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtPrecio.GotFocus
        ' Only txtPrecio is wired to this handler, so the name check below always matches it.
        TextBoxActual = sender
        TextBoxActual.BackColor = objColorear.ObtenerColor_Foco

        TextBoxActual.SelectAll()

        'PARA QUE SI ESTA EDITABLE EL PRECIO NO ENTRE AQUI NUNCA, SI ES DE SO DE MOSTRADOR Y LA FACTURA TIENE DEUDA
        If TextBoxActual.Name = "txtPrecio" Or TextBoxActual.Name = "txtCantSesiones" Then

            ' A read-only price means the invoice has debt, so the warning frame is highlighted
            ' and the timer starts flashing it instead of letting the user edit.
            If txtPrecio.ReadOnly = True Then
                Me.frBonoDeuda.BackColor = objColorear.ObtenerColor_Resalto
                Me.tmrResalto.Enabled = True
            End If
        End If

    End Sub

    Private Sub txtPrecio_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtPrecio.KeyPress
        Dim objTeclado As New Utilidades.Comprobaciones

        ' The typed character is replaced by whatever Comprobaciones returns for this box and the
        ' current decimal count.
        e.KeyChar = objTeclado.textoNumerico(e.KeyChar, sender, NUM_DECIMALES)
    End Sub

    Private Sub txtPrecio_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtPrecio.LostFocus
        Dim cod As TextBox
        cod = sender
        cod.BackColor = objColorear.ObtenercolorTextBox

    End Sub

    Private Sub Button1_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Button1.Click, Button2.Click, Button3.Click, Button4.Click, Button5.Click, Button6.Click, Button7.Click, Button8.Click, Button9.Click, Button10.Click, Button11.Click, Button12.Click
        ' All twelve keypad buttons pass themselves to EscribirTeclado.
        EscribirTeclado(sender)
    End Sub

    Private Sub ObtenerEmpleados()

        ' Counter starting at EMPLEADO_POS_INI and incremented once per employee row.
        Dim cont As Integer = EMPLEADO_POS_INI

        Dim listaImagenes As New List(Of Object)
        Dim consulta1 As OleDb.OleDbDataReader = cn.ConsultaBD("select * from empleados where activo=true order by nombre asc")

        While consulta1.Read()
            objPanel_Empleado = New PanelTactil.ObjetoPanel
            ' IsDBNull returns a Boolean, and VB treats False as 0, so this branch runs only when
            ' the logo is not null.
            If IsDBNull(consulta1("logo")) = 0 Then

                If consulta1("logo").ToString.Length > 0 Then
                    ' The image loads only when the name is non-empty and the file exists under
                    ' the Personal folder next to the executable; otherwise the button has no
                    ' picture.
                    If IO.File.Exists(Application.StartupPath & "\Personal\" & consulta1("logo")) Then
                        objPanel_Empleado.ImagenPictureBox = Image.FromFile(Application.StartupPath & "\Personal\" & consulta1("logo"))
                    End If
                End If
            End If


            If consulta1("color").ToString.Length > 0 Then
                ' The stored integer is read as an ARGB colour and then rebuilt with alpha 255, so
                ' a value whose top byte is 0 still shows as opaque.
                objPanel_Empleado.ColorBoton = Color.FromArgb(255, Color.FromArgb(consulta1("color")))
            Else
                Dim i As Integer = cont Mod 23
                objPanel_Empleado.ColorBoton = objColorear.ObtenercolorFondoBoton
            End If


            objPanel_Empleado.AlineacionTextoLabel = ContentAlignment.MiddleCenter
            objPanel_Empleado.ColorLetraLabel = Me.lblTitulo.ForeColor
            objPanel_Empleado.ModoTamañoImagenPictureBox = PictureBoxSizeMode.StretchImage

            objPanel_Empleado.FuenteTextoBoton = New Font("Arial", 14, FontStyle.Bold)
            ' Label text is the name and the NIF joined by " - ".
            objPanel_Empleado.TextoLabel = consulta1("Nombre") & " - " & consulta1("NIF")

            objPanel_Empleado.Anchor = AnchorStyles.Top Or AnchorStyles.Left
            ' The seven columns fill EmpleadoData in order, so Apellido receives the NIF,
            ' Descripcion the colour, Referencia the abbreviation and Ubicacion the pin.
            Dim empleado As New EmpleadoData(consulta1("EmpleadoID").ToString(), consulta1("Nombre").ToString(), consulta1("NIF").ToString(), consulta1("logo").ToString(), consulta1("color").ToString(), consulta1("Abreviatura").ToString(), consulta1("pin").ToString())
            objPanel_Empleado.Valor = empleado

            ' Each panel gets the click handler; objPanel_Empleado is reassigned each pass, so
            ' after the loop it refers only to the last panel built.
            AddHandler objPanel_Empleado.ClickBoton, AddressOf ClickBotonHandler

            listaImagenes.Add(objPanel_Empleado)
            cont = cont + 1

        End While
        consulta1.Close()

        ' The panel receives the whole list at once, in the query's name order.
        Me.panelEmpleados.MostrarLista(listaImagenes)

    End Sub
    ''' <summary>
    ''' Maps 1 to 4 onto the colours of the zoom buttons in reverse order, so 1 takes fr_Zoom4 and 4
    ''' takes fr_Zoom1; any other value returns the default, empty Color.
    ''' </summary>
    Private Function loQueTocaSegunColorEmpleado(ByVal colorConsulta As Object) As Color
        Dim colorResultado As Color

        Select Case colorConsulta
            Case 1
                colorResultado = fr_Zoom4.BackColor
            Case 2
                colorResultado = fr_Zoom3.BackColor
            Case 3
                colorResultado = fr_Zoom2.BackColor
            Case 4
                colorResultado = fr_Zoom1.BackColor
            Case Else
        End Select
        Return colorResultado

    End Function

    Private Sub ClickBotonHandler(ByVal sender As System.Object, ByVal e As PanelTactil.ObjetoPanel)
        ' The clicked panel arrives as e, and its Valor holds the EmpleadoData built in
        ' ObtenerEmpleados.
        Dim _empleado As EmpleadoData = e.Valor

        ' Codigo is a string turned into a Long by implicit conversion; the stored name becomes
        ' name and NIF, because Apellido holds the NIF.
        objPanel_Empleado_idEMPLEADO = _empleado.Codigo
        objPanel_Empleado_nombreEMPLEADO = _empleado.Nombre & " - " & _empleado.Apellido

        Guardar_Aceptar()

        frEmpleados.Visible = False

    End Sub

    Private Sub Guardar_Aceptar()

        ' One credit-note number from the sale object is shared by the detail line and the header,
        ' which both look up the voucher's invoice through facId.
        Dim numAbonoMedio As Long = venta.ObtenerNumAbono(cn)

        GuardarDetalleAbono(numAbonoMedio, facId)
        GuardarCabeceraAbono(numAbonoMedio, facId)
        ' The voucher is removed only after both inserts have been attempted; OK then tells a
        ' ShowDialog caller that the return was recorded.
        EliminarBono(SesionId)

        Me.DialogResult = System.Windows.Forms.DialogResult.OK
        Me.Close()

    End Sub
    Sub GuardarDetalleAbono(ByVal numAbono As Long, ByVal numfac As Long)
        Dim consulta As String = ""
        Dim sesiones_consumidas As Integer

        ' The label texts are converted to numbers implicitly: with 10 sessions and 3 used the
        ' value is 7.
        sesiones_consumidas = (Me.lblNumSesiones.Text - Me.lblSesionesUtil.Text)

        Dim registro As OleDb.OleDbDataReader
        ' Only the first line of the invoice is copied; if the invoice has no lines nothing is
        ' inserted.
        registro = cn.ConsultaBD("SELECT * FROM lin_fac_lineas_facturas WHERE id_factura=" & numfac)

        If registro.Read Then

            ' Each field is a resource fragment followed by its value and closed with the
            ' separator from resource 3012; Insert_BD_Local receives the whole string together
            ' with the migration flags.
            consulta = consulta & ResourceStrings.ReadString(22280) & registro("EmpleadoID") & ResourceStrings.ReadString(3012)
            consulta = consulta & ResourceStrings.ReadString(22295) & registro(ResourceStrings.ReadString(22314)) & ResourceStrings.ReadString(3012)
            consulta = consulta & ResourceStrings.ReadString(22331) & sesiones_consumidas & ResourceStrings.ReadString(3012)
            ' An empty price box is saved as 0; CDbl reads the text with the current culture, the
            ' same culture FormatNumber used to fill it.
            consulta = consulta & ResourceStrings.ReadString(22350) & CDbl(IIf(txtPrecio.Text.Length = 0, "0", txtPrecio.Text)) & ResourceStrings.ReadString(3012)
            consulta = consulta & ResourceStrings.ReadString(22365) & numAbono & ResourceStrings.ReadString(3012)
            consulta = consulta & ResourceStrings.ReadString(22386) & registro(ResourceStrings.ReadString(22407)) & ResourceStrings.ReadString(3012)
            consulta = consulta & ResourceStrings.ReadString(22426) & registro(ResourceStrings.ReadString(22451)) & ResourceStrings.ReadString(3012)
            consulta = consulta & ResourceStrings.ReadString(22474) & registro(ResourceStrings.ReadString(22493)) & ResourceStrings.ReadString(3012)
            consulta = consulta & ResourceStrings.ReadString(22510) & registro(ResourceStrings.ReadString(22537)) & ResourceStrings.ReadString(3012)
            consulta = consulta & ResourceStrings.ReadString(22562) & registro(ResourceStrings.ReadString(22587)) & ResourceStrings.ReadString(3012)
            consulta = consulta & ResourceStrings.ReadString(22610) & registro(ResourceStrings.ReadString(22641)) & ResourceStrings.ReadString(3012)
            consulta = consulta & ResourceStrings.ReadString(22670) & registro(ResourceStrings.ReadString(22693)) & ResourceStrings.ReadString(3012)
            consulta = consulta & ResourceStrings.ReadString(22714) & registro("numfac") & ResourceStrings.ReadString(3012)

            cn.Insert_BD_Local("lin_abono_facturas", consulta, tipo_regularizacion, REGULARIZAR_TICKET, "")
        End If
        registro.Close()

    End Sub
    Sub GuardarCabeceraAbono(ByVal numAbono As Long, ByVal numfac As Long)
        Dim consulta As String = ""
        Dim registro As OleDb.OleDbDataReader
        ' The header copies the first rectifying-invoice row that corrects this invoice; with
        ' none, no header is written.
        registro = cn.ConsultaBD("SELECT * FROM facturas_rectificativas WHERE Id_factura_rectificada=" & numfac)

        If registro.Read Then

            consulta = consulta & ResourceStrings.ReadString(22857) & numAbono & ResourceStrings.ReadString(3012)
            ' The credit note is dated with today's short date, whereas the sale day below comes
            ' from AsignarDiaVenta.
            consulta = consulta & ResourceStrings.ReadString(22872) & DateTime.Now.ToShortDateString & ResourceStrings.ReadString(3012)
            consulta = consulta & ResourceStrings.ReadString(22885) & registro(ResourceStrings.ReadString(22902)) & ResourceStrings.ReadString(3012)
            ' fObservaciones is only ever empty in this window, so this field is always blank.
            consulta = consulta & ResourceStrings.ReadString(22917) & fObservaciones & ResourceStrings.ReadString(3012)

            consulta = consulta & ResourceStrings.ReadString(22936) & CDbl(IIf(txtPrecio.Text.Length = 0, "0", txtPrecio.Text)) & ResourceStrings.ReadString(3012)

            consulta = consulta & ResourceStrings.ReadString(22949) & registro(ResourceStrings.ReadString(22960)) & ResourceStrings.ReadString(3012)
            consulta = consulta & ResourceStrings.ReadString(22386) & registro(ResourceStrings.ReadString(22407)) & ResourceStrings.ReadString(3012)
            consulta = consulta & ResourceStrings.ReadString(22969) & registro(ResourceStrings.ReadString(22980)) & ResourceStrings.ReadString(3012)
            consulta = consulta & ResourceStrings.ReadString(22989) & GTipoBonoID & ResourceStrings.ReadString(3012)
            consulta = consulta & ResourceStrings.ReadString(23022) & registro(ResourceStrings.ReadString(23047)) & ResourceStrings.ReadString(3012)
            ' Boolean columns are written as 1 or 0 rather than as True or False.
            consulta = consulta & ResourceStrings.ReadString(23070) & IIf(registro(ResourceStrings.ReadString(23085)) = True, 1, 0) & ResourceStrings.ReadString(3012)
            consulta = consulta & ResourceStrings.ReadString(23098) & registro(ResourceStrings.ReadString(22493)) & ResourceStrings.ReadString(3012)
            consulta = consulta & ResourceStrings.ReadString(23117) & registro(ResourceStrings.ReadString(23134)) & ResourceStrings.ReadString(3012)
            consulta = consulta & ResourceStrings.ReadString(23149) & registro(ResourceStrings.ReadString(23168)) & ResourceStrings.ReadString(3012)
            consulta = consulta & ResourceStrings.ReadString(23185) & registro(ResourceStrings.ReadString(23202)) & ResourceStrings.ReadString(3012)
            consulta = consulta & ResourceStrings.ReadString(23217) & IIf(registro(ResourceStrings.ReadString(23252)) = True, 1, 0) & ResourceStrings.ReadString(3012)

            consulta = consulta & ResourceStrings.ReadString(23285) & venta.AsignarDiaVenta(cn, gPathImg).ToShortDateString & ResourceStrings.ReadString(3012)

            consulta = consulta & ResourceStrings.ReadString(23308) & registro(ResourceStrings.ReadString(23327)) & ResourceStrings.ReadString(3012)
            consulta = consulta & ResourceStrings.ReadString(22714) & registro(ResourceStrings.ReadString(23344)) & ResourceStrings.ReadString(3012)

            cn.Insert_BD_Local("abono_facturas", consulta, tipo_regularizacion, REGULARIZAR_TICKET, "")
        End If
        registro.Close()

    End Sub

    ''' <summary>
    ''' The voucher number arrives as a string and Val turns it back into a number for the filter;
    ''' the row is first updated to estado -1 with the chosen employee id, and then deleted with the
    ''' same filter.
    ''' </summary>
    Sub EliminarBono(ByVal numBono As String)

        cn.Update_BD_Local("bono_medio", "estado='-1'", tipo_regularizacion, REGULARIZAR_TICKET, "id_bono_medio=" & Val(numBono), True, ResourceStrings.ReadString(21735), "", "", objPanel_Empleado_idEMPLEADO)

        cn.Delete_BD_Local("bono_medio", tipo_regularizacion, REGULARIZAR_TICKET, "id_bono_medio=" & Val(numBono))

    End Sub

    Private Sub Textbox_TextChanged(sender As Object, e As EventArgs) Handles txtPrecio.TextChanged

    End Sub

    Private Sub tmrResalto_Tick(sender As Object, e As EventArgs) Handles tmrResalto.Tick
        ' Each tick swaps the frame between the focus colour and the Nieto colour; any other
        ' colour, such as the highlight set on focus, is switched to the focus colour.
        If Me.frBonoDeuda.BackColor = objColorear.ObtenerColor_Foco Then Me.frBonoDeuda.BackColor = objColorear.ObtenercolorNieto Else Me.frBonoDeuda.BackColor = objColorear.ObtenerColor_Foco
    End Sub

    ''' <summary>
    ''' Read-only holder for one employee button; its values are fixed at construction and read back
    ''' in ClickBotonHandler through Codigo, Nombre and Apellido.
    ''' </summary>
    Private Class EmpleadoData
        Private _codigo As String
        Private _nombre As String
        Private _apellido As String
        Private _imagen As String
        Private _descripcion As String
        Private _referencia As String
        Private _ubicacion As String

        Public Sub New(ByVal pCodigo As String, ByVal pNombre As String, ByVal pApellido As String, ByVal pImagen As String, ByVal pDescripcion As String, ByVal pReferencia As String, ByVal pUbicacion As String)
            _codigo = pCodigo
            _nombre = pNombre
            _apellido = pApellido
            _imagen = pImagen
            _descripcion = pDescripcion
            _referencia = pReferencia
            _ubicacion = pUbicacion
        End Sub

        Public ReadOnly Property Codigo As String
            Get
                Return _codigo
            End Get
        End Property

        Public ReadOnly Property Nombre As String
            Get
                Return _nombre
            End Get
        End Property

        Public ReadOnly Property Apellido As String
            Get
                Return _apellido
            End Get
        End Property

        Public ReadOnly Property Imagen As String
            Get
                Return _imagen
            End Get
        End Property

        Public ReadOnly Property Descripcion As String
            Get
                Return _descripcion
            End Get
        End Property

        Public ReadOnly Property Referencia As String
            Get
                Return _referencia
            End Get
        End Property

        Public ReadOnly Property Ubicacion As String
            Get
                Return _ubicacion
            End Get
        End Property
    End Class
End Class
