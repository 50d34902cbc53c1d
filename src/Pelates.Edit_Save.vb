' Drives edit mode for the record grid GV_List. Toggling CHK_Enable_Edit makes a fixed set of
' columns editable or read-only, and enables or disables the save, undo and show-changed controls.
' Cell changes are kept in Fr_dictionary through Add_To_Dictionary, with one entry per record code
' and view column that holds the first old value and the latest new value.
' BTN_Save_To_DB_ItemClick turns each entry into an UPDATE and removes it once sent, while
' Fr_Undo_All_Changes writes the old values back and empties the dictionary.
' Fr_Mark_Changed_Values copies the codes of pending entries into Fr_Row_Filter_List, and leaving
' edit mode with pending entries first asks whether to save, discard or cancel.
Imports DevExpress.XtraBars
Imports DevExpress.XtraLayout
Imports DevExpress.XtraEditors
Imports DevExpress.XtraSplashScreen
Imports System.Data.SqlClient
Imports DevExpress.XtraBars.Alerter
Imports DevExpress.XtraGrid.Views.Grid
Imports DevExpress.XtraGrid.Columns
Imports DevExpress.XtraEditors.Repository
Imports MySql.Data.MySqlClient
Partial Public Class Pelates
    Inherits DevExpress.XtraEditors.XtraForm


    ''' <summary>
    ''' Turning edit mode on unlocks the listed columns and enables save, undo and show-changed.
    ''' Turning it off first goes through Fr_Save_Unsaved_Before_Close, and the buttons are disabled
    ''' and the columns locked again only when that returns True. Exceptions are swallowed silently,
    ''' and Finally closes the wait form whichever branch ran.
    ''' </summary>
    Private Sub CHK_Enable_Edit_CheckedChanged(sender As Object, e As ItemClickEventArgs) Handles CHK_Enable_Edit.CheckedChanged

        Dim Ok As Boolean = True

        Try

            Select Case CHK_Enable_Edit.Checked
                Case True
                    If Ok Then

                        ' The wait form is shown only when it is not already visible, so this can
                        ' run while another operation already has it up.
                        If Not SplashScreenManager1.IsSplashFormVisible Then
                            SplashScreenManager1.ShowWaitForm()
                        End If
                        SplashScreenManager1.SetWaitFormDescription("Ενεργοποίηση Τροποποίησης Τιμών...")

                        BTN_Save_To_DB.Enabled = True
                        BTN_Undo_All.Enabled = True
                        CHK_Show_Changed.Enabled = True

                        ' While editing, the Ενεργός column swaps to the editable checkbox editor;
                        ' the False branch puts Col_Grid_Image_Checkbox back.
                        GV_List.Columns("Ενεργός").ColumnEdit = Col_Grid_Checkbox

                        GV_List.Columns("Ενεργός").OptionsColumn.AllowEdit = True
                        GV_List.Columns("Ενεργός").OptionsColumn.ReadOnly = False

                        GV_List.Columns("Επωνυμία").OptionsColumn.AllowEdit = True
                        GV_List.Columns("Επωνυμία").OptionsColumn.ReadOnly = False

                        GV_List.Columns("Διακριτικό").OptionsColumn.AllowEdit = True
                        GV_List.Columns("Διακριτικό").OptionsColumn.ReadOnly = False

                        GV_List.Columns("Επώνυμο").OptionsColumn.AllowEdit = True
                        GV_List.Columns("Επώνυμο").OptionsColumn.ReadOnly = False

                        GV_List.Columns("Όνομα").OptionsColumn.AllowEdit = True
                        GV_List.Columns("Όνομα").OptionsColumn.ReadOnly = False

                        GV_List.Columns("Επάγγελμα").OptionsColumn.AllowEdit = True
                        GV_List.Columns("Επάγγελμα").OptionsColumn.ReadOnly = False

                        GV_List.Columns("Α.Φ.Μ").OptionsColumn.AllowEdit = True
                        GV_List.Columns("Α.Φ.Μ").OptionsColumn.ReadOnly = False

                        GV_List.Columns("Δ.Ο.Υ").OptionsColumn.AllowEdit = True
                        GV_List.Columns("Δ.Ο.Υ").OptionsColumn.ReadOnly = False

                        GV_List.Columns("Διεύθυνση").OptionsColumn.AllowEdit = True
                        GV_List.Columns("Διεύθυνση").OptionsColumn.ReadOnly = False

                        GV_List.Columns("Τ.Κ").OptionsColumn.AllowEdit = True
                        GV_List.Columns("Τ.Κ").OptionsColumn.ReadOnly = False

                        GV_List.Columns("Περιοχή").OptionsColumn.AllowEdit = True
                        GV_List.Columns("Περιοχή").OptionsColumn.ReadOnly = False

                        GV_List.Columns("Τηλέφωνο 1").OptionsColumn.AllowEdit = True
                        GV_List.Columns("Τηλέφωνο 1").OptionsColumn.ReadOnly = False

                        GV_List.Columns("Τηλέφωνο 2").OptionsColumn.AllowEdit = True
                        GV_List.Columns("Τηλέφωνο 2").OptionsColumn.ReadOnly = False


                        GV_List.Columns("Email").OptionsColumn.AllowEdit = True
                        GV_List.Columns("Email").OptionsColumn.ReadOnly = False

                        GV_List.Columns("Τιμοκατάλογος").OptionsColumn.AllowEdit = True
                        GV_List.Columns("Τιμοκατάλογος").OptionsColumn.ReadOnly = False

                        GV_List.Columns("Τρόπος Είσπραξης").OptionsColumn.AllowEdit = True
                        GV_List.Columns("Τρόπος Είσπραξης").OptionsColumn.ReadOnly = False

                        GV_List.Columns("Όριο Πίστωσης").OptionsColumn.AllowEdit = True
                        GV_List.Columns("Όριο Πίστωσης").OptionsColumn.ReadOnly = False

                        GV_List.Columns("Κατηγορία 1").OptionsColumn.AllowEdit = True
                        GV_List.Columns("Κατηγορία 1").OptionsColumn.ReadOnly = False

                        GV_List.Columns("Κατηγορία 2").OptionsColumn.AllowEdit = True
                        GV_List.Columns("Κατηγορία 2").OptionsColumn.ReadOnly = False

                    End If
                Case False
                    ' Pending changes must be saved, discarded, or the leave cancelled first. On
                    ' Cancel the helper re-checks CHK_Enable_Edit and returns False, so this block
                    ' is skipped and the columns stay editable.
                    If Fr_Save_Unsaved_Before_Close() Then
                        BTN_Save_To_DB.Enabled = False
                        BTN_Undo_All.Enabled = False
                        ' Show-changed is unchecked before it is disabled, so it is never left
                        ' checked while it can't be used.
                        CHK_Show_Changed.Checked = False
                        CHK_Show_Changed.Enabled = False

                        GV_List.Columns("Ενεργός").ColumnEdit = Col_Grid_Image_Checkbox

                        GV_List.Columns("Ενεργός").OptionsColumn.AllowEdit = False
                        GV_List.Columns("Ενεργός").OptionsColumn.ReadOnly = True

                        GV_List.Columns("Επωνυμία").OptionsColumn.AllowEdit = False
                        GV_List.Columns("Επωνυμία").OptionsColumn.ReadOnly = True

                        GV_List.Columns("Διακριτικό").OptionsColumn.AllowEdit = False
                        GV_List.Columns("Διακριτικό").OptionsColumn.ReadOnly = True

                        GV_List.Columns("Επώνυμο").OptionsColumn.AllowEdit = False
                        GV_List.Columns("Επώνυμο").OptionsColumn.ReadOnly = True

                        GV_List.Columns("Όνομα").OptionsColumn.AllowEdit = False
                        GV_List.Columns("Όνομα").OptionsColumn.ReadOnly = True

                        GV_List.Columns("Επάγγελμα").OptionsColumn.AllowEdit = False
                        GV_List.Columns("Επάγγελμα").OptionsColumn.ReadOnly = True

                        GV_List.Columns("Α.Φ.Μ").OptionsColumn.AllowEdit = False
                        GV_List.Columns("Α.Φ.Μ").OptionsColumn.ReadOnly = True

                        GV_List.Columns("Δ.Ο.Υ").OptionsColumn.AllowEdit = False
                        GV_List.Columns("Δ.Ο.Υ").OptionsColumn.ReadOnly = True

                        GV_List.Columns("Διεύθυνση").OptionsColumn.AllowEdit = False
                        GV_List.Columns("Διεύθυνση").OptionsColumn.ReadOnly = True

                        GV_List.Columns("Τ.Κ").OptionsColumn.AllowEdit = False
                        GV_List.Columns("Τ.Κ").OptionsColumn.ReadOnly = True

                        GV_List.Columns("Περιοχή").OptionsColumn.AllowEdit = False
                        GV_List.Columns("Περιοχή").OptionsColumn.ReadOnly = True

                        GV_List.Columns("Τηλέφωνο 1").OptionsColumn.AllowEdit = False
                        GV_List.Columns("Τηλέφωνο 1").OptionsColumn.ReadOnly = True

                        GV_List.Columns("Τηλέφωνο 2").OptionsColumn.AllowEdit = False
                        GV_List.Columns("Τηλέφωνο 2").OptionsColumn.ReadOnly = True


                        GV_List.Columns("Email").OptionsColumn.AllowEdit = False
                        GV_List.Columns("Email").OptionsColumn.ReadOnly = True

                        GV_List.Columns("Τιμοκατάλογος").OptionsColumn.AllowEdit = False
                        GV_List.Columns("Τιμοκατάλογος").OptionsColumn.ReadOnly = True

                        GV_List.Columns("Τρόπος Είσπραξης").OptionsColumn.AllowEdit = False
                        GV_List.Columns("Τρόπος Είσπραξης").OptionsColumn.ReadOnly = True

                        GV_List.Columns("Όριο Πίστωσης").OptionsColumn.AllowEdit = False
                        GV_List.Columns("Όριο Πίστωσης").OptionsColumn.ReadOnly = True

                        GV_List.Columns("Κατηγορία 1").OptionsColumn.AllowEdit = False
                        GV_List.Columns("Κατηγορία 1").OptionsColumn.ReadOnly = True

                        GV_List.Columns("Κατηγορία 2").OptionsColumn.AllowEdit = False
                        GV_List.Columns("Κατηγορία 2").OptionsColumn.ReadOnly = True

                    End If
            End Select

        Catch ex As Exception
        Finally

            ' Runs after either branch and after a swallowed exception, so the wait form opened by
            ' the True branch is always closed.
            If SplashScreenManager1.IsSplashFormVisible Then
                SplashScreenManager1.CloseWaitForm()
            End If

        End Try

    End Sub

    ''' <summary>
    ''' Records one pending cell change in Fr_dictionary. Col_Name_DB must have at least three
    ''' dot-separated parts: for "db.a01.name" the table becomes "db.a01" and the column "name".
    ''' With fewer parts the index lookup throws and the catch shows an error, so nothing is
    ''' recorded; parts beyond the third are ignored.
    ''' </summary>
    Private Sub Add_To_Dictionary(RowHandle As String, MK As String, Col_Name_View As String, Col_Name_DB As String, Old_Cell_Value As String, Old_Cell_Value_Formated As String, New_Cell_Value As String, New_Cell_Value_Formated As String)
        Try

            Dim Temp_Col_Name_DB As String() = Col_Name_DB.Split(New String() {"."}, StringSplitOptions.RemoveEmptyEntries)
            Dim Col_Name_DB_Table As String = Temp_Col_Name_DB(0).ToString & "." & Temp_Col_Name_DB(1).ToString
            Dim Col_Name_DB_Column As String = Temp_Col_Name_DB(2).ToString
            ' One entry per record code and view column, so repeated edits to the same cell share
            ' a key.
            Dim Dict_Key As String = MK & "[[]]" & Col_Name_View

            'Row Handle, MasterKey, DB.Table, DB.Table.Column, ColumnName_View, Old_Value, Old_Value_Formated, New_Value
            Dim Temp_List As New List(Of String) From {RowHandle, MK, Col_Name_DB_Table, Col_Name_DB_Column, Col_Name_View, Old_Cell_Value, Old_Cell_Value_Formated, New_Cell_Value}

            ' If the cell was already changed, the entry keeps its first old values (items 5 and
            ' 6) and takes the newest new value. When the new formatted text equals the stored old
            ' formatted text, the cell is back to its original and the entry is dropped. Example:
            ' A to B adds old A, new B; B to C keeps old A, new C; C back to A removes the entry.
            If Fr_dictionary.ContainsKey(Dict_Key) Then
                If New_Cell_Value_Formated = Fr_dictionary(Dict_Key).Item(6).ToString Then
                    Fr_dictionary.Remove(Dict_Key)
                Else
                    Temp_List(5) = Fr_dictionary(Dict_Key).Item(5).ToString
                    Temp_List(6) = Fr_dictionary(Dict_Key).Item(6).ToString
                    Fr_dictionary(Dict_Key) = Temp_List
                End If
            Else
                ' A first change is added as is, without comparing its new value to its old one.
                Fr_dictionary.Add(Dict_Key, Temp_List)
            End If

        Catch ex As Exception
            XtraMessageBox.Show("Μη Αναμενόμενο Σφάλμα (Add_To_Dictionary)." & vbNewLine & "Σφάλμα: " & ex.Message & " " & If(ex.InnerException IsNot Nothing, ex.InnerException.ToString, ""), "Μήνυμα Σφάλματος", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

    ''' <summary>
    ''' Returns False only when the user picks Cancel; with no pending entries it returns True
    ''' without asking. Yes runs the save handler through PerformClick and returns True even if some
    ''' entries stay unsaved, and No reverts every entry through Fr_Undo_All_Changes.
    ''' </summary>
    Private Function Fr_Save_Unsaved_Before_Close() As Boolean

        Dim Ok As Boolean = True

        Try

            If Fr_dictionary.Count > 0 Then

                Dim Res As DialogResult = XtraMessageBox.Show("Υπάρχουν μη καταχωρημένες τροποποιήσεις τιμών." & vbNewLine & "Θέλετε να γίνει Αποθήκευση ?", "Μήνυμα Επιβεβαίωσης", MessageBoxButtons.YesNoCancel, MessageBoxIcon.Question)

                Select Case Res
                    Case DialogResult.Yes
                        BTN_Save_To_DB.PerformClick()
                    Case DialogResult.No
                        Fr_Undo_All_Changes()
                    Case DialogResult.Cancel
                        Ok = False
                        ' This is called while the box is being unchecked, so setting it back to
                        ' checked restores edit mode in the UI.
                        CHK_Enable_Edit.Checked = True
                End Select

            End If

        Catch ex As Exception
            ' An exception raised before Cancel is chosen leaves Ok True, so the caller goes on to
            ' lock the grid.
            XtraMessageBox.Show("Μη Αναμενόμενο Σφάλμα (Fr_Save_Unsaved_Before_Close)." & vbNewLine & "Σφάλμα: " & ex.Message & " " & If(ex.InnerException IsNot Nothing, ex.InnerException.ToString, ""), "Μήνυμα Σφάλματος", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try

        Return Ok

    End Function

    ''' <summary>
    ''' Writes every tracked old value (item 5) back into the grid and empties Fr_dictionary.
    ''' Entries whose record code is not found in the Κωδικός column are dropped without restoring
    ''' anything.
    ''' </summary>
    Private Sub Fr_Undo_All_Changes()

        ' Undo_Active stays True while old values are written back, and Finally resets it even
        ' when the loop fails.
        Undo_Active = True

        ' The active filter is switched off so rows it hides can still be located by code; Finally
        ' turns it back on.
        GV_List.ActiveFilterEnabled = False

        Try

            If Not SplashScreenManager1.IsSplashFormVisible Then
                SplashScreenManager1.ShowWaitForm()
            End If
            SplashScreenManager1.SetWaitFormDescription("Επαναφορά τιμών σε εξέλιξη...")

            Dim UI_Counter As Integer = 0

            While (Fr_dictionary.Count > 0)

                ' The last key is taken each time. Each pass removes its entry, whether or not
                ' its row is found, so the loop ends once every entry has been taken.
                Dim Key As String = Fr_dictionary.Keys(Fr_dictionary.Count - 1)
                ' Item 1 is the record code. CInt needs it to be numeric; otherwise the exception
                ' ends the loop and the remaining entries stay in the dictionary.
                Dim Row_Handle As Integer = CInt(Fr_dictionary(Key).Item(1))
                ' Searches the Κωδικός column from row 0 for the code's display text, giving -1
                ' when no row matches.
                Dim Find_Row_Handle As Integer = GV_List.LocateByDisplayText(0, GV_List.Columns("Κωδικός"), Row_Handle.ToString)

                Dim COL_Name_View As String = Fr_dictionary(Key).Item(4).ToString
                Dim Old_Cell_Value As String = Fr_dictionary(Key).Item(5).ToString
                ' The entry is removed before the old value is written back, so it is already gone
                ' from the dictionary when the cell changes.
                Fr_dictionary.Remove(Key)

                If Find_Row_Handle > -1 Then

                    GV_List.SetRowCellValue(Find_Row_Handle, GV_List.Columns(COL_Name_View), Old_Cell_Value)

                    UI_Counter += 1

                    ' Every eighth restored cell lets pending messages run so the wait form can
                    ' repaint; with 20 entries this happens after the 8th and the 16th.
                    If UI_Counter = 8 Then
                        Application.DoEvents()
                        UI_Counter = 0
                    End If

                End If

            End While

        Catch ex As Exception
            XtraMessageBox.Show("Μη Αναμενόμενο Σφάλμα (Fr_Undo_All_Changes)." & vbNewLine & "Σφάλμα: " & ex.Message & " " & If(ex.InnerException IsNot Nothing, ex.InnerException.ToString, ""), "Μήνυμα Σφάλματος", MessageBoxButtons.OK, MessageBoxIcon.Error)
        Finally

            ' Finally restores the flag and the filter whatever happened, then rebuilds the
            ' changed-rows list from what remains in Fr_dictionary.
            Undo_Active = False

            GV_List.ActiveFilterEnabled = True

            GV_List.ClearSelection()
            Fr_Mark_Changed_Values()

            If SplashScreenManager1.IsSplashFormVisible Then
                SplashScreenManager1.CloseWaitForm()
            End If
        End Try

    End Sub

    ''' <summary>
    ''' Saves each pending entry with its own UPDATE and removes it once sent. A failed entry shows
    ''' an error and stays in Fr_dictionary while the loop moves on. The closing message reports
    ''' success only when the dictionary is empty, and that count includes entries dropped by the
    ''' Α.Φ.Μ check below.
    ''' </summary>
    Private Sub BTN_Save_To_DB_ItemClick(sender As Object, e As ItemClickEventArgs) Handles BTN_Save_To_DB.ItemClick

        Try

            If Not SplashScreenManager1.IsSplashFormVisible Then
                SplashScreenManager1.ShowWaitForm()
            End If
            SplashScreenManager1.SetWaitFormDescription("Αποθήκευση τιμών σε εξέλιξη...")
            Application.DoEvents()

            ' Walking from the last position down means removing the current entry does not shift
            ' the positions still to visit.
            For Pos As Integer = Fr_dictionary.Count - 1 To 0 Step -1

                Dim Key As String = Fr_dictionary.Keys(Pos)
                ' MasterKey holds item 0, the row handle given to Add_To_Dictionary, and is used
                ' below as a grid row handle. The database row is matched by item 1, the record
                ' code, against nr01.
                Dim MasterKey As Integer = CInt(Fr_dictionary(Key).Item(0))
                Dim MasterKey_VarChar As String = Fr_dictionary(Key).Item(1).ToString
                Dim Table As String = Fr_dictionary(Key).Item(2).ToString
                Dim TableColumn As String = Fr_dictionary(Key).Item(3).ToString
                Dim Column_Name_View As String = Fr_dictionary(Key).Item(4).ToString
                Dim New_Cell_Value As String = Fr_dictionary(Key).Item(7).ToString
                Dim SQL_Text As String = ""

                ' The saved Ενεργός value is the inverse of the grid checkbox value, so 0 and 1
                ' are swapped before saving; any other value passes through unchanged.
                Select Case Column_Name_View

                    Case "Ενεργός"

                        Select Case New_Cell_Value
                            Case "0" : New_Cell_Value = "1"
                            Case "1" : New_Cell_Value = "0"
                        End Select

                End Select

                ' A non-empty Α.Φ.Μ is looked up in a01 for a record holding the same value in the
                ' same column. If one is found and the user does not confirm, the entry is
                ' dropped, the cell is set back to item 5 (the old value), and no UPDATE is sent.
                Select Case Column_Name_View
                    Case "Α.Φ.Μ"

                        If New_Cell_Value <> "" Then

                            Dim Exist_Item As String = RETURN_SINGLE_VALUE("SELECT nr01 FROM [PEG_DB].a01 WHERE " & TableColumn & " = '" & MySqlHelper.EscapeString(New_Cell_Value) & "'")

                            If Exist_Item <> "" Then
                                Dim Res As DialogResult = XtraMessageBox.Show("Η τιμή [" & New_Cell_Value & "] που συμπληρώσατε στο πεδίο [" & Column_Name_View & "] υπάρχει ήδη στον πελάτη με κωδικό [" & Exist_Item & "]. Θέλετε να γίνει αποθήκευση ?", "Μήνυμα Επιβεβαίωσης", MessageBoxButtons.YesNo, MessageBoxIcon.Question)
                                If Res <> DialogResult.Yes Then
                                    Dim Cell_Value_Formated_Old As String = Fr_dictionary(Key).Item(5).ToString
                                    Fr_dictionary.Remove(Key)
                                    GV_List.SetRowCellValue(MasterKey, Column_Name_View, Cell_Value_Formated_Old)
                                    Continue For
                                End If
                            End If

                        End If

                End Select


                ' The comma after the new value means GET_REM_For_ERP_Update must supply at least
                ' one more SET assignment for the statement to be valid SQL. Both quoted values go
                ' through MySqlHelper.EscapeString first.
                SQL_Text = "UPDATE " & Table & " SET " & TableColumn & " = '" & MySqlHelper.EscapeString(New_Cell_Value) & "', " & vbNewLine & GET_REM_For_ERP_Update() & vbNewLine & " WHERE nr01 = '" & MySqlHelper.EscapeString(MasterKey_VarChar) & "'"

                Try
                    If SQL_Text <> "" Then
                        DATABASE_UPDATE(SQL_Text)
                    End If

                    ' Refresh and removal happen only after DATABASE_UPDATE returns; if it throws,
                    ' the entry stays pending and the counter is not updated.
                    GV_List.RefreshRowCell(MasterKey, GV_List.Columns(Column_Name_View))

                    Fr_dictionary.Remove(Key)
                    ' TXT_Changed_Values shows how many entries are still pending after each
                    ' successful save.
                    TXT_Changed_Values.EditValue = Fr_dictionary.Count.ToString
                    Application.DoEvents()

                Catch ex As Exception
                    XtraMessageBox.Show("Μη Αναμενόμενο Σφάλμα (BTN_Save_To_DB_ItemClick)." & vbNewLine & "Σφάλμα: " & ex.Message & " " & If(ex.InnerException IsNot Nothing, ex.InnerException.ToString, ""), "Μήνυμα Σφάλματος", MessageBoxButtons.OK, MessageBoxIcon.Error)
                End Try

            Next

        Catch ex As Exception
            XtraMessageBox.Show("Μη Αναμενόμενο Σφάλμα (BTN_Save_To_DB_ItemClick)." & vbNewLine & "Σφάλμα: " & ex.Message & " " & If(ex.InnerException IsNot Nothing, ex.InnerException.ToString, ""), "Μήνυμα Σφάλματος", MessageBoxButtons.OK, MessageBoxIcon.Error)
        Finally

            If SplashScreenManager1.IsSplashFormVisible Then
                SplashScreenManager1.CloseWaitForm()
            End If

            ' Any entry left in the dictionary means an UPDATE failed or the loop stopped early on
            ' an exception.
            If Fr_dictionary.Count = 0 Then
                XtraMessageBox.Show("Η αποθήκευση τιμών ολοκληρώθηκε επιτυχώς.", "Μήνυμα Ενημέρωσης", MessageBoxButtons.OK, MessageBoxIcon.Information)
            Else
                XtraMessageBox.Show("Δεν ολοκληρώθηκε επιτυχώς η αποθήκευση όλων των τιμών.", "Μήνυμα Ενημέρωσης", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            End If

        End Try

    End Sub

    ''' <summary>
    ''' Builds a new AlertControl on each call and shows it on this form. The title gets the current
    ''' time as HH:mm:ss, and the body names the column above the error text. An AutoFormDelay of
    ''' 15000 ms keeps the alert up for about 15 seconds, and any exception is swallowed.
    ''' </summary>
    Private Sub Fr_Error_Alert(Title As String, Column As String, ErrorText As String)
        Try
            Dim myAlert As New AlertControl With {
                    .AllowHotTrack = False,
                    .AllowHtmlText = False,
                    .AutoFormDelay = 15000,
                    .AutoHeight = True
                }

            myAlert.AppearanceCaption.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
            myAlert.AppearanceCaption.ForeColor = Color.DeepSkyBlue
            myAlert.AppearanceCaption.Font = New Font("Tahoma", 10, FontStyle.Bold)
            myAlert.AppearanceText.Font = New Font("Tahoma", 9, FontStyle.Regular)
            myAlert.AppearanceText.ForeColor = Color.Yellow

            myAlert.Show(Me, Title & " (" & DateTime.Now.ToString(("HH:mm:ss")) & ")", "Στήλη: " & Column & vbNewLine & ErrorText, My.Resources.cancel_16x16)

        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>
    ''' Only Yes reverts; closing or answering No leaves the pending changes as they are.
    ''' </summary>
    Private Sub BTN_Undo_All_ItemClick(sender As Object, e As ItemClickEventArgs) Handles BTN_Undo_All.ItemClick
        Dim Res As DialogResult = XtraMessageBox.Show("Να γίνει επαναφορά αρχικών τιμων σε όλες τις στήλες ?", "Μήνυμα Επιβεβαίωσης", MessageBoxButtons.YesNo, MessageBoxIcon.Question)
        If Res = DialogResult.Yes Then
            Fr_Undo_All_Changes()
        End If
    End Sub

    ''' <summary>
    ''' Posting on every value change writes the checkbox value into the grid row at once, instead
    ''' of when the cell loses focus.
    ''' </summary>
    Private Sub Col_Grid_Checkbox_Editor_EditValueChanged(sender As Object, e As EventArgs)
        GV_List.PostEditor()
    End Sub

    ''' <summary>
    ''' Same immediate post for the spin editor, so typed numbers reach the row without leaving the
    ''' cell.
    ''' </summary>
    Private Sub Col_Grid_Spin_Editor_EditValueChanged(sender As Object, e As EventArgs)
        GV_List.PostEditor()
    End Sub

    ''' <summary>
    ''' Same immediate post for the lookup editor, so a picked item reaches the row at once.
    ''' </summary>
    Private Sub Col_Grid_LUE_Editor_EditValueChanged(sender As Object, e As EventArgs)
        GV_List.PostEditor()
    End Sub


    ''' <summary>
    ''' Same immediate post for the text editor, so each keystroke's value reaches the row.
    ''' </summary>
    Private Sub Col_Grid_Text_Editor_EditValueChanged(sender As Object, e As EventArgs)
        GV_List.PostEditor()
    End Sub

    ''' <summary>
    ''' Checking rebuilds the list of changed record codes unless a conflicting filter is active.
    ''' Unchecking clears the list and refreshes the grid.
    ''' </summary>
    Private Sub CHK_Show_Changed_CheckedChanged(sender As Object, e As ItemClickEventArgs) Handles CHK_Show_Changed.CheckedChanged
        Dim Ok As Boolean = True

        Select Case CHK_Show_Changed.Checked
            Case True
                If Ok Then

                    ' Or, not OrElse, evaluates both sides. Either find-panel text in filter mode
                    ' or checked row filters refuses the option, sets the box back to False and
                    ' changes nothing else.
                    If (GV_List.OptionsFind.Behavior = FindPanelBehavior.Filter AndAlso GV_List.FindFilterText <> "") Or Chk_Show_Row_Filters.Checked Then
                        XtraMessageBox.Show("Για να ενεργοποιήσετε την επιλογή, απενεργοποιήστε πρώτα τα [Φίλτρα] καθώς την [Αναζήτηση] ή ορίστε [Μαρκάρισμα] αντί [Απομόνωση].", "Μήνυμα Ειδοποίησης", MessageBoxButtons.OK, MessageBoxIcon.Information)
                        CHK_Show_Changed.Checked = False
                        Exit Sub
                    End If

                    Fr_Mark_Changed_Values()

                End If
            Case False
                ' Clearing the list and then refreshing lets the grid re-read its rows with no
                ' codes listed.
                Fr_Row_Filter_List.Clear()
                GV_List.RefreshData()

        End Select
    End Sub

    ''' <summary>
    ''' Rebuilds Fr_Row_Filter_List from the record code (item 1) of every pending entry, then
    ''' refreshes the grid. A record changed in two columns adds its code twice, and with no entries
    ''' the list ends empty. It is also called after undo, whether or not CHK_Show_Changed is
    ''' checked.
    ''' </summary>
    Private Sub Fr_Mark_Changed_Values()
        Fr_Row_Filter_List.Clear()

        For Each Item As KeyValuePair(Of String, List(Of String)) In Fr_dictionary
            Fr_Row_Filter_List.Add(Item.Value(1))
        Next

        GV_List.RefreshData()

    End Sub

End Class
