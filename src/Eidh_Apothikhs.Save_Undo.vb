' Writes the grid's pending cell edits back to the database, undoes them on request, marks the
' rows that carry them, shows each edited cell's original value as a tooltip, and saves the grid
' layouts when the form closes. All of these share Fr_dictionary, whose keys join a row's ΜΚ
' value, "[[]]" and a column field name. Each value list holds the row handle at 0, the list ID at
' 1, the table and column names at 2 to 4, the original value at 5 and the new value at 7. Saving
' removes an entry only after its UPDATE succeeds, so the entries left over are the edits still
' unsaved.
Imports System.IO
Imports DevExpress.Utils
Imports DevExpress.XtraBars
Imports DevExpress.XtraEditors
Imports DevExpress.XtraGrid.Views.Grid
Imports DevExpress.XtraGrid.Views.Grid.ViewInfo
Imports MySql.Data.MySqlClient

Partial Public Class Eidh_Apothikhs
    Inherits DevExpress.XtraEditors.XtraForm

    ''' <summary>
    ''' Bundles a grid row handle and a column name with an MK string.
    ''' </summary>
    Public Class CellInfo
        Public RowHandle As Integer
        Public Col_Name As String
        Public MK As String

        Public Sub New(RowHandle As Integer, Col_Name As String, MK As String)
            Me.RowHandle = RowHandle
            Me.Col_Name = Col_Name
            Me.MK = MK
        End Sub
    End Class

    ''' <summary>
    ''' Walks the pending edits from the last index down to 0. Each saved entry is removed inside
    ''' the loop, and counting down keeps the indexes still to visit valid. Skipped or failed
    ''' entries stay in Fr_dictionary and decide the closing message.
    ''' </summary>
    Private Sub BTN_Save_To_DB_ItemClick(sender As Object, e As ItemClickEventArgs) Handles BTN_Save_To_DB.ItemClick

        Try

            If Not SplashScreenManager1.IsSplashFormVisible Then
                SplashScreenManager1.ShowWaitForm()
            End If
            SplashScreenManager1.SetWaitFormDescription("Αποθήκευση τιμών σε εξέλιξη...")
            ' Lets the wait form paint before the loop keeps the UI thread busy.
            Application.DoEvents()

            For g As Integer = Fr_dictionary.Count - 1 To 0 Step -1
                Dim key As String = Fr_dictionary.Keys(g)
                Dim v As Integer = CInt(Fr_dictionary(key)(0))
                Dim v_List_ID As String = Fr_dictionary(key)(1).ToString
                Dim v_Table_Name As String = Fr_dictionary(key)(2).ToString
                Dim v_Column_Name As String = Fr_dictionary(key)(3).ToString
                Dim v_Column_Name_GR As String = Fr_dictionary(key)(4).ToString
                Dim v_New_Val As String = Fr_dictionary(key)(7).ToString
                Dim v_SQL As String = ""


                ' These two check columns are stored inverted. A grid value "1" is written as "0"
                ' and "0" as "1". Any other value passes through unchanged.
                If {"Ενεργό", "Συμμετέχει σε Απογραφή"}.Contains(v_Column_Name_GR) Then
                    If v_New_Val = "0" Then
                        v_New_Val = "1"
                    ElseIf v_New_Val = "1" Then
                        v_New_Val = "0"
                    End If
                End If

                ' Factory code and barcode must be unique across items, so a non-empty new value
                ' is first looked up in i00. An empty value skips the check.
                If {"Αντιστοιχία (Κωδ. Εργοστασίου)", "Barcode"}.Contains(v_Column_Name_GR) Then

                    If v_New_Val <> "" Then
                        Dim v_Schedio_Eidous As String = RETURN_SINGLE_VALUE("SELECT pno FROM [PEG_DB].i00 WHERE " & v_Column_Name & " = '" & MySqlHelper.EscapeString(v_New_Val) & "'")
                        If v_Schedio_Eidous <> "" Then
                            Fr_Error_Alert("Απαγόρευση Αποθήκευσης", v_Column_Name_GR, "Η τιμή [" & v_New_Val & "] υπάρχει στο είδος με κωδικό [" & v_Schedio_Eidous & "]")
                            ' Skipping leaves the entry in Fr_dictionary. The counter stays up,
                            ' and the final message reports that not all values were saved.
                            Continue For
                        End If
                    End If

                End If

                ' Only the value and the list ID pass through EscapeString. The
                ' GET_REM_For_ERP_Update fragment is placed between the SET value and the WHERE on
                ' nr01.
                v_SQL = "UPDATE " & v_Table_Name & " SET " & v_Column_Name & " = '" & MySqlHelper.EscapeString(v_New_Val) & "', " & vbCrLf &
                        GET_REM_For_ERP_Update() & vbCrLf &
                        " WHERE " & "nr01" & " = '" & MySqlHelper.EscapeString(v_List_ID) & "'"

                ' A failure here shows an error and keeps the entry pending, and the loop goes on
                ' with the next edit.
                Try

                    If v_SQL <> "" Then DATABASE_UPDATE(v_SQL)

                    ' Updates the grid's last-change columns locally with the current time and
                    ' user instead of reloading the row.
                    GV_List.SetRowCellValue(v, "Ημ. Τελευταίας Τροποποίησης", Date.Now.ToString("yyyy/MM/dd HH:mm:ss"))
                    GV_List.SetRowCellValue(v, "Χρήστης Τελευταίας Τροποποίησης", MainForm.Username)
                    GV_List.RefreshRowCell(v, GV_List.Columns(v_Column_Name_GR))
                    ' Removing the entry only after the update succeeds keeps failed edits
                    ' available for another save.
                    Fr_dictionary.Remove(key)
                    TXT_Changed_Values.EditValue = Fr_dictionary.Count.ToString
                    Application.DoEvents()

                Catch ex As Exception
                    XtraMessageBox.Show("Μη Αναμενόμενο Σφάλμα (BTN_Save_To_DB_ItemClick)." &
                                   vbCrLf & "Σφάλμα: " & ex.Message & " " & If(ex.InnerException IsNot Nothing, ex.InnerException.ToString, ""),
                                   "Μήνυμα Σφάλματος",
                                   MessageBoxButtons.OK,
                                   MessageBoxIcon.Error)
                End Try

            Next

        Catch ex As Exception
            XtraMessageBox.Show("Μη Αναμενόμενο Σφάλμα (BTN_Save_To_DB_ItemClick)." &
                                   vbCrLf & "Σφάλμα: " & ex.Message & " " & If(ex.InnerException IsNot Nothing, ex.InnerException.ToString, ""),
                                   "Μήνυμα Σφάλματος",
                                   MessageBoxButtons.OK,
                                   MessageBoxIcon.Error)
        Finally
            If SplashScreenManager1.IsSplashFormVisible Then
                SplashScreenManager1.CloseWaitForm()
            End If
            ' The result depends only on what is left. So an empty dictionary at the start also
            ' reports success.
            If Fr_dictionary.Count = 0 Then
                XtraMessageBox.Show("Η αποθήκευση τιμών ολοκληρώθηκε επιτυχώς.", "Μήνυμα Ενημέρωσης", MessageBoxButtons.OK, MessageBoxIcon.Information)
            Else
                XtraMessageBox.Show("Δεν ολοκληρώθηκε επιτυχώς η αποθήκευση όλων των τιμών.", "Μήνυμα Ενημέρωσης", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            End If
        End Try

    End Sub

#Region "Error Alert Notification"

    Private Sub Fr_Error_Alert(Title As String, Column As String, ErrorText As String)

        ' Exceptions are swallowed, so an alert that fails to show cannot interrupt the save loop
        ' that calls this.
        Try
            ' Closes itself after 15000 ms (15 seconds). HTML text is off, so the values appear
            ' literally.
            Dim Al_CC As New DevExpress.XtraBars.Alerter.AlertControl With {
                    .AllowHotTrack = False,
                    .AllowHtmlText = False,
                    .AutoFormDelay = 15000,
                    .AutoHeight = True
                }
            Al_CC.AppearanceCaption.TextOptions.HAlignment = HorzAlignment.Center
            Al_CC.AppearanceCaption.ForeColor = Color.DeepSkyBlue
            Al_CC.AppearanceCaption.Font = New Font("Tahoma", 10, FontStyle.Bold)
            Al_CC.AppearanceText.Font = New Font("Tahoma", 9, FontStyle.Regular)
            Al_CC.AppearanceText.ForeColor = Color.Yellow
            ' The timestamp in the caption tells apart several alerts raised in one save.
            Al_CC.Show(Me, Title & " (" & Date.Now.ToString("HH:mm:ss") & ")", "Στήλη: " & Column & vbCrLf & ErrorText, My.Resources.cancel_16x16)

        Catch ex As Exception
        End Try

    End Sub

#End Region

    Private Sub BTN_Undo_All_ItemClick(sender As Object, e As ItemClickEventArgs) Handles BTN_Undo_All.ItemClick

        ' Reverting needs a Yes answer because it discards every pending edit.
        If XtraMessageBox.Show("Να γίνει επαναφορά αρχικών τιμων σε όλες τις στήλες ?", "Μήνυμα Επιβεβαίωσης", MessageBoxButtons.YesNo, MessageBoxIcon.Question) = DialogResult.Yes Then
            Fr_Undo_All_Changes()
        End If

    End Sub

    ''' <summary>
    ''' PostEditor pushes the editor's value into the grid's data as soon as it changes, not only
    ''' when the cell loses focus. The four handlers below do the same for their editor types.
    ''' </summary>
    Private Sub Col_Grid_Checkbox_Editor_EditValueChanged(sender As Object, e As EventArgs)
        GV_List.PostEditor()
    End Sub

    Private Sub Col_Grid_Spin_Editor_EditValueChanged(sender As Object, e As EventArgs)
        GV_List.PostEditor()
    End Sub

    Private Sub Col_Grid_LUE_Editor_EditValueChanged(sender As Object, e As EventArgs)
        GV_List.PostEditor()
    End Sub

    Private Sub Col_Grid_Text_Editor_EditValueChanged(sender As Object, e As EventArgs)
        GV_List.PostEditor()
    End Sub

    Private Sub Col_Grid_RichEdit_Synoptikh_Perigrafh_GR_EditValueChanged(sender As Object, e As EventArgs)
        GV_List.PostEditor()
    End Sub

    Private Sub CHK_Show_Changed_CheckedChanged(sender As Object, e As ItemClickEventArgs) Handles CHK_Show_Changed.CheckedChanged

        Select Case CHK_Show_Changed.Checked

            Case True

                ' Marking changed rows is refused while the find panel filters by text or the row
                ' filters are shown.
                If (GV_List.OptionsFind.Behavior = FindPanelBehavior.Filter AndAlso GV_List.FindFilterText <> "") Or Chk_Show_Row_Filters.Checked Then
                    XtraMessageBox.Show("Για να ενεργοποιήσετε την επιλογή, απενεργοποιήστε πρώτα τα [Φίλτρα] καθώς την [Αναζήτηση] ή ορίστε [Μαρκάρισμα] αντί [Απομόνωση].", "Μήνυμα Ειδοποίησης", MessageBoxButtons.OK, MessageBoxIcon.Information)
                    ' Resets the check item, so it never stays on when the request is refused.
                    CHK_Show_Changed.Checked = False
                    Exit Sub
                Else
                    Fr_Mark_Changed_Values()
                End If

            Case False
                ' Unchecking empties the list and refreshes the grid, so the marking disappears.
                Fr_Row_Filter_List.Clear()
                GV_List.RefreshData()
        End Select

    End Sub

    ''' <summary>
    ''' Rebuilds Fr_Row_Filter_List from the list IDs of the pending entries. A row with several
    ''' edited columns adds its ID once per column. The grid is then refreshed so its rows are read
    ''' again.
    ''' </summary>
    Private Sub Fr_Mark_Changed_Values()

        Fr_Row_Filter_List.Clear()
        For Each kvp As KeyValuePair(Of String, List(Of String)) In Fr_dictionary
            Fr_Row_Filter_List.Add(kvp.Value(1))
        Next

        GV_List.RefreshData()

    End Sub

    ''' <summary>
    ''' Shows the original value of an edited cell while the pointer rests on it.
    ''' </summary>
    Private Sub ToolTipController1_GetActiveObjectInfo(sender As Object, e As ToolTipControllerGetActiveObjectInfoEventArgs) Handles ToolTipController1.GetActiveObjectInfo
        Try
            If e.SelectedControl IsNot Grid_List Then Exit Sub

            Dim info As ToolTipControlInfo = Nothing
            Dim hi As GridHitInfo = GV_List.CalcHitInfo(e.ControlMousePosition)
            ' Negative handles belong to group or other non-data rows, which have no ΜΚ value.
            If hi.RowHandle < 0 Then Exit Sub

            If hi.HitTest = GridHitTest.Cell Then
                Dim col As String = hi.Column.FieldName.ToString()
                ' Builds the key the same way the dictionary does. ΜΚ "A12" and field "Barcode"
                ' give "A12[[]]Barcode".
                Dim v_Key As String = GV_List.GetRowCellValue(hi.RowHandle, "ΜΚ").ToString & "[[]]" & col

                If Fr_dictionary.ContainsKey(v_Key) Then
                    If Fr_dictionary(v_Key)(5) IsNot Nothing Then

                        ' Combining hit type, row and column gives each cell its own tooltip
                        ' object. Moving to another cell then shows new text. Any exception, such
                        ' as a missing ΜΚ value, means no tooltip is shown.
                        Dim key As Object = hi.HitTest.ToString() & hi.RowHandle.ToString() & col
                        Dim text As String = " Αρχική Τιμή: " & Fr_dictionary(v_Key)(5).ToString
                        info = New ToolTipControlInfo(key, text) With {
                            .IconType = ToolTipIconType.Information,
                            .AllowHtmlText = DefaultBoolean.False
                        }
                    End If
                End If
            End If
            If info IsNot Nothing Then e.Info = info

        Catch ex As Exception
        End Try
    End Sub

    Private Sub Eidh_Apothikhs_FormClosing(sender As Object, e As FormClosingEventArgs) Handles Me.FormClosing

        ' A False result from the unsaved-changes check cancels the close and skips saving the
        ' layout.
        If Not Fr_Save_Unsaved_Before_Close() Then
            e.Cancel = True
            Exit Sub
        Else
            ' The find panel and row filters are switched off before the layouts are captured.
            Me.Chk_Show_Find.Checked = False
            Me.Chk_Show_Row_Filters.Checked = False
            For Each View As DevExpress.XtraGrid.Views.BandedGrid.BandedGridView In Me.Grid_List.ViewCollection
                Try
                    ' Each view's layout is serialized to memory and stored by form name and view
                    ' name. A failure is reported for that view only, and the loop moves on.
                    Dim layoutStream As New MemoryStream()
                    View.SaveLayoutToStream(layoutStream)
                    Dim layoutBuffer() As Byte = layoutStream.ToArray()
                    Save_Grid_Layout(Me.Name, View.Name, layoutBuffer)
                Catch ex As Exception
                    XtraMessageBox.Show("Μη Αναμενόμενο Σφάλμα (Eidh_Apothikhs_FormClosing). // Αδύνατη αποθήκευση View Layout [" & View.Name & "]" &
                                   vbCrLf & "Σφάλμα: " & ex.Message & " " & If(ex.InnerException IsNot Nothing, ex.InnerException.ToString, ""),
                                   "Μήνυμα Σφάλματος",
                                   MessageBoxButtons.OK,
                                   MessageBoxIcon.Error)
                End Try
            Next
        End If

        If Not e.Cancel Then
            ' Disposes the form once closing goes ahead.
            Me.Dispose()
        End If

    End Sub

End Class
