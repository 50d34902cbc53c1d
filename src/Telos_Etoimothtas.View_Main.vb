' Rebuilds the banded grid view GV_List of Telos_Etoimothtas from scratch. It clears the grid,
' sets read-only display options, creates the item columns with their display formats and places
' them in three bands. It then asks Mod_SQL_Functions.Load_Grid_Layout for saved layout bytes,
' passing the form's Name and the view's Name. If bytes come back they are restored over the fresh
' view; otherwise default header colors, widths scaled by MainForm.X_Ratio, footer summaries and
' group summaries are applied. The method sets DataSource to Nothing at its start, so data must be
' bound to Grid_List after it runs.
Imports DevExpress.Utils
Imports DevExpress.XtraBars
Imports DevExpress.XtraEditors
Imports DevExpress.XtraEditors.Repository
Imports DevExpress.XtraGrid
Imports DevExpress.XtraGrid.Columns
Imports DevExpress.XtraGrid.Views.BandedGrid
Imports DevExpress.XtraGrid.Views.Base
Imports DevExpress.XtraGrid.Views.Grid
Imports MySql.Data.MySqlClient
Imports System.IO

Partial Public Class Telos_Etoimothtas
    Inherits DevExpress.XtraEditors.XtraForm

    ''' <summary>
    ''' Can run more than once: each pass clears the view collection, columns, bands and group
    ''' summaries before rebuilding, so these do not pile up across calls.
    ''' </summary>
    Private Sub Fr_Arxikopoihsh_View_Main()
        Try
            ' Unbinding first means columns and bands can be torn down without the grid holding on
            ' to the old data while the view is rebuilt.
            Grid_List.DataSource = Nothing
            ' GV_List is removed here and added back once its bands exist, so the view is
            ' re-registered with the grid on every rebuild.
            Grid_List.ViewCollection.Clear()
            With GV_List
                ' This Name is passed to Load_Grid_Layout further down, so changing the string
                ' changes which saved layout is requested.
                .Name = "View_Main"
                .Columns.Clear()
                .Bands.Clear()
                ' These Store flags make a saved layout carry appearance, visual options, data
                ' settings and format rules, so a restored layout can bring back colors, widths
                ' and similar settings, not only column order.
                .OptionsLayout.StoreAllOptions = True
                .OptionsLayout.Columns.StoreAppearance = True
                .OptionsLayout.StoreVisualOptions = True
                .OptionsLayout.StoreAppearance = True
                .OptionsLayout.StoreDataSettings = True
                .OptionsLayout.StoreFormatRules = True
                ' Focused-row text is drawn in blue so the current row stands out even though
                ' cells cannot be edited.
                .Appearance.FocusedRow.ForeColor = Color.Blue
                .OptionsPrint.PrintDetails = True
                .OptionsCustomization.AllowSort = True
                ' Filtering is switched off here and the find panel is disabled below, so sorting
                ' and grouping are the only ways the user can reorganise rows.
                .OptionsCustomization.AllowFilter = False
                .OptionsCustomization.AllowGroup = True
                .OptionsView.ShowButtonMode = ShowButtonModeEnum.ShowAlways
                ' With auto width off, the widths set in the default branch are kept as given and
                ' the grid scrolls horizontally instead of squeezing columns to fit.
                .OptionsView.ColumnAutoWidth = False
                .OptionsView.RowAutoHeight = True
                .OptionsView.ColumnHeaderAutoHeight = DefaultBoolean.[True]
                ' The footer and the group footers must be visible for the summaries added in the
                ' default branch to show; group footers appear only while their group is expanded.
                .OptionsView.ShowFooter = True
                .OptionsView.ShowGroupPanel = True
                .OptionsView.GroupFooterShowMode = GroupFooterShowMode.VisibleIfExpanded
                .OptionsView.AllowCellMerge = False
                .OptionsView.EnableAppearanceEvenRow = True

                ' These menu switches hide summary editing, so users cannot add or change the
                ' footer and group summaries defined below.
                .OptionsMenu.ShowGroupSummaryEditorItem = False
                .OptionsMenu.ShowAddNewSummaryItem = DefaultBoolean.[False]
                .OptionsMenu.ShowSummaryItemMode = DefaultBoolean.[False]
                .OptionsMenu.EnableFooterMenu = False
                ' Behavior and ParserKind only matter if the find panel is enabled; with
                ' AllowFindPanel False it does not appear.
                .OptionsFind.ShowFindButton = False
                .OptionsFind.AllowFindPanel = False
                .OptionsFind.ShowCloseButton = False
                .OptionsFind.Behavior = FindPanelBehavior.Search
                .OptionsFind.ParserKind = DevExpress.Data.Filtering.FindPanelParserKind.And

                .OptionsBehavior.EditorShowMode = EditorShowMode.MouseDownFocused
                ' Editable False together with ReadOnly makes the grid display-only; the checkbox
                ' editors on the flag columns only render values.
                .OptionsBehavior.Editable = False
                .OptionsBehavior.ReadOnly = True

                .OptionsSelection.MultiSelect = True
                ' Cell selection with multi-select lets the user mark a block of cells, and the
                ' clipboard setting below copies only their values, without header names.
                .OptionsSelection.MultiSelectMode = GridMultiSelectMode.CellSelect
                .OptionsClipboard.CopyColumnHeaders = DefaultBoolean.[False]


                ' Every FieldName must match a column name in the data bound later, and the width
                ' and summary lookups below use these same strings, so renaming one means renaming
                ' it everywhere. Columns with Visible False still exist and can be shown through
                ' the grid's customization.
                Dim Grid_ΜΚ As New DevExpress.XtraGrid.Views.BandedGrid.BandedGridColumn With {.FieldName = "ΜΚ", .Visible = False}
                Dim Grid_Κωδικός As New DevExpress.XtraGrid.Views.BandedGrid.BandedGridColumn With {.FieldName = "Κωδικός", .Visible = True}
                Dim Grid_Περιγραφή As New DevExpress.XtraGrid.Views.BandedGrid.BandedGridColumn With {.FieldName = "Περιγραφή", .Visible = True}
                Dim Grid_Δευτέρη_Περιγραφή As New DevExpress.XtraGrid.Views.BandedGrid.BandedGridColumn With {.FieldName = "Δεύτερη Περιγραφή", .Visible = False}
                Dim Grid_Barcode As New DevExpress.XtraGrid.Views.BandedGrid.BandedGridColumn With {.FieldName = "Barcode", .Visible = True}
                Dim Grid_Αντιστοιχία_Κωδ_Εργοστασίου As New DevExpress.XtraGrid.Views.BandedGrid.BandedGridColumn With {.FieldName = "Αντιστοιχία (Κωδ. Εργοστασίου)", .Visible = True}
                Dim Grid_Τύπος_Είδους As New DevExpress.XtraGrid.Views.BandedGrid.BandedGridColumn With {.FieldName = "Τύπος Είδους", .Visible = False}
                Dim Grid_Κατασκευαστής As New DevExpress.XtraGrid.Views.BandedGrid.BandedGridColumn With {.FieldName = "Κατασκευαστής", .Visible = True}
                Dim Grid_Ομάδα As New DevExpress.XtraGrid.Views.BandedGrid.BandedGridColumn With {.FieldName = "Ομάδα", .Visible = False}
                Dim Grid_Υποομάδα As New DevExpress.XtraGrid.Views.BandedGrid.BandedGridColumn With {.FieldName = "Υποομάδα", .Visible = True}
                Dim Grid_Στυλ As New DevExpress.XtraGrid.Views.BandedGrid.BandedGridColumn With {.FieldName = "Στυλ", .Visible = True}
                Dim Grid_Μοντέλο As New DevExpress.XtraGrid.Views.BandedGrid.BandedGridColumn With {.FieldName = "Μοντέλο", .Visible = True}
                Dim Grid_Τύπος As New DevExpress.XtraGrid.Views.BandedGrid.BandedGridColumn With {.FieldName = "Τύπος", .Visible = True}
                Dim Grid_Σειρά As New DevExpress.XtraGrid.Views.BandedGrid.BandedGridColumn With {.FieldName = "Σειρά", .Visible = True}
                Dim Grid_ΦΠΑ_Κατηγορία As New DevExpress.XtraGrid.Views.BandedGrid.BandedGridColumn With {.FieldName = "Φ.Π.Α (%)", .Visible = True}
                Dim Grid_Τιμή_Κόστους As New DevExpress.XtraGrid.Views.BandedGrid.BandedGridColumn With {.FieldName = "Τιμή Κόστους", .Visible = True}
                Dim Grid_Τιμή_Αγορας As New DevExpress.XtraGrid.Views.BandedGrid.BandedGridColumn With {.FieldName = "Τιμή Αγοράς", .Visible = True}
                Dim Grid_Τιμή_Υπεχονδρικής As New DevExpress.XtraGrid.Views.BandedGrid.BandedGridColumn With {.FieldName = "Τιμή Υπερχονδρικής", .Visible = True}
                Dim Grid_Τιμή_Χονδρικής As New DevExpress.XtraGrid.Views.BandedGrid.BandedGridColumn With {.FieldName = "Τιμή Χονδρικής", .Visible = True}
                Dim Grid_Τιμή_Λιανικής As New DevExpress.XtraGrid.Views.BandedGrid.BandedGridColumn With {.FieldName = "Τιμή Λιανικής", .Visible = True}
                ' The three flag columns share the single Grid_Image_Checkbox editor, so changing
                ' that editor changes how all three are drawn.
                Dim Grid_Serial_Number As New DevExpress.XtraGrid.Views.BandedGrid.BandedGridColumn With {.FieldName = "Παρακολουθεί Serial Number", .Visible = True, .ColumnEdit = Grid_Image_Checkbox}
                Dim Grid_Παρτίδες As New DevExpress.XtraGrid.Views.BandedGrid.BandedGridColumn With {.FieldName = "Παρακολουθεί Παρτίδες", .Visible = False, .ColumnEdit = Grid_Image_Checkbox}
                Dim Grid_Ενεργό As New DevExpress.XtraGrid.Views.BandedGrid.BandedGridColumn With {.FieldName = "Ενεργό για Πωλήσεις", .Visible = False, .ColumnEdit = Grid_Image_Checkbox}

                ' Φ.Π.Α (%) uses "#,0.00" without a currency sign; 24 shows as 24.00.
                Grid_ΦΠΑ_Κατηγορία.DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric
                Grid_ΦΠΑ_Κατηγορία.DisplayFormat.FormatString = "#,0.00"
                Grid_Τιμή_Κόστους.DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric
                ' Price columns use "#,0.00 €": with a culture that groups with commas and uses a
                ' dot for decimals, 1234.5 shows as 1,234.50 €; the actual separators follow the
                ' current culture.
                Grid_Τιμή_Κόστους.DisplayFormat.FormatString = "#,0.00 €"
                Grid_Τιμή_Αγορας.DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric
                Grid_Τιμή_Αγορας.DisplayFormat.FormatString = "#,0.00 €"
                Grid_Τιμή_Υπεχονδρικής.DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric
                Grid_Τιμή_Υπεχονδρικής.DisplayFormat.FormatString = "#,0.00 €"
                Grid_Τιμή_Χονδρικής.DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric
                Grid_Τιμή_Χονδρικής.DisplayFormat.FormatString = "#,0.00 €"
                Grid_Τιμή_Λιανικής.DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric
                Grid_Τιμή_Λιανικής.DisplayFormat.FormatString = "#,0.00 €"

                Dim Grid_Τιμολοημενά_Τεμάχια As New DevExpress.XtraGrid.Views.BandedGrid.BandedGridColumn With {.FieldName = "Τιμολογημένα Τεμάχια", .Visible = True}
                Dim Grid_Τεμάχια_Τιμή_Υπερχονδρικής As New DevExpress.XtraGrid.Views.BandedGrid.BandedGridColumn With {.FieldName = "Τεμάχια x Τιμή Υπερχονδρικής", .Visible = True}
                Grid_Τιμολοημενά_Τεμάχια.DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric
                ' The "0" format shows whole numbers only, so 12 shows as 12 and 3.6 is displayed
                ' rounded to 4, while the stored value is unchanged.
                Grid_Τιμολοημενά_Τεμάχια.DisplayFormat.FormatString = "0"
                Grid_Τεμάχια_Τιμή_Υπερχονδρικής.DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric
                Grid_Τεμάχια_Τιμή_Υπερχονδρικής.DisplayFormat.FormatString = "#,0.00 €"

                Dim Grid_Ημ_Καταχώρησης As New DevExpress.XtraGrid.Views.BandedGrid.BandedGridColumn With {.FieldName = "Ημ. Καταχώρησης", .Visible = True}
                Dim Grid_Χρήστης_Καταχώρησης As New DevExpress.XtraGrid.Views.BandedGrid.BandedGridColumn With {.FieldName = "Χρήστης Καταχώρησης", .Visible = True}
                Dim Grid_Ημ_Τελευταίας_Τροποποίησης As New DevExpress.XtraGrid.Views.BandedGrid.BandedGridColumn With {.FieldName = "Ημ. Τελευταίας Τροποποίησης", .Visible = True}
                Dim Grid_Χρήστης_Τελευταίας_Τροποποίησης As New DevExpress.XtraGrid.Views.BandedGrid.BandedGridColumn With {.FieldName = "Χρήστης Τελευταίας Τροποποίησης", .Visible = True}
                Grid_Ημ_Καταχώρησης.DisplayFormat.FormatType = DevExpress.Utils.FormatType.DateTime
                ' Both date columns share the day-first format with 24-hour time, for example
                ' 05/03/2024 14:07:09.
                Grid_Ημ_Καταχώρησης.DisplayFormat.FormatString = "dd/MM/yyyy HH:mm:ss"
                Grid_Ημ_Τελευταίας_Τροποποίησης.DisplayFormat.FormatType = DevExpress.Utils.FormatType.DateTime
                Grid_Ημ_Τελευταίας_Τροποποίησης.DisplayFormat.FormatString = "dd/MM/yyyy HH:mm:ss"

                ' VisibleIndex fixes the band order left to right; the third band starts hidden,
                ' taking its four record columns out of view until the user shows it.
                Dim Στοιχεία_Ειδών As New DevExpress.XtraGrid.Views.BandedGrid.GridBand With {.Caption = "Στοιχεία Ειδών", .Name = "Στοιχεία Ειδών", .VisibleIndex = 0}
                Dim Τέλος_Ετοιμότητας As New DevExpress.XtraGrid.Views.BandedGrid.GridBand With {.Caption = "Τέλος Ετοιμότητας", .Name = "Τέλος Ετοιμότητας", .VisibleIndex = 1}
                Dim Καταχώρηση As New DevExpress.XtraGrid.Views.BandedGrid.GridBand With {.Caption = "Στοιχεία Εγγραφής Είδους Αποθήκης", .Name = "Στοιχεία Εγγραφής Είδους Αποθήκης", .Visible = False, .VisibleIndex = 2}

                Στοιχεία_Ειδών.ImageOptions.Image = My.Resources.boproduct_16x16
                Τέλος_Ετοιμότητας.ImageOptions.Image = My.Resources.boproduct_16x16
                Καταχώρηση.ImageOptions.Image = My.Resources.Record_Info_16x16

                ' The view must be back in ViewCollection before bands and columns are attached
                ' and before any layout is restored onto it.
                Grid_List.ViewCollection.Add(GV_List)
                ' Bands are added to the view first, and columns are then added to each band,
                ' which also places them in the view; a column's band decides the header it sits
                ' under.
                .Bands.AddRange({Στοιχεία_Ειδών, Τέλος_Ετοιμότητας, Καταχώρηση})
                Στοιχεία_Ειδών.Columns.Add(Grid_ΜΚ)
                Στοιχεία_Ειδών.Columns.Add(Grid_Κωδικός)
                Στοιχεία_Ειδών.Columns.Add(Grid_Περιγραφή)
                Στοιχεία_Ειδών.Columns.Add(Grid_Δευτέρη_Περιγραφή)
                Στοιχεία_Ειδών.Columns.Add(Grid_Barcode)
                Στοιχεία_Ειδών.Columns.Add(Grid_Αντιστοιχία_Κωδ_Εργοστασίου)
                Στοιχεία_Ειδών.Columns.Add(Grid_Τύπος_Είδους)
                Στοιχεία_Ειδών.Columns.Add(Grid_Κατασκευαστής)
                Στοιχεία_Ειδών.Columns.Add(Grid_Ομάδα)
                Στοιχεία_Ειδών.Columns.Add(Grid_Υποομάδα)
                Στοιχεία_Ειδών.Columns.Add(Grid_Στυλ)
                Στοιχεία_Ειδών.Columns.Add(Grid_Μοντέλο)
                Στοιχεία_Ειδών.Columns.Add(Grid_Τύπος)
                Στοιχεία_Ειδών.Columns.Add(Grid_Σειρά)
                Στοιχεία_Ειδών.Columns.Add(Grid_ΦΠΑ_Κατηγορία)
                Στοιχεία_Ειδών.Columns.Add(Grid_Τιμή_Κόστους)
                Στοιχεία_Ειδών.Columns.Add(Grid_Τιμή_Αγορας)
                Στοιχεία_Ειδών.Columns.Add(Grid_Τιμή_Υπεχονδρικής)
                Στοιχεία_Ειδών.Columns.Add(Grid_Τιμή_Χονδρικής)
                Στοιχεία_Ειδών.Columns.Add(Grid_Τιμή_Λιανικής)
                Στοιχεία_Ειδών.Columns.Add(Grid_Τιμή_Χονδρικής)
                Στοιχεία_Ειδών.Columns.Add(Grid_Τιμή_Λιανικής)
                Στοιχεία_Ειδών.Columns.Add(Grid_Serial_Number)
                Στοιχεία_Ειδών.Columns.Add(Grid_Παρτίδες)
                Στοιχεία_Ειδών.Columns.Add(Grid_Ενεργό)
                Τέλος_Ετοιμότητας.Columns.Add(Grid_Τιμολοημενά_Τεμάχια)
                Τέλος_Ετοιμότητας.Columns.Add(Grid_Τεμάχια_Τιμή_Υπερχονδρικής)
                Καταχώρηση.Columns.Add(Grid_Ημ_Καταχώρησης)
                Καταχώρηση.Columns.Add(Grid_Χρήστης_Καταχώρησης)
                Καταχώρηση.Columns.Add(Grid_Ημ_Τελευταίας_Τροποποίησης)
                Καταχώρηση.Columns.Add(Grid_Χρήστης_Τελευταίας_Τροποποίησης)

                ' Nothing back means no saved layout, and the default branch styles the view; any
                ' other byte array is treated as a previously saved layout for this form and view.
                Dim retval As Byte() = Mod_SQL_Functions.Load_Grid_Layout(Name, .Name)
                If Not (retval Is Nothing) Then
                    Dim stream As New MemoryStream(retval)
                    ' Restoring happens after all columns and bands exist, so the stored settings
                    ' are applied onto matching columns. In this branch none of the default
                    ' colors, widths or summaries below are set, and the view depends on what the
                    ' layout brings back.
                    .RestoreLayoutFromStream(stream)
                Else
                    Στοιχεία_Ειδών.AppearanceHeader.BackColor = Color.Aquamarine
                    Τέλος_Ετοιμότητας.AppearanceHeader.BackColor = Color.SkyBlue
                    Καταχώρηση.AppearanceHeader.BackColor = Color.PaleTurquoise
                    ' This loop must follow the three BackColor assignments above, because it
                    ' copies each band's header color down to its own column headers; for example
                    ' every column under Τέλος_Ετοιμότητας gets SkyBlue. Band headers are also
                    ' centered and bolded here.
                    For i = 0 To .Bands.Count - 1
                        .Bands(i).AppearanceHeader.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
                        .Bands(i).AppearanceHeader.FontStyleDelta = FontStyle.Bold
                        For n = 0 To .Bands(i).Columns.Count - 1
                            .Bands(i).Columns.Item(n).AppearanceHeader.BackColor = .Bands(i).AppearanceHeader.BackColor
                            .Bands(i).Columns.Item(n).AppearanceHeader.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
                        Next n
                    Next i

                    ' Widths are base sizes multiplied by MainForm.X_Ratio; with a ratio of 1.5,
                    ' Περιγραφή gets 375. Columns.Item looks columns up by FieldName, so each
                    ' string must match a FieldName set above; a mismatch leaves nothing to set,
                    ' and the resulting exception is caught by the Catch below.
                    .Columns.Item("ΜΚ").Width = 50 * MainForm.X_Ratio
                    .Columns.Item("Κωδικός").Width = 60 * MainForm.X_Ratio
                    .Columns.Item("Περιγραφή").Width = 250 * MainForm.X_Ratio
                    .Columns.Item("Δεύτερη Περιγραφή").Width = 280 * MainForm.X_Ratio
                    .Columns.Item("Barcode").Width = 120 * MainForm.X_Ratio
                    .Columns.Item("Αντιστοιχία (Κωδ. Εργοστασίου)").Width = 140 * MainForm.X_Ratio
                    .Columns.Item("Τύπος Είδους").Width = 100 * MainForm.X_Ratio
                    .Columns.Item("Κατασκευαστής").Width = 100 * MainForm.X_Ratio
                    .Columns.Item("Ομάδα").Width = 100 * MainForm.X_Ratio
                    .Columns.Item("Υποομάδα").Width = 140 * MainForm.X_Ratio
                    .Columns.Item("Στυλ").Width = 100 * MainForm.X_Ratio
                    .Columns.Item("Μοντέλο").Width = 100 * MainForm.X_Ratio
                    .Columns.Item("Τύπος").Width = 100 * MainForm.X_Ratio
                    .Columns.Item("Σειρά").Width = 100 * MainForm.X_Ratio
                    .Columns.Item("Φ.Π.Α (%)").Width = 60 * MainForm.X_Ratio
                    .Columns.Item("Τιμή Κόστους").Width = 95 * MainForm.X_Ratio
                    .Columns.Item("Τιμή Αγοράς").Width = 95 * MainForm.X_Ratio
                    .Columns.Item("Τιμή Υπερχονδρικής").Width = 95 * MainForm.X_Ratio
                    .Columns.Item("Τιμή Χονδρικής").Width = 95 * MainForm.X_Ratio
                    .Columns.Item("Τιμή Λιανικής").Width = 95 * MainForm.X_Ratio
                    .Columns.Item("Παρακολουθεί Serial Number").Width = 90 * MainForm.X_Ratio
                    .Columns.Item("Παρακολουθεί Παρτίδες").Width = 85 * MainForm.X_Ratio
                    .Columns.Item("Ενεργό για Πωλήσεις").Width = 85 * MainForm.X_Ratio
                    .Columns.Item("Τιμολογημένα Τεμάχια").Width = 100 * MainForm.X_Ratio
                    .Columns.Item("Τεμάχια x Τιμή Υπερχονδρικής").Width = 100 * MainForm.X_Ratio
                    .Columns.Item("Ημ. Καταχώρησης").Width = 120 * MainForm.X_Ratio
                    .Columns.Item("Χρήστης Καταχώρησης").Width = 110 * MainForm.X_Ratio
                    .Columns.Item("Ημ. Τελευταίας Τροποποίησης").Width = 120 * MainForm.X_Ratio
                    .Columns.Item("Χρήστης Τελευταίας Τροποποίησης").Width = 110 * MainForm.X_Ratio

                    ' Only the two date columns center their cell text; every other column keeps
                    ' the default cell alignment.
                    .Columns.Item("Ημ. Καταχώρησης").AppearanceCell.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
                    .Columns.Item("Ημ. Τελευταίας Τροποποίησης").AppearanceCell.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center

                    ' The footer under Περιγραφή counts rows; with 42 rows it reads "# 42 # ".
                    .Columns.Item("Περιγραφή").Summary.Add(New DevExpress.XtraGrid.GridColumnSummaryItem(DevExpress.Data.SummaryItemType.Count, "Περιγραφή", "# {0} # "))
                    ' The sums use "{0:0,#.00}", so a total of 1234.5 reads "1,234.50 Τεμ. " where
                    ' the culture groups with commas and uses a dot for decimals.
                    .Columns.Item("Τιμολογημένα Τεμάχια").Summary.Add(New DevExpress.XtraGrid.GridColumnSummaryItem(DevExpress.Data.SummaryItemType.Sum, "Τιμολογημένα Τεμάχια", "{0:0,#.00} Τεμ. "))
                    .Columns.Item("Τεμάχια x Τιμή Υπερχονδρικής").Summary.Add(New DevExpress.XtraGrid.GridColumnSummaryItem(DevExpress.Data.SummaryItemType.Sum, "Τεμάχια x Τιμή Υπερχονδρικής", "{0:0,#.00} € "))
                    ' Group summaries belong to the view rather than to a column, so clearing them
                    ' first keeps a repeated rebuild from stacking duplicates.
                    .GroupSummary.Clear()
                    ' Passing the column as the third argument places each summary in the group
                    ' footer under that column, shown only while the group is expanded.
                    .GroupSummary.Add(New DevExpress.XtraGrid.GridGroupSummaryItem(DevExpress.Data.SummaryItemType.Count, "Περιγραφή", .Columns.Item("Περιγραφή"), "# {0} # "))
                    .GroupSummary.Add(New DevExpress.XtraGrid.GridGroupSummaryItem(DevExpress.Data.SummaryItemType.Sum, "Τιμολογημένα Τεμάχια", .Columns.Item("Τιμολογημένα Τεμάχια"), "{0:0,#.00} Τεμ. "))
                    .GroupSummary.Add(New DevExpress.XtraGrid.GridGroupSummaryItem(DevExpress.Data.SummaryItemType.Sum, "Τεμάχια x Τιμή Υπερχονδρικής", .Columns.Item("Τεμάχια x Τιμή Υπερχονδρικής"), "{0:0,#.00} € "))
                    ' These two items name no footer column, so they appear in the group row text
                    ' next to the group value, for example " [Τιμολογημένα Τεμάχια = 15.00 Τεμ. ]
                    ' " for a group summing 15.
                    Dim Blue_Dash_Line_1 As New DevExpress.XtraGrid.GridGroupSummaryItem With {.FieldName = "Τιμολογημένα Τεμάχια", .DisplayFormat = " [Τιμολογημένα Τεμάχια = {0:0,#.00} Τεμ. ] ", .SummaryType = DevExpress.Data.SummaryItemType.Sum}
                    Dim Blue_Dash_Line_2 As New DevExpress.XtraGrid.GridGroupSummaryItem With {.FieldName = "Τεμάχια x Τιμή Υπερχονδρικής", .DisplayFormat = " [Τεμάχια x Τιμή Υπερχονδρικής = {0:0,#.00} € ] ", .SummaryType = DevExpress.Data.SummaryItemType.Sum}

                    ' The sums show in both places: in the group footers from the items above and
                    ' in the group row from these two.
                    .GroupSummary.AddRange(New DevExpress.XtraGrid.GridSummaryItem() {Blue_Dash_Line_1, Blue_Dash_Line_2})
                End If
            End With
        Catch ex As Exception
            ' Any failure skips the rest of the setup and leaves the view as far as it got. The
            ' message names this method and appends the inner exception text when one exists.
            XtraMessageBox.Show("Μη Αναμενόμενο Σφάλμα (Fr_Arxikopoihsh_View_Main)." & ControlChars.CrLf &
                                "Σφάλμα: " & ex.Message & " " & If(ex.InnerException IsNot Nothing, ex.InnerException.ToString, ""), "Μήνυμα Σφάλματος",
                                MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

End Class
