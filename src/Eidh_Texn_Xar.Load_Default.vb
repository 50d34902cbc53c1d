' Part of a DevExpress form class that gets an item grid and its ribbon filter controls ready
' before any rows are shown. It sets the check-box images and the HTML export style on the grid
' editors. It then attaches each in-cell editor's EditValueChanged to a shared handler chosen by
' editor kind. Last, it loads lookup lists from the database into the shared TMP_DataSet under
' fixed table names. Each table is removed before it is added again, so the load can be repeated
' without a duplicate-name error. Every checked-list filter starts with all of its codes selected.
Partial Public Class Eidh_Texn_Xar
    Inherits DevExpress.XtraEditors.XtraForm

    ''' <summary>
    ''' Fills the ribbon filters and the grid's lookup editors from the database. The steps run in
    ''' order inside one Try, so an exception in any step leaves every later list unfilled, and the
    ''' Catch passes it on to the caller.
    ''' </summary>
    Private Sub Fr_Load_Default()
        Try
            RibbonControl1.ShowToolbarCustomizeItem = False

            ' Inline export writes the CSS for the rich-edit description column as style
            ' attributes on each HTML element, so exported HTML does not depend on a separate
            ' style block.
            Col_Grid_RichEdit_Synoptikh_Perigrafh_GR.OptionsExport.Html.CssPropertiesExportType = DevExpress.XtraRichEdit.Export.Html.CssPropertiesExportType.Inline

            ' The three images cover the checked, unchecked and indeterminate states. They take
            ' effect only because the style is set to Custom just below.
            Col_Grid_Image_Checkbox.ImageOptions.ImageChecked = My.Resources.apply_16x16
            Col_Grid_Image_Checkbox.ImageOptions.ImageUnchecked = My.Resources.cancel_16x16
            Col_Grid_Image_Checkbox.ImageOptions.ImageGrayed = My.Resources.question_16x16
            Col_Grid_Image_Checkbox.CheckBoxOptions.Style = DevExpress.XtraEditors.Controls.CheckBoxStyle.Custom

            ' Adding the editors to the grid's RepositoryItems lets grid columns use them as
            ' in-place editors. The lookup editors further down are added the same way once their
            ' data sources are bound.
            Grid_List.RepositoryItems.Add(Col_Grid_Image_Checkbox)
            Grid_List.RepositoryItems.Add(Col_Grid_Checkbox)

            ' Seven lookup editors share one handler, including the right-click true/false lookup,
            ' so a change to that handler affects every one of them.
            AddHandler Col_Grid_LUE_Promhteyths.EditValueChanged, AddressOf Col_Grid_LUE_Editor_EditValueChanged
            AddHandler Col_Grid_LUE_FPA_Pososto.EditValueChanged, AddressOf Col_Grid_LUE_Editor_EditValueChanged
            AddHandler Col_Grid_LUE_Mon_Metrhshs.EditValueChanged, AddressOf Col_Grid_LUE_Editor_EditValueChanged
            AddHandler Col_Grid_LUE_Dey_Mon_Metrhshs.EditValueChanged, AddressOf Col_Grid_LUE_Editor_EditValueChanged
            AddHandler Col_Grid_LUE_Typos_Eidous.EditValueChanged, AddressOf Col_Grid_LUE_Editor_EditValueChanged
            AddHandler Col_Grid_LUE_Kataskeyasths.EditValueChanged, AddressOf Col_Grid_LUE_Editor_EditValueChanged
            AddHandler Right_Click_LUE_True_False.EditValueChanged, AddressOf Col_Grid_LUE_Editor_EditValueChanged

            AddHandler Col_Grid_Checkbox.EditValueChanged, AddressOf Col_Grid_Checkbox_Editor_EditValueChanged

            ' Text, spin and rich-edit editors each get their own shared handler, grouped by
            ' editor kind rather than by column.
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

            ' The first SELECT adds a row with code '0' and a blank name. Because the name is a
            ' single space, it sorts ahead of the real names under ORDER BY. UNION also drops
            ' exact duplicate rows.
            Dim SQL_Promhtheytes As String =
                "SELECT
					'0'						AS `Κωδικός`,
					' '						AS `Προμηθευτής`
				UNION SELECT
					nr01					AS `Κωδικός`,
					p19						AS `Προμηθευτής`
				FROM [PEG_DB].a00
				ORDER BY `Προμηθευτής`"

            ' DataSet.Tables.Add throws if a table with the same name already exists, so the old
            ' table is removed first whenever this load runs again.
            If TMP_DataSet.Tables.Contains("Promhtheytes") = True Then TMP_DataSet.Tables.Remove("Promhtheytes")
            TMP_DataSet.Tables.Add(RETURN_TABLE(SQL_Promhtheytes, "Promhtheytes"))

            REP_CHK_Promhtheytes.SelectAllItemCaption = "(Επιλογή Όλων)"
            REP_CHK_Promhtheytes.DisplayMember = "Προμηθευτής"
            REP_CHK_Promhtheytes.ValueMember = "Κωδικός"
            REP_CHK_Promhtheytes.DataSource = TMP_DataSet.Tables("Promhtheytes")

            REP_CHK_Promhtheytes.GetItems()

            ' Every code, including the blank '0' row, is joined with commas and becomes the
            ' filter's EditValue, so the filter starts with every item checked. For example, codes
            ' 0, 5 and 7 give "0,5,7".
            Dim arr_CHK As List(Of Object) = (From rw In TMP_DataSet.Tables("Promhtheytes") Select rw("Κωδικός")).ToList
            CHK_Promhtheytes.EditValue = String.Join(",", arr_CHK)

            Dim SQL_Kataskeyasths As String =
                    "SELECT
					'0'						AS `Κωδικός`,
					' '						AS `Κατασκευαστής`
				UNION SELECT
					p01						AS `Κωδικός`,
					p02						AS `Κατασκευαστής`
				FROM [PEG_DB].i49
				ORDER BY `Κατασκευαστής`"

            If TMP_DataSet.Tables.Contains("Kataskeyasths") Then TMP_DataSet.Tables.Remove("Kataskeyasths")
            TMP_DataSet.Tables.Add(RETURN_TABLE(SQL_Kataskeyasths, "Kataskeyasths"))

            REP_CHK_Kataskeyastes.SelectAllItemCaption = "(Επιλογή Όλων)"
            REP_CHK_Kataskeyastes.DisplayMember = "Κατασκευαστής"
            REP_CHK_Kataskeyastes.ValueMember = "Κωδικός"
            REP_CHK_Kataskeyastes.DataSource = TMP_DataSet.Tables("Kataskeyasths")

            REP_CHK_Kataskeyastes.GetItems()

            ' The earlier list has already been turned into a string, so the variable is simply
            ' pointed at a new list built from the manufacturers table.
            arr_CHK.Clear()
            arr_CHK = (From rw In TMP_DataSet.Tables("Kataskeyasths") Select rw("Κωδικός")).ToList
            CHK_Kataskeyastes.EditValue = String.Join(",", arr_CHK)

            Dim SQL_Typoi_Eidous As String =
                "SELECT
					'0'						AS `Κωδικός`,
					' '						AS `Τύπος Είδους`
				UNION SELECT
					p01						AS `Κωδικός`,
					p02						AS `Τύπος Είδους`
				FROM [PEG_DB].i10
				ORDER BY `Τύπος Είδους`"

            If TMP_DataSet.Tables.Contains("Typos_Eidous") Then TMP_DataSet.Tables.Remove("Typos_Eidous")
            TMP_DataSet.Tables.Add(RETURN_TABLE(SQL_Typoi_Eidous, "Typos_Eidous"))

            REP_CHK_Typoi_Eidwn.SelectAllItemCaption = "(Επιλογή Όλων)"
            REP_CHK_Typoi_Eidwn.DisplayMember = "Τύπος Είδους"
            REP_CHK_Typoi_Eidwn.ValueMember = "Κωδικός"
            REP_CHK_Typoi_Eidwn.DataSource = TMP_DataSet.Tables("Typos_Eidous")

            REP_CHK_Typoi_Eidwn.GetItems()

            arr_CHK.Clear()
            arr_CHK = (From rw In TMP_DataSet.Tables("Typos_Eidous") Select rw("Κωδικός")).ToList
            CHK_Typoi_Eidwn.EditValue = String.Join(",", arr_CHK)

            ' Only groups actually referenced by i54 appear, one row per non-empty p010, and no
            ' blank '0' row is added. Because of the LEFT JOIN, a p010 with no matching i21 row
            ' yields a row with null code and name. That row shows up as an empty entry in the
            ' joined EditValue.
            Dim SQL_Omada As String =
                "SELECT
					i21.nr01			AS `Κωδικός`,
					i21.p00				AS `Ομάδα`
				FROM [PEG_DB].i54
				LEFT JOIN [PEG_DB].i21 ON i54.p010 = i21.nr01
				WHERE i54.p010 <> ''
				GROUP BY i54.p010
				ORDER BY `Ομάδα`"

            If TMP_DataSet.Tables.Contains("Omada") Then TMP_DataSet.Tables.Remove("Omada")
            TMP_DataSet.Tables.Add(RETURN_TABLE(SQL_Omada, "Omada"))

            REP_CHK_Omades_Eidwn.SelectAllItemCaption = "(Επιλογή Όλων)"
            REP_CHK_Omades_Eidwn.DisplayMember = "Ομάδα"
            REP_CHK_Omades_Eidwn.ValueMember = "Κωδικός"
            REP_CHK_Omades_Eidwn.DataSource = TMP_DataSet.Tables("Omada")

            REP_CHK_Omades_Eidwn.GetItems()

            arr_CHK.Clear()
            arr_CHK = (From rw In TMP_DataSet.Tables("Omada") Select rw("Κωδικός")).ToList
            CHK_Omades_Eidwn.EditValue = String.Join(",", arr_CHK)

            ' This query repeats the ribbon supplier query, but its result is stored as a separate
            ' table. The grid lookup and the ribbon filter therefore never bind to the same
            ' DataTable.
            Dim SQL_Promhtheytes_Grid As String =
                "SELECT
					'0'				AS `Κωδικός`,
					' '				AS `Προμηθευτής`
				UNION SELECT
					nr01			AS `Κωδικός`,
					p19				AS `Προμηθευτής`
				FROM [PEG_DB].a00
				ORDER BY `Προμηθευτής`"

            If TMP_DataSet.Tables.Contains("Promhtheytes_Grid_REP") Then TMP_DataSet.Tables.Remove("Promhtheytes_Grid_REP")
            TMP_DataSet.Tables.Add(RETURN_TABLE(SQL_Promhtheytes_Grid, "Promhtheytes_Grid_REP"))
            Col_Grid_LUE_Promhteyths.DataSource = TMP_DataSet.Tables("Promhtheytes_Grid_REP")
            Col_Grid_LUE_Promhteyths.ValueMember = "Κωδικός"
            Col_Grid_LUE_Promhteyths.DisplayMember = "Προμηθευτής"
            Grid_List.RepositoryItems.Add(Col_Grid_LUE_Promhteyths)

            Dim SQL_Kataskeyasths_Grid As String =
                "SELECT
					'0'			AS `Κωδικός`,
					' '			AS `Κατασκευαστής`
				UNION SELECT
					p01			AS `Κωδικός`,
					p02			AS `Κατασκευαστής`
				FROM [PEG_DB].i49
				ORDER BY `Κατασκευαστής`"

            If TMP_DataSet.Tables.Contains("Kataskeyasths_Grid_REP") Then TMP_DataSet.Tables.Remove("Kataskeyasths_Grid_REP")
            TMP_DataSet.Tables.Add(RETURN_TABLE(SQL_Kataskeyasths_Grid, "Kataskeyasths_Grid_REP"))
            Col_Grid_LUE_Kataskeyasths.DataSource = TMP_DataSet.Tables("Kataskeyasths_Grid_REP")
            Col_Grid_LUE_Kataskeyasths.ValueMember = "Κωδικός"
            Col_Grid_LUE_Kataskeyasths.DisplayMember = "Κατασκευαστής"
            Grid_List.RepositoryItems.Add(Col_Grid_LUE_Kataskeyasths)

            ' Unlike the item-type filter list, no blank '0' row is added here, so the cell lookup
            ' offers only types that exist in i10.
            Dim SQL_Typoi_Eidous_Grid As String =
                "SELECT
					p01				AS `Κωδικός`,
					p02				AS `Τύπος Είδους`
				FROM [PEG_DB].i10
				ORDER BY `Τύπος Είδους`"

            If TMP_DataSet.Tables.Contains("Typos_Eidous_Grid_REP") Then TMP_DataSet.Tables.Remove("Typos_Eidous_Grid_REP")
            TMP_DataSet.Tables.Add(RETURN_TABLE(SQL_Typoi_Eidous_Grid, "Typos_Eidous_Grid_REP"))
            Col_Grid_LUE_Typos_Eidous.DataSource = TMP_DataSet.Tables("Typos_Eidous_Grid_REP")
            Col_Grid_LUE_Typos_Eidous.ValueMember = "Κωδικός"
            Col_Grid_LUE_Typos_Eidous.DisplayMember = "Τύπος Είδους"
            Grid_List.RepositoryItems.Add(Col_Grid_LUE_Typos_Eidous)

            ' p03 is cast to two decimals and its point is replaced by a comma before the percent
            ' sign is appended; for example, 8 becomes "8.00", then "8,00 %". Ordering by the
            ' numeric p03 rather than the text keeps 6 ahead of 13. DECIMAL(5,2) holds values only
            ' up to 999.99.
            Dim SQL_FPA As String =
                "SELECT
					nr01															AS `Κωδικός`,
					CONCAT(REPLACE(CAST(p03 AS DECIMAL(5,2)), '.', ','), ' %')		AS `Φ.Π.Α`
				FROM [PEG_DB].i13
				ORDER BY p03"

            If TMP_DataSet.Tables.Contains("fpa_Grid_REP") Then TMP_DataSet.Tables.Remove("fpa_Grid_REP")
            TMP_DataSet.Tables.Add(RETURN_TABLE(SQL_FPA, "fpa_Grid_REP"))
            Col_Grid_LUE_FPA_Pososto.DataSource = TMP_DataSet.Tables("fpa_Grid_REP")
            Col_Grid_LUE_FPA_Pososto.ValueMember = "Κωδικός"
            Col_Grid_LUE_FPA_Pososto.DisplayMember = "Φ.Π.Α"
            Grid_List.RepositoryItems.Add(Col_Grid_LUE_FPA_Pososto)

            ' The primary unit list has no blank row, so the cell lookup offers only units from
            ' i24.
            Dim SQL_Mon_Metrhshs As String =
                "SELECT
					p01	AS `Κωδικός`,
					p02	AS `Μονάδα Μέτρησης`
				FROM [PEG_DB].i24
				ORDER BY p02"

            If TMP_DataSet.Tables.Contains("Monades_Metrhshs_Grid_REP") Then TMP_DataSet.Tables.Remove("Monades_Metrhshs_Grid_REP")
            TMP_DataSet.Tables.Add(RETURN_TABLE(SQL_Mon_Metrhshs, "Monades_Metrhshs_Grid_REP"))
            Col_Grid_LUE_Mon_Metrhshs.DataSource = TMP_DataSet.Tables("Monades_Metrhshs_Grid_REP")
            Col_Grid_LUE_Mon_Metrhshs.ValueMember = "Κωδικός"
            Col_Grid_LUE_Mon_Metrhshs.DisplayMember = "Μονάδα Μέτρησης"
            Grid_List.RepositoryItems.Add(Col_Grid_LUE_Mon_Metrhshs)

            ' The blank row here uses the empty string as its code, not '0' as the other lists do.
            ' Choosing it stores an empty code in the secondary-unit cell.
            Dim SQL_Mon_Metrhshs_Dey As String =
                "SELECT
					''				AS `Κωδικός`,
					' '				AS `Δευτερεύουσα Μονάδα Μέτρησης`
				UNION SELECT
					p01				AS `Κωδικός`,
					p02				AS `Δευτερεύουσα Μονάδα Μέτρησης`
				FROM [PEG_DB].i24
				ORDER BY `Δευτερεύουσα Μονάδα Μέτρησης`"

            If TMP_DataSet.Tables.Contains("Dey_Monades_Metrhshs_Grid_REP") Then TMP_DataSet.Tables.Remove("Dey_Monades_Metrhshs_Grid_REP")
            TMP_DataSet.Tables.Add(RETURN_TABLE(SQL_Mon_Metrhshs_Dey, "Dey_Monades_Metrhshs_Grid_REP"))
            Col_Grid_LUE_Dey_Mon_Metrhshs.DataSource = TMP_DataSet.Tables("Dey_Monades_Metrhshs_Grid_REP")
            Col_Grid_LUE_Dey_Mon_Metrhshs.ValueMember = "Κωδικός"
            Col_Grid_LUE_Dey_Mon_Metrhshs.DisplayMember = "Δευτερεύουσα Μονάδα Μέτρησης"
            Grid_List.RepositoryItems.Add(Col_Grid_LUE_Dey_Mon_Metrhshs)

            ' Two fixed rows are built without reading any table: '1' for active and '0' for
            ' inactive. There is no ORDER BY, so the order of the rows is left to the server.
            Dim SQL_Right_Click_TF As String =
                "SELECT
					'1'			AS `Κωδικός`,
					'Ενεργό'	AS `Τιμή`
				UNION SELECT
					'0'			AS `Κωδικός`,
					'Ανενεργό'	AS `Τιμή`"

            If TMP_DataSet.Tables.Contains("Right_Click_TF") Then TMP_DataSet.Tables.Remove("Right_Click_TF")
            TMP_DataSet.Tables.Add(RETURN_TABLE(SQL_Right_Click_TF, "Right_Click_TF"))
            ' Unlike the grid lookups above, this editor is not added to Grid_List.RepositoryItems
            ' here.
            Right_Click_LUE_True_False.DataSource = TMP_DataSet.Tables("Right_Click_TF")
            Right_Click_LUE_True_False.ValueMember = "Κωδικός"
            Right_Click_LUE_True_False.DisplayMember = "Τιμή"
        Catch ex As Exception
            ' A bare Throw rethrows the same exception with its original stack trace, which Throw
            ' ex would reset.
            Throw

        End Try
    End Sub

End Class
