' Sets up the till form's item area: which section and shortcut buttons show, and where, depending
' on the user's role, and whether the favourites (touch) or classic item frame is shown, depending
' on the till type. LoadSections reads the sections for the current view from TPVSecciones into
' the touch panel and selects the first one. OnSectionClick then makes a clicked section current
' and calls LoadItems. Both keep _currentSection and lblInfoSeccion (text = name, tag = code) in
' step. A timer animates the employee image, and the panel colours come from the shared colorizer.
Imports System.Data.OleDb
Imports PanelTactil
Imports App

Partial Public Class frm_Caja
    Inherits Form


    Private Sub ApplyMenuLayout()
        Select Case SalesGlobals.UserRole

            Case Pq_Consulta, Pq_Profesional
                cmdServicios.Visible = False
                cmdProductos.Visible = False

                ' Centres the pair around the frame's midpoint, with a 50 px overlap: for a width
                ' of 800 and buttons 200 wide, Servicios starts at 200 and Productos at 350.
                cmdServicios.Left = fr_ItemsTactil.Width / 2 - cmdServicios.Width
                cmdProductos.Left = cmdServicios.Left + cmdServicios.Width - 50

                cmd_TopServicios.Visible = False
                cmd_TopProductos.Visible = False
                cmd_TopClientes.Visible = False

                cmdTarjetaRegalo.Visible = False ' no se puede vender tarjeta regalo sin servicios

                ' Splits the gap up to cmd_Salir into three, adding 20 so that neighbours overlap
                ' by 20. With Salir at 700 and TopServicios at 100, the width is 220, so the
                ' buttons start at 100, 300 and 500.
                Dim ancho_cmdtop As Integer = (cmd_Salir.Left - cmd_TopServicios.Left) / 3 + 20
                cmd_TopServicios.Width = ancho_cmdtop
                cmd_TopProductos.Width = ancho_cmdtop
                cmd_TopClientes.Width = ancho_cmdtop
                cmd_TopProductos.Left = cmd_TopServicios.Left + ancho_cmdtop - 20
                cmd_TopClientes.Left = cmd_TopProductos.Left + ancho_cmdtop - 20

                cmdHistorialClinico.Visible = False
            Case Pq_PD
                cmdServicios.Visible = True
                cmdProductos.Visible = True
                cmdFamilias.Visible = False
                cmdPack.Visible = True

                cmd_TopServicios.Visible = True
                cmd_TopProductos.Visible = True
                cmd_TopClientes.Visible = True
                cmd_TopPacks.Visible = True
                cmdTarjetaRegalo.Visible = True
            Case Else
                ' Productos starts at the frame's midpoint, with Servicios to its left and
                ' Familias to its right, each overlapping it by 20 px.
                cmdProductos.Left = fr_ItemsTactil.Width / 2
                cmdServicios.Left = cmdProductos.Left - cmdServicios.Width + 20
                cmdFamilias.Left = cmdProductos.Left + cmdProductos.Width - 20

                cmdServicios.Visible = True
                cmdProductos.Visible = True

                cmdFamilias.Visible = True

                cmd_TopServicios.Visible = True
                cmd_TopProductos.Visible = True
                cmd_TopClientes.Visible = True
                cmd_TopPacks.Visible = True
                cmdTarjetaRegalo.Visible = True
        End Select

        'Ajustar Zona Horizontal items
        gridInfoTactil.Top = fr_ItemsClasica.Top
        gridInfoTactil.Left = fr_ItemsClasica.Left
        'venta/gestion
        gridItems.Location = PanelItems.Location
        gridItems.Size = PanelItems.Size

        'venta/gestión tactil
        fr_ItemsClasica.Location = fr_ItemsTactil.Location
        fr_ItemsClasica.Size = fr_ItemsTactil.Size

        'favoritos
        If SalesGlobals.TillType = 1 Then
            fr_ItemsTactil.Visible = True
            fr_ItemsClasica.Visible = False
            lbl_Vista.Text = "Favoritos"
            gridInfoTactil.Visible = True
        Else
            fr_ItemsTactil.Visible = False
            fr_ItemsClasica.Visible = True
            lbl_Vista.Text = "Clasica"
            gridInfoTactil.Visible = True
        End If

    End Sub

    Private Sub LoadSections()

        Dim posY As Integer = 120
        Dim listaObjetos As New List(Of Object)

        Dim sql As String = ""
        ' Each view filters by an ItemFamilia value from 0 to 3. Any other view leaves the filter
        ' empty, and "WHERE 1=1" then returns every section.
        Select Case SalesGlobals.CurrentSection
            Case Vis_Servicios
                sql = "AND ItemFamilia=0"
            Case Vis_Productos
                sql = "AND ItemFamilia=1"
            Case Vis_Pack
                sql = "AND ItemFamilia=2"
            Case Vis_Familias
                sql = "AND ItemFamilia=3"
        End Select
        Dim consulta As String = "SELECT * FROM TPVSecciones WHERE 1=1 " & sql & " ORDER BY Orden"
        Dim secciones As OleDbDataReader = SalesGlobals.Database.ConsultaBD(consulta)
        Dim borde As Color

        While secciones.Read
            ' Column 9 holds a colour as an integer. Values of one character or fewer use the
            ' colorizer's default instead. The alpha is forced to 0.
            If secciones(9).ToString.Length > 1 Then
                borde = Color.FromArgb(0, Color.FromArgb(CInt(secciones(9))))
            Else
                borde = _colorizer.ObtenercolorFondoBoton
            End If
            Dim objSeccion As New SalesGlobals.ProductLine(secciones(0).ToString, secciones(1).ToString, secciones(2).ToString, secciones(3).ToString, secciones(4).ToString, 0, 0, 0, 0)
            objpanel_Secc = SalesGlobals.BuildPanelObject(objSeccion, objSeccion.Name, "", SalesGlobals.LabelFontColor, SalesGlobals.ButtonFontColor, borde, SalesGlobals.ButtonFontColor, "", False)
            AddHandler objpanel_Secc.ClickBoton, AddressOf OnSectionClick
            listaObjetos.Add(objpanel_Secc)
            posY += 50

        End While
        ' Closes the reader before the panel is filled, so the connection isn't held while the UI
        ' updates.
        secciones.Close()
        panelSecciones.MostrarLista(listaObjetos)
        ' Preselects the first section so the label is filled without a click. With no rows, the
        ' previous section and label stay as they were.
        If listaObjetos.Count > 0 Then
            Dim primeraSeccion As SalesGlobals.ProductLine = CType(CType(listaObjetos(0), ObjetoPanel).Valor, SalesGlobals.ProductLine)
            _currentSection = primeraSeccion
            lblInfoSeccion.Text = primeraSeccion.Name
            lblInfoSeccion.Tag = primeraSeccion.Code
        End If

    End Sub

    Private Sub OnSectionClick(sender As Object, panel As PanelTactil.ObjetoPanel)
        'Cargar nuevo grupo de zonas
        Dim color_botones As Color = Color.White
        Dim idpadre As String
        ' For the stored holder object nothing is updated, and LoadItems still runs with white
        ' buttons.
        If panel.Valor Is ObjectHolder.StoredObject Then
        Else
            Dim objSecc As SalesGlobals.ProductLine = CType(panel.Valor, SalesGlobals.ProductLine)
            _currentSection = objSecc
            idpadre = objSecc.Code

            ' The section's Tag is read as an integer colour, with the same one-character rule
            ' used in LoadSections.
            If objSecc.Tag.Length > 1 Then
                color_botones = Color.FromArgb(0, Color.FromArgb(CInt(objSecc.Tag)))
            End If
            lblInfoSeccion.Text = objSecc.Name
            lblInfoSeccion.Tag = idpadre
        End If
        LoadItems(color_botones)

    End Sub

    Private Sub CambioGrupoClickKey(ByVal CodigoCat As System.String)
        TextoBuscar = ""
    End Sub

    Private Sub AnimateEmployeeImage(sender As Object, e As System.EventArgs) Handles tmrEmpleado.Tick
        ' Moves the image up 10 px per tick until Top is 245 or less, then drops it 10 px and
        ' stops the timer. From 265 it goes 255, 245, then back to 255.
        If imgEmp.Top <= 245 Then
            imgEmp.Top = imgEmp.Top + 10
            tmrEmpleado.Enabled = False
        Else
            imgEmp.Top = imgEmp.Top - 10
        End If
    End Sub
    Private Sub ApplyPanelColors()
        frGridTactil.BackColor = _colorizer.ObtenerColor_Barras
        frDindep.BackColor = _colorizer.ObtenerColor_Resalto
        frCliente.BackColor = ChildPanel.BackColor

        ' The debt and discount frames share one fixed light pink instead of a colorizer colour.
        frDeuda.BackColor = System.Drawing.Color.FromArgb(253, 233, 233)
        frDescuento.BackColor = frDeuda.BackColor

        Panel4.BackColor = _colorizer.ObtenerColor_MarcoBoton
    End Sub

End Class
