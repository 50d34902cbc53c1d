' Switches the item grid GV_List between read-only and edit mode and keeps a per-cell record of
' pending edits in Fr_dictionary, so they can be saved or rolled back as a set. Turning edit mode
' on makes the listed columns editable, gives the boolean columns the editable checkbox editor,
' and enables the save, undo and show-changed controls. Turning it off first goes through
' Fr_Save_Unsaved_Before_Close, which may save, undo or cancel. Add_To_Dictionary keys each
' changed cell by MK and grid column name and keeps the value from before the first edit.
' Fr_Undo_All_Changes writes those original values back until the dictionary is empty.
Imports System.Data.OleDB
Imports DevExpress.XtraEditors
Imports DevExpress.XtraPrinting
Imports DevExpress.XtraGrid.Columns
Imports DevExpress.Utils
Imports DevExpress.XtraGrid.Views.Base
Imports System.Linq
Imports DevExpress.XtraGrid.Views.Layout
Imports DevExpress.XtraReports
Imports System.Net.FtpClient
Imports DevExpress.XtraEditors.Repository
Imports System.Data.SqlClient
Imports DevExpress.XtraTab
Imports DevExpress.XtraGrid.Views.BandedGrid
Partial Public Class Eidh_Apothikhs
    Inherits DevExpress.XtraEditors.XtraForm

    ''' <summary>
    ''' Both branches touch the same columns, so a column added to one list must be added to the
    ''' other, or it stays editable after edit mode ends. An exception in either branch ends the
    ''' handler with no message, and Finally closes the wait form on every path, including the early
    ''' Exit Sub.
    ''' </summary>
    Private Sub CHK_Enable_Edit_CheckedChanged(sender As Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles CHK_Enable_Edit.CheckedChanged

        Try

            If CHK_Enable_Edit.Checked = True Then
                If SplashScreenManager1.IsSplashFormVisible = False Then
                    SplashScreenManager1.ShowWaitForm()
                End If
                SplashScreenManager1.SetWaitFormDescription("Ενεργοποίηση Τροποποίησης Τιμών...")


                BTN_Save_To_DB.Enabled = True
                BTN_Undo_All.Enabled = True

                CHK_Show_Changed.Enabled = True


                ' The boolean columns get the clickable Col_Grid_Checkbox editor while editing and
                ' go back to Col_Grid_Image_Checkbox when edit mode ends; the other columns only
                ' switch AllowEdit and ReadOnly.
                GV_List.Columns("Ενεργό").ColumnEdit = Col_Grid_Checkbox
                GV_List.Columns("Ενεργό").OptionsColumn.AllowEdit = True
                GV_List.Columns("Ενεργό").OptionsColumn.ReadOnly = False

                GV_List.Columns("Αντιστοιχία (Κωδ. Εργοστασίου)").OptionsColumn.AllowEdit = True
                GV_List.Columns("Αντιστοιχία (Κωδ. Εργοστασίου)").OptionsColumn.ReadOnly = False

                GV_List.Columns("Περιγραφή").OptionsColumn.AllowEdit = True
                GV_List.Columns("Περιγραφή").OptionsColumn.ReadOnly = False

                GV_List.Columns("Δεύτερη Περιγραφή").OptionsColumn.AllowEdit = True
                GV_List.Columns("Δεύτερη Περιγραφή").OptionsColumn.ReadOnly = False

                GV_List.Columns("Συνοπτική Περιγραφή Gr").OptionsColumn.AllowEdit = True
                GV_List.Columns("Συνοπτική Περιγραφή Gr").OptionsColumn.ReadOnly = False

                GV_List.Columns("Barcode").OptionsColumn.AllowEdit = True
                GV_List.Columns("Barcode").OptionsColumn.ReadOnly = False

                GV_List.Columns("Προμηθευτής").OptionsColumn.AllowEdit = True
                GV_List.Columns("Προμηθευτής").OptionsColumn.ReadOnly = False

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

                GV_List.Columns("Φ.Π.Α").OptionsColumn.AllowEdit = True
                GV_List.Columns("Φ.Π.Α").OptionsColumn.ReadOnly = False

                GV_List.Columns("Μονάδα Μέτρησης").OptionsColumn.AllowEdit = True
                GV_List.Columns("Μονάδα Μέτρησης").OptionsColumn.ReadOnly = False

                GV_List.Columns("Δευτερεύουσα Μονάδα Μέτρησης").OptionsColumn.AllowEdit = True
                GV_List.Columns("Δευτερεύουσα Μονάδα Μέτρησης").OptionsColumn.ReadOnly = False

                GV_List.Columns("Συμμετέχει σε Απογραφή").ColumnEdit = Col_Grid_Checkbox
                GV_List.Columns("Συμμετέχει σε Απογραφή").OptionsColumn.AllowEdit = True
                GV_List.Columns("Συμμετέχει σε Απογραφή").OptionsColumn.ReadOnly = False

                GV_List.Columns("Τύπος Είδους").OptionsColumn.AllowEdit = True
                GV_List.Columns("Τύπος Είδους").OptionsColumn.ReadOnly = False

                GV_List.Columns("Κατασκευαστής").OptionsColumn.AllowEdit = True
                GV_List.Columns("Κατασκευαστής").OptionsColumn.ReadOnly = False

                GV_List.Columns("Ομάδα").OptionsColumn.AllowEdit = True
                GV_List.Columns("Ομάδα").OptionsColumn.ReadOnly = False

                GV_List.Columns("Υποομάδα").OptionsColumn.AllowEdit = True
                GV_List.Columns("Υποομάδα").OptionsColumn.ReadOnly = False

                GV_List.Columns("Οικογένεια").OptionsColumn.AllowEdit = True
                GV_List.Columns("Οικογένεια").OptionsColumn.ReadOnly = False

                GV_List.Columns("Υποοικογένεια").OptionsColumn.AllowEdit = True
                GV_List.Columns("Υποοικογένεια").OptionsColumn.ReadOnly = False

                GV_List.Columns("Παρακολουθεί Serial Number").ColumnEdit = Col_Grid_Checkbox
                GV_List.Columns("Παρακολουθεί Serial Number").OptionsColumn.AllowEdit = True
                GV_List.Columns("Παρακολουθεί Serial Number").OptionsColumn.ReadOnly = False

                GV_List.Columns("Παρακολουθεί Παρτίδες").ColumnEdit = Col_Grid_Checkbox
                GV_List.Columns("Παρακολουθεί Παρτίδες").OptionsColumn.AllowEdit = True
                GV_List.Columns("Παρακολουθεί Παρτίδες").OptionsColumn.ReadOnly = False

                GV_List.Columns("Λεκτικό 1 (Κωδ. Amparex)").OptionsColumn.AllowEdit = True
                GV_List.Columns("Λεκτικό 1 (Κωδ. Amparex)").OptionsColumn.ReadOnly = False

                GV_List.Columns("Λεκτικό 2 (Κωδ. ΕΟΠΠΥ)").OptionsColumn.AllowEdit = True
                GV_List.Columns("Λεκτικό 2 (Κωδ. ΕΟΠΠΥ)").OptionsColumn.ReadOnly = False

                GV_List.Columns("Λεκτικό 3 (GTIN)").OptionsColumn.AllowEdit = True
                GV_List.Columns("Λεκτικό 3 (GTIN)").OptionsColumn.ReadOnly = False

                GV_List.Columns("Λογικό 1 (Συμμετέχει στο B2B)").ColumnEdit = Col_Grid_Checkbox
                GV_List.Columns("Λογικό 1 (Συμμετέχει στο B2B)").OptionsColumn.AllowEdit = True
                GV_List.Columns("Λογικό 1 (Συμμετέχει στο B2B)").OptionsColumn.ReadOnly = False

                GV_List.Columns("Λογικό 2").ColumnEdit = Col_Grid_Checkbox
                GV_List.Columns("Λογικό 2").OptionsColumn.AllowEdit = True
                GV_List.Columns("Λογικό 2").OptionsColumn.ReadOnly = False

                GV_List.Columns("Αριθμός 1 (Ταξινόμηση B2B)").OptionsColumn.AllowEdit = True
                GV_List.Columns("Αριθμός 1 (Ταξινόμηση B2B)").OptionsColumn.ReadOnly = False

            Else
                ' The prompt runs before any control or column is changed, so on Yes or No the
                ' pending cells are saved or undone while the grid is still editable. A False
                ' result means Cancel: Fr_Save_Unsaved_Before_Close has already set
                ' CHK_Enable_Edit back to checked, which raises this handler again through the
                ' enable branch, and this call then leaves.
                If Fr_Save_Unsaved_Before_Close() = False Then Exit Sub

                BTN_Save_To_DB.Enabled = False
                BTN_Undo_All.Enabled = False

                ' Cleared before being disabled, so show-changed cannot stay checked while its
                ' control is unreachable.
                CHK_Show_Changed.Checked = False
                CHK_Show_Changed.Enabled = False

                GV_List.Columns("Ενεργό").ColumnEdit = Col_Grid_Image_Checkbox
                GV_List.Columns("Ενεργό").OptionsColumn.AllowEdit = False
                GV_List.Columns("Ενεργό").OptionsColumn.ReadOnly = True

                GV_List.Columns("Αντιστοιχία (Κωδ. Εργοστασίου)").OptionsColumn.AllowEdit = False
                GV_List.Columns("Αντιστοιχία (Κωδ. Εργοστασίου)").OptionsColumn.ReadOnly = True

                GV_List.Columns("Περιγραφή").OptionsColumn.AllowEdit = False
                GV_List.Columns("Περιγραφή").OptionsColumn.ReadOnly = True

                GV_List.Columns("Δεύτερη Περιγραφή").OptionsColumn.AllowEdit = False
                GV_List.Columns("Δεύτερη Περιγραφή").OptionsColumn.ReadOnly = True

                GV_List.Columns("Συνοπτική Περιγραφή Gr").OptionsColumn.AllowEdit = False
                GV_List.Columns("Συνοπτική Περιγραφή Gr").OptionsColumn.ReadOnly = True

                GV_List.Columns("Barcode").OptionsColumn.AllowEdit = False
                GV_List.Columns("Barcode").OptionsColumn.ReadOnly = True

                GV_List.Columns("Προμηθευτής").OptionsColumn.AllowEdit = False
                GV_List.Columns("Προμηθευτής").OptionsColumn.ReadOnly = True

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

                GV_List.Columns("Φ.Π.Α").OptionsColumn.AllowEdit = False
                GV_List.Columns("Φ.Π.Α").OptionsColumn.ReadOnly = True

                GV_List.Columns("Μονάδα Μέτρησης").OptionsColumn.AllowEdit = False
                GV_List.Columns("Μονάδα Μέτρησης").OptionsColumn.ReadOnly = True

                GV_List.Columns("Δευτερεύουσα Μονάδα Μέτρησης").OptionsColumn.AllowEdit = False
                GV_List.Columns("Δευτερεύουσα Μονάδα Μέτρησης").OptionsColumn.ReadOnly = True

                GV_List.Columns("Συμμετέχει σε Απογραφή").ColumnEdit = Col_Grid_Image_Checkbox
                GV_List.Columns("Συμμετέχει σε Απογραφή").OptionsColumn.AllowEdit = False
                GV_List.Columns("Συμμετέχει σε Απογραφή").OptionsColumn.ReadOnly = True

                GV_List.Columns("Τύπος Είδους").OptionsColumn.AllowEdit = False
                GV_List.Columns("Τύπος Είδους").OptionsColumn.ReadOnly = True

                GV_List.Columns("Κατασκευαστής").OptionsColumn.AllowEdit = False
                GV_List.Columns("Κατασκευαστής").OptionsColumn.ReadOnly = True

                GV_List.Columns("Ομάδα").OptionsColumn.AllowEdit = False
                GV_List.Columns("Ομάδα").OptionsColumn.ReadOnly = True

                GV_List.Columns("Υποομάδα").OptionsColumn.AllowEdit = False
                GV_List.Columns("Υποομάδα").OptionsColumn.ReadOnly = True

                GV_List.Columns("Οικογένεια").OptionsColumn.AllowEdit = False
                GV_List.Columns("Οικογένεια").OptionsColumn.ReadOnly = True

                GV_List.Columns("Υποοικογένεια").OptionsColumn.AllowEdit = False
                GV_List.Columns("Υποοικογένεια").OptionsColumn.ReadOnly = True

                GV_List.Columns("Παρακολουθεί Serial Number").ColumnEdit = Col_Grid_Image_Checkbox
                GV_List.Columns("Παρακολουθεί Serial Number").OptionsColumn.AllowEdit = False
                GV_List.Columns("Παρακολουθεί Serial Number").OptionsColumn.ReadOnly = True

                GV_List.Columns("Παρακολουθεί Παρτίδες").ColumnEdit = Col_Grid_Image_Checkbox
                GV_List.Columns("Παρακολουθεί Παρτίδες").OptionsColumn.AllowEdit = False
                GV_List.Columns("Παρακολουθεί Παρτίδες").OptionsColumn.ReadOnly = True

                GV_List.Columns("Λεκτικό 1 (Κωδ. Amparex)").OptionsColumn.AllowEdit = False
                GV_List.Columns("Λεκτικό 1 (Κωδ. Amparex)").OptionsColumn.ReadOnly = True

                GV_List.Columns("Λεκτικό 2 (Κωδ. ΕΟΠΠΥ)").OptionsColumn.AllowEdit = False
                GV_List.Columns("Λεκτικό 2 (Κωδ. ΕΟΠΠΥ)").OptionsColumn.ReadOnly = True

                GV_List.Columns("Λεκτικό 3 (GTIN)").OptionsColumn.AllowEdit = False
                GV_List.Columns("Λεκτικό 3 (GTIN)").OptionsColumn.ReadOnly = True

                GV_List.Columns("Λογικό 1 (Συμμετέχει στο B2B)").ColumnEdit = Col_Grid_Image_Checkbox
                GV_List.Columns("Λογικό 1 (Συμμετέχει στο B2B)").OptionsColumn.AllowEdit = False
                GV_List.Columns("Λογικό 1 (Συμμετέχει στο B2B)").OptionsColumn.ReadOnly = True

                GV_List.Columns("Λογικό 2").ColumnEdit = Col_Grid_Image_Checkbox
                GV_List.Columns("Λογικό 2").OptionsColumn.AllowEdit = False
                GV_List.Columns("Λογικό 2").OptionsColumn.ReadOnly = True

                GV_List.Columns("Αριθμός 1 (Ταξινόμηση B2B)").OptionsColumn.AllowEdit = False
                GV_List.Columns("Αριθμός 1 (Ταξινόμηση B2B)").OptionsColumn.ReadOnly = True

            End If

        Catch ex As Exception

        Finally
            ' Closes the wait form whenever it is visible. That covers the enable branch, which
            ' opened it, and any path that reached here by an exception or the Cancel exit.
            If SplashScreenManager1.IsSplashFormVisible Then
                SplashScreenManager1.CloseWaitForm()
            End If

        End Try

    End Sub


    ''' <summary>
    ''' Records one pending cell change, or merges it with the one already held for the same item
    ''' and column. RowHandle is stored but never read here. New_Cell_Value_Formated is used only
    ''' for the comparison with the original and is not stored.
    ''' </summary>
    Private Sub Add_To_Dictionary(ByVal RowHandle As String, ByVal MK As String, ByVal Col_Name_View As String, ByVal Col_Name_DB As String, ByVal Old_Cell_Value As String, ByVal Old_Cell_Value_Formated As String, ByVal New_Cell_Value As String, ByVal New_Cell_Value_Formated As String)
        Try

            ' The dotted database name splits into table and column: "A.B.C" gives table "A.B" and
            ' column "C". Parts after the third are ignored. RemoveEmptyEntries makes "A..B.C"
            ' behave like "A.B.C". A name with fewer than three parts throws on the index and ends
            ' in the error message below, with nothing recorded.
            Dim Col_Name_DB_Parts() As String = Col_Name_DB.Split(New String() {"."}, StringSplitOptions.RemoveEmptyEntries)
            Dim Fr_Tb_Table_Name As String = Col_Name_DB_Parts(0).ToString + "." + Col_Name_DB_Parts(1).ToString
            Dim Fr_Tb_Column_Name As String = Col_Name_DB_Parts(2).ToString

            ' The key holds at most one entry per MK and grid column, so repeated edits of the
            ' same cell land on the same entry.
            Dim Fr_Key As String = MK + "[[]]" + Col_Name_View

            ' Layout read by the other methods: 0 row handle, 1 MK, 2 table, 3 column, 4 grid
            ' column name, 5 old value, 6 old formatted value, 7 new value.
            Dim Fr_Values As New List(Of String) From {
                RowHandle,
                MK,
                Fr_Tb_Table_Name,
                Fr_Tb_Column_Name,
                Col_Name_View,
                Old_Cell_Value,
                Old_Cell_Value_Formated,
                New_Cell_Value
            }

            If Fr_dictionary.ContainsKey(Fr_Key) Then
                ' Trace: price 10 edited to 12 stores old "10", new "12". Then 12 to 15 replaces
                ' the entry but keeps old "10". Then 15 to 10 matches the stored formatted
                ' original "10", so the entry is removed, because the cell is back to its starting
                ' value. The match is on formatted text, so two values that format alike count as
                ' unchanged.
                If New_Cell_Value_Formated = Fr_dictionary(Fr_Key)(6).ToString Then
                    Fr_dictionary.Remove(Fr_Key)

                Else
                    ' Keeps the value from before the first edit rather than the one from the
                    ' previous edit, so an undo always restores the starting value.
                    Fr_Values(5) = Fr_dictionary(Fr_Key)(5).ToString
                    Fr_Values(6) = Fr_dictionary(Fr_Key)(6).ToString

                    Fr_dictionary(Fr_Key) = Fr_Values
                End If
            Else
                Fr_dictionary.Add(Fr_Key, Fr_Values)
            End If

        Catch ex As Exception
            XtraMessageBox.Show("Μη Αναμενόμενο Σφάλμα (Add_To_Dictionary)." + vbCrLf + "Σφάλμα: " + ex.Message + " " + If(ex.InnerException Is Nothing, "", ex.InnerException.ToString), "Μήνυμα Σφάλματος", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try

    End Sub

    ''' <summary>
    ''' Resolves pending edits before edit mode ends. The result is True when the caller may go on
    ''' turning edit mode off, and False only on Cancel.
    ''' </summary>
    Private Function Fr_Save_Unsaved_Before_Close() As Boolean
        Fr_Save_Unsaved_Before_Close = True

        Try

            ' With no pending entries there is no prompt, and the default True is returned.
            If Fr_dictionary.Count > 0 Then
                Dim Dialog_Result As DialogResult = XtraMessageBox.Show("Υπάρχουν μη καταχωρημένες τροποποιήσεις τιμών." + vbCrLf + "Θέλετε να γίνει Αποθήκευση ?", "Μήνυμα Επιβεβαίωσης", MessageBoxButtons.YesNoCancel, MessageBoxIcon.Question)

                If Dialog_Result = DialogResult.Yes Then
                    ' Yes runs the save button's click action, and the function still returns
                    ' True.
                    BTN_Save_To_DB.PerformClick()

                ElseIf Dialog_Result = DialogResult.No Then
                    ' No writes every original value back through Fr_Undo_All_Changes and returns
                    ' True.
                    Fr_Undo_All_Changes()

                ElseIf Dialog_Result = DialogResult.Cancel Then
                    ' Cancel returns False and re-checks CHK_Enable_Edit, so edit mode stays on
                    ' with all pending entries intact.
                    Fr_Save_Unsaved_Before_Close = False

                    CHK_Enable_Edit.Checked = True
                End If
            End If

        Catch ex As Exception
            ' After this message the function still returns the True set at its start, so the
            ' caller goes on to end edit mode.
            XtraMessageBox.Show("Μη Αναμενόμενο Σφάλμα (Fr_Save_Unsaved_Before_Close)." + vbCrLf + "Σφάλμα: " + ex.Message + " " + If(ex.InnerException Is Nothing, "", ex.InnerException.ToString), "Μήνυμα Σφάλματος", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try

    End Function

    ''' <summary>
    ''' Writes the stored original value back into each changed grid cell and empties Fr_dictionary,
    ''' then refreshes the change highlighting through Fr_Mark_Changed_Values.
    ''' </summary>
    Private Sub Fr_Undo_All_Changes()
        ' Undo_Active stays True for the whole replay, including any grid events SetRowCellValue
        ' raises. Finally resets it even if the loop fails.
        Undo_Active = True

        ' Turned off so that rows hidden by the current filter can still be found by MK. Finally
        ' turns it back on.
        GV_List.ActiveFilterEnabled = False

        Try
            If SplashScreenManager1.IsSplashFormVisible = False Then
                SplashScreenManager1.ShowWaitForm()
            End If
            SplashScreenManager1.SetWaitFormDescription("Επαναφορά τιμών σε εξέλιξη...")

            Dim Counter As Integer = 0
            Dim Counter_Events As Integer = 0

            ' Each pass removes one entry, so the loop ends when the dictionary is empty. The
            ' pass cap is the starting entry count.
            Dim Counter_Limit As Integer = Fr_dictionary.Count
            Do Until Fr_dictionary.Count = 0

                ' Always take the last key. Each pass removes its entry, whether or not the row is found.
                Dim Dictionary_Key As String = Fr_dictionary.Keys(Fr_dictionary.Count - 1)
                Dim Dictionary_Item_Values As List(Of String) = Fr_dictionary(Dictionary_Key)

                ' The row is found again by MK instead of the stored row handle (index 0). The
                ' implicit conversion throws on text that is not a number, which stops the whole
                ' replay at the Catch and leaves the rest of the entries in place.
                Dim MK As Integer = Dictionary_Item_Values(1)
                ' Searches the ΜΚ column's display text from row 0 and returns the first matching
                ' row, or -1 if none matches.
                Dim Index As Integer = GV_List.LocateByDisplayText(0, GV_List.Columns("ΜΚ"), MK.ToString)

                ' Remove the entry before writing the old value back, so the dictionary no
                ' longer lists that cell while the grid change is processed. When the MK is not
                ' found, the entry is dropped so the loop moves on to the next one.
                Fr_dictionary.Remove(Dictionary_Key)

                If Index > -1 Then
                    Dim Grid_Column_Name As String = Dictionary_Item_Values(4).ToString
                    Dim Old_Cell_Value As String = Dictionary_Item_Values(5).ToString

                    ' Index 5 holds the raw pre-edit value as a string, and it is written into the
                    ' grid column named by index 4.
                    GV_List.SetRowCellValue(Index, GV_List.Columns(Grid_Column_Name), Old_Cell_Value)

                    Counter_Events = Counter_Events + 1
                    ' Every 8 written cells the message queue is pumped, so the wait form and
                    ' window stay responsive during a long undo.
                    If Counter_Events = 8 Then
                        System.Windows.Forms.Application.DoEvents()
                        Counter_Events = 0
                    End If
                End If

                Counter = Counter + 1

                ' An entry added to Fr_dictionary while the replay runs can still be there when
                ' the cap stops the loop.
                If Counter >= Counter_Limit Then Exit Do
            Loop


        Catch ex As Exception
            XtraMessageBox.Show("Μη Αναμενόμενο Σφάλμα (Fr_Undo_All_Changes)." + vbCrLf + "Σφάλμα: " + ex.Message + " " + If(ex.InnerException Is Nothing, "", ex.InnerException.ToString), "Μήνυμα Σφάλματος", MessageBoxButtons.OK, MessageBoxIcon.Error)
        Finally
            Undo_Active = False


            ' The filter is restored only after all writes, so it is applied once to the restored
            ' values.
            GV_List.ActiveFilterEnabled = True

            ' Drops any selection left from before the undo.
            GV_List.ClearSelection()

            ' Runs after the dictionary has been emptied, so when the loop finished no cell is
            ' marked as changed any more.
            Fr_Mark_Changed_Values()


            If SplashScreenManager1.IsSplashFormVisible Then
                SplashScreenManager1.CloseWaitForm()
            End If
        End Try

    End Sub

End Class
