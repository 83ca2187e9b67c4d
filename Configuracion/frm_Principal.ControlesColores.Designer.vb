Partial Class frm_Principal
    Inherits System.Windows.Forms.Form

    Friend WithEvents Lb_color2 As System.Windows.Forms.Label
    Friend WithEvents Lb_color3 As System.Windows.Forms.Label
    Friend WithEvents Lb_color4 As System.Windows.Forms.Label
    Friend WithEvents Lb_color6 As System.Windows.Forms.Label
    Friend WithEvents Lb_color8 As System.Windows.Forms.Label
    Friend WithEvents Lb_color5 As System.Windows.Forms.Label
    Friend WithEvents lb_color_actual As System.Windows.Forms.Label
    Friend WithEvents Label31 As System.Windows.Forms.Label
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents GroupBox4 As System.Windows.Forms.GroupBox
    Friend WithEvents GroupBox3 As System.Windows.Forms.GroupBox
    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    Friend WithEvents GroupBox6 As System.Windows.Forms.GroupBox
    Friend WithEvents GroupBox5 As System.Windows.Forms.GroupBox
    Friend WithEvents GroupBox7 As System.Windows.Forms.GroupBox
End Class
