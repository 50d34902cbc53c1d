' Builds the employee list grid from scratch: it empties the grid, sets up the banded view
' GV_List, creates its columns keyed by Greek field names, and arranges them under four bands. It
' then either restores a saved layout, fetched as bytes by Mod_SQL_Functions.Load_Grid_Layout
' using the form name and the view name, or applies default colours, widths, alignment and footer
' totals. The grid is left with no data source, so rows appear only once one is assigned. The
' toolbar refresh button only calls Fr_Run_Refresh_Query and does not rebuild the view.
Imports System.IO
Imports DevExpress.Utils
Imports DevExpress.XtraBars
Imports DevExpress.XtraEditors
Imports DevExpress.XtraGrid.Columns
Imports DevExpress.XtraGrid.Views.Base
Imports DevExpress.XtraGrid.Views.Grid
Imports DevExpress.XtraGrid.Views.BandedGrid

Partial Public Class Ergazomenoi
    Inherits DevExpress.XtraEditors.XtraForm

    ''' <summary>
    ''' Rebuilds the view, so it can be called again without duplicating bands or columns. Any
    ''' exception is reported in a message box and then swallowed, which can leave the view only
    ''' partly built.
    ''' </summary>
    Private Sub Fr_Arxikopoihsh_View_Main()
        Try
            'Clear Grid_List!!!
            Grid_List.DataSource = Nothing
            ' The view is removed here and added back further down, after its bands exist, so the
            ' grid holds only this one view.
            Grid_List.ViewCollection.Clear()
            'Create Bands-Columns
            With GV_List
                ' This name, together with the form's name, is the key for the saved layout below;
                ' changing it means a previously saved layout is no longer found.
                .Name = "View_Main"
                ' Both collections must be cleared before adding, because the lookups by field
                ' name below expect each field name to appear only once.
                .Columns.Clear()
                .Bands.Clear()
                ' These flags decide what a layout stream carries, so RestoreLayoutFromStream
                ' further down brings back appearance, data settings and format rules along with
                ' column positions.
                .OptionsLayout.StoreAllOptions = True
                .OptionsLayout.Columns.StoreAppearance = True
                .OptionsLayout.StoreVisualOptions = True
                .OptionsLayout.StoreAppearance = True
                .OptionsLayout.StoreDataSettings = True
                .OptionsLayout.StoreFormatRules = True
                .Appearance.FocusedRow.ForeColor = Color.Blue
                .OptionsCustomization.AllowColumnMoving = True
                .OptionsCustomization.AllowSort = True
                ' Filtering and the find panel are turned off, but users can still sort, group and
                ' move columns.
                .OptionsCustomization.AllowFilter = False
                .OptionsCustomization.AllowGroup = True
                .OptionsView.ShowButtonMode = ShowButtonModeEnum.ShowAlways
                .OptionsView.ColumnAutoWidth = False
                .OptionsView.RowAutoHeight = True
                ' Lets headers grow in height, which the two-line caption of the balance column
                ' needs.
                .OptionsView.ColumnHeaderAutoHeight = DefaultBoolean.True
                ' The footer must be shown, or the summary totals added in the default layout
                ' would not appear.
                .OptionsView.ShowFooter = True
                .OptionsView.ShowGroupPanel = True
                .OptionsView.GroupFooterShowMode = GroupFooterShowMode.VisibleIfExpanded
                .OptionsView.AllowCellMerge = False
                .OptionsMenu.ShowGroupSummaryEditorItem = False
                .OptionsMenu.ShowAddNewSummaryItem = DefaultBoolean.False
                .OptionsMenu.ShowSummaryItemMode = DefaultBoolean.False
                .OptionsMenu.EnableFooterMenu = False
                .OptionsFind.ShowFindButton = False
                .OptionsFind.AllowFindPanel = False
                .OptionsFind.ShowCloseButton = False
                .OptionsFind.Behavior = FindPanelBehavior.Search
                .OptionsFind.ParserKind = DevExpress.Data.Filtering.FindPanelParserKind.And
                ' The grid is display-only, so the checkbox and memo editors attached below only
                ' render values and cannot be used to change them.
                .OptionsBehavior.Editable = False
                .OptionsBehavior.ReadOnly = True
                .OptionsSelection.MultiSelect = True
                ' Users select rectangular cell ranges rather than whole rows; copied cells go to
                ' the clipboard without header text.
                .OptionsSelection.MultiSelectMode = GridMultiSelectMode.CellSelect
                .OptionsClipboard.CopyColumnHeaders = DefaultBoolean.False
                .OptionsClipboard.PasteMode = DevExpress.Export.PasteMode.Update

                ' Each FieldName must match a column name in the data source exactly, because
                ' binding happens by name. The same strings are the keys used by Columns.Item in
                ' the default layout. Columns with Visible set to False are still created and
                ' placed in their band; they simply start hidden.
                Dim Col_Main_Kwd = New BandedGridColumn With {.FieldName = "Κωδ.", .Visible = True}
                Dim Col_Main_Name = New BandedGridColumn With {.FieldName = "Ονοματεπώνυμο", .Visible = True}
                Dim Col_Main_AFM = New BandedGridColumn With {.FieldName = "Α.Φ.Μ", .Visible = True}
                Dim Col_Main_AMKA = New BandedGridColumn With {.FieldName = "Α.Μ.Κ.Α", .Visible = True}
                Dim Col_Main_IKA = New BandedGridColumn With {.FieldName = "Ι.Κ.Α", .Visible = True}
                Dim Col_Main_ADT = New BandedGridColumn With {.FieldName = "Α.Δ.Τ", .Visible = True}
                Dim Col_Main_WorkPlace = New BandedGridColumn With {.FieldName = "Κατάστημα Εργασίας", .Visible = True}
                Dim Col_Main_City = New BandedGridColumn With {.FieldName = "Πόλη", .Visible = True}
                Dim Col_Main_Region = New BandedGridColumn With {.FieldName = "Περιοχή", .Visible = False}
                Dim Col_Main_Tk = New BandedGridColumn With {.FieldName = "Τ.Κ", .Visible = False}
                Dim Col_Main_Addr = New BandedGridColumn With {.FieldName = "Διεύθυνση", .Visible = True}
                Dim Col_Main_Tel1 = New BandedGridColumn With {.FieldName = "Τηλέφωνο (1)", .Visible = True}
                Dim Col_Main_Tel2 = New BandedGridColumn With {.FieldName = "Τηλέφωνο (2)", .Visible = False}
                Dim Col_Main_Cell1 = New BandedGridColumn With {.FieldName = "Κινητό (1)", .Visible = True}
                Dim Col_Main_Cell2 = New BandedGridColumn With {.FieldName = "Κινητό (2)", .Visible = False}
                Dim Col_Main_Email1 = New BandedGridColumn With {.FieldName = "Email (1)", .Visible = True}
                Dim Col_Main_Email2 = New BandedGridColumn With {.FieldName = "Email (2)", .Visible = False}
                Dim Col_Main_Misthoi = New BandedGridColumn With {.FieldName = "Μισθοί", .Visible = True}
                Dim Col_Main_Pliromes = New BandedGridColumn With {.FieldName = "Πληρωμές", .Visible = True}
                ' Only this column has a caption that differs from its field name. The vbNewLine
                ' splits the header into two lines, while lookups still use the field name.
                Dim Col_Main_Ypoloipo = New BandedGridColumn With {.FieldName = "Υπόλοιπο Προς Πληρωμή", .Caption = "Υπόλοιπο" & vbNewLine & "(Προς Πληρωμή)", .Visible = True}
                ' Money columns show two decimals with grouping and a euro sign, for example
                ' 1234.5 shows as 1,234.50 €. The separators follow the current culture.
                Col_Main_Misthoi.DisplayFormat.FormatType = FormatType.Numeric : Col_Main_Misthoi.DisplayFormat.FormatString = "#,0.00 €"
                Col_Main_Pliromes.DisplayFormat.FormatType = FormatType.Numeric : Col_Main_Pliromes.DisplayFormat.FormatString = "#,0.00 €"
                Col_Main_Ypoloipo.DisplayFormat.FormatType = FormatType.Numeric : Col_Main_Ypoloipo.DisplayFormat.FormatString = "#,0.00 €"

                ' The active flag is drawn with the Grid_Image_Checkbox editor instead of plain
                ' text.
                Dim Col_Main_Enix = New BandedGridColumn With {.FieldName = "Ενεργός", .Visible = True, .ColumnEdit = Grid_Image_Checkbox}
                Dim Col_Main_Hm_Prosl = New BandedGridColumn With {.FieldName = "Ημ. Πρόσληψης", .Visible = True}
                Dim Col_Main_Hm_Apolysh = New BandedGridColumn With {.FieldName = "Ημ. Απόλυσης", .Visible = True}
                ' Remarks use the memo editor, and the RowAutoHeight setting above lets rows grow
                ' to fit longer text.
                Dim Col_Main_Parat = New BandedGridColumn With {.FieldName = "Παρατηρήσεις", .Visible = True, .ColumnEdit = Col_Grid_Memo}
                ' Hire and dismissal dates show only the day, while the record-audit stamps below
                ' also include the time down to seconds.
                Col_Main_Hm_Prosl.DisplayFormat.FormatType = FormatType.DateTime : Col_Main_Hm_Prosl.DisplayFormat.FormatString = "dd/MM/yyyy"
                Col_Main_Hm_Apolysh.DisplayFormat.FormatType = FormatType.DateTime : Col_Main_Hm_Apolysh.DisplayFormat.FormatString = "dd/MM/yyyy"

                Dim Col_Main_Hm_Kat = New BandedGridColumn With {.FieldName = "Ημ. Καταχώρησης", .Visible = True}
                Dim Col_Main_User_Katax = New BandedGridColumn With {.FieldName = "Χρήστης Καταχώρησης", .Visible = True}
                Dim Col_Main_Last_Modify = New BandedGridColumn With {.FieldName = "Ημ. Τελευταίας Τροποποίησης", .Visible = True}
                Dim Col_Main_User_Last_Modify = New BandedGridColumn With {.FieldName = "Χρήστης Τελευταίας Τροποποίησης", .Visible = True}
                Col_Main_Hm_Kat.DisplayFormat.FormatType = FormatType.DateTime : Col_Main_Hm_Kat.DisplayFormat.FormatString = "dd/MM/yyyy HH:mm:ss"
                Col_Main_Last_Modify.DisplayFormat.FormatType = FormatType.DateTime : Col_Main_Last_Modify.DisplayFormat.FormatString = "dd/MM/yyyy HH:mm:ss"

                '1st Level Bands
                Dim Col_Main_Level_1_B1 = New GridBand With {.Caption = "Βασικά Στοιχεία", .Name = "Βασικά Στοιχεία", .VisibleIndex = 0}
                ' VisibleIndex sets the band order from left to right: basic details, payroll,
                ' hiring, record info. Name and Caption are the same text.
                Dim Col_Main_Level_1_B2 = New GridBand With {.Caption = "Μισθοδοσία", .Name = "Μισθοδοσία", .VisibleIndex = 1}
                Dim Col_Main_Level_1_B3 = New GridBand With {.Caption = "Στοιχεία Πρόσληψης", .Name = "Στοιχεία Πρόσληψης", .VisibleIndex = 2}
                Dim Col_Main_Level_1_B4 = New GridBand With {.Caption = "Στοιχεία Εγγραφής", .Name = "Στοιχεία Εγγραφής", .VisibleIndex = 3}

                ' Each band header shows an icon taken from the project resources.
                Col_Main_Level_1_B1.ImageOptions.Image = My.Resources.boemployee_16x16
                Col_Main_Level_1_B2.ImageOptions.Image = My.Resources.currency_16x16
                Col_Main_Level_1_B3.ImageOptions.Image = My.Resources.monthview_16x16
                Col_Main_Level_1_B4.ImageOptions.Image = My.Resources.Record_Info_16x16

                ' The view is attached to the grid before the bands are filled with columns.
                Grid_List.ViewCollection.Add(GV_List)
                GV_List.Bands.AddRange(New GridBand() {Col_Main_Level_1_B1, Col_Main_Level_1_B2, Col_Main_Level_1_B3, Col_Main_Level_1_B4})

                'Bands-Columns
                Col_Main_Level_1_B1.Columns.Add(Col_Main_Kwd)
                ' A column appears under the band it is added to, and the order of these Add calls
                ' sets its starting position inside that band.
                Col_Main_Level_1_B1.Columns.Add(Col_Main_Name)
                Col_Main_Level_1_B1.Columns.Add(Col_Main_AFM)
                Col_Main_Level_1_B1.Columns.Add(Col_Main_AMKA)
                Col_Main_Level_1_B1.Columns.Add(Col_Main_IKA)
                Col_Main_Level_1_B1.Columns.Add(Col_Main_ADT)
                Col_Main_Level_1_B1.Columns.Add(Col_Main_WorkPlace)
                Col_Main_Level_1_B1.Columns.Add(Col_Main_City)
                Col_Main_Level_1_B1.Columns.Add(Col_Main_Region)
                Col_Main_Level_1_B1.Columns.Add(Col_Main_Tk)
                Col_Main_Level_1_B1.Columns.Add(Col_Main_Addr)
                Col_Main_Level_1_B1.Columns.Add(Col_Main_Tel1)
                Col_Main_Level_1_B1.Columns.Add(Col_Main_Tel2)
                Col_Main_Level_1_B1.Columns.Add(Col_Main_Cell1)
                Col_Main_Level_1_B1.Columns.Add(Col_Main_Cell2)
                Col_Main_Level_1_B1.Columns.Add(Col_Main_Email1)
                Col_Main_Level_1_B1.Columns.Add(Col_Main_Email2)

                ' The payroll band holds salaries, payments and the balance still owed.
                Col_Main_Level_1_B2.Columns.Add(Col_Main_Misthoi)
                Col_Main_Level_1_B2.Columns.Add(Col_Main_Pliromes)
                Col_Main_Level_1_B2.Columns.Add(Col_Main_Ypoloipo)

                ' The hiring band holds the active flag, the hire and dismissal dates, and the
                ' remarks.
                Col_Main_Level_1_B3.Columns.Add(Col_Main_Enix)
                Col_Main_Level_1_B3.Columns.Add(Col_Main_Hm_Prosl)
                Col_Main_Level_1_B3.Columns.Add(Col_Main_Hm_Apolysh)
                Col_Main_Level_1_B3.Columns.Add(Col_Main_Parat)

                ' The record band holds creation and last-change timestamps and the users who made
                ' them.
                Col_Main_Level_1_B4.Columns.Add(Col_Main_Hm_Kat)
                Col_Main_Level_1_B4.Columns.Add(Col_Main_User_Katax)
                Col_Main_Level_1_B4.Columns.Add(Col_Main_Last_Modify)
                Col_Main_Level_1_B4.Columns.Add(Col_Main_User_Last_Modify)

                ' Nothing means no layout has been saved for this form and view, which leads to
                ' the default branch. The layout is restored only after every band and column
                ' exists, so the saved settings have columns to apply to.
                Dim Layout_Stream As Byte() = Mod_SQL_Functions.Load_Grid_Layout(Me.Name, .Name)
                If Layout_Stream IsNot Nothing Then
                    Dim Ms = New MemoryStream(Layout_Stream)
                    .RestoreLayoutFromStream(Ms)
                Else
                    'Then Load Default Layout  
                    Col_Main_Level_1_B1.AppearanceHeader.BackColor = Color.Aquamarine
                    ' Band colours must be set before the loop below, because the loop copies each
                    ' band's colour onto its column headers.
                    Col_Main_Level_1_B2.AppearanceHeader.BackColor = Color.Yellow
                    Col_Main_Level_1_B3.AppearanceHeader.BackColor = Color.SkyBlue
                    Col_Main_Level_1_B4.AppearanceHeader.BackColor = Color.PaleTurquoise

                    ' Each band header is centred and bold. Each column header under it takes the
                    ' band's background, so for example the salaries header becomes yellow like
                    ' the payroll band.
                    For i As Integer = 0 To .Bands.Count - 1
                        .Bands(i).AppearanceHeader.TextOptions.HAlignment = HorzAlignment.Center
                        .Bands(i).AppearanceHeader.FontStyleDelta = FontStyle.Bold
                        For k As Integer = 0 To .Bands(i).Columns.Count - 1
                            .Bands(i).Columns.Item(k).AppearanceHeader.BackColor = .Bands(i).AppearanceHeader.BackColor
                            .Bands(i).Columns.Item(k).AppearanceHeader.TextOptions.HAlignment = HorzAlignment.Center
                        Next
                    Next

                    ' Default widths are scaled by MainForm.X_Ratio. For example, a ratio of 1.25
                    ' turns 60 into 75. Results that are not whole numbers are rounded when
                    ' assigned to the integer Width. If a field name here is missing from the
                    ' columns, Item returns nothing, and the resulting error ends up in the
                    ' message box.
                    .Columns.Item("Κωδ.").Width = 60 * MainForm.X_Ratio
                    .Columns.Item("Ονοματεπώνυμο").Width = 180 * MainForm.X_Ratio
                    .Columns.Item("Α.Φ.Μ").Width = 85 * MainForm.X_Ratio
                    .Columns.Item("Α.Μ.Κ.Α").Width = 85 * MainForm.X_Ratio
                    .Columns.Item("Ι.Κ.Α").Width = 85 * MainForm.X_Ratio
                    .Columns.Item("Α.Δ.Τ").Width = 140 * MainForm.X_Ratio
                    .Columns.Item("Κατάστημα Εργασίας").Width = 110 * MainForm.X_Ratio
                    .Columns.Item("Πόλη").Width = 100 * MainForm.X_Ratio
                    .Columns.Item("Περιοχή").Width = 100 * MainForm.X_Ratio
                    .Columns.Item("Τ.Κ").Width = 50 * MainForm.X_Ratio
                    .Columns.Item("Διεύθυνση").Width = 160 * MainForm.X_Ratio
                    .Columns.Item("Τηλέφωνο (1)").Width = 85 * MainForm.X_Ratio
                    .Columns.Item("Τηλέφωνο (2)").Width = 85 * MainForm.X_Ratio
                    .Columns.Item("Κινητό (1)").Width = 85 * MainForm.X_Ratio
                    .Columns.Item("Κινητό (2)").Width = 85 * MainForm.X_Ratio
                    .Columns.Item("Email (1)").Width = 170 * MainForm.X_Ratio
                    .Columns.Item("Email (2)").Width = 170 * MainForm.X_Ratio

                    ' Identifier, postal code and phone values are centred within their cells.
                    .Columns.Item("Α.Φ.Μ").AppearanceCell.TextOptions.HAlignment = HorzAlignment.Center
                    .Columns.Item("Α.Μ.Κ.Α").AppearanceCell.TextOptions.HAlignment = HorzAlignment.Center
                    .Columns.Item("Ι.Κ.Α").AppearanceCell.TextOptions.HAlignment = HorzAlignment.Center
                    .Columns.Item("Α.Δ.Τ").AppearanceCell.TextOptions.HAlignment = HorzAlignment.Center
                    .Columns.Item("Τ.Κ").AppearanceCell.TextOptions.HAlignment = HorzAlignment.Center
                    .Columns.Item("Τηλέφωνο (1)").AppearanceCell.TextOptions.HAlignment = HorzAlignment.Center
                    .Columns.Item("Τηλέφωνο (2)").AppearanceCell.TextOptions.HAlignment = HorzAlignment.Center
                    .Columns.Item("Κινητό (1)").AppearanceCell.TextOptions.HAlignment = HorzAlignment.Center
                    .Columns.Item("Κινητό (2)").AppearanceCell.TextOptions.HAlignment = HorzAlignment.Center

                    ' All three money columns get the same default width.
                    .Columns.Item("Μισθοί").Width = 120 * MainForm.X_Ratio
                    .Columns.Item("Πληρωμές").Width = 120 * MainForm.X_Ratio
                    .Columns.Item("Υπόλοιπο Προς Πληρωμή").Width = 120 * MainForm.X_Ratio

                    .Columns.Item("Ενεργός").Width = 60 * MainForm.X_Ratio
                    .Columns.Item("Ημ. Πρόσληψης").Width = 85 * MainForm.X_Ratio
                    .Columns.Item("Ημ. Απόλυσης").Width = 85 * MainForm.X_Ratio
                    ' Remarks get the widest default column.
                    .Columns.Item("Παρατηρήσεις").Width = 300 * MainForm.X_Ratio

                    ' Dates are centred like the identifiers above.
                    .Columns.Item("Ημ. Πρόσληψης").AppearanceCell.TextOptions.HAlignment = HorzAlignment.Center
                    .Columns.Item("Ημ. Απόλυσης").AppearanceCell.TextOptions.HAlignment = HorzAlignment.Center

                    ' The four audit columns share one default width.
                    .Columns.Item("Ημ. Καταχώρησης").Width = 120 * MainForm.X_Ratio
                    .Columns.Item("Χρήστης Καταχώρησης").Width = 120 * MainForm.X_Ratio
                    .Columns.Item("Ημ. Τελευταίας Τροποποίησης").Width = 120 * MainForm.X_Ratio
                    .Columns.Item("Χρήστης Τελευταίας Τροποποίησης").Width = 120 * MainForm.X_Ratio

                    .Columns.Item("Ημ. Καταχώρησης").AppearanceCell.TextOptions.HAlignment = HorzAlignment.Center
                    .Columns.Item("Ημ. Τελευταίας Τροποποίησης").AppearanceCell.TextOptions.HAlignment = HorzAlignment.Center

                    ' Footer totals are added only in this default branch. The count shows as "#
                    ' 25 # " for 25 rows. The sums use "{0:0,#.00} €", so 1234.5 shows as
                    ' "1,234.50 € ", with separators depending on the current culture.
                    .Columns.Item("Κωδ.").Summary.Add(New DevExpress.XtraGrid.GridColumnSummaryItem(DevExpress.Data.SummaryItemType.Count, "Κωδ.", "# {0} # "))
                    .Columns.Item("Μισθοί").Summary.Add(New DevExpress.XtraGrid.GridColumnSummaryItem(DevExpress.Data.SummaryItemType.Sum, "Μισθοί", "{0:0,#.00} € "))
                    .Columns.Item("Πληρωμές").Summary.Add(New DevExpress.XtraGrid.GridColumnSummaryItem(DevExpress.Data.SummaryItemType.Sum, "Πληρωμές", "{0:0,#.00} € "))
                    .Columns.Item("Υπόλοιπο Προς Πληρωμή").Summary.Add(New DevExpress.XtraGrid.GridColumnSummaryItem(DevExpress.Data.SummaryItemType.Sum, "Υπόλοιπο Προς Πληρωμή", "{0:0,#.00} € "))
                End If
            End With
        Catch ex As Exception
            ' The message joins the exception text with the inner exception's text. When there is
            ' no inner exception, the null-conditional operator adds nothing after the trailing
            ' space.
            XtraMessageBox.Show(Me, "Μη Αναμενόμενο Σφάλμα (Fr_Arxikopoihsh_View_Main)." & vbNewLine & "Σφάλμα: " & ex.Message & " " & ex.InnerException?.ToString, "Μήνυμα Σφάλματος", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

    ''' <summary>
    ''' Only reruns the data query. The columns and bands built above stay as they are.
    ''' </summary>
    Private Sub BTN_Refresh_ItemClick(sender As Object, e As ItemClickEventArgs) Handles BTN_Refresh.ItemClick
        Fr_Run_Refresh_Query()
    End Sub
End Class
