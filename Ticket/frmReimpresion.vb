Partial Public Class frmReimpresion
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Holds the series suffix that filters SERIES_VENTAS. The value "000000" means no search is
    ''' run, and LoadSales then binds only an empty table with the result columns.
    ''' </summary>
    Private _filterMode As String
    Private _dbConnection As Utilidades.ConexionBD
    ''' <summary>
    ''' Chooses which FRACCION value LoadSales reads. "FACTURA", "GUIA REMISION" and "NOTA DE
    ''' SALIDA" each map to their own part, and any other value maps to the ticket part.
    ''' </summary>
    Public tipoVenta As String
    Private _showInvoiceOptions As Boolean
    Friend WithEvents optFactura As System.Windows.Forms.RadioButton
    Friend WithEvents grid_ventas As System.Windows.Forms.DataGridView
    Friend WithEvents optFacturaA5 As System.Windows.Forms.RadioButton

    ''' <summary>
    ''' Fills grid_ventas with the sale lines whose series ends in _filterMode and whose FRACCION
    ''' matches the document type. When the main base gives fewer than five lines, it falls back to
    ''' a local historical Access base. It then sets the electronic invoice options and marks zero
    ''' totals.
    ''' </summary>
    Private Sub LoadSales(Optional pPrintFacturaA5 As Boolean = False)
        Dim fraccion = ""

        Select Case tipoVenta
            Case "FACTURA"
                fraccion = "PARTE FACTURA"
            Case "GUIA REMISION"
                fraccion = "PARTE GUIA DE REMISION"
            Case "NOTA DE SALIDA"
                fraccion = "PARTE NOTA DE VENTA"
            Case Else
                fraccion = "PARTE TICKET"
        End Select

        ' Printing in A5 overrides the part chosen from tipoVenta, so an A5 request reads the
        ' "PARTE FACTURA A5" rows whatever the document type.
        If pPrintFacturaA5 Then
            fraccion = "PARTE FACTURA A5"
        End If


        If _filterMode <> "000000" Then

            ' The data source is dropped first because rows of a bound grid cannot be removed one
            ' by one. This also undoes the empty binding made in the "000000" branch.
            grid_ventas.DataSource = Nothing

            If grid_ventas.Rows.Count > 0 Then
                Do While grid_ventas.Rows.Count > 0
                    grid_ventas.Rows.RemoveAt(0)
                Loop
            End If

            Dim totReg As Integer = 0
            ' The filter has a leading wildcard only, so a value such as "123" matches any series
            ' ending in 123. Single quotes in the filter are doubled to keep the SQL literal
            ' valid.
            Dim SQL = { _
                        "SELECT ",
                        " SERIE_VENTAS,NUMERO_VENTAS, FRACCION, REFERENCIA, CANTIDAD, DESCRIPCION, ",
                        " VALOR, SUBTOTAL, IVA_VENTAS, CAL_IVA,TOTAL_VENTAS ",
                        "FROM SERIES_VENTAS ",
                        "WHERE ",
                        " SERIE_VENTAS LIKE '%" & Replace(_filterMode, "'", "''") & "' AND FRACCION = '" & fraccion & "' "
                      }
            Dim dt As DataTableReader
            Dim fila As Integer

            dt = _dbConnection.ConsultaBD_DataTableReader(String.Concat(SQL))

            ' Rows are added by hand rather than bound, so the grid must already define columns
            ' with these names. IIf turns each database null into an empty string before it
            ' reaches a cell.
            Do While dt.Read
                fila = grid_ventas.Rows.Add

                'SERIE_VENTAS
                'NUMERO_VENTAS
                'FRACCION
                'REFERENCIA
                'CANTIDAD
                'DESCRIPCION
                'VALOR
                'SUBTOTAL
                'IVA_VENTAS
                'CAL_IVA
                'TOTAL_VENTAS

                grid_ventas.Rows(fila).Cells("cnamentidadventa").Value = IIf(IsDBNull(dt("SERIE_VENTAS")), "", dt("SERIE_VENTAS"))
                grid_ventas.Rows(fila).Cells("companiaventa").Value = IIf(IsDBNull(dt("NUMERO_VENTAS")), "", dt("NUMERO_VENTAS"))
                grid_ventas.Rows(fila).Cells("cfraccion").Value = IIf(IsDBNull(dt("FRACCION")), "", dt("FRACCION"))
                grid_ventas.Rows(fila).Cells("creferencia").Value = IIf(IsDBNull(dt("REFERENCIA")), "", dt("REFERENCIA"))
                grid_ventas.Rows(fila).Cells("ccantidad").Value = IIf(IsDBNull(dt("CANTIDAD")), "", dt("CANTIDAD"))
                grid_ventas.Rows(fila).Cells("cdescripcion").Value = IIf(IsDBNull(dt("DESCRIPCION")), "", dt("DESCRIPCION"))
                grid_ventas.Rows(fila).Cells("cvalor").Value = IIf(IsDBNull(dt("VALOR")), "", dt("VALOR"))
                grid_ventas.Rows(fila).Cells("csubtotal").Value = IIf(IsDBNull(dt("SUBTOTAL")), "", dt("SUBTOTAL"))
                grid_ventas.Rows(fila).Cells("civa").Value = IIf(IsDBNull(dt("IVA_VENTAS")), "", dt("IVA_VENTAS"))
                grid_ventas.Rows(fila).Cells("cdcal_iva").Value = IIf(IsDBNull(dt("CAL_IVA")), "", dt("CAL_IVA"))
                grid_ventas.Rows(fila).Cells("ctotal").Value = IIf(IsDBNull(dt("TOTAL_VENTAS")), "", dt("TOTAL_VENTAS"))

                totReg += 1
            Loop
            dt.Close()

            ' When the main base yields fewer than five lines, the same query is repeated against
            ' Base_Historica.accdb in the application folder, but only if that file exists.
            If totReg < 5 Then
                Dim pathBaseHist = "Base_Historica.accdb"
                Dim pFileBaseAlternativa = Application.StartupPath & ConfRegional.separador & pathBaseHist

                If IO.File.Exists(pFileBaseAlternativa) Then
                    Dim CONNALT As Utilidades.ConexionBD
                    Dim ConnectionHistAlt As System.Data.OleDb.OleDbConnection

                    ' The data source path joins the startup folder and the file name with
                    ' ConfRegional.separador. The file is opened through the ACE OLE DB provider
                    ' in shared mode.
                    Dim sConnStringAlt = String.Concat({
                                "Provider=Microsoft.ACE.OLEDB.12.0; ",
                                "User Id=Admin;Password=; ",
                                "Data Source=" & Application.StartupPath & ConfRegional.separador, pathBaseHist & "; ",
                                "Mode=Share Deny None;"
                            })
                    ' The connection is opened here and handed to ConexionBD, which then runs the
                    ' same SQL text as the main query.
                    ConnectionHistAlt = New System.Data.OleDb.OleDbConnection(sConnStringAlt)

                    If ConnectionHistAlt.State = ConnectionState.Closed Then ConnectionHistAlt.Open()

                    CONNALT = New Utilidades.ConexionBD(ConnectionHistAlt)
                    dt = CONNALT.ConsultaBD_DataTableReader(String.Concat(SQL))

                    ' The counter carries over from the first query, so historical rows only top
                    ' the grid up to five in total. For example, 3 rows from the main base allow
                    ' at most 2 more rows here.
                    Do While dt.Read And totReg <= 4

                        fila = grid_ventas.Rows.Add

                        'SERIE_VENTAS
                        'NUMERO_VENTAS
                        'FRACCION
                        'REFERENCIA
                        'CANTIDAD
                        'DESCRIPCION
                        'VALOR
                        'SUBTOTAL
                        'IVA_VENTAS
                        'CAL_IVA
                        'TOTAL_VENTAS

                        grid_ventas.Rows(fila).Cells("cnamentidadventa").Value = IIf(IsDBNull(dt("SERIE_VENTAS")), "", dt("SERIE_VENTAS"))
                        grid_ventas.Rows(fila).Cells("companiaventa").Value = IIf(IsDBNull(dt("NUMERO_VENTAS")), "", dt("NUMERO_VENTAS"))
                        grid_ventas.Rows(fila).Cells("cfraccion").Value = IIf(IsDBNull(dt("FRACCION")), "", dt("FRACCION"))
                        grid_ventas.Rows(fila).Cells("creferencia").Value = IIf(IsDBNull(dt("REFERENCIA")), "", dt("REFERENCIA"))
                        grid_ventas.Rows(fila).Cells("ccantidad").Value = IIf(IsDBNull(dt("CANTIDAD")), "", dt("CANTIDAD"))
                        grid_ventas.Rows(fila).Cells("cdescripcion").Value = IIf(IsDBNull(dt("DESCRIPCION")), "", dt("DESCRIPCION"))
                        grid_ventas.Rows(fila).Cells("cvalor").Value = IIf(IsDBNull(dt("VALOR")), "", dt("VALOR"))
                        grid_ventas.Rows(fila).Cells("csubtotal").Value = IIf(IsDBNull(dt("SUBTOTAL")), "", dt("SUBTOTAL"))
                        grid_ventas.Rows(fila).Cells("civa").Value = IIf(IsDBNull(dt("IVA_VENTAS")), "", dt("IVA_VENTAS"))
                        grid_ventas.Rows(fila).Cells("cdcal_iva").Value = IIf(IsDBNull(dt("CAL_IVA")), "", dt("CAL_IVA"))
                        grid_ventas.Rows(fila).Cells("ctotal").Value = IIf(IsDBNull(dt("TOTAL_VENTAS")), "", dt("TOTAL_VENTAS"))

                        totReg += 1
                    Loop
                    dt.Close()
                End If
            End If
        Else

            ' The condition 1 = 2 returns no rows. The result is a table that carries only the
            ' column layout, aliased to the grid column names, so the grid shows headers with
            ' nothing under them.
            Dim SQL = { _
                        "SELECT ",
                        " SERIE_VENTAS AS NMEENTIDAD_VENTA,NUMERO_VENTAS AS compania_venta, FRACCION AS cfraccion, REFERENCIA AS creferencia, CANTIDAD AS ccantidad, DESCRIPCION AS cdescripcionproducto, ",
                        " VALOR AS cvalor, SUBTOTAL AS  csubtotal, IVA_VENTAS AS civa, CAL_IVA AS cdcal_iva,TOTAL_VENTAS AS ctotal ",
                        "FROM SERIES_VENTAS ",
                        "WHERE ",
                        " 1 = 2 "
                      }

            Dim dt = _dbConnection.ConsultaBD_DataTable(String.Concat(SQL))
            dt.TableName = "dtMovimientos"

            grid_ventas.DataSource = dt

        End If


        'Comprobar si es factura electrónica
        If tipoVenta <> "GUIA REMISION" And tipoVenta <> "NOTA DE SALIDA" Then
            ' For invoices and tickets, the shared flag records whether a real search was run.
            ' Both invoice options appear only when electronic invoicing is in use.
            g_provieneDeCopiarFactura = (_filterMode <> "000000")
            optFactura.Visible = g_usoFacturacionElectronica
            optFacturaA5.Visible = g_usoFacturacionElectronica
        End If


        ' Any total whose text is exactly "0" is replaced with the word "VOID". This applies to
        ' rows from both the main and the historical base.
        For Each row As DataGridViewRow In grid_ventas.Rows
            If row.Cells("ctotal").Value.ToString = "0" Then
                row.Cells("ctotal").Value = "VOID"
            End If
        Next

    End Sub

End Class
