' Switches an item grid between a read-only view and an edit mode, and keeps a dictionary of
' pending cell edits so they can later be saved or rolled back. Turning edit mode on makes the
' fixed columns and the characteristic columns listed in TMP_DataSet editable. Turning it off
' first asks Fr_Save_Unsaved_Before_Close what to do with pending edits, and only then locks the
' columns again. Add_To_Dictionary records each edit under a key built from the row's MK and the
' column name, keeping the value the cell had before its first edit. Fr_Undo_All_Changes writes
' those first values back into GV_List and removes each restored entry, and Fr_dictionary, GV_List
' and SplashScreenManager1 are the state the methods share.
Imports System.ComponentModel
Imports DevExpress.Utils
Imports DevExpress.XtraEditors
Imports DevExpress.XtraEditors.Controls
Imports DevExpress.XtraEditors.Repository
Imports DevExpress.XtraGrid.Columns
Imports DevExpress.XtraGrid.Views.Base
Imports DevExpress.XtraGrid.Views.Grid

Partial Public Class Eidh_Texn_Xar
    Inherits DevExpress.XtraEditors.XtraForm

    ''' <summary>
    ''' Runs when the edit toggle changes: the Checked value picks either the lock-down branch or
    ''' the unlock branch, and the Finally block closes any wait form still showing, whichever
    ''' branch ran.
    ''' </summary>
    Private Sub CHK_Enable_Edit_CheckedChanged(ByVal sender As Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles CHK_Enable_Edit.CheckedChanged

        Try
            Select Case CHK_Enable_Edit.Checked
                ' Leaving edit mode: if the user cancels the pending-edits prompt, the handler
                ' exits and the grid keeps its editable setup. The save and undo buttons are
                ' disabled only after that prompt, so the save button is still enabled when a Yes
                ' answer clicks it.
                Case False
                    'Έλεγχος για ύπαρξη μη καταχωρημένων αλλαγών.
                    'Αν βρεθούν σε dictionary τότε
                    'Να εμφανιστεί <Γενικό Μήνυμα> (Υπάρχουν μη καταχωρημένες επεξεργασίες τιμών.
                    'Θέλετε να γίνει Αποθήκευση ?) 
                    'Αν απαντηθεί YES τότε να εμφανιστεί Auto-Commit , αλλιώς εμφανίζεται το <Γενικό Μήνυμα> 
                    '(Οι επεξεργασίες που έγιναν πιο πρόσφατα θα αναιρεθούν, όσες επεξεργασίες έγιναν με την
                    'επαναφορά τιμών θα παραμείνουν.
                    'Θέλετε να ολοκληρωθεί η ενέργεια ?) Αν απαντηθεί NO τότε να αναιρεθεί η ενέργεια.
                    If Fr_Save_Unsaved_Before_Close() = False Then Exit Sub

                    BTN_Save_To_DB.Enabled = False
                    BTN_Undo_All.Enabled = False

                    ' Unchecked before being disabled, so the changed-values option is off for as
                    ' long as the user cannot toggle it.
                    CHK_Show_Changed.Checked = False
                    CHK_Show_Changed.Enabled = False

                    ' In view mode the boolean columns use Col_Grid_Image_Checkbox, and in edit
                    ' mode they use Col_Grid_Checkbox. The True branch mirrors this list column
                    ' for column, so a column added or removed here must be changed there too.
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
                    ' Characteristic columns come from TX_Xarakthristika: each row's Περιγραφή
                    ' text is used as a GV_List column name, so every description must match an
                    ' existing grid column. When the table is absent, only the fixed columns are
                    ' locked.
                    If TMP_DataSet.Tables.Contains("TX_Xarakthristika") Then
                        For Each row2 As DataRow In TMP_DataSet.Tables("TX_Xarakthristika").Rows
                            GV_List.Columns(row2.Item("Περιγραφή").ToString).OptionsColumn.AllowEdit = False
                            GV_List.Columns(row2.Item("Περιγραφή").ToString).OptionsColumn.ReadOnly = True
                        Next
                    End If

                ' Entering edit mode needs no prompt, because no edits can have been recorded
                ' while the columns were read-only.
                Case True
                    ' The wait form is opened only if none is visible, so one already showing is
                    ' reused and just gets a new caption.
                    If SplashScreenManager1.IsSplashFormVisible = False Then
                        SplashScreenManager1.ShowWaitForm()
                    End If
                    SplashScreenManager1.SetWaitFormDescription("Ενεργοποίηση Τροποποίησης Τιμών...")

                    BTN_Save_To_DB.Enabled = True
                    BTN_Undo_All.Enabled = True

                    CHK_Show_Changed.Enabled = True

                    ' Mirror of the False branch: each column locked there is unlocked here, and
                    ' the same boolean columns get the editable Col_Grid_Checkbox in place of the
                    ' image checkbox.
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
                    ' Same lookup as in the False branch, with the same rule that every
                    ' description in TX_Xarakthristika must name a grid column.
                    If TMP_DataSet.Tables.Contains("TX_Xarakthristika") Then
                        For Each row2 As DataRow In TMP_DataSet.Tables("TX_Xarakthristika").Rows
                            GV_List.Columns(row2.Item("Περιγραφή").ToString).OptionsColumn.AllowEdit = True
                            GV_List.Columns(row2.Item("Περιγραφή").ToString).OptionsColumn.ReadOnly = False
                        Next
                    End If
                Case Else

            End Select

        Catch ex As Exception
        Finally
            ' Closes the wait form opened by the True branch. After an undo in the False branch,
            ' Fr_Undo_All_Changes has already closed its own form, so the visibility check keeps
            ' this from closing twice.
            If SplashScreenManager1.IsSplashFormVisible = True Then
                SplashScreenManager1.CloseWaitForm()
            End If
        End Try
    End Sub

    ''' <summary>
    ''' Records one cell edit for a later commit, merging it with any earlier edit of the same cell
    ''' so that the entry always spans from the original value to the latest one.
    ''' </summary>
    Private Sub Add_To_Dictionary(ByVal RowHandle As String, ByVal MK As String, ByVal Col_Name_View As String, ByVal Col_Name_DB As String, ByVal Old_Cell_Value As String, ByVal Old_Cell_Value_Formated As String, ByVal New_Cell_Value As String, ByVal New_Cell_Value_Formated As String)
        'Add data to dictionary for future commit
        Try
            Dim splitString As String()
            ' Col_Name_DB must hold at least three dot-separated parts. The first two form the
            ' table name and the third the field name, so "dbo.Items.Price" gives table
            ' "dbo.Items" and field "Price". Extra parts are ignored. Empty pieces are dropped, so
            ' "dbo..Items.Price" gives the same result. Fewer than three parts throw, and the
            ' Catch reports this without recording the edit.
            splitString = Col_Name_DB.Split(New String() {"."}, StringSplitOptions.RemoveEmptyEntries)
            Dim Table_Name As String = splitString(0).ToString & "." & splitString(1).ToString
            Dim Field_Name As String = splitString(2).ToString

            ' The key is unique per row MK and grid column, so repeated edits of one cell update a
            ' single entry, while edits to other columns of the same row get their own entries.
            Dim Key As String = MK & "[[]]" & Col_Name_View
            ' Entry layout read by the other methods: slot 0 is the row handle, 1 the MK, 2 the
            ' table, 3 the field, 4 the grid column, 5 the old raw value, 6 the old formatted
            ' value, and 7 the new raw value. The new formatted value is used only for the
            ' comparison below and is not stored.
            Dim myList As New List(Of String) From {RowHandle, MK, Table_Name, Field_Name, Col_Name_View, Old_Cell_Value, Old_Cell_Value_Formated, New_Cell_Value}
            If Fr_dictionary.ContainsKey(Key) = True Then
                ' A repeated edit is compared, as formatted text, with the cell's first-recorded
                ' formatted value. If the user has typed the original back, the entry is dropped
                ' and nothing is left to commit. Example: an original of "10.00" edited to 12,
                ' then back to "10.00", removes the key.
                Select Case New_Cell_Value_Formated
                    Case Is = Fr_dictionary.Item(Key).Item(6).ToString
                        'ΑΝΑΙΡΕΣΗ
                        'ΣΒΗΣΙΜΟ ΑΠΟ DICTIONARY
                        Fr_dictionary.Remove(Key)
                    ' Otherwise the entry is replaced, but slots 5 and 6 keep the value from
                    ' before the first edit. An original of 10 edited to 12 and then 15 stores old
                    ' 10 and new 15, so an undo returns the cell to 10, not 12.
                    Case Else
                        'ΤΡΟΠΟΠΟΙΗΣΗ
                        'ΑΜΕΤΑΒΛΗΤΕΣ ΤΙΜΕΣ ΔΕΝ ΤΡΟΠΟΠΟΙΟΥΝΤΑΙ
                        myList.Item(5) = Fr_dictionary.Item(Key).Item(5).ToString
                        myList.Item(6) = Fr_dictionary.Item(Key).Item(6).ToString
                        Fr_dictionary.Item(Key) = myList
                End Select
            Else
                ' First edit of this cell; the entry holds the values exactly as passed in.
                Fr_dictionary.Add(Key, myList)
            End If

        Catch ex As Exception
            ' On any error the edit is not recorded; the message shows the exception text and any
            ' inner exception.
            XtraMessageBox.Show("Μη Αναμενόμενο Σφάλμα (Add_To_Dictionary)." & vbNewLine &
                                "Σφάλμα: " & ex.Message & " " &
                                If(ex.InnerException Is Nothing, "", ex.InnerException.ToString),
                                "Μήνυμα Σφάλματος", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

    ''' <summary>
    ''' Returns False only when the user chooses Cancel. With no pending entries it returns True
    ''' without asking. Yes and No both return True after saving or undoing, and an exception is
    ''' shown in a message and also leaves the result True.
    ''' </summary>
    Private Function Fr_Save_Unsaved_Before_Close() As Boolean
        Fr_Save_Unsaved_Before_Close = True

        'Έλεγχος για ύπαρξη μη καταχωρημένων αλλαγών.
        'Αν βρεθούν σε dictionary τότε
        'Να εμφανιστεί <Γενικό Μήνυμα> (Υπάρχουν μη καταχωρημένες επεξεργασίες τιμών.
        'Θέλετε να γίνει Αποθήκευση ?) 
        'Αν απαντηθεί YES τότε να εμφανιστεί Auto-Commit , αλλιώς εμφανίζεται το <Γενικό Μήνυμα> 
        '(Οι επεξεργασίες που έγιναν πιο πρόσφατα θα αναιρεθούν, όσες επεξεργασίες έγιναν με την 
        'επαναφορά τιμών θα παραμείνουν. 
        'Θέλετε να ολοκληρωθεί η ενέργεια ?) Αν απαντηθεί NO τότε να αναιρεθεί η ενέργεια.

        Try
            If Fr_dictionary.Count > 0 Then
                Select Case XtraMessageBox.Show("Υπάρχουν μη καταχωρημένες τροποποιήσεις τιμών." & vbNewLine &
                                                "Θέλετε να γίνει Αποθήκευση ?",
                                                "Μήνυμα Επιβεβαίωσης",
                                                MessageBoxButtons.YesNoCancel, MessageBoxIcon.Question)
                    ' Saving goes through the save button's click, so whatever that handler does
                    ' with Fr_dictionary applies here; the result stays True whatever the save
                    ' does.
                    Case System.Windows.Forms.DialogResult.Yes
                        'AUTO COMMIT
                        BTN_Save_To_DB.PerformClick()

                    ' Restores every recorded cell to its value from before its first edit; any
                    ' entries that cannot be restored are reported by Fr_Undo_All_Changes itself.
                    Case System.Windows.Forms.DialogResult.No
                        'AUTO UNDO

                        Fr_Undo_All_Changes()
                        Exit Select

                    ' Cancel puts the toggle back to checked. That change raises
                    ' CHK_Enable_Edit_CheckedChanged again, which runs its True branch and keeps
                    ' edit mode enabled, while the False result makes the outer call stop before
                    ' locking anything.
                    Case System.Windows.Forms.DialogResult.Cancel
                        Fr_Save_Unsaved_Before_Close = False
                        CHK_Enable_Edit.Checked = True
                End Select
            End If
        Catch ex As Exception
            ' Errors are only reported here; the function still returns True, so the caller goes
            ' on to leave edit mode.
            XtraMessageBox.Show("Μη Αναμενόμενο Σφάλμα (Fr_Save_Unsaved_Before_Close)." & vbNewLine &
                                "Σφάλμα: " & ex.Message & " " &
                                If(ex.InnerException Is Nothing, "", ex.InnerException.ToString),
                                "Μήνυμα Σφάλματος", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Function

    ''' <summary>
    ''' Writes the pre-edit value of every pending entry back into GV_List and removes each restored
    ''' entry from Fr_dictionary. Entries that cannot be placed remain and are counted in a warning.
    ''' </summary>
    Private Sub Fr_Undo_All_Changes()
        'Επαναφορά τιμών

        Undo_Active = True
        ' Undo_Active, set just above, stays True until Finally clears it, also on error. The
        ' active filter is switched off so that rows it hides can still be found by
        ' LocateByDisplayText, and Finally turns it back on.
        GV_List.ActiveFilterEnabled = False

        Try
            If SplashScreenManager1.IsSplashFormVisible = False Then
                SplashScreenManager1.ShowWaitForm()
            End If
            SplashScreenManager1.SetWaitFormDescription("Επαναφορά τιμών σε εξέλιξη...")
            ' The loop walks a copied key list, so Remove inside it does not change the collection
            ' being enumerated. Restored_Count counts the restores since the last DoEvents.
            Dim Restored_Count = 0
            ' Each key is taken once, from the end of the dictionary.
            For Each MK_Column_Key As String In Fr_dictionary.Keys.Reverse().ToList()
                ' MK is stored as text and converted with CInt. A value that is not an integer
                ' throws, which ends the loop and leaves the remaining entries in place.
                Dim MK_Value As Integer = CInt(Fr_dictionary.Item(MK_Column_Key).Item(1))
                ' The search starts at row handle 0 and compares against the displayed text of
                ' column ΜΚ, so that column must show the MK as its plain integer text. A miss
                ' returns a negative handle, which the check below rejects.
                Dim Row_Handle As Integer = GV_List.LocateByDisplayText(0, GV_List.Columns("ΜΚ"), MK_Value.ToString)

                ' A key whose MK is not found stays in the dictionary. That entry is left neither
                ' restored nor removed.
                If Row_Handle > -1 Then
                    Dim Col_Name_View As String = Fr_dictionary.Item(MK_Column_Key).Item(4).ToString
                    ' Slot 5, the raw value from before the first edit, is written back rather
                    ' than the formatted slot 6.
                    Dim Restore_Cell_Value As String = Fr_dictionary.Item(MK_Column_Key).Item(5).ToString
                    ' The entry is removed before the cell is written, so by the time
                    ' SetRowCellValue runs the key is no longer in Fr_dictionary.
                    Fr_dictionary.Remove(MK_Column_Key)
                    GV_List.SetRowCellValue(Row_Handle, GV_List.Columns(Col_Name_View), Restore_Cell_Value)
                    Restored_Count += 1
                    ' Every eighth restore yields to the message loop so the wait form keeps
                    ' updating. With 20 restores, DoEvents runs after the 8th and the 16th.
                    If Restored_Count = 8 Then
                        Application.DoEvents()
                        Restored_Count = 0
                    End If
                End If
            Next
            ' What remains are entries whose MK was not found in the grid, or entries left after
            ' an exception stopped the loop; the warning shows how many there are.
            If Fr_dictionary.Count > 0 Then
                XtraMessageBox.Show("Δεν ήταν δυνατή η επαναφορά " & Fr_dictionary.Count.ToString & " τιμών.", "Μήνυμα Προειδοποίησης", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            End If

        Catch ex As Exception
            ' An error stops the restore part-way; entries not yet reached stay in Fr_dictionary.
            XtraMessageBox.Show("Μη Αναμενόμενο Σφάλμα (Fr_Undo_All_Changes)." & vbNewLine &
                                "Σφάλμα: " & ex.Message & " " &
                                If(ex.InnerException Is Nothing, "", ex.InnerException.ToString),
                                "Μήνυμα Σφάλματος", MessageBoxButtons.OK, MessageBoxIcon.Error)
        Finally
            ' Runs on success and on error. It clears the flag, turns the filter back on and
            ' clears the selection. It then calls Fr_Mark_Changed_Values after the dictionary has
            ' changed, and closes the wait form, including one the caller may have opened.
            Undo_Active = False
            GV_List.ActiveFilterEnabled = True
            GV_List.ClearSelection()
            Fr_Mark_Changed_Values()
            If SplashScreenManager1.IsSplashFormVisible = True Then
                SplashScreenManager1.CloseWaitForm()
            End If
        End Try
    End Sub

End Class
