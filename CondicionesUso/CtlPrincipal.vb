''' <summary>
''' Holds the resources (layout and texts) that frmPrincipal builds its controls from. The
''' texts of the terms are hidden and not part of this source; only the layout is given.
''' </summary>
Friend Class CtlPrincipal
End Class
