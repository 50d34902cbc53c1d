' Handles the ribbon buttons and grid events of this list form. Saved row filters are rows of
' m0_settings_layout_filters keyed by nr01, and LUE_Row_Filter.EditValue holds the key of the
' selected one. Deleting, overwriting with the grid's current filter, or renaming a filter writes
' to the database first, then calls Fr_Load_Row_Filters to reload the list, and the update and
' rename handlers then put the key back. The export buttons write the list to XLSX, DOCX or PDF
' after a save dialog. The grid handlers colour headers, footers and cells, control cell merging,
' and build a row context menu whose header-copy toggle stays in sync with the
' Copy_Headers_Enabled field.
Imports DevExpress.Export
Imports DevExpress.Utils
Imports DevExpress.Utils.Drawing
Imports DevExpress.Utils.Menu
Imports DevExpress.XtraBars
Imports DevExpress.XtraBars.Localization
Imports DevExpress.XtraBars.Ribbon
Imports DevExpress.XtraEditors
Imports DevExpress.XtraGrid.Localization
Imports DevExpress.XtraGrid.Views.Base
Imports DevExpress.XtraGrid.Views.BandedGrid
Imports DevExpress.XtraGrid.Views.Grid
Imports DevExpress.XtraPrinting
Imports MySql.Data.MySqlClient
Partial Public Class Kinhseis_Eidwn_Agores
    Inherits DevExpress.XtraEditors.XtraForm

