' Builds per-employee sales totals for a chart. The public Show methods copy the period settings
' into a second instance of this class and run one of three calculation methods on a worker
' thread. While it runs, a wait form stays responsive on the UI thread. Each calculation empties
' tmpTacVentas, reads sums of Base from TiquetsT, TiquetsE (refunds, negated) and TPVCabecera,
' then writes one row per group through a command-builder adapter. It then appends company, period
' and title rows to tmpConfiguracionIngresos. Only after the worker finishes, and a modal wait
' form is closed, is frmGrafico opened with an embedded report picked by formato.
Imports System.Data.OleDb
Imports System.Threading
Imports Utilidades.ConfiguracionRegional
Imports Support

''' <summary>
''' Each instance plays one of two roles: the instance the caller uses only launches work, while the
''' instance held in frmg carries the period fields and runs the calculation on the worker thread.
''' </summary>
Public Class GraficosVentasEmpleados
    ''' <summary>
    ''' Filled by the constructor from the first Empresa row, and left empty when that column is
    ''' null or the table has no rows.
    ''' </summary>
    Private NombreEmpresa As String = ""
    Private NIFEmpresa As String = ""

    ''' <summary>
    ''' bdtrabajo reads sales from the global connection; bdTmp writes the temporary tables on the
    ''' separate contmp connection.
    ''' </summary>
    Private bdtrabajo As ConexionBD
    Private bdTmp As ConexionBD
    Private Migracion As Boolean

    Private conexiontrabajo As OleDb.OleDbConnection
    Private posicionEspera As Point
    Private tamañoEspera As Size

    Private miconfiguracion As Utilidades.Colorear
    Private Redimen As Utilidades.Redimensionar

    Private idiomaTraduccion As String

    ''' <summary>
    ''' Worker instance built fresh on each Show call; its fields are set before the thread starts
    ''' and only the worker reads them afterwards.
    ''' </summary>
    Private frmg As GraficosVentasEmpleados
    Private hilo As Threading.Thread

    Private fini As Date
    Private ffin As Date
    Private anyoini As Integer
    ''' <summary>
    ''' Comparison year; zero means none, which is how calculaVentasXEmpleados tells a plain run
    ''' from a comparison run.
    ''' </summary>
    Private anyocomp As Integer
    Private anyo As Integer
    ''' <summary>
    ''' Month 1 to 12 restricts every query to that month; zero means the whole year.
    ''' </summary>
    Private mes As Integer
    ''' <summary>
    ''' When True, totals from years other than the selected one are added as extra rows, still
    ''' restricted to the same month if mes is set.
    ''' </summary>
    Private ListCompleto As Boolean

    ''' <summary>
    ''' Base report title; calculaVentasXEmpleados appends the employee and period to it before
    ''' storing it.
    ''' </summary>
    Private tit As String

    Private panelTactil As Boolean

    ''' <summary>
    ''' Nothing selects the all-employees calculation; otherwise it supplies the name and surname
    ''' initial used in the title.
    ''' </summary>
    Dim emp As Empleado


    ''' <summary>
    ''' Takes its connections, colour and resize settings and touch-panel flag from DatosGlobales,
    ''' so every instance shares the same global connections. It also reads the company name and NIF
    ''' once at construction.
    ''' </summary>
    Public Sub New(ByVal _posicionEspera As Point, ByVal _tamañoEspera As Size, ByVal _idiomaTrad As String, ByVal _migracion As Boolean)

        Me.panelTactil = DatosGlobales.panelTactil

        Me.bdtrabajo = New ConexionBD(DatosGlobales.conGlobal)
        Me.bdTmp = New ConexionBD(DatosGlobales.contmp)
        Me.Migracion = _migracion
        Me.conexiontrabajo = DatosGlobales.conGlobal
        Me.posicionEspera = _posicionEspera
        Me.tamañoEspera = _tamañoEspera

        miconfiguracion = DatosGlobales.MiConfiguracion
        Redimen = DatosGlobales.MiReDimension
        idiomaTraduccion = _idiomaTrad

        Dim dr As OleDbDataReader
        ' Only the first row returned is read; any further Empresa rows are ignored.
        dr = bdtrabajo.ConsultaBD("SELECT * FROM Empresa")
        If dr.Read Then
            Me.NombreEmpresa = IIf(IsDBNull(dr("Empresa")), "", dr("Empresa"))
            Me.NIFEmpresa = IIf(IsDBNull(dr("Nif")), "", dr("Nif"))
        End If
        dr.Close()
    End Sub



    ''' <summary>
    ''' Runs a single-year calculation: all employees grouped by employee when _empleado is Nothing,
    ''' otherwise totals per day or month. _mes of zero means the whole year. Blocks the caller
    ''' until the worker ends and the modal wait form is closed, then shows the chart non-modally.
    ''' </summary>
    Public Sub MostrarVentasXEmpleados(ByVal _titulo As String, ByVal _empleado As Empleado, ByVal _anyo As Integer, ByVal _mes As Integer, ByVal List_Completo As Boolean, ByVal tiendaSel As String, ByVal formato As String)
        'Mostrar resultados en grafico de barras.
        frmg = New GraficosVentasEmpleados(Me.posicionEspera, Me.tamañoEspera, Me.idiomaTraduccion, Me.Migracion)
        ' These must be set before hilo.Start, because the worker reads them from frmg without any
        ' locking.
        frmg.anyo = _anyo
        frmg.mes = _mes
        frmg.ListCompleto = List_Completo
        frmg.tit = _titulo
        frmg.emp = _empleado

        ' The thread target is a method of frmg, not of Me, so the calculation sees the fields
        ' just copied.
        If _empleado Is Nothing Then
            hilo = New Thread(AddressOf frmg.calculaVentasXEmpleadosTodos)

        Else : hilo = New Thread(AddressOf frmg.calculaVentasXEmpleados)
        End If

        ' The worker writes tmpTacVentas and tmpConfiguracionIngresos; nothing here reads them
        ' before the thread has ended.
        hilo.Start()
        Dim espera As New frmEspera(DatosGlobales.conGlobal, Me.posicionEspera, Me.tamañoEspera, DatosGlobales.MiConfiguracion, DatosGlobales.MiReDimension, DatosGlobales.IdiomaTraduccion, DatosGlobales.panelTactil)
        espera.Show()
        Dim seguir As Boolean = DatosGlobales.panelTactil

        ' Polls the thread instead of joining it, and calls DoEvents on each pass so the wait form
        ' keeps repainting; the form is closed on the pass that finds the thread dead, and that
        ' same pass ends the loop.
        Do
            seguir = hilo.IsAlive
            Application.DoEvents()
            If seguir = False Then espera.CloseMe()
        Loop While seguir = True

        ' This second wait form is modal. The report is built only after the user closes it, and
        ' its dialog result is never examined, so any result continues.
        espera = New frmEspera(Me.conexiontrabajo, Me.posicionEspera, Me.tamañoEspera, Me.miconfiguracion, Me.Redimen, Me.idiomaTraduccion, False)
        espera.ShowDialog()

        'Mostramos el report
        Dim frmd As New frmGrafico
        ' Only the exact string "Subactivos" selects the alternative layout; any other value,
        ' including an empty string, gets the default report.
        Select Case formato
            Case "Subactivos"
                frmd.ReportViewer1.LocalReport.ReportEmbeddedResource = "Grafico.GraficoVEmpleados.rdlc"
            Case Else
                frmd.ReportViewer1.LocalReport.ReportEmbeddedResource = "Grafico.rptGraficoVentasXEmpleados.rdlc"

        End Select

        frmd.Show()

    End Sub

    ''' <summary>
    ''' Same flow as MostrarVentasXEmpleados, with a second year. With an employee,
    ''' calculaVentasXEmpleados sees anyocomp greater than zero and reruns each query for _anyo2.
    ''' Without one, the all-employees comparison method runs instead.
    ''' </summary>
    Public Sub MostrarVentasXEmpleadosComparacion(ByVal _titulo As String, ByVal _emp As Empleado, ByVal _anyo1 As Integer, ByVal _anyo2 As Integer, ByVal _mes As Integer, ByVal List_Completo As Boolean, ByVal tiendaSel As String, ByVal formato As String)
        'Mostrar resultados en grafico de barras.

        frmg = New GraficosVentasEmpleados(Me.posicionEspera, Me.tamañoEspera, Me.idiomaTraduccion, Me.Migracion)
        frmg.anyo = _anyo1
        frmg.anyocomp = _anyo2
        frmg.mes = _mes
        frmg.ListCompleto = List_Completo
        frmg.tit = _titulo
        frmg.emp = _emp

        ' No separate single-employee comparison method exists; the anyocomp field set above is
        ' what switches calculaVentasXEmpleados into comparison mode.
        If _emp Is Nothing Then
            hilo = New Thread(AddressOf frmg.calculaVentasXEmpleadosTodosComparacion)
        Else : hilo = New Thread(AddressOf frmg.calculaVentasXEmpleados)
        End If

        hilo.Start()
        Dim espera As New frmEspera(DatosGlobales.conGlobal, Me.posicionEspera, Me.tamañoEspera, DatosGlobales.MiConfiguracion, DatosGlobales.MiReDimension, DatosGlobales.IdiomaTraduccion, DatosGlobales.panelTactil)
        espera.Show()
        Dim seguir As Boolean = DatosGlobales.panelTactil
        Do
            seguir = hilo.IsAlive
            Application.DoEvents()
            If seguir = False Then espera.CloseMe()
        Loop While seguir = True

        espera = New frmEspera(Me.conexiontrabajo, Me.posicionEspera, Me.tamañoEspera, Me.miconfiguracion, Me.Redimen, Me.idiomaTraduccion, False)
        espera.ShowDialog()

        'Mostramos el report
        Dim frmd As New frmGrafico
        Select Case formato
            Case "Subactivos"
                frmd.ReportViewer1.LocalReport.ReportEmbeddedResource = "Grafico.GraficoVEmpleadosComp.rdlc"
            Case Else
                frmd.ReportViewer1.LocalReport.ReportEmbeddedResource = "Grafico.rptGraficoVentasXEmpleadosComp.rdlc"

        End Select

        frmd.Show()

    End Sub

    ''' <summary>
    ''' Sums Base per employee code for the selected year from three sources, plus other years when
    ''' ListCompleto is set. Each source adds its own rows, so one employee can end up with up to
    ''' four rows. Nothing here merges them.
    ''' </summary>
    Private Sub calculaVentasXEmpleadosTodos()

        Dim sql As String = ""
        Dim filas As Integer
        ' Clears earlier results first, because every row below is inserted, never updated.
        filas = bdTmp.GrabacionBD("Delete from tmpTacVentas")

        Dim dr As OleDbDataReader
        Dim dt As New DataTable
        ' After the delete this Fill returns no rows, so it serves only to give dt the columns of
        ' tmpTacVentas, which NewRow relies on for CantInt, Cant and Cod.
        Dim da As New OleDbDataAdapter("Select * from tmpTacVentas", DatosGlobales.contmp)
        Dim cb As New OleDbCommandBuilder(da)
        ' Update needs an insert command; passing True makes the builder name its parameters after
        ' the columns.
        da.InsertCommand = cb.GetInsertCommand(True)
        da.Fill(dt)

        ' With anyo 2023 and mes 5 the final text is the sum per Empleado where Year(Fecha)=2023
        ' AND Month(Fecha)=5 GROUP BY EMPLEADO; values are concatenated into the SQL, not passed
        ' as parameters.
        sql = "select sum(Base) as Cantidad,Empleado from TiquetsT where Year(tiquetsT.Fecha)=" & anyo

        If mes > 0 Then
            sql = sql & " AND Month(tiquetsT.Fecha)=" & mes
        End If

        sql = sql & " GROUP BY EMPLEADO"


        dr = bdtrabajo.ConsultaBD(sql)
        Dim dfila As DataRow
        Do While dr.Read
            dfila = dt.NewRow
            ' FormatNumber rounds to DecimalesMostrar decimals, adds a leading zero, groups
            ' thousands and puts negatives in parentheses. With 2 decimals and comma grouping,
            ' 1234.567 becomes "1,234.57". That text is what gets assigned.
            dfila.Item("CantInt") = FormatNumber(dr("Cantidad"), DatosGlobales.DecimalesMostrar, TriState.True, TriState.True, TriState.True)
            dfila.Item("Cant") = dr("Empleado")
            ' Cant holds the raw employee code and Cod the display name looked up from that code,
            ' so the code must convert to a String.
            dfila.Item("Cod") = DatosGlobales.NombreEmpleado(CStr(dr("Empleado")))
            dt.Rows.Add(dfila)
        Loop
        dr.Close()

        ' Rows for all other years go in with the same layout as the selected year, so nothing in
        ' the row itself tells them apart.
        If Me.ListCompleto Then

            sql = "select sum(Base) as Cantidad,Empleado from TiquetsT where Year(tiquetsT.Fecha)<>" & anyo

            If mes > 0 Then
                sql = sql & " AND Month(tiquetsT.Fecha)=" & mes
            End If

            sql = sql & " GROUP BY EMPLEADO"


            dr = bdtrabajo.ConsultaBD(sql)
            Do While dr.Read
                dfila = dt.NewRow
                dfila.Item("CantInt") = FormatNumber(dr("Cantidad"), DatosGlobales.DecimalesMostrar, TriState.True, TriState.True, TriState.True)
                dfila.Item("Cant") = dr("Empleado")
                dfila.Item("Cod") = DatosGlobales.NombreEmpleado(CStr(dr("Empleado")))
                dt.Rows.Add(dfila)


            Loop
            dr.Close()

        End If


        '3. Ventas Rectificativa Simplificada
        sql = "select -sum(Base) as Cantidad,Empleado from TiquetsE where Year(tiquetsE.Fecha)=" & anyo

        If mes > 0 Then
            sql = sql & " AND Month(tiquetsE.Fecha)=" & mes
        End If

        sql = sql & " GROUP BY EMPLEADO"


        dr = bdtrabajo.ConsultaBD(sql)
        Do While dr.Read
            dfila = dt.NewRow
            ' The query already negates the sum. A refund Base
            ' total of 50 therefore comes back as -50 and is stored as -50. The formatted
            ' string is converted back to a number.
            dfila.Item("CantInt") = CDbl(FormatNumber(dr("Cantidad"), DatosGlobales.DecimalesMostrar, TriState.True, TriState.True, TriState.True))
            dfila.Item("Cant") = dr("Empleado")
            dfila.Item("Cod") = DatosGlobales.NombreEmpleado(CStr(dr("Empleado")))
            dt.Rows.Add(dfila)

        Loop
        dr.Close()

        '1.2 Ventas Restaurante
        sql = "select sum(Base) as Cantidad,Empleado from TPVCabecera where Year(TPVCabecera.Fecha)=" & anyo

        ' The month filter is appended the same way for every source, so all three sources always
        ' cover the same period.
        If mes > 0 Then
            sql = sql & " AND Month(TPVCabecera.Fecha)=" & mes
        End If

        sql = sql & " GROUP BY EMPLEADO"


        dr = bdtrabajo.ConsultaBD(sql)
        Do While dr.Read
            dfila = dt.NewRow
            dfila.Item("CantInt") = FormatNumber(dr("Cantidad"), DatosGlobales.DecimalesMostrar, TriState.True, TriState.True, TriState.True)
            dfila.Item("Cant") = dr("Empleado")
            dfila.Item("Cod") = DatosGlobales.NombreEmpleado(CStr(dr("Empleado")))
            dt.Rows.Add(dfila)
        Loop
        dr.Close()

        ' Every row in dt is in the Added state, so this sends one insert per row through the
        ' builder's command.
        da.Update(dt)

        ' Single quotes in the company name are doubled so the concatenated literal stays valid
        ' SQL. Only tmpTacVentas was cleared at the start; these configuration rows are appended.
        bdTmp.GrabacionBD("Insert Into tmpConfiguracionIngresos (Nombre,Valor,Nombre2,Valor2,Nombre3,Valor3) VALUES ('Empresa','" & Replace(NombreEmpresa, "'", "''") & "','fini','" & fini.ToShortDateString & "','ffin','" & ffin.ToShortDateString & "')")

        ' The title gets the month name and year, for example "(May 2023)" style, or only the year
        ' when mes is zero.
        If mes > 0 Then
            bdTmp.GrabacionBD("Insert Into tmpConfiguracionIngresos (Nombre,Valor) VALUES ('Titulo','" & Replace(tit, "'", "''") & " (" & DatosGlobales.NombreMeses(mes) & " " & anyo & ")')")
        Else
            bdTmp.GrabacionBD("Insert Into tmpConfiguracionIngresos (Nombre,Valor) VALUES ('Titulo','" & Replace(tit, "'", "''") & " (" & anyo & ")')")
        End If

    End Sub


    ''' <summary>
    ''' Totals for one run, grouped by day when mes is set or by month otherwise. The queries carry
    ''' no employee condition; emp is used only in the title. With anyocomp set, each query is run a
    ''' second time for that year.
    ''' </summary>
    Private Sub calculaVentasXEmpleados()

        Dim sql As String = ""
        Dim filas As Integer
        filas = bdTmp.GrabacionBD("Delete from tmpTacVentas")

        Dim dr As OleDbDataReader
        Dim dt As New DataTable
        Dim da As New OleDbDataAdapter("Select * from tmpTacVentas", DatosGlobales.contmp)
        Dim cb As New OleDbCommandBuilder(da)
        da.InsertCommand = cb.GetInsertCommand(True)
        da.Fill(dt)

        ' Pre-fills one zero row per day of the selected month, so every day has at least one row
        ' in tmpTacVentas even when no ticket falls on it.
        If mes > 0 Then

            Dim dfini As Date = New Date(anyo, mes, 1)

            ' The loop stops when AddDays crosses into the next month, so a 30-day month gives 30
            ' rows and February follows the leap-year rule of Date.
            While dfini.Month = mes
                Dim dfila As DataRow = dt.NewRow()
                dfila.Item("CantInt") = 0
                dfila.Item("Cant") = Format(dfini, "short date")
                dfila.Item("Cod") = DatosGlobales.NombreMeses(mes) & " " & anyo
                dt.Rows.Add(dfila)
                dfini = dfini.AddDays(1)
            End While

        End If


        ' Isnull turns a null sum into 0. Day grouping casts Fecha to a date so that times within
        ' one day fall into the same group.
        sql = "Select Isnull(Sum(Base),0) as Cantidad"
        If mes > 0 Then
            sql = sql & ",Cast(tiquetsT.Fecha as Date) as Fecha"
        Else
            sql = sql & ",Month(Fecha) as Fecha"
        End If

        sql = sql & " From TiquetsT INNER Join cabeceraTicket ON TiquetsT.Ticket = cabeceraTicket.Ticket where Year(tiquetsT.Fecha)=" & anyo

        If mes > 0 Then
            sql = sql & " AND Month(tiquetsT.Fecha)=" & mes & " Group by Cast(tiquetsT.Fecha as Date)"
        Else
            sql = sql & " Group by Month(Fecha)"
        End If
        dr = bdtrabajo.ConsultaBD(sql)

        Do While dr.Read
            Dim dfila As DataRow = dt.NewRow()
            dfila.Item("CantInt") = FormatNumber(dr("Cantidad"), DatosGlobales.DecimalesMostrar, TriState.True, TriState.True, TriState.True)
            ' Labels match the pre-filled rows: by day, Cant is the short date and Cod is month
            ' plus year; by month, Cant is the month name taken from the month number and Cod is
            ' the year.
            If mes > 0 Then
                Dim fecha As Date = CDate(dr("Fecha"))
                dfila.Item("Cant") = Format(fecha, "short date")
                dfila.Item("Cod") = DatosGlobales.NombreMeses(mes) & " " & anyo
            Else
                dfila.Item("Cant") = DatosGlobales.NombreMeses(CInt(dr("Fecha")))
                dfila.Item("Cod") = anyo
            End If
            dt.Rows.Add(dfila)
        Loop
        dr.Close()

        If anyocomp > 0 Then

            ' Reuses the same SQL for the comparison year by replacing every occurrence of the
            ' year's digits; with anyo 2023 and anyocomp 2022, Year(...)=2023 becomes
            ' Year(...)=2022.
            sql = sql.Replace(CStr(anyo), CStr(anyocomp))

            dr = bdtrabajo.ConsultaBD(sql)
            Do While dr.Read
                Dim dfila As DataRow = dt.NewRow()
                dfila.Item("CantInt") = FormatNumber(dr("Cantidad"), DatosGlobales.DecimalesMostrar, TriState.True, TriState.True, TriState.True)
                If mes > 0 Then
                    Dim fecha As Date = CDate(dr("Fecha"))
                    dfila.Item("Cant") = Format(fecha, "short date")
                    dfila.Item("Cod") = DatosGlobales.NombreMeses(mes) & " " & anyocomp
                Else
                    dfila.Item("Cant") = DatosGlobales.NombreMeses(CInt(dr("Fecha")))
                    dfila.Item("Cod") = anyocomp
                End If
                dt.Rows.Add(dfila)
            Loop
            dr.Close()
        End If

        ' Unlike the first query, this one has no join to cabeceraTicket and selects every year
        ' except anyo; its rows are still labelled with anyo.
        If ListCompleto Then

            sql = "Select Isnull(Sum(Base),0) as Cantidad"
            If mes > 0 Then
                sql = sql & ",Cast(tiquetsT.Fecha as Date) as Fecha"
            Else
                sql = sql & ",Month(Fecha) as Fecha"
            End If

            sql = sql & " From TiquetsT where Year(tiquetsT.Fecha)<>" & anyo

            If mes > 0 Then
                sql = sql & " AND Month(tiquetsT.Fecha)=" & mes & " Group by Cast(tiquetsT.Fecha as Date)"
            Else
                sql = sql & " Group by Month(Fecha)"
            End If

            dr = bdtrabajo.ConsultaBD(sql)
            Do While dr.Read
                Dim dfila As DataRow = dt.NewRow()
                dfila.Item("CantInt") = FormatNumber(dr("Cantidad"), DatosGlobales.DecimalesMostrar, TriState.True, TriState.True, TriState.True)
                If mes > 0 Then
                    Dim fecha As Date = CDate(dr("Fecha"))
                    dfila.Item("Cant") = Format(fecha, "short date")
                    dfila.Item("Cod") = DatosGlobales.NombreMeses(mes) & " " & anyo
                Else
                    dfila.Item("Cant") = DatosGlobales.NombreMeses(CInt(dr("Fecha")))
                    dfila.Item("Cod") = anyo
                End If
                dt.Rows.Add(dfila)
            Loop
            dr.Close()

            ' The replacement turns "<>anyo" into "<>anyocomp", and those rows are labelled with
            ' the comparison year.
            If anyocomp > 0 Then

                sql = sql.Replace(CStr(anyo), CStr(anyocomp))

                dr = bdtrabajo.ConsultaBD(sql)
                Do While dr.Read
                    Dim dfila As DataRow = dt.NewRow()
                    dfila.Item("CantInt") = FormatNumber(dr("Cantidad"), DatosGlobales.DecimalesMostrar, TriState.True, TriState.True, TriState.True)
                    If mes > 0 Then
                        Dim fecha As Date = CDate(dr("Fecha"))
                        dfila.Item("Cant") = Format(fecha, "short date")
                        dfila.Item("Cod") = DatosGlobales.NombreMeses(mes) & " " & anyocomp
                    Else
                        dfila.Item("Cant") = DatosGlobales.NombreMeses(CInt(dr("Fecha")))
                        dfila.Item("Cod") = anyocomp
                    End If
                    dt.Rows.Add(dfila)
                Loop
                dr.Close()
            End If
        End If


        '3. Ventas Rectificativa Simplificada
        sql = "Select -Isnull(Sum(Base),0) as Cantidad"
        If mes > 0 Then
            sql = sql & ",Cast(tiquetsE.Fecha as Date) as Fecha"
        Else
            sql = sql & ",Month(Fecha) as Fecha"
        End If

        ' Refund lines are joined to their own header table, CabeceraTicketE, and the sum is
        ' negated in SQL so refunds lower the total.
        sql = sql & " From TiquetsE INNER Join CabeceraTicketE ON TiquetsE.Ticket = CabeceraTicketE.Ticket where Year(tiquetsE.Fecha)=" & anyo


        If mes > 0 Then
            sql = sql & " AND Month(tiquetsE.Fecha)=" & mes & " Group by Cast(tiquetsE.Fecha as Date)"
        Else
            sql = sql & " Group by Month(Fecha)"
        End If


        dr = bdtrabajo.ConsultaBD(sql)
        Do While dr.Read
            Dim dfila As DataRow = dt.NewRow
            ' As in the all-employees refunds, the query negates the sum: a refund total of 50 is stored
            ' as -50.
            dfila.Item("CantInt") = CDbl(FormatNumber(dr("Cantidad"), DatosGlobales.DecimalesMostrar, TriState.True, TriState.True, TriState.True))
            If mes > 0 Then
                Dim fecha As Date = CDate(dr("Fecha"))
                dfila.Item("Cant") = Format(fecha, "short date")
                dfila.Item("Cod") = DatosGlobales.NombreMeses(mes) & " " & anyo
            Else
                dfila.Item("Cant") = DatosGlobales.NombreMeses(CInt(dr("Fecha")))
                dfila.Item("Cod") = anyo
            End If
            dt.Rows.Add(dfila)
        Loop
        dr.Close()

        If anyocomp > 0 Then

            sql = sql.Replace(CStr(anyo), CStr(anyocomp))

            dr = bdtrabajo.ConsultaBD(sql)
            Do While dr.Read
                Dim dfila As DataRow = dt.NewRow
                dfila.Item("CantInt") = CDbl(FormatNumber(dr("Cantidad"), DatosGlobales.DecimalesMostrar, TriState.True, TriState.True, TriState.True))
                If mes > 0 Then
                    Dim fecha As Date = CDate(dr("Fecha"))
                    dfila.Item("Cant") = Format(fecha, "short date")
                    dfila.Item("Cod") = DatosGlobales.NombreMeses(mes) & " " & anyocomp
                Else
                    dfila.Item("Cant") = DatosGlobales.NombreMeses(CInt(dr("Fecha")))
                    dfila.Item("Cod") = anyocomp
                End If
                dt.Rows.Add(dfila)
            Loop
            dr.Close()
        End If

        '1.2 Ventas Restaurante

        sql = "Select Isnull(Sum(Base),0) as Cantidad"
        If mes > 0 Then
            sql = sql & ",Cast(TPVCabecera.Fecha as Date) as Fecha"
        Else
            sql = sql & ",Month(Fecha) as Fecha"
        End If

        ' Restaurant sales come from TPVCabecera joined to TPVTickets; the join repeats a header
        ' once for each matching ticket line before summing.
        sql = sql & " from TPVCabecera inner join TPVTickets on TPVCabecera.Ticket=TPVTickets.Ticket where year(TPVCabecera.Fecha)=" & anyo

        If mes > 0 Then
            sql = sql & " AND Month(TPVCabecera.Fecha)=" & mes
            sql = sql & " Group by Cast(TPVCabecera.Fecha as Date)"
        Else
            sql = sql & " Group by Month(Fecha)"
        End If


        dr = bdtrabajo.ConsultaBD(sql)
        Do While dr.Read
            Dim dfila As DataRow = dt.NewRow()
            dfila.Item("CantInt") = FormatNumber(dr("Cantidad"), DatosGlobales.DecimalesMostrar, TriState.True, TriState.True, TriState.True)
            If mes > 0 Then
                Dim fecha As Date = CDate(dr("Fecha"))
                dfila.Item("Cant") = Format(fecha, "short date")
                dfila.Item("Cod") = DatosGlobales.NombreMeses(mes) & " " & anyo
            Else
                dfila.Item("Cant") = DatosGlobales.NombreMeses(CInt(dr("Fecha")))
                dfila.Item("Cod") = anyo
            End If
            dt.Rows.Add(dfila)
        Loop
        dr.Close()

        If anyocomp > 0 Then

            sql = sql.Replace(CStr(anyo), CStr(anyocomp))

            dr = bdtrabajo.ConsultaBD(sql)
            Do While dr.Read
                Dim dfila As DataRow = dt.NewRow()
                dfila.Item("CantInt") = FormatNumber(dr("Cantidad"), DatosGlobales.DecimalesMostrar, TriState.True, TriState.True, TriState.True)
                If mes > 0 Then
                    Dim fecha As Date = CDate(dr("Fecha"))
                    dfila.Item("Cant") = Format(fecha, "short date")
                    dfila.Item("Cod") = DatosGlobales.NombreMeses(mes) & " " & anyocomp
                Else
                    dfila.Item("Cant") = DatosGlobales.NombreMeses(CInt(dr("Fecha")))
                    dfila.Item("Cod") = anyocomp
                End If
                dt.Rows.Add(dfila)
            Loop
            dr.Close()

        End If
        ' All rows from the pre-fill, sales, refunds and restaurant steps are inserted in one
        ' Update call.
        filas = da.Update(dt)

        filas = bdTmp.GrabacionBD("Insert Into tmpConfiguracionIngresos (Nombre,Valor,Nombre2,Valor2,Nombre3,Valor3) VALUES ('Empresa','" & Replace(NombreEmpresa, "'", "''") & "','fini','" & fini.ToShortDateString & "','ffin','" & ffin.ToShortDateString & "')")

        ' Requires emp to be set, which the Show methods guarantee by calling this method only
        ' when an employee was given. Mid takes the first character of the surnames. A comparison
        ' title omits the period, because it spans two years.
        If Me.anyocomp > 0 Then
            Me.tit = tit & " (" & emp.nombre & " " & Mid(emp.apellidos, 1, 1) & ")"
        ElseIf mes > 0 Then
            Me.tit = tit & " " & emp.nombre & " " & Mid(emp.apellidos, 1, 1) & " (" & DatosGlobales.NombreMeses(mes) & " " & anyo & ")"
        Else
            Me.tit = tit & " " & emp.nombre & " " & Mid(emp.apellidos, 1, 1) & " (" & anyo & ")"
        End If

        filas = bdTmp.GrabacionBD("Insert Into tmpConfiguracionIngresos (Nombre,Valor) VALUES ('Titulo','" & Replace(tit, "'", "''") & "')")


    End Sub


    ''' <summary>
    ''' Per-employee totals for anyo and anyocomp side by side. Every source is queried once per
    ''' year and rows are labelled with the year, or with month plus year. Cant keeps the raw
    ''' employee code, unlike the single-year method, which stores the name in Cod.
    ''' </summary>
    Private Sub calculaVentasXEmpleadosTodosComparacion()

        Dim sql As String = ""
        Dim filas As Integer
        filas = bdTmp.GrabacionBD("Delete from tmpTacVentas")

        Dim dr As OleDbDataReader
        Dim dt As New DataTable
        Dim da As New OleDbDataAdapter("Select * from tmpTacVentas", DatosGlobales.contmp)
        Dim cb As New OleDbCommandBuilder(da)
        da.InsertCommand = cb.GetInsertCommand(True)
        da.Fill(dt)

        ' Year filter as a number; the month filter in this query uses the unqualified Fecha
        ' column of TiquetsT.
        sql = "select sum(Base) as Cantidad,Empleado from TiquetsT where Year(tiquetsT.Fecha)=" & anyo

        If mes > 0 Then
            sql = sql & " AND Month(Fecha)=" & mes
        End If

        sql = sql & " GROUP BY EMPLEADO"

        dr = bdtrabajo.ConsultaBD(sql)
        Do While dr.Read
            Dim dfila As DataRow = dt.NewRow()
            dfila.Item("CantInt") = FormatNumber(dr("Cantidad"), DatosGlobales.DecimalesMostrar, TriState.True, TriState.True, TriState.True)
            dfila.Item("Cant") = dr("Empleado")
            ' Cod defaults to the bare year and is overwritten with the month name plus year when
            ' a month is selected.
            dfila.Item("Cod") = anyo
            If mes > 0 Then dfila.Item("Cod") = DatosGlobales.NombreMeses(mes) & " " & anyo
            dt.Rows.Add(dfila)
        Loop
        dr.Close()

        sql = "select sum(Base) as Cantidad,Empleado from TiquetsT where Year(tiquetsT.Fecha)=" & anyocomp

        If mes > 0 Then
            sql = sql & " AND Month(Fecha)=" & mes
        End If

        sql = sql & " GROUP BY EMPLEADO"

        dr = bdtrabajo.ConsultaBD(sql)
        Do While dr.Read
            Dim dfila As DataRow = dt.NewRow()
            dfila.Item("CantInt") = FormatNumber(dr("Cantidad"), DatosGlobales.DecimalesMostrar, TriState.True, TriState.True, TriState.True)
            dfila.Item("Cant") = dr("Empleado")
            dfila.Item("Cod") = anyocomp
            If mes > 0 Then dfila.Item("Cod") = DatosGlobales.NombreMeses(mes) & " " & anyocomp
            dt.Rows.Add(dfila)
        Loop
        dr.Close()

        ' With ListCompleto, one pass selects years other than anyo and labels them anyo, and a
        ' second selects years other than anyocomp and labels them anyocomp, so a single year can
        ' appear under both labels.
        If Me.ListCompleto Then

            sql = "select sum(Base) as Cantidad,Empleado from TiquetsT where Year(tiquetsT.Fecha)<>" & anyo

            If mes > 0 Then
                sql = sql & " AND Month(tiquetsT.Fecha)=" & mes
            End If

            sql = sql & " GROUP BY EMPLEADO"

            dr = bdtrabajo.ConsultaBD(sql)
            Do While dr.Read
                Dim dfila As DataRow = dt.NewRow()
                dfila.Item("CantInt") = FormatNumber(dr("Cantidad"), DatosGlobales.DecimalesMostrar, TriState.True, TriState.True, TriState.True)
                dfila.Item("Cant") = dr("Empleado")
                dfila.Item("Cod") = anyo
                If mes > 0 Then dfila.Item("Cod") = DatosGlobales.NombreMeses(mes) & " " & anyo
                dt.Rows.Add(dfila)
            Loop
            dr.Close()

            sql = "select sum(Base) as Cantidad,Empleado from TiquetsT where Year(tiquetsT.Fecha)<>" & anyocomp

            If mes > 0 Then
                sql = sql & " AND Month(tiquetsT.Fecha)=" & mes
            End If

            sql = sql & " GROUP BY EMPLEADO"

            dr = bdtrabajo.ConsultaBD(sql)
            Do While dr.Read
                Dim dfila As DataRow = dt.NewRow()
                dfila.Item("CantInt") = FormatNumber(dr("Cantidad"), DatosGlobales.DecimalesMostrar, TriState.True, TriState.True, TriState.True)
                dfila.Item("Cant") = dr("Empleado")
                dfila.Item("Cod") = anyocomp
                If mes > 0 Then dfila.Item("Cod") = DatosGlobales.NombreMeses(mes) & " " & anyocomp
                dt.Rows.Add(dfila)
            Loop
            dr.Close()

        End If

        '3. Ventas Rectificativa Simplificada
        sql = "select -sum(Base) as Cantidad,Empleado from TiquetsE where Year(tiquetsE.Fecha)=" & anyo

        ' Refunds are negated in SQL exactly as in the single-year method, once for each of the
        ' two years.
        If mes > 0 Then
            sql = sql & " AND Month(tiquetsE.Fecha)=" & mes
        End If

        sql = sql & " GROUP BY EMPLEADO"

        dr = bdtrabajo.ConsultaBD(sql)
        Do While dr.Read
            Dim dfila As DataRow = dt.NewRow()
            dfila.Item("CantInt") = CDbl(FormatNumber(dr("Cantidad"), DatosGlobales.DecimalesMostrar, TriState.True, TriState.True, TriState.True))
            dfila.Item("Cant") = dr("Empleado")
            dfila.Item("Cod") = anyo
            If mes > 0 Then dfila.Item("Cod") = DatosGlobales.NombreMeses(mes) & " " & anyo
            dt.Rows.Add(dfila)
        Loop
        dr.Close()

        sql = "select -sum(Base) as Cantidad,Empleado from TiquetsE where Year(tiquetsE.Fecha)=" & anyocomp

        If mes > 0 Then
            sql = sql & " AND Month(tiquetsE.Fecha)=" & mes
        End If

        sql = sql & " GROUP BY EMPLEADO"

        dr = bdtrabajo.ConsultaBD(sql)
        Do While dr.Read
            Dim dfila As DataRow = dt.NewRow()
            dfila.Item("CantInt") = CDbl(FormatNumber(dr("Cantidad"), DatosGlobales.DecimalesMostrar, TriState.True, TriState.True, TriState.True))
            dfila.Item("Cant") = dr("Empleado")
            dfila.Item("Cod") = anyocomp
            If mes > 0 Then dfila.Item("Cod") = DatosGlobales.NombreMeses(mes) & " " & anyocomp
            dt.Rows.Add(dfila)
        Loop
        dr.Close()

        '1.2 Ventas Restaurante
        sql = "select sum(Base) as Cantidad,Empleado from TPVCabecera where Year(TPVCabecera.Fecha)=" & anyo

        ' Restaurant totals follow the same two-year pattern, grouped by the Empleado column of
        ' TPVCabecera.
        If mes > 0 Then
            sql = sql & " AND Month(Fecha)=" & mes
        End If

        sql = sql & " GROUP BY EMPLEADO"

        dr = bdtrabajo.ConsultaBD(sql)
        Do While dr.Read
            Dim dfila As DataRow = dt.NewRow()
            dfila.Item("CantInt") = FormatNumber(dr("Cantidad"), DatosGlobales.DecimalesMostrar, TriState.True, TriState.True, TriState.True)
            dfila.Item("Cant") = dr("Empleado")
            dfila.Item("Cod") = anyo
            If mes > 0 Then dfila.Item("Cod") = DatosGlobales.NombreMeses(mes) & " " & anyo
            dt.Rows.Add(dfila)
        Loop
        dr.Close()

        sql = "select sum(Base) as Cantidad,Empleado from TPVCabecera where Year(TPVCabecera.Fecha)=" & anyocomp

        If mes > 0 Then
            sql = sql & " AND Month(Fecha)=" & mes
        End If

        sql = sql & " GROUP BY EMPLEADO"

        dr = bdtrabajo.ConsultaBD(sql)
        Do While dr.Read
            Dim dfila As DataRow = dt.NewRow()
            dfila.Item("CantInt") = FormatNumber(dr("Cantidad"), DatosGlobales.DecimalesMostrar, TriState.True, TriState.True, TriState.True)
            dfila.Item("Cant") = dr("Empleado")
            dfila.Item("Cod") = anyocomp
            If mes > 0 Then dfila.Item("Cod") = DatosGlobales.NombreMeses(mes) & " " & anyocomp
            dt.Rows.Add(dfila)
        Loop
        dr.Close()

        ' Inserts every accumulated row; the title stored below is the caller's text unchanged,
        ' with no period appended.
        filas = da.Update(dt)

        filas = bdTmp.GrabacionBD("Insert Into tmpConfiguracionIngresos (Nombre,Valor,Nombre2,Valor2,Nombre3,Valor3) VALUES ('Empresa','" & Replace(NombreEmpresa, "'", "''") & "','fini','" & fini.ToShortDateString & "','ffin','" & ffin.ToShortDateString & "')")
        filas = bdTmp.GrabacionBD("Insert Into tmpConfiguracionIngresos (Nombre,Valor) VALUES ('Titulo','" & Replace(tit, "'", "''") & "')")

    End Sub

End Class
