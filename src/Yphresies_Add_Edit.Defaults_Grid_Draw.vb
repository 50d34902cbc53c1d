' Sets up and refreshes the data behind this form's lookups and its main banded grid, and
' customises how that grid paints and reacts. Fr_Load_Defaults prepares the editors and calls
' Fr_Refresh_List_Eidwn. Fr_Run_Refresh_Query fills the main grid from a MySQL query template,
' choosing its filters from RDG_Typos and TXT_Kwdikos. Each query result is stored as a named
' table in the shared TMP_DataSet, replacing any older table of that name, and the editors and
' grid bind to those tables. The layout restore button deletes the saved layouts, rebuilds the
' view and runs a fresh query; the other handlers only adjust the drawing, styling and menus of
' GV_List.
Imports DevExpress.Utils.Drawing
Imports DevExpress.Utils.Menu
Imports DevExpress.XtraEditors
Imports DevExpress.XtraEditors.Repository
Imports DevExpress.XtraGrid.Views.BandedGrid
Imports DevExpress.XtraGrid.Views.Grid
Imports MySql.Data.MySqlClient


Partial Public Class Yphresies_Add_Edit
    Inherits DevExpress.XtraEditors.XtraForm

    ''' <summary>
    ''' Both footer draw handlers use this font on every paint, so a single bold Tahoma 10 instance
    ''' is built once for the class instead of one per cell.
    ''' </summary>
    Private Shared ReadOnly Footer_Font As New Font("Tahoma", 10, FontStyle.Bold)

