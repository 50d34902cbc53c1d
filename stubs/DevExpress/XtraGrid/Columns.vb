' Stand-in for the DevExpress WinForms suite (DevExpress.XtraGrid: columns, summary items, format rules), written from this program's calls.
Imports System.ComponentModel
Imports DevExpress.Data
Imports DevExpress.Utils
Imports DevExpress.XtraGrid.Views.Base

Namespace DevExpress.XtraGrid.Columns

    Public Class OptionsColumn
        Public Property AllowEdit As Boolean = True
        Public Property [ReadOnly] As Boolean
        Public Property AllowMerge As DefaultBoolean = DefaultBoolean.Default
        Public Property AllowSort As DefaultBoolean = DefaultBoolean.Default
        Public Property ShowInCustomizationForm As Boolean = True
    End Class

    ''' <summary>A column's own filter, as criteria text (e.g. "[Α/Α] > -1").</summary>
    Public Class ColumnFilterInfo
        Public Sub New()
            Me.New("")
        End Sub
        Public Sub New(filterString As String)
            Me.FilterString = If(filterString, "")
        End Sub
        Public ReadOnly Property FilterString As String
        Public Overrides Function ToString() As String
            Return FilterString
        End Function
    End Class

    ''' <summary>A grid column: bound to FieldName of the data source (or unbound, filled by CustomUnboundColumnData).</summary>
    <ToolboxItem(False), DesignTimeVisible(False)>
    Public Class GridColumn
        Inherits Component

        Private Shared _orderSeed As Double
        Friend _view As ColumnView
        Friend _visible As Boolean
        Friend _order As Double
        Private _fieldName As String = ""
        Private _width As Integer = 75
        Private _summary As GridColumnSummaryItemCollection
        Private _defaultSummary As GridColumnSummaryItem
        Private _filterInfo As New ColumnFilterInfo()
        Private _columnEdit As DevExpress.XtraEditors.Repository.RepositoryItem
        Private _defaultEdit As DevExpress.XtraEditors.Repository.RepositoryItem

        Public Sub New()
            _orderSeed += 1
            _order = _orderSeed
        End Sub

        Public Property Name As String = ""
        Public Property Caption As String = ""
        Public Property Tag As Object
        Public Property ToolTip As String = ""
        Public Property MinWidth As Integer = 20
        Public Property UnboundType As UnboundColumnType = UnboundColumnType.Bound
        Friend Property SortOrder As ColumnSortOrder = ColumnSortOrder.None
        Friend Property SortIndex As Integer = -1
        Public ReadOnly Property OptionsColumn As New OptionsColumn()
        Public ReadOnly Property DisplayFormat As New FormatInfo()
        Public ReadOnly Property AppearanceCell As New AppearanceObject()
        Public ReadOnly Property AppearanceHeader As New AppearanceObject()

        Public Property FieldName As String
            Get
                Return _fieldName
            End Get
            Set(value As String)
                _fieldName = If(value, "")
                If _view IsNot Nothing Then _view.OnColumnsChanged()
            End Set
        End Property

        Public Property Width As Integer
            Get
                Return _width
            End Get
            Set(value As Integer)
                _width = Math.Max(value, 0)
                If _view IsNot Nothing Then _view.OnLayoutChanged()
            End Set
        End Property

        ''' <summary>Index in the view's Columns collection.</summary>
        Public ReadOnly Property AbsoluteIndex As Integer
            Get
                If _view Is Nothing Then Return -1
                Return _view.Columns.IndexOf(Me)
            End Get
        End Property

        Public Property Visible As Boolean
            Get
                Return _visible
            End Get
            Set(value As Boolean)
                If value = _visible Then Return
                _visible = value
                If value Then
                    _orderSeed += 1
                    _order = If(_view IsNot Nothing, _view.MaxColumnOrder() + 1, _orderSeed)
                End If
                If _view IsNot Nothing Then _view.OnColumnsChanged()
            End Set
        End Property

        ''' <summary>Position among the view's visible columns; -1 when hidden. Setting it shows the column at that position.</summary>
        Public Property VisibleIndex As Integer
            Get
                If Not _visible Then Return -1
                If _view Is Nothing Then Return -1
                Return _view.VisibleColumns.IndexOf(Me)
            End Get
            Set(value As Integer)
                If value < 0 Then
                    Visible = False
                    Return
                End If
                _visible = True
                If _view Is Nothing Then
                    _order = value
                Else
                    _view.MoveColumnTo(Me, value)
                End If
            End Set
        End Property

        Public Property ColumnEdit As DevExpress.XtraEditors.Repository.RepositoryItem
            Get
                Return _columnEdit
            End Get
            Set(value As DevExpress.XtraEditors.Repository.RepositoryItem)
                _columnEdit = value
                If _view IsNot Nothing Then _view.OnLayoutChanged()
            End Set
        End Property

        ''' <summary>The editor settings used for the cells: ColumnEdit, or a default text editor.</summary>
        Public ReadOnly Property RealColumnEdit As DevExpress.XtraEditors.Repository.RepositoryItem
            Get
                If _columnEdit IsNot Nothing Then Return _columnEdit
                ' When ColumnEdit is unset, this stub always falls back to a plain text editor,
                ' whatever the column's data type, unlike DevExpress, whose grid picks a default
                ' editor by data type, such as a check editor for Boolean columns.
                If _defaultEdit Is Nothing Then _defaultEdit = New DevExpress.XtraEditors.Repository.RepositoryItemTextEdit()
                Return _defaultEdit
            End Get
        End Property

        ''' <summary>True when the cells cannot be edited (column or view read-only).</summary>
        Public ReadOnly Property [ReadOnly] As Boolean
            Get
                If OptionsColumn.ReadOnly OrElse Not OptionsColumn.AllowEdit Then Return True
                If _view IsNot Nothing Then Return Not _view.IsEditableView
                Return False
            End Get
        End Property

        Public ReadOnly Property Summary As GridColumnSummaryItemCollection
            Get
                If _summary Is Nothing Then _summary = New GridColumnSummaryItemCollection(Me)
                Return _summary
            End Get
        End Property

        ''' <summary>The column's first footer summary (an empty one when none was added).</summary>
        Public ReadOnly Property SummaryItem As GridColumnSummaryItem
            Get
                If Summary.Count > 0 Then Return Summary(0)
                If _defaultSummary Is Nothing Then
                    _defaultSummary = New GridColumnSummaryItem(SummaryItemType.None, "", "")
                    _defaultSummary._column = Me
                End If
                Return _defaultSummary
            End Get
        End Property

        Public ReadOnly Property SummaryText As String
            Get
                Return SummaryItem.SummaryText
            End Get
        End Property

        Public Property FilterInfo As ColumnFilterInfo
            Get
                Return _filterInfo
            End Get
            Set(value As ColumnFilterInfo)
                _filterInfo = If(value, New ColumnFilterInfo())
                If _view IsNot Nothing Then _view.OnColumnFilterInfoChanged(Me)
            End Set
        End Property

        Friend Sub SetFilterInfoSilently(value As ColumnFilterInfo)
            _filterInfo = If(value, New ColumnFilterInfo())
        End Sub

        ''' <summary>The caption shown in the header: Caption, or the field name.</summary>
        Friend Function GetCaption() As String
            If Not String.IsNullOrEmpty(Caption) Then Return Caption
            Return _fieldName
        End Function

        Public Overrides Function ToString() As String
            Return GetCaption()
        End Function

        ''' <summary>Copies the settings (not the view) into another column (detail views are built from their pattern).</summary>
        Friend Overridable Sub AssignTo(c As GridColumn)
            c.Name = Name : c.Caption = Caption : c.Tag = Tag : c.ToolTip = ToolTip : c.MinWidth = MinWidth
            c._fieldName = _fieldName : c._width = _width : c._visible = _visible : c._order = _order
            c.UnboundType = UnboundType : c.SortOrder = SortOrder : c.SortIndex = SortIndex
            c._columnEdit = _columnEdit
            c.DisplayFormat.Assign(DisplayFormat)
            c.AppearanceCell.Assign(AppearanceCell) : c.AppearanceHeader.Assign(AppearanceHeader)
            c.OptionsColumn.AllowEdit = OptionsColumn.AllowEdit : c.OptionsColumn.ReadOnly = OptionsColumn.ReadOnly
            c.OptionsColumn.AllowMerge = OptionsColumn.AllowMerge : c.OptionsColumn.AllowSort = OptionsColumn.AllowSort
            c._filterInfo = _filterInfo
            For Each s In Summary
                c.Summary.Add(New GridColumnSummaryItem(s.SummaryType, s.FieldName, s.DisplayFormat) With {.Tag = s.Tag})
            Next
        End Sub
    End Class

    ''' <summary>The columns of a view, reachable by index or by field name.</summary>
    Public Class GridColumnCollection
        Inherits DevExpress.Utils.ItemCollection(Of GridColumn)
        Private ReadOnly _view As ColumnView

        Public Sub New(view As ColumnView)
            _view = view
        End Sub

        ''' <summary>The column with that field name (or, failing that, that name); Nothing when there is none.</summary>
        Default Public Overloads ReadOnly Property Item(fieldName As String) As GridColumn
            Get
                Return ColumnByFieldName(fieldName)
            End Get
        End Property

        Public Function ColumnByFieldName(fieldName As String) As GridColumn
            If fieldName Is Nothing Then Return Nothing
            For Each c In Me
                If String.Equals(c.FieldName, fieldName, StringComparison.Ordinal) Then Return c
            Next
            For Each c In Me
                If String.Equals(c.FieldName, fieldName, StringComparison.OrdinalIgnoreCase) Then Return c
            Next
            For Each c In Me
                If Not String.IsNullOrEmpty(c.Name) AndAlso c.Name = fieldName Then Return c
            Next
            Return Nothing
        End Function

        Protected Overrides Sub InsertItem(index As Integer, item As GridColumn)
            If item Is Nothing OrElse Contains(item) Then Return
            MyBase.InsertItem(index, item)
            item._view = _view
            _view.OnColumnAdded(item)
        End Sub

        Protected Overrides Sub RemoveItem(index As Integer)
            Dim c = Me(index)
            MyBase.RemoveItem(index)
            _view.OnColumnRemoved(c)
            c._view = Nothing
        End Sub

        Protected Overrides Sub ClearItems()
            Dim old = Me.ToList()
            MyBase.ClearItems()
            For Each c In old
                _view.OnColumnRemoved(c)
                c._view = Nothing
            Next
        End Sub

        Protected Overrides Sub SetItem(index As Integer, item As GridColumn)
            RemoveItem(index)
            InsertItem(index, item)
        End Sub
    End Class

    ''' <summary>A column of a layout (card) view.</summary>
    Partial Public Class LayoutViewColumn
        Inherits GridColumn
        Public Sub New()
            _visible = True
        End Sub
        Public Property UnboundDataType As Type
    End Class

