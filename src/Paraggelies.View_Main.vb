Imports DevExpress.Data
Imports DevExpress.Data.Filtering
Imports DevExpress.Utils
Imports DevExpress.XtraEditors
Imports DevExpress.XtraGrid
Imports DevExpress.XtraGrid.Views.BandedGrid
Imports DevExpress.XtraGrid.Views.Base
Imports DevExpress.XtraGrid.Views.Grid
Imports System.IO

Partial Public Class Paraggelies
    Inherits DevExpress.XtraEditors.XtraForm

#Region "Custom Functions"

#Region "Form Initialization"

    ''' <summary>
    ''' Builds the main banded view: four bands of order, shipping, financial and record columns. It
    ''' then restores the user's saved layout, or applies the default look, widths and summaries
    ''' when none is stored.
    ''' </summary>
    Private Sub Fr_Arxikopoihsh_View_Main()
        Try
            ' Unbinding the data and clearing the views lets the view be rebuilt from nothing each
            ' time this runs. Without it, old columns and bands would remain beside the new ones.
            Grid_List.DataSource = Nothing
            ' GV_List is taken out of the grid here and added back only after all its options are
            ' set. DataSource stays Nothing when this method returns, so the caller has to bind
            ' the data again afterwards.
            Grid_List.ViewCollection.Clear()
            With GV_List
                ' Clearing Columns and Bands removes the objects from any earlier run. The name
                ' set here is passed with Me.Name to Load_Grid_Layout below, so changing it
                ' changes which saved layout is asked for.
                .Name = "View_Main" : .Columns.Clear() : .Bands.Clear()
                ' These flags decide what a saved layout carries. With all of them on, a restore
                ' brings back appearance, sorting, grouping, summaries and format rules, not only
                ' column positions and widths.
                .OptionsLayout.StoreAllOptions = True
                .OptionsLayout.Columns.StoreAppearance = True
                .OptionsLayout.StoreVisualOptions = True
                .OptionsLayout.StoreAppearance = True
                .OptionsLayout.StoreDataSettings = True
                .OptionsLayout.StoreFormatRules = True
                ' Focused-row text turns blue. PrintDetails makes printing include detail rows as
                ' well as the main rows.
                .Appearance.FocusedRow.ForeColor = Color.Blue : .OptionsPrint.PrintDetails = True
                .OptionsCustomization.AllowColumnMoving = True
                .OptionsCustomization.AllowSort = True
                ' Column filtering is off, and the find panel is turned off below, so the user
                ' cannot narrow the rows from within the grid.
                .OptionsCustomization.AllowFilter = False
                ' Grouping stays allowed while filtering is off. Users can still group by dragging
                ' headers to the group panel turned on below.
                .OptionsCustomization.AllowGroup = True
                .OptionsView.ShowButtonMode = ShowButtonModeEnum.ShowAlways
                ' With auto width off, the widths set in the default branch are kept exactly. A
                ' horizontal scroll bar appears when their total is wider than the grid.
                .OptionsView.ColumnAutoWidth = False
                ' Row and header heights grow to fit their text, so long values such as the
                ' remarks columns wrap instead of being cut off.
                .OptionsView.RowAutoHeight = True
                .OptionsView.ColumnHeaderAutoHeight = DefaultBoolean.True
                .OptionsView.ShowFooter = True
                .OptionsView.ShowGroupPanel = True
                ' Group footers, where the column-bound group summaries appear, are drawn only for
                ' expanded groups. A collapsed group shows only its group row text.
                .OptionsView.GroupFooterShowMode = GroupFooterShowMode.VisibleIfExpanded
                .OptionsView.AllowCellMerge = False
                .OptionsView.EnableAppearanceEvenRow = True
                ' These menu switches hide the items for adding or changing summaries and
                ' conditional formatting. The summaries defined below, or those from a saved
                ' layout, are the only ones the user gets.
                .OptionsMenu.ShowGroupSummaryEditorItem = False
                .OptionsMenu.ShowAddNewSummaryItem = DevExpress.Utils.DefaultBoolean.False
                .OptionsMenu.ShowSummaryItemMode = DefaultBoolean.False
                .OptionsMenu.EnableFooterMenu = False
                .OptionsMenu.ShowConditionalFormattingItem = False
                .OptionsFind.ShowFindButton = False
                .OptionsFind.AllowFindPanel = False
                .OptionsFind.ShowCloseButton = False
                .OptionsFind.Behavior = FindPanelBehavior.Search
                .OptionsFind.ParserKind = FindPanelParserKind.And
                .OptionsBehavior.EditorShowMode = EditorShowMode.MouseDownFocused
                ' Editable off and ReadOnly on make the view display-only. Cells cannot be changed
                ' through the grid.
                .OptionsBehavior.Editable = False
                .OptionsBehavior.ReadOnly = True
                ' CellSelect lets the user select blocks of cells across rows and columns. Since
                ' headers are not copied, the clipboard receives only the cell values.
                .OptionsSelection.MultiSelect = True
                .OptionsSelection.MultiSelectMode = GridMultiSelectMode.CellSelect
                .OptionsClipboard.CopyColumnHeaders = DefaultBoolean.False
                .OptionsClipboard.PasteMode = DevExpress.Export.PasteMode.Update

                ' Each FieldName must match a column name in the bound data exactly. The same
                ' strings are the keys for the .Columns("...") lookups below, so renaming a field
                ' means changing both places.
                Dim Col00 As New BandedGridColumn With {.FieldName = "Κωδ.", .Visible = True}
                ' Each column is created through an object initializer with its own Visible flag.
                ' The Visible = False columns still belong to the view and to any saved layout, so
                ' a user or a restored layout can show them again.
                Dim Col01 As New BandedGridColumn With {.FieldName = "Ημερομηνία", .Visible = True}
                Dim Col02 As New BandedGridColumn With {.FieldName = "Κωδ. Κατάστασης", .Visible = False}
                Dim Col03 As New BandedGridColumn With {.FieldName = "Κατάσταση", .Visible = True}
                Dim Col04 As New BandedGridColumn With {.FieldName = "Κωδ. Χρώματος Κατάστασης", .Visible = False}
                Dim Col05 As New BandedGridColumn With {.FieldName = "Πωλητής", .Visible = True}
                Dim Col06 As New BandedGridColumn With {.FieldName = "Κωδ. Πελάτη", .Visible = False}
                Dim Col07 As New BandedGridColumn With {.FieldName = "Πελάτης", .Visible = True}
                Dim Col08 As New BandedGridColumn With {.FieldName = "Κωδ. Υποκαταστήματος", .Visible = False}
                Dim Col09 As New BandedGridColumn With {.FieldName = "Υποκατάστημα", .Visible = True}
                Dim Col10 As New BandedGridColumn With {.FieldName = "Κωδ. Παραστατικού", .Visible = False}
                Dim Col11 As New BandedGridColumn With {.FieldName = "Παραστατικό", .Visible = True}
                Dim Col12 As New BandedGridColumn With {.FieldName = "Αιτιολογία", .Visible = False}
                Dim Col13 As New BandedGridColumn With {.FieldName = "Παρατηρήσεις", .Visible = True}
                Dim Col14 As New BandedGridColumn With {.FieldName = "Σημειώσεις", .Visible = True}
                ' HH gives a 24-hour clock, so a time of 2:05:09 PM shows as 14:05:09. In .NET
                ' custom formats the "/" is replaced by the current culture's date separator.
                Col01.DisplayFormat.FormatType = FormatType.DateTime : Col01.DisplayFormat.FormatString = "dd/MM/yyyy HH:mm:ss"
                Dim Col15 As New BandedGridColumn With {.FieldName = "Κατάστημα Κίνησης", .Visible = False}
                Dim Col16 As New BandedGridColumn With {.FieldName = "Αποθήκη Κίνησης", .Visible = True}
                Dim Col17 As New BandedGridColumn With {.FieldName = "Σκοπός Διακίνησης", .Visible = True}
                Dim Col18 As New BandedGridColumn With {.FieldName = "Τόπος Προέλευσης (Από)", .Visible = True}
                Dim Col19 As New BandedGridColumn With {.FieldName = "Τόπος Προορισμού (Προς)", .Visible = True}
                Dim Col20 As New BandedGridColumn With {.FieldName = "Αριθμός Κυκλοφορίας", .Visible = False}
                Dim Col21 As New BandedGridColumn With {.FieldName = "Κωδ. Καθεστώτος Φ.Π.Α", .Visible = False}
                Dim Col22 As New BandedGridColumn With {.FieldName = "Καθεστώς Φ.Π.Α", .Visible = False}
                ' Instead of true/false text, this column's cells are drawn and handled by the
                ' Grid_Image_Checkbox editor.
                Dim Col23 As New BandedGridColumn With {.FieldName = "Τιμές με Φ.Π.Α", .Visible = False, .ColumnEdit = Grid_Image_Checkbox}
                Dim Col24 As New BandedGridColumn With {.FieldName = "Τρόπος Είσπραξης", .Visible = False}
                Dim Col25 As New BandedGridColumn With {.FieldName = "Αρχική Αξία", .Visible = True}
                Dim Col26 As New BandedGridColumn With {.FieldName = "Έκπτωση (%)", .Visible = True}
                Dim Col27 As New BandedGridColumn With {.FieldName = "Έκπτωση (€)", .Visible = False}
                Dim Col28 As New BandedGridColumn With {.FieldName = "Φ.Π.Α", .Visible = True}
                Dim Col29 As New BandedGridColumn With {.FieldName = "Επιβαρύνσεις", .Visible = False}
                Dim Col30 As New BandedGridColumn With {.FieldName = "Σύνολο (Μετά Έκπτωσης & Φόρων)", .Visible = True}
                ' Two fixed decimals with digit grouping: 1234.5 shows as 1,234.50, or 1.234,50
                ' under a Greek culture.
                Col25.DisplayFormat.FormatType = FormatType.Numeric : Col25.DisplayFormat.FormatString = "#,0.00"
                ' "p2" multiplies the value by 100, so the data must hold a fraction. For example,
                ' 0.125 shows as 12.50 %, with the separator taken from the current culture.
                Col26.DisplayFormat.FormatType = FormatType.Numeric : Col26.DisplayFormat.FormatString = "p2"
                ' The discount amount, VAT, charges and total use the same two-decimal grouped
                ' format as the initial value.
                Col27.DisplayFormat.FormatType = FormatType.Numeric : Col27.DisplayFormat.FormatString = "#,0.00"
                Col28.DisplayFormat.FormatType = FormatType.Numeric : Col28.DisplayFormat.FormatString = "#,0.00"
                Col29.DisplayFormat.FormatType = FormatType.Numeric : Col29.DisplayFormat.FormatString = "#,0.00"
                Col30.DisplayFormat.FormatType = FormatType.Numeric : Col30.DisplayFormat.FormatString = "#,0.00"
                Dim Col31 As New BandedGridColumn With {.FieldName = "Ημ. Καταχώρησης", .Visible = True}
                Dim Col32 As New BandedGridColumn With {.FieldName = "Χρήστης Καταχώρησης", .Visible = True}
                Dim Col33 As New BandedGridColumn With {.FieldName = "Ημ. Τελευταίας Τροποποίησης", .Visible = True}
                Dim Col34 As New BandedGridColumn With {.FieldName = "Χρήστης Τελευταίας Τροποποίησης", .Visible = True}
                ' The entry and last-change timestamps use the same 24-hour format as the order
                ' date column.
                Col31.DisplayFormat.FormatType = FormatType.DateTime : Col31.DisplayFormat.FormatString = "dd/MM/yyyy HH:mm:ss"
                Col33.DisplayFormat.FormatType = FormatType.DateTime : Col33.DisplayFormat.FormatString = "dd/MM/yyyy HH:mm:ss"
                ' Each band's Name equals its caption. A restored layout matches bands by Name, so
                ' renaming a band can stop its saved settings from being applied.
                Dim Band0 As New GridBand With {.Caption = "Στοιχεία Παραγγελίας", .Name = "Στοιχεία Παραγγελίας", .VisibleIndex = 0}
                Dim Band1 As New GridBand With {.Caption = "Στοιχεία Διακίνησης", .Name = "Στοιχεία Διακίνησης", .VisibleIndex = 1}
                Dim Band2 As New GridBand With {.Caption = "Οικονομικά Στοιχεία", .Name = "Οικονομικά Στοιχεία", .VisibleIndex = 2}
                ' The record-details band starts hidden; a saved layout can show it.
                Dim Band3 As New GridBand With {.Caption = "Στοιχεία Εγγραφής", .Name = "Στοιχεία Εγγραφής", .VisibleIndex = 3, .Visible = False}
                ' The four header images come from the project resources, one per band.
                Band0.ImageOptions.Image = My.Resources.packageproduct_16x16 : Band1.ImageOptions.Image = My.Resources.Arrows_right_left : Band2.ImageOptions.Image = My.Resources.currency_16x16 : Band3.ImageOptions.Image = My.Resources.Record_Info_16x16

                ' The view goes back into the grid's collection before its bands and columns are
                ' attached. A saved layout is then restored onto a view that is part of the grid
                ' again.
                Grid_List.ViewCollection.Add(GV_List)
                ' The band a column is added to decides the header it sits under. The band order
                ' follows VisibleIndex 0 to 3.
                .Bands.AddRange(New GridBand() {Band0, Band1, Band2, Band3})
                ' The order of the Add calls sets the left-to-right order inside each band. Band0
                ' gets Col00 to Col14, hidden code columns included.
                Band0.Columns.Add(Col00)
                Band0.Columns.Add(Col01)
                Band0.Columns.Add(Col02)
                Band0.Columns.Add(Col03)
                Band0.Columns.Add(Col04)
                Band0.Columns.Add(Col05)
                Band0.Columns.Add(Col06)
                Band0.Columns.Add(Col07)
                Band0.Columns.Add(Col08)
                Band0.Columns.Add(Col09)
                Band0.Columns.Add(Col10)
                Band0.Columns.Add(Col11)
                Band0.Columns.Add(Col12)
                Band0.Columns.Add(Col13)
                Band0.Columns.Add(Col14)
                ' Col15 to Col20 go under the shipping band.
                Band1.Columns.Add(Col15)
                Band1.Columns.Add(Col16)
                Band1.Columns.Add(Col17)
                Band1.Columns.Add(Col18)
                Band1.Columns.Add(Col19)
                Band1.Columns.Add(Col20)
                ' Col21 to Col30 go under the financial band. They include the amounts that the
                ' footer and group summaries total.
                Band2.Columns.Add(Col21)
                Band2.Columns.Add(Col22)
                Band2.Columns.Add(Col23)
                Band2.Columns.Add(Col24)
                Band2.Columns.Add(Col25)
                Band2.Columns.Add(Col26)
                Band2.Columns.Add(Col27)
                Band2.Columns.Add(Col28)
                Band2.Columns.Add(Col29)
                Band2.Columns.Add(Col30)
                ' Col31 to Col34 are marked visible, but they sit in Band3, which starts hidden.
                ' By default none of them shows until the band is shown.
                Band3.Columns.Add(Col31)
                Band3.Columns.Add(Col32)
                Band3.Columns.Add(Col33)
                Band3.Columns.Add(Col34)

                ' A saved layout replaces everything set in the Else branch, including colours,
                ' widths, alignment and all summaries. Those defaults apply only to a user with no
                ' saved layout, so a change to them does not reach users who already have one.
                Dim memoryStream As Stream
                ' A Nothing result means there is no stored layout and selects the default branch.
                ' Any returned array is handed to RestoreLayoutFromStream as it is.
                Dim SavedBytes As Byte() = Load_Grid_Layout(Me.Name, GV_List.Name)
                If SavedBytes IsNot Nothing Then
                    memoryStream = New MemoryStream(SavedBytes)
                    ' The restore runs only after every band and column exists, because the saved
                    ' settings are applied onto the objects already in the view. An error while
                    ' reading the stream ends in the Catch message below.
                    GV_List.RestoreLayoutFromStream(memoryStream)
                Else
                    ' Each band header gets its own colour. The loop below then spreads these
                    ' colours to the column headers.
                    Band0.AppearanceHeader.BackColor = Color.Aquamarine
                    Band1.AppearanceHeader.BackColor = Color.SkyBlue
                    Band2.AppearanceHeader.BackColor = Color.Yellow
                    Band3.AppearanceHeader.BackColor = Color.LightBlue
                    ' The loop visits all four bands, including the hidden Band3, so its headers
                    ' are styled too in case it is shown later.
                    For i As Integer = 0 To .Bands.Count - 1
                        .Bands(i).AppearanceHeader.TextOptions.HAlignment = HorzAlignment.Center
                        ' FontStyleDelta adds bold on top of the inherited header font rather than
                        ' replacing the font.
                        .Bands(i).AppearanceHeader.FontStyleDelta = FontStyle.Bold
                        ' The inner loop also covers hidden columns. A column shown later already
                        ' has its band's colour and centred header.
                        For j As Integer = 0 To .Bands(i).Columns.Count - 1
                            ' Copies each band's header colour onto its columns' headers. It must
                            ' run after the band colours above are set, or the columns take the
                            ' default colour.
                            .Bands(i).Columns(j).AppearanceHeader.BackColor = .Bands(i).AppearanceHeader.BackColor
                            ' Only header text is centred here. Cell alignment is set per column
                            ' further down.
                            .Bands(i).Columns(j).AppearanceHeader.TextOptions.HAlignment = HorzAlignment.Center
                        Next
                    Next
                    ' A name that matches no column stops the rest of this setup and ends in the
                    ' error message. Widths are the base value times MainForm.X_Ratio; for
                    ' example, 70 at a ratio of 1.5 gives 105.
                    .Columns("Κωδ.").Width = 70 * MainForm.X_Ratio
                    ' Code columns get narrow widths of 70 to 80, and name and document columns
                    ' get wider ones of up to 220. All are scaled by the same ratio.
                    .Columns("Ημερομηνία").Width = 120 * MainForm.X_Ratio
                    .Columns("Κωδ. Κατάστασης").Width = 80 * MainForm.X_Ratio
                    .Columns("Κατάσταση").Width = 150 * MainForm.X_Ratio
                    .Columns("Κωδ. Χρώματος Κατάστασης").Width = 80 * MainForm.X_Ratio
                    .Columns("Πωλητής").Width = 150 * MainForm.X_Ratio
                    .Columns("Κωδ. Πελάτη").Width = 80 * MainForm.X_Ratio
                    .Columns("Πελάτης").Width = 220 * MainForm.X_Ratio
                    .Columns("Κωδ. Υποκαταστήματος").Width = 80 * MainForm.X_Ratio
                    .Columns("Υποκατάστημα").Width = 200 * MainForm.X_Ratio
                    .Columns("Κωδ. Παραστατικού").Width = 80 * MainForm.X_Ratio
                    .Columns("Παραστατικό").Width = 200 * MainForm.X_Ratio
                    .Columns("Αιτιολογία").Width = 190 * MainForm.X_Ratio
                    .Columns("Παρατηρήσεις").Width = 160 * MainForm.X_Ratio
                    .Columns("Σημειώσεις").Width = 160 * MainForm.X_Ratio
                    .Columns("Κατάστημα Κίνησης").Width = 130 * MainForm.X_Ratio
                    .Columns("Αποθήκη Κίνησης").Width = 160 * MainForm.X_Ratio
                    .Columns("Σκοπός Διακίνησης").Width = 110 * MainForm.X_Ratio
                    .Columns("Τόπος Προέλευσης (Από)").Width = 110 * MainForm.X_Ratio
                    .Columns("Τόπος Προορισμού (Προς)").Width = 110 * MainForm.X_Ratio
                    .Columns("Αριθμός Κυκλοφορίας").Width = 80 * MainForm.X_Ratio
                    .Columns("Κωδ. Καθεστώτος Φ.Π.Α").Width = 80 * MainForm.X_Ratio
                    .Columns("Καθεστώς Φ.Π.Α").Width = 170 * MainForm.X_Ratio
                    ' This check-box column gets the narrowest base width of 60, which is 90 at a
                    ' ratio of 1.5.
                    .Columns("Τιμές με Φ.Π.Α").Width = 60 * MainForm.X_Ratio
                    .Columns("Τρόπος Είσπραξης").Width = 90 * MainForm.X_Ratio
                    .Columns("Αρχική Αξία").Width = 120 * MainForm.X_Ratio
                    .Columns("Έκπτωση (%)").Width = 90 * MainForm.X_Ratio
                    .Columns("Έκπτωση (€)").Width = 90 * MainForm.X_Ratio
                    .Columns("Φ.Π.Α").Width = 120 * MainForm.X_Ratio
                    .Columns("Επιβαρύνσεις").Width = 120 * MainForm.X_Ratio
                    .Columns("Σύνολο (Μετά Έκπτωσης & Φόρων)").Width = 120 * MainForm.X_Ratio
                    ' Cells are centred only for the date, code, store, warehouse and shipping
                    ' columns. Names, remarks and amounts keep their default alignment.
                    .Columns("Ημερομηνία").AppearanceCell.TextOptions.HAlignment = HorzAlignment.Center
                    .Columns("Κωδ. Κατάστασης").AppearanceCell.TextOptions.HAlignment = HorzAlignment.Center
                    .Columns("Κωδ. Πελάτη").AppearanceCell.TextOptions.HAlignment = HorzAlignment.Center
                    .Columns("Κωδ. Υποκαταστήματος").AppearanceCell.TextOptions.HAlignment = HorzAlignment.Center
                    .Columns("Κωδ. Παραστατικού").AppearanceCell.TextOptions.HAlignment = HorzAlignment.Center
                    .Columns("Κατάστημα Κίνησης").AppearanceCell.TextOptions.HAlignment = HorzAlignment.Center
                    .Columns("Αποθήκη Κίνησης").AppearanceCell.TextOptions.HAlignment = HorzAlignment.Center
                    .Columns("Σκοπός Διακίνησης").AppearanceCell.TextOptions.HAlignment = HorzAlignment.Center
                    .Columns("Τόπος Προέλευσης (Από)").AppearanceCell.TextOptions.HAlignment = HorzAlignment.Center
                    .Columns("Τόπος Προορισμού (Προς)").AppearanceCell.TextOptions.HAlignment = HorzAlignment.Center
                    .Columns("Αριθμός Κυκλοφορίας").AppearanceCell.TextOptions.HAlignment = HorzAlignment.Center
                    .Columns("Κωδ. Καθεστώτος Φ.Π.Α").AppearanceCell.TextOptions.HAlignment = HorzAlignment.Center

                    ' The four record columns all share a base width of 110, which is 165 at a
                    ' ratio of 1.5.
                    .Columns("Ημ. Καταχώρησης").Width = 110 * MainForm.X_Ratio
                    .Columns("Χρήστης Καταχώρησης").Width = 110 * MainForm.X_Ratio
                    .Columns("Ημ. Τελευταίας Τροποποίησης").Width = 110 * MainForm.X_Ratio
                    .Columns("Χρήστης Τελευταίας Τροποποίησης").Width = 110 * MainForm.X_Ratio

                    ' Only the two timestamp columns of the record band have centred cells. The
                    ' user-name columns keep the default alignment.
                    .Columns("Ημ. Καταχώρησης").AppearanceCell.TextOptions.HAlignment = HorzAlignment.Center
                    .Columns("Ημ. Τελευταίας Τροποποίησης").AppearanceCell.TextOptions.HAlignment = HorzAlignment.Center

                    ' The footer counts rows through the "Κωδ." column and shows, for example, "#
                    ' 42 # ".
                    .Columns("Κωδ.").Summary.Add(New GridColumnSummaryItem(SummaryItemType.Count, "Κωδ.", "# {0} # "))
                    ' "0,#.00" groups thousands and keeps two decimals, so a total of 15320.4
                    ' shows as "15,320.40 € " under an English culture.
                    .Columns("Αρχική Αξία").Summary.Add(New GridColumnSummaryItem(SummaryItemType.Sum, "Αρχική Αξία", "{0:0,#.00} € "))
                    ' VAT, charges and the final total get footer sums in the same format. The
                    ' leading 0 makes an empty or zero total show as "0.00 €". Neither discount
                    ' column gets a sum.
                    .Columns("Φ.Π.Α").Summary.Add(New GridColumnSummaryItem(SummaryItemType.Sum, "Φ.Π.Α", "{0:0,#.00} € "))
                    .Columns("Επιβαρύνσεις").Summary.Add(New GridColumnSummaryItem(SummaryItemType.Sum, "Επιβαρύνσεις", "{0:0,#.00} € "))
                    .Columns("Σύνολο (Μετά Έκπτωσης & Φόρων)").Summary.Add(New GridColumnSummaryItem(SummaryItemType.Sum, "Σύνολο (Μετά Έκπτωσης & Φόρων)", "{0:0,#.00} € "))
                    ' Clearing first matters because GroupSummary belongs to the view and is not
                    ' emptied by Columns.Clear at the top. Without it, each run of this method
                    ' would add another copy of every group item.
                    .GroupSummary.Clear()
                    ' Each of these items is tied to a column, so its value appears in the group
                    ' footer under that column. Per the footer mode set earlier, it shows only
                    ' when the group is expanded.
                    .GroupSummary.Add(New GridGroupSummaryItem(SummaryItemType.Count, "Κωδ.", .Columns("Κωδ."), "# {0} # "))
                    .GroupSummary.Add(New GridGroupSummaryItem(SummaryItemType.Sum, "Αρχική Αξία", .Columns("Αρχική Αξία"), "{0:0,#.00} € "))
                    .GroupSummary.Add(New GridGroupSummaryItem(SummaryItemType.Sum, "Φ.Π.Α", .Columns("Φ.Π.Α"), "{0:0,#.00} € "))
                    .GroupSummary.Add(New GridGroupSummaryItem(SummaryItemType.Sum, "Επιβαρύνσεις", .Columns("Επιβαρύνσεις"), "{0:0,#.00} € "))
                    ' The charges column is totalled here and in the footer, but it has no item in
                    ' the group row text added below.
                    .GroupSummary.Add(New GridGroupSummaryItem(SummaryItemType.Sum, "Σύνολο (Μετά Έκπτωσης & Φόρων)", .Columns("Σύνολο (Μετά Έκπτωσης & Φόρων)"), "{0:0,#.00} € "))
                    ' These items name no footer column, so they appear in the group row text. A
                    ' group of 12 orders shows " [Εγγραφές = 12 ] ".
                    Dim GridGroupSummaryItem0 As New GridGroupSummaryItem With {.FieldName = "Κωδ.", .DisplayFormat = " [Εγγραφές = {0:0,#} ] ", .SummaryType = SummaryItemType.Count}
                    ' The bracketed text and the leading and trailing spaces keep the items apart
                    ' when they are joined in the group row. A sum of 1250 shows as " [Αρχική Αξία
                    ' = 1,250.00 € ] " under an English culture.
                    Dim GridGroupSummaryItem1 As New GridGroupSummaryItem With {.FieldName = "Αρχική Αξία", .DisplayFormat = " [Αρχική Αξία = {0:0,#.00} € ] ", .SummaryType = SummaryItemType.Sum}
                    Dim GridGroupSummaryItem2 As New GridGroupSummaryItem With {.FieldName = "Φ.Π.Α", .DisplayFormat = " [Φ.Π.Α = {0:0,#.00} € ] ", .SummaryType = SummaryItemType.Sum}
                    Dim GridGroupSummaryItem3 As New GridGroupSummaryItem With {.FieldName = "Σύνολο (Μετά Έκπτωσης & Φόρων)", .DisplayFormat = " [Σύνολο (Μετά Έκπτωσης & Φόρων) = {0:0,#.00} € ] ", .SummaryType = SummaryItemType.Sum}
                    ' The items show in the group row in the order of this array: count, initial
                    ' value, VAT, then total. They follow the column name and value of the group.
                    .GroupSummary.AddRange(New GridSummaryItem() {GridGroupSummaryItem0, GridGroupSummaryItem1, GridGroupSummaryItem2, GridGroupSummaryItem3})
                End If
            End With
        Catch Ex As Exception
            ' The error names this method and adds the inner exception text. Nothing is rethrown,
            ' so the form stays open with whatever part of the view was built before the failure.
            XtraMessageBox.Show("Μη Αναμενόμενο Σφάλμα (Fr_Arxikopoihsh_View_Main)." & vbCrLf & "Σφάλμα: " & Ex.Message & " " & If(Ex.InnerException IsNot Nothing, Ex.InnerException.ToString, ""), "Μήνυμα Σφάλματος", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

#End Region

#End Region

End Class
