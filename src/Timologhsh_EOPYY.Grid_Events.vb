' Event handlers for a form's item grid and its ribbon fields, mainly keeping subsidy amounts and
' the ribbon totals in step. Editing the selection flag or a subsidy total recomputes that row's
' net and VAT split. That edit then triggers the rebate refresh button. Footer painting copies the
' grid's total summaries into the ribbon text fields, so those fields follow each footer redraw.
' The custom count summary relies on the Start, Calculate and Finalize calls sharing
' CustomSummaryCounter1 in that order. Context-menu handlers copy the grid to the clipboard or
' move the selected item between lists by writing p306 in the database, then drop the row from the
' grid.
Imports DevExpress.Data
Imports DevExpress.Export
Imports DevExpress.Utils
Imports DevExpress.Utils.Menu
Imports DevExpress.XtraEditors
Imports DevExpress.XtraEditors.Repository
Imports DevExpress.XtraGrid
Imports DevExpress.XtraGrid.Views.Base
Imports DevExpress.XtraGrid.Views.BandedGrid
Imports DevExpress.XtraGrid.Views.Grid
Imports DevExpress.XtraGrid.Columns

Partial Public Class Timologhsh_EOPYY
    Inherits DevExpress.XtraEditors.XtraForm

#Region "GV_List"
    ''' <summary>
    ''' Draws only the listed visible footer cells. The four selection and subsidy footers also push
    ''' their summary values into the ribbon fields. If anything throws, for example a missing
    ''' summary item, all four ribbon fields are set to -1.
    ''' </summary>
    Private Sub GV_List_CustomDrawFooterCell(sender As Object, e As FooterCellCustomDrawEventArgs) Handles GV_List.CustomDrawFooterCell
        Try
            If Not e.Column.Visible Then Exit Sub
            If Not New String() {"Επωνυμία", "Ποσότητα", "Αρχικό Σύνολο", "Έκπτωση (€)", "Επιδότηση ΕΟΠΥΥ (€)", "Τελική Τιμή (Καθαρά)", "Τελική Τιμή (Φ.Π.Α)", "Τελική Τιμή (Σύνολο)", "Επιλογή", "ΕΟΠΥΥ (Καθαρά)", "ΕΟΠΥΥ (Φ.Π.Α)", "ΕΟΠΥΥ (Σύνολο)"}.Contains(e.Column.FieldName) Then Exit Sub

            ' The default content is drawn first and then painted over, so only the frame and the
            ' text below show.
            e.DefaultDraw()

            Dim rec = e.Bounds

            ' Shrinking by one pixel on each side leaves the blue fill of the full bounds visible
            ' as a one-pixel frame; a 100x20 cell becomes a 98x18 inner rectangle.
            rec.Inflate(-1, -1)

            Dim fnt As Font = New Font("Tahoma", 10, FontStyle.Bold)

            e.Graphics.FillRectangle(Brushes.Blue, e.Bounds)

            e.Graphics.FillRectangle(e.Cache.GetSolidBrush(e.Column.AppearanceHeader.BackColor), rec)

            e.Appearance.Font = fnt

            e.Appearance.DrawString(e.Cache, e.Info.DisplayText, rec)

            fnt.Dispose()

            ' Without this, the grid would draw its own footer over the custom painting.
            e.Handled = True

            Select Case e.Column.FieldName
                Case "Επιλογή"
                    BAR_TXT_Temaxia.EditValue = Convert.ToDouble(e.Info.SummaryItem.SummaryValue)
                Case "ΕΟΠΥΥ (Καθαρά)"
                    BAR_TXT_1_Kathara.EditValue = Convert.ToDouble(e.Info.SummaryItem.SummaryValue)
                Case "ΕΟΠΥΥ (Φ.Π.Α)"
                    BAR_TXT_1_FPA.EditValue = Convert.ToDouble(e.Info.SummaryItem.SummaryValue)
                Case "ΕΟΠΥΥ (Σύνολο)"
                    BAR_TXT_1_Synolo.EditValue = Convert.ToDouble(e.Info.SummaryItem.SummaryValue)
            End Select
        Catch ex As Exception
            BAR_TXT_Temaxia.EditValue = -1
            BAR_TXT_1_Kathara.EditValue = -1
            BAR_TXT_1_FPA.EditValue = -1
            BAR_TXT_1_Synolo.EditValue = -1
        End Try
    End Sub
    ''' <summary>
    ''' The flag "T" marks a selected row. Only the selection column and the subsidy total column
    ''' are handled, and every handled edit ends by refreshing the rebate.
    ''' </summary>
    Private Sub GV_List_CellValueChanged(sender As Object, e As CellValueChangedEventArgs) Handles GV_List.CellValueChanged
        Try
            If Not New String() {"Επιλογή", "ΕΟΠΥΥ (Σύνολο)"}.Contains(e.Column.FieldName) Then Exit Sub

            Select Case e.Column.FieldName
                Case "Επιλογή"
                    ' The gross subsidy is rounded to 2 decimals, and its net and VAT parts to 4.
                    ' For example, 12.40 at 24% VAT gives a divisor of 1.24, a net of 10.0000 and
                    ' VAT of 2.4000.
                    Dim EOPYY_TOTAL_Temp As Double = Math.Round(CDbl(GV_List.GetRowCellValue(e.RowHandle, "Επιδότηση ΕΟΠΥΥ (€)")), 2)

                    ' An unselected row gets 0 in all three subsidy cells, even though the split
                    ' is still computed.
                    GV_List.SetRowCellValue(e.RowHandle, "ΕΟΠΥΥ (Σύνολο)", If(e.Value.ToString() = "T", EOPYY_TOTAL_Temp, 0))

                    Dim EOPYY_KATHARA_Temp As Double = Math.Round(EOPYY_TOTAL_Temp / ((100 + CDbl(GV_List.GetRowCellValue(e.RowHandle, "Φ.Π.Α (%)"))) / 100), 4)

                    GV_List.SetRowCellValue(e.RowHandle, "ΕΟΠΥΥ (Καθαρά)", If(e.Value.ToString() = "T", EOPYY_KATHARA_Temp, 0))

                    Dim EOPYY_FPA_Temp As Double = Math.Round(EOPYY_TOTAL_Temp - EOPYY_KATHARA_Temp, 4)

                    GV_List.SetRowCellValue(e.RowHandle, "ΕΟΠΥΥ (Φ.Π.Α)", If(e.Value.ToString() = "T", EOPYY_FPA_Temp, 0))
                ' A typed total is only accepted on a selected row. On other rows a nonzero value
                ' is rejected with a message and reset to 0. Either way the ribbon totals are
                ' rebuilt from all rows.
                Case "ΕΟΠΥΥ (Σύνολο)"
                    If GV_List.GetRowCellValue(e.RowHandle, "Επιλογή").ToString() = "T" Then
                        Dim EOPYY_KATHARA_Temp As Double = Math.Round(CDbl(GV_List.GetRowCellValue(e.RowHandle, "ΕΟΠΥΥ (Σύνολο)")) / ((100 + CDbl(GV_List.GetRowCellValue(e.RowHandle, "Φ.Π.Α (%)"))) / 100), 4)

                        Dim EOPYY_FPA_Temp As Double = Math.Round(CDbl(GV_List.GetRowCellValue(e.RowHandle, "ΕΟΠΥΥ (Σύνολο)")) - EOPYY_KATHARA_Temp, 4)

                        GV_List.SetRowCellValue(e.RowHandle, "ΕΟΠΥΥ (Καθαρά)", EOPYY_KATHARA_Temp)
                        GV_List.SetRowCellValue(e.RowHandle, "ΕΟΠΥΥ (Φ.Π.Α)", EOPYY_FPA_Temp)
                    ElseIf CDbl(GV_List.GetRowCellValue(e.RowHandle, "ΕΟΠΥΥ (Σύνολο)")) <> 0 Then
                        XtraMessageBox.Show(Me, "Για να ορίσετε τιμή θα πρέπει πρώτα να επιλέξετε την συμμετοχή του παραστατικού στον μετασχηματισμό.", "Μήνυμα Σφάλματος", MessageBoxButtons.OK, MessageBoxIcon.Error)

                        GV_List.SetRowCellValue(e.RowHandle, "ΕΟΠΥΥ (Σύνολο)", 0)
                    End If

                    Dim ΕΟΠΥΥ_Kathara_Synolo As Double = 0
                    Dim ΕΟΠΥΥ_FPA_Synolo As Double = 0
                    Dim ΕΟΠΥΥ_Synolo As Double = 0

                    ' Sums the three subsidy columns over row handles 0 to RowCount-1 rather than
                    ' reading the footer summaries.
                    For i As Integer = 0 To GV_List.RowCount - 1
                        ΕΟΠΥΥ_Kathara_Synolo += CDbl(GV_List.GetRowCellValue(i, "ΕΟΠΥΥ (Καθαρά)"))
                        ΕΟΠΥΥ_FPA_Synolo += CDbl(GV_List.GetRowCellValue(i, "ΕΟΠΥΥ (Φ.Π.Α)"))
                        ΕΟΠΥΥ_Synolo += CDbl(GV_List.GetRowCellValue(i, "ΕΟΠΥΥ (Σύνολο)"))
                    Next i

                    BAR_TXT_1_Kathara.EditValue = ΕΟΠΥΥ_Kathara_Synolo
                    BAR_TXT_1_FPA.EditValue = ΕΟΠΥΥ_FPA_Synolo
                    BAR_TXT_1_Synolo.EditValue = ΕΟΠΥΥ_Synolo
                    ' Refreshes the footer so its summaries and the ribbon totals written just
                    ' above agree.
                    GV_List.UpdateTotalSummary()
            End Select

            ' Runs after either branch so the rebate figures follow the new subsidy amounts.
            BTN_Rebate_Refresh.PerformClick()
        Catch ex As Exception
            ' The wait form is closed first so it cannot cover the error message.
            If SplashScreenManager1.IsSplashFormVisible Then SplashScreenManager1.CloseWaitForm()
            XtraMessageBox.Show("Μη Αναμενόμενο Σφάλμα (GV_EOPYY_CellValueChanged)." & ControlChars.CrLf & "Σφάλμα: " & ex.Message & " " & If(ex.InnerException IsNot Nothing, ex.InnerException.ToString(), ""), "Μήνυμα Σφάλματος", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub
    ''' <summary>
    ''' Colours the code, name and subsidy cells light green on every data row whose selection flag
    ''' is not "F". Group and new-item rows, which have negative handles, are skipped. Errors, such
    ''' as a missing flag value, are ignored and leave the default look.
    ''' </summary>
    Private Sub GV_List_RowCellStyle(sender As Object, e As RowCellStyleEventArgs) Handles GV_List.RowCellStyle
        Try
            If e.RowHandle < 0 Then Exit Sub
            If Not e.Column.Visible Then Exit Sub
            If Not New String() {"ΕΟΠΥΥ (Καθαρά)", "ΕΟΠΥΥ (Φ.Π.Α)", "ΕΟΠΥΥ (Σύνολο)", "Κωδ.", "Επωνυμία"}.Contains(e.Column.FieldName) Then Exit Sub

            Select Case e.Column.FieldName
                Case "ΕΟΠΥΥ (Καθαρά)", "ΕΟΠΥΥ (Φ.Π.Α)", "ΕΟΠΥΥ (Σύνολο)", "Κωδ.", "Επωνυμία"
                    If GV_List.GetRowCellValue(e.RowHandle, "Επιλογή").ToString() <> "F" Then
                        e.Appearance.BackColor = Color.LightGreen
                    End If
            End Select
        Catch ex As Exception
        End Try
    End Sub
    ''' <summary>
    ''' Rows whose participation type is "Ανήλικος" get TextEdit_Paidi as their editor; other rows
    ''' keep the column's editor.
    ''' </summary>
    Private Sub GV_List_CustomRowCellEdit(sender As Object, e As CustomRowCellEditEventArgs) Handles GV_List.CustomRowCellEdit
        Try
            If Not e.Column.FieldName = "Τύπος Συμμετοχής" Then Exit Sub

            ' The plain And evaluates CellValue even on the new-item row. A missing value then
            ' throws, the exception is swallowed, and the default editor stays.
            If (Not e.RowHandle = GridControl.NewItemRowHandle AndAlso e.Column.FieldName = "Τύπος Συμμετοχής") And (e.CellValue.ToString() = "Ανήλικος") Then e.RepositoryItem = TextEdit_Paidi
        Catch ex As Exception
        End Try
    End Sub
    ''' <summary>
    ''' Total summary for the selection column: the number of rows whose flag is not "F". For flags
    ''' T, F and T the result is 2. That count reaches BAR_TXT_Temaxia through the footer drawing.
    ''' </summary>
    Private Sub GV_List_CustomSummaryCalculate(sender As Object, e As CustomSummaryEventArgs) Handles GV_List.CustomSummaryCalculate
        Try
            If Not New String() {"Επιλογή"}.Contains((TryCast(e.Item, GridSummaryItem)).FieldName) Then Exit Sub
            If Not e.IsTotalSummary Then Exit Sub

            Select Case (TryCast(e.Item, GridSummaryItem)).FieldName
                Case "Επιλογή"
                    Select Case e.SummaryProcess
                        Case CustomSummaryProcess.Start
                            ' Start resets the shared counter so each recalculation begins from
                            ' zero instead of adding to the previous total.
                            CustomSummaryCounter1 = 0
                        Case CustomSummaryProcess.Calculate
                            If Not (GV_List.GetRowCellValue(e.RowHandle, "Επιλογή").ToString() = "F") Then CustomSummaryCounter1 += 1
                        Case CustomSummaryProcess.Finalize
                            e.TotalValue = CustomSummaryCounter1
                    End Select
            End Select
        Catch ex As Exception
        End Try
    End Sub
    ''' <summary>
    ''' PostEditor commits the checkbox's in-place value to the row before the summary is
    ''' recalculated, so the count reflects the click at once rather than after the cell loses
    ''' focus.
    ''' </summary>
    Private Sub Grid_Checkbox_EditValueChanged(sender As Object, e As EventArgs)
        Grid_List.FocusedView.PostEditor()
        GV_List.UpdateTotalSummary()
    End Sub
    ''' <summary>
    ''' Applies the header-copy setting to every view of the grid and keeps Copy_Headers_Enabled
    ''' matching the menu check state.
    ''' </summary>
    Private Sub OnHeaders_Enabled_ItemCheck(sender As Object, e As EventArgs)
        Dim mi As DXMenuCheckItem = TryCast(sender, DXMenuCheckItem)

        For i As Integer = 0 To Grid_List.Views.Count - 1
            Dim view As GridView = CType(Grid_List.Views(i), GridView)

            If mi.Checked Then
                Copy_Headers_Enabled = True
                view.OptionsClipboard.CopyColumnHeaders = DefaultBoolean.[True]
            Else
                Copy_Headers_Enabled = False
                view.OptionsClipboard.CopyColumnHeaders = DefaultBoolean.[False]
            End If
        Next i
    End Sub
    ''' <summary>
    ''' The clipboard mode stays set on the view afterwards, so later copies use plain text until
    ''' another mode is chosen.
    ''' </summary>
    Private Sub OnCopy_PainText_ItemClick(sender As Object, e As EventArgs)
        Try
            Dim view As GridView = TryCast(Grid_List.FocusedView, GridView)

            view.OptionsClipboard.ClipboardMode = ClipboardMode.PlainText
            view.CopyToClipboard()
        Catch ex As Exception
            XtraMessageBox.Show(Me, "Μη Αναμενόμενο Σφάλμα (OnCopy_PainText_ItemClick)." & ControlChars.CrLf & "Σφάλμα: " & ex.Message & " " & If(ex.InnerException IsNot Nothing, ex.InnerException.ToString(), ""), "Μήνυμα Σφάλματος", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub
    ''' <summary>
    ''' As with the plain copy, the formatted mode remains on the view after this copy.
    ''' </summary>
    Private Sub OnCopy_Formated_ItemClick(sender As Object, e As EventArgs)
        Try
            Dim view As GridView = TryCast(Grid_List.FocusedView, GridView)

            view.OptionsClipboard.ClipboardMode = ClipboardMode.Formatted
            view.CopyToClipboard()
        Catch ex As Exception
            XtraMessageBox.Show(Me, "Μη Αναμενόμενο Σφάλμα (OnCopy_Formated_ItemClick)." & ControlChars.CrLf & "Σφάλμα: " & ex.Message & " " & If(ex.InnerException IsNot Nothing, ex.InnerException.ToString(), ""), "Μήνυμα Σφάλματος", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub
    ''' <summary>
    ''' Marks the selected item as cancelled by setting p306 to '-1' on the record whose nr01 equals
    ''' the row's item movement key. The row is deleted from the grid only after the update returns,
    ''' so a failed update leaves it shown.
    ''' </summary>
    Private Sub OnCancel_Item_ItemClick(sender As Object, e As EventArgs)
        Try
            If (XtraMessageBox.Show("Να μεταφρεθεί το επιλεγμένο είδος στην λίστα ακυρωμένων ?", "Μήνυμα Επιβεβαίωσης", MessageBoxButtons.YesNo, MessageBoxIcon.Question) = DialogResult.Yes) Then
                ' Only the row of the first selected cell is moved, even when cells of several
                ' rows are selected.
                Dim ROW_REMOVE As Integer = GV_List.GetSelectedCells()(0).RowHandle

                ' Doubling single quotes keeps the key a single SQL string literal.
                DATABASE_UPDATE("UPDATE [PEG_DB].i01 SET p306 = '-1', " & GET_REM_For_ERP_Update() & " WHERE nr01 = '" & GV_List.GetRowCellValue(ROW_REMOVE, GV_List.Columns("ΜΚ Κίνησης Είδους")).ToString().Replace("'", "''") & "'")

                GV_List.DeleteRow(ROW_REMOVE)
            End If
        Catch ex As Exception
            XtraMessageBox.Show("Μη Αναμενόμενο Σφάλμα (OnCancel_Item_ItemClick)." & ControlChars.CrLf & "Σφάλμα: " & ex.Message & " " & If(ex.InnerException IsNot Nothing, ex.InnerException.ToString(), ""), "Μήνυμα Σφάλματος", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub
    ''' <summary>
    ''' Returns a transformed item to the pending list. The first update resets the item's own
    ''' record. The second resets every record of the row's document whose p306 holds this item's
    ''' movement key.
    ''' </summary>
    Private Sub OnRestore_Metasxhmatismenwn_Item_ItemClick(sender As Object, e As EventArgs)
        Try
            If (XtraMessageBox.Show("Να μεταφρεθεί το επιλεγμένο είδος στην λίστα με τα είδη που εκκρεμούν ?", "Μήνυμα Επιβεβαίωσης", MessageBoxButtons.YesNo, MessageBoxIcon.Question) = DialogResult.Yes) Then
                Dim ROW_REMOVE As Integer = GV_List.GetSelectedCells()(0).RowHandle

                DATABASE_UPDATE("UPDATE [PEG_DB].i01 SET p306 = '0', " & GET_REM_For_ERP_Update() & " WHERE nr01 = '" & GV_List.GetRowCellValue(ROW_REMOVE, GV_List.Columns("ΜΚ Κίνησης Είδους")).ToString().Replace("'", "''") & "'")
                DATABASE_UPDATE("UPDATE [PEG_DB].i01 SET p306 = '0', " & GET_REM_For_ERP_Update() & " WHERE p06 = '" & GV_List.GetRowCellValue(ROW_REMOVE, GV_List.Columns("ΕΟΠΥΥ ΜΚ Παραστατικού")).ToString().Replace("'", "''") & "' AND p306 = '" & GV_List.GetRowCellValue(ROW_REMOVE, GV_List.Columns("ΜΚ Κίνησης Είδους")).ToString().Replace("'", "''") & "'")

                GV_List.DeleteRow(ROW_REMOVE)
            End If
        Catch ex As Exception
            XtraMessageBox.Show("Μη Αναμενόμενο Σφάλμα (OnRestore_Item_ItemClick)." & ControlChars.CrLf & "Σφάλμα: " & ex.Message & " " & If(ex.InnerException IsNot Nothing, ex.InnerException.ToString(), ""), "Μήνυμα Σφάλματος", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub
    ''' <summary>
    ''' Unlike the transformed case, only the item's own record is reset to '0', with no linked
    ''' records.
    ''' </summary>
    Private Sub OnRestore_Akyrwmenwn_Item_ItemClick(sender As Object, e As EventArgs)
        Try
            If (XtraMessageBox.Show("Να μεταφρεθεί το επιλεγμένο είδος στην λίστα με τα είδη που εκκρεμούν ?", "Μήνυμα Επιβεβαίωσης", MessageBoxButtons.YesNo, MessageBoxIcon.Question) = DialogResult.Yes) Then
                Dim ROW_REMOVE As Integer = GV_List.GetSelectedCells()(0).RowHandle

                DATABASE_UPDATE("UPDATE [PEG_DB].i01 SET p306 = '0', " & GET_REM_For_ERP_Update() & " WHERE nr01 = '" & GV_List.GetRowCellValue(ROW_REMOVE, GV_List.Columns("ΜΚ Κίνησης Είδους")).ToString().Replace("'", "''") & "'")

                GV_List.DeleteRow(ROW_REMOVE)
            End If
        Catch ex As Exception
            XtraMessageBox.Show("Μη Αναμενόμενο Σφάλμα (OnRestore_Item_ItemClick)." & ControlChars.CrLf & "Σφάλμα: " & ex.Message & " " & If(ex.InnerException IsNot Nothing, ex.InnerException.ToString(), ""), "Μήνυμα Σφάλματος", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub
#End Region
#Region "Ribbon"
    Private Sub BAR_TXT_Temaxia_EditValueChanged(sender As Object, e As EventArgs) Handles BAR_TXT_Temaxia.EditValueChanged
        ' Shares the button with BAR_TXT_2_Kathara_EditValueChanged, so both fields decide its
        ' state.
        BTN_Add_Paraggelia.Enabled = CDec(BAR_TXT_Temaxia.EditValue) > 0 AndAlso CDec(BAR_TXT_2_Kathara.EditValue) > 0
    End Sub
    Private Sub BAR_TXT_2_Kathara_EditValueChanged(sender As Object, e As EventArgs) Handles BAR_TXT_2_Kathara.EditValueChanged
        BTN_Add_Paraggelia.Enabled = CDec(BAR_TXT_Temaxia.EditValue) > 0 AndAlso CDec(BAR_TXT_2_Kathara.EditValue) > 0
    End Sub
    ''' <summary>
    ''' Any change of the rebate amount recalculates the rebate immediately.
    ''' </summary>
    Private Sub Spin_Rebate_Poso_EditValueChanged(sender As Object, e As EventArgs) Handles Spin_Rebate_Poso.EditValueChanged
        BTN_Rebate_Refresh.PerformClick()
    End Sub
    Private Sub REP_Spin_Rebate_Poso_EditValueChanged(sender As Object, e As EventArgs) Handles REP_Spin_Rebate_Poso.EditValueChanged
        ' Posting the ribbon spin editor's value on every change makes Spin_Rebate_Poso raise its
        ' own EditValueChanged without waiting for the editor to close.
        RibbonControl1.Manager.ActiveEditItemLink.PostEditor()
    End Sub
    ''' <summary>
    ''' Keeps the rebate in step when the subsidy net total changes, including when the footer
    ''' drawing or a cell edit writes it.
    ''' </summary>
    Private Sub BAR_TXT_1_Kathara_EditValueChanged(sender As Object, e As EventArgs) Handles BAR_TXT_1_Kathara.EditValueChanged
        BTN_Rebate_Refresh.PerformClick()
    End Sub
#End Region
End Class
