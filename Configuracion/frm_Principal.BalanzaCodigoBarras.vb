' Manages the scale and barcode settings panel of the main form, along with a few unrelated
' options. Checking Code128 or EAN13 clears the other box and rewrites the BALANZA row of the
' local COMUN table. OpenScalePanel places fr_balanza at the corner and hides the main buttons.
' UpdateScaleVisibility decides on exit what to show again, based on the scale switch and the
' chosen format. The other handlers save the cashier prompt, toggle the second-numbering fields,
' open label printing and keep the SQL Server file.
Imports Utilidades
Partial Public Class frm_Principal
    Inherits System.Windows.Forms.Form

#Region "Parte De Comportamiento"
    Private Sub UpdateScaleVisibility(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bt_salir_balanza.Click
        If chkBalanza.Checked = True Then
            ' Having both formats checked is refused with a message and nothing changes. With the
            ' scale on but no format checked, nothing changes either.
            If check_code128.Checked = True And check_ean13.Checked = True Then
                MsgBox(Lenguaje.get_msg(40088), MsgBoxStyle.OkOnly, MDI.lenguaje.get_msg(8791))
            Else
                If check_code128.Checked = True Or check_ean13.Checked = True Then
                    ' fr_balanza stays visible and the hidden buttons return beside it.
                    fr_balanza.Visible = True
                    fr_botones.Visible = True
                    cmd_Generales.Visible = True
                    cmd_Otros.Visible = True
                    Button1.Visible = True
                    Button2.Visible = True
                    cb_balanza.Visible = True

                End If
            End If
        Else
            ' With the scale off, the panel, the button frame and cb_balanza are all hidden, so
            ' the panel cannot be reopened until the scale is turned on and bt_salir_balanza is
            ' clicked again.
            fr_balanza.Visible = False
            fr_botones.Visible = False
            cmd_Generales.Visible = False
            cmd_Otros.Visible = False
            Button1.Visible = False
            Button2.Visible = False
            cb_balanza.Visible = False
        End If

    End Sub

    Private Sub OnCode128CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles check_code128.CheckedChanged
        ' Setting check_ean13 to False raises its CheckedChanged only if it was checked. In that
        ' case OnEan13CheckedChanged runs first and writes (2, 0). Then the lines below replace
        ' that row with (1, 1).
        codigocode128 = check_code128.Checked

        If codigocode128 Then
            codigoean13 = False
            check_ean13.Checked = False
        End If
        ' GUARDO-BORRO EN LA BASE DE DATOS
        _dbConnection.Delete_BD_Local("COMUN", _languageCode, _isLoaded, "'BALANZA'")
        ' Both codes are deleted before one BALANZA row is written. The third value tags the
        ' format (1 for Code128) and the fourth says whether it is on. Unchecking Code128 alone
        ' writes (1, 0).
        _dbConnection.Delete_BD_Local("COMUN", _languageCode, _isLoaded, "'CODBARRA'")
        _dbConnection.Insert_BD_Local("COMUN", "VALUES ('BALANZA','Balanza',1," & IIf(codigocode128, "1", "0") & ")", _languageCode, _isLoaded, "")
    End Sub
    Private Sub OnEan13CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles check_ean13.CheckedChanged
        codigoean13 = check_ean13.Checked

        ' This mirrors the Code128 handler. Unchecking check_code128 re-enters that handler, and
        ' its row is then overwritten here with format 2.
        If codigoean13 = True Then
            check_code128.Checked = False
            codigocode128 = False
        End If

        ' GUARDO-BORRO EN LA BASE DE DATOS
        _dbConnection.Delete_BD_Local("COMUN", _languageCode, _isLoaded, "'BALANZA'")
        _dbConnection.Delete_BD_Local("COMUN", _languageCode, _isLoaded, "'CODBARRA'")
        ' Checking EAN13 ends with the row ('BALANZA','Balanza',2,1).
        _dbConnection.Insert_BD_Local("COMUN", "VALUES ('BALANZA','Balanza',2," & IIf(codigoean13, "1", "0") & ")", _languageCode, _isLoaded, "")

    End Sub
#End Region

#Region "Parte De Visibilidad"


    ''' <summary>
    ''' Label27 and bt_cerrar are shown together here and hidden together by HideCloseControls.
    ''' </summary>
    Private Sub ShowCloseControls(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PictureBox1.Click
        Label27.Visible = True
        bt_cerrar.Visible = True
    End Sub

    Private Sub NoOpHandler(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Label27.Click
    End Sub

    Private Sub HideCloseControls(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bt_cerrar.Click
        Label27.Visible = False
        bt_cerrar.Visible = False

    End Sub
#End Region


    Private Sub ShowHelpText(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles ChkPedirEmpleado.MouseMove
        txtHelp.Text = "Esta opción activará la petición de empleado al iniciar turno. "

    End Sub

    Private Sub SaveEmployeePrompt(ByVal sender As Object, ByVal e As System.EventArgs) Handles ChkPedirEmpleado.CheckedChanged
        Dim ResultadoUPDATE As Integer
        Dim Resultado As Integer

        ' Deleting before inserting keeps a single IdentificarCajero row, with Valor 1 when
        ' checked and 0 otherwise.
        Resultado = _dbConnection.GrabacionBD("DELETE FROM COMUN WHERE Codigo='IdentificarCajero'")
        ResultadoUPDATE = _dbConnection.GrabacionBD("INSERT INTO COMUN (Codigo, Descripcion, Valor) VALUES ('IdentificarCajero', 'Identificar Cajero', " & IIf(ChkPedirEmpleado.Checked, "1", "0") & ")")

    End Sub

    ''' <summary>
    ''' Opens the scale and barcode panel in place of the settings; bt_salir_balanza brings back
    ''' what this hides.
    ''' </summary>
    Private Sub OpenScalePanel(ByVal sender As Object, ByVal e As System.EventArgs) Handles cb_balanza.Click
        ' The panel is moved to the form's top-left corner before the buttons that lead elsewhere
        ' are hidden.
        fr_balanza.Top = 0
        fr_balanza.Left = 0
        fr_botones.Visible = False
        cmd_Generales.Visible = False
        cmd_Otros.Visible = False
        Button1.Visible = False
        Button2.Visible = False
        cb_balanza.Visible = False
        fr_balanza.Visible = True
    End Sub

    Private Sub OnScaleCheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles chkBalanza.CheckedChanged
        ' This only stores the flag. The panel and buttons react when bt_salir_balanza is clicked.
        venderConBalanza = chkBalanza.Checked
    End Sub

    ''' <summary>The second numbering's fields show while it is on, as CargarCheckDobleNumeracion shows them.</summary>
    Private Sub OnDoubleNumberingCheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles chkDobleNumeracion.CheckedChanged
        ' These four controls follow the checkbox, both on and off.
        Label23.Visible = chkDobleNumeracion.Checked
        Label26.Visible = chkDobleNumeracion.Checked
        txtUltBoleta.Visible = chkDobleNumeracion.Checked
        txtBoletaInicial.Visible = chkDobleNumeracion.Checked
    End Sub

    ''' <summary>Opens the printing of barcode labels (020).</summary>
    Private Sub OpenLabels(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmdEtiqueta.Click
        ' A new form is created on every click and shown without blocking, so several label
        ' windows can be open at once.
        Dim frm As New CodigoBarras.frm_imprimiretiquetas(_connection, _dataPath, _dataSource, _resizer, _configPath)
        frm.Show()
    End Sub

    Private Sub OnSqlServerCheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles chkSqlServer.CheckedChanged
        txtServidorSqlServer.Enabled = chkSqlServer.Checked
    End Sub

    Private Sub ShowSqlServerHelp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles chkSqlServer.MouseMove
        txtHelp.Text = hlp_SqlServer
    End Sub

    ''' <summary>
    ''' Keeps the SQL Server switch in the file that MostrarConfiguracion reads it from: the file
    ''' holds the server's name while the switch is on and is removed when it is off.
    ''' </summary>
    Private Sub SaveSqlServer(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmdAceptarSqlServer.Click
        ' The file sits in the application's startup folder.
        Dim archivo As String = Application.StartupPath & App.StringDecoder.GetString(18584)
        If chkSqlServer.Checked Then
            System.IO.File.WriteAllText(archivo, txtServidorSqlServer.Text)
        ElseIf System.IO.File.Exists(archivo) Then
            System.IO.File.Delete(archivo)
        End If
    End Sub
End Class
