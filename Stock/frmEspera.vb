' A progress bar on a wait form is advanced by a timer, one step per tick. At 100 the form either
' closes by itself or wraps to 0 and keeps cycling until FinishWait, Cerrar or CloseMe is called.
' Both constructors store the colour, resize and language helpers first, because lanzarPrincipal
' uses them. After building and placing the form, they translate it unless the language code is
' es-ES.
Option Compare Text

Public Class frmEspera
    Dim col As Utilidades.Colorear
    Dim Tam As Utilidades.Redimensionar
    Dim codIdioma As String
    Dim fin As Boolean

    Public Sub New(ByVal con As OleDb.OleDbConnection, ByVal posicion As Point, ByVal tamaño As Size, ByVal _col As Utilidades.Colorear, ByVal _tam As Utilidades.Redimensionar, ByVal _idioma As String)

        col = _col
        Tam = _tam
        Me.codIdioma = _idioma
        ' fin is true when PanelTactil.Posicion_Actual is nonzero, so the form closes after one
        ' full pass; at zero it loops until closed from outside.
        fin = (PanelTactil.Posicion_Actual <> 0)
        lanzarPrincipal(tamaño, posicion)
        reconocerIdioma(con)

    End Sub

    Public Sub New(ByVal con As OleDb.OleDbConnection, ByVal posicion As Point, ByVal tamaño As Size, ByVal _col As Utilidades.Colorear, ByVal _tam As Utilidades.Redimensionar, ByVal _idioma As String, ByVal _fin As Boolean)

        col = _col
        Tam = _tam
        Me.codIdioma = _idioma
        fin = _fin
        lanzarPrincipal(tamaño, posicion)
        reconocerIdioma(con)

    End Sub

    Private Sub reconocerIdioma(ByVal con As Object)

        If codIdioma <> "es-ES" Then
            Dim Ididomas = New Utilidades.Idiomas
            Ididomas.TraducirFormulario(con, Me)
        End If

    End Sub

    ''' <summary>
    ''' InitializeComponent has to run first, because the colouring, resizing and Panel1 steps act
    ''' on the controls it creates.
    ''' </summary>
    Public Sub lanzarPrincipal(ByVal tamaño As Size, ByVal posicion As Point)
        InitializeComponent()
        col.ColorearFormulario(Me)
        Tam.CambiarTamaño(Me, Me.Width, Me.Height, tamaño.Width, tamaño.Height, (Buscar.Base.Tactil <> 0))
        Me.Top = posicion.Y
        Me.Left = posicion.X
        Panel1.BackColor = col.ObtenerColor_Barras
    End Sub

    Private Sub tmrEspera_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tmrEspera.Tick
        ' For example, at 100 with fin false, the value goes back to 0 and the bar fills again.
        If progreso.Value = 100 Then
            If fin Then
                tmrEspera.Enabled = False
                Me.Close()
            Else
                progreso.Value = 0
            End If
        Else
            progreso.Value = progreso.Value + 1
        End If
    End Sub

    Friend Sub FinishWait()
        ' The timer is disabled before Close so that no later tick can act on the closing form.
        tmrEspera.Enabled = False
        Me.Close()

    End Sub

    ''' <summary>Ends the wait: the name 013's listings call it by.</summary>
    Public Sub Cerrar()
        FinishWait()
    End Sub

    ''' <summary>Ends the wait: the name 015's charts call it by.</summary>
    Public Sub CloseMe()
        FinishWait()
    End Sub

End Class
