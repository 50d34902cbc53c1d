' Stand-in for the DevExpress WinForms suite (DevExpress.XtraGrid: GridView, BandedGridView, bands, LayoutView), written from this program's calls.
Imports System.ComponentModel
Imports DevExpress.Data
Imports DevExpress.Utils
Imports DevExpress.XtraGrid.Columns
Imports DevExpress.XtraGrid.Views.Base
Imports DevExpress.XtraGrid.Views.BandedGrid
Imports DevExpress.XtraGrid.Views.Grid.ViewInfo

Namespace DevExpress.XtraGrid.Views.Grid

    ''' <summary>The table view: rows and columns, footer summaries, custom draw events, menus, clipboard, master-detail.</summary>
    Public Class GridView
        Inherits ColumnView

        Private _customizationForm As Form
        Private ReadOnly _details As New Dictionary(Of Integer, Dictionary(Of Integer, ColumnView))

        Public Sub New()
            CustomRowCellEditHook = AddressOf ChooseCellEdit
        End Sub

        Friend Overrides Function CreateOptionsFind() As ColumnViewOptionsFind
            Return New GridOptionsFind()
        End Function

        Public ReadOnly Property OptionsView As New GridOptionsView()
        Public ReadOnly Property OptionsCustomization As New GridOptionsCustomization()
        Public ReadOnly Property OptionsMenu As New GridOptionsMenu()
        Public ReadOnly Property OptionsFilter As New GridOptionsFilter()
        Public ReadOnly Property OptionsEditForm As New GridOptionsEditForm()
        Public ReadOnly Property OptionsLayout As New OptionsLayoutGrid()
        Public ReadOnly Property Appearance As New GridViewAppearances()
        ''' <summary>
        ''' In this stub the paint appearances are the very same object as Appearance, so a change
        ''' to either shows in both; in DevExpress PaintAppearance is a separate set holding the
        ''' settings actually used for painting.
        ''' </summary>
        Public ReadOnly Property PaintAppearance As GridViewAppearances
            Get
                Return Appearance
            End Get
        End Property
        Public ReadOnly Property GroupSummary As New GridGroupSummaryItemCollection()
        Public Property GroupPanelText As String = ""
        Public Property FocusRectStyle As DrawFocusRectStyle = DrawFocusRectStyle.CellFocus
        Public Property HorzScrollVisibility As ScrollVisibility = ScrollVisibility.Auto

        Public Event CellMerge(sender As Object, e As CellMergeEventArgs)
        Public Event ClipboardRowPasting(sender As Object, e As ClipboardRowPastingEventArgs)
        Public Event CustomDrawCell(sender As Object, e As RowCellCustomDrawEventArgs)
        Public Event CustomDrawColumnHeader(sender As Object, e As ColumnHeaderCustomDrawEventArgs)
        Public Event CustomDrawFilterPanel(sender As Object, e As CustomDrawObjectEventArgs)
        Public Event CustomDrawFooterCell(sender As Object, e As FooterCellCustomDrawEventArgs)
        Public Event CustomDrawRowFooterCell(sender As Object, e As FooterCellCustomDrawEventArgs)
        Public Event CustomDrawGroupRow(sender As Object, e As RowObjectCustomDrawEventArgs)
        Public Event CustomRowCellEdit(sender As Object, e As CustomRowCellEditEventArgs)
        Public Event CustomSummaryCalculate As CustomSummaryEventHandler
        Public Event DetailTabStyle(sender As Object, e As DetailTabStyleEventArgs)
        Public Event PopupMenuShowing(sender As Object, e As PopupMenuShowingEventArgs)
        Public Event RowCellClick(sender As Object, e As RowCellClickEventArgs)
        Public Event RowClick(sender As Object, e As RowClickEventArgs)
        Public Event RowCellStyle(sender As Object, e As RowCellStyleEventArgs)
        Public Event RowStyle(sender As Object, e As RowStyleEventArgs)
        Public Event ShowCustomizationForm As EventHandler

        Friend Overrides Sub CopyEventsTo(v As BaseView)
            MyBase.CopyEventsTo(v)
            Dim g = TryCast(v, GridView)
            If g Is Nothing Then Return
            g.CellMergeEvent = CellMergeEvent
            g.ClipboardRowPastingEvent = ClipboardRowPastingEvent
            g.CustomDrawCellEvent = CustomDrawCellEvent
            g.CustomDrawColumnHeaderEvent = CustomDrawColumnHeaderEvent
            g.CustomDrawFilterPanelEvent = CustomDrawFilterPanelEvent
            g.CustomDrawFooterCellEvent = CustomDrawFooterCellEvent
            g.CustomDrawRowFooterCellEvent = CustomDrawRowFooterCellEvent
            g.CustomDrawGroupRowEvent = CustomDrawGroupRowEvent
            g.CustomRowCellEditEvent = CustomRowCellEditEvent
            g.CustomSummaryCalculateEvent = CustomSummaryCalculateEvent
            g.DetailTabStyleEvent = DetailTabStyleEvent
            g.PopupMenuShowingEvent = PopupMenuShowingEvent
            g.RowCellClickEvent = RowCellClickEvent
            g.RowClickEvent = RowClickEvent
            g.RowCellStyleEvent = RowCellStyleEvent
            g.RowStyleEvent = RowStyleEvent
            g.ShowCustomizationFormEvent = ShowCustomizationFormEvent
        End Sub

        Friend Overrides Sub AssignTo(v As ColumnView)
            MyBase.AssignTo(v)
            Dim g = TryCast(v, GridView)
            If g Is Nothing Then Return
            g.OptionsView.ShowFooter = OptionsView.ShowFooter
            g.OptionsView.ColumnAutoWidth = OptionsView.ColumnAutoWidth
            g.OptionsView.ShowAutoFilterRow = OptionsView.ShowAutoFilterRow
            g.OptionsView.EnableAppearanceEvenRow = OptionsView.EnableAppearanceEvenRow
            g.Appearance.FocusedRow.Assign(Appearance.FocusedRow)
            g.Appearance.FocusedCell.Assign(Appearance.FocusedCell)
        End Sub

        ' ---- event raising used by the grid's painting and input ----

        Private Function ChooseCellEdit(rowHandle As Integer, col As GridColumn, value As Object, item As DevExpress.XtraEditors.Repository.RepositoryItem) As DevExpress.XtraEditors.Repository.RepositoryItem
            If CustomRowCellEditEvent Is Nothing Then Return item
            Dim e As New CustomRowCellEditEventArgs(rowHandle, col, value, item)
            RaiseEvent CustomRowCellEdit(Me, e)
            Return e.RepositoryItem
        End Function

        Friend Overrides Function RaiseCustomSummary(e As CustomSummaryEventArgs) As Boolean
            If CustomSummaryCalculateEvent Is Nothing Then Return False
            RaiseEvent CustomSummaryCalculate(Me, e)
            Return True
        End Function

        Friend Sub OnRowStyle(e As RowStyleEventArgs)
            RaiseEvent RowStyle(Me, e)
        End Sub

        Friend Sub OnRowCellStyle(e As RowCellStyleEventArgs)
            RaiseEvent RowCellStyle(Me, e)
        End Sub

        Friend Sub OnCustomDrawCell(e As RowCellCustomDrawEventArgs)
            RaiseEvent CustomDrawCell(Me, e)
        End Sub

        Friend Sub OnCustomDrawColumnHeader(e As ColumnHeaderCustomDrawEventArgs)
            RaiseEvent CustomDrawColumnHeader(Me, e)
        End Sub

        Friend Sub OnCustomDrawFooterCell(e As FooterCellCustomDrawEventArgs)
            RaiseEvent CustomDrawFooterCell(Me, e)
        End Sub

        Friend Sub OnCustomDrawFilterPanel(e As CustomDrawObjectEventArgs)
            RaiseEvent CustomDrawFilterPanel(Me, e)
        End Sub

        Friend Sub OnPopupMenuShowing(e As PopupMenuShowingEventArgs)
            RaiseEvent PopupMenuShowing(Me, e)
        End Sub

        Friend Sub OnRowClick(e As RowClickEventArgs)
            RaiseEvent RowClick(Me, e)
        End Sub

        Friend Sub OnRowCellClick(e As RowCellClickEventArgs)
            RaiseEvent RowCellClick(Me, e)
        End Sub

        Friend Sub OnDetailTabStyle(e As DetailTabStyleEventArgs)
            RaiseEvent DetailTabStyle(Me, e)
        End Sub

        Friend ReadOnly Property HasCustomDrawCell As Boolean
            Get
                Return CustomDrawCellEvent IsNot Nothing
            End Get
        End Property

        ' ---- hit test ----

        ''' <summary>What lies under a point given in the GridControl's client coordinates.</summary>
        Public Function CalcHitInfo(pt As Point) As GridHitInfo
            If _grid Is Nothing Then Return New GridHitInfo With {.HitPoint = pt}
            Return _grid.CalcHitInfo(Me, pt)
        End Function

        ' ---- appearance ----

        Public Sub BestFitColumns()
            If _grid IsNot Nothing Then _grid.BestFitColumns(Me)
        End Sub

        ''' <summary>
        ''' This stub ignores rowHandle and col and signals a data change for the whole view,
        ''' whereas DevExpress refreshes only the given cell.
        ''' </summary>
        Public Sub RefreshRowCell(rowHandle As Integer, col As GridColumn)
            If _grid IsNot Nothing Then _grid.OnViewDataChanged(Me, False)
        End Sub

        ' ---- column chooser ----

        ''' <summary>The column chooser window while it is shown (created by ShowCustomization).</summary>
        Public ReadOnly Property CustomizationForm As Form
            Get
                Return _customizationForm
            End Get
        End Property

        Public Sub ShowCustomization()
            If _customizationForm IsNot Nothing AndAlso Not _customizationForm.IsDisposed Then
                _customizationForm.Activate()
                Return
            End If
            _customizationForm = CreateCustomizationForm()
            AddHandler _customizationForm.FormClosed, Sub() _customizationForm = Nothing
            RaiseEvent ShowCustomizationForm(Me, EventArgs.Empty)
            If _grid IsNot Nothing AndAlso _grid.FindForm() IsNot Nothing Then
                _customizationForm.Show(_grid.FindForm())
            Else
                _customizationForm.Show()
            End If
        End Sub

        ''' <summary>The column chooser window.</summary>
        Friend Overridable Function CreateCustomizationForm() As Form
            Return New DevExpress.XtraGrid.ColumnChooserForm(Me)
        End Function

        ' ---- master-detail ----

        ''' <summary>The child relations of a master row (DataSet relations of its table).</summary>
        Friend Function GetRelations(rowHandle As Integer) As DataRelationCollection
            Dim r = GetDataRow(rowHandle)
            If r Is Nothing Then Return Nothing
            Return r.Table.ChildRelations
        End Function

        Friend Function GetRelationCount(rowHandle As Integer) As Integer
            Dim rels = GetRelations(rowHandle)
            If rels Is Nothing Then Return 0
            Return rels.Count
        End Function

        Private Function RelationIndexOf(rowHandle As Integer, relationName As String) As Integer
            Dim rels = GetRelations(rowHandle)
            If rels Is Nothing Then Return -1
            For i = 0 To rels.Count - 1
                If String.Equals(rels(i).RelationName, relationName, StringComparison.OrdinalIgnoreCase) Then Return i
            Next
            Return -1
        End Function

        Public Function GetMasterRowExpanded(rowHandle As Integer) As Boolean
            Dim li = ListIndexOf(rowHandle)
            Return li >= 0 AndAlso _details.ContainsKey(li) AndAlso _details(li).Count > 0
        End Function

        ''' <summary>
        ''' In this stub this reports whether the row is an expanded master row; in DevExpress
        ''' GetRowExpanded reports the expanded state of a group row.
        ''' </summary>
        Public Function GetRowExpanded(rowHandle As Integer) As Boolean
            Return GetMasterRowExpanded(rowHandle)
        End Function

        Public Sub SetMasterRowExpanded(rowHandle As Integer, relationIndex As Integer, expand As Boolean)
            Dim li = ListIndexOf(rowHandle)
            If li < 0 Then Return
            If expand Then
                CreateDetail(rowHandle, li, relationIndex)
            ElseIf _details.ContainsKey(li) Then
                For Each kv In _details(li).ToList()
                    If relationIndex < 0 OrElse kv.Key = relationIndex Then RemoveDetail(li, kv.Key)
                Next
            End If
            If _grid IsNot Nothing Then _grid.OnViewDataChanged(Me, False)
        End Sub

        ''' <summary>Expands the relation with that name (the program names relations as well as indexes).</summary>
        Public Sub SetMasterRowExpanded(rowHandle As Integer, relationName As String, expand As Boolean)
            Dim idx = RelationIndexOf(rowHandle, relationName)
            If idx >= 0 Then SetMasterRowExpanded(rowHandle, idx, expand)
        End Sub

        Public Sub ExpandMasterRow(rowHandle As Integer, relationIndex As Integer)
            SetMasterRowExpanded(rowHandle, relationIndex, True)
        End Sub

        ''' <summary>The detail view of an expanded master row (Nothing when that relation is not expanded).</summary>
        Public Function GetDetailView(rowHandle As Integer, relationIndex As Integer) As BaseView
            Dim li = ListIndexOf(rowHandle)
            If li < 0 OrElse Not _details.ContainsKey(li) Then Return Nothing
            Dim v As ColumnView = Nothing
            _details(li).TryGetValue(relationIndex, v)
            Return v
        End Function

        Friend Iterator Function DetailViews() As IEnumerable(Of ColumnView)
            For Each d In _details.Values
                For Each v In d.Values
                    Yield v
                Next
            Next
        End Function

        ''' <summary>A detail view for one master row, made from the level's pattern view, showing the child rows.</summary>
        Friend Function CreateDetail(rowHandle As Integer, li As Integer, relationIndex As Integer) As ColumnView
            Dim rels = GetRelations(rowHandle)
            If rels Is Nothing OrElse relationIndex < 0 OrElse relationIndex >= rels.Count Then Return Nothing
            If Not _details.ContainsKey(li) Then _details(li) = New Dictionary(Of Integer, ColumnView)
            Dim existing As ColumnView = Nothing
            If _details(li).TryGetValue(relationIndex, existing) Then Return existing
            Dim rel = rels(relationIndex)
            Dim pattern = If(_grid IsNot Nothing, _grid.FindLevelTemplate(Me, rel.RelationName), Nothing)
            Dim v As ColumnView
            If pattern IsNot Nothing Then
                v = pattern.CreateCopy()
                pattern.CopyEventsTo(v)
                v._pattern = pattern
            Else
                v = New GridView()
                v.Name = rel.RelationName
            End If
            v._parentView = Me
            v._sourceRowHandle = rowHandle
            v._grid = _grid
            Dim drv = TryCast(GetRow(rowHandle), DataRowView)
            v.SetDataSource(If(drv IsNot Nothing, drv.CreateChildView(rel), Nothing))
            _details(li)(relationIndex) = v
            Return v
        End Function

        Private Sub RemoveDetail(li As Integer, relationIndex As Integer)
            Dim v = _details(li)(relationIndex)
            _details(li).Remove(relationIndex)
            If _details(li).Count = 0 Then _details.Remove(li)
            v.Dispose()
        End Sub

        Friend Sub ClearDetails()
            For Each d In _details.Values.ToList()
                For Each v In d.Values
                    v.Dispose()
                Next
            Next
            _details.Clear()
        End Sub

        ' ---- clipboard ----

        Private Function CopyHeaders() As Boolean
            Return OptionsClipboard.CopyColumnHeaders <> DefaultBoolean.False
        End Function

        ''' <summary>Copies the selected rows (or cells) as tab-separated display text (and an HTML table when Formatted).</summary>
        Public Sub CopyToClipboard()
            PostEditor()
            Dim cells = GetSelectedCells()
            If cells.Length = 0 Then Return
            Dim cols = VisibleColumns.Where(Function(c) cells.Any(Function(x) x.Column Is c)).ToList()
            Dim rowHandles = cells.Select(Function(x) x.RowHandle).Distinct().OrderBy(Function(h) h).ToList()
            Dim sb As New Text.StringBuilder()
            Dim html As New Text.StringBuilder("<table>")
            If CopyHeaders() Then
                sb.AppendLine(String.Join(vbTab, cols.Select(Function(c) c.GetCaption())))
                html.Append("<tr>").Append(String.Concat(cols.Select(Function(c) "<th>" & Net.WebUtility.HtmlEncode(c.GetCaption()) & "</th>"))).Append("</tr>")
            End If
            For Each h In rowHandles
                Dim texts = cols.Select(Function(c) If(cells.Any(Function(x) x.RowHandle = h AndAlso x.Column Is c), GetRowCellDisplayText(h, c), "")).ToList()
                sb.AppendLine(String.Join(vbTab, texts))
                html.Append("<tr>").Append(String.Concat(texts.Select(Function(t) "<td>" & Net.WebUtility.HtmlEncode(t) & "</td>"))).Append("</tr>")
            Next
            html.Append("</table>")
            Dim data As New DataObject()
            data.SetText(sb.ToString().TrimEnd(ControlChars.Cr, ControlChars.Lf), TextDataFormat.UnicodeText)
            If OptionsClipboard.ClipboardMode = DevExpress.Export.ClipboardMode.Formatted Then data.SetText(HtmlClipboard(html.ToString()), TextDataFormat.Html)
            Try
                Clipboard.SetDataObject(data, True)
            Catch ex As Runtime.InteropServices.ExternalException
            End Try
        End Sub

        Private Shared Function HtmlClipboard(fragment As String) As String
            Const header = "Version:0.9" & vbCrLf & "StartHTML:{0:0000000000}" & vbCrLf & "EndHTML:{1:0000000000}" & vbCrLf & "StartFragment:{2:0000000000}" & vbCrLf & "EndFragment:{3:0000000000}" & vbCrLf
            Dim pre = "<html><body><!--StartFragment-->", post = "<!--EndFragment--></body></html>"
            Dim enc = Text.Encoding.UTF8
            Dim hlen = String.Format(header, 0, 0, 0, 0).Length
            Dim startHtml = hlen, startFrag = hlen + enc.GetByteCount(pre)
            Dim endFrag = startFrag + enc.GetByteCount(fragment), endHtml = endFrag + enc.GetByteCount(post)
            Return String.Format(header, startHtml, endHtml, startFrag, endFrag) & pre & fragment & post
        End Function

        ''' <summary>Pastes tab-separated clipboard text: each row raises ClipboardRowPasting; not cancelled rows update the rows
        ''' from the focused cell on (PasteMode Update) or are appended (Append).</summary>
        Public Sub PasteFromClipboard()
            Dim text As String = Nothing
            Try
                text = Clipboard.GetText()
            Catch ex As Runtime.InteropServices.ExternalException
            End Try
            If String.IsNullOrEmpty(text) Then Return
            Dim lines = text.Replace(vbCrLf, vbLf).TrimEnd(ControlChars.Lf).Split(ControlChars.Lf)
            Dim startRow = Math.Max(FocusedRowHandle, 0)
            Dim vc = VisibleColumns
            Dim startCol = If(FocusedColumn IsNot Nothing, Math.Max(vc.IndexOf(FocusedColumn), 0), 0)
            For i = 0 To lines.Length - 1
                Dim vals = lines(i).Split(ControlChars.Tab).Select(Function(s) CObj(s)).ToList()
                Dim e As New ClipboardRowPastingEventArgs(vals, lines.Length)
                RaiseEvent ClipboardRowPasting(Me, e)
                If e.Cancel Then Continue For
                If OptionsClipboard.PasteMode = DevExpress.Export.PasteMode.Append Then
                    If TypeOf ListSource Is DataView Then
                        Dim nr = DirectCast(ListSource, DataView).AddNew()
                        For k = 0 To Math.Min(e.Values.Count, vc.Count - startCol) - 1
                            Dim dc = nr.Row.Table.Columns(vc(startCol + k).FieldName)
                            If dc IsNot Nothing Then nr(dc.ColumnName) = ConvertForColumn(e.Values(k), dc.DataType)
                        Next
                        nr.EndEdit()
                    End If
                Else
                    Dim h = startRow + i
                    If h >= RowCount Then Exit For
                    For k = 0 To Math.Min(e.Values.Count, vc.Count - startCol) - 1
                        Dim c = vc(startCol + k)
                        If c.ReadOnly Then Continue For
                        SetRowCellValue(h, c, e.Values(k))
                    Next
                End If
            Next
            RefreshData()
        End Sub

        Protected Overrides Sub Dispose(disposing As Boolean)
            If disposing Then ClearDetails()
            MyBase.Dispose(disposing)
        End Sub
    End Class

