' Defines two private data holders nested in the form. Each is filled once through its constructor
' and then read through read-only properties, with no other methods or shared state. Being nested
' Private classes, they can be used only by code inside frm_VenderBono, across all its partial
' files.
Partial Public Class frm_VenderBono
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' IsActive is the only non-string value, so the amount and status stay as text exactly as
    ''' passed in.
    ''' </summary>
    Private Class BonoOption

        Private _codigo As String
        Private _nombre As String
        Private _amount As String
        Private _reference As String
        Private _status As String
        Private _isActive As Boolean

        ''' <summary>
        ''' Copies each argument straight into its field with no checks, so Nothing, empty or
        ''' duplicate values are kept and returned unchanged. Five parameters are strings, so
        ''' swapping two of them still compiles.
        ''' </summary>
        Public Sub New(ByVal codigoValue As String, ByVal nombreValue As String, ByVal amountValue As String, ByVal referenceValue As String, ByVal statusValue As String, ByVal isActiveValue As Boolean)
            _codigo = codigoValue
            _nombre = nombreValue
            _amount = amountValue
            _reference = referenceValue
            _status = statusValue
            _isActive = isActiveValue
        End Sub

        Public ReadOnly Property Codigo As String
            Get
                Return _codigo
            End Get
        End Property

        Public ReadOnly Property Nombre As String
            Get
                Return _nombre
            End Get
        End Property

        ''' <summary>
        ''' The amount is not parsed here, so any numeric conversion happens wherever it is read.
        ''' </summary>
        Public ReadOnly Property Amount As String
            Get
                Return _amount
            End Get
        End Property

        Public ReadOnly Property Reference As String
            Get
                Return _reference
            End Get
        End Property

        Public ReadOnly Property Status As String
            Get
                Return _status
            End Get
        End Property

        Public ReadOnly Property IsActive As Boolean
            Get
                Return _isActive
            End Get
        End Property

    End Class

    ''' <summary>
    ''' Has Detail and Note text where BonoOption has an active flag, and is not related to
    ''' BonoOption.
    ''' </summary>
    Private Class DebtRecordDetailed

        Private _codigo As String
        Private _nombre As String
        Private _detail As String
        Private _amount As String
        Private _reference As String
        Private _status As String
        Private _note As String

        ''' <summary>
        ''' All seven parameters are strings and none is validated, so arguments passed in the wrong
        ''' order compile and mix up the properties.
        ''' </summary>
        Public Sub New(ByVal codigoValue As String, ByVal nombreValue As String, ByVal detailValue As String, ByVal amountValue As String, ByVal referenceValue As String, ByVal statusValue As String, ByVal noteValue As String)
            _codigo = codigoValue
            _nombre = nombreValue
            _detail = detailValue
            _amount = amountValue
            _reference = referenceValue
            _status = statusValue
            _note = noteValue
        End Sub

        Public ReadOnly Property Codigo As String
            Get
                Return _codigo
            End Get
        End Property

        Public ReadOnly Property Nombre As String
            Get
                Return _nombre
            End Get
        End Property

        Public ReadOnly Property Detail As String
            Get
                Return _detail
            End Get
        End Property

        Public ReadOnly Property Amount As String
            Get
                Return _amount
            End Get
        End Property

        Public ReadOnly Property Reference As String
            Get
                Return _reference
            End Get
        End Property

        Public ReadOnly Property Status As String
            Get
                Return _status
            End Get
        End Property

        ''' <summary>
        ''' Returns Nothing if Nothing was passed for the note.
        ''' </summary>
        Public ReadOnly Property Note As String
            Get
                Return _note
            End Get
        End Property

    End Class

End Class
