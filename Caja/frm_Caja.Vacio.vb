Partial Public Class frm_Caja
    Inherits System.Windows.Forms.Form


End Class
