' Builds statistical listings (discounts given, business expenses, sales per hour, lost clients,
' client ranking, sales by section, profit by supplier, author or brand, and repairs) and shows
' each one as an embedded RDLC report. Each report reads the informes table of a separate reports
' database. Each public CrearListado* method creates a second instance of the class, copies its
' inputs into that instance's private fields, and runs the instance's parameterless overload on a
' worker thread. While that thread runs, the caller pumps Windows messages under a wait form.
' Every private loader follows the same order: delete all informes rows, load the table's schema
' into a DataTable, add rows computed from OleDb queries on the main database, insert them through
' a command-builder adapter, then write header columns into every row with UPDATE statements.
' MostrarReport then asks HayDatos whether the reports database has data and opens either the
' report viewer or a no-data notice.
Imports System.Globalization
Imports Utilidades
Imports System.Data.OleDb
Imports System.Drawing.Printing
Imports Microsoft.Reporting.WinForms
Imports System.Threading


''' <summary>
''' Holds two kinds of state. The connection and display settings come from the constructor and are
''' passed again to every clone. The per-run inputs (tiendaSel, desde, hasta, list_completo and the
''' cod* filters) are set only by the public methods, and only on the clone, before its thread
''' starts.
''' </summary>
Public Class Listados_Estadisticas
    ''' <summary>
    ''' Company name read from the first opciones row in the constructor. It stays empty when the
    ''' row or the column is missing, and the loaders write it into texto35 (or TEXTO35) of the
    ''' report rows.
    ''' </summary>
    Private Emp_Nombre As String = ""
    Private Emp_Dir As String = ""
    Private Emp_Cif As String = ""
    ''' <summary>
    ''' Public text combining the CIF and the address, built once in the constructor and written
    ''' into TEXTO34 of the report rows.
    ''' </summary>
    Public espacio As String = ""
    ''' <summary>
    ''' Connection to the reports database. The adapters bind to it directly to insert rows, while
    ''' bdInformes wraps it for the DELETE and UPDATE statements.
    ''' </summary>
    Private conexionInformes As OleDbConnection
    ''' <summary>
    ''' Wrapper over the main data connection. Every sales, client, product and expense query in
    ''' this class goes through its ConsultaBD, except the repairs queries.
    ''' </summary>
    Private bd As ConexionBD
    ''' <summary>
    ''' Wrapper over the reports connection, used to clear informes and subinformes and to write
    ''' header values after the inserts.
    ''' </summary>
    Private bdInformes As ConexionBD
    ''' <summary>
    ''' Program edition string. The substrings TALLACOLOR, ZAPATERIA and, for the brand listing,
    ''' PAPELERIA switch the queries to the variant that reads codproductotextil.
    ''' ProgramaConServicios on this value picks the ranking layout.
    ''' </summary>
    Private tipo_Programa As String
    ''' <summary>
    ''' When True, most loaders also write 'Tienda = ' plus the selected store into texto33, even
    ''' when the selection is empty.
    ''' </summary>
    Private migracion As Boolean
    ''' <summary>
    ''' Main connection, kept so that clones and wait forms can be created with it and so the
    ''' repairs listing can run its own parameterised OleDbCommand on it.
    ''' </summary>
    Private conexion As OleDbConnection

    ''' <summary>
    ''' Position of the wait area. MostrarReport uses it with tamañoEspera to centre the no-data
    ''' form.
    ''' </summary>
    Private posicionEspera As Point
    ''' <summary>
    ''' Size of the wait area, the other half of the rectangle used for centring the no-data form.
    ''' </summary>
    Private tamañoEspera As Size
    ''' <summary>
    ''' Colour provider. Its ObtenercolorHijo gives the no-data form's background, and it is also
    ''' passed to every frmEspera.
    ''' </summary>
    Private colorEspera As Colorear
    Private tamEspera As Redimensionar
    ''' <summary>
    ''' Language setting, passed unchanged to every wait form this class creates.
    ''' </summary>
    Private idiomaTrad As String

    'Para lanzar la consulta en segundo plano
    Private codProveedor As Long = -1
    Private codAutor As Long = -1
    Private codMarca As Long = -1
    Private codTaller As Long = -1

    ''' <summary>
    ''' Instance that does the loading on the worker thread. The public methods write only its
    ''' fields, so the caller's own instance never holds run parameters.
    ''' </summary>
    Private mCargarDatos As Listados_Estadisticas
    ''' <summary>
    ''' Worker thread of the current run. The public methods poll its IsAlive to know when the
    ''' informes data is complete.
    ''' </summary>
    Private mThreadCarga As Thread
    ''' <summary>
    ''' Store filter. An empty value means every store; otherwise the queries keep rows whose tienda
    ''' ends with this text, through LIKE '%' plus the value.
    ''' </summary>
    Private tiendaSel As String
    ''' <summary>
    ''' Start of the inclusive date range used in the BETWEEN filters. The lost-clients listing uses
    ''' it alone as its cut-off date.
    ''' </summary>
    Private desde As Date
    ''' <summary>
    ''' End of the range. The sales-by-section loader compares it with desde to decide whether
    ''' single-day figures such as opening cash and withdrawals apply.
    ''' </summary>
    Private hasta As Date
    ''' <summary>
    ''' When True, the discount, hourly, ranking and section listings add a pass over the
    ''' *_anulaciones tables, limited to headers with numero &lt;= 0 or borrar = -1.
    ''' </summary>
    Private list_completo As Boolean

    ''' <summary>
    ''' Pattern used to write dates inside the #...# literals of the source queries. The constructor
    ''' changes it to yyyyMMdd for server connections.
    ''' </summary>
    Private formatoFecha As String = "MM/dd/yyyy"
    ''' <summary>
    ''' Set together with formatoFecha when the connection string looks like a server connection.
    ''' </summary>
    Private bdAzure As Boolean = False

    ''' <summary>
    ''' Stores the connections and display settings, then reads the company data from opciones. The
    ''' public methods create a clone with this constructor, so each report run reads opciones once
    ''' more.
    ''' </summary>
    Public Sub New(ByVal _conexion As OleDbConnection, ByVal _conexionInformes As OleDbConnection, ByVal _posicionEspera As Point, ByVal _tamañoEspera As Size, ByVal _colorEspera As Colorear, ByVal _tamEspera As Redimensionar, ByVal _idiomaTrad As String, ByVal _tipo_programa As String, ByVal _migracion As Boolean)
        bd = New ConexionBD(_conexion)
        bdInformes = New ConexionBD(_conexionInformes)
        conexionInformes = _conexionInformes
        tipo_Programa = _tipo_programa
        migracion = _migracion
        conexion = _conexion


        posicionEspera = _posicionEspera
        tamañoEspera = _tamañoEspera
        colorEspera = _colorEspera
        tamEspera = _tamEspera
        idiomaTrad = _idiomaTrad


        Dim DR1 As OleDbDataReader
        DR1 = bd.ConsultaBD("Select nombre, direccion, cif, modulofacturas from opciones")
        ' Only the first row is used. If opciones is empty, the three company fields keep their
        ' empty defaults.
        If DR1.Read Then
            ' IsDBNull guards each column, so a Null becomes an empty string instead of failing
            ' the String assignment.
            Emp_Nombre = IIf(IsDBNull(DR1("nombre")), "", DR1("nombre"))
            Emp_Dir = IIf(IsDBNull(DR1("direccion")), "", DR1("direccion"))
            Emp_Cif = IIf(IsDBNull(DR1("cif")), "", DR1("cif"))
        End If
        ' The reader is closed before anything else is queried on the main connection.
        DR1.Close()

        ' Example: cif 'A1' and direccion 'D' give 'A1 -  D', with two spaces after the dash.
        espacio = "" + Emp_Cif + " -  " + Emp_Dir

        ' LCase makes the check case-insensitive. Either marker counts as a server connection; any
        ' other connection string keeps the MM/dd/yyyy pattern for the date literals.
        If LCase(bd._conexion.ConnectionString).Contains("tcp:") Or LCase(bd._conexion.ConnectionString).Contains("server=") Then 'Azure
            bdAzure = True
            ' yyyyMMdd has no separators, so the written date does not depend on the culture's
            ' date separator.
            formatoFecha = "yyyyMMdd"
        End If
    End Sub


    'Duplica las comillas simples para usar el texto como literal dentro de la consulta
    Private Shared Function TextoSQL(ByVal valor As String) As String
        ' Example: a store named X'Y becomes X''Y, which the database reads back as X'Y inside a
        ' quoted literal. It is applied to the store and company texts concatenated into SQL here.
        Return Replace(valor, "'", "''")
    End Function

    'Abre el frmEspera.vb y si hay datos los muestra en pantalla, y sino informa que no hay datos
    Private Sub MostrarReport(ByVal rpt As String)
        ' Opens a frmEspera modally first, and the code below runs only after it closes. This
        ' constructor call has no migracion argument, unlike the wait forms in the public methods.
        Dim frm As New frmEspera(conexion, posicionEspera, tamañoEspera, colorEspera, tamEspera, idiomaTrad)
        frm.ShowDialog()


        ' The choice between report and notice rests only on HayDatos over the reports connection,
        ' which the loader has just finished filling.
        If HayDatos(bdInformes) = True Then
            Dim frmMuestra As New frmGrafico
            ' rpt must be the full embedded resource name, namespace plus file name, for example
            ' Listados_Estadisticas_Stock_Agenda_Bonos.Gastos.rdlc.
            frmMuestra.ReportViewer1.LocalReport.ReportEmbeddedResource = rpt

            ' Shown modelessly, so the public method returns at once and the report form stays
            ' open on its own.
            frmMuestra.Show()
        Else
            Dim formNoHayDatos As New frmNoHayDatos
            ' Centres the notice vertically in the wait area. With Y 100, height 600 and a form
            ' 200 high, Top = 100 + (300 - 100) = 200.
            formNoHayDatos.Top = posicionEspera.Y + ((tamañoEspera.Height / 2) - (formNoHayDatos.Height / 2))
            ' Same centring horizontally. With X 50, width 800 and a form 300 wide, Left = 50 +
            ' (400 - 150) = 300.
            formNoHayDatos.Left = posicionEspera.X + ((tamañoEspera.Width / 2) - (formNoHayDatos.Width / 2))
            formNoHayDatos.BackColor = colorEspera.ObtenercolorHijo
            formNoHayDatos.Show()
        End If

    End Sub

