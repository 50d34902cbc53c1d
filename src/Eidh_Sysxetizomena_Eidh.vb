' Shows main items and their related items in a read-only banded grid, and lets the user add, edit
' and delete those links. Rows come from i36, which is joined twice to i00 to get both
' descriptions. On load the form builds the saved row filters, builds the grid view (using a
' stored layout if Load_Grid_Layout returns one) and then runs the refresh button. The refresh
' button queries the database into TMP_DataSet and binds a sorted DataView to the grid. Named
' filters are kept per user and per form in m0_settings_layout_filters, and each view's layout is
' saved when the form closes. The list can also be exported to XLSX, DOCX or PDF.
Imports System.Globalization
Imports System.IO
Imports DevExpress.Data.Filtering
Imports DevExpress.XtraBars
Imports DevExpress.XtraEditors
Imports DevExpress.XtraEditors.Filtering
Imports DevExpress.XtraEditors.Repository
Imports DevExpress.XtraExport
Imports DevExpress.XtraGrid
Imports DevExpress.XtraGrid.Columns
Imports DevExpress.XtraGrid.Menu
Imports DevExpress.XtraGrid.Views.BandedGrid
Imports DevExpress.XtraGrid.Views.Base
Imports DevExpress.XtraGrid.Views.Grid
Imports DevExpress.XtraGrid.Views.Grid.ViewInfo
Imports DevExpress.XtraPrinting
Imports DevExpress.Utils
Imports DevExpress.Utils.Drawing
Imports DevExpress.Utils.Menu

Public Class Eidh_Sysxetizomena_Eidh

#Region "Μεταβλητές Φόρμας"

	Private ReadOnly GR_Culture As CultureInfo = CultureInfo.CreateSpecificCulture("el-GR")
	Private ReadOnly US_Culture As CultureInfo = CultureInfo.CreateSpecificCulture("En-Us")
	''' <summary>
	''' Holds two tables, "View_Main" for the grid and "Filters" for the filter lookup, and each is
	''' removed and added again on every reload.
	''' </summary>
	Private ReadOnly TMP_DataSet As New DataSet
	''' <summary>
	''' Remembers the header-copy choice, because the row pop-up menu is rebuilt each time it opens
	''' and its check item reads its state from here.
	''' </summary>
	Private Copy_Headers_Enabled As Boolean = False
	''' <summary>
	''' Stays empty until the first refresh fills it with the query template, and the edit and
	''' remove routines treat an empty value as "no list loaded yet".
	''' </summary>
	Private Query_GV_List As String = ""

#End Region

	Public Sub New()
		InitializeComponent()
		' The filter-panel painter has no Handles clause, so it is wired here after
		' InitializeComponent has created GV_List.
		AddHandler GV_List.CustomDrawFilterPanel, AddressOf GV_List_CustomDrawFilterPanel
	End Sub

