' Event handlers for the form's grid and ribbon. They save and rename grid row filters in the
' m0_settings_layout_filters table, export the grid to xlsx, docx or pdf, and restyle menus,
' headers and footers. They also choose a per-row editor for the type column. The filter handlers
' read the selected record id from LUE_Row_Filter, write through DATABASE_UPDATE, then call
' Fr_Load_Row_Filters and reselect that id. The three export handlers share one pattern: check the
' data source, ask for a path, export, confirm the file with Check_File_Exists, and offer to open
' it.
Imports System.Data.Odbc
Imports System.Windows.Forms
Imports DevExpress.Data
Imports DevExpress.Export
Imports DevExpress.Export.Xl
Imports DevExpress.LookAndFeel
Imports DevExpress.Utils
Imports DevExpress.Utils.Menu
Imports DevExpress.XtraBars.Ribbon
Imports DevExpress.XtraBars.Ribbon.ViewInfo
Imports DevExpress.XtraEditors
Imports DevExpress.XtraEditors.Repository
Imports DevExpress.XtraGrid.Localization
Imports DevExpress.XtraGrid.Views.BandedGrid
Imports DevExpress.XtraGrid.Views.Grid
Imports DevExpress.XtraPrinting

Partial Public Class Ergazomenoi_Economics
	Inherits DevExpress.XtraEditors.XtraForm

