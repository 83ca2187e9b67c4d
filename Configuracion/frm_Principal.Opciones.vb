' Configures the options screen of the main form. UpdateButtonVisibility shows buttons and check
' boxes based on four things: which substrings or exact values the current database name holds,
' the access level, the connection string, and a database query that decides whether the test-data
' removal button appears. The click handlers open other forms through their Instance factories,
' each passing the same connection, data path, data source, resizer and configuration path, and
' show them non-modally. Other handlers save the cash-count setting, update the help text as the
' mouse moves over options, keep the copies box filled, and switch between the button frame and
' the hours panel.
Imports Utilidades.Idiomas.Traduccion
Imports Utilidades.General
Imports Utilidades.Cadenas
Imports Utilidades
Imports System.Data.OleDb
Imports System.Windows.Forms

Imports Ticket
Imports Facturas
Imports Precios
Imports Retiradas
Imports Incidencias
Imports CopiaSeguridad
Imports Utilidades.Redimensionar
Imports Utilidades.ColoresRedimensionarVentana
Imports CambioIdiomas
Imports Buscar_Actualizaciones
Imports Visor
Imports PermisosUsuarios.PermisosAplicacion
Imports PermisosUsuarios.Privilegios
Imports Utilidades.Estilos

Imports ConfRegional
Imports ConfAvisos
Imports PermisosUsuarios
Imports App

Partial Public Class frm_Principal
    Inherits System.Windows.Forms.Form

#Region "Declaraciones"

#End Region
#Region "Privadas"

    ''' <summary>
    ''' Apart from hiding chkEspDinDep at access level 0, this only ever sets controls to visible,
    ''' so any control not matched keeps whatever visibility it had before the call. VB's Or and And
    ''' do not short-circuit, so every Contains call in each condition is evaluated.
    ''' </summary>
    Private Sub UpdateButtonVisibility()
        ' In VB this condition reads as (_accessLevel = 0) = True. It needs an exact match on the
        ' database name, not Contains, plus access level 0.
        If _nombreBD = StringDecoder.GetString(10258) And _accessLevel = 0 = True Then
            cmdRetiradas.Visible = True
            cmdPrecios.Visible = True
            cmdContratro.Visible = True
            cmdPermisos.Visible = True
            cmdPWDireccion.Visible = True
            cmdIncidencias.Visible = True
            cmdConfigVisor.Visible = True
            GroupBox7.Visible = True

        End If

        ' Any of thirteen substrings qualifies here. Even then, the button appears only while
        ' HaEliminadoDatosPrueba finds no row.
        If _nombreBD.Contains(StringDecoder.GetString(10218)) Or _nombreBD.Contains(StringDecoder.GetString(22414)) Or _nombreBD.Contains(StringDecoder.GetString(10199)) Or _nombreBD.Contains(StringDecoder.GetString(10243)) Or _nombreBD.Contains(StringDecoder.GetString(15947)) Or _nombreBD.Contains(StringDecoder.GetString(16002)) Or _nombreBD.Contains(StringDecoder.GetString(15968)) Or _nombreBD.Contains(StringDecoder.GetString(22435)) Or _nombreBD.Contains(StringDecoder.GetString(22456)) Or _nombreBD.Contains(StringDecoder.GetString(10296)) Or _nombreBD.Contains(StringDecoder.GetString(15985)) Or _nombreBD.Contains(StringDecoder.GetString(22475)) Or _nombreBD.Contains(StringDecoder.GetString(22492)) Then

            If HaEliminadoDatosPrueba() = False Then
                cmdEliminarDatosPrueba.Visible = True
            End If
        End If
        If _nombreBD.Contains(StringDecoder.GetString(22435)) Or _nombreBD.Contains(StringDecoder.GetString(22456)) Or _nombreBD.Contains(StringDecoder.GetString(10243)) Or _nombreBD.Contains(StringDecoder.GetString(22492)) Then
            chkEspDinDep.Visible = True
        End If
        ' Unlike the neighbouring checks, this one uses And, so the name must contain all three
        ' substrings at once.
        If _nombreBD.Contains(StringDecoder.GetString(22435)) = True And _nombreBD.Contains(StringDecoder.GetString(22456)) = True And _nombreBD.Contains(StringDecoder.GetString(10243)) = True Then
            cmdHorario.Visible = True
        End If
        ' Mixes two exact comparisons with six substring tests. A match also loads the check box
        ' state through CargarCheckConteoCierreCaja.
        If _nombreBD = StringDecoder.GetString(10258) Or _nombreBD = StringDecoder.GetString(22511) Or _nombreBD.Contains(StringDecoder.GetString(10218)) Or _nombreBD.Contains(StringDecoder.GetString(22456)) Or _nombreBD.Contains(StringDecoder.GetString(22435)) Or _nombreBD.Contains(StringDecoder.GetString(10243)) Or _nombreBD.Contains(StringDecoder.GetString(22492)) Or _nombreBD.Contains(StringDecoder.GetString(10199)) Then
            chkConteoCierre.Visible = True
            CargarCheckConteoCierreCaja()
        End If

        ' Here the 22414 string must equal the name exactly, whereas the test-data check above
        ' accepts it as a substring.
        If _nombreBD.Contains(StringDecoder.GetString(10258)) Or _nombreBD.Contains(StringDecoder.GetString(10218)) Or _nombreBD = StringDecoder.GetString(22414) Or _nombreBD.Contains(StringDecoder.GetString(22492)) Then
            cmdFacturas.Visible = True
        End If

        ' This must stay after the earlier chkEspDinDep check, because access level 0 overrides
        ' any database-name match.
        If _accessLevel = 0 Then
            chkEspDinDep.Visible = False
        End If
        If _nombreBD.Contains(StringDecoder.GetString(22435)) Or _nombreBD.Contains(StringDecoder.GetString(22456)) Or _nombreBD.Contains(StringDecoder.GetString(10243)) Or _nombreBD.Contains(StringDecoder.GetString(10218)) Or _nombreBD.Contains(StringDecoder.GetString(22492)) Then
            chkBloqueoSinStock.Visible = True
        End If

        ' The connection string is lowercased before it is matched against either of two
        ' substrings. On a match, cmd_Otros is moved onto Button1's position.
        If LCase(_connection.ConnectionString).Contains(StringDecoder.GetString(9022)) Or LCase(_connection.ConnectionString).Contains(StringDecoder.GetString(9031)) Then

            Button1.Visible = True
            cmd_Otros.Location = Button1.Location
            cmdCopiaSeguridad.Visible = True

        End If
    End Sub

    ''' <summary>
    ''' Returns True when the query yields at least one row and False otherwise; only the presence
    ''' of a row matters, not its contents. The reader is closed before the function returns
    ''' normally.
    ''' </summary>
    Public Function HaEliminadoDatosPrueba() As Boolean
        Dim sql As OleDbDataReader
        sql = _dbConnection.ConsultaBD(StringDecoder.GetString(22534))
        HaEliminadoDatosPrueba = False
        If sql.Read Then
            HaEliminadoDatosPrueba = True
        End If
        sql.Close()
    End Function
