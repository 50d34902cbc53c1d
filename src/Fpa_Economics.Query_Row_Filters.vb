' Loads a ledger of charge and credit entries with VAT totals into Grid_List, and runs the grid's
' toolbar tools: the find panel, the auto filter row and saved row filters kept for each user.
' Fr_Load_SQL_Query fills the bracketed placeholders of a SQL template with date conditions taken
' from DT_Date_Apo and DT_Date_Ews. It loads the result into TMP_DataSet as "View_Main" and binds
' that table's default view to the grid. Saved filters live in m0_settings_layout_filters, keyed
' by user and form name. Fr_Load_Row_Filters reloads them into the "Filters" table behind the
' lookup, and the save and delete handlers write to that table and then call it again so the
' lookup matches the database. Picking a lookup entry copies its stored filter text into
' GV_List.ActiveFilterString.
Imports DevExpress.XtraEditors

Partial Public Class Fpa_Economics
    Inherits DevExpress.XtraEditors.XtraForm

    '---> System Related <---

#Region " !---> Forms MF Functions & Sub <--- "

    ''' <summary>
    ''' The grid is rebound only after the new table has loaded. Any failure along the way,
    ''' including an empty or non-date DT_Date_Apo value, ends in the catch, which shows the
    ''' exception text.
    ''' </summary>
    Private Sub Fr_Load_SQL_Query()
        Try

            ' The start date is split into year, month and day through formatted strings, which
            ' are converted back to Integer, so R01 is the same calendar day at midnight. For
            ' example, the 15th of the third month at 14:30 gives 15, 3 and that year, with no
            ' time part.
            Dim R01_Day As Integer = Convert.ToDateTime(DT_Date_Apo.EditValue).ToString("yyyy")
            Dim R02_Day As Integer = Convert.ToDateTime(DT_Date_Apo.EditValue).ToString("MM")
            Dim R03_Day As Integer = Convert.ToDateTime(DT_Date_Apo.EditValue).ToString("dd")
            Dim R01 As Date = New Date(R01_Day, R02_Day, R03_Day)
            ' R02, the day before the start date, becomes the date shown on the carried-forward
            ' row. Entries in the range are dated on or after the start, so that row sorts ahead
            ' of all of them.
            Dim R02 As Date = R01.AddDays(-1)

            ' The carried-forward row uses code 0 and period dates of 0100-01-01. Its balance is
            ' charges (typos 2) minus credits (typos 1); for example, charges of 500 and a credit
            ' of 200 give 300. Entry rows get 0 as their balance. Each VAT subquery sums
            ' quantity-by-rate products for documents dated inside the entry's period and rounds
            ' to 2 decimals. With no matching documents a subquery yields NULL, and the outer
            ' IFNULL shows 0. The return VAT is sales minus purchases, for example 240.00 - 90.50
            ' = 149.50, a NULL side counting as 0.
            Query_GV_List = "SET SESSION group_concat_max_len = 1000000;
				SELECT
					`Κωδ.`,
					`Ημερομηνία Κίνησης`,
					`Τύπος`,
					`Περίοδος (Από)`,
					`Περίοδος (Έως)`,
					IFNULL(`Χρέωση`, 0)								AS `Χρέωση`,
					IFNULL(`Πίστωση`, 0)							AS `Πίστωση`,
					IFNULL(`Προοδευτικό Υπόλοιπο`, 0)				AS `Προοδευτικό Υπόλοιπο`,
					IFNULL(`Φ.Π.Α Πωλήσεων`, 0)						AS `Φ.Π.Α Πωλήσεων`,
					IFNULL(`Φ.Π.Α Αγορών`, 0)						AS `Φ.Π.Α Αγορών`,
					IFNULL(`Φ.Π.Α Πωλήσεων`, 0) - IFNULL(`Φ.Π.Α Αγορών`, 0)	AS `Φ.Π.Α Απόδοσης`,
					`Σχόλια Κίνησης`,
					`Ημ. Καταχώρησης`,
					`Χρήστης Καταχώρησης`,
					`Ημ. Τελευταίας Τροποποίησης`,
					`Χρήστης Τελευταίας Τροποποίησης`

				FROM (

					SELECT
						0															AS `Κωδ.`,
						CAST('" & R02.ToString("yyyy/MM/dd") & "' AS DATE)	AS `Ημερομηνία Κίνησης`,
						CAST('0100-01-01' AS DATE)									AS `Περίοδος (Από)`,
						CAST('0100-01-01' AS DATE)									AS `Περίοδος (Έως)`,
						'Υπόλοιπο Από Μεταφορά'										AS `Τύπος`,
						0															AS `Χρέωση`,
	                    0															AS `Πίστωση`,
						SUM(IF(typos='2', poso, 0)) - SUM(IF(typos='1', poso, 0))	AS `Προοδευτικό Υπόλοιπο`,
						0															AS `Φ.Π.Α Πωλήσεων`,
						0															AS `Φ.Π.Α Αγορών`,
						''															AS 'Σχόλια Κίνησης',
						CAST('0100-01-01' AS DATE)									AS `Ημ. Καταχώρησης`,
						''															AS `Χρήστης Καταχώρησης`,
				        CAST('0100-01-01' AS DATE)									AS `Ημ. Τελευταίας Τροποποίησης`,
					    ''															AS `Χρήστης Τελευταίας Τροποποίησης`

					FROM [DEM_DB].m0_fpa_apodosh
		            [%%WHERE_1%%]
			        [%%HAVING_1%%]
				    [%%GROUP_1%%]

					UNION

					SELECT
						nr01												AS `Κωδ.`,
						CAST(hmeromhnia	AS DATETIME)						AS `Ημερομηνία Κίνησης`,
						CAST(periodos_apo	AS DATETIME)					AS `Περίοδος (Από)`,
						CAST(periodos_ews	AS DATETIME)					AS `Περίοδος (Έως)`,
						IF(typos = '1', 'Πίστωση', 'Χρέωση')				AS `Τύπος`,
						IF(typos = '2', poso, 0)							AS `Χρέωση`,
		                IF(typos = '1', poso, 0)							AS `Πίστωση`,
						0													AS `Προοδευτικό Υπόλοιπο`,

						(SELECT
							ROUND(SUM(IFNULL(i01.p012, 0) * IFNULL(i15.p06, 0) * IFNULL(i01.fp011, 0)), 2)										
	    				FROM [PEG_DB].a55
		    			LEFT JOIN [PEG_DB].a10  ON a55.p05  = a10.p01					/* Ορισμός Παραστατικών Πελατών */
			    		LEFT JOIN [PEG_DB].i01  ON a55.nr01 = i01.p06 AND i01.p07 = 2   /* Κινήσεις Ειδών Αποθήκης */
				    	LEFT JOIN [PEG_DB].i15  ON i01.p05  = i15.p01 					/* Κωδικοί Κίνησης Αποθήκης */
    					WHERE (a55.p01 >=periodos_apo AND a55.p01 <=periodos_ews) 
						) AS `Φ.Π.Α Πωλήσεων`,

						(SELECT
							ROUND(SUM(IFNULL(i01.p012, 0) * IFNULL(i15.p05, 0) * IFNULL(i01.fp011, 0)), 2)
	    				FROM [PEG_DB].a56
		    			LEFT JOIN [PEG_DB].a10 ON a56.p05  = a10.p01					/* Ορισμός Παραστατικών Πελατών */
			    		LEFT JOIN [PEG_DB].i01 ON a56.nr01 = i01.p06 AND i01.p07 = 1    /* Κινήσεις Ειδών Αποθήκης */
				    	LEFT JOIN [PEG_DB].i15 ON i01.p05  = i15.p01 					/* Κωδικοί Κίνησης Αποθήκης */
	    				WHERE a56.p01 >=periodos_apo AND a56.p01 <=periodos_ews
						) AS `Φ.Π.Α Αγορών`,

						sxolia											    AS `Σχόλια Κίνησης`,
						CAST(CONCAT(remfdate, ' ', remftime) AS DATETIME)	AS `Ημ. Καταχώρησης`,
						remfuser											AS `Χρήστης Καταχώρησης`,
				        CAST(CONCAT(remdate, ' ', remtime) AS DATETIME)		AS `Ημ. Τελευταίας Τροποποίησης`,
					    remuser												AS `Χρήστης Τελευταίας Τροποποίησης`

					FROM [DEM_DB].m0_fpa_apodosh
					[%%WHERE_2%%]
					[%%HAVING_2%%]
					[%%GROUP_2%%]

					[%%ORDER%%]

				) AS table1"

            ' The template in Query_GV_List stays untouched and placeholders are replaced on a
            ' copy. Every placeholder needs a Replace call, because any bracketed token left over
            ' would reach the server as part of the SQL text.
            Dim vQuery_GV_My_List As String = Query_GV_List
            ' Strict less-than keeps entries dated on the start day out of the carried balance,
            ' since the second SELECT lists them as rows of their own.
            vQuery_GV_My_List = vQuery_GV_My_List.Replace("[%%WHERE_1%%]", "WHERE hmeromhnia < '" & Convert.ToDateTime(DT_Date_Apo.EditValue).ToString("yyyy/MM/dd") & "'")
            ' HAVING on the aggregate drops the carried-forward row when it nets to zero, for
            ' example charges of 300 against credits of 300. With no earlier entries the SUMs are
            ' NULL, NULL <> 0 is not true, and the row is dropped in that case too.
            vQuery_GV_My_List = vQuery_GV_My_List.Replace("[%%HAVING_1%%]", "HAVING `Προοδευτικό Υπόλοιπο` <> 0")
            ' With no GROUP BY, the first SELECT stays a single aggregate row over all matching
            ' earlier entries.
            vQuery_GV_My_List = vQuery_GV_My_List.Replace("[%%GROUP_1%%]", "")
            ' Both bounds are inclusive. The two SELECTs are joined with UNION, so rows that are
            ' identical in every column collapse into one.
            vQuery_GV_My_List = vQuery_GV_My_List.Replace("[%%WHERE_2%%]", "WHERE hmeromhnia >= '" & Convert.ToDateTime(DT_Date_Apo.EditValue).ToString("yyyy/MM/dd") & "' AND hmeromhnia <= '" & Convert.ToDateTime(DT_Date_Ews.EditValue).ToString("yyyy/MM/dd") & "'")
            vQuery_GV_My_List = vQuery_GV_My_List.Replace("[%%HAVING_2%%]", "")
            vQuery_GV_My_List = vQuery_GV_My_List.Replace("[%%GROUP_2%%]", "")
            ' The grid's DataView sort further down decides the displayed order, using the same
            ' three columns.
            vQuery_GV_My_List = vQuery_GV_My_List.Replace("[%%ORDER%%]", "ORDER BY `Ημερομηνία Κίνησης`, `Τύπος`, `Περίοδος (Από)`")

            ' The old table is removed before the new one is added because the DataSet refuses a
            ' second table with the same name, and this runs on every refresh.
            If TMP_DataSet.Tables.Contains("View_Main") Then TMP_DataSet.Tables.Remove("View_Main")
            TMP_DataSet.Tables.Add(RETURN_TABLE(vQuery_GV_My_List, "View_Main"))

            Dim DV As DataView = TMP_DataSet.Tables("View_Main").DefaultView
            DV = TMP_DataSet.Tables("View_Main").DefaultView
            ' Rows sort by movement date, then by the type text, then by period start. On a single
            ' date the credit rows come before the charge rows because of how their type text
            ' sorts.
            DV.Sort = "[Ημερομηνία Κίνησης], [Τύπος], [Περίοδος (Από)] ASC"

            ' Binding the DataView rather than the table makes the grid show the sort set just
            ' above.
            Grid_List.DataSource = DV
            GV_List.RefreshData()

        Catch ex As Exception
            ' The method has no Finally, so a wait form left open by the caller is closed here;
            ' otherwise it would stay on screen in front of the error message.
            If SplashScreenManager1.IsSplashFormVisible Then SplashScreenManager1.CloseWaitForm()
            XtraMessageBox.Show(Me, "Μη Αναμενόμενο Σφάλμα (Fr_Load_SQL_Query)." & (ControlChars.CrLf) &
                                    "Σφάλμα: " & ex.Message & " " & If(ex.InnerException IsNot Nothing, ex.InnerException.ToString(), ""),
                                    "Μήνυμα Σφάλματος", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub


#End Region

#Region " !---> Top Toolbar <--- "

    '---> Restore Layout <---
    Private Sub BTN_Restore_Layout_ItemClick(sender As Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles BTN_Restore_Layout.ItemClick

        ' Resets the grid layout: it hides the find panel and the row filters, deletes the stored
        ' layout of each view, rebuilds the main view and reloads the data, with a wait form shown
        ' while this runs.
        Try

            If Not SplashScreenManager1.IsSplashFormVisible Then SplashScreenManager1.ShowWaitForm()
            SplashScreenManager1.SetWaitFormDescription("Επαναφορά Layout σε εξέλιξη...")
            ' DoEvents lets the wait form paint its caption before the work below keeps the UI
            ' thread busy.
            Application.DoEvents()

            '---> Close others <---
            Chk_Show_Find.Checked = False
            ' Unchecking these runs their CheckedChanged handlers, which clear the find text and
            ' the column filters before the layouts are deleted.
            Chk_Show_Row_Filters.Checked = False

            '---> Clear Grid Layout <---
            For Each GV As DevExpress.XtraGrid.Views.BandedGrid.BandedGridView In Grid_List.ViewCollection
                ' The loop variable is typed BandedGridView, so any view of a different type in
                ' ViewCollection makes the cast throw, and the catch reports it.
                Delete_Grid_Layout(Me.Name, GV.Name)
            Next GV

            '---> Open Form <---
            Fr_Arxikopoihsh_View_Main()
            ' PerformClick runs the refresh button's handler, so the grid reloads its data under
            ' the freshly built layout.
            BTN_Refresh.PerformClick()

        Catch ex As Exception
            If SplashScreenManager1.IsSplashFormVisible Then SplashScreenManager1.CloseWaitForm()
            XtraMessageBox.Show(Me, "Μη Αναμενόμενο Σφάλμα (BTN_Restore_Layout_ItemClick)." & (ControlChars.CrLf) &
                                    "Σφάλμα: " & ex.Message & " " & If(ex.InnerException IsNot Nothing, ex.InnerException.ToString(), ""),
                                    "Μήνυμα Σφάλματος", MessageBoxButtons.OK, MessageBoxIcon.Error)
        Finally
            ' The catch closes the wait form first so the message is not hidden behind it; Finally
            ' closes it on the success path.
            If SplashScreenManager1.IsSplashFormVisible Then SplashScreenManager1.CloseWaitForm()
        End Try

    End Sub

    '---> Show Find - CheckedChanged <---
    Private Sub Chk_Show_Find_CheckedChanged(sender As Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles Chk_Show_Find.CheckedChanged

        Try

            ' When checked, the find panel stays open and the find type editor is shown. When
            ' unchecked, the search text is cleared first so that no hidden search keeps narrowing
            ' the rows, and then both are hidden.
            Select Case Chk_Show_Find.Checked

                Case True
                    GV_List.OptionsFind.AlwaysVisible = True
                    Find_Type.Visibility = DevExpress.XtraBars.BarItemVisibility.Always

                Case Else
                    GV_List.FindFilterText = ""
                    GV_List.OptionsFind.AlwaysVisible = False
                    Find_Type.Visibility = DevExpress.XtraBars.BarItemVisibility.Never

            End Select


        Catch ex As Exception
            XtraMessageBox.Show(Me, "Μη Αναμενόμενο Σφάλμα (Chk_Show_Find_CheckedChanged)." & (ControlChars.CrLf) &
                                    "Σφάλμα: " & ex.Message & " " & If(ex.InnerException IsNot Nothing, ex.InnerException.ToString(), ""),
                                    "Μήνυμα Σφάλματος", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try

    End Sub

    '---> Find Type - EditValueChanged <---
    Private Sub Find_Type_EditValueChanged(sender As Object, e As EventArgs) Handles Find_Type.EditValueChanged

        ' Only the values 1 and 2 change anything: 1 highlights matching rows and 2 hides the rows
        ' that do not match. Any other value leaves the current behaviour as it is.
        Select Case Find_Type.EditValue.ToString

            Case "1"
                GV_List.OptionsFind.Behavior = DevExpress.XtraEditors.FindPanelBehavior.Search

            Case "2"
                GV_List.OptionsFind.Behavior = DevExpress.XtraEditors.FindPanelBehavior.Filter

        End Select

    End Sub

    '---> Row Filters - CheckedChanged <---
    Private Sub Chk_Show_Row_Filters_CheckedChanged(sender As Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles Chk_Show_Row_Filters.CheckedChanged

        Try

            ' Checking shows the lookup, the filter menu and the auto filter row, and allows
            ' column filtering. Unchecking hides all of these and clears every column filter.
            Select Case Chk_Show_Row_Filters.Checked

                Case True
                    LUE_Row_Filter.Visibility = DevExpress.XtraBars.BarItemVisibility.Always
                    Pull_Down_Menu_Filters.Visibility = DevExpress.XtraBars.BarItemVisibility.Always
                    GV_List.OptionsCustomization.AllowFilter = True
                    GV_List.OptionsView.ShowAutoFilterRow = True
                    ' A filter that is still selected from before is applied again, since
                    ' unchecking earlier cleared the column filters but kept the lookup's
                    ' selection.
                    If LUE_Row_Filter.EditValue IsNot Nothing Then
                        Dim DV As DataRowView = REP_LUE_Row_Filter.GetDataSourceRowByKeyValue(LUE_Row_Filter.EditValue)
                        GV_List.ActiveFilterString = DV("Filter").ToString
                    End If

                Case Else
                    LUE_Row_Filter.Visibility = DevExpress.XtraBars.BarItemVisibility.Never
                    Pull_Down_Menu_Filters.Visibility = DevExpress.XtraBars.BarItemVisibility.Never
                    GV_List.OptionsCustomization.AllowFilter = False
                    GV_List.OptionsView.ShowAutoFilterRow = False
                    GV_List.ClearColumnsFilter()

            End Select

        Catch ex As Exception
            XtraMessageBox.Show(Me, "Μη Αναμενόμενο Σφάλμα (Chk_Show_Row_Filters_CheckedChanged)." & (ControlChars.CrLf) &
                                    "Σφάλμα: " & ex.Message & " " & If(ex.InnerException IsNot Nothing, ex.InnerException.ToString(), ""),
                                    "Μήνυμα Σφάλματος", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try

    End Sub

#Region " Row Filters Functions "

    '---> Load Row Filters <---
    Private Sub Fr_Load_Row_Filters()
        ' Builds the lookup's list: a fixed first row with code -1 and empty filter text, followed
        ' by the current user's saved filters for this form. Picking that first row sets an empty
        ' filter string, so every row shows.
        Try

            Dim vQuery As String = "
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
				  AND Form_Name = '" & EscapeSTR(Me.Name) & "'"

            ' The table is removed before it is added again for the same duplicate-name reason as
            ' View_Main, because this runs after every save and delete.
            If TMP_DataSet.Tables.Contains("Filters") Then TMP_DataSet.Tables.Remove("Filters")
            TMP_DataSet.Tables.Add(RETURN_TABLE(vQuery, "Filters"))

            REP_LUE_Row_Filter.DisplayMember = "Όνομα Φίλτρου"
            REP_LUE_Row_Filter.ValueMember = "Κωδ."
            REP_LUE_Row_Filter.DataSource = TMP_DataSet.Tables("Filters")
            ' PopulateColumns creates a lookup column for each of the three fields. The lookup
            ' displays the name and uses the code as its value.
            REP_LUE_Row_Filter.PopulateColumns()

            ' Index 1 is the name column, so typing in the lookup searches by name. The filter
            ' text column is hidden, but its value is still read when a row is chosen.
            REP_LUE_Row_Filter.AutoSearchColumnIndex = 1
            REP_LUE_Row_Filter.Columns.Item("Κωδ.").Width = 15
            REP_LUE_Row_Filter.Columns.Item("Filter").Visible = False

            ' If a filter was selected, clearing the selection fires
            ' LUE_Row_Filter_EditValueChanged, which removes the grid filter. After a reload, no
            ' saved filter is active until one is picked.
            LUE_Row_Filter.EditValue = Nothing

        Catch ex As Exception
            XtraMessageBox.Show(Me, "Μη Αναμενόμενο Σφάλμα (Fr_Load_Row_Filters)." & (ControlChars.CrLf) &
                                    "Σφάλμα: " & ex.Message & " " & If(ex.InnerException IsNot Nothing, ex.InnerException.ToString(), ""),
                                    "Μήνυμα Σφάλματος", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

    '---> Select Row Filter <---
    Private Sub LUE_Row_Filter_EditValueChanged(sender As Object, e As EventArgs) Handles LUE_Row_Filter.EditValueChanged

        Try

            ' Nothing means there is no selection, and the grid filter is cleared. Otherwise the
            ' code is looked up in the Filters table and the stored text becomes the grid's filter
            ' string.
            If LUE_Row_Filter.EditValue Is Nothing Then
                GV_List.ActiveFilterString = Nothing
            Else
                Dim DV As DataRowView = REP_LUE_Row_Filter.GetDataSourceRowByKeyValue(LUE_Row_Filter.EditValue)
                GV_List.ActiveFilterString = DV("Filter").ToString
            End If

        Catch ex As Exception
            XtraMessageBox.Show(Me, "Μη Αναμενόμενο Σφάλμα (LUE_Row_Filter_EditValueChanged)." & (ControlChars.CrLf) &
                                    "Σφάλμα: " & ex.Message & " " & If(ex.InnerException IsNot Nothing, ex.InnerException.ToString(), ""),
                                    "Μήνυμα Σφάλματος", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try

    End Sub

    '---> Save Row Filter <---
    Private Sub BTN_Save_Filter_ItemClick(sender As Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles BTN_Save_Filter.ItemClick

        Try

            ' An empty filter string leaves nothing to save, so Exit Try skips the rest of the
            ' handler after the message.
            If GV_List.ActiveFilterString.ToString = "" Then
                XtraMessageBox.Show(Me, "Δεν έχετε ορίσει κανένα φίλτρο.", "Μήνυμα Σφάλματος", MessageBoxButtons.OK, MessageBoxIcon.Error)
                Exit Try
            End If

            Dim newTextEdit As New DevExpress.XtraEditors.TextEdit
            Dim args As New DevExpress.XtraEditors.XtraInputBoxArgs()
            args.Caption = "Νέο Φίλτρο"
            args.Prompt = "Όνομα Φίλτρου:"
            args.Editor = newTextEdit
            args.DefaultButtonIndex = 0
            ' The input box returns Nothing when it is cancelled, so in that case nothing is
            ' stored.
            Dim result As Object = DevExpress.XtraEditors.XtraInputBox.Show(args)

            If result IsNot Nothing Then
                ' String_Limit cuts the name to a limit of 50 before it is escaped and inserted,
                ' together with the current filter string.
                result = String_Limit(result.ToString, 50)
                DATABASE_UPDATE("INSERT INTO [DEM_DB].m0_settings_layout_filters (User, Form_Name, Type, Name, Value) VALUES (
'" & EscapeSTR(MainForm.Username) & "', 
'" & EscapeSTR(Me.Name) & "', 
'Filter', 
'" & EscapeSTR(result.ToString) & "', 
'" & EscapeSTR(GV_List.ActiveFilterString) & "')")

                ' Reloading brings the new database row into the Filters table first.
                ' Newest_Filter_Row receives that table and the name, and selecting the code of
                ' the row it returns applies the filter through EditValueChanged.
                Fr_Load_Row_Filters()
                Dim DV As DataRowView = Newest_Filter_Row(TMP_DataSet.Tables("Filters"), result)
                LUE_Row_Filter.EditValue = DV("Κωδ.").ToString
                XtraMessageBox.Show(Me, "Το νέο φίλτρο αποθηκεύτηκε επιτυχώς.", "Μήνυμα Ενημέρωσης", MessageBoxButtons.OK, MessageBoxIcon.Information)
            End If

        Catch ex As Exception
            XtraMessageBox.Show(Me, "Μη Αναμενόμενο Σφάλμα (BTN_Save_Filter_ItemClick)." & (ControlChars.CrLf) &
                                    "Σφάλμα: " & ex.Message & " " & If(ex.InnerException IsNot Nothing, ex.InnerException.ToString(), ""),
                                    "Μήνυμα Σφάλματος", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try

    End Sub

    '---> Delete Row Filter <---
    Private Sub BTN_Delete_Filter_ItemClick(sender As Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles BTN_Delete_Filter.ItemClick

        Try

            ' With no lookup selection there is no code to delete, so the handler stops after the
            ' message.
            If LUE_Row_Filter.EditValue Is Nothing Then
                XtraMessageBox.Show(Me, "Δεν έχετε επιλέξει φίλτρο προς διαγραφή", "Μήνυμα Σφάλματος", MessageBoxButtons.OK, MessageBoxIcon.Error)
                Exit Try
            End If

            ' The name is read from the lookup's source row only so the confirmation message can
            ' show it.
            Dim Filter_Name As String = CType(REP_LUE_Row_Filter.GetDataSourceRowByKeyValue(LUE_Row_Filter.EditValue), DataRowView)("Όνομα Φίλτρου").ToString
            If XtraMessageBox.Show(Me, "Θέλετε να διαγράψετε το φίλτρο [" & Filter_Name & "] ?", "Μήνυμα Επιβεβαίωσης", MessageBoxButtons.YesNo, MessageBoxIcon.Question) = Windows.Forms.DialogResult.Yes Then
                DATABASE_DELETE("DELETE FROM [DEM_DB].m0_settings_layout_filters WHERE nr01 = '" & LUE_Row_Filter.EditValue.ToString & "'")
                ' The grid's column filters are cleared, and the reload then empties the lookup's
                ' selection. Nothing is left applied from the deleted filter.
                GV_List.ClearColumnsFilter()
                Fr_Load_Row_Filters()
            End If

        Catch ex As Exception
            XtraMessageBox.Show(Me, "Μη Αναμενόμενο Σφάλμα (BTN_Delete_Filter_ItemClick)." & (ControlChars.CrLf) &
                                    "Σφάλμα: " & ex.Message & " " & If(ex.InnerException IsNot Nothing, ex.InnerException.ToString(), ""),
                                    "Μήνυμα Σφάλματος", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try

    End Sub

#End Region

#End Region

End Class
