Imports System.Reflection
Imports PanelTactil

''' <summary>
''' Pruebas de 016 PanelTactil: el control en un formulario visible, con ObjetoPanel en sus páginas.
''' Los controles internos son Friend, así que se leen por reflexión.
''' </summary>
Public Class PanelTactilPruebas

    Private Shared Function Interno(Of T)(panel As PanelTactil.PanelTactil, nombre As String) As T
        Return CType(GetType(PanelTactil.PanelTactil).GetProperty(nombre, BindingFlags.Instance Or BindingFlags.NonPublic).GetValue(panel), T)
    End Function

    Private Shared Function Mostrar(panel As PanelTactil.PanelTactil) As Form
        Dim frm As New Form With {.Size = New Size(700, 600)}
        panel.Size = New Size(280, 251)
        frm.Controls.Add(panel)
        frm.Show()
        Application.DoEvents()
        Return frm
    End Function

    Private Shared Function Lista(n As Integer) As List(Of Object)
        Dim l As New List(Of Object)
        For i As Integer = 0 To n - 1
            l.Add(New ObjetoPanel With {.Valor = i, .Anchor = AnchorStyles.Top Or AnchorStyles.Left})
        Next
        Return l
    End Function

    ''' <summary>Valores de los elementos de la página que se ve: la única visible dentro de la vista, en Left 0.</summary>
    Private Shared Function PaginaVisible(panel As PanelTactil.PanelTactil) As Integer()
        Dim paginas = {"Panel_1", "Panel_2", "Panel_3"}.Select(Function(n) Interno(Of TableLayoutPanel)(panel, n)).Where(Function(p) p.Visible AndAlso Math.Abs(p.Left) < p.Width).ToList()
        Assert.Single(paginas)
        Assert.Equal(0, paginas(0).Left)
        Return paginas(0).Controls.Cast(Of ObjetoPanel).Select(Function(o) CInt(o.Valor)).ToArray()
    End Function

    ''' <summary>Da hasta pasos golpes a cada reloj de deslizamiento en marcha, como los daría el bucle de mensajes.</summary>
    Private Shared Sub Deslizar(panel As PanelTactil.PanelTactil, pasos As Integer)
        For i As Integer = 1 To pasos
            For Each reloj In {"tmrMovDerecha", "tmrMovIzquierda"}
                If Interno(Of Timer)(panel, reloj).Enabled Then Base.Lanzar(panel, reloj & "_Tick", panel, EventArgs.Empty)
            Next
        Next
    End Sub

    <Fact>
    Public Sub MostrarLista_reparte_en_paginas_de_filas_por_columnas()
        Dim panel As New PanelTactil.PanelTactil With {.NumFilasPanelInterno = 2, .NumColumnasPanelInterno = 3}
        Using frm = Mostrar(panel)
            panel.MostrarLista(Lista(5))
            Assert.Equal({0, 1, 2, 3, 4}, PaginaVisible(panel))
            Assert.False(Interno(Of Button)(panel, "cmd_Der").Visible)
            Assert.False(Interno(Of Button)(panel, "cmd_Izq").Visible)

            panel.MostrarLista(Lista(14))
            Assert.Equal({0, 1, 2, 3, 4, 5}, PaginaVisible(panel))
            Assert.Equal(6, Interno(Of TableLayoutPanel)(panel, "Panel_3").Controls.Count)
            Assert.Equal(2, Interno(Of TableLayoutPanel)(panel, "Panel_1").Controls.Count)
            Assert.True(Interno(Of Button)(panel, "cmd_Der").Visible)
            Assert.True(Interno(Of Button)(panel, "cmd_Izq").Visible)
        End Using
    End Sub

    <Fact>
    Public Sub Flechas_sin_movimiento_cambian_de_pagina_al_momento_y_dan_la_vuelta()
        Dim panel As New PanelTactil.PanelTactil With {.NumFilasPanelInterno = 2, .NumColumnasPanelInterno = 2, .MovimientoActivado = False}
        Using frm = Mostrar(panel)
            Dim l = Lista(10)
            panel.MostrarLista(l)
            Dim der = Interno(Of Button)(panel, "cmd_Der")
            Dim izq = Interno(Of Button)(panel, "cmd_Izq")

            der.PerformClick()
            Assert.Equal({4, 5, 6, 7}, PaginaVisible(panel))
            der.PerformClick()
            Assert.Equal({8, 9}, PaginaVisible(panel))
            der.PerformClick()
            Assert.Equal({0, 1, 2, 3}, PaginaVisible(panel))
            izq.PerformClick()
            Assert.Equal({8, 9}, PaginaVisible(panel))
            izq.PerformClick()
            Assert.Equal({4, 5, 6, 7}, PaginaVisible(panel))

            ' Una lista nueva empieza en su primera página aunque se viera otra.
            panel.MostrarLista(l)
            Assert.Equal({0, 1, 2, 3}, PaginaVisible(panel))
        End Using
    End Sub

    <Fact>
    Public Sub Una_flecha_durante_el_deslizamiento_contrario_no_descoloca_las_paginas()
        Dim panel As New PanelTactil.PanelTactil With {.NumFilasPanelInterno = 2, .NumColumnasPanelInterno = 2}
        Using frm = Mostrar(panel)
            panel.MostrarLista(Lista(10))
            Dim der = Interno(Of Button)(panel, "cmd_Der")
            Dim izq = Interno(Of Button)(panel, "cmd_Izq")

            der.PerformClick()
            Deslizar(panel, 3)
            izq.PerformClick()
            Deslizar(panel, 100)
            Assert.Equal({4, 5, 6, 7}, PaginaVisible(panel))

            izq.PerformClick()
            Deslizar(panel, 3)
            der.PerformClick()
            Deslizar(panel, 100)
            Assert.Equal({0, 1, 2, 3}, PaginaVisible(panel))

            der.PerformClick()
            Deslizar(panel, 100)
            der.PerformClick()
            Deslizar(panel, 100)
            Assert.Equal({8, 9}, PaginaVisible(panel))
        End Using
    End Sub

    <Fact>
    Public Sub Etiqueta_de_color_avisa_y_cambia_MostrarBoton_de_las_celdas()
        Dim panel As New PanelTactil.PanelTactil With {.ColorActivado = True}
        Dim avisos As Integer = 0
        AddHandler panel.ColorActivadoChanged, Sub(s, e) avisos += 1
        Using frm = Mostrar(panel)
            Dim l = Lista(3)
            panel.MostrarLista(l)
            Dim etiqueta = Interno(Of Label)(panel, "lbl_SelColor")
            Dim pulsar = Sub() GetType(Control).GetMethod("OnClick", BindingFlags.Instance Or BindingFlags.NonPublic).Invoke(etiqueta, {EventArgs.Empty})

            pulsar()
            Assert.Equal(1, avisos)
            Assert.False(panel.ColorActivado)
            Assert.All(l, Sub(o) Assert.False(CType(o, BotonInterno).MostrarBoton))

            pulsar()
            Assert.Equal(2, avisos)
            Assert.True(panel.ColorActivado)
            Assert.All(l, Sub(o) Assert.True(CType(o, BotonInterno).MostrarBoton))

            ' Las celdas que una página coloca después toman el estado que hay entonces.
            panel.ColorActivado = False
            Dim nueva = Lista(5)
            panel.MostrarLista(nueva)
            Assert.All(nueva, Sub(o) Assert.False(CType(o, BotonInterno).MostrarBoton))
        End Using
    End Sub

    <Fact>
    Public Sub Redimensionar_deja_las_paginas_del_tamano_de_panelMovimiento()
        Dim panel As New PanelTactil.PanelTactil
        Using frm = Mostrar(panel)
            panel.MostrarLista(Lista(10))
            Dim movimiento = Interno(Of Panel)(panel, "panelMovimiento")
            Dim anchoAntes = movimiento.Width

            panel.Size = New Size(500, 400)
            Application.DoEvents()

            Assert.True(movimiento.Width > anchoAntes)
            For Each nombre In {"Panel_1", "Panel_2", "Panel_3"}
                Assert.Equal(movimiento.Size, Interno(Of TableLayoutPanel)(panel, nombre).Size)
            Next
        End Using
    End Sub
End Class
