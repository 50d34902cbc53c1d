' Stand-in for the DevExpress WinForms suite (DevExpress.XtraGrid: event arguments, hit info, menus), written from this program's calls.
Imports System.ComponentModel
Imports DevExpress.Utils
Imports DevExpress.Utils.Drawing
Imports DevExpress.XtraGrid.Columns
Imports DevExpress.XtraGrid.Views.Base

Namespace DevExpress.XtraGrid
    Public Class ViewFocusEventArgs
        Inherits EventArgs
        Public Sub New(previousView As BaseView, view As BaseView)
            Me.PreviousView = previousView
            Me.View = view
        End Sub
        Public ReadOnly Property PreviousView As BaseView
        Public ReadOnly Property View As BaseView
    End Class
End Namespace


Namespace DevExpress.XtraGrid.Views.Base

    ''' <summary>A cell given by row handle and column (GetSelectedCells).</summary>
    Public Class GridCell
        Public Sub New(rowHandle As Integer, column As GridColumn)
            Me.RowHandle = rowHandle
            Me.Column = column
        End Sub
        Public ReadOnly Property RowHandle As Integer
        Public ReadOnly Property Column As GridColumn
    End Class

    ''' <summary>Base of the custom-draw arguments: the handler paints into Graphics/Cache within Bounds and sets Handled,
    ''' or calls DefaultDraw first and paints over it.</summary>
    Public Class CustomDrawEventArgs
        Inherits EventArgs
        Friend DefaultDrawAction As Action
        Private _defaultDrawn As Boolean

        Public Sub New(cache As GraphicsCache, bounds As Rectangle, appearance As AppearanceObject)
            Me.Cache = cache
            Me.Bounds = bounds
            Me.Appearance = If(appearance, New AppearanceObject())
        End Sub
        Public ReadOnly Property Cache As GraphicsCache
        Public ReadOnly Property Graphics As Graphics
            Get
                If Cache Is Nothing Then Return Nothing
                Return Cache.Graphics
            End Get
        End Property
        Public ReadOnly Property Bounds As Rectangle
        Public ReadOnly Property Appearance As AppearanceObject
        Public Property Handled As Boolean

        ''' <summary>Paints the element the default way now (the handler may paint over it).</summary>
        Public Sub DefaultDraw()
            If _defaultDrawn Then Return
            _defaultDrawn = True
            If DefaultDrawAction IsNot Nothing Then DefaultDrawAction()
        End Sub

        Friend ReadOnly Property DefaultDrawn As Boolean
            Get
                Return _defaultDrawn
            End Get
        End Property
    End Class

    ''' <summary>Custom-draw arguments of a view element such as the filter panel.</summary>
    Public Class CustomDrawObjectEventArgs
        Inherits CustomDrawEventArgs
        Public Sub New(cache As GraphicsCache, bounds As Rectangle, appearance As AppearanceObject)
            MyBase.New(cache, bounds, appearance)
        End Sub
    End Class

    Public Class RowObjectCustomDrawEventArgs
        Inherits CustomDrawEventArgs
        Public Sub New(cache As GraphicsCache, bounds As Rectangle, appearance As AppearanceObject, rowHandle As Integer)
            MyBase.New(cache, bounds, appearance)
            Me.RowHandle = rowHandle
        End Sub
        Public ReadOnly Property RowHandle As Integer
    End Class

    Public Class RowCellCustomDrawEventArgs
        Inherits CustomDrawEventArgs
        Public Sub New(cache As GraphicsCache, bounds As Rectangle, appearance As AppearanceObject, rowHandle As Integer,
                       column As GridColumn, cellValue As Object, displayText As String, cell As Object)
            MyBase.New(cache, bounds, appearance)
            Me.RowHandle = rowHandle
            Me.Column = column
            Me.CellValue = cellValue
            Me.DisplayText = displayText
            Me.Cell = cell
        End Sub
        Public ReadOnly Property RowHandle As Integer
        Public ReadOnly Property Column As GridColumn
        Public ReadOnly Property CellValue As Object
        Public Property DisplayText As String
        ''' <summary>The cell's view info (a GridCellInfo).</summary>
        Public ReadOnly Property Cell As Object
    End Class

    Public Class CustomColumnDisplayTextEventArgs
        Inherits EventArgs
        Public Sub New(column As GridColumn, value As Object, displayText As String, listSourceRowIndex As Integer)
            Me.Column = column
            Me.Value = value
            Me.DisplayText = displayText
            Me.ListSourceRowIndex = listSourceRowIndex
        End Sub
        Public ReadOnly Property Column As GridColumn
        Public ReadOnly Property Value As Object
        Public Property DisplayText As String
        Public ReadOnly Property ListSourceRowIndex As Integer
    End Class

    Public Class CellValueChangedEventArgs
        Inherits EventArgs
        Public Sub New(rowHandle As Integer, column As GridColumn, value As Object)
            Me.RowHandle = rowHandle
            Me.Column = column
            Me.Value = value
        End Sub
        Public ReadOnly Property RowHandle As Integer
        Public ReadOnly Property Column As GridColumn
        Public ReadOnly Property Value As Object
    End Class

    Public Delegate Sub CellValueChangedEventHandler(sender As Object, e As CellValueChangedEventArgs)

    Public Class CustomColumnDataEventArgs
        Inherits EventArgs
        Public Sub New(column As GridColumn, listSourceRowIndex As Integer, value As Object, isGetData As Boolean)
            Me.Column = column
            Me.ListSourceRowIndex = listSourceRowIndex
            Me.Value = value
            Me.IsGetData = isGetData
        End Sub
        Public ReadOnly Property Column As GridColumn
        Public ReadOnly Property ListSourceRowIndex As Integer
        Public Property Value As Object
        Public ReadOnly Property IsGetData As Boolean
    End Class

    Public Class RowFilterEventArgs
        Inherits EventArgs
        Public Sub New(listSourceRow As Integer, visible As Boolean)
            Me.ListSourceRow = listSourceRow
            Me.Visible = visible
        End Sub
        Public ReadOnly Property ListSourceRow As Integer
        Public Property Visible As Boolean
        Public Property Handled As Boolean
    End Class

    Public Class FocusedRowChangedEventArgs
        Inherits EventArgs
        Public Sub New(prevFocusedRowHandle As Integer, focusedRowHandle As Integer)
            Me.PrevFocusedRowHandle = prevFocusedRowHandle
            Me.FocusedRowHandle = focusedRowHandle
        End Sub
        Public ReadOnly Property PrevFocusedRowHandle As Integer
        Public ReadOnly Property FocusedRowHandle As Integer
    End Class

