' Lets the user pick a background colour scheme and sets up the main form. Clicking a swatch's
' textbox or label stores that swatch's number in _configValue. The handler then writes it to
' COLOR_FONDO in the USUARIO row identified by _dataPath and _dataSource, and calls coloresfondo
' to repaint. lanzarPrincipal builds the controls, applies stored colours and rescales the form.
' The other two methods give a reports connection and the current database name.
Imports System.Security.Cryptography
Imports Utilidades.Funciones
Imports System.IO
Imports System.Data.OleDb
Imports System.Reflection

Partial Public Class frm_Principal
    Inherits System.Windows.Forms.Form


    ''' <summary>
    ''' Each swatch's textbox and label share one handler, so clicking either saves the same scheme.
    ''' </summary>
    Private Sub SaveColorScheme2(ByVal sender As Object, ByVal e As System.EventArgs) Handles txt_color2.Click, Lb_color2.Click
        _configValue = 9628
        Dim conect As Utilidades.ConexionBD = _dbConnection
        ' The row is picked by joining _dataPath and _dataSource as the ID_USUARIO value, quoted as in
        ' schemes 1 and 3.
        ' coloresfondo runs only after the write, so the new colour shows at once.
        Dim n As Integer = conect.GrabacionBD("UPDATE USUARIO set COLOR_FONDO='" & _configValue & "' WHERE ID_USUARIO='" & Replace(_dataPath, "'", "''") & Replace(_dataSource, "'", "''") & "'")
        coloresfondo()
    End Sub

    ''' <summary>
    ''' Same steps as SaveColorScheme2; only the number written to _configValue differs.
    ''' </summary>
    Private Sub SaveColorScheme4(ByVal sender As Object, ByVal e As System.EventArgs) Handles txt_color4.Click, Lb_color4.Click
        _configValue = 9660
        Dim conect As Utilidades.ConexionBD = _dbConnection
        Dim n As Integer = conect.GrabacionBD("UPDATE USUARIO set COLOR_FONDO='" & _configValue & "' WHERE ID_USUARIO='" & Replace(_dataPath, "'", "''") & Replace(_dataSource, "'", "''") & "'")
        coloresfondo()
    End Sub

    Private Sub SaveColorScheme5(ByVal sender As Object, ByVal e As System.EventArgs) Handles txt_color5.Click, Lb_color5.Click
        _configValue = 9692
        Dim conect As Utilidades.ConexionBD = _dbConnection
        Dim n As Integer = conect.GrabacionBD("UPDATE USUARIO set COLOR_FONDO='" & _configValue & "' WHERE ID_USUARIO='" & Replace(_dataPath, "'", "''") & Replace(_dataSource, "'", "''") & "'")
        coloresfondo()
    End Sub

    Private Sub SaveColorScheme6(ByVal sender As Object, ByVal e As System.EventArgs) Handles txt_color6.Click, Lb_color6.Click
        _configValue = 9724
        Dim conect As Utilidades.ConexionBD = _dbConnection
        Dim n As Integer = conect.GrabacionBD("UPDATE USUARIO set COLOR_FONDO='" & _configValue & "' WHERE ID_USUARIO='" & Replace(_dataPath, "'", "''") & Replace(_dataSource, "'", "''") & "'")
        coloresfondo()
    End Sub

    Private Sub SaveColorScheme7(ByVal sender As Object, ByVal e As System.EventArgs) Handles txt_color7.Click, Lb_color7.Click
        _configValue = 9756
        Dim conect As Utilidades.ConexionBD = _dbConnection
        Dim n As Integer = conect.GrabacionBD("UPDATE USUARIO set COLOR_FONDO='" & _configValue & "' WHERE ID_USUARIO='" & Replace(_dataPath, "'", "''") & Replace(_dataSource, "'", "''") & "'")
        coloresfondo()
    End Sub

    Private Sub SaveColorScheme8(ByVal sender As Object, ByVal e As System.EventArgs) Handles txt_color8.Click, Lb_color8.Click
        _configValue = 9788
        Dim conect As Utilidades.ConexionBD = _dbConnection
        Dim n As Integer = conect.GrabacionBD("UPDATE USUARIO set COLOR_FONDO='" & _configValue & "' WHERE ID_USUARIO='" & Replace(_dataPath, "'", "''") & Replace(_dataSource, "'", "''") & "'")
        coloresfondo()
    End Sub

    ''' <summary>
    ''' Only builds the connection to Tienda_Informes.mdb in the Bases folder beside the executable;
    ''' it is not opened here, so callers must open it before use.
    ''' </summary>
    Public Sub AbroConexionInformes()
        Dim cn2 As String = "provider=Microsoft.Jet.OLEDB.4.0;Data source=" & Application.StartupPath & "\Bases\Tienda_Informes.mdb"
        _reportsConnection = New OleDb.OleDbConnection(cn2)
    End Sub

    Public Sub lanzarPrincipal()
        _changesAllowed = IIf(1 > 0, True, False)
        InitializeComponent()
        _changesAllowed = IIf(2 > 0, True, False)
        ' The form key is the assembly name plus the full type name, for example
        ' "MyApp.MyApp.frm_Principal", so stored colours are matched per form.
        _colorer = New Utilidades.Colorear(_connection, _dataPath, _dataSource, Assembly.GetExecutingAssembly.GetName.Name & "." & Me.GetType.ToString)
        _colorer.ColorearFormulario(Me)
        ' Set after ColorearFormulario so this panel stays white whatever the stored colours say.
        Panel4.BackColor = System.Drawing.Color.White
        _resizer.ObtenerDimensiones(_anchoFormulario, _altoFormulario)
        ' Scales from the size ObtenerDimensiones reports to the form's current size.
        _resizer.CambiarTamaño(Me, Me.Width, Me.Height, _anchoFormulario, _altoFormulario, IIf(3 > 0, True, False))
        ' The scaled size becomes the reference for any later resize.
        _anchoFormulario = Me.Width
        _altoFormulario = Me.Height
    End Sub

    Public Function obtenerNombreBD() As String
        Dim nombreBD As String = ""

        ' Keeps the file name up to its first dot, so "C:\Datos\Tienda.v2.mdb" gives "Tienda".
        nombreBD = Split(IO.Path.GetFileName(_connection.DataSource), ".", )(0)
        ' For Access or mdb connection strings the Database property replaces that name; either
        ' way the result is upper-cased.
        If LCase(_connection.ConnectionString).Contains("mdb") Or LCase(_connection.ConnectionString).Contains("access") Then
            nombreBD = _connection.Database
        End If

        Return UCase(nombreBD)

    End Function
End Class
