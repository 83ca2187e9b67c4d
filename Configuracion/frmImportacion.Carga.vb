#Region "Imports"

Imports System.Data.OleDb

#End Region

Partial Public Class frmImportacion
    Inherits System.Windows.Forms.Form

#Region "Declaraciones Eventos Formulario"

    Private Sub OnExitButtonClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmdSalir.Click

        Me.Close()

    End Sub

    Private Sub OnFormLoad(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load

        Me.ShowSelectedPanel()

        ' Añadimos los campos a la lista de Orígen
        Me.LoadSourceColumns()

    End Sub

    ''' <summary>
    ''' All three panels take Panel5's colour and width and sit at the left edge, so whichever one
    ''' is shown fills the same area. Only the panel matching _batchCode becomes visible. Any other
    ''' value shows none.
    ''' </summary>
    Private Sub ShowSelectedPanel()

        frProductos.BackColor = Panel5.BackColor
        frProductos.Width = Panel5.Width
        frProductos.Left = 0

        frClientes.BackColor = Panel5.BackColor
        frClientes.Left = 0
        ' This copies frProductos.Size, so it has to run after frProductos.Width is set above.
        frClientes.Size = frProductos.Size

        frServicios.BackColor = Panel5.BackColor
        ' frServicios reuses frProductos' location, which depends on frProductos.Left being set
        ' first.
        frServicios.Location = frProductos.Location
        frServicios.Size = frProductos.Size

        Select Case _batchCode
            Case gc_strPRODUCTO

                frProductos.Visible = True
                cmdProd_Nombre.Focus()


            Case gc_strCLIENTE

                frClientes.Visible = True

                cmd_Cliente_Nombre.Focus()


            Case gc_strSERVICIO

                frServicios.Visible = True
                cmdServ_Descripcion.Focus()


        End Select

    End Sub

    ''' <summary>
    ''' Función que rellena la lista Origen con los campos de la primera tabla
    ''' de la base de datos (Access) a importar.
    ''' </summary>
    Private Sub LoadSourceColumns()


        ' The connection string is the provider prefix, then the file path, then the import
        ' settings, in that order.
        Dim strConn As String = gc_strProveedorBBDD & _sourceFilePath & gc_strConfigBBDD_Importar

        Dim cnx As New OleDbConnection(strConn)

        Try
            cnx.Open()

            If cnx.State = ConnectionState.Open Then
                Dim strTablaMedidas As String
                'Obtenemos el nombre de la primera tabla (Origen)
                strTablaMedidas = Me.ReadFirstTableName(_sourceFilePath)

                ' WHERE 0=1 returns no rows, so Fill only loads the column schema. The brackets,
                ' with any "]" doubled, let the table name contain spaces or brackets.
                Dim cmd As New OleDbCommand("SELECT * FROM " & "[" & strTablaMedidas.Replace("]", "]]") & "]" & " WHERE 0=1", cnx)

                Dim dt As New DataTable
                Dim adp As New OleDbDataAdapter(cmd)

                adp.Fill(dt)
                Dim campo As DataColumn

                For Each campo In dt.Columns
                    Me.lbOrigen.Items.Add((campo.ColumnName))
                Next

                dt.Dispose()
                adp.Dispose()
                cmd.Dispose()

            End If

        Catch ex As Exception
            MsgBox("ERROR: " & ex.Message, MsgBoxStyle.Critical, gc_strAPLICACION)
            Me.Close()

        Finally
            cnx.Dispose()
        End Try


    End Sub
#End Region

#Region "Funcionalidades"

    ''' <summary>
    ''' Funcion que nos devuelve el nombre de la primera Tabla de la Base de Datos a importar
    ''' </summary>
    ''' <param name="strRutaBaseDatos"></param>
    Private Function ReadFirstTableName(ByVal strRutaBaseDatos As String) As String

        Dim strTablaEncontrada As String = ""
        Dim strConn As String = gc_strProveedorBBDD & _sourceFilePath & gc_strConfigBBDD_Importar
        Dim cnx As New OleDbConnection(strConn)

        'Abrimos la conexion a la Base de Datos
        Try
            cnx.Open()
            If cnx.State = ConnectionState.Open Then

                ' The "TABLE" restriction lists only user tables, which leaves out system tables
                ' and views. If there are none, Rows(0) throws, the error is swallowed, and "" is
                ' returned.
                strTablaEncontrada = cnx.GetOleDbSchemaTable(OleDbSchemaGuid.Tables, New Object() {Nothing, Nothing, Nothing, "TABLE"}).Rows(0).Item("TABLE_NAME")

            End If
        Catch ex As Exception
        Finally
            cnx.Dispose()
        End Try

        ' An empty result reaches the caller's query as "[]", so the error is reported there
        ' instead.
        Return strTablaEncontrada
    End Function
#End Region

End Class
