' Stand-in for the DevExpress WinForms suite (DevExpress.XtraGrid: view option objects), written from this program's calls.
Imports DevExpress.Utils

Namespace DevExpress.XtraGrid

    Public Class OptionsColumnLayout
        Public Property StoreAppearance As Boolean
    End Class

    ''' <summary>What SaveLayoutTo*/RestoreLayoutFrom* keep (the stand-in always keeps columns, bands, summaries and the filter).</summary>
    Public Class OptionsLayoutGrid
        Public ReadOnly Property Columns As New OptionsColumnLayout()
        Public Property StoreAllOptions As Boolean
        Public Property StoreAppearance As Boolean
        Public Property StoreDataSettings As Boolean = True
        Public Property StoreFormatRules As Boolean
        Public Property StoreVisualOptions As Boolean = True
    End Class

End Namespace

Namespace DevExpress.XtraGrid.Views.Grid

    Public Class GridOptionsBehavior
        Public Property Editable As Boolean = True
        Public Property [ReadOnly] As Boolean
        Public Property EditorShowMode As EditorShowMode = EditorShowMode.Default
        Public Property AutoPopulateColumns As Boolean = True
    End Class

    Public Class GridOptionsSelection
        Public Property MultiSelect As Boolean
        Public Property MultiSelectMode As GridMultiSelectMode = GridMultiSelectMode.RowSelect
        Public Property EnableAppearanceFocusedCell As Boolean = True
        Public Property EnableAppearanceFocusedRow As Boolean = True
    End Class

    Public Class GridOptionsClipboard
        Public Property ClipboardMode As DevExpress.Export.ClipboardMode = DevExpress.Export.ClipboardMode.Default
        Public Property CopyColumnHeaders As DefaultBoolean = DefaultBoolean.Default
        Public Property PasteMode As DevExpress.Export.PasteMode = DevExpress.Export.PasteMode.Default
    End Class

    Public Class GridOptionsPrint
        Public Property PrintDetails As Boolean
        Public Property AutoWidth As Boolean = True
    End Class

    Public Class GridOptionsView
        Public Property AllowCellMerge As Boolean
        Public Property ColumnAutoWidth As Boolean = True
        Public Property ColumnHeaderAutoHeight As DefaultBoolean = DefaultBoolean.Default
        Public Property EnableAppearanceEvenRow As Boolean
        Public Property GroupFooterShowMode As GroupFooterShowMode = GroupFooterShowMode.VisibleIfExpanded
        Public Property RowAutoHeight As Boolean
        Public Property ShowAutoFilterRow As Boolean
        Public Property ShowButtonMode As DevExpress.XtraGrid.Views.Base.ShowButtonModeEnum = DevExpress.XtraGrid.Views.Base.ShowButtonModeEnum.Default
        Public Property ShowFilterPanelMode As DevExpress.XtraGrid.Views.Base.ShowFilterPanelMode = DevExpress.XtraGrid.Views.Base.ShowFilterPanelMode.Default
        Public Property ShowFooter As Boolean
        Public Property ShowGroupPanel As Boolean = True
    End Class

    Public Class GridOptionsCustomization
        Public Property AllowColumnMoving As Boolean = True
        Public Property AllowFilter As Boolean = True
        Public Property AllowGroup As Boolean = True
        Public Property AllowSort As Boolean = True
        Public Property AllowRowSizing As Boolean
    End Class

    Public Class GridOptionsMenu
        Public Property EnableFooterMenu As Boolean = True
        Public Property ShowAddNewSummaryItem As DefaultBoolean = DefaultBoolean.Default
        Public Property ShowConditionalFormattingItem As Boolean
        Public Property ShowGroupSummaryEditorItem As Boolean
        Public Property ShowSummaryItemMode As DefaultBoolean = DefaultBoolean.Default
    End Class

    Public Class GridOptionsFilter
        Public Property AllowColumnMRUFilterList As Boolean = True
        Public Property AllowFilterEditor As Boolean = True
        Public Property AllowMRUFilterList As Boolean = True
        Public Property AllowMultiSelectInCheckedFilterPopup As Boolean = True
        Public Property FilterEditorAllowCustomExpressions As DefaultBoolean = DefaultBoolean.Default
    End Class

    Public Class GridOptionsEditForm
        Public Property PopupEditFormWidth As Integer = 500
        Public Property ShowOnDoubleClick As DefaultBoolean = DefaultBoolean.Default
        Public Property ShowOnEnterKey As DefaultBoolean = DefaultBoolean.Default
        Public Property ShowOnF2Key As DefaultBoolean = DefaultBoolean.Default
        Public Property ShowUpdateCancelPanel As DefaultBoolean = DefaultBoolean.Default
    End Class

    Public Class GridViewAppearances
        Public ReadOnly Property FocusedRow As New AppearanceObject()
        Public ReadOnly Property FocusedCell As New AppearanceObject()
        Public ReadOnly Property SelectedRow As New AppearanceObject()
        ''' <summary>
        ''' EvenRow and FooterPanel are Friend in this stub, whereas the library's GridView
        ''' appearances expose them publicly.
        ''' </summary>
        Friend ReadOnly Property EvenRow As New AppearanceObject()
        Friend ReadOnly Property FooterPanel As New AppearanceObject()
    End Class

End Namespace