#Region "Load Form Items"

    ''' <summary>
    ''' The order matters. Filters load first because the row-filter handlers read the lookup. The
    ''' view is built next so that its columns exist before data is bound. The refresh runs last.
    ''' </summary>
    Private Sub Eidh_Sysxetizomena_Eidh_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Try
            ' Lets the form paint once before the slower setup and database calls begin.
            Application.DoEvents()
            Fr_Load_Defaults()
            Fr_Load_Row_Filters()
            Fr_Arxikopoihsh_View_Main()
			' PerformClick goes through the same ItemClick handler as a user click, so the load
			' gets the same wait form and error handling.
			BTN_Refresh.PerformClick()
        Catch ex As Exception
            XtraMessageBox.Show(Me, "Μη Αναμενόμενο Σφάλμα (Foros_Economics_Load)." & ControlChars.CrLf & "Σφάλμα: " & ex.Message & " " & If(ex.InnerException IsNot Nothing, ex.InnerException.ToString, ""), "Μήνυμα Σφάλματος", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub
	''' <summary>
	''' Hides the ribbon's toolbar customize item; any failure is reported but does not stop the
	''' load.
	''' </summary>
	Private Sub Fr_Load_Defaults()
		Try
			RibbonControl1.ShowToolbarCustomizeItem = False
		Catch ex As Exception
			XtraMessageBox.Show(Me, "Μη Αναμενόμενο Σφάλμα (Fr_Load_Defaults)." & ControlChars.CrLf & "Σφάλμα: " & ex.Message & " " & If(ex.InnerException IsNot Nothing, ex.InnerException.ToString, ""), "Μήνυμα Σφάλματος", MessageBoxButtons.OK, MessageBoxIcon.Error)
		End Try
	End Sub

#End Region

#Region "Arxikopoihsh & Load Dedomenwn ston Pinaka"

    ''' <summary>
    ''' Rebuilds GV_List from nothing: bands, columns, options, any stored layout, and merge rules.
    ''' The restore button calls it again, so every step must work on a grid that has already been
    ''' set up once.
    ''' </summary>
    Private Sub Fr_Arxikopoihsh_View_Main()
		Try
		'/ ==================================================================================================================
		'/ Καθαρισμός της GridControl από τυχόν υπαρκτές προηγούμενες ρυθμίσεις
		'/ ==================================================================================================================
		Grid_List.DataSource = Nothing

		'/ ==================================================================================================================
		'/ Καθαρισμός της GridControl σε περίπτωση που έχει ξαναφορτωθεί... Αποφυγή διπλών Views
		'/ ==================================================================================================================
		Grid_List.ViewCollection.Clear()

		'/ ==================================================================================================================
		'/ Αρχικές Ρυθμίσεις της GridView για την καρτέλα "Λίστα"
		'/ ==================================================================================================================
		Dim View_Main As BandedGridView = GV_List
		With View_Main

			'/ Ορισμός Χαρακτηριστικών του View (Όνομα View, Remove Columns & Remove Bands)
			.Name = "View_Main"
			' Columns and bands are cleared so that a second call does not add a second copy of
			' each.
			.Columns.Clear()
			.Bands.Clear()

			'/ Ρυθμίσεις για Αποθήκευση Ρυθμίσεων & Απεικόνισης
			.OptionsLayout.StoreAllOptions = True
			.OptionsLayout.Columns.StoreAppearance = True
			.OptionsLayout.StoreVisualOptions = True
			.OptionsLayout.StoreAppearance = True
			.OptionsLayout.StoreDataSettings = True
			.OptionsLayout.StoreFormatRules = True
			.Appearance.FocusedRow.ForeColor = Color.Blue

			'/ Ρυθμίσεις για Εκτύπωση
			.OptionsPrint.PrintDetails = True

			'/ Ρυθμίσεις Απενεργοποίησης απαγορευμένων τμημάτων
			.OptionsCustomization.AllowColumnMoving = True
			' Row order comes only from the DataView sort, and turning user sorting off keeps rows
			' of the same main item next to each other, which the cell merging relies on.
			.OptionsCustomization.AllowSort = False
			.OptionsCustomization.AllowFilter = False
			.OptionsCustomization.AllowGroup = False
			.OptionsView.ShowButtonMode = ShowButtonModeEnum.ShowAlways
			' With auto width off, the widths set below are kept as given and the grid scrolls
			' sideways instead of squeezing columns.
			.OptionsView.ColumnAutoWidth = False
			.OptionsView.RowAutoHeight = True
			.OptionsView.ColumnHeaderAutoHeight = DefaultBoolean.True

			'/ Ρυθμίσεις Απενεργοποίησης απαγορευμένων τμημάτων
			.OptionsView.ShowFooter = True     'Ενεργοποίηση Summary
			.OptionsView.ShowGroupPanel = False
			.OptionsView.GroupFooterShowMode = DevExpress.XtraGrid.Views.Grid.GroupFooterShowMode.VisibleIfExpanded
			' Merging is enabled for the whole view here, but the loop at the end of this method
			' decides which columns actually merge.
			.OptionsView.AllowCellMerge = True
			.OptionsView.EnableAppearanceEvenRow = True

			'/ Ρυθμίσεις Επιλογής Δυνατοτήτων στο Pop-Up Menu
			.OptionsMenu.ShowGroupSummaryEditorItem = False    'Αφαίρεση Group Summary δυνατότητας από το Pop-Up Menu
			.OptionsMenu.ShowAddNewSummaryItem = DefaultBoolean.False
			.OptionsMenu.ShowSummaryItemMode = DefaultBoolean.False
			.OptionsMenu.EnableFooterMenu = False
			.OptionsMenu.ShowConditionalFormattingItem = False

			'/ Ρυθμίσεις Εντολής Αναζήτησης
			.OptionsFind.ShowFindButton = False
			.OptionsFind.AllowFindPanel = False
			.OptionsFind.ShowCloseButton = False
			.OptionsFind.FindNullPrompt = "Λεκτικό Αναζήτησης..."
			.OptionsFind.Behavior = FindPanelBehavior.Search
			.OptionsFind.ParserKind = FindPanelParserKind.Mixed

			'/ Ρυθμίσεις των Εντολών Επεξεργασίας
			.OptionsBehavior.EditorShowMode = EditorShowMode.MouseDownFocused
			' The grid never edits data in place, and all changes go through the add/edit form and
			' a refresh.
			.OptionsBehavior.Editable = False
			.OptionsBehavior.ReadOnly = True

			'/ Ορισμός Ρυθμίσεων Επιλογής Κελιών
			.OptionsSelection.MultiSelect = True
			' Cell selection lets a user select a rectangle of cells for the copy items in the
			' pop-up menu.
			.OptionsSelection.MultiSelectMode = GridMultiSelectMode.CellSelect

			'/ Ορισμός Ρυθμίσεων Copy-Paste
			.OptionsClipboard.CopyColumnHeaders = DefaultBoolean.False
			.OptionsClipboard.PasteMode = DevExpress.Export.PasteMode.Update

			'/ ==================================================================================================================
			'/ Αρχικός Ορισμός Ομάδων Καρτέλας
			'/ ==================================================================================================================
			Dim GB1 As New GridBand With {.Caption = "Στοιχεία Κύριων Ειδών", .Name = "Στοιχεία Κύριων Ειδών", .VisibleIndex = 0}
			Dim GB2 As New GridBand With {.Caption = "Στοιχεία Συσχετιζόμενων Ειδών", .Name = "Στοιχεία Συσχετιζόμενων Ειδών", .VisibleIndex = 1}
			Dim GB3 As New GridBand With {.Caption = "Στοιχεία Εγγραφής", .Name = "Στοιχεία Εγγραφής", .VisibleIndex = 3, .Visible = True}

			'/ ==================================================================================================================
			'/ Εικονίδια φόντου Ομάδων Καρτέλας
			'/ ==================================================================================================================
			GB1.ImageOptions.Image = My.Resources.Resources.grid_16x16
			GB2.ImageOptions.Image = My.Resources.Resources.currency_16x16
			GB3.ImageOptions.Image = My.Resources.Resources.Record_Info_16x16

			'/ ==================================================================================================================
			'/ Αρχικός Ορισμός Πεδίων Καρτέλας
			'/ ==================================================================================================================
            Dim COL1 As New BandedGridColumn With {.FieldName = "Κωδ. Κύριου Είδους", .Caption = "Κωδ. Είδους", .Visible = True}
            Dim COL2 As New BandedGridColumn With {.FieldName = "Περιγραφή Κύριου Είδους", .Caption = "Περιγραφή Είδους", .Visible = True}
            Dim COL3 As New BandedGridColumn With {.FieldName = "Κωδ.", .Visible = True}
            Dim COL4 As New BandedGridColumn With {.FieldName = "Κωδ. Συσχετιζόμενου Είδους", .Caption = "Κωδ. Είδους", .Visible = True}
            Dim COL5 As New BandedGridColumn With {.FieldName = "Περιγραφή Συσχετιζόμενου Είδους", .Caption = "Περιγραφή Είδους", .Visible = True}
            Dim COL6 As New BandedGridColumn With {.FieldName = "Ημ. Καταχώρησης", .Visible = True}
            Dim COL7 As New BandedGridColumn With {.FieldName = "Χρήστης Καταχώρησης", .Visible = True}
            Dim COL8 As New BandedGridColumn With {.FieldName = "Ημ. Τελευταίας Τροποποίησης", .Visible = True}
            Dim COL9 As New BandedGridColumn With {.FieldName = "Χρήστης Τελευταίας Τροποποίησης", .Visible = True}
            ' The two entry-date columns receive the DATETIME values built by CAST in the query,
            ' and they are shown with day first and a 24-hour clock.
            COL6.DisplayFormat.FormatType = FormatType.DateTime
            COL6.DisplayFormat.FormatString = "dd/MM/yyyy HH:mm:ss"
            COL8.DisplayFormat.FormatType = FormatType.DateTime
            COL8.DisplayFormat.FormatString = "dd/MM/yyyy HH:mm:ss"

            '/ Προσθήκη του View στην GridControl
            Grid_List.ViewCollection.Add(View_Main)

            '/ Προσθήκη Ομάδων στον αρχικό ορισμό της GridView
            .Bands.AddRange(New GridBand() {GB1, GB2, GB3})

            '/ Προσθήκη Πεδίων στις Ομάδες του View
            GB1.Columns.Add(COL1)
            GB1.Columns.Add(COL2)
            GB2.Columns.Add(COL3)
            GB2.Columns.Add(COL4)
            GB2.Columns.Add(COL5)
            GB3.Columns.Add(COL6)
            GB3.Columns.Add(COL7)
            GB3.Columns.Add(COL8)
            GB3.Columns.Add(COL9)

            '/ ==================================================================================================================
            '/ Φόρτωση Αποθηκευμένων Ρυθμίσεων της συγκεκριμένης GridView
            '/ ==================================================================================================================
            Dim Saved_GV_Layout As Byte() = Load_Grid_Layout(Me.Name, .Name)

            '/ ==================================================================================================================
            '/ Έλεγχος αποτελέσματος Retrieval αποθηκευμένων ρυθμίσεων της συγκεκριμένης GridView
            '/ ==================================================================================================================
            If Saved_GV_Layout IsNot Nothing Then
                Dim Memory_Stream As New MemoryStream(Saved_GV_Layout)
                .RestoreLayoutFromStream(Memory_Stream)
            Else

                '/ ==================================================================================================================
                '/ Εφαρμογή Χρώματος Φόντου Κεφαλίδων Πλέγματος Αποτελεσμάτων για ευκολότερη παρατήρηση
                '/ ==================================================================================================================
                GB1.AppearanceHeader.BackColor = Color.Aquamarine
                GB2.AppearanceHeader.BackColor = Color.SkyBlue
                GB3.AppearanceHeader.BackColor = Color.PaleTurquoise

                ' Band headers become centred and bold, and each column header copies its band's
                ' colour. For example, the three columns in GB2 all get SkyBlue.
                For i As Integer = 0 To .Bands.Count - 1
                    .Bands.Item(i).AppearanceHeader.TextOptions.HAlignment = HorzAlignment.Center
                    .Bands.Item(i).AppearanceHeader.FontStyleDelta = System.Drawing.FontStyle.Bold
                    For l As Integer = 0 To .Bands.Item(i).Columns.Count - 1
                        .Bands.Item(i).Columns.Item(l).AppearanceHeader.BackColor = .Bands.Item(i).AppearanceHeader.BackColor
                        .Bands.Item(i).Columns.Item(l).AppearanceHeader.TextOptions.HAlignment = HorzAlignment.Center
                    Next
                Next

                '/ ==================================================================================================================
                '/ Προσαρμογή Πλάτους στηλών
                '/ ==================================================================================================================
                .Columns.Item("Κωδ. Κύριου Είδους").Width = CInt(70 * MainForm.X_Ratio)
                .Columns.Item("Περιγραφή Κύριου Είδους").Width = CInt(250 * MainForm.X_Ratio)
                .Columns.Item("Κωδ. Κύριου Είδους").AppearanceCell.TextOptions.HAlignment = HorzAlignment.Center

                .Columns.Item("Κωδ.").Width = CInt(70 * MainForm.X_Ratio)
                .Columns.Item("Κωδ. Συσχετιζόμενου Είδους").Width = CInt(70 * MainForm.X_Ratio)
                .Columns.Item("Περιγραφή Συσχετιζόμενου Είδους").Width = CInt(250 * MainForm.X_Ratio)
                .Columns.Item("Κωδ.").AppearanceCell.TextOptions.HAlignment = HorzAlignment.Center
                .Columns.Item("Κωδ. Συσχετιζόμενου Είδους").AppearanceCell.TextOptions.HAlignment = HorzAlignment.Center

                .Columns.Item("Ημ. Καταχώρησης").Width = CInt(120 * MainForm.X_Ratio)
                .Columns.Item("Χρήστης Καταχώρησης").Width = CInt(110 * MainForm.X_Ratio)
                .Columns.Item("Ημ. Τελευταίας Τροποποίησης").Width = CInt(120 * MainForm.X_Ratio)
                .Columns.Item("Χρήστης Τελευταίας Τροποποίησης").Width = CInt(110 * MainForm.X_Ratio)

                .Columns.Item("Ημ. Καταχώρησης").AppearanceCell.TextOptions.HAlignment = HorzAlignment.Center
                .Columns.Item("Ημ. Τελευταίας Τροποποίησης").AppearanceCell.TextOptions.HAlignment = HorzAlignment.Center

            End If

            '/ ==================================================================================================================
            '/ Προσδιορισμός Πεδίων που επιτρέπεται να γίνουν Mergeable
            '/ ==================================================================================================================
            For l As Integer = 0 To .Columns.Count - 1
                .Columns(l).OptionsColumn.AllowMerge = DefaultBoolean.False
            Next
            .Columns.Item("Κωδ. Κύριου Είδους").OptionsColumn.AllowMerge = DefaultBoolean.True
            .Columns.Item("Περιγραφή Κύριου Είδους").OptionsColumn.AllowMerge = DefaultBoolean.True

        End With
		Catch ex As Exception
			XtraMessageBox.Show(Me, "Μη Αναμενόμενο Σφάλμα (Fr_Arxikopoihsh_View_Main)." & ControlChars.CrLf & "Σφάλμα: " & ex.Message & " " & If(ex.InnerException IsNot Nothing, ex.InnerException.ToString, ""), "Μήνυμα Σφάλματος", MessageBoxButtons.OK, MessageBoxIcon.Error)
		End Try
	End Sub
	''' <summary>
	''' Shows the wait form and reloads the list. Both form load and restore call it through
	''' PerformClick.
	''' </summary>
	Private Sub BTN_Refresh_ItemClick(sender As Object, e As ItemClickEventArgs) Handles BTN_Refresh.ItemClick
		Try
			'/ ==================================================================================================================
			'/ Εμφάνιση Splash Screen κατά την φόρτωση της Λίστας
			'/ ==================================================================================================================
			If Not SplashScreenManager1.IsSplashFormVisible Then SplashScreenManager1.ShowWaitForm()
			SplashScreenManager1.SetWaitFormDescription("Ανανέωση λίστας σε εξέλιξη...")

			'/ ==================================================================================================================
			'/ Καθορισμός Τύπου Sort και Filter αναζήτησης Δεδομένων SQL
			'/ ==================================================================================================================
			Fr_Load_SQL_Query()

		Catch ex As Exception
			' The wait form is closed before the error box so the box is not hidden behind it.
			If SplashScreenManager1.IsSplashFormVisible Then SplashScreenManager1.CloseWaitForm()
			XtraMessageBox.Show(Me, "Μη Αναμενόμενο Σφάλμα (BTN_Refresh_ItemClick)." & ControlChars.CrLf & "Σφάλμα: " & ex.Message & " " & If(ex.InnerException IsNot Nothing, ex.InnerException.ToString, ""), "Μήνυμα Σφάλματος", MessageBoxButtons.OK, MessageBoxIcon.Error)
		Finally
			' Runs on every path. The visibility checks keep it from closing the wait form twice.
			' When restore is the caller, restore's wait form is closed here too, and restore's
			' own Finally then finds nothing to close.
			If SplashScreenManager1.IsSplashFormVisible Then SplashScreenManager1.CloseWaitForm()
		End Try
	End Sub
	''' <summary>
	''' Builds and runs the list query, replaces the "View_Main" table in TMP_DataSet, and binds a
	''' sorted view of that table to the grid.
	''' </summary>
	Private Sub Fr_Load_SQL_Query()
		Try
			'/ ==================================================================================================================
			'/ Ορισμός της Query αναζήτησης για τις Αρχικές Ρυθμίσεις Αποτελεσμάτων
			'/ ==================================================================================================================
            Query_GV_List = "SET SESSION group_concat_max_len = 1000000; SELECT
					i36.p01					AS `Κωδ. Κύριου Είδους`,
					kyria.name				AS `Περιγραφή Κύριου Είδους`,
					i36.nr01				AS `Κωδ.`,
					i36.p02					AS `Κωδ. Συσχετιζόμενου Είδους`,
					sysxetizomena.name		AS `Περιγραφή Συσχετιζόμενου Είδους`,

					CAST(CONCAT(i36.remfdate, ' ', i36.remftime) AS DATETIME)	AS `Ημ. Καταχώρησης`,
					i36.remfuser												AS `Χρήστης Καταχώρησης`,
				    CAST(CONCAT(i36.remdate, ' ', i36.remtime) AS DATETIME)		AS `Ημ. Τελευταίας Τροποποίησης`,
					i36.remuser													AS `Χρήστης Τελευταίας Τροποποίησης`

				FROM [PEG_DB].i36
				LEFT JOIN i00 AS `kyria`		 ON i36.p01 = kyria.pno
				LEFT JOIN i00 AS `sysxetizomena` ON i36.p02 = sysxetizomena.pno
				[%%WHERE%%]
				[%%HAVING%%]
				[%%GROUP%%]
				[%%ORDER%%]"

			'/ ==================================================================================================================
			'/ Αφαίρεση τυχόν προηγούμενου Clause αναζήτησης
			'/ ==================================================================================================================
			Dim PREV_Query As String = Query_GV_List
			PREV_Query = PREV_Query.Replace("[%%WHERE%%]", "")
			PREV_Query = PREV_Query.Replace("[%%HAVING%%]", "")
			PREV_Query = PREV_Query.Replace("[%%GROUP%%]", "")
			PREV_Query = PREV_Query.Replace("[%%ORDER%%]", "")

			'/ ==================================================================================================================
			'/ Καθαρισμός του περιεχομένου του DataSet Main αν αυτό υπάρχει (για Clear πριν το Refresh)
			'/ ==================================================================================================================
			If TMP_DataSet.Tables.Contains("View_Main") = True Then TMP_DataSet.Tables.Remove("View_Main")

			'/ ==================================================================================================================
			'/ Εκτέλεση Query και αποκλεισμός Sort & Filter ως προϋπόθεση εμφάνισης αποτελεσμάτων. Επιστροφή αποτελεσμάτων στο GridControl
			'/ ==================================================================================================================
			TMP_DataSet.Tables.Add(RETURN_TABLE(PREV_Query, "View_Main"))
			Dim DV As DataView = TMP_DataSet.Tables("View_Main").DefaultView
			DV = TMP_DataSet.Tables("View_Main").DefaultView
			' The column name holds spaces and a dot, which is why it is wrapped in brackets in
			' the sort string. Ascending order by main description keeps each main item's rows
			' together for the merged cells.
			DV.Sort = "[Περιγραφή Κύριου Είδους] ASC"

			' Binding the DataView rather than the table makes the grid show the rows in the
			' view's sort order.
			Grid_List.DataSource = DV

			'/ ==================================================================================================================
			'/ Ενημέρωση Δεδομένων της GridView
			'/ ==================================================================================================================
			GV_List.RefreshData()

		Catch ex As Exception
			If SplashScreenManager1.IsSplashFormVisible Then SplashScreenManager1.CloseWaitForm()
			XtraMessageBox.Show(Me, "Μη Αναμενόμενο Σφάλμα (Fr_Load_SQL_Query)." & ControlChars.CrLf & "Σφάλμα: " & ex.Message & " " & If(ex.InnerException IsNot Nothing, ex.InnerException.ToString, ""), "Μήνυμα Σφάλματος", MessageBoxButtons.OK, MessageBoxIcon.Error)
		End Try
	End Sub
	''' <summary>
	''' Brings the grid back to its default look by dropping the stored layouts, rebuilding the view
	''' and reloading the data.
	''' </summary>
	Private Sub BTN_Restore_Layout_ItemClick(sender As Object, e As ItemClickEventArgs) Handles BTN_Restore_Layout.ItemClick
		Try
			'/ ==================================================================================================================
			'/ Εμφάνιση Splash Screen κατά την Επαναφορά Προεπιλεγμένων Layout & Ρυθμίσεων
			'/ ==================================================================================================================
			If Not SplashScreenManager1.IsSplashFormVisible Then SplashScreenManager1.ShowWaitForm()
			SplashScreenManager1.SetWaitFormDescription("Επαναφορά Layout σε εξέλιξη...")
			' Lets the wait form draw before the work below keeps the UI thread busy.
			Application.DoEvents()

			'/ ==================================================================================================================
			'/ Απενεργοποίηση δυνατότητας Αναζήτησης και Filter
			'/ ==================================================================================================================
			Chk_Show_Find.Checked = False
			Chk_Show_Row_Filters.Checked = False

			'/ ==================================================================================================================
			'/ Διαγραφή της Αποθήκευσης layout για όλες τις Views του GridControl
			'/ ==================================================================================================================
			For Each GV As BandedGridView In Grid_List.ViewCollection
				Delete_Grid_Layout(Me.Name, GV.Name)
			Next

			'/ ==================================================================================================================
			'/ Αρχικοποίηση Καρτελών
			'/ ==================================================================================================================
			Fr_Arxikopoihsh_View_Main()

			'/ ==================================================================================================================
			'/ Εντολή Ανανέωσης Λίστας
			'/ ==================================================================================================================
			BTN_Refresh.PerformClick()

		Catch ex As Exception
			If SplashScreenManager1.IsSplashFormVisible Then SplashScreenManager1.CloseWaitForm()
			XtraMessageBox.Show(Me, "Μη Αναμενόμενο Σφάλμα (BTN_Restore_Layout_ItemClick)." & ControlChars.CrLf & "Σφάλμα: " & ex.Message & " " & If(ex.InnerException IsNot Nothing, ex.InnerException.ToString, ""), "Μήνυμα Σφάλματος", MessageBoxButtons.OK, MessageBoxIcon.Error)
		Finally
			If SplashScreenManager1.IsSplashFormVisible Then SplashScreenManager1.CloseWaitForm()
		End Try
	End Sub

#End Region

#Region "Show Find"

	''' <summary>
	''' Opens or closes the grid's find panel and shows or hides the Find_Type selector that goes
	''' with it.
	''' </summary>
	Private Sub Chk_Show_Find_CheckedChanged(sender As Object, e As ItemClickEventArgs) Handles Chk_Show_Find.CheckedChanged
		Try
			Select Case Chk_Show_Find.Checked
				Case True

					'/ ==================================================================================================================
					'/ Ενεργοποίηση Αναζήτησης
					'/ ==================================================================================================================
					GV_List.OptionsFind.AlwaysVisible = True
					Find_Type.Visibility = BarItemVisibility.Always

				Case False

					'/ ==================================================================================================================
					'/ Κλείσιμο Αναζήτησης & Επαναφορά Προεπιλεγμένων Ρυθμίσεων
					'/ ==================================================================================================================
					GV_List.FindFilterText = ""
					GV_List.OptionsFind.AlwaysVisible = False
					Find_Type.Visibility = BarItemVisibility.Never

			End Select

		Catch ex As Exception
			XtraMessageBox.Show(Me, "Μη Αναμενόμενο Σφάλμα (Chk_Show_Find_CheckedChanged)." & ControlChars.CrLf & "Σφάλμα: " & ex.Message & " " & If(ex.InnerException IsNot Nothing, ex.InnerException.ToString, ""), "Μήνυμα Σφάλματος", MessageBoxButtons.OK, MessageBoxIcon.Error)
		End Try
	End Sub
	''' <summary>
	''' Value "1" highlights matching rows and value "2" hides rows that do not match. Any other
	''' value leaves Behavior as it was.
	''' </summary>
	Private Sub Find_Type_EditValueChanged(sender As Object, e As EventArgs) Handles Find_Type.EditValueChanged
		Select Case Find_Type.EditValue.ToString

			Case "1"

				'/ ==========================================================================================================================
				'/ Ορισμός Χρώματος Υπογράμμισης για τα Find Results
				'/ ==========================================================================================================================
				GV_List.OptionsFind.Behavior = FindPanelBehavior.Search

			Case "2"

				'/ ==========================================================================================================================
				'/ Ορισμός Απομόνωσης (Φιλτραρίσματος) για τα Find Results
				'/ ==========================================================================================================================
				GV_List.OptionsFind.Behavior = FindPanelBehavior.Filter

		End Select
	End Sub

#End Region

#Region "Show Row Filters"

	''' <summary>
	''' Shows or hides the auto-filter row and the saved-filter controls. Column filtering is
	''' allowed only while these are shown.
	''' </summary>
	Private Sub Chk_Show_Row_Filters_CheckedChanged(sender As Object, e As ItemClickEventArgs) Handles Chk_Show_Row_Filters.CheckedChanged
		Try
			Select Case Chk_Show_Row_Filters.Checked
				Case True

					'/ ==================================================================================================================
					'/ Εμφάνιση Row Filters & ενεργοποίησή τους
					'/ ==================================================================================================================
					LUE_Row_Filter.Visibility = BarItemVisibility.Always
					Pull_Down_Menu_Filters.Visibility = BarItemVisibility.Always
					GV_List.OptionsCustomization.AllowFilter = True
					GV_List.OptionsView.ShowAutoFilterRow = True

					' Unchecking cleared the column filters, but the lookup keeps its selection,
					' so the chosen saved filter is applied again when filters are turned back on.
					If LUE_Row_Filter.EditValue IsNot Nothing Then
						Dim SelectedDRV As DataRowView = REP_LUE_Row_Filter.GetDataSourceRowByKeyValue(LUE_Row_Filter.EditValue)
						GV_List.ActiveFilterString = SelectedDRV("Filter").ToString
					End If

				Case False

					'/ ==================================================================================================================
					'/ Απόκρυψη Row Filters
					'/ ==================================================================================================================
					LUE_Row_Filter.Visibility = BarItemVisibility.Never
					Pull_Down_Menu_Filters.Visibility = BarItemVisibility.Never
					GV_List.OptionsCustomization.AllowFilter = False
					GV_List.OptionsView.ShowAutoFilterRow = False
					' Filters are removed along with their controls, so no hidden filter can keep
					' rows out of view.
					GV_List.ClearColumnsFilter()

			End Select

		Catch ex As Exception
			XtraMessageBox.Show(Me, "Μη Αναμενόμενο Σφάλμα (Chk_Show_Row_Filters_CheckedChanged)." & ControlChars.CrLf & "Σφάλμα: " & ex.Message & " " & If(ex.InnerException IsNot Nothing, ex.InnerException.ToString, ""), "Μήνυμα Σφάλματος", MessageBoxButtons.OK, MessageBoxIcon.Error)
		End Try
	End Sub
	''' <summary>
	''' Fills the saved-filter lookup with a "no filter" row keyed "-1" followed by this user's
	''' filters for this form, and then clears the current selection.
	''' </summary>
	Private Sub Fr_Load_Row_Filters()
		Try
			'/ Ορισμός Query
			Dim MySQL_Query As String = $"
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
				  AND User = '{MainForm.Username}'
				  AND Form_Name = '{Name}'"

			'/ Καθαρισμός τυχόν προηγούμενου DataSet
			If TMP_DataSet.Tables.Contains("Filters") = True Then TMP_DataSet.Tables.Remove("Filters")

			'/ Fill DataSet
			TMP_DataSet.Tables.Add(RETURN_TABLE(MySQL_Query, "Filters"))

			'/ Αρχικός Ορισμός DisplayMember/ValueMember
			REP_LUE_Row_Filter.DisplayMember = "Όνομα Φίλτρου"
			REP_LUE_Row_Filter.ValueMember = "Κωδ."

			'/ Ορισμός DataSource
			REP_LUE_Row_Filter.DataSource = TMP_DataSet.Tables("Filters")

			'/ Αρχικοποίηση Columns
			REP_LUE_Row_Filter.PopulateColumns()

			'/ Ορισμός Ρυθμίσεων RepositoryItemLookUpEdit
			REP_LUE_Row_Filter.AutoSearchColumnIndex = 1
			REP_LUE_Row_Filter.Columns.Item("Κωδ.").Width = 15
			' The Filter column is hidden from the drop-down but stays in each row, because the
			' handlers read the filter string from it.
			REP_LUE_Row_Filter.Columns.Item("Filter").Visible = False

			'/ Καθαρισμός τιμής αν υπάρχει
			LUE_Row_Filter.EditValue = Nothing
		Catch ex As Exception
			XtraMessageBox.Show(Me, "Μη Αναμενόμενο Σφάλμα (Fr_Load_Row_Filters)." & ControlChars.CrLf & "Σφάλμα: " & ex.Message & " " & If(ex.InnerException IsNot Nothing, ex.InnerException.ToString, ""), "Μήνυμα Σφάλματος", MessageBoxButtons.OK, MessageBoxIcon.Error)
		End Try
	End Sub
	''' <summary>
	''' Applies the filter string of the selected lookup row to the grid, or clears the filter when
	''' nothing is selected.
	''' </summary>
	Private Sub LUE_Row_Filter_EditValueChanged(sender As Object, e As EventArgs) Handles LUE_Row_Filter.EditValueChanged
		Try
			' Clearing the selection removes the grid filter. The "-1" row has an empty Filter, so
			' choosing it has the same effect.
			If LUE_Row_Filter.EditValue Is Nothing Then
				GV_List.ActiveFilterString = Nothing
			Else

				'/ Επιστροφή DataRowView από την Key Value της επιλεγμένης Γραμμής
				Dim SelectedDRV As DataRowView = REP_LUE_Row_Filter.GetDataSourceRowByKeyValue(LUE_Row_Filter.EditValue)

				'/ Ενεργοποίηση Επιλεγμέμου Φίλτρου
				GV_List.ActiveFilterString = SelectedDRV("Filter").ToString
			End If
		Catch ex As Exception
			XtraMessageBox.Show(Me, "Μη Αναμενόμενο Σφάλμα (LUE_Row_Filter_EditValueChanged)." & ControlChars.CrLf & "Σφάλμα: " & ex.Message & " " & If(ex.InnerException IsNot Nothing, ex.InnerException.ToString, ""), "Μήνυμα Σφάλματος", MessageBoxButtons.OK, MessageBoxIcon.Error)
		End Try
	End Sub
	Private Sub BTN_Save_Filter_ItemClick(sender As Object, e As ItemClickEventArgs) Handles BTN_Save_Filter.ItemClick
		Try
			' A filter can be saved only while one is active on the grid.
			If GV_List.ActiveFilterString.ToString = "" Then
				XtraMessageBox.Show(Me, "Δεν έχετε ορίσει κανένα φίλτρο.", "Μήνυμα Σφάλματος", MessageBoxButtons.OK, MessageBoxIcon.Error)
				Exit Sub
			End If

			'/ Ρυθμίσεις XtraInputBox
			Dim Input_Edit_Box As New TextEdit
			Dim inputBoxArgs As New XtraInputBoxArgs()
			inputBoxArgs.Caption = "Νέο Φίλτρο"
			inputBoxArgs.Prompt = "Όνομα Φίλτρου:"
			inputBoxArgs.Editor = Input_Edit_Box
			inputBoxArgs.DefaultButtonIndex = 0
			' A cancelled input box gives back Nothing, and in that case nothing is saved.
			Dim USER_Result As Object = XtraInputBox.Show(inputBoxArgs)

			'/ Έλεγχος αποτελέσματος
			If USER_Result IsNot Nothing Then
				' The name passes through String_Limit with a limit of 50 before it is stored, and
				' the same limited name is used to find the new row afterwards.
				USER_Result = String_Limit(USER_Result.ToString, 50)

				'/ Αποθήκευση Προφίλ στον Server
				DATABASE_UPDATE("INSERT INTO [DEM_DB].m0_settings_layout_filters (User, Form_Name, Type, Name, Value) VALUES (
'" & MainForm.Username & "', 
'" & Name & "', 
'Filter', 
'" & EscapeSTR(USER_Result.ToString) & "', 
'" & EscapeSTR(GV_List.ActiveFilterString) & "')")

				'/ Επαναφόρτωση Φίλτρων
				Fr_Load_Row_Filters()

				'/ Επιστροφή DataRowView από το Display Value της επιλεγμένης Γραμμής
				Dim SelectedDRV As DataRowView = Newest_Filter_Row(TMP_DataSet.Tables("Filters"), USER_Result)

				'/ Ενημέφωση Τιμής
				LUE_Row_Filter.EditValue = CULng(SelectedDRV("Κωδ."))

				XtraMessageBox.Show(Me, "Το νέο φίλτρο αποθηκεύτηκε επιτυχώς.", "Μήνυμα Ενημέρωσης", MessageBoxButtons.OK, MessageBoxIcon.Information)
			End If

		Catch ex As Exception
			XtraMessageBox.Show(Me, "Μη Αναμενόμενο Σφάλμα (BTN_Save_Filter_ItemClick)." & ControlChars.CrLf & "Σφάλμα: " & ex.Message & " " & If(ex.InnerException IsNot Nothing, ex.InnerException.ToString, ""), "Μήνυμα Σφάλματος", MessageBoxButtons.OK, MessageBoxIcon.Error)
		End Try
	End Sub
	''' <summary>
	''' Deletes the selected saved filter after the user confirms, then clears the grid filter and
	''' reloads the lookup.
	''' </summary>
	Private Sub BTN_Delete_Filter_ItemClick(sender As Object, e As ItemClickEventArgs) Handles BTN_Delete_Filter.ItemClick
		Try
			If LUE_Row_Filter.EditValue Is Nothing Then
				XtraMessageBox.Show(Me, "Δεν έχετε επιλέξει φίλτρο προς διαγραφή", "Μήνυμα Σφάλματος", MessageBoxButtons.OK, MessageBoxIcon.Error)
				Exit Sub
			Else

				'/ Ορισμός Επιλεγμένου Φίλτρου
				Dim SelectedDRV As DataRowView = REP_LUE_Row_Filter.GetDataSourceRowByKeyValue(LUE_Row_Filter.EditValue)
				' The display name is read only to show it in the confirmation question.
				Dim Err_Selected_Filter_Name As String = SelectedDRV("Όνομα Φίλτρου").ToString

				If XtraMessageBox.Show(Me, "Θέλετε να διαγράψετε το φίλτρο [" & Err_Selected_Filter_Name & "] ?", "Μήνυμα Επιβεβαίωσης", MessageBoxButtons.YesNo, MessageBoxIcon.Question) = Windows.Forms.DialogResult.Yes Then

					'/ Διαγραφή από τον Server
					DATABASE_DELETE("DELETE FROM [DEM_DB].m0_settings_layout_filters WHERE nr01 = '" & LUE_Row_Filter.EditValue.ToString & "'")

					'/ Καθαρισμός Filters
					GV_List.ClearColumnsFilter()

					'/ Επαναφόρτωση Filters
					Fr_Load_Row_Filters()

				End If
			End If
		Catch ex As Exception
			XtraMessageBox.Show(Me, "Μη Αναμενόμενο Σφάλμα (BTN_Delete_Filter_ItemClick)." & ControlChars.CrLf & "Σφάλμα: " & ex.Message & " " & If(ex.InnerException IsNot Nothing, ex.InnerException.ToString, ""), "Μήνυμα Σφάλματος", MessageBoxButtons.OK, MessageBoxIcon.Error)
		End Try
	End Sub
	''' <summary>
	''' Writes the grid's current filter over the stored filter string of the selected saved filter,
	''' keeping its name.
	''' </summary>
	Private Sub BTN_Update_Filter_ItemClick(sender As Object, e As ItemClickEventArgs) Handles BTN_Update_Filter.ItemClick
		Try
			' Without a real selection there is no record to update. Blocking "-1" also keeps the
			' CULng below from failing on a negative key.
			If LUE_Row_Filter.EditValue Is Nothing OrElse LUE_Row_Filter.EditValue.ToString = "-1" Then
				XtraMessageBox.Show(Me, "Δεν έχετε επιλέξει φίλτρο.", "Μήνυμα Σφάλματος", MessageBoxButtons.OK, MessageBoxIcon.Error)
				Exit Sub
			End If

			'/ Αποθήκευση τιμής πεδίου
			Dim Edited_Filter_Record_ID As String = LUE_Row_Filter.EditValue.ToString

			'/ Ενημέφωση Filter String
			DATABASE_UPDATE("UPDATE [DEM_DB].m0_settings_layout_filters SET 
Value = '" & EscapeSTR(GV_List.ActiveFilterString) & "' WHERE nr01 = '" & Edited_Filter_Record_ID & "'")

			'/ Επαναφόρτωση Φίλτρων
			Fr_Load_Row_Filters()

			'/ Ενημέφωση Τιμής
			LUE_Row_Filter.EditValue = CULng(Edited_Filter_Record_ID)

			XtraMessageBox.Show(Me, "Ολοκληρώθηκε η ενημέρωση του επιλεγμένου φίλτρου.", "Μήνυμα Ενημέρωσης", MessageBoxButtons.OK, MessageBoxIcon.Information)
		Catch ex As Exception
			XtraMessageBox.Show(Me, "Μη Αναμενόμενο Σφάλμα (BTN_Update_Filter_ItemClick)." & ControlChars.CrLf & "Σφάλμα: " & ex.Message & " " & If(ex.InnerException IsNot Nothing, ex.InnerException.ToString, ""), "Μήνυμα Σφάλματος", MessageBoxButtons.OK, MessageBoxIcon.Error)
		End Try
	End Sub
	''' <summary>
	''' Gives the selected saved filter a new name and leaves its stored filter string unchanged.
	''' </summary>
	Private Sub BTN_Rename_Filter_ItemClick(sender As Object, e As ItemClickEventArgs) Handles BTN_Rename_Filter.ItemClick
		Try
			If LUE_Row_Filter.EditValue Is Nothing OrElse LUE_Row_Filter.EditValue.ToString = "-1" Then
				XtraMessageBox.Show(Me, "Δεν έχετε επιλέξει φίλτρο.", "Μήνυμα Σφάλματος", MessageBoxButtons.OK, MessageBoxIcon.Error)
				Exit Sub
			End If

			'/ Αποθήκευση τιμής πεδίου
			Dim Edited_Filter_Record_ID As String = LUE_Row_Filter.EditValue.ToString

			'/ Ρυθμίσεις XtraInputBox
			Dim Input_Edit_Box As New TextEdit
			Dim inputBoxArgs As New XtraInputBoxArgs()
			inputBoxArgs.Caption = "Μετονομασία Φίλτρου"
			inputBoxArgs.Prompt = "Νέο Όνομα Φίλτρου:"
			inputBoxArgs.Editor = Input_Edit_Box
			inputBoxArgs.DefaultButtonIndex = 0
			Dim USER_Result As Object = XtraInputBox.Show(inputBoxArgs)

			'/ Έλεγχος αποτελέσματος
			If USER_Result IsNot Nothing Then
				' The new name is limited in the same way as when a filter is first saved.
				USER_Result = String_Limit(USER_Result.ToString, 50)

				'/ Αποθήκευση Προφίλ στον Server
				DATABASE_UPDATE("UPDATE [DEM_DB].m0_settings_layout_filters SET Name = '" & EscapeSTR(USER_Result.ToString) & "' WHERE nr01 = '" & Edited_Filter_Record_ID & "'")

				'/ Επαναφόρτωση Φίλτρων
				Fr_Load_Row_Filters()

				'/ Ενημέφωση Τιμής
				LUE_Row_Filter.EditValue = CULng(Edited_Filter_Record_ID)

				XtraMessageBox.Show(Me, "Ολοκληρώθηκε η μετονομασία του επιλεγμένου φίλτρου.", "Μήνυμα Ενημέρωσης", MessageBoxButtons.OK, MessageBoxIcon.Information)
			End If
		Catch ex As Exception
			XtraMessageBox.Show("Μη Αναμενόμενο Σφάλμα (BTN_Rename_Filter_ItemClick)." & vbNewLine & "Σφάλμα: " & ex.Message & " " & If(ex.InnerException IsNot Nothing, ex.InnerException.ToString(), ""), "Μήνυμα Σφάλματος", MessageBoxButtons.OK, MessageBoxIcon.Error)
		End Try
	End Sub

#End Region

#Region "Export Dedomenon"

	''' <summary>
	''' Exports the grid to an XLSX file chosen by the user, then offers to open it.
	''' </summary>
	Private Sub BTN_Export_XLS_ItemClick(sender As Object, e As ItemClickEventArgs) Handles BTN_Export_XLSX.ItemClick
		Try
			' DataSource stays Nothing until a refresh has bound data, so exporting before that is
			' refused.
			If GV_List.DataSource Is Nothing Then
				XtraMessageBox.Show(Me, "Η λίστα είναι άδεια.", "Μήνυμα Ενημέρωσης", MessageBoxButtons.OK, MessageBoxIcon.Information)
				Exit Sub
			End If
			Dim Layout_MC As New MessageControl
			' The choice between the parent list and child lists is asked only when the grid holds
			' more than one view. Otherwise Layout_MC keeps its default "1".
			If Grid_List.Views.Count > 1 Then
				Dim LookAndFeel As New DevExpress.LookAndFeel.UserLookAndFeel(Me)
				LookAndFeel.SetSkinStyle(DevExpress.LookAndFeel.SkinStyle.Bezier)
				Dim R_As As DialogResult = XtraDialog.Show(LookAndFeel, Layout_MC, "Εντοπίστηκαν Θυγατρικές Λίστες", MessageBoxButtons.OKCancel)
				If R_As <> DialogResult.OK Then Exit Sub
			End If

			'/ Ρυθμίσεις Αποθήκευσης
			Dim save As New XtraSaveFileDialog
			save.Filter = "Excel Documents (.xlsx)|*.xlsx"
			save.Title = "Αποθήκευση Αρχείου"
			save.InitialDirectory = Environment.GetFolderPath(Environment.SpecialFolder.Desktop)
			With save
				If .ShowDialog() = DialogResult.OK Then
					'/ Ορισμός περιεχόμενων για ευρετήριο
					Dim OPT_RDB As New XlsxExportOptions
					OPT_RDB.SheetName = "Δεδομένα Λίστας"

					'/ Ρύθμιση Exports Options
					If Layout_MC.RDG_Value = "1" Then DevExpress.Export.ExportSettings.DefaultExportType = DevExpress.Export.ExportType.DataAware Else DevExpress.Export.ExportSettings.DefaultExportType = DevExpress.Export.ExportType.WYSIWYG

					'/ Εξαγωγή Δεδομένων
					Grid_List.ExportToXlsx(.FileName, OPT_RDB)

					'/ Επαλήθευση ύπαρξης αρχείου & Επιτυχίας Εξαγωγής
					If Check_File_Exists(.FileName) = True Then
						Dim MSG As DialogResult = XtraMessageBox.Show("Επιτυχής εξαγωγή δεδομένων." & ControlChars.CrLf & "Θέλετε να ανοίξετε το αρχείο ?", "Μήνυμα Επιβεβαίωσης", MessageBoxButtons.YesNo, MessageBoxIcon.Question)
						' The path is quoted so that names with spaces are passed as one argument,
						' and the file opens in whichever program is associated with its
						' extension.
						If MSG = DialogResult.Yes Then System.Diagnostics.Process.Start(Chr(34) & .FileName & Chr(34))
					End If

				End If
			End With
		Catch ex As Exception
			XtraMessageBox.Show("Σφάλμα κατά την εξαγωγή δεδομένων." & ControlChars.CrLf & ControlChars.CrLf & "Σφάλμα: " & ex.Message, "Μήνυμα Σφάλματος", MessageBoxButtons.OK, MessageBoxIcon.Warning)
		End Try

	End Sub
	''' <summary>
	''' Exports GV_List to a single DOCX file and offers to open it, with the same checks as the
	''' XLSX export.
	''' </summary>
	Private Sub BTN_Export_DOCX_ItemClick(sender As Object, e As ItemClickEventArgs) Handles BTN_Export_DOCX.ItemClick
		Try
			If GV_List.DataSource Is Nothing Then
				XtraMessageBox.Show(Me, "Η λίστα είναι άδεια.", "Μήνυμα Ενημέρωσης", MessageBoxButtons.OK, MessageBoxIcon.Information)
				Exit Sub
			End If

			'/ Ρυθμίσεις Αποθήκευσης
			Dim save As New XtraSaveFileDialog
			save.Filter = "Word Documents (.docx)|*.docx"
			save.Title = "Αποθήκευση Αρχείου"
			save.InitialDirectory = Environment.GetFolderPath(Environment.SpecialFolder.Desktop)
			With save
				If .ShowDialog() = DialogResult.OK Then

					' SingleFile mode writes the whole list as one document, and KeepRowHeight
					' keeps the grid's row heights, which auto-height can make taller.
					Dim docxOptions As New DocxExportOptions() With {
						.ExportMode = DocxExportMode.SingleFile,
						.KeepRowHeight = True
					}

					'/ Εξαγωγή Δεδομένων
					GV_List.ExportToDocx(.FileName, docxOptions)

					'/ Επαλήθευση ύπαρξης αρχείου & Επιτυχίας Εξαγωγής
					If Check_File_Exists(.FileName) = True Then
						Dim MSG As DialogResult = XtraMessageBox.Show(Me, "Επιτυχής εξαγωγή δεδομένων." & ControlChars.CrLf & "Θέλετε να ανοίξετε το αρχείο ?", "Μήνυμα Επιβεβαίωσης", MessageBoxButtons.YesNo, MessageBoxIcon.Question)
						If MSG = DialogResult.Yes Then System.Diagnostics.Process.Start(Chr(34) & .FileName & Chr(34))
					End If
				End If
			End With
		Catch ex As Exception
			XtraMessageBox.Show(Me, "Σφάλμα κατά την εξαγωγή δεδομένων." & ControlChars.CrLf & ControlChars.CrLf & "Σφάλμα: " & ex.Message, "Μήνυμα Σφάλματος", MessageBoxButtons.OK, MessageBoxIcon.Warning)
		End Try
	End Sub
	''' <summary>
	''' Exports GV_List to PDF with default options and offers to open the file.
	''' </summary>
	Private Sub BTN_Export_PDF_ItemClick(sender As Object, e As ItemClickEventArgs) Handles BTN_Export_PDF.ItemClick
		Try
			If GV_List.DataSource Is Nothing Then
				XtraMessageBox.Show(Me, "Η λίστα είναι άδεια.", "Μήνυμα Ενημέρωσης", MessageBoxButtons.OK, MessageBoxIcon.Information)
				Exit Sub
			End If

			'/ Ρυθμίσεις Αποθήκευσης
			Dim save As New XtraSaveFileDialog
			save.Filter = "PDF Documents (.pdf)|*.pdf"
			save.Title = "Αποθήκευση Αρχείου"
			save.InitialDirectory = Environment.GetFolderPath(Environment.SpecialFolder.Desktop)
			With save
				If .ShowDialog() = DialogResult.OK Then

					'/ Εξαγωγή Δεδομένων
					GV_List.ExportToPdf(.FileName)

					'/ Επαλήθευση ύπαρξης αρχείου & Επιτυχίας Εξαγωγής
					If Check_File_Exists(.FileName) = True Then
						Dim MSG As DialogResult = XtraMessageBox.Show(Me, "Επιτυχής εξαγωγή δεδομένων." & ControlChars.CrLf & "Θέλετε να ανοίξετε το αρχείο ?", "Μήνυμα Επιβεβαίωσης", MessageBoxButtons.YesNo, MessageBoxIcon.Question)
						If MSG = DialogResult.Yes Then System.Diagnostics.Process.Start(Chr(34) & .FileName & Chr(34))
					End If
				End If
			End With
		Catch ex As Exception
			XtraMessageBox.Show(Me, "Σφάλμα κατά την εξαγωγή δεδομένων." & ControlChars.CrLf & ControlChars.CrLf & "Σφάλμα: " & ex.Message, "Μήνυμα Σφάλματος", MessageBoxButtons.OK, MessageBoxIcon.Warning)
		End Try
	End Sub
	''' <summary>
	''' When the menu opens on the quick access toolbar's border, it hides the item whose caption
	''' matches the localized "show above the ribbon" text. Errors are ignored so the menu still
	''' opens.
	''' </summary>
	Private Sub RibbonControl1_ShowCustomizationMenu(sender As Object, e As DevExpress.XtraBars.Ribbon.RibbonCustomizationMenuEventArgs) Handles RibbonControl1.ShowCustomizationMenu
		Try
			If e.HitInfo.HitTest = DevExpress.XtraBars.Ribbon.ViewInfo.RibbonHitTest.QatBorder Then
				For Each item As BarItemLink In e.CustomizationMenu.ItemLinks
					'Removing Show Above the Ribbon menu item;
					item.Visible = item.Caption <> DevExpress.XtraBars.Localization.BarLocalizer.Active.GetLocalizedString(DevExpress.XtraBars.Localization.BarString.ShowQATAboveRibbonMenuItem)
				Next
			End If
		Catch
		End Try
	End Sub

#End Region

#Region "GridView Variants"

	''' <summary>
	''' Inside the column chooser, a band header normally ignores its custom colour. This copies the
	''' band's colour and allows coloring so it matches the grid.
	''' </summary>
	Private Sub GV_List_CustomDrawBandHeader(sender As Object, e As BandHeaderCustomDrawEventArgs) Handles GV_List.CustomDrawBandHeader
		Try
			' Headers with no colour of their own are left to the skin. Any exception here is
			' swallowed so that painting goes on.
			If e.Info.CustomizationForm AndAlso (e.Band IsNot Nothing And e.Band.AppearanceHeader.BackColor <> Color.Empty) Then
				e.Appearance.BackColor = e.Band.AppearanceHeader.BackColor
				e.Info.AllowColoring = True
			End If
		Catch
		End Try
	End Sub
	''' <summary>
	''' Does the same for column headers in the column chooser, so they show the band colour copied
	''' to them when the view was built.
	''' </summary>
	Private Sub GV_List_CustomDrawColumnHeader(sender As Object, e As ColumnHeaderCustomDrawEventArgs) Handles GV_List.CustomDrawColumnHeader
		Try
			If e.Info.CustomizationForm AndAlso (e.Column IsNot Nothing And e.Column.AppearanceHeader.BackColor <> Color.Empty) Then
				e.Appearance.BackColor = e.Column.AppearanceHeader.BackColor
				e.Info.AllowColoring = True
			End If
		Catch
		End Try
	End Sub

	''' <summary>
	''' Attached with AddHandler in the constructor rather than through a Handles clause.
	''' </summary>
	Private Sub GV_List_CustomDrawFilterPanel(sender As Object, e As DevExpress.XtraGrid.Views.Base.CustomDrawObjectEventArgs)
		' The filter panel shows only while the list is filtered; these colours make that stand out.
		e.Appearance.BackColor = Color.LightYellow
		e.Appearance.ForeColor = Color.Blue
	End Sub
	''' <summary>
	''' Builds the row pop-up menu for data cells and trims the column header menu.
	''' </summary>
	Private Sub GV_List_PopupMenuShowing(sender As Object, e As PopupMenuShowingEventArgs) Handles GV_List.PopupMenuShowing
		Dim view = TryCast(sender, GridView)
		Try
			' The row handle must be zero or more and a column must be hit, so the custom menu
			' appears only on a data cell and not on group rows or other negative-handle rows.
			If e.MenuType = GridMenuType.Row AndAlso e.HitInfo.Column IsNot Nothing AndAlso e.HitInfo.RowHandle > -1 Then

				'/ Clearing any other older SubMenu from GC
				e.Menu.Items.Clear()

				'/ Προσθήκη Admin επιλογών στο κυρίως Menu
				e.Menu.Items.Add(New DXMenuCheckItem("Ενεργοποίηση Κεφαλίδων", Copy_Headers_Enabled, My.Resources.Resources.grid_16x16, New EventHandler(AddressOf OnHeaders_Enabled_ItemCheck)))
				e.Menu.Items.Add(New DXMenuItem("Αντιγραφή", AddressOf OnCopy_PainText_ItemClick, My.Resources.Resources.copy_16x16))
				e.Menu.Items.Add(New DXMenuItem("Αντιγραφή (Formated)", AddressOf OnCopy_Formated_ItemClick, My.Resources.Resources.copy_16x16))

				'/ Data Management
				Select Case view.Name.ToString
					' The record items appear only for the view named "View_Main", the name given
					' in Fr_Arxikopoihsh_View_Main.
					Case "View_Main"
						e.Menu.Items.Add(New DXMenuItem("Προσθήκη Εγγραφής", AddressOf On_add_GV_List, My.Resources.Resources.add_16x16) With {.BeginGroup = True})
						e.Menu.Items.Add(New DXMenuItem("Διαχείριση Εγγραφής", AddressOf On_Edit_GV_List, My.Resources.Resources.edit_16x16))
						e.Menu.Items.Add(New DXMenuItem("Διαγραφή Εγγραφής", AddressOf On_Remove_GV_List, My.Resources.Resources.remove_16x16))
				End Select
			End If

			'/ Αφαίρεση των επιλογών Sort και Best Fit από το κυρίως Menu
			If e.MenuType = GridMenuType.Column Then
				Select Case view.Name.ToString
					Case "View_Main"
						e.Menu.Remove(DevExpress.XtraGrid.Localization.GridStringId.MenuColumnSortAscending)
						e.Menu.Remove(DevExpress.XtraGrid.Localization.GridStringId.MenuColumnSortDescending)

						e.Menu.Remove(DevExpress.XtraGrid.Localization.GridStringId.MenuColumnBestFit)
						e.Menu.Remove(DevExpress.XtraGrid.Localization.GridStringId.MenuColumnBestFitAllColumns)
				End Select
			End If

		Catch
		End Try
	End Sub
	''' <summary>
	''' Gives the column chooser window a yellow background and its own title when it opens.
	''' </summary>
	Private Sub GV_List_ShowCustomizationForm(sender As Object, e As EventArgs) Handles GV_List.ShowCustomizationForm
		TryCast(GV_List.CustomizationForm, XtraForm).BackColor = Color.LightYellow
		TryCast(GV_List.CustomizationForm, XtraForm).Text = "Διαχείριση Στηλών"
	End Sub
	''' <summary>
	''' A double click on a data row opens the edit form for the focused record.
	''' </summary>
	Private Sub GV_List_DoubleClick(sender As Object, e As EventArgs) Handles GV_List.DoubleClick
		Try

			'/ ==================================================================================================================
			'/ Καθορισμός Cell Location
			'/ ==================================================================================================================
			Dim MEA As DXMouseEventArgs = TryCast(e, DXMouseEventArgs)
			Dim hitInfo As GridHitInfo = TryCast(sender, GridView).CalcHitInfo(MEA.Location)

			'/ ==================================================================================================================
			'/ Έλεγχος για Header, Group Rows και dynamic GridBand rows
			'/ ==================================================================================================================
			If hitInfo.InRow = True OrElse hitInfo.InRowCell = True Then
				Fr_Edit_Record_GV_List()
			End If

		Catch
		End Try
	End Sub
	''' <summary>
	''' By the time this runs the check item has already toggled, so its Checked value is the new
	''' choice. That value is copied both to the field and to the view's clipboard option.
	''' </summary>
	Private Sub OnHeaders_Enabled_ItemCheck(sender As Object, e As EventArgs)
		If TryCast(sender, DXMenuCheckItem).Checked Then
			Copy_Headers_Enabled = True
			GV_List.OptionsClipboard.CopyColumnHeaders = DefaultBoolean.True
		Else
			Copy_Headers_Enabled = False
			GV_List.OptionsClipboard.CopyColumnHeaders = DefaultBoolean.False
		End If
	End Sub   'Options Copy Headers Enable/Disable
	''' <summary>
	''' Copies the selected cells as plain text from whichever view has focus.
	''' </summary>
	Private Sub OnCopy_PainText_ItemClick(sender As Object, e As EventArgs)
		Try
			Dim gridView As GridView = TryCast(Grid_List.FocusedView, GridView)
			' Both copy items share this single setting on the view, so the mode is set again
			' before every copy.
			gridView.OptionsClipboard.ClipboardMode = DevExpress.Export.ClipboardMode.PlainText
			gridView.CopyToClipboard()
		Catch ex As Exception
			XtraMessageBox.Show(Me, "Μη Αναμενόμενο Σφάλμα (OnCopy_PainText_ItemClick)." & ControlChars.CrLf & "Σφάλμα: " & ex.Message & " " & If(ex.InnerException IsNot Nothing, ex.InnerException.ToString, ""), "Μήνυμα Σφάλματος", MessageBoxButtons.OK, MessageBoxIcon.Error)
		End Try
	End Sub   'Copy Dedomena Option
	''' <summary>
	''' Copies the selected cells with their formatting kept.
	''' </summary>
	Private Sub OnCopy_Formated_ItemClick(sender As Object, e As EventArgs)
		Try
			Dim gridView As GridView = TryCast(Grid_List.FocusedView, GridView)
			gridView.OptionsClipboard.ClipboardMode = DevExpress.Export.ClipboardMode.Formatted
			gridView.CopyToClipboard()
		Catch ex As Exception
			XtraMessageBox.Show(Me, "Μη Αναμενόμενο Σφάλμα (OnCopy_Formated_ItemClick)." & ControlChars.CrLf & "Σφάλμα: " & ex.Message & " " & If(ex.InnerException IsNot Nothing, ex.InnerException.ToString, ""), "Μήνυμα Σφάλματος", MessageBoxButtons.OK, MessageBoxIcon.Error)
		End Try
	End Sub   'Copy Formated Dedomena Option
    ''' <summary>
    ''' These three wrappers let the pop-up menu run the same routines as the ribbon buttons.
    ''' </summary>
    Private Sub On_add_GV_List(sender As Object, e As EventArgs)
        Fr_Add_Record_GV_List()
    End Sub
    Private Sub On_Edit_GV_List(sender As Object, e As EventArgs)
        Fr_Edit_Record_GV_List()
    End Sub
    Private Sub On_Remove_GV_List(sender As Object, e As EventArgs)
        Fr_Remove_Record_GV_List()
    End Sub

#End Region

#Region "GridView Data Management"

	Private Sub BTN_Add_Record_ItemClick(sender As Object, e As ItemClickEventArgs) Handles BTN_Add_Record.ItemClick
		Fr_Add_Record_GV_List()

	End Sub
	''' <summary>
	''' Opens the add/edit form in add mode and reloads the list if it returns OK.
	''' </summary>
	Private Sub Fr_Add_Record_GV_List()
		Try

			'/ ==================================================================================================================
			'/ Ορισμός λειτουργίας Προσθήκης
			'/ ==================================================================================================================
			Eidh_Sysxetizomena_Eidh_Add_Edit.Do_Edit = False

			'/ ==================================================================================================================
			'/ Άνοιγμα φόρμας Προσθήκης. Αν επιστρέψει OK γίνεται ανανέωση Λίστας
			'/ ==================================================================================================================
			If Eidh_Sysxetizomena_Eidh_Add_Edit.ShowDialog = DialogResult.OK Then
				BTN_Refresh.PerformClick()
			End If

		Catch ex As Exception
			XtraMessageBox.Show(Me, "Μη Αναμενόμενο Σφάλμα (Fr_Add_Record_GV_List)." & ControlChars.CrLf & "Σφάλμα:  " & ex.Message & " " & If(ex.InnerException IsNot Nothing, ex.InnerException.ToString, ""), "Μήνυμα Σφάλματος", MessageBoxButtons.OK, MessageBoxIcon.Error)
		Finally
			' Disposing the default instance means the next use of the class name creates a new
			' form, so no values from this call remain.
			Eidh_Sysxetizomena_Eidh_Add_Edit.Dispose()
		End Try
	End Sub
	Private Sub BTN_Edit_Record_ItemClick(sender As Object, e As ItemClickEventArgs) Handles BTN_Edit_Record.ItemClick
		Fr_Edit_Record_GV_List()

	End Sub
	''' <summary>
	''' Opens the add/edit form in edit mode for the focused row and reloads the list if it returns
	''' OK.
	''' </summary>
	Private Sub Fr_Edit_Record_GV_List()
		Try
			'/ Επιστροφή Τρέχουσας Ενεργής GridView.
			Dim View As BandedGridView = TryCast(Grid_List.FocusedView, BandedGridView)
			' The checks are made in order and stop at the first failure: a list must have been
			' loaded, the focused view must be "View_Main", and there must be at least one row, a
			' focused data row, and a non-empty "Κωδ." value. For example, a refresh that returns
			' no rows fails at RowCount < 1.
			If Query_GV_List = "" OrElse Not {"View_Main"}.Contains(View.Name) OrElse GV_List.RowCount < 1 OrElse GV_List.FocusedRowHandle < 0 OrElse GV_List.GetRowCellValue(GV_List.FocusedRowHandle, "Κωδ.").ToString = "" Then
				XtraMessageBox.Show(Me, "Δεν έχετε επιλέξει εγγραφή.", "Μήνυμα Σφάλματος", MessageBoxButtons.OK, MessageBoxIcon.Warning)
				Exit Sub
			End If

			'/ ==================================================================================================================
			'/ Ορισμός λειτουργίας Επεξεργασίας.
			'/ ==================================================================================================================
			Eidh_Sysxetizomena_Eidh_Add_Edit.Do_Edit = True
			' The form receives the main-item code of the focused row, not its "Κωδ." value.
			Eidh_Sysxetizomena_Eidh_Add_Edit.Do_Edit_ID = GV_List.GetRowCellValue(GV_List.FocusedRowHandle, "Κωδ. Κύριου Είδους").ToString  'Ορισμός ID Επεξεργασίας

			'/ ==================================================================================================================
			'/ Άνοιγμα φόρμας Επεξεργασίας. Αν επιστρέψει OK γίνεται ανανέωση Λίστας
			'/ ==================================================================================================================
			If Eidh_Sysxetizomena_Eidh_Add_Edit.ShowDialog = DialogResult.OK Then
				BTN_Refresh.PerformClick()
			End If

		Catch ex As Exception
			XtraMessageBox.Show(Me, "Μη Αναμενόμενο Σφάλμα (Fr_Edit_Record_GV_List)." & ControlChars.CrLf & "Σφάλμα: " & ex.Message & " " & If(ex.InnerException IsNot Nothing, ex.InnerException.ToString, ""), "Μήνυμα Σφάλματος", MessageBoxButtons.OK, MessageBoxIcon.Error)
		Finally
			' Disposed for the same reason as in the add routine, so the next add or edit starts
			' with a new instance.
			Eidh_Sysxetizomena_Eidh_Add_Edit.Dispose()
		End Try
	End Sub
	Private Sub BTN_Remove_Record_ItemClick(sender As Object, e As ItemClickEventArgs) Handles BTN_Remove_Record.ItemClick
		Fr_Remove_Record_GV_List()

	End Sub
	''' <summary>
	''' Deletes i36 rows based on the focused row and the focused column, then reloads the list.
	''' </summary>
	Private Sub Fr_Remove_Record_GV_List()
		Try
			'/ Επιστροφή Τρέχουσας Ενεργής GridView.
			Dim View As BandedGridView = TryCast(Grid_List.FocusedView, BandedGridView)
			' Uses the same checks as the edit routine, so a delete needs a loaded list and a
			' focused data row with a "Κωδ." value.
			If Query_GV_List = "" OrElse Not {"View_Main"}.Contains(View.Name) OrElse GV_List.RowCount < 1 OrElse GV_List.FocusedRowHandle < 0 OrElse GV_List.GetRowCellValue(GV_List.FocusedRowHandle, "Κωδ.").ToString = "" Then
				XtraMessageBox.Show(Me, "Δεν έχετε επιλέξει εγγραφή.", "Μήνυμα Σφάλματος", MessageBoxButtons.OK, MessageBoxIcon.Warning)
				Exit Sub
			End If

			'/ ==================================================================================================================
			'/ Επαλήθευση ύπαρξης εγγραφής
			'/ ==================================================================================================================
			If GV_List.FocusedRowHandle < 0 Or GV_List.FocusedColumn.FieldName.ToString = "" Then
                ' Stops when the focused column has no field name, because that name decides below
                ' which rows are deleted.
                XtraMessageBox.Show("Δεν έχετε επιλέξει εγγραφή.", "Μήνυμα Σφάλματος", MessageBoxButtons.OK, MessageBoxIcon.Warning) : Exit Sub
            Else
                Dim COL_Name As String = GV_List.FocusedColumn.FieldName
                ' The focused column picks what is deleted. Main-item columns delete every i36 row
                ' with that p01, which is the main item and all of its links. Related-item columns
                ' delete the i36 rows with that p02 under the focused main item only. For example,
                ' if item 200 is linked under both 100 and 101, deleting from 100's row keeps the
                ' link under 101. Date and user columns match no case, so nothing happens and no message is
                ' shown.
                Select Case COL_Name
                    Case "Κωδ. Κύριου Είδους", "Περιγραφή Κύριου Είδους"

                        If XtraMessageBox.Show("Θέλετε να διαγράψετε το Είδος [" & GV_List.GetRowCellValue(GV_List.FocusedRowHandle, "Κωδ. Κύριου Είδους").ToString & " / " & GV_List.GetRowCellValue(GV_List.FocusedRowHandle, "Περιγραφή Κύριου Είδους").ToString & "] και όλα τα Είδη που συσχετίζοναι με αυτό ?", "Μήνυμα Επιβεβαίωσης", MessageBoxButtons.YesNo, MessageBoxIcon.Question) = Windows.Forms.DialogResult.Yes Then
                            '/ Διαγραφή από την Database
                            DATABASE_DELETE("DELETE FROM [PEG_DB].i36 WHERE p01 = '" & EscapeSTR(GV_List.GetRowCellValue(GV_List.FocusedRowHandle, "Κωδ. Κύριου Είδους").ToString) & "'")

                            '/ Refresh View
                            BTN_Refresh.PerformClick()
                        End If

                    Case "Κωδ.", "Κωδ. Συσχετιζόμενου Είδους", "Περιγραφή Συσχετιζόμενου Είδους"

                        If XtraMessageBox.Show("Θέλετε να διαγράψετε το Συσχετιζόμενο Είδος [" & GV_List.GetRowCellValue(GV_List.FocusedRowHandle, "Κωδ. Συσχετιζόμενου Είδους").ToString & " / " & GV_List.GetRowCellValue(GV_List.FocusedRowHandle, "Περιγραφή Συσχετιζόμενου Είδους").ToString & "] ?", "Μήνυμα Επιβεβαίωσης", MessageBoxButtons.YesNo, MessageBoxIcon.Question) = Windows.Forms.DialogResult.Yes Then
                            '/ Διαγραφή από την Database
                            DATABASE_DELETE("DELETE FROM [PEG_DB].i36 WHERE p02 = '" & EscapeSTR(GV_List.GetRowCellValue(GV_List.FocusedRowHandle, "Κωδ. Συσχετιζόμενου Είδους").ToString) & "' AND p01 = '" & EscapeSTR(GV_List.GetRowCellValue(GV_List.FocusedRowHandle, "Κωδ. Κύριου Είδους").ToString) & "'")

                            '/ Refresh View
                            BTN_Refresh.PerformClick()
                        End If

                End Select
            End If

		Catch ex As Exception
			XtraMessageBox.Show(Me, "Μη Αναμενόμενο Σφάλμα (Fr_Remove_Record_GV_List)." & ControlChars.CrLf & "Σφάλμα: " & ex.Message & " " & If(ex.InnerException IsNot Nothing, ex.InnerException.ToString, ""), "Μήνυμα Σφάλματος", MessageBoxButtons.OK, MessageBoxIcon.Error)
		End Try
	End Sub

#End Region

#Region "Form Closing"

	''' <summary>
	''' Saves the layout of every view before the form goes away.
	''' </summary>
	Private Sub Eidh_Sysxetizomena_Eidh_FormClosing(sender As Object, e As FormClosingEventArgs) Handles MyBase.FormClosing

		'/ ==================================================================================================================
		'/ Απενεργοποίηση δυνατότητας Αναζήτησης και Filter
		'/ ==================================================================================================================
		Chk_Show_Find.Checked = False
		Chk_Show_Row_Filters.Checked = False

		'/ ==================================================================================================================
		'/ Αποθήκευση Διάταξης καρτελών στον Server
		'/ ==================================================================================================================
		For Each Tab As Object In Grid_List.ViewCollection
			Try
				Dim Memory_Stream As New MemoryStream
				' The layout is written into a memory stream, and its bytes are what
				' Save_Grid_Layout stores.
				TryCast(Tab, BandedGridView).SaveLayoutToStream(Memory_Stream)
				Save_Grid_Layout(Me.Name, TryCast(Tab, BandedGridView).Name, Memory_Stream.ToArray())
			Catch
			End Try
		Next

		'/ ==================================================================================================================
		'/ Καθαρισμός Αντικειμένων
		'/ ==================================================================================================================
		Me.Dispose()

	End Sub

#End Region

	''' <summary>
	''' The panel shown in the XLSX export dialog when the grid has more than one view. RDG_Value
	''' gives the chosen option as "1" or "2".
	''' </summary>
	Public Class MessageControl
		Inherits XtraUserControl

		Private ReadOnly Question_Label1 As New LabelControl
		Private ReadOnly Question_Label2 As New LabelControl
        Private ReadOnly Question_Label3 As New LabelControl
		Private ReadOnly Question_Label4 As New LabelControl
		Private ReadOnly RDG_Type As New RadioGroup
		Sub New()
			Dim layoutPanel As New DevExpress.XtraLayout.LayoutControl With {.Dock = DockStyle.Fill}

			Question_Label1 = New LabelControl With {.Text = "Θέλετε να γίνει εξαγωγή μόνο της γονικής λίστας ή και όλων των θυγατρικών ?" & ControlChars.CrLf, .AutoSizeMode = LabelAutoSizeMode.Vertical}
			Question_Label2 = New LabelControl With {.Text = ""}
			' Starts at "1", so if the user just presses OK, only the parent list is exported, as
			' a data-aware export.
			RDG_Type = New RadioGroup With {.EditValue = "1"}
			Question_Label3 = New LabelControl With {.Text = ""}
			Question_Label4 = New LabelControl With {.Text = "*  Εξαγωγή θυγατρικών θα γίνει σε όσες έχετε κάνει Expand." & ControlChars.CrLf & "*  Αν θέλετε να κάνετε εξαγωγή μόνο σε θυγατρική λίστα μπορείτε να την κάνετe Maximaze." & ControlChars.CrLf, .AutoSizeMode = LabelAutoSizeMode.Vertical, .ForeColor = Color.Blue}

			' Value "1" means the parent list only and "2" means the parent and child lists. The
			' export code checks only for "1".
			Dim items = New DevExpress.XtraEditors.Controls.RadioGroupItem() {
				New DevExpress.XtraEditors.Controls.RadioGroupItem With {.Description = "Γονική Λίστα", .Value = "1"},
				New DevExpress.XtraEditors.Controls.RadioGroupItem With {.Description = "Γονική και Θυγατρικές Λίστες", .Value = "2"}
				}
			RDG_Type.Properties.Items.AddRange(items)
			' One column stacks the two options vertically.
			RDG_Type.Properties.Columns = 1

			layoutPanel.AddItem(String.Empty, Question_Label1)
			layoutPanel.AddItem(String.Empty, Question_Label2)
			layoutPanel.AddItem(" ", RDG_Type)
			layoutPanel.AddItem(String.Empty, Question_Label3)
			layoutPanel.AddItem("  ", Question_Label4)

			Me.Controls.Add(layoutPanel)
            ' The size is scaled by the form ratios. For example, a Y_Ratio of 1.2 gives a height
            ' of 180.
            Me.Height = CInt(150 * MainForm.Y_Ratio)
            Me.Width = CInt(500 * MainForm.X_Ratio)
		End Sub
		''' <summary>
		''' Returns the selected option as text; the XLSX export compares it with "1".
		''' </summary>
		Public ReadOnly Property RDG_Value() As String
			Get
				Return RDG_Type.EditValue.ToString
			End Get
		End Property
	End Class
End Class
