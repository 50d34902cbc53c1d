' Deletes a special code record from the list grid and the database, reloads edited rows into a
' side table, saves each grid view's layout when the form closes, and defines a small prompt
' control. The delete path runs in order: check the focused row, lock the record, ask twice,
' delete in the database, remove the local rows, then always unlock. The delete and reload methods
' both work on tables held in TMP_DataSet. The prompt control exposes the chosen radio option as
' "1" or "2".
Imports System.IO
Imports DevExpress.XtraEditors
Imports DevExpress.XtraGrid.Views.Base
Imports DevExpress.XtraEditors.Controls

Partial Public Class Eidikoi_Kwdikoi_Eidwn
    Inherits DevExpress.XtraEditors.XtraForm

#Region " Φόρμα "

    Private Sub Fr_Kwdiko_Delete()
        ' Starts at -1 so the Finally block always has a value to pass to the unlock call, even
        ' when it returns before a code is read.
        Dim Code As Integer = -1
        Try
            Dim View As DevExpress.XtraGrid.Views.Grid.GridView = TryCast(Grid_List.FocusedView, DevExpress.XtraGrid.Views.Grid.GridView)
            ' Any failed check (another focused view, an empty grid, no focused row, or a blank
            ' code cell) shows a message and stops before anything is locked.
            If View.Name <> "View_Eidikoi_Kwdikoi" OrElse View.RowCount < 1 OrElse View.FocusedRowHandle < 0 OrElse View.GetRowCellValue(View.FocusedRowHandle, "Κωδ.").ToString = "" Then
                XtraMessageBox.Show("Δεν έχετε επιλέξει εγγραφή.", "Μήνυμα Σφάλματος", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                Return
            End If

            Code = CInt(View.GetRowCellValue(View.FocusedRowHandle, "Κωδ."))

            ' If the lock is refused the method returns, and the Finally block still runs the
            ' unlock call for this code.
            If Not Lock_Record_For_Edit(SQL_Table_Name_View2, Code) Then Return

            If XtraMessageBox.Show("Θέλετε να διαγράψετε την επιλεγμένη εγγραφή [Κωδ. " & Code & "] ?", "Μήνυμα Επιβεβαίωσης", MessageBoxButtons.YesNo, MessageBoxIcon.Question) <> Windows.Forms.DialogResult.Yes Then
                Return
            End If

            ' A second confirmation is required, so the user must answer Yes twice before anything
            ' is deleted.
            If XtraMessageBox.Show("Η κίνηση είνα οριστική και αμετάκλητη. Θέλετε να προχωρήσετε ?", "Μήνυμα Επιβεβαίωσης", MessageBoxButtons.YesNo, MessageBoxIcon.Question) <> Windows.Forms.DialogResult.Yes Then
                Return
            End If

            DATABASE_DELETE("DELETE FROM [PEG_DB].i08 WHERE nr01 = '" & Code & "'")

            Dim drc() As DataRow
            ' The column name is bracketed because it contains a dot, and the matches are
            ' collected first so rows are not removed while the table is being searched.
            drc = TMP_DataSet.Tables("View_Eidikoi_Kwdikoi").Select("[Κωδ.] = " & Code)
            For Each Active_Row As DataRow In drc
                TMP_DataSet.Tables("View_Eidikoi_Kwdikoi").Rows.Remove(Active_Row)
            Next

            XtraMessageBox.Show(Me, "Η διαγραφή ολοκληρώθηκε επιτυχώς.", "Μήνυμα Ενημέρωσης", MessageBoxButtons.OK, MessageBoxIcon.Information)
        Catch ex As Exception
            XtraMessageBox.Show("Μη Αναμενόμενο Σφάλμα (Fr_Kwdiko_Delete)." & vbNewLine & "Σφάλμα: " & ex.Message & " " & If(ex.InnerException IsNot Nothing, ex.InnerException.ToString, ""), "Μήνυμα Σφάλματος", MessageBoxButtons.OK, MessageBoxIcon.Error)
        Finally
            ' Runs on every exit path, including the early returns and errors, so a record locked
            ' above is released here.
            Call Unlock_Record_After_Edit(SQL_Table_Name_View2, Code)
        End Try
    End Sub

    ''' <summary>
    ''' ID is inserted as-is inside IN (...), so it may hold one code or a comma-separated list, for
    ''' example "5,7" gives IN (5,7).
    ''' </summary>
    Private Sub Fr_Search_After_Add_Edit_GV_Eidikoi_Kwdikoi(ByVal ID As String)
        Dim MyQuery As String = Query_GV_Eidikoi_Kwdikoi
        MyQuery = MyQuery.Replace("[%%WHERE%%]", "WHERE i08.nr01 IN (" & ID & ")")
        MyQuery = MyQuery.Replace("[%%HAVING%%]", "")
        MyQuery = MyQuery.Replace("[%%GROUP%%]", "")
        MyQuery = MyQuery.Replace("[%%ORDER%%]", "")
        ' Removing the old table first is needed because adding a second table with the same name
        ' to a DataSet throws.
        If TMP_DataSet.Tables.Contains("View_Eidikoi_Kwdikoi_Edited_Rows") Then TMP_DataSet.Tables.Remove("View_Eidikoi_Kwdikoi_Edited_Rows")
        TMP_DataSet.Tables.Add(RETURN_TABLE(MyQuery, "View_Eidikoi_Kwdikoi_Edited_Rows"))
    End Sub

    Private Sub Eidikoi_Kwdikoi_Eidwn_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        ' Both options are cleared before the layouts are saved.
        Chk_Show_Find.Checked = False
        Chk_Show_Row_Filters.Checked = False

        ' SAVE GRID LAYOUT
        For Each Grid_View In Grid_List.ViewCollection
            ' Each view has its own Try, so a view that fails (for example one that is not a
            ' BandedGridView) is skipped and the rest are still saved.
            Try
                Dim ostream As New IO.MemoryStream()
                TryCast(Grid_View, DevExpress.XtraGrid.Views.BandedGrid.BandedGridView).SaveLayoutToStream(ostream)
                ' ToArray gives only the written bytes, not the whole internal buffer.
                Save_Grid_Layout(Me.Name, TryCast(Grid_View, DevExpress.XtraGrid.Views.BandedGrid.BandedGridView).Name, ostream.ToArray())
            Catch ex As Exception
            End Try
        Next

        Me.Dispose()
    End Sub

#End Region

#Region " User Control to Ask Users "
    Public Class MessageControl : Inherits XtraUserControl
        Private ReadOnly Question_Label1 As New LabelControl
        Private ReadOnly Question_Label2 As New LabelControl
        Private ReadOnly Question_Label3 As New LabelControl
        Private ReadOnly Question_Label4 As New LabelControl
        Private ReadOnly RDG_Type As New RadioGroup

        Public Sub New()
            Dim Layout_Control = New DevExpress.XtraLayout.LayoutControl() With {.Dock = DockStyle.Fill}

            ' Label
            Question_Label1 = New LabelControl With {.Text = "Θέλετε να γίνει εξαγωγή μόνο της γονικής λίστας ή και όλων των θυγατρικών ?" & vbNewLine, .AutoSizeMode = LabelAutoSizeMode.Vertical}
            ' The blank labels act as spacers around the radio group.
            Question_Label2 = New LabelControl With {.Text = ""}

            ' Radio Group Options
            RDG_Type = New RadioGroup With {.EditValue = "1"}

            Question_Label3 = New LabelControl With {.Text = ""}
            Question_Label4 = New LabelControl With {.Text = "*  Εξαγωγή θυγατρικών θα γίνει σε όσες έχετε κάνει Expand." & vbNewLine & "*  Αν θέλετε να κάνετε εξαγωγή μόνο σε θυγατρική λίστα μπορείτε να την κάνετe Maximaze." & vbNewLine, .AutoSizeMode = LabelAutoSizeMode.Vertical, .ForeColor = Color.Blue}

            ' Radio group items
            Dim item1 As RadioGroupItem = New RadioGroupItem() With {.Description = "Γονική Λίστα", .Value = "1"}
            ' The item values "1" and "2" are what RDG_Value returns, and "1" is the default
            ' selection.
            Dim item2 As RadioGroupItem = New RadioGroupItem() With {.Description = "Γονική και Θυγατρικές Λίστες", .Value = "2"}
            RDG_Type.Properties.Items.AddRange(New RadioGroupItem() {item1, item2})
            RDG_Type.Properties.Columns = 1

            ' Adding Items
            Layout_Control.AddItem(String.Empty, Question_Label1)
            Layout_Control.AddItem(String.Empty, Question_Label2)
            Layout_Control.AddItem(" ", RDG_Type)
            Layout_Control.AddItem(String.Empty, Question_Label3)
            Layout_Control.AddItem("  ", Question_Label4)

            Controls.Add(Layout_Control)
            ' The size is scaled by the main form's ratios; for example a Y_Ratio of 1.2 gives a
            ' height of 180.
            Height = CInt(150 * My.Forms.MainForm.Y_Ratio)
            Width = CInt(500 * My.Forms.MainForm.X_Ratio)
        End Sub

        Public ReadOnly Property RDG_Value As String
            Get
                Return RDG_Type.EditValue.ToString
            End Get
        End Property
    End Class

#End Region
End Class
