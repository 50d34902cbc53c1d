' Loads the rows of one inventory count (Apografh_ID) into Grid_List and manages the grid's find
' panel, auto-filter row and per-user saved column filters. Refresh shows a wait form and calls
' Fr_Load_SQL_Query. That method fills the placeholders of a query template, replaces the
' "View_Main" table in TMP_DataSet and rebinds the grid. Saved filters are rows of
' m0_settings_layout_filters keyed by user and form name. Fr_Load_Row_Filters rebuilds the
' "Filters" table behind the REP_LUE_Row_Filter lookup, and choosing an entry copies its stored
' string into GV_List.ActiveFilterString. Save, update and delete write to the database, reload
' the lookup and, where needed, select an entry again.
Imports DevExpress.Data
Imports DevExpress.Spreadsheet
Imports DevExpress.Utils
Imports DevExpress.Utils.Extensions
Imports DevExpress.XtraBars
Imports DevExpress.XtraEditors
Imports DevExpress.XtraExport
Imports DevExpress.XtraGrid.Views.BandedGrid
Imports DevExpress.XtraPrinting.Native.Extensions
Imports DevExpress.XtraSplashScreen
Imports DevExpress.XtraRichEdit.API.Native
Imports MySql.Data.MySqlClient
Imports System.Data.OleDb
Imports System.Windows.Forms.LinkLabel

