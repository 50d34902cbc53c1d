' Builds and runs the serial-number listing query for the form's grid, and manages the grid's find
' panel, auto filter row and per-user saved row filters. A refresh fills a MySQL query template
' with the selected warehouse and subgroup codes, appends a HAVING clause from the availability
' and status radio groups, and rebinds Grid_List to a "View_Main" table that is replaced inside
' TMP_DataSet. Saved filters are rows of m0_settings_layout_filters keyed by user and form name;
' they are loaded into a "Filters" table in the same DataSet that backs the REP_LUE_Row_Filter
' lookup. Choosing a lookup entry copies its stored string into GV_List.ActiveFilterString. Saving
' or deleting a filter writes to the database and then reloads the lookup, so the list is rebuilt
' from the table after each change.
Imports DevExpress.XtraEditors
Imports DevExpress.XtraGrid.Views.Grid
Imports DevExpress.XtraGrid.Views.BandedGrid

Partial Public Class Serial_Numbers
    Inherits DevExpress.XtraEditors.XtraForm


#Region " Grafiko Perivallon Xristi "
    ''' <summary>
    ''' Refresh handler. When it is run through PerformClick from BTN_Layout_Restore, its Finally
    ''' closes the wait form that handler opened, which is why that handler checks visibility before
    ''' closing it.
    ''' </summary>
    Private Sub BTN_Refresh_Grid_ItemClick(sender As Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles BTN_Refresh.ItemClick
        'Fortwsh tou Query kai anazhthsh
        Try

            ' The visibility check keeps ShowWaitForm from being called on a wait form that is
            ' already open.
            If SplashScreenManager1.IsSplashFormVisible = False Then SplashScreenManager1.ShowWaitForm()
            SplashScreenManager1.SetWaitFormDescription("Ανανέωση λίστας σε εξέλιξη...")

            ' Fr_Run_Refresh_Query catches and reports its own exceptions, so this Catch mostly
            ' covers failures of the splash calls.
            Fr_Run_Refresh_Query()

        Catch ex As Exception
            XtraMessageBox.Show(Me, "Μη Αναμενόμενο Σφάλμα (BTN_Refresh_ItemClick)." & vbNewLine &
                               "Σφάλμα: " & ex.Message & " " & If(ex.InnerException IsNot Nothing, ex.InnerException.ToString, ""),
                               "Μήνυμα Σφάλματος",
                               MessageBoxButtons.OK, MessageBoxIcon.Error)
        Finally
            If SplashScreenManager1.IsSplashFormVisible = True Then SplashScreenManager1.CloseWaitForm()
        End Try

    End Sub
    ''' <summary>
    ''' The query returns one row per serial record (i31.nr01) and warehouse (i16.p01) pair.
    ''' Quantity is the sum of i01.p012 times i15.p03 minus the sum times i15.p04. For example, a
    ''' movement of 5 with p03=1, p04=0 and a movement of 2 with p03=0, p04=1 give 5 - 2 = 3. Each
    ''' price column is shown only when the average of the grouped values equals their distinct
    ''' list: values 10 and 10 give 10, while 10 and 12 give 0.
    ''' </summary>
    Private Sub Fr_Run_Refresh_Query()
        ' Because the WHERE clause tests i16 and i22 columns, serial records with no movement in a
        ' listed warehouse, or with no subgroup, drop out even though those tables are LEFT
        ' JOINed.
        Try
            'Dhmiourgia Query
            Dim str As String = <![CDATA[SELECT
                    i31.nr01                                                                AS `ΜΚ`,
                    if(i31.p023=0, 'T', 'F')                                                AS `Ενεργό Serial Number`,
                    CAST(i31.remfdate AS DATE)                                              AS `Ημ. Καταχώρησης Serial Number`,
                    i31.p02                                                                 AS `Serial Number`,
	                IF(i31.p015='*Auto*', '', i31.p015)                                     AS `Σχόλια Serial Number`,
	                IFNULL(SUM(i01.p012 * i15.p03), 0) - IFNULL(SUM(i01.p012 * i15.p04), 0) AS `Τεμάχια`, 
                    i16.p01                                                                 AS `Αποθήκη`, 
                    CAST(i31.p03 AS DATE)                                                   AS `Έναρξη Εγγύησης`, 
                    CAST(i31.p04 AS DATE)                                                   AS `Λήξη Εγγύησης`, 
                    ifnull(crm_pel.p19, '')                                                 AS `Πελάτης Πρώτης Κίνησης`, 
                    ifnull(crm_idi.p19, '')                                                 AS `Ιδιοκτήτης`, 

					GROUP_CONCAT(DISTINCT IFNULL(i00.pno, '') SEPARATOR ' [] ')                                       AS `Κωδικός`,
	                GROUP_CONCAT(DISTINCT IFNULL(i00.name, '') SEPARATOR ' [] ')										  AS `Περιγραφή`,
		            GROUP_CONCAT(DISTINCT IFNULL(i00.p9000, '') SEPARATOR ' [] ')										  AS `Δεύτερη Περιγραφή`,
			        GROUP_CONCAT(DISTINCT IFNULL(i49.p02, '') SEPARATOR ' [] ')											  AS `Κατασκευαστής`,
				    GROUP_CONCAT(DISTINCT IFNULL(i21.p00, '') SEPARATOR ' [] ')											  AS `Ομάδα`, 
					GROUP_CONCAT(DISTINCT IFNULL(i22.p00, '') SEPARATOR ' [] ')											  AS `Υποομάδα`, 
	                GROUP_CONCAT(DISTINCT IFNULL(i00.p01, '') SEPARATOR ' [] ')											  AS `Barcode`,
		            GROUP_CONCAT(DISTINCT IFNULL(i00.p9001, '') SEPARATOR ' [] ')										  AS `Αντιστοιχία (Κωδ. Εργοστασίου)`,
			        GROUP_CONCAT(DISTINCT IFNULL(i10.p02, '') SEPARATOR ' [] ')											  AS `Τύπος Είδους`,
				    ROUND(IFNULL(i13.p03, 0), 2)																		  AS `Φ.Π.Α (%)`,
					IF( SUM(i00.timh1) / COUNT(i00.timh1) = GROUP_CONCAT(DISTINCT i00.timh1), ROUND(i00.timh1, 3), 0) AS `Τιμή Κόστους`,
	                IF( SUM(i00.p610)  / COUNT(i00.p610)  = GROUP_CONCAT(DISTINCT i00.p610),  ROUND(i00.p610,  3), 0) AS `Τιμή Αγοράς`,
		            IF( SUM(i00.timh4) / COUNT(i00.timh4) = GROUP_CONCAT(DISTINCT i00.timh4), ROUND(i00.timh4, 3), 0) AS `Τιμή Υπερχονδρικής`,
			        IF( SUM(i00.timh3) / COUNT(i00.timh3) = GROUP_CONCAT(DISTINCT i00.timh3), ROUND(i00.timh3, 3), 0) AS `Τιμή Χονδρικής`,
				    IF( SUM(i00.timh2) / COUNT(i00.timh2) = GROUP_CONCAT(DISTINCT i00.timh2), ROUND(i00.timh2, 3), 0) AS `Τιμή Λιανικής`,
                    IF(IFNULL(i00.ps01, 'F') IN ('F','0'), 'F', 'T')													  AS `Παρακολουθεί Serial Number`,
	                IF(IFNULL(i00.p904, 'F') IN ('F','0'), 'F', 'T')													  AS `Παρακολουθεί Παρτίδες`,
		            IF(IFNULL(i00.p203, 'F') IN ('F','0'), 'T', 'F')													  AS `Ενεργό Για Πωλήσεις`,

                    CAST(CONCAT(i00.remfdate, ' ', i00.remftime) AS DATETIME)	AS `Ημ. Καταχώρησης`,
				    i00.remfuser																					AS `Χρήστης Καταχώρησης`,
	                CAST(CONCAT(i00.remdate, ' ', i00.remtime) AS DATETIME)		AS `Ημ. Τελευταίας Τροποποίησης`,
		            i00.remuser																					    AS `Χρήστης Τελευταίας Τροποποίησης`

                FROM [PEG_DB].i31
                LEFT JOIN [PEG_DB].i00            ON i31.p01   = i00.pno
	            LEFT JOIN [PEG_DB].i13            ON i00.fpa   = i13.p01
		        LEFT JOIN [PEG_DB].i10            ON i00.p62   = i10.p01
			    LEFT JOIN [PEG_DB].i49            ON i00.p9907 = i49.p01
				LEFT JOIN [PEG_DB].i21            ON i00.p9901 = i21.nr01
	            LEFT JOIN [PEG_DB].i22            ON i00.p9902 = i22.nr01
                LEFT JOIN [PEG_DB].d00 AS crm_pel ON i31.p070  = crm_pel.nr01
                LEFT JOIN [PEG_DB].d00 AS crm_idi ON i31.p07   = crm_idi.nr01
                LEFT JOIN [PEG_DB].i32            ON i31.p01   = i32.p01       AND i31.p02 = i32.p02
                LEFT JOIN [PEG_DB].i01            ON i32.p00   = i01.nr01      AND i32.p010 = '1'
                LEFT JOIN [PEG_DB].i15            ON i15.p01   = i01.p05
                LEFT JOIN [PEG_DB].i16            ON i01.p610  = i16.p00 
                WHERE
                  i16.p00  IN ([%%KWDIKOI_APOTHIKES%%]) AND
                  i22.nr01 IN ([%%KWDIKOI_YPOOMADES%%])
                GROUP BY i31.nr01, i16.p01 ]]>.Value

            'Antikatastash tou keimenou kai ton kwdikon
            str = str.Replace("[%%KWDIKOI_APOTHIKES%%]", If(Combo_Apothikes.EditValue.ToString <> "", Combo_Apothikes.EditValue.ToString, "-1"))
            ' Each combo's EditValue is pasted unchanged into its IN list, so it has to be a
            ' comma-separated list of codes. An empty value becomes -1 so that the IN list is
            ' never empty, which would be invalid SQL.
            str = str.Replace("[%%KWDIKOI_YPOOMADES%%]", If(Combo_Ypoomades.EditValue.ToString <> "", Combo_Ypoomades.EditValue.ToString, "-1"))


            'Filtro Upoloipwn Diathesimothtas kai Katastashs
            '------------------------------------------------
            Dim filter As New List(Of String)

            ' Availability radio: "1" keeps only rows with a positive quantity and "2" keeps zero
            ' or negative ones. Any other value adds no condition. These conditions go in HAVING
            ' because `Τεμάχια` is an aggregate alias, which WHERE cannot reference.
            If RDG_Diathesimothta.EditValue.ToString = "1" Then
                filter.Add("`Τεμάχια` > 0")
            End If
            ' Quantities that cancel out to exactly 0 fall under this "2" branch, not under "1".
            If RDG_Diathesimothta.EditValue.ToString = "2" Then
                filter.Add("`Τεμάχια` <= 0")
            End If

            ' Status radio works the same way on the 'T'/'F' alias. For example, both radios set
            ' to "1" append " HAVING `Τεμάχια` > 0 AND `Ενεργό Serial Number` = 'T'" after the
            ' GROUP BY.
            If RDG_Katastash.EditValue.ToString = "1" Then
                filter.Add("`Ενεργό Serial Number` = 'T'")
            End If
            If RDG_Katastash.EditValue.ToString = "2" Then
                filter.Add("`Ενεργό Serial Number` = 'F'")
            End If

            'Dhmiourgia keimenou filtrou
            Dim strFILTER As String = If(filter.Count > 0, " HAVING " & String.Join(" AND ", filter), "")

            'Enswmatwsh tou filtrou sto arxiko query
            str = str & strFILTER
            '------------------------------------------------


            'Afairesh tou Table apo to DataSet an uparxei hdh
            If TMP_DataSet.Tables.Contains("View_Main") = True Then
                ' The old table has to be removed first, because DataTableCollection.Add throws
                ' when a table with the same name already exists. The grid is then rebound to the
                ' newly added table.
                TMP_DataSet.Tables.Remove("View_Main")
            End If

            'Pernei ta dedomena apo ton MySQL Server kai ta topothetei ston Pinaka
            TMP_DataSet.Tables.Add(RETURN_TABLE(str, "View_Main"))

            'Pagwnei to Grid
            Grid_List.DataSource = TMP_DataSet.Tables("View_Main")

        Catch ex As Exception
            XtraMessageBox.Show(Me, "Μη Αναμενόμενο Σφάλμα (Fr_Load_SQL_Query)." & vbNewLine &
                               "Σφάλμα: " & ex.Message & " " & If(ex.InnerException IsNot Nothing, ex.InnerException.ToString, ""),
                               "Μήνυμα Σφάλματος",
                               MessageBoxButtons.OK, MessageBoxIcon.Hand)
        End Try

    End Sub

    ''' <summary>
    ''' Layout restore first unchecks find and row filters, whose CheckedChanged handlers clear the
    ''' find text and column filters. It then deletes each stored layout of every view in Grid_List
    ''' under this form's name, rebuilds View_Main and reruns the query. The For Each casts each
    ''' view to BandedGridView, so a view of another type would throw InvalidCastException.
    ''' </summary>
    Private Sub BTN_Layout_Restore_ItemClick(sender As Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles BTN_Layout_Restore.ItemClick
        'Epanafora ths Diaxeiristikhs Seiras twn Listwn sthn arxikh morfh tous
        Try
            ' DoEvents below lets the wait form paint its new description before the grid work
            ' blocks the UI thread.
            If SplashScreenManager1.IsSplashFormVisible = False Then SplashScreenManager1.ShowWaitForm()
            SplashScreenManager1.SetWaitFormDescription("Επαναφορά Layout σε εξέλιξη...")

            'Allagh tou Processing Message,kathws to grid kanei freeze thn othonh
            'opote afta ta shmeia den fainontai
            Application.DoEvents()

            'Kleisimo ths Anazhthshs Shmeion sta Grids
            Chk_Show_Find.Checked = False
            ' Setting Checked to False raises CheckedChanged only when the item was checked, and
            ' that runs the hide branch of each handler.
            Chk_Show_Row_Filters.Checked = False

            'Afairesh olwn twn layout pou uparxoyn se ola ta Views
            '......................................................
            For Each view As BandedGridView In Grid_List.ViewCollection
                ' Layouts are addressed by form Name plus view Name, matching the keys under which
                ' they were stored per view.
                Delete_Grid_Layout(Name, view.Name)
            Next
            '......................................................

            'Epanafora twn Listwn
            Fr_Arxikopoihsh_View_Main()
            ' PerformClick runs the refresh handler synchronously. Its Finally may already have
            ' closed the wait form, hence the visibility guards in the Catch and Finally here.
            BTN_Refresh.PerformClick()

        Catch ex As Exception
            ' Closing the wait form before the message box keeps it from covering the error
            ' dialog. Finally then finds it already closed and skips it.
            If SplashScreenManager1.IsSplashFormVisible = True Then SplashScreenManager1.CloseWaitForm()
            XtraMessageBox.Show(Me, "Μη Αναμενόμενο Σφάλμα (BTN_Restore_Layout_ItemClick)." & vbNewLine &
                   "Σφάλμα: " & ex.Message & " " & If(ex.InnerException IsNot Nothing, ex.InnerException.ToString, ""),
                   "Μήνυμα Σφάλματος", MessageBoxButtons.OK, MessageBoxIcon.Error)
        Finally
            If SplashScreenManager1.IsSplashFormVisible = True Then SplashScreenManager1.CloseWaitForm()
        End Try
    End Sub

    ''' <summary>
    ''' Checking shows the find panel permanently along with the Find_Type mode chooser. Unchecking
    ''' clears the find text before hiding the panel, so a hidden search does not keep narrowing the
    ''' rows.
    ''' </summary>
    Private Sub Chk_Show_Find_CheckedChanged(sender As Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles Chk_Show_Find.CheckedChanged
        Dim flag As Boolean = True

        Try
            Dim isChecked As Boolean = Chk_Show_Find.Checked

            If isChecked Then
                If isChecked = flag Then
                    'Emfanish panel anazhthshs
                    '-------------------------
                    GV_List.OptionsFind.AlwaysVisible = True
                    Find_Type.Visibility = DevExpress.XtraBars.BarItemVisibility.Always
                End If

            Else
                'Apokrypsh panel anazhthshs
                '--------------------------
                GV_List.FindFilterText = ""
                ' The FindFilterText is emptied before AlwaysVisible is turned off, so rows hidden
                ' by the last search reappear.
                GV_List.OptionsFind.AlwaysVisible = False
                Find_Type.Visibility = DevExpress.XtraBars.BarItemVisibility.Never

            End If

        Catch ex As Exception
            XtraMessageBox.Show(Me, "Μη Αναμενόμενο Σφάλμα (Chk_Show_Find_CheckedChanged)." & vbNewLine &
                   "Σφάλμα: " & ex.Message & " " & If(ex.InnerException IsNot Nothing, ex.InnerException.ToString, ""),
                   "Μήνυμα Σφάλματος", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try

    End Sub
    ''' <summary>
    ''' With "1" the find panel hides rows that do not match (Filter behavior). With "2" it only
    ''' highlights matches and keeps every row (Search behavior). Other values leave the current
    ''' behavior as it is.
    ''' </summary>
    Private Sub Find_Type_EditValueChanged(sender As Object, e As EventArgs) Handles Find_Type.EditValueChanged
        'Anazhthsh me Filtro h me Anazhthsh
        Select Case Find_Type.EditValue.ToString

            Case "1"
                GV_List.OptionsFind.Behavior = FindPanelBehavior.Filter
            Case "2"
                GV_List.OptionsFind.Behavior = FindPanelBehavior.Search

        End Select
    End Sub


    ''' <summary>
    ''' Showing turns on the saved-filter lookup and menu, allows column filtering and shows the
    ''' auto filter row. If a saved filter is still selected, its string is applied again. Hiding
    ''' removes column filters but leaves LUE_Row_Filter's selection alone, so checking again
    ''' restores that filter.
    ''' </summary>
    Private Sub Chk_Show_Row_Filters_CheckedChanged(sender As Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles Chk_Show_Row_Filters.CheckedChanged
        Dim flag As Boolean = True

        Try
            Dim isChecked As Boolean = Chk_Show_Row_Filters.Checked

            If isChecked Then
                If isChecked = flag Then
                    'Emfanish kai Efarmoghή Προεπιλεγμένου Φίλτρου
                    '---------------------------------------------
                    LUE_Row_Filter.Visibility = DevExpress.XtraBars.BarItemVisibility.Always
                    Pull_Down_Menu_Filters.Visibility = DevExpress.XtraBars.BarItemVisibility.Always


                    'Emfanish Fintres Grammhs
                    '----------------------------------------------

                    GV_List.OptionsCustomization.AllowFilter = True
                    GV_List.OptionsView.ShowAutoFilterRow = True

                    If Not LUE_Row_Filter.EditValue Is Nothing Then
                        ' The lookup's key maps back to its bound row in the "Filters" table,
                        ' whose Filter column holds the saved criteria string. The "[Χωρίς
                        ' Φίλτρο]" row has an empty string there, which clears the grid filter.
                        Dim row As DataRowView = REP_LUE_Row_Filter.GetDataSourceRowByKeyValue(LUE_Row_Filter.EditValue)
                        GV_List.ActiveFilterString = row("Filter").ToString
                    End If
                End If


            Else
                'Apokrypsh kai Apenergopoihsh Ενεργού Φίλτρου Γραμμών
                '----------------------------------------------------
                LUE_Row_Filter.Visibility = DevExpress.XtraBars.BarItemVisibility.Never
                Pull_Down_Menu_Filters.Visibility = DevExpress.XtraBars.BarItemVisibility.Never


                'Apokrypsh Fintres Grammhs
                '----------------------------------------------
                GV_List.OptionsCustomization.AllowFilter = False
                GV_List.OptionsView.ShowAutoFilterRow = False
                GV_List.ClearColumnsFilter()

            End If

        Catch ex As Exception
            XtraMessageBox.Show(Me, "Μη Αναμενόμενο Σφάλμα (Chk_Show_Row_Filters_CheckedChanged)." & vbNewLine &
                   "Σφάλμα: " & ex.Message & " " & If(ex.InnerException IsNot Nothing, ex.InnerException.ToString, ""),
                   "Μήνυμα Σφάλματος", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub
    ''' <summary>
    ''' Loads the saved filters into a UNION of a fixed "[Χωρίς Φίλτρο]" row (key '-1', empty
    ''' Filter) and the rows of Type 'Filter' stored for MainForm.Username and this form's Name. The
    ''' result replaces the "Filters" table in TMP_DataSet.
    ''' </summary>
    Private Sub Fr_Load_Row_Filters()

        'Fortwsh twn row filters
        Try
            'Dhmiourgia query
            Dim str As String =
                <![CDATA[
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
				  AND User = ']]>.Value & EscapeSTR(MainForm.Username) & <![CDATA['
				  AND Form_Name = ']]>.Value & EscapeSTR(Name) & "'"

            'Afairesh tou Table apo to DataSet an uparxei hdh
            If TMP_DataSet.Tables.Contains("Filters") = True Then
                ' The remove-then-add order is needed for the same duplicate-name reason as the
                ' "View_Main" table.
                TMP_DataSet.Tables.Remove("Filters")
            End If

            'Pernei ta dedomena apo ton MySQL Server kai ta topothetei ston Pinaka
            TMP_DataSet.Tables.Add(RETURN_TABLE(str, "Filters"))


            ' ValueMember is the key column, so LUE_Row_Filter.EditValue holds a filter's nr01 (or
            ' '-1'), and its Name is what the user sees.
            REP_LUE_Row_Filter.DisplayMember = "Όνομα Φίλτρου"
            REP_LUE_Row_Filter.ValueMember = "Κωδ."
            REP_LUE_Row_Filter.DataSource = TMP_DataSet.Tables("Filters")

            ' PopulateColumns builds the lookup columns from the bound table. It must run after
            ' DataSource is set so that Columns("Κωδ.") and Columns("Filter") exist below. Index 1
            ' makes typed text search the name column.
            REP_LUE_Row_Filter.PopulateColumns()
            REP_LUE_Row_Filter.AutoSearchColumnIndex = 1

            'Kathorismos platous kai apokrypsh sthlwn
            REP_LUE_Row_Filter.Columns("Κωδ.").Width = 15
            ' The criteria string stays in the data source but is hidden from the dropdown.
            ' Resetting EditValue to Nothing afterwards fires EditValueChanged when a filter was
            ' selected, which clears the grid's active filter.
            REP_LUE_Row_Filter.Columns("Filter").Visible = False

            'Kathorismos twn Default Timwn twn LookUpEdits
            LUE_Row_Filter.EditValue = Nothing

        Catch ex As Exception
            XtraMessageBox.Show(Me, "Μη Αναμενόμενο Σφάλμα (Fr_Load_Row_Filters)." & vbNewLine &
                     "Σφάλμα: " & ex.Message & " " & If(ex.InnerException IsNot Nothing, ex.InnerException.ToString, ""),
                     "Μήνυμα Σφάλματος",
                     MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub
    ''' <summary>
    ''' Nothing clears the grid filter. Any other key looks up its row and applies the stored
    ''' string, and for the "[Χωρίς Φίλτρο]" row that string is empty.
    ''' </summary>
    Private Sub LUE_Row_Filter_EditValueChanged(sender As Object, e As EventArgs) Handles LUE_Row_Filter.EditValueChanged
        'Epilogh tou row filter pou tha xrhsimopoihthei

        Try
            'Elegxos an epilextei filtro h oxi kai an prepei na ginei kathari h apenergopoihsh
            If LUE_Row_Filter.EditValue Is Nothing Then
                GV_List.ActiveFilterString = Nothing
            Else
                Dim row As DataRowView = REP_LUE_Row_Filter.GetDataSourceRowByKeyValue(LUE_Row_Filter.EditValue)
                GV_List.ActiveFilterString = row("Filter").ToString
            End If

        Catch ex As Exception
            XtraMessageBox.Show(Me, "Μη Αναμενόμενο Σφάλμα (LUE_Row_Filter_EditValueChanged)." & vbNewLine &
                   "Σφάλμα: " & ex.Message & " " & If(ex.InnerException IsNot Nothing, ex.InnerException.ToString, ""),
                   "Μήνυμα Σφάλματος", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

    ''' <summary>
    ''' Saving needs a non-empty active filter. It asks for a name, inserts a row holding the user,
    ''' form Name, Type 'Filter', the name and the current ActiveFilterString, then reloads the
    ''' lookup and selects the new entry.
    ''' </summary>
    Private Sub BTN_Save_Filter_ItemClick(sender As Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles BTN_Save_Filter.ItemClick
        'Apothhkeyei to filtro
        Try
            'Elegxos an uparxei filtro
            If GV_List.ActiveFilterString.ToString = "" Then
                ' Exiting here avoids storing a filter row with an empty criteria string.
                XtraMessageBox.Show(Me, "Δεν έχετε ορίσει κανένα φίλτρο.", "Μήνυμα Σφάλματος", MessageBoxButtons.OK, MessageBoxIcon.Error)
                Exit Sub
            End If


            'Eggrafh tou filtrou sth vash dedomenwn
            '--------------------------------------
            Dim inputTextBox As New TextEdit
            ' XtraInputBox returns the TextEdit's value, or Nothing when the user cancels, which
            ' skips the insert entirely.
            Dim args As XtraInputBoxArgs = New XtraInputBoxArgs
            args.Caption = "Νέο Φίλτρο"
            args.Prompt = "Όνομα Φίλτρου:"
            args.Editor = inputTextBox
            args.DefaultButtonIndex = 0
            Dim result As Object = XtraInputBox.Show(args)

            'An  o xristhw evale kati
            If Not result Is Nothing Then

                'Elegxos megethous tou onomatos tou filtrou
                result = String_Limit(result.ToString, 50)

                'Eggrafh tou filtrou sth vash dedomenwn
                DATABASE_UPDATE("INSERT INTO [DEM_DB].m0_settings_layout_filters (User, Form_Name, Type, Name, Value) VALUES (
'" & EscapeSTR(MainForm.Username) & "', 
'" & EscapeSTR(Name) & "', 
'Filter', 
'" & EscapeSTR(result.ToString) & "', 
'" & EscapeSTR(GV_List.ActiveFilterString) & "')")

                'Epanafora twn filtrwn kai epilogh tou filtrou pou molis
                'arxikopoihthike
                Fr_Load_Row_Filters()
                ' After the reload the new entry is found by its name, using the same shortened
                ' text that was stored. Names are not unique, so with duplicates the highest key
                ' (the newest row) is selected.
                Dim New_Filter_Row As DataRowView = Newest_Filter_Row(TMP_DataSet.Tables("Filters"), result)
                ' 0 is used when no row with that name is found. CULng converts the key column's
                ' value to a number for EditValue.
                Dim newKey As ULong = If(New_Filter_Row Is Nothing, 0UL, CULng(New_Filter_Row("Κωδ.")))
                ' Assigning EditValue raises LUE_Row_Filter_EditValueChanged, which looks up the
                ' row and reapplies the saved string to the grid.
                LUE_Row_Filter.EditValue = newKey

                ' The confirmation appears only after the insert and reload have both completed
                ' without throwing.
                XtraMessageBox.Show(Me, "Το νέο φίλτρο αποθηκεύτηκε επιτυχώς.", "Μήνυμα Ενημέρωσης", MessageBoxButtons.OK, MessageBoxIcon.Information)

            End If
        Catch ex As Exception
            XtraMessageBox.Show(Me, "Μη Αναμενόμενο Σφάλμα (BTN_Save_Filter_ItemClick)." & vbNewLine &
                   "Σφάλμα: " & ex.Message & " " & If(ex.InnerException IsNot Nothing, ex.InnerException.ToString, ""),
                   "Μήνυμα Σφάλματος", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

    ''' <summary>
    ''' Deleting needs a selected lookup entry. Its name is read for the confirmation prompt, and
    ''' only a Yes answer deletes it.
    ''' </summary>
    Private Sub BTN_Delete_Filter_ItemClick(sender As Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles BTN_Delete_Filter.ItemClick
        'Diagrafh epilegmenou filtrou
        Try
            'An den exei epilegei kanena fintro
            If LUE_Row_Filter.EditValue Is Nothing Then
                XtraMessageBox.Show(Me, "Δεν έχετε επιλέξει φίλτρο προς διαγραφή", "Μήνυμα Σφάλματος", MessageBoxButtons.OK, MessageBoxIcon.Error)
                Exit Sub
            End If

            'Vres ti perigrafh tou filtrou poy tha diagrapei
            Dim row As DataRowView = REP_LUE_Row_Filter.GetDataSourceRowByKeyValue(LUE_Row_Filter.EditValue)
            ' The name is taken from the lookup's bound row, so the prompt shows exactly what the
            ' dropdown displays.
            Dim Filter_Name As String = row("Όνομα Φίλτρου").ToString

            'An einai ok na diagrafei to diagrapse kai kane refresh to combo
            If XtraMessageBox.Show(Me, "Θέλετε να διαγράψετε το φίλτρο [" & Filter_Name & "] ?", "Μήνυμα Επιβεβαίωσης",
                                   MessageBoxButtons.YesNo, MessageBoxIcon.Question) = DialogResult.Yes Then
                ' The row is deleted by its nr01 key, not by name, because names can repeat.
                ' ClearColumnsFilter then drops the filter that was applied from this entry.
                DATABASE_DELETE("DELETE FROM [DEM_DB].m0_settings_layout_filters WHERE nr01 = '" & EscapeSTR(LUE_Row_Filter.EditValue.ToString) & "'")
                'Afairesh Filtrou Stylwn Grammwn An Uparxei Energo Sto Sygkekrimeno View
                GV_List.ClearColumnsFilter()
                ' The reload rebinds the lookup without the deleted row and resets the selection
                ' to Nothing.
                Fr_Load_Row_Filters()
            End If

        Catch ex As Exception
            XtraMessageBox.Show(Me, "Μη Αναμενόμενο Σφάλμα (BTN_Delete_Filter_ItemClick)." & vbNewLine &
                   "Σφάλμα: " & ex.Message & " " & If(ex.InnerException IsNot Nothing, ex.InnerException.ToString, ""),
                   "Μήνυμα Σφάλματος", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

#End Region


End Class
