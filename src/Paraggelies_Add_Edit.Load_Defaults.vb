' Fills the lookup editors of the Paraggelies_Add_Edit form with rows read from the database, and
' loads a few more tables that no control here is bound to. Fr_Load_Defaults runs one query per
' lookup through RETURN_TABLE, stores each result in TMP_DataSet under a fixed table name, then
' binds the editor to that table and sizes its popup and columns by MainForm.X_Ratio and Y_Ratio.
' Fr_Load_List_Pros is called partway through to build LUE_Pros, whose rows also depend on the
' current LUE_Pelaths and LUE_Ypokatasthma values. TMP_DataSet is the shared state, and each table
' in it is replaced by name, so both methods can be run again on the same form.
Imports DevExpress.XtraEditors
Imports MySql.Data.MySqlClient

Partial Public Class Paraggelies_Add_Edit
    Inherits XtraForm

#Region "Load Events"
    ''' <summary>
    ''' Each lookup follows the same order: query, drop any old table of that name, add the new one,
    ''' set DisplayMember and ValueMember, set DataSource, call PopulateColumns, then adjust
    ''' columns. Column tweaks must come after PopulateColumns, because that call builds the column
    ''' list from the bound table.
    ''' </summary>
    Private Sub Fr_Load_Defaults()
        ' One Try covers every lookup, so an exception stops all the steps after it. Lookups
        ' loaded before the failure stay bound, and later ones keep whatever they had before the
        ' call.
        Try
            ' Image for link to open Client ContextMenu
            TextEdit_Enhlikas.ContextImageOptions.Image = My.Resources.Man_16x16
            ' Image for link to open Student ContextMenu
            TextEdit_Paidi.ContextImageOptions.Image = My.Resources.Boy_16x16

            ' Add Link to GridControl Repository, so we can customize
            Grid_List.RepositoryItems.Add(TextEdit_Enhlikas)
            Grid_List.RepositoryItems.Add(TextEdit_Paidi)


            '****************************************************************
            ' Populate Lookup Edits
            '****************************************************************

            ' Populate 'LUE_Pelaths'
            Dim Select_Statement As String = "SELECT
                    IF(p0400= 0, 'Ναι', 'Όχι')                                          AS `Ενεργός`,
                    nr01                                                                AS `Κωδ.`,
                    IF(p20='', '', p20)                                                 AS `ΑΦΜ`,
	    			CONCAT(TRIM(p19), IF(p190='', '', CONCAT(' (', TRIM(p190), ')')))   AS `Στοιχεία`,
                    p48                                                                 AS `Κωδ. Τιμοκαταλόγου`,
                    p45                                                                 AS `Κωδ. Καθεστώς Φ.Π.Α`,
                    p02                                                                 AS `Κωδ. Τρόπος Είσπραξης`
                FROM [PEG_DB].a01
                ORDER BY p0400, remdate DESC, p190"
            ' DataTableCollection.Add throws if a table with the same name is already in the set,
            ' so the old table is removed first. Without this, a second call on the same form
            ' would fail here.
            If TMP_DataSet.Tables.Contains("Pelates") Then TMP_DataSet.Tables.Remove("Pelates")
            ' The name passed to RETURN_TABLE is the same one used for the lookup, so the
            ' Contains/Remove check above and the Tables(...) lookup below refer to this table.
            TMP_DataSet.Tables.Add(RETURN_TABLE(Select_Statement, "Pelates"))

            ' ValueMember ties EditValue to the code column, while the text box shows the joined
            ' name built in the SQL, e.g. p19 "X " and p190 "Y" give "X (Y)".
            LUE_Pelaths.Properties.DisplayMember = "Στοιχεία"
            LUE_Pelaths.Properties.ValueMember = "Κωδ."
            LUE_Pelaths.Properties.DataSource = TMP_DataSet.Tables("Pelates")
            ' The column names used below must match the SQL aliases exactly, since
            ' PopulateColumns takes them from the table's columns.
            LUE_Pelaths.Properties.PopulateColumns()
            ' Sizes are scaled by the screen ratios. With X_Ratio 1.5 and Y_Ratio 1.2, the popup
            ' is at least 1050 by 300.
            LUE_Pelaths.Properties.PopupFormMinSize = New Size(700 * MainForm.X_Ratio, 250 * MainForm.Y_Ratio)
            LUE_Pelaths.Properties.Columns("Ενεργός").Width = 70 * MainForm.X_Ratio
            LUE_Pelaths.Properties.Columns("Κωδ.").Width = 60 * MainForm.X_Ratio
            LUE_Pelaths.Properties.Columns("ΑΦΜ").Width = 110 * MainForm.X_Ratio
            ' These three columns stay in the bound table but are hidden from the popup. Their
            ' values remain readable from the selected row.
            LUE_Pelaths.Properties.Columns("Κωδ. Τιμοκαταλόγου").Visible = False
            LUE_Pelaths.Properties.Columns("Κωδ. Καθεστώς Φ.Π.Α").Visible = False
            LUE_Pelaths.Properties.Columns("Κωδ. Τρόπος Είσπραξης").Visible = False


            ' Populate 'LUE_Parastatiko'
            Select_Statement = "SELECT
                    p01                     AS `Κωδ.`,
                    IF(p00='', '', p00)     AS `Λεκτικό`,
	    			p02                     AS `Περιγραφή`,
                    p02_1                   AS `Σχόλια`
                FROM [PEG_DB].a10
                WHERE ptax >= 0                
                ORDER BY ptax"
            ' Only rows with ptax of zero or more are kept, and the list follows ptax order, not
            ' code order.
            If TMP_DataSet.Tables.Contains("Parastatika") Then TMP_DataSet.Tables.Remove("Parastatika")
            TMP_DataSet.Tables.Add(RETURN_TABLE(Select_Statement, "Parastatika"))

            LUE_Parastatiko.Properties.DisplayMember = "Περιγραφή"
            LUE_Parastatiko.Properties.ValueMember = "Κωδ."
            LUE_Parastatiko.Properties.DataSource = TMP_DataSet.Tables("Parastatika")
            LUE_Parastatiko.Properties.PopulateColumns()
            LUE_Parastatiko.Properties.PopupFormMinSize = New Size(600 * MainForm.X_Ratio, 200 * MainForm.Y_Ratio)
            LUE_Parastatiko.Properties.Columns("Κωδ.").Width = 70 * MainForm.X_Ratio
            LUE_Parastatiko.Properties.Columns("Λεκτικό").Width = 80 * MainForm.X_Ratio
            LUE_Parastatiko.Properties.Columns("Περιγραφή").Width = 300 * MainForm.X_Ratio
            LUE_Parastatiko.Properties.Columns("Σχόλια").Width = 270 * MainForm.X_Ratio


            ' Populate 'LUE_Kathestws_FPA'
            Select_Statement = "SELECT
                    p01                         AS `Κωδ.`,
	    			p02                         AS `Περιγραφή`,
                    IF(p04 = '1', 'Ναι', 'Όχι') AS `Υποχρεωτική Επιλογή Διάταξης`
                FROM [PEG_DB].a26
                ORDER BY p01"
            If TMP_DataSet.Tables.Contains("Kathestwta_FPA") Then TMP_DataSet.Tables.Remove("Kathestwta_FPA")
            TMP_DataSet.Tables.Add(RETURN_TABLE(Select_Statement, "Kathestwta_FPA"))

            LUE_Kathestws_FPA.Properties.DisplayMember = "Περιγραφή"
            LUE_Kathestws_FPA.Properties.ValueMember = "Κωδ."
            LUE_Kathestws_FPA.Properties.DataSource = TMP_DataSet.Tables("Kathestwta_FPA")
            LUE_Kathestws_FPA.Properties.PopulateColumns()
            LUE_Kathestws_FPA.Properties.Columns("Κωδ.").Width = 70 * MainForm.X_Ratio


            ' Populate 'LUE_Tropos_Eisprakshs'
            Select_Statement = "SELECT
                    nr01                AS `Κωδ.`,
	    			p01                 AS `Περιγραφή`
                FROM [PEG_DB].a14
                ORDER BY nr01"
            If TMP_DataSet.Tables.Contains("Tropoi_Eisprakshs") Then TMP_DataSet.Tables.Remove("Tropoi_Eisprakshs")
            TMP_DataSet.Tables.Add(RETURN_TABLE(Select_Statement, "Tropoi_Eisprakshs"))

            LUE_Tropos_Eisprakshs.Properties.DisplayMember = "Περιγραφή"
            LUE_Tropos_Eisprakshs.Properties.ValueMember = "Κωδ."
            LUE_Tropos_Eisprakshs.Properties.DataSource = TMP_DataSet.Tables("Tropoi_Eisprakshs")
            LUE_Tropos_Eisprakshs.Properties.PopulateColumns()
            LUE_Tropos_Eisprakshs.Properties.Columns("Κωδ.").Width = 70 * MainForm.X_Ratio


            ' Populate 'LUE_Katastash'
            Select_Statement = "SELECT
                    nr01                AS `Κωδ.`,
	    			p02                 AS `Περιγραφή`,
                    p101                AS `Χρώμα`
                FROM [PEG_DB].a33
                ORDER BY nr01"
            If TMP_DataSet.Tables.Contains("Katastaseis") Then TMP_DataSet.Tables.Remove("Katastaseis")
            TMP_DataSet.Tables.Add(RETURN_TABLE(Select_Statement, "Katastaseis"))

            LUE_Katastash.Properties.DisplayMember = "Περιγραφή"
            LUE_Katastash.Properties.ValueMember = "Κωδ."
            LUE_Katastash.Properties.DataSource = TMP_DataSet.Tables("Katastaseis")
            LUE_Katastash.Properties.PopulateColumns()
            LUE_Katastash.Properties.Columns("Κωδ.").Width = 70 * MainForm.X_Ratio
            ' The Χρώμα column stays in the data source but is hidden from the popup list.
            LUE_Katastash.Properties.Columns("Χρώμα").Visible = False


            ' Populate LUE_Pwlhths
            Select_Statement = "SELECT
                    p01                     AS `Κωδ.`,
	    			IF(p100='', p01, p100)  AS `Περιγραφή`
                FROM [PEG_DB].us0
                ORDER BY p100"
            ' Rows with an empty p100 fall back to their p01 code as the shown text, but sorting
            ' still uses the raw p100, so those rows come first.
            If TMP_DataSet.Tables.Contains("Pwlhtes") Then TMP_DataSet.Tables.Remove("Pwlhtes")
            TMP_DataSet.Tables.Add(RETURN_TABLE(Select_Statement, "Pwlhtes"))

            LUE_Pwlhths.Properties.DisplayMember = "Περιγραφή"
            LUE_Pwlhths.Properties.ValueMember = "Κωδ."
            LUE_Pwlhths.Properties.DataSource = TMP_DataSet.Tables("Pwlhtes")
            LUE_Pwlhths.Properties.PopulateColumns()
            LUE_Pwlhths.Properties.Columns("Κωδ.").Width = 70 * MainForm.X_Ratio


            ' Populate 'LUE_Skopos_Diakinhshs'
            Select_Statement = "SELECT
                    nr01                AS `Κωδ.`,
	    			p01                 AS `Περιγραφή`
                FROM [PEG_DB].erpa13
                WHERE p101 = 1
                ORDER BY nr01"
            ' The same table, erpa13, feeds LUE_Apo and LUE_Pros too. Only the WHERE column
            ' differs: p101 here, p103 for the other two.
            If TMP_DataSet.Tables.Contains("Skopoi_Diakinhshs") Then TMP_DataSet.Tables.Remove("Skopoi_Diakinhshs")
            TMP_DataSet.Tables.Add(RETURN_TABLE(Select_Statement, "Skopoi_Diakinhshs"))

            LUE_Skopos_Diakinhshs.Properties.DisplayMember = "Περιγραφή"
            LUE_Skopos_Diakinhshs.Properties.ValueMember = "Κωδ."
            LUE_Skopos_Diakinhshs.Properties.DataSource = TMP_DataSet.Tables("Skopoi_Diakinhshs")
            LUE_Skopos_Diakinhshs.Properties.PopulateColumns()
            LUE_Skopos_Diakinhshs.Properties.Columns("Κωδ.").Width = 70 * MainForm.X_Ratio


            ' Populate LUE_Apo
            Select_Statement = "SELECT
                    nr01                AS `Κωδ.`,
	    			p01                 AS `Περιγραφή`
                FROM [PEG_DB].erpa13
                WHERE p103 = 1
                ORDER BY nr01"
            If TMP_DataSet.Tables.Contains("Apo") Then TMP_DataSet.Tables.Remove("Apo")
            TMP_DataSet.Tables.Add(RETURN_TABLE(Select_Statement, "Apo"))

            LUE_Apo.Properties.DisplayMember = "Περιγραφή"
            LUE_Apo.Properties.ValueMember = "Κωδ."
            LUE_Apo.Properties.DataSource = TMP_DataSet.Tables("Apo")
            LUE_Apo.Properties.PopulateColumns()
            LUE_Apo.Properties.Columns("Κωδ.").Width = 70 * MainForm.X_Ratio

            ' Populate LUE_Pros
            Call Fr_Load_List_Pros()


            ' Populate 'LUE_Oxhma'
            Select_Statement = "SELECT
                    nr01            AS `Κωδ.`,
	    			p01             AS `Περιγραφή`
                FROM [PEG_DB].a20
                ORDER BY nr01"
            If TMP_DataSet.Tables.Contains("Oxhmata") Then TMP_DataSet.Tables.Remove("Oxhmata")
            TMP_DataSet.Tables.Add(RETURN_TABLE(Select_Statement, "Oxhmata"))

            LUE_Oxhma.Properties.DisplayMember = "Περιγραφή"
            LUE_Oxhma.Properties.ValueMember = "Κωδ."
            LUE_Oxhma.Properties.DataSource = TMP_DataSet.Tables("Oxhmata")
            LUE_Oxhma.Properties.PopulateColumns()
            LUE_Oxhma.Properties.Columns("Κωδ.").Width = 70 * MainForm.X_Ratio

            ' Populate LUE_Katasthma
            Select_Statement = "SELECT
                    p01                                                                                                             AS `Κωδ.`,
	    			CONCAT(p02, IF(tit_line1 = '', '', CONCAT(' / ', tit_line1)), IF(tit_line2 = '', '', CONCAT(' / ', tit_line2))) AS `Περιγραφή`
                FROM [PEG_DB].t07
                ORDER BY p01"
            ' Each description is p02 followed by " / tit_line1" and " / tit_line2" when those are
            ' not empty. For example, p02 "A" with only tit_line1 "B" gives "A / B".
            If TMP_DataSet.Tables.Contains("Katasthmata") Then TMP_DataSet.Tables.Remove("Katasthmata")
            TMP_DataSet.Tables.Add(RETURN_TABLE(Select_Statement, "Katasthmata"))

            LUE_Katasthma.Properties.DisplayMember = "Περιγραφή"
            LUE_Katasthma.Properties.ValueMember = "Κωδ."
            LUE_Katasthma.Properties.DataSource = TMP_DataSet.Tables("Katasthmata")
            LUE_Katasthma.Properties.PopulateColumns()
            LUE_Katasthma.Properties.PopupFormMinSize = New Size(520 * MainForm.X_Ratio, 200 * MainForm.Y_Ratio)
            LUE_Katasthma.Properties.Columns("Κωδ.").Width = 40 * MainForm.X_Ratio

            ' Populate LUE_Apothikh and LUE_Eidos_Apothikh
            Select_Statement = "SELECT
                    p00                 AS `Κωδ.`,
	    			p01                 AS `Περιγραφή`,
                    p02                 AS `Περιοχή`,
                    p7                  AS `ΤΚ`,
                    p101                AS `Τίτλος`
                FROM [PEG_DB].i16
                ORDER BY p00"
            If TMP_DataSet.Tables.Contains("Apothikes") Then TMP_DataSet.Tables.Remove("Apothikes")
            TMP_DataSet.Tables.Add(RETURN_TABLE(Select_Statement, "Apothikes"))

            LUE_Apothikh.Properties.DisplayMember = "Περιγραφή"
            LUE_Apothikh.Properties.ValueMember = "Κωδ."
            LUE_Apothikh.Properties.DataSource = TMP_DataSet.Tables("Apothikes")
            LUE_Apothikh.Properties.PopulateColumns()
            LUE_Apothikh.Properties.PopupFormMinSize = New Size(600 * MainForm.X_Ratio, 200 * MainForm.Y_Ratio)
            LUE_Apothikh.Properties.Columns("Κωδ.").Width = 40 * MainForm.X_Ratio
            LUE_Apothikh.Properties.Columns("Περιγραφή").Width = 220 * MainForm.X_Ratio
            LUE_Apothikh.Properties.Columns("Περιοχή").Width = 70 * MainForm.X_Ratio
            LUE_Apothikh.Properties.Columns("ΤΚ").Width = 50 * MainForm.X_Ratio
            LUE_Apothikh.Properties.Columns("Τίτλος").Width = 220 * MainForm.X_Ratio

            ' The same query text runs a second time into its own table name, so LUE_Apothikh and
            ' LUE_Eidos_Apothikh each bind to a separate entry in TMP_DataSet.
            If TMP_DataSet.Tables.Contains("Apothikes_Eidos") Then TMP_DataSet.Tables.Remove("Apothikes_Eidos")
            TMP_DataSet.Tables.Add(RETURN_TABLE(Select_Statement, "Apothikes_Eidos"))

            LUE_Eidos_Apothikh.Properties.DisplayMember = "Περιγραφή"
            LUE_Eidos_Apothikh.Properties.ValueMember = "Κωδ."
            LUE_Eidos_Apothikh.Properties.DataSource = TMP_DataSet.Tables("Apothikes_Eidos")
            LUE_Eidos_Apothikh.Properties.PopulateColumns()
            LUE_Eidos_Apothikh.Properties.PopupFormMinSize = New Size(600 * MainForm.X_Ratio, 200 * MainForm.Y_Ratio)
            LUE_Eidos_Apothikh.Properties.Columns("Κωδ.").Width = 40 * MainForm.X_Ratio
            LUE_Eidos_Apothikh.Properties.Columns("Περιγραφή").Width = 220 * MainForm.X_Ratio
            LUE_Eidos_Apothikh.Properties.Columns("Περιοχή").Width = 70 * MainForm.X_Ratio
            LUE_Eidos_Apothikh.Properties.Columns("ΤΚ").Width = 50 * MainForm.X_Ratio
            LUE_Eidos_Apothikh.Properties.Columns("Τίτλος").Width = 220 * MainForm.X_Ratio


            ' Populate 'Timokatalogoi'
            Select_Statement = "SELECT
                    p01                         AS `Κωδ.`,
	    			p02                         AS `Περιγραφή`,
                    IF(p03_1 = 0, 'Όχι', 'Ναι') AS `Περιέχει ΦΠΑ`
                FROM [PEG_DB].i23"
            ' This query has no ORDER BY, so the lookup lists rows in whatever order the server
            ' returns them.
            If TMP_DataSet.Tables.Contains("Timokatalogoi") Then TMP_DataSet.Tables.Remove("Timokatalogoi")
            TMP_DataSet.Tables.Add(RETURN_TABLE(Select_Statement, "Timokatalogoi"))

            LUE_Timokatalogos.Properties.DisplayMember = "Περιγραφή"
            LUE_Timokatalogos.Properties.ValueMember = "Κωδ."
            LUE_Timokatalogos.Properties.DataSource = TMP_DataSet.Tables("Timokatalogoi")
            LUE_Timokatalogos.Properties.PopulateColumns()


            ' Populate 'Proepiloges'
            Select_Statement = "SELECT
                    lian_parastatiko        AS `Λιαν. Παραστατικό`,
                    lian_katastash          AS `Λιαν. Κατάσταση`,
                    lian_skopos_diakinhshs  AS `Λιαν. Σκοπός Διακίνησης`,
                    lian_apo                AS `Λιαν. Από`,
                    lian_pros               AS `Λιαν. Προς`,
                    lian_oxhma              AS `Λιαν. Όχημα`,
                    lian_katasthma          AS `Λιαν. Κατάστημα`,
                    lian_apothikh           AS `Λιαν. Αποθήκη`,
                    lian_shmeiwseis         AS `Λιαν. Σημειώσεις`
                FROM [DEM_DB].m1_paraggelies_settings
                WHERE peg_user = '" & MySqlHelper.EscapeString(MainForm.Username) & "' "
            ' The user name is escaped with MySqlHelper.EscapeString before it goes into the
            ' quoted literal. The resulting table is stored in TMP_DataSet but is not bound to any
            ' control in this method.
            If TMP_DataSet.Tables.Contains("Proepiloges") Then TMP_DataSet.Tables.Remove("Proepiloges")
            TMP_DataSet.Tables.Add(RETURN_TABLE(Select_Statement, "Proepiloges"))


            ' Populate 'Rights'
            Select_Statement = "SELECT
                    Pinakas.`Κωδ.`,
                    Pinakas.`Περιγραφή`,
                    Pinakas.`Κατάσταση`,
                    IF(Pinakas.`Κατάσταση` IN ('Ενεργή', 'Δεν Τιμολογείται'), 'True', 'False') AS `Edit`,
                    IF(Pinakas.`Κατάσταση` IN ('Ενεργή', 'Ακυρωμένη'), 'True', 'False') AS `Delete`,
                    IF(Pinakas.`Κατάσταση` IN ('Ενεργή', 'Ακυρωμένη', 'Δεν Τιμολογείται'), 'True', 'False') AS `Change`
                FROM

                    (SELECT
	                    p01	                                            AS `Κωδ.`,
	                    p02	                                            AS `Περιγραφή`,
	                    IF(p03=0 AND p05=0 AND p05_1 =0, 'Ενεργή',
		                    IF(p03=1, 'Ακυρωμένη',
			                    IF(p05=1, 'Κλειδωμένη',
		 		                    IF(p05_1=1, 'Δεν Τιμολογείται', ''
				                    )
				                    )	
		                    )  
	                    )                                               AS `Κατάσταση`
	
	                FROM [PEG_DB].a33) AS Pinakas"
            ' The inner query maps each a33 row to one state by checking flags in order: all three
            ' at zero, then p03=1, then p05=1, then p05_1=1, else an empty string. A row with
            ' p03=1 and p05=1 is therefore 'Ακυρωμένη', because p03 is tested first. The outer
            ' query turns each state into the text flags 'True' or 'False' (strings, not
            ' booleans): 'Κλειδωμένη' and the empty state get 'False' in all three.
            If TMP_DataSet.Tables.Contains("Dikaiwmata_Katastasewn") Then TMP_DataSet.Tables.Remove("Dikaiwmata_Katastasewn")
            TMP_DataSet.Tables.Add(RETURN_TABLE(Select_Statement, "Dikaiwmata_Katastasewn"))

        Catch ex As Exception
            ' The wait form is closed before the message box so the error is not shown while the
            ' wait form is still up.
            If SplashScreenManager1.IsSplashFormVisible = True Then
                SplashScreenManager1.CloseWaitForm()
            End If
            ' The message adds the inner exception's full ToString text when there is one, and
            ' only the outer Message otherwise.
            XtraMessageBox.Show(Me, "Μη Αναμενόμενο Σφάλμα (Fr_Load_Defaults)." & vbNewLine & "Σφάλμα: " & ex.Message & " " & If(IsNothing(ex.InnerException), "", ex.InnerException.ToString), "Μήνυμα Σφάλματος", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

    ''' <summary>
    ''' Has its own Try, so when it is called from Fr_Load_Defaults, a failure here shows its own
    ''' message and the remaining lookups still load. It rebuilds the "Pros" table from scratch on
    ''' each call.
    ''' </summary>
    Private Sub Fr_Load_List_Pros()
        Try
            ' The base rows are the same erpa13 rows with p103 = 1 that feed LUE_Apo, here without
            ' an ORDER BY.
            Dim sSql As String = "SELECT
                    nr01                AS `Κωδ.`,
	    			p01                 AS `Περιγραφή`
                FROM [PEG_DB].erpa13
                WHERE p103 = 1"

            ' A value of "0" in LUE_Ypokatasthma counts the same as no value. In that case only
            ' the base rows are loaded.
            If Not IsNothing(LUE_Ypokatasthma.EditValue) AndAlso Not LUE_Ypokatasthma.EditValue.ToString = "0" Then
                ' UNION takes its column names from the first SELECT, so these rows land under
                ' "Κωδ." and "Περιγραφή". UNION also drops duplicate rows. Each code is built as
                ' "<LUE_Pelaths value>-<nr01>"; for example, 120 and 3 give "120-3".
                ' LUE_Pelaths.EditValue is read with ToString, so it must hold a value whenever
                ' this branch runs.
                sSql &= "
UNION SELECT
                        CONCAT('" & MySqlHelper.EscapeString(LUE_Pelaths.EditValue.ToString) & "', '-', nr01) AS `Κωδ`,
	            	    CONCAT(p603, IF(p605='', '', CONCAT(' (', p605, ')')))      AS `Περιγραφή`
                    FROM [PEG_DB].a71
                    WHERE p601 = '" & MySqlHelper.EscapeString(LUE_Pelaths.EditValue.ToString) & "'"

            End If

            ' Populate 'LUE_Pros'
            If TMP_DataSet.Tables.Contains("Pros") Then TMP_DataSet.Tables.Remove("Pros")
            ' The remove-then-add step above lets this method run again with new LUE_Pelaths and
            ' LUE_Ypokatasthma values without a duplicate-name error.
            TMP_DataSet.Tables.Add(RETURN_TABLE(sSql, "Pros"))

            LUE_Pros.Properties.DisplayMember = "Περιγραφή"
            LUE_Pros.Properties.ValueMember = "Κωδ."
            LUE_Pros.Properties.DataSource = TMP_DataSet.Tables("Pros")
            LUE_Pros.Properties.PopulateColumns()
            LUE_Pros.Properties.Columns("Κωδ.").Width = 70 * MainForm.X_Ratio


            ' The same test as above, so the preset value below exists only when the matching rows
            ' were unioned in.
            If Not IsNothing(LUE_Ypokatasthma.EditValue) AndAlso Not LUE_Ypokatasthma.EditValue.ToString = "0" Then
                ' When a LUE_Ypokatasthma value is set, the destination is fixed and the user
                ' cannot change it. When it is not, Enabled is left as it was, not set back to
                ' True.
                LUE_Pros.Enabled = False
                ' The value is built the same way as the unioned codes, so LUE_Ypokatasthma 3 with
                ' LUE_Pelaths 120 selects "120-3", the a71 row whose nr01 is 3.
                LUE_Pros.EditValue = LUE_Pelaths.EditValue.ToString & "-" & LUE_Ypokatasthma.EditValue.ToString
            End If

        Catch ex As Exception
            ' Same handling as in Fr_Load_Defaults: the wait form is closed first, then the method
            ' name appears in the message so the failing step can be told apart.
            If SplashScreenManager1.IsSplashFormVisible = True Then
                SplashScreenManager1.CloseWaitForm()
            End If
            XtraMessageBox.Show(Me, "Μη Αναμενόμενο Σφάλμα (Fr_Load_List_Pros)." & vbNewLine & "Σφάλμα: " & ex.Message & " " & If(IsNothing(ex.InnerException), "", ex.InnerException.ToString), "Μήνυμα Σφάλματος", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

#End Region

End Class
