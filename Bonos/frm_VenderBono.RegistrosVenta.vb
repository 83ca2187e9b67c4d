Imports Utilidades
Imports BonoReferences

Partial Public Class frm_VenderBono
    Inherits System.Windows.Forms.Form

    Private Sub SaveSaleRecord(ByVal _idHistorico As Long)

        Dim Consulta As String = ""
        Dim Diaventa As Date = _sale.AsignarDiaVenta(_dbConnection, AppSettings.CurrentDay)
        _taxIncluded = _sale.ObtenerImpuestoIncluido(_dbConnection)
        _taxIncluded = NumericConstants.ReadInt(5676) <> 0

        Dim iva As Double

        Dim num_sesiones As Integer = Val(txtNumSesiones.Text)
        Dim Precio As Double = FormatNumber(txtPrecio.Tag - txtDesc.Tag, _decimalDigits, NumericConstants.ReadInt(5680), NumericConstants.ReadInt(5684), NumericConstants.ReadInt(5688))
        iva = _sale.ObtenerValorImpuesto(_taxIncluded, Precio, TaxRate)

        txtPrecio.Text = FormatNumber(UnitPrice * num_sesiones, _decimalDigits, NumericConstants.ReadInt(5692), NumericConstants.ReadInt(5696), NumericConstants.ReadInt(5700))
        txtPrecio.Tag = FormatNumber(UnitPrice * num_sesiones, _decimalDigits, NumericConstants.ReadInt(5704), NumericConstants.ReadInt(5708), NumericConstants.ReadInt(5712))

        Consulta = ResourceStrings.ReadString(22857) & _idHistorico & ResourceStrings.ReadString(3012)
        Consulta = Consulta & ResourceStrings.ReadString(22872) & CurrentDate.ToShortDateString & ResourceStrings.ReadString(3012)
        Consulta = Consulta & ResourceStrings.ReadString(22885) & txtCliente.Tag & ResourceStrings.ReadString(3012)
        Consulta = Consulta & ResourceStrings.ReadString(22917) & Observation & ResourceStrings.ReadString(3012)
        Consulta = Consulta & ResourceStrings.ReadString(22936) & Replace(Precio, ResourceStrings.ReadString(25436), ".", NumericConstants.ReadInt(5716), NumericConstants.ReadInt(5720), NumericConstants.ReadInt(5724)) & ResourceStrings.ReadString(3012)
        Consulta = Consulta & ResourceStrings.ReadString(22949) & lblNomFPago.Tag & ResourceStrings.ReadString(3012)
        Consulta = Consulta & ResourceStrings.ReadString(22386) & Replace(txtDesc.Tag, ResourceStrings.ReadString(25436), ".", NumericConstants.ReadInt(5728), NumericConstants.ReadInt(5732), NumericConstants.ReadInt(5736)) & ResourceStrings.ReadString(3012)
        Consulta = Consulta & ResourceStrings.ReadString(22969) & DateTime.Now.ToShortTimeString & ResourceStrings.ReadString(3012)
        Consulta = Consulta & ResourceStrings.ReadString(22989) & VoucherId & ResourceStrings.ReadString(3012)
        Consulta = Consulta & ResourceStrings.ReadString(23022) & DateTime.Now.ToShortTimeString & ResourceStrings.ReadString(3012)
        Consulta = Consulta & ResourceStrings.ReadString(23070) & NumericConstants.ReadInt(5740) & ResourceStrings.ReadString(3012)
        Consulta = Consulta & ResourceStrings.ReadString(23098) & iva & ResourceStrings.ReadString(3012)

        '---Desglose
        If lblNomFPago.Tag = NumericConstants.ReadInt(5744) Then
            Dim ConsultaDesglose As String = ResourceStrings.ReadString(28334)
            ConsultaDesglose = ConsultaDesglose & ResourceStrings.ReadString(22714) & _idHistorico & ResourceStrings.ReadString(3012)
            ConsultaDesglose = ConsultaDesglose & ResourceStrings.ReadString(28073) & Replace(txtMixtoEfectivo.Text, ResourceStrings.ReadString(25436), ".", NumericConstants.ReadInt(5752), NumericConstants.ReadInt(5756), NumericConstants.ReadInt(5760)) & ResourceStrings.ReadString(3012) 'IMPORTE
            _dbConnection.Insert_BD_Local(ResourceStrings.ReadString(28090), ConsultaDesglose, UserName, IsLocalMode, "")

            ConsultaDesglose = ResourceStrings.ReadString(28365)
            ConsultaDesglose = ConsultaDesglose & ResourceStrings.ReadString(22714) & _idHistorico & ResourceStrings.ReadString(3012)
            ConsultaDesglose = ConsultaDesglose & ResourceStrings.ReadString(28073) & Replace(txtMixtoTarjeta.Text, ResourceStrings.ReadString(25436), ".", NumericConstants.ReadInt(5764), NumericConstants.ReadInt(5768), NumericConstants.ReadInt(5772)) & ResourceStrings.ReadString(3012) 'IMPORTE
            _dbConnection.Insert_BD_Local(ResourceStrings.ReadString(28090), ConsultaDesglose, UserName, IsLocalMode, "")
        End If

        Consulta = Consulta & ResourceStrings.ReadString(23185) & NumericConstants.ReadInt(5776) & ResourceStrings.ReadString(3012)
        Consulta = Consulta & ResourceStrings.ReadString(23217) & IIf(_taxIncluded, NumericConstants.ReadInt(5780), NumericConstants.ReadInt(5784)) & ResourceStrings.ReadString(3012)
        Consulta = Consulta & ResourceStrings.ReadString(23285) & Diaventa.ToShortDateString & ResourceStrings.ReadString(3012)
        Consulta = Consulta & ResourceStrings.ReadString(23308) & Reference & ResourceStrings.ReadString(3012)
        Consulta &= ResourceStrings.ReadString(28396)
        Consulta &= ResourceStrings.ReadString(28441)
        Consulta &= ResourceStrings.ReadString(28468)
        Consulta &= ResourceStrings.ReadString(28489)
        Consulta &= ResourceStrings.ReadString(28512)

        'guardamos la consulta
        _dbConnection.Insert_BD_Local(ResourceStrings.ReadString(28541), Consulta, UserName, IsLocalMode, "")

    End Sub

    Private Sub SaveVoucherInfo(ByVal _idHistorico As Long)
        Dim Consulta As String = ""

        Consulta = ResourceStrings.ReadString(28574) & _sale.ObtenerNumBono(_dbConnection) & ResourceStrings.ReadString(3012)
        Consulta = Consulta & ResourceStrings.ReadString(22885) & txtCliente.Tag & ResourceStrings.ReadString(3012)
        Consulta = Consulta & ResourceStrings.ReadString(22917) & VoucherId & ResourceStrings.ReadString(3012)
        '------------------------------------------------------------
        'Id servicio
        '------------------------------------------------------------
        If ServiceType = ResourceStrings.ReadString(3265) Then
            Consulta = Consulta & ResourceStrings.ReadString(28591) & txtServicio.Tag & ResourceStrings.ReadString(3012)
        Else
            Consulta = Consulta & ResourceStrings.ReadString(28610) & txtServicio.Tag & ResourceStrings.ReadString(3012)
        End If

        Consulta = Consulta & ResourceStrings.ReadString(22350) & Replace(txtPrecio.Text, ResourceStrings.ReadString(25436), ".", NumericConstants.ReadInt(5796), NumericConstants.ReadInt(5800), NumericConstants.ReadInt(5804)) & ResourceStrings.ReadString(3012) 'Precio

        Consulta = Consulta & ResourceStrings.ReadString(22386) & Replace(txtDesc.Tag, ResourceStrings.ReadString(25436), ".", NumericConstants.ReadInt(5808), NumericConstants.ReadInt(5812), NumericConstants.ReadInt(5816)) & ResourceStrings.ReadString(3012) 'Descuento,Canje

        Consulta = Consulta & ResourceStrings.ReadString(28627) & CurrentDate.ToShortDateString & ResourceStrings.ReadString(3012) 'Fecha Entrada

        Consulta = Consulta & ResourceStrings.ReadString(28650) & dtpFechaDesde.Value.ToShortDateString & ResourceStrings.ReadString(3012) 'Fecha Salida
        Consulta = Consulta & ResourceStrings.ReadString(28675) & dtpFechaHasta.Value.ToShortDateString & ResourceStrings.ReadString(3012) 'Fecha Limite
        Consulta = Consulta & ResourceStrings.ReadString(28700) & txtNumSesiones.Text & ResourceStrings.ReadString(3012) 'Num Sesiones
        Consulta = Consulta & ResourceStrings.ReadString(28727) & NumericConstants.ReadInt(5820) & ResourceStrings.ReadString(3012)

        Consulta = Consulta & ResourceStrings.ReadString(28742) & _idHistorico & ResourceStrings.ReadString(3012)

        _dbConnection.Insert_BD_Local(ResourceStrings.ReadString(21668), Consulta, UserName, IsLocalMode, "")

    End Sub

    Private Sub ShowDebtInfo(sender As System.Object, e As System.EventArgs) Handles cmdDeuda.Click
        Dim deuda As Double = NumericConstants.ReadDouble(5824)
        If _sale.TieneDeuda(_dbConnection, txtCliente.Tag, deuda) Then
            lblDeudaCliente.Text = FormatNumber(deuda, _decimalDigits, NumericConstants.ReadInt(5832), NumericConstants.ReadInt(5836), NumericConstants.ReadInt(5840))
            Panel6.Visible = NumericConstants.ReadInt(5844) <> 0
        End If
        Dim deudaHBono As Double = CalculateBalanceDue()

        lblInfoDeuda.Text = ResourceStrings.ReadString(28767) & txtCliente.Text & ResourceStrings.ReadString(28790) & FormatNumber(deudaHBono, _decimalDigits, NumericConstants.ReadInt(5848), NumericConstants.ReadInt(5852), NumericConstants.ReadInt(5856))
        fr_botones.Enabled = NumericConstants.ReadInt(5860) <> 0
        Panel1.Enabled = NumericConstants.ReadInt(5864) <> 0
        frInfoDeuda.Top = NumericConstants.ReadInt(5868)
        frInfoDeuda.Left = NumericConstants.ReadInt(5872)
        frInfoDeuda.Size = Panel5.Size
        frInfoDeuda.Visible = NumericConstants.ReadInt(5876) <> 0

    End Sub
End Class
