' Adds an edit mode to the markup form. Toggling CHK_Enable_Edit unlocks the price and markup
' columns of GV_List. Each pending cell change is kept in Fr_dictionary under the key "ΜΚ
' value[[]]column field name", and the entry holds the cell's first old value so it can be put
' back. Selected cells can be restored or zeroed, and all changes can be undone at once. Leaving
' edit mode first offers to save or discard pending entries. Restores hold Undo_Active True while
' they run, and each bulk action ends by calling Fr_Mark_Changed_Values and closing the wait form.
Imports System.ComponentModel
Imports DevExpress.Data
Imports DevExpress.Utils.Extensions
Imports DevExpress.XtraGrid.Columns
Imports DevExpress.XtraGrid.Views.Base
Imports DevExpress.XtraGrid.Views.Grid

Partial Public Class Eidh_markup
    Inherits DevExpress.XtraEditors.XtraForm

    ''' <summary>
    ''' Puts each selected cell back to the old value stored at index 5 of its Fr_dictionary entry.
    ''' Cells with no entry are left alone. The key is built as in Add_To_Dictionary, so a row with
    ''' ΜΚ 1043 edited in "Τιμή Λιανικής" is looked up as "1043[[]]Τιμή Λιανικής".
    ''' </summary>
    Private Sub GV_List_Undo_Value_Change(sender As Object, e As EventArgs)
        Try
            If Not SplashScreenManager1.IsSplashFormVisible Then SplashScreenManager1.ShowWaitForm()
            SplashScreenManager1.SetWaitFormDescription("Επαναφορά τιμών σε εξέλιξη...")
            Undo_Active = True
            Dim Selection() As GridCell = GV_List.GetSelectedCells
            ' Sorting is suspended while values change so that the row handles captured in
            ' Selection keep pointing at the same rows until EndSort in Finally.
            GV_List.BeginSort()
            For c As Integer = 0 To Selection.Count - 1
                Dim Fr_Key As String = GV_List.GetRowCellValue(Selection(c).RowHandle, GV_List.Columns("ΜΚ")).ToString & "[[]]" & Selection(c).Column.FieldName.ToString
                If Fr_dictionary.ContainsKey(Fr_Key) Then
                    Dim Fr_Old_Value As String = Fr_dictionary(Fr_Key)(5).ToString
                    ' The entry is dropped before the cell is written, so it is already gone even
                    ' if SetRowCellValue throws.
                    Fr_dictionary.Remove(Fr_Key)
                    GV_List.SetRowCellValue(Selection(c).RowHandle, GV_List.Columns(Selection(c).Column.FieldName.ToString), Fr_Old_Value)
                End If
            Next
        Catch ex As Exception
            DevExpress.XtraEditors.XtraMessageBox.Show("Μη Αναμενόμενο Σφάλμα (GV_List_Undo_Value_Change)." & vbNewLine &
                                                       "Σφάλμα: " & ex.Message & " " & If(ex.InnerException Is Nothing, "", ex.InnerException.ToString),
                                                       "Μήνυμα Σφάλματος", MessageBoxButtons.OK, MessageBoxIcon.Error)
        Finally
            ' Runs on success and on error alike. It resets the selection, lowers Undo_Active,
            ' resumes sorting, and repaints the changed-value marks.
            GV_List.ClearSelection()
            Undo_Active = False
            GV_List.EndSort()
            Fr_Mark_Changed_Values()
            If SplashScreenManager1.IsSplashFormVisible Then SplashScreenManager1.CloseWaitForm()
        End Try
    End Sub
    ''' <summary>
    ''' Sets the selected price and markup cells to "0" through the grid's in-place editor rather
    ''' than SetRowCellValue. The change therefore goes through the same editor path as a typed
    ''' value, and selected cells of any other column are skipped.
    ''' </summary>
    Private Sub GV_List_Value_To_Zero(sender As Object, e As EventArgs)
        Try
            If Not SplashScreenManager1.IsSplashFormVisible Then SplashScreenManager1.ShowWaitForm()
            SplashScreenManager1.SetWaitFormDescription("Αφαίρεση τιμών σε εξέλιξη...")
            Dim Selection() As GridCell = GV_List.GetSelectedCells
            ' Column names and ΜΚ values are captured up front because focusing cells and opening
            ' editors below changes focus and may reorder rows, which would make the selected row
            ' handles unreliable.
            Dim Column_List As New List(Of String)
            Dim MK_List As New List(Of Integer)
            For c As Integer = 0 To Selection.Count - 1
                Column_List.Add(Selection(c).Column.FieldName.ToString)
                ' CInt throws if a ΜΚ value is not numeric. The Catch then reports it and stops
                ' the remaining cells.
                MK_List.Add(CInt(GV_List.GetRowCellValue(Selection(c).RowHandle, GV_List.Columns("ΜΚ"))))
            Next
            For c As Integer = 0 To Column_List.Count - 1
                Dim Value_To_Set As String = ""
                Select Case Column_List(c).ToString
                    Case "Τιμή Κόστους (Συμφωνημένη Τιμή Αγοράς)", "Τιμή Αγοράς", "Τιμή Λιανικής", "Τιμή Χονδρικής", "Τιμή Υπερχονδρικής", "Markup Λιανικής", "Markup Χονδρικής", "Markup Υπερχονδρικής"
                        Value_To_Set = "0"
                    Case Else
                        Continue For
                End Select
                GV_List.FocusedColumn = GV_List.Columns(Column_List(c).ToString)
                ' The row is found again by its ΜΚ display text, searching from row 0, because a
                ' value set in an earlier pass can move rows.
                GV_List.FocusedRowHandle = GV_List.LocateByDisplayText(0, GV_List.Columns("ΜΚ"), MK_List(c).ToString)
                GV_List.ShowEditor()
                ' If no editor opens for the focused cell, for example when the row was not
                ' located, that cell is left unchanged.
                If GV_List.ActiveEditor IsNot Nothing Then
                    No_Need_To_Validate = True
                    ' Default firing mode raises EditValueChanged as soon as EditValue is
                    ' assigned, instead of waiting for a buffered delay.
                    GV_List.ActiveEditor.Properties.EditValueChangedFiringMode = DevExpress.XtraEditors.Controls.EditValueChangedFiringMode.Default
                    GV_List.ActiveEditor.EditValue = Value_To_Set
                    GV_List.RefreshData()
                End If
            Next
        Catch ex As Exception
            DevExpress.XtraEditors.XtraMessageBox.Show("Μη Αναμενόμενο Σφάλμα (GV_List_Value_To_Zero)." & vbNewLine &
                                                       "Σφάλμα: " & ex.Message & " " & If(ex.InnerException Is Nothing, "", ex.InnerException.ToString),
                                                       "Μήνυμα Σφάλματος", MessageBoxButtons.OK, MessageBoxIcon.Error)
        Finally
            GV_List.ClearSelection()
            Fr_Mark_Changed_Values()
            If SplashScreenManager1.IsSplashFormVisible Then SplashScreenManager1.CloseWaitForm()
        End Try
    End Sub
    Private Sub CHK_Omades_Eidwn_EditValueChanged(sender As Object, e As EventArgs) Handles CHK_Omades_Eidwn.EditValueChanged
        Fr_Combo_Ypoomades_Refresh()
    End Sub
    ''' <summary>
    ''' Reloads the sub-group checklist from the groups ticked in CHK_Omades_Eidwn. It then ticks
    ''' every loaded item, including the blank first row.
    ''' </summary>
    Private Sub Fr_Combo_Ypoomades_Refresh()
        Try
            ' With no group chosen, the IN list holds only '-1', so only the fixed blank row is
            ' returned.
            Dim Omades_In As String = "'-1'"
            If CHK_Omades_Eidwn.EditValue.ToString <> "" Then
                ' Each comma-separated code is trimmed, has backslashes and single quotes doubled,
                ' and is quoted. For example, "3, 7" becomes '3','7'. A Nothing EditValue throws
                ' here and ends in the Catch.
                Omades_In = String.Join(",", CHK_Omades_Eidwn.EditValue.ToString.Split(","c).Select(Function(v As String) "'" & v.Trim.Replace("\", "\\").Replace("'", "''") & "'"))
            End If
            ' The first SELECT adds a row with code '0' and a blank caption. UNION merges it with
            ' the matching i22 rows and drops duplicate rows before ordering by caption.
            Dim SQL_TMP As String = "SELECT
					'0'					AS `Κωδικός`,
					' '					AS `Υποομάδα`
				UNION SELECT
					nr01				AS `Κωδικός`,
					p00					AS `Υποομάδα`
				FROM [PEG_DB].i22
				WHERE p01 IN ( " + Omades_In + ") 
				ORDER BY `Υποομάδα`"
            ' The old table is removed first because adding a second table with the same name to
            ' the DataSet throws.
            If TMP_DataSet.Tables.Contains("YpoOmada") Then TMP_DataSet.Tables.Remove("YpoOmada")
            TMP_DataSet.Tables.Add(RETURN_TABLE(SQL_TMP, "YpoOmada"))

            REP_CHK_YpoOmades_Eidwn.SelectAllItemCaption = "(Επιλογή Όλων)"
            REP_CHK_YpoOmades_Eidwn.DisplayMember = "Υποομάδα"
            REP_CHK_YpoOmades_Eidwn.ValueMember = "Κωδικός"
            REP_CHK_YpoOmades_Eidwn.DataSource = TMP_DataSet.Tables("YpoOmada")
            REP_CHK_YpoOmades_Eidwn.GetItems()

            Dim Lowercase As System.Collections.Generic.IEnumerable(Of DataRow) = TMP_DataSet.Tables("YpoOmada").AsEnumerable
            Dim codesList As List(Of Object) = Lowercase.Select(Function(rw As DataRow) rw("Κωδικός")).ToList
            ' Joining every code, "0" included, with commas selects all items in the checklist.
            CHK_YpoOmades_Eidwn.EditValue = String.Join(",", codesList)
        Catch ex As Exception
            DevExpress.XtraEditors.XtraMessageBox.Show("Μη Αναμενόμενο Σφάλμα (Fr_Combo_Ypoomades_Refresh)." & vbNewLine &
                                                       "Σφάλμα: " & ex.Message & " " & If(ex.InnerException Is Nothing, "", ex.InnerException.ToString),
                                                       "Μήνυμα Σφάλματος", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub
    ''' <summary>
    ''' Switching on unlocks the editable price and markup columns and the markup-calculation
    ''' checkbox, and enables the save, undo-all and show-changed controls. Switching off first
    ''' resolves pending changes and then locks everything again.
    ''' </summary>
    Private Sub CHK_Enable_Edit_CheckedChanged(sender As Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles CHK_Enable_Edit.CheckedChanged
        Try
            Select Case CHK_Enable_Edit.Checked
                Case True
                    If Not SplashScreenManager1.IsSplashFormVisible Then SplashScreenManager1.ShowWaitForm()
                    SplashScreenManager1.SetWaitFormDescription("Ενεργοποίηση Τροποποίησης Τιμών...")

                    BTN_Save_To_DB.Enabled = True
                    BTN_Undo_All.Enabled = True
                    CHK_Show_Changed.Enabled = True

                    GV_List.Columns("Τιμή Κόστους (Συμφωνημένη Τιμή Αγοράς)").OptionsColumn.AllowEdit = True
                    GV_List.Columns("Τιμή Κόστους (Συμφωνημένη Τιμή Αγοράς)").OptionsColumn.ReadOnly = False

                    GV_List.Columns("Τιμή Αγοράς").OptionsColumn.AllowEdit = True
                    GV_List.Columns("Τιμή Αγοράς").OptionsColumn.ReadOnly = False

                    GV_List.Columns("Τιμή Υπερχονδρικής").OptionsColumn.AllowEdit = True
                    GV_List.Columns("Τιμή Υπερχονδρικής").OptionsColumn.ReadOnly = False

                    GV_List.Columns("Τιμή Χονδρικής").OptionsColumn.AllowEdit = True
                    GV_List.Columns("Τιμή Χονδρικής").OptionsColumn.ReadOnly = False

                    GV_List.Columns("Τιμή Λιανικής").OptionsColumn.AllowEdit = True
                    GV_List.Columns("Τιμή Λιανικής").OptionsColumn.ReadOnly = False

                    ' In edit mode the markup-calculation column uses the editable checkbox.
                    ' Outside edit mode it uses Col_Grid_Image_Checkbox.
                    GV_List.Columns("Υπολογισμός Τιμών από Markup").ColumnEdit = Me.Col_Grid_Checkbox
                    GV_List.Columns("Υπολογισμός Τιμών από Markup").OptionsColumn.AllowEdit = True
                    GV_List.Columns("Υπολογισμός Τιμών από Markup").OptionsColumn.ReadOnly = False

                    GV_List.Columns("Markup Λιανικής").OptionsColumn.AllowEdit = True
                    GV_List.Columns("Markup Λιανικής").OptionsColumn.ReadOnly = False

                    GV_List.Columns("Markup Χονδρικής").OptionsColumn.AllowEdit = True
                    GV_List.Columns("Markup Χονδρικής").OptionsColumn.ReadOnly = False

                    GV_List.Columns("Markup Υπερχονδρικής").OptionsColumn.AllowEdit = True
                    GV_List.Columns("Markup Υπερχονδρικής").OptionsColumn.ReadOnly = False

                Case False
                    ' On Cancel, Fr_Save_Unsaved_Before_Close sets the check back on, and Exit Sub
                    ' leaves the controls in edit mode. Finally still closes any wait form.
                    Dim OK_SaveOrUndo As Boolean = Fr_Save_Unsaved_Before_Close()
                    If Not OK_SaveOrUndo Then Exit Sub

                    BTN_Save_To_DB.Enabled = False
                    BTN_Undo_All.Enabled = False
                    ' The show-changed option is unticked before it is disabled, so the grid is
                    ' not left with it stuck on.
                    CHK_Show_Changed.Checked = False
                    CHK_Show_Changed.Enabled = False

                    GV_List.Columns("Τιμή Κόστους (Συμφωνημένη Τιμή Αγοράς)").OptionsColumn.AllowEdit = False
                    GV_List.Columns("Τιμή Κόστους (Συμφωνημένη Τιμή Αγοράς)").OptionsColumn.ReadOnly = True

                    GV_List.Columns("Τιμή Αγοράς").OptionsColumn.AllowEdit = False
                    GV_List.Columns("Τιμή Αγοράς").OptionsColumn.ReadOnly = True

                    GV_List.Columns("Τιμή Υπερχονδρικής").OptionsColumn.AllowEdit = False
                    GV_List.Columns("Τιμή Υπερχονδρικής").OptionsColumn.ReadOnly = True

                    GV_List.Columns("Τιμή Χονδρικής").OptionsColumn.AllowEdit = False
                    GV_List.Columns("Τιμή Χονδρικής").OptionsColumn.ReadOnly = True

                    GV_List.Columns("Τιμή Λιανικής").OptionsColumn.AllowEdit = False
                    GV_List.Columns("Τιμή Λιανικής").OptionsColumn.ReadOnly = True

                    GV_List.Columns("Υπολογισμός Τιμών από Markup").ColumnEdit = Me.Col_Grid_Image_Checkbox
                    GV_List.Columns("Υπολογισμός Τιμών από Markup").OptionsColumn.AllowEdit = False
                    GV_List.Columns("Υπολογισμός Τιμών από Markup").OptionsColumn.ReadOnly = True

                    GV_List.Columns("Markup Λιανικής").OptionsColumn.AllowEdit = False
                    GV_List.Columns("Markup Λιανικής").OptionsColumn.ReadOnly = True

                    GV_List.Columns("Markup Χονδρικής").OptionsColumn.AllowEdit = False
                    GV_List.Columns("Markup Χονδρικής").OptionsColumn.ReadOnly = True

                    GV_List.Columns("Markup Υπερχονδρικής").OptionsColumn.AllowEdit = False
                    GV_List.Columns("Markup Υπερχονδρικής").OptionsColumn.ReadOnly = True

            End Select
        Catch ex As Exception
        Finally
            If SplashScreenManager1.IsSplashFormVisible Then SplashScreenManager1.CloseWaitForm()
        End Try
    End Sub
    ''' <summary>
    ''' Records one cell change in Fr_dictionary. The value list holds, in order: row handle, ΜΚ,
    ''' table prefix, DB column, view column, old value, old formatted value, new value. The
    ''' formatted new value is only compared, never stored.
    ''' </summary>
    Private Sub Add_To_Dictionary(RowHandle As String, MK As String, Col_Name_View As String, Col_Name_DB As String, Old_Cell_Value As String, Old_Cell_Value_Formated As String, New_Cell_Value As String, New_Cell_Value_Formated As String)
        Try
            ' Col_Name_DB must have at least three dot-separated parts. For example, "a.b.c" gives
            ' the prefix "a.b" and the column "c". With fewer parts the indexing throws and the
            ' Catch shows a message.
            Dim temp_str() As String = Col_Name_DB.Split(New String() {"."}, StringSplitOptions.RemoveEmptyEntries)
            Dim DB_Name As String = temp_str(0).ToString & "." & temp_str(1).ToString
            Dim Col_Name_DB_S As String = temp_str(2).ToString
            Dim Fr_Key As String = MK & "[[]]" & Col_Name_View
            Dim Fr_Values As List(Of String) = New List(Of String)({RowHandle, MK, DB_Name, Col_Name_DB_S, Col_Name_View, Old_Cell_Value, Old_Cell_Value_Formated, New_Cell_Value})
            If Fr_dictionary.ContainsKey(Fr_Key) Then
                ' If a cell is edited back to its formatted original, the entry is removed, so an
                ' unchanged cell never counts as pending.
                If New_Cell_Value_Formated = Fr_dictionary(Fr_Key)(6).ToString Then
                    Fr_dictionary.Remove(Fr_Key)
                Else
                    ' A repeat edit keeps the very first old value and its formatted text, so undo
                    ' always returns to the value before any editing.
                    Fr_Values(5) = Fr_dictionary(Fr_Key)(5).ToString
                    Fr_Values(6) = Fr_dictionary(Fr_Key)(6).ToString
                    Fr_dictionary(Fr_Key) = Fr_Values
                End If
            Else
                Fr_dictionary.Add(Fr_Key, Fr_Values)
            End If
        Catch ex As Exception
            DevExpress.XtraEditors.XtraMessageBox.Show("Μη Αναμενόμενο Σφάλμα (Add_To_Dictionary)." & vbNewLine &
                                                       "Σφάλμα: " & ex.Message & " " & If(ex.InnerException Is Nothing, "", ex.InnerException.ToString),
                                                       "Μήνυμα Σφάλματος", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub
    ''' <summary>
    ''' Returns False only when the user picks Cancel. An empty dictionary returns True without
    ''' asking, and the initial True is also what an exception leaves behind.
    ''' </summary>
    Private Function Fr_Save_Unsaved_Before_Close() As Boolean
        Fr_Save_Unsaved_Before_Close = True
        Try
            If Fr_dictionary.Count > 0 Then
                Select Case DevExpress.XtraEditors.XtraMessageBox.Show("Υπάρχουν μη καταχωρημένες τροποποιήσεις τιμών." & vbNewLine &
                                                                       "Θέλετε να γίνει Αποθήκευση ?", "Μήνυμα Επιβεβαίωσης", MessageBoxButtons.YesNoCancel, MessageBoxIcon.Question)
                    Case DialogResult.Yes
                        ' Saving is delegated to the save button's click handler. The function
                        ' returns True whatever that handler does.
                        BTN_Save_To_DB.PerformClick()
                    Case DialogResult.No
                        Fr_Undo_All_Changes()
                    Case DialogResult.Cancel
                        Fr_Save_Unsaved_Before_Close = False
                        ' Ticking the edit check again keeps the form in edit mode after the user
                        ' cancels leaving it.
                        CHK_Enable_Edit.Checked = True
                End Select
            End If
        Catch ex As Exception
            DevExpress.XtraEditors.XtraMessageBox.Show("Μη Αναμενόμενο Σφάλμα (Fr_Save_Unsaved_Before_Close)." & vbNewLine &
                                                       "Σφάλμα: " & ex.Message & " " & If(ex.InnerException Is Nothing, "", ex.InnerException.ToString),
                                                       "Μήνυμα Σφάλματος", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Function
    ''' <summary>
    ''' Restores every pending change to its stored old value and then warns with the count of
    ''' entries it could not restore.
    ''' </summary>
    Private Sub Fr_Undo_All_Changes()
        Undo_Active = True
        ' The active filter is switched off so that rows it hides can still be located by ΜΚ. It
        ' is switched back on in Finally.
        GV_List.ActiveFilterEnabled = False
        Try
            If Not SplashScreenManager1.IsSplashFormVisible Then
                SplashScreenManager1.ShowWaitForm()
            End If
            SplashScreenManager1.SetWaitFormDescription("Επαναφορά τιμών σε εξέλιξη...")
            Dim Undo_Pass_Count As Integer = 0
            ' The keys are copied to a list because entries are removed inside the loop, which
            ' would break a direct enumeration of the dictionary.
            Dim Undo_Keys As List(Of String) = Fr_dictionary.Keys.Reverse().ToList()
            For Each myKey As String In Undo_Keys
                ' Each key is taken once, so entries are restored from the end of the
                ' dictionary.
                Dim Row_MK As Integer = CInt(Fr_dictionary(myKey)(1))
                Dim Fr_RowHandle As Integer = GV_List.LocateByDisplayText(0, GV_List.Columns("ΜΚ"), Row_MK.ToString)
                ' An entry whose ΜΚ row is not found is not removed and stays in the
                ' dictionary.
                If Fr_RowHandle > -1 Then
                    Dim FR_Col_Name As String = Fr_dictionary(myKey)(4).ToString
                    Dim Fr_Old_Value As String = Fr_dictionary(myKey)(5).ToString
                    Fr_dictionary.Remove(myKey)
                    GV_List.SetRowCellValue(Fr_RowHandle, GV_List.Columns(FR_Col_Name), Fr_Old_Value)
                    Undo_Pass_Count += 1
                    ' Every 8 restored cells, pending window messages are processed so the wait
                    ' form and the UI stay responsive during long undos.
                    If Undo_Pass_Count = 8 Then
                        Application.DoEvents()
                        Undo_Pass_Count = 0
                    End If
                End If
            Next
            ' Any entries left here are the ones whose ΜΚ row was not found.
            If Fr_dictionary.Count > 0 Then
                DevExpress.XtraEditors.XtraMessageBox.Show("Δεν ήταν δυνατή η επαναφορά " & Fr_dictionary.Count.ToString & " τιμών.",
                                                           "Μήνυμα Προειδοποίησης", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            End If
        Catch ex As Exception
            DevExpress.XtraEditors.XtraMessageBox.Show("Μη Αναμενόμενο Σφάλμα (Fr_Undo_All_Changes)." & vbNewLine &
                                                       "Σφάλμα: " & ex.Message & " " & If(ex.InnerException Is Nothing, "", ex.InnerException.ToString),
                                                       "Μήνυμα Σφάλματος", MessageBoxButtons.OK, MessageBoxIcon.Error)
        Finally
            ' This cleanup also runs after an error, so Undo_Active, the filter, the selection and
            ' the change marks are always reset.
            Undo_Active = False
            GV_List.ActiveFilterEnabled = True
            GV_List.ClearSelection()
            Fr_Mark_Changed_Values()
            If SplashScreenManager1.IsSplashFormVisible Then SplashScreenManager1.CloseWaitForm()
        End Try
    End Sub
End Class
