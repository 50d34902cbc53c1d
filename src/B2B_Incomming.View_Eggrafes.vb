' Sets up a read-only banded grid view that lists item lines: codes, item descriptions, quantity,
' price, discount, amounts and record audit data. A single routine first resets the view and sets
' its options. It then creates four bands with their columns and registers the view with
' Grid_List. Last, it either applies default styling, widths and footer sums, or replays a layout
' that Load_Grid_Layout returns for this form and view name. The view's Name must be set before
' that lookup, and the bands and columns must exist before a saved layout is restored onto them.
' Any exception closes a visible wait form and shows an error box instead of propagating.
Imports System.ComponentModel
Imports DevExpress.Utils
Imports DevExpress.Utils.Menu
Imports DevExpress.XtraPrinting
Imports DevExpress.Utils.Drawing
Imports DevExpress.XtraEditors
Partial Public Class B2B_Incomming
    Inherits DevExpress.XtraEditors.XtraForm

    ''' <summary>
    ''' Rebuilds View_Eggrafes from scratch on each call. Clearing the columns and bands first means
    ''' a second call recreates the same set instead of adding duplicates.
    ''' </summary>
    Private Sub Fr_Arxikopoihsh_View_Eggrafes()
        Try
            With View_Eggrafes
                ' This name is the key passed to Load_Grid_Layout below, so changing it leaves any
                ' layout saved under the old name unused.
                .Name = "View_Eggrafes"
                .ViewCaption = "Ανάλυση Ειδών"
                .Columns.Clear()
                .Bands.Clear()
                ' The Store* flags decide what a saved layout captures: appearance, data settings
                ' and format rules. A restored layout can therefore override every default set
                ' further down.
                .OptionsLayout.StoreAllOptions = True
                .OptionsLayout.Columns.StoreAppearance = True
                .OptionsLayout.StoreVisualOptions = True
                .OptionsLayout.StoreAppearance = True
                .OptionsLayout.StoreDataSettings = True
                .OptionsLayout.StoreFormatRules = True
                .Appearance.FocusedRow.ForeColor = Color.Blue
                .OptionsPrint.PrintDetails = True
                .OptionsCustomization.AllowColumnMoving = True
                .OptionsCustomization.AllowSort = True
                ' Filtering, grouping and the group panel are all turned off, so the grid offers
                ' sorting and column moving only.
                .OptionsCustomization.AllowFilter = False
                .OptionsCustomization.AllowGroup = False
                .OptionsView.ShowButtonMode = DevExpress.XtraGrid.Views.Base.ShowButtonModeEnum.ShowAlways
                .OptionsView.ColumnAutoWidth = False
                .OptionsView.RowAutoHeight = True
                .OptionsView.ColumnHeaderAutoHeight = DevExpress.Utils.DefaultBoolean.True
                .OptionsView.ShowFooter = True
                .OptionsView.ShowGroupPanel = False
                .OptionsView.GroupFooterShowMode = DevExpress.XtraGrid.Views.Grid.GroupFooterShowMode.VisibleIfExpanded
                .OptionsView.AllowCellMerge = False
                .OptionsView.EnableAppearanceEvenRow = True
                .OptionsMenu.ShowGroupSummaryEditorItem = False
                .OptionsMenu.ShowAddNewSummaryItem = DefaultBoolean.False
                .OptionsMenu.ShowSummaryItemMode = DefaultBoolean.False
                .OptionsMenu.EnableFooterMenu = False
                .OptionsMenu.ShowConditionalFormattingItem = False
                .OptionsFind.ShowFindButton = False
                .OptionsFind.AllowFindPanel = False
                .OptionsFind.ShowCloseButton = False
                .OptionsFind.Behavior = DevExpress.XtraEditors.FindPanelBehavior.Search
                .OptionsFind.ParserKind = DevExpress.Data.Filtering.FindPanelParserKind.And
                .OptionsBehavior.EditorShowMode = EditorShowMode.MouseDownFocused
                ' The view is not editable and is read-only, so the editor and paste settings do
                ' not let users change cell values through normal editing.
                .OptionsBehavior.Editable = False
                .OptionsBehavior.ReadOnly = True
                ' Cell-mode multi-select lets users mark rectangular blocks of cells; copying them
                ' leaves out column headers because of the clipboard option below.
                .OptionsSelection.MultiSelect = True
                .OptionsSelection.MultiSelectMode = DevExpress.XtraGrid.Views.Grid.GridMultiSelectMode.CellSelect
                .OptionsClipboard.CopyColumnHeaders = DefaultBoolean.False
                .OptionsClipboard.PasteMode = DevExpress.Export.PasteMode.Update
            End With

            'VIEW_EGGRAFES
            'ΒΑΣΙΚΑ ΣΤΟΙΧΕΙΑ
            Dim Col_Code As New DevExpress.XtraGrid.Views.BandedGrid.BandedGridColumn With {.FieldName = "Κωδ.", .Visible = True} '0
            Dim Col_Kodikos_Paraggelias As New DevExpress.XtraGrid.Views.BandedGrid.BandedGridColumn With {.FieldName = "Κωδ. Παραγγελίας", .Visible = True} '1
            'ΣΤΟΙΧΕΙΑ ΕΙΔΩΝ
            Dim Col_MK_Eidous As New DevExpress.XtraGrid.Views.BandedGrid.BandedGridColumn With {.FieldName = "ΜΚ Είδους", .Caption = "ΜΚ", .Visible = True} '2
            Dim Col_Kodikos_Eidous As New DevExpress.XtraGrid.Views.BandedGrid.BandedGridColumn With {.FieldName = "Κωδ. Είδους", .Caption = "Κωδικός", .Visible = True} '3
            Dim Col_Perigrafh_Apo_Paraggelia As New DevExpress.XtraGrid.Views.BandedGrid.BandedGridColumn With {.FieldName = "Περιγραφή Είδους (Από Παραγγελία)", .Caption = "Περιγραφή (Από Παραγγελία)", .Visible = True} '4
            ' The two warehouse descriptions start hidden, but they stay in the band so users can
            ' reveal them through column customization.
            Dim Col_Perigrafh_Apo_Apothikh As New DevExpress.XtraGrid.Views.BandedGrid.BandedGridColumn With {.FieldName = "Περιγραφή Είδους (Από Αποθήκη)", .Caption = "Περιγραφή (Από Αποθήκη)", .Visible = False} '5
            Dim Col_Perigrafh_2_Apo_Apothikh As New DevExpress.XtraGrid.Views.BandedGrid.BandedGridColumn With {.FieldName = "Περιγραφή Είδους 2 (Από Αποθήκη)", .Caption = "Περιγραφή 2 (Από Αποθήκη)", .Visible = False} '6
            Dim Col_Ypoomada_Eidous As New DevExpress.XtraGrid.Views.BandedGrid.BandedGridColumn With {.FieldName = "Υποομάδα Είδους", .Caption = "Υποομάδα", .Visible = True} '7
            'ΣΤΟΙΧΕΙΑ ΟΙΚΟΝΟΜΙΚΑ
            Dim Col_Posothta As New DevExpress.XtraGrid.Views.BandedGrid.BandedGridColumn With {.FieldName = "Ποσότητα", .Visible = True} '8
            Dim Col_Timh_Monados As New DevExpress.XtraGrid.Views.BandedGrid.BandedGridColumn With {.FieldName = "Τιμή Μονάδος", .Visible = True} '9
            Dim Col_Ekptwsh As New DevExpress.XtraGrid.Views.BandedGrid.BandedGridColumn With {.FieldName = "Έκπτωση", .Visible = True} '10
            Dim Col_Meriko_Synolo As New DevExpress.XtraGrid.Views.BandedGrid.BandedGridColumn With {.FieldName = "Μερικό Σύνολο", .Visible = True} '11
            Dim Col_FPA As New DevExpress.XtraGrid.Views.BandedGrid.BandedGridColumn With {.FieldName = "Φ.Π.Α", .Visible = True} '12
            Dim Col_Teliko_Synolo As New DevExpress.XtraGrid.Views.BandedGrid.BandedGridColumn With {.FieldName = "Τελικό Σύνολο", .Visible = True} '13
            ' "#,0.00" groups thousands and keeps two decimals, so 1234.5 shows as 1,234.50. The
            ' actual separators follow the current culture.
            Col_Posothta.DisplayFormat.FormatType = FormatType.Numeric
            Col_Posothta.DisplayFormat.FormatString = "#,0.00"
            Col_Timh_Monados.DisplayFormat.FormatType = FormatType.Numeric
            ' Unit price keeps three decimals, so 2.5 shows as 2.500 €, while the amount columns
            ' below keep two.
            Col_Timh_Monados.DisplayFormat.FormatString = "#,0.000 €"
            Col_Ekptwsh.DisplayFormat.FormatType = FormatType.Numeric
            ' "p3" multiplies by 100 and adds a percent sign. A value of 0.125 appears as 12.500
            ' %, while a value held as 12.5 would appear as 1,250.000 %.
            Col_Ekptwsh.DisplayFormat.FormatString = "p3"
            Col_Meriko_Synolo.DisplayFormat.FormatType = FormatType.Numeric
            Col_Meriko_Synolo.DisplayFormat.FormatString = "#,0.00 €"
            Col_FPA.DisplayFormat.FormatType = FormatType.Numeric
            Col_FPA.DisplayFormat.FormatString = "#,0.00 €"
            Col_Teliko_Synolo.DisplayFormat.FormatType = FormatType.Numeric
            Col_Teliko_Synolo.DisplayFormat.FormatString = "#,0.00 €"
            'ΣΤΟΙΧΕΙΑ ΕΓΓΡΑΦΗΣ
            Dim Col_Record_Creation_Date As New DevExpress.XtraGrid.Views.BandedGrid.BandedGridColumn With {.FieldName = "Ημ. Καταχώρησης", .Visible = True}
            Dim Col_Record_Creation_User As New DevExpress.XtraGrid.Views.BandedGrid.BandedGridColumn With {.FieldName = "Χρήστης Καταχώρησης", .Visible = True}
            Dim Col_Record_Modification_Date As New DevExpress.XtraGrid.Views.BandedGrid.BandedGridColumn With {.FieldName = "Ημ. Τροποποίησης", .Visible = True}
            Dim Col_Record_Modification_User As New DevExpress.XtraGrid.Views.BandedGrid.BandedGridColumn With {.FieldName = "Χρήστης Τροποποίησης", .Visible = True}
            ' Both audit dates show to the second in day/month/year order, for example 05/03/2024
            ' 14:07:09.
            Col_Record_Creation_Date.DisplayFormat.FormatType = FormatType.DateTime
            Col_Record_Creation_Date.DisplayFormat.FormatString = "dd/MM/yyyy HH:mm:ss"
            Col_Record_Modification_Date.DisplayFormat.FormatType = FormatType.DateTime
            Col_Record_Modification_Date.DisplayFormat.FormatString = "dd/MM/yyyy HH:mm:ss"

            'ΟΡΙΣΜΟΣ ΚΟΡΥΦΩΝ
            Dim Band_Basika_Stoixeia As New DevExpress.XtraGrid.Views.BandedGrid.GridBand With {.Caption = "Βασικά Στοιχεία", .Name = "Βασικά Στοιχεία", .VisibleIndex = 0}
            Dim Band_Stoixeia_Eidwn As New DevExpress.XtraGrid.Views.BandedGrid.GridBand With {.Caption = "Στοιχεία Ειδών", .Name = "Στοιχεία Ειδών", .VisibleIndex = 1}
            Dim Band_Oikonomika_Stoixeia As New DevExpress.XtraGrid.Views.BandedGrid.GridBand With {.Caption = "Στοιχεία Οικονομικά", .Name = "Στοιχεία Οικονομικά", .VisibleIndex = 2}
            Dim Band_Stoixeia_Eggrafhs As New DevExpress.XtraGrid.Views.BandedGrid.GridBand With {.Caption = "Στοιχεία Εγγραφής", .Name = "Στοιχεία Εγγραφής", .VisibleIndex = 3, .Visible = False}

            Band_Basika_Stoixeia.ImageOptions.Image = My.Resources.grid_16x16
            Band_Stoixeia_Eidwn.ImageOptions.Image = My.Resources.boproductgroup_16x16
            Band_Oikonomika_Stoixeia.ImageOptions.Image = My.Resources.currency_16x16
            Band_Stoixeia_Eggrafhs.ImageOptions.Image = My.Resources.Record_Info_16x16

            ' The view is added to Grid_List's view collection before bands and columns are
            ' attached to it.
            Grid_List.ViewCollection.Add(View_Eggrafes)

            ' Bands are added in the same order as their VisibleIndex values.
            View_Eggrafes.Bands.AddRange(New DevExpress.XtraGrid.Views.BandedGrid.GridBand() {Band_Basika_Stoixeia, Band_Stoixeia_Eidwn, Band_Oikonomika_Stoixeia, Band_Stoixeia_Eggrafhs})

            ' Each column belongs to exactly one band. The Columns("...") lookups further down
            ' find columns by field name, so every name used there must match a FieldName defined
            ' above.
            Band_Basika_Stoixeia.Columns.Add(Col_Code)
            Band_Basika_Stoixeia.Columns.Add(Col_Kodikos_Paraggelias)
            Band_Stoixeia_Eidwn.Columns.Add(Col_MK_Eidous)
            Band_Stoixeia_Eidwn.Columns.Add(Col_Kodikos_Eidous)
            Band_Stoixeia_Eidwn.Columns.Add(Col_Perigrafh_Apo_Paraggelia)
            Band_Stoixeia_Eidwn.Columns.Add(Col_Perigrafh_Apo_Apothikh)
            Band_Stoixeia_Eidwn.Columns.Add(Col_Perigrafh_2_Apo_Apothikh)
            Band_Stoixeia_Eidwn.Columns.Add(Col_Ypoomada_Eidous)
            Band_Oikonomika_Stoixeia.Columns.Add(Col_Posothta)
            Band_Oikonomika_Stoixeia.Columns.Add(Col_Timh_Monados)
            Band_Oikonomika_Stoixeia.Columns.Add(Col_Ekptwsh)
            Band_Oikonomika_Stoixeia.Columns.Add(Col_Meriko_Synolo)
            Band_Oikonomika_Stoixeia.Columns.Add(Col_FPA)
            Band_Oikonomika_Stoixeia.Columns.Add(Col_Teliko_Synolo)
            Band_Stoixeia_Eggrafhs.Columns.Add(Col_Record_Creation_Date)
            Band_Stoixeia_Eggrafhs.Columns.Add(Col_Record_Creation_User)
            Band_Stoixeia_Eggrafhs.Columns.Add(Col_Record_Modification_Date)
            Band_Stoixeia_Eggrafhs.Columns.Add(Col_Record_Modification_User)

            Dim Stream_ As System.IO.MemoryStream
            Dim Layout() As Byte
            ' Load_Grid_Layout is keyed by form name and view name; a Nothing result means no
            ' layout has been saved and the defaults apply.
            Layout = Load_Grid_Layout(Me.Name, View_Eggrafes.Name)
            'αν έχει αποθηκευτεί παλαιότερα layout φόρτωσέ το
            If Layout Is Nothing Then
                ' Default colors, alignment, widths and summaries are set only in this branch.
                ' With a saved layout, the stored settings take their place.
                Band_Basika_Stoixeia.AppearanceHeader.BackColor = Color.Aquamarine
                Band_Stoixeia_Eidwn.AppearanceHeader.BackColor = Color.SkyBlue
                Band_Oikonomika_Stoixeia.AppearanceHeader.BackColor = Color.LightGreen
                Band_Stoixeia_Eggrafhs.AppearanceHeader.BackColor = Color.LightBlue
                ' Every band header is centered and bold. Each column header copies its band's
                ' background color, so Κωδ. and Κωδ. Παραγγελίας share the Aquamarine of the first
                ' band and the four audit columns share LightBlue.
                For i As Integer = 0 To View_Eggrafes.Bands.Count - 1
                    View_Eggrafes.Bands(i).AppearanceHeader.TextOptions.HAlignment = HorzAlignment.Center
                    View_Eggrafes.Bands(i).AppearanceHeader.FontStyleDelta = FontStyle.Bold
                    For k As Integer = 0 To View_Eggrafes.Bands(i).Columns.Count - 1
                        View_Eggrafes.Bands(i).Columns(k).AppearanceHeader.BackColor = View_Eggrafes.Bands(i).AppearanceHeader.BackColor
                        View_Eggrafes.Bands(i).Columns(k).AppearanceHeader.TextOptions.HAlignment = HorzAlignment.Center
                    Next

                Next
                ' Base widths in pixels are scaled by MainForm.X_Ratio. With a ratio of 1.25, the
                ' 80 here becomes 100 and a 250 description column becomes 312.5 before conversion
                ' to the integer Width.
                View_Eggrafes.Columns("Κωδ.").Width = 80 * MainForm.X_Ratio
                View_Eggrafes.Columns("Κωδ. Παραγγελίας").Width = 80 * MainForm.X_Ratio
                View_Eggrafes.Columns("ΜΚ Είδους").Width = 60 * MainForm.X_Ratio
                View_Eggrafes.Columns("Κωδ. Είδους").Width = 60 * MainForm.X_Ratio
                View_Eggrafes.Columns("Περιγραφή Είδους (Από Παραγγελία)").Width = 250 * MainForm.X_Ratio
                View_Eggrafes.Columns("Περιγραφή Είδους (Από Αποθήκη)").Width = 250 * MainForm.X_Ratio
                View_Eggrafes.Columns("Περιγραφή Είδους 2 (Από Αποθήκη)").Width = 250 * MainForm.X_Ratio
                View_Eggrafes.Columns("Υποομάδα Είδους").Width = 140 * MainForm.X_Ratio
                ' Short item codes are centered in their cells, and the two audit dates are
                ' centered further down.
                View_Eggrafes.Columns("ΜΚ Είδους").AppearanceCell.TextOptions.HAlignment = HorzAlignment.Center
                View_Eggrafes.Columns("Κωδ. Είδους").AppearanceCell.TextOptions.HAlignment = HorzAlignment.Center
                View_Eggrafes.Columns("Ποσότητα").Width = 60 * MainForm.X_Ratio
                View_Eggrafes.Columns("Τιμή Μονάδος").Width = 80 * MainForm.X_Ratio
                View_Eggrafes.Columns("Έκπτωση").Width = 80 * MainForm.X_Ratio
                View_Eggrafes.Columns("Μερικό Σύνολο").Width = 90 * MainForm.X_Ratio
                View_Eggrafes.Columns("Φ.Π.Α").Width = 90 * MainForm.X_Ratio
                View_Eggrafes.Columns("Τελικό Σύνολο").Width = 90 * MainForm.X_Ratio
                View_Eggrafes.Columns("Ημ. Καταχώρησης").Width = 110 * MainForm.X_Ratio
                View_Eggrafes.Columns("Χρήστης Καταχώρησης").Width = 110 * MainForm.X_Ratio
                View_Eggrafes.Columns("Ημ. Τροποποίησης").Width = 110 * MainForm.X_Ratio
                View_Eggrafes.Columns("Χρήστης Τροποποίησης").Width = 110 * MainForm.X_Ratio
                View_Eggrafes.Columns("Ημ. Καταχώρησης").AppearanceCell.TextOptions.HAlignment = HorzAlignment.Center
                View_Eggrafes.Columns("Ημ. Τροποποίησης").AppearanceCell.TextOptions.HAlignment = HorzAlignment.Center
                ' The code column's footer counts rows, so 12 rows display as "# 12 # ". The
                ' quantity and amount columns get footer sums with two decimals, and the amount
                ' sums carry a euro sign.
                View_Eggrafes.Columns("Κωδ.").Summary.Add(New DevExpress.XtraGrid.GridColumnSummaryItem(DevExpress.Data.SummaryItemType.Count, "Κωδ.", "# {0} # "))
                View_Eggrafes.Columns("Ποσότητα").Summary.Add(New DevExpress.XtraGrid.GridColumnSummaryItem(DevExpress.Data.SummaryItemType.Sum, "Ποσότητα", "{0:#,0.00} "))
                ' Sums are kept only for net amount, VAT and final amount, not for unit price or
                ' discount, where a total would have no meaning.
                View_Eggrafes.Columns("Μερικό Σύνολο").Summary.Add(New DevExpress.XtraGrid.GridColumnSummaryItem(DevExpress.Data.SummaryItemType.Sum, "Μερικό Σύνολο", "{0:0,#.00} € "))
                View_Eggrafes.Columns("Φ.Π.Α").Summary.Add(New DevExpress.XtraGrid.GridColumnSummaryItem(DevExpress.Data.SummaryItemType.Sum, "Φ.Π.Α", "{0:0,#.00} € "))
                View_Eggrafes.Columns("Τελικό Σύνολο").Summary.Add(New DevExpress.XtraGrid.GridColumnSummaryItem(DevExpress.Data.SummaryItemType.Sum, "Τελικό Σύνολο", "{0:0,#.00} € "))
            Else
                ' The saved bytes are wrapped in a memory stream and replayed onto the bands and
                ' columns built above. Settings stored for elements that exist here take effect,
                ' including widths, colors, visibility and summaries.
                Stream_ = New System.IO.MemoryStream(Layout)
                View_Eggrafes.RestoreLayoutFromStream(Stream_)
            End If

        Catch ex As Exception
            ' A visible wait form is closed first so it does not stay open while the error box is
            ' shown.
            If SplashScreenManager1.IsSplashFormVisible = True Then SplashScreenManager1.CloseWaitForm()
            ' The message names this routine and appends the inner exception text when present.
            ' The exception is not rethrown, so the form goes on with whatever part of the view
            ' was configured before the failure.
            XtraMessageBox.Show("Μη Αναμενόμενο Σφάλμα (Fr_Arxikopoihsh_View_Eggrafes)." & vbNewLine & "Σφάλμα: " & ex.Message & " " & If(ex.InnerException IsNot Nothing, ex.InnerException.ToString(), ""), "Μήνυμα Σφάλματος", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub


End Class
