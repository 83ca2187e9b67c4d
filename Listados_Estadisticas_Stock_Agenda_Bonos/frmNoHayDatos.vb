''' <summary>
''' The notice that a listing found no data, shown instead of the report and centred by its caller
''' over the wait area. Its text is not in this source: the window shows none.
''' </summary>
Public Class frmNoHayDatos
    Inherits Form

    Public Sub New()
        ' The caller sets Top and Left before showing it.
        StartPosition = FormStartPosition.Manual
    End Sub
End Class
