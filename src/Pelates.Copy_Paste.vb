' Handles the customer grid's cell edits, clipboard commands and bulk edits (set a value, undo,
' clear) on selected cells. Every user edit passes through GV_List_CellValueChanged, which records
' it with Add_To_Dictionary in Fr_dictionary under the key "code[[]]field name" unless Undo_Active
' is set. Undo reads that dictionary and removes entries. The bulk commands find each cell again
' by its "Κωδικός" value, open its editor and assign a value, so their writes come back through
' the same handler. The bulk commands clear the selection, call Fr_Mark_Changed_Values and close
' the wait form when they finish.
Imports DevExpress.Utils.Menu
Imports DevExpress.XtraBars
Imports DevExpress.Utils
Imports DevExpress.XtraEditors
Imports DevExpress.XtraGrid
Imports DevExpress.XtraGrid.Views.Base
Imports DevExpress.XtraGrid.Views.Grid
Imports DevExpress.XtraGrid.Views.BandedGrid
Imports DevExpress.Export

Partial Public Class Pelates
    Inherits DevExpress.XtraEditors.XtraForm

#Region " GRID EVENTS"


    Private Sub GV_List_CellValueChanged(sender As Object, e As CellValueChangedEventArgs) Handles GV_List.CellValueChanged
        Try
            Dim Fr_List_With_Skip As New List(Of String)({"Κωδικός Δ.Ο.Υ", "Κωδικός Τιμοκαταλόγου", "Κωδικός Τρόπου Είσπραξης", "Κωδικός Κατηγορίας 1", "Κωδικός Κατηγορίας 2"})
            Dim New_Cell_Value As String
            Dim New_Cell_Value_Formated As String

            If Fr_List_With_Skip.Contains(e.Column.FieldName) Then Exit Sub
            ' An edit that leaves the text equal to Old_Cell_Value is not recorded. Because Exit
            ' Sub runs inside Try, the Finally block still refreshes the counter.
            If Old_Cell_Value = e.Value.ToString Then Exit Sub
            New_Cell_Value = ""
            New_Cell_Value_Formated = ""

            ' Two forms of the new value are kept: a raw one and the one the grid displays.
            Select Case e.Column.DisplayFormat.FormatType
                Case FormatType.Numeric
                    ' Numbers are converted to Double and written with US_Culture's number format,
                    ' not the current culture. The display form applies the column's FormatString,
                    ' so with "n2" the value 1234.5 shows two decimals.
                    New_Cell_Value = CDbl(e.Value).ToString(US_Culture.NumberFormat)
                    New_Cell_Value_Formated = Format(GV_List.GetRowCellValue(e.RowHandle, e.Column.FieldName), e.Column.DisplayFormat.FormatString)
                Case Else
                    New_Cell_Value = e.Value.ToString                                 'AN EINAI ΑΛΦΑΡΙΘΜΗΤΙΚΟΣ
                    ' For non-numeric columns, the display text comes from the column's editor for
                    ' the raw value, for example a lookup's caption for a stored key.
                    New_Cell_Value_Formated = GV_List.GetDisplayTextByColumnValue(e.Column, New_Cell_Value).ToString
            End Select
            ' Each descriptive column copies the new value into its paired code column. The value
            ' is stored as given, without any lookup.
            If e.Column.FieldName = "Δ.Ο.Υ" Then GV_List.SetRowCellValue(e.RowHandle, GV_List.Columns("Κωδικός Δ.Ο.Υ"), e.Value.ToString)
            If e.Column.FieldName = "Τιμοκατάλογος" Then GV_List.SetRowCellValue(e.RowHandle, GV_List.Columns("Κωδικός Τιμοκαταλόγου"), e.Value.ToString)
            If e.Column.FieldName = "Τρόπος Είσπραξης" Then GV_List.SetRowCellValue(e.RowHandle, GV_List.Columns("Κωδικός Τρόπου Είσπραξης"), e.Value.ToString)
            If e.Column.FieldName = "Κατηγορία 1" Then GV_List.SetRowCellValue(e.RowHandle, GV_List.Columns("Κωδικός Κατηγορίας 1"), e.Value.ToString)
            If e.Column.FieldName = "Κατηγορία 2" Then GV_List.SetRowCellValue(e.RowHandle, GV_List.Columns("Κωδικός Κατηγορίας 2"), e.Value.ToString)
            ' During undo nothing is recorded, so restoring a value does not add a new entry. A
            ' Nothing Value or Tag raises an exception here, which the Catch below shows.
            If Undo_Active = False Then Add_To_Dictionary(e.RowHandle.ToString, GV_List.GetRowCellValue(e.RowHandle, "Κωδικός").ToString, e.Column.FieldName.ToString, e.Column.Tag.ToString, Old_Cell_Value, Old_Cell_Value_Formated, New_Cell_Value, New_Cell_Value_Formated)
        Catch ex As Exception
            XtraMessageBox.Show("Μη Αναμενόμενο Σφάλμα (GV_List_CellValueChanged)." & vbCrLf & "Σφάλμα: " & ex.Message & " " & If(ex.InnerException IsNot Nothing, ex.InnerException.ToString, ""), "Μήνυμα Σφάλματος", MessageBoxButtons.OK, MessageBoxIcon.Error)
        Finally
            ' Runs after every outcome, including the early exits, so the count box always matches
            ' Fr_dictionary.
            TXT_Changed_Values.EditValue = Fr_dictionary.Count.ToString
        End Try
    End Sub

    Private Sub Anafores_Oikonomikh_Kartela(sender As Object, e As EventArgs)
        ' Sets Kartela_pelath's range to 1 January through 31 December of the current year and its
        ' selection to the focused row's "Κωδικός" before showing it modally.
        Kartela_pelath.Combo_Date_Apo.EditValue = New Date(Now.Year, 1, 1)
        Kartela_pelath.Combo_Date_Ews.EditValue = New Date(Now.Year, 12, 31)
        Kartela_pelath.Combo_Epwnymia.EditValue = GV_List.GetRowCellValue(GV_List.FocusedRowHandle, "Κωδικός")
        Kartela_pelath.RDG_Provolh.EditValue = "Αναλυτική"
        Kartela_pelath.ShowDialog()
    End Sub

    Private Sub OnHeaders_Enabled_ItemCheck(sender As Object, e As EventArgs)
        ' Keeps Copy_Headers_Enabled and the grid's CopyColumnHeaders option equal to the menu
        ' check state.
        If (TryCast(sender, DXMenuCheckItem)).Checked Then
            Copy_Headers_Enabled = True
            GV_List.OptionsClipboard.CopyColumnHeaders = DefaultBoolean.True
        Else
            Copy_Headers_Enabled = False
            GV_List.OptionsClipboard.CopyColumnHeaders = DefaultBoolean.False
        End If
    End Sub

    Private Sub OnCopy_PainText_ItemClick(sender As Object, e As EventArgs)
        Try
            ' ClipboardMode stays set after the copy, so later copies from the grid use the last
            ' mode chosen here.
            GV_List.OptionsClipboard.ClipboardMode = ClipboardMode.PlainText
            GV_List.CopyToClipboard()
        Catch ex As Exception
            XtraMessageBox.Show("Μη Αναμενόμενο Σφάλμα (OnCopy_PainText_ItemClick)." & vbCrLf & "Σφάλμα: " & ex.Message & " " & If(ex.InnerException IsNot Nothing, ex.InnerException.ToString, ""), "Μήνυμα Σφάλματος", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

    Private Sub OnCopy_Formated_ItemClick(sender As Object, e As EventArgs)
        Try
            GV_List.OptionsClipboard.ClipboardMode = ClipboardMode.Formatted
            GV_List.CopyToClipboard()
        Catch ex As Exception
            XtraMessageBox.Show("Μη Αναμενόμενο Σφάλμα (OnCopy_Formated_ItemClick)." & vbCrLf & "Σφάλμα: " & ex.Message & " " & If(ex.InnerException IsNot Nothing, ex.InnerException.ToString, ""), "Μήνυμα Σφάλματος", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

    Private Sub OnCopy_RTFText_ItemClick(sender As Object, e As EventArgs)
        Dim A_Edit As DevExpress.XtraRichEdit.RichEditControl = Nothing
        Dim Selected_Cells As DevExpress.XtraGrid.Views.Base.GridCell()
        Dim Cur_Row_Handle As Integer
        Dim Cur_Column As String
        Dim i As Integer

        Try
            A_Edit = New DevExpress.XtraRichEdit.RichEditControl

            ' An empty selection makes the index below throw, and the Catch reports it.
            Selected_Cells = GV_List.GetSelectedCells
            ' 1ΗΣ ΣΕΙΡΑΣ ΠΡΩΤΟ ΚΕΛΙ --> ΠΡΟΣΘΕΣΕ
            Cur_Row_Handle = Selected_Cells(0).RowHandle
            Cur_Column = Selected_Cells(0).Column.ToString
            ' Display text is HTML-encoded so characters such as "<" or "&" in cell text are not
            ' read as markup.
            A_Edit.Document.HtmlText = System.Net.WebUtility.HtmlEncode(GV_List.GetRowCellDisplayText(Selected_Cells(0).RowHandle, Selected_Cells(0).Column))
            'MANY LINES
            For i = 1 To Selected_Cells.Count - 1 'count - 1 GIATI PIASAME HDH TO PRWTO SETRING
                ' An extra break is added when a new row starts at the same column the last row
                ' started with. With cells A1, B1, A2, B2 in that order, the result is A1, B1, a
                ' blank line, A2, B2. If a new row starts at a different column, no blank line is
                ' added.
                If (Selected_Cells(i).RowHandle <> Cur_Row_Handle) And (Selected_Cells(i).Column.ToString = Cur_Column) Then
                    A_Edit.Document.AppendHtmlText("<BR>")
                    Cur_Row_Handle = Selected_Cells(i).RowHandle
                    Cur_Column = Selected_Cells(i).Column.ToString
                End If
                A_Edit.Document.AppendHtmlText("<BR>")
                A_Edit.Document.AppendHtmlText(System.Net.WebUtility.HtmlEncode(GV_List.GetRowCellDisplayText(Selected_Cells(i).RowHandle, Selected_Cells(i).Column)))
            Next
            ' The rich-edit control exists only to turn the built text into clipboard formats. It
            ' is disposed in Finally.
            A_Edit.SelectAll()
            A_Edit.Copy()
        Catch ex As Exception
            XtraMessageBox.Show("Μη Αναμενόμενο Σφάλμα (OnCopy_RTFText_ItemClick)." & vbCrLf & "Σφάλμα: " & ex.Message & " " & If(ex.InnerException IsNot Nothing, ex.InnerException.ToString, ""), "Μήνυμα Σφάλματος", MessageBoxButtons.OK, MessageBoxIcon.Error)
        Finally
            If A_Edit IsNot Nothing Then A_Edit.Dispose()
        End Try
    End Sub

    Private Sub OnPaste_Text_ItemClick(sender As Object, e As EventArgs)
        Try
            ' The paste counter and the row and column lists are reset before every paste.
            Custom_Paste_Perasmata = 0
            Paste_List_Rows.Clear()
            Paste_List_Cols.Clear()
            GV_List.PasteFromClipboard()
        Catch ex As Exception
            XtraMessageBox.Show("Μη Αναμενόμενο Σφάλμα (OnPaste_Text_ItemClick)." & vbCrLf & "Σφάλμα: " & ex.Message & " " & If(ex.InnerException IsNot Nothing, ex.InnerException.ToString, ""), "Μήνυμα Σφάλματος", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

    Private Sub OnREPEdit_ValueChanged(sender As Object, e As EventArgs)

        Try

            With TryCast(sender, DXEditMenuItem)
                ' The menu is closed first so it does not stay open during the bulk edit.
                RibbonControl1.Manager.CloseMenus()

                If Not SplashScreenManager1.IsSplashFormVisible Then SplashScreenManager1.ShowWaitForm()
                SplashScreenManager1.SetWaitFormDescription("Μαζική τροποποίηση τιμών σε εξέλιξη...")
                ' Rows are stored by their "Κωδικός" value, not by row handle. Each edit can
                ' re-sort the grid, which would make saved handles point at other rows.
                Dim Selected_Rows_Cols As DevExpress.XtraGrid.Views.Base.GridCell() = GV_List.GetSelectedCells

                Dim Selected_Cols As New List(Of String)
                Dim Selected_Rows_Codes As New List(Of Integer)

                Dim i As Integer
                For i = 0 To Selected_Rows_Cols.Count - 1
                    Selected_Cols.Add(Selected_Rows_Cols(i).Column.FieldName.ToString)
                    ' CInt requires every selected row's "Κωδικός" to be numeric. Otherwise the
                    ' Catch stops the loop.
                    Selected_Rows_Codes.Add(CInt(GV_List.GetRowCellValue(Selected_Rows_Cols(i).RowHandle, GV_List.Columns("Κωδικός"))))
                Next

                For i = 0 To Selected_Cols.Count - 1
                    GV_List.FocusedColumn = GV_List.Columns(Selected_Cols(i).ToString)
                    ' LocateByDisplayText searches from row 0 and returns the first row whose code
                    ' text matches.
                    GV_List.FocusedRowHandle = GV_List.LocateByDisplayText(0, GV_List.Columns("Κωδικός"), Selected_Rows_Codes(i).ToString)
                    GV_List.ShowEditor()
                    ' Cells with no editor, and an empty menu value, are skipped without stopping
                    ' the remaining cells.
                    If GV_List.ActiveEditor Is Nothing Then GoTo End_PRC
                    If .EditValue Is Nothing Then GoTo End_PRC
                    No_Need_To_Validate = True
                    GV_List.ActiveEditor.Properties.EditValueChangedFiringMode = DevExpress.XtraEditors.Controls.EditValueChangedFiringMode.Buffered
                    ' The value is assigned through the active editor, not SetRowCellValue, so it
                    ' goes through the editor's normal commit path.
                    GV_List.ActiveEditor.EditValue = .EditValue.ToString
                    GV_List.RefreshData()
End_PRC:
                Next
            End With
        Catch ex As Exception
            XtraMessageBox.Show("Μη Αναμενόμενο Σφάλμα (OnREPEdit_ValueChanged)." & vbCrLf & "Σφάλμα: " & ex.Message & " " & If(ex.InnerException IsNot Nothing, ex.InnerException.ToString, ""), "Μήνυμα Σφάλματος", MessageBoxButtons.OK, MessageBoxIcon.Error)
        Finally
            ' The selection is always cleared and marks are refreshed, even when an error stops
            ' the loop partway.
            GV_List.ClearSelection()
            Fr_Mark_Changed_Values()
            If SplashScreenManager1.IsSplashFormVisible Then SplashScreenManager1.CloseWaitForm()
        End Try
    End Sub

    Private Sub GV_List_Undo_Value_Change(sender As Object, e As EventArgs)
        Dim Fr_Key As String
        Dim Old_Val As String

        Try
            If Not SplashScreenManager1.IsSplashFormVisible Then SplashScreenManager1.ShowWaitForm()
            SplashScreenManager1.SetWaitFormDescription("Επαναφορά τιμών σε εξέλιξη...")
            ' Raised so CellValueChanged does not record the restores as new edits. It is reset in
            ' Finally whatever happens.
            Undo_Active = True
            Dim Selected_Rows_Cols As DevExpress.XtraGrid.Views.Base.GridCell() = GV_List.GetSelectedCells

            ' BeginSort stops re-sorting until EndSort, so the handles read from GetSelectedCells
            ' stay on the same rows while values are restored.
            GV_List.BeginSort()
            Dim i As Integer
            For i = 0 To Selected_Rows_Cols.Count - 1 'EDW ΕΧΟΥΜΕ ΟΛΑ ΤΑ ΚΕΛΙΑ ΜΕ ΑΛΛΑΓΕΣ ΠΟΥ ΙΣΩΣ ΜΑΣ ΔΩΣΕΙ Η USER
                ' The key is built like the recorded ones: the row's code, "[[]]", then the field
                ' name. Selected cells with no entry are ignored.
                Fr_Key = GV_List.GetRowCellValue(Selected_Rows_Cols(i).RowHandle, GV_List.Columns("Κωδικός")).ToString & "[[]]" & Selected_Rows_Cols(i).Column.FieldName.ToString
                If Fr_dictionary.ContainsKey(Fr_Key) Then
                    ' Element 5 of the stored entry is taken as the value to restore. The entry is
                    ' removed before the write.
                    Old_Val = Fr_dictionary.Item(Fr_Key).Item(5).ToString 'TO [5] --> ΕΙΝΑΙ H ΠΑΛΙΑ ΤΙΜΗ
                    Fr_dictionary.Remove(Fr_Key)
                    ' Writing with SetRowCellValue raises CellValueChanged. With Undo_Active set,
                    ' it only updates values and the counter.
                    GV_List.SetRowCellValue(Selected_Rows_Cols(i).RowHandle, GV_List.Columns(Selected_Rows_Cols(i).Column.FieldName.ToString), Old_Val)
                End If
            Next
        Catch ex As Exception
            XtraMessageBox.Show("Μη Αναμενόμενο Σφάλμα (GV_List_Undo_Value_Change)." & vbCrLf & "Σφάλμα: " & ex.Message & " " & If(ex.InnerException IsNot Nothing, ex.InnerException.ToString, ""), "Μήνυμα Σφάλματος", MessageBoxButtons.OK, MessageBoxIcon.Error)
        Finally
            GV_List.ClearSelection()
            Undo_Active = False
            GV_List.EndSort()
            Fr_Mark_Changed_Values()
            If SplashScreenManager1.IsSplashFormVisible Then SplashScreenManager1.CloseWaitForm()
        End Try

    End Sub

    Private Sub GV_List_Value_To_Zero(sender As Object, e As EventArgs)

        Dim Cell_Value As String
        Try
            If Not SplashScreenManager1.IsSplashFormVisible Then SplashScreenManager1.ShowWaitForm()
            SplashScreenManager1.SetWaitFormDescription("Αφαίρεση τιμών σε εξέλιξη...")
            Dim Selected_Rows_Cols As DevExpress.XtraGrid.Views.Base.GridCell() = GV_List.GetSelectedCells

            Dim Selected_Cols As New List(Of String)
            Dim Selected_Rows_Codes As New List(Of Integer)

            Dim Cell_Index As Integer
            ' Codes are collected first for the same reason as in OnREPEdit_ValueChanged: the
            ' edits below may reorder rows.
            For Cell_Index = 0 To Selected_Rows_Cols.Count - 1
                Selected_Cols.Add(Selected_Rows_Cols(Cell_Index).Column.FieldName.ToString)
                Selected_Rows_Codes.Add(CInt(GV_List.GetRowCellValue(Selected_Rows_Cols(Cell_Index).RowHandle, GV_List.Columns("Κωδικός"))))
            Next

            Dim i As Integer
            For i = 0 To Selected_Cols.Count - 1
                Cell_Value = ""
                ' Only the listed text columns and "Όριο Πίστωσης" can be cleared. Text columns
                ' become "", the credit column becomes "0", and every other column is skipped by
                ' Continue For.
                Select Case Selected_Cols(i).ToString
                    Case "Διακριτικό", "Επώνυμο", "Όνομα", "Επάγγελμα", "Τηλέφωνο 1", "Τηλέφωνο 2", "ΦΑΞ", "Email", "Κατηγορία 1", "Κατηγορία 2"
                        Cell_Value = ""
                    Case "Όριο Πίστωσης"
                        Cell_Value = "0"
                    Case Else
                        Continue For
                End Select
                GV_List.FocusedColumn = GV_List.Columns(Selected_Cols(i).ToString)
                GV_List.FocusedRowHandle = GV_List.LocateByDisplayText(0, GV_List.Columns("Κωδικός"), Selected_Rows_Codes(i).ToString)
                GV_List.ShowEditor()
                ' A cell whose editor does not open is skipped. The next cell is still processed.
                If GV_List.ActiveEditor Is Nothing Then GoTo End_PRC
                No_Need_To_Validate = True
                GV_List.ActiveEditor.Properties.EditValueChangedFiringMode = DevExpress.XtraEditors.Controls.EditValueChangedFiringMode.Buffered
                GV_List.ActiveEditor.EditValue = Cell_Value
                GV_List.RefreshData()
End_PRC:
            Next
        Catch ex As Exception
            XtraMessageBox.Show("Μη Αναμενόμενο Σφάλμα (GV_List_Value_To_Zero)." & vbCrLf & "Σφάλμα: " & ex.Message & " " & If(ex.InnerException IsNot Nothing, ex.InnerException.ToString, ""), "Μήνυμα Σφάλματος", MessageBoxButtons.OK, MessageBoxIcon.Error)
        Finally
            GV_List.ClearSelection()
            ' Fr_Mark_Changed_Values runs here and after the other bulk commands, so marks reflect
            ' the final state even after an error.
            Fr_Mark_Changed_Values()
            If SplashScreenManager1.IsSplashFormVisible Then SplashScreenManager1.CloseWaitForm()
        End Try

    End Sub

#End Region

End Class
