' Stand-in for the DevExpress WinForms suite (DevExpress.XtraGrid.Views.Base: BaseView and ColumnView, the grid's data engine), written from this program's calls.
' A ColumnView reads its rows from a list source (DataTable/DataView/BindingSource/IList). Row handles 0..RowCount-1 are
' positions in the current filter and sort; each maps to an index of the list source (GetDataSourceRowIndex).
Imports System.ComponentModel
Imports System.Globalization
Imports DevExpress.Data
Imports DevExpress.Data.Filtering
Imports DevExpress.Utils
Imports DevExpress.XtraGrid.Columns

Namespace DevExpress.XtraGrid.Views.Base

    ''' <summary>Base of all grid views.</summary>
    <ToolboxItem(False), DesignTimeVisible(False)>
    Public MustInherit Class BaseView
        Inherits Component
        Implements ISupportInitialize

        Friend _grid As GridControl
        Friend _pattern As BaseView
        Friend _parentView As BaseView
        Friend _sourceRowHandle As Integer = GridControl.InvalidRowHandle
        Friend _initCount As Integer
        Friend _updateCount As Integer

        Public Property Name As String = ""
        Public Property Tag As Object
        Public Property ViewCaption As String = ""
        Public Property DetailHeight As Integer = 350

        Public Event DataSourceChanged As EventHandler
        Public Event Click As EventHandler
        Public Event DoubleClick As EventHandler
        Public Event KeyDown As KeyEventHandler
        Public Event ValidatingEditor As DevExpress.XtraEditors.Controls.BaseContainerValidateEditorEventHandler

        Public Property GridControl As GridControl
            Get
                Return _grid
            End Get
            Set(value As GridControl)
                _grid = value
            End Set
        End Property

        Friend ReadOnly Property IsDetailView As Boolean
            Get
                Return _parentView IsNot Nothing
            End Get
        End Property

        Public Sub BeginInit() Implements ISupportInitialize.BeginInit
            _initCount += 1
        End Sub

        Public Sub EndInit() Implements ISupportInitialize.EndInit
            If _initCount > 0 Then _initCount -= 1
        End Sub

        Public Overridable Sub BeginUpdate()
            _updateCount += 1
        End Sub

        Public Overridable Sub EndUpdate()
            If _updateCount > 0 Then _updateCount -= 1
            If _updateCount = 0 Then LayoutChanged()
        End Sub

        Public Overridable Sub LayoutChanged()
            If _grid IsNot Nothing Then _grid.OnViewLayoutChanged(Me)
        End Sub

        ''' <summary>
        ''' In this stub the base view's RefreshData does nothing, while a DevExpress view reloads
        ''' its data. Only the ColumnView override further down re-reads and re-filters the rows.
        ''' </summary>
        Public Overridable Sub RefreshData()
        End Sub

        Public Sub Focus()
            If _grid IsNot Nothing Then
                _grid.FocusedView = Me
                _grid.Focus()
            End If
        End Sub

        Friend Sub RaiseDataSourceChanged()
            RaiseEvent DataSourceChanged(Me, EventArgs.Empty)
        End Sub

        Friend Sub RaiseClick(e As EventArgs)
            RaiseEvent Click(Me, e)
        End Sub

        Friend Sub RaiseDoubleClick(e As EventArgs)
            RaiseEvent DoubleClick(Me, e)
        End Sub

        Friend Sub RaiseKeyDown(e As KeyEventArgs)
            RaiseEvent KeyDown(Me, e)
        End Sub

        Friend Sub OnValidatingEditor(e As DevExpress.XtraEditors.Controls.BaseContainerValidateEditorEventArgs)
            RaiseEvent ValidatingEditor(Me, e)
        End Sub

        ''' <summary>Detail views raise the events of their pattern view (the handlers get the detail view as sender).</summary>
        Friend Overridable Sub CopyEventsTo(v As BaseView)
            v.DataSourceChangedEvent = DataSourceChangedEvent
            v.ClickEvent = ClickEvent
            v.DoubleClickEvent = DoubleClickEvent
            v.KeyDownEvent = KeyDownEvent
            v.ValidatingEditorEvent = ValidatingEditorEvent
        End Sub

        Public Overridable Function PostEditor() As Boolean
            Return True
        End Function

        ' ---- export (visible columns and rows in the current order and filter) ----

        Public Sub ExportToXlsx(filePath As String, options As DevExpress.XtraPrinting.XlsxExportOptions)
            DevExpress.XtraGrid.GridExporter.ExportXlsx(Me, filePath, options)
        End Sub

        Public Sub ExportToPdf(filePath As String)
            DevExpress.XtraGrid.GridExporter.ExportPdf(Me, filePath)
        End Sub

        Public Sub ExportToDocx(filePath As String, options As DevExpress.XtraPrinting.DocxExportOptions)
            DevExpress.XtraGrid.GridExporter.ExportDocx(Me, filePath, options)
        End Sub

        ' ---- layout (columns, bands, summaries, sort and filter as XML; unknown layouts are ignored) ----

        Public Sub SaveLayoutToStream(stream As IO.Stream)
            DevExpress.XtraGrid.GridLayoutSerializer.Save(Me, stream)
        End Sub

        Public Sub RestoreLayoutFromStream(stream As IO.Stream)
            DevExpress.XtraGrid.GridLayoutSerializer.Restore(Me, stream)
        End Sub

        Public Sub SaveLayoutToXml(xmlFile As String)
            Using fs As New IO.FileStream(xmlFile, IO.FileMode.Create, IO.FileAccess.Write)
                SaveLayoutToStream(fs)
            End Using
        End Sub

        Public Sub RestoreLayoutFromXml(xmlFile As String)
            If Not IO.File.Exists(xmlFile) Then Return
            Using fs As New IO.FileStream(xmlFile, IO.FileMode.Open, IO.FileAccess.Read)
                RestoreLayoutFromStream(fs)
            End Using
        End Sub

        Public Overrides Function ToString() As String
            Return Name
        End Function
    End Class

    ''' <summary>A view with columns: the data engine (rows in filter and sort order, values, display text, summaries, selection, editing).</summary>
    Public MustInherit Class ColumnView
        Inherits BaseView

        Private ReadOnly _columns As GridColumnCollection
        Private _dataSource As Object
        Private _list As IList
        Private _props As PropertyDescriptorCollection
        Private _rows As New List(Of Integer)
        Private _hardDirty As Boolean = True
        Private _softDirty As Boolean
        Private _rebuilding As Boolean
        Private _inRowFilter As Boolean
        Private _sortLock As Integer
        Private _focusedHandle As Integer = GridControl.InvalidRowHandle
        Private _focusedListIndex As Integer = -1
        Private _focusedColumn As GridColumn
        Private ReadOnly _selRows As New HashSet(Of Integer)
        Private ReadOnly _selCells As New HashSet(Of KeyValuePair(Of Integer, GridColumn))
        Private ReadOnly _unboundValues As New Dictionary(Of String, Object)
        Private _filterString As String = ""
        Private _filterNode As CriteriaNode
        Private _filterEnabled As Boolean = True
        Private _findText As String = ""
        Private _summariesValid As Boolean
        Private _computingSummaries As Boolean
        Private _lastRowCount As Integer = -1
        Private _activeEditor As DevExpress.XtraEditors.BaseEdit
        Private _editHandle As Integer = GridControl.InvalidRowHandle
        Private _editColumn As GridColumn
        Private _editModified As Boolean
        Private _posting As Boolean

        Public Event CellValueChanged As CellValueChangedEventHandler
        Public Event CellValueChanging As CellValueChangedEventHandler
        Public Event ColumnFilterChanged As EventHandler
        Public Event CustomColumnDisplayText(sender As Object, e As CustomColumnDisplayTextEventArgs)
        Public Event CustomRowFilter(sender As Object, e As RowFilterEventArgs)
        Public Event CustomUnboundColumnData(sender As Object, e As CustomColumnDataEventArgs)
        Public Event FocusedRowChanged(sender As Object, e As FocusedRowChangedEventArgs)
        Public Event SelectionChanged(sender As Object, e As SelectionChangedEventArgs)
        Public Event ParseFindPanelText(sender As Object, e As ParseFindPanelTextEventArgs)
        Public Event RowCountChanged As EventHandler
        Public Event ShownEditor As EventHandler

        Private ReadOnly _optionsFind As ColumnViewOptionsFind

        Public Sub New()
            _columns = CreateColumnCollection()
            _optionsFind = CreateOptionsFind()
            _optionsFind.Owner = Me
        End Sub

        Friend Overridable Function CreateOptionsFind() As ColumnViewOptionsFind
            Return New ColumnViewOptionsFind()
        End Function

        Public ReadOnly Property OptionsFind As ColumnViewOptionsFind
            Get
                Return _optionsFind
            End Get
        End Property

        Friend Sub OnFindBehaviorChanged()
            If _findText.Trim() = "" Then Return
            _hardDirty = True
            EnsureRows()
            NotifyData()
        End Sub

        Friend Overridable Function CreateColumnCollection() As GridColumnCollection
            Return New GridColumnCollection(Me)
        End Function

        Friend Overridable Function CreateColumn() As GridColumn
            Return New GridColumn()
        End Function

        Public ReadOnly Property Columns As GridColumnCollection
            Get
                Return _columns
            End Get
        End Property

        Public ReadOnly Property OptionsBehavior As New DevExpress.XtraGrid.Views.Grid.GridOptionsBehavior()
        Public ReadOnly Property OptionsSelection As New DevExpress.XtraGrid.Views.Grid.GridOptionsSelection()
        Public ReadOnly Property OptionsClipboard As New DevExpress.XtraGrid.Views.Grid.GridOptionsClipboard()
        Public ReadOnly Property OptionsPrint As New DevExpress.XtraGrid.Views.Grid.GridOptionsPrint()
        Public ReadOnly Property FormatRules As New GridFormatRuleCollection()

        Friend ReadOnly Property IsEditableView As Boolean
            Get
                Return OptionsBehavior.Editable AndAlso Not OptionsBehavior.ReadOnly
            End Get
        End Property

        ' =====================================================================
        ' Data source
        ' =====================================================================

        ''' <summary>The rows' source (for the main view: the GridControl's DataSource; for a detail view: the child rows).</summary>
        Public Property DataSource As Object
            Get
                Return _dataSource
            End Get
            Set(value As Object)
                SetDataSource(value)
            End Set
        End Property

        Friend Sub SetDataSource(value As Object)
            CloseEditorCore(False)
            DetachList()
            _dataSource = value
            _list = ResolveList(value, If(_grid IsNot Nothing AndAlso Not IsDetailView, _grid.DataMember, ""))
            If TypeOf _list Is ITypedList Then
                _props = DirectCast(_list, ITypedList).GetItemProperties(Nothing)
            ElseIf _list IsNot Nothing AndAlso _list.Count > 0 AndAlso _list(0) IsNot Nothing Then
                _props = TypeDescriptor.GetProperties(_list(0))
            Else
                _props = Nothing
            End If
            If TypeOf _list Is IBindingList Then AddHandler DirectCast(_list, IBindingList).ListChanged, AddressOf OnListChanged
            _selRows.Clear() : _selCells.Clear() : _unboundValues.Clear()
            _focusedListIndex = -1
            _focusedHandle = GridControl.InvalidRowHandle
            _lastRaisedListIndex = -2
            If _list IsNot Nothing AndAlso _columns.Count = 0 AndAlso OptionsBehavior.AutoPopulateColumns Then PopulateColumns()
            _hardDirty = True
            InvalidateSummaries()
            EnsureRows()
            RaiseDataSourceChanged()
            NotifyData()
        End Sub

        Private Shared Function ResolveList(src As Object, member As String) As IList
            If src Is Nothing Then Return Nothing
            If TypeOf src Is DataSet Then
                Dim ds = DirectCast(src, DataSet)
                If Not String.IsNullOrEmpty(member) AndAlso ds.Tables.Contains(member) Then Return ds.Tables(member).DefaultView
                If ds.Tables.Count > 0 Then Return ds.Tables(0).DefaultView
                Return Nothing
            End If
            If TypeOf src Is DataTable Then Return DirectCast(src, DataTable).DefaultView
            If TypeOf src Is IListSource Then Return DirectCast(src, IListSource).GetList()
            If TypeOf src Is IList Then Return DirectCast(src, IList)
            If TypeOf src Is IEnumerable Then
                Dim l As New ArrayList()
                For Each o In DirectCast(src, IEnumerable)
                    l.Add(o)
                Next
                Return l
            End If
            Return Nothing
        End Function

        Private Sub DetachList()
            If TypeOf _list Is IBindingList Then RemoveHandler DirectCast(_list, IBindingList).ListChanged, AddressOf OnListChanged
            _list = Nothing
        End Sub

        Private Sub OnListChanged(sender As Object, e As ListChangedEventArgs)
            Select Case e.ListChangedType
                Case ListChangedType.ItemChanged
                    _softDirty = True
                Case ListChangedType.ItemAdded
                    ShiftListIndexes(e.NewIndex, 1)
                    If _hardDirty OrElse _rebuilding Then _hardDirty = True Else IncrementalAdd(e.NewIndex)
                Case ListChangedType.ItemDeleted
                    ShiftListIndexes(e.NewIndex, -1)
                    If _hardDirty OrElse _rebuilding Then _hardDirty = True Else IncrementalDelete(e.NewIndex)
                Case ListChangedType.PropertyDescriptorAdded, ListChangedType.PropertyDescriptorDeleted, ListChangedType.PropertyDescriptorChanged
                    If TypeOf _list Is ITypedList Then _props = DirectCast(_list, ITypedList).GetItemProperties(Nothing)
                    _hardDirty = True
                Case Else
                    _selRows.Clear() : _selCells.Clear() : _unboundValues.Clear()
                    _hardDirty = True
            End Select
            InvalidateSummaries()
            If _grid IsNot Nothing Then _grid.OnViewDataChanged(Me, False)
        End Sub

        ''' <summary>Keeps selection, focus and unbound values on their rows when rows are inserted or deleted in the list.</summary>
        Private Sub ShiftListIndexes(index As Integer, delta As Integer)
            Dim sh = Function(i As Integer) As Integer
                         If delta < 0 AndAlso i = index Then Return -1
                         If i >= index Then Return i + delta
                         Return i
                     End Function
            Dim rows = _selRows.Select(sh).Where(Function(i) i >= 0).ToList()
            _selRows.Clear()
            For Each r In rows : _selRows.Add(r) : Next
            Dim cells = _selCells.Select(Function(kv) New KeyValuePair(Of Integer, GridColumn)(sh(kv.Key), kv.Value)).Where(Function(kv) kv.Key >= 0).ToList()
            _selCells.Clear()
            For Each c In cells : _selCells.Add(c) : Next
            If _focusedListIndex >= 0 Then _focusedListIndex = sh(_focusedListIndex)
            If _unboundValues.Count > 0 Then
                Dim old = _unboundValues.ToList()
                _unboundValues.Clear()
                For Each kv In old
                    Dim p = kv.Key.IndexOf(ChrW(1))
                    Dim li = sh(Integer.Parse(kv.Key.Substring(0, p), CultureInfo.InvariantCulture))
                    If li >= 0 Then _unboundValues(li.ToString(CultureInfo.InvariantCulture) & kv.Key.Substring(p)) = kv.Value
                Next
            End If
        End Sub

        ''' <summary>Creates a visible column for every field of the data source (replacing the existing columns).</summary>
        Public Overridable Sub PopulateColumns()
            If _props Is Nothing Then Return
            _columns.Clear()
            For Each pd As PropertyDescriptor In _props
                If GetType(IList).IsAssignableFrom(pd.PropertyType) Then Continue For
                Dim c = CreateColumn()
                c.FieldName = pd.Name
                c.Name = "col" & pd.Name
                c.Visible = True
                _columns.Add(c)
            Next
            OnColumnsPopulated()
        End Sub

        ''' <summary>Creates the columns for the fields of another source (the grid lookup's popup view).</summary>
        Public Sub PopulateColumns(dataSource As Object)
            Dim l = ResolveList(dataSource, "")
            If TypeOf l Is ITypedList Then _props = DirectCast(l, ITypedList).GetItemProperties(Nothing)
            PopulateColumns()
        End Sub

        Friend Overridable Sub OnColumnsPopulated()
        End Sub

        ''' <summary>The list source's field names (for exports and layouts).</summary>
        Friend ReadOnly Property ListSource As IList
            Get
                Return _list
            End Get
        End Property

        ' =====================================================================
        ' Columns
        ' =====================================================================

        Friend Overridable Sub OnColumnAdded(c As GridColumn)
            OnColumnsChanged()
        End Sub

        Friend Overridable Sub OnColumnRemoved(c As GridColumn)
            If _focusedColumn Is c Then _focusedColumn = Nothing
            _selCells.RemoveWhere(Function(kv) kv.Value Is c)
            If Not String.IsNullOrEmpty(c.FilterInfo.FilterString) Then _hardDirty = True
            OnColumnsChanged()
        End Sub

        Friend Sub OnColumnsChanged()
            InvalidateSummaries()
            OnLayoutChanged()
        End Sub

        Friend Sub OnLayoutChanged()
            If _updateCount > 0 OrElse _initCount > 0 Then Return
            If _grid IsNot Nothing Then _grid.OnViewLayoutChanged(Me)
        End Sub

        ''' <summary>The shown columns in display order.</summary>
        Friend Overridable ReadOnly Property VisibleColumns As List(Of GridColumn)
            Get
                Return _columns.Where(Function(c) c._visible).OrderBy(Function(c) c._order).ToList()
            End Get
        End Property

        Public Function GetVisibleColumn(visibleIndex As Integer) As GridColumn
            Dim vc = VisibleColumns
            If visibleIndex < 0 OrElse visibleIndex >= vc.Count Then Return Nothing
            Return vc(visibleIndex)
        End Function

        Friend Function MaxColumnOrder() As Double
            Dim m As Double = 0
            For Each c In _columns
                If c._visible AndAlso c._order > m Then m = c._order
            Next
            Return m
        End Function

        Friend Overridable Sub MoveColumnTo(col As GridColumn, index As Integer)
            Dim others = VisibleColumns.Where(Function(c) c IsNot col).ToList()
            If index >= others.Count Then
                others.Add(col)
            Else
                others.Insert(index, col)
            End If
            For i = 0 To others.Count - 1
                others(i)._order = i
            Next
            OnColumnsChanged()
        End Sub

        Public Property FocusedColumn As GridColumn
            Get
                If _focusedColumn IsNot Nothing AndAlso _focusedColumn._view Is Me Then Return _focusedColumn
                Return Nothing
            End Get
            Set(value As GridColumn)
                If value Is _focusedColumn Then Return
                CloseEditorCore(True)
                _focusedColumn = value
                If _grid IsNot Nothing Then _grid.OnViewFocusChanged(Me)
            End Set
        End Property

        ' =====================================================================
        ' Rows: filter, find and sort
        ' =====================================================================

        ''' <summary>Brings the row order up to date with data changes (rows added/removed, filter or sort changed).</summary>
        Friend Sub EnsureRows()
            If Not _hardDirty OrElse _rebuilding Then Return
            Rebuild()
        End Sub

        Private Sub Rebuild()
            _rebuilding = True
            Dim oldHandle = _focusedHandle
            Try
                _hardDirty = False
                _softDirty = False
                Dim rows As New List(Of Integer)
                Dim n = If(_list Is Nothing, 0, _list.Count)
                Dim crit As CriteriaNode = If(_filterEnabled, CombinedFilter(), Nothing)
                Dim findTerms = If(FindFilters, ParseFindText(), Nothing)
                For i = 0 To n - 1
                    If RowPasses(i, crit, findTerms) Then rows.Add(i)
                Next
                Dim sorts = SortColumns()
                If sorts.Count > 0 Then
                    Dim keys As New Dictionary(Of Integer, Object())
                    For Each li In rows
                        keys(li) = sorts.Select(Function(c) GetListValue(li, c)).ToArray()
                    Next
                    rows.Sort(Function(a, b)
                                  Dim ka = keys(a), kb = keys(b)
                                  For k = 0 To sorts.Count - 1
                                      Dim r = CriteriaNode.Compare(ka(k), kb(k))
                                      If r <> 0 Then Return If(sorts(k).SortOrder = ColumnSortOrder.Descending, -r, r)
                                  Next
                                  Return a.CompareTo(b)
                              End Function)
                End If
                _rows = rows
                ' focus stays on the same data row when it is still shown, else on the same position
                Dim newHandle As Integer
                Dim pos = If(_focusedListIndex >= 0, rows.IndexOf(_focusedListIndex), -1)
                If pos >= 0 Then
                    newHandle = pos
                ElseIf rows.Count = 0 Then
                    newHandle = GridControl.InvalidRowHandle
                ElseIf _focusedHandle >= 0 Then
                    newHandle = Math.Min(_focusedHandle, rows.Count - 1)
                Else
                    newHandle = 0
                End If
                _focusedHandle = newHandle
                _focusedListIndex = If(newHandle >= 0 AndAlso newHandle < rows.Count, rows(newHandle), -1)
                InvalidateSummaries()
            Finally
                _rebuilding = False
            End Try
            If _lastRowCount <> _rows.Count Then
                Dim first = _lastRowCount < 0
                _lastRowCount = _rows.Count
                If Not first Then RaiseEvent RowCountChanged(Me, EventArgs.Empty)
            End If
            RaiseFocusedRowChangedIfNeeded(oldHandle)
        End Sub

        ''' <summary>Whether a list row passes the filter, the find text and CustomRowFilter.</summary>
        Private Function RowPasses(li As Integer, crit As CriteriaNode, findTerms As List(Of FindTerm)) As Boolean
            Dim vis = True
            If crit IsNot Nothing Then
                Try
                    vis = CriteriaNode.IsTrue(crit.Evaluate(Function(f) GetListValueByField(li, f)))
                Catch ex As InvalidCastException
                    vis = False
                End Try
            End If
            If vis AndAlso findTerms IsNot Nothing Then vis = FindMatch(li, findTerms)
            If CustomRowFilterEvent IsNot Nothing Then
                Dim e As New RowFilterEventArgs(li, vis)
                _inRowFilter = True
                Try
                    RaiseEvent CustomRowFilter(Me, e)
                Finally
                    _inRowFilter = False
                End Try
                If e.Handled Then vis = e.Visible
            End If
            Return vis
        End Function

        Private Function SortColumns() As List(Of GridColumn)
            Return _columns.Where(Function(c) c.SortOrder <> ColumnSortOrder.None).OrderBy(Function(c) If(c.SortIndex < 0, Integer.MaxValue, c.SortIndex)).ToList()
        End Function

        Private Function CompareRows(a As Integer, b As Integer, sorts As List(Of GridColumn)) As Integer
            For Each c In sorts
                Dim r = CriteriaNode.Compare(GetListValue(a, c), GetListValue(b, c))
                If r <> 0 Then Return If(c.SortOrder = ColumnSortOrder.Descending, -r, r)
            Next
            Return a.CompareTo(b)
        End Function

        ''' <summary>A row was inserted into the list at li: shift the shown indexes and place the row if it passes the filter.</summary>
        Private Sub IncrementalAdd(li As Integer)
            For k = 0 To _rows.Count - 1
                If _rows(k) >= li Then _rows(k) += 1
            Next
            _rebuilding = True
            Try
                If Not RowPasses(li, If(_filterEnabled, CombinedFilter(), Nothing), If(FindFilters, ParseFindText(), Nothing)) Then Return
                Dim sorts = SortColumns()
                Dim lo = 0, hi = _rows.Count
                While lo < hi
                    Dim m = (lo + hi) \ 2
                    If CompareRows(_rows(m), li, sorts) < 0 Then lo = m + 1 Else hi = m
                End While
                _rows.Insert(lo, li)
            Finally
                _rebuilding = False
            End Try
            AfterIncrementalChange()
        End Sub

        Private Sub IncrementalDelete(li As Integer)
            _rows.Remove(li)
            For k = 0 To _rows.Count - 1
                If _rows(k) > li Then _rows(k) -= 1
            Next
            AfterIncrementalChange()
        End Sub

        Private Sub AfterIncrementalChange()
            Dim pos = If(_focusedListIndex >= 0, _rows.IndexOf(_focusedListIndex), -1)
            If pos >= 0 Then
                _focusedHandle = pos
            ElseIf _rows.Count = 0 Then
                _focusedHandle = GridControl.InvalidRowHandle
            Else
                _focusedHandle = Math.Max(0, Math.Min(_focusedHandle, _rows.Count - 1))
                _focusedListIndex = _rows(_focusedHandle)
            End If
            If _lastRowCount <> _rows.Count Then
                _lastRowCount = _rows.Count
                RaiseEvent RowCountChanged(Me, EventArgs.Empty)
            End If
            RaiseFocusedRowChangedIfNeeded(_focusedHandle)
        End Sub

        Private _lastRaisedFocus As Integer = GridControl.InvalidRowHandle
        Private _lastRaisedListIndex As Integer = -1

        Private Sub RaiseFocusedRowChangedIfNeeded(prev As Integer)
            If _lastRaisedFocus = _focusedHandle AndAlso _lastRaisedListIndex = _focusedListIndex Then Return
            Dim p = _lastRaisedFocus
            _lastRaisedFocus = _focusedHandle
            _lastRaisedListIndex = _focusedListIndex
            RaiseEvent FocusedRowChanged(Me, New FocusedRowChangedEventArgs(p, _focusedHandle))
        End Sub

        ''' <summary>Re-reads the rows from the data source, applying filter and sort again.</summary>
        Public Overrides Sub RefreshData()
            PostEditorCore()
            _hardDirty = True
            EnsureRows()
            NotifyData()
        End Sub

        Friend Sub NotifyData()
            If _grid IsNot Nothing Then _grid.OnViewDataChanged(Me, True)
        End Sub

        ''' <summary>Called by the UI before painting: applies pending value changes to filter and sort.</summary>
        Friend Sub ApplyPendingChanges()
            If _softDirty AndAlso _sortLock = 0 AndAlso _activeEditor Is Nothing Then _hardDirty = True
            EnsureRows()
        End Sub

        Public Sub BeginSort()
            _sortLock += 1
        End Sub

        Public Sub EndSort()
            If _sortLock > 0 Then _sortLock -= 1
            If _sortLock = 0 Then
                If _softDirty Then _hardDirty = True
                EnsureRows()
                NotifyData()
            End If
        End Sub

        Public Sub ClearSorting()
            For Each c In _columns
                c.SortOrder = ColumnSortOrder.None
                c.SortIndex = -1
            Next
            _hardDirty = True
            NotifyData()
        End Sub

        ''' <summary>Sorts by one column (header click); Nothing order clears.</summary>
        Friend Sub SortBy(col As GridColumn, order As ColumnSortOrder)
            For Each c In _columns
                If c IsNot col Then c.SortOrder = ColumnSortOrder.None : c.SortIndex = -1
            Next
            col.SortOrder = order
            col.SortIndex = If(order = ColumnSortOrder.None, -1, 0)
            _hardDirty = True
            NotifyData()
        End Sub

        ''' <summary>
        ''' ClearGrouping has an empty body in this stub, which has no grouping at all. In
        ''' DevExpress it removes the grouping from every grouped column.
        ''' </summary>
        Public Sub ClearGrouping()
        End Sub

        ' ---- filter ----

        ''' <summary>The filter as criteria text: the column filters and any other condition, joined with And.</summary>
        Public Property ActiveFilterString As String
            Get
                Dim parts As New List(Of String)
                For Each c In _columns
                    If c.FilterInfo IsNot Nothing AndAlso c.FilterInfo.FilterString <> "" Then parts.Add(c.FilterInfo.FilterString)
                Next
                If _filterString <> "" Then parts.Add(_filterString)
                If parts.Count = 0 Then Return ""
                If parts.Count = 1 Then Return parts(0)
                Return String.Join(" And ", parts.Select(Function(p) "(" & p & ")"))
            End Get
            Set(value As String)
                value = If(value, "").Trim()
                Dim node = CriteriaParser.Parse(value)
                For Each c In _columns
                    c.SetFilterInfoSilently(Nothing)
                Next
                _filterString = value
                _filterNode = node
                _filterEnabled = True
                OnFilterChanged()
            End Set
        End Property

        Public Property ActiveFilterEnabled As Boolean
            Get
                Return _filterEnabled
            End Get
            Set(value As Boolean)
                If value = _filterEnabled Then Return
                _filterEnabled = value
                OnFilterChanged()
            End Set
        End Property

        Public ReadOnly Property FilterPanelText As String
            Get
                Return ActiveFilterString
            End Get
        End Property

        Public Sub ClearColumnsFilter()
            For Each c In _columns
                c.SetFilterInfoSilently(Nothing)
            Next
            _filterString = ""
            _filterNode = Nothing
            OnFilterChanged()
        End Sub

        Friend Sub OnColumnFilterInfoChanged(c As GridColumn)
            CriteriaParser.Parse(c.FilterInfo.FilterString)
            OnFilterChanged()
        End Sub

        ''' <summary>Sets one column's filter (the auto-filter row); "" clears it.</summary>
        Friend Sub SetColumnFilter(c As GridColumn, criteria As String)
            c.SetFilterInfoSilently(New ColumnFilterInfo(criteria))
            OnFilterChanged()
        End Sub

        Private Sub OnFilterChanged()
            PostEditorCore()
            _hardDirty = True
            EnsureRows()
            RaiseEvent ColumnFilterChanged(Me, EventArgs.Empty)
            NotifyData()
        End Sub

        Private Function CombinedFilter() As CriteriaNode
            Dim nodes As New List(Of CriteriaNode)
            For Each c In _columns
                If c.FilterInfo IsNot Nothing AndAlso c.FilterInfo.FilterString <> "" Then
                    Dim n = CriteriaParser.Parse(c.FilterInfo.FilterString)
                    If n IsNot Nothing Then nodes.Add(n)
                End If
            Next
            If _filterNode IsNot Nothing Then nodes.Add(_filterNode)
            If nodes.Count = 0 Then Return Nothing
            If nodes.Count = 1 Then Return nodes(0)
            Dim a As New CriteriaNode With {.Kind = CriteriaKind.And}
            a.Args.AddRange(nodes)
            Return a
        End Function

        ' ---- find panel ----

        Public Property FindFilterText As String
            Get
                Return _findText
            End Get
            Set(value As String)
                value = If(value, "")
                If value = _findText Then Return
                _findText = value
                RaiseEvent ParseFindPanelText(Me, New ParseFindPanelTextEventArgs(value))
                _hardDirty = True
                EnsureRows()
                NotifyData()
                If _grid IsNot Nothing Then _grid.OnViewFindTextChanged(Me)
            End Set
        End Property

        Public Sub ApplyFindFilter(filter As String)
            FindFilterText = filter
        End Sub

        Public Sub ShowFindPanel()
            OptionsFind.PanelShown = True
            If _grid IsNot Nothing Then _grid.OnViewLayoutChanged(Me)
        End Sub

        Friend Sub HideFindPanel()
            OptionsFind.PanelShown = False
            FindFilterText = ""
            If _grid IsNot Nothing Then _grid.OnViewLayoutChanged(Me)
        End Sub

        ''' <summary>True when the find text hides non-matching rows (Behavior Filter/Default); Search only highlights.</summary>
        Private ReadOnly Property FindFilters As Boolean
            Get
                Return _findText.Trim() <> "" AndAlso OptionsFind.BehaviorFilters
            End Get
        End Property

        Private Class FindTerm
            Public Text As String
            Public Column As GridColumn
            Public Mode As Char   ' "&" required, "|" optional, "-" excluded
        End Class

        Private Function ParseFindText() As List(Of FindTerm)
            Dim kind = OptionsFind.ParserKind
            Dim terms As New List(Of FindTerm)
            Dim txt = _findText.Trim()
            Dim words As New List(Of String)
            Dim i = 0
            While i < txt.Length
                If Char.IsWhiteSpace(txt(i)) Then i += 1 : Continue While
                Dim sb As New Text.StringBuilder()
                While i < txt.Length AndAlso Not Char.IsWhiteSpace(txt(i))
                    If txt(i) = """"c Then
                        i += 1
                        While i < txt.Length AndAlso txt(i) <> """"c
                            sb.Append(txt(i)) : i += 1
                        End While
                        i += 1
                    Else
                        sb.Append(txt(i)) : i += 1
                    End If
                End While
                If sb.Length > 0 Then words.Add(sb.ToString())
            End While
            For Each w In words
                Dim t As New FindTerm With {.Text = w}
                Dim colon = w.IndexOf(":"c)
                If colon > 0 AndAlso colon < w.Length - 1 Then
                    Dim cn = w.Substring(0, colon)
                    Dim col = _columns.FirstOrDefault(Function(c) String.Equals(c.GetCaption(), cn, StringComparison.CurrentCultureIgnoreCase) OrElse
                                                                  String.Equals(c.FieldName, cn, StringComparison.CurrentCultureIgnoreCase))
                    If col IsNot Nothing Then t.Column = col : t.Text = w.Substring(colon + 1)
                End If
                Select Case kind
                    Case FindPanelParserKind.Or
                        t.Mode = "|"c
                        If t.Text.StartsWith("+") AndAlso t.Text.Length > 1 Then t.Mode = "&"c : t.Text = t.Text.Substring(1)
                    Case FindPanelParserKind.Mixed, FindPanelParserKind.Old
                        t.Mode = If(t.Column IsNot Nothing, "&"c, "|"c)
                    Case Else
                        t.Mode = "&"c
                        If t.Text.StartsWith("?") AndAlso t.Text.Length > 1 Then t.Mode = "|"c : t.Text = t.Text.Substring(1)
                End Select
                If t.Text.StartsWith("-") AndAlso t.Text.Length > 1 Then t.Mode = "-"c : t.Text = t.Text.Substring(1)
                terms.Add(t)
            Next
            Return terms
        End Function

        Private Function FindMatch(li As Integer, terms As List(Of FindTerm)) As Boolean
            Dim cols = VisibleColumns.Where(Function(c) c.UnboundType <> UnboundColumnType.Object AndAlso
                                                        (c.ColumnEdit Is Nothing OrElse Not c.ColumnEdit.GetType().Name.Contains("PictureEdit"))).ToList()
            Dim anyOptional = False, optionalHit = False
            For Each t In terms
                Dim hit = False
                For Each c In If(t.Column IsNot Nothing, New List(Of GridColumn) From {t.Column}, cols)
                    Dim s = GetListDisplayText(li, c)
                    If s.IndexOf(t.Text, StringComparison.CurrentCultureIgnoreCase) >= 0 Then hit = True : Exit For
                Next
                Select Case t.Mode
                    Case "&"c : If Not hit Then Return False
                    Case "-"c : If hit Then Return False
                    Case Else
                        anyOptional = True
                        If hit Then optionalHit = True
                End Select
            Next
            Return Not anyOptional OrElse optionalHit
        End Function

        ' =====================================================================
        ' Row handles and values
        ' =====================================================================

        Public ReadOnly Property RowCount As Integer
            Get
                EnsureRows()
                Return _rows.Count
            End Get
        End Property

        Public ReadOnly Property DataRowCount As Integer
            Get
                Return RowCount
            End Get
        End Property

        ''' <summary>Whether a handle is one of the view's data rows (no code groups a view: every row shown is a data row).</summary>
        Public Function IsDataRow(rowHandle As Integer) As Boolean
            Return ListIndexOf(rowHandle) >= 0
        End Function

        ''' <summary>The list-source index of a row handle, or -1 (during CustomRowFilter a handle is taken as a list index).</summary>
        Friend Function ListIndexOf(rowHandle As Integer) As Integer
            If _inRowFilter Then
                If _list IsNot Nothing AndAlso rowHandle >= 0 AndAlso rowHandle < _list.Count Then Return rowHandle
                Return -1
            End If
            EnsureRows()
            If rowHandle >= 0 AndAlso rowHandle < _rows.Count Then Return _rows(rowHandle)
            Return -1
        End Function

        Public Function GetDataSourceRowIndex(rowHandle As Integer) As Integer
            Return ListIndexOf(rowHandle)
        End Function

        Public Function GetRowHandle(dataSourceRowIndex As Integer) As Integer
            EnsureRows()
            Dim i = _rows.IndexOf(dataSourceRowIndex)
            If i < 0 Then Return GridControl.InvalidRowHandle
            Return i
        End Function

        ''' <summary>The list item of a row (a DataRowView for tables).</summary>
        Friend Function GetRow(rowHandle As Integer) As Object
            Dim li = ListIndexOf(rowHandle)
            If li < 0 Then Return Nothing
            Return _list(li)
        End Function

        Public Function GetDataRow(rowHandle As Integer) As DataRow
            Dim r = GetRow(rowHandle)
            If TypeOf r Is DataRowView Then Return DirectCast(r, DataRowView).Row
            Return TryCast(r, DataRow)
        End Function

        Friend Function FindProperty(field As String) As PropertyDescriptor
            If _props Is Nothing OrElse String.IsNullOrEmpty(field) Then Return Nothing
            Return _props.Find(field, True)
        End Function

        Private Shared Function UnboundKey(li As Integer, field As String) As String
            Return li.ToString(CultureInfo.InvariantCulture) & ChrW(1) & field
        End Function

        ''' <summary>The value of a field in a list row (unbound columns come from CustomUnboundColumnData).</summary>
        Friend Function GetListValueByField(li As Integer, field As String) As Object
            Dim col = _columns.ColumnByFieldName(field)
            If col IsNot Nothing Then Return GetListValue(li, col)
            Return ReadBound(li, field)
        End Function

        Private Function ReadBound(li As Integer, field As String) As Object
            If _list Is Nothing OrElse li < 0 OrElse li >= _list.Count Then Return Nothing
            Dim item = _list(li)
            If TypeOf item Is DataRowView Then
                Dim drv = DirectCast(item, DataRowView)
                Dim t = drv.Row.Table
                Dim dc = t.Columns(field)
                If dc Is Nothing Then Return Nothing
                If drv.Row.RowState = DataRowState.Deleted Then Return Nothing
                Return drv(dc.Ordinal)
            End If
            Dim pd = FindProperty(field)
            If pd Is Nothing Then
                If item IsNot Nothing Then pd = TypeDescriptor.GetProperties(item).Find(field, True)
                If pd Is Nothing Then Return Nothing
            End If
            Return pd.GetValue(item)
        End Function

        Friend Function IsUnbound(col As GridColumn) As Boolean
            If col.UnboundType <> UnboundColumnType.Bound Then Return True
            Return _props IsNot Nothing AndAlso FindProperty(col.FieldName) Is Nothing AndAlso Not TypeOf _list Is ArrayList
        End Function

        Friend Function GetListValue(li As Integer, col As GridColumn) As Object
            If col Is Nothing Then Return Nothing
            If IsUnbound(col) Then
                If _list Is Nothing OrElse li < 0 OrElse li >= _list.Count Then Return Nothing
                Dim stored As Object = Nothing
                _unboundValues.TryGetValue(UnboundKey(li, col.FieldName), stored)
                If CustomUnboundColumnDataEvent IsNot Nothing Then
                    Dim e As New CustomColumnDataEventArgs(col, li, stored, True)
                    RaiseEvent CustomUnboundColumnData(Me, e)
                    Return e.Value
                End If
                Return stored
            End If
            Return ReadBound(li, col.FieldName)
        End Function

        Public Function GetListSourceRowCellValue(listSourceRowIndex As Integer, fieldName As String) As Object
            Return GetListValueByField(listSourceRowIndex, fieldName)
        End Function

        Public Function GetRowCellValue(rowHandle As Integer, col As GridColumn) As Object
            Dim li = ListIndexOf(rowHandle)
            If li < 0 Then Return Nothing
            Return GetListValue(li, col)
        End Function

        Public Function GetRowCellValue(rowHandle As Integer, fieldName As String) As Object
            Dim col = _columns.ColumnByFieldName(fieldName)
            If col IsNot Nothing Then Return GetRowCellValue(rowHandle, col)
            Dim li = ListIndexOf(rowHandle)
            If li < 0 Then Return Nothing
            Return ReadBound(li, fieldName)
        End Function

        ''' <summary>Writes a cell value into the data source and raises CellValueChanged.</summary>
        Public Sub SetRowCellValue(rowHandle As Integer, col As GridColumn, value As Object)
            If col Is Nothing Then Return
            Dim li = ListIndexOf(rowHandle)
            If li < 0 Then Return
            WriteListValue(li, col.FieldName, col, value)
            InvalidateSummaries()
            RaiseEvent CellValueChanged(Me, New CellValueChangedEventArgs(rowHandle, col, value))
            If _grid IsNot Nothing Then _grid.OnViewDataChanged(Me, False)
        End Sub

        Public Sub SetRowCellValue(rowHandle As Integer, fieldName As String, value As Object)
            Dim col = _columns.ColumnByFieldName(fieldName)
            If col IsNot Nothing Then
                SetRowCellValue(rowHandle, col, value)
                Return
            End If
            Dim li = ListIndexOf(rowHandle)
            If li < 0 Then Return
            WriteListValue(li, fieldName, Nothing, value)
            InvalidateSummaries()
            If _grid IsNot Nothing Then _grid.OnViewDataChanged(Me, False)
        End Sub

        Private Sub WriteListValue(li As Integer, field As String, col As GridColumn, value As Object)
            If col IsNot Nothing AndAlso IsUnbound(col) Then
                _unboundValues(UnboundKey(li, field)) = value
                If CustomUnboundColumnDataEvent IsNot Nothing Then
                    RaiseEvent CustomUnboundColumnData(Me, New CustomColumnDataEventArgs(col, li, value, False))
                End If
                Return
            End If
            Dim item = _list(li)
            If TypeOf item Is DataRowView Then
                Dim row = DirectCast(item, DataRowView).Row
                Dim dc = row.Table.Columns(field)
                If dc Is Nothing Then Return
                row(dc) = ConvertForColumn(value, dc.DataType)
                Return
            End If
            Dim pd = FindProperty(field)
            If pd Is Nothing OrElse pd.IsReadOnly Then Return
            pd.SetValue(item, ConvertForColumn(value, pd.PropertyType))
        End Sub

        Friend Shared Function ConvertForColumn(value As Object, t As Type) As Object
            If value Is Nothing OrElse TypeOf value Is DBNull Then Return DBNull.Value
            Dim u = If(Nullable.GetUnderlyingType(t), t)
            If u Is GetType(Object) OrElse u.IsInstanceOfType(value) Then Return value
            If TypeOf value Is String AndAlso CStr(value).Trim() = "" AndAlso u IsNot GetType(String) Then Return DBNull.Value
            If u Is GetType(String) Then Return Convert.ToString(value, CultureInfo.CurrentCulture)
            If u Is GetType(Boolean) AndAlso TypeOf value Is String Then
                Dim s = CStr(value).Trim()
                If s = "1" OrElse s.Equals("T", StringComparison.OrdinalIgnoreCase) Then Return True
                If s = "0" OrElse s.Equals("F", StringComparison.OrdinalIgnoreCase) Then Return False
            End If
            Try
                Return Convert.ChangeType(value, u, CultureInfo.CurrentCulture)
            Catch ex As FormatException
                Return Convert.ChangeType(value, u, CultureInfo.InvariantCulture)
            End Try
        End Function

        ' ---- display text ----

        Private Shared Function UsesEditorText(item As DevExpress.XtraEditors.Repository.RepositoryItem) As Boolean
            If item Is Nothing Then Return False
            Dim n = item.GetType().Name
            Return n.Contains("LookUp") OrElse n.Contains("Radio") OrElse n.Contains("CheckedComboBox") OrElse n.Contains("ImageComboBox") OrElse n.Contains("CheckEdit")
        End Function

        ''' <summary>The text a cell shows: the editor's text for lookups, else DisplayFormat, then CustomColumnDisplayText.</summary>
        Friend Function FormatCellText(li As Integer, col As GridColumn, value As Object, Optional rowHandle As Integer = Integer.MinValue) As String
            Dim item = If(col.ColumnEdit, Nothing)
            If rowHandle <> Integer.MinValue AndAlso CustomRowCellEditHook IsNot Nothing Then item = CustomRowCellEditHook(rowHandle, col, value, item)
            Dim text As String
            Dim df = col.DisplayFormat
            Dim hasFormat = df IsNot Nothing AndAlso df.FormatType <> FormatType.None AndAlso Not String.IsNullOrEmpty(df.FormatString)
            If TypeOf value Is Image OrElse TypeOf value Is Byte() Then
                text = ""
            ElseIf item IsNot Nothing AndAlso (UsesEditorText(item) OrElse Not hasFormat) Then
                text = item.GetDisplayText(value)
            ElseIf hasFormat Then
                text = df.GetDisplayText(value)
            Else
                text = DefaultDisplayText(value)
            End If
            If CustomColumnDisplayTextEvent IsNot Nothing Then
                Dim e As New CustomColumnDisplayTextEventArgs(col, value, text, li)
                RaiseEvent CustomColumnDisplayText(Me, e)
                text = If(e.DisplayText, "")
            End If
            Return text
        End Function

        ''' <summary>Set by GridView: the CustomRowCellEdit choice of editor for a cell.</summary>
        Friend CustomRowCellEditHook As Func(Of Integer, GridColumn, Object, DevExpress.XtraEditors.Repository.RepositoryItem, DevExpress.XtraEditors.Repository.RepositoryItem)

        Friend Shared Function DefaultDisplayText(value As Object) As String
            If value Is Nothing OrElse TypeOf value Is DBNull Then Return ""
            If TypeOf value Is Date Then Return CDate(value).ToString("d", CultureInfo.CurrentCulture)
            If TypeOf value Is Byte() Then Return ""
            If TypeOf value Is Image Then Return ""
            Return Convert.ToString(value, CultureInfo.CurrentCulture)
        End Function

        Friend Function GetListDisplayText(li As Integer, col As GridColumn) As String
            Return FormatCellText(li, col, GetListValue(li, col))
        End Function

        Public Function GetRowCellDisplayText(rowHandle As Integer, col As GridColumn) As String
            Dim li = ListIndexOf(rowHandle)
            If li < 0 OrElse col Is Nothing Then Return ""
            Return FormatCellText(li, col, GetRowCellValue(rowHandle, col), rowHandle)
        End Function

        Public Function GetRowCellDisplayText(rowHandle As Integer, fieldName As String) As String
            Dim col = _columns.ColumnByFieldName(fieldName)
            If col Is Nothing Then Return DefaultDisplayText(GetRowCellValue(rowHandle, fieldName))
            Return GetRowCellDisplayText(rowHandle, col)
        End Function

        ''' <summary>The text the column shows for a value (no row).</summary>
        Public Function GetDisplayTextByColumnValue(col As GridColumn, value As Object) As String
            If col Is Nothing Then Return DefaultDisplayText(value)
            Return FormatCellText(-1, col, value)
        End Function

        ' ---- locate ----

        ''' <summary>The first row handle from startRowHandle whose display text in the column equals the text; InvalidRowHandle if none.</summary>
        Public Function LocateByDisplayText(startRowHandle As Integer, col As GridColumn, text As String) As Integer
            If col Is Nothing Then Return GridControl.InvalidRowHandle
            Dim n = RowCount
            For h = Math.Max(startRowHandle, 0) To n - 1
                If String.Equals(GetRowCellDisplayText(h, col), text, StringComparison.CurrentCultureIgnoreCase) Then Return h
            Next
            Return GridControl.InvalidRowHandle
        End Function

        ' =====================================================================
        ' Focus and selection
        ' =====================================================================

        Public Property FocusedRowHandle As Integer
            Get
                EnsureRows()
                Return _focusedHandle
            End Get
            Set(value As Integer)
                EnsureRows()
                CloseEditorCore(True)
                If value >= _rows.Count Then value = _rows.Count - 1
                If value < 0 AndAlso value <> GridControl.InvalidRowHandle AndAlso value <> GridControl.NewItemRowHandle AndAlso value <> GridControl.AutoFilterRowHandle Then
                    value = If(_rows.Count > 0, 0, GridControl.InvalidRowHandle)
                End If
                SetFocusedRowCore(value, True)
            End Set
        End Property

        Friend Sub SetFocusedRowCore(handle As Integer, notifyUi As Boolean)
            _focusedHandle = handle
            _focusedListIndex = If(handle >= 0 AndAlso handle < _rows.Count, _rows(handle), -1)
            RaiseFocusedRowChangedIfNeeded(handle)
            If notifyUi AndAlso _grid IsNot Nothing Then _grid.OnViewFocusChanged(Me)
        End Sub

        Public Sub MakeRowVisible(rowHandle As Integer)
            If _grid IsNot Nothing Then _grid.MakeRowVisible(Me, rowHandle)
        End Sub

        Friend ReadOnly Property IsMultiSelect As Boolean
            Get
                Return OptionsSelection.MultiSelect
            End Get
        End Property

        Friend ReadOnly Property IsCellSelect As Boolean
            Get
                Return OptionsSelection.MultiSelect AndAlso OptionsSelection.MultiSelectMode = DevExpress.XtraGrid.Views.Grid.GridMultiSelectMode.CellSelect
            End Get
        End Property

        Public Sub SelectRow(rowHandle As Integer)
            Dim li = ListIndexOf(rowHandle)
            If li < 0 Then Return
            If Not IsMultiSelect Then
                FocusedRowHandle = rowHandle
                Return
            End If
            Dim changed = _selRows.Add(li)
            If IsCellSelect Then
                For Each c In VisibleColumns
                    If _selCells.Add(New KeyValuePair(Of Integer, GridColumn)(li, c)) Then changed = True
                Next
            End If
            If changed Then OnSelectionChanged(CollectionChangeAction.Add, rowHandle)
        End Sub

        Public Sub ClearSelection()
            PostEditorCore()
            If _selRows.Count = 0 AndAlso _selCells.Count = 0 Then Return
            _selRows.Clear()
            _selCells.Clear()
            OnSelectionChanged(CollectionChangeAction.Refresh, GridControl.InvalidRowHandle)
        End Sub

        Friend Sub SelectCell(rowHandle As Integer, col As GridColumn)
            Dim li = ListIndexOf(rowHandle)
            If li < 0 OrElse col Is Nothing Then Return
            If _selCells.Add(New KeyValuePair(Of Integer, GridColumn)(li, col)) Then
                _selRows.Add(li)
                OnSelectionChanged(CollectionChangeAction.Add, rowHandle)
            End If
        End Sub

        ''' <summary>Replaces the selection (the UI's grid reports the user's selection here).</summary>
        Friend Sub SetSelectionFromUi(rows As IEnumerable(Of Integer), cells As IEnumerable(Of KeyValuePair(Of Integer, GridColumn)))
            _selRows.Clear() : _selCells.Clear()
            For Each h In rows
                Dim li = ListIndexOf(h)
                If li >= 0 Then _selRows.Add(li)
            Next
            For Each kv In cells
                Dim li = ListIndexOf(kv.Key)
                If li >= 0 Then _selCells.Add(New KeyValuePair(Of Integer, GridColumn)(li, kv.Value)) : _selRows.Add(li)
            Next
            RaiseEvent SelectionChanged(Me, New SelectionChangedEventArgs(CollectionChangeAction.Refresh, GridControl.InvalidRowHandle))
        End Sub

        Private Sub OnSelectionChanged(action As CollectionChangeAction, rowHandle As Integer)
            RaiseEvent SelectionChanged(Me, New SelectionChangedEventArgs(action, rowHandle))
            If _grid IsNot Nothing Then _grid.OnViewSelectionChanged(Me)
        End Sub

        Friend Function IsRowSelected(rowHandle As Integer) As Boolean
            If Not IsMultiSelect Then Return rowHandle = FocusedRowHandle AndAlso rowHandle <> GridControl.InvalidRowHandle
            Dim li = ListIndexOf(rowHandle)
            Return li >= 0 AndAlso _selRows.Contains(li)
        End Function

        Public Function IsCellSelected(rowHandle As Integer, col As GridColumn) As Boolean
            If Not IsCellSelect Then Return IsRowSelected(rowHandle)
            Dim li = ListIndexOf(rowHandle)
            Return li >= 0 AndAlso _selCells.Contains(New KeyValuePair(Of Integer, GridColumn)(li, col))
        End Function

        ''' <summary>The selected row handles in row order (the focused row when multi-select is off).</summary>
        Public Function GetSelectedRows() As Integer()
            EnsureRows()
            If Not IsMultiSelect Then
                If _focusedHandle >= 0 AndAlso _focusedHandle < _rows.Count Then Return New Integer() {_focusedHandle}
                Return New Integer() {}
            End If
            Dim res As New List(Of Integer)
            For h = 0 To _rows.Count - 1
                If _selRows.Contains(_rows(h)) Then res.Add(h)
            Next
            Return res.ToArray()
        End Function

        Public ReadOnly Property SelectedRowsCount As Integer
            Get
                Return GetSelectedRows().Length
            End Get
        End Property

        ''' <summary>The selected cells in row then column order (the focused cell when nothing is selected).</summary>
        Public Function GetSelectedCells() As GridCell()
            EnsureRows()
            Dim vc = VisibleColumns
            Dim res As New List(Of GridCell)
            If IsCellSelect Then
                For h = 0 To _rows.Count - 1
                    Dim li = _rows(h)
                    If Not _selRows.Contains(li) Then Continue For
                    For Each c In vc
                        If _selCells.Contains(New KeyValuePair(Of Integer, GridColumn)(li, c)) Then res.Add(New GridCell(h, c))
                    Next
                Next
                If res.Count = 0 AndAlso _focusedHandle >= 0 AndAlso FocusedColumn IsNot Nothing Then res.Add(New GridCell(_focusedHandle, FocusedColumn))
                Return res.ToArray()
            End If
            For Each h In GetSelectedRows()
                For Each c In vc
                    res.Add(New GridCell(h, c))
                Next
            Next
            Return res.ToArray()
        End Function

        ' =====================================================================
        ' Rows: delete / add
        ' =====================================================================

        Public Sub DeleteRow(rowHandle As Integer)
            Dim li = ListIndexOf(rowHandle)
            If li < 0 Then Return
            CloseEditorCore(False)
            Dim item = _list(li)
            If TypeOf item Is DataRowView Then
                DirectCast(item, DataRowView).Row.Delete()
            ElseIf Not _list.IsReadOnly AndAlso Not _list.IsFixedSize Then
                _list.RemoveAt(li)
            End If
            _hardDirty = True
            EnsureRows()
            NotifyData()
        End Sub

        ' =====================================================================
        ' Summaries
        ' =====================================================================

        Friend Sub InvalidateSummaries()
            If _computingSummaries Then Return
            _summariesValid = False
        End Sub

        Public Sub UpdateTotalSummary()
            _summariesValid = False
            EnsureSummaries()
            If _grid IsNot Nothing Then _grid.OnViewDataChanged(Me, False)
        End Sub

        Friend Overridable Iterator Function AllSummaryItems() As IEnumerable(Of GridColumnSummaryItem)
            For Each c In _columns
                For Each s In c.Summary
                    Yield s
                Next
            Next
        End Function

        ''' <summary>Computes the footer summaries over the rows that pass the filter (Custom ones through CustomSummaryCalculate).</summary>
        Friend Sub EnsureSummaries()
            If _computingSummaries Then Return
            EnsureRows()
            If _summariesValid Then Return
            _computingSummaries = True
            Try
                Dim items = AllSummaryItems().ToList()
                For Each s In items
                    If s.SummaryType <> SummaryItemType.Custom Then s._value = ComputeSummary(s)
                Next
                For Each s In items
                    If s.SummaryType = SummaryItemType.Custom Then s._value = ComputeCustomSummary(s)
                Next
                _summariesValid = True
            Finally
                _computingSummaries = False
            End Try
        End Sub

        Private Function SummaryField(s As GridSummaryItem) As String
            If s.FieldName <> "" Then Return s.FieldName
            Dim cs = TryCast(s, GridColumnSummaryItem)
            If cs IsNot Nothing AndAlso cs.Column IsNot Nothing Then Return cs.Column.FieldName
            Return ""
        End Function

        Private Function ComputeSummary(s As GridSummaryItem) As Object
            Dim field = SummaryField(s)
            Select Case s.SummaryType
                Case SummaryItemType.None : Return Nothing
                Case SummaryItemType.Count : Return _rows.Count
            End Select
            Dim sum As Decimal = 0, cnt = 0
            Dim best As Object = Nothing
            For Each li In _rows
                Dim v = CriteriaNode.Norm(GetListValueByField(li, field))
                If v Is Nothing Then Continue For
                Select Case s.SummaryType
                    Case SummaryItemType.Sum, SummaryItemType.Average
                        Dim d As Decimal
                        If CriteriaNode.TryNumber(v, d) Then sum += d : cnt += 1
                    Case SummaryItemType.Min
                        If best Is Nothing OrElse CriteriaNode.Compare(v, best) < 0 Then best = v
                    Case SummaryItemType.Max
                        If best Is Nothing OrElse CriteriaNode.Compare(v, best) > 0 Then best = v
                End Select
            Next
            Select Case s.SummaryType
                Case SummaryItemType.Sum : Return sum
                Case SummaryItemType.Average : If cnt = 0 Then Return Nothing Else Return sum / cnt
                Case Else : Return best
            End Select
        End Function

        Friend Overridable Function RaiseCustomSummary(e As CustomSummaryEventArgs) As Boolean
            Return False
        End Function

        Private Function ComputeCustomSummary(s As GridSummaryItem) As Object
            Dim field = SummaryField(s)
            Dim e As New CustomSummaryEventArgs With {.Item = s, .SummaryProcess = CustomSummaryProcess.Start, .IsTotalSummary = True, .RowHandle = GridControl.InvalidRowHandle}
            If Not RaiseCustomSummary(e) Then Return Nothing
            For h = 0 To _rows.Count - 1
                e.SummaryProcess = CustomSummaryProcess.Calculate
                e.RowHandle = h
                e.FieldValue = GetListValueByField(_rows(h), field)
                RaiseCustomSummary(e)
            Next
            ' Finalize keeps the last row's FieldValue: the program's handlers return early on a Nothing value.
            e.SummaryProcess = CustomSummaryProcess.Finalize
            e.RowHandle = GridControl.InvalidRowHandle
            RaiseCustomSummary(e)
            Return e.TotalValue
        End Function

        ' =====================================================================
        ' Editing
        ' =====================================================================

        Public ReadOnly Property ActiveEditor As DevExpress.XtraEditors.BaseEdit
            Get
                Return _activeEditor
            End Get
        End Property

        ''' <summary>The editor settings used for a cell (CustomRowCellEdit may replace the column's).</summary>
        Friend Function GetRowCellRepositoryItem(rowHandle As Integer, col As GridColumn) As DevExpress.XtraEditors.Repository.RepositoryItem
            If col Is Nothing Then Return Nothing
            Dim item = col.RealColumnEdit
            If CustomRowCellEditHook IsNot Nothing Then
                Dim r = CustomRowCellEditHook(rowHandle, col, GetRowCellValue(rowHandle, col), col.ColumnEdit)
                If r IsNot Nothing Then item = r
            End If
            Return item
        End Function

        ''' <summary>Opens an editor for the focused cell (ActiveEditor); the value is written back by PostEditor or when focus moves.</summary>
        Public Sub ShowEditor()
            CloseEditorCore(True)
            Dim h = FocusedRowHandle
            Dim col = FocusedColumn
            If col Is Nothing OrElse ListIndexOf(h) < 0 Then Return
            If Not OptionsBehavior.Editable OrElse Not col.OptionsColumn.AllowEdit Then Return
            Dim item = GetRowCellRepositoryItem(h, col)
            Dim ed = item.CreateEditor()
            ed.EditValue = GetRowCellValue(h, col)
            ed.IsModified = False
            _activeEditor = ed
            _editHandle = h
            _editColumn = col
            _editModified = False
            AddHandler ed.EditValueChanged, AddressOf OnActiveEditorValueChanged
            If _grid IsNot Nothing Then _grid.ShowInplaceEditor(Me, ed, h, col)
            RaiseEvent ShownEditor(Me, EventArgs.Empty)
        End Sub

        Private Sub OnActiveEditorValueChanged(sender As Object, e As EventArgs)
            If sender IsNot _activeEditor Then Return
            _editModified = True
            RaiseEvent CellValueChanging(Me, New CellValueChangedEventArgs(_editHandle, _editColumn, _activeEditor.EditValue))
        End Sub

        ''' <summary>Writes the active editor's value into the cell (after ValidatingEditor). False when the value was rejected.</summary>
        Public Overrides Function PostEditor() As Boolean
            Return PostEditorCore()
        End Function

        Private Function PostEditorCore() As Boolean
            If _activeEditor Is Nothing OrElse Not _editModified OrElse _posting Then Return True
            _posting = True
            Try
                Dim value = _activeEditor.EditValue
                Dim valid = True
                Dim errorText = ""
                RaiseValidatingEditor(value, valid, errorText)
                If Not valid Then
                    _activeEditor.ErrorText = errorText
                    Return False
                End If
                _editModified = False
                If _editColumn.OptionsColumn.ReadOnly OrElse OptionsBehavior.ReadOnly Then Return True
                SetRowCellValue(_editHandle, _editColumn, value)
                Return True
            Finally
                _posting = False
            End Try
        End Function

        Private Sub RaiseValidatingEditor(ByRef value As Object, ByRef valid As Boolean, ByRef errorText As String)
            Dim e As New DevExpress.XtraEditors.Controls.BaseContainerValidateEditorEventArgs(value)
            OnValidatingEditor(e)
            value = e.Value : valid = e.Valid : errorText = If(e.ErrorText, "")
        End Sub

        Friend Sub CloseEditor()
            CloseEditorCore(True)
        End Sub

        Friend Sub HideEditor()
            CloseEditorCore(False)
        End Sub

        Friend Sub CloseEditorCore(post As Boolean)
            If _activeEditor Is Nothing Then Return
            If post AndAlso Not PostEditorCore() Then Return
            Dim ed = _activeEditor
            RemoveHandler ed.EditValueChanged, AddressOf OnActiveEditorValueChanged
            _activeEditor = Nothing
            _editModified = False
            If _grid IsNot Nothing Then _grid.HideInplaceEditor(Me, ed)
            ed.Dispose()
        End Sub

        ' =====================================================================
        ' Detail views, layout and export hooks
        ' =====================================================================

        Friend Overridable Function CreateCopy() As ColumnView
            Dim v = CType(Activator.CreateInstance([GetType]()), ColumnView)
            AssignTo(v)
            Return v
        End Function

        ''' <summary>Copies columns and settings (not data) into another view of the same kind.</summary>
        Friend Overridable Sub AssignTo(v As ColumnView)
            v.Name = Name
            v.ViewCaption = ViewCaption
            v.OptionsBehavior.Editable = OptionsBehavior.Editable
            v.OptionsBehavior.ReadOnly = OptionsBehavior.ReadOnly
            v.OptionsBehavior.AutoPopulateColumns = OptionsBehavior.AutoPopulateColumns
            v.OptionsSelection.MultiSelect = OptionsSelection.MultiSelect
            v.OptionsSelection.MultiSelectMode = OptionsSelection.MultiSelectMode
            v.OptionsPrint.PrintDetails = OptionsPrint.PrintDetails
            v.OptionsClipboard.CopyColumnHeaders = OptionsClipboard.CopyColumnHeaders
            v.OptionsClipboard.ClipboardMode = OptionsClipboard.ClipboardMode
            If v._columns.Count = 0 Then
                For Each c In _columns
                    If TypeOf c Is DevExpress.XtraGrid.Views.BandedGrid.BandedGridColumn Then Continue For
                    Dim nc = v.CreateColumn()
                    c.AssignTo(nc)
                    v._columns.Add(nc)
                Next
            End If
            v._filterString = _filterString
            v._filterNode = _filterNode
        End Sub

        Friend Overrides Sub CopyEventsTo(v As BaseView)
            MyBase.CopyEventsTo(v)
            Dim c = DirectCast(v, ColumnView)
            c.CellValueChangedEvent = CellValueChangedEvent
            c.CellValueChangingEvent = CellValueChangingEvent
            c.ColumnFilterChangedEvent = ColumnFilterChangedEvent
            c.CustomColumnDisplayTextEvent = CustomColumnDisplayTextEvent
            c.CustomRowFilterEvent = CustomRowFilterEvent
            c.CustomUnboundColumnDataEvent = CustomUnboundColumnDataEvent
            c.FocusedRowChangedEvent = FocusedRowChangedEvent
            c.SelectionChangedEvent = SelectionChangedEvent
            c.ParseFindPanelTextEvent = ParseFindPanelTextEvent
            c.RowCountChangedEvent = RowCountChangedEvent
            c.ShownEditorEvent = ShownEditorEvent
        End Sub

        Protected Overrides Sub Dispose(disposing As Boolean)
            If disposing Then
                CloseEditorCore(False)
                DetachList()
            End If
            MyBase.Dispose(disposing)
        End Sub
    End Class

    Public Class ColumnViewOptionsFind
        Private _behavior As DevExpress.XtraEditors.FindPanelBehavior = DevExpress.XtraEditors.FindPanelBehavior.Default
        Friend Owner As ColumnView

        ''' <summary>Filter (and Default) hides the rows that do not match the find text; Search only highlights.</summary>
        Public Property Behavior As DevExpress.XtraEditors.FindPanelBehavior
            Get
                Return _behavior
            End Get
            Set(value As DevExpress.XtraEditors.FindPanelBehavior)
                If value = _behavior Then Return
                _behavior = value
                If Owner IsNot Nothing Then Owner.OnFindBehaviorChanged()
            End Set
        End Property

        Friend ReadOnly Property BehaviorFilters As Boolean
            Get
                Return _behavior = DevExpress.XtraEditors.FindPanelBehavior.Default OrElse _behavior = DevExpress.XtraEditors.FindPanelBehavior.Filter
            End Get
        End Property
        Public Property AllowFindPanel As Boolean = True
        Public Property AlwaysVisible As Boolean
        Public Property FindNullPrompt As String = ""
        Public Property HighlightFindResults As Boolean = True
        Public Property ParserKind As FindPanelParserKind = FindPanelParserKind.Default
        Public Property ShowCloseButton As Boolean = True
        Public Property ShowFindButton As Boolean = True
        Friend PanelShown As Boolean
    End Class

End Namespace
