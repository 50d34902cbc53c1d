' Handles the ribbon and grid events of the mass-entry form: saving and renaming the stored row
' filter picked in LUE_Row_Filter, exporting the list to XLSX, DOCX or PDF, and adjusting how
' GV_List draws and which context menus it offers. Both filter handlers write to
' m0_settings_layout_filters through DATABASE_UPDATE and then call Fr_Load_Row_Filters before
' reselecting the same ID. The reload must come first, so the selection lands in the refreshed
' lookup. The three export handlers share one flow: they require a grid data source and ask for a
' path that starts on the desktop. After exporting, they offer to open the file only if
' Check_File_Exists finds it.
Imports System.Security.Cryptography
Imports SelteVel_ERP_Manager.Mod_Functions
Imports SelteVel_ERP_Manager.Mod_SQL_Functions
Imports DevExpress.Data
Imports DevExpress.LookAndFeel
Imports DevExpress.Utils.Menu
Imports DevExpress.Utils.Svg
Imports DevExpress.XtraBars
Imports DevExpress.XtraEditors
Imports DevExpress.XtraEditors.Controls
Imports DevExpress.XtraGrid.Views.BandedGrid
Imports DevExpress.XtraGrid.Views.Grid
Imports DevExpress.XtraLayout
Imports DevExpress.XtraPrinting
Imports MySqlX.XDevAPI.Relational

