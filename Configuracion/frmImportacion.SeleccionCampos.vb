' Field-mapping part of the import form: clicks on the per-field buttons update indicator
' pictures, the import button picks the product, client or service import by batch code, two
' helpers count records over the open OLE DB connection, and GetFieldValue builds values from
' source rows. UpdateStatusPictures keeps the clicked button in the shared _currentButton field.
' If that button's Tag holds a value, it is handed back to lbOrigen and removed from the button.
' GetFieldValue accepts a single column name or two names joined by " - ".
Imports System.Data.OleDb
Imports Utilidades.Listview
Imports Utilidades.Controles
Imports CentroInformatico.AbreConexion
Imports System.Security.Cryptography
Imports Utilidades.Formularios
Imports utilidades

Partial Public Class frmImportacion
    Inherits System.Windows.Forms.Form

    Private Sub UpdateStatusPictures(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmd_Cliente_CP.Click, _
        cmd_Cliente_Provincia.Click, cmd_Cliente_Poblacion.Click, cmd_Cliente_Direccion.Click, cmd_Cliente_Email.Click, _
        cmd_Cliente_Movil.Click, cmd_Cliente_Telefono.Click, cmd_Cliente_Cif.Click, cmd_Cliente_Apellidos.Click, _
        cmd_Cliente_Nombre.Click, cmdProd_CBarras.Click, cmdProd_Stock.Click, cmdProd_Coste.Click, cmdProd_Impuesto.Click, _
        cmdProd_Precio.Click, cmdProd_Nombre.Click, cmdServ_Impuesto.Click, cmdServ_Precio.Click, cmdServ_Descripcion.Click
        ' The comparisons below go by Name, so each of the listed buttons switches only its own
        ' OK/missing picture pair; the OK picture is shown and the missing one hidden.
        _currentButton = sender

        Select Case _currentButton.Name
            Case cmdProd_Nombre.Name
                picOk_ProdNombre.Visible = True
                picNo_ProdNombre.Visible = False
            Case cmdProd_Precio.Name
                picOk_ProdPrecio.Visible = True
                picNO_ProdPrecio.Visible = False
            Case cmdProd_Impuesto.Name
                picOk_ProdImpuesto.Visible = True
                picNO_ProdImpuesto.Visible = False
            Case cmdProd_Coste.Name
                picOk_ProdCoste.Visible = True
                picNO_ProdCoste.Visible = False
            Case cmdProd_Stock.Name
                picOk_ProdStock.Visible = True
                picNO_ProdStock.Visible = False
            Case cmdProd_CBarras.Name
                picOk_ProdCBarras.Visible = True
                picNO_ProdCBarras.Visible = False
            Case cmd_Cliente_Nombre.Name
                picOK_Nombre.Visible = True
                picNo_Nombre.Visible = False
            Case cmd_Cliente_Apellidos.Name
                picOK_Comercial.Visible = True
                picNo_Comercial.Visible = False
            Case cmd_Cliente_Cif.Name
                TaxIdOkPicture.Visible = True
                TaxIdMissingPicture.Visible = False
            Case cmd_Cliente_Telefono.Name
                picOK_Telefono.Visible = True
                picNo_Telefono.Visible = False
            Case cmd_Cliente_Movil.Name
                picOK_Movil.Visible = True
                picNo_Movil.Visible = False
            Case cmd_Cliente_Email.Name
                picOK_Email.Visible = True
                picNo_Email.Visible = False
            Case cmd_Cliente_Direccion.Name
                picOK_Direccion.Visible = True
                picNo_Direccion.Visible = False
            Case cmd_Cliente_Poblacion.Name
                picOK_Poblacion.Visible = True
                picNo_Poblacion.Visible = False
            Case cmd_Cliente_Provincia.Name
                picOK_Provincia.Visible = True
                picNo_Provincia.Visible = False
            Case cmd_Cliente_CP.Name
                CpOkPicture.Visible = True
                CpMissingPicture.Visible = False
            Case cmdServ_Descripcion.Name
                cmdOKServ_Descripcion.Visible = True
                cmdNOServ_Descripcion.Visible = False
            Case cmdServ_Precio.Name
                cmdOKServ_Precio.Visible = True
                cmdNOServ_Precio.Visible = False
            Case cmdServ_Impuesto.Name
                cmdOKServ_Impuesto.Visible = True
                cmdNOServ_Impuesto.Visible = False
        End Select

        ' A non-empty Tag means the button already held an assignment, so it returns to lbOrigen
        ' and the button text is cut back to the part before " - ". For example, "Nombre - NOMCLI"
        ' becomes "Nombre".
        If Not IsNothing(_currentButton.Tag) Then
            lbOrigen.Items.Add(_currentButton.Tag)
            _currentButton.Tag = Nothing
            _currentButton.Text = _currentButton.Text.Substring(0, _currentButton.Text.IndexOf(" - "))
        End If
    End Sub

    Private Sub OnImportClick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdImportar.Click
        ' Any batch code other than the product and client constants runs the service import.
        Select Case _batchCode
            Case IMPORTACION_ARTICULOS
                RunImport()
            Case IMPORTACION_CLIENTES
                ImportClients()
            Case Else
                ImportServices()
        End Select
    End Sub

    ''' <summary>
    ''' Builds the query by appending _batchCode to SQL_CLIENTE_ID and runs it on _connection, which
    ''' must already be open. It returns the first column of the first row, or 0 when no row comes
    ''' back.
    ''' </summary>
    Private Function CountSourceRecords() As Long
        Dim micommand As OleDbCommand
        Dim lector As OleDbDataReader
        Dim Res As Long = 0
        micommand = New OleDbCommand(SQL_CLIENTE_ID & _batchCode, _
            _connection)
        lector = micommand.ExecuteReader()
        If lector.Read Then
            Res = lector.Item(0)
        End If
        lector.Close()
        micommand.Dispose()
        Return Res
    End Function

    ''' <summary>
    ''' Same steps as CountSourceRecords, but the query starts from SQL_PRODUCTO_ID. It returns 0
    ''' when the reader yields no row.
    ''' </summary>
    Private Function CountTargetRecords() As Long
        Dim micommand As OleDbCommand
        Dim lector As OleDbDataReader
        Dim Res As Long = 0
        micommand = New OleDbCommand(SQL_PRODUCTO_ID & _batchCode, _
            _connection)
        lector = micommand.ExecuteReader()
        If lector.Read Then
            Res = lector.Item(0)
        End If
        lector.Close()
        micommand.Dispose()
        Return Res
    End Function

    ''' <summary>
    ''' Builds one field value from a source row. cListView names the column or column pair, and
    ''' Convierte selects quote replacement and length limiting; without it the value is returned
    ''' as read, so a number (a price, a stock) stays that number.
    ''' </summary>
    Private Function GetFieldValue(ByVal dr As DataRow, ByVal cListView As String, ByVal MAX_TAMAÑO_CAMPO As Integer, ByVal Convierte As Boolean) As String
        Dim res As String
        ' An empty column name yields an empty string, which Convierte leaves empty.
        If Len(cListView) > 0 Then
            ' A " - " pair reads both columns and joins them with a dot. For example, "CALLE -
            ' NUMERO" with "Mayor" and 5 gives "Mayor.5", and a null CALLE gives ".5". Each DBNull
            ' column becomes an empty piece.
            If InStr(cListView, " - ") > 0 Then
                Dim dat As String = Split(cListView, " - ")(0)
                res = IIf(IsDBNull(dr(dat)), "", dr(dat))
                dat = Split(cListView, " - ")(1)
                res = res & "." & IIf(IsDBNull(dr(dat)), "", dr(dat))
            Else
                res = IIf(IsDBNull(dr(cListView)), "", dr(cListView))
            End If
        Else
            res = ""
        End If

        ' Single and double quotes both become dots before the length cut, so the cut sees the
        ' final length. For example, "O'Neil" with a limit of 3 becomes "O.Neil" and then "O.N".
        If Convierte Then
            res = Replace(res, "'", ".")
            res = Replace(res, """", ".")
            If Len(res) > MAX_TAMAÑO_CAMPO Then
                res = res.Substring(0, MAX_TAMAÑO_CAMPO)
            End If
        End If

        Return res
    End Function
End Class
