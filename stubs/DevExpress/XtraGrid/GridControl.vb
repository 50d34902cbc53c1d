' Stand-in for the DevExpress WinForms suite (DevExpress.XtraGrid: GridControl, levels, view collections), written from this program's calls.
' The GridControl shows its MainView's rows in a WinForms DataGridView (virtual mode: every cell asks the view for its
' display text). Band headers, the footer (summaries) and the filter panel are painted by the GridControl itself, so
' CustomDrawBandHeader / CustomDrawFooterCell / CustomDrawFilterPanel fire on every paint of the control (also through
' Control.DrawToBitmap); CustomDrawCell, CustomDrawColumnHeader, RowStyle and RowCellStyle fire while the DataGridView paints.
Imports System.ComponentModel
Imports DevExpress.Data
Imports DevExpress.Utils
Imports DevExpress.Utils.Drawing
Imports DevExpress.XtraGrid.Columns
Imports DevExpress.XtraGrid.Views.Base
Imports DevExpress.XtraGrid.Views.Grid
Imports DevExpress.XtraGrid.Views.Grid.ViewInfo
Imports DevExpress.XtraGrid.Views.BandedGrid
Imports DevExpress.XtraGrid.Localization

Namespace DevExpress.XtraGrid

    ''' <summary>A level of the master-detail tree: child rows of RelationName are shown with LevelTemplate's settings.</summary>
    Public Class GridLevelNode
        Public Sub New()
            Nodes = New GridLevelNodeCollection(Me)
        End Sub
        Public Property RelationName As String = ""
        Public Property LevelTemplate As BaseView
        Public ReadOnly Property Nodes As GridLevelNodeCollection
        Friend Parent As GridLevelNode

        Friend Iterator Function AllNodes() As IEnumerable(Of GridLevelNode)
            For Each n In Nodes
                Yield n
                For Each c In n.AllNodes()
                    Yield c
                Next
            Next
        End Function
    End Class

    Public Class GridLevelNodeCollection
        Inherits DevExpress.Utils.ItemCollection(Of GridLevelNode)
        Private ReadOnly _owner As GridLevelNode
        Friend Sub New(owner As GridLevelNode)
            _owner = owner
        End Sub
        Protected Overrides Sub InsertItem(index As Integer, item As GridLevelNode)
            MyBase.InsertItem(index, item)
            item.Parent = _owner
        End Sub
    End Class

    Public Class GridLevelTree
        Inherits GridLevelNode
    End Class

    ''' <summary>The views a grid owns (the designer's ViewCollection).</summary>
    Public Class ViewRepositoryCollection
        Inherits DevExpress.Utils.ItemCollection(Of BaseView)
        Private ReadOnly _grid As GridControl
        Friend Sub New(grid As GridControl)
            _grid = grid
        End Sub
        Protected Overrides Sub InsertItem(index As Integer, item As BaseView)
            If item Is Nothing OrElse Contains(item) Then Return
            MyBase.InsertItem(index, item)
            item._grid = _grid
        End Sub
        ''' <summary>The grid's MainView stays registered (the program clears the repository, then saves the layouts
        ''' of the views it still holds).</summary>
        Protected Overrides Sub ClearItems()
            MyBase.ClearItems()
            If _grid IsNot Nothing AndAlso _grid.MainView IsNot Nothing Then MyBase.InsertItem(0, _grid.MainView)
        End Sub
    End Class

    Public Class GridControlNavigator
        Public Property Margin As Padding
    End Class

    ''' <summary>The grid: hosts the MainView (and its detail views) and shows the main view's rows.</summary>
    <ToolboxItem(True), DefaultEvent("Click")>
    Public Class GridControl
        Inherits Control
        Implements ISupportInitialize

        Public Const InvalidRowHandle As Integer = Integer.MinValue
        Public Const NewItemRowHandle As Integer = Integer.MinValue + 1
        Public Const AutoFilterRowHandle As Integer = Integer.MinValue + 2

        Private Const BarHeight As Integer = 22
        Private ReadOnly _dgv As GridDataGridView
        Private ReadOnly _findPanel As Panel
        Private ReadOnly _findBox As TextBox
        Private ReadOnly _autoFilterPanel As Panel
        Private ReadOnly _viewCollection As ViewRepositoryCollection
        ''' <summary>
        ''' The find box applies its text after a fixed 350 ms pause in typing. DevExpress waits
        ''' OptionsFind.FindDelay, which is 1000 ms by default.
        ''' </summary>
        Private ReadOnly _findTimer As New Timer() With {.Interval = 350}
        Private ReadOnly _filterTimer As New Timer() With {.Interval = 450}
        Private ReadOnly _optionsTimer As New Timer() With {.Interval = 400}
        Private _mainView As BaseView
        Private _focusedView As BaseView
        Private _shown As ColumnView
        Private _dataSource As Object
        Private _init As Integer
        Private _syncing As Boolean
        Private _bandRect, _footerRect, _filterRect As Rectangle
        Private ReadOnly _rowStyles As New Dictionary(Of Integer, AppearanceObject)

        Public Event FocusedViewChanged(sender As Object, e As ViewFocusEventArgs)

        Public Sub New()
            SetStyle(ControlStyles.AllPaintingInWmPaint Or ControlStyles.OptimizedDoubleBuffer Or ControlStyles.ResizeRedraw Or ControlStyles.UserPaint, True)
            _viewCollection = New ViewRepositoryCollection(Me)
            _dgv = New GridDataGridView() With {
                .VirtualMode = True, .ReadOnly = True, .AllowUserToAddRows = False, .AllowUserToDeleteRows = False,
                .AllowUserToResizeRows = False, .AutoGenerateColumns = False, .RowHeadersWidth = 24,
                .BackgroundColor = SystemColors.Window, .BorderStyle = BorderStyle.None, .StandardTab = True,
                .ColumnHeadersHeightSizeMode = DataGridViewColumnHeadersHeightSizeMode.DisableResizing, .ColumnHeadersHeight = 24}
            _dgv.RowTemplate.Height = 20
            _findPanel = New Panel() With {.Visible = False, .BackColor = SystemColors.Control}
            _findBox = New TextBox() With {.Location = New Point(4, 3), .Width = 260}
            Dim findBtn As New Button() With {.Text = "Find", .Location = New Point(270, 2), .Size = New Size(60, 22)}
            Dim clearBtn As New Button() With {.Text = "Clear", .Location = New Point(334, 2), .Size = New Size(60, 22)}
            _findPanel.Controls.AddRange(New Control() {_findBox, findBtn, clearBtn})
            _autoFilterPanel = New Panel() With {.Visible = False, .BackColor = SystemColors.Window}
            Controls.Add(_dgv)
            Controls.Add(_findPanel)
            Controls.Add(_autoFilterPanel)
            AddHandler findBtn.Click, Sub() ApplyFindBox()
            AddHandler clearBtn.Click, Sub() _findBox.Text = ""
            AddHandler _findBox.TextChanged, Sub()
                                                 _findTimer.Stop()
                                                 If Not _syncing Then _findTimer.Start()
                                             End Sub
            AddHandler _findTimer.Tick, Sub()
                                            _findTimer.Stop()
                                            ApplyFindBox()
                                        End Sub
            AddHandler _filterTimer.Tick, Sub()
                                              _filterTimer.Stop()
                                              ApplyAutoFilterBoxes()
                                          End Sub
            AddHandler _optionsTimer.Tick, AddressOf OptionsTimer_Tick
            WireGrid()
        End Sub

        ' =====================================================================
        ' Public API
        ' =====================================================================

        Public ReadOnly Property ViewCollection As ViewRepositoryCollection
            Get
                Return _viewCollection
            End Get
        End Property

        Public ReadOnly Property LevelTree As New GridLevelTree()
        Public ReadOnly Property RepositoryItems As New DevExpress.XtraEditors.Repository.RepositoryItemCollection()
        Public ReadOnly Property EmbeddedNavigator As New GridControlNavigator()
        Public Property ToolTipController As ToolTipController
        Public Property MenuManager As Object
        Friend Property DataMember As String = ""

        Public Property MainView As BaseView
            Get
                Return _mainView
            End Get
            Set(value As BaseView)
                If value Is _mainView Then Return
                Dim prev = _mainView
                If TypeOf prev Is ColumnView Then DirectCast(prev, ColumnView).CloseEditorCore(True)
                _mainView = value
                If value IsNot Nothing Then
                    _viewCollection.Add(value)
                    value._grid = Me
                    If _init = 0 AndAlso TypeOf value Is ColumnView Then DirectCast(value, ColumnView).SetDataSource(_dataSource)
                End If
                Dim oldFocus = _focusedView
                _focusedView = value
                _uiDirty = True
                QueueSync()
                If oldFocus IsNot value AndAlso IsHandleCreated Then RaiseEvent FocusedViewChanged(Me, New ViewFocusEventArgs(oldFocus, value))
            End Set
        End Property

        ''' <summary>The view with focus: the main view or an open detail view.</summary>
        Public Property FocusedView As BaseView
            Get
                If _focusedView IsNot Nothing AndAlso (_focusedView Is _mainView OrElse Views.Contains(_focusedView)) Then Return _focusedView
                Return _mainView
            End Get
            Set(value As BaseView)
                Dim prev = FocusedView
                If value Is prev Then Return
                _focusedView = value
                RaiseEvent FocusedViewChanged(Me, New ViewFocusEventArgs(prev, value))
            End Set
        End Property

        ''' <summary>The views that exist now: the main view and the detail views of expanded master rows.</summary>
        Public ReadOnly Property Views As List(Of BaseView)
            Get
                Dim res As New List(Of BaseView)
                If _mainView IsNot Nothing Then
                    res.Add(_mainView)
                    AddDetails(TryCast(_mainView, GridView), res)
                End If
                Return res
            End Get
        End Property

        Private Shared Sub AddDetails(v As GridView, res As List(Of BaseView))
            If v Is Nothing Then Return
            For Each d In v.DetailViews()
                res.Add(d)
                AddDetails(TryCast(d, GridView), res)
            Next
        End Sub

        ''' <summary>The rows' source: DataTable, DataView, DataSet (+DataMember), BindingSource or a list.</summary>
        <AttributeProvider(GetType(IListSource)), DefaultValue(CStr(Nothing))>
        Public Property DataSource As Object
            Get
                Return _dataSource
            End Get
            Set(value As Object)
                _dataSource = value
                Dim mv = TryCast(_mainView, ColumnView)
                If mv IsNot Nothing Then
                    If TypeOf mv Is GridView Then DirectCast(mv, GridView).ClearDetails()
                    mv.SetDataSource(value)
                End If
                _uiDirty = True
                QueueSync()
            End Set
        End Property

        ''' <summary>
        ''' Any point inside the client area gives the main view, even a point over a detail tab.
        ''' DevExpress returns the view actually under the point, which may be a detail view.
        ''' </summary>
        Public Function GetViewAt(pt As Point) As BaseView
            If ClientRectangle.Contains(pt) Then Return _mainView
            Return Nothing
        End Function

        Public Sub ExportToXlsx(filePath As String)
            GridExporter.ExportXlsx(TryCast(_mainView, ColumnView), filePath, Nothing)
        End Sub

        Public Sub ExportToXlsx(filePath As String, options As DevExpress.XtraPrinting.XlsxExportOptions)
            GridExporter.ExportXlsx(TryCast(_mainView, ColumnView), filePath, options)
        End Sub

        Public Sub ExportToPdf(filePath As String)
            GridExporter.ExportPdf(TryCast(_mainView, ColumnView), filePath)
        End Sub

        Public Sub BeginInit() Implements ISupportInitialize.BeginInit
            _init += 1
        End Sub

        Public Sub EndInit() Implements ISupportInitialize.EndInit
            If _init > 0 Then _init -= 1
            If _init = 0 Then
                Dim mv = TryCast(_mainView, ColumnView)
                If mv IsNot Nothing AndAlso mv.DataSource IsNot _dataSource Then mv.SetDataSource(_dataSource)
                _uiDirty = True
                QueueSync()
            End If
        End Sub

        ''' <summary>
        ''' The master argument is not used. The first node anywhere in the level tree whose
        ''' RelationName matches, ignoring case, wins. DevExpress instead looks the relation up
        ''' under the master view's own level.
        ''' </summary>
        Friend Function FindLevelTemplate(master As BaseView, relationName As String) As ColumnView
            For Each n In LevelTree.AllNodes()
                If String.Equals(n.RelationName, relationName, StringComparison.OrdinalIgnoreCase) Then Return TryCast(n.LevelTemplate, ColumnView)
            Next
            Return Nothing
        End Function

        ' =====================================================================
        ' Callbacks from the views
        ' =====================================================================

        ' The DataGridView is brought up to date once per message-loop turn (many column or value changes in a row
        ' cost one rebuild), or at once when it is needed (painting, hit tests, in-place editors).
        Private _uiDirty As Boolean = True
        Private _rowsDirty As Boolean
        Private _syncQueued As Boolean

        Private Sub QueueSync()
            If _syncQueued OrElse Not IsHandleCreated OrElse IsDisposed Then Return
            _syncQueued = True
            BeginInvoke(New MethodInvoker(AddressOf SyncNow))
        End Sub

        ''' <summary>The view options that change what the control shows (options objects do not notify).</summary>
        Private Function UiSignature() As String
            Dim cv = TryCast(_mainView, ColumnView)
            If cv Is Nothing Then Return ""
            Dim gv = TryCast(cv, GridView)
            Dim parts As New List(Of Object) From {cv.OptionsFind.AlwaysVisible, cv.OptionsFind.PanelShown, cv.OptionsSelection.MultiSelect, cv.OptionsSelection.MultiSelectMode}
            If gv IsNot Nothing Then
                parts.AddRange(New Object() {gv.OptionsView.ShowAutoFilterRow, gv.OptionsView.ShowFooter, gv.OptionsView.ColumnAutoWidth, gv.OptionsView.ShowFilterPanelMode,
                                             gv.OptionsCustomization.AllowColumnMoving, gv.Appearance.FocusedRow.ForeColor.ToArgb(), gv.Appearance.FocusedRow.BackColor.ToArgb()})
            End If
            Return String.Join("|", parts)
        End Function

        Private _lastSignature As String = ""

        Private Sub OptionsTimer_Tick(sender As Object, e As EventArgs)
            If Not Visible OrElse _init > 0 Then Return
            If UiSignature() <> _lastSignature Then
                _uiDirty = True
                SyncNow()
            End If
        End Sub

        Private Sub SyncNow()
            _syncQueued = False
            If _init > 0 Then Return
            If UiSignature() <> _lastSignature Then _uiDirty = True
            If _uiDirty OrElse _shown IsNot _mainView Then
                RebuildUi()
            ElseIf _rowsDirty Then
                _rowsDirty = False
                If _shown IsNot Nothing Then _shown.ApplyPendingChanges()
                SyncRows()
            End If
        End Sub

        ''' <summary>Brings the shown rows and columns up to date now.</summary>
        Private Sub EnsureUiNow()
            If _uiDirty OrElse _rowsDirty OrElse _shown IsNot _mainView Then SyncNow()
        End Sub

        Protected Overrides Sub OnHandleCreated(e As EventArgs)
            MyBase.OnHandleCreated(e)
            _optionsTimer.Start()
            SyncNow()
        End Sub

        Friend Sub OnViewLayoutChanged(v As BaseView)
            Dim vw = ViewerFor(v)
            If vw IsNot Nothing Then vw.OnViewLayoutChanged(v) : Return
            If v IsNot _mainView Then Return
            _uiDirty = True
            QueueSync()
        End Sub

        Friend Sub OnViewDataChanged(v As BaseView, structural As Boolean)
            Dim vw = ViewerFor(v)
            If vw IsNot Nothing Then vw.OnViewDataChanged(v, structural) : Return
            If v IsNot _mainView OrElse _syncing Then Return
            _rowsDirty = True
            QueueSync()
        End Sub

        Friend Sub OnViewFocusChanged(v As BaseView)
            Dim vw = ViewerFor(v)
            If vw IsNot Nothing Then vw.OnViewFocusChanged(v) : Return
            If v IsNot _shown OrElse _syncing Then Return
            If _uiDirty OrElse _rowsDirty Then QueueSync() Else SyncCurrentCell()
        End Sub

        Friend Sub OnViewSelectionChanged(v As BaseView)
            Dim vw = ViewerFor(v)
            If vw IsNot Nothing Then vw.OnViewSelectionChanged(v) : Return
            If v IsNot _shown OrElse _syncing Then Return
            If _uiDirty OrElse _rowsDirty Then QueueSync() Else SyncSelectionToGrid()
        End Sub

        Friend Sub OnViewFindTextChanged(v As BaseView)
            Dim vw = ViewerFor(v)
            If vw IsNot Nothing Then vw.OnViewFindTextChanged(v) : Return
            If v IsNot _shown Then Return
            _syncing = True
            Try
                If _findBox.Text <> _shown.FindFilterText Then _findBox.Text = _shown.FindFilterText
            Finally
                _syncing = False
            End Try
            UpdateBars()
        End Sub

        Friend Sub MakeRowVisible(v As BaseView, rowHandle As Integer)
            Dim vw = ViewerFor(v)
            If vw IsNot Nothing Then vw.MakeRowVisible(v, rowHandle) : Return
            EnsureUiNow()
            If v IsNot _shown OrElse rowHandle < 0 OrElse rowHandle >= _dgv.RowCount Then Return
            Try
                Dim first = _dgv.FirstDisplayedScrollingRowIndex
                Dim cnt = Math.Max(_dgv.DisplayedRowCount(False), 1)
                If first < 0 OrElse rowHandle < first OrElse rowHandle >= first + cnt Then _dgv.FirstDisplayedScrollingRowIndex = rowHandle
            Catch ex As InvalidOperationException
            End Try
        End Sub

        Friend Sub BestFitColumns(v As GridView)
            Dim vw = ViewerFor(v)
            If vw IsNot Nothing Then vw.BestFitColumns(v) : Return
            EnsureUiNow()
            If v IsNot _shown Then Return
            Using g = CreateGraphics()
                For Each dc As DataGridViewColumn In _dgv.Columns
                    Dim c = DirectCast(dc.Tag, GridColumn)
                    Dim w = TextRenderer.MeasureText(g, c.GetCaption(), Font).Width + 16
                    ' Only the first 300 rows are measured, plus fixed paddings of 16 pixels for
                    ' the caption and 10 for cells. DevExpress measures every row unless
                    ' OptionsView.BestFitMaxRowCount sets a limit.
                    For h = 0 To Math.Min(v.RowCount, 300) - 1
                        w = Math.Max(w, TextRenderer.MeasureText(g, v.GetRowCellDisplayText(h, c), Font).Width + 10)
                    Next
                    c.Width = w
                Next
            End Using
        End Sub

        ' ---- in-place editors ----

        Private _placingEditor As Boolean

        Friend Sub ShowInplaceEditor(v As ColumnView, ed As DevExpress.XtraEditors.BaseEdit, rowHandle As Integer, col As GridColumn)
            Dim vw = ViewerFor(v)
            If vw IsNot Nothing Then vw.ShowInplaceEditor(v, ed, rowHandle, col) : Return
            If v IsNot _mainView OrElse Not IsHandleCreated Then Return
            ' bringing the grid up to date and the row into view may scroll, and adding a list editor makes Mono rebind
            ' the DataGridView (its current cell jumps to the first cell): neither may close the editor being placed
            _placingEditor = True
            Try
                EnsureUiNow()
                MakeRowVisible(v, rowHandle)
                Dim ci = ColumnIndexOf(col)
                If ci < 0 OrElse rowHandle < 0 OrElse rowHandle >= _dgv.RowCount Then Return
                Dim r = _dgv.GetCellDisplayRectangle(ci, rowHandle, False)
                If r.Width <= 0 OrElse r.Height <= 0 Then Return
                ed.Bounds = r
                _syncing = True
                Try
                    _dgv.Controls.Add(ed)
                Finally
                    _syncing = False
                End Try
                SyncCurrentCell()
            Finally
                _placingEditor = False
            End Try
            AddHandler ed.KeyDown, Sub(s, e)
                                       If e.KeyCode = Keys.Enter Then v.CloseEditor() : _dgv.Focus() : e.Handled = True
                                       If e.KeyCode = Keys.Escape Then v.HideEditor() : _dgv.Focus() : e.Handled = True
                                   End Sub
            AddHandler ed.Leave, Sub() If v.ActiveEditor Is ed Then v.CloseEditor()
            ed.Focus()
        End Sub

        Friend Sub HideInplaceEditor(v As ColumnView, ed As DevExpress.XtraEditors.BaseEdit)
            Dim vw = ViewerFor(v)
            If vw IsNot Nothing Then vw.HideInplaceEditor(v, ed) : Return
            If ed.Parent Is _dgv Then
                Dim hadFocus = ed.ContainsFocus
                _dgv.Controls.Remove(ed)
                If hadFocus Then _dgv.Focus()
            End If
            If _dgv.CurrentCell IsNot Nothing Then _dgv.InvalidateCell(_dgv.CurrentCell)
        End Sub

        ' =====================================================================
        ' Detail views: a double click on a row indicator expands/collapses the row; the focused row's
        ' expanded details are shown in tabs below the rows, each in a viewer grid.
        ' =====================================================================

        Private ReadOnly _viewers As New Dictionary(Of BaseView, GridControl)
        Private _detailTabs As TabControl
        Private _viewerOwner As GridControl

        Private Function ViewerFor(v As BaseView) As GridControl
            If v Is Nothing OrElse v Is _mainView Then Return Nothing
            Dim vw As GridControl = Nothing
            If _viewers.TryGetValue(v, vw) AndAlso Not vw.IsDisposed Then Return vw
            Return Nothing
        End Function

        ''' <summary>
        ''' Only the focused row's expanded details are shown. Each appears in its own nested
        ''' GridControl on a tab of a TabControl docked below the rows. DevExpress draws every
        ''' expanded master row's details inline, directly beneath that row.
        ''' </summary>
        Private Sub UpdateDetailArea()
            Dim gv = ShownGrid
            Dim current As New List(Of Tuple(Of Integer, ColumnView))
            If gv IsNot Nothing Then
                Dim h = gv.FocusedRowHandle
                If h >= 0 AndAlso gv.GetMasterRowExpanded(h) Then
                    For ri = 0 To gv.GetRelationCount(h) - 1
                        Dim d = TryCast(gv.GetDetailView(h, ri), ColumnView)
                        If d IsNot Nothing Then current.Add(Tuple.Create(ri, d))
                    Next
                End If
            End If
            For Each kv In _viewers.ToList()
                If Not current.Any(Function(t) t.Item2 Is kv.Key) Then
                    _viewers.Remove(kv.Key)
                    If kv.Value.Parent IsNot Nothing Then kv.Value.Parent.Dispose() Else kv.Value.Dispose()
                End If
            Next
            If current.Count = 0 Then
                If _detailTabs IsNot Nothing AndAlso _detailTabs.Visible Then _detailTabs.Visible = False : PerformLayout()
                Return
            End If
            If _detailTabs Is Nothing Then
                _detailTabs = New TabControl()
                Controls.Add(_detailTabs)
            End If
            For Each t In current
                If _viewers.ContainsKey(t.Item2) Then Continue For
                Dim viewer As New GridControl() With {.Dock = DockStyle.Fill, ._viewerOwner = Me}
                viewer._mainView = t.Item2
                viewer._focusedView = t.Item2
                _viewers(t.Item2) = viewer
                Dim caption = If(t.Item2.ViewCaption <> "", t.Item2.ViewCaption, gv.GetRelations(gv.FocusedRowHandle)(t.Item1).RelationName)
                Dim e As New DetailTabStyleEventArgs(caption, False)
                Try
                    gv.OnDetailTabStyle(e)
                Catch ex As Exception
                End Try
                Dim page As New TabPage(e.Caption)
                page.Controls.Add(viewer)
                _detailTabs.TabPages.Add(page)
            Next
            If Not _detailTabs.Visible Then _detailTabs.Visible = True
            PerformLayout()
        End Sub

        ' =====================================================================
        ' Building the shown grid
        ' =====================================================================

        Private Function ColumnIndexOf(c As GridColumn) As Integer
            For Each dc As DataGridViewColumn In _dgv.Columns
                If dc.Tag Is c Then Return dc.Index
            Next
            Return -1
        End Function

        Private ReadOnly Property ShownGrid As GridView
            Get
                Return TryCast(_shown, GridView)
            End Get
        End Property

        ''' <summary>Rebuilds the columns and rows of the DataGridView from the main view.</summary>
        Friend Sub RebuildUi()
            If _init > 0 Then Return
            _uiDirty = False
            _rowsDirty = False
            _lastSignature = UiSignature()
            _syncing = True
            Try
                _shown = TryCast(_mainView, ColumnView)
                _dgv.RowCount = 0
                _dgv.Columns.Clear()
                If _shown Is Nothing Then Return
                Dim gv = ShownGrid
                Dim autoWidth = gv IsNot Nothing AndAlso gv.OptionsView.ColumnAutoWidth
                Dim cols As New List(Of DataGridViewColumn)
                Dim hasPictures = False
                For Each c In _shown.VisibleColumns
                    Dim dc As DataGridViewColumn
                    Select Case CellKind(c)
                        Case "picture"
                            dc = New DataGridViewImageColumn() With {.ImageLayout = DataGridViewImageCellLayout.Zoom}
                            dc.DefaultCellStyle.NullValue = Nothing
                            hasPictures = True
                        Case "check"
                            dc = New DataGridViewCheckBoxColumn()
                        Case Else
                            dc = New DataGridViewTextBoxColumn()
                    End Select
                    dc.HeaderText = c.GetCaption() : dc.Tag = c : dc.SortMode = DataGridViewColumnSortMode.Programmatic
                    dc.Width = Math.Max(c.Width, 8) : dc.MinimumWidth = Math.Max(Math.Min(c.MinWidth, c.Width), 5)
                    If autoWidth Then
                        dc.AutoSizeMode = DataGridViewAutoSizeColumnMode.Fill
                        dc.FillWeight = Math.Max(c.Width, 1)
                    End If
                    If c.SortOrder = ColumnSortOrder.Ascending Then dc.HeaderCell.SortGlyphDirection = SortOrder.Ascending
                    If c.SortOrder = ColumnSortOrder.Descending Then dc.HeaderCell.SortGlyphDirection = SortOrder.Descending
                    cols.Add(dc)
                Next
                _dgv.RowTemplate.Height = If(hasPictures, 64, 20)
                _dgv.Columns.AddRange(cols.ToArray())
                Dim multi = _shown.IsMultiSelect
                _dgv.MultiSelect = multi
                _dgv.SelectionMode = If(_shown.IsCellSelect OrElse gv Is Nothing, DataGridViewSelectionMode.CellSelect, DataGridViewSelectionMode.FullRowSelect)
                _dgv.AllowUserToOrderColumns = gv IsNot Nothing AndAlso gv.OptionsCustomization.AllowColumnMoving
                If gv IsNot Nothing Then
                    ' a focused-row text colour alone keeps a light focus background (as the original draws it), so the text stays readable
                    Dim fr = gv.Appearance.FocusedRow
                    _dgv.DefaultCellStyle.SelectionForeColor = If(fr.ForeColor.IsEmpty, SystemColors.HighlightText, fr.ForeColor)
                    _dgv.DefaultCellStyle.SelectionBackColor = If(Not fr.BackColor.IsEmpty, fr.BackColor, If(fr.ForeColor.IsEmpty, SystemColors.Highlight, Color.FromArgb(214, 230, 250)))
                End If
                SyncRowsCore()
            Finally
                _syncing = False
            End Try
            BuildAutoFilterBoxes()
            UpdateBars()
            SyncCurrentCell()
            SyncSelectionToGrid()
        End Sub

        Private Sub SyncRows()
            _syncing = True
            Try
                SyncRowsCore()
            Finally
                _syncing = False
            End Try
            SyncCurrentCell()
            UpdateBars()
            _dgv.Invalidate()
            Invalidate()
        End Sub

        Private Sub SyncRowsCore()
            _rowStyles.Clear()
            If _shown Is Nothing OrElse _dgv.Columns.Count = 0 Then
                If _dgv.RowCount <> 0 Then _dgv.RowCount = 0
                Return
            End If
            Dim n = _shown.RowCount
            If _dgv.RowCount <> n Then _dgv.RowCount = n
        End Sub

        Private Sub SyncCurrentCell()
            If _viewers.Count > 0 OrElse (ShownGrid IsNot Nothing AndAlso ShownGrid.DetailViews().Any()) Then UpdateDetailArea()
            If _shown Is Nothing OrElse _dgv.Columns.Count = 0 Then Return
            _syncing = True
            Try
                Dim h = _shown.FocusedRowHandle
                If h < 0 OrElse h >= _dgv.RowCount Then Return
                Dim ci = If(_shown.FocusedColumn IsNot Nothing, ColumnIndexOf(_shown.FocusedColumn), -1)
                If ci < 0 Then ci = If(_dgv.CurrentCell IsNot Nothing, _dgv.CurrentCell.ColumnIndex, 0)
                If ci < 0 OrElse ci >= _dgv.Columns.Count Then ci = 0
                If _dgv.CurrentCell Is Nothing OrElse _dgv.CurrentCell.RowIndex <> h OrElse _dgv.CurrentCell.ColumnIndex <> ci Then
                    Try
                        _dgv.CurrentCell = _dgv(ci, h)
                    Catch ex As InvalidOperationException
                    End Try
                End If
            Finally
                _syncing = False
            End Try
        End Sub

        Private Sub SyncSelectionToGrid()
            If _shown Is Nothing OrElse _dgv.Columns.Count = 0 OrElse Not _shown.IsMultiSelect Then Return
            _syncing = True
            Try
                _dgv.ClearSelection()
                If _shown.IsCellSelect Then
                    For Each c In _shown.GetSelectedCells()
                        Dim ci = ColumnIndexOf(c.Column)
                        If ci >= 0 AndAlso c.RowHandle >= 0 AndAlso c.RowHandle < _dgv.RowCount Then _dgv(ci, c.RowHandle).Selected = True
                    Next
                Else
                    For Each h In _shown.GetSelectedRows()
                        If h >= 0 AndAlso h < _dgv.RowCount Then _dgv.Rows(h).Selected = True
                    Next
                End If
            Finally
                _syncing = False
            End Try
        End Sub

        ' ---- find panel and auto-filter row ----

        Private Sub ApplyFindBox()
            If _shown Is Nothing OrElse _syncing Then Return
            _shown.FindFilterText = _findBox.Text
        End Sub

        Private Sub BuildAutoFilterBoxes()
            For Each c As Control In _autoFilterPanel.Controls.Cast(Of Control)().ToList()
                c.Dispose()
            Next
            Dim gv = ShownGrid
            If gv Is Nothing OrElse Not gv.OptionsView.ShowAutoFilterRow Then Return
            _syncing = True
            Try
                For Each dc As DataGridViewColumn In _dgv.Columns
                    Dim c = DirectCast(dc.Tag, GridColumn)
                    Dim tb As New TextBox() With {.Tag = c, .BorderStyle = BorderStyle.FixedSingle, .Text = AutoFilterText(c)}
                    AddHandler tb.TextChanged, Sub()
                                                   _filterTimer.Stop()
                                                   If Not _syncing Then _filterTimer.Start()
                                               End Sub
                    _autoFilterPanel.Controls.Add(tb)
                Next
            Finally
                _syncing = False
            End Try
            PlaceAutoFilterBoxes()
        End Sub

        ''' <summary>The text shown in a column's auto-filter cell for its current filter (the value of a simple condition).</summary>
        Private Shared Function AutoFilterText(c As GridColumn) As String
            Dim f = c.FilterInfo.FilterString
            If f = "" Then Return ""
            Dim m = System.Text.RegularExpressions.Regex.Match(f, "^\s*(?:Contains|StartsWith)\(\s*\[[^\]]*\]\s*,\s*'((?:[^']|'')*)'\s*\)\s*$", System.Text.RegularExpressions.RegexOptions.IgnoreCase)
            If m.Success Then Return m.Groups(1).Value.Replace("''", "'")
            m = System.Text.RegularExpressions.Regex.Match(f, "^\s*\[[^\]]*\]\s*=\s*'?((?:[^']|'')*?)'?\s*$")
            If m.Success Then Return m.Groups(1).Value.Replace("''", "'")
            Return ""
        End Function

        Private Sub PlaceAutoFilterBoxes()
            For Each tb As TextBox In _autoFilterPanel.Controls.OfType(Of TextBox)()
                Dim ci = ColumnIndexOf(DirectCast(tb.Tag, GridColumn))
                If ci < 0 Then Continue For
                Dim x = ColumnLeft(ci) - _autoFilterPanel.Left
                tb.SetBounds(x, 0, _dgv.Columns(ci).Width, BarHeight)
            Next
        End Sub

        ''' <summary>Each non-empty auto-filter cell becomes the column's filter: "Contains([Field], 'text')" for text,
        ''' "[Field] = value" for numbers and dates.</summary>
        Private Sub ApplyAutoFilterBoxes()
            If _shown Is Nothing Then Return
            For Each tb As TextBox In _autoFilterPanel.Controls.OfType(Of TextBox)()
                Dim c = DirectCast(tb.Tag, GridColumn)
                Dim txt = tb.Text.Trim()
                Dim crit = ""
                If txt <> "" Then
                    Dim pd = _shown.FindProperty(c.FieldName)
                    Dim t = If(pd IsNot Nothing, If(Nullable.GetUnderlyingType(pd.PropertyType), pd.PropertyType), GetType(String))
                    Dim d As Decimal, dt As Date
                    If t IsNot GetType(String) AndAlso Data.Filtering.CriteriaNode.IsNumber(Activator.CreateInstance(t)) AndAlso Decimal.TryParse(txt, d) Then
                        crit = Data.Filtering.CriteriaNode.PropertyText(c.FieldName) & " = " & Data.Filtering.CriteriaNode.Literal(d)
                    ElseIf t Is GetType(Date) AndAlso Date.TryParse(txt, dt) Then
                        crit = Data.Filtering.CriteriaNode.PropertyText(c.FieldName) & " = " & Data.Filtering.CriteriaNode.Literal(dt)
                    Else
                        crit = "Contains(" & Data.Filtering.CriteriaNode.PropertyText(c.FieldName) & ", " & Data.Filtering.CriteriaNode.Literal(txt) & ")"
                    End If
                End If
                If c.FilterInfo.FilterString <> crit Then _shown.SetColumnFilter(c, crit)
            Next
        End Sub

        Private Sub UpdateBars()
            Dim gv = ShownGrid
            Dim showFind = _shown IsNot Nothing AndAlso (_shown.OptionsFind.AlwaysVisible OrElse _shown.OptionsFind.PanelShown OrElse _shown.FindFilterText <> "")
            _findPanel.Visible = showFind
            _autoFilterPanel.Visible = gv IsNot Nothing AndAlso gv.OptionsView.ShowAutoFilterRow
            PerformLayout()
            Invalidate()
        End Sub

        Protected Overrides Sub OnLayout(levent As LayoutEventArgs)
            MyBase.OnLayout(levent)
            If _dgv Is Nothing Then Return
            Dim w = ClientSize.Width, y = 0, bottom = ClientSize.Height
            If _findPanel.Visible Then _findPanel.SetBounds(0, y, w, 28) : y += 28
            _bandRect = Rectangle.Empty
            Dim bv = TryCast(_shown, BandedGridView)
            If bv IsNot Nothing AndAlso bv.VisibleBands.Count > 0 Then _bandRect = New Rectangle(0, y, w, BarHeight) : y += BarHeight
            _filterRect = Rectangle.Empty
            _footerRect = Rectangle.Empty
            If _shown IsNot Nothing AndAlso _shown.ActiveFilterString <> "" AndAlso (ShownGrid Is Nothing OrElse ShownGrid.OptionsView.ShowFilterPanelMode <> ShowFilterPanelMode.Never) Then
                _filterRect = New Rectangle(0, bottom - BarHeight, w, BarHeight) : bottom -= BarHeight
            End If
            If _detailTabs IsNot Nothing AndAlso _detailTabs.Visible AndAlso ShownGrid IsNot Nothing Then
                Dim dh = Math.Max(80, Math.Min(ShownGrid.DetailHeight, bottom \ 2))
                _detailTabs.SetBounds(0, bottom - dh, w, dh)
                bottom -= dh
            End If
            If ShownGrid IsNot Nothing AndAlso ShownGrid.OptionsView.ShowFooter Then _footerRect = New Rectangle(0, bottom - BarHeight, w, BarHeight) : bottom -= BarHeight
            Dim dgvTop = y
            If _autoFilterPanel.Visible Then dgvTop += BarHeight
            _dgv.SetBounds(0, dgvTop, w, Math.Max(bottom - dgvTop, 0))
            If _autoFilterPanel.Visible Then
                _autoFilterPanel.SetBounds(0, y, w, BarHeight)
                PlaceAutoFilterBoxes()
            End If
        End Sub

        ''' <summary>The x of a DataGridView column's left edge in this control's coordinates (also for scrolled-out columns).</summary>
        Private Function ColumnLeft(ci As Integer) As Integer
            Dim x = _dgv.Left + If(_dgv.RowHeadersVisible, _dgv.RowHeadersWidth, 0) - _dgv.HorizontalScrollingOffset
            Dim target = _dgv.Columns(ci)
            For Each dc As DataGridViewColumn In _dgv.Columns
                If dc.Visible AndAlso dc.DisplayIndex < target.DisplayIndex Then x += dc.Width
            Next
            Return x
        End Function

        ' =====================================================================
        ' Painting: band headers, footer, filter panel
        ' =====================================================================

        Protected Overrides Sub OnPaint(e As PaintEventArgs)
            EnsureUiNow()
            MyBase.OnPaint(e)
            If _shown Is Nothing Then Return
            Using cache As New GraphicsCache(e.Graphics)
                If Not _bandRect.IsEmpty Then PaintBands(cache)
                If Not _footerRect.IsEmpty Then PaintFooter(cache)
                If Not _filterRect.IsEmpty Then PaintFilterPanel(cache)
            End Using
        End Sub

        Private Shared Sub DrawHeaderBox(g As Graphics, r As Rectangle, back As Color)
            Using b As New SolidBrush(If(back.IsEmpty, SystemColors.Control, back))
                g.FillRectangle(b, r)
            End Using
            g.DrawRectangle(SystemPens.ControlDark, r.X, r.Y, r.Width - 1, r.Height - 1)
        End Sub

        Private Sub PaintBands(cache As GraphicsCache)
            Dim bv = DirectCast(_shown, BandedGridView)
            Dim g = cache.Graphics
            g.FillRectangle(SystemBrushes.Control, _bandRect)
            For Each band In bv.VisibleBands
                Dim xs As New List(Of Integer), xe As New List(Of Integer)
                For Each dc As DataGridViewColumn In _dgv.Columns
                    Dim c = TryCast(dc.Tag, BandedGridColumn)
                    If c Is Nothing OrElse c.OwnerBand IsNot band Then Continue For
                    Dim x = ColumnLeft(dc.Index)
                    xs.Add(x) : xe.Add(x + dc.Width)
                Next
                If xs.Count = 0 Then Continue For
                Dim r As New Rectangle(xs.Min(), _bandRect.Y, xe.Max() - xs.Min(), _bandRect.Height)
                Dim app As New AppearanceObject()
                app.Assign(band.AppearanceHeader)
                Dim info As New GridBandInfoArgs With {.Band = band, .Bounds = r, .Caption = band.GetCaption(), .Cache = cache, .Graphics = g}
                Dim ev As New BandHeaderCustomDrawEventArgs(cache, band, info, app)
                Dim def = Sub()
                              DrawHeaderBox(g, r, app.BackColor)
                              Dim tr = r
                              If band.ImageOptions.Image IsNot Nothing Then
                                  g.DrawImage(band.ImageOptions.Image, r.X + 3, r.Y + (r.Height - 16) \ 2, 16, 16)
                                  tr = New Rectangle(r.X + 21, r.Y, Math.Max(r.Width - 21, 0), r.Height)
                              End If
                              If app.TextOptions.HAlignment = HorzAlignment.Default Then app.TextOptions.HAlignment = HorzAlignment.Center
                              app.DrawString(cache, info.Caption, tr)
                          End Sub
                ev.DefaultDrawAction = def
                Dim clip = g.Clip
                g.SetClip(r)
                Try
                    bv.OnCustomDrawBandHeader(ev)
                    If Not ev.Handled AndAlso Not ev.DefaultDrawn Then def()
                Finally
                    g.Clip = clip
                End Try
            Next
        End Sub

        ''' <summary>Paints the footer; CustomDrawFooterCell is raised for every visible column (scrolled out or not).</summary>
        Private Sub PaintFooter(cache As GraphicsCache)
            Dim gv = ShownGrid
            Dim g = cache.Graphics
            g.FillRectangle(SystemBrushes.Control, _footerRect)
            For Each dc As DataGridViewColumn In _dgv.Columns
                Dim c = DirectCast(dc.Tag, GridColumn)
                Dim r As New Rectangle(ColumnLeft(dc.Index), _footerRect.Y, dc.Width, _footerRect.Height)
                Dim item = c.SummaryItem
                Dim text = item.SummaryText
                Dim info As New GridFooterCellInfoArgs With {
                    .Column = c, .SummaryItem = item, .Value = item.SummaryValue, .DisplayText = text, .Bounds = r, .Cache = cache, .Graphics = g}
                Dim app As New AppearanceObject()
                app.Assign(gv.Appearance.FooterPanel)
                If app.TextOptions.HAlignment = HorzAlignment.Default Then app.TextOptions.HAlignment = If(Data.Filtering.CriteriaNode.IsNumber(info.Value), HorzAlignment.Far, HorzAlignment.Near)
                Dim ev As New FooterCellCustomDrawEventArgs(cache, GridControl.InvalidRowHandle, c, info, app)
                Dim def = Sub()
                              DrawHeaderBox(g, r, app.BackColor)
                              If info.DisplayText <> "" Then app.DrawString(cache, info.DisplayText, Rectangle.Inflate(r, -3, 0))
                          End Sub
                ev.DefaultDrawAction = def
                Dim clip = g.Clip
                g.SetClip(Rectangle.Intersect(r, _footerRect))
                Try
                    gv.OnCustomDrawFooterCell(ev)
                    If Not ev.Handled AndAlso Not ev.DefaultDrawn Then def()
                Finally
                    g.Clip = clip
                End Try
            Next
        End Sub

        Private Sub PaintFilterPanel(cache As GraphicsCache)
            Dim g = cache.Graphics
            Dim app As New AppearanceObject()
            Dim ev As New CustomDrawObjectEventArgs(cache, _filterRect, app)
            Dim def = Sub()
                          DrawHeaderBox(g, _filterRect, app.BackColor)
                          Dim box As New Rectangle(_filterRect.X + 4, _filterRect.Y + 4, 13, 13)
                          ControlPaint.DrawCheckBox(g, box, If(_shown.ActiveFilterEnabled, ButtonState.Checked, ButtonState.Normal))
                          ' The raw ActiveFilterString is printed as it stands. DevExpress shows
                          ' the criteria's display text, built with column captions.
                          app.DrawString(cache, _shown.ActiveFilterString, New Rectangle(_filterRect.X + 22, _filterRect.Y, _filterRect.Width - 44, _filterRect.Height))
                          app.DrawString(cache, "×", New Rectangle(_filterRect.Right - 20, _filterRect.Y, 18, _filterRect.Height))
                      End Sub
            ev.DefaultDrawAction = def
            If ShownGrid IsNot Nothing Then ShownGrid.OnCustomDrawFilterPanel(ev)
            If Not ev.Handled AndAlso Not ev.DefaultDrawn Then def()
        End Sub

        Protected Overrides Sub OnMouseClick(e As MouseEventArgs)
            MyBase.OnMouseClick(e)
            If _shown Is Nothing Then Return
            If _filterRect.Contains(e.Location) AndAlso e.Button = MouseButtons.Left Then
                If e.X < _filterRect.X + 22 Then
                    _shown.ActiveFilterEnabled = Not _shown.ActiveFilterEnabled
                ElseIf e.X > _filterRect.Right - 22 Then
                    _shown.ClearColumnsFilter()
                    BuildAutoFilterBoxes()
                End If
            ElseIf _footerRect.Contains(e.Location) AndAlso e.Button = MouseButtons.Right Then
                ShowMenu(CalcHitInfo(_shown, e.Location), e.Location, Me)
            End If
        End Sub

        Protected Overrides Sub OnResize(e As EventArgs)
            MyBase.OnResize(e)
            Invalidate()
        End Sub

        ' =====================================================================
        ' Hit test and menus
        ' =====================================================================

        Friend Function CalcHitInfo(v As BaseView, pt As Point) As GridHitInfo
            Dim vw = ViewerFor(v)
            If vw IsNot Nothing Then Return vw.CalcHitInfo(v, pt)
            EnsureUiNow()
            Dim hi As New GridHitInfo With {.HitPoint = pt}
            If v IsNot _shown Then Return hi
            If _footerRect.Contains(pt) Then
                hi.HitTest = GridHitTest.Footer
                For Each dc As DataGridViewColumn In _dgv.Columns
                    Dim x = ColumnLeft(dc.Index)
                    If pt.X >= x AndAlso pt.X < x + dc.Width Then hi.Column = DirectCast(dc.Tag, GridColumn)
                Next
                Return hi
            End If
            If _filterRect.Contains(pt) Then hi.HitTest = GridHitTest.FilterPanel : Return hi
            If _findPanel.Visible AndAlso _findPanel.Bounds.Contains(pt) Then hi.HitTest = GridHitTest.FindPanel : Return hi
            If Not _dgv.Bounds.Contains(pt) Then Return hi
            Dim ht = _dgv.HitTest(pt.X - _dgv.Left, pt.Y - _dgv.Top)
            Select Case ht.Type
                Case DataGridViewHitTestType.Cell
                    hi.HitTest = GridHitTest.RowCell
                    hi.RowHandle = ht.RowIndex
                    hi.Column = TryCast(_dgv.Columns(ht.ColumnIndex).Tag, GridColumn)
                Case DataGridViewHitTestType.RowHeader
                    hi.HitTest = GridHitTest.RowIndicator
                    hi.RowHandle = ht.RowIndex
                Case DataGridViewHitTestType.ColumnHeader
                    hi.HitTest = GridHitTest.Column
                    hi.Column = TryCast(_dgv.Columns(ht.ColumnIndex).Tag, GridColumn)
                Case DataGridViewHitTestType.TopLeftHeader
                    hi.HitTest = GridHitTest.ColumnPanel
                Case Else
                    hi.HitTest = GridHitTest.EmptyRow
            End Select
            Return hi
        End Function

        Private Shared Function MenuItem(caption As String, id As GridStringId, click As EventHandler, Optional beginGroup As Boolean = False) As DevExpress.Utils.Menu.DXMenuItem
            Return New DevExpress.Utils.Menu.DXMenuItem(caption, click) With {.Tag = id, .BeginGroup = beginGroup}
        End Function

        ''' <summary>Builds the view's menu for a hit (with the built-in items), raises PopupMenuShowing and shows it.</summary>
        Private Sub ShowMenu(hi As GridHitInfo, location As Point, host As Control)
            ' Menu captions are fixed English strings here. DevExpress takes them from its
            ' localizer by the same GridStringId, so a program that localizes the grid sees no
            ' effect on these items.
            Dim gv = ShownGrid
            If gv Is Nothing Then Return
            Dim menu As New DevExpress.XtraGrid.Menu.GridViewMenu(gv)
            Dim type As GridMenuType
            Select Case hi.HitTest
                Case GridHitTest.Column, GridHitTest.ColumnPanel
                    type = GridMenuType.Column
                    Dim col = hi.Column
                    If col IsNot Nothing AndAlso gv.OptionsCustomization.AllowSort Then
                        menu.Items.Add(MenuItem("Sort Ascending", GridStringId.MenuColumnSortAscending, Sub() gv.SortBy(col, ColumnSortOrder.Ascending)))
                        menu.Items.Add(MenuItem("Sort Descending", GridStringId.MenuColumnSortDescending, Sub() gv.SortBy(col, ColumnSortOrder.Descending)))
                        menu.Items.Add(MenuItem("Clear Sorting", GridStringId.MenuColumnClearSorting, Sub() gv.ClearSorting()))
                    End If
                    If col IsNot Nothing Then menu.Items.Add(MenuItem("Hide This Column", GridStringId.MenuColumnRemoveColumn, Sub() col.Visible = False, True))
                    menu.Items.Add(MenuItem("Column Chooser", GridStringId.MenuColumnColumnCustomization, Sub() gv.ShowCustomization(), col Is Nothing))
                    If col IsNot Nothing Then menu.Items.Add(MenuItem("Best Fit", GridStringId.MenuColumnBestFit, Sub() BestFitColumn(col)))
                    menu.Items.Add(MenuItem("Best Fit (all columns)", GridStringId.MenuColumnBestFitAllColumns, Sub() gv.BestFitColumns()))
                    If gv.OptionsCustomization.AllowFilter Then
                        menu.Items.Add(MenuItem("Clear Filter", GridStringId.MenuColumnClearFilter, Sub() gv.ClearColumnsFilter(), True))
                        menu.Items.Add(MenuItem(If(gv.OptionsView.ShowAutoFilterRow, "Hide Auto Filter Row", "Show Auto Filter Row"), GridStringId.MenuColumnAutoFilterRowShow,
                                                Sub()
                                                    gv.OptionsView.ShowAutoFilterRow = Not gv.OptionsView.ShowAutoFilterRow
                                                    RebuildUi()
                                                End Sub))
                    End If
                    If gv.OptionsFind.AllowFindPanel Then
                        Dim shown = _findPanel.Visible
                        menu.Items.Add(MenuItem(If(shown, "Hide Find Panel", "Show Find Panel"), If(shown, GridStringId.MenuColumnFindFilterHide, GridStringId.MenuColumnFindFilterShow),
                                                Sub() If shown Then gv.HideFindPanel() Else gv.ShowFindPanel()))
                    End If
                Case GridHitTest.Footer
                    type = GridMenuType.Summary
                    If Not gv.OptionsMenu.EnableFooterMenu OrElse hi.Column Is Nothing Then Return
                    Dim col = hi.Column
                    For Each pair In {Tuple.Create("Sum", GridStringId.MenuFooterSum, SummaryItemType.Sum), Tuple.Create("Min", GridStringId.MenuFooterMin, SummaryItemType.Min),
                                      Tuple.Create("Max", GridStringId.MenuFooterMax, SummaryItemType.Max), Tuple.Create("Count", GridStringId.MenuFooterCount, SummaryItemType.Count),
                                      Tuple.Create("Average", GridStringId.MenuFooterAverage, SummaryItemType.Average), Tuple.Create("None", GridStringId.MenuFooterNone, SummaryItemType.None)}
                        Dim st = pair.Item3
                        menu.Items.Add(New DevExpress.Utils.Menu.DXMenuCheckItem(pair.Item1, col.Summary.Count > 0 AndAlso col.SummaryItem.SummaryType = st) With {.Tag = pair.Item2})
                        AddHandler menu.Items(menu.Items.Count - 1).Click, Sub()
                                                                              col.Summary.Clear()
                                                                              If st <> SummaryItemType.None Then col.Summary.Add(st, col.FieldName, If(st = SummaryItemType.Count, "{0}", "{0:N2}"))
                                                                              Invalidate()
                                                                          End Sub
                    Next
                Case GridHitTest.RowCell, GridHitTest.RowIndicator, GridHitTest.EmptyRow
                    type = GridMenuType.Row
                Case Else
                    type = GridMenuType.User
            End Select
            Dim e As New PopupMenuShowingEventArgs(menu, hi, type, location)
            gv.OnPopupMenuShowing(e)
            If Not e.Allow OrElse e.Menu Is Nothing OrElse e.Menu.Items.Count = 0 Then Return
            DevExpress.Utils.Menu.DXPopupMenu.ShowPopupAt(e.Menu, host, If(host Is Me, location, New Point(location.X - _dgv.Left, location.Y - _dgv.Top)))
        End Sub

        Private Sub BestFitColumn(c As GridColumn)
            Using g = CreateGraphics()
                Dim w = TextRenderer.MeasureText(g, c.GetCaption(), Font).Width + 16
                For h = 0 To Math.Min(_shown.RowCount, 300) - 1
                    w = Math.Max(w, TextRenderer.MeasureText(g, _shown.GetRowCellDisplayText(h, c), Font).Width + 10)
                Next
                c.Width = w
            End Using
        End Sub

        ' =====================================================================
        ' The DataGridView's events
        ' =====================================================================

        Private Function ToGridPoint(e As MouseEventArgs) As MouseEventArgs
            Return New MouseEventArgs(e.Button, e.Clicks, e.X + _dgv.Left, e.Y + _dgv.Top, e.Delta)
        End Function

        Private Sub WireGrid()
            AddHandler _dgv.CellValueNeeded, AddressOf Dgv_CellValueNeeded
            AddHandler _dgv.CellFormatting, AddressOf Dgv_CellFormatting
            AddHandler _dgv.CellPainting, AddressOf Dgv_CellPainting
            AddHandler _dgv.RowPrePaint, AddressOf Dgv_RowPrePaint
            AddHandler _dgv.CurrentCellChanged, AddressOf Dgv_CurrentCellChanged
            AddHandler _dgv.SelectionChanged, AddressOf Dgv_SelectionChanged
            AddHandler _dgv.ColumnHeaderMouseClick, AddressOf Dgv_ColumnHeaderMouseClick
            AddHandler _dgv.ColumnWidthChanged, AddressOf Dgv_ColumnWidthChanged
            AddHandler _dgv.ColumnDisplayIndexChanged, AddressOf Dgv_ColumnDisplayIndexChanged
            AddHandler _dgv.CellMouseClick, AddressOf Dgv_CellMouseClick
            AddHandler _dgv.Scroll, Sub()
                                        If _shown IsNot Nothing AndAlso Not _placingEditor Then _shown.CloseEditor()
                                        PlaceAutoFilterBoxes()
                                        Invalidate()
                                    End Sub
            AddHandler _dgv.MouseClick, Sub(s, e)
                                            If _shown IsNot Nothing Then _shown.RaiseClick(New DXMouseEventArgs(e.Button, e.Clicks, e.X + _dgv.Left, e.Y + _dgv.Top, e.Delta))
                                        End Sub
            AddHandler _dgv.MouseDoubleClick, Sub(s, e)
                                                  If _shown IsNot Nothing Then _shown.RaiseDoubleClick(New DXMouseEventArgs(e.Button, 2, e.X + _dgv.Left, e.Y + _dgv.Top, e.Delta))
                                              End Sub
            AddHandler _dgv.MouseUp, Sub(s, e)
                                         If e.Button <> MouseButtons.Right OrElse _shown Is Nothing Then Return
                                         Dim p As New Point(e.X + _dgv.Left, e.Y + _dgv.Top)
                                         ShowMenu(CalcHitInfo(_shown, p), p, _dgv)
                                     End Sub
            AddHandler _dgv.KeyDown, AddressOf Dgv_KeyDown
            AddHandler _dgv.GotFocus, Sub()
                                          If _viewerOwner IsNot Nothing Then
                                              _viewerOwner.FocusedView = _mainView
                                          ElseIf _mainView IsNot Nothing Then
                                              FocusedView = _mainView
                                          End If
                                      End Sub
            AddHandler _dgv.RowHeaderMouseDoubleClick, Sub(s, e)
                                                           Dim gv = ShownGrid
                                                           If gv Is Nothing OrElse e.RowIndex < 0 OrElse gv.GetRelationCount(e.RowIndex) = 0 Then Return
                                                           Dim expand = Not gv.GetMasterRowExpanded(e.RowIndex)
                                                           For ri = 0 To gv.GetRelationCount(e.RowIndex) - 1
                                                               gv.SetMasterRowExpanded(e.RowIndex, ri, expand)
                                                           Next
                                                           UpdateDetailArea()
                                                       End Sub
        End Sub

        ''' <summary>How a column's cells are shown: "picture" (PictureEdit), "check" (CheckEdit) or "text".</summary>
        Private Shared Function CellKind(c As GridColumn) As String
            ' Every other repository item, such as a lookup or a progress bar, is shown here as
            ' its display text in a plain text cell. DevExpress paints each editor's own look
            ' instead.
            Dim n = If(c.ColumnEdit Is Nothing, "", c.ColumnEdit.GetType().Name)
            If n.Contains("PictureEdit") Then Return "picture"
            If n = "RepositoryItemCheckEdit" Then Return "check"
            Return "text"
        End Function

        Private Shared Function ToImage(v As Object) As Image
            If TypeOf v Is Image Then Return DirectCast(v, Image)
            Dim b = TryCast(v, Byte())
            If b Is Nothing OrElse b.Length = 0 Then Return Nothing
            Try
                Using ms As New IO.MemoryStream(b)
                    Return New Bitmap(Image.FromStream(ms))
                End Using
            Catch ex As ArgumentException
                Return Nothing
            End Try
        End Function

        Private Sub Dgv_CellValueNeeded(sender As Object, e As DataGridViewCellValueEventArgs)
            If _shown Is Nothing OrElse e.ColumnIndex < 0 OrElse e.RowIndex < 0 Then Return
            Dim c = DirectCast(_dgv.Columns(e.ColumnIndex).Tag, GridColumn)
            Try
                Select Case CellKind(c)
                    Case "picture"
                        e.Value = ToImage(_shown.GetRowCellValue(e.RowIndex, c))
                    Case "check"
                        Dim item = DirectCast(c.ColumnEdit, DevExpress.XtraEditors.Repository.RepositoryItemCheckEdit)
                        e.Value = item.GetCheckStateByValue(_shown.GetRowCellValue(e.RowIndex, c)) = CheckState.Checked
                    Case Else
                        e.Value = _shown.GetRowCellDisplayText(e.RowIndex, c)
                End Select
            Catch ex As Exception
                e.Value = Nothing
            End Try
        End Sub

        Private Sub Dgv_RowPrePaint(sender As Object, e As DataGridViewRowPrePaintEventArgs)
            Dim gv = ShownGrid
            If gv Is Nothing OrElse e.RowIndex < 0 Then Return
            Dim app As New AppearanceObject()
            If gv.OptionsView.EnableAppearanceEvenRow AndAlso e.RowIndex Mod 2 = 1 Then
                app.Assign(gv.Appearance.EvenRow)
                If app.BackColor.IsEmpty Then app.BackColor = Color.FromArgb(242, 246, 252)
            End If
            Try
                gv.OnRowStyle(New RowStyleEventArgs(e.RowIndex, app))
            Catch ex As Exception
            End Try
            _rowStyles(e.RowIndex) = app
        End Sub

        Private Shared Function ToAlignment(h As HorzAlignment, numeric As Boolean) As DataGridViewContentAlignment
            Select Case h
                Case HorzAlignment.Near : Return DataGridViewContentAlignment.MiddleLeft
                Case HorzAlignment.Center : Return DataGridViewContentAlignment.MiddleCenter
                Case HorzAlignment.Far : Return DataGridViewContentAlignment.MiddleRight
            End Select
            Return If(numeric, DataGridViewContentAlignment.MiddleRight, DataGridViewContentAlignment.MiddleLeft)
        End Function

        ''' <summary>The appearance of a cell: column AppearanceCell, even-row and RowStyle colours, then RowCellStyle.</summary>
        Private Function CellAppearance(gv As GridView, h As Integer, c As GridColumn, value As Object) As AppearanceObject
            Dim app As New AppearanceObject()
            app.Assign(c.AppearanceCell)
            Dim rowApp As AppearanceObject = Nothing
            If Not _rowStyles.TryGetValue(h, rowApp) Then
                rowApp = New AppearanceObject()
                Try
                    gv.OnRowStyle(New RowStyleEventArgs(h, rowApp))
                Catch ex As Exception
                End Try
            End If
            If Not rowApp.BackColor.IsEmpty Then app.BackColor = rowApp.BackColor
            If Not rowApp.ForeColor.IsEmpty Then app.ForeColor = rowApp.ForeColor
            If rowApp.Options.UseFont Then app.Font = rowApp.GetFont()
            Try
                gv.OnRowCellStyle(New RowCellStyleEventArgs(h, c, value, app))
            Catch ex As Exception
            End Try
            Return app
        End Function

        Private Sub Dgv_CellFormatting(sender As Object, e As DataGridViewCellFormattingEventArgs)
            Dim gv = ShownGrid
            If gv Is Nothing OrElse e.RowIndex < 0 OrElse e.ColumnIndex < 0 Then Return
            Dim c = DirectCast(_dgv.Columns(e.ColumnIndex).Tag, GridColumn)
            Dim value = gv.GetRowCellValue(e.RowIndex, c)
            Dim app = CellAppearance(gv, e.RowIndex, c, value)
            If Not app.BackColor.IsEmpty Then e.CellStyle.BackColor = app.BackColor
            If Not app.ForeColor.IsEmpty Then e.CellStyle.ForeColor = app.ForeColor
            If app.Options.UseFont Then e.CellStyle.Font = app.GetFont()
            e.CellStyle.Alignment = ToAlignment(app.TextOptions.HAlignment, Data.Filtering.CriteriaNode.IsNumber(value))
            If gv.OptionsView.RowAutoHeight Then e.CellStyle.WrapMode = DataGridViewTriState.True
        End Sub

        Private Sub Dgv_CellPainting(sender As Object, e As DataGridViewCellPaintingEventArgs)
            Dim gv = ShownGrid
            If gv Is Nothing OrElse e.ColumnIndex < 0 Then Return
            Dim c = DirectCast(_dgv.Columns(e.ColumnIndex).Tag, GridColumn)
            Dim cache As New GraphicsCache(e.Graphics)
            If e.RowIndex = -1 Then
                Dim app As New AppearanceObject()
                app.Assign(c.AppearanceHeader)
                Dim info As New GridColumnInfoArgs With {.Column = c, .Bounds = e.CellBounds, .Caption = c.GetCaption(), .Cache = cache, .Graphics = e.Graphics}
                Dim ev As New ColumnHeaderCustomDrawEventArgs(cache, c, info, app)
                Dim def = Sub()
                              If app.BackColor.IsEmpty Then
                                  e.Paint(e.ClipBounds, DataGridViewPaintParts.All)
                              Else
                                  DrawHeaderBox(e.Graphics, e.CellBounds, app.BackColor)
                                  Dim sa = app.TextOptions.HAlignment
                                  If sa = HorzAlignment.Default Then app.TextOptions.HAlignment = HorzAlignment.Near
                                  app.DrawString(cache, info.Caption, Rectangle.Inflate(e.CellBounds, -3, 0))
                                  app.TextOptions.HAlignment = sa
                              End If
                          End Sub
                ev.DefaultDrawAction = def
                Try
                    gv.OnCustomDrawColumnHeader(ev)
                Catch ex As Exception
                End Try
                If Not ev.Handled AndAlso Not ev.DefaultDrawn Then def()
                e.Handled = True
                Return
            End If
            If e.RowIndex < 0 OrElse Not gv.HasCustomDrawCell Then Return
            Dim value = gv.GetRowCellValue(e.RowIndex, c)
            Dim text = Convert.ToString(e.FormattedValue)
            Dim cellApp As New AppearanceObject()
            cellApp.BackColor = e.CellStyle.BackColor
            cellApp.ForeColor = e.CellStyle.ForeColor
            Dim cellInfo As New GridCellInfo()
            Dim ce As New RowCellCustomDrawEventArgs(cache, e.CellBounds, cellApp, e.RowIndex, c, value, text, cellInfo)
            ce.DefaultDrawAction = Sub() e.Paint(e.ClipBounds, DataGridViewPaintParts.All)
            Try
                gv.OnCustomDrawCell(ce)
            Catch ex As Exception
            End Try
            If ce.Handled OrElse ce.DefaultDrawn Then
                e.Handled = True
            ElseIf ce.DisplayText <> text OrElse cellApp.BackColor <> e.CellStyle.BackColor OrElse cellApp.ForeColor <> e.CellStyle.ForeColor Then
                e.PaintBackground(e.ClipBounds, (e.State And DataGridViewElementStates.Selected) <> 0)
                If (e.State And DataGridViewElementStates.Selected) = 0 AndAlso Not cellApp.BackColor.IsEmpty Then cellApp.DrawBackground(cache, e.CellBounds)
                cellApp.DrawString(cache, ce.DisplayText, Rectangle.Inflate(e.CellBounds, -2, 0))
                e.Handled = True
            End If
            If cellInfo.ViewInfo.ShowErrorIcon Then
                Dim r As New Rectangle(e.CellBounds.Right - 15, e.CellBounds.Y + (e.CellBounds.Height - 12) \ 2, 12, 12)
                If Not e.Handled Then e.Paint(e.ClipBounds, DataGridViewPaintParts.All) : e.Handled = True
                e.Graphics.FillEllipse(Brushes.Red, r)
                TextRenderer.DrawText(e.Graphics, "!", _dgv.Font, r, Color.White, TextFormatFlags.HorizontalCenter Or TextFormatFlags.VerticalCenter)
            End If
        End Sub

        Private Sub Dgv_CurrentCellChanged(sender As Object, e As EventArgs)
            If _syncing OrElse _shown Is Nothing OrElse _dgv.CurrentCell Is Nothing Then Return
            _syncing = True
            Try
                _shown.FocusedColumn = TryCast(_dgv.Columns(_dgv.CurrentCell.ColumnIndex).Tag, GridColumn)
                _shown.FocusedRowHandle = _dgv.CurrentCell.RowIndex
            Finally
                _syncing = False
            End Try
        End Sub

        Private Sub Dgv_SelectionChanged(sender As Object, e As EventArgs)
            If _syncing OrElse _shown Is Nothing OrElse Not _shown.IsMultiSelect Then Return
            _syncing = True
            Try
                If _shown.IsCellSelect Then
                    Dim cells = _dgv.SelectedCells.Cast(Of DataGridViewCell)().Select(Function(x) New KeyValuePair(Of Integer, GridColumn)(x.RowIndex, DirectCast(_dgv.Columns(x.ColumnIndex).Tag, GridColumn))).ToList()
                    _shown.SetSelectionFromUi(New Integer() {}, cells)
                Else
                    _shown.SetSelectionFromUi(_dgv.SelectedRows.Cast(Of DataGridViewRow)().Select(Function(r) r.Index).ToList(), New KeyValuePair(Of Integer, GridColumn)() {})
                End If
            Finally
                _syncing = False
            End Try
        End Sub

        Private Sub Dgv_ColumnHeaderMouseClick(sender As Object, e As DataGridViewCellMouseEventArgs)
            Dim gv = ShownGrid
            If gv Is Nothing OrElse e.Button <> MouseButtons.Left OrElse Not gv.OptionsCustomization.AllowSort Then Return
            Dim c = DirectCast(_dgv.Columns(e.ColumnIndex).Tag, GridColumn)
            If c.OptionsColumn.AllowSort = DefaultBoolean.False Then Return
            gv.SortBy(c, If(c.SortOrder = ColumnSortOrder.Ascending, ColumnSortOrder.Descending, ColumnSortOrder.Ascending))
            RebuildUi()
        End Sub

        Private Sub Dgv_ColumnWidthChanged(sender As Object, e As DataGridViewColumnEventArgs)
            If _syncing Then Return
            Dim c = TryCast(e.Column.Tag, GridColumn)
            If c Is Nothing Then Return
            _syncing = True
            Try
                If e.Column.AutoSizeMode <> DataGridViewAutoSizeColumnMode.Fill Then c.Width = e.Column.Width
            Finally
                _syncing = False
            End Try
            PlaceAutoFilterBoxes()
            Invalidate()
        End Sub

        Private Sub Dgv_ColumnDisplayIndexChanged(sender As Object, e As DataGridViewColumnEventArgs)
            If _syncing OrElse _shown Is Nothing Then Return
            Dim c = TryCast(e.Column.Tag, GridColumn)
            If c Is Nothing Then Return
            _syncing = True
            Try
                c.VisibleIndex = e.Column.DisplayIndex
            Finally
                _syncing = False
            End Try
            BeginInvoke(New MethodInvoker(AddressOf RebuildUi))
        End Sub

        Private Sub Dgv_CellMouseClick(sender As Object, e As DataGridViewCellMouseEventArgs)
            Dim gv = ShownGrid
            If gv Is Nothing OrElse e.RowIndex < 0 Then Return
            Dim c = If(e.ColumnIndex >= 0, TryCast(_dgv.Columns(e.ColumnIndex).Tag, GridColumn), Nothing)
            Dim me2 = ToGridPoint(New MouseEventArgs(e.Button, e.Clicks, e.X + _dgv.GetCellDisplayRectangle(e.ColumnIndex, e.RowIndex, False).X, e.Y + _dgv.GetCellDisplayRectangle(e.ColumnIndex, e.RowIndex, False).Y, e.Delta))
            If c IsNot Nothing Then gv.OnRowCellClick(New RowCellClickEventArgs(me2, e.RowIndex, c, gv.GetRowCellValue(e.RowIndex, c)))
            gv.OnRowClick(New RowClickEventArgs(me2, e.RowIndex))
            If e.Button = MouseButtons.Left AndAlso c IsNot Nothing AndAlso gv.IsEditableView AndAlso c.OptionsColumn.AllowEdit AndAlso Not c.OptionsColumn.ReadOnly Then
                If CellKind(c) = "check" Then
                    ' a click on a check box toggles it through the column's editor (as the editor's own click would)
                    gv.FocusedColumn = c
                    gv.FocusedRowHandle = e.RowIndex
                    gv.ShowEditor()
                    Dim ed As Object = gv.ActiveEditor
                    If ed IsNot Nothing Then
                        ed.Checked = Not ed.Checked
                        gv.CloseEditor()
                    End If
                ElseIf gv.FocusedRowHandle = e.RowIndex AndAlso gv.FocusedColumn Is c Then
                    gv.ShowEditor()
                End If
            End If
        End Sub

        Private Sub Dgv_KeyDown(sender As Object, e As KeyEventArgs)
            If _shown Is Nothing Then Return
            _shown.RaiseKeyDown(e)
            OnKeyDown(e)
            If e.Handled Then Return
            Dim gv = ShownGrid
            If gv Is Nothing Then Return
            If e.Control AndAlso e.KeyCode = Keys.C Then
                gv.CopyToClipboard() : e.Handled = True
            ElseIf e.Control AndAlso e.KeyCode = Keys.V AndAlso gv.IsEditableView Then
                gv.PasteFromClipboard() : e.Handled = True
            ElseIf (e.KeyCode = Keys.F2 OrElse e.KeyCode = Keys.Enter) AndAlso gv.IsEditableView Then
                gv.ShowEditor() : e.Handled = gv.ActiveEditor IsNot Nothing
            ElseIf e.Control AndAlso e.KeyCode = Keys.F AndAlso gv.OptionsFind.AllowFindPanel Then
                gv.ShowFindPanel() : _findBox.Focus() : e.Handled = True
            End If
        End Sub

        Protected Overrides Sub Dispose(disposing As Boolean)
            If disposing Then
                _findTimer.Dispose()
                _filterTimer.Dispose()
                _optionsTimer.Dispose()
            End If
            MyBase.Dispose(disposing)
        End Sub
    End Class

    ''' <summary>The DataGridView that shows the rows (double-buffered).</summary>
    Friend Class GridDataGridView
        Inherits DataGridView
        Public Sub New()
            DoubleBuffered = True
        End Sub
    End Class

    ''' <summary>The column chooser: every column with a check box for its visibility.</summary>
    Friend Class ColumnChooserForm
        Inherits DevExpress.XtraEditors.XtraForm
        ''' <summary>
        ''' The chooser lists every column with a visibility check box. The DevExpress customization
        ''' form by default lists only hidden columns, which are dragged onto the header panel to
        ''' show them.
        ''' </summary>
        Private ReadOnly _list As New CheckedListBox() With {.Dock = DockStyle.Fill, .CheckOnClick = True, .IntegralHeight = False}
        Private ReadOnly _view As ColumnView

        Public Sub New(view As ColumnView)
            _view = view
            Text = "Customization"
            FormBorderStyle = FormBorderStyle.SizableToolWindow
            ShowInTaskbar = False
            StartPosition = FormStartPosition.CenterParent
            Size = New Size(260, 420)
            Controls.Add(_list)
            For Each c In view.Columns
                _list.Items.Add(New ChooserItem(c), c.Visible)
            Next
            AddHandler _list.ItemCheck, Sub(s, e)
                                            Dim it = DirectCast(_list.Items(e.Index), ChooserItem)
                                            it.Column.Visible = (e.NewValue = CheckState.Checked)
                                        End Sub
        End Sub

        Private Class ChooserItem
            Public ReadOnly Column As GridColumn
            Public Sub New(c As GridColumn)
                Column = c
            End Sub
            Public Overrides Function ToString() As String
                Return Column.GetCaption()
            End Function
        End Class
    End Class

End Namespace
