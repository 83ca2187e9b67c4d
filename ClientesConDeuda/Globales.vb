Imports System.Data.OleDb
Imports Utilidades

' The values that the window's files read from the program around them (each file from its own
' set of names), its constants, and the SQL of its list, payments and reasons.

''' <summary>The window's shared values: its connection, the codes it was given, its sizes and language.</summary>
Friend Module A
    Public conexion As OleDbConnection
    Public conBaseDatos As ConexionBD
    Public cDisco As String
    Public cProcesador As String
    Public Dimensiones As Redimensionar
    Public idioma_trad As String
    Public Disco_Proc As String
    Public NombreBD As String
    Public TradF As Idiomas
    Public conInforme As OleDbConnection
    Public ColorBotones As Color
    Public ColorBotonesBorde As Color
End Module

''' <summary>
''' The receipt settings that the window reads at opening (the message printed on receipts, the
''' migration data). Their table is named nowhere in the source: the queries are empty and read no
''' row, so the values stay as they are.
''' </summary>
Friend Module CCDModuloFunt
    Public mensaje As String = ""
    Public imprimirMensaje As Boolean
    Public impMaxOrder As Integer
    Public impTieneDatosMigracion As Boolean
    Public Const strSelImpImprimirMensaje As String = ""
    Public Const strSelImpTieneDatosMigracion As String = ""
    Public Const strImpImprimirMensaje As String = "ImprimirMensaje"
    Public Const strImpMensaje As String = "Mensaje"
    Public Const strImpMaxOrden As String = "MaxOrden"
    Public Const strImpTieneDatosMigracion As String = "TieneDatosMigracion"
    Public Const strTrue As String = "True"
    Public Const strFalse As String = "False"

    ''' <summary>The connection the settings are read through: the window's.</summary>
    Public ReadOnly Property bdDefecto As ConexionBD
        Get
            Return A.conBaseDatos
        End Get
    End Property
End Module

''' <summary>
''' The SQL of the list of customers with debt, of the payments and of the reasons of a debt, and
''' the names of their tables and fields. A row of the list is a customer (tbl_Clientes: the code
''' and full name from the program's customers table) with the sum of the customer's debts
''' (Deudas), what the customer has paid (pagos) and what is pending; id_deuda and codigo are the
''' customer's code. The list holds the customers with something pending.
''' </summary>
Friend NotInheritable Class Querys
    Public Const SelectDeudas As String = "SELECT Deudas.id_cliente AS id_deuda, Deudas.id_cliente AS codigo, Deudas.id_cliente AS codcliente, tbl_Clientes.nombres, tbl_Clientes.nombres AS cliente, Deudas.producto, Deudas.fecha, Deudas.importe, Deudas.pagado, Deudas.totaldeuda - Deudas.pagado AS pendiente, Deudas.vendedor "
    Public Const conDeudas As String = "FROM ((SELECT d.id_cliente, Nz(Max(d.producto), '') AS producto, Nz(Max(d.fecha), '') AS fecha, Nz(Sum(d.importe), 0) AS importe, Nz(Sum(d.totaldeuda), 0) AS totaldeuda, Nz(Max(d.vendedor), 0) AS vendedor, Nz((SELECT Sum(p.totalPago) FROM pagos AS p WHERE p.id_cliente = d.id_cliente), 0) AS pagado FROM Deudas AS d GROUP BY d.id_cliente) AS Deudas INNER JOIN (SELECT codigo, Nz(nombre, '') & ' ' & Nz(apellidos, '') AS nombres FROM clientes) AS tbl_Clientes ON Deudas.id_cliente = tbl_Clientes.codigo) LEFT JOIN usuarios ON Deudas.vendedor = usuarios.cod_vendedor"
    Public Const EquivalentePesos As String = " WHERE Deudas.totaldeuda - Deudas.pagado > 0"
    ''' <summary>With the seller's filter: the debt's seller too.</summary>
    Public Const VendedorDeuda As String = "' AND Deudas.vendedor = '"
    ''' <summary>The payments taken by an employee (its code follows), with the employee's name.</summary>
    Public Const QBuscarPagos As String = "SELECT pagos.fecha, pagos.totalPago AS importe, empleados.nombre AS empleado, pagos.forma_pago, pagos.codempleado, pagos.num_pago FROM (pagos LEFT JOIN empleados ON pagos.codempleado = empleados.codigo) LEFT JOIN usuarios ON pagos.codempleado = usuarios.cod_vendedor WHERE pagos.codempleado = "
    Public Const VendedorPedido As String = "' AND pagos.codempleado = '"
    Public Const VendedorPago As String = "' AND usuarios.cod_vendedor = '"
    Public Const CierreMotivos As String = " ORDER BY fecha"
    ''' <summary>The user's identity number (the user's code follows, then a closing quote).</summary>
    Public Const conCedula As String = "SELECT cedula FROM usuarios WHERE cod_vendedor = '"
    Public Const CampoCedula As String = "cedula"
    Public Const Nombres As String = "nombres"
    Public Const tblDeudas As String = "Deudas"
    Public Const tblMotivosDeuda As String = "T_MotivosDeuda"
    Public Const tblPagos As String = "pagos"
End Class

''' <summary>The tables the window changes, the names of the grids' columns, the incident codes and the window's other constants.</summary>
Friend Module Constantes
    ''' <summary>The debts, and the payments against them (a payment record: customer, date, amount, employee, series).</summary>
    Public Const TABLA_CON_DEUDA As String = "Deudas"
    Public Const TABLA_PAGOS_DEUDAS As String = "pagos"
    ''' <summary>The company and parent codes that go with each change (none here).</summary>
    Public Const Conf_Cod_Emp_Bar As String = ""
    Public Const Conf_Cod_Pad_Bar As String = ""
    Public Const I_CODIGO_COBRO_PAGO_DEUDA As String = "COBRO_PAGO_DEUDA"
    Public Const I_CODIGO_ELIMINAR_PAGO_DEUDA As String = "ELIMINAR_PAGO_DEUDA"
    Public Const Is_ELIMNAR_PAGO_DEUDA As String = "ELIMINAR_PAGO_DEUDA"
    ''' <summary>Columns of the debts list (grid_Deudas) by name.</summary>
    Public Const CONST_COD_FACTURA As String = "Numero"
    Public Const CONST_FECHA As String = "fecha"
    Public Const CONST_IMPORTE As String = "importe"
    Public Const CONST_PAGADO As String = "Pagado"
    Public Const CONST_NOMBRE_CLIENTE_OCULTA As String = "cliente"
    ''' <summary>Columns of the payments list (gridPagos) by name: the employee's cell clears the employee, Modificar edits the payment, Eliminar deletes it.</summary>
    Public Const CONST_GRID_PAGOS_LIMPIAR_COLUMN_STR As String = "empleado"
    Public Const CONST_GRID_PAGOS_EDITAR_COLUMN_STR As String = "Modificar"
    Public Const CONST_GRID_PAGOS_BORRAR_COLUMN_STR As String = "Eliminar"
    Public Const CONST_GRID_PAGOS_COLUMN_FECHAOCUlTA As String = "fecha"
    Public Const CONST_GRID_PAGOS_COLUMN_IMPORTE As String = "pagado"
    Public Const CONST_GRID_PAGOS_COMIENZO_MENSAJE As String = "empleado"
    ''' <summary>The fields of a payment record as copiaPagoModificada lays them out, and the payments' employee column.</summary>
    Public Const DEFAULT_FILA_COUNT As Integer = 5
    Public Const PAGOS_DEUDAS_EMPLEADO_REALIZADO_VISIBLE As Integer = 0
    Public Const PAGOS_DEUDAS_CLIENTE As Integer = 1
    Public Const PAGOS_DEUDAS_EMPLEADO_REALIZADO_OCULTO As Integer = 2
    Public Const PAGOS_DEUDAS_FECHA As Integer = 3
    Public Const PAGOS_DEUDAS_IMPORTE As Integer = 4
    Public Const PAGOS_DEUDAS_EMPLEADO_REALIZADO_VISIBLE_ As String = "codempleado"
    Public Const PAGOS_EMPLEADO_PREFIJO As String = ""
    Public Const SELECT_count_ As String = "SELECT Count(*) AS total FROM "
    Public Const strIgual_ As String = " = "
    Public Const C_NADA As String = ""
    ''' <summary>The decimals of the amounts.</summary>
    Public Const ClientesConDeuda_PuntosDecimales As Integer = 2
    Public Const dgNumDecimales As Integer = ClientesConDeuda_PuntosDecimales
    ''' <summary>The question (and its title) before an amount change that settles the debt: its text is not in the source.</summary>
    Public Const C_CAMBIAR_IMPOETE_A_ELIMINAR As String = ""
    Public Const C_CAMBIAR_IMPOETE_A_ELIMINAR_TIT As String = ""
    ''' <summary>The length of a manager's name up to which the printer notice is shown instead of printing.</summary>
    Public Const ConGestorKZ As Integer = 0
    ''' <summary>The payment's amount column, the receipt's series, the receipt printer (none: the ticket printer), the path separator, the English language code.</summary>
    Public Const msc_Total As String = "pagado"
    Public Const ColSerieGrab As String = ""
    Public Const strCadenaImpresora As String = ""
    Public Const txt_BARRA As String = "\"
    Public Const txt_eng As String = "en"
    ''' <summary>The catalogue check before a payment is edited. Its table is named nowhere in the source: the query is empty and reads no row.</summary>
    Public Const msc_CCatalogo As String = ""
    Public Const msc_SelectWhere As String = ""
    ''' <summary>The multilanguage database beside the program (the no-argument window reads its disk and processor codes there; it does not ship).</summary>
    Public Const PROVIDER As String = "Provider=Microsoft.ACE.OLEDB.12.0;Data Source="
    Public Const BD_MULTILENGUA As String = "\Multilengua.mdb"
    Public Const VerTodos As String = ""
End Module

''' <summary>The values of the program around the window: its user, connection, help, language and the customer's contacts.</summary>
Friend Module Globales
    ''' <summary>Whether the user only sees the debts of their own customers, and the user's code (cargarPermisosUsuarios).</summary>
    Public ADM As Boolean
    Public CodUsuario As String = ""
    Public Decimales As Integer
    ''' <summary>The registration, company and computer that go with the licence and printer notices (none here).</summary>
    Public NumRegistro As String = ""
    Public RazonSocial As String = ""
    Public NombreEquipo As String = ""
    ''' <summary>The contacts of the customer a message goes to: nothing in the source sets them.</summary>
    Public Telefono As String = ""
    Public Email As String = ""
    Public Nombre As String = ""
    Public Direccion As String = ""
    Public Celular As String = ""
    ''' <summary>The title of the list's error messages.</summary>
    Public ReadOnly ADM_Tablas As String = Application.ProductName

    ''' <summary>The condition of the user's identity query: the user's code.</summary>
    Public ReadOnly Property AddWhere As String
        Get
            Return CodUsuario
        End Get
    End Property

    ''' <summary>The window's connection, under the names its files use.</summary>
    Public ReadOnly Property miConsulta As ConexionBD
        Get
            Return A.conBaseDatos
        End Get
    End Property

    Public ReadOnly Property miConexion As ConexionBD
        Get
            Return A.conBaseDatos
        End Get
    End Property

    ''' <summary>The window's sizing (and help), under the names its files use.</summary>
    Public ReadOnly Property MiFuncion As Redimensionar
        Get
            Return A.Dimensiones
        End Get
    End Property

    Public ReadOnly Property objAyuda As Redimensionar
        Get
            Return A.Dimensiones
        End Get
    End Property

    ''' <summary>The window's language.</summary>
    Public ReadOnly Property Idioma As String
        Get
            Return A.idioma_trad
        End Get
    End Property

    Public ReadOnly Property Idioma_Por_Defecto As String
        Get
            Return A.idioma_trad
        End Get
    End Property

    ''' <summary>The user: the code and the name that the caller gives (the till hands its user's code and name as disk and processor).</summary>
    Public ReadOnly Property Usuario As String
        Get
            Return A.cDisco
        End Get
    End Property

    Public ReadOnly Property Gestor As String
        Get
            Return A.cProcesador
        End Get
    End Property

    Public ReadOnly Property strNombreGestor As String
        Get
            Return Gestor
        End Get
    End Property

    Public ReadOnly Property txt_Operario As String
        Get
            Return Gestor
        End Get
    End Property

    ''' <summary>The folder of the program's files.</summary>
    Public ReadOnly Property Path_Ficheros As String
        Get
            Return Application.StartupPath
        End Get
    End Property

    ''' <summary>Sets the constants of the lists: the decimals of the amounts.</summary>
    Public Sub IniciarConstantes()
        Decimales = ClientesConDeuda_PuntosDecimales
    End Sub
End Module

''' <summary>The states of the window's buttons.</summary>
Friend NotInheritable Class Enumerados
    Public Enum EstadoBotones
        VerTodos
    End Enum
End Class

''' <summary>The captions of the window's messages: their texts are not in the source.</summary>
Friend NotInheritable Class cap
    Public Shared ReadOnly EnDesarrollo As String = ""
End Class

''' <summary>The employees' tree of the list's order: the node of the highest debt (none here).</summary>
Friend NotInheritable Class padreEmpleados
    Public Shared codPadreNodoMaxDeuda As Long
End Class
