' Runs the cash-register form's employee selection, its customer notes and consumption panels, and
' the sale of a tapped item. Employee pickers are frmEmpleados dialogs placed over the touch-item
' area of ChildPanel. The chosen EmployeeEntry goes through _CambioEmpleado and is later read back
' from lbl_Empleado.Tag when a note is saved or a sale is opened. When the form is first shown,
' either an expiry notice closes it or the employee picker runs, and cancelling that picker also
' closes the form. While frModificandoCerrada is visible, the note, consumption and employee
' buttons just show a message and return.
Imports PanelTactil.ItemTactil
Imports Utilidades.Utilidades1
Imports App

Partial Public Class frm_Caja
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Each click switches between two states: the first lays the text box over the notes grid for
    ''' typing, and the second saves the typed note for the current customer and employee, then
    ''' refreshes the grid.
    ''' </summary>
    Private Sub OnNewNoteClick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdNuevaObservacion.Click
        If frModificandoCerrada.Visible Then
            MsgBox("", vbInformation, "")
            Exit Sub
        End If
        If txtObservaciones.Visible = False Then
            cmdNuevaObservacion.Text = "GUARDAR"
            ' The text box takes the grid's exact bounds, so it appears in the grid's place while
            ' the grid is hidden.
            txtObservaciones.Top = lb_Observaciones.Top
            txtObservaciones.Left = lb_Observaciones.Left
            txtObservaciones.Width = lb_Observaciones.Width
            txtObservaciones.Height = lb_Observaciones.Height
            lb_Observaciones.Visible = False
            txtObservaciones.Visible = True
            txtObservaciones.Text = ""
            txtObservaciones.Focus()
        Else
            ' The button label returns from "GUARDAR" to the customer caption, which marks the end
            ' of editing.
            cmdNuevaObservacion.Text = "OBS DE: " & txtnomCliente.Text

            ' The cast needs lbl_Empleado.Tag to hold the EmployeeEntry set when an employee was
            ' chosen.
            Dim empleado As SalesGlobals.EmployeeEntry = CType(lbl_Empleado.Tag, SalesGlobals.EmployeeEntry)
            ' The customer key is passed here as a string and on the next line as a Long, so
            ' txtnomCliente.Tag must hold a numeric value for both to work.
            SalesGlobals.InsertDetailRows(SalesGlobals.Database, empleado.Code, txtObservaciones.Text, CStr(txtnomCliente.Tag), Now)
            SalesGlobals.FillAgendaGrid(SalesGlobals.DbConnection, CLng(txtnomCliente.Tag), lb_Observaciones, _currentCode)
            lb_Observaciones.Visible = True
            txtObservaciones.Visible = False
        End If
    End Sub

    ''' <summary>
    ''' Replaces the notes view with the consumption grid and hides both note buttons. Enabling
    ''' tmrHistorialConsumo hands any further work to that timer's Tick handler.
    ''' </summary>
    Private Sub OnShowConsumptionClick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmd_Consumo.Click
        If frModificandoCerrada.Visible Then
            MsgBox("", MsgBoxStyle.OkOnly + MsgBoxStyle.Information, "")
            Exit Sub
        End If
        gridConsumo.Visible = True
        gridConsumo.ClearSelection()
        lb_Observaciones.Visible = False
        cmdModificarObservacion.Visible = False
        cmdNuevaObservacion.Visible = False
        tmrHistorialConsumo.Enabled = True
    End Sub

    ''' <summary>
    ''' Reverses the consumption view. The consumption timer is not turned off here.
    ''' </summary>
    Private Sub OnShowNotesClick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmd_Observaciones.Click
        If frModificandoCerrada.Visible Then
            MsgBox("", vbInformation, "")
            Exit Sub
        End If
        gridConsumo.Visible = False
        lb_Observaciones.Visible = True
        lb_Observaciones.ClearSelection()
        cmdModificarObservacion.Visible = True
        cmdNuevaObservacion.Visible = True
    End Sub

    ''' <summary>
    ''' Multi-employee selection is forced when IngDinDeposito is True. Only the first entry of
    ''' selector.Valor is applied.
    ''' </summary>
    Private Sub SelectEmployee(ByVal IngDinDeposito As Boolean)
        Dim posicion As New Point(ChildPanel.Left + fr_ItemsTactil.Left, ChildPanel.Top + fr_ItemsTactil.Top)
        ' The height fills the rest of ChildPanel and does not subtract _alturavisor, unlike the
        ' other pickers.
        Dim tamaño As New Size(fr_ItemsTactil.Width, ChildPanel.Height - fr_ItemsTactil.Top)
        Dim ventasMultiEmpleado As Boolean = SalesGlobals.AllowDiscount
        If IngDinDeposito Then
            ventasMultiEmpleado = True
        End If
        Dim selector As New frmEmpleados(posicion, tamaño, ventasMultiEmpleado)
        Dim resultado As DialogResult = selector.ShowDialog
        If resultado = System.Windows.Forms.DialogResult.OK Then
            If IngDinDeposito Then
                Dim empleado As SalesGlobals.EmployeeEntry = CType(selector.Valor(0), SalesGlobals.EmployeeEntry)
                _CambioEmpleado(empleado)
                ChildPanel.Visible = True
            End If
        End If
        selector.Dispose()
    End Sub

    ''' <summary>
    ''' Returns whatever entries the picker chose, or an empty list if the dialog did not return OK.
    ''' Callers test Count to detect a cancel.
    ''' </summary>
    Public Function ObtenerEmpleadoVenta(Optional ByVal IngDinDeposito As Boolean = False) As List(Of Object)
        Dim posicion As New Point(ChildPanel.Left + fr_ItemsTactil.Left, ChildPanel.Top + fr_ItemsTactil.Top)
        Dim tamaño As New Size(fr_ItemsTactil.Width, ChildPanel.Height - fr_ItemsTactil.Top - _alturavisor)
        Dim empleados As New List(Of Object)
        Dim ventasMultiEmpleado As Boolean = SalesGlobals.AllowDiscount
        ' An empty current section forces multi-employee selection, just as IngDinDeposito does.
        If SalesGlobals.CurrentSection = "" Or IngDinDeposito Then
            ventasMultiEmpleado = True
        End If
        Dim selector As New frmEmpleados(posicion, tamaño, ventasMultiEmpleado)

        Dim resultado As DialogResult = selector.ShowDialog
        If resultado = System.Windows.Forms.DialogResult.OK Then
            empleados = selector.Valor
        End If

        Return empleados
    End Function

    Private Sub OnSelectEmployeeClick(ByVal sender As Object, ByVal e As EventArgs) Handles cmd_CambioEmpleado.Click
        If frModificandoCerrada.Visible Then
            MsgBox("", vbInformation, "")
            Exit Sub
        End If
        SelectEmployee(True)
    End Sub

    ''' <summary>
    ''' This handles Shown rather than Load, so the checks run after the form is first displayed.
    ''' </summary>
    Private Sub OnFormLoad(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Shown
        If ComprobarFechaInstalacion() Then
            Dim fRestoAbierto As New Avisos.frmModCaducado(SalesGlobals.DbConnection, SalesGlobals.UserCode, SalesGlobals.UserName, SalesGlobals.Resizer, SalesGlobals.BranchCode)
            Dim dr As DialogResult = fRestoAbierto.ShowDialog
            ' The form closes after the notice whatever result the dialog returned.
            Me.Close()
        Else
            ShowEmployeePicker()
        End If

    End Sub

    ''' <summary>
    ''' The first employee picker on opening. ChildPanel stays visible while the dialog is open and
    ''' is hidden once an employee is chosen.
    ''' </summary>
    Private Sub ShowEmployeePicker()
        Dim posicion As New Point(ChildPanel.Left + fr_ItemsTactil.Left, ChildPanel.Top + fr_ItemsTactil.Top)
        Dim tamaño As New Size(fr_ItemsTactil.Width, ChildPanel.Height - fr_ItemsTactil.Top - _alturavisor)
        Dim selector As New frmEmpleados(posicion, tamaño)
        ChildPanel.Visible = True
        Dim resultado As DialogResult = selector.ShowDialog
        If resultado = System.Windows.Forms.DialogResult.OK Then
            Dim empleado As SalesGlobals.EmployeeEntry = CType(selector.Valor(0), SalesGlobals.EmployeeEntry)
            _CambioEmpleado(empleado)
            ChildPanel.Visible = False
        Else
            ' Cancelling closes the form, but the focus and dispose lines below still run first.
            Me.Close()
        End If
        txtnomCliente.Focus()
        selector.Dispose()
    End Sub

    Public Sub Venta(ByVal valor As Object)
        fr_UltimaVenta.Visible = True
        Dim hayempleado As Boolean = True
        ' unidades is 1, or -1 when a minimum amount is set. VentaItem receives it as its sign.
        If SalesGlobals.MinimumAmount > 0 Then
            If SalesGlobals.Sale.TieneEsteItemEnVentaCerrada(SalesGlobals.Database, SalesGlobals.MinimumAmount, valor, SalesGlobals.CurrentSection) Then
                hayempleado = True
                MsgBox("Seleccione el empleado que desee.", vbInformation, ObjectHolder.StoredObject)
            End If
        End If

        If hayempleado Then
            Dim empleadosVenta As List(Of Object) = CType(ResolveSaleEmployees(valor), List(Of Object))
            ' An empty list means the employee picker was cancelled, so no item is sold.
            If empleadosVenta.Count > 0 Then

                ' With DefaultRate 0 and prices shown, a sale needs a customer. A Tag of 0 means
                ' none is loaded yet, so the customer search opens.
                If SalesGlobals.DefaultRate = 0 And (SalesGlobals.ShowPrices = True And txtnomCliente.Tag = 0) Then
                    hayempleado = PickCustomer()
                End If
                If SalesGlobals.DefaultRate = 0 Then
                    If _utilities.ComprobarLimiteItems("", dtpFechaVenta.Value) = True Then
                        hayempleado = True
                    Else
                        hayempleado = False
                        Dim fAviso As New Avisos.frmAvisoLimite(SalesGlobals.DbConnection, SalesGlobals.UserCode, SalesGlobals.UserName, SalesGlobals.Resizer, SalesGlobals.BranchCode, "")
                        Dim drAviso As DialogResult = fAviso.ShowDialog
                    End If
                End If
                If hayempleado Then
                    Dim tipoItem As String = SalesGlobals.CurrentSection

                    If ShowBonusConsumption(valor) Then
                        Select Case SalesGlobals.CurrentSection
                            Case ""
                                tipoItem = ""
                            Case ""
                                tipoItem = ""
                        End Select
                    End If
                    If (tipoItem = "" Or tipoItem = "") And txtnomCliente.Tag = 0 Then
                        hayempleado = PickCustomer()
                    End If
                    If hayempleado Then
                        ' Example: with MinimumAmount 5, unidades becomes -1. With MinimumAmount
                        ' 0, it stays 1.
                        Dim unidades As Integer = 1
                        If SalesGlobals.MinimumAmount > 0 Then
                            unidades = -unidades
                        End If
                        If SalesGlobals.DefaultRate = 0 Then
                            Dim empleado As SalesGlobals.EmployeeEntry = CType(lbl_Empleado.Tag, SalesGlobals.EmployeeEntry)
                            ' With DefaultRate 0, a sale is opened under the current customer and
                            ' employee before each item is recorded.
                            SalesGlobals.Sale.AbrirNuevaVenta(SalesGlobals.Database, CLng(txtnomCliente.Tag), lbl_Empleado.Text, empleado.Code)
                        End If

                        SalesGlobals.Sale.VentaItem(SalesGlobals.Database, valor, empleadosVenta, unidades, grid_Detalles, CajaText_Pago, tipoItem)

                        If SalesGlobals.ViewerEnabled Then
                            ' The cast needs valor to be a ProductLine whenever the viewer is
                            ' enabled.
                            Dim producto As SalesGlobals.ProductLine = CType(valor, SalesGlobals.ProductLine)
                            SalesGlobals.Viewer.MostrarTexto(SalesGlobals.ViewerTitle, producto.Name, FormatNumber(producto.Weight, SalesGlobals.TaxPercent))
                        End If
                        frDindep.Visible = True
                    End If

                End If
            End If
        End If
        txtnomCliente.Focus()
    End Sub

    ''' <summary>
    ''' Returns True once a customer has been loaded. The search result is read as
    ''' "code:description". For example, "42:Text" gives code "42" and loads customer 42. A result
    ''' with no colon makes the index 1 lookup fail.
    ''' </summary>
    Private Function PickCustomer() As Boolean
        Dim cancelado As Boolean = False
        Dim buscador As New Buscar.Clientes

        Dim respuesta As String = buscador.Buscar(SalesGlobals.DbConnection)

        ' Cancellation is detected only by an exact match with this text.
        If respuesta = "Cancelado por el Usuario." Then
            cancelado = True
        Else
            Dim codCliente As String = Split(respuesta, ":")(0)
            Dim descCliente As String = Split(respuesta, ":")(1)
            LoadCustomer(CLng(codCliente))
        End If
        Return Not cancelado
    End Function
End Class
