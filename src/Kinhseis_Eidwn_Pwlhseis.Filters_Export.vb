' Lets the user save, update, rename and delete named row filters for the GV_List grid, and export
' the grid to XLSX, DOCX or PDF. Each filter is stored in m0_settings_layout_filters under the
' current user, this form's Name and the type 'Filter', with the grid's ActiveFilterString text as
' its value. Each filter action first writes to the database and then calls Fr_Load_Row_Filters to
' rebuild the lookup. Save, update and rename then set LUE_Row_Filter.EditValue again, so that the
' list reloads before the selection is restored. The remaining handlers adjust how the grid looks
' and trim its popup and ribbon menus.
Imports SelteVel_ERP_Manager.Mod_SQL_Functions
Imports SelteVel_ERP_Manager.Mod_Functions
Imports SelteVel_ERP_Manager.Mod_Grid_Functions
Imports SelteVel_ERP_Manager.Mod_File_Functions
Imports DevExpress.LookAndFeel
Imports DevExpress.XtraBars
Imports DevExpress.XtraBars.Ribbon
Imports DevExpress.XtraBars.Localization
Imports DevExpress.XtraCharts
Imports DevExpress.XtraEditors
Imports DevExpress.XtraEditors.Repository
Imports DevExpress.XtraGrid.Views.BandedGrid
Imports DevExpress.XtraGrid.Views.Grid
Imports DevExpress.Utils
Imports DevExpress.Utils.Menu
Imports DevExpress.XtraGrid.Menu
Imports DevExpress.XtraGrid.Views.Base
Imports DevExpress.XtraPrinting

