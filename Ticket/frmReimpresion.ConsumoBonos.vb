' Part of the reprint form: on load, it shows or hides the print-type options from the user's
' configuration, colours the action buttons and shows the running assembly's name.
' CargarConsumoBonos takes the configured voucher-consumption query, replaces fixed word positions
' with an exclusion list of states, runs it and binds the result to the sales grid.
' ApplyOptionVisibility reads _colorer, so that field must be set before Load fires.
Partial Public Class frmReimpresion
    Inherits System.Windows.Forms.Form

    Friend WithEvents optTicket As System.Windows.Forms.RadioButton
    Friend WithEvents optAbono As System.Windows.Forms.RadioButton
    Friend WithEvents optAbonoA4 As System.Windows.Forms.RadioButton
    Friend WithEvents cmdAbonos As System.Windows.Forms.Button
    Friend WithEvents cmdFacturaTicket As System.Windows.Forms.Button
    Friend WithEvents cmdConsumoBonos As System.Windows.Forms.Button
    Friend WithEvents optConsumoBono As System.Windows.Forms.RadioButton
    Friend WithEvents optRegalo As System.Windows.Forms.RadioButton
    Friend WithEvents lblDll As System.Windows.Forms.Label

    Dim _colorer As Utilidades.Colorear
    Private Sub ApplyOptionVisibility(sender As Object, e As EventArgs) Handles MyBase.Load
        optRegalo.Visible = Configuracion.Usuario.ObtTickRegalo
        optTicket.Visible = Configuracion.Usuario.ObtTickTicket
        optFactura.Visible = Configuracion.Usuario.ObtTickFactura
        optFacturaA5.Visible = Configuracion.Usuario.ObtTickFacturaA5
        optAbono.Visible = Configuracion.Usuario.ObtTickAbono
        optAbonoA4.Visible = Configuracion.Usuario.ObtTickAbonoA4
        cmdConsumoBonos.BackColor = _colorer.ObtenerColor_Foco()
        cmdFacturaTicket.BackColor = _colorer.ObtenercolorFondoBoton()
        cmdAbonos.BackColor = _colorer.ObtenercolorFondoBoton()
        optTicket.Checked = Configuracion.Usuario.ObtTickTicket
        optConsumoBono.Visible = Configuracion.Usuario.ObtTickConsumoBonos

        ' Placing the voucher option on the ticket option's spot makes the two share one position
        ' on the form.
        optConsumoBono.Location = optTicket.Location
        optConsumoBono.Checked = Configuracion.Usuario.ObtTickConsumoBonos()
    End Sub
    Public Sub CargarConsumoBonos()
        Dim filtro As String
        ' Split with no arguments breaks on whitespace, so the indexes below rely on the
        ' configured query's exact word layout and need at least 50 words.
        Dim consulta As String() = Configuracion.Usuario.ObtTickConsumoBonosConsul.Split
        Dim Reservas As String = "'X', 'reserva','INVITACION','Y','DEV','dev'"
        filtro = Reservas
        ' Word 6 becomes the WHERE clause excluding these states, and every fourth word from 9 to
        ' 49 gets the same list.
        consulta(6) = " WHERE Hist_cab.estado not in (" & filtro & ") AND Hist_cab.HistCabTipoDoc"
        consulta(9) = Reservas
        consulta(13) = Reservas
        consulta(17) = Reservas
        consulta(21) = Reservas
        consulta(25) = Reservas
        consulta(29) = Reservas
        consulta(33) = Reservas
        consulta(37) = Reservas
        consulta(41) = Reservas
        consulta(45) = Reservas
        consulta(49) = Reservas
        ' Join rejoins the tokens with a single space between each one.
        Dim consultafinal As String = String.Join(" ", consulta)
        Dim dataTable As DataTable = _dbConnection.ConsultaBD_DataTable(consultafinal)
        dataTable.TableName = "ventas"
        Me.grid_ventas.DataSource = dataTable

        ' Rows whose status is "X" are shown as "S".
        For Each itm As DataGridViewRow In grid_ventas.Rows
            If itm.Cells("status").Value.ToString() = "X" Then
                itm.Cells("status").Value = "S"
            End If
        Next
    End Sub


    Private Sub ShowAssemblyName(sender As Object, e As EventArgs) Handles MyBase.Load

        Me.lblDll.Text = System.Reflection.Assembly.GetExecutingAssembly().GetName().Name
        ' The assembly name is visible only when the user's gVerDll setting is on.
        Me.lblDll.Visible = Configuracion.Usuario.gVerDll()
    End Sub
End Class