Partial Public Class Apografh_Apothikhs_start
    Inherits DevExpress.XtraEditors.XtraForm

    ' Ανανέωση Πίνακα Απογραφής
    Private Sub BTN_Refresh_ItemClick(sender As Object, e As ItemClickEventArgs) Handles BTN_Refresh.ItemClick
        ' The wait form is opened only if it is not already visible, so a call made while one is
        ' showing (such as the PerformClick from BTN_Restore_Layout) reuses it. The Finally then
        ' closes it for both callers. Fr_Load_SQL_Query catches its own errors, so this Catch
        ' mostly covers the wait-form calls themselves.
        Try
            ' Έλεγχος αν το SplashScreen είναι ενεργο. Αν όχι το εμφανίζει.
            If Not SplashScreenManager1.IsSplashFormVisible Then
                SplashScreenManager1.ShowWaitForm()
            End If
            SplashScreenManager1.SetWaitFormDescription("Ανανέωση λίστας σε εξέλιξη...")
            ' ************************************************************************** 

            Call Fr_Load_SQL_Query()
        Catch ex As Exception
            If SplashScreenManager1.IsSplashFormVisible Then SplashScreenManager1.CloseWaitForm()
            XtraMessageBox.Show(Me, "Μη Αναμενόμενο Σφάλμα (BTN_Refresh_ItemClick)." & Chr(13) & Chr(10) & "Σφάλμα: " + ex.Message + " " + If(ex.InnerException IsNot Nothing, ex.InnerException.ToString(), ""), "Μήνυμα Σφάλματος", MessageBoxButtons.OK, MessageBoxIcon.Error)
        Finally
            If SplashScreenManager1.IsSplashFormVisible Then SplashScreenManager1.CloseWaitForm()
        End Try
    End Sub
    Private Sub Fr_Load_SQL_Query()
        Try
            ' The template keeps its four bracketed placeholders in the form-level Query_GV_List;
            ' only the local copy is filled. Derived columns work as follows. `Συμμετέχει σε
            ' Απογραφή` is '1' only when p202 is exactly '0': NULL becomes '1' and gives '0', and
            ' '5' gives '0'. `Παρακολουθεί Serial Number` is '0' for NULL or '0' and '1'
            ' otherwise. Cost totals multiply unit cost by quantity, e.g. 2.50 × 4 = 10.00. In
            ' MySQL, CONCAT returns NULL when any argument is NULL, so an unmatched LEFT JOIN
            ' leaves those bracketed columns empty rather than showing "[code] ".
            Query_GV_List =
                "SET SESSION group_concat_max_len = 1000000;
                SELECT
                    m0_apografh_eidh.nr01                                       AS `ΜΚ Εγγραφής`,
                    m0_apografh_eidh.mk_eidous                                  AS `ΜΚ Είδους`,
                    IFNULL(i00.pno, 'Δεν βρέθηκε')                              AS `Κωδικός Είδους`,
					IFNULL(i00.p9001, 'Δεν βρέθηκε')							AS `Αντιστοιχία (Κωδ. Εργοστασίου)`,
					IFNULL(i00.name, 'Δεν βρέθηκε')				                AS `Περιγραφή`,
					IFNULL(i00.p9000, 'Δεν βρέθηκε')			                AS `Δεύτερη Περιγραφή`,
					IFNULL(i00.p01, 'Δεν βρέθηκε')				                AS `Barcode`,
                    IF(IFNULL(i00.p202, '1') = '0', '1', '0')                   AS `Συμμετέχει σε Απογραφή`,
                    IF(IFNULL(i00.ps01, '0') = '0', '0', '1')	                AS `Παρακολουθεί Serial Number`,
                    m0_apografh_eidh.sn                                         AS `Serial Number`,
                    m0_apografh_eidh.pos_pegasus                                AS `Ποσότητα (Αποθήκης)`,
                    m0_apografh_eidh.pos_fysikh                                 AS `Ποσότητα (Φυσικής Απογραφής)`,
                    m0_apografh_eidh.pos_diafora                                AS `Ποσότητα (Διαφορά)`,
                    m0_apografh_eidh.kostos                                     AS `Κόστος Τεμαχίου`,
                    m0_apografh_eidh.kostos * m0_apografh_eidh.pos_pegasus      AS `Κόστος Συνόλου (Αποθήκης)`,
                    m0_apografh_eidh.kostos * m0_apografh_eidh.pos_fysikh       AS `Κόστος Συνόλου (Φυσικής Απογραφής)`,
                    m0_apografh_eidh.sxolia                                     AS `Σχόλιο Τελευταίας Κίνησης`,

					CONCAT('[', i00.p602, '] ', a00.p19)						AS `Προμηθευτής`,
					CONCAT('[', i00.ths, '] ', i24.p02)							AS `Μονάδα Μέτρησης`,
					CONCAT('[', i00.p62, '] ', i10.p02)							AS `Τύπος Είδους`,
					CONCAT('[', i00.p9907, '] ', i49.p02)						AS `Κατασκευαστής`,
					CONCAT('[', i00.p9901, '] ', i21.p00)						AS `Ομάδα`,
					CONCAT('[', i00.p9902, '] ', i22.p00)						AS `Υποομάδα`,
					CONCAT('[', i00.p910, '] ', i29.p00)						AS `Οικογένεια`,
					CONCAT('[', i00.p911, '] ', i30.p00)						AS `Υποοικογένεια`,
					ROUND(i00.timh1, 2)							                AS `Τιμή Κόστους`,
					ROUND(i00.p610, 2)							                AS `Τιμή Αγοράς`,

                    IF(IFNULL(m0_apografh_eidh.Finished, '0') = '0', '0', '1')	AS `Καταχωρημένο στις Κινήσεις`,
                    m0_apografh_eidh.i01_nr01                                   AS `ΜΚ i01`,
                    m0_apografh_eidh.i32_nr01                                   AS `ΜΚ i32`,

					CAST(CONCAT(m0_apografh_eidh.remfdate, ' ', m0_apografh_eidh.remftime) AS DATETIME) AS `Ημ. Καταχώρησης`,
				    m0_apografh_eidh.remfuser														    AS `Χρήστης Καταχώρησης`,
	                CAST(CONCAT(m0_apografh_eidh.remdate, ' ', m0_apografh_eidh.remtime) AS DATETIME)	AS `Ημ. Τελευταίας Τροποποίησης`,
		            m0_apografh_eidh.remuser															AS `Χρήστης Τελευταίας Τροποποίησης`
 
            FROM [DEM_DB].m0_apografh_eidh
            LEFT JOIN i00 ON m0_apografh_eidh.mk_eidous = i00.nr01  /* Είδη */
            LEFT JOIN a00 ON i00.p602  = a00.nr01                   /* Προμηθευτές */
            LEFT JOIN i24 ON i00.ths   = i24.p01                    /* Μονάδες Μέτρησης */
            LEFT JOIN i10 ON i00.p62   = i10.p01                    /* Τύποι Ειδών */
            LEFT JOIN i49 ON i00.p9907 = i49.p01                    /* Κατασκευαστές */
            LEFT JOIN i21 ON i00.p9901 = i21.nr01                   /* Ομάδες */
            LEFT JOIN i22 ON i00.p9902 = i22.nr01                   /* Υποομάδες */
            LEFT JOIN i29 ON i00.p910  = i29.nr01                   /* Οικογένειες */
            LEFT JOIN i30 ON i00.p911  = i30.nr01                   /* Υποοικογένειες */

            [%%WHERE%%]
            [%%HAVING%%]
            [%%GROUP%%]
            [%%ORDER%%]"

            ' The WHERE limits rows to the current count, with Apografh_ID escaped and quoted;
            ' HAVING and GROUP are emptied. Sorting uses the raw i00.pno, not the 'Δεν βρέθηκε'
            ' display text, so rows with no matching item (NULL pno) come first in MySQL's
            ' ascending order, and nr01 breaks ties.
            Dim My_Query As String = Query_GV_List
            My_Query = My_Query.Replace("[%%WHERE%%]", "WHERE m0_apografh_eidh.list_id = '" & EscapeSTR(Apografh_ID) & "'")
            My_Query = My_Query.Replace("[%%HAVING%%]", "")
            My_Query = My_Query.Replace("[%%GROUP%%]", "")
            My_Query = My_Query.Replace("[%%ORDER%%]", "ORDER BY i00.pno, m0_apografh_eidh.nr01")

            ' A DataSet rejects a second table with the same name, so the old "View_Main" is
            ' removed before the fresh result is added. The grid is then pointed at the new table
            ' instance.
            If TMP_DataSet.Tables.Contains("View_Main") Then TMP_DataSet.Tables.Remove("View_Main")
            TMP_DataSet.Tables.Add(Mod_SQL_Functions.RETURN_TABLE(My_Query, "View_Main"))
            Grid_List.DataSource = TMP_DataSet.Tables("View_Main")
        Catch ex As Exception
            If SplashScreenManager1.IsSplashFormVisible Then SplashScreenManager1.CloseWaitForm()
            XtraMessageBox.Show(Me, "Μη Αναμενόμενο Σφάλμα (Fr_Load_SQL_Query)." & Chr(13) & Chr(10) & "Σφάλμα: " + ex.Message + " " + If(ex.InnerException IsNot Nothing, ex.InnerException.ToString(), ""), "Μήνυμα Σφάλματος", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

    ' Επαναφορά Layout στις αρχικές του ρυθμίσεις
    Private Sub BTN_Restore_Layout_ItemClick(sender As Object, e As ItemClickEventArgs) Handles BTN_Restore_Layout.ItemClick
        ' Restore runs in a set order: switch off find and column filters, delete stored layouts,
        ' rebuild the view, then reload the data.
        Try
            ' Έλεγχος αν το SplashScreen είναι ενεργο. Αν όχι το εμφανίζει.
            If Not SplashScreenManager1.IsSplashFormVisible Then
                SplashScreenManager1.ShowWaitForm()
            End If
            SplashScreenManager1.SetWaitFormDescription("Επαναφορά Layout σε εξέλιξη...")
            ' ************************************************************************** 
            Application.DoEvents()

            ' Unchecking these fires their CheckedChanged handlers, which clear the find text and
            ' the column filters and hide the related bar items before the view is rebuilt.
            Chk_Show_Find.Checked = False
            Chk_Show_Row_Filters.Checked = False   ' Απενεργοποίηση φίλτρων στήλης. Αν το αφήσουμε ενεργο θα εμφανίσει σφάλμα όταν γίνει η επανεισαγωγή των ρυθμίσεων της Layout

            ' Each view's stored layout is deleted by form Name and view name, so
            ' Fr_Arxikopoihsh_View_Main starts from defaults rather than from a saved layout.
            For Each View_Layout As BandedGridView In Grid_List.ViewCollection
                Call Mod_SQL_Functions.Delete_Grid_Layout(Name, View_Layout.Name)
            Next

            Call Fr_Arxikopoihsh_View_Main()
            ' PerformClick runs the refresh handler while this wait form is still visible. That
            ' handler reuses it and closes it in its own Finally, so the Finally here normally
            ' finds it already closed.
            BTN_Refresh.PerformClick()

        Catch ex As Exception
            If SplashScreenManager1.IsSplashFormVisible Then SplashScreenManager1.CloseWaitForm()
            XtraMessageBox.Show(Me, "Μη Αναμενόμενο Σφάλμα (BTN_Restore_Layout_ItemClick)." & Chr(13) & Chr(10) & "Σφάλμα: " + ex.Message + " " + If(ex.InnerException IsNot Nothing, ex.InnerException.ToString(), ""), "Μήνυμα Σφάλματος", MessageBoxButtons.OK, MessageBoxIcon.Error)
        Finally
            If SplashScreenManager1.IsSplashFormVisible Then SplashScreenManager1.CloseWaitForm()
        End Try
    End Sub

    ' Ενεργοποίηση / Απενεργοποίηση Γραμμής Αναζήτησης (Find)
    Private Sub Chk_Show_Find_CheckedChanged(sender As Object, e As ItemClickEventArgs) Handles Chk_Show_Find.CheckedChanged
        ' When checked, the find panel is kept permanently visible and the Find_Type selector is
        ' shown. When unchecked, the search text is cleared before hiding, so the hidden panel
        ' leaves no search applied to the rows.
        Try
            Select Case Chk_Show_Find.Checked
                Case True
                    With GV_List.OptionsFind
                        .AlwaysVisible = True
                    End With
                    Find_Type.Visibility = BarItemVisibility.Always
                Case False
                    GV_List.FindFilterText = ""  ' Διαγραφή κειμένου αναζήτησης
                    GV_List.OptionsFind.AlwaysVisible = False  ' Απενεργοποίηση προβολής πάνελ αναζήτησης
                    Find_Type.Visibility = BarItemVisibility.Never
            End Select
        Catch ex As Exception
            XtraMessageBox.Show(Me, "Μη Αναμενόμενο Σφάλμα (Chk_Show_Find_CheckedChanged)." & Chr(13) & Chr(10) & "Σφάλμα: " + ex.Message + " " + If(ex.InnerException IsNot Nothing, ex.InnerException.ToString(), ""), "Μήνυμα Σφάλματος", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub
    ''' <summary>
    ''' "1" makes the find panel only highlight matches (Search), and "2" hides non-matching rows
    ''' (Filter). Any other value leaves the current behavior unchanged.
    ''' </summary>
    Private Sub Find_Type_EditValueChanged(sender As Object, e As EventArgs) Handles Find_Type.EditValueChanged
        Select Case Find_Type.EditValue.ToString
            Case "1" : GV_List.OptionsFind.Behavior = FindPanelBehavior.Search
            Case "2" : GV_List.OptionsFind.Behavior = FindPanelBehavior.Filter
        End Select
    End Sub

    ' Ενεργοποίηση / Απενεργοποίηση Γραμμής Αυτόματων Φίλτρων Στήλης
    Private Sub Chk_Show_Row_Filters_CheckedChanged(sender As Object, e As ItemClickEventArgs) Handles Chk_Show_Row_Filters.CheckedChanged
        ' Turning filters on shows the lookup and menu, allows column filtering and re-applies the
        ' saved filter still selected in LUE_Row_Filter. This is needed because switching off
        ' cleared the grid's column filters but kept the lookup selection.
        Try
            Select Case Chk_Show_Row_Filters.Checked
                Case True
                    LUE_Row_Filter.Visibility = BarItemVisibility.Always
                    Pull_Down_Menu_Filters.Visibility = BarItemVisibility.Always
                    GV_List.OptionsCustomization.AllowFilter = True
                    GV_List.OptionsView.ShowAutoFilterRow = True      ' Προβολή Γραμμής Αυτόματου Φίλτρου

                    ' Φίλτρα Στήλης
                    If LUE_Row_Filter.EditValue IsNot Nothing Then
                        Dim Selected_Filter As DataRowView = REP_LUE_Row_Filter.GetDataSourceRowByKeyValue(LUE_Row_Filter.EditValue)
                        GV_List.ActiveFilterString = Selected_Filter("Filter").ToString
                    End If

                Case False
                    LUE_Row_Filter.Visibility = BarItemVisibility.Never
                    Pull_Down_Menu_Filters.Visibility = BarItemVisibility.Never
                    GV_List.OptionsCustomization.AllowFilter = False  ' Απενεργοποίηση επιλογής Φίλτρου Στήλης στα μενού Customization
                    GV_List.OptionsView.ShowAutoFilterRow = False     ' Απόκρυψη Γραμμής Αυτόματου Φίλτρου
                    ' Only the grid's filter is removed; LUE_Row_Filter keeps its value so a later
                    ' switch-on restores the same saved filter.
                    GV_List.ClearColumnsFilter()
            End Select
        Catch ex As Exception
            XtraMessageBox.Show(Me, "Μη Αναμενόμενο Σφάλμα (Chk_Show_Row_Filters_CheckedChanged)." & Chr(13) & Chr(10) & "Σφάλμα: " + ex.Message + " " + If(ex.InnerException IsNot Nothing, ex.InnerException.ToString(), ""), "Μήνυμα Σφάλματος", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub
    ''' <summary>
    ''' Rebuilds the saved-filter list for the current user and form. The first row is a fixed entry
    ''' with key '-1', the name '[Χωρίς Φίλτρο]' and an empty filter string, followed by the stored
    ''' rows. UNION (not UNION ALL) removes rows that are identical in all three columns.
    ''' </summary>
    Private Sub Fr_Load_Row_Filters()
        Try
            Dim My_Query As String =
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
				  AND Form_Name = '" & Me.Name & "'"

            ' As with "View_Main", the old "Filters" table must be removed before a new one with
            ' the same name can be added.
            If (TMP_DataSet.Tables.Contains("Filters")) Then
                TMP_DataSet.Tables.Remove("Filters")
            End If
            TMP_DataSet.Tables.Add(Mod_SQL_Functions.RETURN_TABLE(My_Query, "Filters"))

            ' The lookup displays the name and uses "Κωδ." as its key. PopulateColumns creates one
            ' column per table column. The incremental search uses column index 1 (the name), and
            ' the "Filter" column is hidden from the list but stays readable from the data row.
            REP_LUE_Row_Filter.DisplayMember = "Όνομα Φίλτρου"
            REP_LUE_Row_Filter.ValueMember = "Κωδ."
            REP_LUE_Row_Filter.DataSource = TMP_DataSet.Tables("Filters")
            REP_LUE_Row_Filter.PopulateColumns()
            REP_LUE_Row_Filter.AutoSearchColumnIndex = 1
            REP_LUE_Row_Filter.Columns("Κωδ.").Width = 15
            REP_LUE_Row_Filter.Columns("Filter").Visible = False

            ' Clearing the selection after every reload also clears the grid filter through
            ' EditValueChanged when the previous value was not Nothing. Save and update set a
            ' value again afterwards to reselect their entry.
            LUE_Row_Filter.EditValue = Nothing
        Catch ex As Exception
            XtraMessageBox.Show(Me, "Μη Αναμενόμενο Σφάλμα (Fr_Load_Row_Filters)." & Chr(13) & Chr(10) & "Σφάλμα: " + ex.Message + " " + If(ex.InnerException IsNot Nothing, ex.InnerException.ToString(), ""), "Μήνυμα Σφάλματος", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub
    ''' <summary>
    ''' Nothing removes the grid filter. Any other key is resolved to its data row and that row's
    ''' "Filter" text becomes the active filter. The '-1' entry has an empty string, so choosing it
    ''' also leaves the grid unfiltered.
    ''' </summary>
    Private Sub LUE_Row_Filter_EditValueChanged(sender As Object, e As EventArgs) Handles LUE_Row_Filter.EditValueChanged
        Try
            If LUE_Row_Filter.EditValue Is Nothing Then
                ' 1η Επιλογή του LookUp = NO FILTER
                GV_List.ActiveFilterString = Nothing
            Else
                Dim Selected_Filter As DataRowView = REP_LUE_Row_Filter.GetDataSourceRowByKeyValue(LUE_Row_Filter.EditValue)
                GV_List.ActiveFilterString = Selected_Filter("Filter").ToString
            End If
        Catch ex As Exception
            XtraMessageBox.Show(Me, "Μη Αναμενόμενο Σφάλμα (LUE_Row_Filter_EditValueChanged)." & Chr(13) & Chr(10) & "Σφάλμα: " + ex.Message + " " + If(ex.InnerException IsNot Nothing, ex.InnerException.ToString(), ""), "Μήνυμα Σφάλματος", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub
    ''' <summary>
    ''' Saving requires a non-empty active filter. XtraInputBox returns Nothing when the dialog is
    ''' cancelled, and in that case nothing is written.
    ''' </summary>
    Private Sub BTN_Save_Filter_ItemClick(sender As Object, e As ItemClickEventArgs) Handles BTN_Save_Filter.ItemClick
        Try
            If GV_List.ActiveFilterString.ToString = "" Then
                XtraMessageBox.Show(Me, "Δεν έχετε ορίσει κανένα φίλτρο.", "Μήνυμα Σφάλματος", MessageBoxButtons.OK, MessageBoxIcon.Error)
                Exit Sub
            End If

            Dim TXT_New_Filter As New TextEdit
            Dim New_Filter_Name As Object

            ' Development Express allows to customize the display text of the Input Box according to the value specified by the argument
            Dim xtra_args As New XtraInputBoxArgs
            ' The caller-supplied TextEdit is the editor the input box shows, and
            ' DefaultButtonIndex 0 makes the first button the default.
            xtra_args.Caption = "Νέο Φίλτρο"
            xtra_args.Prompt = "Όνομα Φίλτρου:"
            xtra_args.Editor = TXT_New_Filter
            xtra_args.DefaultButtonIndex = 0
            New_Filter_Name = XtraInputBox.Show(xtra_args)

            If New_Filter_Name IsNot Nothing Then
                ' Περικοπή κειμένου
                New_Filter_Name = String_Limit(New_Filter_Name.ToString, 50)

                ' Αποθήκευση λειτουργίας στη ΒΔ
                Call Mod_SQL_Functions.DATABASE_UPDATE("INSERT INTO [DEM_DB].m0_settings_layout_filters (User, Form_Name, Type, Name, Value) VALUES (
'" & EscapeSTR(MainForm.Username) & "', 
'" & Me.Name & "', 
'Filter', 
'" & EscapeSTR(New_Filter_Name.ToString) & "', 
'" & EscapeSTR(GV_List.ActiveFilterString) & "')")

                ' The lookup is reloaded so the inserted row and its new nr01 appear.
                ' Newest_Filter_Row then finds it in the reloaded table by the trimmed name.
                Call Fr_Load_Row_Filters()

                ' Εμφάνιση του νέου Filter στο Αναδυόμενο μενού
                Dim New_Favorite As DataRowView = Newest_Filter_Row(TMP_DataSet.Tables("Filters"), New_Filter_Name)
                ' Setting the key selects the new entry, and EditValueChanged applies its stored
                ' filter to the grid.
                LUE_Row_Filter.EditValue = CULng(New_Favorite("Κωδ."))


                XtraMessageBox.Show(Me, "Το νέο φίλτρο αποθηκεύτηκε επιτυχώς.", "Μήνυμα Ενημέρωσης", MessageBoxButtons.OK, MessageBoxIcon.Information)
            End If

        Catch ex As Exception
            XtraMessageBox.Show(Me, "Μη Αναμενόμενο Σφάλμα (BTN_Save_Filter_ItemClick)." & Chr(13) & Chr(10) & "Σφάλμα: " + ex.Message + " " + If(ex.InnerException IsNot Nothing, ex.InnerException.ToString(), ""), "Μήνυμα Σφάλματος", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub
    ''' <summary>
    ''' Only a Nothing selection is rejected here. The chosen entry's display name is read from its
    ''' data row for the confirmation text.
    ''' </summary>
    Private Sub BTN_Delete_Filter_ItemClick(sender As Object, e As ItemClickEventArgs) Handles BTN_Delete_Filter.ItemClick
        Try
            ' Έλεγχος αν έχει επιλεγεί συγκεκριμένο φίλτρο
            If LUE_Row_Filter.EditValue Is Nothing Then
                XtraMessageBox.Show(Me, "Δεν έχετε επιλέξει φίλτρο προς διαγραφή", "Μήνυμα Σφάλματος", MessageBoxButtons.OK, MessageBoxIcon.Error)
                Exit Sub
            End If

            ' Επιβεβαίωση διαγραφής
            Dim Selected_Filter_Name As String = DirectCast(REP_LUE_Row_Filter.GetDataSourceRowByKeyValue(LUE_Row_Filter.EditValue), DataRowView)("Όνομα Φίλτρου").ToString
            If XtraMessageBox.Show(Me, "Θέλετε να διαγράψετε το φίλτρο [" & Selected_Filter_Name & "] ?", "Μήνυμα Επιβεβαίωσης", MessageBoxButtons.YesNo, MessageBoxIcon.Question) = DialogResult.Yes Then
                ' The row is deleted by its nr01 key. Column filters are then cleared, and the
                ' reload resets the lookup to Nothing, so no deleted filter stays selected.
                Call Mod_SQL_Functions.DATABASE_DELETE("DELETE FROM [DEM_DB].m0_settings_layout_filters WHERE nr01 = '" & LUE_Row_Filter.EditValue.ToString & "'")
                GV_List.ClearColumnsFilter()
                Call Fr_Load_Row_Filters()
            End If

        Catch ex As Exception
            XtraMessageBox.Show(Me, "Μη Αναμενόμενο Σφάλμα (BTN_Delete_Filter_ItemClick)." & Chr(13) & Chr(10) & "Σφάλμα: " + ex.Message + " " + If(ex.InnerException IsNot Nothing, ex.InnerException.ToString(), ""), "Μήνυμα Σφάλματος", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub
    ''' <summary>
    ''' Updating needs a real saved entry: both Nothing and the '-1' placeholder row are rejected.
    ''' Only the Value column is overwritten with the current ActiveFilterString; the name is kept.
    ''' </summary>
    Private Sub BTN_Update_Filter_ItemClick(sender As Object, e As ItemClickEventArgs) Handles BTN_Update_Filter.ItemClick
        Try
            ' Έλεγχος ύπαρξης επιλεγμένου φίλτρου
            If LUE_Row_Filter.EditValue Is Nothing OrElse LUE_Row_Filter.EditValue.ToString = "-1" Then
                XtraMessageBox.Show(Me, "Δεν έχετε επιλέξει φίλτρο.", "Μήνυμα Σφάλματος", MessageBoxButtons.OK, MessageBoxIcon.Error)
                Exit Sub
            End If

            ' The key is kept as text because Fr_Load_Row_Filters sets EditValue to Nothing. CULng
            ' turns it back into a number for reselection, e.g. "17" becomes 17.
            Dim Selected_Filter As String = LUE_Row_Filter.EditValue.ToString  ' Για επαναφορά της επιλογής στο τέλος
            Call Mod_SQL_Functions.DATABASE_UPDATE("UPDATE [DEM_DB].m0_settings_layout_filters SET 
Value = '" & EscapeSTR(GV_List.ActiveFilterString) & "' WHERE nr01 = '" & Selected_Filter & "'")

            Call Fr_Load_Row_Filters()

            ' Reselecting the entry fires EditValueChanged, which applies the just-stored filter
            ' text to the grid again.
            LUE_Row_Filter.EditValue = CULng(Selected_Filter)

            XtraMessageBox.Show(Me, "Ολοκληρώθηκε η ενημέρωση του επιλεγμένου φίλτρου.", "Μήνυμα Ενημέρωσης", MessageBoxButtons.OK, MessageBoxIcon.Information)
        Catch ex As Exception
            XtraMessageBox.Show(Me, "Μη Αναμενόμενο Σφάλμα (BTN_Update_Filter_ItemClick)." & Chr(13) & Chr(10) & "Σφάλμα: " + ex.Message + " " + If(ex.InnerException IsNot Nothing, ex.InnerException.ToString(), ""), "Μήνυμα Σφάλματος", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub
End Class
