' Event handlers for the Eidh_Apothikhs form that manage saved grid filters, export GV_List to
' files and customise how the grid and ribbon are painted. The filter buttons work on the row
' selected in LUE_Row_Filter, whose EditValue is the nr01 key in m0_settings_layout_filters.
' Update and rename write to that table, then call Fr_Load_Row_Filters before selecting the same
' key again. The drawing and style handlers share form state: Fr_dictionary, keyed by "ΜΚ
' value[[]]field name", marks edited cells, and Fr_Row_Filter_List holds the ΜΚ values used when
' CHK_Show_Changed is ticked.
Imports DevExpress.LookAndFeel
Imports DevExpress.Spreadsheet
Imports DevExpress.Utils
Imports DevExpress.XtraBars
Imports DevExpress.XtraBars.Ribbon
Imports DevExpress.XtraBars.Ribbon.ViewInfo
Imports DevExpress.XtraEditors
Imports DevExpress.XtraEditors.Controls
Imports DevExpress.XtraGrid
Imports DevExpress.XtraGrid.Views.Base
Imports DevExpress.XtraGrid.Views.BandedGrid
Imports DevExpress.XtraGrid.Views.Grid
Imports DevExpress.XtraPrinting

Imports System.Windows.Forms
Imports System.Drawing
Imports System.ComponentModel
Imports System.Management
Imports System.Security.Cryptography
Imports Microsoft.Win32.TaskScheduler
Imports MySql.Data.MySqlClient
Imports System.Linq

Imports System.Security.AccessControl
Imports DevExpress.DataAccess

