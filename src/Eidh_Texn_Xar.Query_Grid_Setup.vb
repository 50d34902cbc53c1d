Imports System.IO
Imports DevExpress.XtraBars
Imports DevExpress.XtraEditors
Imports DevExpress.XtraEditors.Repository
Imports DevExpress.XtraGrid.Views.BandedGrid
Imports MySql.Data.MySqlClient

Partial Public Class Eidh_Texn_Xar
    Inherits DevExpress.XtraEditors.XtraForm

    ''' <summary>
    ''' Refreshes the item list for the chosen sub-group. It runs Fr_Run_Refresh_Query to build the
    ''' List table, rebuilds the grid's columns only when the sub-group has changed, binds the
    ''' table, and then clears the image cache. Both guards return before the Try, so no wait form
    ''' is shown when editing is on or no sub-group is selected. BTN_Restore_Layout also reaches
    ''' this handler through PerformClick.
    ''' </summary>
    Private Sub BTN_Refresh_ItemClick(sender As Object, e As ItemClickEventArgs) Handles BTN_Refresh.ItemClick

        ' Σε Κατάσταση Τροποποίησης, δεν καλείται
        If CHK_Enable_Edit.Checked = True Then XtraMessageBox.Show("Η Τροποποίηση Τιμών είναι ενεργοποιημένη. Δεν μπορείτε να κάνετε ανανέωση λίστας.", "Μήνυμα Ενημέρωσης", MessageBoxButtons.OK, MessageBoxIcon.Information) : Exit Sub

        Try

            ' Έλεγχος ανανέωσης
            If LUE_Ypoomades_Eidwn.EditValue Is Nothing OrElse LUE_Ypoomades_Eidwn.EditValue.ToString = "" Then XtraMessageBox.Show("Δεν έχετε επιλέξει Υποομάδα Ειδών", "Μήνυμα Σφάλματος", MessageBoxButtons.OK, MessageBoxIcon.Error) : Exit Sub

            ' The wait form may already be open when BTN_Restore_Layout has called this handler,
            ' so it is opened only if it is not visible. The Finally block closes it on every path
            ' through the Try, including the early Exit Sub.
            If Not SplashScreenManager1.IsSplashFormVisible Then
                SplashScreenManager1.ShowWaitForm()
            End If
            SplashScreenManager1.SetWaitFormDescription("Ανανέωση λίστας σε εξέλιξη...")

            ' Κλήση Procedure
            Fr_Run_Refresh_Query()
            ' Fr_Run_Refresh_Query catches its own errors and removes List when the query fails,
            ' so a missing table means the error has already been shown. Leaving here skips the
            ' reset of Ypoomada_Changed, so the next refresh rebuilds the characteristic columns
            ' again.
            If Not TMP_DataSet.Tables.Contains("List") Then Exit Sub

            ' The binding is dropped before Fr_Grid_Arxikopoihsh clears and recreates the view's
            ' columns and bands. The new table is bound only after those columns exist.
            Grid_List.DataSource = Nothing

            ' The rebuild depends on the TX_Xarakthristika table and the Col_Grid_LUE_TX editors
            ' that Fr_Run_Refresh_Query has just produced for the new sub-group. That is why the
            ' rebuild must come after the query call.
            If Ypoomada_Changed Then
                Fr_Grid_Arxikopoihsh()
            End If

            ' Ανανέωση Grid
            Grid_List.DataSource = TMP_DataSet.Tables("List")

            'Καθαρίζουμε το Dictionary με τις ΕΙΚΟΝΕΣ που έχουν φορτωθεί ώστε να ξαναφορτώσει όταν γίνει αλλαγή
            Dic_Images.Clear()

            ' Έτοιμοι για νέα Ανανέωση
            Ypoomada_Changed = False

        Catch ex As Exception
            XtraMessageBox.Show("Μη Αναμενόμενο Σφάλμα (BTN_Refresh_ItemClick)." & vbNewLine & "Σφάλμα: " + ex.Message + " " + If(ex.InnerException Is Nothing, "", ex.InnerException.ToString) + "", "Μήνυμα Σφάλματος", MessageBoxButtons.OK, MessageBoxIcon.Error)
        Finally
            If SplashScreenManager1.IsSplashFormVisible Then
                SplashScreenManager1.CloseWaitForm()
            End If
        End Try
    End Sub
    ''' <summary>
    ''' Builds and runs the list query. When Ypoomada_Changed is set, it first saves the current
    ''' layout and loads the characteristic group for the selected group and sub-group. For each
    ''' characteristic it adds a lookup table and editor, a select-list field (TX_Pedia_For_Query)
    ''' and a pair of joins (TX_Left_Join). The filter selections are then put into the main SQL
    ''' template, and the result replaces the List table in TMP_DataSet. On any error, List is
    ''' removed so the caller can detect the failure.
    ''' </summary>
    Private Sub Fr_Run_Refresh_Query()

        Try

            ' Φτιάχνουμε Τεχνικά Χαρακτηριστικά
            If Ypoomada_Changed Then

                ' GV_List.Tag holds the sub-group that the current columns were built for, and it
                ' is empty on the first load. The layout is saved only when a previous sub-group
                ' exists, so the old sub-group's column arrangement is stored before the columns
                ' are replaced.
                If GV_List IsNot Nothing AndAlso GV_List.Tag IsNot Nothing AndAlso GV_List.Tag.ToString <> "" Then

                    ' Επειδή αν το Layout περιέχει Filter ή Search Field και αλλάξουν τα Τεχνικά Χαρακτηριστικά σε επόμενη εισαγωγή Λείπει ολόκληρη η στήλη
                    ' Και έμενε Filtered και δεν εμφανιζόταν καθόλου η στήλη, ενώ ούτε και το Search Field (Find) είχε κείμενο, οπότε φαινόταν σαν να έλειπε η στήλη
                    Chk_Show_Find.Checked = False
                    Chk_Show_Row_Filters.Checked = False

                    ' SaveLayoutToStream writes into this in-memory stream. ToArray then hands the
                    ' whole layout to Save_Grid_Layout as bytes, keyed by the form name and the
                    ' view name (View_Main after Fr_Grid_Arxikopoihsh).
                    Dim T01_Layout As New MemoryStream
                    GV_List.SaveLayoutToStream(T01_Layout)

                    Save_Grid_Layout(Me.Name, GV_List.Name, T01_Layout.ToArray())

                End If

                ' The new sub-group is recorded here, so the next change of sub-group knows that
                ' there is a layout to save.
                GV_List.Tag = LUE_Ypoomades_Eidwn.EditValue.ToString

                ' Both strings are rebuilt from scratch. If no characteristic group is found, they
                ' stay empty and the placeholders in the main query disappear.
                TX_Pedia_For_Query = ""
                TX_Left_Join = ""

                TX_Xarakthristika_List.Clear()

                ' DataSet.Tables.Add throws if a table with the same name already exists. For that
                ' reason, every named table is removed before RETURN_TABLE's result is added
                ' again.
                If TMP_DataSet.Tables.Contains("TX_Xarakthristika") Then TMP_DataSet.Tables.Remove("TX_Xarakthristika")

                Dim TX_i55 As String, TX_i53 As String

                ' The checked groups are placed into the IN list as they stand. An empty selection
                ' becomes '' so the statement stays valid; it then matches only rows whose p010 is
                ' an empty string.
                TX_i55 = "SELECT
						nr01	AS `ΜΚ`,
						p02		AS `Πέριγραφή`
					FROM [PEG_DB].i54
					WHERE p010 IN (" & If(CHK_Omades_Eidwn.EditValue.ToString <> "", CHK_Omades_Eidwn.EditValue.ToString, "''") & ")			/* = Κωδικός ομάδας ειδών */
					  AND p011 = '" & Fr_Sql_Literal(LUE_Ypoomades_Eidwn.EditValue.ToString) & "'"

                If TMP_DataSet.Tables.Contains("TX_omada") Then TMP_DataSet.Tables.Remove("TX_omada")

                TMP_DataSet.Tables.Add(RETURN_TABLE(TX_i55, "TX_omada"))

                ' The row count chooses among three cases. With exactly one group, the
                ' characteristics are built. With more than one, or with none, a message is shown
                ' and TX_Xarakthristika stays removed. The list then loads with no characteristic
                ' columns.
                Dim Omada_Rows_Count As Integer = TMP_DataSet.Tables("TX_omada").Rows.Count

                ' Αν υπάρχει ρυθμισμένη Ομάδα και Υποομάδα Ειδών Τεχνικών Χαρακτηριστικών, συμπληρώνουμε
                If Omada_Rows_Count = 1 Then
                    TX_Kwd_Omadas_Xarakthristikwn = TMP_DataSet.Tables("TX_omada").Rows(0)("ΜΚ").ToString

                    ' The variable starts at -1 and is incremented on every row, so Row_Index
                    ' numbers the rows 0, 1, 2 and so on. Later code relies on this: it uses
                    ' Row_Index both as the table's row position and as the index into
                    ' Col_Grid_LUE_TX and Col_TX.
                    TX_i53 = "SET @rownum = -1;
							SELECT
								i53.nr01				AS `ΜΚ`,
								i53.p01					AS `Κωδ.`,
								i53.p02					AS `Περιγραφή`,
								i53.tax					AS `Διαδοχή`,
								@rownum := @rownum + 1	AS `Row_Index`
							FROM [PEG_DB].i53
							LEFT JOIN [PEG_DB].i55 ON i53.p01 = i55.p02
							WHERE i55.p01 = '" & Fr_Sql_Literal(TX_Kwd_Omadas_Xarakthristikwn) & "'"

                    TMP_DataSet.Tables.Add(RETURN_TABLE(TX_i53, "TX_Xarakthristika"))

                    ' Each characteristic row produces four things: its own lookup table
                    ' (TX_Grid_REP_n), a select field, two joins, and a grid lookup editor. All
                    ' four are keyed by the same Row_Index n.
                    For Each r As DataRow In TMP_DataSet.Tables("TX_Xarakthristika").Rows
                        TX_Xarakthristika_List.Add(r("Περιγραφή").ToString)

                        ' The first SELECT adds a row with code '0' and a blank text. The main
                        ' query turns a missing value into 0 through IFNULL(xar_n.nr01, 0), so
                        ' items without a value show a blank in the lookup instead of an unmatched
                        ' code. The column alias is the characteristic's description, which is why
                        ' DisplayMember below uses the same name.
                        Dim TXGrid_REP As String = "SELECT
									'0'					AS `Κωδικός`,
									' '					AS `" & Fr_Sql_Identifier(r("Περιγραφή").ToString) & "`
								UNION SELECT
									i60.nr01			AS `Κωδικός`,
									i60.p02				AS `" & Fr_Sql_Identifier(r("Περιγραφή").ToString) & "`
								FROM [PEG_DB].i60
								LEFT JOIN [PEG_DB].i53 ON i60.p01 = i53.p01
								WHERE i53.p01 = '" & Fr_Sql_Literal(r("Κωδ.").ToString) & "'
								ORDER BY `" & Fr_Sql_Identifier(r("Περιγραφή").ToString) & "`"

                        ' Row_Index comes from the query's counter. Here it becomes the suffix of
                        ' the table name and of the SQL aliases.
                        Dim My_Index_0 As Integer = r("Row_Index")
                        If TMP_DataSet.Tables.Contains("TX_Grid_REP_" & My_Index_0.ToString) Then TMP_DataSet.Tables.Remove("TX_Grid_REP_" & My_Index_0.ToString)
                        TMP_DataSet.Tables.Add(RETURN_TABLE(TXGrid_REP, "TX_Grid_REP_" & My_Index_0.ToString))

                        ' For Row_Index 0 with the description Χρώμα, this appends
                        ' IFNULL(xar_0.nr01, 0) AS `Χρώμα`, followed by a comma. The trailing
                        ' comma is needed because the template continues with the Υπόλοιπο
                        ' Αποθηκών field right after the placeholder. The description is read
                        ' through Rows(My_Index_0), which equals r only because Row_Index matches
                        ' the row's position.
                        TX_Pedia_For_Query += "IFNULL(xar_" + My_Index_0.ToString + ".nr01, 0) AS `" + Fr_Sql_Identifier(TMP_DataSet.Tables("TX_Xarakthristika").Rows(My_Index_0)("Περιγραφή").ToString) + "`, " & vbNewLine

                        ' For n = 0, the first join links i39_xar_0 to the item on i00.nr01,
                        ' restricted to this group's code (p07) and this characteristic's code
                        ' (p02). The second join reaches xar_0 through i39_xar_0.p08. Giving each
                        ' characteristic its own alias pair lets many of them be joined side by
                        ' side in one query.
                        TX_Left_Join += "LEFT JOIN [PEG_DB].i39 AS `i39_xar_" + My_Index_0.ToString + "` ON i00.nr01 = i39_xar_" + My_Index_0.ToString + ".i00 " + "  AND i39_xar_" + My_Index_0.ToString + ".p07 = '" + Fr_Sql_Literal(TX_Kwd_Omadas_Xarakthristikwn) + "'" + " AND i39_xar_" + My_Index_0.ToString + ".p02 = '" + Fr_Sql_Literal(TMP_DataSet.Tables("TX_Xarakthristika").Rows(My_Index_0)("Κωδ.").ToString) + "'" & vbNewLine
                        TX_Left_Join += "LEFT JOIN [PEG_DB].i60 AS `xar_" + My_Index_0.ToString + "` ON i39_xar_" + My_Index_0.ToString + ".p08 = xar_" + My_Index_0.ToString + ".nr01" & vbNewLine

                        ' An editor left over from an earlier build with the same index is first
                        ' detached from the change handler and then removed from the grid's
                        ' repository. This stops the old editor from raising
                        ' Col_Grid_LUE_Editor_EditValueChanged, and it keeps editors from piling
                        ' up across sub-group changes.
                        If Col_Grid_LUE_TX(My_Index_0) IsNot Nothing AndAlso Grid_List.RepositoryItems.Contains(Col_Grid_LUE_TX(My_Index_0)) Then
                            RemoveHandler Col_Grid_LUE_TX(My_Index_0).EditValueChanged, AddressOf Col_Grid_LUE_Editor_EditValueChanged
                            Grid_List.RepositoryItems.Remove(Col_Grid_LUE_TX(My_Index_0))
                        End If

                        Col_Grid_LUE_TX(My_Index_0) = New RepositoryItemGridLookUpEdit With {
                            .DataSource = TMP_DataSet.Tables("TX_Grid_REP_" & My_Index_0.ToString),
                            .ValueMember = "Κωδικός",
                            .DisplayMember = r("Περιγραφή").ToString
                        }

                        Grid_List.RepositoryItems.Add(Col_Grid_LUE_TX(My_Index_0))

                        AddHandler Col_Grid_LUE_TX(My_Index_0).EditValueChanged, AddressOf Col_Grid_LUE_Editor_EditValueChanged
                    Next
                ElseIf Omada_Rows_Count > 1 Then
                    ' In this case no characteristic table is added, so Fr_Grid_Arxikopoihsh
                    ' creates an empty Τεχνικά Χαρακτηριστικά band.
                    XtraMessageBox.Show("Βρέθηκαν πολλές ομάδες Τεχνικών Χαρακτηριστικών που αφορούν την ίδια Ομάδα & Υποομάδα Ειδών. Διορθώστε το λάθος για να προχωρήσετε.",
                            "Μήνυμα Σφάλματος", MessageBoxButtons.OK, MessageBoxIcon.Error)
                ElseIf Omada_Rows_Count < 1 Then
                    XtraMessageBox.Show("Δεν βρέθηκε ρυθμισμένη ομάδα Συγκριτικών Τεχνικών Χαρακτηριστικών για την επιλεγμένη Ομάδα & Υποομάδα Ειδών.", "Μήνυμα Ενημέρωσης", MessageBoxButtons.OK, MessageBoxIcon.Information)
                End If
                ' This runs after every change of sub-group, whichever branch was taken above, so
                ' the row filters follow the newly built characteristics.
                Fr_Load_Row_Filters()
            End If

            ' This template yields one row per item code (GROUP BY i00.pno), even when the image
            ' joins or the characteristic joins match several rows. The five [%%...%%] filter
            ' placeholders and the two TX placeholders are replaced below. Several fields are
            ' returned twice under different names: one copy shows the raw code, and the other is
            ' displayed through a lookup editor in the grid.
            Dim TX_SQL_For_Query As String = "SET SESSION group_concat_max_len = 1000000;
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

					IF(IFNULL(i00.ps01, '0') = '0', '0', '1')	AS `Παρακολουθεί Serial Number`,
					IF(IFNULL(i00.p904, '0') = '0', '0', '1')	AS `Παρακολουθεί Παρτίδες`,

					i00.pd10                                    AS `Λεκτικό 1 (Κωδ. Amparex)`,
                    i00.pd11                                    AS `Λεκτικό 2 (Κωδ. ΕΟΠΠΥ)`,
                    i00.pd12                                    AS `Λεκτικό 3 (GTIN)`,
                    IF(i00.pd20 = '0', '0', '1')				AS `Λογικό 1 (Συμμετέχει στο B2B)`,
					IF(i00.pd21 = '0', '0', '1')				AS `Λογικό 2`,
                    i00.pd30                                    AS `Αριθμός 1 (Ταξινόμηση B2B)`,

					[%%TX_Pedia%%]

					@ypoloipo := ROUND(IFNULL(i01_tot2.ypolp, 0), 2)													AS `Υπόλοιπο Αποθηκών`,

					@timh := (SELECT ROUND(i01_kin1.koeis / IF(i01_kin1.poseis <> 0, i01_kin1.poseis, i01_kin1.p03), 2)
							 FROM [PEG_DB].i01_kin1
							 WHERE i01_kin1.p01 = i00.pno AND i01_kin1.saxeis = 1
							 ORDER BY CONCAT (i01_kin1.p013, ' ' , i01_kin1.p013t) DESC LIMIT 1)		                AS `Τελ. Τιμή Αγορών`,

                    IFNULL((@ypoloipo * @timh), 0)		                                                                AS `Αξία Είδους στην Αποθήκη`,

					(SELECT i01_kin1.p013
						FROM [PEG_DB].i01_kin1
						WHERE i01_kin1.p01 = i00.pno AND i01_kin1.saxeis = 1
						ORDER BY CONCAT (i01_kin1.p013, ' ' , i01_kin1.p013t) DESC LIMIT 1)								AS `Τελ. Κίνηση Αγορών`,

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

					CAST(CONCAT(i00.remfdate, ' ', i00.remftime) AS DATETIME)	AS `Ημ. Καταχώρησης`,
				    i00.remfuser												AS `Χρήστης Καταχώρησης`,
	                CAST(CONCAT(i00.remdate, ' ', i00.remtime) AS DATETIME)		AS `Ημ. Τελευταίας Τροποποίησης`,
		            i00.remuser													AS `Χρήστης Τελευταίας Τροποποίησης`
					
				FROM [PEG_DB].i00

				LEFT JOIN [PEG_DB].i01_tot2				ON i00.pno						 = i01_tot2.code					/* Υπόλοιπα - Σύνολα Ειδών (Μόνο όσα Κινήθηκαν) */
				LEFT JOIN [DEM_DB].m0_image_apothikhs	ON i00.nr01						 = m0_image_apothikhs.nr01_i00
				LEFT JOIN [DEM_DB].m0_image_gallery		ON m0_image_apothikhs.nr01_image = m0_image_gallery.nr01


				[%%TX_LEFT_JOIN%%]

				WHERE i00.p602  IN ([%%Promhtheytes%%])
				  AND i00.p62   IN ([%%Typoi%%])
				  AND i00.p9907 IN ([%%Kataskeyastes%%])
				  AND i00.p9901 IN ([%%Omades%%])
				  AND i00.p9902 IN ([%%Ypoomades%%])
				  AND IFNULL(i00.p203, '0') IN ([%%Energo%%])

				GROUP BY i00.pno				
				ORDER BY i00.pno DESC"

            ' Each placeholder receives the checked values of its control as an IN list. An empty
            ' selection becomes '' to avoid an empty IN (), which MySQL rejects; such a filter
            ' then matches only rows whose field is an empty string.
            TX_SQL_For_Query = TX_SQL_For_Query.Replace("[%%Promhtheytes%%]", If(CHK_Promhtheytes.EditValue.ToString <> "", CHK_Promhtheytes.EditValue.ToString, "''"))
            TX_SQL_For_Query = TX_SQL_For_Query.Replace("[%%Typoi%%]", If(CHK_Typoi_Eidwn.EditValue.ToString <> "", CHK_Typoi_Eidwn.EditValue.ToString, "''"))
            TX_SQL_For_Query = TX_SQL_For_Query.Replace("[%%Kataskeyastes%%]", If(CHK_Kataskeyastes.EditValue.ToString <> "", CHK_Kataskeyastes.EditValue.ToString, "''"))
            TX_SQL_For_Query = TX_SQL_For_Query.Replace("[%%Omades%%]", If(CHK_Omades_Eidwn.EditValue.ToString <> "", CHK_Omades_Eidwn.EditValue.ToString, "''"))
            TX_SQL_For_Query = TX_SQL_For_Query.Replace("[%%Ypoomades%%]", If(LUE_Ypoomades_Eidwn.EditValue.ToString <> "", LUE_Ypoomades_Eidwn.EditValue.ToString, "''"))

            ' A NULL or '0' in i00.p203 counts as '0', and such an item is shown as Ενεργό = '1'.
            ' Choice 1 allows '0' and '1', so every item is listed. Choice 2 allows only '0', so
            ' only active items are listed. Any other choice allows only '1', so only inactive
            ' items are listed.
            TX_SQL_For_Query = TX_SQL_For_Query.Replace("[%%Energo%%]", If(RDG_Energa.EditValue.ToString = "1", "'0', '1'", If(RDG_Energa.EditValue.ToString = "2", "'0'", "'1'")))

            ' With no characteristics, both strings are empty. The template still parses because
            ' the field before the TX_Pedia placeholder already ends with a comma.
            TX_SQL_For_Query = TX_SQL_For_Query.Replace("[%%TX_Pedia%%]", TX_Pedia_For_Query)
            TX_SQL_For_Query = TX_SQL_For_Query.Replace("[%%TX_LEFT_JOIN%%]", TX_Left_Join)

            ' The old List table is removed just before the new one is added. A failure in
            ' RETURN_TABLE therefore leaves no List table, which BTN_Refresh checks for.
            If TMP_DataSet.Tables.Contains("List") Then TMP_DataSet.Tables.Remove("List")
            TMP_DataSet.Tables.Add(RETURN_TABLE(TX_SQL_For_Query, "List"))

        Catch ex As Exception
            ' The grid is unbound and List is dropped, so the caller's Contains("List") check
            ' stops the refresh instead of binding stale rows.
            Grid_List.DataSource = Nothing
            If TMP_DataSet.Tables.Contains("List") Then TMP_DataSet.Tables.Remove("List")
            XtraMessageBox.Show("Αδύνατη ανανέωση λίστας." & vbNewLine & "Σφάλμα: " + ex.Message + " " + If(ex.InnerException Is Nothing, "", ex.InnerException.ToString) + "", "Μήνυμα Σφάλματος", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try

    End Sub
    ''' <summary>
    ''' Resets the grid to its default layout. It deletes the saved layout of every view, clears
    ''' grouping, sorting and column filters, and turns off search and row filters. It then rebuilds
    ''' the columns and reloads the data through the refresh button.
    ''' </summary>
    Private Sub BTN_Restore_Layout_ItemClick(sender As Object, e As ItemClickEventArgs) Handles BTN_Restore_Layout.ItemClick

        If CHK_Enable_Edit.Checked = True Then XtraMessageBox.Show("Η Τροποποίηση Τιμών είναι ενεργοποιημένη. Δεν μπορείτε να κάνετε Επαναφορά Layout.", "Μήνυμα Ενημέρωσης", MessageBoxButtons.OK, MessageBoxIcon.Information) : Exit Sub

        If LUE_Ypoomades_Eidwn.EditValue Is Nothing OrElse LUE_Ypoomades_Eidwn.EditValue.ToString = "" Then XtraMessageBox.Show("Δεν έχετε επιλέξει Υποομάδα Ειδών", "Μήνυμα Σφάλματος", MessageBoxButtons.OK, MessageBoxIcon.Error) : Exit Sub

        Try
            If Not SplashScreenManager1.IsSplashFormVisible Then
                SplashScreenManager1.ShowWaitForm()
            End If
            SplashScreenManager1.SetWaitFormDescription("Επαναφορά Layout σε εξέλιξη...")

            ' DoEvents lets the wait form paint before the work below blocks the UI thread.
            Application.DoEvents()

            ' Επαναφορά Layout εδώ για όλα
            For Each View As BandedGridView In Grid_List.ViewCollection
                ' Each view has its own Try, so a failed deletion is reported with that view's
                ' name and the remaining views are still reset.
                Try
                    Delete_Grid_Layout(Me.Name, View.Name)
                    View.ClearGrouping()
                    View.ClearSorting()
                    View.ClearColumnsFilter()
                Catch ex As Exception
                    XtraMessageBox.Show("Μη Αναμενόμενο Σφάλμα (BTN_Layout_Restore_ItemClick). // Αδύνατη διαγραφή View Layout [" & View.Name & "]" & vbNewLine &
                                            "Σφάλμα: " + ex.Message + " " + If(ex.InnerException Is Nothing, "", ex.InnerException.ToString) + "", "Μήνυμα Σφάλματος", MessageBoxButtons.OK, MessageBoxIcon.Error)
                End Try
            Next

            Chk_Show_Find.Checked = False
            Chk_Show_Row_Filters.Checked = False

            ' The rebuild uses the TX_Xarakthristika table already in TMP_DataSet. After the
            ' deletion above, Fr_Grid_Arxikopoihsh finds no saved layout only if Load_Grid_Layout
            ' returns Nothing; in that case it applies the default widths, colours and summaries.
            Fr_Grid_Arxikopoihsh()

            Dic_Images.Clear()

            ' PerformClick runs BTN_Refresh_ItemClick while this wait form is still open. That
            ' handler reuses the open form and closes it in its own Finally.
            Call BTN_Refresh.PerformClick()

        Catch ex As Exception
            ' The wait form is closed before the message box so that the message is not hidden
            ' behind it.
            If SplashScreenManager1.IsSplashFormVisible Then
                SplashScreenManager1.CloseWaitForm()
            End If
            XtraMessageBox.Show("Μη Αναμενόμενο Σφάλμα (BTN_Restore_Layout_ItemClick)." & vbNewLine & "Σφάλμα: " + ex.Message + " " + If(ex.InnerException Is Nothing, "", ex.InnerException.ToString) + "", "Μήνυμα Σφάλματος", MessageBoxButtons.OK, MessageBoxIcon.Error)
        Finally
            If SplashScreenManager1.IsSplashFormVisible Then
                SplashScreenManager1.CloseWaitForm()
            End If
        End Try

    End Sub
    ''' <summary>
    ''' Shows or hides the find panel together with the Find_Type bar item. MyBool is always True,
    ''' so in the checked branch the inner test always passes. Checking this box also unchecks
    ''' CHK_Show_Changed.
    ''' </summary>
    Private Sub Chk_Show_Find_CheckedChanged(sender As Object, e As ItemClickEventArgs) Handles Chk_Show_Find.CheckedChanged

        Dim MyBool As Boolean = True

        Try
            Select Case Chk_Show_Find.Checked
                Case True
                    If Chk_Show_Find.Checked = MyBool Then
                        GV_List.OptionsFind.AlwaysVisible = True
                        Find_Type.Visibility = BarItemVisibility.Always

                        CHK_Show_Changed.Checked = False
                    End If
                Case Else
                    ' The search text is cleared before the panel is hidden; otherwise a hidden
                    ' search would go on filtering the rows. Fr_Run_Refresh_Query and
                    ' BTN_Restore_Layout rely on unchecking this box to clear the search.
                    GV_List.FindFilterText = ""
                    GV_List.OptionsFind.AlwaysVisible = False
                    Find_Type.Visibility = BarItemVisibility.Never
            End Select
        Catch ex As Exception
            XtraMessageBox.Show("Μη Αναμενόμενο Σφάλμα (Chk_Show_Find_CheckedChanged)." & vbNewLine & "Σφάλμα: " + ex.Message + " " + If(ex.InnerException Is Nothing, "", ex.InnerException.ToString) + "", "Μήνυμα Σφάλματος", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try

    End Sub
    ''' <summary>
    ''' Rebuilds the item view from scratch (as in Eidh_Apothikhs): the item columns, one column per
    ''' comparative characteristic of the chosen sub-group (TX_Xarakthristika, each with its lookup
    ''' Col_Grid_LUE_TX(Row_Index)), the movement and record columns. It then restores the layout
    ''' saved under View_Main or applies the defaults. Every column starts read-only; CHK_Enable_Edit
    ''' unlocks the editable ones.
    ''' </summary>
    Private Sub Fr_Grid_Arxikopoihsh()
        Try
            ' The binding and the view list are cleared before the columns and bands are removed.
            ' GV_List is added back to ViewCollection further down.
            Grid_List.DataSource = Nothing
            Grid_List.ViewCollection.Clear()

            With GV_List
                ' View_Main is the name under which Load_Grid_Layout, Save_Grid_Layout and
                ' Delete_Grid_Layout find this view's layout.
                .Name = "View_Main"
                .Columns.Clear()
                .Bands.Clear()

                ' These options make SaveLayoutToStream and RestoreLayoutFromStream carry
                ' appearance, data settings such as sorting and grouping, and format rules, as
                ' well as column positions.
                .OptionsLayout.StoreAllOptions = True
                .OptionsLayout.Columns.StoreAppearance = True
                .OptionsLayout.StoreVisualOptions = True
                .OptionsLayout.StoreAppearance = True
                .OptionsLayout.StoreDataSettings = True
                .OptionsLayout.StoreFormatRules = True

                .Appearance.FocusedCell.ForeColor = Color.Blue
                .Appearance.FocusedRow.ForeColor = Color.Blue

                .OptionsCustomization.AllowColumnMoving = True
                .OptionsCustomization.AllowSort = True
                ' Header filtering is turned off in the column menu. Filtering is left to the find
                ' panel and the row filters that other controls switch on.
                .OptionsCustomization.AllowFilter = False
                .OptionsCustomization.AllowGroup = True
                .OptionsView.ShowButtonMode = DevExpress.XtraGrid.Views.Base.ShowButtonModeEnum.ShowAlways
                .OptionsView.ColumnAutoWidth = False
                .OptionsView.RowAutoHeight = True
                .OptionsView.ColumnHeaderAutoHeight = DevExpress.Utils.DefaultBoolean.True
                .OptionsView.ShowFooter = True
                .OptionsView.ShowGroupPanel = True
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
                .OptionsBehavior.EditorShowMode = DevExpress.Utils.EditorShowMode.MouseDownFocused
                .OptionsBehavior.Editable = True
                .OptionsBehavior.ReadOnly = False

                ' Cell selection allows rectangular copy and paste across several columns. With
                ' PasteMode.Update, pasted values overwrite the existing rows and do not add new
                ' ones.
                .OptionsSelection.MultiSelect = True
                .OptionsSelection.MultiSelectMode = DevExpress.XtraGrid.Views.Grid.GridMultiSelectMode.CellSelect
                .OptionsClipboard.CopyColumnHeaders = DevExpress.Utils.DefaultBoolean.False
                ' Paste writes into the existing rows (see GV_List_ClipboardRowPasting).
                .OptionsClipboard.PasteMode = DevExpress.Export.PasteMode.Update

                ' FieldName is the query's column name; Tag is the database field that a change is saved to.
                Dim Cols_Eidos As New List(Of BandedGridColumn) From {
                    New BandedGridColumn With {.FieldName = "ΜΚ", .Tag = "[PEG_DB].i00.nr01", .Visible = True},
                    New BandedGridColumn With {.FieldName = "Ενεργό", .Tag = "[PEG_DB].i00.p203", .Visible = True, .ColumnEdit = Col_Grid_Image_Checkbox},
                    New BandedGridColumn With {.FieldName = "Εικόνα", .Visible = True, .ColumnEdit = Col_Grid_PictureEdit, .UnboundType = DevExpress.Data.UnboundColumnType.Object},
                    New BandedGridColumn With {.FieldName = "Περιγραφή Εικόνας", .Tag = "", .Visible = True},
                    New BandedGridColumn With {.FieldName = "Κωδικός", .Visible = True},
                    New BandedGridColumn With {.FieldName = "Αντιστοιχία (Κωδ. Εργοστασίου)", .Tag = "[PEG_DB].i00.p9001", .Visible = True, .ColumnEdit = Col_Grid_Text_Antistoixia},
                    New BandedGridColumn With {.FieldName = "Περιγραφή", .Tag = "[PEG_DB].i00.name", .Visible = True, .ColumnEdit = Col_Grid_Text_Perigrafh},
                    New BandedGridColumn With {.FieldName = "Δεύτερη Περιγραφή", .Tag = "[PEG_DB].i00.p9000", .Visible = True, .ColumnEdit = Col_Grid_Text_Deyterh_Perigrafh},
                    New BandedGridColumn With {.FieldName = "Συνοπτική Περιγραφή Gr", .Tag = "[PEG_DB].i00.px01", .Visible = True, .ColumnEdit = Col_Grid_RichEdit_Synoptikh_Perigrafh_GR},
                    New BandedGridColumn With {.FieldName = "Barcode", .Tag = "[PEG_DB].i00.p01", .Visible = True, .ColumnEdit = Col_Grid_Text_Barcode},
                    New BandedGridColumn With {.FieldName = "Κωδικός Προμηθευτή", .Visible = True},
                    New BandedGridColumn With {.FieldName = "Προμηθευτής", .Tag = "[PEG_DB].i00.p602", .Visible = True, .ColumnEdit = Col_Grid_LUE_Promhteyths},
                    New BandedGridColumn With {.FieldName = "Τιμή Κόστους (Συμφωνημένη Τιμή Αγοράς)", .Tag = "[PEG_DB].i00.timh1", .Visible = True, .ColumnEdit = Col_Grid_Spin_Timh_Kostous},
                    New BandedGridColumn With {.FieldName = "Τιμή Αγοράς", .Tag = "[PEG_DB].i00.p610", .Visible = True, .ColumnEdit = Col_Grid_Spin_Timh_Agoras},
                    New BandedGridColumn With {.FieldName = "Τιμή Υπερχονδρικής", .Tag = "[PEG_DB].i00.timh4", .Visible = True, .ColumnEdit = Col_Grid_Spin_Timh_Yperxondrikhs},
                    New BandedGridColumn With {.FieldName = "Τιμή Χονδρικής", .Tag = "[PEG_DB].i00.timh3", .Visible = True, .ColumnEdit = Col_Grid_Spin_Timh_Xondrikhs},
                    New BandedGridColumn With {.FieldName = "Τιμή Λιανικής", .Tag = "[PEG_DB].i00.timh2", .Visible = True, .ColumnEdit = Col_Grid_Spin_Timh_Lianikhs},
                    New BandedGridColumn With {.FieldName = "Κωδικός Φ.Π.Α", .Visible = True},
                    New BandedGridColumn With {.FieldName = "Φ.Π.Α", .Tag = "[PEG_DB].i00.fpa", .Visible = True, .ColumnEdit = Col_Grid_LUE_FPA_Pososto},
                    New BandedGridColumn With {.FieldName = "Κωδικός Μονάδας Μέτρησης", .Visible = True},
                    New BandedGridColumn With {.FieldName = "Μονάδα Μέτρησης", .Tag = "[PEG_DB].i00.ths", .Visible = True, .ColumnEdit = Col_Grid_LUE_Mon_Metrhshs},
                    New BandedGridColumn With {.FieldName = "Κωδικός Δευτερεύουσας Μονάδας Μέτρησης", .Visible = True},
                    New BandedGridColumn With {.FieldName = "Δευτερεύουσα Μονάδα Μέτρησης", .Tag = "[PEG_DB].i00.p200", .Visible = True, .ColumnEdit = Col_Grid_LUE_Dey_Mon_Metrhshs},
                    New BandedGridColumn With {.FieldName = "Συμμετέχει σε Απογραφή", .Tag = "[PEG_DB].i00.p202", .Visible = True, .ColumnEdit = Col_Grid_Image_Checkbox},
                    New BandedGridColumn With {.FieldName = "Κωδικός Τύπου Είδους", .Visible = True},
                    New BandedGridColumn With {.FieldName = "Τύπος Είδους", .Tag = "[PEG_DB].i00.p62", .Visible = True, .ColumnEdit = Col_Grid_LUE_Typos_Eidous},
                    New BandedGridColumn With {.FieldName = "Κωδικός Κατασκευαστή", .Visible = True},
                    New BandedGridColumn With {.FieldName = "Κατασκευαστής", .Tag = "[PEG_DB].i00.p9907", .Visible = True, .ColumnEdit = Col_Grid_LUE_Kataskeyasths},
                    New BandedGridColumn With {.FieldName = "Παρακολουθεί Serial Number", .Tag = "[PEG_DB].i00.ps01", .Visible = True, .ColumnEdit = Col_Grid_Image_Checkbox},
                    New BandedGridColumn With {.FieldName = "Παρακολουθεί Παρτίδες", .Tag = "[PEG_DB].i00.p904", .Visible = True, .ColumnEdit = Col_Grid_Image_Checkbox},
                    New BandedGridColumn With {.FieldName = "Λεκτικό 1 (Κωδ. Amparex)", .Tag = "[PEG_DB].i00.pd10", .Visible = True, .ColumnEdit = Col_Grid_Text_Parametrika_Lektiko},
                    New BandedGridColumn With {.FieldName = "Λεκτικό 2 (Κωδ. ΕΟΠΠΥ)", .Tag = "[PEG_DB].i00.pd11", .Visible = True, .ColumnEdit = Col_Grid_Text_Parametrika_Lektiko},
                    New BandedGridColumn With {.FieldName = "Λεκτικό 3 (GTIN)", .Tag = "[PEG_DB].i00.pd12", .Visible = True, .ColumnEdit = Col_Grid_Text_Parametrika_Lektiko},
                    New BandedGridColumn With {.FieldName = "Λογικό 1 (Συμμετέχει στο B2B)", .Tag = "[PEG_DB].i00.pd20", .Visible = True, .ColumnEdit = Col_Grid_Image_Checkbox},
                    New BandedGridColumn With {.FieldName = "Λογικό 2", .Tag = "[PEG_DB].i00.pd21", .Visible = True, .ColumnEdit = Col_Grid_Image_Checkbox},
                    New BandedGridColumn With {.FieldName = "Αριθμός 1 (Ταξινόμηση B2B)", .Tag = "[PEG_DB].i00.pd30", .Visible = True, .ColumnEdit = Col_Grid_Spin_Parametrika_Arithmos}}

                ' One column per characteristic; a change is saved into i39 (p08 = the chosen i60 value).
                Dim Cols_TX As New List(Of BandedGridColumn)
                ' The table is present only when exactly one characteristic group was found.
                ' Otherwise the Τεχνικά Χαρακτηριστικά band stays empty.
                If TMP_DataSet.Tables.Contains("TX_Xarakthristika") Then
                    For Each r As DataRow In TMP_DataSet.Tables("TX_Xarakthristika").Rows
                        Dim My_Index_0 As Integer = CInt(r("Row_Index"))
                        ' FieldName must equal the alias that Fr_Run_Refresh_Query gave this
                        ' characteristic, so the column binds to that query field. The editor with
                        ' the same index shows the value's text for the numeric code.
                        Col_TX(My_Index_0) = New BandedGridColumn With {.FieldName = r("Περιγραφή").ToString, .Tag = "[PEG_DB].i39.p08", .Visible = True, .ColumnEdit = Col_Grid_LUE_TX(My_Index_0)}
                        Cols_TX.Add(Col_TX(My_Index_0))
                    Next
                End If

                Dim Cols_Kinhsh As New List(Of BandedGridColumn) From {
                    New BandedGridColumn With {.FieldName = "Υπόλοιπο Αποθηκών", .Visible = True},
                    New BandedGridColumn With {.FieldName = "Τελ. Τιμή Αγορών", .Visible = True},
                    New BandedGridColumn With {.FieldName = "Αξία Είδους στην Αποθήκη", .Visible = True},
                    New BandedGridColumn With {.FieldName = "Τελ. Κίνηση Αγορών", .Visible = True},
                    New BandedGridColumn With {.FieldName = "Τελ. Κίνηση Πωλήσεων", .Visible = True},
                    New BandedGridColumn With {.FieldName = "Τελευταίος Πελάτης", .Visible = True}}

                Dim Cols_Eggrafh As New List(Of BandedGridColumn) From {
                    New BandedGridColumn With {.FieldName = "Ημ. Καταχώρησης", .Visible = True},
                    New BandedGridColumn With {.FieldName = "Χρήστης Καταχώρησης", .Visible = True},
                    New BandedGridColumn With {.FieldName = "Ημ. Τελευταίας Τροποποίησης", .Visible = True},
                    New BandedGridColumn With {.FieldName = "Χρήστης Τελευταίας Τροποποίησης", .Visible = True}}

                ' VisibleIndex fixes the order of the bands as item details, characteristics,
                ' movement and record data. A restored layout may later change this order.
                Dim Band_Category_00 As New GridBand With {.Caption = "Στοιχεία Είδους", .Name = "Στοιχεία Είδους", .VisibleIndex = 1}
                Dim Band_Category_TX As New GridBand With {.Caption = "Τεχνικά Χαρακτηριστικά", .Name = "Τεχνικά Χαρακτηριστικά", .VisibleIndex = 2}
                Dim Band_Category_01 As New GridBand With {.Caption = "Στοιχεία Κίνησης Είδους", .Name = "Στοιχεία Κίνησης Είδους", .VisibleIndex = 3}
                Dim Band_Category_02 As New GridBand With {.Caption = "Στοιχεία Εγγραφής Είδους", .Name = "Στοιχεία Εγγραφής Είδους", .VisibleIndex = 4}
                Band_Category_00.ImageOptions.Image = My.Resources.boproduct_16x16
                Band_Category_TX.ImageOptions.Image = My.Resources.properties_16x16
                Band_Category_01.ImageOptions.Image = My.Resources.Arrows_right_left
                Band_Category_02.ImageOptions.Image = My.Resources.Record_Info_16x16

                Grid_List.ViewCollection.Add(GV_List)
                .Bands.AddRange(New GridBand() {Band_Category_00, Band_Category_TX, Band_Category_01, Band_Category_02})
                For Each Col As BandedGridColumn In Cols_Eidos : Band_Category_00.Columns.Add(Col) : Next
                For Each Col As BandedGridColumn In Cols_TX : Band_Category_TX.Columns.Add(Col) : Next
                For Each Col As BandedGridColumn In Cols_Kinhsh : Band_Category_01.Columns.Add(Col) : Next
                For Each Col As BandedGridColumn In Cols_Eggrafh : Band_Category_02.Columns.Add(Col) : Next

                ' Display formats and editing masks, as in Eidh_Apothikhs.
                For Each Field As String In {"Τιμή Κόστους (Συμφωνημένη Τιμή Αγοράς)", "Τιμή Αγοράς", "Τιμή Υπερχονδρικής", "Τιμή Χονδρικής", "Τιμή Λιανικής", "Τελ. Τιμή Αγορών", "Αξία Είδους στην Αποθήκη"}
                    ' Each name in these lists must match the FieldName of a column defined above.
                    ' A missing name gives a null column, and the resulting exception ends the
                    ' whole setup in the Catch below.
                    .Columns(Field).DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric
                    .Columns(Field).DisplayFormat.FormatString = "#,0.00 €"
                Next
                .Columns("Αριθμός 1 (Ταξινόμηση B2B)").DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric
                .Columns("Αριθμός 1 (Ταξινόμηση B2B)").DisplayFormat.FormatString = "n0"
                .Columns("Υπόλοιπο Αποθηκών").DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric
                .Columns("Υπόλοιπο Αποθηκών").DisplayFormat.FormatString = "#,0.00"
                For Each Field As String In {"Τελ. Κίνηση Αγορών", "Τελ. Κίνηση Πωλήσεων"}
                    .Columns(Field).DisplayFormat.FormatType = DevExpress.Utils.FormatType.DateTime
                    .Columns(Field).DisplayFormat.FormatString = "dd/MM/yyyy"
                Next
                For Each Field As String In {"Ημ. Καταχώρησης", "Ημ. Τελευταίας Τροποποίησης"}
                    .Columns(Field).DisplayFormat.FormatType = DevExpress.Utils.FormatType.DateTime
                    .Columns(Field).DisplayFormat.FormatString = "dd/MM/yyyy HH:mm:ss"
                Next
                ' The masks are set on the shared repository editors, so they apply to every
                ' column that uses the same editor.
                Col_Grid_Spin_Timh_Kostous.MaskSettings.MaskExpression = "n2"
                Col_Grid_Spin_Timh_Agoras.MaskSettings.MaskExpression = "n2"
                Col_Grid_Spin_Timh_Yperxondrikhs.MaskSettings.MaskExpression = "n2"
                Col_Grid_Spin_Timh_Xondrikhs.MaskSettings.MaskExpression = "n2"
                Col_Grid_Spin_Timh_Lianikhs.MaskSettings.MaskExpression = "n2"
                Col_Grid_Spin_Parametrika_Arithmos.MaskSettings.MaskExpression = "n0"

                ' A saved layout replaces all the defaults below. The colours, widths, hidden
                ' columns and summaries apply only when Load_Grid_Layout returns Nothing.
                Dim Get_Grid_Layout As Byte() = Load_Grid_Layout(Me.Name, .Name)
                If Get_Grid_Layout IsNot Nothing Then
                    .RestoreLayoutFromStream(New MemoryStream(Get_Grid_Layout))
                Else
                    Band_Category_00.AppearanceHeader.BackColor = Color.Aquamarine
                    Band_Category_TX.AppearanceHeader.BackColor = Color.PaleTurquoise
                    Band_Category_01.AppearanceHeader.BackColor = Color.LightYellow
                    Band_Category_02.AppearanceHeader.BackColor = Color.SkyBlue
                    ' Each column header takes the back colour of its band, which was set just
                    ' above. The characteristic columns thus share their band's PaleTurquoise.
                    For Band_Count As Integer = 0 To .Bands.Count - 1
                        .Bands(Band_Count).AppearanceHeader.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
                        .Bands(Band_Count).AppearanceHeader.FontStyleDelta = FontStyle.Bold
                        For Grid_Column_Count As Integer = 0 To .Bands(Band_Count).Columns.Count - 1
                            .Bands(Band_Count).Columns(Grid_Column_Count).AppearanceHeader.BackColor = .Bands(Band_Count).AppearanceHeader.BackColor
                            .Bands(Band_Count).Columns(Grid_Column_Count).AppearanceHeader.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
                        Next
                    Next

                    ' Default widths; the characteristic columns get 110.
                    For Col_Count As Integer = 0 To .Columns.Count - 1
                        .Columns(Col_Count).Width = 110
                    Next
                    ' Every column first gets 110, and these lists then override specific columns.
                    ' A column named in more than one list keeps the last width assigned; for
                    ' example, Κωδικός gets 70 and is later only centred.
                    For Each Field As String In {"ΜΚ", "Ενεργό", "Κωδικός", "Συμμετέχει σε Απογραφή"}
                        .Columns(Field).Width = 70
                    Next
                    .Columns("Εικόνα").Width = 40
                    For Each Field As String In {"Περιγραφή", "Δεύτερη Περιγραφή", "Συνοπτική Περιγραφή Gr"}
                        .Columns(Field).Width = 200
                    Next
                    For Each Field As String In {"Προμηθευτής", "Τελευταίος Πελάτης"}
                        .Columns(Field).Width = 150
                    Next
                    For Each Field As String In {"Τιμή Κόστους (Συμφωνημένη Τιμή Αγοράς)", "Τιμή Αγοράς", "Τιμή Υπερχονδρικής", "Τιμή Χονδρικής", "Τιμή Λιανικής", "Κωδικός Προμηθευτή", "Κωδικός Φ.Π.Α", "Φ.Π.Α", "Υπόλοιπο Αποθηκών", "Τελ. Τιμή Αγορών", "Τελ. Κίνηση Αγορών", "Τελ. Κίνηση Πωλήσεων"}
                        .Columns(Field).Width = 80
                    Next
                    For Each Field As String In {"Κωδικός", "Κωδικός Μονάδας Μέτρησης", "Κωδικός Δευτερεύουσας Μονάδας Μέτρησης", "Τελ. Κίνηση Αγορών", "Τελ. Κίνηση Πωλήσεων", "Ημ. Καταχώρησης", "Ημ. Τελευταίας Τροποποίησης"}
                        .Columns(Field).AppearanceCell.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
                    Next
                    .Columns("Φ.Π.Α").AppearanceCell.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Far

                    ' Hidden by default, as in Eidh_Apothikhs.
                    For Each Field As String In {"Εικόνα", "Περιγραφή Εικόνας", "Αντιστοιχία (Κωδ. Εργοστασίου)", "Δεύτερη Περιγραφή", "Συνοπτική Περιγραφή Gr", "Κωδικός Προμηθευτή", "Τιμή Κόστους (Συμφωνημένη Τιμή Αγοράς)", "Κωδικός Φ.Π.Α", "Κωδικός Μονάδας Μέτρησης", "Κωδικός Δευτερεύουσας Μονάδας Μέτρησης", "Δευτερεύουσα Μονάδα Μέτρησης", "Συμμετέχει σε Απογραφή", "Κωδικός Τύπου Είδους", "Τύπος Είδους", "Κωδικός Κατασκευαστή", "Παρακολουθεί Παρτίδες", "Λεκτικό 1 (Κωδ. Amparex)", "Λεκτικό 2 (Κωδ. ΕΟΠΠΥ)", "Λεκτικό 3 (GTIN)", "Λογικό 1 (Συμμετέχει στο B2B)", "Λογικό 2", "Αριθμός 1 (Ταξινόμηση B2B)"}
                        .Columns(Field).Visible = False
                    Next
                    Band_Category_02.Visible = False

                    ' The footer shows the item count and the sums of stock and value. The value
                    ' uses two fixed decimals, and stock shows at most two. The same three
                    ' summaries are repeated per group.
                    .Columns("ΜΚ").Summary.Add(New DevExpress.XtraGrid.GridColumnSummaryItem(DevExpress.Data.SummaryItemType.Count, "ΜΚ", "# {0} # "))
                    .Columns("Υπόλοιπο Αποθηκών").Summary.Add(New DevExpress.XtraGrid.GridColumnSummaryItem(DevExpress.Data.SummaryItemType.Sum, "Υπόλοιπο Αποθηκών", "{0:0,#.##} Τεμ. "))
                    .Columns("Αξία Είδους στην Αποθήκη").Summary.Add(New DevExpress.XtraGrid.GridColumnSummaryItem(DevExpress.Data.SummaryItemType.Sum, "Αξία Είδους στην Αποθήκη", "{0:0,#.00} € "))
                    ' GroupSummary is cleared before the three items are added, so rebuilding on
                    ' the same view object does not add them a second time.
                    .GroupSummary.Clear()
                    .GroupSummary.Add(New DevExpress.XtraGrid.GridGroupSummaryItem(DevExpress.Data.SummaryItemType.Count, "ΜΚ", .Columns("ΜΚ"), "# {0} # "))
                    .GroupSummary.Add(New DevExpress.XtraGrid.GridGroupSummaryItem(DevExpress.Data.SummaryItemType.Sum, "Υπόλοιπο Αποθηκών", .Columns("Υπόλοιπο Αποθηκών"), "{0:0,#.##} Τεμ. "))
                    .GroupSummary.Add(New DevExpress.XtraGrid.GridGroupSummaryItem(DevExpress.Data.SummaryItemType.Sum, "Αξία Είδους στην Αποθήκη", .Columns("Αξία Είδους στην Αποθήκη"), "{0:0,#.00} € "))
                End If

                ' Read-only until CHK_Enable_Edit is checked, whatever a restored layout holds.
                For GV_Columns_Count As Integer = 0 To .Columns.Count - 1
                    .Columns(GV_Columns_Count).OptionsColumn.AllowEdit = False
                    .Columns(GV_Columns_Count).OptionsColumn.ReadOnly = True
                Next
            End With
        Catch ex As Exception
            ' Errors during setup are shown and then swallowed. The caller goes on to bind the
            ' data to whatever columns were created up to that point.
            XtraMessageBox.Show("Μη Αναμενόμενο Σφάλμα (Fr_Grid_Arxikopoihsh)." & vbNewLine & "Σφάλμα: " & ex.Message & " " & If(Not ex.InnerException Is Nothing, ex.InnerException.ToString(), ""), "Μήνυμα Σφάλματος", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub
    ''' <summary>
    ''' A null value becomes an empty string. MySqlHelper.EscapeString then escapes quotes and
    ''' backslashes, so the text stays inside the single quotes it is placed between.
    ''' </summary>
    Private Shared Function Fr_Sql_Literal(Value As String) As String
        Return MySqlHelper.EscapeString(If(Value, ""))
    End Function
    ''' <summary>
    ''' Doubling each backtick keeps a description that contains a backtick inside the
    ''' backtick-quoted alias. For example, a`b becomes a``b.
    ''' </summary>
    Private Shared Function Fr_Sql_Identifier(Value As String) As String
        Return If(Value, "").Replace("`", "``")
    End Function
End Class
