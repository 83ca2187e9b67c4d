Partial Class frmOpcionesCaja
    ''' <summary>The licence types the options window tells apart: an advisory licence (the one number the program's licence types leave out).</summary>
    Private Enum tipoLicencia
        Asesoria = 8
    End Enum
End Class
