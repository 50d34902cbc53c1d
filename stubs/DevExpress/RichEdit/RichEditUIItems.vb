' Stand-in for the DevExpress WinForms suite (DevExpress.XtraRichEdit.UI: the rich-edit ribbon's pages, groups and command items), written from this program's calls.
' Settings_M1_HelpFiles_Add_Edit builds the full rich-edit ribbon in its designer; here the items are plain bar items
' with their captions and links, and the editing is done in the RichEditControl's text box.
Imports DevExpress.XtraBars
Imports DevExpress.XtraBars.Ribbon

Namespace DevExpress.XtraRichEdit.UI

    ''' <summary>
    ''' Each command item from here on adds nothing to BarButtonItem and is tied to no command, so
    ''' clicking it does nothing to the RichEditControl. A DevExpress command item runs its
    ''' rich-edit command, for example bold, paste or insert table, on the control set in
    ''' RichEditBarController, and enables or checks itself from the control's state.
    ''' </summary>
    Public Class AddSpacingAfterParagraphItem : Inherits BarButtonItem : End Class
    Public Class AddSpacingBeforeParagraphItem : Inherits BarButtonItem : End Class
    Public Class CapitalizeEachWordCaseItem : Inherits BarButtonItem : End Class
    Public Class ChangeFloatingObjectFillColorItem : Inherits BarButtonItem : End Class
    Public Class ChangeFloatingObjectOutlineColorItem : Inherits BarButtonItem : End Class
    Public Class ChangeFontColorItem : Inherits BarButtonItem : End Class
    Public Class ChangeFontHighlightColorItem : Inherits BarButtonItem : End Class
    Public Class ChangeLanguageItem : Inherits BarButtonItem : End Class
    Public Class ChangePageColorItem : Inherits BarButtonItem : End Class
    Public Class ChangeParagraphBackColorItem : Inherits BarButtonItem : End Class
    Public Class ChangeRangeEditingPermissionsItem : Inherits BarButtonItem : End Class
    Public Class ChangeSectionPaperKindItem : Inherits BarButtonItem : End Class
    Public Class ChangeTableBorderColorItem : Inherits BarButtonItem : End Class
    Public Class ChangeTableCellsHorizontalTextDirectionItem : Inherits BarButtonItem : End Class
    Public Class ChangeTableCellsRotateAll270TextDirectionItem : Inherits BarButtonItem : End Class
    Public Class ChangeTableCellsRotateAll90TextDirectionItem : Inherits BarButtonItem : End Class
    Public Class ChangeTableCellsRotateAsian270TextDirectionItem : Inherits BarButtonItem : End Class
    Public Class ChangeTableCellsShadingItem : Inherits BarButtonItem : End Class
    Public Class ChangeTableCellsVerticalTextDirectionItem : Inherits BarButtonItem : End Class
    Public Class CheckSpellingItem : Inherits BarButtonItem : End Class
    Public Class ClearFormattingItem : Inherits BarButtonItem : End Class
    Public Class ClosePageHeaderFooterItem : Inherits BarButtonItem : End Class
    Public Class CopyItem : Inherits BarButtonItem : End Class
    Public Class CutItem : Inherits BarButtonItem : End Class
    Public Class DecreaseIndentItem : Inherits BarButtonItem : End Class
    Public Class DeleteAllCommentsItem : Inherits BarButtonItem : End Class
    Public Class DeleteAllCommentsShownItem : Inherits BarButtonItem : End Class
    Public Class DeleteOneCommentItem : Inherits BarButtonItem : End Class
    Public Class DeleteTableColumnsItem : Inherits BarButtonItem : End Class
    Public Class DeleteTableItem : Inherits BarButtonItem : End Class
    Public Class DeleteTableRowsItem : Inherits BarButtonItem : End Class
    Public Class DeleteWatermarkItem : Inherits BarButtonItem : End Class
    Public Class EditPageFooterItem : Inherits BarButtonItem : End Class
    Public Class EditPageHeaderItem : Inherits BarButtonItem : End Class
    Public Class FileNewItem : Inherits BarButtonItem : End Class
    Public Class FileOpenItem : Inherits BarButtonItem : End Class
    Public Class FileSaveAsItem : Inherits BarButtonItem : End Class
    Public Class FileSaveItem : Inherits BarButtonItem : End Class
    Public Class FindItem : Inherits BarButtonItem : End Class
    Public Class FloatingObjectBringForwardItem : Inherits BarButtonItem : End Class
    Public Class FloatingObjectBringInFrontOfTextItem : Inherits BarButtonItem : End Class
    Public Class FloatingObjectBringToFrontItem : Inherits BarButtonItem : End Class
    Public Class FloatingObjectSendBackwardItem : Inherits BarButtonItem : End Class
    Public Class FloatingObjectSendBehindTextItem : Inherits BarButtonItem : End Class
    Public Class FloatingObjectSendToBackItem : Inherits BarButtonItem : End Class
    Public Class FontSizeDecreaseItem : Inherits BarButtonItem : End Class
    Public Class FontSizeIncreaseItem : Inherits BarButtonItem : End Class
    Public Class GoToNextHeaderFooterItem : Inherits BarButtonItem : End Class
    Public Class GoToPageFooterItem : Inherits BarButtonItem : End Class
    Public Class GoToPageHeaderItem : Inherits BarButtonItem : End Class
    Public Class GoToPreviousHeaderFooterItem : Inherits BarButtonItem : End Class
    Public Class IncreaseIndentItem : Inherits BarButtonItem : End Class
    Public Class InsertBookmarkItem : Inherits BarButtonItem : End Class
    Public Class InsertColumnBreakItem : Inherits BarButtonItem : End Class
    Public Class InsertEndnoteItem : Inherits BarButtonItem : End Class
    Public Class InsertEquationsCaptionItems : Inherits BarButtonItem : End Class
    Public Class InsertFiguresCaptionItems : Inherits BarButtonItem : End Class
    Public Class InsertFloatingPictureItem : Inherits BarButtonItem : End Class
    Public Class InsertFootnoteItem : Inherits BarButtonItem : End Class
    Public Class InsertHyperlinkItem : Inherits BarButtonItem : End Class
    Public Class InsertMergeFieldItem : Inherits BarButtonItem : End Class
    Public Class InsertObjectItem : Inherits BarButtonItem : End Class
    Public Class InsertPageBreakItem : Inherits BarButtonItem : End Class
    Public Class InsertPageBreakItem2 : Inherits BarButtonItem : End Class
    Public Class InsertPageCountItem : Inherits BarButtonItem : End Class
    Public Class InsertPageNumberItem : Inherits BarButtonItem : End Class
    Public Class InsertSectionBreakContinuousItem : Inherits BarButtonItem : End Class
    Public Class InsertSectionBreakEvenPageItem : Inherits BarButtonItem : End Class
    Public Class InsertSectionBreakNextPageItem : Inherits BarButtonItem : End Class
    Public Class InsertSectionBreakOddPageItem : Inherits BarButtonItem : End Class
    Public Class InsertSymbolItem : Inherits BarButtonItem : End Class
    Public Class InsertTableColumnToLeftItem : Inherits BarButtonItem : End Class
    Public Class InsertTableColumnToRightItem : Inherits BarButtonItem : End Class
    Public Class InsertTableItem : Inherits BarButtonItem : End Class
    Public Class InsertTableOfContentsItem : Inherits BarButtonItem : End Class
    Public Class InsertTableOfEquationsItems : Inherits BarButtonItem : End Class
    Public Class InsertTableOfFiguresItems : Inherits BarButtonItem : End Class
    Public Class InsertTableOfTablesItems : Inherits BarButtonItem : End Class
    Public Class InsertTableRowAboveItem : Inherits BarButtonItem : End Class
    Public Class InsertTableRowBelowItem : Inherits BarButtonItem : End Class
    Public Class InsertTablesCaptionItems : Inherits BarButtonItem : End Class
    Public Class InsertTextBoxItem : Inherits BarButtonItem : End Class
    Public Class MakeTextLowerCaseItem : Inherits BarButtonItem : End Class
    Public Class MakeTextUpperCaseItem : Inherits BarButtonItem : End Class
    Public Class MergeTableCellsItem : Inherits BarButtonItem : End Class
    Public Class NewCommentItem : Inherits BarButtonItem : End Class
    Public Class NextChangeItem : Inherits BarButtonItem : End Class
    Public Class NextCommentItem : Inherits BarButtonItem : End Class
    Public Class PasteItem : Inherits BarButtonItem : End Class
    Public Class PasteSpecialItem : Inherits BarButtonItem : End Class
    Public Class PreviousChangeItem : Inherits BarButtonItem : End Class
    Public Class PreviousCommentItem : Inherits BarButtonItem : End Class
    Public Class PrintItem : Inherits BarButtonItem : End Class
    Public Class PrintPreviewItem : Inherits BarButtonItem : End Class
    Public Class ProtectDocumentItem : Inherits BarButtonItem : End Class
    Public Class QuickPrintItem : Inherits BarButtonItem : End Class
    Public Class RedoItem : Inherits BarButtonItem : End Class
    Public Class RemoveSpacingAfterParagraphItem : Inherits BarButtonItem : End Class
    Public Class RemoveSpacingBeforeParagraphItem : Inherits BarButtonItem : End Class
    Public Class ReplaceItem : Inherits BarButtonItem : End Class
    Public Class ResetTableCellsAllBordersItem : Inherits BarButtonItem : End Class
    Public Class ReviewingPaneItem : Inherits BarButtonItem : End Class
    Public Class RtlDecreaseIndentItem : Inherits BarButtonItem : End Class
    Public Class RtlIncreaseIndentItem : Inherits BarButtonItem : End Class
    Public Class RtlToggleBulletedListItem : Inherits BarButtonItem : End Class
    Public Class RtlToggleMultiLevelListItem : Inherits BarButtonItem : End Class
    Public Class RtlToggleNumberingListItem : Inherits BarButtonItem : End Class
    Public Class SelectTableCellItem : Inherits BarButtonItem : End Class
    Public Class SelectTableColumnItem : Inherits BarButtonItem : End Class
    Public Class SelectTableItem : Inherits BarButtonItem : End Class
    Public Class SelectTableRowItem : Inherits BarButtonItem : End Class
    Public Class SetDoubleParagraphSpacingItem : Inherits BarButtonItem : End Class
    Public Class SetFloatingObjectBehindTextWrapTypeItem : Inherits BarButtonItem : End Class
    Public Class SetFloatingObjectBottomCenterAlignmentItem : Inherits BarButtonItem : End Class
    Public Class SetFloatingObjectBottomLeftAlignmentItem : Inherits BarButtonItem : End Class
    Public Class SetFloatingObjectBottomRightAlignmentItem : Inherits BarButtonItem : End Class
    Public Class SetFloatingObjectInFrontOfTextWrapTypeItem : Inherits BarButtonItem : End Class
    Public Class SetFloatingObjectInlineTextWrapTypeItem : Inherits BarButtonItem : End Class
    Public Class SetFloatingObjectMiddleCenterAlignmentItem : Inherits BarButtonItem : End Class
    Public Class SetFloatingObjectMiddleLeftAlignmentItem : Inherits BarButtonItem : End Class
    Public Class SetFloatingObjectMiddleRightAlignmentItem : Inherits BarButtonItem : End Class
    Public Class SetFloatingObjectSquareTextWrapTypeItem : Inherits BarButtonItem : End Class
    Public Class SetFloatingObjectThroughTextWrapTypeItem : Inherits BarButtonItem : End Class
    Public Class SetFloatingObjectTightTextWrapTypeItem : Inherits BarButtonItem : End Class
    Public Class SetFloatingObjectTopAndBottomTextWrapTypeItem : Inherits BarButtonItem : End Class
    Public Class SetFloatingObjectTopCenterAlignmentItem : Inherits BarButtonItem : End Class
    Public Class SetFloatingObjectTopLeftAlignmentItem : Inherits BarButtonItem : End Class
    Public Class SetFloatingObjectTopRightAlignmentItem : Inherits BarButtonItem : End Class
    Public Class SetHyphenateDocumentAutomaticItem : Inherits BarButtonItem : End Class
    Public Class SetHyphenateDocumentNoneItem : Inherits BarButtonItem : End Class
    Public Class SetLandscapePageOrientationItem : Inherits BarButtonItem : End Class
    Public Class SetModerateSectionPageMarginsItem : Inherits BarButtonItem : End Class
    Public Class SetNarrowSectionPageMarginsItem : Inherits BarButtonItem : End Class
    Public Class SetNormalSectionPageMarginsItem : Inherits BarButtonItem : End Class
    Public Class SetPortraitPageOrientationItem : Inherits BarButtonItem : End Class
    Public Class SetSectionLineNumberingContinuousItem : Inherits BarButtonItem : End Class
    Public Class SetSectionLineNumberingNoneItem : Inherits BarButtonItem : End Class
    Public Class SetSectionLineNumberingRestartNewPageItem : Inherits BarButtonItem : End Class
    Public Class SetSectionLineNumberingRestartNewSectionItem : Inherits BarButtonItem : End Class
    Public Class SetSectionOneColumnItem : Inherits BarButtonItem : End Class
    Public Class SetSectionThreeColumnsItem : Inherits BarButtonItem : End Class
    Public Class SetSectionTwoColumnsItem : Inherits BarButtonItem : End Class
    Public Class SetSesquialteralParagraphSpacingItem : Inherits BarButtonItem : End Class
    Public Class SetSingleParagraphSpacingItem : Inherits BarButtonItem : End Class
    Public Class SetWideSectionPageMarginsItem : Inherits BarButtonItem : End Class
    Public Class ShowAllFieldCodesItem : Inherits BarButtonItem : End Class
    Public Class ShowAllFieldResultsItem : Inherits BarButtonItem : End Class
    Public Class ShowColumnsSetupFormItem : Inherits BarButtonItem : End Class
    Public Class ShowDeleteTableCellsFormItem : Inherits BarButtonItem : End Class
    Public Class ShowDocumentPropertiesFormItem : Inherits BarButtonItem : End Class
    Public Class ShowHyphenationOptionsFormItem : Inherits BarButtonItem : End Class
    Public Class ShowLineNumberingFormItem : Inherits BarButtonItem : End Class
    Public Class ShowLineSpacingFormItem : Inherits BarButtonItem : End Class
    Public Class ShowNotesItem : Inherits BarButtonItem : End Class
    Public Class ShowPageMarginsSetupFormItem : Inherits BarButtonItem : End Class
    Public Class ShowSplitTableCellsForm : Inherits BarButtonItem : End Class
    Public Class ShowTableOptionsFormItem : Inherits BarButtonItem : End Class
    Public Class ShowTablePropertiesFormItem : Inherits BarButtonItem : End Class
    Public Class SplitTableItem : Inherits BarButtonItem : End Class
    Public Class SwitchToDraftViewItem : Inherits BarButtonItem : End Class
    Public Class SwitchToPrintLayoutViewItem : Inherits BarButtonItem : End Class
    Public Class SwitchToSimpleViewItem : Inherits BarButtonItem : End Class
    Public Class ToggleBulletedListItem : Inherits BarButtonItem : End Class
    Public Class ToggleDifferentFirstPageItem : Inherits BarButtonItem : End Class
    Public Class ToggleDifferentOddAndEvenPagesItem : Inherits BarButtonItem : End Class
    Public Class ToggleFontBoldItem : Inherits BarButtonItem : End Class
    Public Class ToggleFontDoubleStrikeoutItem : Inherits BarButtonItem : End Class
    Public Class ToggleFontDoubleUnderlineItem : Inherits BarButtonItem : End Class
    Public Class ToggleFontItalicItem : Inherits BarButtonItem : End Class
    Public Class ToggleFontStrikeoutItem : Inherits BarButtonItem : End Class
    Public Class ToggleFontSubscriptItem : Inherits BarButtonItem : End Class
    Public Class ToggleFontSuperscriptItem : Inherits BarButtonItem : End Class
    Public Class ToggleFontUnderlineItem : Inherits BarButtonItem : End Class
    Public Class ToggleLinkToPreviousItem : Inherits BarButtonItem : End Class
    Public Class ToggleMultiLevelListItem : Inherits BarButtonItem : End Class
    Public Class ToggleNumberingListItem : Inherits BarButtonItem : End Class
    Public Class ToggleParagraphAlignmentArabicJustifyItem : Inherits BarButtonItem : End Class
    Public Class ToggleParagraphAlignmentCenterItem : Inherits BarButtonItem : End Class
    Public Class ToggleParagraphAlignmentDistributeItem : Inherits BarButtonItem : End Class
    Public Class ToggleParagraphAlignmentJustifyHighItem : Inherits BarButtonItem : End Class
    Public Class ToggleParagraphAlignmentJustifyItem : Inherits BarButtonItem : End Class
    Public Class ToggleParagraphAlignmentJustifyLowItem : Inherits BarButtonItem : End Class
    Public Class ToggleParagraphAlignmentJustifyMediumItem : Inherits BarButtonItem : End Class
    Public Class ToggleParagraphAlignmentLeftItem : Inherits BarButtonItem : End Class
    Public Class ToggleParagraphAlignmentRightItem : Inherits BarButtonItem : End Class
    Public Class ToggleParagraphAlignmentThaiDistributeItem : Inherits BarButtonItem : End Class
    Public Class ToggleParagraphLeftToRightItem : Inherits BarButtonItem : End Class
    Public Class ToggleParagraphRightToLeftItem : Inherits BarButtonItem : End Class
    Public Class ToggleParagraphSuppressLineNumbersItem : Inherits BarButtonItem : End Class
    Public Class ToggleShowHorizontalRulerItem : Inherits BarButtonItem : End Class
    Public Class ToggleShowTableGridLinesItem : Inherits BarButtonItem : End Class
    Public Class ToggleShowVerticalRulerItem : Inherits BarButtonItem : End Class
    Public Class ToggleShowWhitespaceItem : Inherits BarButtonItem : End Class
    Public Class ToggleTableAutoFitContentsItem : Inherits BarButtonItem : End Class
    Public Class ToggleTableAutoFitWindowItem : Inherits BarButtonItem : End Class
    Public Class ToggleTableCellsAllBordersItem : Inherits BarButtonItem : End Class
    Public Class ToggleTableCellsBottomBorderItem : Inherits BarButtonItem : End Class
    Public Class ToggleTableCellsBottomCenterAlignmentItem : Inherits BarButtonItem : End Class
    Public Class ToggleTableCellsBottomCenterRotate270AlignmentItem : Inherits BarButtonItem : End Class
    Public Class ToggleTableCellsBottomCenterRotate90AlignmentItem : Inherits BarButtonItem : End Class
    Public Class ToggleTableCellsBottomLeftAlignmentItem : Inherits BarButtonItem : End Class
    Public Class ToggleTableCellsBottomLeftRotate270AlignmentItem : Inherits BarButtonItem : End Class
    Public Class ToggleTableCellsBottomLeftRotate90AlignmentItem : Inherits BarButtonItem : End Class
    Public Class ToggleTableCellsBottomRightAlignmentItem : Inherits BarButtonItem : End Class
    Public Class ToggleTableCellsBottomRightRotate270AlignmentItem : Inherits BarButtonItem : End Class
    Public Class ToggleTableCellsBottomRightRotate90AlignmentItem : Inherits BarButtonItem : End Class
    Public Class ToggleTableCellsInsideBorderItem : Inherits BarButtonItem : End Class
    Public Class ToggleTableCellsInsideHorizontalBorderItem : Inherits BarButtonItem : End Class
    Public Class ToggleTableCellsInsideVerticalBorderItem : Inherits BarButtonItem : End Class
    Public Class ToggleTableCellsLeftBorderItem : Inherits BarButtonItem : End Class
    Public Class ToggleTableCellsMiddleCenterAlignmentItem : Inherits BarButtonItem : End Class
    Public Class ToggleTableCellsMiddleCenterRotate270AlignmentItem : Inherits BarButtonItem : End Class
    Public Class ToggleTableCellsMiddleCenterRotate90AlignmentItem : Inherits BarButtonItem : End Class
    Public Class ToggleTableCellsMiddleLeftAlignmentItem : Inherits BarButtonItem : End Class
    Public Class ToggleTableCellsMiddleLeftRotate270AlignmentItem : Inherits BarButtonItem : End Class
    Public Class ToggleTableCellsMiddleLeftRotate90AlignmentItem : Inherits BarButtonItem : End Class
    Public Class ToggleTableCellsMiddleRightAlignmentItem : Inherits BarButtonItem : End Class
    Public Class ToggleTableCellsMiddleRightRotate270AlignmentItem : Inherits BarButtonItem : End Class
    Public Class ToggleTableCellsMiddleRightRotate90AlignmentItem : Inherits BarButtonItem : End Class
    Public Class ToggleTableCellsOutsideBorderItem : Inherits BarButtonItem : End Class
    Public Class ToggleTableCellsRightBorderItem : Inherits BarButtonItem : End Class
    Public Class ToggleTableCellsTopBorderItem : Inherits BarButtonItem : End Class
    Public Class ToggleTableCellsTopCenterAlignmentItem : Inherits BarButtonItem : End Class
    Public Class ToggleTableCellsTopCenterRotate270AlignmentItem : Inherits BarButtonItem : End Class
    Public Class ToggleTableCellsTopCenterRotate90AlignmentItem : Inherits BarButtonItem : End Class
    Public Class ToggleTableCellsTopLeftAlignmentItem : Inherits BarButtonItem : End Class
    Public Class ToggleTableCellsTopLeftRotate270AlignmentItem : Inherits BarButtonItem : End Class
    Public Class ToggleTableCellsTopLeftRotate90AlignmentItem : Inherits BarButtonItem : End Class
    Public Class ToggleTableCellsTopRightAlignmentItem : Inherits BarButtonItem : End Class
    Public Class ToggleTableCellsTopRightRotate270AlignmentItem : Inherits BarButtonItem : End Class
    Public Class ToggleTableCellsTopRightRotate90AlignmentItem : Inherits BarButtonItem : End Class
    Public Class ToggleTableFixedColumnWidthItem : Inherits BarButtonItem : End Class
    Public Class ToggleTextCaseItem : Inherits BarButtonItem : End Class
    Public Class ToggleViewMergedDataItem : Inherits BarButtonItem : End Class
    Public Class UndoItem : Inherits BarButtonItem : End Class
    Public Class UnprotectDocumentItem : Inherits BarButtonItem : End Class
    Public Class UpdateTableOfContentsItem : Inherits BarButtonItem : End Class
    Public Class UpdateTableOfFiguresItem : Inherits BarButtonItem : End Class
    Public Class WatermarkItem : Inherits BarButtonItem : End Class
    Public Class ZoomInItem : Inherits BarButtonItem : End Class
    Public Class ZoomOutItem : Inherits BarButtonItem : End Class
    ''' <summary>
    ''' DropDownSuperTip is only stored, and the item has no drop-down part. In DevExpress this
    ''' track-changes item is a split button whose arrow opens a menu of further choices.
    ''' </summary>
    Public Class AcceptAndMoveToNextSubItem
        Inherits BarButtonItem
        Public Property DropDownSuperTip As DevExpress.Utils.SuperToolTip
    End Class

    Public Class NavigationNotesItem
        Inherits BarButtonItem
        Public Property DropDownSuperTip As DevExpress.Utils.SuperToolTip
    End Class

    Public Class RejectAndMoveToNextSubItem
        Inherits BarButtonItem
        Public Property DropDownSuperTip As DevExpress.Utils.SuperToolTip
    End Class

    Public Class ShowMarkupSubItem
        Inherits BarButtonItem
        Public Property DropDownSuperTip As DevExpress.Utils.SuperToolTip
    End Class

    Public Class ToggleTrackChangesBarItem
        Inherits BarButtonItem
        Public Property DropDownSuperTip As DevExpress.Utils.SuperToolTip
    End Class

    ''' <summary>
    ''' OutlineLevel is only stored and never applied. The DevExpress item gives the current
    ''' paragraphs the heading level held here.
    ''' </summary>
    Public Class SetParagraphHeadingLevelItem
        Inherits BarButtonItem
        Public Property OutlineLevel As Integer
    End Class

    ''' <summary>
    ''' These table style option items are plain check items whose Checked state follows nothing. In
    ''' DevExpress they reflect, and toggle, the style options of the table under the caret, such as
    ''' first row or banded rows.
    ''' </summary>
    Public Class ToggleBandedColumnsItem : Inherits BarCheckItem : End Class
    Public Class ToggleBandedRowsItem : Inherits BarCheckItem : End Class
    Public Class ToggleFirstColumnItem : Inherits BarCheckItem : End Class
    Public Class ToggleFirstRowItem : Inherits BarCheckItem : End Class
    Public Class ToggleLastColumnItem : Inherits BarCheckItem : End Class
    Public Class ToggleLastRowItem : Inherits BarCheckItem : End Class
    ''' <summary>
    ''' These sub-items are empty menus unless links are added to them. In DevExpress several of
    ''' them, such as the case, line-spacing and margins menus, are command menus that act on the
    ''' control.
    ''' </summary>
    Public Class AddParagraphsToTableOfContentItem : Inherits BarSubItem : End Class
    Public Class ChangeFloatingObjectAlignmentItem : Inherits BarSubItem : End Class
    Public Class ChangeFloatingObjectTextWrapTypeItem : Inherits BarSubItem : End Class
    Public Class ChangeHyphenationOptionsItem : Inherits BarSubItem : End Class
    Public Class ChangeParagraphLineSpacingItem : Inherits BarSubItem : End Class
    Public Class ChangeSectionColumnsItem : Inherits BarSubItem : End Class
    Public Class ChangeSectionLineNumberingItem : Inherits BarSubItem : End Class
    Public Class ChangeSectionPageMarginsItem : Inherits BarSubItem : End Class
    Public Class ChangeSectionPageOrientationItem : Inherits BarSubItem : End Class
    Public Class ChangeTableBordersItem : Inherits BarSubItem : End Class
    Public Class ChangeTextCaseItem : Inherits BarSubItem : End Class
    Public Class DeleteCommentsItem : Inherits BarSubItem : End Class
    Public Class DeleteTableElementsItem : Inherits BarSubItem : End Class
    Public Class FloatingObjectBringForwardSubItem : Inherits BarSubItem : End Class
    Public Class FloatingObjectSendBackwardSubItem : Inherits BarSubItem : End Class
    Public Class InsertBreakItem : Inherits BarSubItem : End Class
    Public Class InsertCaptionPlaceholderItem : Inherits BarSubItem : End Class
    Public Class InsertTableOfFiguresPlaceholderItem : Inherits BarSubItem : End Class
    Public Class SelectTableElementsItem : Inherits BarSubItem : End Class
    Public Class ToggleParagraphAlignmentArabicJustifyGroupItem : Inherits BarSubItem : End Class
    Public Class ToggleTableAutoFitItem : Inherits BarSubItem : End Class
    ''' <summary>
    ''' These edit items get no values from the control. In DevExpress the font name and size boxes
    ''' show and set the font at the caret, and the border and outline items show and set line
    ''' styles and weights of the current table or floating object.
    ''' </summary>
    Public Class ChangeDisplayForReviewModeItem : Inherits BarEditItem : End Class
    Public Class ChangeFloatingObjectOutlineWeightItem : Inherits BarEditItem : End Class
    Public Class ChangeFontNameItem : Inherits BarEditItem : End Class
    Public Class ChangeFontSizeItem : Inherits BarEditItem : End Class
    Public Class ChangeTableBorderLineStyleItem : Inherits BarEditItem : End Class
    Public Class ChangeTableBorderLineWeightItem : Inherits BarEditItem : End Class
    ''' <summary>The gallery of a gallery item: groups of gallery items shown in columns.</summary>
    Public Class RichEditItemGallery
        Inherits BaseGallery
        ''' <summary>
        ''' ColumnCount is only stored; nothing here lays out gallery items by it.
        ''' </summary>
        Public Property ColumnCount As Integer
    End Class

    ''' <summary>
    ''' Derives from BarButtonItem and only holds a gallery object that nothing fills or shows. In
    ''' DevExpress this item is a ribbon gallery item listing the document's paragraph and character
    ''' styles, and applies the one clicked.
    ''' </summary>
    Public Class GalleryChangeStyleItem
        Inherits BarButtonItem
        Public ReadOnly Property Gallery As New RichEditItemGallery()
    End Class

    ''' <summary>
    ''' Derives from BarButtonItem, and all its members are only stored, so no table styles are
    ''' listed and no new, modify or delete style command runs. In DevExpress it is a ribbon gallery
    ''' of the document's table styles that applies the chosen style to the current table.
    ''' </summary>
    Public Class GalleryChangeTableStyleItem
        Inherits BarButtonItem
        Public ReadOnly Property Gallery As New RichEditItemGallery()
        Public Property CurrentItem As GalleryItem
        Public Property DeleteItemLink As BarItemLink
        Public Property ModifyItemLink As BarItemLink
        Public Property NewItemLink As BarItemLink
        Public Property PopupGallery As Object
    End Class

    ''' <summary>
    ''' These groups and pages add nothing to RibbonPageGroup and RibbonPage, so they hold only the
    ''' links the designer adds. They carry no built-in captions or behavior of their own.
    ''' </summary>
    Public Class CaptionsRibbonPageGroup : Inherits RibbonPageGroup : End Class
    Public Class ClipboardRibbonPageGroup : Inherits RibbonPageGroup : End Class
    Public Class CommonRibbonPageGroup : Inherits RibbonPageGroup : End Class
    Public Class DocumentChangesRibbonPageGroup : Inherits RibbonPageGroup : End Class
    Public Class DocumentCommentRibbonPageGroup : Inherits RibbonPageGroup : End Class
    Public Class DocumentProofingRibbonPageGroup : Inherits RibbonPageGroup : End Class
    Public Class DocumentProtectionRibbonPageGroup : Inherits RibbonPageGroup : End Class
    Public Class DocumentTrackingRibbonPageGroup : Inherits RibbonPageGroup : End Class
    Public Class DocumentViewsRibbonPageGroup : Inherits RibbonPageGroup : End Class
    Public Class EditingRibbonPageGroup : Inherits RibbonPageGroup : End Class
    Public Class FloatingPictureToolsArrangePageGroup : Inherits RibbonPageGroup : End Class
    Public Class FloatingPictureToolsShapeStylesPageGroup : Inherits RibbonPageGroup : End Class
    Public Class FontRibbonPageGroup : Inherits RibbonPageGroup : End Class
    Public Class HeaderFooterRibbonPageGroup : Inherits RibbonPageGroup : End Class
    Public Class HeaderFooterToolsDesignCloseRibbonPageGroup : Inherits RibbonPageGroup : End Class
    Public Class HeaderFooterToolsDesignNavigationRibbonPageGroup : Inherits RibbonPageGroup : End Class
    Public Class HeaderFooterToolsDesignOptionsRibbonPageGroup : Inherits RibbonPageGroup : End Class
    Public Class IllustrationsRibbonPageGroup : Inherits RibbonPageGroup : End Class
    Public Class InfoRibbonPageGroup : Inherits RibbonPageGroup : End Class
    Public Class LinksRibbonPageGroup : Inherits RibbonPageGroup : End Class
    Public Class MailMergeRibbonPageGroup : Inherits RibbonPageGroup : End Class
    Public Class NotesRibbonPageGroup : Inherits RibbonPageGroup : End Class
    Public Class PageBackgroundRibbonPageGroup : Inherits RibbonPageGroup : End Class
    Public Class PageSetupRibbonPageGroup : Inherits RibbonPageGroup : End Class
    Public Class PagesRibbonPageGroup : Inherits RibbonPageGroup : End Class
    Public Class ParagraphRibbonPageGroup : Inherits RibbonPageGroup : End Class
    Public Class ShowRibbonPageGroup : Inherits RibbonPageGroup : End Class
    Public Class StylesRibbonPageGroup : Inherits RibbonPageGroup : End Class
    Public Class SymbolsRibbonPageGroup : Inherits RibbonPageGroup : End Class
    Public Class TableAlignmentRibbonPageGroup : Inherits RibbonPageGroup : End Class
    Public Class TableCellSizeRibbonPageGroup : Inherits RibbonPageGroup : End Class
    Public Class TableDrawBordersRibbonPageGroup : Inherits RibbonPageGroup : End Class
    Public Class TableMergeRibbonPageGroup : Inherits RibbonPageGroup : End Class
    Public Class TableOfContentsRibbonPageGroup : Inherits RibbonPageGroup : End Class
    Public Class TableRowsAndColumnsRibbonPageGroup : Inherits RibbonPageGroup : End Class
    Public Class TableStyleOptionsRibbonPageGroup : Inherits RibbonPageGroup : End Class
    Public Class TableStylesRibbonPageGroup : Inherits RibbonPageGroup : End Class
    Public Class TableTableRibbonPageGroup : Inherits RibbonPageGroup : End Class
    Public Class TablesRibbonPageGroup : Inherits RibbonPageGroup : End Class
    Public Class TextRibbonPageGroup : Inherits RibbonPageGroup : End Class
    Public Class ZoomRibbonPageGroup : Inherits RibbonPageGroup : End Class
    Public Class FileRibbonPage : Inherits RibbonPage : End Class
    Public Class FloatingPictureToolsFormatPage : Inherits RibbonPage : End Class
    Public Class HeaderFooterToolsDesignRibbonPage : Inherits RibbonPage : End Class
    Public Class HomeRibbonPage : Inherits RibbonPage : End Class
    Public Class InsertRibbonPage : Inherits RibbonPage : End Class
    Public Class MailingsRibbonPage : Inherits RibbonPage : End Class
    Public Class PageLayoutRibbonPage : Inherits RibbonPage : End Class
    Public Class ReferencesRibbonPage : Inherits RibbonPage : End Class
    Public Class ReviewRibbonPage : Inherits RibbonPage : End Class
    Public Class TableDesignRibbonPage : Inherits RibbonPage : End Class
    Public Class TableLayoutRibbonPage : Inherits RibbonPage : End Class
    Public Class ViewRibbonPage : Inherits RibbonPage : End Class
    ''' <summary>
    ''' These contextual categories get no visibility logic here, so they are neither shown nor
    ''' hidden by what is being edited. In DevExpress, for example, Table Tools appears while the
    ''' caret is in a table.
    ''' </summary>
    Public Class FloatingPictureToolsRibbonPageCategory : Inherits RibbonPageCategory : End Class
    Public Class HeaderFooterToolsRibbonPageCategory : Inherits RibbonPageCategory : End Class
    Public Class TableToolsRibbonPageCategory : Inherits RibbonPageCategory : End Class
