Imports System.Data.SqlClient
Imports DevExpress.Utils
Imports DevExpress.XtraGrid
Imports DevExpress.Spreadsheet
Imports DevExpress.XtraBars
Imports DevExpress.XtraEditors
Imports DevExpress.XtraPrinting
Imports DevExpress.XtraGrid.Columns
Imports DevExpress.XtraEditors.Controls
Imports DevExpress.XtraEditors.Repository
Imports DevExpress.XtraCharts
Imports MySql.Data.MySqlClient

Partial Public Class Eidh_Apothikhs
    Inherits DevExpress.XtraEditors.XtraForm

    Private Sub Fr_Run_Refresh_Query()

        Try

            Dim DB_String_Query As String

            ' The query returns one row per item, grouped by pno, with the newest code first. For
            ' the flags p203 and p202, a stored 0 or NULL shows as "1". The user variables
            ' @ypoloipo and @timh carry the balance and the last purchase price into the stock
            ' value column. For example, a balance of 10.00 and a last purchase with koeis 50 and
            ' poseis 5 give a price of 10.00 and a value of 100. If poseis is 0, p03 is the
            ' divisor. If the item has no purchase row, @timh is NULL, so the value becomes 0.
            DB_String_Query = "SET SESSION group_concat_max_len = 1000000;
				SELECT
					i00.nr01	AS `ΜΚ`,
					IF(IFNULL(i00.p203, '0') = '0', '1', '0')	AS `Ενεργό`,
					CAST(i00.pno AS CHAR)						AS `Κωδικός`,
                    m0_image_gallery.name                       AS `Περιγραφή Εικόνας`,
					i00.p9001									AS `Αντιστοιχία (Κωδ. Εργοστασίου)`,
					i00.name									AS `Περιγραφή`,
					i00.p9000									AS `Δεύτερη Περιγραφή`,
					i00.px01									AS `Συνοπτική Περιγραφή Gr`,
					i00.p01										AS `Barcode`,
					i00.p602									AS `Κωδικός Προμηθευτή`,
					i00.p602									AS `Προμηθευτής`,
					ROUND(i00.timh1, 2)							AS `Τιμή Κόστους (Συμφωνημένη Τιμή Αγοράς)`,
					ROUND(i00.p610, 2)							AS `Τιμή Αγοράς`,
					ROUND(i00.timh4, 2)							AS `Τιμή Υπερχονδρικής`,
					ROUND(i00.timh3, 2)							AS `Τιμή Χονδρικής`,
					ROUND(i00.timh2, 2)							AS `Τιμή Λιανικής`,
					i00.fpa										AS `Κωδικός Φ.Π.Α`,
					i00.fpa										AS `Φ.Π.Α`,
					i00.ths										AS `Κωδικός Μονάδας Μέτρησης`,
					i00.ths										AS `Μονάδα Μέτρησης`,
					i00.p200									AS `Κωδικός Δευτερεύουσας Μονάδας Μέτρησης`,
					i00.p200									AS `Δευτερεύουσα Μονάδα Μέτρησης`,
					IF(IFNULL(i00.p202, '0') = '0', '1', '0')	AS `Συμμετέχει σε Απογραφή`,
					i00.p62										AS `Κωδικός Τύπου Είδους`,
					i00.p62										AS `Τύπος Είδους`,
					i00.p9907									AS `Κωδικός Κατασκευαστή`,
					i00.p9907									AS `Κατασκευαστής`,
					i00.p9901									AS `Κωδικός Ομάδας`,
					i00.p9901									AS `Ομάδα`,
					i00.p9902									AS `Κωδικός Υποομάδας`,
					i00.p9902									AS `Υποομάδα`,
					i00.p910									AS `Κωδικός Οικογένειας`,
					i00.p910									AS `Οικογένεια`,
					i00.p911									AS `Κωδικός Υποοικογένειας`,
					i00.p911									AS `Υποοικογένεια`,

					IF(IFNULL(i00.ps01, '0') = '0', '0', '1')	AS `Παρακολουθεί Serial Number`,
					IF(IFNULL(i00.p904, '0') = '0', '0', '1')	AS `Παρακολουθεί Παρτίδες`,

					i00.pd10                                    AS `Λεκτικό 1 (Κωδ. Amparex)`,
                    i00.pd11                                    AS `Λεκτικό 2 (Κωδ. ΕΟΠΠΥ)`,
                    i00.pd12                                    AS `Λεκτικό 3 (GTIN)`,
                    IF(i00.pd20 = '0', '0', '1')				AS `Λογικό 1 (Συμμετέχει στο B2B)`,
					IF(i00.pd21 = '0', '0', '1')				AS `Λογικό 2`,
                    i00.pd30                                    AS `Αριθμός 1 (Ταξινόμηση B2B)`,


					@ypoloipo := ROUND(IFNULL(i01_tot2.ypolp, 0), 2)											        AS `Υπόλοιπο Αποθηκών`,

					@timh := (SELECT ROUND(i01_kin1.koeis / IF(i01_kin1.poseis <> 0, i01_kin1.poseis, i01_kin1.p03), 2)
						     FROM [PEG_DB].i01_kin1
						     WHERE i01_kin1.p01 = i00.pno AND i01_kin1.saxeis = 1
						     ORDER BY CONCAT (i01_kin1.p013, ' ' , i01_kin1.p013t) DESC LIMIT 1)		                AS `Τελ. Τιμή Αγορών`,

                    IFNULL((@ypoloipo * @timh), 0)		                                                                AS `Αξία Είδους στην Αποθήκη`,

                    (SELECT i01_kin1.p013
						FROM [PEG_DB].i01_kin1
						WHERE i01_kin1.p01 = i00.pno AND i01_kin1.saxeis = 1
						ORDER BY CONCAT (i01_kin1.p013, ' ' , i01_kin1.p013t) DESC LIMIT 1)		                        AS `Τελ. Κίνηση Αγορών`,
				
					(SELECT a55.p01 
						FROM [PEG_DB].a55
						LEFT JOIN [PEG_DB].i01 ON a55.nr01=i01.p06 AND i01.p07='2'
						WHERE i01.p01=i00.pno
						ORDER BY CONCAT (a55.remfdate , ' ' , a55.remftime) DESC LIMIT 1)		                        AS `Τελ. Κίνηση Πωλήσεων`,
					
					(SELECT IFNULL(a01.p19, '') 
						FROM [PEG_DB].a55
						LEFT JOIN [PEG_DB].i01 ON a55.nr01=i01.p06 AND i01.p07='2'
						LEFT JOIN [PEG_DB].a01 ON a55.p03=a01.nr01
						WHERE i01.p01=i00.pno
						ORDER BY CONCAT (a55.remfdate , ' ' , a55.remftime) DESC LIMIT 1)		                        AS `Τελευταίος Πελάτης`,

					CAST(CONCAT(i00.remfdate, ' ', i00.remftime) AS DATETIME)				AS `Ημ. Καταχώρησης`,
				    i00.remfuser															AS `Χρήστης Καταχώρησης`,
	                CAST(CONCAT(i00.remdate, ' ', i00.remtime) AS DATETIME)					AS `Ημ. Τελευταίας Τροποποίησης`,
		            i00.remuser																AS `Χρήστης Τελευταίας Τροποποίησης`
					
				FROM [PEG_DB].i00
				LEFT JOIN [PEG_DB].i01_tot2             ON i00.pno                       =i01_tot2.code                       /* Υπόλοιπα - Σύνολα Ειδών (Μόνο όσα Κινήθηκαν) */
				LEFT JOIN [DEM_DB].m0_image_apothikhs   ON i00.nr01                      = m0_image_apothikhs.nr01_i00
				LEFT JOIN [DEM_DB].m0_image_gallery     ON m0_image_apothikhs.nr01_image = m0_image_gallery.nr01


				WHERE i00.p602  IN ([%%Promhtheytes%%])
				  AND i00.p62   IN ([%%Typoi%%])
				  AND i00.p9907 IN ([%%Kataskeyastes%%])
				  AND i00.p9901 IN ([%%Omades%%])
				  AND i00.p9902 IN ([%%Ypoomades%%])
				  AND IFNULL(i00.p203, '0')  IN ([%%Energo%%])

                GROUP BY i00.pno				
                ORDER BY i00.pno DESC"

            ' Each checked-list filter's EditValue text goes into its IN list as it stands. An
            ' empty selection becomes '', which keeps the SQL valid. IN ('') then matches only
            ' items whose field is an empty string, and never items where it is NULL.
            DB_String_Query = DB_String_Query.Replace("[%%Promhtheytes%%]", If(CHK_Promhtheytes.EditValue.ToString <> "", CHK_Promhtheytes.EditValue.ToString, "''"))
            DB_String_Query = DB_String_Query.Replace("[%%Typoi%%]", If(CHK_Typoi_Eidwn.EditValue.ToString <> "", CHK_Typoi_Eidwn.EditValue.ToString, "''"))
            DB_String_Query = DB_String_Query.Replace("[%%Kataskeyastes%%]", If(CHK_Kataskeyastes.EditValue.ToString <> "", CHK_Kataskeyastes.EditValue.ToString, "''"))
            DB_String_Query = DB_String_Query.Replace("[%%Omades%%]", If(CHK_Omades_Eidwn.EditValue.ToString <> "", CHK_Omades_Eidwn.EditValue.ToString, "''"))
            DB_String_Query = DB_String_Query.Replace("[%%Ypoomades%%]", If(CHK_YpoOmades_Eidwn.EditValue.ToString <> "", CHK_YpoOmades_Eidwn.EditValue.ToString, "''"))
            ' This maps to the inverted Ενεργό flag. Option "1" accepts both '0' and '1', so all
            ' items are shown. Option "2" accepts only '0' (NULL is turned into '0' first), so
            ' only active items are shown. Any other option accepts only '1', so only inactive
            ' items are shown.
            DB_String_Query = DB_String_Query.Replace("[%%Energo%%]", If(RDG_Energa.EditValue.ToString = "1", "'0', '1'", If(RDG_Energa.EditValue.ToString = "2", "'0'", "'1'")))

            ' The old "List" table is removed first because a DataSet rejects a second table with
            ' the same name. The grid is then bound to the newly added table.
            If TMP_DataSet.Tables.Contains("List") Then TMP_DataSet.Tables.Remove("List")
            TMP_DataSet.Tables.Add(RETURN_TABLE(DB_String_Query, "List"))
            Grid_List.DataSource = TMP_DataSet.Tables("List")

        Catch myerror As Exception

            ' On failure the grid is unbound, so it does not keep showing rows from an earlier
            ' load.
            Grid_List.DataSource = Nothing
            XtraMessageBox.Show("Αδύνατη ανανέωση λίστας." & vbCrLf & "Σφάλμα: " + myerror.Message & " " & If(myerror.InnerException IsNot Nothing, myerror.InnerException.ToString(), ""), "Μήνυμα Σφάλματος", MessageBoxButtons.OK, MessageBoxIcon.Error)

        End Try

    End Sub

    ''' <summary>
    ''' Runs the list query inside a wait form. A refresh is refused while editing is enabled,
    ''' because pending changes in Fr_dictionary hold grid row handles and item IDs for the rows now
    ''' loaded.
    ''' </summary>
    Private Sub BTN_Refresh_ItemClick(ByVal sender As Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles BTN_Refresh.ItemClick

        If CHK_Enable_Edit.Checked = True Then

            XtraMessageBox.Show("Η Τροποποίηση Τιμών είναι ενεργοποιημένη. Δεν μπορείτε να κάνετε ανανέωση λίστας.", "Μήνυμα Ενημέρωσης", MessageBoxButtons.OK, MessageBoxIcon.Information)
            Exit Sub

        End If

        Try

            ' The wait form is opened only if none is visible. This matters when
            ' BTN_Restore_Layout_ItemClick calls this handler through PerformClick while its own
            ' wait form is open. The Finally below then closes that wait form, and the caller's
            ' Finally finds it already closed.
            If Not SplashScreenManager1.IsSplashFormVisible Then SplashScreenManager1.ShowWaitForm()
            SplashScreenManager1.SetWaitFormDescription("Ανανέωση λίστας σε εξέλιξη...")

            Call Fr_Run_Refresh_Query()
            ' Fr_Run_Refresh_Query catches its own errors, so Dic_Images is cleared even when the
            ' refresh fails.
            Call Dic_Images.Clear()

        Catch myerror As Exception

            XtraMessageBox.Show("Μη Αναμενόμενο Σφάλμα (BTN_Refresh_ItemClick)." & vbCrLf & "Σφάλμα: " + myerror.Message & " " & If(myerror.InnerException IsNot Nothing, myerror.InnerException.ToString(), ""), "Μήνυμα Σφάλματος", MessageBoxButtons.OK, MessageBoxIcon.Error)

        Finally

            If SplashScreenManager1.IsSplashFormVisible Then SplashScreenManager1.CloseWaitForm()

        End Try

    End Sub

    ''' <summary>
    ''' Resets the grid to its initial layout. It turns off the find panel and row filters, deletes
    ''' the stored layout of each view (keyed by form name and view name), and runs
    ''' Fr_Grid_Arxikopoihsh again. It then reloads the data through the Refresh button, which
    ''' repeats that handler's edit check.
    ''' </summary>
    Private Sub BTN_Restore_Layout_ItemClick(ByVal sender As Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles BTN_Restore_Layout.ItemClick

        If CHK_Enable_Edit.Checked = True Then

            XtraMessageBox.Show("Η Τροποποίηση Τιμών είναι ενεργοποιημένη. Δεν μπορείτε να κάνετε Επαναφορά Layout.", "Μήνυμα Ενημέρωσης", MessageBoxButtons.OK, MessageBoxIcon.Information)
            Exit Sub

        End If

        Try

            If Not SplashScreenManager1.IsSplashFormVisible Then SplashScreenManager1.ShowWaitForm()
            SplashScreenManager1.SetWaitFormDescription("Επαναφορά Layout σε εξέλιξη...")

            ' DoEvents lets the wait form paint before the work below starts.
            Application.DoEvents()

            Chk_Show_Find.Checked = False
            Chk_Show_Row_Filters.Checked = False

            ' Each view is cast to BandedGridView. A view of any other type would throw here, and
            ' the Catch below would report it.
            For Each ViewItem As DevExpress.XtraGrid.Views.BandedGrid.BandedGridView In Grid_List.ViewCollection

                Call Delete_Grid_Layout(Me.Name, ViewItem.Name)

            Next

            Call Fr_Grid_Arxikopoihsh()
            Call BTN_Refresh.PerformClick()

        Catch myerror As Exception

            ' The wait form is closed before the message box so it does not stay on screen behind
            ' the message. The Finally checks visibility again, so it is not closed twice.
            If SplashScreenManager1.IsSplashFormVisible Then SplashScreenManager1.CloseWaitForm()
            XtraMessageBox.Show("Μη Αναμενόμενο Σφάλμα (BTN_Restore_Layout_ItemClick)." & vbCrLf & "Σφάλμα: " + myerror.Message & " " & If(myerror.InnerException IsNot Nothing, myerror.InnerException.ToString(), ""), "Μήνυμα Σφάλματος", MessageBoxButtons.OK, MessageBoxIcon.Error)

        Finally

            If SplashScreenManager1.IsSplashFormVisible Then SplashScreenManager1.CloseWaitForm()

        End Try

    End Sub

    ''' <summary>
    ''' Turning the find panel on also clears CHK_Show_Changed, because that option is refused while
    ''' the find panel isolates rows. Turning it off clears the find text first, so no hidden find
    ''' filter keeps rows out of view.
    ''' </summary>
    Private Sub Chk_Show_Find_CheckedChanged(ByVal sender As Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles Chk_Show_Find.CheckedChanged

        Try

            Select Case Chk_Show_Find.Checked

                Case True

                    GV_List.OptionsFind.AlwaysVisible = True
                    Find_Type.Visibility = BarItemVisibility.Always
                    CHK_Show_Changed.Checked = False

                Case False

                    GV_List.FindFilterText = ""
                    GV_List.OptionsFind.AlwaysVisible = False
                    Find_Type.Visibility = BarItemVisibility.Never

            End Select

        Catch myerror As Exception

            XtraMessageBox.Show("Μη Αναμενόμενο Σφάλμα (Chk_Show_Find_CheckedChanged)." & vbCrLf & "Σφάλμα: " + myerror.Message & " " & If(myerror.InnerException IsNot Nothing, myerror.InnerException.ToString(), ""), "Μήνυμα Σφάλματος", MessageBoxButtons.OK, MessageBoxIcon.Error)

        End Try

    End Sub

    ''' <summary>
    ''' "1" hides rows that do not match the find text, and "2" only highlights matches. Any other
    ''' value leaves the behavior unchanged.
    ''' </summary>
    Private Sub Find_Type_EditValueChanged(ByVal sender As Object, ByVal e As EventArgs) Handles Find_Type.EditValueChanged

        Select Case Find_Type.EditValue.ToString

            Case "1"
                GV_List.OptionsFind.Behavior = FindPanelBehavior.Filter
            Case "2"
                GV_List.OptionsFind.Behavior = FindPanelBehavior.Search

        End Select

    End Sub

    ''' <summary>
    ''' Showing row filters enables column filtering and the auto filter row. It then reapplies the
    ''' expression of the saved filter selected in LUE_Row_Filter, if there is one. Hiding them
    ''' clears every column filter.
    ''' </summary>
    Private Sub Chk_Show_Row_Filters_CheckedChanged(ByVal sender As Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles Chk_Show_Row_Filters.CheckedChanged

        Try

            Select Case Chk_Show_Row_Filters.Checked

                Case True

                    Me.LUE_Row_Filter.Visibility = BarItemVisibility.Always
                    Me.Pull_Down_Menu_Filters.Visibility = BarItemVisibility.Always
                    Me.GV_List.OptionsCustomization.AllowFilter = True
                    Me.GV_List.OptionsView.ShowAutoFilterRow = True

                    If Me.LUE_Row_Filter.EditValue IsNot Nothing Then

                        ' The lookup returns the row of the "Filters" table whose Κωδ. equals the
                        ' selected value. Its hidden Filter column holds the saved filter
                        ' expression.
                        Dim drv As DataRowView = CType(REP_LUE_Row_Filter.GetDataSourceRowByKeyValue(Me.LUE_Row_Filter.EditValue), DataRowView)
                        GV_List.ActiveFilterString = drv("Filter").ToString

                    End If

                Case False

                    Me.LUE_Row_Filter.Visibility = BarItemVisibility.Never
                    Me.Pull_Down_Menu_Filters.Visibility = BarItemVisibility.Never
                    Me.GV_List.OptionsCustomization.AllowFilter = False
                    Me.GV_List.OptionsView.ShowAutoFilterRow = False
                    Me.GV_List.ClearColumnsFilter()

            End Select

        Catch myerror As Exception

            XtraMessageBox.Show("Μη Αναμενόμενο Σφάλμα (Chk_Show_Row_Filters_CheckedChanged)." & vbCrLf & "Σφάλμα: " + myerror.Message & " " & If(myerror.InnerException IsNot Nothing, myerror.InnerException.ToString(), ""), "Μήνυμα Σφάλματος", MessageBoxButtons.OK, MessageBoxIcon.Error)

        End Try

    End Sub

    ''' <summary>
    ''' Loads the current user's saved filters for this form into the lookup, with Κωδ. as the value
    ''' and Όνομα Φίλτρου as the display text. The Filter column stays in the data source but is
    ''' hidden, so handlers can read the expression from the selected row.
    ''' </summary>
    Private Sub Fr_Load_Row_Filters()

        Try

            Dim DB_String_Query As String

            DB_String_Query = "SELECT nr01 AS 'Κωδ.', name AS `Όνομα Φίλτρου`, Value AS `Filter` FROM [DEM_DB].m0_settings_layout_filters WHERE Type = 'Filter' AND User = '" & EscapeSTR(MainForm.Username) & "' AND Form_Name = '" & Me.Name & "'"
            If TMP_DataSet.Tables.Contains("Filters") Then TMP_DataSet.Tables.Remove("Filters")
            TMP_DataSet.Tables.Add(RETURN_TABLE(DB_String_Query, "Filters"))

            REP_LUE_Row_Filter.DisplayMember = "Όνομα Φίλτρου"
            REP_LUE_Row_Filter.ValueMember = "Κωδ."
            REP_LUE_Row_Filter.DataSource = TMP_DataSet.Tables("Filters")

            REP_LUE_Row_Filter.PopulateColumns()
            ' Columns are populated in query order (Κωδ., Όνομα Φίλτρου, Filter), so index 1 makes
            ' incremental search match on the filter name.
            REP_LUE_Row_Filter.AutoSearchColumnIndex = 1
            REP_LUE_Row_Filter.Columns("Κωδ.").Width = 15
            REP_LUE_Row_Filter.Columns("Filter").Visible = False

            ' Clearing the selection raises LUE_Row_Filter_EditValueChanged if a filter was
            ' selected, and that handler clears the grid's active filter.
            ' BTN_Save_Filter_ItemClick relies on this order: it reloads first and then selects
            ' the new row.
            Me.LUE_Row_Filter.EditValue = Nothing

        Catch myerror As Exception

            XtraMessageBox.Show("Μη Αναμενόμενο Σφάλμα (Fr_Load_Row_Filters)." & vbCrLf & "Σφάλμα: " + myerror.Message & " " & If(myerror.InnerException IsNot Nothing, myerror.InnerException.ToString(), ""), "Μήνυμα Σφάλματος", MessageBoxButtons.OK, MessageBoxIcon.Error)

        End Try

    End Sub

    ''' <summary>
    ''' A selected saved filter replaces the whole active filter, including any conditions typed
    ''' into the auto filter row. Clearing the selection removes all filtering.
    ''' </summary>
    Private Sub LUE_Row_Filter_EditValueChanged(ByVal sender As Object, ByVal e As EventArgs) Handles LUE_Row_Filter.EditValueChanged

        Try

            If Me.LUE_Row_Filter.EditValue IsNot Nothing Then

                Dim drv As DataRowView = CType(REP_LUE_Row_Filter.GetDataSourceRowByKeyValue(Me.LUE_Row_Filter.EditValue), DataRowView)
                Me.GV_List.ActiveFilterString = drv("Filter").ToString

            Else

                Me.GV_List.ActiveFilterString = vbNullString

            End If

        Catch myerror As Exception

            XtraMessageBox.Show("Μη Αναμενόμενο Σφάλμα (LUE_Row_Filter_EditValueChanged)." & vbCrLf & "Σφάλμα: " + myerror.Message & " " & If(myerror.InnerException IsNot Nothing, myerror.InnerException.ToString(), ""), "Μήνυμα Σφάλματος", MessageBoxButtons.OK, MessageBoxIcon.Error)

        End Try

    End Sub

    ''' <summary>
    ''' Saves the grid's current filter expression under a name the user enters, for this user and
    ''' this form. It then reloads the list and selects the new entry.
    ''' </summary>
    Private Sub BTN_Save_Filter_ItemClick(ByVal sender As Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles BTN_Save_Filter.ItemClick

        Try

            If GV_List.ActiveFilterString.ToString = "" Then

                XtraMessageBox.Show("Δεν έχετε ορίσει κανένα φίλτρο.", "Μήνυμα Σφάλματος", MessageBoxButtons.OK, MessageBoxIcon.Error)
                Exit Sub

            End If

            Dim NewTextEdit As New TextEdit
            Dim args As New XtraInputBoxArgs
            args.Caption = "Νέο Φίλτρο"
            args.Prompt = "Όνομα Φίλτρου:"
            args.Editor = NewTextEdit
            args.DefaultButtonIndex = 0
            Dim result = XtraInputBox.Show(args)

            ' A cancelled input box gives Nothing, so nothing is stored.
            If result IsNot Nothing Then

                ' The name is cut to 50 characters before both the INSERT and the search below, so
                ' the stored name and the name searched for are the same.
                result = String_Limit(result.ToString, 50)

                DATABASE_UPDATE("INSERT INTO [DEM_DB].m0_settings_layout_filters (User, Form_Name, Type, Name, Value) VALUES (
'" & EscapeSTR(MainForm.Username) & "', 
'" & Me.Name & "', 
'Filter', 
'" & EscapeSTR(result.ToString) & "', 
'" & EscapeSTR(GV_List.ActiveFilterString) & "')")

                ' The list is reloaded so the new row, with its nr01, is in the "Filters" table
                ' before it is selected.
                Call Fr_Load_Row_Filters()

                Dim drv As DataRowView = Newest_Filter_Row(TMP_DataSet.Tables("Filters"), result)
                ' Setting EditValue raises LUE_Row_Filter_EditValueChanged. That handler applies
                ' the saved expression, which is the same as the one already active.
                Me.LUE_Row_Filter.EditValue = CULng(drv("Κωδ."))

                XtraMessageBox.Show("Το νέο φίλτρο αποθηκεύτηκε επιτυχώς.", "Μήνυμα Ενημέρωσης", MessageBoxButtons.OK, MessageBoxIcon.Information)

            End If

        Catch myerror As Exception

            XtraMessageBox.Show("Μη Αναμενόμενο Σφάλμα (BTN_Save_Filter_ItemClick)." & vbCrLf & "Σφάλμα: " + myerror.Message & " " & If(myerror.InnerException IsNot Nothing, myerror.InnerException.ToString(), ""), "Μήνυμα Σφάλματος", MessageBoxButtons.OK, MessageBoxIcon.Error)

        End Try

    End Sub

End Class
