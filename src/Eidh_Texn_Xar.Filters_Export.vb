' Keeps named row filters for the grid GV_List per user and per form key, and exports the grid's
' current contents to Excel, Word or PDF. The filters live in m0_settings_layout_filters and are
' read by Fr_Load_Row_Filters into the "Filters" table of TMP_DataSet, which backs the lookup
' LUE_Row_Filter. Picking an entry applies its stored text as GV_List.ActiveFilterString. The
' save, update, rename and delete buttons each write to the database and then reload the table.
' The reload clears the selection, so these handlers capture any value they still need beforehand
' and select the row again by its nr01 key afterwards. The remaining handlers change the
' find-panel mode, hide one ribbon menu entry and colour grid headers and the filter panel.
Imports DevExpress.Spreadsheet.Charts
Imports DevExpress.XtraBars
Imports DevExpress.XtraBars.Localization
Imports DevExpress.XtraCharts.Native
Imports DevExpress.XtraEditors

Partial Public Class Eidh_Texn_Xar
    Inherits DevExpress.XtraEditors.XtraForm

#Region "Ευρεση Τύπου Εύρεσης Στηλών"
    ''' <summary>
    ''' Switches the find panel between its two DevExpress modes. "1" keeps every row and highlights
    ''' matches, while "2" hides rows that do not match. Any other value leaves the current
    ''' behaviour as it is.
    ''' </summary>
    Private Sub Find_Type_EditValueChanged(sender As Object, e As EventArgs) Handles Find_Type.EditValueChanged

        Select Case Find_Type.EditValue.ToString
            Case "1"
                GV_List.OptionsFind.Behavior = DevExpress.XtraEditors.FindPanelBehavior.Search
            Case "2"
                GV_List.OptionsFind.Behavior = DevExpress.XtraEditors.FindPanelBehavior.Filter
        End Select
    End Sub
#End Region

#Region "Προβολή Κελιών Φίλτρων"
    ''' <summary>
    ''' Shows or hides all the filtering UI together and switches the grid's own filtering with it.
    ''' </summary>
    Private Sub Chk_Show_Row_Filters_CheckedChanged(sender As Object, e As ItemClickEventArgs) Handles Chk_Show_Row_Filters.CheckedChanged
        Try
            Select Case Chk_Show_Row_Filters.Checked
                Case True
                    LUE_Row_Filter.Visibility = BarItemVisibility.Always
                    Pull_Down_Menu_Filters.Visibility = BarItemVisibility.Always
                    GV_List.OptionsCustomization.AllowFilter = True
                    GV_List.OptionsView.ShowAutoFilterRow = True
                    ' When filters are turned back on, the stored filter of the entry still
                    ' selected in the lookup is applied again. This is needed because turning them
                    ' off cleared the column filters but kept the selection.
                    If LUE_Row_Filter.EditValue IsNot Nothing Then
                        Dim Row As DataRowView = REP_LUE_Row_Filter.GetDataSourceRowByKeyValue(LUE_Row_Filter.EditValue)
                        GV_List.ActiveFilterString = Row.Item("Filter").ToString
                    End If
                Case False
                    LUE_Row_Filter.Visibility = BarItemVisibility.Never
                    Pull_Down_Menu_Filters.Visibility = BarItemVisibility.Never
                    GV_List.OptionsCustomization.AllowFilter = False
                    GV_List.OptionsView.ShowAutoFilterRow = False
                    ' Only the grid's filter is removed here. LUE_Row_Filter keeps its value,
                    ' which the checked branch relies on when filters are shown again.
                    GV_List.ClearColumnsFilter()
            End Select
        Catch ex As Exception
            XtraMessageBox.Show("Μη Αναμενόμενο Σφάλμα (Chk_Show_Row_Filters_CheckedChanged)." & ControlChars.NewLine &
                                "Σφάλμα: " & ex.Message & " " & If(ex.InnerException IsNot Nothing, ex.InnerException.ToString, ""), "Μήνυμα Σφάλματος", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub
#End Region

#Region "Φόρτωση Φίλτρων Γραμμών"
    ''' <summary>
    ''' Rebuilds the lookup's data from the user's saved filters for this form. The form key is
    ''' Me.Name, an underscore and GV_List.Tag: a form named X whose grid Tag is Y is stored as
    ''' "X_Y". The save handler writes the same key, so both must be built the same way.
    ''' </summary>
    Private Sub Fr_Load_Row_Filters()
        Try
            Dim Command As String = "SELECT nr01 AS 'Κωδ.', name AS `Όνομα Φίλτρου`, Value AS `Filter` FROM [DEM_DB].m0_settings_layout_filters WHERE Type = 'Filter' AND User = '" & EscapeSTR(MainForm.Username) & "' AND Form_Name = '" & Me.Name & "_" & GV_List.Tag.ToString & "'"
            ' The old "Filters" table is removed first because a DataSet rejects a second table
            ' with the same name. Removing it also lets the lookup rebind to fresh rows.
            If TMP_DataSet.Tables.Contains("Filters") Then TMP_DataSet.Tables.Remove("Filters")
            TMP_DataSet.Tables.Add(RETURN_TABLE(Command, "Filters"))

            REP_LUE_Row_Filter.DisplayMember = "Όνομα Φίλτρου"
            ' nr01, aliased as "Κωδ.", is the key that LUE_Row_Filter.EditValue holds. The delete,
            ' update and rename handlers pass it straight back into their WHERE clauses.
            REP_LUE_Row_Filter.ValueMember = "Κωδ."
            REP_LUE_Row_Filter.DataSource = TMP_DataSet.Tables("Filters")
            REP_LUE_Row_Filter.PopulateColumns()

            ' Index 1 is the name column in the query's column order, so typing in the lookup
            ' searches by filter name rather than by code.
            REP_LUE_Row_Filter.AutoSearchColumnIndex = 1
            REP_LUE_Row_Filter.Columns("Κωδ.").Width = 15
            ' The Filter column is hidden but stays in the table. The handlers read it through
            ' GetDataSourceRowByKeyValue to get the filter text.
            REP_LUE_Row_Filter.Columns("Filter").Visible = False
            ' Resetting the selection goes through LUE_Row_Filter_EditValueChanged, which can
            ' clear the active grid filter. Callers that want to keep a filter select the row
            ' again after this call.
            LUE_Row_Filter.EditValue = Nothing
        Catch ex As Exception
            XtraMessageBox.Show("Μη Αναμενόμενο Σφάλμα (Fr_Load_Row_Filters)." & ControlChars.NewLine &
                                "Σφάλμα: " & ex.Message & " " & If(ex.InnerException IsNot Nothing, ex.InnerException.ToString, ""), "Μήνυμα Σφάλματος", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub
#End Region

#Region "Εύρεση Φίλτρου Γραμμών"
    ''' <summary>
    ''' Keeps the grid filter in step with the lookup. An empty selection removes the filter, and
    ''' any other key applies the Filter text stored in that row.
    ''' </summary>
    Private Sub LUE_Row_Filter_EditValueChanged(sender As Object, e As EventArgs) Handles LUE_Row_Filter.EditValueChanged
        Try
            If LUE_Row_Filter.EditValue Is Nothing Then
                GV_List.ActiveFilterString = Nothing
            Else
                Dim Row As DataRowView = REP_LUE_Row_Filter.GetDataSourceRowByKeyValue(LUE_Row_Filter.EditValue)
                GV_List.ActiveFilterString = Row.Item("Filter").ToString
            End If
        Catch ex As Exception
            XtraMessageBox.Show("Μη Αναμενόμενο Σφάλμα (LUE_Row_Filter_EditValueChanged)." & ControlChars.NewLine &
                                "Σφάλμα: " & ex.Message & " " & If(ex.InnerException IsNot Nothing, ex.InnerException.ToString, ""), "Μήνυμα Σφάλματος", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub
#End Region

#Region "Αποθήκευση Φίλτρου Γραμμών"
    ''' <summary>
    ''' Saves the grid's current filter under a name the user types, then selects the new entry so
    ''' it stays applied.
    ''' </summary>
    Private Sub BTN_Save_Filter_ItemClick(sender As Object, e As ItemClickEventArgs) Handles BTN_Save_Filter.ItemClick
        Try
            'Επιβεβαίωση Φίλτρου
            If GV_List.ActiveFilterString.ToString = "" Then
                XtraMessageBox.Show("Δεν έχετε ορίσει κανένα φίλτρο.", "Μήνυμα Σφάλματος", MessageBoxButtons.OK, MessageBoxIcon.Error)
                Exit Sub
            End If

            'Δημιουργία Input Box
            Const Input_MaxLength As Integer = 50
            Dim edit As New TextEdit
            Dim args As New XtraInputBoxArgs
            args.Caption = "Νέο Φίλτρο"
            args.Prompt = "Όνομα Φίλτρου:"
            args.Editor = edit
            args.DefaultButtonIndex = 0
            ' XtraInputBox.Show returns Nothing when the dialog is cancelled. In that case the
            ' whole insert block is skipped.
            Dim result As Object = XtraInputBox.Show(args)

            'Εισαγωγή Δεδομένων Νέου Φίλτρου
            If result IsNot Nothing Then
                ' The name is passed through String_Limit with 50 before it is used in both the
                ' INSERT and the search that follows. The search then compares against the same
                ' text that was stored.
                result = String_Limit(result.ToString, Input_MaxLength)

                ' The row is stored with Type 'Filter' and the same user and form key that
                ' Fr_Load_Row_Filters selects on, so the next reload includes it.
                DATABASE_UPDATE("INSERT INTO [DEM_DB].m0_settings_layout_filters (User, Form_Name, Type, Name, Value) VALUES (
'" & EscapeSTR(MainForm.Username) & "', 
'" & Me.Name & "_" & GV_List.Tag.ToString & "', 
'Filter', 
'" & EscapeSTR(result.ToString) & "', 
'" & EscapeSTR(GV_List.ActiveFilterString) & "')")
                ' The filter text is copied before the reload. Fr_Load_Row_Filters clears the
                ' lookup, and through LUE_Row_Filter_EditValueChanged that can also clear
                ' GV_List.ActiveFilterString.
                Dim Saved_Filter As String = GV_List.ActiveFilterString
                Fr_Load_Row_Filters()

                ' The new row is found by its display name and filter, because the insert does not hand back
                ' the new nr01. The name used is the truncated one, so it matches what was stored.
                Dim Row As DataRowView = Nothing
                ' Every row is visited and each match replaces the one before. If two saved
                ' entries share the same name and filter text, the last one in the view is
                ' selected.
                For Each View_Row As DataRowView In TMP_DataSet.Tables("Filters").DefaultView
                    If View_Row.Item("Όνομα Φίλτρου").ToString = result.ToString AndAlso View_Row.Item("Filter").ToString = Saved_Filter Then Row = View_Row
                Next
                ' Selecting the entry applies its filter again through
                ' LUE_Row_Filter_EditValueChanged. The key goes through CULng, as in the update
                ' and rename handlers.
                LUE_Row_Filter.EditValue = CULng(Row.Item("Κωδ."))
                XtraMessageBox.Show("Το νέο φίλτρο αποθηκεύτηκε επιτυχώς.", "Μήνυμα Ενημέρωσης", MessageBoxButtons.OK, MessageBoxIcon.Information)
            End If
        Catch ex As Exception
            XtraMessageBox.Show("Μη Αναμενόμενο Σφάλμα (BTN_Save_Filter_ItemClick)." & ControlChars.NewLine &
                                "Σφάλμα: " & ex.Message & " " & If(ex.InnerException IsNot Nothing, ex.InnerException.ToString, ""), "Μήνυμα Σφάλματος", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub
#End Region

#Region "Διαγραφή Επιλεγμένου Φίλτρου Γραμμών"
    ''' <summary>
    ''' Deletes the selected saved filter after the user confirms by its displayed name.
    ''' </summary>
    Private Sub BTN_Delete_Filter_ItemClick(sender As Object, e As ItemClickEventArgs) Handles BTN_Delete_Filter.ItemClick
        Try
            'Επιβεβαίωση Επιλεγμένου Φίλτρου
            If LUE_Row_Filter.EditValue Is Nothing Then
                XtraMessageBox.Show("Δεν έχετε επιλέξει φίλτρο προς διαγραφή", "Μήνυμα Σφάλματος", MessageBoxButtons.OK, MessageBoxIcon.Error)
                Exit Sub
            End If

            'Επιβεβαίωση Διαγραφής Επιλεγμένου Φίλτρου
            Dim Row As DataRowView = REP_LUE_Row_Filter.GetDataSourceRowByKeyValue(LUE_Row_Filter.EditValue)
            Dim Row_Name As String = Row.Item("Όνομα Φίλτρου").ToString

            'Διαγραφή Επιλεγμένου Φίλτρου
            If XtraMessageBox.Show("Θέλετε να διαγράψετε το φίλτρο [" & Row_Name & "] ?", "Μήνυμα Επιβεβαίωσης", MessageBoxButtons.YesNo, MessageBoxIcon.Question) = DialogResult.Yes Then
                ' Rows are deleted by nr01 alone, using the key held by the lookup.
                DATABASE_DELETE("DELETE FROM [DEM_DB].m0_settings_layout_filters WHERE nr01 = '" & LUE_Row_Filter.EditValue.ToString & "'")
                ' The grid filter is cleared together with the deleted entry. The reload then
                ' leaves the lookup empty, so no saved filter stays selected.
                GV_List.ClearColumnsFilter()
                Fr_Load_Row_Filters()
            End If
        Catch ex As Exception
            XtraMessageBox.Show("Μη Αναμενόμενο Σφάλμα (BTN_Delete_Filter_ItemClick)." & ControlChars.NewLine &
                                "Σφάλμα: " & ex.Message & " " & If(ex.InnerException IsNot Nothing, ex.InnerException.ToString, ""), "Μήνυμα Σφάλματος", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub
#End Region

#Region "Ενημέρωση Επιλεγμένου Φίλτρου Γραμμών"
    ''' <summary>
    ''' Overwrites the stored text of the selected entry with whatever filter the grid has now. The
    ''' name and key stay the same.
    ''' </summary>
    Private Sub BTN_Update_Filter_ItemClick(sender As Object, e As ItemClickEventArgs) Handles BTN_Update_Filter.ItemClick
        Try
            'Επιβεβαίωση Επιλεγμένου Φίλτρου
            If LUE_Row_Filter.EditValue Is Nothing Then
                XtraMessageBox.Show("Δεν έχετε επιλέξει φίλτρο.", "Μήνυμα Σφάλματος", MessageBoxButtons.OK, MessageBoxIcon.Error)
                Exit Sub
            End If

            'Ενημέρωση Επιλεγμένου Φίλτρου
            Dim ROW_ID As String = LUE_Row_Filter.EditValue.ToString
            DATABASE_UPDATE("UPDATE [DEM_DB].m0_settings_layout_filters SET 
Value = '" & EscapeSTR(GV_List.ActiveFilterString) & "' WHERE nr01 = '" & ROW_ID & "'")
            Fr_Load_Row_Filters()
            ' Selecting the same key again reapplies the just-saved text through the
            ' EditValueChanged handler, so the grid ends with the same filter it had before the
            ' click.
            LUE_Row_Filter.EditValue = CULng(ROW_ID)
            XtraMessageBox.Show("Ολοκληρώθηκε η ενημέρωση του επιλεγμένου φίλτρου.", "Μήνυμα Ενημέρωσης", MessageBoxButtons.OK, MessageBoxIcon.Information)
        Catch ex As Exception
            XtraMessageBox.Show("Μη Αναμενόμενο Σφάλμα (BTN_Update_Filter_ItemClick)." & ControlChars.NewLine &
                                "Σφάλμα: " & ex.Message & " " & If(ex.InnerException IsNot Nothing, ex.InnerException.ToString, ""), "Μήνυμα Σφάλματος", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub
#End Region

#Region "Μετονομασία Επιλεγμένου Φίλτρου Γραμμών"
    ''' <summary>
    ''' Changes only the Name of the selected entry. It follows the same capture, write, reload and
    ''' reselect steps as the update handler.
    ''' </summary>
    Private Sub BTN_Rename_Filter_ItemClick(sender As Object, e As ItemClickEventArgs) Handles BTN_Rename_Filter.ItemClick
        Try
            'Επιβεβαίωση Επιλεγμένου Φίλτρου
            If LUE_Row_Filter.EditValue Is Nothing Then
                XtraMessageBox.Show("Δεν έχετε επιλέξει φίλτρο.", "Μήνυμα Σφάλματος", MessageBoxButtons.OK, MessageBoxIcon.Error)
                Exit Sub
            Else
                'Μετονομασία Επιλεγμένου Φίλτρου
                Const Input_MaxLength As Integer = 50
                Dim ROW_ID As String = LUE_Row_Filter.EditValue.ToString
                Dim edit As New TextEdit
                Dim args As New XtraInputBoxArgs
                args.Caption = "Μετονομασία Φίλτρου"
                args.Prompt = "Νέο Όνομα Φίλτρου:"
                args.Editor = edit
                args.DefaultButtonIndex = 0
                Dim result As Object = XtraInputBox.Show(args)

                If result IsNot Nothing Then
                    ' The new name goes through String_Limit with 50, the same value the save
                    ' handler uses.
                    result = String_Limit(result.ToString, Input_MaxLength)
                    DATABASE_UPDATE("UPDATE [DEM_DB].m0_settings_layout_filters SET Name = '" & EscapeSTR(result.ToString) & "' WHERE nr01 = '" & ROW_ID & "'")
                    Fr_Load_Row_Filters()
                    LUE_Row_Filter.EditValue = CULng(ROW_ID)
                    XtraMessageBox.Show("Ολοκληρώθηκε η μετονομασία του επιλεγμένου φίλτρου.", "Μήνυμα Ενημέρωσης", MessageBoxButtons.OK, MessageBoxIcon.Information)
                End If
            End If
        Catch ex As Exception
            XtraMessageBox.Show("Μη Αναμενόμενο Σφάλμα (BTN_Rename_Filter_ItemClick)." & vbNewLine & "Σφάλμα: " & ex.Message & " " & If(ex.InnerException IsNot Nothing, ex.InnerException.ToString(), ""), "Μήνυμα Σφάλματος", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub
#End Region

#Region "Εξαγωγή Δεδομένων σε Excel"
    ''' <summary>
    ''' Writes the grid to an .xlsx file chosen by the user. Nothing happens when the grid has no
    ''' data source.
    ''' </summary>
    Private Sub BTN_Export_XLS_ItemClick(sender As Object, e As ItemClickEventArgs) Handles BTN_Export_XLS.ItemClick
        Try
            If GV_List.DataSource Is Nothing Then Exit Sub
            'Επιλογή Αρχείου
            Dim Export_File_Dialog As New XtraSaveFileDialog With {
                .Filter = "Excel Documents (.xlsx)|*.xlsx",
                .Title = "Αποθήκευση Αρχείου",
                .InitialDirectory = Environment.GetFolderPath(Environment.SpecialFolder.Desktop)
            }

            If Export_File_Dialog.ShowDialog = DialogResult.OK Then
                ' Only the sheet name is set. Every other option keeps the DevExpress default.
                Dim Options_XLSX = New DevExpress.XtraPrinting.XlsxExportOptions With {
                    .SheetName = "Δεδομένα Λίστας"
                }

                'Εξαγωγή Αρχείου
                GV_List.ExportToXlsx(Export_File_Dialog.FileName, Options_XLSX)
            End If

            ' The success prompt depends on a file existing at the dialog's FileName, not on the
            ' export call itself.
            If Check_File_Exists(Export_File_Dialog.FileName) Then
                If XtraMessageBox.Show("Επιτυχής εξαγωγή δεδομένων." & ControlChars.NewLine & "Θέλετε να ανοίξετε το αρχείο ?", "Μήνυμα Επιβεβαίωσης", MessageBoxButtons.YesNo, MessageBoxIcon.Question) = DialogResult.Yes Then
                    ' The path is wrapped in double quotes before Process.Start opens it with the
                    ' program registered for its extension.
                    Process.Start("""" & Export_File_Dialog.FileName & """")
                End If
            End If
        Catch ex As Exception
            XtraMessageBox.Show("Σφάλμα κατά την εξαγωγή δεδομένων." & ControlChars.NewLine & ControlChars.NewLine & "Σφάλμα: " & ex.Message, "Μήνυμα Σφάλματος", MessageBoxButtons.OK, MessageBoxIcon.Warning)
        End Try
    End Sub
#End Region

#Region "Εξαγωγή Δεδομένων σε Word"
    ''' <summary>
    ''' Same steps as the Excel export, writing a .docx file instead.
    ''' </summary>
    Private Sub BTN_Export_DOC_ItemClick(sender As Object, e As ItemClickEventArgs) Handles BTN_Export_DOC.ItemClick
        Try
            If GV_List.DataSource Is Nothing Then Exit Sub
            'Επιλογή Αρχείου
            Dim Export_File_Dialog As New XtraSaveFileDialog With {
                .Filter = "Word Documents (.docx)|*.docx",
                .Title = "Αποθήκευση Αρχείου",
                .InitialDirectory = Environment.GetFolderPath(Environment.SpecialFolder.Desktop)
            }

            If Export_File_Dialog.ShowDialog = DialogResult.OK Then
                ' SingleFile puts the whole grid into one document, and KeepRowHeight keeps the
                ' grid's row heights in the Word table.
                Dim Options_DOCX = New DevExpress.XtraPrinting.DocxExportOptions With {
                        .ExportMode = DevExpress.XtraPrinting.DocxExportMode.SingleFile,
                        .KeepRowHeight = True
                    }

                'Εξαγωγή Αρχείου
                GV_List.ExportToDocx(Export_File_Dialog.FileName, Options_DOCX)
            End If

            If Check_File_Exists(Export_File_Dialog.FileName) Then
                If XtraMessageBox.Show("Επιτυχής εξαγωγή δεδομένων." & ControlChars.NewLine & "Θέλετε να ανοίξετε το αρχείο ?", "Μήνυμα Επιβεβαίωσης", MessageBoxButtons.YesNo, MessageBoxIcon.Question) = DialogResult.Yes Then
                    Process.Start("""" & Export_File_Dialog.FileName & """")
                End If
            End If
        Catch ex As Exception
            XtraMessageBox.Show("Σφάλμα κατά την εξαγωγή δεδομένων." & ControlChars.NewLine & ControlChars.NewLine & "Σφάλμα: " & ex.Message, "Μήνυμα Σφάλματος", MessageBoxButtons.OK, MessageBoxIcon.Warning)
        End Try
    End Sub
#End Region

#Region "Εξαγωγή Δεδομένων σε PDF"
    ''' <summary>
    ''' Same steps as the other exports, but ExportToPdf runs with its default options because no
    ''' options object is passed.
    ''' </summary>
    Private Sub BTN_Export_PDF_ItemClick(sender As Object, e As ItemClickEventArgs) Handles BTN_Export_PDF.ItemClick
        Try
            If GV_List.DataSource Is Nothing Then Exit Sub
            'Επιλογή Αρχείου
            Dim Export_File_Dialog As New XtraSaveFileDialog With {
                .Filter = "PDF Documents (.pdf)|*.pdf",
                .Title = "Αποθήκευση Αρχείου",
                .InitialDirectory = Environment.GetFolderPath(Environment.SpecialFolder.Desktop)
            }

            If Export_File_Dialog.ShowDialog = DialogResult.OK Then
                'Εξαγωγή Αρχείου
                GV_List.ExportToPdf(Export_File_Dialog.FileName)
            End If

            If Check_File_Exists(Export_File_Dialog.FileName) Then
                If XtraMessageBox.Show("Επιτυχής εξαγωγή δεδομένων." & ControlChars.NewLine & "Θέλετε να ανοίξετε το αρχείο ?", "Μήνυμα Επιβεβαίωσης", MessageBoxButtons.YesNo, MessageBoxIcon.Question) = DialogResult.Yes Then
                    Process.Start("""" & Export_File_Dialog.FileName & """")
                End If
            End If
        Catch ex As Exception
            XtraMessageBox.Show("Σφάλμα κατά την εξαγωγή δεδομένων." & ControlChars.NewLine & ControlChars.NewLine & "Σφάλμα: " & ex.Message, "Μήνυμα Σφάλματος", MessageBoxButtons.OK, MessageBoxIcon.Warning)
        End Try
    End Sub
#End Region

#Region "Ενέργειες Δεξιού Κλικ Ribbon"
    ''' <summary>
    ''' When the quick access toolbar's right-click menu opens, the entry for showing the toolbar
    ''' below the ribbon is hidden and all other entries stay visible.
    ''' </summary>
    Private Sub RibbonControl1_ShowCustomizationMenu(sender As Object, e As DevExpress.XtraBars.Ribbon.RibbonCustomizationMenuEventArgs) Handles RibbonControl1.ShowCustomizationMenu
        Try
            If e.HitInfo.HitTest = DevExpress.XtraBars.Ribbon.ViewInfo.RibbonHitTest.Toolbar Then
                Dim link As BarItemLink
                For Each link In e.CustomizationMenu.ItemLinks
                    ' The entry is matched by its caption against the text of the active
                    ' BarLocalizer, so the match also holds when the UI language changes. Errors
                    ' are ignored so that the menu still opens.
                    link.Visible = Not link.Caption = BarLocalizer.Active.GetLocalizedString(BarString.ShowQATBelowRibbon)
                Next
            End If
        Catch ex As Exception

        End Try
    End Sub
#End Region

#Region "Ενέργεια Grid Βαφής Επικεφαλίδων"
    ''' <summary>
    ''' While a band is drawn in the customization form, the header back colour set on the band is
    ''' copied to the drawn item. Bands with no colour keep the default look.
    ''' </summary>
    Private Sub GV_List_CustomDrawBandHeader(sender As Object, e As DevExpress.XtraGrid.Views.BandedGrid.BandHeaderCustomDrawEventArgs) Handles GV_List.CustomDrawBandHeader
        Try
            If e.Info.CustomizationForm Then
                If e.Band IsNot Nothing And e.Band.AppearanceHeader.BackColor <> Color.Empty Then
                    e.Appearance.BackColor = e.Band.AppearanceHeader.BackColor
                    ' AllowColoring lets the custom BackColor show. Errors are ignored so that
                    ' painting carries on.
                    e.Info.AllowColoring = True
                End If
            End If
        Catch ex As Exception

        End Try
    End Sub
    ''' <summary>
    ''' Same rule as for bands, applied to column headers in the customization form: only columns
    ''' whose header back colour is not Color.Empty are recoloured.
    ''' </summary>
    Private Sub GV_List_CustomDrawColumnHeader(sender As Object, e As DevExpress.XtraGrid.Views.Grid.ColumnHeaderCustomDrawEventArgs) Handles GV_List.CustomDrawColumnHeader
        Try
            If e.Info.CustomizationForm Then
                If e.Column IsNot Nothing And e.Column.AppearanceHeader.BackColor <> Color.Empty Then
                    e.Appearance.BackColor = e.Column.AppearanceHeader.BackColor
                    e.Info.AllowColoring = True
                End If
            End If
        Catch ex As Exception

        End Try
    End Sub

    Private Sub GV_List_CustomDrawFilterPanel(sender As Object, e As DevExpress.XtraGrid.Views.Base.CustomDrawObjectEventArgs) Handles GV_List.CustomDrawFilterPanel
        ' The filter panel shows only while the list is filtered; these colours make that stand out.
        e.Appearance.BackColor = Color.LightYellow
        e.Appearance.ForeColor = Color.Blue
    End Sub
#End Region

End Class
