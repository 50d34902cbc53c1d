' Handles the ribbon and grid events of the Paraggelies_Pelatwn_List form: renaming a saved row
' filter, exporting the list to XLSX, DOCX or PDF, trimming a ribbon menu, and customizing how
' GV_List draws headers, footers, merged cells and its right-click menu. The three exports follow
' the same path: check GV_List.DataSource, ask for a path on the desktop, write the file, then
' offer to open it only if Check_File_Exists confirms it. Two form-level fields carry state across
' calls: Copy_Headers_Enabled keeps the header-copy choice between popup menus, and
' Custom_Calc_SUM accumulates the custom summary over its Start, Calculate and Finalize calls. The
' row popup menu built here wires up the copy and header-toggle handlers at the end of the file.
Imports DevExpress.XtraBars
Imports DevExpress.XtraBars.Ribbon
Imports DevExpress.XtraBars.Ribbon.ViewInfo
Imports DevExpress.XtraEditors
Imports DevExpress.XtraGrid
Imports DevExpress.XtraGrid.Localization
Imports DevExpress.XtraGrid.Menu
Imports DevExpress.XtraGrid.Views.BandedGrid
Imports DevExpress.XtraGrid.Views.Grid
Imports DevExpress.XtraPrinting
Imports DevExpress.XtraSpreadsheet.Import.Xls
Imports DevExpress.Utils.Menu
Imports DevExpress.XtraGrid.Views.Base
Imports DevExpress.Export
Imports DevExpress.Data
Imports DevExpress.XtraLayout.Customization

Partial Public Class Paraggelies_Pelatwn_List
    Inherits DevExpress.XtraEditors.XtraForm

