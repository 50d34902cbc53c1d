' Event handlers for a form that pairs serial numbers with new barcodes read from an Excel
' workbook and shows the result in the GV_List grid. The user opens an .xlsx file, which fills the
' sheet list; choosing a sheet fills the column lists, and the match mode sets which database
' fields can be used. Editing "Νέο Barcode ΕΟΠΥΥ" in a row writes a verdict into "Έλεγχος
' Συσχέτισης Δεδομένων". That verdict, and whether the new barcode differs from "Υφιστάμενο
' Barcode ΕΟΠΥΥ", drive the cell colours, the error or no-error editors and the footer counts. The
' summary counters are form fields shared across summary passes.
Imports System.ComponentModel
Imports DevExpress.Data
Imports DevExpress.Spreadsheet
Imports DevExpress.XtraBars
Imports DevExpress.XtraEditors
Imports DevExpress.XtraEditors.Repository
Imports DevExpress.XtraGrid
Imports DevExpress.XtraGrid.Views.Base
Imports DevExpress.XtraGrid.Views.Grid
Imports DevExpress.XtraSpreadsheet
Imports System.IO
Imports MySql.Data.MySqlClient

Partial Public Class Barcode_EOPYY_Import
    Inherits DevExpress.XtraEditors.XtraForm

    ''' <summary>
    ''' Only the three listed visible columns get the custom footer. After the default drawing, the
    ''' full bounds are painted blue and an inset copy is painted in the header colour, which leaves
    ''' a one-pixel blue frame. For example, bounds of 100x20 give an inner area of 98x18. The
    ''' display text is then drawn in bold Tahoma 10, and Handled stops the grid from painting over
    ''' it.
    ''' </summary>
    Private Sub GV_List_CustomDrawFooterCell(ByVal sender As Object, ByVal e As FooterCellCustomDrawEventArgs) Handles GV_List.CustomDrawFooterCell
        Try
            If Not e.Column.Visible Then Exit Sub

            If Not {"Serial Number", "Νέο Barcode ΕΟΠΥΥ", "Έλεγχος Συσχέτισης Δεδομένων"}.Contains(e.Column.FieldName) Then Exit Sub

            e.DefaultDraw()

            Dim Rectangle As Rectangle = e.Bounds
            Rectangle.Inflate(-1, -1)

            Using Font_Custom As New Font("Tahoma", 10, FontStyle.Bold), Back_Brush As New SolidBrush(e.Column.AppearanceHeader.BackColor)
                e.Graphics.FillRectangle(Brushes.Blue, e.Bounds)
                e.Graphics.FillRectangle(Back_Brush, Rectangle)

                e.Appearance.Font = Font_Custom
                e.Appearance.DrawString(e.Cache, e.Info.DisplayText, Rectangle)
            End Using

            e.Handled = True

        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' Colours only "Νέο Barcode ΕΟΠΥΥ" data cells, and only when the new barcode differs from the
    ''' existing one. With new "B2" and existing "A1", an empty check column gives light green and
    ''' any message gives red. With new "A1" and existing "A1", the cell keeps its default look.
    ''' </summary>
    Private Sub GV_List_RowCellStyle(ByVal sender As Object, ByVal e As RowCellStyleEventArgs) Handles GV_List.RowCellStyle
        Try
            If e.RowHandle < 0 Then Exit Sub

            If Not e.Column.Visible Then Exit Sub

            If Not {"Νέο Barcode ΕΟΠΥΥ"}.Contains(e.Column.FieldName) Then Exit Sub

            Select Case e.Column.FieldName

                Case "Νέο Barcode ΕΟΠΥΥ"

                    If GV_List.GetRowCellValue(e.RowHandle, "Νέο Barcode ΕΟΠΥΥ").ToString() = GV_List.GetRowCellValue(e.RowHandle, "Υφιστάμενο Barcode ΕΟΠΥΥ").ToString() Then Exit Sub

                    e.Appearance.BackColor = If(GV_List.GetRowCellValue(e.RowHandle, "Έλεγχος Συσχέτισης Δεδομένων").ToString() = "", Color.LightGreen, Color.Red)

            End Select
        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' Custom totals are computed in Start, Calculate (once per row) and Finalize passes for each
    ''' summary item.
    ''' </summary>
    Private Sub GV_List_CustomSummaryCalculate(ByVal sender As Object, ByVal e As CustomSummaryEventArgs) Handles GV_List.CustomSummaryCalculate
        Try
            ' Group summaries are ignored; only footer totals for the two listed fields are
            ' computed.
            If Not {"Νέο Barcode ΕΟΠΥΥ", "Έλεγχος Συσχέτισης Δεδομένων"}.Contains(TryCast(e.Item, GridSummaryItem).FieldName) Then Exit Sub

            If Not e.IsTotalSummary Then Exit Sub

            Dim MSummaryItem = TryCast(e.Item, GridSummaryItem)
            Select Case MSummaryItem.FieldName
                ' Counts rows whose new barcode differs from the existing one, whatever the check
                ' column says.
                Case "Νέο Barcode ΕΟΠΥΥ"
                    Select Case e.SummaryProcess
                        Case CustomSummaryProcess.Start
                            CustomSummaryCounter1 = 0
                        Case CustomSummaryProcess.Calculate
                            If GV_List.GetRowCellValue(e.RowHandle, "Νέο Barcode ΕΟΠΥΥ").ToString() = GV_List.GetRowCellValue(e.RowHandle, "Υφιστάμενο Barcode ΕΟΠΥΥ").ToString() Then Exit Sub
                            CustomSummaryCounter1 += 1
                        Case CustomSummaryProcess.Finalize
                            e.TotalValue = CustomSummaryCounter1
                    End Select
                ' Two total items can share this field, and the Tag picks which count each shows:
                ' "1" counts rows with no message and a changed barcode, "2" counts rows with a
                ' message. For example, a clean changed row, a row whose barcode is unchanged and
                ' a row reading "Το Barcode υπάρχει ήδη" give 1 and 1.
                Case "Έλεγχος Συσχέτισης Δεδομένων"
                    Select Case e.SummaryProcess
                        Case CustomSummaryProcess.Start
                            CustomSummaryCounter1 = 0
                            CustomSummaryCounter2 = 0
                        Case CustomSummaryProcess.Calculate
                            If GV_List.GetRowCellValue(e.RowHandle, "Έλεγχος Συσχέτισης Δεδομένων").ToString() = "" Then
                                If GV_List.GetRowCellValue(e.RowHandle, "Νέο Barcode ΕΟΠΥΥ").ToString() = GV_List.GetRowCellValue(e.RowHandle, "Υφιστάμενο Barcode ΕΟΠΥΥ").ToString() Then Exit Sub
                                CustomSummaryCounter1 += 1
                            Else
                                CustomSummaryCounter2 += 1
                            End If
                        Case CustomSummaryProcess.Finalize
                            If MSummaryItem.Tag.ToString() = "1" Then
                                e.TotalValue = CustomSummaryCounter1
                            End If
                            If MSummaryItem.Tag.ToString() = "2" Then
                                e.TotalValue = CustomSummaryCounter2
                            End If
                    End Select
            End Select

        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' Rebuilds the check column for one row after its new barcode is edited. The tests run in
    ''' order and the first match wins: empty, unchanged, equal to the row's serial number, then
    ''' already present in the database by a count query whose result is parsed with CInt.
    ''' </summary>
    Private Sub GV_List_CellValueChanged(ByVal sender As Object, ByVal e As DevExpress.XtraGrid.Views.Base.CellValueChangedEventArgs) Handles GV_List.CellValueChanged
        Try
            If e.RowHandle < 0 Then Exit Sub

            ' The SetRowCellValue calls below raise this event again for the check columns, and
            ' this filter stops those calls from recursing.
            If Not {"Νέο Barcode ΕΟΠΥΥ"}.Contains(e.Column.FieldName) Then Exit Sub

            Select Case e.Column.FieldName

                Case "Νέο Barcode ΕΟΠΥΥ"
                    Dim Serial_Number As String = GV_List.GetRowCellValue(e.RowHandle, "Serial Number").ToString()
                    Dim New_Barcode As String = GV_List.GetRowCellValue(e.RowHandle, "Νέο Barcode ΕΟΠΥΥ").ToString()
                    Dim Old_Barcode As String = GV_List.GetRowCellValue(e.RowHandle, "Υφιστάμενο Barcode ΕΟΠΥΥ").ToString()

                    If New_Barcode = "" Then
                        GV_List.SetRowCellValue(e.RowHandle, "Έλεγχος Συσχέτισης Δεδομένων", "")
                    ElseIf New_Barcode = Old_Barcode Then
                        GV_List.SetRowCellValue(e.RowHandle, "Έλεγχος Συσχέτισης Δεδομένων", "")
                    ElseIf New_Barcode = Serial_Number Then
                        GV_List.SetRowCellValue(e.RowHandle, "Έλεγχος Συσχέτισης Δεδομένων", "Το Barcode είναι ίδιο με το Serial Number")
                    ElseIf CInt(RETURN_SINGLE_VALUE("SELECT COUNT(*) FROM i31 WHERE p015 = '" & MySqlHelper.EscapeString(New_Barcode) & "'").ToString()) > 0 Then
                        GV_List.SetRowCellValue(e.RowHandle, "Έλεγχος Συσχέτισης Δεδομένων", "Το Barcode υπάρχει ήδη")
                    Else
                        GV_List.SetRowCellValue(e.RowHandle, "Έλεγχος Συσχέτισης Δεδομένων", "")
                    End If

                    ' Any earlier import result for the row is cleared, since it no longer matches
                    ' the edited barcode.
                    GV_List.SetRowCellValue(e.RowHandle, "Έλεγχος Εισαγωγής Δεδομένων", "")

                    ' The totals are custom-computed and do not follow this row edit by
                    ' themselves, so they are recalculated here.
                    GV_List.UpdateTotalSummary()
            End Select
        Catch ex As Exception
            XtraMessageBox.Show("Μη Αναμενόμενο Σφάλμα (GV_List_CellValueChanged)." & vbCrLf & "Σφάλμα: " & ex.Message & " " & If(ex.InnerException IsNot Nothing, ex.InnerException.ToString(), ""), "Μήνυμα Σφάλματος", Windows.Forms.MessageBoxButtons.OK, Windows.Forms.MessageBoxIcon.Error)
        End Try
    End Sub
    ''' <summary>
    ''' Swaps the editor on the two status columns so errors and successes show with their own
    ''' repository items. Texts not listed keep the default editor.
    ''' </summary>
    Private Sub GV_List_CustomRowCellEdit(ByVal sender As Object, ByVal e As CustomRowCellEditEventArgs) Handles GV_List.CustomRowCellEdit
        Try
            If Not {"Έλεγχος Συσχέτισης Δεδομένων", "Έλεγχος Εισαγωγής Δεδομένων"}.Contains(e.Column.FieldName) Then Exit Sub

            If e.CellValue Is Nothing Then Exit Sub

            Select Case e.Column.FieldName
                Case "Έλεγχος Συσχέτισης Δεδομένων"
                    Select Case e.CellValue.ToString
                        Case "Το Barcode υπάρχει ήδη", "Το Barcode είναι ίδιο με το Serial Number"
                            e.RepositoryItem = TextEdit_Error_Found
                        ' An empty check on an unchanged barcode keeps the default editor, so only
                        ' real changes are marked as fine.
                        Case ""
                            If GV_List.GetRowCellValue(e.RowHandle, "Νέο Barcode ΕΟΠΥΥ").ToString() = GV_List.GetRowCellValue(e.RowHandle, "Υφιστάμενο Barcode ΕΟΠΥΥ").ToString() Then Exit Sub
                            e.RepositoryItem = TextEdit_No_Error
                    End Select
                Case "Έλεγχος Εισαγωγής Δεδομένων"
                    Select Case e.CellValue.ToString
                        Case "Καταχωρήθηκε"
                            e.RepositoryItem = TextEdit_No_Error
                        Case "Δεν Καταχωρήθηκε"
                            e.RepositoryItem = TextEdit_Error_Found
                    End Select
            End Select
        Catch ex As Exception

        End Try
    End Sub
    ''' <summary>
    ''' Copies the grid's selected content to the clipboard; any failure is shown in a message box.
    ''' </summary>
    Private Sub GV_List_Menu_Copy()
        Try
            GV_List.CopyToClipboard()
        Catch ex As Exception
            XtraMessageBox.Show("Μη Αναμενόμενο Σφάλμα (GV_List_Menu_Copy)." & vbCrLf & "Σφάλμα: " & ex.Message & " " & If(ex.InnerException IsNot Nothing, ex.InnerException.ToString(), ""), "Μήνυμα Σφάλματος", Windows.Forms.MessageBoxButtons.OK, Windows.Forms.MessageBoxIcon.Error)
        End Try
    End Sub

    ''' <summary>
    ''' Checking BarCheck_Mono_Arxeiou unchecks and locks the other two filters. Unchecking it
    ''' unlocks them but leaves them unchecked.
    ''' </summary>
    Private Sub BarCheck_Mono_Arxeiou_CheckedChanged(sender As Object, e As ItemClickEventArgs) Handles BarCheck_Mono_Arxeiou.CheckedChanged
        If BarCheck_Mono_Arxeiou.Checked = True Then
            BarCheck_Mono_Energa.Checked = False
            BarCheck_Mono_Xwris_Barcode.Checked = False

            BarCheck_Mono_Energa.Enabled = False
            BarCheck_Mono_Xwris_Barcode.Enabled = False
        Else
            BarCheck_Mono_Energa.Enabled = True
            BarCheck_Mono_Xwris_Barcode.Enabled = True
        End If
    End Sub

    ''' <summary>
    ''' EditValue shows only the file name, while Tag keeps the full path. The sheet combo is
    ''' cleared before loading, which also clears the column lists through its change handler.
    ''' </summary>
    Private Sub BTN_Excel_Open_ItemClick(sender As Object, e As ItemClickEventArgs) Handles BTN_Excel_Open.ItemClick
        Try

            Using Dialog = New XtraOpenFileDialog With {.Filter = "Excel Documents (.xlsx)|*.xlsx", .Title = "Αναζήτηση Αρχείου Excel"}
                If Dialog.ShowDialog() <> DialogResult.OK Then Exit Sub

                Combo_Arxeio_Excel.EditValue = Path.GetFileName(Dialog.FileName)
                Combo_Arxeio_Excel.Tag = Dialog.FileName
                Combo_Fyllo_Excel.EditValue = Nothing

                ' The file is opened for reading only and shares access with other programs. A
                ' file locked by another program raises an error and the handler below shows it.
                Using fs As New FileStream(Dialog.FileName, FileMode.Open, FileAccess.Read, FileShare.ReadWrite)
                    ' The workbook is loaded into Excel_Control, and the sheet and column lists
                    ' below are read from that control's document.
                    Excel_Control.LoadDocument(fs, DocumentFormat.Xlsx)

                    Dim workbook As IWorkbook = Excel_Control.Document

                    Repository_Fyllo_Excel.Items.Clear()
                    For Items As Integer = 0 To workbook.Worksheets.Count - 1
                        Repository_Fyllo_Excel.Items.Add(workbook.Worksheets(Items).Name)
                    Next

                    ' Selecting the first sheet raises Combo_Fyllo_Excel_EditValueChanged, which
                    ' fills the column lists for it. A workbook with no sheets leaves the combo
                    ' empty.
                    If workbook.Worksheets.Count > 0 Then
                        Combo_Fyllo_Excel.EditValue = workbook.Worksheets(0).Name
                        workbook.Worksheets.ActiveWorksheet = workbook.Worksheets(Combo_Fyllo_Excel.EditValue.ToString())
                    End If

                    Combo_Fyllo_Excel.Enabled = True

                End Using
            End Using
        Catch ex As Exception
            XtraMessageBox.Show("Μη Αναμενόμενο Σφάλμα (BTN_Excel_Open_ItemClick)." & vbCrLf & "Σφάλμα: " & ex.Message & " " & If(ex.InnerException IsNot Nothing, ex.InnerException.ToString(), ""), "Μήνυμα Σφάλματος", Windows.Forms.MessageBoxButtons.OK, Windows.Forms.MessageBoxIcon.Error)
        End Try
    End Sub

    ''' <summary>
    ''' Resets all column choices first, so a column from a previous sheet can never stay selected.
    ''' </summary>
    Private Sub Combo_Fyllo_Excel_EditValueChanged(sender As Object, e As System.EventArgs) Handles Combo_Fyllo_Excel.EditValueChanged
        Try
            Repository_Sthlh_Barcode.Items.Clear()
            Repository_Sthlh_Serial.Items.Clear()
            Repository_Sthlh_Excel.Items.Clear()

            Combo_Sthlh_Excel.EditValue = Nothing
            Combo_Sthlh_Barcode.EditValue = Nothing
            Combo_Sthlh_Serial.EditValue = Nothing

            If Combo_Fyllo_Excel.EditValue Is Nothing Then Exit Sub

            Dim Excel_WorkBook As IWorkbook = Excel_Control.Document
            Excel_WorkBook.Worksheets.ActiveWorksheet = Excel_WorkBook.Worksheets(Combo_Fyllo_Excel.EditValue.ToString())

            Dim OIWorksheet As Worksheet = Excel_WorkBook.Worksheets.ActiveWorksheet
            Dim range As CellRange = OIWorksheet.GetUsedRange()

            ' Offers only used-range columns whose first-row cell is non-empty, listed by column
            ' heading. For example, a range B:D with B1 blank lists only C and D.
            For iCol = range.LeftColumnIndex To range.RightColumnIndex
                If CType(OIWorksheet.Cells(0, iCol), CellRange).Value.ToString = "" Then
                    Continue For
                End If

                Repository_Sthlh_Barcode.Items.Add(OIWorksheet.Columns(iCol).Heading.ToString())
                Repository_Sthlh_Serial.Items.Add(OIWorksheet.Columns(iCol).Heading.ToString())
                Repository_Sthlh_Excel.Items.Add(OIWorksheet.Columns(iCol).Heading.ToString())
            Next iCol

            ' Combo_Sthlh_Excel is not enabled here; Fr_Load_Combo_Database_Values controls it
            ' according to the match mode.
            Combo_Sthlh_Barcode.Enabled = (range.ColumnCount > 0)
            Combo_Sthlh_Serial.Enabled = (range.ColumnCount > 0)
        Catch ex As Exception
            XtraMessageBox.Show("Μη Αναμενόμενο Σφάλμα (Combo_Fyllo_Excel_EditValueChanged)." & vbCrLf & "Σφάλμα: " & ex.Message & " " & If(ex.InnerException IsNot Nothing, ex.InnerException.ToString(), ""), "Μήνυμα Σφάλματος", Windows.Forms.MessageBoxButtons.OK, Windows.Forms.MessageBoxIcon.Error)
        End Try
    End Sub

    Private Sub RDG_Sysxetismos_EditValueChanged(sender As System.Object, e As System.EventArgs) Handles RDG_Sysxetismos.EditValueChanged
        Fr_Load_Combo_Database_Values()
    End Sub

    ''' <summary>
    ''' Rebuilds the "Sthlh_Database" lookup source for the chosen match mode. The old table is
    ''' removed first so adding the new one under the same name does not fail. A mode other than "1"
    ''' or "2" leaves the lookup empty.
    ''' </summary>
    Private Sub Fr_Load_Combo_Database_Values()
        Try
            If TMP_DataSet.Tables.Contains("Sthlh_Database") Then TMP_DataSet.Tables.Remove("Sthlh_Database")
            LUE_Sthlh_Database.EditValue = Nothing
            Select Case RDG_Sysxetismos.EditValue.ToString
                ' Mode "1" offers only the fixed "SN" entry, preselects it and locks both the
                ' lookup and the Excel column combo.
                Case "1"
                    Dim Sql_String As String = "SELECT 'SN'  AS 'Κωδικός', 'Serial Number' AS 'Περιγραφή'"
                    TMP_DataSet.Tables.Add(RETURN_TABLE(Sql_String, "Sthlh_Database"))

                    Repository_Sthlh_Database.DisplayMember = "Περιγραφή"
                    Repository_Sthlh_Database.ValueMember = "Κωδικός"
                    Repository_Sthlh_Database.DataSource = TMP_DataSet.Tables("Sthlh_Database")
                    Repository_Sthlh_Database.PopulateColumns()
                    ' The code column stays the lookup's value but is hidden, so only the
                    ' description shows in the dropdown.
                    Repository_Sthlh_Database.Columns("Κωδικός").Visible = False

                    LUE_Sthlh_Database.EditValue = "SN"

                    LUE_Sthlh_Database.Enabled = False
                    Combo_Sthlh_Excel.Enabled = False
                ' Mode "2" offers three fields built as a literal UNION query and lets the user
                ' choose the field and the Excel column.
                Case "2"
                    Dim Sql_String As String = "SELECT 'pno'  AS 'Κωδικός', 'Κωδικός Είδους'                   AS 'Περιγραφή'" & vbCrLf &
                        "                       UNION SELECT 'name' AS 'Κωδικός', 'Περιγραφή Είδους'                 AS 'Περιγραφή'" & vbCrLf &
                        "                       UNION SELECT 'pd11' AS 'Κωδικός', 'Λεκτικό 2 Είδους (Κωδικός ΕΟΠΠΥ)' AS 'Περιγραφή'"
                    TMP_DataSet.Tables.Add(RETURN_TABLE(Sql_String, "Sthlh_Database"))

                    Repository_Sthlh_Database.DisplayMember = "Περιγραφή"
                    Repository_Sthlh_Database.ValueMember = "Κωδικός"
                    Repository_Sthlh_Database.DataSource = TMP_DataSet.Tables("Sthlh_Database")
                    Repository_Sthlh_Database.PopulateColumns()
                    Repository_Sthlh_Database.Columns("Κωδικός").Visible = False

                    LUE_Sthlh_Database.Enabled = True
                    Combo_Sthlh_Excel.Enabled = True
            End Select
        Catch ex As Exception
            XtraMessageBox.Show("Μη Αναμενόμενο Σφάλμα (Fr_Load_Combo_Database_Values)." & vbCrLf & "Σφάλμα: " & ex.Message & " " & If(ex.InnerException IsNot Nothing, ex.InnerException.ToString(), ""), "Μήνυμα Σφάλματος", Windows.Forms.MessageBoxButtons.OK, Windows.Forms.MessageBoxIcon.Error)
        End Try
    End Sub

    ''' <summary>
    ''' Returns True only when both the serial and barcode Excel columns are chosen and differ.
    ''' Otherwise it shows the first failing reason and returns False, checking the serial column
    ''' first.
    ''' </summary>
    Private Function Elegxoi_Before_Sysxetish() As Boolean
        If Combo_Sthlh_Serial.EditValue Is Nothing Then
            XtraMessageBox.Show("Δεν έχετε ορίσει σε ποιά στήλη του Excel θα γίνει η αναζήτηση εύρεσης Serial Number", "Μήνυμα Σφάλματος", Windows.Forms.MessageBoxButtons.OK, Windows.Forms.MessageBoxIcon.Exclamation)
            Return False
        ElseIf Combo_Sthlh_Barcode.EditValue Is Nothing Then
            XtraMessageBox.Show("Δεν έχετε ορίσει σε ποιά στήλη του Excel θα γίνει η αναζήτηση εύρεσης Barcode ΕΟΠΥΥ", "Μήνυμα Σφάλματος", Windows.Forms.MessageBoxButtons.OK, Windows.Forms.MessageBoxIcon.Exclamation)
            Return False
        ElseIf Combo_Sthlh_Serial.EditValue.ToString() = Combo_Sthlh_Barcode.EditValue.ToString() Then
            XtraMessageBox.Show("Έχετε επιλέξει ίδια στήλη για αναζήτηση Serial Number και Barcode ΕΟΠΥΥ.", "Μήνυμα Σφάλματος", Windows.Forms.MessageBoxButtons.OK, Windows.Forms.MessageBoxIcon.Exclamation)
            Return False
        Else
            Return True
        End If
    End Function

End Class