#Region "Descuentos Realizados"

    ''' <summary>
    ''' Runs the discount loader on a clone in a worker thread, waits for it while the UI stays
    ''' responsive, then shows the DescuentosRealizados report.
    ''' </summary>
    Public Sub CrearListadoDescuentosRealizados(ByVal desde As Date, ByVal hasta As Date, ByVal List_Completo As Boolean, ByVal tiendaSel As String)
        ' A new instance keeps this run's inputs apart from the caller. It shares the same
        ' connection objects, because the constructor receives the same conexion and
        ' conexionInformes.
        mCargarDatos = New Listados_Estadisticas(conexion, conexionInformes, posicionEspera, tamañoEspera, colorEspera, tamEspera, idiomaTrad, tipo_Programa, migracion)
        mCargarDatos.tiendaSel = tiendaSel
        mCargarDatos.desde = desde
        mCargarDatos.hasta = hasta
        mCargarDatos.list_completo = List_Completo
        ' AddressOf binds to the clone's parameterless private overload, which reads the fields
        ' set just above. They must be set before Start, or the thread could see the defaults.
        mThreadCarga = New Thread(AddressOf mCargarDatos.CrearListadoDescuentosRealizados)
        mThreadCarga.Start()

        'Para que salga la ventana de espera
        Dim frm As New frmEspera(conexion, posicionEspera, tamañoEspera, colorEspera, tamEspera, idiomaTrad, migracion)
        ' Shown modelessly, so the polling loop below can keep running on the UI thread.
        frm.Show()
        Dim pulsado As Boolean = True

        ' Polls the thread. DoEvents lets the wait form and the rest of the UI handle messages.
        ' When IsAlive turns False, the wait form is closed and the loop ends after that same
        ' pass.
        Do
            pulsado = mThreadCarga.IsAlive
            Application.DoEvents()
            If pulsado = False Then
                frm.Cerrar()
            End If
        Loop While pulsado = True

        ' Called only after the loader has finished, so HayDatos sees the complete informes rows.
        MostrarReport("Listados_Estadisticas_Stock_Agenda_Bonos.DescuentosRealizados.rdlc")
    End Sub


    ''' <summary>
    ''' Fills informes with one row per discounted invoice line in the range. With list_completo it
    ''' also adds lines of voided invoices whose line value exceeds their price. Then it writes the
    ''' company data, the range and, with migracion, the store.
    ''' </summary>
    Private Sub CrearListadoDescuentosRealizados()
        ' Clearing first matters. The adapter below reads 'Select * from informes' only to get the
        ' columns, and Update inserts only new rows, so any leftover rows would stay in the
        ' report.
        bdInformes.GrabacionBD("Delete * from informes")
        Dim sql As String
        Dim dr1 As OleDb.OleDbDataReader


        'Cargamos la tabla con sus columnas
        Dim TbFacturas As New DataTable
        Dim ODaFacturas As New OleDb.OleDbDataAdapter("Select * from informes", conexionInformes)
        Dim OCmdBFacturas As New OleDb.OleDbCommandBuilder(ODaFacturas)

        ' GetInsertCommand(True) names the parameters after the columns. Only the insert command
        ' is needed, because every row added here is new.
        ODaFacturas.InsertCommand = OCmdBFacturas.GetInsertCommand(True)
        ' With informes just emptied, Fill brings the column schema and no rows, so the DataTable
        ' starts as an empty copy of informes.
        ODaFacturas.Fill(TbFacturas)

        ' Joins each invoice line to its header for the sale date and tax flag, reads only lines
        ' with descuento > 0, and orders them by invoice number.
        sql = "Select detalle_factura.*, " & _
              "       cabecera_factura.impuestoincluido, " & _
              "       cabecera_Factura.fechaventa  " & _
              " from detalle_factura inner join cabecera_factura on detalle_factura.num_factura=cabecera_factura.numero" & _
              " where cabecera_factura.fechaventa between #" & Format(desde, formatoFecha) & "# and #" & Format(hasta, formatoFecha) & "#  " & _
              " and detalle_factura.descuento>0"

        ' Both the line and its header must have a tienda ending with the selected store. An empty
        ' selection skips the filter.
        If tiendaSel <> "" Then
            sql += " and detalle_factura.tienda like '%" & TextoSQL(tiendaSel) & "' and cabecera_factura.tienda like '%" & TextoSQL(tiendaSel) & "'"
        End If
        sql += " order by detalle_factura.num_factura"

        dr1 = bd.ConsultaBD(sql)


        'Cargamos las partidas
        Dim fila As DataRow
        While dr1.Read
            fila = TbFacturas.NewRow


            ' Column layout: fecha3 sale date, texto1 invoice, numerico22/texto23 employee,
            ' numerico5 units, texto5 product, numerico4 list unit price, numerico1 charged price.
            fila.Item("fecha3") = dr1("fechaventa")
            fila.Item("texto1") = dr1("num_factura")
            fila.Item("numerico22") = dr1("codEmpleado")
            fila.Item("texto23") = dr1("NombreEmpleado")
            fila.Item("numerico5") = dr1("unidades")
            fila.Item("texto5") = dr1("producto")
            fila.Item("numerico4") = dr1("precio_unit")
            ' List value of the line. Example: precio_unit 12.5 and unidades 4 give numerico6 =
            ' 50.
            fila.Item("numerico6") = (dr1("precio_unit") * dr1("unidades"))

            fila.Item("Numerico1") = dr1("precio")
            ' precio_Unit receives the charged precio, converted to Integer with VB rounding (2.5
            ' becomes 2). It is the guard tested below.
            Dim precio_Unit As Integer = dr1("precio")
            Dim precio_Original As Integer = dr1("precio_unit")
            Dim importe_desc As Integer = 0
            importe_desc = dr1("precio_unit") - dr1("precio")


            ' numerico2 holds the stored discount as read. numerico3 holds a percentage computed
            ' from the two prices.
            fila.Item("numerico2") = dr1("descuento")
            Dim po As Integer = 0
            ' The guard tests the rounded charged price, but the division is by precio_unit.
            ' Example: precio_unit 20 and precio 15 give (5 / 20) * 100 = 25, rounded to whole
            ' units.
            If precio_Unit > 0 Then
                po = ((dr1("precio_unit") - dr1("precio")) / dr1("precio_unit")) * 100
                fila.Item("numerico3") = Math.Round(((dr1("precio_unit") - dr1("precio")) / dr1("precio_unit")) * 100, 0)
            Else
                ' A charged price of zero or less is reported as a 100% discount, without any
                ' division.
                po = 100
                fila.Item("numerico3") = 100
            End If

            TbFacturas.Rows.Add(fila)
        End While
        dr1.Close()


        ' Voided invoices count only for the complete listing. All of their lines are read and
        ' filtered in code instead of by descuento.
        If list_completo = True Then
            sql = "Select detalle_factura_anulaciones.*, " & _
                  "       cabecera_Factura_anulaciones.impuestoincluido, " & _
                  "       cabecera_Factura_anulaciones.fechaventa  " & _
                  " from detalle_factura_anulaciones inner join cabecera_factura_anulaciones on detalle_factura_anulaciones.num_factura=cabecera_factura_anulaciones.numero " & _
                  " where cabecera_factura_anulaciones.fechaventa between #" & Format(desde, formatoFecha) & "# and #" & Format(hasta, formatoFecha) & "#   " & _
                  " and (cabecera_factura_anulaciones.numero <=0 or cabecera_factura_anulaciones.borrar= -1)"

            If tiendaSel <> "" Then
                ' The store condition applies to both the voided header and its lines.
                sql += " and cabecera_factura_anulaciones.tienda like '%" & TextoSQL(tiendaSel) & "' and detalle_factura_anulaciones.tienda like '%" & TextoSQL(tiendaSel) & "'"
            End If
            sql += " order by detalle_factura_anulaciones.num_factura"

            dr1 = bd.ConsultaBD(sql)


            'Cargamos las partidas
            Dim fila3 As DataRow
            While dr1.Read
                ' A voided line counts as discounted when units times unit price exceed its
                ' precio. Example: 3 x 10 = 30 against 27 is listed; 30 against 30 is not.
                If (dr1("unidades") * dr1("Precio_unit")) > dr1("precio") Then
                    fila3 = TbFacturas.NewRow

                    fila3.Item("fecha3") = dr1("fechaventa")
                    fila3.Item("texto1") = dr1("num_factura")
                    fila3.Item("numerico22") = dr1("codEmpleado")
                    fila3.Item("texto23") = dr1("NombreEmpleado")

                    fila3.Item("numerico2") = dr1("descuento")
                    Dim precio_unit As Double = dr1("Precio_unit")
                    ' When prices exclude tax (ImpuestoIncluido = 0), the discount shown is raised
                    ' by tipoimpuesto. A descuento of 10 at 21 becomes 10 + 2.1 = 12.1.
                    If dr1("ImpuestoIncluido") = 0 Then 'sin iva
                        fila3.Item("numerico2") = dr1("descuento") + (dr1("descuento") * (dr1("tipoimpuesto") / 100))
                        precio_unit = dr1("Precio_unit") + dr1("descuento")
                    End If

                    fila3.Item("numerico1") = dr1("precio")
                    ' The original price is rebuilt as precio plus descuento, and the percentage
                    ' is descuento over it. Example: precio 90 and descuento 10 give 10 / 100 *
                    ' 100 = 10. Here numerico3 is left unrounded.
                    Dim precio_Original As Double = dr1("precio") + dr1("descuento")
                    Dim po As Double = 0
                    ' With an original price of zero or less the percentage stays 0, so the
                    ' division is never reached.
                    If precio_Original > 0 Then
                        po = (dr1("descuento") / precio_Original) * 100
                    End If
                    fila3.Item("numerico3") = po
                    fila3.Item("numerico4") = precio_Original

                    TbFacturas.Rows.Add(fila3)
                End If
            End While
            dr1.Close()
        End If
        ' Inserts every row added to TbFacturas into informes. The UPDATE statements below act on
        ' these rows, so they must come after this call.
        ODaFacturas.Update(TbFacturas)

        ' Writes the header into every row. The dates use the invariant culture, so the slash
        ' stays a slash and the #...# literal reads month first on any machine.
        bdInformes.GrabacionBD("update informes set texto35= '" & TextoSQL(Emp_Nombre) & "', " & _
                               "                    TEXTO34= '" & TextoSQL(espacio) & "', " & _
                               "                    fecha1= #" & desde.ToString("MM/dd/yyyy", CultureInfo.InvariantCulture) & "#, " & _
                               "                    fecha2= #" & hasta.ToString("MM/dd/yyyy", CultureInfo.InvariantCulture) & "#")
        ' Only multi-store setups get the store caption. With an empty tiendaSel it reads 'Tienda
        ' = '.
        If migracion = True Then
            bdInformes.GrabacionBD("update informes set texto33= 'Tienda = " & TextoSQL(tiendaSel) & "'")
        End If

    End Sub

#End Region


#Region "Gastos del Negocio"

    ''' <summary>
    ''' Same clone, thread and polling steps as the other public listings, without list_completo,
    ''' ending in the Gastos report.
    ''' </summary>
    Public Sub CrearListadoGastos(ByVal desde As Date, ByVal hasta As Date, ByVal tiendaSel As String)
        mCargarDatos = New Listados_Estadisticas(conexion, conexionInformes, posicionEspera, tamañoEspera, colorEspera, tamEspera, idiomaTrad, tipo_Programa, migracion)
        mCargarDatos.tiendaSel = tiendaSel
        mCargarDatos.desde = desde
        mCargarDatos.hasta = hasta
        ' The thread runs the clone's private CrearListadoGastos, which reads the range and store
        ' just copied in.
        mThreadCarga = New Thread(AddressOf mCargarDatos.CrearListadoGastos)
        mThreadCarga.Start()

        'Para que salga la ventana de espera
        Dim frm As New frmEspera(conexion, posicionEspera, tamañoEspera, colorEspera, tamEspera, idiomaTrad, migracion)
        ' The wait form here receives migracion, unlike the one MostrarReport opens later.
        frm.Show()
        Dim pulsado As Boolean = True

        ' Busy-waits on IsAlive, handing messages to the UI on each pass until the loader ends.
        Do
            pulsado = mThreadCarga.IsAlive
            Application.DoEvents()
            If pulsado = False Then
                frm.Cerrar()
            End If
        Loop While pulsado = True

        MostrarReport("Listados_Estadisticas_Stock_Agenda_Bonos.Gastos.rdlc")

    End Sub

    ''' <summary>
    ''' Lists each expense in the range with the employee who recorded it, then writes the company
    ''' data, the range and, with migracion, the store.
    ''' </summary>
    Private Sub CrearListadoGastos()
        bdInformes.GrabacionBD("Delete * from informes")
        Dim sql As String
        Dim dr1 As OleDb.OleDbDataReader


        'Cargamos la tabla con sus columnas
        Dim TbGastos As New DataTable
        Dim ODaGastos As New OleDb.OleDbDataAdapter("Select * from informes", conexionInformes)
        Dim OCmdBGastos As New OleDb.OleDbCommandBuilder(ODaGastos)

        ODaGastos.InsertCommand = OCmdBGastos.GetInsertCommand(True)
        ODaGastos.Fill(TbGastos)

        ' Inner join on empleados: an expense whose empleado code has no employee row is left out.
        sql = "Select Gastos.*,empleados.nombre,empleados.apellidos  " & _
              " from gastos inner join empleados on gastos.empleado = empleados.codigo" & _
             " where fecha between #" & Format(desde, formatoFecha) & "# and #" & Format(hasta, formatoFecha) & "#"

        ' With a store selected, both the expense and its employee must belong to it.
        If tiendaSel <> "" Then
            sql += " and gastos.tienda like '%" & TextoSQL(tiendaSel) & "' and empleados.tienda like '%" & TextoSQL(tiendaSel) & "'"
        End If

        dr1 = bd.ConsultaBD(sql)


        'Cargamos los gastos
        Dim fila As DataRow
        While dr1.Read
            fila = TbGastos.NewRow

            ' fecha3 holds the expense date, texto1 the reason and numerico2 the amount.
            fila.Item("fecha3") = dr1("fecha")
            ' The employee is shown as name plus the first letter of the surname. Nombre 'X' and
            ' apellidos 'Yz' give 'X Y'.
            fila.Item("texto23") = dr1("nombre") & " " & Microsoft.VisualBasic.Left(dr1("Apellidos"), 1)
            fila.Item("texto1") = dr1("motivo")
            fila.Item("numerico2") = dr1("importe")

            TbGastos.Rows.Add(fila)
        End While
        dr1.Close()

        ' Inserts the expense rows before the header UPDATE, which only affects rows already
        ' stored.
        ODaGastos.Update(TbGastos)

        ' Same header values as the other listings: company name, CIF and address, and the
        ' invariant-culture range.
        bdInformes.GrabacionBD("update informes set texto35= '" & TextoSQL(Emp_Nombre) & "', " & _
                               "                    TEXTO34= '" & TextoSQL(espacio) & "', " & _
                               "                    fecha1= #" & desde.ToString("MM/dd/yyyy", CultureInfo.InvariantCulture) & "#, " & _
                               "                    fecha2= #" & hasta.ToString("MM/dd/yyyy", CultureInfo.InvariantCulture) & "#")

        If migracion = True Then
            bdInformes.GrabacionBD("update informes set texto33= 'Tienda = " & TextoSQL(tiendaSel) & "'")
        End If

    End Sub

#End Region

#Region "OcupaciónXHoras"

    ''' <summary>
    ''' Starts the hourly-sales loader on a clone, passing list_completo so that voided sales can be
    ''' included, and opens the OcupacionXHoras report.
    ''' </summary>
    Public Sub CrearListadoOcupacionXHoras(ByVal desde As Date, ByVal hasta As Date, ByVal List_Completo As Boolean, ByVal tiendaSel As String)
        mCargarDatos = New Listados_Estadisticas(conexion, conexionInformes, posicionEspera, tamañoEspera, colorEspera, tamEspera, idiomaTrad, tipo_Programa, migracion)
        mCargarDatos.tiendaSel = tiendaSel
        mCargarDatos.desde = desde
        mCargarDatos.hasta = hasta
        mCargarDatos.list_completo = List_Completo
        ' The clone's parameterless overload is the one that runs on the thread.
        mThreadCarga = New Thread(AddressOf mCargarDatos.CrearListadoOcupacionXHoras)
        mThreadCarga.Start()

        'Para que salga la ventana de espera
        Dim frm As New frmEspera(conexion, posicionEspera, tamañoEspera, colorEspera, tamEspera, idiomaTrad, migracion)
        frm.Show()
        Dim pulsado As Boolean = True

        Do
            pulsado = mThreadCarga.IsAlive
            Application.DoEvents()
            If pulsado = False Then
                frm.Cerrar()
            End If
        Loop While pulsado = True

        ' The report opens after the loop has seen the thread finish.
        MostrarReport("Listados_Estadisticas_Stock_Agenda_Bonos.OcupacionXHoras.rdlc")
    End Sub


    ''' <summary>
    ''' Builds one informes row per sale date. Each row holds the number of sales in each hour,
    ''' spread over texto columns, and the day's total in numerico1. The data comes from main
    ''' invoices, auxiliary invoices and, for the complete listing, voided ones.
    ''' </summary>
    Private Sub CrearListadoOcupacionXHoras()
        bdInformes.GrabacionBD("Delete * from informes")
        Dim sql As String
        Dim dr1 As OleDb.OleDbDataReader


        'Cargamos la tabla con sus columnas
        Dim Tbinformes As New DataTable
        Dim ODa As New OleDb.OleDbDataAdapter("Select * from informes", conexionInformes)
        Dim OCmdB As New OleDb.OleDbCommandBuilder(ODa)
        ODa.InsertCommand = OCmdB.GetInsertCommand(True)
        ODa.Fill(Tbinformes)

        ' Groups the headers by date and by the hour of the hora field, returning the count and
        ' total per hour. Ordering by date and then hour lets the loop below detect a new date by
        ' comparing it with the previous one.
        sql = "Select count(numero) as numVentas," & _
              "sum(total) as TotalImporte," & _
              "hour(hora) as horaVenta," & _
              "fechaventa " & _
              "  from cabecera_factura " & _
              " where fechaventa between #" & Format(desde, formatoFecha) & "# and #" & Format(hasta, formatoFecha) & "#"

        If tiendaSel <> "" Then
            sql += " and cabecera_factura.tienda like '%" & TextoSQL(tiendaSel) & "'"
        End If
        ' The same GROUP BY and ORDER BY are repeated for every source, because the loops rely on
        ' this sort.
        sql += " group by fechaventa,hour(hora) order by fechaventa,hour(hora)"

        dr1 = bd.ConsultaBD(sql)

        ' fecha and fila carry the date being built across reads. A row is added to the table only
        ' when a different date arrives or a source ends.
        Dim fecha As Date
        Dim fila As DataRow = Tbinformes.NewRow
        ' The first read opens the first date's row. Without sales the row stays blank and is not
        ' added at this point.
        If dr1.Read Then
            fecha = dr1("fechaventa")
            fila.Item("fecha3") = dr1("fechaventa")
            ' The column name is 'texto' followed by hour minus 6, because & binds more loosely
            ' than -. A sale hour of 10 writes to texto4 and 18 to texto12. The count goes into a
            ' text column.
            fila.Item("texto" & dr1("horaVenta") - 6) = dr1("numventas")
            fila.Item("numerico1") = dr1("totalimporte")
        End If

        While dr1.Read
            If fecha = dr1("fechaventa") Then
                fila.Item("texto" & dr1("horaVenta") - 6) = dr1("numventas")
                ' For the same date, the hour's total is added to the running day total. Example:
                ' 45 at 10h and 30 at 11h leave numerico1 = 75, with the two counts in texto4 and
                ' texto5.
                fila.Item("numerico1") = fila.Item("numerico1") + dr1("totalimporte")
            Else
                ' A new date closes the previous row and starts the next.
                Tbinformes.Rows.Add(fila)
                fila = Tbinformes.NewRow
                fecha = dr1("fechaventa")
                fila.Item("fecha3") = dr1("fechaventa")
                fila.Item("texto" & dr1("horaVenta") - 6) = dr1("numventas")
                fila.Item("numerico1") = dr1("totalimporte")
            End If
        End While
        dr1.Close()

        'Ahora de los auxiliares
        sql = "Select count(numero) as numVentas," & _
                      "sum(total) as TotalImporte," & _
                      "hour(hora) as horaVenta," & _
                      "fechaventa " & _
                      "  from cabecera_factura_1 " & _
                      " where fechaventa between #" & Format(desde, formatoFecha) & "# and #" & Format(hasta, formatoFecha) & "#"

        If tiendaSel <> "" Then
            ' Auxiliary invoices (cabecera_factura_1) are filtered by store in the same way.
            sql += " and cabecera_factura_1.tienda like '%" & TextoSQL(tiendaSel) & "'"
        End If
        sql += " group by fechaventa,hour(hora) order by fechaventa,hour(hora)"

        dr1 = bd.ConsultaBD(sql)

        ' Auxiliary invoices always start a new row, so a date found in both tables gives two
        ' rows. The pending row from the first pass is added here only if it has a date.
        If dr1.Read Then
            If Not IsDBNull(fila.Item("fecha3")) Then Tbinformes.Rows.Add(fila)
            fila = Tbinformes.NewRow
            fecha = dr1("fechaventa")
            fila.Item("fecha3") = dr1("fechaventa")
            fila.Item("texto" & dr1("horaVenta") - 6) = dr1("numventas")
            fila.Item("numerico1") = dr1("totalimporte")
        End If

        While dr1.Read
            If fecha = dr1("fechaventa") Then
                fila.Item("texto" & dr1("horaVenta") - 6) = dr1("numventas")
                fila.Item("numerico1") = fila.Item("numerico1") + dr1("totalimporte")
            Else
                Tbinformes.Rows.Add(fila)
                fila = Tbinformes.NewRow
                fecha = dr1("fechaventa")
                fila.Item("fecha3") = dr1("fechaventa")
                fila.Item("texto" & dr1("horaVenta") - 6) = dr1("numventas")
                fila.Item("numerico1") = dr1("totalimporte")
            End If
        End While
        dr1.Close()
        ' Adds the last row built. It comes from the auxiliary pass or, when that pass returned
        ' nothing, still from the first pass.
        Tbinformes.Rows.Add(fila)


        'Ahora las anuladas
        If list_completo = True Then
            ' Voided headers use the same grouping, restricted to numero <= 0 or borrar = -1.
            sql = "Select count(numero) as numVentas," & _
                  "sum(total) as TotalImporte," & _
                  "hour(hora) as horaVenta," & _
                  "fechaventa " & _
                  "  from cabecera_factura_anulaciones " & _
                  " where (cabecera_factura_anulaciones.numero <=0 or cabecera_factura_anulaciones.borrar=-1 )  " & _
                  " and fechaventa between #" & Format(desde, formatoFecha) & "# and #" & Format(hasta, formatoFecha) & "#"

            If tiendaSel <> "" Then
                sql += " and cabecera_factura_anulaciones.tienda like '%" & TextoSQL(tiendaSel) & "'"
            End If
            sql += " group by fechaventa,hour(hora) order by fechaventa,hour(hora)"

            dr1 = bd.ConsultaBD(sql)

            ' A new row is started before reading, so the voided pass never merges into the
            ' previous pass's last date.
            fila = Tbinformes.NewRow
            If dr1.Read Then
                fecha = dr1("fechaventa")
                fila.Item("fecha3") = dr1("fechaventa")
                fila.Item("texto" & dr1("horaVenta") - 6) = dr1("numventas")
                fila.Item("numerico1") = dr1("totalimporte")
            End If
            While dr1.Read
                If fecha = dr1("fechaventa") Then
                    fila.Item("texto" & dr1("horaVenta") - 6) = dr1("numventas")
                    fila.Item("numerico1") = fila.Item("numerico1") + dr1("totalimporte")
                Else
                    Tbinformes.Rows.Add(fila)
                    fila = Tbinformes.NewRow
                    fecha = dr1("fechaventa")
                    fila.Item("fecha3") = dr1("fechaventa")
                    fila.Item("texto" & dr1("horaVenta") - 6) = dr1("numventas")
                    fila.Item("numerico1") = dr1("totalimporte")
                End If
            End While
            dr1.Close()
            ' Adds the last voided date's row once the reader is exhausted.
            Tbinformes.Rows.Add(fila)
        End If

        ' Inserts all per-date rows before the header UPDATE below.
        ODa.Update(Tbinformes)

        ' Header values written into every hourly row, with the range formatted in the invariant
        ' culture.
        bdInformes.GrabacionBD("update informes set texto35= '" & TextoSQL(Emp_Nombre) & "', " & _
                               "                    TEXTO34= '" & TextoSQL(espacio) & "', " & _
                               "                    fecha1= #" & desde.ToString("MM/dd/yyyy", CultureInfo.InvariantCulture) & "#, " & _
                               "                    fecha2= #" & hasta.ToString("MM/dd/yyyy", CultureInfo.InvariantCulture) & "#")
        If migracion = True Then
            bdInformes.GrabacionBD("update informes set texto33= 'Tienda = " & TextoSQL(tiendaSel) & "'")
        End If

    End Sub

