' Shows the rows of table m1_akoustika_ylika in a banded grid and lets the user add, edit and
' delete them, manage saved row filters, copy cells and export the list. On load the form sets up
' the check editor, loads the user's saved filters and builds the view, restoring a saved layout
' if one exists, then refreshes through the refresh button. The refresh fills the query template
' in Query_GV_List and binds the result as table "View_Main" of TMP_DataSet. After an add or edit
' dialog, only the affected row is queried again into "View_Main_Edited_Rows" and merged into
' "View_Main", so the rest of the grid is not reloaded. Query_GV_List stays empty until the first
' refresh, and the edit and remove paths refuse to run while it is empty.
Imports DevExpress.XtraEditors
Imports SelteVel_ERP_Manager.Mod_Functions
Imports SelteVel_ERP_Manager.Mod_SQL_Functions
Public Class Settings_M1_Akoustika_Ylika

	ReadOnly GR_Culture As Globalization.CultureInfo = Globalization.CultureInfo.CreateSpecificCulture("el-GR")
	ReadOnly US_Culture As Globalization.CultureInfo = Globalization.CultureInfo.CreateSpecificCulture("En-Us")

	''' <summary>
	''' Holds up to three tables, each keyed by name: "View_Main" (grid source), "Filters" (filter
	''' lookup source) and "View_Main_Edited_Rows" (single-row re-query). Every loader removes its
	''' table before adding it again, because DataTableCollection.Add throws when the name already
	''' exists.
	''' </summary>
	ReadOnly TMP_DataSet As DataSet = New DataSet
	''' <summary>
	''' Shared by both footer draw handlers, so the summary cells in the grid footer and the group
	''' footers use the same font.
	''' </summary>
	ReadOnly Footer_Font As New Font("Tahoma", 10, FontStyle.Bold)

	''' <summary>
	''' Mirrors the check state of the header menu item, because the row context menu is rebuilt
	''' each time it opens and takes its initial check state from this field.
	''' </summary>
	Private Copy_Headers_Enabled As Boolean = False
	''' <summary>
	''' Query template with [%%WHERE%%], [%%HAVING%%], [%%GROUP%%] and [%%ORDER%%] placeholders, set
	''' by Fr_Load_SQL_Query and reused by Fr_Search_After_Add_Edit_GV_List for single-row lookups.
	''' </summary>
	Private Query_GV_List As String = ""
	''' <summary>
	''' Table name passed to the record lock and unlock helpers and used in the DELETE statement, so
	''' all three act on the same table.
	''' </summary>
	Private SQL_Table_Name As String = "m1_akoustika_ylika"

	Public Sub New()

		InitializeComponent()

		' The filter panel handler is attached here rather than with a Handles clause, and only
		' after InitializeComponent has created GV_List.
		AddHandler GV_List.CustomDrawFilterPanel, AddressOf GV_List_CustomDrawFilterPanel
	End Sub

	Private Sub Settings_M1_Akoustika_Ylika_Load(sender As Object, e As EventArgs) Handles Me.Load

		Try
			' Lets pending window messages run so the form can paint before the load work starts.
			Application.DoEvents()

			' Order matters: Fr_Load_Defaults registers Grid_Image_Checkbox before
			' Fr_Arxikopoihsh_View_Main assigns it as a ColumnEdit, and the view must exist before
			' the refresh binds data to it.
			Fr_Load_Defaults()
			Fr_Load_Row_Filters()
			Fr_Arxikopoihsh_View_Main()

			' Goes through the button's handler rather than calling Fr_Load_SQL_Query directly, so
			' the wait form is shown during the query.
			BTN_Refresh.PerformClick()

		Catch ex As Exception
			XtraMessageBox.Show(Me, "Μη Αναμενόμενο Σφάλμα (Settings_M1_Akoustika_Ylika_Load)." & vbNewLine &
								"Σφάλμα: " & ex.Message & " " & If(ex.InnerException IsNot Nothing, ex.InnerException.ToString(), ""),
								"Μήνυμα Σφάλματος",
								MessageBoxButtons.OK,
								MessageBoxIcon.Error)
		End Try
	End Sub

	Private Sub Fr_Load_Defaults()

		Try
			RibbonControl1.ShowToolbarCustomizeItem = False

			' Icons for the three check states. The values behind those states ("T", "F",
			' "Pending") are set where Grid_Image_Checkbox is declared at the end of the class.
			Grid_Image_Checkbox.ImageOptions.ImageChecked = My.Resources.apply_16x16
			Grid_Image_Checkbox.ImageOptions.ImageUnchecked = My.Resources.cancel_16x16
			Grid_Image_Checkbox.ImageOptions.ImageGrayed = My.Resources.question_16x16
			Grid_Image_Checkbox.CheckBoxOptions.Style = DevExpress.XtraEditors.Controls.CheckBoxStyle.SvgToggle1

			' Registers the editor with the grid so columns of its views can use it as their
			' ColumnEdit.
			Grid_List.RepositoryItems.Add(Grid_Image_Checkbox)

		Catch ex As Exception
			XtraMessageBox.Show(Me, "Μη Αναμενόμενο Σφάλμα (Fr_Load_Defaults)." & vbNewLine &
								"Σφάλμα: " & ex.Message & " " & If(ex.InnerException IsNot Nothing, ex.InnerException.ToString(), ""),
								"Μήνυμα Σφάλματος",
								MessageBoxButtons.OK,
								MessageBoxIcon.Error)
		End Try
	End Sub

	Private Sub Fr_Arxikopoihsh_View_Main()

		Try
			' Unbinds the data and drops every view so the main view can be rebuilt from scratch.
			' This runs both at load and from Restore Layout.
			Grid_List.DataSource = Nothing
			Grid_List.ViewCollection.Clear()

			With GV_List
				' "View_Main" is the key under which the layout is saved and loaded, and the popup
				' menu handler matches on it. Renaming it would orphan saved layouts and remove
				' the record menu items.
				.Name = "View_Main"
				.Columns.Clear()
				.Bands.Clear()
				' Stores all options, appearances, data settings and format rules in the layout
				' stream, so the layout saved at closing brings back the whole look of the view.
				.OptionsLayout.StoreAllOptions = True
				.OptionsLayout.Columns.StoreAppearance = True
				.OptionsLayout.StoreVisualOptions = True
				.OptionsLayout.StoreAppearance = True
				.OptionsLayout.StoreDataSettings = True
				.OptionsLayout.StoreFormatRules = True
				.Appearance.FocusedRow.ForeColor = Color.Blue
				.OptionsPrint.PrintDetails = True
				.OptionsCustomization.AllowColumnMoving = True
				.OptionsCustomization.AllowSort = True
				' Column filtering is off by default and is switched on only by the
				' Chk_Show_Row_Filters toggle.
				.OptionsCustomization.AllowFilter = False
				.OptionsCustomization.AllowGroup = True
				.OptionsView.ShowButtonMode = DevExpress.XtraGrid.Views.Base.ShowButtonModeEnum.ShowAlways
				.OptionsView.ColumnAutoWidth = False
				.OptionsView.RowAutoHeight = True
				.OptionsView.ColumnHeaderAutoHeight = DevExpress.Utils.DefaultBoolean.True
				.OptionsView.ShowFooter = True
				.OptionsView.ShowGroupPanel = True
				.OptionsView.GroupFooterShowMode = DevExpress.XtraGrid.Views.Grid.GroupFooterShowMode.VisibleIfExpanded
				.OptionsView.AllowCellMerge = False
				.OptionsView.EnableAppearanceEvenRow = True
				.OptionsMenu.ShowGroupSummaryEditorItem = False
				.OptionsMenu.ShowAddNewSummaryItem = DevExpress.Utils.DefaultBoolean.False
				.OptionsMenu.ShowSummaryItemMode = DevExpress.Utils.DefaultBoolean.False
				.OptionsMenu.EnableFooterMenu = False
				.OptionsMenu.ShowConditionalFormattingItem = False
				.OptionsFind.ShowFindButton = False
				.OptionsFind.AllowFindPanel = False
				.OptionsFind.ShowCloseButton = False
				.OptionsFind.Behavior = DevExpress.XtraEditors.FindPanelBehavior.Filter
				.OptionsFind.ParserKind = DevExpress.Data.Filtering.FindPanelParserKind.And
				.OptionsBehavior.EditorShowMode = DevExpress.Utils.EditorShowMode.MouseDownFocused
				' Cells cannot be edited in place. All changes go through the add/edit dialog.
				.OptionsBehavior.Editable = False
				.OptionsBehavior.ReadOnly = False
				' Cell-level multi-selection is what the two copy commands in the context menu
				' copy.
				.OptionsSelection.MultiSelect = True
				.OptionsSelection.MultiSelectMode = DevExpress.XtraGrid.Views.Grid.GridMultiSelectMode.CellSelect
				.OptionsClipboard.CopyColumnHeaders = DevExpress.Utils.DefaultBoolean.False
				.OptionsClipboard.PasteMode = DevExpress.Export.PasteMode.Update

				Dim I As Integer
				Dim J As Integer

				' Each FieldName must equal a column alias in the SQL template exactly, because
				' the grid binds columns by name. Col_03 shows the "T"/"F" value that the query
				' produces from the enabled flag.
				Dim Col_A0 As New DevExpress.XtraGrid.Views.BandedGrid.BandedGridColumn With {.FieldName = "Κωδ.", .Visible = True}
				Dim Col_01 As New DevExpress.XtraGrid.Views.BandedGrid.BandedGridColumn With {.FieldName = "Στυλ", .Visible = True}
				Dim Col_02 As New DevExpress.XtraGrid.Views.BandedGrid.BandedGridColumn With {.FieldName = "Περιγραφή", .Visible = True}
				Dim Col_03 As New DevExpress.XtraGrid.Views.BandedGrid.BandedGridColumn With {.FieldName = "Ενεργό", .Visible = True, .ColumnEdit = Grid_Image_Checkbox}

				Dim Col_11 As New DevExpress.XtraGrid.Views.BandedGrid.BandedGridColumn With {.FieldName = "Ημ. Καταχώρησης", .Visible = True}
				Dim Col_12 As New DevExpress.XtraGrid.Views.BandedGrid.BandedGridColumn With {.FieldName = "Χρήστης Καταχώρησης", .Visible = True}
				Dim Col_13 As New DevExpress.XtraGrid.Views.BandedGrid.BandedGridColumn With {.FieldName = "Ημ. Τροποποίησης", .Visible = True}
				Dim Col_14 As New DevExpress.XtraGrid.Views.BandedGrid.BandedGridColumn With {.FieldName = "Χρήστης Τροποποίησης", .Visible = True}

				' The two date columns come from the query as DATETIME values, so they are
				' formatted with date and time down to the second.
				Col_11.DisplayFormat.FormatType = DevExpress.Utils.FormatType.DateTime
				Col_11.DisplayFormat.FormatString = "dd/MM/yyyy HH:mm:ss"
				Col_13.DisplayFormat.FormatType = DevExpress.Utils.FormatType.DateTime
				Col_13.DisplayFormat.FormatString = "dd/MM/yyyy HH:mm:ss"

				' Band_0 groups the record's own fields and Band_1 groups the insert and modify
				' audit fields. VisibleIndex fixes their left-to-right order.
				Dim Band_0 As New DevExpress.XtraGrid.Views.BandedGrid.GridBand With {.Caption = "Στοιχεία Υλικών", .Name = "Στοιχεία Υλικών", .VisibleIndex = 0}
				Dim Band_1 As New DevExpress.XtraGrid.Views.BandedGrid.GridBand With {.Caption = "Στοιχεία Εγγραφής", .Name = "Στοιχεία Εγγραφής", .VisibleIndex = 1, .Visible = True}

				Band_0.ImageOptions.Image = My.Resources.ide_16x16
				Band_1.ImageOptions.Image = My.Resources.Record_Info_16x16

				' The view goes back into the collection that was cleared above, before its bands
				' and columns are attached.
				Grid_List.ViewCollection.Add(GV_List)
				GV_List.Bands.AddRange(New DevExpress.XtraGrid.Views.BandedGrid.GridBand() {Band_0, Band_1})
				Band_0.Columns.Add(Col_A0)
				Band_0.Columns.Add(Col_01)
				Band_0.Columns.Add(Col_02)
				Band_0.Columns.Add(Col_03)

				Band_1.Columns.Add(Col_11)
				Band_1.Columns.Add(Col_12)
				Band_1.Columns.Add(Col_13)
				Band_1.Columns.Add(Col_14)

				' The saved layout is looked up by form name and view name, the same pair that
				' FormClosing saves under. When nothing is stored, the call yields Nothing and the
				' default appearance below is applied.
				Dim LayOut As Byte() = Load_Grid_Layout(Me.Name, GV_List.Name)

				If LayOut IsNot Nothing Then

					Dim MemoryStream As System.IO.MemoryStream = New System.IO.MemoryStream(LayOut)

					' A restored layout already carries its widths, colours and summaries, so the
					' default styling in the Else branch is skipped entirely.
					GV_List.RestoreLayoutFromStream(MemoryStream)
				Else
					Band_0.AppearanceHeader.BackColor = Color.Aquamarine
					Band_1.AppearanceHeader.BackColor = Color.LightBlue

					' Runs after the two band colours are set, so each column header takes its
					' band's colour. The customization form draw handlers later reuse these
					' colours.
					For I = 0 To GV_List.Bands.Count - 1
						GV_List.Bands(I).AppearanceHeader.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
						GV_List.Bands(I).AppearanceHeader.FontStyleDelta = FontStyle.Bold

						For J = 0 To GV_List.Bands(I).Columns.Count - 1
							GV_List.Bands(I).Columns(J).AppearanceHeader.BackColor = GV_List.Bands(I).AppearanceHeader.BackColor
							GV_List.Bands(I).Columns(J).AppearanceHeader.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
						Next
					Next

					' Widths are scaled by MainForm.X_Ratio and converted implicitly to the
					' Integer Width. For example, with a ratio of 1.25, 70 * 1.25 = 87.5, which
					' rounds to the even integer 88.
					Col_A0.Width = 70 * MainForm.X_Ratio
					Col_01.Width = 110 * MainForm.X_Ratio
					Col_02.Width = 110 * MainForm.X_Ratio
					Col_03.Width = 60 * MainForm.X_Ratio
					Col_11.Width = 110 * MainForm.X_Ratio
					Col_12.Width = 110 * MainForm.X_Ratio
					Col_13.Width = 110 * MainForm.X_Ratio
					Col_14.Width = 110 * MainForm.X_Ratio

					GV_List.Columns("Ημ. Καταχώρησης").AppearanceCell.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
					GV_List.Columns("Ημ. Τροποποίησης").AppearanceCell.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center

					' Footer count of the "Κωδ." column. With 12 rows the footer reads "# 12 # ".
					GV_List.Columns("Κωδ.").Summary.Add(New DevExpress.XtraGrid.GridColumnSummaryItem(DevExpress.Data.SummaryItemType.Count, "Κωδ.", "# {0} # "))
					GV_List.GroupSummary.Clear()
					' The group footer gets the same count per group, shown because
					' GroupFooterShowMode makes footers visible on expanded groups.
					GV_List.GroupSummary.Add(New DevExpress.XtraGrid.GridGroupSummaryItem(DevExpress.Data.SummaryItemType.Count, "Κωδ.", GV_List.Columns("Κωδ."), "# {0} # "))
				End If
			End With

		Catch ex As Exception
			XtraMessageBox.Show(Me, "Μη Αναμενόμενο Σφάλμα (Fr_Arxikopoihsh_View_Main)." & vbNewLine &
								"Σφάλμα: " & ex.Message & " " & If(ex.InnerException IsNot Nothing, ex.InnerException.ToString(), ""),
								"Μήνυμα Σφάλματος",
								MessageBoxButtons.OK,
								MessageBoxIcon.Error)
		End Try
	End Sub

	Private Sub BTN_Refresh_Grid_ItemClick(sender As Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles BTN_Refresh.ItemClick

		Try
			' When the refresh is triggered from Restore Layout, the wait form is already open, so
			' it is only shown if it is not yet visible.
			If Not SplashScreenManager1.IsSplashFormVisible Then
				SplashScreenManager1.ShowWaitForm()
			End If

			SplashScreenManager1.SetWaitFormDescription("Ανανέωση λίστας σε εξέλιξη...")

			Fr_Load_SQL_Query()

		Catch ex As Exception
			XtraMessageBox.Show(Me, "Μη Αναμενόμενο Σφάλμα (BTN_Refresh_ItemClick)." & vbNewLine &
								"Σφάλμα: " & ex.Message & " " & If(ex.InnerException IsNot Nothing, ex.InnerException.ToString(), ""),
								"Μήνυμα Σφάλματος",
								MessageBoxButtons.OK,
								MessageBoxIcon.Error)
		Finally
			' This also closes a wait form opened by a caller such as Restore Layout, which is why
			' that caller checks visibility again before closing.
			If SplashScreenManager1.IsSplashFormVisible Then
				SplashScreenManager1.CloseWaitForm()
			End If
		End Try
	End Sub

	Private Sub Fr_Load_SQL_Query()

		Try
			' The enabled flag is turned into "T"/"F" to match the check editor's values, and
			' separate date and time fields are joined with a space and cast to DATETIME for the
			' two audit columns.
			Query_GV_List = "SELECT
                    nr01                        AS `Κωδ.`,
                    Styl                        AS `Στυλ`,
                    name                        AS `Περιγραφή`,
                    IF(enabled = '1', 'T', 'F') AS `Ενεργό`,

                    CAST(CONCAT(remfdate, ' ', remftime) AS DATETIME)   AS `Ημ. Καταχώρησης`,
                    remfuser                                            AS `Χρήστης Καταχώρησης`,
                    CAST(CONCAT(remdate, ' ', remtime) AS DATETIME)     AS `Ημ. Τροποποίησης`,
                    remuser                                             AS `Χρήστης Τροποποίησης`

                FROM [DEM_DB].m1_akoustika_ylika
                [%%WHERE%%]
                [%%HAVING%%]
                [%%GROUP%%]
                [%%ORDER%%]"

			Dim LSQL As String = Query_GV_List

			' Placeholders filled for the full list: no WHERE or HAVING, and rows sorted by styl.
			LSQL = LSQL.Replace("[%%WHERE%%]", "")
			LSQL = LSQL.Replace("[%%HAVING%%]", "")
			LSQL = LSQL.Replace("[%%GROUP%%]", "nr01")
			LSQL = LSQL.Replace("[%%ORDER%%]", "ORDER BY styl")

			If TMP_DataSet.Tables.Contains("View_Main") Then
				TMP_DataSet.Tables.Remove("View_Main")
			End If

			' RETURN_TABLE returns the result named "View_Main". That name is what the later
			' Select and ImportRow calls rely on.
			TMP_DataSet.Tables.Add(RETURN_TABLE(LSQL, "View_Main"))

			' The grid is rebound to the newly added table on every refresh, because the old table
			' object has been removed from the DataSet.
			Grid_List.DataSource = TMP_DataSet.Tables("View_Main")

		Catch ex As Exception
			XtraMessageBox.Show(Me, "Μη Αναμενόμενο Σφάλμα (Fr_Load_SQL_Query)." & vbNewLine &
								"Σφάλμα: " & ex.Message & " " & If(ex.InnerException IsNot Nothing, ex.InnerException.ToString(), ""),
								"Μήνυμα Σφάλματος",
								MessageBoxButtons.OK,
								MessageBoxIcon.Error)
		End Try
	End Sub

	Private Sub BTN_Restore_Layout_ItemClick(sender As Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles BTN_Restore_Layout.ItemClick

		Try
			If Not SplashScreenManager1.IsSplashFormVisible Then
				SplashScreenManager1.ShowWaitForm()
			End If

			SplashScreenManager1.SetWaitFormDescription("Επαναφορά Layout σε εξέλιξη...")

			Application.DoEvents()

			' Unchecking the toggles runs their CheckedChanged handlers, which clear the find text
			' and the column filters before the layout is reset.
			Chk_Show_Find.Checked = False
			Chk_Show_Row_Filters.Checked = False

			' Deleting every stored layout makes Fr_Arxikopoihsh_View_Main find none and fall back
			' to the default widths, colours and summaries.
			For Each View As DevExpress.XtraGrid.Views.BandedGrid.BandedGridView In Grid_List.ViewCollection
				Delete_Grid_Layout(Me.Name, View.Name)
			Next

			Fr_Arxikopoihsh_View_Main()

			' The view was rebuilt without data, so it is refilled through the refresh button.
			' That handler reuses the wait form shown above.
			BTN_Refresh.PerformClick()
		Catch ex As Exception
			' The wait form is closed before the error box so the box is not covered. The Finally
			' branch then checks visibility again before closing.
			If SplashScreenManager1.IsSplashFormVisible Then
				SplashScreenManager1.CloseWaitForm()
			End If

			XtraMessageBox.Show(Me, "Μη Αναμενόμενο Σφάλμα (BTN_Restore_Layout_ItemClick)." & vbNewLine &
								"Σφάλμα: " & ex.Message & " " & If(ex.InnerException IsNot Nothing, ex.InnerException.ToString(), ""),
								"Μήνυμα Σφάλματος",
								MessageBoxButtons.OK,
								MessageBoxIcon.Error)
		Finally
			If SplashScreenManager1.IsSplashFormVisible Then
				SplashScreenManager1.CloseWaitForm()
			End If
		End Try
	End Sub

	Private Sub Chk_Show_Find_CheckedChanged(sender As Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles Chk_Show_Find.CheckedChanged

		Try
			Select Case Chk_Show_Find.Checked
				Case True
					GV_List.OptionsFind.AlwaysVisible = True
					Find_Type.Visibility = DevExpress.XtraBars.BarItemVisibility.Always
				Case False
					' The find text is cleared before the panel is hidden, so a hidden panel does
					' not keep filtering rows.
					GV_List.FindFilterText = ""
					GV_List.OptionsFind.AlwaysVisible = False
					Find_Type.Visibility = DevExpress.XtraBars.BarItemVisibility.Never
			End Select
		Catch ex As Exception
			XtraMessageBox.Show(Me, "Μη Αναμενόμενο Σφάλμα (Chk_Show_Find_CheckedChanged)." & vbNewLine &
								"Σφάλμα: " & ex.Message & " " & If(ex.InnerException IsNot Nothing, ex.InnerException.ToString(), ""),
								"Μήνυμα Σφάλματος",
								MessageBoxButtons.OK,
								MessageBoxIcon.Error)
		End Try
	End Sub

	Private Sub Find_Type_EditValueChanged(sender As Object, e As EventArgs) Handles Find_Type.EditValueChanged

		' "1" puts the find panel in filter mode (non-matching rows hidden) and "2" in search mode
		' (matches highlighted). Any other value leaves the behaviour as it was.
		Dim STR As String = Find_Type.EditValue.ToString()

		Select Case STR

			Case "1"
				GV_List.OptionsFind.Behavior = DevExpress.XtraEditors.FindPanelBehavior.Filter

			Case "2"
				GV_List.OptionsFind.Behavior = DevExpress.XtraEditors.FindPanelBehavior.Search

		End Select
	End Sub

	Private Sub Chk_Show_Row_Filters_CheckedChanged(sender As Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles Chk_Show_Row_Filters.CheckedChanged

		Try
			Select Case Chk_Show_Row_Filters.Checked
				Case True
					LUE_Row_Filter.Visibility = DevExpress.XtraBars.BarItemVisibility.Always
					Pull_Down_Menu_Filters.Visibility = DevExpress.XtraBars.BarItemVisibility.Always
					' Showing the filter tools also turns on column filtering and the auto filter
					' row, and reapplies the expression of the saved filter currently selected in
					' the lookup.
					GV_List.OptionsCustomization.AllowFilter = True
					GV_List.OptionsView.ShowAutoFilterRow = True

					If LUE_Row_Filter.EditValue IsNot Nothing Then
						Dim DRV As DataRowView = REP_LUE_Row_Filter.GetDataSourceRowByKeyValue(LUE_Row_Filter.EditValue)
						GV_List.ActiveFilterString = DRV("Filter").ToString()
					End If

				Case False
					LUE_Row_Filter.Visibility = DevExpress.XtraBars.BarItemVisibility.Never
					Pull_Down_Menu_Filters.Visibility = DevExpress.XtraBars.BarItemVisibility.Never
					GV_List.OptionsCustomization.AllowFilter = False
					GV_List.OptionsView.ShowAutoFilterRow = False
					' Hiding the tools removes every column filter, so no hidden filter keeps rows
					' out of view.
					GV_List.ClearColumnsFilter()
			End Select
		Catch ex As Exception
			XtraMessageBox.Show(Me, "Μη Αναμενόμενο Σφάλμα (Chk_Show_Row_Filters_CheckedChanged)." & vbNewLine &
								"Σφάλμα: " & ex.Message & " " & If(ex.InnerException IsNot Nothing, ex.InnerException.ToString(), ""),
								"Μήνυμα Σφάλματος",
								MessageBoxButtons.OK,
								MessageBoxIcon.Error)
		End Try
	End Sub

	Private Sub Fr_Load_Row_Filters()

		Try
			' The first row is a fixed entry with key '-1' and an empty filter, so choosing it
			' clears the grid filter. UNION adds the saved filters of the current user for this
			' form, with both values passed through EscapeSTR.
			Dim LSQL As String = "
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

			If TMP_DataSet.Tables.Contains("Filters") Then
				TMP_DataSet.Tables.Remove("Filters")
			End If

			TMP_DataSet.Tables.Add(RETURN_TABLE(LSQL, "Filters"))

			' The lookup shows the filter name and uses "Κωδ." as its value, which
			' GetDataSourceRowByKeyValue later uses to find the row.
			REP_LUE_Row_Filter.DisplayMember = "Όνομα Φίλτρου"
			REP_LUE_Row_Filter.ValueMember = "Κωδ."
			REP_LUE_Row_Filter.DataSource = TMP_DataSet.Tables("Filters")

			REP_LUE_Row_Filter.PopulateColumns()
			' PopulateColumns creates the columns in query order ("Κωδ.", "Όνομα Φίλτρου",
			' "Filter"), so index 1 makes incremental search match on the name.
			REP_LUE_Row_Filter.AutoSearchColumnIndex = 1

			REP_LUE_Row_Filter.Columns("Κωδ.").Width = 15
			' The raw filter expression is kept in the data source but hidden from the drop-down.
			REP_LUE_Row_Filter.Columns("Filter").Visible = False

			' Clears the selection after every reload. Callers that want a filter selected set
			' EditValue again afterwards.
			LUE_Row_Filter.EditValue = Nothing

		Catch ex As Exception
			XtraMessageBox.Show(Me, "Μη Αναμενόμενο Σφάλμα (Fr_Load_Row_Filters)." & vbNewLine &
								"Σφάλμα: " & ex.Message & " " & If(ex.InnerException IsNot Nothing, ex.InnerException.ToString(), ""),
								"Μήνυμα Σφάλματος",
								MessageBoxButtons.OK,
								MessageBoxIcon.Error)
		End Try
	End Sub

	Private Sub LUE_Row_Filter_EditValueChanged(sender As Object, e As EventArgs) Handles LUE_Row_Filter.EditValueChanged

		Try
			' An empty selection removes any active grid filter.
			If LUE_Row_Filter.EditValue Is Nothing Then
				GV_List.ActiveFilterString = Nothing
				Exit Sub
			End If

			' The selected key is resolved to its row in the "Filters" table, and that row's
			' expression becomes the grid filter. The '-1' entry yields an empty string, which
			' removes the filter.
			Dim DRV As DataRowView = REP_LUE_Row_Filter.GetDataSourceRowByKeyValue(LUE_Row_Filter.EditValue)
			GV_List.ActiveFilterString = DRV("Filter").ToString()

		Catch ex As Exception
			XtraMessageBox.Show(Me, "Μη Αναμενόμενο Σφάλμα (LUE_Row_Filter_EditValueChanged)." & vbNewLine &
								"Σφάλμα: " & ex.Message & " " & If(ex.InnerException IsNot Nothing, ex.InnerException.ToString(), ""),
								"Μήνυμα Σφάλματος",
								MessageBoxButtons.OK,
								MessageBoxIcon.Error)
		End Try
	End Sub

	Private Sub BTN_Save_Filter_ItemClick(sender As Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles BTN_Save_Filter.ItemClick

		Try
			' Saving only makes sense when the grid currently has a filter expression.
			If GV_List.ActiveFilterString.ToString() = "" Then
				XtraMessageBox.Show(Me, "Δεν έχετε ορίσει κανένα φίλτρο.", "Μήνυμα Σφάλματος", MessageBoxButtons.OK, MessageBoxIcon.Error)
				Exit Sub
			End If

			Dim Result As Object = Nothing

			' The input box uses a plain TextEdit. Result stays Nothing when the box is cancelled,
			' so nothing is inserted.
			Dim TX As New TextEdit
			Dim Form As New XtraInputBoxArgs

			Form.Caption = "Νέο Φίλτρο"
			Form.Prompt = "Όνομα Φίλτρου:"
			Form.Editor = TX
			Form.DefaultButtonIndex = 0
			Result = XtraInputBox.Show(Form)

			If Result IsNot Nothing Then

				' Caps the name at 50 characters through String_Limit before it is stored.
				Result = String_Limit(Result.ToString, 50)

				' Type 'Filter', the user name and the form name are the same three values
				' Fr_Load_Row_Filters filters on, so the new row shows up in this form's list.
				DATABASE_UPDATE("INSERT INTO [DEM_DB].m0_settings_layout_filters (User, Form_Name, Type, Name, Value) VALUES (
'" & EscapeSTR(MainForm.Username) & "', 
'" & EscapeSTR(Me.Name) & "', 
'Filter', 
'" & EscapeSTR(Result.ToString) & "', 
'" & EscapeSTR(GV_List.ActiveFilterString) & "')")

				' Reloading is needed so the lookup contains the new row and its key.
				Fr_Load_Row_Filters()

				' The row is found by its display name, so if two saved filters share a name, the
				' one with the highest key, the newest, is selected. The name is passed through String_Limit before both the
				' insert and this lookup, so both use the same text.
				Dim DRV As DataRowView = Newest_Filter_Row(TMP_DataSet.Tables("Filters"), Result)

				' The found key is converted with CULng and set as EditValue. That fires
				' LUE_Row_Filter_EditValueChanged, which applies the saved expression.
				LUE_Row_Filter.EditValue = CULng(DRV("Κωδ."))

				XtraMessageBox.Show(Me, "Το νέο φίλτρο αποθηκεύτηκε επιτυχώς.", "Μήνυμα Ενημέρωσης", MessageBoxButtons.OK, MessageBoxIcon.Information)
			End If

		Catch ex As Exception
			XtraMessageBox.Show(Me, "Μη Αναμενόμενο Σφάλμα (BTN_Save_Filter_ItemClick)." & vbNewLine &
								"Σφάλμα: " & ex.Message & " " & If(ex.InnerException IsNot Nothing, ex.InnerException.ToString(), ""),
								"Μήνυμα Σφάλματος",
								MessageBoxButtons.OK,
								MessageBoxIcon.Error)
		End Try
	End Sub

	Private Sub BTN_Delete_Filter_ItemClick(sender As Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles BTN_Delete_Filter.ItemClick

		Try
			If LUE_Row_Filter.EditValue Is Nothing Then
				XtraMessageBox.Show(Me, "Δεν έχετε επιλέξει φίλτρο προς διαγραφή", "Μήνυμα Σφάλματος", MessageBoxButtons.OK, MessageBoxIcon.Error)
				Exit Sub
			End If

			' The key is resolved to its row only to show the filter's name in the confirmation.
			Dim DRV As DataRowView = REP_LUE_Row_Filter.GetDataSourceRowByKeyValue(LUE_Row_Filter.EditValue)
			Dim TMP_Name As String = DRV("Όνομα Φίλτρου").ToString()

			If XtraMessageBox.Show(Me, "Θέλετε να διαγράψετε το φίλτρο [" & TMP_Name & "] ?", "Μήνυμα Επιβεβαίωσης", MessageBoxButtons.YesNo, MessageBoxIcon.Question) = DialogResult.Yes Then
				' The row is deleted by its key, escaped and quoted like the other filter
				' statements.
				DATABASE_DELETE("DELETE FROM [DEM_DB].m0_settings_layout_filters WHERE nr01 = '" & EscapeSTR(LUE_Row_Filter.EditValue.ToString()) & "'")

				' The grid filter is cleared, and the reload that follows resets the lookup to no
				' selection.
				GV_List.ClearColumnsFilter()

				Fr_Load_Row_Filters()
			End If

		Catch ex As Exception
			XtraMessageBox.Show(Me, "Μη Αναμενόμενο Σφάλμα (BTN_Delete_Filter_ItemClick)." & vbNewLine &
								"Σφάλμα: " & ex.Message & " " & If(ex.InnerException IsNot Nothing, ex.InnerException.ToString(), ""),
								"Μήνυμα Σφάλματος",
								MessageBoxButtons.OK,
								MessageBoxIcon.Error)
		End Try
	End Sub

	Private Sub BTN_Update_Filter_ItemClick(sender As Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles BTN_Update_Filter.ItemClick

		Try
			' The '-1' entry is the fixed no-filter row and has no stored record, so it cannot be
			' updated or renamed.
			If LUE_Row_Filter.EditValue Is Nothing OrElse LUE_Row_Filter.EditValue.ToString = "-1" Then
				XtraMessageBox.Show(Me, "Δεν έχετε επιλέξει φίλτρο.", "Μήνυμα Σφάλματος", MessageBoxButtons.OK, MessageBoxIcon.Error)
				Exit Sub
			End If

			Dim TMP_Id As String = LUE_Row_Filter.EditValue.ToString()

			' Overwrites the stored expression of the selected filter with whatever filter is
			' active in the grid now.
			DATABASE_UPDATE("UPDATE [DEM_DB].m0_settings_layout_filters SET 
Value = '" & EscapeSTR(GV_List.ActiveFilterString) & "' WHERE nr01 = '" & EscapeSTR(TMP_Id) & "'")

			' The reload clears EditValue, so the same key is selected again right after, which
			' also reapplies the updated expression.
			Fr_Load_Row_Filters()

			LUE_Row_Filter.EditValue = CULng(TMP_Id)

			XtraMessageBox.Show(Me, "Ολοκληρώθηκε η ενημέρωση του επιλεγμένου φίλτρου.", "Μήνυμα Ενημέρωσης", MessageBoxButtons.OK, MessageBoxIcon.Information)
		Catch ex As Exception
			XtraMessageBox.Show(Me, "Μη Αναμενόμενο Σφάλμα (BTN_Update_Filter_ItemClick)." & vbNewLine &
								"Σφάλμα: " & ex.Message & " " & If(ex.InnerException IsNot Nothing, ex.InnerException.ToString(), ""),
								"Μήνυμα Σφάλματος",
								MessageBoxButtons.OK,
								MessageBoxIcon.Error)
		End Try
	End Sub

	Private Sub BTN_Rename_Filter_ItemClick(sender As Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles BTN_Rename_Filter.ItemClick
		Try

			If LUE_Row_Filter.EditValue Is Nothing OrElse LUE_Row_Filter.EditValue.ToString = "-1" Then
				XtraMessageBox.Show(Me, "Δεν έχετε επιλέξει φίλτρο.", "Μήνυμα Σφάλματος", MessageBoxButtons.OK, MessageBoxIcon.Error)
				Exit Sub
			End If

			Dim TMP_Id As String = LUE_Row_Filter.EditValue.ToString()

			Dim Result As Object = Nothing

			Dim TX As New TextEdit
			Dim Form As New XtraInputBoxArgs

			Form.Caption = "Μετονομασία Φίλτρου"
			Form.Prompt = "Νέο Όνομα Φίλτρου:"
			Form.Editor = TX
			Form.DefaultButtonIndex = 0
			Result = XtraInputBox.Show(Form)

			If Result IsNot Nothing Then

				' Same 50-character cap as when a filter is first saved.
				Result = String_Limit(Result.ToString, 50)

				' Only the name changes; the stored expression is kept.
				DATABASE_UPDATE("UPDATE [DEM_DB].m0_settings_layout_filters SET Name = '" & EscapeSTR(Result.ToString) & "' WHERE nr01 = '" & EscapeSTR(TMP_Id) & "'")

				Fr_Load_Row_Filters()

				' Reselects the renamed filter after the reload cleared the selection.
				LUE_Row_Filter.EditValue = CULng(TMP_Id)

				XtraMessageBox.Show(Me, "Ολοκληρώθηκε η μετονομασία του επιλεγμένου φίλτρου.", "Μήνυμα Ενημέρωσης", MessageBoxButtons.OK, MessageBoxIcon.Information)
			End If
		Catch ex As Exception
			XtraMessageBox.Show("Μη Αναμενόμενο Σφάλμα (BTN_Rename_Filter_ItemClick)." & vbNewLine & "Σφάλμα: " & ex.Message & " " & If(ex.InnerException IsNot Nothing, ex.InnerException.ToString(), ""), "Μήνυμα Σφάλματος", MessageBoxButtons.OK, MessageBoxIcon.Error)
		End Try
	End Sub

	Private Sub BTN_Export_XLS_ItemClick(sender As Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles BTN_Export_XLSX.ItemClick

		Try

			' DataSource is Nothing until the first refresh has bound a table.
			If GV_List.DataSource Is Nothing Then
				XtraMessageBox.Show(Me, "Η λίστα είναι άδεια.", "Μήνυμα Ενημέρωσης", MessageBoxButtons.OK, MessageBoxIcon.Information)
				Exit Sub
			End If

			'***************************************************************************************************************************

			Dim MSG As New MessageControl

			' Views.Count grows above one only when detail views are open. Otherwise MSG is never
			' shown, and its radio group keeps its default "1".
			If Grid_List.Views.Count > 1 Then

				Dim LooKFeell As New DevExpress.LookAndFeel.UserLookAndFeel(Me)
				LooKFeell.SetSkinStyle(DevExpress.LookAndFeel.SkinStyle.Bezier)

				Dim Res As DialogResult = DevExpress.XtraEditors.XtraDialog.Show(LooKFeell, MSG, "Εντοπίστηκαν Θυγατρικές Λίστες", MessageBoxButtons.OKCancel)

				If Res <> DialogResult.OK Then
					Exit Sub
				End If

			End If

			'***************************************************************************************************************************

			Dim DLG_SAVE_FILE As XtraSaveFileDialog = New XtraSaveFileDialog

			DLG_SAVE_FILE.Filter = "Excel Documents (.xlsx)|*.xlsx"
			DLG_SAVE_FILE.Title = "Αποθήκευση Αρχείου"
			DLG_SAVE_FILE.InitialDirectory = Environment.GetFolderPath(Environment.SpecialFolder.Desktop)

			With DLG_SAVE_FILE

				If .ShowDialog() = DialogResult.OK Then

					Dim OPT As New DevExpress.XtraPrinting.XlsxExportOptions
					OPT.SheetName = "Δεδομένα Λίστας"

					' ExportSettings.DefaultExportType is static, so the choice made here also
					' stays in effect for later exports. "1" gives a data-aware export and
					' anything else a WYSIWYG one.
					If MSG.RDG_Value = "1" Then
						DevExpress.Export.ExportSettings.DefaultExportType = DevExpress.Export.ExportType.DataAware
					Else
						DevExpress.Export.ExportSettings.DefaultExportType = DevExpress.Export.ExportType.WYSIWYG
					End If

					' This export goes through Grid_List, so it can include detail views, while
					' the DOCX and PDF exports go through GV_List only.
					Grid_List.ExportToXlsx(.FileName, OPT)

					' The file is offered for opening only if it is found on disk after the
					' export. Process.Start with the quoted path opens it in the program
					' associated with the extension.
					If Check_File_Exists(.FileName) Then

						If XtraMessageBox.Show(Me, "Επιτυχής εξαγωγή δεδομένων.
Θέλετε να ανοίξετε το αρχείο ?", "Μήνυμα Επιβεβαίωσης", MessageBoxButtons.YesNo, MessageBoxIcon.Question) = DialogResult.Yes Then
							Process.Start("""" & .FileName & """")
						End If
					End If
				End If
			End With

		Catch ex As Exception
			XtraMessageBox.Show(Me, "Σφάλμα κατά την εξαγωγή δεδομένων." & vbNewLine & vbNewLine & "Σφάλμα: " & ex.Message, "Μήνυμα Σφάλματος", MessageBoxButtons.OK, MessageBoxIcon.Warning)
		End Try
	End Sub

	Private Sub BTN_Export_DOCX_ItemClick(sender As Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles BTN_Export_DOCX.ItemClick

		Try

			If GV_List.DataSource Is Nothing Then
				XtraMessageBox.Show(Me, "Η λίστα είναι άδεια.", "Μήνυμα Ενημέρωσης", MessageBoxButtons.OK, MessageBoxIcon.Information)
				Exit Sub
			End If

			Dim DLG_SAVE_FILE As XtraSaveFileDialog = New XtraSaveFileDialog

			DLG_SAVE_FILE.Filter = "Word Documents (.docx)|*.docx"
			DLG_SAVE_FILE.Title = "Αποθήκευση Αρχείου"
			DLG_SAVE_FILE.InitialDirectory = Environment.GetFolderPath(Environment.SpecialFolder.Desktop)

			With DLG_SAVE_FILE

				If .ShowDialog() = DialogResult.OK Then

					' The view is written as one DOCX file, and each row keeps its height in the
					' document.
					Dim OPT As DevExpress.XtraPrinting.DocxExportOptions = New DevExpress.XtraPrinting.DocxExportOptions With {.ExportMode = DevExpress.XtraPrinting.DocxExportMode.SingleFile, .KeepRowHeight = True}

					GV_List.ExportToDocx(.FileName, OPT)

					If Check_File_Exists(.FileName) Then

						If XtraMessageBox.Show(Me, "Επιτυχής εξαγωγή δεδομένων.
Θέλετε να ανοίξετε το αρχείο ?", "Μήνυμα Επιβεβαίωσης", MessageBoxButtons.YesNo, MessageBoxIcon.Question) = DialogResult.Yes Then
							Process.Start("""" & .FileName & """")
						End If
					End If

				End If
			End With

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

			Dim DLG_SAVE_FILE As XtraSaveFileDialog = New XtraSaveFileDialog

			DLG_SAVE_FILE.Filter = "PDF Documents (.pdf)|*.pdf"
			DLG_SAVE_FILE.Title = "Αποθήκευση Αρχείου"
			DLG_SAVE_FILE.InitialDirectory = Environment.GetFolderPath(Environment.SpecialFolder.Desktop)

			With DLG_SAVE_FILE

				If .ShowDialog() = DialogResult.OK Then

					GV_List.ExportToPdf(.FileName)

					If Check_File_Exists(.FileName) Then

						If XtraMessageBox.Show(Me, "Επιτυχής εξαγωγή δεδομένων.
Θέλετε να ανοίξετε το αρχείο ?", "Μήνυμα Επιβεβαίωσης", MessageBoxButtons.YesNo, MessageBoxIcon.Question) = DialogResult.Yes Then
							Process.Start("""" & .FileName & """")
						End If
					End If

				End If
			End With

		Catch ex As Exception
			XtraMessageBox.Show(Me, "Σφάλμα κατά την εξαγωγή δεδομένων." & vbNewLine & vbNewLine & "Σφάλμα: " & ex.Message, "Μήνυμα Σφάλματος", MessageBoxButtons.OK, MessageBoxIcon.Warning)
		End Try
	End Sub

	Private Sub RibbonControl1_ShowCustomizationMenu(sender As Object, e As DevExpress.XtraBars.Ribbon.RibbonCustomizationMenuEventArgs) Handles RibbonControl1.ShowCustomizationMenu

		Try

			' Only the quick access toolbar's menu is touched. Its "Customization" entry is hidden
			' by comparing captions with the active localized string, so this works whatever the
			' UI language is.
			If e.HitInfo.HitTest = DevExpress.XtraBars.Ribbon.ViewInfo.RibbonHitTest.QAT_LINKS Then

				For Each BarItemLink1 As DevExpress.XtraBars.BarItemLink In e.CustomizationMenu.ItemLinks
					BarItemLink1.Visible = BarItemLink1.Caption <> DevExpress.XtraBars.Localization.BarLocalizer.Active.GetLocalizedString(DevExpress.XtraBars.Localization.BarString.Customization)
				Next
			End If
		Catch ex As Exception
		End Try
	End Sub

	Private Sub GV_List_CustomDrawBandHeader(sender As Object, e As DevExpress.XtraGrid.Views.BandedGrid.BandHeaderCustomDrawEventArgs) Handles GV_List.CustomDrawBandHeader

		Try

			' Colours are applied only when headers are drawn inside the customization form, so
			' hidden bands keep the colour they have in the grid.
			If e.Info.CustomizationForm AndAlso (e.Band IsNot Nothing And e.Band.AppearanceHeader.BackColor <> Color.Empty) Then

				e.Appearance.BackColor = e.Band.AppearanceHeader.BackColor
				e.Info.AllowColoring = True
			End If
		Catch ex As Exception
		End Try
	End Sub

	Private Sub GV_List_CustomDrawColumnHeader(sender As Object, e As DevExpress.XtraGrid.Views.Grid.ColumnHeaderCustomDrawEventArgs) Handles GV_List.CustomDrawColumnHeader

		Try

			' Same as the band handler, but for column headers listed in the customization form.
			If e.Info.CustomizationForm AndAlso (e.Column IsNot Nothing And e.Column.AppearanceHeader.BackColor <> Color.Empty) Then

				e.Appearance.BackColor = e.Column.AppearanceHeader.BackColor
				e.Info.AllowColoring = True
			End If
		Catch ex As Exception
		End Try
	End Sub

	Private Sub GV_List_CustomDrawFilterPanel(sender As Object, e As DevExpress.XtraGrid.Views.Base.CustomDrawObjectEventArgs)
		' The filter panel shows only while the list is filtered; these colours make that stand out.
		e.Appearance.BackColor = Color.LightYellow
		e.Appearance.ForeColor = Color.Blue
	End Sub

	Private Sub GV_List_PopupMenuShowing(sender As Object, e As DevExpress.XtraGrid.Views.Grid.PopupMenuShowingEventArgs) Handles GV_List.PopupMenuShowing

		Dim View As DevExpress.XtraGrid.Views.Grid.GridView = TryCast(sender, DevExpress.XtraGrid.Views.Grid.GridView)

		Try

			' The record menu replaces the default one only when the user right-clicks a cell of a
			' data row. Group rows have negative handles, so RowHandle > -1 excludes them.
			If e.MenuType = DevExpress.XtraGrid.Views.Grid.GridMenuType.Row AndAlso e.HitInfo.Column IsNot Nothing AndAlso e.HitInfo.RowHandle > -1 Then
				e.Menu.Items.Clear()
				' The check item starts from Copy_Headers_Enabled, so the choice survives the menu
				' being rebuilt.
				e.Menu.Items.Add(New DevExpress.Utils.Menu.DXMenuCheckItem("Ενεργοποίηση Κεφαλίδων", Copy_Headers_Enabled, My.Resources.grid_16x16, AddressOf OnHeaders_Enabled_ItemCheck))
				e.Menu.Items.Add(New DevExpress.Utils.Menu.DXMenuItem("Αντιγραφή", AddressOf OnCopy_PainText_ItemClick, My.Resources.copy_16x16))
				e.Menu.Items.Add(New DevExpress.Utils.Menu.DXMenuItem("Αντιγραφή (Formated)", AddressOf OnCopy_Formated_ItemClick, My.Resources.copy_16x16))

				Select Case View.Name.ToString()

					Case "View_Main"
						e.Menu.Items.Add(New DevExpress.Utils.Menu.DXMenuItem("Προσθήκη Υλικού", AddressOf On_add_GV_List, My.Resources.add_16x16) With {.BeginGroup = True})
						e.Menu.Items.Add(New DevExpress.Utils.Menu.DXMenuItem("Διαχείριση Υλικού", AddressOf On_Edit_GV_List, My.Resources.edit_16x16))
						' The delete entry is added disabled. Deletion is still reachable through
						' BTN_Remove_Record.
						e.Menu.Items.Add(New DevExpress.Utils.Menu.DXMenuItem("Διαγραφή Υλικού", AddressOf On_Remove_GV_List, My.Resources.remove_16x16) With {.Enabled = False})

				End Select
			End If

			If e.MenuType = DevExpress.XtraGrid.Views.Grid.GridMenuType.Column Then

				Select Case View.Name.ToString()

					Case "View_Main"
						' The column header menu loses its group and ungroup commands, but
						' grouping by dragging onto the group panel is still possible.
						e.Menu.Remove(DevExpress.XtraGrid.Localization.GridStringId.MenuColumnGroupBy)
						e.Menu.Remove(DevExpress.XtraGrid.Localization.GridStringId.MenuColumnUnGroup)

				End Select
			End If

		Catch ex As Exception
		End Try
	End Sub

	Private Sub GV_List_ShowCustomizationForm(sender As Object, e As EventArgs) Handles GV_List.ShowCustomizationForm

		GV_List.CustomizationForm.BackColor = Color.LightYellow
		GV_List.CustomizationForm.Text = "Διαχείριση Στηλών"
	End Sub

	Private Sub GV_List_CustomDrawFooterCell(sender As Object, e As DevExpress.XtraGrid.Views.Grid.FooterCellCustomDrawEventArgs) Handles GV_List.CustomDrawFooterCell

		Try
			' Only the visible "Κωδ." footer cell, which holds the count summary, is custom drawn.
			' The others use default drawing.
			If Not e.Column.Visible Then Exit Sub

			If Not {"Κωδ."}.Contains(e.Column.FieldName) Then Exit Sub

			' Draws a blue frame: the full cell is filled blue and an area 1 pixel smaller on each
			' side is filled with the header colour. For example, a 100x20 cell at (0,0) is
			' refilled at (1,1) with size 98x18. The summary text is then drawn on top.
			e.DefaultDraw()

			Dim Bounds As Rectangle = e.Bounds

			Bounds.Inflate(-1, -1)

			Dim fnt As Font = Footer_Font

			e.Graphics.FillRectangle(Brushes.Blue, e.Bounds)
			e.Graphics.FillRectangle(e.Cache.GetSolidBrush(e.Column.AppearanceHeader.BackColor), Bounds)
			e.Appearance.Font = fnt

			e.Appearance.DrawString(e.Cache, e.Info.DisplayText, Bounds)
			' Handled stops the grid from drawing the cell again over this drawing.
			e.Handled = True
		Catch ex As Exception
		End Try
	End Sub

	Private Sub GV_List_CustomDrawRowFooterCell(sender As Object, e As DevExpress.XtraGrid.Views.Grid.FooterCellCustomDrawEventArgs) Handles GV_List.CustomDrawRowFooterCell

		Try
			If Not e.Column.Visible Then Exit Sub

			If Not {"Κωδ."}.Contains(e.Column.FieldName) Then Exit Sub

			e.DefaultDraw()

			Dim Bounds As Rectangle = e.Bounds
			Bounds.Inflate(-1, -1)

			Dim fnt As Font = Footer_Font

			' The group footer cell uses the same frame drawing, but with a red border.
			e.Graphics.FillRectangle(Brushes.Red, e.Bounds)
			e.Graphics.FillRectangle(e.Cache.GetSolidBrush(e.Column.AppearanceHeader.BackColor), Bounds)
			e.Appearance.Font = fnt

			e.Appearance.DrawString(e.Cache, e.Info.DisplayText, Bounds)
			e.Handled = True
		Catch ex As Exception
		End Try
	End Sub

	Private Sub GV_List_DoubleClick(sender As Object, e As EventArgs) Handles GV_List.DoubleClick

		Try
			' Only a double-click on a row or a row cell opens the edit dialog. Clicks on headers,
			' footers or empty space are ignored.
			Dim eMouse As DevExpress.Utils.DXMouseEventArgs = TryCast(e, DevExpress.Utils.DXMouseEventArgs)
			Dim Info As DevExpress.XtraGrid.Views.Grid.ViewInfo.GridHitInfo = TryCast(sender, DevExpress.XtraGrid.Views.Grid.GridView).CalcHitInfo(eMouse.Location)

			If Info.InRow OrElse Info.InRowCell Then Call Fr_Edit_Record_GV_List()
		Catch ex As Exception
		End Try
	End Sub

	Private Sub OnHeaders_Enabled_ItemCheck(sender As Object, e As EventArgs)

		' Keeps both the field and the clipboard option in step with the menu item, so copies
		' include column headers only while the item is checked.
		If CType(sender, DevExpress.Utils.Menu.DXMenuCheckItem).Checked Then
			Copy_Headers_Enabled = True
			GV_List.OptionsClipboard.CopyColumnHeaders = DevExpress.Utils.DefaultBoolean.True
		Else
			Copy_Headers_Enabled = False
			GV_List.OptionsClipboard.CopyColumnHeaders = DevExpress.Utils.DefaultBoolean.False
		End If
	End Sub

	Private Sub OnCopy_PainText_ItemClick(sender As Object, e As EventArgs)

		Try
			Dim Grid As DevExpress.XtraGrid.Views.Grid.GridView = TryCast(Grid_List.FocusedView, DevExpress.XtraGrid.Views.Grid.GridView)

			' The clipboard mode is set on the view before each copy and stays set until the next
			' copy command changes it.
			Grid.OptionsClipboard.ClipboardMode = DevExpress.Export.ClipboardMode.PlainText
			Grid.CopyToClipboard()
		Catch ex As Exception
			XtraMessageBox.Show(Me, "Μη Αναμενόμενο Σφάλμα (OnCopy_PainText_ItemClick)." & vbNewLine &
								"Σφάλμα: " & ex.Message & " " & If(ex.InnerException IsNot Nothing, ex.InnerException.ToString(), ""),
								"Μήνυμα Σφάλματος",
								MessageBoxButtons.OK,
								MessageBoxIcon.Error)
		End Try
	End Sub

	Private Sub OnCopy_Formated_ItemClick(sender As Object, e As EventArgs)

		Try
			Dim Grid As DevExpress.XtraGrid.Views.Grid.GridView = TryCast(Grid_List.FocusedView, DevExpress.XtraGrid.Views.Grid.GridView)

			Grid.OptionsClipboard.ClipboardMode = DevExpress.Export.ClipboardMode.Formatted
			Grid.CopyToClipboard()
		Catch ex As Exception
			XtraMessageBox.Show(Me, "Μη Αναμενόμενο Σφάλμα (OnCopy_Formated_ItemClick)." & vbNewLine &
								"Σφάλμα: " & ex.Message & " " & If(ex.InnerException IsNot Nothing, ex.InnerException.ToString(), ""),
								"Μήνυμα Σφάλματος",
								MessageBoxButtons.OK,
								MessageBoxIcon.Error)
		End Try
	End Sub

	Private Sub On_add_GV_List(sender As Object, e As EventArgs)
		Call Fr_Add_Record_GV_List()
	End Sub

	Private Sub On_Edit_GV_List(sender As Object, e As EventArgs)
		Call Fr_Edit_Record_GV_List()
	End Sub

	Private Sub On_Remove_GV_List(sender As Object, e As EventArgs)
		Call Fr_Remove_Record_GV_List()
	End Sub

	Private Sub BTN_Add_Record_ItemClick(sender As Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles BTN_Add_Record.ItemClick

		Call Fr_Add_Record_GV_List()
	End Sub

	Private Sub Fr_Add_Record_GV_List()

		Try
			' Do_Edit False puts the shared dialog into insert mode.
			Settings_M1_Akoustika_Ylika_Add_Edit.Do_Edit = False

			If Settings_M1_Akoustika_Ylika_Add_Edit.ShowDialog() = DialogResult.OK Then
				' A positive Last_Inserted_ID is taken to mean the dialog stored a new row.
				If Settings_M1_Akoustika_Ylika_Add_Edit.Last_Inserted_ID > 0 Then

					Dim Inserted_ID As Integer = Settings_M1_Akoustika_Ylika_Add_Edit.Last_Inserted_ID
					Dim RowHandle As Integer = -1

					' Only the new row is queried and appended with ImportRow, so the rest of the
					' grid keeps its rows, sorting and grouping without a full refresh.
					Fr_Search_After_Add_Edit_GV_List(Inserted_ID)

					For Each R As DataRow In TMP_DataSet.Tables("View_Main_Edited_Rows").Rows
						TMP_DataSet.Tables("View_Main").ImportRow(R)
					Next

					' Finds the new row by the text of its "Κωδ." cell, starting from row 0. The
					' result is negative when the row is not visible, for example when a filter
					' hides it, and then nothing is focused.
					RowHandle = GV_List.LocateByDisplayText(0, GV_List.Columns("Κωδ."), Inserted_ID.ToString())

					If RowHandle >= 0 Then
						GV_List.ClearSelection()
						GV_List.SelectRow(RowHandle)
						GV_List.FocusedRowHandle = RowHandle
					End If

				End If
			End If

		Catch ex As Exception
			XtraMessageBox.Show(Me, "Μη Αναμενόμενο Σφάλμα (Fr_Add_Record_GV_List)." & vbNewLine &
								"Σφάλμα:  " & ex.Message & " " & If(ex.InnerException IsNot Nothing, ex.InnerException.ToString(), ""),
								"Μήνυμα Σφάλματος",
								MessageBoxButtons.OK,
								MessageBoxIcon.Error)
		Finally
			' The dialog's default form instance is disposed after every use. Visual Basic creates
			' a new instance on the next access, so each add or edit starts from a fresh form.
			Settings_M1_Akoustika_Ylika_Add_Edit.Dispose()
		End Try
	End Sub

	Private Sub Fr_Search_After_Add_Edit_GV_List(ID As Integer)

		Dim Q As String = Query_GV_List

		' The single-row query uses the same template with WHERE on nr01, GROUP BY nr01 and the
		' same ordering, so its columns match "View_Main".
		Q = Q.Replace("[%%WHERE%%]", "WHERE nr01 = " & ID)
		Q = Q.Replace("[%%HAVING%%]", "")
		Q = Q.Replace("[%%GROUP%%]", "GROUP BY nr01")
		Q = Q.Replace("[%%ORDER%%]", "ORDER BY styl")

		If TMP_DataSet.Tables.Contains("View_Main_Edited_Rows") Then
			TMP_DataSet.Tables.Remove("View_Main_Edited_Rows")
		End If

		TMP_DataSet.Tables.Add(RETURN_TABLE(Q, "View_Main_Edited_Rows"))
	End Sub

	Private Sub BTN_Edit_Record_ItemClick(sender As Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles BTN_Edit_Record.ItemClick

		Call Fr_Edit_Record_GV_List()
	End Sub

	Private Sub Fr_Edit_Record_GV_List()

		Dim ID As Integer = -1

		Try
			' Refuses to run before the first refresh, on an empty grid, with no focused data row,
			' or when the focused row has an empty code.
			If Query_GV_List = "" OrElse GV_List.RowCount < 1 OrElse GV_List.FocusedRowHandle < 0 OrElse GV_List.GetRowCellValue(GV_List.FocusedRowHandle, "Κωδ.").ToString() = "" Then
				XtraMessageBox.Show(Me, "Δεν έχετε επιλέξει εγγραφή.", "Μήνυμα Σφάλματος", MessageBoxButtons.OK, MessageBoxIcon.Warning)
				Exit Sub
			End If

			Dim TMP_RowHandle As Integer = GV_List.FocusedRowHandle

			' The code cell is converted implicitly to Integer. Until this line ID is still -1.
			ID = GV_List.GetRowCellValue(GV_List.FocusedRowHandle, "Κωδ.")

			' When Lock_Record_For_Edit returns False, the dialog is not opened. The Finally
			' branch below still runs on this and every other exit path.
			If Not Lock_Record_For_Edit(SQL_Table_Name, ID) Then
				Exit Sub
			End If

			Settings_M1_Akoustika_Ylika_Add_Edit.Do_Edit = True
			Settings_M1_Akoustika_Ylika_Add_Edit.Do_Edit_ID = ID

			If Settings_M1_Akoustika_Ylika_Add_Edit.ShowDialog() = DialogResult.OK Then

				Fr_Search_After_Add_Edit_GV_List(ID)

				' Each re-queried row replaces the ItemArray of the matching "View_Main" rows,
				' found with a filter such as "[Κωδ.] = 5". Because the rows are changed in place,
				' the bound grid updates without a reload.
				For Each R As DataRow In TMP_DataSet.Tables("View_Main_Edited_Rows").Rows
					Dim Rows() As DataRow = TMP_DataSet.Tables("View_Main").Select("[Κωδ.] = " & ID)

					For Each _R As DataRow In Rows
						Dim RowIndex As Integer = TMP_DataSet.Tables("View_Main").Rows.IndexOf(_R)

						If RowIndex >= 0 Then
							TMP_DataSet.Tables("View_Main").Rows(RowIndex).ItemArray = R.ItemArray
						End If
					Next

				Next
			End If

		Catch ex As Exception
			XtraMessageBox.Show(Me, "Μη Αναμενόμενο Σφάλμα (Fr_Edit_Record_GV_List)." & vbNewLine &
								"Σφάλμα: " & ex.Message & " " & If(ex.InnerException IsNot Nothing, ex.InnerException.ToString(), ""),
								"Μήνυμα Σφάλματος",
								MessageBoxButtons.OK,
								MessageBoxIcon.Error)
		Finally
			' Called on every exit, including the early exits, with whatever ID holds at that
			' point.
			Unlock_Record_After_Edit(SQL_Table_Name, ID)

			Settings_M1_Akoustika_Ylika_Add_Edit.Dispose()
		End Try
	End Sub

	Private Sub BTN_Remove_Record_ItemClick(sender As Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles BTN_Remove_Record.ItemClick
		Call Fr_Remove_Record_GV_List()
	End Sub

	Private Sub Fr_Remove_Record_GV_List()

		Dim ID As Integer = -1

		Try
			If Query_GV_List = "" OrElse GV_List.RowCount < 1 OrElse GV_List.FocusedRowHandle < 0 OrElse GV_List.GetRowCellValue(GV_List.FocusedRowHandle, "Κωδ.").ToString() = "" Then
				XtraMessageBox.Show(Me, "Δεν έχετε επιλέξει εγγραφή.", "Μήνυμα Σφάλματος", MessageBoxButtons.OK, MessageBoxIcon.Warning)
				Exit Sub
			End If

			Dim TMP_RowHandle As Integer = GV_List.FocusedRowHandle

			' As in edit, the code is read from the focused row and converted implicitly to
			' Integer.
			ID = GV_List.GetRowCellValue(GV_List.FocusedRowHandle, "Κωδ.")

			If Not Lock_Record_For_Edit(SQL_Table_Name, ID) Then
				Exit Sub
			End If

			' Deletion needs two confirmations. The record lock is released on every path.
			If XtraMessageBox.Show("Θέλετε να διαγράψετε τα στοιχεία του Υλικού [Κωδ. " & ID & "] και όλες τις συχετισμένες κινήσεις ?", "Μήνυμα Επιβεβαίωσης", MessageBoxButtons.YesNo, MessageBoxIcon.Question) = DialogResult.Yes Then

				If XtraMessageBox.Show("Η κίνηση είνα οριστική και αμετάκλητη. Θέλετε να προχωρήσετε ?", "Μήνυμα Επιβεβαίωσης", MessageBoxButtons.YesNo, MessageBoxIcon.Question) = DialogResult.Yes Then

					' The database row goes first. Then the local rows with the same code are
					' removed so the grid updates without a refresh.
					DATABASE_DELETE("DELETE FROM [DEM_DB]." & SQL_Table_Name & " WHERE nr01 = '" & ID & "'")

					Dim Rows() As DataRow = TMP_DataSet.Tables("View_Main").Select("[Κωδ.] = " & ID)
					For Each _R As DataRow In Rows
						TMP_DataSet.Tables("View_Main").Rows.Remove(_R)
					Next

					XtraMessageBox.Show(Me, "Η διαγραφή ολοκληρώθηκε επιτυχώς.", "Μήνυμα Ενημέρωσης", MessageBoxButtons.OK, MessageBoxIcon.Information)
				End If
			End If
			' The lock is released whether the user confirmed or declined either question.
			Unlock_Record_After_Edit(SQL_Table_Name, ID)

		Catch ex As Exception
			' The lock is released on error too, before the message is shown.
			Unlock_Record_After_Edit(SQL_Table_Name, ID)
			XtraMessageBox.Show(Me, "Μη Αναμενόμενο Σφάλμα (Fr_Remove_Record_GV_List). // ID = " & ID & vbNewLine &
								"Σφάλμα: " & ex.Message & " " & If(ex.InnerException IsNot Nothing, ex.InnerException.ToString(), ""),
								"Μήνυμα Σφάλματος",
								MessageBoxButtons.OK,
								MessageBoxIcon.Error)
		End Try
	End Sub

	'********************************************************************************************************************************

	Private Sub Settings_M1_Akoustika_Ylika_FormClosing(sender As Object, e As FormClosingEventArgs) Handles Me.FormClosing

		' Unchecking the toggles first clears the find text and column filters, so they are not
		' stored in the saved layout.
		Chk_Show_Find.Checked = False
		Chk_Show_Row_Filters.Checked = False

		' Each view's layout is saved under the form name and view name that
		' Fr_Arxikopoihsh_View_Main reads back. A failure on one view is ignored so closing goes
		' on.
		For Each View As Object In Grid_List.ViewCollection
			Try
				Dim Stream As New IO.MemoryStream()
				TryCast(View, DevExpress.XtraGrid.Views.BandedGrid.BandedGridView).SaveLayoutToStream(Stream)
				Save_Grid_Layout(Me.Name, TryCast(View, DevExpress.XtraGrid.Views.BandedGrid.BandedGridView).Name, Stream.ToArray())
			Catch ex As Exception
			End Try
		Next

		Me.Dispose()
	End Sub

	''' <summary>
	''' Check editor for the "Ενεργό" column. "T" shows as checked and "F" as unchecked, and
	''' AllowGrayed adds a third "Pending" state shown with the question icon.
	''' </summary>
	Private ReadOnly Grid_Image_Checkbox As DevExpress.XtraEditors.Repository.RepositoryItemCheckEdit = New DevExpress.XtraEditors.Repository.RepositoryItemCheckEdit With {.AllowGrayed = True, .ValueChecked = "T", .ValueUnchecked = "F", .ValueGrayed = "Pending", .Caption = "", .GlyphAlignment = DevExpress.Utils.HorzAlignment.Near, .ContentAlignment = DevExpress.Utils.HorzAlignment.Center}

	''' <summary>
	''' Dialog content for the XLSX export when detail views exist. It asks whether to export only
	''' the parent list or the parent with its detail lists. After the dialog closes, the export
	''' reads the answer through RDG_Value.
	''' </summary>
	Public Class MessageControl
		Inherits DevExpress.XtraEditors.XtraUserControl

		Private ReadOnly Question_Label1 As LabelControl = New DevExpress.XtraEditors.LabelControl
		Private ReadOnly Question_Label2 As LabelControl = New DevExpress.XtraEditors.LabelControl
		Private ReadOnly Question_Label3 As LabelControl = New DevExpress.XtraEditors.LabelControl
		Private ReadOnly Question_Label4 As LabelControl = New DevExpress.XtraEditors.LabelControl

		Private ReadOnly RDG_Type As RadioGroup = New DevExpress.XtraEditors.RadioGroup

		Public Sub New()

			' The layout control fills the user control and stacks the labels and radio group in
			' the order they are added below.
			Dim New_LayOut As New DevExpress.XtraLayout.LayoutControl With {.Dock = DockStyle.Fill}

			' ReadOnly fields may be assigned again inside the constructor, so these assignments
			' replace the instances created by the field initializers.
			Question_Label1 = New DevExpress.XtraEditors.LabelControl With {.Text = "Θέλετε να γίνει εξαγωγή μόνο της γονικής λίστας ή και όλων των θυγατρικών ?" & vbNewLine,
							   .AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.Vertical}

			Question_Label2 = New DevExpress.XtraEditors.LabelControl With {.Text = ""}

			' Starts at "1", so the parent-only choice is the default when the user just presses
			' OK.
			RDG_Type = New DevExpress.XtraEditors.RadioGroup With {.EditValue = "1"}

			Question_Label3 = New DevExpress.XtraEditors.LabelControl With {.Text = ""}

			Question_Label4 = New DevExpress.XtraEditors.LabelControl With {.Text = "*  Εξαγωγή θυγατρικών θα γίνει σε όσες έχετε κάνει Expand." & vbNewLine & "*  Αν θέλετε να κάνετε εξαγωγή μόνο σε θυγατρική λίστα μπορείτε να την κάνετe Maximaze." & vbNewLine, .AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.Vertical}
			Question_Label4.ForeColor = Color.Blue

			' The item values "1" and "2" are what RDG_Value returns and what the export handler
			' compares against.
			RDG_Type.Properties.Items.AddRange(New DevExpress.XtraEditors.Controls.RadioGroupItem() {New DevExpress.XtraEditors.Controls.RadioGroupItem With {.Description = "Γονική Λίστα", .Value = "1"}, New DevExpress.XtraEditors.Controls.RadioGroupItem With {.Description = "Γονική και Θυγατρικές Λίστες", .Value = "2"}})
			RDG_Type.Properties.Columns = 1

			New_LayOut.AddItem(String.Empty, Question_Label1)
			New_LayOut.AddItem(String.Empty, Question_Label2)
			New_LayOut.AddItem(" ", RDG_Type)
			New_LayOut.AddItem(String.Empty, Question_Label3)
			New_LayOut.AddItem("  ", Question_Label4)

			Me.Controls.Add(New_LayOut)

			' Sized by the same MainForm ratios used for the grid's column widths.
			Me.Height = 150 * MainForm.Y_Ratio
			Me.Width = 500 * MainForm.X_Ratio
		End Sub

		Public ReadOnly Property RDG_Value As String
			Get
				' Returns the selected radio value as text, "1" or "2".
				Return RDG_Type.EditValue.ToString()
			End Get
		End Property
	End Class
End Class