End Namespace

Namespace DevExpress.XtraRichEdit.Design

    Public Class DisplayForReviewModeComboBox
        Inherits DevExpress.XtraEditors.Repository.RepositoryItemComboBox
    End Class

    Public Class RepositoryItemFontEditRichEdit
        Inherits DevExpress.XtraEditors.Repository.RepositoryItemComboBox
    End Class

    Public Class RepositoryItemRichEditFontSizeEdit
        Inherits DevExpress.XtraEditors.Repository.RepositoryItemComboBox
        ''' <summary>
        ''' Control is only stored, and the combo box list is not filled from it. In DevExpress
        ''' these repository items use the control to list and apply font sizes, or border and
        ''' outline styles and weights.
        ''' </summary>
        Public Property Control As DevExpress.XtraRichEdit.RichEditControl
    End Class

End Namespace

Namespace DevExpress.XtraRichEdit.Forms.Design

    Public Class RepositoryItemBorderLineStyle
        Inherits DevExpress.XtraEditors.Repository.RepositoryItemComboBox
        Public Property Control As DevExpress.XtraRichEdit.RichEditControl
    End Class

    Public Class RepositoryItemBorderLineWeight
        Inherits DevExpress.XtraEditors.Repository.RepositoryItemComboBox
        Public Property Control As DevExpress.XtraRichEdit.RichEditControl
    End Class

    Public Class RepositoryItemFloatingObjectOutlineWeight
        Inherits DevExpress.XtraEditors.Repository.RepositoryItemComboBox
        Public Property Control As DevExpress.XtraRichEdit.RichEditControl
    End Class

End Namespace
