' Event handlers for the orders form's banded grid GV_List and its GridControl Grid_List: export
' to XLSX, DOCX or PDF, custom painting of headers, footers and status cells, a row context menu,
' and double-click editing. Each export handler checks that the view has a data source, asks for a
' path starting on the Desktop, writes the file, then offers to open it when Check_File_Exists
' reports it present. The context-menu items lead to the copy handlers here and to
' Fr_Add_Record_GV_List, Fr_Edit_Record_GV_List and Fr_Remove_Record_GV_List, and double-click
' also reaches the edit routine. The field Copy_Headers_Enabled carries the headers check state
' from one menu opening to the next and drives GV_List's clipboard header option.
Imports DevExpress.Export
Imports DevExpress.Utils
Imports DevExpress.Utils.Menu
Imports DevExpress.XtraBars
Imports DevExpress.XtraBars.Localization
Imports DevExpress.XtraBars.Ribbon
Imports DevExpress.XtraBars.Ribbon.ViewInfo
Imports DevExpress.XtraCharts
Imports DevExpress.XtraEditors
Imports DevExpress.XtraEditors.Controls
Imports DevExpress.XtraGrid
Imports DevExpress.XtraGrid.Columns
Imports DevExpress.XtraGrid.Localization
Imports DevExpress.XtraGrid.Menu
Imports DevExpress.XtraGrid.Views
Imports DevExpress.XtraGrid.Views.BandedGrid
Imports DevExpress.XtraGrid.Views.Grid
Imports DevExpress.XtraGrid.Views.Grid.ViewInfo
Imports DevExpress.XtraPdfViewer
Imports DevExpress.XtraPrinting
Imports DevExpress.XtraReports.UI
Imports DevExpress.XtraSpreadsheet
Imports System.Data.Common

