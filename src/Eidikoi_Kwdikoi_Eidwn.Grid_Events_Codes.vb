' Gives two linked grid views a shared context menu, custom footer painting, row highlighting and
' double-click handling, and connects them to add and edit dialogs for the codes shown in the
' detail view. The events of GV_List and GV_Eidikoi_Kwdikoi go to one set of handlers, which
' branch on the view's Name. Add, edit and delete come from context-menu items, ribbon buttons and
' double-click, and every path calls Fr_Kwdiko_Add, Fr_Kwdiko_Edit or Fr_Kwdiko_Delete. After a
' dialog returns OK, the changed rows are merged into TMP_DataSet and the row is focused again, so
' the grid updates without a full reload.
Imports DevExpress.Data.Filtering
Imports DevExpress.Utils
Imports DevExpress.Utils.Menu
Imports DevExpress.XtraBars.Alerter
Imports DevExpress.XtraEditors
Imports DevExpress.XtraEditors.Controls
Imports DevExpress.XtraGrid
Imports DevExpress.XtraGrid.Localization
Imports DevExpress.XtraGrid.Views.Grid
Imports DevExpress.XtraGrid.Views.Grid.ViewInfo
Imports MySql.Data.MySqlClient

Partial Public Class Eidikoi_Kwdikoi_Eidwn
    Inherits DevExpress.XtraEditors.XtraForm

