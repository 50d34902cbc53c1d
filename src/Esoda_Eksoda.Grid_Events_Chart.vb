' Event handlers for a form that shows yearly and monthly income and expense figures in a banded
' grid with two views, plus an optional line chart in the second panel of a splitter. Restoring
' the layout deletes the stored layout of every banded view, re-runs the two view initializers and
' triggers a refresh. Export writes the whole grid control to an xlsx file, asking for the export
' mode when detail views are live. Custom draw and popup menu handlers are shared by both views.
' The shared flag Copy_Headers_Enabled keeps the copy-headers choice between menus, and the shared
' field Chart_Type tells DO_Chart whether to plot the yearly table or one year's months from
' TMP_DataSet.
Imports System.ComponentModel
Imports DevExpress.Utils.Drawing
Imports DevExpress.Utils.Menu
Imports DevExpress.XtraBars
Imports DevExpress.XtraBars.Localization
Imports DevExpress.XtraBars.Ribbon.ViewInfo
Imports DevExpress.XtraCharts
Imports DevExpress.XtraEditors
Imports DevExpress.XtraEditors.Controls
Imports DevExpress.XtraGrid
Imports DevExpress.XtraGrid.Localization
Imports DevExpress.XtraGrid.Menu
Imports DevExpress.XtraGrid.Views.BandedGrid
Imports DevExpress.XtraGrid.Views.Grid
Imports DevExpress.XtraSplashScreen
Imports Microsoft.Win32.TaskScheduler

