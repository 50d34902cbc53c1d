Imports DevExpress.XtraBars
Imports DevExpress.XtraEditors
Imports DevExpress.XtraEditors.Controls
Imports DevExpress.XtraGrid.Views.BandedGrid

Partial Public Class Telos_Etoimothtas
    Inherits DevExpress.XtraEditors.XtraForm

#Region "Main Grid Methods"

    ''' <summary>
    ''' Refreshes the main grid behind a wait form. The query and the binding happen in
    ''' Fr_Run_Refresh_Query, which catches and reports its own errors, so this Catch sees only
    ''' failures of the wait form calls.
    ''' </summary>
    Private Sub BTN_Refresh_ItemClick(sender As Object, e As ItemClickEventArgs) Handles BTN_Refresh.ItemClick
        Try
            ' The wait form is opened only when none is showing. When BTN_Restore_Layout_ItemClick
            ' reaches this handler through PerformClick, its wait form is reused and only the text
            ' changes. The Finally below then closes it, so that caller's own Finally finds
            ' nothing to close.
            If SplashScreenManager1.IsSplashFormVisible = False Then
                SplashScreenManager1.ShowWaitForm()
            End If
            SplashScreenManager1.SetWaitFormDescription("Ανανέωση λίστας σε εξέλιξη...")

            Fr_Run_Refresh_Query()

        Catch ex As Exception
            XtraMessageBox.Show(Me,
                $"Μη Αναμενόμενο Σφάλμα (BTN_Refresh_ItemClick).{vbNewLine}Σφάλμα: {ex.Message} {If(ex.InnerException Is Nothing, "", ex.InnerException.ToString)}",
                "Μήνυμα Σφάλματος", MessageBoxButtons.OK, MessageBoxIcon.Error)
        Finally
            If SplashScreenManager1.IsSplashFormVisible Then SplashScreenManager1.CloseWaitForm()
        End Try
    End Sub

    ''' <summary>
    ''' Rebuilds the "View_Main" table from the database on every call and binds it to Grid_List.
    ''' The date editors, the two checked lists and the Tag of Popup_Pelates are all read at the
    ''' moment of the call.
    ''' </summary>
    Private Sub Fr_Run_Refresh_Query()
        Try
            ' Returns one row per item code. Movement lines from a55 and i01_kin2 lead to the item
            ' in i00, and pieces are the sum of saxex times p03, rounded to 3 decimals; lines of 1
            ' × 4 and 1 × 2 give 6, and with timh4 at 2.5 the next column shows 15. The four i39
            ' joins read attribute slots 1 to 4 with p07 = 3, and each takes its label from i60.
            ' Dates are sent as yyyy/MM/dd text and both ends are inclusive. An empty checked list
            ' becomes -1 so no IN list is empty. The i00.p9902 test in WHERE drops rows with no
            ' item despite the LEFT JOIN.
            Dim SQLquery As String = "SELECT
                    IFNULL(i00.nr01, '')                             AS `ΜΚ`,
                    IFNULL(i00.pno, '')                              AS `Κωδικός`, 
                    IFNULL(i00.name, '')                             AS `Περιγραφή`, 
                    IFNULL(i00.p9000, '')                            AS `Δεύτερη Περιγραφή`,
                    IFNULL(i00.p01, '')                              AS `Barcode`,
                    IFNULL(i00.p9001, '')                            AS `Αντιστοιχία (Κωδ. Εργοστασίου)`, 
                    IFNULL(i10.p02, '')                              AS `Τύπος Είδους`,
                    IFNULL(i49.p02, '')                              AS `Κατασκευαστής`,
                    IFNULL(i21.p00, '')                              AS `Ομάδα`, 
                    IFNULL(i22.p00, '')                              AS `Υποομάδα`, 
                    IF(IFNULL(i00.ps01, 'F') IN ('F','0'), 'F', 'T') AS `Παρακολουθεί Serial Number`,
	                IF(IFNULL(i00.p904, 'F') IN ('F','0'), 'F', 'T') AS `Παρακολουθεί Παρτίδες`,
                    IF(IFNULL(i00.p203, 'F') IN ('F','0'), 'T', 'F') AS `Ενεργό για Πωλήσεις`,
                    ROUND(IFNULL(i00.timh1, 0), 3)                   AS `Τιμή Κόστους`,
                    ROUND(IFNULL(i00.p610, 0),  3)                   AS `Τιμή Αγοράς`,
                    ROUND(IFNULL(i00.timh4, 0), 3)                   AS `Τιμή Υπερχονδρικής`,
                    ROUND(IFNULL(i00.timh3, 0), 3)                   AS `Τιμή Χονδρικής`,
                    ROUND(IFNULL(i00.timh2, 0), 3)                   AS `Τιμή Λιανικής`,
                    ROUND(IFNULL(i13.p03, 0), 3)                     AS `Φ.Π.Α (%)`,

					Style.p02										  AS 'Στυλ',
					Montelo.p02										  AS 'Μοντέλο',
					Typos.p02										  AS 'Τύπος',
					Seira.p02										  AS 'Σειρά',

                    ROUND(sum(ifnull(i01_kin2.saxex, 0) * ifnull(i01_kin2.p03, 0)), 3)                        AS `Τιμολογημένα Τεμάχια`, 
                    ROUND(sum(ifnull(i01_kin2.saxex, 0) * ifnull(i01_kin2.p03, 0)) * ifnull(i00.timh4, 0), 3) AS `Τεμάχια x Τιμή Υπερχονδρικής`, 

					CAST(CONCAT(i00.remfdate, ' ', i00.remftime) AS DATETIME)								  AS `Ημ. Καταχώρησης`,
				    i00.remfuser																			  AS `Χρήστης Καταχώρησης`,
	                CAST(CONCAT(i00.remdate, ' ', i00.remtime) AS DATETIME)									  AS `Ημ. Τελευταίας Τροποποίησης`,
		            i00.remuser																				  AS `Χρήστης Τελευταίας Τροποποίησης`

                FROM [PEG_DB].a55
                LEFT JOIN i01_kin2 ON a55.nr01 = i01_kin2.p06
                LEFT JOIN i01 ON i01_kin2.nr01 = i01.nr01
                LEFT JOIN i00 ON i01.p01       = i00.pno
                LEFT JOIN a10 ON a55.p05       = a10.p01
                LEFT JOIN i13 ON i00.fpa       = i13.p01
                LEFT JOIN i10 ON i00.p62       = i10.p01
                LEFT JOIN i49 ON i00.p9907     = i49.p01
                LEFT JOIN i21 ON i00.p9901     = i21.nr01
                LEFT JOIN i22 ON i00.p9902     = i22.nr01

				LEFT JOIN [PEG_DB].i39 AS `i39_Style`   ON i00.nr01 = i39_Style.i00   AND i39_Style.p07=3   AND i39_Style.p02 = 1
				LEFT JOIN [PEG_DB].i39 AS `i39_Montelo` ON i00.nr01 = i39_Montelo.i00 AND i39_Montelo.p07=3 AND i39_Montelo.p02 = 2
				LEFT JOIN [PEG_DB].i39 AS `i39_Typos`   ON i00.nr01 = i39_Typos.i00   AND i39_Typos.p07=3   AND i39_Typos.p02 = 3
				LEFT JOIN [PEG_DB].i39 AS `i39_Seira`   ON i00.nr01 = i39_Seira.i00   AND i39_Seira.p07=3   AND i39_Seira.p02 = 4
				LEFT JOIN [PEG_DB].i60 AS `Style`		ON i39_Style.p08 = Style.nr01
				LEFT JOIN [PEG_DB].i60 AS `Montelo`		ON i39_Montelo.p08 = Montelo.nr01
				LEFT JOIN [PEG_DB].i60 AS `Typos`		ON i39_Typos.p08 = Typos.nr01
				LEFT JOIN [PEG_DB].i60 AS `Seira`		ON i39_Seira.p08 = Seira.nr01

                WHERE a55.p01 >= '" & Convert.ToDateTime(DT_Hm_Apo.EditValue).ToString("yyyy/MM/dd") & "' AND a55.p01 <= '" & Convert.ToDateTime(DT_Hm_Ews.EditValue).ToString("yyyy/MM/dd") & "'
                  AND a55.p05     IN (" & If(Chk_Edit_Lista_Parastatikwn.EditValue.ToString <> "", Chk_Edit_Lista_Parastatikwn.EditValue.ToString(), "-1") & ")
                  AND i00.p9902   IN (" & If(CHK_Edit_Ypoomades.EditValue.ToString <> "", CHK_Edit_Ypoomades.EditValue.ToString(), "-1") & ") 
                  AND a55.p03 NOT IN ([%%Kwdikoi_Pelatwn%%])
                GROUP BY i00.pno ASC"

            ' The placeholder is filled after the string is built. An empty Tag becomes '' so NOT
            ' IN still has one value. A Tag of Nothing makes ToString throw, which the Catch below
            ' reports.
            SQLquery = SQLquery.Replace("[%%Kwdikoi_Pelatwn%%]", If(Popup_Pelates.Tag.ToString <> "", Popup_Pelates.Tag.ToString(), "''"))

            ' The old table must be removed first, since adding a second table named "View_Main"
            ' to the same DataSet throws.
            If TMP_DataSet.Tables.Contains("View_Main") Then TMP_DataSet.Tables.Remove("View_Main")
            TMP_DataSet.Tables.Add(RETURN_TABLE(SQLquery, "View_Main"))

            ' The grid is bound to the newly added table object, because the previous one is no
            ' longer in the DataSet.
            Grid_List.DataSource = TMP_DataSet.Tables("View_Main")

        Catch ex As Exception
            XtraMessageBox.Show(Me, $"Μη Αναμενόμενο Σφάλμα (Fr_Load_SQL_Query).{vbNewLine}Σφάλμα: {ex.Message} {If(ex.InnerException Is Nothing, "", ex.InnerException.ToString)}", "Μήνυμα Σφάλματος", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

    ''' <summary>
    ''' Throws away the saved layout of every view, rebuilds the main view through
    ''' Fr_Arxikopoihsh_View_Main, then reloads the data.
    ''' </summary>
    Private Sub BTN_Restore_Layout_ItemClick(sender As Object, e As ItemClickEventArgs) Handles BTN_Restore_Layout.ItemClick
        Try
            If SplashScreenManager1.IsSplashFormVisible = False Then SplashScreenManager1.ShowWaitForm()
            SplashScreenManager1.SetWaitFormDescription("Επαναφορά Layout σε εξέλιξη...")
            ' Lets the wait form paint its new text before the work below blocks the UI thread.
            Application.DoEvents()

            ' Unchecking these runs their CheckedChanged handlers, which clear the find text and
            ' the column filters so none of them carry into the reset layout.
            Chk_Show_Find.Checked = False
            Chk_Show_Row_Filters.Checked = False
            ' Each view in the collection must be a BandedGridView, or the loop's cast throws and
            ' the reset stops at the Catch.
            For Each view As BandedGridView In Grid_List.ViewCollection
                Delete_Grid_Layout(Me.Name, view.Name)
            Next
            Fr_Arxikopoihsh_View_Main()
            ' PerformClick runs the refresh handler, which reuses this wait form and closes it
            ' when done.
            BTN_Refresh.PerformClick()

        Catch ex As Exception
            ' Closed before the message so the error box is not hidden behind the wait form.
            If SplashScreenManager1.IsSplashFormVisible Then SplashScreenManager1.CloseWaitForm()
            XtraMessageBox.Show(Me, $"Μη Αναμενόμενο Σφάλμα (BTN_Restore_Layout_ItemClick).{vbNewLine}Σφάλμα: {ex.Message} {If(ex.InnerException Is Nothing, "", ex.InnerException.ToString)}", "Μήνυμα Σφάλματος", MessageBoxButtons.OK, MessageBoxIcon.Error)
        Finally
            If SplashScreenManager1.IsSplashFormVisible Then SplashScreenManager1.CloseWaitForm()
        End Try
    End Sub

    ''' <summary>
    ''' Select Case True runs the first Case whose expression is True. Checked shows the find panel
    ''' together with its mode selector, and anything else hides both.
    ''' </summary>
    Private Sub Chk_Show_Find_CheckedChanged(sender As Object, e As ItemClickEventArgs) Handles Chk_Show_Find.CheckedChanged
        Try
            Select Case True
                Case Chk_Show_Find.Checked
                    GV_List.OptionsFind.AlwaysVisible = True
                    Find_Type.Visibility = BarItemVisibility.Always
                Case Else
                    ' The find text is cleared before the panel is hidden; otherwise a filter-mode
                    ' search would keep hiding rows with no visible panel to undo it.
                    GV_List.FindFilterText = ""
                    GV_List.OptionsFind.AlwaysVisible = False
                    Find_Type.Visibility = BarItemVisibility.Never
            End Select

        Catch ex As Exception
            XtraMessageBox.Show(Me, $"Μη Αναμενόμενο Σφάλμα (Chk_Show_Find_CheckedChanged).{vbNewLine}Σφάλμα: {ex.Message} {If(ex.InnerException Is Nothing, "", ex.InnerException.ToString)}", "Μήνυμα Σφάλματος", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

    ''' <summary>
    ''' "1" makes the find panel only highlight matches, and "2" hides the rows that do not match.
    ''' Any other value leaves the behaviour as it was.
    ''' </summary>
    Private Sub Find_Type_EditValueChanged(sender As Object, e As EventArgs) Handles Find_Type.EditValueChanged
        Select Case Find_Type.EditValue.ToString
            Case "1"
                GV_List.OptionsFind.Behavior = FindPanelBehavior.Search
            Case "2"
                GV_List.OptionsFind.Behavior = FindPanelBehavior.Filter
        End Select
    End Sub

#Region "Grid Row Filters"

    ''' <summary>
    ''' Showing the row filters also reapplies the saved filter still selected in LUE_Row_Filter.
    ''' Hiding them cleared the grid's filter but left that selection in place.
    ''' </summary>
    Private Sub Chk_Show_Row_Filters_CheckedChanged(sender As Object, e As ItemClickEventArgs) Handles Chk_Show_Row_Filters.CheckedChanged
        Try
            Select Case True
                Case Chk_Show_Row_Filters.Checked
                    LUE_Row_Filter.Visibility = BarItemVisibility.Always
                    Pull_Down_Menu_Filters.Visibility = BarItemVisibility.Always
                    GV_List.OptionsCustomization.AllowFilter = True
                    GV_List.OptionsView.ShowAutoFilterRow = True
                    If LUE_Row_Filter.EditValue IsNot Nothing Then
                        ' GetDataSourceRowByKeyValue finds the row of the "Filters" table whose
                        ' Κωδ. equals the selected key. The stored filter string is in its hidden
                        ' Filter column.
                        Dim SelectedRow As DataRowView = REP_LUE_Row_Filter.GetDataSourceRowByKeyValue(LUE_Row_Filter.EditValue)
                        GV_List.ActiveFilterString = SelectedRow.Item("Filter").ToString
                    End If
                Case Else
                    LUE_Row_Filter.Visibility = BarItemVisibility.Never
                    Pull_Down_Menu_Filters.Visibility = BarItemVisibility.Never
                    GV_List.OptionsCustomization.AllowFilter = False
                    GV_List.OptionsView.ShowAutoFilterRow = False
                    GV_List.ClearColumnsFilter()
            End Select

        Catch ex As Exception
            XtraMessageBox.Show(Me, $"Μη Αναμενόμενο Σφάλμα (Chk_Show_Row_Filters_CheckedChanged).{vbNewLine}Σφάλμα: {ex.Message} {If(ex.InnerException Is Nothing, "", ex.InnerException.ToString)}", "Μήνυμα Σφάλματος", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

    ''' <summary>
    ''' Reloads the current user's saved filters for this form into the lookup. The list is headed
    ''' by a fixed "-1" row whose empty filter string leaves the grid unfiltered when chosen.
    ''' </summary>
    Private Sub Fr_Load_Row_Filters()
        Try
            Dim SQLquery As String = "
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
				  AND Form_Name = '" & Me.Name & "'"

            ' Same replace-then-add as for "View_Main", because the DataSet rejects a second table
            ' with the same name.
            If TMP_DataSet.Tables.Contains("Filters") Then TMP_DataSet.Tables.Remove("Filters")
            TMP_DataSet.Tables.Add(RETURN_TABLE(SQLquery, "Filters"))

            REP_LUE_Row_Filter.DisplayMember = "Όνομα Φίλτρου"
            REP_LUE_Row_Filter.ValueMember = "Κωδ."
            REP_LUE_Row_Filter.DataSource = TMP_DataSet.Tables("Filters")
            ' PopulateColumns creates the lookup columns from the table, so the width and
            ' visibility settings below must come after it.
            REP_LUE_Row_Filter.PopulateColumns()
            ' Index 1 is the filter name column, so typing in the lookup searches by name.
            REP_LUE_Row_Filter.AutoSearchColumnIndex = 1
            REP_LUE_Row_Filter.Columns("Κωδ.").Width = 15
            REP_LUE_Row_Filter.Columns("Filter").Visible = False

            ' When a filter was selected, clearing it raises LUE_Row_Filter_EditValueChanged,
            ' which clears the grid filter. Callers that want a filter kept, such as save and
            ' update, must select it again after this call.
            LUE_Row_Filter.EditValue = Nothing

        Catch ex As Exception
            XtraMessageBox.Show(Me, $"Μη Αναμενόμενο Σφάλμα (Fr_Load_Row_Filters).{vbNewLine}Σφάλμα: {ex.Message} {If(ex.InnerException Is Nothing, "", ex.InnerException.ToString)}", "Μήνυμα Σφάλματος", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

    ''' <summary>
    ''' Applies the filter string of the chosen saved filter to GV_List, or removes the filter when
    ''' nothing is chosen. The "-1" row applies an empty string, which also leaves the grid
    ''' unfiltered.
    ''' </summary>
    Private Sub LUE_Row_Filter_EditValueChanged(sender As Object, e As EventArgs) Handles LUE_Row_Filter.EditValueChanged
        Try
            If LUE_Row_Filter.EditValue Is Nothing Then
                GV_List.ActiveFilterString = Nothing
            Else
                Dim SelectedRow As DataRowView = REP_LUE_Row_Filter.GetDataSourceRowByKeyValue(LUE_Row_Filter.EditValue)
                GV_List.ActiveFilterString = SelectedRow.Item("Filter").ToString
            End If

        Catch ex As Exception
            XtraMessageBox.Show(Me, $"Μη Αναμενόμενο Σφάλμα (LUE_Row_Filter_EditValueChanged).{vbNewLine}Σφάλμα: {ex.Message} {If(ex.InnerException Is Nothing, "", ex.InnerException.ToString)}", "Μήνυμα Σφάλματος", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

    ''' <summary>
    ''' Saves the grid's current filter under a name typed by the user, reloads the list and selects
    ''' the new entry so it stays applied.
    ''' </summary>
    Private Sub BTN_Save_Filter_ItemClick(sender As Object, e As ItemClickEventArgs) Handles BTN_Save_Filter.ItemClick
        Try
            If GV_List.ActiveFilterString.ToString = "" Then
                XtraMessageBox.Show(Me, "Δεν έχετε ορίσει κανένα φίλτρο.", "Μήνυμα Σφάλματος", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Else
                Dim txt_Name As New TextEdit
                Dim Input As Object = XtraInputBox.Show(New XtraInputBoxArgs With {
                    .Caption = "Νέο Φίλτρο",
                    .Prompt = "Όνομα Φίλτρου:",
                    .Editor = txt_Name,
                    .DefaultButtonIndex = 0
                })

                ' Nothing means the input box gave no value, and then nothing is saved.
                If Input IsNot Nothing Then
                    ' The name is cut to 50 characters before both the insert and the lookup
                    ' below, so the lookup searches for the same text that was stored.
                    Input = String_Limit(Input.ToString, 50)
                    DATABASE_UPDATE("INSERT INTO [DEM_DB].m0_settings_layout_filters (User, Form_Name, Type, Name, Value) VALUES (" & vbNewLine &
                                    "'" & EscapeSTR(MainForm.Username) & "', " & vbNewLine &
                                    "'" & Me.Name & "', " & vbNewLine &
                                    "'Filter', " & vbNewLine &
                                    "'" & EscapeSTR(Input.ToString) & "', " & vbNewLine &
                                    "'" & EscapeSTR(GV_List.ActiveFilterString) & "')")
                    ' The reload clears the selection and with it the grid filter. Selecting the
                    ' new row below applies the same filter string again.
                    Fr_Load_Row_Filters()
                    ' Names are not unique: of the filters with this name the highest key, the newest, is taken.
                    Dim SelectedRow As DataRowView = Newest_Filter_Row(TMP_DataSet.Tables("Filters"), Input)
                    LUE_Row_Filter.EditValue = SelectedRow.Item("Κωδ.")

                    XtraMessageBox.Show(Me, "Το νέο φίλτρο αποθηκεύτηκε επιτυχώς.", "Μήνυμα Ενημέρωσης", MessageBoxButtons.OK, MessageBoxIcon.Information)
                End If
            End If

        Catch ex As Exception
            XtraMessageBox.Show(Me, $"Μη Αναμενόμενο Σφάλμα (BTN_Save_Filter_ItemClick).{vbNewLine}Σφάλμα: {ex.Message} {If(ex.InnerException Is Nothing, "", ex.InnerException.ToString)}", "Μήνυμα Σφάλματος", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

    ''' <summary>
    ''' Deletes the selected saved filter by its key after the user confirms. It then clears the
    ''' grid filter and reloads the list, so the entry disappears and nothing is selected.
    ''' </summary>
    Private Sub BTN_Delete_Filter_ItemClick(sender As Object, e As ItemClickEventArgs) Handles BTN_Delete_Filter.ItemClick
        Try
            If LUE_Row_Filter.EditValue Is Nothing Then
                XtraMessageBox.Show(Me, "Δεν έχετε επιλέξει φίλτρο προς διαγραφή", "Μήνυμα Σφάλματος", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Else
                Dim SelectedRow As DataRowView = REP_LUE_Row_Filter.GetDataSourceRowByKeyValue(LUE_Row_Filter.EditValue)
                Dim SelectedFilterName As String = SelectedRow.Item("Όνομα Φίλτρου").ToString

                ' The name in the prompt comes from the lookup row, so the user confirms the
                ' filter they see, while the delete itself uses the key.
                If XtraMessageBox.Show(Me, "Θέλετε να διαγράψετε το φίλτρο [" & SelectedFilterName & "] ?", "Μήνυμα Επιβεβαίωσης", MessageBoxButtons.YesNo, MessageBoxIcon.Question) = Windows.Forms.DialogResult.Yes Then
                    DATABASE_DELETE("DELETE FROM [DEM_DB].m0_settings_layout_filters WHERE nr01 = '" & LUE_Row_Filter.EditValue.ToString & "'")
                    GV_List.ClearColumnsFilter()
                    Fr_Load_Row_Filters()
                End If
            End If

        Catch ex As Exception
            XtraMessageBox.Show(Me, $"Μη Αναμενόμενο Σφάλμα (BTN_Delete_Filter_ItemClick).{vbNewLine}Σφάλμα: {ex.Message} {If(ex.InnerException Is Nothing, "", ex.InnerException.ToString)}", "Μήνυμα Σφάλματος", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

    ''' <summary>
    ''' Overwrites the stored filter string of the selected entry with the grid's current filter.
    ''' The entry keeps its name and key.
    ''' </summary>
    Private Sub BTN_Update_Filter_ItemClick(sender As Object, e As ItemClickEventArgs) Handles BTN_Update_Filter.ItemClick
        Try
            ' OrElse stops before ToString when nothing is selected. The "-1" row is refused
            ' because it has no stored record.
            If LUE_Row_Filter.EditValue Is Nothing OrElse LUE_Row_Filter.EditValue.ToString = "-1" Then
                XtraMessageBox.Show(Me, "Δεν έχετε επιλέξει φίλτρο.", "Μήνυμα Σφάλματος", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Else
                ' Kept before the reload, which resets the lookup's selection to Nothing.
                Dim LastID As String = LUE_Row_Filter.EditValue.ToString
                DATABASE_UPDATE("UPDATE [DEM_DB].m0_settings_layout_filters SET " & vbNewLine &
                    "Value = '" & EscapeSTR(GV_List.ActiveFilterString) & "' " &
                    "WHERE nr01 = '" & LastID & "'")
                Fr_Load_Row_Filters()
                ' Setting the key again reselects the entry and, through
                ' LUE_Row_Filter_EditValueChanged, reapplies the filter just stored. A key that is
                ' not a whole number makes CULng throw, which the Catch reports.
                LUE_Row_Filter.EditValue = CULng(LastID)

                XtraMessageBox.Show(Me, "Ολοκληρώθηκε η ενημέρωση του επιλεγμένου φίλτρου.", "Μήνυμα Ενημέρωσης", MessageBoxButtons.OK, MessageBoxIcon.Information)
            End If

        Catch ex As Exception
            XtraMessageBox.Show(Me, $"Μη Αναμενόμενο Σφάλμα (BTN_Update_Filter_ItemClick).{vbNewLine}Σφάλμα: {ex.Message} {If(ex.InnerException Is Nothing, "", ex.InnerException.ToString)}", "Μήνυμα Σφάλματος", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

#End Region

#End Region

End Class
