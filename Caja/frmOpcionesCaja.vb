' Lets the user change till options and launch till actions from a window sized and placed over
' the caller's window. Load opens the database, creates the helper object and calls
' PantallaInicial, which copies the stored settings into the checkboxes, radio buttons and gift
' card slider. Each control handler writes its change to the database and to the matching shared
' setting straight away. Action buttons open sub-forms, and some of them close this window with OK
' after filling Accion plus one id property, which the caller reads once ShowDialog returns.
Imports System.Data.OleDb
Imports Utilidades
Imports App


Public Class frmOpcionesCaja
    Dim objColores As Colorear
    Private objUtilidades As Utilidades.Utilidades1
    Public Property esBoleta As Boolean = True
    ''' <summary>
    ''' Holds "CambioCliente", "ModificarVenta", "Devolucion" or "AbrirPresupuesto" when the form
    ''' closes with OK, and tells the caller which id property (ClienteMostrar, VentaModificar or
    ''' PresupuestoAbrir) was filled.
    ''' </summary>
    Public Property Accion As String = ""
    Public Property VentaModificar As Int64 = 0
    Public Property PresupuestoAbrir As Int64 = 0
    Public Property ClienteMostrar As Int64 = 0

    ''' <summary>
    ''' Customer passed in as emp, cast in the constructor; its code and full name seed the customer
    ''' change form.
    ''' </summary>
    Private cliente As SalesGlobals.EmployeeEntry

    Public Sub New(ByVal posicion As Point, ByVal tamaño As Size, ByVal emp As Object)

        ' objColores has to exist before lanzarPrincipal, because lanzarPrincipal calls
        ' ColorearFormulario on it right after building the controls.
        objColores = New Colorear(DbConnection, UserCode, UserName, System.Reflection.Assembly.GetExecutingAssembly.GetName.Name & "." & Me.GetType.ToString)
        ' Llamada necesaria para inicializar el diseñador de Windows Forms.
        lanzarPrincipal(tamaño, posicion)

        ' Translation runs after InitializeComponent has created the controls, and before the
        ' caption is copied from lblTitulo, so the window title comes out translated.
        TraducirPantalla()

        cliente = CType(emp, SalesGlobals.EmployeeEntry)
        Me.Text = lblTitulo.Text

    End Sub

    Private Sub TraducirPantalla()
        ' Forms are only translated when BranchCode differs from the default language resource;
        ' otherwise the designer texts are kept.
        If BranchCode <> My.Resources.idioma_defecto Then
            Languages = New Utilidades.Idiomas
            Languages.TraducirFormulario(DbConnection, Me)
        End If
    End Sub

    '************
    '* Formatos *
    '************

    Public Sub lanzarPrincipal(ByVal tamaño As Size, ByVal posicion As Point)
        Call InitializeComponent()
        objColores.ColorearFormulario(Me)

        ' Scales the form from its designer size to the caller's size, then moves it to the
        ' caller's position, so it covers the calling window.
        Resizer.CambiarTamaño(Me, Me.Width, Me.Height, tamaño.Width, tamaño.Height, True)

        Me.Top = posicion.Y

        Me.Left = posicion.X

    End Sub

    Private Sub cmd_Salir_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmd_Salir.Click
        ' Exit works in two steps: while the till configuration frame is open it only swaps back
        ' to Panel2, and a second press cancels and closes the form.
        If frConfigCaja.Visible Then
            frConfigCaja.Visible = False
            Panel2.Visible = True
        Else
            Me.DialogResult = Windows.Forms.DialogResult.Cancel
            Me.Close()
        End If

    End Sub

    ''' <summary>
    ''' llama a la ayuda de windows que esta creada para cada formulario
    ''' el nombre del help que coincide con el formulario y con un idioma (por defecto español)
    ''' </summary>
    Private Sub cmd_Ayuda_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmd_Ayuda.Click, cmdAyudaHtml.Click
        Dim sExtension As String = ""
        ' The help file name comes from the title with spaces removed and lower-cased, so a title
        ' "Opciones Caja" maps to Ayuda\opcionescaja.htm; the AjustesVenta role also passes the
        ' "_Comparativa" suffix.
        If UserRole = "AjustesVenta" Then
            sExtension = "_Comparativa"
        End If
        Resizer.AbrirAyuda(sExtension, Application.StartupPath & "\Ayuda\" & LCase(Replace(lblTitulo.Text, " ", "")) & ".htm")
    End Sub

    Private Sub cmdConfigCaja_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdConfigCaja.Click

        ' The configuration frame takes Panel2's place on screen, and cmd_Salir restores Panel2
        ' later.
        frConfigCaja.Location = Panel2.Location
        Panel2.Visible = False
        frConfigCaja.Visible = True

    End Sub

    '********************
    '* Formularios Idem *
    '********************


    Private Sub frmOpcionesCaja_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        ' Database and objUtilidades are created here and not in the constructor, and every change
        ' handler below relies on Database, so PantallaInicial must run after them.
        Database = New Utilidades.ConexionBD(DbConnection)
        objUtilidades = New Utilidades.Utilidades1(Database, UserCode, UserName, UserRole, Application.StartupPath)
        PantallaInicial()
    End Sub

    ''' <summary>
    ''' Setting Checked here raises the CheckedChanged handlers whenever a box changes state, so
    ''' loading also writes those same values back to the database and shared settings.
    ''' </summary>
    Public Sub PantallaInicial()
        ' The flag and session loaders fill the shared settings read below (TillType, HideTaxes,
        ' AllowDiscount, ShowPrices, ManualDate, IsLicensed, DefaultSeriesCode, SecondQuota).
        LoadCustomerFlags(Database)
        LoadSessionSettings(Database, ClientTag)
        If TillType = 1 Then
            chkTipoCaja.Checked = True
        Else
            chkTipoCaja.Checked = False
        End If
        If HideTaxes Then
            chkEmplUnico.Checked = True
        Else
            chkEmplUnico.Checked = False
        End If
        If AllowDiscount Then
            chkVariosEmp.Checked = True
        Else
            chkVariosEmp.Checked = False
        End If
        If ShowPrices Then
            chkDefecto.Checked = True
        Else
            chkDefecto.Checked = False
        End If
        If ManualDate Then
            chkCodBarras.Checked = True
        Else
            chkCodBarras.Checked = False
        End If
        If IsLicensed Then
            chkEspDinDep.Checked = True
        Else
            chkEspDinDep.Checked = False
        End If

        ' The name order is matched without regard to case; any other value selects position
        ' order. Checking either radio button calls guardarOrdenItems through
        ' optOrden_CheckedChanged.
        If UCase(DefaultSeriesCode) = "NOMBRE" Then
            optNombre.Checked = True
        Else
            optPosicion.Checked = True
        End If

        If UserRole.Contains("Presupuesto") Then
            cmdPresupuesto.Visible = True
        End If

        If objUtilidades.ObtenerTipoLic = tipoLicencia.Asesoria Then
            chkEspDinDep.Visible = True
        End If

        ' Slider steps are six days apart with step 1 meaning one day: 30 days gives 30/6+1 = 6,
        ' and 9 days gives 2.5, which CInt rounds to even, so 2. Zero or less means no limit and
        ' puts the slider at its maximum.
        If (SecondQuota > 0) Then
            slCadTarjetaRegalo.Value = CInt((SecondQuota / 6) + 1)
            lblDiasTarjetaRegalo.Text = SecondQuota & "  días"
        Else
            slCadTarjetaRegalo.Value = slCadTarjetaRegalo.Maximum
            lblDiasTarjetaRegalo.Text = "ilimitado"
        End If
    End Sub

    Private Sub chkDefecto_Checked(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkDefecto.CheckedChanged
        Dim sField As String = ""

        ' Each option checkbox handler below follows this pattern: it saves "Y" or "N" through
        ' Update_BD_Local, changing only the final numeric argument, and then mirrors the value
        ' into its shared setting.
        If chkDefecto.Checked = True Then
            sField = "Y"
            Database.Update_BD_Local("1", sField, Comment, False, "", False, "", "", "", 100)
            ShowPrices = True
        Else
            sField = "N"
            Database.Update_BD_Local("1", sField, Comment, False, "", False, "", "", "", 100)
            ShowPrices = False
        End If
    End Sub

    Private Sub chkDefecto_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles chkDefecto.MouseMove
        ' MouseMove handlers only put the option's help text into txtAyuda, so the text changes as
        ' the pointer moves across the options.
        Me.txtAyuda.Text = My.Resources.msg_AyDefecto
    End Sub

    Private Sub chkCodBarras_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkCodBarras.CheckedChanged
        Dim sField As String = ""

        If chkCodBarras.Checked = True Then
            sField = "Y"
            Database.Update_BD_Local("1", sField, Comment, False, "", False, "", "", "", 4714)
            ManualDate = True
        Else
            sField = "N"
            Database.Update_BD_Local("1", sField, Comment, False, "", False, "", "", "", 4714)
            ManualDate = False
        End If
    End Sub

    Private Sub chkCodBarras_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles chkCodBarras.MouseMove
        Me.txtAyuda.Text = My.Resources.msg_AyCodBarras
    End Sub

    Private Sub chkEspDinDep_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkEspDinDep.CheckedChanged
        Dim sField As String = ""

        If chkEspDinDep.Checked = True Then
            sField = "Y"
            Database.Update_BD_Local("1", sField, Comment, False, "", False, "", "", "", 4715)
            IsLicensed = True
        Else
            sField = "N"
            Database.Update_BD_Local("1", sField, Comment, False, "", False, "", "", "", 4715)
            IsLicensed = False
        End If
    End Sub

    Private Sub chkEspDinDep_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles chkEspDinDep.MouseMove
        Me.txtAyuda.Text = My.Resources.msg_AyEspecieDineroDepen
    End Sub

    Private Sub chkTipoCaja_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkTipoCaja.CheckedChanged
        Dim sField As String = ""

        If chkTipoCaja.Checked = True Then
            sField = "Y"
            Database.Update_BD_Local("1", sField, Comment, False, "", False, "", "", "", 3744)
            ' TillType is stored as 1 when checked and 2 when unchecked. PantallaInicial reads
            ' only 1 as checked.
            TillType = 1
        Else
            sField = "N"
            Database.Update_BD_Local("1", sField, Comment, False, "", False, "", "", "", 3744)
            TillType = 2
        End If
    End Sub

    Private Sub chkTipoCaja_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles chkTipoCaja.MouseMove
        Me.txtAyuda.Text = My.Resources.msg_AyTipoCaja
    End Sub

    Private Sub chkEmplUnico_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkEmplUnico.CheckedChanged
        Dim sField As String = ""

        If chkEmplUnico.Checked = True Then
            sField = "Y"
            Database.Update_BD_Local("1", sField, Comment, False, "", False, "", "", "", 4716)
            HideTaxes = True
            chkVariosEmp.Visible = True
        Else
            sField = "N"
            Database.Update_BD_Local("1", sField, Comment, False, "", False, "", "", "", 4716)
            ' Clearing this option forces chkVariosEmp to checked, which runs
            ' chkVariosEmp_CheckedChanged and saves AllowDiscount as True as well. In both
            ' branches chkVariosEmp stays visible.
            HideTaxes = False
            chkVariosEmp.Visible = True
            chkVariosEmp.Checked = True
        End If
    End Sub

    Private Sub chkEmplUnico_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles chkEmplUnico.MouseMove
        Me.txtAyuda.Text = My.Resources.msg_AyEmpleadoUnico
    End Sub

    Private Sub chkVariosEmp_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkVariosEmp.CheckedChanged
        Dim sField As String = ""

        If chkVariosEmp.Checked = True Then
            sField = "Y"
            Database.Update_BD_Local("1", sField, Comment, False, "", False, "", "", "", 4717)
            AllowDiscount = True
        Else
            sField = "N"
            Database.Update_BD_Local("1", sField, Comment, False, "", False, "", "", "", 4717)
            AllowDiscount = False
        End If
    End Sub

    Private Sub chkVariosEmp_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles chkVariosEmp.MouseMove
        Me.txtAyuda.Text = My.Resources.msg_AyVariosEmpCaja
    End Sub

    Private Sub optOrden_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles optPosicion.CheckedChanged, optNombre.CheckedChanged
        ' Both radio buttons share this handler, so one change can raise it twice: once for the
        ' button being cleared and once for the button being set. Each call saves whichever button
        ' is checked at that moment.
        If optNombre.Checked Then
            guardarOrdenItems("Nombre")
        Else
            guardarOrdenItems("Posicion")
        End If
    End Sub

    Public Sub guardarOrdenItems(ByVal orden As String)
        Dim Dr_Datos As OleDbDataReader
        Dim resultado As Integer

        ' Any row in CajaConfig is enough to choose UPDATE over INSERT, but the update only
        ' targets CodEmp 1. Single quotes in orden are doubled before they are built into the SQL.
        Dr_Datos = Database.ConsultaBD("Select * from CajaConfig")
        If Dr_Datos.Read Then
            resultado = Database.GrabacionBD("UPDATE CajaConfig SET OrdenItems='" & Replace(orden, "'", "''") & "' WHERE (CajaConfig.CodEmp =1);")
        Else
            Database.GrabacionBD("INSERT INTO CAJACONFIG (CodEmp,OrdenItems) VALUES (1,'" & Replace(orden, "'", "''") & "');")
        End If
        Dr_Datos.Close()

        ' The refresh notice appears only when the order really changes, and the comparison is
        ' case-sensitive. The OK/Cancel answer is ignored, and DefaultSeriesCode is updated either
        ' way.
        If DefaultSeriesCode <> orden Then
            MsgBox(My.Resources.msg_RefrescaCambioOrden, MsgBoxStyle.OkCancel, My.Resources.msg_aCaja)
        End If
        DefaultSeriesCode = orden
    End Sub

    Private Sub cmdCambioCliente_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdCambioCliente.Click
        ' The customer form opens only while the customer item limit allows it; otherwise a limit
        ' notice is shown and this form stays open.
        If objUtilidades.ComprobarLimiteItems("Clientes") = True Then
            Dim frmCliente As New Clientes.frmAltaClientesCaja(DbConnection, UserCode, UserName, Resizer, Me.Size, BranchCode, CLng(cliente.Code), cliente.Name & " " & cliente.Surname, Me.Location)
            Dim dr As DialogResult = frmCliente.ShowDialog()
            If dr = Windows.Forms.DialogResult.OK Then
                ' Valor from the customer form is passed to the caller through ClienteMostrar.
                ClienteMostrar = frmCliente.Valor
                Accion = "CambioCliente"
                DialogResult = Windows.Forms.DialogResult.OK
                Close()
            End If
        Else
            Dim frmAviso As New Avisos.frmAvisoLimite(DbConnection, UserCode, UserName, Resizer, BranchCode, "Clientes")
            Dim drAviso As DialogResult = frmAviso.ShowDialog()
        End If
    End Sub

    Private Sub cmdModificacion_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdModificacion.Click
        ' License type "0" shows the expired notice in place of the sale picker; cmdBorrar uses
        ' the same check.
        If objUtilidades.ObtenerTipoLic = "0" Then
            Dim frmCaducado As New Avisos.frmModCaducado(DbConnection, UserCode, UserName, Resizer, BranchCode)
            Dim drCaducado As DialogResult = frmCaducado.ShowDialog()
        Else
            Dim btn As Button = CType(sender, Button)
            Dim posicion As New Point(Me.Location)
            Dim tamaño As New Size(Me.Size)
            Dim frmVentas As New frmSeleccionVentasCerradas(posicion, tamaño, btn.Text)
            Dim dr As DialogResult = frmVentas.ShowDialog()
            If dr = Windows.Forms.DialogResult.OK Then
                ' esBoleta follows the type of the sale picked each time.
                esBoleta = frmVentas.tipoVenta <> "Factura"
                Dim idVenta As Long = 0
                ' DevolverVenta receives the picked sale and esBoleta, and VentaModificar then
                ' takes whatever idVenta holds after the call.
                Sale.DevolverVenta(Database, frmVentas.Valor, idVenta, esBoleta)
                Accion = "ModificarVenta"
                VentaModificar = idVenta
                DialogResult = Windows.Forms.DialogResult.OK
                Close()
            End If
        End If
    End Sub

    Private Sub cmdBorrar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdBorrar.Click
        If objUtilidades.ObtenerTipoLic = "0" Then
            Dim frmCaducado As New Avisos.frmModCaducado(DbConnection, UserCode, UserName, Resizer, BranchCode)
            Dim drCaducado As DialogResult = frmCaducado.ShowDialog()
        Else
            Dim btn As Button = CType(sender, Button)
            Dim posicion As New Point(Me.Location)
            Dim tamaño As New Size(Me.Size)
            ' The extra True argument sets the sale picker apart from the one opened by
            ' modification and return.
            Dim frmVentas As New frmSeleccionVentasCerradas(posicion, tamaño, btn.Text, True)
            Dim dr As DialogResult = frmVentas.ShowDialog()
            If dr = Windows.Forms.DialogResult.OK Then
                esBoleta = frmVentas.tipoVenta <> "Factura"
                ' Nothing is deleted unless the irreversible-process confirmation also returns OK.
                ' This form stays open afterwards, with Accion unchanged.
                Dim frmConfirmar As New frmProcesoIrreversible(posicion, tamaño)
                If frmConfirmar.ShowDialog() = Windows.Forms.DialogResult.OK Then
                    Dim idVenta As Long = 0
                    ' Deletion has two steps: DevolverVenta fills idVenta from the picked sale,
                    ' then BorrarVentaTemporal removes it under the current user, using the same
                    ' esBoleta.
                    Sale.DevolverVenta(Database, frmVentas.Valor, idVenta, esBoleta)
                    Sale.BorrarVentaTemporal(Database, idVenta, UserCode, esBoleta)
                End If
            End If
        End If
    End Sub

    ''' <summary>
    ''' Returns skip the license check and the DevolverVenta step: the picker's Valor goes straight
    ''' into VentaModificar.
    ''' </summary>
    Private Sub cmdDevolucion_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdDevolucion.Click
        Dim btn As Button = CType(sender, Button)
        Dim posicion As New Point(Me.Location)
        Dim tamaño As New Size(Me.Size)
        Dim frmVentas As New frmSeleccionVentasCerradas(posicion, tamaño, btn.Text)
        Dim dr As DialogResult = frmVentas.ShowDialog()
        If dr = Windows.Forms.DialogResult.OK Then
            Accion = "Devolucion"
            VentaModificar = frmVentas.Valor
            DialogResult = Windows.Forms.DialogResult.OK
            Close()
        End If
    End Sub

    Private Sub cmdCajaInicial_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdCajaInicial.Click
        ' The password form's Valor is passed to the opening cash form, which is shown modeless,
        ' so this form stays usable; cmdGastos works the same way.
        Dim frmClave As New frmPedirClave(Me.Location, Me.Size, True)
        Dim dr As DialogResult = frmClave.ShowDialog()
        If dr = Windows.Forms.DialogResult.OK Then
            Dim frmCaja As New frmCajaInicial(Me.Location, Me.Size, frmClave.Valor)
            frmCaja.Show()
        End If
    End Sub

    Private Sub cmdGastos_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdGastos.Click
        Dim frmClave As New frmPedirClave(Me.Location, Me.Size, True)
        Dim dr As DialogResult = frmClave.ShowDialog()
        If dr = Windows.Forms.DialogResult.OK Then
            Dim frmGasto As New frmGastos(Me.Location, Me.Size, frmClave.Valor)
            frmGasto.Show()
        End If
    End Sub

    Private Sub cmdObservaciones_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdObservaciones.Click
        Dim frmObservaciones As New frmObservacionesCaja(Me.Location, Me.Size)
        frmObservaciones.ShowDialog()
    End Sub

    Private Sub cmdPresupuesto_Click(sender As System.Object, e As System.EventArgs) Handles cmdPresupuesto.Click
        Dim btn As Button
        btn = CType(sender, Button)
        ' Valor from the quotes form is passed to the caller in PresupuestoAbrir when the dialog
        ' returns OK.
        Dim CliPresup As New frmPresupuestos(New Point(Me.Location), New Size(Me.Size))
        Dim dr As DialogResult = CliPresup.ShowDialog()
        If dr = Windows.Forms.DialogResult.OK Then
            Accion = "AbrirPresupuesto"
            PresupuestoAbrir = CliPresup.Valor
            DialogResult = Windows.Forms.DialogResult.OK
            Close()
        End If
    End Sub

    Private Sub slCadTarjetaRegalo_Scroll(sender As System.Object, e As System.EventArgs) Handles slCadTarjetaRegalo.Scroll
        ' Converts the slider position into days and keeps them in the label Tag, which
        ' grabarDiasCaducidadTarjetaRegalo reads: position 1 is 1 day, 114 is unlimited and stored
        ' as 0, and any other position p gives (p-1)*6, so 6 gives 30.
        If (slCadTarjetaRegalo.Value = 1) Then
            lblDiasTarjetaRegalo.Text = "1 día"
            lblDiasTarjetaRegalo.Tag = 1
        Else
            If (slCadTarjetaRegalo.Value = 114) Then
                lblDiasTarjetaRegalo.Text = "ilimitado"
                lblDiasTarjetaRegalo.Tag = 0
            Else
                lblDiasTarjetaRegalo.Text = ((slCadTarjetaRegalo.Value - 1) * 6) & "  días"
                lblDiasTarjetaRegalo.Tag = (slCadTarjetaRegalo.Value - 1) * 6
            End If
        End If
        ' Each scroll event saves at once, so dragging the slider writes once for every position
        ' passed.
        grabarDiasCaducidadTarjetaRegalo()
    End Sub

    ''' <summary>
    ''' Must run after the label Tag has been set by slCadTarjetaRegalo_Scroll, its only caller
    ''' here. The value updates the shared SecondQuota and the CadTarjetaRegalo column.
    ''' </summary>
    Public Sub grabarDiasCaducidadTarjetaRegalo()
        Dim dias As Integer = CInt(lblDiasTarjetaRegalo.Tag)
        SecondQuota = dias

        Dim Orden_SQL As String
        ' The UPDATE has no WHERE clause, so it sets CadTarjetaRegalo on every row of
        ' Configuracion.
        Orden_SQL = "UPDATE Configuracion"
        Orden_SQL = Orden_SQL & " SET CadTarjetaRegalo = " & dias & ";"

        Dim resultado As Integer = Database.GrabacionBD(Orden_SQL)

    End Sub

End Class
