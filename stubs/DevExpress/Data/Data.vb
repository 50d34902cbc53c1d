' Stand-in for the DevExpress WinForms suite (DevExpress.Data: summary and data-event types), written from this program's calls.
Imports System.ComponentModel

Namespace DevExpress.Data

    ''' <summary>
    ''' Declares summary, unbound-column and sort enumerations plus event-argument and
    ''' unbound-source types, which only hold what is set on them: IsGroupSummary is just the
    ''' inverse of IsTotalSummary, and BeginInit and EndInit do nothing.
    ''' </summary>
    Public Enum SummaryItemType
        Sum
        Min
        Max
        Count
        Average
        Custom
        None
    End Enum

    Public Enum CustomSummaryProcess
        Start
        Calculate
        Finalize
    End Enum

    Public Enum UnboundColumnType
        Bound
        [Integer]
        [Decimal]
        [DateTime]
        [String]
        [Boolean]
        [Object]
    End Enum

    Public Enum ColumnSortOrder
        None
        Ascending
        Descending
    End Enum

    ''' <summary>Arguments of CustomSummaryCalculate: Start once, Calculate per row, Finalize once.</summary>
    Public Class CustomSummaryEventArgs
        Inherits EventArgs
        Public Property SummaryProcess As CustomSummaryProcess
        Public Property TotalValue As Object
        Public Property FieldValue As Object
        Public Property RowHandle As Integer
        Public Property Item As Object
        Public Property IsTotalSummary As Boolean = True
        Public ReadOnly Property IsGroupSummary As Boolean
            Get
                Return Not IsTotalSummary
            End Get
        End Property
    End Class

    Public Delegate Sub CustomSummaryEventHandler(sender As Object, e As CustomSummaryEventArgs)

    Public Class SelectionChangedEventArgs
        Inherits EventArgs
        Public Sub New(action As CollectionChangeAction, controllerRow As Integer)
            Me.Action = action
            Me.ControllerRow = controllerRow
        End Sub
        Public ReadOnly Property Action As CollectionChangeAction
        Public ReadOnly Property ControllerRow As Integer
    End Class

    ''' <summary>Raised when the find-panel text changes.</summary>
    Public Class ParseFindPanelTextEventArgs
        Inherits EventArgs
        Public Sub New(findPanelText As String)
            Me.FindPanelText = findPanelText
        End Sub
        Public ReadOnly Property FindPanelText As String
    End Class

    ''' <summary>Designer-only unbound data source (no rows are ever read from it).</summary>
    Public Class UnboundSource
        Inherits Component
        Implements ISupportInitialize
        Public Sub New(container As IContainer)
            If container IsNot Nothing Then container.Add(Me)
        End Sub
        Public ReadOnly Property Properties As New List(Of UnboundSourceProperty)
        Public Sub BeginInit() Implements ISupportInitialize.BeginInit
        End Sub
        Public Sub EndInit() Implements ISupportInitialize.EndInit
        End Sub
    End Class

    Public Class UnboundSourceProperty
        Public Property Name As String
        Public Property DisplayName As String
        Public Property PropertyType As Type
    End Class

End Namespace