#Region "Controls & Functions"
    ''' <summary>
    ''' Rebuilds the grid's right-click menu. Row menus get copy actions plus add, edit and delete
    ''' items, and column menus lose some filter commands, depending on which view raised the event.
    ''' </summary>
    Private Sub GV_List_PopupMenuShowing(sender As Object, e As DevExpress.XtraGrid.Views.Grid.PopupMenuShowingEventArgs) Handles GV_Eidikoi_Kwdikoi.PopupMenuShowing, GV_List.PopupMenuShowing
        Dim GV_Anal As DevExpress.XtraGrid.Views.Grid.GridView = TryCast(sender, DevExpress.XtraGrid.Views.Grid.GridView)

        Try
            ' Only data-row cells qualify, because group rows and other special rows have negative
            ' handles. Menus on headers, footers or empty space keep their default items here.
            If e.MenuType = GridMenuType.Row AndAlso e.HitInfo.Column IsNot Nothing AndAlso e.HitInfo.RowHandle > -1 Then
                e.Menu.Items.Clear()

                ' The check item starts from Copy_Headers_Enabled, so the header-copy setting
                ' chosen last time shows as checked in every menu built later.
                e.Menu.Items.Add(New DevExpress.Utils.Menu.DXMenuCheckItem("Ενεργοποίηση Κεφαλίδων", Copy_Headers_Enabled, My.Resources.grid_16x16, AddressOf OnHeaders_Enabled_ItemCheck))
                e.Menu.Items.Add(New DevExpress.Utils.Menu.DXMenuItem("Αντιγραφή", AddressOf OnCopy_PainText_ItemClick, My.Resources.copy_16x16))
                e.Menu.Items.Add(New DevExpress.Utils.Menu.DXMenuItem("Αντιγραφή (Formated)", AddressOf OnCopy_Formated_ItemClick, My.Resources.copy_16x16))

                Select Case GV_Anal.Name.ToString
                    Case "View_Main", "View_Eidikoi_Kwdikoi"
                        Dim Add_Kwd As DevExpress.Utils.Menu.DXMenuItem = New DevExpress.Utils.Menu.DXMenuItem("Προσθήκη Ειδικού Κωδικού", AddressOf Me.On_add_Kwdiko, My.Resources.add_16x16)
                        ' BeginGroup draws a separator between the copy items and the record
                        ' actions.
                        Add_Kwd.BeginGroup = True
                        e.Menu.Items.Add(Add_Kwd)

                        e.Menu.Items.Add(New DevExpress.Utils.Menu.DXMenuItem("Διαχείριση Ειδικού Κωδικού", AddressOf Me.On_Edit_Kwdiko, My.Resources.edit_16x16))
                        e.Menu.Items.Add(New DevExpress.Utils.Menu.DXMenuItem("Διαγραφή Ειδικού Κωδικού", AddressOf Me.On_Delete_Kwdiko, My.Resources.remove_16x16))
                End Select
            End If

            ' For "View_Main" only the find-panel toggles are removed. For "View_Eidikoi_Kwdikoi"
            ' the filter editor and clear-filter items are removed as well. Views with any other
            ' name keep the full column menu.
            If e.MenuType = GridMenuType.Column Then
                Select Case GV_Anal.Name.ToString
                    Case "View_Main"
                        e.Menu.Remove(GridStringId.MenuColumnFindFilterHide)
                        e.Menu.Remove(GridStringId.MenuColumnFindFilterShow)
                    Case "View_Eidikoi_Kwdikoi"
                        e.Menu.Remove(GridStringId.MenuColumnFilterEditor)
                        e.Menu.Remove(GridStringId.MenuColumnClearFilter)
                        e.Menu.Remove(GridStringId.MenuColumnFindFilterHide)
                        e.Menu.Remove(GridStringId.MenuColumnFindFilterShow)
                End Select

            End If
        Catch ex As Exception
        End Try

    End Sub
    ''' <summary>
    ''' Sets the color and caption of the column chooser each time it opens, because the form is
    ''' created when it is shown.
    ''' </summary>
    Private Sub GV_List_ShowCustomizationForm(sender As Object, e As EventArgs) Handles GV_Eidikoi_Kwdikoi.ShowCustomizationForm, GV_List.ShowCustomizationForm
        Dim myGV As DevExpress.XtraGrid.Views.Grid.GridView = TryCast(sender, DevExpress.XtraGrid.Views.Grid.GridView)

        myGV.CustomizationForm.BackColor = Color.LightYellow
        myGV.CustomizationForm.Text = "Διαχείριση Στηλών"
    End Sub
    ''' <summary>
    ''' Draws a framed bold total only for visible columns that appear in the list for the view's
    ''' name. Any other column returns before Handled is set, so the grid paints it normally. A view
    ''' whose name matches neither case gets the frame on every visible column.
    ''' </summary>
    Private Sub GV_List_CustomDrawFooterCell(sender As Object, e As DevExpress.XtraGrid.Views.Grid.FooterCellCustomDrawEventArgs) Handles GV_Eidikoi_Kwdikoi.CustomDrawFooterCell, GV_List.CustomDrawFooterCell
        Dim r As Rectangle
        Dim myFont As System.Drawing.Font

        Try
            If e.Column.Visible = False Then Exit Sub

            Select Case TryCast(sender, DevExpress.XtraGrid.Views.Grid.GridView).Name
                Case "View_Main"
                    If New String() {"ΜΚ"}.Contains(e.Column.FieldName) = False Then
                        Exit Sub
                    End If

                Case "View_Eidikoi_Kwdikoi"
                    If New String() {"Κωδ."}.Contains(e.Column.FieldName) = False Then
                        Exit Sub
                    End If
            End Select

            ' The default paint runs first and is then painted over. Setting Handled at the end
            ' stops the grid from painting the cell a second time.
            e.DefaultDraw()
            ' Shrinking the bounds by one pixel on each side leaves a one-pixel frame. For
            ' example, a 100×20 cell gives a 98×18 inner rectangle at offset (1,1), and the blue
            ' fill below shows only around that edge.
            r = e.Bounds : r.Inflate(-1, -1)
            myFont = New System.Drawing.Font("Tahoma", 10, FontStyle.Bold) 'Change (10) to what you need
            e.Graphics.FillRectangle(System.Drawing.Brushes.Blue, e.Bounds)
            Using headerBrush As New SolidBrush(e.Column.AppearanceHeader.BackColor)
                e.Graphics.FillRectangle(headerBrush, r)
            End Using
            ' The shared appearance font is swapped only for this DrawString and restored straight
            ' after, so other cells keep their normal font. The new font is disposed because it is
            ' created on every paint.
            Dim oldFont As System.Drawing.Font = e.Appearance.Font
            e.Appearance.Font = myFont ' Change font first.
            e.Appearance.DrawString(e.Cache, e.Info.DisplayText, r)
            e.Appearance.Font = oldFont
            myFont.Dispose()
            e.Handled = True

        Catch ex As Exception
        End Try

    End Sub
    ''' <summary>
    ''' Same drawing rules as the footer handler, applied to group footer cells, with a red frame
    ''' instead of a blue one.
    ''' </summary>
    Private Sub GV_List_CustomDrawRowFooterCell(sender As Object, e As DevExpress.XtraGrid.Views.Grid.FooterCellCustomDrawEventArgs) Handles GV_Eidikoi_Kwdikoi.CustomDrawRowFooterCell, GV_List.CustomDrawRowFooterCell
        Dim r As Rectangle
        Dim myFont As System.Drawing.Font

        Try
            If e.Column.Visible = False Then Exit Sub

            Select Case TryCast(sender, DevExpress.XtraGrid.Views.Grid.GridView).Name
                Case "View_Main"
                    If New String() {"ΜΚ"}.Contains(e.Column.FieldName) = False Then
                        Exit Sub
                    End If

                Case "View_Eidikoi_Kwdikoi"
                    If New String() {"Κωδ."}.Contains(e.Column.FieldName) = False Then
                        Exit Sub
                    End If
            End Select

            e.DefaultDraw()
            r = e.Bounds : r.Inflate(-1, -1)
            myFont = New System.Drawing.Font("Tahoma", 10, FontStyle.Bold) 'Change (10) to what you need
            e.Graphics.FillRectangle(System.Drawing.Brushes.Red, e.Bounds)
            Using headerBrush As New SolidBrush(e.Column.AppearanceHeader.BackColor)
                e.Graphics.FillRectangle(headerBrush, r)
            End Using
            Dim oldFont As System.Drawing.Font = e.Appearance.Font
            e.Appearance.Font = myFont ' Change font first.
            e.Appearance.DrawString(e.Cache, e.Info.DisplayText, r)
            e.Appearance.Font = oldFont
            myFont.Dispose()
            e.Handled = True

        Catch ex As Exception
        End Try

    End Sub
    ''' <summary>
    ''' Negative handles (group and special rows) are skipped. The focused row turns gold only while
    ''' its detail is expanded, and HighPriority lets that color override the focus and selection
    ''' styles.
    ''' </summary>
    Private Sub GV_List_RowStyle(sender As Object, e As DevExpress.XtraGrid.Views.Grid.RowStyleEventArgs) Handles GV_List.RowStyle
        If e.RowHandle < 0 Then Exit Sub

        Dim gdv As DevExpress.XtraGrid.Views.Grid.GridView = TryCast(sender, DevExpress.XtraGrid.Views.Grid.GridView)
        If e.RowHandle = gdv.FocusedRowHandle And gdv.GetMasterRowExpanded(e.RowHandle) = True Then
            e.Appearance.BackColor = Color.Gold
            e.HighPriority = True
        End If
    End Sub
    ''' <summary>
    ''' Both buttons are disabled first, so they stay off when no view has focus or when any view
    ''' other than "View_Eidikoi_Kwdikoi" has focus.
    ''' </summary>
    Private Sub Grid_List_FocusedViewChanged(sender As Object, e As ViewFocusEventArgs) Handles Grid_List.FocusedViewChanged
        Try
            Me.BTN_Code_Edit.Enabled = False
            Me.BTN_Code_Delete.Enabled = False

            If e.View Is Nothing Then Exit Sub

            Select Case e.View.Name
                Case "View_Eidikoi_Kwdikoi"
                    BTN_Code_Edit.Enabled = True
                    BTN_Code_Delete.Enabled = True
            End Select

        Catch ex As Exception
        End Try

    End Sub

    ''' <summary>
    ''' The click position is hit-tested, so double-clicks on headers, footers or empty space do
    ''' nothing. Only rows of "View_Eidikoi_Kwdikoi" open the editor, and "View_Main" rows are
    ''' deliberately left without an action.
    ''' </summary>
    Private Sub GV_List_DoubleClick(sender As Object, e As EventArgs) Handles GV_Eidikoi_Kwdikoi.DoubleClick, GV_List.DoubleClick
        Try
            Dim myMouse As DXMouseEventArgs = TryCast(e, DXMouseEventArgs)
            Dim View As GridView = TryCast(sender, GridView)

            Dim info As GridHitInfo = View.CalcHitInfo(myMouse.Location)

            If info.InRow OrElse info.InRowCell Then

                Select Case View.Name
                    Case "View_Main"

                    Case "View_Eidikoi_Kwdikoi"
                        Fr_Kwdiko_Edit()
                End Select

            End If

        Catch ex As Exception
        End Try

    End Sub

    ''' <summary>
    ''' Reads the item's Checked state when the handler runs and applies it to both views. It also
    ''' stores the state in Copy_Headers_Enabled so the next menu shows the same check.
    ''' </summary>
    Private Sub OnHeaders_Enabled_ItemCheck(ByVal sender As Object, ByVal e As EventArgs)
        If TryCast(sender, DevExpress.Utils.Menu.DXMenuCheckItem).Checked = True Then
            Copy_Headers_Enabled = True
            GV_List.OptionsClipboard.CopyColumnHeaders = DevExpress.Utils.DefaultBoolean.True
            GV_Eidikoi_Kwdikoi.OptionsClipboard.CopyColumnHeaders = DevExpress.Utils.DefaultBoolean.True
        Else
            Copy_Headers_Enabled = False
            GV_List.OptionsClipboard.CopyColumnHeaders = DevExpress.Utils.DefaultBoolean.False
            GV_Eidikoi_Kwdikoi.OptionsClipboard.CopyColumnHeaders = DevExpress.Utils.DefaultBoolean.False
        End If
    End Sub

    ''' <summary>
    ''' Copies from whichever view has focus in Grid_List, not from the sender, and switches that
    ''' view to plain-text mode before copying.
    ''' </summary>
    Private Sub OnCopy_PainText_ItemClick(ByVal sender As Object, ByVal e As EventArgs)
        Try
            Dim View As GridView = TryCast(Grid_List.FocusedView, GridView)
            View.OptionsClipboard.ClipboardMode = DevExpress.Export.ClipboardMode.PlainText
            View.CopyToClipboard()

        Catch ex As Exception
            DevExpress.XtraEditors.XtraMessageBox.Show("Μη Αναμενόμενο Σφάλμα (OnCopy_PainText_ItemClick)." & Chr(13) + Chr(10) & "Σφάλμα: " & ex.Message & " " & If(ex.InnerException IsNot Nothing, ex.InnerException.ToString(), ""), "Μήνυμα Σφάλματος", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

    ''' <summary>
    ''' Same as the plain copy, but in Formatted mode, so display formatting is kept on the
    ''' clipboard.
    ''' </summary>
    Private Sub OnCopy_Formated_ItemClick(ByVal sender As Object, ByVal e As EventArgs)
        Try
            Dim View As GridView = TryCast(Grid_List.FocusedView, GridView)
            View.OptionsClipboard.ClipboardMode = DevExpress.Export.ClipboardMode.Formatted
            View.CopyToClipboard()

        Catch ex As Exception
            DevExpress.XtraEditors.XtraMessageBox.Show("Μη Αναμενόμενο Σφάλμα (OnCopy_Formated_ItemClick)." & Chr(13) + Chr(10) & "Σφάλμα: " & ex.Message & " " & If(ex.InnerException IsNot Nothing, ex.InnerException.ToString(), ""), "Μήνυμα Σφάλματος", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub
#End Region

#Region "Ειδικοί Κωδικοί"
    ''' <summary>
    ''' Opens the dialog in add mode and passes the focused master row's "Κωδικός", or an empty
    ''' string when no data row is focused. The new record is then merged into the local data and
    ''' focused in its expanded detail.
    ''' </summary>
    Private Sub Fr_Kwdiko_Add()
        Try
            Eidikoi_Kwdikoi_Eidwn_Add_Edit.Do_Edit = False
            Eidikoi_Kwdikoi_Eidwn_Add_Edit.Kwdikos_Eidous = If(GV_List.FocusedRowHandle >= 0, GV_List.GetRowCellValue(GV_List.FocusedRowHandle, "Κωδικός").ToString(), "")

            Dim MyRes As DialogResult = Eidikoi_Kwdikoi_Eidwn_Add_Edit.ShowDialog()

            If MyRes = DialogResult.OK Then
                Dim System_ID As Long = Eidikoi_Kwdikoi_Eidwn_Add_Edit.Last_Inserted_ID
                ' An OK result without a positive inserted key is treated as nothing to show.
                If System_ID <= 0 Then Exit Sub

                Dim Data_Row_Index As Integer = -1

                ' Loads the saved record into the table "View_Eidikoi_Kwdikoi_Edited_Rows". Each
                ' row found there is then imported into the detail table, so the grid shows it
                ' without reloading.
                Call Fr_Search_After_Add_Edit_GV_Eidikoi_Kwdikoi(System_ID.ToString)

                For Each row As DataRow In TMP_DataSet.Tables("View_Eidikoi_Kwdikoi_Edited_Rows").Rows
                    TMP_DataSet.Tables("View_Eidikoi_Kwdikoi").ImportRow(row)
                Next

                ' Finds the master row whose displayed "Κωδικός" equals the code entered in the
                ' dialog, searching from row 0. The call returns -1 when there is no match, and
                ' then nothing is focused.
                Data_Row_Index = GV_List.LocateByDisplayText(0, GV_List.Columns("Κωδικός"), Eidikoi_Kwdikoi_Eidwn_Add_Edit.TXT_Kwd_Eidous.Text)

                If Data_Row_Index >= 0 Then
                    GV_List.ClearSelection() 'Clear Current Select Rows
                    GV_List.SelectRow(Data_Row_Index) 'Select Row
                    GV_List.FocusedRowHandle = Data_Row_Index 'Set Focus On Row
                    GV_List.MakeRowVisible(Data_Row_Index) 'Make Rows Visible
                    ' The detail must be expanded before GetDetailView returns a view. Relation
                    ' index 0 is the only relation used here.
                    GV_List.ExpandMasterRow(Data_Row_Index, 0) 'Επέκταση Master Row

                    Dim View2 As DevExpress.XtraGrid.Views.BandedGrid.BandedGridView = CType(GV_List.GetDetailView(Data_Row_Index, 0), DevExpress.XtraGrid.Views.BandedGrid.BandedGridView)

                    ' Data_Row_Index is reused, now holding the position of the new key inside the
                    ' detail view.
                    Data_Row_Index = View2.LocateByDisplayText(0, View2.Columns("Κωδ."), System_ID.ToString)

                    If Data_Row_Index >= 0 Then
                        View2.ClearSelection() 'Clear Current Select Rows
                        View2.SelectRow(Data_Row_Index) 'Select Row
                        View2.FocusedRowHandle = Data_Row_Index 'Set Focus On Row
                        View2.MakeRowVisible(Data_Row_Index) 'Make Rows Visible
                    End If
                End If
            End If

        Catch ex As Exception
            XtraMessageBox.Show(Me, "Μη Αναμενόμενο Σφάλμα (Fr_Kwdiko_Add)." & Chr(13) + Chr(10) & "Σφάλμα:  " & ex.Message & " " & If(ex.InnerException IsNot Nothing, ex.InnerException.ToString(), ""), "Μήνυμα Σφάλματος", MessageBoxButtons.OK, MessageBoxIcon.Error)
        Finally
            ' Runs on every exit path, including cancel, an early Exit Sub and errors.
            Eidikoi_Kwdikoi_Eidwn_Add_Edit.Dispose()
        End Try
    End Sub
    ''' <summary>
    ''' Edits the focused row of the detail view. The record is locked before the dialog opens and
    ''' unlocked in Finally, and the changed values are copied back into the local table.
    ''' </summary>
    Private Sub Fr_Kwdiko_Edit()
        ' Starts at -1 so the unlock in Finally gets a value even when the method leaves before
        ' the key is read.
        Dim System_ID As Integer = -1

        Try
            Dim View As DevExpress.XtraGrid.Views.BandedGrid.BandedGridView = TryCast(Grid_List.FocusedView, DevExpress.XtraGrid.Views.BandedGrid.BandedGridView)

            ' The focused view must be "View_Eidikoi_Kwdikoi" with a focused data row whose "Κωδ."
            ' value is not empty. Otherwise a warning is shown and nothing is locked.
            If View.Name <> "View_Eidikoi_Kwdikoi" OrElse View.RowCount < 1 OrElse View.FocusedRowHandle < 0 OrElse View.GetRowCellValue(View.FocusedRowHandle, "Κωδ.").ToString() = "" Then
                XtraMessageBox.Show(Me, "Δεν έχετε επιλέξει εγγραφή.", "Μήνυμα Σφάλματος", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                Exit Sub
            End If

            Dim Rowzero_Index As Integer = View.FocusedRowHandle
            System_ID = CInt(View.GetRowCellValue(Rowzero_Index, "Κωδ."))

            ' If the lock fails, no dialog opens, but Finally still runs the unlock and dispose
            ' steps.
            If Lock_Record_For_Edit(SQL_Table_Name_View2, System_ID) = False Then Exit Sub

            Eidikoi_Kwdikoi_Eidwn_Add_Edit.Do_Edit = True
            Eidikoi_Kwdikoi_Eidwn_Add_Edit.Do_Edit_ID = System_ID

            Dim MyRes As DialogResult = Eidikoi_Kwdikoi_Eidwn_Add_Edit.ShowDialog()

            If MyRes = DialogResult.OK Then
                Call Fr_Search_After_Add_Edit_GV_Eidikoi_Kwdikoi(System_ID.ToString)

                For Each row As DataRow In TMP_DataSet.Tables("View_Eidikoi_Kwdikoi_Edited_Rows").Rows
                    ' The column name sits in brackets because it contains a dot. For a key of 57
                    ' the filter is "[Κωδ.] = 57".
                    Dim Founded_Rows() As DataRow = TMP_DataSet.Tables("View_Eidikoi_Kwdikoi").Select("[Κωδ.] = " & System_ID)
                    For Each data As DataRow In Founded_Rows
                        Dim Rwd_Index As Integer = TMP_DataSet.Tables("View_Eidikoi_Kwdikoi").Rows.IndexOf(data)
                        ' Existing DataRow objects are overwritten through ItemArray rather than
                        ' replaced, so the bound grid keeps those rows and only refreshes their
                        ' values.
                        If Rwd_Index >= 0 Then TMP_DataSet.Tables("View_Eidikoi_Kwdikoi").Rows(Rwd_Index).ItemArray = row.ItemArray
                    Next
                Next
            End If

        Catch ex As Exception
            XtraMessageBox.Show(Me, "Μη Αναμενόμενο Σφάλμα (Fr_Syndromh_Edit)." & Chr(13) + Chr(10) & "Σφάλμα: " & ex.Message & " " & If(ex.InnerException IsNot Nothing, ex.InnerException.ToString(), ""), "Μήνυμα Σφάλματος", MessageBoxButtons.OK, MessageBoxIcon.Error)
        Finally
            Unlock_Record_After_Edit(SQL_Table_Name_View2, System_ID)
            Eidikoi_Kwdikoi_Eidwn_Add_Edit.Dispose()
        End Try
    End Sub
#End Region

    ''' <summary>
    ''' The menu items and ribbon buttons below only forward to the shared add, edit and delete
    ''' procedures, so each action behaves the same whichever control starts it.
    ''' </summary>
    Private Sub On_add_Kwdiko(ByVal sender As Object, ByVal e As EventArgs)
        Fr_Kwdiko_Add()
    End Sub
    Private Sub On_Edit_Kwdiko(ByVal sender As Object, ByVal e As EventArgs)
        Fr_Kwdiko_Edit()
    End Sub
    Private Sub On_Delete_Kwdiko(ByVal sender As Object, ByVal e As EventArgs)
        Fr_Kwdiko_Delete()
    End Sub
    Private Sub BTN_Code_add_ItemClick(sender As Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles BTN_Code_add.ItemClick
        Fr_Kwdiko_Add()
    End Sub
    Private Sub BTN_Code_Edit_ItemClick(sender As Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles BTN_Code_Edit.ItemClick
        Fr_Kwdiko_Edit()
    End Sub
    Private Sub BTN_Code_Delete_ItemClick(sender As Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles BTN_Code_Delete.ItemClick
        Fr_Kwdiko_Delete()
    End Sub

End Class
