' Filters cascading lookup lists and replaces the grid's built-in clipboard paste for the GV_List
' grid. When an editor opens on a subgroup, family or subfamily column, its list is rebuilt from a
' query filtered by the parent column's value in the same row. Pasting relies on state kept at
' form level across ClipboardRowPasting calls: a pass counter, the target cells captured on the
' first pass and a running target row handle. KeyDown resets that state, so each new paste starts
' from pass zero.
Imports DevExpress.XtraEditors
Imports DevExpress.XtraEditors.Controls
Imports DevExpress.XtraGrid
Imports DevExpress.XtraGrid.Views.Base
Imports DevExpress.XtraGrid.Views.Grid
Imports DevExpress.XtraSplashScreen

Partial Public Class Eidh_Apothikhs
    Inherits DevExpress.XtraEditors.XtraForm

    Private Sub GV_List_ShownEditor(sender As Object, e As EventArgs) Handles GV_List.ShownEditor
        Dim view As ColumnView = CType(sender, ColumnView)

        ' Negative handles belong to group or new-item rows, which have no data row to read a
        ' parent value from.
        If view.FocusedRowHandle >= 0 Then
            Select Case view.FocusedColumn.FieldName
                Case "Υποομάδα"
                    ' A row with code '0' and a blank name is unioned in, so the list always
                    ' offers an empty choice even when the parent has no children. The parent
                    ' value is escaped before it is concatenated into the query.
                    Dim YpoOmada_Filtered_Query = "SELECT
					'0'				AS `Κωδικός`,
					' '				AS `Υποομάδα`
				UNION SELECT
					i22.nr01		AS `Κωδικός`,
					i22.p00			AS `Υποομάδα`
				FROM [PEG_DB].i22
				WHERE i22.p01 = '" & MySql.Data.MySqlClient.MySqlHelper.EscapeString(GV_List.GetRowCellValue(view.FocusedRowHandle, "Ομάδα").ToString) & "' 
ORDER BY `Υποομάδα`"
                    ' Drops the table left by an earlier editor session, so Add does not fail on a
                    ' duplicate name.
                    If TMP_DataSet.Tables.Contains("YpoOmada_Grid_Filtered") Then TMP_DataSet.Tables.Remove("YpoOmada_Grid_Filtered")
                    TMP_DataSet.Tables.Add(RETURN_TABLE(YpoOmada_Filtered_Query, "YpoOmada_Grid_Filtered"))
                    CType(GV_List.ActiveEditor, GridLookUpEdit).Properties.DataSource = TMP_DataSet.Tables("YpoOmada_Grid_Filtered")
                ' Same pattern one level down, filtered by the Υποομάδα value of the row.
                Case "Οικογένεια"
                    Dim Oikogeneia_Filtered_Query = "SELECT
					'0'				AS `Κωδικός`,
					' '				AS `Οικογένεια`
				UNION SELECT
					i29.nr01		AS `Κωδικός`,
					i29.p00			AS `Οικογένεια`
				FROM [PEG_DB].i29
				WHERE i29.p01 = '" & MySql.Data.MySqlClient.MySqlHelper.EscapeString(GV_List.GetRowCellValue(view.FocusedRowHandle, "Υποομάδα").ToString) & "' 
ORDER BY `Οικογένεια`"
                    If TMP_DataSet.Tables.Contains("Oikogeneia_Grid_Filtered") Then TMP_DataSet.Tables.Remove("Oikogeneia_Grid_Filtered")
                    TMP_DataSet.Tables.Add(RETURN_TABLE(Oikogeneia_Filtered_Query, "Oikogeneia_Grid_Filtered"))
                    CType(GV_List.ActiveEditor, GridLookUpEdit).Properties.DataSource = TMP_DataSet.Tables("Oikogeneia_Grid_Filtered")
                ' Same pattern again, filtered by the Οικογένεια value of the row.
                Case "Υποοικογένεια"
                    Dim YpoOikogeneia_Filtered_Query = "SELECT
					'0'				AS `Κωδικός`,
					' '				AS `Υποοικογένεια`
				UNION SELECT
					i30.nr01		AS `Κωδικός`,
					i30.p00			AS `Υποοικογένεια`
				FROM [PEG_DB].i30
				WHERE i30.p01 = '" & MySql.Data.MySqlClient.MySqlHelper.EscapeString(GV_List.GetRowCellValue(view.FocusedRowHandle, "Οικογένεια").ToString) & "' 