#End Region

    Private Sub OpenPrintersClick(sender As Object, e As EventArgs) Handles cmdImpresoras.Click
        ' Each opener gets its form from that form's Instance factory with the same five shared
        ' values, then calls Show, which does not block this form.
        Dim frm As Ticket.frm_Impresoras = Ticket.frm_Impresoras.Instance(_connection, _dataPath, _dataSource, _resizer, _configPath)

        frm.Show()
    End Sub

    ''' <summary>
    ''' CheckedChanged runs for any change of Checked, whether it comes from the user or from code.
    ''' The second statement is built by joining a prefix, one of two fragments chosen by Checked,
    ''' and a suffix. IIf evaluates both fragments before choosing one.
    ''' </summary>
    Private Sub SaveCashCountSetting(sender As Object, e As EventArgs) Handles chkConteoCierre.CheckedChanged
        Dim GI_CodigoUsuario As Integer
        GI_CodigoUsuario = _dbConnection.GrabacionBD(StringDecoder.GetString(22682))
        _dbConnection.GrabacionBD(StringDecoder.GetString(22816) & IIf(chkConteoCierre.Checked, StringDecoder.GetString(16414), StringDecoder.GetString(20038)) & StringDecoder.GetString(7441))
    End Sub

    ''' <summary>
    ''' MouseMove fires repeatedly while the pointer moves over the check box, so the help text is
    ''' reassigned each time, and nothing clears it when the pointer leaves.
    ''' </summary>
    Private Sub ShowHelpText1(sender As Object, e As MouseEventArgs) Handles chkConteoCierre.MouseMove
        txtHelp.Text = StringDecoder.GetString(22966)
    End Sub

    Private Sub ShowHelpText2(sender As Object, e As MouseEventArgs) Handles chkContraseñas.MouseMove
        txtHelp.Text = StringDecoder.GetString(23578)
    End Sub

    Private Sub ShowHelpText3(sender As Object, e As MouseEventArgs) Handles chkEspDinDep.MouseMove
        txtHelp.Text = StringDecoder.GetString(23768)
    End Sub

    Private Sub ShowHelpText4(sender As Object, e As MouseEventArgs) Handles chkPrivacidad.MouseMove
        txtHelp.Text = StringDecoder.GetString(23948)
    End Sub

    Private Sub ShowHelpText5(sender As Object, e As MouseEventArgs) Handles chkCajaDiaria.MouseMove
        txtHelp.Text = StringDecoder.GetString(24184)
    End Sub

    Private Sub ShowHelpText6(sender As Object, e As MouseEventArgs) Handles chkActivarFiltroTerminal.MouseMove
        txtHelp.Text = StringDecoder.GetString(24454)
    End Sub

    Private Sub OpenCashDrawerConfig(sender As Object, e As EventArgs) Handles cmdConfCajetin.Click
        Dim frm As Ticket.frm_ConfCajetin = Ticket.frm_ConfCajetin.Instance(_connection, _dataPath, _dataSource, _resizer, _configPath)

        frm.Show()
    End Sub

    Private Sub OpenLanguageSelector(sender As Object, e As EventArgs) Handles cmdIdiomas.Click
        Dim frm As CambioIdiomas.frm_Idiomas = CambioIdiomas.frm_Idiomas.Instance(_connection, _dataPath, _dataSource, _resizer, _configPath)

        frm.Show()
    End Sub

    Private Sub OpenContractConfig(sender As Object, e As EventArgs) Handles cmdContratro.Click
        Dim frm As frm_ContratoConfi = frm_ContratoConfi.Instance(_connection, _dataPath, _dataSource, _resizer, _configPath)

        frm.Show()
    End Sub

    Private Sub OpenIncidents(sender As Object, e As EventArgs) Handles cmdIncidencias.Click
        Dim frm As Incidencias.frm_Incidencias = Incidencias.frm_Incidencias.Instance(_connection, _dataPath, _dataSource, _resizer, _configPath)

        frm.Show()
    End Sub

    Private Sub OpenWithdrawals(sender As Object, e As EventArgs) Handles cmdRetiradas.Click
        Dim frm As Retiradas.frm_Retiradas = Retiradas.frm_Retiradas.Instance(_connection, _dataPath, _dataSource, _resizer, _configPath)

        frm.Show()
    End Sub

    Private Sub OpenInvoices(sender As Object, e As EventArgs) Handles cmdFacturas.Click, lblTapaFacturas.Click
        ' When UsesNewInvoices returns True, frm_Facturas opens. Otherwise frm_RegistroFacturas
        ' opens, including when the settings query returns no row. The label lblTapaFacturas
        ' follows the same path as the button.
        If UsesNewInvoices() Then
            Dim FFacturas As Facturas.frm_Facturas = Facturas.frm_Facturas.Instance(_connection, _dataPath, _dataSource, _resizer, _configPath)
            FFacturas.Show()
        Else

            Dim FRegistroFacturas As Facturas.frm_RegistroFacturas = Facturas.frm_RegistroFacturas.Instance(_connection, _dataPath, _dataSource, _resizer, _configPath)
            FRegistroFacturas.Show()

        End If

    End Sub

    Private Function UsesNewInvoices() As Boolean

        Dim sql As OleDbDataReader

        sql = _dbConnection.ConsultaBD(StringDecoder.GetString(24728))
        If sql.Read = True Then

            ' The field value from the first row is converted implicitly to Boolean, and any later
            ' rows are ignored.
            UsesNewInvoices = sql(StringDecoder.GetString(24799))

        Else
            UsesNewInvoices = False
        End If
        sql.Close()

    End Function

    Private Sub OpenPrices(sender As Object, e As EventArgs) Handles cmdPrecios.Click
        Dim frm As Precios.frm_Precios = Precios.frm_Precios.Instance(_connection, _dataPath, _dataSource, _resizer, _configPath)

        frm.Show()
    End Sub

    Private Sub OpenPasswordChange(sender As Object, e As EventArgs) Handles cmdPWDireccion.Click
        Dim frm As frm_CambioPWDireccion = frm_CambioPWDireccion.Instance(_connection, _dataPath, _dataSource, _resizer, _configPath)

        frm.Show()
    End Sub

    Private Sub ValidateCopiesText(sender As Object, e As EventArgs) Handles txtNumCopias.TextChanged

        ' An empty box, or one holding one particular value, is replaced with a fixed default.
        ' Assigning Text inside this handler raises TextChanged again, so the handler runs a
        ' second time with the new text.
        If txtNumCopias.Text.Length = 0 Or txtNumCopias.Text = StringDecoder.GetString(6013) Then
            txtNumCopias.Text = StringDecoder.GetString(17026)
        End If
        ' ModoCambios runs only when both _isEditing and _changesAllowed are True.
        If _isEditing = True Then


            If _changesAllowed = True Then
                ModoCambios()
            End If
        End If
    End Sub

    Private Sub OpenTicketSelector(sender As Object, e As EventArgs) Handles cmdTicket.Click
        Dim FSeleccionar As Ticket.frmSelDisTicket = Ticket.frmSelDisTicket.Instance(_connection, _dataPath, _dataSource, _resizer, _configPath)

        FSeleccionar.Show()
    End Sub


    Private Sub OpenHoursPanel(sender As Object, e As EventArgs) Handles cmdHorario.Click

        cmd_Generales.Visible = False
        cmd_Otros.Visible = False
        Button1.Visible = False
        Button2.Visible = False
        ' Placing frHorario at 0,0 puts it in the top-left corner of its container before it is
        ' shown.
        frHorario.Top = 0
        frHorario.Left = 0

        fr_botones.Visible = False
        frHorario.Visible = True

    End Sub

    Private Sub CloseHoursPanel(sender As Object, e As EventArgs) Handles cmdCancelarHorario.Click
        ' Restores the button frame and shows Button1 and Button2, but cmd_Generales and cmd_Otros
        ' stay hidden as OpenHoursPanel left them.
        frHorario.Visible = False
        fr_botones.Visible = True
        cmd_Generales.Visible = False
        cmd_Otros.Visible = False
        Button1.Visible = True
        Button2.Visible = True
    End Sub
End Class
