' Records a voucher sale for the client chosen on the form, writes one or more ticket rows, and
' opens the report that prints them. SaveBonus opens its own OleDb connection and loads the ticket
' table through an adapter whose insert command is built from the select. It reads the voucher and
' client data through separate readers on _dbConnection, then adds new rows that mix those values
' with the form's fields and inserts them in a single Update. The connection closes before
' ShowReport runs, which shows a modal wait form first and the report window after it.
Imports System.Data.OleDb
Imports Utilidades
Imports BonoReferences

Partial Public Class frm_VenderBono
    Inherits System.Windows.Forms.Form

#Region "Funciones Privadas"

    ' Grabar Bono a Nombre del cliente
    Private Sub SaveBonus(ByVal Idvta As Long, ByVal ShowRpt As Boolean)
        Dim TipoBono As String = ""
        Dim NombreBono As String = ""
        Dim Clave As String = ""
        Dim Precio As String = ""
        Dim Validez As String = ""
        Dim ServicioBono As String = ""
        Dim Cliente As String = ""
        Dim AbreviaturaGrupo As String = ""
        Dim AbreviaturaSubGrupo As String = ""
        Dim AbreviaturaServicio As String = ""
        Dim Colaboracion As String = ""
        Dim EntregaBono As String = ""
        Dim Comentario As String = ""

        ' Creamos la Conexion
        Dim MiConexion As New System.Data.OleDb.OleDbConnection(ResourceStrings.ReadString(25229) & Application.StartupPath & ResourceStrings.ReadString(25322))
        ' Open comes before Try, so the Finally block only ever closes a connection that did open.
        MiConexion.Open()
        Try

        ' Nueva conexion y grabar
        Dim DBConn As New ConexionBD(MiConexion)
        Dim NumOrden As Integer = DBConn.GrabacionBD(ResourceStrings.ReadString(29641))
        ' Nueva conexion para escribir el ticket
        Dim dt_Ticket As New DataTable
        Dim da_Ticket As New OleDbDataAdapter(ResourceStrings.ReadString(29686), MiConexion)
        Dim cb_Ticket As New OleDbCommandBuilder(da_Ticket)
        ' Update at the end inserts the added rows through this generated command, with its
        ' parameters bound by column name.
        da_Ticket.InsertCommand = cb_Ticket.GetInsertCommand(True)

        ' Fill gives the table its column schema, so NewRow has every named field. The loaded rows
        ' stay unchanged, so Update sends only the new rows.
        Dim NumFilas As Integer = da_Ticket.Fill(dt_Ticket)

        ' Obtenemos los datos del bono
        Dim MyRs_Servicios_Bono As OleDbDataReader = _dbConnection.ConsultaBD(ResourceStrings.ReadString(29731))
        ' If no row comes back, every voucher field stays "". CStr throws on a DBNull column here,
        ' unlike the client block below.
        If MyRs_Servicios_Bono.Read Then
            TipoBono = CStr(MyRs_Servicios_Bono.Item(ResourceStrings.ReadString(1825)))
            NombreBono = CStr(MyRs_Servicios_Bono.Item(ResourceStrings.ReadString(29861)))
            Clave = CStr(MyRs_Servicios_Bono.Item(ResourceStrings.ReadString(29880)))
            Precio = CStr(MyRs_Servicios_Bono.Item(ResourceStrings.ReadString(29899)))
            Validez = CStr(MyRs_Servicios_Bono.Item(ResourceStrings.ReadString(29904)))
            ServicioBono = CStr(MyRs_Servicios_Bono.Item(ResourceStrings.ReadString(29911)))
        End If
        MyRs_Servicios_Bono.Close()

        ' Obtenemos los datos del Cliente
        MyRs_Servicios_Bono = _dbConnection.ConsultaBD(ResourceStrings.ReadString(29930) & Me.txtCliente.Tag)
        If MyRs_Servicios_Bono.Read Then
            ' The client name is two columns joined by a separator string.
            Cliente = MyRs_Servicios_Bono.Item(ResourceStrings.ReadString(1825)) & ResourceStrings.ReadString(2979) & MyRs_Servicios_Bono.Item(ResourceStrings.ReadString(30112))
            ' Each optional client column becomes "" when it is DBNull.
            AbreviaturaGrupo = IIf(IsDBNull(MyRs_Servicios_Bono.Item(ResourceStrings.ReadString(29861))), "", MyRs_Servicios_Bono.Item(ResourceStrings.ReadString(29861)))
            AbreviaturaSubGrupo = IIf(IsDBNull(MyRs_Servicios_Bono.Item(ResourceStrings.ReadString(29880))), "", MyRs_Servicios_Bono.Item(ResourceStrings.ReadString(29880)))
            AbreviaturaServicio = IIf(IsDBNull(MyRs_Servicios_Bono.Item(ResourceStrings.ReadString(29899))), "", MyRs_Servicios_Bono.Item(ResourceStrings.ReadString(29899)))
            Colaboracion = IIf(IsDBNull(MyRs_Servicios_Bono.Item(ResourceStrings.ReadString(30131))), "", MyRs_Servicios_Bono.Item(ResourceStrings.ReadString(30131)))
            EntregaBono = IIf(IsDBNull(MyRs_Servicios_Bono.Item(ResourceStrings.ReadString(29911))), "", MyRs_Servicios_Bono.Item(ResourceStrings.ReadString(29911)))
        End If
        MyRs_Servicios_Bono.Close()

        ' Rows written are (sessions - 1) \ 3 + 1, one per three sessions begun. With 10 sessions,
        ' 9 \ 3 = 3, so four rows. With 9 sessions, 8 \ 3 = 2, so three rows. An empty or
        ' non-numeric box gives Val = 0, and -1 \ 3 = 0, so one row.
        Dim MaxSesiones As Integer = CInt((Val(Me.txtNumSesiones.Text) - 1) \ 3)
        ' Grabamos
        For i As Integer = 0 To MaxSesiones
            Dim R_Ticket As DataRow = dt_Ticket.NewRow
            ' The first field takes one of two values, depending on whether ServiceType matches a
            ' given string.
            R_Ticket(ResourceStrings.ReadString(30138)) = IIf(ServiceType = ResourceStrings.ReadString(3265), ResourceStrings.ReadString(30153), ResourceStrings.ReadString(30188))
            R_Ticket(ResourceStrings.ReadString(30239)) = TipoBono
            R_Ticket(ResourceStrings.ReadString(30252)) = NombreBono
            R_Ticket(ResourceStrings.ReadString(30265)) = Precio
            R_Ticket(ResourceStrings.ReadString(30278)) = ServicioBono
            R_Ticket(ResourceStrings.ReadString(30291)) = Validez
            R_Ticket(ResourceStrings.ReadString(30304)) = Cliente
            R_Ticket(ResourceStrings.ReadString(30317)) = AbreviaturaGrupo
            R_Ticket(ResourceStrings.ReadString(30330)) = AbreviaturaServicio
            R_Ticket(ResourceStrings.ReadString(30343)) = EntregaBono
            R_Ticket(ResourceStrings.ReadString(30358)) = Colaboracion
            R_Ticket(ResourceStrings.ReadString(30373)) = Me.txtServicio.Text
            R_Ticket(ResourceStrings.ReadString(30388)) = Me.txtNumSesiones.Text
            R_Ticket(ResourceStrings.ReadString(30407)) = Me.dtpFechaDesde.Value
            R_Ticket(ResourceStrings.ReadString(30420)) = Me.dtpFechaHasta.Value
            R_Ticket(ResourceStrings.ReadString(30433)) = Idvta

            ' The discount is subtracted from the price, both read from the Tag of their text
            ' boxes. The result is formatted to _decimalDigits and turned back into a Double, so
            ' 50 minus 5 with two digits gives "45.00" and then 45.
            Dim PrecioNeto As Double = FormatNumber(Me.txtPrecio.Tag - Me.txtDesc.Tag, _decimalDigits, TriState.True, TriState.False, TriState.True)
            R_Ticket(ResourceStrings.ReadString(30452)) = IIf(IsDBNull(PrecioNeto), 0, PrecioNeto)

            Dim Entrega As Double
            ' TryParse follows the current culture. If it fails, Val reads the leading number, so
            ' "20abc" gives 20.
            If Not Double.TryParse(Me.txtEntrega.Text, Entrega) Then Entrega = Val(Me.txtEntrega.Text)
            R_Ticket(ResourceStrings.ReadString(30471)) = Entrega

            ' What is left to pay is the net price minus the amount paid, for example 45 - 20 =
            ' 25.
            Dim Resto As Double = R_Ticket(ResourceStrings.ReadString(30452)) - R_Ticket(ResourceStrings.ReadString(30471))
            R_Ticket(ResourceStrings.ReadString(30490)) = IIf(IsDBNull(Resto), 0, Resto)

            ' An empty change box is set to 0 on the form itself, so later rows and the screen
            ' both show 0.
            If Me.txtCambio.Text = "" Then Me.txtCambio.Text = 0
            R_Ticket(ResourceStrings.ReadString(30509)) = IIf(IsDBNull(Me.txtCambio.Text), 0, Me.txtCambio.Text)

            ' Each row stores its index i. The next field gets i + 3 only while that is no more
            ' than the sessions. With 10 sessions, rows 0 to 3 get 3 to 6. With 2 sessions, the
            ' single row leaves that field unset.
            R_Ticket(ResourceStrings.ReadString(30528)) = i
            If (i + 3) <= Val(Me.txtNumSesiones.Text) Then R_Ticket(ResourceStrings.ReadString(30549)) = i + 3

            R_Ticket(ResourceStrings.ReadString(30570)) = ResourceStrings.ReadString(30585)
            dt_Ticket.Rows.Add(R_Ticket)
        Next

        'Actualizamos los cambios realizados
        Dim RowsAffected2 As Integer = da_Ticket.Update(dt_Ticket)
        Finally
            ' The connection closes even when a read or an insert throws. The exception then
            ' carries on, and no report is shown.
            MiConexion.Close()
        End Try

        ' ShowRpt only chooses which embedded report resource opens.
        If ShowRpt = True Then
            ShowReport(ResourceStrings.ReadString(30618))
        Else
            ShowReport(ResourceStrings.ReadString(30669))
        End If

    End Sub

    ' Abre el report sin ningun modo en especial
    Private Sub ShowReport(ByVal Rpt As String)
        ' The wait form is placed over the button frame and takes its size.
        Dim PosForm As Point = New Point(Me.Left + fr_botones.Left + 10, Me.Top + fr_cabecera.Top + fr_botones.Top + 70)
        Dim TamañoForm As Size = fr_botones.Size
        Dim FormEspera As New Stock.frmEspera(AppSettings.UserId, PosForm, TamañoForm, AppSettings.FormColorizer, AppSettings.FormScaler, AppSettings.idiomaTrad)
        Dim DR As System.Windows.Forms.DialogResult
        ' ShowDialog blocks, so the report window appears only after the wait form closes.
        DR = FormEspera.ShowDialog

        ' Creamos el formulario del grafico
        Dim Frm_Grafico As New frmGrafico
        ' The resource name must be set before Show so the viewer loads that report.
        Frm_Grafico.ReportViewer1.LocalReport.ReportEmbeddedResource = Rpt
        Frm_Grafico.Show()
    End Sub
#End Region

#Region "Funciones Publicas"

    ''' <summary>
    ''' InitializeComponent runs here, so this must be called before the form's controls are used.
    ''' </summary>
    Public Sub lanzarPrincipal()
        InitializeComponent()

        _colorizer.ColorearFormulario(Me)

        ' Cambiar de Tamaño el formulario
        AppSettings.FormScaler.ObtenerDimensiones(_anchoFormulario, _altoFormulario)
        ' Centering follows the resize, so it works from the final size.
        AppSettings.FormScaler.CambiarTamaño(Me, Me.Width, Me.Height, _anchoFormulario, _altoFormulario, True)
        ' After resizing these two fields hold the form's current size.
        Me._anchoFormulario = Me.Width
        Me._altoFormulario = Me.Height
        ' Centrar en la pantalla
        AppSettings.CenterForm(Me)
    End Sub

#End Region

End Class
