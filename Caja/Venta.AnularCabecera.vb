Imports System.Data.OleDb
Imports Utilidades
Imports System.Data.SqlClient
Imports System.Globalization
Partial Public Class Venta

    ''' <summary>
    ''' Anula una Factura Temporal, es decir, como no se llevan a contabilidad, en los listados no la tiene en cuenta
    ''' y en la BD no se elimina, solo la marca como anulada (incluido el Detalle de la Factura)
    ''' la cabecera se marca insertando un registro en FAC con el num anterior y todos los tipos a 1 (anulada)
    ''' </summary>
    ''' <param name="bd">objeto ConexionBD</param>
    ''' <param name="identificador">Identificador único del Usuario</param>
    ''' <param name="NumFactura">Num de la Factura que vamos anular</param>
    Public Sub AnularCabecera_Factura_Temp(ByVal bd As Utilidades.ConexionBD, ByVal identificador As String, ByVal NumFactura As Long, Optional ByVal codEmpleadoElimina As Long = -1)


        ' This is the working date of the open cash session, not the original ticket date. It
        ' fills both FechaVenta and FechaTicket in both inserts.
        Dim sqlIns As String
        'Miramos cual es el dia o fecha laboral de la venta
        Dim fechaVentaActualLaboral As Date = AsignarDiaVenta(bd, identificador)

        ' If no fac row has this number, nothing is inserted and no incident is logged.
        Dim dr As OleDbDataReader = bd.ConsultaBD("SELECT * FROM fac WHERE num=" & NumFactura)
        If dr.Read Then


            'Num Factura nueva
            sqlIns = "INSERT INTO fac (num,Serie, FechaVenta, Nombre,Apellidos,Nif, Direccion,cp, CodClinica, codAygo, CodCliente, CodVeterinario, Telefono,Observaciones, TipoIva_Super,TipoIva_General,TipoIva_Reducido1,TipoIva_Reducido2,Total,TotalBase,TotalIva_Super,TotalIva_General,TotalIva_Reducido1,TotalIva_Reducido2,FechaTicket,HoraTicket,Identificador, Error) VALUES ("
            'num de factura, el mismo que en el ticket
            sqlIns &= dr("Num") & ","
            'serie a 'A'
            sqlIns &= "'A' ,"

            '    'La fecha y Hora del dia que nos han mostrado en pantalla al abrir la caja
            sqlIns &= "#" & fechaVentaActualLaboral.ToString("MM/dd/yyyy HH:mm:ss", CultureInfo.InvariantCulture) & "# ,"

            'el resto de los datos
            sqlIns &= "'" & Replace(dr("Nombre") & "", "'", "''") & "','" & Replace(dr("Apellidos") & "", "'", "''") & "','" & Replace(dr("NIF") & "", "'", "''") & "','" & Replace(dr("Direccion") & "", "'", "''") & "', '" &
            Replace(dr("cp") & "", "'", "''") & "', " & dr("CodClinica") & "," & IIf(IsDBNull(dr("codAygo")) OrElse dr("codAygo") = 0, "0", dr("codAygo")) & "," & IIf(IsDBNull(dr("CodCliente")) OrElse dr("CodCliente") = 0, "NULL", dr("CodCliente")) & "," & IIf(IsDBNull(dr("CodVeterinario")) OrElse dr("CodVeterinario") = 0, "NULL", dr("CodVeterinario")) & ",'" & Replace(dr("Telefono") & "", "'", "''") & "',"

            'Todos los tipos de IVA son a 1 porque tenemos que poner el total a 0 y estos campos no admiten nulos
            'Ya que si admitiera nulos hay que ponerlos a 1 porque sino dan error el listado cuando hace la suma
            sqlIns &= "'anulada'" & ", " & 1 & "," & 1 & "," & 1 & "," & 1 & "," & 1 & "," & 1 & "," & 1 & "," & 1 & "," & 1 & "," & 1 & ",#" & fechaVentaActualLaboral.ToString("MM/dd/yyyy HH:mm:ss", CultureInfo.InvariantCulture) & "#," &
             "#" & Date.Now.ToShortTimeString & "#," & dr("Identificador") & "," & If(dr("Error"), 1, 0) & ")"

            ' The main database is written first, so if the local insert fails the main database
            ' still holds the cancelling row. It reuses the original Num, so fac then has two rows
            ' with that number, and the original row is left unchanged.
            bd.ConsultaBD_Insert_Update_Delete(sqlIns)

            Dim sqlLocal As String = "INSERT INTO fac (num,Serie, FechaVenta, Nombre,Apellidos,Nif, Direccion,cp, CodClinica, codAygo, CodCliente, CodVeterinario, Telefono,Observaciones, TipoIva_Super,TipoIva_General,TipoIva_Reducido1,TipoIva_Reducido2,Total,TotalBase,TotalIva_Super,TotalIva_General,TotalIva_Reducido1,TotalIva_Reducido2,FechaTicket,HoraTicket,Identificador,Eliminado,fechaEliminado,Error) VALUES ("

            'num de factura
            sqlLocal &= dr("Num") & ","
            'serie a 'A'
            sqlLocal &= "'A' ,"

            'La fecha y Hora del dia que nos han mostrado en pantalla al abrir la caja ' FechaVenta
            sqlLocal &= "#" & fechaVentaActualLaboral.ToString("MM/dd/yyyy HH:mm:ss", CultureInfo.InvariantCulture) & "# ,"

            'el resto de los datos
            sqlLocal &= "'" & Replace(dr("Nombre") & "", "'", "''") & "','" & Replace(dr("Apellidos") & "", "'", "''") & "','" & Replace(dr("NIF") & "", "'", "''") & "','" & Replace(dr("Direccion") & "", "'", "''") & "', '" & Replace(dr("cp") & "", "'", "''") & "', " & dr("CodClinica") & "," &
            IIf(IsDBNull(dr("codAygo")) OrElse dr("codAygo") = 0, "0", dr("codAygo")) & "," &
            IIf(IsDBNull(dr("CodCliente")) OrElse dr("CodCliente") = 0, "NULL", dr("CodCliente")) & "," &
            IIf(IsDBNull(dr("CodVeterinario")) OrElse dr("CodVeterinario") = 0, "NULL", dr("CodVeterinario")) & ",'" &
            Replace(dr("Telefono") & "", "'", "''") & "',"

            ' Unlike the main insert, the local row also copies Eliminado from the original row
            ' and stamps fechaEliminado with today's date in MM/dd/yyyy form.
            sqlLocal &= "'anulada'" & "," & 1 & "," & 1 & "," & 1 & "," & 1 & "," & 1 & "," & 1 & "," & 1 & "," & 1 & "," & 1 & "," & 1 & ",#" & fechaVentaActualLaboral.ToString("MM/dd/yyyy HH:mm:ss", CultureInfo.InvariantCulture) & "# ,'" & Date.Now.ToShortTimeString & "'," & dr("Identificador") & "," & If(dr("Eliminado"), 1, 0) & "," & "'" & Date.Now.ToString("MM/dd/yyyy") & "', " & If(dr("Error"), 1, 0) & ")"

            bd.Insert_BD_Local("", sqlLocal, App.SalesGlobals.Comment, App.SalesGlobals.UseRemoteSync, "")


            'Ahora comprobamos si la venta ya ha sido traspasada a contabilidad, para generar una incidencia en caso que si
            Dim numFacturaYaCerrada As Long = Nothing

            ' An incident is logged either way. Its urgency is Media when the sale was already
            ' posted to accounting and MuyBaja when it was not.
            If VentaYaCerrada(bd, NumFactura, numFacturaYaCerrada) Then

                ' If no employee code is passed, codEmpleadoElimina stays at -1, so the text reads
                ' "EMPLEADO: -1". The original ticket date is kept only in this text, because both
                ' new rows use the current working date.
                bd.GenerarIncidencia(IncTipo_ANULACION_VENTA_TEMP, "EMPLEADO: " & codEmpleadoElimina, "", "", Utilidades.TipoIncidenciasUrgencia.Media, codEmpleadoElimina, "SE HA ELIMINADO UNA FACTURA TEMPORAL QUE YA HA SIDO TRASPASADA A CONTABILIDAD, SE ANULA TAMBIEN LA FACTURA DE CONTABILIDAD, LOS DATOS SON: NumFacturaTemporal: " & NumFactura & " y la FacturaContabilidad: " & numFacturaYaCerrada & " FechaOriginalTicket: " & dr("FechaTicket"))


            Else
                'hay tickets que no tienen fecha de ticket, pues ellos mismos escriben una fecha en el ticket, y no llevamos a contabilidad esta factura
                'no marcamos nada
                bd.GenerarIncidencia(IncTipo_ANULACION_VENTA_TEMP, "EMPLEADO: " & codEmpleadoElimina, "", "", Utilidades.TipoIncidenciasUrgencia.MuyBaja, codEmpleadoElimina, "SE HA ELIMINADO UNA FACTURA TEMPORAL QUE NO HA SIDO TRASPASADA A CONTABILIDAD, LOS DATOS SON: NumFacturaTemporal: " & NumFactura)

            End If

        End If

        dr.Close()

    End Sub

    ''' <summary>
    ''' Funcion que determina sino ha sido cerrada ya la venta,
    ''' solo llamar a esta funcion en el caso de la anulacion de venta temporal
    ''' </summary>
    ''' <param name="bd">Objeto Conexion Local</param>
    ''' <param name="numVenta">El codigo de la factura temporal que queremos comprobar si esta cerrada o no</param>
    ''' <returns>Devuelve False si no esta cerrada</returns>
    Public Function VentaYaCerrada(ByVal bd As ConexionBD, ByVal numVenta As Long,
                        ByRef numFacturayaCerrada As Long) As Boolean

        ' When there is no row, the result is False and numFacturayaCerrada keeps whatever value
        ' the caller passed in.
        VentaYaCerrada = False

        Dim consulta As String = "SELECT * FROM ventatempcerrada WHERE NumVentaTemporal=" & numVenta
        Dim dr As OleDbDataReader = bd.ConsultaBD(consulta)

        If dr.Read Then

            ' Only the first matching row is read. If several rows exist, the first posted number
            ' the reader returns wins.
            numFacturayaCerrada = dr("NumVentaAnterior")
            VentaYaCerrada = True

        End If

        dr.Close()

    End Function

    ''' <summary>
    ''' Funcion que carga las fechas historicas de una venta
    ''' </summary>
    ''' <param name="bd">La conexión con la BD original</param>
    ''' <param name="numVenta">El codigo de la factura temporal que queremos comprobar si esta cerrada o no</param>
    Public Function obtenerFechaVentaYaCerrada_ConFormaPago(ByVal bd As ConexionBD, ByVal numVenta As Long,
                        ByVal numFacturayaCerrada As Long, ByRef formapago As Long) As Date


        ' Today's date without time is returned when there is no row or fechahistorica is null.
        obtenerFechaVentaYaCerrada_ConFormaPago = Date.Now.Date

        ' A row is found only if both the temporary number and the posted number match.
        Dim consulta As String = "SELECT fechahistorica, FormaPago FROM ventatempcerrada WHERE NumVentaTemporal=" & numVenta & " AND numVentaAnterior=" & numFacturayaCerrada

        Dim dr As OleDbDataReader = bd.ConsultaBD(consulta)


        If dr.Read Then
            If IsDBNull(dr("fechahistorica")) = True Then

            Else
                obtenerFechaVentaYaCerrada_ConFormaPago = dr("fechahistorica")

            End If

            ' A null FormaPago gives 0. If no row is found, formapago is left unchanged.
            formapago = IIf(IsDBNull(dr("FormaPago")), 0, dr("FormaPago")) 'la forma de pago

        End If

        dr.Close()


    End Function

End Class
