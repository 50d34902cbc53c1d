' Lets the user keep named row filters for the list grid, export the grid to Excel, Word or PDF,
' and adjusts several grid and ribbon menus and header colours. Filters live in a settings table,
' one row per filter, holding the user, the form name, the type 'Filter', a display name and the
' grid's filter string. After any insert, update, rename or delete, the handlers call
' Fr_Load_Row_Filters to refill the lookup list, and save, update and rename then put the right
' key back into the lookup. Setting the lookup's value in code runs the same change handler the
' user triggers, so that handler is the one place where a saved filter reaches GV_List.
Imports DevExpress.Utils.Menu
Imports DevExpress.XtraBars
Imports DevExpress.XtraBars.Localization
Imports DevExpress.XtraBars.Ribbon
Imports DevExpress.XtraBars.Ribbon.ViewInfo
Imports DevExpress.XtraEditors
Imports DevExpress.XtraGrid.Localization
Imports DevExpress.XtraGrid.Views.BandedGrid
Imports DevExpress.XtraGrid.Views.Grid
Imports DevExpress.XtraPrinting

Partial Public Class Image_Gallery
    Inherits DevExpress.XtraEditors.XtraForm

#Region "Row Filters"


    ''' <summary>
    ''' Runs whenever the filter lookup changes, whether the user picks an entry or code sets
    ''' EditValue after a save, update or rename. A Nothing value clears the filter strings on both
    ''' GV_List and GV_Layout. Any other value applies the stored filter to GV_List only.
    ''' </summary>
    Private Sub LUE_Row_Filter_EditValueChanged(sender As Object, e As EventArgs) Handles LUE_Row_Filter.EditValueChanged

        ' The row lookup and the filter assignment both sit inside this Try. A key that finds no
        ' row, or a filter string the grid rejects, ends in the error box instead of escaping the
        ' event.
        Try

            'If check empty string
            If LUE_Row_Filter.EditValue Is Nothing Then

                'Reset Column Filter
                Me.GV_List.ActiveFilterString = Nothing
                ' GV_Layout's filter is cleared here but never set from a saved filter, so after
                ' any selection it keeps whatever filter it already had.
                Me.GV_Layout.ActiveFilterString = Nothing

            Else

                ' The row comes from the repository lookup's own data source, matched on the key
                ' value. Its "Filter" column holds the same text that save and update wrote from
                ' GV_List.ActiveFilterString.
                Dim Selected_Row As DataRowView = Me.REP_LUE_Row_Filter.GetDataSourceRowByKeyValue(LUE_Row_Filter.EditValue)

                Me.GV_List.ActiveFilterString = Selected_Row.Item("Filter").ToString

            End If

        Catch ex As Exception
            XtraMessageBox.Show("Μη Αναμενόμενο Σφάλμα (LUE_Row_Filter_EditValueChanged)." & vbCrLf & "Σφάλμα: " & ex.Message & " " & If(ex.InnerException IsNot Nothing, ex.InnerException.ToString, ""), "Μήνυμα Σφάλματος", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try

    End Sub

    ''' <summary>
    ''' Saves the filter that is active on GV_List now as a new named entry for the current user and
    ''' form, then selects it in the lookup. Cancelling the name prompt writes nothing.
    ''' </summary>
    Private Sub BTN_Save_Filter_ItemClick(sender As Object, e As ItemClickEventArgs) Handles BTN_Save_Filter.ItemClick

        Try

            ' Only GV_List's filter is checked and stored. A filter set on GV_Layout alone counts
            ' as no filter and cannot be saved.
            If Me.GV_List.ActiveFilterString.ToString = "" Then

                XtraMessageBox.Show("Δεν έχετε ορίσει κανένα φίλτρο.", "Μήνυμα Σφάλματος", MessageBoxButtons.OK, MessageBoxIcon.Error)

            Else

                'Input New Filter Name
                Dim FilterName_Input As New TextEdit
                ' The TextEdit is the editor shown in the prompt. Show returns Nothing when the
                ' prompt is dismissed, so the check below is the only guard against inserting a
                ' nameless row.
                Dim New_Filter_Name As Object = XtraInputBox.Show(New XtraInputBoxArgs With {
                    .Caption = "Νέο Φίλτρο",
                    .Prompt = "Όνομα Φίλτρου:",
                    .Editor = FilterName_Input,
                    .DefaultButtonIndex = 0
                })

                'Check if escape is pressed
                If New_Filter_Name IsNot Nothing Then

                    'Check Filter Name Length
                    New_Filter_Name = String_Limit(New_Filter_Name.ToString, 50)

                    'Insert Filter to Database
                    DATABASE_UPDATE("INSERT INTO [DEM_DB].m0_settings_layout_filters (User, Form_Name, Type, Name, Value) VALUES (" & vbCrLf &
                                    "'" & EscapeSTR(MainForm.Username) & "', " & vbCrLf &
                                    "'" & Me.Name & "', " & vbCrLf &
                                    "'Filter', " & vbCrLf &
                                    "'" & EscapeSTR(New_Filter_Name.ToString) & "', " & vbCrLf &
                                    "'" & EscapeSTR(Me.GV_List.ActiveFilterString) & "')")

                    ' Reloading first puts the freshly inserted row into
                    ' TMP_DataSet.Tables("Filters"), which the next line searches for the new key.
                    Fr_Load_Row_Filters()

                    ' The row is found by name in the reloaded table. Newest_Filter_Row is passed
                    ' the trimmed name, so it must receive the same 50-character value that was
                    ' inserted.
                    Dim Selected_Row As DataRowView = Newest_Filter_Row(TMP_DataSet.Tables("Filters"), New_Filter_Name)
                    ' The key is converted with CULng here and again after update and rename, so
                    ' the value handed to the lookup has a single numeric type. Setting it raises
                    ' EditValueChanged, which applies the saved filter back to GV_List.
                    LUE_Row_Filter.EditValue = CULng(Selected_Row.Item("Κωδ."))

                    ' Reached only when no exception came up in the insert, reload or reselect
                    ' steps.
                    XtraMessageBox.Show("Το νέο φίλτρο αποθηκεύτηκε επιτυχώς.", "Μήνυμα Ενημέρωσης", MessageBoxButtons.OK, MessageBoxIcon.Information)


                End If

            End If

        Catch ex As Exception
            XtraMessageBox.Show("Μη Αναμενόμενο Σφάλμα (BTN_Save_Filter_ItemClick)." & vbCrLf & "Σφάλμα: " & ex.Message & " " & If(ex.InnerException IsNot Nothing, ex.InnerException.ToString, ""), "Μήνυμα Σφάλματος", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try

    End Sub

    ''' <summary>
    ''' Deletes the selected saved filter after a Yes/No confirmation, then clears the column
    ''' filters on both views and reloads the list. A No answer leaves the database and the grids
    ''' untouched.
    ''' </summary>
    Private Sub BTN_Delete_Filter_ItemClick(sender As Object, e As ItemClickEventArgs) Handles BTN_Delete_Filter.ItemClick

        Try

            ' Unlike update and rename, this check does not treat "-1" as "nothing selected".
            If LUE_Row_Filter.EditValue Is Nothing Then

                XtraMessageBox.Show("Δεν έχετε επιλέξει φίλτρο προς διαγραφή", "Μήνυμα Σφάλματος", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Else

                'Get Filter Name
                Dim Selected_Row As DataRowView = Me.REP_LUE_Row_Filter.GetDataSourceRowByKeyValue(LUE_Row_Filter.EditValue)
                ' The name is read only for the confirmation text. The delete itself is matched on
                ' the key column nr01, using the lookup's current value.
                Dim Selected_Name As String = Selected_Row.Item("Όνομα Φίλτρου").ToString

                Dim Ask_Delete As DialogResult = XtraMessageBox.Show("Θέλετε να διαγράψετε το φίλτρο [" & Selected_Name & "] ?", "Μήνυμα Επιβεβαίωσης", MessageBoxButtons.YesNo, MessageBoxIcon.Question)

                ' Both views are cleared only after a confirmed delete, because the filter just
                ' removed may still be the one shown on them.
                If Ask_Delete = Windows.Forms.DialogResult.Yes Then

                    'Delete Filter from Database
                    DATABASE_DELETE("DELETE FROM [DEM_DB].m0_settings_layout_filters WHERE nr01 = '" & LUE_Row_Filter.EditValue.ToString & "'")

                    'Clear Filters
                    Me.GV_List.ClearColumnsFilter()
                    ' GV_Layout is cleared as well, so neither view keeps showing a filter whose
                    ' saved entry no longer exists.
                    Me.GV_Layout.ClearColumnsFilter()

                    ' EditValue is not reset after the reload, so the lookup may still hold the
                    ' deleted key.
                    Fr_Load_Row_Filters()

                End If

            End If

        Catch ex As Exception
            XtraMessageBox.Show("Μη Αναμενόμενο Σφάλμα (BTN_Delete_Filter_ItemClick)." & vbCrLf & "Σφάλμα: " & ex.Message & " " & If(ex.InnerException IsNot Nothing, ex.InnerException.ToString, ""), "Μήνυμα Σφάλματος", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try

    End Sub

    ''' <summary>
    ''' Overwrites the stored filter string of the selected entry with GV_List's current filter. The
    ''' name is kept.
    ''' </summary>
    Private Sub BTN_Update_Filter_ItemClick(sender As Object, e As ItemClickEventArgs) Handles BTN_Update_Filter.ItemClick

        ' A Nothing value and the key "-1" are both treated as "no entry chosen".
        Try

            'Check if Selected
            If LUE_Row_Filter.EditValue Is Nothing OrElse LUE_Row_Filter.EditValue.ToString = "-1" Then

                ' Reached for both no-selection cases, before any database call.
                XtraMessageBox.Show("Δεν έχετε επιλέξει φίλτρο.", "Μήνυμα Σφάλματος", MessageBoxButtons.OK, MessageBoxIcon.Error)

            Else

                'Get ID
                Dim Selected_ID As String = LUE_Row_Filter.EditValue.ToString

                'Update Config DB 
                DATABASE_UPDATE("UPDATE [DEM_DB].m0_settings_layout_filters SET " & vbCrLf &
                    "Value = '" & EscapeSTR(Me.GV_List.ActiveFilterString) & "' WHERE nr01 = '" & Selected_ID & "'")

                ' The list is reloaded so the lookup's data source carries the new filter string
                ' before the entry is reselected.
                Fr_Load_Row_Filters()
                ' The same key is put back after the reload so the lookup shows the updated entry.
                ' Whether EditValueChanged fires depends on the editor seeing a changed value.
                LUE_Row_Filter.EditValue = CULng(Selected_ID)

                ' The confirmation appears only if the update, reload and reselect all completed.
                XtraMessageBox.Show("Ολοκληρώθηκε η ενημέρωση του επιλεγμένου φίλτρου.", "Μήνυμα Ενημέρωσης", MessageBoxButtons.OK, MessageBoxIcon.Information)

            End If

        Catch ex As Exception
            XtraMessageBox.Show("Μη Αναμενόμενο Σφάλμα (BTN_Update_Filter_ItemClick)." & vbCrLf & "Σφάλμα: " & ex.Message & " " & If(ex.InnerException IsNot Nothing, ex.InnerException.ToString, ""), "Μήνυμα Σφάλματος", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try

    End Sub

    ''' <summary>
    ''' Renames the selected saved filter. Only the Name column changes, and the stored filter
    ''' string stays as it was.
    ''' </summary>
    Private Sub BTN_Rename_Filter_ItemClick(sender As Object, e As ItemClickEventArgs) Handles BTN_Rename_Filter.ItemClick
        ' Uses the same selection rule as update: Nothing or "-1" means no entry.
        Try

            'Check if Selected
            If LUE_Row_Filter.EditValue Is Nothing OrElse LUE_Row_Filter.EditValue.ToString = "-1" Then

                ' No prompt is shown when nothing is selected.
                XtraMessageBox.Show("Δεν έχετε επιλέξει φίλτρο.", "Μήνυμα Σφάλματος", MessageBoxButtons.OK, MessageBoxIcon.Error)

            Else

                'Get ID
                Dim Selected_ID As String = LUE_Row_Filter.EditValue.ToString

                'Input New Filter Name
                Dim FilterName_Input As New TextEdit
                ' Returns Nothing on cancel. In that case nothing is written and the selection is
                ' left alone.
                Dim New_Filter_Name As Object = XtraInputBox.Show(New XtraInputBoxArgs With {
                    .Caption = "Μετονομασία Φίλτρου",
                    .Prompt = "Νέο Όνομα Φίλτρου:",
                    .Editor = FilterName_Input,
                    .DefaultButtonIndex = 0
                })

                'Check if escape is pressed
                If New_Filter_Name IsNot Nothing Then

                    'Check Filter Name Length
                    New_Filter_Name = String_Limit(New_Filter_Name.ToString, 50)

                    'Update Config DB 
                    DATABASE_UPDATE("UPDATE [DEM_DB].m0_settings_layout_filters SET Name = '" & EscapeSTR(New_Filter_Name.ToString) & "' WHERE nr01 = '" & Selected_ID & "'")

                    ' The reload refreshes the names shown in the lookup list.
                    Fr_Load_Row_Filters()
                    ' The renamed entry is selected again by its unchanged key.
                    LUE_Row_Filter.EditValue = CULng(Selected_ID)

                    ' Shown only after a rename that was not cancelled and raised no exception.
                    XtraMessageBox.Show("Ολοκληρώθηκε η μετονομασία του επιλεγμένου φίλτρου.", "Μήνυμα Ενημέρωσης", MessageBoxButtons.OK, MessageBoxIcon.Information)

                End If

            End If

        Catch ex As Exception
            ' This handler builds its error text with vbNewLine, where the others use vbCrLf.
            XtraMessageBox.Show("Μη Αναμενόμενο Σφάλμα (BTN_Rename_Filter_ItemClick)." & vbNewLine & "Σφάλμα: " & ex.Message & " " & If(ex.InnerException IsNot Nothing, ex.InnerException.ToString(), ""), "Μήνυμα Σφάλματος", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

#End Region

#Region "Export Grid"

    ''' <summary>
    ''' Exports the whole grid control to .xlsx. When the grid holds more than one view (detail
    ''' lists), a dialog first asks how to export; cancelling it stops the export.
    ''' </summary>
    Private Sub BTN_Export_XLS_ItemClick(sender As Object, e As ItemClickEventArgs) Handles BTN_Export_XLSX.ItemClick

        ' Dialog, export and file-opening errors all end in one warning box.
        Try

            ' Only a missing data source stops the export here. A bound but empty list is still
            ' exported.
            If Me.GV_List.DataSource Is Nothing Then
                ' Passing Me as owner keeps the message box on top of this form.
                XtraMessageBox.Show(Me, "Η λίστα είναι άδεια.", "Μήνυμα Ενημέρωσης", MessageBoxButtons.OK, MessageBoxIcon.Information)
                ' Returning early also skips the save dialog.
                Exit Sub
            End If

            ' MessageControl is the content of the export-mode dialog. Its RDG_Value is read
            ' later, even when the dialog was never shown.
            Dim Msg As New MessageControl

            ' Grid_List.Views counts the main view plus any detail views the grid has created, so
            ' a count above 1 means child lists exist.
            If Grid_List.Views.Count > 1 Then
                ' This look-and-feel object is given only to the dialog, so its Bezier skin does
                ' not affect the rest of the form.
                Dim Look_And_Feel As New DevExpress.LookAndFeel.UserLookAndFeel(Me)
                ' Sets the Bezier skin on the dialog's own look-and-feel object.
                Look_And_Feel.SetSkinStyle(DevExpress.LookAndFeel.SkinStyle.Bezier)
                ' The dialog shows Msg as its content, so the user's choice stays in Msg after it
                ' closes.
                Dim Ask_Export = XtraDialog.Show(Look_And_Feel, Msg, "Εντοπίστηκαν Θυγατρικές Λίστες", MessageBoxButtons.OKCancel)
                ' Any answer other than OK, including closing the window, cancels the export.
                If Ask_Export <> Windows.Forms.DialogResult.OK Then
                    ' Leaves before the save dialog, so no file is created.
                    Exit Sub
                End If
            End If

            'Excel Export
            Dim Save_Dialog As New XtraSaveFileDialog With {
                .Filter = "Excel Documents (.xlsx)|*.xlsx",
                .Title = "Αποθήκευση Αρχείου",
                .InitialDirectory = Environment.GetFolderPath(Environment.SpecialFolder.Desktop)
            }

            ' The file is written whenever a file name is picked. The chosen option only sets the
            ' export mode below.
            If Save_Dialog.ShowDialog = Windows.Forms.DialogResult.OK Then

                ' The sheet name is the only export option set; everything else uses the library
                ' defaults.
                Dim Export_Options As New XlsxExportOptions With {
                    .SheetName = "Δεδομένα Λίστας"
                }
                ' The grid keeps this setting after the export, so later prints and exports of
                ' GV_List also include details.
                Me.GV_List.OptionsPrint.PrintDetails = True 'Show Details

                'Check Export Mode
                If Msg.RDG_Value = "1" Then
                    ' DefaultExportType is a static library setting. The mode chosen here stays in
                    ' force for every later export in the application that relies on the default.
                    DevExpress.Export.ExportSettings.DefaultExportType = DevExpress.Export.ExportType.DataAware
                Else
                    ' Any RDG_Value other than "1", including the one a MessageControl has when
                    ' the dialog was skipped, selects WYSIWYG.
                    DevExpress.Export.ExportSettings.DefaultExportType = DevExpress.Export.ExportType.WYSIWYG
                End If

                ' The export goes through Grid_List, the control, not GV_List, so what gets
                ' written depends on the grid's main view and its details.
                Me.Grid_List.ExportToXlsx(Save_Dialog.FileName, Export_Options)

                ' The success prompt is only offered when the file exists on disk after the
                ' export.
                If Check_File_Exists(Save_Dialog.FileName) Then

                    ' A No answer just ends the handler with the file left in place.
                    Dim Ask = XtraMessageBox.Show("Επιτυχής εξαγωγή δεδομένων." & vbCrLf & "Θέλετε να ανοίξετε το αρχείο ?", "Μήνυμα Επιβεβαίωσης", MessageBoxButtons.YesNo, MessageBoxIcon.Question)

                    If Ask = Windows.Forms.DialogResult.Yes Then
                        ' The path is wrapped in quotes so a name containing spaces reaches the
                        ' shell as one argument, and the file opens in its default application.
                        System.Diagnostics.Process.Start("""" & Save_Dialog.FileName & """")
                    End If

                End If


            End If

        Catch ex As Exception
            ' Failures get a Warning icon, not the Error icon used in the filter handlers.
            XtraMessageBox.Show("Σφάλμα κατά την εξαγωγή δεδομένων." & vbCrLf & vbCrLf & "Σφάλμα: " & ex.Message, "Μήνυμα Σφάλματος", MessageBoxButtons.OK, MessageBoxIcon.Warning)
        End Try

    End Sub

    ''' <summary>
    ''' Exports GV_List to a single .docx file, keeping row heights, then offers to open it.
    ''' </summary>
    Private Sub BTN_Export_DOCX_ItemClick(sender As Object, e As ItemClickEventArgs) Handles BTN_Export_DOCX.ItemClick

        ' Covers the save dialog, the export and the open step.
        Try

            ' Uses the same data-source guard as the Excel export.
            If Me.GV_List.DataSource Is Nothing Then
                ' Shown instead of the save dialog.
                XtraMessageBox.Show(Me, "Η λίστα είναι άδεια.", "Μήνυμα Ενημέρωσης", MessageBoxButtons.OK, MessageBoxIcon.Information)
                ' Nothing is exported.
                Exit Sub
            End If

            'Word Export
            Dim Save_Dialog2 As New XtraSaveFileDialog With {
                .Filter = "Word Documents (.docx)|*.docx",
                .Title = "Αποθήκευση Αρχείου",
                .InitialDirectory = Environment.GetFolderPath(Environment.SpecialFolder.Desktop)
            }

            ' Cancelling the dialog skips the export without any message.
            If Save_Dialog2.ShowDialog = Windows.Forms.DialogResult.OK Then

                ' SingleFile mode writes the whole grid into one document.
                Dim DOCX_options As New DocxExportOptions With {
                    .ExportMode = DocxExportMode.SingleFile,
                    .KeepRowHeight = True
                }

                ' Unlike the Excel export, this goes through the view, not the grid control.
                Me.GV_List.ExportToDocx(Save_Dialog2.FileName, DOCX_options)

                ' Success is judged only by whether the file exists afterwards.
                If Check_File_Exists(Save_Dialog2.FileName) Then

                    ' Owned by Me so it stays above this form.
                    Dim Ask = XtraMessageBox.Show(Me, "Επιτυχής εξαγωγή δεδομένων." & vbCrLf & "Θέλετε να ανοίξετε το αρχείο ?", "Μήνυμα Επιβεβαίωσης", MessageBoxButtons.YesNo, MessageBoxIcon.Question)

                    ' Only Yes opens the file.
                    If Ask = Windows.Forms.DialogResult.Yes Then
                        ' Opens the file in its default application.
                        System.Diagnostics.Process.Start("""" & Save_Dialog2.FileName & """")
                    End If

                End If

            End If

        Catch ex As Exception
            ' Shows the same warning text as the other exports.
            XtraMessageBox.Show(Me, "Σφάλμα κατά την εξαγωγή δεδομένων." & vbCrLf & vbCrLf & "Σφάλμα: " & ex.Message, "Μήνυμα Σφάλματος", MessageBoxButtons.OK, MessageBoxIcon.Warning)
        End Try

    End Sub

    ''' <summary>
    ''' Exports GV_List to PDF with default options, then offers to open the file.
    ''' </summary>
    Private Sub BTN_Export_PDF_ItemClick(sender As Object, e As ItemClickEventArgs) Handles BTN_Export_PDF.ItemClick

        ' Covers all steps of the PDF export.
        Try

            ' Uses the same data-source guard as the other exports.
            If Me.GV_List.DataSource Is Nothing Then
                ' Shown instead of the save dialog.
                XtraMessageBox.Show(Me, "Η λίστα είναι άδεια.", "Μήνυμα Ενημέρωσης", MessageBoxButtons.OK, MessageBoxIcon.Information)
                ' Nothing is exported.
                Exit Sub
            End If

            'PDF Export
            Dim Save_Dialog3 As New XtraSaveFileDialog With {
                .Filter = "PDF Documents (.pdf)|*.pdf",
                .Title = "Αποθήκευση Αρχείου",
                .InitialDirectory = Environment.GetFolderPath(Environment.SpecialFolder.Desktop)
            }

            ' Cancelling the dialog skips the export silently.
            If Save_Dialog3.ShowDialog = Windows.Forms.DialogResult.OK Then

                ' No export options are passed, so the library's PDF defaults apply.
                Me.GV_List.ExportToPdf(Save_Dialog3.FileName)
                ' The success prompt depends on the file being present.
                If Check_File_Exists(Save_Dialog3.FileName) Then

                    ' Asks whether to open the exported file.
                    Dim Ask = XtraMessageBox.Show(Me, "Επιτυχής εξαγωγή δεδομένων." & vbCrLf & "Θέλετε να ανοίξετε το αρχείο ?", "Μήνυμα Επιβεβαίωσης", MessageBoxButtons.YesNo, MessageBoxIcon.Question)

                    ' Only Yes opens the file.
                    If Ask = Windows.Forms.DialogResult.Yes Then
                        ' The quoted path is handed to the shell so the file opens in its default
                        ' application.
                        System.Diagnostics.Process.Start("""" & Save_Dialog3.FileName & """")

                    End If

                End If


            End If

        Catch ex As Exception
            ' Shows the same warning text as the other exports.
            XtraMessageBox.Show(Me, "Σφάλμα κατά την εξαγωγή δεδομένων." & vbCrLf & vbCrLf & "Σφάλμα: " & ex.Message, "Μήνυμα Σφάλματος", MessageBoxButtons.OK, MessageBoxIcon.Warning)
        End Try

    End Sub
#End Region

#Region "Column Options"

    ''' <summary>
    ''' When the ribbon's menu opens over a quick-access toolbar item, hides every link whose
    ''' caption matches the localized "add to Quick Access Toolbar" text. Matching on the localized
    ''' string keeps this working under any active bar localizer.
    ''' </summary>
    Private Sub RibbonControl1_ShowCustomizationMenu(sender As Object, e As RibbonCustomizationMenuEventArgs) Handles RibbonControl1.ShowCustomizationMenu

        ' Any exception is swallowed, so the menu still opens unchanged.
        Try
            ' Other hit locations leave the menu untouched.
            If e.HitInfo.HitTest = RibbonHitTest.QuickToolbarItem Then
                ' Each link's visibility is set, not only the matching one, so the other links are
                ' set back to visible.
                For Each link As BarItemLink In e.CustomizationMenu.ItemLinks
                    ' Compares the link caption with the localized text of the add item.
                    link.Visible = Not link.Caption = BarLocalizer.Active.GetLocalizedString(BarString.AddQuickAccessToolbarItem)
                Next link
            End If
        Catch ex As Exception
        End Try

    End Sub

    ''' <summary>
    ''' Inside the column customization form, paints a band header with the band's own header back
    ''' colour when one is set. AllowColoring is required for the custom colour to show instead of
    ''' the skin's.
    ''' </summary>
    Private Sub GV_List_CustomDrawBandHeader(sender As Object, e As BandHeaderCustomDrawEventArgs) Handles GV_List.CustomDrawBandHeader

        ' Drawing errors are swallowed, and the header falls back to default painting.
        Try
            ' Band headers that have no back colour of their own keep the default look.
            If e.Info.CustomizationForm AndAlso (e.Band IsNot Nothing And e.Band.AppearanceHeader.BackColor <> Color.Empty) Then
                ' Copies the band's own header colour onto the drawn header.
                e.Appearance.BackColor = e.Band.AppearanceHeader.BackColor
                ' Lets the skin paint the header with the colour set above.
                e.Info.AllowColoring = True
            End If
        Catch ex As Exception
        End Try

    End Sub

    ''' <summary>
    ''' Does the same as the band handler, but for column headers shown in the customization form.
    ''' </summary>
    Private Sub GV_List_CustomDrawColumnHeader(sender As Object, e As ColumnHeaderCustomDrawEventArgs) Handles GV_List.CustomDrawColumnHeader

        ' Drawing errors are swallowed, and the header keeps its default look.
        Try
            ' Column headers without their own back colour keep the default look.
            If e.Info.CustomizationForm AndAlso (e.Column IsNot Nothing And e.Column.AppearanceHeader.BackColor <> Color.Empty) Then
                ' Copies the column's own header colour onto the drawn header.
                e.Appearance.BackColor = e.Column.AppearanceHeader.BackColor
                ' Lets the skin paint the header with that colour.
                e.Info.AllowColoring = True
            End If
        Catch ex As Exception
        End Try

    End Sub

    ''' <summary>
    ''' Recolours the filter panel every time it is drawn. No exception handling is needed because
    ''' only appearance properties are assigned.
    ''' </summary>
    Private Sub GV_List_CustomDrawFilterPanel(sender As Object, e As DevExpress.XtraGrid.Views.Base.CustomDrawObjectEventArgs) Handles GV_List.CustomDrawFilterPanel
        ' The filter panel shows only while the list is filtered; these colours make that stand out.
        e.Appearance.BackColor = Color.LightYellow
        ' The foreground colour is set along with the back colour so the text stays readable on
        ' the light background.
        e.Appearance.ForeColor = Color.Blue
    End Sub

    ''' <summary>
    ''' Replaces the row context menu with copy commands and, for the view named "View_Main", adds
    ''' image add, edit and remove commands. In that view's column header menu it removes the
    ''' remove-column and show-columns-dialog items.
    ''' </summary>
    Private Sub GV_List_PopupMenuShowing(sender As Object, e As PopupMenuShowingEventArgs) Handles GV_List.PopupMenuShowing

        ' View is Nothing when the sender is not a GridView, and then reading View.Name below
        ' raises an exception that the Catch swallows.
        Dim View As GridView = TryCast(sender, GridView)

        ' Any exception leaves the menu as it stood at that point.
        Try

            ' Only a right-click on a real data cell qualifies: a non-null column and a row handle
            ' of 0 or more, which excludes group and special rows.
            If e.MenuType = GridMenuType.Row AndAlso e.HitInfo.Column IsNot Nothing AndAlso e.HitInfo.RowHandle > -1 Then
                ' The default row menu is cleared, so only the items added below appear.
                e.Menu.Items.Clear()

                ' The check item's state comes from Copy_Headers_Enabled at the moment the menu
                ' opens, and OnHeaders_Enabled_ItemCheck handles toggling it.
                e.Menu.Items.Add(New DXMenuCheckItem("Ενεργοποίηση Κεφαλίδων", Copy_Headers_Enabled, My.Resources.grid_16x16, AddressOf OnHeaders_Enabled_ItemCheck))
                ' Adds the plain-text copy command.
                e.Menu.Items.Add(New DXMenuItem("Αντιγραφή", AddressOf OnCopy_PainText_ItemClick, My.Resources.copy_16x16))
                ' Adds the formatted copy command.
                e.Menu.Items.Add(New DXMenuItem("Αντιγραφή (Formated)", AddressOf OnCopy_Formated_ItemClick, My.Resources.copy_16x16))

                ' The view's Name decides which extra items are offered.
                Dim grid As String = View.Name.ToString
                ' The image commands are offered only in the view named "View_Main".
                If grid = "View_Main" Then
                    ' BeginGroup puts a separator between the copy items and the image items.
                    e.Menu.Items.Add(New DXMenuItem("Προσθήκη Εικόνας", AddressOf On_add_GV_List, My.Resources.add_16x16) With {.BeginGroup = True})
                    ' Adds the edit-image command.
                    e.Menu.Items.Add(New DXMenuItem("Διαχείριση Εικόνας", AddressOf On_Edit_GV_List, My.Resources.edit_16x16))
                    ' Adds the remove-image command.
                    e.Menu.Items.Add(New DXMenuItem("Διαγραφή Εικόνας", AddressOf On_Remove_GV_List, My.Resources.remove_16x16))
                End If


            End If

            ' Column header menus keep their default items, apart from the two removed below.
            If e.MenuType = GridMenuType.Column Then

                ' The same name check limits the removals to "View_Main".
                Dim grid As String = View.Name.ToString
                ' Views with other names keep their full column menu.
                If grid = "View_Main" Then

                    ' Removes the remove-column item.
                    e.Menu.Remove(GridStringId.MenuColumnRemoveColumn)
                    ' Removes the item that opens the columns dialog.
                    e.Menu.Remove(GridStringId.MenuColumnShowColumnsDialog)

                End If


            End If

        Catch ex As Exception
        End Try


    End Sub

    ''' <summary>
    ''' Runs each time the column customization form opens, setting its back colour and title.
    ''' </summary>
    Private Sub GV_List_ShowCustomizationForm(sender As Object, e As EventArgs) Handles GV_List.ShowCustomizationForm

        ' The form exists only while it is shown, so its colour is set in this event.
        Me.GV_List.CustomizationForm.BackColor = Color.LightYellow
        ' Gives the form its window title.
        Me.GV_List.CustomizationForm.Text = "Διαχείριση Στηλών"

    End Sub

#End Region

End Class