Partial Public Class Kinhseis_Eidwn_Pwlhseis
    Inherits DevExpress.XtraEditors.XtraForm

    'Page Variables

    Private Sub BTN_Save_Filter_ItemClick(sender As Object, e As ItemClickEventArgs) Handles BTN_Save_Filter.ItemClick
        Try
            ' An empty ActiveFilterString means no filter is applied to the grid, so the user is
            ' told and nothing is written.
            If GV_List.ActiveFilterString.ToString = "" Then
                XtraMessageBox.Show(Me, "Δεν έχετε ορίσει κανένα φίλτρο.", "Μήνυμα Σφάλματος", MessageBoxButtons.OK, MessageBoxIcon.Error)
                Exit Sub
            End If
            ' A plain TextEdit is the input box's editor, so the name is typed in as free text.
            Dim Filter_Name As New TextEdit
            Dim Xtra_Input_Name As New XtraInputBoxArgs
            Xtra_Input_Name.Caption = "Νέο Φίλτρο"
            Xtra_Input_Name.Prompt = "Όνομα Φίλτρου:"
            Xtra_Input_Name.Editor = Filter_Name
            Xtra_Input_Name.DefaultButtonIndex = 0

            ' A result of Nothing is treated as a cancel and nothing is saved. An empty name that
            ' is confirmed still goes on to be stored.
            Dim Result_Name = XtraInputBox.Show(Xtra_Input_Name)
            If Result_Name IsNot Nothing Then

                ' The name is passed through String_Limit with 50 before it is escaped. The same
                ' limit is used when a filter is renamed.
                Result_Name = String_Limit(Result_Name.ToString, 50)

                ' The row is keyed by MainForm.Username and by this form's Name, so each user
                ' keeps separate filters for each form. Only the name and the filter text go
                ' through EscapeSTR.
                DATABASE_UPDATE("INSERT INTO [DEM_DB].m0_settings_layout_filters (User, Form_Name, Type, Name, Value) VALUES (" & vbCrLf &
                                "'" & MainForm.Username & "', " & vbCrLf &
                                "'" & Name & "', " & vbCrLf &
                                "'Filter', " & vbCrLf &
                                "'" & EscapeSTR(Result_Name.ToString) & "', " & vbCrLf &
                                "'" & EscapeSTR(GV_List.ActiveFilterString) & "')")
                Fr_Load_Row_Filters()
                ' The new filter's key is read back from the reloaded lookup by its display name,
                ' so the reload must come first. If no row matches, the exception lands in the
                ' handler below after the insert has already run.
                ' Of the filters with this name, the one with the highest key, the newest, is taken.
                Dim Drv As DataRowView = Newest_Filter_Row(TMP_DataSet.Tables("Filters"), Result_Name)
                ' The key column "Κωδ." is converted to ULong so it matches the lookup's key type.
                ' Assigning it selects the new filter in the editor.
                LUE_Row_Filter.EditValue = CULng(Drv("Κωδ."))
                XtraMessageBox.Show(Me, "Το νέο φίλτρο αποθηκεύτηκε επιτυχώς.", "Μήνυμα Ενημέρωσης", MessageBoxButtons.OK, MessageBoxIcon.Information)
            Else
                Exit Sub
            End If
        Catch ex As Exception
            XtraMessageBox.Show(Me, "Μη Αναμενόμενο Σφάλμα (BTN_Save_Filter_ItemClick)." & vbCrLf & "Σφάλμα: " & ex.Message & " " & If(ex.InnerException IsNot Nothing, ex.InnerException.ToString, ""), "Μήνυμα Σφάλματος", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub
    ''' <summary>
    ''' Deletes the selected filter after the user confirms it. The current grid filter is then
    ''' cleared and the list reloaded, and no filter is selected afterwards.
    ''' </summary>
    Private Sub BTN_Delete_Filter_ItemClick(sender As Object, e As ItemClickEventArgs) Handles BTN_Delete_Filter.ItemClick
        Try
            ' Only a missing selection is rejected here. The update and rename handlers also
            ' reject the key "-1".
            If LUE_Row_Filter.EditValue Is Nothing Then
                XtraMessageBox.Show(Me, "Δεν έχετε επιλέξει φίλτρο προς διαγραφή", "Μήνυμα Σφάλματος", MessageBoxButtons.OK, MessageBoxIcon.Error)
                Exit Sub
            End If
            ' The display name is looked up by key in the lookup's data source and is used only in
            ' the confirmation text. If no row matches the key, indexing the result throws, and
            ' the handler below reports it.
            Dim Selected_Filter_Name As String = CType(REP_LUE_Row_Filter.GetDataSourceRowByKeyValue(LUE_Row_Filter.EditValue), DataRowView)("Όνομα Φίλτρου").ToString
            If XtraMessageBox.Show(Me, "Θέλετε να διαγράψετε το φίλτρο [" & Selected_Filter_Name & "] ?", "Μήνυμα Επιβεβαίωσης", MessageBoxButtons.YesNo, MessageBoxIcon.Question) = DialogResult.Yes Then
                DATABASE_DELETE("DELETE FROM [DEM_DB].m0_settings_layout_filters WHERE nr01 = '" & LUE_Row_Filter.EditValue.ToString & "'")
                ' The grid's column filters are cleared so that the deleted filter's conditions
                ' are no longer applied to the list.
                GV_List.ClearColumnsFilter()
                Fr_Load_Row_Filters()
            End If
        Catch ex As Exception
            XtraMessageBox.Show(Me, "Μη Αναμενόμενο Σφάλμα (BTN_Delete_Filter_ItemClick)." & vbCrLf & "Σφάλμα: " & ex.Message & " " & If(ex.InnerException IsNot Nothing, ex.InnerException.ToString, ""), "Μήνυμα Σφάλματος", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub
    ''' <summary>
    ''' Replaces the stored filter text of the selected filter with the grid's current
    ''' ActiveFilterString. The name stays unchanged.
    ''' </summary>
    Private Sub BTN_Update_Filter_ItemClick(sender As Object, e As ItemClickEventArgs) Handles BTN_Update_Filter.ItemClick
        Try
            If LUE_Row_Filter.EditValue Is Nothing OrElse LUE_Row_Filter.EditValue.ToString = "-1" Then
                XtraMessageBox.Show(Me, "Δεν έχετε επιλέξει φίλτρο.", "Μήνυμα Σφάλματος", MessageBoxButtons.OK, MessageBoxIcon.Error)
                Exit Sub
            End If
            ' The key is kept as a string before the reload, so that the selection can be restored
            ' from it afterwards.
            Dim Selected_Filter_ID As String = LUE_Row_Filter.EditValue.ToString
            ' Only the Value column changes, and the row is found by nr01. This handler does not
            ' check for an empty filter, so clearing the grid and pressing update stores an empty
            ' filter.
            DATABASE_UPDATE("UPDATE [DEM_DB].m0_settings_layout_filters SET " & vbCrLf &
                            "Value = '" & EscapeSTR(GV_List.ActiveFilterString) & "' WHERE nr01 = '" & Selected_Filter_ID & "'")
            Fr_Load_Row_Filters()
            ' The reload rebuilds the lookup, so the saved key is assigned again, as a ULong, to
            ' keep the same filter selected.
            LUE_Row_Filter.EditValue = CULng(Selected_Filter_ID)
            XtraMessageBox.Show(Me, "Ολοκληρώθηκε η ενημέρωση του επιλεγμένου φίλτρου.", "Μήνυμα Ενημέρωσης", MessageBoxButtons.OK, MessageBoxIcon.Information)
        Catch ex As Exception
            XtraMessageBox.Show(Me, "Μη Αναμενόμενο Σφάλμα (BTN_Update_Filter_ItemClick)." & vbCrLf & "Σφάλμα: " & ex.Message & " " & If(ex.InnerException IsNot Nothing, ex.InnerException.ToString, ""), "Μήνυμα Σφάλματος", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub
    ''' <summary>
    ''' Renames the selected filter through the same input box as saving does. The filter text is
    ''' not touched, and the selection is restored after the reload.
    ''' </summary>
    Private Sub BTN_Rename_Filter_ItemClick(sender As Object, e As ItemClickEventArgs) Handles BTN_Rename_Filter.ItemClick
        Try
            If LUE_Row_Filter.EditValue Is Nothing OrElse LUE_Row_Filter.EditValue.ToString = "-1" Then
                XtraMessageBox.Show(Me, "Δεν έχετε επιλέξει φίλτρο.", "Μήνυμα Σφάλματος", MessageBoxButtons.OK, MessageBoxIcon.Error)
                Exit Sub
            End If
            Dim Selected_Filter_ID As String = LUE_Row_Filter.EditValue.ToString
            Dim Filter_Name As New TextEdit
            Dim Xtra_Input_Name As New XtraInputBoxArgs
            Xtra_Input_Name.Caption = "Μετονομασία Φίλτρου"
            Xtra_Input_Name.Prompt = "Νέο Όνομα Φίλτρου:"
            Xtra_Input_Name.Editor = Filter_Name
            Xtra_Input_Name.DefaultButtonIndex = 0

            Dim Result_Name = XtraInputBox.Show(Xtra_Input_Name)
            ' A cancelled input box returns Nothing and leaves the stored name as it was.
            If Result_Name IsNot Nothing Then
                Result_Name = String_Limit(Result_Name.ToString, 50)
                DATABASE_UPDATE("UPDATE [DEM_DB].m0_settings_layout_filters SET Name = '" & EscapeSTR(Result_Name.ToString) & "' WHERE nr01 = '" & Selected_Filter_ID & "'")
                Fr_Load_Row_Filters()
                LUE_Row_Filter.EditValue = CULng(Selected_Filter_ID)
                XtraMessageBox.Show(Me, "Ολοκληρώθηκε η μετονομασία του επιλεγμένου φίλτρου.", "Μήνυμα Ενημέρωσης", MessageBoxButtons.OK, MessageBoxIcon.Information)
            Else
                Exit Sub
            End If
        Catch ex As Exception
            XtraMessageBox.Show("Μη Αναμενόμενο Σφάλμα (BTN_Rename_Filter_ItemClick)." & vbNewLine & "Σφάλμα: " & ex.Message & " " & If(ex.InnerException IsNot Nothing, ex.InnerException.ToString(), ""), "Μήνυμα Σφάλματος", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

    ''' <summary>
    ''' Exports Grid_List to XLSX. If the grid has child views, the user first confirms the export
    ''' in a dialog that also holds the export-mode choice.
    ''' </summary>
    Private Sub BTN_Export_XLS_ItemClick(sender As Object, e As ItemClickEventArgs) Handles BTN_Export_XLSX.ItemClick
        Try
            ' Only a grid with no data source at all is rejected. A bound but empty source still
            ' goes on to the export.
            If GV_List.DataSource Is Nothing Then
                XtraMessageBox.Show(Me, "Η λίστα είναι άδεια.", "Μήνυμα Ενημέρωσης", MessageBoxButtons.OK, MessageBoxIcon.Information)
                Exit Sub
            Else
                ' The control is created even when no dialog is shown. Its RDG_Value is read later
                ' in either case, so when the dialog is skipped it keeps the control's initial
                ' value.
                Dim Message_Control = New MessageControl()
                ' A count above 1 means the grid holds views beyond the main one, such as child
                ' lists.
                If Grid_List.Views.Count > 1 Then
                    Dim LookAndFeel = New UserLookAndFeel(Me)
                    LookAndFeel.SetSkinStyle(SkinStyle.Bezier)
                    ' The Bezier skin is set on a separate UserLookAndFeel owned by this dialog,
                    ' so only the dialog takes that look. Any result other than OK ends the export
                    ' before the save dialog opens.
                    If (XtraDialog.Show(LookAndFeel, Message_Control, "Εντοπίστηκαν Θυγατρικές Λίστες", MessageBoxButtons.OKCancel) <> DialogResult.OK) Then Exit Sub
                End If

                Dim SaveFileDialog1 As New XtraSaveFileDialog
                SaveFileDialog1.Filter = "Excel Documents (.xlsx)|*.xlsx"
                SaveFileDialog1.Title = "Αποθήκευση Αρχείου"
                SaveFileDialog1.InitialDirectory = Environment.GetFolderPath(Environment.SpecialFolder.Desktop)
                If SaveFileDialog1.ShowDialog = DialogResult.OK Then
                    Dim options As New XlsxExportOptions() With {.SheetName = "Δεδομένα Λίστας"}
                    ' An RDG_Value of "1" selects DataAware and any other value selects WYSIWYG.
                    ' DefaultExportType is a static library setting, so the choice remains in
                    ' force after this export.
                    If Message_Control.RDG_Value = "1" Then
                        DevExpress.Export.ExportSettings.DefaultExportType = DevExpress.Export.ExportType.DataAware
                    Else
                        DevExpress.Export.ExportSettings.DefaultExportType = DevExpress.Export.ExportType.WYSIWYG
                    End If

                    ' The whole Grid_List control is exported rather than GV_List alone, so child
                    ' views are included. The sheet is named through the options.
                    Grid_List.ExportToXlsx(SaveFileDialog1.FileName, options)
                    ' The user is offered the file only if Check_File_Exists finds it once the
                    ' export returns.
                    If Check_File_Exists(SaveFileDialog1.FileName) = True Then
                        Dim Message = XtraMessageBox.Show("Επιτυχής εξαγωγή δεδομένων." & vbCrLf &
                                                         "Θέλετε να ανοίξετε το αρχείο ?", "Μήνυμα Επιβεβαίωσης",
                               MessageBoxButtons.YesNo, MessageBoxIcon.Question)
                        ' The path is wrapped in quotes before Process.Start opens it with its
                        ' associated program, so paths containing spaces are handled. This is the
                        ' same in the DOCX and PDF handlers.
                        If Message = Windows.Forms.DialogResult.Yes Then System.Diagnostics.Process.Start("""" & SaveFileDialog1.FileName & """")
                    End If
                End If
            End If
        Catch ex As Exception
            XtraMessageBox.Show("Σφάλμα κατά την εξαγωγή δεδομένων." & vbCrLf & vbCrLf &
                                                              "Σφάλμα: " & ex.Message, "Μήνυμα Σφάλματος",
                                  MessageBoxButtons.OK, MessageBoxIcon.Warning)
        End Try
    End Sub
    ''' <summary>
    ''' Exports the GV_List view, not the whole grid control, to a Word document after the user
    ''' chooses a path.
    ''' </summary>
    Private Sub BTN_Export_DOCX_ItemClick(sender As Object, e As ItemClickEventArgs) Handles BTN_Export_DOCX.ItemClick
        Try
            If GV_List.DataSource Is Nothing Then
                XtraMessageBox.Show(Me, "Η λίστα είναι άδεια.", "Μήνυμα Ενημέρωσης", MessageBoxButtons.OK, MessageBoxIcon.Information)
                Exit Sub
            End If
            Dim SaveFileDialog1 As New XtraSaveFileDialog
            SaveFileDialog1.Filter = "Word Documents (.docx)|*.docx"
            SaveFileDialog1.Title = "Αποθήκευση Αρχείου"
            SaveFileDialog1.InitialDirectory = Environment.GetFolderPath(Environment.SpecialFolder.Desktop)
            If SaveFileDialog1.ShowDialog = DialogResult.OK Then
                ' SingleFile mode writes the whole list as one continuous document, and
                ' KeepRowHeight keeps the grid's row heights.
                Dim options As New DocxExportOptions With {.ExportMode = DocxExportMode.SingleFile, .KeepRowHeight = True}
                GV_List.ExportToDocx(SaveFileDialog1.FileName, options)
                If Check_File_Exists(SaveFileDialog1.FileName) = True Then
                    Dim Message = XtraMessageBox.Show(Me, "Επιτυχής εξαγωγή δεδομένων." & vbCrLf &
                                                        "Θέλετε να ανοίξετε το αρχείο ?", "Μήνυμα Επιβεβαίωσης",
                              MessageBoxButtons.YesNo, MessageBoxIcon.Question)
                    If Message = Windows.Forms.DialogResult.Yes Then System.Diagnostics.Process.Start("""" & SaveFileDialog1.FileName & """")
                End If
            End If
        Catch ex As Exception
            XtraMessageBox.Show(Me, "Σφάλμα κατά την εξαγωγή δεδομένων." & vbCrLf & vbCrLf &
                                                              "Σφάλμα: " & ex.Message, "Μήνυμα Σφάλματος",
                                  MessageBoxButtons.OK, MessageBoxIcon.Warning)
        End Try
    End Sub
    ''' <summary>
    ''' Exports GV_List to PDF with the library's default options, and otherwise follows the same
    ''' steps as the DOCX export.
    ''' </summary>
    Private Sub BTN_Export_PDF_ItemClick(sender As Object, e As ItemClickEventArgs) Handles BTN_Export_PDF.ItemClick
        Try
            If GV_List.DataSource Is Nothing Then
                XtraMessageBox.Show(Me, "Η λίστα είναι άδεια.", "Μήνυμα Ενημέρωσης", MessageBoxButtons.OK, MessageBoxIcon.Information)
                Exit Sub
            End If
            Dim SaveFileDialog1 As New XtraSaveFileDialog
            SaveFileDialog1.Filter = "PDF Documents (.pdf)|*.pdf"
            SaveFileDialog1.Title = "Αποθήκευση Αρχείου"
            SaveFileDialog1.InitialDirectory = Environment.GetFolderPath(Environment.SpecialFolder.Desktop)
            If SaveFileDialog1.ShowDialog = DialogResult.OK Then
                GV_List.ExportToPdf(SaveFileDialog1.FileName)
                If Check_File_Exists(SaveFileDialog1.FileName) = True Then
                    Dim Message = XtraMessageBox.Show(Me, "Επιτυχής εξαγωγή δεδομένων." & vbCrLf &
                                                         "Θέλετε να ανοίξετε το αρχείο ?", "Μήνυμα Επιβεβαίωσης",
                               MessageBoxButtons.YesNo, MessageBoxIcon.Question)
                    If Message = Windows.Forms.DialogResult.Yes Then System.Diagnostics.Process.Start("""" & SaveFileDialog1.FileName & """")
                End If
            End If
        Catch ex As Exception
            XtraMessageBox.Show(Me, "Σφάλμα κατά την εξαγωγή δεδομένων." & vbCrLf & vbCrLf &
                                                              "Σφάλμα: " & ex.Message, "Μήνυμα Σφάλματος",
                                  MessageBoxButtons.OK, MessageBoxIcon.Warning)
        End Try
    End Sub

    Private Sub RibbonControl1_ShowCustomizationMenu(sender As Object, e As RibbonCustomizationMenuEventArgs) Handles RibbonControl1.ShowCustomizationMenu
        Try
            ' Links are filtered only when the menu is opened at the RibbonHitTest value cast from
            ' 10. At any other hit test the menu is left as it is.
            If e.HitInfo.HitTest = CType(10, DevExpress.XtraBars.Ribbon.ViewInfo.RibbonHitTest) Then
                For Each link As BarItemLink In e.CustomizationMenu.ItemLinks
                    ' Each link is hidden when its caption equals the active localizer's string
                    ' for BarString value 24. Comparing against the localized text means the same
                    ' entry is found whatever the UI language.
                    link.Visible = (link.Caption <> BarLocalizer.Active.GetLocalizedString(CType(24, BarString)))
                Next
            End If
        Catch ex As Exception
        End Try
    End Sub

    Private Sub GV_List_CustomDrawBandHeader(ByVal sender As Object, ByVal e As DevExpress.XtraGrid.Views.BandedGrid.BandHeaderCustomDrawEventArgs) Handles GV_List.CustomDrawBandHeader
        Try
            ' The colour is applied only while the header is drawn in the customization form, and
            ' only when the band has its own header colour set. Color.Empty means no colour was
            ' set, so the default drawing is kept.
            If e.Info.CustomizationForm AndAlso ((Not e.Band Is Nothing) And (e.Band.AppearanceHeader.BackColor <> System.Drawing.Color.Empty)) Then
                e.Appearance.BackColor = e.Band.AppearanceHeader.BackColor
                ' AllowColoring lets the header painter use the back colour just copied into the
                ' appearance.
                e.Info.AllowColoring = True
            End If
        Catch ex As Exception
        End Try
    End Sub
    Private Sub GV_List_CustomDrawColumnHeader(sender As Object, e As ColumnHeaderCustomDrawEventArgs) Handles GV_List.CustomDrawColumnHeader
        Try
            ' This is the column version of the band-header rule: a column with a set header
            ' colour shows that colour in the customization form too.
            If e.Info.CustomizationForm AndAlso ((Not e.Column Is Nothing) And (e.Column.AppearanceHeader.BackColor <> System.Drawing.Color.Empty)) Then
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
    Private Sub GV_List_PopupMenuShowing(sender As Object, e As PopupMenuShowingEventArgs) Handles GV_List.PopupMenuShowing
        Dim View As GridView = TryCast(sender, GridView)
        Try
            ' Row menus are rebuilt only over a data cell. The column must be present and
            ' RowHandle above -1, which excludes rows with negative handles, such as group rows.
            If e.MenuType = DevExpress.XtraGrid.Views.Grid.GridMenuType.Row Then
                If Not e.HitInfo.Column Is Nothing AndAlso e.HitInfo.RowHandle > -1 Then
                    ' The default row menu is cleared, so only the three copy-related items below
                    ' are offered.
                    e.Menu.Items.Clear()
                    ' The check item shows the current Copy_Headers_Enabled state. Its handler
                    ' receives each toggle.
                    e.Menu.Items.Add(New DXMenuCheckItem("Ενεργοποίηση Κεφαλίδων", Copy_Headers_Enabled, My.Resources.grid_16x16, AddressOf OnHeaders_Enabled_ItemCheck))
                    e.Menu.Items.Add(New DXMenuItem("Αντιγραφή", AddressOf OnCopy_PainText_ItemClick, My.Resources.copy_16x16))
                    e.Menu.Items.Add(New DXMenuItem("Αντιγραφή (Formated)", AddressOf OnCopy_Formated_ItemClick, My.Resources.copy_16x16))
                End If
            End If

            If e.MenuType = GridMenuType.Column Then
                ' Best-fit items are removed only when the header menu belongs to the view named
                ' "View_Main". Menus of other views keep them.
                Select Case View.Name
                    Case "View_Main"
                        CType(e.Menu, ViewMenu).Remove(DevExpress.XtraGrid.Localization.GridStringId.MenuColumnBestFitAllColumns)
                        CType(e.Menu, ViewMenu).Remove(DevExpress.XtraGrid.Localization.GridStringId.MenuColumnBestFit)
                End Select
            End If
        Catch ex As Exception
        End Try
    End Sub
    Private Sub GV_List_ShowCustomizationForm(sender As Object, e As EventArgs) Handles GV_List.ShowCustomizationForm
        ' The same form and caption changes are made each time the customization form is shown.
        CType(GV_List.CustomizationForm, DevExpress.XtraEditors.XtraForm).BackColor = Color.LightYellow
        CType(GV_List.CustomizationForm, DevExpress.XtraEditors.XtraForm).Text = "Διαχείριση Στηλών"
    End Sub

    Private Sub GV_List_CustomDrawFooterCell(sender As Object, e As FooterCellCustomDrawEventArgs) Handles GV_List.CustomDrawFooterCell
        Try
            ' Footers of hidden columns are left as they are.
            If e.Column.Visible = False Then Exit Sub
            ' Only the six listed fields, the movement quantities, values and tax totals, are
            ' drawn custom. All other footers keep the default drawing.
            If {"Ποσότητα Κίνησης (Τεμαχιακή)", "Ποσότητα Κίνησης (Αξιακή)", "Αξία Κίνησης (Με Φόρους)", "Φ.Π.Α Κίνησης", "Τελική Αξία Κίνησης", "Αξιακή Ποσότητα * Τιμή Αγοράς"}.Contains(e.Column.FieldName) Then
                ' The standard cell is drawn first, and the code below then paints over it.
                e.DefaultDraw()

                ' Change the Footer Cell Background
                Dim bounds As Rectangle = e.Bounds
                ' The rectangle is shrunk by one pixel on every side. A 100×20 cell at (0,0)
                ' becomes 98×18 at (1,1), so the blue fill of the full bounds remains as a
                ' one-pixel border.
                bounds.Inflate(-1, -1)
                Using Footer_Font As New Font("Tahoma", 10, FontStyle.Bold)
                    e.Graphics.FillRectangle(Brushes.Blue, e.Bounds)

                    ' The inner area takes the column's header back colour, so each total matches
                    ' its header.
                    Using Footer_Back_Brush As New SolidBrush(e.Column.AppearanceHeader.BackColor)
                        e.Graphics.FillRectangle(Footer_Back_Brush, bounds)
                    End Using

                    ' The appearance's font is swapped in for this one draw and restored straight
                    ' afterwards. The appearance is then never left holding the Tahoma font, which
                    ' the Using block disposes.
                    Dim Previous_Font As Font = e.Appearance.Font
                    e.Appearance.Font = Footer_Font
                    e.Appearance.DrawString(e.Cache, e.Info.DisplayText, bounds)
                    e.Appearance.Font = Previous_Font
                    ' Handled stops the grid from drawing its own footer cell over this custom
                    ' one.
                    e.Handled = True
                End Using

            End If
        Catch ex As Exception
        End Try
    End Sub
End Class
