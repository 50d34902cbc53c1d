' Lets the user keep named row filters for the list grid, export that grid to Excel, Word or PDF,
' and adjust how the ribbon and the grids' headers are drawn. Saved filters are rows in
' m0_settings_layout_filters, keyed by the current user and this form's name. Fr_Load_Row_Filters
' reloads them into the "Filters" table of TMP_DataSet, which feeds the row-filter lookup.
' Choosing an entry in that lookup puts its stored text into GV_List.ActiveFilterString. After the
' save, update and rename actions write to the database, they reload the list and select the
' affected filter again, which applies it to the grid.
Imports DevExpress.XtraEditors

Partial Public Class Yphresies_Kerdos
    Inherits DevExpress.XtraEditors.XtraForm

#Region "Filters Management"

    ''' <summary>
    ''' Shows or hides the lookup, the filter menu and the grid's auto-filter row together, so the
    ''' filter tools appear and vanish as one.
    ''' </summary>
    Private Sub Chk_Show_Row_Filters_CheckedChanged(sender As Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles Chk_Show_Row_Filters.CheckedChanged
        Try

            Select Case Chk_Show_Row_Filters.Checked
                Case True

                    LUE_Row_Filter.Visibility = DevExpress.XtraBars.BarItemVisibility.Always
                    Pull_Down_Menu_Filters.Visibility = DevExpress.XtraBars.BarItemVisibility.Always

                    Me.GV_List.OptionsCustomization.AllowFilter = True
                    Me.GV_List.OptionsView.ShowAutoFilterRow = True

                    ' Hiding the tools clears the grid's column filters but keeps the lookup's
                    ' selection. Showing them again therefore re-applies the stored filter of that
                    ' selection.
                    If LUE_Row_Filter.EditValue IsNot Nothing Then
                        Dim selectedRow As DataRowView = REP_LUE_Row_Filter.GetDataSourceRowByKeyValue(LUE_Row_Filter.EditValue)
                        GV_List.ActiveFilterString = selectedRow("Filter").ToString()
                    End If

                Case False

                    LUE_Row_Filter.Visibility = DevExpress.XtraBars.BarItemVisibility.Never
                    Pull_Down_Menu_Filters.Visibility = DevExpress.XtraBars.BarItemVisibility.Never

                    Me.GV_List.OptionsCustomization.AllowFilter = False
                    Me.GV_List.OptionsView.ShowAutoFilterRow = False

                    ' Only the grid's filter is cleared here; the selected saved filter stays
                    ' chosen so it can come back later.
                    GV_List.ClearColumnsFilter()
            End Select

        Catch ex As Exception
            XtraMessageBox.Show("Μη Αναμενόμενο Σφάλμα (Chk_Show_Row_Filters_CheckedChanged)." & vbCrLf & "Σφάλμα: " & ex.Message & " " & If(ex.InnerException IsNot Nothing, ex.InnerException.ToString(), ""), "Μήνυμα Σφάλματος", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try

    End Sub

    ''' <summary>
    ''' Rebuilds the lookup's data from the database each time it is called. The save, update,
    ''' rename and delete handlers call it after every change.
    ''' </summary>
    Private Sub Fr_Load_Row_Filters()

        Try
            ' The first SELECT adds a fixed entry with key '-1' and an empty Filter, so the list
            ' always has a "no filter" choice. Choosing it sets ActiveFilterString to "", which
            ' shows every row. Only rows of Type 'Filter' for this user and this form's Name are
            ' returned.
            Dim FilterQuery As String = "SELECT
					'-1'                AS `Κωδ.`,
					'[Χωρίς Φίλτρο]'    AS `Όνομα Φίλτρου`,
					''                  AS `Filter`
				UNION SELECT
                    nr01                AS 'Κωδ.',
                    name                AS `Όνομα Φίλτρου`,
                    Value               AS `Filter`
                FROM [DEM_DB].m0_settings_layout_filters
                WHERE Type = 'Filter'
                  AND User = '" & EscapeSTR(MainForm.Username) & "'
                  AND Form_Name = '" & Me.Name & "'"

            ' A DataSet cannot hold two tables with the same name, so the old "Filters" table is
            ' removed before the fresh one is added.
            If TMP_DataSet.Tables.Contains("Filters") Then
                TMP_DataSet.Tables.Remove("Filters")
            End If

            TMP_DataSet.Tables.Add(RETURN_TABLE(FilterQuery, "Filters"))

            ' DisplayMember and ValueMember must match the aliases in the query text above;
            ' renaming a column there means changing these names as well.
            REP_LUE_Row_Filter.DisplayMember = "Όνομα Φίλτρου"
            REP_LUE_Row_Filter.ValueMember = "Κωδ."
            REP_LUE_Row_Filter.DataSource = TMP_DataSet.Tables("Filters")
            REP_LUE_Row_Filter.PopulateColumns()
            ' Column index 1 is the filter-name column, so typing in the lookup searches by name
            ' rather than by key.
            REP_LUE_Row_Filter.AutoSearchColumnIndex = 1
            REP_LUE_Row_Filter.Columns("Κωδ.").Width = 15
            ' The Filter text stays in the data source for the handlers to read, but it is hidden
            ' from the drop-down.
            REP_LUE_Row_Filter.Columns("Filter").Visible = False

            ' Clearing the selection fires EditValueChanged, which removes the grid filter.
            ' Callers that want a filter selected must set EditValue again after this call.
            LUE_Row_Filter.EditValue = Nothing

        Catch ex As Exception
            XtraMessageBox.Show("Μη Αναμενόμενο Σφάλμα (Fr_Load_Row_Filters)." & vbCrLf & "Σφάλμα: " & ex.Message & " " & If(ex.InnerException IsNot Nothing, ex.InnerException.ToString(), ""), "Μήνυμα Σφάλματος", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try

    End Sub

    ''' <summary>
    ''' An empty selection clears the grid filter. Any other key is looked up in the data source
    ''' row, and that row's Filter text becomes the grid's filter.
    ''' </summary>
    Private Sub LUE_Row_Filter_EditValueChanged(sender As Object, e As EventArgs) Handles LUE_Row_Filter.EditValueChanged
        Try

            'Get Filter from LookUp Edit and Populate the Filter option of the Grid Control
            If LUE_Row_Filter.EditValue Is Nothing Then
                GV_List.ActiveFilterString = Nothing
            Else
                Dim selectedRow As DataRowView = REP_LUE_Row_Filter.GetDataSourceRowByKeyValue(LUE_Row_Filter.EditValue)
                GV_List.ActiveFilterString = selectedRow("Filter").ToString()
            End If

        Catch ex As Exception
            XtraMessageBox.Show("Μη Αναμενόμενο Σφάλμα (LUE_Row_Filter_EditValueChanged)." & vbCrLf & "Σφάλμα: " & ex.Message & " " & If(ex.InnerException IsNot Nothing, ex.InnerException.ToString(), ""), "Μήνυμα Σφάλματος", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try

    End Sub

    Private Sub BTN_Save_Filter_ItemClick(sender As Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles BTN_Save_Filter.ItemClick
        Try
            ' Only a filter that is actually active on the grid can be saved.
            If GV_List.ActiveFilterString.ToString = "" Then
                XtraMessageBox.Show("Δεν έχετε ορίσει κανένα φίλτρο.", "Μήνυμα Σφάλματος", MessageBoxButtons.OK, MessageBoxIcon.Error)
                Exit Sub
            End If

            Dim Name_Edit = New DevExpress.XtraEditors.TextEdit
            Dim InputBoxArgs As New DevExpress.XtraEditors.XtraInputBoxArgs()
            InputBoxArgs.Caption = "Νέο Φίλτρο"
            InputBoxArgs.Prompt = "Όνομα Φίλτρου:"
            InputBoxArgs.Editor = Name_Edit
            InputBoxArgs.DefaultButtonIndex = 0
            ' If the input box is cancelled it returns Nothing, and nothing is saved.
            Dim filterName As Object = DevExpress.XtraEditors.XtraInputBox.Show(InputBoxArgs)
            If filterName IsNot Nothing Then

                filterName = String_Limit(filterName.ToString, 50)

                ' The row is written with the same user, form name and Type that
                ' Fr_Load_Row_Filters selects on, so the new filter shows up after the reload.
                Dim Query_Save_Filter As String = "INSERT INTO [DEM_DB].m0_settings_layout_filters (User, Form_Name, Type, Name, Value) VALUES (
'" & EscapeSTR(MainForm.Username) & "', 
'" & Me.Name & "', 
'Filter', 
'" & EscapeSTR(filterName.ToString) & "', 
'" & EscapeSTR(GV_List.ActiveFilterString) & "')"

                DATABASE_UPDATE(Query_Save_Filter)
                ' The new row's nr01 key is set by the database, so the list is reloaded before
                ' the new filter can be selected.
                Fr_Load_Row_Filters()

                ' Newest_Filter_Row picks the just-saved entry by its name from the reloaded
                ' table. Setting its key as EditValue selects it and, through EditValueChanged,
                ' applies it.
                Dim selectedRow As DataRowView = Newest_Filter_Row(TMP_DataSet.Tables("Filters"), filterName)
                LUE_Row_Filter.EditValue = CULng(selectedRow("Κωδ."))

                XtraMessageBox.Show("Το νέο φίλτρο αποθηκεύτηκε επιτυχώς.", "Μήνυμα Ενημέρωσης", MessageBoxButtons.OK, MessageBoxIcon.Information)

            End If

        Catch ex As Exception
            XtraMessageBox.Show("Μη Αναμενόμενο Σφάλμα (BTN_Save_Filter_ItemClick)." & vbCrLf & "Σφάλμα: " & ex.Message & " " & If(ex.InnerException IsNot Nothing, ex.InnerException.ToString(), ""), "Μήνυμα Σφάλματος", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try

    End Sub

    Private Sub BTN_Delete_Filter_ItemClick(sender As Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles BTN_Delete_Filter.ItemClick
        Try

            If LUE_Row_Filter.EditValue Is Nothing Then
                XtraMessageBox.Show("Δεν έχετε επιλέξει φίλτρο προς διαγραφή", "Μήνυμα Σφάλματος", MessageBoxButtons.OK, MessageBoxIcon.Error)
                Exit Sub
            End If

            Dim filter_name As String
            ' The selected key is mapped back to its data source row so the confirmation can show
            ' the filter's name instead of its number.
            Dim selectedRow As DataRowView = REP_LUE_Row_Filter.GetDataSourceRowByKeyValue(LUE_Row_Filter.EditValue)
            filter_name = selectedRow("Όνομα Φίλτρου").ToString()

            Dim Dialog = XtraMessageBox.Show("Θέλετε να διαγράψετε το φίλτρο [" & filter_name & "] ?", "Μήνυμα Επιβεβαίωσης", MessageBoxButtons.YesNo, MessageBoxIcon.Question)

            If Dialog = Windows.Forms.DialogResult.Yes Then
                DATABASE_DELETE("DELETE FROM [DEM_DB].m0_settings_layout_filters WHERE nr01 = '" & LUE_Row_Filter.EditValue.ToString & "'")
                ' The removed filter may still be applied, so the grid filter is cleared. The
                ' reload that follows also empties the lookup selection.
                GV_List.ClearColumnsFilter()
                Fr_Load_Row_Filters()
            End If

        Catch ex As Exception
            XtraMessageBox.Show("Μη Αναμενόμενο Σφάλμα (BTN_Delete_Filter_ItemClick)." & vbCrLf & "Σφάλμα: " & ex.Message & " " & If(ex.InnerException IsNot Nothing, ex.InnerException.ToString(), ""), "Μήνυμα Σφάλματος", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try

    End Sub

    Private Sub BTN_Update_Filter_ItemClick(sender As Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles BTN_Update_Filter.ItemClick
        Try

            ' Nothing selected and the '-1' "no filter" entry are both rejected, because neither
            ' matches a stored row.
            If LUE_Row_Filter.EditValue Is Nothing OrElse LUE_Row_Filter.EditValue.ToString = "-1" Then
                XtraMessageBox.Show("Δεν έχετε επιλέξει φίλτρο.", "Μήνυμα Σφάλματος", MessageBoxButtons.OK, MessageBoxIcon.Error)
                Exit Sub
            End If

            ' The key is copied before the reload, because Fr_Load_Row_Filters sets EditValue back
            ' to Nothing.
            Dim SelectedFilterCode As String = LUE_Row_Filter.EditValue.ToString()
            ' Overwrites the stored filter text with whatever filter the grid currently has,
            ' keeping the filter's name and key.
            DATABASE_UPDATE("UPDATE [DEM_DB].m0_settings_layout_filters SET value = '" & EscapeSTR(GV_List.ActiveFilterString) & "' WHERE nr01 = '" & SelectedFilterCode & "'")
            Fr_Load_Row_Filters()
            ' Selecting the same key again, for example "17" converted to 17, re-applies the
            ' updated filter through EditValueChanged.
            LUE_Row_Filter.EditValue = CULng(SelectedFilterCode)

            XtraMessageBox.Show("Ολοκληρώθηκε η ενημέρωση του επιλεγμένου φίλτρου.", "Μήνυμα Ενημέρωσης", MessageBoxButtons.OK, MessageBoxIcon.Information)

        Catch ex As Exception
            XtraMessageBox.Show("Μη Αναμενόμενο Σφάλμα (BTN_Update_Filter_ItemClick)." & vbCrLf & "Σφάλμα: " & ex.Message & " " & If(ex.InnerException IsNot Nothing, ex.InnerException.ToString(), ""), "Μήνυμα Σφάλματος", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try

    End Sub

    Private Sub BTN_Rename_Filter_ItemClick(sender As Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles BTN_Rename_Filter.ItemClick
        Try
            If LUE_Row_Filter.EditValue Is Nothing OrElse LUE_Row_Filter.EditValue.ToString = "-1" Then
                XtraMessageBox.Show("Δεν έχετε επιλέξει φίλτρο.", "Μήνυμα Σφάλματος", MessageBoxButtons.OK, MessageBoxIcon.Error)
                Exit Sub
            End If

            ' The key is captured here for the same reason as in the update handler: the reload
            ' later clears EditValue.
            Dim SelectedFilterCode As String = LUE_Row_Filter.EditValue.ToString()

            Dim Name_Edit = New DevExpress.XtraEditors.TextEdit
            Dim InputBoxArgs As New DevExpress.XtraEditors.XtraInputBoxArgs()
            InputBoxArgs.Caption = "Μετονομασία Φίλτρου"
            InputBoxArgs.Prompt = "Νέο Όνομα Φίλτρου:"
            InputBoxArgs.Editor = Name_Edit
            InputBoxArgs.DefaultButtonIndex = 0

            Dim filterName As Object = DevExpress.XtraEditors.XtraInputBox.Show(InputBoxArgs)
            If filterName IsNot Nothing Then

                filterName = String_Limit(filterName.ToString, 50)

                ' Only the Name column changes; the key and the filter text stay as they were.
                DATABASE_UPDATE("UPDATE [DEM_DB].m0_settings_layout_filters SET Name = '" & EscapeSTR(filterName.ToString) & "' WHERE nr01 = '" & SelectedFilterCode & "'")
                Fr_Load_Row_Filters()

                LUE_Row_Filter.EditValue = CULng(SelectedFilterCode)

                XtraMessageBox.Show("Ολοκληρώθηκε η μετονομασία του επιλεγμένου φίλτρου.", "Μήνυμα Ενημέρωσης", MessageBoxButtons.OK, MessageBoxIcon.Information)

            End If

        Catch ex As Exception
            XtraMessageBox.Show("Μη Αναμενόμενο Σφάλμα (BTN_Rename_Filter_ItemClick)." & vbCrLf & "Σφάλμα: " & ex.Message & " " & If(ex.InnerException IsNot Nothing, ex.InnerException.ToString(), ""), "Μήνυμα Σφάλματος", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try

    End Sub

#End Region

#Region "Export"

    ''' <summary>
    ''' Exports the whole grid control, not just GV_List, to an .xlsx file. When there is more than
    ''' one view, the user is first asked how the export should be done.
    ''' </summary>
    Private Sub BTN_Export_XLS_ItemClick(sender As Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles BTN_Export_XLS.ItemClick
        Try

            If GV_List.DataSource Is Nothing Then
                XtraMessageBox.Show(Me, "Η λίστα είναι άδεια.", "Μήνυμα Ενημέρωσης", MessageBoxButtons.OK, MessageBoxIcon.Information)
                Exit Sub
            End If

            Dim UC_Message As New MessageControl

            ' More than one view on the grid control means child lists are present. In that case
            ' the MessageControl dialog is shown, and Cancel stops the export. With a single view
            ' the dialog never appears, so RDG_Value keeps whatever value the new control starts
            ' with.
            If Grid_List.Views.Count > 1 Then
                Dim user_look As New DevExpress.LookAndFeel.UserLookAndFeel(Me)
                ' A separate look-and-feel object gives this one dialog the Bezier skin without
                ' changing the form's own skin.
                user_look.SetSkinStyle(DevExpress.LookAndFeel.SkinStyle.Bezier)
                Dim DialogChild = DevExpress.XtraEditors.XtraDialog.Show(user_look, UC_Message, "Εντοπίστηκαν Θυγατρικές Λίστες", MessageBoxButtons.OKCancel)
                If DialogChild <> Windows.Forms.DialogResult.OK Then
                    Exit Sub
                End If
            End If

            Dim SFD = New DevExpress.XtraEditors.XtraSaveFileDialog
            SFD.Filter = "Excel Documents (.xlsx)|*.xlsx"
            SFD.Title = "Αποθήκευση Αρχείου"
            SFD.InitialDirectory = Environment.GetFolderPath(Environment.SpecialFolder.Desktop)
            With SFD
                If .ShowDialog = Windows.Forms.DialogResult.OK Then
                    Dim ExportOptions As New DevExpress.XtraPrinting.XlsxExportOptions With {
                        .SheetName = "Δεδομένα Λίστας"
                    }
                    ' An RDG_Value of "1" picks the data-aware export, and any other value picks
                    ' WYSIWYG. DefaultExportType is a process-wide static setting, so the choice
                    ' also applies to later exports anywhere in the application.
                    If UC_Message.RDG_Value = "1" Then
                        DevExpress.Export.ExportSettings.DefaultExportType = DevExpress.Export.ExportType.DataAware
                    Else
                        DevExpress.Export.ExportSettings.DefaultExportType = DevExpress.Export.ExportType.WYSIWYG
                    End If
                    Grid_List.ExportToXlsx(.FileName, ExportOptions)
                    ' The offer to open the file is made only when Check_File_Exists confirms it;
                    ' otherwise the handler ends without a message.
                    If Check_File_Exists(.FileName) Then
                        Dim Dialog = XtraMessageBox.Show("Επιτυχής εξαγωγή δεδομένων." & vbCrLf & "Θέλετε να ανοίξετε το αρχείο ?", "Μήνυμα Επιβεβαίωσης", MessageBoxButtons.YesNo, MessageBoxIcon.Question)
                        If Dialog = Windows.Forms.DialogResult.Yes Then
                            ' The quotes keep a path that contains spaces together as one file
                            ' name.
                            Process.Start(Chr(34) & .FileName & Chr(34))
                        End If
                    End If
                End If
            End With

        Catch ex As Exception
            XtraMessageBox.Show("Σφάλμα κατά την εξαγωγή δεδομένων." & vbCrLf & vbCrLf & "Σφάλμα: " & ex.Message, "Μήνυμα Σφάλματος", MessageBoxButtons.OK, MessageBoxIcon.Warning)
        End Try

    End Sub

    ''' <summary>
    ''' Exports the GV_List view, not the whole grid control, to a single .docx file. The rows keep
    ''' their on-screen heights.
    ''' </summary>
    Private Sub BTN_Export_DOC_ItemClick(sender As Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles BTN_Export_DOC.ItemClick
        Try

            If GV_List.DataSource Is Nothing Then
                XtraMessageBox.Show(Me, "Η λίστα είναι άδεια.", "Μήνυμα Ενημέρωσης", MessageBoxButtons.OK, MessageBoxIcon.Information)
                Exit Sub
            End If

            Dim SFD = New DevExpress.XtraEditors.XtraSaveFileDialog
            SFD.Filter = "Word Documents (.docx)|*.docx"
            SFD.Title = "Αποθήκευση Αρχείου"
            SFD.InitialDirectory = Environment.GetFolderPath(Environment.SpecialFolder.Desktop)
            With SFD
                If .ShowDialog = Windows.Forms.DialogResult.OK Then


                    ' Export the grid's data to Word format and save it to the selected file
                    Dim exportOptions As New DevExpress.XtraPrinting.DocxExportOptions With {
                        .ExportMode = DevExpress.XtraPrinting.DocxExportMode.SingleFile,
                        .KeepRowHeight = True
                    }
                    GV_List.ExportToDocx(.FileName, exportOptions)

                    ' As in the Excel export, the file is offered for opening only if
                    ' Check_File_Exists confirms it.
                    If Check_File_Exists(.FileName) Then
                        Dim Dialog = XtraMessageBox.Show(Me, "Επιτυχής εξαγωγή δεδομένων." & vbCrLf & "Θέλετε να ανοίξετε το αρχείο ?", "Μήνυμα Επιβεβαίωσης", MessageBoxButtons.YesNo, MessageBoxIcon.Question)
                        If Dialog = Windows.Forms.DialogResult.Yes Then
                            Process.Start(Chr(34) & .FileName & Chr(34))
                        End If
                    End If
                End If
            End With

        Catch ex As Exception
            XtraMessageBox.Show(Me, "Σφάλμα κατά την εξαγωγή δεδομένων." & vbCrLf & vbCrLf & "Σφάλμα: " & ex.Message, "Μήνυμα Σφάλματος", MessageBoxButtons.OK, MessageBoxIcon.Warning)
        End Try

    End Sub

    ''' <summary>
    ''' Exports GV_List to PDF using the library's default PDF options, then offers to open the
    ''' result in the same way as the other exports.
    ''' </summary>
    Private Sub BTN_Export_PDF_ItemClick(sender As Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles BTN_Export_PDF.ItemClick
        Try

            If GV_List.DataSource Is Nothing Then
                XtraMessageBox.Show(Me, "Η λίστα είναι άδεια.", "Μήνυμα Ενημέρωσης", MessageBoxButtons.OK, MessageBoxIcon.Information)
                Exit Sub
            End If

            Dim SFD = New DevExpress.XtraEditors.XtraSaveFileDialog
            SFD.Filter = "PDF Documents (.pdf)|*.pdf"
            SFD.Title = "Αποθήκευση Αρχείου"
            SFD.InitialDirectory = Environment.GetFolderPath(Environment.SpecialFolder.Desktop)
            With SFD
                If .ShowDialog = Windows.Forms.DialogResult.OK Then

                    GV_List.ExportToPdf(.FileName)

                    If Check_File_Exists(.FileName) Then
                        Dim Dialog = XtraMessageBox.Show(Me, "Επιτυχής εξαγωγή δεδομένων." & vbCrLf & "Θέλετε να ανοίξετε το αρχείο ?", "Μήνυμα Επιβεβαίωσης", MessageBoxButtons.YesNo, MessageBoxIcon.Question)
                        If Dialog = Windows.Forms.DialogResult.Yes Then
                            Process.Start(Chr(34) & .FileName & Chr(34))
                        End If
                    End If
                End If
            End With

        Catch ex As Exception
            XtraMessageBox.Show(Me, "Σφάλμα κατά την εξαγωγή δεδομένων." & vbCrLf & vbCrLf & "Σφάλμα: " & ex.Message, "Μήνυμα Σφάλματος", MessageBoxButtons.OK, MessageBoxIcon.Warning)
        End Try

    End Sub

#End Region

#Region "Customizations"

    ''' <summary>
    ''' When the ribbon's customization menu opens from its customization link, the Minimize entry
    ''' is hidden. It is found by comparing each caption with the library's localized Minimize
    ''' string, so the match works in whatever UI language is active.
    ''' </summary>
    Private Sub RibbonControl1_ShowCustomizationMenu(sender As Object, e As DevExpress.XtraBars.Ribbon.RibbonCustomizationMenuEventArgs) Handles RibbonControl1.ShowCustomizationMenu

        Try
            If e.HitInfo.HitTest = DevExpress.XtraBars.Ribbon.ViewInfo.RibbonHitTest.CustomizationLink Then
                For Each itemLink As DevExpress.XtraBars.BarItemLink In e.CustomizationMenu.ItemLinks
                    itemLink.Visible = If(itemLink.Caption = DevExpress.XtraBars.Localization.BarLocalizer.Active.GetLocalizedString(DevExpress.XtraBars.Localization.BarString.Minimize), False, True)
                Next
            End If
        Catch ex As Exception
        End Try

    End Sub

    ' Handle CustomDrawBandHeader for Bands in the customization form
    Private Sub GV_List_CustomDrawBandHeader(ByVal sender As Object, ByVal e As DevExpress.XtraGrid.Views.BandedGrid.BandHeaderCustomDrawEventArgs) Handles GV_List.CustomDrawBandHeader, GV_Ananewseis.CustomDrawBandHeader
        Try
            ' Runs only for headers drawn in the customization form, and only for bands that have
            ' their own header back colour. That colour is copied into the draw appearance, and
            ' AllowColoring lets the painter use it. The same handler serves both GV_List and
            ' GV_Ananewseis.
            If e.Info.CustomizationForm AndAlso (e.Band IsNot Nothing And e.Band.AppearanceHeader.BackColor <> Color.Empty) Then
                e.Appearance.BackColor = e.Band.AppearanceHeader.BackColor
                e.Info.AllowColoring = True
            End If
        Catch ex As Exception
        End Try
    End Sub

    ' Handle CustomDrawColumnHeader for Columns in the customization form
    Private Sub GV_List_CustomDrawColumnHeader(ByVal sender As Object, ByVal e As DevExpress.XtraGrid.Views.Grid.ColumnHeaderCustomDrawEventArgs) Handles GV_List.CustomDrawColumnHeader, GV_Ananewseis.CustomDrawColumnHeader
        Try
            ' Does the same for column headers: inside the customization form, each column keeps
            ' the header back colour set on it.
            If e.Info.CustomizationForm AndAlso (e.Column IsNot Nothing And e.Column.AppearanceHeader.BackColor <> Color.Empty) Then
                e.Appearance.BackColor = e.Column.AppearanceHeader.BackColor
                e.Info.AllowColoring = True
            End If
        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>
    ''' Shared by GV_List and GV_Ananewseis, so both grids draw their filter panel in the same
    ''' colours.
    ''' </summary>
    Private Sub GV_List_CustomDrawFilterPanel(sender As Object, e As DevExpress.XtraGrid.Views.Base.CustomDrawObjectEventArgs) Handles GV_List.CustomDrawFilterPanel, GV_Ananewseis.CustomDrawFilterPanel
        ' The filter panel shows only while the list is filtered; these colours make that stand out.
        e.Appearance.BackColor = Color.LightYellow
        e.Appearance.ForeColor = Color.Blue
    End Sub

#End Region


End Class