End Namespace

Namespace DevExpress.XtraGrid.Views.BandedGrid

    Public Class GridBandImageOptions
        Public Property Image As Image
    End Class

    ''' <summary>A band: a captioned group of columns shown above their headers.</summary>
    <ToolboxItem(False), DesignTimeVisible(False)>
    Public Class GridBand
        Inherits Component

        Friend _view As BandedGridView
        Private _visible As Boolean = True
        Private _visibleIndex As Integer = -1
        Private _width As Integer = 75

        Public Sub New()
            Columns = New GridBandColumnCollection(Me)
        End Sub

        Public Property Name As String = ""
        Public Property Caption As String = ""
        Public Property MinWidth As Integer = 20
        Public ReadOnly Property Columns As GridBandColumnCollection
        Public ReadOnly Property AppearanceHeader As New AppearanceObject()
        Public ReadOnly Property ImageOptions As New GridBandImageOptions()

        Public ReadOnly Property View As BandedGridView
            Get
                Return _view
            End Get
        End Property

        Public Property Visible As Boolean
            Get
                Return _visible
            End Get
            Set(value As Boolean)
                _visible = value
                If _view IsNot Nothing Then _view.OnColumnsChanged()
            End Set
        End Property

        Public Property VisibleIndex As Integer
            Get
                If Not _visible Then Return -1
                If _view Is Nothing Then Return _visibleIndex
                Return _view.VisibleBands.IndexOf(Me)
            End Get
            Set(value As Integer)
                _visibleIndex = value
                _visible = value >= 0
                If _view IsNot Nothing Then _view.OnColumnsChanged()
            End Set
        End Property

        Friend ReadOnly Property OrderKey As Integer
            Get
                Return _visibleIndex
            End Get
        End Property

        Public Property Width As Integer
            Get
                Dim cols = Columns.Where(Function(c) c._visible).ToList()
                If cols.Count > 0 Then Return cols.Sum(Function(c) c.Width)
                Return _width
            End Get
            Set(value As Integer)
                _width = value
            End Set
        End Property

        Friend Function GetCaption() As String
            Return If(String.IsNullOrEmpty(Caption), Name, Caption)
        End Function

        Public Overrides Function ToString() As String
            Return GetCaption()
        End Function
    End Class

    Public Class GridBandColumnCollection
        Inherits System.Collections.ObjectModel.Collection(Of BandedGridColumn)
        Private ReadOnly _band As GridBand

        Friend Sub New(band As GridBand)
            _band = band
        End Sub

        ''' <summary>The band's column of that name (Nothing when none).</summary>
        Default Public Overloads ReadOnly Property Item(name As String) As BandedGridColumn
            Get
                Return Me.FirstOrDefault(Function(c) c.Name = name)
            End Get
        End Property

        Protected Overrides Sub InsertItem(index As Integer, item As BandedGridColumn)
            If item Is Nothing OrElse Contains(item) Then Return
            If item._ownerBand IsNot Nothing AndAlso item._ownerBand IsNot _band Then item._ownerBand.Columns.Remove(item)
            MyBase.InsertItem(index, item)
            item._ownerBand = _band
            If _band._view IsNot Nothing Then
                If Not _band._view.Columns.Contains(item) Then _band._view.Columns.Add(item) Else _band._view.OnColumnsChanged()
            End If
        End Sub

        Protected Overrides Sub RemoveItem(index As Integer)
            Dim c = Me(index)
            MyBase.RemoveItem(index)
            If c._ownerBand Is _band Then c._ownerBand = Nothing
            If _band._view IsNot Nothing Then _band._view.OnColumnsChanged()
        End Sub

        Protected Overrides Sub ClearItems()
            For Each c In Me
                If c._ownerBand Is _band Then c._ownerBand = Nothing
            Next
            MyBase.ClearItems()
            If _band._view IsNot Nothing Then _band._view.OnColumnsChanged()
        End Sub
    End Class

    Public Class GridBandCollection
        Inherits DevExpress.Utils.ItemCollection(Of GridBand)
        Private ReadOnly _view As BandedGridView

        Friend Sub New(view As BandedGridView)
            _view = view
        End Sub

        Default Public Overloads ReadOnly Property Item(name As String) As GridBand
            Get
                Return Me.FirstOrDefault(Function(b) b.Name = name)
            End Get
        End Property

        Protected Overrides Sub InsertItem(index As Integer, item As GridBand)
            If item Is Nothing OrElse Contains(item) Then Return
            MyBase.InsertItem(index, item)
            item._view = _view
            For Each c In item.Columns
                If Not _view.Columns.Contains(c) Then _view.Columns.Add(c)
            Next
            _view.OnColumnsChanged()
        End Sub

        Protected Overrides Sub RemoveItem(index As Integer)
            Dim b = Me(index)
            MyBase.RemoveItem(index)
            b._view = Nothing
            _view.OnColumnsChanged()
        End Sub

        Protected Overrides Sub ClearItems()
            For Each b In Me
                b._view = Nothing
            Next
            MyBase.ClearItems()
            _view.OnColumnsChanged()
        End Sub
    End Class

    ''' <summary>A column of a banded view (shown under its OwnerBand).</summary>
    Public Class BandedGridColumn
        Inherits GridColumn
        Friend _ownerBand As GridBand

        Public Property OwnerBand As GridBand
            Get
                Return _ownerBand
            End Get
            Set(value As GridBand)
                If value Is _ownerBand Then Return
                If _ownerBand IsNot Nothing Then _ownerBand.Columns.Remove(Me)
                If value IsNot Nothing Then value.Columns.Add(Me)
            End Set
        End Property
    End Class

    Public Class BandedGridColumnCollection
        Inherits GridColumnCollection
        Friend Sub New(view As ColumnView)
            MyBase.New(view)
        End Sub

        Default Public Overloads ReadOnly Property Item(fieldName As String) As BandedGridColumn
            Get
                Return TryCast(ColumnByFieldName(fieldName), BandedGridColumn)
            End Get
        End Property

        Default Public Overloads ReadOnly Property Item(index As Integer) As BandedGridColumn
            Get
                Return TryCast(MyBase.Item(index), BandedGridColumn)
            End Get
        End Property
    End Class

    ''' <summary>A grid view whose columns are arranged under bands.</summary>
    Public Class BandedGridView
        Inherits DevExpress.XtraGrid.Views.Grid.GridView

        Public Sub New()
            Bands = New GridBandCollection(Me)
        End Sub

        Public ReadOnly Property Bands As GridBandCollection

        Public Event CustomDrawBandHeader(sender As Object, e As BandHeaderCustomDrawEventArgs)

        Friend Overrides Function CreateColumnCollection() As GridColumnCollection
            Return New BandedGridColumnCollection(Me)
        End Function

        Friend Overrides Function CreateColumn() As GridColumn
            Return New BandedGridColumn()
        End Function

        Public Shadows ReadOnly Property Columns As BandedGridColumnCollection
            Get
                Return DirectCast(MyBase.Columns, BandedGridColumnCollection)
            End Get
        End Property

        Friend Sub OnCustomDrawBandHeader(e As BandHeaderCustomDrawEventArgs)
            RaiseEvent CustomDrawBandHeader(Me, e)
        End Sub

        Friend Overrides Sub CopyEventsTo(v As BaseView)
            MyBase.CopyEventsTo(v)
            Dim b = TryCast(v, BandedGridView)
            If b IsNot Nothing Then b.CustomDrawBandHeaderEvent = CustomDrawBandHeaderEvent
        End Sub

        Friend Overrides Sub AssignTo(v As ColumnView)
            MyBase.AssignTo(v)
            Dim bv = TryCast(v, BandedGridView)
            If bv Is Nothing OrElse bv.Bands.Count > 0 Then Return
            For Each b In Bands
                Dim nb As New GridBand With {.Name = b.Name, .Caption = b.Caption, .VisibleIndex = b.OrderKey, .Visible = b.Visible}
                nb.AppearanceHeader.Assign(b.AppearanceHeader)
                nb.ImageOptions.Image = b.ImageOptions.Image
                For Each c In b.Columns
                    Dim nc As New BandedGridColumn()
                    c.AssignTo(nc)
                    nb.Columns.Add(nc)
                Next
                bv.Bands.Add(nb)
            Next
        End Sub

        Friend Overrides Sub OnColumnsPopulated()
            If Bands.Count = 0 Then Bands.Add(New GridBand With {.Name = "gridBand1", .Caption = ""})
            Dim b = Bands(0)
            For Each c In MyBase.Columns.OfType(Of BandedGridColumn)()
                If c._ownerBand Is Nothing Then b.Columns.Add(c)
            Next
        End Sub

        Friend Overrides Sub OnColumnRemoved(c As GridColumn)
            Dim bc = TryCast(c, BandedGridColumn)
            If bc IsNot Nothing AndAlso bc._ownerBand IsNot Nothing Then bc._ownerBand.Columns.Remove(bc)
            MyBase.OnColumnRemoved(c)
        End Sub

        ''' <summary>The shown bands in order.</summary>
        Friend ReadOnly Property VisibleBands As List(Of GridBand)
            Get
                Return Bands.Where(Function(b) b.Visible).Select(Function(b, i) New With {b, i}).
                       OrderBy(Function(x) If(x.b.OrderKey < 0, Integer.MaxValue, x.b.OrderKey)).ThenBy(Function(x) x.i).
                       Select(Function(x) x.b).ToList()
            End Get
        End Property

        ''' <summary>Visible columns band by band (a banded view without bands shows its columns as they are).</summary>
        Friend Overrides ReadOnly Property VisibleColumns As List(Of GridColumn)
            Get
                Dim res As New List(Of GridColumn)
                For Each b In VisibleBands
                    res.AddRange(b.Columns.Where(Function(c) c._visible AndAlso c._view Is Me).OrderBy(Function(c) c._order).Cast(Of GridColumn)())
                Next
                If Bands.Count = 0 Then res.AddRange(MyBase.Columns.Where(Function(c) c._visible).OrderBy(Function(c) c._order))
                Return res
            End Get
        End Property

        Friend Overrides Sub MoveColumnTo(col As GridColumn, index As Integer)
            Dim bc = TryCast(col, BandedGridColumn)
            If bc Is Nothing OrElse bc._ownerBand Is Nothing Then
                MyBase.MoveColumnTo(col, index)
                Return
            End If
            ' the index counts over all visible columns; the column moves within its band
            Dim all = VisibleColumns
            Dim bandCols = bc._ownerBand.Columns.Where(Function(c) c._visible AndAlso c IsNot col).OrderBy(Function(c) c._order).ToList()
            Dim firstOfBand = If(bandCols.Count > 0, all.IndexOf(bandCols(0)), index)
            Dim pos = Math.Max(0, Math.Min(index - Math.Max(firstOfBand, 0), bandCols.Count))
            bandCols.Insert(pos, bc)
            For i = 0 To bandCols.Count - 1
                bandCols(i)._order = i
            Next
            OnColumnsChanged()
        End Sub
    End Class

End Namespace

Namespace DevExpress.XtraGrid.Views.Layout

    Public Class LayoutViewOptionsView
        Public Property ShowCardCaption As Boolean = True
        Public Property ShowCardExpandButton As Boolean = True
        Public Property ShowCardLines As Boolean = True
        Public Property ShowFieldHints As Boolean = True
        Public Property ShowHeaderPanel As Boolean = True
        Public Property ViewMode As LayoutViewMode = LayoutViewMode.SingleRecord
    End Class

    Public Class LayoutViewOptionsCustomization
        Public Property AllowFilter As Boolean = True
    End Class

    ''' <summary>The card view (shown as a table of its columns by the stand-in grid; same data engine).</summary>
    Partial Public Class LayoutView
        Inherits ColumnView

        Public Sub New()
        End Sub

        Public ReadOnly Property OptionsView As New LayoutViewOptionsView()
        Public ReadOnly Property OptionsCustomization As New LayoutViewOptionsCustomization()
        Public Property CardMinSize As Size

        Public Event FieldValueClick(sender As Object, e As Events.FieldValueClickEventArgs)

        Friend Overrides Function CreateColumn() As GridColumn
            Return New LayoutViewColumn()
        End Function
    End Class

End Namespace
