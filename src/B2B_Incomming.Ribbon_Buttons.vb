' Handles the ribbon buttons of the B2B_Incomming form: layout reset, the find-panel and
' row-filter toggles, saved row filters, and export to Excel or Word. Saved filters are stored in
' m0_settings_layout_filters, scoped by user and by form name. Fr_Load_Row_Filters rebuilds the
' TMP_DataSet "Filters" table that feeds the REP_LUE_Row_Filter lookup. Save, update, rename and
' delete each write to the database, reload that table, and then reselect or clear the lookup.
' Setting LUE_Row_Filter.EditValue is how a stored filter string reaches
' GV_List.ActiveFilterString, through its EditValueChanged handler.
Imports DevExpress.XtraEditors
Imports DevExpress.XtraBars
Imports DevExpress.Utils
Imports DevExpress.XtraGrid.Columns
Imports System.ComponentModel
Imports DevExpress.XtraGrid
Imports DevExpress.Data.Filtering

Partial Public Class B2B_Incomming
    Inherits DevExpress.XtraEditors.XtraForm

#Region "Buttons Ribbon - Restore_Layout"
    ''' <summary>
    ''' Deletes the stored layout of every view, rebuilds the four views in code, and then refreshes
    ''' the data. Any exception is caught, the wait form is closed and a message is shown, so a
    ''' failed reset never leaves the wait form open.
    ''' </summary>
    Private Sub BTN_Restore_Layout_ItemClick(sender As Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles BTN_Restore_Layout.ItemClick
        Try
            ' The wait form is shown only if it is not already visible. Showing it a second time
            ' would fail while one is open.
            If SplashScreenManager1.IsSplashFormVisible = False Then SplashScreenManager1.ShowWaitForm()
            SplashScreenManager1.SetWaitFormDescription("Επαναφορά Layout σε εξέλιξη...")
            ' Lets the wait form paint its new description before the long-running work below
            ' blocks the UI thread.
            Application.DoEvents()

            'Reset Show Buttons
            Chk_Show_Find.Checked = False
            ' Unchecking both toggles fires their CheckedChanged handlers when the state actually
            ' changes. Those handlers hide the find panel and filter row and clear the find text
            ' and column filters, so no old filter survives the reset.
            Chk_Show_Row_Filters.Checked = False

            'Delete Layout
            For Each Grid_View As DevExpress.XtraGrid.Views.BandedGrid.BandedGridView In Grid_List.ViewCollection
                ' The layout is removed per form name and view name. The views are then rebuilt by
                ' the Fr_Arxikopoihsh_View_* calls below.
                Delete_Grid_Layout(Me.Name, Grid_View.Name)
            Next

            'Re-Init Views
            Fr_Arxikopoihsh_View_Main()
            ' All four views are rebuilt here, not only the main one. Their layouts were all
            ' deleted above, and any view left out would keep its current layout.
            Fr_Arxikopoihsh_View_Eggrafes()
            Fr_Arxikopoihsh_View_Akoustika()
            Fr_Arxikopoihsh_View_Ekmageia()

            ' The wait form is closed before the refresh click runs, so the refresh starts with no
            ' wait form left open from this handler.
            If SplashScreenManager1.IsSplashFormVisible = True Then SplashScreenManager1.CloseWaitForm()
            BTN_Refresh.PerformClick()
        Catch ex As Exception
            If SplashScreenManager1.IsSplashFormVisible = True Then SplashScreenManager1.CloseWaitForm()
            XtraMessageBox.Show(Me, "Μη Αναμενόμενο Σφάλμα (BTN_Restore_Layout_ItemClick)." & vbNewLine & "Σφάλμα: " & ex.Message & " " & If(ex.InnerException Is Nothing, "", ex.InnerException.ToString()), "Μήνυμα Σφάλματος", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub
#End Region
#Region "Buttons Ribbon - Show Find"
    ''' <summary>
    ''' Toggles the find panel on GV_List and View_Eggrafes together, and shows or hides the
    ''' Find_Type selector with it.
    ''' </summary>
    Private Sub Chk_Show_Find_CheckedChanged(sender As Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles Chk_Show_Find.CheckedChanged
        Try
            Select Case Chk_Show_Find.Checked
                Case True
                    GV_List.OptionsFind.AlwaysVisible = True
                    View_Eggrafes.OptionsFind.AlwaysVisible = True
                    Find_Type.Visibility = BarItemVisibility.Always
                Case Else
                    ' The find text is cleared before the panel is hidden. A hidden panel would
                    ' otherwise still filter or highlight rows with text the user can no longer
                    ' see.
                    GV_List.FindFilterText = "" 'Clear Previous Filter
                    GV_List.OptionsFind.AlwaysVisible = False

                    View_Eggrafes.FindFilterText = "" 'Clear Previous Filter
                    View_Eggrafes.OptionsFind.AlwaysVisible = False

                    Find_Type.Visibility = BarItemVisibility.Never
            End Select
        Catch ex As Exception
            XtraMessageBox.Show(Me, "Μη Αναμενόμενο Σφάλμα (Chk_Show_Find_CheckedChanged)." & vbNewLine & "Σφάλμα: " & ex.Message & " " & If(ex.InnerException Is Nothing, "", ex.InnerException.ToString()), "Μήνυμα Σφάλματος", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

    ''' <summary>
    ''' Switches both views between search mode and filter mode for the find panel. With EditValue
    ''' "1", matches are highlighted. With "2", rows that don't match are hidden. Any other value
    ''' leaves the mode unchanged.
    ''' </summary>
    Private Sub Find_Type_EditValueChanged(sender As Object, e As EventArgs) Handles Find_Type.EditValueChanged
        Select Case Find_Type.EditValue.ToString()
            Case "1"
                GV_List.OptionsFind.Behavior = FindPanelBehavior.Search
                View_Eggrafes.OptionsFind.Behavior = FindPanelBehavior.Search
            Case "2"
                GV_List.OptionsFind.Behavior = FindPanelBehavior.Filter
                View_Eggrafes.OptionsFind.Behavior = FindPanelBehavior.Filter
        End Select

        ' Applies an empty find string to View_Eggrafes, so its old find text is dropped after the
        ' mode change.
        View_Eggrafes.ApplyFindFilter("")
    End Sub
