' Gives the list form's grid its export, filtering, painting and clipboard-paste behaviour, plus
' renaming of a saved row filter and trimming of a ribbon menu. Rows are identified by their
' "Κωδικός" value throughout: cell colouring looks up "code[[]]field" keys in Fr_dictionary, and
' the custom row filter checks codes against Fr_Row_Filter_List. Pasting runs over several calls
' that share state. KeyDown resets the pass counter and the captured lists. The first
' ClipboardRowPasting call snapshots the selection. Later calls reuse that snapshot until the pass
' count reaches the pasted row count.
Imports DevExpress.Utils
Imports DevExpress.XtraBars
Imports DevExpress.XtraBars.Localization
Imports DevExpress.XtraBars.Ribbon
Imports DevExpress.XtraBars.Ribbon.ViewInfo
Imports DevExpress.XtraEditors
Imports DevExpress.XtraGrid.Columns
Imports DevExpress.XtraGrid.Views.Base
Imports DevExpress.XtraGrid.Views.Grid
Imports DevExpress.XtraGrid.Views.Grid.ViewInfo
Imports DevExpress.XtraPrinting

Partial Public Class Pelates
    Inherits DevExpress.XtraEditors.XtraForm

#Region "Variables"

#End Region

#Region "Event Handlers"

    ''' <summary>
    ''' Renames the filter chosen in LUE_Row_Filter by writing the typed name to
    ''' m0_settings_layout_filters, matched on nr01, then reloads the filter list and reselects the
    ''' same filter.
    ''' </summary>
    Private Sub BTN_Rename_Filter_ItemClick(sender As Object, e As ItemClickEventArgs) Handles BTN_Rename_Filter.ItemClick
        Try

            ' With no filter selected there is no nr01 value to match, so the handler stops before
            ' opening the input box.
            If LUE_Row_Filter.EditValue Is Nothing Then
                XtraMessageBox.Show("Δεν έχετε επιλέξει φίλτρο.", "Μήνυμα Σφάλματος", MessageBoxButtons.OK, MessageBoxIcon.Error)
                Exit Sub
            End If

            Dim Filter_ID As String = LUE_Row_Filter.EditValue.ToString
            Dim Current_Filter_Name As New TextEdit
            Dim Info As New XtraInputBoxArgs() With {.Caption = "Μετονομασία Φίλτρου", .Prompt = "Νέο Όνομα Φίλτρου:", .Editor = Current_Filter_Name, .DefaultButtonIndex = 0}
            ' XtraInputBox.Show returns Nothing when the box is cancelled, so cancelling skips the
            ' update entirely.
            Dim result As Object = XtraInputBox.Show(Info)
            If result IsNot Nothing Then

                result = Mod_Functions.String_Limit(result.ToString, 50)

                ' Backslashes and single quotes are doubled in both values because they are placed
                ' inside quoted literals in the statement text.
                DATABASE_UPDATE("UPDATE [DEM_DB].m0_settings_layout_filters SET Name = '" & result.ToString.Replace("\", "\\").Replace("'", "''") & "' WHERE nr01 = '" & Filter_ID.Replace("\", "\\").Replace("'", "''") & "'")

                ' The list is reloaded before the selection is set, so the reselected ID points
                ' into the refreshed list and shows the new name.
                Fr_Load_Row_Filters()

                ' The string ID read earlier is converted to ULong to set it back as the lookup's
                ' edit value.
                LUE_Row_Filter.EditValue = CULng(Filter_ID)

                XtraMessageBox.Show("Ολοκληρώθηκε η μετονομασία του επιλεγμένου φίλτρου.", "Μήνυμα Ενημέρωσης", MessageBoxButtons.OK, MessageBoxIcon.Information)

            End If

        Catch ex As Exception
            XtraMessageBox.Show("Μη Αναμενόμενο Σφάλμα (BTN_Rename_Filter_ItemClick)." & vbNewLine & "Σφάλμα: " & ex.Message & " " & If(ex.InnerException IsNot Nothing, ex.InnerException.ToString(), ""), "Μήνυμα Σφάλματος", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

    ''' <summary>
    ''' Exports the grid's current view to an .xlsx file on a sheet named by SheetName, then offers
    ''' to open it; the DOCX and PDF handlers below follow the same steps.
    ''' </summary>
    Private Sub BTN_Export_XLS_ItemClick(sender As Object, e As ItemClickEventArgs) Handles BTN_Export_XLS.ItemClick

        Try

            ' A view with no data source has nothing to export, so no dialog is shown.
            If GV_List.DataSource Is Nothing Then
                Exit Sub
            End If

            Dim Save_File_Dialog As New XtraSaveFileDialog With {.Filter = "Excel Documents (.xlsx)|*.xlsx", .Title = "Αποθήκευση Αρχείου", .InitialDirectory = Environment.GetFolderPath(Environment.SpecialFolder.Desktop)}

            If Save_File_Dialog.ShowDialog = DialogResult.OK Then

                Dim XLS_Options As New XlsxExportOptions With {.SheetName = "Δεδομένα Λίστας"}

                GV_List.ExportToXlsx(Save_File_Dialog.FileName, XLS_Options)

            End If

            If Check_File_Exists(Save_File_Dialog.FileName) = True Then
                If XtraMessageBox.Show("Επιτυχής εξαγωγή δεδομένων.
Θέλετε να ανοίξετε το αρχείο ?", "Μήνυμα Επιβεβαίωσης", MessageBoxButtons.YesNo, MessageBoxIcon.Question) = Windows.Forms.DialogResult.Yes Then
                    ' The path is wrapped in double quotes so one containing spaces reaches
                    ' Process.Start as a single argument, which opens the file in its associated
                    ' application.
                    Process.Start(Chr(34) & Save_File_Dialog.FileName & Chr(34))
                End If
            End If

        Catch ex As Exception
            XtraMessageBox.Show("Σφάλμα κατά την εξαγωγή δεδομένων." & vbNewLine & vbNewLine & "Σφάλμα: " & ex.Message, "Μήνυμα Σφάλματος", MessageBoxButtons.OK, MessageBoxIcon.Warning)
        End Try

    End Sub

    ''' <summary>
    ''' Same flow as the XLSX export, writing one .docx file that keeps the grid's row heights.
    ''' </summary>
    Private Sub BTN_Export_DOC_ItemClick(sender As Object, e As ItemClickEventArgs) Handles BTN_Export_DOC.ItemClick

        Try

            If GV_List.DataSource Is Nothing Then
                Exit Sub
            End If

            Dim Save_File_Dialog As New XtraSaveFileDialog With {.Filter = "Word Documents (.docx)|*.docx", .Title = "Αποθήκευση Αρχείου", .InitialDirectory = Environment.GetFolderPath(Environment.SpecialFolder.Desktop)}

            If Save_File_Dialog.ShowDialog = DialogResult.OK Then

                Dim Word_Options As New DocxExportOptions With {.ExportMode = DocxExportMode.SingleFile, .KeepRowHeight = True}

                GV_List.ExportToDocx(Save_File_Dialog.FileName, Word_Options)

            End If

            If Check_File_Exists(Save_File_Dialog.FileName) = True Then
                If XtraMessageBox.Show("Επιτυχής εξαγωγή δεδομένων.
Θέλετε να ανοίξετε το αρχείο ?", "Μήνυμα Επιβεβαίωσης", MessageBoxButtons.YesNo, MessageBoxIcon.Question) = Windows.Forms.DialogResult.Yes Then
                    Process.Start(Chr(34) & Save_File_Dialog.FileName & Chr(34))
                End If
            End If

        Catch ex As Exception
            XtraMessageBox.Show("Σφάλμα κατά την εξαγωγή δεδομένων." & vbNewLine & vbNewLine & "Σφάλμα: " & ex.Message, "Μήνυμα Σφάλματος", MessageBoxButtons.OK, MessageBoxIcon.Warning)
        End Try

    End Sub

    ''' <summary>
    ''' Same flow as the XLSX export, using the grid's default PDF export settings.
    ''' </summary>
    Private Sub BTN_Export_PDF_ItemClick(sender As Object, e As ItemClickEventArgs) Handles BTN_Export_PDF.ItemClick

        Try

            If GV_List.DataSource Is Nothing Then
                Exit Sub
            End If

            Dim Save_File_Dialog As New XtraSaveFileDialog With {.Filter = "PDF Documents (.pdf)|*.pdf", .Title = "Αποθήκευση Αρχείου", .InitialDirectory = Environment.GetFolderPath(Environment.SpecialFolder.Desktop)}

            If Save_File_Dialog.ShowDialog = DialogResult.OK Then
                GV_List.ExportToPdf(Save_File_Dialog.FileName)
            End If

            If Check_File_Exists(Save_File_Dialog.FileName) = True Then
                If XtraMessageBox.Show("Επιτυχής εξαγωγή δεδομένων.
Θέλετε να ανοίξετε το αρχείο ?", "Μήνυμα Επιβεβαίωσης", MessageBoxButtons.YesNo, MessageBoxIcon.Question) = Windows.Forms.DialogResult.Yes Then
                    Process.Start(Chr(34) & Save_File_Dialog.FileName & Chr(34))
                End If
            End If

        Catch ex As Exception
            XtraMessageBox.Show("Σφάλμα κατά την εξαγωγή δεδομένων." & vbNewLine & vbNewLine & "Σφάλμα: " & ex.Message, "Μήνυμα Σφάλματος", MessageBoxButtons.OK, MessageBoxIcon.Warning)
        End Try

    End Sub

    ''' <summary>
    ''' Each time the ribbon's customization menu opens for one particular hit-test kind, hides
    ''' every menu link whose caption matches one localized bar string; links for other hit tests
    ''' are left as they are.
    ''' </summary>
    Private Sub RibbonControl1_ShowCustomizationMenu(sender As Object, e As RibbonCustomizationMenuEventArgs) Handles RibbonControl1.ShowCustomizationMenu

        Try
            If e.HitInfo.HitTest = CType(10, RibbonHitTest) Then
                For Each link As BarItemLink In e.CustomizationMenu.ItemLinks
                    ' Comparing against the active localizer's string keeps the match working
                    ' whatever UI language is loaded.
                    link.Visible = (link.Caption <> BarLocalizer.Active.GetLocalizedString(CType(24, BarString)))
                Next link
            End If
        Catch ex As Exception
        End Try

    End Sub

    ''' <summary>
    ''' Inside the customization form, band headers that have their own header back colour are
    ''' painted with it. AllowColoring lets that colour take effect over the skin's default header
    ''' painting. Errors are ignored so painting never shows a dialog.
    ''' </summary>
    Private Sub GV_List_CustomDrawBandHeader(sender As Object, e As DevExpress.XtraGrid.Views.BandedGrid.BandHeaderCustomDrawEventArgs) Handles GV_List.CustomDrawBandHeader
        Try

            If e.Info.CustomizationForm = True AndAlso (e.Band IsNot Nothing And e.Band.AppearanceHeader.BackColor <> Color.Empty) Then
                e.Appearance.BackColor = e.Band.AppearanceHeader.BackColor
                e.Info.AllowColoring = True
            End If

        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' Same as the band header handler, applied to column headers shown in the customization form.
    ''' </summary>
    Private Sub GV_List_CustomDrawColumnHeader(sender As Object, e As ColumnHeaderCustomDrawEventArgs) Handles GV_List.CustomDrawColumnHeader
        Try

            If e.Info.CustomizationForm = True AndAlso (e.Column IsNot Nothing And e.Column.AppearanceHeader.BackColor <> Color.Empty) Then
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
    ''' Custom-paints the view footer cell of the "Κωδικός" column only; every other column, and a
    ''' hidden one, keeps default drawing.
    ''' </summary>
    Private Sub GV_List_CustomDrawFooterCell(sender As Object, e As FooterCellCustomDrawEventArgs) Handles GV_List.CustomDrawFooterCell
        Try

            If Not e.Column.Visible Then
                Exit Sub
            End If

            If Not {"Κωδικός"}.Contains(e.Column.FieldName) Then
                Exit Sub
            End If

            ' The default drawing runs first, and the fills and text below are painted over it.
            e.DefaultDraw()
            Dim Bounds As Rectangle = e.Bounds
            ' Shrinking the bounds by one pixel on each side leaves a frame. For a 100×20 cell at
            ' (0,0), the inner rectangle is 98×18 at (1,1). The blue fill of the full bounds then
            ' shows only as a 1-pixel border around the aquamarine inner area.
            Bounds.Inflate(-1, -1)

            Using f As New Font("Tahoma", 10, FontStyle.Bold)

            e.Graphics.FillRectangle(Brushes.Blue, e.Bounds)
            Select Case e.Column.FieldName
                Case "Κωδικός" : e.Graphics.FillRectangle(Brushes.Aquamarine, Bounds)
            End Select

            e.Appearance.Font = f
            e.Appearance.DrawString(e.Cache, e.Info.DisplayText, Bounds)
            End Using
            ' Handled stops the grid from drawing the footer again over the custom painting.
            e.Handled = True

        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' Same painting as the view footer, for group row footers, with a red frame instead of blue.
    ''' </summary>
    Private Sub GV_List_CustomDrawRowFooterCell(sender As Object, e As FooterCellCustomDrawEventArgs) Handles GV_List.CustomDrawRowFooterCell
        Try

            If Not e.Column.Visible Then
                Exit Sub
            End If

            If Not {"Κωδικός"}.Contains(e.Column.FieldName) Then
                Exit Sub
            End If

            e.DefaultDraw()
            Dim Bounds As Rectangle = e.Bounds
            Bounds.Inflate(-1, -1)

            Using f As New Font("Tahoma", 10, FontStyle.Bold)

            e.Graphics.FillRectangle(Brushes.Red, e.Bounds)
            Select Case e.Column.FieldName
                Case "Κωδικός" : e.Graphics.FillRectangle(Brushes.Aquamarine, Bounds)
            End Select
            e.Appearance.Font = f
            e.Appearance.DrawString(e.Cache, e.Info.DisplayText, Bounds)
            End Using
            e.Handled = True

        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' Sets cell colours in order, so a later rule overrides an earlier one. First, read-only cells
    ''' turn grey while editing is enabled. Next, editable cells with a recorded entry turn hot
    ''' pink. Last, selected cells take the selection appearance over both.
    ''' </summary>
    Private Sub GV_List_RowCellStyle(sender As Object, e As RowCellStyleEventArgs) Handles GV_List.RowCellStyle

        Try

            ' Negative handles belong to non-data rows such as group rows, which have no "Κωδικός"
            ' value to look up.
            If e.RowHandle < 0 Then Exit Sub
            If Not e.Column.Visible Then
                Exit Sub
            End If

            If CHK_Enable_Edit.Checked Then
                If e.Column.ReadOnly Then
                    e.Appearance.BackColor = Color.LightGray
                End If
            End If

            If Not e.Column.ReadOnly Then
                Dim Temp_Col As String = e.Column.FieldName.ToString
                ' The key joins the row code and field name with "[[]]". For example, code 1001 in
                ' field "Name" gives "1001[[]]Name", which must match how entries are stored in
                ' Fr_dictionary.
                Dim Temp_Row As String = GV_List.GetRowCellValue(e.RowHandle, "Κωδικός").ToString & "[[]]" & Temp_Col
                If Fr_dictionary.ContainsKey(Temp_Row) Then
                    e.Appearance.BackColor = Color.HotPink
                End If
            End If

            If GV_List.IsCellSelected(e.RowHandle, e.Column) Then
                e.Appearance.Assign(GV_List.PaintAppearance.SelectedRow)
            End If

        Catch ex As Exception

        End Try

    End Sub

    ''' <summary>
    ''' When CHK_Show_Changed is checked, only rows whose code is in Fr_Row_Filter_List are shown;
    ''' when it is unchecked, every row passes.
    ''' </summary>
    Private Sub GV_List_CustomRowFilter(sender As Object, e As RowFilterEventArgs) Handles GV_List.CustomRowFilter

        ' When the find panel is filtering with text, or the row-filter checkbox is on, the
        ' handler returns without setting Handled, so the grid applies its own filtering for that
        ' row.
        If (GV_List.OptionsFind.Behavior = FindPanelBehavior.Filter AndAlso GV_List.FindFilterText <> "") Or Chk_Show_Row_Filters.Checked Then
            Exit Sub
        End If

        Try
            If Not CHK_Show_Changed.Checked Then
                e.Visible = True
            Else
                ' A row with no code keeps whatever Visible value it arrived with, but is still
                ' marked handled.
                If GV_List.GetListSourceRowCellValue(e.ListSourceRow, "Κωδικός") IsNot Nothing Then


                    Dim Codes_Temp As String = GV_List.GetListSourceRowCellValue(e.ListSourceRow, "Κωδικός").ToString


                    If Fr_Row_Filter_List.Contains(Codes_Temp) Then
                        e.Visible = True
                    Else
                        e.Visible = False
                    End If
                End If
            End If
            e.Handled = True
        Catch ex As Exception
            XtraMessageBox.Show("Μη Αναμενόμενο Σφάλμα (GV_List_CustomRowFilter)." & vbCrLf & "Σφάλμα: " & ex.Message & " " & If(ex.InnerException IsNot Nothing, ex.InnerException.ToString, ""), "Μήνυμα Σφάλματος", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try

    End Sub

    ''' <summary>
    ''' Any key press resets the paste state, so the next paste begins as a first pass and captures
    ''' a fresh selection.
    ''' </summary>
    Private Sub GV_List_KeyDown(sender As Object, e As KeyEventArgs) Handles GV_List.KeyDown

        Custom_Paste_Perasmata = 0
        Paste_List_Rows.Clear()
        Paste_List_Cols.Clear()

    End Sub

    ''' <summary>
    ''' Runs once per pasted clipboard row. Custom_Paste_Perasmata counts the passes so setup
    ''' happens only on the first one. Each branch writes values through the active editor and sets
    ''' e.Cancel, so the grid's own paste does not also apply them.
    ''' </summary>
    Private Sub GV_List_ClipboardRowPasting(sender As Object, e As ClipboardRowPastingEventArgs) Handles GV_List.ClipboardRowPasting

        Const x_Code As String = "Κωδικός"
        Try
            If Custom_Paste_Perasmata = 0 Then
                If Not SplashScreenManager1.IsSplashFormVisible Then
                    SplashScreenManager1.ShowWaitForm()
                End If
                SplashScreenManager1.SetWaitFormDescription("Επικόλληση τιμών σε εξέλιξη...")

                ' The selection is snapshotted once. Each cell's row code and column string are
                ' kept so cells can be found again after refreshes change row handles.
                Paste_Cells = GV_List.GetSelectedCells

                For i = 0 To Paste_Cells.Count - 1
                    Paste_List_Rows.Add(GV_List.GetRowCellValue(Paste_Cells(i).RowHandle, GV_List.Columns(x_Code)).ToString)
                    Paste_List_Cols.Add(Paste_Cells(i).Column.ToString)
                Next

                Paste_First_Row = Paste_Cells(0).RowHandle
            End If

            ' A single copied value is written into every selected cell. Each row is re-located by
            ' its code in the "Κωδικός" column, searching from row 0, because RefreshData after
            ' each write can move rows.
            If e.DataRowCount = 1 And e.OriginalValues.Count = 1 Then
                For i = Paste_List_Rows.Count - 1 To 0 Step -1
                    Dim Found_Row As Integer = GV_List.LocateByDisplayText(0, GV_List.Columns(x_Code), Paste_List_Rows.Item(i).ToString)
                    If Found_Row > -1 Then

                        GV_List.FocusedColumn = GV_List.Columns.Item(Paste_List_Cols.Item(i).ToString)
                        GV_List.FocusedRowHandle = Found_Row

                        GV_List.ShowEditor()

                        If GV_List.ActiveEditor IsNot Nothing Then
                            ' Buffered firing mode is set before the value is assigned, so the
                            ' change is raised through the editor's buffering rather than at once.
                            GV_List.ActiveEditor.Properties.EditValueChangedFiringMode = DevExpress.XtraEditors.Controls.EditValueChangedFiringMode.Buffered
                            GV_List.ActiveEditor.EditValue = e.OriginalValues.Item(0).ToString
                        End If

                        GV_List.RefreshData()

                    End If
                Next
                e.Cancel = True
            Else
                ' With several values, they fill the row at Paste_First_Row, starting at the first
                ' selected cell's column and moving to the next visible column after each value.
                GV_List.MakeRowVisible(Paste_First_Row)
                ' BeginSort and EndSort hold back re-sorting while the row is written, so the
                ' focused handle stays on the same row. The inner Finally ensures EndSort runs
                ' even if a write fails.
                GV_List.BeginSort()
                Try

                GV_List.FocusedColumn = GV_List.Columns.Item(Paste_Cells(0).Column.AbsoluteIndex)
                GV_List.FocusedRowHandle = (Paste_First_Row)

                For i = 0 To e.OriginalValues.Count - 1
                    GV_List.ShowEditor()

                    If GV_List.ActiveEditor IsNot Nothing Then
                        GV_List.ActiveEditor.Properties.EditValueChangedFiringMode = DevExpress.XtraEditors.Controls.EditValueChangedFiringMode.Buffered
                        GV_List.ActiveEditor.EditValue = e.OriginalValues.Item(i)
                    End If

                    e.Cancel = True

                    GV_List.FocusedColumn = GV_List.GetVisibleColumn(GV_List.FocusedColumn.VisibleIndex + 1)

                Next
                Finally
                GV_List.EndSort()
                End Try
            End If

        Catch ex As Exception
            XtraMessageBox.Show("Μη Αναμενόμενο Σφάλμα (GV_List_ClipboardRowPasting)." & vbCrLf & "Σφάλμα: " & ex.Message & " " & If(ex.InnerException IsNot Nothing, ex.InnerException.ToString, ""), "Μήνυμα Σφάλματος", MessageBoxButtons.OK, MessageBoxIcon.Error)
        Finally
            ' Each pass moves Paste_First_Row down one row. For example, three clipboard rows
            ' pasted with the first selected row at handle 5 fill rows 5, 6 and 7.
            Custom_Paste_Perasmata += 1
            Paste_First_Row += 1
            ' After the last pasted row, the counters and captured lists are cleared and the wait
            ' form opened on the first pass is closed.
            If Custom_Paste_Perasmata = e.DataRowCount Then
                Custom_Paste_Perasmata = 0
                Paste_List_Rows.Clear()
                Paste_List_Cols.Clear()
                If SplashScreenManager1.IsSplashFormVisible = True Then
                    SplashScreenManager1.CloseWaitForm()
                End If
            End If
        End Try
    End Sub

#End Region

End Class
