' Shows the help-file records of the m1_b2b_helpfiles table in a banded, read-only DevExpress
' grid, and lets the user add, edit or delete records, save named row filters, copy cells and
' export the list. On load the ribbon is set up, the user's saved filters are read, the view is
' rebuilt and the list is queried. All of these share one DataSet: its View_Main table is the
' grid's data source, and every add, edit or delete patches that table in place instead of
' querying the whole list again. The grid layout is stored per form name and view name: it is
' written when the form closes and read back each time the view is built. Edits and deletes lock
' the record in SQL_Table_Name first and unlock it afterwards.
Imports System.ComponentModel
Imports System.Globalization
Imports System.IO
Imports DevExpress.Utils.Menu
Imports DevExpress.XtraBars
Imports DevExpress.XtraBars.Ribbon
Imports DevExpress.XtraBars.Ribbon.ViewInfo
Imports DevExpress.XtraEditors
Imports DevExpress.Data.Filtering
Imports DevExpress.XtraGrid
Imports DevExpress.XtraGrid.Columns
Imports DevExpress.XtraGrid.Views.Grid
Imports DevExpress.XtraGrid.Views.BandedGrid
Imports DevExpress.XtraGrid.Views.Base
Imports DevExpress.XtraGrid.Views.Layout
Imports DevExpress.Utils

