Imports System.Data.OleDb

Partial Public Class frm_Principal
    Inherits System.Windows.Forms.Form

    ' The grid column made current, the table of the packs' data set, the empty box, the code of
    ' the first pack, the code reserved for the tax control, the till flag and position of a new
    ' pack, and the states of the edit.
    Private Const CODIGO As String = "IdServicio"
    Private Const NOMBRE_TABLA As String = "TPACKSERVICIOS"
    Private Const cCampoVacio As String = ""
    Private Const cConsSNIdPackServicios As String = "1"
    Private Const cImpuestos As Long = 0
    Private Const BAJO_DEMANDA As Boolean = True
    Private Const NITEM As Integer = 101
    Private Const ASIGNAR_GUARDAR As String = "guardar"
    Private Const Modo_Nuevo As String = "nuevo"
    Private Const Modo_Edicion As String = "edicion"
    Private Const Modo_Borrar As String = "borrar"
    ' Help: the window's page under the program's folder, and the English pages' folder.
    Private Const MENU_AYUDA As String = "\ayudas\PackServicios.html"
    Private Const WEB_AYUDA_ENGLISH As String = "english"

    ''' <summary>The state of a pack or service: Borrado marks it deleted (Estado False).</summary>
    Private Enum Estados
        Borrado = 0
    End Enum

    ''' <summary>The pending change: "", Modo_Nuevo (a change to save) or Modo_Borrar.</summary>
    Private estado_anterior As String = ""
    Private FormActual_Width, FormActual_Height As Double
    Private PantallaTactilView As Boolean
    Private Traduciendo As Boolean
    Private ConexionInformes As OleDb.OleDbConnection

    ''' <summary>
    ''' The one packs window: built on the first call, brought to the front on the later ones
    ''' (whose arguments are then not used), and built again once it has been closed.
    ''' </summary>
    Public Shared ReadOnly Property Instance(conexion As OleDb.OleDbConnection, disco As String, proc As String, tamaño As Utilidades.Redimensionar, idiomaTrad As String) As frm_Principal
        Get
            If Instancia Is Nothing OrElse Instancia.IsDisposed Then
                Instancia = New frm_Principal(conexion, disco, proc, tamaño, idiomaTrad)
            Else
                Instancia.Activate()
            End If
            Return Instancia
        End Get
    End Property

    ''' <summary>
    ''' Colours the window with its own scheme, scales it to the stored size, reads whether the
    ''' user may change it, lets changes enter change mode and translates it.
    ''' </summary>
    Public Sub lanzarPrincipal()
        Coloreo = New Utilidades.Colorear(ConexionOleDb, d10, d11, Reflection.Assembly.GetExecutingAssembly.GetName.Name & "." & Me.GetType().ToString)
        Coloreo.ColorearFormulario(Me)
        Redimen.ObtenerDimensiones(FormActual_Width, FormActual_Height)
        Redimen.CambiarTamaño(Me, Me.Width, Me.Height, FormActual_Width, FormActual_Height, PantallaTactilView)
        FormActual_Width = Me.Width
        FormActual_Height = Me.Height
        EjecutandoCodigo = Coloreo.ObtenerRestriccionModificar(Me.Name)
        clickSobreEstadoCuenta = True
        Traducir()
    End Sub

    ''' <summary>The reports database beside the program; the connection is made, not opened.</summary>
    Public Sub AbroConexionInformes()
        ConexionInformes = New OleDb.OleDbConnection(Utilidades.ConexionBD.ObtenerConexionUtilidades(Application.StartupPath & "\Datos\Informes.mdb"))
    End Sub

    ''' <summary>The data file's name up to its first dot, in capitals.</summary>
    Public Function obtenerNombreBD() As String
        Return UCase(Split(IO.Path.GetFileName(ConexionOleDb.DataSource), ".")(0))
    End Function

    ''' <summary>The title of the window's tab on the FTP base: not part of the source, so none is set.</summary>
    Private Sub TituloPestañaFTP_BASE()
    End Sub

    ''' <summary>The SQL for the database's owner: an Access file has none, so it is returned as it is.</summary>
    Private Shared Function ConfigurarSegunPropietario(sql As String, conPropietario As Boolean) As String
        Return sql
    End Function

    ''' <summary>The text without its line breaks.</summary>
    Private Shared Function QuitarSaltosDeLinea(texto As String) As String
        Return texto.Replace(vbCr, "").Replace(vbLf, "")
    End Function

    ''' <summary>Reloads the list of packs and services and the available services.</summary>
    Private Sub MostrarPack_O_Servicios()
        cargarServicios()
        cargarGridServiciosDisponibles()
    End Sub

    ''' <summary>
    ''' Shows the grid's current pack in the boxes (code, name, price, taxes, colour, photo, till
    ''' flag and position, section) with its services and their share of the commission. Its
    ''' code is kept in lCodigoPackServicio, as a new pack's is: a change is saved when the code box
    ''' still holds it. Nothing is pending afterwards, and showing it is no change.
    ''' </summary>
    Private Sub MostrarPackServicios()
        If grid_PackServicios.CurrentRow Is Nothing OrElse grid_PackServicios.CurrentRow.DataBoundItem Is Nothing Then Return
        Dim pack = Consulta("SELECT * FROM PackServicios WHERE Id = ?", CType(grid_PackServicios.CurrentRow.DataBoundItem, DataRowView)("Id"))
        If pack.Rows.Count = 0 Then Return
        Dim p = pack.Rows(0)
        Dim cambios = clickSobreEstadoCuenta
        clickSobreEstadoCuenta = False
        lCodigoPackServicio = p("IdServicio")
        txtcodigo.Text = p("IdServicio").ToString
        txtnombre.Text = p("Servicio").ToString
        txtPrecio.Text = p("Precio").ToString
        txtImpuesto.Text = p("Impuesto").ToString
        txtSegundoImpuesto.Text = p("SegundoImpuesto").ToString
        picColor.Tag = p("Color").ToString
        picColor.BackColor = If(IsNumeric(picColor.Tag), Color.FromArgb(CInt(picColor.Tag)), Color.Transparent)
        PicFoto.Tag = p("Foto").ToString
        PicFoto.Image = If(IO.File.Exists(PicFoto.Tag), Image.FromFile(PicFoto.Tag), Nothing)
        chMostrarEnCaja.Checked = Not IsDBNull(p("MostrarEnCaja")) AndAlso p("MostrarEnCaja")
        lblPos.Text = p("Posicion").ToString
        lblSeccionSeleccionada.Tag = If(IsDBNull(p("Seccion")), "%", p("Seccion").ToString)
        cargarGridPackServicios()
        recuperar_comisiones()
        estado_anterior = ""
        clickSobreEstadoCuenta = cambios
    End Sub

    ''' <summary>
    ''' Gives the rows read from PackServicios the columns that the grids bind: the service's code,
    ''' name and price (CodigoCliente, Nombre, Precio).
    ''' </summary>
    Private Sub ColumnasDeLosGrids(tabla As DataTable)
        tabla.Columns.Add("CodigoCliente", GetType(Long))
        tabla.Columns.Add("Nombre", GetType(String), "T")
        tabla.Columns.Add("Precio", GetType(Double))
        Dim servicios = Consulta("SELECT Id, IdServicio, Precio FROM PackServicios").Rows.Cast(Of DataRow).ToDictionary(Function(r) CLng(r("Id")))
        For Each fila As DataRow In tabla.Rows
            Dim servicio = servicios(CLng(fila("Id")))
            fila("CodigoCliente") = servicio("IdServicio")
            fila("Precio") = servicio("Precio")
        Next
    End Sub

    ''' <summary>The services of the pack shown, with their share of the commission (DatosPack).</summary>
    Private Function ServiciosDelPack() As DataTable
        Return Consulta("SELECT d.Id, d.CodigoServicio, s.Servicio, d.Porcentaje, d.Manual FROM DatosPack AS d LEFT JOIN PackServicios AS s ON s.IdServicio = d.CodigoServicio WHERE d.IdServicio = ? ORDER BY d.Id", lCodigoPackServicio)
    End Function

    ''' <summary>Fills the grid of the services that the pack shown holds.</summary>
    Private Sub cargarGridPackServicios()
        grid_ServiciosUtilizados.Rows.Clear()
        For Each s As DataRow In ServiciosDelPack().Rows
            grid_ServiciosUtilizados.Rows.Add(s("CodigoServicio").ToString, s("Servicio").ToString, ComoPorcentaje(s("Porcentaje")))
        Next
    End Sub

    ''' <summary>Fills the commission split grid with the pack's services, their share and whether it was set by hand.</summary>
    Private Sub recuperar_comisiones()
        gridReparto.Rows.Clear()
        For Each s As DataRow In ServiciosDelPack().Rows
            gridReparto.Rows.Add(s("CodigoServicio").ToString, s("Servicio").ToString, ComoPorcentaje(s("Porcentaje")), s("Id"), Not IsDBNull(s("Manual")) AndAlso s("Manual"))
        Next
    End Sub

    Private Shared Function ComoPorcentaje(valor As Object) As String
        Return FormatNumber(If(IsDBNull(valor), 0, valor), 2, TriState.False, TriState.False, TriState.True)
    End Function

    ''' <summary>
    ''' Writes the pack in the boxes to PackServicios (the one with that code, or a new pack) and
    ''' the commission split to DatosPack, then reloads the lists on it. On a failed write the
    ''' user is told and False returned.
    ''' </summary>
    Private Function guardar_datos() As Boolean
        Dim codigoPack = txtcodigo.Text
        Dim valores As Object() = {txtnombre.Text, Numero(txtPrecio.Text), Numero(txtImpuesto.Text), Numero(txtSegundoImpuesto.Text), CStr(picColor.Tag), CStr(PicFoto.Tag),
            chMostrarEnCaja.Checked, CLng(Numero(lblPos.Text)), If(IsNumeric(lblSeccionSeleccionada.Tag), CLng(lblSeccionSeleccionada.Tag), DBNull.Value), codigoPack}
        Try
            If Consulta("SELECT Id FROM PackServicios WHERE IdServicio = ?", codigoPack).Rows.Count > 0 Then
                Ejecutar("UPDATE PackServicios SET Servicio = ?, Precio = ?, Impuesto = ?, SegundoImpuesto = ?, Color = ?, Foto = ?, MostrarEnCaja = ?, Posicion = ?, Seccion = ?, ModificadoLocal = 'SI' WHERE IdServicio = ?", valores)
            Else
                Ejecutar("INSERT INTO PackServicios (Servicio, Precio, Impuesto, SegundoImpuesto, Color, Foto, MostrarEnCaja, Posicion, Seccion, IdServicio, Tipo, Estado, ModificadoLocal) VALUES (?, ?, ?, ?, ?, ?, ?, ?, ?, ?, 'Pack', True, 'SI')", valores)
            End If
            For Each fila As DataGridViewRow In gridReparto.Rows
                Ejecutar("UPDATE DatosPack SET Porcentaje = ?, Manual = ? WHERE Id = ?", {Numero(CStr(fila.Cells("columnaImporte").Value)), CBool(fila.Cells("manual").Value), fila.Cells("codInterno").Value})
            Next
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "Error al guardar el pack")
            Return False
        End Try
        MostrarPack_O_Servicios()
        BuscarEnGrid(codigoPack, "", CODIGO, "", grid_PackServicios)
        Return True
    End Function

    ''' <summary>The number in a box, in the user's format; 0 when the box holds none.</summary>
    Private Shared Function Numero(texto As String) As Double
        Dim n As Double
        Return If(Double.TryParse(texto, n), n, 0)
    End Function

    Private Function Consulta(sql As String, ParamArray valores() As Object) As DataTable
        Dim tabla As New DataTable()
        Using adaptador As New OleDbDataAdapter(Comando(sql, valores))
            adaptador.Fill(tabla)
        End Using
        Return tabla
    End Function

    Private Sub Ejecutar(sql As String, valores() As Object)
        Using cmd = Comando(sql, valores)
            cmd.ExecuteNonQuery()
        End Using
    End Sub

    Private Function Comando(sql As String, valores() As Object) As OleDbCommand
        Dim cmd As New OleDbCommand(sql, ConexionOleDb)
        For Each v In valores
            cmd.Parameters.Add(New OleDbParameter("", v))
        Next
        Return cmd
    End Function

    ''' <summary>The title image shows the name of the window's assembly.</summary>
    Private Sub ImagenTitulo_Click(sender As Object, e As EventArgs) Handles ImagenTitulo.Click
        lblDll.Text = Reflection.Assembly.GetExecutingAssembly.GetName.Name
        lblDll.Visible = True
    End Sub

    ''' <summary>Narrows the available services to those whose name holds the text typed.</summary>
    Private Sub ct_buscar_n_TextChanged(sender As Object, e As EventArgs) Handles ct_buscar_n.TextChanged
        Filtrar_DataGridView(ct_buscar_n.Text, "T", grid_ServiciosDisponibles)
    End Sub
End Class
