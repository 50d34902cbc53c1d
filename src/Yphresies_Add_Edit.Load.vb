' Prepares the add/edit form for a subscription service or a fragmentation item when it loads,
' with a wait form shown while the work runs. The form first sets its defaults and the GV_List
' view, then turns on cell merging. In edit mode, RDG_Typos decides which table is read for
' Do_Edit_ID, and the single returned row is copied into the editors. For a service that already
' has renewals, the period and fragmentation fields are locked. Any exception closes the wait
' form, clears the grid, shows the error and cancels the form, and Finally closes the wait form on
' every path.
Imports DevExpress.XtraEditors

Partial Public Class Yphresies_Add_Edit
    Inherits DevExpress.XtraEditors.XtraForm

    ''' <summary>
    ''' Runs the steps in order: defaults and view setup come before the values read from the
    ''' database, so in edit mode the loaded values are set after the defaults.
    ''' </summary>
    Private Sub Yphresies_Add_Edit_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Try
            ' check if the splash screen is visible
            If SplashScreenManager1.IsSplashFormVisible = False Then
                ' The wait form is shown only when it is not already visible, so it is never
                ' opened twice.
                SplashScreenManager1.ShowWaitForm()
            End If
            SplashScreenManager1.SetWaitFormDescription("Ανανέωση λίστας σε εξέλιξη...")


            ' αρχικοποίηση προεπιλογών και τιμών
            Fr_Load_Defaults()

            ' αρχικοποίηση του GV_List ως προς τις εμφανίσεις
            Fr_Arxikopoihsh_View_Main()

            ' επιτρέπουμε το συγχώνευμα των κελιών
            GV_List.OptionsView.AllowCellMerge = CHK_Katakermatismos.Checked Or RDG_Typos.EditValue.ToString = "2"

            ' πράξεις για επεξεργασία γραμμής
            If Do_Edit = True Then

                ' απενεργοποιούμε την δυνατότητα αλλαγής τύπου
                RDG_Typos.Enabled = False

                ' The value "1" loads a subscription service and "2" loads a fragmentation item.
                ' Because the type editor is disabled above, the record type can't change while it
                ' is being edited.
                Select Case RDG_Typos.EditValue.ToString

                    Case "1" ' Συνδρομητική Υπηρεσία

                        ' The IF expressions turn the flags into the strings '0' and '1'. When
                        ' fragmentation is off, the item code is returned as an empty string. The
                        ' LEFT JOIN keeps a service that has no matching fragmentation item, so a
                        ' row is still returned.
                        Dim query = "SELECT
                                    yphresies.perigrafh                                             AS `Περιγραφή`,
                                    yphresies.plhrhs_perigrafh                                      AS `Πλήρης Περιγραφή`,
                                    yphresies.aitiologia_timologiou                                 AS `Αιτιολογία Τιμολογίου`,
                                    yphresies.Periodos_Pos                                          AS `Ποσότητα Περιόδου`,
                                    yphresies.Periodos_Type                                         AS `Περιοδικότητα Ανανέωσης`,
                                    IF(yphresies.Katakermatismos_Enabled = '0', '0', '1')           AS `Πώληση με Κατακερματισμό`,
                                    IF(yphresies.Katakermatismos_Enabled = '0', '', eidh_k.nr01)    AS `Κωδικός Είδους Κατακερματισμού`,
				            	    IF(yphresies.Enabled = '0', '0', '1')                           AS `Ενεργό`,
                                    yphresies.nr01_i00                                              AS `ΜΚ Είδους Αποθήκης`
                                FROM [DEM_DB].m0_syndromes_yphresies                 AS `yphresies`
                                LEFT JOIN [DEM_DB].m0_syndromes_eidh_katakermatismou AS `eidh_k` ON yphresies.nr01_eidous_katakermatismou = eidh_k.nr01
                                WHERE yphresies.nr01 = '" & Do_Edit_ID & "' "

                        ' A DataSet can't hold two tables with the same name, so a copy from an
                        ' earlier load is removed before the new result is added.
                        If TMP_DataSet.Tables.Contains("Yphresia_Load") = True Then TMP_DataSet.Tables.Remove("Yphresia_Load")
                        TMP_DataSet.Tables.Add(RETURN_TABLE(query, "Yphresia_Load"))

                        ' Exactly one row is expected. Zero rows or several rows both show the
                        ' message and cancel the form.
                        If TMP_DataSet.Tables("Yphresia_Load").Rows.Count <> 1 Then

                            XtraMessageBox.Show("Σφάλμα κατά την εύρεση δεδομένων. Βρέθηκαν περισσότερες από [1] εγγραφές.", "Μήνυμα Σφάλματος", Windows.Forms.MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                            BTN_Cancel.PerformClick()

                        Else ' αν σωστά, ανέβασμα των τιμών στα πεδία

                            Text = "Επεξεργασία Συνδρομητικής Υπηρεσίας [" & Do_Edit_ID.ToString & "]"
                            TXT_Kwdikos.Text = Do_Edit_ID.ToString
                            TXT_Perigrafh.EditValue = TMP_DataSet.Tables("Yphresia_Load").Rows(0).Item("Περιγραφή").ToString
                            Memo_Plhrhs_Perigrafh.EditValue = TMP_DataSet.Tables("Yphresia_Load").Rows(0).Item("Πλήρης Περιγραφή").ToString
                            TXT_Aitiologia_Timologhshs.EditValue = TMP_DataSet.Tables("Yphresia_Load").Rows(0).Item("Αιτιολογία Τιμολογίου").ToString
                            ' The stored period quantity must convert to an integer. A value that
                            ' can't be converted raises an exception, which the Catch block
                            ' handles.
                            Spin_Periodikothta.Value = CInt(TMP_DataSet.Tables("Yphresia_Load").Rows(0).Item("Ποσότητα Περιόδου"))
                            COMBO_Periodikothta.EditValue = TMP_DataSet.Tables("Yphresia_Load").Rows(0).Item("Περιοδικότητα Ανανέωσης").ToString
                            ' The '0' or '1' string from the query is converted implicitly: "1"
                            ' becomes True and "0" becomes False.
                            CHK_Katakermatismos.Checked = TMP_DataSet.Tables("Yphresia_Load").Rows(0).Item("Πώληση με Κατακερματισμό")
                            LUE_Eidh_Katakermatismou.EditValue = TMP_DataSet.Tables("Yphresia_Load").Rows(0).Item("Κωδικός Είδους Κατακερματισμού").ToString
                            CHK_Enabled.Checked = TMP_DataSet.Tables("Yphresia_Load").Rows(0).Item("Ενεργό")
                            ' The warehouse item key is converted to ULong before it is assigned
                            ' to LUE_Eidh_ERP. A null value would throw and end in the Catch
                            ' block.
                            LUE_Eidh_ERP.EditValue = CULng(TMP_DataSet.Tables("Yphresia_Load").Rows(0).Item("ΜΚ Είδους Αποθήκης"))

                            Text = "Επεξεργασία Συνδρομητικής Υπηρεσίας [" & Do_Edit_ID.ToString & "]"

                        End If

                        ' Counts the renewals of every subscription that uses this service. COUNT
                        ' skips the nulls from the LEFT JOIN, so two subscriptions with 3 and 0
                        ' renewals give 3.
                        query = "SELECT
                            COUNT(m0_syndromes_ananewseis.nr01)
                        FROM [DEM_DB].m0_syndromes
                        LEFT JOIN [DEM_DB].m0_syndromes_ananewseis ON m0_syndromes.nr01 = m0_syndromes_ananewseis.nr01_syndromhs
                        WHERE m0_syndromes.nr01_yphresias = '" & Do_Edit_ID.ToString & "'"

                        ' Once any renewal exists, the period and fragmentation settings of the
                        ' service can no longer be edited. Description and active state stay
                        ' editable.
                        If CInt(RETURN_SINGLE_VALUE_LONG(query)) > 0 Then

                            ' απενεργοποίηση πεδίων για επεξεργασία
                            CHK_Katakermatismos.Enabled = False
                            COMBO_Periodikothta.Enabled = False
                            LUE_Eidh_Katakermatismou.Enabled = False
                            Spin_Periodikothta.Enabled = False

                        End If

                    ' A fragmentation item has only a description and an active flag, so only
                    ' those two fields are filled in.
                    Case "2" ' Είδος Κατακερματισμού

                        ' ανάκτηση του ζητούμενου είδους κατακερματισμού
                        Dim query As String = "SELECT
                                    Eidh_K.perigrafh                    AS `Περιγραφή`,
		        		    	    IF(Eidh_K.Enabled = '0', '0', '1')  AS `Ενεργό`
                                FROM [DEM_DB].m0_syndromes_eidh_katakermatismou AS `Eidh_K`
                                WHERE Eidh_K.nr01 = '" & Do_Edit_ID & "' "

                        ' Uses the same rule as the service case: an old table with this name is
                        ' removed before the new result is added.
                        If TMP_DataSet.Tables.Contains("Eidos_Katakermatismou_Load") = True Then TMP_DataSet.Tables.Remove("Eidos_Katakermatismou_Load")
                        TMP_DataSet.Tables.Add(RETURN_TABLE(query, "Eidos_Katakermatismou_Load"))

                        ' The item case applies the same rule of exactly one row.
                        If TMP_DataSet.Tables("Eidos_Katakermatismou_Load").Rows.Count <> 1 Then

                            XtraMessageBox.Show("Σφάλμα κατά την εύρεση δεδομένων. Βρέθηκαν περισσότερες από [1] εγγραφές.", "Μήνυμα Σφάλματος", Windows.Forms.MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                            BTN_Cancel.PerformClick()

                        Else ' αν σωστά, ανέβασμα των τιμών στα πεδία

                            Text = "Επεξεργασία Είδους Κατακερματισμού [" & Do_Edit_ID.ToString & "]"
                            TXT_Kwdikos.Text = Do_Edit_ID.ToString
                            TXT_Perigrafh.EditValue = TMP_DataSet.Tables("Eidos_Katakermatismou_Load").Rows(0).Item("Περιγραφή").ToString
                            CHK_Enabled.Checked = TMP_DataSet.Tables("Eidos_Katakermatismou_Load").Rows(0).Item("Ενεργό")

                        End If

                End Select

                ' Refreshes the list after the editors have been filled, so the grid reflects the
                ' loaded record.
                Fr_Run_Refresh_Query()

                Fr_Run_Refresh_Query()

            Else

                ' προβολή μόνο των ενεργών εγγραφών
                CHK_Mono_Energa.Checked = True

            End If

        Catch ex As Exception

            ' The wait form is closed before the error box appears, so the error box is not hidden
            ' behind it.
            If SplashScreenManager1.IsSplashFormVisible = True Then
                SplashScreenManager1.CloseWaitForm()
            End If

            ' Clears the grid so it shows no partial data after a failed load.
            Grid_List.DataSource = Nothing

            XtraMessageBox.Show("Μη Αναμενόμενο Σφάλμα (Syndromes_Yphresies_Add_Edit_Load)." & vbNewLine &
                                "Σφάλμα: " & ex.Message & " " & If(ex.InnerException IsNot Nothing, ex.InnerException.ToString, ""), "Μήνυμα Σφάλματος", MessageBoxButtons.OK, MessageBoxIcon.Error)

            BTN_Cancel.PerformClick()

        Finally
            ' Runs on success and on failure alike. The visibility check avoids closing a wait
            ' form that the Catch block already closed.
            If SplashScreenManager1.IsSplashFormVisible = True Then
                SplashScreenManager1.CloseWaitForm()
            End If
        End Try

    End Sub

End Class
