' Reads the EXTRAS row with code 1 into _connectionFlagB and _currentCode, and handles the form's
' exit button, closing and load events, where the database connection is created before
' PantallaInicial runs.
Imports System.Data.OleDb
Imports BonoReferences

Partial Public Class frm_AltaBono
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Defaults are set first, so with no row, or contenido null, empty or any value other than
    ''' "no" or "si", the flag stays True and the code stays empty.
    ''' </summary>
    Public Sub CargarDatosMigracion()
        _currentCode = ""

        _connectionFlagB = True
        Dim LectorCliente As OleDbDataReader
        LectorCliente = _database.ConsultaBD("Select * from EXTRAS where Codigoextra=1")
        If LectorCliente.Read Then
            If IsDBNull(LectorCliente("contenido")) Then
                _connectionFlagB = True
                _currentCode = ""
            Else
                If LectorCliente("contenido") = "" Then
                    _connectionFlagB = True
                    _currentCode = ""
                End If

                ' "no" and "si" take the same path: flag False and code copied from
                ' contenido_text.
                If LectorCliente("contenido") = "no" Then
                    _connectionFlagB = False
                    _currentCode = LectorCliente("contenido_text")
                End If
                If LectorCliente("contenido") = "si" Then
                    _connectionFlagB = False
                    _currentCode = LectorCliente("contenido_text")
                End If

            End If
        End If

    End Sub

    Private Sub CloseWithResult(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmd_Salir.Click
        ' Setting Cancel before closing lets a ShowDialog caller recognise an exit.
        Me.DialogResult = Windows.Forms.DialogResult.Cancel
        Me.Close()
    End Sub

    Private Sub SaveStateOnClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        _defaultInstance = BondRegistrationFormHolder.RegistrationForm
    End Sub

    Private Sub OnFormLoad(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Built before PantallaInicial, so _database already exists when that call runs.
        _database = New Utilidades.ConexionBD(AppSettings.CadenaConexion)
        PantallaInicial()
    End Sub

End Class
