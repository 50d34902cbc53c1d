' Handles the saved row-filter commands, the grid exports and the custom drawing and menus of the
' GV_List grid on this form. The delete, update and rename handlers read the selected filter id
' from LUE_Row_Filter.EditValue, write to the layout-filters table through Mod_SQL_Functions, and
' then call Fr_Load_Row_Filters to rebuild the lookup. Update and rename also put the same id back
' into the lookup afterwards. The three export handlers follow one pattern: check for a data
' source, ask for a path, export, and offer to open the file only if it exists. The row context
' menu and OnHeaders_Enabled_ItemCheck share Copy_Headers_Enabled, which keeps the "copy headers"
' check state between menu openings.
Imports DevExpress.LookAndFeel
Imports DevExpress.Utils
Imports DevExpress.Utils.Menu
Imports DevExpress.XtraBars
Imports DevExpress.XtraEditors
Imports DevExpress.XtraEditors.Repository
Imports DevExpress.XtraGrid.Views.Grid
Imports DevExpress.XtraPrinting

Partial Public Class Pwlhseis_Akoustikwn
    Inherits DevExpress.XtraEditors.XtraForm

    ''' <summary>
    ''' Deletes the selected saved filter after the user confirms, then clears the grid's column
    ''' filter and reloads the filter lookup. Nothing selected ends the handler before any database
    ''' call.
    ''' </summary>
    Private Sub BTN_Delete_Filter_ItemClick(sender As Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles BTN_Delete_Filter.ItemClick
        Try
            If LUE_Row_Filter.EditValue Is Nothing Then
                XtraMessageBox.Show(Me, "Δεν έχετε επιλέξει φίλτρο προς διαγραφή", "Μήνυμα Σφάλματος", MessageBoxButtons.OK, MessageBoxIcon.Hand)
                Return
            End If
            ' The display name comes from the data source row behind the selected key, so the
            ' confirmation prompt names the filter rather than showing its numeric id.
            Dim filterName As String = CType(REP_LUE_Row_Filter.GetDataSourceRowByKeyValue(LUE_Row_Filter.EditValue), DataRowView)("Όνομα Φίλτρου").ToString()
            If XtraMessageBox.Show(Me, "Θέλετε να διαγράψετε το φίλτρο [" & filterName & "] ?", "Μήνυμα Επιβεβαίωσης", MessageBoxButtons.YesNo, MessageBoxIcon.Question) = DialogResult.Yes Then
                ' The row is matched on nr01 against the lookup key as text, so only the selected
                ' filter's record is removed.
                Mod_SQL_Functions.DATABASE_DELETE("DELETE FROM [DEM_DB].m0_settings_layout_filters WHERE nr01 = '" & LUE_Row_Filter.EditValue.ToString() & "'")
                ' Clears the grid's active column filter before the lookup is rebuilt, so no
                ' conditions are left applied once their stored filter is gone.
                GV_List.ClearColumnsFilter()
                Fr_Load_Row_Filters()
            End If
        Catch ex As Exception
            ' The message names the handler and appends the full ToString of any inner exception,
            ' which includes its stack trace.
            XtraMessageBox.Show(Me, "Μη Αναμενόμενο Σφάλμα (BTN_Delete_Filter_ItemClick)." & vbCrLf & "Σφάλμα: " & ex.Message & " " & If(ex.InnerException IsNot Nothing, ex.InnerException.ToString(), ""), "Μήνυμα Σφάλματος", MessageBoxButtons.OK, MessageBoxIcon.Hand)
        End Try
    End Sub

    ''' <summary>
    ''' Overwrites the stored Value of the selected filter with GV_List.ActiveFilterString, so the
    ''' saved filter becomes whatever filter is applied to the grid right now. Both Nothing and "-1"
    ''' count as no selection.
    ''' </summary>
    Private Sub BTN_Update_Filter_ItemClick(sender As Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles BTN_Update_Filter.ItemClick
        Try
            If LUE_Row_Filter.EditValue Is Nothing OrElse LUE_Row_Filter.EditValue.ToString = "-1" Then
                XtraMessageBox.Show(Me, "Δεν έχετε επιλέξει φίλτρο.", "Μήνυμα Σφάλματος", MessageBoxButtons.OK, MessageBoxIcon.Hand)
                Return
            End If
            ' The id is captured as text before Fr_Load_Row_Filters runs, so it survives the
            ' reload and can be put back afterwards.
            Dim filterId As String = LUE_Row_Filter.EditValue.ToString()
            ' The filter string goes through EscapeSTR before it is placed inside the quoted SQL
            ' literal. The id is compared as a quoted string.
            Mod_SQL_Functions.DATABASE_UPDATE("UPDATE [DEM_DB].m0_settings_layout_filters SET " & vbCrLf & "Value = '" & Mod_Functions.EscapeSTR(GV_List.ActiveFilterString) & "' WHERE nr01 = '" & filterId & "'")
            Fr_Load_Row_Filters()
            ' Reselects the same filter after the reload, converting the id to ULong; for example
            ' "42" becomes 42UL. Text that CULng cannot convert raises an exception, which the
            ' Catch below reports.
            LUE_Row_Filter.EditValue = CULng(filterId)
            XtraMessageBox.Show(Me, "Ολοκληρώθηκε η ενημέρωση του επιλεγμένου φίλτρου.", "Μήνυμα Ενημέρωσης", MessageBoxButtons.OK, MessageBoxIcon.Asterisk)
        Catch ex As Exception
            XtraMessageBox.Show(Me, "Μη Αναμενόμενο Σφάλμα (BTN_Update_Filter_ItemClick)." & vbCrLf & "Σφάλμα: " & ex.Message & " " & If(ex.InnerException IsNot Nothing, ex.InnerException.ToString(), ""), "Μήνυμα Σφάλματος", MessageBoxButtons.OK, MessageBoxIcon.Hand)
        End Try
    End Sub

    ''' <summary>
    ''' Renames the selected filter through an input box. The database is touched only when the box
    ''' returns a value.
    ''' </summary>
    Private Sub BTN_Rename_Filter_ItemClick(sender As Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles BTN_Rename_Filter.ItemClick
        Try
            If LUE_Row_Filter.EditValue Is Nothing OrElse LUE_Row_Filter.EditValue.ToString() = "-1" Then
                XtraMessageBox.Show(Me, "Δεν έχετε επιλέξει φίλτρο.", "Μήνυμα Σφάλματος", MessageBoxButtons.OK, MessageBoxIcon.Hand)
                Return
            End If
            Dim filterId As String = LUE_Row_Filter.EditValue.ToString()
            Dim editor As New TextEdit()
            Dim args As New XtraInputBoxArgs()
            args.Caption = "Μετονομασία Φίλτρου"
            args.Prompt = "Νέο Όνομα Φίλτρου:"
            args.Editor = editor
            ' Index 0 makes the first button of the input box the default.
            args.DefaultButtonIndex = 0
            Dim newName As Object = XtraInputBox.Show(args)
            If newName IsNot Nothing Then
                ' The 50 limit is applied to the raw text before escaping, and the result replaces
                ' newName for the update below.
                newName = Mod_Functions.String_Limit(newName.ToString(), 50)
                Mod_SQL_Functions.DATABASE_UPDATE("UPDATE [DEM_DB].m0_settings_layout_filters SET Name = '" & Mod_Functions.EscapeSTR(newName.ToString()) & "' WHERE nr01 = '" & filterId & "'")
                ' As in the update handler, the lookup is rebuilt and the same id is reselected so
                ' the renamed filter stays selected.
                Fr_Load_Row_Filters()
                LUE_Row_Filter.EditValue = CULng(filterId)
                XtraMessageBox.Show(Me, "Ολοκληρώθηκε η μετονομασία του επιλεγμένου φίλτρου.", "Μήνυμα Ενημέρωσης", MessageBoxButtons.OK, MessageBoxIcon.Asterisk)
            End If
        Catch ex As Exception
            XtraMessageBox.Show("Μη Αναμενόμενο Σφάλμα (BTN_Rename_Filter_ItemClick)." & vbNewLine & "Σφάλμα: " & ex.Message & " " & If(ex.InnerException IsNot Nothing, ex.InnerException.ToString(), ""), "Μήνυμα Σφάλματος", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

    ''' <summary>
    ''' Exports the whole Grid_List control to XLSX. When detail views exist, the user first picks
    ''' the export mode in a dialog.
    ''' </summary>
    Private Sub BTN_Export_XLS_ItemClick(sender As Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles BTN_Export_XLSX.ItemClick
        Try
            If GV_List.DataSource Is Nothing Then
                XtraMessageBox.Show(Me, "Η λίστα είναι άδεια.", "Μήνυμα Ενημέρωσης", MessageBoxButtons.OK, MessageBoxIcon.Asterisk)
                Return
            End If
            ' Created even when the dialog is not shown; in that case RDG_Value below holds the
            ' control's own initial value.
            Dim msgControl As New MessageControl()
            ' Grid_List.Views holds the main view as well, so a count above 1 means extra views
            ' are present. Cancelling the dialog aborts the export.
            If Grid_List.Views.Count > 1 Then
                ' A separate look-and-feel object applies the Bezier skin to this dialog only,
                ' leaving the form's own skin unchanged.
                Dim dialogLookAndFeel As New UserLookAndFeel(Me)
                dialogLookAndFeel.SetSkinStyle(SkinStyle.Bezier)
                If XtraDialog.Show(dialogLookAndFeel, msgControl, "Εντοπίστηκαν Θυγατρικές Λίστες", MessageBoxButtons.OKCancel) <> DialogResult.OK Then
                    Return
                End If
            End If
            Dim saveDialog As New XtraSaveFileDialog With {
                .Filter = "Excel Documents (.xlsx)|*.xlsx",
                .Title = "Αποθήκευση Αρχείου",
                .InitialDirectory = Environment.GetFolderPath(Environment.SpecialFolder.Desktop)
            }
            If saveDialog.ShowDialog() = DialogResult.OK Then
                Dim options As New XlsxExportOptions With {
                    .SheetName = "Δεδομένα Λίστας"
                }
                ' "1" selects DataAware export and any other value selects WYSIWYG.
                ' DefaultExportType is a static setting, so the choice stays in effect for later
                ' exports in the same process.
                If msgControl.RDG_Value = "1" Then
                    DevExpress.Export.ExportSettings.DefaultExportType = DevExpress.Export.ExportType.DataAware
                Else
                    DevExpress.Export.ExportSettings.DefaultExportType = DevExpress.Export.ExportType.WYSIWYG
                End If
                ' Exports through the grid control rather than GV_List, using the sheet name set
                ' above.
                Grid_List.ExportToXlsx(saveDialog.FileName, options)
                ' The open prompt appears only when Check_File_Exists confirms the file; because
                ' AndAlso short-circuits, the user is not asked otherwise.
                If Mod_Functions.Check_File_Exists(saveDialog.FileName) AndAlso XtraMessageBox.Show("Επιτυχής εξαγωγή δεδομένων." & vbCrLf & "Θέλετε να ανοίξετε το αρχείο ?", "Μήνυμα Επιβεβαίωσης", MessageBoxButtons.YesNo, MessageBoxIcon.Question) = DialogResult.Yes Then
                    ' Quoting the path keeps a file name that contains spaces together as one
                    ' argument.
                    Process.Start("""" & saveDialog.FileName & """")
                End If
            End If
        Catch ex As Exception
            XtraMessageBox.Show("Σφάλμα κατά την εξαγωγή δεδομένων." & vbCrLf & vbCrLf & "Σφάλμα: " & ex.Message, "Μήνυμα Σφάλματος", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
        End Try
    End Sub

    ''' <summary>
    ''' Exports only GV_List to a single DOCX file. KeepRowHeight keeps the grid's row heights in
    ''' the document.
    ''' </summary>
    Private Sub BTN_Export_DOCX_ItemClick(sender As Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles BTN_Export_DOCX.ItemClick
        Try
            If GV_List.DataSource Is Nothing Then
                XtraMessageBox.Show(Me, "Η λίστα είναι άδεια.", "Μήνυμα Ενημέρωσης", MessageBoxButtons.OK, MessageBoxIcon.Asterisk)
                Return
            End If
            Dim saveDialog As New XtraSaveFileDialog With {
                .Filter = "Word Documents (.docx)|*.docx",
                .Title = "Αποθήκευση Αρχείου",
                .InitialDirectory = Environment.GetFolderPath(Environment.SpecialFolder.Desktop)
            }
            If saveDialog.ShowDialog() = DialogResult.OK Then
                Dim options As New DocxExportOptions() With {.ExportMode = DocxExportMode.SingleFile, .KeepRowHeight = True}
                GV_List.ExportToDocx(saveDialog.FileName, options)
                If Mod_Functions.Check_File_Exists(saveDialog.FileName) AndAlso XtraMessageBox.Show(Me, "Επιτυχής εξαγωγή δεδομένων." & vbCrLf & "Θέλετε να ανοίξετε το αρχείο ?", "Μήνυμα Επιβεβαίωσης", MessageBoxButtons.YesNo, MessageBoxIcon.Question) = DialogResult.Yes Then
                    Process.Start("""" & saveDialog.FileName & """")
                End If
            End If
        Catch ex As Exception
            XtraMessageBox.Show(Me, "Σφάλμα κατά την εξαγωγή δεδομένων." & vbCrLf & vbCrLf & "Σφάλμα: " & ex.Message, "Μήνυμα Σφάλματος", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
        End Try
    End Sub

    ''' <summary>
    ''' Exports GV_List to PDF with the library's default options, then offers to open the file as
    ''' the other exports do.
    ''' </summary>
    Private Sub BTN_Export_PDF_ItemClick(sender As Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles BTN_Export_PDF.ItemClick
        Try
            If GV_List.DataSource Is Nothing Then
                XtraMessageBox.Show(Me, "Η λίστα είναι άδεια.", "Μήνυμα Ενημέρωσης", MessageBoxButtons.OK, MessageBoxIcon.Asterisk)
                Return
            End If
            Dim saveDialog As New XtraSaveFileDialog With {
                .Filter = "PDF Documents (.pdf)|*.pdf",
                .Title = "Αποθήκευση Αρχείου",
                .InitialDirectory = Environment.GetFolderPath(Environment.SpecialFolder.Desktop)
            }
            If saveDialog.ShowDialog() = DialogResult.OK Then
                GV_List.ExportToPdf(saveDialog.FileName)
                If Mod_Functions.Check_File_Exists(saveDialog.FileName) AndAlso XtraMessageBox.Show(Me, "Επιτυχής εξαγωγή δεδομένων." & vbCrLf & "Θέλετε να ανοίξετε το αρχείο ?", "Μήνυμα Επιβεβαίωσης", MessageBoxButtons.YesNo, MessageBoxIcon.Question) = DialogResult.Yes Then
                    Process.Start("""" & saveDialog.FileName & """")
                End If
            End If
        Catch ex As Exception
            XtraMessageBox.Show(Me, "Σφάλμα κατά την εξαγωγή δεδομένων." & vbCrLf & vbCrLf & "Σφάλμα: " & ex.Message, "Μήνυμα Σφάλματος", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
        End Try
    End Sub

    ''' <summary>
    ''' For one fixed hit-test value, hides every link in the ribbon's customization menu whose
    ''' caption equals the active bar localizer's string for a fixed BarString value. Comparing
    ''' captions this way follows the current UI language. Exceptions are swallowed so the menu
    ''' still opens.
    ''' </summary>
    Private Sub RibbonControl1_ShowCustomizationMenu(sender As Object, e As DevExpress.XtraBars.Ribbon.RibbonCustomizationMenuEventArgs) Handles RibbonControl1.ShowCustomizationMenu
        Try
            If e.HitInfo.HitTest = CType(10, DevExpress.XtraBars.Ribbon.ViewInfo.RibbonHitTest) Then
                For Each link As BarItemLink In e.CustomizationMenu.ItemLinks
                    link.Visible = link.Caption <> DevExpress.XtraBars.Localization.BarLocalizer.Active.GetLocalizedString(CType(24, DevExpress.XtraBars.Localization.BarString))
                Next
            End If
        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>
    ''' Applies only to bands drawn inside the customization form. Copying the band's own header
    ''' back colour into the drawing appearance and allowing colouring keeps that colour there.
    ''' Color.Empty means no colour was set, so such bands keep the default look.
    ''' </summary>
    Private Sub GV_List_CustomDrawBandHeader(sender As Object, e As DevExpress.XtraGrid.Views.BandedGrid.BandHeaderCustomDrawEventArgs) Handles GV_List.CustomDrawBandHeader
        Try
            If e.Info.CustomizationForm AndAlso (e.Band IsNot Nothing AndAlso e.Band.AppearanceHeader.BackColor <> Color.Empty) Then
                e.Appearance.BackColor = e.Band.AppearanceHeader.BackColor
                e.Info.AllowColoring = True
            End If
        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>
    ''' Same rule as the band handler, applied to column headers shown in the customization form.
    ''' </summary>
    Private Sub GV_List_CustomDrawColumnHeader(sender As Object, e As DevExpress.XtraGrid.Views.Grid.ColumnHeaderCustomDrawEventArgs) Handles GV_List.CustomDrawColumnHeader
        Try
            If e.Info.CustomizationForm AndAlso (e.Column IsNot Nothing AndAlso e.Column.AppearanceHeader.BackColor <> Color.Empty) Then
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
    ''' Replaces the whole row menu when the user right-clicks a data cell; the negative row handles
    ''' of group and special rows are excluded. The check item starts from Copy_Headers_Enabled, so
    ''' it shows the last choice.
    ''' </summary>
    Private Sub GV_List_PopupMenuShowing(sender As Object, e As DevExpress.XtraGrid.Views.Grid.PopupMenuShowingEventArgs) Handles GV_List.PopupMenuShowing
        Dim view As GridView = TryCast(sender, GridView)
        Try
            If e.MenuType = GridMenuType.Row AndAlso e.HitInfo.Column IsNot Nothing AndAlso e.HitInfo.RowHandle > -1 Then
                e.Menu.Items.Clear()
                ' Unchecking or checking this item runs OnHeaders_Enabled_ItemCheck, which updates
                ' both the field and the grid's clipboard option.
                e.Menu.Items.Add(New DXMenuCheckItem("Ενεργοποίηση Κεφαλίδων", Copy_Headers_Enabled, My.Resources.grid_16x16, AddressOf OnHeaders_Enabled_ItemCheck))
                e.Menu.Items.Add(New DXMenuItem("Αντιγραφή", AddressOf OnCopy_PainText_ItemClick, My.Resources.copy_16x16))
                e.Menu.Items.Add(New DXMenuItem("Αντιγραφή (Formated)", AddressOf OnCopy_Formated_ItemClick, My.Resources.copy_16x16))
            End If
            ' For column header menus of the view named "View_Main", two built-in items chosen by
            ' fixed string ids are removed.
            If e.MenuType = GridMenuType.Column Then
                If view.Name = "View_Main" Then
                    e.Menu.Remove(CType(96, DevExpress.XtraGrid.Localization.GridStringId))
                    e.Menu.Remove(CType(95, DevExpress.XtraGrid.Localization.GridStringId))
                End If
            End If
        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>
    ''' Runs each time the column customization form opens, so the colour and caption are set again
    ''' on every opening.
    ''' </summary>
    Private Sub GV_List_ShowCustomizationForm(sender As Object, e As EventArgs) Handles GV_List.ShowCustomizationForm
        GV_List.CustomizationForm.BackColor = Color.LightYellow
        GV_List.CustomizationForm.Text = "Διαχείριση Στηλών"
    End Sub

    ''' <summary>
    ''' Custom-draws the total footer cells of five quantity and value columns; other columns and
    ''' hidden columns keep default drawing. DefaultDraw runs first, then the cell is painted over:
    ''' a blue fill across the full bounds, and an inner rectangle in the column's header colour.
    ''' For bounds of 100×20 the inner rectangle is 98×18, offset by 1, which leaves a 1-pixel blue
    ''' frame. The text is drawn in bold Tahoma 10. Setting Handled stops the grid from drawing the
    ''' cell again.
    ''' </summary>
    Private Sub GV_List_Analytikh_CustomDrawFooterCell(sender As Object, e As FooterCellCustomDrawEventArgs) Handles GV_List.CustomDrawFooterCell
        Try
            If Not e.Column.Visible Then
                Return
            End If
            If Not {"Ποσότητα Κίνησης (Τεμαχιακή)", "Ποσότητα Κίνησης (Αξιακή)", "Αξία Κίνησης (Με Φόρους)", "Φ.Π.Α Κίνησης", "Τελική Αξία Κίνησης"}.Contains(e.Column.FieldName) Then
                Return
            End If
            e.DefaultDraw()
            Dim innerBounds As Rectangle = e.Bounds
            innerBounds.Inflate(-1, -1)
            Using footerFont As New Font("Tahoma", 10.0F, FontStyle.Bold), innerBrush As New SolidBrush(e.Column.AppearanceHeader.BackColor)
                e.Graphics.FillRectangle(Brushes.Blue, e.Bounds)
                e.Graphics.FillRectangle(innerBrush, innerBounds)
                e.Appearance.Font = footerFont
                e.Appearance.DrawString(e.Cache, e.Info.DisplayText, innerBounds)
            End Using
            e.Handled = True
        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>
    ''' Same drawing as the total footer, applied to group footer cells. The field list here must
    ''' match the one in the total footer handler for both footers to look alike.
    ''' </summary>
    Private Sub GV_List_CustomDrawRowFooterCell(sender As Object, e As FooterCellCustomDrawEventArgs) Handles GV_List.CustomDrawRowFooterCell
        Try
            If Not e.Column.Visible Then
                Return
            End If
            If Not {"Ποσότητα Κίνησης (Τεμαχιακή)", "Ποσότητα Κίνησης (Αξιακή)", "Αξία Κίνησης (Με Φόρους)", "Φ.Π.Α Κίνησης", "Τελική Αξία Κίνησης"}.Contains(e.Column.FieldName) Then
                Return
            End If
            e.DefaultDraw()
            Dim innerBounds As Rectangle = e.Bounds
            innerBounds.Inflate(-1, -1)
            Using footerFont As New Font("Tahoma", 10.0F, FontStyle.Bold), innerBrush As New SolidBrush(e.Column.AppearanceHeader.BackColor)
                e.Graphics.FillRectangle(Brushes.Blue, e.Bounds)
                e.Graphics.FillRectangle(innerBrush, innerBounds)
                e.Appearance.Font = footerFont
                e.Appearance.DrawString(e.Cache, e.Info.DisplayText, innerBounds)
            End Using
            e.Handled = True
        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>
    ''' Paints a data-row cell of either quantity column red when the two quantities differ as text.
    ''' For example, 10 and 8 turn both cells red, while equal values leave both cells unchanged.
    ''' Negative row handles are skipped, so group rows are never coloured.
    ''' </summary>
    Private Sub GV_List_CustomDrawCell(sender As Object, e As DevExpress.XtraGrid.Views.Base.RowCellCustomDrawEventArgs) Handles GV_List.CustomDrawCell
        Try
            If e.RowHandle < 0 Then
                Return
            End If
            If Not {"Ποσότητα Κίνησης (Τεμαχιακή)", "Ποσότητα Κίνησης (Αξιακή)"}.Contains(e.Column.FieldName) Then
                Return
            End If
            If GV_List.GetRowCellValue(e.RowHandle, "Ποσότητα Κίνησης (Τεμαχιακή)").ToString() <> GV_List.GetRowCellValue(e.RowHandle, "Ποσότητα Κίνησης (Αξιακή)").ToString() Then
                e.Appearance.BackColor = Color.Red
            End If
        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>
    ''' Decides merging only for the document-type column. Two adjacent cells merge only when both
    ''' the document id and the displayed value match, so rows of different documents with the same
    ''' type stay separate. Setting Handled makes the grid use this decision instead of its
    ''' value-only comparison. Other columns keep the default merge rule.
    ''' </summary>
    Private Sub GV_List_CellMerge(sender As Object, e As DevExpress.XtraGrid.Views.Grid.CellMergeEventArgs) Handles GV_List.CellMerge
        If {"Τύπος Παραστατικού Κίνησης"}.Contains(e.Column.FieldName) Then
            Dim view As GridView = CType(sender, GridView)
            Dim docId1 As String = view.GetRowCellValue(e.RowHandle1, "ΜΚ Παραστατικού Κίνησης").ToString()
            Dim docId2 As String = view.GetRowCellValue(e.RowHandle2, "ΜΚ Παραστατικού Κίνησης").ToString()
            Dim value1 As String = view.GetRowCellValue(e.RowHandle1, e.Column).ToString()
            Dim value2 As String = view.GetRowCellValue(e.RowHandle2, e.Column).ToString()
            If docId1 = docId2 And value1 = value2 Then
                e.Merge = True
            Else
                e.Merge = False
            End If
            e.Handled = True
        End If
    End Sub

    ''' <summary>
    ''' Keeps Copy_Headers_Enabled and the grid's CopyColumnHeaders option in step. The field is
    ''' what the row menu reads the next time it builds its check item.
    ''' </summary>
    Private Sub OnHeaders_Enabled_ItemCheck(sender As Object, e As EventArgs)
        If TryCast(sender, DXMenuCheckItem).Checked Then
            Copy_Headers_Enabled = True
            GV_List.OptionsClipboard.CopyColumnHeaders = DefaultBoolean.True
            Return
        End If
        Copy_Headers_Enabled = False
        GV_List.OptionsClipboard.CopyColumnHeaders = DefaultBoolean.False
    End Sub

End Class
