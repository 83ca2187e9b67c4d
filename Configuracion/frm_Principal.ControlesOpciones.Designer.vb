Partial Class frm_Principal
    Inherits System.Windows.Forms.Form

    Friend WithEvents cmdConfigVisor As System.Windows.Forms.Button
    Friend WithEvents cmdIncidencias As System.Windows.Forms.Button
    Friend WithEvents cmdPWDireccion As System.Windows.Forms.Button
    Friend WithEvents cmdPermisos As System.Windows.Forms.Button
    Friend WithEvents cmdContratro As System.Windows.Forms.Button
    Friend WithEvents cmdIdiomas As System.Windows.Forms.Button
    Friend WithEvents cmdTicket As System.Windows.Forms.Button
    Friend WithEvents cmdConfCajetin As System.Windows.Forms.Button
    Friend WithEvents cmdImpresoras As System.Windows.Forms.Button
    Friend WithEvents chkConteoCierre As System.Windows.Forms.CheckBox
    Friend WithEvents Bandera As System.Windows.Forms.PictureBox
    Friend WithEvents Frame4 As System.Windows.Forms.Panel
    Friend WithEvents lbIdiomas As System.Windows.Forms.ListBox
    Friend WithEvents fr_Zoom4 As System.Windows.Forms.Button
    Friend WithEvents fr_Zoom3 As System.Windows.Forms.Button
    Friend WithEvents fr_Zoom2 As System.Windows.Forms.Button
    Friend WithEvents fr_Zoom1 As System.Windows.Forms.Button
    Friend WithEvents frHorario As System.Windows.Forms.Panel
    Friend WithEvents Panel11 As System.Windows.Forms.Panel
    Friend WithEvents Label19 As System.Windows.Forms.Label
    Friend WithEvents Label18 As System.Windows.Forms.Label
    Friend WithEvents Label16 As System.Windows.Forms.Label
    Friend WithEvents Label21 As System.Windows.Forms.Label
    Friend WithEvents cmdCancelarHorario As System.Windows.Forms.Button
    Friend WithEvents cmdAceptarHorario As System.Windows.Forms.Button
    Friend WithEvents txtHasta As System.Windows.Forms.ComboBox
    Friend WithEvents txtDesde As System.Windows.Forms.ComboBox
    Friend WithEvents frEliminarDatosPrueba As System.Windows.Forms.Panel
    Friend WithEvents cmdCancelarEliminarDatosPrueba As System.Windows.Forms.Button
    Friend WithEvents cmdAceptarEliminarDatosPrueba As System.Windows.Forms.Button
    Friend WithEvents Panel12 As System.Windows.Forms.Panel
    Friend WithEvents Label22 As System.Windows.Forms.Label
    Friend WithEvents Label24 As System.Windows.Forms.Label
    Friend WithEvents Label25 As System.Windows.Forms.Label
    Friend WithEvents fr_SeparacionH2 As System.Windows.Forms.Panel
    Friend WithEvents fr_SeparacionH3 As System.Windows.Forms.Panel
    Friend WithEvents fr_SeparacionH4 As System.Windows.Forms.Panel
    Friend WithEvents fr_SeparacionH5 As System.Windows.Forms.Panel
    Friend WithEvents picTPV As System.Windows.Forms.PictureBox
    Friend WithEvents cmdNoImagen As System.Windows.Forms.Button
    Friend WithEvents lblTapaFacturas As System.Windows.Forms.Label
End Class