Partial Public Class Esoda_Eksoda
    Inherits DevExpress.XtraEditors.XtraForm

    ''' <summary>
    ''' Runs behind a wait form: saved layouts are deleted first, then the two initializers run,
    ''' then the refresh button's own handler runs through PerformClick, so the views are rebuilt
    ''' from defaults rather than from the stored layouts.
    ''' </summary>
    Private Sub BTN_Restore_Layout_ItemClick(sender As Object, e As ItemClickEventArgs) Handles BTN_Restore_Layout.ItemClick
        Try
            ' Display a wait form.
            If Not SplashScreenManager1.IsSplashFormVisible Then
                ' The visibility check stops a second wait form from being shown when one is
                ' already open.
                SplashScreenManager1.ShowWaitForm()
            End If
            ' Specify a description.
            SplashScreenManager1.SetWaitFormDescription("Επαναφορά Layout σε εξέλιξη...")
            ' Lets the wait form paint its description before the database deletes block the UI
            ' thread.
            Application.DoEvents()
            ' Erase the grid view layout.

            For Each View As BandedGridView In Grid_List.ViewCollection
                ' Each stored layout is keyed by the form name plus the view name, so only this
                ' form's layouts are removed.
                Mod_SQL_Functions.Delete_Grid_Layout(Me.Name, View.Name)
            Next

            Call Fr_Arxikopoihsh_View_Main()
            Call Fr_Arxikopoihsh_View_Mhnes()

            Call BTN_Refresh.PerformClick()
        Catch ex As Exception
            ' The wait form is closed before the message box so the error dialog is not hidden
            ' behind it. The matching check in Finally then skips a second close.
            If SplashScreenManager1.IsSplashFormVisible Then
                SplashScreenManager1.CloseWaitForm()
            End If
            XtraMessageBox.Show(Me, "Μη Αναμενόμενο Σφάλμα (BTN_Restore_Layout_ItemClick)." & vbCrLf &
                                "Σφάλμα: " & ex.Message & " " & If(ex.InnerException IsNot Nothing, ex.InnerException.ToString(), ""), "Μήνυμα Σφάλματος", MessageBoxButtons.OK, MessageBoxIcon.Error)
        Finally
            If SplashScreenManager1.IsSplashFormVisible Then
                SplashScreenManager1.CloseWaitForm()
            End If
        End Try
    End Sub

    Private Sub BTN_Export_XLS_ItemClick(sender As Object, e As ItemClickEventArgs) Handles BTN_Export_XLSX.ItemClick

        Try
            ' Only an unbound view stops the export. A bound source with zero rows still goes on
            ' to the save dialog.
            If GV_List.DataSource Is Nothing Then
                XtraMessageBox.Show(Me, "Η λίστα είναι άδεια.", "Μήνυμα Ενημέρωσης", MessageBoxButtons.OK, MessageBoxIcon.Information)
                Return
            End If

            ' Created even when it is never shown, in which case RDG_Value keeps the control's
            ' default and decides the export mode below.
            Dim MessageForm As New MessageControl()

            ' More than one view in Views means detail views have been created, so the user
            ' chooses how to export them; Cancel aborts the export.
            If Grid_List.Views.Count > 1 Then
                Dim userLook As New DevExpress.LookAndFeel.UserLookAndFeel(Me)

                ' The dialog gets its own look and feel set to the Bezier skin, leaving the form's
                ' skin unchanged.
                userLook.SetSkinStyle(DevExpress.LookAndFeel.SkinStyle.Bezier)

                If XtraDialog.Show(userLook, MessageForm, "Εντοπίστηκαν Θυγατρικές Λίστες", MessageBoxButtons.OKCancel) <> DialogResult.OK Then
                    Return
                End If
            End If

            Dim saveFileDialog1 As New XtraSaveFileDialog
            saveFileDialog1.Filter = "Excel Documents (.xlsx)|*.xlsx"
            saveFileDialog1.Title = "Αποθήκευση Αρχείου"
            saveFileDialog1.InitialDirectory = Environment.GetFolderPath(Environment.SpecialFolder.Desktop)

            With saveFileDialog1
                If .ShowDialog() = DialogResult.OK Then

                    Dim Options As New DevExpress.XtraPrinting.XlsxExportOptions()
                    Options.SheetName = "Δεδομένα Λίστας"

                    ' An RDG_Value of "1" selects a data-aware export, and any other value selects
                    ' WYSIWYG. DefaultExportType is a global static setting, so the choice also
                    ' applies to later exports anywhere in the application.
                    If MessageForm.RDG_Value = "1" Then
                        DevExpress.Export.ExportSettings.DefaultExportType = DevExpress.Export.ExportType.DataAware
                    Else

                        DevExpress.Export.ExportSettings.DefaultExportType = DevExpress.Export.ExportType.WYSIWYG
                    End If

                    Grid_List.ExportToXlsx(.FileName, Options)

                    Dim FilePath = .FileName

                    ' Offers to open the file in its associated application only when it exists
                    ' after the export.
                    If Check_File_Exists(FilePath) Then
                        If XtraMessageBox.Show("Επιτυχής εξαγωγή δεδομένων." & vbCrLf & "Θέλετε να ανοίξετε το αρχείο ?", "Μήνυμα Επιβεβαίωσης", MessageBoxButtons.YesNo, MessageBoxIcon.Question) = DialogResult.Yes Then
                            System.Diagnostics.Process.Start("""" & FilePath & """")
                        End If
                    End If

                End If
            End With

        Catch ex As Exception
            XtraMessageBox.Show("Σφάλμα κατά την εξαγωγή δεδομένων." & vbCrLf & vbCrLf & "Σφάλμα: " & ex.Message, "Μήνυμα Σφάλματος", MessageBoxButtons.OK, MessageBoxIcon.Warning)
        End Try
    End Sub

    ''' <summary>
    ''' In the Quick Access Toolbar customization menu, the "Minimize Ribbon" entry is hidden by
    ''' comparing captions with the active localized string, so the match works in any UI language.
    ''' </summary>
    Private Sub RibbonControl1_ShowCustomizationMenu(sender As Object, e As DevExpress.XtraBars.Ribbon.RibbonCustomizationMenuEventArgs) Handles RibbonControl1.ShowCustomizationMenu
        Try
            If e.HitInfo.HitTest = RibbonHitTest.QatButton Then
                For Each barItemLink As BarItemLink In e.CustomizationMenu.ItemLinks
                    barItemLink.Visible = (barItemLink.Caption <> BarLocalizer.Active.GetLocalizedString(BarString.MinimizeRibbon))
                Next
            End If
        Catch ex As Exception

        End Try
    End Sub

    Private Sub GV_List_CustomDrawBandHeader(sender As Object, e As BandHeaderCustomDrawEventArgs) Handles GV_List.CustomDrawBandHeader, GV_Mhnes.CustomDrawBandHeader
        Try
            ' Applies only inside the customization form and only when the band has an explicit
            ' header back color. AllowColoring makes the skin painter use the appearance color
            ' instead of the skin's own.
            If (e.Info.CustomizationForm AndAlso (Not IsNothing(e.Band) And e.Band.AppearanceHeader.BackColor <> Color.Empty)) Then
                e.Appearance.BackColor = e.Band.AppearanceHeader.BackColor
                e.Info.AllowColoring = True
            End If
        Catch ex As Exception
        End Try
    End Sub

    Private Sub GV_List_CustomDrawColumnHeader(sender As Object, e As DevExpress.XtraGrid.Views.Grid.ColumnHeaderCustomDrawEventArgs) Handles GV_List.CustomDrawColumnHeader, GV_Mhnes.CustomDrawColumnHeader
        Try
            ' Same rule as for bands, applied to column headers in the customization form.
            If (e.Info.CustomizationForm AndAlso (Not IsNothing(e.Column) And e.Column.AppearanceHeader.BackColor <> Color.Empty)) Then
                e.Appearance.BackColor = e.Column.AppearanceHeader.BackColor
                e.Info.AllowColoring = True
            End If
        Catch ex As Exception
        End Try
    End Sub

    Private Sub GV_List_PopupMenuShowing(sender As Object, e As PopupMenuShowingEventArgs) Handles GV_List.PopupMenuShowing, GV_Mhnes.PopupMenuShowing
        Dim View = TryCast(sender, GridView)
        Try
            ' Replaces the row menu only for a click on a real data cell: negative row handles,
            ' such as group rows, keep the default menu. The check item starts from
            ' Copy_Headers_Enabled because the menu is rebuilt on every popup.
            If e.MenuType = GridMenuType.Row AndAlso (Not IsNothing(e.HitInfo.Column)) AndAlso (e.HitInfo.RowHandle > -1) Then
                e.Menu.Items.Clear()
                'Clear Item will remove everything on popup menu

                e.Menu.Items.Add(New DXMenuCheckItem("Ενεργοποίηση Κεφαλίδων", Copy_Headers_Enabled, My.Resources.grid_16x16, New EventHandler(AddressOf OnHeaders_Enabled_ItemCheck)))
                e.Menu.Items.Add(New DXMenuItem("Αντιγραφή", New EventHandler(AddressOf OnCopy_PainText_ItemClick), My.Resources.copy_16x16))
                e.Menu.Items.Add(New DXMenuItem("Αντιγραφή (Formated)", New EventHandler(AddressOf OnCopy_Formated_ItemClick), My.Resources.copy_16x16))
            End If

            ' Column header menus of both views lose sorting, the filter editor, grouping and best
            ' fit. The remaining default commands stay.
            If e.MenuType = GridMenuType.Column Then

                Select Case View.Name.ToString
                    Case "View_Main"
                        CType(e.Menu, ViewMenu).Remove(GridStringId.MenuColumnSortDescending)
                        CType(e.Menu, ViewMenu).Remove(GridStringId.MenuColumnSortAscending)
                        CType(e.Menu, ViewMenu).Remove(GridStringId.MenuColumnFilterEditor)
                        CType(e.Menu, ViewMenu).Remove(GridStringId.MenuColumnGroup)
                        CType(e.Menu, ViewMenu).Remove(GridStringId.MenuColumnBestFit)
                        CType(e.Menu, ViewMenu).Remove(GridStringId.MenuColumnBestFitAllColumns)
                    Case "View_Mhnes"
                        CType(e.Menu, ViewMenu).Remove(GridStringId.MenuColumnSortDescending)
                        CType(e.Menu, ViewMenu).Remove(GridStringId.MenuColumnSortAscending)
                        CType(e.Menu, ViewMenu).Remove(GridStringId.MenuColumnFilterEditor)
                        CType(e.Menu, ViewMenu).Remove(GridStringId.MenuColumnGroup)
                        CType(e.Menu, ViewMenu).Remove(GridStringId.MenuColumnBestFit)
                        CType(e.Menu, ViewMenu).Remove(GridStringId.MenuColumnBestFitAllColumns)
                End Select
            End If


        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>
    ''' Recolors and retitles the column chooser each time it opens, for whichever view raised the
    ''' event.
    ''' </summary>
    Private Sub GV_List_ShowCustomizationForm(sender As Object, e As EventArgs) Handles GV_List.ShowCustomizationForm, GV_Mhnes.ShowCustomizationForm
        Dim View = TryCast(sender, GridView)
        With View.CustomizationForm
            .BackColor = Color.LightYellow
            .Text = "Διαχείριση Στηλών"
        End With
    End Sub

    ''' <summary>
    ''' A single shared font is reused by every footer paint instead of a new GDI font being created
    ''' per cell.
    ''' </summary>
    Private Shared ReadOnly FooterBoldFont As New Font("Tahoma", 10, FontStyle.Bold)

    Private Sub GV_List_CustomDrawFooterCell(sender As Object, e As FooterCellCustomDrawEventArgs) Handles GV_List.CustomDrawFooterCell, GV_Mhnes.CustomDrawFooterCell
        Try
            ' Hidden columns, and columns whose FieldName is not in the list, keep the grid's
            ' default footer drawing.
            If Not e.Column.Visible Then Return

            Select Case TryCast(sender, GridView).Name
                Case "View_Main"
                    If {"Έτη", "Μήνες", "Έσοδα Κινήσεις", "Έσοδα Καθαρά", "Έσοδα Σύνολο", "Έσοδα Φ.Π.Α", "Έσοδα Τελικό Σύνολο",
                        "Έξοδα Κινήσεις", "Έξοδα Καθαρά", "Έξοδα Σύνολο", "Έξοδα Φ.Π.Α", "Έξοδα Τελικό Σύνολο",
                        "Μισθοί", "Παροχές", "Ταμεία", "Μισθοδοσία (Σύνολο)", "Κέρδος (Καθαρά)", "Εισπράξεις (Πωλήσεις)",
                        "Πληρωμές (Αγορές)", "Πληρωμές (Φ.Π.Α)", "Πληρωμές (Φόρος)", "Πληρωμές (Ασφαλιστικά Ταμεία)",
                        "Πληρωμές (Μισθοδοσία)", "Ισοζύγιο"}.Contains(e.Column.FieldName) Then
                    Else
                        Return
                    End If
                Case "View_Mhnes"
                    If {"Έτη", "Μήνες", "Έσοδα Κινήσεις", "Έσοδα Καθαρά", "Έσοδα Σύνολο", "Έσοδα Φ.Π.Α", "Έσοδα Τελικό Σύνολο",
                        "Έξοδα Κινήσεις", "Έξοδα Καθαρά", "Έξοδα Σύνολο", "Έξοδα Φ.Π.Α", "Έξοδα Τελικό Σύνολο",
                        "Μισθοί", "Παροχές", "Ταμεία", "Μισθοδοσία (Σύνολο)", "Κέρδος (Καθαρά)", "Εισπράξεις (Πωλήσεις)",
                        "Πληρωμές (Αγορές)", "Πληρωμές (Φ.Π.Α)", "Πληρωμές (Φόρος)", "Πληρωμές (Ασφαλιστικά Ταμεία)",
                        "Πληρωμές (Μισθοδοσία)", "Ισοζύγιο"}.Contains(e.Column.FieldName) Then
                    Else
                        Return
                    End If
            End Select

            ' Default drawing runs first, then is painted over. The full bounds are filled blue,
            ' then a rectangle inset by one pixel is filled with the header color, which leaves a
            ' 1px blue border. For example, bounds of 100x20 at (0,0) give an inner area of 98x18
            ' at (1,1).
            e.DefaultDraw()
            Dim newBounds As Rectangle = e.Bounds
            newBounds.Inflate(-1, -1)

            Dim boldFont As Font = FooterBoldFont
            e.Graphics.FillRectangle(Brushes.Blue, e.Bounds)
            Using backBrush As New SolidBrush(e.Column.AppearanceHeader.BackColor)
                e.Graphics.FillRectangle(backBrush, newBounds)
            End Using
            e.Appearance.Font = boldFont
            e.Appearance.DrawString(e.Cache, e.Info.DisplayText, newBounds)

            ' Marks the cell as drawn so the grid does not paint its default footer over the
            ' custom one.
            e.Handled = True
        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>
    ''' Only the focused row whose detail is expanded turns gold. HighPriority lets this color win
    ''' over the grid's own focused-row appearance.
    ''' </summary>
    Private Sub GV_List_RowStyle(sender As Object, e As RowStyleEventArgs) Handles GV_List.RowStyle
        Dim View = TryCast(sender, GridView)

        If e.RowHandle = View.FocusedRowHandle And View.GetMasterRowExpanded(e.RowHandle) = True Then
            e.Appearance.BackColor = Color.Gold
            e.HighPriority = True
        End If
    End Sub


    ''' <summary>
    ''' Sets the chart mode from the clicked view's name and passes the "Έτη" value of row 0, not of
    ''' the clicked row. When the view has no rows that value is Nothing, ToString throws, and the
    ''' exception is swallowed, so the chart is left unchanged.
    ''' </summary>
    Private Sub GV_List_Click(sender As Object, e As EventArgs) Handles GV_List.Click, GV_Mhnes.Click
        Try
            Dim View As BandedGridView = TryCast(sender, BandedGridView)

            Select Case View.Name
                Case "View_Main"
                    Chart_Type = "Years"
                Case "View_Mhnes"
                    Chart_Type = "Months"
            End Select

            Call DO_Chart(View.GetRowCellValue(0, "Έτη").ToString)
        Catch ex As Exception

        End Try
    End Sub


    ''' <summary>
    ''' Stores the choice in Copy_Headers_Enabled for the next popup and applies it to the clipboard
    ''' options of both views at once.
    ''' </summary>
    Private Sub OnHeaders_Enabled_ItemCheck(sender As Object, e As EventArgs)
        If TryCast(sender, DXMenuCheckItem).Checked Then
            Copy_Headers_Enabled = True
            GV_List.OptionsClipboard.CopyColumnHeaders = DevExpress.Utils.DefaultBoolean.True
            GV_Mhnes.OptionsClipboard.CopyColumnHeaders = DevExpress.Utils.DefaultBoolean.True
        Else
            Copy_Headers_Enabled = False
            GV_List.OptionsClipboard.CopyColumnHeaders = DevExpress.Utils.DefaultBoolean.False
            GV_Mhnes.OptionsClipboard.CopyColumnHeaders = DevExpress.Utils.DefaultBoolean.False
        End If
    End Sub

    ''' <summary>
    ''' FocusedView may be a detail view. The clipboard mode is set on that view and stays set after
    ''' the copy.
    ''' </summary>
    Private Sub OnCopy_PainText_ItemClick(sender As Object, e As EventArgs)
        Try
            Dim View = TryCast(Grid_List.FocusedView, GridView)
            View.OptionsClipboard.ClipboardMode = DevExpress.Export.ClipboardMode.PlainText
            View.CopyToClipboard()
        Catch ex As Exception
            XtraMessageBox.Show(Me, "Μη Αναμενόμενο Σφάλμα (OnCopy_PainText_ItemClick)." & vbCrLf &
                                "Σφάλμα: " & ex.Message & " " & If(ex.InnerException IsNot Nothing, ex.InnerException.ToString(), ""), "Μήνυμα Σφάλματος", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

    Private Sub OnCopy_Formated_ItemClick(sender As Object, e As EventArgs)
        Try
            Dim View = TryCast(Grid_List.FocusedView, GridView)
            View.OptionsClipboard.ClipboardMode = DevExpress.Export.ClipboardMode.Formatted
            View.CopyToClipboard()
        Catch ex As Exception
            XtraMessageBox.Show(Me, "Μη Αναμενόμενο Σφάλμα (OnCopy_Formated_ItemClick)." & vbCrLf &
                                "Σφάλμα: " & ex.Message & " " & If(ex.InnerException IsNot Nothing, ex.InnerException.ToString(), ""), "Μήνυμα Σφάλματος", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

    ''' <summary>
    ''' The series selector is usable only while the chart is on. Turning the chart off hides the
    ''' second splitter panel.
    ''' </summary>
    Private Sub Chk_Chart_Etwn_CheckedChanged(sender As Object, e As ItemClickEventArgs) Handles Chk_Chart.CheckedChanged
        Try
            Combo_Chk_Edit.Enabled = Chk_Chart.Checked

            If Chk_Chart.Checked Then
                Call DO_Chart("")
            End If

            Split_All.PanelVisibility = If(Chk_Chart.Checked, SplitPanelVisibility.Both, SplitPanelVisibility.Panel1)

        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' Passes an empty year, which makes DO_Chart fall back to the yearly chart.
    ''' </summary>
    Private Sub Combo_Chk_Edit_EditValueChanged(sender As Object, e As EventArgs) Handles Combo_Chk_Edit.EditValueChanged
        Call DO_Chart("")
    End Sub


    ''' <summary>
    ''' Rebuilds the chart from scratch. Every series is removed before the early returns, so
    ''' turning the chart off or unchecking all series leaves it empty. An empty Year forces the
    ''' yearly mode.
    ''' </summary>
    Private Sub DO_Chart(Year As String)
        Try

            Chart_Eth.ClearCache()

            ' Removal runs backwards so the indexes still to be visited stay valid while the
            ' collection shrinks.
            For i As Integer = Chart_Eth.Series.Count - 1 To 0 Step -1
                Chart_Eth.Series.Remove(Chart_Eth.Series(i))
            Next

            If Not Chk_Chart.Checked Then Return
            If Combo_Chk_Edit.EditValue.ToString = "" Then Return
            If Year = "" Then Chart_Type = "Years"

            Select Case Chart_Type
                Case "Years"
                    Chart_Eth.DataSource = TMP_DataSet.Tables("View_Main")

                    ' Adds one line series per checked item. The item's Value is both the series
                    ' name and the value column in the table, and the "Έτη" column gives
                    ' qualitative (category) arguments, so years appear as labels.
                    For cc As Integer = 0 To REP_Combo.Items.Count - 1
                        If REP_Combo.Items(cc).CheckState = CheckState.Checked Then
                            Dim aSeries As New Series(REP_Combo.Items(cc).Value.ToString, ViewType.Line) With {
                                .DataSource = TMP_DataSet.Tables("View_Main")
                            }

                            With aSeries
                                .ArgumentScaleType = ScaleType.Qualitative
                                .ArgumentDataMember = "Έτη"
                                .ValueScaleType = ScaleType.Numerical
                                .ValueDataMembers.AddRange(New String() {REP_Combo.Items(cc).Value.ToString})
                            End With

                            Chart_Eth.Series.Add(aSeries)
                        End If
                    Next

                Case "Months"

                    ' The filter is applied to the default view of a copy of the table, so the
                    ' grid's own table and its view are not filtered.
                    Dim dv As DataView = TMP_DataSet.Tables("View_Mhnes").Copy.DefaultView
                    ' Compares "Έτη" as text. For example, a Year of "2023" gives the filter [Έτη]
                    ' = '2023', keeping only that year's month rows.
                    dv.RowFilter = "[Έτη] = '" & Year & "'"

                    Chart_Eth.DataSource = dv

                    For cc As Integer = 0 To REP_Combo.Items.Count - 1
                        If REP_Combo.Items(cc).CheckState = CheckState.Checked Then
                            Dim aSeries As New Series(REP_Combo.Items(cc).Value.ToString, ViewType.Line) With {
                                .DataSource = dv
                            }

                            With aSeries
                                .ArgumentScaleType = ScaleType.Qualitative
                                ' In month mode the "Μήνες" column gives the argument labels,
                                ' while the value columns come from the same checked items as in
                                ' the yearly mode.
                                .ArgumentDataMember = "Μήνες"
                                .ValueScaleType = ScaleType.Numerical
                                .ValueDataMembers.AddRange(New String() {REP_Combo.Items(cc).Value.ToString})
                            End With

                            Chart_Eth.Series.Add(aSeries)
                        End If
                    Next
            End Select

        Catch ex As Exception
            XtraMessageBox.Show("Μη Αναμενόμενο Σφάλμα (DO_Chart)." & vbCrLf &
                                "Σφάλμα: " & ex.Message & " " & If(ex.InnerException IsNot Nothing, ex.InnerException.ToString(), ""), "Μήνυμα Σφάλματος", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

    Private Sub Esoda_Eksoda_Resize(sender As Object, e As EventArgs) Handles Me.Resize
        Try
            ' Keeps the top panel at four sevenths of the splitter's height on every resize. For
            ' example, a height of 700 puts the splitter at 400.
            Split_All.SplitterPosition = CInt(Split_All.Height * 4 / 7)
        Catch ex As Exception

        End Try
    End Sub

End Class
