' Builds a monthly payroll worksheet grid and manages its search panel and saved row filters.
' Fr_Load_SQL_Query fills a query template from the chosen year, month and payment type, loads the
' result into TMP_DataSet and binds it to Grid_List. BTN_Refresh then goes through the loaded rows
' and flags any that the payroll table already holds. Restoring the layout deletes the stored grid
' layouts, turns off search and row filters, reinitialises the view and refreshes through
' BTN_Refresh. Saved filters are stored per user and form in a settings table: Fr_Load_Row_Filters
' reloads them into the lookup, and selecting, saving or deleting one changes
' GV_List.ActiveFilterString.
Imports DevExpress.XtraEditors

Partial Public Class Misthodosia_Add_Mass
    Inherits DevExpress.XtraEditors.XtraForm

    ''' <summary>
    ''' Reloads the grid, then marks each row whose payment already exists in
    ''' m0_ergazomenoi_misthodosia by setting its "Έλεγχος" cell from the query's default 'T' to
    ''' "F". There is one COUNT query per grid row, so a list of 40 employees costs 40 database
    ''' round trips after the reload.
    ''' </summary>
    Private Sub BTN_Refresh_ItemClick(sender As Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles BTN_Refresh.ItemClick
        'Ανανέωση Λίστας
        Fr_Load_SQL_Query()

        'Τσεκάρισμα αν υπάρχει ήδη εγγραφή στον Πίνακα
        For I = 0 To GV_List.RowCount - 1
            ' All four keys are read as strings from the freshly loaded row. "ID Μήνα" holds the
            ' month number produced in Fr_Load_SQL_Query, not the month name, so it matches the
            ' month column of the stored records.
            Dim D_Etos As String = GV_List.GetRowCellValue(I, "Έτος").ToString
            Dim D_Mhnas As String = GV_List.GetRowCellValue(I, "ID Μήνα").ToString
            Dim D_Typos As String = GV_List.GetRowCellValue(I, "Τύπος").ToString
            Dim D_Empl_ID As String = GV_List.GetRowCellValue(I, "ID Εργαζόμενου").ToString
            '-----------------------------------------------------------------------------------------------------

            Select Case D_Typos
                ' A regular payroll row counts as existing only if a record has the same year,
                ' month, type and employee.
                Case "Μισθοδοσία"
                    If CInt(RETURN_SINGLE_VALUE("SELECT COUNT(*) FROM [DEM_DB].m0_ergazomenoi_misthodosia WHERE 
year =             '" & EscapeSTR(D_Etos) & "'             AND 
month =            '" & EscapeSTR(D_Mhnas) & "'          AND 
typos =            '" & EscapeSTR(D_Typos) & "'            AND 
ergazomenos_nr01 = '" & EscapeSTR(D_Empl_ID) & "'")) > 0 Then
                        ' Rows for which no record is found keep "T". Types other than the three
                        ' cases here are never checked.
                        GV_List.SetRowCellValue(I, "Έλεγχος", "F")
                    End If
                ' For these three types the month is left out of the match. Any record of the same
                ' type and year for the employee flags the row, whatever month it was entered in.
                Case "Δώρο Χριστουγέννων", "Δώρο Πάσχα", "Επίδομα Αδείας"
                    If CInt(RETURN_SINGLE_VALUE("SELECT COUNT(*) FROM [DEM_DB].m0_ergazomenoi_misthodosia WHERE 
year =             '" & EscapeSTR(D_Etos) & "'             AND 
typos =            '" & EscapeSTR(D_Typos) & "'            AND 
ergazomenos_nr01 = '" & EscapeSTR(D_Empl_ID) & "'")) > 0 Then
                        GV_List.SetRowCellValue(I, "Έλεγχος", "F")
                    End If
            End Select
            '----------------------------------------------------------------
        Next
        '----------------------------------------------------------------
    End Sub

    ''' <summary>
    ''' Builds the worksheet query by text substitution and binds its result to Grid_List. Any
    ''' error, including a month name that fails to parse, is caught and shown in a message box. The
    ''' previous grid data is left in place in that case.
    ''' </summary>
    Private Sub Fr_Load_SQL_Query()
        Try
            ' Nothing is loaded until the type, year and month editors all have a value.
            ' BTN_Refresh still runs its check loop over whatever rows the grid already shows.
            If Combo_Typos.EditValue Is Nothing Or Spin_Year.EditValue Is Nothing Or Combo_Month.EditValue Is Nothing Then Exit Sub

            ' Every [%%…%%] token in this template is replaced further down. String.Replace
            ' substitutes every occurrence, so [%%EFKA%%] and [%%FMY%%] fill both their detail
            ' column and their "Σύνολο" column with the same expression. Only employees with
            ' enabled = True are listed. The LEFT JOINs keep an employee even without a store or
            ' salary row; the missing amounts then become 0 through IFNULL.
            Dim SQL_Query = "SELECT
                'T'                                                       AS `Έλεγχος`,
                '[%%Etos%%]'                                              AS `Έτος`,
                '[%%ID_Mhna%%]'                                           AS `ID Μήνα`,
                '[%%Mhnas%%]'                                             AS `Μήνας`,
                '[%%Typos%%]'                                             AS `Τύπος`,
                t07.p02                                                   AS `Κατάστημα Εργασίας`,
                m0_ergazomenoi.nr01                                       AS `ID Εργαζόμενου`,
                CONCAT(m0_ergazomenoi.epwnymo, ' ', m0_ergazomenoi.onoma) AS `Εργαζόμενος`,
                [%%Paroxh1%%]                                             AS `Παροχή 1`,
                [%%Paroxh2%%]                                             AS `Παροχή 2`,
                [%%Paroxh3%%]                                             AS `Παροχή 3`,
                [%%Bonus%%]                                               AS `Bonus`,
                [%%Misthos%%]                                             AS `Μισθός`,
                [%%IKA_1%%]                                               AS `Ι.Κ.Α (Εργαζόμενου)`,
                [%%IKA_2%%]                                               AS `Ι.Κ.Α (Εργοδότη)`,
                [%%EFKA%%]                                                AS `Ε.Φ.Κ.Α`,
                [%%FMY%%]                                                 AS `Φ.Μ.Υ`,                                       
                0.00                                                      AS `Ποσό Πληρωμής`,
                ''                                                        AS 'Παρατηρήσεις',
                [%%Synolo_Paroxwn%%]                                      AS `Σύνολο Παροχών`,
                [%%Synolo_Apodoxwn%%]                                     AS `Σύνολο Αποδοχών`,
                [%%Synolo_Asfalishs%%]                                    AS `Σύνολο Ι.Κ.Α`,
                [%%EFKA%%]                                                AS `Σύνολο Ε.Φ.Κ.Α`,
                [%%FMY%%]                                                 AS `Σύνολο Φ.Μ.Υ`,                                       
                [%%Synolo_Plhrwmwn%%]                                     AS `Σύνολο Πληρωμών (Από Εργοδότη)`

            FROM [DEM_DB].m0_ergazomenoi
            LEFT JOIN [PEG_DB].t07 ON m0_ergazomenoi.katasthma_id = t07.p01
            LEFT JOIN [DEM_DB].m0_ergazomenoi_misthos AS `misthos` ON m0_ergazomenoi.nr01 = misthos.ergazomenos_nr01
            WHERE enabled = True
            ORDER BY m0_ergazomenoi.nr01"

            '-------------------------------------------------------------------------------------------------------------
            SQL_Query = SQL_Query.Replace("[%%Etos%%]", EscapeSTR(Spin_Year.EditValue.ToString))
            ' The month editor holds a full month name. ParseExact with the "MMMM" format in the
            ' current culture turns it back into its month number, so the third month's name
            ' becomes "3". A name that is not valid in that culture throws FormatException, which
            ' the Catch reports.
            SQL_Query = SQL_Query.Replace("[%%ID_Mhna%%]", DateTime.ParseExact(Combo_Month.EditValue.ToString, "MMMM", Globalization.CultureInfo.CurrentCulture).Month.ToString)
            SQL_Query = SQL_Query.Replace("[%%Mhnas%%]", EscapeSTR(Combo_Month.EditValue.ToString))
            SQL_Query = SQL_Query.Replace("[%%Typos%%]", EscapeSTR(Combo_Typos.EditValue.ToString))

            ' Which amounts appear depends on the payment type. Any other type value matches no
            ' case, and its amount tokens stay in the query text unreplaced.
            Select Case Combo_Typos.EditValue.ToString
                ' Regular payroll takes every salary component at full value. Each is wrapped in
                ' IFNULL so that employees without a misthos row get zeros instead of NULL.
                Case "Μισθοδοσία"
                    SQL_Query = SQL_Query.Replace("[%%Paroxh1%%]", "IFNULL(misthos.paroxh1, 0)")
                    SQL_Query = SQL_Query.Replace("[%%Paroxh2%%]", "IFNULL(misthos.paroxh2, 0)")
                    SQL_Query = SQL_Query.Replace("[%%Paroxh3%%]", "IFNULL(misthos.paroxh3, 0)")
                    SQL_Query = SQL_Query.Replace("[%%Bonus%%]", "IFNULL(misthos.bonus, 0)")
                    SQL_Query = SQL_Query.Replace("[%%Misthos%%]", "IFNULL(misthos.misthos, 0)")
                    SQL_Query = SQL_Query.Replace("[%%IKA_1%%]", "IFNULL(misthos.ika_ergazomenou, 0)")
                    SQL_Query = SQL_Query.Replace("[%%IKA_2%%]", "IFNULL(misthos.ika_ergodoth, 0)")
                    SQL_Query = SQL_Query.Replace("[%%EFKA%%]", "IFNULL(misthos.efka, 0)")
                    SQL_Query = SQL_Query.Replace("[%%FMY%%]", "IFNULL(misthos.fmy, 0)")
                    SQL_Query = SQL_Query.Replace("[%%Synolo_Paroxwn%%]", "IFNULL(misthos.paroxh1, 0) + IFNULL(misthos.paroxh2, 0) + IFNULL(misthos.paroxh3, 0)")
                    SQL_Query = SQL_Query.Replace("[%%Synolo_Apodoxwn%%]", "IFNULL(misthos.bonus, 0) + IFNULL(misthos.misthos, 0)")
                    SQL_Query = SQL_Query.Replace("[%%Synolo_Asfalishs%%]", "IFNULL(misthos.ika_ergazomenou, 0) + IFNULL(misthos.ika_ergodoth, 0)")
                    ' The employer's total is the sum of all nine components. With benefits of 10,
                    ' 20 and 30, a bonus of 50, a salary of 1000, IKA of 150 and 250, EFKA of 5
                    ' and FMY of 80, the total is 1595.
                    SQL_Query = SQL_Query.Replace("[%%Synolo_Plhrwmwn%%]", "IFNULL(misthos.paroxh1, 0) + IFNULL(misthos.paroxh2, 0) + IFNULL(misthos.paroxh3, 0) + IFNULL(misthos.bonus, 0) + IFNULL(misthos.misthos, 0) + IFNULL(misthos.ika_ergazomenou, 0) + IFNULL(misthos.ika_ergodoth, 0) + IFNULL(misthos.efka, 0) + IFNULL(misthos.fmy, 0)")
                ' The Christmas type uses full bonus, salary, IKA and FMY, but sets the three
                ' benefits, EFKA and their totals to 0. The payment total is therefore bonus +
                ' salary + both IKA amounts + FMY.
                Case "Δώρο Χριστουγέννων"
                    SQL_Query = SQL_Query.Replace("[%%Paroxh1%%]", "0")
                    SQL_Query = SQL_Query.Replace("[%%Paroxh2%%]", "0")
                    SQL_Query = SQL_Query.Replace("[%%Paroxh3%%]", "0")
                    SQL_Query = SQL_Query.Replace("[%%Bonus%%]", "IFNULL(misthos.bonus, 0)")
                    SQL_Query = SQL_Query.Replace("[%%Misthos%%]", "IFNULL(misthos.misthos, 0)")
                    SQL_Query = SQL_Query.Replace("[%%IKA_1%%]", "IFNULL(misthos.ika_ergazomenou, 0)")
                    SQL_Query = SQL_Query.Replace("[%%IKA_2%%]", "IFNULL(misthos.ika_ergodoth, 0)")
                    SQL_Query = SQL_Query.Replace("[%%EFKA%%]", "0")
                    SQL_Query = SQL_Query.Replace("[%%FMY%%]", "IFNULL(misthos.fmy, 0)")
                    SQL_Query = SQL_Query.Replace("[%%Synolo_Paroxwn%%]", "0")
                    SQL_Query = SQL_Query.Replace("[%%Synolo_Apodoxwn%%]", "IFNULL(misthos.bonus, 0) + IFNULL(misthos.misthos, 0)")
                    SQL_Query = SQL_Query.Replace("[%%Synolo_Asfalishs%%]", "IFNULL(misthos.ika_ergazomenou, 0) + IFNULL(misthos.ika_ergodoth, 0)")
                    SQL_Query = SQL_Query.Replace("[%%Synolo_Plhrwmwn%%]", "IFNULL(misthos.bonus, 0) + IFNULL(misthos.misthos, 0) + IFNULL(misthos.ika_ergazomenou, 0) + IFNULL(misthos.ika_ergodoth, 0) + IFNULL(misthos.fmy, 0)")
                ' The Easter and leave-allowance types use half of each included component, so a
                ' salary of 1000 and a bonus of 50 give 500 and 25. NULL / 2 is still NULL in SQL,
                ' so IFNULL turns a missing value into 0.
                Case "Δώρο Πάσχα", "Επίδομα Αδείας"
                    SQL_Query = SQL_Query.Replace("[%%Paroxh1%%]", "0")
                    SQL_Query = SQL_Query.Replace("[%%Paroxh2%%]", "0")
                    SQL_Query = SQL_Query.Replace("[%%Paroxh3%%]", "0")
                    SQL_Query = SQL_Query.Replace("[%%Bonus%%]", "IFNULL(misthos.bonus /2, 0)")
                    SQL_Query = SQL_Query.Replace("[%%Misthos%%]", "IFNULL(misthos.misthos /2, 0)")
                    SQL_Query = SQL_Query.Replace("[%%IKA_1%%]", "IFNULL(misthos.ika_ergazomenou /2, 0)")
                    SQL_Query = SQL_Query.Replace("[%%IKA_2%%]", "IFNULL(misthos.ika_ergodoth /2, 0)")
                    SQL_Query = SQL_Query.Replace("[%%EFKA%%]", "0")
                    SQL_Query = SQL_Query.Replace("[%%FMY%%]", "IFNULL(misthos.fmy /2, 0)")
                    SQL_Query = SQL_Query.Replace("[%%Synolo_Paroxwn%%]", "0")
                    SQL_Query = SQL_Query.Replace("[%%Synolo_Apodoxwn%%]", "IFNULL(misthos.bonus / 2, 0) + IFNULL(misthos.misthos /2 , 0)")
                    SQL_Query = SQL_Query.Replace("[%%Synolo_Asfalishs%%]", "IFNULL(misthos.ika_ergazomenou /2, 0) + IFNULL(misthos.ika_ergodoth /2, 0)")
                    SQL_Query = SQL_Query.Replace("[%%Synolo_Plhrwmwn%%]", "IFNULL(misthos.bonus /2, 0) + IFNULL(misthos.misthos /2, 0) + IFNULL(misthos.ika_ergazomenou /2, 0) + IFNULL(misthos.ika_ergodoth /2, 0) + IFNULL(misthos.fmy /2, 0)")
            End Select


            ' Table names in a DataSet must be unique, so any earlier "Misthodosia_Mhna" table is
            ' removed before the new result is added under the same name.
            If TMP_DataSet.Tables.Contains("Misthodosia_Mhna") Then TMP_DataSet.Tables.Remove("Misthodosia_Mhna")
            TMP_DataSet.Tables.Add(RETURN_TABLE(SQL_Query, "Misthodosia_Mhna"))

            ' The grid is rebound to the new table, which drops the previous rows and any "F"
            ' flags set on them.
            Grid_List.DataSource = TMP_DataSet.Tables("Misthodosia_Mhna")
        Catch ex As Exception
            XtraMessageBox.Show(Me, "Αδύνατη ανανέωση λίστας." & vbNewLine & "Σφάλμα: " & ex.Message & " " & If(ex.InnerException IsNot Nothing, ex.InnerException.ToString, ""), "Μήνυμα Σφάλματος", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

    ''' <summary>
    ''' Discards the user's stored grid layout and rebuilds the default one. A wait form stays
    ''' visible while this runs.
    ''' </summary>
    Private Sub BTN_Restore_Layout_ItemClick(sender As Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles BTN_Restore_Layout.ItemClick
        Try
            ' The check avoids opening a second wait form when one is already visible.
            If Not SplashScreenManager1.IsSplashFormVisible Then SplashScreenManager1.ShowWaitForm()

            SplashScreenManager1.SetWaitFormDescription("Επαναφορά Layout σε εξέλιξη...")
            ' DoEvents lets the wait form repaint with the new description before the slower work
            ' below blocks the UI thread.
            Application.DoEvents()

            '-------------------------------------------
            Chk_Show_Find.Checked = False
            ' Unchecking both items runs their CheckedChanged handlers below. Those handlers hide
            ' the find panel, clear its text, hide the filter editors and clear all column
            ' filters, so no old criteria survive the restore.
            Chk_Show_Row_Filters.Checked = False
            '-------------------------------------------

            'Διαγραφή παραμετροποίησης Πλέγματος από τον Πίνακα Παραμετροποίησης
            For Each View In Grid_List.ViewCollection
                ' Each layout is deleted under the form's Name together with the view's Name. The
                ' cast assumes every view in the collection is a BandedGridView; any other view
                ' type throws, and the Catch reports it.
                Delete_Grid_Layout(Name, DirectCast(View, DevExpress.XtraGrid.Views.BandedGrid.BandedGridView).Name)
            Next
            '-------------------------------------------------------------------

            'Φόρτωση προεπιλεγμένης παραμετροποίησης
            Fr_Arxikopoihsh_View_Main()
            '---------------------------------------

            'Ενημέρωση Πλέγματος
            BTN_Refresh.PerformClick()
            '-------------------

        Catch ex As Exception
            ' The wait form is closed before the message box is shown so the error is not left
            ' behind it. The Finally block checks visibility again, so it does not close the form
            ' a second time.
            If SplashScreenManager1.IsSplashFormVisible Then SplashScreenManager1.CloseWaitForm()

            XtraMessageBox.Show(Me, "Μη Αναμενόμενο Σφάλμα (BTN_Restore_Layout_ItemClick)." & vbNewLine &
                                "Σφάλμα: " & ex.Message & " " & If(ex.InnerException IsNot Nothing, ex.InnerException.ToString, ""),
                                "Μήνυμα Σφάλματος", MessageBoxButtons.OK, MessageBoxIcon.Error)
        Finally
            If SplashScreenManager1.IsSplashFormVisible Then SplashScreenManager1.CloseWaitForm()
        End Try
    End Sub

    ''' <summary>
    ''' Shows or hides the grid's find panel together with the Find_Type selector.
    ''' </summary>
    Private Sub Chk_Show_Find_CheckedChanged(sender As Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles Chk_Show_Find.CheckedChanged
        Try
            Select Case Chk_Show_Find.Checked
                Case True
                    GV_List.OptionsFind.AlwaysVisible = True
                    Find_Type.Visibility = DevExpress.XtraBars.BarItemVisibility.Always
                Case False
                    ' The search text is cleared before the panel is hidden. Otherwise a search in
                    ' filter mode would keep hiding rows with no visible panel.
                    GV_List.FindFilterText = ""
                    GV_List.OptionsFind.AlwaysVisible = False
                    Find_Type.Visibility = DevExpress.XtraBars.BarItemVisibility.Never
            End Select
        Catch ex As Exception
            XtraMessageBox.Show("Μη Αναμενόμενο Σφάλμα (Chk_Show_Find_CheckedChanged)." & vbNewLine &
                                "Σφάλμα: " & ex.Message & " " & If(ex.InnerException IsNot Nothing, ex.InnerException.ToString, ""),
                                "Μήνυμα Σφάλματος", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

    ''' <summary>
    ''' Find_Type "1" makes the find panel highlight matches, and "2" makes it hide non-matching
    ''' rows. Any other value leaves the current behaviour unchanged.
    ''' </summary>
    Private Sub Find_Type_EditValueChanged(sender As Object, e As EventArgs) Handles Find_Type.EditValueChanged
        Select Case Find_Type.EditValue.ToString
            Case "1"
                GV_List.OptionsFind.Behavior = DevExpress.XtraEditors.FindPanelBehavior.Search
            Case "2"
                GV_List.OptionsFind.Behavior = DevExpress.XtraEditors.FindPanelBehavior.Filter
        End Select
    End Sub

    ''' <summary>
    ''' Switches the row-filter tools on or off: the saved-filter lookup, the filter menu, column
    ''' filtering and the auto-filter row.
    ''' </summary>
    Private Sub Chk_Show_Row_Filters_CheckedChanged(sender As Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles Chk_Show_Row_Filters.CheckedChanged
        Try
            Select Case Chk_Show_Row_Filters.Checked
                Case True
                    LUE_Row_Filter.Visibility = DevExpress.XtraBars.BarItemVisibility.Always
                    Pull_Down_Menu_Filters.Visibility = DevExpress.XtraBars.BarItemVisibility.Always
                    GV_List.OptionsCustomization.AllowFilter = True
                    GV_List.OptionsView.ShowAutoFilterRow = True

                    ' Turning the tools back on re-applies the filter still selected in the
                    ' lookup. Turning them off cleared the grid's filters, but it did not clear
                    ' the lookup's selection.
                    If LUE_Row_Filter.EditValue IsNot Nothing Then
                        Dim Selected_Filter As DataRowView = REP_LUE_Row_Filter.GetDataSourceRowByKeyValue(LUE_Row_Filter.EditValue)
                        GV_List.ActiveFilterString = Selected_Filter("Filter").ToString
                    End If

                Case False
                    LUE_Row_Filter.Visibility = DevExpress.XtraBars.BarItemVisibility.Never
                    Pull_Down_Menu_Filters.Visibility = DevExpress.XtraBars.BarItemVisibility.Never
                    GV_List.OptionsCustomization.AllowFilter = False
                    GV_List.OptionsView.ShowAutoFilterRow = False

                    ' Clearing the column filters makes every row visible again while the filter
                    ' tools are hidden.
                    GV_List.ClearColumnsFilter()
            End Select
        Catch ex As Exception
            XtraMessageBox.Show("Μη Αναμενόμενο Σφάλμα (Chk_Show_Row_Filters_CheckedChanged)." & vbNewLine &
                                "Σφάλμα: " & ex.Message & " " & If(ex.InnerException IsNot Nothing, ex.InnerException.ToString, ""),
                                "Μήνυμα Σφάλματος", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

    ''' <summary>
    ''' Loads the current user's saved filters for this form into the lookup's data source. The key
    ''' column "Κωδ." is the lookup value, the name is shown to the user, and the hidden "Filter"
    ''' column holds the criteria string.
    ''' </summary>
    Private Sub Fr_Load_Row_Filters()
        Try
            Dim SQL_Query As String = "SELECT nr01 AS 'Κωδ.'," & " name AS `Όνομα Φίλτρου`," & " Value AS `Filter` FROM [DEM_DB].m0_settings_layout_filters WHERE Type = 'Filter' AND User = '" & EscapeSTR(MainForm.Username) & "' AND Form_Name = '" & EscapeSTR(Name) & "'"

            ' As with the grid table, the old "Filters" table is removed first because the DataSet
            ' does not allow two tables with the same name.
            If TMP_DataSet.Tables.Contains("Filters") Then TMP_DataSet.Tables.Remove("Filters")
            TMP_DataSet.Tables.Add(RETURN_TABLE(SQL_Query, "Filters"))

            REP_LUE_Row_Filter.DisplayMember = "Όνομα Φίλτρου"
            REP_LUE_Row_Filter.ValueMember = "Κωδ."
            REP_LUE_Row_Filter.DataSource = TMP_DataSet.Tables("Filters")
            REP_LUE_Row_Filter.PopulateColumns()
            ' Column index 1 is "Όνομα Φίλτρου", so typing in the lookup searches by filter name
            ' rather than by key.
            REP_LUE_Row_Filter.AutoSearchColumnIndex = 1
            REP_LUE_Row_Filter.Columns("Κωδ.").Width = 15
            REP_LUE_Row_Filter.Columns("Filter").Visible = False
            ' Clearing the selection after every reload means no stale key points at a row that
            ' was deleted or replaced. If a filter was selected, LUE_Row_Filter_EditValueChanged
            ' also clears the active grid filter.
            LUE_Row_Filter.EditValue = Nothing
        Catch ex As Exception
            XtraMessageBox.Show("Μη Αναμενόμενο Σφάλμα (Fr_Load_Row_Filters)." & vbNewLine &
                                "Σφάλμα: " & ex.Message & " " & If(ex.InnerException IsNot Nothing, ex.InnerException.ToString, ""),
                                "Μήνυμα Σφάλματος", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

    ''' <summary>
    ''' Applies the chosen saved filter by copying its stored criteria string into
    ''' GV_List.ActiveFilterString. An empty selection removes the active filter.
    ''' </summary>
    Private Sub LUE_Row_Filter_EditValueChanged(sender As Object, e As EventArgs) Handles LUE_Row_Filter.EditValueChanged
        Try
            If LUE_Row_Filter.EditValue Is Nothing Then
                GV_List.ActiveFilterString = Nothing
            Else
                Dim Selected_Filter As DataRowView = REP_LUE_Row_Filter.GetDataSourceRowByKeyValue(LUE_Row_Filter.EditValue)
                GV_List.ActiveFilterString = Selected_Filter("Filter").ToString
            End If
        Catch ex As Exception
            XtraMessageBox.Show("Μη Αναμενόμενο Σφάλμα (LUE_Row_Filter_EditValueChanged)." & vbNewLine &
                                "Σφάλμα: " & ex.Message & " " & If(ex.InnerException IsNot Nothing, ex.InnerException.ToString, ""),
                                "Μήνυμα Σφάλματος", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

    ''' <summary>
    ''' Saves the grid's current filter criteria under a name the user enters, then selects the new
    ''' entry in the lookup.
    ''' </summary>
    Private Sub BTN_Save_Filter_ItemClick(sender As Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles BTN_Save_Filter.ItemClick
        Try
            ' Saving is refused when no filter is active, so every stored entry has a non-empty
            ' criteria string.
            If GV_List.ActiveFilterString.ToString = "" Then
                XtraMessageBox.Show("Δεν έχετε ορίσει κανένα φίλτρο.", "Μήνυμα Σφάλματος", MessageBoxButtons.OK, MessageBoxIcon.Error)
                Exit Sub
            End If

            Dim InputForm As New DevExpress.XtraEditors.TextEdit
            Dim InputValues As New DevExpress.XtraEditors.XtraInputBoxArgs
            InputValues.Caption = "Νέο Φίλτρο"
            InputValues.Prompt = "Όνομα Φίλτρου:"
            InputValues.Editor = InputForm
            InputValues.DefaultButtonIndex = 0

            Dim InputResult = XtraInputBox.Show(InputValues)
            ' XtraInputBox returns Nothing when the dialog is cancelled, so cancelling aborts the
            ' save and shows the same message as an empty name would.
            If InputResult Is Nothing Then
                XtraMessageBox.Show("Θα πρέπει να συμπληρώσετε όνομα για την αποθήκευση του φίλτρου.", "Μήνυμα Σφάλματος", MessageBoxButtons.OK, MessageBoxIcon.Error)
                Exit Sub
            Else
                ' The entered name is limited with String_Limit to 50 before it is stored as the
                ' filter name.
                InputResult = String_Limit(InputResult.ToString, 50)
            End If

            ' The row stores the user, this form's Name and the type 'Filter', the same three
            ' values Fr_Load_Row_Filters filters on. That is how the new entry shows up after the
            ' reload.
            DATABASE_UPDATE("INSERT INTO [DEM_DB].m0_settings_layout_filters (User, Form_Name, Type, Name, Value) VALUES (
'" & EscapeSTR(MainForm.Username) & "', 
'" & EscapeSTR(Name) & "', 
'Filter', 
'" & EscapeSTR(InputResult.ToString) & "', 
'" & EscapeSTR(GV_List.ActiveFilterString) & "')")

            Fr_Load_Row_Filters()
            ' The new row is found by its name and the highest key, because its key is only known
            ' after the reload and names are not unique.
            Dim New_Filter_Row As DataRowView = Newest_Filter_Row(TMP_DataSet.Tables("Filters"), InputResult)
            ' When no matching row is found, 0 is used as the key.
            Dim NewFilterID As ULong = If(New_Filter_Row Is Nothing, 0UL, CULng(New_Filter_Row("Κωδ.")))
            ' Setting the lookup value runs LUE_Row_Filter_EditValueChanged, which applies the
            ' saved criteria to the grid straight away.
            LUE_Row_Filter.EditValue = NewFilterID

            XtraMessageBox.Show("Το νέο φίλτρο αποθηκεύτηκε επιτυχώς.", "Μήνυμα Ενημέρωσης", MessageBoxButtons.OK, MessageBoxIcon.Information)
        Catch ex As Exception
            XtraMessageBox.Show("Μη Αναμενόμενο Σφάλμα (BTN_Save_Filter_ItemClick)." & vbNewLine &
                                "Σφάλμα: " & ex.Message & " " & If(ex.InnerException IsNot Nothing, ex.InnerException.ToString, ""),
                                "Μήνυμα Σφάλματος", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

    ''' <summary>
    ''' Deletes the saved filter selected in the lookup after the user confirms.
    ''' </summary>
    Private Sub BTN_Delete_Filter_ItemClick(sender As Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles BTN_Delete_Filter.ItemClick
        Try
            If LUE_Row_Filter.EditValue Is Nothing Then
                XtraMessageBox.Show("Δεν έχετε επιλέξει φίλτρο προς διαγραφή", "Μήνυμα Σφάλματος", MessageBoxButtons.OK, MessageBoxIcon.Error)
                Exit Sub
            End If

            ' The name is read from the lookup's data row only so it can be shown in the
            ' confirmation prompt. The delete itself uses the key.
            Dim Selected_Filter As DataRowView = REP_LUE_Row_Filter.GetDataSourceRowByKeyValue(LUE_Row_Filter.EditValue)
            Dim FilterName As String = Selected_Filter("Όνομα Φίλτρου").ToString

            If XtraMessageBox.Show("Θέλετε να διαγράψετε το φίλτρο [" & FilterName & "] ?",
                                   "Μήνυμα Επιβεβαίωσης", MessageBoxButtons.YesNo, MessageBoxIcon.Question) = Windows.Forms.DialogResult.Yes Then
                ' The row is removed by its key nr01 alone, which is the lookup value of the
                ' current selection.
                DATABASE_DELETE("DELETE FROM [DEM_DB].m0_settings_layout_filters WHERE nr01 = '" & EscapeSTR(LUE_Row_Filter.EditValue.ToString) & "'")
                ' The grid's filter is cleared, and then the lookup is reloaded. The reload also
                ' resets the selection, so the deleted entry can no longer be picked.
                GV_List.ClearColumnsFilter()
                Fr_Load_Row_Filters()
            End If

        Catch ex As Exception
            XtraMessageBox.Show("Μη Αναμενόμενο Σφάλμα (BTN_Delete_Filter_ItemClick)." & vbNewLine &
                                "Σφάλμα: " & ex.Message & " " & If(ex.InnerException IsNot Nothing, ex.InnerException.ToString, ""),
                                "Μήνυμα Σφάλματος", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

End Class
