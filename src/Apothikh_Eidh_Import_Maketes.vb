''' <summary>
''' Edits import templates ("Μακέτες") kept in the import_sets table, each a list of catalog fields
''' of table 'i00' stored as rows of the import_cols table. Picking a template in LUE_Maketes
''' reaches Fr_Refresh_List, which binds the banded grid and, from the template's saved Omada_STX,
''' loads or clears the STX group and sets CHK_Parakolouthei_STX. Edits to the three user-owned
''' columns are written to the database from GV_List_ValidatingEditor as each one is posted. Adding
''' a field also adds its chain of prerequisites, while deleting refuses mandatory, STX-required or
''' depended-on fields. TMP_DataSet holds every loaded table by name.
''' </summary>
Public Class Apothikh_Eidh_Import_Maketes

    ''' <summary>
    ''' Named tables shared by all methods: "Maketes_List", "Pedia_Maketas", "Pedia",
    ''' "Pedia_Forced", "STX", "Stoixeia_STX" and "Xarakthristika". A DataSet refuses two tables
    ''' with the same name, so each loader removes the old table before adding the new one. Readers
    ''' check Contains first, because the STX tables exist only while a group is loaded.
    ''' </summary>
    Private ReadOnly TMP_DataSet As New DataSet
    ''' <summary>
    ''' Stores checked state as the strings "1" and "0", the same text the list query yields through
    ''' its IF(IFNULL(...)) columns, so a loaded value shows correctly and an edited one is saved
    ''' unchanged. AllowGrayed False keeps it to two states, which the validating handler relies on
    ''' when it compares e.Value with "0".
    ''' </summary>
    Private ReadOnly Col_Grid_Checkbox As New DevExpress.XtraEditors.Repository.RepositoryItemCheckEdit With {.AllowGrayed = False, .ValueChecked = "1", .ValueUnchecked = "0"}
    ''' <summary>
    ''' Display-order editor limited to 0..99 with a two-digit mask, so 7 shows as "07". 99 is also
    ''' the order Fr_Add_Pedio_And_Inform gives every field it inserts, which places those fields
    ''' after the numbered ones.
    ''' </summary>
    Private ReadOnly Col_Grid_Number As New DevExpress.XtraEditors.Repository.RepositoryItemSpinEdit With {.MinValue = 0, .MaxValue = 99, .ValidateOnEnterKey = True, .AllowNullInput = DevExpress.Utils.DefaultBoolean.False, .BeepOnError = True, .EditMask = "d2", .EditValueChangedDelay = 5000}
    ''' <summary>
    ''' True while a change to CHK_Parakolouthei_STX comes from the user. Fr_Refresh_List sets it
    ''' False around its own change to the checkbox and restores it in a Finally block, so the
    ''' changing handler neither prompts nor writes the change back to the database.
    ''' </summary>
    Private Checked_From_User As Boolean = True

    Public Sub New()

        InitializeComponent()

        ' The filter-panel handler has no Handles clause, so it is attached here, after
        ' InitializeComponent has created GV_List.
        AddHandler GV_List.CustomDrawFilterPanel, AddressOf GV_List_CustomDrawFilterPanel

    End Sub

    ''' <summary>
    ''' Order matters: Fr_Load_Default registers the checkbox editor and its handlers,
    ''' Fr_Grid_Arxikopoihsh then builds columns that point at those editors, and only then is the
    ''' template list filled. The grid stays unbound until a template is chosen.
    ''' </summary>
    Private Sub Apothikh_Eidh_Import_Maketes_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Try

            Call Fr_Load_Default()

            Call Fr_Grid_Arxikopoihsh()

            Call Fr_Refresh_Maketes_List()

        Catch ex As Exception
            DevExpress.XtraEditors.XtraMessageBox.Show("Μη Αναμενόμενο Σφάλμα (Apothikh_Eidh_Import_Maketes_Load)." & Environment.NewLine &
                            "Σφάλμα: " & ex.Message & " " & If(ex.InnerException Is Nothing, "", ex.InnerException.ToString), "Μήνυμα Σφάλματος", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

    ''' <summary>
    ''' Adds the checkbox to the grid's repository and hooks both cell editors to handlers that call
    ''' PostEditor. Each click or spin is therefore committed at once, which runs the database write
    ''' in GV_List_ValidatingEditor. Any exception here is swallowed without a message.
    ''' </summary>
    Private Sub Fr_Load_Default()

        Try

            Grid_List.RepositoryItems.Add(Col_Grid_Checkbox)
            AddHandler Col_Grid_Checkbox.EditValueChanged, AddressOf Col_Grid_Checkbox_Editor_EditValueChanged
            AddHandler Col_Grid_Number.EditValueChanged, AddressOf Col_Grid_Spin_Editor_EditValueChanged

        Catch ex As Exception

        End Try

    End Sub

    ''' <summary>
    ''' Reloads the templates whose DBTable is 'i00' into "Maketes_List" and rebinds LUE_Maketes,
    ''' with Κωδικός (nr01) as the value and Περιγραφή as the text. It is called on load and after a
    ''' template is added, renamed or deleted, and callers that need a selection set EditValue
    ''' afterwards.
    ''' </summary>
    Private Sub Fr_Refresh_Maketes_List()

        Try


            Dim SQL_Query As String = "SELECT
                    nr01       AS `Κωδικός`,
                    name       AS `Περιγραφή`
                FROM [DEM_DB].m0_Pegasus_import_sets
                WHERE DBTable = 'i00'"

            If TMP_DataSet.Tables.Contains("Maketes_List") Then
                TMP_DataSet.Tables.Remove("Maketes_List")
            End If

            TMP_DataSet.Tables.Add(RETURN_TABLE(SQL_Query, "Maketes_List"))


            LUE_Maketes.Properties.DisplayMember = "Περιγραφή"
            LUE_Maketes.Properties.ValueMember = "Κωδικός"

            LUE_Maketes.Properties.DataSource = TMP_DataSet.Tables("Maketes_List")
            ' The lookup's view columns exist only after PopulateViewColumns, so the width
            ' settings below must follow it.
            LUE_Maketes.Properties.PopulateViewColumns()

            LUE_Maketes.Properties.PopupFormMinSize = New Drawing.Size(300, 200)

            CType(LUE_Maketes.Properties.View, DevExpress.XtraGrid.Views.Grid.GridView).Columns("Κωδικός").Width = 20
            CType(LUE_Maketes.Properties.View, DevExpress.XtraGrid.Views.Grid.GridView).Columns("Περιγραφή").Width = 200

        Catch ex As Exception
            DevExpress.XtraEditors.XtraMessageBox.Show("Μη Αναμενόμενο Σφάλμα (Fr_Refresh_Maketes_List)." & Environment.NewLine &
                            "Σφάλμα: " & ex.Message & " " & If(ex.InnerException Is Nothing, "", ex.InnerException.ToString), "Μήνυμα Σφάλματος", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try

    End Sub

    ''' <summary>
    ''' Builds the two-band layout in code. Each column's FieldName must match an alias in
    ''' Fr_Refresh_List's query exactly, because the grid binds columns by name when
    ''' Grid_List.DataSource is assigned. Columns and bands are cleared first so that a repeated
    ''' call does not stack duplicates.
    ''' </summary>
    Private Sub Fr_Grid_Arxikopoihsh()
        Try

            With GV_List

                .Columns.Clear()
                .Bands.Clear()

                'Grid Options
                .OptionsLayout.StoreAllOptions = True
                .OptionsLayout.Columns.StoreAppearance = True
                .OptionsLayout.StoreVisualOptions = True
                .OptionsLayout.StoreAppearance = True
                .OptionsLayout.StoreDataSettings = True
                .OptionsLayout.StoreFormatRules = True


                .Appearance.FocusedCell.ForeColor = Color.Blue
                .Appearance.FocusedRow.ForeColor = Color.Blue

                ' Users may reorder and sort columns, but filtering and grouping are turned off.
                .OptionsCustomization.AllowColumnMoving = True
                .OptionsCustomization.AllowSort = True
                .OptionsCustomization.AllowFilter = False
                .OptionsCustomization.AllowGroup = False

                .OptionsView.ShowButtonMode = DevExpress.XtraGrid.Views.Base.ShowButtonModeEnum.ShowAlways


                .OptionsView.ColumnAutoWidth = False

                .OptionsView.RowAutoHeight = True
                .OptionsView.ColumnHeaderAutoHeight = DevExpress.Utils.DefaultBoolean.True

                ''Summary
                .OptionsView.ShowFooter = True
                .OptionsView.ShowGroupPanel = False
                .OptionsView.GroupFooterShowMode = DevExpress.XtraGrid.Views.Grid.GroupFooterShowMode.VisibleIfExpanded

                ' Merge cells
                .OptionsView.AllowCellMerge = False

                ' -- Zebra Pattern
                .OptionsView.EnableAppearanceEvenRow = True

                ' #################### Right Click Menu
                .OptionsMenu.ShowGroupSummaryEditorItem = False
                .OptionsMenu.ShowAddNewSummaryItem = DevExpress.Utils.DefaultBoolean.False
                .OptionsMenu.ShowSummaryItemMode = DevExpress.Utils.DefaultBoolean.False
                .OptionsMenu.EnableFooterMenu = False
                .OptionsMenu.ShowConditionalFormattingItem = False

                ''Filter Editor Options
                .OptionsFind.ShowFindButton = False
                .OptionsFind.AllowFindPanel = False
                .OptionsFind.ShowCloseButton = False
                .OptionsFind.FindNullPrompt = "Λεκτικό Αναζήτησης..."
                .OptionsFind.Behavior = DevExpress.XtraEditors.FindPanelBehavior.Filter

                ''RowCell Editor Options
                .OptionsBehavior.EditorShowMode = DevExpress.Utils.EditorShowMode.MouseDownFocused
                .OptionsBehavior.Editable = True
                .OptionsBehavior.ReadOnly = False


                'επιλογή πολλαπλών γραμμών μαζί με CTRL
                .OptionsSelection.MultiSelect = True
                .OptionsSelection.MultiSelectMode = DevExpress.XtraGrid.Views.Grid.GridMultiSelectMode.CellSelect


                .OptionsClipboard.CopyColumnHeaders = DevExpress.Utils.DefaultBoolean.False
                ' Pasted clipboard data updates the existing cells instead of adding rows.
                .OptionsClipboard.PasteMode = DevExpress.Export.PasteMode.Update


                'Δημιουργία Columns / Bands
                Dim Col_MK As New DevExpress.XtraGrid.Views.BandedGrid.BandedGridColumn With {.FieldName = "ΜΚ",
                    .Visible = True}

                Dim Col_Pedio_Vasis As New DevExpress.XtraGrid.Views.BandedGrid.BandedGridColumn With {.FieldName = "Πεδίο Βάσης",
                    .Visible = True}

                Dim Col_Perigrafh As New DevExpress.XtraGrid.Views.BandedGrid.BandedGridColumn With {.FieldName = "Περιγραφή",
                    .Visible = True}

                Dim Col_Perigrafh_User As New DevExpress.XtraGrid.Views.BandedGrid.BandedGridColumn With {.FieldName = "Περιγραφή (Χρήστης)",
                   .Visible = True}

                ' All three checkbox columns share the single Col_Grid_Checkbox item. Only the
                ' "(Χρήστης)" one is left editable further down.
                Dim Col_Υποχρεωτικό_Pedio_Timwn As New DevExpress.XtraGrid.Views.BandedGrid.BandedGridColumn With {.FieldName = "Υποχρεωτικό Πεδίο Τιμών",
                    .Visible = True,
                    .ColumnEdit = Col_Grid_Checkbox}

                Dim Col_Υποχρεωτικό_Pedio_Timwn_User As New DevExpress.XtraGrid.Views.BandedGrid.BandedGridColumn With {.FieldName = "Υποχρεωτικό Πεδίο Τιμών (Χρήστης)",
                    .Visible = True,
                    .ColumnEdit = Col_Grid_Checkbox}

                Dim Col_Monadikes_Times As New DevExpress.XtraGrid.Views.BandedGrid.BandedGridColumn With {.FieldName = "Απαιτεί Μοναδικές Τιμές",
                    .Visible = True,
                    .ColumnEdit = Col_Grid_Checkbox}

                Dim Col_Typos_Times As New DevExpress.XtraGrid.Views.BandedGrid.BandedGridColumn With {.FieldName = "Τύπος Τιμής",
                    .Visible = True}

                Dim Col_Mhkos_Times As New DevExpress.XtraGrid.Views.BandedGrid.BandedGridColumn With {.FieldName = "Μήκος Τιμής",
                    .Visible = True}

                ' The only column using the spin editor, so the 0..99 range applies to the user's
                ' display order.
                Dim Col_Sort_Order As New DevExpress.XtraGrid.Views.BandedGrid.BandedGridColumn With {.FieldName = "Σειρά Προβολής (Χρήστης)",
                    .Visible = True,
                    .ColumnEdit = Col_Grid_Number}

                Dim Col_Rem_Date_Ins As New DevExpress.XtraGrid.Views.BandedGrid.BandedGridColumn With {.FieldName = "Ημ. Καταχώρησης",
                    .Visible = True}

                Dim Col_Rem_User_Ins As New DevExpress.XtraGrid.Views.BandedGrid.BandedGridColumn With {.FieldName = "Χρήστης Καταχώρησης",
                    .Visible = True}

                Dim Col_Rem_Date_Up As New DevExpress.XtraGrid.Views.BandedGrid.BandedGridColumn With {.FieldName = "Ημ. Τελευταίας Τροποποίησης",
                    .Visible = True}

                Dim Col_Rem_User_Up As New DevExpress.XtraGrid.Views.BandedGrid.BandedGridColumn With {.FieldName = "Χρήστης Τελευταίας Τροποποίησης",
                    .Visible = True}


                ' Both audit date columns come from the query's CAST(CONCAT(date, ' ', time) AS
                ' DATETIME) and are shown with seconds.
                With Col_Rem_Date_Ins.DisplayFormat
                    .FormatType = DevExpress.Utils.FormatType.DateTime
                    .FormatString = "dd/MM/yyyy HH:mm:ss"
                End With
                With Col_Rem_Date_Up.DisplayFormat
                    .FormatType = DevExpress.Utils.FormatType.DateTime
                    .FormatString = "dd/MM/yyyy HH:mm:ss"
                End With


                'Default Bands

                Dim Band_Maketa As New DevExpress.XtraGrid.Views.BandedGrid.GridBand With {.Caption = "Στοιχεία Μακέτας",
                    .Name = "Στοιχεία Μακέτας",
                    .VisibleIndex = 1}

                Dim Band_Eggrafh As New DevExpress.XtraGrid.Views.BandedGrid.GridBand With {.Caption = "Στοιχεία Εγγραφής",
                    .Name = "Στοιχεία Εγγραφής",
                    .VisibleIndex = 2}

                Band_Maketa.ImageOptions.Image = My.Resources.boreport_16x16
                Band_Eggrafh.ImageOptions.Image = My.Resources.Record_Info_16x16

                ' The bands must be in the view before columns are placed in them. VisibleIndex 1
                ' and 2 keep the template band left of the record band.
                .Bands.AddRange(New DevExpress.XtraGrid.Views.BandedGrid.GridBand() {Band_Maketa, Band_Eggrafh})

                Band_Maketa.Columns.Add(Col_MK)
                Band_Maketa.Columns.Add(Col_Pedio_Vasis)
                Band_Maketa.Columns.Add(Col_Perigrafh)
                Band_Maketa.Columns.Add(Col_Perigrafh_User)
                Band_Maketa.Columns.Add(Col_Υποχρεωτικό_Pedio_Timwn)
                Band_Maketa.Columns.Add(Col_Υποχρεωτικό_Pedio_Timwn_User)
                Band_Maketa.Columns.Add(Col_Monadikes_Times)
                Band_Maketa.Columns.Add(Col_Typos_Times)
                Band_Maketa.Columns.Add(Col_Mhkos_Times)
                Band_Maketa.Columns.Add(Col_Sort_Order)


                Band_Eggrafh.Columns.Add(Col_Rem_Date_Ins)
                Band_Eggrafh.Columns.Add(Col_Rem_User_Ins)
                Band_Eggrafh.Columns.Add(Col_Rem_Date_Up)
                Band_Eggrafh.Columns.Add(Col_Rem_User_Up)

                Band_Maketa.AppearanceHeader.BackColor = Color.Aquamarine
                Band_Eggrafh.AppearanceHeader.BackColor = Color.SkyBlue

                ' Copies each band's header colour onto every column header inside it and centres
                ' the captions, so all ten template columns get Aquamarine and the four audit
                ' columns get SkyBlue. The custom-draw handlers reapply these colours in the
                ' customization form.
                For Bands As Integer = 0 To .Bands.Count - 1
                    .Bands(Bands).AppearanceHeader.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
                    .Bands(Bands).AppearanceHeader.FontStyleDelta = FontStyle.Bold
                    For Columns As Integer = 0 To .Bands(Bands).Columns.Count - 1
                        .Bands(Bands).Columns(Columns).AppearanceHeader.BackColor = .Bands(Bands).AppearanceHeader.BackColor
                        .Bands(Bands).Columns(Columns).AppearanceHeader.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
                    Next
                Next


                '-----------------------------------------------------------

                .Columns("ΜΚ").Width = 60
                .Columns("Πεδίο Βάσης").Width = 80
                .Columns("Περιγραφή").Width = 200
                .Columns("Περιγραφή (Χρήστης)").Width = 200
                .Columns("Υποχρεωτικό Πεδίο Τιμών").Width = 100
                .Columns("Υποχρεωτικό Πεδίο Τιμών (Χρήστης)").Width = 100
                .Columns("Απαιτεί Μοναδικές Τιμές").Width = 100
                .Columns("Τύπος Τιμής").Width = 150
                .Columns("Μήκος Τιμής").Width = 80
                .Columns("Σειρά Προβολής (Χρήστης)").Width = 80
                .Columns("Ημ. Καταχώρησης").Width = 120
                .Columns("Χρήστης Καταχώρησης").Width = 110
                .Columns("Ημ. Τελευταίας Τροποποίησης").Width = 120
                .Columns("Χρήστης Τελευταίας Τροποποίησης").Width = 110

                .Columns("Ημ. Καταχώρησης").AppearanceCell.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
                .Columns("Ημ. Τελευταίας Τροποποίησης").AppearanceCell.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center

                ' Counts rows in the ΜΚ footer. With 12 rows the text is "# 12 # ", which
                ' GV_List_CustomDrawFooterCell then paints itself.
                .Columns("ΜΚ").Summary.Add(New DevExpress.XtraGrid.GridColumnSummaryItem(DevExpress.Data.SummaryItemType.Count, "ΜΚ", "# {0} # "))

                ' Eleven of the fourteen columns are locked. The three left editable, "Περιγραφή
                ' (Χρήστης)", "Υποχρεωτικό Πεδίο Τιμών (Χρήστης)" and "Σειρά Προβολής (Χρήστης)",
                ' are exactly the cases GV_List_ValidatingEditor saves. Unlocking any other column
                ' would need a matching case there, or its edits would never reach the database.
                .Columns("ΜΚ").OptionsColumn.AllowEdit = False
                .Columns("Πεδίο Βάσης").OptionsColumn.AllowEdit = False
                .Columns("Περιγραφή").OptionsColumn.AllowEdit = False
                .Columns("Υποχρεωτικό Πεδίο Τιμών").OptionsColumn.AllowEdit = False
                .Columns("Απαιτεί Μοναδικές Τιμές").OptionsColumn.AllowEdit = False
                .Columns("Τύπος Τιμής").OptionsColumn.AllowEdit = False
                .Columns("Μήκος Τιμής").OptionsColumn.AllowEdit = False
                .Columns("Ημ. Καταχώρησης").OptionsColumn.AllowEdit = False
                .Columns("Χρήστης Καταχώρησης").OptionsColumn.AllowEdit = False
                .Columns("Ημ. Τελευταίας Τροποποίησης").OptionsColumn.AllowEdit = False
                .Columns("Χρήστης Τελευταίας Τροποποίησης").OptionsColumn.AllowEdit = False

                ' ReadOnly is set as well as AllowEdit, so these cells cannot take a value even
                ' where an editor is shown.
                .Columns("ΜΚ").OptionsColumn.ReadOnly = True
                .Columns("Πεδίο Βάσης").OptionsColumn.ReadOnly = True
                .Columns("Περιγραφή").OptionsColumn.ReadOnly = True
                .Columns("Υποχρεωτικό Πεδίο Τιμών").OptionsColumn.ReadOnly = True
                .Columns("Απαιτεί Μοναδικές Τιμές").OptionsColumn.ReadOnly = True
                .Columns("Τύπος Τιμής").OptionsColumn.ReadOnly = True
                .Columns("Μήκος Τιμής").OptionsColumn.ReadOnly = True
                .Columns("Ημ. Καταχώρησης").OptionsColumn.ReadOnly = True
                .Columns("Χρήστης Καταχώρησης").OptionsColumn.ReadOnly = True
                .Columns("Ημ. Τελευταίας Τροποποίησης").OptionsColumn.ReadOnly = True
                .Columns("Χρήστης Τελευταίας Τροποποίησης").OptionsColumn.ReadOnly = True

            End With

        Catch ex As Exception
            DevExpress.XtraEditors.XtraMessageBox.Show("Μη Αναμενόμενο Σφάλμα (Fr_Grid_Arxikopoihsh)." & Environment.NewLine &
                    "Σφάλμα: " & ex.Message & " " & If(ex.InnerException Is Nothing, "", ex.InnerException.ToString), "Μήνυμα Σφάλματος", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try

    End Sub

    ''' <summary>
    ''' Selection changes go through the refresh button's click so that Fr_Refresh_List runs inside
    ''' that handler's error message.
    ''' </summary>
    Private Sub LUE_Maketes_EditValueChanged(sender As Object, e As EventArgs) Handles LUE_Maketes.EditValueChanged

        BTN_Refresh_Pedia_List.PerformClick()

    End Sub

    ''' <summary>
    ''' Loads the fields of the selected template into "Pedia_Maketas", binds the grid, then
    ''' restores the STX state from the template's Omada_STX. BTN_Add, BTN_Delete, the STX checkbox
    ''' and the export all call it to reread the database after a change.
    ''' </summary>
    Private Sub Fr_Refresh_List()

        Try

            ' With no template selected, for example right after a template is deleted, the grid
            ' is left as it is.
            If LUE_Maketes.EditValue Is Nothing Then
                Exit Sub
            End If

            ' The LEFT JOIN keeps template rows that have no catalog match; their catalog columns
            ' come back NULL and the type falls to the ELSE label. Each flag column maps NULL or
            ' '0' to '0' and anything else to '1'. ORDER BY Sort_Order, Nr01 lists forced fields
            ' 1, 2, 3 first, then added fields, all at 99, in insertion order.
            Dim SQL_Query As String = "SELECT
                    m0_pegasus_import_cols.nr01																					AS `ΜΚ`,
                    m0_pegasus_import_cols.DBcol																				AS `Πεδίο Βάσης`,
                    m0_pegasus_tables.name																						AS `Περιγραφή`,
                    m0_pegasus_import_cols.name																					AS `Περιγραφή (Χρήστης)`,
					IF(IFNULL(m0_pegasus_tables.Forced_Value, '0') = '0', '0', '1')												AS `Υποχρεωτικό Πεδίο Τιμών`,
					IF(IFNULL(m0_pegasus_import_cols.Forced_Value, '0') = '0', '0', '1')										AS `Υποχρεωτικό Πεδίο Τιμών (Χρήστης)`,
					IF(IFNULL(m0_pegasus_tables.Unique_Values, '0') = '0', '0', '1')											AS `Απαιτεί Μοναδικές Τιμές`,
					Sort_Order																									AS `Σειρά Προβολής (Χρήστης)`,

                    CASE
                        WHEN m0_pegasus_tables.Var_Type = 'N' THEN 'Αριθμός'
                        WHEN m0_pegasus_tables.Var_Type = 'D' THEN 'Ημερομηνία'
                        WHEN m0_pegasus_tables.Var_Type = 'B' THEN 'Ναι/Όχι'
                        WHEN m0_pegasus_tables.Var_Type = 'S' THEN IF(m0_pegasus_tables.Is_Connected = '0', 'Κείμενο', CONCAT('Συνδεδεμένος Πίνακας [', m0_pegasus_tables.Connected_Table, ']'))
                        ELSE 'Άγνωστο (?)'
                    END																											AS `Τύπος Τιμής`,
                    m0_pegasus_tables.Var_Length																				AS `Μήκος Τιμής`,

					CAST(CONCAT(m0_pegasus_import_cols.remfdate, ' ', m0_pegasus_import_cols.remftime) AS DATETIME)				AS `Ημ. Καταχώρησης`,
				    m0_pegasus_import_cols.remfuser																				AS `Χρήστης Καταχώρησης`,
	                CAST(CONCAT(m0_pegasus_import_cols.remdate, ' ', m0_pegasus_import_cols.remtime) AS DATETIME)				AS `Ημ. Τελευταίας Τροποποίησης`,
		            m0_pegasus_import_cols.remuser																				AS `Χρήστης Τελευταίας Τροποποίησης`

                FROM [DEM_DB].m0_pegasus_import_cols
                LEFT JOIN [DEM_DB].m0_pegasus_tables ON m0_pegasus_import_cols.DBCol = m0_pegasus_tables.Peg_ID AND TABLE_NAME = 'i00'
                WHERE m0_pegasus_import_cols.Import_Set = '" & LUE_Maketes.EditValue.ToString & "'
				ORDER BY m0_pegasus_import_cols.Sort_Order, m0_pegasus_import_cols.Nr01"

            ' Drops the previous template's table so the name can be reused.
            If TMP_DataSet.Tables.Contains("Pedia_Maketas") Then
                TMP_DataSet.Tables.Remove("Pedia_Maketas")
            End If

            TMP_DataSet.Tables.Add(RETURN_TABLE(SQL_Query, "Pedia_Maketas"))

            Grid_List.DataSource = TMP_DataSet.Tables("Pedia_Maketas")

            ' Omada_STX holds the STX group code saved for this template. Unchecking the checkbox
            ' writes '-1' to it.
            Dim Omada_STX As String = RETURN_SINGLE_VALUE("SELECT Omada_STX FROM [DEM_DB].m0_pegasus_import_sets WHERE nr01 = '" & LUE_Maketes.EditValue.ToString & "'")

            ' Makes the checkbox change below count as programmatic. Setting True then does
            ' nothing in the changing handler, and setting False only runs Fr_Unload_STX.
            Checked_From_User = False
            Try

            ' Traces: "12" loads group 12 and ticks the box, while "-1", an empty or a non-numeric
            ' value clears the STX tables and unticks it. AndAlso keeps CInt from running on
            ' non-numeric text.
            If IsNumeric(Omada_STX) AndAlso CInt(Omada_STX) > -1 Then
                Call Fr_Load_Stoixeia_STX(Omada_STX)
                CHK_Parakolouthei_STX.Checked = True
            Else
                Call Fr_Unload_STX()
                CHK_Parakolouthei_STX.Checked = False
            End If

            Finally
                Checked_From_User = True
            End Try

        Catch ex As Exception
            DevExpress.XtraEditors.XtraMessageBox.Show("Μη Αναμενόμενο Σφάλμα (LUE_Maketes_EditValueChanged)." & Environment.NewLine &
                            "Σφάλμα: " & ex.Message & " " & If(ex.InnerException Is Nothing, "", ex.InnerException.ToString), "Μήνυμα Σφάλματος", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try


    End Sub

    ''' <summary>
    ''' Inside the column customization form, where the skin would otherwise ignore
    ''' AppearanceHeader, this paints a hidden band's header in the band's own colour. Headers in
    ''' the grid itself are left to the skin.
    ''' </summary>
    Private Sub GV_List_CustomDrawBandHeader(sender As Object, e As DevExpress.XtraGrid.Views.BandedGrid.BandHeaderCustomDrawEventArgs) Handles GV_List.CustomDrawBandHeader
        Try

            If e.Info.CustomizationForm AndAlso (Not e.Band Is Nothing And e.Band.AppearanceHeader.BackColor <> Color.Empty) Then
                e.Appearance.BackColor = e.Band.AppearanceHeader.BackColor
                e.Info.AllowColoring = True
            End If

        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' The same as the band handler, but for column headers in the customization form.
    ''' </summary>
    Private Sub GV_List_CustomDrawColumnHeader(sender As Object, e As DevExpress.XtraGrid.Views.Grid.ColumnHeaderCustomDrawEventArgs) Handles GV_List.CustomDrawColumnHeader
        Try

            If e.Info.CustomizationForm AndAlso (Not e.Column Is Nothing And e.Column.AppearanceHeader.BackColor <> Color.Empty) Then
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
    ''' Custom-paints the footer cell of each column listed in Columns_To_Bold: a blue fill, an
    ''' Aquamarine inner rectangle and the summary text in bold 10pt Tahoma. Every other footer cell
    ''' keeps default drawing.
    ''' </summary>
    Private Sub GV_List_CustomDrawFooterCell(sender As Object, e As DevExpress.XtraGrid.Views.Grid.FooterCellCustomDrawEventArgs) Handles GV_List.CustomDrawFooterCell

        Try

            ' Exit Try jumps past the End Try, so the cell is left to default drawing.
            If e.Column.Visible = False Then
                Exit Try
            End If

            Dim Columns_To_Bold() As String = {"ΜΚ"}

            If Not Columns_To_Bold.Contains(e.Column.FieldName) Then
                Exit Try
            End If

            ' The default drawing runs first and is then painted over. Shrinking r by one pixel on
            ' each side leaves a 1px blue border around the Aquamarine fill.
            e.DefaultDraw()
            Dim r As Rectangle = e.Bounds
            r.Inflate(-1, -1)

            Using Aquamarine_Font As New Font("Tahoma", 10, FontStyle.Bold)

            e.Graphics.FillRectangle(Brushes.Blue, e.Bounds)

            Select Case e.Column.FieldName
                Case "ΜΚ"
                    Using Aquamarine_Brush As New SolidBrush(Color.Aquamarine)
                        e.Graphics.FillRectangle(Aquamarine_Brush, r)
                    End Using
            End Select

            e.Appearance.Font = Aquamarine_Font
            e.Appearance.DrawString(e.Cache, e.Info.DisplayText, r)
            ' Handled stops the grid from drawing the cell again over this painting.
            e.Handled = True
            End Using

        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' Trims the grid's context menus: the row menu is emptied, and chosen items are taken out of
    ''' the column-header menu.
    ''' </summary>
    Private Sub GV_List_PopupMenuShowing(sender As Object, e As DevExpress.XtraGrid.Views.Grid.PopupMenuShowingEventArgs) Handles GV_List.PopupMenuShowing

        Try

            ' The row menu is cleared only over a real data cell. Negative row handles, such as
            ' group rows, keep their menu.
            If e.MenuType = DevExpress.XtraGrid.Views.Grid.GridMenuType.Row AndAlso Not e.HitInfo.Column Is Nothing AndAlso e.HitInfo.RowHandle > -1 Then

                'Καθαρίζει το menu
                e.Menu.Items.Clear()

            End If

            'Αφαίρεση επιλογών από Column Right Click Menu
            If e.MenuType = DevExpress.XtraGrid.Views.Grid.GridMenuType.Column Then


                ' Removes the auto-sum, best-fit, group-panel, descending-sort, remove-column and
                ' customization entries. Ascending sort and the other entries remain.
                e.Menu.Remove(DevExpress.XtraGrid.Localization.GridStringId.MenuColumnAutoSum)
                e.Menu.Remove(DevExpress.XtraGrid.Localization.GridStringId.MenuColumnBestFit)
                e.Menu.Remove(DevExpress.XtraGrid.Localization.GridStringId.MenuColumnShowGroupPanel)
                e.Menu.Remove(DevExpress.XtraGrid.Localization.GridStringId.MenuColumnSortDescending)
                e.Menu.Remove(DevExpress.XtraGrid.Localization.GridStringId.MenuColumnRemoveColumn)
                e.Menu.Remove(DevExpress.XtraGrid.Localization.GridStringId.MenuColumnColumnCustomization)
                e.Menu.Remove(DevExpress.XtraGrid.Localization.GridStringId.MenuColumnBestFitAllColumns)

            End If

        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' PostEditor pushes the clicked value into the grid, which raises ValidatingEditor and saves
    ''' it on each click instead of when the cell is left.
    ''' </summary>
    Private Sub Col_Grid_Checkbox_Editor_EditValueChanged(sender As Object, e As EventArgs)
        GV_List.PostEditor()
    End Sub

    ''' <summary>
    ''' The same for the spin editor, so each changed order value is validated and saved as it
    ''' changes.
    ''' </summary>
    Private Sub Col_Grid_Spin_Editor_EditValueChanged(sender As Object, e As EventArgs)
        GV_List.PostEditor()
    End Sub

    ''' <summary>
    ''' The only path by which grid edits reach the database. Each editable column has a case that
    ''' checks e.Value and then runs an UPDATE on the focused row's ΜΚ (nr01). Setting e.Valid False
    ''' with ErrorText rejects the value and keeps the editor open, and an early Exit Sub then skips
    ''' the write.
    ''' </summary>
    Private Sub GV_List_ValidatingEditor(sender As Object, e As DevExpress.XtraEditors.Controls.BaseContainerValidateEditorEventArgs) Handles GV_List.ValidatingEditor

        Try

            Dim View As DevExpress.XtraGrid.Views.Base.ColumnView = CType(sender, DevExpress.XtraGrid.Views.Base.ColumnView)
            ' When the grid's edit form raises the event, its args name the column. Otherwise the
            ' focused column is used.
            Dim Col_FieldName As String = If(TryCast(e, DevExpress.XtraGrid.Views.Grid.EditFormValidateEditorEventArgs)?.Column, View.FocusedColumn).FieldName

            Select Case Col_FieldName

                Case "Περιγραφή (Χρήστης)"

                    ' The user description is limited to 100 characters, so a 101-character entry
                    ' is rejected before any query runs.
                    If e.Value.ToString.Length > 100 Then
                        e.Valid = False
                        e.ErrorText = "Μη επιτρεπτή τιμή." & Environment.NewLine &
                              "Το πεδίο υποστηρίζει έως 100 χαρακτήρες (DataBase Restrictions)."
                        Exit Sub
                    End If

                    ' Counts template rows whose catalog name or user name equals the new text.
                    ' Both comparisons pass through Fr_SQL_Escape.
                    Dim Check_For_Dublicate_Names_In_Pegasus_Tables As Long = RETURN_SINGLE_VALUE_LONG("SELECT
								COUNT(*)
							FROM [DEM_DB].m0_pegasus_import_cols
							LEFT JOIN [DEM_DB].m0_pegasus_tables ON m0_pegasus_import_cols.DBCol = m0_pegasus_tables.Peg_ID AND m0_pegasus_tables.TABLE_NAME = 'i00'
							WHERE m0_pegasus_import_cols.Import_Set = '" & LUE_Maketes.EditValue.ToString & "'
							  AND (m0_pegasus_tables.name = '" & Fr_SQL_Escape(e.Value.ToString) & "' OR m0_pegasus_import_cols.name = '" & Fr_SQL_Escape(e.Value.ToString) & "')")

                    Dim Check_For_Dublicate_Names_With_Stoixeia_STX As Integer = 0

                    ' The loaded STX characteristic names are searched only when the database
                    ' found no clash and tracking is on, which is when "Xarakthristika" is loaded.
                    ' The comparison is exact and case-sensitive.
                    If Check_For_Dublicate_Names_In_Pegasus_Tables = 0 AndAlso CHK_Parakolouthei_STX.Checked = True Then

                        Dim Xarakthristi_Row As DataRow

                        For Each Xarakthristi_Row In TMP_DataSet.Tables("Xarakthristika").Rows

                            If Xarakthristi_Row("Χαρακτηριστικά").ToString = e.Value.ToString Then
                                Check_For_Dublicate_Names_With_Stoixeia_STX += 1
                            End If
                        Next

                    End If

                    ' An empty text skips the duplicate rejection and is saved as empty; Delete
                    ' and export then fall back to the catalog description. The STX count is only
                    ' filled when the database count is 0, so at most one of the two messages is
                    ' set.
                    If (Check_For_Dublicate_Names_In_Pegasus_Tables > 0 Or Check_For_Dublicate_Names_With_Stoixeia_STX > 0) And e.Value.ToString <> "" Then
                        e.Valid = False
                        If Check_For_Dublicate_Names_In_Pegasus_Tables > 0 Then
                            e.ErrorText = "Μη επιτρεπτή τιμή." & Environment.NewLine &
                                          "Υπάρχει ίδια περιγραφή σε άλλο πεδίο της Μακέτας."
                        End If
                        If Check_For_Dublicate_Names_With_Stoixeia_STX > 0 Then
                            e.ErrorText = "Μη επιτρεπτή τιμή." & Environment.NewLine &
                                          "Υπάρχει ίδια περιγραφή σε συγκριτικό τεχνικό χαρακτηριστικό της Μακέτας."
                        End If
                        Exit Sub
                    Else
                        ' GET_REM_For_ERP_Update supplies the rest of the SET list after Name, and
                        ' the row is chosen by the focused row's ΜΚ.
                        DATABASE_UPDATE("UPDATE [DEM_DB].m0_pegasus_import_cols SET 
Name = '" & Fr_SQL_Escape(e.Value.ToString) & "', 
" & GET_REM_For_ERP_Update() & "
WHERE nr01 = '" & GV_List.GetRowCellValue(GV_List.FocusedRowHandle, "ΜΚ").ToString & "'")
                    End If

                ' A field the catalog marks mandatory ("1") cannot be unticked by the user. For
                ' any other field, either value is saved.
                Case "Υποχρεωτικό Πεδίο Τιμών (Χρήστης)"

                    Select Case GV_List.GetRowCellValue(GV_List.FocusedRowHandle, "Υποχρεωτικό Πεδίο Τιμών").ToString
                        Case "0"
                            DATABASE_UPDATE("UPDATE [DEM_DB].m0_pegasus_import_cols SET 
Forced_Value = '" & e.Value.ToString & "', 
" & GET_REM_For_ERP_Update() & "
WHERE nr01 = '" & GV_List.GetRowCellValue(GV_List.FocusedRowHandle, "ΜΚ").ToString & "'")
                        Case "1"

                            If e.Value.ToString = "0" Then
                                e.Valid = False
                                e.ErrorText = "Μη επιτρεπτή τιμή." & Environment.NewLine &
                                       "Το πεδίο προβλέπει υποχρεωτική συμπλήρωση τιμής από τον χρήστη (DataBase Restrictions)."
                                Exit Sub
                            Else
                                DATABASE_UPDATE("UPDATE [DEM_DB].m0_pegasus_import_cols SET 
Forced_Value = '" & e.Value.ToString & "', 
" & GET_REM_For_ERP_Update() & "
WHERE nr01 = '" & GV_List.GetRowCellValue(GV_List.FocusedRowHandle, "ΜΚ").ToString & "'")
                            End If

                    End Select

                ' The spin editor has already kept the value within 0..99, so it is written as
                ' given.
                Case "Σειρά Προβολής (Χρήστης)"

                    DATABASE_UPDATE("UPDATE [DEM_DB].m0_pegasus_import_cols SET 
Sort_Order = '" & e.Value.ToString & "', 
" & GET_REM_For_ERP_Update() & "
WHERE nr01 = '" & GV_List.GetRowCellValue(GV_List.FocusedRowHandle, "ΜΚ").ToString & "'")


            End Select

            Exit Sub

        Catch ex As Exception
            DevExpress.XtraEditors.XtraMessageBox.Show("Μη Αναμενόμενο Σφάλμα (GV_List_ValidatingEditor)." & Environment.NewLine &
                            "Σφάλμα: " & ex.Message & " " & If(ex.InnerException Is Nothing, "", ex.InnerException.ToString), "Μήνυμα Σφάλματος", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try

    End Sub

    ''' <summary>
    ''' Adds a catalog field chosen by the user, plus every missing field in its prerequisite chain,
    ''' after rejecting a description that clashes with the template's fields or loaded STX
    ''' characteristics.
    ''' </summary>
    Private Sub BTN_Add_Click(sender As Object, e As EventArgs) Handles BTN_Add.Click

        Try

            ' A template must be selected and have a numeric code, because the code is placed into
            ' the queries below.
            If LUE_Maketes Is Nothing OrElse LUE_Maketes.EditValue Is Nothing OrElse Not IsNumeric(LUE_Maketes.EditValue.ToString) Then
                DevExpress.XtraEditors.XtraMessageBox.Show("Δεν έχετε επιλέξει Μακέτα.", "Μήνυμα Ενημέρωσης", MessageBoxButtons.OK, MessageBoxIcon.Information)
                Exit Sub
            End If

            Dim xibox_input_args As New DevExpress.XtraEditors.XtraInputBoxArgs()

            xibox_input_args.Caption = "Προσθήκη Πεδίου στην Μακέτα"
            xibox_input_args.Prompt = "Πεδίο"
            xibox_input_args.DefaultButtonIndex = 2

            AddHandler xibox_input_args.Showing, AddressOf Args_Showing

            ' Candidates are catalog fields of 'i00' not yet in this template, except 'nr01' and
            ' 'pno', which are never offered. They are sorted by name.
            Dim SQL_Query As String = "SELECT
                    nr01		AS `Κωδικός`,
					Peg_ID		AS `Πεδίο`,
                    Name		AS `Περιγραφή Πεδίου`
                FROM [DEM_DB].m0_Pegasus_Tables
                WHERE Table_Name = 'i00'
				  AND Peg_ID NOT IN ('nr01', 'pno')
				  AND Peg_ID NOT IN ( SELECT dbcol FROM [DEM_DB].m0_pegasus_import_cols WHERE import_set = '" & LUE_Maketes.EditValue.ToString & "' )
				ORDER BY Name"

            If TMP_DataSet.Tables.Contains("Pedia") Then
                TMP_DataSet.Tables.Remove("Pedia")
            End If

            TMP_DataSet.Tables.Add(RETURN_TABLE(SQL_Query, "Pedia"))


            ' Lookup hosted in the input box. The input box returns its ValueMember (Peg_ID), or
            ' Nothing on cancel, or the "" default when OK is pressed with nothing picked.
            Dim LUE_Pedia As New DevExpress.XtraEditors.GridLookUpEdit

            LUE_Pedia.Properties.DisplayMember = "Περιγραφή Πεδίου"
            LUE_Pedia.Properties.ValueMember = "Πεδίο"

            LUE_Pedia.Properties.DataSource = TMP_DataSet.Tables("Pedia")
            LUE_Pedia.Properties.PopulateViewColumns()

            LUE_Pedia.Properties.PopupFormMinSize = New Drawing.Size(410, 200)

            CType(LUE_Pedia.Properties.View, DevExpress.XtraGrid.Views.Grid.GridView).Columns("Κωδικός").Width = 25
            CType(LUE_Pedia.Properties.View, DevExpress.XtraGrid.Views.Grid.GridView).Columns("Πεδίο").Width = 25
            CType(LUE_Pedia.Properties.View, DevExpress.XtraGrid.Views.Grid.GridView).Columns("Περιγραφή Πεδίου").Width = 120

            xibox_input_args.Editor = LUE_Pedia

            xibox_input_args.DefaultResponse = CType("", Object)

            Dim xibox_result As Object = DevExpress.XtraEditors.XtraInputBox.Show(xibox_input_args)

            If xibox_result Is Nothing Then
                Exit Sub
            End If


            If xibox_result.ToString = "" Then
                DevExpress.XtraEditors.XtraMessageBox.Show("Δεν έχετε επιλέξατε κανένα πεδίο", "Μήνυμα Ενημέρωσης", MessageBoxButtons.OK, MessageBoxIcon.Information)
                Exit Sub
            End If

            ' The chosen field's catalog row. Rows(0) throws if the row is missing, and the outer
            ' handler reports it.
            Dim Selected_Row As DataRow = RETURN_TABLE("SELECT * FROM [DEM_DB].m0_pegasus_tables WHERE Table_Name = 'i00' AND Peg_ID = '" & xibox_result.ToString & "'", "").Rows(0)

            Dim To_Add_Pedio_Name As String = Selected_Row("Name").ToString

            ' The same duplicate test as in GV_List_ValidatingEditor, applied to the new field's
            ' catalog name.
            Dim Check_For_Dublicate_Names_In_Pegasus_Tables As Long = RETURN_SINGLE_VALUE_LONG("SELECT
								COUNT(*)
							FROM [DEM_DB].m0_pegasus_import_cols
							LEFT JOIN [DEM_DB].m0_pegasus_tables ON m0_pegasus_import_cols.DBCol = m0_pegasus_tables.Peg_ID AND m0_pegasus_tables.TABLE_NAME = 'i00'
							WHERE m0_pegasus_import_cols.Import_Set = '" & LUE_Maketes.EditValue.ToString & "'
							  AND (m0_pegasus_tables.name = '" & Fr_SQL_Escape(To_Add_Pedio_Name) & "' OR m0_pegasus_import_cols.name = '" & Fr_SQL_Escape(To_Add_Pedio_Name) & "')")

            Dim Check_For_Dublicate_Names_With_Stoixeia_STX As Integer = 0

            If Check_For_Dublicate_Names_In_Pegasus_Tables = 0 AndAlso CHK_Parakolouthei_STX.Checked = True Then

                Dim Xarakthristi_Row As DataRow

                For Each Xarakthristi_Row In TMP_DataSet.Tables("Xarakthristika").Rows

                    If Xarakthristi_Row("Χαρακτηριστικά").ToString = To_Add_Pedio_Name Then
                        Check_For_Dublicate_Names_With_Stoixeia_STX += 1
                    End If
                Next

            End If

            If Check_For_Dublicate_Names_In_Pegasus_Tables > 0 Or Check_For_Dublicate_Names_With_Stoixeia_STX > 0 Then
                If Check_For_Dublicate_Names_In_Pegasus_Tables > 0 Then
                    DevExpress.XtraEditors.XtraMessageBox.Show("Μη επιτρεπτή τιμή." & Environment.NewLine &
                                      "Υπάρχει ίδια περιγραφή σε άλλο πεδίο της Μακέτας.", "Μήνυμα Ενημέρωσης", MessageBoxButtons.OK, MessageBoxIcon.Information)
                End If
                If Check_For_Dublicate_Names_With_Stoixeia_STX > 0 Then
                    DevExpress.XtraEditors.XtraMessageBox.Show("Μη επιτρεπτή τιμή." & Environment.NewLine &
                                      "Υπάρχει ίδια περιγραφή σε συγκριτικό τεχνικό χαρακτηριστικό της Μακέτας.", "Μήνυμα Ενημέρωσης", MessageBoxButtons.OK, MessageBoxIcon.Information)
                End If
                Exit Sub
            Else
                'Κάνω ΥΟ για το προσθαμε και όλα τα prerequisites
                Call Fr_Add_Pedio_And_Inform(xibox_result.ToString, If(Selected_Row("Forced_Value").ToString = "True", "1", "0"), "", "", "")

                ' Connected_SubTable_Check_Before holds "_" when a field has no prerequisite, and
                ' "[DB_TABLE]." followed by a Peg_ID otherwise. The loop below follows that chain
                ' until it reaches "_".
                Dim Prerequisite As String = Selected_Row("Connected_SubTable_Check_Before").ToString


                'Έλεγχος για Prerequisites
                Do Until Prerequisite = "_"

                    ' Read from the row of the previous link before Selected_Row is replaced.
                    ' Trace: A names B, B names C, and C has "_", so the first pass handles B, the
                    ' second handles C, and the loop stops.
                    Dim Connection_Field As String = Selected_Row("Connected_SubTable_Check_Before").ToString.Replace("[DB_TABLE].", "")

                    Selected_Row = RETURN_TABLE("SELECT* FROM [DEM_DB].m0_pegasus_tables WHERE Table_Name = 'i00' AND Peg_ID = '" & Connection_Field & "'", "").Rows(0)

                    Prerequisite = Selected_Row("Connected_SubTable_Check_Before").ToString


                    ' Only links missing from the template are inserted, but the walk goes on past
                    ' existing ones. Each message names the field the user picked
                    ' (LUE_Pedia.Text).
                    If RETURN_SINGLE_VALUE_LONG("SELECT COUNT(*) FROM [DEM_DB].m0_pegasus_import_cols WHERE Import_Set = '" & LUE_Maketes.EditValue.ToString & "' AND DBCol = '" & Connection_Field & "'") = 0 Then
                        Call Fr_Add_Pedio_And_Inform(Selected_Row("Peg_ID").ToString, If(Selected_Row("Forced_Value").ToString = "True", "1", "0"), Selected_Row("Name").ToString, LUE_Pedia.Text, "Required")
                    End If

                Loop

                ' Rereads the template so the grid shows the inserted fields.
                Call Fr_Refresh_List()

            End If

        Catch ex As Exception
            DevExpress.XtraEditors.XtraMessageBox.Show("Μη Αναμενόμενο Σφάλμα (BTN_Add_Click)." & Environment.NewLine &
                            "Σφάλμα: " & ex.Message & " " & If(ex.InnerException Is Nothing, "", ex.InnerException.ToString), "Μήνυμα Σφάλματος", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try

    End Sub

    ''' <summary>
    ''' Gives each input box opened from this form the form's own icon.
    ''' </summary>
    Private Sub Args_Showing(ByVal sender As Object, ByVal e As DevExpress.XtraEditors.XtraMessageShowingArgs)
        CType(e.Form, DevExpress.XtraEditors.XtraForm).Icon = Me.Icon
    End Sub

    ''' <summary>
    ''' Deletes the focused field from the template, unless the catalog marks it mandatory, the
    ''' loaded STX group needs it, or another field in the template lists it as a prerequisite.
    ''' </summary>
    Private Sub BTN_Delete_Click(sender As Object, e As EventArgs) Handles BTN_Delete.Click

        Try

            If LUE_Maketes Is Nothing OrElse LUE_Maketes.EditValue Is Nothing OrElse Not IsNumeric(LUE_Maketes.EditValue.ToString) Then
                DevExpress.XtraEditors.XtraMessageBox.Show("Δεν έχετε επιλέξει Μακέτα.", "Μήνυμα Ενημέρωσης", MessageBoxButtons.OK, MessageBoxIcon.Information)
                Exit Sub
            End If

            ' Exactly one selected row and a valid focused row are required, because the delete
            ' uses the focused row's ΜΚ.
            If GV_List Is Nothing OrElse GV_List.RowCount = 0 OrElse GV_List.SelectedRowsCount <> 1 Or GV_List.FocusedRowHandle < 0 Then
                DevExpress.XtraEditors.XtraMessageBox.Show("Δεν έχετε επιλέξει πεδίο προς διαγραφή.", "Μήνυμα Ενημέρωσης", MessageBoxButtons.OK, MessageBoxIcon.Information)
                Exit Sub
            End If

            ' A field the catalog marks mandatory can never be deleted.
            If GV_List.GetRowCellValue(GV_List.FocusedRowHandle, "Υποχρεωτικό Πεδίο Τιμών").ToString = "1" Then
                DevExpress.XtraEditors.XtraMessageBox.Show("Το πεδίο είναι υποχρεωτικό. Δεν επιτρέπεται η διαγραφή του.", "Μήνυμα Ενημέρωσης", MessageBoxButtons.OK, MessageBoxIcon.Information)
                Exit Sub
            End If

            Dim Selected_Pedio As String = GV_List.GetRowCellValue(GV_List.FocusedRowHandle, "Πεδίο Βάσης").ToString

            ' Each of p9901, p9902, p910 and p911 is tied to one required-value column of the
            ' loaded group row. For example, a non-empty "Απαιτούμενη Οικογένεια Ειδών" blocks
            ' deleting p910.
            If CHK_Parakolouthei_STX.Checked AndAlso TMP_DataSet.Tables.Contains("stoixeia_STX") Then

                Dim Is_Required_Condition As Boolean = False

                If Selected_Pedio = "p9901" And TMP_DataSet.Tables("Stoixeia_STX").Rows(0)("Απαιτούμενη Ομάδα Ειδών").ToString <> "" Then
                    Is_Required_Condition = True
                End If
                If Selected_Pedio = "p9902" And TMP_DataSet.Tables("Stoixeia_STX").Rows(0)("Απαιτούμενη Υποομάδα Ειδών").ToString <> "" Then
                    Is_Required_Condition = True
                End If
                If Selected_Pedio = "p910" And TMP_DataSet.Tables("Stoixeia_STX").Rows(0)("Απαιτούμενη Οικογένεια Ειδών").ToString <> "" Then
                    Is_Required_Condition = True
                End If
                If Selected_Pedio = "p911" And TMP_DataSet.Tables("Stoixeia_STX").Rows(0)("Απαιτούμενη Υποοικογένεια Ειδών").ToString <> "" Then
                    Is_Required_Condition = True
                End If

                If Is_Required_Condition = True Then
                    DevExpress.XtraEditors.XtraMessageBox.Show("Το πεδίο είναι υποχρεωτικό λόγω ενεργοποίησης Συγκριτικών Τεχνικών Χαρακτηριστικών. Δεν επιτρέπεται η διαγραφή του.", "Μήνυμα Ενημέρωσης", MessageBoxButtons.OK, MessageBoxIcon.Information)
                    Exit Sub
                End If

            End If


            ' The user description is preferred in messages, with the catalog description as the
            ' fallback.
            Dim Pedio_Descr_User As String = GV_List.GetRowCellValue(GV_List.FocusedRowHandle, "Περιγραφή (Χρήστης)").ToString

            If Pedio_Descr_User Is Nothing OrElse Pedio_Descr_User = "" Then
                Pedio_Descr_User = GV_List.GetRowCellValue(GV_List.FocusedRowHandle, "Περιγραφή").ToString
            End If

            Dim Pedio_Vasis As String = GV_List.GetRowCellValue(GV_List.FocusedRowHandle, "Πεδίο Βάσης").ToString

            ' Looks up the catalog field whose prerequisite points at this field. If that field is
            ' present in the template, the user must delete it first, which keeps every
            ' prerequisite chain complete.
            Dim Pedio_Xronaka As String = RETURN_SINGLE_VALUE("SELECT Peg_ID FROM [DEM_DB].m0_pegasus_tables WHERE Table_Name = 'i00' AND Connected_SubTable_Check_Before = '[DB_TABLE]." & Pedio_Vasis & "'")

            If Pedio_Xronaka <> "" AndAlso RETURN_SINGLE_VALUE_LONG("SELECT COUNT(*) FROM [DEM_DB].m0_pegasus_import_Cols WHERE Import_Set = '" & LUE_Maketes.EditValue.ToString & "' AND DBCol = '" & Pedio_Xronaka & "'") > 0 Then
                Dim Pedio_Xronaka_Descr As String = RETURN_SINGLE_VALUE("SELECT Name FROM [DEM_DB].m0_pegasus_tables WHERE Table_Name = 'i00' AND Peg_ID = '" & Pedio_Xronaka & "'")
                DevExpress.XtraEditors.XtraMessageBox.Show("Το πεδίο [" & Pedio_Descr_User & "] που επιλέξατε να διαγράψετε, είναι απαιτούμενο για το πεδίο [" & Pedio_Xronaka_Descr & "]. Θα πρέπει να διαγράψετε πρώτα το πεδίο [" & Pedio_Xronaka_Descr & "].", "Μήνυμα Ενημέρωσης", MessageBoxButtons.OK, MessageBoxIcon.Information)
                Exit Sub
            End If

            If DevExpress.XtraEditors.XtraMessageBox.Show("Θέλετε να διαγράψετε το πεδίο [" & Pedio_Descr_User & "] ?", "Μήνυμα Επιβεβαίωσης", MessageBoxButtons.YesNo, MessageBoxIcon.Question) <> DialogResult.Yes Then Exit Sub

            ' Deletes by nr01 and then rereads the grid.
            DATABASE_DELETE("DELETE FROM [DEM_DB].m0_pegasus_import_cols WHERE nr01 = '" & GV_List.GetRowCellValue(GV_List.FocusedRowHandle, "ΜΚ").ToString & "'")

            Call Fr_Refresh_List()

        Catch ex As Exception
            DevExpress.XtraEditors.XtraMessageBox.Show("Μη Αναμενόμενο Σφάλμα (BTN_Delete_Click)." & Environment.NewLine &
                            "Σφάλμα: " & ex.Message & " " & If(ex.InnerException Is Nothing, "", ex.InnerException.ToString), "Μήνυμα Σφάλματος", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try

    End Sub

    ''' <summary>
    ''' Creates a new template: it asks for a unique name of up to 50 characters, inserts the set,
    ''' copies in every catalog-mandatory field, then selects the new template.
    ''' </summary>
    Private Sub BTN_Add_Maketa_Click(sender As Object, e As EventArgs) Handles BTN_Add_Maketa.Click

        Try

            Dim xibox_input_args As New DevExpress.XtraEditors.XtraInputBoxArgs()

            xibox_input_args.Caption = "Προσθήκη Μακέτας"
            xibox_input_args.Prompt = "Περιγραφή"
            xibox_input_args.DefaultButtonIndex = 2

            AddHandler xibox_input_args.Showing, AddressOf Args_Showing

            Dim Editor As New DevExpress.XtraEditors.TextEdit()

            Editor.Properties.MaxLength = 50

            xibox_input_args.Editor = Editor

            xibox_input_args.DefaultResponse = CType("", Object)

            Dim xibox_result As Object = DevExpress.XtraEditors.XtraInputBox.Show(xibox_input_args)

            If xibox_result Is Nothing Then
                Exit Sub
            End If

            If xibox_result.ToString = "" Then
                DevExpress.XtraEditors.XtraMessageBox.Show("Δεν έχετε συμπληρώσει περιγραφή.", "Μήνυμα Ενημέρωσης", MessageBoxButtons.OK, MessageBoxIcon.Information)
                Exit Sub
            End If

            ' A template name must be unique across all templates; the rename handler applies the
            ' same rule.
            If RETURN_SINGLE_VALUE_LONG("SELECT COUNT(*) FROM [DEM_DB].m0_pegasus_import_sets WHERE name = '" & Fr_SQL_Escape(xibox_result.ToString) & "'") > 0 Then
                DevExpress.XtraEditors.XtraMessageBox.Show("Η περιγραφή υπάρχει ήδη σε άλλη Μακέτα", "Μήνυμα Ενημέρωσης", MessageBoxButtons.OK, MessageBoxIcon.Information)
                Exit Sub
            End If


            ' The INSERT and LAST_INSERT_ID run in one batch, which yields the new set's nr01.
            Dim ID As Integer = DATABASE_UPDATE_RETURN_LAST_ID("INSERT INTO [DEM_DB].m0_pegasus_import_sets
				(name, DBTable) VALUES ('" & Fr_SQL_Escape(xibox_result.ToString) & "', 'i00'); SELECT LAST_INSERT_ID();")

            ' Every catalog field of 'i00' with Forced_Value '1' is copied in nr01 order, with
            ' Sort_Order counting 1, 2, 3 and so on, so three forced fields get 1, 2 and 3.
            Dim SQL_Query As String = "SELECT Peg_ID AS `DBCol` FROM [DEM_DB].m0_pegasus_tables WHERE Table_Name = 'i00' AND Forced_Value = '1' ORDER BY nr01"

            If TMP_DataSet.Tables.Contains("Pedia_Forced") Then
                TMP_DataSet.Tables.Remove("Pedia_Forced")
            End If

            TMP_DataSet.Tables.Add(RETURN_TABLE(SQL_Query, "Pedia_Forced"))

            Dim Sort_Order As Integer = 1

            For Each REC As DataRow In TMP_DataSet.Tables("Pedia_Forced").Rows

                DATABASE_UPDATE("INSERT INTO [DEM_DB].m0_pegasus_import_cols
					(Import_Set, DBCol, Forced_Value, Sort_Order, remdate, remtime, remuser, remfdate, remftime, remfuser) VALUES (
'" & ID & "', 
'" & REC("DBCol").ToString & "', 
'1', 
'" & Sort_Order.ToString & "', 
" & GET_REM_For_ERP_Insert() & ")")

                Sort_Order += 1

            Next

            ' The list must be reloaded before the new ID is selected, or the lookup has no row
            ' for it. Selecting it raises EditValueChanged, which loads the grid.
            Call Fr_Refresh_Maketes_List()

            LUE_Maketes.EditValue = ID

        Catch ex As Exception
            DevExpress.XtraEditors.XtraMessageBox.Show("Μη Αναμενόμενο Σφάλμα (BTN_Add_Maketa_Click)." & Environment.NewLine &
                         "Σφάλμα: " & ex.Message & " " & If(ex.InnerException Is Nothing, "", ex.InnerException.ToString), "Μήνυμα Σφάλματος", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try


    End Sub

    ''' <summary>
    ''' Renames the selected template, keeping the name unique and the template selected.
    ''' </summary>
    Private Sub BTN_Rename_Maketa_Click(sender As Object, e As EventArgs) Handles BTN_Rename_Maketa.Click

        Try

            If LUE_Maketes Is Nothing OrElse LUE_Maketes.EditValue Is Nothing OrElse Not IsNumeric(LUE_Maketes.EditValue.ToString) Then
                DevExpress.XtraEditors.XtraMessageBox.Show("Δεν έχετε επιλέξει Μακέτα.", "Μήνυμα Ενημέρωσης", MessageBoxButtons.OK, MessageBoxIcon.Information)
                Exit Sub
            End If

            Dim xibox_input_args As New DevExpress.XtraEditors.XtraInputBoxArgs()

            xibox_input_args.Caption = "Μετονομασία Μακέτας"
            xibox_input_args.Prompt = "Περιγραφή"
            xibox_input_args.DefaultButtonIndex = 2

            AddHandler xibox_input_args.Showing, AddressOf Args_Showing

            Dim Editor As New DevExpress.XtraEditors.TextEdit()

            Editor.Properties.MaxLength = 50

            xibox_input_args.Editor = Editor

            ' The box opens with the current name, so pressing OK unchanged leaves at the equality
            ' check below without a database write.
            xibox_input_args.DefaultResponse = CType(LUE_Maketes.Text, Object)

            Dim xibox_result As Object = DevExpress.XtraEditors.XtraInputBox.Show(xibox_input_args)

            If xibox_result Is Nothing Then
                Exit Sub
            End If

            If xibox_result.ToString = LUE_Maketes.Text Then
                Exit Sub
            End If

            If xibox_result.ToString = "" Then
                DevExpress.XtraEditors.XtraMessageBox.Show("Δεν έχετε συμπληρώσει περιγραφή.", "Μήνυμα Ενημέρωσης", MessageBoxButtons.OK, MessageBoxIcon.Information)
                Exit Sub
            End If

            ' The template itself is excluded, so only another template with the same name blocks
            ' the rename.
            If RETURN_SINGLE_VALUE_LONG("SELECT COUNT(*) FROM [DEM_DB].m0_pegasus_import_sets WHERE name = '" & Fr_SQL_Escape(xibox_result.ToString) & "' AND nr01 <> '" & LUE_Maketes.EditValue.ToString & "'") > 0 Then
                DevExpress.XtraEditors.XtraMessageBox.Show("Η περιγραφή υπάρχει ήδη σε άλλη Μακέτα", "Μήνυμα Ενημέρωσης", MessageBoxButtons.OK, MessageBoxIcon.Information)
                Exit Sub
            End If

            Dim id As String = LUE_Maketes.EditValue.ToString

            DATABASE_UPDATE("UPDATE [DEM_DB].m0_pegasus_import_sets SET name = '" & Fr_SQL_Escape(xibox_result.ToString) & "' WHERE nr01 = '" & id & "'")

            Call Fr_Refresh_Maketes_List()

            ' The selection is restored by code after the list has been rebound.
            LUE_Maketes.EditValue = id

        Catch ex As Exception
            DevExpress.XtraEditors.XtraMessageBox.Show("Μη Αναμενόμενο Σφάλμα (BTN_Rename_Maketa_Click)." & Environment.NewLine &
                         "Σφάλμα: " & ex.Message & " " & If(ex.InnerException Is Nothing, "", ex.InnerException.ToString), "Μήνυμα Σφάλματος", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try


    End Sub

    ''' <summary>
    ''' Deletes the template's field rows first and then the set row, then clears the selection and
    ''' the grid.
    ''' </summary>
    Private Sub BTN_Delete_Maketa_Click(sender As Object, e As EventArgs) Handles BTN_Delete_Maketa.Click

        Try

            If LUE_Maketes Is Nothing OrElse LUE_Maketes.EditValue Is Nothing OrElse Not IsNumeric(LUE_Maketes.EditValue.ToString) Then
                DevExpress.XtraEditors.XtraMessageBox.Show("Δεν έχετε επιλέξει Μακέτα.", "Μήνυμα Ενημέρωσης", MessageBoxButtons.OK, MessageBoxIcon.Information)
                Exit Sub
            End If

            If DevExpress.XtraEditors.XtraMessageBox.Show("Θέλετε να διαγράψετε την Μακέτα [" & LUE_Maketes.Text & "] ?", "Μήνυμα Επιβεβαίωσης", MessageBoxButtons.YesNo, MessageBoxIcon.Question) <> DialogResult.Yes Then Exit Sub

            DATABASE_DELETE("DELETE FROM [DEM_DB].m0_pegasus_import_cols WHERE Import_Set = '" & LUE_Maketes.EditValue.ToString & "'")
            DATABASE_DELETE("DELETE FROM [DEM_DB].m0_pegasus_import_sets WHERE nr01 = '" & LUE_Maketes.EditValue.ToString & "'")

            ' Clearing EditValue means the resulting refresh leaves at Fr_Refresh_List's Nothing
            ' guard.
            LUE_Maketes.EditValue = Nothing

            Call Fr_Refresh_Maketes_List()

            ' Unbinding the grid and dropping "Pedia_Maketas" makes the export guard see no
            ' fields.
            Grid_List.DataSource = Nothing

            If TMP_DataSet.Tables.Contains("Pedia_Maketas") Then
                TMP_DataSet.Tables.Remove("Pedia_Maketas")
            End If

        Catch ex As Exception
            DevExpress.XtraEditors.XtraMessageBox.Show("Μη Αναμενόμενο Σφάλμα (BTN_Delete_Click)." & Environment.NewLine &
                            "Σφάλμα: " & ex.Message & " " & If(ex.InnerException Is Nothing, "", ex.InnerException.ToString), "Μήνυμα Σφάλματος", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try

    End Sub

    ''' <summary>
    ''' Writes the selected template to an .xlsx file. The headers are field descriptions, and when
    ''' STX tracking is on, the characteristics follow, with one row holding the group's required
    ''' values.
    ''' </summary>
    Private Sub BTN_Xls_Export_Click(sender As Object, e As EventArgs) Handles BTN_Xls_Export.Click

        Try

            If Not TMP_DataSet.Tables.Contains("Pedia_Maketas") OrElse TMP_DataSet.Tables("Pedia_Maketas").Rows.Count < 1 Then
                DevExpress.XtraEditors.XtraMessageBox.Show("Η επιλεγμένη Μακέτα δεν έχει κανένα πεδίο", "Μήνυμα Ενημέρωσης", MessageBoxButtons.OK, MessageBoxIcon.Information)
                Exit Sub
            End If

            'Δημιουργούμε ένα dummy grid control GV_Export στο οποίο και αντιγράφουμε τις εγγραφές
            Dim Grid_Export As New DevExpress.XtraGrid.GridControl()
            Grid_Export.Visible = False


            Dim GV_Export As DevExpress.XtraGrid.Views.Grid.GridView

            Dim myView1 As New DevExpress.XtraGrid.Views.Grid.GridView()
            myView1.Name = "Export_View"

            GV_Export = myView1

            Grid_Export.MainView = GV_Export

            ' The hidden grid is placed on the form for the export. The Finally below removes and
            ' disposes it on every exit, including the early Exit Sub lines.
            Me.Controls.Add(Grid_Export)

            Try

            'Διαβάζει τις εγγραφές
            Call Fr_Refresh_List()


            ' Each field becomes a string column headed by its user description, or its catalog
            ' description when that is empty. Without STX tracking the table has headers but no
            ' rows.
            Dim Table_Export As New DataTable
            Table_Export.TableName = "Table_STX"

            For Each REC As DataRow In TMP_DataSet.Tables("Pedia_Maketas").Rows

                Dim ColumnName As String = If(REC("Περιγραφή (Χρήστης)").ToString = "", REC("Περιγραφή").ToString, REC("Περιγραφή (Χρήστης)").ToString)

                ' A repeated header stops the export, because a DataTable refuses duplicate column
                ' names.
                If Table_Export.Columns.Contains(ColumnName) Then
                    DevExpress.XtraEditors.XtraMessageBox.Show("Αδύνατη Εξαγωγή Μακέτας." & Environment.NewLine &
                                    "Το πεδίο [" & ColumnName & "] υπάρχει πολλαπλές φορές.", "Μήνυμα Ενημέρωσης", MessageBoxButtons.OK, MessageBoxIcon.Information)
                    Exit Sub
                End If

                Table_Export.Columns.Add(ColumnName, GetType(String))

            Next

            'Αν ο χρήστης επιλέξει να παρακολουθήσει τα στοιχεία ΣΤΧ προσθέτει στο table_Export τα πεδία του ΣΤΧ
            If CHK_Parakolouthei_STX.Checked = True AndAlso TMP_DataSet.Tables.Contains("Xarakthristika") AndAlso TMP_DataSet.Tables.Contains("Stoixeia_STX") Then

                For Each REC_XARAK As DataRow In TMP_DataSet.Tables("Xarakthristika").Rows

                    If Table_Export.Columns.Contains(REC_XARAK("Χαρακτηριστικά").ToString) Then
                        DevExpress.XtraEditors.XtraMessageBox.Show("Αδύνατη Εξαγωγή Μακέτας." & Environment.NewLine &
                                    "Το πεδίο [" & REC_XARAK("Χαρακτηριστικά").ToString & "] υπάρχει πολλαπλές φορές.", "Μήνυμα Ενημέρωσης", MessageBoxButtons.OK, MessageBoxIcon.Information)
                        Exit Sub
                    End If

                    Table_Export.Columns.Add(REC_XARAK("Χαρακτηριστικά").ToString, GetType(String))

                Next

                ' The single data row puts each non-empty required value into the column headed
                ' "Ομάδα", "Υποομάδα", "Οικογένεια" or "Υποοικογένεια".
                Dim ΗSTX As DataRow = TMP_DataSet.Tables("Stoixeia_STX").Rows(0)
                Dim New_Export As DataRow = Table_Export.NewRow

                If ΗSTX("Απαιτούμενη Ομάδα Ειδών").ToString <> "" Then
                    New_Export("Ομάδα") = ΗSTX("Απαιτούμενη Ομάδα Ειδών").ToString
                End If

                If ΗSTX("Απαιτούμενη Υποομάδα Ειδών").ToString <> "" Then
                    New_Export("Υποομάδα") = ΗSTX("Απαιτούμενη Υποομάδα Ειδών").ToString
                End If

                If ΗSTX("Απαιτούμενη Οικογένεια Ειδών").ToString <> "" Then
                    New_Export("Οικογένεια") = ΗSTX("Απαιτούμενη Οικογένεια Ειδών").ToString
                End If

                If ΗSTX("Απαιτούμενη Υποοικογένεια Ειδών").ToString <> "" Then
                    New_Export("Υποοικογένεια") = ΗSTX("Απαιτούμενη Υποοικογένεια Ειδών").ToString
                End If

                Table_Export.Rows.Add(New_Export)
            End If

            'Δημιουργούμε στο Grid_Export, με βάση το table_Export, τα Column Headers
            GV_Export.PopulateColumns(Table_Export)

            'Πέρνει τα record
            Grid_Export.DataSource = Table_Export

            'Ενέργειες για να εμφανιστούν οι γραμμές
            GV_Export.OptionsPrint.AutoWidth = False
            ' Print AutoWidth is turned off and columns are best-fitted so that the WYSIWYG export
            ' keeps readable widths.
            GV_Export.BestFitColumns()


            Dim SaveFileDialog As New DevExpress.XtraEditors.XtraSaveFileDialog

            With SaveFileDialog

                .Filter = "Excel Documents (.xlsx)|*.xlsx"
                .Title = "Αποθήκευση Αρχείου"
                .InitialDirectory = Environment.GetFolderPath(Environment.SpecialFolder.Desktop)

            End With

            With SaveFileDialog

                ' Writes the file only when the user confirms a path, as a fixed sheet with
                ' sorting and filtering turned off.
                If .ShowDialog() = Windows.Forms.DialogResult.OK Then

                    'Μορφοποίηση
                    Dim xlsOptions As New DevExpress.XtraPrinting.XlsxExportOptionsEx With {
                        .SheetName = "Μακέτα Εισαγωγής Δεδομένων",
                        .AllowSortingAndFiltering = DevExpress.Utils.DefaultBoolean.False,
                        .ExportType = DevExpress.Export.ExportType.WYSIWYG
                    }

                    'Αποθηκεύει το αρχείο στο GV_Export
                    GV_Export.ExportToXlsx(.FileName, xlsOptions)

                End If

                ' When the file exists, the user may open it. The path is quoted so names with
                ' spaces reach the shell whole.
                If Check_File_Exists(.FileName) Then
                    If DevExpress.XtraEditors.XtraMessageBox.Show("Επιτυχής εξαγωγή δεδομένων." & Environment.NewLine & "Θέλετε να ανοίξετε το αρχείο ?", "Μήνυμα Επιβεβαίωσης", MessageBoxButtons.YesNo, MessageBoxIcon.Question) = DialogResult.Yes Then
                        Diagnostics.Process.Start(ControlChars.Quote & .FileName & ControlChars.Quote)
                    End If
                End If

            End With

            Finally
                Me.Controls.Remove(Grid_Export)
                Grid_Export.Dispose()
            End Try

        Catch ex As Exception
            DevExpress.XtraEditors.XtraMessageBox.Show("Μη Αναμενόμενο Σφάλμα (BTN_Xls_Export_Click)." & Environment.NewLine &
                            "Σφάλμα: " & ex.Message & " " & If(ex.InnerException Is Nothing, "", ex.InnerException.ToString), "Μήνυμα Σφάλματος", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try

    End Sub

    ''' <summary>
    ''' Also reached from LUE_Maketes_EditValueChanged by PerformClick, which is why its error text
    ''' names that handler.
    ''' </summary>
    Private Sub BTN_Refresh_Pedia_List_Click(sender As Object, e As EventArgs) Handles BTN_Refresh_Pedia_List.Click

        Try

            Call Fr_Refresh_List()

        Catch ex As Exception
            DevExpress.XtraEditors.XtraMessageBox.Show("Μη Αναμενόμενο Σφάλμα (LUE_Maketes_EditValueChanged)." & Environment.NewLine &
                            "Σφάλμα: " & ex.Message & " " & If(ex.InnerException Is Nothing, "", ex.InnerException.ToString), "Μήνυμα Σφάλματος", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

    ''' <summary>
    ''' Runs before the checkbox changes. The Select Case True/False blocks split user changes from
    ''' programmatic ones using Checked_From_User. A user tick picks a group, checks for clashes,
    ''' adds required fields and saves Omada_STX. A user untick asks and saves '-1'. A programmatic
    ''' tick does nothing, and a programmatic untick only clears the STX state.
    ''' </summary>
    Private Sub CHK_Parakolouthei_STX_EditValueChanging(sender As Object, e As DevExpress.XtraEditors.Controls.ChangingEventArgs) Handles CHK_Parakolouthei_STX.EditValueChanging

        Try

            Dim bChck As Boolean = CBool(e.NewValue)

            Select Case bChck

                Case True

                    Select Case True

                        ' Matches only when the new value is True and Checked_From_User is True. A
                        ' programmatic tick matches no case and passes through unchanged.
                        Case bChck = Checked_From_User
                            If LUE_Maketes Is Nothing OrElse LUE_Maketes.EditValue Is Nothing OrElse Not IsNumeric(LUE_Maketes.EditValue.ToString) Then
                                DevExpress.XtraEditors.XtraMessageBox.Show("Δεν έχετε επιλέξει Μακέτα.", "Μήνυμα Ενημέρωσης", MessageBoxButtons.OK, MessageBoxIcon.Information)
                                e.Cancel = True
                                Exit Sub
                            End If

                            Dim xibox_input_args As New DevExpress.XtraEditors.XtraInputBoxArgs()

                            xibox_input_args.Caption = "Επιλογή Ομάδας Συγκριτικών Τεχνικών Χαρακτηριστικών"
                            xibox_input_args.Prompt = "Ομάδα"
                            xibox_input_args.DefaultButtonIndex = 2

                            AddHandler xibox_input_args.Showing, AddressOf Args_Showing

                            ' Lists every group with its four required values, with IFNULL turning
                            ' missing joins into empty text.
                            Dim SQL_Query_STX As String = "SELECT
							i54.nr01	AS `Κωδικός`,
							i54.p02		AS `Περιγραφή`,
							IFNULL(i21.p00, '')	AS `Απαιτούμενη Ομάδα Ειδών`,
							IFNULL(i22.p00, '')	AS `Απαιτούμενη Υποομάδα Ειδών`,
							IFNULL(i29.p00, '')	AS `Απαιτούμενη Οικογένεια Ειδών`,
							IFNULL(i30.p00, '')	AS `Απαιτούμενη ΥποΟικογένεια Ειδών`

						FROM [PEG_DB].i54
						LEFT JOIN [PEG_DB].i21 ON i54.p010 = i21.nr01
						LEFT JOIN [PEG_DB].i22 ON i54.p011 = i22.nr01
						LEFT JOIN [PEG_DB].i29 ON i54.p012 = i29.nr01
						LEFT JOIN [PEG_DB].i30 ON i54.p013 = i30.nr01"

                            If TMP_DataSet.Tables.Contains("STX") Then
                                TMP_DataSet.Tables.Remove("STX")
                            End If

                            TMP_DataSet.Tables.Add(RETURN_TABLE(SQL_Query_STX, "STX"))

                            Dim LUE_STX As New DevExpress.XtraEditors.GridLookUpEdit

                            LUE_STX.Properties.DisplayMember = "Περιγραφή"
                            LUE_STX.Properties.ValueMember = "Κωδικός"

                            LUE_STX.Properties.DataSource = TMP_DataSet.Tables("STX")
                            LUE_STX.Properties.PopulateViewColumns()

                            LUE_STX.Properties.PopupFormMinSize = New Drawing.Size(1000, 200)

                            CType(LUE_STX.Properties.View, DevExpress.XtraGrid.Views.Grid.GridView).Columns("Κωδικός").Width = 30
                            CType(LUE_STX.Properties.View, DevExpress.XtraGrid.Views.Grid.GridView).Columns("Περιγραφή").Width = 90
                            CType(LUE_STX.Properties.View, DevExpress.XtraGrid.Views.Grid.GridView).Columns("Απαιτούμενη Ομάδα Ειδών").Width = 90
                            CType(LUE_STX.Properties.View, DevExpress.XtraGrid.Views.Grid.GridView).Columns("Απαιτούμενη Υποομάδα Ειδών").Width = 90
                            CType(LUE_STX.Properties.View, DevExpress.XtraGrid.Views.Grid.GridView).Columns("Απαιτούμενη Οικογένεια Ειδών").Width = 90
                            CType(LUE_STX.Properties.View, DevExpress.XtraGrid.Views.Grid.GridView).Columns("Απαιτούμενη ΥποΟικογένεια Ειδών").Width = 90

                            xibox_input_args.Editor = LUE_STX

                            xibox_input_args.DefaultResponse = CType("", Object)

                            Dim xibox_result As Object = DevExpress.XtraEditors.XtraInputBox.Show(xibox_input_args)

                            ' e.Cancel keeps the box unticked whenever the choice is cancelled or
                            ' empty.
                            If xibox_result Is Nothing Then
                                e.Cancel = True
                                Exit Sub
                            End If


                            If xibox_result.ToString = "" Then
                                DevExpress.XtraEditors.XtraMessageBox.Show("Δεν έχετε επιλέξατε καμία ομάδα.", "Μήνυμα Ενημέρωσης", MessageBoxButtons.OK, MessageBoxIcon.Information)
                                e.Cancel = True
                                Exit Sub
                            End If

                            ' The chosen group is loaded first so that its characteristic names
                            ' can be compared with the template.
                            Call Fr_Load_Stoixeia_STX(xibox_result.ToString)

                            Dim Xarakthristi_Row As DataRow

                            'Κάνουμε comparing τα ονόματα των στοιχείων που θα προστεθούν Upon Checking ΣΤΧ με τα υπάρχοντα... Αν καποίο έχει ίδιο όνομα με αυτά που θα προστεθούν από το ΣΤΧ τότα σταματάει στο 1ο που θα δεί.
                            For Each Xarakthristi_Row In TMP_DataSet.Tables("Xarakthristika").Rows

                                Dim Xarakthristi_Name As String = Xarakthristi_Row("Χαρακτηριστικά").ToString

                                If RETURN_SINGLE_VALUE_LONG("SELECT
    								COUNT(*)
	    						FROM [DEM_DB].m0_pegasus_import_cols
		    					LEFT JOIN [DEM_DB].m0_pegasus_tables ON m0_pegasus_import_cols.DBCol = m0_pegasus_tables.Peg_ID AND m0_pegasus_tables.TABLE_NAME = 'i00'
			    				WHERE m0_pegasus_import_cols.Import_Set = '" & LUE_Maketes.EditValue.ToString & "'
				    			  AND (m0_pegasus_tables.name = '" & Fr_SQL_Escape(Xarakthristi_Name) & "' OR m0_pegasus_import_cols.name = '" & Fr_SQL_Escape(Xarakthristi_Name) & "')") > 0 Then

                                    DevExpress.XtraEditors.XtraMessageBox.Show("Η ομάδα που επιλέξατε περιέχει χαρακτηριστικό με περιγραφή [" & Xarakthristi_Name & "] την οποία έχετε ορίσει ήδη σε άλλο πεδίο." & Environment.NewLine &
                                                    "Αν θέλετε να χρησιμοποιήσετε την ομάδα που επιλέξατε, τροποποιήστε πρώτα την υφιστάμενη περιγραφή.", "Μήνυμα Ενημέρωσης", MessageBoxButtons.OK, MessageBoxIcon.Information)
                                    ' A characteristic name already used by a field cancels the
                                    ' tick and drops the group just loaded.
                                    e.Cancel = True
                                    Call Fr_Unload_STX()
                                    Exit Sub
                                End If
                            Next

                            'Για να δούμε αν υπάρχουν προ-απαιτούμενα που πρέπει να προστεθούν
                            Dim Stoixeio_STX As DataRow() = TMP_DataSet.Tables("STX").Select("[Κωδικός] = '" & xibox_result.ToString & "'")

                            'Αν υπάρχει προ-απαιτούμενο τότε επιβάλουμε όπως μπεί αυτόματα... Προσσοχή στην default τιμή....
                            If Stoixeio_STX(0)("Απαιτούμενη Ομάδα Ειδών").ToString <> "" Then
                                ' For each non-empty required value, the matching field is added
                                ' if missing, as non-mandatory ('0') at order 99, with the "STX"
                                ' message.
                                If RETURN_SINGLE_VALUE_LONG("SELECT COUNT(*) FROM [DEM_DB].m0_pegasus_import_cols WHERE Import_Set = '" & LUE_Maketes.EditValue.ToString & "' AND DBCol = 'p9901'") = 0 Then
                                    Call Fr_Add_Pedio_And_Inform("p9901", "0", "Ομάδα", "", "STX")
                                End If
                            End If

                            If Stoixeio_STX(0)("Απαιτούμενη Υποομάδα Ειδών").ToString <> "" Then
                                If RETURN_SINGLE_VALUE_LONG("SELECT COUNT(*) FROM [DEM_DB].m0_pegasus_import_cols WHERE Import_Set = '" & LUE_Maketes.EditValue.ToString & "' AND DBCol = 'p9902'") = 0 Then
                                    Call Fr_Add_Pedio_And_Inform("p9902", "0", "Υποομάδα", "", "STX")
                                End If
                            End If

                            If Stoixeio_STX(0)("Απαιτούμενη Οικογένεια Ειδών").ToString <> "" Then
                                If RETURN_SINGLE_VALUE_LONG("SELECT COUNT(*) FROM [DEM_DB].m0_pegasus_import_cols WHERE Import_Set = '" & LUE_Maketes.EditValue.ToString & "' AND DBCol = 'p910'") = 0 Then
                                    Call Fr_Add_Pedio_And_Inform("p910", "0", "Οικογένεια", "", "STX")
                                End If
                            End If

                            If Stoixeio_STX(0)("Απαιτούμενη ΥποΟικογένεια Ειδών").ToString <> "" Then
                                If RETURN_SINGLE_VALUE_LONG("SELECT COUNT(*) FROM [DEM_DB].m0_pegasus_import_cols WHERE Import_Set = '" & LUE_Maketes.EditValue.ToString & "' AND DBCol = 'p911'") = 0 Then
                                    Call Fr_Add_Pedio_And_Inform("p911", "0", "ΥποΟικογένεια", "", "STX")
                                End If
                            End If

                            ' Saving the code means the next Fr_Refresh_List, including the one
                            ' just below, reloads this group and ticks the box.
                            DATABASE_UPDATE("UPDATE [DEM_DB].m0_pegasus_import_sets SET Omada_STX = '" & xibox_result.ToString & "' WHERE nr01 = '" & LUE_Maketes.EditValue.ToString & "'")

                            Call Fr_Refresh_List()

                    End Select

                Case False

                    Select Case False

                        ' Select Case False matches when bChck = Checked_From_User is False. With
                        ' bChck False, that happens only when Checked_From_User is True, meaning
                        ' the user unticked. Yes saves '-1' and clears the state, and No cancels
                        ' the change.
                        Case bChck = Checked_From_User

                            If DevExpress.XtraEditors.XtraMessageBox.Show("Θέλετε να απενεργοποιήσετε την παρακολούθηση Συγκριτικών Τεχνικών Χαρακτηριστικών από την Μακέτα [" & LUE_Maketes.Text & "] ?", "Μήνυμα Επιβεβαίωσης", MessageBoxButtons.YesNo, MessageBoxIcon.Question) = DialogResult.Yes Then
                                DATABASE_UPDATE("UPDATE [DEM_DB].m0_pegasus_import_sets SET Omada_STX = '-1' WHERE nr01 = '" & LUE_Maketes.EditValue.ToString & "'")
                                Call Fr_Unload_STX()
                            Else
                                e.Cancel = True
                            End If
                        ' Reached when Checked_From_User is False, so an untick by Fr_Refresh_List
                        ' only clears the loaded STX tables and labels.
                        Case Else
                            Call Fr_Unload_STX()

                    End Select

            End Select

        Catch ex As Exception
            DevExpress.XtraEditors.XtraMessageBox.Show("Μη Αναμενόμενο Σφάλμα (CHK_Parakolouthei_STX_CheckedChanged)." & Environment.NewLine &
                            "Σφάλμα: " & ex.Message & " " & If(ex.InnerException Is Nothing, "", ex.InnerException.ToString), "Μήνυμα Σφάλματος", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try

    End Sub

    ''' <summary>
    ''' Drops both STX tables and blanks the three labels. Code that reads "Xarakthristika" or
    ''' "Stoixeia_STX" checks for them, or reads them only while the checkbox is ticked.
    ''' </summary>
    Private Sub Fr_Unload_STX()
        If TMP_DataSet.Tables.Contains("Stoixeia_STX") Then
            TMP_DataSet.Tables.Remove("Stoixeia_STX")
        End If

        If TMP_DataSet.Tables.Contains("Xarakthristika") Then
            TMP_DataSet.Tables.Remove("Xarakthristika")
        End If

        LAB_STX_Omada.Text = ""
        LAB_STX_Pedia.Text = ""
        LAB_STX_Xarakthristika.Text = ""
    End Sub

    ''' <summary>
    ''' Inserts one field row into the selected template at Sort_Order 99. Msg_Info "STX" or
    ''' "Required" chooses the message, and any other value, such as BTN_Add_Click's "", inserts
    ''' silently. Errors are shown here and not rethrown, so a caller's loop continues.
    ''' </summary>
    Private Sub Fr_Add_Pedio_And_Inform(DBCol As String, Forced_Value As String, Name_To_Add As String, Name2 As String, Msg_Info As String)
        Try

            DATABASE_UPDATE("INSERT INTO [DEM_DB].m0_pegasus_import_cols
				(Import_Set, DBCol, Forced_Value, Sort_Order, remdate, remtime, remuser, remfdate, remftime, remfuser) VALUES (
'" & LUE_Maketes.EditValue.ToString & "', 
'" & DBCol & "', 
'" & Forced_Value & "', 
'99', 
" & GET_REM_For_ERP_Insert() & ")")

            If Msg_Info = "STX" Then
                DevExpress.XtraEditors.XtraMessageBox.Show("Απαιτείται προσθήκη του πεδίου [" & Name_To_Add & "]. Προστέθηκε αυτόματα.", "Μήνυμα Ενημέρωσης", MessageBoxButtons.OK, MessageBoxIcon.Information)
            End If

            If Msg_Info = "Required" Then
                DevExpress.XtraEditors.XtraMessageBox.Show("Το πεδίο [" & Name_To_Add & "] είναι προ-απαιτούμενο για το πεδίο [" & Name2 & "] που επίλέξατε. Προσθέτηκε αυτόματα.", "Μήνυμα Ενημέρωσης", MessageBoxButtons.OK, MessageBoxIcon.Information)
            End If


        Catch ex As Exception
            DevExpress.XtraEditors.XtraMessageBox.Show("Μη Αναμενόμενο Σφάλμα (Fr_Add_Pedio_And_Inform)." & Environment.NewLine &
                            "Σφάλμα: " & ex.Message & " " & If(ex.InnerException Is Nothing, "", ex.InnerException.ToString), "Μήνυμα Σφάλματος", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

    ''' <summary>
    ''' Loads one STX group's row into "Stoixeia_STX" and its characteristics into "Xarakthristika",
    ''' fills the three labels and returns the group row.
    ''' </summary>
    Private Function Fr_Load_Stoixeia_STX(Kwd_Omadas_STX As String) As DataRow

        Dim SQL_Query As String = "SELECT
				i54.nr01	AS `Κωδικός`,
				i54.p02		AS `Περιγραφή`,
				IFNULL(i21.p00, '')	AS `Απαιτούμενη Ομάδα Ειδών`,
				IFNULL(i22.p00, '')	AS `Απαιτούμενη Υποομάδα Ειδών`,
				IFNULL(i29.p00, '')	AS `Απαιτούμενη Οικογένεια Ειδών`,
				IFNULL(i30.p00, '')	AS `Απαιτούμενη ΥποΟικογένεια Ειδών`

			FROM [PEG_DB].i54
			LEFT JOIN [PEG_DB].i21 ON i54.p010 = i21.nr01
			LEFT JOIN [PEG_DB].i22 ON i54.p011 = i22.nr01
			LEFT JOIN [PEG_DB].i29 ON i54.p012 = i29.nr01
			LEFT JOIN [PEG_DB].i30 ON i54.p013 = i30.nr01
			WHERE i54.nr01 = '" & Kwd_Omadas_STX & "'"

        If TMP_DataSet.Tables.Contains("Stoixeia_STX") Then
            TMP_DataSet.Tables.Remove("Stoixeia_STX")
        End If

        TMP_DataSet.Tables.Add(RETURN_TABLE(SQL_Query, "Stoixeia_STX"))

        ' Rows(0) throws when the code matches no group, and the caller's handler reports it.
        Dim Row_Stoixeia_STX As DataRow = TMP_DataSet.Tables("Stoixeia_STX").Rows(0)

        LAB_STX_Omada.Text = "[" & Row_Stoixeia_STX("Περιγραφή").ToString & "]"

        ' Joins the non-empty required values. For example, group "G" and family "F" give "[Ομάδα]
        ' με Τιμή 'G' & [Οικογένεια] με Τιμή 'F'".
        LAB_STX_Pedia.Text = If(Row_Stoixeia_STX("Απαιτούμενη Ομάδα Ειδών").ToString <> "", "[Ομάδα] με Τιμή '" & Row_Stoixeia_STX("Απαιτούμενη Ομάδα Ειδών").ToString & "'", "") &
            If(Row_Stoixeia_STX("Απαιτούμενη Υποομάδα Ειδών").ToString <> "", " & [Υποομάδα] με Τιμή '" & Row_Stoixeia_STX("Απαιτούμενη Υποομάδα Ειδών").ToString & "'", "") &
            If(Row_Stoixeia_STX("Απαιτούμενη Οικογένεια Ειδών").ToString <> "", " & [Οικογένεια] με Τιμή '" & Row_Stoixeia_STX("Απαιτούμενη Οικογένεια Ειδών").ToString & "'", "") &
            If(Row_Stoixeia_STX("Απαιτούμενη ΥποΟικογένεια Ειδών").ToString <> "", " & [ΥποΟικογένεια] με Τιμή '" & Row_Stoixeia_STX("Απαιτούμενη ΥποΟικογένεια Ειδών").ToString & "'", "")

        ' The LEFT JOINs mean a group without characteristics still yields one row, whose name
        ' IFNULL turns into empty text. Names come back ordered by i53.tax.
        SQL_Query = "SELECT
				ifnull(i53.p02, '') AS `Χαρακτηριστικά`
			FROM [PEG_DB].i54											/* i54 = Ομάδες Συγκριτικών Χαρακτηριστικών */
			LEFT JOIN i55 ON i54.nr01=i55.p01							/* i55 = Συγκριτικά Χαρακτηριστικά Ανά Ομάδα */
			LEFT JOIN i53 ON i55.p02=i53.p01							/* i53 = Συγκριτικά Χαρακτηριστικά Ειδών */
			WHERE i54.nr01 = '" & Kwd_Omadas_STX & "'
            ORDER BY i53.tax"

        If TMP_DataSet.Tables.Contains("Xarakthristika") Then
            TMP_DataSet.Tables.Remove("Xarakthristika")
        End If

        TMP_DataSet.Tables.Add(RETURN_TABLE(SQL_Query, "Xarakthristika"))

        LAB_STX_Xarakthristika.Text = ""

        ' Lists the names in the label, each followed by two spaces.
        For Each Xarakthristiko As DataRow In TMP_DataSet.Tables("Xarakthristika").Rows
            LAB_STX_Xarakthristika.Text &= Xarakthristiko("Χαρακτηριστικά").ToString & "  "
        Next

        Fr_Load_Stoixeia_STX = Row_Stoixeia_STX
    End Function

    ''' <summary>
    ''' Doubles backslashes and single quotes for the string literals built above, and turns Nothing
    ''' into "". For example, O'B\x becomes O''B\\x.
    ''' </summary>
    Private Function Fr_SQL_Escape(Value As String) As String
        If Value Is Nothing Then Return ""
        Return Value.Replace("\", "\\").Replace("'", "''")
    End Function

    ''' <summary>
    ''' The form is disposed as it closes, so this instance cannot be shown again.
    ''' </summary>
    Private Sub Apothikh_Eidh_Import_Maketes_FormClosing(sender As Object, e As FormClosingEventArgs) Handles MyBase.FormClosing
        Me.Dispose()
    End Sub
End Class
