' Builds and fills a two-level grid on this form: a master list of items read from i00 with lookup
' joins, and a detail list of Ειδικός Κωδικός rows read from i08.
' Fr_Grid_Arxikopoihsh_Eidikoi_Kwdikoi shapes the banded detail view, either from a layout stored
' under the form and view names or from built-in defaults. Fr_Load_SQL_Query runs both queries
' into the shared TMP_DataSet, binds the master table to Grid_List and links the two tables with a
' relation on the item code. The refresh and restore-layout buttons wrap that load in a wait form,
' and restore-layout deletes stored layouts and rebuilds the views before refreshing. The find
' checkbox and Find_Type apply the same find-panel settings to both GV_List and
' GV_Eidikoi_Kwdikoi.
Imports DevExpress.Utils
Imports DevExpress.XtraEditors
Imports DevExpress.XtraGrid
Imports DevExpress.XtraGrid.Columns
Imports DevExpress.XtraGrid.Views.BandedGrid
Imports DevExpress.XtraGrid.Views.Grid
Imports MySql.Data.MySqlClient
Imports System.ComponentModel
Imports System.IO

Partial Public Class Eidikoi_Kwdikoi_Eidwn
    Inherits DevExpress.XtraEditors.XtraForm

    ''' <summary>
    ''' Configures GV_Eidikoi_Kwdikoi from scratch, so the restore-layout handler can call it again
    ''' without leaving duplicate columns or bands. Column FieldNames must match the aliases of the
    ''' i08 query in Fr_Load_SQL_Query exactly, or the columns bind to nothing; the width and
    ''' summary lookups below also go through those FieldNames.
    ''' </summary>
    Private Sub Fr_Grid_Arxikopoihsh_Eidikoi_Kwdikoi()
        Try
            '--------------------------------------------------- Αρχικοποίηση Grid _Eidikoi_Kwdikoi -------------------------------------
            With GV_Eidikoi_Kwdikoi
                ' This Name, together with Me.Name, is the key under which the view's layout is
                ' loaded and deleted, so renaming the view leaves any stored layout unreachable.
                .Name = "View_Eidikoi_Kwdikoi"
                .ViewCaption = "Ειδικοί Κωδικοί"
                .Columns.Clear()
                .Bands.Clear()

                ' These flags decide what a saved layout carries, so a restored layout brings back
                ' appearance, visual options, summaries and format rules; this is why the defaults
                ' further down are applied only when nothing was stored.
                .OptionsLayout.StoreAllOptions = True
                .OptionsLayout.Columns.StoreAppearance = True
                .OptionsLayout.StoreVisualOptions = True
                .OptionsLayout.StoreAppearance = True

                .OptionsLayout.StoreDataSettings = True  'Βασικό για αποθήκευση όλων των ρυθμίσεων, όπως Υποσύνολα (SubTotal), Σύνολα (Total), GroupSummary κ.α.
                .OptionsLayout.StoreFormatRules = True   'Βασικό για αποθήκευση Appearance Formating (Conditional Formating)

                .Appearance.FocusedRow.ForeColor = Color.Blue

                '================================== Options MENU ==================================
                .OptionsCustomization.AllowColumnMoving = True
                .OptionsCustomization.AllowSort = True
                ' Column filtering is off, but the find panel configured below can still narrow
                ' the rows.
                .OptionsCustomization.AllowFilter = False
                .OptionsCustomization.AllowGroup = True

                .OptionsView.ShowButtonMode = DevExpress.XtraGrid.Views.Base.ShowButtonModeEnum.ShowAlways
                .OptionsView.ColumnAutoWidth = False
                .OptionsView.RowAutoHeight = True
                .OptionsView.ColumnHeaderAutoHeight = DefaultBoolean.True

                ' The footer is shown so the count summary on Κωδ. has somewhere to appear; the
                ' group panel is hidden, although grouping stays allowed from the column menu.
                .OptionsView.ShowFooter = True
                .OptionsView.ShowGroupPanel = False
                .OptionsView.GroupFooterShowMode = DevExpress.XtraGrid.Views.Grid.GroupFooterShowMode.VisibleIfExpanded
                .OptionsView.AllowCellMerge = False

                .OptionsView.EnableAppearanceEvenRow = True
                .OptionsMenu.ShowGroupSummaryEditorItem = False
                .OptionsMenu.ShowAddNewSummaryItem = DefaultBoolean.False
                .OptionsMenu.ShowSummaryItemMode = DefaultBoolean.False
                .OptionsMenu.EnableFooterMenu = False
                .OptionsMenu.ShowConditionalFormattingItem = False

                .OptionsFind.ShowFindButton = True
                .OptionsFind.AllowFindPanel = True
                .OptionsFind.ShowCloseButton = True
                ' Filter mode hides rows that do not match the find text;
                ' Find_Type_EditValueChanged can switch both views to Search, which keeps every
                ' row and only highlights matches.
                .OptionsFind.Behavior = DevExpress.XtraEditors.FindPanelBehavior.Filter

                .OptionsBehavior.EditorShowMode = EditorShowMode.MouseDownFocused
                ' With Editable off and ReadOnly on, the grid only displays query results;
                ' CellSelect multi-selection lets users mark cell ranges for copying, and headers
                ' are left out of the clipboard.
                .OptionsBehavior.Editable = False
                .OptionsBehavior.ReadOnly = True

                .OptionsSelection.MultiSelect = True
                .OptionsSelection.MultiSelectMode = GridMultiSelectMode.CellSelect

                .OptionsClipboard.CopyColumnHeaders = DefaultBoolean.False
                .OptionsClipboard.PasteMode = DevExpress.Export.PasteMode.Update

                'Δημιουργία Visible Columns-------------------------------------------------
                Dim Column_ID As New BandedGridColumn With {.FieldName = "Κωδ.", .Visible = True}
                ' Κωδ. Είδους is hidden by default but stays a grid column the layout can show;
                ' the master-detail relation uses the DataTable column of that name, not this grid
                ' column.
                Dim Column_p01 As New BandedGridColumn With {.FieldName = "Κωδ. Είδους", .Visible = False}
                Dim Column_p02 As New BandedGridColumn With {.FieldName = "Ειδικός Κωδικός", .Visible = True}

                'EGGRAFH_COLUMNS------------------------------------------------------------
                Dim Column_hm_katx As New BandedGridColumn With {.FieldName = "Ημ. Καταχώρησης", .Visible = True}
                Dim Column_user_katx As New BandedGridColumn With {.FieldName = "Χρήστης Καταχώρησης", .Visible = True}
                Dim Column_hm_teleft As New BandedGridColumn With {.FieldName = "Ημ. Τελευταίας Τροποποίησης", .Visible = True}
                Dim Column_user_teleft As New BandedGridColumn With {.FieldName = "Χρήστης Τελευταίας Τροποποίησης", .Visible = True}


                ' Both date columns come from CAST(... AS DATETIME) in the query, so a DateTime
                ' format applies, showing day/month/year with a 24-hour time and seconds.
                Column_hm_katx.DisplayFormat.FormatType = FormatType.DateTime
                Column_hm_katx.DisplayFormat.FormatString = "dd/MM/yyyy HH:mm:ss"
                Column_hm_teleft.DisplayFormat.FormatType = FormatType.DateTime
                Column_hm_teleft.DisplayFormat.FormatString = "dd/MM/yyyy HH:mm:ss"

                'Δημιουργία Band----------------------------------------------------
                Dim Band_Main As New GridBand With {.Caption = "Στοιχεία Ειδικών Κωδικών", .Name = "Στοιχεία Ειδικών Κωδικών", .VisibleIndex = 1}
                ' VisibleIndex 1 and 2 place the item-data band before the record-info band.
                Dim Band_eggrafhs As New GridBand With {.Caption = "Στοιχεία Εγγραφής", .Name = "Στοιχεία Εγγραφής", .VisibleIndex = 2, .Visible = True}

                Band_Main.ImageOptions.Image = My.Resources.barcode_16x16
                Band_eggrafhs.ImageOptions.Image = My.Resources.Record_Info_16x16

                '------------------------------------------ Add GridView To Grid--------------------------------------------
                Grid_List.ViewCollection.Add(GV_Eidikoi_Kwdikoi)

                '------------------------------------------ Add Bands To Grid--------------------------------------------
                .Bands.AddRange({Band_Main, Band_eggrafhs})

                '------------------------------------------ Add Columns To Bands--------------------------------------------
                Band_Main.Columns.Add(Column_ID)
                Band_Main.Columns.Add(Column_p01)
                Band_Main.Columns.Add(Column_p02)

                ' The four audit columns go into the second band so the default branch can colour
                ' their headers with that band's colour.
                Band_eggrafhs.Columns.Add(Column_hm_katx)
                Band_eggrafhs.Columns.Add(Column_user_katx)
                Band_eggrafhs.Columns.Add(Column_hm_teleft)
                Band_eggrafhs.Columns.Add(Column_user_teleft)

                '------------------------------------------ Load Grid Layout--------------------------------------------------------------------
                Dim MyLay1 = Load_Grid_Layout(Me.Name, GV_Eidikoi_Kwdikoi.Name)

                ' When a stored layout comes back as bytes for this form and view, it replaces
                ' every default below; without one, the Else branch sets colours, alignment,
                ' widths and the count summary.
                If Not MyLay1 Is Nothing Then
                    ' The layout is restored only after the bands and columns exist, so the saved
                    ' settings have columns to apply to.
                    Dim memoryStream As New MemoryStream(MyLay1)
                    GV_Eidikoi_Kwdikoi.RestoreLayoutFromStream(memoryStream)
                Else
                    '------------------------------------------------------------------
                    Band_Main.AppearanceHeader.BackColor = Color.Bisque
                    ' Band colours are set before the loop because the loop copies each band's
                    ' header colour into its columns.
                    Band_eggrafhs.AppearanceHeader.BackColor = Color.SkyBlue

                    ' For each band, centres and bolds the header, then gives each of its columns
                    ' the owner band's header colour and centred header text, so Κωδ. gets Bisque
                    ' and Ημ. Καταχώρησης gets SkyBlue.
                    For i = 0 To .Bands.Count - 1
                        With .Bands(i)
                            .AppearanceHeader.TextOptions.HAlignment = HorzAlignment.Center
                            .AppearanceHeader.FontStyleDelta = FontStyle.Bold
                            For i2 = 0 To .Columns.Count - 1
                                With .Columns(i2)
                                    .AppearanceHeader.BackColor = .OwnerBand.AppearanceHeader.BackColor
                                    .AppearanceHeader.TextOptions.HAlignment = HorzAlignment.Center
                                End With
                            Next
                        End With
                    Next

                    ' Widths are base values scaled by MainForm.X_Ratio; with a ratio of 1.25,
                    ' Κωδ. becomes 80 × 1.25 = 100. The string indexer finds columns by FieldName,
                    ' so these strings must match the ones created above.
                    .Columns("Κωδ.").Width = 80 * MainForm.X_Ratio
                    .Columns("Κωδ. Είδους").Width = 70 * MainForm.X_Ratio
                    .Columns("Ειδικός Κωδικός").Width = 140 * MainForm.X_Ratio

                    .Columns("Ημ. Καταχώρησης").Width = 120 * MainForm.X_Ratio
                    .Columns("Χρήστης Καταχώρησης").Width = 110 * MainForm.X_Ratio
                    .Columns("Ημ. Τελευταίας Τροποποίησης").Width = 120 * MainForm.X_Ratio
                    .Columns("Χρήστης Τελευταίας Τροποποίησης").Width = 110 * MainForm.X_Ratio

                    .Columns("Ημ. Καταχώρησης").AppearanceCell.TextOptions.HAlignment = HorzAlignment.Center
                    .Columns("Ημ. Τελευταίας Τροποποίησης").AppearanceCell.TextOptions.HAlignment = HorzAlignment.Center


                    ' Footer count of the view's rows; with 12 detail rows it reads "# 12 # ". It
                    ' is added only on the default path, since StoreDataSettings keeps summaries
                    ' inside stored layouts.
                    .Columns("Κωδ.").Summary.Add(New GridColumnSummaryItem(DevExpress.Data.SummaryItemType.Count, "Κωδ.", "# {0} # "))
                End If
            End With

        Catch ex As Exception
            ' Any failure while building the view is reported with the method name and inner
            ' exception, and the view stays as far as it got.
            XtraMessageBox.Show("Μη Αναμενόμενο Σφάλμα (Fr_Grid_Arxikopoihsh_Eidikoi_Kwdikoi)." & vbNewLine &
                                "Σφάλμα: " & ex.Message & " " & If(ex.InnerException Is Nothing, "", ex.InnerException.ToString), "Μήνυμα Σφάλματος", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

    ''' <summary>
    ''' Shows the wait form only if one is not already up, because BTN_Restore_Layout_ItemClick
    ''' triggers this handler while its own wait form is showing; this handler then reuses that form
    ''' and closes it in Finally.
    ''' </summary>
    Private Sub BTN_Refresh_ItemClick(sender As Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles BTN_Refresh.ItemClick
        Try
            If SplashScreenManager1.IsSplashFormVisible = False Then
                SplashScreenManager1.ShowWaitForm()
            End If
            SplashScreenManager1.SetWaitFormDescription("Ανανέωση λίστας σε εξέλιξη...")

            Fr_Load_SQL_Query()

        Catch ex As Exception
            If SplashScreenManager1.IsSplashFormVisible = True Then
                SplashScreenManager1.CloseWaitForm()
            End If
            ' On failure the grid is unbound so it cannot show a master list out of step with
            ' TMP_DataSet after a partial load.
            Grid_List.DataSource = Nothing
            XtraMessageBox.Show("Μη Αναμενόμενο Σφάλμα (BTN_Refresh_ItemClick)." & vbNewLine &
                                "Σφάλμα: " & ex.Message & " " & If(ex.InnerException Is Nothing, "", ex.InnerException.ToString), "Μήνυμα Σφάλματος", MessageBoxButtons.OK, MessageBoxIcon.Error)
        Finally
            ' The check guards against closing twice, because the Catch block may already have
            ' closed the wait form.
            If SplashScreenManager1.IsSplashFormVisible = True Then
                SplashScreenManager1.CloseWaitForm()
            End If
        End Try
    End Sub

    ''' <summary>
    ''' Rebuilds both tables in TMP_DataSet and the relation between them on every call. The master
    ''' query goes into View_Main, which is bound to Grid_List, and the detail query goes into
    ''' View_Eidikoi_Kwdikoi. The relation named Eidikoi_Kwdikoi then links each master row's
    ''' Κωδικός to the detail rows whose Κωδ. Είδους equals it. Exceptions are not caught here; they
    ''' reach the calling handler.
    ''' </summary>
    Private Sub Fr_Load_SQL_Query()
        '--------------------------------Απενεργοποίηση DataSet Constraints για αποφυγή SQL Errors.-----------------------------------------
        For i1 = 0 To TMP_DataSet.Tables.Count - 1
            ' Constraints left from the previous load are removed because the tables are dropped
            ' and re-added below.
            TMP_DataSet.Tables(i1).Constraints.Clear()
        Next
        ' Without this, the second refresh would fail: DataSet will not remove a table that a
        ' relation still refers to, and Relations.Add would reject the name Eidikoi_Kwdikoi as
        ' already present.
        TMP_DataSet.Relations.Clear()

        '============================================================================================================================================================================
        '                                   ΚΥΡΙΩΣ ΠΙΝΑΚΑΣ ΣΤΟΙΧΕΙΩΝ i00
        '============================================================================================================================================================================
        Query_GV_List = "SET SESSION group_concat_max_len = 1000000;
            SELECT
			    i00.nr01	                    AS `ΜΚ`,
				IF(i00.p203 = '1', '0', '1')    AS `Ενεργό`,
				CAST(i00.pno AS CHAR)			AS `Κωδικός`,
				i00.p9001						AS `Αντιστοιχία (Κωδ. Εργοστασίου)`,
				i00.name						AS `Περιγραφή`,
				i00.p9000						AS `Δεύτερη Περιγραφή`,
				i00.p01							AS `Barcode`,
				i00.p602						AS `Κωδ, Προμηθευτή`,
				a00.p19 						AS `Προμηθευτής`,
				ROUND(i00.timh1, 2)				AS `Τιμή Κόστους (Συμφωνημένη Τιμή Αγοράς)`,
				ROUND(i00.p610, 2)				AS `Τιμή Αγοράς`,
				ROUND(i00.timh4, 2)				AS `Τιμή Υπερχονδρικής`,
				ROUND(i00.timh3, 2)				AS `Τιμή Χονδρικής`,
				ROUND(i00.timh2, 2)				AS `Τιμή Λιανικής`,
				i00.fpa							AS `Κωδ. Φ.Π.Α`,
				i13.p03	/ 100					AS `Φ.Π.Α`,
				i00.ths							AS `Κωδ. Μονάδας Μέτρησης`,
				i24.p02							AS `Μονάδα Μέτρησης`,
				i00.p9901						AS `Κωδ, Ομάδας`,
				i21.p00							AS `Ομάδα`,
				i00.p9902						AS `Κωδ, Υποομάδας`,
				i22.p00							AS `Υποομάδα`,
				i00.p910						AS `Κωδ, Οικογένειας`,
				i29.p00							AS `Οικογένεια`,
				i00.p911						AS `Κωδ, Υποοικογένειας`,
				i30.p00							AS `Υποοικογένεια`,

				CAST(CONCAT(i00.remfdate, ' ', i00.remftime) AS DATETIME)   AS `Ημ. Καταχώρησης`,
				i00.remfuser												AS `Χρήστης Καταχώρησης`,
	            CAST(CONCAT(i00.remdate, ' ', i00.remtime) AS DATETIME)		AS `Ημ. Τελευταίας Τροποποίησης`,
		        i00.remuser													AS `Χρήστης Τελευταίας Τροποποίησης`
					
			FROM [PEG_DB].i00
            LEFT JOIN [PEG_DB].i13  ON i00.fpa   = i13.p01      /* Κατηγορίες ΦΠΑ */
            LEFT JOIN [PEG_DB].i24  ON i00.ths   = i24.p01      /* Μονάδες Μέτρησης */
            LEFT JOIN [PEG_DB].i21  ON i00.p9901 = i21.nr01     /* Ομάδες Ειδών */
            LEFT JOIN [PEG_DB].i22  ON i00.p9902 = i22.nr01     /* Υποομάδες Ειδών */
            LEFT JOIN [PEG_DB].i29  ON i00.p910  = i29.nr01     /* Οικογένειες Ειδών */
            LEFT JOIN [PEG_DB].i30  ON i00.p911  = i30.nr01     /* Υποοικογένειες Ειδών */
            LEFT JOIN [PEG_DB].a00  ON i00.p602  = a00.nr01     /* Προμηθευθτές */
            
            [%%WHERE%%]
            [%%HAVING%%]
            [%%GROUP%%]
            [%%ORDER%%]"

        '''--------------------------------Πραγματοποίηση Φιλτραρίσματος Γραμμών ------------------------------------------------------------
        Dim SQL_Query As String = Query_GV_List
        ' RDG_Energa selects which p203 values pass: "1" allows '0' and '1', "2" only '0', and any
        ' other value only '1'. The SELECT reports Ενεργό as '0' when p203 is '1' and as '1'
        ' otherwise, so "2" keeps rows with Ενεργό = '1' and other values keep rows with Ενεργό =
        ' '0'.
        SQL_Query = SQL_Query.Replace("[%%WHERE%%]", "WHERE i00.p203 IN (" & If(RDG_Energa.EditValue.ToString = "1", "'0', '1'",
                                                                                If(RDG_Energa.EditValue.ToString = "2", "'0'", "'1'")) & ")")
        ' Unused placeholders are replaced with nothing so they never reach the server as literal
        ' text.
        SQL_Query = SQL_Query.Replace("[%%HAVING%%]", "")
        SQL_Query = SQL_Query.Replace("[%%GROUP%%]", "")
        SQL_Query = SQL_Query.Replace("[%%ORDER%%]", "")

        'Add Table in DataSet
        If TMP_DataSet.Tables.Contains("View_Main") = True Then TMP_DataSet.Tables.Remove("View_Main")
        ' The table returned by RETURN_TABLE is later fetched by the name View_Main and used by
        ' the relation, so it must carry that name; the older copy is removed just before, so
        ' Tables.Add does not meet a duplicate name.
        TMP_DataSet.Tables.Add(RETURN_TABLE(SQL_Query, "View_Main"))

        Dim DV_List As DataView
        DV_List = TMP_DataSet.Tables("View_Main").DefaultView

        '------------------------------------------------------- ΕΙΣΑΓΩΓΗ ΔΕΔΟΜΕΝΩΝ ΣΤΟ GRID_View_Main -------------------------------------------------------
        Grid_List.DataSource = DV_List
        GV_List.RefreshData()

        '============================================================================================================================================================================
        '                                   ΚΥΡΙΩΣ ΠΙΝΑΚΑΣ ΣΤΟΙΧΕΙΩΝ i08
        '============================================================================================================================================================================
        Query_GV_Eidikoi_Kwdikoi = "SELECT
                i08.nr01                    AS `Κωδ.`,
                CAST(i08.pe01 AS CHAR)      AS `Κωδ. Είδους`,
                i08.pe02                    AS `Ειδικός Κωδικός`,

                CAST(CONCAT(i08.remfdate, ' ', i08.remftime) AS DATETIME)   AS `Ημ. Καταχώρησης`,
	    		i08.remfuser											    AS `Χρήστης Καταχώρησης`,
	            CAST(CONCAT(i08.remdate, ' ', i08.remtime) AS DATETIME)	    AS `Ημ. Τελευταίας Τροποποίησης`,
		        i08.remuser												    AS `Χρήστης Τελευταίας Τροποποίησης`

            FROM [PEG_DB].i08
            LEFT JOIN [PEG_DB].i00  ON i08.pe01 = i00.pno

            [%%WHERE%%]
            [%%HAVING%%]
            [%%GROUP%%]
            [%%ORDER%%]"

        '''--------------------------------Πραγματοποίηση Φιλτραρίσματος Γραμμών ------------------------------------------------------------
        SQL_Query = Query_GV_Eidikoi_Kwdikoi
        ' The same p203 filter as the master query is applied through the joined i00 row, so
        ' detail rows are kept only for items that are also in View_Main; rows with no i00 match
        ' have a NULL p203 and are dropped. This matters for the relation added below, whose
        ' default constraints require every Κωδ. Είδους to exist among the master Κωδικός values.
        ' Both keys are cast to CHAR in SQL because a DataRelation needs parent and child columns
        ' of the same type.
        SQL_Query = SQL_Query.Replace("[%%WHERE%%]", "WHERE i00.p203 IN (" & If(RDG_Energa.EditValue.ToString = "1", "'0', '1'",
                                                                                If(RDG_Energa.EditValue.ToString = "2", "'0'", "'1'")) & ")")
        SQL_Query = SQL_Query.Replace("[%%HAVING%%]", "")
        SQL_Query = SQL_Query.Replace("[%%GROUP%%]", "")
        SQL_Query = SQL_Query.Replace("[%%ORDER%%]", "")

        'Elegxos an yparxei hdh to View_Eidikoi_Kwdikoi Table sto DataSet kai diagrafh toy
        If TMP_DataSet.Tables.Contains("View_Eidikoi_Kwdikoi") = True Then TMP_DataSet.Tables.Remove("View_Eidikoi_Kwdikoi")

        '-----------------------------------------------------Add Table in DataSet -----------------------------------------------------------------------
        TMP_DataSet.Tables.Add(RETURN_TABLE(SQL_Query, "View_Eidikoi_Kwdikoi"))

        '============================================================================================================================================================================
        '                       ΔΗΜΙΟΥΡΓΙΑ ΣΧΕΣΗΣ ΚΑΙ MASTERDETAIL VIEW
        '============================================================================================================================================================================
        '-----------------------------------------------------ΔΗΜΙΟΥΡΓΙΑ ΣΧΕΣΗΣ -----------------------------------------------------------------------
        TMP_DataSet.Relations.Add("Eidikoi_Kwdikoi", TMP_DataSet.Tables("View_Main").Columns("Κωδικός"), TMP_DataSet.Tables("View_Eidikoi_Kwdikoi").Columns("Κωδ. Είδους"))
    End Sub

    ''' <summary>
    ''' Resets both views to their built-in defaults: it hides the find and row-filter options,
    ''' deletes the stored layout of every view in Grid_List, rebuilds the views and reloads the
    ''' data. Deleting first matters because the init methods restore a stored layout whenever one
    ''' is returned.
    ''' </summary>
    Private Sub BTN_Restore_Layout_ItemClick(sender As Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles BTN_Restore_Layout.ItemClick
        Try
            If SplashScreenManager1.IsSplashFormVisible = False Then
                SplashScreenManager1.ShowWaitForm()
            End If
            SplashScreenManager1.SetWaitFormDescription("Επαναφορά Layout σε εξέλιξη...")
            ' DoEvents lets the wait form paint before the work below occupies the UI thread.
            Application.DoEvents()

            ' Unchecking Chk_Show_Find raises its CheckedChanged handler, which clears the find
            ' text on both views and hides Find_Type before the views are rebuilt.
            Chk_Show_Find.Checked = False
            Chk_Show_Row_Filters.Checked = False

            ' The loop casts each view to BandedGridView, so every view in the collection must be
            ' banded.
            For Each View As BandedGridView In Grid_List.ViewCollection
                Delete_Grid_Layout(Me.Name, View.Name)
            Next

            Fr_Arxikopoihsh_View_Main()
            ' After both views are rebuilt, BTN_Refresh.PerformClick reruns the load through the
            ' refresh handler, which finds this wait form visible and keeps using it.
            Fr_Grid_Arxikopoihsh_Eidikoi_Kwdikoi()

            '================================= Ανανέωση Grid ===========================================================
            BTN_Refresh.PerformClick()

        Catch ex As Exception

            If SplashScreenManager1.IsSplashFormVisible = True Then
                SplashScreenManager1.CloseWaitForm()
            End If
            XtraMessageBox.Show("Μη Αναμενόμενο Σφάλμα (BTN_Restore_Layout_ItemClick)." & vbNewLine &
                                "Σφάλμα: " & ex.Message & " " & If(ex.InnerException Is Nothing, "", ex.InnerException.ToString), "Μήνυμα Σφάλματος", MessageBoxButtons.OK, MessageBoxIcon.Error)
        Finally
            ' The refresh handler normally has closed the wait form already; the check avoids a
            ' second close.
            If SplashScreenManager1.IsSplashFormVisible = True Then
                SplashScreenManager1.CloseWaitForm()
            End If
        End Try
    End Sub

    ''' <summary>
    ''' Drives both views together: when checked, the find panel stays visible and Find_Type is
    ''' shown; when unchecked, the find text is cleared and the panels and Find_Type are hidden.
    ''' </summary>
    Private Sub Chk_Show_Find_CheckedChanged(sender As Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles Chk_Show_Find.CheckedChanged
        ' EditValue is only the constant True compared against Checked, so the first Case runs
        ' when the box is checked.
        Dim EditValue As Boolean = True
        Try
            Select Case Chk_Show_Find.Checked
                Case EditValue
                    GV_List.OptionsFind.AlwaysVisible = True 'Εμφάνιση Γραμμής Αναζήτησης
                    GV_Eidikoi_Kwdikoi.OptionsFind.AlwaysVisible = True  'Εμφάνιση Γραμμής Αναζήτησης

                    Find_Type.Visibility = DevExpress.XtraBars.BarItemVisibility.Always

                ' The find text is cleared before hiding, otherwise a Filter-mode search would
                ' keep rows hidden with no visible panel to explain why.
                Case Else
                    'Κρύψιμο Γραμμής Αναζήτησης
                    GV_List.FindFilterText = ""
                    GV_List.OptionsFind.AlwaysVisible = False

                    GV_Eidikoi_Kwdikoi.FindFilterText = ""
                    GV_Eidikoi_Kwdikoi.OptionsFind.AlwaysVisible = False

                    Find_Type.Visibility = DevExpress.XtraBars.BarItemVisibility.Never
            End Select
        Catch ex As Exception
            XtraMessageBox.Show("Μη Αναμενόμενο Σφάλμα (Chk_Show_Find_CheckedChanged)." & vbNewLine &
                                "Σφάλμα: " & ex.Message & " " & If(ex.InnerException Is Nothing, "", ex.InnerException.ToString), "Μήνυμα Σφάλματος", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

    ''' <summary>
    ''' Sets the find mode of both views from Find_Type: "1" selects Filter and "2" selects Search;
    ''' any other value leaves the current mode unchanged. This overrides the Filter mode set when
    ''' the detail view is built.
    ''' </summary>
    Private Sub Find_Type_EditValueChanged(sender As Object, e As EventArgs) Handles Find_Type.EditValueChanged
        Select Case Find_Type.EditValue.ToString
            Case "1"
                GV_List.OptionsFind.Behavior = DevExpress.XtraEditors.FindPanelBehavior.Filter
                GV_Eidikoi_Kwdikoi.OptionsFind.Behavior = DevExpress.XtraEditors.FindPanelBehavior.Filter

            Case "2"
                GV_List.OptionsFind.Behavior = DevExpress.XtraEditors.FindPanelBehavior.Search
                GV_Eidikoi_Kwdikoi.OptionsFind.Behavior = DevExpress.XtraEditors.FindPanelBehavior.Search
        End Select
    End Sub

End Class
