''' <summary>
''' The values the notes panel of the sheet works with: the layout of the notes list
''' (lb_Observaciones: 0 employee, 1 sort code, 2 search date, 3 whole note, 4 note line, 5 date;
''' the visible ones are 0, 4 and 5), how a note is cut into lines, and the employee window.
''' </summary>
Friend NotInheritable Class frm_Constantes

    ' The list's columns.
    Public Const NUMERO_COLUMNA_MOSTRAR_OBSERVACIONES As Integer = 6
    Public Const COLUMNA_EMPLEADO As Integer = 0
    Public Const COLUMNA_CODIGO_ORDENACION As Integer = 1
    Public Const COLUMNA_ORDENACION As Integer = 1
    Public Const COLUMNA_FECHA_OCULTA_BUSQUEDA As Integer = 2
    Public Const COLUMNA_OCULTA_FECHA_BUSQUEDA As Integer = 2
    Public Const COLUMNA_FECHA_ORDENACION As Integer = 3
    Public Const COLUMNA_BUSCADOR As Integer = 3
    Public Const COLUMNA_OBSERVACIONES As Integer = 4
    Public Const COLUMNA_FECHA As Integer = 5
    Public Const ANCHO_COLUMNA_FECHA As Single = 30
    Public Const VISIBLE_FECHA_BUSQUEDA As Boolean = False
    Public Const VISIBLE_COLUMNA_BUSCADOR As Boolean = False
    Public Const VISIBLE_COLUMNA_ORDENACION As Boolean = False
    Public Const VISIBLE_TITULO_COLUMNAS As Boolean = False
    Public Const VISIBLE_TITULO_FILAS As Boolean = False

    ' The list's rows: the first, the step, "none" (no rows, no date), and the row for new lines
    ' that the list keeps last.
    Public Const INICIO_LISTA_OBSERVACIONES As Integer = 0
    Public Const SUMAR_OBSERVACIONES_LISTA As Integer = 1
    Public Const NINGUNA_FILA As Object = Nothing
    Public Const PENULTIMA_FILA As Integer = 1

    ' Cutting a note into lines: the line length, the break that "%" and a missing date stand
    ' for, the carriage return that lines drop, and the positions Mid, InStr and Replace take.
    Public Const PRIMERA_CADENA As Integer = 80
    Public Const EMPEZAR_CADENA As Integer = 1
    Public Const INICIO_CADENA As Integer = 1
    Public Const PRIMERO_CADENA As Integer = 1
    Public Const PRIMERA_ENTRE_LINEA As Integer = 1
    Public Const NINGUN_VALOR As Integer = -1
    Public Const NO_ENCONTRADO As Integer = 0
    Public Const IGNORAR_CARACTER As Integer = 1
    Public Const SIGUIENTE_CARACTER As Integer = 1
    Public Const ENTRE_LINEA_PENDIENTE As String = vbLf
    Public Const ENTRE_LINEA_NUEVA_LINEA As String = vbCr
    Public Const TEXTO_FECHA As String = vbCrLf
    Public Const TEXTO_DIVISION As String = vbLf
    Public Const LONGITUD_CADENA_COMPARAR As Integer = 1
    Public Const LONGITUD_MINIMA_CADENA As Integer = 1
    Public Const CADENA_VACIA As String = ""
    Public Const CADENA_NULA As Boolean = False

    ' Who wrote a note: the company's name when none is kept, and the part of the employee's name shown.
    Public Const TEXTO_NOMBRE_TECNICO As String = "Técnico"
    Public Const TEXTO_DOS_PUNTOS_ESPACIO As String = ": "
    Public Const INICIO_CORTE_NOMBRE_EMPLEADO As Integer = 1
    Public Const FINAL_CORTE_NOMBRE_EMPLEADO As Integer = 20

    ' The new note's box over the list, and the employee window that signs it, over the notes panel.
    Public Const OCULTO_OBSERVACIONES As Boolean = False
    Public Const VISIBLE_LISTA_OBSERVACIONES As Boolean = True
    Public Const VISIBLE_TEXTO_OBSERVACIONES_TECNICOS As Boolean = True
    Public Const ESTABLECER_CURSOR_POSICION_CERO As Integer = 0
    Public Const TOP_FORMULARIO_EMPLEADOS As Integer = 0
    Public Const LEFT_FORMULARIO_EMPLEADOS As Integer = 0
    Public Const MARGEN_PRINCIPAL As Integer = 0
    Public Const OBTENER_COLOR_FILA As Boolean = False
    Public Const BOTON_ACEPTAR As DialogResult = DialogResult.OK
End Class
