' Handles deleting an order from the list grid, rebuilding the status lookup when the chosen
' status types change, saving grid layouts on close, and a small panel asking how much of a list
' to export. Deletion reads the focused row and checks the delete flag of its status in
' Dikaiwmata_Katastasewn. It then locks the record and asks for two confirmations. Next it handles
' every a58 row of the order with its related i32 and m1_paraggelies_eggrafes rows, then the a57
' record, and finally drops the row from View_Main. TMP_DataSet is the shared store for the
' permission table, the working tables and the status lookup.
Imports System.ComponentModel
Imports DevExpress.XtraBars
Imports DevExpress.XtraEditors
Imports DevExpress.XtraEditors.Controls
Imports DevExpress.XtraEditors.Repository
Imports DevExpress.XtraGrid.Columns
Imports DevExpress.XtraGrid.Views.BandedGrid
Imports DevExpress.XtraGrid.Views.Base
Imports DevExpress.XtraGrid.Views.Grid
Imports DevExpress.XtraLayout
Imports DevExpress.XtraPrintingLinks
Imports DevExpress.XtraReports.UI

Partial Public Class Paraggelies
    Inherits XtraForm

#Region "Routines"

#Region "Delete Record"

    ''' <summary>
    ''' Deletes the focused order of GV_List with all its related rows. The lock is taken only after
    ''' the selection and permission checks pass, and the Finally block releases it on every way
    ''' out, including each Exit Sub.
    ''' </summary>
    Private Sub Fr_Remove_Record_GV_List()
        Dim Record_ID As Integer = -1
        Try
            ' An empty Query_GV_List, an empty grid, no focused data row or an empty "Κωδ." cell
            ' all count as no selection; the checks short-circuit left to right, so the cell is
            ' read only when a row is focused.
            If Query_GV_List = "" OrElse GV_List.RowCount < 1 OrElse GV_List.FocusedRowHandle < 0 OrElse GV_List.GetRowCellValue(GV_List.FocusedRowHandle, "Κωδ.").ToString = "" Then
                XtraMessageBox.Show(Me, "Δεν έχετε επιλέξει εγγραφή.", "Μήνυμα Σφάλματος", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                Exit Sub
            End If
            Record_ID = CInt(GV_List.GetRowCellValue(GV_List.FocusedRowHandle, "Κωδ."))

            Dim Type_Kat_Code As String = GV_List.GetRowCellValue(GV_List.FocusedRowHandle, "Κωδ. Κατάστασης").ToString()

            ' First() throws when no permission row has this status code, and the outer Catch
            ' reports it. Deletion goes ahead only when the Delete cell's text is exactly "True",
            ' which is how a Boolean True renders.
            If TMP_DataSet.Tables("Dikaiwmata_Katastasewn").Select("[Κωδ.] = '" & Type_Kat_Code & "'").First()("Delete").ToString() <> "True" Then
                XtraMessageBox.Show(Me, $"Ο Τύπος Κατάστασης της Παραγγελίας δεν επιτρέπει την διαγραφή.", "Μήνυμα Σφάλματος", MessageBoxButtons.OK, MessageBoxIcon.Information)
                Exit Sub
            End If

            ' If the lock fails the method stops before any prompt; the Finally block still calls
            ' the unlock.
            If Not Lock_Record_For_Edit(SQL_Table_Name, Record_ID) Then Exit Sub

            ' Two Yes answers in a row are needed; No on the first prompt unlocks at once, and No
            ' on the second leaves unlocking to Finally.
            If XtraMessageBox.Show($"Θέλετε να διαγράψετε την Παραγγελία [Κωδ. {Record_ID}] και όλες τις συχετισμένες κινήσεις ?", "Μήνυμα Επιβεβαίωσης", MessageBoxButtons.YesNo, MessageBoxIcon.Question) = DialogResult.Yes Then
                If XtraMessageBox.Show("Η κίνηση είνα οριστική και αμετάκλητη. Θέλετε να προχωρήσετε ?", "Μήνυμα Επιβεβαίωσης", MessageBoxButtons.YesNo, MessageBoxIcon.Question) = DialogResult.Yes Then

                    Dim Query_Drop_A58 As String = $"SELECT nr01 FROM [PEG_DB].a58 WHERE p00 = '{Record_ID}'"
                    If TMP_DataSet.Tables.Contains("A58_To_Delete") Then TMP_DataSet.Tables.Remove("A58_To_Delete")
                    ' DataSet.Tables.Add throws on a duplicate table name, so any A58_To_Delete
                    ' left from an earlier run is removed first.
                    TMP_DataSet.Tables.Add(RETURN_TABLE(Query_Drop_A58, "A58_To_Delete"))

                    For Each dr As DataRow In TMP_DataSet.Tables("A58_To_Delete").Rows
                        ' For each a58 row of the order, at most one i32 row with p010 = '2' is
                        ' looked up by that row's nr01.
                        Dim Query_MiscEll_ID As String = $"SELECT nr01 FROM [PEG_DB].i32 WHERE p010 = '2' AND p00 = '{dr("nr01").ToString}'"
                        Dim MiscEll_ID As Long = RETURN_SINGLE_VALUE_LONG(Query_MiscEll_ID)

                        ' A result of zero or less skips the i32 step, so an a58 row without such
                        ' a partner is still handled.
                        If MiscEll_ID > 0 Then Move_From_Table_To_Dels("i32", MiscEll_ID)
                        Move_From_Table_To_Dels("a58", CInt(dr("nr01")))
                        ' The a58 row goes before its m1_paraggelies_eggrafes rows are deleted by
                        ' mk_a58, and every child is handled before the order's own a57 record
                        ' further down.
                        DATABASE_DELETE($"DELETE FROM [DEM_DB].m1_paraggelies_eggrafes WHERE mk_a58 = '{dr("nr01").ToString}'")
                    Next

                    Move_From_Table_To_Dels("a57", Record_ID)

                    ' Select returns an array, so rows can be removed from View_Main inside the
                    ' loop without changing the collection being looped over.
                    For Each row As DataRow In TMP_DataSet.Tables("View_Main").Select($"[Κωδ.] = {Record_ID}")
                        TMP_DataSet.Tables("View_Main").Rows.Remove(row)
                    Next

                    XtraMessageBox.Show(Me, "Η διαγραφή ολοκληρώθηκε επιτυχώς.", "Μήνυμα Ενημέρωσης", MessageBoxButtons.OK, MessageBoxIcon.Information)
                Else
                    Exit Sub
                End If
            Else
                Unlock_Record_After_Edit(SQL_Table_Name, Record_ID)
                Exit Sub
            End If
        Catch ex As Exception
            ' Record_ID is still -1 here if the failure came before the focused row's code was
            ' read.
            XtraMessageBox.Show(Me, "Μη Αναμενόμενο Σφάλμα (Fr_Remove_Record_GV_List). // ID = " & Record_ID & vbNewLine & "Σφάλμα: " & ex.Message & " " & If(ex.InnerException IsNot Nothing, ex.InnerException.ToString, ""), "Μήνυμα Σφάλματος", MessageBoxButtons.OK, MessageBoxIcon.Error)
        Finally
            Unlock_Record_After_Edit(SQL_Table_Name, Record_ID)
        End Try
    End Sub

#End Region

    ''' <summary>
    ''' Rebuilds the status list from a33 to match the checked status types, then checks every
    ''' status in the new list.
    ''' </summary>
    Private Sub CHK_Edit_Typoi_Katastasewn_EditValueChanged(sender As Object, e As EventArgs) Handles CHK_Edit_Typoi_Katastasewn.EditValueChanged
        Try
            Dim BO_St_Katast As String = ""
            Dim Query_Katastaseis As String
            ' EditValue is the checked type values joined by ", " in ascending order. For example,
            ' "1, 3" gives WHERE p03 = 1 OR p05_1 = 1. "0" matches rows whose three flags are all
            ' 0. "0, 1, 2, 3", or any text not listed, leaves the filter empty, so every a33 row
            ' is loaded.
            Select Case CHK_Edit_Typoi_Katastasewn.EditValue.ToString
                Case "0"
                    BO_St_Katast = "WHERE p03 = 0 AND p05=0 AND p05_1 = 0"
                Case "0, 1"
                    BO_St_Katast = "WHERE (p03 = 0 AND p05=0 AND p05_1 = 0) OR p03 = 1"
                Case "0, 2"
                    BO_St_Katast = "WHERE (p03 = 0 AND p05=0 AND p05_1 = 0) OR p05 = 1"
                Case "0, 3"
                    BO_St_Katast = "WHERE (p03 = 0 AND p05=0 AND p05_1 = 0) OR p05_1 = 1"
                Case "0, 1, 2"
                    BO_St_Katast = "WHERE (p03 = 0 AND p05=0 AND p05_1 = 0) OR p03 = 1 OR p05 = 1"
                Case "0, 1, 3"
                    BO_St_Katast = "WHERE (p03 = 0 AND p05=0 AND p05_1 = 0) OR p03 = 1 OR p05_1 = 1"
                Case "0, 2, 3"
                    BO_St_Katast = "WHERE (p03 = 0 AND p05=0 AND p05_1 = 0) OR p05 = 1 OR p05_1 = 1"
                Case "0, 1, 2, 3"
                    BO_St_Katast = ""
                Case "1"
                    BO_St_Katast = "WHERE p03 = 1"
                Case "1, 2"
                    BO_St_Katast = "WHERE p03 = 1 OR p05 = 1"
                Case "1, 3"
                    BO_St_Katast = "WHERE p03 = 1 OR p05_1 = 1"
                Case "1, 2, 3"
                    BO_St_Katast = "WHERE p03 = 1 OR p05 = 1 OR p05_1 = 1"
                Case "2"
                    BO_St_Katast = "WHERE p05 = 1"
                Case "2, 3"
                    BO_St_Katast = "WHERE p05 = 1 OR p05_1 = 1"
                Case "3"
                    BO_St_Katast = "WHERE p05_1 = 1"
            End Select

            Query_Katastaseis =
                "SELECT
                    nr01                AS `Κωδ.`,
	    			p02                 AS `Περιγραφή`,
                    p101                AS `Χρώμα`
                FROM [PEG_DB].a33
" & BO_St_Katast

            ' The old Katastaseis table is removed first, since Tables.Add rejects a name already
            ' present.
            If TMP_DataSet.Tables.Contains("Katastaseis") Then TMP_DataSet.Tables.Remove("Katastaseis")
            TMP_DataSet.Tables.Add(RETURN_TABLE(Query_Katastaseis, "Katastaseis"))

            REP_Katastaseis.DisplayMember = "Περιγραφή"
            REP_Katastaseis.ValueMember = "Κωδ."
            REP_Katastaseis.DataSource = TMP_DataSet.Tables("Katastaseis")
            REP_Katastaseis.GetItems()

            ' Joins the first column of every loaded row with ", " so that all statuses of the new
            ' list start checked.
            CHK_Edit_Katastaseis.EditValue = String.Join(", ", TMP_DataSet.Tables("Katastaseis").AsEnumerable().Select(Function(row) row.Item(0).ToString()).ToList())

        Catch ex As Exception
            XtraMessageBox.Show(Me, "Μη Αναμενόμενο Σφάλμα (CHK_Edit_Typoi_Katastasewn_EditValueChanged)." & vbNewLine & "Σφάλμα: " & ex.Message & " " & If(ex.InnerException IsNot Nothing, ex.InnerException.ToString, ""), "Μήνυμα Σφάλματος", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

    ''' <summary>
    ''' Before closing, each grid view's layout is written to a memory stream and its bytes are
    ''' passed to Save_Grid_Layout, keyed by the form's name and the view's name.
    ''' </summary>
    Private Sub Paraggelies_FormClosing(sender As Object, e As FormClosingEventArgs) Handles Me.FormClosing
        Chk_Show_Find.Checked = False
        Chk_Show_Row_Filters.Checked = False
        For Each view In Grid_List.ViewCollection
            Try
                Dim stream As IO.MemoryStream = New IO.MemoryStream()
                ' For a view that is not a BandedGridView, TryCast gives Nothing and this line
                ' throws. The empty Catch skips only that view, so the other layouts are still
                ' saved.
                TryCast(view, BandedGridView).SaveLayoutToStream(stream)
                Save_Grid_Layout(Name, TryCast(view, BandedGridView).Name, stream.ToArray())
            Catch ex As Exception
            End Try
        Next
        Dispose()
    End Sub

#End Region

#Region "Custom Classes"

    ''' <summary>
    ''' A panel with a question, a two-option radio group and notes, meant to be hosted in a dialog;
    ''' the caller reads the answer through RDG_Value.
    ''' </summary>
    Public Class MessageControl
        Inherits XtraUserControl

        Private ReadOnly Question_Label1 As New LabelControl
        Private ReadOnly Question_Label2 As New LabelControl
        Private ReadOnly Question_Label3 As New LabelControl
        Private ReadOnly Question_Label4 As New LabelControl
        Private ReadOnly RDG_Type As New RadioGroup

        Public Sub New()
            Dim HostLayout As New LayoutControl With {.Dock = DockStyle.Fill}

            Question_Label1 = New LabelControl With {.Text = "Θέλετε να γίνει εξαγωγή μόνο της γονικής λίστας ή και όλων των θυγατρικών ?" & vbNewLine, .AutoSizeMode = LabelAutoSizeMode.Vertical}
            Question_Label2 = New LabelControl With {.Text = ""}
            ' Starts on "1" so that RDG_Value always has a value even if the user picks nothing.
            RDG_Type = New RadioGroup With {.EditValue = "1"}
            Question_Label3 = New LabelControl With {.Text = ""}
            Question_Label4 = New LabelControl With {.Text = "*  Εξαγωγή θυγατρικών θα γίνει σε όσες έχετε κάνει Expand." & vbNewLine & "*  Αν θέλετε να κάνετε εξαγωγή μόνο σε θυγατρική λίστα μπορείτε να την κάνετe Maximaze." & vbNewLine, .AutoSizeMode = LabelAutoSizeMode.Vertical, .ForeColor = Color.Blue}

            Dim LRadio01 As New RadioGroupItem With {.Description = "Γονική Λίστα", .Value = "1"}
            Dim LRadio02 As New RadioGroupItem With {.Description = "Γονική και Θυγατρικές Λίστες", .Value = "2"}
            RDG_Type.Properties.Items.AddRange({LRadio01, LRadio02})
            RDG_Type.Properties.Columns = 1

            HostLayout.AddItem(String.Empty, Question_Label1)
            HostLayout.AddItem(String.Empty, Question_Label2)
            HostLayout.AddItem(" ", RDG_Type)
            HostLayout.AddItem(String.Empty, Question_Label3)
            HostLayout.AddItem("  ", Question_Label4)

            Controls.Add(HostLayout)
            ' The base size of 150 by 500 is scaled by the main form's ratios; with both at 1.25,
            ' CInt gives a height of 188 (from 187.5, rounded to even) and a width of 625.
            Height = CInt(150 * MainForm.Y_Ratio)
            Width = CInt(500 * MainForm.X_Ratio)
        End Sub

        ''' <summary>
        ''' Returns "1" for the parent list only, or "2" for the parent and its child lists.
        ''' </summary>
        ReadOnly Property RDG_Value As String
            Get
                Return RDG_Type.EditValue.ToString
            End Get
        End Property

    End Class

    Partial Public Class Pick_Order_Layout
        Inherits XtraUserControl

    End Class

#End Region

End Class
