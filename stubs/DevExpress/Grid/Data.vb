' Stand-in for the DevExpress WinForms grid: the DevExpress.Data types (summary kinds, sort order, selection and deletion event args) the files use.
Imports System.ComponentModel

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

        Public Sub New(action As CollectionChangeAction, controllerRow As Integer)
            Me.Action = action
            Me.ControllerRow = controllerRow
        End Sub

        Public ReadOnly Property Action As CollectionChangeAction
        Public ReadOnly Property ControllerRow As Integer
    End Class

    Public Delegate Sub SelectionChangedEventHandler(sender As Object, e As SelectionChangedEventArgs)

    Public Class RowDeletedEventArgs
        Inherits EventArgs

        Public Sub New(rowHandle As Integer, row As Object)
            Me.RowHandle = rowHandle
            Me.Row = row
        End Sub

        Public ReadOnly Property RowHandle As Integer
        Public ReadOnly Property Row As Object
    End Class

    Public Delegate Sub RowDeletedEventHandler(sender As Object, e As RowDeletedEventArgs)

End Namespace

Namespace DevExpress.Data.Mask

    ''' <summary>Names the numeric mask kind in an editor's MaskSettings.</summary>
    Public Class NumericMaskManager
    End Class

End Namespace
