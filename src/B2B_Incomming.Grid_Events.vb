' Event handlers and helpers for a DevExpress form built around a master grid view, GV_List, and
' the detail views View_Eggrafes, View_Akoustika and View_Ekmageia. The grid events mostly restyle
' drawing: header colours in the customization form, footer cells, expanded rows, detail tab icons
' and blank text for codes of -1. The row context menu is swapped for copy commands that share the
' Copy_Headers_Enabled flag, and the image column on View_Ekmageia loads pictures through the
' Dic_Images cache. Double-click, the context menu wrappers and the ribbon buttons all lead into
' the Fr_ routines, and Fr_Add_Record_GV_List merges a new record into TMP_DataSet without
' reloading the list.
Imports DevExpress.XtraBars.Ribbon
Imports DevExpress.XtraBars.Ribbon.ViewInfo
Imports DevExpress.Utils
Imports DevExpress.XtraGrid
Imports DevExpress.Utils.Menu
Imports DevExpress.Utils.Drawing
Imports DevExpress.XtraGrid.Views.Base
Imports DevExpress.XtraGrid.Views.Grid
Imports System.IO
Imports DevExpress.Export
Imports DevExpress.XtraGrid.Columns
Imports DevExpress.Data
Imports DevExpress.XtraGrid.Views.BandedGrid
Imports DevExpress.XtraEditors
Imports DevExpress.XtraGrid.Localization

Partial Public Class B2B_Incomming
    Inherits DevExpress.XtraEditors.XtraForm

