' Loads the order list into Grid_List from the database and manages the grid's find panel,
' row-filter bar items and per-user saved filters. The refresh button shows a wait form and calls
' Fr_Load_SQL_Query, which fills a query template, reloads the "View_Main" table of TMP_DataSet
' and binds it to the grid. Saved filters live in m0_settings_layout_filters. Fr_Load_Row_Filters
' reloads them into the "Filters" table behind REP_LUE_Row_Filter and clears the selection.
' LUE_Row_Filter_EditValueChanged then copies the chosen row's Filter text into
' GV_List.ActiveFilterString. The save, update and rename handlers write to that table, reload the
' list and select the affected filter again.
Imports System.Windows.Forms
Imports DevExpress.XtraGrid.Views
Imports DevExpress.XtraBars
Imports DevExpress.XtraBars.ToolbarForm
Imports DevExpress.XtraEditors
Imports DevExpress.XtraSplashScreen.SplashScreenManager
Imports DevExpress.XtraEditors.Controls

Partial Public Class Paraggelies
    Inherits DevExpress.XtraEditors.XtraForm

    ''' <summary>
    ''' Shows the wait form only if it is not already up, since the restore-layout handler calls
    ''' this one while its own wait form is visible; a second ShowWaitForm is never attempted.
    ''' </summary>
    Private Sub BTN_Refresh_Grid_ItemClick(sender As Object, e As ItemClickEventArgs) Handles BTN_Refresh.ItemClick
        Try

            ' Έλεγχος αν η Wait Form είναι ήδη ενεργή, αν όχι ανοίγει Splash Screen
            If Not SplashScreenManager1.IsSplashFormVisible Then
                SplashScreenManager1.ShowWaitForm()
            End If

            ' The description is set after the visibility check, so it also relabels a wait form
            ' opened by a caller.
            SplashScreenManager1.SetWaitFormDescription("Ανανέωση λίστας σε εξέλιξη...")

            ' Επαναφόρτωση του GridControl με νέα δεδομένα από την ΒΔ
            Call Fr_Load_SQL_Query()

        Catch ex As Exception

            ' The wait form is closed before the message box so the error is not hidden behind it;
            ' the visibility test keeps the Finally block from closing it a second time.
            If SplashScreenManager1.IsSplashFormVisible Then
                SplashScreenManager1.CloseWaitForm()
            End If

            XtraMessageBox.Show(Me, "Μη Αναμενόμενο Σφάλμα (BTN_Refresh_ItemClick)." &
                                vbNewLine & "Σφάλμα: " & ex.Message & " " & If(ex.InnerException IsNot Nothing, ex.InnerException.ToString(), ""),
                                "Μήνυμα Σφάλματος", MessageBoxButtons.OK, MessageBoxIcon.Error)

        Finally

            ' Πάντα Κλείνουμε την Form αν είναι ανοικτή
            If SplashScreenManager1.IsSplashFormVisible Then SplashScreenManager1.CloseWaitForm()

        End Try
    End Sub
    ''' <summary>
    ''' Rebuilds the grid's data from scratch on each call. It fills the template's four bracketed
    ''' tokens, fetches the result through RETURN_TABLE under the name "View_Main", and binds that
    ''' table to Grid_List. It catches its own errors, so a failure here shows a message and returns
    ''' normally to the refresh handler.
    ''' </summary>
    Private Sub Fr_Load_SQL_Query()
        Try

            ' Ορισμός Query 
            Query_GV_List = "SELECT
                    a57.nr01                                                                        AS `Κωδ.`,
                    CAST(CONCAT(a57.p01, ' ', a57.p02) AS DATETIME)                                 AS `Ημερομηνία`,
                    a57.p590                                                                        AS `Κωδ. Κατάστασης`,
                    a33.p02                                                                         AS `Κατάσταση`,
                    a33.p101                                                                        AS `Κωδ. Χρώματος Κατάστασης`,
                    us0.p100                                                                        AS `Πωλητής`,
                    a57.p03                                                                         AS `Κωδ. Πελάτη`,
                    CONCAT(TRIM(a01.p19), IF(a01.p190='', '', CONCAT(' (', TRIM(a01.p190), ')')))   AS `Πελάτης`,
                    a57.p04                                                                         AS `Κωδ. Υποκαταστήματος`,
                    CONCAT(a71.p603, IF(a71.p605='', '', CONCAT(' (', a71.p605, ')')))              AS `Υποκατάστημα`,
                    a57.p05                                                                         AS `Κωδ. Παραστατικού`,
	    			a10.p02                                                                         AS `Παραστατικό`,
                    a57.p010                                                                        AS `Αιτιολογία`,
                    a57.p011                                                                        AS `Παρατηρήσεις`,
                    a57.p30                                                                         AS `Σημειώσεις`,
                    t07.p02                                                                         AS `Κατάστημα Κίνησης`,
                    i16.p01                                                                         AS `Αποθήκη Κίνησης`,
                    a57.p012                                                                        AS `Σκοπός Διακίνησης`,
                    a57.p013                                                                        AS `Τόπος Προέλευσης (Από)`,
                    a57.p014                                                                        AS `Τόπος Προορισμού (Προς)`,
                    a57.p702                                                                        AS `Αριθμός Κυκλοφορίας`,
                    a57.p09                                                                         AS `Κωδ. Καθεστώτος Φ.Π.Α`,
                    a26.p02                                                                         AS `Καθεστώς Φ.Π.Α`,
                    IF(a57.p07 = '1', 'T', 'F')                                                     AS `Τιμές με Φ.Π.Α`,
                    a14.p01                                                                         AS `Τρόπος Είσπραξης`,
                    a57.p0100                                                                       AS `Αρχική Αξία`,
                    a57.p0101                                                                       AS `Έκπτωση (%)`,
                    a57.p0102                                                                       AS `Έκπτωση (€)`,
                    a57.p0105                                                                       AS `Φ.Π.Α`,
                    a57.p0108                                                                       AS `Επιβαρύνσεις`,
                    a57.p0109                                                                       AS `Σύνολο (Μετά Έκπτωσης & Φόρων)`,
                    
                    CAST(CONCAT(a57.remfdate, ' ', a57.remftime) AS DATETIME)   AS `Ημ. Καταχώρησης`,
                    a57.remfuser                                                AS `Χρήστης Καταχώρησης`,
                    CAST(CONCAT(a57.remdate, ' ', a57.remtime) AS DATETIME)     AS `Ημ. Τελευταίας Τροποποίησης`,
                    a57.remuser                                                 AS `Χρήστης Τελευταίας Τροποποίησης`

                FROM [DEM_DB].m1_paraggelies
                LEFT JOIN [PEG_DB].a57  ON m1_paraggelies.mk_a57  = a57.nr01
                LEFT JOIN [PEG_DB].a01  ON a57.p03                = a01.nr01  /* Πελάτες */
                LEFT JOIN [PEG_DB].a71  ON a57.p04                = a71.nr01  /* Υποκαταστήματα Πελατών */
                LEFT JOIN [PEG_DB].a10  ON a57.p05                = a10.p01   /* Παραμετροποίηση Παραστατικών Πελατών */
                LEFT JOIN [PEG_DB].a26  ON a57.p09                = a26.p01   /* Καθεστώτα ΦΠΑ */
                LEFT JOIN [PEG_DB].a14  ON a57.p015               = a14.nr01  /* Τρόποι Είσπραξης */
                LEFT JOIN [PEG_DB].us0  ON a57.p016               = us0.p01   /* Χρήστες */
                LEFT JOIN [PEG_DB].i16  ON a57.p703               = i16.p00   /* Αποθήκες */
                LEFT JOIN [PEG_DB].t07  ON a57.p0121              = t07.p01   /* Καταστήματα */
                LEFT JOIN [PEG_DB].a33  ON a57.p590               = a33.nr01  /* Καταστάσεις Παραγγελιών */

                [%%WHERE%%]
                [%%HAVING%%]
                [%%GROUP%%]
                [%%ORDER%%]"

            ' Replace returns new strings, so the tokens are filled on this local copy and
            ' Query_GV_List keeps the unfilled template. The WHERE clause keeps only rows whose
            ' LEFT JOIN to a57 found a match (nr01 IS NOT NULL). It limits a57.p01 to the range of
            ' the two date editors formatted as yyyy/MM/dd, and a57.p590 to the status codes in
            ' CHK_Edit_Katastaseis. That editor's EditValue text goes verbatim inside IN (...), so
            ' it must already be a comma-separated list. If it is Nothing, ToString throws and the
            ' catch below reports it.
            Dim SQL_Query As String = Query_GV_List

            ' Δημιουργία WHERE για επιλογή των εγγραφών που θα εμφανιστούν στη λίστα
            SQL_Query = SQL_Query.Replace("[%%WHERE%%]", "WHERE a57.nr01 IS NOT NULL
                                                    AND a57.p01  >= '" & Convert.ToDateTime(Combo_Date_Apo.EditValue).ToString("yyyy/MM/dd") & "'
                                                    AND a57.p01  <= '" & Convert.ToDateTime(Combo_Date_Ews.EditValue).ToString("yyyy/MM/dd") & "'
                                                    AND a57.p590 IN (" & CHK_Edit_Katastaseis.EditValue.ToString & ")")
            ' The HAVING token stays empty; in the template it sits above the GROUP token, so
            ' anything placed there would land before GROUP BY.
            SQL_Query = SQL_Query.Replace("[%%HAVING%%]", "")
            ' Grouping on a57.nr01 yields one grid row per a57 record even if the joins return
            ' several rows for it.
            SQL_Query = SQL_Query.Replace("[%%GROUP%%]", "GROUP BY a57.nr01")
            ' Highest a57.nr01 first, so the most recent codes head the list.
            SQL_Query = SQL_Query.Replace("[%%ORDER%%]", "ORDER BY a57.nr01 DESC")
            ' DataSet.Tables.Add throws if a table with the same name already exists, so the
            ' previous "View_Main" must be removed first.
            If TMP_DataSet.Tables.Contains("View_Main") Then TMP_DataSet.Tables.Remove("View_Main")
            ' The new table replaces the old one, and the DataSource line below rebinds the grid
            ' to it.
            TMP_DataSet.Tables.Add(RETURN_TABLE(SQL_Query, "View_Main"))

            ' Φόρτωση παραγγελιών στο Grid
            Grid_List.DataSource = TMP_DataSet.Tables("View_Main")

        Catch ex As Exception

            XtraMessageBox.Show(Me, "Μη Αναμενόμενο Σφάλμα (Fr_Load_SQL_Query)." &
                                vbNewLine & "Σφάλμα: " & ex.Message & " " & If(ex.InnerException IsNot Nothing, ex.InnerException.ToString(), ""),
                                "Μήνυμα Σφάλματος", MessageBoxButtons.OK, MessageBoxIcon.Error)

        End Try
    End Sub

    ''' <summary>
    ''' Resets the grid to its initial layout. Unchecking the two bar check items fires their
    ''' CheckedChanged handlers, which hide the find panel and filter row and clear any filter text.
    ''' Each view's saved layout is then deleted and the form is reinitialised.
    ''' BTN_Refresh.PerformClick runs the refresh handler while this wait form is still visible, so
    ''' that handler reuses it and closes it in its own Finally. The visibility checks here then
    ''' find nothing to close.
    ''' </summary>
    Private Sub BTN_Restore_Layout_ItemClick(sender As Object, e As ItemClickEventArgs) Handles BTN_Restore_Layout.ItemClick
        Try

            If Not SplashScreenManager1.IsSplashFormVisible Then SplashScreenManager1.ShowWaitForm()
            ' DoEvents lets the wait form paint its new description before the slower steps below
            ' run on the UI thread.
            SplashScreenManager1.SetWaitFormDescription("Επαναφορά Layout σε εξέλιξη...") : Application.DoEvents()

            ' Απόκρυψη αναζήτησης και φίλτρων γραμμών
            Chk_Show_Find.Checked = False
            ' Setting Checked raises Chk_Show_Row_Filters_CheckedChanged, which calls
            ' ClearColumnsFilter, so no user filter survives the reset.
            Chk_Show_Row_Filters.Checked = False

            ' Επαναφορά Layout στα αρχικά του
            For Each GridView As DevExpress.XtraGrid.Views.BandedGrid.BandedGridView In Grid_List.ViewCollection
                ' Every view in Grid_List.ViewCollection must be a BandedGridView; any other view
                ' type makes the loop's cast fail and lands in the catch.
                Delete_Grid_Layout(Me.Name, GridView.Name)
            Next

            ' Επαναφέρει την φόρμα στην Αρχική της κατάσταση
            Fr_Arxikopoihsh_View_Main()

            ' Ανανέωση της λίστας
            BTN_Refresh.PerformClick()

        Catch ex As Exception

            ' Έλεγχος αν η Wait Form είναι ήδη ενεργή, αν ναι τότε την Κλείνουμε
            If SplashScreenManager1.IsSplashFormVisible Then SplashScreenManager1.CloseWaitForm()

            XtraMessageBox.Show(Me, "Μη Αναμενόμενο Σφάλμα (BTN_Restore_Layout_ItemClick)." &
                                vbNewLine & "Σφάλμα: " & ex.Message & " " & If(ex.InnerException IsNot Nothing, ex.InnerException.ToString(), ""),
                                "Μήνυμα Σφάλματος", MessageBoxButtons.OK, MessageBoxIcon.Error)

        Finally

            ' Πάντα Κλείνουμε την Form αν είναι ανοικτή
            If SplashScreenManager1.IsSplashFormVisible Then SplashScreenManager1.CloseWaitForm()

        End Try
    End Sub

#Region " Εντολές BarButtons "

    ''' <summary>
    ''' Toggles the grid's find panel and the Find_Type bar item together, so the search-mode
    ''' selector is visible only while the panel is.
    ''' </summary>
    Private Sub Chk_Show_Find_CheckedChanged(sender As Object, e As ItemClickEventArgs) Handles Chk_Show_Find.CheckedChanged
        ' Select Case compares Checked against this constant, so the first branch runs when the
        ' item is checked and Case Else when it is not.
        Const Enabled As Boolean = True
        Try
            Select Case Chk_Show_Find.Checked

                Case Enabled
                    GV_List.OptionsFind.AlwaysVisible = True
                    Find_Type.Visibility = BarItemVisibility.Always

                Case Else
                    ' The find text is cleared before the panel is hidden; otherwise a hidden
                    ' panel in Filter mode would keep rows filtered out with nothing on screen to
                    ' show why.
                    GV_List.FindFilterText = ""
                    GV_List.OptionsFind.AlwaysVisible = False
                    Find_Type.Visibility = BarItemVisibility.Never

            End Select

        Catch ex As Exception

            XtraMessageBox.Show(Me, "Μη Αναμενόμενο Σφάλμα (Chk_Show_Find_CheckedChanged)." &
                                vbNewLine & "Σφάλμα: " & ex.Message & " " & If(ex.InnerException IsNot Nothing, ex.InnerException.ToString(), ""),
                                "Μήνυμα Σφάλματος", MessageBoxButtons.OK, MessageBoxIcon.Error)

        End Try
    End Sub

    ''' <summary>
    ''' Maps the selector's value to the find panel mode. For example, "1" gives Search and "2"
    ''' gives Filter; any other value leaves Behavior unchanged. There is no Try here, and EditValue
    ''' must not be Nothing because ToString is called on it directly.
    ''' </summary>
    Private Sub Find_Type_EditValueChanged(sender As Object, e As EventArgs) Handles Find_Type.EditValueChanged
        Dim Find_Type_Value As String = Find_Type.EditValue.ToString
        Select Case Find_Type_Value
            Case "1"
                GV_List.OptionsFind.Behavior = FindPanelBehavior.Search
            Case "2"
                GV_List.OptionsFind.Behavior = FindPanelBehavior.Filter
        End Select
    End Sub

    ''' <summary>
    ''' Shows or hides the saved-filter lookup, the filters menu and the grid's auto filter row as
    ''' one unit.
    ''' </summary>
    Private Sub Chk_Show_Row_Filters_CheckedChanged(sender As Object, e As ItemClickEventArgs) Handles Chk_Show_Row_Filters.CheckedChanged
        Const Enabled As Boolean = True
        Try
            Select Case Chk_Show_Row_Filters.Checked

                Case Enabled
                    LUE_Row_Filter.Visibility = BarItemVisibility.Always
                    Pull_Down_Menu_Filters.Visibility = BarItemVisibility.Always
                    GV_List.OptionsCustomization.AllowFilter = True
                    GV_List.OptionsView.ShowAutoFilterRow = True
                    ' Hiding the filter bar cleared the grid's filter, so showing it again
                    ' reapplies the filter still selected in LUE_Row_Filter. If the key is not in
                    ' the lookup's data, Drv is Nothing and Drv.Item throws into the catch.
                    If LUE_Row_Filter.EditValue IsNot Nothing Then
                        Dim Drv As DataRowView = DirectCast(REP_LUE_Row_Filter.GetDataSourceRowByKeyValue(Me.LUE_Row_Filter.EditValue), DataRowView)
                        GV_List.ActiveFilterString = Drv.Item("Filter").ToString
                    End If

                Case Else
                    LUE_Row_Filter.Visibility = BarItemVisibility.Never
                    Pull_Down_Menu_Filters.Visibility = BarItemVisibility.Never
                    GV_List.OptionsCustomization.AllowFilter = False
                    GV_List.OptionsView.ShowAutoFilterRow = False
                    ' LUE_Row_Filter keeps its selection while hidden, which is what lets the
                    ' checked branch restore it later.
                    GV_List.ClearColumnsFilter()

            End Select
        Catch ex As Exception
            XtraMessageBox.Show(Me, "Μη Αναμενόμενο Σφάλμα (Chk_Show_Row_Filters_CheckedChanged)." &
                                vbNewLine & "Σφάλμα: " & ex.Message & " " & If(ex.InnerException IsNot Nothing, ex.InnerException.ToString(), ""),
                                "Μήνυμα Σφάλματος", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub
    ''' <summary>
    ''' Reloads the current user's saved filters for this form into the "Filters" table that
    ''' REP_LUE_Row_Filter uses. It always ends with no selection. Callers that need a filter
    ''' selected set EditValue again after calling it.
    ''' </summary>
    Private Sub Fr_Load_Row_Filters()
        Try
            ' The first SELECT adds a fixed row with code '-1' and an empty Filter. Choosing it
            ' sets ActiveFilterString to "" and so shows all rows. UNION also removes exact
            ' duplicate rows from the result.
            Dim SQL_Query As String = "
				SELECT
					'-1'                AS `Κωδ.`,
					'[Χωρίς Φίλτρο]'    AS `Όνομα Φίλτρου`,
					''                  AS `Filter`
				UNION SELECT
					nr01                AS `Κωδ.`,
                    name                AS `Όνομα Φίλτρου`,
                    Value               AS `Filter`
				FROM [DEM_DB].m0_settings_layout_filters
				WHERE Type = 'Filter'
                  AND User = '" & EscapeSTR(MainForm.Username) & "'
                  AND Form_Name = '" & Me.Name & "'"
            ' The old "Filters" table must be removed before Add, which would otherwise throw on
            ' the duplicate name.
            If TMP_DataSet.Tables.Contains("Filters") Then TMP_DataSet.Tables.Remove("Filters")
            TMP_DataSet.Tables.Add(RETURN_TABLE(SQL_Query, "Filters"))

            REP_LUE_Row_Filter.DisplayMember = "Όνομα Φίλτρου"
            REP_LUE_Row_Filter.ValueMember = "Κωδ."
            REP_LUE_Row_Filter.DataSource = TMP_DataSet.Tables("Filters")
            REP_LUE_Row_Filter.PopulateColumns()
            ' Index 1 is the second column populated above, the filter name, so typing in the
            ' lookup searches by name rather than by code.
            REP_LUE_Row_Filter.AutoSearchColumnIndex = 1
            REP_LUE_Row_Filter.Columns("Κωδ.").Width = 15
            REP_LUE_Row_Filter.Columns("Filter").Visible = False

            ' Setting EditValue to Nothing raises LUE_Row_Filter_EditValueChanged, which clears
            ' the grid's active filter.
            Me.LUE_Row_Filter.EditValue = Nothing
        Catch ex As Exception
            XtraMessageBox.Show(Me, "Μη Αναμενόμενο Σφάλμα (Fr_Load_Row_Filters)." &
                                vbNewLine & "Σφάλμα: " & ex.Message & " " & If(ex.InnerException IsNot Nothing, ex.InnerException.ToString(), ""),
                                "Μήνυμα Σφάλματος", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub
    ''' <summary>
    ''' Applies the chosen saved filter to the grid by looking up its row by key and copying its
    ''' Filter column into ActiveFilterString.
    ''' </summary>
    Private Sub LUE_Row_Filter_EditValueChanged(sender As Object, e As EventArgs) Handles LUE_Row_Filter.EditValueChanged
        Try
            ' Nothing occurs after Fr_Load_Row_Filters resets the selection; the grid filter is
            ' then cleared as well.
            If Me.LUE_Row_Filter.EditValue Is Nothing Then
                GV_List.ActiveFilterString = Nothing
            Else
                ' The key must exist in the lookup's data source; a missing key gives Nothing and
                ' Drv.Item throws into the catch.
                Dim Drv As DataRowView = DirectCast(REP_LUE_Row_Filter.GetDataSourceRowByKeyValue(LUE_Row_Filter.EditValue), DataRowView)
                GV_List.ActiveFilterString = Drv.Item("Filter").ToString
            End If
        Catch ex As Exception
            XtraMessageBox.Show(Me, "Μη Αναμενόμενο Σφάλμα (LUE_Row_Filter_EditValueChanged)." &
                                vbNewLine & "Σφάλμα: " & ex.Message & " " & If(ex.InnerException IsNot Nothing, ex.InnerException.ToString(), ""),
                                "Μήνυμα Σφάλματος", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub
    ''' <summary>
    ''' Stores the grid's current filter under a user-chosen name for this user and form, then
    ''' reselects it.
    ''' </summary>
    Private Sub BTN_Save_Filter_ItemClick(sender As Object, e As ItemClickEventArgs) Handles BTN_Save_Filter.ItemClick
        Try
            ' An empty filter string is refused, so no saved filter is created that would filter
            ' nothing.
            If GV_List.ActiveFilterString.ToString = "" Then
                XtraMessageBox.Show(Me, "Δεν έχετε ορίσει κανένα φίλτρο.",
                                    "Μήνυμα Σφάλματος", MessageBoxButtons.OK, MessageBoxIcon.Error) : Exit Sub
            End If

            Dim TextEdit = New TextEdit
            Dim Args = New XtraInputBoxArgs
            Args.Caption = "Νέο Φίλτρο"
            Args.Prompt = "Όνομα Φίλτρου:"
            Args.Editor = TextEdit
            Args.DefaultButtonIndex = 0

            ' The input box's value comes back as Result; a cancelled box gives Nothing and the
            ' block below is skipped.
            Dim Result = XtraInputBox.Show(Args)

            ' String_Limit is applied with a limit of 50 before the name is stored.
            If Result IsNot Nothing Then

                Result = String_Limit(Result.ToString, 50)

                ' Fr_Load_Row_Filters must run after the insert so the new row is in the "Filters"
                ' table. It also clears the grid filter, which is why the new row is selected
                ' again afterwards.
                DATABASE_UPDATE("INSERT INTO [DEM_DB].m0_settings_layout_filters (User, Form_Name, Type, Name, Value) VALUES (
'" & EscapeSTR(MainForm.Username) & "', 
'" & Me.Name & "', 
'Filter', 
'" & EscapeSTR(Result.ToString) & "', 
'" & EscapeSTR(GV_List.ActiveFilterString) & "')")

                ' Φόρτωμα Φίλτρων
                Call Fr_Load_Row_Filters()

                ' Επιλογή Καταχωρημένου Φίλτρου
                Dim Drv As DataRowView = Newest_Filter_Row(TMP_DataSet.Tables("Filters"), Result)
                ' Setting the code raises EditValueChanged, which reapplies the stored filter
                ' string. The grid ends up with the same filter it had before saving.
                Me.LUE_Row_Filter.EditValue = Drv.Item("Κωδ.")

                XtraMessageBox.Show(Me, "Το νέο φίλτρο αποθηκεύτηκε επιτυχώς.",
                                "Μήνυμα Ενημέρωσης", MessageBoxButtons.OK, MessageBoxIcon.Information)

            End If

        Catch ex As Exception
            XtraMessageBox.Show(Me, "Μη Αναμενόμενο Σφάλμα (BTN_Save_Filter_ItemClick)." &
                                vbNewLine & "Σφάλμα: " & ex.Message & " " & If(ex.InnerException IsNot Nothing, ex.InnerException.ToString(), ""),
                                "Μήνυμα Σφάλματος", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub
    ''' <summary>
    ''' Deletes the selected saved filter after a Yes/No confirmation. Only a Nothing selection is
    ''' rejected before the row is read.
    ''' </summary>
    Private Sub BTN_Delete_Filter_ItemClick(sender As Object, e As ItemClickEventArgs) Handles BTN_Delete_Filter.ItemClick
        Try
            If Me.LUE_Row_Filter.EditValue Is Nothing Then
                XtraMessageBox.Show(Me, "Δεν έχετε επιλέξει φίλτρο προς διαγραφή",
                                    "Μήνυμα Σφάλματος", MessageBoxButtons.OK, MessageBoxIcon.Error) : Exit Sub
            End If

            ' The name is read from the lookup row only to show it in the confirmation text.
            Dim Drv As DataRowView = DirectCast(REP_LUE_Row_Filter.GetDataSourceRowByKeyValue(Me.LUE_Row_Filter.EditValue), DataRowView)
            Dim Filter_Name = Drv.Item("Όνομα Φίλτρου").ToString

            If XtraMessageBox.Show(Me, "Θέλετε να διαγράψετε το φίλτρο [" & Filter_Name & "] ?",
                                "Μήνυμα Επιβεβαίωσης", MessageBoxButtons.YesNo, MessageBoxIcon.Question) = DialogResult.Yes Then

                ' The row is removed by its code (nr01), so a duplicate filter name never affects
                ' which row is deleted.
                DATABASE_DELETE("DELETE FROM [DEM_DB].m0_settings_layout_filters WHERE nr01 = '" & Me.LUE_Row_Filter.EditValue.ToString & "'")

                ' The grid filter is cleared first, and the reload below also resets the selection
                ' to Nothing.
                GV_List.ClearColumnsFilter()

                Call Fr_Load_Row_Filters()

            End If

        Catch ex As Exception
            XtraMessageBox.Show(Me, "Μη Αναμενόμενο Σφάλμα (BTN_Delete_Filter_ItemClick)." &
                                vbNewLine & "Σφάλμα: " & ex.Message & " " & If(ex.InnerException IsNot Nothing, ex.InnerException.ToString(), ""),
                                "Μήνυμα Σφάλματος", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub
    ''' <summary>
    ''' Overwrites the selected saved filter's Value with the grid's current filter string. Nothing
    ''' and the fixed '-1' row are rejected because the '-1' row has no table record to update.
    ''' </summary>
    Private Sub BTN_Update_Filter_ItemClick(sender As Object, e As ItemClickEventArgs) Handles BTN_Update_Filter.ItemClick
        Try
            If Me.LUE_Row_Filter.EditValue Is Nothing OrElse Me.LUE_Row_Filter.EditValue.ToString = "-1" Then
                XtraMessageBox.Show(Me, "Δεν έχετε επιλέξει φίλτρο.",
                                    "Μήνυμα Σφάλματος", MessageBoxButtons.OK, MessageBoxIcon.Error) : Exit Sub
            End If

            ' The code is captured before the reload, since Fr_Load_Row_Filters sets EditValue to
            ' Nothing.
            Dim Filter_Code = Me.LUE_Row_Filter.EditValue.ToString

            ' The current ActiveFilterString is written as it stands; an empty string is stored as
            ' an empty value.
            DATABASE_UPDATE("UPDATE [DEM_DB].m0_settings_layout_filters SET value = '" & EscapeSTR(GV_List.ActiveFilterString) & "' WHERE nr01 = '" & Filter_Code & "'")

            Call Fr_Load_Row_Filters()

            ' Reselecting the code raises EditValueChanged, which applies the just-stored filter
            ' from the reloaded table.
            Me.LUE_Row_Filter.EditValue = Filter_Code

            XtraMessageBox.Show(Me, "Ολοκληρώθηκε η ενημέρωση του επιλεγμένου φίλτρου.",
                                "Μήνυμα Ενημέρωσης", MessageBoxButtons.OK, MessageBoxIcon.Information)

        Catch ex As Exception
            XtraMessageBox.Show(Me, "Μη Αναμενόμενο Σφάλμα (BTN_Update_Filter_ItemClick)." &
                                vbNewLine & "Σφάλμα: " & ex.Message & " " & If(ex.InnerException IsNot Nothing, ex.InnerException.ToString(), ""),
                                "Μήνυμα Σφάλματος", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub
    ''' <summary>
    ''' Renames the selected saved filter. It uses the same guard as the update handler and keeps
    ''' the filter selected afterwards.
    ''' </summary>
    Private Sub BTN_Rename_Filter_ItemClick(sender As Object, e As ItemClickEventArgs) Handles BTN_Rename_Filter.ItemClick
        Try
            If Me.LUE_Row_Filter.EditValue Is Nothing OrElse Me.LUE_Row_Filter.EditValue.ToString = "-1" Then
                XtraMessageBox.Show(Me, "Δεν έχετε επιλέξει φίλτρο.",
                                    "Μήνυμα Σφάλματος", MessageBoxButtons.OK, MessageBoxIcon.Error) : Exit Sub
            End If

            ' The code is kept before the reload clears the selection, and the input box starts
            ' empty rather than showing the current name.
            Dim Current_Filter_Code = Me.LUE_Row_Filter.EditValue.ToString
            Dim TextEdit = New TextEdit
            Dim Args = New XtraInputBoxArgs

            Args.Caption = "Μετονομασία Φίλτρου"
            Args.Prompt = "Νέο Όνομα Φίλτρου:"
            Args.Editor = TextEdit
            Args.DefaultButtonIndex = 0

            Dim Result = XtraInputBox.Show(Args)

            ' On cancel the name is left unchanged; otherwise it goes through String_Limit with a
            ' limit of 50, like a new filter's name.
            If Result IsNot Nothing Then

                Result = String_Limit(Result.ToString, 50)

                ' Only the Name column changes, so the filter string and code stay the same and
                ' the reselection below applies the same filter again.
                DATABASE_UPDATE("UPDATE [DEM_DB].m0_settings_layout_filters SET Name = '" & EscapeSTR(Result.ToString) & "' WHERE nr01 = '" & Current_Filter_Code & "'")

                Call Fr_Load_Row_Filters()

                Me.LUE_Row_Filter.EditValue = Current_Filter_Code

                XtraMessageBox.Show(Me, "Ολοκληρώθηκε η μετονομασία του επιλεγμένου φίλτρου.",
                                    "Μήνυμα Ενημέρωσης", MessageBoxButtons.OK, MessageBoxIcon.Information)

            End If
        Catch ex As Exception
            XtraMessageBox.Show("Μη Αναμενόμενο Σφάλμα (BTN_Rename_Filter_ItemClick)." & vbNewLine & "Σφάλμα: " & ex.Message & " " & If(ex.InnerException IsNot Nothing, ex.InnerException.ToString(), ""), "Μήνυμα Σφάλματος", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

#End Region

End Class
