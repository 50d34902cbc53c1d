' This partial form class handles the ribbon and grid events of its form. It shows or hides the
' find panel of GV_List and sets how that panel behaves. It exports the grid to XLSX, DOCX or PDF,
' and it restyles headers, footers and the filter panel. It merges cells in the "Τιμή Αγοράς"
' column, marks serial numbers that appear more than once, and loads an Excel workbook so the user
' can pick a worksheet and columns from it. Each export handler follows the same steps: it rejects
' a list with no data source, asks for a path, writes the file, and offers to open it once
' Check_File_Exists confirms the file. The Excel steps run in a fixed order:
' BTN_Excel_Open_ItemClick loads the document into Excel_Control and stores it in XLS_Workbook.
' Selecting a sheet then raises Combo_Fyllo_Excel_EditValueChanged, which reads XLS_Workbook to
' fill the three column pickers.
Imports DevExpress.XtraEditors
Imports DevExpress.XtraPrinting
Imports DevExpress.Export
Imports DevExpress.LookAndFeel
Partial Public Class Parastatiko_Apo_Excel_Unitron
    Inherits DevExpress.XtraEditors.XtraForm

    ''' <summary>
    ''' Keeps the find panel and the Find_Type selector in step with Chk_Show_Find, so the behaviour
    ''' selector is only offered while the panel is shown.
    ''' </summary>
    Private Sub Chk_Show_Find_CheckedChanged(sender As Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles Chk_Show_Find.CheckedChanged
        ' The checked state is compared with this constant, so True shows the panel and any other
        ' state falls to Case Else, which hides it.
        Const Find_Type_Value As Boolean = True

        Try

            Select Case Chk_Show_Find.Checked

                Case Find_Type_Value
                    GV_List.OptionsFind.AlwaysVisible = True
                    Find_Type.Visibility = DevExpress.XtraBars.BarItemVisibility.Always

                Case Else
                    ' The search text is cleared before the panel is hidden, so no search stays in
                    ' effect once the user can no longer see it.
                    GV_List.FindFilterText = ""
                    GV_List.OptionsFind.AlwaysVisible = False
                    Find_Type.Visibility = DevExpress.XtraBars.BarItemVisibility.Never

            End Select

        Catch ex As Exception
            XtraMessageBox.Show(Me, "Μη Αναμενόμενο Σφάλμα (Chk_Show_Find_CheckedChanged)." & vbNewLine & "Σφάλμα: " & ex.Message & " " & If(ex.InnerException IsNot Nothing, ex.InnerException.ToString(), ""), "Μήνυμα Σφάλματος", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

    ''' <summary>
    ''' Maps the Find_Type value to panel behaviour. "1" only highlights matches and leaves every
    ''' row in place, while "2" hides rows that do not match. Any other value leaves the current
    ''' behaviour unchanged.
    ''' </summary>
    Private Sub Find_Type_EditValueChanged(sender As Object, e As EventArgs) Handles Find_Type.EditValueChanged
        Select Case Find_Type.EditValue.ToString()
            Case "1"
                GV_List.OptionsFind.Behavior = FindPanelBehavior.Search
            Case "2"
                GV_List.OptionsFind.Behavior = FindPanelBehavior.Filter
        End Select
    End Sub
    ''' <summary>
    ''' Exports Grid_List, the whole grid control, rather than GV_List alone. When the grid holds
    ''' more than one view, the user must confirm through a MessageControl dialog, whose RDG_Value
    ''' then picks data-aware ("1") or WYSIWYG export. With a single view the dialog is not shown,
    ''' and the export type follows RDG_Value as MessageControl sets it initially.
    ''' </summary>
    Private Sub BTN_Export_XLS_ItemClick(sender As Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles BTN_Export_XLSX.ItemClick
        Try

            ' A grid with no data source counts as empty, and returning here skips the save
            ' dialog.
            If GV_List.DataSource Is Nothing Then
                XtraMessageBox.Show(Me, "Η λίστα είναι άδεια.", "Μήνυμα Ενημέρωσης", MessageBoxButtons.OK, MessageBoxIcon.Information) : Return
            End If

            Dim Msg_Value As New MessageControl

            ' More than one view means the grid holds views besides its main one. Any answer other
            ' than OK ends the export before a path is asked for.
            If Grid_List.Views.Count > 1 Then

                ' This look-and-feel is created for this form and set to the Bezier skin, so only
                ' the confirmation dialog is drawn with that skin.
                Dim UserLoolAndFeel As UserLookAndFeel = New UserLookAndFeel(Me)

                UserLoolAndFeel.SetSkinStyle(SkinStyle.Bezier)

                If XtraDialog.Show(UserLoolAndFeel, Msg_Value, "Εντοπίστηκαν Θυγατρικές Λίστες", MessageBoxButtons.OKCancel) <> DialogResult.OK Then
                    Exit Sub
                End If

            End If

            Dim SaveFileDialog1 As New XtraSaveFileDialog

            SaveFileDialog1.Filter = "Excel Documents (.xlsx)|*.xlsx"

            SaveFileDialog1.Title = "Αποθήκευση Αρχείου"

            SaveFileDialog1.InitialDirectory = Environment.GetFolderPath(Environment.SpecialFolder.Desktop)

            If SaveFileDialog1.ShowDialog = Windows.Forms.DialogResult.OK Then

                Dim Export_Option1 As XlsxExportOptions = New DevExpress.XtraPrinting.XlsxExportOptions With {.SheetName = "Δεδομένα Λίστας"}

                ' ExportSettings.DefaultExportType is a shared setting. The value set here stays
                ' in effect after this handler returns and applies to later exports that rely on
                ' the default.
                If Msg_Value.RDG_Value = "1" Then
                    ExportSettings.DefaultExportType = ExportType.DataAware
                Else
                    ExportSettings.DefaultExportType = ExportType.WYSIWYG
                End If

                Grid_List.ExportToXlsx(SaveFileDialog1.FileName, Export_Option1)

                ' Because AndAlso is used, the question is asked only when Check_File_Exists
                ' confirms the file was written. A Yes answer hands the quoted path to
                ' Process.Start, so the file opens in whatever program the system uses for that
                ' file type.
                If Check_File_Exists(SaveFileDialog1.FileName) AndAlso XtraMessageBox.Show("Επιτυχής εξαγωγή δεδομένων." & vbNewLine & "Θέλετε να ανοίξετε το αρχείο ?", "Μήνυμα Επιβεβαίωσης", MessageBoxButtons.YesNo, MessageBoxIcon.Question) = Windows.Forms.DialogResult.Yes Then
                    Process.Start("""" + SaveFileDialog1.FileName + """")
                End If

            End If

        Catch ex As Exception
            ' The failure is shown as a warning and the exception ends here, so the form stays
            ' usable after a failed export.
            XtraMessageBox.Show("Σφάλμα κατά την εξαγωγή δεδομένων." & vbNewLine & vbNewLine & "Σφάλμα: " & ex.Message, "Μήνυμα Σφάλματος", MessageBoxButtons.OK, MessageBoxIcon.Warning)
        End Try
    End Sub

    ''' <summary>
    ''' Uses the same steps as the XLSX export but skips the multi-view prompt and exports GV_List
    ''' only. SingleFile mode writes one document instead of splitting it by page, and KeepRowHeight
    ''' keeps the grid's row heights.
    ''' </summary>
    Private Sub BTN_Export_DOCX_ItemClick(sender As Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles BTN_Export_DOCX.ItemClick
        Try

            If GV_List.DataSource Is Nothing Then
                XtraMessageBox.Show(Me, "Η λίστα είναι άδεια.", "Μήνυμα Ενημέρωσης", MessageBoxButtons.OK, MessageBoxIcon.Information) : Return
            End If

            Dim SaveFileDialog1 As New XtraSaveFileDialog

            SaveFileDialog1.Filter = "Word Documents (.docx)|*.docx"

            SaveFileDialog1.Title = "Αποθήκευση Αρχείου"

            SaveFileDialog1.InitialDirectory = Environment.GetFolderPath(Environment.SpecialFolder.Desktop)

            If SaveFileDialog1.ShowDialog = Windows.Forms.DialogResult.OK Then

                Dim DOCX_Export_Option As DocxExportOptions = New DocxExportOptions() With {.ExportMode = DocxExportMode.SingleFile, .KeepRowHeight = True}

                GV_List.ExportToDocx(SaveFileDialog1.FileName, DOCX_Export_Option)

                If Check_File_Exists(SaveFileDialog1.FileName) AndAlso (XtraMessageBox.Show(Me, "Επιτυχής εξαγωγή δεδομένων." & vbNewLine & "Θέλετε να ανοίξετε το αρχείο ?", "Μήνυμα Επιβεβαίωσης", MessageBoxButtons.YesNo, MessageBoxIcon.Question) = DialogResult.Yes) Then
                    Process.Start("""" + SaveFileDialog1.FileName + """")
                End If

            End If

        Catch ex As Exception
            XtraMessageBox.Show(Me, "Σφάλμα κατά την εξαγωγή δεδομένων." & vbNewLine & vbNewLine & "Σφάλμα: " & ex.Message, "Μήνυμα Σφάλματος", MessageBoxButtons.OK, MessageBoxIcon.Warning)
        End Try
    End Sub

    ''' <summary>
    ''' Uses the same steps as the DOCX export, with default PDF options.
    ''' </summary>
    Private Sub BTN_Export_PDF_ItemClick(sender As Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles BTN_Export_PDF.ItemClick
        Try

            If GV_List.DataSource Is Nothing Then
                XtraMessageBox.Show(Me, "Η λίστα είναι άδεια.", "Μήνυμα Ενημέρωσης", MessageBoxButtons.OK, MessageBoxIcon.Information) : Return
            End If

            Dim SaveFileDialog1 As New XtraSaveFileDialog

            SaveFileDialog1.Filter = "PDF Documents (.pdf)|*.pdf"

            SaveFileDialog1.Title = "Αποθήκευση Αρχείου"

            SaveFileDialog1.InitialDirectory = Environment.GetFolderPath(Environment.SpecialFolder.Desktop)

            If SaveFileDialog1.ShowDialog = Windows.Forms.DialogResult.OK Then
                GV_List.ExportToPdf(SaveFileDialog1.FileName)

                If Check_File_Exists(SaveFileDialog1.FileName) AndAlso (XtraMessageBox.Show(Me, "Επιτυχής εξαγωγή δεδομένων." & vbNewLine & "Θέλετε να ανοίξετε το αρχείο ?", "Μήνυμα Επιβεβαίωσης", MessageBoxButtons.YesNo, MessageBoxIcon.Question) = DialogResult.Yes) Then
                    Process.Start("""" + SaveFileDialog1.FileName + """")
                End If

            End If

        Catch ex As Exception
            XtraMessageBox.Show(Me, "Σφάλμα κατά την εξαγωγή δεδομένων." & vbNewLine & vbNewLine & "Σφάλμα: " & ex.Message, "Μήνυμα Σφάλματος", MessageBoxButtons.OK, MessageBoxIcon.Warning)
        End Try
    End Sub

    ''' <summary>
    ''' Hides one entry of the ribbon's customization menu. Menus opened from any hit-test area
    ''' other than the one cast from 10 are left as built. The caption is compared with the active
    ''' localizer's string, so the match still works when the ribbon language changes. Errors are
    ''' ignored, and the menu then shows unchanged.
    ''' </summary>
    Private Sub RibbonControl1_ShowCustomizationMenu(sender As Object, e As DevExpress.XtraBars.Ribbon.RibbonCustomizationMenuEventArgs) Handles RibbonControl1.ShowCustomizationMenu
        Try

            If e.HitInfo.HitTest <> CType(10, DevExpress.XtraBars.Ribbon.ViewInfo.RibbonHitTest) Then
                Return
            End If

            For Each Link As DevExpress.XtraBars.BarItemLink In e.CustomizationMenu.ItemLinks
                Link.Visible = Link.Caption <> DevExpress.XtraBars.Localization.BarLocalizer.Active.GetLocalizedString(CType(24, DevExpress.XtraBars.Localization.BarString))
            Next Link

        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' Only when drawing inside the customization form does a band whose header has a back colour
    ''' keep that colour. AllowColoring lets the colour show over the skin, and bands whose colour
    ''' is Color.Empty are drawn normally. Errors are swallowed so painting goes on.
    ''' </summary>
    Private Sub GV_List_CustomDrawBandHeader(sender As Object, e As DevExpress.XtraGrid.Views.BandedGrid.BandHeaderCustomDrawEventArgs) Handles GV_List.CustomDrawBandHeader
        Try

            If (e.Info.CustomizationForm) AndAlso (e.Band IsNot Nothing And e.Band.AppearanceHeader.BackColor <> Color.Empty) Then
                e.Appearance.BackColor = e.Band.AppearanceHeader.BackColor
                e.Info.AllowColoring = True
            End If

        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' Works the same way as the band header handler, but for column headers shown in the
    ''' customization form.
    ''' </summary>
    Private Sub GV_List_CustomDrawColumnHeader(sender As Object, e As DevExpress.XtraGrid.Views.Grid.ColumnHeaderCustomDrawEventArgs) Handles GV_List.CustomDrawColumnHeader
        Try

            If (e.Info.CustomizationForm) AndAlso (e.Column IsNot Nothing And e.Column.AppearanceHeader.BackColor <> Color.Empty) Then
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
    ''' Runs only for the column header context menu and removes four items named by GridStringId
    ''' values. Row, footer and other menus keep every item.
    ''' </summary>
    Private Sub GV_List_PopupMenuShowing(sender As Object, e As DevExpress.XtraGrid.Views.Grid.PopupMenuShowingEventArgs) Handles GV_List.PopupMenuShowing
        Try
            If e.MenuType = DevExpress.XtraGrid.Views.Grid.GridMenuType.Column Then
                e.Menu.Remove(CType(79, DevExpress.XtraGrid.Localization.GridStringId))
                e.Menu.Remove(CType(37, DevExpress.XtraGrid.Localization.GridStringId))
                e.Menu.Remove(CType(96, DevExpress.XtraGrid.Localization.GridStringId))
                e.Menu.Remove(CType(95, DevExpress.XtraGrid.Localization.GridStringId))
            End If
        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' Runs each time the customization form opens, so its colour and caption are set again on
    ''' every opening.
    ''' </summary>
    Private Sub GV_List_ShowCustomizationForm(sender As Object, e As EventArgs) Handles GV_List.ShowCustomizationForm
        GV_List.CustomizationForm.BackColor = Color.LightYellow
        GV_List.CustomizationForm.Text = "Διαχείριση Στηλών"
    End Sub
    ''' <summary>
    ''' Draws its own total footer for the "ΜΚ" and "Τιμή Αγοράς" columns. It fills the full bounds
    ''' blue, then fills an inner rectangle one pixel smaller on each side with aquamarine, which
    ''' leaves a one-pixel blue frame. For example, bounds of 100×20 at (0,0) give an inner
    ''' rectangle at (1,1) of 98×18. The text is drawn in bold Tahoma 10 inside that inner
    ''' rectangle.
    ''' </summary>
    Private Sub GV_List_CustomDrawFooterCell(sender As Object, e As DevExpress.XtraGrid.Views.Grid.FooterCellCustomDrawEventArgs) Handles GV_List.CustomDrawFooterCell
        Try

            ' Hidden columns are skipped so nothing is drawn for them.
            If e.Column.Visible = False Then Return

            Select Case e.Column.FieldName
                Case "ΜΚ", "Τιμή Αγοράς"
                    ' The standard footer is painted first. The blue fill over the full bounds
                    ' then covers it, so only the text drawn below stays visible.
                    e.DefaultDraw()

                    Dim RECT As Rectangle = e.Bounds

                    RECT.Inflate(-1, -1)

                    Using My_F As New Font("Tahoma", 10, FontStyle.Bold)

                    e.Graphics.FillRectangle(Brushes.Blue, e.Bounds)

                    Select Case e.Column.FieldName
                        Case "ΜΚ", "Τιμή Αγοράς"
                            Using Fill_Brush As New SolidBrush(Color.Aquamarine)
                                e.Graphics.FillRectangle(Fill_Brush, RECT)
                            End Using
                    End Select

                    ' DrawString reads its font from e.Appearance, so the bold font must be set
                    ' before the text is drawn.
                    e.Appearance.Font = My_F

                    e.Appearance.DrawString(e.Cache, e.Info.DisplayText, RECT)
                    End Using

                    ' Setting Handled stops the grid from drawing its own footer over the custom
                    ' one.
                    e.Handled = True

                Case Else

            End Select
        Catch ex As Exception
        End Try
    End Sub
    ''' <summary>
    ''' Uses the same drawing as the total footer, but for group row footers: a red frame and a
    ''' sky-blue inner fill instead of blue and aquamarine.
    ''' </summary>
    Private Sub GV_List_CustomDrawRowFooterCell(sender As Object, e As DevExpress.XtraGrid.Views.Grid.FooterCellCustomDrawEventArgs) Handles GV_List.CustomDrawRowFooterCell
        Try
            If e.Column.Visible = False Then Return

            Select Case e.Column.FieldName
                Case "ΜΚ", "Τιμή Αγοράς"
                    e.DefaultDraw()

                    Dim RECT As Rectangle = e.Bounds

                    RECT.Inflate(-1, -1)

                    Using My_F As New Font("Tahoma", 10, FontStyle.Bold)

                    e.Graphics.FillRectangle(Brushes.Red, e.Bounds)

                    Select Case e.Column.FieldName
                        Case "ΜΚ", "Τιμή Αγοράς"
                            Using Fill_Brush As New SolidBrush(Color.SkyBlue)
                                e.Graphics.FillRectangle(Fill_Brush, RECT)
                            End Using
                    End Select

                    e.Appearance.Font = My_F

                    e.Appearance.DrawString(e.Cache, e.Info.DisplayText, RECT)
                    End Using

                    e.Handled = True

                Case Else

            End Select
        Catch ex As Exception
        End Try
    End Sub
    ''' <summary>
    ''' Sets the merge rule for "Τιμή Αγοράς" only. Two neighbouring cells merge when their rows
    ''' have the same "ΜΚ" and the same price, both compared as strings. For example, prices of 10
    ''' under "ΜΚ" values A1 and A2 stay separate, while 10 and 10 under A1 and A1 merge. Other
    ''' columns keep the grid's default rule because Handled stays False.
    ''' </summary>
    Private Sub GV_List_CellMerge(sender As Object, e As DevExpress.XtraGrid.Views.Grid.CellMergeEventArgs) Handles GV_List.CellMerge
        Try

            Select Case e.Column.FieldName

                Case "Τιμή Αγοράς"
                    Dim View As DevExpress.XtraGrid.Views.Grid.GridView = DirectCast(sender, DevExpress.XtraGrid.Views.Grid.GridView)

                    Dim Cod_Val_1 As String = View.GetRowCellValue(e.RowHandle1, "ΜΚ").ToString()
                    Dim Cod_Val_2 As String = View.GetRowCellValue(e.RowHandle2, "ΜΚ").ToString()

                    Dim P1 As String = View.GetRowCellValue(e.RowHandle1, e.Column).ToString()
                    Dim P2 As String = View.GetRowCellValue(e.RowHandle2, e.Column).ToString()

                    If Cod_Val_1 = Cod_Val_2 And P1 = P2 Then
                        e.Merge = True
                    Else
                        e.Merge = False
                    End If

                    ' Handled makes the grid use e.Merge instead of its own value comparison.
                    e.Handled = True

            End Select

        Catch ex As Exception

        End Try
    End Sub
    ''' <summary>
    ''' Paints a "Serial Number" cell red when its value appears more than once in
    ''' Serial_Numbers_List. For example, a value listed twice turns both of its cells red, while a
    ''' value listed once keeps the default colour. The whole list is scanned for every painted
    ''' cell, so the cost grows with list size times visible rows.
    ''' </summary>
    Private Sub GV_List_RowCellStyle(sender As Object, e As DevExpress.XtraGrid.Views.Grid.RowCellStyleEventArgs) Handles GV_List.RowCellStyle
        Try

            If e.Column.Visible = False Then Return

            Select Case e.Column.FieldName
                Case "Serial Number"
                    If Serial_Numbers_List.Where(Function(p) p = e.CellValue).ToList.Count > 1 Then e.Appearance.BackColor = Color.Red
            End Select

        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' Lets the user pick an .xlsx file. The file name is shown in Combo_Arxeio_Excel and the full
    ''' path is kept in its Tag. The sheet picker is then reset, the workbook is loaded, its sheet
    ''' names are listed, and the first sheet is selected.
    ''' </summary>
    Private Sub BTN_Excel_Open_ItemClick(sender As Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles BTN_Excel_Open.ItemClick
        Try
            Dim XtraOpen As New XtraOpenFileDialog With {
            .Filter = "Excel Documents (.xlsx)|*.xlsx",
            .Title = "Αναζήτηση Αρχείου Excel"
        }

            Using XtraOpen
                If XtraOpen.ShowDialog() = DialogResult.OK Then

                    Combo_Arxeio_Excel.EditValue = System.IO.Path.GetFileName(XtraOpen.FileName)

                    Combo_Arxeio_Excel.Tag = XtraOpen.FileName

                    ' If a sheet was selected before, clearing it raises
                    ' Combo_Fyllo_Excel_EditValueChanged, which empties the column pickers before
                    ' the new workbook loads.
                    Combo_Fyllo_Excel.EditValue = Nothing

                    ' The file is opened for reading only and shares access with other programs. A
                    ' file locked by another program throws, and the Catch below reports it. The
                    ' stream is closed after loading, while the document stays in Excel_Control.
                    Using File_Stream As New System.IO.FileStream(XtraOpen.FileName, IO.FileMode.Open, IO.FileAccess.Read, IO.FileShare.ReadWrite)

                        Excel_Control.LoadDocument(File_Stream, DevExpress.Spreadsheet.DocumentFormat.Xlsx)

                        ' XLS_Workbook keeps a reference to the control's document, and
                        ' Combo_Fyllo_Excel_EditValueChanged reads sheets and columns through it.
                        XLS_Workbook = Excel_Control.Document

                        ' Enabling history makes the document record later changes so they can be
                        ' undone.
                        XLS_Workbook.History.IsEnabled = True

                        ' The sheet list is cleared first so names from an earlier workbook do not
                        ' remain.
                        REP_Combo_Fyllo_Excel.Items.Clear()

                        For I As Integer = 0 To XLS_Workbook.Worksheets.Count - 1
                            REP_Combo_Fyllo_Excel.Items.Add(XLS_Workbook.Worksheets(I).Name)
                        Next I

                        ' A workbook without worksheets leaves the sheet picker empty and the
                        ' column pickers unfilled.
                        If XLS_Workbook.Worksheets.Count > 0 Then
                            ' Setting this value raises Combo_Fyllo_Excel_EditValueChanged, which
                            ' fills the three column pickers for the first sheet.
                            Combo_Fyllo_Excel.EditValue = XLS_Workbook.Worksheets(0).Name
                            XLS_Workbook.Worksheets.ActiveWorksheet = XLS_Workbook.Worksheets(Combo_Fyllo_Excel.EditValue.ToString)
                        End If

                        ' The sheet picker becomes usable only after a workbook has loaded.
                        Combo_Fyllo_Excel.Enabled = True

                    End Using
                End If

            End Using

        Catch ex As Exception
            ' Any failure while opening or loading is reported here. The stream and dialog are
            ' already disposed by their Using blocks.
            XtraMessageBox.Show("Μη Αναμενόμενο Σφάλμα (BTN_Excel_Open_ItemClick)." & vbNewLine & "Σφάλμα: " & ex.Message & " " & If(ex.InnerException IsNot Nothing, ex.InnerException.ToString(), ""), "Μήνυμα Σφάλματος", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

    ''' <summary>
    ''' Rebuilds the three column pickers from the chosen sheet. A column is offered when its
    ''' first-row cell is not empty, and each item is the column's heading letter. For example, with
    ''' a used range of A1:C10, text in A1 and C1 and B1 empty, all three pickers get "A" and "C".
    ''' </summary>
    Private Sub Combo_Fyllo_Excel_EditValueChanged(sender As Object, e As EventArgs) Handles Combo_Fyllo_Excel.EditValueChanged
        Try
            REP_Combo_Sthlh_SN.Items.Clear()
            REP_Combo_Sthlh_Kwd_Ergostasiou.Items.Clear()
            REP_Combo_Timh_Agoras_XLS.Items.Clear()

            Combo_Sthlh_SN.EditValue = Nothing
            Combo_Sthlh_Kwd_Ergostasiou.EditValue = Nothing
            Combo_Timh_Agoras_XLS.EditValue = Nothing

            ' Items and selections are cleared before this check, so a reset sheet picker leaves
            ' all three column pickers empty.
            If Combo_Fyllo_Excel.EditValue Is Nothing Then Exit Sub

            ' Choosing a sheet here also makes it the active sheet of the document held by
            ' Excel_Control.
            XLS_Workbook.Worksheets.ActiveWorksheet = XLS_Workbook.Worksheets(Combo_Fyllo_Excel.EditValue.ToString)

            With XLS_Workbook.Worksheets.ActiveWorksheet.GetUsedRange
                For I As Integer = 0 To .ColumnCount - 1
                    If XLS_Workbook.Worksheets.ActiveWorksheet.Cells(0, I).Value.ToString <> "" Then
                        REP_Combo_Sthlh_SN.Items.Add(XLS_Workbook.Worksheets.ActiveWorksheet.Columns(I).Heading.ToString)
                        REP_Combo_Sthlh_Kwd_Ergostasiou.Items.Add(XLS_Workbook.Worksheets.ActiveWorksheet.Columns(I).Heading.ToString)
                        REP_Combo_Timh_Agoras_XLS.Items.Add(XLS_Workbook.Worksheets.ActiveWorksheet.Columns(I).Heading.ToString)
                    End If
                Next I
            End With
        Catch ex As Exception
            XtraMessageBox.Show("Μη Αναμενόμενο Σφάλμα (Combo_Fyllo_Excel_EditValueChanged)." & vbNewLine & "Σφάλμα: " & ex.Message & " " & If(ex.InnerException IsNot Nothing, ex.InnerException.ToString(), ""), "Μήνυμα Σφάλματος", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub
End Class
