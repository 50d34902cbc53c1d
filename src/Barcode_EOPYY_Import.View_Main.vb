' Builds and fills the serial-number grid for importing EOPYY barcodes. Fr_Arxikopoihsh_View_Main
' rebuilds the banded view from scratch: its column field names must match the SQL aliases in
' Fr_Load_SQL_Query exactly, or bound columns stay empty and the width and summary lookups by name
' fail. Fr_Load_SQL_Query binds the grid to a fresh PEG_Serials table in TMP_DataSet. The
' layout-restore button deletes the saved layouts, rebuilds the view and then reloads the data,
' and it must go in that order because the rebuild clears the DataSource.
Imports DevExpress.Data.Filtering
Imports DevExpress.Spreadsheet
Imports DevExpress.Utils
Imports DevExpress.XtraEditors
Imports DevExpress.XtraEditors.Repository
Imports DevExpress.XtraGrid
Imports DevExpress.XtraGrid.Columns
Imports DevExpress.XtraGrid.Views.BandedGrid
Imports DevExpress.XtraGrid.Views.Base
Imports DevExpress.XtraGrid.Views.Grid
Imports System.IO

Partial Public Class Barcode_EOPYY_Import
    Inherits DevExpress.XtraEditors.XtraForm


#Region "Form"


#Region "Grid"

    ''' <summary>
    ''' Can run more than once, since the layout-restore button calls it again. Clearing the
    ''' DataSource, views, columns and bands first means each run starts from an empty view, so
    ''' columns and bands are not added twice.
    ''' </summary>
    Private Sub Fr_Arxikopoihsh_View_Main()
        Try
            Grid_List.DataSource = Nothing
            Grid_List.ViewCollection.Clear()

            With GV_List
                ' The saved layout is stored and loaded under this name together with the form
                ' name, so changing it orphans layouts that were already saved.
                .Name = "View_Main"

                .Columns.Clear()
                .Bands.Clear()

                ' These flags make a saved layout include appearance, data settings and format
                ' rules as well as columns. A restored layout therefore brings back widths,
                ' colours and summaries without the defaults further down.
                .OptionsLayout.StoreAllOptions = True
                .OptionsLayout.Columns.StoreAppearance = True
                .OptionsLayout.StoreVisualOptions = True

                .OptionsLayout.StoreAppearance = True

                .OptionsLayout.StoreDataSettings = True
                .OptionsLayout.StoreFormatRules = True

                .Appearance.FocusedRow.ForeColor = Color.Blue

                .OptionsPrint.PrintDetails = True

                .OptionsCustomization.AllowColumnMoving = True
                .OptionsCustomization.AllowSort = True

                .OptionsCustomization.AllowFilter = False
                .OptionsCustomization.AllowGroup = False

                .OptionsView.ShowButtonMode = ShowButtonModeEnum.ShowAlways
                .OptionsView.ColumnAutoWidth = False

                .OptionsView.RowAutoHeight = True
                .OptionsView.ColumnHeaderAutoHeight = DefaultBoolean.True

                .OptionsView.ShowFooter = True
                .OptionsView.ShowGroupPanel = False

                .OptionsView.GroupFooterShowMode = GroupFooterShowMode.VisibleIfExpanded
                .OptionsMenu.ShowGroupSummaryEditorItem = False
                .OptionsMenu.ShowAddNewSummaryItem = DefaultBoolean.False
                .OptionsMenu.ShowSummaryItemMode = DefaultBoolean.False
                .OptionsMenu.EnableFooterMenu = False
                .OptionsMenu.ShowConditionalFormattingItem = False

                .OptionsView.AllowCellMerge = False

                .OptionsView.EnableAppearanceEvenRow = True

                .OptionsFind.ShowFindButton = False
                .OptionsFind.AllowFindPanel = False
                .OptionsFind.ShowCloseButton = False
                .OptionsFind.FindNullPrompt = "Λεκτικό Αναζήτησης..."
                .OptionsFind.Behavior = FindPanelBehavior.Search
                .OptionsFind.ParserKind = FindPanelParserKind.And

                .OptionsBehavior.EditorShowMode = EditorShowMode.MouseDownFocused
                .OptionsBehavior.Editable = True
                .OptionsBehavior.ReadOnly = False

                ' Cell selection combined with PasteMode.Update lets a block of values pasted from
                ' the clipboard overwrite existing rows instead of adding new ones. The read-only
                ' loop at the end of this method leaves only the new-barcode column open to edits
                ' and pastes.
                .OptionsSelection.MultiSelect = True
                .OptionsSelection.MultiSelectMode = GridMultiSelectMode.CellSelect
                .OptionsClipboard.CopyColumnHeaders = DevExpress.Utils.DefaultBoolean.False
                .OptionsClipboard.PasteMode = DevExpress.Export.PasteMode.Update

            End With

            ' Each FieldName is the exact alias of a column returned by Fr_Load_SQL_Query. The two
            ' check columns use TextEdit_Empty, and Ενεργό uses Grid_Image_Checkbox to show its
            ' 'T'/'F' text.
            Dim GV_List_Ene As New BandedGridColumn With {.FieldName = "Ενεργό", .Visible = True, .ColumnEdit = Grid_Image_Checkbox}
            Dim GV_List_MK As New BandedGridColumn With {.FieldName = "ΜΚ", .Visible = True}
            Dim GV_List_Serial_Number As New BandedGridColumn With {.FieldName = "Serial Number", .Visible = True}
            Dim GV_List_Barcode_EOPYY_Yfistamenos As New BandedGridColumn With {.FieldName = "Υφιστάμενο Barcode ΕΟΠΥΥ", .Visible = True}
            Dim GV_List_Barcode_EOPYY_New As New BandedGridColumn With {.FieldName = "Νέο Barcode ΕΟΠΥΥ", .Visible = True}
            Dim GV_List_Elegxos_Syxetishs As New BandedGridColumn With {.FieldName = "Έλεγχος Συσχέτισης Δεδομένων", .Visible = True, .ColumnEdit = TextEdit_Empty}
            Dim GV_List_Elegxos_Eisagwgis As New BandedGridColumn With {.FieldName = "Έλεγχος Εισαγωγής Δεδομένων", .Visible = True, .ColumnEdit = TextEdit_Empty}

            Dim GV_List_Kwd_Eidous As New BandedGridColumn With {.FieldName = "Κωδικός Είδους", .Visible = True}
            Dim GV_List_Perigrafh_Eidous As New BandedGridColumn With {.FieldName = "Περιγραφή Είδους", .Visible = True}
            Dim GV_List_Kwd_EOPYY_Eidous As New BandedGridColumn With {.FieldName = "Κωδικός ΕΟΠΥΥ Είδους (Λεκτικό 2)", .Visible = False}
            Dim GV_List_Omada_Eidous As New BandedGridColumn With {.FieldName = "Ομάδα Είδους", .Visible = False}
            Dim GV_List_Yponomada_Eidous As New BandedGridColumn With {.FieldName = "Υποομάδα Είδους", .Visible = False}
            Dim GV_List_Kataskeuastis_Eidous As New BandedGridColumn With {.FieldName = "Κατασκευαστής Είδους", .Visible = True}

            Dim GV_Band_Serial_Number As New GridBand With {.Caption = "Serial Numbers", .Name = "Serial Numbers", .VisibleIndex = 0}
            Dim GV_Band_Stoixeia_Eidous As New GridBand With {.Caption = "Στοιχεία Είδους", .Name = "Στοιχεία Είδους", .VisibleIndex = 1}

            GV_Band_Serial_Number.ImageOptions.Image = My.Resources.tag_16x16
            GV_Band_Stoixeia_Eidous.ImageOptions.Image = My.Resources.boproductgroup_16x16

            ' The view has to be in the grid's collection before bands and columns are attached
            ' and before any layout is restored onto it.
            Grid_List.ViewCollection.Add(GV_List)

            With GV_List
                .Bands.AddRange(New GridBand() {GV_Band_Serial_Number, GV_Band_Stoixeia_Eidous})
                GV_Band_Serial_Number.Columns.Add(GV_List_Ene)
                GV_Band_Serial_Number.Columns.Add(GV_List_MK)
                GV_Band_Serial_Number.Columns.Add(GV_List_Serial_Number)
                GV_Band_Serial_Number.Columns.Add(GV_List_Barcode_EOPYY_Yfistamenos)
                GV_Band_Serial_Number.Columns.Add(GV_List_Barcode_EOPYY_New)
                GV_Band_Serial_Number.Columns.Add(GV_List_Elegxos_Syxetishs)
                GV_Band_Serial_Number.Columns.Add(GV_List_Elegxos_Eisagwgis)
                GV_Band_Stoixeia_Eidous.Columns.Add(GV_List_Kwd_Eidous)
                GV_Band_Stoixeia_Eidous.Columns.Add(GV_List_Perigrafh_Eidous)
                GV_Band_Stoixeia_Eidous.Columns.Add(GV_List_Kwd_EOPYY_Eidous)
                GV_Band_Stoixeia_Eidous.Columns.Add(GV_List_Omada_Eidous)
                GV_Band_Stoixeia_Eidous.Columns.Add(GV_List_Yponomada_Eidous)
                GV_Band_Stoixeia_Eidous.Columns.Add(GV_List_Kataskeuastis_Eidous)
            End With


            ' A non-Nothing byte array is a previously saved layout for this form and view, and it
            ' replaces every default below. Only when nothing was saved does the Else branch set
            ' colours, widths and summaries.
            Dim Grid_Layout_Data() As Byte = Load_Grid_Layout(Me.Name, GV_List.Name)
            If Grid_Layout_Data IsNot Nothing Then
                Dim MS As New MemoryStream(Grid_Layout_Data)
                GV_List.RestoreLayoutFromStream(MS)
            Else

                GV_Band_Serial_Number.AppearanceHeader.BackColor = System.Drawing.Color.Aquamarine
                GV_Band_Stoixeia_Eidous.AppearanceHeader.BackColor = System.Drawing.Color.SkyBlue

                ' Each column header copies its band's back colour, so this loop must run after
                ' the two band colours above are set.
                For i_FR_Main As Integer = 0 To GV_List.Bands.Count - 1

                    GV_List.Bands(i_FR_Main).AppearanceHeader.TextOptions.HAlignment = HorzAlignment.Center
                    GV_List.Bands(i_FR_Main).AppearanceHeader.FontStyleDelta = FontStyle.Bold

                    For j_FR_Main As Integer = 0 To GV_List.Bands(i_FR_Main).Columns.Count - 1
                        GV_List.Bands(i_FR_Main).Columns(j_FR_Main).AppearanceHeader.BackColor = GV_List.Bands(i_FR_Main).AppearanceHeader.BackColor
                        GV_List.Bands(i_FR_Main).Columns(j_FR_Main).AppearanceHeader.TextOptions.HAlignment = HorzAlignment.Center
                    Next

                Next

                ' Widths are design sizes scaled by the main form's X_Ratio. For example, with a
                ' ratio of 1.25, Serial Number gets CInt(150) = 150, and Ενεργό gets CInt(62.5) =
                ' 62, because CInt rounds halves to the even number.
                GV_List.Columns("Ενεργό").Width = CInt(50 * My.Forms.MainForm.X_Ratio)
                GV_List.Columns("ΜΚ").Width = CInt(50 * My.Forms.MainForm.X_Ratio)
                GV_List.Columns("Serial Number").Width = CInt(120 * My.Forms.MainForm.X_Ratio)
                GV_List.Columns("Υφιστάμενο Barcode ΕΟΠΥΥ").Width = CInt(180 * My.Forms.MainForm.X_Ratio)
                GV_List.Columns("Νέο Barcode ΕΟΠΥΥ").Width = CInt(180 * My.Forms.MainForm.X_Ratio)
                GV_List.Columns("Έλεγχος Συσχέτισης Δεδομένων").Width = CInt(150 * My.Forms.MainForm.X_Ratio)
                GV_List.Columns("Έλεγχος Εισαγωγής Δεδομένων").Width = CInt(150 * My.Forms.MainForm.X_Ratio)

                GV_List.Columns("Κωδικός Είδους").Width = CInt(80 * My.Forms.MainForm.X_Ratio)
                GV_List.Columns("Περιγραφή Είδους").Width = CInt(280 * My.Forms.MainForm.X_Ratio)
                GV_List.Columns("Κωδικός ΕΟΠΥΥ Είδους (Λεκτικό 2)").Width = CInt(120 * My.Forms.MainForm.X_Ratio)
                GV_List.Columns("Ομάδα Είδους").Width = CInt(100 * My.Forms.MainForm.X_Ratio)
                GV_List.Columns("Υποομάδα Είδους").Width = CInt(100 * My.Forms.MainForm.X_Ratio)
                GV_List.Columns("Κατασκευαστής Είδους").Width = CInt(130 * My.Forms.MainForm.X_Ratio)

                GV_List.Columns("Serial Number").Summary.Add(New GridColumnSummaryItem(DevExpress.Data.SummaryItemType.Count, "Serial Number", "# {0} # "))
                ' Custom summaries get their values from a custom-summary calculation rather than
                ' from the grid itself. The tags "1" and "2" are what tell apart the two items on
                ' the check column, one counting correct rows and one counting wrong rows.
                GV_List.Columns("Νέο Barcode ΕΟΠΥΥ").Summary.Add(New GridColumnSummaryItem(DevExpress.Data.SummaryItemType.Custom, "Νέο Barcode ΕΟΠΥΥ", "Τροποποιημένα: # {0} # "))
                GV_List.Columns("Έλεγχος Συσχέτισης Δεδομένων").Summary.Add(New GridColumnSummaryItem(DevExpress.Data.SummaryItemType.Custom, "Έλεγχος Συσχέτισης Δεδομένων", "Σωστά: # {0} # ", "1"))
                GV_List.Columns("Έλεγχος Συσχέτισης Δεδομένων").Summary.Add(New GridColumnSummaryItem(DevExpress.Data.SummaryItemType.Custom, "", "Λάθος: # {0} # ", "2"))

            End If

            ' Runs after the layout is restored, so a saved layout can never make columns
            ' editable. Every column is locked, and then only the new barcode is opened to edits.
            For i_FR_Main As Integer = 0 To GV_List.Columns.Count - 1
                GV_List.Columns(i_FR_Main).OptionsColumn.AllowEdit = False
                GV_List.Columns(i_FR_Main).OptionsColumn.ReadOnly = True
            Next

            GV_List.Columns("Νέο Barcode ΕΟΠΥΥ").OptionsColumn.AllowEdit = True
            GV_List.Columns("Νέο Barcode ΕΟΠΥΥ").OptionsColumn.ReadOnly = False

        Catch ex As Exception
            XtraMessageBox.Show("Μη Αναμενόμενο Σφάλμα (Fr_Arxikopoihsh_View_Main)." & vbNewLine & "Σφάλμα: " & ex.Message & " " &
                                If(ex.InnerException IsNot Nothing, ex.InnerException.ToString, ""), "Μήνυμα Σφάλματος", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try

    End Sub

#End Region


#Region "Περιβάλλον"

    '>>> -----------------
    '>>> Χειρισμός Κουμπιών | BarButtons
    '>>> -----------------

    Private Sub BTN_Refresh_Grid_PEG_ItemClick(sender As Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles BTN_Refresh_Grid.ItemClick
        Call Fr_Load_SQL_Query()
    End Sub

    ''' <summary>
    ''' Builds the query by replacing the three placeholders with either an extra AND condition or
    ''' an empty string. The filter i00.p9902 = '2' in the WHERE clause also drops serials that have
    ''' no matching i00 row, despite the LEFT JOIN. Both barcode columns start with the same trimmed
    ''' p015 value, and both check columns start as empty strings.
    ''' </summary>
    Private Sub Fr_Load_SQL_Query()
        Try
            ' In file-only mode, the Excel checks in Elegxoi_Before_Sysxetish must pass first.
            ' When they return False, nothing is queried and the grid keeps its current data.
            If BarCheck_Mono_Arxeiou.Checked = True Then
                If Elegxoi_Before_Sysxetish() = False Then Exit Sub
            End If

            Dim SQL_Str As String = "SELECT
                    IF(i31.p023=0, 'T', 'F') AS `Ενεργό`,                    
                    i31.nr01                 AS `ΜΚ`,
                    TRIM(i31.p02)            AS `Serial Number`,
                    TRIM(i31.p015)           AS `Υφιστάμενο Barcode ΕΟΠΥΥ`,
	                TRIM(i31.p015)           AS `Νέο Barcode ΕΟΠΥΥ`,
                    ''                       AS `Έλεγχος Συσχέτισης Δεδομένων`,
                    ''                       AS `Έλεγχος Εισαγωγής Δεδομένων`,
                    i00.pno                  AS `Κωδικός Είδους`,
                    i00.name                 AS `Περιγραφή Είδους`,
                    i00.pd11                 AS `Κωδικός ΕΟΠΥΥ Είδους (Λεκτικό 2)`,
                    i21.p00                  AS `Ομάδα Είδους`,
                    i22.p00                  AS `Υποομάδα Είδους`,
                    i49.p02                  AS `Κατασκευαστής Είδους`
                FROM [PEG_DB].i31
                LEFT JOIN [PEG_DB].i00 ON i31.p01   = i00.pno
                LEFT JOIN [PEG_DB].i21 ON i00.p9901 = i21.nr01
                LEFT JOIN [PEG_DB].i22 ON i00.p9902 = i22.nr01
                LEFT JOIN [PEG_DB].i49 ON i00.p9907 = i49.p01
                WHERE i31.p02 <> ''
                  AND i00.p9902 = '2'
                [%%Energa_Or_All%%]
                [%%Xwris_Barcode_EOPPY%%]
                [%%Mono_Serials_Apo_Excel%%]
                ORDER BY i00.name, i31.nr01 DESC"

            ' An active serial has p023 = 0, the same test the Ενεργό column uses to produce 'T'.
            SQL_Str = SQL_Str.Replace("[%%Energa_Or_All%%]",
                                      If(BarCheck_Mono_Energa.Checked = True,
                                         "AND i31.p023 = 0",
                                         ""))

            ' Counts as "without barcode" when p015 is empty or contains the text Auto anywhere.
            SQL_Str = SQL_Str.Replace("[%%Xwris_Barcode_EOPPY%%]",
                                      If(BarCheck_Mono_Xwris_Barcode.Checked = True,
                                         "AND (i31.p015='' OR i31.p015 LIKE '%Auto%')",
                                         ""))

            If BarCheck_Mono_Arxeiou.Checked = True Then
                Dim Worksheet_Data As Worksheet = Excel_Control.ActiveWorksheet
                ' The combo value is used as a column letter for an entire worksheet column. For
                ' example, C becomes the range C:C. ExistingCells then walks only the cells that
                ' exist in that column.
                Dim Cells_Str As String = Combo_Sthlh_Serial.EditValue.ToString & ":" & Combo_Sthlh_Serial.EditValue.ToString
                Dim Worksheet_Range As CellRange = Worksheet_Data(Cells_Str)
                Dim Cell_List As New List(Of String)

                For Each cell As Cell In Worksheet_Range.ExistingCells
                    ' Each value is trimmed, then backslashes and single quotes are doubled so the
                    ' value stays inside its quoted SQL literal. For example, AB'1 becomes AB''1.
                    Cell_List.Add(cell.Value.ToString.Trim.Replace("\", "\\").Replace("'", "''"))
                Next

                ' Values are joined into one IN list. For example, the cells S1 and S2 give AND
                ' TRIM(i31.p02) IN ('S1', 'S2'). If the column has no existing cells, the list
                ' becomes IN (''). Matching is done against the trimmed serial.
                SQL_Str = SQL_Str.Replace("[%%Mono_Serials_Apo_Excel%%]", "AND TRIM(i31.p02) IN ('" & String.Join("', '", Cell_List) & "')")

            Else
                SQL_Str = SQL_Str.Replace("[%%Mono_Serials_Apo_Excel%%]", "")
            End If

            ' A DataSet cannot hold two tables with the same name, so the previous result is
            ' removed before the new one is added.
            If TMP_DataSet.Tables.Contains("PEG_Serials") Then TMP_DataSet.Tables.Remove("PEG_Serials")
            TMP_DataSet.Tables.Add(RETURN_TABLE(SQL_Str, "PEG_Serials"))
            ' Rebinding to the new table keeps the columns, because the columns were created by
            ' field name and do not depend on the data source.
            Grid_List.DataSource = TMP_DataSet.Tables("PEG_Serials")

        Catch ex As Exception
            XtraMessageBox.Show("Μη Αναμενόμενο Σφάλμα (BTN_Refresh_Grid_PEG_ItemClick)." & vbNewLine & "Σφάλμα: " & ex.Message & " " &
                                If(ex.InnerException IsNot Nothing, ex.InnerException.ToString, ""), "Μήνυμα Σφάλματος", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

    Private Sub BTN_Layout_Restore_PEG_ItemClick(sender As Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles BTN_Layout_Restore.ItemClick
        Try
            ' The wait form is shown only if it is not already visible. DoEvents lets it paint
            ' before the work below blocks the UI thread.
            If SplashScreenManager1.IsSplashFormVisible = False Then SplashScreenManager1.ShowWaitForm()
            SplashScreenManager1.SetWaitFormDescription("Επαναφορά Layout σε εξέλιξη...")
            Application.DoEvents()

            ' Unchecking these raises their CheckedChanged handlers. For the find checkbox, this
            ' clears the find text and hides the find panel and its mode selector.
            Chk_Show_Find.Checked = False
            Chk_Show_Row_Filters.Checked = False

            ' Deletes the stored layout of every view in the grid, so the rebuild below finds no
            ' saved layout and applies the coded defaults.
            For Each GridView_Item As BandedGridView In Grid_List.ViewCollection

                Delete_Grid_Layout(Me.Name, GridView_Item.Name)

            Next

            ' The rebuild leaves the grid with no DataSource, so the refresh click must come after
            ' it to load the rows again.
            Call Fr_Arxikopoihsh_View_Main()
            BTN_Refresh_Grid.PerformClick()

        Catch ex As Exception
            ' Closing the wait form before the message box keeps the box from opening behind it.
            ' The Finally block checks visibility again, so the form is never closed twice.
            If SplashScreenManager1.IsSplashFormVisible = True Then SplashScreenManager1.CloseWaitForm()
            XtraMessageBox.Show(Me, "Μη Αναμενόμενο Σφάλμα (BTN_Layout_Restore_PEG_ItemClick)." & vbNewLine & "Σφάλμα: " & ex.Message & " " &
                                If(ex.InnerException IsNot Nothing, ex.InnerException.ToString, ""), "Μήνυμα Σφάλματος", MessageBoxButtons.OK, MessageBoxIcon.Error)
        Finally
            If SplashScreenManager1.IsSplashFormVisible = True Then SplashScreenManager1.CloseWaitForm()
        End Try

    End Sub

    ''' <summary>
    ''' Turning the find panel off clears its text first, so a find filter that was already applied
    ''' does not stay active once the panel is hidden.
    ''' </summary>
    Private Sub Chk_Show_Find_CheckedChanged(sender As Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles Chk_Show_Find.CheckedChanged
        Try
            Select Case Chk_Show_Find.Checked
                Case True
                    GV_List.OptionsFind.AlwaysVisible = True
                    Find_Type.Visibility = DevExpress.XtraBars.BarItemVisibility.Always
                Case Else
                    GV_List.FindFilterText = ""
                    GV_List.OptionsFind.AlwaysVisible = False
                    Find_Type.Visibility = DevExpress.XtraBars.BarItemVisibility.Never
            End Select

        Catch ex As Exception
            XtraMessageBox.Show(Me, "Μη Αναμενόμενο Σφάλμα (Chk_Show_Find_CheckedChanged)." & vbNewLine & "Σφάλμα: " & ex.Message & " " &
                                If(ex.InnerException IsNot Nothing, ex.InnerException.ToString, ""), "Μήνυμα Σφάλματος", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

    ''' <summary>
    ''' Sets the find panel's behaviour from the mode selector: "1" highlights matches and "2"
    ''' filters rows. Any other value leaves the current behaviour unchanged.
    ''' </summary>
    Private Sub Find_Type_EditValueChanged(sender As Object, e As EventArgs) Handles Find_Type.EditValueChanged
        Select Case Find_Type.EditValue.ToString
            Case "1"
                GV_List.OptionsFind.Behavior = FindPanelBehavior.Search

            Case "2"
                GV_List.OptionsFind.Behavior = FindPanelBehavior.Filter

        End Select
    End Sub


#End Region


#End Region


End Class