''' <summary>
''' Shared state: TMP_DataSet holds the View_Main, View_Main_Edited_Rows and Filters tables.
''' Query_GV_List keeps the list query with its placeholders, and is empty until the first refresh.
''' SQL_Table_Name names the table for record locking. Copy_Headers_Enabled remembers the
''' header-copy choice between context menus. In Grid_Image_Checkbox, "T" shows as checked, "F" as
''' unchecked and "Pending" as grayed.
''' </summary>
Public Class Settings_M1_B2B_HelpFiles

#Region "Εντολές Κατά το Άνοιγμα της Φόρμας (Formular_Load)"
    'Μεταβλητές Μορφομετατροπέων (Formatters)
    Private ReadOnly GR_Culture As CultureInfo = CultureInfo.CreateSpecificCulture("el-GR")
    Private ReadOnly US_Culture As CultureInfo = CultureInfo.CreateSpecificCulture("En-Us")

    'Μεταβλητές Dataset
    Private ReadOnly TMP_DataSet As New DataSet

    'Μεταβλητή για έλεγχο επικόλλησης Copy_Paste
    Dim Copy_Headers_Enabled As Boolean = False

    'Μεταβλητές για την διαχείριση του QUery του GridView
    Dim Query_GV_List As String = ""

    'Μεταβλητή Αναφορά Πίνακα SQL
    Dim SQL_Table_Name As String = "m1_b2b_helpfiles"

    'Γραμματοσειρά κελιών Footer
    Private ReadOnly Footer_Font As New Font("Tahoma", 10, FontStyle.Bold)

    'Repository Checkbox για το Grid
    Private ReadOnly Grid_Image_Checkbox As New DevExpress.XtraEditors.Repository.RepositoryItemCheckEdit With {
        .AllowGrayed = True,
        .ValueChecked = "T",
        .ValueUnchecked = "F",
        .ValueGrayed = "Pending",
        .Caption = "",
        .GlyphAlignment = HorzAlignment.Near,
        .ContentAlignment = HorzAlignment.Center}

    ''' <summary>
    ''' The order of the calls matters. The filter lookup must be filled before the view is built,
    ''' and the view must exist, with its columns named after the query aliases, before the refresh
    ''' binds data to it.
    ''' </summary>
    Private Sub Settings_M1_B2B_HelpFiles_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        ' Any exception from the three setup calls or from the refresh is reported here. Loading
        ' then stops, and the form stays open without data.
        Try

            'Ενεργοποίηση Transparency Splash Screen
            Application.DoEvents()

            'Κάνουμε το Ribbon Control, να εμφανίζεται σε διαφορετικά χρώματα...
            Call Fr_Load_Defaults()

            'Φορτώνουμε τα φίλτρα από το Database...
            Call Fr_Load_Row_Filters()

            'Φορτώνουμε το Main View...
            Call Fr_Arxikopoihsh_View_Main()

            'Εκτελούμε Ανανέωση αποτελεσμάτων (Click στο BTN_Refresh)
            BTN_Refresh.PerformClick()

        Catch ex As Exception
            XtraMessageBox.Show(Me, "Μη Αναμενόμενο Σφάλμα (Settings_M1_Akoustika_Ylika_Load)." & vbNewLine &
                                "Σφάλμα: " & ex.Message & " " & If(ex.InnerException IsNot Nothing, ex.InnerException.ToString, ""), "Μήνυμα Σφάλματος",
                                MessageBoxButtons.OK, MessageBoxIcon.Error)
            Exit Sub
        End Try

    End Sub

    'Εντολές κατά το Κλείσιμο της Φόρμας (Form_Closing)
    Private Sub Settings_M1_B2B_HelpFiles_FormClosing(sender As Object, e As FormClosingEventArgs) Handles MyBase.FormClosing

        'Απενεργοποιούμε την εμφάνιση όλων των φίλτρων, ώστε να αποθηκευτεί το layout με τoυς κανονικούς χρωματισμούς...
        Chk_Show_Find.Checked = False
        ' Turning the two checks off runs their CheckedChanged handlers. These hide the find
        ' panel, clear the find text and column filters, and remove the auto-filter row, so none
        ' of that goes into the layout saved below.
        Chk_Show_Row_Filters.Checked = False

        'Αποθηκεύουμε το Layout του Form...
        For Each View As Object In Grid_List.ViewCollection
            ' Each view is saved on its own, so an exception for one view is ignored and the loop
            ' goes on with the next.
            Try

                Dim myStream As MemoryStream = New MemoryStream
                ' The layout is written as bytes into a memory stream and stored under the form
                ' name plus the view name, for example this form's name with "View_Main".
                ' Fr_Arxikopoihsh_View_Main reads it back with the same pair of keys.
                TryCast(View, BandedGridView).SaveLayoutToStream(myStream)

                'Αποθήκευση Layout στο Database...
                Call Save_Grid_Layout(Name, TryCast(View, BandedGridView).Name, myStream.ToArray())

            Catch ex As Exception

            End Try
        Next

        'Καθαρισμός Μνήμης
        Me.Dispose()
    End Sub

    'Διαδικασία Φόρτωσης - Εφαρμογή Layout
    Private Sub Fr_Load_Defaults()
        ' Each failure is reported in a message box and then ends the method.
        Try

            'Απενεργοποίηση Quick Customization Toolbar
            RibbonControl1.ShowToolbarCustomizeItem = False

        Catch ex As Exception
            XtraMessageBox.Show(Me, "Μη Αναμενόμενο Σφάλμα (Fr_Load_Defaults)." & vbNewLine &
                                "Σφάλμα: " & ex.Message & " " & If(ex.InnerException IsNot Nothing, ex.InnerException.ToString, ""), "Μήνυμα Σφάλματος",
                                MessageBoxButtons.OK, MessageBoxIcon.Error)
            Exit Sub
        End Try

    End Sub

    'Αρχικοποίηση Πίνακα Αποτελεσμάτων
    Private Sub Fr_Arxikopoihsh_View_Main()
        ' Rebuilds the main view from nothing each time it is called, both on load and on layout
        ' restore. Any saved layout is applied afterwards, so it overrides the defaults set here.
        Try

            'Αρχικοποιούμε το GridView
            Grid_List.DataSource = Nothing
            ' The data source and the view collection are cleared first, so the columns and bands
            ' can be rebuilt without the old binding or old views left over.
            Grid_List.ViewCollection.Clear()
            Dim View As BandedGridView = GV_List
            ' The name "View_Main" is the key for layout storage and the case tested in
            ' GV_List_PopupMenuShowing. Renaming it orphans the saved layouts and removes the
            ' record actions from the row menu.
            View.Name = "View_Main"
            View.Columns.Clear()
            View.Bands.Clear()

            'Ενεργοποιούμε το Layout του Πίνακα...
            View.OptionsLayout.StoreAllOptions = True
            ' These flags put appearance, visual options, data settings and format rules into the
            ' saved layout, so a restored layout brings back colours, widths and summaries as well
            ' as column order.
            View.OptionsLayout.Columns.StoreAppearance = True
            View.OptionsLayout.StoreVisualOptions = True
            View.OptionsLayout.StoreAppearance = True
            View.OptionsLayout.StoreDataSettings = True
            View.OptionsLayout.StoreFormatRules = True

            'Ενεργοποιούμε την εμφάνιση με χρωματισμό στο Selected Row...
            View.Appearance.FocusedRow.ForeColor = Color.Blue

            'Εκτύπωση Λεπτομερειών
            View.OptionsPrint.PrintDetails = True

            'Επιτρέπουμε το SORT αλλά απενεργοποιούμε το Filter στον πίνακα Main View....
            View.OptionsCustomization.AllowColumnMoving = True
            View.OptionsCustomization.AllowSort = True
            ' Filtering starts off. Chk_Show_Row_Filters_CheckedChanged switches it on and off
            ' together with the auto-filter row.
            View.OptionsCustomization.AllowFilter = False
            View.OptionsCustomization.AllowGroup = True

            'Εμφάνιση των κουμπιών των κελιών πάντα...
            View.OptionsView.ShowButtonMode = ShowButtonModeEnum.ShowAlways

            'Orizontal Scrolling...
            View.OptionsView.ColumnAutoWidth = False

            'Autosize Row's Basei Periexomenou
            View.OptionsView.RowAutoHeight = True

            'Autosize Column's Me to megethos tou keimenou
            View.OptionsView.ColumnHeaderAutoHeight = DevExpress.Utils.DefaultBoolean.True

            'Ενεργοποίηση του Footer
            View.OptionsView.ShowFooter = True

            'Εμφανίζουμε το πάνω Panel Group...
            View.OptionsView.ShowGroupPanel = True
            ' Group footers show only for expanded groups. These are the cells that
            ' GV_List_CustomDrawRowFooterCell paints.
            View.OptionsView.GroupFooterShowMode = GroupFooterShowMode.VisibleIfExpanded
            View.OptionsView.AllowCellMerge = False

            'Χρωματισμός Εναλλάξ Grid Lines...
            View.OptionsView.EnableAppearanceEvenRow = True

            'Απενεργοποιούμε το Show Group Summary Item στο context Menu...
            View.OptionsMenu.ShowGroupSummaryEditorItem = False

            'Απενεργοποίηση του Add Summary Item στο context Menu...
            View.OptionsMenu.ShowAddNewSummaryItem = DevExpress.Utils.DefaultBoolean.False

            'Footer Change Σειράς Πράξης Διαχείριση Totals...
            View.OptionsMenu.ShowSummaryItemMode = DevExpress.Utils.DefaultBoolean.False

            'Απενεργοποίηση του Footer Menu...
            View.OptionsMenu.EnableFooterMenu = False

            'OptionsMenu.ShowConditionalFormattingItem
            View.OptionsMenu.ShowConditionalFormattingItem = False

            'Απενεργοποίησε το Panel Αναζήτησης...
            View.OptionsFind.ShowFindButton = False
            ' The find panel cannot be opened from the grid itself. Only Chk_Show_Find shows it,
            ' by setting AlwaysVisible.
            View.OptionsFind.AllowFindPanel = False
            View.OptionsFind.ShowCloseButton = False
            ' Search mode highlights matches without hiding rows, and the And parser makes every
            ' typed word match. Find_Type_EditValueChanged switches between Search and Filter.
            View.OptionsFind.Behavior = FindPanelBehavior.Search
            View.OptionsFind.ParserKind = FindPanelParserKind.And

            'Απενεργοποίησε τη δυνατότητα Editing..
            View.OptionsBehavior.EditorShowMode = EditorShowMode.MouseDownFocused
            ' With Editable off, all changes go through the add/edit dialog and never through the
            ' grid cells.
            View.OptionsBehavior.Editable = False   'Πίνακας σε ΑΠΕΝΕΡΓΟΠΟΙΗΜΕΝΗ ΛΕΙΤΟΥΡΓΙΑ Editable.
            View.OptionsBehavior.ReadOnly = False

            'Εμφάνιση Υπολογισμού Επιλεγμένων Κελιών (Sum - Avg)
            View.OptionsSelection.MultiSelect = True
            ' Selecting single cells across several rows lets the copy commands copy any block of
            ' cells.
            View.OptionsSelection.MultiSelectMode = GridMultiSelectMode.CellSelect

            'Ρυθμίσεις Copy-Paste (Headers)...
            View.OptionsClipboard.CopyColumnHeaders = DefaultBoolean.False

            'Λειτουργία Επικόλλησης
            View.OptionsClipboard.PasteMode = DevExpress.Export.PasteMode.Update

            'Εισαγωγή στηλών
            Dim Col_1 As New BandedGridColumn With {.FieldName = "Κωδ.", .Visible = True}
            ' Each FieldName must match a column alias of the SELECT in Fr_Load_SQL_Query exactly,
            ' including the dot and the accents. A column whose name does not match stays empty.
            Dim Col_2 As New BandedGridColumn With {.FieldName = "Περιγραφή", .Visible = True}

            Dim Col_3 As New BandedGridColumn With {.FieldName = "Ημ. Καταχώρησης", .Visible = True}
            Dim Col_4 As New BandedGridColumn With {.FieldName = "Χρήστης Καταχώρησης", .Visible = True}
            Dim Col_5 As New BandedGridColumn With {.FieldName = "Ημ. Τροποποίησης", .Visible = True}
            Dim Col_6 As New BandedGridColumn With {.FieldName = "Χρήστης Τροποποίησης", .Visible = True}

            'Ορισμός Ημ. Ώρας
            Col_3.DisplayFormat.FormatType = FormatType.DateTime
            ' The two date columns get their value from CAST(CONCAT(date, ' ', time) AS DATETIME)
            ' in the query. This format shows the date and the time down to the second in
            ' day/month/year order.
            Col_3.DisplayFormat.FormatString = "dd/MM/yyyy HH:mm:ss"

            Col_5.DisplayFormat.FormatType = FormatType.DateTime
            Col_5.DisplayFormat.FormatString = "dd/MM/yyyy HH:mm:ss"

            'Προσθέτουμε Ομαδοποίηση
            Dim Band_1 As New GridBand With {.Caption = "Στοιχεία Αρχείων Οδηγιών", .Name = "Στοιχεία Αρχείων Οδηγιών", .VisibleIndex = 0}
            ' Band_1 holds the code and the description, and Band_2 holds the audit columns for
            ' creation and change. The band names also identify the bands inside the saved layout.
            Dim Band_2 As New GridBand With {.Caption = "Στοιχεία Εγγραφής", .Name = "Στοιχεία Εγγραφής", .VisibleIndex = 1, .Visible = True}

            'Εισαγωγή εικόνων Header Ομαδοποίησης...
            Band_1.ImageOptions.Image = My.Resources.rulerhorizontal_16x16
            Band_2.ImageOptions.Image = My.Resources.Record_Info_16x16

            'Προσθήκη Ομαδοποίησης
            Grid_List.ViewCollection.Add(View)
            ' The view must be in the ViewCollection and own its bands before columns are added to
            ' them. Columns added to a band also join the view's Columns collection, which the
            ' width lookups below rely on.
            View.Bands.AddRange({Band_1, Band_2})

            Band_1.Columns.Add(Col_1)
            Band_1.Columns.Add(Col_2)

            Band_2.Columns.Add(Col_3)
            Band_2.Columns.Add(Col_4)
            Band_2.Columns.Add(Col_5)
            Band_2.Columns.Add(Col_6)

            'Φόρτωση Layout
            Dim LayoutData As Byte() = Load_Grid_Layout(Name, View.Name)

            'Εφαρμογή Layout αν αυτό υπάρχει...
            If LayoutData IsNot Nothing Then
                Dim myStream As New MemoryStream(LayoutData)
                ' A stored layout replaces all the defaults in the Else branch, including widths,
                ' colours and summaries, because the StoreAllOptions flags above saved them too.
                View.RestoreLayoutFromStream(myStream)

            Else

                'Alignment Category Bands...
                Band_1.AppearanceHeader.BackColor = Color.Aquamarine
                ' These band colours are copied to every column header below. The custom-draw
                ' handlers then reuse them for the customization form and for the footer cell
                ' fill.
                Band_2.AppearanceHeader.BackColor = Color.LightBlue

                'Εφαρμογή Alignment στις Κατηγορίες...
                For i = 0 To View.Bands.Count - 1
                    View.Bands(i).AppearanceHeader.TextOptions.HAlignment = HorzAlignment.Center
                    View.Bands(i).AppearanceHeader.FontStyleDelta = FontStyle.Bold
                    For k = 0 To View.Bands(i).Columns.Count - 1
                        ' Each column header takes its band's header colour, so the columns under
                        ' Band_1 are aquamarine and those under Band_2 are light blue.
                        View.Bands(i).Columns(k).AppearanceHeader.BackColor = View.Bands(i).AppearanceHeader.BackColor
                        View.Bands(i).Columns(k).AppearanceHeader.TextOptions.HAlignment = HorzAlignment.Center
                    Next
                Next

                'Allign Grid Text Εμφάνισης
                View.Columns("Κωδ.").Width = CInt(70 * MainForm.X_Ratio)
                ' Widths scale with MainForm.X_Ratio. For example, with a ratio of 1.25 this
                ' column is CInt(300 × 1.25) = 375 pixels and the code column is CInt(87.5) = 88.
                View.Columns("Περιγραφή").Width = CInt(300 * MainForm.X_Ratio)

                View.Columns("Ημ. Καταχώρησης").Width = CInt(110 * MainForm.X_Ratio)
                View.Columns("Χρήστης Καταχώρησης").Width = CInt(110 * MainForm.X_Ratio)
                View.Columns("Ημ. Τροποποίησης").Width = CInt(110 * MainForm.X_Ratio)
                View.Columns("Χρήστης Τροποποίησης").Width = CInt(110 * MainForm.X_Ratio)

                'Ενεργοποίηση ημερομηνίας στη μορφή dd/mm/yyyy
                View.Columns("Ημ. Καταχώρησης").AppearanceCell.TextOptions.HAlignment = HorzAlignment.Center
                View.Columns("Ημ. Τροποποίησης").AppearanceCell.TextOptions.HAlignment = HorzAlignment.Center

                ' The footer counts the rows by the code column. With 12 rows the format gives "#
                ' 12 # ". GV_List_CustomDrawFooterCell then paints this cell.
                View.Columns("Κωδ.").Summary.Add(New GridColumnSummaryItem(DevExpress.Data.SummaryItemType.Count, "Κωδ.", "# {0} # "))

                'Αλλαγή Caption της Σειράς Πράξης, οταν υπάρχει SUMMARY (ΜΟΝΟ στο Footer)
                View.GroupSummary.Clear()
                ' The same count is also shown per group, in the group footer drawn by
                ' GV_List_CustomDrawRowFooterCell. Clearing first stops a second call from adding
                ' a duplicate item.
                View.GroupSummary.Add(New GridGroupSummaryItem(DevExpress.Data.SummaryItemType.Count, "Κωδ.", View.Columns("Κωδ."), "# {0} # "))

            End If

        Catch ex As Exception
            XtraMessageBox.Show(Me, "Μη Αναμενόμενο Σφάλμα (Fr_Arxikopoihsh_View_Main)." & vbNewLine &
                                "Σφάλμα: " & ex.Message & " " & If(ex.InnerException IsNot Nothing, ex.InnerException.ToString, ""), "Μήνυμα Σφάλματος",
                                MessageBoxButtons.OK, MessageBoxIcon.Error)
            Exit Sub
        End Try

    End Sub

#End Region

