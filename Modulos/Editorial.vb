Namespace Editorial
    ''' <summary>The publishers window that the maintenance menu (024) opens.</summary>
    Public Class frmPrincipal
        Inherits Mantenimiento.VentanaMantenimiento(Of frmPrincipal)
    End Class
End Namespace
