Namespace Mascotas
Partial Class frm_Principal
    Inherits System.Windows.Forms.Form

    Friend WithEvents PanelTactilMascotas As PanelTactil.PanelTactil
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents txtnohaydatos As System.Windows.Forms.TextBox
    Friend WithEvents cbEspecie As System.Windows.Forms.TextBox
    Friend WithEvents Label23 As System.Windows.Forms.Label
    Friend WithEvents Label27 As System.Windows.Forms.Label
    Friend WithEvents _assemblyLabel As System.Windows.Forms.Label

End Class
End Namespace
