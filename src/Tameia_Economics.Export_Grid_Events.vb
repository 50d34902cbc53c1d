' Manages the list grid's saved row filters, exports it to Excel, Word and PDF files, and adjusts
' ribbon and grid menus and colours. Saved filters are rows in m0_settings_layout_filters, tagged
' with MainForm.Username and this form's Name. Each save, update, rename or delete writes to that
' table, calls Fr_Load_Row_Filters to rebuild the lookup's source, and then re-selects a key in
' LUE_Row_Filter. Selecting a key triggers LUE_Row_Filter_EditValueChanged, which copies that
' row's stored filter text into GV_List. The three export handlers follow one path: check that the
' view has a data source, ask for a path, export, then offer to open the file if it exists.
Imports DevExpress.XtraEditors
Imports DevExpress.XtraPrinting
Partial Public Class Tameia_Economics
    Inherits DevExpress.XtraEditors.XtraForm

#Region "Filter"

    ''' <summary>
    ''' Applies the selected saved filter. A null EditValue clears filtering. Otherwise the lookup's
    ''' data-source row for that key is fetched, and its "Filter" column text becomes the view's
    ''' ActiveFilterString. If the key has no row in the source, the cast yields Nothing and
    ''' indexing it throws, so the error is shown in the message box below.
    ''' </summary>
    Private Sub LUE_Row_Filter_EditValueChanged(sender As Object, e As EventArgs) Handles LUE_Row_Filter.EditValueChanged
        Try
            If LUE_Row_Filter.EditValue Is Nothing Then
                ' Assigning Nothing removes all active filtering, so clearing the lookup shows
                ' every row again.
                GV_List.ActiveFilterString = Nothing

                Exit Sub
            End If

            ' The key here is the same "Κωδ." value that the save handler assigns to EditValue,
            ' and it is nr01 in the database, so it locates the matching source row.
            Dim DRV_Search_Result As DataRowView = CType(REP_LUE_Row_Filter.GetDataSourceRowByKeyValue(LUE_Row_Filter.EditValue), DataRowView)
            GV_List.ActiveFilterString = DRV_Search_Result("Filter").ToString()
        Catch ex As Exception
            DevExpress.XtraEditors.XtraMessageBox.Show(Me, "Μη Αναμενόμενο Σφάλμα (LUE_Row_Filter_EditValueChanged).
Σφάλμα: " & ex.Message & " " & If(ex.InnerException IsNot Nothing, ex.InnerException.ToString(), ""),
"Μήνυμα Σφάλματος", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub
    ''' <summary>
    ''' Stores the view's current filter as a new named row. If no filter is set, an error is shown
    ''' and no dialog opens. If the input box is cancelled, nothing is written. After the insert,
    ''' the lookup is reloaded and the newest row with that name is selected.
    ''' </summary>
    Private Sub BTN_Save_Filter_ItemClick(sender As Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles BTN_Save_Filter.ItemClick
        Try
            ' An empty ActiveFilterString means the grid is unfiltered, so there is nothing to
            ' save.
            If Not GV_List.ActiveFilterString.ToString() = "" Then
                Dim TXT_New_Filter_Name As New DevExpress.XtraEditors.TextEdit
                ' DefaultButtonIndex 0 makes the first button the default, so pressing Enter
                ' confirms the typed name.
                Dim BOX_New_Filter_Name = New XtraInputBoxArgs With {.Caption = "Νέο Φίλτρο", .Prompt = "Όνομα Φίλτρου:", .Editor = TXT_New_Filter_Name, .DefaultButtonIndex = 0}
                ' The result is Nothing when the box is cancelled, and the check below uses that
                ' to skip saving.
                Dim Filter_Name As Object = XtraInputBox.Show(BOX_New_Filter_Name)
                If Not Filter_Name Is Nothing Then
                    'new Filter
                    Filter_Name = String_Limit(Filter_Name.ToString, 50)
                    ' The name and the filter text go through EscapeSTR before being placed inside
                    ' the quoted literals. User and Form_Name tag the row with the current user
                    ' and this form's Name.
                    DATABASE_UPDATE("INSERT INTO [DEM_DB].m0_settings_layout_filters (User, Form_Name, Type, Name, Value) VALUES (
'" & MainForm.Username & "', 
'" & Me.Name & "', 
'Filter', 
'" & EscapeSTR(Filter_Name.ToString) & "', 
'" & EscapeSTR(GV_List.ActiveFilterString) & "')")

                    'Update Data
                    Fr_Load_Row_Filters()
                    ' Names are not checked for uniqueness, so of the rows with this name the one
                    ' with the highest key, the newest, is taken.
                    Dim FLTR_New_Row As DataRowView = Newest_Filter_Row(TMP_DataSet.Tables("Filters"), Filter_Name)
                    ' The key is converted with CULng before it is assigned. Selecting it makes
                    ' the lookup show the newly saved filter as current.
                    LUE_Row_Filter.EditValue = CULng(FLTR_New_Row("Κωδ."))
                    DevExpress.XtraEditors.XtraMessageBox.Show(Me, "Το νέο φίλτρο αποθηκεύτηκε επιτυχώς.", "Μήνυμα Ενημέρωσης", MessageBoxButtons.OK, MessageBoxIcon.Information)

                End If
            Else
                DevExpress.XtraEditors.XtraMessageBox.Show(Me, "Δεν έχετε ορίσει κανένα φίλτρο.", "Μήνυμα Σφάλματος", MessageBoxButtons.OK, MessageBoxIcon.Error)

            End If
        Catch ex As Exception
            DevExpress.XtraEditors.XtraMessageBox.Show(Me, "Μη Αναμενόμενο Σφάλμα (BTN_Save_Filter_ItemClick).
Σφάλμα: " & ex.Message & " " & If(ex.InnerException IsNot Nothing, ex.InnerException.ToString(), ""),
"Μήνυμα Σφάλματος", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub
    ''' <summary>
    ''' Deletes the selected saved filter after a Yes/No confirmation that names it from the "Όνομα
    ''' Φίλτρου" column. The row is matched on nr01 using the lookup's EditValue. After deleting,
    ''' the grid's column filters are cleared and the lookup is reloaded. Unlike update and rename,
    ''' a key of "-1" is not rejected here.
    ''' </summary>
    Private Sub BTN_Delete_Filter_ItemClick(sender As Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles BTN_Delete_Filter.ItemClick
        Try
            If LUE_Row_Filter.EditValue Is Nothing Then
                DevExpress.XtraEditors.XtraMessageBox.Show(Me, "Δεν έχετε επιλέξει φίλτρο προς διαγραφή", "Μήνυμα Σφάλματος", MessageBoxButtons.OK, MessageBoxIcon.Error)
                Exit Sub
            End If

            ' The same source-row lookup used when applying a filter. A key missing from the
            ' source makes DSOURCE Nothing, and the next line throws into the catch.
            Dim DSOURCE As DataRowView = CType(REP_LUE_Row_Filter.GetDataSourceRowByKeyValue(LUE_Row_Filter.EditValue), DataRowView)
            Dim DNAME As String = DSOURCE("Όνομα Φίλτρου").ToString()
            Dim Result = DevExpress.XtraEditors.XtraMessageBox.Show(Me, "Θέλετε να διαγράψετε το φίλτρο [" & DNAME & "] ?", "Μήνυμα Επιβεβαίωσης",
                                                                MessageBoxButtons.YesNo, MessageBoxIcon.Question)
            ' Only an explicit Yes deletes. No, or closing the box, leaves the table untouched.
            If Result = Windows.Forms.DialogResult.Yes Then
                DATABASE_DELETE("DELETE FROM [DEM_DB].m0_settings_layout_filters WHERE nr01 = '" & LUE_Row_Filter.EditValue.ToString() & "'")
                ' Clearing the column filters drops the filter that came from the deleted row, so
                ' the grid no longer shows a filter that has no saved entry.
                GV_List.ClearColumnsFilter()
                Fr_Load_Row_Filters()

            End If
        Catch ex As Exception
            DevExpress.XtraEditors.XtraMessageBox.Show(Me, "Μη Αναμενόμενο Σφάλμα (BTN_Delete_Filter_ItemClick).
Σφάλμα: " & ex.Message & " " & If(ex.InnerException IsNot Nothing, ex.InnerException.ToString(), ""),
"Μήνυμα Σφάλματος", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub
    ''' <summary>
    ''' Overwrites the stored Value of the selected filter with the view's current
    ''' ActiveFilterString and leaves its name unchanged. No selection, or a key of "-1", is
    ''' rejected first. For example, with key 12 selected, the row with nr01 = '12' gets the current
    ''' filter text, the lookup reloads, and 12 is selected again.
    ''' </summary>
    Private Sub BTN_Update_Filter_ItemClick(sender As Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles BTN_Update_Filter.ItemClick
        Try
            If LUE_Row_Filter.EditValue Is Nothing OrElse LUE_Row_Filter.EditValue.ToString = "-1" Then
                DevExpress.XtraEditors.XtraMessageBox.Show(Me, "Δεν έχετε επιλέξει φίλτρο.", "Μήνυμα Σφάλματος", MessageBoxButtons.OK, MessageBoxIcon.Error)
                Exit Sub
            End If

            ' The key is captured as a string before the reload, so the same key can be
            ' re-selected afterwards and used in the WHERE clause.
            Dim DCode As String = LUE_Row_Filter.EditValue.ToString()
            DATABASE_UPDATE("UPDATE [DEM_DB].m0_settings_layout_filters SET 
Value = '" & EscapeSTR(GV_List.ActiveFilterString) & "' WHERE nr01 = '" & DCode & "'")
            ' The reload has to come before re-selecting, so the lookup's source contains the
            ' updated row when key DCode is assigned.
            Fr_Load_Row_Filters()

            ' Re-selecting the key converts the string back with CULng, matching how the save
            ' handler assigns keys.
            LUE_Row_Filter.EditValue = CULng(DCode)
            DevExpress.XtraEditors.XtraMessageBox.Show(Me, "Ολοκληρώθηκε η ενημέρωση του επιλεγμένου φίλτρου.",
                                                                    "Μήνυμα Ενημέρωσης", MessageBoxButtons.OK, MessageBoxIcon.Information)
        Catch ex As Exception
            DevExpress.XtraEditors.XtraMessageBox.Show(Me, "Μη Αναμενόμενο Σφάλμα (BTN_Update_Filter_ItemClick).
Σφάλμα: " & ex.Message & " " & If(ex.InnerException IsNot Nothing, ex.InnerException.ToString(), ""),
"Μήνυμα Σφάλματος", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub
    ''' <summary>
    ''' Renames the selected filter through an input box, using the same guards as the update
    ''' handler (no selection or "-1"). Only the Name column changes. Cancelling the box leaves
    ''' everything as it was. Afterwards the lookup is reloaded and the same key is re-selected.
    ''' </summary>
    Private Sub BTN_Rename_Filter_ItemClick(sender As Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles BTN_Rename_Filter.ItemClick
        Try
            If LUE_Row_Filter.EditValue Is Nothing OrElse LUE_Row_Filter.EditValue.ToString = "-1" Then
                DevExpress.XtraEditors.XtraMessageBox.Show(Me, "Δεν έχετε επιλέξει φίλτρο.", "Μήνυμα Σφάλματος", MessageBoxButtons.OK, MessageBoxIcon.Error)
                Exit Sub
            End If
            Dim DCode As String = LUE_Row_Filter.EditValue.ToString()

            Dim TXT_New_Filter_Name As New DevExpress.XtraEditors.TextEdit
            Dim BOX_New_Filter_Name = New XtraInputBoxArgs With {.Caption = "Μετονομασία Φίλτρου", .Prompt = "Νέο Όνομα Φίλτρου:", .Editor = TXT_New_Filter_Name, .DefaultButtonIndex = 0}
            ' A cancelled box returns Nothing, which skips the rename below.
            Dim Filter_Name As Object = XtraInputBox.Show(BOX_New_Filter_Name)
            If Not Filter_Name Is Nothing Then
                'Rename Filter
                Filter_Name = String_Limit(Filter_Name.ToString, 50)
                ' The stored filter Value is not touched, so the renamed entry applies exactly the
                ' same filter as before.
                DATABASE_UPDATE("UPDATE [DEM_DB].m0_settings_layout_filters SET Name = '" & EscapeSTR(Filter_Name.ToString) & "' WHERE nr01 = '" & DCode & "'")

                'Update Data
                Fr_Load_Row_Filters()
                LUE_Row_Filter.EditValue = CULng(DCode)
                DevExpress.XtraEditors.XtraMessageBox.Show(Me, "Ολοκληρώθηκε η μετονομασία του επιλεγμένου φίλτρου.",
                                                                        "Μήνυμα Ενημέρωσης", MessageBoxButtons.OK, MessageBoxIcon.Information)

            End If
        Catch ex As Exception
            DevExpress.XtraEditors.XtraMessageBox.Show("Μη Αναμενόμενο Σφάλμα (BTN_Rename_Filter_ItemClick)." & vbNewLine & "Σφάλμα: " & ex.Message & " " & If(ex.InnerException IsNot Nothing, ex.InnerException.ToString(), ""), "Μήνυμα Σφάλματος", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

#End Region

#Region "Toolbar Buttons"
    ''' <summary>
    ''' Exports the whole grid control to an .xlsx file. If the grid holds more than one view, a
    ''' dialog titled "child lists detected" shows MessageControl, and anything but OK aborts. Its
    ''' RDG_Value then chooses a data-aware export for "1" and WYSIWYG otherwise. When the dialog is
    ''' not shown, the choice comes from MSG_Control's initial RDG_Value.
    ''' </summary>
    Private Sub BTN_Export_XLS_ItemClick(sender As Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles BTN_Export_XLSX.ItemClick
        Try
            If GV_List.DataSource Is Nothing Then
                DevExpress.XtraEditors.XtraMessageBox.Show(Me, "Η λίστα είναι άδεια.", "Μήνυμα Ενημέρωσης",
                                                           MessageBoxButtons.OK, MessageBoxIcon.Information)
                Exit Sub
            End If

            Dim MSG_Control = New MessageControl
            ' More than one view in the grid's Views collection is what triggers the choice
            ' dialog.
            If Grid_List.Views.Count > 1 Then
                ' A separate UserLookAndFeel gives only this dialog the Bezier skin and leaves the
                ' form's own look unchanged.
                Dim Skin_User = New DevExpress.LookAndFeel.UserLookAndFeel(Me)
                Skin_User.SetSkinStyle(DevExpress.LookAndFeel.SkinStyle.Bezier)
                If DevExpress.XtraEditors.XtraDialog.Show(Skin_User, MSG_Control, "Εντοπίστηκαν Θυγατρικές Λίστες", MessageBoxButtons.OKCancel) <> Windows.Forms.DialogResult.OK Then
                    Exit Sub
                End If
            End If

            Dim DialogSave As XtraSaveFileDialog = New XtraSaveFileDialog()
            ' The filter restricts the dialog to .xlsx, matching the ExportToXlsx call below.
            DialogSave.Filter = "Excel Documents (.xlsx)|*.xlsx"
            DialogSave.Title = "Αποθήκευση Αρχείου"
            DialogSave.InitialDirectory = System.Environment.GetFolderPath(Environment.SpecialFolder.Desktop)
            Dim Save_File_Dialog = DialogSave
            If Save_File_Dialog.ShowDialog() = Windows.Forms.DialogResult.OK Then
                ' The sheet name is fixed, so every exported workbook names its data sheet the
                ' same way.
                Dim Xlsx_Options = New XlsxExportOptions() With {.SheetName = "Δεδομένα Λίστας"}
                If MSG_Control.RDG_Value = "1" Then
                    ' DefaultExportType is a shared static setting. The mode chosen here stays in
                    ' effect for later exports anywhere in the application until it is set again.
                    DevExpress.Export.ExportSettings.DefaultExportType = DevExpress.Export.ExportType.DataAware
                Else
                    DevExpress.Export.ExportSettings.DefaultExportType = DevExpress.Export.ExportType.WYSIWYG
                End If
                ' This exports Grid_List, the grid control, while the Word and PDF handlers export
                ' only the view GV_List.
                Grid_List.ExportToXlsx(Save_File_Dialog.FileName, Xlsx_Options)
                'Open File Prompt
                If Check_File_Exists(Save_File_Dialog.FileName) Then
                    Dim Result = DevExpress.XtraEditors.XtraMessageBox.Show("Επιτυχής εξαγωγή δεδομένων." & vbNewLine & "Θέλετε να ανοίξετε το αρχείο ?", "Μήνυμα Επιβεβαίωσης",
                                                                            MessageBoxButtons.YesNo, MessageBoxIcon.Question)
                    If Result = Windows.Forms.DialogResult.Yes Then
                        ' The path is wrapped in double quotes (Chr(34)) and handed to
                        ' Process.Start to open with the program associated with .xlsx.
                        System.Diagnostics.Process.Start(Chr(34) & Save_File_Dialog.FileName & Chr(34))
                    End If
                End If
            End If
        Catch ex As Exception
            ' Export failures show only ex.Message, as a warning, not the inner exception detail
            ' the filter handlers include.
            DevExpress.XtraEditors.XtraMessageBox.Show("Σφάλμα κατά την εξαγωγή δεδομένων." & vbNewLine & vbNewLine & "Σφάλμα: " & ex.Message,
                                                       "Μήνυμα Σφάλματος", MessageBoxButtons.OK, MessageBoxIcon.Warning)
        End Try
    End Sub
    ''' <summary>
    ''' Exports GV_List to a single .docx file and keeps row heights. It uses the same empty-source
    ''' guard, save dialog and open-file prompt as the Excel export, but has no child-list dialog or
    ''' export-type setting.
    ''' </summary>
    Private Sub BTN_Export_DOCX_ItemClick(sender As Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles BTN_Export_DOCX.ItemClick
        Try
            If GV_List.DataSource Is Nothing Then
                DevExpress.XtraEditors.XtraMessageBox.Show(Me, "Η λίστα είναι άδεια.", "Μήνυμα Ενημέρωσης",
                                                           MessageBoxButtons.OK, MessageBoxIcon.Information)
                Exit Sub
            End If

            Dim DialogSave As XtraSaveFileDialog = New XtraSaveFileDialog()
            DialogSave.Filter = "Word Documents (.docx)|*.docx"
            DialogSave.Title = "Αποθήκευση Αρχείου"
            DialogSave.InitialDirectory = System.Environment.GetFolderPath(Environment.SpecialFolder.Desktop)
            Dim Save_File_Dialog = DialogSave
            If Save_File_Dialog.ShowDialog() = Windows.Forms.DialogResult.OK Then
                ' SingleFile writes every page into one document, and KeepRowHeight keeps the
                ' grid's row heights in the output.
                Dim DOCX_Options = New DocxExportOptions With {.ExportMode = DocxExportMode.SingleFile, .KeepRowHeight = True}
                GV_List.ExportToDocx(Save_File_Dialog.FileName, DOCX_Options)
                'Open File Prompt
                If Check_File_Exists(Save_File_Dialog.FileName) Then
                    Dim Result = DevExpress.XtraEditors.XtraMessageBox.Show(Me, "Επιτυχής εξαγωγή δεδομένων." & vbNewLine & "Θέλετε να ανοίξετε το αρχείο ?", "Μήνυμα Επιβεβαίωσης",
                                                                            MessageBoxButtons.YesNo, MessageBoxIcon.Question)
                    If Result = Windows.Forms.DialogResult.Yes Then
                        System.Diagnostics.Process.Start(Chr(34) & Save_File_Dialog.FileName & Chr(34))
                    End If
                End If
            End If
        Catch ex As Exception
            DevExpress.XtraEditors.XtraMessageBox.Show(Me, "Σφάλμα κατά την εξαγωγή δεδομένων." & vbNewLine & vbNewLine & "Σφάλμα: " & ex.Message,
                                                       "Μήνυμα Σφάλματος", MessageBoxButtons.OK, MessageBoxIcon.Warning)
        End Try
    End Sub
    ''' <summary>
    ''' Exports GV_List to PDF with default options, following the same guard, save dialog and open
    ''' prompt as the other exports.
    ''' </summary>
    Private Sub BTN_Export_PDF_ItemClick(sender As Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles BTN_Export_PDF.ItemClick
        Try
            If GV_List.DataSource Is Nothing Then
                DevExpress.XtraEditors.XtraMessageBox.Show(Me, "Η λίστα είναι άδεια.", "Μήνυμα Ενημέρωσης",
                                                           MessageBoxButtons.OK, MessageBoxIcon.Information)
                Exit Sub
            End If

            Dim DialogSave As XtraSaveFileDialog = New XtraSaveFileDialog()
            DialogSave.Filter = "PDF Documents (.pdf)|*.pdf"
            DialogSave.Title = "Αποθήκευση Αρχείου"
            DialogSave.InitialDirectory = System.Environment.GetFolderPath(Environment.SpecialFolder.Desktop)
            Dim Save_File_Dialog = DialogSave
            If Save_File_Dialog.ShowDialog() = Windows.Forms.DialogResult.OK Then
                ' No options are passed, so the PDF layout is whatever the view's default print
                ' settings produce.
                GV_List.ExportToPdf(Save_File_Dialog.FileName)
                'Open File Prompt
                If Check_File_Exists(Save_File_Dialog.FileName) Then
                    Dim Result = DevExpress.XtraEditors.XtraMessageBox.Show(Me, "Επιτυχής εξαγωγή δεδομένων." & vbNewLine & "Θέλετε να ανοίξετε το αρχείο ?", "Μήνυμα Επιβεβαίωσης",
                                                                            MessageBoxButtons.YesNo, MessageBoxIcon.Question)
                    If Result = Windows.Forms.DialogResult.Yes Then
                        System.Diagnostics.Process.Start(Chr(34) & Save_File_Dialog.FileName & Chr(34))
                    End If
                End If
            End If
        Catch ex As Exception
            DevExpress.XtraEditors.XtraMessageBox.Show(Me, "Σφάλμα κατά την εξαγωγή δεδομένων." & vbNewLine & vbNewLine & "Σφάλμα: " & ex.Message,
                                                       "Μήνυμα Σφάλματος", MessageBoxButtons.OK, MessageBoxIcon.Warning)
        End Try
    End Sub
    ''' <summary>
    ''' Hides the "New Group" command from the ribbon's customization menu when a page is
    ''' right-clicked. The caption is compared with the library's localized string, so the match
    ''' holds in whatever UI language is active. Any exception is swallowed and the menu shows
    ''' unchanged.
    ''' </summary>
    Private Sub RibbonControl1_ShowCustomizationMenu(sender As Object, e As DevExpress.XtraBars.Ribbon.RibbonCustomizationMenuEventArgs) Handles RibbonControl1.ShowCustomizationMenu
        Try
            If e.HitInfo.HitTest = DevExpress.XtraBars.Ribbon.ViewInfo.RibbonHitTest.Page Then
                For Each itemLink As DevExpress.XtraBars.BarItemLink In e.CustomizationMenu.ItemLinks
                    ' Visible becomes False only for the item whose caption equals the localized
                    ' NewGroup text. Every other item stays visible.
                    itemLink.Visible = (itemLink.Caption <> DevExpress.XtraBars.Localization.BarLocalizer.Active.GetLocalizedString(DevExpress.XtraBars.Localization.BarString.NewGroup))
                Next itemLink
            End If
        Catch ex As Exception
        End Try
    End Sub

#End Region

#Region "Grid_List Events"
    ''' <summary>
    ''' In the column-customization form only, a band header that has its own header back colour is
    ''' drawn with that colour. AllowColoring lets the skin painter honour it. Exceptions are
    ''' swallowed, so a failed check just draws the default header.
    ''' </summary>
    Private Sub GV_List_CustomDrawBandHeader(sender As Object, e As DevExpress.XtraGrid.Views.BandedGrid.BandHeaderCustomDrawEventArgs) Handles GV_List.CustomDrawBandHeader
        Try
            ' Bands without a custom back colour keep Color.Empty and fall through to the skin's
            ' default drawing.
            If e.Info.CustomizationForm AndAlso (e.Band IsNot Nothing And e.Band.AppearanceHeader.BackColor <> Color.Empty) Then
                e.Appearance.BackColor = e.Band.AppearanceHeader.BackColor
                e.Info.AllowColoring = True
            End If
        Catch ex As Exception

        End Try
    End Sub
    ''' <summary>
    ''' Same rule as the band handler, applied to column headers: a column's custom header colour is
    ''' shown inside the customization form.
    ''' </summary>
    Private Sub GV_List_CustomDrawColumnHeader(sender As Object, e As DevExpress.XtraGrid.Views.Grid.ColumnHeaderCustomDrawEventArgs) Handles GV_List.CustomDrawColumnHeader
        Try
            If e.Info.CustomizationForm AndAlso (e.Column IsNot Nothing And e.Column.AppearanceHeader.BackColor <> Color.Empty) Then
                e.Appearance.BackColor = e.Column.AppearanceHeader.BackColor
                e.Info.AllowColoring = True
            End If
        Catch ex As Exception

        End Try
    End Sub

    Private Sub GV_List_CustomDrawFilterPanel(sender As Object, e As DevExpress.XtraGrid.Views.Base.CustomDrawObjectEventArgs) Handles GV_List.CustomDrawFilterPanel
        ' The filter panel shows only while the list is filtered; these colours make that stand out.
        e.Appearance.BackColor = Color.LightYellow
        e.Appearance.ForeColor = Color.Blue
    End Sub
    ''' <summary>
    ''' Rebuilds the context menu for the view that raised the event. On a data cell, the default
    ''' items are replaced with a header toggle and two copy commands, and the view named
    ''' "View_Main" also gets add, edit and remove actions. On that view's column header menu, the
    ''' sort and group commands are removed. Any exception, including sender not being a GridView,
    ''' is swallowed.
    ''' </summary>
    Private Sub GV_List_PopupMenuShowing(ByVal sender As Object, ByVal e As DevExpress.XtraGrid.Views.Grid.PopupMenuShowingEventArgs) Handles GV_List.PopupMenuShowing
        Dim gv = TryCast(sender, DevExpress.XtraGrid.Views.Grid.GridView)
        Try
            ' A row menu is rebuilt only when a column was hit and RowHandle is 0 or more.
            ' Negative handles, such as group rows, keep the default menu.
            If e.MenuType = DevExpress.XtraGrid.Views.Grid.GridMenuType.Row AndAlso e.HitInfo.Column IsNot Nothing AndAlso e.HitInfo.RowHandle > -1 Then
                ' Clear existing items
                e.Menu.Items.Clear()
                ' Add new items
                e.Menu.Items.Add(New DevExpress.Utils.Menu.DXMenuCheckItem("Ενεργοποίηση Κεφαλίδων", Copy_Headers_Enabled, My.Resources.grid_16x16, AddressOf OnHeaders_Enabled_ItemCheck))
                ' Plain and formatted copy are separate handlers, and the check item above passes
                ' Copy_Headers_Enabled as its current state.
                e.Menu.Items.Add(New DevExpress.Utils.Menu.DXMenuItem("Αντιγραφή", AddressOf OnCopy_PainText_ItemClick, My.Resources.copy_16x16))
                e.Menu.Items.Add(New DevExpress.Utils.Menu.DXMenuItem("Αντιγραφή (Formated)", AddressOf OnCopy_Formated_ItemClick,
                                                                      My.Resources.copy_16x16))
                ' Check which view is it so we are adding the correct actions in the menu
                Dim View = gv.Name.ToString
                ' The choice is made on the sender view's Name, not on GV_List, so a view with a
                ' different name gets only the three common items.
                Select Case View
                    Case "View_Main"
                        ' BeginGroup draws a separator between the copy commands and these
                        ' movement actions.
                        e.Menu.Items.Add(New DevExpress.Utils.Menu.DXMenuItem("Προσθήκη Κίνησης", AddressOf On_add_GV_List, My.Resources.add_16x16) With {.BeginGroup = True})
                        e.Menu.Items.Add(New DevExpress.Utils.Menu.DXMenuItem("Διαχείριση Κίνησης", AddressOf On_Edit_GV_List, My.Resources.edit_16x16))
                        e.Menu.Items.Add(New DevExpress.Utils.Menu.DXMenuItem("Διαγραφή Κίνησης", AddressOf On_Remove_GV_List, My.Resources.remove_16x16))
                End Select
            End If
            'Right Click Menu on Column Headers
            If e.MenuType = DevExpress.XtraGrid.Views.Grid.GridMenuType.Column Then
                Dim View = gv.Name.ToString
                Select Case View
                    Case "View_Main"
                        ' Removing these three items takes sorting off the header menu of
                        ' "View_Main".
                        e.Menu.Remove(DevExpress.XtraGrid.Localization.GridStringId.MenuColumnSortDescending)
                        e.Menu.Remove(DevExpress.XtraGrid.Localization.GridStringId.MenuColumnSortAscending)
                        e.Menu.Remove(DevExpress.XtraGrid.Localization.GridStringId.MenuColumnClearSorting)

                        ' Removing these items takes grouping off the same header menu.
                        e.Menu.Remove(DevExpress.XtraGrid.Localization.GridStringId.MenuColumnGroup)
                        e.Menu.Remove(DevExpress.XtraGrid.Localization.GridStringId.MenuColumnUnGroup)
                        e.Menu.Remove(DevExpress.XtraGrid.Localization.GridStringId.MenuColumnClearGroup)
                End Select
            End If
        Catch ex As Exception
        End Try
    End Sub
    ''' <summary>
    ''' Gives the column-customization form a light-yellow background and the caption "Διαχείριση
    ''' Στηλών". The cast assumes the form is an XtraForm, and it throws if it is not.
    ''' </summary>
    Private Sub GV_List_ShowCustomizationForm(sender As Object, e As EventArgs) Handles GV_List.ShowCustomizationForm
        CType(GV_List.CustomizationForm, DevExpress.XtraEditors.XtraForm).BackColor = Color.LightYellow
        CType(GV_List.CustomizationForm, DevExpress.XtraEditors.XtraForm).Text = "Διαχείριση Στηλών"
    End Sub

#End Region

End Class