Partial Public Class Misthodosia_Add_Mass
    Inherits DevExpress.XtraEditors.XtraForm

    ''' <summary>
    ''' Stores the grid's current ActiveFilterString as the Value of the selected filter row, keyed
    ''' by nr01. EditValue is Nothing when no filter is chosen, so the guard stops before any write.
    ''' </summary>
    Private Sub BTN_Update_Filter_ItemClick(sender As Object, e As ItemClickEventArgs) Handles BTN_Update_Filter.ItemClick

        Try

            If LUE_Row_Filter.EditValue Is Nothing Then
                XtraMessageBox.Show("Δεν έχετε επιλέξει φίλτρο.", "Μήνυμα Σφάλματος", MessageBoxButtons.OK, MessageBoxIcon.Error)
                Exit Sub
            End If

            Dim Filter_ID As String = LUE_Row_Filter.EditValue.ToString

            ' The filter text goes through EscapeSTR because it is placed inside a quoted SQL
            ' literal.
            Call DATABASE_UPDATE("UPDATE [DEM_DB].m0_settings_layout_filters SET 
Value = '" & EscapeSTR(GV_List.ActiveFilterString) & "' WHERE nr01 = '" & Filter_ID & "'")

            ' Reloading rebuilds the lookup's list, so the selection is set again only after this
            ' call returns.
            Call Fr_Load_Row_Filters()

            ' Reselects the same filter, converting the saved text back to an unsigned long; for
            ' example "12" becomes 12UL.
            LUE_Row_Filter.EditValue = CULng(Filter_ID)

            XtraMessageBox.Show("Ολοκληρώθηκε η ενημέρωση του επιλεγμένου φίλτρου.", "Μήνυμα Ενημέρωσης", MessageBoxButtons.OK, MessageBoxIcon.Information)

        Catch ex As Exception
            XtraMessageBox.Show("Μη Αναμενόμενο Σφάλμα (BTN_Update_Filter_ItemClick)." & vbNewLine & "Σφάλμα: " & ex.Message & " " & If(ex.InnerException IsNot Nothing, ex.InnerException.ToString, ""), "Μήνυμα Σφάλματος", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try

    End Sub

    ''' <summary>
    ''' Asks for a new name in an XtraInputBox that uses a TextEdit as its editor. If the box
    ''' returns Nothing, nothing is written and the list is not reloaded.
    ''' </summary>
    Private Sub BTN_Rename_Filter_ItemClick(sender As Object, e As ItemClickEventArgs) Handles BTN_Rename_Filter.ItemClick
        Try

            If LUE_Row_Filter.EditValue Is Nothing Then
                XtraMessageBox.Show("Δεν έχετε επιλέξει φίλτρο.", "Μήνυμα Σφάλματος", MessageBoxButtons.OK, MessageBoxIcon.Error)
                Exit Sub
            End If

            Dim Filter_ID As String = LUE_Row_Filter.EditValue.ToString
            Dim TXT As New TextEdit
            Dim args As New XtraInputBoxArgs()
            args.Caption = "Μετονομασία Φίλτρου"
            args.Prompt = "Νέο Όνομα Φίλτρου:"
            args.Editor = TXT

            args.DefaultButtonIndex = 0
            Dim result As Object = XtraInputBox.Show(args)


            If result IsNot Nothing Then

                ' The entered name passes through String_Limit with 50, and then through
                ' EscapeSTR, before it reaches the UPDATE.
                result = String_Limit(result.ToString, 50)

                Call DATABASE_UPDATE("UPDATE [DEM_DB].m0_settings_layout_filters SET Name = '" & EscapeSTR(result.ToString) & "' WHERE nr01 = '" & Filter_ID & "'")

                Call Fr_Load_Row_Filters()

                LUE_Row_Filter.EditValue = CULng(Filter_ID)

                XtraMessageBox.Show("Ολοκληρώθηκε η μετονομασία του επιλεγμένου φίλτρου.", "Μήνυμα Ενημέρωσης", MessageBoxButtons.OK, MessageBoxIcon.Information)
            End If

        Catch ex As Exception
            XtraMessageBox.Show("Μη Αναμενόμενο Σφάλμα (BTN_Rename_Filter_ItemClick)." & vbNewLine & "Σφάλμα: " & ex.Message & " " & If(ex.InnerException IsNot Nothing, ex.InnerException.ToString(), ""), "Μήνυμα Σφάλματος", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

    ''' <summary>
    ''' When the grid holds more than one view, a MessageControl dialog in the Bezier skin is shown,
    ''' and Cancel aborts. The control's RDG_Value then picks the export mode: "1" gives DataAware
    ''' and anything else gives WYSIWYG.
    ''' </summary>
    Private Sub BTN_Export_XLS_ItemClick(sender As Object, e As ItemClickEventArgs) Handles BTN_Export_XLSX.ItemClick

        Try

            If GV_List.DataSource Is Nothing Then
                XtraMessageBox.Show(Me, "Η λίστα είναι άδεια.", "Μήνυμα Ενημέρωσης", MessageBoxButtons.OK, MessageBoxIcon.Information)
                Exit Sub
            End If

            ' Created even when the dialog is not shown, so RDG_Value can still be read later.
            ' With a single view, the control's initial RDG_Value decides the mode.
            Dim message As New MessageControl()

            If Grid_List.Views.Count > 1 Then

                Dim LF As New DevExpress.LookAndFeel.UserLookAndFeel(Me)
                LF.SetSkinStyle(DevExpress.LookAndFeel.SkinStyle.Bezier)
                If XtraDialog.Show(LF, message, "Εντοπίστηκαν Θυγατρικές Λίστες", MessageBoxButtons.OKCancel) <> DialogResult.OK Then Exit Sub

            End If


            Dim DLG As New XtraSaveFileDialog()
            DLG.Filter = "Excel Documents (.xlsx)|*.xlsx"
            DLG.Title = "Αποθήκευση Αρχείου"
            DLG.InitialDirectory = Environment.GetFolderPath(Environment.SpecialFolder.Desktop)

            With DLG

                ' Export runs whenever a file was chosen; the dialog choice only sets the export
                ' mode below.
                If .ShowDialog() = DialogResult.OK Then

                    Dim options As New XlsxExportOptions() With {.SheetName = "Δεδομένα Λίστας"}

                    ' PrintDetails makes the export include the child (detail) rows as well as the
                    ' master rows.
                    GV_List.OptionsPrint.PrintDetails = True

                    If message.RDG_Value = "1" Then
                        ' ExportSettings.DefaultExportType is a static setting, so the mode chosen
                        ' here stays in effect for later exports until something changes it.
                        DevExpress.Export.ExportSettings.DefaultExportType = DevExpress.Export.ExportType.DataAware
                    Else
                        DevExpress.Export.ExportSettings.DefaultExportType = DevExpress.Export.ExportType.WYSIWYG
                    End If


                    ' Exports through the grid control rather than GV_List, so the export runs
                    ' over the grid and its views.
                    Grid_List.ExportToXlsx(.FileName, options)

                    ' The offer to open the file appears only when the file is found on disk after
                    ' the export.
                    If Check_File_Exists(.FileName) Then
                        If XtraMessageBox.Show("Επιτυχής εξαγωγή δεδομένων." & vbNewLine & "Θέλετε να ανοίξετε το αρχείο ?", "Μήνυμα Επιβεβαίωσης", MessageBoxButtons.YesNo, MessageBoxIcon.Question) = DialogResult.Yes Then
                            ' Opens the exported file with the program associated with its
                            ' extension; the path is wrapped in double quotes.
                            Process.Start(""""c + .FileName + """"c)
                        End If
                    End If

                End If
            End With

        Catch ex As Exception
            XtraMessageBox.Show("Σφάλμα κατά την εξαγωγή δεδομένων." & vbNewLine & vbNewLine & "Σφάλμα: " & ex.Message, "Μήνυμα Σφάλματος", MessageBoxButtons.OK, MessageBoxIcon.Warning)
        End Try

    End Sub

    ''' <summary>
    ''' Exports GV_List to a single DOCX file that keeps row heights, using the same guard, dialog
    ''' and open prompt as the XLSX export.
    ''' </summary>
    Private Sub BTN_Export_DOCX_ItemClick(sender As Object, e As ItemClickEventArgs) Handles BTN_Export_DOCX.ItemClick

        Try

            If GV_List.DataSource Is Nothing Then
                XtraMessageBox.Show(Me, "Η λίστα είναι άδεια.", "Μήνυμα Ενημέρωσης", MessageBoxButtons.OK, MessageBoxIcon.Information)
                Exit Sub
            End If

            Dim DLG As New XtraSaveFileDialog()
            DLG.Filter = "Word Documents (.docx)|*.docx"
            DLG.Title = "Αποθήκευση Αρχείου"
            DLG.InitialDirectory = Environment.GetFolderPath(Environment.SpecialFolder.Desktop)

            With DLG

                If .ShowDialog() = DialogResult.OK Then

                    Dim options As New DocxExportOptions() With {.ExportMode = DocxExportMode.SingleFile, .KeepRowHeight = True}
                    GV_List.ExportToDocx(.FileName, options)

                    If Check_File_Exists(.FileName) Then
                        If XtraMessageBox.Show(Me, "Επιτυχής εξαγωγή δεδομένων." & vbNewLine & "Θέλετε να ανοίξετε το αρχείο ?", "Μήνυμα Επιβεβαίωσης", MessageBoxButtons.YesNo, MessageBoxIcon.Question) = DialogResult.Yes Then
                            Process.Start(""""c + .FileName + """"c)
                        End If
                    End If

                End If

            End With

        Catch ex As Exception
            XtraMessageBox.Show(Me, "Σφάλμα κατά την εξαγωγή δεδομένων." & vbNewLine & vbNewLine & "Σφάλμα: " & ex.Message, "Μήνυμα Σφάλματος", MessageBoxButtons.OK, MessageBoxIcon.Warning)
        End Try

    End Sub

    ''' <summary>
    ''' Exports GV_List to PDF with default options; there is no export-mode choice here, unlike the
    ''' XLSX path.
    ''' </summary>
    Private Sub BTN_Export_PDF_ItemClick(sender As Object, e As ItemClickEventArgs) Handles BTN_Export_PDF.ItemClick

        Try

            If GV_List.DataSource Is Nothing Then
                XtraMessageBox.Show(Me, "Η λίστα είναι άδεια.", "Μήνυμα Ενημέρωσης", MessageBoxButtons.OK, MessageBoxIcon.Information)
                Exit Sub
            End If

            Dim DLG As New XtraSaveFileDialog()
            DLG.Filter = "PDF Documents (.pdf)|*.pdf"
            DLG.Title = "Αποθήκευση Αρχείου"
            DLG.InitialDirectory = Environment.GetFolderPath(Environment.SpecialFolder.Desktop)

            With DLG

                If .ShowDialog() = DialogResult.OK Then

                    GV_List.ExportToPdf(.FileName)

                    If Check_File_Exists(.FileName) Then
                        If XtraMessageBox.Show(Me, "Επιτυχής εξαγωγή δεδομένων." & vbNewLine & "Θέλετε να ανοίξετε το αρχείο ?", "Μήνυμα Επιβεβαίωσης", MessageBoxButtons.YesNo, MessageBoxIcon.Question) = DialogResult.Yes Then
                            Process.Start(""""c + .FileName + """"c)
                        End If
                    End If

                End If

            End With

        Catch ex As Exception
            XtraMessageBox.Show(Me, "Σφάλμα κατά την εξαγωγή δεδομένων." & vbNewLine & vbNewLine & "Σφάλμα: " & ex.Message, "Μήνυμα Σφάλματος", MessageBoxButtons.OK, MessageBoxIcon.Warning)
        End Try

    End Sub

    ''' <summary>
    ''' Hides the Minimize Ribbon entry in the quick-access toolbar's customization menu. Each link
    ''' caption is compared with the localized string, so the match holds under whichever
    ''' BarLocalizer is active. Exceptions are swallowed, so a failure only leaves the menu
    ''' unchanged.
    ''' </summary>
    Private Sub RibbonControl1_ShowCustomizationMenu(sender As Object, e As DevExpress.XtraBars.Ribbon.RibbonCustomizationMenuEventArgs) Handles RibbonControl1.ShowCustomizationMenu
        Try

            If e.HitInfo.HitTest = DevExpress.XtraBars.Ribbon.ViewInfo.RibbonHitTest.QuickAccessToolbar Then
                For Each item As DevExpress.XtraBars.BarItemLink In e.CustomizationMenu.ItemLinks
                    item.Visible = item.Caption <> DevExpress.XtraBars.Localization.BarLocalizer.Active.GetLocalizedString(DevExpress.XtraBars.Localization.BarString.MinimizeRibbon)
                Next item
            End If

        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' In the customization form, band headers are drawn without their custom colours unless
    ''' AllowColoring is set. This copies the band's header BackColor so hidden bands keep the tint
    ''' they have in the grid. It applies only when a colour was set, that is, when it is not
    ''' Color.Empty.
    ''' </summary>
    Private Sub GV_List_CustomDrawBandHeader(sender As Object, e As DevExpress.XtraGrid.Views.BandedGrid.BandHeaderCustomDrawEventArgs) Handles GV_List.CustomDrawBandHeader
        Try

            If e.Info.CustomizationForm AndAlso (e.Band IsNot Nothing And e.Band.AppearanceHeader.BackColor <> Color.Empty) Then
                e.Appearance.BackColor = e.Band.AppearanceHeader.BackColor
                e.Info.AllowColoring = True
            End If

        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>
    ''' Does the same for column headers: a column listed in the customization form shows its header
    ''' BackColor when one is set.
    ''' </summary>
    Private Sub GV_List_CustomDrawColumnHeader(sender As Object, e As DevExpress.XtraGrid.Views.Grid.ColumnHeaderCustomDrawEventArgs) Handles GV_List.CustomDrawColumnHeader
        Try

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

    ''' <summary>
    ''' The row menu is replaced only for a right-click on a data cell: a column must be hit and
    ''' RowHandle must be above -1. Group rows and other special rows have negative handles and keep
    ''' the grid's default menu.
    ''' </summary>
    Private Sub GV_List_PopupMenuShowing(sender As Object, e As PopupMenuShowingEventArgs) Handles GV_List.PopupMenuShowing
        Dim View As GridView = TryCast(sender, GridView)

        Try

            If e.MenuType = DevExpress.XtraGrid.Views.Grid.GridMenuType.Row AndAlso e.HitInfo.Column IsNot Nothing AndAlso e.HitInfo.RowHandle > -1 Then

                e.Menu.Items.Clear()
                ' The check item shows the current Copy_Headers_Enabled state, and
                ' OnHeaders_Enabled_ItemCheck handles toggling it.
                e.Menu.Items.Add(New DXMenuCheckItem("Ενεργοποίηση Κεφαλίδων", Copy_Headers_Enabled, My.Resources.grid_16x16, AddressOf OnHeaders_Enabled_ItemCheck))
                e.Menu.Items.Add(New DXMenuItem("Αντιγραφή", AddressOf OnCopy_PainText_ItemClick, My.Resources.copy_16x16))
                e.Menu.Items.Add(New DXMenuItem("Αντιγραφή (Formated)", AddressOf OnCopy_Formated_ItemClick, My.Resources.copy_16x16))

                ' View comes from TryCast on the sender; the view-specific items are added only
                ' for the view named "View_Main".
                Select Case View.Name.ToString

                    Case "View_Main"
                        e.Menu.Items.Add(New DXMenuItem("Αφαίρεση Μεμονωμένης Εγγραφής", AddressOf On_Remove_GV_List, My.Resources.remove_16x16) With {.BeginGroup = True})

                        ' The three payment-source actions appear only when the clicked column's
                        ' FieldName is "Ποσό Πληρωμής". Each lambda calls its handler with no
                        ' arguments, so the handler works from the grid's current state.
                        If e.HitInfo.Column.FieldName = "Ποσό Πληρωμής" Then
                            e.Menu.Items.Add(New DXMenuItem("Ποσό Από Bonus", Sub() On_Plhrwmh_From_Bonus(), My.Resources.move_right_16x16) With {.BeginGroup = True})
                            e.Menu.Items.Add(New DXMenuItem("Ποσό Από Μισθό", Sub() On_Plhrwmh_From_Misthos(), My.Resources.move_right_16x16))
                            e.Menu.Items.Add(New DXMenuItem("Ποσό Από Σύνολο (Bonus + Μισθός)", Sub() On_Plhrwmh_From_Bonus_And_Misthos(), My.Resources.move_right_16x16))
                        End If

                End Select

            End If

            ' For column-header menus in View_Main, removes the grouping and expand/collapse
            ' entries and leaves the other default items in place.
            If e.MenuType = DevExpress.XtraGrid.Views.Grid.GridMenuType.Column Then

                Select Case View.Name.ToString
                    Case "View_Main"
                        e.Menu.Remove(DevExpress.XtraGrid.Localization.GridStringId.MenuGroupSortDescending)
                        e.Menu.Remove(DevExpress.XtraGrid.Localization.GridStringId.MenuColumnGroup)
                        e.Menu.Remove(DevExpress.XtraGrid.Localization.GridStringId.MenuGroupPanelFullExpand)
                        e.Menu.Remove(DevExpress.XtraGrid.Localization.GridStringId.MenuGroupPanelFullCollapse)
                End Select

            End If

        Catch ex As Exception
        End Try

    End Sub

    ''' <summary>
    ''' Runs each time the column customization form opens, giving it the same light yellow as the
    ''' filter panel and a Greek caption.
    ''' </summary>
    Private Sub GV_List_ShowCustomizationForm(sender As Object, e As EventArgs) Handles GV_List.ShowCustomizationForm
        CType(CType(GV_List, GridView).CustomizationForm, XtraForm).BackColor = Color.LightYellow
        CType(CType(GV_List, GridView).CustomizationForm, XtraForm).Text = "Διαχείριση Στηλών"
    End Sub

    ''' <summary>
    ''' Only visible columns in the listed set get the custom footer; every other column keeps the
    ''' grid's default drawing. After the default draw, the full bounds are filled blue and an inner
    ''' rectangle, shrunk by one pixel per side, is filled with the header colour. For bounds of
    ''' 100x20 at (0,0), the inner area is 98x18 at (1,1), which leaves a 1-pixel blue frame.
    ''' </summary>
    Private Sub GV_List_CustomDrawFooterCell(sender As Object, e As FooterCellCustomDrawEventArgs) Handles GV_List.CustomDrawFooterCell
        Try

            If Not e.Column.Visible Then Exit Sub

            Select Case e.Column.FieldName
                Case "Εργαζόμενος", "Παροχή 1", "Παροχή 2", "Παροχή 3", "Bonus", "Μισθός", "Σύνολο Αποδοχών (Εργαζόμενου)", "Ι.Κ.Α (Εργαζόμενου)", "Ι.Κ.Α (Εργοδότη)", "Ε.Φ.Κ.Α", "Ασφάλεια (Σύνολο)", "Φ.Μ.Υ", "Ποσό Πληρωμής", "Σύνολο Παροχών", "Σύνολο Αποδοχών", "Σύνολο Ι.Κ.Α", "Σύνολο Ε.Φ.Κ.Α", "Σύνολο Φ.Μ.Υ", "Σύνολο Πληρωμών (Από Εργοδότη)"

                Case Else
                    Exit Sub
            End Select

            ' Drawing the default first lets the grid prepare the cell before it is painted over.
            e.DefaultDraw()

            Dim rect As Rectangle = e.Bounds
            rect.Inflate(-1, -1)

            Using CustomFont As New Font("Tahoma", 10, FontStyle.Bold)

                e.Graphics.FillRectangle(System.Drawing.Brushes.Blue, e.Bounds)
                e.Graphics.FillRectangle(e.Cache.GetSolidBrush(e.Column.AppearanceHeader.BackColor), rect)
                e.Appearance.Font = CustomFont
                e.Appearance.DrawString(e.Cache, e.Info.DisplayText, rect)
            End Using
            ' Handled stops the grid from drawing the footer cell again over the custom painting.
            e.Handled = True

        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>
    ''' Only a Nothing value is rejected; setting Valid to False makes the grid refuse to commit the
    ''' edit.
    ''' </summary>
    Private Sub GV_List_ValidatingEditor(sender As Object, e As DevExpress.XtraEditors.Controls.BaseContainerValidateEditorEventArgs) Handles GV_List.ValidatingEditor
        Try

            If e.Value Is Nothing Then
                e.Valid = False
            End If

        Catch ex As Exception
        End Try
    End Sub

End Class