#Region "FILTERS BUTTONS"

    ''' <summary>
    ''' Renames the filter selected in LUE_Row_Filter by writing the new name to
    ''' m0_settings_layout_filters for the row whose nr01 equals the selected id, then reloads the
    ''' filter list and reselects the same filter.
    ''' </summary>
    Private Sub BTN_Rename_Filter_ItemClick(sender As Object, e As ItemClickEventArgs) Handles BTN_Rename_Filter.ItemClick
        Try

            ' A Nothing value or the value "-1" counts as no filter selected, so the method stops
            ' before any prompt is shown.
            If LUE_Row_Filter.EditValue Is Nothing OrElse LUE_Row_Filter.EditValue.ToString = "-1" Then

                XtraMessageBox.Show(Me, "Δεν έχετε επιλέξει φίλτρο.", "Μήνυμα Σφάλματος", MessageBoxButtons.OK, MessageBoxIcon.Error)
                Return

            End If

            ' The id is captured before Fr_Load_Row_Filters runs, so the same filter can be
            ' reselected after the list is reloaded.
            Dim ID As String = LUE_Row_Filter.EditValue.ToString

            Dim Edit As New TextEdit
            Dim args As New XtraInputBoxArgs()

            args.Caption = "Μετονομασία Φίλτρου"
            args.Prompt = "Νέο Όνομα Φίλτρου:"
            args.Editor = Edit
            args.DefaultButtonIndex = 0

            Dim Result = XtraInputBox.Show(args)

            ' XtraInputBox returns Nothing when the user cancels, and in that case nothing is
            ' written.
            If Result Is Nothing Then
                Exit Sub
            End If

            ' The name is passed through String_Limit with a limit argument of 50 before the
            ' statement is built.
            Result = String_Limit(Result.ToString, 50)

            ' Backslashes and single quotes are doubled so the name stays inside its quoted SQL
            ' literal, e.g. O'Neil is sent as O''Neil.
            DATABASE_UPDATE("UPDATE [DEM_DB].m0_settings_layout_filters SET Name = '" & Result.ToString.Replace("\", "\\").Replace("'", "''") & "' WHERE nr01 = '" & ID & "'")

            Fr_Load_Row_Filters()

            ' Reselects the renamed filter, passing the id as ULong. A non-numeric id would throw
            ' here and end up in the Catch block.
            LUE_Row_Filter.EditValue = CULng(ID)

            XtraMessageBox.Show(Me, "Ολοκληρώθηκε η μετονομασία του επιλεγμένου φίλτρου.", "Μήνυμα Ενημέρωσης", MessageBoxButtons.OK, MessageBoxIcon.Information)

        Catch ex As Exception
            XtraMessageBox.Show("Μη Αναμενόμενο Σφάλμα (BTN_Rename_Filter_ItemClick)." & vbNewLine & "Σφάλμα: " & ex.Message & " " & If(ex.InnerException IsNot Nothing, ex.InnerException.ToString(), ""), "Μήνυμα Σφάλματος", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

#End Region

#Region "EXPORT BUTTONS"

    ''' <summary>
    ''' Exports Grid_List to XLSX. When detail views exist, the user first chooses in a
    ''' MessageControl dialog, and that choice selects the export type.
    ''' </summary>
    Private Sub BTN_Export_XLS_ItemClick(sender As Object, e As ItemClickEventArgs) Handles BTN_Export_XLSX.ItemClick

        Try

            If GV_List.DataSource Is Nothing Then
                XtraMessageBox.Show(Me, "Η λίστα είναι άδεια.", "Μήνυμα Ενημέρωσης", MessageBoxButtons.OK, MessageBoxIcon.Information)
                Exit Sub
            End If

            Dim CTRL As New MessageControl

            ' More than one view means detail lists are present, so the dialog is shown and Cancel
            ' aborts. With a single view the dialog is skipped, and CTRL's default RDG_Value
            ' decides the export type.
            If Grid_List.Views.Count > 1 Then
                ' A separate UserLookAndFeel set to Bezier styles only this dialog and leaves the
                ' form's own skin unchanged.
                Dim skin As New DevExpress.LookAndFeel.UserLookAndFeel(Me)
                skin.SetSkinStyle(DevExpress.LookAndFeel.SkinStyle.Bezier)

                If XtraDialog.Show(skin, CTRL, "Εντοπίστηκαν Θυγατρικές Λίστες", MessageBoxButtons.OKCancel) <> DialogResult.OK Then
                    Exit Sub
                End If
            End If

            Dim sfd As XtraSaveFileDialog = New XtraSaveFileDialog

            sfd.Filter = "Excel Documents (.xlsx)|*.xlsx"
            sfd.Title = "Αποθήκευση Αρχείου"
            sfd.InitialDirectory = System.Environment.GetFolderPath(Environment.SpecialFolder.Desktop)

            If sfd.ShowDialog() = DialogResult.OK Then

                Dim xlsxOptions As XlsxExportOptions = New XlsxExportOptions() With {
                    .SheetName = "Δεδομένα Λίστας"
                }

                ' RDG_Value "1" selects DataAware and any other value selects WYSIWYG.
                ' ExportSettings.DefaultExportType is a static setting, so the choice also applies
                ' to later exports elsewhere in the application.
                If CTRL.RDG_Value = "1" Then
                    ExportSettings.DefaultExportType = ExportType.DataAware
                Else
                    ExportSettings.DefaultExportType = ExportType.WYSIWYG
                End If

                ' Exports the whole Grid_List control rather than GV_List, unlike the DOCX and PDF
                ' handlers, which export only the view.
                Grid_List.ExportToXlsx(sfd.FileName, xlsxOptions)

                ' The offer to open the file appears only when the file exists after the export.
                If Check_File_Exists(sfd.FileName) Then

                    If XtraMessageBox.Show("Επιτυχής εξαγωγή δεδομένων." & vbCrLf & "Θέλετε να ανοίξετε το αρχείο ?", "Μήνυμα Επιβεβαίωσης", MessageBoxButtons.YesNo, MessageBoxIcon.Question) = DialogResult.Yes Then
                        ' The path is wrapped in double quotes before it is handed to
                        ' Process.Start.
                        Process.Start(Chr(34) & sfd.FileName & Chr(34))
                    End If

                End If

            End If

        Catch ex As Exception

            XtraMessageBox.Show("Σφάλμα κατά την εξαγωγή δεδομένων." & vbNewLine & vbNewLine & "Σφάλμα: " & ex.Message, "Μήνυμα Σφάλματος", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)

        End Try

    End Sub


    ''' <summary>
    ''' Exports GV_List to one DOCX file and keeps the grid's row heights.
    ''' </summary>
    Private Sub BTN_Export_DOCX_ItemClick(sender As Object, e As ItemClickEventArgs) Handles BTN_Export_DOCX.ItemClick

        Try

            If GV_List.DataSource Is Nothing Then
                XtraMessageBox.Show(Me, "Η λίστα είναι άδεια.", "Μήνυμα Ενημέρωσης", MessageBoxButtons.OK, MessageBoxIcon.Information)
                Exit Sub
            End If

            Dim sfd As XtraSaveFileDialog = New XtraSaveFileDialog

            sfd.Filter = "Word Documents (.docx)|*.docx"
            sfd.Title = "Αποθήκευση Αρχείου"
            sfd.InitialDirectory = System.Environment.GetFolderPath(Environment.SpecialFolder.Desktop)

            ' Cancelling the save dialog skips the export silently.
            If sfd.ShowDialog() = DialogResult.OK Then

                Dim opts As DocxExportOptions = New DocxExportOptions()

                opts.ExportMode = DocxExportMode.SingleFile
                opts.KeepRowHeight = True

                GV_List.ExportToDocx(sfd.FileName, opts)

                If Check_File_Exists(sfd.FileName) Then

                    If XtraMessageBox.Show(Me, "Επιτυχής εξαγωγή δεδομένων." & vbCrLf & "Θέλετε να ανοίξετε το αρχείο ?", "Μήνυμα Επιβεβαίωσης", MessageBoxButtons.YesNo, MessageBoxIcon.Question) = DialogResult.Yes Then
                        Process.Start(Chr(34) & sfd.FileName & Chr(34))
                    End If

                End If

            End If

        Catch ex As Exception

            XtraMessageBox.Show(Me, "Σφάλμα κατά την εξαγωγή δεδομένων." & vbNewLine & vbNewLine & "Σφάλμα: " & ex.Message, "Μήνυμα Σφάλματος", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)

        End Try

    End Sub


    ''' <summary>
    ''' Exports GV_List to PDF using the library's default options.
    ''' </summary>
    Private Sub BTN_Export_PDF_ItemClick(sender As Object, e As ItemClickEventArgs) Handles BTN_Export_PDF.ItemClick

        Try

            If GV_List.DataSource Is Nothing Then
                XtraMessageBox.Show(Me, "Η λίστα είναι άδεια.", "Μήνυμα Ενημέρωσης", MessageBoxButtons.OK, MessageBoxIcon.Information)
                Exit Sub
            End If

            Dim sfd As XtraSaveFileDialog = New XtraSaveFileDialog

            sfd.Filter = "PDF Documents (.pdf)|*.pdf"
            sfd.Title = "Αποθήκευση Αρχείου"
            sfd.InitialDirectory = System.Environment.GetFolderPath(Environment.SpecialFolder.Desktop)

            If sfd.ShowDialog() = DialogResult.OK Then

                GV_List.ExportToPdf(sfd.FileName)

                If Check_File_Exists(sfd.FileName) Then

                    If XtraMessageBox.Show(Me, "Επιτυχής εξαγωγή δεδομένων." & vbCrLf & "Θέλετε να ανοίξετε το αρχείο ?", "Μήνυμα Επιβεβαίωσης", MessageBoxButtons.YesNo, MessageBoxIcon.Question) = DialogResult.Yes Then
                        Process.Start(Chr(34) & sfd.FileName & Chr(34))
                    End If

                End If

            End If

        Catch ex As Exception

            XtraMessageBox.Show(Me, "Σφάλμα κατά την εξαγωγή δεδομένων." & vbNewLine & vbNewLine & "Σφάλμα: " & ex.Message, "Μήνυμα Σφάλματος", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)

        End Try

    End Sub

#End Region

#Region "ALLOW HEADER ON CUSTOMIZATION MENU"

    ''' <summary>
    ''' When the customization menu opens over the ribbon's items panel, hides the entry whose
    ''' caption matches the localized AddRemoveButtons string. Comparing against BarLocalizer keeps
    ''' the match working in any UI language, and all other entries stay visible.
    ''' </summary>
    Private Sub RibbonControl1_ShowCustomizationMenu(ByVal sender As Object, ByVal e As DevExpress.XtraBars.Ribbon.RibbonCustomizationMenuEventArgs) Handles RibbonControl1.ShowCustomizationMenu

        Try

            If e.HitInfo.HitTest = RibbonHitTest.ItemsPanel Then

                For Each link As BarItemLink In e.CustomizationMenu.ItemLinks
                    link.Visible = link.Caption <> DevExpress.XtraBars.Localization.BarLocalizer.Active.GetLocalizedString(DevExpress.XtraBars.Localization.BarString.AddRemoveButtons)
                Next link

            End If

        Catch ex As Exception

        End Try

    End Sub

