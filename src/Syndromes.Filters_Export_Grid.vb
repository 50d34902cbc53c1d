Imports DevExpress.Data.Filtering
Imports DevExpress.XtraBars
Imports DevExpress.Utils
Imports DevExpress.LookAndFeel
Imports System.ComponentModel
Imports DevExpress.XtraBars.Ribbon.ViewInfo
Imports DevExpress.Utils.Menu
Imports DevExpress.XtraGrid.Menu
Imports DevExpress.XtraGrid.Localization
Imports System.Data.SqlClient
Imports DevExpress.XtraEditors
Imports DevExpress.XtraEditors.Repository
Imports System.Drawing
Imports DevExpress.XtraGrid.Views.BandedGrid
Imports DevExpress.XtraGrid.Views.Grid
Imports DevExpress.XtraGrid.Views.Base
Imports DevExpress.XtraPrinting

Partial Public Class Syndromes
    Inherits DevExpress.XtraEditors.XtraForm

    'Ενεργοποίηση Αντιγραφών Header

    Private Sub BTN_Delete_Filter_ItemClick(sender As Object, e As ItemClickEventArgs) Handles BTN_Delete_Filter.ItemClick

        ' The delete runs only after a filter is picked and the user confirms; each failure in
        ' between ends up in the catch below, which shows the message together with the inner
        ' exception.
        Try

            ' Only a missing selection is rejected here; the update and rename handlers below also
            ' treat an EditValue of "-1" as no selection.
            If LUE_Row_Filter.EditValue Is Nothing Then
                XtraMessageBox.Show("Δεν έχετε επιλέξει φίλτρο προς διαγραφή",
                                    "Μήνυμα Σφάλματος",
                                    MessageBoxButtons.OK,
                                    MessageBoxIcon.Error)
                Exit Sub
            End If

            ' The display name comes from the lookup's own data row for the selected key and is
            ' used only in the confirmation text. If no row matches, the DirectCast or indexer
            ' throws and the catch reports it.
            Dim filter_name As String = DirectCast(REP_LUE_Row_Filter.GetDataSourceRowByKeyValue(LUE_Row_Filter.EditValue), DataRowView)("Όνομα Φίλτρου").ToString

            If XtraMessageBox.Show("Θέλετε να διαγράψετε το φίλτρο [" & filter_name & "] ?",
                                   "Μήνυμα Επιβεβαίωσης",
                                   MessageBoxButtons.YesNo,
                                   MessageBoxIcon.Question) = Windows.Forms.DialogResult.Yes Then
                ' The selected key is placed as a quoted literal in the WHERE clause on nr01, so
                ' only the row with that id is deleted.
                DATABASE_DELETE("DELETE FROM [DEM_DB].m0_settings_layout_filters WHERE nr01 = '" & LUE_Row_Filter.EditValue.ToString & "'")
                ' The grid's column filters are cleared so the list no longer shows the criteria
                ' of the filter that was just removed, and the lookup is then reloaded from the
                ' table.
                GV_List.ClearColumnsFilter()
                Call Fr_Load_Row_Filters()
            End If

        Catch ex As Exception
            XtraMessageBox.Show("Μη Αναμενόμενο Σφάλμα (BTN_Delete_Filter_ItemClick)." & vbNewLine &
                                "Σφάλμα: " & ex.Message & " " & If(ex.InnerException IsNot Nothing, ex.InnerException.ToString, ""),
                                "Μήνυμα Σφάλματος",
                                MessageBoxButtons.OK,
                                MessageBoxIcon.Error)
        End Try

    End Sub
    Private Sub BTN_Update_Filter_ItemClick(sender As Object, e As ItemClickEventArgs) Handles BTN_Update_Filter.ItemClick

        Try

            ' Both Nothing and the key "-1" count as no filter, so neither can be overwritten.
            If LUE_Row_Filter.EditValue Is Nothing OrElse LUE_Row_Filter.EditValue.ToString = "-1" Then
                XtraMessageBox.Show("Δεν έχετε επιλέξει φίλτρο.",
                                            "Μήνυμα Σφάλματος",
                                             MessageBoxButtons.OK,
                                            MessageBoxIcon.Error)
                Exit Sub
            End If

            ' The id is kept as a string before the reload, because the reload may replace the
            ' lookup's rows and its current value.
            Dim row_filter_id As String = LUE_Row_Filter.EditValue.ToString
            ' The grid's current ActiveFilterString replaces the stored value of the selected
            ' filter, after passing through EscapeSTR because it sits inside a quoted SQL literal.
            DATABASE_UPDATE("UPDATE [DEM_DB].m0_settings_layout_filters SET value = '" & EscapeSTR(GV_List.ActiveFilterString) & "' WHERE nr01 = '" & row_filter_id & "'")

            Call Fr_Load_Row_Filters()

            ' The saved id is assigned back as a ULong to reselect the same filter. A non-numeric
            ' id makes CULng throw, which the catch reports.
            LUE_Row_Filter.EditValue = CULng(row_filter_id)

            XtraMessageBox.Show("Ολοκληρώθηκε η ενημέρωση του επιλεγμένου φίλτρου.",
                           "Μήνυμα Ενημέρωσης",
                            MessageBoxButtons.OK,
                            MessageBoxIcon.Information)

        Catch ex As Exception
            XtraMessageBox.Show("Μη Αναμενόμενο Σφάλμα (BTN_Update_Filter_ItemClick)." & vbNewLine &
                               "Σφάλμα: " & ex.Message & " " & If(ex.InnerException IsNot Nothing, ex.InnerException.ToString, ""),
                               "Μήνυμα Σφάλματος",
                               MessageBoxButtons.OK,
                               MessageBoxIcon.Error)
        End Try

    End Sub
    ''' <summary>
    ''' The rename follows the same guard, save, reload and reselect steps as the update handler,
    ''' but it changes the Name column instead of the stored criteria.
    ''' </summary>
    Private Sub BTN_Rename_Filter_ItemClick(sender As Object, e As ItemClickEventArgs) Handles BTN_Rename_Filter.ItemClick
        Try

            If LUE_Row_Filter.EditValue Is Nothing OrElse LUE_Row_Filter.EditValue.ToString = "-1" Then
                XtraMessageBox.Show("Δεν έχετε επιλέξει φίλτρο.",
                                    "Μήνυμα Σφάλματος",
                                    MessageBoxButtons.OK,
                                    MessageBoxIcon.Error)
                Exit Sub
            End If

            Dim id As String = LUE_Row_Filter.EditValue.ToString

            ' A plain TextEdit is supplied as the input editor. With DefaultButtonIndex 0, the
            ' first dialog button is the default one.
            Dim inputBox As New DevExpress.XtraEditors.TextEdit()
            Dim inputBoxArgs As New XtraInputBoxArgs With {
                                                            .Caption = "Μετονομασία Φίλτρου",
                                                            .Prompt = "Νέο Όνομα Φίλτρου:",
                                                            .Editor = inputBox,
                                                            .DefaultButtonIndex = 0
                                                        }

            Dim result = XtraInputBox.Show(inputBoxArgs)

            ' A Nothing result is ignored. Any other result is saved, including empty text.
            If result IsNot Nothing Then

                ' The typed name passes through String_Limit with a limit of 50 before it is
                ' escaped and stored.
                result = String_Limit(result.ToString, 50)

                DATABASE_UPDATE("UPDATE [DEM_DB].m0_settings_layout_filters SET Name = '" & EscapeSTR(result.ToString) & "' WHERE nr01 = '" & id & "'")

                Call Fr_Load_Row_Filters()

                ' The renamed filter is reselected by its id after the lookup reloads, the same
                ' way as after an update.
                LUE_Row_Filter.EditValue = CULng(id)

                XtraMessageBox.Show("Ολοκληρώθηκε η μετονομασία του επιλεγμένου φίλτρου.",
                               "Μήνυμα Ενημέρωσης",
                                MessageBoxButtons.OK,
                                MessageBoxIcon.Information)
            End If

        Catch ex As Exception
            XtraMessageBox.Show("Μη Αναμενόμενο Σφάλμα (BTN_Rename_Filter_ItemClick)." & vbNewLine & "Σφάλμα: " & ex.Message & " " & If(ex.InnerException IsNot Nothing, ex.InnerException.ToString(), ""), "Μήνυμα Σφάλματος", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

#Region "Export (1)"

    ''' <summary>
    ''' XLSX export writes the whole grid control (Grid_List), whereas the Word and PDF handlers
    ''' export only the GV_List view.
    ''' </summary>
    Private Sub BTN_Export_XLS_ItemClick(sender As Object, e As ItemClickEventArgs) Handles BTN_Export_XLS.ItemClick

        Try

            ' Only a missing data source stops the export; a bound source with zero rows still
            ' goes on to the save dialog.
            If GV_List.DataSource Is Nothing Then
                XtraMessageBox.Show(Me, "Η λίστα είναι άδεια.", "Μήνυμα Ενημέρωσης", MessageBoxButtons.OK, MessageBoxIcon.Information)
                Exit Sub
            End If

            ' The MessageControl is created even when it is never shown, so its RDG_Value decides
            ' the export type in both cases.
            Dim MessageBoxExt As New MessageControl

            ' More than one view on the grid control means child lists are present, and the user
            ' must confirm and choose an export style through the MessageControl dialog. Cancel
            ' ends the export.
            If Grid_List.Views.Count > 1 Then
                ' A separate look-and-feel object fixes the Bezier skin for this dialog only.
                Dim lf As New UserLookAndFeel(Me)
                lf.SetSkinStyle(SkinStyle.Bezier)
                If XtraDialog.Show(lf, MessageBoxExt, "Εντοπίστηκαν Θυγατρικές Λίστες", MessageBoxButtons.OKCancel) = DialogResult.OK Then
                Else
                    Exit Sub
                End If
            End If

            Dim saveFileDialog As New XtraSaveFileDialog
            saveFileDialog.Filter = "Excel Documents (.xlsx)|*.xlsx"
            saveFileDialog.Title = "Αποθήκευση Αρχείου"
            saveFileDialog.InitialDirectory = Environment.GetFolderPath(Environment.SpecialFolder.Desktop)
            If saveFileDialog.ShowDialog() = DialogResult.OK Then
                Dim options As New DevExpress.XtraPrinting.XlsxExportOptions
                options.SheetName = "Δεδομένα Λίστας"

                ' An RDG_Value of "1" selects data-aware export; any other value, including an
                ' unset one, selects WYSIWYG.
                If MessageBoxExt.RDG_Value = "1" Then
                    ' ExportSettings.DefaultExportType is a process-wide static setting, so the
                    ' choice stays in effect for later exports until it is set again.
                    DevExpress.Export.ExportSettings.DefaultExportType = DevExpress.Export.ExportType.DataAware
                Else
                    DevExpress.Export.ExportSettings.DefaultExportType = DevExpress.Export.ExportType.WYSIWYG
                End If

                Grid_List.ExportToXlsx(saveFileDialog.FileName, options)

                ' The offer to open the file appears only if a file exists at the chosen path
                ' after the export.
                If Check_File_Exists(saveFileDialog.FileName) = True Then
                    If XtraMessageBox.Show("Επιτυχής εξαγωγή δεδομένων.
Θέλετε να ανοίξετε το αρχείο ?", "Μήνυμα Επιβεβαίωσης", MessageBoxButtons.YesNo, MessageBoxIcon.Question) = Windows.Forms.DialogResult.Yes Then
                        ' The file name is wrapped in quotes and handed to Process.Start, which
                        ' opens it with the program associated with its extension.
                        Process.Start(ControlChars.Quote + saveFileDialog.FileName + ControlChars.Quote)
                    End If
                End If
            End If

        Catch ex As Exception
            XtraMessageBox.Show("Σφάλμα κατά την εξαγωγή δεδομένων." & vbNewLine &
                                           vbNewLine &
                                           "Σφάλμα: " & ex.Message,
                                           "Μήνυμα Σφάλματος",
                                           MessageBoxButtons.OK,
                                           MessageBoxIcon.Exclamation)
        End Try

    End Sub
    Private Sub BTN_Export_DOC_ItemClick(sender As Object, e As ItemClickEventArgs) Handles BTN_Export_DOC.ItemClick

        Try

            If GV_List.DataSource Is Nothing Then
                XtraMessageBox.Show(Me, "Η λίστα είναι άδεια.", "Μήνυμα Ενημέρωσης", MessageBoxButtons.OK, MessageBoxIcon.Information)
                Exit Sub
            End If

            Dim saveFileDialog As New XtraSaveFileDialog
            saveFileDialog.Filter = "Word Documents (.docx)|*.docx"
            saveFileDialog.Title = "Αποθήκευση Αρχείου"
            saveFileDialog.InitialDirectory = Environment.GetFolderPath(Environment.SpecialFolder.Desktop)
            If saveFileDialog.ShowDialog() = DialogResult.OK Then
                ' The Word export writes a single continuous document and keeps the grid's row
                ' heights rather than fitting rows to their content.
                Dim options As New DevExpress.XtraPrinting.DocxExportOptions With {.ExportMode = DevExpress.XtraPrinting.DocxExportMode.SingleFile, .KeepRowHeight = True}
                GV_List.ExportToDocx(saveFileDialog.FileName, options)
                If Check_File_Exists(saveFileDialog.FileName) = True Then
                    If XtraMessageBox.Show(Me, "Επιτυχής εξαγωγή δεδομένων.
Θέλετε να ανοίξετε το αρχείο ?", "Μήνυμα Επιβεβαίωσης", MessageBoxButtons.YesNo, MessageBoxIcon.Question) = Windows.Forms.DialogResult.Yes Then
                        Process.Start(ControlChars.Quote + saveFileDialog.FileName + ControlChars.Quote)
                    End If

                End If
            End If

        Catch ex As Exception
            XtraMessageBox.Show(Me, "Σφάλμα κατά την εξαγωγή δεδομένων." & vbNewLine &
                                           vbNewLine &
                                           "Σφάλμα: " & ex.Message,
                                           "Μήνυμα Σφάλματος",
                                           MessageBoxButtons.OK,
                                           MessageBoxIcon.Exclamation)
        End Try

    End Sub
    Private Sub BTN_Export_PDF_ItemClick(sender As Object, e As ItemClickEventArgs) Handles BTN_Export_PDF.ItemClick

        Try

            If GV_List.DataSource Is Nothing Then
                XtraMessageBox.Show(Me, "Η λίστα είναι άδεια.", "Μήνυμα Ενημέρωσης", MessageBoxButtons.OK, MessageBoxIcon.Information)
                Exit Sub
            End If

            Dim saveFileDialog As New XtraSaveFileDialog
            saveFileDialog.Filter = "PDF Documents (.pdf)|*.pdf"
            saveFileDialog.Title = "Αποθήκευση Αρχείου"
            saveFileDialog.InitialDirectory = Environment.GetFolderPath(Environment.SpecialFolder.Desktop)
            If saveFileDialog.ShowDialog() = DialogResult.OK Then
                ' The PDF export uses the view's default settings, because no options object is
                ' passed.
                GV_List.ExportToPdf(saveFileDialog.FileName)
                If Check_File_Exists(saveFileDialog.FileName) = True Then
                    If XtraMessageBox.Show(Me, "Επιτυχής εξαγωγή δεδομένων.
Θέλετε να ανοίξετε το αρχείο ?", "Μήνυμα Επιβεβαίωσης", MessageBoxButtons.YesNo, MessageBoxIcon.Question) = Windows.Forms.DialogResult.Yes Then
                        Process.Start(ControlChars.Quote + saveFileDialog.FileName + ControlChars.Quote)
                    End If
                End If
            End If

        Catch ex As Exception
            XtraMessageBox.Show(Me, "Σφάλμα κατά την εξαγωγή δεδομένων." & vbNewLine &
                                           vbNewLine &
                                           "Σφάλμα: " & ex.Message,
                                           "Μήνυμα Σφάλματος",
                                           MessageBoxButtons.OK,
                                           MessageBoxIcon.Exclamation)
        End Try

    End Sub
#End Region

#Region "Remove Customize Pages.."

    ''' <summary>
    ''' Right-clicking a ribbon page header hides every menu link whose caption equals the localized
    ''' "show Quick Access Toolbar" text. Matching on the active localizer's string keeps this
    ''' working under any UI language, and failures are ignored.
    ''' </summary>
    Private Sub RibbonControl1_ShowCustomizationMenu(ByVal sender As Object, ByVal e As DevExpress.XtraBars.Ribbon.RibbonCustomizationMenuEventArgs) Handles RibbonControl1.ShowCustomizationMenu

        Try
            If e.HitInfo.HitTest = RibbonHitTest.PageHeader Then
                Dim menu As PopupMenuBase = e.CustomizationMenu
                For Each link As BarItemLink In menu.ItemLinks
                    link.Visible = (link.Caption <> DevExpress.XtraBars.Localization.BarLocalizer.Active.GetLocalizedString(DevExpress.XtraBars.Localization.BarString.ShowQATText))
                Next
            End If
        Catch ex As Exception

        End Try

    End Sub

#End Region

#Region "Grid List Options"

    ''' <summary>
    ''' While a band header is drawn inside the customization form, it is painted with the band's
    ''' own header back colour when one is set. AllowColoring lets that colour show through the
    ''' skin.
    ''' </summary>
    Private Sub GV_List_CustomDrawBandHeader(sender As Object, e As DevExpress.XtraGrid.Views.BandedGrid.BandHeaderCustomDrawEventArgs) Handles GV_List.CustomDrawBandHeader, GV_Ananewseis.CustomDrawBandHeader
        Try

            If e.Info.CustomizationForm = True Then
                ' With `And`, both operands are always evaluated, so a Nothing band throws at the
                ' colour check and the empty catch leaves the default drawing in place.
                If e.Band IsNot Nothing And e.Band.AppearanceHeader.BackColor <> Color.Empty Then
                    e.Appearance.BackColor = e.Band.AppearanceHeader.BackColor
                    e.Info.AllowColoring = True
                End If
            End If

        Catch ex As Exception

        End Try
    End Sub
    ''' <summary>
    ''' This does the same for column headers, so in the customization form each column keeps the
    ''' header colour it has in the grid.
    ''' </summary>
    Private Sub GV_List_CustomDrawColumnHeader(sender As Object, e As ColumnHeaderCustomDrawEventArgs) Handles GV_List.CustomDrawColumnHeader, GV_Ananewseis.CustomDrawColumnHeader
        Try

            If e.Info.CustomizationForm = True Then
                If e.Column IsNot Nothing And e.Column.AppearanceHeader.BackColor <> Color.Empty Then
                    e.Appearance.BackColor = e.Column.AppearanceHeader.BackColor
                    e.Info.AllowColoring = True
                End If
            End If

        Catch ex As Exception

        End Try
    End Sub

    Private Sub GV_List_CustomDrawFilterPanel(sender As Object, e As DevExpress.XtraGrid.Views.Base.CustomDrawObjectEventArgs) Handles GV_List.CustomDrawFilterPanel, GV_Ananewseis.CustomDrawFilterPanel
        ' The filter panel shows only while the list is filtered; these colours make that stand out.
        e.Appearance.BackColor = Color.LightYellow
        e.Appearance.ForeColor = Color.Blue
    End Sub
    ''' <summary>
    ''' Row menus are rebuilt only when the click hits a column on a row with a handle above -1,
    ''' which excludes headers, group rows and other negative handles. Column menus lose the Group
    ''' By and auto-filter-row items.
    ''' </summary>
    Private Sub GV_List_PopupMenuShowing(ByVal sender As Object, ByVal e As PopupMenuShowingEventArgs) Handles GV_List.PopupMenuShowing, GV_Ananewseis.PopupMenuShowing

        ' If the sender is not a GridView, View is Nothing and the later View.Name call throws
        ' into the empty catch, so the menu shows unchanged.
        Dim View As GridView = TryCast(sender, GridView)

        Try

            If e.MenuType = GridMenuType.Row Then

                If Not e.HitInfo.Column Is Nothing Then
                    If e.HitInfo.RowHandle > -1 Then

                        ' The default row menu is cleared first, so only the copy items and the
                        ' view-specific items listed below appear.
                        e.Menu.Items.Clear()
                        ' The check item starts in the state of Copy_Headers_Enabled, and
                        ' OnHeaders_Enabled_ItemCheck receives its check changes.
                        e.Menu.Items.Add(New DXMenuCheckItem("Ενεργοποίηση Κεφαλίδων", Copy_Headers_Enabled, My.Resources.grid_16x16, AddressOf OnHeaders_Enabled_ItemCheck))
                        e.Menu.Items.Add(New DXMenuItem("Αντιγραφή", AddressOf OnCopy_PainText_ItemClick, My.Resources.copy_16x16))
                        e.Menu.Items.Add(New DXMenuItem("Αντιγραφή (Formated)", AddressOf OnCopy_Formated_ItemClick, My.Resources.copy_16x16))

                        ' The extra items depend on the view's Name. "View_Main" gets subscription
                        ' add, edit, delete and renew; "View_Ananewseis" gets add, renew, and edit
                        ' or delete of a renewal. Any other view gets only the three copy items.
                        Select Case View.Name.ToString
                            Case "View_Main"
                                e.Menu.Items.Add(New DXMenuItem("Προσθήκη Συνδρομής", AddressOf On_add_Syndromhs, My.Resources.add_16x16) With {.BeginGroup = True})
                                e.Menu.Items.Add(New DXMenuItem("Διαχείριση Συνδρομής", AddressOf On_Edit_Syndromhs, My.Resources.edit_16x16))
                                e.Menu.Items.Add(New DXMenuItem("Διαγραφή Συνδρομής", AddressOf On_Delete_Syndromhs, My.Resources.remove_16x16))

                                e.Menu.Items.Add(New DXMenuItem("Ανανέωση Συνδρομής", AddressOf On_Ananewsh_Syndromhs, My.Resources.refresh2_16x16) With {.BeginGroup = True})

                            Case "View_Ananewseis"

                                e.Menu.Items.Add(New DXMenuItem("Προσθήκη Συνδρομής", AddressOf On_add_Syndromhs, My.Resources.add_16x16) With {.BeginGroup = True})
                                e.Menu.Items.Add(New DXMenuItem("Ανανέωση Συνδρομής", AddressOf On_Ananewsh_Syndromhs, My.Resources.refresh2_16x16) With {.BeginGroup = True})
                                e.Menu.Items.Add(New DXMenuItem("Διαχείριση Ανανέωσης", AddressOf On_Ananewsh_Edit, My.Resources.edit_16x16))
                                e.Menu.Items.Add(New DXMenuItem("Διαγραφή Ανανέωσης", AddressOf On_Ananewsh_Delete, My.Resources.remove_16x16))

                        End Select

                    End If
                End If

            End If

            ' Both named views remove the same two column-menu entries; views with other names
            ' keep the full column menu.
            If e.MenuType = GridMenuType.Column Then
                Select Case View.Name.ToString
                    Case "View_Main"
                        e.Menu.Remove(GridStringId.MenuColumnGroup)
                        e.Menu.Remove(GridStringId.MenuColumnAutoFilterRowShow)
                    Case "View_Ananewseis"
                        e.Menu.Remove(GridStringId.MenuColumnGroup)
                        e.Menu.Remove(GridStringId.MenuColumnAutoFilterRowShow)

                End Select
            End If

        Catch ex As Exception

        End Try

    End Sub
    ''' <summary>
    ''' This handler has no try block, so a sender that is not a GridView throws here.
    ''' </summary>
    Private Sub GV_List_ShowCustomizationForm(sender As Object, e As EventArgs) Handles GV_List.ShowCustomizationForm, GV_Ananewseis.ShowCustomizationForm
        Dim View As GridView = TryCast(sender, GridView)
        View.CustomizationForm.BackColor = Color.LightYellow
        View.CustomizationForm.Text = "Διαχείριση Στηλών"
    End Sub

    ''' <summary>
    ''' Footers of hidden columns are skipped. In "View_Main" and "View_Ananewseis", only the listed
    ''' field names are custom-drawn, and the rest keep the default footer.
    ''' </summary>
    Private Sub GV_List_CustomDrawFooterCell(ByVal sender As Object, ByVal e As FooterCellCustomDrawEventArgs) Handles GV_List.CustomDrawFooterCell, GV_Ananewseis.CustomDrawFooterCell
        Try

            If e.Column.Visible = False Then Exit Sub


            Select Case TryCast(sender, DevExpress.XtraGrid.Views.Grid.GridView).Name
                Case "View_Main"
                    If {"Κωδ.", "Πρόβλεψη Τιμής Ανανέωσης", "Σύνολο Ανανεώσεων", "Αγορές", "Πωλήσεις", "Κέρδος"}.Contains(e.Column.FieldName) = False Then Exit Sub
                Case "View_Ananewseis"
                    If {"Κωδ.", "Σύνολο Αγοράς", "Σύνολο Πώλησης", "Σύνολο Κέρδους"}.Contains(e.Column.FieldName) = False Then Exit Sub
                ' Views with any other name fall through and have every visible footer cell
                ' custom-drawn.
                Case Else
            End Select

            ' The default footer is drawn first and then painted over. e.Handled at the end stops
            ' the grid from drawing the cell again on top.
            e.DefaultDraw()
            Dim textRect = e.Bounds
            ' Shrinking the rectangle by one pixel on each side leaves a blue border. For example,
            ' bounds at (0,0) sized 100×20 give an inner area at (1,1) sized 98×18.
            textRect.Inflate(-1, -1)

            ' The inner area is filled with the column's header back colour, so each footer cell
            ' matches its header. The brush is disposed by the Using block.
            Using backBrush As New SolidBrush(e.Column.AppearanceHeader.BackColor)
                e.Graphics.FillRectangle(Brushes.Blue, e.Bounds)
                e.Graphics.FillRectangle(backBrush, textRect)
                ' Footer_Font is set on the appearance before the footer's display text is drawn
                ' into the inner rectangle.
                e.Appearance.Font = Footer_Font
                e.Appearance.DrawString(e.Cache, e.Info.DisplayText, textRect)
            End Using
            e.Handled = True

        Catch ex As Exception

        End Try
    End Sub

#End Region

End Class
