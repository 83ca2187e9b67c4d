' Runs the main services form as a single shared instance and holds its startup setup, database
' hookups and event handlers. Instance builds the form on the first request and later only brings
' it to the front. Closing the form, or failing the license check when it is first shown, clears
' the shared instance so the next request builds a new form. Every edit handler here calls
' ModoCambios only when both _canModify, read in lanzarPrincipal, and _changeModeEnabled are set.
' The recovery search, the description lookup and the expiry dialog all use the Access connection
' held in _accessConnection.
Imports System.Globalization
Imports System.IO
Imports System.Reflection
Imports System.Windows
Imports Microsoft.Win32

Partial Public Class frm_Principal
    Inherits Form

#Region "DECLARACIONES"

#End Region

    ''' <summary>
    ''' The parameters are used only when the form is created. While a form exists, later calls
    ''' ignore them and just activate that same form, so a second request with another connection
    ''' still returns the first form.
    ''' </summary>
    Public Shared ReadOnly Property Instance(conexion As OleDb.OleDbConnection, disco As String, proc As String, tamaño As Utilidades.Redimensionar, idiomaTrad As String) As frm_Principal
        Get
            If _currentInstance Is Nothing Then
                _currentInstance = New frm_Principal(conexion, disco, proc, tamaño, idiomaTrad)
            Else
                _currentInstance.Activate()
            End If
            Return _currentInstance
        End Get
    End Property
    Public Sub lanzarPrincipal()
        ' Change mode stays off until the form is set up, so its events do not call ModoCambios.
        _changeModeEnabled = False
        _changeModeEnabled = True

        ' The colorizer gets the shared connection, disk and filter, plus a key made of the
        ' executing assembly's name, a dot, and this form's full type name. ColorearFormulario and
        ' the modify restriction below both depend on that key.
        _colorizer = New Utilidades.Colorear(_accessConnection, _disk, _codeFilter, Reflection.Assembly.GetExecutingAssembly.GetName.Name & "." & Me.GetType().ToString)
        _colorizer.ColorearFormulario(Me)
        ' The stored dimensions are read first and passed with the current size to CambiarTamaño.
        ' The fields are then reset to the size the form now has, so later resizes start from it.
        _resizer.ObtenerDimensiones(_formWidth, _formHeight)
        _resizer.CambiarTamaño(Me, Me.Width, Me.Height, _formWidth, _formHeight, True)
        _formWidth = Me.Width
        _formHeight = Me.Height
        ' This flag is the first half of the gate that every ModoCambios call in this file checks,
        ' so a form without modify rights never enters change mode.
        _canModify = _colorizer.ObtenerRestriccionModificar(Me.Name)
    End Sub
    Public Sub AbroConexionInformes()
        ' The reports database sits in the Datos folder under the startup path. The connection is
        ' only created here and is not opened.
        Dim CadenaConexion As String = "Provider = Microsoft.ACE.OLEDB.12.0 ; Data Source = " & Application.StartupPath & "\Datos\Informes.mdb"
        _reportsConnection = New OleDb.OleDbConnection(CadenaConexion)

    End Sub
    ''' <summary>
    ''' Lets the user pick an .mdb file and replaces _accessConnection with an ACE OLE DB connection
    ''' to it. The new connection is assigned before Open, so it stays in the field even when Open
    ''' throws inside the inner Try.
    ''' </summary>
    Private Sub OpenDatabaseFile()
        Dim cadconexart1 As String

        Dim openFileDialog1 As New OpenFileDialog()

        openFileDialog1.Title = "Abre la tabla de Servicios"

        'Establesco el directorio inicial que quiero que recuerde

        openFileDialog1.InitialDirectory = Application.StartupPath
        openFileDialog1.Filter = "Web files (*.MDB)|*.mdb"
        openFileDialog1.FilterIndex = 1
        openFileDialog1.RestoreDirectory = True

        ' Cancelling the dialog leaves the current connection as it is.
        If openFileDialog1.ShowDialog() = Windows.Forms.DialogResult.OK Then
            Try
                Dim NombreTabla As String
                NombreTabla = openFileDialog1.FileName


                If NombreTabla.Length > 0 Then

                    Select Case 1

                        Case 1

                            cadconexart1 = "Provider = Microsoft.ACE.OLEDB.12.0 ; Data Source = " & NombreTabla
                            _accessConnection = New OleDb.OleDbConnection(cadconexart1)
                            Try
                                _accessConnection.Open()
                            Catch ex As Exception

                            End Try

                            Exit Select

                    End Select

                End If

            Catch ex As Exception
                MessageBox.Show("Ha habido un error al obtener la tabla de Servicios" & vbCrLf & ex.Message)
            End Try

        Else
        End If
    End Sub
    ''' <summary>
    ''' The recovery dialog returns one delimited string, and an empty result means nothing was
    ''' chosen. Otherwise the grid is reloaded first, so the recovered row is present, and then
    ''' searched for an exact match. Finally MostrarServicio shows the row the search landed on.
    ''' </summary>
    Private Sub SearchRecoveredService(sender As Object, e As EventArgs) Handles cmdRecuperar.Click

        'busca un valor concreto en una columna determinada. Cuando lo encuentre, te posicionará ahí

        Dim obj_buscar As New Recuperar.Servicios
        Dim DatosRecup As String
        DatosRecup = obj_buscar.Recuperar(_accessConnection)

        If DatosRecup <> General.Cadena_Vacia Then

            cargarGridServicios()

            ' Both parts come from the same split on General.SepDatosRecup. The element at
            ' General.Dos is the value to find and the one at General.Uno is the column to search.
            Dim buscpor As String = Split(DatosRecup, General.SepDatosRecup)(General.Dos)
            Dim buscporCol As String = Split(DatosRecup, General.SepDatosRecup)(General.Uno)
            BuscarEnGrid(buscpor, buscporCol, General.Modo_Search.Igual, General.columnaTabla, grid_Servicios)
            MostrarServicio()

        End If
    End Sub

    ''' <summary>
    ''' Returns how many rows remain visible after filtering by section. For example, seccion "A"
    ''' gives the filter "Seccion = 'A'", while an empty seccion sets an empty filter and shows
    ''' every row. It returns zero when the services binding source has no data yet, and also
    ''' returns zero after showing the message if anything throws.
    ''' </summary>
    Public Function Filtrar_DataGridView(seccion As String, BindingSource As BindingSource, DataGridView As DataGridView) As Integer
        If _servicesBindingSource.DataSource Is Nothing Then
            Return General.NumeroCero
        End If
        Try
            Dim Filtro As String = String.Empty
            'busco la sección seleccionada entre los elementos de la tabla PuntosVenta, y de ahí recupero las TPV que se muestran.

            If seccion <> General.Cadena_Vacia Then
                Filtro = "Seccion = '" & seccion & "'"
            End If


            BindingSource.Filter = Filtro
            DataGridView.DataSource = BindingSource.DataSource
            Return BindingSource.Count
        Catch ex As Exception
            MsgBox(ex.Message.ToString, vbOKOnly + vbInformation)
        End Try

        Return General.NumeroCero

    End Function

    ''' <summary>
    ''' This is the shared change-mode gate. ModoCambios runs only when the user may modify and
    ''' setup has enabled change mode.
    ''' </summary>
    Private Sub OnFormFieldChanged(sender As Object, e As EventArgs)
        If _canModify AndAlso _changeModeEnabled Then
            ModoCambios()
        End If
    End Sub

    Private Sub OnShowInTillChanged(sender As Object, e As EventArgs) Handles chMostrarEnCaja.CheckedChanged
        If _canModify AndAlso _changeModeEnabled Then
            ModoCambios()
        End If
    End Sub

    ''' <summary>
    ''' Val reads the label's leading number, so "3" becomes 4. Changing the text raises
    ''' OnPositionChanged, which can put the form into change mode.
    ''' </summary>
    Private Sub ShowNextPage(sender As Object, e As EventArgs) Handles bt_botonSig.Click
        lblPos.Text = Val(lblPos.Text) + General.Uno
        bt_botonAnt.Visible = True
    End Sub

    ''' <summary>
    ''' For example, "1" becomes 0, which is below 1, so the previous button is hidden. Because the
    ''' button is hidden there, it cannot take the position negative.
    ''' </summary>
    Private Sub ShowPreviousPage(sender As Object, e As EventArgs) Handles bt_botonAnt.Click
        lblPos.Text = Val(lblPos.Text) - General.Uno
        If Val(lblPos.Text) < General.Uno Then bt_botonAnt.Visible = False
    End Sub

    ''' <summary>
    ''' The typed key is replaced by whatever Comprobaciones returns for it, with the sender box and
    ''' _tipoIva passed along. The same check covers both tax boxes, the price and the margin.
    ''' </summary>
    Private Sub FilterNumericKeyPress(sender As Object, e As KeyPressEventArgs) Handles txtSegundoImpuesto.KeyPress, txtImpuesto.KeyPress, txtPrecio.KeyPress, txtMargen.KeyPress
        Dim c As Utilidades.Comprobaciones = New Utilidades.Comprobaciones
        e.KeyChar = c.textoNumerico(e.KeyChar, sender, _tipoIva)
    End Sub

    ''' <summary>
    ''' The duration box accepts only the key that textoSoloNumeros returns.
    ''' </summary>
    Private Sub FilterDigitsKeyPress(sender As Object, e As KeyPressEventArgs) Handles txtDuracion.KeyPress
        Dim c As Utilidades.Comprobaciones = New Utilidades.Comprobaciones
        e.KeyChar = c.textoSoloNumeros(e.KeyChar)
    End Sub

    Private Sub OnGridChanged(sender As Object, e As EventArgs)
        If _canModify AndAlso _changeModeEnabled Then
            ModoCambios()
        End If
    End Sub

    Private Sub OnPositionChanged(sender As Object, e As EventArgs) Handles lblPos.TextChanged
        If _canModify AndAlso _changeModeEnabled Then
            ModoCambios()
        End If
    End Sub
    Private Sub OnTaxChanged(sender As Object, e As EventArgs)
        If _canModify AndAlso _changeModeEnabled Then
            ModoCambios()

        End If
    End Sub

    ''' <summary>
    ''' A code that does not parse as a Long in the current culture returns an empty name without
    ''' querying. The parsed value is written back with the invariant culture, so "0042" becomes
    ''' "... where Codigo = 42". If no row matches, the result is an empty string.
    ''' </summary>
    Public Function obtenernomServXCodigo(codigo As String) As String
        Dim nombre As String = ""
        Dim valorCodigo As Long
        If Not Long.TryParse(codigo, NumberStyles.Integer, CultureInfo.CurrentCulture, valorCodigo) Then
            Return nombre
        End If
        Dim orden2 As String = "select * from Servicios where Codigo = " & valorCodigo.ToString(CultureInfo.InvariantCulture)
        Dim dataread As DataTableReader = _database.ConsultaBD_DataTableReader(orden2)
        If dataread.Read Then
            nombre = dataread(General.campoServicios)
        End If
        Return nombre
    End Function
    ''' <summary>
    ''' Checks code, name, price, tax, duration and section in that order and stops at the first
    ''' missing one. For a missing text field it shows a message and moves focus there; a missing
    ''' section only shows the message.
    ''' </summary>
    Private Function ValidateServiceFields() As Boolean
        If txtcodigo.Text.Length > General.NumeroCero Then
            If txtnombre.Text.Length > General.NumeroCero Then
                If txtPrecio.Text.Length > General.NumeroCero Then
                    If txtImpuesto.Text.Length > General.NumeroCero Then
                        If txtDuracion.Text.Length > General.NumeroCero Then
                            If lblSeccionSeleccionada.Tag <> General.Cadena_Vacia Then
                                Return True
                            Else
                                MsgBox("Necesita elegr una sección", MsgBoxStyle.OkOnly + MsgBoxStyle.Exclamation, "FALTA INFORMACION ")
                                Return True
                            End If


                        Else
                            MsgBox("Necesita establcer una duración al servicio ", MsgBoxStyle.OkOnly + MsgBoxStyle.Exclamation, "FALTA INFORMACION ")
                            txtDuracion.Focus()
                            Return True

                        End If

                    Else
                        MsgBox("Necesita establecer un Impuesto ", MsgBoxStyle.OkOnly + MsgBoxStyle.Exclamation, "FALTA INFORMACION ")
                        txtImpuesto.Focus()
                        Return True

                    End If

                Else
                    MsgBox("Necesita establecer el Precio del servicio ", MsgBoxStyle.OkOnly + MsgBoxStyle.Exclamation, "FALTA INFORMACION ")
                    txtPrecio.Focus()
                    Return True
                End If
            Else
                MsgBox("Necesita escribr un Nombre ", MsgBoxStyle.OkOnly + MsgBoxStyle.Exclamation, "FALTA INFORMACION ")
                txtnombre.Focus()
                Return True
            End If

        Else

            MsgBox("Necesita escribir un Codigo ", MsgBoxStyle.OkOnly + MsgBoxStyle.Exclamation, "FALTA INFORMACION ")
            txtcodigo.Focus()
            Return True


        End If
    End Function

    Private Function GetServiceDescription(contador As String) As Object
        Dim nombre As String = ""

        ' The single "?" placeholder is bound by position, so the parameter's empty name does not
        ' matter. Only rows whose Identificador is 'S' are considered.
        Dim orden2 As New OleDb.OleDbDataAdapter("select * from RelacServicios where Identificador = 'S' and Contador = ?", _accessConnection)
        orden2.SelectCommand.Parameters.Add(New OleDb.OleDbParameter("", contador))
        Dim tabla As New DataTable
        orden2.Fill(tabla)
        Dim dataread As DataTableReader = tabla.CreateDataReader()
        ' Only the first matching row is read. With no match, the result is an empty string.
        If dataread.Read Then
            nombre = dataread(General.campoServicios)
        End If
        Return nombre
    End Function

    ''' <summary>
    ''' This runs once the form is first displayed. On an invalid license the expiry dialog is shown
    ''' modally, then the shared instance is cleared before closing, so the next Instance call
    ''' creates a new form.
    ''' </summary>
    Private Sub CheckLicenseExpiry(sender As Object, e As EventArgs) Handles Me.Shown
        If Not IsLicenseValid() = True Then
            Dim frmModCad As New Avisos.frmModCaducado(_accessConnection, _disk, _codeFilter, _resizer, _durationText)
            frmModCad.ShowDialog()
            _currentInstance = Nothing
            Me.Close()
        End If


    End Sub

    Private Function IsLicenseValid() As Boolean
        Dim tipoLicencia As String = _licenseManager.ObtenerTipoLic
        Dim dev As Boolean = True
        ' Only license type 2 is checked against its dates; every other type counts as valid.
        If tipoLicencia = 2 Then 'Comprobamos las fechas
            dev = _licenseManager.ComprobarFechas(tipoLicencia)

        End If
        Return dev
    End Function
    Private Sub OnPhotoButtonClick(sender As Object, e As EventArgs) Handles lblFoto.Click, picImagenTPV.Click
        ObtenerFoto()
    End Sub

    Public Sub ObtenerFoto()
        Dim openFileDialog1 As New OpenFileDialog()

        openFileDialog1.Title = "Abre una imagen"

        openFileDialog1.InitialDirectory = Application.StartupPath
        openFileDialog1.Filter = "Web files (*.jpg)|*.jpg"
        openFileDialog1.FilterIndex = 1
        openFileDialog1.RestoreDirectory = True
        If openFileDialog1.ShowDialog() = Windows.Forms.DialogResult.OK Then
            Dim imagen As String = openFileDialog1.FileName
            If imagen.Length > General.NumeroCero Then
                ' The file path is kept in the Tag along with the loaded picture. Both are set
                ' even when the change-mode gate is closed; only ModoCambios depends on the gate.
                picImagenTPV.Tag = imagen
                picImagenTPV.Load(imagen)
                If _canModify AndAlso _changeModeEnabled Then
                    ModoCambios()
                End If
            End If
        Else

        End If

    End Sub

    Private Sub OnFormClosingClearInstance(sender As Object, e As FormClosingEventArgs) Handles Me.FormClosing
        ' Without this, Instance would try to activate a form that has been closed instead of
        ' creating a new one.
        _currentInstance = Nothing

    End Sub

    Private Sub ClearPhoto(sender As Object, e As EventArgs) Handles cmdQuitarImagen.Click
        ' Unlike loading a photo, clearing it happens only when the gate is open. The Tag is reset
        ' together with the image.
        If _canModify AndAlso _changeModeEnabled Then
            picImagenTPV.Image = Nothing
            picImagenTPV.Tag = ""
            ModoCambios()
        End If
    End Sub

    Private Sub ShowAssemblyName(sender As Object, e As EventArgs) Handles ImagenTitulo.Click
        lblDll.Text = Reflection.Assembly.GetExecutingAssembly.GetName.Name
        lblDll.Visible = True

    End Sub

    Public Function obtenerNombreBD() As String
        Dim nombre As String = ""
        ' The name comes from the file name of the connection's data source, or from Database when
        ' the connection-string test holds. It is always returned in upper case.
        nombre = Split(Path.GetFileName(_accessConnection.DataSource), "")(0)
        If LCase(_accessConnection.ConnectionString).Contains("") Or LCase(_accessConnection.ConnectionString).Contains("") Then nombre = _accessConnection.Database
        Return UCase(nombre)
    End Function


End Class