Partial Public Class Paraggelies
    Inherits DevExpress.XtraEditors.XtraForm

    ''' <summary>
    ''' Exports the whole GridControl rather than GV_List alone, so child views can be included; the
    ''' export mode chosen decides how they come out. Any exception, including a failed file write,
    ''' is shown as an error message and not propagated.
    ''' </summary>
    Private Sub BTN_Export_XLS_ItemClick(sender As Object, e As ItemClickEventArgs) Handles BTN_Export_XLSX.ItemClick
        Try
            Dim GV As DevExpress.XtraGrid.Views.BandedGrid.BandedGridView = GV_List
            ' Only an unbound view counts as empty; a bound source with zero rows passes this
            ' check and is exported.
            If GV.DataSource Is Nothing Then
                XtraMessageBox.Show(Me, "Η λίστα είναι άδεια.", "Μήνυμα Ενημέρωσης", MessageBoxButtons.OK, MessageBoxIcon.Information)
                Exit Sub
            End If

            ' Created even when no dialog is shown, so with a single view RDG_Value keeps whatever
            ' value the control starts with.
            Dim MessageControl As New MessageControl
            ' More than one view in Grid_List means child views have been created; the user then
            ' picks an export mode in MessageControl and can cancel the whole export.
            If Grid_List.Views.Count > 1 Then
                ' The dialog gets its own look-and-feel with the Bezier skin, separate from the
                ' form's.
                Dim lnf As New DevExpress.LookAndFeel.UserLookAndFeel(Me)
                lnf.SetSkinStyle(DevExpress.LookAndFeel.SkinStyle.Bezier)
                Dim result As DialogResult = XtraDialog.Show(lnf, MessageControl, "Εντοπίστηκαν Θυγατρικές Λίστες", MessageBoxButtons.OKCancel)
                If result <> DialogResult.OK Then Exit Sub

            End If
            Dim saveFile As New XtraSaveFileDialog
            saveFile.Filter = "Excel Documents (.xlsx)|*.xlsx"
            saveFile.Title = "Αποθήκευση Αρχείου"
            saveFile.InitialDirectory = Environment.GetFolderPath(Environment.SpecialFolder.Desktop)

            If saveFile.ShowDialog() = DialogResult.OK Then
                Dim options As New XlsxExportOptions() With {.SheetName = "Δεδομένα Λίστας"}

                ' ExportSettings.DefaultExportType is a static, application-wide setting, so the
                ' mode chosen here stays in force for later exports elsewhere until something sets
                ' it again. "1" selects DataAware; any other value falls to WYSIWYG.
                If MessageControl.RDG_Value = "1" Then
                    ExportSettings.DefaultExportType = ExportType.DataAware
                Else
                    ExportSettings.DefaultExportType = ExportType.WYSIWYG
                End If

                ' options only names the worksheet; the export type comes from the global setting
                ' assigned just above.
                Grid_List.ExportToXlsx(saveFile.FileName, options)

                ' Opening is offered only when the file is reported present after export;
                ' cancelling the save dialog skips everything silently.
                If Check_File_Exists(saveFile.FileName) Then
                    If XtraMessageBox.Show(Me, "Επιτυχής εξαγωγή δεδομένων." & vbNewLine & "Θέλετε να ανοίξετε το αρχείο ?", "Μήνυμα Επιβεβαίωσης", MessageBoxButtons.YesNo, MessageBoxIcon.Question) = System.Windows.Forms.DialogResult.Yes Then
                        ' The path is wrapped in double quotes and passed to Process.Start, so the
                        ' shell opens it with the program associated with the extension.
                        Process.Start(Chr(34) & saveFile.FileName & Chr(34))
                    End If
                End If
            End If

        Catch ex As Exception
            XtraMessageBox.Show(Me, "Σφάλμα κατά την εξαγωγή δεδομένων." & vbNewLine & vbNewLine & "Σφάλμα: " & ex.Message, "Μήνυμα Σφάλματος", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
        End Try
    End Sub

    ''' <summary>
    ''' Same flow as the XLSX export but without the mode dialog, and it exports GV_List itself, so
    ''' only that view's content is written.
    ''' </summary>
    Private Sub BTN_Export_DOCX_ItemClick(sender As Object, e As ItemClickEventArgs) Handles BTN_Export_DOCX.ItemClick
        Try

            Dim GV As DevExpress.XtraGrid.Views.BandedGrid.BandedGridView = GV_List
            If GV.DataSource Is Nothing Then
                XtraMessageBox.Show(Me, "Η λίστα είναι άδεια.", "Μήνυμα Ενημέρωσης", MessageBoxButtons.OK, MessageBoxIcon.Information)
                Exit Sub
            End If
            Dim saveFile As New XtraSaveFileDialog
            saveFile.Filter = "Word Documents (.docx)|*.docx"
            saveFile.Title = "Αποθήκευση Αρχείου"
            saveFile.InitialDirectory = Environment.GetFolderPath(Environment.SpecialFolder.Desktop)

            If saveFile.ShowDialog() = DialogResult.OK Then

                ' SingleFile produces one continuous document instead of page-by-page output, and
                ' KeepRowHeight keeps the grid's row heights instead of fitting rows to their
                ' content.
                Dim options As New DocxExportOptions() With {.ExportMode = DocxExportMode.SingleFile, .KeepRowHeight = True}
                GV.ExportToDocx(saveFile.FileName, options)

                If Check_File_Exists(saveFile.FileName) Then
                    If XtraMessageBox.Show(Me, "Επιτυχής εξαγωγή δεδομένων." & vbNewLine & "Θέλετε να ανοίξετε το αρχείο ?", "Μήνυμα Επιβεβαίωσης", MessageBoxButtons.YesNo, MessageBoxIcon.Question) = System.Windows.Forms.DialogResult.Yes Then
                        Process.Start(Chr(34) & saveFile.FileName & Chr(34))
                    End If
                End If
            End If


        Catch ex As Exception
            XtraMessageBox.Show(Me, "Σφάλμα κατά την εξαγωγή δεδομένων." & vbNewLine & vbNewLine & "Σφάλμα: " & ex.Message, "Μήνυμα Σφάλματος", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
        End Try
    End Sub

    ''' <summary>
    ''' Same flow again for PDF; no options are passed, so the view's default print settings apply.
    ''' </summary>
    Private Sub BTN_Export_PDF_ItemClick(sender As Object, e As ItemClickEventArgs) Handles BTN_Export_PDF.ItemClick
        Try

            Dim GV As DevExpress.XtraGrid.Views.BandedGrid.BandedGridView = GV_List
            If GV.DataSource Is Nothing Then
                XtraMessageBox.Show(Me, "Η λίστα είναι άδεια.", "Μήνυμα Ενημέρωσης", MessageBoxButtons.OK, MessageBoxIcon.Information)
                Exit Sub
            End If
            Dim saveFile As New XtraSaveFileDialog
            saveFile.Filter = "PDF Documents (.pdf)|*.pdf"
            saveFile.Title = "Αποθήκευση Αρχείου"
            saveFile.InitialDirectory = Environment.GetFolderPath(Environment.SpecialFolder.Desktop)

            If saveFile.ShowDialog() = DialogResult.OK Then
                GV.ExportToPdf(saveFile.FileName)
                If Check_File_Exists(saveFile.FileName) Then
                    If XtraMessageBox.Show(Me, "Επιτυχής εξαγωγή δεδομένων." & vbNewLine & "Θέλετε να ανοίξετε το αρχείο ?", "Μήνυμα Επιβεβαίωσης", MessageBoxButtons.YesNo, MessageBoxIcon.Question) = System.Windows.Forms.DialogResult.Yes Then
                        Process.Start(Chr(34) & saveFile.FileName & Chr(34))
                    End If
                End If
            End If
        Catch ex As Exception
            XtraMessageBox.Show(Me, "Σφάλμα κατά την εξαγωγή δεδομένων." & vbNewLine & vbNewLine & "Σφάλμα: " & ex.Message, "Μήνυμα Σφάλματος", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
        End Try
    End Sub

    ''' <summary>
    ''' When the customization menu opens over a Quick Access Toolbar item, hides the entry whose
    ''' caption matches the active localizer's text for Add/Remove Buttons and leaves every other
    ''' entry visible. Comparing against the localized string keeps the match working whatever UI
    ''' language is active. Errors are ignored so the menu still appears.
    ''' </summary>
    Private Sub RibbonControl1_ShowCustomizationMenu(sender As Object, e As RibbonCustomizationMenuEventArgs) Handles RibbonControl1.ShowCustomizationMenu
        Try

            If e.HitInfo.HitTest = RibbonHitTest.QATItem Then
                For Each item As BarItemLink In e.CustomizationMenu.ItemLinks
                    item.Visible = (item.Caption <> BarLocalizer.Active.GetLocalizedString(BarString.AddRemoveButtons))
                Next
            End If

        Catch ex As Exception

        End Try
    End Sub

    Private Sub GV_List_CustomDrawBandHeader(sender As Object, e As BandHeaderCustomDrawEventArgs) Handles GV_List.CustomDrawBandHeader
        Try
            ' Inside the customization form, which lists hidden bands, a band with a non-empty
            ' header back colour has that colour copied to the drawing appearance and
            ' AllowColoring set. Hidden bands then look the same there as on the grid.
            If e.Info.CustomizationForm AndAlso (Not e.Band Is Nothing And e.Band.AppearanceHeader.BackColor <> Color.Empty) Then
                e.Appearance.BackColor = e.Band.AppearanceHeader.BackColor
                e.Info.AllowColoring = True
            End If
        Catch ex As Exception

        End Try
    End Sub

    Private Sub GV_List_CustomDrawColumnHeader(sender As Object, e As ColumnHeaderCustomDrawEventArgs) Handles GV_List.CustomDrawColumnHeader
        Try
            ' Same rule for column headers listed in the customization form.
            If e.Info.CustomizationForm AndAlso (Not e.Column Is Nothing And e.Column.AppearanceHeader.BackColor <> Color.Empty) Then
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
    ''' Replaces the row menu only for a right click on a data cell. A column must be hit and
    ''' RowHandle must be 0 or more, which rules out group rows with their negative handles. The
    ''' default items are cleared, so only the items added here remain.
    ''' </summary>
    Private Sub GV_List_PopupMenuShowing(sender As Object, e As DevExpress.XtraGrid.Views.Grid.PopupMenuShowingEventArgs) Handles GV_List.PopupMenuShowing

        Dim View As GridView = TryCast(sender, GridView)
        Try
            ' Adds items when right clicking a row
            If e.MenuType = GridMenuType.Row AndAlso Not e.HitInfo.Column Is Nothing AndAlso e.HitInfo.RowHandle > -1 Then
                e.Menu.Items.Clear()
                ' The check state is read from Copy_Headers_Enabled, so the user's choice survives
                ' between menu openings.
                e.Menu.Items.Add(New DXMenuCheckItem("Ενεργοποίηση Κεφαλίδων", Copy_Headers_Enabled, My.Resources.grid_16x16, AddressOf OnHeaders_Enabled_ItemCheck))
                e.Menu.Items.Add(New DXMenuItem("Αντιγραφή", AddressOf OnCopy_PainText_ItemClick, My.Resources.copy_16x16))
                e.Menu.Items.Add(New DXMenuItem("Αντιγραφή (Formated)", AddressOf OnCopy_Formated_ItemClick, My.Resources.copy_16x16))

                ' The order commands are added only when the clicked view is named "View_Main";
                ' any other view gets just the three copy items.
                Dim GV_Name As String = View.Name.ToString
                Select Case GV_Name
                    Case "View_Main"
                        e.Menu.Items.Add(New DXMenuItem("Προσθήκη Παραγγελίας", AddressOf On_add_GV_List, My.Resources.add_16x16) With {.BeginGroup = True})
                        e.Menu.Items.Add(New DXMenuItem("Διαχείριση Παραγγελίας", AddressOf On_Edit_GV_List, My.Resources.edit_16x16))
                        e.Menu.Items.Add(New DXMenuItem("Διαγραφή Παραγγελίας", AddressOf On_Remove_GV_List, My.Resources.remove_16x16))

                        e.Menu.Items.Add(New DXMenuItem("Διακίνηση Ειδών Μεταξύ Καταστημάτων / Αποθηκών", AddressOf On_Allagh_Katasthmatos, My.Resources.arrangegroups_16x16) With {.BeginGroup = True})
                        e.Menu.Items.Add(New DXMenuItem("Συγχώνευση Ειδών σε άλλη Παραγγελία", AddressOf On_Merge_To_Other_Order, My.Resources.merge_16x16))

                End Select
            End If

            ' On the column header menu of "View_Main", the Clear Sorting and Sort Descending
            ' commands are removed, leaving ascending sort available.
            If e.MenuType = GridMenuType.Column Then
                Dim GV_Name As String = View.Name.ToString

                Select Case GV_Name
                    Case "View_Main"
                        e.Menu.Remove(GridStringId.MenuColumnClearSorting)
                        e.Menu.Remove(GridStringId.MenuColumnSortDescending)
                End Select
            End If

        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>
    ''' Recolours and retitles the customization form each time it opens.
    ''' </summary>
    Private Sub GV_List_ShowCustomizationForm(sender As Object, e As EventArgs) Handles GV_List.ShowCustomizationForm
        GV_List.CustomizationForm.BackColor = Color.LightYellow
        GV_List.CustomizationForm.Text = "Διαχείριση Στηλών"
    End Sub

    ''' <summary>
    ''' Custom-paints total footer cells of visible columns whose FieldName is in Columns_List;
    ''' every other cell keeps default drawing. DefaultDraw paints first, then a 1-pixel blue frame
    ''' is made by filling the full bounds and repainting the inner rectangle in the column header's
    ''' back colour. For bounds at (10,5) sized 100×20, Inflate(-1,-1) gives (11,6) sized 98×18,
    ''' leaving one blue pixel on each side. The text is redrawn in bold Tahoma 10, and Handled
    ''' stops the grid from painting over it.
    ''' </summary>
    Private Sub GV_List_CustomDrawFooterCell(sender As Object, e As FooterCellCustomDrawEventArgs) Handles GV_List.CustomDrawFooterCell
        Try
            If Not e.Column.Visible Then Exit Sub
            Dim Columns_List() As String = {"Κωδ.", "Αρχική Αξία", "Φ.Π.Α", "Επιβαρύνσεις", "Σύνολο (Μετά Έκπτωσης & Φόρων)"}
            If Not Columns_List.Contains(e.Column.FieldName) Then Exit Sub

            e.DefaultDraw()
            Dim newRect As Rectangle = e.Bounds
            newRect.Inflate(-1, -1)
            ' The font exists only inside this block; the text is drawn with it before it is
            ' disposed.
            Using fnt As Font = New Font("Tahoma", 10, FontStyle.Bold)
                e.Graphics.FillRectangle(Brushes.Blue, e.Bounds)
                Using br As New SolidBrush(e.Column.AppearanceHeader.BackColor)
                    e.Graphics.FillRectangle(br, newRect)
                End Using
                e.Appearance.Font = fnt
                e.Appearance.DrawString(e.Cache, e.Info.DisplayText, newRect)
                e.Handled = True
            End Using
        Catch ex As Exception

        End Try
    End Sub


    ''' <summary>
    ''' Same painting for group footer cells, with a red frame instead of blue so group totals stand
    ''' apart from grand totals.
    ''' </summary>
    Private Sub GV_List_CustomDrawRowFooterCell(sender As Object, e As FooterCellCustomDrawEventArgs) Handles GV_List.CustomDrawRowFooterCell
        Try
            If Not e.Column.Visible Then Exit Sub
            Dim Columns_List() As String = {"Κωδ.", "Αρχική Αξία", "Φ.Π.Α", "Επιβαρύνσεις", "Σύνολο (Μετά Έκπτωσης & Φόρων)"}
            If Not Columns_List.Contains(e.Column.FieldName) Then Exit Sub

            e.DefaultDraw()
            Dim newRect As Rectangle = e.Bounds
            newRect.Inflate(-1, -1)
            Using fnt As Font = New Font("Tahoma", 10, FontStyle.Bold)
                e.Graphics.FillRectangle(Brushes.Red, e.Bounds)
                Using br As New SolidBrush(e.Column.AppearanceHeader.BackColor)
                    e.Graphics.FillRectangle(br, newRect)
                End Using
                e.Appearance.Font = fnt
                e.Appearance.DrawString(e.Cache, e.Info.DisplayText, newRect)
                e.Handled = True
            End Using
        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' Colours only the "Κατάσταση" cell of data rows; negative-handle rows such as group rows are
    ''' skipped. The same row's "Κωδ. Χρώματος Κατάστασης" value is read as an OLE colour, whose low
    ''' byte is red: 255 gives pure red and 16711680 gives pure blue. A non-numeric value leaves the
    ''' default background, and errors are ignored.
    ''' </summary>
    Private Sub GV_List_RowCellStyle(sender As Object, e As RowCellStyleEventArgs) Handles GV_List.RowCellStyle
        Try
            If Not e.Column.Visible Then Exit Sub
            If e.RowHandle < 0 Then Exit Sub

            Dim Columns_List() As String = {"Κατάσταση"}
            If Not Columns_List.Contains(e.Column.FieldName) Then Exit Sub

            Select Case e.Column.FieldName

                Case "Κατάσταση"
                    Dim color_code As String = GV_List.GetRowCellValue(e.RowHandle, GV_List.Columns("Κωδ. Χρώματος Κατάστασης")).ToString()
                    If IsNumeric(color_code) Then
                        e.Appearance.BackColor = ColorTranslator.FromOle(CInt(color_code))
                    End If

            End Select

        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' Opens the edit routine only when the double-click lands on a row or one of its cells; clicks
    ''' on headers, footers or empty space do nothing. The mouse position is taken from
    ''' DXMouseEventArgs and hit-tested in the sender view's coordinates.
    ''' </summary>
    Private Sub GV_List_DoubleClick(sender As Object, e As EventArgs) Handles GV_List.DoubleClick
        Try
            Dim ev As DXMouseEventArgs = TryCast(e, DXMouseEventArgs)
            Dim info As GridHitInfo = TryCast(sender, GridView).CalcHitInfo(ev.Location)
            If info.InRow OrElse info.InRowCell Then
                Fr_Edit_Record_GV_List()
            End If
        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' Keeps Copy_Headers_Enabled and GV_List's CopyColumnHeaders in step with the menu check item,
    ''' so later copies include or leave out column captions.
    ''' </summary>
    Private Sub OnHeaders_Enabled_ItemCheck(sender As Object, e As EventArgs)
        If TryCast(sender, DXMenuCheckItem).Checked Then
            Copy_Headers_Enabled = True
            GV_List.OptionsClipboard.CopyColumnHeaders = DefaultBoolean.True
        Else
            Copy_Headers_Enabled = False
            GV_List.OptionsClipboard.CopyColumnHeaders = DefaultBoolean.False
        End If
    End Sub

    ''' <summary>
    ''' Copies the selected cells of whichever view has focus, which may be a child view, as plain
    ''' text. ClipboardMode is set before every copy because both copy commands share the same view
    ''' setting.
    ''' </summary>
    Private Sub OnCopy_PainText_ItemClick(sender As Object, e As EventArgs)
        Try

            Dim View As GridView = TryCast(Grid_List.FocusedView, GridView)
            View.OptionsClipboard.ClipboardMode = ClipboardMode.PlainText
            View.CopyToClipboard()

        Catch ex As Exception
            ' The inner exception's full text is appended when one is present.
            XtraMessageBox.Show(Me, "Μη Αναμενόμενο Σφάλμα (OnCopy_PainText_ItemClick)." & vbNewLine & "Σφάλμα: " & ex.Message & " " & If(ex.InnerException IsNot Nothing, ex.InnerException.ToString, ""), "Μήνυμα Σφάλματος", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

    ''' <summary>
    ''' Same as the plain-text copy but in Formatted mode, which keeps cell formatting when pasting
    ''' into targets that accept it.
    ''' </summary>
    Private Sub OnCopy_Formated_ItemClick(sender As Object, e As EventArgs)
        Try

            Dim View As GridView = TryCast(Grid_List.FocusedView, GridView)
            View.OptionsClipboard.ClipboardMode = ClipboardMode.Formatted
            View.CopyToClipboard()

        Catch ex As Exception
            XtraMessageBox.Show(Me, "Μη Αναμενόμενο Σφάλμα (OnCopy_Formated_ItemClick)." & vbNewLine & "Σφάλμα: " & ex.Message & " " & If(ex.InnerException IsNot Nothing, ex.InnerException.ToString, ""), "Μήνυμα Σφάλματος", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub


    ''' <summary>
    ''' Menu callbacks forward to the form's add, edit and remove routines, ignoring their sender
    ''' and arguments.
    ''' </summary>
    Private Sub On_add_GV_List(sender As Object, e As EventArgs)
        Fr_Add_Record_GV_List()
    End Sub

    Private Sub On_Edit_GV_List(sender As Object, e As EventArgs)
        Fr_Edit_Record_GV_List()
    End Sub

    Private Sub On_Remove_GV_List(sender As Object, e As EventArgs)
        Fr_Remove_Record_GV_List()
    End Sub

End Class
