Namespace My.Resources

    ''' <summary>The part's resources (Resources.resx), by name.</summary>
    <Global.Microsoft.VisualBasic.HideModuleName()>
    Friend Module Resources
        Private _manager As Global.System.Resources.ResourceManager
        Friend Property Culture As Global.System.Globalization.CultureInfo

        Friend ReadOnly Property ResourceManager As Global.System.Resources.ResourceManager
            Get
                If _manager Is Nothing Then _manager = New Global.System.Resources.ResourceManager("Caja.Resources", GetType(Resources).Assembly)
                Return _manager
            End Get
        End Property

        Friend ReadOnly Property msgError_SELECT_SERVICIOS_PV() As String
            Get
                Return ResourceManager.GetString("msgError_SELECT_SERVICIOS_PV", Culture)
            End Get
        End Property

        Friend ReadOnly Property msgError_SELECT_PRODUCTOS() As String
            Get
                Return ResourceManager.GetString("msgError_SELECT_PRODUCTOS", Culture)
            End Get
        End Property

        Friend ReadOnly Property msgError_SELECT_FAMILIAS3() As String
            Get
                Return ResourceManager.GetString("msgError_SELECT_FAMILIAS3", Culture)
            End Get
        End Property

        Friend ReadOnly Property msgError_SELECT_PACK6() As String
            Get
                Return ResourceManager.GetString("msgError_SELECT_PACK6", Culture)
            End Get
        End Property

        Friend ReadOnly Property msg_Servicio() As String
            Get
                Return ResourceManager.GetString("msg_Servicio", Culture)
            End Get
        End Property

        Friend ReadOnly Property msg_Producto() As String
            Get
                Return ResourceManager.GetString("msg_Producto", Culture)
            End Get
        End Property

        Friend ReadOnly Property msg_Familia() As String
            Get
                Return ResourceManager.GetString("msg_Familia", Culture)
            End Get
        End Property

        Friend ReadOnly Property msg_Pack() As String
            Get
                Return ResourceManager.GetString("msg_Pack", Culture)
            End Get
        End Property

        Friend ReadOnly Property idioma_defecto() As String
            Get
                Return ResourceManager.GetString("idioma_defecto", Culture)
            End Get
        End Property

        Friend ReadOnly Property msg_AyDefecto() As String
            Get
                Return ResourceManager.GetString("msg_AyDefecto", Culture)
            End Get
        End Property

        Friend ReadOnly Property msg_AyCodBarras() As String
            Get
                Return ResourceManager.GetString("msg_AyCodBarras", Culture)
            End Get
        End Property

        Friend ReadOnly Property msg_AyEspecieDineroDepen() As String
            Get
                Return ResourceManager.GetString("msg_AyEspecieDineroDepen", Culture)
            End Get
        End Property

        Friend ReadOnly Property msg_AyTipoCaja() As String
            Get
                Return ResourceManager.GetString("msg_AyTipoCaja", Culture)
            End Get
        End Property

        Friend ReadOnly Property msg_AyEmpleadoUnico() As String
            Get
                Return ResourceManager.GetString("msg_AyEmpleadoUnico", Culture)
            End Get
        End Property

        Friend ReadOnly Property msg_AyVariosEmpCaja() As String
            Get
                Return ResourceManager.GetString("msg_AyVariosEmpCaja", Culture)
            End Get
        End Property

        Friend ReadOnly Property msg_RefrescaCambioOrden() As String
            Get
                Return ResourceManager.GetString("msg_RefrescaCambioOrden", Culture)
            End Get
        End Property

        Friend ReadOnly Property msg_aCaja() As String
            Get
                Return ResourceManager.GetString("msg_aCaja", Culture)
            End Get
        End Property
    End Module

    ''' <summary>The sale's SQL pieces (Resource.resx), by name.</summary>
    Friend NotInheritable Class Resource
        Private Shared _manager As Global.System.Resources.ResourceManager
        Friend Shared Property Culture As Global.System.Globalization.CultureInfo

        Friend Shared ReadOnly Property ResourceManager As Global.System.Resources.ResourceManager
            Get
                If _manager Is Nothing Then _manager = New Global.System.Resources.ResourceManager("Caja.Resource", GetType(Resource).Assembly)
                Return _manager
            End Get
        End Property

        Friend Shared ReadOnly Property [Select]() As String
            Get
                Return ResourceManager.GetString("Select", Culture)
            End Get
        End Property

        Friend Shared ReadOnly Property [Where]() As String
            Get
                Return ResourceManager.GetString("Where", Culture)
            End Get
        End Property

        Friend Shared ReadOnly Property [Delete]() As String
            Get
                Return ResourceManager.GetString("Delete", Culture)
            End Get
        End Property

        Friend Shared ReadOnly Property Boletas_Cabecera() As String
            Get
                Return ResourceManager.GetString("Boletas_Cabecera", Culture)
            End Get
        End Property

        Friend Shared ReadOnly Property Facturas_Cabecera() As String
            Get
                Return ResourceManager.GetString("Facturas_Cabecera", Culture)
            End Get
        End Property

        Friend Shared ReadOnly Property Facturas_Cabecera_Temp() As String
            Get
                Return ResourceManager.GetString("Facturas_Cabecera_Temp", Culture)
            End Get
        End Property

        Friend Shared ReadOnly Property Facturas_Detalle_Temp() As String
            Get
                Return ResourceManager.GetString("Facturas_Detalle_Temp", Culture)
            End Get
        End Property

        Friend Shared ReadOnly Property Facturas_Detalle_Comp_Temp() As String
            Get
                Return ResourceManager.GetString("Facturas_Detalle_Comp_Temp", Culture)
            End Get
        End Property

        Friend Shared ReadOnly Property Empresas() As String
            Get
                Return ResourceManager.GetString("Empresas", Culture)
            End Get
        End Property

        Friend Shared ReadOnly Property Id_Venta_Factura() As String
            Get
                Return ResourceManager.GetString("Id_Venta_Factura", Culture)
            End Get
        End Property

        Friend Shared ReadOnly Property IdVentaFactura_e() As String
            Get
                Return ResourceManager.GetString("IdVentaFactura_e", Culture)
            End Get
        End Property

        Friend Shared ReadOnly Property FacturaCerrada() As String
            Get
                Return ResourceManager.GetString("FacturaCerrada", Culture)
            End Get
        End Property

        Friend Shared ReadOnly Property esBoleta() As String
            Get
                Return ResourceManager.GetString("esBoleta", Culture)
            End Get
        End Property

        Friend Shared ReadOnly Property Fecha_Inicio() As String
            Get
                Return ResourceManager.GetString("Fecha_Inicio", Culture)
            End Get
        End Property

        Friend Shared ReadOnly Property Fp() As String
            Get
                Return ResourceManager.GetString("Fp", Culture)
            End Get
        End Property

        Friend Shared ReadOnly Property ANDcodigo() As String
            Get
                Return ResourceManager.GetString("ANDcodigo", Culture)
            End Get
        End Property

        Friend Shared ReadOnly Property ANDTipoItem() As String
            Get
                Return ResourceManager.GetString("ANDTipoItem", Culture)
            End Get
        End Property

        Friend Shared ReadOnly Property ANDCodEmpleado() As String
            Get
                Return ResourceManager.GetString("ANDCodEmpleado", Culture)
            End Get
        End Property

        Friend Shared ReadOnly Property ANDLinea() As String
            Get
                Return ResourceManager.GetString("ANDLinea", Culture)
            End Get
        End Property

        Friend Shared ReadOnly Property codigo() As String
            Get
                Return ResourceManager.GetString("codigo", Culture)
            End Get
        End Property

        Friend Shared ReadOnly Property Id_Item() As String
            Get
                Return ResourceManager.GetString("Id_Item", Culture)
            End Get
        End Property

        Friend Shared ReadOnly Property Codigo_Empleado() As String
            Get
                Return ResourceManager.GetString("Codigo_Empleado", Culture)
            End Get
        End Property

        Friend Shared ReadOnly Property Linea() As String
            Get
                Return ResourceManager.GetString("Linea", Culture)
            End Get
        End Property

        Friend Shared ReadOnly Property Cod_Emp() As String
            Get
                Return ResourceManager.GetString("Cod_Emp", Culture)
            End Get
        End Property

        Friend Shared ReadOnly Property codCliente() As String
            Get
                Return ResourceManager.GetString("codCliente", Culture)
            End Get
        End Property

        Friend Shared ReadOnly Property DSCTO_VG() As String
            Get
                Return ResourceManager.GetString("DSCTO_VG", Culture)
            End Get
        End Property

        Friend Shared ReadOnly Property Total() As String
            Get
                Return ResourceManager.GetString("Total", Culture)
            End Get
        End Property

        Friend Shared ReadOnly Property Id_Emp() As String
            Get
                Return ResourceManager.GetString("Id_Emp", Culture)
            End Get
        End Property

        Friend Shared ReadOnly Property Nombre() As String
            Get
                Return ResourceManager.GetString("Nombre", Culture)
            End Get
        End Property

        Friend Shared ReadOnly Property Descripcion() As String
            Get
                Return ResourceManager.GetString("Descripcion", Culture)
            End Get
        End Property

        Friend Shared ReadOnly Property Direccion() As String
            Get
                Return ResourceManager.GetString("Direccion", Culture)
            End Get
        End Property

        Friend Shared ReadOnly Property Direccion_Comuna() As String
            Get
                Return ResourceManager.GetString("Direccion_Comuna", Culture)
            End Get
        End Property

        Friend Shared ReadOnly Property Direccion_Ciudad() As String
            Get
                Return ResourceManager.GetString("Direccion_Ciudad", Culture)
            End Get
        End Property

        Friend Shared ReadOnly Property Direccion_Pais() As String
            Get
                Return ResourceManager.GetString("Direccion_Pais", Culture)
            End Get
        End Property

        Friend Shared ReadOnly Property Activo() As String
            Get
                Return ResourceManager.GetString("Activo", Culture)
            End Get
        End Property
    End Class

    ''' <summary>
    ''' The reader of the part's hidden message texts by number. Their table is not part of this
    ''' source, so it reads nothing: every text is empty.
    ''' </summary>
    Friend NotInheritable Class Recursos
        Friend Shared Function [cstr](numero As Integer) As String
            Return ""
        End Function
    End Class
End Namespace