#End Region
#Region "Buttons Ribbon - Show Row Filters"
    ''' <summary>
    ''' Toggles the saved-filter controls and the auto filter row of GV_List. The selection in
    ''' LUE_Row_Filter is kept while the filters are off.
    ''' </summary>
    Private Sub Chk_Show_Row_Filters_CheckedChanged(sender As Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles Chk_Show_Row_Filters.CheckedChanged
        Try
            Select Case Chk_Show_Row_Filters.Checked
                Case True
                    LUE_Row_Filter.Visibility = BarItemVisibility.Always
                    Pull_Down_Menu_Filters.Visibility = BarItemVisibility.Always

                    GV_List.OptionsCustomization.AllowFilter = True
                    GV_List.OptionsView.ShowAutoFilterRow = True

                    ' Turning filters back on re-applies the filter still selected in the lookup.
                    ' For example, if the key was 12 before the toggle went off, the filter string
                    ' of row 12 is set again.
                    If LUE_Row_Filter.EditValue IsNot Nothing Then
                        Dim DRV As DataRowView = REP_LUE_Row_Filter.GetDataSourceRowByKeyValue(LUE_Row_Filter.EditValue)
                        GV_List.ActiveFilterString = DRV.Item("Filter").ToString()
                    End If

                Case False
                    LUE_Row_Filter.Visibility = BarItemVisibility.Never
                    Pull_Down_Menu_Filters.Visibility = BarItemVisibility.Never

                    GV_List.OptionsCustomization.AllowFilter = False
                    GV_List.OptionsView.ShowAutoFilterRow = False

                    ' Only the column filters are cleared. LUE_Row_Filter.EditValue is left as it
                    ' is, so the next check can restore that filter.
                    GV_List.ClearColumnsFilter()
            End Select
        Catch ex As Exception
            XtraMessageBox.Show(Me, "Μη Αναμενόμενο Σφάλμα (Chk_Show_Row_Filters_CheckedChanged)." & vbNewLine & "Σφάλμα: " & ex.Message & " " & If(ex.InnerException Is Nothing, "", ex.InnerException.ToString()), "Μήνυμα Σφάλματος", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

    ''' <summary>
    ''' Rebuilds the saved-filter list for the current user and this form, with a "[Χωρίς Φίλτρο]"
    ''' row on top whose key is '-1' and whose filter string is empty.
    ''' </summary>
    Private Sub Fr_Load_Row_Filters()
        Try
            Dim SQL_Command As String =
                $"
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
				  AND User = '{EscapeSTR(MainForm.Username)}'
				  AND Form_Name = '{Me.Name}'"

            ' The old "Filters" table is removed first, because a DataSet cannot hold two tables
            ' with the same name.
            If TMP_DataSet.Tables.Contains("Filters") Then TMP_DataSet.Tables.Remove("Filters")
            TMP_DataSet.Tables.Add(RETURN_TABLE(SQL_Command, "Filters"))

            ' The lookup shows the filter name and stores the key. The Filter column stays in the
            ' data source, where the EditValueChanged handler reads it, but is hidden from the
            ' dropdown.
            REP_LUE_Row_Filter.DisplayMember = "Όνομα Φίλτρου"
            REP_LUE_Row_Filter.ValueMember = "Κωδ."
            REP_LUE_Row_Filter.DataSource = TMP_DataSet.Tables("Filters")
            REP_LUE_Row_Filter.PopulateColumns()
            ' Typing in the dropdown searches the second column, which is the filter name.
            REP_LUE_Row_Filter.AutoSearchColumnIndex = 1
            REP_LUE_Row_Filter.Columns("Κωδ.").Width = 15
            REP_LUE_Row_Filter.Columns("Filter").Visible = False
            ' Clearing the selection fires EditValueChanged if a filter was selected, and that
            ' removes the grid filter. Callers that want a filter kept must set EditValue again
            ' after this call.
            LUE_Row_Filter.EditValue = Nothing
        Catch ex As Exception
            XtraMessageBox.Show(Me, "Μη Αναμενόμενο Σφάλμα (Fr_Load_Row_Filters)." & vbNewLine & "Σφάλμα: " & ex.Message & " " & If(ex.InnerException Is Nothing, "", ex.InnerException.ToString()), "Μήνυμα Σφάλματος", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub
#End Region
#Region "Buttons Ribbon - Filter"
    ''' <summary>
    ''' Applies the selected saved filter to GV_List. Choosing the '-1' row applies its empty
    ''' string, so the grid ends up with no filter, the same as a Nothing value.
    ''' </summary>
    Private Sub LUE_Row_Filter_EditValueChanged(sender As Object, e As EventArgs) Handles LUE_Row_Filter.EditValueChanged
        Try
            If LUE_Row_Filter.EditValue Is Nothing Then
                GV_List.ActiveFilterString = Nothing
            Else
                ' Looks up the row in the lookup's data source by key, so the filter string comes
                ' from the most recently loaded "Filters" table.
                Dim DRV As DataRowView = REP_LUE_Row_Filter.GetDataSourceRowByKeyValue(LUE_Row_Filter.EditValue)
                GV_List.ActiveFilterString = DRV.Item("Filter").ToString()
            End If
        Catch ex As Exception
            XtraMessageBox.Show(Me, "Μη Αναμενόμενο Σφάλμα (LUE_Row_Filter_EditValueChanged)." & vbNewLine & "Σφάλμα: " & ex.Message & " " & If(ex.InnerException Is Nothing, "", ex.InnerException.ToString()), "Μήνυμα Σφάλματος", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

    ''' <summary>
    ''' Stores the current GV_List filter under a name the user enters, then reloads the list and
    ''' selects the new entry.
    ''' </summary>
    Private Sub BTN_Save_Filter_ItemClick(sender As Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles BTN_Save_Filter.ItemClick
        Try
            ' A grid with no active filter has nothing to store, so the handler stops here with a
            ' message.
            If GV_List.ActiveFilterString.ToString() = "" Then
                XtraMessageBox.Show(Me, "Δεν έχετε ορίσει κανένα φίλτρο.", "Μήνυμα Σφάλματος", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Else
                Dim NewFilterName As New TextEdit
                Dim Input_Args As New XtraInputBoxArgs
                With Input_Args
                    .Caption = "Νέο Φίλτρο"
                    .Prompt = "Όνομα Φίλτρου:"
                    .Editor = NewFilterName
                    .DefaultButtonIndex = 0
                End With
                Dim Result As Object = XtraInputBox.Show(Input_Args)

                ' A Nothing result means no value came back from the input box, so nothing is
                ' saved.
                If Not Result Is Nothing Then
                    ' The name passes through String_Limit with a limit of 50 before it is escaped
                    ' and inserted.
                    Result = String_Limit(Result.ToString(), 50)

                    Dim SQL_Command As String =
                        $"INSERT INTO [DEM_DB].m0_settings_layout_filters (User, Form_Name, Type, Name, Value) VALUES (
'{EscapeSTR(MainForm.Username)}', 
'{Me.Name}', 
'Filter', 
'{EscapeSTR(Result.ToString())}', 
'{EscapeSTR(GV_List.ActiveFilterString)}')"

                    ' Writes User, Form_Name and Type = 'Filter' so that the row matches the WHERE
                    ' clause of Fr_Load_Row_Filters and shows up after the reload.
                    DATABASE_UPDATE(SQL_Command)
                    Fr_Load_Row_Filters()

                    ' The insert returns no id, so the new row is found again by its name. If two
                    ' filters share a name, the one with the highest key, the newest, is taken.
                    Dim DRV As DataRowView = Newest_Filter_Row(TMP_DataSet.Tables("Filters"), Result)
                    ' Setting EditValue raises EditValueChanged, which applies the saved filter
                    ' string from the reloaded table. The key is set as the text of the key column.
                    LUE_Row_Filter.EditValue = DRV.Item("Κωδ.")

                    XtraMessageBox.Show(Me, "Το νέο φίλτρο αποθηκεύτηκε επιτυχώς.", "Μήνυμα Ενημέρωσης", MessageBoxButtons.OK, MessageBoxIcon.Information)
                End If
            End If
        Catch ex As Exception
            XtraMessageBox.Show(Me, "Μη Αναμενόμενο Σφάλμα (BTN_Save_Filter_ItemClick)." & vbNewLine & "Σφάλμα: " & ex.Message & " " & If(ex.InnerException Is Nothing, "", ex.InnerException.ToString()), "Μήνυμα Σφάλματος", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

    ''' <summary>
    ''' Deletes the selected saved filter by its key after the user confirms. It then clears the
    ''' grid's column filters and reloads the list.
    ''' </summary>
    Private Sub BTN_Delete_Filter_ItemClick(sender As Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles BTN_Delete_Filter.ItemClick
        Try
            If LUE_Row_Filter.EditValue Is Nothing Then
                XtraMessageBox.Show(Me, "Δεν έχετε επιλέξει φίλτρο προς διαγραφή", "Μήνυμα Σφάλματος", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Else
                ' Despite its name, FilterID holds the filter's display name here. It is used only
                ' in the confirmation text, and the DELETE below uses the key from EditValue.
                Dim FilterID As String = DirectCast(REP_LUE_Row_Filter.GetDataSourceRowByKeyValue(LUE_Row_Filter.EditValue), DataRowView).Item("Όνομα Φίλτρου").ToString()

                If XtraMessageBox.Show(Me, "Θέλετε να διαγράψετε το φίλτρο [" & FilterID & "] ?", "Μήνυμα Επιβεβαίωσης", MessageBoxButtons.YesNo, MessageBoxIcon.Question) = Windows.Forms.DialogResult.Yes Then
                    DATABASE_DELETE("DELETE FROM [DEM_DB].m0_settings_layout_filters WHERE nr01 = '" & LUE_Row_Filter.EditValue.ToString() & "'")
                    ' Clearing the column filters before the reload means the grid does not keep
                    ' showing a filter whose entry no longer exists.
                    GV_List.ClearColumnsFilter()
                    Fr_Load_Row_Filters()
                End If
            End If
        Catch ex As Exception
            XtraMessageBox.Show(Me, "Μη Αναμενόμενο Σφάλμα (BTN_Delete_Filter_ItemClick)." & vbNewLine & "Σφάλμα: " & ex.Message & " " & If(ex.InnerException Is Nothing, "", ex.InnerException.ToString()), "Μήνυμα Σφάλματος", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

    ''' <summary>
    ''' Overwrites the stored filter string of the selected entry with the grid's current
    ''' ActiveFilterString. The entry's name is left unchanged.
    ''' </summary>
    Private Sub BTN_Update_Filter_ItemClick(sender As Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles BTN_Update_Filter.ItemClick
        Try
            If LUE_Row_Filter.EditValue Is Nothing OrElse LUE_Row_Filter.EditValue.ToString() = "-1" Then
                XtraMessageBox.Show(Me, "Δεν έχετε επιλέξει φίλτρο.", "Μήνυμα Σφάλματος", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Else
                Dim FilterID As String = LUE_Row_Filter.EditValue.ToString()
                Dim SQL_Command As String = "UPDATE [DEM_DB].m0_settings_layout_filters SET Value = '" & EscapeSTR(GV_List.ActiveFilterString) & "' WHERE nr01 = '" & FilterID & "'"
                DATABASE_UPDATE(SQL_Command)
                ' Reloading clears the selection, so the same key is selected again below, as the
                ' text of the key column. The "-1" placeholder row is refused above.
                Fr_Load_Row_Filters()
                LUE_Row_Filter.EditValue = FilterID

                XtraMessageBox.Show(Me, "Ολοκληρώθηκε η ενημέρωση του επιλεγμένου φίλτρου.", "Μήνυμα Ενημέρωσης", MessageBoxButtons.OK, MessageBoxIcon.Information)
            End If
        Catch ex As Exception
            XtraMessageBox.Show(Me, "Μη Αναμενόμενο Σφάλμα (BTN_Update_Filter_ItemClick)." & vbNewLine & "Σφάλμα: " & ex.Message & " " & If(ex.InnerException Is Nothing, "", ex.InnerException.ToString()), "Μήνυμα Σφάλματος", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

    ''' <summary>
    ''' Renames the selected saved filter, keeping its stored filter string. It follows the same
    ''' steps as the update handler: write, reload, reselect by key.
    ''' </summary>
    Private Sub BTN_Rename_Filter_ItemClick(sender As Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles BTN_Rename_Filter.ItemClick
        Try
        If LUE_Row_Filter.EditValue Is Nothing OrElse LUE_Row_Filter.EditValue.ToString() = "-1" Then
            XtraMessageBox.Show(Me, "Δεν έχετε επιλέξει φίλτρο.", "Μήνυμα Σφάλματος", MessageBoxButtons.OK, MessageBoxIcon.Error)
        Else
            ' The key is saved before the input box opens, because the reload below clears
            ' EditValue.
            Dim FilterID As String = LUE_Row_Filter.EditValue.ToString()

            Dim NewFilterName As New TextEdit
            Dim Input_Args As New XtraInputBoxArgs
            With Input_Args
                .Caption = "Μετονομασία Φίλτρου"
                .Prompt = "Νέο Όνομα Φίλτρου:"
                .Editor = NewFilterName
                .DefaultButtonIndex = 0
            End With
            Dim Result As Object = XtraInputBox.Show(Input_Args)

            If Not Result Is Nothing Then
                ' The new name goes through the same String_Limit call with 50 as a new filter
                ' name does.
                Result = String_Limit(Result.ToString(), 50)

                Dim SQL_Command As String = "UPDATE [DEM_DB].m0_settings_layout_filters SET Name = '" & EscapeSTR(Result.ToString()) & "' WHERE nr01 = '" & FilterID & "'"
                DATABASE_UPDATE(SQL_Command)
                Fr_Load_Row_Filters()
                ' Reselecting by key shows the new name in the lookup and applies the unchanged
                ' filter string again.
                LUE_Row_Filter.EditValue = FilterID

                XtraMessageBox.Show(Me, "Ολοκληρώθηκε η μετονομασία του επιλεγμένου φίλτρου.", "Μήνυμα Ενημέρωσης", MessageBoxButtons.OK, MessageBoxIcon.Information)
            End If
        End If
        Catch ex As Exception
            XtraMessageBox.Show(Me, "Μη Αναμενόμενο Σφάλμα (BTN_Rename_Filter_ItemClick)." & vbNewLine & "Σφάλμα: " & ex.Message & " " & If(ex.InnerException Is Nothing, "", ex.InnerException.ToString()), "Μήνυμα Σφάλματος", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub
#End Region
#Region "Buttons Ribbon - Export"
    ''' <summary>
    ''' Exports the whole Grid_List control, including any detail views, to an .xlsx file, then
    ''' offers to open it.
    ''' </summary>
    Private Sub BTN_Export_XLS_ItemClick(sender As Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles BTN_Export_XLSX.ItemClick
        Try
            If GV_List.DataSource Is Nothing Then
                XtraMessageBox.Show(Me, "Η λίστα είναι άδεια.", "Μήνυμα Ενημέρωσης", MessageBoxButtons.OK, MessageBoxIcon.Information)
            Else
                Dim MSG As New MessageControl

                ' The export-mode dialog appears only when the grid has more than one view.
                ' Otherwise RDG_Value keeps whatever initial value MessageControl gives it.
                If Grid_List.Views.Count > 1 Then
                    Dim UF As New DevExpress.LookAndFeel.UserLookAndFeel(Me)
                    UF.SetSkinStyle(DevExpress.LookAndFeel.SkinStyle.Bezier)
                    ' Choosing Cancel in the export-mode dialog ends the export before any file
                    ' dialog opens.
                    If XtraDialog.Show(UF, MSG, "Εντοπίστηκαν Θυγατρικές Λίστες", MessageBoxButtons.OKCancel) <> Windows.Forms.DialogResult.OK Then Return
                End If

                Dim MyFile As New XtraSaveFileDialog()
                MyFile.Filter = "Excel Documents (.xlsx)|*.xlsx"
                MyFile.Title = "Αποθήκευση Αρχείου"
                MyFile.InitialDirectory = Environment.GetFolderPath(Environment.SpecialFolder.Desktop)

                With MyFile
                    If .ShowDialog() = Windows.Forms.DialogResult.OK Then
                        Dim MyOptions As New DevExpress.XtraPrinting.XlsxExportOptions With {.SheetName = "Δεδομένα Λίστας"}

                        ' ExportSettings.DefaultExportType is a static setting, so the mode chosen
                        ' here also applies to later exports anywhere in the application. "1"
                        ' selects the DataAware export, and any other value selects WYSIWYG.
                        If MSG.RDG_Value = "1" Then
                            DevExpress.Export.ExportSettings.DefaultExportType = DevExpress.Export.ExportType.DataAware
                        Else
                            DevExpress.Export.ExportSettings.DefaultExportType = DevExpress.Export.ExportType.WYSIWYG
                        End If

                        ' Exports the grid control, not GV_List. The Word export below uses
                        ' GV_List only.
                        Grid_List.ExportToXlsx(.FileName, MyOptions)

                        ' Offers to open the file only when it exists after the export. The file
                        ' name is wrapped in quotes so that a path with spaces is passed to
                        ' Process.Start as one path.
                        If Check_File_Exists(.FileName) AndAlso XtraMessageBox.Show(Me, "Επιτυχής εξαγωγή δεδομένων." & vbNewLine & "Θέλετε να ανοίξετε το αρχείο ?", "Μήνυμα Επιβεβαίωσης", MessageBoxButtons.YesNo, MessageBoxIcon.Question) = Windows.Forms.DialogResult.Yes Then
                            Process.Start("""" & .FileName & """")
                        End If
                    End If
                End With
            End If
        Catch ex As Exception
            ' Export errors show only ex.Message, as a warning. The other handlers also include
            ' the inner exception.
            XtraMessageBox.Show(Me, "Σφάλμα κατά την εξαγωγή δεδομένων." & vbNewLine & vbNewLine & "Σφάλμα: " & ex.Message, "Μήνυμα Σφάλματος", MessageBoxButtons.OK, MessageBoxIcon.Warning)
        End Try
    End Sub

    ''' <summary>
    ''' Exports only the main view, GV_List, to a single .docx file with row heights kept, then
    ''' offers to open it. A grid with no data source is refused, as in the Excel export.
    ''' </summary>
    Private Sub BTN_Export_DOCX_ItemClick(sender As Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles BTN_Export_DOCX.ItemClick
        Try
            If GV_List.DataSource Is Nothing Then
                XtraMessageBox.Show(Me, "Η λίστα είναι άδεια.", "Μήνυμα Ενημέρωσης", MessageBoxButtons.OK, MessageBoxIcon.Information)
            Else
                Dim MyFile As New XtraSaveFileDialog()
                MyFile.Filter = "Word Documents (.docx)|*.docx"
                MyFile.Title = "Αποθήκευση Αρχείου"
                MyFile.InitialDirectory = Environment.GetFolderPath(Environment.SpecialFolder.Desktop)

                With MyFile
                    If .ShowDialog() = Windows.Forms.DialogResult.OK Then
                        ' SingleFile mode writes one continuous document, and KeepRowHeight keeps
                        ' the grid's row heights in the output.
                        Dim MyOptions As New DevExpress.XtraPrinting.DocxExportOptions With {.ExportMode = DevExpress.XtraPrinting.DocxExportMode.SingleFile, .KeepRowHeight = True}
                        GV_List.ExportToDocx(.FileName, MyOptions)

                        If Check_File_Exists(.FileName) AndAlso XtraMessageBox.Show(Me, "Επιτυχής εξαγωγή δεδομένων." & vbNewLine & "Θέλετε να ανοίξετε το αρχείο ?", "Μήνυμα Επιβεβαίωσης", MessageBoxButtons.YesNo, MessageBoxIcon.Question) = Windows.Forms.DialogResult.Yes Then
                            ' Opens the exported file with the program the system associates with
                            ' .docx files.
                            Process.Start("""" & .FileName & """")
                        End If
                    End If
                End With
            End If
        Catch ex As Exception
            XtraMessageBox.Show(Me, "Σφάλμα κατά την εξαγωγή δεδομένων." & vbNewLine & vbNewLine & "Σφάλμα: " & ex.Message, "Μήνυμα Σφάλματος", MessageBoxButtons.OK, MessageBoxIcon.Warning)
        End Try
    End Sub
#End Region
End Class
