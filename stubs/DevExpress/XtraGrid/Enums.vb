' Stand-in for the DevExpress WinForms suite (DevExpress.XtraGrid: enumerations), written from this program's calls.

Namespace DevExpress.XtraGrid.Views.Base
    Public Enum ShowButtonModeEnum
        [Default]
        ShowAlways
    End Enum

    Public Enum ScrollVisibility
        Auto
        Always
    End Enum

    ''' <summary>
    ''' Only Default and Never are defined. DevExpress also has ShowAlways, which lies between them,
    ''' so Never has a different numeric value here than in the real enum.
    ''' </summary>
    Public Enum ShowFilterPanelMode
        [Default]
        Never
    End Enum
End Namespace

Namespace DevExpress.XtraGrid.Views.Grid
    Public Enum GridMenuType
        User
        Column
        Group
        Summary
        Footer
        Row
    End Enum

    ''' <summary>
    ''' The CheckBoxRowSelect mode of the real enum is not defined here.
    ''' </summary>
    Public Enum GridMultiSelectMode
        RowSelect
        CellSelect
    End Enum

    ''' <summary>
    ''' Only VisibleIfExpanded is defined. DevExpress also offers Hidden and VisibleAlways.
    ''' </summary>
    Public Enum GroupFooterShowMode
        VisibleIfExpanded
    End Enum

    Public Enum DrawFocusRectStyle
        CellFocus
        RowFocus
    End Enum
End Namespace

Namespace DevExpress.XtraGrid.Views.Grid.ViewInfo
    Public Enum GridHitTest
        None
        Column
        ColumnPanel
        RowIndicator
        RowCell
        Row
        Cell
        GridRow
        Footer
        FilterPanel
        FindPanel
        EmptyRow
    End Enum
End Namespace

Namespace DevExpress.XtraGrid.Views.Layout
    Public Enum LayoutViewMode
        SingleRecord
        MultiRow
    End Enum
End Namespace

Namespace DevExpress.XtraGrid.Localization
    ''' <summary>Ids of the grid's built-in menu items (e.Menu.Remove(id) removes the item with that id).</summary>
    Public Enum GridStringId
        FindPanelDescription
        IsEmptyMenuItem
        KeyboardPasteFillDown
        MenuColumnAutoFilterRowShow
        MenuColumnAutoSum
        MenuColumnAutoWidth
        MenuColumnBandCustomization
        MenuColumnBestFit
        MenuColumnBestFitAllColumns
        MenuColumnBestFitModeAllColumns
        MenuColumnBestFitModeColumn
        MenuColumnCheckBoxSelectorHideRows
        MenuColumnCheckBoxSelectorShowRows
        MenuColumnClearFilter
        MenuColumnClearGroup
        MenuColumnClearSorting
        MenuColumnColumnCustomization
        MenuColumnColumnCustomizationText
        MenuColumnCustomizationHide
        MenuColumnCustomizationHide1
        MenuColumnCustomizationHideMultiselected
        MenuColumnCustomizeFooter
        MenuColumnFilter
        MenuColumnFilterDialog
        MenuColumnFilterEditor
        MenuColumnFindFilterHide
        MenuColumnFindFilterShow
        MenuColumnFindFilterShowEmpty
        MenuColumnFindFilterShowRows
        MenuColumnGroup
        MenuColumnGroupBox
        MenuColumnGroupBy
        MenuColumnGroupByThisColumn
        MenuColumnRemoveColumn
        MenuColumnRemoveGroup
        MenuColumnShowColumnsDialog
        MenuColumnShowGroupPanel
        MenuColumnShowMoreColumns
        MenuColumnSortAscending
        MenuColumnSortDescending
        MenuColumnUnGroup
        MenuConditionalFormattingClear
        MenuConditionalFormattingManage
        MenuFooterAverage
        MenuFooterCount
        MenuFooterCustomize
        MenuFooterMax
        MenuFooterMin
        MenuFooterMinMax
        MenuFooterNone
        MenuFooterSeparator
        MenuFooterSortAverage
        MenuFooterSortSum
        MenuFooterSum
        MenuFooterSumAll
        MenuGroupByColumn
        MenuGroupPanelClear
        MenuGroupPanelColumnCustomization
        MenuGroupPanelFullCollapse
        MenuGroupPanelFullExpand
        MenuGroupPanelGroupByBox
        MenuGroupPanelHide
        MenuGroupPanelMultiGroup
        MenuGroupPanelShow
        MenuGroupSortDescending
        MenuRowClearFilter
        MenuRowCollapseAll
        MenuRowExpandAll
        MenuRowFindPanel
        MenuViewGroupPanel
        MenuViewRetailMode
        PopupMenuCollapseAllDetails
        PopupMenuExpandAllDetails
    End Enum
End Namespace
