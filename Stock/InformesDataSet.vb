Imports System.Data.OleDb

''' <summary>
''' The typed data set of frmGrafico's report (its .xsd is missing): the table Informes of the
''' reports database, read through the part's reports connection (AppState.SecondaryConnection).
''' </summary>
Public Class InformesDataSet
    Inherits DataSet

    Public Sub New()
        Tables.Add(New DataTable("Informes"))
    End Sub

    Public ReadOnly Property Informes As DataTable
        Get
            Return Tables("Informes")
        End Get
    End Property
End Class

Namespace InformesDataSetTableAdapters

    ''' <summary>Fills the table Informes from the reports database.</summary>
    Public Class InformesTableAdapter
        Public Property ClearBeforeFill As Boolean = True

        Public Function Fill(tabla As DataTable) As Integer
            If ClearBeforeFill Then tabla.Clear()
            Using adaptador As New OleDbDataAdapter("SELECT * FROM Informes", AppShared.AppState.SecondaryConnection)
                Return adaptador.Fill(tabla)
            End Using
        End Function
    End Class

    ''' <summary>Holds the data set's table adapters and the order in which updates are sent.</summary>
    Public Class TableAdapterManager
        Public Enum UpdateOrderOption
            InsertUpdateDelete = 0
            UpdateInsertDelete = 1
        End Enum

        Public Property BackupDataSetBeforeUpdate As Boolean
        Public Property InformesTableAdapter As InformesTableAdapter
        Public Property UpdateOrder As UpdateOrderOption
    End Class
End Namespace
