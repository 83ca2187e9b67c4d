Namespace Mascotas
Partial Class frm_Principal
    Inherits System.Windows.Forms.Form

    ''' <summary>The customer whose pets the window shows.</summary>
    Private _codCliente As Long

    ' _pendingAction holds what cmdAceptar completes: "" saves the pet shown, NUEVO saves a new pet,
    ' ELIMINAR deletes the pet shown. _currentId is the code of the pet shown (0: none).
    Private Const NUEVO As String = "nuevo"
    Private Const ELIMINAR As String = "eliminar"

    ''' <summary>Opens the pet record of a customer on the pet with codMascota (0: the customer's first pet).</summary>
    Public Sub New(ByVal conexion As OleDb.OleDbConnection, ByVal disco As String, ByVal proc As String, ByVal tamaño As Utilidades.Redimensionar, ByVal idiomaTrad As String, ByVal codCliente As Long, ByVal codMascota As Long)
        MyBase.New()
        InitializeComponent()
        _dbConnection = conexion
        _diskName = disco
        _lastMessage = proc
        _resizer = tamaño
        _language = idiomaTrad
        _codCliente = codCliente
        lanzarPrincipal()
        ApplyTranslation()
        MostrarMascota(codMascota)
    End Sub

    ''' <summary>The helpers that lanzarPrincipal builds on: the connection's wrapper and the database's name.</summary>
    Private Sub LoadConfiguration()
        _connectionHelper = New Utilidades.ConexionBD(_dbConnection)
        _selectedSex = obtenerNombreBD()
    End Sub

    ''' <summary>Asks for an image file and puts its path in the box's Tag (Nothing when none is chosen).</summary>
    Private Sub SelectImage(ByVal caja As PictureBox)
        caja.Tag = Nothing
        Using dialogo As New OpenFileDialog()
            dialogo.InitialDirectory = Application.StartupPath
            dialogo.Filter = "(jpg, png, bmp, gif)|*.jpg;*.jpeg;*.png;*.bmp;*.gif"
            If dialogo.ShowDialog(Me) = DialogResult.OK Then caja.Tag = dialogo.FileName
        End Using
    End Sub

    Private Sub cmdNuevo_Click(ByVal sender As Object, ByVal e As EventArgs) Handles cmdNuevo.Click
        _pendingAction = NUEVO
        lblMensajeEliminar.Visible = False
        MostrarCampos(Nothing)
        DatabaseHelpers.LoadNextCodes(_connectionHelper, _nextId, txtcodigo)
    End Sub

    Private Sub cmdEliminar_Click(ByVal sender As Object, ByVal e As EventArgs) Handles cmdEliminar.Click
        _pendingAction = ELIMINAR
        lblMensajeEliminar.Visible = True
    End Sub

    Private Sub cmdAceptar_Click(ByVal sender As Object, ByVal e As EventArgs) Handles cmdAceptar.Click
        ' A user whom the permissions keep from changing this window's data saves nothing.
        If Not _canModify Then Exit Sub
        If _pendingAction = ELIMINAR Then
            Comando("DELETE FROM Mascotas WHERE Codigo = ?", _currentId).ExecuteNonQuery()
            _currentId = 0
        Else
            If _pendingAction = NUEVO Then
                ' A code that another record holds: its owner is named and nothing is saved.
                Dim ocupado As Long = DatabaseHelpers.FindRecordId(_connectionHelper, txtcodigo.Text, _nextId)
                If ocupado > -1 Then
                    MsgBox(DatabaseHelpers.GetNameById(_connectionHelper, ocupado))
                    Exit Sub
                End If
            End If
            GuardarMascota()
            _currentId = CLng(Val(txtcodigo.Text))
        End If
        cmdCancelar_Click(sender, e)
    End Sub

    Private Sub cmdCancelar_Click(ByVal sender As Object, ByVal e As EventArgs) Handles cmdCancelar.Click
        _pendingAction = ""
        lblMensajeEliminar.Visible = False
        MostrarMascota(_currentId)
    End Sub

    Private Sub cmdHistorico_Click(ByVal sender As Object, ByVal e As EventArgs) Handles cmdHistorico.Click
        DatabaseHelpers.FillRecordGrid(_dbConnection, _codCliente, gridHistorico, "", False)
    End Sub

    Private Sub cmd_Salir_Click(ByVal sender As Object, ByVal e As EventArgs) Handles cmd_Salir.Click
        _instance = Nothing
        Me.Close()
    End Sub

    ''' <summary>The pet's columns in the table Mascotas and the controls that show them.</summary>
    Private Function CamposMascota() As Dictionary(Of String, Control)
        Return New Dictionary(Of String, Control) From {
            {"Nombre", txtnombre}, {"Especie", cbEspecie}, {"Raza", cbRaza}, {"Sexo", cbSexo}, {"FechaNacimiento", dpNacimiento},
            {"FechaAlta", dpFechaAlta}, {"Peso", txtPeso}, {"Alzada", txtAlzada}, {"Color", txtColor}, {"TipoPelo", txtTipoPelo},
            {"Identificacion", txtIdentificacion}, {"Estado", chkEstado}, {"Alergias", txtAlergias}, {"Enfermedades", txtEnfermedades},
            {"Notas", txtNotas}, {"Foto1", picFoto}, {"Foto2", picFoto_2}, {"Foto3", picFoto_3}, {"Foto4", picFoto_4}, {"Foto5", picFoto_5}, {"Foto6", picFoto_6}}
    End Function

    ''' <summary>Shows the customer's pet with that code, or with 0 the customer's first pet; with none, an empty record.</summary>
    Private Sub MostrarMascota(ByVal codigo As Long)
        Using fila = Comando("SELECT TOP 1 * FROM Mascotas WHERE CodCliente = ? AND (Codigo = ? OR ? = 0) ORDER BY Codigo", _codCliente, codigo, codigo).ExecuteReader()
            If fila.Read() Then
                _currentId = CLng(fila("Codigo"))
                MostrarCampos(fila)
            Else
                _currentId = 0
                MostrarCampos(Nothing)
            End If
            txtcodigo.Text = If(_currentId = 0, "", CStr(_currentId))
        End Using
    End Sub

    ''' <summary>Puts a row's values in the controls; with no row, empties them.</summary>
    Private Sub MostrarCampos(ByVal fila As IDataRecord)
        For Each campo In CamposMascota()
            Dim valor As Object = If(fila Is Nothing, DBNull.Value, fila(campo.Key))
            Dim c = campo.Value
            If TypeOf c Is DateTimePicker Then
                CType(c, DateTimePicker).Value = If(IsDBNull(valor), Date.Today, CDate(valor))
            ElseIf TypeOf c Is CheckBox Then
                CType(c, CheckBox).Checked = Not IsDBNull(valor) AndAlso CBool(valor)
            ElseIf TypeOf c Is PictureBox Then
                c.Tag = If(IsDBNull(valor), "", CStr(valor))
                CType(c, PictureBox).Image = Nothing
                If IO.File.Exists(CStr(c.Tag)) Then CType(c, PictureBox).Load(CStr(c.Tag))
            Else
                c.Text = If(IsDBNull(valor), "", CStr(valor))
            End If
        Next
    End Sub

    ''' <summary>Writes the pet under the code in txtcodigo: a new pet is added; a change updates the customer's pet with that code, or adds it when the customer has none.</summary>
    Private Sub GuardarMascota()
        Dim campos = CamposMascota()
        Dim valores As New List(Of Object)
        For Each c In campos.Values
            If TypeOf c Is DateTimePicker Then
                valores.Add(CType(c, DateTimePicker).Value.Date)
            ElseIf TypeOf c Is CheckBox Then
                valores.Add(CType(c, CheckBox).Checked)
            ElseIf TypeOf c Is PictureBox Then
                valores.Add(If(c.Tag Is Nothing, "", c.Tag.ToString()))
            Else
                valores.Add(c.Text)
            End If
        Next
        Dim codigo As Long = CLng(Val(txtcodigo.Text))
        Dim cambio = Comando("UPDATE Mascotas SET " & String.Join(", ", campos.Keys.Select(Function(k) k & " = ?")) & " WHERE Codigo = ? AND CodCliente = ?", valores.Concat(New Object() {codigo, _codCliente}).ToArray())
        If _pendingAction = NUEVO OrElse cambio.ExecuteNonQuery() = 0 Then
            Comando("INSERT INTO Mascotas (Codigo, CodCliente, " & String.Join(", ", campos.Keys) & ") VALUES (?, ?" & String.Concat(Enumerable.Repeat(", ?", campos.Count)) & ")",
                    New Object() {codigo, _codCliente}.Concat(valores).ToArray()).ExecuteNonQuery()
        End If
    End Sub

    Private Function Comando(ByVal sql As String, ByVal ParamArray valores() As Object) As OleDb.OleDbCommand
        Dim cmd As New OleDb.OleDbCommand(sql, _dbConnection)
        For Each v In valores
            cmd.Parameters.Add(New OleDb.OleDbParameter("", v))
        Next
        Return cmd
    End Function
End Class
End Namespace
