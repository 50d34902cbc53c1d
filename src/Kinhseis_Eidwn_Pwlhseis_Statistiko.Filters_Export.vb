' Manages the grid's saved row filters and exports the list to XLSX, DOCX or PDF. Filters live in
' m0_settings_layout_filters, keyed by user, form name and Type 'Filter'. Fr_Load_Row_Filters
' rebuilds the "Filters" table in TMP_DataSet and binds it to the lookup. Picking an entry copies
' its stored criteria into GV_List.ActiveFilterString. Save, update, rename and delete each write
' to the database, reload the list, and, except delete, reselect the affected row so its criteria
' are applied again.
Imports DevExpress.Spreadsheet
Imports DevExpress.XtraBars.Ribbon.GalleryControlGallery
Imports DevExpress.XtraEditors

Partial Public Class Kinhseis_Eidwn_Pwlhseis_Statistiko
    Inherits DevExpress.XtraEditors.XtraForm

    Private Sub Fr_Load_Row_Filters()
        Try
            ' The UNION adds a fixed first row with key '-1' and an empty filter, so the lookup
            ' always offers "[Χωρίς Φίλτρο]" even when the user has nothing saved. The other rows
            ' are limited to the current username and this form's Name, the same values the save
            ' handler writes.
            Dim SQL_QUERY As String = "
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
				  AND Form_Name = '" & EscapeSTR(Name) & "'"

            ' DataSet.Tables.Add throws on a duplicate table name, so any "Filters" table from an
            ' earlier load is removed before the fresh one is added.
            If TMP_DataSet.Tables.Contains("Filters") Then
                TMP_DataSet.Tables.Remove("Filters")
            End If

            TMP_DataSet.Tables.Add(RETURN_TABLE(SQL_QUERY, "Filters"))

            REP_LUE_Row_Filter.DisplayMember = "Όνομα Φίλτρου"
            REP_LUE_Row_Filter.ValueMember = "Κωδ."
            REP_LUE_Row_Filter.DataSource = TMP_DataSet.Tables("Filters")
            REP_LUE_Row_Filter.PopulateColumns()
            ' After PopulateColumns the columns follow the query order (Κωδ., Όνομα Φίλτρου,
            ' Filter), so index 1 makes typing in the lookup search by filter name.
            REP_LUE_Row_Filter.AutoSearchColumnIndex = 1
            REP_LUE_Row_Filter.Columns("Κωδ.").Width = 15
            ' The Filter column holds the raw criteria string; it stays in the data source for the
            ' EditValueChanged handler but is hidden in the dropdown.
            REP_LUE_Row_Filter.Columns("Filter").Visible = False
            ' Clearing the selection fires LUE_Row_Filter_EditValueChanged when the value actually
            ' changes, which also clears the grid filter. Callers that want a filter kept must set
            ' EditValue again after this call.
            LUE_Row_Filter.EditValue = Nothing

        Catch Exception As Exception
            XtraMessageBox.Show(Me, "Μη Αναμενόμενο Σφάλμα (Fr_Load_Row_Filters)." & ControlChars.NewLine & "Σφάλμα: " & Exception.Message & " " &
                                If(Exception.InnerException IsNot Nothing, Exception.InnerException.ToString(), ""), "Μήνυμα Σφάλματος", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

    Private Sub LUE_Row_Filter_EditValueChanged(sender As Object, e As EventArgs) Handles LUE_Row_Filter.EditValueChanged
        Try
            ' No selection means no filter. The "[Χωρίς Φίλτρο]" row reaches the Else branch and
            ' also clears the grid, because its Filter value is an empty string.
            If LUE_Row_Filter.EditValue Is Nothing Then
                GV_List.ActiveFilterString = Nothing
            Else
                ' The lookup maps the selected key back to its row in the "Filters" table; the
                ' row's hidden Filter column is applied as the grid's criteria string.
                Dim View As DataRowView = DirectCast(REP_LUE_Row_Filter.GetDataSourceRowByKeyValue(LUE_Row_Filter.EditValue), DataRowView)
                GV_List.ActiveFilterString = View("Filter").ToString()
            End If

        Catch Exception As Exception
            XtraMessageBox.Show(Me, "Μη Αναμενόμενο Σφάλμα (LUE_Row_Filter_EditValueChanged)." & ControlChars.NewLine & "Σφάλμα: " & Exception.Message & " " &
                                If(Exception.InnerException IsNot Nothing, Exception.InnerException.ToString(), ""), "Μήνυμα Σφάλματος", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

    Private Sub BTN_Save_Filter_ItemClick(sender As Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles BTN_Save_Filter.ItemClick
        Try
            ' An empty ActiveFilterString means no criteria are set on the grid, so there is
            ' nothing to store.
            If GV_List.ActiveFilterString.ToString() = "" Then
                XtraMessageBox.Show(Me, "Δεν έχετε ορίσει κανένα φίλτρο.", "Μήνυμα Σφάλματος", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Else
                Dim EditBox As TextEdit = New TextEdit()
                Dim Xtra_Args As XtraInputBoxArgs = New XtraInputBoxArgs With {
                    .Caption = "Νέο Φίλτρο",
                    .Prompt = "Όνομα Φίλτρου:",
                    .Editor = EditBox,
                    .DefaultButtonIndex = 0
                }
                Dim Filter_Name As Object = XtraInputBox.Show(Xtra_Args)

                ' Only a non-Nothing result from the input box goes on to the insert; otherwise
                ' the handler ends without touching the database.
                If Filter_Name IsNot Nothing Then
                    Filter_Name = String_Limit(Filter_Name.ToString(), 50)

                    ' The row is written with the same user, form Name and Type 'Filter' that
                    ' Fr_Load_Row_Filters filters on, so it appears in this form's list for this
                    ' user only. Value stores the grid's current criteria string.
                    DATABASE_UPDATE("INSERT INTO [DEM_DB].m0_settings_layout_filters (User, Form_Name, Type, Name, Value) VALUES (" & ControlChars.NewLine &
                                "'" & EscapeSTR(MainForm.Username) & "', " & ControlChars.NewLine &
                                "'" & EscapeSTR(Name) & "', " & ControlChars.NewLine &
                                "'Filter', " & ControlChars.NewLine &
                                "'" & EscapeSTR(Filter_Name.ToString()) & "', " & ControlChars.NewLine &
                                "'" & EscapeSTR(GV_List.ActiveFilterString) & "')")

                    'Φόρτωση Φίλτρων
                    Fr_Load_Row_Filters()

                    ' Names are not checked for uniqueness. Of the filters with this name, the one
                    ' with the highest key, the newest, is taken.
                    Dim View As DataRowView = Newest_Filter_Row(TMP_DataSet.Tables("Filters"), Filter_Name)
                    ' Setting EditValue after the reload fires EditValueChanged, which reapplies
                    ' the stored criteria that the reload had just cleared.
                    LUE_Row_Filter.EditValue = CULng(View("Κωδ."))

                    XtraMessageBox.Show(Me, "Το νέο φίλτρο αποθηκεύτηκε επιτυχώς.", "Μήνυμα Ενημέρωσης", MessageBoxButtons.OK, MessageBoxIcon.Information)
                End If
            End If

        Catch Exception As Exception
            XtraMessageBox.Show(Me, "Μη Αναμενόμενο Σφάλμα (BTN_Save_Filter_ItemClick)." & ControlChars.NewLine & "Σφάλμα: " & Exception.Message & " " &
                                If(Exception.InnerException IsNot Nothing, Exception.InnerException.ToString(), ""), "Μήνυμα Σφάλματος", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

    Private Sub BTN_Delete_Filter_ItemClick(sender As Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles BTN_Delete_Filter.ItemClick
        Try
            If LUE_Row_Filter.EditValue Is Nothing Then
                XtraMessageBox.Show(Me, "Δεν έχετε επιλέξει φίλτρο προς διαγραφή", "Μήνυμα Σφάλματος", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Else
                ' The name is read from the bound row only so the confirmation message can show
                ' it.
                Dim View As DataRowView = DirectCast(REP_LUE_Row_Filter.GetDataSourceRowByKeyValue(LUE_Row_Filter.EditValue), DataRowView)
                Dim Filter_Name As String = View("Όνομα Φίλτρου").ToString()

                If XtraMessageBox.Show(Me, "Θέλετε να διαγράψετε το φίλτρο [" & Filter_Name & "] ?", "Μήνυμα Επιβεβαίωσης", MessageBoxButtons.YesNo, MessageBoxIcon.Question) = DialogResult.Yes Then
                    ' Rows are deleted by nr01, the column the loader exposes as the lookup key
                    ' (Κωδ.).
                    DATABASE_DELETE("DELETE FROM [DEM_DB].m0_settings_layout_filters WHERE nr01 = '" & EscapeSTR(LUE_Row_Filter.EditValue.ToString) & "'")

                    'Φόρτωση Φίλτρων
                    GV_List.ClearColumnsFilter()
                    ' The grid filter is cleared first because the deleted filter may be the
                    ' active one. The reload then leaves the lookup with no selection.
                    Fr_Load_Row_Filters()
                End If
            End If

        Catch Exception As Exception
            XtraMessageBox.Show(Me, "Μη Αναμενόμενο Σφάλμα (BTN_Delete_Filter_ItemClick)." & ControlChars.NewLine & "Σφάλμα: " & Exception.Message & " " &
                                If(Exception.InnerException IsNot Nothing, Exception.InnerException.ToString(), ""), "Μήνυμα Σφάλματος", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

    Private Sub BTN_Update_Filter_ItemClick(sender As Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles BTN_Update_Filter.ItemClick
        Try
            ' Key "-1" is the built-in "[Χωρίς Φίλτρο]" row from the loader's UNION and has no
            ' database record, so it is rejected here.
            If LUE_Row_Filter.EditValue Is Nothing OrElse LUE_Row_Filter.EditValue.ToString = "-1" Then
                XtraMessageBox.Show(Me, "Δεν έχετε επιλέξει φίλτρο.", "Μήνυμα Σφάλματος", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Else
                ' The key is captured before the reload, because Fr_Load_Row_Filters sets
                ' EditValue to Nothing.
                Dim Selected_ID As String = LUE_Row_Filter.EditValue.ToString()
                ' Only Value changes: the stored criteria are replaced with whatever the grid is
                ' filtering by now, and the name stays as it was.
                DATABASE_UPDATE("UPDATE [DEM_DB].m0_settings_layout_filters SET " & ControlChars.NewLine &
                            "Value = '" & EscapeSTR(GV_List.ActiveFilterString) & "' WHERE nr01 = '" & EscapeSTR(Selected_ID) & "'")

                'Φόρτωση Φίλτρων
                Fr_Load_Row_Filters()
                ' Reselecting the saved key fires EditValueChanged, which reads the updated Filter
                ' column back into the grid. The grid ends with the same criteria the user just
                ' saved.
                LUE_Row_Filter.EditValue = CULng(Selected_ID)

                XtraMessageBox.Show(Me, "Ολοκληρώθηκε η ενημέρωση του επιλεγμένου φίλτρου.", "Μήνυμα Ενημέρωσης", MessageBoxButtons.OK, MessageBoxIcon.Information)
            End If

        Catch Exception As Exception
            XtraMessageBox.Show(Me, "Μη Αναμενόμενο Σφάλμα (BTN_Update_Filter_ItemClick)." & ControlChars.NewLine & "Σφάλμα: " & Exception.Message & " " &
                                If(Exception.InnerException IsNot Nothing, Exception.InnerException.ToString(), ""), "Μήνυμα Σφάλματος", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

    Private Sub BTN_Rename_Filter_ItemClick(sender As Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles BTN_Rename_Filter.ItemClick
        Try
        If LUE_Row_Filter.EditValue Is Nothing OrElse LUE_Row_Filter.EditValue.ToString = "-1" Then
            XtraMessageBox.Show(Me, "Δεν έχετε επιλέξει φίλτρο.", "Μήνυμα Σφάλματος", MessageBoxButtons.OK, MessageBoxIcon.Error)
        Else
            ' As in the update handler, the key is captured before the reload clears the lookup's
            ' selection.
            Dim Selected_ID As String = LUE_Row_Filter.EditValue.ToString()
            Dim EditBox As TextEdit = New TextEdit()
            Dim Xtra_Args As XtraInputBoxArgs = New XtraInputBoxArgs With {
                .Caption = "Μετονομασία Φίλτρου",
                .Prompt = "Νέο Όνομα Φίλτρου:",
                .Editor = EditBox,
                .DefaultButtonIndex = 0
            }
            Dim Filter_Name As Object = XtraInputBox.Show(Xtra_Args)

            If Filter_Name IsNot Nothing Then
                Filter_Name = String_Limit(Filter_Name.ToString(), 50)

                ' Only Name is rewritten; the stored criteria in Value are left unchanged.
                DATABASE_UPDATE("UPDATE [DEM_DB].m0_settings_layout_filters SET Name = '" & EscapeSTR(Filter_Name.ToString()) & "' WHERE nr01 = '" & EscapeSTR(Selected_ID) & "'")

                'Φόρτωση Φίλτρων
                Fr_Load_Row_Filters()
                ' Reselecting the row restores the filter that the reload cleared and shows the
                ' new name in the lookup.
                LUE_Row_Filter.EditValue = CULng(Selected_ID)

                XtraMessageBox.Show(Me, "Ολοκληρώθηκε η μετονομασία του επιλεγμένου φίλτρου.", "Μήνυμα Ενημέρωσης", MessageBoxButtons.OK, MessageBoxIcon.Information)
            End If
        End If
        Catch Exception As Exception
            XtraMessageBox.Show(Me, "Μη Αναμενόμενο Σφάλμα (BTN_Rename_Filter_ItemClick)." & ControlChars.NewLine & "Σφάλμα: " & Exception.Message & " " &
                                If(Exception.InnerException IsNot Nothing, Exception.InnerException.ToString(), ""), "Μήνυμα Σφάλματος", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

    Private Sub BTN_Export_XLS_ItemClick(sender As Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles BTN_Export_XLSX.ItemClick
        Try
            If GV_List.DataSource Is Nothing Then
                XtraMessageBox.Show(Me, "Η λίστα είναι άδεια.", "Μήνυμα Ενημέρωσης", MessageBoxButtons.OK, MessageBoxIcon.Information)
            Else
                ' The MessageControl is shown only when Grid_List has more than one view, that is,
                ' when child lists exist. Its RDG_Value then chooses between data-aware and
                ' WYSIWYG export.
                Dim ExportControl As New MessageControl()

                If Grid_List.Views.Count > 1 Then
                    Dim UserLook As New DevExpress.LookAndFeel.UserLookAndFeel(Me)
                    UserLook.SetSkinStyle(DevExpress.LookAndFeel.SkinStyle.Bezier)

                    ' Any answer other than OK cancels the export before the save dialog opens.
                    If XtraDialog.Show(UserLook, ExportControl, "Εντοπίστηκαν Θυγατρικές Λίστες", MessageBoxButtons.OKCancel) <> DialogResult.OK Then
                        Exit Sub
                    End If
                End If

                Dim SaveFileDialog As New XtraSaveFileDialog()
                SaveFileDialog.Filter = "Excel Documents (.xlsx)|*.xlsx"
                SaveFileDialog.Title = "Αποθήκευση Αρχείου"
                SaveFileDialog.InitialDirectory = Environment.GetFolderPath(Environment.SpecialFolder.Desktop)

                If SaveFileDialog.ShowDialog() = DialogResult.OK Then
                    Dim Export_XLSX As New DevExpress.XtraPrinting.XlsxExportOptions() With {.SheetName = "Δεδομένα Λίστας"}
                    ' ExportSettings.DefaultExportType is a static, process-wide setting, so the
                    ' mode chosen here also applies to later exports that rely on the default.
                    If ExportControl.RDG_Value = "1" Then
                        DevExpress.Export.ExportSettings.DefaultExportType = DevExpress.Export.ExportType.DataAware
                    Else
                        DevExpress.Export.ExportSettings.DefaultExportType = DevExpress.Export.ExportType.WYSIWYG
                    End If
                    ' Unlike the DOCX and PDF handlers, which export the GV_List view, this
                    ' exports the whole GridControl.
                    Grid_List.ExportToXlsx(SaveFileDialog.FileName, Export_XLSX)

                    'Εμφάνιση Αρχείου
                    If Check_File_Exists(SaveFileDialog.FileName) Then
                        ' The path is quoted and passed to Process.Start, which opens the file in
                        ' the program associated with .xlsx. The prompt appears only when
                        ' Check_File_Exists confirms the file is present.
                        If XtraMessageBox.Show("Επιτυχής εξαγωγή δεδομένων." & ControlChars.NewLine & "Θέλετε να ανοίξετε το αρχείο ?", "Μήνυμα Επιβεβαίωσης", MessageBoxButtons.YesNo, MessageBoxIcon.Question) = DialogResult.Yes Then Process.Start(ControlChars.Quote & SaveFileDialog.FileName & ControlChars.Quote)
                    End If
                End If
            End If

        Catch Exception As Exception
            XtraMessageBox.Show("Σφάλμα κατά την εξαγωγή δεδομένων." & ControlChars.NewLine & ControlChars.NewLine & "Σφάλμα: " & Exception.Message, "Μήνυμα Σφάλματος", MessageBoxButtons.OK, MessageBoxIcon.Warning)
        End Try
    End Sub

    Private Sub BTN_Export_DOCX_ItemClick(sender As Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles BTN_Export_DOCX.ItemClick
        Try
            If GV_List.DataSource Is Nothing Then
                XtraMessageBox.Show(Me, "Η λίστα είναι άδεια.", "Μήνυμα Ενημέρωσης", MessageBoxButtons.OK, MessageBoxIcon.Information)
            Else
                Dim SaveFileDialog As New XtraSaveFileDialog()
                SaveFileDialog.Filter = "Word Documents (.docx)|*.docx"
                SaveFileDialog.Title = "Αποθήκευση Αρχείου"
                SaveFileDialog.InitialDirectory = Environment.GetFolderPath(Environment.SpecialFolder.Desktop)

                If SaveFileDialog.ShowDialog() = DialogResult.OK Then
                    ' SingleFile writes the whole list as one continuous document, and
                    ' KeepRowHeight keeps the grid's row heights in the Word output.
                    Dim ExportOptions As New DevExpress.XtraPrinting.DocxExportOptions() With {.ExportMode = DevExpress.XtraPrinting.DocxExportMode.SingleFile, .KeepRowHeight = True}
                    GV_List.ExportToDocx(SaveFileDialog.FileName, ExportOptions)

                    'Εμφάνιση Αρχείου
                    If Check_File_Exists(SaveFileDialog.FileName) Then
                        If XtraMessageBox.Show(Me, "Επιτυχής εξαγωγή δεδομένων." & ControlChars.NewLine & "Θέλετε να ανοίξετε το αρχείο ?", "Μήνυμα Επιβεβαίωσης", MessageBoxButtons.YesNo, MessageBoxIcon.Question) = DialogResult.Yes Then Process.Start(ControlChars.Quote & SaveFileDialog.FileName & ControlChars.Quote)
                    End If
                End If
            End If

        Catch Exception As Exception
            XtraMessageBox.Show(Me, "Σφάλμα κατά την εξαγωγή δεδομένων." & ControlChars.NewLine & ControlChars.NewLine & "Σφάλμα: " & Exception.Message, "Μήνυμα Σφάλματος", MessageBoxButtons.OK, MessageBoxIcon.Warning)
        End Try
    End Sub

    Private Sub BTN_Export_PDF_ItemClick(sender As Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles BTN_Export_PDF.ItemClick
        Try
            If GV_List.DataSource Is Nothing Then
                XtraMessageBox.Show(Me, "Η λίστα είναι άδεια.", "Μήνυμα Ενημέρωσης", MessageBoxButtons.OK, MessageBoxIcon.Information)
            Else
                Dim SaveFileDialog As New XtraSaveFileDialog()
                SaveFileDialog.Filter = "PDF Documents (.pdf)|*.pdf"
                SaveFileDialog.Title = "Αποθήκευση Αρχείου"
                SaveFileDialog.InitialDirectory = Environment.GetFolderPath(Environment.SpecialFolder.Desktop)

                If SaveFileDialog.ShowDialog() = DialogResult.OK Then
                    ' PDF export uses the library's default options, with no settings passed.
                    GV_List.ExportToPdf(SaveFileDialog.FileName)

                    'Εμφάνιση Αρχείου
                    If Check_File_Exists(SaveFileDialog.FileName) Then
                        If XtraMessageBox.Show(Me, "Επιτυχής εξαγωγή δεδομένων." & ControlChars.NewLine & "Θέλετε να ανοίξετε το αρχείο ?", "Μήνυμα Επιβεβαίωσης", MessageBoxButtons.YesNo, MessageBoxIcon.Question) = DialogResult.Yes Then Process.Start(ControlChars.Quote & SaveFileDialog.FileName & ControlChars.Quote)
                    End If
                End If
            End If

        Catch Exception As Exception
            XtraMessageBox.Show(Me, "Σφάλμα κατά την εξαγωγή δεδομένων." & ControlChars.NewLine & ControlChars.NewLine & "Σφάλμα: " & Exception.Message, "Μήνυμα Σφάλματος", MessageBoxButtons.OK, MessageBoxIcon.Warning)
        End Try
    End Sub

    Private Sub RibbonControl1_ShowCustomizationMenu(sender As Object, e As DevExpress.XtraBars.Ribbon.RibbonCustomizationMenuEventArgs) Handles RibbonControl1.ShowCustomizationMenu
        Try
            ' Only the menu opened from the Quick Access Toolbar's customize button is changed;
            ' other customization menus are left as they are.
            If e.HitInfo.HitTest = DevExpress.XtraBars.Ribbon.ViewInfo.RibbonHitTest.QatCustomizeButton Then

                ' Each entry whose caption matches the localized "customize QAT" text is hidden.
                ' Comparing against BarLocalizer's active string keeps this working in any UI
                ' language. Exceptions in this handler are swallowed, so the menu still opens
                ' unchanged.
                For Each Item As DevExpress.XtraBars.BarItemLink In e.CustomizationMenu.ItemLinks
                    Item.Visible = Item.Caption <> DevExpress.XtraBars.Localization.BarLocalizer.Active.GetLocalizedString(DevExpress.XtraBars.Localization.BarString.CustomizeQATButton)
                Next

            End If

        Catch
        End Try
    End Sub

    Private Sub GV_List_CustomDrawBandHeader(sender As Object, e As DevExpress.XtraGrid.Views.BandedGrid.BandHeaderCustomDrawEventArgs) Handles GV_List.CustomDrawBandHeader, View_Analysis_Eidos.CustomDrawBandHeader, View_Analysis_Kinhsh.CustomDrawBandHeader, View_Days.CustomDrawBandHeader, View_Mhnes.CustomDrawBandHeader
    End Sub

    ''' <summary>
    ''' The same handler serves GV_List and the four analysis views listed in its Handles clause.
    ''' </summary>
    Private Sub GV_List_CustomDrawColumnHeader(sender As Object, e As DevExpress.XtraGrid.Views.Grid.ColumnHeaderCustomDrawEventArgs) Handles GV_List.CustomDrawColumnHeader, View_Analysis_Eidos.CustomDrawColumnHeader, View_Analysis_Kinhsh.CustomDrawColumnHeader, View_Days.CustomDrawColumnHeader, View_Mhnes.CustomDrawColumnHeader
        Try
            ' Only headers drawn inside the column customization form are recolored. Normal
            ' headers in the grid keep their default look.
            If e.Info.CustomizationForm Then
                ' A column that has its own header BackColor keeps that color in the customization
                ' form. AllowColoring must be set, or the skin paints over the assigned
                ' background. The Nothing check skips headers that have no column.
                If e.Column IsNot Nothing AndAlso e.Column.AppearanceHeader.BackColor <> Color.Empty Then
                    e.Appearance.BackColor = e.Column.AppearanceHeader.BackColor
                    e.Info.AllowColoring = True
                End If
            End If

        Catch Exception As Exception
        End Try
    End Sub

    Private Sub GV_List_CustomDrawFilterPanel(sender As Object, e As DevExpress.XtraGrid.Views.Base.CustomDrawObjectEventArgs) Handles GV_List.CustomDrawFilterPanel, View_Analysis_Eidos.CustomDrawFilterPanel, View_Analysis_Kinhsh.CustomDrawFilterPanel, View_Days.CustomDrawFilterPanel, View_Mhnes.CustomDrawFilterPanel
        ' The filter panel shows only while the list is filtered; these colours make that stand out.
        e.Appearance.BackColor = Color.LightYellow
        e.Appearance.ForeColor = Color.Blue
    End Sub

End Class