End Namespace

Namespace DevExpress.XtraGrid.Views.Grid

    ''' <summary>Paint information of a footer cell: DisplayText and the summary item (SummaryValue) shown in it.</summary>
    Public Class GridFooterCellInfoArgs
        Inherits FooterCellInfoArgs
        Public Property Column As GridColumn
    End Class

    ''' <summary>Paint information of a column header.</summary>
    Public Class GridColumnInfoArgs
        Inherits HeaderObjectInfoArgs
        Public Property Column As GridColumn
        ''' <summary>True while the header is painted inside the customization (column chooser) form.</summary>
        Public Property CustomizationForm As Boolean
    End Class

    Public Class CustomRowCellEventArgs
        Inherits EventArgs
        Public Sub New(rowHandle As Integer, column As GridColumn, cellValue As Object)
            Me.RowHandle = rowHandle
            Me.Column = column
            Me.CellValue = cellValue
        End Sub
        Public ReadOnly Property RowHandle As Integer
        Public ReadOnly Property Column As GridColumn
        Public ReadOnly Property CellValue As Object
    End Class

    Public Class RowCellStyleEventArgs
        Inherits CustomRowCellEventArgs
        Public Sub New(rowHandle As Integer, column As GridColumn, cellValue As Object, appearance As AppearanceObject)
            MyBase.New(rowHandle, column, cellValue)
            Me.Appearance = appearance
        End Sub
        Public ReadOnly Property Appearance As AppearanceObject
    End Class

    Public Class CustomRowCellEditEventArgs
        Inherits CustomRowCellEventArgs
        Public Sub New(rowHandle As Integer, column As GridColumn, cellValue As Object, repositoryItem As DevExpress.XtraEditors.Repository.RepositoryItem)
            MyBase.New(rowHandle, column, cellValue)
            Me.RepositoryItem = repositoryItem
        End Sub
        Public Property RepositoryItem As DevExpress.XtraEditors.Repository.RepositoryItem
    End Class

    Public Class RowStyleEventArgs
        Inherits EventArgs
        Public Sub New(rowHandle As Integer, appearance As AppearanceObject)
            Me.RowHandle = rowHandle
            Me.Appearance = appearance
        End Sub
        Public ReadOnly Property RowHandle As Integer
        Public ReadOnly Property Appearance As AppearanceObject
        Public Property HighPriority As Boolean
    End Class

    Public Class CellMergeEventArgs
        Inherits EventArgs
        ''' <summary>
        ''' No constructor sets RowHandle1, RowHandle2 or Column, so a CellMerge handler always
        ''' reads 0, 0 and Nothing. DevExpress fills them with the two rows and the column being
        ''' compared for merging.
        ''' </summary>
        Public ReadOnly Property RowHandle1 As Integer
        Public ReadOnly Property RowHandle2 As Integer
        Public ReadOnly Property Column As GridColumn
        Public Property Merge As Boolean
        Public Property Handled As Boolean
    End Class

    ''' <summary>Raised once per pasted clipboard row; Cancel skips the grid's own write of that row.</summary>
    Public Class ClipboardRowPastingEventArgs
        Inherits CancelEventArgs
        Public Sub New(originalValues As List(Of Object), dataRowCount As Integer)
            Me.OriginalValues = originalValues
            Me.Values = New List(Of Object)(originalValues)
            Me.DataRowCount = dataRowCount
        End Sub
        Public ReadOnly Property OriginalValues As List(Of Object)
        Friend ReadOnly Property Values As List(Of Object)
        ''' <summary>The number of rows being pasted.</summary>
        Public ReadOnly Property DataRowCount As Integer
    End Class

    Public Class RowClickEventArgs
        Inherits DXMouseEventArgs
        Public Sub New(e As MouseEventArgs, rowHandle As Integer)
            MyBase.New(e.Button, e.Clicks, e.X, e.Y, e.Delta)
            Me.RowHandle = rowHandle
        End Sub
        Public ReadOnly Property RowHandle As Integer
    End Class

    Public Class RowCellClickEventArgs
        Inherits RowClickEventArgs
        Public Sub New(e As MouseEventArgs, rowHandle As Integer, column As GridColumn, cellValue As Object)
            MyBase.New(e, rowHandle)
            Me.Column = column
            Me.CellValue = cellValue
        End Sub
        Public ReadOnly Property Column As GridColumn
        Public ReadOnly Property CellValue As Object
    End Class

    Public Class FooterCellCustomDrawEventArgs
        Inherits CustomDrawEventArgs
        Public Sub New(cache As GraphicsCache, rowHandle As Integer, column As GridColumn, info As GridFooterCellInfoArgs, appearance As AppearanceObject)
            MyBase.New(cache, info.Bounds, appearance)
            Me.RowHandle = rowHandle
            Me.Column = column
            Me.Info = info
        End Sub
        Public ReadOnly Property RowHandle As Integer
        Public ReadOnly Property Column As GridColumn
        Public ReadOnly Property Info As GridFooterCellInfoArgs
    End Class

    Public Class ColumnHeaderCustomDrawEventArgs
        Inherits CustomDrawEventArgs
        Public Sub New(cache As GraphicsCache, column As GridColumn, info As GridColumnInfoArgs, appearance As AppearanceObject)
            MyBase.New(cache, info.Bounds, appearance)
            Me.Column = column
            Me.Info = info
        End Sub
        Public ReadOnly Property Column As GridColumn
        Public ReadOnly Property Info As GridColumnInfoArgs
    End Class

    Public Class PopupMenuShowingEventArgs
        Inherits EventArgs
        Public Sub New(menu As DevExpress.XtraGrid.Menu.GridViewMenu, hitInfo As DevExpress.XtraGrid.Views.Grid.ViewInfo.GridHitInfo, menuType As GridMenuType, point As Point)
            Me.Menu = menu
            Me.HitInfo = hitInfo
            Me.MenuType = menuType
            Me.Point = point
        End Sub
        Public Property Menu As DevExpress.XtraGrid.Menu.GridViewMenu
        Public ReadOnly Property HitInfo As DevExpress.XtraGrid.Views.Grid.ViewInfo.GridHitInfo
        Public ReadOnly Property MenuType As GridMenuType
        Public ReadOnly Property Point As Point
        Public Property Allow As Boolean = True
    End Class

    Public Class DetailTabStyleEventArgs
        Inherits EventArgs
        Public Sub New(caption As String, isSelected As Boolean)
            Me.Caption = caption
            Me.IsSelected = isSelected
        End Sub
        Public Property Caption As String
        Public ReadOnly Property IsSelected As Boolean
        Public ReadOnly Property Appearance As New DetailTabAppearance()
        Public ReadOnly Property ImageOptions As New DevExpress.XtraGrid.Views.BandedGrid.GridBandImageOptions()
    End Class

    Public Class DetailTabAppearance
        Public ReadOnly Property Header As New AppearanceObject()
    End Class

    ''' <summary>ValidatingEditor arguments when the value comes from the edit form (names the edited column).</summary>
    Public Class EditFormValidateEditorEventArgs
        Inherits DevExpress.XtraEditors.Controls.BaseContainerValidateEditorEventArgs
        Public Sub New(column As GridColumn, value As Object)
            MyBase.New(value)
            Me.Column = column
        End Sub
        Public ReadOnly Property Column As GridColumn
    End Class

    ''' <summary>The find-panel options of a grid view.</summary>
    Public Class GridOptionsFind
        Inherits DevExpress.XtraGrid.Views.Base.ColumnViewOptionsFind
    End Class

