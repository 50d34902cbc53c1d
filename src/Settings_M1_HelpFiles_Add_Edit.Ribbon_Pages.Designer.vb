Imports DevExpress.Utils
Imports DevExpress.XtraEditors
Imports DevExpress.XtraPdfViewer
Imports DevExpress.XtraRichEdit
Imports DevExpress.XtraRichEdit.Commands

Partial Public Class Settings_M1_HelpFiles_Add_Edit
    Inherits DevExpress.XtraEditors.XtraForm

    ''' <summary>
    ''' Required method for Designer support - do not modify
    ''' the contents of this method with the code editor.
    ''' </summary>
    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponentPart4()
        Dim ReduceOperation1 As DevExpress.XtraBars.Ribbon.ReduceOperation = New DevExpress.XtraBars.Ribbon.ReduceOperation()
        TableAlignmentRibbonPageGroup1.ItemLinks.Add(ChangeTableCellsRotateAll270TextDirectionItem1)
        TableAlignmentRibbonPageGroup1.ItemLinks.Add(ChangeTableCellsRotateAsian270TextDirectionItem1)
        TableAlignmentRibbonPageGroup1.ItemLinks.Add(ShowTableOptionsFormItem1, "N")
        TableAlignmentRibbonPageGroup1.Name = "TableAlignmentRibbonPageGroup1"
        FloatingPictureToolsRibbonPageCategory1.Appearance.BackColor = Color.FromArgb(CType(CType(201, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(119, Byte), Integer))
        FloatingPictureToolsRibbonPageCategory1.Appearance.Options.UseBackColor = True
        FloatingPictureToolsRibbonPageCategory1.Control = Me.RichEditControl1
        FloatingPictureToolsRibbonPageCategory1.Name = "FloatingPictureToolsRibbonPageCategory1"
        FloatingPictureToolsRibbonPageCategory1.Pages.AddRange(New DevExpress.XtraBars.Ribbon.RibbonPage() {FloatingPictureToolsFormatPage1})
        FloatingPictureToolsFormatPage1.Groups.AddRange(New DevExpress.XtraBars.Ribbon.RibbonPageGroup() {FloatingPictureToolsShapeStylesPageGroup1, FloatingPictureToolsArrangePageGroup1})
        FloatingPictureToolsFormatPage1.Name = "FloatingPictureToolsFormatPage1"
        FloatingPictureToolsShapeStylesPageGroup1.CaptionButtonVisible = DevExpress.Utils.DefaultBoolean.[False]
        FloatingPictureToolsShapeStylesPageGroup1.ItemLinks.Add(ChangeFloatingObjectFillColorItem1)
        FloatingPictureToolsShapeStylesPageGroup1.ItemLinks.Add(ChangeFloatingObjectOutlineColorItem1)
        FloatingPictureToolsShapeStylesPageGroup1.ItemLinks.Add(ChangeFloatingObjectOutlineWeightItem1)
        FloatingPictureToolsShapeStylesPageGroup1.Name = "FloatingPictureToolsShapeStylesPageGroup1"
        FloatingPictureToolsArrangePageGroup1.CaptionButtonVisible = DevExpress.Utils.DefaultBoolean.[False]
        FloatingPictureToolsArrangePageGroup1.ItemLinks.Add(ChangeFloatingObjectTextWrapTypeItem1, "TW")
        FloatingPictureToolsArrangePageGroup1.ItemLinks.Add(ChangeFloatingObjectAlignmentItem1, "PO")
        FloatingPictureToolsArrangePageGroup1.ItemLinks.Add(FloatingObjectBringForwardSubItem1, "AF")
        FloatingPictureToolsArrangePageGroup1.ItemLinks.Add(FloatingObjectSendBackwardSubItem1, "AE")
        FloatingPictureToolsArrangePageGroup1.Name = "FloatingPictureToolsArrangePageGroup1"
        FileRibbonPage1.Groups.AddRange(New DevExpress.XtraBars.Ribbon.RibbonPageGroup() {CommonRibbonPageGroup1, InfoRibbonPageGroup1})
        FileRibbonPage1.Name = "FileRibbonPage1"
        CommonRibbonPageGroup1.CaptionButtonVisible = DevExpress.Utils.DefaultBoolean.[False]
        CommonRibbonPageGroup1.ItemLinks.Add(UndoItem1)
        CommonRibbonPageGroup1.ItemLinks.Add(RedoItem1)
        CommonRibbonPageGroup1.ItemLinks.Add(FileNewItem1, "N")
        CommonRibbonPageGroup1.ItemLinks.Add(FileOpenItem1, "O")
        CommonRibbonPageGroup1.ItemLinks.Add(FileSaveItem1, "S")
        CommonRibbonPageGroup1.ItemLinks.Add(FileSaveAsItem1, "A")
        CommonRibbonPageGroup1.ItemLinks.Add(QuickPrintItem1)
        CommonRibbonPageGroup1.ItemLinks.Add(PrintItem1, "P")
        CommonRibbonPageGroup1.ItemLinks.Add(PrintPreviewItem1)
        CommonRibbonPageGroup1.Name = "CommonRibbonPageGroup1"
        InfoRibbonPageGroup1.CaptionButtonVisible = DevExpress.Utils.DefaultBoolean.[False]
        InfoRibbonPageGroup1.ItemLinks.Add(ShowDocumentPropertiesFormItem1)
        InfoRibbonPageGroup1.Name = "InfoRibbonPageGroup1"
        HomeRibbonPage1.Groups.AddRange(New DevExpress.XtraBars.Ribbon.RibbonPageGroup() {ClipboardRibbonPageGroup1, FontRibbonPageGroup1, ParagraphRibbonPageGroup1, StylesRibbonPageGroup1, EditingRibbonPageGroup1})
        HomeRibbonPage1.Name = "HomeRibbonPage1"
        ReduceOperation1.Behavior = DevExpress.XtraBars.Ribbon.ReduceOperationBehavior.UntilAvailable
        ReduceOperation1.GroupName = Nothing
        ReduceOperation1.ItemLinkIndex = 0
        ReduceOperation1.ItemLinksCount = 0
        ReduceOperation1.Operation = DevExpress.XtraBars.Ribbon.ReduceOperationType.Gallery
        HomeRibbonPage1.ReduceOperations.Add(ReduceOperation1)
        ClipboardRibbonPageGroup1.CaptionButtonVisible = DevExpress.Utils.DefaultBoolean.[False]
        ClipboardRibbonPageGroup1.ItemLinks.Add(PasteItem1, "V")
        ClipboardRibbonPageGroup1.ItemLinks.Add(CutItem1, "X")
        ClipboardRibbonPageGroup1.ItemLinks.Add(CopyItem1, "C")
        ClipboardRibbonPageGroup1.ItemLinks.Add(PasteSpecialItem1)
        ClipboardRibbonPageGroup1.Name = "ClipboardRibbonPageGroup1"
        FontRibbonPageGroup1.CaptionButtonVisible = DevExpress.Utils.DefaultBoolean.[True]
        FontRibbonPageGroup1.ItemLinks.Add(BarButtonGroup1)
        FontRibbonPageGroup1.ItemLinks.Add(BarButtonGroup2)
        FontRibbonPageGroup1.ItemLinks.Add(BarButtonGroup3)
        FontRibbonPageGroup1.ItemLinks.Add(ChangeTextCaseItem1)
        FontRibbonPageGroup1.ItemLinks.Add(ClearFormattingItem1, "E")
        FontRibbonPageGroup1.Name = "FontRibbonPageGroup1"
        ParagraphRibbonPageGroup1.CaptionButtonVisible = DevExpress.Utils.DefaultBoolean.[True]
        ParagraphRibbonPageGroup1.ItemLinks.Add(BarButtonGroup4)
        ParagraphRibbonPageGroup1.ItemLinks.Add(BarButtonGroup5)
        ParagraphRibbonPageGroup1.ItemLinks.Add(BarButtonGroup6)
        ParagraphRibbonPageGroup1.ItemLinks.Add(BarButtonGroup7)
        ParagraphRibbonPageGroup1.Name = "ParagraphRibbonPageGroup1"
        StylesRibbonPageGroup1.CaptionButtonVisible = DevExpress.Utils.DefaultBoolean.[True]
        StylesRibbonPageGroup1.ItemLinks.Add(GalleryChangeStyleItem1)
        StylesRibbonPageGroup1.Name = "StylesRibbonPageGroup1"
        EditingRibbonPageGroup1.CaptionButtonVisible = DevExpress.Utils.DefaultBoolean.[False]
        EditingRibbonPageGroup1.ItemLinks.Add(FindItem1, "FD")
        EditingRibbonPageGroup1.ItemLinks.Add(ReplaceItem1, "R")
        EditingRibbonPageGroup1.Name = "EditingRibbonPageGroup1"
        InsertRibbonPage1.Groups.AddRange(New DevExpress.XtraBars.Ribbon.RibbonPageGroup() {PagesRibbonPageGroup1, TablesRibbonPageGroup1, IllustrationsRibbonPageGroup1, LinksRibbonPageGroup1, HeaderFooterRibbonPageGroup1, TextRibbonPageGroup1, SymbolsRibbonPageGroup1})
        InsertRibbonPage1.Name = "InsertRibbonPage1"
        PagesRibbonPageGroup1.AllowTextClipping = False
        PagesRibbonPageGroup1.CaptionButtonVisible = DevExpress.Utils.DefaultBoolean.[False]
        PagesRibbonPageGroup1.ItemLinks.Add(InsertPageBreakItem21, "B")
        PagesRibbonPageGroup1.Name = "PagesRibbonPageGroup1"
        TablesRibbonPageGroup1.AllowTextClipping = False
        TablesRibbonPageGroup1.CaptionButtonVisible = DevExpress.Utils.DefaultBoolean.[False]
        TablesRibbonPageGroup1.ItemLinks.Add(InsertTableItem1, "T")
        TablesRibbonPageGroup1.Name = "TablesRibbonPageGroup1"
        IllustrationsRibbonPageGroup1.CaptionButtonVisible = DevExpress.Utils.DefaultBoolean.[False]
        IllustrationsRibbonPageGroup1.ItemLinks.Add(InsertFloatingPictureItem1)
        IllustrationsRibbonPageGroup1.Name = "IllustrationsRibbonPageGroup1"
        LinksRibbonPageGroup1.CaptionButtonVisible = DevExpress.Utils.DefaultBoolean.[False]
        LinksRibbonPageGroup1.ItemLinks.Add(InsertBookmarkItem1, "K")
        LinksRibbonPageGroup1.ItemLinks.Add(InsertHyperlinkItem1, "I")
        LinksRibbonPageGroup1.Name = "LinksRibbonPageGroup1"
        HeaderFooterRibbonPageGroup1.CaptionButtonVisible = DevExpress.Utils.DefaultBoolean.[False]
        HeaderFooterRibbonPageGroup1.ItemLinks.Add(EditPageHeaderItem1, "H")
        HeaderFooterRibbonPageGroup1.ItemLinks.Add(EditPageFooterItem1, "O")
        HeaderFooterRibbonPageGroup1.ItemLinks.Add(InsertPageNumberItem1, "NU")
        HeaderFooterRibbonPageGroup1.ItemLinks.Add(InsertPageCountItem1)
        HeaderFooterRibbonPageGroup1.Name = "HeaderFooterRibbonPageGroup1"
        TextRibbonPageGroup1.CaptionButtonVisible = DevExpress.Utils.DefaultBoolean.[False]
        TextRibbonPageGroup1.ItemLinks.Add(InsertTextBoxItem1, "X")
        TextRibbonPageGroup1.ItemLinks.Add(InsertObjectItem1)
        TextRibbonPageGroup1.Name = "TextRibbonPageGroup1"
        SymbolsRibbonPageGroup1.AllowTextClipping = False
        SymbolsRibbonPageGroup1.CaptionButtonVisible = DevExpress.Utils.DefaultBoolean.[False]
        SymbolsRibbonPageGroup1.ItemLinks.Add(InsertSymbolItem1, "U")
        SymbolsRibbonPageGroup1.Name = "SymbolsRibbonPageGroup1"
        PageLayoutRibbonPage1.Groups.AddRange(New DevExpress.XtraBars.Ribbon.RibbonPageGroup() {PageSetupRibbonPageGroup1, PageBackgroundRibbonPageGroup1})
        PageLayoutRibbonPage1.Name = "PageLayoutRibbonPage1"
        PageSetupRibbonPageGroup1.CaptionButtonVisible = DevExpress.Utils.DefaultBoolean.[True]
        PageSetupRibbonPageGroup1.ItemLinks.Add(ChangeSectionPageMarginsItem1, "M")
        PageSetupRibbonPageGroup1.ItemLinks.Add(ChangeSectionPageOrientationItem1, "O")
        PageSetupRibbonPageGroup1.ItemLinks.Add(ChangeSectionPaperKindItem1, "SZ")
        PageSetupRibbonPageGroup1.ItemLinks.Add(ChangeSectionColumnsItem1, "J")
        PageSetupRibbonPageGroup1.ItemLinks.Add(InsertBreakItem1, "B")
        PageSetupRibbonPageGroup1.ItemLinks.Add(ChangeSectionLineNumberingItem1, "LN")
        PageSetupRibbonPageGroup1.ItemLinks.Add(ChangeHyphenationOptionsItem1)
        PageSetupRibbonPageGroup1.Name = "PageSetupRibbonPageGroup1"
        PageBackgroundRibbonPageGroup1.AllowTextClipping = False
        PageBackgroundRibbonPageGroup1.CaptionButtonVisible = DevExpress.Utils.DefaultBoolean.[False]
        PageBackgroundRibbonPageGroup1.ItemLinks.Add(ChangePageColorItem1, "PC")
        PageBackgroundRibbonPageGroup1.ItemLinks.Add(WatermarkItem1)
        PageBackgroundRibbonPageGroup1.ItemLinks.Add(DeleteWatermarkItem1)
        PageBackgroundRibbonPageGroup1.Name = "PageBackgroundRibbonPageGroup1"
        ReferencesRibbonPage1.Groups.AddRange(New DevExpress.XtraBars.Ribbon.RibbonPageGroup() {TableOfContentsRibbonPageGroup1, CaptionsRibbonPageGroup1, NotesRibbonPageGroup1})
        ReferencesRibbonPage1.Name = "ReferencesRibbonPage1"
        TableOfContentsRibbonPageGroup1.CaptionButtonVisible = DevExpress.Utils.DefaultBoolean.[False]
        TableOfContentsRibbonPageGroup1.ItemLinks.Add(InsertTableOfContentsItem1, "T")
        TableOfContentsRibbonPageGroup1.ItemLinks.Add(UpdateTableOfContentsItem1, "U")
        TableOfContentsRibbonPageGroup1.ItemLinks.Add(AddParagraphsToTableOfContentItem1, "A")
        TableOfContentsRibbonPageGroup1.Name = "TableOfContentsRibbonPageGroup1"
        CaptionsRibbonPageGroup1.CaptionButtonVisible = DevExpress.Utils.DefaultBoolean.[False]
        CaptionsRibbonPageGroup1.ItemLinks.Add(InsertCaptionPlaceholderItem1, "C")
        CaptionsRibbonPageGroup1.ItemLinks.Add(InsertTableOfFiguresPlaceholderItem1, "G")
        CaptionsRibbonPageGroup1.ItemLinks.Add(UpdateTableOfFiguresItem1, "V")
        CaptionsRibbonPageGroup1.Name = "CaptionsRibbonPageGroup1"
        NotesRibbonPageGroup1.CaptionButtonVisible = DevExpress.Utils.DefaultBoolean.[True]
        NotesRibbonPageGroup1.ItemLinks.Add(InsertFootnoteItem1)
        NotesRibbonPageGroup1.ItemLinks.Add(InsertEndnoteItem1)
        NotesRibbonPageGroup1.ItemLinks.Add(NavigationNotesItem1)
        NotesRibbonPageGroup1.ItemLinks.Add(ShowNotesItem1)
        NotesRibbonPageGroup1.Name = "NotesRibbonPageGroup1"
        MailingsRibbonPage1.Groups.AddRange(New DevExpress.XtraBars.Ribbon.RibbonPageGroup() {MailMergeRibbonPageGroup1})
        MailingsRibbonPage1.Name = "MailingsRibbonPage1"
        MailMergeRibbonPageGroup1.CaptionButtonVisible = DevExpress.Utils.DefaultBoolean.[False]
        MailMergeRibbonPageGroup1.ItemLinks.Add(InsertMergeFieldItem1)
        MailMergeRibbonPageGroup1.ItemLinks.Add(ShowAllFieldCodesItem1)
        MailMergeRibbonPageGroup1.ItemLinks.Add(ShowAllFieldResultsItem1)
        MailMergeRibbonPageGroup1.ItemLinks.Add(ToggleViewMergedDataItem1, "P")
        MailMergeRibbonPageGroup1.Name = "MailMergeRibbonPageGroup1"
        ReviewRibbonPage1.Groups.AddRange(New DevExpress.XtraBars.Ribbon.RibbonPageGroup() {DocumentProofingRibbonPageGroup1, DocumentProtectionRibbonPageGroup1, DocumentCommentRibbonPageGroup1, DocumentTrackingRibbonPageGroup1, DocumentChangesRibbonPageGroup1})
        ReviewRibbonPage1.Name = "ReviewRibbonPage1"
        DocumentProofingRibbonPageGroup1.CaptionButtonVisible = DevExpress.Utils.DefaultBoolean.[False]
        DocumentProofingRibbonPageGroup1.ItemLinks.Add(CheckSpellingItem1, "S")
        DocumentProofingRibbonPageGroup1.ItemLinks.Add(ChangeLanguageItem1)
        DocumentProofingRibbonPageGroup1.Name = "DocumentProofingRibbonPageGroup1"
        DocumentProtectionRibbonPageGroup1.CaptionButtonVisible = DevExpress.Utils.DefaultBoolean.[False]
        DocumentProtectionRibbonPageGroup1.ItemLinks.Add(ProtectDocumentItem1)
        DocumentProtectionRibbonPageGroup1.ItemLinks.Add(ChangeRangeEditingPermissionsItem1)
        DocumentProtectionRibbonPageGroup1.ItemLinks.Add(UnprotectDocumentItem1)
        DocumentProtectionRibbonPageGroup1.Name = "DocumentProtectionRibbonPageGroup1"
        DocumentCommentRibbonPageGroup1.CaptionButtonVisible = DevExpress.Utils.DefaultBoolean.[False]
        DocumentCommentRibbonPageGroup1.ItemLinks.Add(NewCommentItem1, "C")
        DocumentCommentRibbonPageGroup1.ItemLinks.Add(DeleteCommentsItem1, "D")
        DocumentCommentRibbonPageGroup1.ItemLinks.Add(PreviousCommentItem1, "V")
        DocumentCommentRibbonPageGroup1.ItemLinks.Add(NextCommentItem1, "N")
        DocumentCommentRibbonPageGroup1.Name = "DocumentCommentRibbonPageGroup1"
        DocumentTrackingRibbonPageGroup1.CaptionButtonVisible = DevExpress.Utils.DefaultBoolean.[False]
        DocumentTrackingRibbonPageGroup1.ItemLinks.Add(ToggleTrackChangesBarItem1, "G")
        DocumentTrackingRibbonPageGroup1.ItemLinks.Add(ChangeDisplayForReviewModeItem1, "TD")
        DocumentTrackingRibbonPageGroup1.ItemLinks.Add(ShowMarkupSubItem1, "TM")
        DocumentTrackingRibbonPageGroup1.ItemLinks.Add(ReviewingPaneItem1)
        DocumentTrackingRibbonPageGroup1.Name = "DocumentTrackingRibbonPageGroup1"
        DocumentChangesRibbonPageGroup1.CaptionButtonVisible = DevExpress.Utils.DefaultBoolean.[False]
        DocumentChangesRibbonPageGroup1.ItemLinks.Add(AcceptAndMoveToNextSubItem1, "M")
        DocumentChangesRibbonPageGroup1.ItemLinks.Add(RejectAndMoveToNextSubItem1, "M")
        DocumentChangesRibbonPageGroup1.ItemLinks.Add(PreviousChangeItem1, "H")
        DocumentChangesRibbonPageGroup1.ItemLinks.Add(NextChangeItem1, "F")
        DocumentChangesRibbonPageGroup1.Name = "DocumentChangesRibbonPageGroup1"
        ViewRibbonPage1.Groups.AddRange(New DevExpress.XtraBars.Ribbon.RibbonPageGroup() {DocumentViewsRibbonPageGroup1, ShowRibbonPageGroup1, ZoomRibbonPageGroup1})
        ViewRibbonPage1.Name = "ViewRibbonPage1"
        DocumentViewsRibbonPageGroup1.CaptionButtonVisible = DevExpress.Utils.DefaultBoolean.[False]
        DocumentViewsRibbonPageGroup1.ItemLinks.Add(SwitchToSimpleViewItem1, "L")
        DocumentViewsRibbonPageGroup1.ItemLinks.Add(SwitchToDraftViewItem1, "E")
        DocumentViewsRibbonPageGroup1.ItemLinks.Add(SwitchToPrintLayoutViewItem1, "P")
        DocumentViewsRibbonPageGroup1.Name = "DocumentViewsRibbonPageGroup1"
        ShowRibbonPageGroup1.CaptionButtonVisible = DevExpress.Utils.DefaultBoolean.[False]
        ShowRibbonPageGroup1.ItemLinks.Add(ToggleShowHorizontalRulerItem1)
        ShowRibbonPageGroup1.ItemLinks.Add(ToggleShowVerticalRulerItem1)
        ShowRibbonPageGroup1.Name = "ShowRibbonPageGroup1"
        ZoomRibbonPageGroup1.CaptionButtonVisible = DevExpress.Utils.DefaultBoolean.[False]
        ZoomRibbonPageGroup1.ItemLinks.Add(ZoomOutItem1)
        ZoomRibbonPageGroup1.ItemLinks.Add(ZoomInItem1)
        ZoomRibbonPageGroup1.Name = "ZoomRibbonPageGroup1"
        RichEditBarController1.BarItems.Add(UndoItem1)
        RichEditBarController1.BarItems.Add(RedoItem1)
        RichEditBarController1.BarItems.Add(FileNewItem1)
        RichEditBarController1.BarItems.Add(FileOpenItem1)
        RichEditBarController1.BarItems.Add(FileSaveItem1)
        RichEditBarController1.BarItems.Add(FileSaveAsItem1)
        RichEditBarController1.BarItems.Add(QuickPrintItem1)
        RichEditBarController1.BarItems.Add(PrintItem1)
        RichEditBarController1.BarItems.Add(PrintPreviewItem1)
        RichEditBarController1.BarItems.Add(ShowDocumentPropertiesFormItem1)
        RichEditBarController1.BarItems.Add(PasteItem1)
        RichEditBarController1.BarItems.Add(CutItem1)
        RichEditBarController1.BarItems.Add(CopyItem1)
        RichEditBarController1.BarItems.Add(PasteSpecialItem1)
        RichEditBarController1.BarItems.Add(ChangeFontNameItem1)
        RichEditBarController1.BarItems.Add(ChangeFontSizeItem1)
        RichEditBarController1.BarItems.Add(FontSizeIncreaseItem1)
        RichEditBarController1.BarItems.Add(FontSizeDecreaseItem1)
        RichEditBarController1.BarItems.Add(ToggleFontBoldItem1)
        RichEditBarController1.BarItems.Add(ToggleFontItalicItem1)
        RichEditBarController1.BarItems.Add(ToggleFontUnderlineItem1)
        RichEditBarController1.BarItems.Add(ToggleFontDoubleUnderlineItem1)
        RichEditBarController1.BarItems.Add(ToggleFontStrikeoutItem1)
        RichEditBarController1.BarItems.Add(ToggleFontDoubleStrikeoutItem1)
        RichEditBarController1.BarItems.Add(ToggleFontSuperscriptItem1)
        RichEditBarController1.BarItems.Add(ToggleFontSubscriptItem1)
        RichEditBarController1.BarItems.Add(ChangeFontColorItem1)
        RichEditBarController1.BarItems.Add(ChangeFontHighlightColorItem1)
        RichEditBarController1.BarItems.Add(MakeTextUpperCaseItem1)
        RichEditBarController1.BarItems.Add(MakeTextLowerCaseItem1)
        RichEditBarController1.BarItems.Add(CapitalizeEachWordCaseItem1)
        RichEditBarController1.BarItems.Add(ToggleTextCaseItem1)
        RichEditBarController1.BarItems.Add(ChangeTextCaseItem1)
        RichEditBarController1.BarItems.Add(ClearFormattingItem1)
        RichEditBarController1.BarItems.Add(ToggleBulletedListItem1)
        RichEditBarController1.BarItems.Add(ToggleNumberingListItem1)
        RichEditBarController1.BarItems.Add(ToggleMultiLevelListItem1)
        RichEditBarController1.BarItems.Add(DecreaseIndentItem1)
        RichEditBarController1.BarItems.Add(IncreaseIndentItem1)
        RichEditBarController1.BarItems.Add(RtlToggleBulletedListItem1)
        RichEditBarController1.BarItems.Add(RtlToggleNumberingListItem1)
        RichEditBarController1.BarItems.Add(RtlToggleMultiLevelListItem1)
        RichEditBarController1.BarItems.Add(RtlDecreaseIndentItem1)
        RichEditBarController1.BarItems.Add(RtlIncreaseIndentItem1)
        RichEditBarController1.BarItems.Add(ToggleParagraphLeftToRightItem1)
        RichEditBarController1.BarItems.Add(ToggleParagraphRightToLeftItem1)
        RichEditBarController1.BarItems.Add(ToggleParagraphAlignmentLeftItem1)
        RichEditBarController1.BarItems.Add(ToggleParagraphAlignmentCenterItem1)
        RichEditBarController1.BarItems.Add(ToggleParagraphAlignmentRightItem1)
        RichEditBarController1.BarItems.Add(ToggleParagraphAlignmentJustifyItem1)
        RichEditBarController1.BarItems.Add(ToggleParagraphAlignmentArabicJustifyItem1)
        RichEditBarController1.BarItems.Add(ToggleParagraphAlignmentJustifyLowItem1)
        RichEditBarController1.BarItems.Add(ToggleParagraphAlignmentJustifyMediumItem1)
        RichEditBarController1.BarItems.Add(ToggleParagraphAlignmentJustifyHighItem1)
        RichEditBarController1.BarItems.Add(ToggleParagraphAlignmentArabicJustifyGroupItem1)
        RichEditBarController1.BarItems.Add(ToggleParagraphAlignmentDistributeItem1)
        RichEditBarController1.BarItems.Add(ToggleParagraphAlignmentThaiDistributeItem1)
        RichEditBarController1.BarItems.Add(ToggleShowWhitespaceItem1)
        RichEditBarController1.BarItems.Add(SetSingleParagraphSpacingItem1)
        RichEditBarController1.BarItems.Add(SetSesquialteralParagraphSpacingItem1)
        RichEditBarController1.BarItems.Add(SetDoubleParagraphSpacingItem1)
        RichEditBarController1.BarItems.Add(ShowLineSpacingFormItem1)
        RichEditBarController1.BarItems.Add(AddSpacingBeforeParagraphItem1)
        RichEditBarController1.BarItems.Add(RemoveSpacingBeforeParagraphItem1)
        RichEditBarController1.BarItems.Add(AddSpacingAfterParagraphItem1)
        RichEditBarController1.BarItems.Add(RemoveSpacingAfterParagraphItem1)
        RichEditBarController1.BarItems.Add(ChangeParagraphLineSpacingItem1)
        RichEditBarController1.BarItems.Add(ChangeParagraphBackColorItem1)
        RichEditBarController1.BarItems.Add(GalleryChangeStyleItem1)
        RichEditBarController1.BarItems.Add(FindItem1)
        RichEditBarController1.BarItems.Add(ReplaceItem1)
        RichEditBarController1.BarItems.Add(InsertPageBreakItem21)
        RichEditBarController1.BarItems.Add(InsertTableItem1)
        RichEditBarController1.BarItems.Add(InsertFloatingPictureItem1)
        RichEditBarController1.BarItems.Add(InsertBookmarkItem1)
        RichEditBarController1.BarItems.Add(InsertHyperlinkItem1)
        RichEditBarController1.BarItems.Add(EditPageHeaderItem1)
        RichEditBarController1.BarItems.Add(EditPageFooterItem1)
        RichEditBarController1.BarItems.Add(InsertPageNumberItem1)
        RichEditBarController1.BarItems.Add(InsertPageCountItem1)
        RichEditBarController1.BarItems.Add(InsertTextBoxItem1)
        RichEditBarController1.BarItems.Add(InsertObjectItem1)
        RichEditBarController1.BarItems.Add(InsertSymbolItem1)
        RichEditBarController1.BarItems.Add(SetNormalSectionPageMarginsItem1)
        RichEditBarController1.BarItems.Add(SetNarrowSectionPageMarginsItem1)
        RichEditBarController1.BarItems.Add(SetModerateSectionPageMarginsItem1)
        RichEditBarController1.BarItems.Add(SetWideSectionPageMarginsItem1)
        RichEditBarController1.BarItems.Add(ShowPageMarginsSetupFormItem1)
        RichEditBarController1.BarItems.Add(ChangeSectionPageMarginsItem1)
        RichEditBarController1.BarItems.Add(SetPortraitPageOrientationItem1)
        RichEditBarController1.BarItems.Add(SetLandscapePageOrientationItem1)
        RichEditBarController1.BarItems.Add(ChangeSectionPageOrientationItem1)
        RichEditBarController1.BarItems.Add(ChangeSectionPaperKindItem1)
        RichEditBarController1.BarItems.Add(SetSectionOneColumnItem1)
        RichEditBarController1.BarItems.Add(SetSectionTwoColumnsItem1)
        RichEditBarController1.BarItems.Add(SetSectionThreeColumnsItem1)
        RichEditBarController1.BarItems.Add(ShowColumnsSetupFormItem1)
        RichEditBarController1.BarItems.Add(ChangeSectionColumnsItem1)
        RichEditBarController1.BarItems.Add(InsertPageBreakItem1)
        RichEditBarController1.BarItems.Add(InsertColumnBreakItem1)
        RichEditBarController1.BarItems.Add(InsertSectionBreakNextPageItem1)
        RichEditBarController1.BarItems.Add(InsertSectionBreakContinuousItem1)
        RichEditBarController1.BarItems.Add(InsertSectionBreakEvenPageItem1)
        RichEditBarController1.BarItems.Add(InsertSectionBreakOddPageItem1)
        RichEditBarController1.BarItems.Add(InsertBreakItem1)
        RichEditBarController1.BarItems.Add(SetSectionLineNumberingNoneItem1)
        RichEditBarController1.BarItems.Add(SetSectionLineNumberingContinuousItem1)
        RichEditBarController1.BarItems.Add(SetSectionLineNumberingRestartNewPageItem1)
        RichEditBarController1.BarItems.Add(SetSectionLineNumberingRestartNewSectionItem1)
        RichEditBarController1.BarItems.Add(ToggleParagraphSuppressLineNumbersItem1)
        RichEditBarController1.BarItems.Add(ShowLineNumberingFormItem1)
        RichEditBarController1.BarItems.Add(ChangeSectionLineNumberingItem1)
        RichEditBarController1.BarItems.Add(SetHyphenateDocumentNoneItem1)
        RichEditBarController1.BarItems.Add(SetHyphenateDocumentAutomaticItem1)
        RichEditBarController1.BarItems.Add(ShowHyphenationOptionsFormItem1)
        RichEditBarController1.BarItems.Add(ChangeHyphenationOptionsItem1)
        RichEditBarController1.BarItems.Add(ChangePageColorItem1)
        RichEditBarController1.BarItems.Add(WatermarkItem1)
        RichEditBarController1.BarItems.Add(DeleteWatermarkItem1)
        RichEditBarController1.BarItems.Add(InsertTableOfContentsItem1)
        RichEditBarController1.BarItems.Add(UpdateTableOfContentsItem1)
        RichEditBarController1.BarItems.Add(SetParagraphHeadingLevelItem1)
        RichEditBarController1.BarItems.Add(SetParagraphHeadingLevelItem2)
        RichEditBarController1.BarItems.Add(SetParagraphHeadingLevelItem3)
        RichEditBarController1.BarItems.Add(SetParagraphHeadingLevelItem4)
        RichEditBarController1.BarItems.Add(SetParagraphHeadingLevelItem5)
        RichEditBarController1.BarItems.Add(SetParagraphHeadingLevelItem6)
        RichEditBarController1.BarItems.Add(SetParagraphHeadingLevelItem7)
        RichEditBarController1.BarItems.Add(SetParagraphHeadingLevelItem8)
        RichEditBarController1.BarItems.Add(SetParagraphHeadingLevelItem9)
        RichEditBarController1.BarItems.Add(SetParagraphHeadingLevelItem10)
        RichEditBarController1.BarItems.Add(AddParagraphsToTableOfContentItem1)
    End Sub
End Class
