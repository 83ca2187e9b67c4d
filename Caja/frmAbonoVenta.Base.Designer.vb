Partial Class frmAbonoVenta
    Inherits System.Windows.Forms.Form

End Class
