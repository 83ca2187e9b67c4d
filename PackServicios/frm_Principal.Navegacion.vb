' Manages the pack-of-services screen of the main form. RellenarGridPackServicios reads every pack
' row into dsDatos and copies each row into two grids. The first/previous/next/last buttons and
' cell clicks move the current cell of grid_PackServicios and then call MostrarPackServicios.
' cmdNuevo switches the form into insertion mode (bInsertando, sModoDatos), clears the fields and
' then proposes a new code. That code comes from BuscarUltimoCodigoPackServicio, which stores
' MAX(ID)+1 in lCodigoPackServicio for the later BuscarIdPackServicio lookups. The help and flag
' buttons open the help pages and the regional settings form.
Imports System.Data.OleDb
Imports Utilidades

Partial Public Class frm_Principal
    Inherits System.Windows.Forms.Form

    Dim myConexion As ConexionBD ' Conexión con la BD
    Dim dsDatos As DataSet
    ''' <summary>
    ''' Set to True only by cmdNuevo, marking that the form is entering a new pack rather than
    ''' editing one.
    ''' </summary>
    Dim bInsertando As Boolean
    ''' <summary>
    ''' Holds MAX(ID)+1 from the pack table, or 0 when the table is empty; BuscarIdPackServicio
    ''' appends it to its lookup.
    ''' </summary>
    Dim lCodigoPackServicio As Long
    ''' <summary>
    ''' Set to ASIGNAR_GUARDAR when a new pack is started, before ModoCambios runs.
    ''' </summary>
    Dim sModoDatos As String
    Dim cnxOledb As OleDbConnection
    Dim r As Redimensionar
    Dim objColores As Colorear
    Dim sServidor As String
    Dim sRutaTrabajo As String ' Ruta de trabajo
    Dim sFicheroBD As String ' Fichero de BD
    Dim sIdioma As String

    ''' <summary>
    ''' Fills both detail grids from TPACKSERVICIOS ordered by IDPACKSERVICIO, then sets which
    ''' columns from index 2 onward are shown.
    ''' </summary>
    Private Sub RellenarGridPackServicios()
        Dim sSql As String
        Dim da As OleDbDataAdapter
        Dim r As DataRow
        Dim i As Integer

        sSql = ConfigurarSegunPropietario("SELECT IDPACKSERVICIO," &
                                          "TPACKSERVICIOS.DESCRIPCION AS DSC_PACK," &
                                          "TPACKSERVICIOS.PRECIO AS PRECIO_PACK," &
                                          "TPACKSERVICIOS.IMPUESTO AS IMPUESTO_PACK," &
                                          "TPACKSERVICIOS.IVA2 AS SEGUNDO_IMPUESTO_PACK," &
                                          "TPACKSERVICIOS.ACTIVO AS ACTIVO_PACK," &
                                          "ID AS ID_PACK FROM TPACKSERVICIOS" &
                                          " ORDER BY TPACKSERVICIOS.IDPACKSERVICIO", False)
        da = New OleDbDataAdapter(sSql, ConexionOleDb)

        ' Reset drops earlier tables and schema, so the Fill rebuilds NOMBRE_TABLA instead of
        ' merging into rows from a previous load.
        dsDatos.Reset()
        da.Fill(dsDatos, NOMBRE_TABLA)

        ' Both grids are emptied before the loop so that repeated calls don't pile up duplicate
        ' rows.
        grid_ServiciosUtilizados.Rows.Clear()
        gridReparto.Rows.Clear()

        For i = 0 To dsDatos.Tables(NOMBRE_TABLA).Rows.Count - 1

            r = dsDatos.Tables(NOMBRE_TABLA).Rows(i)

            grid_ServiciosUtilizados.Rows.Add(New String() {
                    r("IDPACKSERVICIO").ToString(),
                    r("DSC_PACK").ToString(),
                    r("PRECIO_PACK").ToString(),
                    r("IMPUESTO_PACK").ToString(),
                    r("SEGUNDO_IMPUESTO_PACK").ToString()})

            ' The last cell gets a Boolean rather than text: an ACTIVO value of 1 becomes True and
            ' 0 becomes False.
            gridReparto.Rows.Add(New Object() {
                                   r("IDPACKSERVICIO").ToString(),
                                   r("DSC_PACK").ToString(),
                                   r("PRECIO_PACK").ToString(),
                                   r("IMPUESTO_PACK").ToString(),
                                   r("SEGUNDO_IMPUESTO_PACK").ToString(),
                                   (r("ACTIVO_PACK") <> 0)})

        Next

        ' Columns 0 and 1 keep whatever visibility they had. Every later column is hidden unless
        ' its Name is "estado" or its HeaderText is "id", both compared in lower case.
        For i = 2 To grid_ServiciosUtilizados.Columns.Count - 1
            grid_ServiciosUtilizados.Columns(i).Visible = False

            If (LCase(grid_ServiciosUtilizados.Columns(i).Name) = "estado") = True Or (LCase(grid_ServiciosUtilizados.Columns(i).HeaderText) = "id") = True Then

                grid_ServiciosUtilizados.Columns(i).Visible = True

            End If


        Next


        ' Same rule as above, but every test here uses the column Name and accepts four names.
        For i = 2 To gridReparto.Columns.Count - 1

            gridReparto.Columns(i).Visible = False

            If (LCase(gridReparto.Columns(i).Name) = "estado") = True Or
                (LCase(gridReparto.Columns(i).Name) = "etiqueta") = True Or
                (LCase(gridReparto.Columns(i).Name) = "metodo") = True Or
                (LCase(gridReparto.Columns(i).Name) = "id") = True Then

                gridReparto.Columns(i).Visible = True

            End If

        Next

    End Sub

    ''' <summary>
    ''' One handler serves both help buttons; the English help folder is chosen only when d1p equals
    ''' "en".
    ''' </summary>
    Private Sub SubMenuAyudaClick(sender As Object, e As EventArgs) Handles cmd_Ayuda.Click, cmdAyudaHtml.Click
        Dim sCarpetaWebAyuda As String = ""

        ' Al pulsar el botón de ayuda pasamos el control a la ayuda
        ' Si el Idioma no es español tendremos que pasar la ruta a la ayuda en inglés.
        If d1p = "en" Then

            sCarpetaWebAyuda = WEB_AYUDA_ENGLISH

        End If

        Redimen.AbrirAyuda(sCarpetaWebAyuda, Application.StartupPath & MENU_AYUDA)

    End Sub


    Private Sub Bandera_Click(sender As Object, e As EventArgs) Handles Bandera.Click
        ' The regional settings form gets the shared OleDb connection and helper objects; Show is
        ' non-modal, so this form stays usable while it is open.
        Dim fConfRegional As New ConfRegional.frm_Principal(ConexionOleDb, d10, d11, Redimen, d1p)
        fConfRegional.Show()
    End Sub

    ''' <summary>
    ''' Moves to the row after the current one and caps it at the last row. For example, with 5 rows
    ''' and the current index at 4, the candidate 5 fails the test and becomes 4. With no current
    ''' row it goes to row 0.
    ''' </summary>
    Private Sub cmdSiguiente_Click(sender As Object, e As EventArgs) Handles cmdSiguiente.Click
        Dim lCodPack As Long

        If grid_PackServicios.CurrentRow Is Nothing Then
            lCodPack = 0
        Else
            lCodPack = grid_PackServicios.CurrentRow.Index + 1
        End If

        If lCodPack < grid_PackServicios.Rows.Count Then
        Else
            lCodPack = grid_PackServicios.Rows.Count - 1
        End If

        ' This guard is needed because with zero rows the cap above gives -1, which would be an
        ' invalid index.
        If grid_PackServicios.Rows.Count > 0 Then
            grid_PackServicios.ClearSelection()
            grid_PackServicios.CurrentCell = grid_PackServicios.Rows(CInt(lCodPack)).Cells(CODIGO)
            grid_PackServicios.Refresh()
            MostrarPackServicios()
        End If
    End Sub

    Private Sub cmdUltimo_Click(sender As Object, e As EventArgs) Handles cmdUltimo.Click
        If grid_PackServicios.Rows.Count > 0 Then
            grid_PackServicios.ClearSelection()
            grid_PackServicios.CurrentCell = grid_PackServicios.Rows(grid_PackServicios.RowCount - 1).Cells(CODIGO)
            grid_PackServicios.Refresh()
            MostrarPackServicios()
        End If
    End Sub

    ''' <summary>
    ''' Moves one row up and never goes below row 0; with no current row it also goes to row 0.
    ''' </summary>
    Private Sub cmdAnterior_Click(sender As Object, e As EventArgs) Handles cmdAnterior.Click
        Dim lCodPack As Long

        If grid_PackServicios.CurrentRow Is Nothing Then
            lCodPack = 0
        Else
            lCodPack = grid_PackServicios.CurrentRow.Index - 1

            If lCodPack < 0 Then
                lCodPack = 0
            End If
        End If

        If grid_PackServicios.Rows.Count > 0 Then
            grid_PackServicios.ClearSelection()
            grid_PackServicios.CurrentCell = grid_PackServicios.Rows(CInt(lCodPack)).Cells(CODIGO)
            grid_PackServicios.Refresh()
            MostrarPackServicios()
        End If
    End Sub

    Private Sub cmdPrimero_Click(sender As Object, e As EventArgs) Handles cmdPrimero.Click
        If grid_PackServicios.Rows.Count > 0 Then
            grid_PackServicios.ClearSelection()
            grid_PackServicios.CurrentCell = grid_PackServicios.Rows(0).Cells(CODIGO)
            grid_PackServicios.Refresh()
            MostrarPackServicios()
        End If

    End Sub


    ''' <summary>
    ''' A click on the header row arrives with RowIndex -1, and an index past the end is treated the
    ''' same way; both fall back to row 0.
    ''' </summary>
    Private Sub grid_PackServicios_CellClick(sender As Object, e As DataGridViewCellEventArgs) Handles grid_PackServicios.CellClick
        Dim lCodigo As Long

        lCodigo = e.RowIndex

        If lCodigo < 0 Or lCodigo >= grid_PackServicios.Rows.Count Then
            lCodigo = 0
        End If

        ' The empty-grid exit comes after the fallback, so row 0 is only indexed when at least one
        ' row exists.
        If grid_PackServicios.Rows.Count = 0 Then
            Exit Sub
        End If

        ' Tenemos que indicar el foto donde está posicionado y mostrarlo
        grid_PackServicios.ClearSelection()
        grid_PackServicios.CurrentCell = grid_PackServicios.Rows(CInt(lCodigo)).Cells(CODIGO)
        grid_PackServicios.Refresh()
        MostrarPackServicios()


    End Sub

    Private Sub cmdNuevo_Click(sender As Object, e As EventArgs) Handles cmdNuevo.Click
        bInsertando = True
        lblMensajeEliminar.Visible = False

        ' Clearing has to come before the code lookup, because LimpiarPackServicios overwrites
        ' txtcodigo with cCampoVacio.
        LimpiarPackServicios()
        BuscarUltimoCodigoPackServicio()

        txtnombre.Focus()
        sModoDatos = ASIGNAR_GUARDAR

        ModoCambios()
    End Sub
    ''' <summary>
    ''' Runs two MAX+1 queries: the one on ID goes to lCodigoPackServicio and the one on
    ''' IDPACKSERVICIO goes to txtcodigo. It then keeps moving the proposed code while
    ''' BuscarIdPackServicio reports a match.
    ''' </summary>
    Private Sub BuscarUltimoCodigoPackServicio()
        Dim sSql As String = ConfigurarSegunPropietario("SELECT MAX(ID) + 1 AS CODIGO FROM TPACKSERVICIOS", False)
        Dim dtReader As DataTableReader
        Dim lCodigoCopia As Long

        dtReader = ConexionBD_Principal.ConsultaBD_DataTableReader(sSql)

        With dtReader

            If .Read() Then
                ' MAX over an empty table returns DBNull, which maps to 0 here.
                lCodigoPackServicio = CLng(IIf(IsDBNull(!Codigo), 0, !Codigo))
            Else
                lCodigoPackServicio = 0
            End If

        End With
        sSql = ConfigurarSegunPropietario("SELECT MAX(IDPACKSERVICIO) + 1 AS CODIGO FROM TPACKSERVICIOS", False)

        dtReader = ConexionBD_Principal.ConsultaBD_DataTableReader(sSql)

        With dtReader

            If .Read() Then
                If IsNumeric(!Codigo) = False Then
                    txtcodigo.Text = ""
                Else
                    ' Adding 0 forces a numeric result before it is shown. For example, a stored
                    ' maximum of 7 reaches here as 8 and is shown as "8".
                    txtcodigo.Text = !Codigo + 0
                End If

            Else
                txtcodigo.Text = cConsSNIdPackServicios
            End If

        End With

        ' A non-numeric or missing maximum leaves the box blank, so cConsSNIdPackServicios is used
        ' as the starting code.
        If txtcodigo.Text = "" Then
            txtcodigo.Text = cConsSNIdPackServicios
        End If

        ' When the lookup returns a positive value, txtcodigo takes that returned value. It is
        ' then increased by 1 repeatedly until a lookup on it returns 0.
        lCodigoCopia = BuscarIdPackServicio(txtcodigo.Text)

        If lCodigoCopia > 0 Then
            txtcodigo.Text = lCodigoCopia

            If BuscarIdPackServicio(txtcodigo.Text) > 0 Then
                lCodigoCopia = lCodigoCopia + 1
                txtcodigo.Text = lCodigoCopia

                Do While BuscarIdPackServicio(txtcodigo.Text) > 0
                    lCodigoCopia = lCodigoCopia + 1
                    txtcodigo.Text = lCodigoCopia
                Loop
            End If
        End If

    End Sub

    ''' <summary>
    ''' Escapes single quotes in sCodigo by doubling them. Returns the value read from the first
    ''' result row as a Long, or 0 when the query gives no rows.
    ''' </summary>
    Private Function BuscarIdPackServicio(sCodigo As String) As Long
        Dim dtReader As DataTableReader
        Dim lId As Long

        dtReader = ConexionBD_Principal.ConsultaBD_DataTableReader("" & Replace(sCodigo, "'", "''") & "" & lCodigoPackServicio & "")

        lId = 0

        If dtReader.Read() Then
            lId = CLng(dtReader(""))
        End If

        ' The reader is closed before returning, since this lookup can run many times in the loop
        ' of BuscarUltimoCodigoPackServicio.
        dtReader.Close()

        Return lId
    End Function

    ''' <summary>
    ''' Resets every entry field to cCampoVacio, the colour box to transparent with an empty Tag,
    ''' the checkbox to BAJO_DEMANDA and the position label to NITEM, and empties both detail grids.
    ''' </summary>
    Private Sub LimpiarPackServicios()

        ' Lets pending window messages finish before the fields are cleared.
        System.Windows.Forms.Application.DoEvents()

        txtnombre.Text = ""
        txtcodigo.Text = cCampoVacio
        txtPrecio.Text = cCampoVacio
        txtImpuesto.Text = cCampoVacio
        txtSegundoImpuesto.Text = cCampoVacio

        picColor.BackColor = Color.Transparent
        picColor.Tag = ""

        chMostrarEnCaja.Checked = BAJO_DEMANDA
        lblPos.Text = NITEM

        grid_ServiciosUtilizados.Rows.Clear()
        gridReparto.Rows.Clear()

    End Sub

    ''' <summary>
    ''' One handler serves all six text boxes. Because sender is typed as Object, setting BackColor
    ''' relies on late binding.
    ''' </summary>
    Private Sub txtnombre_GotFocus(sender As Object, e As EventArgs) Handles txtnombre.GotFocus, txtcodigo.GotFocus, txtPrecio.GotFocus, txtImpuesto.GotFocus, txtSegundoImpuesto.GotFocus, txtPCent.GotFocus
        sender.BackColor = Coloreo.ObtenerColor_Foco()
    End Sub

End Class