Partial Public Class Eidh_Apothikhs
    Inherits DevExpress.XtraEditors.XtraForm

    ''' <summary>
    ''' Asks for confirmation using the filter's display name, then deletes the stored row by its
    ''' key.
    ''' </summary>
    Private Sub BTN_Delete_Filter_ItemClick(sender As Object, e As ItemClickEventArgs) Handles BTN_Delete_Filter.ItemClick

        Try

            If LUE_Row_Filter.EditValue Is Nothing Then
                XtraMessageBox.Show("Δεν έχετε επιλέξει φίλτρο προς διαγραφή", "Μήνυμα Σφάλματος", MessageBoxButtons.OK, MessageBoxIcon.Error)
                Exit Sub
            End If

            ' GetDataSourceRowByKeyValue finds the lookup's source row whose key equals EditValue;
            ' that row's "Όνομα Φίλτρου" column is used only in the confirmation text.
            Dim Fltr_ID As String = CType(REP_LUE_Row_Filter.GetDataSourceRowByKeyValue(LUE_Row_Filter.EditValue), DataRowView)("Όνομα Φίλτρου").ToString()

            If XtraMessageBox.Show("Θέλετε να διαγράψετε το φίλτρο [" & Fltr_ID & "] ?", "Μήνυμα Επιβεβαίωσης", MessageBoxButtons.YesNo, MessageBoxIcon.Question) = DialogResult.Yes Then

                ' The delete matches on the key in EditValue, not on the display name, so two
                ' filters with the same name are still told apart.
                DATABASE_DELETE("DELETE FROM [DEM_DB].m0_settings_layout_filters WHERE nr01 = '" & LUE_Row_Filter.EditValue.ToString() & "'")

                ' Removes the filter currently applied to the grid, which may have come from the
                ' filter just deleted.
                GV_List.ClearColumnsFilter()

                Fr_Load_Row_Filters()

            End If

        Catch ex As Exception

            XtraMessageBox.Show("Μη Αναμενόμενο Σφάλμα (BTN_Delete_Filter_ItemClick)." & vbCrLf &
                                "Σφάλμα: " & ex.Message & " " & If(ex.InnerException IsNot Nothing,
                                ex.InnerException.ToString(), ""), "Μήνυμα Σφάλματος", MessageBoxButtons.OK, MessageBoxIcon.Error)

        End Try

    End Sub

    ''' <summary>
    ''' Overwrites the selected filter's stored Value with the grid's current ActiveFilterString,
    ''' the criteria of whatever filter is applied now; the filter's name is kept.
    ''' </summary>
    Private Sub BTN_Update_Filter_ItemClick(sender As Object, e As ItemClickEventArgs) Handles BTN_Update_Filter.ItemClick

        Try

            If LUE_Row_Filter.EditValue Is Nothing Then
                XtraMessageBox.Show("Δεν έχετε επιλέξει φίλτρο.", "Μήνυμα Σφάλματος", MessageBoxButtons.OK, MessageBoxIcon.Error)
                Exit Sub
            End If

            ' The key is captured as a string before the reload, because Fr_Load_Row_Filters runs
            ' before the selection is set again.
            Dim Fltr_ID As String = LUE_Row_Filter.EditValue.ToString()

            ' ActiveFilterString can hold single quotes around string constants, for example [Col]
            ' = 'abc', so it goes through EscapeSTR before being placed inside the quoted SQL
            ' literal.
            DATABASE_UPDATE("UPDATE [DEM_DB].m0_settings_layout_filters SET " & vbCrLf &
"Value = '" & EscapeSTR(GV_List.ActiveFilterString) & "' WHERE nr01 = '" & Fltr_ID & "'")

            Fr_Load_Row_Filters()

            ' CULng turns the saved key back into a number for the editor; a key that cannot
            ' convert throws into the Catch after the database row has already changed.
            LUE_Row_Filter.EditValue = CULng(Fltr_ID)

            XtraMessageBox.Show("Ολοκληρώθηκε η ενημέρωση του επιλεγμένου φίλτρου.",
                                "Μήνυμα Ενημέρωσης", MessageBoxButtons.OK, MessageBoxIcon.Information)

        Catch ex As Exception

            XtraMessageBox.Show("Μη Αναμενόμενο Σφάλμα (BTN_Update_Filter_ItemClick)." & vbCrLf &
                                "Σφάλμα: " & ex.Message & " " & If(ex.InnerException IsNot Nothing,
                                ex.InnerException.ToString(), ""), "Μήνυμα Σφάλματος", MessageBoxButtons.OK, MessageBoxIcon.Error)

        End Try

    End Sub

    ''' <summary>
    ''' Prompts for a new name for the selected filter and stores it, leaving the filter criteria
    ''' untouched.
    ''' </summary>
    Private Sub BTN_Rename_Filter_ItemClick(sender As Object, e As ItemClickEventArgs) Handles BTN_Rename_Filter.ItemClick
        Try

            If LUE_Row_Filter.EditValue Is Nothing Then
                XtraMessageBox.Show("Δεν έχετε επιλέξει φίλτρο.", "Μήνυμα Σφάλματος", MessageBoxButtons.OK, MessageBoxIcon.Error)
                Exit Sub
            End If

            Dim Fltr_ID As String = LUE_Row_Filter.EditValue.ToString()

            ' The input box uses an ordinary TextEdit as its editor, and DefaultButtonIndex 0
            ' makes the first button the default.
            Dim textEdit1 As TextEdit = New TextEdit()
            Dim args As XtraInputBoxArgs = New XtraInputBoxArgs()
            args.Caption = "Μετονομασία Φίλτρου"
            args.Prompt = "Νέο Όνομα Φίλτρου:"
            args.Editor = textEdit1
            args.DefaultButtonIndex = 0

            Dim result As Object = XtraInputBox.Show(args)
            ' Cancelling the input box returns Nothing, so the handler ends with no database
            ' change.
            If result Is Nothing Then Exit Sub

            ' The entered name passes through String_Limit with 50 and then through EscapeSTR
            ' before it is written to the Name column.
            result = String_Limit(result.ToString(), 50)

            DATABASE_UPDATE("UPDATE [DEM_DB].m0_settings_layout_filters SET Name = '" & EscapeSTR(result.ToString()) & "' WHERE nr01 = '" & Fltr_ID & "'")

            Fr_Load_Row_Filters()

            LUE_Row_Filter.EditValue = CULng(Fltr_ID)

            XtraMessageBox.Show("Ολοκληρώθηκε η μετονομασία του επιλεγμένου φίλτρου.",
                                    "Μήνυμα Ενημέρωσης", MessageBoxButtons.OK, MessageBoxIcon.Information)

        Catch ex As Exception
            XtraMessageBox.Show("Μη Αναμενόμενο Σφάλμα (BTN_Rename_Filter_ItemClick)." & vbNewLine & "Σφάλμα: " & ex.Message & " " & If(ex.InnerException IsNot Nothing, ex.InnerException.ToString(), ""), "Μήνυμα Σφάλματος", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

    ''' <summary>
    ''' Writes the grid's visible content to an .xlsx file chosen in a save dialog that opens on the
    ''' Desktop, then offers to open the file.
    ''' </summary>
    Private Sub BTN_Export_XLS_ItemClick(sender As Object, e As ItemClickEventArgs) Handles BTN_Export_XLS.ItemClick

        Try
            ' A grid with no data source has nothing to export, so the handler returns before any
            ' dialog is shown.
            If GV_List.DataSource Is Nothing Then Exit Sub

            Dim saveFileDialog As XtraSaveFileDialog = New XtraSaveFileDialog()
            saveFileDialog.Filter = "Excel Documents (.xlsx)|*.xlsx"
            saveFileDialog.Title = "Αποθήκευση Αρχείου"
            saveFileDialog.InitialDirectory = System.Environment.GetFolderPath(Environment.SpecialFolder.Desktop)
            If saveFileDialog.ShowDialog() = DialogResult.OK Then
                Dim options As XlsxExportOptions = New XlsxExportOptions() With {.SheetName = "Δεδομένα Λίστας"}
                GV_List.ExportToXlsx(saveFileDialog.FileName, options)
            End If

            ' Whether the success prompt appears depends only on Check_File_Exists for the path
            ' held by the dialog.
            If Check_File_Exists(saveFileDialog.FileName) Then
                Dim dialog_Result As DialogResult
                dialog_Result = XtraMessageBox.Show("Επιτυχής εξαγωγή δεδομένων." & vbCrLf & "Θέλετε να ανοίξετε το αρχείο ?", "Μήνυμα Επιβεβαίωσης",
                                    MessageBoxButtons.YesNo, MessageBoxIcon.Question)
                If dialog_Result = DialogResult.Yes Then
                    ' Chr(34) puts double quotes around the path so a path with spaces reaches
                    ' Process.Start as one name; the file opens in whatever application is
                    ' associated with its extension.
                    System.Diagnostics.Process.Start(Chr(34) & saveFileDialog.FileName & Chr(34))
                End If
            End If

        Catch ex As Exception

            ' Unlike the filter handlers, export errors show only ex.Message with a warning icon.
            XtraMessageBox.Show("Σφάλμα κατά την εξαγωγή δεδομένων." & vbCrLf & vbCrLf & "Σφάλμα: " & ex.Message,
                      "Μήνυμα Σφάλματος", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)

        End Try

    End Sub

    ''' <summary>
    ''' Same flow as the Excel export, writing a .docx file instead.
    ''' </summary>
    Private Sub BTN_Export_DOC_ItemClick(sender As Object, e As ItemClickEventArgs) Handles BTN_Export_DOC.ItemClick

        Try
            If GV_List.DataSource Is Nothing Then Exit Sub

            Dim saveFileDialog As XtraSaveFileDialog = New XtraSaveFileDialog()
            saveFileDialog.Filter = "Word Documents (.docx)|*.docx"
            saveFileDialog.Title = "Αποθήκευση Αρχείου"
            saveFileDialog.InitialDirectory = System.Environment.GetFolderPath(Environment.SpecialFolder.Desktop)
            If saveFileDialog.ShowDialog() = DialogResult.OK Then
                ' SingleFile mode puts the whole grid into one continuous document, and
                ' KeepRowHeight keeps the grid's row heights in the output.
                Dim options As DocxExportOptions = New DocxExportOptions() With {
                    .ExportMode = DocxExportMode.SingleFile,
                    .KeepRowHeight = True
                }
                GV_List.ExportToDocx(saveFileDialog.FileName, options)
            End If

            If Check_File_Exists(saveFileDialog.FileName) Then
                Dim dialog_Result As DialogResult
                dialog_Result = XtraMessageBox.Show("Επιτυχής εξαγωγή δεδομένων." & vbCrLf & "Θέλετε να ανοίξετε το αρχείο ?", "Μήνυμα Επιβεβαίωσης",
                                                    MessageBoxButtons.YesNo, MessageBoxIcon.Question)
                If dialog_Result = DialogResult.Yes Then
                    System.Diagnostics.Process.Start(Chr(34) & saveFileDialog.FileName & Chr(34))
                End If
            End If

        Catch ex As Exception

            XtraMessageBox.Show("Σφάλμα κατά την εξαγωγή δεδομένων." & vbCrLf & vbCrLf & "Σφάλμα: " & ex.Message,
                          "Μήνυμα Σφάλματος", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)

        End Try

    End Sub

    ''' <summary>
    ''' Same flow again for PDF, using ExportToPdf with its default options.
    ''' </summary>
    Private Sub BTN_Export_PDF_ItemClick(sender As Object, e As ItemClickEventArgs) Handles BTN_Export_PDF.ItemClick

        Try
            If GV_List.DataSource Is Nothing Then Exit Sub

            Dim saveFileDialog1 As XtraSaveFileDialog = New XtraSaveFileDialog()
            saveFileDialog1.Filter = "PDF Documents (.pdf)|*.pdf"
            saveFileDialog1.Title = "Αποθήκευση Αρχείου"
            saveFileDialog1.InitialDirectory = System.Environment.GetFolderPath(Environment.SpecialFolder.Desktop)
            If saveFileDialog1.ShowDialog() = DialogResult.OK Then
                GV_List.ExportToPdf(saveFileDialog1.FileName)
            End If

            If Check_File_Exists(saveFileDialog1.FileName) Then
                Dim dialog_Result As DialogResult
                dialog_Result = XtraMessageBox.Show("Επιτυχής εξαγωγή δεδομένων." & vbCrLf & "Θέλετε να ανοίξετε το αρχείο ?", "Μήνυμα Επιβεβαίωσης",
                                                    MessageBoxButtons.YesNo, MessageBoxIcon.Question)
                If dialog_Result = DialogResult.Yes Then
                    System.Diagnostics.Process.Start(Chr(34) & saveFileDialog1.FileName & Chr(34))
                End If
            End If

        Catch ex As Exception

            XtraMessageBox.Show("Σφάλμα κατά την εξαγωγή δεδομένων." & vbCrLf & vbCrLf & "Σφάλμα: " & ex.Message,
                          "Μήνυμα Σφάλματος", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)

        End Try

    End Sub

    ''' <summary>
    ''' When the ribbon's context menu opens on a group caption, hides the entry for placing the
    ''' Quick Access Toolbar below the ribbon. The caption is compared with BarLocalizer's active
    ''' string, so the match holds under whatever localization is active. Any exception is ignored
    ''' and the menu shows unchanged.
    ''' </summary>
    Private Sub RibbonControl1_ShowCustomizationMenu(sender As Object, e As DevExpress.XtraBars.Ribbon.RibbonCustomizationMenuEventArgs) Handles RibbonControl1.ShowCustomizationMenu
        Try
            If (e.HitInfo.HitTest = RibbonHitTest.GroupCaption) Then
                For Each item As BarItemLink In e.CustomizationMenu.ItemLinks
                    item.Visible = Not item.Caption = DevExpress.XtraBars.Localization.BarLocalizer.Active.GetLocalizedString(DevExpress.XtraBars.Localization.BarString.ShowQuickAccessToolbarBelow)
                Next
            End If
        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>
    ''' Inside the customization form only, a band that has its own header BackColor is drawn in
    ''' that colour. AllowColoring lets the custom colour show through the skin's header painting.
    ''' </summary>
    Private Sub GV_List_CustomDrawBandHeader(sender As Object, e As DevExpress.XtraGrid.Views.BandedGrid.BandHeaderCustomDrawEventArgs) Handles GV_List.CustomDrawBandHeader
        Try
            If e.Info.CustomizationForm AndAlso (e.Band IsNot Nothing And e.Band.AppearanceHeader.BackColor <> Color.Empty) Then
                e.Appearance.BackColor = e.Band.AppearanceHeader.BackColor
                e.Info.AllowColoring = True
            End If
        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>
    ''' Column counterpart of the band handler: gives column headers their own header colour in the
    ''' customization form.
    ''' </summary>
    Private Sub GV_List_CustomDrawColumnHeader(sender As Object, e As ColumnHeaderCustomDrawEventArgs) Handles GV_List.CustomDrawColumnHeader
        Try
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
    ''' Paints the grid footer cells of three visible columns: ΜΚ, Υπόλοιπο Αποθηκών and Αξία Είδους
    ''' στην Αποθήκη. It lets the default drawing run first, fills the full cell blue, then fills a
    ''' rectangle shrunk by 1 pixel on each side. With 100x20 bounds the inner fill is 98x18,
    ''' leaving a 1-pixel blue frame. The text is drawn in bold Tahoma over the fill, and Handled =
    ''' True stops the grid from painting the cell again.
    ''' </summary>
    Private Sub GV_List_CustomDrawFooterCell(ByVal sender As Object, ByVal e As FooterCellCustomDrawEventArgs) Handles GV_List.CustomDrawFooterCell
        Try

            If Not e.Column.Visible Then Exit Sub
            If Not {"ΜΚ", "Υπόλοιπο Αποθηκών", "Αξία Είδους στην Αποθήκη"}.Contains(e.Column.FieldName) Then Exit Sub

            e.DefaultDraw()
            Dim rect As Rectangle = e.Bounds
            rect.Inflate(-1, -1)
            ' Static makes the font be created once, on the first call, and reused on every later
            ' call instead of allocating a new Font each time a cell is painted.
            Static font As Font = New Font("Tahoma", 10, FontStyle.Bold)

            e.Graphics.FillRectangle(Brushes.Blue, e.Bounds)

            Select Case e.Column.FieldName
                Case "ΜΚ"
                    e.Graphics.FillRectangle(e.Cache.GetSolidBrush(Color.Aquamarine), rect)
                Case "Υπόλοιπο Αποθηκών", "Αξία Είδους στην Αποθήκη"
                    e.Graphics.FillRectangle(e.Cache.GetSolidBrush(Color.LightYellow), rect)
            End Select

            e.Appearance.Font = font
            ' The display text is drawn inside the inner rectangle so it never covers the frame.
            e.Appearance.DrawString(e.Cache, e.Info.DisplayText, rect) : e.Handled = True
        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>
    ''' Same painting as the footer handler, applied to row (group) footer cells, with a red frame
    ''' instead of blue.
    ''' </summary>
    Private Sub GV_List_CustomDrawRowFooterCell(ByVal sender As Object, ByVal e As FooterCellCustomDrawEventArgs) Handles GV_List.CustomDrawRowFooterCell
        Try

            If Not e.Column.Visible Then Exit Sub
            If Not {"ΜΚ", "Υπόλοιπο Αποθηκών", "Αξία Είδους στην Αποθήκη"}.Contains(e.Column.FieldName) Then Exit Sub

            e.DefaultDraw()
            Dim rect As Rectangle = e.Bounds
            rect.Inflate(-1, -1)
            Static font As Font = New Font("Tahoma", 10, FontStyle.Bold)

            e.Graphics.FillRectangle(Brushes.Red, e.Bounds)

            Select Case e.Column.FieldName
                Case "ΜΚ"
                    e.Graphics.FillRectangle(e.Cache.GetSolidBrush(Color.Aquamarine), rect)
                Case "Υπόλοιπο Αποθηκών", "Αξία Είδους στην Αποθήκη"
                    e.Graphics.FillRectangle(e.Cache.GetSolidBrush(Color.LightYellow), rect)
            End Select

            e.Appearance.Font = font
            e.Appearance.DrawString(e.Cache, e.Info.DisplayText, rect) : e.Handled = True
        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>
    ''' Sets per-cell colours in three steps, and each later step overrides the earlier ones. When
    ''' editing is enabled, read-only cells turn grey. An editable cell turns HotPink when its
    ''' "ΜΚ[[]]field" key is in Fr_dictionary; for ΜΚ 1050 and field Τιμή the key is "1050[[]]Τιμή".
    ''' A selected cell then takes the selection appearance.
    ''' </summary>
    Private Sub GV_List_RowCellStyle(sender As Object, e As DevExpress.XtraGrid.Views.Grid.RowCellStyleEventArgs) Handles GV_List.RowCellStyle

        Try
            ' Negative row handles are not data rows, so only real data rows are styled.
            If e.RowHandle < 0 Then Exit Sub
            If Not e.Column.Visible Then Exit Sub

            If CHK_Enable_Edit.Checked Then
                If e.Column.ReadOnly Then
                    e.Appearance.BackColor = Color.LightGray
                End If
            End If

            If Not e.Column.ReadOnly Then
                Dim StrField_Name As String = e.Column.FieldName.ToString()
                Dim StrKey_Field_Value As String = GV_List.GetRowCellValue(e.RowHandle, "ΜΚ").ToString() & "[[]]" & StrField_Name
                If Fr_dictionary.ContainsKey(StrKey_Field_Value) Then
                    e.Appearance.BackColor = Color.HotPink
                End If
            End If

            If GV_List.IsCellSelected(e.RowHandle, e.Column) Then
                ' Assign replaces every appearance setting made above, so the selection colour
                ' wins over the grey and pink marks.
                e.Appearance.Assign(GV_List.PaintAppearance.SelectedRow)
            End If

        Catch ex As Exception

        End Try

    End Sub

    ''' <summary>
    ''' Decides row visibility when the grid's own filtering is not in charge. The handler returns
    ''' early, leaving the standard filter in force, while the find panel filters with text or
    ''' Chk_Show_Row_Filters is ticked. Otherwise every row shows while CHK_Show_Changed is
    ''' unticked; when it is ticked, a row shows only if its ΜΚ is in Fr_Row_Filter_List.
    ''' </summary>
    Private Sub GV_List_CustomRowFilter(sender As Object, e As RowFilterEventArgs) Handles GV_List.CustomRowFilter

        If (GV_List.OptionsFind.Behavior = FindPanelBehavior.Filter AndAlso Not GV_List.FindFilterText = "") _
            Or Chk_Show_Row_Filters.Checked Then Exit Sub

        Try

            If Not CHK_Show_Changed.Checked Then
                e.Visible = True
            ElseIf GV_List.GetListSourceRowCellValue(e.ListSourceRow, "ΜΚ") IsNot Nothing Then

                Dim _ΜΚ As String = GV_List.GetListSourceRowCellValue(e.ListSourceRow, "ΜΚ").ToString()

                If Fr_Row_Filter_List.Contains(_ΜΚ) Then
                    e.Visible = True
                Else
                    e.Visible = False
                End If

            End If

            ' Handled = True tells the grid to use the e.Visible set here instead of its own
            ' filter result for this row.
            e.Handled = True

        Catch ex As Exception
            XtraMessageBox.Show("Μη Αναμενόμενο Σφάλμα (GV_List_CustomRowFilter)." & vbCrLf &
                                "Σφάλμα: " & ex.Message & " " & If(ex.InnerException IsNot Nothing,
                                ex.InnerException.ToString(), ""), "Μήνυμα Σφάλματος", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try

    End Sub

End Class
