' Lists the rows of the m1_akoustika_colors table in a banded DevExpress grid. Users add, edit and
' delete rows through a separate dialog, save named row filters, copy cells and export to XLSX,
' DOCX or PDF. Loading runs in a fixed order: the check-box repository is registered, saved
' filters are loaded, the view is built (restoring any stored layout), and a refresh fills the
' DataSet table View_Main that the grid is bound to. After an add or edit, only that row is
' reloaded and merged into View_Main. Records are locked before an edit or delete and unlocked
' afterwards, and each view's layout is saved when the form closes.
Imports System.IO
Imports DevExpress.Data.Filtering
Imports DevExpress.XtraBars.Docking2010
Imports DevExpress.XtraEditors
Imports DevExpress.XtraEditors.Repository
Imports DevExpress.XtraGrid.Views.Grid
Imports DevExpress.XtraGrid.Views.Grid.ViewInfo

Partial Public Class Settings_M1_Akoustika_Colors

	'---------------------------------------
	' Variables & Settings - For This Form
	'---------------------------------------

	' Global Variables
	ReadOnly GR_Culture As System.Globalization.CultureInfo = System.Globalization.CultureInfo.CreateSpecificCulture("el-GR")
	ReadOnly US_Culture As System.Globalization.CultureInfo = System.Globalization.CultureInfo.CreateSpecificCulture("En-Us")

	' Data
	ReadOnly TMP_DataSet As New DataSet
	''' <summary>
	''' Remembers the state of the header-copy check item. The row popup menu is rebuilt on every
	''' right-click and reads this value to show the item checked or unchecked.
	''' </summary>
	Dim Copy_Headers_Enabled As Boolean = False
	''' <summary>
	''' One bold font shared by both footer painters, created once per form instead of on every
	''' paint event.
	''' </summary>
	ReadOnly Footer_Font As New Font("Tahoma", 10, FontStyle.Bold)

	' Queries
	Dim Query_GV_List As String = ""

	' MySQL - Table Name for Edit (Lock - Unlock)
	Dim SQL_Table_Name As String = "m1_akoustika_colors"

	'----------------------------------------------------------------
	' GridControl - Image Checkbox-Style Repository Item for Booleans
	'----------------------------------------------------------------
	ReadOnly Grid_Image_Checkbox As New DevExpress.XtraEditors.Repository.RepositoryItemCheckEdit With {.AllowGrayed = True, .ValueChecked = "T", .ValueUnchecked = "F", .ValueGrayed = "Pending", .Caption = "", .GlyphAlignment = DevExpress.Utils.HorzAlignment.Near, .ContentAlignment = DevExpress.Utils.HorzAlignment.Center}

	''' <summary>
	''' The filter-panel painter has no Handles clause, so it is attached here after
	''' InitializeComponent has created GV_List.
	''' </summary>
	Public Sub New()
		InitializeComponent()
		AddHandler GV_List.CustomDrawFilterPanel, AddressOf GV_List_CustomDrawFilterPanel
	End Sub


#Region "Form Load / Unload"

	'---------------
	'FORM LOAD EVENT
	'---------------
	Private Sub Settings_M1_Akoustika_Colors_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
		Try
			' Lets pending window messages be processed so the form can paint before the setup
			' steps and database queries below.
			Application.DoEvents()

			' The order matters. The check-box repository must be in the grid before the Ενεργό
			' column uses it, and the view must be built before it is filled. The refresh is what
			' first sets Query_GV_List, which edit and delete check and single-row reloads reuse.
			Call Fr_Load_Defaults()
			Call Fr_Load_Row_Filters()
			Call Fr_Arxikopoihsh_View_Main()
			' PerformClick runs the BTN_Refresh handler, so the first load gets the same wait form
			' and error handling as a manual refresh.
			Call BTN_Refresh.PerformClick()

		Catch ex As Exception
			XtraMessageBox.Show(Me, "Μη Αναμενόμενο Σφάλμα (Settings_M1_Akoustika_Colors_Load)." & Chr(13) & Chr(10) & "Σφάλμα: " & ex.Message & " " & If(ex.InnerException IsNot Nothing, ex.InnerException.ToString(), ""), "Μήνυμα Σφάλματος", MessageBoxButtons.OK, MessageBoxIcon.Error)
		End Try
	End Sub

	'---------------------
	' FR - LOAD - DEFAULTS
	'---------------------
	Private Sub Fr_Load_Defaults()
		' Runs once per load. A failure is shown in a message box and loading goes on with the
		' next step.
		Try
			'------------------------------------------------------------------------------------------------------------------------------
			' Τι να φάει το Ribbon μας, οι επιλογές που είναι επιθυμητές να φαίνονται ή να κρύβονται, απο το δεξί Κουμπαλάκι του Ribbon.
			'------------------------------------------------------------------------------------------------------------------------------
			RibbonControl1.ShowToolbarCustomizeItem = False

			'-------------------------------------
			' GridControl - Repository Image Items
			'-------------------------------------
			Grid_Image_Checkbox.ImageOptions.ImageChecked = My.Resources.apply_16x16				   ' Εφαρμογή Εικονίδιου για την Κατάσταση TRUE του Repository 
			Grid_Image_Checkbox.ImageOptions.ImageUnchecked = My.Resources.cancel_16x16				   ' Εφαρμογή Εικονίδιου για την Κατάσταση FALSE του Repository 
			Grid_Image_Checkbox.ImageOptions.ImageGrayed = My.Resources.question_16x16				   ' Εφαρμογή Εικονίδιου για την Κατάσταση ΑΟΡΙΣΤΟ του Repository
			' The Custom style makes the editor draw the three images above instead of the skin's
			' check box. The grayed image is shown for the Pending value set on the repository.
			Grid_Image_Checkbox.CheckBoxOptions.Style = DevExpress.XtraEditors.Controls.CheckBoxStyle.Custom   ' Απεικόνιση με τα δικά μας Εικονίδια
			'-----------------------------
			Grid_List.RepositoryItems.Add(Grid_Image_Checkbox)									   ' Προσθήκη του Repository στην Grid
			'-----------------------------
		Catch ex As Exception
			XtraMessageBox.Show(Me, "Μη Αναμενόμενο Σφάλμα (Fr_Load_Defaults)." & Chr(13) & Chr(10) & "Σφάλμα: " & ex.Message & " " & If(ex.InnerException IsNot Nothing, ex.InnerException.ToString(), ""), "Μήνυμα Σφάλματος", MessageBoxButtons.OK, MessageBoxIcon.Error)
		End Try
	End Sub

#End Region

