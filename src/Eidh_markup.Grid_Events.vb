' Handles GV_List grid events: it colours cells, filters rows, pastes clipboard text cell by cell
' through the active editor, builds the right-click menus, records a cell's value before an edit
' and checks edited values against numeric limits. The paste logic spans several
' ClipboardRowPasting calls, one per clipboard row, and they share state through
' Custom_Paste_Perasmata, Paste_Cells, Paste_List_Rows, Paste_List_Cols and Paste_First_Row.
' KeyDown resets that state before a paste begins. The first pass captures the selection, and the
' pass whose count reaches DataRowCount clears it. Cells are matched between handlers by the "ΜΚ"
' cell value joined to a field name with "[[]]".
Imports DevExpress.Utils.Menu
Imports DevExpress.XtraEditors
Imports DevExpress.XtraEditors.Repository
Imports DevExpress.XtraGrid
Imports DevExpress.XtraGrid.Columns
Imports DevExpress.XtraGrid.Localization
Imports DevExpress.XtraGrid.Views.Base
Imports DevExpress.XtraGrid.Views.Grid

Partial Public Class Eidh_markup
    Inherits DevExpress.XtraEditors.XtraForm

    ''' <summary>
    ''' Culture decimal separator, read once per form instance. ValidatingEditor uses it to turn a
    ''' typed "." into the local separator before CDec, so under a "," culture "12.5" becomes "12,5"
    ''' and parses as 12.5.
    ''' </summary>
    Private ReadOnly Data_SEP_Decimal As String = Globalization.CultureInfo.CurrentCulture.NumberFormat.NumberDecimalSeparator

#Region "GridView Event Handlers & Filter"
    ''' <summary>
    ''' Styles are applied in order and later steps override earlier ones. Read-only cells turn grey
    ''' while editing is on, then editable cells whose key is in Fr_dictionary turn pink, then the
    ''' new-price columns turn coral when they differ from the current price. Selection colours are
    ''' applied last. Any exception, such as CDec on an empty cell, is swallowed and keeps whatever
    ''' styling was set before it.
    ''' </summary>
    Private Sub GV_List_RowCellStyle(sender As Object, e As DevExpress.XtraGrid.Views.Grid.RowCellStyleEventArgs) Handles GV_List.RowCellStyle
        Try
            ' Negative handles are not data rows, so there is no "ΜΚ" value to read.
            If e.RowHandle < 0 Then Exit Sub
            If Not e.Column.Visible Then Exit Sub
            If CHK_Enable_Edit.Checked AndAlso e.Column.ReadOnly Then
                e.Appearance.BackColor = Color.LightGray
            End If
            Dim fld_name As String = e.Column.FieldName.ToString()
            If Not e.Column.ReadOnly Then
                ' The key has the same shape as the one the context menu checks for its undo item,
                ' e.g. ΜΚ "1001" and field "Τιμή Λιανικής" give "1001[[]]Τιμή Λιανικής".
                Dim search_key As String = GV_List.GetRowCellValue(e.RowHandle, "ΜΚ").ToString & "[[]]" & fld_name
                If Fr_dictionary.ContainsKey(search_key) Then
                    e.Appearance.BackColor = Color.HotPink
                End If
            Else
                Select Case fld_name
                    Case "Νέα Τιμή Λιανικής"
                        ' Compares the new price with the current one on the same row, e.g. 10.50
                        ' against 10.00 colours the cell, while equal values leave it unchanged.
                        If CDec(e.CellValue) <> CDec(GV_List.GetRowCellValue(e.RowHandle, "Τιμή Λιανικής")) Then
                            e.Appearance.BackColor = Color.Coral
                        End If
                    Case "Νέα Τιμή Χονδρικής"
                        If CDec(e.CellValue) <> CDec(GV_List.GetRowCellValue(e.RowHandle, "Τιμή Χονδρικής")) Then
                            e.Appearance.BackColor = Color.Coral
                        End If
                    Case "Νέα Τιμή Υπερχονδρικής"
                        If CDec(e.CellValue) <> CDec(GV_List.GetRowCellValue(e.RowHandle, "Τιμή Υπερχονδρικής")) Then
                            e.Appearance.BackColor = Color.Coral
                        End If
                End Select
            End If
            ' This runs last so that a selected cell shows the selection colours over any pink or
            ' coral highlight.
            If GV_List.IsCellSelected(e.RowHandle, e.Column) Then
                e.Appearance.Assign(GV_List.PaintAppearance.SelectedRow)
            End If
        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>
    ''' Returns without setting Handled while the find panel filters by text or the row-filter
    ''' checkbox is on, which leaves visibility to the grid's own filtering. Otherwise Handled =
    ''' True makes the grid use e.Visible. That means all rows when CHK_Show_Changed is off, or only
    ''' rows whose "ΜΚ" is in Fr_Row_Filter_List when it is on.
    ''' </summary>
    Private Sub GV_List_CustomRowFilter(sender As Object, e As DevExpress.XtraGrid.Views.Base.RowFilterEventArgs) Handles GV_List.CustomRowFilter
        If (GV_List.OptionsFind.Behavior = DevExpress.XtraEditors.FindPanelBehavior.Filter AndAlso GV_List.FindFilterText <> "") Or Chk_Show_Row_Filters.Checked Then Exit Sub
        Try
            If Not CHK_Show_Changed.Checked Then
                e.Visible = True
            Else
                ' A row with no "ΜΚ" value keeps the visibility the event supplied, but it is
                ' still marked handled.
                If GV_List.GetListSourceRowCellValue(e.ListSourceRow, "ΜΚ") IsNot Nothing Then
                    Dim mk_no As String = GV_List.GetListSourceRowCellValue(e.ListSourceRow, "ΜΚ").ToString
                    If Fr_Row_Filter_List.Contains(mk_no) Then
                        e.Visible = True
                    Else
                        e.Visible = False
                    End If
                End If
            End If
            e.Handled = True
        Catch ex As Exception
            XtraMessageBox.Show("Μη Αναμενόμενο Σφάλμα (GV_List_CustomRowFilter)." & ControlChars.NewLine & "Σφάλμα: " & ex.Message & " " & If(ex.InnerException IsNot Nothing, ex.InnerException.ToString, ""), "Μήνυμα Σφάλματος", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

    ''' <summary>
    ''' Any key press on the grid resets the paste state, so the next ClipboardRowPasting call acts
    ''' as the first pass and takes a fresh copy of the selection.
    ''' </summary>
    Private Sub GV_List_KeyDown(sender As Object, e As KeyEventArgs) Handles GV_List.KeyDown
        Custom_Paste_Perasmata = 0
        Paste_List_Rows.Clear()
        Paste_List_Cols.Clear()
    End Sub

    ''' <summary>
    ''' Two modes. A single clipboard value (one row, one column) is written into every selected
    ''' cell. Anything larger is written as a block that starts at the first selected cell, one
    ''' clipboard row per call. Values go through ShowEditor and ActiveEditor, so editor rules
    ''' apply, and e.Cancel stops the grid's own paste.
    ''' </summary>
    Private Sub GV_List_ClipboardRowPasting(sender As Object, e As ClipboardRowPastingEventArgs) Handles GV_List.ClipboardRowPasting
        Try
            ' Only block pastes suspend sorting. The matching EndSort runs on the final pass,
            ' where the same condition is checked again.
            If Custom_Paste_Perasmata = 0 AndAlso Not (e.DataRowCount = 1 And e.OriginalValues.Count = 1) Then GV_List.BeginSort()
            If Custom_Paste_Perasmata = 0 Then
                If SplashScreenManager1.IsSplashFormVisible = False Then SplashScreenManager1.ShowWaitForm()
                SplashScreenManager1.SetWaitFormDescription("Επικόλληση τιμών σε εξέλιξη...")
                ' The selection is captured on the first pass only. Rows are recorded by their
                ' "ΜΚ" value rather than by handle, because in single-value mode sorting stays
                ' active and rows can move after each RefreshData.
                Paste_Cells = GV_List.GetSelectedCells
                For i As Integer = 0 To Paste_Cells.Count - 1
                    Paste_List_Rows.Add(GV_List.GetRowCellValue(Paste_Cells(i).RowHandle, GV_List.Columns("ΜΚ")).ToString)
                    Paste_List_Cols.Add(Paste_Cells(i).Column.ToString)
                Next
                ' Block pastes write each clipboard row to this handle. The Finally block raises
                ' it by one per pass, so pass n lands on the first selected row plus n.
                Paste_First_Row = Paste_Cells(0).RowHandle
            End If

            If e.DataRowCount = 1 And e.OriginalValues.Count = 1 Then
                ' Walks the recorded cells from last to first. It finds each row again by the
                ' display text of "ΜΚ", searching from row 0, and skips it when the result is -1.
                For i As Integer = Paste_List_Rows.Count - 1 To 0 Step -1
                    Dim RowFocus As Integer = GV_List.LocateByDisplayText(0, GV_List.Columns("ΜΚ"), Paste_List_Rows(i).ToString)
                    If RowFocus > -1 Then
                        GV_List.FocusedColumn = GV_List.Columns(Paste_List_Cols(i).ToString)
                        GV_List.FocusedRowHandle = RowFocus
                        GV_List.ShowEditor()
                        If GV_List.ActiveEditor IsNot Nothing Then
                            ' A spin editor gets nothing when the text is not numeric, so that
                            ' cell keeps its value and the loop moves on.
                            If GV_List.ActiveEditor.EditorTypeName = "SpinEdit" AndAlso Not IsNumeric(e.OriginalValues(0)) Then
                                'do not Paste Anything if the above condition is satisfied
                            Else
                                GV_List.ActiveEditor.Properties.EditValueChangedFiringMode = DevExpress.XtraEditors.Controls.EditValueChangedFiringMode.Default
                                GV_List.ActiveEditor.EditValue = e.OriginalValues(0).ToString
                            End If
                        End If
                        GV_List.RefreshData()
                    End If
                Next
                ' Cancelling the row stops the grid from pasting the same value again through its
                ' default behaviour.
                e.Cancel = True
            Else
                GV_List.MakeRowVisible(Paste_First_Row)
                ' Sorting is held off from the first clipboard row until the last, so rows do not
                ' move under Paste_First_Row in the middle of the paste.
                GV_List.FocusedColumn = GV_List.Columns(Paste_Cells(0).Column.AbsoluteIndex)
                GV_List.FocusedRowHandle = Paste_First_Row
                ' Values of one clipboard row go into consecutive visible columns. When the last
                ' visible column is reached, the remaining values are dropped. For example, three
                ' values starting at the second-to-last column write two.
                For j As Integer = 0 To e.OriginalValues.Count - 1
                    GV_List.ShowEditor()
                    If GV_List.ActiveEditor IsNot Nothing Then
                        If GV_List.ActiveEditor.EditorTypeName = "SpinEdit" AndAlso Not IsNumeric(e.OriginalValues(j)) Then
                            'do not Paste Anything if the above condition is satisfied
                        Else
                            GV_List.ActiveEditor.Properties.EditValueChangedFiringMode = DevExpress.XtraEditors.Controls.EditValueChangedFiringMode.Default
                            GV_List.ActiveEditor.EditValue = e.OriginalValues(j)
                        End If
                    End If
                    e.Cancel = True
                    Dim next_col As GridColumn = GV_List.GetVisibleColumn(GV_List.FocusedColumn.VisibleIndex + 1)
                    If next_col Is Nothing Then Exit For
                    GV_List.FocusedColumn = next_col
                Next
            End If
        Catch ex As Exception
            XtraMessageBox.Show("Μη Αναμενόμενο Σφάλμα (GV_List_ClipboardRowPasting)." & ControlChars.NewLine & "Σφάλμα: " & ex.Message & " " & If(ex.InnerException IsNot Nothing, ex.InnerException.ToString, ""), "Μήνυμα Σφάλματος", MessageBoxButtons.OK, MessageBoxIcon.Error)
        Finally
            ' Runs even after an error, so the pass count still reaches DataRowCount and the
            ' cleanup below happens.
            Custom_Paste_Perasmata += 1
            Paste_First_Row += 1

            ' With 3 clipboard rows the third call brings the count to 3. It then restores
            ' sorting, clears the recorded cells and closes the wait form.
            If Custom_Paste_Perasmata = e.DataRowCount Then
                Custom_Paste_Perasmata = 0
                If Not (e.DataRowCount = 1 And e.OriginalValues.Count = 1) Then GV_List.EndSort()    'Enable Grid SortIng Again
                Paste_List_Rows.Clear()
                Paste_List_Cols.Clear()
                If SplashScreenManager1.IsSplashFormVisible = True Then SplashScreenManager1.CloseWaitForm()
            End If
        End Try
    End Sub

    ''' <summary>
    ''' The row menu applies only to a data cell and replaces the default items. Copy items are
    ''' always added. Editing items need editing enabled and a column with a Tag set. The inline
    ''' editor, undo and clear items also need the selection to span exactly one column and the
    ''' clicked column to be in the listed set. Undo and clear carry a CellInfo tag with the row
    ''' handle, field name and "ΜΚ" for their handlers.
    ''' </summary>
    Private Sub GV_List_PopupMenuShowing(sender As Object, e As PopupMenuShowingEventArgs) Handles GV_List.PopupMenuShowing
        Try
            If e.MenuType = GridMenuType.Row AndAlso e.HitInfo.Column IsNot Nothing AndAlso e.HitInfo.RowHandle > -1 Then   'Show Menu Only for grid cell clicking
                e.Menu.Items.Clear()
                Dim cells() As GridCell = GV_List.GetSelectedCells  'check If only ONE Column is Selected
                Dim distinct_col_list As New List(Of String)
                For i As Integer = 0 To cells.Count - 1
                    distinct_col_list.Add(cells(i).Column.FieldName.ToString)
                Next
                ' The count of distinct field names tells whether the selection covers one column
                ' or several.
                distinct_col_list = distinct_col_list.Distinct.ToList

                'check GridColumn Copy Behavior
                e.Menu.Items.Add(New DXMenuCheckItem("Ενεργοποίηση Κεφαλίδων", Copy_Headers_Enabled, My.Resources.grid_16x16, AddressOf OnHeaders_Enabled_ItemCheck))

                e.Menu.Items.Add(New DXMenuItem("Αντιγραφή", AddressOf OnCopy_PainText_ItemClick, My.Resources.copy_16x16))
                e.Menu.Items.Add(New DXMenuItem("Αντιγραφή (Formated)", AddressOf OnCopy_Formated_ItemClick, My.Resources.copy_16x16))
                If CHK_Enable_Edit.Checked AndAlso e.HitInfo.Column.Tag IsNot Nothing Then
                    ' Paste is added even when the clipboard holds no text, but it is then
                    ' disabled.
                    e.Menu.Items.Add(New DXMenuItem("Επικόλληση", AddressOf OnPaste_Text_ItemClick, My.Resources.paste_16x16) With {.BeginGroup = True, .Enabled = Clipboard.ContainsText})
                    If distinct_col_list.Count = 1 AndAlso {"Τιμή Κόστους (Συμφωνημένη Τιμή Αγοράς)", "Τιμή Αγοράς", "Τιμή Υπερχονδρικής", "Τιμή Χονδρικής", "Τιμή Λιανικής", "Markup Λιανικής", "Markup Χονδρικής", "Markup Υπερχονδρικής", "Υπολογισμός Τιμών από Markup"}.Contains(e.HitInfo.Column.ToString) Then
                        'Show INPUT CHECKEDIT for Flag Columns
                        Dim editor_type As String
                        If distinct_col_list.Count = 1 Then
                            editor_type = GV_List.FocusedColumn.RealColumnEdit.EditorTypeName
                            ' Checkbox columns get Right_Click_LUE_True_False as the menu editor;
                            ' every other column reuses the focused column's own repository
                            ' editor.
                            If editor_type = "CheckEdit" Then
                                e.Menu.Items.Add(New DXEditMenuItem("", Right_Click_LUE_True_False, New EventHandler(AddressOf OnREPEdit_ValueChanged), My.Resources.insertcolumns_16x16, Nothing, 100, 0) With {.BeginGroup = True})
                            Else
                                e.Menu.Items.Add(New DXEditMenuItem("", GV_List.FocusedColumn.RealColumnEdit, New EventHandler(AddressOf OnREPEdit_ValueChanged), My.Resources.insertcolumns_16x16, Nothing, 100, 0) With {.BeginGroup = True})
                            End If
                        End If

                        'Show Undo for Values Changes
                        e.Menu.Items.Add(New DXMenuItem("Επαναφορά Αρχικών Τιμών", AddressOf GV_List_Undo_Value_Change, My.Resources.undo_16x16) With {.Tag = New CellInfo(e.HitInfo.RowHandle, e.HitInfo.Column.FieldName.ToString, GV_List.GetRowCellValue(e.HitInfo.RowHandle, "ΜΚ").ToString), .BeginGroup = {"Συνοπτική Περιγραφή Gr"}.Contains(e.HitInfo.Column.ToString) Or distinct_col_list.Count > 1, .Enabled = Fr_dictionary.ContainsKey(GV_List.GetRowCellValue(e.HitInfo.RowHandle, "ΜΚ").ToString & "[[]]" & e.HitInfo.Column.FieldName.ToString)})
                        Dim chk_vat_state As Boolean = False
                        ' "Υπολογισμός Τιμών από Markup" is the one listed column left out here,
                        ' so its clear item is shown but disabled.
                        If {"Τιμή Κόστους (Συμφωνημένη Τιμή Αγοράς)", "Τιμή Αγοράς", "Τιμή Υπερχονδρικής", "Τιμή Χονδρικής", "Τιμή Λιανικής", "Markup Λιανικής", "Markup Χονδρικής", "Markup Υπερχονδρικής"}.Contains(e.HitInfo.Column.ToString) Then
                            chk_vat_state = True
                        End If
                        e.Menu.Items.Add(New DXMenuItem("Αφαίρεση Τιμών", AddressOf GV_List_Value_To_Zero, My.Resources.delete_16x16) With {.Tag = New CellInfo(e.HitInfo.RowHandle, e.HitInfo.Column.FieldName.ToString, GV_List.GetRowCellValue(e.HitInfo.RowHandle, "ΜΚ").ToString), .Enabled = chk_vat_state})
                    End If
                End If
                ' Informational entry with no click handler, showing how many cells are selected.
                e.Menu.Items.Add(New DXMenuItem("Επιλεγμένα Κελιά: " + cells.Count().ToString) With {.BeginGroup = True})
            End If

            ' The header menu keeps its built-in items except the three removed by GridStringId.
            If e.MenuType = GridMenuType.Column Then
                e.Menu.Remove(CType(79, GridStringId))
                e.Menu.Remove(CType(96, GridStringId))
                e.Menu.Remove(CType(95, GridStringId))
            End If
        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>
    ''' Stores the value before the change both as a raw string and as formatted text. Numeric
    ''' columns use the column's format string, e.g. 1234.5 with "N2" becomes "1,234.50" under an
    ''' English culture. Other columns use the grid's display text for that value.
    ''' </summary>
    Private Sub GV_List_CellValueChanging(sender As Object, e As CellValueChangedEventArgs) Handles GV_List.CellValueChanging
        'Add Tooltip ONLY at Int or Decimal Columns to show Original Value before Edit with comma Separator
        If e.RowHandle >= 0 Then
            Select Case e.Column.DisplayFormat.FormatType
                Case DevExpress.Utils.FormatType.Numeric
                    Old_Cell_Value = GV_List.GetRowCellValue(e.RowHandle, e.Column.FieldName).ToString
                    Old_Cell_Value_Formated = Format(GV_List.GetRowCellValue(e.RowHandle, e.Column.FieldName), e.Column.DisplayFormat.FormatString)
                Case Else
                    Old_Cell_Value = GV_List.GetRowCellValue(e.RowHandle, e.Column.FieldName).ToString
                    Old_Cell_Value_Formated = GV_List.GetDisplayTextByColumnValue(e.Column, Old_Cell_Value).ToString
            End Select
        End If
    End Sub

    Private Sub GV_List_ValidatingEditor(sender As Object, e As DevExpress.XtraEditors.Controls.BaseContainerValidateEditorEventArgs) Handles GV_List.ValidatingEditor
        ' A one-shot skip: the flag is cleared when used, so only the next validation is bypassed.
        If No_Need_To_Validate Then
            No_Need_To_Validate = False
            Exit Sub  'Bas Grid Validating Events
        End If

        Dim da_cancel As Boolean = False
        Dim current_view As ColumnView = sender
        Dim focused_column As GridColumn
        ' The edit-form variant of the event carries its own column; inline editing uses the
        ' view's focused column.
        Dim ev As EditFormValidateEditorEventArgs = TryCast(e, EditFormValidateEditorEventArgs)
        If ev IsNot Nothing Then
            focused_column = ev.Column
        Else
            focused_column = current_view.FocusedColumn
        End If
        If current_view.FocusedRowHandle >= 0 Then
            ' The editor has already rejected the value, so only its error text is reported,
            ' falling back to the active editor's text when the event has none.
            If Not e.Valid Then
                If e.ErrorText = "" Then e.ErrorText = GV_List.ActiveEditor.ErrorText
                Fr_Error_Alert("Λανθασμένη Τιμή", focused_column.FieldName, e.ErrorText)
            Else
                'Check Price to prevent exceed Database values decimal place
                Try
                    Select Case focused_column.FieldName
                        ' Prices and the sort number allow at most 999999999.99. Only the upper
                        ' limit is checked, so negative values pass.
                        Case "Τιμή Κόστους (Συμφωνημένη Τιμή Αγοράς)", "Τιμή Αγοράς", "Τιμή Υπερχονδρικής", "Τιμή Χονδρικής", "Τιμή Λιανικής", "Αριθμός 1 (Ταξινόμηση B2B)"
                            If IsNumeric(e.Value.ToString) Then
                                Dim num_value As Double = CDec(e.Value.ToString.Replace(".", Data_SEP_Decimal))
                                Dim max_value As Double = 999999999.99
                                If num_value > max_value Then
                                    da_cancel = True
                                    e.ErrorText = "Η μέγιστη επιτρεπτή τιμή του πεδίου είναι [" & max_value.ToString("N2") & "]"
                                End If
                            Else
                                da_cancel = True
                                e.ErrorText = "Μη επιτρεπτή τιμή." & vbNewLine & "Το πεδίο υποστηρίζει μόνο αριθμητικές τιμές (DataBase Restrictions)."
                            End If
                        ' Markups allow at most 999.99, e.g. 1000 is rejected with the message
                        ' showing [999.99].
                        Case "Markup Λιανικής", "Markup Χονδρικής", "Markup Υπερχονδρικής"
                            If IsNumeric(e.Value.ToString) Then
                                Dim num_value As Double = CDec(e.Value.ToString.Replace(".", Data_SEP_Decimal))
                                Dim max_value As Double = 999.99
                                If num_value > max_value Then
                                    da_cancel = True
                                    e.ErrorText = "Η μέγιστη επιτρεπτή τιμή του πεδίου είναι [" & max_value.ToString("N2") & "]"
                                End If
                            Else
                                da_cancel = True
                                e.ErrorText = "Μη επιτρεπτή τιμή." & vbNewLine & "Το πεδίο υποστηρίζει μόνο αριθμητικές τιμές (DataBase Restrictions)."
                            End If
                        Case "Υπολογισμός Τιμών από Markup"
                            ' Compares text exactly, so only "0" or "1" pass and values such as
                            ' "1.0" are rejected.
                            If e.Value.ToString <> "0" And e.Value.ToString <> "1" Then
                                da_cancel = True
                                e.ErrorText = "Μη επιτρεπτή τιμή." & vbNewLine & "Οι τιμές πρέπει να είναι [0] ή [1]."
                            End If
                    End Select
                    ' Setting Valid to False keeps the editor open with the message, which is also
                    ' reported through Fr_Error_Alert with the field name.
                    If da_cancel Then
                        e.Valid = False
                        If e.ErrorText = "" Then e.ErrorText = "Μη επιτρεπτή τιμή"
                        Fr_Error_Alert("Λανθασμένη Τιμή", focused_column.FieldName, e.ErrorText)
                    End If
                Catch ex As Exception
                    ' Any failure during the checks, such as a null e.Value, marks the value
                    ' invalid with a generic message.
                    e.Valid = False
                    e.ErrorText = "Άγνωστο Σφάλμα (Cell Validation Error)"
                    Fr_Error_Alert("Λανθασμένη Τιμή", focused_column.FieldName, e.ErrorText)
                End Try
            End If
        End If
    End Sub
#End Region

End Class
