' Event handlers for a grid-based stock-balance form, all operating on the Grid_List control and
' its GV_List view. They cover renaming a saved row filter, exporting the list to XLSX, DOCX or
' PDF, and trimming the ribbon's customization menu. They also custom-paint headers and footers,
' replace the row context menu with clipboard-copy commands, fill the subgroup selector whenever
' the group selector changes, and write every view's layout when the form closes. State shared
' between handlers is the form field Copy_Headers_Enabled, which the context menu reads and the
' check handler writes, and the "Ypoomades" table kept in TMP_DataSet.
Imports System.ComponentModel
Imports System.IO
Imports DevExpress.Utils
Imports DevExpress.Utils.Drawing
Imports DevExpress.Utils.Menu
Imports DevExpress.XtraBars
Imports DevExpress.XtraBars.Localization
Imports DevExpress.XtraBars.Ribbon
Imports DevExpress.XtraBars.Ribbon.ViewInfo
Imports DevExpress.XtraEditors
Imports DevExpress.XtraEditors.Controls
Imports DevExpress.XtraEditors.Repository
Imports DevExpress.XtraGrid.Menu
Imports DevExpress.XtraGrid.Views.BandedGrid
Imports DevExpress.XtraGrid.Views.Grid

Partial Public Class Ypoloipa_Apothikhs
    Inherits DevExpress.XtraEditors.XtraForm

    '------------------------------------------------------------------------------------------------------------------------------
    'Φίλτρα Πλέγματος
    '------------------------------------------------------------------------------------------------------------------------------
    Private Sub BTN_Rename_Filter_ItemClick(sender As Object, e As ItemClickEventArgs) Handles BTN_Rename_Filter.ItemClick
        ' Renames the filter selected in LUE_Row_Filter, reloads the filter list and then selects
        ' the same filter again. Any failure, including a non-numeric id, ends in the Catch below.
        Try

            ' The value "-1" is treated the same as no selection.
            If LUE_Row_Filter.EditValue Is Nothing OrElse LUE_Row_Filter.EditValue.ToString = "-1" Then
                XtraMessageBox.Show(Me, "Δεν έχετε επιλέξει φίλτρο.", "Μήνυμα Σφάλματος", MessageBoxButtons.OK, MessageBoxIcon.Error)
                Return
            End If

            Dim TMP_ID As String = LUE_Row_Filter.EditValue.ToString()
            Dim New_Name As New TextEdit()

            Dim Args As New XtraInputBoxArgs()
            Args.Caption = "Μετονομασία Φίλτρου"
            Args.Prompt = "Νέο Όνομα Φίλτρου:"
            Args.Editor = New_Name
            Args.DefaultButtonIndex = 0

            ' A Nothing result (the box was cancelled) skips the update entirely.
            Dim Result As Object = XtraInputBox.Show(Args)

            If Not Result Is Nothing Then

                Result = String_Limit(Result.ToString(), 50)

                ' The new name is escaped with MySqlHelper.EscapeString before it goes into the
                ' quoted literal. The id goes through CULng and is formatted invariantly, so only
                ' an unsigned integer reaches the WHERE clause; a non-numeric id throws here
                ' before any update runs.
                DATABASE_UPDATE("UPDATE [DEM_DB].m0_settings_layout_filters SET Name = '" & MySql.Data.MySqlClient.MySqlHelper.EscapeString(Result.ToString) & "' WHERE nr01 = '" & CULng(TMP_ID).ToString(Globalization.CultureInfo.InvariantCulture) & "'")
                ' The filter list is reloaded before the selection is restored on the next line,
                ' so that the renamed entry is present and shows its new name.
                Fr_Load_Row_Filters()

                LUE_Row_Filter.EditValue = CULng(TMP_ID)
                XtraMessageBox.Show(Me, "Ολοκληρώθηκε η μετονομασία του επιλεγμένου φίλτρου.", "Μήνυμα Ενημέρωσης", MessageBoxButtons.OK, MessageBoxIcon.Information)

            End If

        Catch ex As Exception
            XtraMessageBox.Show("Μη Αναμενόμενο Σφάλμα (BTN_Rename_Filter_ItemClick)." & vbNewLine & "Σφάλμα: " & ex.Message & " " & If(ex.InnerException IsNot Nothing, ex.InnerException.ToString(), ""), "Μήνυμα Σφάλματος", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

    '------------------------------------------------------------------------------------------------------------------------------
    'Export 
    '------------------------------------------------------------------------------------------------------------------------------
    Private Sub BTN_Export_XLS_ItemClick(sender As Object, e As ItemClickEventArgs) Handles BTN_Export_XLSX.ItemClick

        ' Exports the whole grid control to XLSX. When the grid has more than one view, the user
        ' is first asked through MessageControl how the export should be done.
        Try

            Dim INT_Grid_List_Datasource As Object = GV_List.DataSource

            If INT_Grid_List_Datasource Is Nothing Then
                XtraMessageBox.Show(Me, "Η λίστα είναι άδεια.", "Μήνυμα Ενημέρωσης", MessageBoxButtons.OK, MessageBoxIcon.Information)
                Return
            End If

            ' Created even when the dialog is not shown, so RDG_Value below is always readable.
            ' With a single view it keeps whatever the fresh control holds.
            Dim Msg_Box As New MessageControl
            ' More than one entry in Views means detail views exist besides the main one.
            If Grid_List.Views.Count > 1 Then
                ' A separate look-and-feel object with the Bezier skin is used only for this
                ' dialog, leaving the form's own skin untouched.
                Dim LnF As New DevExpress.LookAndFeel.UserLookAndFeel(Me)
                LnF.SetSkinStyle(DevExpress.LookAndFeel.SkinStyle.Bezier)
                If XtraDialog.Show(LnF, Msg_Box, "Εντοπίστηκαν Θυγατρικές Λίστες", MessageBoxButtons.OKCancel) <> DialogResult.OK Then
                    Return
                End If
            End If

            Dim New_XtraSaveFileDialog_1 As New XtraSaveFileDialog() With {.Filter = "Excel Documents (.xlsx)|*.xlsx", .Title = "Αποθήκευση Αρχείου", .InitialDirectory = Environment.GetFolderPath(Environment.SpecialFolder.Desktop)}

            If New_XtraSaveFileDialog_1.ShowDialog() = DialogResult.OK Then

                Dim options = New DevExpress.XtraPrinting.XlsxExportOptions With {.SheetName = "Δεδομένα Λίστας"}
                ' RDG_Value "1" selects DataAware export and any other value selects WYSIWYG.
                ' DefaultExportType is a process-wide static setting, so the chosen mode remains
                ' in effect after this export finishes.
                If Msg_Box.RDG_Value = "1" Then
                    DevExpress.Export.ExportSettings.DefaultExportType = DevExpress.Export.ExportType.DataAware
                Else
                    DevExpress.Export.ExportSettings.DefaultExportType = DevExpress.Export.ExportType.WYSIWYG
                End If
                ' XLSX is exported through the GridControl, whereas DOCX and PDF below are
                ' exported straight from the GV_List view.
                Grid_List.ExportToXlsx(New_XtraSaveFileDialog_1.FileName, options)
                ' AndAlso means the open-file question is asked only when Check_File_Exists
                ' confirms the output file.
                If Check_File_Exists(New_XtraSaveFileDialog_1.FileName) AndAlso XtraMessageBox.Show("Επιτυχής εξαγωγή δεδομένων." & vbNewLine & "Θέλετε να ανοίξετε το αρχείο ?", "Μήνυμα Επιβεβαίωσης", MessageBoxButtons.YesNo, MessageBoxIcon.Question) = DialogResult.Yes Then
                    ' The path is wrapped in quotes so that a path containing spaces reaches the
                    ' shell as a single argument; the file opens with its associated application.
                    Process.Start("""" & New_XtraSaveFileDialog_1.FileName & """")
                End If

            End If

        Catch ex As Exception
            XtraMessageBox.Show("Σφάλμα κατά την εξαγωγή δεδομένων." & vbNewLine & vbNewLine & "Σφάλμα: " & ex.Message, "Μήνυμα Σφάλματος", MessageBoxButtons.OK, MessageBoxIcon.Warning)
        End Try

    End Sub
    Private Sub BTN_Export_DOCX_ItemClick(sender As Object, e As ItemClickEventArgs) Handles BTN_Export_DOCX.ItemClick

        ' Same steps as the XLSX export, but with no detail-view prompt and a DOCX written from
        ' GV_List.
        Try
            Dim INT_Grid_List_Datasource As Object = GV_List.DataSource

            If INT_Grid_List_Datasource Is Nothing Then
                XtraMessageBox.Show(Me, "Η λίστα είναι άδεια.", "Μήνυμα Ενημέρωσης", MessageBoxButtons.OK, MessageBoxIcon.Information)
                Return
            End If

            Dim New_XtraSaveFileDialog_1 As New XtraSaveFileDialog() With {.Filter = "Word Documents (.docx)|*.docx", .Title = "Αποθήκευση Αρχείου", .InitialDirectory = Environment.GetFolderPath(Environment.SpecialFolder.Desktop)}

            If New_XtraSaveFileDialog_1.ShowDialog() = DialogResult.OK Then
                ' SingleFile writes one document rather than one per page, and KeepRowHeight keeps
                ' the grid's row heights.
                Dim Options As New DevExpress.XtraPrinting.DocxExportOptions() With {.ExportMode = DevExpress.XtraPrinting.DocxExportMode.SingleFile, .KeepRowHeight = True}
                GV_List.ExportToDocx(New_XtraSaveFileDialog_1.FileName, Options)
                If Check_File_Exists(New_XtraSaveFileDialog_1.FileName) AndAlso XtraMessageBox.Show(Me, "Επιτυχής εξαγωγή δεδομένων." & vbNewLine & "Θέλετε να ανοίξετε το αρχείο ?", "Μήνυμα Επιβεβαίωσης", MessageBoxButtons.YesNo, MessageBoxIcon.Question) = DialogResult.Yes Then
                    Process.Start("""" & New_XtraSaveFileDialog_1.FileName & """")
                End If

            End If

        Catch ex As Exception
            XtraMessageBox.Show(Me, "Σφάλμα κατά την εξαγωγή δεδομένων." & vbNewLine & vbNewLine & "Σφάλμα: " & ex.Message, "Μήνυμα Σφάλματος", MessageBoxButtons.OK, MessageBoxIcon.Warning)
        End Try

    End Sub
    Private Sub BTN_Export_PDF_ItemClick(sender As Object, e As ItemClickEventArgs) Handles BTN_Export_PDF.ItemClick

        ' Same steps as the DOCX export, using the view's default PDF options.
        Try
            Dim INT_Grid_List_Datasource As Object = GV_List.DataSource

            If INT_Grid_List_Datasource Is Nothing Then
                XtraMessageBox.Show(Me, "Η λίστα είναι άδεια.", "Μήνυμα Ενημέρωσης", MessageBoxButtons.OK, MessageBoxIcon.Information)
                Return
            End If

            Dim New_XtraSaveFileDialog_1 As New XtraSaveFileDialog() With {.Filter = "PDF Documents (.pdf)|*.pdf", .Title = "Αποθήκευση Αρχείου", .InitialDirectory = Environment.GetFolderPath(Environment.SpecialFolder.Desktop)}

            If New_XtraSaveFileDialog_1.ShowDialog() = DialogResult.OK Then
                GV_List.ExportToPdf(New_XtraSaveFileDialog_1.FileName)
                If Check_File_Exists(New_XtraSaveFileDialog_1.FileName) AndAlso XtraMessageBox.Show(Me, "Επιτυχής εξαγωγή δεδομένων." & vbNewLine & "Θέλετε να ανοίξετε το αρχείο ?", "Μήνυμα Επιβεβαίωσης", MessageBoxButtons.YesNo, MessageBoxIcon.Question) = DialogResult.Yes Then
                    Process.Start("""" & New_XtraSaveFileDialog_1.FileName & """")
                End If

            End If
        Catch ex As Exception
            XtraMessageBox.Show(Me, "Σφάλμα κατά την εξαγωγή δεδομένων." & vbNewLine & vbNewLine & "Σφάλμα: " & ex.Message, "Μήνυμα Σφάλματος", MessageBoxButtons.OK, MessageBoxIcon.Warning)
        End Try

    End Sub

    '------------------------------------------------------------------------------------------------------------------------------
    'Ribbon Events
    '------------------------------------------------------------------------------------------------------------------------------
    Private Sub RibbonControl1_ShowCustomizationMenu(sender As Object, e As RibbonCustomizationMenuEventArgs) Handles RibbonControl1.ShowCustomizationMenu

        ' Runs only when the customization menu opens over the status bar, and it hides just the
        ' "show quick access toolbar" entry there. Any error leaves the menu unchanged.
        Try
            If e.HitInfo.HitTest = RibbonHitTest.StatusBar Then
                For Each lnk As BarItemLink In e.CustomizationMenu.ItemLinks
                    ' The caption is compared with the active BarLocalizer's string rather than a
                    ' literal, so the match still works under any UI language.
                    lnk.Visible = (lnk.Caption <> BarLocalizer.Active.GetLocalizedString(BarString.ShowQuickAccessToolbar))
                Next

            End If
        Catch ex As Exception
        End Try

    End Sub

    '------------------------------------------------------------------------------------------------------------------------------
    'Grid Events
    '------------------------------------------------------------------------------------------------------------------------------
    Private Sub GV_List_CustomDrawBandHeader(sender As Object, e As BandHeaderCustomDrawEventArgs) Handles GV_List.CustomDrawBandHeader

        'Χρωματισμός Banded Grid Headers, μόνο για τον φάκελο επεξεργασίας λίστας κατά το Runtime
        Try
            ' Applies only when the band header is drawn inside the runtime customization form. A
            ' band whose header BackColor is Color.Empty has no custom colour and keeps the skin's
            ' painting. AllowColoring lets the skin draw the copied colour.
            If e.Info.CustomizationForm AndAlso (Not e.Band Is Nothing And e.Band.AppearanceHeader.BackColor <> Color.Empty) Then
                e.Appearance.BackColor = e.Band.AppearanceHeader.BackColor
                e.Info.AllowColoring = True
            End If
        Catch ex As Exception

        End Try

    End Sub
    Private Sub GV_List_CustomDrawColumnHeader(sender As Object, e As ColumnHeaderCustomDrawEventArgs) Handles GV_List.CustomDrawColumnHeader

        'Χρωματισμός Grid Headers, μόνο για τον φάκελο επεξεργασίας λίστας κατά το Runtime

        Try
            ' Same rule as for band headers, applied to column headers: the column's own header
            ' colour is shown only in the customization form.
            If e.Info.CustomizationForm AndAlso (Not e.Column Is Nothing And e.Column.AppearanceHeader.BackColor <> Color.Empty) Then
                e.Appearance.BackColor = e.Column.AppearanceHeader.BackColor
                e.Info.AllowColoring = True
            End If
        Catch ex As Exception

        End Try

    End Sub

    ''' <summary>
    ''' Replaces the filter panel's colours each time it is painted.
    ''' </summary>
    Private Sub GV_List_CustomDrawFilterPanel(sender As Object, e As DevExpress.XtraGrid.Views.Base.CustomDrawObjectEventArgs) Handles GV_List.CustomDrawFilterPanel
        ' The filter panel shows only while the list is filtered; these colours make that stand out.
        e.Appearance.BackColor = Color.LightYellow
        e.Appearance.ForeColor = Color.Blue
    End Sub
    Private Sub GV_List_PopupMenuShowing(sender As Object, e As PopupMenuShowingEventArgs) Handles GV_List.PopupMenuShowing

        ' The menu is rebuilt from scratch for each row right-click. The column-header menu below
        ' is changed only for a view whose Name is "View_Main".
        Dim View As GridView = TryCast(sender, GridView)

        Try
            ' A row menu appears only over a data cell: a column must be hit, and RowHandle > -1
            ' excludes group rows and the invalid handle, both of which are negative.
            If e.MenuType = GridMenuType.Row AndAlso e.HitInfo.Column IsNot Nothing AndAlso e.HitInfo.RowHandle > -1 Then
                DirectCast(e.Menu, DXSubMenuItem).Items.Clear()
                ' The check item starts from Copy_Headers_Enabled, so its state carries over from
                ' one menu opening to the next; OnHeaders_Enabled_ItemCheck keeps that field
                ' updated.
                DirectCast(e.Menu, DXSubMenuItem).Items.Add(New DXMenuCheckItem("Ενεργοποίηση Κεφαλίδων", Copy_Headers_Enabled, My.Resources.grid_16x16, New EventHandler(AddressOf OnHeaders_Enabled_ItemCheck)))
                DirectCast(e.Menu, DXSubMenuItem).Items.Add(New DXMenuItem("Αντιγραφή", AddressOf OnCopy_PainText_ItemClick, My.Resources.copy_16x16))
                DirectCast(e.Menu, DXSubMenuItem).Items.Add(New DXMenuItem("Αντιγραφή (Formated)", AddressOf OnCopy_Formated_ItemClick, My.Resources.copy_16x16))
            End If

            If e.MenuType = GridMenuType.Column Then
                Select Case View.Name.ToString()
                    Case "View_Main"
                        ' Removes both group-panel show and hide commands, so the group panel
                        ' cannot be toggled from the column menu.
                        DirectCast(e.Menu, ViewMenu).Remove(DevExpress.XtraGrid.Localization.GridStringId.MenuGroupPanelShow)
                        DirectCast(e.Menu, ViewMenu).Remove(DevExpress.XtraGrid.Localization.GridStringId.MenuGroupPanelHide)
                End Select
            End If
        Catch ex As Exception
        End Try

    End Sub

    '------------Footer Color----------
    Private Sub GV_List_CustomDrawFooterCell(sender As Object, e As DevExpress.XtraGrid.Views.Grid.FooterCellCustomDrawEventArgs) Handles GV_List.CustomDrawFooterCell

        'Χρωματισμός Footer 
        Try
            ' Custom painting applies only to visible columns bound to the two listed field names;
            ' every other footer cell keeps the default drawing.
            If Not e.Column.Visible Then Return
            If Not ({"ΜΚ", "Υπόλοιπο Αποθήκης"}).Contains(e.Column.FieldName) Then Return

            ' The default drawing runs first, and the custom fill and text are then painted over
            ' it.
            e.DefaultDraw()
            Dim Bounds As Rectangle = e.Bounds
            ' Shrinks the rectangle by 1 pixel on each side. For example, bounds at (10,5) of size
            ' 80×20 become (11,6) of size 78×18, so the blue fill beneath shows as a 1-pixel
            ' frame.
            Bounds.Inflate(-1, -1)
            Dim font = New Font("Tahoma", 10, FontStyle.Bold)
            e.Graphics.FillRectangle(Brushes.Blue, e.Bounds)
            ' The inner area takes the column's header background colour, so the footer matches
            ' that column's header.
            e.Graphics.FillRectangle(e.Cache.GetSolidBrush(e.Column.AppearanceHeader.BackColor), Bounds)
            e.Appearance.Font = font
            e.Appearance.DrawString(e.Cache, e.Info.DisplayText, Bounds)
            font.Dispose()
            ' Handled stops the grid from painting over the custom result.
            e.Handled = True

        Catch ex As Exception
        End Try

    End Sub
    Private Sub GV_List_CustomDrawRowFooterCell(sender As Object, e As DevExpress.XtraGrid.Views.Grid.FooterCellCustomDrawEventArgs) Handles GV_List.CustomDrawRowFooterCell

        'Χρωματισμός Footer 
        Try
            ' Group-footer counterpart of the total-footer painting above, with the same two
            ' fields and insets but a red frame.
            If Not e.Column.Visible Then Return
            If Not ({"ΜΚ", "Υπόλοιπο Αποθήκης"}).Contains(e.Column.FieldName) Then Return

            e.DefaultDraw()
            Dim Bounds As Rectangle = e.Bounds
            Bounds.Inflate(-1, -1)
            Dim font = New Font("Tahoma", 10, FontStyle.Bold)
            e.Graphics.FillRectangle(Brushes.Red, e.Bounds)
            e.Graphics.FillRectangle(e.Cache.GetSolidBrush(e.Column.AppearanceHeader.BackColor), Bounds)
            e.Appearance.Font = font
            e.Appearance.DrawString(e.Cache, e.Info.DisplayText, Bounds)
            font.Dispose()
            e.Handled = True

        Catch ex As Exception
        End Try

    End Sub

    ''' <summary>
    ''' Keeps Copy_Headers_Enabled in step with the check item so the next context menu shows the
    ''' current state. The header option is set on GV_List, while the copy commands act on whichever
    ''' view has focus.
    ''' </summary>
    Private Sub OnHeaders_Enabled_ItemCheck(sender As Object, e As EventArgs)

        If (TryCast(sender, DXMenuCheckItem)).Checked Then
            Copy_Headers_Enabled = True
            GV_List.OptionsClipboard.CopyColumnHeaders = DefaultBoolean.True
        Else
            Copy_Headers_Enabled = False
            GV_List.OptionsClipboard.CopyColumnHeaders = DefaultBoolean.False
        End If

    End Sub
    Private Sub OnCopy_PainText_ItemClick(sender As Object, e As EventArgs)

        ' Copies the selection of the focused view as plain text. ClipboardMode stays Plain on
        ' that view until it is set again.
        Try
            Dim View As DevExpress.XtraGrid.Views.Grid.GridView
            View = TryCast(Grid_List.FocusedView, DevExpress.XtraGrid.Views.Grid.GridView)
            View.OptionsClipboard.ClipboardMode = DevExpress.Export.ClipboardMode.Plain
            View.CopyToClipboard()
        Catch ex As Exception
            XtraMessageBox.Show(Me, "Μη Αναμενόμενο Σφάλμα (OnCopy_PainText_ItemClick)." & vbNewLine & "Σφάλμα: " & ex.Message & " " & If(ex.InnerException IsNot Nothing, ex.InnerException.ToString(), ""), "Μήνυμα Σφάλματος", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try

    End Sub
    Private Sub OnCopy_Formated_ItemClick(sender As Object, e As EventArgs)

        ' Formatted counterpart of the plain copy; it leaves that view's ClipboardMode set to
        ' Formatted.
        Try
            Dim View As DevExpress.XtraGrid.Views.Grid.GridView
            View = TryCast(Grid_List.FocusedView, DevExpress.XtraGrid.Views.Grid.GridView)
            View.OptionsClipboard.ClipboardMode = DevExpress.Export.ClipboardMode.Formatted
            View.CopyToClipboard()
        Catch ex As Exception
            XtraMessageBox.Show(Me, "Μη Αναμενόμενο Σφάλμα (OnCopy_Formated_ItemClick)." & vbNewLine & "Σφάλμα: " & ex.Message & " " & If(ex.InnerException IsNot Nothing, ex.InnerException.ToString(), ""), "Μήνυμα Σφάλματος", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try

    End Sub

    '---------------Fill Tables-----------------------
    Private Sub Combo_Omades_EditValueChanged(sender As Object, e As EventArgs) Handles Combo_Omades.EditValueChanged
        ' Every change to the group selection rebuilds the subgroup list and reselects its
        ' contents.
        Fr_Load_Ypoomades_After_Omades_Changed()
    End Sub
    Private Sub Fr_Load_Ypoomades_After_Omades_Changed()
        ' Loads the subgroups of all selected groups into TMP_DataSet, binds them to
        ' REP_Combo_Ypoomades, and then checks all of them. The group ids pass through Id_List, so
        ' only integers reach both queries.
        Try

            Dim QUERY As String = "SELECT
                nr01    AS `Κωδικός`,
                p00     AS `Περιγραφή`
            FROM [PEG_DB].i22
            WHERE p01 IN ( " & Id_List(Combo_Omades.EditValue) & ") 
            ORDER BY p00"
            ' DataTableCollection.Add throws when a table with the same name already exists, so
            ' the previous table has to be removed first.
            If TMP_DataSet.Tables.Contains("Ypoomades") Then TMP_DataSet.Tables.Remove("Ypoomades")
            TMP_DataSet.Tables.Add(RETURN_TABLE(QUERY, "Ypoomades"))
            REP_Combo_Ypoomades.SelectAllItemCaption = "(Επιλογή Όλων)"
            REP_Combo_Ypoomades.DisplayMember = "Περιγραφή"
            REP_Combo_Ypoomades.ValueMember = "Κωδικός"
            REP_Combo_Ypoomades.DataSource = TMP_DataSet.Tables("Ypoomades")
            ' Called after the data source is assigned, so that the items are built from the new
            ' table.
            REP_Combo_Ypoomades.GetItems()
            ' GROUP_CONCAT returns the subgroup ids as one comma-separated value, which selects
            ' every loaded subgroup. For example, groups "3,7" with subgroups 12, 15 and 40 give
            ' "12,15,40".
            Combo_Ypoomades.EditValue = RETURN_SINGLE_VALUE("SELECT GROUP_CONCAT(nr01) FROM [PEG_DB].i22 WHERE p01 IN ( " & Id_List(Combo_Omades.EditValue) & ")")

        Catch ex As Exception
            XtraMessageBox.Show(Me, "Μη Αναμενόμενο Σφάλμα (Fr_Load_Ypoomades_After_Omades_Changed)." & vbNewLine & "Σφάλμα: " & ex.Message & " " & If(ex.InnerException IsNot Nothing, ex.InnerException.ToString(), ""), "Μήνυμα Σφάλματος", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub
    ''' <summary>
    ''' Turns a comma-separated value into a list of integers for an SQL IN clause. Parts that do
    ''' not parse are dropped, and each kept part is re-formatted invariantly. For example, "5, x,
    ''' 12" becomes "5,12". If no part parses, as with Nothing, the result is "-1", so the IN list
    ''' is never empty.
    ''' </summary>
    Private Shared Function Id_List(Value As Object) As String
        Dim Ids As New List(Of String)
        For Each Part As String In Convert.ToString(Value).Split(","c)
            Dim Id As Long
            If Long.TryParse(Part.Trim(), Globalization.NumberStyles.Integer, Globalization.CultureInfo.InvariantCulture, Id) Then
                Ids.Add(Id.ToString(Globalization.CultureInfo.InvariantCulture))
            End If
        Next
        Return If(Ids.Count > 0, String.Join(",", Ids), "-1")
    End Function

    '----------------------------------------------------------------------------------------------------------------------------
    'Form Closing
    '----------------------------------------------------------------------------------------------------------------------------
    Private Sub Ypoloipa_Apothikhs_FormClosing(sender As Object, e As FormClosingEventArgs) Handles Me.FormClosing

        ' These toggles are switched off first, so that whatever their change handlers do to the
        ' views happens before the layouts below are written.
        Chk_Show_Find.Checked = False
        Chk_Show_Row_Filters.Checked = False

        ' Each view is saved inside its own Try block, so one failing view does not stop the rest.
        ' A view that is not a BandedGridView casts to Nothing, throws, and is skipped.
        For Each View In Grid_List.ViewCollection
            Try
                ' ToArray hands over only the bytes written, not the stream's whole internal buffer.
                Dim Stream As New MemoryStream()
                TryCast(View, BandedGridView).SaveLayoutToStream(Stream)
                ' The layout is stored under the form's Name together with the view's Name; a view
                ' renamed later is stored under its new name.
                Save_Grid_Layout(Me.Name, TryCast(View, BandedGridView).Name, Stream.ToArray())
            Catch ex As Exception

            End Try
        Next

        ' Disposal comes only after every layout has been written, so no view is serialized after
        ' being disposed.
        Dispose()

    End Sub
    Private Sub CHK_Arnhtiko_CheckedChanged(sender As Object, e As ItemClickEventArgs) Handles CHK_Arnhtiko.CheckedChanged
    End Sub

    Partial Public Class MessageControl
        Inherits DevExpress.XtraEditors.XtraUserControl

    End Class

End Class
