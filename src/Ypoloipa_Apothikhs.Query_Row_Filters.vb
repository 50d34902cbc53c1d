' Loads a grid of warehouse stock balances and manages the user's saved row filters for that grid.
' Fr_Run_Refresh_Query fills the placeholders of a SQL template from the form's editors and check
' boxes, then binds the resulting "View_Main" table in TMP_DataSet to Grid_List. The
' layout-restore handler resets the find and filter check boxes, deletes stored layouts,
' reinitialises the view and triggers the refresh button. The filter handlers share the "Filters"
' table in TMP_DataSet and the LUE_Row_Filter lookup, with GV_List.ActiveFilterString carrying
' filter text between the grid and the m0_settings_layout_filters rows. Save, update and delete
' each write to the database, then reload the lookup, which clears its selection; save and update
' then select a row again.
Imports DevExpress.XtraEditors
Imports DevExpress.XtraBars
Imports DevExpress.XtraGrid
Imports DevExpress.XtraGrid.Views.BandedGrid

Partial Public Class Ypoloipa_Apothikhs
    Inherits DevExpress.XtraEditors.XtraForm

    ' Dataset

#Region "Functions / Subs"
#Region "PULL-DOWN MENU & SHORTCUT KEYS"

#Region "Toolbar Buttons"
    ''' <summary>
    ''' Builds the main query and rebinds the grid. The inner query groups i01 rows by i01.p01 and
    ''' i01.p610 and sums p012*p03*(i15.p03-i15.p04), so the movement code decides the sign: with
    ''' p012=1 and p03=5, a code where i15.p03=1 and p04=0 adds 5, and one where p03=0 and p04=1
    ''' subtracts 5. RDG_Katastash value "1" gives IN ('0'), "2" gives IN ('1'), and anything else
    ''' gives both. An empty warehouse or subgroup combo becomes -1, which keeps each IN list
    ''' syntactically valid. The date is written as yyyy/MM/dd and compared with i01.p013 as text.
    ''' </summary>
    Private Sub Fr_Run_Refresh_Query()
        Try
            ' Query Για Φόρτωση
            Dim SQL_Query As String =
            "SELECT * FROM (
                SELECT
                    i00.nr01	                                AS `ΜΚ`,
	                IF(IFNULL(i00.p203, '0') = '0', '1', '0')	AS `Ενεργό`,
                    SUM(i01.p012*i01.p03*(i15.p03-i15.p04))     AS `Υπόλοιπο Αποθήκης`,
	                i00.pno     							    AS `Κωδικός`,
	                i00.p9001			    			        AS `Αντιστοιχία (Κωδ. Εργοστασίου)`,
	                i00.p01					                    AS `Barcode`,
	                i00.name				                    AS `Περιγραφή`,
	                i00.p9000					                AS `Δεύτερη Περιγραφή`,
	                i00.px01					                AS `Συνοπτική Περιγραφή Gr`,
	                i00.timh1						            AS `Τιμή Κόστους (Συμφωνημένη Τιμή Αγοράς)`,
                    i00.p610				            	    AS `Τιμή Αγοράς`,
	                i00.timh4				        			AS `Τιμή Υπερχονδρικής`,
	                i00.timh3				    				AS `Τιμή Χονδρικής`,
	                i00.timh2       						    AS `Τιμή Λιανικής`,
	                REPLACE(CONCAT(i13.p03, '%'), '.', ',')		AS `Φ.Π.Α`,
	                i24.p02							            AS `Μονάδα Μέτρησης`,
	                a00.p19 							        AS `Προμηθευτής`,
	                i10.p02							            AS `Τύπος Είδους`,
	                i49.p02 							        AS `Κατασκευαστής`,
	                i21.p00 							        AS `Ομάδα`,
	                i22.p00 							        AS `Υποομάδα`,
	                i29.p00 							        AS `Οικογένεια`,
	                i30.p00 							        AS `Υποοικογένεια`,
	                IF(IFNULL(i00.ps01, '0') = '0', '0', '1')	AS `Παρακολουθεί Serial Number`,
	                IF(IFNULL(i00.p904, '0') = '0', '0', '1')	AS `Παρακολουθεί Παρτίδες`,
	                IF(IFNULL(i00.p202, '0') = '0', '1', '0')	AS `Συμμετέχει σε Απογραφή`,

	                CAST(CONCAT(i00.remfdate, ' ', i00.remftime) AS DATETIME)	AS `Ημ. Καταχώρησης`,
				    i00.remfuser													    AS `Χρήστης Καταχώρησης`,
	                CAST(CONCAT(i00.remdate, ' ', i00.remtime) AS DATETIME)		AS `Ημ. Τελευταίας Τροποποίησης`,
		            i00.remuser																    AS `Χρήστης Τελευταίας Τροποποίησης`

				FROM [PEG_DB].i01
                LEFT JOIN [PEG_DB].i00      ON i01.p01   = i00.pno      /* Αποθήκης */
                LEFT JOIN [PEG_DB].i15      ON i01.p05   = i15.p01      /* Κωδικοί Κίνησης */
                LEFT JOIN [PEG_DB].a00      ON i00.p602  = a00.nr01     /* Προμηθευτές */
                LEFT JOIN [PEG_DB].i13      ON i00.fpa   = i13.nr01     /* Ποσοστά ΦΠΑ */
                LEFT JOIN [PEG_DB].i24      ON i00.ths   = i24.p01      /* Μονάδες Μέτρησης */
                LEFT JOIN [PEG_DB].i10      ON i00.p62   = i10.p01      /* Τύπος Είδους */
                LEFT JOIN [PEG_DB].i49      ON i00.p9907 = i49.p01      /* Κατασκευαστές */
                LEFT JOIN [PEG_DB].i21      ON i00.p9901 = i21.nr01     /* Ομάδες Ειδών */
                LEFT JOIN [PEG_DB].i22      ON i00.p9902 = i22.nr01     /* Υποομάδες Ειδών */
                LEFT JOIN [PEG_DB].i29      ON i00.p910  = i29.nr01     /* Οικογένειες Ειδών */
                LEFT JOIN [PEG_DB].i30      ON i00.p911  = i30.nr01     /* Υποοικογένειες Ειδών */

				WHERE i00.nr01      >= 0
                  AND i00.p203      IN ([%%Energo%%])
                  AND i01.p610      IN ([%%KWDIKOI_APOTHIKES%%])
                  AND i22.nr01      IN ([%%KWDIKOI_YPOOMADES%%])
                  AND i01.p013      <= '[%%HMEROMHNIA_EWS%%]'
                GROUP BY i01.p01, i01.p610
                ORDER BY `Υπόλοιπο Αποθήκης` DESC ) AS `Table_1`

                [%%WHERE_YPOLOIPO%%]"

            ' Κατάσταση (Ενεργός / Ανενεργός)
            SQL_Query = SQL_Query.Replace("[%%Energo%%]",
                                          If(RDG_Katastash.EditValue.ToString = "1",
                                             "'0'",
                                             If(RDG_Katastash.EditValue.ToString = "2",
                                                "'1'",
                                                "'0', '1'")))

            ' Αποθήκες
            SQL_Query = SQL_Query.Replace("[%%KWDIKOI_APOTHIKES%%]",
                                          If(Combo_Apothikes.EditValue.ToString <> "",
                                             Combo_Apothikes.EditValue.ToString,
                                             "-1"))

            ' Ομάδες
            SQL_Query = SQL_Query.Replace("[%%KWDIKOI_YPOOMADES%%]",
                                          If(Combo_Ypoomades.EditValue.ToString <> "",
                                             Combo_Ypoomades.EditValue.ToString,
                                             "-1"))

            ' Ημερομηνία Ως
            SQL_Query = SQL_Query.Replace("[%%HMEROMHNIA_EWS%%]", Convert.ToDateTime(DT_Hmeromhnia.EditValue).ToString("yyyy/MM/dd"))

            ' The balance conditions are placed on the outer query because the inner WHERE cannot
            ' refer to the `Υπόλοιπο Αποθήκης` alias. The checked boxes are joined with OR. For
            ' example, ticking positive and negative gives "WHERE `Υπόλοιπο Αποθήκης` > 0 OR
            ' `Υπόλοιπο Αποθήκης` < 0", which drops zero balances.
            Dim uniqueQuery As New List(Of String)
            If CHK_Thetiko.Checked Then uniqueQuery.Add("`Υπόλοιπο Αποθήκης` > 0")
            If CHK_Mhdeniko.Checked Then uniqueQuery.Add("`Υπόλοιπο Αποθήκης` = 0")
            If CHK_Arnhtiko.Checked Then uniqueQuery.Add("`Υπόλοιπο Αποθήκης` < 0")

            ' When no box is ticked, the placeholder is replaced with an empty string, so the
            ' outer query returns every grouped row.
            SQL_Query = SQL_Query.Replace("[%%WHERE_YPOLOIPO%%]", If(uniqueQuery.Count > 0, "WHERE " + String.Join(" OR ", uniqueQuery), ""))

            ' Εκτέλεση Query
            If TMP_DataSet.Tables.Contains("View_Main") Then TMP_DataSet.Tables.Remove("View_Main")
            ' The old "View_Main" table is removed first because a DataSet rejects a second table
            ' with the same name.
            TMP_DataSet.Tables.Add(RETURN_TABLE(SQL_Query, "View_Main"))
            ' The grid is pointed at the new table object, since the previous one is no longer in
            ' TMP_DataSet.
            Grid_List.DataSource = TMP_DataSet.Tables("View_Main")
        Catch ex As Exception
            ' Any failure while building or running the query is reported here and not rethrown;
            ' the rebinding on the line above is skipped.
            XtraMessageBox.Show(Me, "Μη Αναμενόμενο Σφάλμα (Fr_Load_SQL_Query)." + vbNewLine + "Σφάλμα: " + ex.Message + " " + If(ex.InnerException IsNot Nothing, ex.InnerException.ToString, ""), "Μήνυμα Σφάλματος", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

    ' &Επαναφορά Layout
    Private Sub BTN_Layout_Restore_ItemClick(sender As Object, e As ItemClickEventArgs) Handles BTN_Layout_Restore.ItemClick
        ' The order matters. Unchecking the find and row-filter boxes runs their CheckedChanged
        ' handlers, which clear the find text and column filters. Stored layouts are deleted next,
        ' then the view is rebuilt, and finally the data is reloaded through the refresh button.
        Try
            ' SplashScreenManager1
            If SplashScreenManager1.IsSplashFormVisible = False Then SplashScreenManager1.ShowWaitForm()
            SplashScreenManager1.SetWaitFormDescription("Επαναφορά Layout σε εξέλιξη...")
            ' DoEvents lets the wait form and its description paint before the blocking work
            ' starts.
            Application.DoEvents()

            ' Reset Find
            Chk_Show_Find.Checked = False

            ' Reset Row Filters
            Chk_Show_Row_Filters.Checked = False

            '  Διαγραφή Πεδίων Από Database
            For Each foundView As BandedGridView In Grid_List.ViewCollection
                ' Each stored layout is keyed by this form's name plus the view's name, so every
                ' view in Grid_List is removed separately.
                Delete_Grid_Layout(Me.Name, foundView.Name)
            Next foundView

            ' Αρχικοποίηση View
            Fr_Arxikopoihsh_View_Main()

            ' Run Refresh Query
            BTN_Refresh.PerformClick()

        Catch ex As Exception
            ' The wait form is closed before the error box so the message is not hidden behind it.
            If SplashScreenManager1.IsSplashFormVisible = True Then SplashScreenManager1.CloseWaitForm()
            XtraMessageBox.Show(Me, "Μη Αναμενόμενο Σφάλμα (BTN_Restore_Layout_ItemClick)." + vbNewLine + "Σφάλμα: " + ex.Message + " " + If(ex.InnerException IsNot Nothing, ex.InnerException.ToString, ""), "Μήνυμα Σφάλματος", MessageBoxButtons.OK, MessageBoxIcon.Error)
        Finally
            ' The visibility check makes this close a no-op when the Catch block has already
            ' closed the wait form.
            If SplashScreenManager1.IsSplashFormVisible = True Then SplashScreenManager1.CloseWaitForm()
        End Try
    End Sub
#End Region

#Region "Syntheta Filtrwn"
    ' Find Panel Check Box
    Private Sub Chk_Show_Find_CheckedChanged(sender As Object, e As ItemClickEventArgs) Handles Chk_Show_Find.CheckedChanged
        ' Showing the find panel also shows the Find_Type selector, which switches between search
        ' and filter behaviour.
        Try
            Select Case Chk_Show_Find.Checked
                Case True
                    GV_List.OptionsFind.AlwaysVisible = True
                    Find_Type.Visibility = BarItemVisibility.Always
                Case False
                    ' The find text is cleared before the panel is hidden, so a hidden panel
                    ' cannot keep narrowing or highlighting rows.
                    GV_List.FindFilterText = ""
                    GV_List.OptionsFind.AlwaysVisible = False
                    Find_Type.Visibility = BarItemVisibility.Never
            End Select
        Catch ex As Exception
            XtraMessageBox.Show(Me, "Μη Αναμενόμενο Σφάλμα (Chk_Show_Find_CheckedChanged)." + vbNewLine + "Σφάλμα: " + ex.Message + " " + If(ex.InnerException IsNot Nothing, ex.InnerException.ToString, ""), "Μήνυμα Σφάλματος", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

    Private Sub Find_Type_EditValueChanged(sender As Object, e As EventArgs) Handles Find_Type.EditValueChanged
        ' Value "1" makes the find panel only highlight matches, and "2" hides non-matching rows;
        ' any other value leaves Behavior unchanged.
        Select Case Find_Type.EditValue.ToString
            Case "1"
                GV_List.OptionsFind.Behavior = DevExpress.XtraEditors.FindPanelBehavior.Search
            Case "2"
                GV_List.OptionsFind.Behavior = DevExpress.XtraEditors.FindPanelBehavior.Filter
        End Select
    End Sub

    ' Filter Rows Check Box
    Private Sub Chk_Show_Row_Filters_CheckedChanged(sender As Object, e As ItemClickEventArgs) Handles Chk_Show_Row_Filters.CheckedChanged
        Try
            ' Turning row filters on shows the saved-filter lookup, its menu and the auto-filter
            ' row; turning them off hides all three and disables filtering.
            Select Case Chk_Show_Row_Filters.Checked
                Case True
                    LUE_Row_Filter.Visibility = BarItemVisibility.Always
                    Pull_Down_Menu_Filters.Visibility = BarItemVisibility.Always
                    GV_List.OptionsCustomization.AllowFilter = True
                    GV_List.OptionsView.ShowAutoFilterRow = True

                    ' Unchecking cleared the column filters but kept the lookup selection, so
                    ' re-checking reapplies the selected saved filter from its row in the
                    ' "Filters" table.
                    If LUE_Row_Filter.EditValue IsNot Nothing Then
                        Dim row As DataRowView = CType(REP_LUE_Row_Filter.GetDataSourceRowByKeyValue(LUE_Row_Filter.EditValue), DataRowView)
                        GV_List.ActiveFilterString = row.Item("Filter").ToString
                    End If

                Case False
                    LUE_Row_Filter.Visibility = BarItemVisibility.Never
                    Pull_Down_Menu_Filters.Visibility = BarItemVisibility.Never
                    GV_List.OptionsCustomization.AllowFilter = False
                    GV_List.OptionsView.ShowAutoFilterRow = False
                    ' LUE_Row_Filter keeps its value here, which is what lets the branch above
                    ' restore the filter later.
                    GV_List.ClearColumnsFilter()
            End Select
        Catch ex As Exception
            XtraMessageBox.Show(Me, "Μη Αναμενόμενο Σφάλμα (Chk_Show_Row_Filters_CheckedChanged)." + vbNewLine + "Σφάλμα: " + ex.Message + " " + If(ex.InnerException IsNot Nothing, ex.InnerException.ToString, ""), "Μήνυμα Σφάλματος", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

    ' Εμφάνιση Φίλτρων Grid Στο Combobox
    Private Sub Fr_Load_Row_Filters()
        ' Rebuilds the saved-filter list for the current user and this form. The UNION adds a
        ' pseudo-row with key '-1', the name "[Χωρίς Φίλτρο]" and empty filter text; choosing it
        ' sets an empty ActiveFilterString, which removes filtering.
        Try
            ' Query Για Φόρτωση
            Dim SQL_Query As String =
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
				  AND User = '" + EscapeSTR(MainForm.Username) + "'
				  AND Form_Name = '" + Me.Name + "'"

            ' Εκτέλεση Query
            If TMP_DataSet.Tables.Contains("Filters") Then TMP_DataSet.Tables.Remove("Filters")
            ' The table is removed and re-added for the same duplicate-name reason as "View_Main".
            TMP_DataSet.Tables.Add(RETURN_TABLE(SQL_Query, "Filters"))

            ' Ρυθμίσεις Combo Φίλτρου
            REP_LUE_Row_Filter.DisplayMember = "Όνομα Φίλτρου"
            ' The key column is the value stored in LUE_Row_Filter.EditValue, and every handler
            ' below looks up rows by it.
            REP_LUE_Row_Filter.ValueMember = "Κωδ."
            REP_LUE_Row_Filter.DataSource = TMP_DataSet.Tables("Filters")
            ' PopulateColumns builds the lookup columns from the bound table. Columns("Κωδ.") and
            ' Columns("Filter") below only exist after this call.
            REP_LUE_Row_Filter.PopulateColumns()
            ' Index 1 is the name column, so typing in the lookup searches by filter name.
            REP_LUE_Row_Filter.AutoSearchColumnIndex = 1

            ' Εμφάνιση Μόνο Του Πεδίου name
            REP_LUE_Row_Filter.Columns("Κωδ.").Width = 15
            ' The filter text stays in the data source for lookups but is not shown. After this,
            ' EditValue is set to Nothing; when it held a value, this fires EditValueChanged and
            ' clears the grid filter.
            REP_LUE_Row_Filter.Columns("Filter").Visible = False

            ' Μηδενισμός Value Στο Combo
            LUE_Row_Filter.EditValue = Nothing
        Catch ex As Exception
            XtraMessageBox.Show(Me, "Μη Αναμενόμενο Σφάλμα (Fr_Load_Row_Filters)." + vbNewLine + "Σφάλμα: " + ex.Message + " " + If(ex.InnerException IsNot Nothing, ex.InnerException.ToString, ""), "Μήνυμα Σφάλματος", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

    ' Ενέργειες Όταν Αλλαχθεί Το Φίλτρο Στο Combo
    Private Sub LUE_Row_Filter_EditValueChanged(sender As Object, e As EventArgs) Handles LUE_Row_Filter.EditValueChanged
        Try
            ' A cleared selection removes the grid filter. Otherwise the selected row's Filter
            ' text becomes the grid's active filter.
            If LUE_Row_Filter.EditValue Is Nothing Then
                GV_List.ActiveFilterString = Nothing
            Else
                ' The row comes from the "Filters" table through its key. For the '-1' pseudo-row
                ' the Filter column is empty, so filtering is cleared.
                Dim Row As DataRowView = REP_LUE_Row_Filter.GetDataSourceRowByKeyValue(LUE_Row_Filter.EditValue)
                GV_List.ActiveFilterString = Row("Filter").ToString
            End If
        Catch ex As Exception
            XtraMessageBox.Show(Me, "Μη Αναμενόμενο Σφάλμα (LUE_Row_Filter_EditValueChanged)." + vbNewLine + "Σφάλμα: " + ex.Message + " " + If(ex.InnerException IsNot Nothing, ex.InnerException.ToString, ""), "Μήνυμα Σφάλματος", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

    ' Αποθήκευση Νέου Φίλτρου Στην DataBase
    Private Sub BTN_Save_Filter_ItemClick(sender As Object, e As ItemClickEventArgs) Handles BTN_Save_Filter.ItemClick
        Try
            ' Έλεγχος Πως Υπάρχει Επιλεγμέο Φίλτρο
            If GV_List.ActiveFilterString.ToString = "" Then
                XtraMessageBox.Show(Me, "Δεν έχετε ορίσει κανένα φίλτρο.", "Μήνυμα Σφάλματος", MessageBoxButtons.OK, MessageBoxIcon.Error)
                Exit Sub
            End If

            ' Ερώτηση Ονόματος Νέου Φίλτρου
            Dim editor As New TextEdit
            Dim args As XtraInputBoxArgs = New XtraInputBoxArgs
            args.Caption = "Νέο Φίλτρο"
            args.Prompt = "Όνομα Φίλτρου:"
            args.Editor = editor
            args.DefaultButtonIndex = 0
            ' If the input box is cancelled, Filter_Name stays Nothing and nothing is written.
            Dim Filter_Name As Object = XtraInputBox.Show(args)

            If Filter_Name IsNot Nothing Then

                ' The String_Limit result with 50 is used both for the INSERT and for finding the
                ' new row again below, so the same value is matched. After the insert, the lookup
                ' is reloaded, which clears its selection. Selecting the new key then fires
                ' EditValueChanged, which reapplies the same filter text to the grid.
                Filter_Name = String_Limit(Filter_Name.ToString, 50)

                ' Εισαγωγή Φίλτρου Στην DataBase
                DATABASE_UPDATE("INSERT INTO [DEM_DB].m0_settings_layout_filters (User, Form_Name, Type, Name, Value) VALUES (
'" + EscapeSTR(MainForm.Username) + "', 
'" + Me.Name + "', 
'Filter', 
'" + EscapeSTR(Filter_Name.ToString) + "', 
'" + EscapeSTR(GV_List.ActiveFilterString) + "')")

                ' Re-Fill Filters
                Fr_Load_Row_Filters()

                ' Select Μόνο Αυτό Το Φίλτρο
                Dim Row As DataRowView = Newest_Filter_Row(TMP_DataSet.Tables("Filters"), Filter_Name)
                ' If the user already has a filter with the same name, the one with the highest
                ' key, the newest, is taken. The key is set as a ULong, so
                ' it has to match the type of the Κωδ. column or the lookup finds no row.
                LUE_Row_Filter.EditValue = CULng(Row.Item("Κωδ."))

                ' Μήνυμα Ολοκλήρωσης
                XtraMessageBox.Show(Me, "Το νέο φίλτρο αποθηκεύτηκε επιτυχώς.", "Μήνυμα Ενημέρωσης", MessageBoxButtons.OK, MessageBoxIcon.Information)
            End If

        Catch ex As Exception
            XtraMessageBox.Show(Me, "Μη Αναμενόμενο Σφάλμα (BTN_Save_Filter_ItemClick)." + vbNewLine + "Σφάλμα: " + ex.Message + " " + If(ex.InnerException IsNot Nothing, ex.InnerException.ToString, ""), "Μήνυμα Σφάλματος", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

    ' Διαγραφή Τρέχων Επιλεγμένου Φίλτρου
    Private Sub BTN_Delete_Filter_ItemClick(sender As Object, e As ItemClickEventArgs) Handles BTN_Delete_Filter.ItemClick
        Try
            ' Έλεγχος Αν Υπάρχει Επιλεγμένο Φίλτρο
            If LUE_Row_Filter.EditValue Is Nothing Then
                XtraMessageBox.Show(Me, "Δεν έχετε επιλέξει φίλτρο προς διαγραφή", "Μήνυμα Σφάλματος", MessageBoxButtons.OK, MessageBoxIcon.Error)
                Exit Sub
            Else
                ' The name is read from the lookup row only to show it in the confirmation prompt.
                ' After confirmation, the row is deleted by its key, the grid's column filters are
                ' cleared, and the lookup is reloaded, which leaves no filter selected.
                Dim Filter_Name As String = CType(REP_LUE_Row_Filter.GetDataSourceRowByKeyValue(LUE_Row_Filter.EditValue), DataRowView)("Όνομα Φίλτρου").ToString

                ' Ερώτηση Διαγραφής Φίλτρου
                If XtraMessageBox.Show(Me, "Θέλετε να διαγράψετε το φίλτρο [" + Filter_Name.ToString + "] ?", "Μήνυμα Επιβεβαίωσης", MessageBoxButtons.YesNo, MessageBoxIcon.Question) = DialogResult.Yes Then

                    ' Διαγραφή Φίλτρου Από Database
                    DATABASE_DELETE("DELETE FROM [DEM_DB].m0_settings_layout_filters WHERE nr01 = '" + LUE_Row_Filter.EditValue.ToString + "'")

                    ' Μηδενισμός Φίλτρων Grid
                    GV_List.ClearColumnsFilter()

                    ' Re-Fill Filters Combo
                    Fr_Load_Row_Filters()
                End If
            End If
        Catch ex As Exception
            XtraMessageBox.Show(Me, "Μη Αναμενόμενο Σφάλμα (BTN_Delete_Filter_ItemClick)." + vbNewLine + "Σφάλμα: " + ex.Message + " " + If(ex.InnerException IsNot Nothing, ex.InnerException.ToString, ""), "Μήνυμα Σφάλματος", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

    ' Ενημέρωση Τρέχων Επιλεγμένου Φίλτρου Με Τα Επιλεγμένα Φίλτρα Του Grid
    Private Sub BTN_Update_Filter_ItemClick(sender As Object, e As ItemClickEventArgs) Handles BTN_Update_Filter.ItemClick
        Try
            ' Έλεγχος Αν Υπάρχει Επιλεγμένο Φίλτρο
            If LUE_Row_Filter.EditValue Is Nothing OrElse LUE_Row_Filter.EditValue.ToString = "-1" Then
                XtraMessageBox.Show(Me, "Δεν έχετε επιλέξει φίλτρο.", "Μήνυμα Σφάλματος", MessageBoxButtons.OK, MessageBoxIcon.Error)
                Exit Sub
            End If

            ' The key is copied before the reload because reloading resets EditValue to Nothing.
            ' It is then restored with CULng so it matches the key column's type and the lookup
            ' finds the row; this also reapplies the updated filter through EditValueChanged.
            Dim Filter_ID As String = LUE_Row_Filter.EditValue.ToString

            ' Ενημέρωση Φίλτρου Στην Database
            DATABASE_UPDATE("UPDATE [DEM_DB].m0_settings_layout_filters SET 
Value = '" + EscapeSTR(GV_List.ActiveFilterString) + "' WHERE nr01 = '" + Filter_ID + "'")

            ' Re-Fill Filters Combo
            Fr_Load_Row_Filters()

            ' Select Ξανά Το Ίδιο Φίλτρο
            LUE_Row_Filter.EditValue = CULng(Filter_ID)

            ' Μήνυμα Ολοκλήρωσης
            XtraMessageBox.Show(Me, "Ολοκληρώθηκε η ενημέρωση του επιλεγμένου φίλτρου.", "Μήνυμα Ενημέρωσης", MessageBoxButtons.OK, MessageBoxIcon.Information)
        Catch ex As Exception
            XtraMessageBox.Show(Me, "Μη Αναμενόμενο Σφάλμα (BTN_Update_Filter_ItemClick)." + vbNewLine + "Σφάλμα: " + ex.Message + " " + If(ex.InnerException IsNot Nothing, ex.InnerException.ToString, ""), "Μήνυμα Σφάλματος", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

#End Region

#End Region

#End Region
End Class
