' Handles the cash-register form's load, close and key events. Loading creates a fresh sale and
' the shared utilities object, then draws the initial screen. Closing asks for confirmation while
' a closed register is being modified, resets global sales state and, on the seventh of the month,
' sets a program code from the user role before passing the utilities object to CompruebaAz.
Imports App

Partial Public Class frm_Caja
    Inherits System.Windows.Forms.Form

    Private Sub HandleFormClosing(ByVal sender As Object, ByVal e As FormClosingEventArgs) Handles Me.FormClosing


        If Me.frModificandoCerrada.Visible Then
            Dim salir As MsgBoxResult = MsgBox("¿Desea salir de la modificación de una caja cerrada? (Podrán existir diferencias)", vbYesNo, "Salir")
            ' Any answer other than Yes cancels the close, and the early exit skips the viewer
            ' message, the global reset and the role mapping below.
            e.Cancel = salir <> MsgBoxResult.Yes
            If e.Cancel Then Exit Sub
        End If
        If SalesGlobals.ViewerEnabled Then
            SalesGlobals.Viewer.MostrarTexto(SalesGlobals.ViewerTitle, "Min.1340")
        End If
        SalesGlobals.Reinitialize()
        ' Runs only when the calendar day is 7; on any other day the close goes straight to the
        ' holder assignment at the end.
        If Date.Now.Day = 7 Then
            ' Each listed role sets a fixed code, for example "Express" gives 4 and "VSU Advance
            ' Pro" gives 50; with no Case Else, an unmatched role leaves cod_tipo_programa
            ' unchanged.
            Select Case SalesGlobals.UserRole
                Case "Advance Pro"
                    _utilities.cod_tipo_programa = 2

                Case "Advance Multi"
                    _utilities.cod_tipo_programa = 3

                Case "Express"
                    _utilities.cod_tipo_programa = 4

                Case "Xpress Plus"
                    _utilities.cod_tipo_programa = 5

                Case "Xpress Pro"
                    _utilities.cod_tipo_programa = 6

                Case "ADS+ Advance"
                    _utilities.cod_tipo_programa = 7

                Case "ADS+ Advance Pro"
                    _utilities.cod_tipo_programa = 8

                Case "ADS+ Advance Multi"
                    _utilities.cod_tipo_programa = 9

                Case "ADS+ Express"
                    _utilities.cod_tipo_programa = 10

                Case "ADS+ Xpress Plus"
                    _utilities.cod_tipo_programa = 11

                Case "ADS+ Xpress Pro"
                    _utilities.cod_tipo_programa = 12

                Case "VSA Advance"
                    _utilities.cod_tipo_programa = 13

                Case "VSA Advance Pro"
                    _utilities.cod_tipo_programa = 14

                Case "VSA Advance Multi"
                    _utilities.cod_tipo_programa = 15

                Case "VSA Express"
                    _utilities.cod_tipo_programa = 16

                Case "VSA Xpress Plus"
                    _utilities.cod_tipo_programa = 17

                Case "VSA Xpress Pro"
                    _utilities.cod_tipo_programa = 18

                Case "ADA Advance"
                    _utilities.cod_tipo_programa = 19

                Case "ADA Advance Pro"
                    _utilities.cod_tipo_programa = 20

                Case "ADA Advance Multi"
                    _utilities.cod_tipo_programa = 21

                Case "ADA Express"
                    _utilities.cod_tipo_programa = 22

                Case "ADA Xpress Plus"
                    _utilities.cod_tipo_programa = 23

                Case "ADA Xpress Pro"
                    _utilities.cod_tipo_programa = 24

                Case "VSU Advance"
                    _utilities.cod_tipo_programa = 49

                Case "VSU Advance Pro"
                    _utilities.cod_tipo_programa = 50
            End Select
            Dim ul As New Utilidades.VariablesIniciales
            Dim proc As String = ""
            Dim resul As String = ul.localizarProcesador(proc)
            ' Stores whatever proc holds after localizarProcesador returns, before the same
            ' _utilities is handed to CompruebaAz.
            _utilities.procAzure = proc
            Dim buscarActu As New Buscar_Actualizaciones.CompruebaAz(SalesGlobals.Database, _utilities, "")
        End If
        _cachedInstance = CajaFormHolder.CurrentForm
    End Sub


    Private Sub HandleFormLoad(ByVal sender As Object, ByVal e As EventArgs) Handles MyBase.Load
        SalesGlobals.Sale = New Venta(SalesGlobals.Database)
        ' _utilities is only created here, so the close handler depends on Load having run first.
        _utilities = New Utilidades.Utilidades1(SalesGlobals.Database, SalesGlobals.UserCode, SalesGlobals.UserName, SalesGlobals.UserRole, Application.StartupPath)

        ' KeyPreview lets the form receive KeyDown before the focused control, so the function
        ' keys work whatever has focus.
        Me.KeyPreview = True
        AddHandler KeyDown, AddressOf Me.HandleKeyDown

        PantallaInicial()

    End Sub
    Private Sub HandleKeyDown(ByVal sender As Object, ByVal e As KeyEventArgs)
        ' Suppressed by default so every function key, even those with empty cases, is swallowed;
        ' only Case Else lets the key reach the control.
        e.SuppressKeyPress = True
        ' Every key press hides the last-sale panel, including ordinary typing.
        fr_UltimaVenta.Visible = False
        Select Case e.KeyValue
            Case Keys.F1

            Case Keys.F2

            Case Keys.F3

            Case Keys.F4

            Case Keys.F5

            Case Keys.F6

            Case Keys.F7

            Case Keys.F8

            Case Keys.F9

            Case Keys.F10
                ct_buscar_n.Focus()

            Case Keys.F11
                ct_buscar_c.Focus()

            Case Keys.F12

            Case Else
                e.SuppressKeyPress = False
        End Select
    End Sub
End Class
