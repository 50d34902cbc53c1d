' Builds and configures a banded grid view that lists subscription renewal records, and refreshes
' that list on demand. Fr_Grid_Arxikopoihsh_Analysis empties GV_Ananewseis, sets its options and
' creates columns in three bands. It then adds the view to Grid_List and asks Load_Grid_Layout for
' a saved layout keyed by the form name and view name. If that returns bytes, the saved layout is
' restored; otherwise default colours, widths, alignment and footer summaries are applied. Columns
' bind by FieldName, so the data loaded later by Fr_Load_SQL_Query must carry columns with exactly
' these Greek names. The refresh button shows a wait form around that reload and closes it whether
' the reload succeeds or fails.
Imports DevExpress.Utils
Imports DevExpress.XtraGrid.Columns
Imports DevExpress.XtraGrid.Views.Base
Imports DevExpress.XtraGrid.Views.Grid
Imports DevExpress.XtraGrid.Views.BandedGrid
Imports DevExpress.XtraBars
Imports DevExpress.XtraEditors
Imports MySql.Data.MySqlClient
Imports System.IO

Partial Public Class Syndromes_Send_Info
    Inherits DevExpress.XtraEditors.XtraForm

    ''' <summary>
    ''' Because Columns and Bands are cleared first, running this again starts from an empty view
    ''' rather than adding a second set of columns. Check_User_Access runs after the layout work, so
    ''' it acts on the final state of the view in both the restore and the default branch.
    ''' </summary>
    Private Sub Fr_Grid_Arxikopoihsh_Analysis()
        Try
            'Κύρια Λειτουργία: Αρχικοποίηση Τυπικού Πίνακα Λίστας Εγγραφών Ανανεώσεων Συνδρομής

            With GV_Ananewseis
                'Βασικό Ύφος Πίνακα
                .Name = "View_Ananewseis"
                ' The view Name set just above, together with the form's Name, is the key passed
                ' to Load_Grid_Layout below, so changing it changes which saved layout is
                ' requested.
                .ViewCaption = "Ανανεώσεις Συνδρομής"

                'Παράμετροι Διαμόρφωσης - Ρύθμισης Πίνακα
                .Columns.Clear()
                .Bands.Clear()
                ' These Store flags decide which settings a saved layout carries and which
                ' settings RestoreLayoutFromStream brings back. With StoreAllOptions on, view
                ' options, appearance and summaries come from the saved layout, not from this
                ' code.
                .OptionsLayout.StoreAllOptions = True
                .OptionsLayout.Columns.StoreAppearance = True
                .OptionsLayout.StoreVisualOptions = True
                .OptionsLayout.StoreAppearance = True
                .OptionsLayout.StoreDataSettings = True
                .OptionsLayout.StoreFormatRules = True

                'Το Χρώμα Γραμματοσειράς της Τρέχουσας Γραμμής
                .Appearance.FocusedRow.ForeColor = Color.Blue

                'Ρυθμίσεις Παραμέτρων Απεικόνισης Πίνακα
                .OptionsCustomization.AllowColumnMoving = True
                .OptionsCustomization.AllowSort = True
                ' Column header filtering is off. Searching is still available through the find
                ' panel configured below.
                .OptionsCustomization.AllowFilter = False
                .OptionsCustomization.AllowGroup = True

                .OptionsView.ShowButtonMode = ShowButtonModeEnum.ShowAlways
                ' Auto width is off so the fixed pixel widths set in the default branch are kept,
                ' and the view scrolls horizontally when the columns are wider than the grid.
                .OptionsView.ColumnAutoWidth = False
                .OptionsView.RowAutoHeight = True
                .OptionsView.ColumnHeaderAutoHeight = DefaultBoolean.True
                ' The footer row is required for the Count and Sum summaries added in the default
                ' branch to be visible.
                .OptionsView.ShowFooter = True 'Γραμμή Αποτελεσμάτων
                .OptionsView.ShowGroupPanel = False
                .OptionsView.GroupFooterShowMode = DevExpress.XtraGrid.Views.Grid.GroupFooterShowMode.VisibleIfExpanded
                .OptionsView.AllowCellMerge = False
                .OptionsView.EnableAppearanceEvenRow = True

                'Απαγόρευση Υποστήριξης των Περισσότερων Αθροισμάτων Displayed Area //Default//
                .OptionsMenu.ShowGroupSummaryEditorItem = False
                ' Summary and footer menus are hidden so users cannot add to or replace the three
                ' footer summaries defined below.
                .OptionsMenu.ShowAddNewSummaryItem = DefaultBoolean.False
                .OptionsMenu.ShowSummaryItemMode = DefaultBoolean.False
                .OptionsMenu.EnableFooterMenu = False
                .OptionsMenu.ShowConditionalFormattingItem = False

                'Λειτουργίες Εύρεσης Window Form Find Panel Εντός View Table
                .OptionsFind.ShowFindButton = True
                .OptionsFind.AllowFindPanel = True
                .OptionsFind.ShowCloseButton = True
                ' Search behaviour highlights matching text and keeps every row in view, unlike
                ' the Filter behaviour, which hides rows that do not match.
                .OptionsFind.Behavior = FindPanelBehavior.Search

                'Βασικές Ρυθμίσεις Συμπεριφοράς Πίνακα
                .OptionsBehavior.EditorShowMode = EditorShowMode.MouseDownFocused 'Επιλογή mode εμφάνισης editors Gridview.
                .OptionsBehavior.Editable = False 'Απενεργοποίηση Αλλαγών Εντός Πίνακα
                .OptionsBehavior.ReadOnly = True

                'Επιλογή Πολλαπλών Εγγραφών Εντός Gridview & Γραμμή Αθροισμάτων StatusBar
                .OptionsSelection.MultiSelect = True
                ' CellSelect lets users select a rectangular block of cells, not only whole rows.
                ' Combined with the clipboard setting below, copied cells carry no header line.
                .OptionsSelection.MultiSelectMode = GridMultiSelectMode.CellSelect

                'Ρυθμίσεις Λειτουργίας Clipboard.
                .OptionsClipboard.CopyColumnHeaders = DefaultBoolean.False
                .OptionsClipboard.PasteMode = DevExpress.Export.PasteMode.Update

                'Δημιουργία Νέων Επικεφαλίδων
                Dim Col_Code As New BandedGridColumn With {.FieldName = "Κωδ.", .Visible = True}
                ' This column is created but hidden, so it is bound to the data and can be shown
                ' again through the user's column customization.
                Dim Col_Syndromis_Code As New BandedGridColumn With {.FieldName = "Κωδ. Συνδρομής", .Visible = False}
                Dim Col_Start_Date As New BandedGridColumn With {.FieldName = "Ημ. Έναρξης", .Visible = True}
                Dim Col_End_Date As New BandedGridColumn With {.FieldName = "Ημ. Λήξης", .Visible = True}
                Dim Col_Type As New BandedGridColumn With {.FieldName = "Τύπος Ανανέωσης", .Visible = True}
                Dim Col_Time As New BandedGridColumn With {.FieldName = "Χρόνος Ανανέωσης", .Visible = True}
                Dim Col_Quantity As New BandedGridColumn With {.FieldName = "Ποσότητα", .Visible = True}
                Dim Col_Comments As New BandedGridColumn With {.FieldName = "Σχόλια", .Visible = True}
                ' The date format only applies when the bound value is a DateTime. A string value
                ' is shown unchanged.
                Col_Start_Date.DisplayFormat.FormatType = FormatType.DateTime
                Col_Start_Date.DisplayFormat.FormatString = "dd/MM/yyyy"
                Col_End_Date.DisplayFormat.FormatType = FormatType.DateTime
                Col_End_Date.DisplayFormat.FormatString = "dd/MM/yyyy"

                Dim Col_Buy_Price As New BandedGridColumn With {.FieldName = "Τιμή Αγοράς", .Visible = True}
                Dim Col_Sell_Price As New BandedGridColumn With {.FieldName = "Τιμή Πώλησης", .Visible = True}
                Dim Col_Total_Buy_Value As New BandedGridColumn With {.FieldName = "Σύνολο Αγοράς", .Visible = True}
                Dim Col_Total_Sell_Value As New BandedGridColumn With {.FieldName = "Σύνολο Πώλησης", .Visible = True}
                ' A value of 1234.5 is shown as "1,234.50 €". The group and decimal separators
                ' follow the current culture.
                Col_Buy_Price.DisplayFormat.FormatType = FormatType.Numeric : Col_Buy_Price.DisplayFormat.FormatString = "#,0.00 €"
                Col_Sell_Price.DisplayFormat.FormatType = FormatType.Numeric : Col_Sell_Price.DisplayFormat.FormatString = "#,0.00 €"
                Col_Total_Buy_Value.DisplayFormat.FormatType = FormatType.Numeric : Col_Total_Buy_Value.DisplayFormat.FormatString = "#,0.00 €"
                Col_Total_Sell_Value.DisplayFormat.FormatType = FormatType.Numeric : Col_Total_Sell_Value.DisplayFormat.FormatString = "#,0.00 €"

                Dim Col_Saving_Date As New BandedGridColumn With {.FieldName = "Ημ. Καταχώρησης", .Visible = True}
                Dim Col_Saving_User As New BandedGridColumn With {.FieldName = "Χρήστης Καταχώρησης", .Visible = True}
                Dim Col_Last_Change_Date As New BandedGridColumn With {.FieldName = "Ημ. Τελευταίας Τροποποίησης", .Visible = True}
                Dim Col_Last_Change_User As New BandedGridColumn With {.FieldName = "Χρήστης Τελευταίας Τροποποίησης", .Visible = True}
                Col_Saving_Date.DisplayFormat.FormatType = FormatType.DateTime
                Col_Saving_Date.DisplayFormat.FormatString = "dd/MM/yyyy HH:mm:ss"
                Col_Last_Change_Date.DisplayFormat.FormatType = FormatType.DateTime
                Col_Last_Change_Date.DisplayFormat.FormatString = "dd/MM/yyyy HH:mm:ss"

                'Δημιουργία Band Επικεφαλίδων
                Dim Band_Analysis_DATA As New GridBand With {.Caption = "Στοιχεία Ανανεώσεων Συνδρομής", .Name = "Στοιχεία Ανανεώσεων Συνδρομής", .VisibleIndex = 1}
                Dim Band_Economical_DATA As New GridBand With {.Caption = "Στοιχεία Οικονομικά", .Name = "Στοιχεία Οικονομικά", .VisibleIndex = 2}
                Dim Band_Registry_DATA As New GridBand With {.Caption = "Στοιχεία Εγγραφής", .Name = "Στοιχεία Εγγραφής", .VisibleIndex = 3, .Visible = False}
                Band_Analysis_DATA.ImageOptions.Image = My.Resources.monthview_16x16
                Band_Economical_DATA.ImageOptions.Image = My.Resources.coin_add
                Band_Registry_DATA.ImageOptions.Image = My.Resources.Record_Info_16x16

                'Προσθήκη Βασικού View Table Στη Συλλογή Των Gridviews Του Grid Control
                Grid_List.ViewCollection.Add(GV_Ananewseis)

                'Εισαγωγή των Band & Band Headers Εντός του GridView & Συσχέτιση Επικεφαλίδων με τα αντίστοιχα Band Headers.
                GV_Ananewseis.Bands.AddRange(New GridBand() {Band_Analysis_DATA, Band_Economical_DATA, Band_Registry_DATA})
                ' Attaching the columns to the bands also places them in the view's Columns
                ' collection. The .Columns.Item lookups by field name in the default branch rely
                ' on this.
                Band_Analysis_DATA.Columns.Add(Col_Code)
                Band_Analysis_DATA.Columns.Add(Col_Syndromis_Code)
                Band_Analysis_DATA.Columns.Add(Col_Start_Date)
                Band_Analysis_DATA.Columns.Add(Col_End_Date)
                Band_Analysis_DATA.Columns.Add(Col_Type)
                Band_Analysis_DATA.Columns.Add(Col_Time)
                Band_Analysis_DATA.Columns.Add(Col_Quantity)
                Band_Analysis_DATA.Columns.Add(Col_Comments)

                Band_Economical_DATA.Columns.Add(Col_Buy_Price)
                Band_Economical_DATA.Columns.Add(Col_Sell_Price)
                Band_Economical_DATA.Columns.Add(Col_Total_Buy_Value)
                Band_Economical_DATA.Columns.Add(Col_Total_Sell_Value)

                Band_Registry_DATA.Columns.Add(Col_Saving_Date)
                Band_Registry_DATA.Columns.Add(Col_Saving_User)
                Band_Registry_DATA.Columns.Add(Col_Last_Change_Date)
                Band_Registry_DATA.Columns.Add(Col_Last_Change_User)

                '****************************************
                'Αποθήκευση Προσωποποιημένης Διάταξης Gridview & Επαναφορά της Διάταξης Στην Παρούσα Κλήση Του Προγράμματος.
                '****************************************
                Dim My_GridView_Style_Byte_Array As Byte() = Load_Grid_Layout(Me.Name, .Name)

                ' When a saved layout exists, every default below is skipped, including the footer
                ' summaries. Users with a saved layout therefore do not see later changes to these
                ' defaults.
                If My_GridView_Style_Byte_Array IsNot Nothing Then 'Υπάρχει Αποθηκευμένο Προσωποποιημένο Στυλ Πίνακα.
                    Dim memoryStream As New MemoryStream(My_GridView_Style_Byte_Array)
                    .RestoreLayoutFromStream(memoryStream) 'Επαναφορά Gridview Layout Από Το Προσωποποιημένο Αποθηκευμένο Ύφος Πίνακα.
                Else 'Δεν Υπάρχει Αποθηκευμένο Προσωποποιημένο Στυλ Πίνακα. 
                    'Μορφοποίηση Headers Bands & Columns Header Μεμονωμένα.
                    '-------------------------------------------------------
                    'Bands Background Color
                    Band_Analysis_DATA.AppearanceHeader.BackColor = Color.Bisque
                    ' Band colours must be set before the loop below, because that loop copies
                    ' each band's header colour onto its column headers.
                    Band_Economical_DATA.AppearanceHeader.BackColor = Color.LightYellow
                    Band_Registry_DATA.AppearanceHeader.BackColor = Color.SkyBlue

                    ' For each band, the header is centred and bolded. Each of its columns then
                    ' gets the band's header colour and centred header text.
                    For i = 0 To .Bands.Count - 1
                        .Bands.Item(i).AppearanceHeader.TextOptions.HAlignment = HorzAlignment.Center
                        .Bands.Item(i).AppearanceHeader.FontStyleDelta = FontStyle.Bold

                        For k = 0 To .Bands.Item(i).Columns.Count - 1
                            .Bands.Item(i).Columns.Item(k).AppearanceHeader.BackColor = .Bands.Item(i).AppearanceHeader.BackColor
                            .Bands.Item(i).Columns.Item(k).AppearanceHeader.TextOptions.HAlignment = HorzAlignment.Center
                        Next
                    Next

                    ' Widths are scaled by MainForm.X_Ratio and rounded with CInt, which rounds
                    ' halves to even. For example, 80 × 1.25 gives 100, and 70 × 1.25 = 87.5 gives
                    ' 88.
                    .Columns.Item("Κωδ.").Width = CInt(80 * MainForm.X_Ratio)

                    .Columns.Item("Κωδ. Συνδρομής").Width = CInt(70 * MainForm.X_Ratio)

                    .Columns.Item("Ημ. Έναρξης").Width = CInt(90 * MainForm.X_Ratio)

                    .Columns.Item("Ημ. Λήξης").Width = CInt(90 * MainForm.X_Ratio)

                    .Columns.Item("Τύπος Ανανέωσης").Width = CInt(90 * MainForm.X_Ratio)

                    .Columns.Item("Χρόνος Ανανέωσης").Width = CInt(90 * MainForm.X_Ratio)

                    .Columns.Item("Ποσότητα").Width = CInt(70 * MainForm.X_Ratio)

                    ' Every name passed to .Columns.Item here must equal a FieldName declared
                    ' above. A mismatch makes the statement fail, and control jumps to the Catch
                    ' below.
                    .Columns.Item("Σχόλια").Width = CInt(260 * MainForm.X_Ratio)

                    .Columns.Item("Ημ. Έναρξης").AppearanceCell.TextOptions.HAlignment = HorzAlignment.Center
                    .Columns.Item("Ημ. Λήξης").AppearanceCell.TextOptions.HAlignment = HorzAlignment.Center
                    .Columns.Item("Τύπος Ανανέωσης").AppearanceCell.TextOptions.HAlignment = HorzAlignment.Center
                    .Columns.Item("Χρόνος Ανανέωσης").AppearanceCell.TextOptions.HAlignment = HorzAlignment.Center
                    .Columns.Item("Ποσότητα").AppearanceCell.TextOptions.HAlignment = HorzAlignment.Center
                    ' The money columns are right-aligned by default, so only their widths are set
                    ' here.
                    .Columns.Item("Τιμή Αγοράς").Width = CInt(100 * MainForm.X_Ratio)
                    .Columns.Item("Τιμή Πώλησης").Width = CInt(100 * MainForm.X_Ratio)
                    .Columns.Item("Σύνολο Αγοράς").Width = CInt(100 * MainForm.X_Ratio)
                    .Columns.Item("Σύνολο Πώλησης").Width = CInt(100 * MainForm.X_Ratio)

                    .Columns.Item("Ημ. Καταχώρησης").Width = CInt(120 * MainForm.X_Ratio)
                    .Columns.Item("Χρήστης Καταχώρησης").Width = CInt(110 * MainForm.X_Ratio)
                    .Columns.Item("Ημ. Τελευταίας Τροποποίησης").Width = CInt(120 * MainForm.X_Ratio)
                    .Columns.Item("Χρήστης Τελευταίας Τροποποίησης").Width = CInt(110 * MainForm.X_Ratio)

                    .Columns.Item("Ημ. Καταχώρησης").AppearanceCell.TextOptions.HAlignment = HorzAlignment.Center
                    .Columns.Item("Ημ. Τελευταίας Τροποποίησης").AppearanceCell.TextOptions.HAlignment = HorzAlignment.Center

                    '-----------------------------------------------

                    '*********************************************
                    '------Βασικά Custom Summary Footer Table-----
                    '*********************************************
                    'Κωδικός Εγγραφής //Default//
                    .Columns.Item("Κωδ.").Summary.Add(New DevExpress.XtraGrid.GridColumnSummaryItem(DevExpress.Data.SummaryItemType.Count, "Κωδ. Εγγραφής", "# {0} # "))

                    'Σύνολο Αγοράς //Numeric Value//
                    .Columns.Item("Σύνολο Αγοράς").Summary.Add(New DevExpress.XtraGrid.GridColumnSummaryItem(DevExpress.Data.SummaryItemType.Sum, "Σύνολο Αγοράς", "{0:0,#.00} € "))

                    'Σύνολο Πώλησης //Numeric Value//
                    .Columns.Item("Σύνολο Πώλησης").Summary.Add(New DevExpress.XtraGrid.GridColumnSummaryItem(DevExpress.Data.SummaryItemType.Sum, "Σύνολο Πώλησης", "{0:0,#.00} € "))

                End If
            End With

            ' Called with the current user and two fixed strings, after the layout is final in
            ' both branches, so nothing earlier in this method overrides its effect on the view.
            Check_User_Access(MainForm.Username, "Συνδρομητικές Υπηρεσίες", "Προβολή Extra Οικονομικών Στοιχείων")

        Catch ex As Exception
            ' Any failure shows a message with the inner exception text appended when one exists.
            ' The view keeps whatever configuration was applied before the failing step.
            XtraMessageBox.Show("Μη Αναμενόμενο Σφάλμα (Fr_Grid_Arxikopoihsh_Analysis)." & vbCrLf & "Σφάλμα: " & ex.Message & " " & If(ex.InnerException IsNot Nothing, ex.InnerException.ToString, ""), "Μήνυμα Σφάλματος", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

    ''' <summary>
    ''' Reloads the list through Fr_Load_SQL_Query while a wait form is shown.
    ''' </summary>
    Private Sub BTN_Refresh_ItemClick(sender As Object, e As ItemClickEventArgs) Handles BTN_Refresh.ItemClick
        Try
            'Κύρια Λειτουργία: Ανανέωση Λίστας Εγγραφών Εντός του Πίνακα Grid & Επαναφόρτωση Των Εγγραφών Βάσει Των Παραμέτρων Φιλτραρίσματος

            'Έλεγχος Αν Είναι Ενεργή Η Splash Εντός του UI
            If Not SplashScreenManager1.IsSplashFormVisible Then
                SplashScreenManager1.ShowWaitForm()
            End If
            SplashScreenManager1.SetWaitFormDescription("Ανανέωση λίστας σε εξέλιξη...")

            'Καθαρισμός Τρέχουσας Φόρτωσης & Ανανέωση με Τα Ενημερωμένα Δεδομένα.
            Call Fr_Load_SQL_Query()

        Catch ex As Exception
            ' The wait form is closed before the message box appears, so the message is not left
            ' behind it. The Finally block checks visibility again, so it does not close the form
            ' a second time.
            If SplashScreenManager1.IsSplashFormVisible Then SplashScreenManager1.CloseWaitForm()
            ' After a failed reload the grid is unbound, so rows from the previous load are not
            ' left on screen as if they were current.
            Grid_List.DataSource = Nothing
            XtraMessageBox.Show("Μη Αναμενόμενο Σφάλμα (BTN_Refresh_ItemClick)." & vbCrLf & "Σφάλμα: " & ex.Message & " " & If(ex.InnerException IsNot Nothing, ex.InnerException.ToString, ""), "Μήνυμα Σφάλματος", MessageBoxButtons.OK, MessageBoxIcon.Error)

        Finally
            ' Finally also runs after a successful reload, so the wait form is closed on every
            ' path out of this handler.
            If SplashScreenManager1.IsSplashFormVisible Then SplashScreenManager1.CloseWaitForm()

        End Try
    End Sub

End Class
