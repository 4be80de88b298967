Namespace ObredexCommon

    ''' <summary>A DataTable whose rows are also read by position: dt(i)("COLUMN").</summary>
    Public Class DataTable
        Inherits System.Data.DataTable

        Default Public ReadOnly Property Item(index As Integer) As DataRow
            Get
                Return Rows(index)
            End Get
        End Property
    End Class

End Namespace
