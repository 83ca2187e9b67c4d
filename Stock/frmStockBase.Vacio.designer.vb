Partial Class frmStockBase
    Inherits System.Windows.Forms.Form

End Class