End Namespace

Namespace DevExpress.XtraGrid.Views.Grid.ViewInfo

    ''' <summary>What lies under a point of the grid (CalcHitInfo).</summary>
    Public Class GridHitInfo
        Public Property HitTest As GridHitTest = GridHitTest.None
        Public Property RowHandle As Integer = DevExpress.XtraGrid.GridControl.InvalidRowHandle
        Public Property Column As GridColumn
        Friend Property HitPoint As Point
        Public ReadOnly Property InRow As Boolean
            Get
                Return HitTest = GridHitTest.Row OrElse HitTest = GridHitTest.RowCell OrElse HitTest = GridHitTest.RowIndicator
            End Get
        End Property
        Public ReadOnly Property InRowCell As Boolean
            Get
                Return HitTest = GridHitTest.RowCell
            End Get
        End Property
    End Class

    ''' <summary>View information of a painted cell (RowCellCustomDrawEventArgs.Cell).</summary>
    Public Class GridCellInfo
        Public ReadOnly Property ViewInfo As New GridCellEditViewInfo()
    End Class

    ''' <summary>The in-cell editor's view info: an error icon with a tooltip text.</summary>
    Public Class GridCellEditViewInfo
        Public Property ErrorIconText As String = ""
        Public Property ShowErrorIcon As Boolean
    End Class

End Namespace

Namespace DevExpress.XtraGrid.Views.BandedGrid
    ''' <summary>Paint information of a band header.</summary>
    Public Class GridBandInfoArgs
        Inherits HeaderObjectInfoArgs
        Public Property Band As GridBand
        Public Property CustomizationForm As Boolean
    End Class

    Public Class BandHeaderCustomDrawEventArgs
        Inherits CustomDrawEventArgs
        Public Sub New(cache As GraphicsCache, band As GridBand, info As GridBandInfoArgs, appearance As AppearanceObject)
            MyBase.New(cache, info.Bounds, appearance)
            Me.Band = band
            Me.Info = info
        End Sub
        Public ReadOnly Property Band As GridBand
        Public ReadOnly Property Info As GridBandInfoArgs
    End Class
