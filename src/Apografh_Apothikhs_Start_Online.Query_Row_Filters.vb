' Loads the item lines of the inventory count selected by Apografh_ID into a banded grid, and
' manages the grid's find panel, column filters and saved filters. The refresh button wraps
' Fr_Load_SQL_Query in a wait form. That method fills a query template, replaces the "View_Main"
' table of TMP_DataSet with the result and binds it to Grid_List. Saved filters are rows of
' m0_settings_layout_filters keyed by user and form name. Fr_Load_Row_Filters reloads them into
' the "Filters" table behind the lookup and clears its selection, and
' LUE_Row_Filter_EditValueChanged turns a selected key into GV_List.ActiveFilterString. The save
' and update buttons write to that table, reload the list and then reselect a key, which reapplies
' that filter to the grid.
Imports DevExpress.XtraEditors

Partial Public Class Apografh_Apothikhs_Start_Online
    Inherits DevExpress.XtraEditors.XtraForm

    '///////////////////////////////////////////////////////////////////////////////////////////////////////////////////////////////////////////////
    '////////////////////////////////////         Απογραφή_Αποθήκης_Start_Online.View_Main       /////////////////////////////////////////////////////
    '///////////////////////////////////////////////////////////////////////////////////////////////////////////////////////////////////////////////


    '************************************************************************************************************************************************************
    '**********************************************************                        Alt-R                         ********************************************
    '**********************************************************             Φόρτωμα Ενημερωμένης Λίστας              ********************************************
    '************************************************************************************************************************************************************

    Private Sub BTN_Refresh_ItemClick(sender As Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles BTN_Refresh.ItemClick
        ' The wait form is opened only when none is showing, so a call that arrives while one is
        ' already up (as from the layout reset) reuses it instead of opening a second one.
        Try
            ' Έλεγχος αν δεν είναι ενεργή η οθόνη "Παρακαλώ περιμένετε".
            If Not SplashScreenManager1.IsSplashFormVisible Then SplashScreenManager1.ShowWaitForm()
            ' The description is set on every call, so a wait form opened by another handler also
            ' reads as a list refresh while the query runs.
            SplashScreenManager1.SetWaitFormDescription("Ανανέωση λίστας σε εξέλιξη...")

            ' Ανάγνωωση της πιο πρόσφατης μορφής του πίνακα του SQL.
            Call Fr_Load_SQL_Query()

        Catch ex As Exception
            ' Κλείσιμο ενεργής οθόνης "Παρακαλώ περιμένετε".
            If SplashScreenManager1.IsSplashFormVisible Then SplashScreenManager1.CloseWaitForm()
            ' Fr_Load_SQL_Query catches and reports its own failures, so this catch is reached
            ' mainly by errors from the wait form calls; the Finally closes the wait form on every
            ' path.
            XtraMessageBox.Show(Me, "Μη Αναμενόμενο Σφάλμα (BTN_Refresh_ItemClick)." & vbNewLine & "Σφάλμα: " & ex.Message & " " & If(ex.InnerException Is Nothing, "", ex.InnerException.ToString()), "Μήνυμα Σφάλματος", MessageBoxButtons.OK, MessageBoxIcon.Error)
        Finally
            ' Κλείσιμο ενεργής οθόνης "Παρακαλώ περιμένετε".
            If SplashScreenManager1.IsSplashFormVisible Then SplashScreenManager1.CloseWaitForm()
        End Try
    End Sub
    ''' <summary>
    ''' Rebuilds the grid data from scratch. The template is stored in Query_GV_List with its
    ''' placeholders intact, and only a local copy gets the WHERE and ORDER text, so the stored
    ''' template can be filled again on the next refresh.
    ''' </summary>
    Private Sub Fr_Load_SQL_Query()
        ' The item table i00 and every lookup table are LEFT JOINed, so a count line whose item is
        ' missing still shows. Its text columns read 'Δεν βρέθηκε', and the bracketed CONCAT
        ' columns are NULL, because CONCAT returns NULL when any part is NULL. The participation
        ' flag is inverted: p202 = '0' gives '1', while any other value or no item (NULL becomes
        ' '1') gives '0'. Changed = '0' gives '0'; any other value, including NULL, gives '1'.
        ' Total costs are unit cost times the warehouse or the physical quantity, for example 2.5
        ' × 4 = 10.
        Try
            ' Ορισμός Query
            Query_GV_List = "SET SESSION group_concat_max_len = 1000000;
                SELECT
                    m0_apografh_eidh.nr01                                       AS `ΜΚ Εγγραφής`,
                    m0_apografh_eidh.mk_eidous                                  AS `ΜΚ Είδους`,
                    IFNULL(i00.pno, 'Δεν βρέθηκε')                              AS `Κωδικός Είδους`,
					IFNULL(i00.p9001, 'Δεν βρέθηκε')							AS `Αντιστοιχία (Κωδ. Εργοστασίου)`,
					IFNULL(i00.name, 'Δεν βρέθηκε')				                AS `Περιγραφή`,
					IFNULL(i00.p9000, 'Δεν βρέθηκε')			                AS `Δεύτερη Περιγραφή`,
					IFNULL(i00.p01, 'Δεν βρέθηκε')				                AS `Barcode`,
                    IF(IFNULL(i00.p202, '1') = '0', '1', '0')                   AS `Συμμετέχει σε Απογραφή`,
                    IF(m0_apografh_eidh.Changed = '0', '0', '1')                AS `Έγινε Απογραφή Είδους`,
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

					CAST(CONCAT(m0_apografh_eidh.remfdate, ' ', m0_apografh_eidh.remftime) AS DATETIME) AS `Ημ. Καταχώρησης`,
				    m0_apografh_eidh.remfuser														    AS `Χρήστης Καταχώρησης`,
	                CAST(CONCAT(m0_apografh_eidh.remdate, ' ', m0_apografh_eidh.remtime) AS DATETIME)	AS `Ημ. Τελευταίας Τροποποίησης`,
		            m0_apografh_eidh.remuser																AS `Χρήστης Τελευταίας Τροποποίησης`
 
            FROM [DEM_DB].m0_apografh_eidh
            LEFT JOIN [PEG_DB].i00 ON m0_apografh_eidh.mk_eidous    = i00.nr01      /* Είδη */
            LEFT JOIN [PEG_DB].a00 ON i00.p602                      = a00.nr01      /* Προμηθευτές */
            LEFT JOIN [PEG_DB].i24 ON i00.ths                       = i24.p01       /* Μονάδες Μέτρησης */
            LEFT JOIN [PEG_DB].i10 ON i00.p62                       = i10.p01       /* Τύποι Ειδών */
            LEFT JOIN [PEG_DB].i49 ON i00.p9907                     = i49.p01       /* Κατασκευαστές */
            LEFT JOIN [PEG_DB].i21 ON i00.p9901                     = i21.nr01      /* Ομάδες */
            LEFT JOIN [PEG_DB].i22 ON i00.p9902                     = i22.nr01      /* Υποομάδες */
            LEFT JOIN [PEG_DB].i29 ON i00.p910                      = i29.nr01      /* Οικογένειες */
            LEFT JOIN [PEG_DB].i30 ON i00.p911                      = i30.nr01      /* Υποοικογένειες */

            [%%WHERE%%]
            [%%HAVING%%]
            [%%GROUP%%]
            [%%ORDER%%]"

            ' The count id passes through EscapeSTR before being quoted into the SQL, and HAVING
            ' and GROUP become empty. Ordering by item code and then record key puts lines with no
            ' matched item (NULL code) first in ascending order. The old "View_Main" table is
            ' removed before the new one is added, because DataSet.Tables.Add rejects a second
            ' table with the same name.
            Dim TMP_Query As String = Query_GV_List

            ' Προσθήκη προκαθορισμένου φίλτρου WHERE.
            ' Προστίθεται στον Query το φίλτρο της απογραφής προς εμφάνιση.
            TMP_Query = TMP_Query.Replace("[%%WHERE%%]", "WHERE m0_apografh_eidh.list_id = '" & EscapeSTR(Apografh_ID) & "'")

            ' Προσθήκη εύρεσης με βάση το HAVING.
            TMP_Query = TMP_Query.Replace("[%%HAVING%%]", "")

            ' Προσθήκη εύρεσης με βάση το GROUP BY.
            TMP_Query = TMP_Query.Replace("[%%GROUP%%]", "")

            ' Προσθήκη ταξινόμησης εγγραφών στον Query.
            TMP_Query = TMP_Query.Replace("[%%ORDER%%]", "ORDER BY " & "i00.pno, m0_apografh_eidh.nr01")

            ' Αφαίρεση του αποθηκευμένου dataset.
            If TMP_DataSet.Tables.Contains("View_Main") Then TMP_DataSet.Tables.Remove("View_Main")

            ' Φόρτωση δεδομένων στο DataSet.
            TMP_DataSet.Tables.Add(RETURN_TABLE(TMP_Query, "View_Main"))

            ' Προσθήκη του DataSet στο Grid.
            Grid_List.DataSource = TMP_DataSet.Tables("View_Main")
        Catch ex As Exception
            ' Κλείσιμο ενεργής οθόνης "Παρακαλώ περιμένετε".
            If SplashScreenManager1.IsSplashFormVisible Then SplashScreenManager1.CloseWaitForm()
            ' The wait form is closed before the message so the dialog is not hidden behind it;
            ' the exception is not rethrown, so the calling handler carries on to its Finally.
            XtraMessageBox.Show(Me, "Μη Αναμενόμενο Σφάλμα (Fr_Load_SQL_Query)." & vbNewLine & "Σφάλμα: " & ex.Message & " " & If(ex.InnerException Is Nothing, "", ex.InnerException.ToString()), "Μήνυμα Σφάλματος", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub


    '************************************************************************************************************************************************************
    '**********************************************************                       Alt-0                          ********************************************
    '**********************************************************            Επαναφορά Εμφάνισης Layout          ********************************************
    '************************************************************************************************************************************************************

    Private Sub BTN_Restore_Layout_ItemClick(sender As Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles BTN_Restore_Layout.ItemClick
        ' Resets the grid to its default look. Unchecking the two toggles raises their
        ' CheckedChanged handlers, which clear the find text and the column filters. Every stored
        ' view layout is then deleted, the view is set up again and the data reloaded through the
        ' refresh button.
        Try
            ' Έλεγχος αν δεν είναι ενεργή η οθόνη "Παρακαλώ περιμένετε".
            If Not SplashScreenManager1.IsSplashFormVisible Then SplashScreenManager1.ShowWaitForm()
            SplashScreenManager1.SetWaitFormDescription("Επαναφορά Layout σε εξέλιξη...")
            ' DoEvents lets the wait form paint its new text before the synchronous work below
            ' starts.
            Application.DoEvents()

            ' Απενεργοποίηση του Εύρεση.
            Chk_Show_Find.Checked = False

            ' Απενεργοποίηση των Φίλτρων γραμμής.
            Chk_Show_Row_Filters.Checked = False

            ' Διαγραφή όλων των layout όλων των πινάκων της φόρμας.
            ' GV_List
            For Each View_Item As DevExpress.XtraGrid.Views.BandedGrid.BandedGridView In Grid_List.ViewCollection
                ' Each view in the grid's collection is treated as a BandedGridView, and its
                ' stored layout is removed, keyed by the form's Name and the view's Name.
                Delete_Grid_Layout(Name, View_Item.Name)
            Next

            ' Επαναφόρτωση των Δεδομένων για το Layout για κάθε πίνακα ξεχωριστά.
            Fr_Arxikopoihsh_View_Main()

            ' Ενημέρωση Καρτέλας.
            BTN_Refresh.PerformClick()
        Catch ex As Exception
            ' Κλείσιμο ενεργής οθόνης "Παρακαλώ περιμένετε".
            If SplashScreenManager1.IsSplashFormVisible Then SplashScreenManager1.CloseWaitForm()
            ' After PerformClick, the refresh handler's own Finally has usually closed the wait
            ' form already; the visibility checks here and in Finally keep an already closed form
            ' from being closed again.
            XtraMessageBox.Show(Me, "Μη Αναμενόμενο Σφάλμα (BTN_Restore_Layout_ItemClick)." & vbNewLine & "Σφάλμα: " & ex.Message & " " & If(ex.InnerException Is Nothing, "", ex.InnerException.ToString()), "Μήνυμα Σφάλματος", MessageBoxButtons.OK, MessageBoxIcon.Error)
        Finally
            ' Κλείσιμο ενεργής οθόνης "Παρακαλώ περιμένετε".
            If SplashScreenManager1.IsSplashFormVisible Then SplashScreenManager1.CloseWaitForm()
        End Try
    End Sub


    '************************************************************************************************************************************************************
    '******************************************************               Εύρεση Πεδίων του GridView               **************************************************
    '************************************************************************************************************************************************************

    Private Sub Chk_Show_Find_CheckedChanged(sender As Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles Chk_Show_Find.CheckedChanged
        ' Compared against Checked in the Select Case: True opens the find panel, and any other
        ' value closes it.
        Const ItemEnabledON As Boolean = True
        Try
            Select Case Chk_Show_Find.Checked
                Case ItemEnabledON
                    ' AlwaysVisible keeps the find panel open, and Find_Type, which chooses
                    ' between filter and search mode, is shown with it.
                    GV_List.OptionsFind.AlwaysVisible = True
                    Find_Type.Visibility = DevExpress.XtraBars.BarItemVisibility.Always
                Case Else
                    ' The find text is cleared before the panel is hidden, so a hidden search no
                    ' longer narrows or highlights rows.
                    GV_List.FindFilterText = ""
                    GV_List.OptionsFind.AlwaysVisible = False
                    Find_Type.Visibility = DevExpress.XtraBars.BarItemVisibility.Never
            End Select

        Catch ex As Exception
            ' Errors are shown, not rethrown; the text names the handler and appends the inner
            ' exception's full ToString when there is one.
            XtraMessageBox.Show(Me, "Μη Αναμενόμενο Σφάλμα (Chk_Show_Find_CheckedChanged)." & vbNewLine & "Σφάλμα: " & ex.Message & " " & If(ex.InnerException Is Nothing, "", ex.InnerException.ToString()), "Μήνυμα Σφάλματος", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub
    ''' <summary>
    ''' Sets the find mode: "1" makes the find panel hide rows that do not match, and "2" keeps
    ''' every row and highlights matches. Any other value leaves the current behaviour unchanged.
    ''' </summary>
    Private Sub Find_Type_EditValueChanged(sender As Object, e As EventArgs) Handles Find_Type.EditValueChanged
        ' EditValue is compared as text, so a numeric 1 and the string "1" select the same case.
        Select Case Find_Type.EditValue.ToString
            Case "1"
                GV_List.OptionsFind.Behavior = DevExpress.XtraEditors.FindPanelBehavior.Filter
            Case "2"
                GV_List.OptionsFind.Behavior = DevExpress.XtraEditors.FindPanelBehavior.Search
        End Select
    End Sub


    '************************************************************************************************************************************************************
    '****************************************************               Εύρεση Φίλτρων Γραμμής                     **************************************************
    '************************************************************************************************************************************************************

    Private Sub Chk_Show_Row_Filters_CheckedChanged(sender As Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles Chk_Show_Row_Filters.CheckedChanged
        ' Same pattern as the find toggle: the True case opens row filtering and the other case
        ' closes it.
        Const ItemEnabledON As Boolean = True
        Try
            Select Case Chk_Show_Row_Filters.Checked
                Case ItemEnabledON
                    LUE_Row_Filter.Visibility = DevExpress.XtraBars.BarItemVisibility.Always
                    Pull_Down_Menu_Filters.Visibility = DevExpress.XtraBars.BarItemVisibility.Always
                    ' AllowFilter and the auto filter row let the user build the column filters
                    ' that the save button can store.
                    GV_List.OptionsCustomization.AllowFilter = True
                    GV_List.OptionsView.ShowAutoFilterRow = True

                    ' Φόρτωση του τελευταίου επιλεγμένου φίλτρου.
                    If LUE_Row_Filter.EditValue IsNot Nothing Then
                        ' EditValue holds a key from the "Filters" table. The matching row's
                        ' hidden Filter column holds the criteria string, which is reapplied here,
                        ' so switching filters back on restores the last chosen saved filter.
                        Dim REP_LUE_Row_Filter_View As DataRowView = REP_LUE_Row_Filter.GetDataSourceRowByKeyValue(LUE_Row_Filter.EditValue)
                        GV_List.ActiveFilterString = REP_LUE_Row_Filter_View("Filter").ToString
                    End If
                Case Else
                    LUE_Row_Filter.Visibility = DevExpress.XtraBars.BarItemVisibility.Never
                    Pull_Down_Menu_Filters.Visibility = DevExpress.XtraBars.BarItemVisibility.Never
                    GV_List.OptionsCustomization.AllowFilter = False
                    GV_List.OptionsView.ShowAutoFilterRow = False
                    ' ClearColumnsFilter removes the active filter, but LUE_Row_Filter keeps its
                    ' value, which the True case uses to restore the filter later.
                    GV_List.ClearColumnsFilter()
            End Select

        Catch ex As Exception
            XtraMessageBox.Show(Me, "Μη Αναμενόμενο Σφάλμα (Chk_Show_Row_Filters_CheckedChanged)." & vbNewLine & "Σφάλμα: " & ex.Message & " " & If(ex.InnerException Is Nothing, "", ex.InnerException.ToString()), "Μήνυμα Σφάλματος", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub
    ''' <summary>
    ''' Refills the saved-filter lookup for the current user and this form, then clears its
    ''' selection. Clearing a set value raises LUE_Row_Filter_EditValueChanged, which sets the grid
    ''' filter to Nothing, so callers that want a filter shown must select a key afterwards.
    ''' </summary>
    Private Sub Fr_Load_Row_Filters()
        ' A fixed row with key '-1', the name [Χωρίς Φίλτρο] and an empty filter is added through
        ' UNION; choosing it sets an empty ActiveFilterString, which removes filtering. Stored
        ' rows must match Type 'Filter', MainForm.Username and the form's Name, the same three
        ' values BTN_Save_Filter writes. UNION drops only rows that are identical in all three
        ' columns.
        Try
            ' Δημιουργία Query για φόρτωση των Φίλτρων.
            Dim TMP_Query As String =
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
				  AND Form_Name = '" & EscapeSTR(Name) & "'"

            ' Αφαίρεση του αποθηκευμένου dataset.
            If TMP_DataSet.Tables.Contains("Filters") Then TMP_DataSet.Tables.Remove("Filters")

            ' Φόρτωση δεδομένων στο DataSet.
            TMP_DataSet.Tables.Add(RETURN_TABLE(TMP_Query, "Filters"))

            ' Προσθήκη του DataSet στο Repository.
            REP_LUE_Row_Filter.DisplayMember = "Όνομα Φίλτρου"
            ' The key column is the value member, so EditValue holds a 'Κωδ.' value and
            ' GetDataSourceRowByKeyValue finds rows by it.
            REP_LUE_Row_Filter.ValueMember = "Κωδ."
            REP_LUE_Row_Filter.DataSource = TMP_DataSet.Tables("Filters")
            ' PopulateColumns creates one dropdown column per table column. The Filter column is
            ' then hidden but stays in the data row for lookups, and AutoSearchColumnIndex 1 makes
            ' typed text search the name column.
            REP_LUE_Row_Filter.PopulateColumns()
            REP_LUE_Row_Filter.AutoSearchColumnIndex = 1
            REP_LUE_Row_Filter.Columns("Κωδ.").Width = 15
            REP_LUE_Row_Filter.Columns("Filter").Visible = False

            ' Καθαρισμός EditValue LUE.
            LUE_Row_Filter.EditValue = Nothing
        Catch ex As Exception
            XtraMessageBox.Show(Me, "Μη Αναμενόμενο Σφάλμα (Fr_Load_Row_Filters)." & vbNewLine & "Σφάλμα: " & ex.Message & " " & If(ex.InnerException Is Nothing, "", ex.InnerException.ToString()), "Μήνυμα Σφάλματος", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub
    ''' <summary>
    ''' Applies the chosen saved filter. With no selection the grid filter is cleared; otherwise the
    ''' key is looked up in the "Filters" table and its Filter string becomes ActiveFilterString.
    ''' The '-1' row's empty string also clears the filter.
    ''' </summary>
    Private Sub LUE_Row_Filter_EditValueChanged(sender As Object, e As EventArgs) Handles LUE_Row_Filter.EditValueChanged
        Try
            If LUE_Row_Filter.EditValue Is Nothing Then
                GV_List.ActiveFilterString = Nothing
                Exit Sub
            End If
            Dim REP_LUE_Row_Filter_View As DataRowView = REP_LUE_Row_Filter.GetDataSourceRowByKeyValue(LUE_Row_Filter.EditValue)
            GV_List.ActiveFilterString = REP_LUE_Row_Filter_View("Filter").ToString
        Catch ex As Exception
            XtraMessageBox.Show(Me, "Μη Αναμενόμενο Σφάλμα (LUE_Row_Filter_EditValueChanged)." & vbNewLine & "Σφάλμα: " & ex.Message & " " & If(ex.InnerException Is Nothing, "", ex.InnerException.ToString()), "Μήνυμα Σφάλματος", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

    ''' <summary>
    ''' Stores the grid's current filter under a name the user types, for this user and form, and
    ''' then reselects it.
    ''' </summary>
    Private Sub BTN_Save_Filter_ItemClick(sender As Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles BTN_Save_Filter.ItemClick
        Try
            ' Έλεγχος φίλτρου προς αποθήκευση.
            If GV_List.ActiveFilterString.ToString = "" Then
                ' An empty ActiveFilterString means no filter is set, so there is nothing to
                ' store.
                XtraMessageBox.Show(Me, "Δεν έχετε ορίσει κανένα φίλτρο.", "Μήνυμα Σφάλματος", MessageBoxButtons.OK, MessageBoxIcon.Error)
                Exit Sub
            End If

            ' Άνοιγμα παραθύρου για την εισαγωγή του ονόματος του φίλτρου.
            Dim Input_Box_Item As New DevExpress.XtraEditors.TextEdit
            ' The input box uses the TextEdit as its editor, and DefaultButtonIndex 0 makes the
            ' first button the default.
            Dim Input_Box_Args As New DevExpress.XtraEditors.XtraInputBoxArgs
            Input_Box_Args.Caption = "Νέο Φίλτρο"
            Input_Box_Args.Prompt = "Όνομα Φίλτρου:"
            Input_Box_Args.Editor = Input_Box_Item
            Input_Box_Args.DefaultButtonIndex = 0

            ' Εμφάνιση παραθύρου εισαγωγής δεδομένων.
            Dim Result As Object
            ' A result of Nothing skips the whole save; any other value is taken as the entered
            ' name.
            Result = DevExpress.XtraEditors.XtraInputBox.Show(Input_Box_Args)

            ' Έλεγχος αποτελέσματος.
            If Not Result Is Nothing Then
                ' The name passes through String_Limit with 50, and the same limited text is later
                ' used to find the new row after the reload.
                Result = String_Limit(Result.ToString, 50)

                ' Εισαγωγή της νέας εγγραφής στον πίνακα των φίλτρων.
                DATABASE_UPDATE("INSERT INTO [DEM_DB].m0_settings_layout_filters (User, Form_Name, Type, Name, Value) VALUES (
'" & EscapeSTR(MainForm.Username) & "', 
'" & EscapeSTR(Name) & "', 
'Filter', 
'" & EscapeSTR(Result.ToString) & "', 
'" & EscapeSTR(GV_List.ActiveFilterString) & "')")

                ' Εύρεση του νέου nr και επιλογή του ως εμφανιζόμενη τιμή.
                Call Fr_Load_Row_Filters()
                ' The new row's key is found by name after the reload. Names are not unique, so
                ' of the rows with this name the highest key, the one just inserted, is taken.
                Dim REP_LUE_Row_Filter_View As DataRowView = Newest_Filter_Row(TMP_DataSet.Tables("Filters"), Result)
                ' Fr_Load_Row_Filters has just cleared the selection and with it the grid filter.
                ' Setting the new key raises EditValueChanged, which reapplies the stored text,
                ' the same criteria that were active before saving.
                LUE_Row_Filter.EditValue = CULng(REP_LUE_Row_Filter_View("Κωδ."))

                ' Μήνυμα ενημέρωσης.
                XtraMessageBox.Show(Me, "Το νέο φίλτρο αποθηκεύτηκε επιτυχώς.", "Μήνυμα Ενημέρωσης", MessageBoxButtons.OK, MessageBoxIcon.Information)
            End If

        Catch ex As Exception
            XtraMessageBox.Show(Me, "Μη Αναμενόμενο Σφάλμα (BTN_Save_Filter_ItemClick)." & vbNewLine & "Σφάλμα: " & ex.Message & " " & If(ex.InnerException Is Nothing, "", ex.InnerException.ToString()), "Μήνυμα Σφάλματος", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub
    ''' <summary>
    ''' Deletes the selected saved filter after a Yes/No confirmation, then clears the grid filter
    ''' and reloads the list, which leaves nothing selected.
    ''' </summary>
    Private Sub BTN_Delete_Filter_ItemClick(sender As Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles BTN_Delete_Filter.ItemClick
        Try
            ' Έλεγχος αν έχει επιλεχθεί Φίλτρο.
            If LUE_Row_Filter.EditValue Is Nothing Then
                XtraMessageBox.Show(Me, "Δεν έχετε επιλέξει φίλτρο προς διαγραφή", "Μήνυμα Σφάλματος", MessageBoxButtons.OK, MessageBoxIcon.Error)
                Exit Sub
            End If

            ' Εύρεση Ονόματος Φίλτρου προς Διαγραφή.
            Dim REP_LUE_Row_Filter_View As DataRowView = REP_LUE_Row_Filter.GetDataSourceRowByKeyValue(LUE_Row_Filter.EditValue)
            ' This local Name hides the form's Name property for the rest of the method, so Name
            ' below is the filter's display name, not the form's name.
            Dim Name As String = REP_LUE_Row_Filter_View("Όνομα Φίλτρου").ToString

            ' Εμφάνιση Μηνύματος Επιβεβαίωσης.
            If XtraMessageBox.Show(Me, "Θέλετε να διαγράψετε το φίλτρο [" & Name & "] ?", "Μήνυμα Επιβεβαίωσης", MessageBoxButtons.YesNo, MessageBoxIcon.Question) = DialogResult.Yes Then
                ' Διαγραφή Φίλτρου.
                DATABASE_DELETE("DELETE FROM [DEM_DB].m0_settings_layout_filters WHERE nr01 = '" & EscapeSTR(LUE_Row_Filter.EditValue.ToString) & "'")

                ' Καθαρισμός βασικού Φίλτρου Εξόδου.
                GV_List.ClearColumnsFilter()

                ' Κλήση Διαδικασίας για Φόρτωμα Προεπιλεγμένων Φίλτρων.
                Fr_Load_Row_Filters()
            End If

        Catch ex As Exception
            XtraMessageBox.Show(Me, "Μη Αναμενόμενο Σφάλμα (BTN_Delete_Filter_ItemClick)." & vbNewLine & "Σφάλμα: " & ex.Message & " " & If(ex.InnerException Is Nothing, "", ex.InnerException.ToString()), "Μήνυμα Σφάλματος", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub
    ''' <summary>
    ''' Overwrites the selected saved filter's criteria with the grid's current ActiveFilterString.
    ''' The '-1' row is rejected because it comes from the query's fixed entry, not from a stored
    ''' record. The key is kept in Curr_ID because Fr_Load_Row_Filters clears EditValue. It is then
    ''' set back through CULng, which reapplies the just-updated Filter text from the reloaded
    ''' table.
    ''' </summary>
    Private Sub BTN_Update_Filter_ItemClick(sender As Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles BTN_Update_Filter.ItemClick
        Try
            ' Έλεγχος φίλτρου προς αποθήκευση.
            If LUE_Row_Filter.EditValue Is Nothing OrElse LUE_Row_Filter.EditValue.ToString = "-1" Then
                XtraMessageBox.Show(Me, "Δεν έχετε επιλέξει φίλτρο.", "Μήνυμα Σφάλματος", MessageBoxButtons.OK, MessageBoxIcon.Error)
                Exit Sub
            End If

            ' Αποθήκευση τρέχοντος επιλεγμένου της LUE.
            Dim Curr_ID As String = LUE_Row_Filter.EditValue.ToString

            ' Ενημέρωσης Φίλτρου.
            DATABASE_UPDATE("UPDATE [DEM_DB].m0_settings_layout_filters SET 
Value = '" & EscapeSTR(GV_List.ActiveFilterString) & "' WHERE nr01 = '" & EscapeSTR(Curr_ID) & "'")

            ' Κλήση Διαδικασίας για Φόρτωμα Προεπιλεγμένων Φίλτρων.
            Fr_Load_Row_Filters()

            ' Επαναφορά τελευταίας τιμής.
            LUE_Row_Filter.EditValue = CULng(Curr_ID)

            ' Μήνυμα ενημέρωσης.
            XtraMessageBox.Show(Me, "Ολοκληρώθηκε η ενημέρωση του επιλεγμένου φίλτρου.", "Μήνυμα Ενημέρωσης", MessageBoxButtons.OK, MessageBoxIcon.Information)
        Catch ex As Exception
            XtraMessageBox.Show(Me, "Μη Αναμενόμενο Σφάλμα (BTN_Update_Filter_ItemClick)." & vbNewLine & "Σφάλμα: " & ex.Message & " " & If(ex.InnerException Is Nothing, "", ex.InnerException.ToString()), "Μήνυμα Σφάλματος", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

End Class
