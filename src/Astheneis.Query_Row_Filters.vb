' Loads a list of records with name, birth date, address and contact columns, joined to doctor,
' store, partner, city, region and country tables, into a banded grid. It also lets the user show
' a find panel, column filters and named filters saved per user and per form. The refresh button
' shows a wait form and runs Fr_Load_SQL_Query, which fills the placeholders of a SQL template
' from the RDG_Energa radio group and rebinds Grid_List to the View_Main table of TMP_DataSet.
' Saved filters are rows keyed by user, form name and type. Fr_Load_Row_Filters reloads them into
' the Filters table behind the lookup editor, and the save, update, rename and delete handlers
' each write to the database and then call it. Choosing a filter in the lookup copies its stored
' filter text into GV_List.ActiveFilterString.
Imports DevExpress.XtraBars
Imports DevExpress.XtraEditors
Imports DevExpress.XtraGrid.Views.BandedGrid

Partial Public Class Astheneis
    Inherits DevExpress.XtraEditors.XtraForm

    ''' <summary>
    ''' Reloads the grid under a wait form. Visibility is checked before showing so a wait form that
    ''' is already open is not shown a second time.
    ''' </summary>
    Private Sub BTN_Refresh_Grid_ItemClick(sender As Object, e As ItemClickEventArgs) Handles BTN_Refresh.ItemClick

        Try
            If SplashScreenManager1.IsSplashFormVisible = False Then SplashScreenManager1.ShowWaitForm()

            SplashScreenManager1.SetWaitFormDescription("Ανανέωση λίστας σε εξέλιξη...")

            ' Fr_Load_SQL_Query has its own Try block that closes the wait form and reports the
            ' error itself, so a failed query does not reach the Catch below; that Catch covers
            ' the wait form calls.
            Call Fr_Load_SQL_Query()

            If SplashScreenManager1.IsSplashFormVisible Then SplashScreenManager1.CloseWaitForm()

        Catch ex As Exception
            If SplashScreenManager1.IsSplashFormVisible Then SplashScreenManager1.CloseWaitForm()
            XtraMessageBox.Show(Me, "Μη Αναμενόμενο Σφάλμα (BTN_Refresh_ItemClick)." & vbNewLine & "Σφάλμα: " & ex.Message & " " & If(ex.InnerException IsNot Nothing, ex.InnerException.ToString(), ""), "Μήνυμα Σφάλματος", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

    ''' <summary>
    ''' Builds the list query from a template, fills its WHERE, HAVING, GROUP and ORDER
    ''' placeholders, runs it through RETURN_TABLE and binds the result as View_Main to Grid_List.
    ''' </summary>
    Private Sub Fr_Load_SQL_Query()

        ' All joins are LEFT JOINs, so a record with no doctor, store or city still appears, and
        ' IFNULL turns the missing names into empty strings. Region is joined through the city and
        ' country through the region, so a record with no city also gets empty region and country
        ' columns. The [DEM_DB] and [PEG_DB] markers are left in the text as they stand for
        ' RETURN_TABLE.
        Try
            ' Age is the number of whole years between the birth date and today.
            Query_GV_List = "SELECT" & vbNewLine &
                "                    astheneis.nr01                                                              AS `Κωδ.`," & vbNewLine &
                "                    astheneis.Epwnymo                                                           AS `Επώνυμο`," & vbNewLine &
                "                    astheneis.Onoma                                                             AS `Όνομα`," & vbNewLine &
                "                    astheneis.patrwnymo                                                         AS `Πατρώνυμο`," & vbNewLine &
                "                    astheneis.AMKA                                                              AS `ΑΜΚΑ`," & vbNewLine &
                "                    astheneis.Hm_Gennhshs                                                       AS `Ημ. Γέννησης`," & vbNewLine &
                "                    TIMESTAMPDIFF(YEAR, date(astheneis.hm_gennhshs), CURDATE())                 AS `Ηλικία`," & vbNewLine &
                "                    IFNULL(CONCAT(doctors.epwnymo, ' ', doctors.onoma), '')                     AS `Γιατρός`," & vbNewLine &
                "                    IFNULL(poleis.p02, '')                                                      AS `Πόλη`," & vbNewLine &
                "                    IFNULL(nomoi.p02, '')                                                       AS `Νομός`," & vbNewLine &
                "                    IFNULL(xwres.p02, '')                                                       AS `Χώρα`," & vbNewLine &
                "                    CONCAT(astheneis.tk, ' ', astheneis.Dieythynsh, ' ', astheneis.arithmos)    AS `Διεύθυνση`," & vbNewLine &
                "                    astheneis.email                                                             AS `Email`," & vbNewLine &
                "                    astheneis.Thl_Stathero                                                      AS `Τηλέφωνο Σταθερό`," & vbNewLine &
                "                    astheneis.Thl_Kinhto                                                        AS `Τηλέφωνο Κινητό`," & vbNewLine &
                "                    astheneis.Thl_Syggenh1                                                      AS `Τηλέφωνο Συγγενή 1`," & vbNewLine &
                "                    astheneis.Thl_Syggenh2                                                      AS `Τηλέφωνο Συγγενή 2`," & vbNewLine &
                "                    astheneis.Stoixeia_Syggenh1                                                 AS `Στοιχεία Συγγενή 1`," & vbNewLine &
                "                    astheneis.Stoixeia_Syggenh2                                                 AS `Στοιχεία Συγγενή 2`," & vbNewLine &
                "                    IFNULL(katasthmata.tit_line1, '')                                           AS `Κατάστημα Elledor`," & vbNewLine &
                "                    IFNULL(diktyo_synergatwn.p19, '')                                           AS `Δίκτυο Συνεργατών`," & vbNewLine &
                "                    IFNULL(pelaths_lianikhs.p19, '')                                            AS `Πελάτης Λιανικής ERP`," & vbNewLine &
                "                    astheneis.shmeiwseis                                                        AS `Σημειώσεις`," & vbNewLine &
                "                    IF(astheneis.enabled = '1', 'T', 'F')                                       AS `Ενεργός`," & vbNewLine & vbNewLine &
                "                    CAST(CONCAT(astheneis.remfdate, ' ', astheneis.remftime) AS DATETIME)       AS `Ημ. Καταχώρησης`," & vbNewLine &
                "                    astheneis.remfuser                                                          AS `Χρήστης Καταχώρησης`," & vbNewLine &
                "                    CAST(CONCAT(astheneis.remdate, ' ', astheneis.remtime) AS DATETIME)         AS `Ημ. Τελευταίας Τροποποίησης`," & vbNewLine &
                "                    astheneis.remuser                                                           AS `Χρήστης Τελευταίας Τροποποίησης`" & vbNewLine & vbNewLine &
                "                FROM [DEM_DB].m1_b2b_astheneis  AS `astheneis`" & vbNewLine &
                "                LEFT JOIN [DEM_DB].m1_doctors   AS `doctors`            ON astheneis.nr01_giatrou           = doctors.nr01              /* Γιατροί */" & vbNewLine &
                "                LEFT JOIN [PEG_DB].t07          AS `katasthmata`        ON astheneis.nr01_katasthmata       = katasthmata.p01           /* Καταστήματα Peg ERP */" & vbNewLine &
                "                LEFT JOIN [PEG_DB].a01          AS `diktyo_synergatwn`  ON astheneis.nr01_synergaths        = diktyo_synergatwn.nr01    /* Πελάτες Peg ERP */" & vbNewLine &
                "                LEFT JOIN [PEG_DB].a01          AS `pelaths_lianikhs`   ON astheneis.nr01_pelaths_lianikhs  = pelaths_lianikhs.nr01     /* Πελάτες Peg ERP */" & vbNewLine &
                "                LEFT JOIN [PEG_DB].d22          AS `poleis`             ON astheneis.p01_polhs              = poleis.p01                /* Πόλεις */" & vbNewLine &
                "                LEFT JOIN [PEG_DB].d27          AS `nomoi`              ON poleis.p03                       = nomoi.p01                 /* Νομοί */" & vbNewLine &
                "                LEFT JOIN [PEG_DB].d23          AS `xwres`              ON nomoi.d23                        = xwres.p01                 /* Χώρες */" & vbNewLine &
                "                [%%WHERE%%]" & vbNewLine &
                "                [%%HAVING%%]" & vbNewLine &
                "                [%%GROUP%%]" & vbNewLine &
                "                [%%ORDER%%]"

            ' The placeholders are replaced in a copy, so Query_GV_List keeps the template with
            ' its bracketed markers.
            Dim Tmp_Query_GV_List As String = Query_GV_List

            ' Radio group value "1" keeps enabled and disabled records, "2" keeps only enabled
            ' ones, and any other value, for example "3", gives WHERE astheneis.enabled IN
            ' (False). A Nothing EditValue throws here and is reported by the Catch below.
            If RDG_Energa.EditValue.ToString = "1" Then
                Tmp_Query_GV_List = Tmp_Query_GV_List.Replace("[%%WHERE%%]", "WHERE astheneis.enabled IN (False, True)")
            ElseIf RDG_Energa.EditValue.ToString = "2" Then
                Tmp_Query_GV_List = Tmp_Query_GV_List.Replace("[%%WHERE%%]", "WHERE astheneis.enabled IN (True)")
            Else
                Tmp_Query_GV_List = Tmp_Query_GV_List.Replace("[%%WHERE%%]", "WHERE astheneis.enabled IN (False)")
            End If

            ' HAVING is left empty. GROUP BY astheneis.nr01 leaves one row per code even if a join
            ' matches several rows, and DESC puts the highest code first.
            Tmp_Query_GV_List = Tmp_Query_GV_List.Replace("[%%HAVING%%]", "")
            Tmp_Query_GV_List = Tmp_Query_GV_List.Replace("[%%GROUP%%]", "GROUP BY astheneis.nr01")
            Tmp_Query_GV_List = Tmp_Query_GV_List.Replace("[%%ORDER%%]", "ORDER BY astheneis.nr01 DESC")

            ' DataSet.Tables.Add throws if a table with the same name is already there, so the
            ' previous View_Main is removed before the new one is added and rebound.
            If TMP_DataSet.Tables.Contains("View_Main") = True Then TMP_DataSet.Tables.Remove("View_Main")
            TMP_DataSet.Tables.Add(RETURN_TABLE(Tmp_Query_GV_List, "View_Main"))
            Grid_List.DataSource = TMP_DataSet.Tables("View_Main")

        Catch ex As Exception
            If SplashScreenManager1.IsSplashFormVisible Then SplashScreenManager1.CloseWaitForm()
            XtraMessageBox.Show(Me, "Μη Αναμενόμενο Σφάλμα (Fr_Load_SQL_Query)." & vbNewLine & "Σφάλμα: " & ex.Message & " " & If(ex.InnerException IsNot Nothing, ex.InnerException.ToString(), ""), "Μήνυμα Σφάλματος", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

    ''' <summary>
    ''' Restores the default layout. It turns off the find panel and column filters, deletes the
    ''' stored layout of each view in Grid_List.ViewCollection under this form's Name, rebuilds
    ''' View_Main with Fr_Arxikopoihsh_View_Main and then reloads the data.
    ''' </summary>
    Private Sub BTN_Restore_Layout_ItemClick(sender As Object, e As ItemClickEventArgs) Handles BTN_Restore_Layout.ItemClick

        Try
            If SplashScreenManager1.IsSplashFormVisible = False Then SplashScreenManager1.ShowWaitForm()

            SplashScreenManager1.SetWaitFormDescription("Επαναφορά Layout σε εξέλιξη...")
            ' Lets the wait form draw its new description before the layout work blocks the UI
            ' thread.
            Application.DoEvents()

            ' Unchecking these fires their CheckedChanged handlers, which hide the find and filter
            ' bar items and clear the find text and column filters before the layouts are deleted.
            Chk_Show_Find.Checked = False
            Chk_Show_Row_Filters.Checked = False

            For Each TMP_GridView As BandedGridView In Grid_List.ViewCollection
                Call Delete_Grid_Layout(Name, TMP_GridView.Name)
            Next

            Call Fr_Arxikopoihsh_View_Main()

            ' The wait form is closed before PerformClick so the refresh handler opens its own
            ' with its own description.
            If SplashScreenManager1.IsSplashFormVisible = True Then SplashScreenManager1.CloseWaitForm()

            BTN_Refresh.PerformClick()

        Catch ex As Exception
            If SplashScreenManager1.IsSplashFormVisible Then SplashScreenManager1.CloseWaitForm()
            XtraMessageBox.Show(Me, "Μη Αναμενόμενο Σφάλμα (BTN_Restore_Layout_ItemClick)." & vbNewLine & "Σφάλμα: " & ex.Message & " " & If(ex.InnerException IsNot Nothing, ex.InnerException.ToString(), ""), "Μήνυμα Σφάλματος", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

    ''' <summary>
    ''' Shows or hides the find panel together with the Find_Type selector.
    ''' </summary>
    Private Sub Chk_Show_Find_CheckedChanged(sender As Object, e As ItemClickEventArgs) Handles Chk_Show_Find.CheckedChanged
        Try
            Select Case Chk_Show_Find.Checked
                Case True
                    GV_List.OptionsFind.AlwaysVisible = True
                    Find_Type.Visibility = BarItemVisibility.Always
                Case False
                    ' The find text is cleared before the panel is hidden; otherwise a search in
                    ' filter mode would keep hiding rows with no visible panel to undo it.
                    GV_List.FindFilterText = ""
                    GV_List.OptionsFind.AlwaysVisible = False
                    Find_Type.Visibility = BarItemVisibility.Never
            End Select
        Catch ex As Exception
            XtraMessageBox.Show(Me, "Μη Αναμενόμενο Σφάλμα (Chk_Show_Find_CheckedChanged)." & vbNewLine & "Σφάλμα: " & ex.Message & " " & If(ex.InnerException IsNot Nothing, ex.InnerException.ToString(), ""), "Μήνυμα Σφάλματος", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

    ''' <summary>
    ''' Switches the find panel between highlighting matches ("1") and hiding non-matching rows
    ''' ("2"). Any other value leaves the behaviour unchanged.
    ''' </summary>
    Private Sub Find_Type_EditValueChanged(sender As Object, e As EventArgs) Handles Find_Type.EditValueChanged

        Select Case Find_Type.EditValue.ToString
            Case "1"
                GV_List.OptionsFind.Behavior = FindPanelBehavior.Search
            Case "2"
                GV_List.OptionsFind.Behavior = FindPanelBehavior.Filter
        End Select
    End Sub

    ''' <summary>
    ''' Shows or hides the saved-filter lookup, the filter menu and the grid's auto filter row, and
    ''' turns column filtering on or off with them.
    ''' </summary>
    Private Sub Chk_Show_Row_Filters_CheckedChanged(sender As Object, e As ItemClickEventArgs) Handles Chk_Show_Row_Filters.CheckedChanged
        Try
            Select Case Chk_Show_Row_Filters.Checked
                Case True
                    LUE_Row_Filter.Visibility = BarItemVisibility.Always
                    Pull_Down_Menu_Filters.Visibility = BarItemVisibility.Always
                    GV_List.OptionsCustomization.AllowFilter = True
                    GV_List.OptionsView.ShowAutoFilterRow = True

                    ' When the panel is shown again, the filter still selected in the lookup is
                    ' reapplied. For example, if code 12 is selected, the Filter text of row 12 in
                    ' the Filters table becomes the active filter.
                    If LUE_Row_Filter.EditValue IsNot Nothing Then
                        Dim TMP_Row As DataRowView = REP_LUE_Row_Filter.GetDataSourceRowByKeyValue(LUE_Row_Filter.EditValue)
                        GV_List.ActiveFilterString = TMP_Row("Filter").ToString
                    End If
                Case False
                    LUE_Row_Filter.Visibility = BarItemVisibility.Never
                    Pull_Down_Menu_Filters.Visibility = BarItemVisibility.Never
                    GV_List.OptionsCustomization.AllowFilter = False
                    GV_List.OptionsView.ShowAutoFilterRow = False
                    ' Hiding the panel also removes every column filter, so no rows stay hidden by
                    ' a filter the user can no longer see.
                    GV_List.ClearColumnsFilter()
            End Select
        Catch ex As Exception
            XtraMessageBox.Show(Me, "Μη Αναμενόμενο Σφάλμα (Chk_Show_Row_Filters_CheckedChanged)." & vbNewLine & "Σφάλμα: " & ex.Message & " " & If(ex.InnerException IsNot Nothing, ex.InnerException.ToString(), ""), "Μήνυμα Σφάλματος", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

    ''' <summary>
    ''' Reloads the current user's saved filters for this form into the Filters table and binds it
    ''' to the lookup.
    ''' </summary>
    Private Sub Fr_Load_Row_Filters()
        Try
            ' The first SELECT adds a fixed entry with code '-1' and an empty Filter. Choosing it
            ' sets ActiveFilterString to an empty string, which removes the filter. The update and
            ' rename handlers refuse this code.
            Dim TMP_SQL_Query_Filters As String = "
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
				  AND Form_Name = '" & Name & "'"

            ' The old Filters table is removed before the new one is added, for the same
            ' duplicate-name reason as View_Main.
            If TMP_DataSet.Tables.Contains("Filters") = True Then TMP_DataSet.Tables.Remove("Filters")
            TMP_DataSet.Tables.Add(RETURN_TABLE(TMP_SQL_Query_Filters, "Filters"))

            ' Display and value members name the query's column aliases, so the lookup shows the
            ' filter name and stores the code.
            REP_LUE_Row_Filter.DisplayMember = "Όνομα Φίλτρου"
            REP_LUE_Row_Filter.ValueMember = "Κωδ."
            REP_LUE_Row_Filter.DataSource = TMP_DataSet.Tables("Filters")

            ' PopulateColumns creates one lookup column per table column. Typing then searches the
            ' name column at index 1, the code column is kept narrow, and the raw filter text is
            ' hidden.
            REP_LUE_Row_Filter.PopulateColumns()
            REP_LUE_Row_Filter.AutoSearchColumnIndex = 1

            REP_LUE_Row_Filter.Columns("Κωδ.").Width = 15
            REP_LUE_Row_Filter.Columns("Filter").Visible = False

            ' Clearing the selection fires EditValueChanged if a filter was selected, which clears
            ' the grid filter. Callers that want a filter selected afterwards set EditValue again
            ' after this call.
            LUE_Row_Filter.EditValue = Nothing
        Catch ex As Exception
            XtraMessageBox.Show(Me, "Μη Αναμενόμενο Σφάλμα (Fr_Load_Row_Filters)." & vbNewLine & "Σφάλμα: " & ex.Message & " " & If(ex.InnerException IsNot Nothing, ex.InnerException.ToString(), ""), "Μήνυμα Σφάλματος", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

    ''' <summary>
    ''' Applies the filter chosen in the lookup. No selection removes the active filter; a selection
    ''' copies the Filter column of the matching row.
    ''' </summary>
    Private Sub LUE_Row_Filter_EditValueChanged(sender As Object, e As EventArgs) Handles LUE_Row_Filter.EditValueChanged
        Try
            If LUE_Row_Filter.EditValue Is Nothing Then
                GV_List.ActiveFilterString = Nothing
            Else
                ' GetDataSourceRowByKeyValue finds the row in the bound Filters table whose code
                ' equals the lookup's EditValue.
                Dim TMP_Row As DataRowView = REP_LUE_Row_Filter.GetDataSourceRowByKeyValue(LUE_Row_Filter.EditValue)
                GV_List.ActiveFilterString = TMP_Row("Filter").ToString
            End If
        Catch ex As Exception
            XtraMessageBox.Show(Me, "Μη Αναμενόμενο Σφάλμα (LUE_Row_Filter_EditValueChanged)." & vbNewLine & "Σφάλμα: " & ex.Message & " " & If(ex.InnerException IsNot Nothing, ex.InnerException.ToString(), ""), "Μήνυμα Σφάλματος", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

    ''' <summary>
    ''' Saves the grid's current filter under a name the user types in, then selects the new entry.
    ''' </summary>
    Private Sub BTN_Save_Filter_ItemClick(sender As Object, e As ItemClickEventArgs) Handles BTN_Save_Filter.ItemClick
        Try
            ' An empty filter is refused, since there would be nothing to store.
            If GV_List.ActiveFilterString.ToString = "" Then
                XtraMessageBox.Show(Me, "Δεν έχετε ορίσει κανένα φίλτρο.", "Μήνυμα Σφάλματος", MessageBoxButtons.OK, MessageBoxIcon.Error)
                Exit Sub
            End If

            Dim Tmp_TextBox_Filter_Name As New TextEdit

            Dim Tmp_Input_BoxArgs = New XtraInputBoxArgs()
            Tmp_Input_BoxArgs.Caption = "Νέο Φίλτρο"
            Tmp_Input_BoxArgs.Prompt = "Όνομα Φίλτρου:"
            Tmp_Input_BoxArgs.Editor = Tmp_TextBox_Filter_Name
            Tmp_Input_BoxArgs.DefaultButtonIndex = 0

            ' The input box returns Nothing when the user cancels, and then nothing is written.
            Dim TMP_Input_Box As Object = XtraInputBox.Show(Tmp_Input_BoxArgs)
            If TMP_Input_Box IsNot Nothing Then
                ' The name is passed through String_Limit with a limit of 50 before it is escaped
                ' and inserted.
                TMP_Input_Box = String_Limit(TMP_Input_Box.ToString(), 50)

                ' The row stores the user, the form's Name, the type 'Filter', the name and the
                ' filter text. Fr_Load_Row_Filters reads rows back by those same user, form and
                ' type values.
                DATABASE_UPDATE("INSERT INTO [DEM_DB].m0_settings_layout_filters (User, Form_Name, Type, Name, Value) VALUES (
'" & EscapeSTR(MainForm.Username) & "', 
'" & Name & "', 
'Filter', 
'" & EscapeSTR(TMP_Input_Box.ToString) & "', 
'" & EscapeSTR(GV_List.ActiveFilterString) & "')")

                ' The new row's code is generated by the database, so the list is reloaded and the
                ' highest code with this display name is taken.
                Fr_Load_Row_Filters()

                Dim New_Filter_Row As DataRowView = Newest_Filter_Row(TMP_DataSet.Tables("Filters"), TMP_Input_Box)
                ' If Newest_Filter_Row finds no row with that name, the code 0 is set instead.
                Dim TMP_New_Code As ULong = If(New_Filter_Row Is Nothing, 0UL, CULng(New_Filter_Row("Κωδ.")))
                ' The code is set as a number, as the other filter handlers set it. Setting it fires
                ' EditValueChanged, which re-applies the saved filter.
                LUE_Row_Filter.EditValue = TMP_New_Code

                XtraMessageBox.Show(Me, "Το νέο φίλτρο αποθηκεύτηκε επιτυχώς.", "Μήνυμα Ενημέρωσης", MessageBoxButtons.OK, MessageBoxIcon.Information)
            End If

        Catch ex As Exception
            XtraMessageBox.Show(Me, "Μη Αναμενόμενο Σφάλμα (BTN_Save_Filter_ItemClick)." & vbNewLine & "Σφάλμα: " & ex.Message & " " & If(ex.InnerException IsNot Nothing, ex.InnerException.ToString(), ""), "Μήνυμα Σφάλματος", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

    ''' <summary>
    ''' Deletes the selected saved filter after the user confirms it by name.
    ''' </summary>
    Private Sub BTN_Delete_Filter_ItemClick(sender As Object, e As ItemClickEventArgs) Handles BTN_Delete_Filter.ItemClick
        Try
            If LUE_Row_Filter.EditValue Is Nothing Then
                XtraMessageBox.Show(Me, "Δεν έχετε επιλέξει φίλτρο προς διαγραφή", "Μήνυμα Σφάλματος", MessageBoxButtons.OK, MessageBoxIcon.Error)
                Exit Sub
            End If

            Dim TMP_Row As DataRowView = REP_LUE_Row_Filter.GetDataSourceRowByKeyValue(LUE_Row_Filter.EditValue)
            Dim TMP_Filter_Name As String = TMP_Row("Όνομα Φίλτρου").ToString

            If XtraMessageBox.Show(Me, "Θέλετε να διαγράψετε το φίλτρο [" & TMP_Filter_Name & "] ?", "Μήνυμα Επιβεβαίωσης", MessageBoxButtons.YesNo, MessageBoxIcon.Question) = DialogResult.Yes Then
                ' After deletion the column filters are cleared and the list is reloaded. The
                ' reload resets the selection to Nothing, so the deleted entry is no longer
                ' selected.
                DATABASE_DELETE("DELETE FROM [DEM_DB].m0_settings_layout_filters WHERE nr01 = '" & LUE_Row_Filter.EditValue.ToString & "'")
                GV_List.ClearColumnsFilter()
                Fr_Load_Row_Filters()
            End If

        Catch ex As Exception
            XtraMessageBox.Show(Me, "Μη Αναμενόμενο Σφάλμα (BTN_Delete_Filter_ItemClick)." & vbNewLine & "Σφάλμα: " & ex.Message & " " & If(ex.InnerException IsNot Nothing, ex.InnerException.ToString(), ""), "Μήνυμα Σφάλματος", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

    ''' <summary>
    ''' Overwrites the stored filter text of the selected entry with the grid's current filter. The
    ''' fixed '-1' entry is rejected because it has no database row.
    ''' </summary>
    Private Sub BTN_Update_Filter_ItemClick(sender As Object, e As ItemClickEventArgs) Handles BTN_Update_Filter.ItemClick
        Try
            If LUE_Row_Filter.EditValue Is Nothing OrElse LUE_Row_Filter.EditValue.ToString = "-1" Then
                XtraMessageBox.Show(Me, "Δεν έχετε επιλέξει φίλτρο.", "Μήνυμα Σφάλματος", MessageBoxButtons.OK, MessageBoxIcon.Error)
                Exit Sub
            End If

            ' The code is read before Fr_Load_Row_Filters runs, because that call sets EditValue
            ' to Nothing.
            Dim TMP_Filter_Code As String = LUE_Row_Filter.EditValue.ToString

            DATABASE_UPDATE("UPDATE [DEM_DB].m0_settings_layout_filters SET Value = '" & EscapeSTR(GV_List.ActiveFilterString) & "' WHERE nr01 = '" & TMP_Filter_Code & "'")

            Fr_Load_Row_Filters()
            ' The code is converted back to a number and reselected. For "12" this sets 12UL;
            ' EditValueChanged then applies the stored text, which now equals the filter that was
            ' just saved.
            LUE_Row_Filter.EditValue = CULng(TMP_Filter_Code)

            XtraMessageBox.Show(Me, "Ολοκληρώθηκε η ενημέρωση του επιλεγμένου φίλτρου.", "Μήνυμα Ενημέρωσης", MessageBoxButtons.OK, MessageBoxIcon.Information)

        Catch ex As Exception
            XtraMessageBox.Show(Me, "Μη Αναμενόμενο Σφάλμα (BTN_Update_Filter_ItemClick)." & vbNewLine & "Σφάλμα: " & ex.Message & " " & If(ex.InnerException IsNot Nothing, ex.InnerException.ToString(), ""), "Μήνυμα Σφάλματος", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

    ''' <summary>
    ''' Renames the selected saved filter. Only the Name column changes, so the stored filter text
    ''' and code stay the same.
    ''' </summary>
    Private Sub BTN_Rename_Filter_ItemClick(sender As Object, e As ItemClickEventArgs) Handles BTN_Rename_Filter.ItemClick
        Try
            If LUE_Row_Filter.EditValue Is Nothing OrElse LUE_Row_Filter.EditValue.ToString = "-1" Then
                XtraMessageBox.Show(Me, "Δεν έχετε επιλέξει φίλτρο.", "Μήνυμα Σφάλματος", MessageBoxButtons.OK, MessageBoxIcon.Error)
                Exit Sub
            End If

            Dim TMP_Filter_Code As String = LUE_Row_Filter.EditValue.ToString
            Dim Tmp_TextBox_Filter_Name As New TextEdit

            Dim Tmp_Input_BoxArgs = New XtraInputBoxArgs()
            Tmp_Input_BoxArgs.Caption = "Μετονομασία Φίλτρου"
            Tmp_Input_BoxArgs.Prompt = "Νέο Όνομα Φίλτρου:"
            Tmp_Input_BoxArgs.Editor = Tmp_TextBox_Filter_Name
            Tmp_Input_BoxArgs.DefaultButtonIndex = 0

            Dim TMP_Input_Box As Object = XtraInputBox.Show(Tmp_Input_BoxArgs)
            ' A cancelled input box leaves the filter as it was. Otherwise the name is limited to
            ' 50 characters like a new filter's name.
            If TMP_Input_Box IsNot Nothing Then
                TMP_Input_Box = String_Limit(TMP_Input_Box.ToString(), 50)

                DATABASE_UPDATE("UPDATE [DEM_DB].m0_settings_layout_filters SET Name = '" & EscapeSTR(TMP_Input_Box.ToString) & "' WHERE nr01 = '" & TMP_Filter_Code & "'")
                ' The code is reselected after the reload for the same reason as in the update
                ' handler, so the list shows the new name still selected.
                Fr_Load_Row_Filters()
                LUE_Row_Filter.EditValue = CULng(TMP_Filter_Code)

                XtraMessageBox.Show(Me, "Ολοκληρώθηκε η μετονομασία του επιλεγμένου φίλτρου.", "Μήνυμα Ενημέρωσης", MessageBoxButtons.OK, MessageBoxIcon.Information)
            End If
        Catch ex As Exception
            XtraMessageBox.Show("Μη Αναμενόμενο Σφάλμα (BTN_Rename_Filter_ItemClick)." & vbNewLine & "Σφάλμα: " & ex.Message & " " & If(ex.InnerException IsNot Nothing, ex.InnerException.ToString(), ""), "Μήνυμα Σφάλματος", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub
End Class