#Region "Events"

    Private Sub BTN_Export_PDF_ItemClick(sender As Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles BTN_Export_PDF.ItemClick

        Try

            ' Only an unbound grid counts as empty here, so a bound list with zero rows still goes
            ' on to export.
            If GV_List.DataSource Is Nothing Then
                XtraMessageBox.Show(Me, "Η λίστα είναι άδεια.", "Μήνυμα Ενημέρωσης", MessageBoxButtons.OK, MessageBoxIcon.Information)
                Exit Sub
            End If

            Dim SFD As New XtraSaveFileDialog With {
                .Filter = "PDF Documents (.pdf)|*.pdf",
                .Title = "Αποθήκευση Αρχείου",
                .InitialDirectory = Environment.GetFolderPath(Environment.SpecialFolder.Desktop)
            }

            ' Cancelling the dialog skips the export silently; Check_File_Exists confirms the file
            ' was written before the user is offered to open it.
            If SFD.ShowDialog = Windows.Forms.DialogResult.OK Then
                GV_List.ExportToPdf(SFD.FileName)
                If Check_File_Exists(SFD.FileName) Then
                    If XtraMessageBox.Show(Me, "Επιτυχής εξαγωγή δεδομένων." & vbCrLf & "Θέλετε να ανοίξετε το αρχείο ?", "Μήνυμα Επιβεβαίωσης", MessageBoxButtons.YesNo, MessageBoxIcon.Question) = Windows.Forms.DialogResult.Yes Then
                        ' The path is wrapped in double quotes (Chr(34)) so a name with spaces is
                        ' passed as one file and opened with its default application.
                        System.Diagnostics.Process.Start(Chr(34) & SFD.FileName & Chr(34))
                    End If
                End If
            End If

        Catch ex As Exception
            ' Any failure in the dialog, export or launch lands here as a warning that shows the
            ' exception message.
            XtraMessageBox.Show(Me, "Σφάλμα κατά την εξαγωγή δεδομένων." & vbCrLf & vbCrLf & "Σφάλμα: " & ex.Message, "Μήνυμα Σφάλματος", MessageBoxButtons.OK, MessageBoxIcon.Warning)
        End Try
    End Sub

    Private Sub RibbonControl1_ShowCustomizationMenu(ByVal sender As Object, ByVal e As DevExpress.XtraBars.Ribbon.RibbonCustomizationMenuEventArgs) Handles RibbonControl1.ShowCustomizationMenu

        Try
            ' Only the menu opened from the quick access toolbar button is trimmed.
            If e.HitInfo.HitTest = RibbonHitTest.QatMenuButton Then
                For Each itemLink As DevExpress.XtraBars.BarItemLink In e.CustomizationMenu.ItemLinks
                    ' Items are matched by caption against the active localizer's PrintPreview
                    ' text, so the print preview entry is hidden whatever UI language is loaded.
                    itemLink.Visible = (itemLink.Caption <> DevExpress.XtraBars.Localization.BarLocalizer.Active.GetLocalizedString(DevExpress.XtraBars.Localization.BarString.PrintPreview))
                Next itemLink
            End If

        Catch ex As Exception

        End Try
    End Sub

    Private Sub GV_List_CustomDrawBandHeader(sender As Object, e As BandHeaderCustomDrawEventArgs) Handles View_Eggrafes.CustomDrawBandHeader, GV_List.CustomDrawBandHeader, View_Ekmageia.CustomDrawBandHeader
        Try
            ' CustomizationForm is true when the band is drawn inside the column chooser; copying
            ' the band's own header colour keeps hidden bands recognisable there.
            If e.Info.CustomizationForm Then
                If e.Band IsNot Nothing And e.Band.AppearanceHeader.BackColor <> Color.Empty Then
                    e.Appearance.BackColor = e.Band.AppearanceHeader.BackColor
                    e.Info.AllowColoring = True
                End If
            End If

        Catch ex As Exception

        End Try
    End Sub

    Private Sub GV_List_CustomDrawColumnHeader(sender As Object, e As ColumnHeaderCustomDrawEventArgs) Handles View_Eggrafes.CustomDrawColumnHeader, GV_List.CustomDrawColumnHeader, View_Ekmageia.CustomDrawColumnHeader
        Try
            ' Same rule as the band header handler, applied to column headers shown in the column
            ' chooser.
            If e.Info.CustomizationForm Then
                If e.Column IsNot Nothing And e.Column.AppearanceHeader.BackColor <> Color.Empty Then
                    e.Appearance.BackColor = e.Column.AppearanceHeader.BackColor
                    e.Info.AllowColoring = True
                End If
            End If

        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' Shared by GV_List and View_Eggrafes only; the other detail views keep the default filter
    ''' panel look.
    ''' </summary>
    Private Sub GV_List_CustomDrawFilterPanel(sender As Object, e As DevExpress.XtraGrid.Views.Base.CustomDrawObjectEventArgs) Handles GV_List.CustomDrawFilterPanel, View_Eggrafes.CustomDrawFilterPanel
        ' The filter panel shows only while the list is filtered; these colours make that stand out.
        e.Appearance.BackColor = Color.LightYellow
        e.Appearance.ForeColor = Color.Blue
    End Sub

    Private Sub GV_List_PopupMenuShowing(sender As Object, e As PopupMenuShowingEventArgs) Handles View_Eggrafes.PopupMenuShowing, View_Akoustika.PopupMenuShowing, GV_List.PopupMenuShowing, View_Ekmageia.PopupMenuShowing
        Dim GridView_View As GridView = TryCast(sender, GridView)
        Try
            ' The row menu is rebuilt only for a right-click on a real data cell; negative row
            ' handles, such as group rows, keep the default menu.
            If e.MenuType = DevExpress.XtraGrid.Views.Grid.GridMenuType.Row AndAlso e.HitInfo.Column IsNot Nothing AndAlso e.HitInfo.RowHandle > -1 Then
                ' The default row items are removed, and the check item starts from
                ' Copy_Headers_Enabled so its state carries over between menu openings.
                CType(e.Menu, DXSubMenuItem).Items.Clear()
                CType(e.Menu, DXSubMenuItem).Items.Add(New DXMenuCheckItem("Ενεργοποίηση Κεφαλίδων", Copy_Headers_Enabled, CType(My.Resources.Resources.grid_16x16, Image), AddressOf OnHeaders_Enabled_ItemCheck))
                CType(e.Menu, DXSubMenuItem).Items.Add(New DXMenuItem("Αντιγραφή", AddressOf OnCopy_PainText_ItemClick, CType(My.Resources.Resources.copy_16x16, Image)))
                CType(e.Menu, DXSubMenuItem).Items.Add(New DXMenuItem("Αντιγραφή (Formated)", AddressOf OnCopy_Formated_ItemClick, CType(My.Resources.Resources.copy_16x16, Image)))

                Select Case GridView_View.Name
                    Case "View_Main"
                End Select

            End If

            ' Views are told apart by their Name property, so renaming a view in the designer
            ' drops it out of these cases and leaves its full column menu.
            If e.MenuType = DevExpress.XtraGrid.Views.Grid.GridMenuType.Column Then
                Select Case GridView_View.Name
                    Case "View_Main"
                        e.Menu.Remove(GridStringId.MenuGroupPanelShow)
                        e.Menu.Remove(GridStringId.MenuGroupPanelHide)
                    Case "View_Eggrafes"
                        e.Menu.Remove(GridStringId.MenuGroupPanelFullCollapse)
                        e.Menu.Remove(GridStringId.MenuGroupPanelFullExpand)
                        e.Menu.Remove(GridStringId.MenuFooterSum)
                        e.Menu.Remove(GridStringId.MenuColumnColumnCustomization)
                        e.Menu.Remove(GridStringId.MenuGroupPanelShow)
                        e.Menu.Remove(GridStringId.MenuGroupPanelHide)
                    Case "View_Akoustika"
                        e.Menu.Remove(GridStringId.MenuGroupPanelFullCollapse)
                        e.Menu.Remove(GridStringId.MenuGroupPanelFullExpand)
                        e.Menu.Remove(GridStringId.MenuFooterSum)
                        e.Menu.Remove(GridStringId.MenuColumnColumnCustomization)
                        e.Menu.Remove(GridStringId.MenuGroupPanelShow)
                        e.Menu.Remove(GridStringId.MenuGroupPanelHide)
                    Case "View_Ekmageia"
                        e.Menu.Remove(GridStringId.MenuGroupPanelFullCollapse)
                        e.Menu.Remove(GridStringId.MenuGroupPanelFullExpand)
                        e.Menu.Remove(GridStringId.MenuFooterSum)
                        e.Menu.Remove(GridStringId.MenuColumnColumnCustomization)
                        e.Menu.Remove(GridStringId.MenuGroupPanelShow)
                        e.Menu.Remove(GridStringId.MenuGroupPanelHide)
                End Select

            End If

        Catch ex As Exception

        End Try
    End Sub

    Private Sub GV_List_ShowCustomizationForm(sender As Object, e As EventArgs) Handles View_Eggrafes.ShowCustomizationForm, View_Akoustika.ShowCustomizationForm, GV_List.ShowCustomizationForm, View_Ekmageia.ShowCustomizationForm
        Try
            Dim GridView_View As GridView = TryCast(sender, GridView)
            ' The view caption goes into the title so the user can tell which view's columns are
            ' being managed.
            GridView_View.CustomizationForm.BackColor = Color.LightYellow
            GridView_View.CustomizationForm.Text = "Διαχείριση Στηλών [" & GridView_View.ViewCaption & "]"

        Catch ex As Exception

        End Try
    End Sub

    Private Sub GV_List_CustomDrawFooterCell(sender As Object, e As FooterCellCustomDrawEventArgs) Handles View_Eggrafes.CustomDrawFooterCell, GV_List.CustomDrawFooterCell
        Try
            If Not e.Column.Visible Then Exit Sub
            ' Only footer cells of these field names get the custom look; every other cell is
            ' drawn by the grid as usual.
            If Not {"Κωδ.", "Ποσότητα", "Μερικό Σύνολο", "Φ.Π.Α", "Τελικό Σύνολο"}.Contains(e.Column.FieldName) Then Exit Sub
            e.DefaultDraw()
            ' Inflate(-1, -1) trims one pixel from each side, so bounds of 100x20 at (0,0) become
            ' 98x18 at (1,1), leaving a one-pixel blue frame once the inner rectangle is filled.
            Dim LineRect As Rectangle = e.Bounds : LineRect.Inflate(-1, -1)
            Using NewFont As New System.Drawing.Font("Tahoma", 10, FontStyle.Bold), Back_Brush As New SolidBrush(e.Column.AppearanceHeader.BackColor)
                e.Graphics.FillRectangle(Brushes.Blue, e.Bounds)
                e.Graphics.FillRectangle(Back_Brush, LineRect)
                e.Appearance.Font = NewFont
                e.Appearance.DrawString(e.Cache, e.Info.DisplayText, LineRect)
            End Using
            ' Handled stops the grid from painting the cell again over the custom frame and text.
            e.Handled = True
        Catch ex As Exception
        End Try
    End Sub

    Private Sub GV_List_CustomDrawRowFooterCell(sender As Object, e As FooterCellCustomDrawEventArgs) Handles View_Eggrafes.CustomDrawRowFooterCell, GV_List.CustomDrawRowFooterCell
        Try
            If Not e.Column.Visible Then Exit Sub
            ' Group footer cells follow the same drawing as the view footer but only for the code
            ' column, and with a red frame.
            If Not {"Κωδ."}.Contains(e.Column.FieldName) Then Exit Sub
            e.DefaultDraw()
            Dim LineRect As Rectangle = e.Bounds : LineRect.Inflate(-1, -1)
            Using NewFont As New System.Drawing.Font("Tahoma", 10, FontStyle.Bold), Back_Brush As New SolidBrush(e.Column.AppearanceHeader.BackColor)
                e.Graphics.FillRectangle(Brushes.Red, e.Bounds)
                e.Graphics.FillRectangle(Back_Brush, LineRect)
                e.Appearance.Font = NewFont
                e.Appearance.DrawString(e.Cache, e.Info.DisplayText, LineRect)
            End Using
            e.Handled = True
        Catch ex As Exception
        End Try
    End Sub

    Private Sub GV_List_RowStyle(sender As Object, e As DevExpress.XtraGrid.Views.Grid.RowStyleEventArgs) Handles View_Eggrafes.RowStyle, GV_List.RowStyle
        Dim GridView_View As GridView = TryCast(sender, GridView)
        ' Only the focused row whose detail is expanded is highlighted, gold or yellow by view
        ' name; HighPriority lets this colour win over the focused and selected row appearance.
        If e.RowHandle = GridView_View.FocusedRowHandle And GridView_View.GetMasterRowExpanded(e.RowHandle) = True Then
            Select Case GridView_View.Name
                Case "View_Main"
                    e.Appearance.BackColor = Color.Gold
                Case "View_Eggrafes"
                    e.Appearance.BackColor = Color.Yellow
            End Select
            e.HighPriority = True
        End If
    End Sub

    Private Sub GV_List_DetailTabStyle(sender As Object, e As DevExpress.XtraGrid.Views.Grid.DetailTabStyleEventArgs) Handles View_Eggrafes.DetailTabStyle, GV_List.DetailTabStyle

        Try
            ' Detail tabs are matched by caption text, so an icon appears only when the relation
            ' caption equals one of these strings exactly.
            Select Case e.Caption
                Case "Ανάλυση Ειδών"
                    e.ImageOptions.Image = My.Resources.Resources.boproductgroup_16x16
                Case "Χαρακτηριστικά Ακουστικού"
                    e.ImageOptions.Image = My.Resources.Resources.boproduct_16x16
                Case "Χαρακτηριστικά Εκμαγείου"
                    e.ImageOptions.Image = My.Resources.Resources.ekmageia_typoi_16x16
            End Select

            If e.IsSelected Then
                ' FontStyleDelta adds underline on top of the tab's current font style to mark the
                ' open tab.
                e.Appearance.Header.FontStyleDelta = FontStyle.Underline
            End If

        Catch ex As Exception

        End Try

    End Sub

    Private Sub GV_List_CustomColumnDisplayText(sender As Object, e As CustomColumnDisplayTextEventArgs) Handles GV_List.CustomColumnDisplayText

        Try
            ' Only the two code columns are touched, and null values are left as they are.
            If Not {"Κωδ. Πελάτη", "Κωδ. Elledor"}.Contains(e.Column.FieldName) Then Exit Sub
            If e.Value Is Nothing Then Exit Sub

            Select Case e.Column.FieldName
                Case "Κωδ. Πελάτη", "Κωδ. Elledor"
                    Dim TMP_Str As String = e.Value.ToString
                    Select Case TMP_Str
                        ' A stored -1 displays as an empty cell, while other values keep their
                        ' text: -1 shows blank, 15 shows 15.
                        Case "-1"
                            e.DisplayText = ""
                    End Select
            End Select
        Catch ex As Exception

        End Try

    End Sub

    Private Sub GV_List_DoubleClick(sender As Object, e As EventArgs) Handles GV_List.DoubleClick
        Try
            ' The double-click arguments carry the mouse position; the hit test lets only clicks
            ' on a row or cell open the edit form, not clicks on headers or empty space.
            Dim DXMouseEventArgs As DXMouseEventArgs = TryCast(e, DXMouseEventArgs)
            Dim ViewInfo As DevExpress.XtraGrid.Views.Grid.ViewInfo.GridHitInfo = TryCast(sender, GridView).CalcHitInfo(DXMouseEventArgs.Location)
            If ViewInfo.InRow OrElse ViewInfo.InRowCell Then
                Fr_Edit_Record_GV_List()
            End If
        Catch ex As Exception

        End Try
    End Sub

    Private Sub GV_List_CustomUnboundColumnData(sender As Object, e As DevExpress.XtraGrid.Views.Base.CustomColumnDataEventArgs) Handles View_Ekmageia.CustomUnboundColumnData
        ' Εικόνα is an unbound column, so its value is supplied here whenever the grid asks for
        ' data; set requests are ignored.
        If {"Εικόνα"}.Contains(e.Column.FieldName) = True Then
            If e.IsGetData Then
                Try
                    ' The picture code is read from the underlying list row by ListSourceRowIndex,
                    ' so sorting and filtering in the view do not change which row is read.
                    Dim TMP_Str As String = TryCast(sender, BandedGridView).GetListSourceRowCellValue(e.ListSourceRowIndex, "Κωδ. Εικόνας").ToString
                    ' Non-numeric codes leave the cell empty without a lookup.
                    If Not IsNumeric(TMP_Str) Then Exit Sub
                    ' Each code string is loaded from the gallery at most once and its Image is
                    ' reused for every row with that code; a Nothing stream is not cached, so that
                    ' code is looked up again on the next request.
                    If Not Dic_Images.ContainsKey(TMP_Str) Then
                        Dim TMP_Stream As MemoryStream = Load_Image_From_Gallery(CType(TMP_Str, Integer))
                        If TMP_Stream IsNot Nothing Then Dic_Images.Add(TMP_Str, Image.FromStream(TMP_Stream))
                    End If
                    If Dic_Images.ContainsKey(TMP_Str) Then e.Value = Dic_Images.Item(TMP_Str)
                Catch ex As Exception
                    ' Load or decode errors are shown per cell request, naming this handler in the
                    ' message.
                    XtraMessageBox.Show(Me, "Μη Αναμενόμενο Σφάλμα (GV_List_CustomUnboundColumnData): " & vbCrLf & ex.Message, "Μήνυμα Σφάλματος", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                End Try
            End If
        End If
    End Sub

    Private Sub OnHeaders_Enabled_ItemCheck(sender As Object, e As EventArgs)

        ' The flag keeps the menu's check state, while the header option itself is set on GV_List
        ' only.
        If TryCast(sender, DevExpress.Utils.Menu.DXMenuCheckItem).Checked Then
            Copy_Headers_Enabled = True
            GV_List.OptionsClipboard.CopyColumnHeaders = DefaultBoolean.True
        Else
            Copy_Headers_Enabled = False
            GV_List.OptionsClipboard.CopyColumnHeaders = DefaultBoolean.False
        End If

    End Sub

    Private Sub OnCopy_PainText_ItemClick(sender As Object, e As EventArgs)
        Try
            ' The copy acts on whichever view holds focus in Grid_List, which may be a detail view
            ' rather than GV_List.
            Dim Item_View As GridView = TryCast(Grid_List.FocusedView, GridView)
            ' Both copy commands share the view's ClipboardMode option, so each sets its mode
            ' right before copying.
            Item_View.OptionsClipboard.ClipboardMode = ClipboardMode.PlainText
            Item_View.CopyToClipboard()

        Catch ex As Exception
            XtraMessageBox.Show(Me, "Μη Αναμενόμενο Σφάλμα (OnCopy_PainText_ItemClick)." & vbCrLf & "Σφάλμα: " & ex.Message & " " & If(ex.InnerException IsNot Nothing, ex.InnerException.ToString, ""), "Μήνυμα Σφάλματος", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

    Private Sub OnCopy_Formated_ItemClick(sender As Object, e As EventArgs)
        Try
            Dim Item_View As GridView = TryCast(Grid_List.FocusedView, GridView)
            ' Formatted mode copies the cells as they look in the view, unlike the plain-text
            ' command above.
            Item_View.OptionsClipboard.ClipboardMode = ClipboardMode.Formatted
            Item_View.CopyToClipboard()

        Catch ex As Exception
            XtraMessageBox.Show(Me, "Μη Αναμενόμενο Σφάλμα (OnCopy_Formated_ItemClick)." & vbCrLf & "Σφάλμα: " & ex.Message & " " & If(ex.InnerException IsNot Nothing, ex.InnerException.ToString, ""), "Μήνυμα Σφάλματος", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

    ''' <summary>
    ''' These wrappers adapt the menu callback signature so menu items and ribbon buttons share one
    ''' add, edit or remove path.
    ''' </summary>
    Private Sub On_add_GV_List(sender As Object, e As System.EventArgs)
        Fr_Add_Record_GV_List()
    End Sub

    Private Sub On_Edit_GV_List(sender As Object, e As System.EventArgs)
        Fr_Edit_Record_GV_List()
    End Sub

    Private Sub On_Remove_GV_List(sender As Object, e As System.EventArgs)
        Fr_Remove_Record_GV_List()
    End Sub

    Private Sub BTN_Add_Record_ItemClick(sender As Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles BTN_Add_Record.ItemClick
        Fr_Add_Record_GV_List()
    End Sub

#End Region


#Region "Function"


    Private Sub Fr_Add_Record_GV_List()
        Try

            ' Do_Edit must be cleared before ShowDialog so the shared dialog opens in add mode.
            Astheneis_Add_Edit.Do_Edit = False

            If Astheneis_Add_Edit.ShowDialog = DialogResult.OK Then
                ' A positive Last_Inserted_ID is taken as proof a record was stored; otherwise the
                ' list is left alone.
                If Astheneis_Add_Edit.Last_Inserted_ID > 0 Then

                    Dim TMP_New_ID As Integer = Astheneis_Add_Edit.Last_Inserted_ID
                    Dim TMP_Focused_RowHandle As Integer = -1

                    ' The loop after this call reads View_Main_Edited_Rows, so the search must
                    ' leave the new record's rows in that table first.
                    Fr_Search_After_Add_Edit_GV_List(TMP_New_ID)
                    For Each Found_Row As DataRow In TMP_DataSet.Tables("View_Main_Edited_Rows").Rows
                        ' ImportRow copies each found row into the bound View_Main table, so the
                        ' new record appears without reloading the whole list.
                        TMP_DataSet.Tables("View_Main").ImportRow(Found_Row)
                    Next

                    ' The new record is found by matching the Κωδ. column's display text to the
                    ' new ID, searching from row handle 0; if no row matches, the handle is not
                    ' positive and focus stays where it was.
                    TMP_Focused_RowHandle = GV_List.LocateByDisplayText(0, GV_List.Columns("Κωδ."), TMP_New_ID.ToString)

                    If TMP_Focused_RowHandle > 0 Then
                        GV_List.ClearSelection()
                        GV_List.SelectRow(TMP_Focused_RowHandle)
                        GV_List.FocusedRowHandle = TMP_Focused_RowHandle
                    End If
                End If

            End If

        Catch ex As Exception
            XtraMessageBox.Show(Me, "Μη Αναμενόμενο Σφάλμα (Fr_Add_Record_GV_List)." & vbCrLf & "Σφάλμα:  " & ex.Message & " " & If(ex.InnerException IsNot Nothing, ex.InnerException.ToString, ""), "Μήνυμα Σφάλματος", MessageBoxButtons.OK, MessageBoxIcon.Error)
        Finally
            ' The dialog is disposed on every path, including cancel and errors, so each call
            ' works with a fresh form state.
            Astheneis_Add_Edit.Dispose()
        End Try
    End Sub

#End Region

End Class
