Imports DevExpress.Export
Imports DevExpress.LookAndFeel
Imports DevExpress.Utils
Imports DevExpress.XtraEditors
Imports DevExpress.XtraGrid.Views.Grid
Imports DevExpress.XtraPrinting
Imports System.ComponentModel
Imports DevExpress.XtraBars
Imports DevExpress.XtraGrid.Views.BandedGrid
Imports DevExpress.XtraBars.Ribbon.ViewInfo
Imports DevExpress.XtraBars.Ribbon
Imports DevExpress.XtraBars.Localization.BarLocalizer
Imports DevExpress.XtraBars.Localization
Imports System.IO

Partial Public Class Kinhseis_Eidwn_Agores_Statistiko
    Inherits DevExpress.XtraEditors.XtraForm

	''' <summary>
	''' Drives the toolbar of a banded grid form: it sets find-panel behaviour, manages named row
	''' filters saved per user and per form, and exports the list to files. Saved filters are stored
	''' in m0_settings_layout_filters, keyed by the current username and Me.Name.
	''' Fr_Load_Row_Filters rebuilds the lookup's "Filters" table from that store. The save, update,
	''' rename and delete handlers write to the store first, then call that reload, then set
	''' LUE_Row_Filter.EditValue again, so LUE_Row_Filter_EditValueChanged applies the stored filter
	''' string to GV_List. The export handlers write either the whole Grid_List (XLSX) or just
	''' GV_List (DOCX, PDF) to a path chosen in a dialog, and then offer to open the file.
	''' </summary>
	Private Sub Find_Type_EditValueChanged(sender As Object, e As EventArgs) Handles Find_Type.EditValueChanged
		'FIND TYPE
		Select Case Find_Type.EditValue.ToString
			' "1" puts the three views' find panels in Search mode, which highlights matches and
			' keeps every row visible; any value other than "1" or "2" leaves the current
			' behaviour unchanged.
			Case "1"
				GV_List.OptionsFind.Behavior = DevExpress.XtraEditors.FindPanelBehavior.Search
				View_Analysis_Kinhsh.OptionsFind.Behavior = DevExpress.XtraEditors.FindPanelBehavior.Search
				View_Analysis_Eidos.OptionsFind.Behavior = DevExpress.XtraEditors.FindPanelBehavior.Search
			' "2" switches to Filter mode, where rows that do not match the find text are hidden
			' instead of highlighted.
			Case "2"
				GV_List.OptionsFind.Behavior = DevExpress.XtraEditors.FindPanelBehavior.Filter
				View_Analysis_Kinhsh.OptionsFind.Behavior = DevExpress.XtraEditors.FindPanelBehavior.Filter
				View_Analysis_Eidos.OptionsFind.Behavior = DevExpress.XtraEditors.FindPanelBehavior.Filter
		End Select
		' Only the two analysis views get their find text reset after the mode change; GV_List
		' keeps whatever it is searching for.
		View_Analysis_Kinhsh.ApplyFindFilter("")
		View_Analysis_Eidos.ApplyFindFilter("")
	End Sub
	Private Sub Chk_Show_Row_Filters_CheckedChanged(sender As Object, e As ItemClickEventArgs) Handles Chk_Show_Row_Filters.CheckedChanged
		Try

			' Showing the filter tools also enables column filtering and the auto-filter row on
			' GV_List, so both must be switched together with the bar items.
			Select Case Chk_Show_Row_Filters.Checked
				Case True
					LUE_Row_Filter.Visibility = BarItemVisibility.Always
					Pull_Down_Menu_Filters.Visibility = BarItemVisibility.Always
					GV_List.OptionsCustomization.AllowFilter = True
					GV_List.OptionsView.ShowAutoFilterRow = True
					' Reads as "EditValue is not Nothing": on re-enable, the filter chosen earlier
					' in the lookup is reapplied, because turning the tools off had cleared the
					' grid's column filters.
					If LUE_Row_Filter.EditValue Is Nothing = False Then
						' The lookup key resolves back to the row of the "Filters" table loaded by
						' Fr_Load_Row_Filters, and that row's hidden "Filter" column holds the
						' criteria string.
						Dim selectedRowView As DataRowView = REP_LUE_Row_Filter.GetDataSourceRowByKeyValue(LUE_Row_Filter.EditValue)
						GV_List.ActiveFilterString = selectedRowView("Filter").ToString()
					End If

				' Hiding the tools also removes every column filter, so no filter stays active
				' while its controls are invisible; the lookup selection itself is kept.
				Case False
					LUE_Row_Filter.Visibility = BarItemVisibility.Never
					Pull_Down_Menu_Filters.Visibility = BarItemVisibility.Never
					GV_List.OptionsCustomization.AllowFilter = False
					GV_List.OptionsView.ShowAutoFilterRow = False
					GV_List.ClearColumnsFilter()

			End Select

		Catch ex As Exception
			XtraMessageBox.Show(Me, "Μη Αναμενόμενο Σφάλμα (Chk_Show_Row_Filters_CheckedChanged)." &
								vbNewLine &
								"Σφάλμα: " & ex.Message & " " & If(ex.InnerException IsNot Nothing, ex.InnerException.ToString(), ""),
								"Μήνυμα Σφάλματος",
								MessageBoxButtons.OK,
								MessageBoxIcon.Error)
		End Try
	End Sub
	Private Sub Fr_Load_Row_Filters()
		Try


			Dim query As String
			' The UNION puts a fixed first entry with key '-1' and an empty Filter string in front
			' of the user's rows, so picking it clears the grid filter; the update and rename
			' handlers refuse this key.
			query = "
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
				  AND User = '" & MainForm.Username & "'
				  AND Form_Name = '" & Me.Name & "'"
			' DataTableCollection.Add throws when a table of the same name already exists, so the
			' old "Filters" table is dropped before its replacement is added.
			If TMP_DataSet.Tables.Contains("Filters") = True Then TMP_DataSet.Tables.Remove("Filters")
			TMP_DataSet.Tables.Add(RETURN_TABLE(query, "Filters"))
			REP_LUE_Row_Filter.DisplayMember = "Όνομα Φίλτρου"
			' The "Κωδ." column is the key, so LUE_Row_Filter.EditValue is always compared against
			' these values; the other handlers reselect rows with CULng keys.
			REP_LUE_Row_Filter.ValueMember = "Κωδ."
			REP_LUE_Row_Filter.DataSource = TMP_DataSet.Tables("Filters")
			REP_LUE_Row_Filter.PopulateColumns()
			' Index 1 is the name column created by PopulateColumns, so typing in the lookup
			' searches filter names rather than codes.
			REP_LUE_Row_Filter.AutoSearchColumnIndex = 1
			REP_LUE_Row_Filter.Columns("Κωδ.").Width = 15
			' The criteria string stays in the data source for GetDataSourceRowByKeyValue, but it
			' is not shown in the drop-down.
			REP_LUE_Row_Filter.Columns("Filter").Visible = False

			' The selection is reset after every reload; callers that want an entry selected
			' assign EditValue afterwards.
			LUE_Row_Filter.EditValue = Nothing

		Catch ex As Exception
			XtraMessageBox.Show(Me, "Μη Αναμενόμενο Σφάλμα (Fr_Load_Row_Filters)." &
								vbNewLine &
								"Σφάλμα: " & ex.Message & " " & If(ex.InnerException IsNot Nothing, ex.InnerException.ToString(), ""),
								"Μήνυμα Σφάλματος",
								MessageBoxButtons.OK,
								MessageBoxIcon.Error)
		End Try
	End Sub
	Private Sub LUE_Row_Filter_EditValueChanged(sender As Object, e As EventArgs) Handles LUE_Row_Filter.EditValueChanged
		Try
			' A cleared lookup removes the grid filter; any other key applies that row's stored
			' string, so the '-1' entry applies an empty filter.
			If LUE_Row_Filter.EditValue Is Nothing Then
				GV_List.ActiveFilterString = Nothing
			Else
				Dim selectedRowView As DataRowView = REP_LUE_Row_Filter.GetDataSourceRowByKeyValue(LUE_Row_Filter.EditValue)
				GV_List.ActiveFilterString = selectedRowView("Filter").ToString()
			End If
		Catch ex As Exception
			XtraMessageBox.Show(Me, "Μη Αναμενόμενο Σφάλμα (LUE_Row_Filter_EditValueChanged)." &
								vbNewLine &
								"Σφάλμα: " & ex.Message & " " & If(ex.InnerException IsNot Nothing, ex.InnerException.ToString(), ""),
								"Μήνυμα Σφάλματος",
								MessageBoxButtons.OK,
								MessageBoxIcon.Error)
		End Try
	End Sub
	Private Sub BTN_Save_Filter_ItemClick(sender As Object, e As ItemClickEventArgs) Handles BTN_Save_Filter.ItemClick
		Try

			'CHECK IF THERE IS AN ACTIVE FILTER
			If GV_List.ActiveFilterString.ToString = "" Then
				XtraMessageBox.Show(Me, "Δεν έχετε ορίσει κανένα φίλτρο.", "Μήνυμα Σφάλματος", MessageBoxButtons.OK, MessageBoxIcon.Error)
				Exit Sub
			End If

			'ASK FOR THE NEW FILTER NAME
			Dim Txt_Value As New TextEdit
			Dim args As XtraInputBoxArgs = New XtraInputBoxArgs()
			args.Caption = "Νέο Φίλτρο"
			args.Prompt = "Όνομα Φίλτρου:"
			args.Editor = Txt_Value
			args.DefaultButtonIndex = 0
			Dim result As Object = XtraInputBox.Show(args)
			' XtraInputBox.Show returns Nothing when the dialog is cancelled, so no row is
			' written.
			If result Is Nothing Then Exit Sub

			' The name is passed through String_Limit with 50 before it is stored and used to look
			' up the new row.
			result = String_Limit(result.ToString, 50)
			Dim Dialog_Result = result.ToString

			'SAVE FILTER
			DATABASE_UPDATE("INSERT INTO [DEM_DB].m0_settings_layout_filters (User, Form_Name, Type, Name, Value) VALUES (
'" & MainForm.Username & "', 
'" & Me.Name & "', 
'Filter', 
'" & EscapeSTR(Dialog_Result) & "', 
'" & EscapeSTR(GV_List.ActiveFilterString) & "')")

			'LOAD DEFAULT ROW FILTERS
			Fr_Load_Row_Filters()

			'SET VALUE TO LUE_Row_Filter 
			Dim New_Filter_Row As DataRowView = Newest_Filter_Row(TMP_DataSet.Tables("Filters"), Dialog_Result)
			' If no matching row comes back, the key falls back to 0; otherwise the row's code
			' becomes the lookup value, and assigning it raises EditValueChanged to reapply the
			' filter.
			Dim newKey As ULong = If(New_Filter_Row Is Nothing, 0UL, CULng(New_Filter_Row("Κωδ.")))
			LUE_Row_Filter.EditValue = newKey

			XtraMessageBox.Show(Me, "Το νέο φίλτρο αποθηκεύτηκε επιτυχώς.", "Μήνυμα Ενημέρωσης", MessageBoxButtons.OK, MessageBoxIcon.Information)

		Catch ex As Exception
			XtraMessageBox.Show(Me, "Μη Αναμενόμενο Σφάλμα (BTN_Save_Filter_ItemClick)." &
								vbNewLine &
								"Σφάλμα: " & ex.Message & " " & If(ex.InnerException IsNot Nothing, ex.InnerException.ToString(), ""),
								"Μήνυμα Σφάλματος",
								MessageBoxButtons.OK,
								MessageBoxIcon.Error)
		End Try
	End Sub
	Private Sub BTN_Delete_Filter_ItemClick(sender As Object, e As ItemClickEventArgs) Handles BTN_Delete_Filter.ItemClick
		Try
			If LUE_Row_Filter.EditValue Is Nothing Then
				XtraMessageBox.Show(Me, "Δεν έχετε επιλέξει φίλτρο προς διαγραφή", "Μήνυμα Σφάλματος", MessageBoxButtons.OK, MessageBoxIcon.Error)
				Exit Sub
			End If

			' The displayed name is read from the lookup's data row so the confirmation message
			' can name the filter being removed.
			Dim selectedRowView As DataRowView = REP_LUE_Row_Filter.GetDataSourceRowByKeyValue(LUE_Row_Filter.EditValue)
			Dim filterName As String = selectedRowView("Όνομα Φίλτρου").ToString()

			If XtraMessageBox.Show(Me, "Θέλετε να διαγράψετε το φίλτρο [" & filterName & "] ?", "Μήνυμα Επιβεβαίωσης", MessageBoxButtons.YesNo, MessageBoxIcon.Question) = Windows.Forms.DialogResult.Yes Then
				' Rows are deleted by their code; the grid filter is then cleared and the list
				' reloaded, which also resets the lookup selection.
				DATABASE_DELETE("DELETE FROM [DEM_DB].m0_settings_layout_filters WHERE nr01 = '" & LUE_Row_Filter.EditValue.ToString & "'")
				GV_List.ClearColumnsFilter()
				Fr_Load_Row_Filters()
			End If
		Catch ex As Exception
			XtraMessageBox.Show(Me, "Μη Αναμενόμενο Σφάλμα (BTN_Delete_Filter_ItemClick)." &
								vbNewLine &
								"Σφάλμα: " & ex.Message & " " & If(ex.InnerException IsNot Nothing, ex.InnerException.ToString(), ""),
								"Μήνυμα Σφάλματος",
								MessageBoxButtons.OK,
								MessageBoxIcon.Error)
		End Try
	End Sub
	Private Sub BTN_Update_Filter_ItemClick(sender As Object, e As ItemClickEventArgs) Handles BTN_Update_Filter.ItemClick
		Try
			' Both a cleared lookup and the '-1' "no filter" entry are rejected, because neither
			' matches a stored row to overwrite.
			If LUE_Row_Filter.EditValue Is Nothing OrElse LUE_Row_Filter.EditValue.ToString = "-1" Then
				XtraMessageBox.Show(Me, "Δεν έχετε επιλέξει φίλτρο.", "Μήνυμα Σφάλματος", MessageBoxButtons.OK, MessageBoxIcon.Error)
				Exit Sub
			End If

			Dim ID As String = LUE_Row_Filter.EditValue.ToString

			' Only the Value column changes: the selected filter's name is kept, and its criteria
			' are replaced with the grid's current filter string.
			DATABASE_UPDATE("UPDATE [DEM_DB].m0_settings_layout_filters SET 
Value = '" & EscapeSTR(GV_List.ActiveFilterString) & "' WHERE nr01 = '" & ID & "'")

			Fr_Load_Row_Filters()

			' The reload cleared the selection, so the same code is selected again as a ULong, and
			' EditValueChanged applies the updated criteria.
			LUE_Row_Filter.EditValue = CULng(ID)

			XtraMessageBox.Show(Me, "Ολοκληρώθηκε η ενημέρωση του επιλεγμένου φίλτρου.", "Μήνυμα Ενημέρωσης", MessageBoxButtons.OK, MessageBoxIcon.Information)

		Catch ex As Exception
			XtraMessageBox.Show(Me, "Μη Αναμενόμενο Σφάλμα (BTN_Update_Filter_ItemClick)." &
								vbNewLine &
								"Σφάλμα: " & ex.Message & " " & If(ex.InnerException IsNot Nothing, ex.InnerException.ToString(), ""),
								"Μήνυμα Σφάλματος",
								MessageBoxButtons.OK,
								MessageBoxIcon.Error)
		End Try
	End Sub
	Private Sub BTN_Rename_Filter_ItemClick(sender As Object, e As ItemClickEventArgs) Handles BTN_Rename_Filter.ItemClick
		Try
			If LUE_Row_Filter.EditValue Is Nothing OrElse LUE_Row_Filter.EditValue.ToString = "-1" Then
				XtraMessageBox.Show(Me, "Δεν έχετε επιλέξει φίλτρο.", "Μήνυμα Σφάλματος", MessageBoxButtons.OK, MessageBoxIcon.Error)
				Exit Sub
			End If

			' The code is captured before the input box opens, because the reload below resets
			' LUE_Row_Filter.EditValue.
			Dim ID As String = LUE_Row_Filter.EditValue.ToString

			Dim Txt_Value As New TextEdit
			Dim args As XtraInputBoxArgs = New XtraInputBoxArgs()
			args.Caption = "Μετονομασία Φίλτρου"
			args.Prompt = "Νέο Όνομα Φίλτρου:"
			args.Editor = Txt_Value
			args.DefaultButtonIndex = 0
			Dim result As Object = XtraInputBox.Show(args)
			If result Is Nothing Then Exit Sub

			result = String_Limit(result.ToString, 50)
			Dim Dialog_Result = result.ToString

			' Only the Name column is rewritten; the stored criteria stay the same.
			DATABASE_UPDATE("UPDATE [DEM_DB].m0_settings_layout_filters SET Name = '" & EscapeSTR(Dialog_Result) & "' WHERE nr01 = '" & ID & "'")

			'LOAD DEFAULT ROW FILTERS
			Fr_Load_Row_Filters()

			' Reselecting by the saved code keeps the renamed filter active after the list reload.
			LUE_Row_Filter.EditValue = CULng(ID)

			XtraMessageBox.Show(Me, "Ολοκληρώθηκε η μετονομασία του επιλεγμένου φίλτρου.", "Μήνυμα Ενημέρωσης", MessageBoxButtons.OK, MessageBoxIcon.Information)

		Catch ex As Exception
			XtraMessageBox.Show("Μη Αναμενόμενο Σφάλμα (BTN_Rename_Filter_ItemClick)." & vbNewLine & "Σφάλμα: " & ex.Message & " " & If(ex.InnerException IsNot Nothing, ex.InnerException.ToString(), ""), "Μήνυμα Σφάλματος", MessageBoxButtons.OK, MessageBoxIcon.Error)
		End Try
	End Sub
	Private Sub BTN_Export_XLS_ItemClick(sender As Object, e As ItemClickEventArgs) Handles BTN_Export_XLSX.ItemClick
		Try
			' A grid with no data source has nothing to export, so the user is told and no dialog
			' opens.
			If GV_List.DataSource Is Nothing Then
				XtraMessageBox.Show(Me, "Η λίστα είναι άδεια.", "Μήνυμα Ενημέρωσης", MessageBoxButtons.OK, MessageBoxIcon.Information)
				Exit Sub
			End If

			Dim Msg As New MessageControl
			' With more than one view in Grid_List, the MessageControl dialog lets the user pick
			' an export mode first; Cancel aborts, and with a single view Msg keeps whatever
			' initial RDG_Value it holds.
			If Grid_List.Views.Count > 1 Then
				'DIALOGRESULT WILL RETURN IF RDG_Value = 1 TO DECISION ON VALUES: ALL DATA OR ONLY FILTERED
				Dim UserLook As New UserLookAndFeel(Me)
				' The skin is set on a look-and-feel object owned by this dialog, so the form's
				' own skin is not changed.
				UserLook.SetSkinStyle(SkinStyle.Bezier)
				Dim DR_Result = XtraDialog.Show(UserLook, Msg, "Εντοπίστηκαν Θυγατρικές Λίστες", MessageBoxButtons.OKCancel)
				If DR_Result <> Windows.Forms.DialogResult.OK Then
					Exit Sub
				End If
			End If

			Dim SaveFileDialog As XtraSaveFileDialog = New XtraSaveFileDialog With {.Filter = "Excel Documents (.xlsx)|*.xlsx", .Title = "Αποθήκευση Αρχείου"}
			With SaveFileDialog
				.InitialDirectory = Environment.GetFolderPath(Environment.SpecialFolder.Desktop)
			End With

			If SaveFileDialog.ShowDialog() = Windows.Forms.DialogResult.OK Then

				Dim options As New XlsxExportOptions With {.SheetName = "Δεδομένα Λίστας"}

				' An RDG_Value of "1" selects a data-aware export and anything else selects
				' WYSIWYG; ExportSettings is static, so the choice also applies to later exports
				' until it is set again.
				If Msg.RDG_Value = "1" Then
					ExportSettings.DefaultExportType = ExportType.DataAware
				Else
					ExportSettings.DefaultExportType = ExportType.WYSIWYG
				End If
				' The whole grid control is exported here, not just GV_List, so the views checked
				' above go into the same workbook.
				Grid_List.ExportToXlsx(SaveFileDialog.FileName, options)

				'OPEN FILE ONLY WHEN EXPORT WAS SUCCESFULL
				If Check_File_Exists(SaveFileDialog.FileName) Then
					Dim X = XtraMessageBox.Show("Επιτυχής εξαγωγή δεδομένων.
Θέλετε να ανοίξετε το αρχείο ?", "Μήνυμα Επιβεβαίωσης", MessageBoxButtons.YesNo, MessageBoxIcon.Question)
					' The path is wrapped in quotes so that a path with spaces reaches
					' Process.Start as one argument, which opens it with the program linked to the
					' extension.
					If X = Windows.Forms.DialogResult.Yes Then System.Diagnostics.Process.Start("""" & SaveFileDialog.FileName & """")
				End If
			End If

		Catch ex As Exception
			Dim Error_Message As String = "Σφάλμα κατά την εξαγωγή δεδομένων." & vbNewLine & vbNewLine &
"Σφάλμα: " & ex.Message
			XtraMessageBox.Show(Error_Message, "Μήνυμα Σφάλματος", MessageBoxButtons.OK, MessageBoxIcon.Warning)
		End Try
	End Sub
	''' <summary>
	''' Unlike the XLSX export, only GV_List is written, and the DOCX output is a single file that
	''' keeps the grid's row heights.
	''' </summary>
	Private Sub BTN_Export_DOCX_ItemClick(sender As Object, e As ItemClickEventArgs) Handles BTN_Export_DOCX.ItemClick
		Try
			If GV_List.DataSource Is Nothing Then
				XtraMessageBox.Show(Me, "Η λίστα είναι άδεια.", "Μήνυμα Ενημέρωσης", MessageBoxButtons.OK, MessageBoxIcon.Information)
				Exit Sub
			End If

			Dim SaveFileDialog As XtraSaveFileDialog = New XtraSaveFileDialog With {.Filter = "Word Documents (.docx)|*.docx", .Title = "Αποθήκευση Αρχείου"}
			With SaveFileDialog
				.InitialDirectory = Environment.GetFolderPath(Environment.SpecialFolder.Desktop)
			End With
			If SaveFileDialog.ShowDialog() = Windows.Forms.DialogResult.OK Then
				Dim options As New DocxExportOptions() With {
				.ExportMode = DocxExportMode.SingleFile,
				.KeepRowHeight = True
				}
				GV_List.ExportToDocx(SaveFileDialog.FileName, options)

				'OPEN FILE ONLY WHEN EXPORT WAS SUCCESFULL
				If Check_File_Exists(SaveFileDialog.FileName) Then
					Dim X = XtraMessageBox.Show(Me, "Επιτυχής εξαγωγή δεδομένων.
Θέλετε να ανοίξετε το αρχείο ?", "Μήνυμα Επιβεβαίωσης", MessageBoxButtons.YesNo, MessageBoxIcon.Question)
					If X = Windows.Forms.DialogResult.Yes Then System.Diagnostics.Process.Start("""" & SaveFileDialog.FileName & """")
				End If
			End If

		Catch ex As Exception
			XtraMessageBox.Show(Me, "Σφάλμα κατά την εξαγωγή δεδομένων." & vbNewLine & vbNewLine & "Σφάλμα: " & ex.Message,
								"Μήνυμα Σφάλματος", MessageBoxButtons.OK, MessageBoxIcon.Warning)
		End Try
	End Sub
	Private Sub BTN_Export_PDF_ItemClick(sender As Object, e As ItemClickEventArgs) Handles BTN_Export_PDF.ItemClick
		Try
			If GV_List.DataSource Is Nothing Then
				XtraMessageBox.Show(Me, "Η λίστα είναι άδεια.", "Μήνυμα Ενημέρωσης", MessageBoxButtons.OK, MessageBoxIcon.Information)
				Exit Sub
			End If

			Dim SaveFileDialog As XtraSaveFileDialog = New XtraSaveFileDialog With {.Filter = "PDF Documents (.pdf)|*.pdf", .Title = "Αποθήκευση Αρχείου"}
			With SaveFileDialog
				.InitialDirectory = Environment.GetFolderPath(Environment.SpecialFolder.Desktop)
			End With
			If SaveFileDialog.ShowDialog() = Windows.Forms.DialogResult.OK Then
				' The PDF uses ExportToPdf's default options on GV_List alone, and it follows the
				' same existence check and open prompt as the other exports.
				GV_List.ExportToPdf(SaveFileDialog.FileName)

				'OPEN FILE ONLY WHEN EXPORT WAS SUCCESFULL
				If Check_File_Exists(SaveFileDialog.FileName) Then
					Dim X = XtraMessageBox.Show(Me, "Επιτυχής εξαγωγή δεδομένων.
Θέλετε να ανοίξετε το αρχείο ?", "Μήνυμα Επιβεβαίωσης", MessageBoxButtons.YesNo, MessageBoxIcon.Question)
					If X = Windows.Forms.DialogResult.Yes Then System.Diagnostics.Process.Start("""" & SaveFileDialog.FileName & """")
				End If
			End If
		Catch ex As Exception
			XtraMessageBox.Show(Me, "Σφάλμα κατά την εξαγωγή δεδομένων." & vbNewLine & vbNewLine & "Σφάλμα: " & ex.Message,
								"Μήνυμα Σφάλματος", MessageBoxButtons.OK, MessageBoxIcon.Warning)
		End Try
	End Sub
	Private Sub RibbonControl1_ShowCustomizationMenu(sender As Object, e As RibbonCustomizationMenuEventArgs) Handles RibbonControl1.ShowCustomizationMenu
		Try
			' For the hit-test value cast from 10, any customization-menu link whose caption
			' equals the localized bar string with identifier 24 is hidden, and all other links
			' stay visible.
			If e.HitInfo.HitTest = CType(10, RibbonHitTest) Then
				For Each link As BarItemLink In e.CustomizationMenu.ItemLinks
					link.Visible = link.Caption <> BarLocalizer.Active.GetLocalizedString(CType(24, BarString))
				Next
			End If
		Catch ex As Exception
		End Try
	End Sub
	Private Sub GV_List_CustomDrawBandHeader(sender As Object, e As DevExpress.XtraGrid.Views.BandedGrid.BandHeaderCustomDrawEventArgs) Handles GV_List.CustomDrawBandHeader, View_Analysis_Kinhsh.CustomDrawBandHeader, View_Analysis_Eidos.CustomDrawBandHeader, View_Days.CustomDrawBandHeader, View_Mhnes.CustomDrawBandHeader
	End Sub
End Class
