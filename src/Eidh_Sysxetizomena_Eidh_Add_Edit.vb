' Lets the user link one main item to a list of related items, and saves those links as rows in
' the i36 table. Load builds the grid view, fills both item pickers from i00, then fills the
' shared "Sysxetizomena" table: with the existing links when Do_Edit is set, or empty when adding.
' Add and Remove change only that in-memory table, marking rows with a code of -1 for pending
' insert and -2 for pending delete. BTN_OK_Click then turns those marks into INSERT and DELETE
' statements. Do_Edit and Do_Edit_ID must be set before the form loads, because Load reads them.
Imports System.ComponentModel
Imports System.Globalization
Imports DevExpress.XtraEditors
Imports MySql.Data.MySqlClient

Public Class Eidh_Sysxetizomena_Eidh_Add_Edit

    Private ReadOnly US_Culture As CultureInfo = CultureInfo.CreateSpecificCulture("En-Us")
    Private ReadOnly GR_Culture As CultureInfo = CultureInfo.CreateSpecificCulture("el-GR")
    ''' <summary>
    ''' Holds both working tables, "Lista_eidwn" for the pickers and "Sysxetizomena" for the grid;
    ''' each loader removes its table by name before adding it again, so reloading never makes a
    ''' duplicate table name.
    ''' </summary>
    Private ReadOnly TMP_DataSet As New DataSet
    ''' <summary>
    ''' Built once and reused for every footer paint, so each draw call does not create a new Font.
    ''' </summary>
    Private ReadOnly Footer_Font As Font = New Font("Tahoma", 10, FontStyle.Bold)
    ''' <summary>
    ''' Chosen by the caller: True loads the existing links of Do_Edit_ID and allows deletes on
    ''' save, False starts with an empty list and only inserts.
    ''' </summary>
    Public Do_Edit As Boolean
    Public Do_Edit_ID As String, Last_Inserted_ID As Long = 0

    ''' <summary>
    ''' Turns Nothing into an empty string, so a missing value becomes '' in the SQL text rather
    ''' than failing; every value placed between quotes in this form's SQL goes through here.
    ''' </summary>
    Private Shared Function SQL_Escape(ByVal Value As String) As String
        If Value Is Nothing Then Return ""
        Return MySqlHelper.EscapeString(Value)
    End Function

    ''' <summary>
    ''' The order matters: the view's columns are built first, then the item list is loaded and
    ''' bound, so setting GLUE_Eidh_Kyrio.EditValue below can resolve its display text for the
    ''' title. If any step throws, the dialog closes with Cancel.
    ''' </summary>
    Private Sub Eidh_Sysxetizomena_Eidh_Add_Edit_Load(ByVal sender As Object, ByVal e As EventArgs) Handles MyBase.Load

        Try

            Me.Fr_Arxikopoihsh_View_Main()
            Me.Fr_Load_Defaults()

            Dim DV_Serial_Categories As DataView

            Select Case Me.Do_Edit
                Case True
                    '##################################################
                    Dim SQL As String = "SELECT
                        i36.nr01                    AS `Κωδ.`,
                        i00.pno                     AS `Κωδ. Είδους`,
                        i00.name                    AS `Περιγραφή Είδους`,
                        i00.p9000                   AS `Δεύτερη Περιγραφή Είδους`
                    FROM [PEG_DB].i36
                    LEFT JOIN [PEG_DB].i00 ON i36.p02 = i00.pno
                    WHERE i36.p01 = '" & SQL_Escape(Me.Do_Edit_ID) & "'"

                    ' Removing by name first keeps Tables.Add from failing with a duplicate table
                    ' name if this runs a second time.
                    If TMP_DataSet.Tables.Contains("Sysxetizomena") = True Then
                        TMP_DataSet.Tables.Remove("Sysxetizomena")
                    End If

                    TMP_DataSet.Tables.Add(RETURN_TABLE(SQL, "Sysxetizomena"))

                    ' Setting the value raises EditValueChanged, which copies the code into
                    ' TXT_Kwd_Kyrio; the picker is then locked, so in edit mode the main item
                    ' cannot change.
                    Me.GLUE_Eidh_Kyrio.EditValue = Me.Do_Edit_ID
                    Me.GLUE_Eidh_Kyrio.Enabled = False
                    Me.Text = "Επεξεργασία Εγγραφής Είδους [" & Me.Do_Edit_ID.ToString & " / " & Me.GLUE_Eidh_Kyrio.Text & "]"
                    '##################################################
                Case False
                    '##################################################
                    Dim SQL As String = "SELECT
                        -1      AS `Κωδ.`,
                        ''      AS `Κωδ. Είδους`,
                        ''      AS `Περιγραφή Είδους`,
                        ''      AS `Δεύτερη Περιγραφή Είδους`"

                    If TMP_DataSet.Tables.Contains("Sysxetizomena") = True Then
                        TMP_DataSet.Tables.Remove("Sysxetizomena")
                    End If

                    ' The one-row literal SELECT is used only to get a table whose columns match
                    ' the edit query; removing its single row leaves an empty table with the same
                    ' four columns, ready for BTN_Add_Click to import rows into.
                    TMP_DataSet.Tables.Add(RETURN_TABLE(SQL, "Sysxetizomena"))
                    TMP_DataSet.Tables("Sysxetizomena").Rows.RemoveAt(0)
                    Me.Text = "Προσθήκη Νέας Εγγραφής"
                    '##################################################
            End Select

            '#############################################
            DV_Serial_Categories = Me.TMP_DataSet.Tables("Sysxetizomena").DefaultView

            DV_Serial_Categories = Me.TMP_DataSet.Tables("Sysxetizomena").DefaultView
            ' The sort is set on the DataView, not through the grid, because column sorting is
            ' turned off for users in the view setup; rows added later are placed by description
            ' too.
            DV_Serial_Categories.Sort = "[Περιγραφή Είδους] ASC"
            Me.Grid_List.DataSource = DV_Serial_Categories

            Me.GV_List.RefreshData()
            '#############################################

        Catch ex As Exception
            XtraMessageBox.Show(Me, "Μη Αναμενόμενο Σφάλμα (Eidh_Sysxetizomena_Eidh_Add_Edit_Load)." & vbNewLine &
                                "Σφάλμα: " & ex.Message & " " & If(ex.InnerException Is Nothing, "", ex.InnerException.ToString), "Μήνυμα Σφάλματος",
                                MessageBoxButtons.OK, MessageBoxIcon.Error)

            ' Setting DialogResult closes the dialog with Cancel when loading fails.
            Me.DialogResult = DialogResult.Cancel
        End Try

    End Sub

    ''' <summary>
    ''' Loads every item from i00, ordered by name, and binds that one table to both pickers, with
    ''' the description as the shown text and pno as the value kept in EditValue.
    ''' </summary>
    Private Sub Fr_Load_Defaults()
        Try
            ' The Ενεργό column reverses the p203 flag: a true p203 shows as 'Όχι' and any other
            ' value as 'Ναι'.
            Dim SQL As String = "SELECT
                    nr01                            AS `ΜΚ`,
                    pno                             AS `Κωδικός`,    
                    IF(p203 = True, 'Όχι', 'Ναι')   AS `Ενεργό`,
					name                            AS `Περιγραφή`,
                    p9000                            AS `Δεύτερη Περιγραφή`
                FROM [PEG_DB].i00
                ORDER BY name"

            If TMP_DataSet.Tables.Contains("Lista_eidwn") = True Then
                TMP_DataSet.Tables.Remove("Lista_eidwn")
            End If

            TMP_DataSet.Tables.Add(RETURN_TABLE(SQL, "Lista_eidwn"))

            ' The table is still loaded when the form has no handle yet, but the pickers are bound
            ' only once the handle exists; during Load the handle already exists, so binding
            ' happens.
            If Me.IsHandleCreated = False Then Exit Sub

            Me.GLUE_Eidh_Kyrio.Properties.DisplayMember = "Περιγραφή"
            Me.GLUE_Eidh_Kyrio.Properties.ValueMember = "Κωδικός"
            Me.GLUE_Eidh_Kyrio.Properties.DataSource = TMP_DataSet.Tables("Lista_eidwn")

            Me.GLUE_Eidh_Sysxetizomeno.Properties.DisplayMember = "Περιγραφή"
            Me.GLUE_Eidh_Sysxetizomeno.Properties.ValueMember = "Κωδικός"
            Me.GLUE_Eidh_Sysxetizomeno.Properties.DataSource = TMP_DataSet.Tables("Lista_eidwn")

        Catch ex As Exception
            XtraMessageBox.Show(Me, "Μη Αναμενόμενο Σφάλμα (Fr_Load_Defaults)." & vbNewLine &
                                        "Σφάλμα: " & ex.Message & " " & If(ex.InnerException Is Nothing, "", ex.InnerException.ToString), "Μήνυμα Σφάλματος",
                                        MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try

    End Sub

    ''' <summary>
    ''' Rebuilds the banded grid view from scratch: it clears the data source and any earlier
    ''' columns and bands, sets the options, then adds one band holding the four columns whose field
    ''' names match the aliases in the Load queries.
    ''' </summary>
    Private Sub Fr_Arxikopoihsh_View_Main()

        Try
            'Clear Grid-View Data...
            Me.Grid_List.DataSource = Nothing
            Me.Grid_List.ViewCollection.Clear()

            With Me.GV_List
                ' Other handlers check this name: PopupMenuShowing trims menus only for
                ' "View_Main", and BTN_Remove_Click refuses to act unless the focused view has
                ' this name.
                .Name = "View_Main"

                'Αρχικοποιήσεις Προβολής...
                .Columns.Clear()
                .Bands.Clear()

                .OptionsLayout.StoreAllOptions = True
                .OptionsLayout.Columns.StoreAppearance = True

                .OptionsLayout.StoreVisualOptions = True
                .OptionsLayout.StoreAppearance = True
                .OptionsLayout.StoreDataSettings = True
                .OptionsLayout.StoreFormatRules = True

                .Appearance.FocusedRow.ForeColor = Color.Blue
                .OptionsPrint.PrintDetails = True

                .OptionsCustomization.AllowColumnMoving = True

                .OptionsCustomization.AllowSort = False
                .OptionsCustomization.AllowFilter = False
                .OptionsCustomization.AllowGroup = False

                .OptionsView.ShowButtonMode = DevExpress.XtraGrid.Views.Base.ShowButtonModeEnum.ShowAlways

                .OptionsView.ColumnAutoWidth = False

                .OptionsView.RowAutoHeight = True
                .OptionsView.ColumnHeaderAutoHeight = DevExpress.Utils.DefaultBoolean.True

                .OptionsView.ShowFooter = True
                .OptionsView.ShowGroupPanel = False

                .OptionsView.GroupFooterShowMode = DevExpress.XtraGrid.Views.Grid.GroupFooterShowMode.VisibleIfExpanded
                .OptionsView.AllowCellMerge = False
                .OptionsView.EnableAppearanceEvenRow = True

                .OptionsMenu.ShowGroupSummaryEditorItem = False
                .OptionsMenu.ShowAddNewSummaryItem = DevExpress.Utils.DefaultBoolean.False
                .OptionsMenu.ShowSummaryItemMode = DevExpress.Utils.DefaultBoolean.False
                .OptionsMenu.EnableFooterMenu = False
                .OptionsMenu.ShowConditionalFormattingItem = False

                .OptionsFind.ShowFindButton = False
                .OptionsFind.AllowFindPanel = False
                .OptionsFind.ShowCloseButton = False
                .OptionsFind.FindNullPrompt = "Λεκτικό Αναζήτησης..."
                .OptionsFind.Behavior = DevExpress.XtraEditors.FindPanelBehavior.Search
                .OptionsFind.ParserKind = DevExpress.Data.Filtering.FindPanelParserKind.Mixed

                .OptionsBehavior.EditorShowMode = DevExpress.Utils.EditorShowMode.MouseDownFocused
                ' The grid is read-only; rows change only through the Add and Remove buttons,
                ' which edit the underlying table.
                .OptionsBehavior.Editable = False
                .OptionsBehavior.ReadOnly = True

                .OptionsSelection.MultiSelect = True
                .OptionsSelection.MultiSelectMode = DevExpress.XtraGrid.Views.Grid.GridMultiSelectMode.CellSelect
                .OptionsClipboard.CopyColumnHeaders = DevExpress.Utils.DefaultBoolean.False
                .OptionsClipboard.PasteMode = DevExpress.Export.PasteMode.Update

                '###########################################################################################
                Dim COL_ΚΩΔ As New DevExpress.XtraGrid.Views.BandedGrid.BandedGridColumn With {
                        .FieldName = "Κωδ.",
                        .Visible = True}

                Dim COL_ΚΩΔ_ΕΙΔΟΥΣ As New DevExpress.XtraGrid.Views.BandedGrid.BandedGridColumn With {
                        .FieldName = "Κωδ. Είδους",
                        .Visible = True}

                Dim COL_ΠΕΡΙΓΡΑΦΗ_ΕΙΔΟΥΣ As New DevExpress.XtraGrid.Views.BandedGrid.BandedGridColumn With {
                        .FieldName = "Περιγραφή Είδους",
                        .Visible = True}

                Dim COL_ΔΕΥΤΕΡΗ_ΕΙΔΟΥΣ As New DevExpress.XtraGrid.Views.BandedGrid.BandedGridColumn With {
                        .FieldName = "Δεύτερη Περιγραφή Είδους",
                        .Visible = True}

                Dim Band_1 As New DevExpress.XtraGrid.Views.BandedGrid.GridBand With {
                        .Caption = "Στοιχεία Συσχετιζόμενων Ειδών",
                        .Name = "Στοιχεία Συσχετιζόμενων Ειδών",
                        .VisibleIndex = 0}

                Band_1.ImageOptions.Image = My.Resources.Resources.boproduct_16x16

                ' The view is added to the grid's collection before the band and columns are
                ' attached to it.
                Me.Grid_List.ViewCollection.Add(Me.GV_List)

                .Bands.AddRange(New DevExpress.XtraGrid.Views.BandedGrid.GridBand() {Band_1})

                Band_1.Columns.Add(COL_ΚΩΔ)
                Band_1.Columns.Add(COL_ΚΩΔ_ΕΙΔΟΥΣ)
                Band_1.Columns.Add(COL_ΠΕΡΙΓΡΑΦΗ_ΕΙΔΟΥΣ)
                Band_1.Columns.Add(COL_ΔΕΥΤΕΡΗ_ΕΙΔΟΥΣ)

                Band_1.AppearanceHeader.BackColor = Color.Aquamarine

                ' Copies each band's header colour and centring onto its columns, so all four
                ' column headers share the band's Aquamarine background.
                For Band_Counter As Integer = 0 To .Bands.Count - 1
                    .Bands(Band_Counter).AppearanceHeader.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
                    .Bands(Band_Counter).AppearanceHeader.FontStyleDelta = FontStyle.Bold

                    For Column_Printer As Integer = 0 To .Bands(Band_Counter).Columns.Count - 1
                        .Bands(Band_Counter).Columns(Column_Printer).AppearanceHeader.BackColor = .Bands(Band_Counter).AppearanceHeader.BackColor
                        .Bands(Band_Counter).Columns(Column_Printer).AppearanceHeader.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
                    Next
                Next

                ' Widths scale with MainForm.X_Ratio; for example, a ratio of 1.25 makes the
                ' description columns CInt(400 * 1.25) = 500 pixels and the code columns 100.
                .Columns("Κωδ.").Width = CInt(80 * MainForm.X_Ratio)
                .Columns("Κωδ. Είδους").Width = CInt(80 * MainForm.X_Ratio)
                .Columns("Περιγραφή Είδους").Width = CInt(400 * MainForm.X_Ratio)
                .Columns("Δεύτερη Περιγραφή Είδους").Width = CInt(400 * MainForm.X_Ratio)

                .Columns("Κωδ.").AppearanceCell.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
                .Columns("Κωδ. Είδους").AppearanceCell.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center

                ' Counts the rows in the footer of the Κωδ. column; with three rows the text reads
                ' "# 3 # ". GV_Serials_CustomDrawFooterCell then paints that one cell.
                .Columns("Κωδ.").Summary.Add(New DevExpress.XtraGrid.GridColumnSummaryItem(DevExpress.Data.SummaryItemType.Count, "Κωδ.", "# {0} # "))

            End With

        Catch ex As Exception
            XtraMessageBox.Show(Me, "Μη Αναμενόμενο Σφάλμα (Fr_Arxikopoihsh_View_Main)." & vbNewLine &
                                    "Σφάλμα: " & ex.Message & " " & If(ex.InnerException Is Nothing, "", ex.InnerException.ToString), "Μήνυμα Σφάλματος",
                                    MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try

    End Sub

    ''' <summary>
    ''' Trims the grid's context menus; any error here is swallowed, so a menu problem never
    ''' interrupts the user.
    ''' </summary>
    Private Sub GV_Serials_PopupMenuShowing(ByVal sender As Object, ByVal e As DevExpress.XtraGrid.Views.Grid.PopupMenuShowingEventArgs) Handles GV_List.PopupMenuShowing

        Dim View As DevExpress.XtraGrid.Views.Grid.GridView = TryCast(sender, DevExpress.XtraGrid.Views.Grid.GridView)

        Try

            Select Case e.MenuType
                Case DevExpress.XtraGrid.Views.Grid.GridMenuType.Row
                    ' The row menu is emptied only when the click landed on a real data cell;
                    ' clicks on other row areas keep their menu.
                    If e.HitInfo.Column IsNot Nothing AndAlso e.HitInfo.RowHandle > -1 Then
                        e.Menu.Items.Clear()
                    End If
                Case DevExpress.XtraGrid.Views.Grid.GridMenuType.Column
                    ' View is Nothing when the sender is not a GridView; the Name call would then
                    ' throw, and the empty Catch would silently skip the trimming.
                    Dim X As String = View.Name.ToString

                    Select Case X
                        Case "View_Main"
                            ' Removes the column-header menu entries whose GridStringId values are
                            ' listed here; only views named "View_Main" are trimmed.
                            e.Menu.Remove(CType(79, DevExpress.XtraGrid.Localization.GridStringId))
                            e.Menu.Remove(CType(37, DevExpress.XtraGrid.Localization.GridStringId))
                            e.Menu.Remove(CType(96, DevExpress.XtraGrid.Localization.GridStringId))
                            e.Menu.Remove(CType(95, DevExpress.XtraGrid.Localization.GridStringId))
                            e.Menu.Remove(CType(36, DevExpress.XtraGrid.Localization.GridStringId))
                            e.Menu.Remove(CType(39, DevExpress.XtraGrid.Localization.GridStringId))

                            e.Menu.Remove(CType(40, DevExpress.XtraGrid.Localization.GridStringId))
                    End Select

            End Select

        Catch ex As Exception

        End Try

    End Sub

    ''' <summary>
    ''' Custom-paints only the footer cell of the visible Κωδ. column; every other footer cell keeps
    ''' the default drawing.
    ''' </summary>
    Private Sub GV_Serials_CustomDrawFooterCell(ByVal sender As Object, ByVal e As DevExpress.XtraGrid.Views.Grid.FooterCellCustomDrawEventArgs) Handles GV_List.CustomDrawFooterCell

        Try
            If e.Column.Visible = False Then Exit Sub
            If New String() {"Κωδ."}.Contains(e.Column.FieldName) = False Then Exit Sub

            ' The default drawing runs first and is then painted over: a blue fill over the whole
            ' cell, then the header colour on a rectangle shrunk by one pixel on each side, which
            ' leaves a one-pixel blue border.
            e.DefaultDraw()
            Dim FooterCellBounds As Rectangle = e.Bounds
            FooterCellBounds.Inflate(-1, -1)
            Dim Left_Footer As Font = Me.Footer_Font
            e.Graphics.FillRectangle(Brushes.Blue, e.Bounds)
            Using Header_Brush As New SolidBrush(e.Column.AppearanceHeader.BackColor)
                e.Graphics.FillRectangle(Header_Brush, FooterCellBounds)
            End Using

            e.Appearance.Font = Left_Footer
            ' The summary text is drawn in the bold Footer_Font inside the inner rectangle;
            ' setting Handled stops the grid from painting the cell again over this.
            e.Appearance.DrawString(e.Cache, e.Info.DisplayText, FooterCellBounds)
            e.Handled = True
        Catch ex As Exception

        End Try

    End Sub

    ''' <summary>
    ''' Colours rows by their pending state: -2 (marked for delete) is red and -1 (not yet saved) is
    ''' light green; rows already saved keep the normal look.
    ''' </summary>
    Private Sub GV_Serials_RowStyle(ByVal sender As Object, ByVal e As DevExpress.XtraGrid.Views.Grid.RowStyleEventArgs) Handles GV_List.RowStyle

        Try
            ' Negative handles are not data rows, so there is no Κωδ. value to read.
            If e.RowHandle < 0 Then Exit Sub

            ' CLng works for both the -1 set by the queries and the "-2" string written by
            ' BTN_Remove_Click, since both become the number in the cell.
            Select Case CLng(Me.GV_List.GetRowCellValue(e.RowHandle, "Κωδ."))
                Case -2
                    e.HighPriority = True
                    e.Appearance.BackColor = Color.Red
                Case -1
                    e.HighPriority = True
                    e.Appearance.BackColor = Color.LightGreen
            End Select

        Catch ex As Exception

        End Try

    End Sub

    ''' <summary>
    ''' TXT_Kwd_Kyrio mirrors the chosen pno; BTN_Add_Click and BTN_OK_Click read this text box, not
    ''' the picker itself.
    ''' </summary>
    Private Sub GLUE_Eidh_Kyrio_EditValueChanged(sender As Object, e As EventArgs) Handles GLUE_Eidh_Kyrio.EditValueChanged

        Try
            Me.TXT_Kwd_Kyrio.Text = Me.GLUE_Eidh_Kyrio.EditValue.ToString
        Catch ex As Exception
            XtraMessageBox.Show(Me, "Μη Αναμενόμενο Σφάλμα (GLUE_Eidh_Kyrio_EditValueChanged)." & vbNewLine &
                                       "Σφάλμα: " & ex.Message & " " & If(ex.InnerException Is Nothing, "", ex.InnerException.ToString), "Μήνυμα Σφάλματος",
                                       MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try

    End Sub

    ''' <summary>
    ''' TXT_Kwd_Sysxetizomeno mirrors the related-item pno; BTN_Add_Click uses it to look up the
    ''' item to add.
    ''' </summary>
    Private Sub GLUE_Eidh_Sysxetizomeno_EditValueChanged(sender As Object, e As EventArgs) Handles GLUE_Eidh_Sysxetizomeno.EditValueChanged

        Try
            Me.TXT_Kwd_Sysxetizomeno.Text = Me.GLUE_Eidh_Sysxetizomeno.EditValue.ToString
        Catch ex As Exception
            XtraMessageBox.Show(Me, "Μη Αναμενόμενο Σφάλμα (GLUE_Eidh_Sysxetizomeno_EditValueChanged)." & vbNewLine &
                                       "Σφάλμα: " & ex.Message & " " & If(ex.InnerException Is Nothing, "", ex.InnerException.ToString), "Μήνυμα Σφάλματος",
                                       MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try

    End Sub

    ''' <summary>
    ''' Adds the chosen related item to the in-memory list as a pending insert (-1); nothing is
    ''' written to the database until OK.
    ''' </summary>
    Private Sub BTN_Add_Click(sender As Object, e As EventArgs) Handles BTN_Add.Click

        Try
            ' With no related item chosen, the click does nothing and shows no message.
            If Me.TXT_Kwd_Sysxetizomeno.Text = "" Then Exit Sub

            ' An item cannot be linked to itself; for example, main and related both "A100" are
            ' refused.
            If Me.TXT_Kwd_Kyrio.Text = Me.TXT_Kwd_Sysxetizomeno.Text Then
                XtraMessageBox.Show(Me, "Το Είδος που επιλέξατε ως Συσχετιζόμενο, είναι ίδιο με το Κύριο.", "Μήνυμα Ενημέρωσης",
                                            MessageBoxButtons.OK, MessageBoxIcon.Information)

                Exit Sub
            End If

            ' Reads the item's fresh code and descriptions from i00, with -1 as its code so that
            ' save treats it as new; if no row matches, Rows(0) throws and the catch below reports
            ' it.
            Dim SQL_Values As DataRow = RETURN_TABLE("SELECT
                    -1              AS `Κωδ.`,
                   pno              AS `Κωδ. Είδους`,
                   name             AS `Περιγραφή Είδους`,
                   p9000            AS `Δεύτερη Περιγραφή Είδους`
                FROM [PEG_DB].i00
                WHERE pno = '" & SQL_Escape(Me.TXT_Kwd_Sysxetizomeno.Text) & "'", "Single_Eidos").Rows(0)

            ' Looks for the item code in the list, doubling single quotes for the DataTable filter
            ' syntax; a row already marked -2 still counts, so a removed item cannot be added
            ' again before saving.
            If TMP_DataSet.Tables("Sysxetizomena").Select("[Κωδ. Είδους] = '" & SQL_Values("Κωδ. Είδους").ToString.Replace("'", "''") & "'").Count = 0 Then
                TMP_DataSet.Tables("Sysxetizomena").ImportRow(SQL_Values)

                ' Once a related item is in the list and a main item is chosen, the main item is
                ' locked. Otherwise the rows would be saved under whatever main code is shown at save time.
                If Me.TXT_Kwd_Kyrio.Text <> "" Then Me.GLUE_Eidh_Kyrio.Enabled = False
            Else
                XtraMessageBox.Show(Me, "Το Είδος που επιλέξατε για προσθήκη, υπάρχει ήδη στην λίστα.", "Μήνυμα Ενημέρωσης",
                                                MessageBoxButtons.OK, MessageBoxIcon.Information)

                Exit Sub
            End If

        Catch ex As Exception
            XtraMessageBox.Show(Me, "Μη Αναμενόμενο Σφάλμα (BTN_Add_Click)." & vbNewLine &
                                       "Σφάλμα: " & ex.Message & " " & If(ex.InnerException Is Nothing, "", ex.InnerException.ToString), "Μήνυμα Σφάλματος",
                                       MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try

    End Sub

    ''' <summary>
    ''' Drops the focused row from the pending list: an unsaved row (-1) is removed at once, while a
    ''' saved row is only marked -2 so that OK can delete it from i36.
    ''' </summary>
    Private Sub BTN_Remove_Click(sender As Object, e As EventArgs) Handles BTN_Remove.Click

        Dim Selected_ID As String = ""

        Try
            Dim View As DevExpress.XtraGrid.Views.BandedGrid.BandedGridView = TryCast(Me.Grid_List.FocusedView, DevExpress.XtraGrid.Views.BandedGrid.BandedGridView)

            ' Refuses when the focused view is not the main one, the grid is empty, no row is
            ' focused, or the row has no item code.
            If Not New String() {"View_Main"}.Contains(View.Name) OrElse
                Me.GV_List.RowCount < 1 OrElse
                Me.GV_List.FocusedRowHandle < 0 OrElse
                Me.GV_List.GetRowCellValue(Me.GV_List.FocusedRowHandle, "Κωδ. Είδους").ToString = "" Then
                XtraMessageBox.Show(Me, "Δεν έχετε επιλέξει εγγραφή.", "Μήνυμα Σφάλματος",
                                        MessageBoxButtons.OK, MessageBoxIcon.Exclamation)

                Exit Sub
            End If

            Selected_ID = Me.GV_List.GetRowCellValue(Me.GV_List.FocusedRowHandle, "Κωδ. Είδους").ToString

            If Selected_ID = "" Then
                XtraMessageBox.Show("Δεν έχετε επιλέξει εγγραφή.", "Μήνυμα Σφάλματος",
                                        MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                Exit Sub
            End If

            ' The table is searched by item code rather than by the grid's row handle, because the
            ' view is sorted and its row order differs from the table's.
            Dim DR_Rows As DataRow() = TMP_DataSet.Tables("Sysxetizomena").Select("[Κωδ. Είδους] = '" & Selected_ID.Replace("'", "''") & "'")

            Dim RowIndex As Integer = TMP_DataSet.Tables("Sysxetizomena").Rows.IndexOf(DR_Rows(0))

            ' Κωδ. holds either -1 or the stored nr01, so comparing its text with "-1" tells apart
            ' rows never saved from rows that already exist in i36.
            If TMP_DataSet.Tables("Sysxetizomena").Rows(RowIndex)("Κωδ.").ToString = "-1" Then
                TMP_DataSet.Tables("Sysxetizomena").Rows.RemoveAt(RowIndex)
            Else
                TMP_DataSet.Tables("Sysxetizomena").Rows(RowIndex)("Κωδ.") = "-2"
            End If

        Catch ex As Exception
            XtraMessageBox.Show(Me, "Μη Αναμενόμενο Σφάλμα (BTN_Remove_Click). // ID = " & Selected_ID & vbNewLine &
                                       "Σφάλμα: " & ex.Message & " " & If(ex.InnerException Is Nothing, "", ex.InnerException.ToString), "Μήνυμα Σφάλματος",
                                       MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try

    End Sub

    ''' <summary>
    ''' Writes the pending changes: each -1 row becomes an INSERT and, in edit mode, each -2 row
    ''' becomes a DELETE of the (p01, p02) pair; rows with any other code are left alone.
    ''' </summary>
    Private Sub BTN_OK_Click(sender As Object, e As EventArgs) Handles BTN_OK.Click

        Try

            ' A main item is required, because it is the p01 of every row written.
            If Me.TXT_Kwd_Kyrio.Text = "" Then
                XtraMessageBox.Show(Me, "Δεν έχετε επιλέξει Κύριο Είδος.", "Μήνυμα Ενημέρωσης",
                                            MessageBoxButtons.OK, MessageBoxIcon.Information)

                Exit Sub
            End If

            Select Case Me.Do_Edit
                Case True
                    ' Edit mode handles both inserts and deletes; rows keep their table order, so
                    ' the statements run one by one in that order.
                    For Each ROW As DataRow In TMP_DataSet.Tables("Sysxetizomena").Rows
                        Select Case ROW("Κωδ.").ToString
                            Case "-1"
                                ' A new nr01 is fetched for each inserted row, just before its
                                ' INSERT.
                                Dim New_Nr01 As Long = Find_New_NR01("i36")
                                ' Five values are listed here for the first five columns; the text
                                ' from GET_REM_For_ERP_Insert supplies the remaining six, remdate
                                ' through remfuser.
                                Dim SQL As String = "INSERT INTO [PEG_DB].i36 (nr01, p01, p02, p03, p04, remdate, remtime, remuser, remfdate, remftime, remfuser) VALUES(
'" & New_Nr01 & "', 
'" & SQL_Escape(Me.TXT_Kwd_Kyrio.Text) & "', 
'" & SQL_Escape(ROW("Κωδ. Είδους").ToString) & "', 
'2', 
'0', 
" & GET_REM_For_ERP_Insert() & ")"

                                DATABASE_UPDATE(SQL)
                                ' Writing the stored nr01 back clears the -1 mark, so if a later
                                ' row fails and OK is pressed again, rows already inserted are not
                                ' inserted twice.
                                ROW("Κωδ.") = New_Nr01

                            Case "-2"
                                ' The delete matches on the main and related codes, not on nr01,
                                ' so it removes every i36 row for that pair.
                                DATABASE_DELETE("DELETE FROM [PEG_DB].i36 WHERE p01 = '" & SQL_Escape(Me.TXT_Kwd_Kyrio.Text) & "' AND p02 = '" & SQL_Escape(ROW("Κωδ. Είδους").ToString) & "'")
                        End Select
                    Next

                Case False
                    ' Add mode only inserts, because rows removed before saving are dropped at
                    ' once and never marked -2.
                    For Each ROW As DataRow In TMP_DataSet.Tables("Sysxetizomena").Rows
                        Select Case ROW("Κωδ.").ToString
                            Case "-1"
                                Dim New_Nr01 As Long = Find_New_NR01("i36")
                                Dim SQL As String = "INSERT INTO [PEG_DB].i36 (nr01, p01, p02, p03, p04, remdate, remtime, remuser, remfdate, remftime, remfuser) VALUES(
'" & New_Nr01 & "', 
'" & SQL_Escape(Me.TXT_Kwd_Kyrio.Text) & "', 
'" & SQL_Escape(ROW("Κωδ. Είδους").ToString) & "', 
'2', 
'0', 
" & GET_REM_For_ERP_Insert() & ")"

                                DATABASE_UPDATE(SQL)
                                ROW("Κωδ.") = New_Nr01
                        End Select
                    Next

            End Select

            ' The dialog closes with OK only when every statement ran; after an error the catch
            ' shows the message and the form stays open.
            Me.DialogResult = DialogResult.OK

        Catch ex As Exception
            XtraMessageBox.Show(Me, "Μη Αναμενόμενο Σφάλμα (BTN_OK_Click)." & vbNewLine &
            "Σφάλμα: " & ex.Message & " " & If(ex.InnerException Is Nothing, "", ex.InnerException.ToString), "Μήνυμα Σφάλματος",
            MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try

    End Sub

    Private Sub BTN_Cancel_Click(sender As Object, e As EventArgs)

        Me.Close()

    End Sub

End Class
