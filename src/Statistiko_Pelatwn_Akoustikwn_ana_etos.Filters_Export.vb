' Provides the toolbar behaviour of a grid form: layout reset, the find panel, per-user saved row
' filters, and export of the grid to XLSX or DOCX. Saved filters are read by Fr_Load_Row_Filters
' into the "Filters" table of TMP_DataSet, which feeds the lookup repository REP_LUE_Row_Filter
' behind LUE_Row_Filter. Picking an entry copies its stored filter text into
' GV_List.ActiveFilterString. Fr_Load_Row_Filters resets the selection to Nothing, which also
' clears the active filter, so the save, update and rename handlers reselect their key after each
' reload to put the filter back.
Imports DevExpress.XtraBars
Imports DevExpress.XtraEditors
Imports DevExpress.XtraGrid.Views.BandedGrid
Imports DevExpress.XtraGrid.Views.Grid
Imports DevExpress.XtraPrinting
Imports DevExpress.Export
Imports DevExpress.LookAndFeel

Partial Public Class Statistiko_Pelatwn_Akoustikwn_ana_etos
    Inherits DevExpress.XtraEditors.XtraForm

#Region "Global Variables"
#End Region

#Region "Load Layout"
    ''' <summary>
    ''' Resets the grid to its default layout. Both check items are unchecked first, and their
    ''' CheckedChanged handlers then clear the find text, the column filters and the filter controls
    ''' before the views are rebuilt.
    ''' </summary>
    Private Sub BTN_Restore_Layout_ItemClick(ByVal sender As Object, ByVal e As ItemClickEventArgs) Handles BTN_Restore_Layout.ItemClick
        Try
            ' The wait form is opened only if it is not already showing, because a second
            ' ShowWaitForm call while one is visible is avoided here.
            If SplashScreenManager1.IsSplashFormVisible = False Then
                SplashScreenManager1.ShowWaitForm()
            End If
            SplashScreenManager1.SetWaitFormDescription("Επαναφορά Layout σε εξέλιξη...")
            ' DoEvents lets the wait form paint its description before the blocking work starts.
            Application.DoEvents()

            Chk_Show_Find.Checked = False
            Chk_Show_Row_Filters.Checked = False
            'delete the layouts from the database
            For Each View As BandedGridView In Grid_List.ViewCollection
                ' Called once per banded view in the grid, keyed by the form name and the view
                ' name, so every view's stored layout is handled, not just the main one.
                Mod_SQL_Functions.Delete_Grid_Layout(Me.Name, View.Name)
            Next
            'reload views 
            Fr_Arxikopoihsh_View_Main()

            'refresh to perform Text Filters
            BTN_Refresh.PerformClick()

        Catch ex As Exception
            ' The form is closed before the message box so the box is not hidden behind the wait
            ' form. The check is repeated in Finally, so the form is never closed twice.
            If SplashScreenManager1.IsSplashFormVisible = True Then
                SplashScreenManager1.CloseWaitForm()
            End If
            XtraMessageBox.Show(Me, "Μη Αναμενόμενο Σφάλμα (BTN_Restore_Layout_ItemClick)." & vbNewLine &
                                "Σφάλμα: " & ex.Message & " " & If(ex.InnerException Is Nothing, "", ex.InnerException.ToString), "Μήνυμα Σφάλματος", MessageBoxButtons.OK, MessageBoxIcon.Error)
        Finally
            If SplashScreenManager1.IsSplashFormVisible = True Then
                SplashScreenManager1.CloseWaitForm()
            End If
        End Try
    End Sub
#End Region

#Region "Search"
    ''' <summary>
    ''' Shows or hides the find panel together with the Find_Type selector that picks how the panel
    ''' behaves.
    ''' </summary>
    Private Sub Chk_Show_Find_CheckedChanged(ByVal sender As Object, ByVal e As ItemClickEventArgs) Handles Chk_Show_Find.CheckedChanged
        Try
            Select Case Chk_Show_Find.Checked
                Case True
                    GV_List.OptionsFind.AlwaysVisible = True

                    'show find type
                    Find_Type.Visibility = BarItemVisibility.Always
                Case False
                    ' The search text is cleared before the panel is hidden. Otherwise a
                    ' Filter-mode search would keep rows hidden with no visible panel to undo it.
                    GV_List.FindFilterText = ""
                    GV_List.OptionsFind.AlwaysVisible = False

                    'hide find type
                    Find_Type.Visibility = BarItemVisibility.Never
            End Select
        Catch ex As Exception
            XtraMessageBox.Show(Me, "Μη Αναμενόμενο Σφάλμα (Chk_Show_Find_CheckedChanged)." & vbNewLine & "Σφάλμα: " & ex.Message & " " & If(ex.InnerException Is Nothing, "", ex.InnerException.ToString), "Μήνυμα Σφάλματος", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub
    ''' <summary>
    ''' Maps the selector value to a find mode: "1" only highlights matches (Search), and "2" hides
    ''' rows that do not match (Filter). Any other value leaves the current behaviour unchanged.
    ''' </summary>
    Private Sub Find_Type_EditValueChanged(ByVal sender As Object, ByVal e As EventArgs) Handles Find_Type.EditValueChanged
        Select Case Find_Type.EditValue.ToString
            Case "1"
                GV_List.OptionsFind.Behavior = FindPanelBehavior.Search
            Case "2"
                GV_List.OptionsFind.Behavior = FindPanelBehavior.Filter
        End Select
    End Sub
#End Region

#Region "Filters"
    ''' <summary>
    ''' Toggles the whole filtering UI: the saved-filter lookup, its menu, column filtering and the
    ''' auto filter row.
    ''' </summary>
    Private Sub Chk_Show_Row_Filters_CheckedChanged(ByVal sender As Object, ByVal e As ItemClickEventArgs) Handles Chk_Show_Row_Filters.CheckedChanged
        Try
            Select Case Chk_Show_Row_Filters.Checked
                Case True
                    'Show Filter Option
                    LUE_Row_Filter.Visibility = BarItemVisibility.Always
                    Pull_Down_Menu_Filters.Visibility = BarItemVisibility.Always

                    'Show Active Filters Panel
                    GV_List.OptionsCustomization.AllowFilter = True
                    GV_List.OptionsView.ShowAutoFilterRow = True

                    'Perform Pushed Filter Back
                    If LUE_Row_Filter.EditValue IsNot Nothing Then
                        ' Hiding the filters cleared the column filters, so turning them back on
                        ' re-applies the filter text of the saved filter that is still selected.
                        ' The row is found by its key in the lookup's data source.
                        Dim CurrentData As DataRowView = CType(REP_LUE_Row_Filter.GetDataSourceRowByKeyValue(LUE_Row_Filter.EditValue), DataRowView)
                        GV_List.ActiveFilterString = CurrentData("Filter").ToString
                    End If
                Case False
                    'Hide Filter Option
                    LUE_Row_Filter.Visibility = BarItemVisibility.Never
                    Pull_Down_Menu_Filters.Visibility = BarItemVisibility.Never

                    'Hide Active Filters Panel
                    GV_List.OptionsCustomization.AllowFilter = False
                    GV_List.OptionsView.ShowAutoFilterRow = False

                    'Perform Filter Removal
                    GV_List.ClearColumnsFilter()
            End Select
        Catch ex As Exception
            XtraMessageBox.Show(Me, "Μη Αναμενόμενο Σφάλμα (Chk_Show_Row_Filters_CheckedChanged)." & vbNewLine & "Σφάλμα: " & ex.Message & " " & If(ex.InnerException Is Nothing, "", ex.InnerException.ToString), "Μήνυμα Σφάλματος", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub
    ''' <summary>
    ''' Rebuilds the lookup list from the database. It holds one row per saved filter of the current
    ''' user and this form, plus a first row with key '-1', the name [Χωρίς Φίλτρο] and an empty
    ''' filter text. Selecting that row clears the grid filter.
    ''' </summary>
    Private Sub Fr_Load_Row_Filters()
        Try
            Dim Query As String = "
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

            ' The old table is removed first because a DataSet cannot hold two tables with the
            ' same name. Each call therefore replaces the list rather than adding a second copy.
            If TMP_DataSet.Tables.Contains("Filters") Then TMP_DataSet.Tables.Remove("Filters")
            TMP_DataSet.Tables.Add(Mod_SQL_Functions.RETURN_TABLE(Query, "Filters"))

            REP_LUE_Row_Filter.DisplayMember = "Όνομα Φίλτρου"
            REP_LUE_Row_Filter.ValueMember = "Κωδ."
            REP_LUE_Row_Filter.DataSource = TMP_DataSet.Tables("Filters")
            ' PopulateColumns creates lookup columns from the table. The next lines rely on the
            ' column captions set by the query aliases.
            REP_LUE_Row_Filter.PopulateColumns()
            ' Typing in the lookup searches the second column, the filter name, rather than the
            ' key.
            REP_LUE_Row_Filter.AutoSearchColumnIndex = 1

            With REP_LUE_Row_Filter.Columns
                .Item("Κωδ.").Width = 15
                ' The Filter column stays in the data source so the handlers can read the filter
                ' text, but it is not shown in the dropdown.
                .Item("Filter").Visible = False
            End With
            ' Clearing the selection fires LUE_Row_Filter_EditValueChanged, which sets
            ' ActiveFilterString to Nothing. Callers that want a filter kept must set EditValue
            ' again after this call.
            LUE_Row_Filter.EditValue = Nothing
        Catch ex As Exception
            XtraMessageBox.Show(Me, "Μη Αναμενόμενο Σφάλμα (Fr_Load_Row_Filters)." & vbNewLine & "Σφάλμα: " & ex.Message & " " & If(ex.InnerException Is Nothing, "", ex.InnerException.ToString), "Μήνυμα Σφάλματος", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub
    ''' <summary>
    ''' Applies the selected saved filter to the grid, or removes the filter when nothing is
    ''' selected. For example, picking the '-1' row assigns its empty Filter text, which leaves the
    ''' grid unfiltered.
    ''' </summary>
    Private Sub LUE_Row_Filter_EditValueChanged(sender As Object, e As EventArgs) Handles LUE_Row_Filter.EditValueChanged
        Try
            If LUE_Row_Filter.EditValue Is Nothing Then
                GV_List.ActiveFilterString = Nothing
            Else
                Dim CurrentData As DataRowView = CType(REP_LUE_Row_Filter.GetDataSourceRowByKeyValue(LUE_Row_Filter.EditValue), DataRowView)
                GV_List.ActiveFilterString = CurrentData("Filter").ToString
            End If

        Catch ex As Exception
            XtraMessageBox.Show(Me, "Μη Αναμενόμενο Σφάλμα (LUE_Row_Filter_EditValueChanged)." & vbNewLine & "Σφάλμα: " & ex.Message & " " & If(ex.InnerException Is Nothing, "", ex.InnerException.ToString), "Μήνυμα Σφάλματος", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub
    ''' <summary>
    ''' Saves the grid's current filter under a name the user types. Nothing is written when the
    ''' filter is empty or the input box is cancelled, because the box then returns Nothing.
    ''' </summary>
    Private Sub BTN_Save_Filter_ItemClick(sender As Object, e As ItemClickEventArgs) Handles BTN_Save_Filter.ItemClick
        Try
            If GV_List.ActiveFilterString.ToString = "" Then
                XtraMessageBox.Show(Me, "Δεν έχετε ορίσει κανένα φίλτρο.", "Μήνυμα Σφάλματος", MessageBoxButtons.OK, MessageBoxIcon.Error)
                Exit Sub
            End If

            Dim FilterName As New TextEdit

            Dim dlg As New XtraInputBoxArgs
            dlg.Caption = "Νέο Φίλτρο"
            dlg.Prompt = "Όνομα Φίλτρου:"
            dlg.Editor = FilterName
            dlg.DefaultButtonIndex = 0
            Dim result As Object = XtraInputBox.Show(dlg)

            If result IsNot Nothing Then
                ' The name is cut by String_Limit to 50 characters before the insert. The same
                ' shortened value is used for the lookup after the reload, so the search matches
                ' the stored name.
                result = String_Limit(result.ToString, 50)
                Mod_SQL_Functions.DATABASE_UPDATE("INSERT INTO [DEM_DB].m0_settings_layout_filters (User, Form_Name, Type, Name, Value) VALUES (
'" & EscapeSTR(MainForm.Username) & "', 
'" & Me.Name & "', 
'Filter', 
'" & EscapeSTR(result.ToString) & "', 
'" & EscapeSTR(GV_List.ActiveFilterString) & "')")

                Fr_Load_Row_Filters()

                ' The new row is found by its name after the reload. If two saved filters share a
                ' name, the one with the highest key, the newest, is taken.
                Dim CurrentData As DataRowView = Newest_Filter_Row(TMP_DataSet.Tables("Filters"), result)
                ' The key is converted with CULng before assignment so it matches the form used by
                ' the update and rename handlers. Setting it fires EditValueChanged, which
                ' re-applies the saved filter cleared by the reload.
                LUE_Row_Filter.EditValue = CULng(CurrentData("Κωδ."))

                XtraMessageBox.Show(Me, "Το νέο φίλτρο αποθηκεύτηκε επιτυχώς.", "Μήνυμα Ενημέρωσης", MessageBoxButtons.OK, MessageBoxIcon.Information)
            End If

        Catch ex As Exception
            XtraMessageBox.Show(Me, "Μη Αναμενόμενο Σφάλμα (BTN_Save_Filter_ItemClick)." & vbNewLine & "Σφάλμα: " & ex.Message & " " & If(ex.InnerException Is Nothing, "", ex.InnerException.ToString), "Μήνυμα Σφάλματος", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub
    ''' <summary>
    ''' Deletes the selected saved filter after the user confirms by name. The grid's column filters
    ''' are cleared too, and the reload leaves no filter selected.
    ''' </summary>
    Private Sub BTN_Delete_Filter_ItemClick(sender As Object, e As ItemClickEventArgs) Handles BTN_Delete_Filter.ItemClick
        Try

            If LUE_Row_Filter.EditValue Is Nothing Then
                XtraMessageBox.Show(Me, "Δεν έχετε επιλέξει φίλτρο προς διαγραφή", "Μήνυμα Σφάλματος", MessageBoxButtons.OK, MessageBoxIcon.Error)
                Exit Sub
            End If

            ' The name is read before the delete because the lookup row disappears once the list
            ' is reloaded.
            Dim CurrentData As DataRowView = CType(REP_LUE_Row_Filter.GetDataSourceRowByKeyValue(LUE_Row_Filter.EditValue), DataRowView)
            Dim CurrentName As String = CurrentData("Όνομα Φίλτρου").ToString

            If XtraMessageBox.Show(Me, "Θέλετε να διαγράψετε το φίλτρο [" & CurrentName & "] ?", "Μήνυμα Επιβεβαίωσης", MessageBoxButtons.YesNo, MessageBoxIcon.Question) = System.Windows.Forms.DialogResult.Yes Then
                Mod_SQL_Functions.DATABASE_DELETE("DELETE FROM [DEM_DB].m0_settings_layout_filters WHERE nr01 = '" & LUE_Row_Filter.EditValue.ToString & "'")
                GV_List.ClearColumnsFilter()
                Fr_Load_Row_Filters()
            End If

        Catch ex As Exception
            XtraMessageBox.Show(Me, "Μη Αναμενόμενο Σφάλμα (BTN_Delete_Filter_ItemClick)." & vbNewLine & "Σφάλμα: " & ex.Message & " " & If(ex.InnerException Is Nothing, "", ex.InnerException.ToString), "Μήνυμα Σφάλματος", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub
    ''' <summary>
    ''' Overwrites the stored filter text of the selected entry with the grid's current filter. The
    ''' '-1' row is rejected because it exists only in the query and has no database row to update.
    ''' </summary>
    Private Sub BTN_Update_Filter_ItemClick(sender As Object, e As ItemClickEventArgs) Handles BTN_Update_Filter.ItemClick
        Try
            If LUE_Row_Filter.EditValue Is Nothing OrElse LUE_Row_Filter.EditValue.ToString = "-1" Then
                XtraMessageBox.Show(Me, "Δεν έχετε επιλέξει φίλτρο.", "Μήνυμα Σφάλματος", MessageBoxButtons.OK, MessageBoxIcon.Error)
                Exit Sub
            End If

            ' The key is kept as text because the reload clears EditValue. It is then used to
            ' reselect the same entry.
            Dim CURRENT_KEY_ROW As String = LUE_Row_Filter.EditValue.ToString

            Mod_SQL_Functions.DATABASE_UPDATE("UPDATE [DEM_DB].m0_settings_layout_filters SET 
Value = '" & EscapeSTR(GV_List.ActiveFilterString) & "' WHERE nr01 = '" & CURRENT_KEY_ROW & "'")

            Fr_Load_Row_Filters()
            ' Reselecting reads the Filter value just written back from the reloaded table. For
            ' example, with key 7 the reload clears the filter, and setting 7 applies the updated
            ' text again, so the grid ends where it started.
            LUE_Row_Filter.EditValue = CULng(CURRENT_KEY_ROW)

            XtraMessageBox.Show(Me, "Ολοκληρώθηκε η ενημέρωση του επιλεγμένου φίλτρου.", "Μήνυμα Ενημέρωσης", MessageBoxButtons.OK, MessageBoxIcon.Information)
        Catch ex As Exception
            XtraMessageBox.Show(Me, "Μη Αναμενόμενο Σφάλμα (BTN_Update_Filter_ItemClick)." & vbNewLine & "Σφάλμα: " & ex.Message & " " & If(ex.InnerException Is Nothing, "", ex.InnerException.ToString), "Μήνυμα Σφάλματος", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub
    ''' <summary>
    ''' Changes only the name of the selected saved filter; its filter text is untouched. It uses
    ''' the same '-1' guard and the same reload-then-reselect order as the update handler.
    ''' </summary>
    Private Sub BTN_Rename_Filter_ItemClick(sender As Object, e As ItemClickEventArgs) Handles BTN_Rename_Filter.ItemClick
        Try
            If LUE_Row_Filter.EditValue Is Nothing OrElse LUE_Row_Filter.EditValue.ToString = "-1" Then
                XtraMessageBox.Show(Me, "Δεν έχετε επιλέξει φίλτρο.", "Μήνυμα Σφάλματος", MessageBoxButtons.OK, MessageBoxIcon.Error)
                Exit Sub
            End If

            Dim CURRENT_KEY_ROW As String = LUE_Row_Filter.EditValue.ToString

            Dim NameTextBox As New TextEdit

            Dim dlg As New XtraInputBoxArgs
            dlg.Caption = "Μετονομασία Φίλτρου"
            dlg.Prompt = "Νέο Όνομα Φίλτρου:"
            dlg.Editor = NameTextBox
            dlg.DefaultButtonIndex = 0
            Dim result As Object = XtraInputBox.Show(dlg)

            If result IsNot Nothing Then
                ' Cut to 50 characters, the same limit used when a filter is first saved.
                result = String_Limit(result.ToString, 50)

                Mod_SQL_Functions.DATABASE_UPDATE("UPDATE [DEM_DB].m0_settings_layout_filters SET Name = '" & EscapeSTR(result.ToString) & "' WHERE nr01 = '" & CURRENT_KEY_ROW & "'")

                Fr_Load_Row_Filters()
                LUE_Row_Filter.EditValue = CULng(CURRENT_KEY_ROW)

                XtraMessageBox.Show(Me, "Ολοκληρώθηκε η μετονομασία του επιλεγμένου φίλτρου.", "Μήνυμα Ενημέρωσης", MessageBoxButtons.OK, MessageBoxIcon.Information)
            End If
        Catch ex As Exception
            XtraMessageBox.Show("Μη Αναμενόμενο Σφάλμα (BTN_Rename_Filter_ItemClick)." & vbNewLine & "Σφάλμα: " & ex.Message & " " & If(ex.InnerException IsNot Nothing, ex.InnerException.ToString(), ""), "Μήνυμα Σφάλματος", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub
#End Region

#Region "Exports"
    ''' <summary>
    ''' Exports the whole grid control to an .xlsx file. When the grid holds more than one view, the
    ''' user first picks the export type in a MessageControl dialog and can cancel the export there.
    ''' </summary>
    Private Sub BTN_Export_XLS_ItemClick(sender As Object, e As ItemClickEventArgs) Handles BTN_Export_XLSX.ItemClick
        Try
            If GV_List.DataSource Is Nothing Then
                XtraMessageBox.Show(Me, "Η λίστα είναι άδεια.", "Μήνυμα Ενημέρωσης", MessageBoxButtons.OK, MessageBoxIcon.Information)
                Exit Sub
            End If

            ' The control is created even when no dialog is shown, because its RDG_Value decides
            ' the export type below in both cases.
            Dim UC As New MessageControl
            If Grid_List.Views.Count > 1 Then
                Dim look = New UserLookAndFeel(Me)
                ' The dialog gets its own look-and-feel object, so the Bezier skin applies only to
                ' this dialog and not to the form.
                look.SetSkinStyle(SkinStyle.Bezier)

                Dim result = XtraDialog.Show(look, UC, "Εντοπίστηκαν Θυγατρικές Λίστες", MessageBoxButtons.OKCancel)
                If result <> DialogResult.OK Then Exit Sub
            End If

            Dim SaveFileDialog1 As New XtraSaveFileDialog With {
                .Filter = "Excel Documents (.xlsx)|*.xlsx",
                .Title = "Αποθήκευση Αρχείου",
                .InitialDirectory = Environment.GetFolderPath(Environment.SpecialFolder.Desktop)
            }
            If SaveFileDialog1.ShowDialog = DialogResult.OK Then
                Dim options As New XlsxExportOptions With {
                                    .SheetName = "Δεδομένα Λίστας"
                                }
                ' "1" selects data-aware export, and any other value selects WYSIWYG.
                ' ExportSettings.DefaultExportType is a shared static setting, so the choice also
                ' stays in effect for later exports made anywhere in the process.
                If UC.RDG_Value = "1" Then
                    ExportSettings.DefaultExportType = ExportType.DataAware
                Else
                    ExportSettings.DefaultExportType = ExportType.WYSIWYG
                End If
                ' Exporting Grid_List rather than GV_List exports through the grid control, not
                ' just the main view.
                Grid_List.ExportToXlsx(SaveFileDialog1.FileName, options)
                ' The success prompt appears only if the file can be found afterwards, so an
                ' export that created no file ends without a message.
                If Check_File_Exists(SaveFileDialog1.FileName) Then
                    Dim Res = XtraMessageBox.Show("Επιτυχής εξαγωγή δεδομένων." & vbNewLine &
                                                      "Θέλετε να ανοίξετε το αρχείο ?", "Μήνυμα Επιβεβαίωσης", MessageBoxButtons.YesNo, MessageBoxIcon.Question)
                    If Res = Windows.Forms.DialogResult.Yes Then
                        ' The path is wrapped in quotes so a path with spaces is passed to
                        ' Process.Start as one file. The file opens in whatever program is
                        ' associated with its extension.
                        Process.Start(Chr(34) & SaveFileDialog1.FileName & Chr(34))
                    End If
                End If
            End If
        Catch ex As Exception
            XtraMessageBox.Show("Σφάλμα κατά την εξαγωγή δεδομένων." & vbNewLine & vbNewLine &
                                "Σφάλμα: " & ex.Message, "Μήνυμα Σφάλματος", MessageBoxButtons.OK, MessageBoxIcon.Warning)
        End Try
    End Sub
    ''' <summary>
    ''' Exports only the main view GV_List to a single .docx file. Unlike the Excel export, there is
    ''' no prompt about detail views and no change to the export type setting.
    ''' </summary>
    Private Sub BTN_Export_DOCX_ItemClick(sender As Object, e As ItemClickEventArgs) Handles BTN_Export_DOCX.ItemClick
        Try
            If GV_List.DataSource Is Nothing Then
                XtraMessageBox.Show(Me, "Η λίστα είναι άδεια.", "Μήνυμα Ενημέρωσης", MessageBoxButtons.OK, MessageBoxIcon.Information)
                Exit Sub
            End If
            Dim SaveFileDialog1 As New XtraSaveFileDialog With {
                .Filter = "Word Documents (.docx)|*.docx",
                .Title = "Αποθήκευση Αρχείου",
                .InitialDirectory = Environment.GetFolderPath(Environment.SpecialFolder.Desktop)
            }
            If SaveFileDialog1.ShowDialog = DialogResult.OK Then
                ' SingleFile mode writes one continuous document rather than page-by-page output.
                ' KeepRowHeight keeps the grid's row heights in the Word table.
                Dim options As New DocxExportOptions With {
                    .ExportMode = DocxExportMode.SingleFile,
                    .KeepRowHeight = True
                }
                GV_List.ExportToDocx(SaveFileDialog1.FileName, options)
                ' Opening the exported file uses the same existence check and quoted-path launch
                ' as the Excel export.
                If Check_File_Exists(SaveFileDialog1.FileName) Then
                    Dim Res = XtraMessageBox.Show(Me, "Επιτυχής εξαγωγή δεδομένων." & vbNewLine &
                                                  "Θέλετε να ανοίξετε το αρχείο ?", "Μήνυμα Επιβεβαίωσης", MessageBoxButtons.YesNo, MessageBoxIcon.Question)
                    If Res = Windows.Forms.DialogResult.Yes Then
                        Process.Start(Chr(34) & SaveFileDialog1.FileName & Chr(34))
                    End If
                End If
            End If
        Catch ex As Exception
            XtraMessageBox.Show(Me, "Σφάλμα κατά την εξαγωγή δεδομένων." & vbNewLine & vbNewLine &
                                "Σφάλμα: " & ex.Message, "Μήνυμα Σφάλματος", MessageBoxButtons.OK, MessageBoxIcon.Warning)
        End Try
    End Sub
#End Region


End Class
