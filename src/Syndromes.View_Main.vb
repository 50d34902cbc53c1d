Imports SelteVel_ERP_Manager.Mod_SQL_Functions
Imports System.IO
Imports DevExpress.Utils
Imports DevExpress.XtraEditors
Imports DevExpress.XtraGrid
Imports DevExpress.XtraGrid.Columns
Imports DevExpress.XtraGrid.Views.BandedGrid
Imports DevExpress.XtraGrid.Views.Base
Imports DevExpress.XtraGrid.Views.Grid
Imports MySql.Data.MySqlClient

Partial Public Class Syndromes
    Inherits DevExpress.XtraEditors.XtraForm

    REM *************************************************************
    REM ****************** Αρχικοποίηση form ************************
    REM *************************************************************
    REM *****************************************************************************************************************
    REM ********************************** Αρχικοποίηση Στοιχείων - Views ***********************************
    REM *****************************************************************************************************************
    Private Sub Fr_Arxikopoihsh_View_Main()
        REM View_Main
        Try
            REM *Καθαρίζω το ViewDetail* \
            Grid_List.DataSource = Nothing
            ' The data source is detached and the view list emptied before the rebuild, so the
            ' method can run more than once. GV_List is added back to the collection further down,
            ' so it is not listed twice.
            Grid_List.ViewCollection.Clear()
            With GV_List
                ' Layouts are loaded under this name through Load_Grid_Layout and saved under it
                ' by the form's closing handler, which keys each view of Grid_List by its Name. A
                ' different name would leave layouts saved earlier unused.
                .Name = "View_Main"
                REM *Καθαρίζω και αρχικοποιώ το View* \
                .Columns.Clear()
                .Bands.Clear()
                REM *Ρυθμίσεις αποθήκευσης του Grid Layout* \
                .OptionsLayout.StoreAllOptions = True
                ' These flags decide what the closing handler writes with SaveLayoutToStream and
                ' what RestoreLayoutFromStream reads back below. A saved layout therefore carries
                ' appearance, data settings such as sorting and grouping, and format rules, not
                ' only column positions and widths.
                .OptionsLayout.Columns.StoreAppearance = True
                .OptionsLayout.StoreVisualOptions = True
                .OptionsLayout.StoreAppearance = True
                .OptionsLayout.StoreDataSettings = True
                .OptionsLayout.StoreFormatRules = True
                REM *Επιλογές Εμφάνισης* \
                .Appearance.FocusedRow.ForeColor = Color.Blue
                ' With PrintDetails on, printing the list also outputs the detail views of master
                ' rows.
                .OptionsPrint.PrintDetails = True
                .OptionsCustomization.AllowColumnMoving = True
                .OptionsCustomization.AllowSort = True
                ' Column header filtering is turned off, and the find settings below keep the find
                ' button and panel hidden as well.
                .OptionsCustomization.AllowFilter = False
                .OptionsCustomization.AllowGroup = True
                ' Editor buttons show in every cell, not only in the focused one.
                .OptionsView.ShowButtonMode = ShowButtonModeEnum.ShowAlways
                ' With auto width off, the fixed widths set below take effect and the grid scrolls
                ' horizontally instead of squeezing columns.
                .OptionsView.ColumnAutoWidth = False
                ' Rows can grow to fit their content, which matters when CHK_Sxolia_Memo switches
                ' the comments column to the memo editor and a comment spans several lines.
                .OptionsView.RowAutoHeight = True
                ' Long captions wrap onto more header lines instead of being cut off.
                .OptionsView.ColumnHeaderAutoHeight = DevExpress.Utils.DefaultBoolean.True
                ' The footer must be on for the column summaries added below to show.
                .OptionsView.ShowFooter = True
                ' With AllowGroup and the group panel on, users can drag headers to group rows.
                ' The group summaries below appear only once rows are grouped.
                .OptionsView.ShowGroupPanel = True
                ' Group footers appear only under expanded groups.
                .OptionsView.GroupFooterShowMode = GroupFooterShowMode.VisibleIfExpanded
                ' Cell merging is off, so equal values in neighbouring rows, such as the same
                ' customer, each appear in their own cell.
                .OptionsView.AllowCellMerge = False
                ' Even rows take the even-row appearance, which makes long, wide rows easier to
                ' follow.
                .OptionsView.EnableAppearanceEvenRow = True
                ' The summary and conditional-formatting menu items are hidden, so summaries come
                ' only from this method or from a restored layout.
                .OptionsMenu.ShowGroupSummaryEditorItem = False
                .OptionsMenu.ShowAddNewSummaryItem = DevExpress.Utils.DefaultBoolean.False
                .OptionsMenu.ShowSummaryItemMode = DevExpress.Utils.DefaultBoolean.False
                .OptionsMenu.EnableFooterMenu = False
                .OptionsMenu.ShowConditionalFormattingItem = False
                .OptionsFind.ShowFindButton = False
                .OptionsFind.AllowFindPanel = False
                .OptionsFind.ShowCloseButton = False
                ' If the find panel is shown, Search mode highlights matches without hiding the
                ' other rows.
                .OptionsFind.Behavior = DevExpress.XtraEditors.FindPanelBehavior.Search
                .OptionsBehavior.EditorShowMode = DevExpress.Utils.EditorShowMode.MouseDownFocused
                ' The list is read-only. With multi-select in cell mode, users can still select
                ' blocks of cells across rows and columns to copy them.
                .OptionsBehavior.Editable = False
                .OptionsBehavior.ReadOnly = True
                .OptionsSelection.MultiSelect = True
                .OptionsSelection.MultiSelectMode = GridMultiSelectMode.CellSelect
                ' Copied cells leave out the column captions, so a pasted block holds only values.
                .OptionsClipboard.CopyColumnHeaders = DevExpress.Utils.DefaultBoolean.False
                .OptionsClipboard.PasteMode = DevExpress.Export.PasteMode.Update
                REM *Δημιουργώ όλα τα Bands που θα προβληθούν* \
                Dim Band_Info As New BandedGridColumn With {.FieldName = "Κωδ.", .Visible = True}
                ' The same image checkbox repository item is shared by four columns here, so
                ' changing its settings changes all of them.
                Dim Band_Info_2 As New BandedGridColumn With {.FieldName = "Ενεργή Συνδρομή", .Visible = True, .ColumnEdit = Col_Grid_Image_Checkbox}
                Dim Band_Info_3 As New BandedGridColumn With {.FieldName = "Κωδ. Πελάτη", .Visible = True}
                ' Columns created hidden still belong to their band and get widths below, so they
                ' keep a sensible width if shown later.
                Dim Band_Info_4 As New BandedGridColumn With {.FieldName = "Ενεργός Πελάτης", .Visible = False, .ColumnEdit = Col_Grid_Image_Checkbox}
                Dim Band_Info_5 As New BandedGridColumn With {.FieldName = "Πελάτης", .Visible = True}
                Dim Band_Info_6 As New BandedGridColumn With {.FieldName = "Κωδ. Υπηρεσίας", .Visible = True}
                Dim Band_Info_7 As New BandedGridColumn With {.FieldName = "Ενεργή Υπηρεσία", .Visible = False, .ColumnEdit = Col_Grid_Image_Checkbox}
                Dim Band_Info_8 As New BandedGridColumn With {.FieldName = "Περιγραφή Υπηρεσίας", .Visible = True}
                ' The text editor is the default for comments. CHK_Sxolia_Memo swaps this column
                ' between the text and memo editors at run time.
                Dim Band_Info_9 As New BandedGridColumn With {.FieldName = "Σχόλια", .Visible = True, .ColumnEdit = Col_Grid_Text_Sxolia_Syndromhs}
                Dim Band_Info_Sync As New BandedGridColumn With {.FieldName = "Περιοδικότητα Ανανέωσης", .Visible = True}
                Dim Band_Info_Katakermatismos As New BandedGridColumn With {.FieldName = "Πώληση με Κατακερματισμό", .Visible = False, .ColumnEdit = Col_Grid_Image_Checkbox}
                Dim Band_Info_4_Timh_Agoras As New BandedGridColumn With {.FieldName = "Τιμή Αγοράς", .Visible = True}
                Dim Band_Info_4_Timh_Polhshs As New BandedGridColumn With {.FieldName = "Τιμή Πώλησης", .Visible = True}
                Dim Band_Info_4_Provlepsh_Posothtas_Anaglkeshs As New BandedGridColumn With {.FieldName = "Πρόβλεψη Ποσότητας Ανανέωσης", .Visible = True}
                Dim Band_Info_4_Provlepsh_Timhs_Anaglkeshs As New BandedGridColumn With {.FieldName = "Πρόβλεψη Τιμής Ανανέωσης", .Visible = True}
                ' FormatType Numeric lets the FormatString apply to numeric cell values. The same
                ' "#,0.00 €" pattern is repeated for every money column.
                Band_Info_4_Timh_Agoras.DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric
                ' The format follows the current culture's separators. With invariant separators,
                ' 1234.5 shows as "1,234.50 €".
                Band_Info_4_Timh_Agoras.DisplayFormat.FormatString = "#,0.00 €"
                Band_Info_4_Timh_Polhshs.DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric
                Band_Info_4_Timh_Polhshs.DisplayFormat.FormatString = "#,0.00 €"
                Band_Info_4_Provlepsh_Timhs_Anaglkeshs.DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric
                Band_Info_4_Provlepsh_Timhs_Anaglkeshs.DisplayFormat.FormatString = "#,0.00 €"
                ' The renewal total is set to numeric without a format string, so counts show in
                ' the default number format.
                Dim Band_details As New BandedGridColumn With {.FieldName = "Σύνολο Ανανεώσεων", .Visible = True}
                Dim Band_moves As New BandedGridColumn With {.FieldName = "Ημ. Έναρξης", .Visible = True}
                Dim Band_moves_1 As New BandedGridColumn With {.FieldName = "Ημ. Τελευταίας Ανανέωσης", .Visible = True}
                Dim Band_moves_2 As New BandedGridColumn With {.FieldName = "Ημ. Επόμενης Ανανέωσης", .Visible = True}
                Dim Band_moves_3 As New BandedGridColumn With {.FieldName = "Μήνας Ανανέωσης", .Visible = True}
                Band_details.DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric
                Band_moves.DisplayFormat.FormatType = DevExpress.Utils.FormatType.DateTime
                ' The pattern "dd/MM/yyyy" puts the day first. With "/" as the culture's date
                ' separator, 5 March 2024 shows as 05/03/2024.
                Band_moves.DisplayFormat.FormatString = "dd/MM/yyyy"
                Band_moves_1.DisplayFormat.FormatType = DevExpress.Utils.FormatType.DateTime
                Band_moves_1.DisplayFormat.FormatString = "dd/MM/yyyy"
                Band_moves_2.DisplayFormat.FormatType = DevExpress.Utils.FormatType.DateTime
                Band_moves_2.DisplayFormat.FormatString = "dd/MM/yyyy"
                Band_moves_3.DisplayFormat.FormatType = DevExpress.Utils.FormatType.DateTime
                ' Only the full month name of the date is shown, so dates in the same month look
                ' identical in this column.
                Band_moves_3.DisplayFormat.FormatString = "MMMM"
                Dim Band_conditions As New BandedGridColumn With {.FieldName = "Αγορές", .Visible = True}
                Dim Band_conditions_1 As New BandedGridColumn With {.FieldName = "Πωλήσεις", .Visible = True}
                Dim Band_conditions_2 As New BandedGridColumn With {.FieldName = "Κέρδος", .Visible = True}
                Band_conditions.DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric
                Band_conditions.DisplayFormat.FormatString = "#,0.00 €"
                Band_conditions_1.DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric
                Band_conditions_1.DisplayFormat.FormatString = "#,0.00 €"
                Band_conditions_2.DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric
                Band_conditions_2.DisplayFormat.FormatString = "#,0.00 €"
                ' Entry and modification dates include the time in 24-hour form, for example
                ' 14:05:09. The user columns beside them get no format.
                Dim Band_register As New BandedGridColumn With {.FieldName = "Ημ. Καταχώρησης", .Visible = True}
                Dim Band_register_1 As New BandedGridColumn With {.FieldName = "Χρήστης Καταχώρησης", .Visible = True}
                Dim Band_register_2 As New BandedGridColumn With {.FieldName = "Ημ. Τελευταίας Τροποποίησης", .Visible = True}
                Dim Band_register_3 As New BandedGridColumn With {.FieldName = "Χρήστης Τελευταίας Τροποποίησης", .Visible = True}
                Band_register.DisplayFormat.FormatType = DevExpress.Utils.FormatType.DateTime
                Band_register.DisplayFormat.FormatString = "dd/MM/yyyy HH:mm:ss"
                Band_register_2.DisplayFormat.FormatType = DevExpress.Utils.FormatType.DateTime
                Band_register_2.DisplayFormat.FormatString = "dd/MM/yyyy HH:mm:ss"
                REM *Προσθέτω μεμονωμένα Bands στο View* \
                Dim BandInfo As New GridBand With {.Caption = "Στοιχεία Συνδρομής", .Name = "Στοιχεία Συνδρομής", .VisibleIndex = 1}
                Dim BandMoves As New GridBand With {.Caption = "Ανανεώσεις Συνδρομής", .Name = "Ανανεώσεις Συνδρομής", .VisibleIndex = 2}
                Dim BandConditions As New GridBand With {.Caption = "Στοιχεία Οικονομικά", .Name = "Στοιχεία Οικονομικά", .VisibleIndex = 3}
                ' The record band starts hidden.
                Dim BandRegister As New GridBand With {.Caption = "Στοιχεία Εγγραφής", .Name = "Στοιχεία Εγγραφής", .VisibleIndex = 4, .Visible = False}
                ' The first two bands share one image, while the financial and record bands get
                ' their own.
                BandInfo.ImageOptions.Image = My.Resources.boproduct_16x16
                BandMoves.ImageOptions.Image = My.Resources.boproduct_16x16
                BandConditions.ImageOptions.Image = My.Resources.Arrows_right_left
                BandRegister.ImageOptions.Image = My.Resources.Record_Info_16x16
                REM *Προσθέτω το View στο Grid* \
                Grid_List.ViewCollection.Add(GV_List)
                ' The bands are attached to the view before columns are added to them. Columns are
                ' never added to .Columns directly, so the view reaches them only through their
                ' bands, and the .Columns("...") lookups below depend on that.
                GV_List.Bands.AddRange(New GridBand() {BandInfo, BandMoves, BandConditions, BandRegister})
                REM *Προσθέτω αντίστοιχα τα Columns στο Band* \
                BandInfo.Columns.Add(Band_Info)
                BandInfo.Columns.Add(Band_Info_2)
                BandInfo.Columns.Add(Band_Info_3)
                BandInfo.Columns.Add(Band_Info_4)
                BandInfo.Columns.Add(Band_Info_5)
                BandInfo.Columns.Add(Band_Info_6)
                BandInfo.Columns.Add(Band_Info_7)
                BandInfo.Columns.Add(Band_Info_8)
                BandInfo.Columns.Add(Band_Info_9)
                BandInfo.Columns.Add(Band_Info_Sync)
                BandInfo.Columns.Add(Band_Info_Katakermatismos)
                BandInfo.Columns.Add(Band_Info_4_Timh_Agoras)
                BandInfo.Columns.Add(Band_Info_4_Timh_Polhshs)
                BandInfo.Columns.Add(Band_Info_4_Provlepsh_Posothtas_Anaglkeshs)
                BandInfo.Columns.Add(Band_Info_4_Provlepsh_Timhs_Anaglkeshs)
                BandMoves.Columns.Add(Band_details)
                BandMoves.Columns.Add(Band_moves)
                BandMoves.Columns.Add(Band_moves_1)
                BandMoves.Columns.Add(Band_moves_2)
                BandMoves.Columns.Add(Band_moves_3)
                ' All three financial columns sit in BandConditions, so removing that band for
                ' users without the extra finance permission takes them out together.
                BandConditions.Columns.Add(Band_conditions)
                BandConditions.Columns.Add(Band_conditions_1)
                BandConditions.Columns.Add(Band_conditions_2)
                ' The record band's columns are added even though the band starts hidden, so
                ' showing the band brings them with it.
                BandRegister.Columns.Add(Band_register)
                BandRegister.Columns.Add(Band_register_1)
                BandRegister.Columns.Add(Band_register_2)
                BandRegister.Columns.Add(Band_register_3)
                REM *Φορτώνουμε την ρύθμιση του grid αν υπάρχει από την τελευταία αποθήκευση* \
                Dim Array_Grid_Layout = Load_Grid_Layout(Me.Name, GV_List.Name)
                If Array_Grid_Layout IsNot Nothing Then
                    REM *Φορτώνουμε την ρύθμιση του grid αν υπάρχει από την αποθήκευση* \
                    Dim New_Grid_Layout As New System.IO.MemoryStream(Array_Grid_Layout)
                    ' The restore runs after every band and column exists, so the saved settings
                    ' have something to map onto. A column added after this point would get no
                    ' saved settings.
                    .RestoreLayoutFromStream(New_Grid_Layout)
                Else
                    REM *Ρυθμίζουμε το χρωματισμό των Bands και των Columns* \
                    BandInfo.AppearanceHeader.BackColor = Color.Aquamarine
                    BandMoves.AppearanceHeader.BackColor = Color.Bisque
                    BandConditions.AppearanceHeader.BackColor = Color.LightYellow
                    BandRegister.AppearanceHeader.BackColor = Color.SkyBlue
                    ' Every band header is centered and bold, and each column copies its band's
                    ' header back color. For example, all 15 columns of the subscription band show
                    ' Aquamarine.
                    For i = 0 To .Bands.Count - 1 Step 1
                        .Bands(i).AppearanceHeader.TextOptions.HAlignment = HorzAlignment.Center
                        .Bands(i).AppearanceHeader.FontStyleDelta = System.Drawing.FontStyle.Bold
                        For j = 0 To .Bands(i).Columns.Count - 1 Step 1
                            .Bands(i).Columns(j).AppearanceHeader.BackColor = .Bands(i).AppearanceHeader.BackColor
                            .Bands(i).Columns(j).AppearanceHeader.TextOptions.HAlignment = HorzAlignment.Center
                        Next
                    Next
                    REM *Ρυθμίζουμε το Width των Columns αφού δεν υπάρχει αποθηκευμένη ρύθμιση* \
                    .Columns("Κωδ.").Width = 70 * MainForm.X_Ratio
                    .Columns("Ενεργή Συνδρομή").Width = 70 * MainForm.X_Ratio
                    .Columns("Κωδ. Πελάτη").Width = 60 * MainForm.X_Ratio
                    .Columns("Ενεργός Πελάτης").Width = 70 * MainForm.X_Ratio
                    .Columns("Πελάτης").Width = 250 * MainForm.X_Ratio
                    .Columns("Κωδ. Υπηρεσίας").Width = 70 * MainForm.X_Ratio
                    .Columns("Ενεργή Υπηρεσία").Width = 70 * MainForm.X_Ratio
                    .Columns("Περιγραφή Υπηρεσίας").Width = 250 * MainForm.X_Ratio
                    .Columns("Σχόλια").Width = 250 * MainForm.X_Ratio
                    .Columns("Περιοδικότητα Ανανέωσης").Width = 90 * MainForm.X_Ratio
                    .Columns("Πώληση με Κατακερματισμό").Width = 90 * MainForm.X_Ratio
                    .Columns("Τιμή Αγοράς").Width = 65 * MainForm.X_Ratio
                    .Columns("Τιμή Πώλησης").Width = 65 * MainForm.X_Ratio
                    .Columns("Πρόβλεψη Ποσότητας Ανανέωσης").Width = 80 * MainForm.X_Ratio
                    .Columns("Πρόβλεψη Τιμής Ανανέωσης").Width = 110 * MainForm.X_Ratio
                    ' Short codes, periods, counts and dates are centered, while names and
                    ' descriptions keep the default alignment.
                    .Columns("Κωδ. Πελάτη").AppearanceCell.TextOptions.HAlignment = HorzAlignment.Center
                    .Columns("Περιοδικότητα Ανανέωσης").AppearanceCell.TextOptions.HAlignment = HorzAlignment.Center
                    .Columns("Πρόβλεψη Ποσότητας Ανανέωσης").AppearanceCell.TextOptions.HAlignment = HorzAlignment.Center
                    .Columns("Σύνολο Ανανεώσεων").Width = 90 * MainForm.X_Ratio
                    .Columns("Ημ. Έναρξης").Width = 90 * MainForm.X_Ratio
                    .Columns("Ημ. Τελευταίας Ανανέωσης").Width = 90 * MainForm.X_Ratio
                    .Columns("Ημ. Επόμενης Ανανέωσης").Width = 90 * MainForm.X_Ratio
                    .Columns("Μήνας Ανανέωσης").Width = 90 * MainForm.X_Ratio
                    .Columns("Σύνολο Ανανεώσεων").AppearanceCell.TextOptions.HAlignment = HorzAlignment.Center
                    .Columns("Ημ. Έναρξης").AppearanceCell.TextOptions.HAlignment = HorzAlignment.Center
                    .Columns("Ημ. Τελευταίας Ανανέωσης").AppearanceCell.TextOptions.HAlignment = HorzAlignment.Center
                    .Columns("Ημ. Επόμενης Ανανέωσης").AppearanceCell.TextOptions.HAlignment = HorzAlignment.Center
                    .Columns("Μήνας Ανανέωσης").AppearanceCell.TextOptions.HAlignment = HorzAlignment.Center
                    .Columns("Αγορές").Width = 110 * MainForm.X_Ratio
                    .Columns("Πωλήσεις").Width = 110 * MainForm.X_Ratio
                    .Columns("Κέρδος").Width = 110 * MainForm.X_Ratio
                    .Columns("Ημ. Καταχώρησης").Width = 120 * MainForm.X_Ratio
                    .Columns("Χρήστης Καταχώρησης").Width = 110 * MainForm.X_Ratio
                    .Columns("Ημ. Τελευταίας Τροποποίησης").Width = 120 * MainForm.X_Ratio
                    .Columns("Χρήστης Τελευταίας Τροποποίησης").Width = 110 * MainForm.X_Ratio
                    .Columns("Ημ. Καταχώρησης").AppearanceCell.TextOptions.HAlignment = HorzAlignment.Center
                    .Columns("Ημ. Τελευταίας Τροποποίησης").AppearanceCell.TextOptions.HAlignment = HorzAlignment.Center
                    REM *Προσθήκη Summary στο Grid* \
                    .Columns("Κωδ.").Summary.Add(New GridColumnSummaryItem(DevExpress.Data.SummaryItemType.Count, "Κωδ.", "# {0} # "))
                    ' In "{0:0,#.00}", the comma between digit placeholders adds group separators,
                    ' so 1234.5 shows as "1,234.50 €" with invariant separators.
                    .Columns("Πρόβλεψη Τιμής Ανανέωσης").Summary.Add(New GridColumnSummaryItem(DevExpress.Data.SummaryItemType.Sum, "Πρόβλεψη Τιμής Ανανέωσης", "{0:0,#.00} € "))
                    ' Sums add up the column over the rows. For example, rows with 3 and 5
                    ' renewals show "# 8 # ".
                    .Columns("Σύνολο Ανανεώσεων").Summary.Add(New GridColumnSummaryItem(DevExpress.Data.SummaryItemType.Sum, "Σύνολο Ανανεώσεων", "# {0} # "))
                    .Columns("Αγορές").Summary.Add(New GridColumnSummaryItem(DevExpress.Data.SummaryItemType.Sum, "Αγορές", "{0:0,#.00} € "))
                    .Columns("Πωλήσεις").Summary.Add(New GridColumnSummaryItem(DevExpress.Data.SummaryItemType.Sum, "Πωλήσεις", "{0:0,#.00} € "))
                    .Columns("Κέρδος").Summary.Add(New GridColumnSummaryItem(DevExpress.Data.SummaryItemType.Sum, "Κέρδος", "{0:0,#.00} € "))
                    REM *Προσθήκη Group Summary στο Grid* \
                    .GroupSummary.Clear()
                    ' Summaries passed a column show under that column in the group footer.
                    .GroupSummary.Add(New DevExpress.XtraGrid.GridGroupSummaryItem(DevExpress.Data.SummaryItemType.Count, "Κωδ.", .Columns("Κωδ."), "# {0} # "))
                    .GroupSummary.Add(New DevExpress.XtraGrid.GridGroupSummaryItem(DevExpress.Data.SummaryItemType.Sum, "Πρόβλεψη Τιμής Ανανέωσης", .Columns("Πρόβλεψη Τιμής Ανανέωσης"), "{0:0,#.00} € "))
                    .GroupSummary.Add(New DevExpress.XtraGrid.GridGroupSummaryItem(DevExpress.Data.SummaryItemType.Sum, "Σύνολο Ανανεώσεων", .Columns("Σύνολο Ανανεώσεων"), "# {0} # "))
                    .GroupSummary.Add(New DevExpress.XtraGrid.GridGroupSummaryItem(DevExpress.Data.SummaryItemType.Sum, "Αγορές", .Columns("Αγορές"), "{0:0,#.00} € "))
                    .GroupSummary.Add(New DevExpress.XtraGrid.GridGroupSummaryItem(DevExpress.Data.SummaryItemType.Sum, "Πωλήσεις", .Columns("Πωλήσεις"), "{0:0,#.00} € "))
                    .GroupSummary.Add(New DevExpress.XtraGrid.GridGroupSummaryItem(DevExpress.Data.SummaryItemType.Sum, "Κέρδος", .Columns("Κέρδος"), "{0:0,#.00} € "))
                    REM *Προσθήκη Group Footer Group Summary στο Grid* \
                    Dim Summary_Count As DevExpress.XtraGrid.GridGroupSummaryItem = New DevExpress.XtraGrid.GridGroupSummaryItem()
                    With Summary_Count
                        .FieldName = "Κωδ."
                        .DisplayFormat = " [Σύνολο Συνδρομών = {0} ] "
                        .SummaryType = DevExpress.Data.SummaryItemType.Count
                    End With
                    ' The forecast price total follows the same pattern. For rows of 100 and 50.5,
                    ' it shows " [Πρόβλεψη Τιμής Ανανέωσης = 150.50 € ] " with invariant
                    ' separators.
                    Dim Summary_Timh_Anaglkeshs As DevExpress.XtraGrid.GridGroupSummaryItem = New DevExpress.XtraGrid.GridGroupSummaryItem()
                    With Summary_Timh_Anaglkeshs
                        .FieldName = "Πρόβλεψη Τιμής Ανανέωσης"
                        .DisplayFormat = " [Πρόβλεψη Τιμής Ανανέωσης = {0:0,#.00} € ] "
                        .SummaryType = DevExpress.Data.SummaryItemType.Sum
                    End With
                    ' The two row-text items are added after the six footer items, so they sit at
                    ' the end of GroupSummary when the removal loop below runs.
                    .GroupSummary.AddRange(New GridSummaryItem() {Summary_Count, Summary_Timh_Anaglkeshs})
                End If
                ' This check runs after both the restore and the defaults, so a saved layout
                ' cannot bring the financial band back for users without this permission. It
                ' removes the whole financial band and the forecast renewal price column. The
                ' purchase and sale price columns stay in the subscription band.
                If Check_User_Access(MainForm.Username, "Συνδρομητικές Υπηρεσίες", "Προβολή Extra Οικονομικών Στοιχείων") = False Then
                    .Bands.Remove(BandConditions)
                    ' Removing the column also takes away the footer sum attached to it. Group
                    ' summaries refer to the field by name, so they are removed separately below.
                    .Columns.Remove(Band_Info_4_Provlepsh_Timhs_Anaglkeshs)
                    ' The loop runs backward so RemoveAt does not shift items that are still to be
                    ' checked. With the default summaries, the forecast price items sit at 1 and
                    ' 7, and 7 is removed before 1.
                    For k As Integer = .GroupSummary.Count - 1 To 0 Step -1
                        If .GroupSummary(k).FieldName = "Πρόβλεψη Τιμής Ανανέωσης" Then .GroupSummary.RemoveAt(k)
                    Next
                End If
            End With
        Catch ex As Exception
            ' Any failure above is reported and the method returns, leaving the grid as far as it
            ' had been built.
            XtraMessageBox.Show("Μη Αναμενόμενο Σφάλμα (Fr_Arxikopoihsh_View_Main)." & vbNewLine &
                                "Σφάλμα: " & ex.Message & " " & If(ex.InnerException Is Nothing, "", ex.InnerException.ToString),
                                "Μήνυμα Σφάλματος",
                                MessageBoxButtons.OK,
                                MessageBoxIcon.Error)
            Exit Sub
        End Try
    End Sub
End Class
