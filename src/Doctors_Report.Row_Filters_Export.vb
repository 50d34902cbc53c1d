' Handles the ribbon commands that act on the form's main grid view GV_List: restoring its saved
' layout, showing or hiding the find panel and the auto-filter row, keeping named row filters per
' user and form in m0_settings_layout_filters, and exporting the grid to XLSX, PDF or DOCX. Saved
' filters are read into the "Filters" table of TMP_DataSet, which backs the REP_LUE_Row_Filter
' lookup, and choosing an entry copies its stored filter string into GV_List.ActiveFilterString.
' The save, update, rename and delete handlers each write to the database first and then call
' Fr_Load_Row_Filters, which rebuilds the lookup and clears its selection. For that reason save,
' update and rename set LUE_Row_Filter.EditValue again after the reload. Most handlers catch their
' own exceptions and report them in a message box.
Imports DevExpress.Utils.Menu
Imports DevExpress.DXperience.Demos
Imports DevExpress.XtraPrinting
Imports DevExpress.XtraPrinting.BrickExporters
Imports DevExpress.Export
Imports DevExpress.XtraEditors
Imports DevExpress.XtraEditors.Repository
Imports DevExpress.Spreadsheet
Imports DevExpress.XtraRichEdit
Imports DevExpress.XtraRichEdit.API.Native
Imports DevExpress.XtraReports.UI
Imports DevExpress.XtraCharts
Imports DevExpress.XtraCharts.Designer
Imports DevExpress.XtraPivotGrid
Imports DevExpress.Office
Imports DevExpress.XtraSpreadsheet

Partial Public Class Doctors_Report
	Inherits DevExpress.XtraEditors.XtraForm

#Region "Code Σελίδας"

#Region "@01. Global Variables"

#End Region

