' Stand-in for the DevExpress WinForms grid: the DevExpress.Data types (summary kinds, sort order, selection and deletion event args) the files use.

Namespace DevExpress.Data

    Public Enum SummaryItemType
        Sum = 0
        Count = 3
    End Enum

    Public Enum ColumnSortOrder
        None = 0
        Ascending = 1
        Descending = 2
    End Enum

    Public Class SelectionChangedEventArgs
        Inherits EventArgs
    End Class

    Public Delegate Sub SelectionChangedEventHandler(sender As Object, e As SelectionChangedEventArgs)

    Public Class RowDeletedEventArgs
        Inherits EventArgs
    End Class

    Public Delegate Sub RowDeletedEventHandler(sender As Object, e As RowDeletedEventArgs)

End Namespace

Namespace DevExpress.Data.Mask

    ''' <summary>Names the numeric mask kind in an editor's MaskSettings.</summary>
    Public Class NumericMaskManager
    End Class

End Namespace
