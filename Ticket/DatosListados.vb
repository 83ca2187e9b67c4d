''' <summary>
''' Holds a fixed set of numbered, general-purpose slots as auto-implemented public properties: 75
''' strings, 30 doubles, 5 dates and 5 more strings. It has no constructor, validation or behaviour
''' of its own, so callers fill whichever slots they need and read them back by name, and what each
''' slot means lives entirely in the code that sets and reads it.
''' </summary>
Public Class DatosListados

    ''' <summary>
    ''' Each Texto property starts as Nothing rather than an empty string, so code reading an unset
    ''' slot must handle Nothing.
    ''' </summary>
    Property Texto1 As String
    Property Texto2 As String
    Property Texto3 As String
    Property Texto4 As String
    Property Texto5 As String
    Property Texto6 As String
    Property Texto7 As String
    Property Texto8 As String
    Property Texto9 As String
    Property Texto10 As String
    Property Texto11 As String
    Property Texto12 As String
    Property Texto13 As String
    Property Texto14 As String
    Property Texto15 As String
    Property Texto16 As String
    Property Texto17 As String
    Property Texto18 As String
    Property Texto19 As String
    Property Texto20 As String
    Property Texto21 As String
    Property Texto22 As String
    Property Texto23 As String
    Property Texto24 As String
    Property Texto25 As String
    Property Texto26 As String
    Property Texto27 As String
    Property Texto28 As String
    Property Texto29 As String
    Property Texto30 As String
    Property Texto31 As String
    Property Texto32 As String
    Property Texto33 As String
    Property Texto34 As String
    Property Texto35 As String
    Property Texto36 As String
    Property Texto37 As String
    Property Texto38 As String
    Property Texto39 As String
    Property Texto40 As String
    Property Texto41 As String
    Property Texto42 As String
    Property Texto43 As String
    Property Texto44 As String
    Property Texto45 As String
    Property Texto46 As String
    Property Texto47 As String
    Property Texto48 As String
    Property Texto49 As String
    Property Texto50 As String
    Property Texto51 As String
    Property Texto52 As String
    Property Texto53 As String
    Property Texto54 As String
    Property Texto55 As String
    Property Texto56 As String
    Property Texto57 As String
    Property Texto58 As String
    Property Texto59 As String
    Property Texto60 As String
    Property Texto61 As String
    Property Texto62 As String
    Property Texto63 As String
    Property Texto64 As String
    Property Texto65 As String
    Property Texto66 As String
    Property Texto67 As String
    Property Texto68 As String
    Property Texto69 As String
    Property Texto70 As String
    Property Texto71 As String
    Property Texto72 As String
    Property Texto73 As String
    Property Texto74 As String
    ''' <summary>
    ''' Texto75 is the last text slot; the class offers no indexed access, so a further slot needs a
    ''' new property here and cannot be reached by looping.
    ''' </summary>
    Property Texto75 As String

    '********************
    'CAMPOS NUMERICOS
    Property Numerico1 As Double
    ''' <summary>
    ''' Numerico properties are Double and default to 0, so an unset slot cannot be told apart from
    ''' a stored zero; a fresh instance reads Numerico1 as 0.
    ''' </summary>
    Property Numerico2 As Double
    Property Numerico3 As Double
    Property Numerico4 As Double
    Property Numerico5 As Double
    Property Numerico6 As Double
    Property Numerico7 As Double
    Property Numerico8 As Double
    Property Numerico9 As Double
    Property Numerico10 As Double
    Property Numerico11 As Double
    Property Numerico12 As Double
    Property Numerico13 As Double
    Property Numerico14 As Double
    Property Numerico15 As Double
    Property Numerico16 As Double
    Property Numerico17 As Double
    Property Numerico18 As Double
    Property Numerico19 As Double
    Property Numerico20 As Double
    Property Numerico21 As Double
    Property Numerico22 As Double
    Property Numerico23 As Double
    Property Numerico24 As Double
    Property Numerico25 As Double
    Property Numerico26 As Double
    Property Numerico27 As Double
    Property Numerico28 As Double
    Property Numerico29 As Double
    Property Numerico30 As Double

    '********************
    'CAMPOS FECHAS
    Property Fecha1 As Date
    ''' <summary>
    ''' Fecha properties are non-nullable Date, so an unassigned slot holds the Date type's default
    ''' value instead of Nothing.
    ''' </summary>
    Property Fecha2 As Date
    Property Fecha3 As Date
    Property Fecha4 As Date
    Property Fecha5 As Date

    '********************
    'CAMPOS MEMO
    Property Memo1 As String
    ''' <summary>
    ''' Memo properties are String like the Texto ones and also default to Nothing; only the name
    ''' separates them.
    ''' </summary>
    Property Memo2 As String
    Property Memo3 As String
    Property Memo4 As String
    Property Memo5 As String


End Class
