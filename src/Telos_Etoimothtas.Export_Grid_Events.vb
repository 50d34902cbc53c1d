' Provides the form's grid event handlers. It exports the list to XLSX, DOCX or PDF, renames the
' selected saved row filter in the database, and replaces the grid's row context menu with copy
' commands. It also repaints headers and footers, and turns checked group and customer choices
' into lookup tables and summary strings. Every export handler first requires GV_List.DataSource,
' then asks for a file path and checks the written file with Check_File_Exists before offering to
' open it. The customer popup works in two stages: ConvertCheckValue maps stored "T"/"F" values to
' check states, and leaving the popup collects the checked rows into Popup_Pelates.
Imports DevExpress.Export
Imports DevExpress.Utils
Imports DevExpress.Utils.Menu
Imports DevExpress.XtraEditors
Imports DevExpress.XtraGrid.Localization
Imports DevExpress.XtraGrid.Menu
Imports DevExpress.XtraGrid.Views.BandedGrid
Imports DevExpress.XtraGrid.Views.Grid
Imports System.Drawing.Drawing2D

Partial Public Class Telos_Etoimothtas
    Inherits DevExpress.XtraEditors.XtraForm

    ''' <summary>
    ''' A single shared, read-only Font is created once for all instances. Both footer draw handlers
    ''' assign it, so no new Font is built on every paint.
    ''' </summary>
    Private Shared ReadOnly Footer_Font As Font = New Font("Tahoma", 10.0F, FontStyle.Bold)

    ''' <summary>
    ''' Renames the selected filter in four steps: prompt for a name, limit it to 50 characters
    ''' through String_Limit, escape it, then UPDATE the row by nr01. Fr_Load_Row_Filters then runs,
    ''' and the same id is selected again.
    ''' </summary>
    Private Sub BTN_Rename_Filter_ItemClick(sender As Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles BTN_Rename_Filter.ItemClick
        Try
            Dim _Val As Object
            Dim Edit As DevExpress.XtraEditors.TextEdit
            Dim Args As DevExpress.XtraEditors.XtraInputBoxArgs
            Dim QueryString As String
            Dim SelectedFilterNR01 As String
            ' The value "-1" counts as no selection, the same as Nothing, so no dialog is shown
            ' for it.
            If LUE_Row_Filter.EditValue Is Nothing OrElse LUE_Row_Filter.EditValue.ToString() = "-1" Then
                DevExpress.XtraEditors.XtraMessageBox.Show(Me, "Δεν έχετε επιλέξει φίλτρο.", "Μήνυμα Σφάλματος", MessageBoxButtons.OK, MessageBoxIcon.Error)
                Exit Sub
            End If
            ' The id is captured before the dialog and the reload. That way the UPDATE and the
            ' later reselection both use the same value.
            SelectedFilterNR01 = LUE_Row_Filter.EditValue.ToString()
            Edit = New DevExpress.XtraEditors.TextEdit
            Args = New DevExpress.XtraEditors.XtraInputBoxArgs
            Args.Caption = "Μετονομασία Φίλτρου"
            Args.Prompt = "Νέο Όνομα Φίλτρου:"
            Args.Editor = Edit
            Args.DefaultButtonIndex = 0
            _Val = DevExpress.XtraEditors.XtraInputBox.Show(Args)
            ' A Nothing result from the input box ends the handler before anything is written.
            If _Val Is Nothing Then Exit Sub
            _Val = String_Limit(_Val.ToString, 50)
            ' The name has each backslash doubled and each single quote doubled before it goes
            ' inside the quoted literal. For example, a\b'c becomes a\\b''c. The nr01 value is
            ' inserted as it stands.
            QueryString = "UPDATE [DEM_DB].m0_settings_layout_filters SET Name = '" & _Val.ToString().Replace("\", "\\").Replace("'", "''") & "' WHERE nr01 = '" & SelectedFilterNR01 & "'"
            DATABASE_UPDATE(QueryString)
            Fr_Load_Row_Filters()
            ' The id is set back as a ULong through CULng. A non-numeric id throws here, after the
            ' UPDATE has already run, and the Catch reports it.
            LUE_Row_Filter.EditValue = CULng(SelectedFilterNR01)
            DevExpress.XtraEditors.XtraMessageBox.Show(Me, "Ολοκληρώθηκε η μετονομασία του επιλεγμένου φίλτρου.", "Μήνυμα Ενημέρωσης", MessageBoxButtons.OK, MessageBoxIcon.Information)
        Catch ex As Exception
            ' The message includes the full text of any inner exception, not just its message.
            DevExpress.XtraEditors.XtraMessageBox.Show("Μη Αναμενόμενο Σφάλμα (BTN_Rename_Filter_ItemClick)." & vbNewLine & "Σφάλμα: " & ex.Message & " " & If(ex.InnerException IsNot Nothing, ex.InnerException.ToString(), ""), "Μήνυμα Σφάλματος", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub
    ''' <summary>
    ''' Exports the whole Grid_List, with every view it holds, to XLSX. When detail views exist, the
    ''' user first picks between data-aware and WYSIWYG export in a MessageControl dialog.
    ''' </summary>
    Private Sub BTN_Export_XLS_ItemClick(sender As Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles BTN_Export_XLSX.ItemClick
        Dim sfd As XtraSaveFileDialog
        Dim XLSopt As DevExpress.XtraPrinting.XlsxExportOptions
        Dim MC_Msg As MessageControl
        Try
            ' The emptiness check looks at GV_List.DataSource, although the export below writes
            ' Grid_List.
            If GV_List.DataSource Is Nothing Then
                DevExpress.XtraEditors.XtraMessageBox.Show(Me, "Η λίστα είναι άδεια.", "Μήνυμα Ενημέρωσης", MessageBoxButtons.OK, MessageBoxIcon.Information)
                Exit Sub
            End If
            ' MC_Msg is created even when no dialog is shown. With a single view, the later
            ' RDG_Value check therefore reads the control's initial state.
            MC_Msg = New MessageControl
            ' More than one view means detail views are present. Choosing Cancel in the dialog
            ' stops the export before the file dialog opens.
            If (Grid_List.Views.Count > 1) Then
                ' A separate look-and-feel object gives this one dialog the Bezier skin without
                ' changing the form's skin.
                Dim look As New DevExpress.LookAndFeel.UserLookAndFeel(Me)
                look.SetSkinStyle(DevExpress.LookAndFeel.SkinStyle.Bezier)
                If XtraDialog.Show(look, MC_Msg, "Εντοπίστηκαν Θυγατρικές Λίστες", MessageBoxButtons.OKCancel) <> DialogResult.OK Then Exit Sub
            End If
            sfd = New XtraSaveFileDialog With {
                .Filter = "Excel Documents (.xlsx)|*.xlsx",
                .Title = "Αποθήκευση Αρχείου",
                .InitialDirectory = Environment.GetFolderPath(Environment.SpecialFolder.Desktop)
            }
            If sfd.ShowDialog() = DialogResult.OK Then
                XLSopt = New DevExpress.XtraPrinting.XlsxExportOptions
                XLSopt.SheetName = "Δεδομένα Λίστας"
                ' Only "1" selects DataAware; any other value selects WYSIWYG. ExportSettings is a
                ' static DevExpress setting, so the choice stays in effect for later exports in
                ' the process, including the DOCX and PDF handlers.
                If MC_Msg.RDG_Value = "1" Then
                    ExportSettings.DefaultExportType = ExportType.DataAware
                Else
                    ExportSettings.DefaultExportType = ExportType.WYSIWYG
                End If
                Grid_List.ExportToXlsx(sfd.FileName, XLSopt)
                ' If Check_File_Exists returns False, the handler ends without showing the success
                ' prompt.
                If Not Check_File_Exists(sfd.FileName) Then Exit Sub
                If DevExpress.XtraEditors.XtraMessageBox.Show("Επιτυχής εξαγωγή δεδομένων." & vbCrLf & "Θέλετε να ανοίξετε το αρχείο ?", "Μήνυμα Επιβεβαίωσης", MessageBoxButtons.YesNo, MessageBoxIcon.Question) = DialogResult.Yes Then
                    ' The path is wrapped in double quotes before it is passed to Process.Start.
                    System.Diagnostics.Process.Start("""" & sfd.FileName & """")
                End If
            End If
        Catch ex As Exception
            ' Any export failure is shown as a warning with the exception message.
            DevExpress.XtraEditors.XtraMessageBox.Show("Σφάλμα κατά την εξαγωγή δεδομένων." & vbCrLf & vbCrLf & "Σφάλμα: " & ex.Message, "Μήνυμα Σφάλματος", MessageBoxButtons.OK, MessageBoxIcon.Warning)
        End Try
    End Sub
    ''' <summary>
    ''' Exports only GV_List to a single DOCX file, keeping the grid's row heights. Otherwise it
    ''' follows the same flow as the XLSX handler, without the view-type dialog.
    ''' </summary>
    Private Sub BTN_Export_DOCX_ItemClick(sender As Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles BTN_Export_DOCX.ItemClick
        Dim sfd As XtraSaveFileDialog
        Dim _Options As DevExpress.XtraPrinting.DocxExportOptions
        Try
            If GV_List.DataSource Is Nothing Then
                DevExpress.XtraEditors.XtraMessageBox.Show(Me, "Η λίστα είναι άδεια.", "Μήνυμα Ενημέρωσης", MessageBoxButtons.OK, MessageBoxIcon.Information)
                Exit Sub
            End If
            sfd = New XtraSaveFileDialog With {
                .Filter = "Word Documents (.docx)|*.docx",
                .Title = "Αποθήκευση Αρχείου",
                .InitialDirectory = Environment.GetFolderPath(Environment.SpecialFolder.Desktop)
            }
            If sfd.ShowDialog() = DialogResult.OK Then
                ' SingleFile mode writes one continuous document rather than one split per page.
                _Options = New DevExpress.XtraPrinting.DocxExportOptions() With {
                    .ExportMode = DevExpress.XtraPrinting.DocxExportMode.SingleFile,
                    .KeepRowHeight = True
                }
                GV_List.ExportToDocx(sfd.FileName, _Options)
                If Not Check_File_Exists(sfd.FileName) Then Exit Sub
                If DevExpress.XtraEditors.XtraMessageBox.Show(Me, "Επιτυχής εξαγωγή δεδομένων." & vbCrLf & "Θέλετε να ανοίξετε το αρχείο ?", "Μήνυμα Επιβεβαίωσης", MessageBoxButtons.YesNo, MessageBoxIcon.Question) = DialogResult.Yes Then
                    System.Diagnostics.Process.Start("""" & sfd.FileName & """")
                End If
            End If
        Catch ex As Exception
            DevExpress.XtraEditors.XtraMessageBox.Show(Me, "Σφάλμα κατά την εξαγωγή δεδομένων." & vbCrLf & vbCrLf & "Σφάλμα: " & ex.Message, "Μήνυμα Σφάλματος", MessageBoxButtons.OK, MessageBoxIcon.Warning)
        End Try
    End Sub
    ''' <summary>
    ''' Exports GV_List to PDF with default options, using the same check, save and open flow as the
    ''' DOCX handler.
    ''' </summary>
    Private Sub BTN_Export_PDF_ItemClick(sender As Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles BTN_Export_PDF.ItemClick
        Dim sfd As XtraSaveFileDialog
        Try
            If GV_List.DataSource Is Nothing Then
                DevExpress.XtraEditors.XtraMessageBox.Show(Me, "Η λίστα είναι άδεια.", "Μήνυμα Ενημέρωσης", MessageBoxButtons.OK, MessageBoxIcon.Information)
                Exit Sub
            End If
            sfd = New XtraSaveFileDialog With {
                .Filter = "PDF Documents (.pdf)|*.pdf",
                .Title = "Αποθήκευση Αρχείου",
                .InitialDirectory = Environment.GetFolderPath(Environment.SpecialFolder.Desktop)
            }
            If sfd.ShowDialog() = DialogResult.OK Then
                GV_List.ExportToPdf(sfd.FileName)
                If Not Check_File_Exists(sfd.FileName) Then Exit Sub
                If DevExpress.XtraEditors.XtraMessageBox.Show(Me, "Επιτυχής εξαγωγή δεδομένων." & vbCrLf & "Θέλετε να ανοίξετε το αρχείο ?", "Μήνυμα Επιβεβαίωσης", MessageBoxButtons.YesNo, MessageBoxIcon.Question) = DialogResult.Yes Then
                    System.Diagnostics.Process.Start("""" & sfd.FileName & """")
                End If
            End If
        Catch ex As Exception
            DevExpress.XtraEditors.XtraMessageBox.Show(Me, "Σφάλμα κατά την εξαγωγή δεδομένων." & vbCrLf & vbCrLf & "Σφάλμα: " & ex.Message, "Μήνυμα Σφάλματος", MessageBoxButtons.OK, MessageBoxIcon.Warning)
        End Try
    End Sub
    ''' <summary>
    ''' Hides the command that adds the ribbon minimize button to the quick access toolbar, only in
    ''' the toolbar's customization menu. The match compares captions with the active BarLocalizer
    ''' string, so it works under any localization. Errors are swallowed.
    ''' </summary>
    Private Sub RibbonControl1_ShowCustomizationMenu(sender As Object, e As DevExpress.XtraBars.Ribbon.RibbonCustomizationMenuEventArgs) Handles RibbonControl1.ShowCustomizationMenu
        Try
            If e.HitInfo.HitTest = DevExpress.XtraBars.Ribbon.ViewInfo.RibbonHitTest.Toolbar Then
                For Each Item As DevExpress.XtraBars.BarItemLink In e.CustomizationMenu.ItemLinks
                    Item.Visible = Item.Caption <> DevExpress.XtraBars.Localization.BarLocalizer.Active.GetLocalizedString(DevExpress.XtraBars.Localization.BarString.AddRibbonMinimizeButtonToToolbar)
                Next
            End If
        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>
    ''' Inside the customization form, a band header is painted with the band's own header back
    ''' colour when one is set. Bands whose colour is Color.Empty keep the default look.
    ''' AllowColoring lets the painter apply the colour.
    ''' </summary>
    Private Sub GV_List_CustomDrawBandHeader(sender As Object, e As BandHeaderCustomDrawEventArgs) Handles GV_List.CustomDrawBandHeader
        Try
            If e.Info.CustomizationForm AndAlso e.Band IsNot Nothing AndAlso e.Band.AppearanceHeader.BackColor <> Color.Empty Then
                e.Appearance.BackColor = e.Band.AppearanceHeader.BackColor
                e.Info.AllowColoring = True
            End If
        Catch ex As Exception
        End Try
    End Sub
    ''' <summary>
    ''' Does the same as the band handler, but for column headers listed in the customization form.
    ''' </summary>
    Private Sub GV_List_CustomDrawColumnHeader(sender As Object, e As DevExpress.XtraGrid.Views.Grid.ColumnHeaderCustomDrawEventArgs) Handles GV_List.CustomDrawColumnHeader
        Try
            If e.Info.CustomizationForm AndAlso e.Column IsNot Nothing AndAlso e.Column.AppearanceHeader.BackColor <> Color.Empty Then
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
    ''' <summary>
    ''' For a right-click on a data cell, the row menu is cleared and rebuilt with three items: a
    ''' header toggle and two copy commands. For a column-header menu on a view named "View_Main",
    ''' two built-in items are removed. Menus on views with any other name stay unchanged.
    ''' </summary>
    Private Sub GV_List_PopupMenuShowing(sender As Object, e As DevExpress.XtraGrid.Views.Grid.PopupMenuShowingEventArgs) Handles GV_List.PopupMenuShowing
        Dim View As DevExpress.XtraGrid.Views.Grid.GridView = TryCast(sender, GridView)
        Dim ViewName As String
        Try
            ' Group rows and special rows have negative handles. RowHandle > -1 therefore limits
            ' the custom menu to ordinary data rows with a column under the cursor.
            If e.MenuType = GridMenuType.Row AndAlso e.HitInfo.Column IsNot Nothing AndAlso e.HitInfo.RowHandle > -1 Then
                e.Menu.Items.Clear()
                ' The check item starts from Copy_Headers_Enabled. Because the menu is rebuilt on
                ' every showing, this is what keeps the toggle state.
                e.Menu.Items.Add(New DXMenuCheckItem("Ενεργοποίηση Κεφαλίδων", Copy_Headers_Enabled, My.Resources.grid_16x16, New EventHandler(AddressOf Me.OnHeaders_Enabled_ItemCheck)))
                e.Menu.Items.Add(New DXMenuItem("Αντιγραφή", New EventHandler(AddressOf Me.OnCopy_PainText_ItemClick), My.Resources.copy_16x16))
                e.Menu.Items.Add(New DXMenuItem("Αντιγραφή (Formated)", New EventHandler(AddressOf Me.OnCopy_Formated_ItemClick), My.Resources.copy_16x16))
            End If
            If e.MenuType = GridMenuType.Column Then
                ViewName = View.Name.ToString
                Select Case ViewName
                    Case "View_Main"
                        e.Menu.Remove(GridStringId.MenuViewRetailMode)
                        e.Menu.Remove(GridStringId.MenuViewGroupPanel)
                End Select
            End If
        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>
    ''' Recolours and retitles the column customization form each time it opens.
    ''' </summary>
    Private Sub GV_List_ShowCustomizationForm(sender As Object, e As EventArgs) Handles GV_List.ShowCustomizationForm
        GV_List.CustomizationForm.BackColor = Color.LightYellow
        GV_List.CustomizationForm.Text = "Διαχείριση Στηλών"
    End Sub

    ''' <summary>
    ''' Repaints total-footer cells only for visible columns whose field is one of the three listed
    ''' names. The cell first gets a blue fill over its full bounds, then the header colour over
    ''' bounds shrunk by 1 pixel, leaving a 1-pixel blue frame. For example, a 100×20 cell at (0,0)
    ''' gets an inner area of (1,1,98,18). The text is then drawn in Footer_Font.
    ''' </summary>
    Private Sub GV_List_CustomDrawFooterCell(sender As Object, e As FooterCellCustomDrawEventArgs) Handles GV_List.CustomDrawFooterCell
        Try
            If Not e.Column.Visible Then Exit Sub
            If Not {"Περιγραφή", "Τιμολογημένα Τεμάχια", "Τεμάχια x Τιμή Υπερχονδρικής"}.Contains(e.Column.FieldName) Then Exit Sub
            ' The default painting runs first and is then covered by the two fills, so only the
            ' custom look stays visible.
            e.DefaultDraw()

            Dim _Bounds = e.Bounds
            _Bounds.Inflate(-1, -1)

            Dim _Font As Font = Footer_Font

            e.Graphics.FillRectangle(System.Drawing.Brushes.Blue, e.Bounds)
            Using _Brush As New SolidBrush(e.Column.AppearanceHeader.BackColor)
                e.Graphics.FillRectangle(_Brush, _Bounds)
            End Using
            e.Appearance.Font = _Font
            e.Appearance.DrawString(e.Cache, e.Info.DisplayText, _Bounds)
            ' Handled stops the grid from painting the cell again over the custom drawing.
            e.Handled = True
        Catch ex As Exception
        End Try
    End Sub
    ''' <summary>
    ''' Works like the total-footer handler but for group row footers, with a red frame instead of
    ''' blue.
    ''' </summary>
    Private Sub GV_List_CustomDrawRowFooterCell(sender As Object, e As FooterCellCustomDrawEventArgs) Handles GV_List.CustomDrawRowFooterCell
        Try
            If Not e.Column.Visible Then Exit Sub
            If Not {"Περιγραφή", "Τιμολογημένα Τεμάχια", "Τεμάχια x Τιμή Υπερχονδρικής"}.Contains(e.Column.FieldName) Then Exit Sub
            e.DefaultDraw()

            Dim _Bounds = e.Bounds
            _Bounds.Inflate(-1, -1)

            Dim _Font As Font = Footer_Font

            e.Graphics.FillRectangle(System.Drawing.Brushes.Red, e.Bounds)
            Using _Brush As New SolidBrush(e.Column.AppearanceHeader.BackColor)
                e.Graphics.FillRectangle(_Brush, _Bounds)
            End Using
            e.Appearance.Font = _Font
            e.Appearance.DrawString(e.Cache, e.Info.DisplayText, _Bounds)
            e.Handled = True
        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>
    ''' Keeps the Copy_Headers_Enabled flag and GV_List's CopyColumnHeaders option in step with the
    ''' menu check state.
    ''' </summary>
    Private Sub OnHeaders_Enabled_ItemCheck(sender As Object, e As EventArgs)
        Dim menuCheckItem As DXMenuCheckItem = TryCast(sender, DXMenuCheckItem)
        If menuCheckItem.Checked Then
            Copy_Headers_Enabled = True
            GV_List.OptionsClipboard.CopyColumnHeaders = DefaultBoolean.True
        Else
            Copy_Headers_Enabled = False
            GV_List.OptionsClipboard.CopyColumnHeaders = DefaultBoolean.False
        End If
    End Sub
    ''' <summary>
    ''' Switches the focused view's clipboard mode to PlainText, then copies. The focused view may
    ''' be a detail view rather than GV_List, and the mode stays set on that view afterwards.
    ''' </summary>
    Private Sub OnCopy_PainText_ItemClick(sender As Object, e As EventArgs)
        Try
            Dim View As GridView = TryCast(Grid_List.FocusedView, GridView)
            View.OptionsClipboard.ClipboardMode = ClipboardMode.PlainText

            View.CopyToClipboard()
        Catch ex As Exception
            DevExpress.XtraEditors.XtraMessageBox.Show(Me, "Μη Αναμενόμενο Σφάλμα (OnCopy_PainText_ItemClick)." & vbCrLf & "Σφάλμα: " & ex.Message & " " & If(ex.InnerException IsNot Nothing, ex.InnerException.ToString(), ""), "Μήνυμα Σφάλματος", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub
    ''' <summary>
    ''' Works like the plain-text copy but sets Formatted mode, so later copies from that view keep
    ''' this mode.
    ''' </summary>
    Private Sub OnCopy_Formated_ItemClick(sender As Object, e As EventArgs)
        Try
            Dim View As GridView = TryCast(Grid_List.FocusedView, GridView)
            View.OptionsClipboard.ClipboardMode = ClipboardMode.Formatted

            View.CopyToClipboard()
        Catch ex As Exception
            DevExpress.XtraEditors.XtraMessageBox.Show(Me, "Μη Αναμενόμενο Σφάλμα (OnCopy_Formated_ItemClick)." & vbCrLf & "Σφάλμα: " & ex.Message & " " & If(ex.InnerException IsNot Nothing, ex.InnerException.ToString(), ""), "Μήνυμα Σφάλματος", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

    ''' <summary>
    ''' Rebuilds the "Ypoomades" lookup from the checked CHK_Edit_Omades values, which go into the
    ''' IN list as they stand. For example, a value of 3, 7 gives IN ( 3, 7). An empty value becomes
    ''' IN ( -1), which keeps the SQL valid.
    ''' </summary>
    Private Sub CHK_Edit_Omades_EditValueChanged(sender As Object, e As EventArgs) Handles CHK_Edit_Omades.EditValueChanged
        Dim QueryString As String
        QueryString = "SELECT
                nr01    AS `Κωδικός`,
                p00     AS `Περιγραφή`
            FROM [PEG_DB].i22
            WHERE p01 IN ( " & If(Not CHK_Edit_Omades.EditValue.ToString() = "", CHK_Edit_Omades.EditValue.ToString(), "-1") & ") 
            ORDER BY nr01"
        ' A DataSet cannot hold two tables with the same name, so the old table is removed before
        ' the new one is added.
        If (TMP_DataSet.Tables.Contains("Ypoomades")) Then TMP_DataSet.Tables.Remove("Ypoomades")
        TMP_DataSet.Tables.Add(RETURN_TABLE(QueryString, "Ypoomades"))
        REP_CHK_Edit_Ypoomades.SelectAllItemCaption = "(Επιλογή Όλων)"
        REP_CHK_Edit_Ypoomades.DisplayMember = "Περιγραφή"
        REP_CHK_Edit_Ypoomades.ValueMember = "Κωδικός"
        REP_CHK_Edit_Ypoomades.DataSource = TMP_DataSet.Tables("Ypoomades")
        ' The sub-group selection is cleared because codes chosen earlier may not exist in the
        ' reloaded list.
        CHK_Edit_Ypoomades.EditValue = ""
    End Sub

    Private Sub CHK_LB_ConvertCheckValue(ByVal sender As Object, ByVal e As ConvertCheckValueEventArgs) Handles CHK_LB_Pelates.ConvertCheckValue
        Try
            ' CONVERTS A BOOLEAN VALUE, STORED IN THE DataSource 
            ' TO THE STRING VALUE IN THE CHECKED LIST BOX AND VICE VERSA ("T", "F" OR EMPTY STRING)
            If e.Value Is Nothing Then Exit Sub
            If e.IsGet Then
                e.Value = e.Value.ToString = "T"
            End If
            If e.IsSet Then
                e.Value = If(CBool(e.Value), "T", "F")
            End If
        Catch ex As Exception
        End Try
    End Sub
    Private Sub BTN_Pelates_Check_Click(ByVal sender As Object, ByVal e As EventArgs) Handles BTN_Pelates_Check.Click
        Me.CHK_LB_Pelates.CheckAll()
    End Sub
    Private Sub BTN_Pelates_Uncheck_Click(ByVal sender As Object, ByVal e As EventArgs) Handles BTN_Pelates_Uncheck.Click
        Me.CHK_LB_Pelates.UnCheckAll()
    End Sub
    ''' <summary>
    ''' Clears the search filter first, then turns the checked customers into the Popup_Pelates text
    ''' and Tag.
    ''' </summary>
    Private Sub PopupContainerControl_Pelates_Leave(ByVal sender As Object, ByVal e As EventArgs) Handles PopupContainerControl_Pelates.Leave
        SearchControl_Pelates.ClearFilter()
        Get_Checked_Pelates()
    End Sub
    ''' <summary>
    ''' Builds two lists joined by ", ": descriptions go into EditValue and codes into Tag. Each
    ''' item appends ", ", and the final two characters are cut off. For example, codes 5 and 12
    ''' give "5, 12, " and then "5, 12". With nothing checked, both stay "".
    ''' </summary>
    Private Sub Get_Checked_Pelates()

        Dim Kwdikoi_Pelatwn As String = ""
        Dim Perigrafes_Pelatwn As String = ""

        ' Each checked item must be a DataRowView with "Κωδικός" and "Περιγραφή" columns. This
        ' method has no Try, so a failed cast goes back to the Leave handler.
        For Each item As DataRowView In Me.CHK_LB_Pelates.CheckedItems
            Kwdikoi_Pelatwn += item("Κωδικός").ToString + ", "
            Perigrafes_Pelatwn += item("Περιγραφή").ToString + ", "
        Next
        Popup_Pelates.EditValue = ""
        If Not Perigrafes_Pelatwn = "" Then
            ' If every checked item has empty text, the string is just ", ", which is not longer
            ' than 2 characters, so the value stays "".
            If Perigrafes_Pelatwn.Length > 2 Then
                Popup_Pelates.EditValue = Perigrafes_Pelatwn.Substring(0, Perigrafes_Pelatwn.Length - 2)
            End If
        End If
        Popup_Pelates.Tag = ""
        If Not Kwdikoi_Pelatwn = "" Then
            If Kwdikoi_Pelatwn.Length > 2 Then
                Popup_Pelates.Tag = Kwdikoi_Pelatwn.Substring(0, Kwdikoi_Pelatwn.Length - 2)
            End If
        End If

    End Sub

End Class
