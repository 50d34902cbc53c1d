' Handles grid events for a form that enters payroll rows in bulk. It keeps each row's totals in
' step with its amount cells, flags employees whose payroll already exists, and offers clipboard
' copy, row deletion and filling the payment amount from bonus or salary. Totals cascade: editing
' a component writes its total through SetRowCellValue, which raises CellValueChanged again, and
' that pass rebuilds the employer payment total. Changing year, month or type reloads the list.
Imports System.ComponentModel
Imports DevExpress.Utils.Menu
Imports DevExpress.XtraGrid.Views.Base
Imports DevExpress.XtraGrid.Views.Grid.ViewInfo
Partial Public Class Misthodosia_Add_Mass
    Inherits DevExpress.XtraEditors.XtraForm

    Private Sub GV_List_CellValueChanged(sender As Object, e As CellValueChangedEventArgs) Handles GV_List.CellValueChanged

        Try

            ' Negative handles are not data rows (such as group or new-item rows), so they get no
            ' totals.
            If e.RowHandle < 0 Then Exit Sub
            ' The grand total column is left out of this list on purpose, so writing it ends the
            ' cascade instead of recursing.
            If Not {"Παροχή 1", "Παροχή 2", "Παροχή 3", "Bonus", "Μισθός", "Ι.Κ.Α (Εργαζόμενου)", "Ι.Κ.Α (Εργοδότη)", "Ε.Φ.Κ.Α", "Φ.Μ.Υ",
                    "Σύνολο Παροχών", "Σύνολο Αποδοχών", "Σύνολο Ι.Κ.Α", "Σύνολο Ε.Φ.Κ.Α", "Σύνολο Φ.Μ.Υ"}.Contains(e.Column.FieldName) Then Exit Sub

            ' For example, Παροχή 1 = 10, Παροχή 2 empty and Παροχή 3 = 5.5 give Σύνολο Παροχών =
            ' 15.5. That write re-enters this handler in the total branch, which refreshes the
            ' grand total.
            Select Case e.Column.FieldName

                Case "Παροχή 1", "Παροχή 2", "Παροχή 3"
                    ' An empty cell counts as zero.
                    Dim Paroxi_1 As Double = Cell_Double(e.RowHandle, "Παροχή 1")
                    Dim Paroxi_2 As Double = Cell_Double(e.RowHandle, "Παροχή 2")
                    Dim Paroxi_3 As Double = Cell_Double(e.RowHandle, "Παροχή 3")
                    GV_List.SetRowCellValue(e.RowHandle, "Σύνολο Παροχών", Paroxi_1 + Paroxi_2 + Paroxi_3)
                Case "Bonus", "Μισθός"
                    Dim Bonus As Double = Cell_Double(e.RowHandle, "Bonus")
                    Dim Misthos As Double = Cell_Double(e.RowHandle, "Μισθός")
                    GV_List.SetRowCellValue(e.RowHandle, "Σύνολο Αποδοχών", Bonus + Misthos)
                Case "Ι.Κ.Α (Εργαζόμενου)", "Ι.Κ.Α (Εργοδότη)"
                    Dim IKA_From_Worker As Double = Cell_Double(e.RowHandle, "Ι.Κ.Α (Εργαζόμενου)")
                    Dim IKA_From_Owner As Double = Cell_Double(e.RowHandle, "Ι.Κ.Α (Εργοδότη)")
                    GV_List.SetRowCellValue(e.RowHandle, "Σύνολο Ι.Κ.Α", IKA_From_Worker + IKA_From_Owner)
                ' A single source is copied to its own total, so the grand total only ever adds up
                ' total columns.
                Case "Ε.Φ.Κ.Α"
                    Dim EFKA As Double = Cell_Double(e.RowHandle, "Ε.Φ.Κ.Α")
                    GV_List.SetRowCellValue(e.RowHandle, "Σύνολο Ε.Φ.Κ.Α", EFKA)
                Case "Φ.Μ.Υ"
                    Dim FMY As Double = Cell_Double(e.RowHandle, "Φ.Μ.Υ")
                    GV_List.SetRowCellValue(e.RowHandle, "Σύνολο Φ.Μ.Υ", FMY)
                ' Reached through the cascade or by a direct edit of a total. Totals of 15.5,
                ' 1000, 300, 0 and 50 give a grand total of 1365.5.
                Case "Σύνολο Παροχών", "Σύνολο Αποδοχών", "Σύνολο Ι.Κ.Α", "Σύνολο Ε.Φ.Κ.Α", "Σύνολο Φ.Μ.Υ"
                    Dim Sum_Paroxes As Double = Cell_Double(e.RowHandle, "Σύνολο Παροχών")
                    Dim Sum_Apodoxes As Double = Cell_Double(e.RowHandle, "Σύνολο Αποδοχών")
                    Dim Sum_IKA As Double = Cell_Double(e.RowHandle, "Σύνολο Ι.Κ.Α")
                    Dim Sum_EFKA As Double = Cell_Double(e.RowHandle, "Σύνολο Ε.Φ.Κ.Α")
                    Dim Sum_FMY As Double = Cell_Double(e.RowHandle, "Σύνολο Φ.Μ.Υ")
                    GV_List.SetRowCellValue(e.RowHandle, "Σύνολο Πληρωμών (Από Εργοδότη)", Sum_Paroxes + Sum_Apodoxes + Sum_IKA + Sum_EFKA + Sum_FMY)

            End Select

            ' Runs on every nested pass, so footer sums reflect each intermediate write.
            GV_List.UpdateTotalSummary()

        Catch ex As Exception
        End Try

    End Sub
    ''' <summary>
    ''' Nothing, DBNull and blank text all read as 0. Any other text goes through CDbl, which throws
    ''' on non-numeric input; the caller's empty Catch then leaves the totals as they were.
    ''' </summary>
    Private Function Cell_Double(RowHandle As Integer, FieldName As String) As Double
        Dim Value As Object = GV_List.GetRowCellValue(RowHandle, FieldName)
        If Value Is Nothing OrElse IsDBNull(Value) OrElse String.IsNullOrWhiteSpace(Value.ToString) Then Return 0
        Return CDbl(Value)
    End Function
    Private Sub GV_List_CustomDrawCell(sender As Object, e As RowCellCustomDrawEventArgs) Handles GV_List.CustomDrawCell

        Try


            If Not e.Column.Visible Then Exit Sub
            ' Only the employee column carries the marker, so there is at most one icon per row.
            If Not {"Εργαζόμενος"}.Contains(e.Column.FieldName) Then Exit Sub

            ' Έλεγχος = "F" marks a row whose payroll already exists. If Έλεγχος is null, ToString
            ' throws and the cell is drawn without an icon.
            If GV_List.GetRowCellValue(e.RowHandle, "Έλεγχος").ToString = "F" Then
                With CType(e.Cell, GridCellInfo)
                    .ViewInfo.ErrorIconText = "Η μισθοδοσία του εργαζόμενου υπάρχει ήδη."
                    .ViewInfo.ShowErrorIcon = True
                End With
            End If


        Catch ex As Exception
        End Try

    End Sub

