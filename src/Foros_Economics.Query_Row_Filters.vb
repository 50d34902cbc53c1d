' Shows the movements of m0_foros_apodosh for a date range in a grid, headed by a carried-forward
' balance row, and manages this user's saved row filters and the grid layout for this form. The
' refresh button drives Fr_Load_SQL_Query, which fills the shared TMP_DataSet table "View_Main"
' and binds its view to Grid_List. Saved filters live in m0_settings_layout_filters and are loaded
' into the TMP_DataSet table "Filters" behind the LUE_Row_Filter lookup. They are applied by
' copying their stored text into GV_List.ActiveFilterString. Every save, update or delete rereads
' that table, so the lookup selection must be set again after each reload.
Imports DevExpress.Spreadsheet
Imports DevExpress.XtraEditors

Partial Public Class Foros_Economics
    Inherits DevExpress.XtraEditors.XtraForm

    ' DataSets

    ' Query Strings

#Region "FORM EVENTS"

    ''' <summary>
    ''' Shows or reuses the wait form, then reloads the grid data and the footer texts.
    ''' Fr_Load_SQL_Query handles its own exceptions and closes the wait form itself, so a failing
    ''' query shows that method's message rather than this one's. The Finally block closes the wait
    ''' form only while it is still visible, so no path closes it twice.
    ''' </summary>
    Private Sub BTN_Refresh_ItemClick(sender As Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles BTN_Refresh.ItemClick
        Try

            ' Update Waiting Form
            If Not SplashScreenManager1.IsSplashFormVisible Then SplashScreenManager1.ShowWaitForm()
            SplashScreenManager1.SetWaitFormDescription("Ανανέωση λίστας σε εξέλιξη...")

            Fr_Load_SQL_Query()

            Fr_Updates_Footer_Texts()

        Catch ex As Exception
            If SplashScreenManager1.IsSplashFormVisible Then SplashScreenManager1.CloseWaitForm()
            XtraMessageBox.Show(Me, "Μη Αναμενόμενο Σφάλμα (BTN_Refresh_ItemClick)." & vbNewLine & "Σφάλμα: " & ex.Message & " " & If(ex.InnerException IsNot Nothing, ex.InnerException.ToString(), ""), "Μήνυμα Σφάλματος", MessageBoxButtons.OK, MessageBoxIcon.Error)
        Finally
            If SplashScreenManager1.IsSplashFormVisible Then SplashScreenManager1.CloseWaitForm()
        End Try
    End Sub
    ''' <summary>
    ''' Builds the list query from a template containing [%%...%%] placeholders and substitutes the
    ''' date conditions taken from DT_Date_Apo and DT_Date_Ews. It then replaces the "View_Main"
    ''' table in TMP_DataSet with the result and binds that table's default view to the grid.
    ''' </summary>
    Private Sub Fr_Load_SQL_Query()
        Try

            '' GRID LIST

            Dim yyyy As Integer = Convert.ToDateTime(DT_Date_Apo.EditValue).ToString("yyyy")
            ' The start date is split into year, month and day as formatted strings, which Visual
            ' Basic converts implicitly to Integer, then rebuilt and moved back one day. zero_day
            ' dates the carried-forward row so that it falls before every movement in the range.
            ' For a start date on the 1st of a month, zero_day is the last day of the previous
            ' month.
            Dim MM As Integer = Convert.ToDateTime(DT_Date_Apo.EditValue).ToString("MM")
            Dim dd As Integer = Convert.ToDateTime(DT_Date_Apo.EditValue).ToString("dd")
            Dim zero_day As Date = New DateTime(yyyy, MM, dd).AddDays(-1)

            ' The first SELECT collapses every movement dated before the start into one opening
            ' row. Its balance is the total of typos '2' amounts minus the total of typos '1'
            ' amounts; for example, earlier typos '2' amounts of 100 and a typos '1' amount of 30
            ' give 70. The second SELECT returns each movement in the range as its own row. It
            ' puts the amount under Χρέωση for typos '2' or under Πίστωση for typos '1', and 0 in
            ' the running-balance column.
            Query_GV_List =
			"SET SESSION group_concat_max_len = 1000000;
				SELECT
					`Κωδ.`,
					`Ημερομηνία Κίνησης`,
					`Τύπος`,
					`Περίοδος (Από)`,
					`Περίοδος (Έως)`,
					IFNULL(`Χρέωση`, 0)								AS `Χρέωση`,
					IFNULL(`Πίστωση`, 0)							AS `Πίστωση`,
					IFNULL(`Προοδευτικό Υπόλοιπο`, 0)				AS `Προοδευτικό Υπόλοιπο`,
					`Σχόλια Κίνησης`,
					`Ημ. Καταχώρησης`,
					`Χρήστης Καταχώρησης`,
					`Ημ. Τελευταίας Τροποποίησης`,
					`Χρήστης Τελευταίας Τροποποίησης`

				FROM (

					SELECT
						0																			AS `Κωδ.`,
						CAST('" & zero_day.ToString("yyyy/MM/dd") & "' AS DATE)	AS `Ημερομηνία Κίνησης`,
						CAST('0100-01-01' AS DATE)									AS `Περίοδος (Από)`,
						CAST('0100-01-01' AS DATE)									AS `Περίοδος (Έως)`,
						'Υπόλοιπο Από Μεταφορά'										AS `Τύπος`,
						0																			AS `Χρέωση`,
	                    0																			AS `Πίστωση`,
						SUM(IF(typos='2', poso, 0)) - SUM(IF(typos='1', poso, 0))	AS `Προοδευτικό Υπόλοιπο`,
						''																			AS 'Σχόλια Κίνησης',
						CAST('0100-01-01' AS DATE)									AS `Ημ. Καταχώρησης`,
						''																			AS `Χρήστης Καταχώρησης`,
				        CAST('0100-01-01' AS DATE)								AS `Ημ. Τελευταίας Τροποποίησης`,
					    ''																			AS `Χρήστης Τελευταίας Τροποποίησης`

					FROM [DEM_DB].m0_foros_apodosh
		            [%%WHERE_1%%]
			        [%%HAVING_1%%]
				    [%%GROUP_1%%]

					UNION

					SELECT
						nr01												AS `Κωδ.`,
						CAST(hmeromhnia	AS DATETIME)						AS `Ημερομηνία Κίνησης`,
						CAST(periodos_apo	AS DATETIME)					AS `Περίοδος (Από)`,
						CAST(periodos_ews	AS DATETIME)					AS `Περίοδος (Έως)`,
						IF(typos = '1', 'Πίστωση', 'Χρέωση')				AS `Τύπος`,
						IF(typos = '2', poso, 0)							AS `Χρέωση`,
		                IF(typos = '1', poso, 0)							AS `Πίστωση`,
						0													AS `Προοδευτικό Υπόλοιπο`,
						sxolia											    AS `Σχόλια Κίνησης`,
						CAST(CONCAT(remfdate, ' ', remftime) AS DATETIME)	AS `Ημ. Καταχώρησης`,
						remfuser											AS `Χρήστης Καταχώρησης`,
				        CAST(CONCAT(remdate, ' ', remtime) AS DATETIME)		AS `Ημ. Τελευταίας Τροποποίησης`,
					    remuser												AS `Χρήστης Τελευταίας Τροποποίησης`

					FROM [DEM_DB].m0_foros_apodosh
					[%%WHERE_2%%]
					[%%HAVING_2%%]
					[%%GROUP_2%%]

					[%%ORDER%%]

				) AS table1"

            ' Works on a local string, so Query_GV_List keeps its placeholders for the next load.
            ' Every placeholder must be replaced, because any one left in place would be sent to
            ' the server as invalid SQL.
            Dim s As String = Query_GV_List

            ' The strict "<" keeps movements on the start date out of the opening balance, because
            ' the range condition includes them. The HAVING clause drops the opening row when its
            ' balance is 0. With no earlier movements, SUM yields NULL, the comparison is not
            ' true, and the row is dropped as well.
            s = s.Replace("[%%WHERE_1%%]", "WHERE hmeromhnia < '" & Convert.ToDateTime(DT_Date_Apo.EditValue).ToString("yyyy/MM/dd") & "'")
            s = s.Replace("[%%HAVING_1%%]", "HAVING `Προοδευτικό Υπόλοιπο` <> 0")
            s = s.Replace("[%%GROUP_1%%]", "")

            ' Both ends of the range are inclusive and are compared as yyyy/MM/dd text, the same
            ' format used for the opening-row cutoff.
            s = s.Replace("[%%WHERE_2%%]", "WHERE hmeromhnia >= '" & Convert.ToDateTime(DT_Date_Apo.EditValue).ToString("yyyy/MM/dd") & "' AND hmeromhnia <= '" & Convert.ToDateTime(DT_Date_Ews.EditValue).ToString("yyyy/MM/dd") & "'")
            s = s.Replace("[%%HAVING_2%%]", "")
            s = s.Replace("[%%GROUP_2%%]", "")

            ' The outer query has no ORDER BY of its own, so the order the grid shows comes from
            ' the DataView sort set below.
            s = s.Replace("[%%ORDER%%]", "ORDER BY `Ημερομηνία Κίνησης`, `Τύπος`, `Περίοδος (Από)`")

            ' DataSet.Tables.Add throws on a duplicate table name, so the previous result is
            ' removed before the new one is added.
            If TMP_DataSet.Tables.Contains("View_Main") Then TMP_DataSet.Tables.Remove("View_Main")
            TMP_DataSet.Tables.Add(RETURN_TABLE(s, "View_Main"))

            Dim DV As DataView = TMP_DataSet.Tables("View_Main").DefaultView
            DV = TMP_DataSet.Tables("View_Main").DefaultView
            ' Sorting by date first puts the carried-forward row, dated the day before the range,
            ' ahead of every movement. Rows sharing a date are then ordered by the type text and
            ' the period start.
            DV.Sort = "[Ημερομηνία Κίνησης], [Τύπος], [Περίοδος (Από)] ASC"

            Grid_List.DataSource = DV
            GV_List.RefreshData()

        Catch ex As Exception
            If SplashScreenManager1.IsSplashFormVisible Then SplashScreenManager1.CloseWaitForm()
            XtraMessageBox.Show(Me, "Μη Αναμενόμενο Σφάλμα (Fr_Load_SQL_Query)." & vbNewLine & "Σφάλμα: " & ex.Message & " " & If(ex.InnerException IsNot Nothing, ex.InnerException.ToString(), ""), "Μήνυμα Σφάλματος", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub
#End Region

#Region "LAYOUT"

    ''' <summary>
    ''' Resets the grid to its default layout. It closes the find panel and the row filters through
    ''' their checkboxes, deletes the stored layout of each view, rebuilds the main view and reloads
    ''' the data. Unchecking the checkboxes runs their CheckedChanged handlers, which clear the find
    ''' text and column filters before the layout is rebuilt. The refresh started by PerformClick
    ''' reuses the already visible wait form and closes it in its own Finally, so the Finally here
    ''' normally finds it closed.
    ''' </summary>
    Private Sub BTN_Restore_Layout_ItemClick(sender As Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles BTN_Restore_Layout.ItemClick
        Try

            ' Update Waiting Form
            If Not SplashScreenManager1.IsSplashFormVisible Then SplashScreenManager1.ShowWaitForm()
            SplashScreenManager1.SetWaitFormDescription("Επαναφορά Layout σε εξέλιξη...")

            ' Update Waiting Form
            Application.DoEvents()

            ' Close Find Panel
            Chk_Show_Find.Checked = False

            ' Close Row Filters
            Chk_Show_Row_Filters.Checked = False

            ' Clear Layouts
            For Each GV As DevExpress.XtraGrid.Views.BandedGrid.BandedGridView In Grid_List.ViewCollection
                ' The loop variable's type casts every view in ViewCollection to BandedGridView.
                ' Stored layouts are deleted by this form's name together with each view's name.
                Delete_Grid_Layout(Me.Name, GV.Name)
            Next

            ' Reload Layout
            Fr_Arxikopoihsh_View_Main()

            ' Refresh Data
            BTN_Refresh.PerformClick()

        Catch ex As Exception
            If SplashScreenManager1.IsSplashFormVisible Then SplashScreenManager1.CloseWaitForm()
            XtraMessageBox.Show(Me, "Μη Αναμενόμενο Σφάλμα (BTN_Restore_Layout_ItemClick)." & vbNewLine & "Σφάλμα: " & ex.Message & " " & If(ex.InnerException IsNot Nothing, ex.InnerException.ToString(), ""), "Μήνυμα Σφάλματος", MessageBoxButtons.OK, MessageBoxIcon.Error)
        Finally
            If SplashScreenManager1.IsSplashFormVisible Then SplashScreenManager1.CloseWaitForm()
        End Try
    End Sub

#End Region

#Region "GRIDS"

    ' MAIN GRID

    Private Sub Chk_Show_Find_CheckedChanged(sender As Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles Chk_Show_Find.CheckedChanged
        ' Toggles the find panel together with the Find_Type selector. When unchecking, the find
        ' text is cleared before the panel is hidden, so rows narrowed by that text reappear.
        Try

            Select Case Chk_Show_Find.Checked

                Case True

                    ' CHECKED

                    ' Show Find Panel
                    GV_List.OptionsFind.AlwaysVisible = True

                    ' Show Find Buttons
                    Find_Type.Visibility = DevExpress.XtraBars.BarItemVisibility.Always

                Case False

                    ' UNCHECKED

                    ' Clear Find Panel
                    GV_List.FindFilterText = ""

                    ' Hide Find Panel
                    GV_List.OptionsFind.AlwaysVisible = False

                    ' Close Find Buttons
                    Find_Type.Visibility = DevExpress.XtraBars.BarItemVisibility.Never

            End Select

        Catch ex As Exception
            XtraMessageBox.Show(Me, "Μη Αναμενόμενο Σφάλμα (Chk_Show_Find_CheckedChanged)." & vbNewLine & "Σφάλμα: " & ex.Message & " " & If(ex.InnerException IsNot Nothing, ex.InnerException.ToString(), ""), "Μήνυμα Σφάλματος", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub
    ''' <summary>
    ''' Maps the Find_Type value to the find-panel mode. "1" highlights matches while keeping all
    ''' rows, and "2" hides rows that do not match. Any other value leaves the mode unchanged.
    ''' </summary>
    Private Sub Find_Type_EditValueChanged(sender As Object, e As EventArgs) Handles Find_Type.EditValueChanged

        Dim Selected_Value As String = Find_Type.EditValue.ToString

        Select Case Selected_Value
            Case "1"
                GV_List.OptionsFind.Behavior = DevExpress.XtraEditors.FindPanelBehavior.Search
            Case "2"
                GV_List.OptionsFind.Behavior = DevExpress.XtraEditors.FindPanelBehavior.Filter
        End Select

    End Sub
    Private Sub Chk_Show_Row_Filters_CheckedChanged(sender As Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles Chk_Show_Row_Filters.CheckedChanged
        ' Shows or hides the saved-filter lookup, its menu and the grid's auto-filter row. When
        ' checked, the selected saved filter, if any, is applied again. This is needed because
        ' unchecking clears the view's filter but keeps the lookup's selection.
        Try

            Select Case Chk_Show_Row_Filters.Checked

                Case True

                    ' CHECKED

                    ' Show
                    LUE_Row_Filter.Visibility = DevExpress.XtraBars.BarItemVisibility.Always
                    Pull_Down_Menu_Filters.Visibility = DevExpress.XtraBars.BarItemVisibility.Always

                    ' Show Column Filters
                    GV_List.OptionsCustomization.AllowFilter = True
                    GV_List.OptionsView.ShowAutoFilterRow = True

                    ' Set Selected Row Filter
                    If LUE_Row_Filter.EditValue IsNot Nothing Then
                        ' The lookup's EditValue is the Κωδ. key, and its data-source row holds
                        ' the stored filter text in the hidden Filter column.
                        Dim DRV As DataRowView = REP_LUE_Row_Filter.GetDataSourceRowByKeyValue(LUE_Row_Filter.EditValue)
                        GV_List.ActiveFilterString = DRV("Filter").ToString
                    End If

                Case False

                    ' UNCHECKED

                    ' Close
                    LUE_Row_Filter.Visibility = DevExpress.XtraBars.BarItemVisibility.Never
                    Pull_Down_Menu_Filters.Visibility = DevExpress.XtraBars.BarItemVisibility.Never

                    ' Restore Column Filters
                    GV_List.OptionsCustomization.AllowFilter = False
                    GV_List.OptionsView.ShowAutoFilterRow = False
                    ' ClearColumnsFilter removes the view's active filter, whether it came from a
                    ' saved filter or from the auto-filter row.
                    GV_List.ClearColumnsFilter()

            End Select

        Catch ex As Exception
            XtraMessageBox.Show(Me, "Μη Αναμενόμενο Σφάλμα (Chk_Show_Row_Filters_CheckedChanged)." & vbNewLine & "Σφάλμα: " & ex.Message & " " & If(ex.InnerException IsNot Nothing, ex.InnerException.ToString(), ""), "Μήνυμα Σφάλματος", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub
    Private Sub Fr_Load_Row_Filters()
        ' Loads this user's saved filters for this form into the "Filters" table and rebinds the
        ' lookup editor. A fixed first row with key -1 and an empty Filter value is prepended, so
        ' choosing "[Χωρίς Φίλτρο]" applies an empty filter string and shows all rows. Setting
        ' EditValue to Nothing at the end fires LUE_Row_Filter_EditValueChanged when a filter was
        ' selected, which clears the grid's active filter. Callers that want a filter kept must
        ' select it again afterwards.
        Try

            Dim Query_Filters As String =
				"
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
				  AND User = '" & EscapeSTR(MainForm.Username) & "'
				  AND Form_Name = '" & Me.Name & "'"

            ' Load Query to Temporary DataTable
            If TMP_DataSet.Tables.Contains("Filters") Then TMP_DataSet.Tables.Remove("Filters")
            TMP_DataSet.Tables.Add(RETURN_TABLE(Query_Filters, "Filters"))

            ' Source Grid
            REP_LUE_Row_Filter.DisplayMember = "Όνομα Φίλτρου"
            REP_LUE_Row_Filter.ValueMember = "Κωδ."
            REP_LUE_Row_Filter.DataSource = TMP_DataSet.Tables("Filters")
            REP_LUE_Row_Filter.PopulateColumns()

            ' AutoSearchColumnIndex 1 points incremental search at the name column, since
            ' PopulateColumns creates the columns in query order. The Filter column can only be
            ' hidden after that call has created it.
            REP_LUE_Row_Filter.AutoSearchColumnIndex = 1
            REP_LUE_Row_Filter.Columns("Κωδ.").Width = 15

            ' Hide
            REP_LUE_Row_Filter.Columns("Filter").Visible = False

            ' Delete Edit Value
            LUE_Row_Filter.EditValue = Nothing

        Catch ex As Exception
            XtraMessageBox.Show(Me, "Μη Αναμενόμενο Σφάλμα (Fr_Load_Row_Filters)." & vbNewLine & "Σφάλμα: " & ex.Message & " " & If(ex.InnerException IsNot Nothing, ex.InnerException.ToString(), ""), "Μήνυμα Σφάλματος", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub
    Private Sub LUE_Row_Filter_EditValueChanged(sender As Object, e As EventArgs) Handles LUE_Row_Filter.EditValueChanged
        ' Nothing clears the view's filter. Otherwise the key is resolved to its data-source row
        ' and the stored text becomes ActiveFilterString. The "[Χωρίς Φίλτρο]" entry stores an
        ' empty string, which likewise leaves the view unfiltered.
        Try

            If LUE_Row_Filter.EditValue Is Nothing Then
                GV_List.ActiveFilterString = Nothing
            Else
                Dim DRV As DataRowView = REP_LUE_Row_Filter.GetDataSourceRowByKeyValue(LUE_Row_Filter.EditValue)
                GV_List.ActiveFilterString = DRV("Filter").ToString
            End If

        Catch ex As Exception
            XtraMessageBox.Show(Me, "Μη Αναμενόμενο Σφάλμα (LUE_Row_Filter_EditValueChanged)." & vbNewLine & "Σφάλμα: " & ex.Message & " " & If(ex.InnerException IsNot Nothing, ex.InnerException.ToString(), ""), "Μήνυμα Σφάλματος", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub
    Private Sub BTN_Save_Filter_ItemClick(sender As Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles BTN_Save_Filter.ItemClick
        ' Saves the view's current filter as a new named entry for this user and form. Cancelling
        ' the input box returns Nothing and saves nothing. An empty name is not Nothing, so it is
        ' saved. The name passes through String_Limit with 50, and both the name and the filter
        ' text go through EscapeSTR before insertion.
        Try

            ' Check Active Filter
            Dim Current_Filter As String = GV_List.ActiveFilterString.ToString
            If Current_Filter = "" Then
                XtraMessageBox.Show(Me, "Δεν έχετε ορίσει κανένα φίλτρο.", "Μήνυμα Σφάλματος", MessageBoxButtons.OK, MessageBoxIcon.Error)
                Exit Sub
            End If

            ' Get Filter Name
            Dim TXT_Edit As New TextEdit
            Dim args As New DevExpress.XtraEditors.XtraInputBoxArgs()
            args.Caption = "Νέο Φίλτρο"
            args.Prompt = "Όνομα Φίλτρου:"
            args.Editor = TXT_Edit
            args.DefaultButtonIndex = 0
            Dim Result As Object = DevExpress.XtraEditors.XtraInputBox.Show(args)

            ' Save Filter
            If Result IsNot Nothing Then

                ' Check Filter Name Length
                Result = String_Limit(Result.ToString, 50)

                ' After the insert, Fr_Load_Row_Filters clears the selection and the grid filter.
                ' The new row is therefore looked up in the reloaded table by its name through
                ' Newest_Filter_Row and selected again, which reapplies the just-saved filter
                ' through LUE_Row_Filter_EditValueChanged.
                DATABASE_UPDATE("INSERT INTO [DEM_DB].m0_settings_layout_filters (User, Form_Name, Type, Name, Value) VALUES (" & vbNewLine &
								"'" & EscapeSTR(MainForm.Username) & "', " & vbNewLine &
								"'" & Me.Name & "', " & vbNewLine &
								"'Filter', " & vbNewLine &
								"'" & EscapeSTR(Result.ToString) & "', " & vbNewLine &
								"'" & EscapeSTR(GV_List.ActiveFilterString) & "')")

                ' Reload Filters
                Fr_Load_Row_Filters()

                ' Get New Row
                Dim DRV As DataRowView = Newest_Filter_Row(TMP_DataSet.Tables("Filters"), Result)
                ' Select Edited Row
                LUE_Row_Filter.EditValue = DRV("Κωδ.").ToString

                XtraMessageBox.Show(Me, "Το νέο φίλτρο αποθηκεύτηκε επιτυχώς.", "Μήνυμα Ενημέρωσης", MessageBoxButtons.OK, MessageBoxIcon.Information)

            End If

        Catch ex As Exception
            XtraMessageBox.Show(Me, "Μη Αναμενόμενο Σφάλμα (BTN_Save_Filter_ItemClick)." & vbNewLine & "Σφάλμα: " & ex.Message & " " & If(ex.InnerException IsNot Nothing, ex.InnerException.ToString(), ""), "Μήνυμα Σφάλματος", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub
    Private Sub BTN_Delete_Filter_ItemClick(sender As Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles BTN_Delete_Filter.ItemClick
        ' Deletes the selected saved filter after a Yes/No confirmation that shows its name. The
        ' row is removed by its nr01 key, the view's filter is cleared, and the list is reloaded,
        ' which also resets the selection to Nothing.
        Try

            ' Check if any filter is selected
            If LUE_Row_Filter.EditValue Is Nothing Then
                XtraMessageBox.Show(Me, "Δεν έχετε επιλέξει φίλτρο προς διαγραφή", "Μήνυμα Σφάλματος", MessageBoxButtons.OK, MessageBoxIcon.Error)
                Exit Sub
            End If

            ' Get Filter Name
            Dim DRV As DataRowView = REP_LUE_Row_Filter.GetDataSourceRowByKeyValue(LUE_Row_Filter.EditValue)
            Dim Filter_Name As String = DRV("Όνομα Φίλτρου").ToString

            ' Confirm Answer
            Dim Result As DialogResult = XtraMessageBox.Show(Me, "Θέλετε να διαγράψετε το φίλτρο [" & Filter_Name & "] ?", "Μήνυμα Επιβεβαίωσης", MessageBoxButtons.YesNo, MessageBoxIcon.Question)
            If Result = DialogResult.Yes Then
                DATABASE_DELETE("DELETE FROM [DEM_DB].m0_settings_layout_filters WHERE nr01 = '" & LUE_Row_Filter.EditValue.ToString & "'")
                GV_List.ClearColumnsFilter()
                Fr_Load_Row_Filters()
            End If

        Catch ex As Exception
            XtraMessageBox.Show(Me, "Μη Αναμενόμενο Σφάλμα (BTN_Delete_Filter_ItemClick)." & vbNewLine & "Σφάλμα: " & ex.Message & " " & If(ex.InnerException IsNot Nothing, ex.InnerException.ToString(), ""), "Μήνυμα Σφάλματος", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub
    Private Sub BTN_Update_Filter_ItemClick(sender As Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles BTN_Update_Filter.ItemClick
        ' Overwrites the stored text of the selected filter with the view's current
        ' ActiveFilterString, keeping the filter's name and key. The key is copied into Filter_ID
        ' before the update because reloading the list resets the selection.
        Try

            ' Check if any filter is selected
            If LUE_Row_Filter.EditValue Is Nothing Then
                XtraMessageBox.Show(Me, "Δεν έχετε επιλέξει φίλτρο.", "Μήνυμα Σφάλματος", MessageBoxButtons.OK, MessageBoxIcon.Error)
                Exit Sub
            End If

            Dim Filter_ID As String = LUE_Row_Filter.EditValue.ToString

            ' Save
            DATABASE_UPDATE("UPDATE [DEM_DB].m0_settings_layout_filters SET " & vbNewLine &
							"Value = '" & EscapeSTR(GV_List.ActiveFilterString) & "' WHERE nr01 = '" & Filter_ID & "'")

            ' Reload Filters
            Fr_Load_Row_Filters()
            ' Selecting the saved key again after the reload reapplies the updated text, now read
            ' from the reloaded table, through LUE_Row_Filter_EditValueChanged.
            LUE_Row_Filter.EditValue = Filter_ID

            XtraMessageBox.Show(Me, "Ολοκληρώθηκε η ενημέρωση του επιλεγμένου φίλτρου.", "Μήνυμα Ενημέρωσης", MessageBoxButtons.OK, MessageBoxIcon.Information)

        Catch ex As Exception
            XtraMessageBox.Show(Me, "Μη Αναμενόμενο Σφάλμα (BTN_Update_Filter_ItemClick)." & vbNewLine & "Σφάλμα: " & ex.Message & " " & If(ex.InnerException IsNot Nothing, ex.InnerException.ToString(), ""), "Μήνυμα Σφάλματος", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

#End Region

End Class
