' Event handlers for the Timologhsh_EOPYY form that filter the warehouse list, restore grid
' layouts, toggle the find panel, export the list and tailor how the grid draws and which menus it
' shows. Choosing stores rebuilds the warehouse table in TMP_DataSet and selects every warehouse,
' and that change can in turn refresh the list through BTN_Refresh. The value of RDG_Katastash
' ("1", "2" or "3") is shared state: it picks the layout key, the view initialiser and which
' row-menu actions are enabled. The XLSX, DOCX and PDF exports each ask for a path, write the
' file, check that it exists and offer to open it. Most handlers catch their own errors and show
' them in a message box, and the drawing and menu handlers ignore their errors.
Imports DevExpress.Data.Filtering.Helpers
Imports DevExpress.LookAndFeel
Imports DevExpress.XtraBars
Imports DevExpress.XtraBars.Localization
Imports DevExpress.XtraBars.Ribbon
Imports DevExpress.XtraBars.Ribbon.ViewInfo
Imports DevExpress.XtraEditors
Imports DevExpress.XtraGrid
Imports DevExpress.XtraGrid.Views.BandedGrid
Imports DevExpress.XtraGrid.Views.Grid
Imports DevExpress.XtraPrinting

Partial Public Class Timologhsh_EOPYY
    Inherits DevExpress.XtraEditors.XtraForm

    ''' <summary>
    ''' Rebuilds the warehouse lookup from the chosen stores and then selects all of the returned
    ''' warehouses, so that changing the store filter always resets the warehouse choice to "all in
    ''' these stores".
    ''' </summary>
    Private Sub CHK_Edit_Katasthmata_EditValueChanged(sender As Object, e As EventArgs) Handles CHK_Edit_Katasthmata.EditValueChanged
        Try
            Dim SQL_Katasthmata_Selected As String = ""

            ' An empty selection drops the WHERE clause, so warehouses from every store are
            ' listed. For example, an edit value of "1, 3" produces "WHERE t07p01 IN (1, 3)".
            If CHK_Edit_Katasthmata.EditValue.ToString() = "" Then
                SQL_Katasthmata_Selected = ""
            Else
                SQL_Katasthmata_Selected = "WHERE t07p01 IN (" & CHK_Edit_Katasthmata.EditValue.ToString() & ")" & vbCrLf
            End If

            Dim SQL_Q_Apothikes As String = "SELECT
                    nr01 AS `ΜΚ`,
                    p00  AS `Κωδικός`,
                    p01  AS `Περιγραφή`
                FROM [PEG_DB].i16
" & SQL_Katasthmata_Selected & "ORDER BY p01"

            ' The table is removed before it is added again, because adding a second table with
            ' the same name to the DataSet would throw.
            If TMP_DataSet.Tables.Contains("Lista_Apothikwn") Then TMP_DataSet.Tables.Remove("Lista_Apothikwn")
            TMP_DataSet.Tables.Add(RETURN_TABLE(SQL_Q_Apothikes, "Lista_Apothikwn"))

            REP_Lista_Apothikwn.SelectAllItemCaption = "(Επιλογή Όλων)"
            REP_Lista_Apothikwn.DisplayMember = "Περιγραφή"
            ' Items are matched by the Κωδικός column, so the edit value built below has to hold
            ' codes and not descriptions.
            REP_Lista_Apothikwn.ValueMember = "Κωδικός"
            REP_Lista_Apothikwn.DataSource = TMP_DataSet.Tables("Lista_Apothikwn")

            REP_Lista_Apothikwn.GetItems()

            ' Column index 1 is Κωδικός in the SELECT above. With codes A1 and B2 the edit value
            ' becomes "A1, B2", which checks every item. When this value changes,
            ' CHK_Edit_Apothikh_EditValueChanged runs.
            CHK_Edit_Apothikh.EditValue = String.Join(", ",
                TMP_DataSet.Tables("Lista_Apothikwn").AsEnumerable() _
                .Select(Function(row) row(1).ToString()).ToList())
        Catch ex As Exception
            ' The wait form is closed before the message box appears, so the error is not hidden
            ' behind it.
            If SplashScreenManager1.IsSplashFormVisible = True Then SplashScreenManager1.CloseWaitForm()

            XtraMessageBox.Show(Me, "Μη Αναμενόμενο Σφάλμα (CHK_Edit_Katasthmata_EditValueChanged)." & vbCrLf &
                            "Σφάλμα: " & ex.Message & " " & If(ex.InnerException Is Nothing, "", ex.InnerException.ToString),
                            "Μήνυμα Σφάλματος", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

    ''' <summary>
    ''' The list is refreshed automatically only when Proepiloges holds exactly one row and the grid
    ''' is already bound. Before the first load, or with any other row count, the user has to
    ''' refresh by hand.
    ''' </summary>
    Private Sub CHK_Edit_Apothikh_EditValueChanged(sender As Object, e As EventArgs) Handles CHK_Edit_Apothikh.EditValueChanged
        Try
            If TMP_DataSet.Tables("Proepiloges").Rows.Count = 1 And Grid_List.DataSource IsNot Nothing Then BTN_Refresh.PerformClick()
        Catch ex As Exception
            If SplashScreenManager1.IsSplashFormVisible = True Then SplashScreenManager1.CloseWaitForm()

            XtraMessageBox.Show(Me, "Μη Αναμενόμενο Σφάλμα (CHK_Edit_Apothikh_EditValueChanged)." & vbCrLf &
                            "Σφάλμα: " & ex.Message & " " & If(ex.InnerException Is Nothing, "", ex.InnerException.ToString),
                            "Μήνυμα Σφάλματος", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

    ''' <summary>
    ''' Each view's saved layout for the current status goes through Delete_Grid_Layout. The
    ''' status's initialiser then rebuilds the view, and the list is reloaded.
    ''' </summary>
    Private Sub BTN_Restore_Layout_ItemClick(sender As Object, e As ItemClickEventArgs) Handles BTN_Restore_Layout.ItemClick
        Try
            If SplashScreenManager1.IsSplashFormVisible = False Then SplashScreenManager1.ShowWaitForm()
            SplashScreenManager1.SetWaitFormDescription("Επαναφορά Layout σε εξέλιξη...")
            ' DoEvents lets the wait form paint before the work below blocks the UI thread.
            Application.DoEvents()

            ' Unchecking this runs Chk_Show_Find_CheckedChanged, which clears the find text and
            ' hides the panel before the layout is reset.
            Chk_Show_Find.Checked = False

            For Each View As BandedGridView In Grid_List.ViewCollection
                ' The key joins the view name and the status. With status "2", View_Main uses
                ' "View_Main_2", so each status keeps its own layout.
                Delete_Grid_Layout(Me.Name, View.Name & "_" & RDG_Katastash.EditValue.ToString)
            Next

            ' Any status value other than 1, 2 or 3 runs no initialiser, but the list is still
            ' refreshed.
            Select Case RDG_Katastash.EditValue.ToString
                Case "1"
                    Fr_Arxikopoihsh_View_Main_RDG_1()
                Case "2"
                    Fr_Arxikopoihsh_View_Main_RDG_2()
                Case "3"
                    Fr_Arxikopoihsh_View_Main_RDG_3()
            End Select

            ' The wait form is closed before the refresh is triggered, so the refresh starts with
            ' no wait form open.
            If SplashScreenManager1.IsSplashFormVisible = True Then SplashScreenManager1.CloseWaitForm()

            BTN_Refresh.PerformClick()
        Catch ex As Exception
            If SplashScreenManager1.IsSplashFormVisible = True Then SplashScreenManager1.CloseWaitForm()

            XtraMessageBox.Show(Me, "Μη Αναμενόμενο Σφάλμα (BTN_Restore_Layout_ItemClick)." & vbCrLf &
                            "Σφάλμα: " & ex.Message & " " & If(ex.InnerException Is Nothing, "", ex.InnerException.ToString),
                            "Μήνυμα Σφάλματος", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

    Private Sub Chk_Show_Find_CheckedChanged(sender As Object, e As ItemClickEventArgs) Handles Chk_Show_Find.CheckedChanged
        ' Is_Apothikeuetai is always True, so the first case matches exactly when the check item
        ' is checked.
        Dim Is_Apothikeuetai As Boolean = True

        Try
            Select Case Chk_Show_Find.Checked
                Case Is = Is_Apothikeuetai
                    GV_List.OptionsFind.AlwaysVisible = True
                    Find_Type.Visibility = BarItemVisibility.Always
                Case Else
                    ' The search text is cleared before the panel is hidden, so no filter or
                    ' highlight stays active while the panel cannot be seen.
                    GV_List.FindFilterText = ""
                    GV_List.OptionsFind.AlwaysVisible = False
                    Find_Type.Visibility = BarItemVisibility.Never
            End Select
        Catch ex As Exception
            XtraMessageBox.Show(Me, "Μη Αναμενόμενο Σφάλμα (Chk_Show_Find_CheckedChanged)." & vbCrLf &
                            "Σφάλμα: " & ex.Message & " " & If(ex.InnerException Is Nothing, "", ex.InnerException.ToString),
                            "Μήνυμα Σφάλματος", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

    ''' <summary>
    ''' "1" only highlights matches and "2" hides rows that do not match. Any other value leaves the
    ''' current behaviour unchanged.
    ''' </summary>
    Private Sub Find_Type_EditValueChanged(sender As Object, e As EventArgs) Handles Find_Type.EditValueChanged
        Select Case Find_Type.EditValue.ToString
            Case "1"
                GV_List.OptionsFind.Behavior = FindPanelBehavior.Search
                Return
            Case "2"
                GV_List.OptionsFind.Behavior = FindPanelBehavior.Filter
                Return
        End Select
    End Sub

    Private Sub BTN_Export_XLS_ItemClick(sender As Object, e As ItemClickEventArgs) Handles BTN_Export_XLSX.ItemClick
        Try
            If GV_List.DataSource Is Nothing Then
                XtraMessageBox.Show(Me, "Η λίστα είναι άδεια.", "Μήνυμα Ενημέρωσης", MessageBoxButtons.OK, MessageBoxIcon.Information)
                Return
            End If

            Dim Message_Form As New MessageControl

            ' More than one view means detail views have been created. The user then picks an
            ' export mode in MessageControl, and Cancel aborts the export.
            If Grid_List.Views.Count > 1 Then
                Dim userLookAndFeel As New UserLookAndFeel(Me)
                userLookAndFeel.SetSkinStyle(SkinStyle.Bezier)

                If XtraDialog.Show(userLookAndFeel, Message_Form, "Εντοπίστηκαν Θυγατρικές Λίστες", MessageBoxButtons.OKCancel) = DialogResult.OK Then
                Else
                    Return
                End If
            End If

            Dim SaveFileDialog As New DevExpress.XtraEditors.XtraSaveFileDialog()
            SaveFileDialog.Filter = "Excel Documents (.xlsx)|*.xlsx"
            SaveFileDialog.Title = "Αποθήκευση Αρχείου"
            SaveFileDialog.InitialDirectory = Environment.GetFolderPath(Environment.SpecialFolder.Desktop)

            If SaveFileDialog.ShowDialog() = System.Windows.Forms.DialogResult.OK Then
                Dim xlsxOptions As New XlsxExportOptions() With {
                    .SheetName = "Δεδομένα Λίστας"
                }

                ' DefaultExportType is a global DevExpress setting, so the mode chosen here also
                ' stays in force for later exports elsewhere in the application. If the dialog was
                ' skipped, RDG_Value holds whatever a new MessageControl starts with.
                If Message_Form.RDG_Value = "1" Then
                    DevExpress.Export.ExportSettings.DefaultExportType = DevExpress.Export.ExportType.DataAware
                Else
                    DevExpress.Export.ExportSettings.DefaultExportType = DevExpress.Export.ExportType.WYSIWYG
                End If

                ' This export goes through the GridControl rather than GV_List, so it follows the
                ' export type chosen above.
                Grid_List.ExportToXlsx(SaveFileDialog.FileName, xlsxOptions)

                ' The user is offered the file only if it is found on disk after the export.
                If Check_File_Exists(SaveFileDialog.FileName) Then
                    If XtraMessageBox.Show("Επιτυχής εξαγωγή δεδομένων." & vbCrLf & "Θέλετε να ανοίξετε το αρχείο ?", "Μήνυμα Επιβεβαίωσης", MessageBoxButtons.YesNo, MessageBoxIcon.Question) = System.Windows.Forms.DialogResult.Yes Then
                        ' The path is quoted so that a name with spaces reaches the shell as one
                        ' argument, and the shell opens it with the program registered for the
                        ' extension.
                        Process.Start("""" & SaveFileDialog.FileName & """")
                    End If
                End If
            End If
        Catch ex As Exception
            XtraMessageBox.Show("Σφάλμα κατά την εξαγωγή δεδομένων." & vbCrLf & vbCrLf &
                                "Σφάλμα: " & ex.Message, "Μήνυμα Σφάλματος", MessageBoxButtons.OK, MessageBoxIcon.Warning)
        End Try
    End Sub

    Private Sub BTN_Export_DOCX_ItemClick(sender As Object, e As ItemClickEventArgs) Handles BTN_Export_DOCX.ItemClick
        Try
            If GV_List.DataSource Is Nothing Then
                XtraMessageBox.Show(Me, "Η λίστα είναι άδεια.", "Μήνυμα Ενημέρωσης", MessageBoxButtons.OK, MessageBoxIcon.Information)
                Return
            End If

            Dim SaveFileDialog As New DevExpress.XtraEditors.XtraSaveFileDialog()
            SaveFileDialog.Filter = "Word Documents (.docx)|*.docx"
            SaveFileDialog.Title = "Αποθήκευση Αρχείου"
            SaveFileDialog.InitialDirectory = Environment.GetFolderPath(Environment.SpecialFolder.Desktop)

            If SaveFileDialog.ShowDialog() = System.Windows.Forms.DialogResult.OK Then
                ' SingleFile puts the whole list into one document, and KeepRowHeight keeps the
                ' grid's row heights in the Word table.
                Dim docxOptions As New DocxExportOptions() With {
                        .ExportMode = DocxExportMode.SingleFile,
                        .KeepRowHeight = True
                    }

                GV_List.ExportToDocx(SaveFileDialog.FileName, docxOptions)

                If Check_File_Exists(SaveFileDialog.FileName) Then
                    If XtraMessageBox.Show(Me, "Επιτυχής εξαγωγή δεδομένων." & vbCrLf & "Θέλετε να ανοίξετε το αρχείο ?", "Μήνυμα Επιβεβαίωσης", MessageBoxButtons.YesNo, MessageBoxIcon.Question) = System.Windows.Forms.DialogResult.Yes Then
                        Process.Start("""" & SaveFileDialog.FileName & """")
                    End If
                End If
            End If
        Catch ex As Exception
            XtraMessageBox.Show(Me, "Σφάλμα κατά την εξαγωγή δεδομένων." & vbCrLf & vbCrLf &
                                "Σφάλμα: " & ex.Message, "Μήνυμα Σφάλματος", MessageBoxButtons.OK, MessageBoxIcon.Warning)
        End Try
    End Sub

    Private Sub BTN_Export_PDF_ItemClick(sender As Object, e As ItemClickEventArgs) Handles BTN_Export_PDF.ItemClick
        Try
            If GV_List.DataSource Is Nothing Then
                XtraMessageBox.Show(Me, "Η λίστα είναι άδεια.", "Μήνυμα Ενημέρωσης", MessageBoxButtons.OK, MessageBoxIcon.Information)
                Return
            End If

            Dim SaveFileDialog As New DevExpress.XtraEditors.XtraSaveFileDialog()
            SaveFileDialog.Filter = "PDF Documents (.pdf)|*.pdf"
            SaveFileDialog.Title = "Αποθήκευση Αρχείου"
            SaveFileDialog.InitialDirectory = Environment.GetFolderPath(Environment.SpecialFolder.Desktop)

            If SaveFileDialog.ShowDialog() = System.Windows.Forms.DialogResult.OK Then
                ' The PDF uses the default export settings of the view, with no options object.
                GV_List.ExportToPdf(SaveFileDialog.FileName)

                If Check_File_Exists(SaveFileDialog.FileName) Then
                    If XtraMessageBox.Show(Me, "Επιτυχής εξαγωγή δεδομένων." & vbCrLf & "Θέλετε να ανοίξετε το αρχείο ?", "Μήνυμα Επιβεβαίωσης", MessageBoxButtons.YesNo, MessageBoxIcon.Question) = System.Windows.Forms.DialogResult.Yes Then
                        Process.Start("""" & SaveFileDialog.FileName & """")
                    End If
                End If
            End If
        Catch ex As Exception
            XtraMessageBox.Show(Me, "Σφάλμα κατά την εξαγωγή δεδομένων." & vbCrLf & vbCrLf &
                                "Σφάλμα: " & ex.Message, "Μήνυμα Σφάλματος", MessageBoxButtons.OK, MessageBoxIcon.Warning)
        End Try
    End Sub

    ''' <summary>
    ''' On the quick-access toolbar menu, the item whose caption matches the localized "show toolbar
    ''' below the ribbon" text is hidden. Comparing against BarLocalizer keeps this working in
    ''' whatever language the localizer is set to.
    ''' </summary>
    Private Sub RibbonControl1_ShowCustomizationMenu(sender As Object, e As RibbonCustomizationMenuEventArgs) Handles RibbonControl1.ShowCustomizationMenu
        Try
            If e.HitInfo.HitTest = RibbonHitTest.Toolbar Then
                For Each item As BarItemLink In e.CustomizationMenu.ItemLinks
                    item.Visible = (item.Caption <> BarLocalizer.Active.GetLocalizedString(BarString.RibbonToolbarBelow))
                Next
            End If
        Catch
        End Try
    End Sub

    ''' <summary>
    ''' Inside the column chooser, a band's own header colour is copied onto its entry so that
    ''' coloured bands look the same there as in the grid.
    ''' </summary>
    Private Sub GV_List_CustomDrawBandHeader(sender As Object, e As BandHeaderCustomDrawEventArgs) Handles GV_List.CustomDrawBandHeader
        Try
            If e.Info.CustomizationForm AndAlso (e.Band IsNot Nothing And e.Band.AppearanceHeader.BackColor <> Color.Empty) Then
                e.Appearance.BackColor = e.Band.AppearanceHeader.BackColor
                e.Info.AllowColoring = True
            End If
        Catch
        End Try
    End Sub

    ''' <summary>
    ''' Does the same as the band handler for columns, so that coloured column headers keep their
    ''' colour in the column chooser.
    ''' </summary>
    Private Sub GV_List_CustomDrawColumnHeader(sender As Object, e As ColumnHeaderCustomDrawEventArgs) Handles GV_List.CustomDrawColumnHeader
        Try
            If e.Info.CustomizationForm AndAlso (e.Column IsNot Nothing And e.Column.AppearanceHeader.BackColor <> Color.Empty) Then
                e.Appearance.BackColor = e.Column.AppearanceHeader.BackColor
                e.Info.AllowColoring = True
            End If
        Catch
        End Try
    End Sub

    Private Sub GV_List_CustomDrawFilterPanel(sender As Object, e As DevExpress.XtraGrid.Views.Base.CustomDrawObjectEventArgs) Handles GV_List.CustomDrawFilterPanel
        ' The filter panel shows only while the list is filtered; these colours make that stand out.
        e.Appearance.BackColor = Color.LightYellow
        ' Blue text on light yellow matches the light yellow background given to the column
        ' chooser.
        e.Appearance.ForeColor = Color.Blue
    End Sub

    Private Sub GV_List_PopupMenuShowing(sender As Object, e As PopupMenuShowingEventArgs) Handles GV_List.PopupMenuShowing
        Dim View As GridView = TryCast(sender, GridView)

        Try
            ' The menu is rebuilt only for a right-click on a cell of a data row. Empty space,
            ' headers and non-data rows with negative handles keep the default menu.
            If e.MenuType = GridMenuType.Row AndAlso e.HitInfo.Column IsNot Nothing AndAlso e.HitInfo.RowHandle > -1 Then
                e.Menu.Items.Clear()
                ' Copy_Headers_Enabled supplies the check state, and OnHeaders_Enabled_ItemCheck
                ' receives the toggles.
                e.Menu.Items.Add(New DevExpress.Utils.Menu.DXMenuCheckItem("Ενεργοποίηση Κεφαλίδων", Copy_Headers_Enabled, My.Resources.grid_16x16, AddressOf OnHeaders_Enabled_ItemCheck))
                e.Menu.Items.Add(New DevExpress.Utils.Menu.DXMenuItem("Αντιγραφή", AddressOf OnCopy_PainText_ItemClick, My.Resources.copy_16x16))
                e.Menu.Items.Add(New DevExpress.Utils.Menu.DXMenuItem("Αντιγραφή (Formated)", AddressOf OnCopy_Formated_ItemClick, My.Resources.copy_16x16))

                Select Case View.Name.ToString
                    Case Is = "View_Main"
                        ' Each of the three item actions is enabled only when exactly one cell is
                        ' selected and the status matches: cancel under "1", restore from
                        ' transformed under "2", restore from cancelled under "3". For example,
                        ' under "2" with one cell selected, only the restore-from-transformed item
                        ' is enabled.
                        e.Menu.Items.Add(New DevExpress.Utils.Menu.DXMenuItem("Ακύρωση Είδους", AddressOf OnCancel_Item_ItemClick, My.Resources.cancel_16x16) With {
                            .Enabled = (GV_List.GetSelectedCells().Count() = 1) And (RDG_Katastash.EditValue.ToString() = "1"),
                            .BeginGroup = True})
                        e.Menu.Items.Add(New DevExpress.Utils.Menu.DXMenuItem("Επαναφορά Είδους (Από Μετασχηματισμένα)", AddressOf OnRestore_Metasxhmatismenwn_Item_ItemClick, My.Resources.undo_16x16) With {
                            .Enabled = (GV_List.GetSelectedCells().Count() = 1) And (RDG_Katastash.EditValue.ToString() = "2")})
                        e.Menu.Items.Add(New DevExpress.Utils.Menu.DXMenuItem("Επαναφορά Είδους (Από Ακυρωμένα)", AddressOf OnRestore_Akyrwmenwn_Item_ItemClick, My.Resources.undo_16x16) With {
                            .Enabled = (GV_List.GetSelectedCells().Count() = 1) And (RDG_Katastash.EditValue.ToString() = "3")})
                End Select
            End If

            ' For View_Main, the header menu loses its group-by items, so users cannot group that
            ' view. Other views keep the full menu.
            If e.MenuType = GridMenuType.Column Then
                Select Case View.Name.ToString
                    Case Is = "View_Main"
                        e.Menu.Remove(DevExpress.XtraGrid.Localization.GridStringId.MenuGroupPanelGroupByBox)
                        e.Menu.Remove(DevExpress.XtraGrid.Localization.GridStringId.MenuColumnGroupBox)
                        e.Menu.Remove(DevExpress.XtraGrid.Localization.GridStringId.MenuGroupPanelMultiGroup)
                        e.Menu.Remove(DevExpress.XtraGrid.Localization.GridStringId.MenuGroupPanelFullCollapse)
                End Select
            End If
        Catch
        End Try
    End Sub

    ''' <summary>
    ''' Gives the column chooser a Greek caption and the same light yellow background used for the
    ''' filter panel.
    ''' </summary>
    Private Sub GV_List_ShowCustomizationForm(sender As Object, e As EventArgs) Handles GV_List.ShowCustomizationForm
        GV_List.CustomizationForm.BackColor = Color.LightYellow
        GV_List.CustomizationForm.Text = "Διαχείριση Στηλών"
    End Sub
End Class
