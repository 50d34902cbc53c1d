Imports System.IO

Imports DevExpress.Utils
Imports DevExpress.XtraBars.Alerter
Imports DevExpress.XtraEditors
Imports DevExpress.XtraGrid.Views.BandedGrid
Imports DevExpress.XtraGrid.Views.Grid.ViewInfo

Partial Public Class Eidh_Texn_Xar
    Inherits DevExpress.XtraEditors.XtraForm

    Public Class CellInfo
        Public RowHandle As Integer
        Public Col_Name As String
        Public MK As String
        Public Sub New(ByVal RowHandle As Integer, ByVal Col_Name As String, ByVal MK As String)
            Me.RowHandle = RowHandle : Me.Col_Name = Col_Name : Me.MK = MK
        End Sub
    End Class

#Region "Save & Undo All Changes"

    ''' <summary>
    ''' Pending edits are taken from the last entry to the first by index, because each saved entry
    ''' is removed inside the loop and this order keeps the remaining indices valid. Entry slots
    ''' read here: 0 row handle, 1 NR01, 2 table, 3 database column, 4 grid column caption, 7 new
    ''' value. An exception outside the inner Try, for example CInt on a non-numeric value or a
    ''' characteristic with no matching row, ends the whole loop, and the entries not yet processed
    ''' stay pending.
    ''' </summary>
    Private Sub BTN_Save_To_DB_ItemClick(sender As Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles BTN_Save_To_DB.ItemClick

        Try

            If Not SplashScreenManager1.IsSplashFormVisible Then SplashScreenManager1.ShowWaitForm()

            SplashScreenManager1.SetWaitFormDescription("Αποθήκευση τιμών σε εξέλιξη...")

            For I As Integer = Fr_dictionary.Count - 1 To 0 Step -1

                Dim Row_Key As String = Fr_dictionary.Keys(I)

                Dim Row_Handle As Integer = CInt(Fr_dictionary(Row_Key)(0))
                Dim NR01 As String = Fr_dictionary(Row_Key)(1).ToString
                Dim Table As String = Fr_dictionary(Row_Key)(2).ToString
                Dim Column As String = Fr_dictionary(Row_Key)(3).ToString
                Dim Col_Perigrafh As String = Fr_dictionary(Row_Key)(4).ToString
                Dim New_Value As String = Fr_dictionary(Row_Key)(7).ToString

                Dim UpDateSTMT As String = ""

                ' Characteristic columns are stored as rows of i39, not as a column of the item,
                ' so they are replaced by a delete and an optional insert instead of an UPDATE.
                If TX_Xarakthristika_List.Contains(Col_Perigrafh) Then

                    Dim Row As DataRow() = TMP_DataSet.Tables("TX_Xarakthristika").Select("[Περιγραφή] = '" & Col_Perigrafh & "'")

                    Dim X_Kwd As String = Row(0)("Κωδ.").ToString

                    ' The list holds every characteristic code except the edited one. For example,
                    ' with codes 5, 6 and 7 and code 6 edited, the list becomes "5,7". The DELETE
                    ' then removes this item's row for code 6, along with any row outside the
                    ' current group.
                    Dim Prev_MKs As List(Of Object) = TMP_DataSet.Tables("TX_Xarakthristika").AsEnumerable().Select(Function(rw) rw("Κωδ.")).ToList()

                    Prev_MKs.RemoveAll(Function(o) o.ToString = X_Kwd)

                    Dim Tmp_OR_MKs As String = String.Join(",", Prev_MKs)

                    ' With only one characteristic the list would be empty and give "IN ()", so
                    ' -99 keeps the SQL valid.
                    If Tmp_OR_MKs = "" Then Tmp_OR_MKs = "-99"

                    Call DATABASE_DELETE("DELETE
						FROM [PEG_DB].i39 
						WHERE i00 = " & NR01 & "
						  AND (
								p07 NOT IN (" & TMP_DataSet.Tables("TX_Omada").Rows(0)("ΜΚ").ToString & ")
								OR
								p02 NOT IN (" & Tmp_OR_MKs & ")
							  )")

                    ' A value of zero or less leaves the characteristic deleted, with no new row.
                    If CInt(New_Value) > 0 Then

                        Dim i39_N01 As Long = Find_New_NR01("i39")

                        ' Ten values are listed for sixteen columns, so GET_REM_For_ERP_Insert
                        ' must supply exactly the six rem fields, in the order of the column list.
                        UpDateSTMT = "INSERT INTO [PEG_DB].i39 (nr01, p01, p03, p07, p02, p08, p06, p04, p05, i00, remdate, remtime, remuser, remfdate, remftime, remfuser) VALUES ('" & CStr(i39_N01) & "', 
'" & GV_List.GetRowCellValue(Row_Handle, GV_List.Columns("Κωδικός")).ToString.Replace("'", "''") & "', 
'0', 
'" & TMP_DataSet.Tables("TX_Omada").Rows(0)("ΜΚ").ToString & "', 
'" & X_Kwd & "', 
'" & New_Value & "', 
'1', 
'<!--Pegasus Html Memo -->', 
'<!--Pegasus Html Memo -->', 
'" & NR01 & "', 
" & GET_REM_For_ERP_Insert() & ")"
                    End If

                Else
                    ' These two flags are written inverted: a grid value of 0 is stored as 1 and 1
                    ' as 0. Any other value passes unchanged.
                    If {"Ενεργό", "Συμμετέχει σε Απογραφή"}.Contains(Col_Perigrafh) Then
                        If New_Value = "0" Then
                            New_Value = "1"
                        ElseIf New_Value = "1" Then
                            New_Value = "0"
                        End If
                    End If

                    ' These two columns must not repeat across items. An empty value is not
                    ' checked.
                    If {"Αντιστοιχία (Κωδ. Εργοστασίου)", "Barcode"}.Contains(Col_Perigrafh) Then

                        If New_Value <> "" Then

                            Dim Existing_Pno As String = RETURN_SINGLE_VALUE("SELECT pno FROM [PEG_DB].i00 WHERE " & Column & " = '" & New_Value.Replace("'", "''") & "'")
                            If Existing_Pno <> "" Then
                                Fr_Error_Alert("Απαγόρευση Αποθήκευσης", Col_Perigrafh, "Η τιμή [" & New_Value & "] υπάρχει στο είδος με κωδικό [" & Existing_Pno & "]")
                                ' A rejected value skips the write and keeps its entry, so the
                                ' final message reports an incomplete save.
                                Continue For
                            End If
                        End If
                    End If

                    UpDateSTMT = "UPDATE " & Table & " SET " & Column & " = '" & New_Value.Replace("'", "''") & "', 
" & GET_REM_For_ERP_Update() & "
 WHERE nr01 = '" & NR01 & "'"
                End If

                ' Each entry has its own Try. One failed write shows an error and keeps its entry,
                ' and the loop moves on to the next one.
                Try

                    If UpDateSTMT <> "" Then

                        Call DATABASE_UPDATE(UpDateSTMT)

                    End If

                    ' A characteristic change writes only to i39, so the item row's rem fields are
                    ' refreshed separately to record the change on the item.
                    If TX_Xarakthristika_List.Contains(Col_Perigrafh) Then
                        Call DATABASE_UPDATE("UPDATE [PEG_DB].i00 SET " & GET_REM_For_ERP_Update() & " WHERE nr01 = '" & NR01 & "'")
                    End If

                    GV_List.SetRowCellValue(Row_Handle, "Ημ. Τελευταίας Τροποποίησης", DateTime.Now.ToString("yyyy/MM/dd HH:mm:ss"))
                    GV_List.SetRowCellValue(Row_Handle, "Χρήστης Τελευταίας Τροποποίησης", MainForm.Username)

                    ' The cell is redrawn after the grid values are set, so its appearance
                    ' reflects the saved state.
                    GV_List.RefreshRowCell(Row_Handle, GV_List.Columns(Col_Perigrafh))

                    ' The entry is removed only after its writes succeed.
                    Fr_dictionary.Remove(Row_Key)

                    TXT_Changed_Values.EditValue = Fr_dictionary.Count.ToString
                    ' This lets the wait form and the counter repaint between database calls.
                    Application.DoEvents()

                Catch ex As Exception
                    XtraMessageBox.Show("Μη Αναμενόμενο Σφάλμα (BTN_Save_To_DB_ItemClick)." & ControlChars.NewLine &
                                            "Σφάλμα: " & ex.Message & " " & If(ex.InnerException Is Nothing, "", ex.InnerException.ToString), "Μήνυμα Σφάλματος", MessageBoxButtons.OK, MessageBoxIcon.Error)
                End Try

            Next

        Catch ex As Exception
            XtraMessageBox.Show("Μη Αναμενόμενο Σφάλμα (BTN_Save_To_DB_ItemClick)." & ControlChars.NewLine &
                                "Σφάλμα: " & ex.Message & " " & If(ex.InnerException Is Nothing, "", ex.InnerException.ToString), "Μήνυμα Σφάλματος", MessageBoxButtons.OK, MessageBoxIcon.Error)
        Finally
            If SplashScreenManager1.IsSplashFormVisible Then SplashScreenManager1.CloseWaitForm()
            ' Success is judged only by an empty dictionary. An empty dictionary at the start also
            ' gives the success message.
            If Fr_dictionary.Count = 0 Then
                XtraMessageBox.Show("Η αποθήκευση τιμών ολοκληρώθηκε επιτυχώς.", "Μήνυμα Ενημέρωσης", MessageBoxButtons.OK, MessageBoxIcon.Information)
            Else
                XtraMessageBox.Show("Δεν ολοκληρώθηκε επιτυχώς η αποθήκευση όλων των τιμών.", "Μήνυμα Ενημέρωσης", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            End If
        End Try

    End Sub

    Private Sub Fr_Error_Alert(ByVal Title As String, ByVal Column As String, ByVal ErrorText As String)
        Try

            ' A new alert control is made for each message and closes by itself after 15000 ms,
            ' which is 15 seconds.
            Dim alertControl As New AlertControl() With {.AllowHotTrack = False, .AllowHtmlText = False, .AutoFormDelay = 15000, .AutoHeight = True}
            alertControl.AppearanceCaption.TextOptions.HAlignment = HorzAlignment.Center
            alertControl.AppearanceCaption.ForeColor = Color.DeepSkyBlue
            alertControl.AppearanceCaption.Font = New Font("Tahoma", 10, FontStyle.Bold)

            alertControl.AppearanceText.Font = New Font("Tahoma", 9, FontStyle.Regular)
            alertControl.AppearanceText.ForeColor = Color.Yellow

            ' Disposal is posted with BeginInvoke so it runs after the closing event returns. When
            ' the form has no handle, it is disposed at once.
            AddHandler alertControl.FormClosing, Sub(s, a) If Me.IsHandleCreated Then Me.BeginInvoke(New MethodInvoker(AddressOf alertControl.Dispose)) Else alertControl.Dispose()

            alertControl.Show(Me, Title & " (" & DateTime.Now.ToString("HH:mm:ss") & ")", "Στήλη: " & Column & ControlChars.NewLine & ErrorText, My.Resources.cancel_16x16)

        Catch ex As Exception

        End Try
    End Sub

    Private Sub BTN_Undo_All_ItemClick(sender As Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles BTN_Undo_All.ItemClick
        If XtraMessageBox.Show("Να γίνει επαναφορά αρχικών τιμων σε όλες τις στήλες ?", "Μήνυμα Επιβεβαίωσης", MessageBoxButtons.YesNo, MessageBoxIcon.Question) = Windows.Forms.DialogResult.Yes Then
            Fr_Undo_All_Changes()
        End If
    End Sub

    ''' <summary>
    ''' PostEditor commits the editor's value to the grid as soon as it changes, not only when the
    ''' cell loses focus. The four handlers below do the same for the other editor types.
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

#End Region ' Save & Undo All Changes

#Region "Filters & Find"

    Private Sub CHK_Show_Changed_CheckedChanged(sender As Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles CHK_Show_Changed.CheckedChanged
        Select Case CHK_Show_Changed.Checked
            Case True
                ' The changed-rows filter is refused while the find panel is filtering with text
                ' or while row filters are shown. Unchecking here runs this handler again through
                ' the False branch.
                If (GV_List.OptionsFind.Behavior = FindPanelBehavior.Filter AndAlso GV_List.FindFilterText <> "") Or Chk_Show_Row_Filters.Checked Then
                    XtraMessageBox.Show("Για να ενεργοποιήσετε την επιλογή, απενεργοποιήστε πρώτα τα [Φίλτρα] καθώς την [Αναζήτηση] ή ορίστε [Μαρκάρισμα] αντί [Απομόνωση].", "Μήνυμα Ειδοποίησης", MessageBoxButtons.OK, MessageBoxIcon.Information)
                    CHK_Show_Changed.Checked = False
                Else
                    Call Fr_Mark_Changed_Values()
                End If
            Case False
                ' Clearing the id list and refreshing removes the changed-rows filtering.
                Fr_Row_Filter_List.Clear()
                GV_List.RefreshData()
        End Select
    End Sub

    ''' <summary>
    ''' The id list is rebuilt from scratch with one id per pending entry, so an item with several
    ''' changed cells is added several times.
    ''' </summary>
    Private Sub Fr_Mark_Changed_Values()

        Fr_Row_Filter_List.Clear()

        For Each item In Fr_dictionary
            Fr_Row_Filter_List.Add(item.Value.Item(1)) 'add the NR01 value as filter id
        Next

        GV_List.RefreshData()

    End Sub


#End Region ' Filters & Find

#Region "GridView ToolTip"

    Private Sub ToolTipController1_GetActiveObjectInfo(sender As Object, e As DevExpress.Utils.ToolTipControllerGetActiveObjectInfoEventArgs) Handles ToolTipController1.GetActiveObjectInfo
        Try
            If e.SelectedControl IsNot Grid_List Then Return

            Dim info As ToolTipControlInfo = Nothing

            Dim hi As GridHitInfo = GV_List.CalcHitInfo(e.ControlMousePosition)
            ' Negative handles, such as group rows, get no tooltip.
            If hi.RowHandle < 0 Then Return

            'ToolTip Original Value Of Cell
            If hi.HitTest = GridHitTest.RowCell Then

                Dim Col_Name As String = hi.Column.FieldName.ToString

                ' The key must be built the same way the pending entries are keyed, from the row's
                ' ΜΚ value, "[[]]" and the field name, or no original value is found.
                Dim Dict_Key As String = GV_List.GetRowCellValue(hi.RowHandle, "ΜΚ").ToString & "[[]]" & Col_Name

                If Fr_dictionary.ContainsKey(Dict_Key) AndAlso Fr_dictionary(Dict_Key)(6) IsNot Nothing Then
                    ' The tooltip object combines hit test, row handle and column, so the tip
                    ' stays put within one cell and is replaced when the mouse moves to another
                    ' cell.
                    Dim o As Object = hi.HitTest.ToString & hi.RowHandle.ToString & "[[]]" & Col_Name
                    Dim original_Value As String = " Αρχική Τιμή: " & Fr_dictionary(Dict_Key)(6).ToString
                    info = New ToolTipControlInfo(o, original_Value) With {.IconType = ToolTipIconType.Hand, .AllowHtmlText = DefaultBoolean.True}
                End If


            End If

            ' When the cell has no pending change, e.Info is left unset and no tooltip shows.
            If info Is Nothing = False Then
                e.Info = info
            End If

        Catch ex As Exception

        End Try
    End Sub

#End Region ' GridView ToolTip

#Region "Form Functions"

    Private Sub Eidh_Texn_Xar_FormClosing(sender As Object, e As FormClosingEventArgs) Handles Me.FormClosing

        ' A False result means the user chose Cancel on the unsaved-changes prompt, so the form
        ' stays open.
        If Fr_Save_Unsaved_Before_Close() = False Then
            e.Cancel = True
            Exit Sub
        End If

        ' Find and row filters are switched off before the layouts are saved, so they are not
        ' stored as shown.
        Chk_Show_Find.Checked = False
        Chk_Show_Row_Filters.Checked = False

        For Each View As BandedGridView In Grid_List.ViewCollection

            Try
                Dim stream As New MemoryStream()
                View.SaveLayoutToStream(stream)
                ' Each view's layout is stored as a byte array under the form's name and the
                ' view's name. A failure for one view is reported and the next view is still
                ' saved.
                Call Save_Grid_Layout(Me.Name, View.Name, stream.ToArray())
            Catch ex As Exception
                XtraMessageBox.Show("Μη Αναμενόμενο Σφάλμα (Eidh_Apothikhs_FormClosing). // Αδύνατη αποθήκευση View Layout [" & View.Name & "]" & ControlChars.NewLine &
                                "Σφάλμα: " & ex.Message & " " & If(ex.InnerException Is Nothing, "", ex.InnerException.ToString), "Μήνυμα Σφάλματος", MessageBoxButtons.OK, MessageBoxIcon.Error)
            End Try

        Next


        If e.Cancel = False Then
            Me.Dispose()
        End If
    End Sub

#End Region ' Form Functions

End Class 'End of class
