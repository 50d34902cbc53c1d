' Handles the events of a form that lists records in the banded grid view GV_List inside
' Grid_List, together with its ribbon. Ribbon buttons rename the row filter selected in
' LUE_Row_Filter, add records, and export the grid to XLSX, DOCX or PDF through a save dialog that
' offers to open the file afterwards. Custom-draw and style handlers colour headers in the
' customization form, the filter panel, the footers and rows by their "Τύπος" value. A row context
' menu offers copying and record actions that lead to the Fr_Add, Fr_Edit and Fr_Remove record
' routines. Copy_Headers_Enabled keeps the copy-with-headers choice between menu openings.
Imports DevExpress.XtraBars
Imports DevExpress.XtraEditors
Imports DevExpress.XtraGrid
Imports DevExpress.XtraGrid.Columns
Imports DevExpress.XtraGrid.Views.BandedGrid
Imports DevExpress.XtraGrid.Views.Base
Imports DevExpress.XtraGrid.Views.Grid
Imports DevExpress.XtraGrid.Views.Grid.ViewInfo

Partial Public Class Doctors_Economics
    Inherits DevExpress.XtraEditors.XtraForm

    Private Sub BTN_Rename_Filter_ItemClick(sender As Object, e As ItemClickEventArgs) Handles BTN_Rename_Filter.ItemClick
        Try
            ' A Nothing value or "-1" in the lookup counts as no filter chosen, and nothing is
            ' renamed.
            If LUE_Row_Filter.EditValue Is Nothing OrElse LUE_Row_Filter.EditValue.ToString = "-1" Then
                XtraMessageBox.Show(Me, "Δεν έχετε επιλέξει φίλτρο.", "Μήνυμα Σφάλματος", MessageBoxButtons.OK, MessageBoxIcon.Error)
                Exit Sub
            End If

            ' The key is read before the dialog and the reload, because Fr_Load_Row_Filters
            ' rebuilds the lookup and the same row must be selected again afterwards.
            Dim SelectedLayoutID As String = LUE_Row_Filter.EditValue.ToString

            ' The TextEdit becomes the editor of the input box, so the typed name is what
            ' XtraInputBox.Show returns.
            Dim _TextBox As New TextEdit
            Dim _Args As New XtraInputBoxArgs
            _Args.Caption = "Μετονομασία Φίλτρου"
            _Args.Prompt = "Νέο Όνομα Φίλτρου:"
            _Args.Editor = _TextBox
            _Args.DefaultButtonIndex = 0

            Dim result = XtraInputBox.Show(_Args)
            ' If the box is dismissed with no value, Show returns Nothing and no update runs.
            If result IsNot Nothing Then
                ' The text goes through String_Limit with 50 and then through
                ' MySqlHelper.EscapeString, which escapes quotes and backslashes so the name can
                ' sit inside the quoted SQL literal.
                result = String_Limit(result.ToString, 50)
                DATABASE_UPDATE("UPDATE [DEM_DB].m0_settings_layout_filters SET Name = '" & MySql.Data.MySqlClient.MySqlHelper.EscapeString(result.ToString) & "' WHERE nr01 = '" & SelectedLayoutID & "'")
                Fr_Load_Row_Filters()
                ' The saved key is selected again as a ULong, so SelectedLayoutID must parse as a
                ' non-negative integer; otherwise CULng throws and the Catch shows the error.
                LUE_Row_Filter.EditValue = CULng(SelectedLayoutID)
                XtraMessageBox.Show(Me, "Ολοκληρώθηκε η μετονομασία του επιλεγμένου φίλτρου.", "Μήνυμα Ενημέρωσης", MessageBoxButtons.OK, MessageBoxIcon.Information)
            End If
        Catch ex As Exception
            XtraMessageBox.Show("Μη Αναμενόμενο Σφάλμα (BTN_Rename_Filter_ItemClick)." & vbNewLine & "Σφάλμα: " & ex.Message & " " & If(ex.InnerException IsNot Nothing, ex.InnerException.ToString(), ""), "Μήνυμα Σφάλματος", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

    Private Sub BTN_Export_XLS_ItemClick(sender As Object, e As ItemClickEventArgs) Handles BTN_Export_XLSX.ItemClick
        Try
            ' A view with no DataSource has nothing to export, so the user gets a notice and no
            ' file dialog opens.
            If GV_List.DataSource Is Nothing Then
                XtraMessageBox.Show(Me, "Η λίστα είναι άδεια.", "Μήνυμα Ενημέρωσης", MessageBoxButtons.OK, MessageBoxIcon.Information)
                Exit Sub
            End If

            Dim _Message As New MessageControl
            ' More than one view in Grid_List means detail views exist. The MessageControl dialog
            ' then asks how to export, and Cancel aborts the whole export.
            If Grid_List.Views.Count > 1 Then
                Dim _LookUser As New DevExpress.LookAndFeel.UserLookAndFeel(Me)
                _LookUser.SetSkinStyle(DevExpress.LookAndFeel.SkinStyle.Bezier)

                Dim _Res As DialogResult = DevExpress.XtraEditors.XtraDialog.Show(_LookUser, _Message, "Εντοπίστηκαν Θυγατρικές Λίστες", MessageBoxButtons.OKCancel)

                If _Res <> Windows.Forms.DialogResult.OK Then Exit Sub
            End If

            Dim _SaveFileDialog As New XtraSaveFileDialog
            _SaveFileDialog.Filter = "Excel Documents (.xlsx)|*.xlsx"
            _SaveFileDialog.Title = "Αποθήκευση Αρχείου"
            _SaveFileDialog.InitialDirectory = Environment.GetFolderPath(Environment.SpecialFolder.Desktop)
            If _SaveFileDialog.ShowDialog = DialogResult.OK Then
                Dim _Options As New DevExpress.XtraPrinting.XlsxExportOptions
                _Options.SheetName = "Δεδομένα Λίστας"

                ' RDG_Value "1" selects data-aware export and any other value selects WYSIWYG.
                ' When there are no child views, the dialog is never shown and the control's
                ' initial RDG_Value decides the type.
                If _Message.RDG_Value = "1" Then
                    ' ExportSettings.DefaultExportType is a process-wide static, so the chosen
                    ' type stays in force for later exports until it is set again.
                    DevExpress.Export.ExportSettings.DefaultExportType = DevExpress.Export.ExportType.DataAware
                Else
                    DevExpress.Export.ExportSettings.DefaultExportType = DevExpress.Export.ExportType.WYSIWYG
                End If

                ' The export runs through the grid control rather than GV_List, so the XLSX comes
                ' from the control's main view, and in data-aware mode it can include detail data.
                Grid_List.ExportToXlsx(_SaveFileDialog.FileName, _Options)
                ' The open prompt appears only if the file is really on disk afterwards. The path
                ' is wrapped in quote characters so Process.Start opens a path with spaces in its
                ' associated application.
                If Check_File_Exists(_SaveFileDialog.FileName) Then
                    If XtraMessageBox.Show("Επιτυχής εξαγωγή δεδομένων." & vbNewLine & "Θέλετε να ανοίξετε το αρχείο ?",
                                           "Μήνυμα Επιβεβαίωσης",
                                           MessageBoxButtons.YesNo,
                                           MessageBoxIcon.Question) = Windows.Forms.DialogResult.Yes Then Process.Start(Chr(34) & _SaveFileDialog.FileName & Chr(34))
                End If
            End If
        Catch ex As Exception
            XtraMessageBox.Show("Σφάλμα κατά την εξαγωγή δεδομένων." & vbNewLine & vbNewLine &
                                "Σφάλμα: " & ex.Message, "Μήνυμα Σφάλματος", MessageBoxButtons.OK, MessageBoxIcon.Warning)
        End Try
    End Sub

    Private Sub BTN_Export_DOCX_ItemClick(sender As Object, e As ItemClickEventArgs) Handles BTN_Export_DOCX.ItemClick
        Try
            If GV_List.DataSource Is Nothing Then
                XtraMessageBox.Show(Me, "Η λίστα είναι άδεια.", "Μήνυμα Ενημέρωσης", MessageBoxButtons.OK, MessageBoxIcon.Information)
                Exit Sub
            End If

            Dim _SaveFileDialog As New XtraSaveFileDialog
            _SaveFileDialog.Filter = "Word Documents (.docx)|*.docx"
            _SaveFileDialog.Title = "Αποθήκευση Αρχείου"
            _SaveFileDialog.InitialDirectory = Environment.GetFolderPath(Environment.SpecialFolder.Desktop)
            If _SaveFileDialog.ShowDialog = DialogResult.OK Then
                Dim _Options As New DevExpress.XtraPrinting.DocxExportOptions
                ' SingleFile writes the whole grid as one continuous document, and KeepRowHeight
                ' keeps the grid's row heights in the Word table.
                _Options.ExportMode = DevExpress.XtraPrinting.DocxExportMode.SingleFile
                _Options.KeepRowHeight = True

                GV_List.ExportToDocx(_SaveFileDialog.FileName, _Options)

                If Check_File_Exists(_SaveFileDialog.FileName) Then
                    If XtraMessageBox.Show(Me, "Επιτυχής εξαγωγή δεδομένων." & vbNewLine & "Θέλετε να ανοίξετε το αρχείο ?",
                                           "Μήνυμα Επιβεβαίωσης",
                                           MessageBoxButtons.YesNo,
                                           MessageBoxIcon.Question) = Windows.Forms.DialogResult.Yes Then Process.Start(Chr(34) & _SaveFileDialog.FileName & Chr(34))
                End If
            End If
        Catch ex As Exception
            XtraMessageBox.Show(Me, "Σφάλμα κατά την εξαγωγή δεδομένων." & vbNewLine & vbNewLine &
                                "Σφάλμα: " & ex.Message, "Μήνυμα Σφάλματος", MessageBoxButtons.OK, MessageBoxIcon.Warning)
        End Try
    End Sub

    Private Sub BTN_Export_PDF_ItemClick(sender As Object, e As ItemClickEventArgs) Handles BTN_Export_PDF.ItemClick
        Try
            If GV_List.DataSource Is Nothing Then
                XtraMessageBox.Show(Me, "Η λίστα είναι άδεια.", "Μήνυμα Ενημέρωσης", MessageBoxButtons.OK, MessageBoxIcon.Information)
                Exit Sub
            End If

            Dim _SaveFileDialog As New XtraSaveFileDialog
            _SaveFileDialog.Filter = "PDF Documents (.pdf)|*.pdf"
            _SaveFileDialog.Title = "Αποθήκευση Αρχείου"
            _SaveFileDialog.InitialDirectory = Environment.GetFolderPath(Environment.SpecialFolder.Desktop)
            If _SaveFileDialog.ShowDialog = DialogResult.OK Then
                ' The PDF uses the exporter's default options, unlike the XLSX and DOCX paths,
                ' which set options explicitly.
                GV_List.ExportToPdf(_SaveFileDialog.FileName)

                If Check_File_Exists(_SaveFileDialog.FileName) Then
                    If XtraMessageBox.Show(Me, "Επιτυχής εξαγωγή δεδομένων." & vbNewLine & "Θέλετε να ανοίξετε το αρχείο ?",
                                           "Μήνυμα Επιβεβαίωσης",
                                           MessageBoxButtons.YesNo,
                                           MessageBoxIcon.Question) = Windows.Forms.DialogResult.Yes Then Process.Start(Chr(34) & _SaveFileDialog.FileName & Chr(34))
                End If
            End If
        Catch ex As Exception
            XtraMessageBox.Show(Me, "Σφάλμα κατά την εξαγωγή δεδομένων." & vbNewLine & vbNewLine &
                                "Σφάλμα: " & ex.Message, "Μήνυμα Σφάλματος", MessageBoxButtons.OK, MessageBoxIcon.Warning)
        End Try
    End Sub

    Private Sub RibbonControl1_ShowCustomizationMenu(sender As Object, e As DevExpress.XtraBars.Ribbon.RibbonCustomizationMenuEventArgs) Handles RibbonControl1.ShowCustomizationMenu
        Try
            ' Only the Quick Access Toolbar's customization menu is changed; menus for other
            ' ribbon areas stay as they are.
            If e.HitInfo.HitTest = DevExpress.XtraBars.Ribbon.ViewInfo.RibbonHitTest.Toolbar Then
                For Each link As BarItemLink In e.CustomizationMenu.ItemLinks
                    ' Items are matched by the caption from the active BarLocalizer, so the "show
                    ' above ribbon" entry is hidden in any UI language. Every other entry stays
                    ' visible.
                    link.Visible = link.Caption <> DevExpress.XtraBars.Localization.BarLocalizer.Active.GetLocalizedString(DevExpress.XtraBars.Localization.BarString.RibbonCustomizationMenu_ShowAboveRibbonText)
                Next
            End If
        Catch ex As Exception

        End Try
    End Sub

    Private Sub GV_List_CustomDrawBandHeader(sender As Object, e As DevExpress.XtraGrid.Views.BandedGrid.BandHeaderCustomDrawEventArgs) Handles GV_List.CustomDrawBandHeader
        Try
            ' The change applies only to band headers drawn in the customization form. Those
            ' headers then use their band's own header colour, and an empty colour leaves the skin
            ' painting alone.
            If e.Info.CustomizationForm AndAlso (e.Band IsNot Nothing And e.Band.AppearanceHeader.BackColor <> Color.Empty) Then
                e.Appearance.BackColor = e.Band.AppearanceHeader.BackColor
                ' AllowColoring lets the appearance colour draw over the skin, which would
                ' otherwise ignore it.
                e.Info.AllowColoring = True
            End If
        Catch ex As Exception

        End Try
    End Sub

    Private Sub GV_List_CustomDrawColumnHeader(sender As Object, e As DevExpress.XtraGrid.Views.Grid.ColumnHeaderCustomDrawEventArgs) Handles GV_List.CustomDrawColumnHeader
        Try
            ' Column headers shown in the customization form get the same treatment as band
            ' headers, so hidden columns keep their colour there.
            If e.Info.CustomizationForm AndAlso (e.Column IsNot Nothing And e.Column.AppearanceHeader.BackColor <> Color.Empty) Then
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

    Private Sub GV_List_PopupMenuShowing(sender As Object, e As DevExpress.XtraGrid.Views.Grid.PopupMenuShowingEventArgs) Handles GV_List.PopupMenuShowing
        ' The sender is used instead of GV_List, so the view's Name can choose the menu items when
        ' the event comes from a view named "View_Main".
        Dim _GridView As DevExpress.XtraGrid.Views.Grid.GridView = TryCast(sender, DevExpress.XtraGrid.Views.Grid.GridView)
        Try
            If e.MenuType = DevExpress.XtraGrid.Views.Grid.GridMenuType.Row Then
                ' Negative handles mean group or other special rows, so the custom menu replaces
                ' the default one only on a data cell.
                If e.HitInfo.Column IsNot Nothing AndAlso e.HitInfo.RowHandle > -1 Then
                    e.Menu.Items.Clear()

                    ' The check item starts from Copy_Headers_Enabled, so each new menu shows the
                    ' choice last made in OnHeaders_Enabled_ItemCheck.
                    Dim _MenuCheckItem_Headers As New DevExpress.Utils.Menu.DXMenuCheckItem("Ενεργοποίηση Κεφαλίδων", Copy_Headers_Enabled, My.Resources.grid_16x16, AddressOf OnHeaders_Enabled_ItemCheck)
                    Dim _MenuItem_Copy As New DevExpress.Utils.Menu.DXMenuItem("Αντιγραφή", AddressOf OnCopy_PainText_ItemClick, My.Resources.copy_16x16)
                    Dim _MenuItem_Copy_Formated As New DevExpress.Utils.Menu.DXMenuItem("Αντιγραφή (Formated)", AddressOf OnCopy_Formated_ItemClick, My.Resources.copy_16x16)
                    Dim _MenuItem_Add_Row As New DevExpress.Utils.Menu.DXMenuItem("Προσθήκη Κίνησης", AddressOf On_add_GV_List, My.Resources.add_16x16)
                    Dim _MenuItem_Edit_Row As New DevExpress.Utils.Menu.DXMenuItem("Διαχείριση Κίνησης", AddressOf On_Edit_GV_List, My.Resources.edit_16x16)
                    Dim _MenuItem_Remove_Row As New DevExpress.Utils.Menu.DXMenuItem("Διαγραφή Κίνησης", AddressOf On_Remove_GV_List, My.Resources.remove_16x16)
                    ' BeginGroup draws a separator between the copy items and the record actions.
                    _MenuItem_Add_Row.BeginGroup = True

                    e.Menu.Items.Add(_MenuCheckItem_Headers)
                    e.Menu.Items.Add(_MenuItem_Copy)
                    e.Menu.Items.Add(_MenuItem_Copy_Formated)

                    ' Only "View_Main" gets add, edit and remove; other views get only the header
                    ' toggle and the two copy items.
                    Select Case _GridView.Name.ToString
                        Case "View_Main"
                            e.Menu.Items.Add(_MenuItem_Add_Row)
                            e.Menu.Items.Add(_MenuItem_Edit_Row)
                            e.Menu.Items.Add(_MenuItem_Remove_Row)
                        Case Else
                    End Select
                End If
            End If
            ' In "View_Main" the column header menu loses its sort, group and filter entries, so
            ' users cannot re-sort, group or filter from there.
            If e.MenuType = DevExpress.XtraGrid.Views.Grid.GridMenuType.Column Then
                Select Case _GridView.Name.ToString
                    Case "View_Main"
                        e.Menu.Remove(DevExpress.XtraGrid.Localization.GridStringId.MenuColumnSortDescending)
                        e.Menu.Remove(DevExpress.XtraGrid.Localization.GridStringId.MenuColumnSortAscending)
                        e.Menu.Remove(DevExpress.XtraGrid.Localization.GridStringId.MenuColumnClearSorting)
                        e.Menu.Remove(DevExpress.XtraGrid.Localization.GridStringId.MenuColumnGroup)
                        e.Menu.Remove(DevExpress.XtraGrid.Localization.GridStringId.MenuColumnRemoveGroup)
                        e.Menu.Remove(DevExpress.XtraGrid.Localization.GridStringId.MenuColumnFilter)
                    Case Else
                End Select
            End If
        Catch ex As Exception

        End Try
    End Sub

    Private Sub GV_List_ShowCustomizationForm(sender As Object, e As EventArgs) Handles GV_List.ShowCustomizationForm
        ' The customization form is treated as an XtraForm to set its colour and title each time
        ' it opens.
        CType(GV_List.CustomizationForm, DevExpress.XtraEditors.XtraForm).BackColor = System.Drawing.Color.LightYellow
        CType(GV_List.CustomizationForm, DevExpress.XtraEditors.XtraForm).Text = "Διαχείριση Στηλών"
    End Sub

    Private Sub GV_List_Analytikh_CustomDrawFooterCell(sender As Object, e As DevExpress.XtraGrid.Views.Grid.FooterCellCustomDrawEventArgs) Handles GV_List.CustomDrawFooterCell
        Try
            ' Hidden columns and any field other than the three listed keep the grid's normal
            ' footer drawing.
            If Not e.Column.Visible Then Exit Sub

            Dim _Visible_Cols() As String = {"Κωδ.", "Χρέωση", "Πίστωση"}
            If Not _Visible_Cols.Contains(e.Column.FieldName) Then Exit Sub

            ' DefaultDraw paints the standard cell first. The fills then cover it, leaving a
            ' one-pixel blue frame: for 100x20 bounds, the inner area after Inflate(-1, -1) is
            ' 98x18 at offset 1,1 and is filled with the column's header colour.
            e.DefaultDraw()
            Dim r As Rectangle = e.Bounds
            r.Inflate(-1, -1)
            Using fnt As Font = New Font("Tahoma", 10, FontStyle.Bold)

                e.Graphics.FillRectangle(Brushes.Blue, e.Bounds)
                e.Graphics.FillRectangle(e.Cache.GetSolidBrush(e.Column.AppearanceHeader.BackColor), r)

                ' The display text is redrawn in bold Tahoma 10 inside the inner area. The font is
                ' disposed when the Using block ends.
                e.Appearance.Font = fnt
                e.Appearance.DrawString(e.Cache, e.Info.DisplayText, r)
            End Using

            ' Handled stops the grid from painting the cell again over the custom drawing.
            e.Handled = True
        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' Group row footers use the same drawing as the view footer, but with a red frame, so the two
    ''' footer levels look different.
    ''' </summary>
    Private Sub GV_List_CustomDrawRowFooterCell(sender As Object, e As DevExpress.XtraGrid.Views.Grid.FooterCellCustomDrawEventArgs) Handles GV_List.CustomDrawRowFooterCell
        Try
            If Not e.Column.Visible Then Exit Sub

            Dim _Visible_Cols() As String = {"Κωδ.", "Χρέωση", "Πίστωση"}
            If Not _Visible_Cols.Contains(e.Column.FieldName) Then Exit Sub

            e.DefaultDraw()
            Dim r As Rectangle = e.Bounds
            r.Inflate(-1, -1)
            Using fnt As Font = New Font("Tahoma", 10, FontStyle.Bold)

                e.Graphics.FillRectangle(Brushes.Red, e.Bounds)
                e.Graphics.FillRectangle(e.Cache.GetSolidBrush(e.Column.AppearanceHeader.BackColor), r)

                e.Appearance.Font = fnt
                e.Appearance.DrawString(e.Cache, e.Info.DisplayText, r)
            End Using

            e.Handled = True
        Catch ex As Exception

        End Try
    End Sub

    Private Sub GV_List_RowStyle(sender As Object, e As DevExpress.XtraGrid.Views.Grid.RowStyleEventArgs) Handles GV_List.RowStyle
        Try
            ' Negative handles are group and other special rows, which have no "Τύπος" value to
            ' read.
            If e.RowHandle < 0 Then Exit Sub

            ' "Γνωμάτευση" rows are shown light yellow and "Ακουστικό" rows pink; any other type
            ' keeps the default row look.
            Select Case GV_List.GetRowCellValue(e.RowHandle, "Τύπος").ToString
                Case "Γνωμάτευση"
                    e.Appearance.BackColor = Color.LightYellow
                Case "Ακουστικό"
                    e.Appearance.BackColor = Color.Pink
            End Select
        Catch ex As Exception

        End Try
    End Sub

    Private Sub GV_List_Analytikh_ColumnFilterChanged(sender As Object, e As EventArgs) Handles GV_List.ColumnFilterChanged
        ' The footer texts are rebuilt every time a column filter is added, changed or cleared.
        Fr_Updates_Footer_Texts()
    End Sub

    Private Sub GV_List_DoubleClick(sender As Object, e As EventArgs) Handles GV_List.DoubleClick
        Try
            ' The mouse position comes from DXMouseEventArgs and is hit-tested, so double-clicks
            ' on headers, footers or empty space are ignored.
            Dim _ArgsCast As DevExpress.Utils.DXMouseEventArgs = TryCast(e, DevExpress.Utils.DXMouseEventArgs)
            Dim _Grid As GridView = TryCast(sender, GridView)
            Dim _Hit As GridHitInfo = _Grid.CalcHitInfo(_ArgsCast.Location)

            If _Hit.InRow OrElse _Hit.InRowCell Then
                Fr_Edit_Record_GV_List()
            End If
        Catch ex As Exception

        End Try
    End Sub

    Private Sub OnHeaders_Enabled_ItemCheck(sender As Object, e As EventArgs)
        ' The menu item's Checked state is copied into Copy_Headers_Enabled, which seeds the next
        ' menu, and into CopyColumnHeaders, which decides whether header names go with copied
        ' rows.
        If TryCast(sender, DevExpress.Utils.Menu.DXMenuCheckItem).Checked Then
            Copy_Headers_Enabled = True
            GV_List.OptionsClipboard.CopyColumnHeaders = DevExpress.Utils.DefaultBoolean.True
        Else
            Copy_Headers_Enabled = False
            GV_List.OptionsClipboard.CopyColumnHeaders = DevExpress.Utils.DefaultBoolean.False
        End If
    End Sub

    Private Sub OnCopy_PainText_ItemClick(sender As Object, e As EventArgs)
        Try
            Dim _GridView As DevExpress.XtraGrid.Views.Grid.GridView
            ' FocusedView is copied rather than GV_List, so a focused detail view copies its own
            ' selection.
            _GridView = TryCast(Grid_List.FocusedView, DevExpress.XtraGrid.Views.Grid.GridView)

            ' ClipboardMode is set just before each copy because the plain and formatted commands
            ' share the same option, and the last mode used stays set.
            _GridView.OptionsClipboard.ClipboardMode = DevExpress.Export.ClipboardMode.PlainText
            _GridView.CopyToClipboard()
        Catch ex As Exception
            XtraMessageBox.Show(Me, "Μη Αναμενόμενο Σφάλμα (OnCopy_PainText_ItemClick)." & vbNewLine &
                                "Σφάλμα: " & ex.Message & " " & If(ex.InnerException IsNot Nothing, ex.InnerException.ToString, ""), "Μήνυμα Σφάλματος", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

    Private Sub OnCopy_Formated_ItemClick(sender As Object, e As EventArgs)
        Try
            Dim _GridView As DevExpress.XtraGrid.Views.Grid.GridView
            _GridView = TryCast(Grid_List.FocusedView, DevExpress.XtraGrid.Views.Grid.GridView)

            ' Formatted mode puts the copied cells on the clipboard with their grid formatting,
            ' alongside plain text.
            _GridView.OptionsClipboard.ClipboardMode = DevExpress.Export.ClipboardMode.Formatted
            _GridView.CopyToClipboard()
        Catch ex As Exception
            XtraMessageBox.Show(Me, "Μη Αναμενόμενο Σφάλμα (OnCopy_Formated_ItemClick)." & vbNewLine &
                                "Σφάλμα: " & ex.Message & " " & If(ex.InnerException IsNot Nothing, ex.InnerException.ToString, ""), "Μήνυμα Σφάλματος", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

    ''' <summary>
    ''' Adapts the menu item's click signature to the parameterless add routine; the edit and remove
    ''' adapters below do the same.
    ''' </summary>
    Private Sub On_add_GV_List(sender As Object, e As EventArgs)
        Fr_Add_Record_GV_List()
    End Sub

    Private Sub On_Edit_GV_List(sender As Object, e As EventArgs)
        Fr_Edit_Record_GV_List()
    End Sub

    Private Sub On_Remove_GV_List(sender As Object, e As EventArgs)
        Fr_Remove_Record_GV_List()
    End Sub

    ''' <summary>
    ''' The ribbon add button takes the same path as the row menu's add item.
    ''' </summary>
    Private Sub BTN_Add_Record_ItemClick(sender As Object, e As ItemClickEventArgs) Handles BTN_Add_Record.ItemClick
        Fr_Add_Record_GV_List()
    End Sub

End Class
