' Part of a form that runs one grouped MySQL query, shows its rows in Grid_List, and lets the user
' refresh the list, reset the grid layout, toggle a find panel, and apply or save named row
' filters. Values from Combo_Date_Apo, Combo_Date_Ews and the Tag of Popup_Pelates are spliced
' into the query text. The query result is stored as the "Kartela" table of TMP_DataSet and bound
' to the grid. Saved filters are kept in the same dataset as "Filters" and back the LUE_Row_Filter
' lookup, so filter strings pass between GV_List.ActiveFilterString and a settings table.
' Restoring the layout relies on the checkbox handlers and on the refresh button.
Imports System.ComponentModel
Imports DevExpress.Utils
Imports DevExpress.Utils.Drawing
Imports DevExpress.Utils.Helpers
Imports DevExpress.Utils.Menu
Imports DevExpress.Utils.Text
Imports DevExpress.XtraCharts
Imports DevExpress.XtraEditors
Imports DevExpress.XtraGrid
Imports DevExpress.XtraGrid.Columns
Imports DevExpress.XtraGrid.Menu
Imports DevExpress.XtraGrid.Views.Base
Imports DevExpress.XtraGrid.Views.BandedGrid
Imports DevExpress.XtraGrid.Views.Grid
Imports MySql.Data.MySqlClient
Imports System.Security
Imports DevExpress.XtraEditors.Controls


Partial Public Class Pwlhseis_Akoustikwn
    Inherits DevExpress.XtraEditors.XtraForm

