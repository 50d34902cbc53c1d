' Handles display details shared by the form's four banded grid views, plus two ribbon-level
' actions: exporting the main list to PDF and trimming the ribbon's main-button context menu. Each
' grid handler is wired to all four views through one Handles clause. Where behaviour differs, it
' branches on the Name property of the view that raised the event (View_Main,
' View_Katakermatismenes_Yphresies, View_Agores, View_Yphresies_Ana_Etos). The right-click handler
' rebuilds row menus per view and prunes column-header menus, while the header, filter-panel and
' footer draw handlers recolour parts of the grid. Most handlers wrap their work in empty Catch
' blocks, so errors there are silently dropped.
Imports System.Data.SqlClient
Imports DevExpress.XtraEditors
Imports DevExpress.XtraRichEdit
Imports DevExpress.XtraGrid.Views.Base
Imports DevExpress.XtraGrid.Views.BandedGrid
Imports DevExpress.XtraGrid.Columns
Imports DevExpress.XtraGrid.Localization
Imports DevExpress.Utils
Imports DevExpress.Utils.Drawing
Imports DevExpress.Drawing
Imports DevExpress.XtraGrid.Views.Grid
Imports DevExpress.XtraGrid.Views.Grid.ViewInfo
Imports DevExpress.XtraGrid.Menu
Imports DevExpress.XtraBars
Imports DevExpress.Utils.Menu
Imports DevExpress.XtraSpreadsheet.Commands
Imports Microsoft.Win32
Imports DevExpress.XtraPrinting