#End Region

#Region "Clientes Perdidos"

    ''' <summary>
    ''' Takes only a start date, because clients are measured against desde. hasta is never set for
    ''' this run.
    ''' </summary>
    Public Sub CrearListadoClientesPerdidos(ByVal desde As Date, ByVal tiendaSel As String)
        mCargarDatos = New Listados_Estadisticas(conexion, conexionInformes, posicionEspera, tamañoEspera, colorEspera, tamEspera, idiomaTrad, tipo_Programa, migracion)
        mCargarDatos.tiendaSel = tiendaSel
        mCargarDatos.desde = desde
        ' The clone's loader reads only tiendaSel and desde.
        mThreadCarga = New Thread(AddressOf mCargarDatos.CrearListadoClientesPerdidos)
        mThreadCarga.Start()

        'Para que salga la ventana de espera
        Dim frm As New frmEspera(conexion, posicionEspera, tamañoEspera, colorEspera, tamEspera, idiomaTrad, migracion)
        frm.Show()
        Dim pulsado As Boolean = True

        Do
            pulsado = mThreadCarga.IsAlive
            Application.DoEvents()
            If pulsado = False Then
                frm.Cerrar()
            End If
        Loop While pulsado = True

        ' Opens the ClientesPerdidos report once the thread is gone.
        MostrarReport("Listados_Estadisticas_Stock_Agenda_Bonos.ClientesPerdidos.rdlc")
    End Sub

    ''' <summary>
    ''' Lists clients whose latest invoice is older than desde, or who have none. Clients with
    ''' invoices get one row per employee who served their highest-numbered invoice.
    ''' </summary>
    Private Sub CrearListadoClientesPerdidos()
        bdInformes.GrabacionBD("Delete * from informes")
        Dim sql As String
        Dim dr1 As OleDb.OleDbDataReader


        'Cargamos la tabla con sus columnas
        Dim Tbinformes As New DataTable
        Dim ODa As New OleDb.OleDbDataAdapter("Select * from informes", conexionInformes)
        Dim OCmdB As New OleDb.OleDbCommandBuilder(ODa)

        ODa.InsertCommand = OCmdB.GetInsertCommand(True)
        ODa.Fill(Tbinformes)

        'Primero sacamos todos los clientes con su ultima visita
        sql = "SELECT clientes.Nombre, " & _
              "       clientes.Apellidos, " & _
              "       clientes.ultimavisita, " & _
              "       max(Cabecera_Factura.Numero) as numero, " & _
              "       max(Cabecera_Factura.FechaVenta) as fecha " & _
              " FROM clientes LEFT JOIN Cabecera_Factura ON clientes.Codigo = Cabecera_Factura.Cliente "

        ' With a store selected, the WHERE on cabecera_Factura.tienda drops clients without
        ' invoices, because their joined tienda is Null and fails the LIKE.
        If tiendaSel <> "" Then
            sql += " where cabecera_Factura.tienda like '%" & TextoSQL(tiendaSel) & "'" & _
                   "   and clientes.tienda like '%" & TextoSQL(tiendaSel) & "'"
        End If

        ' Groups by name, surname and ultimavisita, so max(numero) and max(fechaventa) are
        ' computed per group and independently of each other. Two clients sharing all three values
        ' fall into one group.
        sql += " group by clientes.nombre,clientes.apellidos,clientes.ultimavisita"

        dr1 = bd.ConsultaBD(sql)


        Dim fila As DataRow

        While dr1.Read
            ' OrElse keeps the comparison from running on a Null date. A client qualifies when
            ' there is no sale date or the latest one is before desde.
            If IsDBNull(dr1("fecha")) = True OrElse dr1("fecha") < desde Then
                ' A Null numero means the left join found no invoice. One row is written, with the
                ' client's ultimavisita as the date and 0 in numerico22.
                If IsDBNull(dr1("numero")) Then
                    'No ha venido ningun dia, escribo sus datos primeros
                    fila = Tbinformes.NewRow
                    fila.Item("texto1") = dr1("nombre") & " " & dr1("Apellidos")
                    fila.Item("Fecha1") = dr1("ultimavisita")
                    fila.Item("texto3") = ""
                    fila.Item("numerico22") = 0 'codempleado
                    Tbinformes.Rows.Add(fila)
                Else
                    ' Otherwise, the lines of the highest-numbered invoice are grouped by employee
                    ' name, giving one row per distinct employee on that invoice.
                    sql = "Select nombreempleado  " & _
                          " from detalle_Factura " & _
                          " where num_factura = " & dr1("Numero")

                    If tiendaSel <> "" Then
                        sql += " and detalle_Factura.tienda like '%" & TextoSQL(tiendaSel) & "'"
                    End If

                    sql += " group by nombreempleado"

                    ' A second reader is opened while dr1 is still open. It is closed at the end
                    ' of each client.
                    Dim dr2 As OleDbDataReader = bd.ConsultaBD(sql)

                    Do While dr2.Read
                        'Escribimos los datos del cliente y empleados...
                        fila = Tbinformes.NewRow
                        fila.Item("texto1") = dr1("nombre") & " " & dr1("Apellidos")
                        ' Fecha1 takes the latest sale date, and numerico22 receives
                        ' dr1('Numero'), the group's highest invoice number.
                        fila.Item("Fecha1") = dr1("fecha")
                        fila.Item("texto3") = dr2("NombreEmpleado")
                        fila.Item("numerico22") = dr1("Numero") 'codempleado
                        Tbinformes.Rows.Add(fila)
                    Loop
                    dr2.Close()
                End If
            End If
        End While
        dr1.Close()
        ' Inserts the rows. The caption UPDATE below needs them to be present.
        ODa.Update(Tbinformes)


        ' Only the company data and a caption are written. The caption shows desde in the
        ' machine's short date format through ToShortDateString.
        bdInformes.GrabacionBD("update informes set texto35= '" & TextoSQL(Emp_Nombre) & "', " & _
                               "                    TEXTO34= '" & TextoSQL(espacio) & "', " & _
                               "                    texto2='(Clientes que no han venido desde: " & desde.ToShortDateString & ")'")
    End Sub

#End Region

