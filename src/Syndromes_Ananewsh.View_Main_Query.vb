' Builds the banded grid that lists the renewals of one subscription, fills it with rows, and lets
' the user reset it to its default look. Fr_Arxikopoihsh_View_Main creates the columns and bands
' of GV_List. It then either restores a stored layout or applies default colours, widths and
' footer totals, and finally drops the profit column for users without the extra financial access.
' Fr_Load_SQL_Query fills the "View_Main" table of the shared TMP_DataSet and binds it to
' Grid_List; cells fill only when a column's FieldName equals one of the query's aliases. The
' restore button deletes the stored layouts and runs the two methods again, setup first and data
' second.
Imports DevExpress.XtraBars
Imports DevExpress.XtraGrid.Columns
Imports DevExpress.LookAndFeel
Imports System.IO
Imports DevExpress.Utils
Imports System.Windows.Forms
Imports DevExpress.XtraGrid.Views.Grid
Imports DevExpress.Utils.Drawing
Imports DevExpress.XtraGrid.Views.Base
Imports DevExpress.XtraGrid.Views.BandedGrid
Imports DevExpress.XtraEditors

Partial Public Class Syndromes_Ananewsh
    Inherits DevExpress.XtraEditors.XtraForm

    ''' <summary>
    ''' Rebuilds GV_List from nothing on every call, so it serves both the first setup and a layout
    ''' reset. Any exception ends in the error box below and leaves the view half built. That
    ''' includes a .Columns lookup that returns Nothing because its name matches no FieldName.
    ''' </summary>
    Private Sub Fr_Arxikopoihsh_View_Main()
        Try

            With GV_List
                ' Basic View Elements

                .Name = "View_Main"
                .ViewCaption = "Ανανεώσεις Συνδρομής"
                ' Clearing columns and bands first keeps a second call from adding a duplicate of
                ' every column and band.
                .Columns.Clear()
                .Bands.Clear()

                ' These flags decide what a stored layout carries, so restoring one brings back
                ' appearance, format rules and data settings such as sorting and grouping, not
                ' just column placement.
                .OptionsLayout.StoreAllOptions = True ' <-- Περίεχει αποθήκευση Ανάπτυξης Ομάδων !!!
                .OptionsLayout.Columns.StoreAppearance = True
                .OptionsLayout.StoreVisualOptions = True
                .OptionsLayout.StoreAppearance = True
                .OptionsLayout.StoreDataSettings = True
                .OptionsLayout.StoreFormatRules = True

                GV_List.Appearance.FocusedRow.ForeColor = Color.Blue

                .OptionsCustomization.AllowColumnMoving = True
                .OptionsCustomization.AllowSort = True
                .OptionsCustomization.AllowFilter = False ' Χάνει πολύ χρόνο η εύρεση των στοιχείων στο φίλτρο.
                .OptionsCustomization.AllowGroup = True

                .OptionsView.ShowButtonMode = ShowButtonModeEnum.ShowAlways
                .OptionsView.ColumnAutoWidth = False
                .OptionsView.RowAutoHeight = True
                .OptionsView.ColumnHeaderAutoHeight = DefaultBoolean.True
                ' The footer must be visible for the Count and Sum totals added in the default
                ' branch to appear.
                .OptionsView.ShowFooter = True
                .OptionsView.ShowGroupPanel = False
                .OptionsView.GroupFooterShowMode = GroupFooterShowMode.VisibleIfExpanded
                .OptionsView.AllowCellMerge = False
                .OptionsView.EnableAppearanceEvenRow = True

                ' Summary Menu (OptionsMenu)
                .OptionsMenu.ShowGroupSummaryEditorItem = False
                ' Hiding these menu items keeps users from adding or changing footer totals by
                ' hand.
                .OptionsMenu.ShowAddNewSummaryItem = DefaultBoolean.False
                .OptionsMenu.ShowSummaryItemMode = DefaultBoolean.False
                .OptionsMenu.EnableFooterMenu = False
                .OptionsMenu.ShowConditionalFormattingItem = False

                ' Find  (OptionsFind)
                .OptionsFind.ShowFindButton = True
                .OptionsFind.AllowFindPanel = True
                .OptionsFind.ShowCloseButton = True
                .OptionsFind.Behavior = DevExpress.XtraEditors.FindPanelBehavior.Search

                .OptionsBehavior.EditorShowMode = DevExpress.Utils.EditorShowMode.MouseDownFocused
                .OptionsBehavior.Editable = False
                .OptionsBehavior.ReadOnly = True

                .OptionsSelection.MultiSelect = True
                ' Cell selection lets the user mark a block of cells, and a copy then leaves out
                ' the column headers.
                .OptionsSelection.MultiSelectMode = GridMultiSelectMode.CellSelect

                ' Clipboard
                .OptionsClipboard.CopyColumnHeaders = DefaultBoolean.False
                .OptionsClipboard.PasteMode = DevExpress.Export.PasteMode.Update

                ' ==========================================================================================================================================================================================
                '  BANDED GRID COLUMNS
                ' ==========================================================================================================================================================================================

                Dim Col_Nr01 As BandedGridColumn = New BandedGridColumn() With {.FieldName = "Κωδ.", .Visible = True}
                ' Each FieldName must equal, character for character, an alias in the SELECT of
                ' Fr_Load_SQL_Query. The grid fills cells by that name, and the .Columns lookups
                ' further down use it too. A column whose name matches no alias shows empty cells.
                Dim Col_Hm_Enarksis As BandedGridColumn = New BandedGridColumn() With {.FieldName = "Ημ. Έναρξης", .Visible = True}
                Col_Hm_Enarksis.DisplayFormat.FormatType = FormatType.DateTime
                Col_Hm_Enarksis.DisplayFormat.FormatString = "dd/MM/yyyy"
                Dim Col_Hm_Lhkshs As BandedGridColumn = New BandedGridColumn() With {.FieldName = "Ημ. Λήξης", .Visible = True}
                Col_Hm_Lhkshs.DisplayFormat.FormatType = FormatType.DateTime
                Col_Hm_Lhkshs.DisplayFormat.FormatString = "dd/MM/yyyy"
                Dim Col_Typos_Ananewshs As BandedGridColumn = New BandedGridColumn() With {.FieldName = "Τύπος Ανανέωσης", .Visible = True}
                Dim Col_Xronos_Ananewshs As BandedGridColumn = New BandedGridColumn() With {.FieldName = "Χρόνος Ανανέωσης", .Visible = True}
                Dim Col_Posothta_Ananewshs As BandedGridColumn = New BandedGridColumn() With {.FieldName = "Ποσότητα", .Visible = True}
                Dim Col_Sxoliaa As BandedGridColumn = New BandedGridColumn() With {.FieldName = "Σχόλια", .Visible = True}

                Dim Col_Timh_Agoras As BandedGridColumn = New BandedGridColumn() With {.FieldName = "Τιμή Αγοράς", .Visible = True}
                Col_Timh_Agoras.DisplayFormat.FormatType = FormatType.Numeric
                ' Money columns show two decimals and a euro sign. For example, 1234.5 displays as
                ' 1,234.50 € under a culture with comma grouping and a decimal point, and with
                ' that culture's own separators otherwise.
                Col_Timh_Agoras.DisplayFormat.FormatString = "#,0.00 €"
                Dim Col_Timh_Pwlhshs As BandedGridColumn = New BandedGridColumn() With {.FieldName = "Τιμή Πώλησης", .Visible = True}
                Col_Timh_Pwlhshs.DisplayFormat.FormatType = FormatType.Numeric
                Col_Timh_Pwlhshs.DisplayFormat.FormatString = "#,0.00 €"
                Dim Col_Synolo_Agoras As BandedGridColumn = New BandedGridColumn() With {.FieldName = "Σύνολο Αγοράς", .Visible = True}
                Col_Synolo_Agoras.DisplayFormat.FormatType = FormatType.Numeric
                Col_Synolo_Agoras.DisplayFormat.FormatString = "#,0.00 €"
                Dim Col_Synolo_Pwlhshs As BandedGridColumn = New BandedGridColumn() With {.FieldName = "Σύνολο Πώλησης", .Visible = True}
                Col_Synolo_Pwlhshs.DisplayFormat.FormatType = FormatType.Numeric
                Col_Synolo_Pwlhshs.DisplayFormat.FormatString = "#,0.00 €"
                Dim Col_Synolo_Kerdous As BandedGridColumn = New BandedGridColumn() With {.FieldName = "Σύνολο Κέρδους", .Visible = True}
                Col_Synolo_Kerdous.DisplayFormat.FormatType = FormatType.Numeric
                Col_Synolo_Kerdous.DisplayFormat.FormatString = "#,0.00 €"

                Dim Col_Hm_Katax_Εndeiksis As BandedGridColumn = New BandedGridColumn() With {.FieldName = "Ημ. Καταχώρησης", .Visible = True}
                Col_Hm_Katax_Εndeiksis.DisplayFormat.FormatType = FormatType.DateTime
                Col_Hm_Katax_Εndeiksis.DisplayFormat.FormatString = "dd/MM/yyyy HH:mm:ss"
                Dim Col_Hm_Tel_Tropopoihshs As BandedGridColumn = New BandedGridColumn() With {.FieldName = "Ημ. Τελευταίας Τροποποίησης", .Visible = True}
                Col_Hm_Tel_Tropopoihshs.DisplayFormat.FormatType = FormatType.DateTime
                Col_Hm_Tel_Tropopoihshs.DisplayFormat.FormatString = "dd/MM/yyyy HH:mm:ss"

                Dim Col_Xrhsths_Katax_Εndeiksis As BandedGridColumn = New BandedGridColumn() With {.FieldName = "Χρήστης Καταχώρησης", .Visible = True}
                Dim Col_Xrhsths_Tel_Tropopoihshs As BandedGridColumn = New BandedGridColumn() With {.FieldName = "Χρήστης Τελευταίας Τροποποίησης", .Visible = True}

                ' ==========================================================================================================================================================================================
                Dim BandA As GridBand = New GridBand() With {.Caption = "Στοιχεία Ανανεώσεων Συνδρομής", .Name = "Στοιχεία Ανανεώσεων Συνδρομής", .VisibleIndex = 1}
                ' VisibleIndex orders the bands from left to right. The record band starts hidden,
                ' so its columns appear only when the user shows the band or a stored layout makes
                ' it visible.
                Dim BandB As GridBand = New GridBand() With {.Caption = "Στοιχεία Οικονομικά", .Name = "Στοιχεία Οικονομικά", .VisibleIndex = 2}
                Dim BandC As GridBand = New GridBand() With {.Caption = "Στοιχεία Εγγραφής", .Name = "Στοιχεία Εγγραφής", .VisibleIndex = 3, .Visible = False}

                BandA.ImageOptions.Image = My.Resources.monthview_16x16
                BandB.ImageOptions.Image = My.Resources.coin_add
                BandC.ImageOptions.Image = My.Resources.Record_Info_16x16

                ' Seven columns go under the subscription band, five money columns under the
                ' financial band and four audit columns under the record band.
                .Bands.AddRange(New GridBand() {BandA, BandB, BandC})
                BandA.Columns.Add(Col_Nr01)
                BandA.Columns.Add(Col_Hm_Enarksis)
                BandA.Columns.Add(Col_Hm_Lhkshs)
                BandA.Columns.Add(Col_Typos_Ananewshs)
                BandA.Columns.Add(Col_Xronos_Ananewshs)
                BandA.Columns.Add(Col_Posothta_Ananewshs)
                BandA.Columns.Add(Col_Sxoliaa)
                BandB.Columns.Add(Col_Timh_Agoras)
                BandB.Columns.Add(Col_Timh_Pwlhshs)
                BandB.Columns.Add(Col_Synolo_Agoras)
                BandB.Columns.Add(Col_Synolo_Pwlhshs)
                BandB.Columns.Add(Col_Synolo_Kerdous)
                BandC.Columns.Add(Col_Hm_Katax_Εndeiksis)
                BandC.Columns.Add(Col_Xrhsths_Katax_Εndeiksis)
                BandC.Columns.Add(Col_Hm_Tel_Tropopoihshs)
                BandC.Columns.Add(Col_Xrhsths_Tel_Tropopoihshs)

                ' ==========================================================================================================================================================================================
                '  Load Grid Layout (if exists)
                ' ==========================================================================================================================================================================================

                Dim LayoutData As Byte() = Load_Grid_Layout(Name, .Name)

                ' The lookup key is this form's Name plus the view name "View_Main". When it
                ' returns bytes, the stored layout is restored instead of the defaults. The
                ' colours, widths, alignments and footer totals of the Else branch therefore apply
                ' only when nothing is stored.
                If LayoutData IsNot Nothing Then

                    Dim stream As New MemoryStream(LayoutData)
                    .RestoreLayoutFromStream(stream)

                Else

                    ' ==========================================================================================================================================================================================
                    ' Set Bands Colors
                    ' ==========================================================================================================================================================================================

                    BandA.AppearanceHeader.BackColor = Color.Bisque
                    ' Each band gets its header colour first, because the loop below copies the
                    ' band's colour onto the header of every column in that band.
                    BandB.AppearanceHeader.BackColor = Color.LightYellow
                    BandC.AppearanceHeader.BackColor = Color.SkyBlue

                    ' Band headers become centred and bold. Column headers stay at normal weight
                    ' but take their band's colour, so each header shows which group it belongs
                    ' to.
                    For Each xBand As GridBand In .Bands
                        xBand.AppearanceHeader.TextOptions.HAlignment = HorzAlignment.Center
                        xBand.AppearanceHeader.FontStyleDelta = FontStyle.Bold
                        For Each xCol As BandedGridColumn In xBand.Columns
                            xCol.AppearanceHeader.BackColor = xBand.AppearanceHeader.BackColor
                            xCol.AppearanceHeader.TextOptions.HAlignment = HorzAlignment.Center
                        Next
                    Next

                    ' ==========================================================================================================================================================================================
                    ' Set Columns Properties
                    ' ==========================================================================================================================================================================================

                    .Columns("Κωδ.").Width = CInt(80 * MainForm.X_Ratio)
                    .Columns("Ημ. Έναρξης").Width = CInt(90 * MainForm.X_Ratio)
                    .Columns("Ημ. Λήξης").Width = CInt(90 * MainForm.X_Ratio)
                    .Columns("Τύπος Ανανέωσης").Width = CInt(90 * MainForm.X_Ratio)
                    .Columns("Χρόνος Ανανέωσης").Width = CInt(90 * MainForm.X_Ratio)
                    .Columns("Ποσότητα").Width = CInt(70 * MainForm.X_Ratio)
                    .Columns("Σχόλια").Width = CInt(300 * MainForm.X_Ratio)

                    .Columns("Ημ. Έναρξης").AppearanceCell.TextOptions.HAlignment = HorzAlignment.Center
                    .Columns("Ημ. Λήξης").AppearanceCell.TextOptions.HAlignment = HorzAlignment.Center
                    .Columns("Τύπος Ανανέωσης").AppearanceCell.TextOptions.HAlignment = HorzAlignment.Center
                    .Columns("Χρόνος Ανανέωσης").AppearanceCell.TextOptions.HAlignment = HorzAlignment.Center
                    .Columns("Ποσότητα").AppearanceCell.TextOptions.HAlignment = HorzAlignment.Center

                    .Columns("Τιμή Αγοράς").Width = CInt(100 * MainForm.X_Ratio)
                    .Columns("Τιμή Πώλησης").Width = CInt(100 * MainForm.X_Ratio)
                    .Columns("Σύνολο Αγοράς").Width = CInt(100 * MainForm.X_Ratio)
                    .Columns("Σύνολο Πώλησης").Width = CInt(100 * MainForm.X_Ratio)
                    .Columns("Σύνολο Κέρδους").Width = CInt(100 * MainForm.X_Ratio)

                    ' The audit columns get widths even though their band starts hidden, so they
                    ' open at a usable size when the band is shown.
                    .Columns("Ημ. Καταχώρησης").Width = CInt(120 * MainForm.X_Ratio)
                    .Columns("Χρήστης Καταχώρησης").Width = CInt(110 * MainForm.X_Ratio)
                    .Columns("Ημ. Τελευταίας Τροποποίησης").Width = CInt(120 * MainForm.X_Ratio)
                    .Columns("Χρήστης Τελευταίας Τροποποίησης").Width = CInt(110 * MainForm.X_Ratio)

                    .Columns("Ημ. Καταχώρησης").AppearanceCell.TextOptions.HAlignment = HorzAlignment.Center
                    .Columns("Ημ. Τελευταίας Τροποποίησης").AppearanceCell.TextOptions.HAlignment = HorzAlignment.Center

                    ' Summary
                    .Columns("Κωδ.").Summary.Add(New DevExpress.XtraGrid.GridColumnSummaryItem(DevExpress.Data.SummaryItemType.Count, "Κωδ. Εγγραφής", "# {0} # "))
                    ' Count on the code column gives the number of rows, shown as "# 7 # " for
                    ' seven rows. The three Sum totals add up the purchase, sale and profit
                    ' columns; 1234.5, for example, shows as "1,234.50 € " under comma grouping.
                    .Columns("Σύνολο Αγοράς").Summary.Add(New DevExpress.XtraGrid.GridColumnSummaryItem(DevExpress.Data.SummaryItemType.Sum, "Σύνολο Αγοράς", "{0:0,#.00} € "))
                    .Columns("Σύνολο Πώλησης").Summary.Add(New DevExpress.XtraGrid.GridColumnSummaryItem(DevExpress.Data.SummaryItemType.Sum, "Σύνολο Πώλησης", "{0:0,#.00} € "))
                    .Columns("Σύνολο Κέρδους").Summary.Add(New DevExpress.XtraGrid.GridColumnSummaryItem(DevExpress.Data.SummaryItemType.Sum, "Σύνολο Κέρδους", "{0:0,#.00} € "))


                End If


                ' ==========================================================================================================================================================================================
                ' Check User Access
                ' ==========================================================================================================================================================================================

                If Not Check_User_Access(MainForm.Username, "Συνδρομητικές Υπηρεσίες", "Προβολή Extra Οικονομικών Στοιχείων") Then

                    ' The access check runs after both branches, so a stored layout that still
                    ' holds the profit column cannot bring it back for a user without access. Only
                    ' the profit total is removed; purchase prices and totals stay visible.
                    .Columns.Remove(Col_Synolo_Kerdous)

                End If

            End With


        Catch ex As Exception
            ' A setup failure shows the message plus the full inner exception text when there is
            ' one, and the method returns without rethrowing.
            XtraMessageBox.Show("Μη Αναμενόμενο Σφάλμα (Fr_Grid_Arxikopoihsh_Analysis)." & vbCrLf & "Σφάλμα: " & ex.Message & " " & If(ex.InnerException IsNot Nothing, ex.InnerException.ToString, ""), "Μήνυμα Σφάλματος", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

    ''' <summary>
    ''' Builds the renewal query, runs it for the current ID_Syndromhs and binds the result; with no
    ''' Try here, any failure passes to the caller. Purchase figures depend on the service's
    ''' katakermatismos_enabled flag. When the flag is 0, the stored Timh_Agoras and Synolo_Agoras
    ''' are used. Otherwise the unit cost for the renewal's year comes from Times_Etous, and the
    ''' purchase total is periodos_num × posothta × kostos_tem. For example, 12 periods, quantity 2
    ''' and unit cost 1.50 give a purchase of 36.00, and a sale of 50.00 then gives a profit of
    ''' 14.00.
    ''' </summary>
    Private Sub Fr_Load_SQL_Query()

        ' ==========================================================================================================================================================================================
        ' Query
        ' ==========================================================================================================================================================================================

        Query_GV_List = "SELECT
                ananewseis.nr01                                                     AS `Κωδ.`,
                ananewseis.Hm_Ananewshs                                             AS `Ημ. Έναρξης`,
                ananewseis.Hm_Lhkshs                                                AS `Ημ. Λήξης`,
                ananewseis.Typos_Ananewshs                                          AS `Τύπος Ανανέωσης`,
                CONCAT(ananewseis.periodos_num, 'x  ', ananewseis.periodos_type)    AS `Χρόνος Ανανέωσης`,
                ananewseis.Posothta                                                 AS `Ποσότητα`,
                ananewseis.sxolia                                                   AS `Σχόλια`,

                CAST(
                IF(yphresies.katakermatismos_enabled = 0,
                    IFNULL(ananewseis.Timh_Agoras, 0),
                    IFNULL(Times_Etous.kostos_tem, 0)
                ) AS DECIMAL (7,2))                                                 AS `Τιμή Αγοράς`,
    
                CAST(ananewseis.Timh_Pwlhshs AS DECIMAL(7,2))                       AS `Τιμή Πώλησης`,

                CAST(
                IF(yphresies.katakermatismos_enabled = 0,
                    IFNULL(ananewseis.Synolo_Agoras, 0),
                    (IFNULL(ananewseis.periodos_num, 0) * IFNULL(ananewseis.posothta, 0) * IFNULL(Times_Etous.kostos_tem, 0))
                ) AS DECIMAL (7,2))                                                                                                                                         AS `Σύνολο Αγοράς`,
    
                CAST(IFNULL(ananewseis.Synolo_Pwlhshs, 0) AS DECIMAL(7,2))                                                                                                  AS `Σύνολο Πώλησης`,

                CAST(
                IF(yphresies.katakermatismos_enabled = 0,
                    (IFNULL(ananewseis.Synolo_Pwlhshs, 0) - IFNULL(ananewseis.Synolo_Agoras, 0)),
                    IFNULL(ananewseis.Synolo_Pwlhshs, 0) - (IFNULL(ananewseis.periodos_num, 0) * IFNULL(ananewseis.posothta, 0) * IFNULL(Times_Etous.kostos_tem, 0))
                    ) AS DECIMAL (7,2))                                                                                                                                     AS `Σύνολο Κέρδους`,

                CAST(CONCAT(ananewseis.remfdate, ' ', ananewseis.remftime) AS DATETIME) AS `Ημ. Καταχώρησης`,
	    		ananewseis.remfuser														AS `Χρήστης Καταχώρησης`,
	            CAST(CONCAT(ananewseis.remdate, ' ', ananewseis.remtime) AS DATETIME)	AS `Ημ. Τελευταίας Τροποποίησης`,
		        ananewseis.remuser														AS `Χρήστης Τελευταίας Τροποποίησης`

            FROM [DEM_DB].m0_syndromes_ananewseis                            AS `ananewseis`
            LEFT JOIN [DEM_DB].m0_syndromes                                  AS `syndromes`   ON ananewseis.nr01_syndromhs = syndromes.nr01
            LEFT JOIN [DEM_DB].m0_syndromes_yphresies                        AS `yphresies`   ON syndromes.nr01_yphresias  = yphresies.nr01
            LEFT JOIN [DEM_DB].m0_syndromes_eidh_katakermatismou             AS `Eidh_K`      ON Yphresies.nr01_eidous_katakermatismou = Eidh_K.nr01
            LEFT JOIN [DEM_DB].m0_syndromes_eidh_katakermatismou_times_etous AS `Times_Etous` ON Eidh_K.nr01 = Times_Etous.nr01_eidous AND Times_Etous.etos = YEAR(Ananewseis.Hm_Ananewshs)

            [%%WHERE%%]
            [%%HAVING%%]
            [%%GROUP%%]
            [%%ORDER%%]"

        ' ==========================================================================================================================================================================================

        Dim Query_Final As String = Query_GV_List
        ' The placeholders are filled by plain text replacement, and WHERE keeps only the renewals
        ' of the current subscription. Every join is a LEFT JOIN, so a renewal with no service row
        ' has a NULL flag. Since NULL = 0 is not true inside IF, the unit-cost branch runs, finds
        ' no yearly cost and yields a purchase of 0 and a profit equal to the sale total. A
        ' missing yearly cost row for that year behaves the same way.
        Query_Final = Query_Final.Replace("[%%WHERE%%]", "WHERE ananewseis.nr01_syndromhs = '" & ID_Syndromhs.ToString & "'")
        ' HAVING and GROUP stay empty because the query aggregates nothing. Each money column is
        ' cast to DECIMAL(7,2), rounding it to cents within a range ending at 99999.99.
        Query_Final = Query_Final.Replace("[%%HAVING%%]", "")
        Query_Final = Query_Final.Replace("[%%GROUP%%]", "")
        ' Rows are sorted by start date, and the renewal code breaks ties between renewals that
        ' start on the same day.
        Query_Final = Query_Final.Replace("[%%ORDER%%]", "ORDER BY ananewseis.Hm_Ananewshs, ananewseis.nr01")

        ' ==========================================================================================================================================================================================
        ' Query Results
        ' ==========================================================================================================================================================================================

        If TMP_DataSet.Tables.Contains("View_Main") Then TMP_DataSet.Tables.Remove("View_Main")

        ' The old "View_Main" table is dropped first because DataSet.Tables.Add throws when a
        ' table of that name already exists. That is the case on every reload after the first.
        TMP_DataSet.Tables.Add(RETURN_TABLE(Query_Final, "View_Main"))
        Dim dv_MV As DataView = TMP_DataSet.Tables("View_Main").DefaultView

        ' The grid is bound to the DefaultView of the newly added table, replacing any earlier
        ' source. RefreshData then makes the view reread its rows and recompute the footer totals.
        Grid_List.DataSource = dv_MV
        GV_List.RefreshData()

    End Sub

    ''' <summary>
    ''' Resets the grid to its defaults. The stored layout of every view is deleted, then setup and
    ''' data loading run again in that order. Loading must follow setup because setup clears every
    ''' column.
    ''' </summary>
    Private Sub BTN_Layout_Restore_Click(sender As Object, e As EventArgs) Handles BTN_Layout_Restore.Click
        Try


            ' The wait form opens only if it is not already showing, and DoEvents lets it paint
            ' before the slow work begins on this same thread.
            If Not SplashScreenManager1.IsSplashFormVisible Then SplashScreenManager1.ShowWaitForm()
            SplashScreenManager1.SetWaitFormDescription("Επαναφορά Layout σε εξέλιξη...")
            Application.DoEvents()

            ' Layouts are deleted for every view in the grid, not just View_Main, under the same
            ' form Name used when loading.
            For Each view As DevExpress.XtraGrid.Views.BandedGrid.BandedGridView In Grid_List.ViewCollection
                Delete_Grid_Layout(Name, view.Name)
            Next

            ' With the stored layout deleted, setup takes the Else branch with default colours,
            ' widths and totals unless Load_Grid_Layout still returns data.
            Fr_Arxikopoihsh_View_Main()
            Fr_Load_SQL_Query()

        Catch ex As Exception
            ' The wait form closes before the error box so the message is not hidden behind it.
            ' The visibility check in Finally then finds it closed and does nothing; after a
            ' successful reset, Finally is what closes it.
            If SplashScreenManager1.IsSplashFormVisible Then SplashScreenManager1.CloseWaitForm()
            XtraMessageBox.Show("Μη Αναμενόμενο Σφάλμα (BTN_Restore_Layout_ItemClick)." & vbCrLf & "Σφάλμα: " & ex.Message & " " & If(ex.InnerException IsNot Nothing, ex.InnerException.ToString, ""), "Μήνυμα Σφάλματος", MessageBoxButtons.OK, MessageBoxIcon.Error)
        Finally
            If SplashScreenManager1.IsSplashFormVisible Then SplashScreenManager1.CloseWaitForm()
        End Try
    End Sub


End Class
