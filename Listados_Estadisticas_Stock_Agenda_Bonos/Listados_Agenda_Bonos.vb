' Builds two printed lists, one of appointments in a date range and one of client vouchers, by
' refilling a local reports table and then opening an embedded RDLC report over it. Each public
' entry point creates a fresh instance that carries the filters and runs that instance's private
' builder on a worker thread, pumping the UI loop behind a waiting form until the thread ends.
' Each builder empties the informes table, loads it into a DataTable, adds one row per result, and
' writes the rows back through an adapter. It then stamps the company header text onto every row.
' MostrarReport opens the report only when Principal.HayDatos reports data in the reports
' database; otherwise it shows a centred notice.
Imports Utilidades

Public Class Listados_Agenda_Bonos

    ''' <summary>
    ''' The company fields are filled from the first opciones row in the constructor and stay empty
    ''' when that row is missing or a column is null.
    ''' </summary>
    Dim Emp_Nombre As String = ""
    Dim Emp_Dir As String = ""
    Dim Emp_Cif As String = ""
    ''' <summary>
    ''' The CIF and address are joined here and written to TEXTO34 of every report row.
    ''' </summary>
    Public espacio As String = ""
    Dim conexionInformes As OleDb.OleDbConnection
    Dim bd As ConexionBD
    Dim bdInformes As ConexionBD
    Dim tipo_Programa As String
    Dim migracion As Boolean
    Dim conexion As OleDb.OleDbConnection
    Dim posicionEspera As Point
    Dim tamañoEspera As Size
    Dim colorEspera As Colorear
    Dim tamEspera As Redimensionar
    Dim idiomaTrad As String
    ''' <summary>
    ''' A separate instance carries the filters to the worker thread, whose builder reads only its
    ''' own fields, so the filters must be set on it before the thread starts.
    ''' </summary>
    Dim mCargarDatos As Listados_Agenda_Bonos
    Dim mThreadCarga As Threading.Thread
    Dim tiendaSel As String

    Dim desde, hasta As Date
    Dim modo As String
    Dim Activos As Boolean
    ''' <summary>
    ''' The default is month-first for Access literals between # signs. For day 5 of month 3 it
    ''' gives "03/05/" followed by the year, while the compact form gives the year followed by
    ''' "0305".
    ''' </summary>
    Dim formatoFecha As String = "MM/dd/yyyy"
    Dim bdAzure As Boolean = False

    Sub New(ByVal _conexion As OleDb.OleDbConnection, _conexionInformes As OleDb.OleDbConnection, ByVal _posicionEspera As Point, ByVal _tamañoEspera As Size, ByVal _colorEspera As Colorear, ByVal _tamEspera As Redimensionar, ByVal _idiomaTrad As String, ByVal _tipo_programa As String, ByVal _migracion As Boolean)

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

        Dim dr As OleDb.OleDbDataReader
        dr = bd.ConsultaBD("Select nombre, direccion, CIF, modulofacturas from opciones")
        If dr.Read Then
            Emp_Nombre = IIf(IsDBNull(dr("nombre")), "", dr("nombre"))
            Emp_Dir = IIf(IsDBNull(dr("direccion")), "", dr("direccion"))
            Emp_Cif = IIf(IsDBNull(dr("CIF")), "", dr("CIF"))
        End If
        dr.Close()
        espacio = Emp_Cif & " -  " & Emp_Dir

        ' A connection string containing "tcp:" or "server=" in any case switches the query date
        ' format to yyyyMMdd.
        If LCase(bd._conexion.ConnectionString).Contains("tcp:") Or LCase(bd._conexion.ConnectionString).Contains("server=") Then
            bdAzure = True
            formatoFecha = "yyyyMMdd"
        End If


    End Sub
    ''' <summary>
    ''' Doubles single quotes so the value can sit inside a '...' SQL literal, so O'Neil becomes
    ''' O''Neil.
    ''' </summary>
    Private Shared Function TextoSQL(ByVal valor As String) As String
        Return Replace(valor, "'", "''")
    End Function
    Private Sub MostrarReport(ByVal rpt As String)
        ' ShowDialog blocks until the waiting form closes, so the data check below runs only after
        ' that.
        Dim espera As New frmEspera(conexion, posicionEspera, tamañoEspera, colorEspera, tamEspera, idiomaTrad)
        espera.ShowDialog()

        If Principal.HayDatos(bdInformes) Then
            Dim frmGrafico As New frmGrafico
            frmGrafico.ReportViewer1.LocalReport.ReportEmbeddedResource = rpt
            frmGrafico.Show()

        Else
            Dim formNoHayDatos As New frmNoHayDatos

            ' Centres the notice on the waiting area. With Y 100, area height 600 and form height
            ' 200, Top is 100 + 300 - 100 = 300.
            formNoHayDatos.Top = posicionEspera.Y + ((tamañoEspera.Height / 2) - formNoHayDatos.Height / 2)
            formNoHayDatos.Left = posicionEspera.X + ((tamañoEspera.Width / 2) - formNoHayDatos.Width / 2)
            formNoHayDatos.BackColor = colorEspera.ObtenercolorHijo
            formNoHayDatos.Show()

        End If
    End Sub
    Sub CrearListadoCitas(ByVal modo As String, ByVal desde As Date, ByVal hasta As Date, ByVal tiendaSel As String)

        ' The new instance runs the constructor again, so it rereads the company data from
        ' opciones.
        mCargarDatos = New Listados_Agenda_Bonos(conexion, conexionInformes, posicionEspera, tamañoEspera, colorEspera, tamEspera, idiomaTrad, tipo_Programa, migracion)

        mCargarDatos.tiendaSel = tiendaSel
        mCargarDatos.desde = desde
        mCargarDatos.hasta = hasta

        mCargarDatos.modo = modo

        ' The thread needs a parameterless target, so AddressOf picks the private overload of the
        ' same name.
        mThreadCarga = New Threading.Thread(AddressOf mCargarDatos.CrearListadoCitas)

        mThreadCarga.Start()

        Dim cargando As New frmEspera(conexion, posicionEspera, tamañoEspera, colorEspera, tamEspera, idiomaTrad, migracion)
        cargando.Show()

        ' Polls IsAlive and lets DoEvents keep the UI responsive. The waiting form closes on the
        ' first pass that finds the thread ended, and the loop exits on that same pass.
        Dim busy As Boolean = True
        Do
            busy = mThreadCarga.IsAlive
            Application.DoEvents()
            If busy = False Then cargando.Cerrar()
        Loop While busy = True


        MostrarReport("Listados_Estadisticas_Stock_Agenda_Bonos.Agenda.rdlc")

    End Sub
    Private Sub CrearListadoCitas()
        Dim ds As DataTable

        Dim sql As String
        Dim dr As OleDb.OleDbDataReader
        Dim Modo_desc As String = ""

        ' Clearing first leaves only this run's rows, which matters because the header update
        ' later has no WHERE and touches every row.
        bdInformes.GrabacionBD("Delete * from informes")

        ' abrimos la bbdd de informes en el datatable
        ds = New DataTable()

        Dim Ad1 As New OleDb.OleDbDataAdapter("Select * from informes", conexionInformes)
        Dim custCB As OleDb.OleDbCommandBuilder = New OleDb.OleDbCommandBuilder(Ad1)

        ' The builder-generated insert lets Update below insert each row added to the DataTable.
        Ad1.InsertCommand = custCB.GetInsertCommand(True)

        Ad1.Fill(ds)

        ' The inner join drops appointments whose employee code has no match, while the left joins
        ' keep those without a client or service. LIKE '%value' matches stores ending in the
        ' value, and an empty value matches every store.
        sql = "Select agenda.*, " & _
              "       empleados.nombre as nomEmp, " & _
              "       empleados.apellidos as apeemp, " & _
              "       clientes.nombre & ' ' & clientes.apellidos as nomcliente, " & _
              "       servicios.nombre as nomServicio " & _
              " from ((agenda inner join empleados on agenda.empleado = empleados.codigo) " & _
              "left join clientes on agenda.cliente = clientes.codigo) " & _
              "left join servicios on servicios.codigo = agenda.servicio" & _
              " where fecha between #" & Format(desde, formatoFecha) & "# and #" & Format(hasta, formatoFecha) & "# " & _
              "   and agenda.tienda like '%" & TextoSQL(tiendaSel) & "'"

        ' modo is a String compared with numbers. Any value other than 1, 2 or 3 adds no anulado
        ' filter and leaves the title empty.
        If modo = 1 Then ' citas pendientes: son todas las citas sin anular
            Modo_desc = "Listado de Citas Pendientes"
            sql = sql & " and anulado = 0"
        ElseIf modo = 2 Then ' citas anuladas
            Modo_desc = "Listado de Citas Anuladas"
            sql = sql & " and anulado = -1"
        ElseIf modo = 3 Then ' citas ausentes. Con cliente pero no utiliza el servicio en la fecha de la cita
            Modo_desc = "Listado de Citas Ausentes"
            ' Absent appointments start from the non-cancelled ones that have a service, and each
            ' row is then checked below.
            sql = sql & " and anulado = 0 and agenda.servicio <> 0"
        End If

        sql = sql & " order by fecha,hora_inicio"
        dr = bd.ConsultaBD(sql)
        While dr.Read
            Dim añadir As Boolean = True
            If modo = 3 Then ' comprobamos si el cliente utilizó el servicio reservado
                ' A row is skipped when Principal.CitaUtilizada returns True for its client, date
                ' and service.
                If Principal.CitaUtilizada(bd, dr("cliente"), dr("fecha"), dr("servicio")) Then añadir = False
            End If

            If añadir Then
                Dim dtRow As DataRow = ds.NewRow
                dtRow("texto1") = IIf(IsDBNull(dr("nomCliente")), "", dr("nomCliente"))
                ' The service name is used when there is a service; otherwise the free-text reason
                ' fills the same column.
                If dr("servicio") <> 0 Then
                    dtRow("memo1") = dr("nomServicio")
                Else
                    dtRow("memo1") = dr("motivo")
                End If
                ' The start time goes both to texto24 as HH:mm text and unformatted to fecha2.
                dtRow("texto24") = Format(dr("hora_inicio"), "HH:mm")
                dtRow("texto22") = dr("nomemp")
                dtRow("texto21") = dr("num_cita")
                dtRow("Fecha1") = dr("fecha")
                dtRow("fecha2") = dr("hora_inicio")
                ds.Rows.Add(dtRow)
            End If


        End While
        dr.Close()
        ' Inserts the added rows into informes; nothing reaches the report table before this call.
        Ad1.Update(ds)

        ' The date range here is always day-first, whatever formatoFecha holds.
        bdInformes.GrabacionBD("update informes set texto35= '" & TextoSQL(Emp_Nombre) & "', " &
                                "                    TEXTO34= '" & TextoSQL(espacio) & "', " &
                                "                    texto30= '" & Modo_desc & "', " &
                                "                    texto2= 'Desde: " & Format(desde, "dd/MM/yyyy") & " Hasta: " & Format(hasta, "dd/MM/yyyy") & "'")

        ' The store line is written only in migration mode.
        If migracion Then
            bdInformes.GrabacionBD("update informes set texto33= 'Tienda = " & TextoSQL(tiendaSel) & "'")
        End If
    End Sub
    Sub CrearListadoBonos(ByVal Activos As Boolean, ByVal tiendaSel As String)

        mCargarDatos = New Listados_Agenda_Bonos(conexion, conexionInformes, posicionEspera, tamañoEspera, colorEspera, tamEspera, idiomaTrad, tipo_Programa, migracion)

        mCargarDatos.tiendaSel = tiendaSel
        mCargarDatos.Activos = Activos

        mThreadCarga = New Threading.Thread(AddressOf mCargarDatos.CrearListadoBonos)

        mThreadCarga.Start()

        Dim cargando As New frmEspera(conexion, posicionEspera, tamañoEspera, colorEspera, tamEspera, idiomaTrad, migracion)
        cargando.Show()

        Dim busy As Boolean = True
        Do
            busy = mThreadCarga.IsAlive
            Application.DoEvents()
            If busy = False Then cargando.Cerrar()
        Loop While busy = True


        MostrarReport("Listados_Estadisticas_Stock_Agenda_Bonos.Bonos.rdlc")
    End Sub
    Private Sub CrearListadoBonos()
        Dim ds As DataTable

        Dim sql As String
        Dim dr, dr1 As OleDb.OleDbDataReader
        Dim Modo_desc As String = ""

        bdInformes.GrabacionBD("Delete * from informes")
        ' abrimos la bbdd de informes en el datatable
        ds = New DataTable()

        Dim Ad1 As New OleDb.OleDbDataAdapter("Select * from informes", conexionInformes)
        Dim custCB As OleDb.OleDbCommandBuilder = New OleDb.OleDbCommandBuilder(Ad1)

        Ad1.InsertCommand = custCB.GetInsertCommand(True)

        Ad1.Fill(ds)

        ' The window is fixed relative to now and is not taken from the user: it keeps vouchers
        ' starting within the last 365 days or ending by today. The inner join drops vouchers with
        ' no matching client.
        sql = "Select cabecera_bonos.*, " & _
              "       clientes.nombre, " & _
              "       clientes.apellidos, " & _
              "       servicios.nombre as nomServ, " & _
              "       familias.nombre as nomFam " & _
              "  from ((cabecera_bonos inner join clientes on cabecera_bonos.cliente = clientes.codigo)" & _
              "        left join servicios on cabecera_bonos.servicio = servicios.codigo) " & _
              "        left join familias on cabecera_bonos.familia = familias.codigo " & _
              " where (fecha_desde >= #" & Format(DateTime.Now().AddDays(-365), formatoFecha) & "# or fecha_hasta <= #" & Format(DateTime.Now(), formatoFecha) & "#)"



        ' The store filter is added only when a store is chosen, whereas the detail query below
        ' always applies it.
        If tiendaSel <> "" Then
            sql = sql & "   and cabecera_bonos.tienda like '%" & TextoSQL(tiendaSel) & "'"
        End If

        ' estado 0 selects active vouchers and -1 selects expired ones.
        If Activos = True Then
            Modo_desc = "Listado de Bonos Activos"
            sql = sql & " and cabecera_bonos.estado = 0"
        Else
            Modo_desc = "Listado de Bonos Caducados"
            sql = sql & " and cabecera_bonos.estado = -1"
        End If


        dr = bd.ConsultaBD(sql)
        While dr.Read

            Dim hay As Boolean = False
            ' Numbers the consumption rows of the current voucher from 1, giving the labels
            ' "Consumo 1", "Consumo 2" and so on.
            Dim posicion As Integer = 1
            ' The grouping is by consumption date and employee, so cantidadDetalles counts the
            ' uses for each date and employee pair, not for the whole voucher.
            sql = "Select fecha_consumo, " & _
                  "       empleados.nombre as nomemp, " & _
                  "       empleados.apellidos as apeemp, " & _
                  "       count(fecha_consumo) as cantidadDetalles " & _
                  "  from detalle_bono inner join empleados on empleados.codigo = detalle_bono.empleado " & _
                  " where num_bono = " & dr("numbono") & _
                  "   and detalle_bono.tienda like '%" & TextoSQL(tiendaSel) & "'" & _
                  " group by fecha_consumo, " & _
                  "          empleados.nombre, " & _
                  "          empleados.apellidos"
            dr1 = bd.ConsultaBD(sql)

            While dr1.Read
                hay = True
                Dim DtRow As DataRow = ds.NewRow

                DtRow("texto21") = dr("numbono")
                DtRow("Fecha1") = dr("fecha_alta")
                DtRow("texto1") = dr("nombre") & " " & dr("Apellidos")
                ' When both a service and a family are set, the family name wins because it is
                ' assigned last; when neither is set, memo1 stays unset.
                If dr("servicio") <> 0 Then
                    DtRow("memo1") = dr("nomServ")
                End If
                If dr("familia") <> 0 Then
                    DtRow("memo1") = dr("nomFam")
                End If

                DtRow("numerico1") = dr("num_sesiones")
                DtRow("numerico2") = dr1("cantidadDetalles")

                DtRow("texto23") = "Consumo " & posicion
                DtRow("fecha2") = dr1("fecha_consumo")
                ' Shows the employee's first name plus the first letter of the surname and a dot,
                ' so N with surname A becomes "N A.".
                DtRow("texto22") = dr1("nomemp") & " " & Left(dr1("apeemp"), 1) & "."

                posicion = posicion + 1
                ds.Rows.Add(DtRow)

            End While
            dr1.Close()

            ' A voucher with no consumption still gets one row, with zero uses and blank
            ' consumption fields, so it appears in the list.
            If hay = False Then
                Dim DtRow As DataRow = ds.NewRow

                DtRow("texto21") = dr("numbono")
                DtRow("Fecha1") = dr("fecha_alta")
                DtRow("texto1") = dr("nombre") & " " & dr("Apellidos")
                If dr("servicio") <> 0 Then
                    DtRow("memo1") = dr("nomServ")
                End If
                If dr("familia") <> 0 Then
                    DtRow("memo1") = dr("nomFam")
                End If

                DtRow("numerico1") = dr("num_sesiones")
                DtRow("numerico2") = 0


                DtRow("texto23") = ""
                DtRow("texto22") = ""

                ds.Rows.Add(DtRow)
            End If

        End While
        dr.Close()


        Ad1.Update(ds)

        ' texto2 shows the same fixed 365-day window used in the voucher query.
        bdInformes.GrabacionBD("update informes set texto35= '" & TextoSQL(Emp_Nombre) & "', " & _
                                "                    TEXTO34= '" & TextoSQL(espacio) & "', " & _
                                "                    texto30= '" & Modo_desc & "', " & _
                                "                    texto2= 'Desde: " & Format(DateTime.Now().AddDays(-365), "dd/MM/yyyy") & " Hasta: " & Format(DateTime.Now(), "dd/MM/yyyy") & "'")

        If migracion Then
            bdInformes.GrabacionBD("update informes set texto33= 'Tienda = " & TextoSQL(tiendaSel) & "'")
        End If


    End Sub

End Class