#Region "Ranking Facturacion"
    ''' <summary>
    ''' XVisitas does not reach the loader. Both variants load the same data, and only the report
    ''' chosen afterwards differs.
    ''' </summary>
    Public Sub CrearListadoRankingFacturacion(ByVal desde As Date, ByVal hasta As Date, ByVal List_Completo As Boolean, ByVal tiendaSel As String, ByVal XVisitas As Boolean)
        mCargarDatos = New Listados_Estadisticas(conexion, conexionInformes, posicionEspera, tamañoEspera, colorEspera, tamEspera, idiomaTrad, tipo_Programa, migracion)
        mCargarDatos.tiendaSel = tiendaSel
        mCargarDatos.desde = desde
        mCargarDatos.hasta = hasta
        mCargarDatos.list_completo = List_Completo

        ' The clone gets range, store and list_completo; the loader needs nothing else.
        mThreadCarga = New Thread(AddressOf mCargarDatos.CrearListadoRankingFacturacion)

        mThreadCarga.Start()

        'Para que salga la ventana de espera
        Dim frm As New frmEspera(conexion, posicionEspera, tamañoEspera, colorEspera, tamEspera, idiomaTrad, migracion)
        frm.Show()
        Dim pulsado As Boolean = True

        Do
            pulsado = mThreadCarga.IsAlive
            Application.DoEvents()
            If pulsado = False Then
                frm.Cerrar()
            End If
        Loop While pulsado = True

        ' XVisitas picks the visits layout over the billing one.
        ' ProgramaConServicios(tipo_Programa) picks the layout without the t_ prefix. Example:
        ' XVisitas False on a program without services opens t_RankingFacturacion.rdlc.
        If XVisitas = False Then
            If ProgramaConServicios(tipo_Programa) = True Then
                MostrarReport("Listados_Estadisticas_Stock_Agenda_Bonos.RankingFacturacion.rdlc")
            Else
                MostrarReport("Listados_Estadisticas_Stock_Agenda_Bonos.t_RankingFacturacion.rdlc")
            End If
        Else
            If ProgramaConServicios(tipo_Programa) = True Then
                MostrarReport("Listados_Estadisticas_Stock_Agenda_Bonos.RankingVisitas.rdlc")
            Else
                MostrarReport("Listados_Estadisticas_Stock_Agenda_Bonos.t_RankingVisitas.rdlc")
            End If
        End If
    End Sub

    ''' <summary>
    ''' Builds one informes row per client from all of that client's invoice lines in the range:
    ''' line count, total, product and non-product subtotals, and last sale date. Voided invoices
    ''' add separate rows per client.
    ''' </summary>
    Private Sub CrearListadoRankingFacturacion()
        bdInformes.GrabacionBD("Delete * from informes")
        Dim sql As String

        'Cargamos la tabla con sus columnas
        Dim TbRanking As New DataTable
        Dim ODa As New OleDb.OleDbDataAdapter("Select * from informes", conexionInformes)
        Dim OCmdB As New OleDb.OleDbCommandBuilder(ODa)

        ODa.InsertCommand = OCmdB.GetInsertCommand(True)
        ODa.Fill(TbRanking)

        ' Only invoices with cliente > 0 are read, and the inner join on clientes drops lines
        ' whose client has no row. Ordering by client keeps each client's lines consecutive, which
        ' the grouping loop relies on.
        sql = "SELECT clientes.nombre & ' ' & clientes.apellidos as nomCliente, " & _
              "       cabecera_factura.cliente, " & _
              "       cabecera_factura.numero, " & _
              "       cabecera_factura.fechaventa, " & _
              "       detalle_factura.tipo_venta, " & _
              "       detalle_factura.precio  " & _
              "from (cabecera_Factura inner join detalle_factura on cabecera_factura.numero=detalle_factura.num_factura) " & _
              "       inner join clientes on cabecera_factura.cliente = clientes.codigo" & _
              " where cabecera_factura.cliente >0   " & _
              " and fechaventa between #" & Format(desde, formatoFecha) & "# and #" & Format(hasta, formatoFecha) & "#"

        ' The store must match on both the header and the line.
        If tiendaSel <> "" Then
            sql += " AND cabecera_Factura.tienda like '%" & TextoSQL(tiendaSel) & "' and detalle_factura.tienda like '%" & TextoSQL(tiendaSel) & "'"
        End If
        sql += " order by cabecera_factura.cliente,cabecera_factura.numero"

        ' clienteAct holds the client whose row is being built. It is -1 before the first read.
        Dim clienteAct As Long = -1
        Dim dr1 As OleDbDataReader = bd.ConsultaBD(sql)


        Dim fila As DataRow
        ' The first line opens the first client's row. 'P' lines go to numerico1, and any other
        ' tipo_venta goes to numerico2.
        If dr1.Read Then
            clienteAct = dr1("cliente")
            fila = TbRanking.NewRow
            fila.Item("texto1") = dr1("nomcliente")
            fila.Item("fecha3") = dr1("fechaventa")
            fila.Item("numerico21") = 1
            fila.Item("numerico22") = dr1("precio")

            If dr1("tipo_venta") = "P" Then
                fila.Item("numerico1") = dr1("precio")
            Else
                fila.Item("numerico2") = dr1("precio")
            End If
        End If

        While dr1.Read
            ' Worked case for one client with lines P 10, S 25 and P 5: numerico21 = 3, numerico22
            ' = 40, numerico1 = 15 and numerico2 = 25. numerico21 counts lines, not invoices.
            If dr1("cliente") = clienteAct Then
                'añadimos a la fila
                fila.Item("fecha3") = IIf(dr1("fechaventa") > fila.Item("fecha3"), dr1("fechaventa"), fila.Item("fecha3"))

                fila.Item("numerico21") = fila.Item("numerico21") + 1
                fila.Item("numerico22") = fila.Item("numerico22") + dr1("precio")

                If dr1("tipo_venta") = "P" Then
                    ' The subtotal column is still Null if all of the client's earlier lines were
                    ' of the other kind, so Null is read as 0 before adding.
                    fila.Item("numerico1") = IIf(IsDBNull(fila.Item("numerico1")), 0, fila.Item("numerico1")) + dr1("precio")
                Else
                    fila.Item("numerico2") = IIf(IsDBNull(fila.Item("numerico2")), 0, fila.Item("numerico2")) + dr1("precio")
                End If
            Else
                ' A different client closes the current row and starts the next.
                TbRanking.Rows.Add(fila)
                'nueva fila
                fila = TbRanking.NewRow
                clienteAct = dr1("cliente")

                fila = TbRanking.NewRow
                fila.Item("texto1") = dr1("nomcliente")
                fila.Item("fecha3") = dr1("fechaventa")
                fila.Item("numerico21") = 1
                fila.Item("numerico22") = dr1("precio")

                If dr1("tipo_venta") = "P" Then
                    fila.Item("numerico1") = dr1("precio")
                Else
                    fila.Item("numerico2") = dr1("precio")
                End If
            End If
        End While
        dr1.Close()
        ' fila is Nothing only when the query returned no rows, so an empty result adds nothing.
        If Not fila Is Nothing Then TbRanking.Rows.Add(fila)


        ' Voided invoices are read with the same columns and the same client grouping.
        If list_completo = True Then
            'Ahora las anuladas
            sql = "SELECT clientes.nombre & ' ' & clientes.apellidos as nomCliente, " & _
                  "       cabecera_factura_anulaciones.cliente, " & _
                  "       cabecera_factura_anulaciones.numero, " & _
                  "       cabecera_factura_anulaciones.fechaventa, " & _
                  "       detalle_factura_anulaciones.tipo_venta, " & _
                  "       detalle_factura_anulaciones.precio  " & _
                  "from (cabecera_factura_anulaciones inner join detalle_factura_anulaciones on cabecera_factura_anulaciones.numero=detalle_factura_anulaciones.num_factura) " & _
                  "       inner join clientes on cabecera_factura_anulaciones.cliente = clientes.codigo" & _
                  " where (cabecera_factura_anulaciones.numero <=0 or cabecera_factura_anulaciones.borrar= -1)   " & _
                  " and cabecera_factura_anulaciones.cliente >0   " & _
                  " and fechaventa between #" & Format(desde, formatoFecha) & "# and #" & Format(hasta, formatoFecha) & "#"

            If tiendaSel <> "" Then
                sql += " AND cabecera_factura_anulaciones.tienda like '%" & TextoSQL(tiendaSel) & "' and detalle_factura_anulaciones.tienda like '%" & TextoSQL(tiendaSel) & "'"
            End If
            sql += " order by cabecera_factura_anulaciones.cliente,cabecera_factura_anulaciones.numero"

            ' Resetting fila keeps the final Add below from repeating the first pass's last row
            ' when the voided query is empty. A client with voided invoices gets a second row
            ' instead of merged totals.
            fila = Nothing
            dr1 = bd.ConsultaBD(sql)

            If dr1.Read Then
                clienteAct = dr1("cliente")
                fila = TbRanking.NewRow
                fila.Item("texto1") = dr1("nomcliente")
                fila.Item("fecha3") = dr1("fechaventa")
                fila.Item("numerico21") = 1
                fila.Item("numerico22") = dr1("precio")

                If dr1("tipo_venta") = "P" Then
                    fila.Item("numerico1") = dr1("precio")
                Else
                    fila.Item("numerico2") = dr1("precio")
                End If
            End If

            While dr1.Read
                If dr1("cliente") = clienteAct Then
                    'añadimos a la fila
                    fila.Item("fecha3") = IIf(dr1("fechaventa") > fila.Item("fecha3"), dr1("fechaventa"), fila.Item("fecha3"))

                    fila.Item("numerico21") = fila.Item("numerico21") + 1
                    fila.Item("numerico22") = fila.Item("numerico22") + dr1("precio")

                    If dr1("tipo_venta") = "P" Then
                        fila.Item("numerico1") = IIf(IsDBNull(fila.Item("numerico1")), 0, fila.Item("numerico1")) + dr1("precio")
                    Else
                        fila.Item("numerico2") = IIf(IsDBNull(fila.Item("numerico2")), 0, fila.Item("numerico2")) + dr1("precio")
                    End If
                Else
                    TbRanking.Rows.Add(fila)
                    'nueva fila
                    fila = TbRanking.NewRow
                    clienteAct = dr1("cliente")

                    fila = TbRanking.NewRow
                    fila.Item("texto1") = dr1("nomcliente")
                    fila.Item("fecha3") = dr1("fechaventa")
                    fila.Item("numerico21") = 1
                    fila.Item("numerico22") = dr1("precio")

                    If dr1("tipo_venta") = "P" Then
                        fila.Item("numerico1") = dr1("precio")
                    Else
                        fila.Item("numerico2") = dr1("precio")
                    End If
                End If
            End While
            dr1.Close()
            ' Adds the last voided client's row, if any line was read.
            If Not fila Is Nothing Then TbRanking.Rows.Add(fila)

        End If
        ' Inserts all client rows before the caption UPDATE statements.
        ODa.Update(TbRanking)

        ' Writes the company data. A separate UPDATE then writes the range as texts into texto10
        ' and texto11, in the machine's short date format, instead of into fecha1/fecha2.
        bdInformes.GrabacionBD("update informes set texto35= '" & TextoSQL(Emp_Nombre) & "', " & _
                               "                    TEXTO34= '" & TextoSQL(espacio) & "'")

        bdInformes.GrabacionBD("update informes set texto10= 'Desde: " & desde.ToShortDateString & "', texto11='Hasta: " & hasta.ToShortDateString & "'")
        If migracion = True Then
            bdInformes.GrabacionBD("update informes set texto33= 'Tienda = " & TextoSQL(tiendaSel) & "'")
        End If

    End Sub

#End Region

#Region "Ventas x Secciones"
    ''' <summary>
    ''' Loads the sales-by-section data on a clone and opens the VisitasXSeccion report.
    ''' </summary>
    Public Sub CrearListadoVentasXSecciones(ByVal desde As Date, ByVal hasta As Date, ByVal List_Completo As Boolean, ByVal tiendaSel As String)
        mCargarDatos = New Listados_Estadisticas(conexion, conexionInformes, posicionEspera, tamañoEspera, colorEspera, tamEspera, idiomaTrad, tipo_Programa, migracion)
        mCargarDatos.tiendaSel = tiendaSel
        mCargarDatos.desde = desde
        mCargarDatos.hasta = hasta
        mCargarDatos.list_completo = List_Completo
        mThreadCarga = New Thread(AddressOf mCargarDatos.CrearListadoVentasXSecciones)
        mThreadCarga.Start()

        'Para que salga la ventana de espera
        Dim frm As New frmEspera(conexion, posicionEspera, tamañoEspera, colorEspera, tamEspera, idiomaTrad, migracion)
        frm.Show()
        Dim pulsado As Boolean = True

        Do
            pulsado = mThreadCarga.IsAlive
            Application.DoEvents()
            If pulsado = False Then
                frm.Cerrar()
            End If
        Loop While pulsado = True

        ' The report name differs from the method name, but this resource is the one opened for
        ' this listing.
        MostrarReport("Listados_Estadisticas_Stock_Agenda_Bonos.VisitasXSeccion.rdlc")
    End Sub


    ''' <summary>
    ''' Lists every sale, voided-sale and refund line with its section, and adds up cash-desk
    ''' totals: collected sales, product sales, product cost, sessions, customers, expenses and
    ''' unpaid debts. The totals are written into every informes row, and subinformes gets the lines
    ''' of the day's cash summary.
    ''' </summary>
    Private Sub CrearListadoVentasXSecciones()
        Dim sql As String = ""
        Dim dr1, dr2 As OleDb.OleDbDataReader

        ' caja_inicial and retiradas_caja stay 0 unless desde equals hasta. ventas_packs collects
        ' lines with codigo 2 and tipo S, which get no report row.
        Dim caja_inicial As Double = 0
        Dim contador_cliente As Long = 0
        Dim ventas_no_cobradas As Double = 0
        Dim cobros_x_deuda As Double = 0
        Dim gastos_negocio As Double = 0
        Dim retiradas_caja As Double = 0
        Dim ventas_packs As Double = 0
        Dim ventas_cobradas As Double = 0
        Dim ventas_sesiones As Double = 0
        Dim ventas_productos_generales As Double = 0
        Dim ventas_productos_profesionales As Double = 0
        Dim ventas_depositos As Double = 0
        Dim ventas_fidelizacion As Double = 0

        'Borramos de la tabla de informes
        bdInformes.GrabacionBD("Delete from informes")

        'Cargamos la tabla con sus columnas
        Dim TbInformes As New DataTable
        ' Schema copy of informes, loaded after the table was emptied, as in the other loaders.
        Dim ODa As New OleDb.OleDbDataAdapter("Select * from informes", conexionInformes)
        Dim OCmdB As New OleDb.OleDbCommandBuilder(ODa)
        ODa.InsertCommand = OCmdB.GetInsertCommand(True)
        ODa.Fill(TbInformes)

        'Sacamos la caja inicial
        If desde = hasta Then
            ' Opening cash applies only to single-day listings. The first matching caja_inicial
            ' row of that date and store is used; any further rows are ignored.
            sql = "Select empleados.nombre & ' ' & empleados.apellidos as nomEmpleado, " & _
                  "        caja_inicial.importe  " & _
                  " from caja_inicial inner join empleados on caja_inicial.empleado = empleados.codigo " & _
                  " where caja_inicial.fecha = #" & Format(desde, formatoFecha) & "# "
            If tiendaSel <> "" Then
                sql &= "and caja_inicial.tienda like '%" & TextoSQL(tiendaSel) & "'"
            End If

            dr1 = bd.ConsultaBD(sql)
            If dr1.Read Then
                caja_inicial = dr1("importe")
            End If
            dr1.Close()
        End If

        'Cargamos las Ventas
        Dim num_Factura_Act As Long = 0
        ' Each detail line is joined to its header, payment method and left-joined client, ordered
        ' by invoice number so the customer counter sees each invoice's lines together.
        sql = "Select cabecera_factura.fechaventa, " & _
              "       cabecera_factura.numero, " & _
              "       clientes.nombre & ' ' & clientes.apellidos as nomCliente, " & _
              "       cabecera_factura.pago, " & _
              "       cabecera_factura.empleado, " & _
              "       formapago.nombre as nomFormaPago, " & _
              " Detalle_Factura.Codigo, " & _
              " Detalle_Factura.Producto, " & _
              " Detalle_Factura.Unidades, " & _
              " Detalle_Factura.Precio, " & _
              " Detalle_Factura.Impuesto, " & _
              " Detalle_Factura.Impuesto_2, " & _
              " Detalle_Factura.TipoImpuesto, " & _
              " Detalle_Factura.codEmpleado, " & _
              " Detalle_Factura.NombreEmpleado, " & _
              " Detalle_Factura.Tipo_Venta " & _
              " FROM (formapago INNER JOIN (cabecera_factura LEFT JOIN clientes" & _
              " On cabecera_factura.cliente = clientes.codigo) On formapago.codigo = cabecera_factura.pago) " & _
              " INNER Join Detalle_Factura On cabecera_factura.Numero = Detalle_Factura.Num_Factura " & _
              " where cabecera_factura.fechaventa between #" & Format(desde, formatoFecha) & "# and #" & Format(hasta, formatoFecha) & "#"
        ' With a store chosen, the clientes.tienda condition also drops sales without a client,
        ' because their joined tienda is Null.
        If tiendaSel <> "" Then
            sql &= " and cabecera_factura.tienda like '%" & TextoSQL(tiendaSel) & "' and formapago.tienda like '%" & TextoSQL(tiendaSel) & "' and clientes.tienda like '%" & TextoSQL(tiendaSel) & "'"
        End If
        sql &= " order by cabecera_factura.numero"

        dr1 = bd.ConsultaBD(sql)
        While dr1.Read
            ' contador_cliente counts invoices. It increases only when the invoice number changes
            ' between consecutive lines, so lines of invoices 5, 5 and 6 count 2.
            If num_Factura_Act <> dr1("numero") Then
                num_Factura_Act = dr1("numero")
                contador_cliente = contador_cliente + 1
            End If

            ' Lines with codigo 2 and tipo S only add to ventas_packs. They later show up in
            ' subinformes as 'Ingreso en Deposito:'.
            If dr1("codigo") = 2 And dr1("tipo_venta") = "S" Then
                'Ventas de Packs
                ventas_packs = ventas_packs + dr1("precio")
            Else
                'Llevamos la linea a la tabla de informes
                Dim fila As DataRow = TbInformes.NewRow
                ' The header values are written into each row here, in addition to the UPDATE
                ' statements at the end.
                fila.Item("TEXTO35") = Emp_Nombre
                fila.Item("TEXTO34") = espacio
                If migracion = True Then
                    fila.Item("texto33") = "Tienda = " & tiendaSel
                End If
                fila.Item("Fecha1") = desde
                fila.Item("fecha2") = hasta
                fila.Item("fecha3") = dr1("fechaventa")
                fila.Item("numerico1") = dr1("Numero")
                fila.Item("texto10") = dr1("Numero")
                fila.Item("texto2") = dr1("nomCliente")
                fila.Item("texto3") = dr1("producto")
                fila.Item("texto7") = dr1("NombreEmpleado") 'del que vendio
                fila.Item("texto4") = dr1("nomFormaPago")

                ' A Null tipo_venta becomes empty and leaves texto23 unset. 'TR' in any case gets
                ' a fixed gift-card label; anything else asks ObtenerSeccionxItem for the item's
                ' section.
                Dim tipoVenta As String = IIf(IsDBNull(dr1("tipo_venta")) = True, "", dr1("tipo_venta"))

                If tipoVenta.Length > 0 Then
                    If tipoVenta.ToUpper = "TR" Then
                        fila.Item("texto23") = "TARJETA REGALO"
                    Else
                        fila.Item("texto23") = ObtenerSeccionxItem(bd, dr1("codigo"), dr1("tipo_venta"))
                    End If
                End If

                ' Net and tax split. precio 121 with impuesto 21 and impuesto_2 0 gives numerico2
                ' = 100 and numerico3 = 21.
                fila.Item("numerico2") = dr1("precio") - (dr1("impuesto") + dr1("impuesto_2"))
                fila.Item("numerico3") = dr1("impuesto") + dr1("impuesto_2")

                ' Totals by sale type. Payment code 4 is left out of the money totals, but S, B
                ' and CB lines whose codigo is not 2 still add their units to the sessions.
                Select Case dr1("tipo_venta")
                    Case "S", "B", "CB"
                        If dr1("codigo") <> 2 Then
                            If dr1("pago") <> 4 Then 'depósito
                                ventas_cobradas = ventas_cobradas + dr1("precio")
                            End If
                            ventas_sesiones = ventas_sesiones + (1 * dr1("unidades"))
                        End If
                    Case "P"
                        If dr1("pago") <> 4 Then 'depósito
                            ventas_productos_generales = ventas_productos_generales + dr1("precio")
                        End If
                        ' Product cost is units times the catalogue cost. For TALLACOLOR or
                        ' ZAPATERIA it uses the textile helper with codproductotextil, or '-1'
                        ' when that is Null. This cost is added whatever the payment code.
                        If tipo_Programa.Contains("TALLACOLOR") Or tipo_Programa.Contains("ZAPATERIA") Then
                            ventas_productos_profesionales = ventas_productos_profesionales + obtenerCosteProdxCodigo_textil(bd, dr1("codigo"), IIf(IsDBNull(dr1("codproductotextil")) = True, "-1", dr1("codproductotextil"))) * dr1("unidades")
                        Else
                            ventas_productos_profesionales = ventas_productos_profesionales + ObtenerCosteProdXCodigo(bd, dr1("codigo")) * dr1("unidades")
                        End If
                    Case "F", "BF", "CBF"
                        If dr1("pago") <> 4 Then
                            ventas_depositos = ventas_depositos + dr1("precio")
                        End If
                    Case "PSPA"
                        If dr1("pago") <> 4 Then
                            ventas_fidelizacion = ventas_fidelizacion + dr1("precio")
                        End If
                End Select

                ' Report grouping: texto22 '2' with 'Ventas Generales' for the general types
                ' listed, and '3' with 'Ventas de Bonos' for B and BF. Other types, such as TR,
                ' get no group. Some types also rewrite the product text; CB with 2 units gives '2
                ' X Cons.Bono: ' plus the product.
                Select Case dr1("tipo_venta")
                    Case "P", "F", "S", "CB", "CBF", "CPSPA", "PSPA", "CSF"
                        'Metemos las ventas generales como servicio
                        fila.Item("texto22") = "2"
                        fila.Item("texto21") = "Ventas Generales"
                        If dr1("tipo_venta") = "CB" Or dr1("tipo_venta") = "CBF" Then
                            fila.Item("texto3") = dr1("unidades") & " X " & "Cons.Bono: " & dr1("producto")
                        End If
                        If dr1("tipo_venta") = "CPSPA" Then
                            fila.Item("texto3") = dr1("unidades") & " X " & "Cons.Pack Spa: " & dr1("producto")
                        End If
                        If dr1("tipo_venta") = "PSPA" Then
                            fila.Item("texto3") = "Pack Spa - " & dr1("producto")
                        End If
                        If dr1("tipo_venta") = "CSF" Then
                            fila.Item("texto3") = "Cons.Pack Servicios: " & dr1("producto")
                        End If

                    Case "B", "BF"
                        fila.Item("texto22") = "3"
                        fila.Item("texto21") = "Ventas de Bonos"
                        ' ObtenerNumSesionesBono is looked up by invoice number, and its result is
                        ' placed in front of the bonus name.
                        Dim num As String = ObtenerNumSesionesBono(bd, dr1("Numero"))
                        fila.Item("texto3") = num & " de - " & dr1("producto")
                End Select

                ' Payment code 4 overrides the text and zeroes the net and tax, so these lines are
                ' shown but add nothing to the amount columns.
                If dr1("pago") = 4 Then 'depósito
                    fila.Item("texto3") = "Cons.Deposito: " & dr1("producto")
                    fila.Item("numerico2") = 0
                    fila.Item("numerico3") = 0
                End If
                TbInformes.Rows.Add(fila)
            End If
        End While
        dr1.Close()

        'Ahora cargamos las ventas anuladas
        If list_completo = True Then
            ' Voided headers are read first, and their lines are fetched one header at a time.
            ' Each header adds one customer, instead of relying on number changes.
            sql = "Select cabecera_Factura_anulaciones.fechaventa, " & _
            "       cabecera_Factura_anulaciones.numero, " & _
            "       clientes.nombre & ' ' & clientes.apellidos as nomCliente, " & _
            "       cabecera_Factura_anulaciones.pago, " & _
            "       cabecera_Factura_anulaciones.empleado, " & _
            "       formapago.nombre as nomFormaPago  " & _
            " from formapago inner join (cabecera_Factura_anulaciones left join clientes on cabecera_Factura_anulaciones.cliente = clientes.codigo) on cabecera_Factura_anulaciones.pago = formapago.codigo " & _
            " where (cabecera_factura_anulaciones.numero <=0 or cabecera_factura_anulaciones.borrar = -1 )   " & _
            " and cabecera_Factura_anulaciones.fechaventa between #" & Format(desde, formatoFecha) & "# and #" & Format(hasta, formatoFecha) & "#"
            If tiendaSel <> "" Then
                sql &= " and cabecera_Factura_anulaciones.tienda like '%" & TextoSQL(tiendaSel) & "' and formapago.tienda like '%" & TextoSQL(tiendaSel) & "' and clientes.tienda like '%" & TextoSQL(tiendaSel) & "'"
            End If
            sql &= " order by cabecera_Factura_anulaciones.numero"

            ' Outer reader over the voided headers; it stays open while each header's lines are
            ' read.
            dr1 = bd.ConsultaBD(sql)
            While dr1.Read
                contador_cliente = contador_cliente + 1
                sql = "Select detalle_Factura_anulaciones.*  " & _
                      " from detalle_Factura_anulaciones" & _
                      " where num_factura = " & dr1("numero")
                If tiendaSel <> "" Then
                    sql &= " and detalle_Factura_anulaciones.tienda like '%" & TextoSQL(tiendaSel) & "'"
                End If
                ' Nested reader over one header's lines, closed before the next header is read.
                dr2 = bd.ConsultaBD(sql)
                While dr2.Read
                    If dr2("codigo") = 2 And dr2("tipo_venta") = "S" Then
                        'Ventas de Packs
                        ventas_packs = ventas_packs + dr2("precio")
                    Else
                        'Llevamos la linea a la tabla de informes
                        Dim fila As DataRow = TbInformes.NewRow
                        fila.Item("TEXTO35") = Emp_Nombre
                        fila.Item("TEXTO34") = espacio
                        If migracion = True Then
                            fila.Item("texto33") = "Tienda = " & tiendaSel
                        End If
                        fila.Item("Fecha1") = desde
                        fila.Item("fecha2") = hasta
                        fila.Item("fecha3") = dr1("fechaventa")
                        fila.Item("numerico1") = dr1("Numero")
                        fila.Item("texto10") = dr1("Numero")
                        fila.Item("texto2") = dr1("nomCliente")
                        fila.Item("texto3") = dr2("producto")
                        fila.Item("texto7") = dr2("NombreEmpleado") 'del que vendio
                        fila.Item("texto4") = dr1("nomFormaPago")
                        ' Every voided line asks ObtenerSeccionxItem; TR gets no separate
                        ' gift-card label here.
                        fila.Item("texto23") = ObtenerSeccionxItem(bd, dr2("codigo"), dr2("tipo_venta"))
                        fila.Item("numerico2") = dr2("precio") - (dr2("impuesto") + dr2("impuesto_2"))
                        fila.Item("numerico3") = dr2("impuesto") + dr2("impuesto_2")

                        ' Same totals rules as for normal sales, but the payment code comes from
                        ' the voided header in dr1.
                        Select Case dr2("tipo_venta")
                            Case "S", "B", "CB"
                                If dr2("codigo") <> 2 Then
                                    If dr1("pago") <> 4 Then 'depósito
                                        ventas_cobradas = ventas_cobradas + dr2("precio")
                                    End If
                                    ventas_sesiones = ventas_sesiones + (1 * dr2("unidades"))
                                End If
                            Case "P"
                                If dr1("pago") <> 4 Then 'depósito
                                    ventas_productos_generales = ventas_productos_generales + dr2("precio")
                                End If
                                If tipo_Programa.Contains("TALLACOLOR") Or tipo_Programa.Contains("ZAPATERIA") Then
                                    ventas_productos_profesionales = ventas_productos_profesionales + obtenerCosteProdxCodigo_textil(bd, dr2("codigo"), IIf(IsDBNull(dr2("codproductotextil")) = True, "-1", dr2("codproductotextil"))) * dr2("unidades")
                                Else
                                    ventas_productos_profesionales = ventas_productos_profesionales + ObtenerCosteProdXCodigo(bd, dr2("codigo")) * dr2("unidades")
                                End If
                            Case "F", "BF", "CBF"
                                If dr1("pago") <> 4 Then
                                    ventas_depositos = ventas_depositos + dr2("precio")
                                End If
                            Case "PSPA"
                                If dr1("pago") <> 4 Then
                                    ventas_fidelizacion = ventas_fidelizacion + dr2("precio")
                                End If
                        End Select

                        Select Case dr2("tipo_venta")
                            Case "P", "F", "S", "CB", "CBF", "CPSPA", "PSPA", "CSF"
                                'Metemos las ventas generales
                                If dr2("tipo_venta") = "CB" Or dr2("tipo_venta") = "CBF" Then
                                    fila.Item("texto3") = dr2("unidades") & " X " & "Cons.Bono: " & dr2("producto")
                                End If
                                If dr2("tipo_venta") = "CPSPA" Then
                                    fila.Item("texto3") = dr2("unidades") & " X " & "Cons.Pack Spa: " & dr2("producto")
                                End If
                                If dr2("tipo_venta") = "PSPA" Then
                                    fila.Item("texto3") = "Pack Spa - " & dr2("producto")
                                End If
                                If dr2("tipo_venta") = "CSF" Then
                                    fila.Item("texto3") = "Cons.Pack Servicios: " & dr2("producto")
                                End If
                            Case "B", "BF"
                                'Metemos las ventas de bono
                                Dim num As String = ObtenerNumSesionesBono(bd, dr1("Numero"))
                                fila.Item("texto3") = num & " de - " & dr2("producto")
                        End Select

                        If dr1("pago") = 4 Then 'depósito
                            fila.Item("texto3") = "Cons.Deposito: " & dr2("producto")
                            fila.Item("numerico2") = 0
                            fila.Item("numerico3") = 0
                        End If
                        'Las ventas de anuladas las marcamos con un 9 por todas partes
                        fila.Item("texto22") = "9"
                        ' texto22 '9' is set after the grouping step, so all voided lines form one
                        ' 'Ventas Regularizadas' group whatever their type.
                        fila.Item("texto21") = "Ventas Regularizadas"
                        TbInformes.Rows.Add(fila)
                    End If
                End While
                dr2.Close()
            End While
            dr1.Close()
        End If

        ' Unpaid amount: the sum of cabecera_pago rows with estado 0 for invoices dated in the
        ' range. A Null sum (no rows) becomes 0.
        sql = "Select sum(cabecera_pago.importe) as totalDeuda " & _
        "  from cabecera_factura inner join cabecera_pago on cabecera_Factura.numero = cabecera_pago.num_factura" & _
        " where cabecera_factura.fechaventa between #" & Format(desde, formatoFecha) & "# and #" & Format(hasta, formatoFecha) & "#" & _
        "    and cabecera_pago.estado = 0"
        If tiendaSel <> "" Then
            sql &= "   and cabecera_factura.tienda like '%" & TextoSQL(tiendaSel) & "'" & _
                   "    and cabecera_pago.tienda like '%" & TextoSQL(tiendaSel) & "'"
        End If

        dr1 = bd.ConsultaBD(sql)
        If dr1.Read Then
            ventas_no_cobradas = IIf(IsDBNull(dr1("totalDeuda")) = True, 0, dr1("totalDeuda"))
        End If
        dr1.Close()

        ' Debt collections are summed by the payment date in detalle_pago, not by the invoice
        ' date. With a store selected, the LIKE has no %, so tienda must equal the selection.
        sql = "Select sum(importe) as valor " & _
              " from detalle_pago" & _
              " where fecha between #" & Format(desde, formatoFecha) & "# and #" & Format(hasta, formatoFecha) & "# "
        If tiendaSel <> "" Then
            sql &= " and detalle_pago.tienda like '" & TextoSQL(tiendaSel) & "'"
        End If

        dr1 = bd.ConsultaBD(sql)
        If dr1.Read Then
            cobros_x_deuda = IIf(IsDBNull(dr1("valor")) = True, 0, dr1("valor"))
        End If
        dr1.Close()

        'Cargamos las devoluciones
        sql = "Select cabecera_abono.fechaventa, " & _
             "       cabecera_abono.numero, " & _
             "       clientes.nombre & ' ' & clientes.apellidos as nomCliente, " & _
             "       cabecera_abono.pago, " & _
             "       cabecera_abono.empleado, " & _
             "       formapago.nombre as nomFormaPago, " & _
             "       cabecera_abono.num_factura  " & _
             " from formapago inner join (cabecera_abono left join clientes on cabecera_abono.cliente = clientes.codigo) on cabecera_abono.pago = formapago.codigo " & _
             " where cabecera_abono.fechaventa between #" & Format(desde, formatoFecha) & "# and #" & Format(hasta, formatoFecha) & "# "
        ' Refund headers in the range. As with sales, the store filter also requires a client.
        If tiendaSel <> "" Then
            sql &= " and cabecera_abono.tienda like '%" & TextoSQL(tiendaSel) & "' and clientes.tienda like '%" & TextoSQL(tiendaSel) & "' and formapago.tienda like '%" & TextoSQL(tiendaSel) & "'"
        End If
        sql &= " order by numero"

        dr1 = bd.ConsultaBD(sql)
        ' For each refund header, its lines are fetched by num_abono, and each becomes a negative
        ' report row.
        While dr1.Read
            'Cargamos las lineas de detalle del abono
            sql = "Select detalle_abono.*  " & _
                  " from detalle_abono" & _
                  " where num_abono = " & dr1("numero")
            If tiendaSel <> "" Then
                ' Store match on refund lines is exact here, because the pattern has no %.
                sql &= " and detalle_abono.tienda like '" & TextoSQL(tiendaSel) & "'"
            End If

            dr2 = bd.ConsultaBD(sql)
            While dr2.Read
                'Llevamos la linea a la tabla de informes
                Dim fila As DataRow = TbInformes.NewRow
                fila.Item("TEXTO35") = Emp_Nombre
                fila.Item("TEXTO34") = espacio
                If migracion = True Then
                    fila.Item("texto33") = "Tienda = " & tiendaSel
                End If
                fila.Item("Fecha1") = desde
                fila.Item("fecha2") = hasta
                fila.Item("fecha3") = dr1("fechaventa")
                fila.Item("numerico1") = dr1("Numero")
                ' Shows the refund number and the original invoice number together, for example
                ' '12 / 340'.
                fila.Item("texto10") = dr1("Numero") & " / " & dr1("num_factura")
                fila.Item("texto2") = dr1("nomcliente")
                fila.Item("texto3") = "Abono: " & dr2("producto")
                fila.Item("texto7") = dr2("NombreEmpleado") 'del que vendio
                fila.Item("texto4") = dr1("nomFormaPago")
                fila.Item("texto23") = ObtenerSeccionxItem(bd, dr2("codigo"), dr2("tipo_venta"))
                ' Amounts are negated so refunds subtract in the report. precio 60 with tax 10
                ' gives numerico2 = -50 and numerico3 = -10. A Null impuesto_2 counts as 0.
                fila.Item("numerico2") = -(dr2("precio") - (dr2("impuesto") + IIf(IsDBNull(dr2("impuesto_2")) = True, 0, dr2("impuesto_2"))))
                fila.Item("numerico3") = -(dr2("impuesto") + IIf(IsDBNull(dr2("impuesto_2")) = True, 0, dr2("impuesto_2")))

                ' Refunds reduce the same totals as sales, with differences: S, B and CB lines and
                ' the deposit types subtract whatever the payment code, and 'SP' lines (not
                ' 'PSPA') subtract from ventas_fidelizacion.
                If dr2("tipo_venta") = "S" Or dr2("tipo_venta") = "B" Or dr2("tipo_venta") = "CB" Then
                    ventas_cobradas = ventas_cobradas - dr2("precio")
                    ventas_sesiones = ventas_sesiones - (1 * dr2("unidades"))
                End If

                If dr2("tipo_venta") = "P" Then
                    If dr1("pago") <> 4 Then 'depósito
                        ventas_productos_generales = ventas_productos_generales - dr2("precio")
                    End If

                    If tipo_Programa.Contains("TALLACOLOR") Or tipo_Programa.Contains("ZAPATERIA") Then
                        ventas_productos_profesionales = ventas_productos_profesionales - obtenerCosteProdxCodigo_textil(bd, dr2("codigo"), IIf(IsDBNull(dr2("codproductotextil")) = True, "-1", dr2("codproductotextil"))) * dr2("unidades")
                    Else
                        ventas_productos_profesionales = ventas_productos_profesionales - ObtenerCosteProdXCodigo(bd, dr2("codigo")) * dr2("unidades")
                    End If
                End If

                If dr2("tipo_venta") = "F" Or dr2("tipo_venta") = "BF" Or dr2("tipo_venta") = "CBF" Then
                    ventas_depositos = ventas_depositos - dr2("precio")
                End If

                If dr2("tipo_venta") = "SP" Then
                    ventas_fidelizacion = ventas_fidelizacion - dr2("precio")
                End If

                'Las devoluciones de ventas las marcamos con 6 por todas partes
                fila.Item("texto22") = "6"
                ' All refund rows go to group '6'.
                fila.Item("texto21") = "Devoluciones de venta"
                TbInformes.Rows.Add(fila)
            End While
            dr2.Close()
        End While
        dr1.Close()

        'Cargamos los gastos
        sql = "Select sum(importe) as valor  " & _
             " from gastos " & _
             " where fecha between #" & Format(desde, formatoFecha) & "# and #" & Format(hasta, formatoFecha) & "#"
        ' Expenses over the whole range, optionally for one store. A Null sum becomes 0.
        If tiendaSel <> "" Then
            sql &= "   and gastos.tienda like '%" & TextoSQL(tiendaSel) & "'"
        End If

        dr1 = bd.ConsultaBD(sql)
        If dr1.Read Then
            gastos_negocio = IIf(IsDBNull(dr1("valor")) = True, 0, dr1("valor"))
        End If
        dr1.Close()

        'CArgamos las retiradas de caja
        If desde = hasta Then
            ' Cash withdrawals, like opening cash, are read only for single-day listings.
            sql = "Select sum(importe) as valor  " & _
                  " from retiradas " & _
                  "  where fecha = #" & Format(desde, formatoFecha) & "#"
            If tiendaSel <> "" Then
                sql &= "   and retiradas.tienda like '%" & TextoSQL(tiendaSel) & "'"
            End If

            dr1 = bd.ConsultaBD(sql)
            If dr1.Read Then
                retiradas_caja = IIf(IsDBNull(dr1("valor")) = True, 0, dr1("valor"))
            End If
            dr1.Close()
        End If

        ' Inserts the detail rows. The totals below are then written into every inserted row; if
        ' no row was inserted, they land nowhere.
        ODa.Update(TbInformes)

        ' Collected sales finally include deposit and loyalty sales. For example, 300 + 50 + 20
        ' gives 370 in numerico13.
        ventas_cobradas = ventas_cobradas + ventas_depositos + ventas_fidelizacion
        ' Each total is turned into text with the current culture, so a decimal comma is swapped
        ' for a dot to form a valid SQL number: 12,5 becomes 12.5.
        bdInformes.GrabacionBD("update informes set numerico13 = " & Replace(ventas_cobradas, ",", "."))
        bdInformes.GrabacionBD("update informes set numerico14 = " & Replace(ventas_productos_generales, ",", "."))
        bdInformes.GrabacionBD("update informes set numerico9= " & Replace(ventas_productos_profesionales, ",", "."))
        bdInformes.GrabacionBD("update informes set numerico8= " & Replace(ventas_sesiones, ",", "."))
        bdInformes.GrabacionBD("update informes set numerico10= " & Replace(caja_inicial, ",", "."))
        ' numerico17 takes the customer count, which is a whole number, so the swap leaves it
        ' unchanged.
        bdInformes.GrabacionBD("update informes set numerico17= " & Replace(contador_cliente, ",", "."))
        bdInformes.GrabacionBD("update informes set numerico16= " & Replace(gastos_negocio, ",", "."))
        bdInformes.GrabacionBD("update informes set numerico18= " & Replace(ventas_no_cobradas, ",", "."))


        'Creamos sub informes para ver el total final del dia.
        bdInformes.GrabacionBD("delete * from subinformes")

        ' The day total ignores the itemised sales: caja inicial + packs + collections - unpaid -
        ' expenses - withdrawals. Example: 100 + 50 + 30 - 40 - 20 - 10 = 110.
        Dim total_dia As Double = -ventas_no_cobradas - gastos_negocio + caja_inicial + ventas_packs - retiradas_caja + cobros_x_deuda

        ' Only positive components get a subinformes line. Subtracted ones are written with a
        ' leading minus, so gastos 20 is stored as -20 with 'Gastos del Dia:'.
        If ventas_packs > 0 Then
            bdInformes.GrabacionBD("insert into subinformes (numerico1,texto1) values (" & Replace(ventas_packs, ",", ".") & ",'Ingreso en Deposito:')")
        End If
        If ventas_no_cobradas > 0 Then
            bdInformes.GrabacionBD("insert into subinformes (numerico1,texto1) values (-" & Replace(ventas_no_cobradas, ",", ".") & ",'Ventas no Cobradas:')")
        End If
        If gastos_negocio > 0 Then
            bdInformes.GrabacionBD("insert into subinformes (numerico1,texto1) values (-" & Replace(gastos_negocio, ",", ".") & ",'Gastos del Dia:')")
        End If
        If cobros_x_deuda > 0 Then
            bdInformes.GrabacionBD("insert into subinformes (numerico1,texto1) values (" & Replace(cobros_x_deuda, ",", ".") & ",'Cobros de deudas Pendientes:')")
        End If
        If caja_inicial > 0 Then 'Solo saldra cuando hayamos puesto un solo dia
            bdInformes.GrabacionBD("insert into subinformes (numerico1,texto1) values (" & Replace(caja_inicial, ",", ".") & ",'Caja Inicial:')")
        End If
        If retiradas_caja > 0 Then 'Solo saldrá cuando haya salido un dia
            bdInformes.GrabacionBD("insert into subinformes (numerico1,texto1) values (-" & Replace(retiradas_caja, ",", ".") & ",'Retiradas del dia:')")
        End If

        ' The day total goes into numerico19 of every informes row.
        bdInformes.GrabacionBD("update informes set numerico19= " & Replace(total_dia, ",", "."))

    End Sub

