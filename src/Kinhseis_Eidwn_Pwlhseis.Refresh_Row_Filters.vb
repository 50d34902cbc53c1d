Imports DevExpress.XtraBars
Imports DevExpress.XtraEditors

Partial Public Class Kinhseis_Eidwn_Pwlhseis
    Inherits DevExpress.XtraEditors.XtraForm

    ''' <summary>
    ''' Runs when the user clicks, and also from the Shown and Restore Layout handlers through
    ''' PerformClick. The wait form is opened only if none is showing, so a caller that already
    ''' opened one keeps it and just gets the new caption.
    ''' </summary>
    Private Sub BTN_Refresh_ItemClick(sender As Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles BTN_Refresh.ItemClick
        Try
            'Εμφάνιση Splash Screen
            If SplashScreenManager1.IsSplashFormVisible = False Then SplashScreenManager1.ShowWaitForm()
            SplashScreenManager1.SetWaitFormDescription("Ανανέωση λίστας σε εξέλιξη...")

            ' The query method shows its own error message and returns, so errors inside it are
            ' reported there rather than in the Catch below.
            Call Fr_Run_Refresh_Query()
            ' Exit Sub still runs the Finally block, so the wait form is closed after a successful
            ' refresh as well as after an error message.
            Exit Sub
        Catch ex As Exception
            XtraMessageBox.Show(Me,
                                "Μη Αναμενόμενο Σφάλμα (BTN_Refresh_ItemClick)." & vbCrLf & "Σφάλμα: " & ex.Message & " " & ex.InnerException?.ToString,
                                "Μήνυμα Σφάλματος",
                                MessageBoxButtons.OK,
                                MessageBoxIcon.Error)
            Exit Sub
        Finally
            'Απόκρυψη Splash Screen
            If SplashScreenManager1.IsSplashFormVisible = True Then SplashScreenManager1.CloseWaitForm()
        End Try
    End Sub
    ''' <summary>
    ''' Builds one SQL text from the filter controls, runs it and rebinds the grid to the result.
    ''' Combo_Date_Apo, Combo_Date_Ews, Popup_Pelates.Tag and CHK_YpoOmades_Eidwn must already hold
    ''' values, because each is read to fill a placeholder.
    ''' </summary>
    Private Sub Fr_Run_Refresh_Query()
        Try
            'ΕΠΙΣΤΡΕΦΕΙ ΤΑ ΑΝΑΜΕΝΟΜΕΝΑ ΑΠΟΤΕΛΕΣΜΑΤΑ
            Dim SQL_Query As String = "SET SESSION group_concat_max_len = 1000000;
				SELECT
					IFNULL(a01.nr01, '')															 AS `Κωδ. Πελάτη`,
					IFNULL(a01.p19, '')																AS `Επωνυμία Πελάτη`,
					IFNULL(a01.p20, '')																AS `Α.Φ.Μ. Πελάτη`,
					IFNULL(a01.p8, '')																AS `Τηλέφωνο 1 Πελάτη`,
					IFNULL(a01.p9, '')																AS `Τηλέφωνο 2 Πελάτη`,
					IFNULL(a01.p01, '')																AS `Email Πελάτη`,
					CAST(i01.p013 AS DATETIME)														AS `Ημ. Κίνησης`,
					a55.nr01																AS 'ΜΚ Παραστατικού Κίνησης',
					CONCAT(IFNULL(a10.p02, ''), ' (', IFNULL(a55.p05, ''), ')')						AS 'Τύπος Παραστατικού Κίνησης',
					TRIM(CONCAT(IFNULL(a55.p701, ''), ' ', IFNULL(a55.p06, '')))					AS 'Αριθμός Παραστατικού Κίνησης',
					IFNULL(t07.p02, '')																AS `Κατάστημα Κίνησης`,
					IFNULL(i16.p01, '')																AS `Αποθήκη Κίνησης`,
					GROUP_CONCAT(DISTINCT IFNULL(i01.p01, '') SEPARATOR ' [] ')						AS `Κωδικός Είδους Κίνησης`,
					GROUP_CONCAT(DISTINCT IFNULL(i01.p02, '') SEPARATOR ' [] ')						AS `Περιγραφή Είδους Κίνησης`,
					GROUP_CONCAT(DISTINCT IFNULL(i01.p0601, '') SEPARATOR '\r\n')					AS `Αιτιολογία Είδους Κίνησης`,

					ROUND(SUM(IFNULL(i01.p03, 0) * IFNULL(i01.p012, 0) * IFNULL(i15.p04, 0)), 3)																			AS `Ποσότητα Κίνησης (Τεμαχιακή)`,
					ROUND(SUM(IFNULL(i01.p03, 0) * IFNULL(i01.p012, 0) * IFNULL(i15.p06, 0)), 3)																			AS `Ποσότητα Κίνησης (Αξιακή)`,
					ROUND(SUM(IFNULL(i01.p012, 0) * IFNULL(i15.p06, 0) * IFNULL(i01.p022, 0)), 3)																			AS `Αξία Κίνησης (Με Φόρους)`,
					ROUND(SUM(IFNULL(i01.p012, 0) * IFNULL(i15.p06, 0) * IFNULL(i01.fp011, 0)), 3)																			AS `Φ.Π.Α Κίνησης`,
					ROUND(SUM((IFNULL(i01.p012, 0) * IFNULL(i15.p06, 0) * IFNULL(i01.p022, 0)) + (IFNULL(i01.p012, 0) * IFNULL(i15.p06, 0) * IFNULL(i01.fp011 , 0))), 3)	AS `Τελική Αξία Κίνησης`,

					GROUP_CONCAT(DISTINCT IFNULL(i00.pno, '') SEPARATOR ' [] ')											AS `Κωδικός`,
	                GROUP_CONCAT(DISTINCT IFNULL(i00.name, '') SEPARATOR ' [] ')										AS `Περιγραφή`,
		            GROUP_CONCAT(DISTINCT IFNULL(i00.p9000, '') SEPARATOR ' [] ')										AS `Δεύτερη Περιγραφή`,
			        GROUP_CONCAT(DISTINCT IFNULL(i49.p02, '') SEPARATOR ' [] ')											AS `Κατασκευαστής`,
				    GROUP_CONCAT(DISTINCT IFNULL(i21.p00, '') SEPARATOR ' [] ')											AS `Ομάδα`, 
					GROUP_CONCAT(DISTINCT IFNULL(i22.p00, '') SEPARATOR ' [] ')											AS `Υποομάδα`, 
	                GROUP_CONCAT(DISTINCT IFNULL(i00.p01, '') SEPARATOR ' [] ')											AS `Barcode`,
		            GROUP_CONCAT(DISTINCT IFNULL(i00.p9001, '') SEPARATOR ' [] ')										AS `Κωδικός Εργοστασίου`,
			        GROUP_CONCAT(DISTINCT IFNULL(i10.p02, '') SEPARATOR ' [] ')											AS `Τύπος`,
				    ROUND(IFNULL(i13.p03, 0), 2)																AS `Φ.Π.Α (%)`,
					IF( SUM(i00.timh1) / COUNT(i00.timh1) = GROUP_CONCAT(DISTINCT i00.timh1), ROUND(i00.timh1, 3), 0)	AS `Τιμή Κόστους`,
					ROUND(SUM(IFNULL(i00.p610, 0)),  3)															AS `Τιμή Αγοράς`,
		            IF( SUM(i00.timh4) / COUNT(i00.timh4) = GROUP_CONCAT(DISTINCT i00.timh4), ROUND(i00.timh4, 3), 0)	AS `Τιμή Υπερχονδρικής`,
			        IF( SUM(i00.timh3) / COUNT(i00.timh3) = GROUP_CONCAT(DISTINCT i00.timh3), ROUND(i00.timh3, 3), 0)	AS `Τιμή Χονδρικής`,
				    IF( SUM(i00.timh2) / COUNT(i00.timh2) = GROUP_CONCAT(DISTINCT i00.timh2), ROUND(i00.timh2, 3), 0)	AS `Τιμή Λιανικής`,
                    IF(IFNULL(i00.ps01, 'F') IN ('F','0'), 'F', 'T')													AS `Παρακολουθεί Serial Number`,
	                IF(IFNULL(i00.p904, 'F') IN ('F','0'), 'F', 'T')													AS `Παρακολουθεί Παρτίδες`,
		            IF(IFNULL(i00.p203, 'F') IN ('F','0'), 'T', 'F')													AS `Ενεργό Για Πωλήσεις`,
					ROUND(SUM(IFNULL(i01.p03, 0) * IFNULL(i01.p012, 0) * IFNULL(i15.p06, 0)  * IFNULL(i00.p610, 0)), 3) AS `Αξιακή Ποσότητα * Τιμή Αγοράς`,

					CAST(CONCAT(i00.remfdate, ' ', i00.remftime) AS DATETIME)										  AS `Ημ. Καταχώρησης`,
				    i00.remfuser																				  AS `Χρήστης Καταχώρησης`,
	                CAST(CONCAT(i00.remdate, ' ', i00.remtime) AS DATETIME)											  AS `Ημ. Τελευταίας Τροποποίησης`,
		            i00.remuser																					  AS `Χρήστης Τελευταίας Τροποποίησης`

	            FROM [PEG_DB].a55													/* Παραστατικά Πελατών */
				LEFT JOIN [PEG_DB].a10      ON a55.p05   = a10.p01					/* Ορισμός Παραστατικών Πελατών */
		        LEFT JOIN [PEG_DB].a01      ON a55.p03   = a01.nr01					/* Πελάτες */
				LEFT JOIN [PEG_DB].i01      ON a55.nr01  = i01.p06 AND i01.p07 = 2	/* Κινήσεις Ειδών Αποθήκης */
				LEFT JOIN [PEG_DB].i15      ON i01.p05   = i15.p01 					/* Κωδικοί Κίνησης Αποθήκης */
				LEFT JOIN [PEG_DB].i00      ON i01.p01   = i00.pno					/* Αποθήκη Ειδών */
	            LEFT JOIN [PEG_DB].i13      ON i00.fpa   = i13.p01					/* Κατηγορίες ΦΠΑ */
		        LEFT JOIN [PEG_DB].i10      ON i00.p62   = i10.p01					/* Τύποι Ειδών Αποθήκης */
			    LEFT JOIN [PEG_DB].i49      ON i00.p9907 = i49.p01					/* Κατασκευαστές Ειδών Αποθήκης */
				LEFT JOIN [PEG_DB].i21      ON i00.p9901 = i21.nr01					/* Ομάδες Ειδών Αποθήκης */
	            LEFT JOIN [PEG_DB].i22      ON i00.p9902 = i22.nr01					/* Υποομάδες Ειδών Αποθήκης */
				LEFT JOIN [PEG_DB].i16		ON i01.p610	 = i16.p00					/* Αποθηκευτικοί Χώροι */
				LEFT JOIN [PEG_DB].t07		ON i01.p023	 = t07.p01					/* Καταστήματα Επιχείρισης */
	
		        WHERE (a55.p01 >='[%%HM_APO%%]' AND a55.p01 <='[%%HM_EWS%%]')
				  AND a01.nr01 IN ([%%Kwdikoi_Pelatwn%%])
				  AND i22.nr01 IN ([%%Ypoomades_Eidwn%%])
	            GROUP BY i01.nr01 
				ORDER BY i01.nr01"

            ' The format keeps only the date, so an end value of 5 March at 14:30 is cut to 5
            ' March before it is placed in the range test on a55.p01.
            SQL_Query = SQL_Query.Replace("[%%HM_APO%%]", Convert.ToDateTime(Combo_Date_Apo.EditValue).ToString("yyyy/MM/dd"))
            SQL_Query = SQL_Query.Replace("[%%HM_EWS%%]", Convert.ToDateTime(Combo_Date_Ews.EditValue).ToString("yyyy/MM/dd"))
            ' Both lists go into IN (...) as given. An empty selection becomes '' so the SQL stays
            ' valid, and then only rows whose code is an empty string can match.
            SQL_Query = SQL_Query.Replace("[%%Kwdikoi_Pelatwn%%]", If(Popup_Pelates.Tag.ToString <> "", Popup_Pelates.Tag.ToString, "''"))
            SQL_Query = SQL_Query.Replace("[%%Ypoomades_Eidwn%%]", If(CHK_YpoOmades_Eidwn.EditValue.ToString <> "", CHK_YpoOmades_Eidwn.EditValue.ToString, "''"))

            ' The earlier result table is dropped and a new one is added. Rebinding the grid below
            ' is what makes it show the new table instead of the removed one.
            If TMP_DataSet.Tables.Contains("View_Main") Then
                TMP_DataSet.Tables.Remove("View_Main")
            End If
            TMP_DataSet.Tables.Add(RETURN_TABLE(SQL_Query, "View_Main"))
            Grid_List.DataSource = TMP_DataSet.Tables("View_Main")
        Catch ex As Exception
            ' The error is shown and not rethrown, so BTN_Refresh_ItemClick carries on to its
            ' Finally and closes the wait form.
            XtraMessageBox.Show(Me,
                                "Μη Αναμενόμενο Σφάλμα (Fr_Load_SQL_Query)." & vbCrLf & "Σφάλμα: " & ex.Message & " " & ex.InnerException?.ToString,
                                "Μήνυμα Σφάλματος",
                                MessageBoxButtons.OK,
                                MessageBoxIcon.Error)
            Exit Sub
        End Try
    End Sub
    ''' <summary>
    ''' Turns off the find panel and row filters, deletes the stored layout of every view in the
    ''' grid, rebuilds the main view and reloads the data, in that order.
    ''' </summary>
    Private Sub BTN_Restore_Layout_ItemClick(sender As Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles BTN_Restore_Layout.ItemClick
        Try
            'Εμφάνιση Splash Screen
            If SplashScreenManager1.IsSplashFormVisible = False Then SplashScreenManager1.ShowWaitForm()
            SplashScreenManager1.SetWaitFormDescription("Επαναφορά Layout σε εξέλιξη...")
            Application.DoEvents()

            ' When these were checked, unchecking them fires their CheckedChanged handlers. Those
            ' handlers clear the find text and the column filters, so no earlier filter survives
            ' the reset.
            Chk_Show_Find.Checked = False
            Chk_Show_Row_Filters.Checked = False

            'Διαγραφή Όλων Όλων Των Layout Όλων των Grid View Που Το Ονομα Της Φόρμας ΚΑΙ Το Ονομα Του Grid View Ειναι Οπως Αυτά Που Δημιουργηθηκαν
            For Each GRw As DevExpress.XtraGrid.Views.BandedGrid.BandedGridView In Grid_List.ViewCollection
                ' For Each casts every view to BandedGridView, so each view in
                ' Grid_List.ViewCollection must be of that type. Each call is given the form name
                ' together with the view name.
                Call Delete_Grid_Layout(Me.Name, GRw.Name)
            Next

            'Επαναφορά Αρχικής Κατάστασης View Main
            Call Fr_Arxikopoihsh_View_Main()

            'Εκτέλεση Ερωτήματος Ανανέωσης Επαναφέροντας Το Αρχείο Layout
            BTN_Refresh.PerformClick()
            Exit Sub
        Catch ex As Exception
            ' The wait form is closed before the message box so it does not cover the message. The
            ' check in Finally then finds it already closed and does nothing.
            If SplashScreenManager1.IsSplashFormVisible = True Then SplashScreenManager1.CloseWaitForm()
            XtraMessageBox.Show(Me,
                                "Μη Αναμενόμενο Σφάλμα (BTN_Restore_Layout_ItemClick)." & vbCrLf & "Σφάλμα: " & ex.Message & " " & ex.InnerException?.ToString,
                                "Μήνυμα Σφάλματος",
                                MessageBoxButtons.OK,
                                MessageBoxIcon.Error)
            Exit Sub
        Finally
            ' The refresh click above finds the wait form already open, so it only changes the
            ' caption, and its own Finally closes it. This check therefore usually finds nothing
            ' left to close.
            If SplashScreenManager1.IsSplashFormVisible = True Then SplashScreenManager1.CloseWaitForm()
        End Try
    End Sub
#Region "Before Main Query"
    ''' <summary>
    ''' Showing the find panel also shows the Find_Type choice. Hiding it clears the find text
    ''' first, so no search text stays applied to the rows while the panel is hidden.
    ''' </summary>
    Private Sub Chk_Show_Find_CheckedChanged(sender As Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles Chk_Show_Find.CheckedChanged
        Try
            Select Case Chk_Show_Find.Checked
                Case True
                    GV_List.OptionsFind.AlwaysVisible = True
                    Find_Type.Visibility = BarItemVisibility.Always
                Case False
                    GV_List.FindFilterText = ""
                    GV_List.OptionsFind.AlwaysVisible = False
                    Find_Type.Visibility = BarItemVisibility.Never
            End Select
        Catch ex As Exception
            XtraMessageBox.Show(Me,
                                "Μη Αναμενόμενο Σφάλμα (Chk_Show_Find_CheckedChanged)." & vbCrLf & "Σφάλμα: " & ex.Message & " " & ex.InnerException?.ToString,
                                "Μήνυμα Σφάλματος",
                                MessageBoxButtons.OK,
                                MessageBoxIcon.Error)
        End Try
    End Sub
    ''' <summary>
    ''' "1" makes the find panel highlight matches and "2" hides rows that do not match. Any other
    ''' value leaves the current behaviour unchanged.
    ''' </summary>
    Private Sub Find_Type_EditValueChanged(sender As Object, e As EventArgs) Handles Find_Type.EditValueChanged
        Select Case Find_Type.EditValue.ToString
            Case "1"
                GV_List.OptionsFind.Behavior = FindPanelBehavior.Search
            Case "2"
                GV_List.OptionsFind.Behavior = FindPanelBehavior.Filter
        End Select
    End Sub
    ''' <summary>
    ''' Turning filters on reapplies the saved filter chosen in LUE_Row_Filter, so hiding and then
    ''' showing them brings that filter back. Turning them off clears the column filters but leaves
    ''' the lookup's choice in place.
    ''' </summary>
    Private Sub Chk_Show_Row_Filters_CheckedChanged(sender As Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles Chk_Show_Row_Filters.CheckedChanged
        Try
            Select Case Chk_Show_Row_Filters.Checked
                Case True
                    LUE_Row_Filter.Visibility = BarItemVisibility.Always
                    Pull_Down_Menu_Filters.Visibility = BarItemVisibility.Always

                    GV_List.OptionsCustomization.AllowFilter = True
                    GV_List.OptionsView.ShowAutoFilterRow = True
                    ' Nothing means no saved filter is chosen, and the view's filter string is
                    ' left as it is.
                    If LUE_Row_Filter.EditValue IsNot Nothing Then
                        Dim LUE_DRV As DataRowView = CType(REP_LUE_Row_Filter.GetDataSourceRowByKeyValue(LUE_Row_Filter.EditValue), DataRowView)
                        GV_List.ActiveFilterString = LUE_DRV("Filter").ToString
                    End If
                Case False
                    LUE_Row_Filter.Visibility = BarItemVisibility.Never
                    Pull_Down_Menu_Filters.Visibility = BarItemVisibility.Never

                    GV_List.OptionsCustomization.AllowFilter = False
                    GV_List.OptionsView.ShowAutoFilterRow = False
                    GV_List.ClearColumnsFilter()
            End Select
        Catch ex As Exception
            XtraMessageBox.Show(Me,
                                "Μη Αναμενόμενο Σφάλμα (Chk_Show_Row_Filters_CheckedChanged)." & vbCrLf & "Σφάλμα: " & ex.Message & " " & ex.InnerException?.ToString,
                                "Μήνυμα Σφάλματος",
                                MessageBoxButtons.OK,
                                MessageBoxIcon.Error)
        End Try
    End Sub
    ''' <summary>
    ''' Fills the saved-filter lookup with the current user's filters for this form. A first row
    ''' "[Χωρίς Φίλτρο]" with key -1 and an empty filter string is added, so choosing it clears the
    ''' view filter.
    ''' </summary>
    Private Sub Fr_Load_Row_Filters()
        Try
            ' Backslashes are doubled before quotes are doubled. A name such as ab\ therefore
            ' becomes 'ab\\', whose last backslash does not escape the closing quote. A username
            ' of Nothing becomes an empty string.
            Dim SQL_Query As String = "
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
				  AND User = '" & If(MainForm.Username, "").Replace("\", "\\").Replace("'", "''") & "'
				  AND Form_Name = '" & Me.Name & "'"
            If TMP_DataSet.Tables.Contains("Filters") = True Then
                TMP_DataSet.Tables.Remove("Filters")
            End If
            TMP_DataSet.Tables.Add(RETURN_TABLE(SQL_Query, "Filters"))

            REP_LUE_Row_Filter.DisplayMember = "Όνομα Φίλτρου"
            REP_LUE_Row_Filter.ValueMember = "Κωδ."
            REP_LUE_Row_Filter.DataSource = TMP_DataSet.Tables("Filters")
            ' PopulateColumns creates one column per table column in query order. Index 1 is
            ' therefore the filter name, which typing searches, while the Filter text is hidden
            ' from the list.
            REP_LUE_Row_Filter.PopulateColumns()
            REP_LUE_Row_Filter.AutoSearchColumnIndex = 1
            REP_LUE_Row_Filter.Columns("Κωδ.").Width = 15
            REP_LUE_Row_Filter.Columns("Filter").Visible = False

            ' Clearing the choice on each reload raises EditValueChanged when a filter was chosen,
            ' which removes the view filter. The lookup then holds no key from the replaced table.
            LUE_Row_Filter.EditValue = Nothing
        Catch ex As Exception
            XtraMessageBox.Show(Me,
                                "Μη Αναμενόμενο Σφάλμα (Fr_Load_Row_Filters)." & vbCrLf & "Σφάλμα: " & ex.Message & " " & ex.InnerException?.ToString,
                                "Μήνυμα Σφάλματος",
                                MessageBoxButtons.OK,
                                MessageBoxIcon.Error)
        End Try
    End Sub
    Private Sub LUE_Row_Filter_EditValueChanged(sender As Object, e As EventArgs) Handles LUE_Row_Filter.EditValueChanged
        Try
            If LUE_Row_Filter.EditValue Is Nothing Then
                GV_List.ActiveFilterString = Nothing
            Else
                ' GetDataSourceRowByKeyValue finds the Filters row whose Κωδ. equals the chosen
                ' key. Its Filter text becomes the view's criteria, and for the "[Χωρίς Φίλτρο]"
                ' row that text is empty.
                Dim LUE_DRV As DataRowView = CType(REP_LUE_Row_Filter.GetDataSourceRowByKeyValue(LUE_Row_Filter.EditValue), DataRowView)
                GV_List.ActiveFilterString = LUE_DRV("Filter").ToString
            End If
        Catch ex As Exception
            XtraMessageBox.Show(Me, "Μη Αναμενόμενο Σφάλμα (LUE_Row_Filter_EditValueChanged)." & vbCrLf & "Σφάλμα: " & ex.Message & " " & ex.InnerException?.ToString, "Μήνυμα Σφάλματος", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub
#End Region

End Class
