Imports System.Drawing.Printing
Imports System.IO
Imports DevExpress.XtraEditors
Imports DevExpress.LookAndFeel
Imports DevExpress.XtraEditors.Controls
Imports DevExpress.XtraEditors.Repository
Imports DevExpress.XtraPrinting
Imports DevExpress.XtraGrid
Imports DevExpress.XtraGrid.Views.Base
Imports DevExpress.XtraGrid.Views.Grid
Imports DevExpress.Utils
Imports DevExpress.Utils.Menu
Imports DevExpress.XtraGrid.Columns
Imports DevExpress.XtraGrid.Views.Layout
Imports DevExpress.XtraGrid.Views.BandedGrid
Imports DevExpress.XtraLayout
Imports DevExpress.XtraEditors.Popup
Imports DevExpress.XlsExport
Imports DevExpress.Export

''' <summary>
''' Lists the application's users in a banded, read-only grid and lets the user filter, search,
''' copy, export and edit that list. Load runs in this order: register the check-box editor, load
''' the saved row filters, build the view, then refresh, which runs the SQL query and binds the
''' result. Fr_Decrypt_Passwords rewrites the password column of each fetched table before it
''' reaches the grid. All fetched tables live in TMP_DataSet, so every reload first removes the old
''' table of the same name. The view's layout is stored per form and view name when the form closes
''' and restored when the view is built again. Saved row filters are stored per user and form, and
''' are applied through the LUE_Row_Filter lookup.
''' </summary>
Public Class Settings_Users
	Private ReadOnly GR_Culture As Globalization.CultureInfo = Globalization.CultureInfo.CreateSpecificCulture("el-GR")
	Private ReadOnly US_Culture As Globalization.CultureInfo = Globalization.CultureInfo.CreateSpecificCulture("En-Us")
	''' <summary>
	''' Holds every table this form fetches: "View_Main" is the grid source, "View_Main_Edited_Rows"
	''' holds the one row fetched again after an edit, and "Filters" feeds the saved-filter lookup.
	''' </summary>
	Private ReadOnly TMP_DataSet As New DataSet
	''' <summary>
	''' Remembers whether copying includes column headers. The row context menu is rebuilt on every
	''' right-click, so its check item takes its initial state from this field.
	''' </summary>
	Private Copy_Headers_Enabled As Boolean = False
	''' <summary>
	''' Holds the query template with its [%%...%%] placeholders. Each caller fills the placeholders
	''' in a copy, so the template stays reusable for both the full refresh and the single-row
	''' refetch.
	''' </summary>
	Private Query_GV_List As String = ""
	Private SQL_Table_Name As String = "m0_users"
	''' <summary>
	''' Shared cell editor for the "Ενεργός" and "Δικαιώματα Admin" columns. It maps the string "T"
	''' to checked, "F" to unchecked and "Pending" to grayed. The list query only ever yields 'T' or
	''' 'F', so its rows never show the grayed image.
	''' </summary>
	Private ReadOnly Col_Grid_Image_Checkbox As New RepositoryItemCheckEdit With {
			.AllowGrayed = True,
			.ValueChecked = "T",
			.ValueUnchecked = "F",
			.ValueGrayed = "Pending",
			.Caption = "",
			.GlyphAlignment = DevExpress.Utils.HorzAlignment.Near,
			.ContentAlignment = DevExpress.Utils.HorzAlignment.Center}
	Public Sub New()
		InitializeComponent()
		AddHandler GV_List.CustomDrawFilterPanel, AddressOf GV_List_CustomDrawFilterPanel
	End Sub
	''' <summary>
	''' Content for the export dialog, offering a choice between the parent list alone (value "1")
	''' and the parent with its expanded child lists (value "2"). The blank labels only add vertical
	''' spacing in the layout.
	''' </summary>
	Public Class MessageControl
		Inherits XtraUserControl
		Private ReadOnly Question_Label1 As New LabelControl()
		Private ReadOnly Question_Label2 As New LabelControl()
		Private ReadOnly Question_Label3 As New LabelControl()
		Private ReadOnly Question_Label4 As New LabelControl()
		Private ReadOnly RDG_Type As New RadioGroup()
		Public Sub New()
			Dim LC As New LayoutControl With {
				.Dock = DockStyle.Fill
			}
			Question_Label1 = New LabelControl With {
				.Text = "Θέλετε να γίνει εξαγωγή μόνο της γονικής λίστας ή και όλων των θυγατρικών ?" & vbCrLf,
				.AutoSizeMode = LabelAutoSizeMode.Vertical
			}
			Question_Label2 = New LabelControl With {.Text = ""}
			RDG_Type = New RadioGroup With {.EditValue = "1"}
			Question_Label3 = New LabelControl With {.Text = ""}
			Question_Label4 = New LabelControl With {
				.Text = "*  Εξαγωγή θυγατρικών θα γίνει σε όσες έχετε κάνει Expand." & vbCrLf & "*  Αν θέλετε να κάνετε εξαγωγή μόνο σε θυγατρική λίστα μπορείτε να την κάνετe Maximaze." & vbCrLf,
				.AutoSizeMode = LabelAutoSizeMode.Vertical,
				.ForeColor = Color.Blue
			}
			Dim Item1 As New RadioGroupItem With {.Description = "Γονική Λίστα", .Value = "1"}
			Dim Item2 As New RadioGroupItem With {.Description = "Γονική και Θυγατρικές Λίστες", .Value = "2"}
			RDG_Type.Properties.Items.AddRange({Item1, Item2})
			RDG_Type.Properties.Columns = 1
			LC.AddItem(String.Empty, Question_Label1)
			LC.AddItem(String.Empty, Question_Label2)
			LC.AddItem(" ", RDG_Type)
			LC.AddItem(String.Empty, Question_Label3)
			LC.AddItem("  ", Question_Label4)
			Me.Controls.Add(LC)
			' Scales the base size by the main form's ratios. For example, an X_Ratio of 1.5 makes
			' the width 500 * 1.5 = 750 pixels.
			Me.Height = CInt(150 * MainForm.Y_Ratio)
			Me.Width = CInt(500 * MainForm.X_Ratio)
		End Sub
		''' <summary>
		''' Returns "1" or "2" from the radio group. It still reads "1" when the dialog was never
		''' shown, because the group starts with EditValue "1".
		''' </summary>
		Public ReadOnly Property RDG_Value As String
			Get
				Return RDG_Type.EditValue.ToString
			End Get
		End Property
	End Class
	''' <summary>
	''' The call order matters here. The check-box editor must be registered before the view's
	''' columns use it, and the view must exist before the refresh binds data to it. PerformClick
	''' raises BTN_Refresh's ItemClick, so loading goes through the same path as a manual refresh.
	''' </summary>
	Private Sub Settings_Users_Load(sender As Object, e As EventArgs) Handles MyBase.Load
		Try
			Application.DoEvents()

			Fr_Load_Defaults()
			Fr_Load_Row_Filters()
			Fr_Arxikopoihsh_View_Main()
			BTN_Refresh.PerformClick()

		Catch ex As Exception
			XtraMessageBox.Show(Me, "Μη Αναμενόμενο Σφάλμα (Settings_Users_Load)." & vbCrLf &
									"Σφάλμα: " & ex.Message & " " & If(ex.InnerException IsNot Nothing, ex.InnerException.ToString(), ""),
									"Μήνυμα Σφάλματος", MessageBoxButtons.OK, MessageBoxIcon.Error)
		End Try
	End Sub
	''' <summary>
	''' Sets the images and style of the shared check-box editor, then adds it to the grid's
	''' repository so columns can take it as ColumnEdit.
	''' </summary>
	Private Sub Fr_Load_Defaults()
		Try
			RibbonControl1.ShowToolbarCustomizeItem = False

			Col_Grid_Image_Checkbox.ImageOptions.ImageChecked = My.Resources.apply_16x16
			Col_Grid_Image_Checkbox.ImageOptions.ImageUnchecked = My.Resources.cancel_16x16
			Col_Grid_Image_Checkbox.ImageOptions.ImageGrayed = My.Resources.question_16x16
			Col_Grid_Image_Checkbox.CheckBoxOptions.Style = CheckBoxStyle.SvgCheckBox1
			Grid_List.RepositoryItems.Add(Col_Grid_Image_Checkbox)
		Catch ex As Exception
			XtraMessageBox.Show("Μη Αναμενόμενο Σφάλμα (Fr_Load_Defaults)." & vbCrLf &
									"Σφάλμα: " & ex.Message & " " & If(ex.InnerException IsNot Nothing, ex.InnerException.ToString(), ""),
									"Μήνυμα Σφάλματος", MessageBoxButtons.OK, MessageBoxIcon.Error)
		End Try
	End Sub
	''' <summary>
	''' Rebuilds the main view from nothing: it detaches the data, clears the views, columns and
	''' bands, then adds three bands with their columns. If a stored layout comes back, it restores
	''' that layout; otherwise it applies built-in colours, widths and a count summary. Both the
	''' form's load and the layout reset call it.
	''' </summary>
	Private Sub Fr_Arxikopoihsh_View_Main()
		Try
			' Detaches the data source and clears the view collection first, so the rebuilt
			' columns are not bound while they are being recreated.
			Grid_List.DataSource = Nothing
			Grid_List.ViewCollection.Clear()
			With GV_List
				' The name "View_Main" is the key under which the layout is saved and loaded, and
				' PopupMenuShowing matches on it. Renaming the view would orphan the saved layouts
				' and drop the custom menu items.
				.Name = "View_Main"
				.Columns.Clear()
				.Bands.Clear()

				' These flags make SaveLayoutToStream also store appearance, data settings such as
				' filters and sorting, and format rules. That is why FormClosing clears the find
				' text and column filters before it saves.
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
				' Filtering stays off until the row-filter checkbox turns it on, together with the
				' auto-filter row.
				.OptionsCustomization.AllowFilter = False
				.OptionsCustomization.AllowGroup = False
				.OptionsView.ShowButtonMode = ShowButtonModeEnum.ShowAlways	'Εμφάνιση κουμπιού expand detail
				.OptionsView.ColumnAutoWidth = False								'Αυτόματο πλάτος στηλών grid
				.OptionsView.RowAutoHeight = True										'Αυτόματο ύψος γραμμής στο grid
				.OptionsView.ColumnHeaderAutoHeight = DefaultBoolean.True	'Αυτόματο ύψος κεφαλίδας στο grid
				.OptionsView.ShowFooter = True										'Εμφάνιση σύνοψης δεδομένων στο grid
				.OptionsView.ShowGroupPanel = False									'Εμφάνιση γραμμής ομαδοποίησης στο grid
				.OptionsView.GroupFooterShowMode = Views.Grid.GroupFooterShowMode.VisibleIfExpanded
				.OptionsView.AllowCellMerge = False									'Συγχώνευση όμοιων Header
				.OptionsView.EnableAppearanceEvenRow = True						'Εμφάνιση χρωμάτων ζέβρας
				.OptionsMenu.ShowGroupSummaryEditorItem = False					'Αφαίρεση Menu επεξεργασίας ομαδοποιήσης Summary
				.OptionsMenu.ShowAddNewSummaryItem = DefaultBoolean.False							'Μπάρα επιλογής Summary
				.OptionsMenu.ShowSummaryItemMode = DefaultBoolean.False							'Μπάρα επιλογής Summary
				.OptionsMenu.EnableFooterMenu = False								'Αφαίρεση Menu footer
				.OptionsMenu.ShowConditionalFormattingItem = False								'Αφαίρεται το κουμπί για το conditional formating

				.OptionsFind.ShowFindButton = False
				.OptionsFind.AllowFindPanel = False
				.OptionsFind.ShowCloseButton = False
				.OptionsFind.Behavior = FindPanelBehavior.Filter
				.OptionsFind.ParserKind = DevExpress.Data.Filtering.FindPanelParserKind.And
				.OptionsBehavior.EditorShowMode = EditorShowMode.MouseDownFocused
				.OptionsBehavior.Editable = False
				.OptionsBehavior.ReadOnly = True
				' Cell-level multi-select lets the copy menu items copy any rectangular block of
				' cells, not only whole rows.
				.OptionsSelection.MultiSelect = True
				.OptionsSelection.MultiSelectMode = DevExpress.XtraGrid.Views.Grid.GridMultiSelectMode.CellSelect
				.OptionsClipboard.CopyColumnHeaders = DefaultBoolean.False
				.OptionsClipboard.PasteMode = PasteMode.Update


				' Each FieldName must equal a column alias in the SELECT of Fr_Load_SQL_Query,
				' since binding matches columns by these Greek names.
				Dim TMP_Col1 As New BandedGridColumn With {.FieldName = "Κωδ.",
																		 .Visible = True}

				Dim TMP_Col11 As New BandedGridColumn With {.FieldName = "Κωδ. Πήγασου",
																		 .Visible = True}

				Dim TMP_Col2 As New BandedGridColumn With {.FieldName = "Περιγραφή Χρήστη",
																		 .Visible = True}

				Dim TMP_Col3 As New BandedGridColumn With {.FieldName = "Όνομα Χρήστη",
																		 .Visible = True}

				Dim TMP_Col4 As New BandedGridColumn With {.FieldName = "Κωδικός Χρήστη",
																		 .Visible = True}

				Dim TMP_Col7 As New BandedGridColumn With {.FieldName = "Ενεργός",
																		 .Visible = True,
																		 .ColumnEdit = Col_Grid_Image_Checkbox}

				Dim TMP_Col7_02 As New BandedGridColumn With {.FieldName = "Δικαιώματα Admin",
																		 .Visible = True,
																		 .ColumnEdit = Col_Grid_Image_Checkbox}


				Dim TMP_Col5 As New BandedGridColumn With {.FieldName = "Ημ. Καταχώρησης",
																		 .Visible = True}
				Dim TMP_Col6 As New BandedGridColumn With {.FieldName = "Χρήστης Καταχώρησης",
																		 .Visible = True}
				Dim TMP_Col8 As New BandedGridColumn With {.FieldName = "Ημ. Τροποποίησης",
																		 .Visible = True}
				Dim TMP_Col9 As New BandedGridColumn With {.FieldName = "Χρήστης Τροποποίησης",
																		 .Visible = True}

				' The two date columns come from CAST(... AS DATETIME) in the query, so they are
				' formatted with both date and time down to the second.
				TMP_Col5.DisplayFormat.FormatType = DevExpress.Utils.FormatType.DateTime
				TMP_Col5.DisplayFormat.FormatString = "dd/MM/yyyy HH:mm:ss"
				TMP_Col8.DisplayFormat.FormatType = DevExpress.Utils.FormatType.DateTime
				TMP_Col8.DisplayFormat.FormatString = "dd/MM/yyyy HH:mm:ss"

				Dim TMP_Band1 As New GridBand With {.Caption = "Βασικά Στοιχεία",
																.Name = "Βασικά Στοιχεία",
																.VisibleIndex = 0}
				Dim TMP_Band2 As New GridBand With {.Caption = "Λοιπά Στοιχεία",
																.Name = "Λοίπά Στοιχεία",
																.VisibleIndex = 1}
				' The record-audit band starts hidden; the user can show it through column
				' customization, and a restored layout keeps that choice.
				Dim TMP_Band3 As New GridBand With {.Caption = "Στοιχεία Εγγραφής",
																.Name = "Στοιχεία Εγγραφής",
																.VisibleIndex = 2,
																.Visible = False}

				TMP_Band1.ImageOptions.Image = My.Resources.Doctor_16x16
				TMP_Band2.ImageOptions.Image = My.Resources.phone_16x16
				TMP_Band3.ImageOptions.Image = My.Resources.Record_Info_16x16

				' The view is added to the grid before its bands and columns are filled, so the
				' columns below belong to a view that is already attached.
				Grid_List.ViewCollection.Add(GV_List)
				GV_List.Bands.AddRange({TMP_Band1, TMP_Band2, TMP_Band3})
				TMP_Band1.Columns.Add(TMP_Col1)
				TMP_Band1.Columns.Add(TMP_Col11)
				TMP_Band1.Columns.Add(TMP_Col2)
				TMP_Band1.Columns.Add(TMP_Col3)
				TMP_Band1.Columns.Add(TMP_Col4)

				TMP_Band2.Columns.Add(TMP_Col7)
				TMP_Band2.Columns.Add(TMP_Col7_02)

				TMP_Band3.Columns.Add(TMP_Col5)
				TMP_Band3.Columns.Add(TMP_Col6)
				TMP_Band3.Columns.Add(TMP_Col8)
				TMP_Band3.Columns.Add(TMP_Col9)

				'Φόρτωση Layout
				Dim tempStream As Byte() = Mod_SQL_Functions.Load_Grid_Layout(Me.Name, .Name)
				' A stored layout replaces the defaults below, including colours, widths and the
				' summary. The defaults in the Else branch only apply when Load_Grid_Layout
				' returns Nothing.
				If tempStream IsNot Nothing Then
					Dim mstream As New IO.MemoryStream(tempStream)
					.RestoreLayoutFromStream(mstream)
				Else
					TMP_Band1.AppearanceHeader.BackColor = Color.Aquamarine
					TMP_Band2.AppearanceHeader.BackColor = Color.SkyBlue
					TMP_Band3.AppearanceHeader.BackColor = Color.LightBlue
					' Copies each band's header colour to the headers of its columns and centres
					' them, so each column reads as part of its band's colour block.
					For Band_Index As Integer = 0 To GV_List.Bands.Count - 1
						GV_List.Bands.Item(Band_Index).AppearanceHeader.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
						GV_List.Bands.Item(Band_Index).AppearanceHeader.FontStyleDelta = FontStyle.Bold
						For Column_Index As Integer = 0 To GV_List.Bands.Item(Band_Index).Columns.Count - 1
							GV_List.Bands.Item(Band_Index).Columns.Item(Column_Index).AppearanceHeader.BackColor = GV_List.Bands.Item(Band_Index).AppearanceHeader.BackColor
							GV_List.Bands.Item(Band_Index).Columns.Item(Column_Index).AppearanceHeader.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
						Next
					Next
					' Base widths are scaled by MainForm.X_Ratio. For example, "Περιγραφή Χρήστη"
					' at 300 with a ratio of 1.25 becomes 375 pixels; CInt rounds any fraction.
					.Columns("Κωδ.").Width = CInt(100 * MainForm.X_Ratio)
					.Columns("Κωδ. Πήγασου").Width = CInt(160 * MainForm.X_Ratio)
					.Columns("Περιγραφή Χρήστη").Width = CInt(300 * MainForm.X_Ratio)
					.Columns("Όνομα Χρήστη").Width = CInt(240 * MainForm.X_Ratio)
					.Columns("Κωδικός Χρήστη").Width = CInt(240 * MainForm.X_Ratio)
					.Columns("Ενεργός").Width = CInt(110 * MainForm.X_Ratio)
					.Columns("Δικαιώματα Admin").Width = CInt(110 * MainForm.X_Ratio)
					.Columns("Ημ. Καταχώρησης").Width = CInt(110 * MainForm.X_Ratio)
					.Columns("Χρήστης Καταχώρησης").Width = CInt(110 * MainForm.X_Ratio)
					.Columns("Ημ. Τροποποίησης").Width = CInt(110 * MainForm.X_Ratio)
					.Columns("Χρήστης Τροποποίησης").Width = CInt(110 * MainForm.X_Ratio)

					.Columns("Ημ. Καταχώρησης").AppearanceCell.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
					.Columns("Ημ. Τροποποίησης").AppearanceCell.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center

					' Adds a footer count on the "Κωδ." column; CustomDrawFooterCell then paints
					' that cell with a border. The text looks like "# 12 # " for 12 visible rows.
					.Columns("Κωδ.").Summary.Add(New GridColumnSummaryItem(DevExpress.Data.SummaryItemType.Count, "Κωδ.", "# {0} # "))

				End If
			End With
		Catch ex As Exception
			XtraMessageBox.Show(Me, "Μη Αναμενόμενο Σφάλμα (Fr_Arxikopoihsh_View_Main)." & vbCrLf &
									"Σφάλμα: " & ex.Message & " " & If(ex.InnerException IsNot Nothing, ex.InnerException.ToString(), ""),
									"Μήνυμα Σφάλματος", MessageBoxButtons.OK, MessageBoxIcon.Error)
		End Try
	End Sub
	''' <summary>
	''' Shows the wait form only if it is not already up, so a refresh started from Restore Layout
	''' reuses that window. The Finally block closes it in every case, including when
	''' Fr_Load_SQL_Query reports its own error.
	''' </summary>
	Private Sub BTN_Refresh_Grid_ItemClick(sender As Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles BTN_Refresh.ItemClick
		Try
			If SplashScreenManager1.IsSplashFormVisible = False Then SplashScreenManager1.ShowWaitForm()
			SplashScreenManager1.SetWaitFormDescription("Ανανέωση λίστας σε εξέλιξη...")

			Fr_Load_SQL_Query()

		Catch ex As Exception
			If SplashScreenManager1.IsSplashFormVisible = True Then SplashScreenManager1.CloseWaitForm()
			XtraMessageBox.Show(Me, "Μη Αναμενόμενο Σφάλμα (BTN_Refresh_ItemClick)." & vbCrLf &
									"Σφάλμα: " & ex.Message & " " & If(ex.InnerException IsNot Nothing, ex.InnerException.ToString(), ""),
									"Μήνυμα Σφάλματος", MessageBoxButtons.OK, MessageBoxIcon.Error)
		Finally
			If SplashScreenManager1.IsSplashFormVisible = True Then SplashScreenManager1.CloseWaitForm()
		End Try
	End Sub
	''' <summary>
	''' Builds the full list query by filling the template's placeholders. It fetches the table into
	''' "View_Main", rewrites the password column, and binds the table to the grid. Boolean columns
	''' become 'T' or 'F' for the check-box editor, and date and time pairs are joined into one
	''' DATETIME.
	''' </summary>
	Private Sub Fr_Load_SQL_Query()
		Try
			Query_GV_List = "SELECT
                    nr01                        AS `Κωδ.`,
                    peg_nr01                    AS `Κωδ. Πήγασου`,
                    nickname                    AS `Περιγραφή Χρήστη`,
                    username                    AS `Όνομα Χρήστη`,
                    password                    AS `Κωδικός Χρήστη`,
                    IF(enabled = 1, 'T', 'F')   AS `Ενεργός`,
                    IF(Admin = 1, 'T', 'F')     AS `Δικαιώματα Admin`,

                    CAST(CONCAT(remfdate, ' ', remftime) AS DATETIME)   AS `Ημ. Καταχώρησης`,
                    remfuser                                            AS `Χρήστης Καταχώρησης`,
                    CAST(CONCAT(remdate, ' ', remtime) AS DATETIME)     AS `Ημ. Τροποποίησης`,
                    remuser                                             AS `Χρήστης Τροποποίησης`
                FROM [DEM_DB].m0_users

                [%%WHERE%%]
                [%%HAVING%%]
                [%%GROUP%%]
                [%%ORDER%%]"


			Dim Query As String = Query_GV_List

			' A full refresh has no WHERE, HAVING or GROUP, and is ordered by nr01.
			' Fr_Search_After_Add_Edit_GV_List fills the same placeholders differently.
			Query = Query.Replace("[%%WHERE%%]", "")
			Query = Query.Replace("[%%HAVING%%]", "")
			Query = Query.Replace("[%%GROUP%%]", "")
			Query = Query.Replace("[%%ORDER%%]", "ORDER BY nr01")

			' A DataSet refuses two tables with the same name, so the previous "View_Main" must be
			' removed before the fresh one is added.
			If TMP_DataSet.Tables.Contains("View_Main") Then TMP_DataSet.Tables.Remove("View_Main")
			TMP_DataSet.Tables.Add(Mod_SQL_Functions.RETURN_TABLE(Query, "View_Main"))

			' The password column is rewritten before binding, so the grid never shows the stored
			' form.
			Fr_Decrypt_Passwords("View_Main")
			Grid_List.DataSource = TMP_DataSet.Tables("View_Main")
		Catch ex As Exception
			' Closes the wait form before showing the error, so the message box does not sit
			' behind it.
			If SplashScreenManager1.IsSplashFormVisible = True Then SplashScreenManager1.CloseWaitForm()
			XtraMessageBox.Show(Me, "Μη Αναμενόμενο Σφάλμα (Fr_Load_SQL_Query)." & vbCrLf &
									"Σφάλμα: " & ex.Message & " " & If(ex.InnerException IsNot Nothing, ex.InnerException.ToString(), ""),
									"Μήνυμα Σφάλματος", MessageBoxButtons.OK, MessageBoxIcon.Error)
		End Try
	End Sub
	''' <summary>
	''' For each row of the named table, replaces "Κωδικός Χρήστη" with the result of Fr_Decrypt_me.
	''' The second argument is 4 plus the row's "Κωδ. Πήγασου"; for example, 12 gives 16. If a "Κωδ.
	''' Πήγασου" cannot be converted by CLng, the exception reaches the caller's Catch.
	''' </summary>
	Private Sub Fr_Decrypt_Passwords(Table_Name As String)
		For Each row As DataRow In TMP_DataSet.Tables(Table_Name).Rows
			row.Item("Κωδικός Χρήστη") = Mod_Encrypt.Fr_Decrypt_me(row.Item("Κωδικός Χρήστη").ToString, 4 + CLng(row.Item("Κωδ. Πήγασου")))
		Next
	End Sub
	''' <summary>
	''' Resets the view to its built-in defaults. The stored layout of each view is deleted before
	''' Fr_Arxikopoihsh_View_Main runs; when Load_Grid_Layout then returns Nothing, the rebuild
	''' takes its default-appearance branch. The refresh is needed because the rebuild sets
	''' DataSource to Nothing.
	''' </summary>
	Private Sub BTN_Restore_Layout_ItemClick(sender As Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles BTN_Restore_Layout.ItemClick
		Try
			If SplashScreenManager1.IsSplashFormVisible = False Then SplashScreenManager1.ShowWaitForm()
			SplashScreenManager1.SetWaitFormDescription("Επαναφορά Layout σε εξέλιξη...")
			Application.DoEvents()
			'Απενεργοποίηση επιλογών εμφάνισης
			Chk_Show_Find.Checked = False
			Chk_Show_Row_Filters.Checked = False
			'Delete Grid Layout
			For Each View As BandedGridView In Grid_List.ViewCollection
				Mod_SQL_Functions.Delete_Grid_Layout(Me.Name, View.Name)
			Next
			Fr_Arxikopoihsh_View_Main()
			BTN_Refresh.PerformClick()
		Catch ex As Exception
			If SplashScreenManager1.IsSplashFormVisible = True Then SplashScreenManager1.CloseWaitForm()
			XtraMessageBox.Show(Me, "Μη Αναμενόμενο Σφάλμα (BTN_Restore_Layout_ItemClick)." & vbCrLf &
									"Σφάλμα: " & ex.Message & " " & If(ex.InnerException IsNot Nothing, ex.InnerException.ToString(), ""),
									"Μήνυμα Σφάλματος", MessageBoxButtons.OK, MessageBoxIcon.Error)
		Finally
			If SplashScreenManager1.IsSplashFormVisible = True Then SplashScreenManager1.CloseWaitForm()
		End Try
	End Sub
	''' <summary>
	''' Shows or hides the find panel, together with the Find_Type selector that switches between
	''' filter and search behaviour.
	''' </summary>
	Private Sub Chk_Show_Find_CheckedChanged(sender As Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles Chk_Show_Find.CheckedChanged
		Try
			Select Case Chk_Show_Find.Checked
				Case True
					With GV_List
						.OptionsFind.AlwaysVisible = True

						Find_Type.Visibility = DevExpress.XtraBars.BarItemVisibility.Always
					End With
				Case False
					With GV_List
						' Clears the find text when hiding the panel, so no hidden find filter
						' keeps rows out of the list.
						.FindFilterText = ""
						.OptionsFind.AlwaysVisible = False

						Find_Type.Visibility = DevExpress.XtraBars.BarItemVisibility.Never
					End With
			End Select
		Catch ex As Exception
			XtraMessageBox.Show(Me, "Μη Αναμενόμενο Σφάλμα (Chk_Show_Find_CheckedChanged)." & vbCrLf &
									"Σφάλμα: " & ex.Message & " " & If(ex.InnerException IsNot Nothing, ex.InnerException.ToString(), ""),
									"Μήνυμα Σφάλματος", MessageBoxButtons.OK, MessageBoxIcon.Error)
		End Try
	End Sub
	''' <summary>
	''' "1" hides rows that don't match the find text; "2" keeps all rows and only highlights the
	''' matches. Any other value leaves the behaviour unchanged.
	''' </summary>
	Private Sub Find_Type_EditValueChanged(sender As Object, e As EventArgs) Handles Find_Type.EditValueChanged
		Select Case Find_Type.EditValue.ToString
			Case "1"
				GV_List.OptionsFind.Behavior = FindPanelBehavior.Filter
			Case "2"
				GV_List.OptionsFind.Behavior = FindPanelBehavior.Search
		End Select
	End Sub
	''' <summary>
	''' Turning row filters on enables filtering and the auto-filter row, and shows the saved-filter
	''' lookup and menu. Turning them off hides all of these and clears every column filter.
	''' </summary>
	Private Sub Chk_Show_Row_Filters_CheckedChanged(sender As Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles Chk_Show_Row_Filters.CheckedChanged
		Try
			Select Case Chk_Show_Row_Filters.Checked
				Case True
					LUE_Row_Filter.Visibility = DevExpress.XtraBars.BarItemVisibility.Always
					Pull_Down_Menu_Filters.Visibility = DevExpress.XtraBars.BarItemVisibility.Always
					GV_List.OptionsCustomization.AllowFilter = True
					GV_List.OptionsView.ShowAutoFilterRow = True

					' Clearing the column filters when the option was turned off also dropped the
					' saved filter's effect, so the filter still selected in the lookup is applied
					' again here.
					If LUE_Row_Filter.EditValue IsNot Nothing Then
						Dim row_v As DataRowView
						row_v = REP_LUE_Row_Filter.GetDataSourceRowByKeyValue(LUE_Row_Filter.EditValue)
						GV_List.ActiveFilterString = row_v("Filter").ToString
					End If
				Case False
					LUE_Row_Filter.Visibility = DevExpress.XtraBars.BarItemVisibility.Never
					Pull_Down_Menu_Filters.Visibility = DevExpress.XtraBars.BarItemVisibility.Never
					GV_List.OptionsCustomization.AllowFilter = False
					GV_List.OptionsView.ShowAutoFilterRow = False
					GV_List.ClearColumnsFilter()
			End Select
		Catch ex As Exception
			XtraMessageBox.Show(Me, "Μη Αναμενόμενο Σφάλμα (Chk_Show_Row_Filters_CheckedChanged)." & vbCrLf &
									"Σφάλμα: " & ex.Message & " " & If(ex.InnerException IsNot Nothing, ex.InnerException.ToString(), ""),
									"Μήνυμα Σφάλματος", MessageBoxButtons.OK, MessageBoxIcon.Error)
		End Try
	End Sub
	''' <summary>
	''' Loads the current user's saved filters for this form into the "Filters" table and binds it
	''' to the lookup editor. The lookup's value is "Κωδ.", its displayed text is "Όνομα Φίλτρου",
	''' and the "Filter" column holds the filter string and is hidden.
	''' </summary>
	Private Sub Fr_Load_Row_Filters()
		Try
			' The UNION adds a fixed first row with key '-1', name "[Χωρίς Φίλτρο]" and an empty
			' filter string. Choosing it sets an empty ActiveFilterString, which removes any
			' filter. Update and Rename refuse this key.
			Dim Query_Filters As String = "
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
				  AND User = '" & Mod_Functions.EscapeSTR(MainForm.Username) & "'
				  AND Form_Name = '" & Me.Name & "'"

			If TMP_DataSet.Tables.Contains("Filters") Then TMP_DataSet.Tables.Remove("Filters")
			TMP_DataSet.Tables.Add(Mod_SQL_Functions.RETURN_TABLE(Query_Filters, "Filters"))

			REP_LUE_Row_Filter.DisplayMember = "Όνομα Φίλτρου"
			REP_LUE_Row_Filter.ValueMember = "Κωδ."
			REP_LUE_Row_Filter.DataSource = TMP_DataSet.Tables("Filters")
			REP_LUE_Row_Filter.PopulateColumns()
			' Incremental search in the lookup runs on column 1, the filter name, rather than on
			' the key.
			REP_LUE_Row_Filter.AutoSearchColumnIndex = 1
			REP_LUE_Row_Filter.Columns("Κωδ.").Width = 15
			REP_LUE_Row_Filter.Columns("Filter").Visible = False
			' Resetting the selection raises LUE_Row_Filter_EditValueChanged, which sets
			' ActiveFilterString to Nothing. Callers that want to keep a filter selected set
			' EditValue again after this call.
			LUE_Row_Filter.EditValue = Nothing
		Catch ex As Exception
			XtraMessageBox.Show(Me, "Μη Αναμενόμενο Σφάλμα (Fr_Load_Row_Filters)." & vbCrLf &
									"Σφάλμα: " & ex.Message & " " & If(ex.InnerException IsNot Nothing, ex.InnerException.ToString(), ""),
									"Μήνυμα Σφάλματος", MessageBoxButtons.OK, MessageBoxIcon.Error)
		End Try
	End Sub
	''' <summary>
	''' Applies the chosen saved filter by copying its "Filter" string into the view's
	''' ActiveFilterString. An empty selection clears the filter.
	''' </summary>
	Private Sub LUE_Row_Filter_EditValueChanged(sender As Object, e As EventArgs) Handles LUE_Row_Filter.EditValueChanged
		Try
			If LUE_Row_Filter.EditValue Is Nothing Then
				GV_List.ActiveFilterString = Nothing
			Else
				Dim row_v As DataRowView
				row_v = REP_LUE_Row_Filter.GetDataSourceRowByKeyValue(LUE_Row_Filter.EditValue)
				GV_List.ActiveFilterString = row_v("Filter").ToString
			End If
		Catch ex As Exception
			XtraMessageBox.Show(Me, "Μη Αναμενόμενο Σφάλμα (LUE_Row_Filter_EditValueChanged)." & vbCrLf &
									"Σφάλμα: " & ex.Message & " " & If(ex.InnerException IsNot Nothing, ex.InnerException.ToString(), ""),
									"Μήνυμα Σφάλματος", MessageBoxButtons.OK, MessageBoxIcon.Error)
		End Try
	End Sub
	''' <summary>
	''' Saves the current ActiveFilterString under a name the user enters. The name is cut to 50
	''' characters before the INSERT.
	''' </summary>
	Private Sub BTN_Save_Filter_ItemClick(sender As Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles BTN_Save_Filter.ItemClick
		Try
			If GV_List.ActiveFilterString.ToString = "" Then
				XtraMessageBox.Show(Me, "Δεν έχετε ορίσει κανένα φίλτρο.", "Μήνυμα Σφάλματος", MessageBoxButtons.OK, MessageBoxIcon.Error)
				Exit Sub
			End If

			Dim TextEdit As New TextEdit()
			Dim args = New XtraInputBoxArgs With {
				.Caption = "Νέο Φίλτρο",
				.Prompt = "Όνομα Φίλτρου:",
				.Editor = TextEdit,
				.DefaultButtonIndex = 0
			}

			Dim result = XtraInputBox.Show(args)
			If result IsNot Nothing Then
				' String_Limit caps the name at 50 characters, and Newest_Filter_Row below
				' searches for the name in this capped form.
				result = Mod_Functions.String_Limit(result.ToString, 50)
				Mod_SQL_Functions.DATABASE_UPDATE("INSERT INTO [DEM_DB].m0_settings_layout_filters (User, Form_Name, Type, Name, Value) VALUES (
'" & Mod_Functions.EscapeSTR(MainForm.Username) & "', 
'" & Me.Name & "', 
'Filter', 
'" & Mod_Functions.EscapeSTR(result.ToString) & "', 
'" & Mod_Functions.EscapeSTR(GV_List.ActiveFilterString) & "')")
				' Reloading resets the lookup, and with it the grid filter. Newest_Filter_Row then
				' picks the row just saved by its name, and selecting it re-applies the same
				' filter through EditValueChanged.
				Fr_Load_Row_Filters()
				Dim row_v As DataRowView = Newest_Filter_Row(TMP_DataSet.Tables("Filters"), result)
				LUE_Row_Filter.EditValue = CULng(row_v("Κωδ."))
				XtraMessageBox.Show(Me, "Το νέο φίλτρο αποθηκεύτηκε επιτυχώς.", "Μήνυμα Ενημέρωσης", MessageBoxButtons.OK, MessageBoxIcon.Information)
			End If
		Catch ex As Exception
			XtraMessageBox.Show(Me, "Μη Αναμενόμενο Σφάλμα (BTN_Save_Filter_ItemClick)." & vbCrLf &
									"Σφάλμα: " & ex.Message & " " & If(ex.InnerException IsNot Nothing, ex.InnerException.ToString(), ""),
									"Μήνυμα Σφάλματος", MessageBoxButtons.OK, MessageBoxIcon.Error)
		End Try
	End Sub
	''' <summary>
	''' Deletes the selected saved filter after a Yes/No confirmation that names it, then clears the
	''' grid's column filters and reloads the list.
	''' </summary>
	Private Sub BTN_Delete_Filter_ItemClick(sender As Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles BTN_Delete_Filter.ItemClick
		Try
			If LUE_Row_Filter.EditValue Is Nothing Then
				XtraMessageBox.Show(Me, "Δεν έχετε επιλέξει φίλτρο προς διαγραφή", "Μήνυμα Σφάλματος", MessageBoxButtons.OK, MessageBoxIcon.Error)
				Exit Sub
			End If
			Dim Filter_Data_Row As DataRowView = REP_LUE_Row_Filter.GetDataSourceRowByKeyValue(LUE_Row_Filter.EditValue)
			Dim Filter_Name As String = Filter_Data_Row.Item("Όνομα Φίλτρου").ToString
			Dim SQChoice As DialogResult = XtraMessageBox.Show(Me, "Θέλετε να διαγράψετε το φίλτρο [" & Filter_Name & "] ?", "Μήνυμα Επιβεβαίωσης", MessageBoxButtons.YesNo, MessageBoxIcon.Question)
			If SQChoice = DialogResult.Yes Then
				Mod_SQL_Functions.DATABASE_DELETE("DELETE FROM [DEM_DB].m0_settings_layout_filters WHERE nr01 = '" & LUE_Row_Filter.EditValue.ToString & "'")
				' The filter is cleared from the grid as well as from the database, so no rows
				' stay hidden by a filter that no longer exists.
				GV_List.ClearColumnsFilter()
				Fr_Load_Row_Filters()
			End If
		Catch ex As Exception
			XtraMessageBox.Show(Me, "Μη Αναμενόμενο Σφάλμα (BTN_Delete_Filter_ItemClick)." & vbCrLf &
									"Σφάλμα: " & ex.Message & " " & If(ex.InnerException IsNot Nothing, ex.InnerException.ToString(), ""),
									"Μήνυμα Σφάλματος", MessageBoxButtons.OK, MessageBoxIcon.Error)
		End Try
	End Sub
	''' <summary>
	''' Overwrites the selected saved filter's stored string with the current ActiveFilterString.
	''' The "-1" no-filter row and an empty selection are rejected.
	''' </summary>
	Private Sub BTN_Update_Filter_ItemClick(sender As Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles BTN_Update_Filter.ItemClick
		Try
			If LUE_Row_Filter.EditValue Is Nothing OrElse LUE_Row_Filter.EditValue.ToString = "-1" Then
				XtraMessageBox.Show(Me, "Δεν έχετε επιλέξει φίλτρο.", "Μήνυμα Σφάλματος", MessageBoxButtons.OK, MessageBoxIcon.Error)
				Exit Sub
			End If

			Dim Selected_Filter As String = LUE_Row_Filter.EditValue.ToString
			Mod_SQL_Functions.DATABASE_UPDATE("UPDATE [DEM_DB].m0_settings_layout_filters SET 
Value = '" & Mod_Functions.EscapeSTR(GV_List.ActiveFilterString) & "' WHERE nr01 = '" & Selected_Filter & "'")
			' The reload resets the lookup and clears the grid filter. Selecting the same key
			' again re-applies the just-saved string, so the grid looks unchanged to the user.
			Fr_Load_Row_Filters()
			LUE_Row_Filter.EditValue = CULng(Selected_Filter)

			XtraMessageBox.Show(Me, "Ολοκληρώθηκε η ενημέρωση του επιλεγμένου φίλτρου.", "Μήνυμα Ενημέρωσης", MessageBoxButtons.OK, MessageBoxIcon.Information)
		Catch ex As Exception
			XtraMessageBox.Show(Me, "Μη Αναμενόμενο Σφάλμα (BTN_Update_Filter_ItemClick)." & vbCrLf &
									"Σφάλμα: " & ex.Message & " " & If(ex.InnerException IsNot Nothing, ex.InnerException.ToString(), ""),
									"Μήνυμα Σφάλματος", MessageBoxButtons.OK, MessageBoxIcon.Error)
		End Try
	End Sub
	''' <summary>
	''' Renames the selected saved filter. The new name is cut to 50 characters, and the reload
	''' followed by the reselection keeps the same filter active.
	''' </summary>
	Private Sub BTN_Rename_Filter_ItemClick(sender As Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles BTN_Rename_Filter.ItemClick
		Try
			If LUE_Row_Filter.EditValue Is Nothing OrElse LUE_Row_Filter.EditValue.ToString = "-1" Then
				XtraMessageBox.Show(Me, "Δεν έχετε επιλέξει φίλτρο.", "Μήνυμα Σφάλματος", MessageBoxButtons.OK, MessageBoxIcon.Error)
				Exit Sub
			End If

			Dim Selected_Filter As String = LUE_Row_Filter.EditValue.ToString

			Dim TextEdit As New TextEdit()
			Dim args = New XtraInputBoxArgs With {
				.Caption = "Μετονομασία Φίλτρου",
				.Prompt = "Νέο Όνομα Φίλτρου:",
				.Editor = TextEdit,
				.DefaultButtonIndex = 0
			}
			Dim result = XtraInputBox.Show(args)
			If result IsNot Nothing Then
				result = Mod_Functions.String_Limit(result.ToString, 50)
				Mod_SQL_Functions.DATABASE_UPDATE("UPDATE [DEM_DB].m0_settings_layout_filters SET Name = '" & Mod_Functions.EscapeSTR(result.ToString) & "' WHERE nr01 = '" & Selected_Filter & "'")
				Fr_Load_Row_Filters()
				LUE_Row_Filter.EditValue = CULng(Selected_Filter)
				XtraMessageBox.Show(Me, "Ολοκληρώθηκε η μετονομασία του επιλεγμένου φίλτρου.", "Μήνυμα Ενημέρωσης", MessageBoxButtons.OK, MessageBoxIcon.Information)
			End If

		Catch ex As Exception
			XtraMessageBox.Show("Μη Αναμενόμενο Σφάλμα (BTN_Rename_Filter_ItemClick)." & vbNewLine & "Σφάλμα: " & ex.Message & " " & If(ex.InnerException IsNot Nothing, ex.InnerException.ToString(), ""), "Μήνυμα Σφάλματος", MessageBoxButtons.OK, MessageBoxIcon.Error)
		End Try
	End Sub
	''' <summary>
	''' Exports the grid to an .xlsx file. When detail views exist, the user first chooses a
	''' data-aware export of the parent only (choice "1") or a WYSIWYG export that includes the
	''' expanded children (choice "2"). After a successful save it offers to open the file.
	''' </summary>
	Private Sub BTN_Export_XLS_ItemClick(sender As Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles BTN_Export_XLSX.ItemClick
		Try
			If GV_List.DataSource Is Nothing Then
				XtraMessageBox.Show(Me, "Η λίστα είναι άδεια.", "Μήνυμα Ενημέρωσης", MessageBoxButtons.OK, MessageBoxIcon.Information)
				Exit Sub
			End If

			Dim Dialog As New MessageControl
			' The dialog is only shown when the grid holds more than the main view, which happens
			' once child lists have been expanded. Cancelling it aborts the export.
			If Grid_List.Views.Count > 1 Then
				Dim lf As New UserLookAndFeel(Me)
				lf.SetSkinStyle(SkinStyle.Bezier)
				If XtraDialog.Show(lf, Dialog, "Εντοπίστηκαν Θυγατρικές Λίστες", MessageBoxButtons.OKCancel) <> DialogResult.OK Then
					Exit Sub
				End If
			End If

			Dim SaveFileDialog1 As New XtraSaveFileDialog() With {
				.Filter = "Excel Documents (.xlsx)|*.xlsx",
				.Title = "Αποθήκευση Αρχείου",
				.InitialDirectory = Environment.GetFolderPath(Environment.SpecialFolder.Desktop)
			}
			If (SaveFileDialog1.ShowDialog = DialogResult.OK) Then
				Dim Export_Options As New XlsxExportOptions With {.SheetName = "Δεδομένα Λίστας"}
				' Without the dialog, RDG_Value stays "1", so the export is data-aware.
				' ExportSettings.DefaultExportType is a shared setting, so the chosen mode also
				' stays in effect for later exports.
				If Dialog.RDG_Value = "1" Then
					ExportSettings.DefaultExportType = ExportType.DataAware
				Else
					ExportSettings.DefaultExportType = ExportType.WYSIWYG
				End If
				Grid_List.ExportToXlsx(SaveFileDialog1.FileName, Export_Options)
				If Mod_Functions.Check_File_Exists(SaveFileDialog1.FileName) Then
					If XtraMessageBox.Show("Επιτυχής εξαγωγή δεδομένων." & vbCrLf &
												  "Θέλετε να ανοίξετε το αρχείο ?", "Μήνυμα Επιβεβαίωσης", MessageBoxButtons.YesNo, MessageBoxIcon.Question) = DialogResult.Yes Then
						' The path is wrapped in quotes so a path with spaces is passed as one
						' argument. The file then opens in whatever program the system associates
						' with it.
						Process.Start("""" & SaveFileDialog1.FileName & """")
					End If
				End If
			End If
		Catch ex As Exception
			XtraMessageBox.Show("Σφάλμα κατά την εξαγωγή δεδομένων." &
									  vbCrLf & vbCrLf & "Σφάλμα: " & ex.Message, "Μήνυμα Σφάλματος", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
		End Try
	End Sub
	''' <summary>
	''' Exports only the main view to a single .docx file, keeping row heights, and offers to open
	''' the file if Check_File_Exists confirms it was written.
	''' </summary>
	Private Sub BTN_Export_DOCX_ItemClick(sender As Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles BTN_Export_DOCX.ItemClick
		Try
			If GV_List.DataSource Is Nothing Then
				XtraMessageBox.Show(Me, "Η λίστα είναι άδεια.", "Μήνυμα Ενημέρωσης", MessageBoxButtons.OK, MessageBoxIcon.Information)
				Exit Sub
			End If

			Dim SaveFileDialog1 As New XtraSaveFileDialog With {
				.Filter = "Word Documents (.docx)|*.docx",
				.Title = "Αποθήκευση Αρχείου",
				.InitialDirectory = Environment.GetFolderPath(Environment.SpecialFolder.Desktop)
			}
			If SaveFileDialog1.ShowDialog = DialogResult.OK Then
				' SingleFile mode writes the whole list as one continuous document instead of
				' splitting it by pages.
				Dim Exporting_Options As New DocxExportOptions With {.ExportMode = DocxExportMode.SingleFile, .KeepRowHeight = True}
				GV_List.ExportToDocx(SaveFileDialog1.FileName, Exporting_Options)
				If Mod_Functions.Check_File_Exists(SaveFileDialog1.FileName) Then
					If XtraMessageBox.Show(Me, "Επιτυχής εξαγωγή δεδομένων." & vbCrLf &
												  "Θέλετε να ανοίξετε το αρχείο ?", "Μήνυμα Επιβεβαίωσης", MessageBoxButtons.YesNo, MessageBoxIcon.Question) = DialogResult.Yes Then
						Process.Start("""" & SaveFileDialog1.FileName & """")
					End If
				End If
			End If
		Catch ex As Exception
			XtraMessageBox.Show(Me, "Σφάλμα κατά την εξαγωγή δεδομένων." &
									  vbCrLf & vbCrLf & "Σφάλμα: " & ex.Message, "Μήνυμα Σφάλματος", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
		End Try
	End Sub
	''' <summary>
	''' Exports the main view to a PDF with default options, then offers to open it as the other
	''' exports do.
	''' </summary>
	Private Sub BTN_Export_PDF_ItemClick(sender As Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles BTN_Export_PDF.ItemClick
		Try
			If GV_List.DataSource Is Nothing Then
				XtraMessageBox.Show(Me, "Η λίστα είναι άδεια.", "Μήνυμα Ενημέρωσης", MessageBoxButtons.OK, MessageBoxIcon.Information)
				Exit Sub
			End If

			Dim SaveFileDialog1 As New XtraSaveFileDialog With {
				.Filter = "PDF Documents (.pdf)|*.pdf",
				.Title = "Αποθήκευση Αρχείου",
				.InitialDirectory = Environment.GetFolderPath(Environment.SpecialFolder.Desktop)
			}
			If SaveFileDialog1.ShowDialog = DialogResult.OK Then
				GV_List.ExportToPdf(SaveFileDialog1.FileName)
				If Mod_Functions.Check_File_Exists(SaveFileDialog1.FileName) Then
					If XtraMessageBox.Show(Me, "Επιτυχής εξαγωγή δεδομένων." & vbCrLf &
												  "Θέλετε να ανοίξετε το αρχείο ?", "Μήνυμα Επιβεβαίωσης", MessageBoxButtons.YesNo, MessageBoxIcon.Question) = DialogResult.Yes Then
						Process.Start("""" & SaveFileDialog1.FileName & """")
					End If
				End If
			End If
		Catch ex As Exception
			XtraMessageBox.Show(Me, "Σφάλμα κατά την εξαγωγή δεδομένων." &
									  vbCrLf & vbCrLf & "Σφάλμα: " & ex.Message, "Μήνυμα Σφάλματος", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
		End Try
	End Sub
	''' <summary>
	''' Hides the "minimize the ribbon" entry in the quick access toolbar's drop-down. The entry is
	''' found by comparing its caption with the active localized string, so the match works in any
	''' UI language. Errors are ignored so the menu still opens.
	''' </summary>
	Private Sub RibbonControl1_ShowCustomizationMenu(sender As Object, e As DevExpress.XtraBars.Ribbon.RibbonCustomizationMenuEventArgs) Handles RibbonControl1.ShowCustomizationMenu
		Try
			If e.HitInfo.HitTest = DevExpress.XtraBars.Ribbon.ViewInfo.RibbonHitTest.QatToDownButton Then
				For Each link As DevExpress.XtraBars.BarItemLink In e.CustomizationMenu.ItemLinks
					link.Visible = link.Caption <> DevExpress.XtraBars.Localization.BarLocalizer.Active.GetLocalizedString(DevExpress.XtraBars.Localization.BarString.QuickAccessToolbarMinimizeRibbonItem)
				Next
			End If
		Catch ex As Exception

		End Try
	End Sub
	''' <summary>
	''' In the column customization form, paints each band header with the band's own back colour,
	''' so hidden bands keep the colour they have in the grid.
	''' </summary>
	Private Sub GV_List_CustomDrawBandHeader(sender As Object, e As BandHeaderCustomDrawEventArgs) Handles GV_List.CustomDrawBandHeader
		'Show Band Color on form adjust
		Try
			If e.Info.CustomizationForm AndAlso (e.Band IsNot Nothing And e.Band.AppearanceHeader.BackColor <> Color.Empty) Then
				e.Appearance.BackColor = e.Band.AppearanceHeader.BackColor
				e.Info.AllowColoring = True
			End If
		Catch ex As Exception

		End Try
	End Sub
	Private Sub GV_List_CustomDrawColumnHeader(sender As Object, e As DevExpress.XtraGrid.Views.Grid.ColumnHeaderCustomDrawEventArgs) Handles GV_List.CustomDrawColumnHeader
		'Show Column Color on form adjust
		Try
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
	''' <summary>
	''' For a right-click on a data cell, replaces the default row menu with a header toggle, two
	''' copy commands and the user commands of "View_Main". For the column-header menu, removes the
	''' best-fit and grouping entries.
	''' </summary>
	Private Sub GV_List_PopupMenuShowing(sender As Object, e As DevExpress.XtraGrid.Views.Grid.PopupMenuShowingEventArgs) Handles GV_List.PopupMenuShowing
		Dim TMP_View_List As GridView = TryCast(sender, GridView)
		Try
			' A non-negative row handle means a real data row. Group rows and the auto-filter row
			' have negative handles, so right-clicking them keeps the default menu.
			If e.MenuType = Views.Grid.GridMenuType.Row AndAlso e.HitInfo.Column IsNot Nothing AndAlso e.HitInfo.RowHandle > -1 Then
				e.Menu.Items.Clear()
				' The check item starts from Copy_Headers_Enabled, since this menu is built anew
				' each time and cannot keep its own state.
				e.Menu.Items.Add(New DXMenuCheckItem("Ενεργοποίηση Κεφαλίδων",
																 Copy_Headers_Enabled,
																 My.Resources.grid_16x16,
																 AddressOf OnHeaders_Enabled_ItemCheck))
				e.Menu.Items.Add(New DevExpress.Utils.Menu.DXMenuItem("Αντιγραφή",
																						New EventHandler(AddressOf OnCopy_PainText_ItemClick),
																						My.Resources.copy_16x16))
				e.Menu.Items.Add(New DevExpress.Utils.Menu.DXMenuItem("Αντιγραφή (Formated)",
																						New EventHandler(AddressOf OnCopy_Formated_ItemClick),
																						My.Resources.copy_16x16))
				Select Case TMP_View_List.Name
					Case "View_Main"
						e.Menu.Items.Add(New DevExpress.Utils.Menu.DXMenuItem("Προσθήκη Χρήστη",
																							New EventHandler(AddressOf On_add_GV_List), My.Resources.add_16x16) With {.Enabled = False, .BeginGroup = True})
						e.Menu.Items.Add(New DevExpress.Utils.Menu.DXMenuItem("Διαχείριση Χρήστη",
																							New EventHandler(AddressOf On_Edit_GV_List), My.Resources.edit_16x16))
						e.Menu.Items.Add(New DevExpress.Utils.Menu.DXMenuItem("Διαγραφή Χρήστη",
																							New EventHandler(AddressOf On_Remove_GV_List), My.Resources.remove_16x16) With {.Enabled = False})
				End Select

			End If
			' Grouping is switched off for this view, so the group and ungroup entries are removed
			' together with the best-fit entries.
			If e.MenuType = Views.Grid.GridMenuType.Column Then
				Select Case TMP_View_List.Name
					Case "View_Main"
						e.Menu.Remove(DevExpress.XtraGrid.Localization.GridStringId.MenuColumnBestFit)
						e.Menu.Remove(DevExpress.XtraGrid.Localization.GridStringId.MenuColumnBestFitAllColumns)
						e.Menu.Remove(DevExpress.XtraGrid.Localization.GridStringId.MenuColumnGroupByThisColumn)
						e.Menu.Remove(DevExpress.XtraGrid.Localization.GridStringId.MenuColumnUnGroup)
				End Select
			End If
		Catch ex As Exception
		End Try
	End Sub
	''' <summary>
	''' Gives the column customization form a yellow background and a Greek title each time it
	''' opens.
	''' </summary>
	Private Sub GV_List_ShowCustomizationForm(sender As Object, e As EventArgs) Handles GV_List.ShowCustomizationForm
		GV_List.CustomizationForm.BackColor = Color.LightYellow
		GV_List.CustomizationForm.Text = "Διαχείριση Στηλών"
	End Sub
	''' <summary>
	''' Redraws only the footer cell of the visible "Κωδ." column. It paints the whole cell blue,
	''' then fills the area shrunk by 1 pixel with the column's header colour, which leaves a
	''' 1-pixel blue frame; the count text is then drawn in bold Tahoma 10.
	''' </summary>
	Private Sub GV_List_CustomDrawFooterCell(sender As Object, e As DevExpress.XtraGrid.Views.Grid.FooterCellCustomDrawEventArgs) Handles GV_List.CustomDrawFooterCell
		Try
			If Not e.Column.Visible Then Exit Sub
			Dim IncludeColumn() As String = {"Κωδ."}
			If Not IncludeColumn.Contains(e.Column.FieldName) Then Exit Sub
			e.DefaultDraw()
			Dim bounds As Rectangle = e.Bounds
			' Inflate(-1, -1) shrinks the rectangle by 1 pixel on every side. For example, bounds
			' of 100 by 20 at (0, 0) become 98 by 18 at (1, 1).
			bounds.Inflate(-1, -1)
			Using font As New Font("Tahoma", 10, FontStyle.Bold), backBrush As New SolidBrush(e.Column.AppearanceHeader.BackColor)
				e.Graphics.FillRectangle(Brushes.Blue, e.Bounds)
				e.Graphics.FillRectangle(backBrush, bounds)
				e.Appearance.Font = font
				e.Appearance.DrawString(e.Cache, e.Info.DisplayText, bounds)
			End Using
			' Handled stops the grid from painting over the custom drawing.
			e.Handled = True
		Catch ex As Exception
		End Try
	End Sub
	Private Sub GV_List_CustomDrawRowFooterCell(sender As Object, e As DevExpress.XtraGrid.Views.Grid.FooterCellCustomDrawEventArgs) Handles GV_List.CustomDrawRowFooterCell
	End Sub
	''' <summary>
	''' Opens the edit dialog only when the double-click lands on a row or a cell. Clicks on
	''' headers, footers or empty space are ignored.
	''' </summary>
	Private Sub GV_List_DoubleClick(sender As Object, e As EventArgs) Handles GV_List.DoubleClick
		Try
			Dim EVA As DXMouseEventArgs = TryCast(e, DXMouseEventArgs)
			Dim hi As Views.Grid.ViewInfo.GridHitInfo = TryCast(sender, GridView).CalcHitInfo(EVA.Location)
			If hi.InRow = True OrElse hi.InRowCell = True Then
				Fr_Edit_Record_GV_List()
			End If
		Catch ex As Exception
		End Try
	End Sub
	''' <summary>
	''' Keeps the field and the view's CopyColumnHeaders in step with the menu item's Checked state,
	''' so the next menu and the next copy both follow it.
	''' </summary>
	Private Sub OnHeaders_Enabled_ItemCheck(sender As Object, e As EventArgs)
		Dim Check_Item As DXMenuCheckItem = TryCast(sender, DXMenuCheckItem)
		If Check_Item.Checked = True Then
			Copy_Headers_Enabled = True
			GV_List.OptionsClipboard.CopyColumnHeaders = DefaultBoolean.True
		Else
			Copy_Headers_Enabled = False
			GV_List.OptionsClipboard.CopyColumnHeaders = DefaultBoolean.False
		End If
	End Sub
	''' <summary>
	''' Sets the clipboard mode before each copy, because both copy commands share the same view
	''' option. This one copies plain text of the selected cells; headers are included depending on
	''' CopyColumnHeaders.
	''' </summary>
	Private Sub OnCopy_PainText_ItemClick(sender As Object, e As EventArgs)
		Try
			Dim view As GridView = TryCast(Grid_List.FocusedView, GridView)
			view.OptionsClipboard.ClipboardMode = ClipboardMode.PlainText
			view.CopyToClipboard()
		Catch ex As Exception
			XtraMessageBox.Show(Me, "Μη Αναμενόμενο Σφάλμα (OnCopy_PainText_ItemClick)." & vbCrLf &
									"Σφάλμα: " & ex.Message & " " & If(ex.InnerException IsNot Nothing, ex.InnerException.ToString(), ""),
									"Μήνυμα Σφάλματος", MessageBoxButtons.OK, MessageBoxIcon.Error)
		End Try
	End Sub
	''' <summary>
	''' Copies the selected cells in formatted mode, using the same header setting as the plain
	''' copy.
	''' </summary>
	Private Sub OnCopy_Formated_ItemClick(sender As Object, e As EventArgs)
		Try
			Dim view As GridView = TryCast(Grid_List.FocusedView, GridView)
			view.OptionsClipboard.ClipboardMode = ClipboardMode.Formatted
			view.CopyToClipboard()
		Catch ex As Exception
			XtraMessageBox.Show(Me, "Μη Αναμενόμενο Σφάλμα (OnCopy_Formated_ItemClick)." & vbCrLf &
									"Σφάλμα: " & ex.Message & " " & If(ex.InnerException IsNot Nothing, ex.InnerException.ToString(), ""),
									"Μήνυμα Σφάλματος", MessageBoxButtons.OK, MessageBoxIcon.Error)
		End Try
	End Sub
	Private Sub On_add_GV_List(sender As Object, e As EventArgs)
		Fr_Add_Record_GV_List()
	End Sub
	Private Sub On_Edit_GV_List(sender As Object, e As EventArgs)
		Fr_Edit_Record_GV_List()
	End Sub
	Private Sub On_Remove_GV_List(sender As Object, e As EventArgs)
		Fr_Remove_Record_GV_List()
	End Sub
	Private Sub BTN_Add_Record_ItemClick(sender As Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles BTN_Add_Record.ItemClick
		Fr_Add_Record_GV_List()
	End Sub
	Private Sub Fr_Add_Record_GV_List()
	End Sub
	''' <summary>
	''' Fetches one user again by filling WHERE with nr01 = ID, with no ordering. The result goes
	''' into "View_Main_Edited_Rows" and its password column is rewritten just like the full list.
	''' </summary>
	Private Sub Fr_Search_After_Add_Edit_GV_List(ID As Integer)
		Dim Query As String = Query_GV_List

		Query = Query.Replace("[%%WHERE%%]", "WHERE nr01 = " & ID)
		Query = Query.Replace("[%%HAVING%%]", "")
		Query = Query.Replace("[%%GROUP%%]", "")
		Query = Query.Replace("[%%ORDER%%]", "")

		If TMP_DataSet.Tables.Contains("View_Main_Edited_Rows") Then TMP_DataSet.Tables.Remove("View_Main_Edited_Rows")
		TMP_DataSet.Tables.Add(Mod_SQL_Functions.RETURN_TABLE(Query, "View_Main_Edited_Rows"))

		Fr_Decrypt_Passwords("View_Main_Edited_Rows")
	End Sub
	Private Sub BTN_Edit_Record_ItemClick(sender As Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles BTN_Edit_Record.ItemClick
		Fr_Edit_Record_GV_List()
	End Sub
	''' <summary>
	''' Edits the focused user. It checks that a row with a key is focused, locks the record, and
	''' opens the edit form in edit mode for that key. On OK it fetches that user again and copies
	''' the fresh values over the matching rows of "View_Main", so the grid updates without a full
	''' refresh.
	''' </summary>
	Private Sub Fr_Edit_Record_GV_List()
		Dim ID As Integer = -1
		Dim RowH As Integer
		Try
			' Rejects the edit when the list was never loaded, is empty, has no focused data row,
			' or the focused row has an empty "Κωδ.".
			If Query_GV_List = "" OrElse GV_List.RowCount < 1 OrElse GV_List.FocusedRowHandle < 0 OrElse GV_List.GetRowCellValue(GV_List.FocusedRowHandle, "Κωδ.").ToString = "" Then
				XtraMessageBox.Show(Me, "Δεν έχετε επιλέξει εγγραφή.", "Μήνυμα Σφάλματος", MessageBoxButtons.OK, MessageBoxIcon.Warning)
				Exit Sub
			End If

			RowH = GV_List.FocusedRowHandle
			ID = CInt(GV_List.GetRowCellValue(GV_List.FocusedRowHandle, "Κωδ."))

			' If Lock_Record_For_Edit returns False, the dialog is not opened. The Finally block
			' still runs on this exit.
			If Mod_SQL_Functions.Lock_Record_For_Edit(SQL_Table_Name, ID) = False Then
				Exit Sub
			End If

			' Settings_Users_Add_Edit is used through its default instance. The edit flags must be
			' set before ShowDialog, and the Finally block disposes the instance so the next use
			' starts from a fresh form.
			Settings_Users_Add_Edit.Do_Edit = True
			Settings_Users_Add_Edit.Do_Edit_ID = ID
			If Settings_Users_Add_Edit.ShowDialog = DialogResult.OK Then
				Fr_Search_After_Add_Edit_GV_List(ID)
				' Both tables come from the same query template, so their columns line up and the
				' whole ItemArray can be copied position by position. The DataTable.Select
				' expression needs brackets around "Κωδ." because of the dot in the name.
				For Each row_over As DataRow In TMP_DataSet.Tables("View_Main_Edited_Rows").Rows
					For Each row As DataRow In TMP_DataSet.Tables("View_Main").Select("[Κωδ.] = " & ID)
						Dim row_index As Integer = TMP_DataSet.Tables("View_Main").Rows.IndexOf(row)
						If row_index >= 0 Then
							TMP_DataSet.Tables("View_Main").Rows(row_index).ItemArray = row_over.ItemArray
						End If
					Next
				Next
			End If
		Catch ex As Exception
			XtraMessageBox.Show(Me, "Μη Αναμενόμενο Σφάλμα (Fr_Edit_Record_GV_List)." & vbCrLf &
									"Σφάλμα: " & ex.Message & " " & If(ex.InnerException IsNot Nothing, ex.InnerException.ToString(), ""),
									"Μήνυμα Σφάλματος", MessageBoxButtons.OK, MessageBoxIcon.Error)
		Finally
			' Finally also runs after the early Exit Sub paths, so Unlock_Record_After_Edit is
			' called even when no row was chosen. In that case ID is still -1.
			Mod_SQL_Functions.Unlock_Record_After_Edit(SQL_Table_Name, ID)
			Settings_Users_Add_Edit.Dispose()
		End Try
	End Sub
	Private Sub BTN_Remove_Record_ItemClick(sender As Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles BTN_Remove_Record.ItemClick
		Fr_Remove_Record_GV_List()
	End Sub
	Private Sub Fr_Remove_Record_GV_List()
	End Sub
	''' <summary>
	''' Saves the layout of each view in the grid under this form's name and the view's name. A view
	''' that fails to save is skipped, so the others are still saved.
	''' </summary>
	Private Sub Settings_Users_FormClosing(sender As Object, e As FormClosingEventArgs) Handles MyBase.FormClosing
		' Unchecking these first clears the find text and the column filters. Because the layout
		' stores data settings, saving now keeps those filters out of the saved layout.
		Chk_Show_Find.Checked = False
		Chk_Show_Row_Filters.Checked = False
		'Save Layout
		For Each View As Object In Grid_List.ViewCollection
			Try
				' The layout is written to memory and passed to Save_Grid_Layout as a byte array.
				' Fr_Arxikopoihsh_View_Main reads it back the same way through Load_Grid_Layout
				' and RestoreLayoutFromStream.
				Dim SaveStream As New IO.MemoryStream
				TryCast(View, BandedGridView).SaveLayoutToStream(SaveStream)
				Mod_SQL_Functions.Save_Grid_Layout(Me.Name, TryCast(View, BandedGridView).Name, SaveStream.ToArray())
			Catch
			End Try
		Next

		Me.Dispose()
	End Sub
	''' <summary>
	''' Opens the Settings_Tmhmata form through its default instance, without a modal dialog, so
	''' this list stays usable.
	''' </summary>
	Private Sub BTN_Tmhmata_ItemClick(sender As Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles BTN_Tmhmata.ItemClick
		Settings_Tmhmata.Show()
	End Sub
End Class
