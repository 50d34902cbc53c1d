Imports System.IO
Imports DevExpress.XtraBars
Imports DevExpress.XtraEditors
Imports DevExpress.XtraEditors.Repository
Imports DevExpress.XtraGrid.Views.BandedGrid
Imports MySql.Data.MySqlClient

Partial Public Class Eidh_Texn_Xar
    Inherits DevExpress.XtraEditors.XtraForm

    Private Sub BTN_Refresh_ItemClick(sender As Object, e As ItemClickEventArgs) Handles BTN_Refresh.ItemClick

        ' Σε Κατάσταση Τροποποίησης, δεν καλείται
        If CHK_Enable_Edit.Checked = True Then XtraMessageBox.Show("Η Τροποποίηση Τιμών είναι ενεργοποιημένη. Δεν μπορείτε να κάνετε ανανέωση λίστας.", "Μήνυμα Ενημέρωσης", MessageBoxButtons.OK, MessageBoxIcon.Information) : Exit Sub

        Try

            ' Έλεγχος ανανέωσης
            If LUE_Ypoomades_Eidwn.EditValue Is Nothing OrElse LUE_Ypoomades_Eidwn.EditValue.ToString = "" Then XtraMessageBox.Show("Δεν έχετε επιλέξει Υποομάδα Ειδών", "Μήνυμα Σφάλματος", MessageBoxButtons.OK, MessageBoxIcon.Error) : Exit Sub

            If Not SplashScreenManager1.IsSplashFormVisible Then
                SplashScreenManager1.ShowWaitForm()
            End If
            SplashScreenManager1.SetWaitFormDescription("Ανανέωση λίστας σε εξέλιξη...")

            ' Κλήση Procedure
            Fr_Run_Refresh_Query()

            Grid_List.DataSource = Nothing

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
    Private Sub Fr_Run_Refresh_Query()

        Try

            ' Φτιάχνουμε Τεχνικά Χαρακτηριστικά
            If Ypoomada_Changed Then

                If GV_List IsNot Nothing AndAlso GV_List.Tag IsNot Nothing AndAlso GV_List.Tag.ToString <> "" Then

                    ' Επειδή αν το Layout περιέχει Filter ή Search Field και αλλάξουν τα Τεχνικά Χαρακτηριστικά σε επόμενη εισαγωγή Λείπει ολόκληρη η στήλη
                    ' Και έμενε Filtered και δεν εμφανιζόταν καθόλου η στήλη, ενώ ούτε και το Search Field (Find) είχε κείμενο, οπότε φαινόταν σαν να έλειπε η στήλη
                    Chk_Show_Find.Checked = False
                    Chk_Show_Row_Filters.Checked = False

                    Dim T01_Layout As New MemoryStream
                    GV_List.SaveLayoutToStream(T01_Layout)

                    Save_Grid_Layout(Me.Name, GV_List.Name, T01_Layout.GetBuffer())

                End If

                GV_List.Tag = LUE_Ypoomades_Eidwn.EditValue.ToString

                TX_Pedia_For_Query = ""
                TX_Left_Join = ""

                TX_Xarakthristika_List.Clear()

                If TMP_DataSet.Tables.Contains("TX_Xarakthristika") Then TMP_DataSet.Tables.Remove("TX_Xarakthristika")

                Dim TX_i55 As String, TX_i53 As String

                TX_i55 = "SELECT
						nr01	AS `ΜΚ`,
						p02		AS `Πέριγραφή`
					FROM [PEG_DB].i54
					WHERE p010 = '" & Fr_Sql_Literal(CHK_Omades_Eidwn.EditValue.ToString) & "'			/* = Κωδικός ομάδας ειδών */
					  AND p011 = '" & Fr_Sql_Literal(LUE_Ypoomades_Eidwn.EditValue.ToString) & "'"

                If TMP_DataSet.Tables.Contains("TX_omada") Then TMP_DataSet.Tables.Remove("TX_omada")

                TMP_DataSet.Tables.Add(RETURN_TABLE(TX_i55, "TX_omada"))

                Dim MyTX_i55 As Integer = TMP_DataSet.Tables("TX_omada").Rows.Count

                ' Αν υπάρχει ρυθμισμένη Ομάδα και Υποομάδα Ειδών Τεχνικών Χαρακτηριστικών, συμπληρώνουμε
                If MyTX_i55 = 1 Then
                    TX_Kwd_Omadas_Xarakthristikwn = TMP_DataSet.Tables("TX_omada").Rows(0)("ΜΚ").ToString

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

                    For Each r As DataRow In TMP_DataSet.Tables("TX_Xarakthristika").Rows
                        TX_Xarakthristika_List.Add(r("Περιγραφή").ToString)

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

                        Dim My_Index_0 As Integer = r("Row_Index")
                        If TMP_DataSet.Tables.Contains("TX_Grid_REP_" & My_Index_0.ToString) Then TMP_DataSet.Tables.Remove("TX_Grid_REP_" & My_Index_0.ToString)
                        TMP_DataSet.Tables.Add(RETURN_TABLE(TXGrid_REP, "TX_Grid_REP_" & My_Index_0.ToString))

                        TX_Pedia_For_Query += "IFNULL(xar_" + My_Index_0.ToString + ".nr01, 0) AS `" + Fr_Sql_Identifier(TMP_DataSet.Tables("TX_Xarakthristika").Rows(My_Index_0)("Περιγραφή").ToString) + "`, " & vbNewLine

                        TX_Left_Join += "LEFT JOIN [PEG_DB].i39 AS `i39_xar_" + My_Index_0.ToString + "` ON i00.nr01 = i39_xar_" + My_Index_0.ToString + ".i00 " + "  AND i39_xar_" + My_Index_0.ToString + ".p07 = '" + Fr_Sql_Literal(TX_Kwd_Omadas_Xarakthristikwn) + "'" + " AND i39_xar_" + My_Index_0.ToString + ".p02 = '" + Fr_Sql_Literal(TMP_DataSet.Tables("TX_Xarakthristika").Rows(My_Index_0)("Κωδ.").ToString) + "'" & vbNewLine
                        TX_Left_Join += "LEFT JOIN [PEG_DB].i60 AS `xar_" + My_Index_0.ToString + "` ON i39_xar_" + My_Index_0.ToString + ".p08 = xar_" + My_Index_0.ToString + ".nr01" & vbNewLine

                        Col_Grid_LUE_TX(My_Index_0) = New RepositoryItemGridLookUpEdit With {
                            .DataSource = TMP_DataSet.Tables("TX_Grid_REP_" & My_Index_0.ToString),
                            .ValueMember = "Κωδικός",
                            .DisplayMember = r("Περιγραφή").ToString
                        }

                        If Grid_List.RepositoryItems.Contains(Col_Grid_LUE_TX(My_Index_0)) Then Grid_List.RepositoryItems.Remove(Col_Grid_LUE_TX(My_Index_0))

                        Grid_List.RepositoryItems.Add(Col_Grid_LUE_TX(My_Index_0))

                        AddHandler Col_Grid_LUE_TX(My_Index_0).EditValueChanged, AddressOf Col_Grid_LUE_Editor_EditValueChanged
                    Next
                ElseIf MyTX_i55 > 1 Then
                    XtraMessageBox.Show("Βρέθηκαν πολλές ομάδες Τεχνικών Χαρακτηριστικών που αφορούν την ίδια Ομάδα & Υποομάδα Ειδών. Διορθώστε το λάθος για να προχωρήσετε.",
                            "Μήνυμα Σφάλματος", MessageBoxButtons.OK, MessageBoxIcon.Error)
                ElseIf MyTX_i55 < 1 Then
                    XtraMessageBox.Show("Δεν βρέθηκε ρυθμισμένη ομάδα Συγκριτικών Τεχνικών Χαρακτηριστικών για την επιλεγμένη Ομάδα & Υποομάδα Ειδών.", "Μήνυμα Ενημέρωσης", MessageBoxButtons.OK, MessageBoxIcon.Information)
                End If
                Fr_Load_Row_Filters()
            End If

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
				  AND i00.p203  IN ([%%Energo%%])

				GROUP BY i00.pno				
				ORDER BY i00.pno DESC"

            TX_SQL_For_Query = TX_SQL_For_Query.Replace("[%%Promhtheytes%%]", If(CHK_Promhtheytes.EditValue.ToString <> "", CHK_Promhtheytes.EditValue.ToString, "''"))
            TX_SQL_For_Query = TX_SQL_For_Query.Replace("[%%Typoi%%]", If(CHK_Typoi_Eidwn.EditValue.ToString <> "", CHK_Typoi_Eidwn.EditValue.ToString, "''"))
            TX_SQL_For_Query = TX_SQL_For_Query.Replace("[%%Kataskeyastes%%]", If(CHK_Kataskeyastes.EditValue.ToString <> "", CHK_Kataskeyastes.EditValue.ToString, "''"))
            TX_SQL_For_Query = TX_SQL_For_Query.Replace("[%%Omades%%]", If(CHK_Omades_Eidwn.EditValue.ToString <> "", CHK_Omades_Eidwn.EditValue.ToString, "''"))
            TX_SQL_For_Query = TX_SQL_For_Query.Replace("[%%Ypoomades%%]", If(LUE_Ypoomades_Eidwn.EditValue.ToString <> "", LUE_Ypoomades_Eidwn.EditValue.ToString, "''"))

            TX_SQL_For_Query = TX_SQL_For_Query.Replace("[%%Energo%%]", If(RDG_Energa.EditValue.ToString = "1", "'0', '1'", If(RDG_Energa.EditValue.ToString = "2", "'0'", "'1'")))

            TX_SQL_For_Query = TX_SQL_For_Query.Replace("[%%TX_Pedia%%]", TX_Pedia_For_Query)
            TX_SQL_For_Query = TX_SQL_For_Query.Replace("[%%TX_LEFT_JOIN%%]", TX_Left_Join)

            If TMP_DataSet.Tables.Contains("List") Then TMP_DataSet.Tables.Remove("List")
            TMP_DataSet.Tables.Add(RETURN_TABLE(TX_SQL_For_Query, "List"))

        Catch ex As Exception
            Grid_List.DataSource = Nothing
            XtraMessageBox.Show("Αδύνατη ανανέωση λίστας." & vbNewLine & "Σφάλμα: " + ex.Message + " " + If(ex.InnerException Is Nothing, "", ex.InnerException.ToString) + "", "Μήνυμα Σφάλματος", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try

    End Sub
    Private Sub BTN_Restore_Layout_ItemClick(sender As Object, e As ItemClickEventArgs) Handles BTN_Restore_Layout.ItemClick

        If CHK_Enable_Edit.Checked = True Then XtraMessageBox.Show("Η Τροποποίηση Τιμών είναι ενεργοποιημένη. Δεν μπορείτε να κάνετε Επαναφορά Layout.", "Μήνυμα Ενημέρωσης", MessageBoxButtons.OK, MessageBoxIcon.Information) : Exit Sub

        If LUE_Ypoomades_Eidwn.EditValue Is Nothing OrElse LUE_Ypoomades_Eidwn.EditValue.ToString = "" Then XtraMessageBox.Show("Δεν έχετε επιλέξει Υποομάδα Ειδών", "Μήνυμα Σφάλματος", MessageBoxButtons.OK, MessageBoxIcon.Error) : Exit Sub

        Try
            If Not SplashScreenManager1.IsSplashFormVisible Then
                SplashScreenManager1.ShowWaitForm()
            End If
            SplashScreenManager1.SetWaitFormDescription("Επαναφορά Layout σε εξέλιξη...")

            Application.DoEvents()

            ' Επαναφορά Layout εδώ για όλα
            For Each View As BandedGridView In Grid_List.ViewCollection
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

            Fr_Grid_Arxikopoihsh()

            Dic_Images.Clear()

            Call BTN_Refresh.PerformClick()

        Catch ex As Exception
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
                    GV_List.FindFilterText = ""
                    GV_List.OptionsFind.AlwaysVisible = False
                    Find_Type.Visibility = BarItemVisibility.Never
            End Select
        Catch ex As Exception
            XtraMessageBox.Show("Μη Αναμενόμενο Σφάλμα (Chk_Show_Find_CheckedChanged)." & vbNewLine & "Σφάλμα: " + ex.Message + " " + If(ex.InnerException Is Nothing, "", ex.InnerException.ToString) + "", "Μήνυμα Σφάλματος", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try

    End Sub
    Private Shared Function Fr_Sql_Literal(Value As String) As String
        Return MySqlHelper.EscapeString(If(Value, ""))
    End Function
    Private Shared Function Fr_Sql_Identifier(Value As String) As String
        Return If(Value, "").Replace("`", "``")
    End Function
End Class
