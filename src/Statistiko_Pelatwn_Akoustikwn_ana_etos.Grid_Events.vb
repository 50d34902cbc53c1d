' Handles the ribbon, grid and filter-popup events of a form built around the banded grid GV_List,
' plus a small nested control that asks how an export should be scoped. GV_List can be exported to
' PDF, its context menu can copy cells as plain or formatted text, and its headers, footers and
' cells are custom painted and merged. A category change in CHK_Kathgories_Pelatwn re-queries the
' "Pelates" table into TMP_DataSet and binds it to CHK_LB_Pelates. Get_Checked_Pelates then turns
' the checked entries into the text and Tag of Popup_Pelates. Copy_Headers_Enabled and Footer_Font
' are state shared across these handlers.
Imports System.ComponentModel
Imports DevExpress.XtraEditors
Imports DevExpress.XtraLayout
Imports DevExpress.XtraEditors.Controls
Imports System.ServiceProcess
Imports System.Drawing.Drawing2D
Imports DevExpress.XtraCharts
Imports DevExpress.Utils
Imports DevExpress.Export
Imports DevExpress.Data

Imports DevExpress.XtraRichEdit
Imports DevExpress.XtraRichEdit.API.Native
Imports DevExpress.XtraReports.UI
Imports DevExpress.XtraSpreadsheet.Import.Xls
Imports DevExpress.XtraEditors.DXErrorProvider
Imports System.Net.Mail

Imports System.Security.Cryptography
Imports System.Collections.Generic
Imports Microsoft.Win32
Imports System.Windows.Forms.ToolBar
Imports DevExpress.Utils.Menu
Imports System.EventArgs
Imports Microsoft.Win32.TaskScheduler

Partial Public Class Statistiko_Pelatwn_Akoustikwn_ana_etos
    Inherits DevExpress.XtraEditors.XtraForm