#Region "Listeners"

    ''' <summary>
    ''' Deletes the selected saved filter after the user confirms. The confirmation shows the
    ''' filter's name, read from the lookup's data row for the selected key.
    ''' </summary>
    Private Sub BTN_Delete_Filter_ItemClick(sender As Object, e As ItemClickEventArgs) Handles BTN_Delete_Filter.ItemClick
        Try

            Dim Selected_Filter As String

            If LUE_Row_Filter.EditValue Is Nothing Then
                XtraMessageBox.Show(Me, "Δεν έχετε επιλέξει φίλτρο προς διαγραφή", "Μήνυμα Σφάλματος", MessageBoxButtons.OK, MessageBoxIcon.Error)
                Exit Sub
            End If

            ' GetDataSourceRowByKeyValue returns the data row behind the key. It is cast to
            ' DataRowView so the name column can be read by its caption.
            Selected_Filter = CType(REP_LUE_Row_Filter.GetDataSourceRowByKeyValue(LUE_Row_Filter.EditValue), DataRowView).Item("Όνομα Φίλτρου").ToString
            If XtraMessageBox.Show(Me, "Θέλετε να διαγράψετε το φίλτρο [" & Selected_Filter & "] ?", "Μήνυμα Επιβεβαίωσης", MessageBoxButtons.YesNo, MessageBoxIcon.Question) = Windows.Forms.DialogResult.Yes Then
                Mod_SQL_Functions.DATABASE_DELETE("DELETE FROM [DEM_DB].m0_settings_layout_filters WHERE nr01 = '" & LUE_Row_Filter.EditValue.ToString & "'")
                ' The deleted filter may still be applied to the grid, so the column filters are
                ' cleared before the list of filters is reloaded.
                GV_List.ClearColumnsFilter()

                ' Reload filters
                Fr_Load_Row_Filters()
            End If

        Catch ex As Exception
            ' The message shows the exception text and, when there is one, the full text of the
            ' inner exception.
            XtraMessageBox.Show(Me, "Μη Αναμενόμενο Σφάλμα (BTN_Delete_Filter_ItemClick)." & vbNewLine & "Σφάλμα: " & ex.Message & " " & If(ex.InnerException Is Nothing, "", ex.InnerException.ToString), "Μήνυμα Σφάλματος", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

    ''' <summary>
    ''' Overwrites the stored criteria of the selected filter with the grid's ActiveFilterString,
    ''' which is the filter expression the view is applying right now. The text is escaped before it
    ''' is placed in the quoted SQL literal.
    ''' </summary>
    Private Sub BTN_Update_Filter_ItemClick(sender As Object, e As ItemClickEventArgs) Handles BTN_Update_Filter.ItemClick
        Try

            Dim Row_Filter_Nr As String

            ' Both Nothing and "-1" mean no stored filter is chosen. The "-1" entry is the extra
            ' row joined into the lookup list, so it has no row in the table to update.
            If LUE_Row_Filter.EditValue Is Nothing OrElse LUE_Row_Filter.EditValue.ToString = "-1" Then
                XtraMessageBox.Show(Me, "Δεν έχετε επιλέξει φίλτρο.", "Μήνυμα Σφάλματος", MessageBoxButtons.OK, MessageBoxIcon.Error)
                Exit Sub
            End If

            ' Get selected filter
            Row_Filter_Nr = LUE_Row_Filter.EditValue.ToString

            ' Write new value to selected filter
            Mod_SQL_Functions.DATABASE_UPDATE("UPDATE [DEM_DB].m0_settings_layout_filters SET 
Value = '" & EscapeSTR(GV_List.ActiveFilterString) & "' WHERE nr01 = '" & Row_Filter_Nr & "'")

            ' Reload filters and re-focus on selected
            Fr_Load_Row_Filters()
            ' The reload resets the lookup selection; the key is set back as the text it was read
            ' as, the type of the key column (the union with '-1' makes it text).
            LUE_Row_Filter.EditValue = Row_Filter_Nr

            ' The message is shown only after the reload and reselection, so the lookup already
            ' shows the updated filter behind it.
            XtraMessageBox.Show(Me, "Ολοκληρώθηκε η ενημέρωση του επιλεγμένου φίλτρου.", "Μήνυμα Ενημέρωσης", MessageBoxButtons.OK, MessageBoxIcon.Information)

        Catch ex As Exception
            XtraMessageBox.Show(Me, "Μη Αναμενόμενο Σφάλμα (BTN_Update_Filter_ItemClick)." & vbNewLine & "Σφάλμα: " & ex.Message & " " & If(ex.InnerException Is Nothing, "", ex.InnerException.ToString), "Μήνυμα Σφάλματος", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

    ''' <summary>
    ''' Renames the selected filter. The new name comes from an input box, passes through
    ''' String_Limit with a limit of 50, is escaped, and is written to the Name column of the row
    ''' with the same nr01.
    ''' </summary>
    Private Sub BTN_Rename_Filter_ItemClick(sender As Object, e As ItemClickEventArgs) Handles BTN_Rename_Filter.ItemClick
        Try
            Dim Row_Filter_Nr As String
            Dim Row_Caption As Object

            If LUE_Row_Filter.EditValue Is Nothing OrElse LUE_Row_Filter.EditValue.ToString = "-1" Then
                XtraMessageBox.Show(Me, "Δεν έχετε επιλέξει φίλτρο.", "Μήνυμα Σφάλματος", MessageBoxButtons.OK, MessageBoxIcon.Error)
                Exit Sub
            End If

            ' Get selected filter
            Row_Filter_Nr = LUE_Row_Filter.EditValue.ToString

            ' The input box returns the value of this editor, so the user types the name into this
            ' TextEdit.
            Dim Filter_Name_Edit As New TextEdit
            Dim args As New XtraInputBoxArgs

            args.Caption = "Μετονομασία Φίλτρου"
            args.Prompt = "Νέο Όνομα Φίλτρου:"
            args.Editor = Filter_Name_Edit
            ' Index 0 makes the first dialog button the default one.
            args.DefaultButtonIndex = 0

            Row_Caption = XtraInputBox.Show(args)

            ' A cancelled input box returns Nothing, and the rename stops without touching the
            ' database.
            If Row_Caption Is Nothing Then
                Exit Sub
            End If

            Row_Caption = String_Limit(Row_Caption.ToString, 50)
            Mod_SQL_Functions.DATABASE_UPDATE("UPDATE [DEM_DB].m0_settings_layout_filters SET Name = '" & EscapeSTR(Row_Caption.ToString) & "' WHERE nr01 = '" & Row_Filter_Nr & "'")

            ' Reload filters and re-focus on selected
            Fr_Load_Row_Filters()
            ' As in the update handler, the reload drops the selection, so the key string is set
            ' back.
            LUE_Row_Filter.EditValue = Row_Filter_Nr

            XtraMessageBox.Show(Me, "Ολοκληρώθηκε η μετονομασία του επιλεγμένου φίλτρου.", "Μήνυμα Ενημέρωσης", MessageBoxButtons.OK, MessageBoxIcon.Information)

        Catch ex As Exception
            XtraMessageBox.Show("Μη Αναμενόμενο Σφάλμα (BTN_Rename_Filter_ItemClick)." & vbNewLine & "Σφάλμα: " & ex.Message & " " & If(ex.InnerException IsNot Nothing, ex.InnerException.ToString(), ""), "Μήνυμα Σφάλματος", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

    ''' <summary>
    ''' Exports the whole grid control to an XLSX file. When detail views exist, the user first
    ''' chooses the export mode in a dialog.
    ''' </summary>
    Private Sub BTN_Export_XLS_ItemClick(sender As Object, e As ItemClickEventArgs) Handles BTN_Export_XLSX.ItemClick
        Try
            If GV_List.DataSource Is Nothing Then
                XtraMessageBox.Show(Me, "Η λίστα είναι άδεια.", "Μήνυμα Ενημέρωσης", MessageBoxButtons.OK, MessageBoxIcon.Information)
                Exit Sub
            End If

            ' The MessageControl is created even when no dialog is shown. In that case its
            ' RDG_Value stays at its initial value, and that value decides the export mode below.
            Dim Message As New MessageControl

            ' MERGE CELLS APPEARS ONLY ON PARENT GRID
            If Grid_List.Views.Count > 1 Then
                ' A separate look-and-feel with the Bezier skin is created and used only for this
                ' dialog.
                Dim Rnd_LookAndFeel As New DevExpress.LookAndFeel.UserLookAndFeel(Me)
                Rnd_LookAndFeel.SetSkinStyle(DevExpress.LookAndFeel.SkinStyle.Bezier)
                Dim dr As Windows.Forms.DialogResult = XtraDialog.Show(Rnd_LookAndFeel, Message, "Εντοπίστηκαν Θυγατρικές Λίστες", MessageBoxButtons.OKCancel)

                ' Cancel, or closing the dialog, stops the export before the save dialog opens.
                If Not dr = Windows.Forms.DialogResult.OK Then
                    Exit Sub
                End If
            End If

            Dim XLS_Export_Options As XlsxExportOptions
            Dim XLS_File As New XtraSaveFileDialog()

            XLS_File.Filter = "Excel Documents (.xlsx)|*.xlsx"
            XLS_File.Title = "Αποθήκευση Αρχείου"
            XLS_File.InitialDirectory = Environment.GetFolderPath(Environment.SpecialFolder.Desktop)

            If XLS_File.ShowDialog = Windows.Forms.DialogResult.OK Then
                XLS_Export_Options = New XlsxExportOptions
                XLS_Export_Options.SheetName = "Δεδομένα Λίστας"

                ' An RDG_Value of "1" selects DataAware export, and any other value selects
                ' WYSIWYG. ExportSettings.DefaultExportType is a static setting, so the chosen
                ' mode stays in effect after this export.
                If Message.RDG_Value = "1" Then
                    ExportSettings.DefaultExportType = ExportType.DataAware
                Else
                    ExportSettings.DefaultExportType = ExportType.WYSIWYG
                End If

                ' This export goes through Grid_List, the grid control, while the DOCX and PDF
                ' handlers export the GV_List view directly.
                Grid_List.ExportToXlsx(XLS_File.FileName, XLS_Export_Options)

                ' The offer to open the file appears only when the file exists after the export.
                If Mod_Functions.Check_File_Exists(XLS_File.FileName) Then
                    If XtraMessageBox.Show("Επιτυχής εξαγωγή δεδομένων." & vbNewLine & "Θέλετε να ανοίξετε το αρχείο ?", "Μήνυμα Επιβεβαίωσης", MessageBoxButtons.YesNo, MessageBoxIcon.Question) = Windows.Forms.DialogResult.Yes Then
                        ' The path is wrapped in quotes so that a path with spaces is passed as a
                        ' single argument.
                        Process.Start("""" & XLS_File.FileName & """")
                    End If
                End If
            End If
        Catch ex As Exception
            XtraMessageBox.Show("Σφάλμα κατά την εξαγωγή δεδομένων." & vbNewLine & vbNewLine &
                                "Σφάλμα: " & ex.Message, "Μήνυμα Σφάλματος", MessageBoxButtons.OK, MessageBoxIcon.Warning)
        End Try
    End Sub

    ''' <summary>
    ''' Exports the GV_List view to a Word document. SingleFile mode puts every page into one
    ''' document, and KeepRowHeight keeps the grid's row heights.
    ''' </summary>
    Private Sub BTN_Export_DOCX_ItemClick(sender As Object, e As ItemClickEventArgs) Handles BTN_Export_DOCX.ItemClick
        Try
            If GV_List.DataSource Is Nothing Then
                XtraMessageBox.Show(Me, "Η λίστα είναι άδεια.", "Μήνυμα Ενημέρωσης", MessageBoxButtons.OK, MessageBoxIcon.Information)
                Exit Sub
            End If

            Dim DOCX_Export_Options As DocxExportOptions
            Dim DOCX_File As New XtraSaveFileDialog()

            DOCX_File.Filter = "Word Documents (.docx)|*.docx"
            DOCX_File.Title = "Αποθήκευση Αρχείου"
            DOCX_File.InitialDirectory = Environment.GetFolderPath(Environment.SpecialFolder.Desktop)

            If DOCX_File.ShowDialog = Windows.Forms.DialogResult.OK Then
                DOCX_Export_Options = New DocxExportOptions With {
                    .ExportMode = DocxExportMode.SingleFile,
                    .KeepRowHeight = True
                }

                GV_List.ExportToDocx(DOCX_File.FileName, DOCX_Export_Options)

                If Mod_Functions.Check_File_Exists(DOCX_File.FileName) Then
                    If XtraMessageBox.Show(Me, "Επιτυχής εξαγωγή δεδομένων." & vbNewLine & "Θέλετε να ανοίξετε το αρχείο ?", "Μήνυμα Επιβεβαίωσης", MessageBoxButtons.YesNo, MessageBoxIcon.Question) = Windows.Forms.DialogResult.Yes Then
                        Process.Start("""" & DOCX_File.FileName & """")
                    End If
                End If
            End If

        Catch ex As Exception
            XtraMessageBox.Show(Me, "Σφάλμα κατά την εξαγωγή δεδομένων." & vbNewLine & vbNewLine &
                                "Σφάλμα: " & ex.Message, "Μήνυμα Σφάλματος", MessageBoxButtons.OK, MessageBoxIcon.Warning)
        End Try
    End Sub

    ''' <summary>
    ''' Exports the view to PDF with the default options. After export it makes the same file-exists
    ''' check and offers to open the file, as the other exports do.
    ''' </summary>
    Private Sub BTN_Export_PDF_ItemClick(sender As Object, e As ItemClickEventArgs) Handles BTN_Export_PDF.ItemClick
        Try
            If GV_List.DataSource Is Nothing Then
                XtraMessageBox.Show(Me, "Η λίστα είναι άδεια.", "Μήνυμα Ενημέρωσης", MessageBoxButtons.OK, MessageBoxIcon.Information)
                Exit Sub
            End If

            Dim PDF_File As New XtraSaveFileDialog()

            PDF_File.Filter = "PDF Documents (.pdf)|*.pdf"
            PDF_File.Title = "Αποθήκευση Αρχείου"
            PDF_File.InitialDirectory = Environment.GetFolderPath(Environment.SpecialFolder.Desktop)

            If PDF_File.ShowDialog = Windows.Forms.DialogResult.OK Then
                GV_List.ExportToPdf(PDF_File.FileName)
                If Mod_Functions.Check_File_Exists(PDF_File.FileName) Then
                    If XtraMessageBox.Show(Me, "Επιτυχής εξαγωγή δεδομένων." & vbNewLine & "Θέλετε να ανοίξετε το αρχείο ?", "Μήνυμα Επιβεβαίωσης", MessageBoxButtons.YesNo, MessageBoxIcon.Question) = Windows.Forms.DialogResult.Yes Then
                        Process.Start("""" & PDF_File.FileName & """")
                    End If
                End If
            End If
        Catch ex As Exception
            XtraMessageBox.Show(Me, "Σφάλμα κατά την εξαγωγή δεδομένων." & vbNewLine & vbNewLine &
                                "Σφάλμα: " & ex.Message, "Μήνυμα Σφάλματος", MessageBoxButtons.OK, MessageBoxIcon.Warning)
        End Try
    End Sub

    ''' <summary>
    ''' For one hit-test kind, every link in the ribbon customization menu is hidden if its caption
    ''' equals a localized bar string, and all other links stay visible. The match is on caption
    ''' text, so it follows the active localizer's language. Any exception is swallowed so the menu
    ''' still opens.
    ''' </summary>
    Private Sub RibbonControl1_ShowCustomizationMenu(sender As Object, e As Ribbon.RibbonCustomizationMenuEventArgs) Handles RibbonControl1.ShowCustomizationMenu
        Try
            If e.HitInfo.HitTest = CType(10, DevExpress.XtraBars.Ribbon.ViewInfo.RibbonHitTest) Then
                For Each Item As BarItemLink In e.CustomizationMenu.ItemLinks
                    Item.Visible = Item.Caption <> BarLocalizer.Active.GetLocalizedString(CType(24, BarString))
                Next
            End If
        Catch ex As Exception

        End Try
    End Sub

    Private Sub GV_List_CustomDrawBandHeader(sender As Object, e As BandHeaderCustomDrawEventArgs) Handles GV_List.CustomDrawBandHeader
        Try
            ' The colour is copied only while the band header is painted in the customization
            ' form, and only when the band has a back colour of its own. Bands without one keep
            ' the skin's look.
            If e.Info.CustomizationForm AndAlso (e.Band IsNot Nothing And e.Band.AppearanceHeader.BackColor <> Color.Empty) Then
                e.Appearance.BackColor = e.Band.AppearanceHeader.BackColor
                ' AllowColoring lets the copied back colour show on the skinned header.
                e.Info.AllowColoring = True
            End If
        Catch ex As Exception

        End Try
    End Sub

    Private Sub GV_List_CustomDrawColumnHeader(sender As Object, e As ColumnHeaderCustomDrawEventArgs) Handles GV_List.CustomDrawColumnHeader
        Try
            ' Does the same as the band handler, but for column headers in the customization form.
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
    ''' Builds the context menu for the grid. On a data cell, the default items are replaced with a
    ''' header-copy toggle and two copy commands. On a group row of a view named View_Main, two
    ''' items are removed by their identifiers.
    ''' </summary>
    Private Sub GV_List_PopupMenuShowing(sender As Object, e As PopupMenuShowingEventArgs) Handles GV_List.PopupMenuShowing
        Dim gridView As GridView = TryCast(sender, GridView)

        Try
            ' The check needs a column under the cursor and a non-negative row handle. Group rows
            ' and other special rows have negative handles, so they keep their default menu.
            If e.MenuType = GridMenuType.Row AndAlso e.HitInfo.Column IsNot Nothing AndAlso e.HitInfo.RowHandle > -1 Then
                e.Menu.Items.Clear()
                ' The check state is read from Copy_Headers_Enabled each time the menu opens, so a
                ' toggle made in one menu carries over to the next.
                e.Menu.Items.Add(New DXMenuCheckItem("Ενεργοποίηση Κεφαλίδων", Copy_Headers_Enabled, My.Resources.grid_16x16, AddressOf OnHeaders_Enabled_ItemCheck))
                e.Menu.Items.Add(New DXMenuItem("Αντιγραφή", AddressOf OnCopy_PainText_ItemClick, My.Resources.copy_16x16))
                e.Menu.Items.Add(New DXMenuItem("Αντιγραφή (Formated)", AddressOf OnCopy_Formated_ItemClick, My.Resources.copy_16x16))
            End If

            If e.MenuType = GridMenuType.Group Then
                If gridView.Name = "View_Main" Then
                    e.Menu.Remove(CType(96, GridStringId))
                    e.Menu.Remove(CType(95, GridStringId))
                End If
            End If

        Catch ex As Exception

        End Try
    End Sub

    Private Sub GV_List_ShowCustomizationForm(sender As Object, e As EventArgs) Handles GV_List.ShowCustomizationForm
        ' The customization form is created when first shown, so its colour and title are set at
        ' that time rather than at form load.
        GV_List.CustomizationForm.BackColor = Color.LightYellow
        GV_List.CustomizationForm.Text = "Διαχείριση Στηλών"
    End Sub

    ''' <summary>
    ''' Paints the summary footer cells of the five quantity and value columns. The whole cell is
    ''' filled blue, then an inner rectangle shrunk by Inflate(-1,-1) is filled with the column's
    ''' header colour, leaving a 1-pixel blue border. For bounds of 100x20 at (0,0), the inner
    ''' rectangle is 98x18 at (1,1).
    ''' </summary>
    Private Sub GV_List_Analytikh_CustomDrawFooterCell(sender As Object, e As FooterCellCustomDrawEventArgs) Handles GV_List.CustomDrawFooterCell
        Try
            If Not e.Column.Visible Then Exit Sub
            If Not {"Ποσότητα Κίνησης (Τεμαχιακή)", "Ποσότητα Κίνησης (Αξιακή)", "Αξία Κίνησης (Με Φόρους)", "Φ.Π.Α Κίνησης", "Τελική Αξία Κίνησης"}.Contains(e.Column.FieldName) Then Exit Sub
            e.DefaultDraw()
            Dim r As Rectangle = CType(e, CustomDrawEventArgs).Bounds
            r.Inflate(-1, -1)
            Using Font As Font = New Font("Tahoma", 10, FontStyle.Bold)
                e.Graphics.FillRectangle(Brushes.Blue, e.Bounds)
                Using Back_Brush As New SolidBrush(e.Column.AppearanceHeader.BackColor)
                    e.Graphics.FillRectangle(Back_Brush, r)
                End Using
                e.Appearance.Font = Font
                ' The total is redrawn in bold Tahoma 10 inside the inner rectangle. Setting
                ' Handled stops the grid from painting over it.
                e.Appearance.DrawString(e.Cache, e.Info.DisplayText, r)
            End Using
            e.Handled = True
        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' Paints group footer cells the same way as the summary footer handler, but with a red border
    ''' so group totals look different from the grand totals.
    ''' </summary>
    Private Sub GV_List_CustomDrawRowFooterCell(sender As Object, e As FooterCellCustomDrawEventArgs) Handles GV_List.CustomDrawRowFooterCell
        Try
            If Not e.Column.Visible Then Exit Sub
            If Not {"Ποσότητα Κίνησης (Τεμαχιακή)", "Ποσότητα Κίνησης (Αξιακή)", "Αξία Κίνησης (Με Φόρους)", "Φ.Π.Α Κίνησης", "Τελική Αξία Κίνησης"}.Contains(e.Column.FieldName) Then Exit Sub
            e.DefaultDraw()
            Dim r As Rectangle = CType(e, CustomDrawEventArgs).Bounds
            r.Inflate(-1, -1)
            Using Font As Font = New Font("Tahoma", 10, FontStyle.Bold)
                e.Graphics.FillRectangle(Brushes.Red, e.Bounds)
                Using Back_Brush As New SolidBrush(e.Column.AppearanceHeader.BackColor)
                    e.Graphics.FillRectangle(Back_Brush, r)
                End Using
                e.Appearance.Font = Font
                e.Appearance.DrawString(e.Cache, e.Info.DisplayText, r)
            End Using
            e.Handled = True
        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' Colours both quantity cells of a row red when the two quantities differ. For example, 10 and
    ''' 8 turn the cells red, while 10 and 10 leave them unchanged.
    ''' </summary>
    Private Sub GV_List_CustomDrawCell(sender As Object, e As RowCellCustomDrawEventArgs) Handles GV_List.CustomDrawCell
        Try
            ' Negative handles belong to group and special rows, which have no quantity values to
            ' compare.
            If e.RowHandle < 0 Then Exit Sub

            If Not {"Ποσότητα Κίνησης (Τεμαχιακή)", "Ποσότητα Κίνησης (Αξιακή)"}.Contains(e.Column.FieldName) Then Exit Sub

            Dim Qty As String = GV_List.GetRowCellValue(e.RowHandle, "Ποσότητα Κίνησης (Τεμαχιακή)").ToString
            Dim Stock_Qty As String = GV_List.GetRowCellValue(e.RowHandle, "Ποσότητα Κίνησης (Αξιακή)").ToString

            ' The values are compared as text, so two equal numbers formatted differently would
            ' count as different. If a value is Nothing, ToString throws and the catch leaves the
            ' cell uncoloured.
            If Qty <> Stock_Qty Then
                e.Appearance.BackColor = Color.Red
            End If
        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' Controls merging of the document-type column. Two neighbouring cells merge only when both
    ''' the document key "ΜΚ Παραστατικού Κίνησης" and the shown type are equal, so the same type on
    ''' two different documents stays in separate cells.
    ''' </summary>
    Private Sub GV_List_CellMerge(sender As Object, e As CellMergeEventArgs) Handles GV_List.CellMerge
        If {"Τύπος Παραστατικού Κίνησης"}.Contains(e.Column.FieldName) Then
            Dim View As GridView = CType(sender, GridView)
            Dim val1 As String = View.GetRowCellValue(e.RowHandle1, "ΜΚ Παραστατικού Κίνησης").ToString
            Dim val2 As String = View.GetRowCellValue(e.RowHandle2, "ΜΚ Παραστατικού Κίνησης").ToString
            Dim v1 As String = View.GetRowCellValue(e.RowHandle1, e.Column).ToString()
            Dim v2 As String = View.GetRowCellValue(e.RowHandle2, e.Column).ToString()

            ' merge rows if the values are equal
            If val1 = val2 And v1 = v2 Then
                e.Merge = True
            Else
                e.Merge = False
            End If

            ' Handled tells the grid to use this decision instead of its own. Other columns fall
            ' through to the default merging.
            e.Handled = True
        End If
    End Sub

    ''' <summary>
    ''' Keeps Copy_Headers_Enabled and the clipboard option CopyColumnHeaders in step with the check
    ''' item. The field then sets the item's check state the next time the menu opens.
    ''' </summary>
    Private Sub OnHeaders_Enabled_ItemCheck(sender As Object, e As EventArgs)
        Dim Dx_Item_Check As DXMenuCheckItem = TryCast(sender, DXMenuCheckItem)
        If Dx_Item_Check.Checked Then
            Copy_Headers_Enabled = True
            GV_List.OptionsClipboard.CopyColumnHeaders = DefaultBoolean.True
        Else
            Copy_Headers_Enabled = False
            GV_List.OptionsClipboard.CopyColumnHeaders = DefaultBoolean.False
        End If
    End Sub

#End Region

End Class
