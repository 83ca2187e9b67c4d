' Sets up a payment-collection form. The constructor builds the colorizer first, because
' lanzarPrincipal uses it right after creating the controls, colouring them, resizing them and
' placing the form. Translation runs next, once the controls exist. For a real customer, the
' customer data is copied and the debt button may be shown. The total, amount given and change
' boxes are then filled.
Imports App

Partial Public Class frmCobrar_Estetica
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Each starting value comes from a NumericConstants lookup, and the Boolean fields are true
    ''' when that lookup is non-zero.
    ''' </summary>
    Private _boletaSelected As Boolean = NumericConstants.GetInt32(15184) <> 0
    Private _appliedVoucher As Long = NumericConstants.GetInt32(15188)
    Private _giftCard As Long = NumericConstants.GetInt32(15192)
    Private _importeVale As Double = NumericConstants.GetDouble(15196)
    Private _giftCardAmount As Double = NumericConstants.GetDouble(15204)
    Private _isCardPayment As Boolean = NumericConstants.GetInt32(15212) <> 0
    Private _writingCashBox As Boolean = NumericConstants.GetInt32(15216) <> 0
    Private _writingCardBox As Boolean = NumericConstants.GetInt32(15220) <> 0
    Private _leaveAsDebt As Boolean = NumericConstants.GetInt32(15224) <> 0
    Private _depositUsed As Boolean = NumericConstants.GetInt32(15228) <> 0
    Private _depositAmount As Double = NumericConstants.GetDouble(15232)
    Private _handOutVoucher As Boolean = NumericConstants.GetInt32(15240) <> 0
    Private _voucherBalance As Double = NumericConstants.GetDouble(15244)
    Private _giftCardBalance As Double = NumericConstants.GetDouble(15252)
    Private _voucherOriginal As Double = NumericConstants.GetDouble(15260)
    Private _importeTarjetaOriginal As Double = NumericConstants.GetDouble(15268)
    Private _emailRecipient As String = ""
    Private _emailSender As String = ""
    Private _companyName As String = ""

    Public Sub New(posicion As Point, tamaño As Size, total As Double, cliente As Object, ingresoDinDep As Boolean, fechaVentaCaja As Date, _empleado As Object)

        ' Must be created before lanzarPrincipal, whose ColorearFormulario call reads it. Its name
        ' argument joins the assembly name, a string-table entry and the form's type name.
        _colorizer = New Utilidades.Colorear(SalesGlobals.DbConnection, SalesGlobals.UserCode, SalesGlobals.UserName, System.Reflection.Assembly.GetExecutingAssembly.GetName.Name + StringTable.GetString(6608) + Me.GetType.ToString)

        _employee = _empleado
        lanzarPrincipal(tamaño, posicion)
        TranslateFormIfNeeded()

        ' Reference comparison: when the stored placeholder object is passed, no customer fields
        ' are set and the debt-button check is skipped.
        If cliente Is ObjectHolder.StoredObject Then
        Else
            _customer = cliente
            _customerCode = _customer.RecordId
            _customerLabel = _customer.Code & ", " & _customer.Description
            _incomeInCashOrDeposit = ingresoDinDep
            If _customerCode > NumericConstants.GetInt32(15276) Then
                ' The If operator turns the flag into 1 or 0 so it can be compared with the
                ' numeric lookup.
                If (If(_incomeInCashOrDeposit, 1, 0)) = NumericConstants.GetInt32(15280) Then
                    cmdDeuda.Visible = NumericConstants.GetInt32(15284) <> 0
                    cmdDeuda.Location = cmdTerminarVenta.Location
                End If
            End If
        End If
        ' FormatNumber takes SalesGlobals.TaxPercent as its count of decimal places.
        txtTotal.Text = FormatNumber(total, SalesGlobals.TaxPercent, TriState.UseDefault, TriState.UseDefault, TriState.UseDefault)
        txtEntrega.Text = FormatNumber(0, SalesGlobals.TaxPercent, TriState.UseDefault, TriState.UseDefault, TriState.UseDefault)
        txtCambio.Text = FormatNumber(0, SalesGlobals.TaxPercent, TriState.UseDefault, TriState.UseDefault, TriState.UseDefault)
        _saleDate = fechaVentaCaja
        ' Runs on every path, so the debt button always sits where the finish-sale button is,
        ' whether or not it was made visible.
        cmdDeuda.Location = cmdTerminarVenta.Location
    End Sub
    'Carga los textos multiidioma
    Private Sub TranslateFormIfNeeded()
        'Aplicar multiidioma a labels
        If SalesGlobals.BranchCode <> "Español" Then
            ' Translation runs for any BranchCode other than "Español" and replaces the shared
            ' Languages instance each time.
            SalesGlobals.Languages = New Utilidades.Idiomas
            SalesGlobals.Languages.TraducirFormulario(SalesGlobals.DbConnection, Me)
        End If
    End Sub
    Public Sub lanzarPrincipal(ByVal tamaño As System.Drawing.Size, ByVal posicion As System.Drawing.Point)
        InitializeComponent()
        _colorizer.ColorearFormulario(Me)
        ' Scales the form from its designer size to the requested size before it is positioned.
        SalesGlobals.Resizer.CambiarTamaño(Me, Me.Width, Me.Height, tamaño.Width, tamaño.Height, True)
        Me.Top = posicion.Y
        Me.Left = posicion.X
    End Sub

End Class
