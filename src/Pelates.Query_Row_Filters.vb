Imports DevExpress.Utils
Imports DevExpress.XtraEditors
Imports DevExpress.XtraGrid.Views.Base
Imports DevExpress.XtraGrid.Views.Grid
Imports DevExpress.XtraGrid.Views.BandedGrid

Partial Public Class Pelates
    Inherits DevExpress.XtraEditors.XtraForm

#Region "Refresh Button"
    ''' <summary>
    ''' Refuses to run while CHK_Enable_Edit is checked. Otherwise it shows the wait form, reloads
    ''' the list, and always closes the wait form in Finally. Fr_Run_Refresh_Query handles its own
    ''' errors, so the Catch here mostly sees failures from the wait form calls.
    ''' </summary>
    Private Sub BTN_Refresh_ItemClick(sender As Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles BTN_Refresh.ItemClick
        If CHK_Enable_Edit.Checked = True Then
            XtraMessageBox.Show("Η Τροποποίηση Τιμών είναι ενεργοποιημένη. Δεν μπορείτε να κάνετε ανανέωση λίστας.", "Μήνυμα Ενημέρωσης", MessageBoxButtons.OK, MessageBoxIcon.Information)
            Exit Sub
        End If

        Try
            ' ShowWaitForm is called only when no wait form is visible. This lets the handler run
            ' from BTN_Restore_Layout_ItemClick, which has already opened one, and just change its
            ' description.
            If SplashScreenManager1.IsSplashFormVisible = False Then SplashScreenManager1.ShowWaitForm()
            SplashScreenManager1.SetWaitFormDescription("Ανανέωση λίστας σε εξέλιξη...")

            Fr_Run_Refresh_Query()
        Catch ex As Exception
            XtraMessageBox.Show("Μη Αναμενόμενο Σφάλμα (BTN_Refresh_ItemClick)." & vbNewLine &
                                    "Σφάλμα: " & ex.Message & " " & If(ex.InnerException IsNot Nothing, ex.InnerException.ToString, ""), "Μήνυμα Σφάλματος", MessageBoxButtons.OK, MessageBoxIcon.Error)
        Finally
            If SplashScreenManager1.IsSplashFormVisible = True Then SplashScreenManager1.CloseWaitForm()
        End Try
    End Sub

    ''' <summary>
    ''' Builds the list query from the filter editors, loads the result into TMP_DataSet as table
    ''' "List" and binds Grid_List to it. Any failure leaves the grid with no data source and shows
    ''' the message.
    ''' </summary>
    Private Sub Fr_Run_Refresh_Query()
        Try
            ' The string holds two statements: a session setting and the SELECT. Each [%%...%%]
            ' token is replaced below, while [PEG_DB] is left as written. `Ενεργός` is '1' when
            ' p0400 is NULL or '0' and '0' otherwise, so a NULL p0400 becomes '0' through IFNULL
            ' and shows as '1'. Several aliases read the same column twice, for example pc22 and
            ' p48.
            Dim SQL_Query_Master As String = "SET SESSION group_concat_max_len = 1000000;
				SELECT
					a01.nr01	AS `Κωδικός`,
					IF(IFNULL(a01.p0400, '0') = '0', '1', '0')	AS `Ενεργός`,
					a01.p19										AS `Επωνυμία`,
					a01.p190									AS `Διακριτικό`,
					a01.p2										AS `Επώνυμο`,
					a01.p3										AS `Όνομα`,
					a01.p23										AS `Επάγγελμα`,
					a01.p20										AS `Α.Φ.Μ`,
					a01.pc22									AS `Κωδικός Δ.Ο.Υ`,
					a01.pc22									AS `Δ.Ο.Υ`,
					a01.p4										AS `Διεύθυνση`,
					a01.p7										AS `Τ.Κ`,
					a01.p5										AS `Περιοχή`,
					a01.p8										AS `Τηλέφωνο 1`,
					a01.p9										AS `Τηλέφωνο 2`,
					a01.p10										AS `ΦΑΞ`,
					a01.p01										AS `Email`,
					a01.p48										AS `Κωδικός Τιμοκαταλόγου`,
					a01.p48										AS `Τιμοκατάλογος`,
					a01.p02										AS `Κωδικός Τρόπου Είσπραξης`,
					a01.p02										AS `Τρόπος Είσπραξης`,
					a01.p27										AS `Όριο Πίστωσης`,
					a01.p03										AS `Κωδικός Κατηγορίας 1`,
					a01.p03										AS `Κατηγορία 1`,
					a01.p04										AS `Κωδικός Κατηγορίας 2`,
					a01.p04										AS `Κατηγορία 2`,

					CAST(CONCAT(a01.remfdate, ' ', a01.remftime) AS DATETIME)	AS `Ημ. Καταχώρησης`,
				    a01.remfuser												AS `Χρήστης Καταχώρησης`,
	                CAST(CONCAT(a01.remdate, ' ', a01.remtime) AS DATETIME)		AS `Ημ. Τελευταίας Τροποποίησης`,
		            a01.remuser													AS `Χρήστης Τελευταίας Τροποποίησης`
					
				FROM [PEG_DB].a01

				WHERE IFNULL(a01.p0400, '0') IN ([%%Energoi%%])
				  AND a01.p48	IN ([%%Timokatalogos%%])
				  AND a01.p02   IN ([%%Tropos_Eisprakshs%%])
				  AND a01.p03	IN ([%%Kathgoria_1%%])
				  AND a01.p04	IN ([%%Kathgoria_2%%])

				GROUP BY a01.nr01
				ORDER BY a01.nr01 DESC"

            ' The editor's text is inserted into the IN list as it stands, so it must already be a
            ' comma-separated list of SQL literals. An empty text becomes '' so the SQL stays
            ' valid; IN ('') then matches only rows whose column equals the empty string. A
            ' Nothing EditValue makes ToString throw, and that lands in the Catch below.
            SQL_Query_Master = SQL_Query_Master.Replace("[%%Timokatalogos%%]", If(CHK_Timokatalogos.EditValue.ToString <> "", CHK_Timokatalogos.EditValue.ToString, "''"))
            SQL_Query_Master = SQL_Query_Master.Replace("[%%Tropos_Eisprakshs%%]", If(CHK_Tropos_Eisprakshs.EditValue.ToString <> "", CHK_Tropos_Eisprakshs.EditValue.ToString, "''"))
            SQL_Query_Master = SQL_Query_Master.Replace("[%%Kathgoria_1%%]", If(CHK_Kathgoria_1.EditValue.ToString <> "", CHK_Kathgoria_1.EditValue.ToString, "''"))
            SQL_Query_Master = SQL_Query_Master.Replace("[%%Kathgoria_2%%]", If(CHK_Kathgoria_2.EditValue.ToString <> "", CHK_Kathgoria_2.EditValue.ToString, "''"))
            ' RDG_Energa "1" gives IN ('0', '1'), "2" gives IN ('0') and any other value gives IN
            ' ('1'). Since NULL counts as '0', option "2" keeps only rows shown as active. Rows
            ' whose p0400 is neither NULL, '0' nor '1' are excluded under every option.
            SQL_Query_Master = SQL_Query_Master.Replace("[%%Energoi%%]", If(RDG_Energa.EditValue.ToString = "1", "'0', '1'", If(RDG_Energa.EditValue.ToString = "2", "'0'", "'1'")))


            ' Any earlier "List" table is removed first, so adding the fresh one under the same
            ' name doesn't clash with it.
            If TMP_DataSet.Tables.Contains("List") = True Then TMP_DataSet.Tables.Remove("List")
            TMP_DataSet.Tables.Add(RETURN_TABLE(SQL_Query_Master, "List"))
            ' Binding the new table replaces whatever the grid showed before.
            Grid_List.DataSource = TMP_DataSet.Tables("List")

        Catch ex As Exception
            ' Unbinding means the grid shows nothing rather than a table that may already have
            ' been removed above.
            Grid_List.DataSource = Nothing
            XtraMessageBox.Show("Αδύνατη ανανέωση λίστας." & vbNewLine &
                                "Σφάλμα: " & ex.Message & " " & If(ex.InnerException IsNot Nothing, ex.InnerException.ToString, ""), "Μήνυμα Σφάλματος", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub
#End Region

#Region "Layout"
    ''' <summary>
    ''' Deletes the stored layout of every view, clears grouping, sorting and column filters, and
    ''' turns off the find panel and row filters. It then rebuilds the main view and reloads the
    ''' list.
    ''' </summary>
    Private Sub BTN_Restore_Layout_ItemClick(sender As Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles BTN_Restore_Layout.ItemClick
        If CHK_Enable_Edit.Checked = True Then
            XtraMessageBox.Show("Η Τροποποίηση Τιμών είναι ενεργοποιημένη. Δεν μπορείτε να κάνετε Επαναφορά Layout.", "Μήνυμα Ενημέρωσης", MessageBoxButtons.OK, MessageBoxIcon.Information)
            Exit Sub
        End If

        Try
            If SplashScreenManager1.IsSplashFormVisible = False Then SplashScreenManager1.ShowWaitForm()
            SplashScreenManager1.SetWaitFormDescription("Επαναφορά Layout σε εξέλιξη...")
            ' DoEvents lets the wait form paint before the loop starts.
            Application.DoEvents()

            ' The typed loop variable casts each view to BandedGridView. A view of another type
            ' throws, which ends the loop in the outer Catch.
            For Each View As BandedGridView In Grid_List.ViewCollection
                ' Each view has its own Try, so a failure on one view is reported and the loop
                ' moves on to the next.
                Try
                    Delete_Grid_Layout(Me.Name, View.Name)
                    View.ClearGrouping()
                    View.ClearSorting()
                    View.ClearColumnsFilter()
                Catch ex As Exception
                    XtraMessageBox.Show("Μη Αναμενόμενο Σφάλμα (BTN_Layout_Restore_ItemClick). // Αδύνατη διαγραφή View Layout [" & View.Name & "]" & vbNewLine &
                                        "Σφάλμα: " & ex.Message & " " & If(ex.InnerException IsNot Nothing, ex.InnerException.ToString, ""), "Μήνυμα Σφάλματος", MessageBoxButtons.OK, MessageBoxIcon.Error)
                End Try
            Next View

            ' Unchecking fires the CheckedChanged handlers below, which hide the find panel and
            ' the filter bar items and clear their filters. If a box is already unchecked, no
            ' event fires.
            Chk_Show_Find.Checked = False
            Chk_Show_Row_Filters.Checked = False

            ' PerformClick re-enters BTN_Refresh_ItemClick. The edit check has already passed
            ' here, and that handler reuses the open wait form and closes it in its own Finally,
            ' so the Finally here then finds it closed.
            Fr_Arxikopoihsh_View_Main()
            BTN_Refresh.PerformClick()

        Catch ex As Exception
            ' The wait form is closed before the message box so the message is not left behind it.
            ' The Finally check then skips a second close.
            If SplashScreenManager1.IsSplashFormVisible = True Then SplashScreenManager1.CloseWaitForm()
            XtraMessageBox.Show("Μη Αναμενόμενο Σφάλμα (BTN_Restore_Layout_ItemClick)." & vbNewLine &
                                    "Σφάλμα: " & ex.Message & " " & If(ex.InnerException IsNot Nothing, ex.InnerException.ToString, ""), "Μήνυμα Σφάλματος", MessageBoxButtons.OK, MessageBoxIcon.Error)
        Finally
            If SplashScreenManager1.IsSplashFormVisible = True Then SplashScreenManager1.CloseWaitForm()
        End Try
    End Sub
#End Region

#Region "View-Change Events"
    ''' <summary>
    ''' Turning the find panel on also shows the Find_Type item and unchecks CHK_Show_Changed.
    ''' Turning it off first clears the find text, so no search stays applied to a hidden panel.
    ''' </summary>
    Private Sub Chk_Show_Find_CheckedChanged(sender As Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles Chk_Show_Find.CheckedChanged
        Try
            Select Case Chk_Show_Find.Checked
                Case True
                    GV_List.OptionsFind.AlwaysVisible = True
                    Find_Type.Visibility = DevExpress.XtraBars.BarItemVisibility.Always
                    CHK_Show_Changed.Checked = False
                Case Else
                    GV_List.FindFilterText = ""
                    GV_List.OptionsFind.AlwaysVisible = False
                    Find_Type.Visibility = DevExpress.XtraBars.BarItemVisibility.Never
            End Select
        Catch ex As Exception
            XtraMessageBox.Show("Μη Αναμενόμενο Σφάλμα (Chk_Show_Find_CheckedChanged)." & vbNewLine &
                                    "Σφάλμα: " & ex.Message & " " & If(ex.InnerException IsNot Nothing, ex.InnerException.ToString, ""), "Μήνυμα Σφάλματος", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

    ''' <summary>
    ''' "1" makes the find panel highlight matches in place and "2" hides rows that don't match. Any
    ''' other value leaves the current behavior unchanged.
    ''' </summary>
    Private Sub Find_Type_EditValueChanged(sender As Object, e As EventArgs) Handles Find_Type.EditValueChanged
        Select Case Find_Type.EditValue.ToString
            Case "1"
                GV_List.OptionsFind.Behavior = FindPanelBehavior.Search
            Case "2"
                GV_List.OptionsFind.Behavior = FindPanelBehavior.Filter
        End Select
    End Sub
#End Region

#Region "Row Filters"
    ''' <summary>
    ''' When turned on, it shows the saved-filter lookup and menu, enables column filtering with the
    ''' auto-filter row, and reapplies the selected saved filter if there is one. When turned off,
    ''' it clears the column filters but keeps the lookup's selection, so turning it on again
    ''' restores that filter.
    ''' </summary>
    Private Sub Chk_Show_Row_Filters_CheckedChanged(sender As Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles Chk_Show_Row_Filters.CheckedChanged
        Try
            Select Case Chk_Show_Row_Filters.Checked
                Case True
                    LUE_Row_Filter.Visibility = DevExpress.XtraBars.BarItemVisibility.Always
                    Pull_Down_Menu_Filters.Visibility = DevExpress.XtraBars.BarItemVisibility.Always
                    GV_List.OptionsCustomization.AllowFilter = True
                    GV_List.OptionsView.ShowAutoFilterRow = True
                    If LUE_Row_Filter.EditValue IsNot Nothing Then
                        ' The lookup's data source is a DataTable, so the row found for the key is
                        ' a DataRowView whose "Filter" column holds the stored filter string.
                        Dim DRV As DataRowView = CType(REP_LUE_Row_Filter.GetDataSourceRowByKeyValue(LUE_Row_Filter.EditValue), DataRowView)
                        GV_List.ActiveFilterString = DRV("Filter").ToString
                    End If
                Case Else
                    LUE_Row_Filter.Visibility = DevExpress.XtraBars.BarItemVisibility.Never
                    Pull_Down_Menu_Filters.Visibility = DevExpress.XtraBars.BarItemVisibility.Never
                    GV_List.OptionsCustomization.AllowFilter = False
                    GV_List.OptionsView.ShowAutoFilterRow = False
                    GV_List.ClearColumnsFilter()
            End Select
        Catch ex As Exception
            XtraMessageBox.Show("Μη Αναμενόμενο Σφάλμα (Chk_Show_Row_Filters_CheckedChanged)." & vbNewLine &
                                    "Σφάλμα: " & ex.Message & " " & If(ex.InnerException IsNot Nothing, ex.InnerException.ToString, ""), "Μήνυμα Σφάλματος", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

    ''' <summary>
    ''' Loads the current user's saved filters for this form into TMP_DataSet as "Filters" and binds
    ''' the lookup editor to them.
    ''' </summary>
    Private Sub Fr_Load_Row_Filters()
        Try
            ' Rows are limited to Type 'Filter', the logged-in user and this form's Name. 'Κωδ.'
            ' is the key the lookup stores as its EditValue.
            Dim SQL_Query_Master As String = "SELECT nr01 AS 'Κωδ.', name AS `Όνομα Φίλτρου`, Value AS `Filter` " &
                                          "FROM [DEM_DB].m0_settings_layout_filters " &
                                          "WHERE Type = 'Filter' AND User = '" & EscapeSTR(My.Forms.MainForm.Username) & "' " &
                                          "AND Form_Name = '" & Me.Name & "'"

            If TMP_DataSet.Tables.Contains("Filters") = True Then TMP_DataSet.Tables.Remove("Filters")
            TMP_DataSet.Tables.Add(RETURN_TABLE(SQL_Query_Master, "Filters"))
            REP_LUE_Row_Filter.DisplayMember = "Όνομα Φίλτρου"
            REP_LUE_Row_Filter.ValueMember = "Κωδ."
            REP_LUE_Row_Filter.DataSource = TMP_DataSet.Tables("Filters")
            ' PopulateColumns creates the lookup columns from the table; the column settings after
            ' it depend on this. Index 1 makes typing search by filter name, and the "Filter" text
            ' stays hidden from the dropdown.
            REP_LUE_Row_Filter.PopulateColumns()
            REP_LUE_Row_Filter.AutoSearchColumnIndex = 1
            REP_LUE_Row_Filter.Columns("Κωδ.").Width = 15
            REP_LUE_Row_Filter.Columns("Filter").Visible = False

            ' Resetting the selection fires LUE_Row_Filter_EditValueChanged, which clears the
            ' grid's active filter. Callers that want a filter selected must set EditValue after
            ' this call.
            LUE_Row_Filter.EditValue = Nothing
        Catch ex As Exception
            XtraMessageBox.Show("Μη Αναμενόμενο Σφάλμα (Fr_Load_Row_Filters)." & vbNewLine &
                                    "Σφάλμα: " & ex.Message & " " & If(ex.InnerException IsNot Nothing, ex.InnerException.ToString, ""), "Μήνυμα Σφάλματος", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

    ''' <summary>
    ''' A selected key applies its stored filter string to GV_List, and Nothing clears the active
    ''' filter.
    ''' </summary>
    Private Sub LUE_Row_Filter_EditValueChanged(sender As Object, e As EventArgs) Handles LUE_Row_Filter.EditValueChanged
        Try
            If LUE_Row_Filter.EditValue Is Nothing Then
                GV_List.ActiveFilterString = Nothing
            Else
                Dim DRV As DataRowView = CType(REP_LUE_Row_Filter.GetDataSourceRowByKeyValue(LUE_Row_Filter.EditValue), DataRowView)
                GV_List.ActiveFilterString = DRV("Filter").ToString
            End If
        Catch ex As Exception
            XtraMessageBox.Show("Μη Αναμενόμενο Σφάλμα (LUE_Row_Filter_EditValueChanged)." & vbNewLine &
                                    "Σφάλμα: " & ex.Message & " " & If(ex.InnerException IsNot Nothing, ex.InnerException.ToString, ""), "Μήνυμα Σφάλματος", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

    Private Sub BTN_Save_Filter_ItemClick(sender As Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles BTN_Save_Filter.ItemClick
        Try
            ' Saving is refused when no filter is active in the grid.
            If GV_List.ActiveFilterString.ToString = "" Then
                XtraMessageBox.Show("Δεν έχετε ορίσει κανένα φίλτρο.", "Μήνυμα Σφάλματος", MessageBoxButtons.OK, MessageBoxIcon.Error)
                Exit Sub
            End If

            Dim TXT_Input As New TextEdit
            Dim Args_Input As New XtraInputBoxArgs
            Args_Input.Caption = "Νέο Φίλτρο"
            Args_Input.Prompt = "Όνομα Φίλτρου:"
            Args_Input.Editor = TXT_Input
            Args_Input.DefaultButtonIndex = 0

            ' When the input box returns Nothing, nothing is saved or reloaded.
            Dim Result As Object = XtraInputBox.Show(Args_Input)
            If Result IsNot Nothing Then
                ' The name is passed through String_Limit with 50 before it is stored.
                Result = String_Limit(Result.ToString, 50)
                DATABASE_UPDATE("INSERT INTO [DEM_DB].m0_settings_layout_filters (User, Form_Name, Type, Name, Value) VALUES (
'" & EscapeSTR(My.Forms.MainForm.Username) & "', 
'" & Me.Name & "', 
'Filter', 
'" & EscapeSTR(Result.ToString) & "', 
'" & EscapeSTR(GV_List.ActiveFilterString) & "')")

                ' Reloading clears the lookup's selection. The new row is then found by name
                ' through Newest_Filter_Row, and setting its key fires
                ' LUE_Row_Filter_EditValueChanged, which reapplies the filter just saved.
                Fr_Load_Row_Filters()

                Dim DR As DataRowView = Newest_Filter_Row(TMP_DataSet.Tables("Filters"), Result)
                LUE_Row_Filter.EditValue = CULng(DR("Κωδ."))

                XtraMessageBox.Show("Το νέο φίλτρο αποθηκεύτηκε επιτυχώς.", "Μήνυμα Ενημέρωσης", MessageBoxButtons.OK, MessageBoxIcon.Information)
            End If

        Catch ex As Exception
            XtraMessageBox.Show("Μη Αναμενόμενο Σφάλμα (BTN_Save_Filter_ItemClick)." & vbNewLine &
                                    "Σφάλμα: " & ex.Message & " " & If(ex.InnerException IsNot Nothing, ex.InnerException.ToString, ""), "Μήνυμα Σφάλματος", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

    ''' <summary>
    ''' Asks for confirmation, deletes the selected saved filter by its nr01 key, and clears the
    ''' grid's column filters. The reload then leaves nothing selected.
    ''' </summary>
    Private Sub BTN_Delete_Filter_ItemClick(sender As Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles BTN_Delete_Filter.ItemClick
        Try
            If LUE_Row_Filter.EditValue Is Nothing Then
                XtraMessageBox.Show("Δεν έχετε επιλέξει φίλτρο προς διαγραφή", "Μήνυμα Σφάλματος", MessageBoxButtons.OK, MessageBoxIcon.Error)
                Exit Sub
            End If

            Dim DRV As DataRowView = CType(REP_LUE_Row_Filter.GetDataSourceRowByKeyValue(LUE_Row_Filter.EditValue), DataRowView)
            ' The name is read only to show it in the confirmation prompt.
            Dim Con_Name As String = DRV("Όνομα Φίλτρου").ToString

            If XtraMessageBox.Show("Θέλετε να διαγράψετε το φίλτρο [" & Con_Name & "] ?", "Μήνυμα Επιβεβαίωσης", MessageBoxButtons.YesNo, MessageBoxIcon.Question) = DialogResult.Yes Then
                DATABASE_DELETE("DELETE FROM [DEM_DB].m0_settings_layout_filters WHERE nr01 = '" & LUE_Row_Filter.EditValue.ToString & "'")
                GV_List.ClearColumnsFilter()
                Fr_Load_Row_Filters()
            End If
        Catch ex As Exception
            XtraMessageBox.Show("Μη Αναμενόμενο Σφάλμα (BTN_Delete_Filter_ItemClick)." & vbNewLine &
                                    "Σφάλμα: " & ex.Message & " " & If(ex.InnerException IsNot Nothing, ex.InnerException.ToString, ""), "Μήνυμα Σφάλματος", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

    ''' <summary>
    ''' Overwrites the stored value of the selected filter with the grid's current filter string.
    ''' Unlike saving, there is no check for an empty filter here, so an empty string is stored as
    ''' it is.
    ''' </summary>
    Private Sub BTN_Update_Filter_ItemClick(sender As Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles BTN_Update_Filter.ItemClick
        Try
            If LUE_Row_Filter.EditValue Is Nothing Then
                XtraMessageBox.Show("Δεν έχετε επιλέξει φίλτρο.", "Μήνυμα Σφάλματος", MessageBoxButtons.OK, MessageBoxIcon.Error)
                Exit Sub
            End If

            Dim Con_Key As String = LUE_Row_Filter.EditValue.ToString
            DATABASE_UPDATE("UPDATE [DEM_DB].m0_settings_layout_filters SET 
Value = '" & EscapeSTR(GV_List.ActiveFilterString) & "' WHERE nr01 = '" & Con_Key & "'")

            ' Reloading resets the selection to Nothing and clears the grid filter. Selecting the
            ' same key again then reapplies the updated filter string.
            Fr_Load_Row_Filters()
            LUE_Row_Filter.EditValue = CULng(Con_Key)
            XtraMessageBox.Show("Ολοκληρώθηκε η ενημέρωση του επιλεγμένου φίλτρου.", "Μήνυμα Ενημέρωσης", MessageBoxButtons.OK, MessageBoxIcon.Information)
        Catch ex As Exception
            XtraMessageBox.Show("Μη Αναμενόμενο Σφάλμα (BTN_Update_Filter_ItemClick)." & vbNewLine &
                                    "Σφάλμα: " & ex.Message & " " & If(ex.InnerException IsNot Nothing, ex.InnerException.ToString, ""), "Μήνυμα Σφάλματος", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub
#End Region
End Class
