' Partial form code for the stock movements screen. CargarDatosIniciales reads the decimal count
' from the database. Each movement button shares one click handler, which adds a child button to
' frHijo, colours it by its parent and passes that colour and a code to LoadStockRows.
' _dynamicButtons is shared state: its count and last entries decide where each new child is
' placed, and clicking a child removes it from that list.
Imports System.Data.OleDb
Imports Utilidades
Imports PanelTactil
Imports ConfRegional
Imports AppShared

Partial Public Class frmMovimientos
    Inherits System.Windows.Forms.Form

    Public Sub CargarDatosIniciales()
        Dim rsValores As OleDbDataReader
        ' Only the first row of the result is read; if the query returns no row, numDecimales
        ' keeps its previous value.
        rsValores = _connection.ConsultaBD(ResourceStrings.ReadString(7160))
        If rsValores.Read Then
            ' IIf evaluates both branches, so the column is read even when null; a DBNull value
            ' falls back to a stored default.
            numDecimales = IIf(IsDBNull(rsValores.Item(ResourceStrings.ReadString(7227))), PackedResource.ReadInt32(4916), rsValores.Item(ResourceStrings.ReadString(7227)))
        End If
        rsValores.Close()
    End Sub

    Private Sub OnCloseClick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmd_Salir.Click

        Me.Close()

    End Sub

    ''' <summary>
    ''' All nine movement buttons share this handler, and sender is passed on as the parent Button.
    ''' </summary>
    Private Sub OnParentButtonClick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdBajaConsumo.Click, cmdDevConsumo.Click, cmdTraspasos.Click, cmdDevProv.Click, cmdInventarios.Click, cmdRegularizaciones.Click, cmdDevVentas.Click, cmdVentas.Click, cmdEntradas.Click
        CrearYColocarBoton(sender)

    End Sub

    Public Sub CrearYColocarBoton(ByVal botonPadre As Button)
        Dim miBoton As Button
        Dim c As Integer

        'Antes de nada situamos los botones a "su estado inicial"
        ApplyPanelVisibility()
        ' The grid visibility is reset from a stored flag before the duplicate check, so it
        ' changes even when no child button is created.
        gridStock.Visible = PackedResource.ReadInt32(4920) <> 0

        'Comprobamos primero que no haya un Boton Hijo ya creado...
        If HasButtonNamed(botonPadre.Name + ResourceStrings.ReadString(7252)) = (PackedResource.ReadInt32(4924) <> 0) Then
            'Creamos el boton Hijo
            miBoton = New Button With {.Name = botonPadre.Name + ResourceStrings.ReadString(7252)}
            frHijo.Controls.Add(miBoton)

            'Calculamos los parámetros de su ubicación y de su aspecto
            miBoton.Height = gridStock.Top - (cmdTraspasos.Top + cmdTraspasos.Height)
            ' The child's height fills the gap between cmdTraspasos and the grid: with the grid at
            ' Top 300 and cmdTraspasos at Top 100 and Height 60, the height is 140.
            miBoton.Width = cmdTraspasos.Width / PackedResource.ReadDouble(4928)
            miBoton.Top = cmdTraspasos.Top + cmdTraspasos.Height
            ' The first child starts at cmdEntradas' left edge; later ones are positioned from
            ' entries already in _dynamicButtons.
            If _dynamicButtons.Count = PackedResource.ReadInt32(4936) Then
                'Estamos en el BotonHijo1 por tanto está en la primera posición y no habrá ningun otro boton creado
                miBoton.Left = cmdEntradas.Left
            Else
                ' The new button's Left is derived from the Left and Width of earlier list entries
                ' minus a stored offset, so children line up left to right.
                miBoton.Left = _dynamicButtons(_dynamicButtons.Count - PackedResource.ReadInt32(4940)).Left + _dynamicButtons(_dynamicButtons.Count - PackedResource.ReadInt32(4944)).Width - PackedResource.ReadInt32(4948)
            End If

            miBoton.Text = botonPadre.Text
            AddHandler miBoton.Click, AddressOf OnDynamicButtonClick
            miBoton.FlatStyle = CType(PackedResource.ReadInt32(4952), FlatStyle)
            miBoton.FlatAppearance.BorderSize = PackedResource.ReadInt32(4956)

            'Calculamos los parámetros del aspecto del Botón Padre.
            Dim miColor As Color = Color.White
            ' An unmatched name leaves the colour white and c at 0.
            Select Case botonPadre.Name
                Case ResourceStrings.ReadString(6532)
                    miColor = Color.LavenderBlush
                    c = PackedResource.ReadInt32(5044)
                Case ResourceStrings.ReadString(6465)
                    miColor = Color.PeachPuff
                    c = PackedResource.ReadInt32(5048)
                Case ResourceStrings.ReadString(6374)
                    miColor = Color.LemonChiffon
                    c = PackedResource.ReadInt32(5052)
                Case ResourceStrings.ReadString(6265)
                    miColor = Color.PaleGreen
                    c = PackedResource.ReadInt32(5056)
                Case ResourceStrings.ReadString(6162)
                    miColor = Color.Turquoise
                    c = PackedResource.ReadInt32(5060)
                Case ResourceStrings.ReadString(6051)
                    miColor = Color.Thistle
                    c = PackedResource.ReadInt32(5064)
                Case ResourceStrings.ReadString(5938)
                    miColor = Color.Pink
                    c = PackedResource.ReadInt32(5068)
                Case ResourceStrings.ReadString(5791)
                    miColor = Color.LightGray
                    c = PackedResource.ReadInt32(5072)
                Case ResourceStrings.ReadString(5676)
                    miColor = Color.DarkGray
                    c = PackedResource.ReadInt32(5076)
            End Select
            miBoton.BackColor = miColor
            ' It is added after positioning, so the next child is placed relative to this one.
            _dynamicButtons.Add(miBoton)

            LoadStockRows(botonPadre, miColor, c)
        End If

    End Sub
    Private Sub OnDynamicButtonClick(ByVal sender As System.Object, ByVal e As System.EventArgs)
        ' Removing the entry does not move the other children; only later placements read the
        ' shortened list.
        _dynamicButtons.Remove(sender)
        ' A property named by a resource string is set through late binding, and then a method
        ' named by another resource string is called on the same button.
        CallByName(sender, ResourceStrings.ReadString(7263), CallType.Set, PackedResource.ReadInt32(5088) <> 0)
        CallByName(sender, ResourceStrings.ReadString(7278), CallType.Method)
    End Sub
End Class
