' Lets the user keep named row filters for the GV_List grid, stored per user and per form in the
' m0_settings_layout_filters table, and also exports the grid and adjusts its header drawing and
' context menus. Fr_Load_Row_Filters fills the "Filters" table in TMP_DataSet, which
' REP_LUE_Row_Filter shows and LUE_Row_Filter selects from. Choosing a row copies its Filter text
' into GV_List.ActiveFilterString. The save, update, rename and delete handlers change the table
' and then call Fr_Load_Row_Filters. That call sets the selection to Nothing, so a handler that
' wants to keep a filter selected reads its key first and sets it again afterwards.
Imports DevExpress.Export
Imports DevExpress.LookAndFeel
Imports DevExpress.XtraEditors
Imports DevExpress.XtraGrid.Views.BandedGrid
Imports DevExpress.XtraPrinting

Partial Public Class Barcode_EOPYY_Import
    Inherits DevExpress.XtraEditors.XtraForm

#Region "Row Filters"

    ''' <summary>
    ''' Handles CheckedChanged even though the handler takes ItemClickEventArgs. Checking shows the
    ''' filter lookup and menu and turns on column filtering and the auto filter row. Unchecking
    ''' hides them and clears the grid's filter but keeps LUE_Row_Filter.EditValue, so checking
    ''' again puts the same saved filter back.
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
                        ' The selected key is looked up in the "Filters" table. For the "-1" row
                        ' the Filter value is an empty string, so the grid ends up with no filter.
                        Dim FILTER_ROW = CType(REP_LUE_Row_Filter.GetDataSourceRowByKeyValue(LUE_Row_Filter.EditValue), DataRowView)
                        GV_List.ActiveFilterString = FILTER_ROW("Filter").ToString()
                    End If
                Case False
                    LUE_Row_Filter.Visibility = DevExpress.XtraBars.BarItemVisibility.Never
                    Pull_Down_Menu_Filters.Visibility = DevExpress.XtraBars.BarItemVisibility.Never
                    GV_List.OptionsCustomization.AllowFilter = False
                    GV_List.OptionsView.ShowAutoFilterRow = False
                    GV_List.ClearColumnsFilter()
            End Select
        Catch ex As Exception
            XtraMessageBox.Show(Me, "Μη Αναμενόμενο Σφάλμα (Chk_Show_Row_Filters_CheckedChanged)." & vbNewLine & "Σφάλμα: " & ex.Message & " " & If(ex.InnerException Is Nothing, "", ex.InnerException.ToString), "Μήνυμα Σφάλματος", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub
    ''' <summary>
    ''' Builds a list with a fixed first row, key '-1' and the name "[Χωρίς Φίλτρο]", followed by
    ''' the current user's saved filters for this form. The UNION joins them and drops any exact
    ''' duplicate rows. Ends with nothing selected.
    ''' </summary>
    Private Sub Fr_Load_Row_Filters()
        Try
            Dim SQL_Query = "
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

            ' DataSet.Tables.Add throws when a table with the same name is already there, so the
            ' old "Filters" table is taken out before the new one is added on every reload.
            If TMP_DataSet.Tables.Contains("Filters") = True Then TMP_DataSet.Tables.Remove("Filters")
            TMP_DataSet.Tables.Add(RETURN_TABLE(SQL_Query, "Filters"))

            REP_LUE_Row_Filter.DisplayMember = "Όνομα Φίλτρου"
            REP_LUE_Row_Filter.ValueMember = "Κωδ."
            ' Because the member names are set first, the lookup binds to the new table with
            ' display and key columns already known. PopulateColumns then makes one lookup column
            ' for each of the three query columns, in query order.
            REP_LUE_Row_Filter.DataSource = TMP_DataSet.Tables("Filters")
            REP_LUE_Row_Filter.PopulateColumns()

            ' Index 1 is the filter name column (index 0 is the key), so typing in the lookup
            ' searches by name.
            REP_LUE_Row_Filter.AutoSearchColumnIndex = 1

            REP_LUE_Row_Filter.Columns("Κωδ.").Width = 15
            ' The Filter column is only hidden from the dropdown. It stays in the data source, so
            ' GetColumnValue("Filter") and the row lookups can still read it.
            REP_LUE_Row_Filter.Columns("Filter").Visible = False

            ' Leaves no filter selected after every reload. Callers that need a selection set
            ' EditValue only after this method returns.
            LUE_Row_Filter.EditValue = Nothing

        Catch ex As Exception
            XtraMessageBox.Show(Me, "Μη Αναμενόμενο Σφάλμα (Fr_Load_Row_Filters)." & vbNewLine & "Σφάλμα: " & ex.Message & " " & If(ex.InnerException Is Nothing, "", ex.InnerException.ToString), "Μήνυμα Σφάλματος", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub
    ''' <summary>
    ''' Attached to the repository item, so sender is the in-place LookUpEdit in the bar and not
    ''' LUE_Row_Filter. Reads the hidden Filter column of the chosen row and applies it. Picking the
    ''' "-1" row applies an empty string and so removes the filter.
    ''' </summary>
    Private Sub REP_LUE_Row_Filter_EditValueChanged(sender As Object, e As EventArgs) Handles REP_LUE_Row_Filter.EditValueChanged
        Try
            Dim LUE = TryCast(sender, DevExpress.XtraEditors.LookUpEdit)
            If LUE.EditValue Is Nothing Then Exit Sub

            Dim Filter_Val = LUE.GetColumnValue("Filter")

            GV_List.ActiveFilterString = Filter_Val.ToString
        Catch ex As Exception
            XtraMessageBox.Show(Me, "Μη Αναμενόμενο Σφάλμα (REP_LUE_Row_Filter_EditValueChanged)." & vbNewLine & "Σφάλμα: " & ex.Message & " " & If(ex.InnerException Is Nothing, "", ex.InnerException.ToString), "Μήνυμα Σφάλματος", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub
    ''' <summary>
    ''' Saves the grid's current filter under a name the user types in. Does nothing when the grid
    ''' has no filter or the input box returns Nothing. After the insert it reloads the list and
    ''' selects the new row.
    ''' </summary>
    Private Sub BTN_Save_Filter_ItemClick(sender As Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles BTN_Save_Filter.ItemClick
        Try
            If GV_List.ActiveFilterString.ToString = "" Then
                XtraMessageBox.Show(Me, "Δεν έχετε ορίσει κανένα φίλτρο.", "Μήνυμα Σφάλματος", MessageBoxButtons.OK, MessageBoxIcon.Error)
                Exit Sub
            End If

            '// Ενημέρωση Ονόματος
            Dim Input As New TextEdit
            Dim MyArgs As New XtraInputBoxArgs
            MyArgs.Caption = "Νέο Φίλτρο"
            MyArgs.Prompt = "Όνομα Φίλτρου:"
            MyArgs.Editor = Input
            ' With button index 0 as the default, pressing Enter confirms the typed name.
            MyArgs.DefaultButtonIndex = 0
            Dim Result As Object = XtraInputBox.Show(MyArgs)

            If Result IsNot Nothing Then
                ' The same limited name goes into the insert and into the later search by name, so
                ' the search compares against the value that was stored.
                Result = String_Limit(Result.ToString, 50)

                '// Ενημέρωση Βάσης
                DATABASE_UPDATE("INSERT INTO [DEM_DB].m0_settings_layout_filters (User, Form_Name, Type, Name, Value) VALUES (
'" & EscapeSTR(MainForm.Username) & "', 
'" & Me.Name & "', 
'Filter', 
'" & EscapeSTR(Result.ToString) & "', 
'" & EscapeSTR(GV_List.ActiveFilterString) & "')")

                '// Ανανέωση Φίλτρων
                Fr_Load_Row_Filters()

                '// Αντικατάσταση Επιλεγμένου
                Dim FILTER_ROW As DataRowView = Newest_Filter_Row(TMP_DataSet.Tables("Filters"), Result)
                ' The new row is found by its display name. If other filters of this user have the
                ' same name, the row with the highest key, the newest one, is selected. If no row matches,
                ' FILTER_ROW is Nothing and the Catch runs, but the insert has already been
                ' stored.
                LUE_Row_Filter.EditValue = FILTER_ROW("Κωδ.")

                '// Ενημέρωση Χρήστη
                XtraMessageBox.Show(Me, "Το νέο φίλτρο αποθηκεύτηκε επιτυχώς.", "Μήνυμα Ενημέρωσης", MessageBoxButtons.OK, MessageBoxIcon.Information)
            End If
        Catch ex As Exception
            XtraMessageBox.Show(Me, "Μη Αναμενόμενο Σφάλμα (BTN_Save_Filter_ItemClick)." & vbNewLine & "Σφάλμα: " & ex.Message & " " & If(ex.InnerException Is Nothing, "", ex.InnerException.ToString), "Μήνυμα Σφάλματος", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub
    ''' <summary>
    ''' Deletes the selected saved filter after a Yes/No confirmation, using its nr01 key. It then
    ''' clears the grid's filter and reloads, which leaves no filter selected.
    ''' </summary>
    Private Sub BTN_Delete_Filter_ItemClick(sender As Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles BTN_Delete_Filter.ItemClick
        Try
            '// Έλεγχος Επιλογής Φίλτρου
            If LUE_Row_Filter.EditValue Is Nothing Then
                XtraMessageBox.Show("Δεν έχετε επιλέξει φίλτρο προς διαγραφή", "Μήνυμα Σφάλματος", MessageBoxButtons.OK, MessageBoxIcon.Error)
                Exit Sub
            End If

            ' The display name is read from the loaded table so the confirmation names the filter
            ' being deleted.
            Dim FILTER_ROW = CType(REP_LUE_Row_Filter.GetDataSourceRowByKeyValue(LUE_Row_Filter.EditValue), DataRowView)
            Dim Filter_Name = FILTER_ROW("Όνομα Φίλτρου").ToString()

            If XtraMessageBox.Show("Θέλετε να διαγράψετε το φίλτρο [" & Filter_Name & "] ?", "Μήνυμα Επιβεβαίωσης", MessageBoxButtons.YesNo, MessageBoxIcon.Question) = DialogResult.Yes Then

                '// Διαγραφή
                DATABASE_DELETE("DELETE FROM [DEM_DB].m0_settings_layout_filters WHERE nr01 = '" & LUE_Row_Filter.EditValue.ToString & "'")

                '// Εφαρμογή
                GV_List.ClearColumnsFilter()

                '// Ανανέωση Φίλτρων
                Fr_Load_Row_Filters()
            End If

        Catch ex As Exception
            XtraMessageBox.Show("Μη Αναμενόμενο Σφάλμα (BTN_Delete_Filter_ItemClick)." & vbNewLine & "Σφάλμα: " & ex.Message & " " & If(ex.InnerException Is Nothing, "", ex.InnerException.ToString), "Μήνυμα Σφάλματος", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub
    ''' <summary>
    ''' Overwrites the stored filter text of the selected saved filter with the grid's current
    ''' ActiveFilterString. When the grid has no filter, the stored value becomes an empty string.
    ''' The "-1" row is refused because it comes from the query and not from a stored row.
    ''' </summary>
    Private Sub BTN_Update_Filter_ItemClick(sender As Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles BTN_Update_Filter.ItemClick
        Try
            '// Έλεγχος για Επιλεγμένο Filter
            If LUE_Row_Filter.EditValue Is Nothing OrElse LUE_Row_Filter.EditValue.ToString = "-1" Then
                XtraMessageBox.Show(Me, "Δεν έχετε επιλέξει φίλτρο.", "Μήνυμα Σφάλματος", MessageBoxButtons.OK, MessageBoxIcon.Error)
                Exit Sub
            End If

            ' The key is read before Fr_Load_Row_Filters runs, because that call sets EditValue to
            ' Nothing.
            Dim Found_ID = LUE_Row_Filter.EditValue.ToString
            DATABASE_UPDATE("UPDATE [DEM_DB].m0_settings_layout_filters SET 
Value = '" & EscapeSTR(GV_List.ActiveFilterString()) & "' WHERE nr01 = '" & Found_ID & "'")

            '// Ανανέωση Φίλτρων
            Fr_Load_Row_Filters()

            ' The saved key is set again as text, the type of the key column (the union with
            ' '-1' makes it text), the same as when a new filter is selected after a save.
            LUE_Row_Filter.EditValue = Found_ID

            XtraMessageBox.Show(Me, "Ολοκληρώθηκε η ενημέρωση του επιλεγμένου φίλτρου.", "Μήνυμα Ενημέρωσης", MessageBoxButtons.OK, MessageBoxIcon.Information)
        Catch ex As Exception
            XtraMessageBox.Show(Me, "Μη Αναμενόμενο Σφάλμα (BTN_Update_Filter_ItemClick)." & vbNewLine & "Σφάλμα: " & ex.Message & " " & If(ex.InnerException Is Nothing, "", ex.InnerException.ToString), "Μήνυμα Σφάλματος", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub
    ''' <summary>
    ''' Renames the selected saved filter and keeps the same filter selected afterwards. Cancelling
    ''' the input box changes nothing.
    ''' </summary>
    Private Sub BTN_Rename_Filter_ItemClick(sender As Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles BTN_Rename_Filter.ItemClick
        Try
            '// Έλεγχος για Επιλεγμένο Filter
            If LUE_Row_Filter.EditValue Is Nothing Then
                XtraMessageBox.Show(Me, "Δεν έχετε επιλέξει φίλτρο.", "Μήνυμα Σφάλματος", MessageBoxButtons.OK, MessageBoxIcon.Error)
                Exit Sub
            End If

            ' Taken before the reload, which clears EditValue, and used for both the UPDATE and
            ' the reselection. For example, key "12" is sent as nr01 = '12' and then set again as
            ' "12".
            Dim Found_ID = LUE_Row_Filter.EditValue.ToString
            If Found_ID = "-1" Then
                XtraMessageBox.Show(Me, "Δεν έχετε επιλέξει φίλτρο.", "Μήνυμα Σφάλματος", MessageBoxButtons.OK, MessageBoxIcon.Error)
                Exit Sub
            End If

            '// Ενημέρωση Ονόματος
            Dim Input As New TextEdit
            Dim MyArgs As New XtraInputBoxArgs
            MyArgs.Caption = "Μετονομασία Φίλτρου"
            MyArgs.Prompt = "Νέο Όνομα Φίλτρου:"
            MyArgs.Editor = Input
            MyArgs.DefaultButtonIndex = 0
            Dim Result As Object = XtraInputBox.Show(MyArgs)

            If Result IsNot Nothing Then
                ' Passes the name through String_Limit with 50 as in the save handler, so a rename
                ' follows the same rule as a new name.
                Result = String_Limit(Result.ToString, 50)

                '// Ενημέρωση Βάσης
                DATABASE_UPDATE("UPDATE [DEM_DB].m0_settings_layout_filters SET Name = '" & EscapeSTR(Result.ToString) & "' WHERE nr01 = '" & Found_ID & "'")

                '// Ανανέωση Φίλτρων
                Fr_Load_Row_Filters()

                ' Selects the renamed row again by its text key once the reloaded list is bound.
                LUE_Row_Filter.EditValue = Found_ID

                XtraMessageBox.Show(Me, "Ολοκληρώθηκε η μετονομασία του επιλεγμένου φίλτρου.", "Μήνυμα Ενημέρωσης", MessageBoxButtons.OK, MessageBoxIcon.Information)
            End If
        Catch ex As Exception
            XtraMessageBox.Show("Μη Αναμενόμενο Σφάλμα (BTN_Rename_Filter_ItemClick)." & vbNewLine & "Σφάλμα: " & ex.Message & " " & If(ex.InnerException IsNot Nothing, ex.InnerException.ToString(), ""), "Μήνυμα Σφάλματος", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

#End Region

#Region "Exports"

    ''' <summary>
    ''' Exports the whole grid control, detail views included, to an .xlsx file with the sheet name
    ''' "Δεδομένα Λίστας". A grid with no data source is refused.
    ''' </summary>
    Private Sub BTN_Export_XLS_ItemClick(sender As Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles BTN_Export_XLSX.ItemClick
        Try
            '// Έλεγχος για Δεδομένα
            If GV_List.DataSource Is Nothing Then
                XtraMessageBox.Show(Me, "Η λίστα είναι άδεια.", "Μήνυμα Ενημέρωσης", MessageBoxButtons.OK, MessageBoxIcon.Information)
                Exit Sub
            End If

            '// Έλεγχος για Dependant Views
            Dim MyControl As New MessageControl
            ' The MessageControl dialog appears only when the grid has more than one view. With a
            ' single view, RDG_Value is read from a control that was never shown.
            If Grid_List.Views.Count > 1 Then
                ' The Bezier skin applies only to this dialog's look-and-feel object, not to the
                ' rest of the form.
                Dim UserLookAndFeel_1 = New UserLookAndFeel(Me)
                UserLookAndFeel_1.SetSkinStyle(SkinStyle.Bezier)
                If XtraDialog.Show(UserLookAndFeel_1, MyControl, "Εντοπίστηκαν Θυγατρικές Λίστες", MessageBoxButtons.OKCancel) <> DialogResult.OK Then
                    Exit Sub
                End If
            End If

            '// Επιλογή Αποθήκευσης
            Dim SFD = New XtraSaveFileDialog()
            SFD.Filter = "Excel Documents (.xlsx)|*.xlsx"
            SFD.Title = "Αποθήκευση Αρχείου"
            SFD.InitialDirectory = Environment.GetFolderPath(Environment.SpecialFolder.Desktop)

            If SFD.ShowDialog() = DialogResult.OK Then
                '// Επιλογή μορφής εξαγωγής
                Dim XLSX_Options As New XlsxExportOptions() With {.SheetName = "Δεδομένα Λίστας"}

                ' ExportSettings.DefaultExportType is a static DevExpress setting. The mode chosen
                ' here ("1" gives DataAware, anything else WYSIWYG) stays in effect for exports
                ' that run after this one.
                If MyControl.RDG_Value = "1" Then
                    ExportSettings.DefaultExportType = ExportType.DataAware
                Else
                    ExportSettings.DefaultExportType = ExportType.WYSIWYG
                End If

                Grid_List.ExportToXlsx(SFD.FileName, XLSX_Options)

                ' The offer to open the file appears only when Check_File_Exists confirms the
                ' output file.
                If Check_File_Exists(SFD.FileName) Then
                    If XtraMessageBox.Show("Επιτυχής εξαγωγή δεδομένων.
Θέλετε να ανοίξετε το αρχείο ?", "Μήνυμα Επιβεβαίωσης", MessageBoxButtons.YesNo, MessageBoxIcon.Question) = DialogResult.Yes Then
                        ' Quoting the path keeps a file name with spaces as one argument to
                        ' Process.Start.
                        Process.Start("""" & SFD.FileName & """")
                    End If
                End If
            End If

        Catch ex As Exception
            ' Any failure while choosing, writing or opening the file ends up here. Only
            ' ex.Message is shown, with no owner window and no inner exception.
            XtraMessageBox.Show("Σφάλμα κατά την εξαγωγή δεδομένων." & vbNewLine & vbNewLine & "Σφάλμα: " & ex.Message, "Μήνυμα Σφάλματος", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
        End Try
    End Sub
    ''' <summary>
    ''' Exports only GV_List, not the other views of the grid control, to a single .docx file that
    ''' keeps the grid's row heights.
    ''' </summary>
    Private Sub BTN_Export_DOCX_ItemClick(sender As Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles BTN_Export_DOCX.ItemClick
        Try
            '// Έλεγχος για Δεδομένα
            If GV_List.DataSource Is Nothing Then
                XtraMessageBox.Show(Me, "Η λίστα είναι άδεια.", "Μήνυμα Ενημέρωσης", MessageBoxButtons.OK, MessageBoxIcon.Information)
                Exit Sub
            End If

            '// Επιλογή Αποθήκευσης
            Dim SFD = New XtraSaveFileDialog()
            SFD.Filter = "Word Documents (.docx)|*.docx"
            SFD.Title = "Αποθήκευση Αρχείου"
            SFD.InitialDirectory = Environment.GetFolderPath(Environment.SpecialFolder.Desktop)

            If SFD.ShowDialog() = DialogResult.OK Then
                '// Επιλογή μορφής εξαγωγής
                Dim DOCX_Options As New DocxExportOptions() With {.ExportMode = DocxExportMode.SingleFile, .KeepRowHeight = True}

                GV_List.ExportToDocx(SFD.FileName, DOCX_Options)

                If Check_File_Exists(SFD.FileName) Then
                    If XtraMessageBox.Show(Me, "Επιτυχής εξαγωγή δεδομένων.
Θέλετε να ανοίξετε το αρχείο ?", "Μήνυμα Επιβεβαίωσης", MessageBoxButtons.YesNo, MessageBoxIcon.Question) = DialogResult.Yes Then
                        Process.Start("""" & SFD.FileName & """")
                    End If
                End If
            End If
        Catch ex As Exception
            XtraMessageBox.Show(Me, "Σφάλμα κατά την εξαγωγή δεδομένων." & vbNewLine & vbNewLine & "Σφάλμα: " & ex.Message, "Μήνυμα Σφάλματος", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
        End Try
    End Sub
    ''' <summary>
    ''' Exports GV_List to PDF with the default options. Unlike the XLSX export, it asks nothing
    ''' about detail views or export mode.
    ''' </summary>
    Private Sub BTN_Export_PDF_ItemClick(sender As Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles BTN_Export_PDF.ItemClick
        Try
            '// Έλεγχος για Δεδομένα
            If GV_List.DataSource Is Nothing Then
                XtraMessageBox.Show(Me, "Η λίστα είναι άδεια.", "Μήνυμα Ενημέρωσης", MessageBoxButtons.OK, MessageBoxIcon.Information)
                Exit Sub
            End If

            '// Επιλογή Αποθήκευσης
            Dim SFD = New XtraSaveFileDialog()
            SFD.Filter = "PDF Documents (.pdf)|*.pdf"
            SFD.Title = "Αποθήκευση Αρχείου"
            SFD.InitialDirectory = Environment.GetFolderPath(Environment.SpecialFolder.Desktop)

            If SFD.ShowDialog() = DialogResult.OK Then
                GV_List.ExportToPdf(SFD.FileName)

                If Check_File_Exists(SFD.FileName) Then
                    If XtraMessageBox.Show(Me, "Επιτυχής εξαγωγή δεδομένων.
Θέλετε να ανοίξετε το αρχείο ?", "Μήνυμα Επιβεβαίωσης", MessageBoxButtons.YesNo, MessageBoxIcon.Question) = DialogResult.Yes Then
                        Process.Start("""" & SFD.FileName & """")
                    End If
                End If
            End If

        Catch ex As Exception
            XtraMessageBox.Show(Me, "Σφάλμα κατά την εξαγωγή δεδομένων." & vbNewLine & vbNewLine & "Σφάλμα: " & ex.Message, "Μήνυμα Σφάλματος", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
        End Try
    End Sub

#End Region

#Region "Grid's Design"

    ''' <summary>
    ''' In the customization form, band headers are drawn without their custom back color unless it
    ''' is copied into the appearance and coloring is allowed. This makes bands in that form look as
    ''' they do in the grid. Errors are ignored so drawing goes on.
    ''' </summary>
    Private Sub GV_List_CustomDrawBandHeader(ByVal sender As Object, ByVal e As BandHeaderCustomDrawEventArgs) Handles GV_List.CustomDrawBandHeader
        Try
            If e.Info.CustomizationForm AndAlso (e.Band IsNot Nothing And e.Band.AppearanceHeader.BackColor <> Color.Empty) Then
                e.Appearance.BackColor = e.Band.AppearanceHeader.BackColor
                e.Info.AllowColoring = True
            End If
        Catch ex As Exception
        End Try
    End Sub
    ''' <summary>
    ''' Does the same for column headers in the customization form: only a column whose header back
    ''' color is set gets that color there.
    ''' </summary>
    Private Sub GV_List_CustomDrawColumnHeader(ByVal sender As Object, ByVal e As DevExpress.XtraGrid.Views.Grid.ColumnHeaderCustomDrawEventArgs) Handles GV_List.CustomDrawColumnHeader
        Try
            If e.Info.CustomizationForm AndAlso (e.Column IsNot Nothing And e.Column.AppearanceHeader.BackColor <> Color.Empty) Then
                e.Appearance.BackColor = e.Column.AppearanceHeader.BackColor
                e.Info.AllowColoring = True
            End If
        Catch ex As Exception
        End Try
    End Sub

#End Region

#Region "Customization Form"

    ''' <summary>
    ''' Runs each time the column customization form opens and sets its back color and Greek title.
    ''' </summary>
    Private Sub GV_List_ShowCustomizationForm(sender As Object, e As EventArgs) Handles GV_List.ShowCustomizationForm
        GV_List.CustomizationForm.BackColor = Color.LightYellow
        GV_List.CustomizationForm.Text = "Διαχείριση Στηλών"
    End Sub

#End Region

#Region "Grid's Menu"

    ''' <summary>
    ''' A right-click on a row cell replaces the whole row menu with one copy item handled by
    ''' GV_List_Menu_Copy. A right-click on a row outside any column keeps the default menu.
    ''' </summary>
    Private Sub GV_List_PopupMenuShowing(sender As Object, e As DevExpress.XtraGrid.Views.Grid.PopupMenuShowingEventArgs) Handles GV_List.PopupMenuShowing
        Try
            If e.MenuType = DevExpress.XtraGrid.Views.Grid.GridMenuType.Row AndAlso e.HitInfo.Column IsNot Nothing Then
                e.Menu.Items.Clear()
                e.Menu.Items.Add(New DevExpress.Utils.Menu.DXMenuItem("Αντιγραφή", New EventHandler(AddressOf GV_List_Menu_Copy)))
            End If
            ' Column header menus lose their group, clear-filter, best-fit and best-fit-all items;
            ' the other items and other menu types are left as they are.
            If e.MenuType = DevExpress.XtraGrid.Views.Grid.GridMenuType.Column Then
                e.Menu.Remove(DevExpress.XtraGrid.Localization.GridStringId.MenuColumnGroup)
                e.Menu.Remove(DevExpress.XtraGrid.Localization.GridStringId.MenuColumnClearFilter)
                e.Menu.Remove(DevExpress.XtraGrid.Localization.GridStringId.MenuColumnBestFit)
                e.Menu.Remove(DevExpress.XtraGrid.Localization.GridStringId.MenuColumnBestFitAllColumns)
            End If

        Catch ex As Exception
        End Try
    End Sub

#End Region
End Class