#Region "Φόρμα Αναζήτησης Δεδομένων (Main View)"

    'Ανανέωση Αποτελεσμάτων Πίνακα Dashboard
    Private Sub BTN_Refresh_Grid_ItemClick(sender As Object, e As ItemClickEventArgs) Handles BTN_Refresh.ItemClick
        ' Runs synchronously. The load handler and the layout restore use PerformClick, so they
        ' also get the wait form and the requery.
        Try

            'Ενημέρωση για αναμονή ενώ εκτελείται το νέο Query
            If Not SplashScreenManager1.IsSplashFormVisible Then SplashScreenManager1.ShowWaitForm()
            SplashScreenManager1.SetWaitFormDescription("Ανανέωση λίστας σε εξέλιξη...")

            'Φορτώνουμε το SQL Query...
            Call Fr_Load_SQL_Query()

        Catch ex As Exception
            XtraMessageBox.Show(Me, "Μη Αναμενόμενο Σφάλμα (BTN_Refresh_ItemClick)." & vbNewLine &
                                    "Σφάλμα: " & ex.Message & " " & If(ex.InnerException IsNot Nothing, ex.InnerException.ToString, ""), "Μήνυμα Σφάλματος",
                                    MessageBoxButtons.OK, MessageBoxIcon.Error)

        Finally
            ' Finally closes the wait form whether the query worked or failed, and the
            ' IsSplashFormVisible check stops a second close.
            If SplashScreenManager1.IsSplashFormVisible Then SplashScreenManager1.CloseWaitForm() 'Κλείσιμο μηνύματος περιμένετε...
        End Try

    End Sub

    'Φόρτωμα του SELECT Query στο Grid_List View_Main
    Private Sub Fr_Load_SQL_Query()
        ' Keeps the full template in Query_GV_List. Fr_Search_After_Add_Edit_GV_List later fills
        ' in the same placeholders to read single rows, and the edit and delete checks take an
        ' empty Query_GV_List to mean the list was never loaded.
        Try

            'Βασικό SELECT Statement
            Query_GV_List =
                "SELECT
                    nr01                        AS `Κωδ.`,
                    perigrafh                   AS `Περιγραφή`,

                    CAST(CONCAT(remfdate, ' ', remftime) AS DATETIME)   AS `Ημ. Καταχώρησης`,
                    remfuser                                            AS `Χρήστης Καταχώρησης`,
                    CAST(CONCAT(remdate, ' ', remtime) AS DATETIME)     AS `Ημ. Τροποποίησης`,
                    remuser                                             AS `Χρήστης Τροποποίησης`

                FROM [DEM_DB].m1_b2b_helpfiles
                [%%WHERE%%]
                [%%HAVING%%]
                [%%GROUP%%]
                [%%ORDER%%]"

            'Αντικατάσταση Παραμέτρου SELECT [%%WHERE%%] - [%%HAVING%%] - [%%Group%%] - [%%ORDER%%]
            Dim Query_GV_List_Temp As String = Query_GV_List
            ' For the full list, all four placeholders become empty, so every row of the table is
            ' returned in the order the database gives.
            Query_GV_List_Temp = Query_GV_List_Temp.Replace("[%%WHERE%%]", "")
            Query_GV_List_Temp = Query_GV_List_Temp.Replace("[%%HAVING%%]", "")
            Query_GV_List_Temp = Query_GV_List_Temp.Replace("[%%GROUP%%]", "")
            Query_GV_List_Temp = Query_GV_List_Temp.Replace("[%%ORDER%%]", "")

            'Δημιουργούμε νέο πίνακα προς εκχώρηση...
            If TMP_DataSet.Tables.Contains("View_Main") Then TMP_DataSet.Tables.Remove("View_Main")
            ' The old View_Main table is removed before the new one is added, because a DataSet
            ' throws on a duplicate table name. Binding afterwards makes the grid show the new
            ' table.
            TMP_DataSet.Tables.Add(RETURN_TABLE(Query_GV_List_Temp, "View_Main"))

            'Εκχωρούμε το Dataset
            Grid_List.DataSource = TMP_DataSet.Tables("View_Main")

        Catch ex As Exception
            XtraMessageBox.Show(Me, "Μη Αναμενόμενο Σφάλμα (Fr_Load_SQL_Query)." & vbNewLine &
                                "Σφάλμα: " & ex.Message & " " & If(ex.InnerException IsNot Nothing, ex.InnerException.ToString, ""), "Μήνυμα Σφάλματος",
                                MessageBoxButtons.OK, MessageBoxIcon.Error)
            Exit Sub
        End Try
    End Sub

    'Επαναφορά Layout
    Private Sub BTN_Restore_Layout_ItemClick(sender As Object, e As ItemClickEventArgs) Handles BTN_Restore_Layout.ItemClick
        ' Deletes every stored layout of this form's views and rebuilds the main view. When no
        ' stored layout is found, the rebuild takes its defaults branch.
        Try

            'Ενεργοποίηση Transparency Splash Screen
            If Not SplashScreenManager1.IsSplashFormVisible Then SplashScreenManager1.ShowWaitForm()
            SplashScreenManager1.SetWaitFormDescription("Επαναφορά Layout σε εξέλιξη...")
            Application.DoEvents()

            'Απενεργοποιούμε την εμφάνιση όλων των φίλτρων...
            Chk_Show_Find.Checked = False
            ' The filter UI is switched off before the rebuild, so that no find text or column
            ' filter carries over to the new view.
            Chk_Show_Row_Filters.Checked = False

            'Διαγράφει το τρέχον View Layout...
            For Each View As BandedGridView In Grid_List.ViewCollection
                ' Layouts are deleted by form name and view name, the same keys that the closing
                ' handler uses to save them.
                Delete_Grid_Layout(Name, View.Name)
            Next

            'Φορτώνουμε το Main View...
            Call Fr_Arxikopoihsh_View_Main()

            'Εκτελούμε Ανανέωση αποτελεσμάτων (Click στο BTN_Refresh)
            BTN_Refresh.PerformClick()

        Catch ex As Exception

            ' The wait form is closed here before the error box, so the message is not hidden
            ' behind it. The Finally check then finds it closed and does nothing.
            If SplashScreenManager1.IsSplashFormVisible Then SplashScreenManager1.CloseWaitForm() 'Έξτρα εντολή κλεισίματος για την περίπτωση που κρασάρει το πρόγραμμα

            XtraMessageBox.Show(Me, "Μη Αναμενόμενο Σφάλμα (BTN_Restore_Layout_ItemClick)." & vbNewLine &
                        "Σφάλμα: " & ex.Message & " " & If(ex.InnerException IsNot Nothing, ex.InnerException.ToString, ""), "Μήνυμα Σφάλματος",
                        MessageBoxButtons.OK, MessageBoxIcon.Error)
            Exit Sub

        Finally
            If SplashScreenManager1.IsSplashFormVisible Then SplashScreenManager1.CloseWaitForm() 'Κλείσιμο μηνύματος περιμένετε...
        End Try

    End Sub
    ''' <summary>
    ''' Shows or hides the find panel and the search-mode selector together.
    ''' </summary>
    Private Sub Chk_Show_Find_CheckedChanged(sender As Object, e As ItemClickEventArgs) Handles Chk_Show_Find.CheckedChanged
        Try

            'Εμφανίζει το panel αναζήτησης στις περιπτώσεις που έχουν ενεργοποίηση... (κουμπί ON στο Ribbon).
            If Chk_Show_Find.Checked = True Then
                'Εμφανίζουμε το Panel
                GV_List.OptionsFind.AlwaysVisible = True
                Find_Type.Visibility = BarItemVisibility.Always

            Else
                'Καθαρίζουμε τα δεδομένα αναζήτησης...
                GV_List.FindFilterText = ""

                'Κρύβουμε το Panel...
                GV_List.OptionsFind.AlwaysVisible = False
                ' The find text is cleared before the panel is hidden, so rows hidden by a
                ' Filter-mode search come back.
                Find_Type.Visibility = BarItemVisibility.Never

            End If

        Catch ex As Exception
            XtraMessageBox.Show(Me, "Μη Αναμενόμενο Σφάλμα (Chk_Show_Find_CheckedChanged)." & vbNewLine &
                                "Σφάλμα: " & ex.Message & " " & If(ex.InnerException IsNot Nothing, ex.InnerException.ToString, ""), "Μήνυμα Σφάλματος",
                                MessageBoxButtons.OK, MessageBoxIcon.Error)
            Exit Sub
        End Try
    End Sub

    Private Sub Find_Type_EditValueChanged(sender As Object, e As EventArgs) Handles Find_Type.EditValueChanged
        ' "1" keeps matching rows highlighted, and "2" hides rows that do not match. Any other
        ' value leaves the current mode unchanged.
        Select Case Find_Type.EditValue.ToString
            Case "1"
                'Εμφάνιση Pane Αναζήτησης (Marker)
                GV_List.OptionsFind.Behavior = FindPanelBehavior.Search
            Case "2"
                'Εμφάνιση Pane Αναζήτησης (Filter)
                GV_List.OptionsFind.Behavior = FindPanelBehavior.Filter
            Case Else
                Exit Sub
        End Select
    End Sub

    'Ενεργοποίηση / Απενεργοποίηση εμφάνισης Φίλτρων Row Filters.
    Private Sub Chk_Show_Row_Filters_CheckedChanged(sender As Object, e As ItemClickEventArgs) Handles Chk_Show_Row_Filters.CheckedChanged
        Try

            ' Turning filters on shows the saved-filter selector and the filter menu, allows
            ' column filters and shows the auto-filter row. Turning them off hides all of these
            ' again.
            If Chk_Show_Row_Filters.Checked = True Then
                'Εμφανίζουμε το Panel
                LUE_Row_Filter.Visibility = BarItemVisibility.Always
                Pull_Down_Menu_Filters.Visibility = BarItemVisibility.Always

                'Επιτρέπουμε την χρήση του Filter στο Grid.
                GV_List.OptionsCustomization.AllowFilter = True

                'Εμφανίζουμε το Auto Filter Row
                GV_List.OptionsView.ShowAutoFilterRow = True

                'Αν έχει οριστεί φίλτρο τότε Aπό εδώ το καλούμε...
                If LUE_Row_Filter.EditValue IsNot Nothing Then
                    ' The saved filter already chosen is applied again, because switching off
                    ' cleared the column filters while the selector kept its value.
                    Dim V As DataRowView = REP_LUE_Row_Filter.GetDataSourceRowByKeyValue(LUE_Row_Filter.EditValue)
                    GV_List.ActiveFilterString = V.Item("Filter").ToString
                End If

            Else
                'Κρύβουμε το Panel
                LUE_Row_Filter.Visibility = BarItemVisibility.Never
                Pull_Down_Menu_Filters.Visibility = BarItemVisibility.Never

                GV_List.OptionsCustomization.AllowFilter = False

                'Δεν εμφανίζουμε το Auto Filter Row, αφού διαγράψουμε τα φιλτρα
                GV_List.OptionsView.ShowAutoFilterRow = False
                ' Column filters are cleared when filtering is switched off, so no hidden filter
                ' keeps rows out of view.
                GV_List.ClearColumnsFilter()

            End If

        Catch ex As Exception
            XtraMessageBox.Show(Me, "Μη Αναμενόμενο Σφάλμα (Chk_Show_Row_Filters_CheckedChanged)." & vbNewLine &
                                "Σφάλμα: " & ex.Message & " " & If(ex.InnerException IsNot Nothing, ex.InnerException.ToString, ""), "Μήνυμα Σφάλματος",
                                MessageBoxButtons.OK, MessageBoxIcon.Error)
            Exit Sub
        End Try
    End Sub

    'Φόρτωση στο Repository Item Lookup Edit, με τα φίλτρα που έχει ορίσει ο χρήστης
    'Με πρώτο Record, το [ΧΩΡΙΣ ΦΙΛΤΡΟ]
    Private Sub Fr_Load_Row_Filters()
        ' Fills the saved-filter lookup with a fixed first row, "-1" with an empty filter,
        ' followed by the current user's filters for this form. The Update and Rename handlers
        ' reject "-1", and choosing it applies an empty filter string.
        Try

            'Φορτώνουμε τα δεδομένα
            Dim Query As String =
                "
				SELECT
					'-1' AS `Κωδ.`,
					'[Χωρίς Φίλτρο]' AS `Όνομα Φίλτρου`,
					'' AS `Filter`
				UNION SELECT
					nr01 AS `Κωδ.`,
					name AS `Όνομα Φίλτρου`,
					Value AS `Filter`
				FROM [DEM_DB].m0_settings_layout_filters
				WHERE Type = 'Filter'
				  AND User = '" & EscapeSTR(MainForm.Username) & "'
				  AND Form_Name = '" & Name & "'"

            ' The old Filters table is dropped before the new one is added, for the same
            ' duplicate-name reason as View_Main. The save, delete, update and rename handlers all
            ' call this method to reload it.
            If TMP_DataSet.Tables.Contains("Filters") Then TMP_DataSet.Tables.Remove("Filters")
            TMP_DataSet.Tables.Add(RETURN_TABLE(Query, "Filters"))

            'Κάνουμε SET ως DataSource το LUE_Row_Filter
            REP_LUE_Row_Filter.DisplayMember = "Όνομα Φίλτρου"
            ' The lookup shows the filter name but stores the code, so LUE_Row_Filter.EditValue
            ' holds a code that GetDataSourceRowByKeyValue turns back into the row.
            REP_LUE_Row_Filter.ValueMember = "Κωδ."
            REP_LUE_Row_Filter.DataSource = TMP_DataSet.Tables("Filters")

            REP_LUE_Row_Filter.PopulateColumns()
            ' Typing into the lookup searches column 1, which is the filter name.
            REP_LUE_Row_Filter.AutoSearchColumnIndex = 1

            REP_LUE_Row_Filter.Columns("Κωδ.").Width = 15
            ' The filter expression stays in the data source but is hidden. The handlers read it
            ' from the row returned by GetDataSourceRowByKeyValue.
            REP_LUE_Row_Filter.Columns("Filter").Visible = False

            ' The selection is reset after each reload. When it held a value, this fires
            ' LUE_Row_Filter_EditValueChanged, which clears the active filter.
            LUE_Row_Filter.EditValue = Nothing

        Catch ex As Exception
            XtraMessageBox.Show(Me, "Μη Αναμενόμενο Σφάλμα (Fr_Load_Row_Filters)." & vbNewLine &
                                "Σφάλμα: " & ex.Message & " " & If(ex.InnerException IsNot Nothing, ex.InnerException.ToString, ""), "Μήνυμα Σφάλματος",
                                MessageBoxButtons.OK, MessageBoxIcon.Error)
            Exit Sub
        End Try

    End Sub

    'Εφαρμογή Του Φίλτρου που έχει επιλέξει ο χρήστης
    Private Sub LUE_Row_Filter_EditValueChanged(sender As Object, e As EventArgs) Handles LUE_Row_Filter.EditValueChanged
        ' Applies the chosen saved filter as the grid's ActiveFilterString. An empty selection, or
        ' the "-1" row with its empty string, removes all filtering.
        Try

            'Αν δεν υπάρχει τιμή στο κελί,
            'δεν θα εφαρμοστεί στο Grid κανένα φίλτρο...
            If LUE_Row_Filter.EditValue Is Nothing Then
                GV_List.ActiveFilterString = Nothing
            Else
                Dim V As DataRowView = REP_LUE_Row_Filter.GetDataSourceRowByKeyValue(LUE_Row_Filter.EditValue)
                GV_List.ActiveFilterString = V.Item("Filter").ToString
            End If

        Catch ex As Exception
            XtraMessageBox.Show(Me, "Μη Αναμενόμενο Σφάλμα (LUE_Row_Filter_EditValueChanged)." & vbNewLine &
                                "Σφάλμα: " & ex.Message & " " & If(ex.InnerException IsNot Nothing, ex.InnerException.ToString, ""), "Μήνυμα Σφάλματος",
                                MessageBoxButtons.OK, MessageBoxIcon.Error)
            Exit Sub
        End Try
    End Sub

    'Αποθήκευση Τρέχοντος Φίλτρου
    Private Sub BTN_Save_Filter_ItemClick(sender As Object, e As ItemClickEventArgs) Handles BTN_Save_Filter.ItemClick
        ' Stores the grid's current filter expression under a name the user types, then reloads
        ' the lookup and selects the new entry.
        Try

            'Δεν κάνουμε απολύτως τίποτα όταν δεν έχουμε filter στο panel...
            If GV_List.ActiveFilterString.ToString = "" Then
                XtraMessageBox.Show(Me, "Δεν έχετε ορίσει κανένα φίλτρο.", "Μήνυμα Σφάλματος", MessageBoxButtons.OK, MessageBoxIcon.Error)
                Exit Sub
            End If

            'Εφαρμόζουμε το νέο όνομα
            Dim Input_Val As New TextEdit()
            Dim Args As New XtraInputBoxArgs With {
                    .Caption = "Νέο Φίλτρο",
                    .Prompt = "Όνομα Φίλτρου:",
                    .Editor = Input_Val,
                    .DefaultButtonIndex = 0}

            'Λαμβάνουμε το αποτέλεσμα
            Dim Result As Object = XtraInputBox.Show(Args)

            ' XtraInputBox returns Nothing when the dialog is cancelled, and then nothing is
            ' saved.
            If Result IsNot Nothing Then

                'Έλεγχος Μεγέθους Name (Max 50 Χαρακτήρες)
                Result = String_Limit(Result.ToString, 50)

                'Αποθήκευση νέου φίλτρου στο Database...
                DATABASE_UPDATE("INSERT INTO [DEM_DB].m0_settings_layout_filters (User, Form_Name, Type, Name, Value) VALUES (
'" & EscapeSTR(MainForm.Username) & "', 
'" & Name & "', 
'Filter', 
'" & EscapeSTR(Result.ToString) & "', 
'" & EscapeSTR(GV_List.ActiveFilterString) & "')")

                'Φόρτωση Φίλτρων
                Fr_Load_Row_Filters()

                'Επιλέγει το νέο φίλτρο στο Grid
                Dim V As DataRowView = Newest_Filter_Row(TMP_DataSet.Tables("Filters"), Result)
                ' After the reload the selection is empty. Newest_Filter_Row picks the saved row
                ' from the refreshed Filters table, and setting its code fires EditValueChanged,
                ' which applies that filter.
                LUE_Row_Filter.EditValue = CULng(V.Item("Κωδ."))

                XtraMessageBox.Show(Me, "Το νέο φίλτρο αποθηκεύτηκε επιτυχώς.", "Μήνυμα Ενημέρωσης", MessageBoxButtons.OK, MessageBoxIcon.Information)

            End If

        Catch ex As Exception
            XtraMessageBox.Show(Me, "Μη Αναμενόμενο Σφάλμα (BTN_Save_Filter_ItemClick)." & vbNewLine &
                        "Σφάλμα: " & ex.Message & " " & If(ex.InnerException IsNot Nothing, ex.InnerException.ToString, ""), "Μήνυμα Σφάλματος",
                        MessageBoxButtons.OK, MessageBoxIcon.Error)
            Exit Sub
        End Try
    End Sub
    ''' <summary>
    ''' Asks for confirmation by the filter's display name, deletes the row by its code, clears the
    ''' grid's column filters and reloads the lookup, which also resets the selection.
    ''' </summary>
    Private Sub BTN_Delete_Filter_ItemClick(sender As Object, e As ItemClickEventArgs) Handles BTN_Delete_Filter.ItemClick
        Try

            'Δεν κάνουμε απολύτως τίποτα όταν δεν έχουμε φίλτρο επιλεγμένο στο Dropdown Menu...
            If LUE_Row_Filter.EditValue Is Nothing Then
                XtraMessageBox.Show(Me, "Δεν έχετε επιλέξει φίλτρο προς διαγραφή", "Μήνυμα Σφάλματος", MessageBoxButtons.OK, MessageBoxIcon.Error)
                Exit Sub
            End If

            'Λάβουμε το Όνομα του Φίλτρου που επέλεξε ο χρήστης
            Dim V As DataRowView = REP_LUE_Row_Filter.GetDataSourceRowByKeyValue(LUE_Row_Filter.EditValue)
            Dim Filter_Name As String = V.Item("Όνομα Φίλτρου").ToString

            'Αν ο χρήστης πατήσει Yes προχωράμε στη διαγραφή του Filter Layout.
            If XtraMessageBox.Show(Me, "Θέλετε να διαγράψετε το φίλτρο [" & Filter_Name & "] ?", "Μήνυμα Επιβεβαίωσης",
                                   MessageBoxButtons.YesNo, MessageBoxIcon.Question) = DialogResult.Yes Then

                'Διαγραφή του Filter Layout
                DATABASE_DELETE("DELETE FROM [DEM_DB].m0_settings_layout_filters WHERE nr01 = '" & LUE_Row_Filter.EditValue.ToString & "'")

                'Καθαρίζει το Filter στο Grid και αφαιρεί το Expression απο τα δεδομένα...
                GV_List.ClearColumnsFilter()

                'Ενημερώνει τα Filters στο RIbbon
                Fr_Load_Row_Filters()

            End If

        Catch ex As Exception
            XtraMessageBox.Show(Me, "Μη Αναμενόμενο Σφάλμα (BTN_Delete_Filter_ItemClick)." & vbNewLine &
                    "Σφάλμα: " & ex.Message & " " & If(ex.InnerException IsNot Nothing, ex.InnerException.ToString, ""), "Μήνυμα Σφάλματος",
                    MessageBoxButtons.OK, MessageBoxIcon.Error)
            Exit Sub
        End Try
    End Sub
    ''' <summary>
    ''' Overwrites the stored expression of the selected filter with the grid's current
    ''' ActiveFilterString, and keeps its code and name.
    ''' </summary>
    Private Sub BTN_Update_Filter_ItemClick(sender As Object, e As ItemClickEventArgs) Handles BTN_Update_Filter.ItemClick
        Try

            'Δεν κάνουμε απολύτως τίποτα όταν δεν έχουμε επιλέξει Filter...
            If LUE_Row_Filter.EditValue Is Nothing OrElse LUE_Row_Filter.EditValue.ToString = "-1" Then
                XtraMessageBox.Show(Me, "Δεν έχετε επιλέξει φίλτρο.", "Μήνυμα Σφάλματος", MessageBoxButtons.OK, MessageBoxIcon.Error)
                Exit Sub
            End If

            'Ενημερώνουμε την βάση με το τρέχον φίλτρο...
            Dim V_ID As String = LUE_Row_Filter.EditValue.ToString
            DATABASE_UPDATE("UPDATE [DEM_DB].m0_settings_layout_filters SET 
Value = '" & EscapeSTR(GV_List.ActiveFilterString) & "' WHERE nr01 = '" & V_ID & "'")

            'Φόρτωση Φίλτρων
            Fr_Load_Row_Filters()

            'Επιλέγει το ενημερωμένο φίλτρο στο Grid
            LUE_Row_Filter.EditValue = CULng(V_ID)

            'Μήνυμα Ενημέρωσης
            XtraMessageBox.Show(Me, "Ολοκληρώθηκε η ενημέρωση του επιλεγμένου φίλτρου.", "Μήνυμα Ενημέρωσης", MessageBoxButtons.OK, MessageBoxIcon.Information)

        Catch ex As Exception
            XtraMessageBox.Show(Me, "Μη Αναμενόμενο Σφάλμα (BTN_Update_Filter_ItemClick)." & vbNewLine &
                        "Σφάλμα: " & ex.Message & " " & If(ex.InnerException IsNot Nothing, ex.InnerException.ToString, ""), "Μήνυμα Σφάλματος",
                        MessageBoxButtons.OK, MessageBoxIcon.Error)
            Exit Sub
        End Try

    End Sub
    ''' <summary>
    ''' Renames the selected saved filter and keeps its code and expression. A cancelled input box
    ''' changes nothing.
    ''' </summary>
    Private Sub BTN_Rename_Filter_ItemClick(sender As Object, e As ItemClickEventArgs) Handles BTN_Rename_Filter.ItemClick
        Try

            'Δεν κάνουμε απολύτως τίποτα όταν δεν έχουμε επιλέξει Filter...
            If LUE_Row_Filter.EditValue Is Nothing OrElse LUE_Row_Filter.EditValue.ToString = "-1" Then
                XtraMessageBox.Show(Me, "Δεν έχετε επιλέξει φίλτρο.", "Μήνυμα Σφάλματος", MessageBoxButtons.OK, MessageBoxIcon.Error)
                Exit Sub
            End If

            'Κωδικός επιλεγμένου φίλτρου...
            Dim V_ID As String = LUE_Row_Filter.EditValue.ToString

            'Εφαρμόζουμε το νέο όνομα
            Dim Input_Val As New TextEdit()
            Dim Args As New XtraInputBoxArgs With {
                    .Caption = "Μετονομασία Φίλτρου",
                    .Prompt = "Νέο Όνομα Φίλτρου:",
                    .Editor = Input_Val,
                    .DefaultButtonIndex = 0}

            'Λαμβάνουμε το αποτέλεσμα
            Dim Result As Object = XtraInputBox.Show(Args)

            If Result IsNot Nothing Then

                'Έλεγχος Μεγέθους Name (Max 50 Χαρακτήρες)
                Result = String_Limit(Result.ToString, 50)

                DATABASE_UPDATE("UPDATE [DEM_DB].m0_settings_layout_filters SET Name = '" & EscapeSTR(Result.ToString) & "' WHERE nr01 = '" & V_ID & "'")

                'Φόρτωση Φίλτρων
                Fr_Load_Row_Filters()

                'Επιλέγει το ενημερωμένο φίλτρο στο Grid
                LUE_Row_Filter.EditValue = CULng(V_ID)

                'Μήνυμα Ενημέρωσης
                XtraMessageBox.Show(Me, "Ολοκληρώθηκε η μετονομασία του επιλεγμένου φίλτρου.", "Μήνυμα Ενημέρωσης", MessageBoxButtons.OK, MessageBoxIcon.Information)

            End If

        Catch ex As Exception
            XtraMessageBox.Show("Μη Αναμενόμενο Σφάλμα (BTN_Rename_Filter_ItemClick)." & vbNewLine & "Σφάλμα: " & ex.Message & " " & If(ex.InnerException IsNot Nothing, ex.InnerException.ToString(), ""), "Μήνυμα Σφάλματος", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

    'Αντιγραφή του Grid σε Excel FILE
    Private Sub BTN_Export_XLS_ItemClick(sender As Object, e As ItemClickEventArgs) Handles BTN_Export_XLSX.ItemClick
        ' Exports the whole grid control to an .xlsx file. When detail views exist, the user first
        ' chooses between the master list only and the master with its expanded details.
        Try

            'Βασικοί Έλεγχοι....
            If GV_List.DataSource Is Nothing Then
                XtraMessageBox.Show(Me, "Η λίστα είναι άδεια.", "Μήνυμα Ενημέρωσης", MessageBoxButtons.OK, MessageBoxIcon.Information)
                Exit Sub
            End If

            Dim MSG As New MessageControl()

            ' More than one view means detail views have been created. Otherwise no question is
            ' asked and MSG keeps its default value "1".
            If Grid_List.Views.Count > 1 Then

                Dim Skin As New DevExpress.LookAndFeel.UserLookAndFeel(Me)
                Skin.SetSkinStyle(DevExpress.LookAndFeel.SkinStyle.Bezier)	'Αλλαγή Style
                Dim Result As DialogResult = XtraDialog.Show(Skin, MSG, "Εντοπίστηκαν Θυγατρικές Λίστες", MessageBoxButtons.OKCancel)

                If Result <> DialogResult.OK Then Exit Sub

            End If

            Dim Save_Dialog As New XtraSaveFileDialog With {
                .Filter = "Excel Documents (.xlsx)|*.xlsx",
                .Title = "Αποθήκευση Αρχείου",
                .InitialDirectory = Environment.GetFolderPath(Environment.SpecialFolder.Desktop)
            }

            With Save_Dialog

                If .ShowDialog = DialogResult.OK Then

                    'Ουσιαστική εντολή αποθήκευσης αρχείου..
                    Dim Opt As New DevExpress.XtraPrinting.XlsxExportOptions With {.SheetName = "Δεδομένα Λίστας"}

                    'Ενεργοποίηση Εξαγωγής Υπολογιστικού Φύλλου
                    If MSG.RDG_Value = "1" Then
                        'Εξαγωγή μόνο της 1ης συνδεδεμένης List
                        DevExpress.Export.ExportSettings.DefaultExportType = DevExpress.Export.ExportType.DataAware
                    Else
                        'Εξαγωγή όλων των συνδεδεμένων Lists (όλες θα έχουν ίδιο caption)
                        DevExpress.Export.ExportSettings.DefaultExportType = DevExpress.Export.ExportType.WYSIWYG
                    End If

                    Grid_List.ExportToXlsx(.FileName, Opt)

                    'Άνοιγμα του αρχείου μετα το πέρας της εξαγωγής
                    If Check_File_Exists(.FileName) Then
                        If XtraMessageBox.Show(Me, "Επιτυχής εξαγωγή δεδομένων." & vbNewLine &
                                               "Θέλετε να ανοίξετε το αρχείο ?", "Μήνυμα Επιβεβαίωσης",
                                               MessageBoxButtons.YesNo, MessageBoxIcon.Question) = DialogResult.Yes Then
                            ' The path is put in quotes so that a path with spaces reaches
                            ' Process.Start as one file. The file opens in the program registered
                            ' for .xlsx files.
                            Process.Start("""" & .FileName & """")
                        End If
                    End If

                End If

            End With

        Catch ex As Exception
            XtraMessageBox.Show(Me, "Σφάλμα κατά την εξαγωγή δεδομένων." & vbNewLine & vbNewLine &
                                    "Σφάλμα: " & ex.Message, "Μήνυμα Σφάλματος", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            Exit Sub
        End Try
    End Sub
    ''' <summary>
    ''' Exports only the main view to a single .docx file, keeping row heights so that auto-height
    ''' rows keep their wrapped text.
    ''' </summary>
    Private Sub BTN_Export_DOCX_ItemClick(sender As Object, e As ItemClickEventArgs) Handles BTN_Export_DOCX.ItemClick
        Try

            'Βασικοί Έλεγχοι....
            If GV_List.DataSource Is Nothing Then
                XtraMessageBox.Show(Me, "Η λίστα είναι άδεια.", "Μήνυμα Ενημέρωσης", MessageBoxButtons.OK, MessageBoxIcon.Information)
                Exit Sub
            End If

            Dim Save_Dialog As New XtraSaveFileDialog With {
                .Filter = "Word Documents (.docx)|*.docx",
                .Title = "Αποθήκευση Αρχείου",
                .InitialDirectory = Environment.GetFolderPath(Environment.SpecialFolder.Desktop)
            }

            With Save_Dialog

                If .ShowDialog = DialogResult.OK Then

                    'Ουσιαστική εντολή αποθήκευσης αρχείου..
                    Dim Opt As New DevExpress.XtraPrinting.DocxExportOptions With {.ExportMode = DevExpress.XtraPrinting.DocxExportMode.SingleFile, .KeepRowHeight = True}
                    GV_List.ExportToDocx(.FileName, Opt)

                    'Άνοιγμα του αρχείου μετα το πέρας της εξαγωγής
                    If Check_File_Exists(.FileName) Then
                        If XtraMessageBox.Show(Me, "Επιτυχής εξαγωγή δεδομένων." & vbNewLine &
                                               "Θέλετε να ανοίξετε το αρχείο ?", "Μήνυμα Επιβεβαίωσης",
                                               MessageBoxButtons.YesNo, MessageBoxIcon.Question) = DialogResult.Yes Then
                            Process.Start("""" & .FileName & """")
                        End If
                    End If

                End If

            End With

        Catch ex As Exception
            XtraMessageBox.Show(Me, "Σφάλμα κατά την εξαγωγή δεδομένων." & vbNewLine & vbNewLine &
                                    "Σφάλμα: " & ex.Message, "Μήνυμα Σφάλματος", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            Exit Sub
        End Try

    End Sub
    ''' <summary>
    ''' Exports the main view to PDF with default options, then asks whether to open the file.
    ''' </summary>
    Private Sub BTN_Export_PDF_ItemClick(sender As Object, e As ItemClickEventArgs) Handles BTN_Export_PDF.ItemClick
        Try

            'Βασικοί Έλεγχοι....
            If GV_List.DataSource Is Nothing Then
                XtraMessageBox.Show(Me, "Η λίστα είναι άδεια.", "Μήνυμα Ενημέρωσης", MessageBoxButtons.OK, MessageBoxIcon.Information)
                Exit Sub
            End If

            Dim Save_Dialog As New XtraSaveFileDialog With {
                .Filter = "PDF Documents (.pdf)|*.pdf",
                .Title = "Αποθήκευση Αρχείου",
                .InitialDirectory = Environment.GetFolderPath(Environment.SpecialFolder.Desktop)
            }

            With Save_Dialog

                If .ShowDialog = DialogResult.OK Then

                    'Ουσιαστική εντολή αποθήκευσης αρχείου..
                    GV_List.ExportToPdf(.FileName)

                    'Άνοιγμα του αρχείου μετα το πέρας της εξαγωγής
                    If Check_File_Exists(.FileName) Then
                        If XtraMessageBox.Show(Me, "Επιτυχής εξαγωγή δεδομένων." & vbNewLine &
                                               "Θέλετε να ανοίξετε το αρχείο ?", "Μήνυμα Επιβεβαίωσης",
                                               MessageBoxButtons.YesNo, MessageBoxIcon.Question) = DialogResult.Yes Then
                            Process.Start("""" & .FileName & """")
                        End If
                    End If
                End If

            End With

        Catch ex As Exception
            XtraMessageBox.Show(Me, "Σφάλμα κατά την εξαγωγή δεδομένων." & vbNewLine & vbNewLine &
                                    "Σφάλμα: " & ex.Message, "Μήνυμα Σφάλματος", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            Exit Sub
        End Try
    End Sub


    ''' <summary>
    ''' When the ribbon customization menu opens over the quick-access toolbar, hides the item whose
    ''' caption equals the active localizer's "show above ribbon" text. Comparing with the localized
    ''' string makes it work in any UI language.
    ''' </summary>
    Private Sub RibbonControl1_ShowCustomizationMenu(ByVal sender As Object, ByVal e As RibbonCustomizationMenuEventArgs) Handles RibbonControl1.ShowCustomizationMenu
        Try
            If e.HitInfo.HitTest = RibbonHitTest.QuickToolbar Then
                'Αποκρύπτει την επιλογή Show Below or Hide Below the Ribbon
                For Each link As BarItemLink In e.CustomizationMenu.ItemLinks
                    link.Visible = link.Caption <> DevExpress.XtraBars.Localization.BarLocalizer.Active.GetLocalizedString(DevExpress.XtraBars.Localization.BarString.ShowAboveRibbon)
                Next
            End If
        Catch ex As Exception
        End Try
    End Sub

#End Region

#Region "Υλοποίηση Ενεργειών στο Grid (Double Click, Copy GV_List)"

    'Απενεργοποίηση χρώματος των Captions της Banded View στο Customization Form...
    Private Sub GV_List_CustomDrawBandHeader(ByVal sender As Object, ByVal e As DevExpress.XtraGrid.Views.BandedGrid.BandHeaderCustomDrawEventArgs) Handles GV_List.CustomDrawBandHeader
        Try

            ' Only headers drawn inside the customization form are recoloured, and only for bands
            ' that have a header colour. The grid itself already draws that colour.
            If e.Info.CustomizationForm AndAlso (e.Band IsNot Nothing And e.Band.AppearanceHeader.BackColor <> Color.Empty) Then
                'View_GV
                e.Appearance.BackColor = e.Band.AppearanceHeader.BackColor
                e.Info.AllowColoring = True
            End If

        Catch ex As Exception
        End Try
    End Sub

    Private Sub GV_List_CustomDrawColumnHeader(ByVal sender As Object, ByVal e As DevExpress.XtraGrid.Views.Grid.ColumnHeaderCustomDrawEventArgs) Handles GV_List.CustomDrawColumnHeader
        Try

            ' Does the same for column headers, so hidden columns listed in the customization form
            ' keep the colour they inherited from their band.
            If e.Info.CustomizationForm AndAlso (e.Column IsNot Nothing And e.Column.AppearanceHeader.BackColor <> Color.Empty) Then
                'View_GV
                e.Appearance.BackColor = e.Column.AppearanceHeader.BackColor
                e.Info.AllowColoring = True
            End If

        Catch ex As Exception
        End Try
    End Sub

    Private Sub GV_List_CustomDrawFilterPanel(sender As Object, e As DevExpress.XtraGrid.Views.Base.CustomDrawObjectEventArgs) Handles GV_List.CustomDrawFilterPanel
        ' The filter panel shows only while the list is filtered; these colours make that stand out.
        e.Appearance.BackColor = Color.LightYellow
        e.Appearance.ForeColor = Color.Blue
    End Sub

    'Εμφάνιση του Menu Στο δεξί κλικ του Ποντικιού
    Private Sub GV_List_PopupMenuShowing(sender As Object, e As PopupMenuShowingEventArgs) Handles GV_List.PopupMenuShowing
        ' Works only for row menus over a real data row. Group rows have negative row handles and
        ' are excluded by RowHandle > -1.
        Dim View As GridView = TryCast(sender, GridView)
        Try
            'Εμφάνιση των επιλογών κατα το Δεξί Κλικ του Ποντικιού (Για Αντιγραφή στήλων ή γραμμών)...
            If e.MenuType = GridMenuType.Row AndAlso e.HitInfo.Column IsNot Nothing AndAlso e.HitInfo.RowHandle > -1 Then
                ' The grid's default row menu is replaced with the header toggle, the two copy
                ' commands and the record actions.
                CType(e.Menu, DXSubMenuItem).Items.Clear()

                ' The check item starts from Copy_Headers_Enabled, because the menu is rebuilt
                ' each time it opens and would otherwise lose the user's choice.
                CType(e.Menu, DXSubMenuItem).Items.Add(New DXMenuCheckItem("Ενεργοποίηση Κεφαλίδων",
                                                       Copy_Headers_Enabled, My.Resources.grid_16x16,
                                                       AddressOf OnHeaders_Enabled_ItemCheck))

                CType(e.Menu, DXSubMenuItem).Items.Add(New DXMenuItem("Αντιγραφή", AddressOf OnCopy_PainText_ItemClick, My.Resources.copy_16x16))
                CType(e.Menu, DXSubMenuItem).Items.Add(New DXMenuItem("Αντιγραφή (Formated)", AddressOf OnCopy_Formated_ItemClick, My.Resources.copy_16x16))

                'Προσθήκη λειτουργιών Διαχείρισης Εγγραφών
                Select Case View.Name
                    Case "View_Main"
                        ' Add and Delete are shown disabled in the menu, so only Edit can be used
                        ' from here. The ribbon buttons BTN_Add_Record and BTN_Remove_Record call
                        ' the same routines.
                        CType(e.Menu, DXSubMenuItem).Items.Add(New DXMenuItem("Προσθήκη Εγγραφής", AddressOf On_add_GV_List, My.Resources.add_16x16) With {.Enabled = False, .BeginGroup = True})

                        CType(e.Menu, DXSubMenuItem).Items.Add(New DXMenuItem("Διαχείριση Εγγραφής", AddressOf On_Edit_GV_List, My.Resources.edit_16x16))
                        CType(e.Menu, DXSubMenuItem).Items.Add(New DXMenuItem("Διαγραφή Εγγραφής", AddressOf On_Remove_GV_List, My.Resources.remove_16x16) With {.Enabled = False})

                End Select

            End If

            If e.MenuType = GridMenuType.Column Then
                Select Case View.Name
                    Case "View_Main"

                        'Διαγραφή του Context Menu
                        e.Menu.Remove(DevExpress.XtraGrid.Localization.GridStringId.MenuColumnUnGroup)
                        ' Grouping commands are removed from the column header menu of the main
                        ' view. Drag-grouping through the group panel stays possible, because
                        ' AllowGroup is on.
                        e.Menu.Remove(DevExpress.XtraGrid.Localization.GridStringId.MenuColumnGroup)

                End Select
            End If

        Catch ex As Exception
        End Try
    End Sub

    'Χρωματισμός και τίτλος του Customization Form
    Private Sub GV_List_ShowCustomizationForm(ByVal sender As Object, ByVal e As EventArgs) Handles GV_List.ShowCustomizationForm
        ' The column-chooser window gets a light-yellow background, so the band and column colours
        ' drawn by the custom-draw handlers show up against it.
        CType(GV_List.CustomizationForm, XtraForm).BackColor = Color.LightYellow
        CType(GV_List.CustomizationForm, XtraForm).Text = "Διαχείριση Στηλών"
    End Sub

    ' Εντολή απόδοσης χρώματος στα κελία του Footer.
    Private Sub GV_List_CustomDrawFooterCell(ByVal sender As Object, ByVal e As DevExpress.XtraGrid.Views.Grid.FooterCellCustomDrawEventArgs) Handles GV_List.CustomDrawFooterCell
        ' Paints only the footer cell of the visible code column. Every other footer cell is left
        ' to the default drawing.
        Try
            If Not e.Column.Visible Then Exit Sub
            If Not {"Κωδ."}.Contains(e.Column.FieldName) Then Exit Sub

            ' DefaultDraw runs first, then the cell is painted over. The full bounds are filled
            ' blue, and the bounds shrunk by 1 pixel on each side are filled with the column
            ' header colour. A 100×20 cell therefore gets a 98×18 fill inside a 1-pixel blue
            ' border.
            e.DefaultDraw()
            Dim RectF As System.Drawing.Rectangle = e.Bounds
            RectF.Inflate(-1, -1)
            Dim F As Font = Footer_Font
            e.Graphics.FillRectangle(Brushes.Blue, e.Bounds)
            e.Graphics.FillRectangle(e.Cache.GetSolidBrush(e.Column.AppearanceHeader.BackColor), RectF)
            e.Appearance.Font = F
            e.Appearance.DrawString(e.Cache, e.Info.DisplayText, RectF)
            ' Handled = True stops the grid from drawing the cell again over the custom drawing.
            e.Handled = True
        Catch ex As Exception
        End Try
    End Sub
    'Απόδοση χρώματος στα Custom Rows
    Private Sub GV_List_CustomDrawRowFooterCell(ByVal sender As Object, ByVal e As DevExpress.XtraGrid.Views.Grid.FooterCellCustomDrawEventArgs) Handles GV_List.CustomDrawRowFooterCell
        ' Works like the footer handler but for group footer cells: a red 1-pixel border around
        ' the header-coloured fill, with the count in bold Tahoma.
        Try
            If Not e.Column.Visible Then Exit Sub
            If Not {"Κωδ."}.Contains(e.Column.FieldName) Then Exit Sub

            e.DefaultDraw()
            Dim RectF As System.Drawing.Rectangle = e.Bounds
            RectF.Inflate(-1, -1)
            Dim F As Font = Footer_Font
            e.Graphics.FillRectangle(Brushes.Red, e.Bounds)
            e.Graphics.FillRectangle(e.Cache.GetSolidBrush(e.Column.AppearanceHeader.BackColor), RectF)
            e.Appearance.Font = F
            e.Appearance.DrawString(e.Cache, e.Info.DisplayText, RectF)
            e.Handled = True
        Catch ex As Exception
        End Try
    End Sub

    'Διπλό Κλικ στο Grid (Φόρτωμα Φόρμας Add - Edit).
    Private Sub GV_List_DoubleClick(sender As Object, e As EventArgs) Handles GV_List.DoubleClick
        Try

            ' The hit test uses the click position from the event's mouse arguments. Clicks on
            ' headers, footers or empty space do not open the editor.
            Dim Mouse_Args As DXMouseEventArgs = TryCast(e, DXMouseEventArgs)
            Dim HitInfo As DevExpress.XtraGrid.Views.Grid.ViewInfo.GridHitInfo = TryCast(sender, GridView).CalcHitInfo(Mouse_Args.Location)
            If HitInfo.InRow OrElse HitInfo.InRowCell Then

                'Φόρτωση Φόρμας Επεξεργασίας
                Fr_Edit_Record_GV_List()

            End If

        Catch ex As Exception
        End Try
    End Sub

    ' Στο Context Menu Επιτρέπουμε τοu χρήστη να ενεργοποιήσει ή να απενεργοποιήσει τις κεφαλίδες...
    Private Sub OnHeaders_Enabled_ItemCheck(ByVal sender As Object, ByVal e As EventArgs)
        ' Keeps the field and the grid's clipboard option in step, so a later Ctrl+C also copies
        ' headers.
        If (TryCast(sender, DXMenuCheckItem).Checked) Then
            Copy_Headers_Enabled = True
            GV_List.OptionsClipboard.CopyColumnHeaders = DefaultBoolean.True
        Else
            Copy_Headers_Enabled = False
            GV_List.OptionsClipboard.CopyColumnHeaders = DefaultBoolean.False
        End If
    End Sub

    'Αντιγραφή TEXT στο ClipBoard
    Private Sub OnCopy_PainText_ItemClick(ByVal sender As Object, ByVal e As EventArgs)
        ' Copies the selected cells of the focused view. This may be a detail view as well as the
        ' main one.
        Try

            'Set Πληροφοριών Πίνακα Πηγής..
            Dim View As GridView = TryCast(Grid_List.FocusedView, GridView)

            ' Plain-text mode copies raw text, while Formatted mode in the next handler also keeps
            ' the display formats and appearance.
            View.OptionsClipboard.ClipboardMode = DevExpress.Export.ClipboardMode.PlainText
            View.CopyToClipboard()

        Catch ex As Exception
            XtraMessageBox.Show(Me, "Μη Αναμενόμενο Σφάλμα (OnCopy_PainText_ItemClick)." & vbNewLine &
                    "Σφάλμα: " & ex.Message & " " & If(ex.InnerException IsNot Nothing, ex.InnerException.ToString, ""), "Μήνυμα Σφάλματος",
                    MessageBoxButtons.OK, MessageBoxIcon.Error)
            Exit Sub
        End Try
    End Sub
    Private Sub OnCopy_Formated_ItemClick(ByVal sender As Object, ByVal e As EventArgs)
        Try

            'Set Πληροφοριών Πίνακα Πηγής..
            Dim View As GridView = TryCast(Grid_List.FocusedView, GridView)

            View.OptionsClipboard.ClipboardMode = DevExpress.Export.ClipboardMode.Formatted
            View.CopyToClipboard()

        Catch ex As Exception
            XtraMessageBox.Show(Me, "Μη Αναμενόμενο Σφάλμα (OnCopy_Formated_ItemClick)." & vbNewLine &
                    "Σφάλμα: " & ex.Message & " " & If(ex.InnerException IsNot Nothing, ex.InnerException.ToString, ""), "Μήνυμα Σφάλματος",
                    MessageBoxButtons.OK, MessageBoxIcon.Error)
            Exit Sub
        End Try
    End Sub

    'Εντολή από δεξί κλικ Create του Context Menu
    Private Sub On_add_GV_List(ByVal sender As Object, ByVal e As EventArgs)
        Fr_Add_Record_GV_List()
    End Sub
    'Εντολή από δεξί κλικ Edit του Context Menu
    Private Sub On_Edit_GV_List(ByVal sender As Object, ByVal e As EventArgs)

        'Φόρτωση Φόρμας Επεξεργασίας
        Fr_Edit_Record_GV_List()

    End Sub
    'Εντολή από δεξί κλικ Delete του Context Menu
    Private Sub On_Remove_GV_List(ByVal sender As Object, ByVal e As EventArgs)
        Fr_Remove_Record_GV_List()
    End Sub

    'Εντολές για την ενημέρωση του πίνακα αποτελεσμάτων (Edit - Add Records)
    Private Sub Fr_Search_After_Add_Edit_GV_List(ByVal ID As Integer)

        ' Builds a one-row query from the stored template, for example WHERE nr01 = 17 and GROUP
        ' BY nr01, so that it returns only the added or edited record with the same columns as
        ' View_Main.
        Dim Query_GV_Temp As String = Query_GV_List
        Query_GV_Temp = Query_GV_Temp.Replace("[%%WHERE%%]", "WHERE nr01 = " & ID)
        Query_GV_Temp = Query_GV_Temp.Replace("[%%HAVING%%]", "")
        Query_GV_Temp = Query_GV_Temp.Replace("[%%GROUP%%]", "GROUP BY nr01")
        Query_GV_Temp = Query_GV_Temp.Replace("[%%ORDER%%]", "")

        'Δημιουργούμε νέο πίνακα προς εκχώρηση...
        If TMP_DataSet.Tables.Contains("View_Main_Edited_Rows") Then TMP_DataSet.Tables.Remove("View_Main_Edited_Rows")
        ' The result goes into a separate table, so View_Main keeps its binding while the caller
        ' copies the rows across.
        TMP_DataSet.Tables.Add(RETURN_TABLE(Query_GV_Temp, "View_Main_Edited_Rows"))

    End Sub
    'Φόρτωση φόρμας Add (Νέα Εγγραφή)
    Private Sub BTN_Add_Record_ItemClick(sender As Object, e As ItemClickEventArgs) Handles BTN_Add_Record.ItemClick
        Fr_Add_Record_GV_List()
    End Sub
    ''' <summary>
    ''' Opens the add/edit form in add mode on its default instance. After a successful save, only
    ''' the new row is fetched and appended to View_Main, instead of requerying the whole list.
    ''' </summary>
    Private Sub Fr_Add_Record_GV_List()
        Try
            Settings_M1_HelpFiles_Add_Edit.Do_Edit = False

            ' A row is appended only when the dialog returns OK and reports a positive inserted
            ' ID.
            If Settings_M1_HelpFiles_Add_Edit.ShowDialog = DialogResult.OK AndAlso Settings_M1_HelpFiles_Add_Edit.Last_Inserted_ID > 0 Then
                Dim Last_Inserted_ID As Integer = Settings_M1_HelpFiles_Add_Edit.Last_Inserted_ID

                'Νέο Query και προσθήκη της νέας εγγραφής στο Main Table
                Fr_Search_After_Add_Edit_GV_List(Last_Inserted_ID)
                For Each V_Source As DataRow In TMP_DataSet.Tables("View_Main_Edited_Rows").Rows
                    ' ImportRow copies each fetched row into View_Main, and the bound grid shows
                    ' it at once.
                    TMP_DataSet.Tables("View_Main").ImportRow(V_Source)
                Next

                'Επιλογή της νέας εγγραφής
                Dim Row_Handle As Integer = GV_List.LocateByDisplayText(0, GV_List.Columns("Κωδ."), Last_Inserted_ID.ToString)
                ' LocateByDisplayText searches from row handle 0 for the code's display text. A
                ' negative handle means the row is hidden, for example by a filter, and then the
                ' selection is left alone.
                If Row_Handle >= 0 Then
                    GV_List.ClearSelection()
                    GV_List.SelectRow(Row_Handle)
                    GV_List.FocusedRowHandle = Row_Handle
                End If
            End If

        Catch ex As Exception
            XtraMessageBox.Show(Me, "Μη Αναμενόμενο Σφάλμα (Fr_Add_Record_GV_List)." & vbNewLine &
                    "Σφάλμα: " & ex.Message & " " & If(ex.InnerException IsNot Nothing, ex.InnerException.ToString, ""), "Μήνυμα Σφάλματος",
                    MessageBoxButtons.OK, MessageBoxIcon.Error)
        Finally
            'Αποδέσμευση Μνήμης
            Settings_M1_HelpFiles_Add_Edit.Dispose()
        End Try
    End Sub

    'Φόρτωση φόρμας Add Edit
    Private Sub BTN_Edit_Record_ItemClick(sender As Object, e As ItemClickEventArgs) Handles BTN_Edit_Record.ItemClick
        'Φόρτωση Φόρμας Επεξεργασίας
        Fr_Edit_Record_GV_List()
    End Sub
    ''' <summary>
    ''' Locks the focused record, opens the add/edit form in edit mode, and on OK replaces the
    ''' matching row's values in View_Main with a fresh read of that record.
    ''' </summary>
    Private Sub Fr_Edit_Record_GV_List()
        ' Starts at -1. An early Exit Sub inside the Try still runs Finally, which then calls
        ' Unlock_Record_After_Edit with -1.
        Dim Selected_ID As Integer = -1
        Try

            'Βασικοί Έλεγχοι
            If Query_GV_List = "" OrElse GV_List.RowCount < 1 OrElse GV_List.FocusedRowHandle < 0 OrElse GV_List.GetRowCellValue(GV_List.FocusedRowHandle, "Κωδ.").ToString = "" Then
                XtraMessageBox.Show(Me, "Δεν έχετε επιλέξει εγγραφή.", "Μήνυμα Σφάλματος", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                Exit Sub
            End If

            'Καλούμε τη φόρμα διαχείρισης σε Edit Mode...
            Dim View_Row As Integer = GV_List.FocusedRowHandle
            Selected_ID = CInt(GV_List.GetRowCellValue(GV_List.FocusedRowHandle, "Κωδ."))

            'Κλείδωμα της εγγραφής για επεξεργασία
            If Not Lock_Record_For_Edit(SQL_Table_Name, Selected_ID) Then Exit Sub

            'Καλούμε το Form...
            Settings_M1_HelpFiles_Add_Edit.Do_Edit = True
            Settings_M1_HelpFiles_Add_Edit.Do_Edit_ID = Selected_ID

            If Settings_M1_HelpFiles_Add_Edit.ShowDialog = DialogResult.OK Then

                'Νέο Query
                Fr_Search_After_Add_Edit_GV_List(Selected_ID)

                'Ανανεώνουμε συγκεκριμένα τα δεδομένα στο Main Table για να έχουμε πληρότητα της παλιάς πληροφορίας.
                For Each V_Source As DataRow In TMP_DataSet.Tables("View_Main_Edited_Rows").Rows

                    ' The column name must be in brackets in the DataTable.Select expression
                    ' because it contains a dot. Assigning ItemArray updates the row in place, so
                    ' it keeps its position and selection in the grid.
                    For Each V_Target As DataRow In TMP_DataSet.Tables("View_Main").Select("[Κωδ.] = " & Selected_ID)
                        Dim index As Integer = TMP_DataSet.Tables("View_Main").Rows.IndexOf(V_Target)
                        If index >= 0 Then
                            TMP_DataSet.Tables("View_Main").Rows(index).ItemArray = V_Source.ItemArray
                        End If
                    Next

                Next

            End If

        Catch ex As Exception
            XtraMessageBox.Show(Me, "Μη Αναμενόμενο Σφάλμα (Fr_Edit_Record_GV_List)." & vbNewLine &
                    "Σφάλμα: " & ex.Message & " " & If(ex.InnerException IsNot Nothing, ex.InnerException.ToString, ""), "Μήνυμα Σφάλματος",
                    MessageBoxButtons.OK, MessageBoxIcon.Error)
            Exit Sub

        Finally

            'Ξεκλείδωμα της εγγραφής για να μπορεί να την επεξεργαστεί άλλος χρήστης
            Call Unlock_Record_After_Edit(SQL_Table_Name, Selected_ID)

            'Αποδέσμευση Μνήμης
            Settings_M1_HelpFiles_Add_Edit.Dispose()
        End Try
    End Sub

    'Διαγραφή Εγγραφής
    Private Sub BTN_Remove_Record_ItemClick(sender As Object, e As ItemClickEventArgs) Handles BTN_Remove_Record.ItemClick
        Fr_Remove_Record_GV_List()
    End Sub
    ''' <summary>
    ''' Locks the focused record, asks for confirmation, deletes it with a parameterized statement
    ''' and removes the matching rows from View_Main.
    ''' </summary>
    Private Sub Fr_Remove_Record_GV_List()
        Dim Selected_ID As Integer = -1
        Try

            'Βασικοί Έλεγχοι
            If Query_GV_List = "" OrElse GV_List.RowCount < 1 OrElse GV_List.FocusedRowHandle < 0 OrElse GV_List.GetRowCellValue(GV_List.FocusedRowHandle, "Κωδ.").ToString = "" Then
                XtraMessageBox.Show(Me, "Δεν έχετε επιλέξει εγγραφή.", "Μήνυμα Σφάλματος", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                Exit Sub
            End If
            Selected_ID = CInt(GV_List.GetRowCellValue(GV_List.FocusedRowHandle, "Κωδ."))

            'Κλείδωμα της εγγραφής για διαγραφή
            If Not Lock_Record_For_Edit(SQL_Table_Name, Selected_ID) Then Exit Sub

            ' The inner Finally unlocks the record even if the delete throws, and the outer Catch
            ' then reports the error.
            Try
                If XtraMessageBox.Show(Me, "Θέλετε να διαγράψετε το αρχείο βοήθειας [Κωδ. " & Selected_ID & "] ?", "Μήνυμα Επιβεβαίωσης", MessageBoxButtons.YesNo, MessageBoxIcon.Question) = DialogResult.Yes Then

                    'Αφαίρεση από τον SQL Server
                    DATABASE_UPDATE_PARAMS("DELETE FROM [DEM_DB].m1_b2b_helpfiles WHERE nr01 = @p0", Selected_ID)

                    'Αφαίρεση από το DataSet του GridView
                    For Each V_Target As DataRow In TMP_DataSet.Tables("View_Main").Select("[Κωδ.] = " & Selected_ID)
                        ' Removing the row from View_Main takes it out of the grid without a
                        ' requery.
                        TMP_DataSet.Tables("View_Main").Rows.Remove(V_Target)
                    Next
                End If
            Finally
                'Ξεκλείδωμα της εγγραφής
                Call Unlock_Record_After_Edit(SQL_Table_Name, Selected_ID)
            End Try

        Catch ex As Exception
            XtraMessageBox.Show(Me, "Μη Αναμενόμενο Σφάλμα (Fr_Remove_Record_GV_List)." & vbNewLine &
                    "Σφάλμα: " & ex.Message & " " & If(ex.InnerException IsNot Nothing, ex.InnerException.ToString, ""), "Μήνυμα Σφάλματος",
                    MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

#End Region

#Region "View Εξαγωγής Δεδομένων"

    'Εμφανίζει Panel Μηνύματος Επιβεβαίωσης
    Public Class MessageControl
        Inherits XtraUserControl

        ''' <summary>
        ''' The labels and the radio group are ReadOnly fields. They are assigned again in the
        ''' constructor, which VB allows, so the instances used in the layout are the ones created
        ''' there.
        ''' </summary>
        Private ReadOnly Question_Label1 As New DevExpress.XtraEditors.LabelControl

        Private ReadOnly Question_Label2 As New DevExpress.XtraEditors.LabelControl
        Private ReadOnly Question_Label3 As New LabelControl
        Private ReadOnly Question_Label4 As New LabelControl

        Private ReadOnly RDG_Type As New DevExpress.XtraEditors.RadioGroup

        ''' <summary>
        ''' Returns the chosen export scope as "1" or "2". The export handler reads it after the
        ''' dialog closes.
        ''' </summary>
        Public ReadOnly Property RDG_Value As String
            Get
                Return RDG_Type.EditValue.ToString
            End Get
        End Property

        Public Sub New()

            'Layout Initialize for Task...
            Dim Form As New DevExpress.XtraLayout.LayoutControl With {.Dock = DockStyle.Fill}

            ' The labels set to vbNewLine only add vertical space between the question, the
            ' options and the note.
            Question_Label1 = New LabelControl With {
                .Text = "Θέλετε να γίνει εξαγωγή μόνο της γονικής λίστας ή και όλων των θυγατρικών ?" & vbNewLine,
                .AutoSizeMode = LabelAutoSizeMode.Vertical}

            Question_Label2 = New LabelControl With {
                .Text = vbNewLine}

            'Radio Options...
            RDG_Type = New DevExpress.XtraEditors.RadioGroup With {.EditValue = "1"}

            Question_Label3 = New LabelControl With {
                .Text = vbNewLine
            }

            Question_Label4 = New LabelControl With {
                .Text = "*  Εξαγωγή θυγατρικών θα γίνει σε όσες έχετε κάνει Expand." & vbNewLine &
                        "*  Αν θέλετε να κάνετε εξαγωγή μόνο σε θυγατρική λίστα μπορείτε να την κάνετe Maximaze." & vbNewLine,
                .AutoSizeMode = LabelAutoSizeMode.Vertical,
                .ForeColor = Color.Blue
            }

            'Control Options
            Dim VV3 As New DevExpress.XtraEditors.Controls.RadioGroupItem With {.Description = "Γονική Λίστα", .Value = "1"}
            Dim VV4 As New DevExpress.XtraEditors.Controls.RadioGroupItem With {.Description = "Γονική και Θυγατρικές Λίστες", .Value = "2"}

            RDG_Type.Properties.Items.AddRange({VV3, VV4})
            ' One column stacks the two options vertically.
            RDG_Type.Properties.Columns = 1

            'Απόδοση Layout.
            Form.AddItem(String.Empty, Question_Label1)
            Form.AddItem(String.Empty, Question_Label2)
            ' The one- and two-space captions give the layout items a small label indent, where
            ' String.Empty gives none.
            Form.AddItem(" ", RDG_Type)
            Form.AddItem(String.Empty, Question_Label3)
            Form.AddItem("  ", Question_Label4)

            'Ενεργοποίηση !
            Me.Controls.Add(Form)

            'Default Μεγέθη..
            Me.Height = CInt(150 * MainForm.Y_Ratio)
            ' The size scales with the screen ratios. For example, Y_Ratio 1.5 gives a height of
            ' CInt(150 × 1.5) = 225.
            Me.Width = CInt(500 * MainForm.X_Ratio)

        End Sub
    End Class

#End Region

End Class
