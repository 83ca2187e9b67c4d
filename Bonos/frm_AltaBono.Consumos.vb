' Handles the consumption side of the bono form: it lists a selected bono's consumptions, deletes
' one on request and records an incident, and checks the license once the form is shown. The bono
' grid's current row drives the consumption load and the delete. A delete that changes rows logs
' an incident tagged with the employee code found from the login credentials, then reloads the
' bonos.
Imports Utilidades
Imports Utilidades.Utilidades1
Imports Utilidades.ConexionBD
Imports BonoReferences
Partial Public Class frm_AltaBono
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Holds one bono's code, name, photo, colour code and appointment flag; values are set only in
    ''' the constructor and exposed through read-only properties.
    ''' </summary>
    Private Class BonoInfo

        Private _codigo As String
        Private _nombre As String
        Private _foto As String
        Private _codigoColor As String
        Private _requiereCita As String

        Public Sub New(ByVal codigo As String, ByVal nombre As String, ByVal foto As String, ByVal codigoColor As String, ByVal requiereCita As String)
            _codigo = codigo
            _nombre = nombre
            _foto = foto
            _codigoColor = codigoColor
            _requiereCita = requiereCita
        End Sub

        Public ReadOnly Property Codigo() As String
            Get
                Return _codigo
            End Get
        End Property

        Public ReadOnly Property Nombre() As String
            Get
                Return _nombre
            End Get
        End Property

        Public ReadOnly Property Foto() As String
            Get
                Return _foto
            End Get
        End Property

        Public ReadOnly Property CodigoColor() As String
            Get
                Return _codigoColor
            End Get
        End Property

        Public ReadOnly Property RequiereCita() As String
            Get
                Return _requiereCita
            End Get
        End Property

    End Class

    ''' <summary>
    ''' Returns an empty list when the first query has no row. If that row's codLectura is positive,
    ''' it is the only id returned; otherwise its codGaBono runs a second query and every codLectura
    ''' row is returned. For example, codLectura 7 gives {7}, while codLectura 0 with codGaBono 3
    ''' gives all ids found for 3.
    ''' </summary>
    Private Function LoadBonusIds(ByVal codGasto As Object) As List(Of Long)

        Dim rsCNEnt As Long
        Dim clientes As New List(Of Long)
        Dim rs As OleDb.OleDbDataReader = _database.ConsultaBD(sqlBONO_ESPECIFICO_CLIENTE_CODGASTO & CLng(codGasto))

        If rs.Read Then
            ' AndAlso keeps the comparison from running on a DBNull value.
            If IsDBNull(rs.Item("codLectura")) = False AndAlso rs.Item("codLectura") > 0 Then
                clientes.Add(rs.Item("codLectura"))
            Else
                rsCNEnt = rs.Item("codGaBono")
                ' The first reader is closed and replaced here without being read further, since
                ' only its first row matters.
                rs.Close()
                rs = _database.ConsultaBD(sqlBONO_HIJAS_TITULAR & rsCNEnt)
                While rs.Read
                    clientes.Add(rs.Item("codLectura"))
                End While
            End If
        End If
        ' Closes whichever reader is current, the first or the replacement.
        rs.Close()
        Return clientes

    End Function

    Private Sub OnPanelSeccionesLoad(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles panelSecciones.Load

    End Sub

    Private Sub LoadConsumos()
        ' Needs gridBonos to have a current cell; its row's numBonoAsignado selects the
        ' consumptions.
        Dim strConsulta As String = sqlGRID_CONSUMOS_BONO & CLng(gridBonos.Rows(gridBonos.CurrentCell.RowIndex).Cells("numBonoAsignado").Value)

        Dim ds As New DataSet
        Dim da As New OleDb.OleDbDataAdapter(strConsulta, conDatosFich)
        ds.Reset()
        da.Fill(ds, "GridConsumos")

        gridConsumos.DataSource = ds.Tables("GridConsumos")

        ' Writes the loaded row count back to the bono row, so three consumptions show numConsumos
        ' as 3.
        gridBonos.Rows(gridBonos.CurrentCell.RowIndex).Cells("numConsumos").Value = ds.Tables("GridConsumos").Rows.Count

    End Sub

    Private Sub ShowExpiredNotice(ByVal sender As Object, ByVal e As EventArgs) Handles Me.Shown
        If CheckLicense() Then

            Dim frm As Avisos.frmModCaducado = New Avisos.frmModCaducado(conDatosFich, usuario, Contraseña, numModulo, direccion_fich)
            Dim frm_resultado As DialogResult = frm.ShowDialog
            ' The form closes after the dialog whatever result it returns.
            Me.Close()

        End If

    End Sub

    ''' <summary>
    ''' True only for the TIPO_LICENCIA_TEMPORAL_RAPIDA type when ComprobarFechas reports it; every
    ''' other license type gives False.
    ''' </summary>
    Private Function CheckLicense() As Boolean

        Dim util As New Utilidades1(Me._database, usuario, Contraseña, direccion_obj, Application.StartupPath)

        Dim tipoLicencia As String = util.ObtenerTipoLic
        Dim caducada As Boolean = False

        If tipoLicencia = TIPO_LICENCIA_TEMPORAL_RAPIDA Then
            caducada = util.ComprobarFechas(tipoLicencia)
        End If

        Return caducada

    End Function

    Private Sub OnImagenTituloClick(ByVal sender As Object, ByVal e As EventArgs) Handles ImagenTitulo.Click

    End Sub

    Private Sub HandleConsumoCellClick(ByVal sender As Object, ByVal e As DataGridViewCellEventArgs) Handles gridConsumos.CellClick
        ' Skips the header row, whose index is -1, so only real consumption rows react.
        If e.RowIndex >= LONG_NUM_CERO Then
            If e.ColumnIndex = gridConsumos.Columns.Item("eliminar").Index Then
                Dim resu As MsgBoxResult = MsgBox(MSG_LIQ_CERO, MsgBoxStyle.YesNo, MSG_ELIMINAR)
                If resu = MsgBoxResult.Yes Then
                    EliminarConsumo(gridBonos.Rows(gridBonos.CurrentCell.RowIndex).Cells("numBonoAsignado").Value, gridConsumos.Rows(e.RowIndex).Cells("indice").Value)
                End If

            End If
        End If
    End Sub

    Public Sub EliminarConsumo(ByVal numBono As Long, ByVal indice As Long)
        ' The delete targets one consumption, picked by both bono number and index.
        Dim sql As String = sqlDELETE_BONO & numBono & sqlDELETE_BONO_2 & indice
        Dim res As Long = Me._database.GrabacionBD(sql)
        ' The incident and reload happen only when the delete reports changed rows.
        If res > LONG_NUM_CERO Then
            Me._database.GenerarIncidencia(INCIDENCIA_BONO, MSG_GENERA_INCIDENCIA_ELIM_CONS & numBono, "", "", LONG_NUM_UNO, obtenerCodEmpleado, sqlOBTENER_NUM_LIQ_BONO_ASIG & gridBonos.Rows(gridBonos.CurrentCell.RowIndex).Cells("numBono").Value)
            ReloadBonos()
        End If

    End Sub

    Public Function obtenerCodEmpleado() As Long
        ' LONG_NUM_64 is the fallback when no row or a null codEmp comes back.
        Dim emp As Integer = LONG_NUM_64
        ' Single quotes in the user and password are doubled before they are joined into the SQL
        ' text.
        Dim sql As String = sqlOBTENER_CODEMP_USU & Replace(usuario, "'", "''") & Replace(Contraseña, "'", "''") & "'"
        Dim rs As OleDb.OleDbDataReader = Me._database.ConsultaBD(sql)
        If rs.Read Then
            emp = IIf(IsDBNull(rs.Item("codEmp")), LONG_NUM_64, rs.Item("codEmp"))
        End If
        rs.Close()
        obtenerCodEmpleado = emp
    End Function

End Class
