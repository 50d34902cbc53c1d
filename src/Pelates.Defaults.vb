' Prepares the customer list form's editors when it loads: it hides the ribbon's toolbar customize
' item, gives the image checkbox its pictures, registers the in-place editors with Grid_List and
' routes each editor's EditValueChanged to a shared handler for its kind. It then runs a fixed run
' of queries through RETURN_TABLE and stores each result in TMP_DataSet under its own name, first
' dropping any table already held under that name. The four filter check lists get a blank '0' row
' and start with every code ticked. The grid lookups bind to their own tables. Fr_Load_Row_Filters
' is called last, and any exception ends the run with an error box.
Imports DevExpress.XtraEditors
Imports DevExpress.XtraEditors.Controls
Imports DevExpress.XtraEditors.Repository

Partial Public Class Pelates
    Inherits DevExpress.XtraEditors.XtraForm

#Region "Variables"

#End Region

#Region "Form Initial Loading"

    ''' <summary>
    ''' Called during form load; everything runs inside a single Try, so a failing query leaves
    ''' every editor after it unbound and skips Fr_Load_Row_Filters.
    ''' </summary>
    Private Sub Fr_Load_Default()

        Try

            Me.RibbonControl1.ShowToolbarCustomizeItem = False

            ' One image each for the checked, unchecked and grayed states; the grayed state is the
            ' third, indeterminate state of the checkbox.
            Me.Col_Grid_Image_Checkbox.ImageOptions.ImageChecked = My.Resources.apply_16x16
            Me.Col_Grid_Image_Checkbox.ImageOptions.ImageUnchecked = My.Resources.cancel_16x16
            Me.Col_Grid_Image_Checkbox.ImageOptions.ImageGrayed = My.Resources.question_16x16
            Col_Grid_Image_Checkbox.CheckBoxOptions.Style = CType(3, CheckBoxStyle)

            ' Only editors added to the grid's RepositoryItems can serve as in-place editors for
            ' its columns; each lookup is added further down, once its data source is set.
            Me.Grid_List.RepositoryItems.Add(Me.Col_Grid_Image_Checkbox)
            Me.Grid_List.RepositoryItems.Add(Me.Col_Grid_Checkbox)

            ' All five grid lookups, plus the right-click lookup on the next group, share
            ' Col_Grid_LUE_Editor_EditValueChanged, so that handler runs for whichever of them
            ' changed.
            AddHandler Me.Col_Grid_LUE_DOY.EditValueChanged, AddressOf Col_Grid_LUE_Editor_EditValueChanged

            AddHandler Me.Col_Grid_LUE_Timokatalogos.EditValueChanged, AddressOf Col_Grid_LUE_Editor_EditValueChanged
            AddHandler Me.Col_Grid_LUE_Tropos_Eisprakshs.EditValueChanged, AddressOf Col_Grid_LUE_Editor_EditValueChanged

            AddHandler Me.Col_Grid_LUE_Kathgoria1.EditValueChanged, AddressOf Col_Grid_LUE_Editor_EditValueChanged
            AddHandler Me.Col_Grid_LUE_Kathgoria2.EditValueChanged, AddressOf Col_Grid_LUE_Editor_EditValueChanged

            ' Unlike the others, Right_Click_LUE_True_False is bound to its data below but is
            ' never added to Grid_List.RepositoryItems here.
            AddHandler Me.Right_Click_LUE_True_False.EditValueChanged, AddressOf Col_Grid_LUE_Editor_EditValueChanged

            AddHandler Me.Col_Grid_Checkbox.EditValueChanged, AddressOf Col_Grid_Checkbox_Editor_EditValueChanged

            ' Thirteen text editors share Col_Grid_Text_Editor_EditValueChanged, so a new text
            ' column needs one more AddHandler line here to get the same handling.
            AddHandler Me.Col_Grid_Text_Epwnymia.EditValueChanged, AddressOf Col_Grid_Text_Editor_EditValueChanged
            AddHandler Me.Col_Grid_Text_Diakritiko.EditValueChanged, AddressOf Col_Grid_Text_Editor_EditValueChanged
            AddHandler Me.Col_Grid_Text_Epwnymo.EditValueChanged, AddressOf Col_Grid_Text_Editor_EditValueChanged
            AddHandler Me.Col_Grid_Text_Onoma.EditValueChanged, AddressOf Col_Grid_Text_Editor_EditValueChanged
            AddHandler Me.Col_Grid_Text_Epaggelma.EditValueChanged, AddressOf Col_Grid_Text_Editor_EditValueChanged
            AddHandler Me.Col_Grid_Text_AFM.EditValueChanged, AddressOf Col_Grid_Text_Editor_EditValueChanged
            AddHandler Me.Col_Grid_Text_Dieythynsh.EditValueChanged, AddressOf Col_Grid_Text_Editor_EditValueChanged
            AddHandler Me.Col_Grid_Text_TK.EditValueChanged, AddressOf Col_Grid_Text_Editor_EditValueChanged
            AddHandler Me.Col_Grid_Text_Perioxh.EditValueChanged, AddressOf Col_Grid_Text_Editor_EditValueChanged
            AddHandler Me.Col_Grid_Text_thl1.EditValueChanged, AddressOf Col_Grid_Text_Editor_EditValueChanged
            AddHandler Me.Col_Grid_Text_thl2.EditValueChanged, AddressOf Col_Grid_Text_Editor_EditValueChanged
            AddHandler Me.Col_Grid_Text_Fax.EditValueChanged, AddressOf Col_Grid_Text_Editor_EditValueChanged
            AddHandler Me.Col_Grid_Text_Email.EditValueChanged, AddressOf Col_Grid_Text_Editor_EditValueChanged

            ' The spin editor has a handler of its own, separate from the text and lookup
            ' handlers.
            AddHandler Me.Col_Grid_Spin_Orio_Pistwshs.EditValueChanged, AddressOf Col_Grid_Spin_Editor_EditValueChanged

            '─────────────────────────────────────────────────────────────────Fill DataSets From DB───────────────────────────────────────────────────────────────────────────

            'Fill Timokatalogos DataSet
            Dim SQL_QUERY As String = "SELECT
					'0'				AS `Κωδικός`,
					' '				AS `Τιμοκατάλογος`
				UNION SELECT
					p01				AS `Κωδικός`,
					p02				AS `Τιμοκατάλογος`
				FROM [PEG_DB].i23
				ORDER BY `Τιμοκατάλογος`"
            ' DataTableCollection.Add throws if a table with the same name is already present, so
            ' each block removes the old table first; this makes a second call of this method
            ' replace the tables instead of failing.
            If TMP_DataSet.Tables.Contains("Timokatalogos") Then TMP_DataSet.Tables.Remove("Timokatalogos")
            ' The lookup on the next lines finds the table by name, so RETURN_TABLE's second
            ' argument must end up as the table's TableName, or Tables("Timokatalogos") returns
            ' Nothing.
            TMP_DataSet.Tables.Add(RETURN_TABLE(SQL_QUERY, "Timokatalogos"))
            ' The query's first SELECT adds a row with code '0' and a blank name beside the real
            ' price lists. UNION also drops any duplicate rows.
            REP_CHK_Timokatalogos.SelectAllItemCaption = "(Επιλογή Όλων)"
            REP_CHK_Timokatalogos.DisplayMember = "Τιμοκατάλογος"
            REP_CHK_Timokatalogos.ValueMember = "Κωδικός"
            REP_CHK_Timokatalogos.DataSource = TMP_DataSet.Tables("Timokatalogos")
            REP_CHK_Timokatalogos.GetItems()
            ' Every code, '0' included, is gathered and joined with commas, so the filter opens
            ' with all entries ticked; codes 0, 3 and 7 give the EditValue "0,3,7".
            Dim checked_values As List(Of Object) = (From rw In TMP_DataSet.Tables("Timokatalogos") Select rw("Κωδικός")).ToList
            CHK_Timokatalogos.EditValue = String.Join(",", checked_values)

            'Fill Tropos Eisprakshs Dataset
            SQL_QUERY = "SELECT
					'0'				AS `Κωδικός`,
					' '				AS `Τρόπος Είσπραξης`
				UNION SELECT
					nr01			AS `Κωδικός`,
					p01				AS `Τρόπος Είσπραξης`
				FROM [PEG_DB].a14
				ORDER BY `Τρόπος Είσπραξης`"
            If TMP_DataSet.Tables.Contains("Tropos_Eisprakshs") Then TMP_DataSet.Tables.Remove("Tropos_Eisprakshs")
            TMP_DataSet.Tables.Add(RETURN_TABLE(SQL_QUERY, "Tropos_Eisprakshs"))
            REP_Tropos_Eisprakshs.SelectAllItemCaption = "(Επιλογή Όλων)"
            REP_Tropos_Eisprakshs.DisplayMember = "Τρόπος Είσπραξης"
            REP_Tropos_Eisprakshs.ValueMember = "Κωδικός"
            REP_Tropos_Eisprakshs.DataSource = TMP_DataSet.Tables("Tropos_Eisprakshs")
            REP_Tropos_Eisprakshs.GetItems()
            checked_values.Clear()
            checked_values = (From rw In TMP_DataSet.Tables("Tropos_Eisprakshs") Select rw("Κωδικός")).ToList
            ' The same pattern repeats for each filter: bind the check list, then tick every code
            ' it holds, the blank '0' row included.
            CHK_Tropos_Eisprakshs.EditValue = String.Join(",", checked_values)

            'Fill Kathgoria Pelatwn 1 DataSet
            SQL_QUERY = "SELECT
					'0'						AS `Κωδικός`,
					' '						AS `Κατηγορία 1`
				UNION SELECT
					p01						AS `Κωδικός`,
					p02						AS `Κατηγορία 1`
				FROM [PEG_DB].a03
				ORDER BY `Κατηγορία 1`"
            If TMP_DataSet.Tables.Contains("Kathgoria_Pelatwn_1") Then TMP_DataSet.Tables.Remove("Kathgoria_Pelatwn_1")
            TMP_DataSet.Tables.Add(RETURN_TABLE(SQL_QUERY, "Kathgoria_Pelatwn_1"))
            REP_CHK_Kathgoria_1.SelectAllItemCaption = "(Επιλογή Όλων)"
            REP_CHK_Kathgoria_1.DisplayMember = "Κατηγορία 1"
            REP_CHK_Kathgoria_1.ValueMember = "Κωδικός"
            REP_CHK_Kathgoria_1.DataSource = TMP_DataSet.Tables("Kathgoria_Pelatwn_1")
            REP_CHK_Kathgoria_1.GetItems()
            checked_values.Clear()
            checked_values = (From rw In TMP_DataSet.Tables("Kathgoria_Pelatwn_1") Select rw("Κωδικός")).ToList
            CHK_Kathgoria_1.EditValue = String.Join(",", checked_values)

            'Fill Kathgoria Pelatwn 2 DataSet
            ' Customer category 2 (a01.p04) is kept in a04, as the grid's own lookup below reads it.
            SQL_QUERY = "SELECT
					'0'					AS `Κωδικός`,
					' '					AS `Κατηγορία 2`
				UNION SELECT
					p01					AS `Κωδικός`,
					p02					AS `Κατηγορία 2`
				FROM [PEG_DB].a04
				ORDER BY `Κατηγορία 2`"
            ' This table's name is the Greek column caption, not a Latin-letter name like the
            ' other tables; the Contains, Remove and both lookups below must keep using exactly
            ' this string.
            If TMP_DataSet.Tables.Contains("Κατηγορία 2") Then TMP_DataSet.Tables.Remove("Κατηγορία 2")
            TMP_DataSet.Tables.Add(RETURN_TABLE(SQL_QUERY, "Κατηγορία 2"))
            REP_CHK_Kathgoria_2.SelectAllItemCaption = "(Επιλογή Όλων)"
            REP_CHK_Kathgoria_2.DisplayMember = "Κατηγορία 2"
            REP_CHK_Kathgoria_2.ValueMember = "Κωδικός"
            REP_CHK_Kathgoria_2.DataSource = TMP_DataSet.Tables("Κατηγορία 2")
            REP_CHK_Kathgoria_2.GetItems()
            checked_values.Clear()
            checked_values = (From rw In TMP_DataSet.Tables("Κατηγορία 2") Select rw("Κωδικός")).ToList
            CHK_Kathgoria_2.EditValue = String.Join(",", checked_values)

            'Fill DOY DataSet Grid
            SQL_QUERY = "SELECT
					'0'				AS `Κωδικός`,
					' '				AS `Δ.Ο.Υ`
				UNION SELECT
					p02				AS `Κωδικός`,
					p01				AS `Δ.Ο.Υ`
				FROM [PEG_DB].d40
				ORDER BY `Δ.Ο.Υ`"
            If TMP_DataSet.Tables.Contains("DOY_Grid_REP") Then TMP_DataSet.Tables.Remove("DOY_Grid_REP")
            TMP_DataSet.Tables.Add(RETURN_TABLE(SQL_QUERY, "DOY_Grid_REP"))

            ' In this query the code comes from p02 and the name from p01, the reverse of the
            ' other tables, so ValueMember points at p02's values.
            Col_Grid_LUE_DOY.DataSource = TMP_DataSet.Tables("DOY_Grid_REP")
            Col_Grid_LUE_DOY.ValueMember = "Κωδικός"
            Col_Grid_LUE_DOY.DisplayMember = "Δ.Ο.Υ"

            Me.Grid_List.RepositoryItems.Add(Me.Col_Grid_LUE_DOY)

            'Fill Timokatalogos DataSet Grid
            SQL_QUERY = "SELECT
					p01				AS `Κωδικός`,
					p02				AS `Τιμοκατάλογος`
				FROM [PEG_DB].i23
				ORDER BY `Τιμοκατάλογος`"
            ' Unlike the filter tables and the category lookups, the price list and collection
            ' method grid lookups have no '0' blank row, so a cell cannot pick an empty entry from
            ' their lists.
            If TMP_DataSet.Tables.Contains("Timokatalogos_Grid_REP") Then TMP_DataSet.Tables.Remove("Timokatalogos_Grid_REP")
            TMP_DataSet.Tables.Add(RETURN_TABLE(SQL_QUERY, "Timokatalogos_Grid_REP"))

            Col_Grid_LUE_Timokatalogos.DataSource = TMP_DataSet.Tables("Timokatalogos_Grid_REP")
            Col_Grid_LUE_Timokatalogos.ValueMember = "Κωδικός"
            Col_Grid_LUE_Timokatalogos.DisplayMember = "Τιμοκατάλογος"

            Me.Grid_List.RepositoryItems.Add(Me.Col_Grid_LUE_Timokatalogos)

            'Fill Tropos_Eisprakshs DataSet Grid
            SQL_QUERY = "SELECT
					nr01			AS `Κωδικός`,
					p01				AS `Τρόπος Είσπραξης`
				FROM [PEG_DB].a14
				ORDER BY `Τρόπος Είσπραξης`"
            ' This table is kept apart from Tropos_Eisprakshs, which holds the same rows plus the
            ' blank '0' row, so the grid lookup and the filter list each bind their own DataTable.
            If TMP_DataSet.Tables.Contains("Tropos_Eisprakshs_Grid_REP") Then TMP_DataSet.Tables.Remove("Tropos_Eisprakshs_Grid_REP")
            TMP_DataSet.Tables.Add(RETURN_TABLE(SQL_QUERY, "Tropos_Eisprakshs_Grid_REP"))

            Col_Grid_LUE_Tropos_Eisprakshs.DataSource = TMP_DataSet.Tables("Tropos_Eisprakshs_Grid_REP")
            Col_Grid_LUE_Tropos_Eisprakshs.ValueMember = "Κωδικός"
            Col_Grid_LUE_Tropos_Eisprakshs.DisplayMember = "Τρόπος Είσπραξης"

            Me.Grid_List.RepositoryItems.Add(Me.Col_Grid_LUE_Tropos_Eisprakshs)

            'Fill Kathgoria1 DataSet Grid
            SQL_QUERY = "SELECT
					'0'			AS `Κωδικός`,
					' '			AS `Κατηγορία 1`
				UNION SELECT
					p01			AS `Κωδικός`,
					p02			AS `Κατηγορία 1`
				FROM [PEG_DB].a03
				ORDER BY `Κατηγορία 1`"
            ' This query matches the one for Kathgoria_Pelatwn_1, but it goes into its own table,
            ' so the grid lookup does not share a DataTable object with the filter list.
            If TMP_DataSet.Tables.Contains("Kathgoria1_Grid_REP") Then TMP_DataSet.Tables.Remove("Kathgoria1_Grid_REP")
            TMP_DataSet.Tables.Add(RETURN_TABLE(SQL_QUERY, "Kathgoria1_Grid_REP"))

            Col_Grid_LUE_Kathgoria1.DataSource = TMP_DataSet.Tables("Kathgoria1_Grid_REP")
            Col_Grid_LUE_Kathgoria1.ValueMember = "Κωδικός"
            Col_Grid_LUE_Kathgoria1.DisplayMember = "Κατηγορία 1"

            Me.Grid_List.RepositoryItems.Add(Me.Col_Grid_LUE_Kathgoria1)

            'Fill Kathgoria2 DataSet Grid
            SQL_QUERY = "SELECT
					'0'			AS `Κωδικός`,
					' '			AS `Κατηγορία 2`
				UNION SELECT
					p01			AS `Κωδικός`,
					p02			AS `Κατηγορία 2`
				FROM [PEG_DB].a04
				ORDER BY `Κατηγορία 2`"
            ' Category 2 follows the same split: Kathgoria2_Grid_REP for the grid, and the table
            ' named by the Greek caption for the filter.
            If TMP_DataSet.Tables.Contains("Kathgoria2_Grid_REP") Then TMP_DataSet.Tables.Remove("Kathgoria2_Grid_REP")
            TMP_DataSet.Tables.Add(RETURN_TABLE(SQL_QUERY, "Kathgoria2_Grid_REP"))

            Col_Grid_LUE_Kathgoria2.DataSource = TMP_DataSet.Tables("Kathgoria2_Grid_REP")
            Col_Grid_LUE_Kathgoria2.ValueMember = "Κωδικός"
            Col_Grid_LUE_Kathgoria2.DisplayMember = "Κατηγορία 2"

            Me.Grid_List.RepositoryItems.Add(Me.Col_Grid_LUE_Kathgoria2)

            'Fill Right_Click_TF DataSet Grid
            SQL_QUERY = "SELECT
					'1'			AS `Κωδικός`,
					'Ενεργό'	AS `Τιμή`
				UNION SELECT
					'0'			AS `Κωδικός`,
					'Ανενεργό'	AS `Τιμή`"
            ' This query reads no table and returns two literal rows: code '1' shown as active and
            ' code '0' shown as inactive. The codes are strings, not numbers.
            If TMP_DataSet.Tables.Contains("Right_Click_TF") Then TMP_DataSet.Tables.Remove("Right_Click_TF")
            TMP_DataSet.Tables.Add(RETURN_TABLE(SQL_QUERY, "Right_Click_TF"))

            Right_Click_LUE_True_False.DataSource = TMP_DataSet.Tables("Right_Click_TF")
            Right_Click_LUE_True_False.ValueMember = "Κωδικός"
            Right_Click_LUE_True_False.DisplayMember = "Τιμή"

            ' Fr_Load_Row_Filters runs only after every table above has loaded; an exception
            ' anywhere above skips it.
            Call Fr_Load_Row_Filters()

        Catch ex As Exception
            ' The message shows the outer exception's Message but the inner exception's full
            ' ToString, so a wrapped failure also shows its type and stack trace.
            XtraMessageBox.Show("Μη Αναμενόμενο Σφάλμα (Fr_Load_Default)." & ControlChars.NewLine & "Σφάλμα: " & ex.Message & " " & If(ex.InnerException IsNot Nothing, ex.InnerException.ToString, ""), "Μήνυμα Σφάλματος", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try

    End Sub

#End Region

End Class
