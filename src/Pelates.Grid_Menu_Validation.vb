' Builds the right-click menus for the GV_List grid and checks each edited cell value before the
' grid accepts it. The row menu offers a report, a header toggle and three copy modes. When
' editing is enabled and the clicked column has a Tag, it also offers paste, an inline bulk-edit
' editor, undo and clear actions, while the column-header menu loses three group-panel commands.
' CellValueChanging stores the cell's previous raw and formatted text in form-level fields for
' other handlers to read. ValidatingEditor checks the new value by field name, turns typed lookup
' text into codes and reports each rejection through Fr_Error_Alert.
Imports DevExpress.Data
Imports DevExpress.Utils
Imports DevExpress.Utils.Menu
Imports DevExpress.XtraBars
Imports DevExpress.XtraEditors
Imports DevExpress.XtraEditors.Repository
Imports DevExpress.XtraGrid
Imports DevExpress.XtraGrid.Columns
Imports DevExpress.XtraGrid.Localization
Imports DevExpress.XtraGrid.Menu
Imports DevExpress.XtraGrid.Views.Base
Imports DevExpress.XtraGrid.Views.BandedGrid
Imports DevExpress.XtraGrid.Views.Grid

Partial Public Class Pelates
    Inherits DevExpress.XtraEditors.XtraForm


    Private Sub GV_List_PopupMenuShowing(sender As Object, e As PopupMenuShowingEventArgs) Handles GV_List.PopupMenuShowing
        Try
            ' Only right-clicks on a data cell are handled, because group rows have negative
            ' handles. The grid's default row items are cleared so the menu is built entirely
            ' here.
            If e.MenuType = GridMenuType.Row AndAlso e.HitInfo.Column IsNot Nothing AndAlso e.HitInfo.RowHandle > -1 Then
                DirectCast(e.Menu, DXSubMenuItem).Items.Clear()
                ' Selected cells can span several columns, so their field names are reduced to a
                ' distinct list. For example, three selected cells in "Email" give RC_Columns =
                ' {"Email"}, a count of 1, which later allows the inline editor.
                Dim RC() As GridCell = GV_List.GetSelectedCells
                Dim RC_Columns As New List(Of String)
                For i = 0 To RC.Count - 1
                    RC_Columns.Add(RC(i).Column.FieldName.ToString)
                Next
                RC_Columns = RC_Columns.Distinct.ToList


                Dim D1 As New DXSubMenuItem("Αναφορές")
                D1.Items.Add(New DXMenuItem("Οικονομική Καρτέλα", AddressOf Anafores_Oikonomikh_Kartela, My.Resources.currency_16x16))
                DirectCast(e.Menu, DXSubMenuItem).Items.Add(D1)

                ' The check item shows the current Copy_Headers_Enabled value, and
                ' OnHeaders_Enabled_ItemCheck receives the toggle.
                DirectCast(e.Menu, DXSubMenuItem).Items.Add(New DXMenuCheckItem("Ενεργοποίηση Κεφαλίδων", Copy_Headers_Enabled, My.Resources.grid_16x16, AddressOf OnHeaders_Enabled_ItemCheck) With {.BeginGroup = True})

                DirectCast(e.Menu, DXSubMenuItem).Items.Add(New DXMenuItem("Αντιγραφή", AddressOf OnCopy_PainText_ItemClick, My.Resources.copy_16x16))
                DirectCast(e.Menu, DXSubMenuItem).Items.Add(New DXMenuItem("Αντιγραφή (Formated)", AddressOf OnCopy_Formated_ItemClick, My.Resources.copy_16x16))
                DirectCast(e.Menu, DXSubMenuItem).Items.Add(New DXMenuItem("Αντιγραφή (Rtf)", AddressOf OnCopy_RTFText_ItemClick, My.Resources.copy_16x16))

                ' Editing items appear only while CHK_Enable_Edit is checked and the clicked
                ' column carries a Tag. Every other case gets only the report, header and copy
                ' items.
                If CHK_Enable_Edit.Checked = True Then
                    If e.HitInfo.Column.Tag IsNot Nothing Then
                        ' Paste is shown but disabled when the clipboard holds no text, so the
                        ' menu layout stays the same.
                        DirectCast(e.Menu, DXSubMenuItem).Items.Add(New DXMenuItem("Επικόλληση", AddressOf OnPaste_Text_ItemClick, My.Resources.paste_16x16) With {.BeginGroup = True, .Enabled = Clipboard.ContainsText})
                        ' The inline editor is offered only when every selected cell belongs to
                        ' one column, since it is built from a single column's repository item.
                        If RC_Columns.Count = 1 Then
                            ' The column's string form must match one of these names. Columns
                            ' outside the list get neither the editor nor the undo and clear
                            ' items.
                            If {"Ενεργός", "Επωνυμία", "Διακριτικό", "Επώνυμο", "Όνομα", "Επάγγελμα", "Α.Φ.Μ", "Δ.Ο.Υ", "Διεύθυνση", "Τ.Κ", "Περιοχή", "Τηλέφωνο 1", "Τηλέφωνο 2", "Email", "Τιμοκατάλογος", "Τρόπος Είσπραξης", "Όριο Πίστωσης", "Κατηγορία 1", "Κατηγορία 2"}.Contains(e.HitInfo.Column.ToString) Then
                                ' The editor type is read from the focused column's
                                ' RealColumnEdit, not from the hit column.
                                Dim Pedio_Value_Type As String = GV_List.FocusedColumn.RealColumnEdit.EditorTypeName
                                ' Check-box columns use the shared Right_Click_LUE_True_False item
                                ' instead of the column's own check editor. Other columns reuse
                                ' their real editor, so lookups keep their list.
                                If Pedio_Value_Type = "CheckEdit" Then
                                    DirectCast(e.Menu, DXSubMenuItem).Items.Add(New DXEditMenuItem("", Right_Click_LUE_True_False, AddressOf OnREPEdit_ValueChanged, My.Resources.insertcolumns_16x16) With {.BeginGroup = True})
                                Else
                                    DirectCast(e.Menu, DXSubMenuItem).Items.Add(New DXEditMenuItem("", GV_List.FocusedColumn.RealColumnEdit, AddressOf OnREPEdit_ValueChanged, My.Resources.insertcolumns_16x16) With {.BeginGroup = True})
                                End If
                            End If
                        End If
                        If {"Ενεργός", "Επωνυμία", "Διακριτικό", "Επώνυμο", "Όνομα", "Επάγγελμα", "Α.Φ.Μ", "Δ.Ο.Υ", "Διεύθυνση", "Τ.Κ", "Περιοχή", "Τηλέφωνο 1", "Τηλέφωνο 2", "Email", "Τιμοκατάλογος", "Τρόπος Είσπραξης", "Όριο Πίστωσης", "Κατηγορία 1", "Κατηγορία 2"}.Contains(e.HitInfo.Column.ToString) Then
                            ' The Tag carries the row handle, the field name and the row's
                            ' "Κωδικός" value for the undo handler. The item is enabled only when
                            ' Fr_dictionary has the key code & "[[]]" & field, e.g.
                            ' "105[[]]Email". It starts a group only with several columns
                            ' selected, because with one column the editor item above already did.
                            DirectCast(e.Menu, DXSubMenuItem).Items.Add(New DXMenuItem("Επαναφορά Αρχικών Τιμών", AddressOf GV_List_Undo_Value_Change, My.Resources.undo_16x16) With {.Tag = New CellInfo(e.HitInfo.RowHandle, e.HitInfo.Column.FieldName.ToString, GV_List.GetRowCellValue(e.HitInfo.RowHandle, "Κωδικός").ToString), .BeginGroup = (RC_Columns.Count > 1), .Enabled = Fr_dictionary.ContainsKey(GV_List.GetRowCellValue(e.HitInfo.RowHandle, "Κωδικός").ToString & "[[]]" & e.HitInfo.Column.FieldName.ToString)})
                            Dim Disable_Value_To_Zero As Boolean = False
                            ' Clearing is enabled only for these free-text fields. Lookups, Α.Φ.Μ,
                            ' Ενεργός and Όριο Πίστωσης keep the item visible but disabled.
                            If {"Διακριτικό", "Επώνυμο", "Όνομα", "Επάγγελμα", "Τηλέφωνο 1", "Τηλέφωνο 2", "ΦΑΞ", "Email", "Κατηγορία 1", "Κατηγορία 2"}.Contains(e.HitInfo.Column.ToString) Then Disable_Value_To_Zero = True

                            DirectCast(e.Menu, DXSubMenuItem).Items.Add(New DXMenuItem("Αφαίρεση Τιμών", AddressOf GV_List_Value_To_Zero, My.Resources.delete_16x16) With {.Tag = New CellInfo(e.HitInfo.RowHandle, e.HitInfo.Column.FieldName.ToString, GV_List.GetRowCellValue(e.HitInfo.RowHandle, "Κωδικός").ToString), .Enabled = Disable_Value_To_Zero})
                        End If
                    End If
                End If
                ' An information-only item with no handler; its count covers selected cells across
                ' all columns.
                DirectCast(e.Menu, DXSubMenuItem).Items.Add(New DXMenuItem("Επιλεγμένα Κελιά: " & RC.Count.ToString) With {.BeginGroup = True})
            End If

            ' For column headers, the clear-grouping, column-customization and full-collapse
            ' commands are removed from the default menu.
            If e.MenuType = GridMenuType.Column Then
                e.Menu.Remove(GridStringId.MenuGroupPanelClear)
                e.Menu.Remove(GridStringId.MenuGroupPanelColumnCustomization)
                e.Menu.Remove(GridStringId.MenuGroupPanelFullCollapse)
            End If
        Catch ex As Exception
        End Try
    End Sub


    ''' <summary>
    ''' Snapshots the value before the edit lands, so later code can compare or restore it. Negative
    ''' row handles, such as the new-item row, are skipped and leave the previous snapshot in place.
    ''' </summary>
    Private Sub GV_List_CellValueChanging(sender As Object, e As CellValueChangedEventArgs) Handles GV_List.CellValueChanging
        If e.RowHandle >= 0 Then
            Select Case e.Column.DisplayFormat.FormatType
                ' Numeric columns are formatted with VB Format and the column's format string,
                ' e.g. 1234.5 with "N2" gives the grouped two-decimal text of the current culture.
                Case FormatType.Numeric
                    Old_Cell_Value = GV_List.GetRowCellValue(e.RowHandle, e.Column.FieldName).ToString
                    Old_Cell_Value_Formated = Format(GV_List.GetRowCellValue(e.RowHandle, e.Column.FieldName), e.Column.DisplayFormat.FormatString)
                Case Else
                    ' Other columns go through GetDisplayTextByColumnValue, which for lookup
                    ' columns turns the stored code into the text the user sees.
                    Old_Cell_Value = GV_List.GetRowCellValue(e.RowHandle, e.Column.FieldName).ToString
                    Old_Cell_Value_Formated = GV_List.GetDisplayTextByColumnValue(e.Column, Old_Cell_Value).ToString
            End Select
        End If
    End Sub

    Private Sub GV_List_ValidatingEditor(sender As Object, e As DevExpress.XtraEditors.Controls.BaseContainerValidateEditorEventArgs) Handles GV_List.ValidatingEditor
        ' The flag is a one-shot bypass. It is reset here, so only the next validation is skipped.
        If No_Need_To_Validate = True Then
            No_Need_To_Validate = False
            Exit Sub
        End If

        Dim Has_Error As Boolean = False
        Dim ColumnView_Send As ColumnView = Nothing
        Dim Column_Definition As GridColumn = Nothing

        ColumnView_Send = DirectCast(sender, ColumnView)
        ' Edit-form validation supplies its column in the event args. In-place editing falls back
        ' to the focused column.
        Column_Definition = TryCast(e, EditFormValidateEditorEventArgs)?.Column
        If Column_Definition Is Nothing Then
            Column_Definition = ColumnView_Send.FocusedColumn
        End If

        ' Only real data rows are checked; a negative focused handle lets the value through
        ' untouched.
        If ColumnView_Send.FocusedRowHandle >= 0 Then
            ' The editor already rejected the value, e.g. through its own mask or parsing. The
            ' args' text is used if present, otherwise the active editor's, and e.Valid stays
            ' False.
            If e.Valid = False Then
                If e.ErrorText = "" Then
                    e.ErrorText = GV_List.ActiveEditor.ErrorText
                End If
                Fr_Error_Alert("Λανθασμένη Τιμή", Column_Definition.FieldName, e.ErrorText)
            Else
                Try
                    Select Case Column_Definition.FieldName
                        ' Tax-number checksum for exactly 9 numeric characters. The first eight
                        ' digits are weighted by powers of two from the right (index 7 ×2 up to
                        ' index 0 ×256), the sum is taken mod 11 with 10 counted as 0, and the
                        ' result must equal the ninth digit. For "123456783", the sum is
                        ' 256+256+192+128+80+48+28+16=1004, and 1004 mod 11 is 3, so it passes.
                        Case "Α.Φ.Μ"
                            Dim Cell_Value_Checked As Boolean = False
                            If e.Value.ToString.Length = 9 And IsNumeric(e.Value.ToString) Then
                                Dim Total_Value As Integer = 0
                                Dim Total_Multiply As Integer = 2
                                For i = e.Value.ToString.Length - 2 To 0 Step -1
                                    Total_Value = Total_Value + CInt(e.Value.ToString.Substring(i, 1)) * Total_Multiply
                                    Total_Multiply = Total_Multiply * 2
                                Next
                                Dim Remainder_of_11 As Integer = Total_Value Mod 11
                                If Remainder_of_11 = 10 Then Remainder_of_11 = 0


                                If Remainder_of_11 = CInt(e.Value.ToString.Substring(8, 1)) Then
                                    Cell_Value_Checked = True
                                End If
                            End If

                            If Cell_Value_Checked = False Then
                                ' A failed checksum is not final: answering Yes accepts the value
                                ' anyway, and any other answer marks it as an error.
                                Has_Error = (XtraMessageBox.Show("Η τιμή [" & e.Value.ToString & "] δεν αντιστοιχεί σε σωστό Ελληνικό Α.Φ.Μ. Θέλετε να γίνει παράβλεψη ελέγχου ?", "Μήνυμα Επιβεβαίωσης", MessageBoxButtons.YesNo, MessageBoxIcon.Question) <> Windows.Forms.DialogResult.Yes)
                            Else
                                Has_Error = False
                            End If

                            If Has_Error = True Then
                                e.ErrorText = "Η τιμή [" & e.Value.ToString & "] δεν αντιστοιχεί σε σωστό Ελληνικό Α.Φ.Μ."
                            End If

                            ' This length check runs after the prompt. A value over 15 characters
                            ' is therefore rejected even if the user chose to ignore the checksum.
                            If e.Value.ToString.Length > 15 Then ' DataBase Restrictions
                                Has_Error = True
                                e.ErrorText = "Μη επιτρεπτή τιμή." & vbNewLine & "Το πεδίο υποστηρίζει έως 15 χαρακτήρες (DataBase Restrictions)."
                            End If
                        Case "Δ.Ο.Υ"
                            ' A lookup value passes if it is a known key, i.e. the editor finds
                            ' display text for it. Otherwise it is treated as typed display text
                            ' and searched in the lookup table by the column's field name. The
                            ' first match replaces e.Value with that row's "Κωδικός", and doubling
                            ' single quotes keeps the DataTable.Select literal well formed.
                            Has_Error = (Col_Grid_LUE_DOY.GetDisplayTextByKeyValue(e.Value.ToString) = "")
                            If Has_Error = True Then
                                Dim ARR_Check As DataRow() = TMP_DataSet.Tables("DOY_Grid_REP").Select("[" & Column_Definition.FieldName & "] = '" & e.Value.ToString.Replace("'", "''") & "'")
                                If ARR_Check.Length > 0 Then
                                    Has_Error = False
                                    e.Value = ARR_Check(0)("Κωδικός").ToString
                                End If
                            End If
                            If Has_Error = True Then
                                e.ErrorText = "Η τιμή [" & e.Value.ToString & "] δεν υπάρχει στην λίστα Δ.Ο.Υ."
                            End If
                        Case "Τιμοκατάλογος"
                            ' Same key-or-text resolution as Δ.Ο.Υ, against
                            ' Timokatalogos_Grid_REP.
                            Has_Error = (Col_Grid_LUE_Timokatalogos.GetDisplayTextByKeyValue(e.Value.ToString) = "")
                            If Has_Error = True Then
                                Dim ARR_Check As DataRow() = TMP_DataSet.Tables("Timokatalogos_Grid_REP").Select("[" & Column_Definition.FieldName & "] = '" & e.Value.ToString.Replace("'", "''") & "'")
                                If ARR_Check.Length > 0 Then
                                    Has_Error = False
                                    e.Value = ARR_Check(0)("Κωδικός").ToString
                                End If
                            End If
                            If Has_Error = True Then
                                e.ErrorText = "Η τιμή [" & e.Value.ToString & "] δεν υπάρχει στην λίστα Τιμοκαταλόγων."
                            End If
                        Case "Τρόπος Είσπραξης"
                            ' Same key-or-text resolution, against Tropos_Eisprakshs_Grid_REP.
                            Has_Error = (Col_Grid_LUE_Tropos_Eisprakshs.GetDisplayTextByKeyValue(e.Value.ToString) = "")
                            If Has_Error = True Then
                                Dim ARR_Check As DataRow() = TMP_DataSet.Tables("Tropos_Eisprakshs_Grid_REP").Select("[" & Column_Definition.FieldName & "] = '" & e.Value.ToString.Replace("'", "''") & "'")
                                If ARR_Check.Length > 0 Then
                                    Has_Error = False
                                    e.Value = ARR_Check(0)("Κωδικός").ToString
                                End If
                            End If
                            If Has_Error = True Then
                                e.ErrorText = "Η τιμή [" & e.Value.ToString & "] δεν υπάρχει στην λίστα Τρόπων Είσπραξης."
                            End If
                        Case "Κατηγορία 1"
                            ' Same key-or-text resolution, against Kathgoria1_Grid_REP.
                            Has_Error = (Col_Grid_LUE_Kathgoria1.GetDisplayTextByKeyValue(e.Value.ToString) = "")
                            If Has_Error = True Then
                                Dim ARR_Check As DataRow() = TMP_DataSet.Tables("Kathgoria1_Grid_REP").Select("[" & Column_Definition.FieldName & "] = '" & e.Value.ToString.Replace("'", "''") & "'")
                                If ARR_Check.Length > 0 Then
                                    Has_Error = False
                                    e.Value = ARR_Check(0)("Κωδικός").ToString
                                End If
                            End If
                            If Has_Error = True Then
                                e.ErrorText = "Η τιμή [" & e.Value.ToString & "] δεν υπάρχει στην λίστα Κατηγοριών 1."
                            End If
                        Case "Κατηγορία 2"
                            ' Same key-or-text resolution, against Kathgoria2_Grid_REP.
                            Has_Error = (Col_Grid_LUE_Kathgoria2.GetDisplayTextByKeyValue(e.Value.ToString) = "")
                            If Has_Error = True Then
                                Dim ARR_Check As DataRow() = TMP_DataSet.Tables("Kathgoria2_Grid_REP").Select("[" & Column_Definition.FieldName & "] = '" & e.Value.ToString.Replace("'", "''") & "'")
                                If ARR_Check.Length > 0 Then
                                    Has_Error = False
                                    e.Value = ARR_Check(0)("Κωδικός").ToString
                                End If
                            End If
                            If Has_Error = True Then
                                e.ErrorText = "Η τιμή [" & e.Value.ToString & "] δεν υπάρχει στην λίστα Κατηγοριών 2."
                            End If
                        Case "Όριο Πίστωσης"
                            ' DataBase Restrictions
                            If IsNumeric(e.Value.ToString) Then
                                ' Periods become commas before parsing with the current culture.
                                ' Where the comma is the decimal separator, "1500.5" is read as
                                ' 1500.5.
                                Dim Cell_Value As Double = Convert.ToDouble(Convert.ToDecimal(e.Value.ToString.Replace(".", ",")))
                                ' Only an upper bound is enforced: anything up to 999,999,999.99
                                ' passes, including negative amounts.
                                Dim Max_Value As Double = 999999999.99
                                If Cell_Value > Max_Value Then
                                    Has_Error = True
                                    e.ErrorText = "Η μέγιστη επιτρεπτή τιμή του πεδίου είναι [" & Max_Value.ToString("N2") & "]"
                                End If
                            Else
                                Has_Error = True
                                e.ErrorText = "Μη επιτρεπτή τιμή." & vbNewLine & "Το πεδίο υποστηρίζει μόνο αριθμητικές τιμές (DataBase Restrictions)."
                            End If
                        ' Text fields are capped by character count, and each branch below applies
                        ' its own limit.
                        Case "Επωνυμία", "Διακριτικό", "Επάγγελμα", "Διεύθυνση"
                            If e.Value.ToString.Length > 100 Then ' DataBase Restrictions
                                Has_Error = True
                                e.ErrorText = "Μη επιτρεπτή τιμή." & vbNewLine & "Το πεδίο υποστηρίζει έως 100 χαρακτήρες (DataBase Restrictions)."
                            End If
                        Case "Email"
                            If e.Value.ToString.Length > 60 Then ' DataBase Restrictions
                                Has_Error = True
                                e.ErrorText = "Μη επιτρεπτή τιμή." & vbNewLine & "Το πεδίο υποστηρίζει έως 60 χαρακτήρες (DataBase Restrictions)."
                            End If
                        Case "Περιοχή"
                            If e.Value.ToString.Length > 40 Then ' DataBase Restrictions
                                Has_Error = True
                                e.ErrorText = "Μη επιτρεπτή τιμή." & vbNewLine & "Το πεδίο υποστηρίζει έως 40 χαρακτήρες (DataBase Restrictions)."
                            End If
                        Case "Επώνυμο"
                            If e.Value.ToString.Length > 30 Then ' DataBase Restrictions
                                Has_Error = True
                                e.ErrorText = "Μη επιτρεπτή τιμή." & vbNewLine & "Το πεδίο υποστηρίζει έως 30 χαρακτήρες (DataBase Restrictions)."
                            End If
                        Case "Τ.Κ", "Τηλέφωνο 1", "Τηλέφωνο 2", "ΦΑΞ"
                            If e.Value.ToString.Length > 20 Then ' DataBase Restrictions
                                Has_Error = True
                                e.ErrorText = "Μη επιτρεπτή τιμή." & vbNewLine & "Το πεδίο υποστηρίζει έως 20 χαρακτήρες (DataBase Restrictions)."
                            End If
                        Case "Όνομα"
                            If e.Value.ToString.Length > 15 Then ' DataBase Restrictions
                                Has_Error = True
                                e.ErrorText = "Μη επιτρεπτή τιμή." & vbNewLine & "Το πεδίο υποστηρίζει έως 15 χαρακτήρες (DataBase Restrictions)."
                            End If
                        Case "Ενεργός"
                            ' The value is compared as text, so it passes only when its string
                            ' form is exactly "0" or "1".
                            If Not (e.Value.ToString = "0" Or e.Value.ToString = "1") Then
                                Has_Error = True
                                e.ErrorText = "Μη επιτρεπτή τιμή." & vbNewLine & "Οι τιμές πρέπει να είναι [0] ή [1]."
                            End If
                    End Select

                    ' All checks funnel here: the value is marked invalid so the grid does not
                    ' accept it, a default message fills empty error text, and one alert is shown.
                    If Has_Error = True Then
                        e.Valid = False
                        If e.ErrorText = "" Then
                            e.ErrorText = "Μη επιτρεπτή τιμή"
                        End If
                        Fr_Error_Alert("Λανθασμένη Τιμή", Column_Definition.FieldName, e.ErrorText)
                    End If
                Catch ex As Exception
                    ' Any exception during the checks rejects the value with a generic message
                    ' rather than letting it through. Examples are a Nothing value reaching
                    ' ToString or a failed decimal conversion.
                    e.Valid = False
                    e.ErrorText = "Άγνωστο Σφάλμα (Cell Validation Error)"
                    Fr_Error_Alert("Λανθασμένη Τιμή", Column_Definition.FieldName, e.ErrorText)
                End Try
            End If
        End If

    End Sub


End Class
