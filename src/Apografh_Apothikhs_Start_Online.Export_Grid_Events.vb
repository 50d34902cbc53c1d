Imports System.ComponentModel
Imports DevExpress.XtraEditors
Imports DevExpress.Utils
Imports DevExpress.XtraGrid.Views.BandedGrid
Imports DevExpress.XtraGrid.Views.Grid
Imports DevExpress.XtraGrid.Views.Grid.ViewInfo
Imports DevExpress.Utils.Menu
Imports DevExpress.XtraGrid.Menu
Imports DevExpress.XtraGrid
Imports DevExpress.XtraGrid.Columns
Imports DevExpress.XtraGrid.Localization
Imports System
Imports System.Drawing
Imports DevExpress.XtraEditors.Controls
Imports DevExpress.XtraGrid.Views.Base
Imports DevExpress.XtraBars
Imports DevExpress.XtraBars.Ribbon
Imports DevExpress.XtraBars.Ribbon.ViewInfo
Imports DevExpress.XtraPrinting
Imports DevExpress.Map.Native
Imports DevExpress.Office.Utils

Partial Public Class Apografh_Apothikhs_Start_Online
    Inherits DevExpress.XtraEditors.XtraForm

    ''' <summary>
    ''' One shared font, created once and reused by both footer draw handlers, so painting a footer
    ''' cell never creates a new Font.
    ''' </summary>
    Private Shared ReadOnly Footer_Draw_Font As New Font("Tahoma", 10, FontStyle.Bold)