End Namespace

Namespace DevExpress.XtraGrid.Views.Layout.Events
    Public Class FieldValueClickEventArgs
        Inherits EventArgs
        ''' <summary>
        ''' RowHandle, Column and Button have no setter, and no constructor sets them. They stay 0,
        ''' Nothing and MouseButtons.None, whereas DevExpress fills them with the clicked field's
        ''' row, column and mouse button.
        ''' </summary>
        Public ReadOnly Property RowHandle As Integer
        Public ReadOnly Property Column As GridColumn
        Public ReadOnly Property Button As MouseButtons
    End Class
End Namespace

Namespace DevExpress.XtraGrid.Menu

    ''' <summary>A view's context menu; built-in items carry their GridStringId in Tag so Remove(id) can take them out.</summary>
    Public Class ViewMenu
        Inherits DevExpress.Utils.Menu.DXPopupMenu
        Public Sub New(view As BaseView)
            Me.View = view
        End Sub
        Public ReadOnly Property View As BaseView

        Public Sub Remove(id As DevExpress.XtraGrid.Localization.GridStringId)
            For i = Items.Count - 1 To 0 Step -1
                If TypeOf Items(i).Tag Is DevExpress.XtraGrid.Localization.GridStringId AndAlso
                   CType(Items(i).Tag, DevExpress.XtraGrid.Localization.GridStringId) = id Then Items.RemoveAt(i)
            Next
        End Sub
    End Class

    Public Class GridViewMenu
        Inherits ViewMenu
        Public Sub New(view As DevExpress.XtraGrid.Views.Grid.GridView)
            MyBase.New(view)
        End Sub
    End Class

End Namespace
