' Keeps five strings together as one fixed record, nested privately in the main form so that only
' the form's own code can build or read one.
Imports System.Drawing.Imaging
Imports System.Drawing.Drawing2D
Imports System.Drawing
Imports PanelTactil
Imports System.Data.SqlClient
Imports System.Drawing.Printing
Imports Utilidades


Partial Public Class frm_Principal
    Inherits System.Windows.Forms.Form

#Region "Interface"
#End Region

#Region "Clases"
    ''' <summary>
    ''' Values are set only in the constructor and no member changes them afterwards, so a record's
    ''' contents stay the same for its whole life.
    ''' </summary>
    Private Class SectionRecord
        Private _firstValue As String
        Private _secondValue As String
        Private _thirdValue As String
        Private _fourthValue As String
        Private _fifthValue As String

        ''' <summary>
        ''' Arguments are stored as given, position by position; null or empty strings are not
        ''' checked and come back unchanged from the matching property.
        ''' </summary>
        Public Sub New(ByVal first As String, ByVal second As String, ByVal third As String, ByVal fourth As String, ByVal fifth As String)
            _firstValue = first
            _secondValue = second
            _thirdValue = third
            _fourthValue = fourth
            _fifthValue = fifth
        End Sub

        ''' <summary>
        ''' Each property returns the field in the same position, with no conversion or validation.
        ''' </summary>
        Public ReadOnly Property FirstValue() As String
            Get
                Return _firstValue
            End Get
        End Property

        Public ReadOnly Property SecondValue() As String
            Get
                Return _secondValue
            End Get
        End Property

        Public ReadOnly Property ThirdValue() As String
            Get
                Return _thirdValue
            End Get
        End Property

        Public ReadOnly Property FourthValue() As String
            Get
                Return _fourthValue
            End Get
        End Property

        Public ReadOnly Property FifthValue() As String
            Get
                Return _fifthValue
            End Get
        End Property
    End Class
#End Region
End Class
