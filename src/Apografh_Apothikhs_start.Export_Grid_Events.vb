' Handles the list form's ribbon actions for renaming a saved row filter and exporting the grid to
' XLSX, DOCX or PDF, along with the grid's paint and popup-menu events. Each export handler stops
' when the view has no data source and asks for a target file, with the Desktop as the starting
' folder. It then writes the file and offers to open it only when Check_File_Exists confirms the
' file is there. Renaming writes the new name to the filter settings table, reloads the filter
' list through Fr_Load_Row_Filters and then reselects the same ID, so those calls must keep that
' order. The popup menu depends on the form state Copy_Headers_Enabled and Only_View, and the
' footer painting relies on a fixed set of column field names.
Imports System.ComponentModel
Imports System.Text.RegularExpressions
Imports DevExpress.LookAndFeel
Imports DevExpress.Utils.Menu
Imports DevExpress.Utils.MVVM
Imports DevExpress.XtraBars.Alerter
Imports DevExpress.XtraEditors
Imports DevExpress.XtraEditors.Controls
Imports DevExpress.XtraGrid
Imports DevExpress.XtraGrid.Columns
Imports DevExpress.XtraGrid.Views.Base
Imports DevExpress.XtraGrid.Views.BandedGrid
Imports DevExpress.XtraGrid.Views.Grid
Imports DevExpress.XtraGrid.Views.Grid.ViewInfo
Imports DevExpress.XtraReports.Templates
Imports MySql.Data.MySqlClient
Imports ZXing.Aztec.Internal

Partial Public Class Apografh_Apothikhs_start
    Inherits DevExpress.XtraEditors.XtraForm


#Region "Global Variables"



#End Region

