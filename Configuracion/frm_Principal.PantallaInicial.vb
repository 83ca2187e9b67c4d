' Prepares the main configuration form and fills its opening screen from the database. Either
' constructor stores the connection, data paths, resizer and database name, then calls
' lanzarPrincipal. On Load, OnFormLoad wraps _connection in a fresh ConexionBD, reads the licence
' type, picks a logo and calls PantallaInicial. PantallaInicial places the frames, loads migration
' data, configuration and the fiscal identifier, then shows or hides controls by _nombreBD.
' _nombreBD and _connection must be set before the form loads, because these steps read them.
Imports System.Data.OleDb
Imports Microsoft.VisualBasic.CompilerServices
Imports Utilidades
Imports App

Partial Public Class frm_Principal
    Inherits System.Windows.Forms.Form
#Region "Declaraciones"

    ''' <summary>
    ''' Each Boolean flag here starts as true only when its looked-up integer is nonzero;
    ''' CargarDatosMigracion later overwrites _isLoaded the same way.
    ''' </summary>
    Dim _isLoaded As Boolean = IntConstants.GetValue(11140) <> 0
    Dim _languageCode As String = ""
    Dim _configPath2 As String = ""
    Dim _isEditing As Boolean = IntConstants.GetValue(11144) <> 0
    Dim _changesAllowed As Boolean = IntConstants.GetValue(11148) <> 0
    Dim _hostName As String = ""
    Dim venderConBalanza As Boolean = IntConstants.GetValue(11152) <> 0
    Dim codigoean13 As Boolean = IntConstants.GetValue(11156) <> 0
    Dim codigocode128 As Boolean = IntConstants.GetValue(11160) <> 0
    ''' <summary>
    ''' The fiscal identifier text that Cargaridentificacionregional writes into lblIdFiscal.
    ''' </summary>
    Private _identificadorFiscal As String = StringDecoder.GetString(46026)
    Dim _initialVariables As New Utilidades.VariablesIniciales
#End Region

    Public Sub New(ByVal conexion As OleDbConnection, ByVal disco As String, ByVal proc As String, ByVal tamaño As Utilidades.Redimensionar, ByVal idiomaTrad As String)
        _connection = conexion
        _dataPath = disco
        _dataSource = proc
        ' _discoProcesador is the plain concatenation of the two values, with no separator added.
        _discoProcesador = _dataPath & _dataSource
        _configPath = idiomaTrad
        _resizer = tamaño
        AbroConexionInformes()
        ' OnFormLoad and PantallaInicial choose the logo and visible controls from _nombreBD, so
        ' it has to be set before the form is shown.
        _nombreBD = obtenerNombreBD()
        lanzarPrincipal()
        ' Only when _configPath differs from the decoded string is the form translated, through
        ' Idiomas over _connection.
        If _configPath <> StringDecoder.GetString(13536) Then
            _languages = New Utilidades.Idiomas
            _languages.TraducirFormulario(_connection, Me)
        End If
    End Sub

    Public Sub New()
        ' Must come before the next line, since _discoProcesador is joined from the two values passed
        ' here.
        CredentialsReader.ReadCredentials(_dataPath, _dataSource)
        _discoProcesador = _dataPath & _dataSource
        AbroConexionInformes()
        ' _connection is taken from this ConexionBD, so both constructors leave _connection ready
        ' for OnFormLoad.
        _dbConnection = Utilidades.ConexionBD.AbrirConexion()
        _connection = _dbConnection._conexion
        _resizer = New Utilidades.Redimensionar(_connection, _dataPath, _dataSource)
        _nombreBD = obtenerNombreBD()
        lanzarPrincipal()
        ' This path loads the language from the database, since it has no language argument to
        ' compare.
        LoadLanguageFromDatabase()
    End Sub

    Sub Cargaridentificacionregional()
        Dim Rsl As OleDbDataReader
        ' Only the first returned row is read; a missing row and a null column both give the same
        ' fallback text.
        Rsl = _dbConnection.ConsultaBD(StringDecoder.GetString(15767))
        If Rsl.Read Then
            _identificadorFiscal = IIf(IsDBNull(Rsl.Item(StringDecoder.GetString(15878))), StringDecoder.GetString(15921), Rsl.Item(StringDecoder.GetString(15878)))
        Else
            _identificadorFiscal = StringDecoder.GetString(15921)
        End If
        ' The reader is closed before the label is set, so the connection is free for the next
        ' query in PantallaInicial.
        Rsl.Close()
        lblIdFiscal.Text = _identificadorFiscal
    End Sub

    Sub CargarDatosMigracion()
        Dim rs As OleDbDataReader

        'variables
        _languageCode = ""
        ' The defaults are reset first, so a missing row, or a value matching none of the cases
        ' below, keeps them.
        _isLoaded = IntConstants.GetValue(6908) <> 0

        rs = _dbConnection.ConsultaBD(StringDecoder.GetString(11824))
        If rs.Read Then

            If IsDBNull(rs.Item(StringDecoder.GetString(11917))) Then
                _isLoaded = IntConstants.GetValue(6912) <> 0
                _languageCode = ""
            Else
                ' These tests are separate Ifs, not ElseIf; each compares the same column, and the
                ' language code is read from a second column only in the two matching cases.
                If rs.Item(StringDecoder.GetString(11917)) = "" Then
                    _isLoaded = IntConstants.GetValue(6920) <> 0
                    _languageCode = ""
                End If
                If rs.Item(StringDecoder.GetString(11917)) = StringDecoder.GetString(11940) Then
                    _isLoaded = IntConstants.GetValue(6928) <> 0
                    _languageCode = rs.Item(StringDecoder.GetString(11943))
                End If
                If rs.Item(StringDecoder.GetString(11917)) = StringDecoder.GetString(11968) Then
                    _isLoaded = IntConstants.GetValue(6936) <> 0
                    _languageCode = rs.Item(StringDecoder.GetString(11943))
                End If
            End If
        End If
        rs.Close()

    End Sub

    Private Sub CancelAndClose(sender As System.Object, e As System.EventArgs) Handles cmd_Salir.Click

        ' The result is set before Close, so code that opened this form with ShowDialog receives
        ' it.
        DialogResult = CType(IntConstants.GetValue(6940), System.Windows.Forms.DialogResult)
        Me.Close()

    End Sub

    Private Sub OnFormLoad(sender As Object, e As EventArgs) Handles MyBase.Load

        ' Any ConexionBD made in a constructor is replaced by one over the same _connection; every
        ' query run from PantallaInicial goes through this instance.
        _dbConnection = New Utilidades.ConexionBD(_connection)
        _utilidades = New Utilidades.Utilidades1(_dbConnection, _dataPath, _dataSource, _nombreBD, Application.StartupPath)

        _accessLevel = _utilidades.ObtenerTipoLic

        If _nombreBD.Contains(StringDecoder.GetString(10258)) Then
            piclogo.Image = picTPV.Image
            piclogo.ErrorImage = picTPV.Image
        End If

        ' Checked after the previous block, so a database name containing both strings ends with
        ' this logo.
        If _nombreBD.Contains(StringDecoder.GetString(15936)) Then
            piclogo.Image = PicGrati.Image
            piclogo.ErrorImage = PicGrati.Image
        End If

        ' PantallaInicial runs before CargardatosBalanza.
        PantallaInicial()
        CargardatosBalanza()

    End Sub
    Sub PantallaInicial()
        'Situamos los formularios
        fr_Generales.Top = cmd_Generales.Top + cmd_Generales.Height
        fr_Generales.Left = IntConstants.GetValue(6944)

        ' fr_Otros shares fr_Generales' position, so the two frames overlap and visibility decides
        ' which one is seen.
        fr_Otros.Location = fr_Generales.Location
        fr_Otros.Visible = IntConstants.GetValue(6948) <> 0

        UpdateButtonVisibility()

        'Carga el tipo de migracion
        CargarDatosMigracion()

        MostrarConfiguracion()

        'Cargamos identificador fiscal
        Cargaridentificacionregional()

        ' The same two substrings that chose the logo in OnFormLoad decide here; otherwise
        ' UsesNewInvoices selects one of two placements of lblTapaFacturas relative to
        ' cmdFacturas.
        If _nombreBD.Contains(StringDecoder.GetString(10258)) Or _nombreBD.Contains(StringDecoder.GetString(15936)) Then
            Frame4.Visible = IntConstants.GetValue(6952) <> 0
            lblTapaFacturas.Visible = IntConstants.GetValue(6956) <> 0
            cmdFacturas.Visible = IntConstants.GetValue(6960) <> 0
        Else
            If UsesNewInvoices() Then
                lblTapaFacturas.Top = cmdFacturas.Top + IntConstants.GetValue(6964)
                lblTapaFacturas.Left = cmdFacturas.Left + IntConstants.GetValue(6968)
                lblTapaFacturas.Visible = IntConstants.GetValue(6972) <> 0
                cmdFacturas.Visible = IntConstants.GetValue(6976) <> 0
            Else
                lblTapaFacturas.Top = cmdFacturas.Top + IntConstants.GetValue(6980)
                lblTapaFacturas.Left = cmdFacturas.Left + IntConstants.GetValue(6984)
                lblTapaFacturas.Visible = IntConstants.GetValue(6988) <> 0
                cmdFacturas.Visible = IntConstants.GetValue(6992) <> 0
            End If
        End If

        ' Substring matches, unlike the next test, which needs _nombreBD to equal one of six names
        ' exactly.
        If _nombreBD.Contains(StringDecoder.GetString(15947)) Or _nombreBD.Contains(StringDecoder.GetString(15968)) Or _nombreBD.Contains(StringDecoder.GetString(15985)) Or _nombreBD.Contains(StringDecoder.GetString(16002)) Then
            optAlbaran.Visible = IntConstants.GetValue(6996) <> 0
        End If


        If _nombreBD = StringDecoder.GetString(10218) Or _nombreBD = StringDecoder.GetString(10199) Or _nombreBD = StringDecoder.GetString(10379) Or _nombreBD = StringDecoder.GetString(10350) Or _nombreBD = StringDecoder.GetString(10089) Or _nombreBD = StringDecoder.GetString(10114) Then
            cb_balanza.Visible = IntConstants.GetValue(7048) <> 0
        End If


        ' Background colours are applied last, after every visibility change above.
        coloresfondo()

    End Sub

    Sub CargarCheckDobleNumeracion()
        Dim rs As OleDbDataReader

        chkDobleNumeracion.Checked = IntConstants.GetValue(7052) <> 0

        'Comprobamos la variable
        rs = _dbConnection.ConsultaBD(StringDecoder.GetString(16009))
        ' Any row from the first query sets the check and the related visibilities, whatever its
        ' content.
        If rs.Read Then
            chkDobleNumeracion.Checked = IntConstants.GetValue(7056) <> 0
            Label23.Visible = IntConstants.GetValue(7060) <> 0
            Label26.Visible = IntConstants.GetValue(7064) <> 0
            txtUltBoleta.Visible = IntConstants.GetValue(7068) <> 0
            txtBoletaInicial.Visible = IntConstants.GetValue(7072) <> 0
        End If
        rs.Close()

        Dim Var As String = StringDecoder.GetString(16147)
        rs = _dbConnection.ConsultaBD(Var)
        If rs.Read Then
            ' The null test gives 1 or 0, and that number is compared with a looked-up constant
            ' before the column is used.
            If If(IsDBNull(rs.Item(StringDecoder.GetString(16228))), 1, 0) = IntConstants.GetValue(7076) Then
                Dim stringsType As Type = Type.GetTypeFromHandle(StringsTypeHandle.GetTypeHandle())
                Dim functionName As String = StringDecoder.GetString(16241)
                Dim args As Object() = ObjectArrayFactory.Create(IntConstants.GetValue(7080))
                args(IntConstants.GetValue(7084)) = rs.Item(StringDecoder.GetString(16228))
                ' A function on the StringsTypeHandle type, named by a decoded string, is called
                ' through late binding with the column value, and its result is compared with one
                ' string; firstMatch holds that Boolean as an Object.
                Dim firstMatch As Object = (NewLateBinding.LateGet(Nothing, stringsType, functionName, args, Nothing, Nothing, BoolArrayHolder.Value) = StringDecoder.GetString(16252))
                Dim stringsType2 As Type = Type.GetTypeFromHandle(StringsTypeHandle.GetTypeHandle())
                Dim functionName2 As String = StringDecoder.GetString(16241)
                Dim args2 As Object() = ObjectArrayFactory.Create(IntConstants.GetValue(7092))
                args2(IntConstants.GetValue(7096)) = rs.Item(StringDecoder.GetString(16228))

                ' The same late-bound call is repeated and compared with a second string; either
                ' match applies the settings below.
                If firstMatch Or (NewLateBinding.LateGet(Nothing, stringsType2, functionName2, args2, Nothing, Nothing, BoolArrayHolder.Value) = StringDecoder.GetString(16261)) Then
                    chkDobleNumeracion.Checked = IntConstants.GetValue(7104) <> 0
                    Label23.Visible = IntConstants.GetValue(7108) <> 0
                    Label26.Visible = IntConstants.GetValue(7112) <> 0
                    txtUltBoleta.Visible = IntConstants.GetValue(7116) <> 0
                    txtBoletaInicial.Visible = IntConstants.GetValue(7120) <> 0
                    chkDobleNumeracion.Visible = IntConstants.GetValue(7124) <> 0
                End If
            End If
        End If

        ' Only this second reader is closed here; the first was closed before rs was reassigned.
        rs.Close()

    End Sub

    Sub CargarCheckConteoCierreCaja()
        Dim rs As OleDbDataReader

        ' The check is cleared first, so it ends set only when all three nested tests below pass.
        chkConteoCierre.Checked = IntConstants.GetValue(7128) <> 0

        'Comprobamos la variable
        rs = _dbConnection.ConsultaBD(StringDecoder.GetString(16272))
        If rs.Read Then
            If If(IsDBNull(rs.Item(StringDecoder.GetString(12557))), 1, 0) = IntConstants.GetValue(7132) Then
                ' The column must be non-null, longer than a looked-up length and equal to one
                ' exact string; any other value leaves the check cleared.
                If rs.Item(StringDecoder.GetString(12557)).ToString.Length > IntConstants.GetValue(7136) Then
                    If rs.Item(StringDecoder.GetString(12557)).ToString = StringDecoder.GetString(16414) Then
                        chkConteoCierre.Checked = IntConstants.GetValue(7148) <> 0
                    End If

                End If
            End If
        End If
        rs.Close()


    End Sub

End Class
