' Helpers of the partial Venta class for handling a sale through ConexionBD: opening a sale
' header, assigning its customer, recording payment amounts, building ProductLine items from the
' database or from fixed values, finding a line in a grid and reading an employee's commission.
' AbrirNuevaVenta stores the new sale number in SalesGlobals.DefaultRate, and SavePaymentAmounts
' later uses that value as the row key. The sale must therefore be opened before payments are
' saved against it. Statements are built as text, with numeric inputs concatenated directly and
' names escaped for quotes.
Imports Utilidades
Imports PanelTactil
Imports System.Data.OleDb
Imports System.Data.SqlClient
Imports Impresora = System.Drawing.Printing.PrinterSettings
Imports System.Drawing
Imports System.Drawing.Printing
Imports App


Partial Public Class Venta


#Region " Funciones Privadas del Sistema "


    ''' <summary>
    ''' Scans the grid row by row and returns the index of the first row whose three cells equal
    ''' nombre, producto.Code and codigo, or -1 when nothing matches or the grid has no rows.
    ''' </summary>
    Private Function FindRowIndex(ByVal producto As SalesGlobals.ProductLine, ByVal codigo As Long, ByVal grid As DataGridView, ByVal nombre As String) As Integer
        Dim indice As Integer = -1
        Dim i As Integer = 0
        Dim encontrado As Boolean = False

        ' A match sets encontrado without advancing i, so the loop ends with i on the matching
        ' row; a match on the third row returns 2.
        While encontrado = False And i < grid.Rows.Count
            If grid.Rows(i).Cells("").Value = nombre And grid.Rows(i).Cells("").Value = producto.Code And grid.Rows(i).Cells("").Value = codigo Then
                encontrado = True
            Else
                i += 1
            End If
        End While

        If encontrado Then indice = i
        Return indice
    End Function

    ''' <summary>
    ''' The branch depends on the connection string, lowercased before the test so either marker
    ''' matches in any case; both branches identify the sale through the current
    ''' SalesGlobals.DefaultRate.
    ''' </summary>
    Private Sub SavePaymentAmounts(ByVal bd As ConexionBD, ByVal ye_Cantidad As Double, ByVal cantidad As Double, ByVal NumVenta As Double)

        If LCase(bd._conexion.ConnectionString).Contains("synemex") Or LCase(bd._conexion.ConnectionString).Contains("brabetra") Then
            Dim strUpdate As String = ""
            strUpdate = "ye_cantidad = " & ye_Cantidad & ","
            strUpdate = strUpdate & "unidades = " & cantidad & ","
            strUpdate = strUpdate & "Num_Venta = " & NumVenta & ","
            ' Updates the deposito_in_out row whose ID_In_Out equals SalesGlobals.DefaultRate, so
            ' it relies on AbrirNuevaVenta having set that value.
            bd.Update_BD_Local("deposito_in_out", strUpdate, "", False, "ID_In_Out = " & SalesGlobals.DefaultRate, False, "", "", "", 0)
        Else
            Dim ListaParametros As String() = StringArrayFactory.NewStringArray(8)
            ListaParametros(0) = "tipo_ajuste"
            ListaParametros(1) = ye_Cantidad
            ListaParametros(2) = " ye_cantidad" ' desde
            ListaParametros(3) = cantidad
            ListaParametros(4) = " unidades" ' destino
            ListaParametros(5) = NumVenta
            ListaParametros(6) = ""
            ListaParametros(7) = SalesGlobals.DefaultRate
            ' String.Concat joins the eight elements with no separators; the Double arguments
            ' became text through VB's implicit conversion when they were assigned into the String
            ' array.
            Dim strSql As String = String.Concat(ListaParametros)
            bd.GrabacionBD(strSql)
        End If

    End Sub

    'Este metodo se usa para asignar una venta a un cliente, evitando el proceso de almacenar cod_cliente en la ficha del cliente en la tabla clientes
    Public Sub AsignarClienteCabeceraFactura(bd As ConexionBD, ByVal NumVentaParametro As Long, codCliente As Long)

        Dim Tabla As String = "Cabecera_Venta" & NumVentaParametro
        ' The customer code is written straight into every header row with that Num_Venta; both
        ' values are Long, so they go in as plain integer literals.
        Dim ret As Integer = bd.GrabacionBD("UPDATE Cabecera_Venta SET cod_cliente = " & codCliente & " WHERE Num_Venta = " & NumVentaParametro)

    End Sub

    'Recupera los datos de un item xCod_barra de la Tabla Items
    Public Function ObtenerItemXCodigo(bd As ConexionBD, _
                                       codigo As String, _
                                       tipo_Item As String) As Object

        Dim producto As SalesGlobals.ProductLine = Nothing
        Dim strSql As String = ""

        ' Each source table is mapped onto the same column list: UDs is aliased to unidades, and
        ' estados, restriccion_orden and categoria1 get constants where the table lacks them, so
        ' the reader code below works for any of the four.
        Select Case tipo_Item

            Case ""

                ' Because codigo passes through LiteralNumerico, a barcode that is not numeric
                ' throws a FormatException before any query runs.
                strSql = "SELECT  cod_barra,cod,nombre,grupo,descripcion1,precio,coste, unidades," & _
                                    "iva, basesiniva , ivasimporte, estados, restriccion_orden, categoria1 FROM items WHERE cod_barra = " & LiteralNumerico(codigo)

            Case ""
                strSql = "SELECT  cod_barra,cod,nombre,grupo,descripcion1,precio,coste, UDs As unidades," & _
                                    "iva, basesiniva , ivasimporte, 0 As estados, False As restriccion_orden, 'VARIOS' As categoria1 FROM Varios WHERE cod_barra = " & LiteralNumerico(codigo)

            Case ""

                strSql = "SELECT  cod_barra,cod,nombre,grupo,descripcion1,precio,coste, UDs As unidades," & _
                                      "iva, basesiniva , ivasimporte,  2 As estados , False As restriccion_orden, 'RECARGO' As categoria1   FROM Alquileres WHERE cod_barra = " & LiteralNumerico(codigo)

            Case ""
                strSql = "SELECT  cod_barra,cod,nombre,grupo,descripcion1,precio,coste, UDs As unidades," & _
                                      "iva, basesiniva , ivasimporte,  0 As estados , False As restriccion_orden, 'PUNTOS CANJE' As categoria1   FROM Puntos WHERE cod_barra = " & LiteralNumerico(codigo)

        End Select


            ' Only the first row is used; when no row exists, producto stays Nothing and Nothing
            ' is returned after the reader is closed.
            Dim reader As OleDbDataReader = bd.ConsultaBD(strSql)
            If reader.Read() Then
                ' The first form takes cost from the coste column and turns a DBNull basesiniva
                ' into 0; the second passes cost 0.0 and converts basesiniva directly.
                If (tipo_Item = "") Then
                    producto = New SalesGlobals.ProductLine(reader("Cod_Barra").ToString, _
                                             reader("Cod").ToString, _
                                             reader("Nombre").ToString, _
                                             reader("Grupo").ToString, _
                                             reader("descripcion1").ToString, _
                                             CDbl(reader("Precio")), _
                                             CDbl(reader("Coste")), _
                                             CDbl(reader("unidades")), _
                                             CDbl(IIf(IsDBNull(reader("basesiniva")), 0, reader("basesiniva"))) _
                                             )
                Else

                    producto = New SalesGlobals.ProductLine(reader("Cod_Barra").ToString, _
                                             reader("Cod").ToString, _
                                             reader("Nombre").ToString, _
                                             reader("Grupo").ToString, _
                                             reader("descripcion1").ToString, _
                                             CDbl(reader("Precio")), _
                                             0.0, _
                                             CDbl(reader("unidades")), _
                                             CDbl(reader("basesiniva")) _
                                             )

                End If

            End If
            reader.Close()
            Return producto


    End Function


    ''' <summary>
    ''' Parses with NumberStyles.Float under the invariant culture, so a dot is the decimal mark and
    ''' a sign or exponent is allowed, then prints it back invariantly; "00123" becomes "123".
    ''' </summary>
    Private Shared Function LiteralNumerico(ByVal valor As String) As String
        Return Decimal.Parse(valor, Globalization.NumberStyles.Float, Globalization.CultureInfo.InvariantCulture).ToString(Globalization.CultureInfo.InvariantCulture)
    End Function

    'Crea un ITEM de varios con importe == Parametro
    Public Function CrearItemDinDeposito(importe As Double) As Object

        ' A fixed deposit line priced at importe, with zero cost, one unit and zero base.
        Return New SalesGlobals.ProductLine("DIN", "DIN", "DEPÓSITOS", "DIN", "DEPÓSITO", importe, 0.0, 1, 0.0)
    End Function
    Public Function CrearItemTarjetaRegalo(importe As Double) As Object

        ' Same shape as the deposit line but coded TRG, so a gift card of 50 becomes one unit at
        ' price 50 with no cost.
        Return New SalesGlobals.ProductLine("TRG", "TRG", "TARJETA REGALO", "TRG", "DEPÓSITO", importe, 0.0, 1, 0.0)
    End Function


    ''' <summary>
    ''' Abre un ticket nuevo en blanco asignando el cliente y el empleado
    ''' </summary>
    ''' <param name="bd"></param>
    ''' <param name="codCliente"></param>
    ''' <param name="empleado"></param>
    ''' <param name="codEmpleado"></param>
    ''' <remarks></remarks>
    Public Sub AbrirNuevaVenta(bd As ConexionBD, codCliente As Long, empleado As String, codEmpleado As String)
        ' The new sale number becomes the shared current sale used by later payment updates.
        SalesGlobals.DefaultRate = ObtenerNumVenta(bd)
        Dim ultfecha As Date = Date.Now.ToShortDateString()
        Dim ultHora As Date = Date.Now.ToShortTimeString()
        Dim strinst As String = ""


        ' Each value is quoted and followed by a comma, building the value list that
        ' Insert_BD_Local receives with the table name.
        strinst = strinst & "'" & SalesGlobals.DefaultRate & "',"
        strinst = strinst & "'" & System.DateTime.Now.ToShortDateString() & "',"
        strinst = strinst & "'" & codCliente & "',"
        ' Doubling single quotes keeps names with apostrophes inside the literal, so O'Neil is
        ' written as 'O''Neil'.
        strinst = strinst & "'" & Replace(empleado, "'", "''") & "',"
        strinst = strinst & "'" & System.DateTime.Now.ToShortTimeString() & "',"
        strinst = strinst & "'" & Replace(codEmpleado, "'", "''") & "',"
        strinst = strinst & "'" & SalesGlobals.RoundTotals & "',"
        strinst = strinst & "'" & SalesGlobals.LastDocumentCode & "',"

        ' This field joins the V_R prefix with SalesGlobals.LastDocumentCode; the next two fields
        ' hold the prefix alone.
        strinst = strinst & "'V_R" & SalesGlobals.LastDocumentCode & "',"
        strinst = strinst & "'V_R',"
        strinst = strinst & "'V_R',"
        strinst = strinst & ""
        strinst = strinst & ""
        strinst = strinst & ""
        strinst = strinst & ""
        strinst = strinst & ""
        strinst = strinst & ""
        strinst = strinst & ""
        strinst = strinst & ""
        strinst = strinst & ""
        strinst = strinst & ""
        strinst = strinst & ""
        strinst = strinst & ""
        strinst = strinst & ""

        Dim vacio As String = ""
        ' Three empty quoted values close the list, each followed by a comma like the others.
        strinst = strinst & "'" & vacio & "',"
        strinst = strinst & "'" & vacio & "',"
        strinst = strinst & "'" & vacio & "',"
        strinst = strinst & ""
        ' The row is inserted into Cabecera_Venta together with BranchCode.
        bd.Insert_BD_Local("Cabecera_Venta", strinst, BranchCode, False, "")

    End Sub

#End Region
    ''' <summary>
    ''' Returns the Comision value of the employee whose Cod equals codigo, or 0.0 when no such
    ''' employee exists.
    ''' </summary>
    Public Function obtenerComisionCompartidaXCodEmpleado(bd As ConexionBD, ByVal codigo As Long) As Double
        Dim comision As Double = 0.0

        Dim strsql_comision As String = "SELECT Comision from Empleados Where Cod = " & codigo
        Dim reader_comision = bd.ConsultaBD(strsql_comision)

        If reader_comision.Read Then
            ' The field value becomes a Double through implicit conversion on assignment.
            comision = reader_comision("Comision")
        End If
        reader_comision.Close()

        Return comision
    End Function

End Class
