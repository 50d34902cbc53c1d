' Handles editing and deleting the focused row of the GV_List grid, opening a per-doctor economics
' dialog, and saving grid layouts when the form closes. Edit and delete both read the "Κωδ." cell
' of the focused row, take a record lock through Lock_Record_For_Edit, act on the record, then
' release the lock in a Finally block. After a successful edit the record is queried again into
' the temporary table View_Main_Edited_Rows, and its values are copied over the matching rows of
' View_Main, so the grid shows the change without reloading the whole list. The economics button
' writes and removes its own lock row in m0_locked_recs. A nested MessageControl offers a choice
' between exporting the parent list only or the parent list with its child lists.
Imports System.IO
Imports DevExpress.Data
Imports DevExpress.XtraEditors
Imports DevExpress.XtraEditors.Controls
Imports DevExpress.XtraGrid
Imports DevExpress.XtraGrid.Columns
Imports DevExpress.XtraGrid.Views.BandedGrid
Imports DevExpress.XtraGrid.Views.Base
Imports DevExpress.XtraGrid.Views.Grid
Imports DevExpress.XtraEditors.Repository
Imports DevExpress.Utils

Partial Public Class B2B_Incomming
    Inherits DevExpress.XtraEditors.XtraForm

    ''' <summary>
    ''' Επανακτά τις εγγραφές που σχετίζονται με το ID (εγγραφή που έχει επεξεργαστεί) σε προσωρινό πίνακα
    ''' </summary>
    ''' <param name="ID">ID της εγγραφής που έχει επεξεργαστεί</param>
    Private Sub Fr_Search_After_Add_Edit_GV_List(ByVal ID As Integer)
        ' Query_GV_List is a template with four placeholders, and filling them narrows the list
        ' query to the one record whose nr01 equals ID; for example, ID 42 gives "WHERE
        ' astheneis.nr01 = 42" with an empty HAVING.
        Dim Q As String = Query_GV_List
        Q = Q.Replace("[%%WHERE%%]", "WHERE astheneis.nr01 = " & ID)
        Q = Q.Replace("[%%HAVING%%]", "")
        ' Grouping on nr01 yields one row per record, so the fresh table holds at most one row for
        ' this ID.
        Q = Q.Replace("[%%GROUP%%]", "GROUP BY astheneis.nr01")
        Q = Q.Replace("[%%ORDER%%]", "ORDER BY astheneis.nr01 DESC")

        ' Αφαίρεση παλιάς προσωρινής εγγραφής (εφόσον υπάρχει)
        If TMP_DataSet.Tables.Contains("View_Main_Edited_Rows") Then TMP_DataSet.Tables.Remove("View_Main_Edited_Rows")

        ' Δημιουργία νέου προσωρινού πίνακα με τα αποτελέσματα της αναζήτησης
        TMP_DataSet.Tables.Add(RETURN_TABLE(Q, "View_Main_Edited_Rows"))

    End Sub


    ''' <summary>
    ''' Επεξεργασία επίλεγμενης εγγραφής
    ''' </summary>
    ''' <param name="sender">Default</param>
    ''' <param name="e">Default</param>
    Private Sub BTN_Edit_Record_ItemClick(sender As Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles BTN_Edit_Record.ItemClick
        Fr_Edit_Record_GV_List()
    End Sub

    ''' <summary>
    ''' Επεξεργασία επιλεγμένης εγγραφής
    ''' </summary>
    Private Sub Fr_Edit_Record_GV_List()
        ' ID starts at -1 so the Finally block always has a value to pass to
        ' Unlock_Record_After_Edit, even when the method leaves before a row is read.
        Dim ID As Integer = -1

        Try

            ' OrElse short-circuits, so the cell is read only after a focused row handle of zero
            ' or more is known; group rows have negative handles and are rejected here.
            If Query_GV_List = "" OrElse GV_List.RowCount < 1 OrElse GV_List.FocusedRowHandle < 0 OrElse (GV_List.GetRowCellValue(GV_List.FocusedRowHandle, "Κωδ.")).ToString() = "" Then
                Call XtraMessageBox.Show(Me, "Δεν έχετε επιλέξει εγγραφή.", "Μήνυμα Σφάλματος", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                Exit Sub
            End If

            ' Καθορισμός πρωτεύοντος κλειδίου
            Dim Index As Integer = GV_List.FocusedRowHandle
            ' CType throws if the cell is not numeric; the Catch below reports it and the Finally
            ' still runs the unlock.
            ID = CType(GV_List.GetRowCellValue(GV_List.FocusedRowHandle, "Κωδ."), Integer)

            ' Έλεγχος αν η εγγραφή είναι κλειδωμένη
            If Not Lock_Record_For_Edit(SQL_Table_Name, ID) Then Exit Sub

            ' Εμφάνιση της φόρμας
            Astheneis_Add_Edit.Do_Edit = True
            ' Do_Edit and Do_Edit_ID must be set before ShowDialog so that the dialog opens in
            ' edit mode on this record.
            Astheneis_Add_Edit.Do_Edit_ID = ID

            ' Only an OK result refreshes the cached rows; any other result leaves View_Main as it
            ' was.
            If Astheneis_Add_Edit.ShowDialog() = DialogResult.OK Then
                ' Ενημέρωση του επιλεγμένου record
                Call Fr_Search_After_Add_Edit_GV_List(ID)

                ' Ενημέρωση πίνακα
                For Each Row As DataRow In TMP_DataSet.Tables("View_Main_Edited_Rows").Rows
                    ' Each fresh row overwrites every View_Main row with the same code by
                    ' assigning the whole ItemArray, so both tables must have the same columns in
                    ' the same order; both come from the same query template, which keeps them
                    ' aligned.
                    For Each dRow As DataRow In TMP_DataSet.Tables("View_Main").Select("[Κωδ.] = " & ID)
                        ' IndexOf returns -1 for a row not in the collection, and the check below
                        ' skips that case.
                        Dim RW As Integer = TMP_DataSet.Tables("View_Main").Rows.IndexOf(dRow)

                        If RW >= 0 Then TMP_DataSet.Tables("View_Main").Rows(RW).ItemArray = Row.ItemArray
                    Next
                Next
            End If

        Catch ex As Exception
            Call XtraMessageBox.Show(Me, "Μη Αναμενόμενο Σφάλμα (Fr_Edit_Record_GV_List)." & vbNewLine & "Σφάλμα: " & ex.Message & " " & If(Not ex.InnerException Is Nothing, ex.InnerException.ToString, ""), "Μήνυμα Σφάλματος", MessageBoxButtons.OK, MessageBoxIcon.Error)
        Finally
            ' Runs on every exit path, including the "no record selected" exit and a refused lock.
            Call Unlock_Record_After_Edit(SQL_Table_Name, ID)
            Astheneis_Add_Edit.Dispose()
        End Try
    End Sub

    '**************************************************************
    '********************* ΔΙΑΓΡΑΦΗ ΚΑΤΑΧΩΡΗΣΗΣ ******************
    '**************************************************************

    ''' <summary>
    ''' Διαγραφή επίλεγμενης εγγραφής
    ''' </summary>
    ''' <param name="sender">Default</param>
    ''' <param name="e">Default</param>
    Private Sub BTN_Remove_Record_ItemClick(sender As Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles BTN_Remove_Record.ItemClick
        Fr_Remove_Record_GV_List()
    End Sub

    ''' <summary>
    ''' Διαγραφή επιλεγμένης εγγραφής
    ''' </summary>
    Private Sub Fr_Remove_Record_GV_List()
        ' Same -1 start as in the edit method, so the Finally block has an ID to unlock on early
        ' exits.
        Dim ID As Integer = -1

        Try

            If Query_GV_List = "" OrElse GV_List.RowCount < 1 OrElse GV_List.FocusedRowHandle < 0 OrElse (GV_List.GetRowCellValue(GV_List.FocusedRowHandle, "Κωδ.")).ToString() = "" Then
                Call XtraMessageBox.Show(Me, "Δεν έχετε επιλέξει εγγραφή.", "Μήνυμα Σφάλματος", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                Exit Sub
            End If

            ' Καθορισμός πρωτεύοντος κλειδίου
            Dim Index As Integer = GV_List.FocusedRowHandle
            ID = CType(GV_List.GetRowCellValue(GV_List.FocusedRowHandle, "Κωδ."), Integer)

            ' Έλεγχος αν η εγγραφή είναι κλειδωμένη
            If Not Lock_Record_For_Edit(SQL_Table_Name, ID) Then Exit Sub

            ' Deletion needs two Yes answers in a row; answering No to this first prompt releases
            ' the lock at once.
            If XtraMessageBox.Show("Θέλετε να διαγράψετε τα στοιχεία του ασθενούς [Κωδ. " & ID & "] και όλες τις συχετισμένες κινήσεις ?", "Μήνυμα Επιβεβαίωσης", MessageBoxButtons.YesNo, MessageBoxIcon.Question) = DialogResult.Yes Then

                ' Only when this second prompt also gets Yes are the database delete and the
                ' removal of the cached rows run; No here falls through to the Finally unlock.
                If XtraMessageBox.Show("Η κίνηση είνα οριστική και αμετάκλητη. Θέλετε να προχωρήσετε ?", "Μήνυμα Επιβεβαίωσης", MessageBoxButtons.YesNo, MessageBoxIcon.Question) = DialogResult.Yes Then

                    ' Εκτέλεση της εντολής διαγραφής
                    DATABASE_DELETE("DELETE FROM [DEM_DB]." & SQL_Table_Name & " WHERE nr01 = '" & ID & "'")

                    ' Διαγραφή της εγγραφής από το DataSet
                    For Each Row As DataRow In TMP_DataSet.Tables("View_Main").Select("[Κωδ.] = " & ID)
                        ' Select returns an array, not a live view, so removing rows from the
                        ' table inside this loop does not disturb the loop.
                        TMP_DataSet.Tables("View_Main").Rows.Remove(Row)
                    Next

                    Call XtraMessageBox.Show(Me, "Η διαγραφή ολοκληρώθηκε επιτυχώς.", "Μήνυμα Ενημέρωσης", MessageBoxButtons.OK, MessageBoxIcon.Information)

                End If
            Else
                ' Releases the lock when the first confirmation is declined.
                Call Unlock_Record_After_Edit(SQL_Table_Name, ID)
            End If

        Catch ex As Exception
            Call XtraMessageBox.Show(Me, "Μη Αναμενόμενο Σφάλμα (Fr_Remove_Record_GV_List). // ID = " & ID & vbNewLine & "Σφάλμα: " & ex.Message & " " & If(Not ex.InnerException Is Nothing, ex.InnerException.ToString, ""), "Μήνυμα Σφάλματος", MessageBoxButtons.OK, MessageBoxIcon.Error)
        Finally
            Call Unlock_Record_After_Edit(SQL_Table_Name, ID)
        End Try
    End Sub

    ''' <summary>
    ''' Guards the doctor economics dialog with a lock row keyed by table name m1_doctors and the
    ''' focused row's code, and removes that row when the dialog closes.
    ''' </summary>
    Private Sub ButtonEdit_Economics_ButtonClick(sender As Object, e As ButtonPressedEventArgs)

        Try

            ' Returns quietly when the grid has no rows.
            If GV_List.RowCount < 1 Then Exit Sub

            ' Ανάκτηση του ID από τα στοιχεία του Οικονομικού 
            Dim ID As Integer = CType(GV_List.GetRowCellValue(GV_List.FocusedRowHandle, "Κωδ."), Integer)

            ' Reads the user who currently holds a lock on this code, if any.
            Dim Lock_User As Object = RETURN_SINGLE_VALUE("SELECT user from [DEM_DB].m0_locked_recs WHERE Table_Name = 'm1_doctors' AND Rec_Num = '" & ID & "'")
            ' Nothing, an empty value, or the current user's own name all let the dialog open; any
            ' other user blocks it.
            If Lock_User IsNot Nothing AndAlso Lock_User.ToString() <> "" AndAlso Lock_User.ToString() <> MainForm.Username Then
                Call XtraMessageBox.Show(Me, "Η εγγραφή είναι κλειδωμένη από τον χρήστη " & Lock_User.ToString() & ".", "Μήνυμα Σφάλματος", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                Exit Sub
            End If

            ' Δημιουργία της εγγραφής στους κλειδωμένους
            Dim SQL As String = "INSERT INTO [DEM_DB].m0_locked_recs (Table_Name, User, Rec_Num, remdate, remtime, remuser, remfdate, remftime, remfuser) VALUES
                    ('m1_doctors', '" & MainForm.Username & "', '" & ID & "', " & GET_REM_For_ERP_Insert() & ")"
            ' Stores the lock for the current user, with the audit columns filled from
            ' GET_REM_For_ERP_Insert.
            DATABASE_UPDATE(SQL)

            ' The inner Try/Finally removes the lock row whether the dialog closes normally or
            ' throws; if the lock query or insert fails first, this block is never entered.
            Try
                Doctors_Economics.Doctor_Code = ID.ToString()
                ' The name is surname, then a space, then first name, taken from the focused row.
                Doctors_Economics.Doctor_Name = (GV_List.GetRowCellValue(GV_List.FocusedRowHandle, "Επώνυμο")).ToString() & " " & (GV_List.GetRowCellValue(GV_List.FocusedRowHandle, "Όνομα")).ToString()
                Doctors_Economics.ShowDialog()
            Finally
                ' Διαγραφή της εγγραφής στους κλειδωμένους
                SQL = "DELETE FROM [DEM_DB].m0_locked_recs WHERE Table_Name = 'm1_doctors' AND Rec_Num = '" & ID & "' AND User = '" & MainForm.Username & "'"
                ' Deletes only this user's lock row. It runs even when the code above throws,
                ' before the outer Catch reports the error.
                DATABASE_DELETE(SQL)
            End Try

        Catch ex As Exception
            XtraMessageBox.Show("Μη Αναμενόμενο Σφάλμα (ButtonEdit_Economics_ButtonClick)." & vbNewLine & "Σφάλμα: " & ex.Message & " " & If(Not ex.InnerException Is Nothing, ex.InnerException.ToString, ""), "Μήνυμα Σφάλματος", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try

    End Sub


    Private Sub BTN_Report_1_ItemClick(sender As Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles BTN_Report_1.ItemClick
        Call Doctors_Report.ShowDialog()
    End Sub

    Private Sub B2B_Incomming_FormClosing(sender As Object, e As FormClosingEventArgs) Handles Me.FormClosing
        Me.Chk_Show_Find.Checked = False
        Me.Chk_Show_Row_Filters.Checked = False

        ' Each view in the grid is saved under the form name and the view name; TryCast gives
        ' Nothing for a view that is not a BandedGridView, the call then throws, and the empty
        ' Catch skips that view so the rest are still saved.
        For Each Obj As Object In Grid_List.ViewCollection
            Try

                Dim MS As New MemoryStream()
                TryCast(Obj, BandedGridView).SaveLayoutToStream(MS)
                ' ToArray returns only the bytes written, exactly MS.Length long.
                Save_Grid_Layout(Me.Name, TryCast(Obj, BandedGridView).Name, MS.ToArray())
            Catch ex As Exception

            End Try
        Next

        MyBase.Dispose()
    End Sub

    ''' <summary>
    ''' Small panel asking whether an export covers only the parent list or the child lists as well;
    ''' the caller reads the answer from RDG_Value.
    ''' </summary>
    Public Class MessageControl
        Inherits XtraUserControl

        Private ReadOnly Question_Label1 As New LabelControl
        Private ReadOnly Question_Label2 As New LabelControl
        Private ReadOnly Question_Label3 As New LabelControl
        Private ReadOnly Question_Label4 As New LabelControl
        Private ReadOnly RDG_Type As New RadioGroup

        Public ReadOnly Property RDG_Value() As String
            Get
                ' Returns "1" for the parent list only and "2" for the parent with its child
                ' lists; it stays "1" until the user picks the other item, because the constructor
                ' sets that start value.
                Return RDG_Type.EditValue.ToString
            End Get
        End Property

        Public Sub New()
            ' The LayoutControl fills the panel and stacks the five items in the order they are
            ' added below.
            Dim L_Main = New DevExpress.XtraLayout.LayoutControl With {
                    .Dock = DockStyle.Fill
                        }
            Question_Label1 = New LabelControl With {
                         .Text = "Θέλετε να γίνει εξαγωγή μόνο της γονικής λίστας ή και όλων των θυγατρικών ?" & vbNewLine,
                         .AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.Vertical
                        }
            ' The empty labels serve only as vertical spacers between the question, the choices
            ' and the notes.
            Question_Label2 = New LabelControl With {
                        .Text = ""
                        }
            RDG_Type = New RadioGroup With {
                    .EditValue = "1"
            }
            Question_Label3 = New LabelControl With {
                .Text = ""
            }
            Question_Label4 = New LabelControl With {
                        .Text = "*  Εξαγωγή θυγατρικών θα γίνει σε όσες έχετε κάνει Expand." & vbNewLine &
                                "*  Αν θέλετε να κάνετε εξαγωγή μόνο σε θυγατρική λίστα μπορείτε να την κάνετe Maximaze." & vbNewLine,
                        .AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.Vertical,
                        .ForeColor = System.Drawing.Color.Blue
                        }
            Dim RDG_Item1 As New DevExpress.XtraEditors.Controls.RadioGroupItem With {.Description = "Γονική Λίστα", .Value = "1"}
            Dim RDG_Item2 As New DevExpress.XtraEditors.Controls.RadioGroupItem With {.Description = "Γονική και Θυγατρικές Λίστες", .Value = "2"}

            RDG_Type.Properties.Items.AddRange(New DevExpress.XtraEditors.Controls.RadioGroupItem() {RDG_Item1, RDG_Item2})
            ' One column stacks the two options vertically instead of placing them side by side.
            RDG_Type.Properties.Columns = 1

            L_Main.AddItem(String.Empty, Question_Label1)
            L_Main.AddItem(String.Empty, Question_Label2)
            L_Main.AddItem(" ", RDG_Type)
            L_Main.AddItem(String.Empty, Question_Label3)
            L_Main.AddItem("  ", Question_Label4)
            Controls.Add(L_Main)

            ' The base size of 500 by 150 is scaled by the main form's ratios; for example, an
            ' X_Ratio of 1.25 gives a width of 625.
            Height = CType(150 * MainForm.Y_Ratio, Integer)
            Width = CType(500 * MainForm.X_Ratio, Integer)
        End Sub
    End Class

End Class
