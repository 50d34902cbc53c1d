' Handles the events of the GV_List grid view on the Ypoloipa_pelatwn form. It custom paints
' column headers, the filter panel, footer cells and result cells, colours the period columns and
' replaces the row context menu with clipboard copy items. A custom summary turns each period
' total into a share of the Σύνολο total. Drawing and styling read other cells of the same row by
' field name, so they depend on the columns "Κωδ.", "Ενεργός" and "Σύνολο" existing. The period
' spin editors form a chain in which each raises the minimum of the next, and the Kartela button
' fills the Kartela_pelath dialog from the focused row before showing it.
Imports DevExpress.XtraEditors
Imports DevExpress.XtraGrid.Views.Grid

Partial Public Class Ypoloipa_pelatwn
    Inherits DevExpress.XtraEditors.XtraForm


    ''' <summary>
    ''' When a column is painted inside the customization form, it reuses any header back colour the
    ''' column defines, so hidden columns show the same colours as in the grid. Errors while
    ''' painting are ignored, so a paint pass never throws.
    ''' </summary>
    Private Sub GV_List_CustomDrawColumnHeader(sender As Object, e As ColumnHeaderCustomDrawEventArgs) Handles GV_List.CustomDrawColumnHeader
        Try
            If (e.Info.CustomizationForm AndAlso (e.Column IsNot Nothing And e.Column.AppearanceHeader.BackColor <> Color.Empty)) Then
                e.Appearance.BackColor = e.Column.AppearanceHeader.BackColor
                e.Info.AllowColoring = True
            End If

        Catch ex As Exception

        End Try
    End Sub

    Private Sub GV_List_CustomDrawFilterPanel(sender As Object, e As DevExpress.XtraGrid.Views.Base.CustomDrawObjectEventArgs) Handles GV_List.CustomDrawFilterPanel
        ' The filter panel shows only while the list is filtered; these colours make that stand out.
        e.Appearance.BackColor = Color.LightYellow
        e.Appearance.ForeColor = Color.Blue
    End Sub

    Private Sub GV_List_PopupMenuShowing(sender As Object, e As PopupMenuShowingEventArgs) Handles GV_List.PopupMenuShowing
        Dim View As GridView = TryCast(sender, GridView)
        Try
            ' Only a right-click on a data cell (row handle 0 or above, with a column under the
            ' cursor) gets the custom menu. The check item starts from Copy_Headers_Enabled, so
            ' the last header choice is kept between menu openings.
            If e.MenuType = GridMenuType.Row AndAlso e.HitInfo.Column IsNot Nothing AndAlso e.HitInfo.RowHandle > -1 Then
                ' Clears the menu through the CollectionBase cast, so none of the default row
                ' items remain beside the three added ones.
                DirectCast(e.Menu.Items, System.Collections.CollectionBase).Clear()
                e.Menu.Items.Add(New DevExpress.Utils.Menu.DXMenuCheckItem("Ενεργοποίηση Κεφαλίδων", Copy_Headers_Enabled, My.Resources.grid_16x16, AddressOf OnHeaders_Enabled_ItemCheck))
                e.Menu.Items.Add(New DevExpress.Utils.Menu.DXMenuItem("Αντιγραφή", AddressOf OnCopy_PainText_ItemClick, My.Resources.copy_16x16))
                e.Menu.Items.Add(New DevExpress.Utils.Menu.DXMenuItem("Αντιγραφή (Formated)", AddressOf OnCopy_Formated_ItemClick, My.Resources.copy_16x16))
            End If

            ' For header menus of a view named View_Main, four built-in entries are removed by
            ' their GridStringId values. Other views keep the default header menu.
            If e.MenuType = GridMenuType.Column Then
                Select Case View.Name.ToString
                    Case "View_Main"
                        e.Menu.Remove(CType(79, DevExpress.XtraGrid.Localization.GridStringId))
                        e.Menu.Remove(CType(37, DevExpress.XtraGrid.Localization.GridStringId))
                        e.Menu.Remove(CType(96, DevExpress.XtraGrid.Localization.GridStringId))
                        e.Menu.Remove(CType(95, DevExpress.XtraGrid.Localization.GridStringId))

                End Select


            End If
        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' Runs each time the column chooser opens, so its colour and title are set again on every
    ''' opening.
    ''' </summary>
    Private Sub GV_List_ShowCustomizationForm(sender As Object, e As EventArgs) Handles GV_List.ShowCustomizationForm
        Dim Custom_Form As DevExpress.XtraEditors.XtraForm
        Custom_Form = GV_List.CustomizationForm
        Custom_Form.BackColor = Color.LightYellow
        Custom_Form.Text = "Διαχείριση Στηλών"
    End Sub

    Private Sub GV_Ypoloipa_CustomDrawFooterCell(sender As Object, e As FooterCellCustomDrawEventArgs) Handles GV_List.CustomDrawFooterCell
        Dim h_Rectangle As Rectangle
        Dim newFont As Font

        Try
            ' Hidden columns are skipped, and only the listed fields get a custom footer. Other
            ' footers keep default painting because Handled stays false.
            If (Not e.Column.Visible) Then Return
            Select Case e.Column.FieldName
                Case "Επωνυμία", "Σύνολο", "Περίοδος 1", "Περίοδος 2", "Περίοδος 3", "Περίοδος 4"
                    ' DefaultDraw paints the standard footer first, and the code paints over it. A
                    ' blue fill covers the full bounds, then the header back colour fills the
                    ' bounds shrunk by one pixel per side. This leaves a one-pixel blue border:
                    ' for example, bounds of 100x20 give an inner area of 98x18.
                    e.DefaultDraw()
                    h_Rectangle = e.Bounds
                    h_Rectangle.Inflate(-1, -1)
                    newFont = New Font("Tahoma", 10, FontStyle.Bold)
                    e.Graphics.FillRectangle(Brushes.Blue, e.Bounds)
                    e.Graphics.FillRectangle(e.Cache.GetSolidBrush(e.Column.AppearanceHeader.BackColor), h_Rectangle)

                    e.Appearance.Font = newFont
                    e.Appearance.DrawString(e.Cache, e.Info.DisplayText, h_Rectangle)
                    ' The font is disposed right after drawing. Setting Handled = True stops the
                    ' grid from painting the footer again over this result.
                    newFont.Dispose()
                    e.Handled = True
            End Select
        Catch ex As Exception

        End Try
    End Sub

    Private Sub GV_List_RowCellStyle(sender As Object, e As RowCellStyleEventArgs) Handles GV_List.RowCellStyle
        Try
            ' Negative row handles (group and other non-data rows) are skipped, so GetRowCellValue
            ' only reads data rows.
            If (e.RowHandle < 0) Then Return
            If (Not e.Column.Visible) Then Return
            Select Case e.Column.FieldName
                Case "Επωνυμία",
                     "Περίοδος 1", "Περίοδος 2", "Περίοδος 3", "Περίοδος 4"
                Case Else
                    Exit Sub
            End Select

            Select Case e.Column.FieldName
                Case "Επωνυμία"
                    ' A customer whose Ενεργός value is "F" gets a red name cell. A null value
                    ' throws on ToString, and the Catch then leaves the default style.
                    If GV_List.GetRowCellValue(e.RowHandle, "Ενεργός").ToString = "F" Then
                        e.Appearance.BackColor = Color.Red
                    End If
                Case "Περίοδος 1", "Περίοδος 2", "Περίοδος 3", "Περίοδος 4"
                    ' Period amounts are coloured by sign: positive orange, negative light green,
                    ' and zero left unchanged. A value CDbl cannot convert ends in the Catch with
                    ' no colour.
                    If CDbl(GV_List.GetRowCellValue(e.RowHandle, e.Column.FieldName)) > 0 Then
                        e.Appearance.BackColor = Color.Orange
                    End If
                    If CDbl(GV_List.GetRowCellValue(e.RowHandle, e.Column.FieldName)) < 0 Then
                        e.Appearance.BackColor = Color.LightGreen
                    End If

            End Select

        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' Editing a Send Email or Send SMS cell sets the matching Radio_..._Enable_All selector to the
    ''' value "Nothing". Changes in any other column exit at once.
    ''' </summary>
    Private Sub GV_List_CellValueChanged(sender As Object, e As DevExpress.XtraGrid.Views.Base.CellValueChangedEventArgs) Handles GV_List.CellValueChanged
        Select Case e.Column.FieldName
            Case "Send Email", "Send SMS"
            Case Else
                Exit Sub
        End Select
        Select Case e.Column.FieldName
            Case "Send Email"
                Radio_Email_Enable_All.EditValue = "Nothing"
                Exit Sub
            Case "Send SMS"
                Radio_SMS_Enable_All.EditValue = "Nothing"
        End Select
    End Sub

    Private Sub GV_List_CustomDrawCell(sender As Object, e As DevExpress.XtraGrid.Views.Base.RowCellCustomDrawEventArgs) Handles GV_List.CustomDrawCell
        Select Case e.Column.FieldName
            Case "Email Result", "SMS Result"
            Case Else
                Exit Sub
        End Select

        Try
            ' The row's Κωδ. value is looked up in Kwd_Pelath_Array, and that index selects the
            ' text in Mail_Result_Array or SMS_Result_Array. The three arrays must therefore keep
            ' the same order.
            Dim Pelath_Array_ID As Integer = Array.IndexOf(Kwd_Pelath_Array, CInt(GV_List.GetRowCellValue(e.RowHandle, "Κωδ.")))

            Select Case e.Column.FieldName.ToString
                Case "Email Result"
                    ' Text is drawn 22 pixels right of the cell's left edge, using the full cell
                    ' width. Handled is left false, so the grid still performs its own drawing of
                    ' the cell.
                    e.Appearance.DrawString(e.Cache, Mail_Result_Array(Pelath_Array_ID), New Rectangle(e.Bounds.X + 22, e.Bounds.Y, e.Bounds.Width, e.Bounds.Height))
                Case "SMS Result"
                    e.Appearance.DrawString(e.Cache, SMS_Result_Array(Pelath_Array_ID), New Rectangle(e.Bounds.X + 22, e.Bounds.Y, e.Bounds.Width, e.Bounds.Height))
            End Select
        Catch ex As Exception

        End Try
    End Sub

    Private Sub GV_List_CustomSummaryCalculate(sender As System.Object, e As DevExpress.Data.CustomSummaryEventArgs) Handles GV_List.CustomSummaryCalculate
        Dim item As DevExpress.XtraGrid.GridColumnSummaryItem = TryCast(e.Item, DevExpress.XtraGrid.GridColumnSummaryItem)
        Select Case item.FieldName
            Case "Περίοδος 1", "Περίοδος 2", "Περίοδος 3", "Περίοδος 4"
            Case Else
                Exit Sub
        End Select

        Select Case item.FieldName
            Case "Περίοδος 1", "Περίοδος 2", "Περίοδος 3", "Περίοδος 4"
            Case Else
                Exit Sub
        End Select

        ' Only the Finalize stage computes anything, and earlier stages return at once. The value
        ' is therefore taken from footer text already shown for other columns, not from the rows.
        If e.SummaryProcess <> DevExpress.Data.CustomSummaryProcess.Finalize Then Return
        Try
            ' The summary Tag picks the period. The part of that period's SummaryText before the €
            ' sign is divided by the Σύνολο SummaryText and turned into a percentage with two
            ' decimals: for example, 250€ against 1000 gives 25. Because displayed text is read,
            ' those summaries must already be calculated.
            If item.Tag.ToString = "1" Then e.TotalValue = Math.Round(((CDbl(GV_List.Columns("Περίοδος 1").SummaryText.Split("€"c)(0)) / CDbl(GV_List.Columns("Σύνολο").SummaryText))) * 100, 2)
            If item.Tag.ToString = "2" Then e.TotalValue = Math.Round(((CDbl(GV_List.Columns("Περίοδος 2").SummaryText.Split("€"c)(0)) / CDbl(GV_List.Columns("Σύνολο").SummaryText))) * 100, 2)
            If item.Tag.ToString = "3" Then e.TotalValue = Math.Round(((CDbl(GV_List.Columns("Περίοδος 3").SummaryText.Split("€"c)(0)) / CDbl(GV_List.Columns("Σύνολο").SummaryText))) * 100, 2)
            If item.Tag.ToString = "4" Then e.TotalValue = Math.Round(((CDbl(GV_List.Columns("Περίοδος 4").SummaryText.Split("€"c)(0)) / CDbl(GV_List.Columns("Σύνολο").SummaryText))) * 100, 2)
            ' A zero Σύνολο makes the division give NaN or infinity, and these are shown as 0. Any
            ' parse or lookup failure caught below also gives 0.
            If TypeOf e.TotalValue Is Double AndAlso (Double.IsNaN(DirectCast(e.TotalValue, Double)) OrElse Double.IsInfinity(DirectCast(e.TotalValue, Double))) Then e.TotalValue = 0

        Catch ex As Exception
            e.TotalValue = 0
        End Try
    End Sub

#Region " Menus Print "

    ''' <summary>
    ''' Keeps Copy_Headers_Enabled and the view's CopyColumnHeaders option in step, so the next copy
    ''' and the next menu both follow the choice.
    ''' </summary>
    Private Sub OnHeaders_Enabled_ItemCheck(ByVal sender As Object, ByVal e As EventArgs)
        If (TryCast(sender, DevExpress.Utils.Menu.DXMenuCheckItem).Checked) Then
            Copy_Headers_Enabled = True
            GV_List.OptionsClipboard.CopyColumnHeaders = DevExpress.Utils.DefaultBoolean.True
        Else
            Copy_Headers_Enabled = False
            GV_List.OptionsClipboard.CopyColumnHeaders = DevExpress.Utils.DefaultBoolean.False
        End If
    End Sub

    ''' <summary>
    ''' Copies the selection of the focused view as plain text. The clipboard mode is set right
    ''' before each copy because both copy items share one view option.
    ''' </summary>
    Private Sub OnCopy_PainText_ItemClick(ByVal sender As Object, ByVal e As EventArgs)
        Try
            Dim view As GridView = TryCast(Grid_List.FocusedView, GridView)
            view.OptionsClipboard.ClipboardMode = DevExpress.Export.ClipboardMode.PlainText
            view.CopyToClipboard()
        Catch ex As Exception
            XtraMessageBox.Show(Me, "Μη Αναμενόμενο Σφάλμα (OnCopy_PainText_ItemClick)." + ControlChars.CrLf + "Σφάλμα: " & ex.Message & " " & If(ex.InnerException IsNot Nothing, ex.InnerException.ToString(), ""), "Μήνυμα Σφάλματος", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

    ''' <summary>
    ''' Works like the plain text copy but uses Formatted mode, which keeps the display formatting
    ''' of the cells.
    ''' </summary>
    Private Sub OnCopy_Formated_ItemClick(ByVal sender As Object, ByVal e As EventArgs)
        Try
            Dim view As GridView = TryCast(Grid_List.FocusedView, GridView)
            view.OptionsClipboard.ClipboardMode = DevExpress.Export.ClipboardMode.Formatted
            view.CopyToClipboard()
        Catch ex As Exception
            XtraMessageBox.Show(Me, "Μη Αναμενόμενο Σφάλμα (OnCopy_Formated_ItemClick)." + ControlChars.CrLf + "Σφάλμα: " & ex.Message & " " & If(ex.InnerException IsNot Nothing, ex.InnerException.ToString(), ""), "Μήνυμα Σφάλματος", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub
#End Region

    Private Sub RepositoryItemSpinEdit1_EditValueChanged(sender As Object, e As EventArgs) Handles RepositoryItemSpinEdit1.EditValueChanged, RepositoryItemSpinEdit2.EditValueChanged, RepositoryItemSpinEdit3.EditValueChanged
        ' Posts the spin value from the active ribbon edit item at once, so the EditValueChanged
        ' handlers below see the new number while the editor is still open.
        RibbonControl1.Manager.ActiveEditItemLink.PostEditor()
    End Sub

    Private Sub Spin_Num1_EditValueChanged(sender As Object, e As EventArgs) Handles Spin_Num1.EditValueChanged
        ' Period boundaries are chained: the dummy shows one more than Spin_Num1, and Spin_Num2
        ' must be at least two more. For example, Spin_Num1 = 30 gives a dummy of 31 and a minimum
        ' of 32. A lower Spin_Num2 is raised, which fires Spin_Num2_EditValueChanged and pushes
        ' Spin_Num3 along.
        Spin_Num2_Dummy.EditValue = CInt(Spin_Num1.EditValue) + 1
        RepositoryItemSpinEdit2.MinValue = CInt(Spin_Num1.EditValue) + 2


        If CInt(Spin_Num2.EditValue) < RepositoryItemSpinEdit2.MinValue Then Spin_Num2.EditValue = RepositoryItemSpinEdit2.MinValue
    End Sub

    Private Sub Spin_Num2_EditValueChanged(sender As Object, e As EventArgs) Handles Spin_Num2.EditValueChanged
        Spin_Num3_Dummy.EditValue = CInt(Spin_Num2.EditValue) + 1
        RepositoryItemSpinEdit3.MinValue = CInt(Spin_Num2.EditValue) + 2
        If CInt(Spin_Num3.EditValue) < RepositoryItemSpinEdit3.MinValue Then Spin_Num3.EditValue = RepositoryItemSpinEdit3.MinValue
    End Sub

    Private Sub Spin_Num3_EditValueChanged(sender As Object, e As EventArgs) Handles Spin_Num3.EditValueChanged
        Spin_Num4_Dummy1.EditValue = CInt(Spin_Num3.EditValue) + 1
        ' The last link only sets the dummy and the minimum of RepositoryItemSpinEdit4. No
        ' Spin_Num4 value is adjusted here.
        RepositoryItemSpinEdit4.MinValue = CInt(Spin_Num3.EditValue) + 2
    End Sub

    Private Sub Ypoloipa_SizeChanged(sender As Object, e As EventArgs) Handles Me.SizeChanged
        ProgressPanel1.Height = 70
        ProgressPanel1.Width = 640
        ProgressBarControl1.Height = 40
        ProgressBarControl1.Width = 380
        ' Keeps the fixed-size progress panel centred in the form on every resize, with the bar
        ' placed 15 pixels down and 246 pixels in from the panel's corner. The / operator gives a
        ' Double, which is converted back to Integer on assignment.
        ProgressPanel1.Top = (Me.Height / 2) - (ProgressPanel1.Height / 2)
        ProgressPanel1.Left = (Me.Width / 2) - (ProgressPanel1.Width / 2)

        ProgressBarControl1.Top = ProgressPanel1.Top + 15
        ProgressBarControl1.Left = ProgressPanel1.Left + 246
    End Sub

    Private Sub Grid_Checkbox_EditValueChanged(sender As Object, e As EventArgs)
        ' Posts the checkbox value at once, so the row holds it without waiting for the cell to
        ' lose focus.
        Grid_List.FocusedView.PostEditor()
    End Sub

    Private Sub Grid_Kartela_ButtonEdit_ButtonClick(sender As Object, e As DevExpress.XtraEditors.Controls.ButtonPressedEventArgs)
        ' The dialog is filled from the focused row before ShowDialog, so it opens already set to
        ' that customer.
        Fr_Prepare_Kartela(GV_List.FocusedRowHandle)
        Kartela_pelath.ShowDialog()
    End Sub

    Private Sub Fr_Prepare_Kartela(Current_row As Integer)
        ' The start date is the first day of the current month moved back Spin_Month_Apo months,
        ' so 3 on any day of June gives 1 March. The end date is now.
        Kartela_pelath.Combo_Date_Apo.EditValue = New DateTime(Now.Year, Now.Month, 1).AddMonths(-CInt(Spin_Month_Apo.EditValue))
        Kartela_pelath.Combo_Date_Ews.EditValue = DateTime.Now
        Kartela_pelath.Combo_Epwnymia.EditValue = GV_List.GetRowCellValue(Current_row, "Κωδ.")
        ' The analysis type chosen in RDG_Typos_Analyshs is passed on as text.
        Kartela_pelath.Call_From_Ypoloipa_Typos_Analyshs = RDG_Typos_Analyshs.EditValue.ToString
    End Sub

End Class