#Region "Grid Copy & Paste"

    ''' <summary>
    ''' The field is kept equal to the view's CopyColumnHeaders setting, so code that reads it sees
    ''' the same choice the grid uses. The sender must be a DXMenuCheckItem.
    ''' </summary>
    Private Sub OnHeaders_Enabled_ItemCheck(sender As Object, e As EventArgs)

        If TryCast(sender, DXMenuCheckItem).Checked Then
            Copy_Headers_Enabled = True
            GV_List.OptionsClipboard.CopyColumnHeaders = DevExpress.Utils.DefaultBoolean.[True]
        Else
            Copy_Headers_Enabled = False
            GV_List.OptionsClipboard.CopyColumnHeaders = DevExpress.Utils.DefaultBoolean.[False]
        End If

    End Sub
    Private Sub OnCopy_PainText_ItemClick(sender As Object, e As EventArgs)

        Try

            ' If the focused view is not a GridView, view is Nothing, and the resulting exception
            ' is reported in the message box below.
            Dim view As DevExpress.XtraGrid.Views.Grid.GridView = TryCast(Grid_List.FocusedView, DevExpress.XtraGrid.Views.Grid.GridView)
            ' The mode stays set on the view, so later copies keep using the last chosen mode.
            view.OptionsClipboard.ClipboardMode = DevExpress.Export.ClipboardMode.PlainText
            view.CopyToClipboard()

        Catch ex As Exception
            DevExpress.XtraEditors.XtraMessageBox.Show(Me, "Μη Αναμενόμενο Σφάλμα (OnCopy_PainText_ItemClick)." & vbNewLine & "Σφάλμα: " & ex.Message & " " & If(ex.InnerException Is Nothing, "", ex.InnerException.ToString()), "Μήνυμα Σφάλματος", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try

    End Sub
    ''' <summary>
    ''' Same as the plain-text copy, but it switches the view to formatted mode first.
    ''' </summary>
    Private Sub OnCopy_Formated_ItemClick(sender As Object, e As EventArgs)

        Try

            Dim view As DevExpress.XtraGrid.Views.Grid.GridView = TryCast(Grid_List.FocusedView, DevExpress.XtraGrid.Views.Grid.GridView)
            view.OptionsClipboard.ClipboardMode = DevExpress.Export.ClipboardMode.Formatted
            view.CopyToClipboard()

        Catch ex As Exception
            DevExpress.XtraEditors.XtraMessageBox.Show(Me, "Μη Αναμενόμενο Σφάλμα (OnCopy_Formated_ItemClick)." & vbNewLine & "Σφάλμα: " & ex.Message & " " & If(ex.InnerException Is Nothing, "", ex.InnerException.ToString()), "Μήνυμα Σφάλματος", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try

    End Sub
    ''' <summary>
    ''' Menu entry point that shares the confirmation and delete logic with the toolbar button.
    ''' </summary>
    Private Sub On_Remove_GV_List(sender As Object, e As EventArgs)

        Fr_Remove_Record_GV_List()

    End Sub

#End Region

#Region "Paroxes Apodoxes"


    ''' <summary>
    ''' Writes Bonus into Ποσό Πληρωμής as a two-decimal string in GR_Culture format, so 1234.5
    ''' becomes 1234.50 with that culture's separator. An empty Bonus makes CDec throw, and the cell
    ''' is left unchanged.
    ''' </summary>
    Private Sub On_Plhrwmh_From_Bonus()

        Try

            GV_List.SetRowCellValue(GV_List.FocusedRowHandle, GV_List.Columns("Ποσό Πληρωμής"),
                                    CDec(GV_List.GetRowCellValue(GV_List.FocusedRowHandle, GV_List.Columns("Bonus"))).ToString("F2", GR_Culture.NumberFormat))

        Catch ex As Exception

        End Try

    End Sub
    Private Sub On_Plhrwmh_From_Misthos()

        Try

            GV_List.SetRowCellValue(GV_List.FocusedRowHandle, GV_List.Columns("Ποσό Πληρωμής"),
                                    CDec(GV_List.GetRowCellValue(GV_List.FocusedRowHandle, GV_List.Columns("Μισθός"))).ToString("F2", GR_Culture.NumberFormat))

        Catch ex As Exception

        End Try

    End Sub
    ''' <summary>
    ''' The two amounts are added as Decimal before formatting, so 100.1 + 200.2 is written as
    ''' 300.30 with no binary rounding. Both cells must hold values, or nothing is written.
    ''' </summary>
    Private Sub On_Plhrwmh_From_Bonus_And_Misthos()

        Try

            GV_List.SetRowCellValue(GV_List.FocusedRowHandle, GV_List.Columns("Ποσό Πληρωμής"),
                                    (CDec(GV_List.GetRowCellValue(GV_List.FocusedRowHandle, GV_List.Columns("Bonus"))) +
                                     CDec(GV_List.GetRowCellValue(GV_List.FocusedRowHandle, GV_List.Columns("Μισθός")))).ToString("F2", GR_Culture.NumberFormat))

        Catch ex As Exception
        End Try

    End Sub

#End Region
    Private Sub BTN_Remove_Record_ItemClick(sender As Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles BTN_Remove_Record.ItemClick

        Fr_Remove_Record_GV_List()

    End Sub
    Private Sub Fr_Remove_Record_GV_List()

        Try

            ' Stops both on an empty grid and when focus is on a non-data row.
            If GV_List.RowCount < 1 OrElse GV_List.FocusedRowHandle < 0 Then
                DevExpress.XtraEditors.XtraMessageBox.Show(Me, "Δεν έχετε επιλέξει εγγραφή.", "Μήνυμα Σφάλματος", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                Exit Sub
            End If

            ' The employee name in the prompt comes from the focused row. A null name throws and
            ' falls through to the error message.
            If DevExpress.XtraEditors.XtraMessageBox.Show(
               "Θέλετε να διαγράψετε την εγγραφή μισθοδοσίας του Εργαζόμενου [" & GV_List.GetRowCellValue(GV_List.FocusedRowHandle, "Εργαζόμενος").ToString & "] ?",
               "Μήνυμα Επιβεβαίωσης", MessageBoxButtons.YesNo, MessageBoxIcon.Question) = DialogResult.Yes Then
                GV_List.DeleteRow(GV_List.FocusedRowHandle)
            End If

        Catch ex As Exception
            DevExpress.XtraEditors.XtraMessageBox.Show(Me, "Μη Αναμενόμενο Σφάλμα (Fr_Remove_Record_GV_List)." & vbNewLine & "Σφάλμα: " & ex.Message & " " & If(ex.InnerException Is Nothing, "", ex.InnerException.ToString()), "Μήνυμα Σφάλματος", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try

    End Sub

    Private Sub Spin_Year_EditValueChanged(sender As Object, e As EventArgs) Handles Spin_Year.EditValueChanged, Combo_Month.EditValueChanged, Combo_Typos.EditValueChanged

        ' All three selectors must have values before a reload. Because Or evaluates every
        ' operand, each check runs even after one fails.
        If Spin_Year.EditValue Is Nothing Or Combo_Month.EditValue Is Nothing Or Combo_Typos.EditValue Is Nothing Then Exit Sub
        BTN_Refresh.PerformClick()

    End Sub
    Private Sub REP_Spin_Year_EditValueChanged(sender As Object, e As EventArgs) Handles REP_Spin_Year.EditValueChanged
        ' Posts the in-place ribbon editor's value at once instead of when focus leaves, so
        ' value-change handling follows each spin.
        RibbonControl1.Manager.ActiveEditItemLink.PostEditor()
    End Sub

End Class
