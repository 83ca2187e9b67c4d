Partial Public Class frmReimpresion

    ''' <summary>
    ''' The controls that the window's code uses: the document options, the three buttons, the
    ''' grid of document lines with the columns that LoadSales fills, and the assembly label.
    ''' </summary>
    Private Sub InitializeComponent()
        optTicket = New RadioButton With {.Name = "optTicket", .Text = "Ticket"}
        optRegalo = New RadioButton With {.Name = "optRegalo", .Text = "Regalo"}
        optFactura = New RadioButton With {.Name = "optFactura", .Text = "Factura"}
        optFacturaA5 = New RadioButton With {.Name = "optFacturaA5", .Text = "Factura A5"}
        optAbono = New RadioButton With {.Name = "optAbono", .Text = "Abono"}
        optAbonoA4 = New RadioButton With {.Name = "optAbonoA4", .Text = "Abono A4"}
        optConsumoBono = New RadioButton With {.Name = "optConsumoBono", .Text = "Consumo bonos"}
        Dim opciones = {optTicket, optRegalo, optFactura, optFacturaA5, optAbono, optAbonoA4, optConsumoBono}
        For i = 0 To opciones.Length - 1
            opciones(i).SetBounds(12 + i * 124, 12, 120, 24)
        Next
        cmdAbonos = New Button With {.Name = "cmdAbonos", .Text = "Abonos", .Location = New Point(12, 44), .Size = New Size(140, 36)}
        cmdFacturaTicket = New Button With {.Name = "cmdFacturaTicket", .Text = "Factura de ticket", .Location = New Point(164, 44), .Size = New Size(140, 36)}
        cmdConsumoBonos = New Button With {.Name = "cmdConsumoBonos", .Text = "Consumo bonos", .Location = New Point(316, 44), .Size = New Size(140, 36)}
        grid_ventas = New DataGridView With {.Name = "grid_ventas", .Location = New Point(12, 92), .Size = New Size(872, 400), .AllowUserToAddRows = False, .ReadOnly = True}
        For Each columna In {"cnamentidadventa", "companiaventa", "cfraccion", "creferencia", "ccantidad", "cdescripcion", "cvalor", "csubtotal", "civa", "cdcal_iva", "ctotal"}
            grid_ventas.Columns.Add(columna, columna)
        Next
        lblDll = New Label With {.Name = "lblDll", .Location = New Point(12, 500), .AutoSize = True}
        Name = "frmReimpresion"
        ClientSize = New Size(896, 524)
        Controls.AddRange(opciones)
        Controls.AddRange({cmdAbonos, cmdFacturaTicket, cmdConsumoBonos, grid_ventas, lblDll})
    End Sub
End Class