Partial Public Class Yphresies
    Inherits DevExpress.XtraEditors.XtraForm

    ''' <summary>
    ''' One bold Tahoma 10 font, shared by every instance of the form and reused by both footer draw
    ''' handlers, so painting does not create a new Font per cell.
    ''' </summary>
    Private Shared ReadOnly Footer_Font As New Font("Tahoma", 10, FontStyle.Bold)

    'Αντιγραφή Δεδομένων Πινακα με Κεφαλίδες Μενού Δεξιού Κλικ

    Private Sub BTN_Export_PDF_ItemClick(sender As Object, e As ItemClickEventArgs) Handles BTN_Export_PDF.ItemClick
        ' Always exports GV_List, not the other three views; a list with no data source is
        ' reported and nothing is written.
        Try
            If GV_List.DataSource Is Nothing Then
                XtraMessageBox.Show(Me, "Η λίστα είναι άδεια.", "Μήνυμα Ενημέρωσης", MessageBoxButtons.OK, MessageBoxIcon.Information)
                Exit Sub
            End If
            Dim sfd As New XtraSaveFileDialog With {
                .Filter = "PDF Documents (.pdf)|*.pdf",
                .Title = "Αποθήκευση Αρχείου",
                .InitialDirectory = Environment.GetFolderPath(Environment.SpecialFolder.Desktop)
            }
            ' Cancelling the dialog leaves the method without exporting or showing anything.
            If sfd.ShowDialog() = Windows.Forms.DialogResult.OK Then
                GV_List.ExportToPdf(sfd.FileName)
                ' The open prompt appears only when Check_File_Exists confirms the file after
                ' export; AndAlso skips the question otherwise, and in that case no success
                ' message is shown either.
                If Check_File_Exists(sfd.FileName) = True AndAlso XtraMessageBox.Show(Me, "Επιτυχής εξαγωγή δεδομένων." & ControlChars.NewLine & "Θέλετε να ανοίξετε το αρχείο ?", "Μήνυμα Επιβεβαίωσης",
                                                                                      MessageBoxButtons.YesNo, MessageBoxIcon.Question) = Windows.Forms.DialogResult.Yes Then
                    ' Passes the quoted path to Process.Start, which opens the file with whatever
                    ' program the system associates with PDF files.
                    System.Diagnostics.Process.Start(Chr(34) & sfd.FileName & Chr(34))
                End If
            End If

        Catch ex As Exception
            ' Any failure from the dialog, the export or launching the viewer lands here and is
            ' shown with its message text.
            XtraMessageBox.Show(Me, "Σφάλμα κατά την εξαγωγή δεδομένων." & ControlChars.NewLine & ControlChars.NewLine &
                                "Σφάλμα: " & ex.Message, "Μήνυμα Σφάλματος",
                                MessageBoxButtons.OK, MessageBoxIcon.Warning)
        End Try
    End Sub

    Private Sub RibbonControl1_ShowCustomizationMenu(sender As Object, e As DevExpress.XtraBars.Ribbon.RibbonCustomizationMenuEventArgs) Handles RibbonControl1.ShowCustomizationMenu
        Try
            ' Only the menu opened from the ribbon's main button is changed; other customization
            ' menus keep all their links.
            If e.HitInfo.HitTest = DevExpress.XtraBars.Ribbon.ViewInfo.RibbonHitTest.MainButtonContextMenu Then
                For Each link As BarItemLink In e.CustomizationMenu.ItemLinks
                    ' Hides the link whose caption matches the active bar localizer's Minimize
                    ' string, so the match follows the localizer's language rather than a fixed
                    ' caption; every other link is set visible.
                    link.Visible = (link.Caption <> DevExpress.XtraBars.Localization.BarLocalizer.Active.GetLocalizedString(DevExpress.XtraBars.Localization.BarString.Minimize))
                Next link
            End If
        Catch ex As Exception
        End Try
    End Sub

    'Βλέμμα Banded GridView Yphresies
    Private Sub GV_List_CustomDrawBandHeader(ByVal sender As Object, ByVal e As DevExpress.XtraGrid.Views.BandedGrid.BandHeaderCustomDrawEventArgs) Handles GV_List.CustomDrawBandHeader, GV_Yphresies_Ana_Etos.CustomDrawBandHeader, GV_Katakermatismenes_Yphresies.CustomDrawBandHeader, GV_Agores.CustomDrawBandHeader
        Try
            ' Recolours a band header only while it is drawn inside the customization form and the
            ' band has its own header colour; headers on the grid itself are painted as usual.
            If e.Info.CustomizationForm AndAlso (Not e.Band Is Nothing And e.Band.AppearanceHeader.BackColor <> Color.Empty) Then
                CType(e, DevExpress.XtraGrid.Views.Base.CustomDrawEventArgs).Appearance.BackColor = e.Band.AppearanceHeader.BackColor
                ' AllowColoring lets the skinned header painter use the appearance colour set
                ' above instead of the skin's own colour.
                CType(e.Info, DevExpress.Utils.Drawing.HeaderObjectInfoArgs).AllowColoring = True
            End If
        Catch ex As Exception
        End Try
    End Sub
    Private Sub GV_List_CustomDrawColumnHeader(ByVal sender As Object, ByVal e As DevExpress.XtraGrid.Views.Grid.ColumnHeaderCustomDrawEventArgs) Handles GV_List.CustomDrawColumnHeader, GV_Yphresies_Ana_Etos.CustomDrawColumnHeader, GV_Katakermatismenes_Yphresies.CustomDrawColumnHeader, GV_Agores.CustomDrawColumnHeader
        Try
            ' Same rule as for band headers, applied to column headers listed in the customization
            ' form.
            If e.Info.CustomizationForm AndAlso (Not e.Column Is Nothing And e.Column.AppearanceHeader.BackColor <> Color.Empty) Then
                CType(e, DevExpress.XtraGrid.Views.Base.CustomDrawEventArgs).Appearance.BackColor = e.Column.AppearanceHeader.BackColor
                CType(e.Info, DevExpress.Utils.Drawing.HeaderObjectInfoArgs).AllowColoring = True
            End If
        Catch ex As Exception
        End Try
    End Sub

    Private Sub GV_List_CustomDrawFilterPanel(sender As Object, e As DevExpress.XtraGrid.Views.Base.CustomDrawObjectEventArgs) Handles GV_List.CustomDrawFilterPanel, GV_Agores.CustomDrawFilterPanel, GV_Katakermatismenes_Yphresies.CustomDrawFilterPanel, GV_Yphresies_Ana_Etos.CustomDrawFilterPanel
        ' The filter panel shows only while the list is filtered; these colours make that stand out.
        e.Appearance.BackColor = Color.LightYellow
        e.Appearance.ForeColor = Color.Blue
    End Sub

    'Αντιγραφή Δεδομένων Πινακα με Κεφαλίδες Μενού Δεξιού Κλικ
    Private Sub GV_List_PopupMenuShowing(ByVal sender As Object, ByVal e As DevExpress.XtraGrid.Views.Grid.PopupMenuShowingEventArgs) Handles GV_List.PopupMenuShowing, GV_Yphresies_Ana_Etos.PopupMenuShowing, GV_Katakermatismenes_Yphresies.PopupMenuShowing, GV_Agores.PopupMenuShowing
        ' Runs for every right-click menu of the four views: row menus are rebuilt from scratch,
        ' and column-header menus are pruned.
        Try

            Dim gridView As BandedGridView = TryCast(sender, BandedGridView)
            ' Only a data row under a column gets the custom menu. Group rows and other special
            ' rows have negative handles, and clicks outside a column leave HitInfo.Column empty,
            ' so their menus stay as the grid builds them.
            If e.MenuType = GridMenuType.Row AndAlso Not e.HitInfo.Column Is Nothing AndAlso e.HitInfo.RowHandle > -1 Then

                ' Drops the grid's default row items so the menu holds only the entries added
                ' below.
                e.Menu.Items.Clear()


                'Αντιγραφή Δεδομένων Πινακα με Κεφαλίδες Μενού Δεξιού Κλικ
                e.Menu.Items.Add(New DXMenuCheckItem("Ενεργοποίηση Κεφαλίδων", Copy_Headers_Enabled, My.Resources.grid_16x16, AddressOf OnHeaders_Enabled_ItemCheck))
                ' Copy entries come first in every view; the headers check item above takes its
                ' checked state from Copy_Headers_Enabled each time the menu opens.
                e.Menu.Items.Add(New DXMenuItem("Αντιγραφή", AddressOf OnCopy_PainText_ItemClick, My.Resources.copy_16x16))
                e.Menu.Items.Add(New DXMenuItem("Αντιγραφή (Formated)", AddressOf OnCopy_Formated_ItemClick, My.Resources.copy_16x16))

                ' Each view gets the same seven service and purchase entries in the same order,
                ' and only their Enabled flags differ, so menu positions stay the same across
                ' views. View_Main and View_Katakermatismenes_Yphresies enable service add, edit
                ' and delete, plus purchase add. View_Agores enables service add and all three
                ' purchase entries. View_Yphresies_Ana_Etos enables only service add. Merge is
                ' disabled everywhere. A view whose Name matches no case keeps just the copy
                ' entries.
                Select Case gridView.Name
                    Case "View_Main", "View_Katakermatismenes_Yphresies"
                        e.Menu.Items.Add(New DXMenuItem("Προσθήκη Υπηρεσίας", AddressOf On_Yphresia_Add, My.Resources.add_16x16) With {.BeginGroup = True})
                        e.Menu.Items.Add(New DXMenuItem("Διαχείριση Υπηρεσίας", AddressOf On_Yphresia_Edit, My.Resources.edit_16x16))
                        e.Menu.Items.Add(New DXMenuItem("Διαγραφή Υπηρεσίας", AddressOf On_Yphresia_Delete, My.Resources.remove_16x16))
                        e.Menu.Items.Add(New DXMenuItem("Συγχώνευση Υπηρεσιών", AddressOf On_Yphresia_Sygxwneysh, My.Resources.insertdatafield_16x16) With {.Enabled = False})
                        e.Menu.Items.Add(New DXMenuItem("Προσθήκη Αγοράς Υπηρεσίας", AddressOf On_Eidos_Agora_Add, My.Resources.add_16x16) With {.BeginGroup = True})
                        e.Menu.Items.Add(New DXMenuItem("Διαχείριση Αγοράς Υπηρεσίας", AddressOf On_Agora_Edit, My.Resources.edit_16x16) With {.Enabled = False})
                        e.Menu.Items.Add(New DXMenuItem("Διαγραφή Αγοράς Υπηρεσίας", AddressOf On_Agora_Delete, My.Resources.remove_16x16) With {.Enabled = False})
                    Case "View_Agores"
                        e.Menu.Items.Add(New DXMenuItem("Προσθήκη Υπηρεσίας", AddressOf On_Yphresia_Add, My.Resources.add_16x16) With {.BeginGroup = True})
                        e.Menu.Items.Add(New DXMenuItem("Διαχείριση Υπηρεσίας", AddressOf On_Yphresia_Edit, My.Resources.edit_16x16) With {.Enabled = False})
                        e.Menu.Items.Add(New DXMenuItem("Διαγραφή Υπηρεσίας", AddressOf On_Yphresia_Delete, My.Resources.remove_16x16) With {.Enabled = False})
                        e.Menu.Items.Add(New DXMenuItem("Συγχώνευση Υπηρεσιών", AddressOf On_Yphresia_Sygxwneysh, My.Resources.insertdatafield_16x16) With {.Enabled = False})
                        e.Menu.Items.Add(New DXMenuItem("Προσθήκη Αγοράς Υπηρεσίας", AddressOf On_Eidos_Agora_Add, My.Resources.add_16x16) With {.BeginGroup = True})
                        e.Menu.Items.Add(New DXMenuItem("Διαχείριση Αγοράς Υπηρεσίας", AddressOf On_Agora_Edit, My.Resources.edit_16x16))
                        e.Menu.Items.Add(New DXMenuItem("Διαγραφή Αγοράς Υπηρεσίας", AddressOf On_Agora_Delete, My.Resources.remove_16x16))
                    Case "View_Yphresies_Ana_Etos"
                        e.Menu.Items.Add(New DXMenuItem("Προσθήκη Υπηρεσίας", AddressOf On_Yphresia_Add, My.Resources.add_16x16) With {.BeginGroup = True})
                        e.Menu.Items.Add(New DXMenuItem("Διαχείριση Υπηρεσίας", AddressOf On_Yphresia_Edit, My.Resources.edit_16x16) With {.Enabled = False})
                        e.Menu.Items.Add(New DXMenuItem("Διαγραφή Υπηρεσίας", AddressOf On_Yphresia_Delete, My.Resources.remove_16x16) With {.Enabled = False})
                        e.Menu.Items.Add(New DXMenuItem("Συγχώνευση Υπηρεσιών", AddressOf On_Yphresia_Sygxwneysh, My.Resources.insertdatafield_16x16) With {.Enabled = False})
                        e.Menu.Items.Add(New DXMenuItem("Προσθήκη Αγοράς Υπηρεσίας", AddressOf On_Eidos_Agora_Add, My.Resources.add_16x16) With {.Enabled = False, .BeginGroup = True})
                        e.Menu.Items.Add(New DXMenuItem("Διαχείριση Αγοράς Υπηρεσίας", AddressOf On_Agora_Edit, My.Resources.edit_16x16) With {.Enabled = False})
                        e.Menu.Items.Add(New DXMenuItem("Διαγραφή Αγοράς Υπηρεσίας", AddressOf On_Agora_Delete, My.Resources.remove_16x16) With {.Enabled = False})
                End Select

            End If

            ' Column-header menus keep the grid's defaults minus chosen items. The three service
            ' views lose the column chooser, best fit, group box and best fit all, while
            ' View_Agores keeps the chooser and single-column best fit.
            If e.MenuType = GridMenuType.Column Then
                Select Case gridView.Name
                    Case "View_Main", "View_Katakermatismenes_Yphresies", "View_Yphresies_Ana_Etos"
                        e.Menu.Remove(GridStringId.MenuColumnColumnCustomization)
                        e.Menu.Remove(GridStringId.MenuColumnBestFit)
                        e.Menu.Remove(GridStringId.MenuColumnGroupBox)
                        e.Menu.Remove(GridStringId.MenuColumnBestFitAllColumns)
                    Case "View_Agores"
                        e.Menu.Remove(GridStringId.MenuColumnGroupBox)
                        e.Menu.Remove(GridStringId.MenuColumnBestFitAllColumns)
                End Select
            End If

        Catch ex As Exception
        End Try
    End Sub

    Private Sub GV_List_ShowCustomizationForm(ByVal sender As Object, ByVal e As System.EventArgs) Handles GV_List.ShowCustomizationForm, GV_Yphresies_Ana_Etos.ShowCustomizationForm, GV_Katakermatismenes_Yphresies.ShowCustomizationForm, GV_Agores.ShowCustomizationForm
        ' Titles and tints the column chooser of whichever view opened it; the header draw
        ' handlers above colour the headers listed inside it.
        Dim gridView As GridView = TryCast(sender, BandedGridView)
        gridView.CustomizationForm.BackColor = Color.LightYellow
        gridView.CustomizationForm.Text = "Διαχείριση Στηλών"
    End Sub

    'Χρωματισμός Footer
    Private Sub GV_List_CustomDrawFooterCell(ByVal sender As Object, ByVal e As FooterCellCustomDrawEventArgs) Handles GV_List.CustomDrawFooterCell, GV_Yphresies_Ana_Etos.CustomDrawFooterCell, GV_Agores.CustomDrawFooterCell, GV_Katakermatismenes_Yphresies.CustomDrawFooterCell
        Try
            ' Hidden columns are skipped, so only visible footer cells get the custom frame.
            If Not e.Column.Visible Then Exit Sub
            ' The outer list is the union of the per-view lists below and acts as a quick filter
            ' before the view is checked; a column must pass both. For example, Τιμή Αγοράς passes
            ' here but fails the View_Main list, so in View_Main it keeps the default footer,
            ' while in View_Agores it is recoloured. A view whose Name matches no case recolours
            ' every column in this outer list.
            If Not {"Κωδ.", "Κωδ. Υπηρεσίας Κατακερματισμού", "Ενεργές Συνδρομές", "Ανενεργές Συνδρομές", "Αγορές", "Πωλήσεις", "Κέρδος", "Ποσοστό Κέρδους", "Μέσος Όρος Κέρδους", "Τιμή Αγοράς", "Έτος", "Ανανεώσεις"}.Contains(e.Column.FieldName) Then Exit Sub
            Dim gridView As GridView = TryCast(sender, BandedGridView)
            Select Case gridView.Name
                Case "View_Main"
                    If Not {"Κωδ.", "Κωδ. Υπηρεσίας Κατακερματισμού", "Ενεργές Συνδρομές", "Ανενεργές Συνδρομές", "Αγορές", "Πωλήσεις", "Κέρδος", "Ποσοστό Κέρδους"}.Contains(e.Column.FieldName) Then Exit Sub
                Case "View_Katakermatismenes_Yphresies"
                    If Not {"Κωδ.", "Ενεργές Συνδρομές", "Ανενεργές Συνδρομές", "Αγορές", "Πωλήσεις", "Κέρδος", "Ποσοστό Κέρδους"}.Contains(e.Column.FieldName) Then Exit Sub
                Case "View_Agores"
                    If Not {"Κωδ.", "Τιμή Αγοράς"}.Contains(e.Column.FieldName) Then Exit Sub
                Case "View_Yphresies_Ana_Etos"
                    If Not {"Έτος", "Ανανεώσεις", "Αγορές", "Πωλήσεις", "Κέρδος", "Μέσος Όρος Κέρδους"}.Contains(e.Column.FieldName) Then Exit Sub
            End Select
            ' Lets the grid draw the footer first, then paints over it. The whole cell is filled
            ' blue, then the cell shrunk by one pixel per side is filled in the column's header
            ' colour, leaving a 1-pixel blue frame. For a 100x20 cell, the inner fill is 98x18 at
            ' offset (1,1).
            e.DefaultDraw()
            Dim drawbounds As Rectangle = e.Bounds
            drawbounds.Inflate(-1, -1)
            Dim thisfont As Font = Footer_Font
            e.Graphics.FillRectangle(Brushes.Blue, e.Bounds)
            e.Graphics.FillRectangle(e.Cache.GetSolidBrush(e.Column.AppearanceHeader.BackColor), drawbounds)
            ' The summary text is redrawn in the shared bold font inside the inner rectangle.
            e.Appearance.Font = thisfont
            e.Appearance.DrawString(e.Cache, e.Info.DisplayText, drawbounds)
            ' Handled stops the grid from painting its own footer over the custom drawing.
            e.Handled = True
        Catch ex As Exception
        End Try
    End Sub
    ''' <summary>
    ''' Same framing as the view footer, but for the row footer cells of GV_Agores and with a red
    ''' frame, so these totals look different from the blue-framed view footer.
    ''' </summary>
    Private Sub GV_Agores_CustomDrawRowFooterCell(ByVal sender As Object, ByVal e As FooterCellCustomDrawEventArgs) Handles GV_Agores.CustomDrawRowFooterCell
        Try
            If Not e.Column.Visible Then Exit Sub
            If Not {"Κωδ.", "Τιμή Αγοράς"}.Contains(e.Column.FieldName) Then Exit Sub
            Dim gridView As GridView = TryCast(sender, BandedGridView)
            ' The Name check repeats the column filter above, so a View_Agores cell that passes
            ' one passes both; the Select adds no extra restriction.
            Select Case gridView.Name
                Case "View_Agores"
                    If Not {"Κωδ.", "Τιμή Αγοράς"}.Contains(e.Column.FieldName) Then Exit Sub
            End Select
            e.DefaultDraw()
            Dim drawbounds As Rectangle = e.Bounds
            drawbounds.Inflate(-1, -1)
            Dim thisfont As Font = Footer_Font
            e.Graphics.FillRectangle(Brushes.Red, e.Bounds)
            e.Graphics.FillRectangle(e.Cache.GetSolidBrush(e.Column.AppearanceHeader.BackColor), drawbounds)
            e.Appearance.Font = thisfont
            e.Appearance.DrawString(e.Cache, e.Info.DisplayText, drawbounds)
            e.Handled = True
        Catch ex As Exception
        End Try
    End Sub

End Class
