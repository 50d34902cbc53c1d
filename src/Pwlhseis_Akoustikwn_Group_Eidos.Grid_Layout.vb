' Code-behind for a form with two banded grid views, a PDF export button, a ribbon menu tweak and
' a checked list for choosing customers. Both views share one set of draw and menu handlers, which
' branch on the sending view's Name to decide which footer columns are repainted and which header
' menu items are removed. Customer choice flows from the category editor through
' Fr_Combo_Pelates_Refresh, which reloads the list, to Get_Checked_Pelates, which writes the
' chosen descriptions into Popup_Pelates.EditValue and the chosen codes into its Tag. On closing,
' each view's layout is serialized and passed to Save_Grid_Layout before the form disposes itself.
Imports System.IO
Imports DevExpress.Export
Imports DevExpress.Utils
Imports DevExpress.Utils.Menu
Imports DevExpress.XtraBars
Imports DevExpress.XtraBars.Localization
Imports DevExpress.XtraEditors
Imports DevExpress.XtraGrid
Imports DevExpress.XtraGrid.Localization
Imports DevExpress.XtraGrid.Views.Base
Imports DevExpress.XtraGrid.Views.BandedGrid
Imports DevExpress.XtraGrid.Views.Grid

Partial Public Class Pwlhseis_Akoustikwn_Group_Eidos
    Inherits DevExpress.XtraEditors.XtraForm

    Private Sub BTN_Export_PDF_ItemClick(ByVal sender As System.Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles BTN_Export_PDF.ItemClick
        Try

            ' With no data source bound there is nothing to export, so the user is told and no
            ' save dialog opens.
            If GV_List.DataSource Is Nothing Then
                XtraMessageBox.Show(Me, "Η λίστα είναι άδεια.", "Μήνυμα Ενημέρωσης", MessageBoxButtons.OK, MessageBoxIcon.Information)
                Exit Sub
            End If

            ' The dialog opens on the desktop and offers only .pdf files.
            Dim Dialog = New XtraSaveFileDialog() With {
                    .Filter = "PDF Documents (.pdf)|*.pdf",
                    .Title = "Αποθήκευση Αρχείου",
                    .InitialDirectory = Environment.GetFolderPath(Environment.SpecialFolder.Desktop)
                }

            If Dialog.ShowDialog = DialogResult.OK Then
                GV_List.ExportToPdf(Dialog.FileName)
                ' The success prompt appears only when Check_File_Exists returns True for the
                ' chosen path; otherwise the handler ends silently.
                If Check_File_Exists(Dialog.FileName) Then
                    If XtraMessageBox.Show(Me, "Επιτυχής εξαγωγή δεδομένων." & vbNewLine & "Θέλετε να ανοίξετε το αρχείο ?", "Μήνυμα Επιβεβαίωσης", MessageBoxButtons.YesNo, MessageBoxIcon.Question) = DialogResult.Yes Then
                        ' The path is wrapped in quotes so a path containing spaces reaches the
                        ' shell as one argument and opens in the program associated with .pdf
                        ' files.
                        Process.Start(ControlChars.Quote & Dialog.FileName & ControlChars.Quote)
                    End If
                End If
            End If

        Catch ex As Exception
            ' Any failure in the dialog, the export or the open step lands here and is shown with
            ' the exception's message.
            XtraMessageBox.Show(Me, "Σφάλμα κατά την εξαγωγή δεδομένων." & ControlChars.NewLine & ControlChars.NewLine & "Σφάλμα: " & ex.Message, "Μήνυμα Σφάλματος", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
        End Try
    End Sub

    Private Sub RibbonControl1_ShowCustomizationMenu(ByVal sender As Object, ByVal e As DevExpress.XtraBars.Ribbon.RibbonCustomizationMenuEventArgs) Handles RibbonControl1.ShowCustomizationMenu

        ' Find the "Customize Quick Access Toolbar" item and make it invisible. 
        Try

            ' Only the menu raised over the Quick Access Toolbar is changed; other ribbon
            ' customization menus are left untouched.
            If e.HitInfo.HitTest = DevExpress.XtraBars.Ribbon.ViewInfo.RibbonHitTest.QAT Then
                For Each item As BarItemLink In e.CustomizationMenu.ItemLinks
                    ' Each link is compared with the active localizer's caption, so the match
                    ' holds in whatever language the bar strings are localized to; every other
                    ' link stays visible.
                    item.Visible = item.Caption <> BarLocalizer.Active.GetLocalizedString(BarString.CustomizeQuickAccessToolbar)
                Next
            End If

        Catch ex As Exception
        End Try

    End Sub

#Region "GridView Layout"

    Private Sub GV_List_CustomDrawBandHeader(sender As Object, e As BandHeaderCustomDrawEventArgs) Handles GV_List.CustomDrawBandHeader, GV_Analysh_Ana_Pelath.CustomDrawBandHeader
        Try
            ' Only headers drawn inside the column chooser are recoloured, and only bands with an
            ' explicit header colour; Color.Empty means none was set. AllowColoring lets the skin
            ' paint that colour.
            If e.Info.CustomizationForm AndAlso (e.Band IsNot Nothing AndAlso e.Band.AppearanceHeader.BackColor <> Color.Empty) Then
                e.Appearance.BackColor = e.Band.AppearanceHeader.BackColor
                e.Info.AllowColoring = True
            End If
        Catch ex As Exception
        End Try
    End Sub

    Private Sub GV_List_CustomDrawColumnHeader(sender As Object, e As ColumnHeaderCustomDrawEventArgs) Handles GV_List.CustomDrawColumnHeader, GV_Analysh_Ana_Pelath.CustomDrawColumnHeader
        Try
            ' Same rule as the band handler, applied to individual column headers in the column
            ' chooser.
            If e.Info.CustomizationForm AndAlso (e.Column IsNot Nothing AndAlso e.Column.AppearanceHeader.BackColor <> Color.Empty) Then
                e.Appearance.BackColor = e.Column.AppearanceHeader.BackColor
                e.Info.AllowColoring = True
            End If
        Catch ex As Exception
        End Try
    End Sub

    Private Sub GV_List_CustomDrawFilterPanel(sender As Object, e As DevExpress.XtraGrid.Views.Base.CustomDrawObjectEventArgs) Handles GV_List.CustomDrawFilterPanel, GV_Analysh_Ana_Pelath.CustomDrawFilterPanel
        ' The filter panel shows only while the list is filtered; these colours make that stand out.
        e.Appearance.BackColor = Color.LightYellow
        e.Appearance.ForeColor = Color.Blue
    End Sub

    Private Sub GV_List_PopupMenuShowing(sender As Object, e As PopupMenuShowingEventArgs) Handles GV_List.PopupMenuShowing, GV_Analysh_Ana_Pelath.PopupMenuShowing
        Dim View As GridView = TryCast(sender, GridView)

        Try

            ' The custom menu replaces the default one only for a right-click on a real data cell:
            ' a column must be hit and the row handle must not be negative.
            If e.MenuType = GridMenuType.Row AndAlso e.HitInfo.Column IsNot Nothing AndAlso e.HitInfo.RowHandle > -1 Then
                e.Menu.Items.Clear()
                ' The check state is read from Copy_Headers_Enabled, so the item shows the last
                ' choice made through OnHeaders_Enabled_ItemCheck.
                e.Menu.Items.Add(New DXMenuCheckItem("Ενεργοποίηση Κεφαλίδων", Copy_Headers_Enabled, My.Resources.grid_16x16, AddressOf OnHeaders_Enabled_ItemCheck))
                e.Menu.Items.Add(New DXMenuItem("Αντιγραφή", AddressOf OnCopy_PainText_ItemClick, My.Resources.copy_16x16))
                e.Menu.Items.Add(New DXMenuItem("Αντιγραφή (Formated)", AddressOf OnCopy_Formated_ItemClick, My.Resources.copy_16x16))
            End If

            ' For the column header menu, a view named "View_Main" loses the two
            ' conditional-formatting entries; the other names keep the full menu.
            If e.MenuType = GridMenuType.Column Then

                Select Case View.Name
                    Case "View_Main"
                        e.Menu.Remove(GridStringId.MenuConditionalFormattingManage)
                        e.Menu.Remove(GridStringId.MenuConditionalFormattingClear)
                    Case "GV_Analysh_Ana_Pelath"
                    Case Else
                End Select

            End If

        Catch ex As Exception
        End Try

    End Sub

    Private Sub GV_List_ShowCustomizationForm(sender As Object, e As EventArgs) Handles GV_List.ShowCustomizationForm, GV_Analysh_Ana_Pelath.ShowCustomizationForm
        Dim View As GridView = TryCast(sender, GridView)
        ' Gives the column chooser window a light yellow background and a Greek title.
        View.CustomizationForm.BackColor = Color.LightYellow
        View.CustomizationForm.Text = "Διαχείριση Στηλών"
    End Sub

    Private Sub GV_List_CustomDrawFooterCell(sender As Object, e As FooterCellCustomDrawEventArgs) Handles GV_List.CustomDrawFooterCell, GV_Analysh_Ana_Pelath.CustomDrawFooterCell

        Try

            ' Hidden columns keep the grid's default footer drawing.
            If e.Column.Visible = False Then
                Exit Sub
            End If

            ' A view whose name matches neither case falls through and gets custom footers on
            ' every visible column.
            Select Case TryCast(sender, GridView).Name
                Case "View_Main"
                    If Not {"Ποσότητα Κίνησης (Τεμαχιακή)", "Ποσότητα Κίνησης (Αξιακή)", "Αξία Κίνησης (Με Φόρους)", "Φ.Π.Α Κίνησης", "Τελική Αξία Κίνησης"}.Contains(e.Column.FieldName) Then
                        Exit Sub
                    End If
                Case "View_Analysh_Ana_Pelath"
                    If Not {"Κωδ. Πελάτη", "Ποσότητα Κίνησης (Τεμαχιακή)", "Ποσότητα Κίνησης (Αξιακή)", "Αξία Κίνησης (Με Φόρους)", "Φ.Π.Α Κίνησης", "Τελική Αξία Κίνησης"}.Contains(e.Column.FieldName) Then
                        Exit Sub
                    End If
            End Select

            ' The default look is drawn first, then overpainted; setting Handled at the end stops
            ' the grid from drawing the cell again.
            e.DefaultDraw()

            Dim Rec As Rectangle, Fnt As Font
            Rec = e.Bounds
            ' Shrinking by one pixel per side leaves a frame: for bounds 100 x 20 at (0,0), Rec
            ' becomes 98 x 18 at (1,1), so after the two fills a 1-pixel blue border surrounds a
            ' fill in the column's header colour.
            Rec.Inflate(-1, -1)
            Fnt = New Font("Tahoma", 10, FontStyle.Bold)
            Using Fnt
                e.Graphics.FillRectangle(Brushes.Blue, e.Bounds)
                e.Graphics.FillRectangle(e.Cache.GetSolidBrush(e.Column.AppearanceHeader.BackColor), Rec)
                e.Appearance.Font = Fnt


                ' The text drawn is the summary's display text, in bold Tahoma 10, inside the
                ' inner rectangle.
                e.Appearance.DrawString(e.Cache, e.Info.DisplayText, Rec)
            End Using
            e.Handled = True

        Catch ex As Exception
        End Try


    End Sub

    Private Sub GV_List_CustomDrawRowFooterCell(sender As Object, e As FooterCellCustomDrawEventArgs) Handles GV_List.CustomDrawRowFooterCell, GV_Analysh_Ana_Pelath.CustomDrawRowFooterCell

        Try

            ' Same column filter and painting as the footer handler, but for group row footers,
            ' with a red frame instead of blue.
            If e.Column.Visible = False Then
                Exit Sub
            End If

            Select Case TryCast(sender, GridView).Name
                Case "View_Main"
                    If Not {"Ποσότητα Κίνησης (Τεμαχιακή)", "Ποσότητα Κίνησης (Αξιακή)", "Αξία Κίνησης (Με Φόρους)", "Φ.Π.Α Κίνησης", "Τελική Αξία Κίνησης"}.Contains(e.Column.FieldName) Then
                        Exit Sub
                    End If
                Case "View_Analysh_Ana_Pelath"
                    If Not {"Κωδ. Πελάτη", "Ποσότητα Κίνησης (Τεμαχιακή)", "Ποσότητα Κίνησης (Αξιακή)", "Αξία Κίνησης (Με Φόρους)", "Φ.Π.Α Κίνησης", "Τελική Αξία Κίνησης"}.Contains(e.Column.FieldName) Then
                        Exit Sub
                    End If
            End Select

            e.DefaultDraw()

            Dim Rec As Rectangle, Fnt As Font
            Rec = e.Bounds
            Rec.Inflate(-1, -1)
            Fnt = New Font("Tahoma", 10, FontStyle.Bold)
            Using Fnt
                e.Graphics.FillRectangle(Brushes.Red, e.Bounds)
                e.Graphics.FillRectangle(e.Cache.GetSolidBrush(e.Column.AppearanceHeader.BackColor), Rec)
                e.Appearance.Font = Fnt

                e.Appearance.DrawString(e.Cache, e.Info.DisplayText, Rec)
            End Using
            e.Handled = True

        Catch ex As Exception
        End Try


    End Sub

    Private Sub GV_List_CustomDrawCell(sender As Object, e As RowCellCustomDrawEventArgs) Handles GV_List.CustomDrawCell, GV_Analysh_Ana_Pelath.CustomDrawCell
        Dim View As GridView = TryCast(sender, GridView)

        Try

            ' Negative handles are group and other special rows, which have no quantity values to
            ' compare.
            If e.RowHandle < 0 Then
                Exit Sub
            End If

            If Not {"Ποσότητα Κίνησης (Τεμαχιακή)", "Ποσότητα Κίνησης (Αξιακή)"}.Contains(e.Column.FieldName) Then
                Exit Sub
            End If

            ' The two quantities are compared as text. If they read "5" and "4", both quantity
            ' cells turn red; if both read "5", they keep their normal colour. Any exception here,
            ' such as a missing value, is swallowed and the cell draws normally.
            If View.GetRowCellValue(e.RowHandle, "Ποσότητα Κίνησης (Τεμαχιακή)").ToString = View.GetRowCellValue(e.RowHandle, "Ποσότητα Κίνησης (Αξιακή)").ToString Then
                Exit Sub
            End If

            e.Appearance.BackColor = Color.Red

        Catch ex As Exception
        End Try
    End Sub

    Private Sub GV_List_RowStyle(sender As Object, e As RowStyleEventArgs) Handles GV_List.RowStyle
        Dim View As GridView = TryCast(sender, GridView)

        ' A row turns gold only while it is both focused and expanded as a master row;
        ' HighPriority makes this colour override the grid's focused-row appearance.
        If e.RowHandle = View.FocusedRowHandle And View.GetMasterRowExpanded(e.RowHandle) Then
            e.Appearance.BackColor = Color.Gold
            e.HighPriority = True
        End If

    End Sub

    Private Sub OnHeaders_Enabled_ItemCheck(ByVal sender As Object, ByVal e As EventArgs)

        Dim Menu_Item As DXMenuCheckItem = TryCast(sender, DXMenuCheckItem)

        ' The check item's new state is stored in Copy_Headers_Enabled and applied to both views,
        ' so header copying stays the same whichever view is copied.
        If Menu_Item.Checked Then
            Copy_Headers_Enabled = True
            GV_List.OptionsClipboard.CopyColumnHeaders = DefaultBoolean.True
            GV_Analysh_Ana_Pelath.OptionsClipboard.CopyColumnHeaders = DefaultBoolean.True
        Else
            Copy_Headers_Enabled = False
            GV_List.OptionsClipboard.CopyColumnHeaders = DefaultBoolean.False
            GV_Analysh_Ana_Pelath.OptionsClipboard.CopyColumnHeaders = DefaultBoolean.False
        End If

    End Sub

    Private Sub OnCopy_PainText_ItemClick(ByVal sender As Object, ByVal e As EventArgs)
        Try
            ' The copy acts on the grid's focused view, not on the view that raised the menu.
            ' Because both copy handlers set ClipboardMode, each copy uses the mode of the item
            ' clicked.
            Dim GV As GridView = TryCast(Grid_List.FocusedView, GridView)
            GV.OptionsClipboard.ClipboardMode = ClipboardMode.PlainText
            GV.CopyToClipboard()
        Catch ex As Exception
            ' If the focused view is not a GridView, GV is Nothing and the resulting exception is
            ' shown here.
            XtraMessageBox.Show(Me, "Μη Αναμενόμενο Σφάλμα (OnCopy_PainText_ItemClick)." & ControlChars.NewLine & "Σφάλμα: " & ex.Message & " " & If(ex.InnerException IsNot Nothing, ex.InnerException.ToString, ""), "Μήνυμα Σφάλματος", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

    Private Sub OnCopy_Formated_ItemClick(ByVal sender As Object, ByVal e As EventArgs)
        Try
            Dim GV As GridView = TryCast(Grid_List.FocusedView, GridView)
            ' Formatted mode copies the cells with their display formatting instead of plain text.
            GV.OptionsClipboard.ClipboardMode = ClipboardMode.Formatted
            GV.CopyToClipboard()
        Catch ex As Exception
            XtraMessageBox.Show(Me, "Μη Αναμενόμενο Σφάλμα (OnCopy_Formated_ItemClick)." & ControlChars.NewLine & "Σφάλμα: " & ex.Message & " " & If(ex.InnerException IsNot Nothing, ex.InnerException.ToString, ""), "Μήνυμα Σφάλματος", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

#End Region

#Region "Combobox Kathgoria Pelath"

    Private Sub CHK_Kathgories_Pelatwn_EditValueChanged(sender As Object, e As EventArgs) Handles CHK_Kathgories_Pelatwn.EditValueChanged
        ' Every change of the category selection reloads the customer list and recomputes the
        ' selection.
        Fr_Combo_Pelates_Refresh()
    End Sub

    Private Sub Fr_Combo_Pelates_Refresh()

        Try

            ' The category editor's value is put into the IN list. When no category is chosen,
            ' '-1' takes its place, so the list is never empty and only rows whose p03 equals '-1'
            ' come back. Each row is loaded with Check_State 'T', so every customer starts
            ' checked.
            Dim SQL_Text As String = "SELECT
				'T'						 AS `Check_State`,                
				nr01					 AS `Κωδικός`,
                CONCAT(nr01, ' - ', p19) AS `Περιγραφή`
            FROM [PEG_DB].a01
            WHERE p03 IN ( " & If(CHK_Kathgories_Pelatwn.EditValue.ToString <> "", CHK_Kathgories_Pelatwn.EditValue.ToString, "'-1'") & ") 
            ORDER BY p19"

            ' The old table is removed first because a DataSet cannot hold two tables with the
            ' same name.
            If TMP_DataSet.Tables.Contains("Pelates") Then TMP_DataSet.Tables.Remove("Pelates")
            TMP_DataSet.Tables.Add(RETURN_TABLE(SQL_Text, "Pelates"))

            CHK_LB_Pelates.DisplayMember = "Περιγραφή"
            CHK_LB_Pelates.ValueMember = "Κωδικός"
            CHK_LB_Pelates.CheckMember = "Check_State"

            ' The display, value and check members are set before the data source, so the list
            ' binds to those columns straight away.
            CHK_LB_Pelates.DataSource = TMP_DataSet.Tables("Pelates")

            'Παίρνω τους επιλεγμένους πελάτες
            Get_Checked_Pelates()

        Catch ex As Exception
            XtraMessageBox.Show("Μη Αναμενόμενο Σφάλμα (Fr_Combo_Pelates_Refresh)." & ControlChars.NewLine & "Σφάλμα: " & ex.Message & " " & If(ex.InnerException IsNot Nothing, ex.InnerException.ToString, ""), "Μήνυμα Σφάλματος", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try

    End Sub

    Private Sub CHK_LB_ConvertCheckValue(sender As Object, e As ConvertCheckValueEventArgs) Handles CHK_LB_Pelates.ConvertCheckValue
        Try

            If e.Value Is Nothing Then
                Exit Sub
            End If

            If e.IsGet Then
                ' On read, the stored text is turned into a Boolean: "T" is checked and anything
                ' else is unchecked.
                e.Value = e.Value.ToString = "T"
            End If

            If e.IsSet Then
                ' On write, the check state is stored back as "T" or "F", which keeps the column
                ' in the same form as the query's Check_State.
                e.Value = If(CBool(e.Value), "T", "F")
            End If

        Catch ex As Exception
        End Try
    End Sub

    Private Sub BTN_Pelates_Check_Click(sender As Object, e As EventArgs) Handles BTN_Pelates_Check.Click
        CHK_LB_Pelates.CheckAll()
    End Sub

    Private Sub BTN_Pelates_Uncheck_Click(sender As Object, e As EventArgs) Handles BTN_Pelates_Uncheck.Click
        CHK_LB_Pelates.UnCheckAll()
    End Sub

    Private Sub PopupContainerControl_Pelates_Leave(sender As Object, e As EventArgs) Handles PopupContainerControl_Pelates.Leave
        ' The search filter is cleared when focus leaves the popup, so the list shows all
        ' customers the next time it opens.
        SearchControl_Pelates.ClearFilter()

        'Παίρνω τους επιλεγμένους πελάτες
        Get_Checked_Pelates()
    End Sub

    Private Sub Get_Checked_Pelates()

        Dim Pelates_ID As String = ""
        Dim Pelates_Perigrafh As String = ""

        ' Each checked row adds its code and description, each followed by ", ".
        For Each Row As DataRowView In CHK_LB_Pelates.CheckedItems
            Pelates_ID = Pelates_ID & Row("Κωδικός").ToString & ", "
            Pelates_Perigrafh = Pelates_Perigrafh & Row("Περιγραφή").ToString & ", "
        Next

        Popup_Pelates.EditValue = ""
        ' The last two characters are cut off: codes 10 and 12 build "10, 12, ", which becomes
        ' "10, 12". With nothing checked, both EditValue and Tag are left as an empty string.
        If Pelates_Perigrafh <> "" AndAlso Pelates_Perigrafh.Length > 2 Then Popup_Pelates.EditValue = Pelates_Perigrafh.Substring(0, Pelates_Perigrafh.Length - 2)

        Popup_Pelates.Tag = ""
        ' Tag holds the codes and EditValue holds the readable descriptions, in the same order.
        If Pelates_ID <> "" AndAlso Pelates_ID.Length > 2 Then Popup_Pelates.Tag = Pelates_ID.Substring(0, Pelates_ID.Length - 2)

    End Sub

#End Region

    Private Sub Pwlhseis_Akoustikwn_Group_Eidos_FormClosing(sender As System.Object, e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing

        ' Both toggles are cleared before the layouts are saved.
        Chk_Show_Find.Checked = False
        Chk_Show_Row_Filters.Checked = False

        For Each View In Grid_List.ViewCollection
            ' Each view has its own Try, so a failure on one view does not stop the others from
            ' being saved. A view that is not a BandedGridView gives Nothing from TryCast, and its
            ' save is skipped when the exception is swallowed.
            Try
                Dim User_Grid_Layout As New MemoryStream
                TryCast(View, BandedGridView).SaveLayoutToStream(User_Grid_Layout)
                ' The layout bytes are stored under the form's name and the view's name, so each
                ' view gets its own saved layout.
                Save_Grid_Layout(MyBase.Name, TryCast(View, BandedGridView).Name, User_Grid_Layout.ToArray())
            Catch ex As Exception
            End Try
        Next

        ' The form disposes itself once all layouts have been handled.
        MyBase.Dispose()
    End Sub

    Partial Public Class MessageControl : Inherits XtraUserControl

    End Class

End Class
