' Builds the banded, read-only grid view that lists service purchases and attaches it to the
' shared grid control Grid_List. It sets view options, creates eight columns in two bands,
' registers the view, and then asks Mod_SQL_Functions.Load_Grid_Layout for a layout saved under
' this form's name and the view's name. If a layout comes back, it is restored from a memory
' stream. Only when none comes back are the default header colours, widths scaled by
' MainForm.X_Ratio, footer totals and group summaries applied. Any exception is reported in an
' error message box and not rethrown.
Imports DevExpress.XtraBars.Navigation
Imports DevExpress.XtraGrid.Columns
Imports DevExpress.XtraLayout.Customization
Imports System.IO
Imports DevExpress.XtraEditors
Imports DevExpress.XtraGrid
Imports DevExpress.XtraGrid.Views.BandedGrid
Partial Public Class Yphresies
    Inherits DevExpress.XtraEditors.XtraForm

    ''' <summary>
    ''' Starts by clearing columns and bands, so the view is rebuilt from an empty state. The
    ''' default styling is skipped whenever a stored layout exists.
    ''' </summary>
    Private Sub Fr_Grid_Arxikopoihsh_Agores()
        Try

            With GV_Agores
                ' This name is the second key for loading the saved layout further down, so
                ' renaming it leaves earlier saved layouts unused.
                .Name = "View_Agores"
                .ViewCaption = "Αγορές Υπηρεσιών"
                .Columns.Clear()
                .Bands.Clear()
                ' These Store flags decide what a saved layout carries, including appearance, data
                ' settings and format rules. A restored layout can therefore override everything
                ' set in the default branch.
                .OptionsLayout.StoreAllOptions = True
                .OptionsLayout.Columns.StoreAppearance = True
                .OptionsLayout.StoreVisualOptions = True
                .OptionsLayout.StoreAppearance = True
                .OptionsLayout.StoreDataSettings = True
                .OptionsLayout.StoreFormatRules = True
                .Appearance.FocusedRow.ForeColor = Color.Blue
                .OptionsCustomization.AllowColumnMoving = True
                .OptionsCustomization.AllowSort = True
                ' Users may sort, group and move columns but cannot filter. The find panel is also
                ' turned off below.
                .OptionsCustomization.AllowFilter = False
                .OptionsCustomization.AllowGroup = True
                .OptionsView.ShowButtonMode = DevExpress.XtraGrid.Views.Base.ShowButtonModeEnum.ShowAlways
                .OptionsView.ColumnAutoWidth = False
                .OptionsView.RowAutoHeight = True
                .OptionsView.ColumnHeaderAutoHeight = DevExpress.Utils.DefaultBoolean.True
                ' The footer and group footers must be visible for the summaries added later to
                ' appear. Group footers show only for expanded groups.
                .OptionsView.ShowFooter = True
                .OptionsView.ShowGroupPanel = True
                .OptionsView.GroupFooterShowMode = DevExpress.XtraGrid.Views.Grid.GroupFooterShowMode.VisibleIfExpanded
                .OptionsView.AllowCellMerge = False
                .OptionsView.EnableAppearanceEvenRow = True
                .OptionsMenu.ShowGroupSummaryEditorItem = False
                .OptionsMenu.ShowAddNewSummaryItem = DevExpress.Utils.DefaultBoolean.False
                .OptionsMenu.ShowSummaryItemMode = DevExpress.Utils.DefaultBoolean.False
                .OptionsMenu.EnableFooterMenu = False
                .OptionsMenu.ShowConditionalFormattingItem = False
                .OptionsFind.ShowFindButton = False
                .OptionsFind.AllowFindPanel = False
                .OptionsFind.ShowCloseButton = False
                .OptionsFind.Behavior = DevExpress.XtraEditors.FindPanelBehavior.Search
                .OptionsBehavior.EditorShowMode = DevExpress.Utils.EditorShowMode.MouseDownFocused
                ' Cells cannot be edited. CellSelect multi-selection lets users mark cell ranges,
                ' and they are copied without column headers.
                .OptionsBehavior.Editable = False
                .OptionsBehavior.ReadOnly = True
                .OptionsSelection.MultiSelect = True
                .OptionsSelection.MultiSelectMode = DevExpress.XtraGrid.Views.Grid.GridMultiSelectMode.CellSelect
                .OptionsClipboard.CopyColumnHeaders = DevExpress.Utils.DefaultBoolean.False
                .OptionsClipboard.PasteMode = DevExpress.Export.PasteMode.Update

                ' Each FieldName is both the bound data field and the key used later in
                ' .Columns("..."), so the two must match exactly. The hash code column is created
                ' but starts hidden.
                Dim Col_Kod As New BandedGridColumn With {.FieldName = "Κωδ.", .Visible = True}
                Dim Col_Kod_Hash As New BandedGridColumn With {.FieldName = "Κωδ. Υπηρεσίας Κατακερματισμού", .Visible = False}
                Dim Col_Hm_Agoras As New BandedGridColumn With {.FieldName = "Ημερομηνία Αγοράς", .Visible = True}
                Dim Col_Timi_Agoras As New BandedGridColumn With {.FieldName = "Τιμή Αγοράς", .Visible = True}
                Col_Hm_Agoras.DisplayFormat.FormatType = DevExpress.Utils.FormatType.DateTime
                Col_Hm_Agoras.DisplayFormat.FormatString = "dd/MM/yyyy"
                Col_Timi_Agoras.DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric
                ' With this pattern, 1234.5 displays as 1,234.50 €, using the current culture's
                ' group and decimal separators.
                Col_Timi_Agoras.DisplayFormat.FormatString = "#,0.00 €"

                Dim Col_Hm_Kataxwrhshs As New BandedGridColumn With {.FieldName = "Ημ. Καταχώρησης", .Visible = True}
                Dim Col_Xrhsths_Kataxwrhshs As New BandedGridColumn With {.FieldName = "Χρήστης Καταχώρησης", .Visible = True}
                Dim Col_Hm_Tropopoihshs As New BandedGridColumn With {.FieldName = "Ημ. Τελευταίας Τροποποίησης", .Visible = True}
                Dim Col_Xrhsths_Tropopoihshs As New BandedGridColumn With {.FieldName = "Χρήστης Τελευταίας Τροποποίησης", .Visible = True}
                Col_Hm_Kataxwrhshs.DisplayFormat.FormatType = DevExpress.Utils.FormatType.DateTime
                Col_Hm_Kataxwrhshs.DisplayFormat.FormatString = "dd/MM/yyyy HH:mm:ss"
                Col_Hm_Tropopoihshs.DisplayFormat.FormatType = DevExpress.Utils.FormatType.DateTime
                Col_Hm_Tropopoihshs.DisplayFormat.FormatString = "dd/MM/yyyy HH:mm:ss"

                Dim Band_Agora As New GridBand With {.Caption = "Στοιχεία Αγοράς", .Name = "Στοιχεία Αγοράς", .VisibleIndex = 1}
                ' The record-audit band starts hidden and the purchase band comes first.
                ' VisibleIndex 1 and 2 fix that order.
                Dim Band_Eggrafh As New GridBand With {.Caption = "Στοιχεία Εγγραφής", .Name = "Στοιχεία Εγγραφής", .VisibleIndex = 2, .Visible = False}
                Band_Agora.ImageOptions.Image = My.Resources.currency_16x16
                Band_Eggrafh.ImageOptions.Image = My.Resources.Record_Info_16x16

                ' Columns are attached only through their bands, so each column sits under its
                ' band header.
                Grid_List.ViewCollection.Add(GV_Agores)
                .Bands.AddRange(New GridBand() {Band_Agora, Band_Eggrafh})
                Band_Agora.Columns.Add(Col_Kod)
                Band_Agora.Columns.Add(Col_Kod_Hash)
                Band_Agora.Columns.Add(Col_Hm_Agoras)
                Band_Agora.Columns.Add(Col_Timi_Agoras)
                Band_Eggrafh.Columns.Add(Col_Hm_Kataxwrhshs)
                Band_Eggrafh.Columns.Add(Col_Xrhsths_Kataxwrhshs)
                Band_Eggrafh.Columns.Add(Col_Hm_Tropopoihshs)
                Band_Eggrafh.Columns.Add(Col_Xrhsths_Tropopoihshs)

                ' Returns Nothing when no layout has been stored for this form and view pair,
                ' which selects the default branch.
                Dim Layout_Bytes As Byte() = Mod_SQL_Functions.Load_Grid_Layout(Me.Name, .Name)
                If Layout_Bytes IsNot Nothing Then
                    Dim Layout_Stream As New MemoryStream(Layout_Bytes)
                    ' Restoring applies the saved widths, visibility, appearance and summaries in
                    ' place of the defaults below.
                    .RestoreLayoutFromStream(Layout_Stream)
                Else
                    ' Band colours are set first because the loop that follows copies each band's
                    ' header colour into its columns' headers.
                    Band_Agora.AppearanceHeader.BackColor = Color.Aquamarine
                    Band_Eggrafh.AppearanceHeader.BackColor = Color.SkyBlue

                    Dim Sum_Count, Sum_Timh As GridGroupSummaryItem

                    ' Centres and bolds every band header and gives every column header its band's
                    ' colour and centred text. Hidden columns are included.
                    For Band_Index As Integer = 0 To .Bands.Count - 1
                        .Bands(Band_Index).AppearanceHeader.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
                        .Bands(Band_Index).AppearanceHeader.FontStyleDelta = FontStyle.Bold
                        For Col_Index As Integer = 0 To .Bands(Band_Index).Columns.Count - 1
                            .Bands(Band_Index).Columns(Col_Index).AppearanceHeader.BackColor = .Bands(Band_Index).AppearanceHeader.BackColor
                            .Bands(Band_Index).Columns(Col_Index).AppearanceHeader.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
                        Next
                    Next

                    ' Widths are base pixels times X_Ratio, rounded by CInt. For example, 140 ×
                    ' 1.25 gives 175 and 160 × 1.1 gives 176.
                    .Columns("Κωδ.").Width = CInt(140 * My.Forms.MainForm.X_Ratio)
                    .Columns("Κωδ. Υπηρεσίας Κατακερματισμού").Width = CInt(140 * My.Forms.MainForm.X_Ratio)
                    .Columns("Ημερομηνία Αγοράς").Width = CInt(160 * My.Forms.MainForm.X_Ratio)
                    .Columns("Τιμή Αγοράς").Width = CInt(160 * My.Forms.MainForm.X_Ratio)
                    .Columns("Κωδ.").AppearanceCell.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
                    .Columns("Κωδ. Υπηρεσίας Κατακερματισμού").AppearanceCell.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
                    .Columns("Ημερομηνία Αγοράς").AppearanceCell.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center

                    .Columns("Ημ. Καταχώρησης").Width = CInt(120 * My.Forms.MainForm.X_Ratio)
                    .Columns("Χρήστης Καταχώρησης").Width = CInt(110 * My.Forms.MainForm.X_Ratio)
                    .Columns("Ημ. Τελευταίας Τροποποίησης").Width = CInt(120 * My.Forms.MainForm.X_Ratio)
                    .Columns("Χρήστης Τελευταίας Τροποποίησης").Width = CInt(110 * My.Forms.MainForm.X_Ratio)
                    .Columns("Ημ. Καταχώρησης").AppearanceCell.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
                    .Columns("Ημ. Τελευταίας Τροποποίησης").AppearanceCell.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center

                    ' Adds footer totals: a row count under the code column and a price sum under
                    ' the price column. Twelve rows show as "# 12 # ".
                    .Columns("Κωδ.").Summary.Add(New GridColumnSummaryItem(DevExpress.Data.SummaryItemType.Count, "ΜΚ", "# {0} # "))
                    .Columns("Τιμή Αγοράς").Summary.Add(New GridColumnSummaryItem(DevExpress.Data.SummaryItemType.Sum, "Τιμή Αγοράς", "{0:0,#.00} € "))

                    ' Clearing first keeps group summaries from piling up if the collection
                    ' already has items.
                    .GroupSummary.Clear()
                    ' Because these two items name a column, the count and sum appear in each
                    ' group footer beneath that column.
                    .GroupSummary.Add(New GridGroupSummaryItem(DevExpress.Data.SummaryItemType.Count, "Κωδ.", .Columns("Κωδ."), "# {0} # "))
                    .GroupSummary.Add(New GridGroupSummaryItem(DevExpress.Data.SummaryItemType.Sum, "Τιμή Αγοράς", .Columns("Τιμή Αγοράς"), "{0:0,#.00} € "))

                    ' These two items name no footer column, so their text appears in the group
                    ' row itself. A group with 5 rows totalling 1500 reads " [Σύνολο Εγγραφών = 5
                    ' ] " and " [Σύνολο Αγορών = 1,500.00 € ] ".
                    Sum_Count = New GridGroupSummaryItem With {.FieldName = "Κωδ.", .DisplayFormat = " [Σύνολο Εγγραφών = {0} ] ", .SummaryType = DevExpress.Data.SummaryItemType.Count}
                    Sum_Timh = New GridGroupSummaryItem With {.FieldName = "Τιμή Αγοράς", .DisplayFormat = " [Σύνολο Αγορών = {0:0,#.00} € ] ", .SummaryType = DevExpress.Data.SummaryItemType.Sum}
                    .GroupSummary.AddRange(New GridSummaryItem() {Sum_Count, Sum_Timh})
                End If
            End With

        Catch ex As Exception
            ' The message includes the method name and the exception text. When there is an inner
            ' exception, its full ToString output is appended as well.
            DevExpress.XtraEditors.XtraMessageBox.Show("Μη Αναμενόμενο Σφάλμα (Fr_Grid_Arxikopoihsh_Agores)." & vbCrLf &
                              "Σφάλμα: " & ex.Message & " " &
                             If(IsNothing(ex.InnerException), "", ex.InnerException.ToString), "Μήνυμα Σφάλματος", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub


End Class
