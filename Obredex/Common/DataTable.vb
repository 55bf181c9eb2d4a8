Namespace ObredexCommon
    ''' <summary>
    ''' A DataTable whose rows are read by index, as Dt(i)("KOLON") in the forms that import
    ''' ObredexCommon.
    ''' </summary>
    Public Class DataTable
        Inherits System.Data.DataTable

        Default Public ReadOnly Property Item(Index As Integer) As DataRow
            Get
                Return Rows(Index)
            End Get
        End Property
    End Class
End Namespace