#End Region

#Region "Beneficios"
    ''' <summary>
    ''' proveedor -1 lists all suppliers. Any other code is copied into the clone's codProveedor
    ''' filter.
    ''' </summary>
    Public Sub CrearListadoBeneficios(ByVal desde As Date, ByVal hasta As Date, ByVal proveedor As Long, ByVal tiendaSel As String)
        mCargarDatos = New Listados_Estadisticas(conexion, conexionInformes, posicionEspera, tamañoEspera, colorEspera, tamEspera, idiomaTrad, tipo_Programa, migracion)
        mCargarDatos.tiendaSel = tiendaSel
        mCargarDatos.desde = desde
        mCargarDatos.hasta = hasta
        mCargarDatos.codProveedor = proveedor
        mThreadCarga = New Thread(AddressOf mCargarDatos.CrearListadoBeneficios)

        mThreadCarga.Start()

        'Para que salga la ventana de espera
        Dim frm As New frmEspera(conexion, posicionEspera, tamañoEspera, colorEspera, tamEspera, idiomaTrad, migracion)
        frm.Show()
        Dim pulsado As Boolean = True

        Do
            pulsado = mThreadCarga.IsAlive
            Application.DoEvents()
            If pulsado = False Then
                frm.Cerrar()
            End If
        Loop While pulsado = True

        ' The Beneficios layout is opened for every program type.
        MostrarReport("Listados_Estadisticas_Stock_Agenda_Bonos.Beneficios.rdlc")
    End Sub


    ''' <summary>
    ''' Lists every product line sold in the range, from main and auxiliary invoices, plus refunded
    ''' lines with units and price negated. Each line carries its cost, sale price and supplier.
    ''' </summary>
    Private Sub CrearListadoBeneficios()
        'Borramos de la tabla de informes
        bdInformes.GrabacionBD("Delete from informes")
        Dim dr1 As OleDb.OleDbDataReader

        'Cargamos la tabla con sus columnas
        Dim TbBeneficios As New DataTable
        Dim ODaBeneficios As New OleDb.OleDbDataAdapter("Select * from informes", conexionInformes)
        Dim OCmdBBeneficios As New OleDb.OleDbCommandBuilder(ODaBeneficios)


        ODaBeneficios.InsertCommand = OCmdBBeneficios.GetInsertCommand(True)
        ODaBeneficios.Fill(TbBeneficios)


        Dim sql As String = ""

        ' Inner joins to productos and proveedores: lines whose code has no product, or products
        ' without a matching supplier, are not listed.
        sql = "Select productos.codigo as codprod, " & _
              "      productos.nombre as nomprod, " & _
              "      productos.codigobarras, " & _
              "      productos.codigocliente, " & _
              "      detalle_factura.precio as precioventa, " & _
              "       detalle_factura.unidades, " & _
              "       productos.coste, " & _
              "       proveedores.codigo as codproveedor, " & _
              "       proveedores.nombre as nomproveedor " & _
              "  from cabecera_factura inner join (detalle_factura inner join (productos inner join proveedores on productos.proveedor = proveedores.codigo) on detalle_Factura.codigo = productos.codigo) on detalle_factura.num_factura = cabecera_factura.numero " & _
              " where cabecera_factura.fechaventa between #" & Format(desde, formatoFecha) & "# and #" & Format(hasta, formatoFecha) & "#"


        ' Size/colour programs replace the query with one that also reads codproductotextil, which
        ' identifies the variant sold.
        If tipo_Programa.Contains("TALLACOLOR") Or tipo_Programa.Contains("ZAPATERIA") Then
            sql = "Select productos.codigo as codprod, " &
                "      productos.nombre as nomprod, " &
                "      productos.codigobarras, " &
                "      productos.codigocliente, " &
                "      detalle_factura.precio as precioventa, " &
                "       detalle_factura.unidades, " &
                "       productos.coste, " &
                "       proveedores.codigo as codproveedor, " &
                "       proveedores.nombre as nomproveedor, " &
                "        detalle_factura.codproductotextil " &
                "  from cabecera_factura inner join (detalle_factura inner join (productos inner join proveedores on productos.proveedor = proveedores.codigo) on detalle_Factura.codigo = productos.codigo) on detalle_factura.num_factura = cabecera_factura.numero " &
                " where cabecera_factura.fechaventa between #" & Format(desde, formatoFecha) & "# and #" & Format(hasta, formatoFecha) & "#"
        End If


        ' The supplier filter is added to whichever query was chosen.
        If codProveedor > -1 Then
            sql &= " and productos.proveedor = " & codProveedor
        End If

        ' The store must match on the header, the line, the product and the supplier alike.
        If tiendaSel <> "" Then
            sql &= " and cabecera_factura.tienda like '%" & TextoSQL(tiendaSel) & "' and detalle_factura.tienda like '%" & TextoSQL(tiendaSel) & "' and productos.tienda like '%" & TextoSQL(tiendaSel) & "' and proveedores.tienda like '%" & TextoSQL(tiendaSel) & "'"
        End If

        'Llevamos la linea a la tabla de informes
        dr1 = bd.ConsultaBD(sql)
        While dr1.Read
            Dim fila = TbBeneficios.NewRow
            ' texto1 shows the barcode when present and non-empty, otherwise the client-facing
            ' product code.
            fila.Item("texto1") = dr1("codigocliente")
            If Not IsDBNull(dr1("codigobarras")) Then
                If dr1("codigobarras").ToString.Length > 0 Then
                    fila.Item("texto1") = dr1("codigobarras")
                End If
            End If
            fila.Item("texto2") = dr1("nomprod")
            fila.Item("texto3") = dr1("nomproveedor")
            ' numerico1 holds the supplier code, numerico2 the units, numerico3 the unit cost,
            ' numerico4 the sale price, and numerico5 and texto5 the product code.
            fila.Item("numerico1") = dr1("codproveedor")
            fila.Item("numerico2") = dr1("unidades")
            fila.Item("numerico3") = dr1("coste")
            fila.Item("numerico4") = dr1("precioventa")
            fila.Item("numerico5") = dr1("codprod")
            fila.Item("texto5") = dr1("codprod")

            'Control para productos textiles
            If tipo_Programa.Contains("TALLACOLOR") Or tipo_Programa.Contains("ZAPATERIA") Then
                Dim coste As Double = 0
                ' The helper returns a size/colour description appended to the name and also
                ' receives coste. Whatever coste holds afterwards replaces the catalogue cost only
                ' when codproductotextil is non-empty and not '-1'.
                Dim desc As String = ObtenerDescTallaColorXCodigoyCoste(bd, dr1("codprod"), dr1("codproductotextil"), coste)
                fila.Item("texto2") = dr1("nomprod") & " " & desc

                If IsDBNull(dr1("codproductotextil")) = False Then
                    If dr1("codproductotextil").ToString.Length > 0 And dr1("codproductotextil") <> "-1" Then
                        fila.Item("numerico3") = coste
                    End If
                End If
                ' texto5 joins the product and variant codes. Product 15 with variant '3' gives
                ' '153'.
                fila.Item("texto5") = dr1("codprod") & dr1("codproductotextil")
            End If

            TbBeneficios.Rows.Add(fila)
        End While
        dr1.Close()


        'Ahora cargamos las de productos auxiliares
        sql = "Select productos.codigo as codprod, " & _
              "      productos.nombre as nomprod, " & _
              "      productos.codigobarras, " & _
              "      productos.codigocliente, " & _
              "      detalle_factura_1.precio as precioventa, " & _
              "       detalle_factura_1.unidades, " & _
              "       productos.coste, " & _
              "       proveedores.codigo as codproveedor, " & _
              "       proveedores.nombre as nomproveedor " & _
              "  from cabecera_factura_1 inner join (detalle_factura_1 inner join (productos inner join proveedores on productos.proveedor = proveedores.codigo) on detalle_factura_1.codigo = productos.codigo) on detalle_factura_1.num_factura = cabecera_factura_1.numero " & _
              " where cabecera_factura_1.fechaventa between #" & Format(desde, formatoFecha) & "# and #" & Format(hasta, formatoFecha) & "#"
        ' Auxiliary invoices (cabecera_factura_1/detalle_factura_1) are read with the same columns
        ' and the same variant switch.
        If tipo_Programa.Contains("TALLACOLOR") Or tipo_Programa.Contains("ZAPATERIA") Then
            sql = "Select productos.codigo as codprod, " &
                  "      productos.nombre as nomprod, " &
                  "      productos.codigobarras, " &
                  "      productos.codigocliente, " &
                  "      detalle_factura_1.precio as precioventa, " &
                  "       detalle_factura_1.unidades, " &
                  "       productos.coste, " &
                  "       proveedores.codigo as codproveedor, " &
                  "       proveedores.nombre as nomproveedor, " &
                  "        detalle_factura_1.codproductotextil " &
                  "  from cabecera_factura_1 inner join (detalle_factura_1 inner join (productos inner join proveedores on productos.proveedor = proveedores.codigo) on detalle_factura_1.codigo = productos.codigo) on detalle_factura_1.num_factura = cabecera_factura_1.numero " &
                  " where cabecera_factura_1.fechaventa between #" & Format(desde, formatoFecha) & "# and #" & Format(hasta, formatoFecha) & "#"
        End If

        If codProveedor > -1 Then
            sql &= " and productos.proveedor = " & codProveedor
        End If

        If tiendaSel <> "" Then
            sql &= " and cabecera_factura_1.tienda like '%" & TextoSQL(tiendaSel) & "' and detalle_factura_1.tienda like '%" & TextoSQL(tiendaSel) & "' and productos.tienda like '%" & TextoSQL(tiendaSel) & "' and proveedores.tienda like '%" & TextoSQL(tiendaSel) & "'"
        End If

        ' Rows from auxiliary invoices keep positive units and prices, like main sales.
        dr1 = bd.ConsultaBD(sql)
        While dr1.Read
            Dim fila = TbBeneficios.NewRow
            fila.Item("texto1") = dr1("codigocliente")
            If Not IsDBNull(dr1("codigobarras")) Then
                If dr1("codigobarras").ToString.Length > 0 Then
                    fila.Item("texto1") = dr1("codigobarras")
                End If
            End If
            fila.Item("texto2") = dr1("nomprod")
            fila.Item("texto3") = dr1("nomproveedor")
            fila.Item("numerico1") = dr1("codproveedor")
            fila.Item("numerico2") = dr1("unidades")
            fila.Item("numerico3") = dr1("coste")
            fila.Item("numerico4") = dr1("precioventa")
            fila.Item("numerico5") = dr1("codprod")
            fila.Item("texto5") = dr1("codprod")

            If tipo_Programa.Contains("TALLACOLOR") Or tipo_Programa.Contains("ZAPATERIA") Then
                Dim coste As Double = 0
                Dim desc As String = ObtenerDescTallaColorXCodigoyCoste(bd, dr1("codprod"), dr1("codproductotextil"), coste)
                fila.Item("texto2") = dr1("nomprod") & " " & desc

                If IsDBNull(dr1("codproductotextil")) = False Then
                    If dr1("codproductotextil").ToString.Length > 0 And dr1("codproductotextil") <> "-1" Then
                        fila.Item("numerico3") = coste
                    End If
                End If
                fila.Item("texto5") = dr1("codprod") & dr1("codproductotextil")
            End If

            TbBeneficios.Rows.Add(fila)
        End While
        dr1.Close()


        'Ahora cargamos las de productos devueltos a traves de abono
        sql = "Select productos.codigo as codprod, " & _
              "      productos.nombre as nomprod, " & _
              "      productos.codigobarras, " & _
              "      productos.codigocliente, " & _
              "      detalle_abono.precio as precioventa, " & _
              "       detalle_abono.unidades, " & _
              "       productos.coste, " & _
              "       proveedores.codigo as codproveedor, " & _
              "       proveedores.nombre as nomproveedor " & _
              "  from cabecera_abono inner join (detalle_abono inner join (productos inner join proveedores on productos.proveedor = proveedores.codigo) on detalle_abono.codigo = productos.codigo) on detalle_abono.num_factura = cabecera_abono.numero " & _
              " where cabecera_abono.fechaventa between #" & Format(desde, formatoFecha) & "# and #" & Format(hasta, formatoFecha) & "#"

        ' Refunded lines come from abonos, joined through detalle_abono.num_factura to the refund
        ' number, with the same variant switch.
        If tipo_Programa.Contains("TALLACOLOR") Or tipo_Programa.Contains("ZAPATERIA") Then
            sql = "Select productos.codigo as codprod, " &
                "      productos.nombre as nomprod, " &
                "      productos.codigobarras, " &
                "      productos.codigocliente, " &
                "      detalle_abono.precio as precioventa, " &
                "       detalle_abono.unidades, " &
                "       productos.coste, " &
                "       proveedores.codigo as codproveedor, " &
                "       proveedores.nombre as nomproveedor, " &
                "        detalle_abono.codproductotextil " &
                "  from cabecera_abono inner join (detalle_abono inner join (productos inner join proveedores on productos.proveedor = proveedores.codigo) on detalle_abono.codigo = productos.codigo) on detalle_abono.num_factura = cabecera_abono.numero " &
                " where cabecera_abono.fechaventa between #" & Format(desde, formatoFecha) & "# and #" & Format(hasta, formatoFecha) & "#"
        End If

        If codProveedor > -1 Then
            sql &= " and productos.proveedor = " & codProveedor
        End If

        If tiendaSel <> "" Then
            sql &= " and cabecera_abono.tienda like '%" & TextoSQL(tiendaSel) & "' and detalle_abono.tienda like '%" & TextoSQL(tiendaSel) & "' and productos.tienda like '%" & TextoSQL(tiendaSel) & "' and proveedores.tienda like '%" & TextoSQL(tiendaSel) & "'"
        End If

        dr1 = bd.ConsultaBD(sql)

        While dr1.Read
            Dim fila = TbBeneficios.NewRow
            fila.Item("texto1") = dr1("codigocliente")
            If Not IsDBNull(dr1("codigobarras")) Then
                If dr1("codigobarras").ToString.Length > 0 Then
                    fila.Item("texto1") = dr1("codigobarras")
                End If
            End If
            fila.Item("texto2") = dr1("nomprod")
            fila.Item("texto3") = dr1("nomproveedor")
            fila.Item("numerico1") = dr1("codproveedor")
            ' Units and sale price are negated while the cost stays positive, so a refund of 2
            ' units at 30 shows -2 and -30.
            fila.Item("numerico2") = -dr1("unidades")
            fila.Item("numerico3") = dr1("coste")
            fila.Item("numerico4") = -dr1("precioventa")
            fila.Item("numerico5") = dr1("codprod")
            fila.Item("texto5") = dr1("codprod")

            If tipo_Programa.Contains("TALLACOLOR") Or tipo_Programa.Contains("ZAPATERIA") Then
                Dim coste As Double = 0
                Dim desc As String = ObtenerDescTallaColorXCodigoyCoste(bd, dr1("codprod"), dr1("codproductotextil"), coste)
                fila.Item("texto2") = dr1("nomprod") & " " & desc

                If IsDBNull(dr1("codproductotextil")) = False Then
                    If dr1("codproductotextil").ToString.Length > 0 And dr1("codproductotextil") <> "-1" Then
                        fila.Item("numerico3") = coste
                    End If
                End If
                fila.Item("texto5") = dr1("codprod") & dr1("codproductotextil")
            End If

            TbBeneficios.Rows.Add(fila)
        End While
        dr1.Close()

        ' Inserts the sale, auxiliary and refund rows together before the header UPDATE
        ' statements.
        ODaBeneficios.Update(TbBeneficios)

        ' Company name and CIF/address are written into every row.
        bdInformes.GrabacionBD("update informes set texto35='" & TextoSQL(Emp_Nombre) & "', texto34='" & TextoSQL(espacio) & "'")
        If migracion = True Then
            bdInformes.GrabacionBD("update informes set texto33='Tienda = " & TextoSQL(tiendaSel) & "'")
        End If
        ' The range is written with the invariant culture, as in the other listings.
        bdInformes.GrabacionBD("update informes set fecha1= #" & desde.ToString("MM/dd/yyyy", CultureInfo.InvariantCulture) & "#, " & _
                               "                    fecha2= #" & hasta.ToString("MM/dd/yyyy", CultureInfo.InvariantCulture) & "#")

    End Sub

