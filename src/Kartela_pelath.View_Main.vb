' Builds the read-only banded grid view that lists a customer's financial movements, and runs the
' refresh that fills it. Fr_Arxikopoihsh_View_Main clears the grid and sets GV_List options. It
' then creates thirteen columns under a single band and either restores a layout saved under the
' form name and view name or applies default colours, widths, alignment and footer summaries.
' BTN_Refresh_Grid_ItemClick checks the selected customer and date range, filling missing dates
' with defaults, and shows a wait form around Fr_Run_Refresh_Query that is closed whether the
' query succeeds or throws. Both methods report unexpected exceptions in a message box instead of
' letting them escape.
Imports DevExpress.Data
Imports DevExpress.Utils
Imports DevExpress.XtraEditors
Imports DevExpress.XtraEditors.Repository
Imports DevExpress.XtraGrid
Imports System.IO
Imports DevExpress.XtraGrid.Columns
Imports DevExpress.Spreadsheet
Imports DevExpress.XtraGrid.Views.BandedGrid
Imports DevExpress.XtraGrid.Views.Grid

Partial Public Class Kartela_pelath
    Inherits DevExpress.XtraEditors.XtraForm


    Private Sub Fr_Arxikopoihsh_View_Main()
        Try
            ' The grid is detached from its data before the view is rebuilt, so no rows are bound
            ' while columns are removed and recreated.
            Grid_List.DataSource = Nothing
            Grid_List.ViewCollection.Clear()

            '***** Δημιουργία View *****
            With GV_List
                ' This name is the second key passed to Load_Grid_Layout together with the form
                ' name, so changing it stops any earlier saved layout from being found.
                .Name = "View_Main"

                '----- Καθαρισμός View -----
                .Columns.Clear()
                ' Clearing columns and bands first lets the method run more than once without
                ' duplicating the thirteen columns or the band.
                .Bands.Clear()

                '----- Αποθήκευση Ρυθμίσεων Panel -----
                .OptionsLayout.StoreAllOptions = True
                ' With these store flags a saved layout carries appearance, data settings and
                ' format rules, which is why the defaults further down are applied only when no
                ' saved layout exists.
                .OptionsLayout.Columns.StoreAppearance = True

                '----- Αποθήκευση Εμφάνισης Panel ----- 
                .OptionsLayout.StoreVisualOptions = True
                .OptionsLayout.StoreAppearance = True

                '----- Αποθήκευση DataSetting Panel -----
                .OptionsLayout.StoreDataSettings = True

                '----- Αποθήκευση FormatRules Panel -----
                .OptionsLayout.StoreFormatRules = True

                .Appearance.FocusedRow.ForeColor = Color.Blue

                '***** Επιλογές Εμφάνισης *****
                .OptionsPrint.PrintDetails = True

                '----- Ενημέρωση Χρήστη για Αλλαγές στη Διάταξη -----
                .OptionsCustomization.AllowColumnMoving = False
                ' The user cannot reorder, sort, filter or group, so rows keep the order supplied
                ' by the data source, which the running balance column depends on.
                .OptionsCustomization.AllowSort = False
                .OptionsCustomization.AllowFilter = False
                .OptionsCustomization.AllowGroup = False

                '----- Μορφή Εμφάνισης Κουμπιών -----
                .OptionsView.ShowButtonMode = DevExpress.XtraGrid.Views.Base.ShowButtonModeEnum.ShowAlways

                '----- RowAutoHeight & ColumnAutoWidth -----
                .OptionsView.ColumnAutoWidth = False
                ' Row auto height lets the memo editor on the description and amount columns show
                ' several lines, while fixed column widths give horizontal scrolling instead of
                ' squeezing columns to fit.
                .OptionsView.RowAutoHeight = True
                .OptionsView.ColumnHeaderAutoHeight = DevExpress.Utils.DefaultBoolean.True

                '----- Εμφάνιση Panels -----
                .OptionsView.ShowFooter = True
                .OptionsView.ShowGroupPanel = False
                .OptionsView.GroupFooterShowMode = DevExpress.XtraGrid.Views.Grid.GroupFooterShowMode.VisibleIfExpanded
                .OptionsView.AllowCellMerge = False
                .OptionsView.EnableAppearanceEvenRow = True

                '----- Εμφάνιση Panel Φίλτρων -----
                .OptionsView.ShowFilterPanelMode = DevExpress.XtraGrid.Views.Base.ShowFilterPanelMode.Never

                '----- Επιπλέον Χαρακτηριστικά Menu -----
                .OptionsMenu.ShowGroupSummaryEditorItem = False
                .OptionsMenu.ShowAddNewSummaryItem = DevExpress.Utils.DefaultBoolean.False
                .OptionsMenu.ShowSummaryItemMode = DevExpress.Utils.DefaultBoolean.False

                .OptionsMenu.EnableFooterMenu = False
                .OptionsMenu.ShowConditionalFormattingItem = False

                '----- Χαρακτηριστικά Find Panel -----
                .OptionsFind.ShowFindButton = False
                ' The find panel is switched off; the behaviour and parser settings below have
                ' effect only if it is allowed again.
                .OptionsFind.AllowFindPanel = False
                .OptionsFind.ShowCloseButton = False
                .OptionsFind.Behavior = DevExpress.XtraEditors.FindPanelBehavior.Search
                .OptionsFind.ParserKind = DevExpress.Data.Filtering.FindPanelParserKind.[And]

                '----- Ενεργοποίηση Combo σε Cells -----
                .OptionsBehavior.EditorShowMode = EditorShowMode.MouseDownFocused

                '----- Panel Επεξεργασίας & Διαγραφής -----
                .OptionsBehavior.Editable = False 'Μη Δυνατότητα Επεξεργασίας
                ' Editable False together with ReadOnly True means cells are display-only, so the
                ' combo editor show mode above does not open editors for changes.
                .OptionsBehavior.ReadOnly = True  'Μόνο για Ανάγνωση

                '----- Χαρακτηριστικά Επιλεγμένων -----
                .OptionsSelection.MultiSelect = True
                ' Cell-based multi-selection lets the user select and copy a block of cells;
                ' column headers are left out of the copied text.
                .OptionsSelection.MultiSelectMode = DevExpress.XtraGrid.Views.Grid.GridMultiSelectMode.CellSelect

                '----- Εξαγωγή Συμπτύξιμων Πεδίων -----
                .OptionsClipboard.CopyColumnHeaders = DevExpress.Utils.DefaultBoolean.False

                '----- Δημιουργία Columns -----
                Dim Col1 As DevExpress.XtraGrid.Views.BandedGrid.BandedGridColumn = New BandedGridColumn With {.FieldName = "T01_Nr01_Παραστατικού", .Visible = False}
                ' The two document and receipt number fields are bound but hidden, so their values
                ' stay available to code reading rows without appearing on screen.
                Dim Col2 As DevExpress.XtraGrid.Views.BandedGrid.BandedGridColumn = New BandedGridColumn With {.FieldName = "T01_Nr01_Απόδειξης", .Visible = False}
                Dim Col3 As DevExpress.XtraGrid.Views.BandedGrid.BandedGridColumn = New BandedGridColumn With {.FieldName = "Ημερομηνία", .Visible = True}
                Dim Col4 As DevExpress.XtraGrid.Views.BandedGrid.BandedGridColumn = New BandedGridColumn With {.FieldName = "Ώρα", .Visible = True}
                Dim Col5 As DevExpress.XtraGrid.Views.BandedGrid.BandedGridColumn = New BandedGridColumn With {.FieldName = "Τύπος", .Visible = False}
                Dim Col6 As DevExpress.XtraGrid.Views.BandedGrid.BandedGridColumn = New BandedGridColumn With {.FieldName = "Παραστατικό", .Visible = True}
                ' Both the description and the amount-of-movement column use the memo editor,
                ' which together with row auto height lets long text wrap.
                Dim Col7 As DevExpress.XtraGrid.Views.BandedGrid.BandedGridColumn = New BandedGridColumn With {.FieldName = "Περιγραφή Κίνησης", .Visible = True, .ColumnEdit = Me.Col_Grid_Memo}
                Dim Col8 As DevExpress.XtraGrid.Views.BandedGrid.BandedGridColumn = New BandedGridColumn With {.FieldName = "Ποσό Κίνησης", .Visible = True, .ColumnEdit = Me.Col_Grid_Memo}
                Dim Col9 As DevExpress.XtraGrid.Views.BandedGrid.BandedGridColumn = New BandedGridColumn With {.FieldName = "Καθαρά", .Visible = True}
                Dim Col10 As DevExpress.XtraGrid.Views.BandedGrid.BandedGridColumn = New BandedGridColumn With {.FieldName = "Φ.Π.Α", .Visible = True}
                Dim Col11 As DevExpress.XtraGrid.Views.BandedGrid.BandedGridColumn = New BandedGridColumn With {.FieldName = "Χρέωση", .Visible = True}
                Dim Col12 As DevExpress.XtraGrid.Views.BandedGrid.BandedGridColumn = New BandedGridColumn With {.FieldName = "Πίστωση", .Visible = True}
                Dim Col13 As DevExpress.XtraGrid.Views.BandedGrid.BandedGridColumn = New BandedGridColumn With {.FieldName = "Προοδευτικό Υπόλοιπο", .Visible = True}

                ' Date and time are formatted from the value; a value of 5 March at 14:07:09 shows
                ' as 05/03/2024-style day/month/year in this column and 14:07:09 in the time
                ' column.
                Col3.DisplayFormat.FormatType = DevExpress.Utils.FormatType.DateTime
                Col3.DisplayFormat.FormatString = "dd/MM/yyyy"

                Col4.DisplayFormat.FormatType = DevExpress.Utils.FormatType.DateTime
                Col4.DisplayFormat.FormatString = "HH:mm:ss"

                ' The custom format uses the current culture's separators; 1234.5 appears as
                ' 1,234.50 € under comma grouping and a point decimal, or 1.234,50 € under the
                ' reverse.
                Col9.DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric
                Col9.DisplayFormat.FormatString = "#,0.00 €"
                Col10.DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric
                Col10.DisplayFormat.FormatString = "#,0.00 €"
                Col11.DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric
                Col11.DisplayFormat.FormatString = "#,0.00 €"
                Col12.DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric
                Col12.DisplayFormat.FormatString = "#,0.00 €"
                Col13.DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric
                Col13.DisplayFormat.FormatString = "#,0.00 €"

                '-----Δημιουργία Ομάδων (Bands) -----
                Dim Band_Οικονομικές_Κινήσεις As DevExpress.XtraGrid.Views.BandedGrid.GridBand = New GridBand With {
                    .Caption = "Οικονομικές Κινήσεις",
                    .Name = "Οικονομικές Κινήσεις",
                    .VisibleIndex = 0
                }
                ' The band header shows an icon taken from the project resources.
                Band_Οικονομικές_Κινήσεις.ImageOptions.Image = My.Resources.calculatenow_16x16

                ' The band is added to the view before columns are attached, so each column joins
                ' the view through its band.
                .Bands.AddRange(New GridBand() {Band_Οικονομικές_Κινήσεις})
                '----- Προσθήκη Columns στις Ομάδες -----
                Band_Οικονομικές_Κινήσεις.Columns.Add(Col1)
                Band_Οικονομικές_Κινήσεις.Columns.Add(Col2)
                Band_Οικονομικές_Κινήσεις.Columns.Add(Col3)
                Band_Οικονομικές_Κινήσεις.Columns.Add(Col4)
                Band_Οικονομικές_Κινήσεις.Columns.Add(Col5)
                Band_Οικονομικές_Κινήσεις.Columns.Add(Col6)
                Band_Οικονομικές_Κινήσεις.Columns.Add(Col7)
                Band_Οικονομικές_Κινήσεις.Columns.Add(Col8)
                Band_Οικονομικές_Κινήσεις.Columns.Add(Col9)
                Band_Οικονομικές_Κινήσεις.Columns.Add(Col10)
                Band_Οικονομικές_Κινήσεις.Columns.Add(Col11)
                Band_Οικονομικές_Κινήσεις.Columns.Add(Col12)
                Band_Οικονομικές_Κινήσεις.Columns.Add(Col13)


                '----- Επαναφορά Αποθηκευμένης Διάταξης Grid -----
                Dim Grid_Layout As Byte() = Load_Grid_Layout(Me.Name, .Name)

                ' Load_Grid_Layout returns Nothing when no layout exists; otherwise the bytes are
                ' restored after the columns and band exist, so the saved settings have a
                ' structure to apply to.
                If Grid_Layout IsNot Nothing Then 'Υπάρχει Αποθηκευμένη Διάταξη Grid
                    Dim Ms As New MemoryStream(Grid_Layout)
                    .RestoreLayoutFromStream(Ms)
                Else
                    '----- Ορισμός Χρώματος Ομάδας -----
                    Band_Οικονομικές_Κινήσεις.AppearanceHeader.BackColor = Color.Aquamarine

                    '----- Στοίχιση Ομάδας -----
                    For i As Integer = 0 To .Bands.Count - 1
                        ' Each band header is centred and bold, and its columns take the band's
                        ' back colour, so with one band every column header shows Aquamarine.
                        .Bands(i).AppearanceHeader.TextOptions.HAlignment = HorzAlignment.Center
                        .Bands(i).AppearanceHeader.FontStyleDelta = FontStyle.Bold
                        For j As Integer = 0 To .Bands(i).Columns.Count - 1
                            .Bands(i).Columns(j).AppearanceHeader.BackColor = .Bands(i).AppearanceHeader.BackColor
                            .Bands(i).Columns(j).AppearanceHeader.TextOptions.HAlignment = HorzAlignment.Center
                        Next
                    Next

                    ' Each base width is multiplied by MainForm.X_Ratio; with a ratio of 2 the
                    ' date column becomes 152 wide and the description column 1500.
                    .Columns("Ημερομηνία").Width = 76 * MainForm.X_Ratio
                    .Columns("Ώρα").Width = 44 * MainForm.X_Ratio
                    .Columns("Τύπος").Width = 140 * MainForm.X_Ratio
                    .Columns("Παραστατικό").Width = 400 * MainForm.X_Ratio
                    .Columns("Περιγραφή Κίνησης").Width = 750 * MainForm.X_Ratio
                    .Columns("Ποσό Κίνησης").Width = 220 * MainForm.X_Ratio
                    .Columns("Καθαρά").Width = 100 * MainForm.X_Ratio
                    .Columns("Φ.Π.Α").Width = 100 * MainForm.X_Ratio
                    .Columns("Χρέωση").Width = 100 * MainForm.X_Ratio
                    .Columns("Πίστωση").Width = 100 * MainForm.X_Ratio
                    .Columns("Προοδευτικό Υπόλοιπο").Width = 100 * MainForm.X_Ratio

                    ' Only date and time cells are centred; the other columns keep their default
                    ' alignment.
                    .Columns("Ημερομηνία").AppearanceCell.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
                    .Columns("Ώρα").AppearanceCell.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center

                    ' ----- Ρύθμιση Πεδίου Columns ----- 
                    .Columns("Παραστατικό").Summary.Add(New GridColumnSummaryItem(SummaryItemType.Count, "Παραστατικό", "# {0} # "))

                    ' Footer sums use the same two decimals as the cells; with a count summary on
                    ' the document column, 12 rows show as # 12 # in that footer.
                    .Columns("Χρέωση").Summary.Add(New GridColumnSummaryItem(SummaryItemType.Sum, "Χρέωση", "{0:0,#.00} € "))
                    .Columns("Πίστωση").Summary.Add(New GridColumnSummaryItem(SummaryItemType.Sum, "Πίστωση", "{0:0,#.00} € "))
                    .Columns("Καθαρά").Summary.Add(New GridColumnSummaryItem(SummaryItemType.Sum, "Καθαρά", "{0:0,#.00} € "))
                    .Columns("Φ.Π.Α").Summary.Add(New GridColumnSummaryItem(SummaryItemType.Sum, "Φ.Π.Α", "{0:0,#.00} € "))
                End If

            End With

        Catch ex As Exception
            ' Chr(13) and Chr(10) put the error text on a new line, and the inner exception is
            ' appended in full when present.
            XtraMessageBox.Show(Me, "Μη Αναμενόμενο Σφάλμα (Fr_Arxikopoihsh_View_Main)." & Chr(13) & Chr(10) & "Σφάλμα: " & ex.Message & " " & If(ex.InnerException IsNot Nothing, ex.InnerException.ToString(), ""), "Μήνυμα Σφάλματος", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

    ''' <summary>
    ''' Refreshes the grid for the customer chosen in Combo_Epwnymia between the two selected dates.
    ''' </summary>
    Private Sub BTN_Refresh_Grid_ItemClick(sender As Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles BTN_Refresh.ItemClick
        Try
            ' A missing, empty or non-numeric customer value ends the refresh silently, before any
            ' wait form is shown.
            If Me.Combo_Epwnymia.EditValue Is Nothing OrElse Me.Combo_Epwnymia.EditValue.ToString() = "" OrElse Not IsNumeric(Me.Combo_Epwnymia.EditValue.ToString()) Then
                Exit Try

            End If

            ' An empty start date becomes 1 January of the current year, and an empty end date
            ' below becomes the current date and time.
            If Me.Combo_Date_Apo.EditValue Is Nothing Then
                'Η Αρχική Ημερομηνία Ορίζει την 1μέρα Τρέχοντος Έτους
                Me.Combo_Date_Apo.EditValue = New Date(Date.Now.Year, 1, 1)
            End If

            If Me.Combo_Date_Ews.EditValue Is Nothing Then
                'Η Τελική Ημερομηνία Ορίζει την Τρέχουσα Ημερομηνία
                Me.Combo_Date_Ews.EditValue = Date.Now
            End If

            ' A start date after the end date, for example 1 March to 1 February, stops the
            ' refresh with a notice; a value that cannot be converted to a date throws and is
            ' reported by the Catch.
            If Me.Combo_Date_Apo.EditValue Is Nothing OrElse Me.Combo_Date_Ews.EditValue Is Nothing OrElse CDate(Me.Combo_Date_Apo.EditValue) > CDate(Me.Combo_Date_Ews.EditValue) Then
                XtraMessageBox.Show("Δεν έχετε ορίσει σωστές Ημερομηνίες", "Μήνυμα Ειδοποίησης", MessageBoxButtons.OK, MessageBoxIcon.Information)
                Exit Try
            End If

            ' The visibility check avoids opening a second wait form when one is already shown.
            If SplashScreenManager1.IsSplashFormVisible = False Then SplashScreenManager1.ShowWaitForm()
            SplashScreenManager1.SetWaitFormDescription("Αναζήτηση Δεδομένων σε εξέλιξη...")

            ' Fr_Run_Refresh_Query does the data loading while the wait form is visible; any
            ' exception it throws lands in the Catch below.
            Fr_Run_Refresh_Query()

            ' Exit Try still runs the Finally block, so the wait form is closed on a normal finish
            ' too.
            Exit Try

        Catch ex As Exception
            ' An error from the query ends the refresh with a message; the wait form is closed
            ' first so the message is not hidden behind it.
            If SplashScreenManager1.IsSplashFormVisible = True Then SplashScreenManager1.CloseWaitForm()
            XtraMessageBox.Show(Me, "Μη Αναμενόμενο Σφάλμα (BTN_Refresh_Grid_ItemClick)." & Chr(13) & Chr(10) & "Σφάλμα: " & ex.Message & " " & If(ex.InnerException IsNot Nothing, ex.InnerException.ToString(), ""), "Μήνυμα Σφάλματος", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Exit Try

        Finally
            ' On success this closes the wait form; after the Catch has already closed it, the
            ' visibility check prevents a second close.
            If SplashScreenManager1.IsSplashFormVisible = True Then SplashScreenManager1.CloseWaitForm()
        End Try
    End Sub

End Class
