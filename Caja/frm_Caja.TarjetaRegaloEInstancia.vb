' Runs several cash-register form actions. A gift-card button opens a modal amount dialog; when it
' is accepted, a gift-card line is built from the amount and sold through Venta while
' CurrentSection holds a temporary value, and then the deposit panels are laid out. Another button
' opens an observations dialog placed between Button2 and Button6. A timer steps lblMovimiento
' toward grid_Detalles. A shared Instance property reuses one cached form. Further helpers size
' and translate the form, build a report connection and derive the database name.
Imports App

Partial Public Class frm_Caja
    Inherits System.Windows.Forms.Form

#Region "Tarjeta Regalo"

    Private Sub ShowGiftCardDeposit(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdTarjetaRegalo.Click
        fr_UltimaVenta.Visible = NumericConstants.GetValue(34916) <> 0
        HtmlHelpButton.Visible = NumericConstants.GetValue(34920) <> 0
        cmd_Ayuda.Visible = NumericConstants.GetValue(34924) <> 0

        Dim izquierda = NumericConstants.GetValue(34928)
        Dim arriba = NumericConstants.GetValue(34932)

        ' Each offset adds ChildPanel's position to frCliente's position, then the configured
        ' offsets. For example, ChildPanel.Left 10 and frCliente.Left 200 give X = 210 +
        ' izquierda.
        Dim ubicacionFormHijo As Point = New Point(Me.ChildPanel.Left + Me.frCliente.Left + izquierda, Me.ChildPanel.Top + Me.frCliente.Top + arriba + NumericConstants.GetValue(34936))
        ' The height adds HtmlHelpButton and cmdFichaTecnica to frCliente, so the dialog can cover
        ' all three areas.
        Dim tamanoFormHijo As Size = New Size(Me.frCliente.Width + NumericConstants.GetValue(34940), Me.frCliente.Height + Me.HtmlHelpButton.Height + Me.cmdFichaTecnica.Height)

        Dim importe As New frmImporteDinDep(ubicacionFormHijo, tamanoFormHijo, NumericConstants.GetValue(34944) <> 0)

        Dim usuarioContinua As DialogResult = importe.ShowDialog

        ' Only a dialog result equal to the configured value sells the card. Any other result
        ' skips straight to disposal.
        If usuarioContinua = NumericConstants.GetValue(34948) Then

            ' importe.Valor is read here, before the dialog is disposed below.
            Dim tarjeta As SalesGlobals.ProductLine = SalesGlobals.Sale.CrearItemTarjetaRegalo(importe.Valor)
            ' Venta runs while CurrentSection holds this value. The value is replaced right after the
            ' sale is added.
            SalesGlobals.CurrentSection = StringTable.GetString(65462)
            Me.Venta(tarjeta)

            SalesGlobals.CurrentSection = StringTable.GetString(8599)
            lblinfoTarjetaRegalo.Location = Label22.Location
            lblinfoTarjetaRegalo.Visible = NumericConstants.GetValue(34952) <> 0
            Label22.Visible = NumericConstants.GetValue(34956) <> 0
            lblNomCliDinDep.Text = Me.txtnomCliente.Text
            ' When the name's length equals the configured value, a fixed table string replaces
            ' the copied name.
            If txtnomCliente.Text.Length = NumericConstants.GetValue(34960) Then lblNomCliDinDep.Text = StringTable.GetString(53015)

            frInfoDinDep.Location = fr_ItemsTactil.Location
            frInfoDinDep.Visible = NumericConstants.GetValue(34964) <> 0
            ' The panel fills ChildPanel from the grid's bottom-left corner. For example, grid Top
            ' 100 and Height 300 give Top 400, and with ChildPanel.Height 600 the panel's Height
            ' is 200.
            frTerminarIngresoDeposito.Top = Me.grid_Detalles.Top + Me.grid_Detalles.Height
            frTerminarIngresoDeposito.Left = Me.grid_Detalles.Left
            frTerminarIngresoDeposito.Height = Me.ChildPanel.Height - frTerminarIngresoDeposito.Top
            frTerminarIngresoDeposito.Width = Me.ChildPanel.Width - frTerminarIngresoDeposito.Left
            frTerminarIngresoDeposito.BackColor = Me.ChildPanel.BackColor
            cmdFichaTecnica.Visible = NumericConstants.GetValue(34968) <> 0
            frTerminarIngresoDeposito.Visible = NumericConstants.GetValue(34972) <> 0
            cmdDescuentoXImporte.Visible = NumericConstants.GetValue(34976) <> 0
            cmdDescuentoXPorcentaje.Visible = NumericConstants.GetValue(34980) <> 0
        End If
        ' Disposal runs whether the dialog was accepted or not.
        importe.Dispose()

    End Sub

#End Region

    Private Sub ShowGiftCardObservations(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button6.Click
        Dim UbicacionFrmHijo As Point
        UbicacionFrmHijo.X = Button2.Left
        ' The dialog sits a configured distance above Button2. Its width spans from Button2's left
        ' edge to Button6's right edge; for example, Button2.Left 100 and Button6.Left 400 with
        ' Width 80 give 380.
        UbicacionFrmHijo.Y = Button2.Top - NumericConstants.GetValue(34984)

        Dim TamañoFrmHijo As Size

        TamañoFrmHijo.Height = NumericConstants.GetValue(34988)
        TamañoFrmHijo.Width = Button6.Left + Button6.Width - Button2.Left

        Dim frm As frmObsFinalesVales_TarjetasRegalo
        frm = New frmObsFinalesVales_TarjetasRegalo(NumericConstants.GetValue(34992) <> 0, UbicacionFrmHijo, TamañoFrmHijo)
        frm.ShowDialog()
        frm.Dispose()
    End Sub

    Private Sub AnimateMovimiento(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tmrMovimientoItem.Tick
        ' The edge test is mapped to 1 or 0 and compared with a configured value. On a match, the
        ' timer is switched off and the label's visibility set; otherwise each tick moves the
        ' label by configured steps.
        If If(lblMovimiento.Left < Me.grid_Detalles.Left, 1, 0) = NumericConstants.GetValue(34996) Then
            'Este es el límite al que quiero llegar
            tmrMovimientoItem.Enabled = NumericConstants.GetValue(35000) <> 0
            lblMovimiento.Visible = NumericConstants.GetValue(35004) <> 0
        Else
            lblMovimiento.Left = lblMovimiento.Left + NumericConstants.GetValue(35008)
            lblMovimiento.Top = lblMovimiento.Top - NumericConstants.GetValue(35012)
        End If
    End Sub

    ''' <summary>
    ''' The arguments are used only when no cached form exists. Later calls ignore them, activate
    ''' the existing form and return it.
    ''' </summary>
    Public Shared ReadOnly Property Instance(ByVal conexion As OleDb.OleDbConnection,
                                             ByVal disco As String, ByVal proc As String,
                                             ByVal tamaño As Utilidades.Redimensionar,
                                             ByVal idiomaTrad As String) As frm_Caja
        Get
            If _cachedInstance Is Nothing Then
                _cachedInstance = New frm_Caja(conexion, disco, proc, tamaño, idiomaTrad)
            Else
                _cachedInstance.Activate()
            End If
            Return _cachedInstance
        End Get
    End Property

    ''' <summary>
    ''' Se dispara el form principal.
    ''' </summary>
    ''' <remarks></remarks>
    Public Sub lanzarPrincipal()
        InitializeComponent()
        _colorizer.ColorearFormulario(Me)
        SalesGlobals.Resizer.ObtenerDimensiones(_previousWidth, _previousHeight)
        ' _previousWidth and _previousHeight come from ObtenerDimensiones here. Afterwards they are
        ' overwritten with the form's current width and height.
        SalesGlobals.Resizer.CambiarTamaño(Me, Me.Width, Me.Height, _previousWidth, _previousHeight, False)
        ' After rescaling, the current size becomes the stored baseline.
        _previousWidth = Me.Width
        _previousHeight = Me.Height
        ' Translation runs after resizing, once the controls exist.
        TranslateFormIfNeeded()
    End Sub

    ''' <summary>
    ''' Abro conexion para manejo de informes
    ''' </summary>
    ''' <remarks></remarks>
    Public Sub AbroConexionInformes()
        Dim cadena As String

        ' The Jet file is looked up in the application's startup folder. The connection object is
        ' only constructed here, not opened.
        cadena = "Provider=Microsoft.Jet.OLEDB.4.0; Data Source=" & Application.StartupPath &
                 "\adbd.mdb"

        SalesGlobals.SecondaryConnection = New OleDb.OleDbConnection(cadena)
    End Sub

    Public Function obtenerNombreBD() As String
        'Obtengo el nombre de la BD a la que me he conectado
        Dim BaseDeDatos As String = ""
        ' The name is the file name of DataSource up to its first dot; for example,
        ' "C:\datos\ventas.mdb" yields "ventas", returned as "VENTAS".
        BaseDeDatos = Split(IO.Path.GetFileName(SalesGlobals.DbConnection.DataSource), ".")(0)
        ' When the connection string contains either marker, the connection's Database property
        ' replaces the file-derived name.
        If LCase(SalesGlobals.DbConnection.ConnectionString).Contains("northwind") Or LCase(SalesGlobals.DbConnection.ConnectionString).Contains("adbd") Then
            BaseDeDatos = SalesGlobals.DbConnection.Database
        End If
        Return UCase(BaseDeDatos)
    End Function

End Class