#End Region

#Region "GRIDVIEW TWEEKS"

    ''' <summary>
    ''' Only inside the customization form, a band that has its own header BackColor is painted with
    ''' that color, and AllowColoring lets the color show through the skin. Bands with Color.Empty
    ''' are drawn normally.
    ''' </summary>
    Private Sub GV_List_CustomDrawBandHeader(ByVal sender As Object, ByVal e As BandHeaderCustomDrawEventArgs) Handles GV_List.CustomDrawBandHeader

        Try

            If e.Info.CustomizationForm AndAlso e.Band IsNot Nothing And e.Band.AppearanceHeader.BackColor <> Color.Empty Then
                e.Appearance.BackColor = e.Band.AppearanceHeader.BackColor
                e.Info.AllowColoring = True
            End If

        Catch ex As Exception

        End Try

    End Sub


    ''' <summary>
    ''' Does the same as the band handler for column headers listed in the customization form, so
    ''' colored columns keep their color there.
    ''' </summary>
    Private Sub GV_List_CustomDrawColumnHeader(ByVal sender As Object, ByVal e As ColumnHeaderCustomDrawEventArgs) Handles GV_List.CustomDrawColumnHeader

        Try

            If e.Info.CustomizationForm AndAlso e.Column IsNot Nothing And e.Column.AppearanceHeader.BackColor <> Color.Empty Then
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
    ''' On a data cell (a column is present and the row handle is not negative, which excludes group
    ''' rows), replaces the default row menu with a header toggle and two copy commands.
    ''' </summary>
    Private Sub GV_List_PopupMenuShowing(sender As Object, e As DevExpress.XtraGrid.Views.Grid.PopupMenuShowingEventArgs) Handles GV_List.PopupMenuShowing

        Dim View As GridView = TryCast(sender, GridView)

        Try

            If e.MenuType = GridMenuType.Row AndAlso e.HitInfo.Column IsNot Nothing AndAlso e.HitInfo.RowHandle > -1 Then

                e.Menu.Items.Clear()

                ' The check item starts from Copy_Headers_Enabled, so each new menu shows the
                ' choice made last time.
                e.Menu.Items.Add(New DXMenuCheckItem("Ενεργοποίηση Κεφαλίδων", Copy_Headers_Enabled, My.Resources.grid_16x16, AddressOf OnHeaders_Enabled_ItemCheck))

                e.Menu.Items.Add(New DXMenuItem("Αντιγραφή", AddressOf OnCopy_PainText_ItemClick, My.Resources.copy_16x16))

                e.Menu.Items.Add(New DXMenuItem("Αντιγραφή (Formated)", AddressOf OnCopy_Formated_ItemClick, My.Resources.copy_16x16))

            End If

            ' On the column-header menu, the sort commands are removed only when the view is named
            ' "View_Main". Other views keep them.
            If e.MenuType = GridMenuType.Column Then

                Dim View_Name As String = View.Name.ToString

                If View_Name = "View_Main" Then
                    e.Menu.Remove(GridStringId.MenuColumnSortDescending)
                    e.Menu.Remove(GridStringId.MenuColumnSortAscending)
                End If

            End If

        Catch ex As Exception

        End Try

    End Sub


    ''' <summary>
    ''' Colors and titles the column customization form each time it opens.
    ''' </summary>
    Private Sub GV_List_ShowCustomizationForm(sender As Object, e As EventArgs) Handles GV_List.ShowCustomizationForm

        Dim View As GridView = TryCast(sender, GridView)

        View.CustomizationForm.BackColor = Color.LightYellow
        View.CustomizationForm.Text = "Διαχείριση Στηλών"

    End Sub


    ''' <summary>
    ''' Redraws total-footer cells for the listed amount and code columns only. The default drawing
    ''' runs first, then the whole cell is filled blue and an inner rectangle one pixel smaller is
    ''' filled with the column's header color, leaving a one-pixel blue frame. For example, a 100×20
    ''' cell gets a 98×18 inner area.
    ''' </summary>
    Private Sub GV_List_CustomDrawFooterCell(sender As Object, e As FooterCellCustomDrawEventArgs) Handles GV_List.CustomDrawFooterCell

        Try

            If e.Column.Visible = False Then
                Exit Sub
            End If

            If Not (e.Column.FieldName = "Κωδ." OrElse e.Column.FieldName = "Αξία Παραγγελίας" OrElse e.Column.FieldName = "Φ.Π.Α Παραγγελίας" OrElse e.Column.FieldName = "Σύνολο Παραγγελίας" OrElse e.Column.FieldName = "Ποσότητα" OrElse e.Column.FieldName = "Αξία Μετά Εκπτώσεων" OrElse e.Column.FieldName = "Φ.Π.Α Μετά Εκπτώσεων") Then
                Exit Sub
            End If

            e.DefaultDraw()
            Dim rect As Rectangle = e.Bounds
            rect.Inflate(-1, -1)

            Using Font_Bold As New Font("Tahoma", 10, FontStyle.Bold), Back_Brush As New SolidBrush(e.Column.AppearanceHeader.BackColor)

            e.Graphics.FillRectangle(Brushes.Blue, e.Bounds)
            e.Graphics.FillRectangle(Back_Brush, rect)
            e.Appearance.Font = Font_Bold
            e.Appearance.DrawString(e.Cache, e.Info.DisplayText, rect)
            End Using
            ' Handled stops the grid from painting its own footer over this drawing.
            e.Handled = True

        Catch ex As Exception

        End Try

    End Sub


    ''' <summary>
    ''' Does the same as the total-footer handler for group-row footers, but with a red frame.
    ''' </summary>
    Private Sub GV_List_CustomDrawRowFooterCell(sender As Object, e As FooterCellCustomDrawEventArgs) Handles GV_List.CustomDrawRowFooterCell

        Try

            If e.Column.Visible = False Then
                Exit Sub
            End If

            If Not (e.Column.FieldName = "Κωδ." OrElse e.Column.FieldName = "Αξία Παραγγελίας" OrElse e.Column.FieldName = "Φ.Π.Α Παραγγελίας" OrElse e.Column.FieldName = "Σύνολο Παραγγελίας" OrElse e.Column.FieldName = "Ποσότητα" OrElse e.Column.FieldName = "Αξία Μετά Εκπτώσεων" OrElse e.Column.FieldName = "Φ.Π.Α Μετά Εκπτώσεων") Then
                Exit Sub
            End If

            e.DefaultDraw()
            Dim rect As Rectangle = e.Bounds
            rect.Inflate(-1, -1)

            Using Font_Bold As New Font("Tahoma", 10, FontStyle.Bold), Back_Brush As New SolidBrush(e.Column.AppearanceHeader.BackColor)

            e.Graphics.FillRectangle(Brushes.Red, e.Bounds)
            e.Graphics.FillRectangle(Back_Brush, rect)
            e.Appearance.Font = Font_Bold
            e.Appearance.DrawString(e.Cache, e.Info.DisplayText, rect)
            End Using
            e.Handled = True

        Catch ex As Exception

        End Try

    End Sub


    ''' <summary>
    ''' For the listed order-level columns, decides merging itself. Two vertically adjacent cells
    ''' merge only when both rows have the same Κωδ. and the same value. For example, two rows with
    ''' Κωδ. 7 and the same date merge, but the same date under Κωδ. 7 and 8 does not. Other columns
    ''' keep the grid's default merging.
    ''' </summary>
    Private Sub GV_List_CellMerge(sender As Object, e As DevExpress.XtraGrid.Views.Grid.CellMergeEventArgs) Handles GV_List.CellMerge

        Try

            If Not (e.Column.FieldName = "Ημερομηνία" OrElse e.Column.FieldName = "Κωδ. Πωλητή" OrElse e.Column.FieldName = "Στοιχεία Πωλητή" OrElse e.Column.FieldName = "Κωδ. Κατάστασης" OrElse e.Column.FieldName = "Περιγραφή Κατάστασης" OrElse e.Column.FieldName = "Κωδ. Πελάτη" OrElse e.Column.FieldName = "Επωνυμία Πελάτη" OrElse e.Column.FieldName = "Κωδ. Παραστατικού" OrElse e.Column.FieldName = "Περιγραφή Παραστατικού" OrElse e.Column.FieldName = "Κωδ. Αποθήκης" OrElse e.Column.FieldName = "Περιγραφή Αποθήκης" OrElse e.Column.FieldName = "Αξία Παραγγελίας" OrElse e.Column.FieldName = "Φ.Π.Α Παραγγελίας" OrElse e.Column.FieldName = "Σύνολο Παραγγελίας") Then
                Exit Sub
            End If

            Dim View = DirectCast(sender, GridView)
            ' A null cell value makes ToString throw, so Handled is never set and the grid's
            ' default merging applies to that pair.
            Dim ID1 = View.GetRowCellValue(e.RowHandle1, "Κωδ.").ToString : Dim ID2 = View.GetRowCellValue(e.RowHandle2, "Κωδ.").ToString
            Dim Value1 = View.GetRowCellValue(e.RowHandle1, e.Column).ToString : Dim Value2 = View.GetRowCellValue(e.RowHandle2, e.Column).ToString

            If ID1 = ID2 And Value1 = Value2 Then
                e.Merge = True
            Else
                e.Merge = False
            End If

            e.Handled = True

        Catch ex As Exception

        End Try

    End Sub


    ''' <summary>
    ''' Sums a field so that each run of consecutive rows sharing the same Κωδ. counts once.
    ''' Custom_Calc_SUM holds the running total between calls.
    ''' </summary>
    Private Sub GV_List_CustomSummaryCalculate(ByVal sender As Object, ByVal e As DevExpress.Data.CustomSummaryEventArgs) Handles GV_List.CustomSummaryCalculate

        ' Null values are skipped during Calculate but not during Start or Finalize, so the total
        ' is still reset and reported.
        If e.FieldValue Is Nothing AndAlso e.SummaryProcess = CustomSummaryProcess.Calculate Then
            Return
        End If

        Dim FieldName As String = ""

        ' Only total and group summary items supply a field name. Any other item leaves it empty
        ' and the method exits.
        If e.IsTotalSummary Then FieldName = TryCast(e.Item, GridColumnSummaryItem).FieldName
        If e.IsGroupSummary Then FieldName = TryCast(e.Item, GridGroupSummaryItem).FieldName

        If FieldName = "" Then
            Exit Sub
        End If

        Select Case e.SummaryProcess
            Case CustomSummaryProcess.Start 'Initializes internal variables and is called once before the calculation begins. 
                Custom_Calc_SUM = 0
            Case CustomSummaryProcess.Calculate 'Processes each record (once for each row handle). 
                Select Case e.RowHandle
                    ' Row handle 0 restarts the sum at its own value. A later row adds its value
                    ' only when its Κωδ. differs from the row just before it. For example, Κωδ. A,
                    ' A, B with values 10, 10, 5 gives 10 + 5 = 15. Because only the previous row
                    ' handle is compared, duplicates count once only while they are adjacent.
                    Case 0
                        Custom_Calc_SUM = CDbl(e.FieldValue)
                    Case Is > 0
                        If (GV_List.GetRowCellValue(e.RowHandle, "Κωδ.").ToString <> GV_List.GetRowCellValue(e.RowHandle - 1, "Κωδ.").ToString) Then
                            Custom_Calc_SUM += CDbl(e.FieldValue)
                        End If
                End Select
            Case CustomSummaryProcess.Finalize 'Is called as many times as there are groups, and allows you to calculate the group summary value. 
                ' The accumulated value is reported and then reset, so the next summary starts
                ' from zero.
                e.TotalValue = Custom_Calc_SUM
                Custom_Calc_SUM = 0
        End Select

    End Sub


    ''' <summary>
    ''' Keeps Copy_Headers_Enabled and the view's CopyColumnHeaders option in step with the menu
    ''' check state.
    ''' </summary>
    Private Sub OnHeaders_Enabled_ItemCheck(sender As Object, e As EventArgs)

        If TryCast(sender, DXMenuCheckItem).Checked Then

            Copy_Headers_Enabled = True
            GV_List.OptionsClipboard.CopyColumnHeaders = DevExpress.Utils.DefaultBoolean.True

        Else

            Copy_Headers_Enabled = False
            GV_List.OptionsClipboard.CopyColumnHeaders = DevExpress.Utils.DefaultBoolean.False

        End If

    End Sub


    ''' <summary>
    ''' Copies the selection of whichever view has focus, which can be a detail view, after
    ''' switching that view's clipboard mode to plain text.
    ''' </summary>
    Private Sub OnCopy_PainText_ItemClick(sender As Object, e As EventArgs)

        Try

            Dim Curent_View As GridView = TryCast(Grid_List.FocusedView, GridView)
            Curent_View.OptionsClipboard.ClipboardMode = ClipboardMode.PlainText
            Curent_View.CopyToClipboard()

        Catch ex As Exception

            XtraMessageBox.Show(Me, "Μη Αναμενόμενο Σφάλμα (OnCopy_PainText_ItemClick)." _
                                 + ControlChars.CrLf + "Σφάλμα: " + ex.Message _
                                 + " " + If(ex.InnerException IsNot Nothing, ex.InnerException.ToString(), ""), _
                                 "Μήνυμα Σφάλματος", MessageBoxButtons.OK, MessageBoxIcon.Error)

        End Try

    End Sub


    ''' <summary>
    ''' Works like the plain-text copy but sets Formatted mode, so the copied data keeps the grid's
    ''' formatting.
    ''' </summary>
    Private Sub OnCopy_Formated_ItemClick(sender As Object, e As EventArgs)

        Try

            Dim Curent_View As GridView = TryCast(Grid_List.FocusedView, GridView)
            Curent_View.OptionsClipboard.ClipboardMode = ClipboardMode.Formatted
            Curent_View.CopyToClipboard()

        Catch ex As Exception

            XtraMessageBox.Show(Me, "Μη Αναμενόμενο Σφάλμα (OnCopy_Formated_ItemClick)." _
                                 + ControlChars.CrLf + "Σφάλμα: " + ex.Message _
                                 + " " + If(ex.InnerException IsNot Nothing, ex.InnerException.ToString(), ""), _
                                 "Μήνυμα Σφάλματος", MessageBoxButtons.OK, MessageBoxIcon.Error)

        End Try

    End Sub

    ''' <summary>
    ''' The check list stores states as the strings "T" and "F". On get, "T" becomes True and
    ''' anything else False. On set, the Boolean is turned back into "T" or "F". Nothing values are
    ''' left unchanged.
    ''' </summary>
    Private Sub CHK_LB_Katastaseis_ConvertCheckValue(sender As Object, e As ConvertCheckValueEventArgs) Handles CHK_LB_Katastaseis.ConvertCheckValue

        Try

            If e.Value Is Nothing Then
                Exit Sub
            End If

            If e.IsGet Then
                e.Value = e.Value.ToString = "T"
            End If

            If e.IsSet Then
                e.Value = If(CBool(e.Value), "T", "F")
            End If

        Catch ex As Exception

        End Try

    End Sub

#End Region

End Class