#Region "Ανανέωση Λίστας"

    ''' <summary>
    ''' Runs on the toolbar button and also on BTN_Restore_Layout's PerformClick, so both paths
    ''' reload the grid the same way.
    ''' </summary>
    Private Sub BTN_Refresh_ItemClick(sender As Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles BTN_Refresh.ItemClick
        Call Fr_Run_Refresh_Query()
    End Sub

    ''' <summary>
    ''' Builds the query text, replaces its placeholders with the current filter values, and swaps
    ''' the result into TMP_DataSet as "Kartela" before binding it to Grid_List. On any failure the
    ''' user sees an error box.
    ''' </summary>
    Private Sub Fr_Run_Refresh_Query()
        ' Each price column compares the average of its grouped values with their distinct
        ' GROUP_CONCAT list. For two rows priced 5 and 5, the average 5 equals the list '5', so 5
        ' is shown. For 4 and 6, the average 5 differs from '4,6', so 0 is shown. Quantities
        ' multiply p03 by sposex or saxex per row before summing.
        Dim Query As String
        ' The final value sums koex + fpaex per row without IFNULL, so a row where either is NULL
        ' adds nothing to that total. The separate tax and value sums still count the row's
        ' non-null part.
        Try
            ' The script first raises group_concat_max_len for the session so the concatenated
            ' lists in the SELECT that follows are not cut short. Rows are grouped by i01.nr01, so
            ' item fields are merged with GROUP_CONCAT DISTINCT and amounts are summed and
            ' rounded. The [%%...%%] markers are replaced below, while [PEG_DB] is passed on
            ' unchanged. The WHERE conditions on a01.nr01 and i22.nr01 drop every row where those
            ' left joins found no match.
            Query = "SET SESSION group_concat_max_len = 1000000;
				SELECT
					IFNULL(a01.nr01, '') 															AS `Κωδ. Πελάτη`,
					IFNULL(a01.p19, '') 															AS `Επωνυμία Πελάτη`,
					CAST(i01_kin2.p013 AS DATETIME) 												AS `Ημ. Κίνησης`,
					a55.nr01																		AS 'ΜΚ Παραστατικού Κίνησης',
					CONCAT(IFNULL(a10.p02, ''), ' (', IFNULL(a55.p05, ''), ')')						AS 'Τύπος Παραστατικού Κίνησης',
					TRIM(CONCAT(IFNULL(a55.p701, ''), ' ', IFNULL(a55.p06, '')))					AS 'Αριθμός Παραστατικού Κίνησης',
					IFNULL(t07.p02, '')																AS `Κατάστημα Κίνησης`,
					IFNULL(i16.p01, '') 															AS `Αποθήκη Κίνησης`,
					GROUP_CONCAT(DISTINCT IFNULL(i01.p01, '') SEPARATOR ' [] ')						AS `Κωδικός Είδους Κίνησης`,
					GROUP_CONCAT(DISTINCT IFNULL(i01.p02, '') SEPARATOR ' [] ')						AS `Περιγραφή Είδους Κίνησης`,
					GROUP_CONCAT(DISTINCT IFNULL(i01.p0601, '') SEPARATOR '\r\n')                   AS `Αιτιολογία Είδους Κίνησης`,
					ROUND(IFNULL(SUM(IFNULL(i01_kin2.p03, 0) * IFNULL(i01_kin2.sposex, 0)) ,0) ,3)  AS `Ποσότητα Κίνησης (Τεμαχιακή)`,
					ROUND(IFNULL(SUM(IFNULL(i01_kin2.p03, 0) * IFNULL(i01_kin2.saxex,  0)) ,0) ,3)  AS `Ποσότητα Κίνησης (Αξιακή)`,
					ROUND(SUM(IFNULL(i01_kin2.koex, 0)), 3)                                         AS `Αξία Κίνησης (Με Φόρους)`,
					ROUND(SUM(IFNULL(i01_kin2.fpaex, 0)), 3)                                        AS `Φ.Π.Α Κίνησης`,
					ROUND(IFNULL(SUM(i01_kin2.koex + i01_kin2.fpaex), 0), 3)						AS `Τελική Αξία Κίνησης`,

					GROUP_CONCAT(DISTINCT IFNULL(i00.pno, '') SEPARATOR ' [] ')                                       AS `Κωδικός`,
	                GROUP_CONCAT(DISTINCT IFNULL(i00.name, '') SEPARATOR ' [] ')									  AS `Περιγραφή`,
		            GROUP_CONCAT(DISTINCT IFNULL(i00.p9000, '') SEPARATOR ' [] ')									  AS `Δεύτερη Περιγραφή`,
			        GROUP_CONCAT(DISTINCT IFNULL(i49.p02, '') SEPARATOR ' [] ')										  AS `Κατασκευαστής`,
				    GROUP_CONCAT(DISTINCT IFNULL(i21.p00, '') SEPARATOR ' [] ')										  AS `Ομάδα`, 
					GROUP_CONCAT(DISTINCT IFNULL(i22.p00, '') SEPARATOR ' [] ')										  AS `Υποομάδα`, 
	                GROUP_CONCAT(DISTINCT IFNULL(i00.p01, '') SEPARATOR ' [] ')										  AS `Barcode`,
		            GROUP_CONCAT(DISTINCT IFNULL(i00.p9001, '') SEPARATOR ' [] ')									  AS `Κωδικός Εργοστασίου`,
			        GROUP_CONCAT(DISTINCT IFNULL(i10.p02, '') SEPARATOR ' [] ')										  AS `Τύπος Είδους`,
				    ROUND(IFNULL(i13.p03, 0), 2)					                                                  AS `Φ.Π.Α (%)`,
					IF( SUM(i00.timh1) / COUNT(i00.timh1) = GROUP_CONCAT(DISTINCT i00.timh1), ROUND(i00.timh1, 3), 0) AS `Τιμή Κόστους`,
	                IF( SUM(i00.p610)  / COUNT(i00.p610)  = GROUP_CONCAT(DISTINCT i00.p610),  ROUND(i00.p610,  3), 0) AS `Τιμή Αγοράς`,
		            IF( SUM(i00.timh4) / COUNT(i00.timh4) = GROUP_CONCAT(DISTINCT i00.timh4), ROUND(i00.timh4, 3), 0) AS `Τιμή Υπερχονδρικής`,
			        IF( SUM(i00.timh3) / COUNT(i00.timh3) = GROUP_CONCAT(DISTINCT i00.timh3), ROUND(i00.timh3, 3), 0) AS `Τιμή Χονδρικής`,
				    IF( SUM(i00.timh2) / COUNT(i00.timh2) = GROUP_CONCAT(DISTINCT i00.timh2), ROUND(i00.timh2, 3), 0) AS `Τιμή Λιανικής`,
                    IF(IFNULL(i00.ps01, 'F') IN ('F','0'), 'F', 'T')									                  AS `Παρακολουθεί Serial Number`,
	                IF(IFNULL(i00.p904, 'F') IN ('F','0'), 'F', 'T')									              AS `Παρακολουθεί Παρτίδες`,
		            IF(IFNULL(i00.p203, 'F') IN ('F','0'), 'T', 'F')									              AS `Ενεργό Για Πωλήσεις`,

					Style.p02																		  AS 'Στυλ',
					Montelo.p02																		  AS 'Μοντέλο',
					Typos.p02																		  AS 'Τύπος',
					Seira.p02																		  AS 'Σειρά',

					CAST(CONCAT(i00.remfdate, ' ', i00.remftime) AS DATETIME)						  AS `Ημ. Καταχώρησης`,
				    i00.remfuser																	  AS `Χρήστης Καταχώρησης`,
	                CAST(CONCAT(i00.remdate, ' ', i00.remtime) AS DATETIME)							  AS `Ημ. Τελευταίας Τροποποίησης`,
		            i00.remuser																		  AS `Χρήστης Τελευταίας Τροποποίησης`

	            FROM [PEG_DB].a55
				LEFT JOIN [PEG_DB].a10      ON a55.p05       = a10.p01
		        LEFT JOIN [PEG_DB].a01      ON a55.p03       = a01.nr01
			    LEFT JOIN [PEG_DB].i01_kin2 ON a55.nr01      = i01_kin2.p06
				LEFT JOIN [PEG_DB].i01      ON i01_kin2.nr01 = i01.nr01
		        LEFT JOIN [PEG_DB].t02      ON a10.p04       = t02.p01
			    LEFT JOIN [PEG_DB].i15      ON a10.p05       = i15.p01
				LEFT JOIN [PEG_DB].i00      ON i01.p01       = i00.pno
	            LEFT JOIN [PEG_DB].i13      ON i00.fpa       = i13.p01
		        LEFT JOIN [PEG_DB].i10      ON i00.p62       = i10.p01
			    LEFT JOIN [PEG_DB].i49      ON i00.p9907     = i49.p01
				LEFT JOIN [PEG_DB].i21      ON i00.p9901     = i21.nr01
	            LEFT JOIN [PEG_DB].i22      ON i00.p9902     = i22.nr01
				LEFT JOIN [PEG_DB].i16		ON i01.p610		 = i16.p00
				LEFT JOIN [PEG_DB].t07		ON i01.p023		 = t07.p01

				LEFT JOIN [PEG_DB].i39 AS `i39_Style`   ON i00.nr01 = i39_Style.i00   AND i39_Style.p07=3   AND i39_Style.p02 = 1
				LEFT JOIN [PEG_DB].i39 AS `i39_Montelo` ON i00.nr01 = i39_Montelo.i00 AND i39_Montelo.p07=3 AND i39_Montelo.p02 = 2
				LEFT JOIN [PEG_DB].i39 AS `i39_Typos`   ON i00.nr01 = i39_Typos.i00   AND i39_Typos.p07=3   AND i39_Typos.p02 = 3
				LEFT JOIN [PEG_DB].i39 AS `i39_Seira`   ON i00.nr01 = i39_Seira.i00   AND i39_Seira.p07=3   AND i39_Seira.p02 = 4
				LEFT JOIN [PEG_DB].i60 AS `Style`		ON i39_Style.p08 = Style.nr01
				LEFT JOIN [PEG_DB].i60 AS `Montelo`		ON i39_Montelo.p08 = Montelo.nr01
				LEFT JOIN [PEG_DB].i60 AS `Typos`		ON i39_Typos.p08 = Typos.nr01
				LEFT JOIN [PEG_DB].i60 AS `Seira`		ON i39_Seira.p08 = Seira.nr01	

		        WHERE (a55.p01 >='[%%HM_APO%%]' AND a55.p01 <='[%%HM_EWS%%]')
					  AND a01.nr01 IN ([%%Kwdikoi_Pelatwn%%])
					  AND i22.nr01 = 2
	            GROUP BY i01.nr01 
				ORDER BY i01.nr01"

            '-- --------------------------------------------------------------------------------------------------------------------------------------------------------
            Query = Query.Replace("[%%HM_APO%%]", Convert.ToDateTime(Combo_Date_Apo.EditValue).ToString("yyyy/MM/dd"))
            ' Both dates are written as yyyy/MM/dd, and the range includes both ends. The customer
            ' Tag is inserted unchanged as the IN list. When that Tag is empty, the literal '' is
            ' used instead, so the statement still parses and keeps only rows whose customer key
            ' is empty.
            Query = Query.Replace("[%%HM_EWS%%]", Convert.ToDateTime(Combo_Date_Ews.EditValue).ToString("yyyy/MM/dd"))
            '-- --------------------------------------------------------------------------------------------------------------------------------------------------------
            Query = Query.Replace("[%%Kwdikoi_Pelatwn%%]", If(Not Popup_Pelates.Tag.ToString = "", Popup_Pelates.Tag.ToString, "''"))
            '-- --------------------------------------------------------------------------------------------------------------------------------------------------------

            If TMP_DataSet.Tables.Contains("Kartela") Then TMP_DataSet.Tables.Remove("Kartela")
            ' The old "Kartela" table is removed first because a DataSet refuses a second table
            ' with the same name.
            TMP_DataSet.Tables.Add(RETURN_TABLE(Query, "Kartela"))
            ' Rebinding to the new table makes the grid show the fresh rows.
            Grid_List.DataSource = TMP_DataSet.Tables("Kartela")
        Catch ex As Exception
            ' The inner exception is appended as full text, because the outer message alone may
            ' not name the failing database call.
            XtraMessageBox.Show(Me, "Αδύνατη ανανέωση λίστας." & vbNewLine & "Σφάλμα: " & ex.Message & " " & If(ex.InnerException IsNot Nothing, ex.InnerException.ToString(), ""), "Μήνυμα Σφάλματος", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

#End Region

#Region "Επαναφορά Διάταξης"

    ''' <summary>
    ''' Resets the grid to its initial state. It turns off the find panel and row filters, deletes
    ''' the stored layout of each view for this form, rebuilds the main view, then reloads the data.
    ''' </summary>
    Private Sub BTN_Restore_Layout_ItemClick(sender As Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles BTN_Restore_Layout.ItemClick
        Try
            ' The wait form is shown only if it is not already up, since showing it twice would
            ' raise an error.
            If SplashScreenManager1.IsSplashFormVisible = False Then SplashScreenManager1.ShowWaitForm()
            SplashScreenManager1.SetWaitFormDescription("Επαναφορά Layout σε εξέλιξη...")
            ' DoEvents lets the wait form and its description paint before the blocking work
            ' starts.
            System.Windows.Forms.Application.DoEvents()
            '............................................................
            Chk_Show_Find.Checked = False
            ' Unchecking these raises their CheckedChanged handlers, which hide the find and
            ' filter bar items and clear any search text and column filters.
            Chk_Show_Row_Filters.Checked = False
            '............................................................
            'Restore Layout
            For Each TMP_GridView As BandedGridView In Grid_List.ViewCollection
                ' Each view in ViewCollection is cast to BandedGridView; a view of another type
                ' would raise InvalidCastException and end in the Catch. Layouts are keyed by the
                ' form's Name and the view's Name.
                Delete_Grid_Layout(Name, TMP_GridView.Name)
            Next
            Fr_Arxikopoihsh_View_Main()
            ' PerformClick goes through BTN_Refresh_ItemClick, so the reload uses the same query
            ' path as a manual refresh.
            BTN_Refresh.PerformClick()
        Catch ex As Exception
            ' The wait form is closed before the message box so the box is not hidden behind it;
            ' Finally then finds it already closed.
            If SplashScreenManager1.IsSplashFormVisible Then SplashScreenManager1.CloseWaitForm()
            XtraMessageBox.Show(Me, "Μη Αναμενόμενο Σφάλμα (BTN_Restore_Layout_ItemClick)." & vbNewLine & "Σφάλμα: " & ex.Message & " " & If(ex.InnerException IsNot Nothing, ex.InnerException.ToString(), ""), "Μήνυμα Σφάλματος", MessageBoxButtons.OK, MessageBoxIcon.Error)
        Finally
            ' Runs on success and on failure, so the wait form never stays open.
            If SplashScreenManager1.IsSplashFormVisible Then SplashScreenManager1.CloseWaitForm()
        End Try
    End Sub

#End Region

#Region "Find Panel"

    ''' <summary>
    ''' Shows or hides the grid's find panel together with the Find_Type selector. Find_Type is only
    ''' visible while the panel is.
    ''' </summary>
    Private Sub Chk_Show_Find_CheckedChanged(sender As Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles Chk_Show_Find.CheckedChanged
        Try
            Select Case Chk_Show_Find.Checked
                Case True
                    GV_List.OptionsFind.AlwaysVisible = True
                    Find_Type.Visibility = DevExpress.XtraBars.BarItemVisibility.Always
                Case False
                    ' The search text is cleared before hiding the panel; otherwise rows would
                    ' stay filtered or highlighted by text the user can no longer see.
                    GV_List.FindFilterText = ""
                    GV_List.OptionsFind.AlwaysVisible = False
                    Find_Type.Visibility = DevExpress.XtraBars.BarItemVisibility.Never
            End Select
        Catch ex As Exception
            XtraMessageBox.Show(Me, "Μη Αναμενόμενο Σφάλμα (Chk_Show_Find_CheckedChanged)." & vbNewLine & "Σφάλμα: " & ex.Message & " " & If(ex.InnerException IsNot Nothing, ex.InnerException.ToString(), ""), "Μήνυμα Σφάλματος", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

    ''' <summary>
    ''' Maps the selector value to the find behaviour: "1" only highlights matches, while "2" hides
    ''' rows that do not match. Any other value leaves the current behaviour as it was.
    ''' </summary>
    Private Sub Find_Type_EditValueChanged(sender As Object, e As EventArgs) Handles Find_Type.EditValueChanged
        Select Case Find_Type.EditValue.ToString
            Case "1"
                GV_List.OptionsFind.Behavior = FindPanelBehavior.Search
            Case "2"
                GV_List.OptionsFind.Behavior = FindPanelBehavior.Filter
        End Select
    End Sub

#End Region

#Region "Φίλτρα"

    ''' <summary>
    ''' Turns row filtering on or off for GV_List and shows or hides the saved-filter lookup and its
    ''' menu.
    ''' </summary>
    Private Sub Chk_Show_Row_Filters_CheckedChanged(sender As Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles Chk_Show_Row_Filters.CheckedChanged
        Try
            Select Case Chk_Show_Row_Filters.Checked
                Case True
                    LUE_Row_Filter.Visibility = DevExpress.XtraBars.BarItemVisibility.Always
                    Pull_Down_Menu_Filters.Visibility = DevExpress.XtraBars.BarItemVisibility.Always
                    GV_List.OptionsCustomization.AllowFilter = True
                    GV_List.OptionsView.ShowAutoFilterRow = True
                    '--------------------------------------------------------------------
                    If LUE_Row_Filter.EditValue IsNot Nothing Then
                        ' Turning filters off clears every column filter but keeps the lookup's
                        ' selection. Re-enabling therefore reapplies the saved filter that is
                        ' still selected.
                        Dim selectedDrv As DataRowView = DirectCast(REP_LUE_Row_Filter.GetDataSourceRowByKeyValue(LUE_Row_Filter.EditValue), DataRowView)
                        GV_List.ActiveFilterString = selectedDrv("Filter").ToString()
                    End If
                Case False
                    LUE_Row_Filter.Visibility = DevExpress.XtraBars.BarItemVisibility.Never
                    Pull_Down_Menu_Filters.Visibility = DevExpress.XtraBars.BarItemVisibility.Never
                    GV_List.OptionsCustomization.AllowFilter = False
                    GV_List.OptionsView.ShowAutoFilterRow = False
                    ' ClearColumnsFilter removes every active column filter, so hidden filters no
                    ' longer restrict the rows.
                    GV_List.ClearColumnsFilter()
            End Select
        Catch ex As Exception
            XtraMessageBox.Show(Me, "Μη Αναμενόμενο Σφάλμα (Chk_Show_Row_Filters_CheckedChanged)." & vbNewLine & "Σφάλμα: " & ex.Message & " " & If(ex.InnerException IsNot Nothing, ex.InnerException.ToString(), ""), "Μήνυμα Σφάλματος", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

    ''' <summary>
    ''' Loads this user's saved filters for this form into the "Filters" table and binds it to the
    ''' lookup. A fixed first row with key '-1', the name [Χωρίς Φίλτρο] and an empty filter string
    ''' lets the user drop back to no filter.
    ''' </summary>
    Private Sub Fr_Load_Row_Filters()
        Try
            Dim Query As String = "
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
            ' The old table is removed first, as with "Kartela", because table names in the
            ' DataSet must be unique.
            If TMP_DataSet.Tables.Contains("Filters") Then TMP_DataSet.Tables.Remove("Filters")
            TMP_DataSet.Tables.Add(RETURN_TABLE(Query, "Filters"))

            ' The key column "Κωδ." is what EditValue holds, and the handlers look rows up by that
            ' key.
            REP_LUE_Row_Filter.DisplayMember = "Όνομα Φίλτρου"
            REP_LUE_Row_Filter.ValueMember = "Κωδ."
            REP_LUE_Row_Filter.DataSource = TMP_DataSet.Tables("Filters")

            ' PopulateColumns creates one column per field. AutoSearchColumnIndex 1 makes typing
            ' search the name column, and the Filter column is hidden but still read from the data
            ' row.
            REP_LUE_Row_Filter.PopulateColumns()
            REP_LUE_Row_Filter.AutoSearchColumnIndex = 1
            REP_LUE_Row_Filter.Columns("Κωδ.").Width = 15
            REP_LUE_Row_Filter.Columns("Filter").Visible = False

            ' When this changes the value, LUE_Row_Filter_EditValueChanged clears the grid's
            ' active filter.
            LUE_Row_Filter.EditValue = Nothing

        Catch ex As Exception
            XtraMessageBox.Show(Me, "Μη Αναμενόμενο Σφάλμα (Fr_Load_Row_Filters)." & vbNewLine & "Σφάλμα: " & ex.Message & " " & If(ex.InnerException IsNot Nothing, ex.InnerException.ToString(), ""), "Μήνυμα Σφάλματος", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

    ''' <summary>
    ''' Applies the filter string stored with the selected key, or clears the filter when nothing is
    ''' selected. Picking the first row applies its empty string, which removes all filtering.
    ''' </summary>
    Private Sub LUE_Row_Filter_EditValueChanged(sender As Object, e As EventArgs) Handles LUE_Row_Filter.EditValueChanged
        Try
            If LUE_Row_Filter.EditValue Is Nothing Then
                GV_List.ActiveFilterString = Nothing
                Exit Sub
            End If
            ' The lookup's data source is a DataTable, so the row for a key comes back as a
            ' DataRowView.
            Dim selectedDrv As DataRowView = DirectCast(REP_LUE_Row_Filter.GetDataSourceRowByKeyValue(LUE_Row_Filter.EditValue), DataRowView)
            GV_List.ActiveFilterString = selectedDrv("Filter").ToString()
        Catch ex As Exception
            XtraMessageBox.Show(Me, "Μη Αναμενόμενο Σφάλμα (LUE_Row_Filter_EditValueChanged)." & vbNewLine & "Σφάλμα: " & ex.Message & " " & If(ex.InnerException IsNot Nothing, ex.InnerException.ToString(), ""), "Μήνυμα Σφάλματος", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

    ''' <summary>
    ''' Saves the grid's current filter string under a name the user types. It then reloads the list
    ''' and selects the new entry.
    ''' </summary>
    Private Sub BTN_Save_Filter_ItemClick(sender As Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles BTN_Save_Filter.ItemClick
        Try
            '..................................................
            If GV_List.ActiveFilterString.ToString = "" Then
                ' An empty filter string is refused, so every saved entry holds a real filter.
                XtraMessageBox.Show(Me, "Δεν έχετε ορίσει κανένα φίλτρο.", "Μήνυμα Σφάλματος", MessageBoxButtons.OK, MessageBoxIcon.Error)
                Exit Sub
            End If
            '..................................................
            Dim TMP_Txt As New TextEdit
            ' A TextEdit is used as the input editor, and button 0 is the default.
            Dim TMP_args As New XtraInputBoxArgs
            TMP_args.Caption = "Νέο Φίλτρο"
            TMP_args.Prompt = "Όνομα Φίλτρου:"
            TMP_args.Editor = TMP_Txt
            TMP_args.DefaultButtonIndex = 0
            '..................................................
            Dim TMP_Name = XtraInputBox.Show(TMP_args)
            '..................................................
            If Not TMP_Name Is Nothing Then
                ' The name is passed through String_Limit with 50 before it is stored. The user
                ' name, the chosen name and the filter text are escaped with EscapeSTR before they
                ' are placed in the insert.
                TMP_Name = String_Limit(TMP_Name.ToString, 50)
                Call DATABASE_UPDATE("INSERT INTO [DEM_DB].m0_settings_layout_filters (User, Form_Name, Type, Name, Value) VALUES (" & vbNewLine &
                                     "'" & EscapeSTR(MainForm.Username) & "', " & vbNewLine &
                                     "'" & Name & "', " & vbNewLine &
                                     "'Filter', " & vbNewLine &
                                     "'" & EscapeSTR(TMP_Name.ToString) & "', " & vbNewLine &
                                     "'" & EscapeSTR(GV_List.ActiveFilterString) & "')")
                ' Reloading can set the lookup to Nothing and so clear the grid's filter, which is
                ' why the new entry is selected right after.
                Fr_Load_Row_Filters()
                '..................................................
                ' Names are not unique: of the filters with this name the highest key, the newest, is taken.
                Dim selectedDrv As DataRowView = Newest_Filter_Row(TMP_DataSet.Tables("Filters"), TMP_Name)
                ' Assigning the new key selects that row, raises EditValueChanged and reapplies
                ' the filter just saved.
                LUE_Row_Filter.EditValue = CULng(selectedDrv("Κωδ."))
                '..................................................
                XtraMessageBox.Show(Me, "Το νέο φίλτρο αποθηκεύτηκε επιτυχώς.", "Μήνυμα Ενημέρωσης", MessageBoxButtons.OK, MessageBoxIcon.Information)
            End If
        Catch ex As Exception
            ' An error at any step, including the insert or the reload, is reported here, and the
            ' selection may be left unset.
            XtraMessageBox.Show(Me, "Μη Αναμενόμενο Σφάλμα (BTN_Save_Filter_ItemClick)." & vbNewLine & "Σφάλμα: " & ex.Message & " " & If(ex.InnerException IsNot Nothing, ex.InnerException.ToString(), ""), "Μήνυμα Σφάλματος", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

#End Region

End Class
