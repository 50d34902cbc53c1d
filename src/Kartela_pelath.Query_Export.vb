' Builds the statement query for the customer and date range chosen on the form, binds the result
' to the grid, and handles the layout reset, find panel and XLSX/DOCX export actions for that
' grid. Fr_Run_Refresh_Query fills placeholders in one SQL text, replaces the View_Main table in
' TMP_DataSet and rebinds Grid_List, then reloads the customer data and footer. Restoring the
' layout deletes the saved view layouts, sets up the main view again and then triggers
' BTN_Refresh. Both export handlers follow the same steps: stop when the view has no data source,
' ask for a file starting on the desktop, export, and offer to open the file only if it exists.
Imports DevExpress.Utils
Imports DevExpress.XtraBars
Imports DevExpress.XtraEditors
Imports DevExpress.XtraGrid.Views.Base
Imports DevExpress.XtraPrinting

Partial Public Class Kartela_pelath
	Inherits DevExpress.XtraEditors.XtraForm

#Region " Ορισμός Ερωτήματος Αναζήτησης"

	''' <summary>
	''' Rebuilds the grid contents from the database; any failure in building, running or binding is
	''' caught and shown as a single error message, leaving the previous binding in place if the
	''' failure happens before the rebind.
	''' </summary>
	Private Sub Fr_Run_Refresh_Query()

		Try

			' Three SELECTs are joined by UNION ALL and sorted together by date and time. The
			' first gives one carried-balance row from t01 rows dated before the start date, the
			' second gives a55 rows in the range grouped per a55.nr01, and the third gives t01
			' rows in the range grouped per t01.NR01, typed by whether t01_kin2 or t01_kin6
			' matches. The first part's date test sits in the LEFT JOIN, so a customer with no
			' earlier rows still gets one row, and its NULL sums become 0 through IFNULL. The
			' session setting raises the GROUP_CONCAT limit so long CRLF-joined descriptions are
			' not cut short.
			Dim SQL_Query As String = "SET SESSION group_concat_max_len = 1000000;
			SELECT
				''																			   AS 'T01_Nr01_Παραστατικού',
				''																			   AS 'T01_Nr01_Απόδειξης',
				CAST('0' AS DATE)															   AS 'Ημερομηνία',
				''																			   AS 'Ώρα',
				'Υπόλοιπο (Από Μεταφορά)'													   AS 'Τύπος',
				'Υπόλοιπο (Από Μεταφορά)'													   AS 'Παραστατικό',
				''																		   	   AS 'Περιγραφή Κίνησης',
				''																			   AS 'Ποσό Κίνησης',
				0																			   AS 'Χρέωση',
				0																			   AS 'Πίστωση',
				ROUND(IFNULL((SUM(t01.p03) - SUM(t01.p04)), 0), 2)							   AS 'Προοδευτικό Υπόλοιπο', 
				0																			   AS 'Καθαρά',
				0																			   AS 'Φ.Π.Α'
			FROM [PEG_DB].a01
			LEFT JOIN [PEG_DB].t01 ON a01.p21 = t01.p01 AND t01.p02 <'[%%HM_APO%%]'
            WHERE a01.nr01=[%%KWD_PEL%%]
										
			UNION ALL

			SELECT
				''																							AS 'T01_Nr01_Παραστατικού',
				''																							AS 'T01_Nr01_Απόδειξης',
				CAST(a55.p01 AS DATE)																		AS 'Ημερομηνία',
				a55.p02																						AS 'Ώρα',
				'Δελτία Αποστολής / Επιστροφής'																AS 'Τύπος',
				CONCAT(a10.p00,	'-', TRIM(a55.p701), a55.p06, ' - ', IF(a55.p010 <> a10.p02, CONCAT(a10.p02, ' - ', a55.p010), a55.p010))		AS 'Παραστατικό',
				GROUP_CONCAT(TRIM(i01.p01),	' ', TRIM(i01.p02),	IF(LENGTH(i01.p0601)>0, CONCAT(' - ', TRIM(i01.p0601)), '')	SEPARATOR '\r\n')	AS 'Περιγραφή Κίνησης',
				''																							AS 'Ποσό Κίνησης',
				0																							AS 'Χρέωση',
				0																							AS 'Πίστωση',
				0																							AS 'Προοδευτικό Υπόλοιπο', 
				0																							AS 'Καθαρά',
				0																							AS 'ΦΠΑ'
				
			FROM [PEG_DB].a55	
			LEFT JOIN [PEG_DB].i01 ON a55.nr01 = i01.p06 AND '2' = i01.p07
			LEFT JOIN [PEG_DB].a10 ON a55.p05  = a10.p01
			LEFT JOIN [PEG_DB].i15 ON a10.p05  = i15.p01
			LEFT JOIN [PEG_DB].t02 ON a10.p04  = t02.p01

			WHERE a55.p01 >= '[%%HM_APO%%]'
			  AND a55.p01 <= '[%%HM_EWS%%]'
			  AND a55.p03 =  '[%%KWD_PEL%%]'
			  AND i15.p04 <> 0
			  AND (t02.p03 IS NULL OR t02.p03 = 0)
			GROUP BY a55.nr01

			UNION ALL 

			SELECT
				t01_kin2.nr01					 AS 'T01_Nr01_Παραστατικού',
				t01_kin6.nr01					 AS 'T01_Nr01_Απόδειξης',
			    CAST(t01.p02 AS DATE)			 AS 'Ημερομηνία',
				t01.p02t						 AS 'Ώρα',
	            IF((t01_kin2.nr01 IS NOT NULL OR t01_kin2.nr01 <> '') AND (t01_kin6.nr01 IS NULL OR t01_kin6.nr01 = ''),
					'Τιμολόγια Πώλησης',
					IF((t01_kin2.nr01 IS NULL OR t01_kin2.nr01 = '') AND (t01_kin6.nr01 IS NOT NULL OR t01_kin6.nr01 <> ''),
						'Αποδείξεις Είσπραξης',
						'Λοιπές Κινήσεις'
					)
				) AS 'Τύπος',
                

	            IF(t01_kin2.nr01 IS NOT NULL OR t01_kin2.nr01 <> '',
				 	CONCAT(	 	a10.p00,	'-',	TRIM(a55.p701),		a55.p06,	' - ',				 	
				 	IF(a55.p010 <> a10.p02, CONCAT(a10.p02, ' - ', a55.p010), a55.p010)				
					),
					IF(t01_kin6.nr01 IS NOT NULL OR t01_kin6.nr01 <> '',
						CONCAT(
							t10.p00,
							t08.p701,
							t08.p06,
							' - ',
							t10.p02,
							IF(t08.p010<>t10.p02, CONCAT(' - ', t08.p010), '')
						),
						t02_kinhshs.p02
					)
				) AS 'Παραστατικό',


				IF(t01_kin2.nr01 IS NOT NULL OR t01_kin2.nr01 <> '',
					GROUP_CONCAT(
						TRIM(i01.p01),
						' ',
						TRIM(i01.p02),
						IF(LENGTH(i01.p0601)>0, CONCAT(' - ', TRIM(i01.p0601)), '')
					SEPARATOR '\r\n'),
					IF(t01_kin6.nr01 IS NOT NULL OR t01_kin6.nr01 <> '',
						GROUP_CONCAT(
							t11.p01,
							' - ',
							t11.p02,
							IF(t11.p02<>t09.p02, CONCAT(' - ', t09.p02), ''),
							IF(t03.nr01>0, CONCAT(' - Αρ: ', t03.p0101, ' - Λήξη: ', DATE_FORMAT(t03.p04, '%d/%m/%Y'), ' - Τράπ: ', t42.p02), '')
						SEPARATOR '\r\n'),
						GROUP_CONCAT(t01.p05 SEPARATOR '\r\n')
					)
				) AS 'Περιγραφή Κίνησης',


				IF(t01_kin2.nr01 IS NOT NULL OR t01_kin2.nr01 <> '',
					GROUP_CONCAT(
						ROUND(i01_kin2.p03, 3),
						'x ',
						ROUND(i01_kin2.p04_2, 3),
						IF((ABS(i01_kin2.axex) - ROUND(i01_kin2.p03 * i01_kin2.p04_2, 2)) / ROUND((i01_kin2.p03 * i01_kin2.p04_2), 2) * 100 < 0,
							CONCAT(
								' ',
								ROUND((ABS(i01_kin2.axex) - i01_kin2.p03 * i01_kin2.p04_2) / (i01_kin2.p03 * i01_kin2.p04_2) * 100, 2),
								'% Έκπ.'
							),
							''
						),
						' = ',
						ROUND(ABS(i01_kin2.axex), 2)
					SEPARATOR '\r\n'),
					IF(t01_kin6.nr01 IS NOT NULL OR t01_kin6.nr01 <> '',
						GROUP_CONCAT(ROUND(t09.p03, 2) SEPARATOR '\r\n'),
						IF(t01.p03 <> 0,
							GROUP_CONCAT(ROUND(ABS(t01.p03), 2) SEPARATOR '\r\n'),
							GROUP_CONCAT(ROUND(ABS(t01.p04), 2) SEPARATOR '\r\n')
						   )
					)
				) AS 'Ποσό Κίνησης',


				IF(t01_kin2.nr01 IS NOT NULL OR t01_kin2.nr01 <> '', IFNULL(a55.p0109 * t02_parastatikou.p03, 0), ROUND(IFNULL(t01.p03, 0), 2))				AS 'Χρέωση',
	

				IF(t01_kin2.nr01 IS NOT NULL OR t01_kin2.nr01 <> '',
					ROUND(IFNULL((SELECT p04 FROM t01 AS t01_New WHERE t01_New.p03 = 0 AND t01_New.p04 <> 0 AND t01_New.p06 <> ''  AND t01_New.p302 <> 0 AND t01_New.p302 = t01.p302 AND t01_New.p303 = 4), 0), 2),
					ROUND(IFNULL(t01.p04, 0), 2)
				)	AS 'Πίστωση',


				0																																														    AS 'Προοδευτικό Υπόλοιπο', 


	            IF(t01_kin2.nr01 IS NOT NULL OR t01_kin2.nr01 <> '',
					ROUND(IFNULL(t01_kin2.p201, 0) * IFNULL(t02_parastatikou.p03, 0), 2),
					IF(t01_kin6.nr01 IS NULL OR t01_kin6.nr01 = '',
						ROUND(t01.p03, 2),
						ROUND(0, 2)
					)
				) AS 'Καθαρά',
	

	            IF(t01_kin2.nr01 IS NOT NULL OR t01_kin2.nr01 <> '',
					ROUND((ABS(t01_kin2.p03) - t01_kin2.p201) * IFNULL(t02_parastatikou.p03, 0), 2),
					ROUND(0, 2)
				) AS 'ΦΠΑ'

			FROM a01
			LEFT JOIN t01								 ON a01.p21	   = t01.p01
			LEFT JOIN t02 AS t02_kinhshs				 ON t01.p07	   = t02_kinhshs.p01
			LEFT JOIN t01_kin2							 ON t01.nr01   = t01_kin2.nr01
			LEFT JOIN a55								 ON t01_kin2.p302 = a55.nr01
			LEFT JOIN a14								 ON a55.p015	   = a14.nr01
			LEFT JOIN t02 AS t02_eisprakshs_parastatikou ON a14.p02		   = t02_eisprakshs_parastatikou.p01
            LEFT JOIN i01_kin2							 ON a55.nr01      = i01_kin2.p06
            LEFT JOIN i01								 ON i01_kin2.nr01 = i01.nr01 
            LEFT JOIN a10								 ON a55.p05       = a10.p01
            LEFT JOIN t02 AS t02_parastatikou			 ON a10.p04       = t02_parastatikou.p01
            LEFT JOIN i15								 ON a10.p05       = i15.p01 
            LEFT JOIN t01_kin6							 ON t01.nr01	   = t01_kin6.nr01
			LEFT JOIN t08								 ON t01_kin6.p302 = t08.nr01
			LEFT JOIN t09								 ON t08.nr01	   = t09.p00
			LEFT JOIN t10								 ON t08.p05		   = t10.p01
			LEFT JOIN t11								 ON t09.p01		   = t11.p01
			LEFT JOIN t03								 ON t09.p04		   = t03.nr01
			LEFT JOIN t42								 ON t03.p0103  	   = t42.p01
				
			WHERE t01.p303 <> '4' 	 
			  AND t01.p02 >='[%%HM_APO%%]'
			  AND t01.p02 <='[%%HM_EWS%%]'
			  AND a01.nr01=[%%KWD_PEL%%]

            GROUP BY t01.NR01
            ORDER BY Ημερομηνία, Ώρα"

			' TryParse leaves 0 when the selected value is not a whole number, so the query then
			' runs for customer 0 instead of failing.
			Dim KWD_PEL As Long = 0
			Long.TryParse(Combo_Epwnymia.EditValue.ToString, KWD_PEL)

			' The key is written from a Long, so only digits and a sign reach the SQL text,
			' including the first part where the placeholder is not in quotes.
			SQL_Query = SQL_Query.Replace("[%%KWD_PEL%%]", KWD_PEL.ToString)
			' Convert.ToDateTime turns a Nothing edit value into DateTime.MinValue, and only the
			' date part is written, as yyyy/MM/dd, in place of the quoted placeholders.
			SQL_Query = SQL_Query.Replace("[%%HM_APO%%]", Convert.ToDateTime(Combo_Date_Apo.EditValue).ToString("yyyy/MM/dd"))
			SQL_Query = SQL_Query.Replace("[%%HM_EWS%%]", Convert.ToDateTime(Combo_Date_Ews.EditValue).ToString("yyyy/MM/dd"))

			' DataTableCollection.Add throws on a duplicate table name, so the previous View_Main
			' has to be removed before a refresh can add the new one.
			If TMP_DataSet.Tables.Contains("View_Main") Then TMP_DataSet.Tables.Remove("View_Main")

			' The grid is bound only after the new table is in the DataSet, so it never points at
			' the removed table.
			TMP_DataSet.Tables.Add(RETURN_TABLE(SQL_Query, "View_Main"))
			Grid_List.DataSource = TMP_DataSet.Tables("View_Main")

			' The carried balance (Stoixeia_Pelath) is read again, so it follows the start date.
			Combo_Epwnymia_EditValueChanged(Combo_Epwnymia, EventArgs.Empty)

			' Runs last, after the new table is bound and the customer data is reloaded.
			Fr_Updates_Footer_Texts()

		Catch ex As Exception
			' The message includes the inner exception text when there is one, so database errors
			' wrapped by RETURN_TABLE are still visible.
			XtraMessageBox.Show(Me, "Μη Αναμενόμενο Σφάλμα (Fr_Load_SQL_Query)." & vbCrLf & "Σφάλμα: " & ex.Message & " " & If(ex.InnerException IsNot Nothing, ex.InnerException.ToString(), ""), "Μήνυμα Σφάλματος", MessageBoxButtons.OK, MessageBoxIcon.Error)
		End Try

	End Sub

#End Region

#Region " Επαναφορά Αρχικού Layout Απο Menu "

	''' <summary>
	''' Resets the grid to its starting layout by deleting every stored layout for this form,
	''' rebuilding the main view and reloading the data.
	''' </summary>
	Private Sub BTN_Restore_Layout_ItemClick(sender As Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles BTN_Restore_Layout.ItemClick

		Try

			' The wait form is opened only when it is not already visible, and DoEvents lets it
			' paint before the work below blocks the UI thread.
			If SplashScreenManager1.IsSplashFormVisible = False Then SplashScreenManager1.ShowWaitForm()
			SplashScreenManager1.SetWaitFormDescription("Επαναφορά Layout σε εξέλιξη...")
			Application.DoEvents()

			' Unchecking these raises their CheckedChanged handlers, so the find text is cleared
			' and the find panel hidden before the layouts are removed.
			Chk_Show_Find.Checked = False
			Chk_Show_Row_Filters.Checked = False

			' Each view is cast to BandedGridView by the loop, so any other view type in the
			' collection raises an exception, which the Catch below reports.
			For Each View As DevExpress.XtraGrid.Views.BandedGrid.BandedGridView In Grid_List.ViewCollection

				' Stored layouts are keyed by form name and view name, so every view of this form
				' loses its saved layout.
				Delete_Grid_Layout(Me.Name, View.Name)

			Next

			' The main view is set up again before the refresh, so the reloaded data is shown in
			' the default layout.
			Fr_Arxikopoihsh_View_Main()
			BTN_Refresh.PerformClick()

		Catch ex As Exception
			' The wait form is closed before the message box so the message is not hidden behind
			' it; the visibility test in Finally then skips a second close.
			If SplashScreenManager1.IsSplashFormVisible = True Then SplashScreenManager1.CloseWaitForm()
			XtraMessageBox.Show(Me, "Μη Αναμενόμενο Σφάλμα (BTN_Restore_Layout_ItemClick)." & vbCrLf & "Σφάλμα: " & ex.Message & " " & If(ex.InnerException IsNot Nothing, ex.InnerException.ToString(), ""), "Μήνυμα Σφάλματος", MessageBoxButtons.OK, MessageBoxIcon.Error)
		Finally
			If SplashScreenManager1.IsSplashFormVisible = True Then SplashScreenManager1.CloseWaitForm()
		End Try
	End Sub

#End Region

#Region " Εμφάνιση Φίλτρων Ερευνας"

	''' <summary>
	''' Shows or hides the grid's find panel together with the Find_Type selector.
	''' </summary>
	Private Sub Chk_Show_Find_CheckedChanged(sender As Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles Chk_Show_Find.CheckedChanged
		Try

			Select Case Chk_Show_Find.Checked
				Case True
					GV_List.OptionsFind.AlwaysVisible = True
					Find_Type.Visibility = DevExpress.XtraBars.BarItemVisibility.Always
				Case False
					' The find text is cleared before the panel is hidden, so no search or filter
					' stays active with no visible way to change it.
					GV_List.FindFilterText = ""
					GV_List.OptionsFind.AlwaysVisible = False
					Find_Type.Visibility = DevExpress.XtraBars.BarItemVisibility.Never
			End Select

		Catch ex As Exception
			XtraMessageBox.Show(Me, "Μη Αναμενόμενο Σφάλμα (Chk_Show_Find_CheckedChanged)." & vbCrLf & "Σφάλμα: " & ex.Message & " " & If(ex.InnerException IsNot Nothing, ex.InnerException.ToString(), ""), "Μήνυμα Σφάλματος", MessageBoxButtons.OK, MessageBoxIcon.Error)
		End Try
	End Sub

	''' <summary>
	''' Value "1" makes the find panel only highlight matches and "2" makes it filter the rows; any
	''' other value leaves the current behaviour as it is.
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

#Region " Export Grid Data To XLSX File "

	''' <summary>
	''' Exports the whole grid control to an .xlsx file with a single sheet.
	''' </summary>
	Private Sub BTN_Export_XLS_ItemClick(sender As Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles BTN_Export_XLSX.ItemClick

		Try

			If GV_List.DataSource Is Nothing Then
				XtraMessageBox.Show(Me, "Η λίστα είναι άδεια.", "Μήνυμα Ενημέρωσης", MessageBoxButtons.OK, MessageBoxIcon.Information)
				Exit Sub
			End If

			' The choice made in this control decides the export type below; when the dialog is
			' not shown, its starting RDG_Value decides it.
			Dim RDB As New MessageControl

			' The choice is offered only when the grid holds more than one view, and cancelling it
			' ends the export before any file is chosen.
			If Grid_List.Views.Count > 1 Then

				Dim UserLookAndFeel = New DevExpress.LookAndFeel.UserLookAndFeel(Me)
				UserLookAndFeel.SetSkinStyle(DevExpress.LookAndFeel.SkinStyle.Bezier)

				If XtraDialog.Show(UserLookAndFeel, RDB, "Εντοπίστηκαν Θυγατρικές Λίστες", MessageBoxButtons.OKCancel) <> DialogResult.OK Then Exit Sub

			End If

			Dim SD_FileSave As New XtraSaveFileDialog :
			SD_FileSave.Filter = "Excel Documents (.xlsx)|*.xlsx"
			SD_FileSave.Title = "Αποθήκευση Αρχείου"
			SD_FileSave.InitialDirectory = Environment.GetFolderPath(Environment.SpecialFolder.Desktop)

			With SD_FileSave

				If .ShowDialog() = DialogResult.OK Then

					Dim xlsxExportOptions As New XlsxExportOptions With {.SheetName = "Δεδομένα Λίστας"}

					' DefaultExportType is a global DevExpress setting, so the mode chosen here
					' also applies to later exports in the application that do not set it
					' themselves.
					If RDB.RDG_Value = "1" Then
						DevExpress.Export.ExportSettings.DefaultExportType = DevExpress.Export.ExportType.DataAware
					Else
						DevExpress.Export.ExportSettings.DefaultExportType = DevExpress.Export.ExportType.WYSIWYG
					End If

					Grid_List.ExportToXlsx(.FileName, xlsxExportOptions)

					' The open prompt is offered only if the file is found on disk after the
					' export.
					If Check_File_Exists(.FileName) Then
						If XtraMessageBox.Show("Επιτυχής εξαγωγή δεδομένων.
Θέλετε να ανοίξετε το αρχείο ?", "Μήνυμα Επιβεβαίωσης", MessageBoxButtons.YesNo, MessageBoxIcon.Question) = DialogResult.Yes Then
							' The file name is wrapped in quotes so a path with spaces reaches the
							' shell as one argument, and the file opens in the program registered
							' for .xlsx.
							Process.Start("""" & .FileName & """")
						End If
					End If

				End If

			End With

		Catch ex As Exception
			XtraMessageBox.Show("Σφάλμα κατά την εξαγωγή δεδομένων." & vbCrLf & vbCrLf & "Σφάλμα: " & ex.Message, "Μήνυμα Σφάλματος", MessageBoxButtons.OK, MessageBoxIcon.Warning)
		End Try

	End Sub

	''' <summary>
	''' Exports only the GV_List view, not the whole grid control, to a single .docx file, with no
	''' export-type choice.
	''' </summary>
	Private Sub BTN_Export_DOCX_ItemClick(sender As Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles BTN_Export_DOCX.ItemClick
		Try

			If GV_List.DataSource Is Nothing Then
				XtraMessageBox.Show(Me, "Η λίστα είναι άδεια.", "Μήνυμα Ενημέρωσης", MessageBoxButtons.OK, MessageBoxIcon.Information)
				Exit Sub
			End If

			Dim SD_SaveFile As New XtraSaveFileDialog :
			SD_SaveFile.Filter = "Word Documents (.docx)|*.docx"
			SD_SaveFile.Title = "Αποθήκευση Αρχείου"
			SD_SaveFile.InitialDirectory = Environment.GetFolderPath(Environment.SpecialFolder.Desktop)

			With SD_SaveFile
				If .ShowDialog() = DialogResult.OK Then

					' SingleFile writes the whole view into one continuous document, and
					' KeepRowHeight keeps the grid's row heights instead of fitting them to the
					' content.
					Dim docxExportOptions As New DocxExportOptions With {
						.ExportMode = DocxExportMode.SingleFile,
						.KeepRowHeight = True
					}

					GV_List.ExportToDocx(.FileName, docxExportOptions)

					' As with the XLSX export, opening is offered only when the file exists after
					' the export.
					If Check_File_Exists(.FileName) Then
						If XtraMessageBox.Show(Me, "Επιτυχής εξαγωγή δεδομένων.
Θέλετε να ανοίξετε το αρχείο ?", "Μήνυμα Επιβεβαίωσης", MessageBoxButtons.YesNo, MessageBoxIcon.Question) = DialogResult.Yes Then
							Process.Start("""" & .FileName & """")
						End If
					End If

				End If
			End With

		Catch ex As Exception
			XtraMessageBox.Show(Me, "Σφάλμα κατά την εξαγωγή δεδομένων." & vbCrLf & vbCrLf & "Σφάλμα: " & ex.Message, "Μήνυμα Σφάλματος", MessageBoxButtons.OK, MessageBoxIcon.Warning)
		End Try
	End Sub

#End Region

End Class
