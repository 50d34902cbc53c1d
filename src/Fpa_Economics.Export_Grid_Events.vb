' This partial form class maintains saved grid filters, exports the list grid to XLSX, DOCX and
' PDF, trims the ribbon and grid context menus, and custom-paints headers, footers and cells of
' GV_List. The filter handlers read the selected id from LUE_Row_Filter, write through
' DATABASE_UPDATE, then call Fr_Load_Row_Filters and put the id back into the lookup. Each export
' handler stops when GV_List has no DataSource, asks for a path, exports, and offers to open the
' file only after Check_File_Exists confirms it. The drawing handlers share FooterBoldFont and
' swallow their own exceptions, so a failed paint falls back to the grid's normal look.
Imports System
Imports System.Drawing.Drawing2D
Imports System.Drawing.Printing
Imports DevExpress.Charts.Model
Imports DevExpress.Data
Imports DevExpress.Spreadsheet
Imports DevExpress.XtraBars
Imports DevExpress.XtraBars.Localization
Imports DevExpress.XtraEditors
Imports DevExpress.XtraGrid.Views.Grid
Imports DevExpress.XtraReports.UI
Imports DevExpress.XtraPrinting
Imports DevExpress.XtraPrinting.Export.Pdf

Partial Public Class Fpa_Economics
    Inherits DevExpress.XtraEditors.XtraForm

