Imports System.Data.OleDb

Partial Public Class frm_Principal
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' The captions of the window's controls. Their texts are not part of the source (the window's
    ''' resources hold none), so the designer's captions stay as they are.
    ''' </summary>
    Private Sub PonerTextosCaptions()
    End Sub

    ''' <summary>
    ''' Shows the grid's current service in the boxes: code, name, price, taxes, margin, duration,
    ''' section, colour, till image, till flag and position. Its id goes to _idServicio, which the
    ''' code check and saving use; no action is pending afterwards.
    ''' </summary>
    Sub MostrarServicio()
        If grid_Servicios.CurrentRow Is Nothing OrElse grid_Servicios.CurrentRow.DataBoundItem Is Nothing Then Return
        Dim servicio As DataRowView = grid_Servicios.CurrentRow.DataBoundItem
        Dim cambios = _changeModeEnabled
        _changeModeEnabled = False
        _idServicio = servicio("id_servicio")
        txtcodigo.Text = servicio(NombreCampoCodigo).ToString
        txtnombre.Text = servicio("Nombre").ToString
        txtPrecio.Text = servicio("Precio").ToString
        txtImpuesto.Text = servicio("Impuesto").ToString
        txtSegundoImpuesto.Text = servicio("SegundoImpuesto").ToString
        txtMargen.Text = servicio("Margen").ToString
        txtDuracion.Text = servicio("Duracion").ToString
        lblSeccionSeleccionada.Tag = servicio(Constantes.Servicios_NombreCampoCodigoSeccion).ToString
        lblSeccionSeleccionada.Text = servicio("NombreSeccion").ToString
        picImagen.Tag = servicio(NombreCampoColor).ToString
        picImagen.BackColor = If(IsNumeric(picImagen.Tag), Color.FromArgb(CInt(picImagen.Tag)), Color.Transparent)
        picImagenTPV.Tag = servicio("Imagen").ToString
        picImagenTPV.Image = If(IO.File.Exists(picImagenTPV.Tag), Image.FromFile(picImagenTPV.Tag), Nothing)
        chMostrarEnCaja.Checked = Not IsDBNull(servicio("MostrarEnCaja")) AndAlso servicio("MostrarEnCaja")
        lblPos.Text = servicio("Posicion").ToString
        _currentAction = Nothing
        _changeModeEnabled = cambios
    End Sub

    ''' <summary>
    ''' Writes the service in the boxes to the table servicios: a new service when one is being
    ''' added (no action pending), else the one shown (_idServicio). The grid is reloaded and the
    ''' saved service made current. On a failed write the user is told and False returned.
    ''' </summary>
    Function guardar_datos() As Boolean
        Dim sql As String
        If _currentAction = "" Then
            sql = "INSERT INTO servicios (codigo, nombre, Precio, Impuesto, SegundoImpuesto, Margen, Duracion, Seccion, Color, Imagen, MostrarEnCaja, Posicion, Estado) VALUES (?, ?, ?, ?, ?, ?, ?, ?, ?, ?, ?, ?, True)"
        Else
            sql = "UPDATE servicios SET codigo = ?, nombre = ?, Precio = ?, Impuesto = ?, SegundoImpuesto = ?, Margen = ?, Duracion = ?, Seccion = ?, Color = ?, Imagen = ?, MostrarEnCaja = ?, Posicion = ? WHERE codigo = ?"
        End If
        Dim valores As New List(Of Object) From {
            CLng(Numero(txtcodigo.Text)), txtnombre.Text, Numero(txtPrecio.Text), Numero(txtImpuesto.Text), Numero(txtSegundoImpuesto.Text),
            Numero(txtMargen.Text), CLng(Numero(txtDuracion.Text)), If(IsNumeric(lblSeccionSeleccionada.Tag), CLng(lblSeccionSeleccionada.Tag), DBNull.Value),
            CStr(picImagen.Tag), CStr(picImagenTPV.Tag), chMostrarEnCaja.Checked, CLng(Numero(lblPos.Text))}
        If _currentAction <> "" Then valores.Add(_idServicio)
        Try
            Using cmd As New OleDbCommand(sql, _accessConnection)
                For Each v In valores
                    cmd.Parameters.Add(New OleDbParameter("", v))
                Next
                cmd.ExecuteNonQuery()
            End Using
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "Error de Guardado")
            Return False
        End Try
        cargarGridServicios()
        BuscarEnGrid(txtcodigo.Text, "", NombreCampoCodigo, "", grid_Servicios)
        Return True
    End Function

    ''' <summary>The number in a box, in the user's format; 0 when the box holds none ("sin rango").</summary>
    Private Shared Function Numero(texto As String) As Double
        Dim n As Double
        Return If(Double.TryParse(texto, n), n, 0)
    End Function
End Class