#Region "Row Filters"

    ''' <summary>
    ''' Renames the filter selected in LUE_Row_Filter, reloads the filter list and selects the same
    ''' filter again.
    ''' </summary>
    Private Sub BTN_Rename_Filter_ItemClick(sender As Object, e As ItemClickEventArgs) Handles BTN_Rename_Filter.ItemClick
        Try

            ' A key of "-1" counts the same as no selection, so the rename stops here with an
            ' error message.
            If LUE_Row_Filter.EditValue Is Nothing OrElse LUE_Row_Filter.EditValue.ToString = "-1" Then
                XtraMessageBox.Show(Me, "Δεν έχετε επιλέξει φίλτρο.", "Μήνυμα Σφάλματος", MessageBoxButtons.OK, MessageBoxIcon.Error)
                Exit Sub
            End If

            ' The key is saved before the input box opens, because the list is reloaded and
            ' re-selected afterwards.
            Dim Selected_RowFilter As String = LUE_Row_Filter.EditValue.ToString

            Dim teRename As New TextEdit
            Dim args As New XtraInputBoxArgs With {
                .Caption = "Μετονομασία Φίλτρου",
                .Prompt = "Νέο Όνομα Φίλτρου:",
                .Editor = teRename
            }
            args.DefaultButtonIndex = 0
            ' Cancelling the input box gives Nothing, so the database and the list are left
            ' unchanged.
            Dim result = XtraInputBox.Show(args)
            If result IsNot Nothing Then
                ' The typed name passes through Mod_Functions.String_Limit with 50 before it is
                ' written.
                result = Mod_Functions.String_Limit(result.ToString, 50)

                ' Backslashes and single quotes are doubled so the name stays inside the quoted
                ' SQL text. For example, a name A'B is sent as 'A''B'.
                DATABASE_UPDATE("UPDATE [DEM_DB].m0_settings_layout_filters SET Name = '" & result.ToString.Replace("\", "\\").Replace("'", "''") & "' WHERE nr01 = '" & Selected_RowFilter & "'")
                ' The reload has to run before the selection is restored, or the lookup would
                ' still show the old name.
                Fr_Load_Row_Filters()

                ' The saved key is converted with CULng before it is assigned. A key that is not
                ' numeric throws here and goes to the Catch.
                LUE_Row_Filter.EditValue = CULng(Selected_RowFilter)
                XtraMessageBox.Show(Me, "Ολοκληρώθηκε η μετονομασία του επιλεγμένου φίλτρου.", "Μήνυμα Ενημέρωσης", MessageBoxButtons.OK, MessageBoxIcon.Information)
            End If

        Catch ex As Exception
            XtraMessageBox.Show("Μη Αναμενόμενο Σφάλμα (BTN_Rename_Filter_ItemClick)." & vbNewLine & "Σφάλμα: " & ex.Message & " " & If(ex.InnerException IsNot Nothing, ex.InnerException.ToString(), ""), "Μήνυμα Σφάλματος", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

#End Region

#Region "Export"

    ''' <summary>
    ''' Exports the whole Grid_List control to XLSX, not only GV_List, so any child (detail) views
    ''' are included.
    ''' </summary>
    Private Sub BTN_Export_XLS_ItemClick(sender As Object, e As ItemClickEventArgs) Handles BTN_Export_XLSX.ItemClick

        Try

            If GV_List.DataSource Is Nothing Then
                XtraMessageBox.Show(Me, "Η λίστα είναι άδεια.", "Μήνυμα Ενημέρωσης", MessageBoxButtons.OK, MessageBoxIcon.Information)
                Exit Sub
            End If

            ' The control is created even when no dialog is shown. Its RDG_Value then stays at the
            ' value the new control starts with.
            Dim MessControl As New MessageControl
            ' More than one view means child lists exist. The user picks the export mode in
            ' MessageControl, and Cancel stops the export.
            If Grid_List.Views.Count > 1 Then
                Dim Look As New DevExpress.LookAndFeel.UserLookAndFeel(Me)
                Look.SetSkinStyle(DevExpress.LookAndFeel.SkinStyle.Bezier)

                If XtraDialog.Show(Look, MessControl, "Εντοπίστηκαν Θυγατρικές Λίστες", MessageBoxButtons.OKCancel) <> DialogResult.OK Then
                    Exit Sub
                End If
            End If

            Dim Save_File As New XtraSaveFileDialog With {
                .Filter = "Excel Documents (.xlsx)|*.xlsx",
                .Title = "Αποθήκευση Αρχείου",
                .InitialDirectory = Environment.GetFolderPath(Environment.SpecialFolder.Desktop)
            }
            If Save_File.ShowDialog = DialogResult.OK Then
                Dim Export_Options As New XlsxExportOptions With {
                .SheetName = "Δεδομένα Λίστας"
                }
                ' A value of "1" selects data-aware export; any other value selects WYSIWYG.
                ' DefaultExportType is a static DevExpress setting, so the choice stays in effect
                ' for later exports in the application.
                If MessControl.RDG_Value = "1" Then
                    DevExpress.Export.ExportSettings.DefaultExportType = DevExpress.Export.ExportType.DataAware
                Else
                    DevExpress.Export.ExportSettings.DefaultExportType = DevExpress.Export.ExportType.WYSIWYG
                End If
                ' The export writes straight to the chosen path. Any failure, such as the file
                ' being open elsewhere, ends up in the Catch.
                Grid_List.ExportToXlsx(Save_File.FileName, Export_Options)
                ' The user is offered to open the file only if it exists after the export.
                If Mod_Functions.Check_File_Exists(Save_File.FileName) Then
                    If XtraMessageBox.Show("Επιτυχής εξαγωγή δεδομένων." & vbCrLf & "Θέλετε να ανοίξετε το αρχείο ?", "Μήνυμα Επιβεβαίωσης", MessageBoxButtons.YesNo, MessageBoxIcon.Question) = DialogResult.Yes Then
                        ' The path is wrapped in double quotes so a path with spaces is passed as
                        ' one argument.
                        Process.Start(Chr(34) & Save_File.FileName & Chr(34))
                    End If
                End If
            End If
        Catch ex As Exception
            XtraMessageBox.Show("Σφάλμα κατά την εξαγωγή δεδομένων." & vbCrLf & vbCrLf & "Σφάλμα: " & ex.Message, "Μήνυμα Σφάλματος", MessageBoxButtons.OK, MessageBoxIcon.Warning)
        End Try
    End Sub

    ''' <summary>
    ''' Exports only GV_List to a single DOCX file. It does not offer the XLSX mode choice and does
    ''' not include child views.
    ''' </summary>
    Private Sub BTN_Export_DOCX_ItemClick(sender As Object, e As ItemClickEventArgs) Handles BTN_Export_DOCX.ItemClick

        Try

            If GV_List.DataSource Is Nothing Then
                XtraMessageBox.Show(Me, "Η λίστα είναι άδεια.", "Μήνυμα Ενημέρωσης", MessageBoxButtons.OK, MessageBoxIcon.Information)
                Exit Sub
            End If

            Dim Save_File As New XtraSaveFileDialog With {
                .Filter = "Word Documents (.docx)|*.docx",
                .Title = "Αποθήκευση Αρχείου",
                .InitialDirectory = Environment.GetFolderPath(Environment.SpecialFolder.Desktop)
            }
            If Save_File.ShowDialog = DialogResult.OK Then
                ' SingleFile writes one document instead of one per page. KeepRowHeight keeps the
                ' grid's row heights in the Word tables.
                Dim Export_Options As New DocxExportOptions With {
                    .ExportMode = DevExpress.XtraPrinting.DocxExportMode.SingleFile,
                    .KeepRowHeight = True
                }
                GV_List.ExportToDocx(Save_File.FileName, Export_Options)
                If Mod_Functions.Check_File_Exists(Save_File.FileName) Then
                    If XtraMessageBox.Show(Me, "Επιτυχής εξαγωγή δεδομένων." & vbCrLf & "Θέλετε να ανοίξετε το αρχείο ?", "Μήνυμα Επιβεβαίωσης", MessageBoxButtons.YesNo, MessageBoxIcon.Question) = DialogResult.Yes Then
                        Process.Start(Chr(34) & Save_File.FileName & Chr(34))
                    End If
                End If
            End If
        Catch ex As Exception
            XtraMessageBox.Show(Me, "Σφάλμα κατά την εξαγωγή δεδομένων." & vbCrLf & vbCrLf & "Σφάλμα: " & ex.Message, "Μήνυμα Σφάλματος", MessageBoxButtons.OK, MessageBoxIcon.Warning)
        End Try
    End Sub

    ''' <summary>
    ''' Exports only GV_List to PDF with default options, then offers to open the file in the same
    ''' way as the other exports.
    ''' </summary>
    Private Sub BTN_Export_PDF_ItemClick(sender As Object, e As ItemClickEventArgs) Handles BTN_Export_PDF.ItemClick

        Try

            If GV_List.DataSource Is Nothing Then
                XtraMessageBox.Show(Me, "Η λίστα είναι άδεια.", "Μήνυμα Ενημέρωσης", MessageBoxButtons.OK, MessageBoxIcon.Information)
                Exit Sub
            End If

            Dim Save_File As New XtraSaveFileDialog With {
                .Filter = "PDF Documents (.pdf)|*.pdf",
                .Title = "Αποθήκευση Αρχείου",
                .InitialDirectory = Environment.GetFolderPath(Environment.SpecialFolder.Desktop)
            }
            If Save_File.ShowDialog = DialogResult.OK Then
                GV_List.ExportToPdf(Save_File.FileName)
                If Mod_Functions.Check_File_Exists(Save_File.FileName) Then
                    If XtraMessageBox.Show(Me, "Επιτυχής εξαγωγή δεδομένων." & vbCrLf & "Θέλετε να ανοίξετε το αρχείο ?", "Μήνυμα Επιβεβαίωσης", MessageBoxButtons.YesNo, MessageBoxIcon.Question) = DialogResult.Yes Then
                        Process.Start(Chr(34) & Save_File.FileName & Chr(34))
                    End If
                End If
            End If
        Catch ex As Exception
            XtraMessageBox.Show(Me, "Σφάλμα κατά την εξαγωγή δεδομένων." & vbCrLf & vbCrLf & "Σφάλμα: " & ex.Message, "Μήνυμα Σφάλματος", MessageBoxButtons.OK, MessageBoxIcon.Warning)
        End Try
    End Sub

#End Region

#Region "Ribbon Customization"

    ''' <summary>
    ''' Hides the Customize Quick Access Toolbar entry from the menu that opens on the application
    ''' button.
    ''' </summary>
    Private Sub RibbonControl1_ShowCustomizationMenu(sender As System.Object, e As RibbonCustomizationMenuEventArgs) Handles RibbonControl1.ShowCustomizationMenu
        Try
            ' Other right-click targets keep the ribbon's normal customization menu untouched.
            If e.HitInfo.HitTest = RibbonHitTest.ApplicationButton Then
                For Each Item As BarItemLink In e.CustomizationMenu.ItemLinks
                    ' The caption is compared with the localized string, so the check matches in
                    ' any UI language. Every other link is set visible again.
                    Item.Visible = Item.Caption <> DevExpress.XtraBars.Localization.BarLocalizer.Active.GetLocalizedString(DevExpress.XtraBars.Localization.BarString.CustomizeQuickAccessToolBar)
                Next
            End If
        Catch ex As Exception
            ' Skip Error
        End Try
    End Sub

#End Region

#Region "Grid Drawings"

    ''' <summary>
    ''' Inside the column customization form, a band keeps the header colour it has in the grid.
    ''' </summary>
    Private Sub GV_List_CustomDrawBandHeader(sender As Object, e As DevExpress.XtraGrid.Views.BandedGrid.BandHeaderCustomDrawEventArgs) Handles GV_List.CustomDrawBandHeader
        Try

            ' Only bands with a colour set get this treatment. AllowColoring must be turned on, or
            ' the skin ignores the copied BackColor. Exceptions are ignored, so drawing falls back
            ' to the default.
            If e.Info.CustomizationForm AndAlso (e.Band IsNot Nothing And e.Band.AppearanceHeader.BackColor <> Color.Empty) Then
                e.Appearance.BackColor = e.Band.AppearanceHeader.BackColor
                e.Info.AllowColoring = True
            End If

        Catch ex As Exception
            ' Skip Error
        End Try
    End Sub

    ''' <summary>
    ''' Does the same as the band handler for column headers listed in the customization form.
    ''' </summary>
    Private Sub GV_List_CustomDrawColumnHeader(sender As Object, e As ColumnHeaderCustomDrawEventArgs) Handles GV_List.CustomDrawColumnHeader
        Try

            If e.Info.CustomizationForm AndAlso (e.Column IsNot Nothing And e.Column.AppearanceHeader.BackColor <> Color.Empty) Then
                e.Appearance.BackColor = e.Column.AppearanceHeader.BackColor
                e.Info.AllowColoring = True
            End If

        Catch ex As Exception
            ' Skip Error
        End Try
    End Sub

    Private Sub GV_List_CustomDrawFilterPanel(sender As Object, e As DevExpress.XtraGrid.Views.Base.CustomDrawObjectEventArgs) Handles GV_List.CustomDrawFilterPanel
        ' The filter panel shows only while the list is filtered; these colours make that stand out.
        e.Appearance.BackColor = Color.LightYellow
        e.Appearance.ForeColor = Color.Blue
    End Sub

#End Region

#Region "Grid Menus"

    ''' <summary>
    ''' Replaces the grid's context menus. Row cells get copy and stock-taking commands, and the
    ''' summary menu loses two functions.
    ''' </summary>
    Private Sub GV_List_PopupMenuShowing(sender As Object, e As PopupMenuShowingEventArgs) Handles GV_List.PopupMenuShowing

        Dim View As GridView = TryCast(sender, GridView)

        Try
            ' The custom menu appears only on a data cell. Clicks on group rows (negative handles)
            ' or outside a column keep the default menu.
            If e.MenuType = GridMenuType.Row Then
                If e.HitInfo.Column IsNot Nothing AndAlso e.HitInfo.RowHandle > -1 Then
                    e.Menu.Items.Clear()
                    ' The check state comes from Copy_Headers_Enabled, which
                    ' OnHeaders_Enabled_ItemCheck keeps in step with
                    ' OptionsClipboard.CopyColumnHeaders.
                    e.Menu.Items.Add(New DXMenuCheckItem("Ενεργοποίηση Κεφαλίδων", Copy_Headers_Enabled, My.Resources.grid_16x16, AddressOf OnHeaders_Enabled_ItemCheck))
                    e.Menu.Items.Add(New DXMenuItem("Αντιγραφή", AddressOf OnCopy_PainText_ItemClick, My.Resources.copy_16x16))
                    e.Menu.Items.Add(New DXMenuItem("Αντιγραφή (Formated)", AddressOf OnCopy_Formated_ItemClick, My.Resources.copy_16x16))
                    ' Editing commands are added only for the view named View_Main. Other views
                    ' get only the header toggle and the two copy commands.
                    If View.Name.ToString = "View_Main" Then
                        ' Enabled only when exactly one row or one cell is selected and Only_View
                        ' is False. For example, two selected cells disable it.
                        e.Menu.Items.Add(New DXMenuItem("Απογραφή Είδους", AddressOf OnApografh_ItemClick, My.Resources.play_16x16) With {.BeginGroup = True, .Enabled = (GV_List.GetSelectedRows.Count = 1 Or GV_List.GetSelectedCells.Count = 1) And Only_View = False})
                        ' The shortcuts shown on these items are only display text. The keys
                        ' themselves are handled in Grid_List_KeyDown.
                        e.Menu.Items.Add(New DXMenuItem("Μηδενισμός Ποσότητας (MultiSelect)", AddressOf OnRemove_Posotha_Apografhs_ItemClick, My.Resources.remove_16x16) With {.Enabled = Only_View = False, .Shortcut = Windows.Forms.Shortcut.Ctrl0})
                        e.Menu.Items.Add(New DXMenuItem("Επαναφορά Αρχικής Ποσότητας (MultiSelect)", AddressOf OnEpannafora_Posotha_Apografhs_ItemClick, My.Resources.undo_16x16) With {.Enabled = Only_View = False, .Shortcut = Windows.Forms.Shortcut.CtrlE})
                        e.Menu.Items.Add(New DXMenuItem("Διαγραφή Ειδών (MultiSelect)", AddressOf OnDelete_Eidos_ItemClick, My.Resources.cancel_16x16) With {.Enabled = Only_View = False, .Shortcut = Windows.Forms.Shortcut.CtrlDel})
                        e.Menu.Items.Add(New DXMenuItem("Αλλαγή Κόστους", AddressOf OnSet_Kostos_ItemClick, My.Resources.currency_16x16) With {.Enabled = (GV_List.GetSelectedRows.Count = 1 Or GV_List.GetSelectedCells.Count = 1) And Only_View = False, .BeginGroup = True, .Shortcut = Windows.Forms.Shortcut.CtrlK})
                    End If
                End If
            End If

            ' On View_Main the footer summary menu loses Average and Count, so only the remaining
            ' summary types can be chosen.
            If e.MenuType = GridMenuType.Summary Then
                If View.Name.ToString = "View_Main" Then
                    e.Menu.Remove(GridStringId.MenuFooterAverage)
                    e.Menu.Remove(GridStringId.MenuFooterCount)
                End If
            End If

        Catch ex As Exception
            'Skip Error
        End Try
    End Sub

#End Region

#Region "Grid Customization Form Color"
    ''' <summary>
    ''' Runs each time the column chooser opens, so its colour and title are set again on every
    ''' opening.
    ''' </summary>
    Private Sub GV_List_ShowCustomizationForm(sender As Object, e As EventArgs) Handles GV_List.ShowCustomizationForm
        CType(GV_List.CustomizationForm, XtraForm).BackColor = Color.LightYellow
        CType(GV_List.CustomizationForm, XtraForm).Text = "Διαχείριση Στηλών"
    End Sub

#End Region

#Region "Grid Footer Draw"

    ''' <summary>
    ''' Draws the total footer cells of six fixed fields with a blue frame and a coloured fill, in
    ''' bold Tahoma.
    ''' </summary>
    Private Sub GV_List_CustomDrawFooterCell(sender As Object, e As FooterCellCustomDrawEventArgs) Handles GV_List.CustomDrawFooterCell
        Try

            ' Hidden columns and any field not in the list keep the grid's default footer drawing.
            If e.Column.Visible = False Then Exit Sub

            If Not ({"ΜΚ Εγγραφής", "Ποσότητα (Αποθήκης)", "Ποσότητα (Φυσικής Απογραφής)", "Ποσότητα (Διαφορά)", "Κόστος Συνόλου (Αποθήκης)", "Κόστος Συνόλου (Φυσικής Απογραφής)"}.Contains(e.Column.FieldName)) Then
                Exit Sub
            End If

            e.DefaultDraw()
            Dim r As Rectangle = e.Bounds
            ' Inflating by -1 shrinks the rectangle by one pixel on each side. For example, 100×20
            ' bounds become 98×18 at offset (1,1), so the blue fill of the full bounds shows as a
            ' 1-pixel frame.
            r.Inflate(-1, -1)
            Dim font As Font = Footer_Draw_Font
            e.Graphics.FillRectangle(Brushes.Blue, e.Bounds)
            ' A field with no Case would keep the blue fill, so this list must match the array
            ' above.
            Select Case e.Column.FieldName
                Case "ΜΚ Εγγραφής"
                    e.Graphics.FillRectangle(Brushes.Aquamarine, r)
                Case "Ποσότητα (Αποθήκης)", "Ποσότητα (Φυσικής Απογραφής)", "Ποσότητα (Διαφορά)"
                    e.Graphics.FillRectangle(Brushes.LightYellow, r)
                Case "Κόστος Συνόλου (Αποθήκης)", "Κόστος Συνόλου (Φυσικής Απογραφής)"
                    e.Graphics.FillRectangle(Brushes.Bisque, r)
            End Select
            e.Appearance.Font = font
            e.Appearance.DrawString(e.Cache, e.Info.DisplayText, r)
            ' Handled stops the grid from painting over the custom cell.
            e.Handled = True

        Catch ex As Exception
            ' Skip Error
        End Try
    End Sub

#End Region

#Region "Grid RowFooter Draw"

    ''' <summary>
    ''' Does the same as the total footer handler for group (row) footers, but with a red frame.
    ''' Keep its field lists in step with that handler.
    ''' </summary>
    Private Sub GV_List_CustomDrawRowFooterCell(sender As Object, e As FooterCellCustomDrawEventArgs) Handles GV_List.CustomDrawRowFooterCell
        Try

            If e.Column.Visible = False Then Exit Sub

            If Not ({"ΜΚ Εγγραφής", "Ποσότητα (Αποθήκης)", "Ποσότητα (Φυσικής Απογραφής)", "Ποσότητα (Διαφορά)", "Κόστος Συνόλου (Αποθήκης)", "Κόστος Συνόλου (Φυσικής Απογραφής)"}.Contains(e.Column.FieldName)) Then
                Exit Sub
            End If

            e.DefaultDraw()
            Dim r As Rectangle = e.Bounds
            r.Inflate(-1, -1)
            Dim font As Font = Footer_Draw_Font
            e.Graphics.FillRectangle(Brushes.Red, e.Bounds)
            Select Case e.Column.FieldName
                Case "ΜΚ Εγγραφής"
                    e.Graphics.FillRectangle(Brushes.Aquamarine, r)
                Case "Ποσότητα (Αποθήκης)", "Ποσότητα (Φυσικής Απογραφής)", "Ποσότητα (Διαφορά)"
                    e.Graphics.FillRectangle(Brushes.LightYellow, r)
                Case "Κόστος Συνόλου (Αποθήκης)", "Κόστος Συνόλου (Φυσικής Απογραφής)"
                    e.Graphics.FillRectangle(Brushes.Bisque, r)
            End Select
            e.Appearance.Font = font
            e.Appearance.DrawString(e.Cache, e.Info.DisplayText, r)
            e.Handled = True

        Catch ex As Exception
            ' Skip Error
        End Try
    End Sub

#End Region

End Class
