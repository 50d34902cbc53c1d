' Prepares the markup form's grid editors, filter lists and right-click lookup when the form
' loads. Fr_Load_Default wires the repository editors' EditValueChanged events to shared handlers.
' It then loads four lookup tables and the active/inactive table into TMP_DataSet through
' RETURN_TABLE, and binds each to its editor. For the four lookup lists it also pre-ticks every
' entry. Only after all tables are in place does it call Fr_Load_Row_Filters and then
' Fr_Load_Eidh_Markup_Settings, and any exception stops the remaining steps and is shown in a
' Greek error dialog.
Imports DevExpress.Utils
Imports System.Data
Imports DevExpress.XtraGrid.Views.Base
Imports DevExpress.XtraGrid.Views.Grid
Imports DevExpress.XtraGrid.Columns
Imports DevExpress.XtraEditors.Repository
Imports DevExpress.XtraEditors
Imports DevExpress.XtraGrid
Imports DevExpress.XtraBars
Imports DevExpress.XtraBars.Ribbon
Imports DevExpress.XtraPrinting
Imports DevExpress.XtraSplashScreen
Partial Public Class Eidh_markup
    Inherits DevExpress.XtraEditors.XtraForm

    ''' <summary>
    ''' Builds every lookup in sequence, so a failure in one query leaves the later lists and the
    ''' two closing calls unrun.
    ''' </summary>
    Private Sub Fr_Load_Default()
        Try
            RibbonControl1.ShowToolbarCustomizeItem = False

            'Checkboxes
            Col_Grid_Image_Checkbox.ImageOptions.ImageChecked = My.Resources.apply_16x16
            ' The checked, unchecked and grayed images cover all three states of the image
            ' checkbox column.
            Col_Grid_Image_Checkbox.ImageOptions.ImageUnchecked = My.Resources.cancel_16x16
            Col_Grid_Image_Checkbox.ImageOptions.ImageGrayed = My.Resources.question_16x16
            Col_Grid_Image_Checkbox.CheckBoxOptions.Style = DevExpress.XtraEditors.Controls.CheckBoxStyle.SvgToggle1
            ' Grid columns can use these repository items only once they are registered in the
            ' grid's RepositoryItems collection.
            Grid_List.RepositoryItems.Add(Col_Grid_Image_Checkbox)
            Grid_List.RepositoryItems.Add(Col_Grid_Checkbox)

            'Right Click Translator
            AddHandler Right_Click_LUE_True_False.EditValueChanged, AddressOf Col_Grid_LUE_Editor_EditValueChanged
            'Checkboxes
            AddHandler Col_Grid_Checkbox.EditValueChanged, AddressOf Col_Grid_Checkbox_Editor_EditValueChanged
            'Given Values
            AddHandler Col_Grid_Spin_Timh_Kostous.EditValueChanged, AddressOf Col_Grid_Spin_Editor_EditValueChanged
            ' All eight spin editors, covering the four price columns and the three markups, route
            ' to one shared handler instead of one per column.
            AddHandler Col_Grid_Spin_Timh_Agoras.EditValueChanged, AddressOf Col_Grid_Spin_Editor_EditValueChanged
            AddHandler Col_Grid_Spin_Timh_Yperxondrikhs.EditValueChanged, AddressOf Col_Grid_Spin_Editor_EditValueChanged
            AddHandler Col_Grid_Spin_Timh_Xondrikhs.EditValueChanged, AddressOf Col_Grid_Spin_Editor_EditValueChanged
            AddHandler Col_Grid_Spin_Timh_Lianikhs.EditValueChanged, AddressOf Col_Grid_Spin_Editor_EditValueChanged
            AddHandler Col_Grid_Spin_Markup_L.EditValueChanged, AddressOf Col_Grid_Spin_Editor_EditValueChanged
            AddHandler Col_Grid_Spin_Markup_X.EditValueChanged, AddressOf Col_Grid_Spin_Editor_EditValueChanged
            AddHandler Col_Grid_Spin_Markup_Y.EditValueChanged, AddressOf Col_Grid_Spin_Editor_EditValueChanged

            'Load Suppliers Options
            Dim SQL As String = "SELECT
            				'0'						AS `Κωδικός`,
            				' '						AS `Προμηθευτής`
            			UNION SELECT
            				nr01					AS `Κωδικός`,
            				p19						AS `Προμηθευτής`
            			FROM [PEG_DB].a00
            			ORDER BY `Προμηθευτής`"
            ' DataSet.Tables.Add throws on a duplicate table name, so removing the old table first
            ' lets this routine run again without failing.
            If TMP_DataSet.Tables.Contains("Promhtheytes") Then TMP_DataSet.Tables.Remove("Promhtheytes")
            TMP_DataSet.Tables.Add(RETURN_TABLE(SQL, "Promhtheytes"))

            ' Each lookup query unions a row with code '0' and a blank name, so every list offers
            ' an empty entry alongside the real suppliers.
            REP_CHK_Promhtheytes.SelectAllItemCaption = "(Επιλογή Όλων)"
            REP_CHK_Promhtheytes.DisplayMember = "Προμηθευτής"
            REP_CHK_Promhtheytes.ValueMember = "Κωδικός"
            REP_CHK_Promhtheytes.DataSource = TMP_DataSet.Tables("Promhtheytes")
            ' GetItems fills the item list from the data source just bound, after DisplayMember
            ' and ValueMember are set.
            REP_CHK_Promhtheytes.GetItems()

            ' Reads every code in the table, including the added '0' row.
            Dim selectedCodes As List(Of Object) = TMP_DataSet.Tables("Promhtheytes") _
            .AsEnumerable() _
            .Select(Function(rw) rw("Κωδικός")) _
            .ToList()

            ' Joining all codes ticks every item by default; for codes 0, 5 and 7 the value
            ' becomes "0,5,7".
            CHK_Promhtheytes.EditValue = String.Join(",", selectedCodes)
            'Show Manufacturers Info
            SQL = "SELECT
					'0'						AS `Κωδικός`,
					' '						AS `Κατασκευαστής`
				UNION SELECT
					p01						AS `Κωδικός`,
					p02						AS `Κατασκευαστής`
				FROM [PEG_DB].i49
				ORDER BY `Κατασκευαστής`"
            ' Manufacturers follow the same remove, load, bind and select-all steps as suppliers.
            If TMP_DataSet.Tables.Contains("Kataskeyasths") Then TMP_DataSet.Tables.Remove("Kataskeyasths")
            TMP_DataSet.Tables.Add(RETURN_TABLE(SQL, "Kataskeyasths"))

            REP_CHK_Kataskeyastes.SelectAllItemCaption = "(Επιλογή Όλων)"
            REP_CHK_Kataskeyastes.DisplayMember = "Κατασκευαστής"
            REP_CHK_Kataskeyastes.ValueMember = "Κωδικός"
            REP_CHK_Kataskeyastes.DataSource = TMP_DataSet.Tables("Kataskeyasths")
            REP_CHK_Kataskeyastes.GetItems()

            ' The list is emptied before the new query's codes replace it, so the manufacturer
            ' codes are not mixed with supplier codes.
            selectedCodes.Clear()
            selectedCodes = TMP_DataSet.Tables("Kataskeyasths") _
            .AsEnumerable() _
            .Select(Function(rw) rw("Κωδικός")) _
            .ToList()

            ' Starts with all manufacturers, including the blank one, ticked.
            CHK_Kataskeyastes.EditValue = String.Join(",", selectedCodes)

            'Show Type of Products Info
            SQL = "SELECT
					'0'						AS `Κωδικός`,
					' '						AS `Τύπος Είδους`
				UNION SELECT
					p01						AS `Κωδικός`,
					p02						AS `Τύπος Είδους`
				FROM [PEG_DB].i10
				ORDER BY `Τύπος Είδους`"
            ' Item types repeat the same pattern with their own table name, so the entries in
            ' TMP_DataSet stay separate.
            If TMP_DataSet.Tables.Contains("Typos_Eidous") Then TMP_DataSet.Tables.Remove("Typos_Eidous")
            TMP_DataSet.Tables.Add(RETURN_TABLE(SQL, "Typos_Eidous"))

            REP_CHK_Typoi_Eidwn.SelectAllItemCaption = "(Επιλογή Όλων)"
            REP_CHK_Typoi_Eidwn.DisplayMember = "Τύπος Είδους"
            REP_CHK_Typoi_Eidwn.ValueMember = "Κωδικός"
            REP_CHK_Typoi_Eidwn.DataSource = TMP_DataSet.Tables("Typos_Eidous")
            REP_CHK_Typoi_Eidwn.GetItems()

            selectedCodes.Clear()
            selectedCodes = TMP_DataSet.Tables("Typos_Eidous") _
            .AsEnumerable() _
            .Select(Function(rw) rw("Κωδικός")) _
            .ToList()

            ' Starts with all item types ticked.
            CHK_Typoi_Eidwn.EditValue = String.Join(",", selectedCodes)

            'Show Group Info
            SQL = "SELECT
					'0'				AS `Κωδικός`,
					' '				AS `Ομάδα`
				UNION SELECT
					nr01			AS `Κωδικός`,
					p00				AS `Ομάδα`
				FROM [PEG_DB].i21
				ORDER BY `Ομάδα`"
            ' Groups take their code from nr01, like suppliers, rather than p01.
            If TMP_DataSet.Tables.Contains("Omada") Then TMP_DataSet.Tables.Remove("Omada")
            TMP_DataSet.Tables.Add(RETURN_TABLE(SQL, "Omada"))

            REP_CHK_Omades_Eidwn.SelectAllItemCaption = "(Επιλογή Όλων)"
            REP_CHK_Omades_Eidwn.DisplayMember = "Ομάδα"
            REP_CHK_Omades_Eidwn.ValueMember = "Κωδικός"
            REP_CHK_Omades_Eidwn.DataSource = TMP_DataSet.Tables("Omada")
            REP_CHK_Omades_Eidwn.GetItems()

            selectedCodes.Clear()
            selectedCodes = TMP_DataSet.Tables("Omada") _
            .AsEnumerable() _
            .Select(Function(rw) rw("Κωδικός")) _
            .ToList()

            ' Starts with all groups ticked.
            CHK_Omades_Eidwn.EditValue = String.Join(",", selectedCodes)

            'Options for Initializing Grid
            '-----------------------------
            SQL = "SELECT
					'1'			AS `Κωδικός`,
					'Ενεργό'	AS `Τιμή`
				UNION SELECT
					'0'			AS `Κωδικός`,
					'Ανενεργό'	AS `Τιμή`"
            ' This table has two fixed rows, code '1' for active and '0' for inactive, with both
            ' codes as strings.
            If TMP_DataSet.Tables.Contains("Right_Click_TF") Then TMP_DataSet.Tables.Remove("Right_Click_TF")
            TMP_DataSet.Tables.Add(RETURN_TABLE(SQL, "Right_Click_TF"))

            'Yes/No
            Right_Click_LUE_True_False.DataSource = TMP_DataSet.Tables("Right_Click_TF")
            ' The lookup stores the string code and displays the Greek label.
            Right_Click_LUE_True_False.ValueMember = "Κωδικός"
            Right_Click_LUE_True_False.DisplayMember = "Τιμή"

            ' Row filters load only after every lookup table exists in TMP_DataSet.
            Fr_Load_Row_Filters()

            ' Saved markup settings are applied last, after editors and filters are set up.
            Fr_Load_Eidh_Markup_Settings()

        Catch ex As Exception
            ' The dialog shows the inner exception's full text when there is one, or nothing extra
            ' otherwise.
            XtraMessageBox.Show("Μη Αναμενόμενο Σφάλμα (Fr_Load_Default)." &
                    vbNewLine & "Σφάλμα: " & ex.Message & " " & If(ex.InnerException IsNot Nothing, ex.InnerException.ToString, ""), "Μήνυμα Σφάλματος",
                    MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub
End Class
