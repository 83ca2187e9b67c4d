' Prepares the cash-register form when it opens and handles its help, regional-settings and
' customer-search buttons. PantallaInicial loads session data from SalesGlobals.Database, fills
' the labels and buttons, and sets control visibility from SalesGlobals.UserRole. Colours, role,
' connection and panel items live in SalesGlobals, so other forms and methods read the values set
' here. ColorearFoco only copies colours that ApplyPanelColors and ApplyMenuLayout have already
' set, so it must run after them.
Imports Utilidades
Imports App

Partial Public Class frm_Caja
    Inherits System.Windows.Forms.Form

    Public Sub PantallaInicial()

        ' Customer flags and session settings are loaded from the shared database before any
        ' control is filled.
        SalesGlobals.LoadCustomerFlags(SalesGlobals.Database)
        SalesGlobals.LoadSessionSettings(SalesGlobals.Database, SalesGlobals.ClientTag)

        ' The last invoice number comes from the database, not from this form, so it is correct
        ' even if other sales were made elsewhere.
        lblUltimaFactura.Text = CStr(SalesGlobals.Sale.ObtenerUltimoNumFacReal(SalesGlobals.Database))

        Call ApplyPanelColors()
        Call ApplyMenuLayout()
        Call ColorearFoco()

        ' Calls the category handler directly with the stored event args, so the services category
        ' is selected as if cmdServicios had been clicked.
        OnCategoryButtonClick(cmdServicios, EventArgsHolder.LastEventArgs)

        ' The second FormatNumber argument sets the digits after the decimal point, so
        ' SalesGlobals.TaxPercent decides how many decimals the payment box shows.
        CajaText_Pago.Text = FormatNumber(NumericConstants.GetInt32(31972), SalesGlobals.TaxPercent, CType(NumericConstants.GetInt32(31976), TriState), CType(NumericConstants.GetInt32(31980), TriState), CType(NumericConstants.GetInt32(31984), TriState))

        'Actualizo texto del Boton VentasActivas
        cmd_VentasActivas.Text = Replace(cmd_VentasActivas.Text, StringTable.GetString(60747), CStr(SalesGlobals.Sale.ObtenerCantidadVentasActivas(SalesGlobals.Database)))

        ' The panel item list is loaded again on each call, which replaces any list loaded before.
        SalesGlobals.PanelItems = SalesGlobals.LoadPanelItems(SalesGlobals.Database)

        SalesGlobals.HidePanelIfCompany(Frame4)
        If SalesGlobals.ViewerEnabled Then
            SalesGlobals.Viewer.MostrarTexto(SalesGlobals.ViewerTitle, StringTable.GetString(60068))
        End If

        ' Or evaluates all three Contains calls, and a role matches if it contains any of the
        ' strings anywhere, not only if it equals one.
        If SalesGlobals.UserRole.Contains(StringTable.GetString(60752)) Or SalesGlobals.UserRole.Contains(StringTable.GetString(60759)) Or SalesGlobals.UserRole.Contains(StringTable.GetString(38508)) Then
            Button3.Visible = CBool(NumericConstants.GetInt32(31988))
        End If

        ' StrComp returns 0 when the strings are equal; each call uses Text (case-insensitive) or
        ' Binary comparison depending on whether its constant is non-zero.
        If StrComp(SalesGlobals.UserRole, StringTable.GetString(60776), If(NumericConstants.GetInt32(31992) <> 0, CompareMethod.Text, CompareMethod.Binary)) = NumericConstants.GetInt32(31996) Or StrComp(SalesGlobals.UserRole, StringTable.GetString(60691), If(NumericConstants.GetInt32(32000) <> 0, CompareMethod.Text, CompareMethod.Binary)) = NumericConstants.GetInt32(32004) Or StrComp(SalesGlobals.UserRole, StringTable.GetString(60288), If(NumericConstants.GetInt32(32008) <> 0, CompareMethod.Text, CompareMethod.Binary)) = NumericConstants.GetInt32(32012) Then
            cmdFichaTecnica.Text = StringTable.GetString(60793)
        End If

        ' Both help buttons use the same position, so whichever one stays visible appears in the
        ' same place.
        HtmlHelpButton.Location = cmd_Ayuda.Location

        ' Only one branch runs, so each role changes the visibility of just one of the two help
        ' buttons.
        If StrComp(SalesGlobals.UserRole, StringTable.GetString(45767), If(NumericConstants.GetInt32(32016) <> 0, CompareMethod.Text, CompareMethod.Binary)) = NumericConstants.GetInt32(32020) Then
            HtmlHelpButton.Visible = CBool(NumericConstants.GetInt32(32024))
        Else
            cmd_Ayuda.Visible = CBool(NumericConstants.GetInt32(32028))
        End If

        'texto por defecto de busqueda de clientes
        If SalesGlobals.ShowPrices Then txtnomCliente.Text = StringTable.GetString(60820)
        SalesGlobals.DefaultRate = NumericConstants.GetInt32(32032)
        cmdTarjetaRegalo.Visible = CBool(NumericConstants.GetInt32(32036))

    End Sub

    ''' <summary>
    ''' The install date is checked only when the licence type, read as a number, matches the
    ''' constant. A licence type that is not numeric makes CDbl throw.
    ''' </summary>
    Private Function ComprobarFechaInstalacion() As Boolean

        Dim tipoLicencia As String = CStr(_utilities.ObtenerTipoLic())

        Dim FechaComprobada As Boolean = CBool(NumericConstants.GetInt32(32040))

        If If(CDbl(tipoLicencia) = NumericConstants.GetDouble(32044), 1, 0) = NumericConstants.GetInt32(32052) Then
            FechaComprobada = _utilities.ComprobarFechas(CInt(tipoLicencia))
        End If

        Return FechaComprobada

    End Function

    ''' <summary>
    ''' Copies the colorizer's zoom and focus colours and some existing control colours into
    ''' SalesGlobals, for code that colours controls later.
    ''' </summary>
    Private Sub ColorearFoco()

        SalesGlobals.StatusColorNone = _colorizer.ObtenercolorZoom1
        SalesGlobals.ButtonBackColor = _colorizer.ObtenercolorZoom2
        SalesGlobals.StatusColorTwo = _colorizer.ObtenercolorZoom3
        SalesGlobals.StatusColorThree = _colorizer.ObtenercolorZoom4

        SalesGlobals.ButtonFontColor = lblHora.ForeColor
        SalesGlobals.LabelFontColor = cmd_Salir.FlatAppearance.BorderColor

        SalesGlobals.AccentColor = _colorizer.ObtenerColor_Foco
        SalesGlobals.HighlightColor = Panel2.BackColor

    End Sub

    ''' <summary>
    ''' One handler serves both help buttons. The help file name is filled in only for the matching
    ''' role, and the path is built from the application's startup folder.
    ''' </summary>
    Private Sub cmd_Ayuda_Click(sender As Object, e As EventArgs) Handles cmd_Ayuda.Click, HtmlHelpButton.Click

        Dim fichTexto As String = ""
        If StrComp(SalesGlobals.UserRole, StringTable.GetString(45767), If(NumericConstants.GetInt32(32056) <> 0, CompareMethod.Text, CompareMethod.Binary)) = NumericConstants.GetInt32(32060) Then
            fichTexto = StringTable.GetString(60853)
        End If

        SalesGlobals.Resizer.AbrirAyuda(fichTexto, Application.StartupPath & StringTable.GetString(60942))

    End Sub

    Private Sub Bandera_Click(sender As System.Object, e As System.EventArgs) Handles Bandera.Click

        ' Instance receives the connection, user and branch, so the regional settings form works
        ' with the same session as this one.
        Dim objConfigReg As ConfRegional.frm_Principal = ConfRegional.frm_Principal.Instance(SalesGlobals.DbConnection, SalesGlobals.UserCode, SalesGlobals.UserName, SalesGlobals.Resizer, SalesGlobals.BranchCode)

        objConfigReg.Show()

    End Sub

    Private Sub cmdBuscar_Click(sender As System.Object, e As System.EventArgs) Handles cmdBuscar.Click

        Dim idClienteAux As String
        Dim objBuscarCliente As New Buscar.Clientes
        idClienteAux = objBuscarCliente.Buscar(SalesGlobals.DbConnection)
        ' Nothing is loaded when the search returns the string that means no selection.
        If StrComp(idClienteAux, StringTable.GetString(19711), If(NumericConstants.GetInt32(32064) <> 0, CompareMethod.Text, CompareMethod.Binary)) <> NumericConstants.GetInt32(32068) Then
            ' The result is split on a separator: one part is the numeric customer id and the
            ' other is the value kept in _currentCode. CLng throws if the id part is not numeric.
            Dim idCliente As String = Split(idClienteAux, StringTable.GetString(5479), NumericConstants.GetInt32(32072), CType(NumericConstants.GetInt32(32076), CompareMethod))(NumericConstants.GetInt32(32080))
            Dim UnidClienteAux As String = Split(idClienteAux, StringTable.GetString(5479), NumericConstants.GetInt32(32084), CType(NumericConstants.GetInt32(32088), CompareMethod))(NumericConstants.GetInt32(32092))
            txtnomCliente.Tag = idCliente
            txtnomCliente.Text = SalesGlobals.GetFormattedNumber(SalesGlobals.Database, CLng(idCliente))
            ' _currentCode is set before LoadCustomer runs, so that call can already read it.
            _currentCode = UnidClienteAux
            LoadCustomer(CLng(idCliente))
        End If

    End Sub

End Class