#Region "View Autsourcing Functions"

	'--------------------------------
	' FR ΑΡΧΙΚΟΠΟΙΗΣΗ ΠΡΟΒΟΛΗΣ MAIN
	'--------------------------------
	Private Sub Fr_Arxikopoihsh_View_Main()
		' Rebuilds the view from scratch on every call. It therefore serves both the first load
		' and a layout reset without leaving old columns, bands or summaries behind.
		Try
			'-------------------------------
			'Ορισμός της Πρώτης Καρτέλας - ΜΑΙΝ
			'-------------------------------
			Grid_List.DataSource = Nothing
			' Clearing the collection and adding GV_List back further down leaves it as the only
			' view the grid holds. The layout save and reset loops iterate this collection.
			Grid_List.ViewCollection.Clear()
			With GV_List
				' View_Main is the key under which the layout is saved and restored, and the name
				' the popup menu handler switches on. Renaming it orphans every stored layout.
				.Name = "View_Main"
				.Columns.Clear()
				.Bands.Clear()

				' These switches make the saved layout carry appearance, format rules and data
				' settings. As a result, a restored layout replaces the default colours, widths
				' and summaries that the Else branch below would set.
				.OptionsLayout.StoreAllOptions = True					  ' Enable or Disable the storing of GridView
				.OptionsLayout.Columns.StoreAppearance = True				  ' Enable or Disable the storing of the Columns Style
				.OptionsLayout.StoreVisualOptions = True					  ' Enable or Disable the storing of the Appearances
				.OptionsLayout.StoreAppearance = True						  ' Enable or Disable the storing of the Visual Appearance
				.OptionsLayout.StoreDataSettings = True					  ' Enable or Disable the storing  of the Data Settings (sorting, grouping, etc.)
				.OptionsLayout.StoreFormatRules = True						  ' Enable or Disable the storing of the Format Rules 

				.Appearance.FocusedRow.ForeColor = Color.Blue					  ' Ενεργό Χρώμα Γραμμής = Blue
				.OptionsPrint.PrintDetails = True				             ' Να Εμφανίζονται κατα την Εκτυπωση οι Ομαδοποιήσεις (Expanded) και τα Αθροίσματα

				.OptionsCustomization.AllowSort = True							  ' Ο χρήστης να μπορεί να ταξινομεί στήλες
				' Column filtering starts off. The row-filter toggle turns it on together with the
				' auto filter row.
				.OptionsCustomization.AllowFilter = False						  ' Ο χρήστης να μπορεί να ρυθμίσει φάλτρα στήλης Όχι
				.OptionsCustomization.AllowGroup = True							  ' Ο χρήστης να μπορεί να ομαδοποιεί στήλες
				.OptionsCustomization.AllowColumnMoving = True					  ' Ο χρήστης να μπορεί να αλλάξει θέση στις στήλες
				.OptionsView.ShowButtonMode = DevExpress.XtraGrid.Views.Base.ShowButtonModeEnum.ShowAlways  ' Εμφάνιση πάντα του Button στην καθε γραμμής ή ποιο όταν έχει focus
				.OptionsView.ColumnAutoWidth = False							  ' Να προσαρμόζεται το πλάτος τους στην αρχή στο μέγεθος που προσαρμόζονται
				.OptionsView.RowAutoHeight = True								  ' Να προσαρμόζεται το πλάτος τους ύψος στο μέγεθος που προσαρμόζονται, για να χωρέσουν όλα τα δεδομένα
				.OptionsView.ColumnHeaderAutoHeight = DevExpress.Utils.DefaultBoolean.True  ' Να προσαρμόζεται το πύψος της κεφαλίδας ανάλογα με την περιεχόμενα. Αν υπάρχει Band είναι απαραίτητο

				.OptionsView.ShowFooter = True									  ' Να ΕΜΦΑΝΙΖΟΝΤΑΙ τα Αθροίσματα (FOOTER) και τα Αποτελέσματα (SUMMARY) των  Ομαδοποιήσεων
				.OptionsView.ShowGroupPanel = True								  ' Να ΕΜΦΑΝΙΖΕΤΑΙ ΔΙΠΛΑ ΣΤΟ "Drag Column for Grouping", το πεδίο ομαδοποίησης
				.OptionsView.GroupFooterShowMode = GroupFooterShowMode.VisibleIfExpanded  ' Το αποτέλεσμα των πεδίων ομαδοποίησης είτε βρίσκεται στην Footer είτε Δίπλα στο πεδίο Ομαδοποίησης
				.OptionsView.AllowCellMerge = False							  ' Να ΜΗΝ ΣΥΝΕΝΩΝΟΝΤΑΙ ΤΑ ΠΕΔΙΑ, δηλαδή Αν ΕΜΦΑΝΙΖΟΝΤΑΙ ΔΙΠΛΟΤΥΠΑ (OXI)

				.OptionsView.EnableAppearanceEvenRow = True					  ' Ενεργοποιεί ό,τι είναι ορισμένο στο EVEN ROW
				.OptionsMenu.ShowGroupSummaryEditorItem = False					  ' Απενεργοποιεί το Group Summary Editor Item [Μενού της Footer Πίσω "Δεξι-Κλικ"]
				.OptionsMenu.ShowAddNewSummaryItem = DevExpress.Utils.DefaultBoolean.False  ' Απενεργοποιεί το Add New Summary Item [Μενού της Footer Πίσω "Δεξι-Κλικ"]
				.OptionsMenu.ShowSummaryItemMode = DevExpress.Utils.DefaultBoolean.False	  ' Απενεργοποιεί το Summary Item Mode [Μενού της Footer Πίσω "Δεξι-Κλικ"]

				.OptionsMenu.EnableFooterMenu = False							  ' Απενεργοποιεί τα Summary των Footers Μενού [Μενού της Footer Πίσω "Δεξι-Κλικ"]
				.OptionsMenu.ShowConditionalFormattingItem = False				  ' Απενεργοποιεί το Conditional Formatting Γ΄ Είδους[Μενού της Footer Πίσω "Δεξι-Κλικ"]

				'----------------------
				.OptionsFind.ShowFindButton = False					  ' Εμφάνιση του FindPanel
				' The find panel stays hidden until the Chk_Show_Find toggle sets AlwaysVisible.
				.OptionsFind.AllowFindPanel = False					  ' Εμφάνιση του FindPanel
				.OptionsFind.ShowCloseButton = False					  ' Εμφάνιση του FindPanel
				' Filter behaviour matches value 1 of Find_Type, so the find panel hides
				' non-matching rows until the user switches to Search.
				.OptionsFind.Behavior = FindPanelBehavior.Filter					  ' Απαραίτητο για τα Φίλτρα Γραμμής και για αν θέλουμε την αναζήτηση να γίνει Filter 
				.OptionsFind.ParserKind = FindPanelParserKind.Mixed

				.OptionsBehavior.EditorShowMode = DevExpress.Utils.EditorShowMode.MouseDownFocused ' Όταν γίνεται καντράρισμα ένα κελί, αναδυταί το κουτί εισαγωγής του αντίστοιχου τζρεπόζιτορυ
				' The grid cannot be edited in place. Records change only through the add/edit
				' dialog and the delete routine.
				.OptionsBehavior.Editable = False					  ' Αν επιτρέπεται η τροποποίηση της Λίστας Απου τον Χρήστη
				.OptionsBehavior.ReadOnly = False					  ' Απλά ΜΠΟΡΕΙ να ΜΗΝ είναι Εγγράψιμο, ΔΕΝ ΤΟ ΑΠΕΝΕΡΓΟΠΟΙΕΙ
				.OptionsSelection.MultiSelect = True				  ' Ενεργοποιεί τη δυνατότητα της πολλαπλής επιλογής και την αντίστοιχη ανταλλαγή δεδομένων
				' Cell selection lets the copy items put a rectangular block of cells on the
				' clipboard instead of whole rows.
				.OptionsSelection.MultiSelectMode = GridMultiSelectMode.CellSelect  ' Απαραίτητο για ΑΝΤΙΓΡΑΦΗ-ΕΠΙΚΟΛΛΗΣΗ
				'---------------------------------------------
				.OptionsClipboard.CopyColumnHeaders = DevExpress.Utils.DefaultBoolean.False ' Η δυνατότητα του να αντέγραφονται τα ονόματα των επικιφαλίδων των σταλών
				.OptionsClipboard.PasteMode = DevExpress.Export.PasteMode.Update			  ' Ο τρόπος επικόλλησης μιας πολύστηλης αντιγραφής
				'---------------------------------------------


				'--------------------------------
				'Δημιουργία των Στηλών της Grid  
				'--------------------------------
				' [Group-Columns Β΄  Βαθμίδας]
				Dim Col_Code As New DevExpress.XtraGrid.Views.BandedGrid.BandedGridColumn With {.FieldName = "Κωδ.", .Visible = True}
				Dim Col_Style As New DevExpress.XtraGrid.Views.BandedGrid.BandedGridColumn With {.FieldName = "Στυλ", .Visible = True}
				Dim Col_Colors As New DevExpress.XtraGrid.Views.BandedGrid.BandedGridColumn With {.FieldName = "Χρώμα", .Visible = True}
				Dim Col_Name As New DevExpress.XtraGrid.Views.BandedGrid.BandedGridColumn With {.FieldName = "Περιγραφή", .Visible = True}
				' Ενεργό uses the image check box. It reads T as checked and F as unchecked, the
				' two values the query produces from enabled.
				Dim Col_Active As New DevExpress.XtraGrid.Views.BandedGrid.BandedGridColumn With {.FieldName = "Ενεργό", .Visible = True, .ColumnEdit = Grid_Image_Checkbox}

				Dim Col_ins_Date As New DevExpress.XtraGrid.Views.BandedGrid.BandedGridColumn With {.FieldName = "Ημ. Καταχώρησης", .Visible = True}
				Dim Col_ins_User As New DevExpress.XtraGrid.Views.BandedGrid.BandedGridColumn With {.FieldName = "Χρήστης Καταχώρησης", .Visible = True}
				Dim Col_upd_Date As New DevExpress.XtraGrid.Views.BandedGrid.BandedGridColumn With {.FieldName = "Ημ. Τροποποίησης", .Visible = True}
				Dim Col_upd_User As New DevExpress.XtraGrid.Views.BandedGrid.BandedGridColumn With {.FieldName = "Χρήστης Τροποποίησης", .Visible = True}

				' Μορφοποίηση των Ημερομηνιών
				Col_ins_Date.DisplayFormat.FormatType = DevExpress.Utils.FormatType.DateTime
				' The query already returns these values as DATETIME, so only the display pattern
				' is set here: day first, with a 24-hour clock and seconds.
				Col_ins_Date.DisplayFormat.FormatString = "dd/MM/yyyy HH:mm:ss"
				Col_upd_Date.DisplayFormat.FormatType = DevExpress.Utils.FormatType.DateTime
				Col_upd_Date.DisplayFormat.FormatString = "dd/MM/yyyy HH:mm:ss"

				' ΔΗΜΙΟΥΡΓΙΑ Ομαδοποιήσεων
				' 1. ΒΑΘΜΙΔΑ Β΄
				Dim Band_Details As New DevExpress.XtraGrid.Views.BandedGrid.GridBand With {.Caption = "Στοιχεία Χρωμάτων", .Name = "Στοιχεία Χρωμάτων", .VisibleIndex = 0}
				' Two bands group the columns: the colour data first and the insert/update audit
				' data second, in the order set by VisibleIndex.
				Dim Band_Insert As New DevExpress.XtraGrid.Views.BandedGrid.GridBand With {.Caption = "Στοιχεία Εγγραφής", .Name = "Στοιχεία Εγγραφής", .VisibleIndex = 1, .Visible = True}
				Band_Details.ImageOptions.Image = My.Resources.colors_16x16
				Band_Insert.ImageOptions.Image = My.Resources.Record_Info_16x16

				' The view is put back into the grid before bands and columns are attached and
				' before a stored layout is restored onto it.
				Grid_List.ViewCollection.Add(GV_List)
				' Προσθήκη των Bands στη GridView
				.Bands.AddRange(New DevExpress.XtraGrid.Views.BandedGrid.GridBand() {Band_Details, Band_Insert})  ' Προσθήκη των Bands στη GridView

				' Προσθήκη των Φύλλων Ομαδοποίησης Α΄ στα φύλλα Ομαδοποίησης Β΄ που υπάρχουν στη GridView
				Band_Details.Columns.Add(Col_Code)
				Band_Details.Columns.Add(Col_Style)
				Band_Details.Columns.Add(Col_Colors)
				Band_Details.Columns.Add(Col_Name)
				Band_Details.Columns.Add(Col_Active)

				Band_Insert.Columns.Add(Col_ins_Date)
				Band_Insert.Columns.Add(Col_ins_User)
				Band_Insert.Columns.Add(Col_upd_Date)
				Band_Insert.Columns.Add(Col_upd_User)

				' Φόρτωση του LAYOUT των COLUMNS της GRID
				Dim LayoutData As Byte() = Load_Grid_Layout(Me.Name, .Name)
				If LayoutData IsNot Nothing Then
					' Αποκατάσταση του LAYOUT των COLUMNS της GRID
					Dim layoutData2 As New MemoryStream(LayoutData)
					' Restoring only after the columns and bands exist gives the stored layout
					' objects to apply to. In this case none of the defaults in the Else branch
					' run; colours, widths and summaries all come from the stored bytes.
					.RestoreLayoutFromStream(layoutData2)
				Else

					'-----------------------
					' BAND COLOR ΣΤΟΙΧΕΙΑ ΠΕΛΑΤΗ
					'-----------------------
					' ΔΗΜΙΟΥΡΓΙΑ ΤΩΝ ΧΡΩΜΑΤΩΝ ΤΩΝ ΕΠΙΜΕΡΟΥΣ BANDS ΤΗΣ GridView
					'------------------------------------------------------------------
					Band_Details.AppearanceHeader.BackColor = Color.Aquamarine		   ' ΓΑΛΑΖΙΟ  
					'------------------------------------------------------------------
					Band_Insert.AppearanceHeader.BackColor = Color.LightBlue		    ' ΓΑΛΑΖΙΟ  
					'------------------------------------------------------------------

					'------------------------------------------------------------
					'ΜΟΡΦΟΠΟΙΗΣΗ ΤΩΝ BANDS (ΟΜΑΔΟΠΟΙΗΣΕΙΣ) ΤΗΣ GridView
					'------------------------------------------------------------
					' A. Μορφοποίηση ΒΑΘΜΙΔΑΣ Β΄ BANDS
					'------------------------------------
					For i As Integer = 0 To .Bands.Count - 1
						' BAND HEADERS
						.Bands(i).AppearanceHeader.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
						' FontStyleDelta adds bold on top of the skin's header font rather than
						' replacing the font.
						.Bands(i).AppearanceHeader.FontStyleDelta = FontStyle.Bold
						'---------------------
						' COLUMN ΒΑΘΜΙΔΑΣ Α΄ Βαθμίδων BANDS ΤΗΣ GridView
						' Προσαρμογή για τις Στήλες Β΄ Βαθμίδας BANDS, ώστε να έχουν το ίδιο χρώμα με το BAND ΜΗΤΕΡΑΣ  Β΄ Βαθμίδας
						'---------------------
						For j As Integer = 0 To .Bands(i).Columns.Count - 1
							' Each column header takes its band's back colour, so Aquamarine and
							' LightBlue carry down to the columns. This works only because the
							' band colours were set just above.
							.Bands(i).Columns(j).AppearanceHeader.BackColor = .Bands(i).AppearanceHeader.BackColor
							.Bands(i).Columns(j).AppearanceHeader.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
						Next
					Next

					'-------------------------------------------------------------------
					' ΜΟΡΦΟΠΟΙΗΣΗ ΠΛΑΤΟΥΣ ΩΣ ΠΡΟΣ ΤΟ DPI ΤΗΣ ΟΘΟΝΗΣ ΕΚΤΕΛΕΣΗΣ (ΣΤΗΛΩΝ ΤΗΣ GRIDVIEW - WIDTH = DPI)
					'-------------------------------------------------------------------
					.Columns("Κωδ.").Width = CInt(70 * MainForm.X_Ratio)
					.Columns("Στυλ").Width = CInt(110 * MainForm.X_Ratio)
					.Columns("Χρώμα").Width = CInt(110 * MainForm.X_Ratio)
					.Columns("Περιγραφή").Width = CInt(110 * MainForm.X_Ratio)
					.Columns("Ενεργό").Width = CInt(60 * MainForm.X_Ratio)
					.Columns("Ημ. Καταχώρησης").Width = CInt(110 * MainForm.X_Ratio)
					.Columns("Χρήστης Καταχώρησης").Width = CInt(110 * MainForm.X_Ratio)
					.Columns("Ημ. Τροποποίησης").Width = CInt(110 * MainForm.X_Ratio)
					.Columns("Χρήστης Τροποποίησης").Width = CInt(110 * MainForm.X_Ratio)

					'-------------------------------------------------------------------
					'ΜΟΡΦΟΠΟΙΗΣΗ ΤΩΝ COLUMNS ΣΤΗ GridView ΚΑΤΑ ΤΙΣΗΜΕΡΙΝΑ
					'-------------------------------------------------------------------
					.Columns("Ημ. Καταχώρησης").AppearanceCell.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center		  ' Στοίχιση της ΗΜΕΡΟΜΗΝΙΑΣ στο  CENTER DATE
					.Columns("Ημ. Τροποποίησης").AppearanceCell.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center		  ' Στοίχιση της ΗΜΕΡΟΜΗΝΙΑΣ στο  CENTER DATE

					'--------------------
					' ΠΡΟΣΘΗΚΗ FOOTER AND GROUP SUMMARY
					'--------------------
					.Columns("Κωδ.").Summary.Add(New DevExpress.XtraGrid.GridColumnSummaryItem(DevExpress.Data.SummaryItemType.Count, "Κωδ.", "# {0} # "))
					' Group summaries are cleared before the count is added, so the group rows
					' show a single Κωδ. count.
					.GroupSummary.Clear()
					.GroupSummary.Add(New DevExpress.XtraGrid.GridGroupSummaryItem(DevExpress.Data.SummaryItemType.Count, "Κωδ.", .Columns("Κωδ."), "# {0} # "))

				End If
			End With

		Catch ex As Exception
			XtraMessageBox.Show(Me, "Μη Αναμενόμενο Σφάλμα (Fr_Arxikopoihsh_View_Main)." & Chr(13) & Chr(10) & "Σφάλμα: " & ex.Message & " " & If(ex.InnerException IsNot Nothing, ex.InnerException.ToString(), ""), "Μήνυμα Σφάλματος", MessageBoxButtons.OK, MessageBoxIcon.Error)
		End Try
	End Sub

	'------------------------------
	' EVENT BTN_Refresh ITEM CLICK
	'------------------------------
	Private Sub BTN_Refresh_Grid_ItemClick(ByVal sender As System.Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles BTN_Refresh.ItemClick
		Try
			' The wait form is shown only if none is up, so a refresh started from the layout
			' reset reuses that one. Finally closes it whether or not loading failed.
			If Not SplashScreenManager1.IsSplashFormVisible Then SplashScreenManager1.ShowWaitForm()
			SplashScreenManager1.SetWaitFormDescription("Ανανέωση λίστας σε εξέλιξη...")

			Call Fr_Load_SQL_Query()

		Catch ex As Exception
			XtraMessageBox.Show(Me, "Μη Αναμενόμενο Σφάλμα (BTN_Refresh_ItemClick)." & Chr(13) & Chr(10) & "Σφάλμα: " & ex.Message & " " & If(ex.InnerException IsNot Nothing, ex.InnerException.ToString(), ""), "Μήνυμα Σφάλματος", MessageBoxButtons.OK, MessageBoxIcon.Error)
		Finally
			If SplashScreenManager1.IsSplashFormVisible Then SplashScreenManager1.CloseWaitForm()
		End Try
	End Sub

	'-----------------------
	' FR ΦΕΡΕ ΑΠΟΤΕΛΕΣΜΑΤΑ
	'-----------------------
	Private Sub Fr_Load_SQL_Query()
		Try
			' The query is a template with bracketed placeholders, filled differently here and in
			' Fr_Search_After_Add_Edit_GV_List. A zero xrwma comes back as an empty string, so no
			' colour is painted for it. enabled becomes T only when it equals '1'; any other
			' value, NULL included, gives F. The separate date and time fields are joined and cast
			' to DATETIME.
			Query_GV_List = "SELECT
                    nr01                        AS `Κωδ.`,
                    Styl                        AS `Στυλ`,
                    IF(xrwma=0, '', xrwma)      AS `Χρώμα`,
                    name                        AS `Περιγραφή`,
                    IF(enabled = '1', 'T', 'F') AS `Ενεργό`,

                    CAST(CONCAT(remfdate, ' ', remftime) AS DATETIME)   AS `Ημ. Καταχώρησης`,
                    remfuser                                            AS `Χρήστης Καταχώρησης`,
                    CAST(CONCAT(remdate, ' ', remtime) AS DATETIME)     AS `Ημ. Τροποποίησης`,
                    remuser                                             AS `Χρήστης Τροποποίησης`

                FROM [DEM_DB].m1_akoustika_colors
                [%%WHERE%%]
                [%%HAVING%%]
                [%%GROUP%%]
                [%%ORDER%%]"

			' Set SQL_Query for a Normal Progress!
			Dim SQL_Query As String = Query_GV_List
			' The full list has no WHERE or HAVING condition and is ordered by style.
			SQL_Query = SQL_Query.Replace("[%%WHERE%%]", "")
			SQL_Query = SQL_Query.Replace("[%%HAVING%%]", "")
			SQL_Query = SQL_Query.Replace("[%%GROUP%%]", "nr01")
			SQL_Query = SQL_Query.Replace("[%%ORDER%%]", "ORDER BY styl")

			' The old View_Main table is removed before the new one is added, because
			' DataSet.Tables.Add throws on a duplicate name. The grid is then bound to the new
			' table.
			If TMP_DataSet.Tables.Contains("View_Main") Then TMP_DataSet.Tables.Remove("View_Main")
			TMP_DataSet.Tables.Add(RETURN_TABLE(SQL_Query, "View_Main"))
			Grid_List.DataSource = TMP_DataSet.Tables("View_Main")

		Catch ex As Exception
			XtraMessageBox.Show(Me, "Μη Αναμενόμενο Σφάλμα (Fr_Load_SQL_Query)." & Chr(13) & Chr(10) & "Σφάλμα: " & ex.Message & " " & If(ex.InnerException IsNot Nothing, ex.InnerException.ToString(), ""), "Μήνυμα Σφάλματος", MessageBoxButtons.OK, MessageBoxIcon.Error)
		End Try
	End Sub

	'--------------------------------------
	' EVENT BTN ΕΠΑΝΑΦΟΡΑΣ LAYOUT ITEM CLICK
	'--------------------------------------
	Private Sub BTN_Restore_Layout_ItemClick(ByVal sender As System.Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles BTN_Restore_Layout.ItemClick
		Try
			' Like the refresh, this shows the wait form only if none is visible. The refresh
			' started below closes it in its own Finally.
			If Not SplashScreenManager1.IsSplashFormVisible Then SplashScreenManager1.ShowWaitForm()
			SplashScreenManager1.SetWaitFormDescription("Επαναφορά Layout σε εξέλιξη...")
			Application.DoEvents()

			' Unchecking the two toggles runs their CheckedChanged handlers. These clear the find
			' text and the column filters before the layout is discarded.
			Chk_Show_Find.Checked = False
			Chk_Show_Row_Filters.Checked = False

			For Each GV As DevExpress.XtraGrid.Views.BandedGrid.BandedGridView In Grid_List.ViewCollection
				' Deleting the stored layout of every view means Fr_Arxikopoihsh_View_Main finds
				' none, so it applies the default colours, widths and summaries.
				Delete_Grid_Layout(Me.Name, GV.Name)  ' Διαγραφή του Layout για το συγκεκριμένο Form
			Next
			' The rebuild sets DataSource to Nothing, so the list has to be reloaded straight
			' after it.
			Call Fr_Arxikopoihsh_View_Main()
			Call BTN_Refresh.PerformClick()
		Catch ex As Exception
			' The wait form is closed before the error box so the message is not hidden behind it.
			' Finally checks visibility again, so it does not try to close the form a second time.
			If SplashScreenManager1.IsSplashFormVisible Then SplashScreenManager1.CloseWaitForm()
			XtraMessageBox.Show(Me, "Μη Αναμενόμενο Σφάλμα (BTN_Restore_Layout_ItemClick)." & Chr(13) & Chr(10) & "Σφάλμα: " & ex.Message & " " & If(ex.InnerException IsNot Nothing, ex.InnerException.ToString(), ""), "Μήνυμα Σφάλματος", MessageBoxButtons.OK, MessageBoxIcon.Error)
		Finally
			If SplashScreenManager1.IsSplashFormVisible Then SplashScreenManager1.CloseWaitForm()
		End Try
	End Sub

#End Region

#Region "View Autcoursing Filters Functions"

	'--------------------------------------------------------
	' EVENT Chk_Show_Find_CheckedChanged AUTO FILTER ITEM
	'--------------------------------------------------------
	Private Sub Chk_Show_Find_CheckedChanged(ByVal sender As System.Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles Chk_Show_Find.CheckedChanged
		Try
			' Turning the panel off also empties FindFilterText, so no hidden search keeps
			' filtering rows. Find_Type is visible only while the panel is.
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
			XtraMessageBox.Show(Me, "Μη Αναμενόμενο Σφάλμα (Chk_Show_Find_CheckedChanged)." & Chr(13) & Chr(10) & "Σφάλμα: " & ex.Message & " " & If(ex.InnerException IsNot Nothing, ex.InnerException.ToString(), ""), "Μήνυμα Σφάλματος", MessageBoxButtons.OK, MessageBoxIcon.Error)
		End Try
	End Sub

	''' <summary>
	''' Value 1 filters out rows that do not match. Value 2 keeps every row visible and searches
	''' among them. Any other value leaves the behaviour unchanged.
	''' </summary>
	Private Sub Find_Type_EditValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Find_Type.EditValueChanged
		Select Case Find_Type.EditValue.ToString
			Case "1"
				GV_List.OptionsFind.Behavior = FindPanelBehavior.Filter
			Case "2"
				GV_List.OptionsFind.Behavior = FindPanelBehavior.Search
		End Select
	End Sub

	'-------------------------------------------------------------
	' ΕΝΕΡΓΟΠΟΙΗΣΗ ΚΑΙ ΑΠΕΝΕΡΓΟΠΟΙΗΣΗ ΤΩΝ ΦΙΛΤΡΩΝ ΓΡΑΜΜΗΣ ΣΤΙΣ GRIDVIEW
	'-------------------------------------------------------------
	Private Sub Chk_Show_Row_Filters_CheckedChanged(ByVal sender As System.Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles Chk_Show_Row_Filters.CheckedChanged
		Try

			' Showing row filters enables column filtering and the auto filter row, and re-applies
			' the saved filter still selected in LUE_Row_Filter. Hiding them clears every column
			' filter but keeps the lookup selection for the next time.
			Select Case Chk_Show_Row_Filters.Checked
				Case True
					LUE_Row_Filter.Visibility = DevExpress.XtraBars.BarItemVisibility.Always
					Pull_Down_Menu_Filters.Visibility = DevExpress.XtraBars.BarItemVisibility.Always
					GV_List.OptionsCustomization.AllowFilter = True
					GV_List.OptionsView.ShowAutoFilterRow = True

					If LUE_Row_Filter.EditValue IsNot Nothing Then
						' The selected key is mapped back to its row in the Filters table to read
						' the stored filter string.
						Dim Filter_Record As DataRowView = REP_LUE_Row_Filter.GetDataSourceRowByKeyValue(LUE_Row_Filter.EditValue)
						GV_List.ActiveFilterString = Filter_Record("Filter").ToString
					End If
				Case Else
					LUE_Row_Filter.Visibility = DevExpress.XtraBars.BarItemVisibility.Never
					Pull_Down_Menu_Filters.Visibility = DevExpress.XtraBars.BarItemVisibility.Never

					GV_List.OptionsCustomization.AllowFilter = False
					GV_List.OptionsView.ShowAutoFilterRow = False
					GV_List.ClearColumnsFilter()
			End Select
		Catch ex As Exception
			XtraMessageBox.Show(Me, "Μη Αναμενόμενο Σφάλμα (Chk_Show_Row_Filters_CheckedChanged)." & Chr(13) & Chr(10) & "Σφάλμα: " & ex.Message & " " & If(ex.InnerException IsNot Nothing, ex.InnerException.ToString(), ""), "Μήνυμα Σφάλματος", MessageBoxButtons.OK, MessageBoxIcon.Error)
		End Try
	End Sub

	'--------------------------------------------------------------------
	' ΦΟΡΤΩΜΑ ΤΩΝ ΚΡΙΤΗΡΙΩΝ - ΕΠΙΛΟΓΩΝ ΦΙΛΤΡΟΥ ΓΡΑΜΜΗΣ ΣΤΟ LookUpEdit
	'--------------------------------------------------------------------
	Private Sub Fr_Load_Row_Filters()
		Try
			' The first SELECT adds a fixed entry with key -1, the no-filter name and an empty
			' filter string, so the list always offers a way to show all rows. The UNION adds only
			' the current user's saved filters for this form, with user and form name passed
			' through EscapeSTR.
			Dim Sql_Query As String = "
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

			' Uses the same remove-then-add pattern as View_Main, so the table can be reloaded
			' after each save, update, rename or delete.
			If TMP_DataSet.Tables.Contains("Filters") Then TMP_DataSet.Tables.Remove("Filters")
			TMP_DataSet.Tables.Add(RETURN_TABLE(Sql_Query, "Filters"))

			REP_LUE_Row_Filter.DisplayMember = "Όνομα Φίλτρου"
			REP_LUE_Row_Filter.ValueMember = "Κωδ."
			REP_LUE_Row_Filter.DataSource = TMP_DataSet.Tables("Filters")
			' PopulateColumns creates the lookup columns from the table. The settings below can
			' find Κωδ. and Filter by name only after this has run. Type-ahead searches the name
			' column at index 1, and the filter text stays hidden.
			REP_LUE_Row_Filter.PopulateColumns()
			REP_LUE_Row_Filter.AutoSearchColumnIndex = 1
			REP_LUE_Row_Filter.Columns("Κωδ.").Width = 15
			REP_LUE_Row_Filter.Columns("Filter").Visible = False

			' Clearing the selection after a reload fires LUE_Row_Filter_EditValueChanged when
			' something was selected, which removes the active filter. The save, update and rename
			' handlers select the right entry again afterwards.
			LUE_Row_Filter.EditValue = Nothing

		Catch ex As Exception
			XtraMessageBox.Show(Me, "Μη Αναμενόμενο Σφάλμα (Fr_Load_Row_Filters)." & Chr(13) & Chr(10) & "Σφάλμα: " & ex.Message & " " & If(ex.InnerException IsNot Nothing, ex.InnerException.ToString(), ""), "Μήνυμα Σφάλματος", MessageBoxButtons.OK, MessageBoxIcon.Error)
		End Try
	End Sub

	'----------------------
	' ΕΝΗΜΕΡΩΣΗ ΕΦΑΡΜΟΓΗΣ ΦΙΛΤΡΟΥ GridView
	'----------------------
	Private Sub LUE_Row_Filter_EditValueChanged(sender As Object, e As EventArgs) Handles LUE_Row_Filter.EditValueChanged
		Try
			' Operation
			If LUE_Row_Filter.EditValue Is Nothing Then
				GV_List.ActiveFilterString = Nothing
			Else
				Dim Filter_Record As DataRowView = REP_LUE_Row_Filter.GetDataSourceRowByKeyValue(LUE_Row_Filter.EditValue)
				GV_List.ActiveFilterString = Filter_Record("Filter").ToString
			End If
		Catch ex As Exception
			XtraMessageBox.Show(Me, "Μη Αναμενόμενο Σφάλμα (LUE_Row_Filter_EditValueChanged)." & Chr(13) & Chr(10) & "Σφάλμα: " & ex.Message & " " & If(ex.InnerException IsNot Nothing, ex.InnerException.ToString(), ""), "Μήνυμα Σφάλματος", MessageBoxButtons.OK, MessageBoxIcon.Error)
		End Try
	End Sub

	'--------------------------------
	' EVENT FOR SAVING NEW ROW FILTER
	'--------------------------------
	Private Sub BTN_Save_Filter_ItemClick(sender As Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles BTN_Save_Filter.ItemClick
		Try
			' A filter must be built in the grid first; an empty ActiveFilterString is refused
			' with a message.
			If GV_List.ActiveFilterString.ToString = "" Then
				XtraMessageBox.Show(Me, "Δεν έχετε ορίσει κανένα φίλτρο.", "Μήνυμα Σφάλματος", MessageBoxButtons.OK, MessageBoxIcon.Error)
				Exit Sub
			End If

			' Τι να περιμένει και ποιο ονόμα να αθοθηκεύσει στο ComboBox Field
			Dim ComboBox_Value As New TextEdit
			Dim XtraInput As New XtraInputBoxArgs
			XtraInput.Caption = "Νέο Φίλτρο"
			XtraInput.Prompt = "Όνομα Φίλτρου:"
			XtraInput.Editor = ComboBox_Value
			XtraInput.DefaultButtonIndex = 0

			' XtraInputBox.Show returns Nothing when the dialog is cancelled, which skips the save
			' entirely.
			Dim Value As Object = XtraInputBox.Show(XtraInput)

			If Value IsNot Nothing Then
				' ΠΕΡΙΟΡΙΣΜΟΣ ΣΕ 50 ΧΑΡΑΚΤΗΡΕΣ
				Value = String_Limit(Value.ToString, 50)
				' The new row stores user, form name, type Filter, the name and the grid's current
				' filter string. Each is passed through EscapeSTR because it is placed inside a
				' quoted SQL literal.
				DATABASE_UPDATE("INSERT INTO [DEM_DB].m0_settings_layout_filters (User, Form_Name, Type, Name, Value) VALUES (
'" & EscapeSTR(MainForm.Username) & "', 
'" & EscapeSTR(Me.Name) & "', 
'Filter', 
'" & EscapeSTR(Value.ToString) & "', 
'" & EscapeSTR(GV_List.ActiveFilterString) & "')")

				Call Fr_Load_Row_Filters()

				' Newest_Filter_Row finds the just-saved entry by name in the reloaded Filters
				' table. Selecting its key then applies the filter through EditValueChanged.
				Dim DataView_Record As DataRowView = Newest_Filter_Row(TMP_DataSet.Tables("Filters"), Value)
				' The key is converted to ULong before assignment, the same conversion the update
				' and rename handlers use when they reselect an entry.
				LUE_Row_Filter.EditValue = CULng(DataView_Record("Κωδ."))

				XtraMessageBox.Show(Me, "Το νέο φίλτρο αποθηκεύτηκε επιτυχώς.", "Μήνυμα Ενημέρωσης", MessageBoxButtons.OK, MessageBoxIcon.Information)
			End If
		Catch ex As Exception
			XtraMessageBox.Show(Me, "Μη Αναμενόμενο Σφάλμα (BTN_Save_Filter_ItemClick)." & Chr(13) & Chr(10) & "Σφάλμα: " & ex.Message & " " & If(ex.InnerException IsNot Nothing, ex.InnerException.ToString(), ""), "Μήνυμα Σφάλματος", MessageBoxButtons.OK, MessageBoxIcon.Error)
		End Try
	End Sub

	'-----------------------------------
	' EVENT FOR DELETING CURRENT ROW FILTER
	'-----------------------------------
	Private Sub BTN_Delete_Filter_ItemClick(sender As Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles BTN_Delete_Filter.ItemClick
		Try
			If LUE_Row_Filter.EditValue Is Nothing Then
				XtraMessageBox.Show(Me, "Δεν έχετε επιλέξει φίλτρο προς διαγραφή", "Μήνυμα Σφάλματος", MessageBoxButtons.OK, MessageBoxIcon.Error)
				Exit Sub
			End If

			Dim DataView_Record As DataRowView = REP_LUE_Row_Filter.GetDataSourceRowByKeyValue(LUE_Row_Filter.EditValue)
			Dim Current_Filter_Name As String = DataView_Record("Όνομα Φίλτρου").ToString

			' The user confirms a delete by the filter's name. Afterwards the column filters are
			' cleared and the list is reloaded, which leaves nothing selected.
			If XtraMessageBox.Show(Me, "Θέλετε να διαγράψετε το φίλτρο [" & Current_Filter_Name & "] ?", "Μήνυμα Επιβεβαίωσης", MessageBoxButtons.YesNo, MessageBoxIcon.Question) = DialogResult.Yes Then
				DATABASE_DELETE("DELETE FROM [DEM_DB].m0_settings_layout_filters WHERE nr01 = '" & EscapeSTR(LUE_Row_Filter.EditValue.ToString) & "'")
				GV_List.ClearColumnsFilter()
				Call Fr_Load_Row_Filters()
			End If

		Catch ex As Exception
			XtraMessageBox.Show(Me, "Μη Αναμενόμενο Σφάλμα (BTN_Delete_Filter_ItemClick)." & Chr(13) & Chr(10) & "Σφάλμα: " & ex.Message & " " & If(ex.InnerException IsNot Nothing, ex.InnerException.ToString(), ""), "Μήνυμα Σφάλματος", MessageBoxButtons.OK, MessageBoxIcon.Error)
		End Try
	End Sub

	'-----------------------------------------
	' EVENT FOR UPDATING CURRENT ROW FILTER VALUE
	'-----------------------------------------
	Private Sub BTN_Update_Filter_ItemClick(sender As Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles BTN_Update_Filter.ItemClick
		Try
			' Key -1 is the fixed no-filter entry, which has no row in the database, so it cannot
			' be updated or renamed.
			If LUE_Row_Filter.EditValue Is Nothing OrElse LUE_Row_Filter.EditValue.ToString = "-1" Then
				XtraMessageBox.Show(Me, "Δεν έχετε επιλέξει φίλτρο.", "Μήνυμα Σφάλματος", MessageBoxButtons.OK, MessageBoxIcon.Error)
				Exit Sub
			End If

			Dim Current_Filter_ID As String = LUE_Row_Filter.EditValue.ToString

			' Overwrites only the stored filter string with the grid's current filter. The name
			' and key stay the same, so the entry can be reselected after the reload.
			DATABASE_UPDATE("UPDATE [DEM_DB].m0_settings_layout_filters SET 
Value = '" & EscapeSTR(GV_List.ActiveFilterString) & "' WHERE nr01 = '" & EscapeSTR(Current_Filter_ID) & "'")

			Call Fr_Load_Row_Filters()

			LUE_Row_Filter.EditValue = CULng(Current_Filter_ID)
			XtraMessageBox.Show(Me, "Ολοκληρώθηκε η ενημέρωση του επιλεγμένου φίλτρου.", "Μήνυμα Ενημέρωσης", MessageBoxButtons.OK, MessageBoxIcon.Information)

		Catch ex As Exception
			XtraMessageBox.Show(Me, "Μη Αναμενόμενο Σφάλμα (BTN_Update_Filter_ItemClick)." & Chr(13) & Chr(10) & "Σφάλμα: " & ex.Message & " " & If(ex.InnerException IsNot Nothing, ex.InnerException.ToString(), ""), "Μήνυμα Σφάλματος", MessageBoxButtons.OK, MessageBoxIcon.Error)
		End Try
	End Sub

	'------------------------------------------
	' EVENT FOR RENAMING THE NAME OF ROW FILTER
	'------------------------------------------
	Private Sub BTN_Rename_Filter_ItemClick(sender As Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles BTN_Rename_Filter.ItemClick
		Try
			If LUE_Row_Filter.EditValue Is Nothing OrElse LUE_Row_Filter.EditValue.ToString = "-1" Then
				XtraMessageBox.Show(Me, "Δεν έχετε επιλέξει φίλτρο.", "Μήνυμα Σφάλματος", MessageBoxButtons.OK, MessageBoxIcon.Error)
				Exit Sub
			End If

			Dim Current_Filter_ID As String = LUE_Row_Filter.EditValue.ToString

			' Τι να περιμένει και ποιο ονόμα να αθοθηκεύσει στο ComboBox Field
			Dim ComboBox_Value As New TextEdit
			Dim XtraInput As New XtraInputBoxArgs
			XtraInput.Caption = "Μετονομασία Φίλτρου"
			XtraInput.Prompt = "Νέο Όνομα Φίλτρου:"
			XtraInput.Editor = ComboBox_Value
			XtraInput.DefaultButtonIndex = 0

			Dim Value As Object = XtraInputBox.Show(XtraInput)

			If Value IsNot Nothing Then
				' ΠΕΡΙΟΡΙΣΜΟΣ ΣΕ 50 ΧΑΡΑΚΤΗΡΕΣ
				Value = String_Limit(Value.ToString, 50)
				' Changes only the name of the selected entry; its filter string and key are kept,
				' and the new name is cut to 50 characters first.
				DATABASE_UPDATE("UPDATE [DEM_DB].m0_settings_layout_filters SET Name = '" & EscapeSTR(Value.ToString) & "' WHERE nr01 = '" & EscapeSTR(Current_Filter_ID) & "'")

				Call Fr_Load_Row_Filters()

				' Reselects the renamed entry by its unchanged key, which also re-applies its
				' filter through EditValueChanged.
				LUE_Row_Filter.EditValue = CULng(Current_Filter_ID)
				XtraMessageBox.Show(Me, "Ολοκληρώθηκε η μετονομασία του επιλεγμένου φίλτρου.", "Μήνυμα Ενημέρωσης", MessageBoxButtons.OK, MessageBoxIcon.Information)
			End If
		Catch ex As Exception
			XtraMessageBox.Show("Μη Αναμενόμενο Σφάλμα (BTN_Rename_Filter_ItemClick)." & vbNewLine & "Σφάλμα: " & ex.Message & " " & If(ex.InnerException IsNot Nothing, ex.InnerException.ToString(), ""), "Μήνυμα Σφάλματος", MessageBoxButtons.OK, MessageBoxIcon.Error)
		End Try
	End Sub


#End Region

#Region "Export Data"

	'----------------------------
	' ΕΞΑΓΩΓΗ ΣΕ EXCEL - XLS ITEM
	'----------------------------
	Private Sub BTN_Export_XLS_ItemClick(ByVal sender As System.Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles BTN_Export_XLSX.ItemClick
		Try
			'------------------------------
			' Έλεγχος Άδειας GrIDVIEW
			'-----------------------------
			If GV_List.DataSource Is Nothing Then
				' DataSource is Nothing only before a table has been bound, so a list that has
				' been loaded but has no rows still goes on to export.
				XtraMessageBox.Show(Me, "Η λίστα είναι άδεια.", "Μήνυμα Ενημέρωσης", MessageBoxButtons.OK, MessageBoxIcon.Information)
				Exit Sub
			End If

			'-----------------------------------
			' ΕΛΕΓΧΟΣ ΓΙΑ ΥΠΑΡΞΗ ΘΥΓΑΤΡΙΚΩΝ GRIDVIEWS
			'----------------------------------
			Dim Message_Control As New MessageControl
			' Views also counts detail views the grid has opened. With only the main view present,
			' the question is skipped and Message_Control keeps its default value 1, the
			' data-aware export.
			If Grid_List.Views.Count > 1 Then
				Dim lookAndFeel As New DevExpress.LookAndFeel.UserLookAndFeel(Me)
				lookAndFeel.SetSkinStyle(DevExpress.LookAndFeel.SkinStyle.Bezier)

				' Choosing Cancel in the dialog ends the export before a file is chosen.
				If XtraDialog.Show(lookAndFeel, Message_Control, "Εντοπίστηκαν Θυγατρικές Λίστες", MessageBoxButtons.OKCancel) <> DialogResult.OK Then Exit Sub
			End If

			'------------------------------------
			' ΕΠΙΛΟΓΗ ΔΙΑΔΡΟΜΗΣ ΑΠΟΘΗΚΕΥΣΗΣ ΤΟΥ ΑΡΧΕΙΟΥ
			'------------------------------------
			Dim SaveFile As New DevExpress.XtraEditors.XtraSaveFileDialog
			SaveFile.Filter = "Excel Documents (.xlsx)|*.xlsx"
			SaveFile.Title = "Αποθήκευση Αρχείου"
			SaveFile.InitialDirectory = Environment.GetFolderPath(Environment.SpecialFolder.Desktop)

			If SaveFile.ShowDialog = DialogResult.OK Then

				' ΕΞΑΓΩΓΗ ΣΤΟ EXCEL 
				Dim XlsxOptions As New DevExpress.XtraPrinting.XlsxExportOptions()

				XlsxOptions.SheetName = "Δεδομένα Λίστας"

				If Message_Control.RDG_Value = "1" Then
					' DefaultExportType is a static setting of the export library, so this choice
					' stays in force for later exports in the same process, not just this one.
					DevExpress.Export.ExportSettings.DefaultExportType = DevExpress.Export.ExportType.DataAware
				Else
					DevExpress.Export.ExportSettings.DefaultExportType = DevExpress.Export.ExportType.WYSIWYG
				End If
				' The XLSX export goes through the grid control, while the DOCX and PDF exports
				' below call the view directly.
				Grid_List.ExportToXlsx(SaveFile.FileName, XlsxOptions)

				' ΕΡΩΤΗΣΗ ΑΝΟΙΓΜΑΤΟΣ ΤΟΥ ΑΡΧΕΙΟΥ EXCEL
				If Check_File_Exists(SaveFile.FileName) Then
					If XtraMessageBox.Show(Me, "Επιτυχής εξαγωγή δεδομένων." & Chr(13) & Chr(10) & "Θέλετε να ανοίξετε το αρχείο ?", "Μήνυμα Επιβεβαίωσης", MessageBoxButtons.YesNo, MessageBoxIcon.Question) = DialogResult.Yes Then Diagnostics.Process.Start(Chr(34) + SaveFile.FileName + Chr(34))
				End If
			End If
		Catch ex As Exception
			XtraMessageBox.Show(Me, "Σφάλμα κατά την εξαγωγή δεδομένων." & Chr(13) & Chr(10) & Chr(13) & Chr(10) & "Σφάλμα: " & ex.Message, "Μήνυμα Σφάλματος", MessageBoxButtons.OK, MessageBoxIcon.Warning)
		End Try
	End Sub

	'----------------------------
	' ΕΞΑΓΩΓΗ ΣΕ WORD - DOCX ITEM
	'----------------------------
	Private Sub BTN_Export_DOCX_ItemClick(ByVal sender As System.Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles BTN_Export_DOCX.ItemClick
		Try

			'------------------------------
			' Έλεγχος Άδειας GrIDVIEW
			'-----------------------------
			If GV_List.DataSource Is Nothing Then
				XtraMessageBox.Show(Me, "Η λίστα είναι άδεια.", "Μήνυμα Ενημέρωσης", MessageBoxButtons.OK, MessageBoxIcon.Information)
				Exit Sub
			End If

			'------------------------------------
			' ΕΠΙΛΟΓΗ ΔΙΑΔΡΟΜΗΣ ΑΠΟΘΗΚΕΥΣΗΣ ΤΟΥ ΑΡΧΕΙΟΥ
			'------------------------------------
			Dim SaveFile As New DevExpress.XtraEditors.XtraSaveFileDialog
			SaveFile.Filter = "Word Documents (.docx)|*.docx"
			SaveFile.Title = "Αποθήκευση Αρχείου"
			SaveFile.InitialDirectory = Environment.GetFolderPath(Environment.SpecialFolder.Desktop)

			If SaveFile.ShowDialog = DialogResult.OK Then

				' ΕΞΑΓΩΓΗ ΣΤΟ WORD
				Dim Docx_Options As New DevExpress.XtraPrinting.DocxExportOptions()
				' SingleFile writes the whole list into one continuous document. KeepRowHeight
				' keeps the grid's row heights, which vary because RowAutoHeight is on.
				Docx_Options.ExportMode = DevExpress.XtraPrinting.DocxExportMode.SingleFile
				Docx_Options.KeepRowHeight = True

				GV_List.ExportToDocx(SaveFile.FileName, Docx_Options)

				' ΕΡΩΤΗΣΗ ΑΝΟΙΓΜΑΤΟΣ ΤΟΥ ΑΡΧΕΙΟΥ WORD
				If Check_File_Exists(SaveFile.FileName) Then
					If XtraMessageBox.Show(Me, "Επιτυχής εξαγωγή δεδομένων." & Chr(13) & Chr(10) & "Θέλετε να ανοίξετε το αρχείο ?", "Μήνυμα Επιβεβαίωσης", MessageBoxButtons.YesNo, MessageBoxIcon.Question) = DialogResult.Yes Then Diagnostics.Process.Start(Chr(34) + SaveFile.FileName + Chr(34))
				End If
			End If

		Catch ex As Exception
			XtraMessageBox.Show(Me, "Σφάλμα κατά την εξαγωγή δεδομένων." & Chr(13) & Chr(10) & Chr(13) & Chr(10) & "Σφάλμα: " & ex.Message, "Μήνυμα Σφάλματος", MessageBoxButtons.OK, MessageBoxIcon.Warning)
		End Try
	End Sub

	'----------------------------
	' ΕΞΑΓΩΓΗ ΣΕ PDF - PDF ITEM
	'----------------------------
	Private Sub BTN_Export_PDF_ItemClick(ByVal sender As System.Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles BTN_Export_PDF.ItemClick
		Try
			'------------------------------
			' Έλεγχος Άδειας GrIDVIEW
			'-----------------------------
			If GV_List.DataSource Is Nothing Then
				XtraMessageBox.Show(Me, "Η λίστα είναι άδεια.", "Μήνυμα Ενημέρωσης", MessageBoxButtons.OK, MessageBoxIcon.Information)
				Exit Sub
			End If

			'------------------------------------
			' ΕΠΙΛΟΓΗ ΔΙΑΔΡΟΜΗΣ ΑΠΟΘΗΚΕΥΣΗΣ ΤΟΥ ΑΡΧΕΙΟΥ
			'------------------------------------
			Dim SaveFile As New DevExpress.XtraEditors.XtraSaveFileDialog
			SaveFile.Filter = "PDF Documents (.pdf)|*.pdf"
			SaveFile.Title = "Αποθήκευση Αρχείου"
			SaveFile.InitialDirectory = Environment.GetFolderPath(Environment.SpecialFolder.Desktop)

			If SaveFile.ShowDialog = DialogResult.OK Then

				' ΕΞΑΓΩΓΗ PDF ΓΙΑ BANDEDGRIDVIEW
				GV_List.ExportToPdf(SaveFile.FileName)

				' ΕΡΩΤΗΣΗ ΑΝΟΙΓΜΑΤΟΣ ΤΟΥ ΑΡΧΕΙΟΥ PDF
				If Check_File_Exists(SaveFile.FileName) Then
					If XtraMessageBox.Show(Me, "Επιτυχής εξαγωγή δεδομένων." & Chr(13) & Chr(10) & "Θέλετε να ανοίξετε το αρχείο ?", "Μήνυμα Επιβεβαίωσης", MessageBoxButtons.YesNo, MessageBoxIcon.Question) = DialogResult.Yes Then Diagnostics.Process.Start(Chr(34) + SaveFile.FileName + Chr(34))
				End If
			End If

		Catch ex As Exception
			XtraMessageBox.Show(Me, "Σφάλμα κατά την εξαγωγή δεδομένων." & Chr(13) & Chr(10) & Chr(13) & Chr(10) & "Σφάλμα: " & ex.Message, "Μήνυμα Σφάλματος", MessageBoxButtons.OK, MessageBoxIcon.Warning)
		End Try
	End Sub

#End Region

#Region "View Autcoursing Popup Functions"

	'-----------------------------------
	' RIBBON POPUP MENU CONTROL ROUTINES
	'-----------------------------------
	Private Sub RibbonControl1_ShowCustomizationMenu(sender As Object, e As DevExpress.XtraBars.Ribbon.RibbonCustomizationMenuEventArgs) Handles RibbonControl1.ShowCustomizationMenu
		Try
			' Only the menu for the quick access toolbar is changed. The Customize item is hidden
			' by comparing captions with the localized text, so this also works under other UI
			' languages.
			If e.HitInfo.HitTest = DevExpress.XtraBars.Ribbon.ViewInfo.RibbonHitTest.QAT Then
				For Each Menu_Item As DevExpress.XtraBars.BarItemLink In e.CustomizationMenu.ItemLinks
					Menu_Item.Visible = (Menu_Item.Caption <> DevExpress.XtraBars.Localization.BarLocalizer.Active.GetLocalizedString(DevExpress.XtraBars.Localization.BarString.CustomizeQAT))
				Next
			End If
		Catch ex As Exception
		End Try
	End Sub

	'--------------------------------------------------
	' EVENT FOR GRIDVIEW CUSTOMIZATION AND POPUP MENUS
	'--------------------------------------------------
	Private Sub GV_List_CustomDrawBandHeader(sender As Object, e As DevExpress.XtraGrid.Views.BandedGrid.BandHeaderCustomDrawEventArgs) Handles GV_List.CustomDrawBandHeader
		Try
			' Recolours only band headers drawn inside the column customization form, using each
			' band's own back colour. AllowColoring lets that colour show over the skin.
			If e.Info.CustomizationForm AndAlso (e.Band IsNot Nothing And e.Band.AppearanceHeader.BackColor <> Color.Empty) Then
				e.Appearance.BackColor = e.Band.AppearanceHeader.BackColor
				e.Info.AllowColoring = True
			End If
		Catch
		End Try
	End Sub

	Private Sub GV_List_CustomDrawColumnHeader(sender As Object, e As DevExpress.XtraGrid.Views.Grid.ColumnHeaderCustomDrawEventArgs) Handles GV_List.CustomDrawColumnHeader
		Try
			' Does the same for column headers in the customization form; a column without a
			' colour of its own is drawn the way the skin draws it.
			If e.Info.CustomizationForm AndAlso (e.Column IsNot Nothing And e.Column.AppearanceHeader.BackColor <> Color.Empty) Then
				e.Appearance.BackColor = e.Column.AppearanceHeader.BackColor
				e.Info.AllowColoring = True
			End If
		Catch

		End Try
	End Sub

	''' <summary>
	''' Sets only the colours and leaves the drawing of the filter panel to the grid.
	''' </summary>
	Private Sub GV_List_CustomDrawFilterPanel(sender As Object, e As DevExpress.XtraGrid.Views.Base.CustomDrawObjectEventArgs)
		' The filter panel shows only while the list is filtered; these colours make that stand out.
		e.Appearance.BackColor = Color.LightYellow
		e.Appearance.ForeColor = Color.Blue
	End Sub

	Private Sub GV_List_PopupMenuShowing(ByVal sender As Object, ByVal e As DevExpress.XtraGrid.Views.Grid.PopupMenuShowingEventArgs) Handles GV_List.PopupMenuShowing
		Dim View As GridView = TryCast(sender, DevExpress.XtraGrid.Views.Grid.GridView)

		Try
			' The built-in row menu is replaced only over a data cell. Group rows and the auto
			' filter row have negative handles, so the check for a handle above -1 excludes them.
			If e.MenuType = GridMenuType.Row AndAlso e.HitInfo.Column IsNot Nothing Then
				If e.HitInfo.RowHandle > -1 Then
					e.Menu.Items.Clear()
					' The check item is created from Copy_Headers_Enabled, so it shows the state
					' chosen on an earlier right-click.
					e.Menu.Items.Add(New DevExpress.Utils.Menu.DXMenuCheckItem("Ενεργοποίηση Κεφαλίδων", Copy_Headers_Enabled, My.Resources.grid_16x16, AddressOf OnHeaders_Enabled_ItemCheck))
					e.Menu.Items.Add(New DevExpress.Utils.Menu.DXMenuItem("Αντιγραφή", AddressOf OnCopy_PainText_ItemClick, My.Resources.copy_16x16))
					e.Menu.Items.Add(New DevExpress.Utils.Menu.DXMenuItem("Αντιγραφή (Formated)", AddressOf OnCopy_Formated_ItemClick, My.Resources.copy_16x16))
					Select Case View.Name.ToString
						Case "View_Main"
							e.Menu.Items.Add(New DevExpress.Utils.Menu.DXMenuItem("Προσθήκη Χρώματος", AddressOf On_add_GV_List, My.Resources.add_16x16) With {.BeginGroup = True})
							e.Menu.Items.Add(New DevExpress.Utils.Menu.DXMenuItem("Διαχείριση Χρώματος", AddressOf On_Edit_GV_List, My.Resources.edit_16x16))
							' The delete item is created disabled, so deletion cannot be started
							' from this menu. BTN_Remove_Record calls the same routine.
							e.Menu.Items.Add(New DevExpress.Utils.Menu.DXMenuItem("Διαγραφή Χρώματος", AddressOf On_Remove_GV_List, My.Resources.remove_16x16) With {.Enabled = False})
					End Select
				End If
			End If
			If e.MenuType = GridMenuType.Column Then
				Select Case View.Name.ToString
					Case "View_Main"
						' Column header menus of View_Main drop the collapse all details and
						' expand all details entries.
						e.Menu.Remove(DevExpress.XtraGrid.Localization.GridStringId.PopupMenuCollapseAllDetails)
						e.Menu.Remove(DevExpress.XtraGrid.Localization.GridStringId.PopupMenuExpandAllDetails)
				End Select
			End If
		Catch ex As Exception
		End Try
	End Sub

	Private Sub GV_List_ShowCustomizationForm(sender As Object, e As EventArgs) Handles GV_List.ShowCustomizationForm
		' The column chooser gets the same light yellow as the filter panel and a Greek title.
		GV_List.CustomizationForm.BackColor = Color.LightYellow
		GV_List.CustomizationForm.Text = "Διαχείριση Στηλών"
	End Sub

	Private Sub GV_List_CustomDrawFooterCell(ByVal sender As Object, ByVal e As DevExpress.XtraGrid.Views.Grid.FooterCellCustomDrawEventArgs) Handles GV_List.CustomDrawFooterCell
		Try
			' Έλεγχος αν είναι Ορατή η Στήλη
			If Not e.Column.Visible Then Exit Sub

			' Έλεγχος αν είναι η Στήλη για να γίνει το CustomDrawFooterCell
			If Not {"Κωδ."}.Contains(e.Column.FieldName) Then Exit Sub

			' Appearance Properties
			e.DefaultDraw()
			' DefaultDraw paints the standard cell first, and the code then paints over it. The
			' full bounds are filled blue, then the bounds shrunk by one pixel on each side are
			' filled with the header colour, leaving a one-pixel blue frame. A 100 by 20 cell gets
			' a 98 by 18 inner area.
			Dim Bounds As Rectangle = e.Bounds
			Bounds.Inflate(-1, -1)
			Dim Footer_Font_Style As Font = Footer_Font

			e.Graphics.FillRectangle(Brushes.Blue, e.Bounds)
			e.Graphics.FillRectangle(e.Cache.GetSolidBrush(e.Column.AppearanceHeader.BackColor), Bounds)
			e.Appearance.Font = Footer_Font_Style
			e.Appearance.DrawString(e.Cache, e.Info.DisplayText, Bounds)
			' Handled stops the grid from drawing the cell again over the custom painting.
			e.Handled = True
		Catch
		End Try
	End Sub

	Private Sub GV_List_CustomDrawRowFooterCell(ByVal sender As Object, ByVal e As DevExpress.XtraGrid.Views.Grid.FooterCellCustomDrawEventArgs) Handles GV_List.CustomDrawRowFooterCell
		Try
			' Έλεγχος αν είναι Ορατή η Στήλη
			If Not e.Column.Visible Then Exit Sub

			' Έλεγχος αν είναι η Στήλη για να γίνει το CustomDrawFooterCell
			If Not {"Κωδ."}.Contains(e.Column.FieldName) Then Exit Sub

			' Appearance Properties
			e.DefaultDraw()
			Dim Bounds As Rectangle = e.Bounds
			Bounds.Inflate(-1, -1)
			Dim Footer_Font_Style As Font = Footer_Font

			' Group footer cells are painted the same way, but with a red frame instead of a blue
			' one.
			e.Graphics.FillRectangle(Brushes.Red, e.Bounds)
			e.Graphics.FillRectangle(e.Cache.GetSolidBrush(e.Column.AppearanceHeader.BackColor), Bounds)
			e.Appearance.Font = Footer_Font_Style
			e.Appearance.DrawString(e.Cache, e.Info.DisplayText, Bounds)
			e.Handled = True
		Catch
		End Try
	End Sub

	Private Sub GV_List_RowCellStyle(sender As Object, e As RowCellStyleEventArgs) Handles GV_List.RowCellStyle
		Try

			' Έλεγχος αν είναι Ορατή η Στήλη
			If Not e.Column.Visible Then Exit Sub

			' Έλεγχος αν είναι η Στήλη για να γίνει το CustomDrawFooterCell
			If Not {"Χρώμα"}.Contains(e.Column.FieldName) Then Exit Sub

			Dim Field_Name As String = e.Column.FieldName
			Select Case Field_Name
				Case "Χρώμα"
					' The Χρώμα value is read as a packed ARGB integer; for example -65536 is hex
					' FFFF0000, opaque red. The empty string the query gives for zero is not
					' numeric, so those cells keep their normal colour.
					If IsNumeric(e.CellValue) Then
						e.Appearance.BackColor = System.Drawing.Color.FromArgb(CInt(e.CellValue))
					End If
			End Select
		Catch
		End Try
	End Sub

	'------------------------------
	' ΕΞΕΝΑΙ ΔΙΑΦΟΡΕΤΙΚΟ ΑΠΌ BACKCOLOR ΚΑΘΩΣ ΔΕΝ ΕΜΦΑΝΙΖΕΤΑΙ ΤΟ ΝΟΥΜΕΡΟ (BLACK ON BLACK)
	'------------------------------
	Private Sub GV_List_CustomColumnDisplayText(ByVal sender As Object, ByVal e As DevExpress.XtraGrid.Views.Base.CustomColumnDisplayTextEventArgs) Handles GV_List.CustomColumnDisplayText
		Try
			' Έλεγχος αν είναι η Στήλη για να γίνει το CustomDrawFooterCell
			If Not {"Χρώμα"}.Contains(e.Column.FieldName) Then Exit Sub
			If e.Value Is Nothing Then Exit Sub

			e.DisplayText = ""
		Catch
		End Try
	End Sub

	Private Sub GV_List_DoubleClick(ByVal sender As Object, ByVal e As EventArgs) Handles GV_List.DoubleClick
		Try
			Dim DXMouse_Args As DevExpress.Utils.DXMouseEventArgs = TryCast(e, DevExpress.Utils.DXMouseEventArgs)
			Dim Grid As DevExpress.XtraGrid.Views.Grid.GridView = TryCast(sender, DevExpress.XtraGrid.Views.Grid.GridView)
			' Only a double click on a row or one of its cells opens the editor. Clicks on
			' headers, footers or empty space do nothing, and any exception here is ignored.
			Dim HitInfo As GridHitInfo = Grid.CalcHitInfo(DXMouse_Args.Location)
			If HitInfo.InRow OrElse HitInfo.InRowCell Then Fr_Edit_Record_GV_List()
		Catch

		End Try
	End Sub


	Private Sub OnHeaders_Enabled_ItemCheck(sender As Object, e As EventArgs)
		' The menu item has already flipped its Checked state when this handler runs, so the flag
		' and the clipboard option just follow it.
		If (TryCast(sender, DevExpress.Utils.Menu.DXMenuCheckItem).Checked) Then
			Copy_Headers_Enabled = True
			GV_List.OptionsClipboard.CopyColumnHeaders = DevExpress.Utils.DefaultBoolean.True
		Else
			Copy_Headers_Enabled = False
			GV_List.OptionsClipboard.CopyColumnHeaders = DevExpress.Utils.DefaultBoolean.False
		End If
	End Sub

	Private Sub OnCopy_PainText_ItemClick(sender As Object, e As EventArgs)
		Try
			Dim view As DevExpress.XtraGrid.Views.Grid.GridView = TryCast(Grid_List.FocusedView, DevExpress.XtraGrid.Views.Grid.GridView)
			' Copies the selected cells of the focused view as plain text. Column headers are
			' included only while the header item is checked.
			view.OptionsClipboard.ClipboardMode = DevExpress.Export.ClipboardMode.PlainText
			view.CopyToClipboard()
		Catch ex As Exception
			XtraMessageBox.Show(Me, "Μη Αναμενόμενο Σφάλμα (OnCopy_PainText_ItemClick)." & Chr(13) & Chr(10) & "Σφάλμα: " & ex.Message & " " & If(ex.InnerException IsNot Nothing, ex.InnerException.ToString(), ""), "Μήνυμα Σφάλματος", MessageBoxButtons.OK, MessageBoxIcon.Error)
		End Try
	End Sub

	Private Sub OnCopy_Formated_ItemClick(sender As Object, e As EventArgs)
		Try
			Dim view As DevExpress.XtraGrid.Views.Grid.GridView = TryCast(Grid_List.FocusedView, DevExpress.XtraGrid.Views.Grid.GridView)
			' The formatted mode copies the cells with their display formatting, for example the
			' dd/MM/yyyy HH:mm:ss dates.
			view.OptionsClipboard.ClipboardMode = DevExpress.Export.ClipboardMode.Formatted
			view.CopyToClipboard()
		Catch ex As Exception
			XtraMessageBox.Show(Me, "Μη Αναμενόμενο Σφάλμα (OnCopy_Formated_ItemClick)." & Chr(13) & Chr(10) & "Σφάλμα: " & ex.Message & " " & If(ex.InnerException IsNot Nothing, ex.InnerException.ToString(), ""), "Μήνυμα Σφάλματος", MessageBoxButtons.OK, MessageBoxIcon.Error)
		End Try
	End Sub


	'---------------------------------------------
	' EVENT FOR ADD, EDIT, REMOVE RECORD - FROM POPUP MENUS
	'---------------------------------------------
	Private Sub On_add_GV_List(sender As Object, e As EventArgs)
		Fr_Add_Record_GV_List()
	End Sub
	Private Sub On_Edit_GV_List(sender As Object, e As EventArgs)
		Fr_Edit_Record_GV_List()
	End Sub
	Private Sub On_Remove_GV_List(sender As Object, e As EventArgs)
		Fr_Remove_Record_GV_List()
	End Sub

	'------------------------------
	' EVENT ΠΡΟΣΘΗΚΗΣ ΝΕΑΣ ΕΓΓΡΑΦΗΣ ITEM CLICK
	'------------------------------
	Private Sub BTN_Add_Record_ItemClick(ByVal sender As System.Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles BTN_Add_Record.ItemClick
		Fr_Add_Record_GV_List()
	End Sub
	Private Sub Fr_Add_Record_GV_List()
		Try
			' Do_Edit False puts the shared dialog in insert mode. A Last_Inserted_ID above zero
			' is taken as proof that a row was actually inserted.
			Settings_M1_Akoustika_Colors_Add_Edit.Do_Edit = False

			If Settings_M1_Akoustika_Colors_Add_Edit.ShowDialog = DialogResult.OK AndAlso Settings_M1_Akoustika_Colors_Add_Edit.Last_Inserted_ID > 0 Then
				Dim Last_inserted_ID As Integer = Settings_M1_Akoustika_Colors_Add_Edit.Last_Inserted_ID
				Dim Last_Inserted_Row_Handle As Integer = -1

				' Search and Re-Draw GridView
				Call Fr_Search_After_Add_Edit_GV_List(Last_inserted_ID)
				' Add the new row to the GridView DataSet
				For Each DataRow As DataRow In TMP_DataSet.Tables("View_Main_Edited_Rows").Rows
					' Only the new row is fetched and imported into View_Main, so the rest of the
					' list is not reloaded from the database.
					TMP_DataSet.Tables("View_Main").ImportRow(DataRow)
				Next

				' Επιλογή του Record με βάση το ID που προστέθηκε
				Last_Inserted_Row_Handle = GV_List.LocateByDisplayText(0, GV_List.Columns("Κωδ."), Last_inserted_ID.ToString)

				' Αν βρέθηκε το ID, επιλέξτε και εστιάστε στο αντίστοιχο row handle
				If Last_Inserted_Row_Handle >= 0 Then
					' LocateByDisplayText searched from row 0 for the Κωδ. cell that shows the new
					' ID. When it is found, the selection is replaced by that row and the row
					' takes the focus; otherwise nothing changes.
					GV_List.ClearSelection()
					GV_List.SelectRow(Last_Inserted_Row_Handle)
					GV_List.FocusedRowHandle = Last_Inserted_Row_Handle
				End If
			End If
		Catch ex As Exception
			XtraMessageBox.Show(Me, "Μη Αναμενόμενο Σφάλμα (Fr_Add_Record_GV_List)." & Chr(13) & Chr(10) & "Σφάλμα:  " & ex.Message & " " & If(ex.InnerException IsNot Nothing, ex.InnerException.ToString(), ""), "Μήνυμα Σφάλματος", MessageBoxButtons.OK, MessageBoxIcon.Error)
		Finally
			' The dialog is disposed on every path, after its result and Last_Inserted_ID have
			' been read.
			Settings_M1_Akoustika_Colors_Add_Edit.Dispose()
		End Try
	End Sub
	''' <summary>
	''' Fills the saved template with WHERE nr01 set to the given code, so View_Main_Edited_Rows
	''' holds only the fresh copy of that row with the same columns as View_Main. Any earlier copy
	''' table is removed first, and the callers merge the row in themselves.
	''' </summary>
	Private Sub Fr_Search_After_Add_Edit_GV_List(ID As Integer)
		' Set SQL_Query for a Normal Progress!
		Dim SQL_Query As String = Query_GV_List
		SQL_Query = SQL_Query.Replace("[%%WHERE%%]", "WHERE nr01 = " & ID)
		SQL_Query = SQL_Query.Replace("[%%HAVING%%]", "")
		SQL_Query = SQL_Query.Replace("[%%GROUP%%]", "GROUP BY nr01")
		SQL_Query = SQL_Query.Replace("[%%ORDER%%]", "ORDER BY styl")

		If TMP_DataSet.Tables.Contains("View_Main_Edited_Rows") Then TMP_DataSet.Tables.Remove("View_Main_Edited_Rows")
		TMP_DataSet.Tables.Add(RETURN_TABLE(SQL_Query, "View_Main_Edited_Rows"))
	End Sub

	'------------------------------
	' EVENT ΕΠΕΞΕΡΓΑΣΙΑ ΕΓΓΡΑΦΗΣ ITEM CLICK
	'------------------------------
	Private Sub BTN_Edit_Record_ItemClick(ByVal sender As System.Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles BTN_Edit_Record.ItemClick
		Fr_Edit_Record_GV_List()
	End Sub
	Private Sub Fr_Edit_Record_GV_List()
		' Code_ID starts at -1 because the Finally block passes it to the unlock call even when
		' the method leaves before a record is chosen.
		Dim Code_ID As Integer = -1
		Try
			'------------------------
			' ΕΛΕΓΧΟΣ ΕΠΙΛΟΓΗΣ ΕΓΓΡΑΦΗΣ
			'------------------------
			If Query_GV_List = "" OrElse GV_List.RowCount < 1 OrElse GV_List.FocusedRowHandle < 0 OrElse GV_List.GetRowCellValue(GV_List.FocusedRowHandle, "Κωδ.").ToString = "" Then
				XtraMessageBox.Show(Me, "Δεν έχετε επιλέξει εγγραφή.", "Μήνυμα Σφάλματος", MessageBoxButtons.OK, MessageBoxIcon.Warning)
				Exit Sub
			End If
			Dim Record_Row As Integer = GV_List.FocusedRowHandle
			' The code in Κωδ. is the nr01 key, used both for the lock and as the record id handed
			' to the dialog.
			Code_ID = CInt(GV_List.GetRowCellValue(GV_List.FocusedRowHandle, "Κωδ."))

			'------------------------------
			' ΚΛΕΙΔΩΜΑ ΕΓΓΡΑΦΗΣ ΓΙΑ ΕΠΕΞΕΡΓΑΣΙΑ
			'------------------------------
			If Lock_Record_For_Edit(SQL_Table_Name, Code_ID) = False Then Exit Sub

			'----------------------------------
			Settings_M1_Akoustika_Colors_Add_Edit.Do_Edit = True
			' Do_Edit True and Do_Edit_ID tell the shared dialog which record to load. This is
			' reached only after the lock succeeded, since a failed lock leaves the method above.
			Settings_M1_Akoustika_Colors_Add_Edit.Do_Edit_ID = Code_ID
			If Settings_M1_Akoustika_Colors_Add_Edit.ShowDialog = DialogResult.OK Then

				' Search and Re-Draw GridView
				Call Fr_Search_After_Add_Edit_GV_List(Code_ID)

				' Find the edited rows in the GridView DataSet and replace them with the new data
				For Each LookUpRow_Record As DataRow In TMP_DataSet.Tables("View_Main_Edited_Rows").Rows
					' Rows with the same Κωδ. are replaced in place by copying the whole
					' ItemArray, which keeps their position in the table; for Code_ID 12 the
					' filter is [Κωδ.] = 12.
					Dim existingRows As DataRow() = TMP_DataSet.Tables("View_Main").Select("[Κωδ.] = " & Code_ID)

					For Each ExistingRow As DataRow In existingRows
						Dim existingIndex As Integer = TMP_DataSet.Tables("View_Main").Rows.IndexOf(ExistingRow)

						If existingIndex >= 0 Then
							TMP_DataSet.Tables("View_Main").Rows(existingIndex).ItemArray = LookUpRow_Record.ItemArray
						End If
					Next
				Next
			End If
		Catch ex As Exception
			XtraMessageBox.Show(Me, "Μη Αναμενόμενο Σφάλμα (Fr_Edit_Record_GV_List)." & Chr(13) & Chr(10) & "Σφάλμα: " & ex.Message & " " & If(ex.InnerException IsNot Nothing, ex.InnerException.ToString(), ""), "Μήνυμα Σφάλματος", MessageBoxButtons.OK, MessageBoxIcon.Error)
		Finally
			' ΞΕΚΛΕΙΔΩΜΑ ΕΓΓΡΑΦΗΣ ΜΕΤΑ ΤΗΝ ΕΠΕΞΕΡΓΑΣΙΑ
			Unlock_Record_After_Edit(SQL_Table_Name, Code_ID)
			' Finally runs on every exit, including the early returns. The unlock call therefore
			' always follows, with -1 when no record was chosen, and the dialog is always
			' disposed.
			Settings_M1_Akoustika_Colors_Add_Edit.Dispose()
		End Try
	End Sub

	'------------------------------
	' EVENT ΔΙΑΓΡΑΦΗΣ ΕΓΓΡΑΦΗΣ ITEM CLICK
	'------------------------------
	Private Sub BTN_Remove_Record_ItemClick(ByVal sender As System.Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles BTN_Remove_Record.ItemClick
		Fr_Remove_Record_GV_List()
	End Sub
	Private Sub Fr_Remove_Record_GV_List()
		Dim Code_ID As Integer = -1
		Try
			'------------------------
			' ΕΛΕΓΧΟΣ ΕΠΙΛΟΓΗΣ ΕΓΓΡΑΦΗΣ
			'------------------------
			If Query_GV_List = "" OrElse GV_List.RowCount < 1 OrElse GV_List.FocusedRowHandle < 0 OrElse GV_List.GetRowCellValue(GV_List.FocusedRowHandle, "Κωδ.").ToString = "" Then
				XtraMessageBox.Show(Me, "Δεν έχετε επιλέξει εγγραφή.", "Μήνυμα Σφάλματος", MessageBoxButtons.OK, MessageBoxIcon.Warning)
				Exit Sub
			End If
			Dim Record_Row As Integer = GV_List.FocusedRowHandle
			Code_ID = CInt(GV_List.GetRowCellValue(GV_List.FocusedRowHandle, "Κωδ."))

			'------------------------------
			' ΚΛΕΙΔΩΜΑ ΕΓΓΡΑΦΗΣ ΓΙΑ ΔΙΑΓΡΑΦΗ
			'------------------------------
			If Lock_Record_For_Edit(SQL_Table_Name, Code_ID) = False Then Exit Sub

			'----------------------------------
			If XtraMessageBox.Show("Θέλετε να διαγράψετε τα στοιχεία του χρώματος [Κωδ. " & Code_ID & "] και όλες τις συχετισμένες κινήσεις ?", "Μήνυμα Επιβεβαίωσης", MessageBoxButtons.YesNo, MessageBoxIcon.Question) = DialogResult.Yes Then
				'-----------------------------------
				If XtraMessageBox.Show("Η κίνηση είνα οριστική και αμετάκλητη. Θέλετε να προχωρήσετε ?", "Μήνυμα Επιβεβαίωσης", MessageBoxButtons.YesNo, MessageBoxIcon.Question) = DialogResult.Yes Then

					'---------------------
					' Αφαίρεση από τον SQL Server
					'---------------------
					DATABASE_DELETE("DELETE FROM [DEM_DB]." & SQL_Table_Name & " WHERE nr01 = '" & Code_ID & "'")

					'--------------------------------------
					' Αφαίρεση από το DataSet της Γονικής GridView
					'--------------------------------------
					For Each dr As DataRow In TMP_DataSet.Tables("View_Main").Select("[Κωδ.] = " & Code_ID)
						' Select returns an array, not a live view of the rows, so rows can be
						' removed from the table while this loop runs over them.
						TMP_DataSet.Tables("View_Main").Rows.Remove(dr)
					Next

					XtraMessageBox.Show(Me, "Η διαγραφή ολοκληρώθηκε επιτυχώς.", "Μήνυμα Ενημέρωσης", MessageBoxButtons.OK, MessageBoxIcon.Information)
				End If
			End If
			' The unlock runs whether the user confirmed or declined the delete. The Catch path
			' also unlocks before it reports the error.
			Unlock_Record_After_Edit(SQL_Table_Name, Code_ID)
		Catch ex As Exception
			Unlock_Record_After_Edit(SQL_Table_Name, Code_ID)
			XtraMessageBox.Show(Me, "Μη Αναμενόμενο Σφάλμα (Fr_Remove_Record_GV_List). // ID = " & Code_ID & Chr(13) & Chr(10) & "Σφάλμα: " & ex.Message & " " & If(ex.InnerException IsNot Nothing, ex.InnerException.ToString(), ""), "Μήνυμα Σφάλματος", MessageBoxButtons.OK, MessageBoxIcon.Error)
		End Try
	End Sub

#End Region

#Region "Form Closed"
	'------------------
	' EVENT FORM CLOSING
	'------------------
	Private Sub Settings_M1_Akoustika_Colors_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing

		' Αφαίρεση των USER FILTERS του GridView 
		Chk_Show_Find.Checked = False
		' Unchecking both toggles runs their handlers, which clear the find text and the column
		' filters. The layout saved below therefore carries no user filter.
		Chk_Show_Row_Filters.Checked = False

		' ΑΠΟΘΗΚΕΥΕΙ ΤΟ LAYOUT ΟΛΩΝ ΤΩΝ GRIDVIEWS OF GridControl
		For Each GV As Object In Grid_List.ViewCollection ' Επαναλήψεις σε όλες τις καρτέλες του TabControl
			' Each view is saved in its own Try, so a failure on one view does not stop the others
			' from being saved.
			Try
				Dim stream As New MemoryStream()

				TryCast(GV, DevExpress.XtraGrid.Views.BandedGrid.BandedGridView).SaveLayoutToStream(stream)
				' Saved under the form name and the view name, the same keys
				' Fr_Arxikopoihsh_View_Main reads back on the next load.
				Save_Grid_Layout(Me.Name, (TryCast(GV, DevExpress.XtraGrid.Views.BandedGrid.BandedGridView).Name), stream.ToArray())
			Catch
			End Try
		Next
		'-------------------
		' ΤΕΛΟΣ ΑΠΟΘΗΚΕΥΣΗΣ ΤΟΥ LAYOUT
		'------------------

		' Αποδέσμευση Μνήμης
		Me.Dispose()

	End Sub

#End Region

	''' <summary>
	''' ΤΟPIKH ΜΕΤΑΒΛΗΤΗ ΚΛΑΣΗ ΜΗΝΥΜΑΤΟΣ
	''' </summary>
	Public Class MessageControl
		Inherits DevExpress.XtraEditors.XtraUserControl

		''' <summary>
		''' Four labels hold the question, two blank spacers and the notes. They are ReadOnly yet
		''' reassigned in the constructor, which VB allows there.
		''' </summary>
		Private ReadOnly Question_Label1 As New DevExpress.XtraEditors.LabelControl
		Private ReadOnly Question_Label2 As New DevExpress.XtraEditors.LabelControl
		Private ReadOnly Question_Label3 As New DevExpress.XtraEditors.LabelControl
		Private ReadOnly Question_Label4 As New DevExpress.XtraEditors.LabelControl
		Private ReadOnly RDG_Type As New DevExpress.XtraEditors.RadioGroup

		''' <summary>
		''' Returns 1 for the parent list only or 2 for parent and detail lists. It starts as 1, so
		''' reading it without showing the dialog also gives 1.
		''' </summary>
		Public ReadOnly Property RDG_Value As String
			Get
				Return RDG_Type.EditValue.ToString
			End Get
		End Property

		Public Sub New()
			Dim Message_Layout As New DevExpress.XtraLayout.LayoutControl With {
				.Dock = DockStyle.Fill
			}

			Question_Label1 = New DevExpress.XtraEditors.LabelControl With {
				.Text = "Θέλετε να γίνει εξαγωγή μόνο της γονικής λίστας ή και όλων των θυγατρικών ?" & Chr(13) & Chr(10),
				.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.Vertical
			}
			Question_Label2 = New DevExpress.XtraEditors.LabelControl With {
				.Text = ""
			}

			' The radio group starts at 1 and is kept in RDG_Type, which the RDG_Value property
			' reads.
			Dim RDG_Table As New DevExpress.XtraEditors.RadioGroup With {
				.EditValue = "1"
			}
			RDG_Type = RDG_Table

			Question_Label3 = New DevExpress.XtraEditors.LabelControl With {
				.Text = ""
			}
			Question_Label4 = New DevExpress.XtraEditors.LabelControl With {
				.Text = "*  Εξαγωγή θυγατρικών θα γίνει σε όσες έχετε κάνει Expand." & Chr(13) & Chr(10) &
			"*  Αν θέλετε να κάνετε εξαγωγή μόνο σε θυγατρική λίστα μπορείτε να την κάνετe Maximaze." & Chr(13) & Chr(10),
				.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.Vertical,
				.ForeColor = Color.Blue
			}

			Dim but01 As New DevExpress.XtraEditors.Controls.RadioGroupItem
			Dim but02 As New DevExpress.XtraEditors.Controls.RadioGroupItem
			but01.Description = "Γονική Λίστα"
			but01.Value = "1"

			but02.Description = "Γονική και Θυγατρικές Λίστες"
			but02.Value = "2"
			RDG_Table.Properties.Items.AddRange(New DevExpress.XtraEditors.Controls.RadioGroupItem() {but01, but02})
			RDG_Table.Properties.Columns = 1

			' Items are stacked in the layout control in this order, with the blank labels putting
			' space above and below the radio group.
			Message_Layout.AddItem(String.Empty, Question_Label1)
			Message_Layout.AddItem(String.Empty, Question_Label2)
			Message_Layout.AddItem(" ", RDG_Table)
			Message_Layout.AddItem(String.Empty, Question_Label3)
			Message_Layout.AddItem("  ", Question_Label4)

			Me.Controls.Add(Message_Layout)

			' The size follows the main form's ratios; at an X ratio of 1.25, the width of 500
			' becomes 625.
			Me.Height = CInt(150 * MainForm.Y_Ratio)
			Me.Width = CInt(500 * MainForm.X_Ratio)
		End Sub
	End Class

End Class
