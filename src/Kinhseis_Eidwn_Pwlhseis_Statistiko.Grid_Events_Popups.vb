' Customises five grid views (GV_List, View_Mhnes, View_Days, View_Analysis_Kinhsh,
' View_Analysis_Eidos) and the check-list filter popups of the sales statistics form. The row
' context menu built here sends clicks to two copy handlers, and both read the shared
' Copy_Headers_Enabled flag that the menu's check item sets. Each filter popup has check-all and
' uncheck-all buttons on a checked list box. When focus leaves the popup container, its search
' filter is cleared and the checked rows are collected into a description string (the editor's
' EditValue) and a code string (its Tag). Leaving the Omades popup also calls
' Fr_Combo_Ypoomades_Refresh, and leaving the Katasthmata popup calls Fr_Combo_Apothikes_Refresh.
Imports DevExpress.Utils
Imports DevExpress.Utils.Menu
Imports DevExpress.XtraEditors
Imports DevExpress.XtraGrid
Imports DevExpress.XtraGrid.Views.Base
Imports DevExpress.XtraGrid.Views.BandedGrid
Imports DevExpress.XtraTab

Partial Public Class Kinhseis_Eidwn_Pwlhseis_Statistiko
    Inherits DevExpress.XtraEditors.XtraForm

#Region "Grid Events"


    ''' <summary>
    ''' The row menu is rebuilt only when the click lands on a data cell: there must be a column,
    ''' and the row handle must be zero or more, which leaves out group rows since their handles are
    ''' negative. The default items are cleared and replaced by a header toggle and two copy
    ''' commands. The toggle starts in the state held in Copy_Headers_Enabled, so it shows the last
    ''' choice made in any of the five views.
    ''' </summary>
    Private Sub GV_List_PopupMenuShowing(sender As Object, e As DevExpress.XtraGrid.Views.Grid.PopupMenuShowingEventArgs) Handles View_Mhnes.PopupMenuShowing, GV_List.PopupMenuShowing, View_Analysis_Kinhsh.PopupMenuShowing, View_Analysis_Eidos.PopupMenuShowing, View_Days.PopupMenuShowing
        Dim g As Views.Grid.GridView = TryCast(sender, Views.Grid.GridView)
        Try
            If e.MenuType = Views.Grid.GridMenuType.Row Then
                If (e.HitInfo.Column IsNot Nothing AndAlso e.HitInfo.RowHandle > -1) Then
                    e.Menu.Items.Clear()
                    Dim copyHeadersItem As DXMenuCheckItem = New DXMenuCheckItem("Ενεργοποίηση Κεφαλίδων", Copy_Headers_Enabled, My.Resources.grid_16x16, New EventHandler(AddressOf OnHeaders_Enabled_ItemCheck))
                    ' The cast to DXSubMenuItem only exposes the menu's Items collection. The
                    ' three items are added in the order they appear in the menu.
                    CType(e.Menu, DevExpress.Utils.Menu.DXSubMenuItem).Items.Add(copyHeadersItem)
                    Dim copyItem As DevExpress.Utils.Menu.DXMenuItem = New DevExpress.Utils.Menu.DXMenuItem("Αντιγραφή", New EventHandler(AddressOf OnCopy_PainText_ItemClick), My.Resources.copy_16x16)
                    CType(e.Menu, DevExpress.Utils.Menu.DXSubMenuItem).Items.Add(copyItem)
                    Dim copyFormatedItem As DevExpress.Utils.Menu.DXMenuItem = New DevExpress.Utils.Menu.DXMenuItem("Αντιγραφή (Formated)", New EventHandler(AddressOf OnCopy_Formated_ItemClick), My.Resources.copy_16x16)
                    CType(e.Menu, DevExpress.Utils.Menu.DXSubMenuItem).Items.Add(copyFormatedItem)
                End If
            End If
            If e.MenuType = Views.Grid.GridMenuType.Column Then
                ' Which column menu items are removed depends on the view's Name string. A view
                ' whose name matches none of these strings keeps the full default menu. View_Main
                ' and View_Mhnes also lose the footer sum-all item and the find-filter show-rows
                ' item. The other three views lose only the two checkbox-selector items.
                Dim view_name As String = g.Name
                If view_name = "View_Main" Then
                    e.Menu.Remove(DevExpress.XtraGrid.Localization.GridStringId.MenuFooterSumAll)
                    e.Menu.Remove(DevExpress.XtraGrid.Localization.GridStringId.MenuColumnFindFilterShowRows)
                    e.Menu.Remove(DevExpress.XtraGrid.Localization.GridStringId.MenuColumnCheckBoxSelectorHideRows)
                    e.Menu.Remove(DevExpress.XtraGrid.Localization.GridStringId.MenuColumnCheckBoxSelectorShowRows)
                ElseIf view_name = "View_Mhnes" Then
                    e.Menu.Remove(DevExpress.XtraGrid.Localization.GridStringId.MenuFooterSumAll)
                    e.Menu.Remove(DevExpress.XtraGrid.Localization.GridStringId.MenuColumnFindFilterShowRows)
                    e.Menu.Remove(DevExpress.XtraGrid.Localization.GridStringId.MenuColumnCheckBoxSelectorHideRows)
                    e.Menu.Remove(DevExpress.XtraGrid.Localization.GridStringId.MenuColumnCheckBoxSelectorShowRows)
                ElseIf view_name = "View_Days" Then
                    e.Menu.Remove(DevExpress.XtraGrid.Localization.GridStringId.MenuColumnCheckBoxSelectorHideRows)
                    e.Menu.Remove(DevExpress.XtraGrid.Localization.GridStringId.MenuColumnCheckBoxSelectorShowRows)
                ElseIf view_name = "View_Analysis_Kinhsh" Then
                    e.Menu.Remove(DevExpress.XtraGrid.Localization.GridStringId.MenuColumnCheckBoxSelectorHideRows)
                    e.Menu.Remove(DevExpress.XtraGrid.Localization.GridStringId.MenuColumnCheckBoxSelectorShowRows)
                ElseIf view_name = "View_Analysis_Eidos" Then
                    e.Menu.Remove(DevExpress.XtraGrid.Localization.GridStringId.MenuColumnCheckBoxSelectorHideRows)
                    e.Menu.Remove(DevExpress.XtraGrid.Localization.GridStringId.MenuColumnCheckBoxSelectorShowRows)
                End If
            End If
        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' The column chooser is restyled each time it opens. Its title gets the view's caption in
    ''' brackets, so a view captioned "Μήνες" gets "Διαχείριση Στηλών [Μήνες]". Any exception, such
    ''' as a sender that is not a GridView, is ignored and the chooser shows in its default style.
    ''' </summary>
    Private Sub GV_List_ShowCustomizationForm(sender As Object, e As EventArgs) Handles View_Mhnes.ShowCustomizationForm, GV_List.ShowCustomizationForm, View_Analysis_Kinhsh.ShowCustomizationForm, View_Analysis_Eidos.ShowCustomizationForm, View_Days.ShowCustomizationForm
        Try
            Dim g As Views.Grid.GridView = TryCast(sender, Views.Grid.GridView)
            g.CustomizationForm.BackColor = Color.LightYellow
            g.CustomizationForm.Text = "Διαχείριση Στηλών" & " [" & g.ViewCaption & "]"
        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' The default painting runs first and is then painted over. The full cell bounds are filled
    ''' blue, and then a rectangle shrunk by one pixel on each side is filled with the column
    ''' header's back colour, which leaves a one-pixel blue frame. For example, bounds of 100x20 at
    ''' (0,0) give an inner rectangle of 98x18 at (1,1). The summary text is drawn in bold 10pt
    ''' Tahoma. Hidden columns get no custom painting.
    ''' </summary>
    Private Sub GV_List_CustomDrawFooterCell(sender As Object, e As Views.Grid.FooterCellCustomDrawEventArgs) Handles View_Mhnes.CustomDrawFooterCell, GV_List.CustomDrawFooterCell, View_Analysis_Kinhsh.CustomDrawFooterCell, View_Analysis_Eidos.CustomDrawFooterCell, View_Days.CustomDrawFooterCell
        Try
            If e.Column.Visible Then
                e.DefaultDraw()
                Dim rect As Rectangle = e.Bounds
                rect.Inflate(-1, -1)
                Using font As New Font("Tahoma", 10, FontStyle.Bold), brush As New SolidBrush(e.Column.AppearanceHeader.BackColor)
                    e.Graphics.FillRectangle(Brushes.Blue, e.Bounds)
                    e.Graphics.FillRectangle(brush, rect)
                    e.Appearance.Font = font
                    e.Appearance.DrawString(e.Cache, e.Info.DisplayText, rect)
                End Using
                ' Setting Handled stops the grid from painting the cell again over the custom
                ' drawing.
                e.Handled = True
            End If
        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' Group (row) footer cells are painted the same way as the view footer, but with a red frame
    ''' instead of a blue one so the two kinds of footer look different.
    ''' </summary>
    Private Sub GV_List_CustomDrawRowFooterCell(sender As Object, e As Views.Grid.FooterCellCustomDrawEventArgs) Handles View_Mhnes.CustomDrawRowFooterCell, GV_List.CustomDrawRowFooterCell, View_Analysis_Kinhsh.CustomDrawRowFooterCell, View_Analysis_Eidos.CustomDrawRowFooterCell, View_Days.CustomDrawRowFooterCell
        Try
            If e.Column.Visible Then
                e.DefaultDraw()
                Dim rect As Rectangle = e.Bounds
                rect.Inflate(-1, -1)
                Using font As New Font("Tahoma", 10, FontStyle.Bold), brush As New SolidBrush(e.Column.AppearanceHeader.BackColor)
                    e.Graphics.FillRectangle(Brushes.Red, e.Bounds)
                    e.Graphics.FillRectangle(brush, rect)
                    e.Appearance.Font = font
                    e.Appearance.DrawString(e.Cache, e.Info.DisplayText, rect)
                End Using
                e.Handled = True
            End If
        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' The focused row turns gold only while its master-detail section is expanded. HighPriority
    ''' lets this colour win over the grid's own focused and selected appearances. Both conditions
    ''' are checked with And, so GetMasterRowExpanded runs for every row that is styled.
    ''' </summary>
    Private Sub GV_List_RowStyle(sender As Object, e As DevExpress.XtraGrid.Views.Grid.RowStyleEventArgs) Handles View_Mhnes.RowStyle, GV_List.RowStyle, View_Analysis_Kinhsh.RowStyle, View_Analysis_Eidos.RowStyle, View_Days.RowStyle
        Dim g As Views.Grid.GridView = TryCast(sender, Views.Grid.GridView)
        If e.RowHandle = g.FocusedRowHandle And g.GetMasterRowExpanded(e.RowHandle) Then
            e.Appearance.BackColor = Color.Gold
            e.HighPriority = True
        End If
    End Sub

    ''' <summary>
    ''' The icon for a detail tab is chosen by matching its exact caption text. The month and day
    ''' analysis tabs share one icon, and a caption not listed here keeps its default image. The
    ''' selected tab's header is also underlined.
    ''' </summary>
    Private Sub GV_List_DetailTabStyle(ByVal sender As Object, ByVal e As DevExpress.XtraGrid.Views.Grid.DetailTabStyleEventArgs) Handles View_Mhnes.DetailTabStyle, GV_List.DetailTabStyle, View_Analysis_Kinhsh.DetailTabStyle, View_Analysis_Eidos.DetailTabStyle, View_Days.DetailTabStyle
        Try
            Select Case e.Caption
                Case "Ανάλυση Μηνών", "Ανάλυση Ημερών"
                    e.ImageOptions.Image = My.Resources.monthview_16x16
                    Exit Select
                Case "Ανάλυση Κινήσεων (Ανά Κίνηση)"
                    e.ImageOptions.Image = My.Resources.differentoddevenpages_16x16
                Case "Ανάλυση Κινήσεων (Ανά Είδος)"
                    e.ImageOptions.Image = My.Resources.boproduct_16x16
            End Select
            If e.IsSelected Then
                e.Appearance.Header.FontStyleDelta = FontStyle.Underline
            End If
        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' In View_Analysis_Kinhsh, two adjacent cells merge only when both rows have the same document
    ''' number ("Αριθμός Παραστατικού") and the same text in that column. For example, rows 101/5
    ''' and 101/5 merge, but rows 101/5 and 102/5 stay separate, so equal values are never merged
    ''' across different documents.
    ''' </summary>
    Private Sub View_Analysis_Kinhsh_CellMerge(sender As Object, e As DevExpress.XtraGrid.Views.Grid.CellMergeEventArgs) Handles View_Analysis_Kinhsh.CellMerge
        Try
            Dim View As Views.Grid.GridView = TryCast(sender, Views.Grid.GridView)
            Dim v1, v2 As String
            Dim f1, f2 As String
            v1 = View.GetRowCellValue(e.RowHandle1, "Αριθμός Παραστατικού").ToString
            v2 = View.GetRowCellValue(e.RowHandle2, "Αριθμός Παραστατικού").ToString
            f1 = View.GetRowCellValue(e.RowHandle1, e.Column).ToString
            f2 = View.GetRowCellValue(e.RowHandle2, e.Column).ToString
            ' Values are compared as strings from ToString, so a DBNull cell counts as an empty
            ' string.
            If v1 = v2 And f1 = f2 Then e.Merge = True Else e.Merge = False
            ' Setting Handled makes the grid use e.Merge instead of its own value comparison. If
            ' an exception is thrown before this line, the grid falls back to its default merging.
            e.Handled = True
        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' The new checked state is saved in Copy_Headers_Enabled, which both copy handlers read. The
    ''' state is also applied straight to GV_List's clipboard options. Other views only pick it up
    ''' when a copy command sets it on the focused view.
    ''' </summary>
    Private Sub OnHeaders_Enabled_ItemCheck(sender As Object, e As EventArgs)
        Dim item As DXMenuCheckItem = TryCast(sender, DXMenuCheckItem)
        If item.Checked Then
            Copy_Headers_Enabled = True
            CType(GV_List, DevExpress.XtraGrid.Views.Grid.GridView).OptionsClipboard.CopyColumnHeaders = DefaultBoolean.True
        Else
            Copy_Headers_Enabled = False
            CType(GV_List, DevExpress.XtraGrid.Views.Grid.GridView).OptionsClipboard.CopyColumnHeaders = DefaultBoolean.False
        End If
    End Sub

    ''' <summary>
    ''' Copies the selection of Grid_List's focused view as plain text. The mode and the header
    ''' option are set again before every copy because they stay on the view, and the formatted
    ''' command may have changed them on the same view. If the focused view is not a GridView, g is
    ''' Nothing, and the exception that follows is shown in the error box together with any inner
    ''' exception.
    ''' </summary>
    Private Sub OnCopy_PainText_ItemClick(sender As Object, e As EventArgs)
        Try
            Dim g As Views.Grid.GridView = TryCast(Grid_List.FocusedView, Views.Grid.GridView)
            g.OptionsClipboard.ClipboardMode = DevExpress.Export.ClipboardMode.PlainText
            g.OptionsClipboard.CopyColumnHeaders = If(Copy_Headers_Enabled, DefaultBoolean.True, DefaultBoolean.False)
            g.CopyToClipboard()
        Catch ex As Exception
            XtraMessageBox.Show(Me, "Μη Αναμενόμενο Σφάλμα (OnCopy_PainText_ItemClick)." + vbNewLine + "Σφάλμα: " + ex.Message + " " + If(ex.InnerException IsNot Nothing, ex.InnerException.ToString, ""), "Μήνυμα Σφάλματος", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub
    ''' <summary>
    ''' Works like the plain-text copy but uses Formatted mode, so the clipboard receives the cells
    ''' with their display formatting. Both handlers set the mode each time, so switching between
    ''' the two commands gives the right format.
    ''' </summary>
    Private Sub OnCopy_Formated_ItemClick(sender As Object, e As EventArgs)
        Try
            Dim g As Views.Grid.GridView = TryCast(Grid_List.FocusedView, Views.Grid.GridView)
            g.OptionsClipboard.ClipboardMode = DevExpress.Export.ClipboardMode.Formatted
            g.OptionsClipboard.CopyColumnHeaders = If(Copy_Headers_Enabled, DefaultBoolean.True, DefaultBoolean.False)
            g.CopyToClipboard()
        Catch ex As Exception
            XtraMessageBox.Show(Me, "Μη Αναμενόμενο Σφάλμα (OnCopy_Formated_ItemClick)." + vbNewLine + "Σφάλμα: " + ex.Message + " " + If(ex.InnerException IsNot Nothing, ex.InnerException.ToString, ""), "Μήνυμα Σφάλματος", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

#End Region

#Region "Filters Events"

    ''' <summary>
    ''' Stored "T"/"F" text is turned into check states when read and back into text when written,
    ''' for all seven filter lists. A Nothing value is passed through unchanged.
    ''' </summary>
    Private Sub CHK_LB_ALL_ConvertCheckValue(sender As Object, e As ConvertCheckValueEventArgs) Handles CHK_LB_Pelates.ConvertCheckValue, CHK_LB_Ypoomades.ConvertCheckValue, CHK_LB_Kataskeyastes.ConvertCheckValue, CHK_LB_Typoi_Eidwn.ConvertCheckValue, CHK_LB_Omades.ConvertCheckValue, CHK_LB_Katasthmata.ConvertCheckValue, CHK_LB_Apothikes.ConvertCheckValue
        Try
            If e.Value Is Nothing Then
                Return
            End If
            If e.IsGet Then
                ' The EditValue is being read from the database.
                ' Specify the corresponding CheckState value.
                e.Value = (e.Value.ToString() = "T")
            End If
            If e.IsSet Then
                ' The editor value is being written to the database.
                ' Pass the CheckState value to the database in the appropriate format.
                e.Value = If((CBool(e.Value)), "T", "F")
            End If
        Catch ex As Exception

        End Try
    End Sub

#Region "Check Lists Filters"

    ''' <summary>
    ''' The check and uncheck buttons only change the list's check states. The popup editor's text
    ''' and Tag are updated later, when focus leaves the popup container.
    ''' </summary>
    Private Sub BTN_Pelates_Check_Click(sender As Object, e As EventArgs) Handles BTN_Pelates_Check.Click
        CHK_LB_Pelates.CheckAll()
    End Sub

    Private Sub BTN_Pelates_Uncheck_Click(sender As Object, e As EventArgs) Handles BTN_Pelates_Uncheck.Click
        CHK_LB_Pelates.UnCheckAll()
    End Sub

    ''' <summary>
    ''' The search text is cleared first and then the checked rows are collected. This runs on every
    ''' Leave, even when no check state has changed.
    ''' </summary>
    Private Sub PopupContainerControl_Pelates_Leave(sender As Object, e As EventArgs) Handles PopupContainerControl_Pelates.Leave
        SearchControl_Pelates.ClearFilter()
        Get_Checked_Pelates()
    End Sub

    ''' <summary>
    ''' Two lists are filled in the order of CheckedItems and joined with ", ". EditValue gets the
    ''' descriptions with spaces trimmed, and Tag gets the codes untrimmed. For example, (12, "Alpha
    ''' ") and (7, "Beta") give EditValue "Alpha, Beta" and Tag "12, 7". With nothing checked, both
    ''' are set to empty strings.
    ''' </summary>
    Private Sub Get_Checked_Pelates()
        Dim RecordsDisplayText As New List(Of String)()
        Dim RecordsMemberValue As New List(Of String)()
        For Each row As DataRowView In CHK_LB_Pelates.CheckedItems
            RecordsDisplayText.Add(row("Περιγραφή").ToString().Trim())
            RecordsMemberValue.Add(row("Κωδικός").ToString())
        Next
        Popup_Pelates.EditValue = String.Join(", ", RecordsDisplayText)
        Popup_Pelates.Tag = String.Join(", ", RecordsMemberValue)
    End Sub

    Private Sub BTN_Kataskeyastes_Check_Click(sender As Object, e As EventArgs) Handles BTN_Kataskeyastes_Check.Click
        CHK_LB_Kataskeyastes.CheckAll()
    End Sub
    Private Sub BTN_Kataskeyastes_Uncheck_Click(sender As Object, e As EventArgs) Handles BTN_Kataskeyastes_Uncheck.Click
        CHK_LB_Kataskeyastes.UnCheckAll()
    End Sub
    Private Sub PopupContainerControl_Kataskeyastes_Leave(sender As Object, e As EventArgs) Handles PopupContainerControl_Kataskeyastes.Leave
        SearchControl_Kataskeyastes.ClearFilter()
        Get_Checked_Kataskeyastes()
    End Sub

    ''' <summary>
    ''' Uses the same join pattern as Get_Checked_Pelates, applied to the Kataskeyastes list and
    ''' popup editor.
    ''' </summary>
    Private Sub Get_Checked_Kataskeyastes()
        Dim RecordsDisplayText As New List(Of String)()
        Dim RecordsMemberValue As New List(Of String)()
        For Each row As DataRowView In CHK_LB_Kataskeyastes.CheckedItems
            RecordsDisplayText.Add(row("Περιγραφή").ToString().Trim())
            RecordsMemberValue.Add(row("Κωδικός").ToString())
        Next
        Popup_Kataskeyastes.EditValue = String.Join(", ", RecordsDisplayText)
        Popup_Kataskeyastes.Tag = String.Join(", ", RecordsMemberValue)
    End Sub

    Private Sub BTN_Typoi_Eidwn_Check_Click(sender As Object, e As EventArgs) Handles BTN_Typoi_Eidwn_Check.Click
        CHK_LB_Typoi_Eidwn.CheckAll()
    End Sub

    Private Sub BTN_Typoi_Eidwn_Uncheck_Click(sender As Object, e As EventArgs) Handles BTN_Typoi_Eidwn_Uncheck.Click
        CHK_LB_Typoi_Eidwn.UnCheckAll()
    End Sub

    Private Sub PopupContainerControl_Typoi_Eidwn_Leave(sender As Object, e As EventArgs) Handles PopupContainerControl_Typoi_Eidwn.Leave
        SearchControl_Typoi_Eidwn.ClearFilter()
        Get_Checked_Typoi_Eidwn()
    End Sub

    ''' <summary>
    ''' Uses the same join pattern as Get_Checked_Pelates, applied to the Typoi_Eidwn list and popup
    ''' editor.
    ''' </summary>
    Private Sub Get_Checked_Typoi_Eidwn()
        Dim RecordsDisplayText As New List(Of String)()
        Dim RecordsMemberValue As New List(Of String)()
        For Each row As DataRowView In CHK_LB_Typoi_Eidwn.CheckedItems
            RecordsDisplayText.Add(row("Περιγραφή").ToString().Trim())
            RecordsMemberValue.Add(row("Κωδικός").ToString())
        Next
        Popup_Typoi_Eidwn.EditValue = String.Join(", ", RecordsDisplayText)
        Popup_Typoi_Eidwn.Tag = String.Join(", ", RecordsMemberValue)
    End Sub

    Private Sub BTN_Omades_Check_Click(sender As Object, e As EventArgs) Handles BTN_Omades_Check.Click
        CHK_LB_Omades.CheckAll()
    End Sub
    Private Sub BTN_Omades_Uncheck_Click(sender As Object, e As EventArgs) Handles BTN_Omades_Uncheck.Click
        CHK_LB_Omades.UnCheckAll()
    End Sub
    Private Sub PopupContainerControl_Omades_Leave(sender As Object, e As EventArgs) Handles PopupContainerControl_Omades.Leave
        SearchControl_Omades.ClearFilter()
        Get_Checked_Omades()
    End Sub
    ''' <summary>
    ''' Uses the same join pattern as Get_Checked_Pelates, and then calls Fr_Combo_Ypoomades_Refresh
    ''' after EditValue and Tag are set.
    ''' </summary>
    Private Sub Get_Checked_Omades()
        Dim RecordsDisplayText As New List(Of String)()
        Dim RecordsMemberValue As New List(Of String)()
        For Each row As DataRowView In CHK_LB_Omades.CheckedItems
            RecordsDisplayText.Add(row("Περιγραφή").ToString().Trim())
            RecordsMemberValue.Add(row("Κωδικός").ToString())
        Next
        Popup_Omades.EditValue = String.Join(", ", RecordsDisplayText)
        Popup_Omades.Tag = String.Join(", ", RecordsMemberValue)
        ' This call runs on every Leave of the Omades popup, whether or not the checked groups
        ' changed.
        Fr_Combo_Ypoomades_Refresh()
    End Sub

    Private Sub BTN_Ypoomades_Check_Click(sender As Object, e As EventArgs) Handles BTN_Ypoomades_Check.Click
        CHK_LB_Ypoomades.CheckAll()
    End Sub
    Private Sub BTN_Ypoomades_Uncheck_Click(sender As Object, e As EventArgs) Handles BTN_Ypoomades_Uncheck.Click
        CHK_LB_Ypoomades.UnCheckAll()
    End Sub
    Private Sub PopupContainerControl_Ypoomades_Leave(sender As Object, e As EventArgs) Handles PopupContainerControl_Ypoomades.Leave
        SearchControl_Ypoomades.ClearFilter()
        Get_Checked_Ypoomades()
    End Sub
    Private Sub Get_Checked_Ypoomades()
        Dim RecordsDisplayText As New List(Of String)()
        Dim RecordsMemberValue As New List(Of String)()
        For Each row As DataRowView In CHK_LB_Ypoomades.CheckedItems
            RecordsDisplayText.Add(row("Περιγραφή").ToString().Trim())
            RecordsMemberValue.Add(row("Κωδικός").ToString())
        Next
        Popup_Ypoomades.EditValue = String.Join(", ", RecordsDisplayText)
        Popup_Ypoomades.Tag = String.Join(", ", RecordsMemberValue)
    End Sub

    Private Sub BTN_Katasthmata_Check_Click(sender As Object, e As EventArgs) Handles BTN_Katasthmata_Check.Click
        CHK_LB_Katasthmata.CheckAll()
    End Sub
    Private Sub BTN_Katasthmata_Uncheck_Click(sender As Object, e As EventArgs) Handles BTN_Katasthmata_Uncheck.Click
        CHK_LB_Katasthmata.UnCheckAll()
    End Sub
    Private Sub PopupContainerControl_Katasthmata_Leave(sender As Object, e As EventArgs) Handles PopupContainerControl_Katasthmata.Leave
        SearchControl_Katasthmata.ClearFilter()
        Get_Checked_Katasthmata()
    End Sub
    ''' <summary>
    ''' Builds the strings by adding ", " after each item and then cutting the last two characters.
    ''' Unlike the joined versions, descriptions are not trimmed here. For example, codes 3 and 5
    ''' give s1 = "3, 5, " and Tag = "3, 5".
    ''' </summary>
    Private Sub Get_Checked_Katasthmata()
        Dim s1, s2 As String
        s1 = ""
        s2 = ""
        For Each row As DataRowView In CHK_LB_Katasthmata.CheckedItems
            s1 &= row("Κωδικός").ToString() & ", "
            s2 &= row("Περιγραφή").ToString() & ", "
        Next
        Popup_Katasthmata.EditValue = ""
        ' Both conditions must hold, so the value set just above stays "" when nothing is checked.
        ' It also stays "" when a single checked row has an empty description, because s2 is then
        ' ", " with a length of exactly 2.
        If s2 <> "" Then If s2.Length > 2 Then Popup_Katasthmata.EditValue = s2.Substring(0, s2.Length - 2)
        Popup_Katasthmata.Tag = ""
        If s1 <> "" Then If s1.Length > 2 Then Popup_Katasthmata.Tag = s1.Substring(0, s1.Length - 2)
        ' Fr_Combo_Apothikes_Refresh runs after Tag and EditValue are updated, on every Leave of
        ' the Katasthmata popup.
        Fr_Combo_Apothikes_Refresh()
    End Sub

    Private Sub BTN_Apothikes_Check_Click(sender As Object, e As EventArgs) Handles BTN_Apothikes_Check.Click
        CHK_LB_Apothikes.CheckAll()
    End Sub
    Private Sub BTN_Apothikes_Uncheck_Click(sender As Object, e As EventArgs) Handles BTN_Apothikes_Uncheck.Click
        CHK_LB_Apothikes.UnCheckAll()
    End Sub
    Private Sub PopupContainerControl_Apothikes_Leave(sender As Object, e As EventArgs) Handles PopupContainerControl_Apothikes.Leave
        SearchControl_Apothikes.ClearFilter()
        Get_Checked_Apothikes()
    End Sub
    ''' <summary>
    ''' Uses the same trailing-separator method as Get_Checked_Katasthmata, applied to the Apothikes
    ''' list, and calls no refresh afterwards.
    ''' </summary>
    Private Sub Get_Checked_Apothikes()
        Dim s1, s2 As String
        s1 = ""
        s2 = ""
        For Each row As DataRowView In CHK_LB_Apothikes.CheckedItems
            s1 &= row("Κωδικός").ToString() & ", "
            s2 &= row("Περιγραφή").ToString() & ", "
        Next
        Popup_Apothikes.EditValue = ""
        If s2 <> "" Then If s2.Length > 2 Then Popup_Apothikes.EditValue = s2.Substring(0, s2.Length - 2)
        Popup_Apothikes.Tag = ""
        If s1 <> "" Then If s1.Length > 2 Then Popup_Apothikes.Tag = s1.Substring(0, s1.Length - 2)
    End Sub

#End Region

#End Region

End Class
