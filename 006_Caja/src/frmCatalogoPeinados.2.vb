Partial Class frmCatalogoPeinados
    ' The catalogue's photos and its web image search: their minimal shape.
    Private Sub CargarFotosCatalogo()
    End Sub

    Private Sub BuscarImagenes()
    End Sub

    Private Sub cmdGuardarFoto_Click(sender As Object, e As EventArgs)
    End Sub
End Class