ORDER BY `Υποοικογένεια`"
                    If TMP_DataSet.Tables.Contains("YpoOikogeneia_Grid_Filtered") Then TMP_DataSet.Tables.Remove("YpoOikogeneia_Grid_Filtered")
                    TMP_DataSet.Tables.Add(RETURN_TABLE(YpoOikogeneia_Filtered_Query, "YpoOikogeneia_Grid_Filtered"))
                    CType(GV_List.ActiveEditor, GridLookUpEdit).Properties.DataSource = TMP_DataSet.Tables("YpoOikogeneia_Grid_Filtered")
            End Select
        End If
    End Sub

    ''' <summary>
    ''' Any key press clears the paste state, so a Ctrl+V reaches ClipboardRowPasting with pass zero
    ''' and empty lists.
    ''' </summary>
    Private Sub GV_List_KeyDown(sender As Object, e As KeyEventArgs) Handles GV_List.KeyDown
        Custom_Paste_Perasmata = 0
        Paste_List_Rows.Clear()
        Paste_List_Cols.Clear()
    End Sub

    ''' <summary>
    ''' The grid raises this once per clipboard row. Each call is cancelled and the values are
    ''' written through the active editor instead, so the value-change handlers run.
    ''' </summary>
    Private Sub GV_List_ClipboardRowPasting(sender As Object, e As ClipboardRowPastingEventArgs) Handles GV_List.ClipboardRowPasting
        Dim Sort_Held As Boolean = False
        Try
            ' On the first pass the selected cells are recorded as pairs of ΜΚ text and column.
            ' Rows are later found again by that text, because edits may move them.
            If Custom_Paste_Perasmata = 0 Then
                If Not SplashScreenManager1.IsSplashFormVisible Then SplashScreenManager1.ShowWaitForm()
                SplashScreenManager1.SetWaitFormDescription("Επικόλληση τιμών σε εξέλιξη...")
                'Mazeuw ta DataRows (Showntypes) sta opoia egine epikolleisi tou Clipboard ws prosorines metavlites
                Paste_Cells = GV_List.GetSelectedCells()
                For K = 0 To Paste_Cells.Count - 1
                    Paste_List_Rows.Add(GV_List.GetRowCellValue(Paste_Cells(K).RowHandle, GV_List.Columns("ΜΚ")).ToString)
                    Paste_List_Cols.Add(Paste_Cells(K).Column.ToString)
                Next
                ' Holds the handle of the target row for the current clipboard row. Finally adds
                ' one to it after each pass.
                Paste_First_Row = Paste_Cells(0).RowHandle
            End If
            ' A single copied value is written into every selected cell, as a fill.
            If e.DataRowCount = 1 And e.OriginalValues.Count = 1 Then
                For K = Paste_List_Rows.Count - 1 To 0 Step -1
                    ' Cells whose ΜΚ text no longer matches any row are skipped.
                    Dim Nrw As Integer = GV_List.LocateByDisplayText(0, GV_List.Columns("ΜΚ"), Paste_List_Rows(K).ToString)
                    If Nrw > -1 Then
                        GV_List.FocusedColumn = GV_List.Columns(Paste_List_Cols(K).ToString)
                        GV_List.FocusedRowHandle = Nrw
                        GV_List.ShowEditor()
                        If Not GV_List.ActiveEditor Is Nothing Then
                            ' SpinEdit columns only take numeric text; any other editor type takes
                            ' the value as it is.
                            If GV_List.ActiveEditor.EditorTypeName <> "SpinEdit" OrElse (GV_List.ActiveEditor.EditorTypeName = "SpinEdit" AndAlso IsNumeric(e.OriginalValues(0))) Then
                                GV_List.ActiveEditor.Properties.EditValueChangedFiringMode = EditValueChangedFiringMode.Buffered 'Edw ginetai TRIGGER to event Columns_ValueChanged
                                GV_List.ActiveEditor.EditValue = e.OriginalValues(0).ToString 'Me auto pairnei tin prwti timi apo oses valame.
                            End If
                        End If
                        GV_List.RefreshData()
                    End If
                Next
                ' Cancelling stops the grid from also writing the raw value. Finally still runs
                ' after Return, so with one data row the counter reaches DataRowCount and the
                ' state is cleared.
                e.Cancel = True
                Return
            End If
            ' Several values are spread across visible columns, starting at the first selected
            ' cell's column. Example: pasting 2 rows of 3 values onto a selection that starts at
            ' row 5, column C fills row 5, columns C to E. Finally then moves the target to row 6
            ' for the second pass.
            GV_List.MakeRowVisible(Paste_First_Row)
            ' Sorting is held until Finally, so rows do not move away from the fixed row handle
            ' while edits land. Sort_Held makes sure EndSort runs only after BeginSort.
            GV_List.BeginSort()
            Sort_Held = True
            GV_List.FocusedColumn = GV_List.Columns(Paste_Cells(0).Column.AbsoluteIndex)
            GV_List.FocusedRowHandle = Paste_First_Row
            For EG = 0 To e.OriginalValues.Count - 1
                GV_List.ShowEditor()
                If Not GV_List.ActiveEditor Is Nothing Then
                    If GV_List.ActiveEditor.EditorTypeName <> "SpinEdit" OrElse (GV_List.ActiveEditor.EditorTypeName = "SpinEdit" AndAlso IsNumeric(e.OriginalValues(EG))) Then
                        GV_List.ActiveEditor.Properties.EditValueChangedFiringMode = EditValueChangedFiringMode.Buffered 'Edw ginetai TRIGGER to event Columns_ValueChanged
                        GV_List.ActiveEditor.EditValue = e.OriginalValues(EG)
                    End If
                End If
                e.Cancel = True
                ' Moves one visible column to the right for the next value.
                GV_List.FocusedColumn = GV_List.GetVisibleColumn(GV_List.FocusedColumn.VisibleIndex + 1)
            Next EG
        Catch ex As Exception
            ' Inner exception details are appended when present.
            Dim FormattedException = ex.Message & " " & If(ex.InnerException IsNot Nothing, ex.InnerException.ToString, "")
            XtraMessageBox.Show("Μη Αναμενόμενο Σφάλμα (GV_List_ClipboardRowPasting)." & ControlChars.NewLine &
                                "Σφάλμα: " & FormattedException, "Μήνυμα Σφάλματος",
                MessageBoxButtons.OK, MessageBoxIcon.Error)
        Finally
            If Sort_Held Then GV_List.EndSort()
            ' Every pass is counted, failed ones too, so the closing check is still reached. When
            ' the count equals DataRowCount, the paste is done: the lists are cleared and the wait
            ' form is closed.
            Custom_Paste_Perasmata += 1
            Paste_First_Row += 1
            If Custom_Paste_Perasmata = e.DataRowCount Then
                Custom_Paste_Perasmata = 0
                Paste_List_Rows.Clear()
                Paste_List_Cols.Clear()
                If SplashScreenManager1.IsSplashFormVisible Then SplashScreenManager1.CloseWaitForm()
            End If
        End Try
    End Sub

End Class
