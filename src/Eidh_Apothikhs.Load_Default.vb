' Sets up the inventory item form's editors and lookup data once, before the grid is used. It
' first styles the ribbon, the rich-text export and the image checkbox, and registers repository
' items in Grid_List. It then attaches shared EditValueChanged handlers to the lookup, checkbox,
' text and spin editors, and a dedicated handler to the rich-text editor. Next it runs one query
' per lookup through RETURN_TABLE and stores each result in TMP_DataSet under a fixed name. Those
' tables feed the REP_CHK_* filter combos and the Col_Grid_LUE_* grid lookups, and the method ends
' by calling Fr_Load_Row_Filters. Every step sits in one Try, so the first exception skips all the
' steps after it.
Imports System.Data.SqlClient
Imports DevExpress.XtraEditors
Imports DevExpress.XtraEditors.Controls
Imports DevExpress.XtraEditors.Repository
Imports DevExpress.XtraGrid.Views.Base
Imports DevExpress.XtraGrid.Views.Grid
Imports DevExpress.XtraPdfViewer.Commands
Imports DevExpress.XtraPrinting

Partial Public Class Eidh_Apothikhs
    Inherits XtraForm

    ''' <summary>
    ''' Meant to run once per form instance. The table blocks can run again because each removes its
    ''' old table first, but AddHandler does not check for duplicates. A second call would attach
    ''' every handler again, and each edit would then fire its handler twice.
    ''' </summary>
    Private Sub Fr_Load_Default() 'Default Form load Settings
        Try
            ' Hides the ribbon's toolbar customize item, so users cannot change the quick access
            ' toolbar from it.
            RibbonControl1.ShowToolbarCustomizeItem = False
            ' Inline CSS export writes style attributes on each HTML element rather than in a
            ' separate style block, so exported rich-text cells keep their formatting when the
            ' HTML is copied elsewhere.
            Col_Grid_RichEdit_Synoptikh_Perigrafh_GR.OptionsExport.Html.CssPropertiesExportType = DevExpress.XtraRichEdit.Export.Html.CssPropertiesExportType.Inline

            ' The checked, unchecked and grayed images cover the three check states: true, false
            ' and indeterminate.
            Col_Grid_Image_Checkbox.ImageOptions.ImageChecked = My.Resources.apply_16x16
            Col_Grid_Image_Checkbox.ImageOptions.ImageUnchecked = My.Resources.cancel_16x16
            Col_Grid_Image_Checkbox.ImageOptions.ImageGrayed = My.Resources.question_16x16
            Col_Grid_Image_Checkbox.CheckBoxOptions.Style = CheckBoxStyle.SvgCheckBox2
            ' A repository item in Grid_List.RepositoryItems is owned by the grid and can be
            ' assigned as a column editor there.
            Grid_List.RepositoryItems.Add(Col_Grid_Image_Checkbox)

            Grid_List.RepositoryItems.Add(Col_Grid_Checkbox)

            ' All lookup editors share one handler, which receives the editor as sender.
            ' Right_Click_LUE_True_False is wired here too, although this method never adds it to
            ' Grid_List.
            AddHandler Col_Grid_LUE_Promhteyths.EditValueChanged, AddressOf Col_Grid_LUE_Editor_EditValueChanged
            AddHandler Col_Grid_LUE_FPA_Pososto.EditValueChanged, AddressOf Col_Grid_LUE_Editor_EditValueChanged
            AddHandler Col_Grid_LUE_Mon_Metrhshs.EditValueChanged, AddressOf Col_Grid_LUE_Editor_EditValueChanged
            AddHandler Col_Grid_LUE_Dey_Mon_Metrhshs.EditValueChanged, AddressOf Col_Grid_LUE_Editor_EditValueChanged
            AddHandler Col_Grid_LUE_Typos_Eidous.EditValueChanged, AddressOf Col_Grid_LUE_Editor_EditValueChanged
            AddHandler Col_Grid_LUE_Kataskeyasths.EditValueChanged, AddressOf Col_Grid_LUE_Editor_EditValueChanged
            AddHandler Col_Grid_LUE_Omada.EditValueChanged, AddressOf Col_Grid_LUE_Editor_EditValueChanged
            AddHandler Col_Grid_LUE_YpoOmada.EditValueChanged, AddressOf Col_Grid_LUE_Editor_EditValueChanged
            AddHandler Col_Grid_LUE_Oikogeneia.EditValueChanged, AddressOf Col_Grid_LUE_Editor_EditValueChanged
            AddHandler Col_Grid_LUE_YpoOikogeneia.EditValueChanged, AddressOf Col_Grid_LUE_Editor_EditValueChanged
            AddHandler Right_Click_LUE_True_False.EditValueChanged, AddressOf Col_Grid_LUE_Editor_EditValueChanged

            ' The plain checkbox has its own handler, separate from the image checkbox, which gets
            ' no handler here.
            AddHandler Col_Grid_Checkbox.EditValueChanged, AddressOf Col_Grid_Checkbox_Editor_EditValueChanged

            ' Text, spin and rich-text editors each get a handler matched to their editor type, so
            ' each family can read its value in its own way.
            AddHandler Col_Grid_Text_Antistoixia.EditValueChanged, AddressOf Col_Grid_Text_Editor_EditValueChanged
            AddHandler Col_Grid_Text_Perigrafh.EditValueChanged, AddressOf Col_Grid_Text_Editor_EditValueChanged
            AddHandler Col_Grid_Text_Deyterh_Perigrafh.EditValueChanged, AddressOf Col_Grid_Text_Editor_EditValueChanged
            AddHandler Col_Grid_Text_Barcode.EditValueChanged, AddressOf Col_Grid_Text_Editor_EditValueChanged
            AddHandler Col_Grid_Text_Parametrika_Lektiko.EditValueChanged, AddressOf Col_Grid_Text_Editor_EditValueChanged

            AddHandler Col_Grid_Spin_Timh_Kostous.EditValueChanged, AddressOf Col_Grid_Spin_Editor_EditValueChanged
            AddHandler Col_Grid_Spin_Timh_Agoras.EditValueChanged, AddressOf Col_Grid_Spin_Editor_EditValueChanged
            AddHandler Col_Grid_Spin_Timh_Yperxondrikhs.EditValueChanged, AddressOf Col_Grid_Spin_Editor_EditValueChanged
            AddHandler Col_Grid_Spin_Timh_Xondrikhs.EditValueChanged, AddressOf Col_Grid_Spin_Editor_EditValueChanged
            AddHandler Col_Grid_Spin_Timh_Lianikhs.EditValueChanged, AddressOf Col_Grid_Spin_Editor_EditValueChanged
            AddHandler Col_Grid_Spin_Parametrika_Arithmos.EditValueChanged, AddressOf Col_Grid_Spin_Editor_EditValueChanged

            AddHandler Col_Grid_RichEdit_Synoptikh_Perigrafh_GR.EditValueChanged, AddressOf Col_Grid_RichEdit_Synoptikh_Perigrafh_GR_EditValueChanged

            'START - Create Repository Linked Search Look Up Edit for Promhteyths
            Dim s As String = "SELECT
					'0'						AS `Κωδικός`,
					' '						AS `Προμηθευτής`
				UNION SELECT
					nr01					AS `Κωδικός`,
					p19						AS `Προμηθευτής`
				FROM [PEG_DB].a00
				ORDER BY `Προμηθευτής`"
            ' The query's UNION adds an extra row with code '0' and a single-space name, which
            ' ORDER BY on the name normally puts first as a blank choice. UNION also drops
            ' duplicate rows. The old table is removed first because DataSet.Tables.Add throws on
            ' a duplicate name. Later lines fetch the table by the name passed to RETURN_TABLE, so
            ' the returned table must carry that name.
            If TMP_DataSet.Tables.Contains("Promhtheytes") Then
                TMP_DataSet.Tables.Remove("Promhtheytes")
            End If
            TMP_DataSet.Tables.Add(RETURN_TABLE(s, "Promhtheytes"))
            ' The caption appears as the select-all entry at the top of the checked list.
            REP_CHK_Promhtheytes.SelectAllItemCaption = "(Επιλογή Όλων)"
            REP_CHK_Promhtheytes.DisplayMember = "Προμηθευτής"
            REP_CHK_Promhtheytes.ValueMember = "Κωδικός"
            REP_CHK_Promhtheytes.DataSource = TMP_DataSet.Tables("Promhtheytes")
            REP_CHK_Promhtheytes.GetItems()
            ' Joins every code, including the blank '0', into one comma-separated EditValue, so
            ' the filter starts with every entry checked. For example, codes 0, 12 and 15 become
            ' "0,12,15".
            Dim rows As List(Of Object) = TMP_DataSet.Tables("Promhtheytes").AsEnumerable().Select(Function(rw) rw("Κωδικός")).ToList()
            CHK_Promhtheytes.EditValue = String.Join(",", rows)
            'End - Create Repository Linked Search Look Up Edit for Promhteyths

            'START - Create Repository Linked Search Look Up Edit for Kataskeyasths
            s = "SELECT
					'0'						AS `Κωδικός`,
					' '						AS `Κατασκευαστής`
				UNION SELECT
					p01						AS `Κωδικός`,
					p02						AS `Κατασκευαστής`
				FROM [PEG_DB].i49
				ORDER BY `Κατασκευαστής`"
            ' Same pattern as the supplier filter, built from p01 and p02 of i49, with a blank '0'
            ' row.
            If TMP_DataSet.Tables.Contains("Kataskeyasths") Then
                TMP_DataSet.Tables.Remove("Kataskeyasths")
            End If
            TMP_DataSet.Tables.Add(RETURN_TABLE(s, "Kataskeyasths"))
            REP_CHK_Kataskeyastes.SelectAllItemCaption = "(Επιλογή Όλων)"
            REP_CHK_Kataskeyastes.DisplayMember = "Κατασκευαστής"
            REP_CHK_Kataskeyastes.ValueMember = "Κωδικός"
            REP_CHK_Kataskeyastes.DataSource = TMP_DataSet.Tables("Kataskeyasths")
            REP_CHK_Kataskeyastes.GetItems()
            ' The earlier String.Join already copied the codes into a string, so clearing the list
            ' does not change CHK_Promhtheytes.EditValue. The list is then replaced by a new one
            ' anyway.
            rows.Clear()
            rows = TMP_DataSet.Tables("Kataskeyasths").AsEnumerable().Select(Function(rw) rw("Κωδικός")).ToList()
            CHK_Kataskeyastes.EditValue = String.Join(",", rows)
            'END - Create Repository Linked Search Look Up Edit for Kataskeyasths

            'START - Create Repository Linked Search Look Up Edit for Typos_Eidous
            s = "SELECT
					'0'						AS `Κωδικός`,
					' '						AS `Τύπος Είδους`
				UNION SELECT
					p01						AS `Κωδικός`,
					p02						AS `Τύπος Είδους`
				FROM [PEG_DB].i10
				ORDER BY `Τύπος Είδους`"
            ' The item-type filter reads i10 and again includes the blank '0' row, so all its
            ' codes, blank included, start checked.
            If TMP_DataSet.Tables.Contains("Typos_Eidous") Then
                TMP_DataSet.Tables.Remove("Typos_Eidous")
            End If
            TMP_DataSet.Tables.Add(RETURN_TABLE(s, "Typos_Eidous"))
            REP_CHK_Typoi_Eidwn.SelectAllItemCaption = "(Επιλογή Όλων)"
            REP_CHK_Typoi_Eidwn.DisplayMember = "Τύπος Είδους"
            REP_CHK_Typoi_Eidwn.ValueMember = "Κωδικός"
            REP_CHK_Typoi_Eidwn.DataSource = TMP_DataSet.Tables("Typos_Eidous")
            REP_CHK_Typoi_Eidwn.GetItems()
            rows.Clear()
            rows = TMP_DataSet.Tables("Typos_Eidous").AsEnumerable().Select(Function(rw) rw("Κωδικός")).ToList()
            CHK_Typoi_Eidwn.EditValue = String.Join(",", rows)
            'END - Create Repository Linked Search Look Up Edit for Typos_Eidous

            'START - Create Repository Linked Search Look Up Edit for Omada
            s = "SELECT
					'0'				AS `Κωδικός`,
					' '				AS `Ομάδα`
				UNION SELECT
					nr01			AS `Κωδικός`,
					p00				AS `Ομάδα`
				FROM [PEG_DB].i21
				ORDER BY `Ομάδα`"
            ' The group filter reads nr01 and p00 from i21; its code column comes from nr01, not
            ' p01.
            If TMP_DataSet.Tables.Contains("Omada") Then
                TMP_DataSet.Tables.Remove("Omada")
            End If
            TMP_DataSet.Tables.Add(RETURN_TABLE(s, "Omada"))
            REP_CHK_Omades_Eidwn.SelectAllItemCaption = "(Επιλογή Όλων)"
            REP_CHK_Omades_Eidwn.DisplayMember = "Ομάδα"
            REP_CHK_Omades_Eidwn.ValueMember = "Κωδικός"
            REP_CHK_Omades_Eidwn.DataSource = TMP_DataSet.Tables("Omada")
            REP_CHK_Omades_Eidwn.GetItems()
            rows.Clear()
            rows = TMP_DataSet.Tables("Omada").AsEnumerable().Select(Function(rw) rw("Κωδικός")).ToList()
            CHK_Omades_Eidwn.EditValue = String.Join(",", rows)
            'END - Create Repository Linked Search Look Up Edit for Omada

            'START - Create Repository Linked Search Look Up Edit for Grid Promhteyths
            s = "SELECT
					'0'				AS `Κωδικός`,
					' '				AS `Προμηθευτής`
				UNION SELECT
					nr01			AS `Κωδικός`,
					p19				AS `Προμηθευτής`
				FROM [PEG_DB].a00
				ORDER BY `Προμηθευτής`"
            ' Runs the supplier query again into a separate table, so the grid lookup and the
            ' filter combo are bound to different DataTable objects and neither shares the other's
            ' rows.
            If TMP_DataSet.Tables.Contains("Promhtheytes_Grid_REP") Then
                TMP_DataSet.Tables.Remove("Promhtheytes_Grid_REP")
            End If
            TMP_DataSet.Tables.Add(RETURN_TABLE(s, "Promhtheytes_Grid_REP"))
            Col_Grid_LUE_Promhteyths.DataSource = TMP_DataSet.Tables("Promhtheytes_Grid_REP")
            Col_Grid_LUE_Promhteyths.ValueMember = "Κωδικός"
            Col_Grid_LUE_Promhteyths.DisplayMember = "Προμηθευτής"
            ' Registering the lookup with Grid_List lets grid columns use it as their cell editor,
            ' showing the name while storing the code.
            Grid_List.RepositoryItems.Add(Col_Grid_LUE_Promhteyths)
            'END - Create Repository Linked Search Look Up Edit for Grid Promhteyths

            'START - Create Repository Linked Search Look Up Edit for Grid Kataskeyasths
            s = "SELECT
					'0'			AS `Κωδικός`,
					' '			AS `Κατασκευαστής`
				UNION SELECT
					p01			AS `Κωδικός`,
					p02			AS `Κατασκευαστής`
				FROM [PEG_DB].i49
				ORDER BY `Κατασκευαστής`"
            ' Grid lookup for the i49 rows, with the blank '0' row, bound to its own table apart
            ' from the filter's.
            If TMP_DataSet.Tables.Contains("Kataskeyasths_Grid_REP") Then
                TMP_DataSet.Tables.Remove("Kataskeyasths_Grid_REP")
            End If
            TMP_DataSet.Tables.Add(RETURN_TABLE(s, "Kataskeyasths_Grid_REP"))
            Col_Grid_LUE_Kataskeyasths.DataSource = TMP_DataSet.Tables("Kataskeyasths_Grid_REP")
            Col_Grid_LUE_Kataskeyasths.ValueMember = "Κωδικός"
            Col_Grid_LUE_Kataskeyasths.DisplayMember = "Κατασκευαστής"
            Grid_List.RepositoryItems.Add(Col_Grid_LUE_Kataskeyasths)
            'END - Create Repository Linked Search Look Up Edit for Grid Kataskeyasths

            'START - Create Repository Linked Search Look Up Edit for Grid Typos_Eidous
            s = "SELECT
					p01				AS `Κωδικός`,
					p02				AS `Τύπος Είδους`
				FROM [PEG_DB].i10
				ORDER BY `Τύπος Είδους`"
            ' Unlike the item-type filter, this query has no blank '0' row, so the grid list
            ' offers only real rows of i10.
            If TMP_DataSet.Tables.Contains("Typos_Eidous_Grid_REP") Then
                TMP_DataSet.Tables.Remove("Typos_Eidous_Grid_REP")
            End If
            TMP_DataSet.Tables.Add(RETURN_TABLE(s, "Typos_Eidous_Grid_REP"))
            Col_Grid_LUE_Typos_Eidous.DataSource = TMP_DataSet.Tables("Typos_Eidous_Grid_REP")
            Col_Grid_LUE_Typos_Eidous.ValueMember = "Κωδικός"
            Col_Grid_LUE_Typos_Eidous.DisplayMember = "Τύπος Είδους"
            Grid_List.RepositoryItems.Add(Col_Grid_LUE_Typos_Eidous)
            'END - Create Repository Linked Search Look Up Edit for Grid Typos_Eidous

            'START - Create Repository Linked Search Look Up Edit for Grid fpa
            s = "SELECT
					nr01															AS `Κωδικός`,
					CONCAT(REPLACE(CAST(p03 AS DECIMAL(5,2)), '.', ','), ' %')		AS `Φ.Π.Α`
				FROM [PEG_DB].i13
				ORDER BY p03"
            ' Builds the display text in SQL. For example, a p03 of 24 becomes 24.00 through CAST,
            ' then 24,00 through REPLACE, then '24,00 %' through CONCAT. DECIMAL(5,2) holds values
            ' up to 999.99. Sorting uses p03 numerically, so 6 comes before 13, which sorting the
            ' text would not give.
            If TMP_DataSet.Tables.Contains("fpa_Grid_REP") Then
                TMP_DataSet.Tables.Remove("fpa_Grid_REP")
            End If
            TMP_DataSet.Tables.Add(RETURN_TABLE(s, "fpa_Grid_REP"))
            Col_Grid_LUE_FPA_Pososto.DataSource = TMP_DataSet.Tables("fpa_Grid_REP")
            Col_Grid_LUE_FPA_Pososto.ValueMember = "Κωδικός"
            Col_Grid_LUE_FPA_Pososto.DisplayMember = "Φ.Π.Α"
            Grid_List.RepositoryItems.Add(Col_Grid_LUE_FPA_Pososto)
            'END - Create Repository Linked Search Look Up Edit for Grid fpa

            'START - Create Repository Linked Search Look Up Edit for Grid Monades_Metrhshs
            s = "SELECT
					p01	AS `Κωδικός`,
					p02	AS `Μονάδα Μέτρησης`
				FROM [PEG_DB].i24
				ORDER BY p02"
            ' No blank row here, so the list offers only rows of i24, sorted by p02.
            If TMP_DataSet.Tables.Contains("Monades_Metrhshs_Grid_REP") Then
                TMP_DataSet.Tables.Remove("Monades_Metrhshs_Grid_REP")
            End If
            TMP_DataSet.Tables.Add(RETURN_TABLE(s, "Monades_Metrhshs_Grid_REP"))
            Col_Grid_LUE_Mon_Metrhshs.DataSource = TMP_DataSet.Tables("Monades_Metrhshs_Grid_REP")
            Col_Grid_LUE_Mon_Metrhshs.ValueMember = "Κωδικός"
            Col_Grid_LUE_Mon_Metrhshs.DisplayMember = "Μονάδα Μέτρησης"
            Grid_List.RepositoryItems.Add(Col_Grid_LUE_Mon_Metrhshs)
            'END - Create Repository Linked Search Look Up Edit for Grid Monades_Metrhshs

            'START - Create Repository Linked Search Look Up Edit for Grid Dey_Monades_Metrhshs
            s = "SELECT
					''				AS `Κωδικός`,
					' '				AS `Δευτερεύουσα Μονάδα Μέτρησης`
				UNION SELECT
					p01				AS `Κωδικός`,
					p02				AS `Δευτερεύουσα Μονάδα Μέτρησης`
				FROM [PEG_DB].i24
				ORDER BY `Δευτερεύουσα Μονάδα Μέτρησης`"
            ' Reads the same i24 rows as the main unit, but its blank row uses an empty-string
            ' code rather than '0'. A cell whose stored value is an empty string therefore matches
            ' the blank entry.
            If TMP_DataSet.Tables.Contains("Dey_Monades_Metrhshs_Grid_REP") Then
                TMP_DataSet.Tables.Remove("Dey_Monades_Metrhshs_Grid_REP")
            End If
            TMP_DataSet.Tables.Add(RETURN_TABLE(s, "Dey_Monades_Metrhshs_Grid_REP"))
            Col_Grid_LUE_Dey_Mon_Metrhshs.DataSource = TMP_DataSet.Tables("Dey_Monades_Metrhshs_Grid_REP")
            Col_Grid_LUE_Dey_Mon_Metrhshs.ValueMember = "Κωδικός"
            Col_Grid_LUE_Dey_Mon_Metrhshs.DisplayMember = "Δευτερεύουσα Μονάδα Μέτρησης"
            Grid_List.RepositoryItems.Add(Col_Grid_LUE_Dey_Mon_Metrhshs)
            'END - Create Repository Linked Search Look Up Edit for Grid Dey_Monades_Metrhshs

            'START - Create Repository Linked Search Look Up Edit for Grid Omada
            s = "SELECT
					'0'			AS `Κωδικός`,
					' '			AS `Ομάδα`
				UNION SELECT
					nr01		AS `Κωδικός`,
					p00			AS `Ομάδα`
				FROM [PEG_DB].i21
				ORDER BY `Ομάδα`"
            ' Group lookup for grid cells from i21, with the blank '0' row and its own table.
            If TMP_DataSet.Tables.Contains("Omada_Grid_REP") Then
                TMP_DataSet.Tables.Remove("Omada_Grid_REP")
            End If
            TMP_DataSet.Tables.Add(RETURN_TABLE(s, "Omada_Grid_REP"))
            Col_Grid_LUE_Omada.DataSource = TMP_DataSet.Tables("Omada_Grid_REP")
            Col_Grid_LUE_Omada.ValueMember = "Κωδικός"
            Col_Grid_LUE_Omada.DisplayMember = "Ομάδα"
            Grid_List.RepositoryItems.Add(Col_Grid_LUE_Omada)
            'END - Create Repository Linked Search Look Up Edit for Grid Omada

            'START - Create Repository Linked Search Look Up Edit for Grid YpoOmada
            s = "SELECT
					'0'					AS `Κωδικός`,
					' '					AS `Υποομάδα`
				UNION SELECT
					i22.nr01			AS `Κωδικός`,
					i22.p00				AS `Υποομάδα`
				FROM [PEG_DB].i22
				ORDER BY `Υποομάδα`"
            ' Lists every row of i22, not narrowed by the group chosen in the same grid row, so
            ' any sub-group can be picked under any group.
            If TMP_DataSet.Tables.Contains("YpoOmada_Grid_REP") Then
                TMP_DataSet.Tables.Remove("YpoOmada_Grid_REP")
            End If
            TMP_DataSet.Tables.Add(RETURN_TABLE(s, "YpoOmada_Grid_REP"))
            Col_Grid_LUE_YpoOmada.DataSource = TMP_DataSet.Tables("YpoOmada_Grid_REP")
            Col_Grid_LUE_YpoOmada.ValueMember = "Κωδικός"
            Col_Grid_LUE_YpoOmada.DisplayMember = "Υποομάδα"
            Grid_List.RepositoryItems.Add(Col_Grid_LUE_YpoOmada)
            'END - Create Repository Linked Search Look Up Edit for Grid YpoOmada

            'START - Create Repository Linked Search Look Up Edit for Grid Oikogeneia
            s = "SELECT
					'0'					AS `Κωδικός`,
					' '					AS `Οικογένεια`
				UNION SELECT
					i29.nr01			AS `Κωδικός`,
					i29.p00				AS `Οικογένεια`
				FROM [PEG_DB].i29
				ORDER BY `Οικογένεια`"
            ' Family lookup from i29, with the blank '0' row first.
            If TMP_DataSet.Tables.Contains("Oikogeneia_Grid_REP") Then
                TMP_DataSet.Tables.Remove("Oikogeneia_Grid_REP")
            End If
            TMP_DataSet.Tables.Add(RETURN_TABLE(s, "Oikogeneia_Grid_REP"))
            Col_Grid_LUE_Oikogeneia.DataSource = TMP_DataSet.Tables("Oikogeneia_Grid_REP")
            Col_Grid_LUE_Oikogeneia.ValueMember = "Κωδικός"
            Col_Grid_LUE_Oikogeneia.DisplayMember = "Οικογένεια"
            Grid_List.RepositoryItems.Add(Col_Grid_LUE_Oikogeneia)
            'END - Create Repository Linked Search Look Up Edit for Grid Oikogeneia

            'START - Create Repository Linked Search Look Up Edit for Grid YpoOikogeneia
            s = "SELECT
					'0'					AS `Κωδικός`,
					' '					AS `Υποοικογένεια`
				UNION SELECT
					i30.nr01			AS `Κωδικός`,
					i30.p00				AS `Υποοικογένεια`
				FROM [PEG_DB].i30
				ORDER BY `Υποοικογένεια`"
            ' Sub-family lookup from i30, again every row regardless of family, with the blank '0'
            ' row first.
            If TMP_DataSet.Tables.Contains("YpoOikogeneia_Grid_REP") Then
                TMP_DataSet.Tables.Remove("YpoOikogeneia_Grid_REP")
            End If
            TMP_DataSet.Tables.Add(RETURN_TABLE(s, "YpoOikogeneia_Grid_REP"))
            Col_Grid_LUE_YpoOikogeneia.DataSource = TMP_DataSet.Tables("YpoOikogeneia_Grid_REP")
            Col_Grid_LUE_YpoOikogeneia.ValueMember = "Κωδικός"
            Col_Grid_LUE_YpoOikogeneia.DisplayMember = "Υποοικογένεια"
            Grid_List.RepositoryItems.Add(Col_Grid_LUE_YpoOikogeneia)
            'END - Create Repository Linked Search Look Up Edit for Grid YpoOikogeneia

            s = "SELECT
					'1'			AS `Κωδικός`,
					'Ενεργό'	AS `Τιμή`
				UNION SELECT
					'0'			AS `Κωδικός`,
					'Ανενεργό'	AS `Τιμή`"
            ' The query has no FROM clause and no ORDER BY, so the two rows, codes '1' and '0',
            ' come back in whatever order the database returns them.
            If TMP_DataSet.Tables.Contains("Right_Click_TF") Then
                TMP_DataSet.Tables.Remove("Right_Click_TF")
            End If
            TMP_DataSet.Tables.Add(RETURN_TABLE(s, "Right_Click_TF"))
            ' The codes are strings '1' and '0', so the values this editor produces are strings,
            ' not Boolean or numeric values.
            Right_Click_LUE_True_False.DataSource = TMP_DataSet.Tables("Right_Click_TF")
            Right_Click_LUE_True_False.ValueMember = "Κωδικός"
            Right_Click_LUE_True_False.DisplayMember = "Τιμή"

            'START - Create Row Filters
            Fr_Load_Row_Filters()
            'END - Create Row Filters
        Catch ex As Exception
            ' Also catches failures from Fr_Load_Row_Filters, which runs inside the same Try. The
            ' message shows ex.Message plus the full inner exception text, including its stack
            ' trace, and the remaining setup is not retried.
            XtraMessageBox.Show("Μη Αναμενόμενο Σφάλμα (Fr_Load_Default)." & vbCrLf & "Σφάλμα: " & ex.Message & " " & If(ex.InnerException Is Nothing, "", ex.InnerException.ToString), "Μήνυμα Σφάλματος", MessageBoxButtons.OK, MessageBoxIcon.Hand)
        End Try
    End Sub

End Class