#Region "Row Filters"
	Private Sub BTN_Update_Filter_ItemClick(sender As Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles BTN_Update_Filter.ItemClick
		Try
			' An empty lookup and the value "-1" both count as no filter chosen, so nothing is
			' written.
			If LUE_Row_Filter.EditValue Is Nothing OrElse LUE_Row_Filter.EditValue.ToString = "-1" Then
				XtraMessageBox.Show(Me, "Δεν έχετε επιλέξει φίλτρο.", "Μήνυμα Σφάλματος", MessageBoxButtons.OK, MessageBoxIcon.Error)
				Exit Sub
			End If
			' The id is kept as text for the SQL string and converted back to a number only when
			' the lookup is reselected.
			Dim Id_In As String
			Id_In = LUE_Row_Filter.EditValue.ToString
			' The grid's current ActiveFilterString replaces the stored Value of the chosen
			' record. Both the filter text and the id pass through EscapeSTR before they are
			' concatenated into the statement.
			DATABASE_UPDATE("UPDATE [DEM_DB].m0_settings_layout_filters SET 
Value = '" & EscapeSTR(GV_List.ActiveFilterString) & "' WHERE nr01 = '" & EscapeSTR(Id_In) & "'")
			' The list is reloaded before reselecting, so the lookup shows fresh rows and the same
			' filter stays chosen. A non-numeric id would make CULng throw, which ends in the
			' Catch.
			Fr_Load_Row_Filters()
			LUE_Row_Filter.EditValue = CULng(Id_In)
			XtraMessageBox.Show(Me, "Ολοκληρώθηκε η ενημέρωση του επιλεγμένου φίλτρου.", "Μήνυμα Ενημέρωσης", MessageBoxButtons.OK, MessageBoxIcon.Information)
		Catch ex As Exception
			' The null-conditional operator yields Nothing when there is no inner exception, and
			' that concatenates as nothing.
			XtraMessageBox.Show(Me, "Μη Αναμενόμενο Σφάλμα (BTN_Update_Filter_ItemClick)." & vbNewLine & "Σφάλμα: " & ex.Message & " " & ex.InnerException?.ToString, "Μήνυμα Σφάλματος", MessageBoxButtons.OK, MessageBoxIcon.Error)
		End Try
	End Sub

	Private Sub BTN_Rename_Filter_ItemClick(sender As Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles BTN_Rename_Filter.ItemClick
		Try
			If LUE_Row_Filter.EditValue Is Nothing OrElse LUE_Row_Filter.EditValue.ToString = "-1" Then
				XtraMessageBox.Show(Me, "Δεν έχετε επιλέξει φίλτρο.", "Μήνυμα Σφάλματος", MessageBoxButtons.OK, MessageBoxIcon.Error)
				Exit Sub
			End If

			Dim Id_In As String
			Id_In = LUE_Row_Filter.EditValue.ToString

			' A plain TextEdit is the input box editor, so the new name is typed as free text.
			Dim TE As New TextEdit
			Dim Args As XtraInputBoxArgs = New XtraInputBoxArgs()
			Args.Caption = "Μετονομασία Φίλτρου"
			Args.Prompt = "Νέο Όνομα Φίλτρου:"
			Args.Editor = TE
			Args.DefaultButtonIndex = 0

			' A Nothing result skips the update, so cancelling leaves the name unchanged.
			Dim _RES As Object = XtraInputBox.Show(Args)
			If _RES IsNot Nothing Then
				' The name passes through String_Limit with 50 before escaping. The SQL then uses
				' the limited value, not the raw input.
				_RES = String_Limit(_RES.ToString, 50)
				DATABASE_UPDATE("UPDATE [DEM_DB].m0_settings_layout_filters SET Name = '" & EscapeSTR(_RES.ToString) & "' WHERE nr01 = '" & EscapeSTR(Id_In) & "'")
				Fr_Load_Row_Filters()
				LUE_Row_Filter.EditValue = CULng(Id_In)
				XtraMessageBox.Show(Me, "Ολοκληρώθηκε η μετονομασία του επιλεγμένου φίλτρου.", "Μήνυμα Ενημέρωσης", MessageBoxButtons.OK, MessageBoxIcon.Information)
			End If
		Catch ex As Exception
			' Unlike the other handlers in this region, this message box is shown without the form
			' as owner.
			XtraMessageBox.Show("Μη Αναμενόμενο Σφάλμα (BTN_Rename_Filter_ItemClick)." & vbNewLine & "Σφάλμα: " & ex.Message & " " & If(ex.InnerException IsNot Nothing, ex.InnerException.ToString(), ""), "Μήνυμα Σφάλματος", MessageBoxButtons.OK, MessageBoxIcon.Error)
		End Try
	End Sub
#End Region

#Region "BTN_Export"
	Private Sub BTN_Export_XLS_ItemClick(sender As Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles BTN_Export_XLSX.ItemClick

		Try

			If GV_List.DataSource Is Nothing Then
				XtraMessageBox.Show(Me, "Η λίστα είναι άδεια.", "Μήνυμα Ενημέρωσης", MessageBoxButtons.OK, MessageBoxIcon.Information)
				Exit Sub
			End If

			' The MessageControl is created even when it is not shown, because its RDG_Value later
			' picks the export type. When the dialog is skipped, RDG_Value keeps the control's
			' initial value.
			Dim DT As New MessageControl
			' More than one view in Grid_List means detail lists exist, so the user is asked how
			' to export before the save dialog opens.
			If Grid_List.Views.Count > 1 Then
				' A separate look-and-feel with the Bezier skin styles only this dialog and leaves
				' the form's skin alone.
				Dim SFL As New UserLookAndFeel(Me)
				SFL.SetSkinStyle(SkinStyle.Bezier)
				Dim result = XtraDialog.Show(SFL, DT, "Εντοπίστηκαν Θυγατρικές Λίστες", MessageBoxButtons.OKCancel)
				If result <> DialogResult.OK Then
					Exit Sub
				End If
			End If

			Dim SFD As New XtraSaveFileDialog With {.Filter = "Excel Documents (.xlsx)|*.xlsx", .Title = "Αποθήκευση Αρχείου", .InitialDirectory = Environment.GetFolderPath(Environment.SpecialFolder.Desktop)}
			If SFD.ShowDialog() = DialogResult.OK Then

				Dim XLS_Export_Options As New XlsxExportOptions With {.SheetName = "Δεδομένα Λίστας"}

				' DefaultExportType is a process-wide static setting, so the mode chosen here also
				' applies to later exports elsewhere in the program. "1" selects DataAware; any
				' other value selects WYSIWYG.
				If DT.RDG_Value = "1" Then
					DevExpress.Export.ExportSettings.DefaultExportType = ExportType.DataAware
				Else
					DevExpress.Export.ExportSettings.DefaultExportType = ExportType.WYSIWYG
				End If

				' The export runs on the Grid_List control rather than on GV_List, so the control
				' decides which views are written.
				Grid_List.ExportToXlsx(SFD.FileName, XLS_Export_Options)

				' The open prompt appears only when the file is found on disk after the export.
				If Check_File_Exists(SFD.FileName) Then
					If XtraMessageBox.Show("Επιτυχής εξαγωγή δεδομένων." & vbNewLine & "Θέλετε να ανοίξετε το αρχείο ?", "Μήνυμα Επιβεβαίωσης", MessageBoxButtons.YesNo, MessageBoxIcon.Question) = DialogResult.Yes Then
						' The path is wrapped in quotes so names with spaces reach the shell as
						' one argument, and the file opens with its associated program.
						Process.Start("""" & SFD.FileName & """")
					End If
				End If

			End If
		Catch ex As Exception
			XtraMessageBox.Show("Σφάλμα κατά την εξαγωγή δεδομένων." & vbNewLine & vbNewLine & "Σφάλμα: " & ex.Message, "Μήνυμα Σφάλματος", MessageBoxButtons.OK, MessageBoxIcon.Warning)
		End Try

	End Sub

	Private Sub BTN_Export_DOCX_ItemClick(sender As Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles BTN_Export_DOCX.ItemClick

		Try

			If GV_List.DataSource Is Nothing Then
				XtraMessageBox.Show(Me, "Η λίστα είναι άδεια.", "Μήνυμα Ενημέρωσης", MessageBoxButtons.OK, MessageBoxIcon.Information)
				Exit Sub
			End If

			Dim SFD As New XtraSaveFileDialog With {.Filter = "Word Documents (.docx)|*.docx", .Title = "Αποθήκευση Αρχείου", .InitialDirectory = Environment.GetFolderPath(Environment.SpecialFolder.Desktop)}
			If SFD.ShowDialog() = DialogResult.OK Then

				' SingleFile writes one document rather than separate pages, and KeepRowHeight
				' keeps the grid's row heights in the Word table.
				Dim DOCX_Export_Options As New DocxExportOptions With {.ExportMode = DocxExportMode.SingleFile, .KeepRowHeight = True}

				GV_List.ExportToDocx(SFD.FileName, DOCX_Export_Options)

				If Check_File_Exists(SFD.FileName) Then
					If XtraMessageBox.Show(Me, "Επιτυχής εξαγωγή δεδομένων." & vbNewLine & "Θέλετε να ανοίξετε το αρχείο ?", "Μήνυμα Επιβεβαίωσης", MessageBoxButtons.YesNo, MessageBoxIcon.Question) = DialogResult.Yes Then
						Process.Start("""" & SFD.FileName & """")
					End If
				End If

			End If

		Catch ex As Exception
			XtraMessageBox.Show(Me, "Σφάλμα κατά την εξαγωγή δεδομένων." & vbNewLine & vbNewLine & "Σφάλμα: " & ex.Message, "Μήνυμα Σφάλματος", MessageBoxButtons.OK, MessageBoxIcon.Warning)
		End Try

	End Sub

	Private Sub BTN_Export_PDF_ItemClick(sender As Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles BTN_Export_PDF.ItemClick

		Try

			If GV_List.DataSource Is Nothing Then
				XtraMessageBox.Show(Me, "Η λίστα είναι άδεια.", "Μήνυμα Ενημέρωσης", MessageBoxButtons.OK, MessageBoxIcon.Information)
				Exit Sub
			End If

			Dim SFD As New XtraSaveFileDialog With {.Filter = "PDF Documents (.pdf)|*.pdf", .Title = "Αποθήκευση Αρχείου", .InitialDirectory = Environment.GetFolderPath(Environment.SpecialFolder.Desktop)}
			If SFD.ShowDialog() = DialogResult.OK Then

				' The PDF export uses the library's default options for GV_List.
				GV_List.ExportToPdf(SFD.FileName)

				If Check_File_Exists(SFD.FileName) Then
					If XtraMessageBox.Show(Me, "Επιτυχής εξαγωγή δεδομένων." & vbNewLine & "Θέλετε να ανοίξετε το αρχείο ?", "Μήνυμα Επιβεβαίωσης", MessageBoxButtons.YesNo, MessageBoxIcon.Question) = DialogResult.Yes Then
						Process.Start("""" & SFD.FileName & """")
					End If
				End If

			End If

		Catch ex As Exception
			XtraMessageBox.Show(Me, "Σφάλμα κατά την εξαγωγή δεδομένων." & vbNewLine & vbNewLine & "Σφάλμα: " & ex.Message, "Μήνυμα Σφάλματος", MessageBoxButtons.OK, MessageBoxIcon.Warning)
		End Try

	End Sub
#End Region

#Region "Theme Color Copy"
	Private Sub RibbonControl1_ShowCustomizationMenu(ByVal sender As Object, ByVal e As DevExpress.XtraBars.Ribbon.RibbonCustomizationMenuEventArgs) Handles RibbonControl1.ShowCustomizationMenu
		Try
			' Only the quick access toolbar's context menu is changed. Each link whose caption
			' equals the localized "add gallery to toolbar" text is hidden. Because the match is
			' by caption, it follows the active BarLocalizer language.
			If e.HitInfo.HitTest = RibbonHitTest.QatBar Then
				For Each iLink As DevExpress.XtraBars.BarItemLink In e.CustomizationMenu.ItemLinks
					iLink.Visible = iLink.Caption <> DevExpress.XtraBars.Localization.BarLocalizer.Active.GetLocalizedString(DevExpress.XtraBars.Localization.BarString.RibbonContextMenuAddGalleryToToolbar)
				Next
			End If

		Catch ex As Exception
		End Try
	End Sub

	Private Sub GV_List_CustomDrawBandHeader(sender As Object, e As BandHeaderCustomDrawEventArgs) Handles GV_List.CustomDrawBandHeader
		Try
			' The condition holds only while the band is drawn inside the customization form.
			' There the band's own header back colour is copied so hidden bands keep their colour.
			' AllowColoring lets the painter use that colour instead of the skin's.
			If e.Info.CustomizationForm AndAlso (e.Band IsNot Nothing And e.Band.AppearanceHeader.BackColor <> Color.Empty) Then
				e.Appearance.BackColor = e.Band.AppearanceHeader.BackColor
				e.Info.AllowColoring = True
			End If
		Catch ex As Exception
		End Try
	End Sub

	Private Sub GV_List_CustomDrawColumnHeader(sender As Object, e As ColumnHeaderCustomDrawEventArgs) Handles GV_List.CustomDrawColumnHeader
		Try
			' Same rule as for bands: column entries in the customization form take the column
			' header's back colour when one is set.
			If e.Info.CustomizationForm AndAlso (e.Column IsNot Nothing And e.Column.AppearanceHeader.BackColor <> Color.Empty) Then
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
	''' <summary>
	''' GV_List Basic Copy Paste
	''' </summary>
	Private Sub GV_List_PopupMenuShowing(sender As Object, e As PopupMenuShowingEventArgs) Handles GV_List.PopupMenuShowing
		' The view comes from sender, so detail views also raise this event. Their Name decides
		' whether the edit items are added.
		Dim view As GridView = TryCast(sender, GridView)
		Try
			' RowHandle above -1 limits the replaced menu to data rows, because group rows and
			' other service rows have negative handles.
			If e.MenuType = GridMenuType.Row AndAlso e.HitInfo.Column IsNot Nothing AndAlso e.HitInfo.RowHandle > -1 Then
				' The default row menu is cleared before the copy items are added. The header
				' check item takes its initial state from Copy_Headers_Enabled.
				e.Menu.Items.Clear()
				e.Menu.Items.Add(New DXMenuCheckItem("Ενεργοποίηση Κεφαλίδων", Copy_Headers_Enabled, My.Resources.grid_16x16, AddressOf OnHeaders_Enabled_ItemCheck))
				e.Menu.Items.Add(New DXMenuItem("Αντιγραφή", AddressOf OnCopy_PainText_ItemClick, My.Resources.copy_16x16))
				e.Menu.Items.Add(New DXMenuItem("Αντιγραφή (Formated)", AddressOf OnCopy_Formated_ItemClick, My.Resources.copy_16x16))

				Dim Inp_Form As String
				Inp_Form = view.Name.ToString
				If Inp_Form = "View_Main" Then
					e.Menu.Items.Add(New DXMenuItem("Προσθήκη Κίνησης", AddressOf On_add_GV_List, My.Resources.add_16x16) With {.BeginGroup = True})
					e.Menu.Items.Add(New DXMenuItem("Διαχείριση Κίνησης", AddressOf On_Edit_GV_List, My.Resources.edit_16x16))
					e.Menu.Items.Add(New DXMenuItem("Διαγραφή Κίνησης", AddressOf On_Remove_GV_List, My.Resources.remove_16x16))
				End If
			End If


			' For the View_Main column header menu, the sorting, best-fit and column customization
			' commands are removed. The remaining commands are left as the grid built them.
			If e.MenuType = GridMenuType.Column Then
				Dim Inp_Form As String
				Inp_Form = view.Name.ToString
				If Inp_Form = "View_Main" Then
					e.Menu.Remove(GridStringId.MenuColumnSortAscending)
					e.Menu.Remove(GridStringId.MenuColumnSortDescending)
					e.Menu.Remove(GridStringId.MenuColumnClearSorting)
					e.Menu.Remove(GridStringId.MenuColumnBestFit)
					e.Menu.Remove(GridStringId.MenuColumnColumnCustomization)
					e.Menu.Remove(GridStringId.MenuColumnBestFitAllColumns)
				End If
			End If
		Catch ex As Exception
		End Try
	End Sub
	Private Sub GV_List_ShowCustomizationForm(sender As Object, e As EventArgs) Handles GV_List.ShowCustomizationForm
		' The colour and caption are set each time the customization form opens, since the form is
		' created on demand.
		GV_List.CustomizationForm.BackColor = Color.LightYellow
		GV_List.CustomizationForm.Text = "Διαχείριση Στηλών"
	End Sub

#End Region

#Region "Footer Settings"
	''' <summary>
	''' One bold font is created with the form and reused for every footer cell, rather than a new
	''' font per paint.
	''' </summary>
	Private ReadOnly FooterBoldFont As New Font("Tahoma", 10, FontStyle.Bold)

	Private Sub GV_List_CustomDrawFooterCell(sender As Object, e As FooterCellCustomDrawEventArgs) Handles GV_List.CustomDrawFooterCell
		Try
			' Hidden columns and fields outside the list below fall through to the grid's normal
			' footer painting.
			If Not e.Column.Visible Then Exit Sub

			Dim Param As String() = {"Κωδ.", "Χρέωση", "Πίστωση (Από Bonus)", "Πίστωση (Από Μισθό)", "Πίστωση (Σύνολο)"}
			If Not Param.Contains(e.Column.FieldName) Then Exit Sub

			' The default paint runs first and is then painted over. e.Handled at the end stops
			' the grid from drawing the cell a second time.
			e.DefaultDraw()
			Dim r As Rectangle = e.Bounds
			' Shrinking by one pixel on each side leaves a frame. For bounds of 100×20 at (0,0),
			' the inner area is 98×18 at (1,1), so a 1-pixel blue border surrounds the
			' header-coloured fill.
			r.Inflate(-1, -1)
			Dim BoldFont As Font = FooterBoldFont

			e.Graphics.FillRectangle(Brushes.Blue, e.Bounds)
			e.Graphics.FillRectangle(e.Cache.GetSolidBrush(e.Column.AppearanceHeader.BackColor), r)
			e.Appearance.Font = BoldFont
			' The summary's display text is redrawn in the bold font inside the inner rectangle.
			e.Appearance.DrawString(e.Cache, e.Info.DisplayText, r)
			e.Handled = True
		Catch ex As Exception
		End Try
	End Sub

	''' <summary>
	''' Group (row) footers use the same columns and layout as the view footer but get a red frame
	''' instead of blue.
	''' </summary>
	Private Sub GV_List_CustomDrawRowFooterCell(sender As Object, e As FooterCellCustomDrawEventArgs) Handles GV_List.CustomDrawRowFooterCell
		Try
			If Not e.Column.Visible Then Exit Sub

			Dim Param As String() = {"Κωδ.", "Χρέωση", "Πίστωση (Από Bonus)", "Πίστωση (Από Μισθό)", "Πίστωση (Σύνολο)"}
			If Not Param.Contains(e.Column.FieldName) Then Exit Sub

			e.DefaultDraw()
			Dim r As Rectangle = e.Bounds
			r.Inflate(-1, -1)
			Dim BoldFont As Font = FooterBoldFont

			e.Graphics.FillRectangle(Brushes.Red, e.Bounds)
			e.Graphics.FillRectangle(e.Cache.GetSolidBrush(e.Column.AppearanceHeader.BackColor), r)
			e.Appearance.Font = BoldFont
			e.Appearance.DrawString(e.Cache, e.Info.DisplayText, r)
			e.Handled = True
		Catch ex As Exception
		End Try
	End Sub
#End Region

#Region "Row & Cell Settings"
	Private Sub GV_List_CustomRowCellEdit(sender As Object, e As CustomRowCellEditEventArgs) Handles GV_List.CustomRowCellEdit
		Try
			' Only the "Τύπος" column gets a per-row editor.
			Dim Param As String() = {"Τύπος"}
			If Not Param.Contains(e.Column.FieldName) Then Exit Sub

			' -2147483647 is the grid's new-item row handle, so that row keeps its default editor.
			If e.RowHandle <> -2147483647 Then
				If e.CellValue IsNot Nothing Then
					Dim Val As String = e.CellValue.ToString
					' Each known type text maps to its own repository item. Any other value, or a
					' Nothing cell value, keeps the column's default editor.
					Select Case Val
						Case "Δώρο Χριστουγέννων"
							e.RepositoryItem = TextEdit_Christmas
						Case "Δώρο Πάσχα"
							e.RepositoryItem = TextEdit_Pasxa
						Case "Επίδομα Αδείας"
							e.RepositoryItem = TextEdit_Adeia
						Case "Bonus"
							e.RepositoryItem = Textedit_Bonus
						Case "Πληρωμή"
							e.RepositoryItem = Textedit_Plhrwmh
					End Select
				End If
			End If

		Catch ex As Exception
		End Try
	End Sub
#End Region

End Class