#Region "@04. Ορισμοί Ribbon"

	''' <summary>
	''' Deletes the stored layout of each view in Grid_List for this form, switches off the find and
	''' row-filter toggles, rebuilds the view through Fr_Arxikopoihsh_View_Main and then reloads the
	''' data by clicking BTN_Refresh.
	''' </summary>
	Private Sub BTN_Layout_Restore_ItemClick(sender As Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles BTN_Layout_Restore.ItemClick
		Try
			' The wait form is shown only if none is already visible, so this handler can run
			' while another operation has one open.
			If SplashScreenManager1.IsSplashFormVisible = False Then SplashScreenManager1.ShowWaitForm()
			' DoEvents lets the form paint the new description before the synchronous work below
			' blocks the UI thread.
			SplashScreenManager1.SetWaitFormDescription("Επαναφορά Layout σε εξέλιξη...") : Application.DoEvents()
			' Layouts are stored per form name and view name, so each view's saved layout is
			' deleted separately.
			For Each GV As DevExpress.XtraGrid.Views.BandedGrid.BandedGridView In Grid_List.ViewCollection
				Call Delete_Grid_Layout(Me.Name, GV.Name)
			Next
			' If these toggles were on, turning them off fires their CheckedChanged handlers,
			' which clear the find text and the column filters before the view is rebuilt.
			Chk_Show_Find.Checked = False
			Chk_Show_Row_Filters.Checked = False
			Call Fr_Arxikopoihsh_View_Main()
			' The refresh runs while the wait form is still open, and the Finally block closes it
			' afterwards.
			BTN_Refresh.PerformClick()
		Catch ex As Exception
			' The wait form is closed before the error box so it cannot cover the dialog. The
			' visibility check in Finally then stops a second close.
			If SplashScreenManager1.IsSplashFormVisible = True Then SplashScreenManager1.CloseWaitForm()
			DevExpress.XtraEditors.XtraMessageBox.Show(Me, "Μη Αναμενόμενο Σφάλμα (BTN_Restore_Layout_ItemClick)." & vbNewLine & _
																   "Σφάλμα: " & ex.Message & " " & If(ex.InnerException IsNot Nothing, ex.InnerException.ToString(), ""), "Μήνυμα Σφάλματος", System.Windows.Forms.MessageBoxButtons.OK, System.Windows.Forms.MessageBoxIcon.Error)
		Finally
			If SplashScreenManager1.IsSplashFormVisible = True Then SplashScreenManager1.CloseWaitForm()
		End Try
	End Sub

#Region "Show Row Filters"

	''' <summary>
	''' The Find_Type selector is visible only while the find panel is shown. Turning the panel off
	''' also empties FindFilterText, so text typed earlier no longer affects the rows.
	''' </summary>
	Private Sub Chk_Show_Find_CheckedChanged(sender As Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles Chk_Show_Find.CheckedChanged
		Try
			Select Case Chk_Show_Find.Checked
				Case True
					GV_List.OptionsFind.AlwaysVisible = True
					Find_Type.Visibility = DevExpress.XtraBars.BarItemVisibility.Always
				Case False
					GV_List.FindFilterText = ""
					GV_List.OptionsFind.AlwaysVisible = False
					Find_Type.Visibility = DevExpress.XtraBars.BarItemVisibility.Never
			End Select
		Catch ex As Exception
			DevExpress.XtraEditors.XtraMessageBox.Show(Me, "Μη Αναμενόμενο Σφάλμα (Chk_Show_Find_CheckedChanged)." & vbNewLine & _
																   "Σφάλμα: " & ex.Message & " " & If(ex.InnerException IsNot Nothing, ex.InnerException.ToString(), ""), "Μήνυμα Σφάλματος", System.Windows.Forms.MessageBoxButtons.OK, System.Windows.Forms.MessageBoxIcon.Error)
		End Try
	End Sub

	Private Sub Find_Type_EditValueChanged(sender As Object, e As EventArgs) Handles Find_Type.EditValueChanged
		' Maps the selector's value to a find behavior: "1" gives Search and "2" gives Filter. Any
		' other value leaves the current behavior unchanged.
		Dim O_Type As String = Find_Type.EditValue.ToString()
		Select Case O_Type
			Case ("1") : GV_List.OptionsFind.Behavior = DevExpress.XtraEditors.FindPanelBehavior.Search
			Case ("2") : GV_List.OptionsFind.Behavior = DevExpress.XtraEditors.FindPanelBehavior.Filter
		End Select
	End Sub

	''' <summary>
	''' Shows or hides the saved-filter lookup, its menu and the auto-filter row together. Hiding
	''' clears the column filters but keeps the lookup selection, so showing them again reapplies
	''' that filter.
	''' </summary>
	Private Sub Chk_Show_Row_Filters_CheckedChanged(sender As Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles Chk_Show_Row_Filters.CheckedChanged
		Try
			Select Case Chk_Show_Row_Filters.Checked
				Case True
					LUE_Row_Filter.Visibility = DevExpress.XtraBars.BarItemVisibility.Always
					Pull_Down_Menu_Filters.Visibility = DevExpress.XtraBars.BarItemVisibility.Always
					GV_List.OptionsCustomization.AllowFilter = True : GV_List.OptionsView.ShowAutoFilterRow = True
					' A non-Nothing EditValue means a saved filter is still selected. Its stored
					' string is applied again because hiding the row filters cleared it from the
					' grid.
					If LUE_Row_Filter.EditValue Is Nothing = False Then
						Dim Row As System.Data.DataRowView = REP_LUE_Row_Filter.GetDataSourceRowByKeyValue(LUE_Row_Filter.EditValue)
						GV_List.ActiveFilterString = Row.Item("Filter").ToString()
					End If
				Case False
					LUE_Row_Filter.Visibility = DevExpress.XtraBars.BarItemVisibility.Never
					Pull_Down_Menu_Filters.Visibility = DevExpress.XtraBars.BarItemVisibility.Never
					GV_List.OptionsCustomization.AllowFilter = False : GV_List.OptionsView.ShowAutoFilterRow = False
					GV_List.ClearColumnsFilter()
			End Select
		Catch ex As Exception
			DevExpress.XtraEditors.XtraMessageBox.Show(Me, "Μη Αναμενόμενο Σφάλμα (Chk_Show_Row_Filters_CheckedChanged)." & vbNewLine & _
																   "Σφάλμα: " & ex.Message & " " & If(ex.InnerException IsNot Nothing, ex.InnerException.ToString(), ""), "Μήνυμα Σφάλματος", System.Windows.Forms.MessageBoxButtons.OK, System.Windows.Forms.MessageBoxIcon.Error)
		End Try
	End Sub

#End Region

#Region "Row Filters"

	''' <summary>
	''' Rebuilds the lookup's data. The first row is a fixed "[Χωρίς Φίλτρο]" entry with key '-1'
	''' and an empty filter string, so choosing it clears the grid filter. The UNION adds the saved
	''' filters of the current user for this form.
	''' </summary>
	Private Sub Fr_Load_Row_Filters()
		Try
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
				  AND User = '" & EscapeSTR(MainForm.Username & "") & "'
				  AND Form_Name = '" & Me.Name & "'"
			' A DataSet cannot hold two tables with the same name, so the previous "Filters" table
			' is removed before the new one is added.
			If TMP_DataSet.Tables.Contains("Filters") = True Then TMP_DataSet.Tables.Remove("Filters")
			TMP_DataSet.Tables.Add(RETURN_TABLE(SQL_Query, "Filters"))
			REP_LUE_Row_Filter.DisplayMember = "Όνομα Φίλτρου" : REP_LUE_Row_Filter.ValueMember = "Κωδ."
			REP_LUE_Row_Filter.DataSource = TMP_DataSet.Tables("Filters")
			' PopulateColumns builds one lookup column per data column, so it must come after
			' DataSource is set. Index 1 makes typing search the name column.
			REP_LUE_Row_Filter.PopulateColumns() : REP_LUE_Row_Filter.AutoSearchColumnIndex = 1
			REP_LUE_Row_Filter.Columns("Κωδ.").Width = 15
			' The Filter column stays in the data source but is hidden, because the handlers read
			' it through GetDataSourceRowByKeyValue.
			REP_LUE_Row_Filter.Columns("Filter").Visible = False
			' Clearing the selection fires LUE_Row_Filter_EditValueChanged, which sets
			' ActiveFilterString to Nothing. So every reload also removes the grid's active
			' filter.
			LUE_Row_Filter.EditValue = Nothing
		Catch ex As Exception
			DevExpress.XtraEditors.XtraMessageBox.Show(Me, "Μη Αναμενόμενο Σφάλμα (Fr_Load_Row_Filters)." & vbNewLine & _
																"Σφάλμα: " & ex.Message & " " & If(ex.InnerException IsNot Nothing, ex.InnerException.ToString(), ""), "Μήνυμα Σφάλματος", System.Windows.Forms.MessageBoxButtons.OK, System.Windows.Forms.MessageBoxIcon.Error)
		End Try
	End Sub

	''' <summary>
	''' Applies the stored filter string of the selected entry to the grid, or removes the filter
	''' when nothing is selected.
	''' </summary>
	Private Sub LUE_Row_Filter_EditValueChanged(sender As Object, e As EventArgs) Handles LUE_Row_Filter.EditValueChanged
		Try
			If LUE_Row_Filter.EditValue Is Nothing = True Then
				GV_List.ActiveFilterString = Nothing
			Else
				Dim Row As System.Data.DataRowView = REP_LUE_Row_Filter.GetDataSourceRowByKeyValue(LUE_Row_Filter.EditValue)
				GV_List.ActiveFilterString = Row.Item("Filter").ToString()
			End If
		Catch ex As Exception
			DevExpress.XtraEditors.XtraMessageBox.Show(Me, "Μη Αναμενόμενο Σφάλμα (LUE_Row_Filter_EditValueChanged)." & vbNewLine & _
																   "Σφάλμα: " & ex.Message & " " & If(ex.InnerException IsNot Nothing, ex.InnerException.ToString(), ""), "Μήνυμα Σφάλματος", System.Windows.Forms.MessageBoxButtons.OK, System.Windows.Forms.MessageBoxIcon.Error)
		End Try
	End Sub

	''' <summary>
	''' Stores the grid's current filter as a new named filter for this user and form, reloads the
	''' lookup and selects the new entry.
	''' </summary>
	Private Sub BTN_Save_Filter_ItemClick(sender As Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles BTN_Save_Filter.ItemClick
		Try
			' An empty filter string means there is nothing to save, so the handler stops before
			' asking for a name.
			If GV_List.ActiveFilterString.ToString() = "" Then
				XtraMessageBox.Show("Δεν έχετε ορίσει κανένα φίλτρο.", "Μήνυμα Σφάλματος", System.Windows.Forms.MessageBoxButtons.OK, System.Windows.Forms.MessageBoxIcon.Error) : Exit Sub
			End If
			Dim Input_Box_O1 As TextEdit = New DevExpress.XtraEditors.TextEdit()
			Dim Input_Box_Set As DevExpress.XtraEditors.XtraInputBoxArgs = New DevExpress.XtraEditors.XtraInputBoxArgs() : Input_Box_Set.Caption = "Νέο Φίλτρο" : Input_Box_Set.Prompt = "Όνομα Φίλτρου:" : Input_Box_Set.Editor = Input_Box_O1 : Input_Box_Set.DefaultButtonIndex = 0
			Dim Input_Box_Data As Object = DevExpress.XtraEditors.XtraInputBox.Show(Input_Box_Set)
			' XtraInputBox returns Nothing when the dialog is cancelled, and then nothing is
			' written.
			If Input_Box_Data Is Nothing Then Exit Sub
			' The name is cut to 50 characters before it is stored. The lookup by name below uses
			' the same cut name, so it looks for exactly what was inserted.
			Input_Box_Data = String_Limit(Input_Box_Data.ToString(), 50)
			Call DATABASE_UPDATE("INSERT INTO [DEM_DB].m0_settings_layout_filters (User, Form_Name, Type, Name, Value) VALUES (
'" & EscapeSTR(MainForm.Username & "") & "', 
'" & Me.Name & "', 
'Filter', 
'" & EscapeSTR(Input_Box_Data.ToString()) & "', 
'" & EscapeSTR(GV_List.ActiveFilterString) & "')")
			Call Fr_Load_Row_Filters()
			' The new row's key is not returned by the insert, so the row is found again by its
			' name after the reload. Among rows with that name, the highest key is the newest.
			Dim New_Filter_Row As DataRowView = Newest_Filter_Row(TMP_DataSet.Tables("Filters"), Input_Box_Data)
			Dim New_Key As ULong = If(New_Filter_Row Is Nothing, 0UL, CULng(New_Filter_Row("Κωδ.")))
			' Setting EditValue fires LUE_Row_Filter_EditValueChanged, which applies the filter
			' again from the freshly loaded table.
			LUE_Row_Filter.EditValue = New_Key
			DevExpress.XtraEditors.XtraMessageBox.Show(Me, "Το νέο φίλτρο αποθηκεύτηκε επιτυχώς.", "Μήνυμα Ενημέρωσης", System.Windows.Forms.MessageBoxButtons.OK, System.Windows.Forms.MessageBoxIcon.Information)
		Catch ex As Exception
			DevExpress.XtraEditors.XtraMessageBox.Show(Me, "Μη Αναμενόμενο Σφάλμα (BTN_Save_Filter_ItemClick)." & vbNewLine & _
																   "Σφάλμα: " & ex.Message & " " & If(ex.InnerException IsNot Nothing, ex.InnerException.ToString(), ""), "Μήνυμα Σφάλματος", System.Windows.Forms.MessageBoxButtons.OK, System.Windows.Forms.MessageBoxIcon.Error)
		End Try
	End Sub

	''' <summary>
	''' Removes the selected saved filter by its nr01 key after the user confirms.
	''' </summary>
	Private Sub BTN_Delete_Filter_ItemClick(sender As Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles BTN_Delete_Filter.ItemClick
		Try
			If LUE_Row_Filter.EditValue Is Nothing = True Then
				XtraMessageBox.Show("Δεν έχετε επιλέξει φίλτρο προς διαγραφή", "Μήνυμα Σφάλματος", System.Windows.Forms.MessageBoxButtons.OK, System.Windows.Forms.MessageBoxIcon.Error) : Exit Sub
			End If
			Dim Filter_Row As System.Data.DataRowView = REP_LUE_Row_Filter.GetDataSourceRowByKeyValue(LUE_Row_Filter.EditValue)
			' The name is read only to show it in the confirmation question.
			Dim Filter_Name As String = Filter_Row.Item("Όνομα Φίλτρου").ToString()
			Dim Delete_Result As DialogResult = DevExpress.XtraEditors.XtraMessageBox.Show(Me, "Θέλετε να διαγράψετε το φίλτρο [" & Filter_Name & "] ?", "Μήνυμα Επιβεβαίωσης", System.Windows.Forms.MessageBoxButtons.YesNo, System.Windows.Forms.MessageBoxIcon.Question)
			If Delete_Result = DialogResult.Yes Then
				Call DATABASE_DELETE("DELETE FROM [DEM_DB].m0_settings_layout_filters WHERE nr01 = '" & LUE_Row_Filter.EditValue.ToString() & "'")
				' The deleted filter is cleared from the grid, and the reload then leaves the
				' lookup with no selection.
				GV_List.ClearColumnsFilter() : Call Fr_Load_Row_Filters()
			End If
		Catch ex As Exception
			DevExpress.XtraEditors.XtraMessageBox.Show(Me, "Μη Αναμενόμενο Σφάλμα (BTN_Delete_Filter_ItemClick)." & vbNewLine & _
																   "Σφάλμα: " & ex.Message & " " & If(ex.InnerException IsNot Nothing, ex.InnerException.ToString(), ""), "Μήνυμα Σφάλματος", System.Windows.Forms.MessageBoxButtons.OK, System.Windows.Forms.MessageBoxIcon.Error)
		End Try
	End Sub

	''' <summary>
	''' Overwrites the stored Value of the selected filter with the grid's current filter string.
	''' The '-1' entry is refused because it comes from the query's fixed first row, not from a
	''' stored row.
	''' </summary>
	Private Sub BTN_Update_Filter_ItemClick(sender As Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles BTN_Update_Filter.ItemClick
		Try
			If LUE_Row_Filter.EditValue Is Nothing = True OrElse LUE_Row_Filter.EditValue.ToString() = "-1" Then
				DevExpress.XtraEditors.XtraMessageBox.Show(Me, "Δεν έχετε επιλέξει φίλτρο.", "Μήνυμα Σφάλματος", System.Windows.Forms.MessageBoxButtons.OK, System.Windows.Forms.MessageBoxIcon.Error) : Exit Sub
			End If
			' The key is kept as a string before the reload, because Fr_Load_Row_Filters sets
			' EditValue to Nothing.
			Dim Row_Primary_Key As String = LUE_Row_Filter.EditValue.ToString()
			Call DATABASE_UPDATE("UPDATE [DEM_DB].m0_settings_layout_filters SET " & vbNewLine &
								 "Value = '" & EscapeSTR(GV_List.ActiveFilterString) & "' WHERE nr01 = '" & Row_Primary_Key & "'")
			' Reselecting the entry fires EditValueChanged, so the grid shows the updated filter
			' read back from the database.
			Call Fr_Load_Row_Filters() : LUE_Row_Filter.EditValue = CULng(Row_Primary_Key)
			DevExpress.XtraEditors.XtraMessageBox.Show("Ολοκληρώθηκε η ενημέρωση του επιλεγμένου φίλτρου.", "Μήνυμα Ενημέρωσης", System.Windows.Forms.MessageBoxButtons.OK, System.Windows.Forms.MessageBoxIcon.Information)
		Catch ex As Exception
			DevExpress.XtraEditors.XtraMessageBox.Show("Μη Αναμενόμενο Σφάλμα (BTN_Update_Filter_ItemClick)." & vbNewLine & _
																   "Σφάλμα: " & ex.Message & " " & If(ex.InnerException IsNot Nothing, ex.InnerException.ToString(), ""), "Μήνυμα Σφάλματος", System.Windows.Forms.MessageBoxButtons.OK, System.Windows.Forms.MessageBoxIcon.Error)
		End Try
	End Sub

	''' <summary>
	''' Renames the selected saved filter. It uses the same key capture, reload and reselect steps
	''' as the update handler.
	''' </summary>
	Private Sub BTN_Rename_Filter_ItemClick(sender As Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles BTN_Rename_Filter.ItemClick
		Try
			If LUE_Row_Filter.EditValue Is Nothing = True OrElse LUE_Row_Filter.EditValue.ToString() = "-1" Then
				DevExpress.XtraEditors.XtraMessageBox.Show("Δεν έχετε επιλέξει φίλτρο.", "Μήνυμα Σφάλματος", System.Windows.Forms.MessageBoxButtons.OK, System.Windows.Forms.MessageBoxIcon.Error) : Exit Sub
			End If
			Dim Row_Primary_Key As String = LUE_Row_Filter.EditValue.ToString()
			Dim Input_Box_O1 As TextEdit = New DevExpress.XtraEditors.TextEdit()
			Dim Input_Box_Set As DevExpress.XtraEditors.XtraInputBoxArgs = New DevExpress.XtraEditors.XtraInputBoxArgs() : Input_Box_Set.Caption = "Μετονομασία Φίλτρου" : Input_Box_Set.Prompt = "Νέο Όνομα Φίλτρου:" : Input_Box_Set.Editor = Input_Box_O1 : Input_Box_Set.DefaultButtonIndex = 0
			Dim Input_Box_Data As Object = DevExpress.XtraEditors.XtraInputBox.Show(Input_Box_Set)
			If Input_Box_Data Is Nothing Then Exit Sub
			' The new name is cut to 50 characters, the same limit used when a filter is saved.
			Input_Box_Data = String_Limit(Input_Box_Data.ToString(), 50)
			Call DATABASE_UPDATE("UPDATE [DEM_DB].m0_settings_layout_filters SET Name = '" & EscapeSTR(Input_Box_Data.ToString()) & "' WHERE nr01 = '" & Row_Primary_Key & "'")
			Call Fr_Load_Row_Filters() : LUE_Row_Filter.EditValue = CULng(Row_Primary_Key)
			DevExpress.XtraEditors.XtraMessageBox.Show("Ολοκληρώθηκε η μετονομασία του επιλεγμένου φίλτρου.", "Μήνυμα Ενημέρωσης", System.Windows.Forms.MessageBoxButtons.OK, System.Windows.Forms.MessageBoxIcon.Information)
		Catch ex As Exception
			DevExpress.XtraEditors.XtraMessageBox.Show("Μη Αναμενόμενο Σφάλμα (BTN_Rename_Filter_ItemClick)." & vbNewLine & _
																   "Σφάλμα: " & ex.Message & " " & If(ex.InnerException IsNot Nothing, ex.InnerException.ToString(), ""), "Μήνυμα Σφάλματος", System.Windows.Forms.MessageBoxButtons.OK, System.Windows.Forms.MessageBoxIcon.Error)
		End Try
	End Sub

#End Region

#Region "Grid Exports"

	''' <summary>
	''' Exports the grid's current contents to an .xlsx file chosen by the user, then offers to open
	''' it.
	''' </summary>
	Private Sub BTN_Export_XLSX_ItemClick(sender As Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles BTN_Export_XLSX.ItemClick
		Try
			' With no data source there is nothing to export, so no dialog is shown.
			If GV_List.DataSource Is Nothing = True Then Exit Sub
			Dim FileSFD As DevExpress.XtraEditors.XtraSaveFileDialog = New DevExpress.XtraEditors.XtraSaveFileDialog() : FileSFD.Filter = "Excel Documents (.xlsx)|*.xlsx" : FileSFD.Title = "Αποθήκευση Αρχείου" : FileSFD.InitialDirectory = Environment.GetFolderPath(Environment.SpecialFolder.Desktop)
			If FileSFD.ShowDialog() = DialogResult.OK Then
				' The export goes to a single worksheet with this fixed name.
				Dim Excel_Options As New DevExpress.XtraPrinting.XlsxExportOptions() : Excel_Options.SheetName = "Δεδομένα Λίστας"
				GV_List.ExportToXlsx(FileSFD.FileName, Excel_Options)
			End If
			' The prompt depends on a file being present at FileName after the export, not on the
			' dialog result.
			If Check_File_Exists(FileSFD.FileName) = True Then
				Dim MsgResult As DialogResult
				MsgResult = DevExpress.XtraEditors.XtraMessageBox.Show("Επιτυχής εξαγωγή δεδομένων." & vbNewLine & "Θέλετε να ανοίξετε το αρχείο ?", "Μήνυμα Επιβεβαίωσης", System.Windows.Forms.MessageBoxButtons.YesNo, System.Windows.Forms.MessageBoxIcon.Question)
				' Quotes keep a path containing spaces as one argument. Process.Start opens the
				' file with the program associated with its extension.
				If MsgResult = Windows.Forms.DialogResult.Yes Then Process.Start(ControlChars.Quote & FileSFD.FileName & ControlChars.Quote)
			End If
		Catch ex As Exception
			DevExpress.XtraEditors.XtraMessageBox.Show("Σφάλμα κατά την εξαγωγή δεδομένων." & vbNewLine & vbNewLine &
																  "Σφάλμα: " & ex.Message, "Μήνυμα Σφάλματος", System.Windows.Forms.MessageBoxButtons.OK, System.Windows.Forms.MessageBoxIcon.Warning)
		End Try
	End Sub

	''' <summary>
	''' Uses the same flow as the XLSX export, but writes a PDF with the grid's default PDF export
	''' settings.
	''' </summary>
	Private Sub BTN_Export_PDF_ItemClick(sender As Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles BTN_Export_PDF.ItemClick
		Try
			If GV_List.DataSource Is Nothing = True Then Exit Sub
			Dim FileSFD As DevExpress.XtraEditors.XtraSaveFileDialog = New DevExpress.XtraEditors.XtraSaveFileDialog() : FileSFD.Filter = "PDF Documents (.pdf)|*.pdf" : FileSFD.Title = "Αποθήκευση Αρχείου" : FileSFD.InitialDirectory = Environment.GetFolderPath(Environment.SpecialFolder.Desktop)
			If FileSFD.ShowDialog() = DialogResult.OK Then GV_List.ExportToPdf(FileSFD.FileName)
			If Check_File_Exists(FileSFD.FileName) = True Then
				Dim MsgResult As DialogResult
				MsgResult = DevExpress.XtraEditors.XtraMessageBox.Show("Επιτυχής εξαγωγή δεδομένων." & vbNewLine & "Θέλετε να ανοίξετε το αρχείο ?", "Μήνυμα Επιβεβαίωσης", System.Windows.Forms.MessageBoxButtons.YesNo, System.Windows.Forms.MessageBoxIcon.Question)
				If MsgResult = Windows.Forms.DialogResult.Yes Then Process.Start(ControlChars.Quote & FileSFD.FileName & ControlChars.Quote)
			End If
		Catch ex As Exception
			DevExpress.XtraEditors.XtraMessageBox.Show("Σφάλμα κατά την εξαγωγή δεδομένων." & vbNewLine & vbNewLine &
																  "Σφάλμα: " & ex.Message, "Μήνυμα Σφάλματος", System.Windows.Forms.MessageBoxButtons.OK, System.Windows.Forms.MessageBoxIcon.Warning)
		End Try
	End Sub

	''' <summary>
	''' Uses the same flow as the XLSX export, but writes a .docx file.
	''' </summary>
	Private Sub BTN_Export_DOC_ItemClick(sender As Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles BTN_Export_DOC.ItemClick
		Try
			If GV_List.DataSource Is Nothing = True Then Exit Sub
			Dim FileSFD As DevExpress.XtraEditors.XtraSaveFileDialog = New DevExpress.XtraEditors.XtraSaveFileDialog() : FileSFD.Filter = "Word Documents (.docx)|*.docx" : FileSFD.Title = "Αποθήκευση Αρχείου" : FileSFD.InitialDirectory = Environment.GetFolderPath(Environment.SpecialFolder.Desktop)
			If FileSFD.ShowDialog() = DialogResult.OK Then
				' SingleFile mode writes the whole grid into one continuous document, and
				' KeepRowHeight keeps the grid's row heights in the output.
				Dim DOCX_Options As New DevExpress.XtraPrinting.DocxExportOptions() With {
					.ExportMode = DocxExportMode.SingleFile,
					.KeepRowHeight = True
				} : GV_List.ExportToDocx(FileSFD.FileName, DOCX_Options)
			End If
			If Check_File_Exists(FileSFD.FileName) = True Then
				Dim MsgResult As DialogResult
				MsgResult = DevExpress.XtraEditors.XtraMessageBox.Show("Επιτυχής εξαγωγή δεδομένων." & vbNewLine & "Θέλετε να ανοίξετε το αρχείο ?", "Μήνυμα Επιβεβαίωσης", System.Windows.Forms.MessageBoxButtons.YesNo, System.Windows.Forms.MessageBoxIcon.Question)
				If MsgResult = Windows.Forms.DialogResult.Yes Then Process.Start(ControlChars.Quote & FileSFD.FileName & ControlChars.Quote)
			End If
		Catch ex As Exception
			DevExpress.XtraEditors.XtraMessageBox.Show("Σφάλμα κατά την εξαγωγή δεδομένων." & vbNewLine & vbNewLine &
																  "Σφάλμα: " & ex.Message, "Μήνυμα Σφάλματος", System.Windows.Forms.MessageBoxButtons.OK, System.Windows.Forms.MessageBoxIcon.Warning)
		End Try
	End Sub

	''' <summary>
	''' When the ribbon's customization menu opens over the hit-test area given by this value, hides
	''' every menu link whose caption matches one localized bar string.
	''' </summary>
	Private Sub RibbonControl1_ShowCustomizationMenu(sender As Object, e As DevExpress.XtraBars.Ribbon.RibbonCustomizationMenuEventArgs) Handles RibbonControl1.ShowCustomizationMenu
		Try
			If e.HitInfo.HitTest = CType(10, DevExpress.XtraBars.Ribbon.ViewInfo.RibbonHitTest) Then
				For Each item As DevExpress.XtraBars.BarItemLink In e.CustomizationMenu.ItemLinks
					' The caption is compared with the string from the active BarLocalizer, so the
					' match still works when the UI language changes.
					item.Visible = (item.Caption <> DevExpress.XtraBars.Localization.BarLocalizer.Active.GetLocalizedString(CType(24, DevExpress.XtraBars.Localization.BarString)))
				Next
			End If
		Catch ex As Exception
		End Try
	End Sub

#End Region

#End Region

#End Region

End Class