#Region "Export Data"
    ''' <summary>
    ''' Exits with an information message only when GV_List has no data source at all; a bound but
    ''' empty list still exports. The offer to open the file appears only after Check_File_Exists
    ''' confirms the PDF was written.
    ''' </summary>
    Private Sub BTN_Export_PDF_ItemClick(sender As Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles BTN_Export_PDF.ItemClick
        Try

            If IsNothing(GV_List.DataSource) Then
                XtraMessageBox.Show(Me, "Η λίστα είναι άδεια.", "Μήνυμα Ενημέρωσης", MessageBoxButtons.OK, MessageBoxIcon.Information)
                Exit Sub
            End If

            ' The dialog opens on the user's desktop and only lists .pdf files.
            Dim saveFileDialog As New XtraSaveFileDialog() With {
                .Filter = "PDF Documents (.pdf)|*.pdf",
                .Title = "Αποθήκευση Αρχείου",
                .InitialDirectory = Environment.GetFolderPath(Environment.SpecialFolder.Desktop)
            }

            If saveFileDialog.ShowDialog() = DialogResult.OK Then
                Me.GV_List.ExportToPdf(saveFileDialog.FileName)

                If Check_File_Exists(saveFileDialog.FileName) Then

                    If XtraMessageBox.Show(Me, "Επιτυχής εξαγωγή δεδομένων." & vbNewLine & "Θέλετε να ανοίξετε το αρχείο ?", "Μήνυμα Επιβεβαίωσης", MessageBoxButtons.YesNo, MessageBoxIcon.Question) = Windows.Forms.DialogResult.Yes Then
                        ' The path is wrapped in double quotes (Chr(34)) before the shell opens it
                        ' with the application associated with PDF files.
                        System.Diagnostics.Process.Start(Chr(34) & saveFileDialog.FileName & Chr(34))
                    End If

                End If

            End If

        Catch ex As Exception
            ' A failure in the dialog, the export or the shell launch is shown as a warning with
            ' the exception message and is not rethrown.
            XtraMessageBox.Show(Me, "Σφάλμα κατά την εξαγωγή δεδομένων." & vbNewLine & vbNewLine & "Σφάλμα: " & ex.Message, "Μήνυμα Σφάλματος", MessageBoxButtons.OK, MessageBoxIcon.Warning)
        End Try
    End Sub
#End Region
#Region "Context Menu & Customization Events"
    ''' <summary>
    ''' Acts only for the hit-test value 10 cast to RibbonHitTest. In that case it hides each
    ''' customization-menu link whose caption equals the active localizer's string for BarString id
    ''' 24, and leaves every other link visible. Errors are swallowed, so the menu still opens.
    ''' </summary>
    Private Sub RibbonControl1_ShowCustomizationMenu(sender As Object, e As DevExpress.XtraBars.Ribbon.RibbonCustomizationMenuEventArgs) Handles RibbonControl1.ShowCustomizationMenu
        Try
            If e.HitInfo.HitTest <> CType(10, DevExpress.XtraBars.Ribbon.ViewInfo.RibbonHitTest) Then Exit Sub
            For Each link As DevExpress.XtraBars.BarItemLink In e.CustomizationMenu.ItemLinks
                ' Matching uses the localized caption, so the same link is found whatever language
                ' the active BarLocalizer provides.
                link.Visible = (link.Caption <> DevExpress.XtraBars.Localization.BarLocalizer.Active.GetLocalizedString(CType(24, DevExpress.XtraBars.Localization.BarString)))
            Next
        Catch ex As Exception

        End Try
    End Sub
    Private Sub GV_List_CustomDrawBandHeader(sender As Object, e As DevExpress.XtraGrid.Views.BandedGrid.BandHeaderCustomDrawEventArgs) Handles GV_List.CustomDrawBandHeader
        Try
            ' Applies only while the header is drawn inside the column customization form, and
            ' only when the band has an explicit header colour. AllowColoring must be set or the
            ' painter ignores the assigned BackColor.
            If e.Info.CustomizationForm AndAlso e.Band IsNot Nothing AndAlso e.Band.AppearanceHeader.BackColor <> Color.Empty Then
                e.Appearance.BackColor = e.Band.AppearanceHeader.BackColor
                e.Info.AllowColoring = True
            End If
        Catch ex As Exception

        End Try

    End Sub
    Private Sub GV_List_CustomDrawColumnHeader(sender As Object, e As DevExpress.XtraGrid.Views.Grid.ColumnHeaderCustomDrawEventArgs) Handles GV_List.CustomDrawColumnHeader
        Try
            ' Same rule as the band header handler, applied to column headers shown in the
            ' customization form.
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
    ''' A right-click on a data cell (a column hit and a non-negative row handle) replaces the whole
    ''' row menu with three items. The check item starts in the state held in Copy_Headers_Enabled,
    ''' so the choice persists between menu openings.
    ''' </summary>
    Private Sub GV_List_PopupMenuShowing(sender As Object, e As DevExpress.XtraGrid.Views.Grid.PopupMenuShowingEventArgs) Handles GV_List.PopupMenuShowing

        Dim View As DevExpress.XtraGrid.Views.Grid.GridView = TryCast(sender, DevExpress.XtraGrid.Views.Grid.GridView)

        Try

            If e.MenuType = DevExpress.XtraGrid.Views.Grid.GridMenuType.Row AndAlso e.HitInfo.Column IsNot Nothing AndAlso e.HitInfo.RowHandle > -1 Then

                e.Menu.Items.Clear()
                e.Menu.Items.Add(New DXMenuCheckItem("Ενεργοποίηση Κεφαλίδων", Copy_Headers_Enabled, My.Resources.grid_16x16, AddressOf OnHeaders_Enabled_ItemCheck))
                e.Menu.Items.Add(New DXMenuItem("Αντιγραφή", AddressOf OnCopy_PainText_ItemClick, My.Resources.copy_16x16))
                e.Menu.Items.Add(New DXMenuItem("Αντιγραφή (Formated)", AddressOf OnCopy_Formated_ItemClick, My.Resources.copy_16x16))

            End If

            ' On a column-header menu, and only when the view is named "View_Main", the two
            ' standard items with GridStringId values 96 and 95 are removed.
            If e.MenuType = DevExpress.XtraGrid.Views.Grid.GridMenuType.Column Then

                Dim grid_name As String = View.Name.ToString

                If grid_name = "View_Main" Then
                    e.Menu.Remove(CType(96, DevExpress.XtraGrid.Localization.GridStringId))
                    e.Menu.Remove(CType(95, DevExpress.XtraGrid.Localization.GridStringId))
                End If

            End If

        Catch ex As Exception

        End Try
    End Sub
    ''' <summary>
    ''' One bold Tahoma 10 font, created once per form instance and reused by both footer painting
    ''' handlers instead of being created on every paint.
    ''' </summary>
    Private ReadOnly Footer_Font As New Font("Tahoma", 10.0F, FontStyle.Bold)
    Private Sub GV_List_ShowCustomizationForm(sender As Object, e As EventArgs) Handles GV_List.ShowCustomizationForm
        GV_List.CustomizationForm.BackColor = Color.LightYellow
        GV_List.CustomizationForm.Text = "Διαχείριση Στηλών"
    End Sub
    ''' <summary>
    ''' Paints footer cells only for visible columns listed in ColoredFooterArray. The full bounds
    ''' are filled blue, then a rectangle shrunk by one pixel on each side is filled with the
    ''' column's header colour, which leaves a 1-pixel blue frame. For example, 100x20 bounds give a
    ''' 98x18 inner area at offset (1,1). The text goes on top in Footer_Font.
    ''' </summary>
    Private Sub GV_List_CustomDrawFooterCell(sender As Object, e As DevExpress.XtraGrid.Views.Grid.FooterCellCustomDrawEventArgs) Handles GV_List.CustomDrawFooterCell
        Try

            If Not e.Column.Visible Then Exit Sub

            Dim ColoredFooterArray As New List(Of String)(New String() {
                                                          "Ποσότητα Κίνησης (Τεμαχιακή)",
                                                          "Ποσότητα Κίνησης (Αξιακή)",
                                                          "Αξία Κίνησης (Με Φόρους)",
                                                          "Φ.Π.Α Κίνησης",
                                                          "Τελική Αξία Κίνησης",
                                                          "Αξιακή Ποσότητα * Τιμή Αγοράς"})


            If Not ColoredFooterArray.Contains(e.Column.FieldName) Then Exit Sub

            ' The default painting runs first and the custom frame and text are drawn over it.
            e.DefaultDraw()

            Dim newBounds As Rectangle = e.Bounds
            newBounds.Inflate(-1, -1)

            Const FontSize As Single = 10.0F
            Dim ArialFont As Font = Footer_Font

            e.Graphics.FillRectangle(Brushes.Blue, e.Bounds)
            e.Graphics.FillRectangle(e.Cache.GetSolidBrush(e.Column.AppearanceHeader.BackColor), newBounds)

            e.Appearance.Font = ArialFont
            e.Appearance.DrawString(e.Cache, e.Info.DisplayText, newBounds)

            ' Handled stops the grid from painting the footer again over the custom drawing.
            e.Handled = True

        Catch ex As Exception

        End Try
    End Sub
    ''' <summary>
    ''' Same drawing as CustomDrawFooterCell for the same columns, but applied to group (row)
    ''' footers and framed in red instead of blue.
    ''' </summary>
    Private Sub GV_List_CustomDrawRowFooterCell(sender As Object, e As DevExpress.XtraGrid.Views.Grid.FooterCellCustomDrawEventArgs) Handles GV_List.CustomDrawRowFooterCell
        Try

            If Not e.Column.Visible Then Exit Sub

            Dim ColoredFooterArray As New List(Of String)(New String() {
                                                          "Ποσότητα Κίνησης (Τεμαχιακή)",
                                                          "Ποσότητα Κίνησης (Αξιακή)",
                                                          "Αξία Κίνησης (Με Φόρους)",
                                                          "Φ.Π.Α Κίνησης",
                                                          "Τελική Αξία Κίνησης",
                                                          "Αξιακή Ποσότητα * Τιμή Αγοράς"})


            If Not ColoredFooterArray.Contains(e.Column.FieldName) Then Exit Sub

            e.DefaultDraw()

            Dim newBounds As Rectangle = e.Bounds
            newBounds.Inflate(-1, -1)

            Const FontSize As Single = 10.0F
            Dim ArialFont As Font = Footer_Font

            e.Graphics.FillRectangle(Brushes.Red, e.Bounds)
            e.Graphics.FillRectangle(e.Cache.GetSolidBrush(e.Column.AppearanceHeader.BackColor), newBounds)

            e.Appearance.Font = ArialFont
            e.Appearance.DrawString(e.Cache, e.Info.DisplayText, newBounds)

            e.Handled = True

        Catch ex As Exception

        End Try
    End Sub
    Private Sub GV_List_CustomDrawCell(sender As Object, e As DevExpress.XtraGrid.Views.Base.RowCellCustomDrawEventArgs) Handles GV_List.CustomDrawCell
        Try
            ' Negative handles are skipped so only data rows are coloured.
            If e.RowHandle < 0 Then Exit Sub

            Dim ColoredArray As New List(Of String)(New String() {
                                                          "Ποσότητα Κίνησης (Τεμαχιακή)",
                                                          "Ποσότητα Κίνησης (Αξιακή)"})


            ' Only the two quantity columns are coloured, and both get the same treatment.
            If Not ColoredArray.Contains(e.Column.FieldName) Then Exit Sub

            ' Both quantities are compared as text. Values 10 and 12 turn both cells red, while 10
            ' and 10 leave the default look. If either value is Nothing, ToString throws and the
            ' catch leaves the cell unchanged.
            If GV_List.GetRowCellValue(e.RowHandle, "Ποσότητα Κίνησης (Τεμαχιακή)").ToString <> GV_List.GetRowCellValue(e.RowHandle, "Ποσότητα Κίνησης (Αξιακή)").ToString Then
                e.Appearance.BackColor = Color.Red
            End If

        Catch ex As Exception

        End Try
    End Sub
    ''' <summary>
    ''' Merging is decided only for the "Τύπος Παραστατικού Κίνησης" column. Two adjacent cells
    ''' merge when both their displayed value and the "ΜΚ Παραστατικού Κίνησης" value match. So two
    ''' rows with the same type but different ΜΚ values stay separate, and two rows of the same ΜΚ
    ''' and type merge.
    ''' </summary>
    Private Sub GV_List_CellMerge(sender As Object, e As DevExpress.XtraGrid.Views.Grid.CellMergeEventArgs) Handles GV_List.CellMerge
        Dim grid_view As DevExpress.XtraGrid.Views.Grid.GridView
        Dim Query_ID1 As String
        Dim Query_ID2 As String
        Dim Value1 As String
        Dim Value2 As String

        Dim ColoredArray As New List(Of String)(New String() {
                                                          "Τύπος Παραστατικού Κίνησης"})


        If Not ColoredArray.Contains(e.Column.FieldName) Then Exit Sub

        grid_view = CType(sender, DevExpress.XtraGrid.Views.Grid.GridView)
        'Epeidh DataControler of Grid A sthlh den einai visible bazw sthn Main Query to ID kai tou allazw onoma me to onoma thw prwtaras.
        Query_ID1 = grid_view.GetRowCellValue(e.RowHandle1, "ΜΚ Παραστατικού Κίνησης").ToString
        Query_ID2 = grid_view.GetRowCellValue(e.RowHandle2, "ΜΚ Παραστατικού Κίνησης").ToString

        Value1 = grid_view.GetRowCellValue(e.RowHandle1, e.Column).ToString
        Value2 = grid_view.GetRowCellValue(e.RowHandle2, e.Column).ToString
        'Me telikous aplous elegxous merge evales kai tis allrs sthles pou exeis sthn query p.x id_original_document etc...
        If Query_ID1 = Query_ID2 And Value1 = Value2 Then
            e.Merge = True
        Else
            e.Merge = False
        End If
        ' Handled makes the grid use this decision instead of its own value-based merge rule.
        e.Handled = True
    End Sub

