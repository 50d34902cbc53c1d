' Shared event handlers for the form's grid views (GV_List plus View_Days, View_Mhnes,
' View_Analysis_Eidos and View_Analysis_Kinhsh) style footers, rows and detail tabs, trim
' column-header menus and decide cell merging. The row context menu copies the focused view to the
' clipboard, and the shared Copy_Headers_Enabled flag decides whether column headers are included.
' Each multi-select filter popup pairs a checked list box with check-all and uncheck-all buttons
' and a search control. When focus leaves a popup, its search filter is cleared and the checked
' descriptions go to the popup editor's EditValue while the checked codes go to its Tag, both as
' comma-separated text. Saving the groups selection then calls Fr_Combo_Ypoomades_Refresh, and
' saving the stores selection calls Fr_Combo_Apothikes_Refresh.
Imports DevExpress.Utils
Imports DevExpress.Utils.Menu
Imports DevExpress.XtraGrid
Imports DevExpress.XtraGrid.Localization
Imports DevExpress.XtraGrid.Views.Base
Imports DevExpress.XtraGrid.Views.Grid
Imports DevExpress.XtraEditors
Imports System.Drawing
Imports System.Drawing.Imaging
Imports DevExpress.Export
Imports DevExpress.XtraPrinting
Partial Public Class Kinhseis_Eidwn_Agores_Statistiko
    Inherits DevExpress.XtraEditors.XtraForm

    ''' <summary>
    ''' One bold font is created for the type and reused by both footer draw handlers, so it is
    ''' never created per paint and never disposed here.
    ''' </summary>
    Private Shared ReadOnly Footer_Font As New Font("Tahoma", 10.0F, FontStyle.Bold)

    Private Sub GV_List_CustomDrawColumnHeader(sender As Object, e As ColumnHeaderCustomDrawEventArgs) Handles GV_List.CustomDrawColumnHeader, View_Days.CustomDrawColumnHeader, View_Mhnes.CustomDrawColumnHeader, View_Analysis_Eidos.CustomDrawColumnHeader, View_Analysis_Kinhsh.CustomDrawColumnHeader
        Try

        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>
    ''' All five views share this handler, and the colours are set on the event's appearance every
    ''' time the panel paints.
    ''' </summary>
    Private Sub GV_List_CustomDrawFilterPanel(sender As Object, e As DevExpress.XtraGrid.Views.Base.CustomDrawObjectEventArgs) Handles GV_List.CustomDrawFilterPanel, View_Analysis_Eidos.CustomDrawFilterPanel, View_Analysis_Kinhsh.CustomDrawFilterPanel, View_Days.CustomDrawFilterPanel, View_Mhnes.CustomDrawFilterPanel
        ' The filter panel shows only while the list is filtered; these colours make that stand out.
        e.Appearance.BackColor = Color.LightYellow
        e.Appearance.ForeColor = Color.Blue
    End Sub
    Private Sub GV_List_PopupMenuShowing(sender As Object, e As PopupMenuShowingEventArgs) Handles GV_List.PopupMenuShowing, View_Days.PopupMenuShowing, View_Mhnes.PopupMenuShowing, View_Analysis_Eidos.PopupMenuShowing, View_Analysis_Kinhsh.PopupMenuShowing
        Dim View As GridView = TryCast(sender, GridView)

        Try
            ' The custom menu appears only when the click hit a data cell, meaning a column was
            ' hit and the row handle is zero or more. Group rows have negative handles and fall
            ' outside this test.
            If e.MenuType = GridMenuType.Row AndAlso e.HitInfo.Column IsNot Nothing AndAlso e.HitInfo.RowHandle > -1 Then
                ' The default row menu items are removed so the menu holds only the three entries
                ' added below.
                e.Menu.Items.Clear()
                ' The check item starts from Copy_Headers_Enabled, so the menu shows the choice
                ' the user last made.
                e.Menu.Items.Add(New DXMenuCheckItem("Ενεργοποίηση Κεφαλίδων", Copy_Headers_Enabled, My.Resources.grid_16x16, AddressOf OnHeaders_Enabled_ItemCheck))
                e.Menu.Items.Add(New DXMenuItem("Αντιγραφή", AddressOf OnCopy_PainText_ItemClick, My.Resources.copy_16x16))
                e.Menu.Items.Add(New DXMenuItem("Αντιγραφή (Formated)", AddressOf OnCopy_Formated_ItemClick, My.Resources.copy_16x16))
            End If

            ' Header menus are trimmed by view name. The first two named views also lose column
            ' customization and clear sorting, the other three lose only the sort entries, and any
            ' other name keeps the full menu.
            If (e.MenuType = GridMenuType.Column) Then
                Select Case View.Name
                    Case "View_Main"
                        e.Menu.Remove(GridStringId.MenuColumnColumnCustomization)
                        e.Menu.Remove(GridStringId.MenuColumnClearSorting)
                        e.Menu.Remove(GridStringId.MenuColumnSortDescending)
                        e.Menu.Remove(GridStringId.MenuColumnSortAscending)
                    Case "View_Mhnes"
                        e.Menu.Remove(GridStringId.MenuColumnColumnCustomization)
                        e.Menu.Remove(GridStringId.MenuColumnClearSorting)
                        e.Menu.Remove(GridStringId.MenuColumnSortDescending)
                        e.Menu.Remove(GridStringId.MenuColumnSortAscending)
                    Case "View_Days"
                        e.Menu.Remove(GridStringId.MenuColumnSortDescending)
                        e.Menu.Remove(GridStringId.MenuColumnSortAscending)
                    Case "View_Analysis_Kinhsh"
                        e.Menu.Remove(GridStringId.MenuColumnSortDescending)
                        e.Menu.Remove(GridStringId.MenuColumnSortAscending)
                    Case "View_Analysis_Eidos"
                        e.Menu.Remove(GridStringId.MenuColumnSortDescending)
                        e.Menu.Remove(GridStringId.MenuColumnSortAscending)
                End Select
            End If
        Catch ex As Exception
        End Try
    End Sub
    ''' <summary>
    ''' The column chooser gets the same light-yellow highlight, and its caption names the view. A
    ''' view captioned "Μήνες" would show "Διαχείριση Στηλών [Μήνες]".
    ''' </summary>
    Private Sub GV_List_ShowCustomizationForm(sender As Object, e As EventArgs) Handles GV_List.ShowCustomizationForm, View_Days.ShowCustomizationForm, View_Mhnes.ShowCustomizationForm, View_Analysis_Eidos.ShowCustomizationForm, View_Analysis_Kinhsh.ShowCustomizationForm
        Try
            Dim View As GridView = TryCast(sender, GridView)
            View.CustomizationForm.BackColor = Color.LightYellow
            View.CustomizationForm.Text = "Διαχείριση Στηλών [" & View.ViewCaption & "]"

        Catch ex As Exception
        End Try
    End Sub
    ''' <summary>
    ''' The view footer is painted in layers. Default drawing comes first, then the full bounds are
    ''' filled blue, then an inner rectangle shrunk by one pixel on each side is filled with the
    ''' header's back colour. The text is drawn last. Bounds of (0,0,100,20) give an inner rectangle
    ''' of (1,1,98,18), which leaves a one-pixel blue frame.
    ''' </summary>
    Private Sub GV_List_CustomDrawFooterCell(sender As Object, e As FooterCellCustomDrawEventArgs) Handles GV_List.CustomDrawFooterCell, View_Days.CustomDrawFooterCell, View_Mhnes.CustomDrawFooterCell, View_Analysis_Kinhsh.CustomDrawFooterCell, View_Analysis_Eidos.CustomDrawFooterCell
        Try
            ' Hidden columns are skipped, so nothing is drawn for them.
            If Not e.Column.Visible Then Return
            ' Anything the default drawing produced is painted over by the two fills that follow.
            e.DefaultDraw()
            Dim r As Rectangle = e.Bounds
            r.Inflate(-1, -1)
            Dim f As Font = Footer_Font

            e.Graphics.FillRectangle(Brushes.Blue, e.Bounds)
            Using b As New SolidBrush(e.Column.AppearanceHeader.BackColor)
                e.Graphics.FillRectangle(b, r)
            End Using
            e.Appearance.Font = f
            e.Appearance.DrawString(e.Cache, e.Info.DisplayText, r)
            ' Handled is set so the grid does not draw the cell again over the custom painting.
            e.Handled = True

        Catch ex As Exception
        End Try
    End Sub
    ''' <summary>
    ''' Group footer cells use the same layering as the view footer, but with a red frame so they
    ''' can be told apart from it.
    ''' </summary>
    Private Sub GV_List_CustomDrawRowFooterCell(sender As Object, e As FooterCellCustomDrawEventArgs) Handles GV_List.CustomDrawRowFooterCell, View_Days.CustomDrawRowFooterCell, View_Mhnes.CustomDrawRowFooterCell, View_Analysis_Kinhsh.CustomDrawRowFooterCell, View_Analysis_Eidos.CustomDrawRowFooterCell
        Try
            If Not e.Column.Visible Then Return
            e.DefaultDraw()
            Dim r As Rectangle = e.Bounds
            r.Inflate(-1, -1)
            Dim f As Font = Footer_Font

            e.Graphics.FillRectangle(Brushes.Red, e.Bounds)
            Using b As New SolidBrush(e.Column.AppearanceHeader.BackColor)
                e.Graphics.FillRectangle(b, r)
            End Using
            e.Appearance.Font = f
            e.Appearance.DrawString(e.Cache, e.Info.DisplayText, r)
            e.Handled = True

        Catch ex As Exception
        End Try
    End Sub
    ''' <summary>
    ''' A row turns gold only when it is both the focused row and an expanded master row.
    ''' HighPriority lets this colour win over the grid's focused-row appearance.
    ''' </summary>
    Private Sub GV_List_RowStyle(sender As Object, e As RowStyleEventArgs) Handles GV_List.RowStyle, View_Days.RowStyle, View_Mhnes.RowStyle, View_Analysis_Kinhsh.RowStyle, View_Analysis_Eidos.RowStyle
        Dim View As GridView = TryCast(sender, GridView)
        If e.RowHandle = View.FocusedRowHandle And View.GetMasterRowExpanded(e.RowHandle) = True Then
            e.Appearance.BackColor = Color.Gold
            e.HighPriority = True
        End If
    End Sub
    ''' <summary>
    ''' Icons are chosen by exact caption text. A tab whose caption is changed falls through every
    ''' case and shows no icon.
    ''' </summary>
    Private Sub GV_List_DetailTabStyle(sender As Object, e As DetailTabStyleEventArgs) Handles GV_List.DetailTabStyle, View_Days.DetailTabStyle, View_Mhnes.DetailTabStyle, View_Analysis_Kinhsh.DetailTabStyle, View_Analysis_Eidos.DetailTabStyle
        Try
            Select Case e.Caption
                Case "Ανάλυση Μηνών", "Ανάλυση Ημερών"
                    e.ImageOptions.Image = My.Resources.monthview_16x16
                Case "Ανάλυση Κινήσεων (Ανά Κίνηση)"
                    e.ImageOptions.Image = My.Resources.differentoddevenpages_16x16
                Case "Ανάλυση Κινήσεων (Ανά Είδος)"
                    e.ImageOptions.Image = My.Resources.boproduct_16x16
            End Select

            ' FontStyleDelta adds underline to the selected tab's existing header font instead of
            ' replacing that font.
            If e.IsSelected Then e.Appearance.Header.FontStyleDelta = FontStyle.Underline

        Catch ex As Exception
        End Try
    End Sub
    ''' <summary>
    ''' In the per-movement analysis, two adjacent cells merge only if both rows have the same
    ''' document number and the same value in the column being merged. Two rows of document "A1"
    ''' with code "X" merge. Code "X" on documents "A1" and "A2" does not merge, so identical values
    ''' never merge across different documents.
    ''' </summary>
    Private Sub View_Analysis_Kinhsh_CellMerge(sender As Object, e As CellMergeEventArgs) Handles View_Analysis_Kinhsh.CellMerge
        Try
            Dim View As GridView = sender
            Dim Αριθμός_Παραστατικού_Υπάρχον As String = View.GetRowCellValue(e.RowHandle1, "Αριθμός Παραστατικού").ToString
            Dim Αριθμός_Παραστατικού_Επόμενο As String = View.GetRowCellValue(e.RowHandle2, "Αριθμός Παραστατικού").ToString

            Dim Κωδικός_Υπάρχον As String = View.GetRowCellValue(e.RowHandle1, e.Column).ToString
            Dim Κωδικός_Επόμενο As String = View.GetRowCellValue(e.RowHandle2, e.Column).ToString

            If Αριθμός_Παραστατικού_Υπάρχον = Αριθμός_Παραστατικού_Επόμενο And Κωδικός_Υπάρχον = Κωδικός_Επόμενο Then
                e.Merge = True
            Else
                e.Merge = False
            End If
            ' Setting Handled makes this decision replace the grid's own equal-value merge rule.
            e.Handled = True

        Catch ex As Exception
        End Try
    End Sub


#Region "Copy To Clipboard"
    ''' <summary>
    ''' The flag is stored as well as applied to GV_List, because both copy handlers reapply it to
    ''' whichever view is focused when they run.
    ''' </summary>
    Private Sub OnHeaders_Enabled_ItemCheck(sender As Object, e As EventArgs)
        If TryCast(sender, DXMenuCheckItem).Checked Then
            Copy_Headers_Enabled = True
            GV_List.OptionsClipboard.CopyColumnHeaders = DevExpress.Utils.DefaultBoolean.True
        Else
            Copy_Headers_Enabled = False
            GV_List.OptionsClipboard.CopyColumnHeaders = DevExpress.Utils.DefaultBoolean.False
        End If
    End Sub
    Private Sub OnCopy_PainText_ItemClick(sender As Object, e As EventArgs)
        Try
            ' FocusedView may be a detail view inside Grid_List, so the copy acts on the view the
            ' user last worked in, not only the main list.
            Dim view As GridView = TryCast(Grid_List.FocusedView, GridView)
            view.OptionsClipboard.ClipboardMode = ClipboardMode.PlainText
            ' The header setting is reapplied from the shared flag on every copy, so each view
            ' follows the current menu choice.
            view.OptionsClipboard.CopyColumnHeaders = If(Copy_Headers_Enabled, DefaultBoolean.True, DefaultBoolean.False)
            view.CopyToClipboard()
        Catch ex As Exception
            XtraMessageBox.Show(Me, "Μη Αναμενόμενο Σφάλμα (OnCopy_PainText_ItemClick)." & vbCrLf & "Σφάλμα: " & ex.Message & " " & If(ex.InnerException IsNot Nothing, ex.InnerException.ToString, ""), "Μήνυμα Σφάλματος", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub
    ''' <summary>
    ''' This matches the plain-text copy except for the mode, which keeps the grid's formatting in
    ''' the copied data.
    ''' </summary>
    Private Sub OnCopy_Formated_ItemClick(sender As Object, e As EventArgs)
        Try
            Dim view As GridView = TryCast(Grid_List.FocusedView, GridView)
            view.OptionsClipboard.ClipboardMode = ClipboardMode.Formatted
            view.OptionsClipboard.CopyColumnHeaders = If(Copy_Headers_Enabled, DefaultBoolean.True, DefaultBoolean.False)
            view.CopyToClipboard()
        Catch ex As Exception
            XtraMessageBox.Show(Me, "Μη Αναμενόμενο Σφάλμα (OnCopy_Formated_ItemClick)." & vbCrLf & "Σφάλμα: " & ex.Message & " " & If(ex.InnerException IsNot Nothing, ex.InnerException.ToString, ""), "Μήνυμα Σφάλματος", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

#End Region
#Region "PopupContainer Πολλαπλής Επιλογής"
    ''' <summary>
    ''' The checked lists store their check state as the strings "T" and "F". On read, only the
    ''' exact "T" becomes True and every other value becomes False. On write, the boolean becomes
    ''' "T" or "F". A Nothing value is left unconverted.
    ''' </summary>
    Private Sub CHK_LB_ALL_ConvertCheckValue(sender As Object, e As ConvertCheckValueEventArgs) Handles CHK_LB_Promhtheytes.ConvertCheckValue, CHK_LB_Kataskeyastes.ConvertCheckValue, CHK_LB_Typoi_Eidwn.ConvertCheckValue, CHK_LB_Omades.ConvertCheckValue, CHK_LB_Ypoomades.ConvertCheckValue, CHK_LB_Katasthmata.ConvertCheckValue, CHK_LB_Apothikes.ConvertCheckValue
        Try
            If e.Value Is Nothing Then Return

            If e.IsGet Then
                e.Value = (e.Value.ToString = "T")
            End If
            If e.IsSet Then
                e.Value = If(CBool(e.Value), "T", "F")
            End If
        Catch ex As Exception
        End Try
    End Sub
#Region "Προμηθευτές"
    Private Sub BTN_Promhtheytes_Check_Click(sender As Object, e As EventArgs) Handles BTN_Promhtheytes_Check.Click
        CHK_LB_Promhtheytes.CheckAll()
    End Sub
    Private Sub BTN_Promhtheytes_Uncheck_Click(sender As Object, e As EventArgs) Handles BTN_Promhtheytes_Uncheck.Click
        CHK_LB_Promhtheytes.UnCheckAll()
    End Sub
    ''' <summary>
    ''' The search filter is cleared first, so the list shows all items the next time it opens, and
    ''' then the selection is saved.
    ''' </summary>
    Private Sub PopupContainerControl_Promhtheytes_Leave(sender As Object, e As EventArgs) Handles PopupContainerControl_Promhtheytes.Leave
        SearchControl_Promhtheytes.ClearFilter()
        Get_Checked_Promhtheytes()
    End Sub
    ''' <summary>
    ''' The checked rows are read as DataRowView in CheckedItems order. Descriptions are trimmed and
    ''' codes are not. Checked rows (10, "Alpha ") and (12, "Beta") give an EditValue of "Alpha,
    ''' Beta" and a Tag of "10, 12". With nothing checked, both become empty strings.
    ''' </summary>
    Private Sub Get_Checked_Promhtheytes()
        Dim RecordsDisplayText As New List(Of String)
        Dim RecordsMemberValue As New List(Of String)

        For Each row As DataRowView In CHK_LB_Promhtheytes.CheckedItems
            RecordsDisplayText.Add(row("Περιγραφή").ToString.Trim)
            RecordsMemberValue.Add(row("Κωδικός").ToString)
        Next
        Popup_Promhtheytes.EditValue = String.Join(", ", RecordsDisplayText)
        Popup_Promhtheytes.Tag = String.Join(", ", RecordsMemberValue)
    End Sub
#End Region
#Region "Κατασκευαστές"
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
    ''' This uses the same pattern as the supplier popup: trimmed descriptions go to EditValue and
    ''' codes go to Tag, both joined with ", ".
    ''' </summary>
    Private Sub Get_Checked_Kataskeyastes()
        Dim RecordsDisplayText As New List(Of String)
        Dim RecordsMemberValue As New List(Of String)

        For Each row As DataRowView In CHK_LB_Kataskeyastes.CheckedItems
            RecordsDisplayText.Add(row("Περιγραφή").ToString.Trim)
            RecordsMemberValue.Add(row("Κωδικός").ToString)
        Next
        Popup_Kataskeyastes.EditValue = String.Join(", ", RecordsDisplayText)
        Popup_Kataskeyastes.Tag = String.Join(", ", RecordsMemberValue)
    End Sub
#End Region
#Region "Τύποι Ειδών"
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
    ''' The item-type popup follows the same join pattern. Later code reads the codes from Tag and
    ''' the displayed text from EditValue.
    ''' </summary>
    Private Sub Get_Checked_Typoi_Eidwn()
        Dim RecordsDisplayText As New List(Of String)
        Dim RecordsMemberValue As New List(Of String)

        For Each row As DataRowView In CHK_LB_Typoi_Eidwn.CheckedItems
            RecordsDisplayText.Add(row("Περιγραφή").ToString.Trim)
            RecordsMemberValue.Add(row("Κωδικός").ToString)
        Next
        Popup_Typoi_Eidwn.EditValue = String.Join(", ", RecordsDisplayText)
        Popup_Typoi_Eidwn.Tag = String.Join(", ", RecordsMemberValue)
    End Sub

#End Region
#Region "Ομάδες"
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
    ''' The group codes are joined into Tag just like the other popups.
    ''' </summary>
    Private Sub Get_Checked_Omades()
        Dim RecordsDisplayText As New List(Of String)
        Dim RecordsMemberValue As New List(Of String)

        For Each row As DataRowView In CHK_LB_Omades.CheckedItems
            RecordsDisplayText.Add(row("Περιγραφή").ToString.Trim)
            RecordsMemberValue.Add(row("Κωδικός").ToString)
        Next
        Popup_Omades.EditValue = String.Join(", ", RecordsDisplayText)
        Popup_Omades.Tag = String.Join(", ", RecordsMemberValue)
        ' The refresh runs only after EditValue and Tag are updated, so it sees the new group
        ' selection.
        Fr_Combo_Ypoomades_Refresh()
    End Sub

#End Region
#Region "Υποομάδες"
    Private Sub BTN_Ypoomades_Check_Click(sender As Object, e As EventArgs) Handles BTN_Ypoomades_Check.Click
        CHK_LB_Ypoomades.CheckAll()
    End Sub
    Private Sub BTN_Ypoomades_Uncheck_Click(sender As Object, e As EventArgs) Handles BTN_Ypoomades_Uncheck.Click
        CHK_LB_Ypoomades.UnCheckAll()
    End Sub
    ''' <summary>
    ''' Leaving the subgroup popup saves its selection the same way, with no follow-up refresh.
    ''' </summary>
    Private Sub PopupContainerControl_Ypoomades_Leave(sender As Object, e As EventArgs) Handles PopupContainerControl_Ypoomades.Leave
        SearchControl_Ypoomades.ClearFilter()
        Get_Checked_Ypoomades()
    End Sub
    Private Sub Get_Checked_Ypoomades()
        Dim RecordsDisplayText As New List(Of String)
        Dim RecordsMemberValue As New List(Of String)

        For Each row As DataRowView In CHK_LB_Ypoomades.CheckedItems
            RecordsDisplayText.Add(row("Περιγραφή").ToString.Trim)
            RecordsMemberValue.Add(row("Κωδικός").ToString)
        Next
        Popup_Ypoomades.EditValue = String.Join(", ", RecordsDisplayText)
        Popup_Ypoomades.Tag = String.Join(", ", RecordsMemberValue)
    End Sub
#End Region
#Region "Καταστήματα"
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
    ''' Store codes and descriptions are built by appending each value plus ", " and then cutting
    ''' the last two characters. Unlike the joined lists above, descriptions here are not trimmed.
    ''' </summary>
    Private Sub Get_Checked_Katasthmata()
        Dim Records_Katasthmata_Code As String = ""
        Dim Records_Katasthmata_Descr As String = ""

        For Each row As DataRowView In CHK_LB_Katasthmata.CheckedItems
            Records_Katasthmata_Code = Records_Katasthmata_Code & row("Κωδικός").ToString & ", "
            Records_Katasthmata_Descr = Records_Katasthmata_Descr & row("Περιγραφή").ToString & ", "
        Next

        Popup_Katasthmata.EditValue = ""
        ' The Length > 2 test also covers a lone checked row with an empty value. Its text is just
        ' ", ", which is two characters long, so the result stays empty. Codes 1 and 3 build "1,
        ' 3, ", which becomes "1, 3".
        If Records_Katasthmata_Descr <> "" Then
            If Records_Katasthmata_Descr.Length > 2 Then Popup_Katasthmata.EditValue = Records_Katasthmata_Descr.Substring(0, Records_Katasthmata_Descr.Length - 2)
        End If

        Popup_Katasthmata.Tag = ""
        If Records_Katasthmata_Code <> "" Then
            If Records_Katasthmata_Code.Length > 2 Then Popup_Katasthmata.Tag = Records_Katasthmata_Code.Substring(0, Records_Katasthmata_Code.Length - 2)
        End If

        ' The warehouse refresh runs after Tag holds the new store codes.
        Fr_Combo_Apothikes_Refresh()
    End Sub
#End Region
#Region "Αποθήκες"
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
    ''' Warehouses use the same append-then-cut scheme as stores, with untrimmed descriptions, and
    ''' nothing is refreshed afterwards.
    ''' </summary>
    Private Sub Get_Checked_Apothikes()
        Dim Records_Apothikes_Code As String = ""
        Dim Records_Apothikes_Descr As String = ""

        For Each row As DataRowView In CHK_LB_Apothikes.CheckedItems
            Records_Apothikes_Code = Records_Apothikes_Code & row("Κωδικός").ToString & ", "
            Records_Apothikes_Descr = Records_Apothikes_Descr & row("Περιγραφή").ToString & ", "
        Next

        Popup_Apothikes.EditValue = ""
        If Records_Apothikes_Descr <> "" Then
            If Records_Apothikes_Descr.Length > 2 Then Popup_Apothikes.EditValue = Records_Apothikes_Descr.Substring(0, Records_Apothikes_Descr.Length - 2)
        End If

        Popup_Apothikes.Tag = ""
        If Records_Apothikes_Code <> "" Then
            If Records_Apothikes_Code.Length > 2 Then Popup_Apothikes.Tag = Records_Apothikes_Code.Substring(0, Records_Apothikes_Code.Length - 2)
        End If
    End Sub

#End Region
#End Region
End Class