#End Region

#Region "Beneficios x Autor"
    ''' <summary>
    ''' autor -1 lists all authors. Any other code becomes the clone's codAutor filter.
    ''' </summary>
    Public Sub CrearListadoBeneficiosAutores(ByVal desde As Date, ByVal hasta As Date, ByVal autor As Long, ByVal tiendaSel As String)
        mCargarDatos = New Listados_Estadisticas(conexion, conexionInformes, posicionEspera, tamañoEspera, colorEspera, tamEspera, idiomaTrad, tipo_Programa, migracion)
        mCargarDatos.tiendaSel = tiendaSel
        mCargarDatos.desde = desde
        mCargarDatos.hasta = hasta
        mCargarDatos.codAutor = autor
        mThreadCarga = New Thread(AddressOf mCargarDatos.CrearListadoBeneficiosAutores)

        mThreadCarga.Start()

        'Para que salga la ventana de espera
        Dim frm As New frmEspera(conexion, posicionEspera, tamañoEspera, colorEspera, tamEspera, idiomaTrad, migracion)
        frm.Show()
        Dim pulsado As Boolean = True

        Do
            pulsado = mThreadCarga.IsAlive
            Application.DoEvents()
            If pulsado = False Then
                frm.Cerrar()
            End If
        Loop While pulsado = True

        MostrarReport("Listados_Estadisticas_Stock_Agenda_Bonos.BeneficiosAutores.rdlc")
    End Sub

    ''' <summary>
    ''' Same three passes as the supplier profit listing, but joined to autor, limited to products
    ''' with eslibro = true, and showing the ISBN when present.
    ''' </summary>
    Private Sub CrearListadoBeneficiosAutores()
        'Borramos de la tabla de informes
        bdInformes.GrabacionBD("Delete from informes")

        Dim dr1 As OleDb.OleDbDataReader

        'Cargamos la tabla con sus columnas
        Dim TbBeneficios As New DataTable
        Dim ODaBeneficios As New OleDb.OleDbDataAdapter("Select * from informes", conexionInformes)
        Dim OCmdBBeneficios As New OleDb.OleDbCommandBuilder(ODaBeneficios)


        ODaBeneficios.InsertCommand = OCmdBBeneficios.GetInsertCommand(True)
        ODaBeneficios.Fill(TbBeneficios)


        Dim sql As String = ""
        ' The author name is built in SQL as nombre, a space and apellidos.
        sql = "Select productos.codigo as codprod, " &
                  "      productos.nombre as nomprod, " &
                  "      productos.isbn, " &
                  "      productos.codigocliente, " &
                  "      detalle_factura.precio as precioventa, " &
                  "       detalle_factura.unidades, " &
                  "       productos.coste, " &
                  "       autor.codigo as codautor, " &
                  "       autor.nombre & ' ' & autor.apellidos as nomautor " &
                  "  from cabecera_factura inner join (detalle_factura inner join (productos inner join autor on productos.autor = autor.codigo) on detalle_Factura.codigo = productos.codigo) on detalle_factura.num_factura = cabecera_factura.numero " &
                  " where cabecera_factura.fechaventa between #" & Format(desde, formatoFecha) & "# and #" & Format(hasta, formatoFecha) & "#"

        If tipo_Programa.Contains("TALLACOLOR") Or tipo_Programa.Contains("ZAPATERIA") Then
            sql = "Select productos.codigo as codprod, " &
                "      productos.nombre as nomprod, " &
                "      productos.codigobarras, " &
                "      productos.codigocliente, " &
                "      detalle_factura.precio as precioventa, " &
                "       detalle_factura.unidades, " &
                "       productos.coste, " &
                "       autor.codigo as codautor, " &
                "       autor.nombre & ' ' & autor.apellidos as nomautor" &
                       "        detalle_factura.codproductotextil " &
                "  from cabecera_factura inner join (detalle_factura inner join (productos inner join autor on productos.autor = autor.codigo) on detalle_Factura.codigo = productos.codigo) on detalle_factura.num_factura = cabecera_factura.numero " &
                " where cabecera_factura.fechaventa between #" & Format(desde, formatoFecha) & "# and #" & Format(hasta, formatoFecha) & "#"
        End If

        ' eslibro=true is appended after the query is chosen, so both query variants keep only
        ' books.
        sql = sql & " and eslibro=true"

        ' The author filter uses productos.autor, the same key the join uses.
        If codAutor > -1 Then
            sql = sql & " and productos.autor = " & codAutor
        End If

        If tiendaSel <> "" Then
            sql = sql & " and cabecera_factura.tienda like '%" & TextoSQL(tiendaSel) & "' and detalle_factura.tienda like '%" & TextoSQL(tiendaSel) & "' and productos.tienda like '%" & TextoSQL(tiendaSel) & "' and autor.tienda like '%" & TextoSQL(tiendaSel) & "'"
        End If

        'Llevamos la linea a la tabla de informes
        dr1 = bd.ConsultaBD(sql)
        While dr1.Read
            Dim fila = TbBeneficios.NewRow
            fila.Item("texto1") = dr1("codigocliente")
            ' The ISBN takes the place of the barcode when present and non-empty.
            If Not IsDBNull(dr1("isbn")) Then
                If dr1("isbn").ToString.Length > 0 Then
                    fila.Item("texto1") = dr1("isbn")
                End If
            End If
            fila.Item("texto2") = dr1("nomprod")
            ' texto3 and numerico1 carry the author instead of the supplier.
            fila.Item("texto3") = dr1("nomautor")
            fila.Item("numerico1") = dr1("codautor")
            fila.Item("numerico2") = dr1("unidades")
            fila.Item("numerico3") = dr1("coste")
            fila.Item("numerico4") = dr1("precioventa")
            fila.Item("numerico5") = dr1("codprod")
            fila.Item("texto5") = dr1("codprod")

            'Control para productos textiles
            If tipo_Programa.Contains("TALLACOLOR") Or tipo_Programa.Contains("ZAPATERIA") Then
                Dim coste As Double = 0
                Dim desc As String = ObtenerDescTallaColorXCodigoyCoste(bd, dr1("codprod"), dr1("codproductotextil"), coste)
                fila.Item("texto2") = dr1("nomprod") & " " & desc

                If IsDBNull(dr1("codproductotextil")) = False Then
                    If dr1("codproductotextil").ToString.Length > 0 And dr1("codproductotextil") <> "-1" Then
                        fila.Item("numerico3") = coste
                    End If
                End If
                fila.Item("texto5") = dr1("codprod") & dr1("codproductotextil")
            End If

            TbBeneficios.Rows.Add(fila)
        End While
        dr1.Close()


        'Ahora cargamos las de productos auxiliares
        sql = "Select productos.codigo as codprod, " &
                  "      productos.nombre as nomprod, " &
                  "      productos.isbn, " &
                  "      productos.codigocliente, " &
                  "      detalle_factura_1.precio as precioventa, " &
                  "       detalle_factura_1.unidades, " &
                  "       productos.coste, " &
                  "       autor.codigo as codautor, " &
                  "       autor.nombre & ' ' & autor.apellidos as nomautor " &
                  "  from cabecera_factura_1 inner join (detalle_factura_1 inner join (productos inner join autor on productos.autor = autor.codigo) on detalle_factura_1.codigo = productos.codigo) on detalle_factura_1.num_factura = cabecera_factura_1.numero " &
                  " where cabecera_factura_1.fechaventa between #" & Format(desde, formatoFecha) & "# and #" & Format(hasta, formatoFecha) & "#"


        If tipo_Programa.Contains("TALLACOLOR") Or tipo_Programa.Contains("ZAPATERIA") Then
            sql = "Select productos.codigo as codprod, " &
                "      productos.nombre as nomprod, " &
                "      productos.isbn, " &
                "      productos.codigocliente, " &
                "      detalle_factura_1.precio as precioventa, " &
                "       detalle_factura_1.unidades, " &
                "       productos.coste, " &
                "       autor.codigo as codautor, " &
                "       autor.nombre & ' ' & autor.apellidos as nomautor" &
                       "        detalle_factura_1.codproductotextil " &
                "  from cabecera_factura_1 inner join (detalle_factura_1 inner join (productos inner join autor on productos.autor = autor.codigo) on detalle_factura_1.codigo = productos.codigo) on detalle_factura_1.num_factura = cabecera_factura_1.numero " &
                " where cabecera_factura_1.fechaventa between #" & Format(desde, formatoFecha) & "# and #" & Format(hasta, formatoFecha) & "#"
        End If

        ' The auxiliary pass also keeps only books.
        sql = sql & " and eslibro=true"

        If codAutor > -1 Then
            sql = sql & " and productos.autor = " & codAutor
        End If

        If tiendaSel <> "" Then
            sql = sql & " and cabecera_factura_1.tienda like '%" & TextoSQL(tiendaSel) & "' and detalle_factura_1.tienda like '%" & TextoSQL(tiendaSel) & "' and productos.tienda like '%" & TextoSQL(tiendaSel) & "' and autor.tienda like '%" & TextoSQL(tiendaSel) & "'"
        End If

        dr1 = bd.ConsultaBD(sql)

        While dr1.Read
            Dim fila = TbBeneficios.NewRow
            fila.Item("texto1") = dr1("codigocliente")
            If Not IsDBNull(dr1("isbn")) Then
                If dr1("isbn").ToString.Length > 0 Then
                    fila.Item("texto1") = dr1("isbn")
                End If
            End If
            fila.Item("texto2") = dr1("nomprod")
            fila.Item("texto3") = dr1("nomautor")
            fila.Item("numerico1") = dr1("codautor")
            fila.Item("numerico2") = dr1("unidades")
            fila.Item("numerico3") = dr1("coste")
            fila.Item("numerico4") = dr1("precioventa")
            fila.Item("numerico5") = dr1("codprod")
            fila.Item("texto5") = dr1("codprod")

            'Control para productos textiles
            If tipo_Programa.Contains("TALLACOLOR") Or tipo_Programa.Contains("ZAPATERIA") Then
                Dim coste As Double = 0
                Dim desc As String = ObtenerDescTallaColorXCodigoyCoste(bd, dr1("codprod"), dr1("codproductotextil"), coste)
                fila.Item("texto2") = dr1("nomprod") & " " & desc

                If IsDBNull(dr1("codproductotextil")) = False Then
                    If dr1("codproductotextil").ToString.Length > 0 And dr1("codproductotextil") <> "-1" Then
                        fila.Item("numerico3") = coste
                    End If
                End If
                fila.Item("texto5") = dr1("codprod") & dr1("codproductotextil")
            End If

            TbBeneficios.Rows.Add(fila)
        End While
        dr1.Close()

        'Ahora cargamos las de productos devueltos
        sql = "Select productos.codigo as codprod, " &
                  "      productos.nombre as nomprod, " &
                  "      productos.isbn, " &
                  "      productos.codigocliente, " &
                  "      detalle_abono.precio as precioventa, " &
                  "       detalle_abono.unidades, " &
                  "       productos.coste, " &
                  "       autor.codigo as codautor, " &
                  "       autor.nombre & ' ' & autor.apellidos as nomautor " &
                  "  from cabecera_abono inner join (detalle_abono inner join (productos inner join autor on productos.autor = autor.codigo) on detalle_abono.codigo = productos.codigo) on detalle_abono.num_factura = cabecera_abono.numero " &
                  " where cabecera_abono.fechaventa between #" & Format(desde, formatoFecha) & "# and #" & Format(hasta, formatoFecha) & "#"

        If tipo_Programa.Contains("TALLACOLOR") Or tipo_Programa.Contains("ZAPATERIA") Then
            sql = "Select productos.codigo as codprod, " &
                "      productos.nombre as nomprod, " &
                "      productos.isbn, " &
                "      productos.codigocliente, " &
                "      detalle_abono.precio as precioventa, " &
                "       detalle_abono.unidades, " &
                "       productos.coste, " &
                "       autor.codigo as codautor, " &
                "       autor.nombre & ' ' & autor.apellidos as nomautor " &
                "  from cabecera_abono inner join (detalle_abono inner join (productos inner join autor on productos.autor = autor.codigo) on detalle_abono.codigo = productos.codigo) on detalle_abono.num_factura = cabecera_abono.numero " &
                " where cabecera_abono.fechaventa between #" & Format(desde, formatoFecha) & "# and #" & Format(hasta, formatoFecha) & "#"
        End If

        ' Refunds also keep only books; their units and price are negated below.
        sql = sql & " and eslibro=true"

        If codAutor > -1 Then
            sql = sql & " and productos.autor = " & codAutor
        End If

        If tiendaSel <> "" Then
            sql = sql & " and cabecera_abono.tienda like '%" & TextoSQL(tiendaSel) & "' and detalle_abono.tienda like '%" & TextoSQL(tiendaSel) & "' and productos.tienda like '%" & TextoSQL(tiendaSel) & "' and autor.tienda like '%" & TextoSQL(tiendaSel) & "'"
        End If

        dr1 = bd.ConsultaBD(sql)

        While dr1.Read
            Dim fila = TbBeneficios.NewRow
            fila.Item("texto1") = dr1("codigocliente")
            If Not IsDBNull(dr1("isbn")) Then
                If dr1("isbn").ToString.Length > 0 Then
                    fila.Item("texto1") = dr1("isbn")
                End If
            End If
            fila.Item("texto2") = dr1("nomprod")
            fila.Item("texto3") = dr1("nomautor")
            fila.Item("numerico1") = dr1("codautor")
            ' Negative units and price let the refund offset the sale when rows are added up by
            ' author.
            fila.Item("numerico2") = -dr1("unidades")
            fila.Item("numerico3") = dr1("coste")
            fila.Item("numerico4") = -dr1("precioventa")
            fila.Item("numerico5") = dr1("codprod")
            fila.Item("texto5") = dr1("codprod")


            'Control para productos textiles
            If tipo_Programa.Contains("TALLACOLOR") Or tipo_Programa.Contains("ZAPATERIA") Then
                Dim coste As Double = 0
                Dim desc As String = ObtenerDescTallaColorXCodigoyCoste(bd, dr1("codprod"), dr1("codproductotextil"), coste)
                fila.Item("texto2") = dr1("nomprod") & " " & desc
                If IsDBNull(dr1("codproductotextil")) = False Then
                    If dr1("codproductotextil").ToString.Length > 0 And dr1("codproductotextil") <> "-1" Then
                        fila.Item("numerico3") = coste
                    End If
                End If
                fila.Item("texto5") = dr1("codprod") & dr1("codproductotextil")
            End If

            TbBeneficios.Rows.Add(fila)
        End While
        dr1.Close()

        ' Inserts all book rows, then the UPDATE statements write the company data and the range.
        ODaBeneficios.Update(TbBeneficios)

        bdInformes.GrabacionBD("update informes set texto35='" & TextoSQL(Emp_Nombre) & "', texto34='" & TextoSQL(espacio) & "'")
        If migracion = True Then
            bdInformes.GrabacionBD("update informes set texto33='Tienda = " & TextoSQL(tiendaSel) & "'")
        End If
        ' The range is written into every row with the invariant culture.
        bdInformes.GrabacionBD("update informes set fecha1= #" & desde.ToString("MM/dd/yyyy", CultureInfo.InvariantCulture) & "#, " & _
                               "                    fecha2= #" & hasta.ToString("MM/dd/yyyy", CultureInfo.InvariantCulture) & "#")


    End Sub

#End Region

#Region "Beneficios x Marca"
    ''' <summary>
    ''' marca -1 lists all brands. Any other code becomes the clone's codMarca filter.
    ''' </summary>
    Public Sub CrearListadoBeneficiosXMarca(ByVal desde As Date, ByVal hasta As Date, ByVal marca As Long, ByVal tiendaSel As String)
        mCargarDatos = New Listados_Estadisticas(conexion, conexionInformes, posicionEspera, tamañoEspera, colorEspera, tamEspera, idiomaTrad, tipo_Programa, migracion)
        mCargarDatos.tiendaSel = tiendaSel
        mCargarDatos.desde = desde
        mCargarDatos.hasta = hasta
        mCargarDatos.codMarca = marca
        mThreadCarga = New Thread(AddressOf mCargarDatos.CrearListadoBeneficiosXMarca)

        mThreadCarga.Start()

        'Para que salga la ventana de espera
        Dim frm As New frmEspera(conexion, posicionEspera, tamañoEspera, colorEspera, tamEspera, idiomaTrad, migracion)
        frm.Show()
        Dim pulsado As Boolean = True

        Do
            pulsado = mThreadCarga.IsAlive
            Application.DoEvents()
            If pulsado = False Then
                frm.Cerrar()
            End If
        Loop While pulsado = True

        MostrarReport("Listados_Estadisticas_Stock_Agenda_Bonos.BeneficiosXMarca.rdlc")
    End Sub

    ''' <summary>
    ''' Profit by brand, read from main invoices and refunds, with the same row layout as the
    ''' supplier listing but with the brand in texto3 and numerico1.
    ''' </summary>
    Private Sub CrearListadoBeneficiosXMarca()
        'Borramos de la tabla de informes
        bdInformes.GrabacionBD("Delete * from informes")

        Dim dr1 As OleDb.OleDbDataReader

        'Cargamos la tabla con sus columnas
        Dim TbBeneficios As New DataTable
        Dim ODaBeneficios As New OleDb.OleDbDataAdapter("Select * from informes", conexionInformes)
        Dim OCmdBBeneficios As New OleDb.OleDbCommandBuilder(ODaBeneficios)


        ODaBeneficios.InsertCommand = OCmdBBeneficios.GetInsertCommand(True)
        ODaBeneficios.Fill(TbBeneficios)


        Dim sql As String = ""

        sql = "Select productos.codigo as codprod, " &
                  "      productos.nombre as nomprod, " &
                  "      productos.codigobarras, " &
                  "      productos.codigocliente, " &
                  "      detalle_factura.precio as precioventa, " &
                  "       detalle_factura.unidades, " &
                  "       productos.coste, " &
                  "        marcas.codigo as codMarca, " &
                  "        marcas.nombre as nomMarca " &
                  "  from cabecera_factura inner join (detalle_factura inner join (productos inner join marcas on productos.marca = marcas.codigo) on detalle_Factura.codigo = productos.codigo) on detalle_factura.num_factura = cabecera_factura.numero " &
                  " where cabecera_factura.fechaventa between #" & Format(desde, formatoFecha) & "# and #" & Format(hasta, formatoFecha) & "#"


        ' PAPELERIA also switches to the variant query here, alongside TALLACOLOR and ZAPATERIA,
        ' and the row loop below uses the same condition.
        If tipo_Programa.Contains("TALLACOLOR") Or tipo_Programa.Contains("ZAPATERIA") Or tipo_Programa.Contains("PAPELERIA") Then
            sql = "Select productos.codigo as codprod, " &
                "      productos.nombre as nomprod, " &
                "      productos.codigobarras, " &
                "      productos.codigocliente, " &
                "      detalle_factura.precio as precioventa, " &
                "       detalle_factura.unidades, " &
                "       productos.coste, " &
                "        marcas.codigo as codMarca, " &
                "        marcas.nombre as nomMarca, " &
                "        detalle_factura.codproductotextil " &
                "  from cabecera_factura inner join (detalle_factura inner join (productos inner join marcas on productos.marca = marcas.codigo) on detalle_Factura.codigo = productos.codigo) on detalle_factura.num_factura = cabecera_factura.numero " &
                " where cabecera_factura.fechaventa between #" & Format(desde, formatoFecha) & "# and #" & Format(hasta, formatoFecha) & "#"
        End If


        ' The brand filter is added to whichever query was chosen.
        If codMarca > -1 Then
            sql = sql & " and productos.marca = " & codMarca
        End If

        If tiendaSel <> "" Then
            ' The store must match on the header, the line, the product and the brand.
            sql = sql & " and cabecera_factura.tienda like '%" & TextoSQL(tiendaSel) & "' and detalle_factura.tienda like '%" & TextoSQL(tiendaSel) & "' and productos.tienda like '%" & TextoSQL(tiendaSel) & "' and marcas.tienda like '%" & TextoSQL(tiendaSel) & "'"
        End If

        'Llevamos la linea a la tabla de informes
        dr1 = bd.ConsultaBD(sql)
        While dr1.Read
            Dim fila = TbBeneficios.NewRow
            fila.Item("texto1") = dr1("codigocliente")
            If Not IsDBNull(dr1("codigobarras")) Then
                If dr1("codigobarras").ToString.Length > 0 Then
                    fila.Item("texto1") = dr1("codigobarras")
                End If
            End If
            fila.Item("texto2") = dr1("nomprod")
            ' texto3 and numerico1 carry the brand name and code.
            fila.Item("texto3") = dr1("nommarca")
            fila.Item("numerico1") = dr1("codmarca")
            fila.Item("numerico2") = dr1("unidades")
            fila.Item("numerico3") = dr1("coste")
            fila.Item("numerico4") = dr1("precioventa")
            fila.Item("numerico5") = dr1("codprod")
            fila.Item("texto5") = dr1("codprod")

            If tipo_Programa.Contains("TALLACOLOR") Or tipo_Programa.Contains("ZAPATERIA") Or tipo_Programa.Contains("PAPELERIA") Then
                Dim coste As Double = 0
                Dim desc As String = ObtenerDescTallaColorXCodigoyCoste(bd, dr1("codprod"), dr1("codproductotextil"), coste)
                fila.Item("texto2") = dr1("nomprod") & " " & desc

                If IsDBNull(dr1("codproductotextil")) = False Then
                    If dr1("codproductotextil").ToString.Length > 0 And dr1("codproductotextil") <> "-1" Then
                        fila.Item("numerico3") = coste
                    End If
                End If
                fila.Item("texto5") = dr1("codprod") & dr1("codproductotextil")
            End If

            TbBeneficios.Rows.Add(fila)
        End While
        dr1.Close()


        'Ahora cargamos las de productos devueltos
        sql = "Select productos.codigo as codprod, " &
                  "      productos.nombre as nomprod, " &
                  "      productos.codigobarras, " &
                  "      productos.codigocliente, " &
                  "      detalle_abono.precio as precioventa, " &
                  "       detalle_abono.unidades, " &
                  "       productos.coste, " &
                  "        marcas.codigo as codMarca, " &
                  "        marcas.nombre as nomMarca " &
                  "  from cabecera_abono inner join (detalle_abono inner join (productos inner join marcas on productos.marca = marcas.codigo) on detalle_abono.codigo = productos.codigo) on detalle_abono.num_factura = cabecera_abono.numero " &
                  " where cabecera_abono.fechaventa between #" & Format(desde, formatoFecha) & "# and #" & Format(hasta, formatoFecha) & "#"


        ' Refund query with the same three-way variant switch as the sales query.
        If tipo_Programa.Contains("TALLACOLOR") Or tipo_Programa.Contains("ZAPATERIA") Or tipo_Programa.Contains("PAPELERIA") Then
            sql = "Select productos.codigo as codprod, " &
                "      productos.nombre as nomprod, " &
                "      productos.codigobarras, " &
                "      productos.codigocliente, " &
                "      detalle_abono.precio as precioventa, " &
                "       detalle_abono.unidades, " &
                "       productos.coste, " &
                "        marcas.codigo as codMarca, " &
                "        marcas.nombre as nomMarca, " &
                "        detalle_abono.codproductotextil " &
                "  from cabecera_abono inner join (detalle_abono inner join (productos inner join marcas on productos.marca = marcas.codigo) on detalle_abono.codigo = productos.codigo) on detalle_abono.num_factura = cabecera_abono.numero " &
                " where cabecera_abono.fechaventa between #" & Format(desde, formatoFecha) & "# and #" & Format(hasta, formatoFecha) & "#"
        End If


        If codMarca > -1 Then
            sql = sql & " and productos.marca = " & codMarca
        End If

        If tiendaSel <> "" Then
            sql = sql & " and cabecera_abono.tienda like '%" & TextoSQL(tiendaSel) & "' and detalle_abono.tienda like '%" & TextoSQL(tiendaSel) & "' and productos.tienda like '%" & TextoSQL(tiendaSel) & "' and marcas.tienda like '%" & TextoSQL(tiendaSel) & "'"
        End If


        dr1 = bd.ConsultaBD(sql)

        While dr1.Read
            Dim fila = TbBeneficios.NewRow
            fila.Item("texto1") = dr1("codigocliente")
            If Not IsDBNull(dr1("codigobarras")) Then
                If dr1("codigobarras").ToString.Length > 0 Then
                    fila.Item("texto1") = dr1("codigobarras")
                End If
            End If
            fila.Item("texto2") = dr1("nomprod")
            fila.Item("texto3") = dr1("nommarca")
            fila.Item("numerico1") = dr1("codmarca")
            ' Refunded units and price are negated; the cost stays positive.
            fila.Item("numerico2") = -dr1("unidades")
            fila.Item("numerico3") = dr1("coste")
            fila.Item("numerico4") = -dr1("precioventa")
            fila.Item("numerico5") = dr1("codprod")
            fila.Item("texto5") = dr1("codprod")

            If tipo_Programa.Contains("TALLACOLOR") Or tipo_Programa.Contains("ZAPATERIA") Or tipo_Programa.Contains("PAPELERIA") Then
                Dim coste As Double = 0
                Dim desc As String = ObtenerDescTallaColorXCodigoyCoste(bd, dr1("codprod"), dr1("codproductotextil"), coste)
                fila.Item("texto2") = dr1("nomprod") & " " & desc

                If IsDBNull(dr1("codproductotextil")) = False Then
                    If dr1("codproductotextil").ToString.Length > 0 And dr1("codproductotextil") <> "-1" Then
                        fila.Item("numerico3") = coste
                    End If
                End If
                fila.Item("texto5") = dr1("codprod") & dr1("codproductotextil")
            End If

            TbBeneficios.Rows.Add(fila)
        End While
        dr1.Close()

        ' Inserts the rows before the header UPDATE statements.
        ODaBeneficios.Update(TbBeneficios)

        bdInformes.GrabacionBD("update informes set texto35='" & TextoSQL(Emp_Nombre) & "', texto34='" & TextoSQL(espacio) & "'")
        If migracion = True Then
            bdInformes.GrabacionBD("update informes set texto33='Tienda = " & TextoSQL(tiendaSel) & "'")
        End If
        bdInformes.GrabacionBD("update informes set fecha1= #" & desde.ToString("MM/dd/yyyy", CultureInfo.InvariantCulture) & "#, " & _
                               "                    fecha2= #" & hasta.ToString("MM/dd/yyyy", CultureInfo.InvariantCulture) & "#")


    End Sub