#End Region
#Region "Pattern Formats"

    ''' <summary>
    ''' Keeps Copy_Headers_Enabled and the grid's CopyColumnHeaders option in step. Later copies
    ''' then include or omit headers to match, and the next menu shows the same check state.
    ''' </summary>
    Private Sub OnHeaders_Enabled_ItemCheck(ByVal sender As Object, ByVal e As EventArgs)
        If (TryCast(sender, DXMenuCheckItem)).Checked Then
            Copy_Headers_Enabled = True
            GV_List.OptionsClipboard.CopyColumnHeaders = DefaultBoolean.True
        Else
            Copy_Headers_Enabled = False
            GV_List.OptionsClipboard.CopyColumnHeaders = DefaultBoolean.False
        End If
    End Sub
    ''' <summary>
    ''' Copies the selection of the focused view as plain text. The mode is set on every call
    ''' because this command and the formatted copy share the same OptionsClipboard.
    ''' </summary>
    Private Sub OnCopy_PainText_ItemClick(ByVal sender As Object, ByVal e As EventArgs)
        Try
            Dim View As DevExpress.XtraGrid.Views.Grid.GridView = TryCast(Grid_List.FocusedView, DevExpress.XtraGrid.Views.Grid.GridView)
            View.OptionsClipboard.ClipboardMode = ClipboardMode.PlainText
            View.CopyToClipboard()
        Catch ex As Exception
            XtraMessageBox.Show(Me, "Μη Αναμενόμενο Σφάλμα (OnCopy_PainText_ItemClick)." & vbNewLine & "Σφάλμα: " & ex.Message & " " & If(ex.InnerException IsNot Nothing, ex.InnerException.ToString(), ""), "Μήνυμα Σφάλματος", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub
    ''' <summary>
    ''' Same as the plain-text copy, but with ClipboardMode.Formatted, so the clipboard receives the
    ''' grid's formatted output.
    ''' </summary>
    Private Sub OnCopy_Formated_ItemClick(ByVal sender As Object, ByVal e As EventArgs)
        Try
            Dim View As DevExpress.XtraGrid.Views.Grid.GridView = TryCast(Grid_List.FocusedView, DevExpress.XtraGrid.Views.Grid.GridView)
            View.OptionsClipboard.ClipboardMode = ClipboardMode.Formatted
            View.CopyToClipboard()
        Catch ex As Exception
            XtraMessageBox.Show(Me, "Μη Αναμενόμενο Σφάλμα (OnCopy_Formated_ItemClick)." & vbNewLine & "Σφάλμα: " & ex.Message & " " & If(ex.InnerException IsNot Nothing, ex.InnerException.ToString(), ""), "Μήνυμα Σφάλματος", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

#End Region
#Region "Combo Events"


    ''' <summary>
    ''' Any change in the selected categories rebuilds the list in CHK_LB_Pelates.
    ''' </summary>
    Private Sub CHK_Kathgories_Pelatwn_EditValueChanged(sender As Object, e As EventArgs) Handles CHK_Kathgories_Pelatwn.EditValueChanged
        Fr_Combo_Pelates_Refresh()
    End Sub
    ''' <summary>
    ''' Reloads the "Pelates" table for the categories in CHK_Kathgories_Pelatwn.EditValue, which is
    ''' placed directly into the IN list. When nothing is selected, the literal '-1' keeps the IN
    ''' list non-empty so the statement stays well formed. Every returned row carries 'T' in
    ''' Check_State, so all entries start checked.
    ''' </summary>
    Private Sub Fr_Combo_Pelates_Refresh()
        Try

            Dim L_Query As String

            L_Query = "SELECT
				'T'						 AS `Check_State`,                
				nr01					 AS `Κωδικός`,
                CONCAT(nr01, ' - ', p19) AS `Περιγραφή`
            FROM [PEG_DB].a01
            WHERE p03 IN ( " & If(CHK_Kathgories_Pelatwn.EditValue.ToString <> "", CHK_Kathgories_Pelatwn.EditValue.ToString, "'-1'") & ") 
            ORDER BY p19"

            ' DataTableCollection.Add throws when a table with the same name already exists, so
            ' the previous "Pelates" table is removed first.
            If TMP_DataSet.Tables.Contains("Pelates") Then TMP_DataSet.Tables.Remove("Pelates")
            TMP_DataSet.Tables.Add(RETURN_TABLE(L_Query, "Pelates"))

            CHK_LB_Pelates.DisplayMember = "Περιγραφή"
            CHK_LB_Pelates.ValueMember = "Κωδικός"
            ' Check_State holds 'T'/'F' text, and CHK_LB_ConvertCheckValue maps it to the Boolean
            ' check state.
            CHK_LB_Pelates.CheckMember = "Check_State"
            CHK_LB_Pelates.DataSource = TMP_DataSet.Tables("Pelates")

            ' Runs at once because the rebound list is fully checked, so Popup_Pelates must
            ' reflect the new selection right away.
            Get_Checked_Pelates()

        Catch ex As Exception
            XtraMessageBox.Show("Μη Αναμενόμενο Σφάλμα (Fr_Combo_Pelates_Refresh)." & vbNewLine & "Σφάλμα: " & ex.Message & " " & If(ex.InnerException IsNot Nothing, ex.InnerException.ToString(), ""), "Μήνυμα Σφάλματος", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

    ''' <summary>
    ''' Converts between the 'T'/'F' column and the check box. On read, "T" becomes True and
    ''' anything else becomes False. On write, True stores "T" and False stores "F". Nothing values
    ''' are left untouched.
    ''' </summary>
    Private Sub CHK_LB_ConvertCheckValue(sender As Object, e As ConvertCheckValueEventArgs) Handles CHK_LB_Pelates.ConvertCheckValue
        Try

            If e.Value Is Nothing Then Exit Sub

            If e.IsGet Then
                e.Value = e.Value.ToString = "T"
            End If

            If e.IsSet Then
                e.Value = If(e.Value, "T", "F")
            End If

        Catch ex As Exception

        End Try
    End Sub
    Private Sub BTN_Pelates_Check_Click(sender As Object, e As EventArgs) Handles BTN_Pelates_Check.Click
        CHK_LB_Pelates.CheckAll()
    End Sub
    Private Sub BTN_Pelates_Uncheck_Click(sender As Object, e As EventArgs) Handles BTN_Pelates_Uncheck.Click
        CHK_LB_Pelates.UnCheckAll()
    End Sub
    ''' <summary>
    ''' The search filter is cleared when focus leaves the popup, and the selection summary is then
    ''' rebuilt from the checked items.
    ''' </summary>
    Private Sub PopupContainerControl_Pelates_Leave(sender As Object, e As EventArgs) Handles PopupContainerControl_Pelates.Leave
        SearchControl_Pelates.ClearFilter()
        Get_Checked_Pelates()
    End Sub
    ''' <summary>
    ''' Joins the checked codes into Popup_Pelates.Tag and their descriptions into
    ''' Popup_Pelates.EditValue, each separated by ", ". The trailing separator is cut off, so codes
    ''' 12 and 15 give "12, 15, " and then "12, 15". With nothing checked, both values stay "".
    ''' </summary>
    Private Sub Get_Checked_Pelates()

        Dim L_Values_ID As String = ""
        Dim L_Values_Text As String = ""

        For Each row As DataRowView In CHK_LB_Pelates.CheckedItems
            L_Values_ID = L_Values_ID & row.Item("Κωδικός").ToString & ", "
            L_Values_Text = L_Values_Text & row.Item("Περιγραφή").ToString & ", "
        Next

        Popup_Pelates.EditValue = ""
        If L_Values_Text <> "" Then
            ' The Length > 2 check means a single entry whose text is empty (just ", ") leaves the
            ' value as "".
            If L_Values_Text.Length > 2 Then Popup_Pelates.EditValue = L_Values_Text.Substring(0, L_Values_Text.Length - 2)
        End If

        Popup_Pelates.Tag = ""
        If L_Values_ID <> "" Then
            If L_Values_ID.Length > 2 Then Popup_Pelates.Tag = L_Values_ID.Substring(0, L_Values_ID.Length - 2)
        End If

    End Sub
#End Region

    Private Sub CHK_Merge_CheckedChanged(sender As Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles CHK_Merge.CheckedChanged

    End Sub

    Private Sub Statistiko_Pelatwn_Akoustikwn_ana_etos_FormClosing(sender As Object, e As FormClosingEventArgs) Handles Me.FormClosing

    End Sub

    ''' <summary>
    ''' User control that asks whether to export only the parent list or the parent together with
    ''' its child lists. Labels, a single-column radio group and a note are stacked in a
    ''' LayoutControl that fills the control.
    ''' </summary>
    Public Class MessageControl : Inherits XtraUserControl
        ''' <summary>
        ''' These ReadOnly fields are initialised here and then assigned again in the constructor,
        ''' which VB allows for ReadOnly fields. Question_Label2 and Question_Label3 have empty text
        ''' and act as spacers around the radio group.
        ''' </summary>
        Private ReadOnly Question_Label1, Question_Label2, Question_Label3, Question_Label4 As New LabelControl
        Private ReadOnly RDG_Type As New RadioGroup
        Public Sub New()
            Dim Control_LayoutControl As New LayoutControl With {.Dock = DockStyle.Fill}

            Question_Label1 = New LabelControl With {
                .Text = "Θέλετε να γίνει εξαγωγή μόνο της γονικής λίστας ή και όλων των θυγατρικών ?" & vbNewLine,
                .AutoSizeMode = LabelAutoSizeMode.Vertical
            }
            Question_Label2 = New LabelControl With {
                .Text = ""
            }
            ' "1" is preselected, so the parent-only choice is the default.
            RDG_Type = New RadioGroup With {
                .EditValue = "1"
            }
            Question_Label3 = New LabelControl With {
                .Text = ""
            }
            Question_Label4 = New LabelControl With {
                .Text = "*  Εξαγωγή θυγατρικών θα γίνει σε όσες έχετε κάνει Expand." & vbNewLine & "*  Αν θέλετε να κάνετε εξαγωγή μόνο σε θυγατρική λίστα μπορείτε να την κάνετe Maximaze." & vbNewLine,
                .AutoSizeMode = LabelAutoSizeMode.Vertical,
                .ForeColor = Color.Blue
            }

            Dim Item_Parent As New RadioGroupItem With {
                .Description = "Γονική Λίστα",
                .Value = "1"
            }

            Dim Item_Children As New RadioGroupItem With {
                .Description = "Γονική και Θυγατρικές Λίστες",
                .Value = "2"
            }

            RDG_Type.Properties.Items.AddRange(New RadioGroupItem() {Item_Parent, Item_Children})
            ' One column stacks the two options vertically.
            RDG_Type.Properties.Columns = 1

            Control_LayoutControl.AddItem(String.Empty, Question_Label1)
            Control_LayoutControl.AddItem(String.Empty, Question_Label2)
            Control_LayoutControl.AddItem(" ", RDG_Type)
            Control_LayoutControl.AddItem(String.Empty, Question_Label3)
            Control_LayoutControl.AddItem("  ", Question_Label4)

            Me.Controls.Add(Control_LayoutControl)
            ' The base size of 150x500 is multiplied by MainForm's Y_Ratio and X_Ratio; for
            ' example, a Y_Ratio of 1.5 gives a height of 225.
            Me.Height = 150 * MainForm.Y_Ratio
            Me.Width = 500 * MainForm.X_Ratio

        End Sub
        ''' <summary>
        ''' Returns the selected item's value: "1" for the parent list only, "2" for the parent and
        ''' child lists.
        ''' </summary>
        Public ReadOnly Property RDG_Value() As String
            Get
                Return RDG_Type.EditValue.ToString
            End Get
        End Property
    End Class
End Class