#Region "Filter Layout List Save As"

    ' ***************************************************************
    ' *************** ΦΙΛΤΡΑΡΙΣΜΑ ΔΕΔΟΜΕΝΩΝ ΛΙΣΤΑΣ *******************
    ' ***************************************************************

    Private Sub BTN_Rename_Filter_ItemClick(sender As Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles BTN_Rename_Filter.ItemClick
        Try

            ' A missing value and the value "-1" both count as no filter selected, so the rename
            ' stops before any dialog opens.
            If LUE_Row_Filter.EditValue Is Nothing OrElse LUE_Row_Filter.EditValue.ToString = "-1" Then
                XtraMessageBox.Show(Me, "Δεν έχετε επιλέξει φίλτρο.",
                                    "Μήνυμα Σφάλματος", MessageBoxButtons.OK, MessageBoxIcon.Error)
                Exit Sub
            End If

            ' The ID is captured now because Fr_Load_Row_Filters below reloads the lookup, and
            ' this copy is what reselects the filter afterwards.
            Dim FilterID As String = LUE_Row_Filter.EditValue.ToString

            ' A plain TextEdit serves as the input box editor, and no starting text is set, so the
            ' box opens empty.
            Dim TE_Edit As New DevExpress.XtraEditors.TextEdit

            ' Show a simple input box and capture the resulting string.
            Dim XIBA As New DevExpress.XtraEditors.XtraInputBoxArgs
            XIBA.Caption = "Μετονομασία Φίλτρου"
            XIBA.Prompt = "Νέο Όνομα Φίλτρου:"
            XIBA.Editor = TE_Edit
            XIBA.DefaultButtonIndex = 0

            ' When Show returns Nothing, the method ends without touching the database.
            Dim userInput As Object = DevExpress.XtraEditors.XtraInputBox.Show(XIBA)

            ' Ελέγχουμε αν υπάρχει είσοδος
            If userInput IsNot Nothing Then

                ' Mod_Functions.String_Limit with a limit of 50 is applied before the value is
                ' placed in the SQL text.
                userInput = Mod_Functions.String_Limit(userInput.ToString(), 50)

                ' Ενημερώνουμε την επιλεγμένη εγγραφή με το νέο όνομα
                Dim Command_SQL As String = "UPDATE [DEM_DB].m0_settings_layout_filters SET Name = '" & MySqlHelper.EscapeString(userInput.ToString()) & "' WHERE nr01 = '" & MySqlHelper.EscapeString(FilterID) & "'"
                Call Mod_SQL_Functions.DATABASE_UPDATE(Command_SQL)

                ' Reloading refreshes the names shown in the lookup, and it must run before the
                ' reselect below, which points the lookup back at the same filter.
                Fr_Load_Row_Filters()

                ' CULng turns the text ID back into an unsigned number for EditValue, and a text
                ' ID that is not a non-negative whole number throws here and is reported by the
                ' Catch.
                LUE_Row_Filter.EditValue = CULng(FilterID)
                XtraMessageBox.Show(Me, "Ολοκληρώθηκε η μετονομασία του επιλεγμένου φίλτρου.", "Μήνυμα Ενημέρωσης", MessageBoxButtons.OK, MessageBoxIcon.Information)
            End If
        Catch ex As Exception
            ' Any failure in the rename, including one from the database update, is reported here,
            ' with the inner exception text added when there is one.
            XtraMessageBox.Show("Μη Αναμενόμενο Σφάλμα (BTN_Rename_Filter_ItemClick)." & vbNewLine & "Σφάλμα: " & ex.Message & " " & If(ex.InnerException IsNot Nothing, ex.InnerException.ToString(), ""), "Μήνυμα Σφάλματος", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

#End Region

#Region "Export Data"

    ' ***************************************************************
    ' *************** ΕΞΑΓΩΓΗ ΔΕΔΟΜΕΝΩΝ ΛΙΣΤΑΣ *******************
    ' ***************************************************************

    Private Sub BTN_Export_XLS_ItemClick(sender As Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles BTN_Export_XLSX.ItemClick

        Try
            ' Export is refused only when the view has no data source, so a bound but empty list
            ' still exports.
            If GV_List.DataSource Is Nothing Then
                XtraMessageBox.Show(Me, "Η λίστα είναι άδεια.",
                   "Μήνυμα Ενημέρωσης", MessageBoxButtons.OK, MessageBoxIcon.Information)
                Exit Sub
            End If

            ' MC is created even when no dialog is shown, because its RDG_Value later picks the
            ' export type.
            Dim MC As New MessageControl

            ' When the grid control holds more than one view, MC is shown in a dialog, and any
            ' answer other than OK ends the export.
            If Grid_List.Views.Count > 1 Then ' Εντοπισμός Λιστών Επερχομένων Παραστατικών και Guides

                ' A separate UserLookAndFeel bound to the form gives the Bezier skin to this
                ' dialog alone.
                Dim uf As UserLookAndFeel = New UserLookAndFeel(Me)
                uf.SetSkinStyle(DevExpress.LookAndFeel.SkinStyle.Bezier)
                If DevExpress.XtraEditors.XtraDialog.Show(uf, MC, "Εντοπίστηκαν Θυγατρικές Λίστες", MessageBoxButtons.OKCancel) <> DialogResult.OK Then
                    Exit Sub
                End If

            End If

            Dim SFD As New DevExpress.XtraEditors.XtraSaveFileDialog With {.Filter = "Excel Documents (.xlsx)|*.xlsx",
                                                                            .Title = "Αποθήκευση Αρχείου", .InitialDirectory = Environment.GetFolderPath(Environment.SpecialFolder.Desktop)
                                                                           }

            If SFD.ShowDialog = Windows.Forms.DialogResult.OK Then
                Dim xls As New DevExpress.XtraPrinting.XlsxExportOptions With {.SheetName = "Δεδομένα Λίστας"}

                ' ExportSettings.DefaultExportType is a static, process-wide setting, so this
                ' choice also affects later grid exports in the application until it is changed
                ' again; "1" selects data-aware export and any other value selects WYSIWYG.
                If MC.RDG_Value = "1" Then
                    DevExpress.Export.ExportSettings.DefaultExportType = DevExpress.Export.ExportType.DataAware
                Else
                    DevExpress.Export.ExportSettings.DefaultExportType = DevExpress.Export.ExportType.WYSIWYG
                End If

                ' Unlike the DOCX and PDF handlers, this one exports through the grid control and
                ' not through GV_List.
                Grid_List.ExportToXlsx(SFD.FileName, xls)
                ' The open prompt appears only when Check_File_Exists reports the file, so a write
                ' that left no file skips it.
                If Check_File_Exists(SFD.FileName) Then
                    If XtraMessageBox.Show("Επιτυχής εξαγωγή δεδομένων." & vbNewLine & "Θέλετε να ανοίξετε το αρχείο ?",
                                           "Μήνυμα Επιβεβαίωσης", MessageBoxButtons.YesNo, MessageBoxIcon.Question) = Windows.Forms.DialogResult.Yes Then
                        ' The path is wrapped in quotes before being passed to Process.Start,
                        ' which opens it with the application associated with its extension.
                        Call System.Diagnostics.Process.Start(Chr(34) & SFD.FileName & Chr(34))
                    End If
                End If
            End If
        Catch ex As Exception
            XtraMessageBox.Show("Σφάλμα κατά την εξαγωγή δεδομένων." & vbNewLine & vbNewLine & "Σφάλμα: " & ex.Message,
                                "Μήνυμα Σφάλματος", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
        End Try
    End Sub

    Private Sub BTN_Export_DOCX_ItemClick(sender As Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles BTN_Export_DOCX.ItemClick

        Try
            If GV_List.DataSource Is Nothing Then
                XtraMessageBox.Show(Me, "Η λίστα είναι άδεια.",
                   "Μήνυμα Ενημέρωσης", MessageBoxButtons.OK, MessageBoxIcon.Information)
                Exit Sub
            End If

            Dim SFD As New DevExpress.XtraEditors.XtraSaveFileDialog With {.Filter = "Word Documents (.docx)|*.docx",
                                                                            .Title = "Αποθήκευση Αρχείου", .InitialDirectory = Environment.GetFolderPath(Environment.SpecialFolder.Desktop)
                                                                           }

            If SFD.ShowDialog = Windows.Forms.DialogResult.OK Then

                ' SingleFile mode produces one continuous document, and KeepRowHeight keeps the
                ' grid's row heights in it.
                Dim opt = New DevExpress.XtraPrinting.DocxExportOptions() With {.ExportMode = DevExpress.XtraPrinting.DocxExportMode.SingleFile, .KeepRowHeight = True}
                GV_List.ExportToDocx(SFD.FileName, opt)

                If Check_File_Exists(SFD.FileName) Then
                    If XtraMessageBox.Show(Me, "Επιτυχής εξαγωγή δεδομένων." & vbNewLine & "Θέλετε να ανοίξετε το αρχείο ?",
                                           "Μήνυμα Επιβεβαίωσης", MessageBoxButtons.YesNo, MessageBoxIcon.Question) = Windows.Forms.DialogResult.Yes Then
                        Call System.Diagnostics.Process.Start(Chr(34) & SFD.FileName & Chr(34))
                    End If

                End If

            End If
        Catch ex As Exception
            XtraMessageBox.Show(Me, "Σφάλμα κατά την εξαγωγή δεδομένων." & vbNewLine & vbNewLine & "Σφάλμα: " & ex.Message,
                               "Μήνυμα Σφάλματος", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
        End Try

    End Sub

    Private Sub BTN_Export_PDF_ItemClick(sender As Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles BTN_Export_PDF.ItemClick

        Try
            If GV_List.DataSource Is Nothing Then
                XtraMessageBox.Show(Me, "Η λίστα είναι άδεια.",
                   "Μήνυμα Ενημέρωσης", MessageBoxButtons.OK, MessageBoxIcon.Information)
                Exit Sub
            End If

            Dim SFD As New DevExpress.XtraEditors.XtraSaveFileDialog With {.Filter = "PDF Documents (.pdf)|*.pdf",
                                                                            .Title = "Αποθήκευση Αρχείου", .InitialDirectory = Environment.GetFolderPath(Environment.SpecialFolder.Desktop)
                                                                           }

            If SFD.ShowDialog = Windows.Forms.DialogResult.OK Then
                ' PDF export uses the view's default export options, since no options object is
                ' passed.
                Me.GV_List.ExportToPdf(SFD.FileName)

                If Check_File_Exists(SFD.FileName) Then
                    If XtraMessageBox.Show(Me, "Επιτυχής εξαγωγή δεδομένων." & vbNewLine & "Θέλετε να ανοίξετε το αρχείο ?",
                                           "Μήνυμα Επιβεβαίωσης", MessageBoxButtons.YesNo, MessageBoxIcon.Question) = Windows.Forms.DialogResult.Yes Then
                        Call System.Diagnostics.Process.Start(Chr(34) & SFD.FileName & Chr(34))
                    End If
                End If

            End If
        Catch ex As Exception
            XtraMessageBox.Show(Me, "Σφάλμα κατά την εξαγωγή δεδομένων." & vbNewLine & vbNewLine & "Σφάλμα: " & ex.Message,
                                "Μήνυμα Σφάλματος", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
        End Try
    End Sub

#End Region

#Region "Grid Settings"

    Private Sub RibbonControl1_ShowCustomizationMenu(sender As Object, e As DevExpress.XtraBars.Ribbon.RibbonCustomizationMenuEventArgs) Handles RibbonControl1.ShowCustomizationMenu

        ' Errors are ignored, so the customization menu still opens.
        Try

            ' Απόκρυψη Επιλογής "Προσαρμογή Γραμμής Εργαλείων Γρήγορης Πρόσβασης..."
            If e.HitInfo.HitTest = DevExpress.XtraBars.Ribbon.ViewInfo.RibbonHitTest.ToolbarItemLink Then
                ' Matching against the caption from the active BarLocalizer keeps this working in
                ' any UI language, and every other link stays visible.
                For Each itemlink As DevExpress.XtraBars.BarItemLink In e.CustomizationMenu.ItemLinks
                    itemlink.Visible = (itemlink.Caption <> DevExpress.XtraBars.Localization.BarLocalizer.Active.GetLocalizedString(DevExpress.XtraBars.Localization.BarString.CustomizeQuickAccessMenuItem)) ' 24 ~ CustomizeQuickAccessMenuItem
                Next
            End If
        Catch ex As Exception
        End Try

    End Sub

    Private Sub GV_List_CustomDrawBandHeader(sender As Object, e As DevExpress.XtraGrid.Views.BandedGrid.BandHeaderCustomDrawEventArgs) Handles GV_List.CustomDrawBandHeader
        Try
            ' Recolouring applies only to headers drawn inside the customization form, and only
            ' for bands that have an explicit header back colour, so headers in the grid itself
            ' keep their default painting.
            If e.Info.CustomizationForm AndAlso (e.Band IsNot Nothing And e.Band.AppearanceHeader.BackColor <> Color.Empty) Then
                e.Appearance.BackColor = e.Band.AppearanceHeader.BackColor
                ' AllowColoring lets the painter use the appearance colour set above instead of
                ' the skin's colour.
                e.Info.AllowColoring = True
            End If
        Catch ex As Exception
            Exit Sub
        End Try
    End Sub

    Private Sub GV_List_CustomDrawColumnHeader(sender As Object, e As DevExpress.XtraGrid.Views.Grid.ColumnHeaderCustomDrawEventArgs) Handles GV_List.CustomDrawColumnHeader
        Try
            ' The same rule as for band headers applies here, this time to column headers listed
            ' in the customization form.
            If e.Info.CustomizationForm AndAlso (e.Column IsNot Nothing And e.Column.AppearanceHeader.BackColor <> Color.Empty) Then
                e.Appearance.BackColor = e.Column.AppearanceHeader.BackColor
                e.Info.AllowColoring = True
            End If
        Catch ex As Exception
            Exit Sub
        End Try
    End Sub

    Private Sub GV_List_CustomDrawFilterPanel(sender As Object, e As DevExpress.XtraGrid.Views.Base.CustomDrawObjectEventArgs) Handles GV_List.CustomDrawFilterPanel
        ' The filter panel shows only while the list is filtered; these colours make that stand out.
        e.Appearance.BackColor = Color.LightYellow
        e.Appearance.ForeColor = Color.Blue
    End Sub

    Private Sub GV_List_PopupMenuShowing(sender As Object, e As DevExpress.XtraGrid.Views.Grid.PopupMenuShowingEventArgs) Handles GV_List.PopupMenuShowing

        ' The view is taken from the sender so the Select Case below can branch on which view
        ' raised the menu.
        Dim View As GridView = TryCast(sender, GridView)

        Try

            ' Row menus are rebuilt only for a click on a cell of a data row, and negative row
            ' handles such as group rows keep the default menu.
            If e.MenuType = GridMenuType.Row AndAlso e.HitInfo.Column IsNot Nothing AndAlso e.HitInfo.RowHandle > -1 Then

                ' The default items are cleared so only the entries added below show.
                e.Menu.Items.Clear()

                ' The check state mirrors Copy_Headers_Enabled, and OnHeaders_Enabled_ItemCheck
                ' handles toggling it.
                e.Menu.Items.Add(New DevExpress.Utils.Menu.DXMenuCheckItem("Ενεργοποίηση Κεφαλίδων", Copy_Headers_Enabled, My.Resources.grid_16x16, AddressOf OnHeaders_Enabled_ItemCheck))

                Dim item_COPY_PT As New DXMenuItem("Αντιγραφή", AddressOf OnCopy_PainText_ItemClick) With {.Image = My.Resources.copy_16x16}
                e.Menu.Items.Add(item_COPY_PT)

                Dim item_COPY_F As New DXMenuItem("Αντιγραφή (Formated)", AddressOf OnCopy_Formated_ItemClick) With {.Image = My.Resources.copy_16x16}
                e.Menu.Items.Add(item_COPY_F)

                Select Case View.Name.ToString

                    Case "View_Main"
                        ' Enabled only when exactly one row or exactly one cell is selected and
                        ' the form is not in Only_View mode; for example, two selected rows
                        ' spanning several cells disable it.
                        e.Menu.Items.Add(New DXMenuItem("Απογραφή Είδους", AddressOf OnApografh_ItemClick) With {.Image = My.Resources.play_16x16, .BeginGroup = True,
                                                                                                 .Enabled = (GV_List.GetSelectedRows.Count = 1 Or GV_List.GetSelectedCells.Count = 1) And (Not Only_View)
                                        })
                        e.Menu.Items.Add(New DXMenuItem("Αλλαγή Κόστους Είδους", AddressOf OnSet_Kostos_ItemClick) With {.Image = My.Resources.currency_16x16, .BeginGroup = True,
                                                                                                            .Enabled = (GV_List.GetSelectedCells.Count = 1 Or GV_List.GetSelectedRows.Count = 1) And (Not Only_View),
                                         .Shortcut = Shortcut.CtrlK})


                        ' The multi-select actions are gated only by Only_View, so any number of
                        ' selected rows can reach their handlers.
                        e.Menu.Items.Add(New DXMenuItem("Μηδενισμός Ποσότητας (MultiSelect)", AddressOf OnRemove_Posotha_Apografhs_ItemClick) With {
                                     .Enabled = (Not Only_View),
                                     .Image = My.Resources.remove_16x16,
                                     .Shortcut = Shortcut.Ctrl0
                            })
                        e.Menu.Items.Add(New DXMenuItem("Διαγραφή Είδους (MultiSelect)", AddressOf OnDelete_Eidos_ItemClick) With {
                                         .Image = My.Resources.cancel_16x16,
                                         .Enabled = (Not Only_View),
                                         .Shortcut = Shortcut.CtrlDel
                            })

                End Select

            End If

            ' For the menu type with numeric value 2 raised by View_Main, two built-in entries
            ' identified by numeric GridStringId values are removed.
            If e.MenuType = CType(2, GridMenuType) Then

                Select Case View.Name.ToString

                    Case "View_Main"
                        e.Menu.Remove(CType(96, DevExpress.XtraGrid.Localization.GridStringId))
                        e.Menu.Remove(CType(95, DevExpress.XtraGrid.Localization.GridStringId))

                End Select

            End If

        Catch ex As Exception
            ' An error while building the menu ends the handler and leaves any items already
            ' added.
            Exit Sub
        End Try

    End Sub

    Private Sub GV_List_ShowCustomizationForm(sender As Object, e As System.EventArgs) Handles GV_List.ShowCustomizationForm

        ' The customization form is cast to XtraForm and restyled each time it is shown, giving it
        ' a light yellow background and its own title.
        CType(GV_List.CustomizationForm, DevExpress.XtraEditors.XtraForm).BackColor = Color.LightYellow
        CType(GV_List.CustomizationForm, DevExpress.XtraEditors.XtraForm).Text = "Διαχείριση Στηλών"

    End Sub

    Private Sub GV_List_CustomDrawFooterCell(ByVal sender As Object, ByVal e As FooterCellCustomDrawEventArgs) Handles GV_List.CustomDrawFooterCell
        Try
            ' Only visible columns whose field name is one of the six listed get custom footers,
            ' and all others keep default painting.
            If e.Column.Visible = False Then Exit Sub
            If Not {"ΜΚ Εγγραφής", "Ποσότητα (Αποθήκης)", "Ποσότητα (Φυσικής Απογραφής)", "Ποσότητα (Διαφορά)", "Κόστος Συνόλου (Αποθήκης)", "Κόστος Συνόλου (Φυσικής Απογραφής)"}.Contains(e.Column.FieldName) Then Exit Sub
            ' The default footer is drawn first and is then covered by the fills below.
            e.DefaultDraw()
            Dim rect As Rectangle = e.Bounds
            ' Shrinking by one pixel on each side leaves a blue frame; for example, bounds of 100
            ' by 20 give an inner 98 by 18 rectangle starting one pixel in.
            rect.Inflate(-1, -1)

            ' Static makes one bold font that every call of this handler shares, instead of a new
            ' font for each cell.
            Static NewFont As New Font("Tahoma", 10, FontStyle.Bold)

            e.Graphics.FillRectangle(Brushes.Blue, e.Bounds)

            Dim str As String = e.Column.FieldName
            ' The inner fill colour groups the columns: ΜΚ Εγγραφής is aquamarine, the three
            ' quantity columns are light yellow and the two cost totals are bisque.
            Select Case str
                Case "ΜΚ Εγγραφής"
                    e.Graphics.FillRectangle(Brushes.Aquamarine, rect)

                Case "Ποσότητα (Αποθήκης)", "Ποσότητα (Φυσικής Απογραφής)", "Ποσότητα (Διαφορά)"
                    e.Graphics.FillRectangle(Brushes.LightYellow, rect)

                Case "Κόστος Συνόλου (Αποθήκης)", "Κόστος Συνόλου (Φυσικής Απογραφής)"
                    e.Graphics.FillRectangle(Brushes.Bisque, rect)

            End Select
            e.Appearance.Font = NewFont
            ' The display text is drawn in the inner rectangle with the bold font, and Handled
            ' stops the grid from painting the cell again over it.
            e.Appearance.DrawString(e.Cache, e.Info.DisplayText, rect)
            e.Handled = True
        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>
    ''' Group row footers use the same column set, colours and font as the total footer, but with a
    ''' red outer frame instead of blue.
    ''' </summary>
    Private Sub GV_List_CustomDrawRowFooterCell(sender As Object, e As FooterCellCustomDrawEventArgs) Handles GV_List.CustomDrawRowFooterCell

        Try
            If e.Column.Visible = False Then Exit Sub
            If Not {"ΜΚ Εγγραφής", "Ποσότητα (Αποθήκης)", "Ποσότητα (Φυσικής Απογραφής)", "Ποσότητα (Διαφορά)", "Κόστος Συνόλου (Αποθήκης)", "Κόστος Συνόλου (Φυσικής Απογραφής)"}.Contains(e.Column.FieldName) Then Exit Sub
            e.DefaultDraw()
            Dim rect As Rectangle = e.Bounds
            rect.Inflate(-1, -1)

            ' This Static font is separate from the one in the total footer handler, but it is
            ' likewise created once and reused.
            Static NewFont As New Font("Tahoma", 10, FontStyle.Bold)

            e.Graphics.FillRectangle(Brushes.Red, e.Bounds)

            Dim str As String = e.Column.FieldName
            Select Case str
                Case "ΜΚ Εγγραφής"
                    e.Graphics.FillRectangle(Brushes.Aquamarine, rect)

                Case "Ποσότητα (Αποθήκης)", "Ποσότητα (Φυσικής Απογραφής)", "Ποσότητα (Διαφορά)"
                    e.Graphics.FillRectangle(Brushes.LightYellow, rect)

                Case "Κόστος Συνόλου (Αποθήκης)", "Κόστος Συνόλου (Φυσικής Απογραφής)"
                    e.Graphics.FillRectangle(Brushes.Bisque, rect)

            End Select

            e.Appearance.Font = NewFont
            e.Appearance.DrawString(e.Cache, e.Info.DisplayText, rect)
            e.Handled = True
        Catch ex As Exception
        End Try
    End Sub

#End Region

End Class
