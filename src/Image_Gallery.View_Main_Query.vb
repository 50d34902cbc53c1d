' Builds and fills the master grid of an image gallery form. Fr_Arxikopoihsh_View_Main rebuilds
' the banded view GV_List with image-detail and record-info columns and restores any saved layout.
' Fr_Run_Refresh_Query fills the view's placeholder SQL template with the category filter and
' ordering, then rebinds Grid_List to a fresh "View_Main" table in the shared TMP_DataSet. Toolbar
' handlers reset stored layouts (rebuild then refresh), toggle the find panel and auto-filter row
' on GV_List and GV_Layout, and apply saved row filters that Fr_Load_Row_Filters loads into a
' lookup.
Imports DevExpress.BarCodes.Native
Imports DevExpress.DXperience.Demos
Imports DevExpress.Tile
Imports DevExpress.Utils.Extensions
Imports DevExpress.Utils.Filtering
Imports DevExpress.Utils.Frames
Imports DevExpress.Utils.Menu
Imports DevExpress.XtraCharts.Designer.Native
Imports DevExpress.XtraEditors
Imports DevExpress.XtraExport
Imports DevExpress.XtraExport.Implementation
Imports DevExpress.XtraGrid.Columns
Imports DevExpress.XtraGrid.Views.BandedGrid
Imports DevExpress.XtraGrid.Views.Grid
Imports DevExpress.XtraGrid.Views.Grid.ViewInfo
Imports DevExpress.XtraLayout.Customization
Imports DevExpress.XtraPrinting
Imports Microsoft.Win32.TaskScheduler
Imports MySql.Data.MySqlClient
Imports System.ComponentModel
Imports System.Data.OleDb
Imports System.IO
Imports System.Text.RegularExpressions


Partial Public Class Image_Gallery
    Inherits DevExpress.XtraEditors.XtraForm