#Region "Load Default Values"
    ''' <summary>
    ''' Prepares the grid checkbox images, the three period choices, the product lookup (through
    ''' Fr_Refresh_List_Eidwn) and the lookup of Katakermatismou kinds; any exception stops the
    ''' remaining steps and is shown in a message box naming this routine.
    ''' </summary>
    Private Sub Fr_Load_Defaults()
        Try
            ' Checkbox Grid Icons
            Col_Grid_Image_Checkbox.ImageOptions.ImageChecked = My.Resources.apply_16x16
            Col_Grid_Image_Checkbox.ImageOptions.ImageUnchecked = My.Resources.cancel_16x16
            ' The checked, unchecked and grayed states each get their own 16x16 resource image.
            Col_Grid_Image_Checkbox.ImageOptions.ImageGrayed = My.Resources.question_16x16
            Col_Grid_Image_Checkbox.CheckBoxOptions.Style = CType(3, DevExpress.XtraEditors.Controls.CheckBoxStyle)

            ' Add the repository items
            Grid_List.RepositoryItems.Add(Col_Grid_Image_Checkbox)

            ' Add Items To Timer Combobox
            COMBO_Periodikothta.Properties.Items.Add("Έτη")
            COMBO_Periodikothta.Properties.Items.Add("Μήνες")
            COMBO_Periodikothta.Properties.Items.Add("Ημέρες")


            ' Reload List Of Items To Lookup Edit For The Main Grid
            Fr_Refresh_List_Eidwn()

            ' View Grid Kathgoriwn
            Dim QUERY_GRID_Kathgories As String = "SELECT
                    nr01                                AS `Κωδικός`,
                    IF(enabled = False, 'Όχι', 'Ναι')   AS `Ενεργό`,
					perigrafh                           AS `Περιγραφή`
                FROM [DEM_DB].m0_syndromes_eidh_katakermatismou
                ORDER BY perigrafh"
            ' DataSet.Tables.Add throws on a second table with the same name, so the old copy is
            ' removed before the fresh result is added; Lista_eidwn and View_Main are replaced the
            ' same way.
            If TMP_DataSet.Tables.Contains("Lista_eidwn_katakermatismou") Then
                TMP_DataSet.Tables.Remove("Lista_eidwn_katakermatismou")
            End If
            TMP_DataSet.Tables.Add(RETURN_TABLE(QUERY_GRID_Kathgories, "Lista_eidwn_katakermatismou"))

            ' Users see and search by Περιγραφή, while the lookup's stored edit value is the
            ' Κωδικός (nr01) column.
            LUE_Eidh_Katakermatismou.Properties.DisplayMember = "Περιγραφή"
            LUE_Eidh_Katakermatismou.Properties.ValueMember = "Κωδικός"
            LUE_Eidh_Katakermatismou.Properties.DataSource = TMP_DataSet.Tables("Lista_eidwn_katakermatismou")
            ' PopulateColumns creates one lookup column per table column in SELECT order, so
            ' indexes 0, 1 and 2 below map to Κωδικός, Ενεργό and Περιγραφή.
            LUE_Eidh_Katakermatismou.Properties.PopulateColumns()


            ' Reset Column Size
            LUE_Eidh_Katakermatismou.Properties.Columns(0).Width = 40
            LUE_Eidh_Katakermatismou.Properties.Columns(1).Width = 40
            ' These widths are fixed pixel values, unlike the ERP lookup's widths, which are
            ' scaled by X_Ratio.
            LUE_Eidh_Katakermatismou.Properties.Columns(2).Width = 200

            '' Change Popup Menu Size
            LUE_Eidh_Katakermatismou.Properties.PopupFormMinSize = New Size(400, 250)

        Catch ex As Exception
            ' When there is an inner exception, its full text is appended after the message so
            ' that driver errors appear as well.
            XtraMessageBox.Show(Me, "Μη Αναμενόμενο Σφάλμα (Fr_Load_Default_Values)." &
                                vbCrLf & "Σφάλμα: " & ex.Message & " " &
                                If(ex.InnerException IsNot Nothing, ex.InnerException.ToString, ""),
                                "Μήνυμα Σφάλματος", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

    ''' <summary>
    ''' Reloads the ERP product list into LUE_Eidh_ERP; each call replaces the Lista_eidwn table and
    ''' rebinds the lookup, so the list follows the current state of CHK_Mono_Energa.
    ''' </summary>
    Private Sub Fr_Refresh_List_Eidwn()
        Try

            ' Lookup Edit Query - Eidh - nr01_eidh_erp
            Dim QUERY_Filter_Eidh_Proionta As String = "SELECT
                    nr01                            AS `ΜΚ`,
                    pno                             AS `Κωδικός`,    
                    IF(p203 = True, 'Όχι', 'Ναι')   AS `Ενεργό`,
					name                            AS `Περιγραφή`,
                    CAST(timh1 AS DECIMAL(7,2))     AS `Τιμή Αγοράς`,
                    CAST(timh3 AS DECIMAL(7,2))     AS `Τιμή Πώλησης`
                FROM [PEG_DB].i00
                [%%Mono_Energa%%]
                ORDER BY name"
            ' The placeholder becomes WHERE p203 = False when CHK_Mono_Energa is checked and is
            ' removed otherwise; the rows kept are exactly those showing 'Ναι' in Ενεργό, because
            ' that column reads 'Όχι' only when p203 is true.
            QUERY_Filter_Eidh_Proionta = QUERY_Filter_Eidh_Proionta.Replace("[%%Mono_Energa%%]", If(CHK_Mono_Energa.Checked = True, "WHERE p203 = False", ""))
            If TMP_DataSet.Tables.Contains("Lista_eidwn") Then
                TMP_DataSet.Tables.Remove("Lista_eidwn")
            End If
            TMP_DataSet.Tables.Add(RETURN_TABLE(QUERY_Filter_Eidh_Proionta, "Lista_eidwn"))

            LUE_Eidh_ERP.Properties.DisplayMember = "Περιγραφή"
            ' The stored edit value is ΜΚ (nr01), while the shown text is Περιγραφή.
            LUE_Eidh_ERP.Properties.ValueMember = "ΜΚ"
            LUE_Eidh_ERP.Properties.DataSource = TMP_DataSet.Tables("Lista_eidwn")
            LUE_Eidh_ERP.Properties.PopulateColumns()

            ' Reset Column Size 
            If Not Me.IsHandleCreated Then Exit Sub
            ' If the form has no window handle yet, the routine returns before this point, so the
            ' data is bound but the column widths and popup size keep their defaults. Widths scale
            ' by X_Ratio: with 1.5 the first column is CInt(30 * 1.5) = 45, and because CInt
            ' rounds halves to even, 250 * 1.25 = 312.5 becomes 312.
            LUE_Eidh_ERP.Properties.Columns(0).Width = CInt(30 * My.Forms.MainForm.X_Ratio)
            LUE_Eidh_ERP.Properties.Columns(1).Width = CInt(50 * My.Forms.MainForm.X_Ratio)
            LUE_Eidh_ERP.Properties.Columns(2).Width = CInt(40 * My.Forms.MainForm.X_Ratio)
            LUE_Eidh_ERP.Properties.Columns(3).Width = CInt(250 * My.Forms.MainForm.X_Ratio)
            LUE_Eidh_ERP.Properties.Columns(4).Width = CInt(60 * My.Forms.MainForm.X_Ratio)
            ' Indexes 0 to 5 follow the six SELECT columns ΜΚ, Κωδικός, Ενεργό, Περιγραφή, Τιμή
            ' Αγοράς and Τιμή Πώλησης, so adding or reordering a selected column shifts which
            ' column gets which width.
            LUE_Eidh_ERP.Properties.Columns(5).Width = CInt(60 * My.Forms.MainForm.X_Ratio)

            ' Change Popup Menu Size
            LUE_Eidh_ERP.Properties.PopupFormMinSize = New Size(CInt(700 * My.Forms.MainForm.X_Ratio), 250)

        Catch ex As Exception
            XtraMessageBox.Show(Me, "Μη Αναμενόμενο Σφάλμα (Fr_Refresh_List_Eidwn)." &
                                vbCrLf & "Σφάλμα: " & ex.Message & " " &
                                If(ex.InnerException IsNot Nothing, ex.InnerException.ToString, ""),
                                "Μήνυμα Σφάλματος", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub
#End Region

    ''' <summary>
    ''' Builds the main subscription query from the Query_GV_List template, fills its placeholders,
    ''' runs it and binds the result to Grid_List. It has no Try block of its own, so its exceptions
    ''' reach the caller; BTN_Layout_Restore_Click catches them.
    ''' </summary>
    Private Sub Fr_Run_Refresh_Query()

        ' USE SIMPLE GROUPING INSTEAD OF GROUP BY IN SUBQUERIES 
        Query_GV_List = "SELECT
                syndromes.nr01                                                  AS `Κωδ.`,
                IF(syndromes.energh = '0', '0', '1')                            AS `Ενεργή`,
                syndromes.nr01_pelath                                           AS `Κωδ. Πελάτη`,
                IF(a01.p0400 = '0', '1', IF(a01.p0400 = '1', '0', 'Pending'))   AS `Ενεργός Πελάτης`,
                IFNULL(a01.p19, '[Δεν Βρέθηκε]')                                AS `Πελάτης`,
                CAST(syndromes.timh_agoras AS DECIMAL(7,2))                     AS `Τιμή Αγοράς`,
                CAST(syndromes.timh_pwlhshs AS DECIMAL(7,2))                    AS `Τιμή Πώλησης`,
                syndromes.sxolia                                                AS `Σχόλια`,
                CAST(MIN(ananewseis.Hm_ananewshs) AS DATE)                      AS `Ημ. 1ης Ανανέωσης`,

                yphresies.nr01                                                  AS `Κωδ. Υπηρεσίας`,
                yphresies.perigrafh                                             AS `Περιγραφή Υπηρεσίας`,

                COUNT(ananewseis.nr01)                                          AS `Σύνολο Ανανεώσεων`,

                CONCAT(
                    CAST(syndromes.timh_agoras AS DECIMAL(7,2)), ' / ', CAST(syndromes.timh_pwlhshs AS DECIMAL(7,2)),
                    ' --- Κωδ. ', LPAD(syndromes.nr01, 6, 0),
                    ' --- Πελ. ', LPAD(syndromes.nr01_pelath, 6, 0), ' / ', IFNULL(a01.p19, '[Δεν Βρέθηκε]'),
                    IF(syndromes.sxolia <> '', CONCAT(' --- Σχόλια: ', REPLACE(syndromes.sxolia, '\n', ' ')), '')
                )                                                                                                           AS `Λίστα`,

                IF(yphresies.katakermatismos_enabled = True,
                    (SELECT IFNULL(SUM(timh_agoras), 0) FROM [DEM_DB].m0_syndromes_eidh_katakermatismou_agores WHERE nr01_eidous = yphresies.nr01_eidous_katakermatismou),
                    SUM(IFNULL(ananewseis.synolo_agoras, 0))
                )                                                                                                                                                   AS `Σύνολο Αγορών`,

                SUM(IFNULL(ananewseis.synolo_pwlhshs, 0))                                                                                                           AS `Σύνολο Πωλήσεων`,

                @kerdos := IF(yphresies.katakermatismos_enabled = True,
                    (SELECT IFNULL(SUM(synolo_pwlhshs), 0) FROM [DEM_DB].m0_syndromes_ananewseis AS `sa`
					  	LEFT JOIN [DEM_DB].m0_syndromes AS `s` ON sa.nr01_Syndromhs = s.nr01
					  	LEFT JOIN [DEM_DB].m0_syndromes_yphresies   AS `sy`  ON s.nr01_yphresias = sy.nr01
                        [%%SUB_WHERE%%]) - (SELECT IFNULL(SUM(timh_agoras), 0) FROM [DEM_DB].m0_syndromes_eidh_katakermatismou_agores WHERE nr01_eidous = yphresies.nr01_eidous_katakermatismou),
                    SUM(IFNULL(ananewseis.synolo_pwlhshs, 0)) - SUM(IFNULL(ananewseis.synolo_agoras, 0))
                )                                                                                                                                                   AS `Σύνολο Κέρδους`,

                @pwlhseis_all := (SELECT IFNULL(SUM(synolo_pwlhshs), 0)
                    FROM [DEM_DB].m0_syndromes_ananewseis       AS `sa`
                    LEFT JOIN [DEM_DB].m0_syndromes             AS `s`  ON sa.nr01_Syndromhs = s.nr01
                    LEFT JOIN [DEM_DB].m0_syndromes_yphresies   AS `sy` ON s.nr01_yphresias  = sy.nr01
                    [%%SUB_WHERE_2%%])                                                                                                                              AS `Pwlhseis_All`, 

                IF(yphresies.katakermatismos_enabled = True,
                    ROUND(IFNULL(@kerdos / @pwlhseis_all, 0), 5),
                    IFNULL((SUM(IFNULL(ananewseis.synolo_pwlhshs, 0)) - SUM(IFNULL(ananewseis.synolo_agoras, 0))) / SUM(IFNULL(ananewseis.synolo_pwlhshs, 0)), 0)
                )                                                                                                                                                   AS `Ποσοστό Κέρδους`,

                CAST(CONCAT(syndromes.remfdate, ' ', syndromes.remftime) AS DATETIME)   AS `Ημ. Καταχώρησης`,
                syndromes.remfuser														AS `Χρήστης Καταχώρησης`,
                CAST(CONCAT(syndromes.remdate, ' ', syndromes.remtime) AS DATETIME)	    AS `Ημ. Τελευταίας Τροποποίησης`,
		        syndromes.remuser														AS `Χρήστης Τελευταίας Τροποποίησης`

            FROM [DEM_DB].m0_syndromes                  AS `syndromes`
            LEFT JOIN [PEG_DB].a01                                      ON Syndromes.nr01_pelath = a01.nr01
            LEFT JOIN [DEM_DB].m0_syndromes_ananewseis  AS `ananewseis` ON syndromes.nr01 = ananewseis.nr01_syndromhs
            LEFT JOIN [DEM_DB].m0_syndromes_yphresies   AS `yphresies`  ON syndromes.nr01_yphresias = yphresies.nr01

            [%%WHERE%%]
            [%%HAVING%%]
            [%%GROUPBY%%]
            [%%ORDER%%]"

        ' The template gives one row per subscription with counts, totals and a profit ratio. When
        ' the service has katakermatismos_enabled, purchases are the agores rows summed for the
        ' service's kind, and profit is all sales matched by SUB_WHERE minus that sum. The ratio
        ' is then @kerdos / @pwlhseis_all rounded to five places, using the variables set by
        ' earlier columns of the same row. Otherwise the row's own renewals are used: sales 200
        ' and purchases 150 give profit 50 and ratio 0.25. A zero sales total makes the division
        ' NULL, which IFNULL turns into 0.
        Dim QUERY As String = Query_GV_List
        ' If(..., "") turns a Nothing Text into an empty string, and EscapeString escapes quotes
        ' and backslashes, because the code is placed between single quotes in all three filters
        ' below.
        Dim Kwdikos As String = MySqlHelper.EscapeString(If(TXT_Kwdikos.Text, ""))

        ' Value 1 filters by service code and value 2 by katakermatismou kind. Each branch sets
        ' the main WHERE and both subquery WHEREs together, so the sales and purchase subtotals
        ' cover the same scope as the grid rows. For value 1, SUB_WHERE_2 matches sy.nr01, the
        ' service itself.
        Select Case RDG_Typos.EditValue.ToString
            Case "1" ' Yphresies
                QUERY = QUERY.Replace("[%%WHERE%%]", "WHERE syndromes.nr01_yphresias = '" & Kwdikos & "'")
                QUERY = QUERY.Replace("[%%SUB_WHERE%%]", "WHERE s.nr01_yphresias = '" & Kwdikos & "'")
                QUERY = QUERY.Replace("[%%SUB_WHERE_2%%]", "WHERE sy.nr01 = '" & Kwdikos & "'")
            Case "2" ' Katakermatismos
                QUERY = QUERY.Replace("[%%WHERE%%]", "WHERE yphresies.nr01_eidous_katakermatismou = '" & Kwdikos & "'")
                QUERY = QUERY.Replace("[%%SUB_WHERE%%]", "WHERE sy.nr01_eidous_katakermatismou = '" & Kwdikos & "'")
                QUERY = QUERY.Replace("[%%SUB_WHERE_2%%]", "WHERE sy.nr01_eidous_katakermatismou = '" & Kwdikos & "'")
        End Select

        ' No HAVING filter is applied, so this placeholder is simply removed.
        QUERY = QUERY.Replace("[%%HAVING%%]", "")

        ' Grouping by the renewal's subscription id makes COUNT, SUM and MIN work per
        ' subscription; the rows are then ordered by Hm_ananewshs.
        QUERY = QUERY.Replace("[%%GROUPBY%%]", "GROUP BY ananewseis.nr01_syndromhs")
        ' ORDER
        QUERY = QUERY.Replace("[%%ORDER%%]", "ORDER BY ananewseis.Hm_ananewshs")

        If TMP_DataSet.Tables.Contains("View_Main") Then
            TMP_DataSet.Tables.Remove("View_Main")
        End If
        TMP_DataSet.Tables.Add(RETURN_TABLE(QUERY, "View_Main"))
        ' The grid is rebound to the new View_Main table on every run. Its Λίστα column joins the
        ' two prices, codes padded to six digits (42 becomes 000042), the customer name or '[Δεν
        ' Βρέθηκε]', and any comments with newlines turned into spaces.
        Grid_List.DataSource = TMP_DataSet.Tables("View_Main")

    End Sub

    ''' <summary>
    ''' Clears Chk_Show_Only_Enabled, deletes the stored layout of each view in Grid_List under this
    ''' form's name, rebuilds View_Main, sets cell merging and reloads the data, all behind a wait
    ''' form.
    ''' </summary>
    Private Sub BTN_Layout_Restore_Click(sender As Object, e As EventArgs) Handles BTN_Layout_Restore.Click
        Try
            ' A wait form is shown only when none is open, which avoids a second ShowWaitForm call
            ' while one is visible.
            If Not SplashScreenManager1.IsSplashFormVisible Then SplashScreenManager1.ShowWaitForm()
            SplashScreenManager1.SetWaitFormDescription("Επαναφορά Layout σε εξέλιξη...")

            Chk_Show_Only_Enabled.Checked = False

            ' Typing the loop variable as BandedGridView casts each view in ViewCollection, so
            ' every view there must be a BandedGridView.
            For Each SingleView As BandedGridView In Grid_List.ViewCollection
                Delete_Grid_Layout(Me.Name, SingleView.Name)
            Next

            Fr_Arxikopoihsh_View_Main()

            ' Cell merging is on when CHK_Katakermatismos is checked or the type is 2 (filter by
            ' kind), and off otherwise.
            GV_List.OptionsView.AllowCellMerge = CHK_Katakermatismos.Checked Or RDG_Typos.EditValue.ToString = "2"

            Fr_Run_Refresh_Query()
        Catch ex As Exception
            ' The wait form is closed before the message box appears, so the message is not shown
            ' while it is on screen; the Finally check then finds it already closed.
            If SplashScreenManager1.IsSplashFormVisible Then SplashScreenManager1.CloseWaitForm()
            XtraMessageBox.Show("Μη Αναμενόμενο Σφάλμα (BTN_Restore_Layout_ItemClick)." &
                                    vbCrLf & "Σφάλμα: " & ex.Message & " " &
                                    If(ex.InnerException IsNot Nothing, ex.InnerException.ToString, ""),
                                    "Μήνυμα Σφάλματος", MessageBoxButtons.OK, MessageBoxIcon.Error)
        Finally
            If SplashScreenManager1.IsSplashFormVisible Then SplashScreenManager1.CloseWaitForm()
        End Try
    End Sub

    ''' <summary>
    ''' Only inside the column customization form does a band with its own header BackColor keep
    ''' that colour; AllowColoring lets the custom background replace the skin colour. Any error
    ''' during painting is ignored.
    ''' </summary>
    Private Sub GV_List_CustomDrawBandHeader(sender As Object, e As BandHeaderCustomDrawEventArgs) Handles GV_List.CustomDrawBandHeader
        Try
            If e.Info.CustomizationForm AndAlso (e.Band IsNot Nothing And e.Band.AppearanceHeader.BackColor <> Color.Empty) Then
                e.Appearance.BackColor = e.Band.AppearanceHeader.BackColor
                e.Info.AllowColoring = True
            End If
        Catch ex As Exception
        End Try

    End Sub

    ''' <summary>
    ''' Uses the same rule as the band header handler, here for the column headers listed in the
    ''' customization form.
    ''' </summary>
    Private Sub GV_List_CustomDrawColumnHeader(sender As Object, e As ColumnHeaderCustomDrawEventArgs) Handles GV_List.CustomDrawColumnHeader
        Try
            If e.Info.CustomizationForm AndAlso (e.Column IsNot Nothing And e.Column.AppearanceHeader.BackColor <> Color.Empty) Then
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
    ''' Replaces the row context menu only for right-clicks on a data cell. Other menu types, clicks
    ''' without a column and negative row handles, such as group rows, keep the default menu. The
    ''' new items are a check item bound to Copy_Headers_Enabled and two copy commands wired to
    ''' their On... handlers.
    ''' </summary>
    Private Sub GV_List_PopupMenuShowing(sender As Object, e As PopupMenuShowingEventArgs) Handles GV_List.PopupMenuShowing
        Try
            If e.MenuType <> GridMenuType.Row Then Exit Sub
            If e.HitInfo.Column Is Nothing Then Exit Sub
            If e.HitInfo.RowHandle <= -1 Then Exit Sub

            ' Clearing first leaves only the three custom items in the menu.
            e.Menu.Items.Clear()

            e.Menu.Items.Add(New DXMenuCheckItem("Ενεργοποίηση Κεφαλίδων", Copy_Headers_Enabled, My.Resources.grid_16x16, AddressOf OnHeaders_Enabled_ItemCheck))
            e.Menu.Items.Add(New DXMenuItem("Αντιγραφή", AddressOf OnCopy_PainText_ItemClick, My.Resources.copy_16x16))
            e.Menu.Items.Add(New DXMenuItem("Αντιγραφή (Formated)", AddressOf OnCopy_Formated_ItemClick, My.Resources.copy_16x16))
        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>
    ''' Recolours and retitles the column chooser each time it opens. Sender is cast to
    ''' BandedGridView and held in a GridView variable, which works because the banded view derives
    ''' from GridView.
    ''' </summary>
    Private Sub GV_List_ShowCustomizationForm(sender As Object, e As EventArgs) Handles GV_List.ShowCustomizationForm
        Dim View As GridView
        View = TryCast(sender, BandedGridView)
        View.CustomizationForm.BackColor = Color.LightYellow
        View.CustomizationForm.Text = "Διαχείριση Στηλών"
    End Sub

    ''' <summary>
    ''' Paints the view footer cells of six summary columns. Default drawing runs first; then the
    ''' whole cell is filled blue, and a rectangle inset by one pixel is refilled with the column's
    ''' header back colour, leaving a one-pixel blue frame. The text is drawn in Footer_Font inside
    ''' the inset area, and Handled stops the grid from drawing the cell again.
    ''' </summary>
    Private Sub GV_List_CustomDrawFooterCell(sender As Object, e As FooterCellCustomDrawEventArgs) Handles GV_List.CustomDrawFooterCell
        Try
            If Not e.Column.Visible Then Exit Sub

            ' Field names must match the main query's SELECT aliases exactly; hidden columns and
            ' all other fields keep the default footer.
            If Not (New String() {"Κωδ.", "Σύνολο Ανανεώσεων", "Σύνολο Αγορών", "Σύνολο Πωλήσεων", "Σύνολο Κέρδους", "Ποσοστό Κέρδους"}).Contains(e.Column.FieldName) Then Exit Sub

            Dim ViewName As String = TryCast(sender, BandedGridView).Name
            Select Case ViewName
                Case "View_Main"
                    ' For a view named View_Main the same list is checked again, so views with
                    ' other names rely on the check above alone.
                    If Not (New String() {"Κωδ.", "Σύνολο Ανανεώσεων", "Σύνολο Αγορών", "Σύνολο Πωλήσεων", "Σύνολο Κέρδους", "Ποσοστό Κέρδους"}).Contains(e.Column.FieldName) Then Exit Sub
            End Select


            e.DefaultDraw()
            Dim Rect2 As Rectangle = e.Bounds
            ' Body Color
            Rect2.Inflate(-1, -1)


            Dim DisplayFont As Font = Footer_Font
            '' Fill The Rectangle First With the Desired Color

            e.Graphics.FillRectangle(Brushes.Blue, e.Bounds)

            ' GetSolidBrush takes its brush from the paint cache, and Brushes.Blue is a shared
            ' system brush, so nothing is created here that needs disposing.
            e.Graphics.FillRectangle(e.Cache.GetSolidBrush(e.Column.AppearanceHeader.BackColor), Rect2)

            ' Draw The Text 
            e.Appearance.Font = DisplayFont
            ' The font is set on this paint's appearance object, and DrawString then uses it to
            ' draw the cell's formatted display text.
            e.Appearance.DrawString(e.Cache, e.Info.DisplayText, Rect2)

            e.Handled = True
        Catch ex As Exception
        End Try

    End Sub


    ''' <summary>
    ''' Draws the same way as the view footer handler, but for group row footers and with a red
    ''' frame instead of a blue one.
    ''' </summary>
    Private Sub GV_List_CustomDrawRowFooterCell(sender As Object, e As FooterCellCustomDrawEventArgs) Handles GV_List.CustomDrawRowFooterCell
        Try
            If Not e.Column.Visible Then Exit Sub

            If Not (New String() {"Κωδ.", "Σύνολο Ανανεώσεων", "Σύνολο Αγορών", "Σύνολο Πωλήσεων", "Σύνολο Κέρδους", "Ποσοστό Κέρδους"}).Contains(e.Column.FieldName) Then Exit Sub

            Dim ViewName As String = TryCast(sender, BandedGridView).Name
            Select Case ViewName
                Case "View_Main"
                    If Not (New String() {"Κωδ.", "Σύνολο Ανανεώσεων", "Σύνολο Αγορών", "Σύνολο Πωλήσεων", "Σύνολο Κέρδους", "Ποσοστό Κέρδους"}).Contains(e.Column.FieldName) Then Exit Sub
            End Select


            e.DefaultDraw()
            Dim Rect2 As Rectangle = e.Bounds
            ' Body Color
            Rect2.Inflate(-1, -1)


            Dim DisplayFont As Font = Footer_Font
            '' Fill The Rectangle First With the Desired Color

            e.Graphics.FillRectangle(Brushes.Red, e.Bounds)

            e.Graphics.FillRectangle(e.Cache.GetSolidBrush(e.Column.AppearanceHeader.BackColor), Rect2)

            ' Draw The Text 
            e.Appearance.Font = DisplayFont
            e.Appearance.DrawString(e.Cache, e.Info.DisplayText, Rect2)

            e.Handled = True
        Catch ex As Exception
        End Try

    End Sub


    ''' <summary>
    ''' Paints the three customer columns red for rows whose Πελάτης is '[Δεν Βρέθηκε]', the text
    ''' the query's IFNULL produces when the LEFT JOIN finds no a01 row for nr01_pelath. Negative
    ''' row handles, hidden columns and other fields are skipped.
    ''' </summary>
    Private Sub GV_List_RowCellStyle(sender As Object, e As RowCellStyleEventArgs) Handles GV_List.RowCellStyle
        Try
            If e.RowHandle < 0 Then Exit Sub
            If Not e.Column.Visible Then Exit Sub

            ' Select Only Specific Fields
            If Not (New String() {"Κωδ. Πελάτη", "Ενεργός Πελάτης", "Πελάτης"}).Contains(e.Column.FieldName) Then Exit Sub

            ' Get the list value
            Dim View As BandedGridView = TryCast(sender, BandedGridView)

            Dim ViewName As String = View.Name
            Select Case ViewName
                Case "View_Main"
                    Select Case e.Column.FieldName
                        Case "Κωδ. Πελάτη", "Ενεργός Πελάτης", "Πελάτης"
                            ' A Nothing cell value would make the ToString below fail, so such
                            ' rows are left unstyled.
                            If View.GetRowCellValue(e.RowHandle, "Πελάτης") Is Nothing Then Exit Sub
                            Select Case View.GetRowCellValue(e.RowHandle, "Πελάτης").ToString
                                Case "[Δεν Βρέθηκε]"
                                    e.Appearance.BackColor = Color.Red
                            End Select
                    End Select
            End Select
        Catch ex As Exception
        End Try
    End Sub

End Class
