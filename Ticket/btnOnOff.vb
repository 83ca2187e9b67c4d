''' <summary>An on/off switch of the ticket design window: a button that stays pressed while it is on.</summary>
Public Class btnOnOff
    Inherits CheckBox

    Public Sub New()
        Appearance = Appearance.Button
    End Sub
End Class
