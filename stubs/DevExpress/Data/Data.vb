' Stand-in for the DevExpress control library: DevExpress.Data (sort order, selection change
' arguments, data dictionary interface).
Namespace DevExpress.Data

    Public Enum ColumnSortOrder
        None
        Ascending
        Descending
    End Enum

    Public Class SelectionChangedEventArgs
        Inherits EventArgs

        Public Sub New()
            Me.New(CollectionChangeAction.Refresh, Integer.MinValue)
        End Sub
        Public Sub New(action As CollectionChangeAction, controllerRow As Integer)
            Me.Action = action : Me.ControllerRow = controllerRow
        End Sub

        Public ReadOnly Property Action As CollectionChangeAction
        Public ReadOnly Property ControllerRow As Integer
    End Class

    Public Delegate Sub SelectionChangedEventHandler(sender As Object, e As SelectionChangedEventArgs)

    Public Interface IDataDictionary
        Function GetDataSourceDisplayName() As String
        Function GetObjectDisplayName(dataMember As String) As String
    End Interface

End Namespace