End Namespace

Namespace DevExpress.XtraGrid

    ''' <summary>A summary computed by the grid over the rows that pass the current filter.</summary>
    Public Class GridSummaryItem
        Private _summaryType As SummaryItemType = SummaryItemType.None
        Private _fieldName As String = ""
        Private _displayFormat As String = ""
        Friend _value As Object

        Public Sub New()
        End Sub
        Public Sub New(summaryType As SummaryItemType, fieldName As String, displayFormat As String)
            _summaryType = summaryType
            _fieldName = If(fieldName, "")
            _displayFormat = If(displayFormat, "")
        End Sub

        Public Property Tag As Object
        Public Property Name As String = ""

        Public Property SummaryType As SummaryItemType
            Get
                Return _summaryType
            End Get
            Set(value As SummaryItemType)
                _summaryType = value : Invalidate()
            End Set
        End Property

        Public Property FieldName As String
            Get
                Return _fieldName
            End Get
            Set(value As String)
                _fieldName = If(value, "") : Invalidate()
            End Set
        End Property

        Public Property DisplayFormat As String
            Get
                Return _displayFormat
            End Get
            Set(value As String)
                _displayFormat = If(value, "")
            End Set
        End Property

        Friend Overridable ReadOnly Property OwnerView As ColumnView
            Get
                Return Nothing
            End Get
        End Property

        Friend Sub Invalidate()
            Dim v = OwnerView
            If v IsNot Nothing Then v.InvalidateSummaries()
        End Sub

        ''' <summary>The computed value (Decimal for sums and averages, Integer for counts; Nothing for no rows or no summary).</summary>
        Public ReadOnly Property SummaryValue As Object
            Get
                Dim v = OwnerView
                If v IsNot Nothing Then v.EnsureSummaries()
                Return _value
            End Get
        End Property

        Public ReadOnly Property SummaryText As String
            Get
                Return GetDisplayText(SummaryValue, False)
            End Get
        End Property

        ''' <summary>The value formatted with DisplayFormat ("{0:N2} €", "N2" ...).</summary>
        Public Overridable Function GetDisplayText(val As Object, isExporting As Boolean) As String
            If _summaryType = SummaryItemType.None Then Return ""
            If val Is Nothing OrElse TypeOf val Is DBNull Then val = If(_summaryType = SummaryItemType.Count, CObj(0), Nothing)
            Dim fmt = _displayFormat
            Try
                If fmt = "" Then
                    If val Is Nothing Then Return ""
                    Return Convert.ToString(val)
                End If
                If fmt.Contains("{") Then Return String.Format(fmt, val)
                If TypeOf val Is IFormattable Then Return DirectCast(val, IFormattable).ToString(fmt, Nothing)
                Return Convert.ToString(val)
            Catch ex As FormatException
                Return Convert.ToString(val)
            End Try
        End Function

        Public Overrides Function ToString() As String
            Return SummaryText
        End Function
    End Class

    ''' <summary>A footer summary of a column.</summary>
    Public Class GridColumnSummaryItem
        Inherits GridSummaryItem
        Friend _column As Columns.GridColumn

        Public Sub New()
        End Sub
        Public Sub New(summaryType As SummaryItemType, fieldName As String, displayFormat As String)
            MyBase.New(summaryType, fieldName, displayFormat)
        End Sub
        Public Sub New(summaryType As SummaryItemType, fieldName As String, displayFormat As String, tag As Object)
            MyBase.New(summaryType, fieldName, displayFormat)
            Me.Tag = tag
        End Sub

        Public ReadOnly Property Column As Columns.GridColumn
            Get
                Return _column
            End Get
        End Property

        Friend Overrides ReadOnly Property OwnerView As ColumnView
            Get
                If _column Is Nothing Then Return Nothing
                Return _column._view
            End Get
        End Property
    End Class

    ''' <summary>A group summary (kept; the stand-in grid does not group rows, so it is never shown).</summary>
    Public Class GridGroupSummaryItem
        Inherits GridSummaryItem
        Public Sub New()
        End Sub
        Public Sub New(summaryType As SummaryItemType, fieldName As String, showInColumn As Columns.GridColumn, displayFormat As String)
            MyBase.New(summaryType, fieldName, displayFormat)
            Me.ShowInGroupColumnFooter = showInColumn
        End Sub
        Public Property ShowInGroupColumnFooter As Columns.GridColumn
    End Class

    Public Class GridColumnSummaryItemCollection
        Inherits System.Collections.ObjectModel.Collection(Of GridColumnSummaryItem)
        Private ReadOnly _column As Columns.GridColumn

        Friend Sub New(column As Columns.GridColumn)
            _column = column
        End Sub

        Public Overloads Function Add(summaryType As SummaryItemType, fieldName As String, displayFormat As String) As GridColumnSummaryItem
            Dim it As New GridColumnSummaryItem(summaryType, fieldName, displayFormat)
            Add(it)
            Return it
        End Function

        Protected Overrides Sub InsertItem(index As Integer, item As GridColumnSummaryItem)
            If item Is Nothing Then Return
            item._column = _column
            If item.FieldName = "" Then item.FieldName = _column.FieldName
            MyBase.InsertItem(index, item)
            item.Invalidate()
        End Sub

        Protected Overrides Sub RemoveItem(index As Integer)
            Dim it = Me(index)
            MyBase.RemoveItem(index)
            it.Invalidate()
            it._column = Nothing
        End Sub

        Protected Overrides Sub ClearItems()
            For Each it In Me
                it._column = Nothing
            Next
            MyBase.ClearItems()
            If _column._view IsNot Nothing Then _column._view.InvalidateSummaries()
        End Sub
    End Class

    Public Class GridGroupSummaryItemCollection
        Inherits System.Collections.ObjectModel.Collection(Of GridGroupSummaryItem)

        Public Overloads Function Add(summaryType As SummaryItemType, fieldName As String, showInColumn As Columns.GridColumn, displayFormat As String) As GridGroupSummaryItem
            Dim it As New GridGroupSummaryItem(summaryType, fieldName, showInColumn, displayFormat)
            Add(it)
            Return it
        End Function

        Public Sub AddRange(items As IEnumerable(Of GridSummaryItem))
            For Each it In items
                Add(DirectCast(it, GridGroupSummaryItem))
            Next
        End Sub
    End Class

    ''' <summary>A conditional-format rule of a column (kept; painted as a plain cell).</summary>
    Public Class GridFormatRule
        Public Property Column As Columns.GridColumn
        Public Property Rule As Object
    End Class

    Public Class GridFormatRuleCollection
        Inherits System.Collections.ObjectModel.Collection(Of GridFormatRule)
    End Class

End Namespace