#Region "Χειριστές Φίλτρων"

    ''' <summary>
    ''' Writes the view's current ActiveFilterString over the stored value of the selected filter,
    ''' keyed by nr01. Reloading the filters resets the lookup, so the id is put back afterwards as
    ''' text, the type of the lookup's key column.
    ''' </summary>
    Private Sub BTN_Update_Filter_ItemClick(sender As Object, e As ItemClickEventArgs) Handles BTN_Update_Filter.ItemClick
        ' Any failure, from the database update or from the reload, lands in the Catch below, and
        ' the filter stays selected as it was.
        Try


            ' Έλεγχος αν υπάρχει επιλεγμένο φίλτρο
            If LUE_Row_Filter.EditValue Is Nothing Then
                XtraMessageBox.Show(Me, "Δεν έχετε επιλέξει φίλτρο.", "Μήνυμα Σφάλματος", MessageBoxButtons.OK, MessageBoxIcon.Error)
                Exit Sub
            End If

            ' Ανάκτηση του ID του επιλεγμένου φίλτρου
            Dim filterId As String = LUE_Row_Filter.EditValue.ToString()

            ' Ενημέρωση της βάσης δεδομένων με την τρέχουσα συμβολοσειρά φίλτρου του GridView
            Call DATABASE_UPDATE("UPDATE [DEM_DB].m0_settings_layout_filters SET " & vbCrLf &
                                 "Value = '" & EscapeSTR(GV_List.ActiveFilterString) & "' WHERE nr01 = '" & EscapeSTR(filterId) & "'")


            ' Επαναφόρτωση των διαθέσιμων φίλτρων στο LookUpEdit
            Call Fr_Load_Row_Filters()

            ' Διατήρηση της επιλογής στο ComboBox μετά την επαναφόρτωση
            LUE_Row_Filter.EditValue = filterId

            ' Προβολή μηνύματος επιτυχίας
            XtraMessageBox.Show(Me, "Ολοκληρώθηκε η ενημέρωση του επιλεγμένου φίλτρου.", "Μήνυμα Ενημέρωσης", MessageBoxButtons.OK, MessageBoxIcon.Information)

        Catch ex As Exception
            ' The inner exception is added in full with ToString, so its type and stack text show
            ' in the box after the outer message.
            XtraMessageBox.Show(Me, "Μη Αναμενόμενο Σφάλμα (BTN_Update_Filter_ItemClick)." & vbNewLine & "Σφάλμα: " & ex.Message & " " & If(ex.InnerException IsNot Nothing, ex.InnerException.ToString(), ""), "Μήνυμα Σφάλματος", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Exit Sub
        End Try
    End Sub

    ''' <summary>
    ''' Asks for a new filter name, saves it to the Name column of the row whose nr01 matches the
    ''' selected id, then reloads the lookup and reselects the same id, as the update handler does.
    ''' </summary>
    Private Sub BTN_Rename_Filter_ItemClick(sender As Object, e As ItemClickEventArgs) Handles BTN_Rename_Filter.ItemClick
        Try


            ' Έλεγχος αν υπάρχει επιλεγμένο φίλτρο
            If LUE_Row_Filter.EditValue Is Nothing Then
                XtraMessageBox.Show(Me, "Δεν έχετε επιλέξει φίλτρο.", "Μήνυμα Σφάλματος", MessageBoxButtons.OK, MessageBoxIcon.Error)
                Exit Sub
            End If

            ' Ανάκτηση του ID του επιλεγμένου φίλτρου
            Dim filterId As String = LUE_Row_Filter.EditValue.ToString()

            ' Δημιουργία The TextEdit control
            Dim inputEditor As New TextEdit()

            ' Δημιουργία The XtraInputBoxArgs
            Dim inputArgs As XtraInputBoxArgs = New XtraInputBoxArgs()
            ' The input box uses a plain TextEdit as its editor, so whatever it returns is read
            ' back as an Object and turned into text below.
            inputArgs.Caption = "Μετονομασία Φίλτρου"
            inputArgs.Prompt = "Νέο Όνομα Φίλτρου:"
            inputArgs.Editor = inputEditor
            ' Makes the first dialog button the default one.
            inputArgs.DefaultButtonIndex = 0

            ' Εμφάνιξή The Input Box and Πάρε the User's Input Value
            Dim filterName As Object = XtraInputBox.Show(inputArgs)


            ' Προετοιμασία και εκτέλεση του SQL query
            If filterName IsNot Nothing Then

                ' The name goes through String_Limit with a limit of 50 before it reaches the
                ' database; if the box returns Nothing, nothing is saved and no message is shown.
                filterName = String_Limit(filterName.ToString, 50)

                ' Both values are passed through EscapeSTR and sit inside single quotes, so nr01
                ' is compared as text, matching how filterId was built from EditValue.
                Call DATABASE_UPDATE("UPDATE [DEM_DB].m0_settings_layout_filters SET Name = '" & EscapeSTR(filterName.ToString) & "' WHERE nr01 = '" & EscapeSTR(filterId) & "'")


                ' Επαναφόρτωση των διαθέσιμων φίλτρων στο LookUpEdit
                Call Fr_Load_Row_Filters()

                ' Διατήρηση της επιλογής στο ComboBox μετά την επαναφόρτωση
                LUE_Row_Filter.EditValue = filterId

                ' Προβολή μηνύματος επιτυχίας
                XtraMessageBox.Show(Me, "Ολοκληρώθηκε η μετονομασία του επιλεγμένου φίλτρου.", "Μήνυμα Ενημέρωσης", MessageBoxButtons.OK, MessageBoxIcon.Information)

            End If

        Catch ex As Exception
            ' This error box, unlike the one in the update handler, is shown without the form as
            ' owner.
            XtraMessageBox.Show("Μη Αναμενόμενο Σφάλμα (BTN_Rename_Filter_ItemClick)." & vbNewLine & "Σφάλμα: " & ex.Message & " " & If(ex.InnerException IsNot Nothing, ex.InnerException.ToString(), ""), "Μήνυμα Σφάλματος", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

#End Region

#Region "Χειριστές Εξαγωγής"

    ''' <summary>
    ''' Exports through the grid control, not the view, so when child views exist the user first
    ''' chooses the export style in a MessageControl dialog, and that choice sets the shared
    ''' DevExpress export type before ExportToXlsx runs.
    ''' </summary>
    Private Sub BTN_Export_XLS_ItemClick(sender As Object, e As ItemClickEventArgs) Handles BTN_Export_XLSX.ItemClick

        Try
            ' Έλεγχος για κενή πηγή δεδομένων
            If GV_List.DataSource Is Nothing Then
                XtraMessageBox.Show(Me, "Η λίστα είναι άδεια.", "Μήνυμα Ενημέρωσης", MessageBoxButtons.OK, MessageBoxIcon.Information)
                Exit Sub
            End If

            ' Created before the view check because its RDG_Value is read later in every case;
            ' with a single view the dialog never opens and the control's initial value decides
            ' the export type.
            Dim msg As New SelteVel_ERP_Manager.Fpa_Economics.MessageControl

            'Αν υπάρχουν θυγατρικές ενημέρωσε και δώσε επιλογελιστας
            If Grid_List.Views.Count > 1 Then

                ' A separate UserLookAndFeel with the Bezier skin styles only this dialog and
                ' leaves the form's own skin unchanged.
                Dim lookAndFeel As New DevExpress.LookAndFeel.UserLookAndFeel(Me)
                lookAndFeel.SetSkinStyle(DevExpress.LookAndFeel.SkinStyle.Bezier)

                ' Any answer other than OK ends the handler before the save dialog appears, so
                ' nothing is written.
                Dim result As DialogResult = XtraDialog.Show(lookAndFeel, msg, "Εντοπίστηκαν Θυγατρικές Λίστες", MessageBoxButtons.OKCancel)

                ' Έλεγχος αποτελέσματος διαλόγου
                If result <> DialogResult.OK Then
                    Exit Sub
                End If

            End If

            ' Δημιουργία instance του XtraSaveFileDialog
            Dim saveFileDialog As New XtraSaveFileDialog

            ' Καθορισμός ιδιοτήτων XtraSaveFileDialog
            saveFileDialog.Filter = "Excel Documents (.xlsx)|*.xlsx"
            saveFileDialog.Title = "Αποθήκευση Αρχείου"
            ' The save dialog starts in the user's desktop folder.
            saveFileDialog.InitialDirectory = Environment.GetFolderPath(Environment.SpecialFolder.Desktop)

            ' Έλεγχος αποτελέσματος διαλόγου
            If saveFileDialog.ShowDialog() = DialogResult.OK Then

                ' Δημιουργία instance ρυθμίσεων εξαγωγής
                Dim options As New XlsxExportOptions With {
                    .SheetName = "Δεδομένα Λίστας"
                }

                ' Καθορισμός ρυθμίσεων εξαγωγής
                If msg.RDG_Value = "1" Then
                    ' RDG_Value "1" selects DataAware export and any other value selects WYSIWYG;
                    ' ExportSettings.DefaultExportType is a shared setting, so the choice stays in
                    ' effect for later exports in the application.
                    DevExpress.Export.ExportSettings.DefaultExportType = DevExpress.Export.ExportType.DataAware
                Else
                    DevExpress.Export.ExportSettings.DefaultExportType = DevExpress.Export.ExportType.WYSIWYG
                End If

                ' Εξαγωγή GridControl σε Excel και έλεγχος αποτελέσματος
                Grid_List.ExportToXlsx(saveFileDialog.FileName, options)

                ' Έλεγχος ύπαρξης αρχείου
                If Check_File_Exists(saveFileDialog.FileName) Then

                    ' Εμφάνιση διαλόγου επιβεβαίωσης για την επιτυχή εξαγωγή δεδομένων
                    If XtraMessageBox.Show("Επιτυχής εξαγωγή δεδομένων." & vbNewLine & "Θέλετε να ανοίξετε το αρχείο ?", "Μήνυμα Επιβεβαίωσης", MessageBoxButtons.YesNo, MessageBoxIcon.Question) = DialogResult.Yes Then
                        ' Άνοιγμα του αρχείου Excel με τη Διεπαφή Εξαγωγής από Προεπιλογή
                        Process.Start("""" & saveFileDialog.FileName & """")
                    End If
                End If

            End If

        Catch ex As Exception
            ' Εμφάνιση πληροφοριών λαθών
            XtraMessageBox.Show("Σφάλμα κατά την εξαγωγή δεδομένων." & vbNewLine & vbNewLine &
                                "Σφάλμα: " & ex.Message, "Μήνυμα Σφάλματος", MessageBoxButtons.OK, MessageBoxIcon.Warning)
        End Try


    End Sub

    ''' <summary>
    ''' Exports the GV_List view to a Word file, offering to open it once it exists on disk.
    ''' </summary>
    Private Sub BTN_Export_DOCX_ItemClick(sender As Object, e As ItemClickEventArgs) Handles BTN_Export_DOCX.ItemClick

        ' Errors from the dialog, the export or Process.Start end up in the Catch and are shown as
        ' a warning.
        Try
            ' Έλεγχος για κενή πηγή δεδομένων
            If GV_List.DataSource Is Nothing Then
                XtraMessageBox.Show(Me, "Η λίστα είναι άδεια.", "Μήνυμα Ενημέρωσης", MessageBoxButtons.OK, MessageBoxIcon.Information)
                Exit Sub
            End If


            ' Δημιουργία instance του XtraSaveFileDialog
            Dim saveFileDialog As New XtraSaveFileDialog

            ' Καθορισμός ιδιοτήτων XtraSaveFileDialog
            saveFileDialog.Filter = "Word Documents (.docx)|*.docx"
            ' The filter allows only .docx, so the chosen name carries that extension.
            saveFileDialog.Title = "Αποθήκευση Αρχείου"
            ' Like the other export handlers, the dialog opens on the desktop.
            saveFileDialog.InitialDirectory = Environment.GetFolderPath(Environment.SpecialFolder.Desktop)

            ' Έλεγχος αποτελέσματος διαλόγου
            If saveFileDialog.ShowDialog() = DialogResult.OK Then

                ' Δημιουργία instance ρυθμίσεων εξαγωγής
                Dim docxOptions As New DocxExportOptions() With {
                    .ExportMode = DocxExportMode.SingleFile,
                    .KeepRowHeight = True
                }

                ' Εξαγωγή GridControl σε Word και έλεγχος αποτελέσματος
                GV_List.ExportToDocx(saveFileDialog.FileName, docxOptions)

                ' Έλεγχος ύπαρξης αρχείου
                If Check_File_Exists(saveFileDialog.FileName) Then

                    ' Εμφάνιση διαλόγου επιβεβαίωσης για την επιτυχή εξαγωγή δεδομένων
                    If XtraMessageBox.Show(Me, "Επιτυχής εξαγωγή δεδομένων." & vbNewLine & "Θέλετε να ανοίξετε το αρχείο ?", "Μήνυμα Επιβεβαίωσης", MessageBoxButtons.YesNo, MessageBoxIcon.Question) = DialogResult.Yes Then
                        ' Άνοιγμα του αρχείου Word με τη Διεπαφή Εξαγωγής από Προεπιλογή
                        Process.Start("""" & saveFileDialog.FileName & """")
                    End If

                End If

            End If

        Catch ex As Exception
            ' Εμφάνιση πληροφοριών λαθών
            XtraMessageBox.Show(Me, "Σφάλμα κατά την εξαγωγή δεδομένων." & vbNewLine & vbNewLine &
                                "Σφάλμα: " & ex.Message, "Μήνυμα Σφάλματος", MessageBoxButtons.OK, MessageBoxIcon.Warning)
        End Try

    End Sub

    ''' <summary>
    ''' Exports the GV_List view to PDF with the library's default options, as there is no options
    ''' object here.
    ''' </summary>
    Private Sub BTN_Export_PDF_ItemClick(sender As Object, e As ItemClickEventArgs) Handles BTN_Export_PDF.ItemClick


        ' The same empty-list check, save dialog, existence check and open prompt as the other
        ' export handlers.
        Try
            ' Έλεγχος για κενή πηγή δεδομένων
            If GV_List.DataSource Is Nothing Then
                XtraMessageBox.Show(Me, "Η λίστα είναι άδεια.", "Μήνυμα Ενημέρωσης", MessageBoxButtons.OK, MessageBoxIcon.Information)
                Exit Sub
            End If

            ' Δημιουργία instance του XtraSaveFileDialog
            Dim saveFileDialog As New XtraSaveFileDialog

            ' Καθορισμός ιδιοτήτων XtraSaveFileDialog
            saveFileDialog.Filter = "PDF Documents (.pdf)|*.pdf"
            ' The filter allows only .pdf files.
            saveFileDialog.Title = "Αποθήκευση Αρχείου"
            ' The save dialog opens on the desktop, as in the other exports.
            saveFileDialog.InitialDirectory = Environment.GetFolderPath(Environment.SpecialFolder.Desktop)

            ' Έλεγχος αποτελέσματος διαλόγου
            If saveFileDialog.ShowDialog() = DialogResult.OK Then

                ' Εξαγωγή GridControl σε PDF και έλεγχος αποτελέσματος
                GV_List.ExportToPdf(saveFileDialog.FileName)

                ' Έλεγχος ύπαρξης αρχείου
                If Check_File_Exists(saveFileDialog.FileName) Then

                    ' Εμφάνιση διαλόγου επιβεβαίωσης για την επιτυχή εξαγωγή δεδομένων
                    If XtraMessageBox.Show(Me, "Επιτυχής εξαγωγή δεδομένων." & vbNewLine & "Θέλετε να ανοίξετε το αρχείο ?", "Μήνυμα Επιβεβαίωσης", MessageBoxButtons.YesNo, MessageBoxIcon.Question) = DialogResult.Yes Then
                        ' Άνοιγμα του αρχείου PDF με τη Διεπαφή Εξαγωγής από Προεπιλογή
                        Process.Start("""" & saveFileDialog.FileName & """")
                    End If

                End If

            End If

        Catch ex As Exception
            ' Εμφάνιση πληροφοριών λαθών
            XtraMessageBox.Show(Me, "Σφάλμα κατά την εξαγωγή δεδομένων." & vbNewLine & vbNewLine &
                                "Σφάλμα: " & ex.Message, "Μήνυμα Σφάλματος", MessageBoxButtons.OK, MessageBoxIcon.Warning)
        End Try

    End Sub

#End Region

#Region "Χειριστές Δεξιού Μενού"

    ''' <summary>
    ''' Hides the "add to Quick Access Toolbar" entry in the menu opened from the toolbar's dropdown
    ''' button; all other ribbon customization menus are left alone.
    ''' </summary>
    Private Sub RibbonControl1_ShowCustomizationMenu(sender As Object, e As DevExpress.XtraBars.Ribbon.RibbonCustomizationMenuEventArgs) Handles RibbonControl1.ShowCustomizationMenu
        Try

            ' Only the dropdown button of the Quick Access Toolbar triggers the filtering.
            If e.HitInfo.HitTest = DevExpress.XtraBars.Ribbon.ViewInfo.RibbonHitTest.QATDropDownButton Then
                For Each itemLink As BarItemLink In e.CustomizationMenu.ItemLinks
                    ' Items are matched by caption against BarLocalizer's active string, so the
                    ' match holds whichever language the localizer provides; every other item
                    ' stays visible.
                    itemLink.Visible = itemLink.Caption <> BarLocalizer.Active.GetLocalizedString(BarString.AddToQuickAccessToolbarMenuItem)
                Next
            End If

        Catch ex As Exception

            ' Errors are ignored and the menu shows as built.
            Exit Try
        End Try
    End Sub


    ''' <summary>
    ''' Inside the column customization form, gives each band header the back colour set on that
    ''' band instead of the skin's colour.
    ''' </summary>
    Private Sub GV_List_CustomDrawBandHeader(ByVal sender As System.Object, ByVal e As DevExpress.XtraGrid.Views.BandedGrid.BandHeaderCustomDrawEventArgs) Handles GV_List.CustomDrawBandHeader
        Try

            ' A band with no header back colour of its own (Color.Empty) keeps the default look.
            If e.Info.CustomizationForm AndAlso (Not e.Band Is Nothing And Not e.Band.AppearanceHeader.BackColor = Color.Empty) Then
                e.Appearance.BackColor = e.Band.AppearanceHeader.BackColor
                ' AllowColoring lets the appearance colour take effect over the skin painting.
                e.Info.AllowColoring = True
            End If

        Catch ex As Exception

            ' Any exception leaves the header drawn by default.
            Exit Try
        End Try
    End Sub

    ''' <summary>
    ''' Same colouring as the band handler, but for column headers shown in the customization form.
    ''' </summary>
    Private Sub GV_List_CustomDrawColumnHeader(ByVal sender As System.Object, ByVal e As DevExpress.XtraGrid.Views.Grid.ColumnHeaderCustomDrawEventArgs) Handles GV_List.CustomDrawColumnHeader
        Try

            ' Columns whose header BackColor is Color.Empty are drawn as normal.
            If e.Info.CustomizationForm AndAlso (Not e.Column Is Nothing And Not e.Column.AppearanceHeader.BackColor = Color.Empty) Then
                e.Appearance.BackColor = e.Column.AppearanceHeader.BackColor
                e.Info.AllowColoring = True
            End If

        Catch ex As Exception

            ' Errors are swallowed, as in the band handler.
            Exit Try
        End Try
    End Sub

    ''' <summary>
    ''' Only the appearance changes; e.Handled stays unset, so the grid still paints the panel
    ''' itself using these colours.
    ''' </summary>
    Private Sub GV_List_CustomDrawFilterPanel(sender As Object, e As DevExpress.XtraGrid.Views.Base.CustomDrawObjectEventArgs) Handles GV_List.CustomDrawFilterPanel
        ' The filter panel shows only while the list is filtered; these colours make that stand out.
        e.Appearance.BackColor = Color.LightYellow
        ' Applied on every paint of the panel.
        e.Appearance.ForeColor = Color.Blue
    End Sub


    ''' <summary>
    ''' Replaces the row context menu with copy commands, adding movement commands for the main
    ''' view, and removes grouping, footer and auto-width items from the main view's column header
    ''' menu.
    ''' </summary>
    Private Sub GV_List_PopupMenuShowing(ByVal sender As System.Object, ByVal e As DevExpress.XtraGrid.Views.Grid.PopupMenuShowingEventArgs) Handles GV_List.PopupMenuShowing

        ' The view comes from sender, so the name checks below tell the main view apart from any
        ' child view.
        Dim View As GridView = TryCast(sender, GridView)

        ' Exceptions end the handler and the menu shows in whatever state it has reached.
        Try
            ' Δεξί μενού extras
            If e.MenuType = DevExpress.XtraGrid.Views.Grid.GridMenuType.Row AndAlso e.HitInfo.Column IsNot Nothing AndAlso e.HitInfo.RowHandle > -1 Then
                ' The row menu opens only on a cell of a data row, since a handle of -1 or below
                ' fails the check, and its built-in items are dropped before the custom ones are
                ' added.
                e.Menu.Items.Clear()

                '''Αντιγραφή
                e.Menu.Items.Add(New DevExpress.Utils.Menu.DXMenuCheckItem("Ενεργοποίηση Κεφαλίδων", Copy_Headers_Enabled, My.Resources.grid_16x16, AddressOf OnHeaders_Enabled_ItemCheck))
                ' Plain and formatted copy go to separate handlers.
                e.Menu.Items.Add(New DevExpress.Utils.Menu.DXMenuItem("Αντιγραφή", AddressOf OnCopy_PainText_ItemClick, My.Resources.copy_16x16))
                ' Copy with formatting, the second copy choice.
                e.Menu.Items.Add(New DevExpress.Utils.Menu.DXMenuItem("Αντιγραφή (Formated)", AddressOf OnCopy_Formated_ItemClick, My.Resources.copy_16x16))

                'Γραμμή Διαχείρισης Listview μόνο σε Κυρία λίστα
                Select Case View.Name.ToString
                    ' Add, edit and remove are offered only when the menu belongs to the view
                    ' named "View_Main"; other views get just the copy commands.
                    Case "View_Main"

                        ' BeginGroup puts a separator above the movement commands.
                        e.Menu.Items.Add(New DevExpress.Utils.Menu.DXMenuItem("Προσθήκη Κίνησης", AddressOf On_add_GV_List, My.Resources.add_16x16) With {.BeginGroup = True})
                        e.Menu.Items.Add(New DevExpress.Utils.Menu.DXMenuItem("Διαχείριση Κίνησης", AddressOf On_Edit_GV_List, My.Resources.edit_16x16))
                        e.Menu.Items.Add(New DevExpress.Utils.Menu.DXMenuItem("Διαγραφή Κίνησης", AddressOf On_Remove_GV_List, My.Resources.remove_16x16))

                End Select

            End If

            ' Δεξί μενού προσαρμογή του δεξιού μενού
            If e.MenuType = DevExpress.XtraGrid.Views.Grid.GridMenuType.Column Then


                ' Other views keep their full column menu.
                Select Case View.Name.ToString
                    Case "View_Main"

                        ' Grouping, footer summary, auto-width and group panel expand or collapse
                        ' are taken off the column header menu of View_Main.
                        e.Menu.Remove(DevExpress.XtraGrid.Localization.GridStringId.MenuGroupByColumn)
                        e.Menu.Remove(DevExpress.XtraGrid.Localization.GridStringId.MenuColumnCustomizeFooter)
                        e.Menu.Remove(DevExpress.XtraGrid.Localization.GridStringId.MenuFooterSum)
                        e.Menu.Remove(DevExpress.XtraGrid.Localization.GridStringId.MenuColumnAutoWidth)
                        e.Menu.Remove(DevExpress.XtraGrid.Localization.GridStringId.MenuGroupPanelFullExpand)
                        e.Menu.Remove(DevExpress.XtraGrid.Localization.GridStringId.MenuGroupPanelFullCollapse)

                End Select

            End If

        Catch ex As Exception

            Exit Try
        End Try

    End Sub

    ''' <summary>
    ''' Runs every time the column chooser opens, so its colour and title are set again each time.
    ''' </summary>
    Private Sub GV_List_ShowCustomizationForm(sender As Object, e As EventArgs) Handles GV_List.ShowCustomizationForm
        ' Light yellow background, as the filter panel uses.
        GV_List.CustomizationForm.BackColor = Color.LightYellow
        GV_List.CustomizationForm.Text = "Διαχείριση Στηλών"
    End Sub

#End Region

#Region "Αισθητικές Ρυθμίσεις Πλέγματος"

    ''' <summary>
    ''' A single bold font created once for the class and shared by both footer handlers, so each
    ''' paint needs no new Font object.
    ''' </summary>
    Private Shared ReadOnly FooterBoldFont As New Font("Tahoma", 10, FontStyle.Bold)

    ''' <summary>
    ''' For the listed fields, paints each visible footer cell with a 1-pixel blue frame, fills it
    ''' with the column header's back colour and writes the summary text in bold. Example: bounds of
    ''' 100x20 become a 98x18 inner rectangle at offset 1, leaving a one-pixel blue edge.
    ''' </summary>
    Private Sub GV_List_Analytikh_CustomDrawFooterCell(ByVal sender As System.Object, ByVal e As DevExpress.XtraGrid.Views.Grid.FooterCellCustomDrawEventArgs) Handles GV_List.CustomDrawFooterCell
        Try

            ' Hidden columns keep the default drawing.
            If Not e.Column.Visible Then Exit Sub

            ' Matching is by FieldName, so a column whose FieldName is not in this list keeps the
            ' default footer look.
            If Not {"Κωδ.",
                    "Χρέωση",
                    "Πίστωση",
                    "Φ.Π.Α Πωλήσεων",
                    "Φ.Π.Α Αγορών",
                    "Φ.Π.Α Απόδοσης"}.Contains(e.Column.FieldName) Then Exit Sub


            ' The default painting runs first and is then painted over; setting Handled at the end
            ' keeps the grid from painting the cell again.
            e.DefaultDraw()
            Dim rect As Rectangle = e.Bounds
            rect.Inflate(-1, -1)
            Dim newFont As Font = FooterBoldFont
            ' The whole cell is filled blue first, and the inner fill below covers all but the
            ' outer pixel.
            e.Graphics.FillRectangle(Brushes.Blue, e.Bounds)
            Using backBrush As New SolidBrush(e.Column.AppearanceHeader.BackColor)
                e.Graphics.FillRectangle(backBrush, rect)
            End Using
            e.Appearance.Font = newFont
            ' The text is drawn inside the inner rectangle with the shared bold font.
            e.Appearance.DrawString(e.Cache, e.Info.DisplayText, rect)
            e.Handled = True

        Catch ex As Exception
            ' On error the cell keeps whatever was painted before the failure.
            Exit Try
        End Try

    End Sub

    ''' <summary>
    ''' Same drawing as the total footer, but for group row footers, with a red frame in place of
    ''' blue.
    ''' </summary>
    Private Sub GV_List_CustomDrawRowFooterCell(ByVal sender As System.Object, ByVal e As DevExpress.XtraGrid.Views.Grid.FooterCellCustomDrawEventArgs) Handles GV_List.CustomDrawRowFooterCell
        Try

            ' Hidden columns are skipped, as in the total footer.
            If Not e.Column.Visible Then Exit Sub
            If Not {"Κωδ.",
                    "Χρέωση",
                    "Πίστωση",
                    "Φ.Π.Α Πωλήσεων",
                    "Φ.Π.Α Αγορών",
                    "Φ.Π.Α Απόδοσης"}.Contains(e.Column.FieldName) Then Exit Sub

            ' Default drawing, then the overpaint, as above.
            e.DefaultDraw()
            Dim rect As Rectangle = e.Bounds
            rect.Inflate(-1, -1)
            Dim newFont As Font = FooterBoldFont
            ' Red here tells group footers apart from the blue total footer.
            e.Graphics.FillRectangle(Brushes.Red, e.Bounds)
            Using backBrush As New SolidBrush(e.Column.AppearanceHeader.BackColor)
                e.Graphics.FillRectangle(backBrush, rect)
            End Using
            e.Appearance.Font = newFont
            e.Appearance.DrawString(e.Cache, e.Info.DisplayText, rect)
            e.Handled = True

        Catch ex As Exception
            ' Errors are ignored.
            Exit Try
        End Try

    End Sub

    ''' <summary>
    ''' Colours cells of the Τύπος, Χρέωση and Προοδευτικό Υπόλοιπο columns by their values; other
    ''' columns and the row with handle -2147483647 are left unstyled.
    ''' </summary>
    Private Sub GV_List_RowCellStyle(ByVal sender As System.Object, ByVal e As DevExpress.XtraGrid.Views.Grid.RowCellStyleEventArgs) Handles GV_List.RowCellStyle
        Try

            If {"Τύπος", "Χρέωση", "Προοδευτικό Υπόλοιπο"}.Contains(e.Column.FieldName) = False Then Exit Sub


            ' Rows with this handle get no colour.
            If e.RowHandle <> -2147483647 Then
                Select Case e.Column.FieldName

                    Case "Προοδευτικό Υπόλοιπο"
                        ' Zero balance gives BurlyWood, but the type check below runs afterwards
                        ' and wins. Example: a carry-over row with balance 0 ends up yellow. A
                        ' value CDec cannot convert throws, and the Catch leaves the cell
                        ' unstyled.
                        If CDec(e.CellValue) = 0 Then e.Appearance.BackColor = Color.BurlyWood ' επιλογή 

                        ' The row's Τύπος value is read even when styling another column, so
                        ' carry-over rows are marked in both columns.
                        Select Case GV_List.GetRowCellValue(e.RowHandle, GV_List.Columns("Τύπος")).ToString
                            Case "Υπόλοιπο Από Μεταφορά"
                                e.Appearance.BackColor = Color.Yellow ' επιλογή

                        End Select

                    Case "Τύπος"

                        Select Case GV_List.GetRowCellValue(e.RowHandle, GV_List.Columns("Τύπος")).ToString
                            Case "Υπόλοιπο Από Μεταφορά"
                                e.Appearance.BackColor = Color.Yellow ' επιλογή

                            ' The Χρέωση type colours the Τύπος cell light green, the same colour
                            ' used for non-zero charges.
                            Case "Χρέωση"
                                e.Appearance.BackColor = Color.LightGreen ' επιλογή

                        End Select

                    Case "Χρέωση"
                        ' Any non-zero charge, positive or negative, is coloured light green.
                        If CDec(e.CellValue) <> 0 Then e.Appearance.BackColor = Color.LightGreen ' επιλογή

                End Select
            End If

        Catch ex As Exception
            ' Any conversion or lookup failure leaves the cell with its default appearance.
            Exit Try
        End Try

    End Sub

#End Region

End Class