#Region "MASTER DATA GRID"

    ' ΒΑΣΙΚΟΣ ΠΙΝΑΚΑΣ (ΑΡΧΙΚΟΠΟΙΗΣΗ VIEW)
    Private Sub Fr_Arxikopoihsh_View_Main()
        ' Any exception during setup is shown in a message box, and the view keeps whatever
        ' columns and bands were built before the failure.
        Try
            ' INITIALIZATION OF MASTER GRID AND MASTER VIEW
            Grid_List.DataSource = Nothing
            ' Clearing the data source, the view collection, the columns and the bands first lets
            ' this method run again, as the layout reset does, without stacking a second set of
            ' bands and columns on the first.
            Grid_List.ViewCollection.Clear()
            With GV_List
                .Name = "View_Main"
                .Columns.Clear()
                .Bands.Clear()
                ' These flags decide what a stored layout carries: appearance, data settings and
                ' format rules. RestoreLayoutFromStream below can therefore bring back colors,
                ' widths and summaries as well as column order.
                .OptionsLayout.StoreAllOptions = True
                .OptionsLayout.Columns.StoreAppearance = True
                .OptionsLayout.StoreVisualOptions = True
                .OptionsLayout.StoreAppearance = True
                .OptionsLayout.StoreDataSettings = True
                .OptionsLayout.StoreFormatRules = True
                .Appearance.FocusedRow.ForeColor = Color.Blue


                ' GRID OPTIONS & OPTIONS VIEW 
                .OptionsCustomization.AllowSort = True
                ' Filtering starts disabled. Chk_Show_Row_Filters_CheckedChanged turns it on
                ' together with the auto-filter row.
                .OptionsCustomization.AllowFilter = False
                .OptionsCustomization.AllowGroup = True
                ' Column widths are fixed rather than fitted to the grid, so the total width can
                ' exceed the grid and scroll horizontally. Rows and headers grow in height to fit
                ' their content, which the picture column needs.
                .OptionsView.ShowButtonMode = DevExpress.XtraGrid.Views.Base.ShowButtonModeEnum.ShowAlways
                .OptionsView.ColumnAutoWidth = False
                .OptionsView.RowAutoHeight = True
                .OptionsView.ColumnHeaderAutoHeight = DevExpress.Utils.DefaultBoolean.True
                .OptionsView.ShowFooter = True
                .OptionsView.ShowGroupPanel = True
                .OptionsView.GroupFooterShowMode = GroupFooterShowMode.VisibleIfExpanded
                .OptionsView.AllowCellMerge = False

                ' GRID OPTIONS MENU
                .OptionsMenu.ShowGroupSummaryEditorItem = False
                .OptionsMenu.ShowAddNewSummaryItem = DevExpress.Utils.DefaultBoolean.False
                .OptionsMenu.ShowSummaryItemMode = DevExpress.Utils.DefaultBoolean.False
                .OptionsMenu.EnableFooterMenu = False

                ' GRID FIND
                .OptionsFind.ShowFindButton = False
                .OptionsFind.AllowFindPanel = False
                .OptionsFind.ShowCloseButton = False
                .OptionsFind.Behavior = FindPanelBehavior.Filter

                ' GRID BEHAIVIOR
                .OptionsBehavior.Editable = False
                .OptionsBehavior.ReadOnly = True

                ' GRID SELECTION OPTIONS
                .OptionsSelection.MultiSelect = True
                .OptionsSelection.MultiSelectMode = GridMultiSelectMode.CellSelect

                ' GRID CLIPBOARD
                .OptionsClipboard.CopyColumnHeaders = DevExpress.Utils.DefaultBoolean.False
                .OptionsClipboard.PasteMode = DevExpress.Export.PasteMode.Update

                ' CREATE MASTER GRID COLUMN ΕΙΚΟΝΑ
                Dim GridColumn1 As New BandedGridColumn With {.FieldName = "Εικόνα", .ColumnEdit = Grid_PictureEdit, .UnboundType = DevExpress.Data.UnboundColumnType.[Object], .Visible = True}

                ' CREATE MASTER GRID COLUMN ΚΩΔ. ΑΝΤΙΚΕΙΜΕΝΟΥ
                Dim GridColumn2 As New BandedGridColumn With {.FieldName = "Κωδ.", .Visible = True}

                ' CREATE MASTER GRID COLUMN ΠΕΡΙΓΡΑΦΗ
                Dim GridColumn4 As New BandedGridColumn With {.FieldName = "Περιγραφή", .Visible = True}

                ' CREATE MASTER GRID COLUMN ΔΙΑΣΤΑΣΕΙΣ
                Dim GridColumn5 As New BandedGridColumn With {.FieldName = "Διαστάσεις", .Visible = True}

                ' CREATE MASTER GRID COLUMN ΚΑΤΗΓΟΡΙΑ
                Dim GridColumn7 As New BandedGridColumn With {.FieldName = "Κατηγορία", .Visible = True}

                ' CREATE MASTER GRID COLUMN REM_F_DATE
                Dim GridColumn20 As New BandedGridColumn With {.FieldName = "Ημ. Καταχώρησης", .Width = 120 * MainForm.X_Ratio, .Visible = True}
                ' Each width is scaled by MainForm.X_Ratio. For example, with a ratio of 1.25, a
                ' width of 120 becomes 150. The date columns receive a DATETIME from the CAST in
                ' the query, so this display format applies to them.
                GridColumn20.DisplayFormat.FormatType = DevExpress.Utils.FormatType.DateTime
                GridColumn20.DisplayFormat.FormatString = "dd/MM/yyyy HH:mm:ss"

                ' CREATE MASTER GRID COLUMN REM_F_USER
                Dim GridColumn21 As New BandedGridColumn With {.FieldName = "Χρήστης Καταχώρησης", .Width = 120 * MainForm.X_Ratio, .Visible = True}

                ' CREATE MASTER GRID COLUMN REM_DATE
                Dim GridColumn22 As New BandedGridColumn With {.FieldName = "Ημ. Τελευταίας Τροποποίησης", .Width = 120 * MainForm.X_Ratio, .Visible = True}
                GridColumn22.DisplayFormat.FormatType = DevExpress.Utils.FormatType.DateTime
                GridColumn22.DisplayFormat.FormatString = "dd/MM/yyyy HH:mm:ss"

                ' CREATE MASTER GRID COLUMN REM_USER
                Dim GridColumn23 As New BandedGridColumn With {.FieldName = "Χρήστης Τελευταίας Τροποποίησης", .Width = 120 * MainForm.X_Ratio, .Visible = True}

                ' CREATE GRID BANDS
                Dim Band0 As New GridBand With {.Caption = "Στοιχεία Εικόνας", .Name = "Στοιχεία Εικόνας", .VisibleIndex = 0}
                ' The record-info band starts hidden. A restored layout can make it visible,
                ' because band visibility is part of the stored layout.
                Dim Band4 As New GridBand With {.Caption = "Στοιχεία Εγγραφής", .Name = "Στοιχεία Εγγραφής", .VisibleIndex = 1, .Visible = False}


                ' SET GRID BANDS IMAGE OPTIONS
                Band0.ImageOptions.Image = My.Resources.insertimage_16x16
                ' Band icons come from the project resources.
                Band4.ImageOptions.Image = My.Resources.Record_Info_16x16

                ' ADD MASTER VIEW IN GRID 
                Grid_List.ViewCollection.Add(GV_List)

                ' ADD BANDS IN GRID
                .Bands.AddRange(New DevExpress.XtraGrid.Views.BandedGrid.GridBand() {
                                Band0,
                                Band4})

                ' ADD MASTER COLUMNS IN GRID BANDS
                Band0.Columns.Add(GridColumn1)
                Band0.Columns.Add(GridColumn2)
                Band0.Columns.Add(GridColumn4)
                Band0.Columns.Add(GridColumn5)
                Band0.Columns.Add(GridColumn7)
                Band4.Columns.Add(GridColumn20)
                Band4.Columns.Add(GridColumn21)
                Band4.Columns.Add(GridColumn22)
                Band4.Columns.Add(GridColumn23)

                ' RESTORE USER GRID COLUMNS LAYOUT
                Dim LayoutData As Byte() = Mod_SQL_Functions.Load_Grid_Layout(Me.Name, .Name)
                If LayoutData IsNot Nothing Then
                    Dim LayoutStream As New System.IO.MemoryStream(LayoutData)
                    Grid_List.FocusedView.RestoreLayoutFromStream(LayoutStream)

                Else
                    ' SET GRID BANDS HEADER COLOR
                    Band0.AppearanceHeader.BackColor = Color.Aquamarine
                    Band4.AppearanceHeader.BackColor = Color.SkyBlue

                    ' SET GRID COLUMNS AND BAND HEADER COLORS AND ALIGNMENTS
                    For BV As Integer = 0 To .Bands.Count - 1
                        .Bands(BV).AppearanceHeader.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
                        .Bands(BV).AppearanceHeader.FontStyleDelta = FontStyle.Bold
                        For BC As Integer = 0 To .Bands(BV).Columns.Count - 1
                            .Bands(BV).Columns(BC).AppearanceHeader.BackColor = .Bands(BV).AppearanceHeader.BackColor
                            .Bands(BV).Columns(BC).AppearanceHeader.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
                        Next
                    Next

                    ' SET GRID COLUMNS WIDTHS
                    .Columns("Εικόνα").Width = 60 * MainForm.X_Ratio
                    .Columns("Κωδ.").Width = 70 * MainForm.X_Ratio
                    .Columns("Περιγραφή").Width = 300 * MainForm.X_Ratio
                    .Columns("Διαστάσεις").Width = 120 * MainForm.X_Ratio
                    .Columns("Κατηγορία").Width = 120 * MainForm.X_Ratio
                    .Columns("Ημ. Καταχώρησης").Width = 120 * MainForm.X_Ratio
                    .Columns("Χρήστης Καταχώρησης").Width = 110 * MainForm.X_Ratio
                    .Columns("Ημ. Τελευταίας Τροποποίησης").Width = 120 * MainForm.X_Ratio
                    .Columns("Χρήστης Τελευταίας Τροποποίησης").Width = 110 * MainForm.X_Ratio

                    ' SET GRID COLUMNS ALIGNMENTS
                    .Columns("Ημ. Καταχώρησης").AppearanceCell.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
                    .Columns("Ημ. Τελευταίας Τροποποίησης").AppearanceCell.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center

                    ' SET GRID COUNT SUMMARY
                    .Columns("Κωδ.").Summary.Add(New DevExpress.XtraGrid.GridColumnSummaryItem(DevExpress.Data.SummaryItemType.Count, "Κωδ.", "# {0} # "))

                    ' CLEAR GRID GROUP SUMMARY
                    .GroupSummary.Clear()

                    ' SET GRID GROUP COUNT SUMMARY
                    .GroupSummary.Add(New DevExpress.XtraGrid.GridGroupSummaryItem(DevExpress.Data.SummaryItemType.Count, "Κωδ.", .Columns("Κωδ."), "# {0} # "))
                End If

                ' GV_Layout is a second view with its own designer columns. These settings sit
                ' outside the If, so they apply whether or not a layout was restored.
                GV_Layout.OptionsBehavior.Editable = False

                GV_Layout.OptionsCustomization.AllowFilter = False

                Col_LO_Image.OptionsColumn.AllowSort = DevExpress.Utils.DefaultBoolean.False

                ' The two date columns of GV_Layout use the same date format as the master view.
                Col_LO_Hm_Kataxwrhshs.DisplayFormat.FormatType = DevExpress.Utils.FormatType.DateTime
                Col_LO_Hm_Kataxwrhshs.DisplayFormat.FormatString = "dd/MM/yyyy HH:mm:ss"

                Col_LO_Hm_Tropopoihshs.DisplayFormat.FormatType = DevExpress.Utils.FormatType.DateTime
                Col_LO_Hm_Tropopoihshs.DisplayFormat.FormatString = "dd/MM/yyyy HH:mm:ss"

            End With

        Catch ex As Exception
            ' The message shows the method name, the error text and any inner exception.
            XtraMessageBox.Show(Me, "Μη Αναμενόμενο Σφάλμα (Fr_Arxikopoihsh_View_Main)." & vbCrLf & "Σφάλμα: " & ex.Message & " " & If(ex.InnerException IsNot Nothing, ex.InnerException.ToString, ""), "Μήνυμα Σφάλματος", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub


    ' REFRESH ΜΑΣΤΕΡ ΔΕΔΟΜΕΝΩΝ
    Private Sub BTN_Refresh_ItemClick(sender As Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles BTN_Refresh.ItemClick
        ' A refresh reruns the full query, including the current category selection.
        Fr_Run_Refresh_Query()
    End Sub

    Private Sub Fr_Run_Refresh_Query()
        ' The template keeps the [%%…%%] tokens in Query_GV_List, and each run replaces them in a
        ' copy, so the stored template is reused unchanged. [DEM_DB] stays in the text that is
        ' passed to RETURN_TABLE.
        Try
            ' SET QUERY FOR MASTER GRID
            Query_GV_List = "SELECT
                    Images.nr01                                                         AS `Κωδ.`,
                    Images.name                                                         AS `Περιγραφή`,
                    Categories.name                                                     AS `Κατηγορία`,
                    CONCAT(Images.height, 'x', Images.width)                            AS `Διαστάσεις`,
                    CAST(CONCAT(Images.remfdate, ' ', Images.remftime) AS DATETIME)     AS `Ημ. Καταχώρησης`,
					Images.remfuser												        AS `Χρήστης Καταχώρησης`,
	                CAST(CONCAT(Images.remdate, ' ', Images.remtime) AS DATETIME)       AS `Ημ. Τελευταίας Τροποποίησης`,
		            Images.remuser												        AS `Χρήστης Τελευταίας Τροποποίησης`

                FROM [DEM_DB].M0_image_gallery AS `Images`
                LEFT JOIN [DEM_DB].M0_image_gallery_categories AS `Categories` ON Images.category = Categories.nr01

                [%%WHERE%%]
                [%%HAVING%%]
                [%%GROUP%%]
                [%%ORDER%%]"

            ' QUERY WHERE FILTERS FOR MASTER GRID
            Dim TMP_Qr As String = Query_GV_List
            ' Combo_Kathgories_Filters holds a comma-separated list of category codes, and an
            ' empty value adds no WHERE clause. For example, "3,7" becomes WHERE Images.Category
            ' IN ( '3', '7'). A Nothing EditValue makes ToString throw, and the Catch below
            ' reports it.
            TMP_Qr = TMP_Qr.Replace("[%%WHERE%%]", If(Combo_Kathgories_Filters.EditValue.ToString <> "", "WHERE Images.Category IN ( " & Fr_Quote_Value_List(Combo_Kathgories_Filters.EditValue.ToString) & ")", ""))

            ' QUERY HAVING FILTERS FOR MASTER GRID
            TMP_Qr = TMP_Qr.Replace("[%%HAVING%%]", "")

            ' QUERY GROUP FILTERS FOR MASTER GRID
            TMP_Qr = TMP_Qr.Replace("[%%GROUP%%]", "")

            ' QUERY ORDER FOR MASTER GRID
            TMP_Qr = TMP_Qr.Replace("[%%ORDER%%]", "ORDER BY Images.nr01 DESC")

            ''' RETURN QUERY RESULTS IN MASTER GRID
            If TMP_DataSet.Tables.Contains("View_Main") Then TMP_DataSet.Tables.Remove("View_Main")
            TMP_DataSet.Tables.Add(Mod_SQL_Functions.RETURN_TABLE(TMP_Qr, "View_Main"))
            Grid_List.DataSource = TMP_DataSet.Tables("View_Main")

        Catch ex As Exception
            XtraMessageBox.Show(Me, "Μη Αναμενόμενο Σφάλμα (Fr_Load_SQL_Query)." & vbCrLf & "Σφάλμα: " & ex.Message & " " & If(ex.InnerException IsNot Nothing, ex.InnerException.ToString, ""), "Μήνυμα Σφάλματος", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub


    ''' <summary>
    ''' Splits on commas, trims each piece and skips blank pieces. Each remaining value is escaped
    ''' with MySqlHelper.EscapeString, wrapped in single quotes, and the values are joined with ",
    ''' ". For example, "3, ,7 " gives "'3', '7'", and an empty input gives "".
    ''' </summary>
    Private Function Fr_Quote_Value_List(ByVal Values As String) As String
        Dim Items As New List(Of String)
        For Each Item As String In Values.Split(","c)
            If Item.Trim <> "" Then Items.Add("'" & MySqlHelper.EscapeString(Item.Trim) & "'")
        Next
        Return String.Join(", ", Items)
    End Function


    ' INIT ΟΛΩΝ ΤΩΝ GRID LAYOUT
    Private Sub BTN_Restore_Layout_ItemClick(sender As Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles BTN_Restore_Layout.ItemClick
        Try
            ' The wait form opens only if it is not already visible. DoEvents lets it paint before
            ' the work starts.
            If Not SplashScreenManager1.IsSplashFormVisible Then SplashScreenManager1.ShowWaitForm()
            SplashScreenManager1.SetWaitFormDescription("Επαναφορά Layout σε εξέλιξη...")
            Application.DoEvents()

            ' Unchecking both items runs their CheckedChanged handlers, which clear the find text
            ' and column filters and hide the filter controls before the views are rebuilt.
            Chk_Show_Find.Checked = False
            Chk_Show_Row_Filters.Checked = False

            ' Every view in the collection is treated as a BandedGridView. Deleting its stored
            ' layout makes the rebuild below fall into the default-styling branch.
            For Each view As BandedGridView In Grid_List.ViewCollection
                Mod_SQL_Functions.Delete_Grid_Layout(Me.Name, view.Name)
            Next
            Fr_Arxikopoihsh_View_Main()

            ' The rebuild cleared the data source, so PerformClick triggers BTN_Refresh_ItemClick
            ' to reload the rows.
            BTN_Refresh.PerformClick()

        Catch ex As Exception
            ' The wait form is closed before the error box so that the box is not hidden behind
            ' it. The Finally block closes it on the normal path.
            If SplashScreenManager1.IsSplashFormVisible Then SplashScreenManager1.CloseWaitForm()
            XtraMessageBox.Show(Me, "Μη Αναμενόμενο Σφάλμα (BTN_Restore_Layout_ItemClick)." & vbCrLf & "Σφάλμα: " & ex.Message & " " & If(ex.InnerException IsNot Nothing, ex.InnerException.ToString, ""), "Μήνυμα Σφάλματος", MessageBoxButtons.OK, MessageBoxIcon.Error)
        Finally
            If SplashScreenManager1.IsSplashFormVisible Then SplashScreenManager1.CloseWaitForm()
        End Try
    End Sub


    ''' SHOW FIND PANEL
    Private Sub Chk_Show_Find_CheckedChanged(sender As Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles Chk_Show_Find.CheckedChanged
        Try
            ' Both views share one find panel state. Hiding the panel first clears the find text,
            ' so no hidden search keeps filtering rows.
            Select Case Chk_Show_Find.Checked
                Case True
                    GV_List.OptionsFind.AlwaysVisible = True
                    GV_Layout.OptionsFind.AlwaysVisible = True
                    Find_Type.Visibility = DevExpress.XtraBars.BarItemVisibility.Always
                Case False
                    GV_List.FindFilterText = ""
                    GV_Layout.FindFilterText = ""
                    GV_List.OptionsFind.AlwaysVisible = False
                    GV_Layout.OptionsFind.AlwaysVisible = False
                    Find_Type.Visibility = DevExpress.XtraBars.BarItemVisibility.Never
            End Select

        Catch ex As Exception
            XtraMessageBox.Show("Μη Αναμενόμενο Σφάλμα (Chk_Show_Find_CheckedChanged)." & vbCrLf & "Σφάλμα: " & ex.Message & " " & If(ex.InnerException IsNot Nothing, ex.InnerException.ToString, ""), "Μήνυμα Σφάλματος", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub


    ''' SET FIND TYPE
    Private Sub Find_Type_EditValueChanged(sender As Object, e As EventArgs) Handles Find_Type.EditValueChanged
        ' "1" filters rows to matches and "2" only highlights matches. Any other value leaves the
        ' behavior unchanged.
        Select Case Find_Type.EditValue.ToString
            Case "1"
                GV_List.OptionsFind.Behavior = FindPanelBehavior.Filter
                GV_Layout.OptionsFind.Behavior = FindPanelBehavior.Filter
            Case "2"
                GV_List.OptionsFind.Behavior = FindPanelBehavior.Search
                GV_Layout.OptionsFind.Behavior = FindPanelBehavior.Search
        End Select
    End Sub


    ''' SHOW ROW FILTERS
    Private Sub Chk_Show_Row_Filters_CheckedChanged(sender As Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles Chk_Show_Row_Filters.CheckedChanged
        Try
            ' Showing row filters also enables column filtering and the auto-filter row. Hiding
            ' them removes the column filters from both views.
            Select Case Chk_Show_Row_Filters.Checked
                Case True
                    LUE_Row_Filter.Visibility = DevExpress.XtraBars.BarItemVisibility.Always
                    Pull_Down_Menu_Filters.Visibility = DevExpress.XtraBars.BarItemVisibility.Always
                    GV_List.OptionsCustomization.AllowFilter = True
                    GV_List.OptionsView.ShowAutoFilterRow = True

                    If LUE_Row_Filter.EditValue IsNot Nothing Then
                        ' The lookup's selected key is mapped back to its row in the "Filters"
                        ' table, and that row's Filter text becomes the active filter. The "[Χωρίς
                        ' Φίλτρο]" row has an empty Filter, so choosing it clears the filter.
                        Dim FilterRow As DataRowView = CType(REP_LUE_Row_Filter.GetDataSourceRowByKeyValue(LUE_Row_Filter.EditValue), DataRowView)
                        GV_List.ActiveFilterString = FilterRow.Item("Filter").ToString
                    End If

                Case False
                    LUE_Row_Filter.Visibility = DevExpress.XtraBars.BarItemVisibility.Never
                    Pull_Down_Menu_Filters.Visibility = DevExpress.XtraBars.BarItemVisibility.Never
                    GV_List.OptionsCustomization.AllowFilter = False
                    GV_List.OptionsView.ShowAutoFilterRow = False

                    GV_List.ClearColumnsFilter()
                    GV_Layout.ClearColumnsFilter()

            End Select

        Catch ex As Exception
            XtraMessageBox.Show("Μη Αναμενόμενο Σφάλμα (Chk_Show_Row_Filters_CheckedChanged)." & vbCrLf & "Σφάλμα: " & ex.Message & " " & If(ex.InnerException IsNot Nothing, ex.InnerException.ToString, ""), "Μήνυμα Σφάλματος", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub


    ''' LOAD ROW FILTERS
    Private Sub Fr_Load_Row_Filters()
        Try
            ' The fixed first row, with key '-1' and an empty Filter, always offers a "no filter"
            ' choice. It is combined with the current user's saved filters for this form. A
            ' Nothing username is treated as "" and escaped before it is placed in the SQL.
            Dim QGroup_Filter As String = "
				SELECT
					'-1' AS `Κωδ.`,
					'[Χωρίς Φίλτρο]' AS `Όνομα Φίλτρου`,
					'' AS `Filter`
				UNION SELECT
					nr01 AS `Κωδ.`,
					name AS `Όνομα Φίλτρου`,
					Value AS `Filter`
				FROM [DEM_DB].m0_settings_layout_filters
				WHERE Type = 'Filter'
				  AND User = '" & MySqlHelper.EscapeString(If(MainForm.Username, "")) & "'
				  AND Form_Name = '" & Me.Name & "'"

            ' The old "Filters" table is replaced for the same duplicate-name reason as
            ' "View_Main".
            If TMP_DataSet.Tables.Contains("Filters") Then TMP_DataSet.Tables.Remove("Filters")
            TMP_DataSet.Tables.Add(Mod_SQL_Functions.RETURN_TABLE(QGroup_Filter, "Filters"))
            REP_LUE_Row_Filter.DisplayMember = "Όνομα Φίλτρου"
            REP_LUE_Row_Filter.ValueMember = "Κωδ."
            REP_LUE_Row_Filter.DataSource = TMP_DataSet.Tables("Filters")
            REP_LUE_Row_Filter.PopulateColumns()
            ' Column index 1 is "Όνομα Φίλτρου" in the order PopulateColumns creates, so typing in
            ' the lookup searches by filter name.
            REP_LUE_Row_Filter.AutoSearchColumnIndex = 1
            REP_LUE_Row_Filter.Columns("Κωδ.").Width = 15
            ' The Filter column is hidden but stays in the data source, because the row-filter
            ' handler reads it from the selected row.
            REP_LUE_Row_Filter.Columns("Filter").Visible = False
            ' Clearing the selection after a reload means no saved filter is applied until the
            ' user picks one.
            LUE_Row_Filter.EditValue = Nothing

        Catch ex As Exception
            XtraMessageBox.Show("Μη Αναμενόμενο Σφάλμα (Fr_Load_Row_Filters)." & vbCrLf & "Σφάλμα: " & ex.Message & " " & If(ex.InnerException IsNot Nothing, ex.InnerException.ToString, ""), "Μήνυμα Σφάλματος", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

#End Region


End Class
