' Shows the details of one voucher (bono) and, once an employee is picked on a touch panel,
' removes that voucher and its linked records. The constructor stores the sale type and voucher
' number and builds and scales the window. The Load event then fills the migration flags, the
' employee buttons and the voucher details, in that order. The Accept button only reveals the
' employee frame. Clicking an employee runs EliminarBono, which depends on state filled during
' loading: numFactura from CargarPanelIdiomas, and nombreCliente and tipoDeuda from
' CargarDatosMigracion. The form then closes with DialogResult.OK.
Imports BonoReferences
Imports PanelTactil
Imports Utilidades

Public Class frm_EliminacionBono
    ' *************************************************************************************************
    ' Pantalla que muestra la informacion relativa a un bono de la empresa seleccionado
    ' *************************************************************************************************
    Private miColor As Utilidades.Colorear
    ''' <summary>
    ''' Voucher number received in the constructor; it selects the voucher row, the used-sessions
    ''' count and the record that EliminarBono updates and deletes.
    ''' </summary>
    Private Ticket_ntickBono As Long
    ''' <summary>
    ''' Sale type from the constructor; compared against one resource string to choose which sale
    ''' table the detail query reads.
    ''' </summary>
    Private ntipoVenta As String
    ''' <summary>
    ''' Last known form width; the resize handlers pass it to FormScaler as the starting size of
    ''' each rescale.
    ''' </summary>
    Private anchoFormulario As Double
    Private altoFormulario As Double

    Private empleadoCodigoInterno As Integer = 0
    ' Tipo de la deuda: No protegido, o con algun articulo protegido '
    Private tipoDeuda As Boolean = False
    ' Texto del cliente: No protegido, o con algun articulo protegido '
    Private nombreCliente As String = ""
    ''' <summary>
    ''' Set from the ncantidad column of the first matching row in bonos; stays 0 when no row is
    ''' found.
    ''' </summary>
    Private cmpBonoUtilizado As Long = 0
    Private tablaUsada As String = ""
    Private regUsados As String = ""
    Friend WithEvents objPanel_Empleado As PanelTactil.ObjetoPanel
    Private codigoInterno As Long = 0
    Private nombreEmpleado As String = ""
    ''' <summary>
    ''' Invoice number of the voucher's sale, set only when CargarPanelIdiomas finds a row;
    ''' EliminarBono uses it as the nincidencia key, so without a row that key is 0.
    ''' </summary>
    Private numFactura As Long = 0
    Private cBBDD As ConexionBD = New ConexionBD(gCadenaConexion)
    Private Venta As New Caja.Venta(cBBDD)

    Public Sub New(ByVal ptipoVenta As String, ByVal pnumbono As Long)

        ' miColor must exist before lanzarPrincipal runs, because lanzarPrincipal calls
        ' ColorearFormulario on it.
        Me.miColor = New Utilidades.Colorear(gCadenaConexion, gcadenaConexionRemota, gIdentificador, System.Reflection.Assembly.GetExecutingAssembly.GetName().Name + ResourceStrings.ReadString(273) + Me.GetType.ToString)
        ' Inicializar la pantalla
        ' *****************************
        lanzarPrincipal()
        ' *****************************
        ' Asignar los parametros de entrada a globales de la pantalla
        Ticket_ntickBono = pnumbono
        ntipoVenta = ptipoVenta

    End Sub

    ''' <summary>
    ''' Builds the controls, applies the colour theme and scales the form once, then stores the
    ''' scaled size as the base for later resizes.
    ''' </summary>
    Sub lanzarPrincipal()
        ' Llamada necesaria para el Diseñador de Windows Forms.
        InitializeComponent()
        Me.miColor.ColorearFormulario(Me)
        ' anchoFormulario and altoFormulario first get the base size from FormScaler, the form is
        ' scaled from that size to its current one, and then they take the resulting size.
        FormScaler.ObtenerDimensiones(anchoFormulario, altoFormulario)
        FormScaler.CambiarTamaño(Me, Me.Width, Me.Height, anchoFormulario, altoFormulario, True)
        Me.anchoFormulario = Me.Width
        Me.altoFormulario = Me.Height
        ConfigurarVentana(Me)
    End Sub

    ''' <summary>
    ''' Records the size before a drag starts, so ResizeEnd knows the size to scale from.
    ''' </summary>
    Private Sub frm_EliminacionBono_ResizeBegin(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.ResizeBegin
        anchoFormulario = Me.Width
        altoFormulario = Me.Height
    End Sub

    ''' <summary>
    ''' The form is put back to its pre-drag size so FormScaler can resize it and its controls from
    ''' the old size to the dragged one. For example, dragging from 800x600 to 1000x750 sets the
    ''' form to 800x600, asks for scaling to 1000x750, and stores whatever size results.
    ''' </summary>
    Private Sub frm_EliminacionBono_ResizeEnd(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.ResizeEnd
        Dim anchoActual As Double = Me.Width
        Dim altoActual As Double = Me.Height
        Me.Width = CInt(anchoFormulario)
        Me.Height = CInt(altoFormulario)
        FormScaler.CambiarTamaño(Me, anchoFormulario, altoFormulario, anchoActual, altoActual, True)
        anchoFormulario = Me.Width
        altoFormulario = Me.Height
    End Sub

    ''' <summary>
    ''' Only a maximise is rescaled here; it uses the same restore-then-scale steps as ResizeEnd,
    ''' starting from the last stored size.
    ''' </summary>
    Private Sub frm_EliminacionBono_Resize(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Resize
        If Me.WindowState = FormWindowState.Maximized Then
            Dim anchoActual As Double = Me.Width
            Dim altoActual As Double = Me.Height
            Me.Width = CInt(anchoFormulario)
            Me.Height = CInt(altoFormulario)
            FormScaler.CambiarTamaño(Me, anchoFormulario, altoFormulario, anchoActual, altoActual, True)
            anchoFormulario = Me.Width
            altoFormulario = Me.Height
        End If
    End Sub

    Private Sub fr_Zoom1_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles fr_Zoom1.Click
        FormScaler.ReducirResolucion(Me)
    End Sub

    Private Sub fr_Zoom1_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles fr_Zoom1.MouseMove
        LblInfo_Zoom1.Visible = True
    End Sub

    Private Sub fr_Zoom1_MouseLeave(ByVal sender As Object, ByVal e As System.EventArgs) Handles fr_Zoom1.MouseLeave
        LblInfo_Zoom1.Visible = False
    End Sub

    Private Sub fr_Zoom2_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles fr_Zoom2.MouseMove
        LblInfo_Zoom2.Visible = True
    End Sub

    Private Sub fr_Zoom2_MouseLeave(ByVal sender As Object, ByVal e As System.EventArgs) Handles fr_Zoom2.MouseLeave
        LblInfo_Zoom2.Visible = False
    End Sub

    Private Sub fr_Zoom3_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles fr_Zoom3.MouseMove
        LblInfo_Zoom3.Visible = True
    End Sub

    Private Sub fr_Zoom3_MouseLeave(ByVal sender As Object, ByVal e As System.EventArgs) Handles fr_Zoom3.MouseLeave
        LblInfo_Zoom3.Visible = False
    End Sub

    Private Sub fr_Zoom4_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles fr_Zoom4.MouseMove
        LblInfo_Zoom4.Visible = True
    End Sub

    Private Sub fr_Zoom4_MouseLeave(ByVal sender As Object, ByVal e As System.EventArgs) Handles fr_Zoom4.MouseLeave
        LblInfo_Zoom4.Visible = False
    End Sub

    Private Sub Bandera_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Bandera.MouseMove
        lblInfo_bandera.Visible = True
    End Sub

    Private Sub Bandera_MouseLeave(ByVal sender As Object, ByVal e As System.EventArgs) Handles Bandera.MouseLeave
        lblInfo_bandera.Visible = False
    End Sub

    ''' <summary>
    ''' Moves to the next colour index and repaints the whole form with it.
    ''' </summary>
    Private Sub fr_Zoom2_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles fr_Zoom2.Click
        miColor.AumentarIndicecol()
        miColor.ColorearFormulario(Me)
    End Sub

    Private Sub fr_Zoom3_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles fr_Zoom3.Click
    End Sub

    ''' <summary>
    ''' Runs once: the timer disables itself, then shrinks Frame4 so it ends one pixel above
    ''' lbIdiomas.
    ''' </summary>
    Private Sub tmrIdiomas_Tick(ByVal sender As Object, ByVal e As System.EventArgs) Handles tmrIdiomas.Tick
        tmrIdiomas.Enabled = False
        Frame4.Height = lbIdiomas.Top - 1
    End Sub

    ''' <summary>
    ''' Both values are reset first so a repeated call keeps nothing from before. Only the first row
    ''' is read. A null or empty bono_text_interno leaves tipoDeuda False and the text empty. "X" or
    ''' "A" sets tipoDeuda True and copies bono_text. Any other value keeps the reset defaults.
    ''' </summary>
    Sub CargarDatosMigracion()
        nombreCliente = ""
        tipoDeuda = False
        ' Cargar el texto de cliente: Interno
        Dim dr As OleDb.OleDbDataReader = cBBDD.ConsultaBD(ResourceStrings.ReadString(2597))
        If dr.Read Then
            ' The DBNull check must come first, because the string comparisons below would fail on
            ' a DBNull value.
            If IsDBNull(dr.Item("bono_text_interno")) Then
                tipoDeuda = False
                nombreCliente = ""
            Else
                If dr.Item("bono_text_interno") = "" Then
                    tipoDeuda = False
                    nombreCliente = ""
                End If
                If dr.Item("bono_text_interno") = "X" Then
                    tipoDeuda = True
                    nombreCliente = dr.Item("bono_text")
                End If
                If dr.Item("bono_text_interno") = "A" Then
                    tipoDeuda = True
                    nombreCliente = dr.Item("bono_text")
                End If
            End If
        End If
        dr.Close()
    End Sub

    Private Sub cmd_Salir_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmd_Salir.Click
        Me.Close()
    End Sub

    ''' <summary>
    ''' A new connection replaces the one built by the field initializer, so every query issued
    ''' after Load goes through it. Venta still holds the earlier instance.
    ''' </summary>
    Private Sub frm_EliminacionBono_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load
        cBBDD = New ConexionBD(gCadenaConexion)
        PantallaInicial()
    End Sub

    ''' <summary>
    ''' CargarPanelIdiomas must run before any deletion, since it sets numFactura, which
    ''' EliminarBono relies on.
    ''' </summary>
    Sub PantallaInicial()
        CargarDatosMigracion()
        CargarDatosIniciales()          ' Precargar todos los datos de la seleccion
        CargarPanelEmpleados()
        CargarPanelIdiomas()
        AjustarResolucion(Frame4)
    End Sub

    Sub CargarDatosIniciales()

        Dim dr As OleDb.OleDbDataReader = cBBDD.ConsultaBD(ResourceStrings.ReadString(19027))
        If dr.Read Then
            ' Only the first row is read; a null code becomes 0, and the value stays 0 if no row
            ' is returned.
            empleadoCodigoInterno = IIf(IsDBNull(dr.Item("empleado_codigoInterno")), 0, dr.Item("empleado_codigoInterno"))
        End If
        dr.Close()

        dr = cBBDD.ConsultaBD("select * from bonos with(nolock) where Ticket_texto = " + gcomi + ResourceStrings.ReadString(18594))

        If dr.Read Then
            cmpBonoUtilizado = dr.Item("ncantidad")
        End If
        dr.Close()

    End Sub

    ''' <summary>
    ''' Shared by both help buttons. The help parameter stays empty unless the application type
    ''' matches the touch-screen resource value.
    ''' </summary>
    Private Sub cmd_Ayuda_Click(sender As System.Object, e As System.EventArgs) Handles cmd_Ayuda.Click, cmdAyudaHtml.Click
        Dim parametroAyuda As String = ""
        If gTipoAplicacion = ResourceStrings.ReadString(2852) Then
            parametroAyuda = "AyudaTactil"
        End If
        FormScaler.AbrirAyuda(parametroAyuda, Application.StartupPath + ResourceStrings.ReadString(19244))
    End Sub

    ''' <summary>
    ''' Opens the regional settings window without blocking this form, passing the shared connection
    ''' strings, scaler and global variables.
    ''' </summary>
    Private Sub imgConfRegional_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Bandera.Click
        Dim nueva_ventana As New ConfRegional.frm_Principal(gCadenaConexion, gcadenaConexionRemota, gIdentificador, FormScaler, VariablesGlobales_compartidas)
        nueva_ventana.Show()
    End Sub

    Private Sub Ativo_calcularTotalesGato(ByVal sender As Object, ByVal e As System.EventArgs)
        sender.BackColor = miColor.ObtenerColor_Foco
    End Sub

    Private Sub Desativo_calcularTotalesGato(ByVal sender As Object, ByVal e As System.EventArgs)
        sender.BackColor = miColor.ObtenercolorTextBox
    End Sub

    ''' <summary>
    ''' Accepting does not delete anything. It places the employee frame over frHijo, and the
    ''' deletion only runs after an employee is chosen there.
    ''' </summary>
    Private Sub cmdAceptar_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdAceptar.Click
        frEmpleados.Location = frHijo.Location
        frEmpleados.Visible = True
    End Sub

    ''' <summary>
    ''' Loads the voucher details, despite the method's name. The sale table defaults to one
    ''' resource value and switches to the other for any different sale type. The query is built by
    ''' concatenation and ends with the voucher number.
    ''' </summary>
    Sub CargarPanelIdiomas()
        Dim tablaVenta As String = ResourceStrings.ReadString(3265)
        If ntipoVenta <> ResourceStrings.ReadString(3265) Then
            tablaVenta = ResourceStrings.ReadString(3284)
        End If

        Dim sql As String = ResourceStrings.ReadString(19301) & tablaVenta & ResourceStrings.ReadString(20171) & tablaVenta & ResourceStrings.ReadString(20234) & tablaVenta & ResourceStrings.ReadString(20261) & tablaVenta & ResourceStrings.ReadString(20459) & IIf(ntipoVenta = ResourceStrings.ReadString(3265), ResourceStrings.ReadString(20805), ResourceStrings.ReadString(20852)) & ResourceStrings.ReadString(20897) & tablaVenta & ResourceStrings.ReadString(20904) & ResourceStrings.ReadString(20921) & Ticket_ntickBono

        Dim dr As OleDb.OleDbDataReader = cBBDD.ConsultaBD(sql)
        ' Only the first row is used; if none is returned, the labels keep their designer text and
        ' numFactura stays 0.
        If dr.Read Then
            lblServicio.Tag = dr.Item(ResourceStrings.ReadString(20956))
            lblServicio.Text = dr.Item(ResourceStrings.ReadString(20979))
            lblNumSesiones.Text = dr.Item(ResourceStrings.ReadString(21002))
            lblCliente.Tag = dr.Item(ResourceStrings.ReadString(1241))
            lblCliente.Text = dr.Item(ResourceStrings.ReadString(21027))
            lblSesionesUtil.Text = ObtenerSesionesUtilizadas(Ticket_ntickBono)
            numFactura = dr.Item(ResourceStrings.ReadString(21048))
            ' When the voucher's invoice still has debt, the warning frame is coloured and shown
            ' and Accept is hidden, so the voucher cannot be removed from this screen.
            If Venta.FacturaTieneDeuda(cBBDD, dr.Item(ResourceStrings.ReadString(21048))) Then
                frBonoDeuda.BackColor = miColor.ObtenercolorNieto
                frBonoDeuda.Visible = True
                cmdAceptar.Visible = False
            End If
            ' Appends a separator and the voucher number to the existing title, and also keeps the
            ' number in the label's Tag.
            lblTitulo.Text = lblTitulo.Text & ResourceStrings.ReadString(21071) & CStr(Ticket_ntickBono)
            lblTitulo.Tag = Ticket_ntickBono
        End If
        dr.Close()
    End Sub

    ''' <summary>
    ''' Returns the count from the first row of the used-sessions query, or 0 when no row comes
    ''' back.
    ''' </summary>
    Private Function ObtenerSesionesUtilizadas(ByVal numBono As Long) As Integer
        Dim sesiones As Integer = 0
        Dim sql As String = ResourceStrings.ReadString(21076) + CStr(numBono)
        Dim dr As OleDb.OleDbDataReader = cBBDD.ConsultaBD(sql)
        If dr.Read Then
            sesiones = dr.Item(ResourceStrings.ReadString(21201))
        End If
        dr.Close()
        Return sesiones
    End Function

    ''' <summary>
    ''' Builds one touch button per employee row and hands the whole list to panelEmpleados. The
    ''' field objPanel_Empleado is reassigned on every row, so after the loop it refers to the last
    ''' button.
    ''' </summary>
    Sub CargarPanelEmpleados()
        Dim numEmp As New List(Of Object)

        Dim dr As OleDb.OleDbDataReader = cBBDD.ConsultaBD(ResourceStrings.ReadString(21216))
        While dr.Read

            objPanel_Empleado = New ObjetoPanel
            ' A picture is loaded only when the image column is non-null and non-empty and the
            ' file exists under the application folder; otherwise the button has no image.
            If IsDBNull(dr.Item(ResourceStrings.ReadString(3241))) = False Then
                If dr.Item(ResourceStrings.ReadString(3241)).ToString().Length > 0 Then
                    If IO.File.Exists(Application.StartupPath & ResourceStrings.ReadString(21464) & dr.Item(ResourceStrings.ReadString(3241))) Then
                        objPanel_Empleado.ImagenPictureBox = Image.FromFile(Application.StartupPath & ResourceStrings.ReadString(21464) & dr.Item(ResourceStrings.ReadString(3241)))
                    End If
                End If
            End If

            Dim objetoEmpleado_Tactil As EmployeeData
            ' A DBNull colour turns into an empty string here and falls back to the theme colour.
            ' A stored integer is forced to full opacity: 16711680 has alpha 0, and with alpha set
            ' to 255 it becomes opaque red.
            If dr.Item(ResourceStrings.ReadString(3230)).ToString().Length > 0 Then
                objPanel_Empleado.ColorBoton = Color.FromArgb(255, Color.FromArgb(CInt(dr.Item(ResourceStrings.ReadString(3230)))))
            Else
                objPanel_Empleado.ColorBoton = miColor.ObtenercolorFondoBoton
            End If
            objPanel_Empleado.AlineacionTextoLabel = ContentAlignment.BottomCenter
            objPanel_Empleado.ColorLetraLabel = lblTitulo.ForeColor
            objPanel_Empleado.ModoTamañoImagenPictureBox = PictureBoxSizeMode.StretchImage
            objPanel_Empleado.FuenteTextoBoton = New Font(ResourceStrings.ReadString(168), 10, FontStyle.Regular)
            objPanel_Empleado.TextoLabel = dr.Item(ResourceStrings.ReadString(1825)) & ResourceStrings.ReadString(2979) & dr.Item(ResourceStrings.ReadString(3870))
            objPanel_Empleado.Anchor = AnchorStyles.Left

            ' The employee's column values are stored as text in the button's Valor, so the click
            ' handler can read them back without another query.
            objetoEmpleado_Tactil = New EmployeeData(dr.Item(ResourceStrings.ReadString(1812)).ToString(), dr.Item(ResourceStrings.ReadString(1825)).ToString(), dr.Item(ResourceStrings.ReadString(3870)).ToString(), dr.Item(ResourceStrings.ReadString(3241)).ToString(), dr.Item(ResourceStrings.ReadString(3254)).ToString(), dr.Item(ResourceStrings.ReadString(1785)).ToString(), dr.Item(ResourceStrings.ReadString(21479)).ToString())

            objPanel_Empleado.Valor = objetoEmpleado_Tactil
            AddHandler objPanel_Empleado.ClickBoton, AddressOf BotonEmpleadoTactil_ClickBoton
            numEmp.Add(objPanel_Empleado)
        End While
        dr.Close()

        panelEmpleados.MostrarLista(numEmp)

    End Sub

    ''' <summary>
    ''' Maps each global line constant to the background colour of one zoom frame.
    ''' </summary>
    Function asignarColorFoco(ByVal Foco As Object) As Color
        Select Case Foco
            Case gLinea_Idioma
                Return Me.fr_Zoom4.BackColor
            Case gLinea_Impresoras
                Return Me.fr_Zoom3.BackColor
            Case gLinea_Escaner
                Return Me.fr_Zoom2.BackColor
            Case gLinea_Comandero
                Return Me.fr_Zoom1.BackColor
            Case Else

        End Select
    End Function

    ''' <summary>
    ''' Valor holds the EmployeeData stored when the panel was built. Assigning its text Id to the
    ''' Long codigoInterno converts implicitly, which throws InvalidCastException if the Id is not
    ''' numeric.
    ''' </summary>
    Sub BotonEmpleadoTactil_ClickBoton(ByVal sender As Object, ByVal objPanel_Tactil As ObjetoPanel)
        Dim objetoEmpleado_Tactil As EmployeeData = objPanel_Tactil.Valor

        codigoInterno = objetoEmpleado_Tactil.Id
        nombreEmpleado = objetoEmpleado_Tactil.Nombre & ResourceStrings.ReadString(2979) & objetoEmpleado_Tactil.Apellidos
        EligioCliente()
        frEmpleados.Visible = False

    End Sub

    ''' <summary>
    ''' Deletion runs first; DialogResult.OK is then set so the caller can tell that the voucher was
    ''' removed and not cancelled.
    ''' </summary>
    Private Sub EligioCliente()

        EliminarBono(Ticket_ntickBono)
        DialogResult = Windows.Forms.DialogResult.OK
        Me.Close()
    End Sub

    ''' <summary>
    ''' The Long voucher number becomes a string here and is appended to the record condition. The
    ''' two direct deletes use numFactura, not the voucher number.
    ''' </summary>
    Sub EliminarBono(ByVal numBono As String)
        Dim crr As Integer
        ' ******
        crr = cBBDD.GrabacionBD("Delete from bonos_conexiones where nincidencia = " + CStr(numFactura))
        crr = cBBDD.GrabacionBD("Delete from BI_articulos_incidentes where nincidencia = " + CStr(numFactura))

        ' The local update and delete receive nombreCliente and tipoDeuda from
        ' CargarDatosMigracion, along with codigoInterno of the employee who was picked.
        cBBDD.Update_BD_Local("BI_reparaciones", ResourceStrings.ReadString(21697), nombreCliente, tipoDeuda, _
                                ResourceStrings.ReadString(21718) + numBono, False, ResourceStrings.ReadString(21735), "", _
                              "", codigoInterno)

        cBBDD.Delete_BD_Local("BI_reparaciones", nombreCliente, tipoDeuda, ResourceStrings.ReadString(21718) + numBono)
    End Sub

    ''' <summary>
    ''' Each tick swaps the debt frame between the focus colour and its base colour, which makes the
    ''' warning blink while the timer runs.
    ''' </summary>
    Private Sub tmrResalto_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tmrResalto.Tick

        If frBonoDeuda.BackColor = miColor.ObtenerColor_Foco Then
            frBonoDeuda.BackColor = miColor.ObtenercolorNieto
        Else
            frBonoDeuda.BackColor = miColor.ObtenerColor_Foco
        End If
    End Sub

    ''' <summary>
    ''' Read-only holder for one employee row's text values. It is attached to each touch button
    ''' through Valor.
    ''' </summary>
    Private Class EmployeeData
        Private _id As String
        Private _nombre As String
        Private _apellidos As String
        Private _imagen As String
        Private _color As String
        Private _grupo As String
        Private _tipo As String

        Public Sub New(ByVal pId As String, ByVal pNombre As String, ByVal pApellidos As String, ByVal pImagen As String, ByVal pColor As String, ByVal pGrupo As String, ByVal pTipo As String)
            _id = pId
            _nombre = pNombre
            _apellidos = pApellidos
            _imagen = pImagen
            _color = pColor
            _grupo = pGrupo
            _tipo = pTipo
        End Sub

        Public ReadOnly Property Id As String
            Get
                Return _id
            End Get
        End Property

        Public ReadOnly Property Nombre As String
            Get
                Return _nombre
            End Get
        End Property

        Public ReadOnly Property Apellidos As String
            Get
                Return _apellidos
            End Get
        End Property

        Public ReadOnly Property Imagen As String
            Get
                Return _imagen
            End Get
        End Property

        Public ReadOnly Property Color As String
            Get
                Return _color
            End Get
        End Property

        Public ReadOnly Property Grupo As String
            Get
                Return _grupo
            End Get
        End Property

        Public ReadOnly Property Tipo As String
            Get
                Return _tipo
            End Get
        End Property
    End Class

End Class