#End Region

#Region "Arreglos"
    ''' <summary>
    ''' taller -1 lists all workshops. Any other code becomes the clone's codTaller filter.
    ''' </summary>
    Public Sub CrearListadoArreglos(ByVal desde As Date, ByVal hasta As Date, ByVal taller As Long, ByVal tiendaSel As String)
        mCargarDatos = New Listados_Estadisticas(conexion, conexionInformes, posicionEspera, tamañoEspera, colorEspera, tamEspera, idiomaTrad, tipo_Programa, migracion)
        mCargarDatos.tiendaSel = tiendaSel
        mCargarDatos.desde = desde
        mCargarDatos.hasta = hasta
        mCargarDatos.codTaller = taller
        mThreadCarga = New Thread(AddressOf mCargarDatos.CrearListadoArreglos)

        mThreadCarga.Start()

        'Para que salga la ventana de espera
        Dim frm As New frmEspera(conexion, posicionEspera, tamañoEspera, colorEspera, tamEspera, idiomaTrad, migracion)
        frm.Show()
        Dim pulsado As Boolean = True

        Do
            pulsado = mThreadCarga.IsAlive
            Application.DoEvents()
            If pulsado = False Then
                frm.Cerrar()
            End If
        Loop While pulsado = True

        MostrarReport("Listados_Estadisticas_Stock_Agenda_Bonos.Arreglos.rdlc")
    End Sub

    ''' <summary>
    ''' Lists service lines (tipo S) tied to a repair through Num_Arreglo, with workshop, repair
    ''' name, pick-up contact and price, from main and auxiliary invoices.
    ''' </summary>
    Private Sub CrearListadoArreglos()
        'Borramos de la tabla de informes
        bdInformes.GrabacionBD("Delete * from informes")

        Dim dr1 As OleDb.OleDbDataReader

        'Cargamos la tabla con sus columnas
        Dim TbArreglos As New DataTable
        Dim ODaArreglos As New OleDb.OleDbDataAdapter("Select * from informes", conexionInformes)
        Dim OCmdBArreglos As New OleDb.OleDbCommandBuilder(ODaArreglos)


        ODaArreglos.InsertCommand = OCmdBArreglos.GetInsertCommand(True)
        ODaArreglos.Fill(TbArreglos)


        Dim sql As String = ""
        Dim fila As DataRow

        ' A chain of inner joins: a line is listed only if its Num_Arreglo exists in
        ' Arreglos_Productos with a known repair and workshop.
        sql = "SELECT Talleres.Codigo as codTaller, Talleres.Nombre as nomTaller, " & _
              "       Arreglos.Nombre as nomArreglo, " & _
              "       Arreglos_Productos.Telefono_recogida, " & _
              "       Arreglos_Productos.Nom_cliente_recogida, " & _
              "       Detalle_Factura.Precio, " & _
              "       Cabecera_Factura.FechaVenta, " & _
              "       Cabecera_Factura.Numero " & _
              " FROM Cabecera_Factura INNER JOIN (((Arreglos INNER JOIN Arreglos_Productos ON Arreglos.Codigo = Arreglos_Productos.cod_Arreglo)" & _
              " INNER JOIN Talleres ON Arreglos_Productos.cod_taller = Talleres.Codigo) INNER JOIN Detalle_Factura ON Arreglos_Productos.Num_Arreglo = Detalle_Factura.Num_Arreglo) ON Cabecera_Factura.Numero = Detalle_Factura.Num_Factura " & _
              " Where cabecera_factura.fechaventa between #" & Format(desde, formatoFecha) & "# and #" & Format(hasta, formatoFecha) & "# and Detalle_Factura.Tipo_Venta='S'"
        ' The workshop code is a Long and is concatenated directly.
        If codTaller > -1 Then
            sql &= " and Talleres.Codigo = " & codTaller
        End If
        ' With a store chosen, only its sales (a tienda ending with it, as in the other reports).
        Dim cmdArreglos As New OleDb.OleDbCommand("", conexion)
        If tiendaSel <> "" Then
            sql &= " and cabecera_factura.tienda like ?"
            ' OleDb binds ? markers by position. This single parameter stays in the collection and
            ' is reused by the second query, whose SQL gets a ? under the same condition, so the
            ' markers and parameters match in both runs.
            cmdArreglos.Parameters.AddWithValue("", "%" & tiendaSel)
        End If
        cmdArreglos.CommandText = sql

        dr1 = cmdArreglos.ExecuteReader()

        Do While dr1.Read
            fila = TbArreglos.NewRow
            fila.Item("texto1") = dr1("Numero")
            fila.Item("numerico1") = dr1("codTaller")
            fila.Item("texto2") = dr1("nomArreglo")
            fila.Item("texto3") = dr1("nomTaller")
            ' The sale date is stored in fecha3 without its time.
            fila.Item("fecha3") = CDate(dr1("FechaVenta")).Date
            fila.Item("texto4") = dr1("Nom_cliente_recogida")
            ' numerico4 holds the line price and numerico1 the workshop code.
            fila.Item("numerico4") = dr1("precio")
            fila.Item("texto5") = dr1("Telefono_Recogida")

            TbArreglos.Rows.Add(fila)
        Loop
        dr1.Close()

        ' Auxiliary invoices with the same shape; only the invoice table names change.
        sql = "SELECT Talleres.Codigo as codTaller, Talleres.Nombre as nomTaller, " & _
"       Arreglos.Nombre as nomArreglo, " & _
"       Arreglos_Productos.Telefono_recogida, " & _
"       Arreglos_Productos.Nom_cliente_recogida, " & _
"       Detalle_Factura_1.Precio, " & _
"       Cabecera_Factura_1.FechaVenta, " & _
"       Cabecera_Factura_1.Numero " & _
" FROM Cabecera_Factura_1 INNER JOIN (((Arreglos INNER JOIN Arreglos_Productos ON Arreglos.Codigo = Arreglos_Productos.cod_Arreglo)" & _
" INNER JOIN Talleres ON Arreglos_Productos.cod_taller = Talleres.Codigo) INNER JOIN Detalle_Factura_1 ON Arreglos_Productos.Num_Arreglo = Detalle_Factura_1.Num_Arreglo) ON Cabecera_Factura_1.Numero = Detalle_Factura_1.Num_Factura " & _
" Where cabecera_factura_1.fechaventa between #" & Format(desde, formatoFecha) & "# and #" & Format(hasta, formatoFecha) & "# and Detalle_Factura_1.Tipo_Venta='S'"
        If codTaller > -1 Then
            sql &= " and Talleres.Codigo = " & codTaller
        End If
        If tiendaSel <> "" Then
            ' Adds only the marker. The parameter added for the first query supplies its value.
            sql &= " and cabecera_factura_1.tienda like ?"
        End If
        cmdArreglos.CommandText = sql

        ' Runs the auxiliary query on the same command, after the first reader was closed.
        dr1 = cmdArreglos.ExecuteReader()

        Do While dr1.Read
            fila = TbArreglos.NewRow
            fila.Item("texto1") = dr1("Numero")
            fila.Item("numerico1") = dr1("codTaller")
            fila.Item("texto2") = dr1("nomArreglo")
            fila.Item("texto3") = dr1("nomTaller")
            fila.Item("fecha3") = CDate(dr1("FechaVenta")).Date
            fila.Item("texto4") = dr1("Nom_cliente_recogida")
            fila.Item("numerico4") = dr1("precio")
            fila.Item("texto5") = dr1("Telefono_Recogida")

            TbArreglos.Rows.Add(fila)
        Loop
        dr1.Close()

        ' Inserts the rows from both passes.
        ODaArreglos.Update(TbArreglos)

        ' The repairs listing writes no store caption, even with migracion.
        bdInformes.GrabacionBD("update informes set texto35='" & TextoSQL(Emp_Nombre) & "', texto34='" & TextoSQL(espacio) & "'")
        ' The range is written with the invariant culture, as in the other listings.
        bdInformes.GrabacionBD("update informes set fecha1= #" & desde.ToString("MM/dd/yyyy", CultureInfo.InvariantCulture) & "#, " & _
                               "                    fecha2= #" & hasta.ToString("MM/dd/yyyy", CultureInfo.InvariantCulture) & "#")


    End Sub
#End Region

End Class
