' Loads the rows of m1_akoustika_typoi into the GV_List grid and manages the grid's find panel,
' auto-filter row and per-user saved filter strings kept in m0_settings_layout_filters. Refresh
' and layout restore both go through Fr_Load_SQL_Query, which rebuilds the "View_Main" table in
' TMP_DataSet and rebinds Grid_List. Saved filters sit in the "Filters" table of the same DataSet,
' bound to REP_LUE_Row_Filter, and choosing an entry in LUE_Row_Filter copies its hidden Filter
' text into GV_List.ActiveFilterString. Every save, update, rename or delete writes to the
' database first and then calls Fr_Load_Row_Filters, which clears the selection, so handlers that
' keep a filter selected set EditValue again afterwards. Most handlers catch their errors and show
' them in a message box instead of rethrowing.
Imports DevExpress.LookAndFeel
Imports DevExpress.XtraBars
Imports DevExpress.XtraEditors
Imports DevExpress.XtraGrid.Columns
Imports DevExpress.XtraGrid.Views.BandedGrid
Imports DevExpress.XtraGrid.Views.Base
Imports DevExpress.XtraGrid.Views.Grid


Partial Public Class Settings_M1_Akoustika_Typoi
    Inherits DevExpress.XtraEditors.XtraForm

    ' Dataset όπου θα αποθηκεύονται τα Queries

    ' Λίστα όπου θα φορτώνονται τα εικονίδια


    Private Sub BTN_Refresh_Grid_ItemClick(sender As Object, e As ItemClickEventArgs) Handles BTN_Refresh.ItemClick
        '
        ' ΚΟΜΠΙ ΤΟΥ ΜΕΝΟΥ ΓΙΑ ΑΝΑΝΕΩΣΗ ΤΗΣ ΛΙΣΤΑΣ
        '
        Try


            ' The wait form is opened only if none is showing, because
            ' BTN_Restore_Layout_ItemClick reaches this handler through PerformClick while its own
            ' wait form is still up; the description text is simply replaced.
            If Not SplashScreenManager1.IsSplashFormVisible Then SplashScreenManager1.ShowWaitForm()
            SplashScreenManager1.SetWaitFormDescription("Ανανέωση λίστας σε εξέλιξη...")

            Fr_Load_SQL_Query()

            ' Fr_Load_SQL_Query catches its own errors, so this clear runs even when the reload
            ' failed.
            Dic_Images.Clear()

        Catch ex As Exception
            XtraMessageBox.Show(Me, "Μη Αναμενόμενο Σφάλμα (BTN_Refresh_ItemClick)." + vbNewLine + "Σφάλμα: " + ex.Message + " " + If(ex.InnerException IsNot Nothing, ex.InnerException.ToString, ""), "Μήνυμα Σφάλματος", MessageBoxButtons.OK, MessageBoxIcon.Error)
        Finally
            ' Closes the wait form however the Try ends; when reached from
            ' BTN_Restore_Layout_ItemClick this also closes that handler's wait form, so its own
            ' Finally finds nothing left to close.
            If SplashScreenManager1.IsSplashFormVisible Then SplashScreenManager1.CloseWaitForm()

        End Try
    End Sub

    ' Ενημέρωση λίστας Grid
    Private Sub Fr_Load_SQL_Query()

        Try

            ' The template, placeholders included, is kept in Query_GV_List and the Replace calls
            ' below work on the copy Tmp_Query, so the field is not altered. Unless
            ' xrewsh_eidous_erp is '0' the ERP code columns show their values, and a code with no
            ' i00 match shows '[Δεν Βρέθηκε]'. ekptwsh is divided by 100, so a stored 15 becomes
            ' 0.15. Each date and time pair is joined with a space and cast to DATETIME, giving
            ' the grid one sortable column.
            Query_GV_List = "SELECT
                    m1_akoustika_typoi.nr01                                                                 AS `Κωδ.`,
                    m1_akoustika_typoi.Styl                                                                 AS `Στυλ`,
                    m1_akoustika_typoi.name                                                                 AS `Περιγραφή`,
                    IF(m1_akoustika_typoi.xrewsh_eidous_erp = '1', 'T', 'F')                                AS `Τιμολόγηση Είδους ERP`,
                    IF(m1_akoustika_typoi.xrewsh_eidous_erp = '0', '', m1_akoustika_typoi.mk_eidous_erp)    AS `ΜΚ Είδους Τιμολόγησης`,
                    IF(m1_akoustika_typoi.xrewsh_eidous_erp = '0', '', m1_akoustika_typoi.kwd_eidous_erp)   AS `Κωδ. Είδους Τιμολόγησης`,
                    IF(m1_akoustika_typoi.xrewsh_eidous_erp = '0', '', IFNULL(i00.name, '[Δεν Βρέθηκε]'))   AS `Περιγραφή Είδους Τιμολόγησης`,
                    IF(m1_akoustika_typoi.needs_yliko = '1', 'T', 'F')                                      AS `Υποχρεωτική Επιλογή Υλικού`,
                    IF(m1_akoustika_typoi.enabled = '1', 'T', 'F')                                          AS `Ενεργό`,
                    (m1_akoustika_typoi.ekptwsh / 100)                                                      AS `Έκπτωση`,

                    CAST(CONCAT(m1_akoustika_typoi.remfdate, ' ', m1_akoustika_typoi.remftime) AS DATETIME) AS `Ημ. Καταχώρησης`,
                    m1_akoustika_typoi.remfuser                                                             AS `Χρήστης Καταχώρησης`,
                    CAST(CONCAT(m1_akoustika_typoi.remdate, ' ', m1_akoustika_typoi.remtime) AS DATETIME)   AS `Ημ. Τροποποίησης`,
                    m1_akoustika_typoi.remuser                                                              AS `Χρήστης Τροποποίησης`

                FROM [DEM_DB].m1_akoustika_typoi
                LEFT JOIN [PEG_DB].i00              ON m1_akoustika_typoi.mk_eidous_erp = i00.nr01
                LEFT JOIN [DEM_DB].m0_image_gallery ON m1_akoustika_typoi.picture       = m0_image_gallery.nr01
                [%%WHERE%%]
                [%%HAVING%%]
                [%%GROUP%%]
                [%%ORDER%%]"


            ' Δημιουργία Query
            Dim Tmp_Query As String = Query_GV_List

            ' Επεξεργασία των Filters
            Tmp_Query = Tmp_Query.Replace("[%%WHERE%%]", "")
            ' No WHERE or HAVING condition is added, so every row of m1_akoustika_typoi is loaded
            ' and narrowing the rows is left to the grid's find panel and auto-filter row.
            Tmp_Query = Tmp_Query.Replace("[%%HAVING%%]", "")
            Tmp_Query = Tmp_Query.Replace("[%%GROUP%%]", "GROUP BY m1_akoustika_typoi.nr01")   ' Πρέπει να είναι στο Group, για να μην επαναλαμβάνονται γραμμές.
            ' Rows come back sorted by style. The old View_Main table is then removed before the
            ' new one is added, because DataTableCollection.Add throws when a table of the same
            ' name already exists; the grid is rebound to the new table afterwards.
            Tmp_Query = Tmp_Query.Replace("[%%ORDER%%]", "ORDER BY m1_akoustika_typoi.styl")

            ' Έλεγχος αν υπάρχει ο Πίνακας, προς αποφυγή Duplicate
            If TMP_DataSet.Tables.Contains("View_Main") Then TMP_DataSet.Tables.Remove("View_Main")

            ' Επιστροφή του ΑΠΟΤΕΛΕΣΜΑΤΟΣ σε TABLE
            TMP_DataSet.Tables.Add(SelteVel_ERP_Manager.RETURN_TABLE(Tmp_Query, "View_Main"))

            ' Σύνδεση της Grid_List με τον πίνακα TMP_DataSet.Tables("View_Main").
            Grid_List.DataSource = TMP_DataSet.Tables("View_Main")

        Catch ex As Exception
            ' The wait form is closed before the message box so the error is not left behind it;
            ' the caller's Finally then finds it already closed.
            If SplashScreenManager1.IsSplashFormVisible Then SplashScreenManager1.CloseWaitForm()
            XtraMessageBox.Show(Me, "Μη Αναμενόμενο Σφάλμα (Fr_Load_SQL_Query)." + vbNewLine + "Σφάλμα: " + ex.Message + " " + If(ex.InnerException IsNot Nothing, ex.InnerException.ToString, ""), "Μήνυμα Σφάλματος", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try

    End Sub

    ''' <summary>
    ''' Resets the grid in a fixed order: hide find and filters, delete the stored layout of each
    ''' view, run Fr_Arxikopoihsh_View_Main, then reload the data through the refresh button.
    ''' </summary>
    Private Sub BTN_Restore_Layout_ItemClick(sender As Object, e As ItemClickEventArgs) Handles BTN_Restore_Layout.ItemClick
        '
        ' Επαναφορά Layout
        '

        Try
            If Not SplashScreenManager1.IsSplashFormVisible Then SplashScreenManager1.ShowWaitForm()

            SplashScreenManager1.SetWaitFormDescription("Επαναφορά Layout σε εξέλιξη...")

            ' DoEvents lets the wait form and its new description paint before the rest of the
            ' work runs on the UI thread.
            Application.DoEvents()

            ' Απόκρυψη Αναζήτησης και Φίλτρων
            Chk_Show_Find.Checked = False
            ' Unchecking both boxes fires their CheckedChanged handlers, which clear the find text
            ' and the column filters and hide the related bar items.
            Chk_Show_Row_Filters.Checked = False

            ' Διαγραφή των αποθηκευμένων Layout των Views
            For Each View As BandedGridView In Grid_List.ViewCollection
                ' Every view in ViewCollection must be a BandedGridView, since For Each casts each
                ' item to that type; layouts are deleted by this form's Name and the view's Name.
                SelteVel_ERP_Manager.Delete_Grid_Layout(Me.Name, View.Name)
            Next

            Fr_Arxikopoihsh_View_Main()

            ' Διαβάζουμε ξανά τα Δεδομένα
            BTN_Refresh.PerformClick()

        Catch ex As Exception
            ' Closing here as well as in Finally keeps the wait form from sitting over the error
            ' message box.
            If SplashScreenManager1.IsSplashFormVisible Then SplashScreenManager1.CloseWaitForm()
            XtraMessageBox.Show(Me, "Μη Αναμενόμενο Σφάλμα (BTN_Restore_Layout_ItemClick)." + vbNewLine + "Σφάλμα: " + ex.Message + " " + If(ex.InnerException IsNot Nothing, ex.InnerException.ToString, ""), "Μήνυμα Σφάλματος", MessageBoxButtons.OK, MessageBoxIcon.Error)
        Finally
            If SplashScreenManager1.IsSplashFormVisible Then SplashScreenManager1.CloseWaitForm()
        End Try

    End Sub

    Private Sub Chk_Show_Find_CheckedChanged(ByVal sender As Object, e As ItemClickEventArgs) Handles Chk_Show_Find.CheckedChanged
        '
        ' Εμφάνιση της Αναζήτησης στον Πίνακα με τα δεδομένα
        '
        Const [True] As Boolean = True
        Try
            Select Case Chk_Show_Find.Checked
                Case [True]
                    GV_List.OptionsFind.AlwaysVisible = True
                    Find_Type.Visibility = BarItemVisibility.Always
                Case Else
                    ' The find text is cleared before the panel is hidden, so no leftover find
                    ' text keeps filtering or highlighting rows.
                    GV_List.FindFilterText = ""
                    GV_List.OptionsFind.AlwaysVisible = False
                    Find_Type.Visibility = BarItemVisibility.Never
            End Select
        Catch ex As Exception
            XtraMessageBox.Show(Me, "Μη Αναμενόμενο Σφάλμα (Chk_Show_Find_CheckedChanged)." + vbNewLine + "Σφάλμα: " + ex.Message + " " + If(ex.InnerException IsNot Nothing, ex.InnerException.ToString, ""), "Μήνυμα Σφάλματος", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

    ''' <summary>
    ''' Value "1" makes the find panel only highlight matches, while "2" hides rows that do not
    ''' match; any other value leaves Behavior as it was.
    ''' </summary>
    Private Sub Find_Type_EditValueChanged(sender As Object, e As EventArgs) Handles Find_Type.EditValueChanged
        '
        ' Εμφάνιση Πλήρους Αναζήτησης
        '
        Select Case Find_Type.EditValue.ToString
            Case "1"
                GV_List.OptionsFind.Behavior = FindPanelBehavior.Search
            Case "2"
                GV_List.OptionsFind.Behavior = FindPanelBehavior.Filter
        End Select
    End Sub

    Private Sub Chk_Show_Row_Filters_CheckedChanged(sender As Object, e As ItemClickEventArgs) Handles Chk_Show_Row_Filters.CheckedChanged
        '
        ' Εμφάνιση των Φίλτρων στις Κεφαλίδες
        '
        Const [True] As Boolean = True
        Try
            Select Case Chk_Show_Row_Filters.Checked
                Case [True]
                    LUE_Row_Filter.Visibility = BarItemVisibility.Always
                    Pull_Down_Menu_Filters.Visibility = BarItemVisibility.Always

                    GV_List.OptionsCustomization.AllowFilter = True
                    GV_List.OptionsView.ShowAutoFilterRow = True

                    'Φορτώνουμε το προεπιλεγμένο Filter του χρήστη (Αν υπάρχει)
                    If LUE_Row_Filter.EditValue IsNot Nothing Then
                        ' A saved filter still selected in LUE_Row_Filter is applied again,
                        ' because turning the filters off cleared the grid's filter but left
                        ' EditValue unchanged.
                        Dim Temp_Rdv As DataRowView = REP_LUE_Row_Filter.GetDataSourceRowByKeyValue(LUE_Row_Filter.EditValue)
                        GV_List.ActiveFilterString = Temp_Rdv("Filter").ToString
                    End If

                Case Else
                    LUE_Row_Filter.Visibility = BarItemVisibility.Never
                    Pull_Down_Menu_Filters.Visibility = BarItemVisibility.Never

                    GV_List.OptionsCustomization.AllowFilter = False
                    GV_List.OptionsView.ShowAutoFilterRow = False

                    ' ClearColumnsFilter removes whatever filter is active, saved or typed, so
                    ' hiding the filter tools also brings every row back.
                    GV_List.ClearColumnsFilter()
            End Select
        Catch ex As Exception
            XtraMessageBox.Show(Me, "Μη Αναμενόμενο Σφάλμα (Chk_Show_Row_Filters_CheckedChanged)." + vbNewLine + "Σφάλμα: " + ex.Message + " " + If(ex.InnerException IsNot Nothing, ex.InnerException.ToString, ""), "Μήνυμα Σφάλματος", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

    Private Sub Fr_Load_Row_Filters()
        '
        ' Φόρτωση των Προεπιλεγμένων Φίλτρων του Πίνακα για τον τρέχων Χρήστη
        '
        Try

            ' The fixed first row with key '-1' and an empty Filter lets the user pick '[Χωρίς
            ' Φίλτρο]', which applies an empty filter string. UNION without ALL also drops exact
            ' duplicate rows. Only rows of Type 'Filter' for the current user and this form's Name
            ' are read.
            Dim Chk_Query As String = "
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
				  AND User = '" & EscapeSTR(SelteVel_ERP_Manager.MainForm.Username) & "'
				  AND Form_Name = '" & Me.Name & "'"

            ' The old Filters table is removed first, since adding a second table with the same
            ' name to the DataSet throws.
            If TMP_DataSet.Tables.Contains("Filters") Then TMP_DataSet.Tables.Remove("Filters")
            TMP_DataSet.Tables.Add(SelteVel_ERP_Manager.RETURN_TABLE(Chk_Query, "Filters"))

            REP_LUE_Row_Filter.DisplayMember = "Όνομα Φίλτρου"
            REP_LUE_Row_Filter.ValueMember = "Κωδ."
            REP_LUE_Row_Filter.DataSource = TMP_DataSet.Tables("Filters")
            REP_LUE_Row_Filter.PopulateColumns()
            ' PopulateColumns builds the columns in table order, Κωδ., Όνομα Φίλτρου, Filter, so
            ' index 1 makes typing in the lookup search by filter name.
            REP_LUE_Row_Filter.AutoSearchColumnIndex = 1
            REP_LUE_Row_Filter.Columns("Κωδ.").Width = 15
            ' The Filter column stays in the data source, where the handlers read it, but is
            ' hidden from the drop-down.
            REP_LUE_Row_Filter.Columns("Filter").Visible = False
            ' Clearing EditValue fires LUE_Row_Filter_EditValueChanged when a filter was selected,
            ' which clears the grid filter; callers that want to keep a selection copy the key
            ' before calling this and set EditValue again afterwards.
            LUE_Row_Filter.EditValue = Nothing

        Catch ex As Exception
            XtraMessageBox.Show(Me, "Μη Αναμενόμενο Σφάλμα (Fr_Load_Row_Filters)." + vbNewLine + "Σφάλμα: " + ex.Message + " " + If(ex.InnerException IsNot Nothing, ex.InnerException.ToString, ""), "Μήνυμα Σφάλματος", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

    Private Sub LUE_Row_Filter_EditValueChanged(sender As Object, e As EventArgs) Handles LUE_Row_Filter.EditValueChanged
        '
        ' Εφαρμογή Προεπιλεγμένου Φίλτρου Πίνακα
        '
        Try
            ' Nothing clears the grid filter; the '[Χωρίς Φίλτρο]' row carries an empty Filter, so
            ' choosing it also leaves no active filter.
            If LUE_Row_Filter.EditValue Is Nothing Then
                GV_List.ActiveFilterString = Nothing
            Else
                ' The key is looked up in the Filters table and the row's hidden Filter text is
                ' applied unchanged as the grid's filter criteria string.
                Dim Temp_Rdv As DataRowView = REP_LUE_Row_Filter.GetDataSourceRowByKeyValue(LUE_Row_Filter.EditValue)
                GV_List.ActiveFilterString = Temp_Rdv("Filter").ToString
            End If
        Catch ex As Exception
            XtraMessageBox.Show(Me, "Μη Αναμενόμενο Σφάλμα (LUE_Row_Filter_EditValueChanged)." + vbNewLine + "Σφάλμα: " + ex.Message + " " + If(ex.InnerException IsNot Nothing, ex.InnerException.ToString, ""), "Μήνυμα Σφάλματος", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

    Private Sub BTN_Save_Filter_ItemClick(sender As Object, e As ItemClickEventArgs) Handles BTN_Save_Filter.ItemClick
        '
        ' Αποθήκευση Νέου Φίλτρου Πίνακα για το Χρήστη
        '
        Try
            ' Only a non-empty active filter can be saved; with nothing set, the Else branch
            ' reports it.
            If Not GV_List.ActiveFilterString.ToString = "" Then

                Dim Temp_text As TextEdit = New TextEdit
                Dim Temp_Input As New XtraInputBoxArgs
                Temp_Input.Caption = "Νέο Φίλτρο"
                Temp_Input.Prompt = "Όνομα Φίλτρου:"
                Temp_Input.Editor = Temp_text
                Temp_Input.DefaultButtonIndex = 0
                ' XtraInputBox.Show returns Nothing when the dialog is cancelled, in which case
                ' nothing is written; otherwise the name is cut to 50 characters before the
                ' INSERT.
                Dim Chk_Dialog As Object = XtraInputBox.Show(Temp_Input)
                If Chk_Dialog IsNot Nothing Then

                    ' Περιορισμός του RESULT στους 50 χαρακτήρες.
                    Chk_Dialog = String_Limit(Chk_Dialog.ToString, 50)

                    ' Ενημέρωση της Βάσης
                    SelteVel_ERP_Manager.DATABASE_UPDATE("INSERT INTO [DEM_DB].m0_settings_layout_filters (User, Form_Name, Type, Name, Value) VALUES (
'" & EscapeSTR(SelteVel_ERP_Manager.MainForm.Username) & "', 
'" & Me.Name & "', 
'Filter', 
'" & EscapeSTR(Chk_Dialog.ToString) & "', 
'" & EscapeSTR(GV_List.ActiveFilterString) & "')")

                    ' Ξαναφορτώνονται τα Filter
                    Fr_Load_Row_Filters()

                    ' Επιλέγεται Αυτόματα το Νέο Φίλτρο
                    Dim Temp_Rdv As DataRowView = Newest_Filter_Row(TMP_DataSet.Tables("Filters"), Chk_Dialog)
                    ' Fr_Load_Row_Filters has reset the selection, so the new row is taken from
                    ' the reloaded Filters table by Newest_Filter_Row using the saved name;
                    ' selecting its key fires LUE_Row_Filter_EditValueChanged, which applies the
                    ' filter just saved.
                    LUE_Row_Filter.EditValue = CULng(Temp_Rdv("Κωδ."))

                    XtraMessageBox.Show(Me, "Το νέο φίλτρο αποθηκεύτηκε επιτυχώς.", "Μήνυμα Ενημέρωσης", MessageBoxButtons.OK, MessageBoxIcon.Information)
                End If


            Else
                XtraMessageBox.Show(Me, "Δεν έχετε ορίσει κανένα φίλτρο.", "Μήνυμα Σφάλματος", MessageBoxButtons.OK, MessageBoxIcon.Error)
            End If
        Catch ex As Exception
            XtraMessageBox.Show(Me, "Μη Αναμενόμενο Σφάλμα (BTN_Save_Filter_ItemClick)." + vbNewLine + "Σφάλμα: " + ex.Message + " " + If(ex.InnerException IsNot Nothing, ex.InnerException.ToString, ""), "Μήνυμα Σφάλματος", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

    Private Sub BTN_Delete_Filter_ItemClick(sender As Object, e As ItemClickEventArgs) Handles BTN_Delete_Filter.ItemClick
        '
        ' Διαγραφή του Τρέχοντος Φίλτρου
        '
        Try
            ' Deletion needs a selected entry; the key comes from EditValue and the name shown in
            ' the confirmation comes from the matching Filters row.
            If LUE_Row_Filter.EditValue Is Nothing Then
                XtraMessageBox.Show(Me, "Δεν έχετε επιλέξει φίλτρο προς διαγραφή", "Μήνυμα Σφάλματος", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Else

                Dim Temp_Rdv As DataRowView = REP_LUE_Row_Filter.GetDataSourceRowByKeyValue(LUE_Row_Filter.EditValue)
                Dim Temp_Filter_Name As String = Temp_Rdv("Όνομα Φίλτρου").ToString

                If XtraMessageBox.Show(Me, "Θέλετε να διαγράψετε το φίλτρο [" & Temp_Filter_Name & "] ?", "Μήνυμα Επιβεβαίωσης", MessageBoxButtons.YesNo, MessageBoxIcon.Question) = System.Windows.Forms.DialogResult.Yes Then

                    ' Διαγραφή του Record
                    DATABASE_DELETE("DELETE FROM [DEM_DB].m0_settings_layout_filters WHERE nr01 = '" & LUE_Row_Filter.EditValue.ToString & "'")

                    ' The deleted filter's criteria are cleared from the grid, and
                    ' Fr_Load_Row_Filters then resets the selection to Nothing.
                    GV_List.ClearColumnsFilter()

                    ' Ανανεωση LookUpEditor των Προεπιλεγμένων Φίλτρων του Πίνακα
                    Fr_Load_Row_Filters()
                End If
            End If
        Catch ex As Exception
            XtraMessageBox.Show(Me, "Μη Αναμενόμενο Σφάλμα (BTN_Delete_Filter_ItemClick)." + vbNewLine + "Σφάλμα: " + ex.Message + " " + If(ex.InnerException IsNot Nothing, ex.InnerException.ToString, ""), "Μήνυμα Σφάλματος", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

    Private Sub BTN_Update_Filter_ItemClick(sender As Object, e As ItemClickEventArgs) Handles BTN_Update_Filter.ItemClick
        '
        ' Ενημέρωση του Φίλτρου με Νέα Στοιχεία
        '
        Try
            ' The '-1' key is the fixed '[Χωρίς Φίλτρο]' row built in Fr_Load_Row_Filters, which
            ' has no stored record, so it is refused like an empty selection.
            If LUE_Row_Filter.EditValue Is Nothing OrElse LUE_Row_Filter.EditValue.ToString = "-1" Then
                XtraMessageBox.Show(Me, "Δεν έχετε επιλέξει φίλτρο.", "Μήνυμα Σφάλματος", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Else
                ' The key is copied before Fr_Load_Row_Filters runs, because that call sets
                ' EditValue to Nothing; selecting the copied key afterwards reapplies the stored
                ' filter, now holding the updated value, through LUE_Row_Filter_EditValueChanged.
                Dim Temp_EditValue As String = LUE_Row_Filter.EditValue.ToString

                ' Ενημέρωση του Filter στη Βάση
                SelteVel_ERP_Manager.DATABASE_UPDATE("UPDATE [DEM_DB].m0_settings_layout_filters SET 
Value = '" & EscapeSTR(GV_List.ActiveFilterString) & "' WHERE nr01 = '" + Temp_EditValue + "'")

                ' Ανανεωση LookUpEditor των Προεπιλεγμένων Φίλτρων του Πίνακα
                Fr_Load_Row_Filters()

                ' Επιλέγεται Αυτόματα το Φίλτρο
                LUE_Row_Filter.EditValue = CULng(Temp_EditValue)

                XtraMessageBox.Show(Me, "Ολοκληρώθηκε η ενημέρωση του επιλεγμένου φίλτρου.", "Μήνυμα Ενημέρωσης", MessageBoxButtons.OK, MessageBoxIcon.Information)

            End If
        Catch ex As Exception
            XtraMessageBox.Show(Me, "Μη Αναμενόμενο Σφάλμα (BTN_Update_Filter_ItemClick)." + vbNewLine + "Σφάλμα: " + ex.Message + " " + If(ex.InnerException IsNot Nothing, ex.InnerException.ToString, ""), "Μήνυμα Σφάλματος", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

    Private Sub BTN_Rename_Filter_ItemClick(sender As Object, e As ItemClickEventArgs) Handles BTN_Rename_Filter.ItemClick
        '
        ' Μετονομασία του Φίλτρου
        '
        Try
            ' Same guard as the update: no selection, or the fixed '-1' row, cannot be renamed.
            If LUE_Row_Filter.EditValue Is Nothing OrElse LUE_Row_Filter.EditValue.ToString = "-1" Then
                XtraMessageBox.Show(Me, "Δεν έχετε επιλέξει φίλτρο.", "Μήνυμα Σφάλματος", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Else
                Dim Temp_EditValue As String = LUE_Row_Filter.EditValue.ToString

                Dim Temp_text As TextEdit = New TextEdit
                Dim Temp_Input As New XtraInputBoxArgs
                Temp_Input.Caption = "Μετονομασία Φίλτρου"
                Temp_Input.Prompt = "Νέο Όνομα Φίλτρου:"
                Temp_Input.Editor = Temp_text
                Temp_Input.DefaultButtonIndex = 0
                Dim Chk_Dialog As Object = XtraInputBox.Show(Temp_Input)
                ' A cancelled dialog returns Nothing and leaves the name unchanged; otherwise the
                ' name is cut to 50 characters before it is written.
                If Chk_Dialog IsNot Nothing Then
                    ' Περιορισμός του RESULT στους 50 χαρακτήρες.
                    Chk_Dialog = SelteVel_ERP_Manager.String_Limit(Chk_Dialog.ToString, 50)

                    ' Ενημέρωση της Βάσης
                    SelteVel_ERP_Manager.DATABASE_UPDATE("UPDATE [DEM_DB].m0_settings_layout_filters SET Name = '" & EscapeSTR(Chk_Dialog.ToString) & "' WHERE nr01 = '" + Temp_EditValue + "'")

                    ' Ανανεωση LookUpEditor των Προεπιλεγμένων Φίλτρων του Πίνακα
                    Fr_Load_Row_Filters()
                    ' Only Name changes; selecting the copied key after the reload shows the new
                    ' name and reapplies the unchanged filter string.
                    LUE_Row_Filter.EditValue = CULng(Temp_EditValue)

                    XtraMessageBox.Show(Me, "Ολοκληρώθηκε η μετονομασία του επιλεγμένου φίλτρου.", "Μήνυμα Ενημέρωσης", MessageBoxButtons.OK, MessageBoxIcon.Information)
                End If
            End If
        Catch ex As Exception
            XtraMessageBox.Show(Me, "Μη Αναμενόμενο Σφάλμα (BTN_Rename_Filter_ItemClick)." + vbNewLine + "Σφάλμα: " + ex.Message + " " + If(ex.InnerException IsNot Nothing, ex.InnerException.ToString, ""), "Μήνυμα Σφάλματος", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

End Class
