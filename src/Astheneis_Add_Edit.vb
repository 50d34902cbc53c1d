''' <summary>
''' Lets the user create or change one row of the m1_b2b_astheneis table through a form whose mode
''' is set by Do_Edit and Do_Edit_ID before it loads. On load, five lookup lists are read into the
''' shared TMP_DataSet and bound to their controls, and in edit mode the stored row is then copied
''' into the controls. Change handlers keep dependent fields in step. The city lookup fills the
''' country and Νομός boxes, the AMKA box runs a checksum that may set the birth date, the birth
''' date sets the age text, and the radio group enables one set of service lookups. The OK handler
''' runs its checks in order and stops at the first failure, then issues one UPDATE or one INSERT
''' and sets DialogResult to OK.
''' </summary>
Public Class Astheneis_Add_Edit

#Region "Private Variables"

    Private ReadOnly GR_Culture As Globalization.CultureInfo = Globalization.CultureInfo.CreateSpecificCulture("el-GR")
    ''' <summary>
    ''' Gives ParseExact in Check_AMKA a fixed culture, so the ddMMyy parse of the first six AMKA
    ''' digits does not depend on the machine's settings.
    ''' </summary>
    Private ReadOnly US_Culture As Globalization.CultureInfo = Globalization.CultureInfo.CreateSpecificCulture("En-Us")

    ''' <summary>
    ''' Holds every table this form reads, each under its own name: Doctors, Poleis, Katasthmata,
    ''' Synergates, Pelates_Lianikhs, Asthenhs and Pelaths_From_ERP. The lookups bind to these
    ''' tables directly, so each table has to stay in the set for as long as its control shows it.
    ''' </summary>
    Private ReadOnly TMP_DataSet As New DataSet

#End Region

#Region "Public Variables"

    ''' <summary>
    ''' Read in the Load handler, so it must be set before the form is shown. BTN_OK_Click also
    ''' reads it to choose between UPDATE and INSERT and to leave the record's own row out of the
    ''' duplicate checks.
    ''' </summary>
    Public Do_Edit As Boolean                       ' True: Edit Selected Asthenhs, False: Add New Asthenhs
    ''' <summary>
    ''' Used as the WHERE key in the load query, in the UPDATE and in each duplicate check, and
    ''' shown in the title and in TXT_Kwdikos.
    ''' </summary>
    Public Do_Edit_ID As Integer                    ' If Edit, determines the ID of the Asthenhs (Primary Key)
    ''' <summary>
    ''' Assigned only by the INSERT branch of BTN_OK_Click, from the SELECT LAST_INSERT_ID() result.
    ''' It stays 0 in edit mode and when the form closes without saving.
    ''' </summary>
    Public Last_Inserted_ID As Integer = 0          ' If Add New, determines the ID of the Asthenhs (Primary Key)

#End Region

#Region "Form Load"

    ''' <summary>
    ''' Result of the last Check_AMKA run. Check_AMKA first sets it back to True, then sets it to
    ''' False on a wrong length, on a first six digits that are not a date, or on a wrong check
    ''' digit. BTN_OK_Click enforces it only when the radio group is "1", a doctor is chosen and
    ''' AMKA is not empty.
    ''' </summary>
    Private Correct_AMKA As Boolean = True

    ''' <summary>
    ''' The lookups are filled before any EditValue is set, because a lookup can only select a row
    ''' that is already in its data source. Edit mode then reads exactly one row by Do_Edit_ID and
    ''' copies it into the controls.
    ''' </summary>
    Private Sub Astheneis_Add_Edit_Load(sender As Object, e As EventArgs) Handles Me.Load
        Try

            '=====================================================================================================================================
            ' Load Defaults
            '=====================================================================================================================================

            Fr_Load_Defaults()

            '=====================================================================================================================================
            ' If Edit --> Read Data
            '=====================================================================================================================================

            If Do_Edit = True Then

                ' Select Data from Table
                Dim SelectSTR As String = "SELECT
                        nr01                   AS `Κωδικός`,
                        Epwnymo                AS `Επώνυμο`,
                        Onoma                  AS `Όνομα`,
                        patrwnymo              AS `Πατρώνυμο`,
                        AMKA                   AS `ΑΜΚΑ`,
                        Hm_Gennhshs            AS `Ημ. Γέννησης`,
                        nr01_giatrou           AS `Γιατρός`,
                        p01_polhs              AS `Κωδ. Πόλης`,
                        tk                     AS `Ταχυδρομικός Κώδικας`,
                        Dieythynsh             AS `Διεύθυνση`,
                        arithmos               AS `Αριθμός`,
                        email                  AS `Email`,
                        Thl_Stathero           AS `Τηλέφωνο Σταθερό`,
                        Thl_Kinhto             AS `Τηλέφωνο Κινητό`,
                        Thl_Syggenh1           AS `Τηλέφωνο Συγγενή 1`,
                        Thl_Syggenh2           AS `Τηλέφωνο Συγγενή 2`,
                        Stoixeia_Syggenh1      AS `Στοιχεία Συγγενή 1`,
                        Stoixeia_Syggenh2      AS `Στοιχεία Συγγενή 2`,
                        nr01_katasthmata       AS `Κατάστημα Elledor`,
                        nr01_synergaths        AS `Στοιχεία Συνεργάτη`,
                        nr01_pelaths_lianikhs  AS `Πελάτης Λιανικής ERP`,
                        shmeiwseis             AS `Σημειώσεις`,
                        enabled                AS `Ενεργός`

                    FROM [DEM_DB].m1_b2b_astheneis
                    WHERE nr01 = '" & Do_Edit_ID & "' "

                ' Delete Table in Dataset
                If TMP_DataSet.Tables.Contains("Asthenhs") = True Then
                    ' A DataSet refuses two tables with the same name, so a table left from an
                    ' earlier load is removed before the new one is added.
                    TMP_DataSet.Tables.Remove("Asthenhs")
                End If

                ' Fill Table in Dataset
                TMP_DataSet.Tables.Add(Mod_SQL_Functions.RETURN_TABLE(SelectSTR, "Asthenhs"))

                ' Check if Count <> 1
                If TMP_DataSet.Tables("Asthenhs").Rows.Count <> 1 Then
                    ' Any row count other than 1, whether none or several, stops the edit: the
                    ' warning is shown and BTN_Cancel is clicked.
                    DevExpress.XtraEditors.XtraMessageBox.Show(Me,
                                                               "Σφάλμα κατά την εύρεση δεδομένων. Βρέθηκαν περισσότερες από [1] εγγραφές.",
                                                               "Μήνυμα Σφάλματος",
                                                               MessageBoxButtons.OK,
                                                               MessageBoxIcon.Warning)
                    BTN_Cancel.PerformClick()
                Else

                    ' Fill Controls
                    Me.Text = "Επεξεργασία Ασθενούς [" & Do_Edit_ID.ToString & "]"
                    ' The title and TXT_Kwdikos take the key from Do_Edit_ID, not from the row.
                    TXT_Kwdikos.Text = Do_Edit_ID.ToString
                    TXT_Epwnymo.EditValue = TMP_DataSet.Tables("Asthenhs").Rows(0).Item("Επώνυμο").ToString
                    TXT_Onoma.EditValue = TMP_DataSet.Tables("Asthenhs").Rows(0).Item("Όνομα").ToString
                    TXT_Patrwnymo.EditValue = TMP_DataSet.Tables("Asthenhs").Rows(0).Item("Πατρώνυμο").ToString
                    ' Setting AMKA fires TXT_AMKA_EditValueChanged, so Check_AMKA runs here and
                    ' may overwrite the birth date with the one encoded in AMKA. The next line
                    ' then replaces it with the stored date, so the stored value wins.
                    TXT_AMKA.EditValue = TMP_DataSet.Tables("Asthenhs").Rows(0).Item("ΑΜΚΑ").ToString
                    ' The raw cell is assigned to DateTime. A value that cannot become a Date
                    ' throws and ends in the Catch below, which shows the error and clicks
                    ' BTN_Cancel.
                    DT_Hm_Gennhshs.DateTime = TMP_DataSet.Tables("Asthenhs").Rows(0).Item("Ημ. Γέννησης")

                    ' -1 marks no doctor. Otherwise the id is padded with D4 to match the
                    ' LPAD(nr01, 4, 0) text used as ValueMember in the Doctors list; for example,
                    ' 7 becomes "0007". An unpadded "7" would match no row.
                    If TMP_DataSet.Tables("Asthenhs").Rows(0).Item("Γιατρός").ToString <> "-1" Then LUE_Doctors.EditValue = CInt(TMP_DataSet.Tables("Asthenhs").Rows(0).Item("Γιατρός")).ToString("D4")
                    ' 0 marks no city. Any other code is padded with D4 (12 becomes "0012") and
                    ' then matched against the Κωδικός column of the Poleis list.
                    If TMP_DataSet.Tables("Asthenhs").Rows(0).Item("Κωδ. Πόλης").ToString <> "0" Then LUE_Polh.EditValue = CInt(TMP_DataSet.Tables("Asthenhs").Rows(0).Item("Κωδ. Πόλης")).ToString("D4")
                    TXT_TK.EditValue = TMP_DataSet.Tables("Asthenhs").Rows(0).Item("Ταχυδρομικός Κώδικας").ToString
                    TXT_Dieythynsh.EditValue = TMP_DataSet.Tables("Asthenhs").Rows(0).Item("Διεύθυνση").ToString
                    TXT_Arithmos.EditValue = TMP_DataSet.Tables("Asthenhs").Rows(0).Item("Αριθμός").ToString
                    TXT_Email.EditValue = TMP_DataSet.Tables("Asthenhs").Rows(0).Item("Email").ToString

                    TXT_Thl_Stathero.EditValue = TMP_DataSet.Tables("Asthenhs").Rows(0).Item("Τηλέφωνο Σταθερό").ToString
                    TXT_Thl_Kinhto.EditValue = TMP_DataSet.Tables("Asthenhs").Rows(0).Item("Τηλέφωνο Κινητό").ToString
                    TXT_Thl_Syggenh1.EditValue = TMP_DataSet.Tables("Asthenhs").Rows(0).Item("Τηλέφωνο Συγγενή 1").ToString
                    TXT_Thl_Syggenh2.EditValue = TMP_DataSet.Tables("Asthenhs").Rows(0).Item("Τηλέφωνο Συγγενή 2").ToString

                    TXT_Stoixeia_Syggenh1.EditValue = TMP_DataSet.Tables("Asthenhs").Rows(0).Item("Στοιχεία Συγγενή 1").ToString
                    TXT_Stoixeia_Syggenh2.EditValue = TMP_DataSet.Tables("Asthenhs").Rows(0).Item("Στοιχεία Συγγενή 2").ToString

                    ' Same -1 rule. The store list pads p01 to four digits, so D4 is used here.
                    If TMP_DataSet.Tables("Asthenhs").Rows(0).Item("Κατάστημα Elledor").ToString <> "-1" Then LUE_Katasthma_Elledor.EditValue = CInt(TMP_DataSet.Tables("Asthenhs").Rows(0).Item("Κατάστημα Elledor")).ToString("D4")
                    ' The partner and retail-customer lists pad nr01 to five digits, so these two
                    ' use D5: 42 becomes "00042".
                    If TMP_DataSet.Tables("Asthenhs").Rows(0).Item("Στοιχεία Συνεργάτη").ToString <> "-1" Then LUE_Katasthma_Synergaths.EditValue = CInt(TMP_DataSet.Tables("Asthenhs").Rows(0).Item("Στοιχεία Συνεργάτη")).ToString("D5")
                    If TMP_DataSet.Tables("Asthenhs").Rows(0).Item("Πελάτης Λιανικής ERP").ToString <> "-1" Then LUE_Pelaths_Lianikhs.EditValue = CInt(TMP_DataSet.Tables("Asthenhs").Rows(0).Item("Πελάτης Λιανικής ERP")).ToString("D5")
                    Memo_Shmeiwseis.EditValue = TMP_DataSet.Tables("Asthenhs").Rows(0).Item("Σημειώσεις").ToString
                    ' The save queries write '1' or '0' into enabled, and CBool turns that into
                    ' the checkbox state.
                    CHK_Enabled.Checked = CBool(TMP_DataSet.Tables("Asthenhs").Rows(0).Item("Ενεργός"))

                    ' A partner id of 0 or more selects radio "2". When that changes the
                    ' selection, RDG_Katasthma_SelectedIndexChanged disables and clears the store,
                    ' retail-customer and doctor lookups that were filled just above. A -1 leaves
                    ' the radio group as it is.
                    If CInt(TMP_DataSet.Tables("Asthenhs").Rows(0).Item("Στοιχεία Συνεργάτη")) > -1 Then RDG_Katasthma.EditValue = "2"

                End If

            End If

        Catch ex As Exception
            ' Any failure while loading shows the message and then clicks BTN_Cancel.
            DevExpress.XtraEditors.XtraMessageBox.Show(Me, "Μη Αναμενόμενο Σφάλμα (Astheneis_Add_Edit_Load)." & vbCrLf _
                                                       & "Σφάλμα: " & ex.Message & " " & If(ex.InnerException IsNot Nothing, ex.InnerException.ToString, ""),
                                                       "Μήνυμα Σφάλματος",
                                                       MessageBoxButtons.OK,
                                                       MessageBoxIcon.Error)
            BTN_Cancel.PerformClick()
        End Try
    End Sub

    '=========================================================================================================================================
    ' Load Defaults
    '=========================================================================================================================================
    Private Sub Fr_Load_Defaults()
        ' Each lookup goes through the same four steps: build the query, drop the old table of
        ' that name, add the fresh table, and bind it. The code columns are built with LPAD so
        ' their text matches the D4 and D5 formatting used by the Load handler.
        Try

            Dim SelectSTR As String

            '=====================================================================================================================================
            ' Setup Primary Values (Controls ID's, Values that need to be loaded in both cases [Add New, Edit])
            '=====================================================================================================================================

            ' Select Doctors
            SelectSTR = "SELECT
                    LPAD(nr01, 4, 0)            AS `Κωδικός`,
			    	CONCAT(epwnymo, ' ', onoma) AS `Στοιχεία`
                FROM [DEM_DB].m1_doctors
                ORDER BY `Στοιχεία`"

            ' Delete Table in Dataset
            If TMP_DataSet.Tables.Contains("Doctors") = True Then
                TMP_DataSet.Tables.Remove("Doctors")
            End If

            ' Fill Table in Dataset
            TMP_DataSet.Tables.Add(Mod_SQL_Functions.RETURN_TABLE(SelectSTR, "Doctors"))

            ' Set-Up Lookup Edit
            LUE_Doctors.Properties.DisplayMember = "Στοιχεία"
            ' ValueMember is the four-digit Κωδικός text, so LUE_Doctors.EditValue is a string
            ' such as "0007". The save queries write that text as nr01_giatrou, or -1 when the
            ' lookup is empty.
            LUE_Doctors.Properties.ValueMember = "Κωδικός"

            ' Set DataSource
            LUE_Doctors.Properties.DataSource = TMP_DataSet.Tables("Doctors")
            ' PopulateColumns builds the dropdown columns from the DataSource assigned just
            ' before, so it must follow that line. Called earlier, it would find no data to build
            ' from.
            LUE_Doctors.Properties.PopulateColumns()

            ' Select Polh
            SelectSTR = "SELECT
                    d22.nr01            AS `Nr01 Πόλης`,
                    d22.p01 AS `Κωδικός`,
                    d22.p02             AS `Περιγραφή Πόλης`,
                    d27.nr01            AS `Nr01 Νομού`,
                    d27.p01             AS `Κωδ. Νομού`,
                    d27.p02             AS `Περιγραφή Νομού`,
                    d23.nr01            AS `Nr01 Χώρας`,
                    d23.p01             AS `Κωδ. Χώρας`,
                    d23.p02             AS `Περιγραφή Χώρας`

                FROM [PEG_DB].d22                                /* Πόλεις */
                LEFT JOIN [PEG_DB].d27 ON d22.p03 = d27.p01      /* Νομοί */
                LEFT JOIN [PEG_DB].d23 ON d27.d23 = d23.p01      /* Χώρες */
                ORDER BY `Περιγραφή Πόλης`"

            ' Delete Table in Dataset
            If TMP_DataSet.Tables.Contains("Poleis") = True Then
                TMP_DataSet.Tables.Remove("Poleis")
            End If

            ' Fill Table in Dataset
            TMP_DataSet.Tables.Add(Mod_SQL_Functions.RETURN_TABLE(SelectSTR, "Poleis"))

            ' Set-Up Lookup Edit
            LUE_Polh.Properties.DisplayMember = "Περιγραφή Πόλης"
            ' The city list's value is the raw d22.p01 code. The Νομός and country columns come
            ' from LEFT JOINs, so they may be empty for a city with no match.
            LUE_Polh.Properties.ValueMember = "Κωδικός"

            ' Set DataSource
            LUE_Polh.Properties.DataSource = TMP_DataSet.Tables("Poleis")
            ' The column hiding below needs the columns that PopulateColumns creates here. It
            ' looks them up by alias, so the aliases in the SELECT above must keep these exact
            ' names.
            LUE_Polh.Properties.PopulateColumns()

            ' Set Columns Visible = False
            LUE_Polh.Properties.Columns.Item("Nr01 Πόλης").Visible = False
            ' Hidden columns stay in the data source, so LUE_Polh_EditValueChanged can still read
            ' them with GetDataSourceValue.
            LUE_Polh.Properties.Columns.Item("Nr01 Νομού").Visible = False
            LUE_Polh.Properties.Columns.Item("Κωδ. Νομού").Visible = False
            LUE_Polh.Properties.Columns.Item("Περιγραφή Νομού").Visible = False
            LUE_Polh.Properties.Columns.Item("Nr01 Χώρας").Visible = False
            LUE_Polh.Properties.Columns.Item("Κωδ. Χώρας").Visible = False
            LUE_Polh.Properties.Columns.Item("Περιγραφή Χώρας").Visible = False

            ' Select Katasthmata
            SelectSTR = "SELECT
					LPAD(p01, 4, 0) AS `Κωδικός`,
					p02             AS `Περιγραφή`
				FROM [PEG_DB].t07
				ORDER BY `Περιγραφή`"

            ' Delete Table in Dataset
            If TMP_DataSet.Tables.Contains("Katasthmata") = True Then
                TMP_DataSet.Tables.Remove("Katasthmata")
            End If

            ' Fill Table in Dataset
            TMP_DataSet.Tables.Add(Mod_SQL_Functions.RETURN_TABLE(SelectSTR, "Katasthmata"))

            ' Set-Up Lookup Edit
            LUE_Katasthma_Elledor.Properties.DisplayMember = "Περιγραφή"
            ' Store codes are LPAD(p01, 4, 0) text, and the Load handler pads with D4 to match
            ' them.
            LUE_Katasthma_Elledor.Properties.ValueMember = "Κωδικός"

            ' Set DataSource
            LUE_Katasthma_Elledor.Properties.DataSource = TMP_DataSet.Tables("Katasthmata")
            LUE_Katasthma_Elledor.Properties.PopulateColumns()

            ' Select Synergates
            SelectSTR = "SELECT
					LPAD(nr01, 5, 0)			AS `Κωδικός`,
					CONCAT('(', p20, ') ', p19) AS `Περιγραφή`
				FROM [PEG_DB].a01
                WHERE p03 IN (1,2)              /* Κωδικός Κατηγορίας = Members & Χονδρική */
				ORDER BY `Περιγραφή`"

            ' Delete Table in Dataset
            If TMP_DataSet.Tables.Contains("Synergates") = True Then
                TMP_DataSet.Tables.Remove("Synergates")
            End If

            ' Fill Table in Dataset
            TMP_DataSet.Tables.Add(Mod_SQL_Functions.RETURN_TABLE(SelectSTR, "Synergates"))

            ' Set-Up Lookup Edit
            LUE_Katasthma_Synergaths.Properties.DisplayMember = "Περιγραφή"
            ' Partners are the a01 rows with p03 equal to 1 or 2. Their five-digit code is what
            ' nr01_synergaths stores, and a stored value of 0 or more makes the Load handler
            ' select radio "2".
            LUE_Katasthma_Synergaths.Properties.ValueMember = "Κωδικός"

            ' Set DataSource
            LUE_Katasthma_Synergaths.Properties.DataSource = TMP_DataSet.Tables("Synergates")
            LUE_Katasthma_Synergaths.Properties.PopulateColumns()

            ' Select Pelates Lianikhs
            SelectSTR = "SELECT
					LPAD(nr01, 5, 0)	AS `Κωδικός`,
					p19                 AS `Περιγραφή`
				FROM [PEG_DB].a01
                WHERE p03 = 4           /* Κωδικός Κατηγορίας = Λιανική */
				ORDER BY `Περιγραφή`"

            ' Delete Table in Dataset
            If TMP_DataSet.Tables.Contains("Pelates_Lianikhs") = True Then
                TMP_DataSet.Tables.Remove("Pelates_Lianikhs")
            End If

            ' Fill Table in Dataset
            TMP_DataSet.Tables.Add(Mod_SQL_Functions.RETURN_TABLE(SelectSTR, "Pelates_Lianikhs"))

            ' Set-Up Lookup Edit
            LUE_Pelaths_Lianikhs.Properties.DisplayMember = "Περιγραφή"
            ' Retail customers are the a01 rows with p03 = 4. BTN_Sync_From_ERP_Click queries the
            ' same table by nr01, using this lookup's EditValue.
            LUE_Pelaths_Lianikhs.Properties.ValueMember = "Κωδικός"

            ' Set DataSource
            LUE_Pelaths_Lianikhs.Properties.DataSource = TMP_DataSet.Tables("Pelates_Lianikhs")
            LUE_Pelaths_Lianikhs.Properties.PopulateColumns()

        Catch ex As Exception
            ' Unlike the Load handler, this Catch does not close the form. Load carries on with
            ' whatever lookups were bound before the failure.
            DevExpress.XtraEditors.XtraMessageBox.Show(Me, "Μη Αναμενόμενο Σφάλμα (Fr_Load_Defaults)." & vbCrLf _
                                                       & "Σφάλμα: " & ex.Message & " " & If(ex.InnerException IsNot Nothing, ex.InnerException.ToString, ""),
                                                       "Μήνυμα Σφάλματος",
                                                       MessageBoxButtons.OK,
                                                       MessageBoxIcon.Error)
        End Try
    End Sub

#End Region

#Region "Calculate Age From Hm_Genhshs"

    ''' <summary>
    ''' Updates TXT_Hlikia whenever the birth date changes, including when Check_AMKA or the Load
    ''' handler sets it.
    ''' </summary>
    Private Sub DT_Hm_Gennhshs_EditValueChanged(sender As Object, e As EventArgs) Handles DT_Hm_Gennhshs.EditValueChanged
        If IsDate(DT_Hm_Gennhshs.Text) = True Then
            ' Converting through ToShortDateString and back to Date drops the time of day.
            Dim Hm_Gennhshs As Date = DT_Hm_Gennhshs.DateTime.ToShortDateString
            ' Age is the difference in years, less one if this year's birthday is still ahead. For
            ' someone born in June and checked in March 24 years later, this gives 24 - 1 = 23.
            ' Str puts a leading space before a non-negative number, so the text reads " 23 Ετών".
            Dim Etwn As String = Str(Now.Year - Hm_Gennhshs.Year - If(Now.Date < Hm_Gennhshs.AddYears(Now.Year - Hm_Gennhshs.Year), 1, 0)) & " Ετών"
            TXT_Hlikia.Text = Etwn
        Else
            ' An empty or unreadable date clears the age.
            TXT_Hlikia.Text = ""
        End If
    End Sub

    ' RDG VALUES:
    ' 1 --> Katasthmata Elledor
    ' 2 --> Synergates
    Private Sub RDG_Katasthma_SelectedIndexChanged(sender As Object, e As EventArgs) Handles RDG_Katasthma.SelectedIndexChanged
        ' Each case enables one set of lookups and clears the other set. The cleared lookups are
        ' written as -1 by the save queries.
        Select Case RDG_Katasthma.EditValue.ToString
            ' Own store: the store, retail-customer and doctor lookups are editable, and the
            ' partner lookup is emptied.
            Case "1"
                LUE_Katasthma_Elledor.ReadOnly = False
                LUE_Katasthma_Elledor.Enabled = True

                LUE_Pelaths_Lianikhs.ReadOnly = False
                LUE_Pelaths_Lianikhs.Enabled = True

                LUE_Doctors.ReadOnly = False
                LUE_Doctors.Enabled = True

                LUE_Katasthma_Synergaths.ReadOnly = True
                LUE_Katasthma_Synergaths.Enabled = False
                LUE_Katasthma_Synergaths.EditValue = Nothing

            ' Partner: only the partner lookup stays editable. Clearing the doctor also makes
            ' BTN_OK_Click skip its AMKA checksum rule, which needs radio "1" and a doctor.
            Case "2"
                LUE_Katasthma_Synergaths.ReadOnly = False
                LUE_Katasthma_Synergaths.Enabled = True

                LUE_Katasthma_Elledor.ReadOnly = True
                LUE_Katasthma_Elledor.Enabled = False
                LUE_Katasthma_Elledor.EditValue = Nothing

                LUE_Pelaths_Lianikhs.ReadOnly = True
                LUE_Pelaths_Lianikhs.Enabled = False
                LUE_Pelaths_Lianikhs.EditValue = Nothing

                LUE_Doctors.ReadOnly = True
                LUE_Doctors.Enabled = False
                LUE_Doctors.EditValue = Nothing

        End Select
    End Sub

#End Region

#Region "Polh Selected"

    Private Sub LUE_Polh_EditValueChanged(sender As Object, e As EventArgs) Handles LUE_Polh.EditValueChanged
        Try
            ' ItemIndex is below zero when EditValue matches no row, for example a code from
            ' BTN_Sync_From_ERP_Click that is not in the list. That case clears the boxes just as
            ' an empty value does.
            If (LUE_Polh.ItemIndex < 0) Or (LUE_Polh.EditValue Is Nothing) Then
                TXT_Xwra_ID.Text = ""
                TXT_Xwra_Text.Text = ""
                TXT_Nomos_ID.Text = ""
                TXT_Nomos_Text.Text = ""
                TXT_Polh_ID.Text = ""
            Else
                ' The values come from the hidden columns of the selected row. A null from a LEFT
                ' JOIN becomes an empty string through ToString.
                TXT_Xwra_ID.Text = LUE_Polh.Properties.GetDataSourceValue("Κωδ. Χώρας", LUE_Polh.ItemIndex).ToString
                TXT_Xwra_Text.Text = LUE_Polh.Properties.GetDataSourceValue("Περιγραφή Χώρας", LUE_Polh.ItemIndex).ToString
                TXT_Nomos_ID.Text = LUE_Polh.Properties.GetDataSourceValue("Κωδ. Νομού", LUE_Polh.ItemIndex).ToString
                TXT_Nomos_Text.Text = LUE_Polh.Properties.GetDataSourceValue("Περιγραφή Νομού", LUE_Polh.ItemIndex).ToString
                ' TXT_Polh_ID is what the save queries write as p01_polhs, so a missing city is
                ' saved as an empty string.
                TXT_Polh_ID.Text = LUE_Polh.EditValue.ToString
            End If
        Catch ex As Exception
            DevExpress.XtraEditors.XtraMessageBox.Show(Me, "Μη Αναμενόμενο Σφάλμα (LUE_Polh_EditValueChanged)." & vbCrLf _
                                                       & "Σφάλμα: " & ex.Message & " " & If(ex.InnerException IsNot Nothing, ex.InnerException.ToString, ""),
                                                       "Μήνυμα Σφάλματος",
                                                       MessageBoxButtons.OK,
                                                       MessageBoxIcon.Error)
        End Try
    End Sub

#End Region

#Region "Reset Doctor On Click / Polh On Click / Synergates On Click / Pelates Lianikhs On Click"

    ''' <summary>
    ''' Once cleared, the doctor is saved as -1 in nr01_giatrou.
    ''' </summary>
    Private Sub BTN_Reset_Doctor_Click(sender As Object, e As EventArgs) Handles BTN_Reset_Doctor.Click
        LUE_Doctors.EditValue = Nothing
    End Sub

    ''' <summary>
    ''' Clearing the city fires LUE_Polh_EditValueChanged, which empties the country, Νομός and city
    ''' id boxes.
    ''' </summary>
    Private Sub BTN_Reset_Polh_Click(sender As Object, e As EventArgs) Handles BTN_Reset_Polh.Click
        LUE_Polh.EditValue = Nothing
    End Sub

    ''' <summary>
    ''' A cleared retail customer is saved as -1, with an empty text_pelaths_lianikhs.
    ''' </summary>
    Private Sub BTN_Reset_Pelaths_ERP_Click(sender As Object, e As EventArgs) Handles BTN_Reset_Pelaths_ERP.Click
        LUE_Pelaths_Lianikhs.EditValue = Nothing
    End Sub

#End Region

#Region "Sync From ERP On Click"

    ''' <summary>
    ''' Copies name, city, postcode, address, two phones and email of the selected retail customer
    ''' from a01 into the form. Father's name, AMKA, birth date and the other fields are left
    ''' untouched.
    ''' </summary>
    Private Sub BTN_Sync_From_ERP_Click(sender As Object, e As EventArgs) Handles BTN_Sync_From_ERP.Click
        Try

            ' Check if Have Selection
            If (LUE_Pelaths_Lianikhs.EditValue Is Nothing) OrElse (IsNumeric(LUE_Pelaths_Lianikhs.EditValue.ToString) = False) Then
                DevExpress.XtraEditors.XtraMessageBox.Show(Me,
                                                           "Δεν έχετε επιλέξει [Πελάτη Λιανικής ERP]",
                                                           "Μήνυμα Σφάλματος",
                                                           MessageBoxButtons.OK,
                                                           MessageBoxIcon.Error)
                Exit Sub
            End If

            ' Reset All Controls For Customer Information
            TXT_Epwnymo.Text = ""
            TXT_Onoma.Text = ""
            LUE_Polh.EditValue = Nothing
            TXT_TK.Text = ""
            TXT_Dieythynsh.Text = ""
            TXT_Thl_Stathero.Text = ""
            TXT_Thl_Kinhto.Text = ""
            TXT_Email.Text = ""

            ' Get Customer Information
            Dim SelectSTR As String = "Select
                    p2                  AS `Επώνυμο`,
                    p3                  AS `Όνομα`,
                    p4_3    AS `Κωδικός Πόλης`,
                    p7                  AS `Τ.Κ`,
                    p4                  AS `Διεύθυνση`,
                    p8                  AS `Τηλέφωνο 1`,
                    p9                  AS `Τηλέφωνο 2`,
                    p01                 AS `Email`
                FROM [PEG_DB].a01
                WHERE nr01 = '" & LUE_Pelaths_Lianikhs.EditValue.ToString & "'
                LIMIT 1"

            ' Delete Table in Dataset
            If TMP_DataSet.Tables.Contains("Pelaths_From_ERP") = True Then
                TMP_DataSet.Tables.Remove("Pelaths_From_ERP")
            End If

            ' Fill Table in Dataset
            TMP_DataSet.Tables.Add(Mod_SQL_Functions.RETURN_TABLE(SelectSTR, "Pelaths_From_ERP"))

            ' Check if Count <> 1
            If TMP_DataSet.Tables("Pelaths_From_ERP").Rows.Count <> 1 Then
                ' No row found: the cleared fields are left as they are.
                Exit Sub
            Else
                ' Fill Controls
                TXT_Epwnymo.Text = TMP_DataSet.Tables("Pelaths_From_ERP").Rows(0).Item("Επώνυμο").ToString
                TXT_Onoma.Text = TMP_DataSet.Tables("Pelaths_From_ERP").Rows(0).Item("Όνομα").ToString
                ' City code "0" means none. Any other code is given to LUE_Polh as the stored
                ' text, which fires LUE_Polh_EditValueChanged; that handler fills the side boxes,
                ' or clears them when the code is not in the list.
                LUE_Polh.EditValue = If(TMP_DataSet.Tables("Pelaths_From_ERP").Rows(0).Item("Κωδικός Πόλης").ToString <> "0", TMP_DataSet.Tables("Pelaths_From_ERP").Rows(0).Item("Κωδικός Πόλης").ToString, Nothing)
                TXT_TK.Text = TMP_DataSet.Tables("Pelaths_From_ERP").Rows(0).Item("Τ.Κ").ToString
                TXT_Dieythynsh.Text = TMP_DataSet.Tables("Pelaths_From_ERP").Rows(0).Item("Διεύθυνση").ToString
                ' Phone 1 goes to the fixed line and phone 2 to the mobile. Both must still pass
                ' the ten-digit check in BTN_OK_Click.
                TXT_Thl_Stathero.Text = TMP_DataSet.Tables("Pelaths_From_ERP").Rows(0).Item("Τηλέφωνο 1").ToString
                TXT_Thl_Kinhto.Text = TMP_DataSet.Tables("Pelaths_From_ERP").Rows(0).Item("Τηλέφωνο 2").ToString
                TXT_Email.Text = TMP_DataSet.Tables("Pelaths_From_ERP").Rows(0).Item("Email").ToString
            End If

        Catch ex As Exception
            DevExpress.XtraEditors.XtraMessageBox.Show(Me, "Μη Αναμενόμενο Σφάλμα (BTN_Sync_From_ERP_Click)." & vbCrLf _
                                                       & "Σφάλμα: " & ex.Message & " " & If(ex.InnerException IsNot Nothing, ex.InnerException.ToString, ""),
                                                       "Μήνυμα Σφάλματος",
                                                       MessageBoxButtons.OK,
                                                       MessageBoxIcon.Error)
        End Try
    End Sub

#End Region

#Region "OK Button Clicked"

    ''' <summary>
    ''' The checks run one after another. Each failure shows a message and leaves with Exit Sub, so
    ''' nothing is written and DialogResult stays unset. Only when every check passes does the
    ''' UPDATE or INSERT run.
    ''' </summary>
    Private Sub BTN_OK_Click(sender As Object, e As EventArgs) Handles BTN_OK.Click
        Dim Cancel As Boolean = False

        Try

            '=====================================================================================================================================
            ' Check Mandatory Fields
            '=====================================================================================================================================

            ' Check if Onomatepwnymo exists
            If (TXT_Epwnymo.Text.ToString = "") Or (TXT_Onoma.Text.ToString = "") Then
                DevExpress.XtraEditors.XtraMessageBox.Show(Me,
                                                           "Δεν έχετε συμπληρώσει Ονοματεπώνυμο.",
                                                           "Μήνυμα Σφάλματος",
                                                           MessageBoxButtons.OK,
                                                           MessageBoxIcon.Error)
                Exit Sub
            End If

            ' Check if Another Record Exists with Onomatepwnymo (if true)
            Dim AnotherRecord As String = ""
            ' Looks for another patient with the same surname and first name among rows whose
            ' nr01_katasthmata is not -1. The query returns any match as display text, so an empty
            ' result means no clash.
            Dim SQLOnomatepwnymo As String = "SELECT IF(nr01<>'', CONCAT('(', LPAD(nr01, 4, 0), ') ', epwnymo, ' ', onoma, ' (Πατρώνυμο: ', patrwnymo, ')'), '') FROM [DEM_DB].m1_b2b_astheneis WHERE epwnymo = '" & Mod_Functions.EscapeSTR(TXT_Epwnymo.Text) & "' AND onoma = '" & Mod_Functions.EscapeSTR(TXT_Onoma.Text) & "' AND nr01_katasthmata <> '-1'"
            ' In edit mode the record's own row is excluded; otherwise it would always clash with
            ' itself.
            If Do_Edit = True Then
                SQLOnomatepwnymo &= " AND nr01 <> '" & Do_Edit_ID & "'"
            End If
            AnotherRecord = Mod_SQL_Functions.RETURN_SINGLE_VALUE(SQLOnomatepwnymo)
            If AnotherRecord <> "" Then
                DevExpress.XtraEditors.XtraMessageBox.Show(Me,
                                                           "Το Ονοματεπώνυμο που συμπληρώσατε υπάρχει ήδη σε διαφορετικό ασθενή." & vbCrLf & vbCrLf & AnotherRecord,
                                                           "Μήνυμα Σφάλματος",
                                                           MessageBoxButtons.OK,
                                                           MessageBoxIcon.Error)
                Exit Sub
            End If

            ' Check if AMKA Exists
            If TXT_AMKA.Text <> "" Then
                ' When AMKA is given, it must be numeric and must not already appear on another
                ' row in the same set of rows as the name check.
                If IsNumeric(TXT_AMKA.Text) = True Then
                    SQLOnomatepwnymo = "SELECT IF(nr01<>'', CONCAT('(', LPAD(nr01, 4, 0), ') ', epwnymo, ' ', onoma, ' (Πατρώνυμο: ', patrwnymo, ')'), '') FROM [DEM_DB].m1_b2b_astheneis WHERE AMKA = '" & TXT_AMKA.Text & "' AND nr01_katasthmata <> '-1'"
                    If Do_Edit = True Then
                        SQLOnomatepwnymo &= " AND nr01 <> '" & Do_Edit_ID & "'"
                    End If
                    AnotherRecord = Mod_SQL_Functions.RETURN_SINGLE_VALUE(SQLOnomatepwnymo)
                    If AnotherRecord <> "" Then
                        DevExpress.XtraEditors.XtraMessageBox.Show(Me,
                                                                   "Το ΑΜΚΑ που συμπληρώσατε υπάρχει ήδη σε διαφορετικό ασθενή." & vbCrLf & vbCrLf & AnotherRecord,
                                                                   "Μήνυμα Σφάλματος",
                                                                   MessageBoxButtons.OK,
                                                                   MessageBoxIcon.Error)
                        Exit Sub
                    End If
                Else
                    DevExpress.XtraEditors.XtraMessageBox.Show(Me,
                                                               "Το ΑΜΚΑ δεν περιλαμβάνει αλφαριθμητικούς χαρακτήρες.",
                                                               "Μήνυμα Σφάλματος",
                                                               MessageBoxButtons.OK,
                                                               MessageBoxIcon.Error)
                    Exit Sub
                End If
            End If

            ' Check if Correct if Record Kathnto
            If ((RDG_Katasthma.EditValue.ToString = "1") And
                (LUE_Doctors.EditValue IsNot Nothing) AndAlso
                (TXT_AMKA.Text <> "") AndAlso
                (Correct_AMKA = False)) Then
                DevExpress.XtraEditors.XtraMessageBox.Show(Me,
                                                           "Το [AMKA] που έχετε συμπληρώσει δεν είναι σωστό.",
                                                           "Μήνυμα Σφάλματος",
                                                           MessageBoxButtons.OK,
                                                           MessageBoxIcon.Error)
                Exit Sub
            End If

            ' Check if Τηλεφωνικοί Αριθμοί Είναι Σωστοί
            If ((TXT_Thl_Stathero.Text = "") OrElse IsNumeric(TXT_Thl_Stathero.Text) = True And TXT_Thl_Stathero.Text.Length = 10) And
               ((TXT_Thl_Kinhto.Text = "") OrElse IsNumeric(TXT_Thl_Kinhto.Text) = True And TXT_Thl_Kinhto.Text.Length = 10) And
               ((TXT_Thl_Syggenh1.Text = "") OrElse IsNumeric(TXT_Thl_Syggenh1.Text) = True And TXT_Thl_Syggenh1.Text.Length = 10) And
               ((TXT_Thl_Syggenh2.Text = "") OrElse IsNumeric(TXT_Thl_Syggenh2.Text) = True And TXT_Thl_Syggenh2.Text.Length = 10) Then
                ' De 8a kanei tpt giati einai swstoi oi ari8moi
            Else
                DevExpress.XtraEditors.XtraMessageBox.Show(Me,
                                                           "Ο Τηλεφωνικός Αριθμός δεν είναι σωστός. Παρακαλώ διορθώστε.",
                                                           "Μήνυμα Σφάλματος",
                                                           MessageBoxButtons.OK,
                                                           MessageBoxIcon.Error)
                Exit Sub
            End If

            ' Check if Στοιχεία Συγγενή Έχουν Συγγενή Αν ισχύει συμπληρώσει το τηλ επικοινωνίας
            If ((TXT_Thl_Syggenh1.Text <> "") And (TXT_Stoixeia_Syggenh1.Text = "")) Or
               ((TXT_Thl_Syggenh2.Text <> "") And (TXT_Stoixeia_Syggenh2.Text = "")) Then
                DevExpress.XtraEditors.XtraMessageBox.Show(Me,
                                                           "Δεν έχετε συμπληρώσει στοιχεία συγγενή για το τηλέφωνο επικοινωνίας. Παρακαλώ διορθώστε.",
                                                           "Μήνυμα Σφάλματος",
                                                           MessageBoxButtons.OK,
                                                           MessageBoxIcon.Error)
                Exit Sub
            End If

            ' Check if Polh is empty (polh einai madatory mono edw)
            If (RDG_Katasthma.EditValue.ToString = "1") AndAlso
               LUE_Polh.EditValue Is Nothing Then
                DevExpress.XtraEditors.XtraMessageBox.Show(Me,
                                                           "Δεν έχετε επιλέξει Πόλη.",
                                                           "Μήνυμα Σφάλματος",
                                                           MessageBoxButtons.OK,
                                                           MessageBoxIcon.Error)
                Exit Sub
            End If

            ' Check if Another User has Pelaths_Lianikhs
            If LUE_Pelaths_Lianikhs.EditValue IsNot Nothing Then
                SQLOnomatepwnymo = "SELECT IF(nr01<>'', CONCAT('(', LPAD(nr01, 4, 0), ') ', epwnymo, ' ', onoma, ' (Πατρώνυμο: ', patrwnymo, ')'), '') FROM [DEM_DB].m1_b2b_astheneis WHERE nr01_pelaths_lianikhs = '" & LUE_Pelaths_Lianikhs.EditValue.ToString & "' AND nr01_katasthmata <> '-1'"
                If Do_Edit = True Then
                    SQLOnomatepwnymo &= " AND nr01 <> '" & Do_Edit_ID & "'"
                End If
                AnotherRecord = Mod_SQL_Functions.RETURN_SINGLE_VALUE(SQLOnomatepwnymo)
                If AnotherRecord <> "" Then
                    DevExpress.XtraEditors.XtraMessageBox.Show(Me,
                                                               "Ο πελάτης λιανικής που επιλέξατε είναι ήδη συνδεδεμένος με διαφορετικό ασθενή." & vbCrLf & vbCrLf & AnotherRecord,
                                                               "Μήνυμα Σφάλματος",
                                                               MessageBoxButtons.OK,
                                                               MessageBoxIcon.Error)
                    Exit Sub
                End If
            End If

            ' Check if Data in Στοιχεία Εξυπηρέτησης is Filled
            If ((RDG_Katasthma.EditValue.ToString = "1") And (LUE_Katasthma_Elledor.EditValue Is Nothing)) Or
                (RDG_Katasthma.EditValue.ToString = "2") And (LUE_Katasthma_Synergaths.EditValue Is Nothing) Then
                DevExpress.XtraEditors.XtraMessageBox.Show(Me,
                                                           "Δεν έχετε συμπληρώσει όλα τα απαραίτητα πεδία (Κατάστημα Εξυπηρέτησης).",
                                                           "Μήνυμα Σφάλματος",
                                                           MessageBoxButtons.OK,
                                                           MessageBoxIcon.Error)
                Exit Sub
            End If

            '=====================================================================================================================================
            ' Update Database
            '=====================================================================================================================================

            Select Case Do_Edit
                Case True

                    '===============================================================================================================================
                    ' Edit
                    '===============================================================================================================================

                    Select Case Cancel
                        Case True

                            '===========================================================================================================================
                            ' Reset : Cancel // Do Nothing
                            '===========================================================================================================================

                        Case Else

                            '===========================================================================================================================
                            ' Set : Update Database
                            '===========================================================================================================================

                            Dim UpdateSTR As String
                            ' Each text is cut to its column length by String_Limit before
                            ' EscapeSTR runs, and empty lookups become -1.
                            ' text_katasthma_h_pelaths takes the store text when a store is
                            ' chosen, otherwise the partner text. The line before
                            ' GET_REM_For_ERP_Update ends with a comma, so the text that call
                            ' returns sits between that comma and WHERE and must finish the SET
                            ' list.
                            UpdateSTR = "UPDATE [DEM_DB].m1_b2b_astheneis SET 
epwnymo                    = '" & Mod_Functions.EscapeSTR(Mod_Functions.String_Limit(TXT_Epwnymo.Text, 100)) & "', 
onoma                      = '" & Mod_Functions.EscapeSTR(Mod_Functions.String_Limit(TXT_Onoma.Text, 50)) & "', 
Patrwnymo                  = '" & Mod_Functions.EscapeSTR(Mod_Functions.String_Limit(TXT_Patrwnymo.Text, 50)) & "', 
AMKA                       = '" & Mod_Functions.EscapeSTR(Mod_Functions.String_Limit(TXT_AMKA.Text, 11)) & "', 
Hm_Gennhshs                = '" & DT_Hm_Gennhshs.DateTime.ToString("yyyy-MM-dd") & "', 
nr01_giatrou               = '" & If(LUE_Doctors.EditValue Is Nothing, "-1", LUE_Doctors.EditValue.ToString) & "', 
p01_polhs                  = '" & TXT_Polh_ID.Text & "', 
tk                         = '" & Mod_Functions.EscapeSTR(Mod_Functions.String_Limit(TXT_TK.Text, 5)) & "', 
Dieythynsh                 = '" & Mod_Functions.EscapeSTR(Mod_Functions.String_Limit(TXT_Dieythynsh.Text, 100)) & "', 
Arithmos                   = '" & Mod_Functions.EscapeSTR(Mod_Functions.String_Limit(TXT_Arithmos.Text, 5)) & "', 
email                      = '" & Mod_Functions.EscapeSTR(Mod_Functions.String_Limit(TXT_Email.Text, 100)) & "', 
Thl_stathero               = '" & Mod_Functions.String_Limit(TXT_Thl_Stathero.Text, 10) & "', 
Thl_kinhto                 = '" & Mod_Functions.String_Limit(TXT_Thl_Kinhto.Text, 10) & "', 
Thl_Syggenh1               = '" & Mod_Functions.String_Limit(TXT_Thl_Syggenh1.Text, 10) & "', 
Thl_Syggenh2               = '" & Mod_Functions.String_Limit(TXT_Thl_Syggenh2.Text, 10) & "', 
Stoixeia_Syggenh1          = '" & Mod_Functions.EscapeSTR(Mod_Functions.String_Limit(TXT_Stoixeia_Syggenh1.Text, 100)) & "', 
Stoixeia_Syggenh2          = '" & Mod_Functions.EscapeSTR(Mod_Functions.String_Limit(TXT_Stoixeia_Syggenh2.Text, 100)) & "', 
nr01_katasthmata           = '" & If(LUE_Katasthma_Elledor.EditValue Is Nothing, "-1", LUE_Katasthma_Elledor.EditValue.ToString) & "', 
nr01_synergaths            = '" & If(LUE_Katasthma_Synergaths.EditValue Is Nothing, "-1", LUE_Katasthma_Synergaths.EditValue.ToString) & "', 
text_katasthma_h_pelaths   = '" & Mod_Functions.EscapeSTR(Mod_Functions.String_Limit(If(LUE_Katasthma_Elledor.EditValue Is Nothing, LUE_Katasthma_Synergaths.Text, LUE_Katasthma_Elledor.Text), 150)) & "', 
nr01_pelaths_lianikhs      = '" & If(LUE_Pelaths_Lianikhs.EditValue Is Nothing, "-1", LUE_Pelaths_Lianikhs.EditValue.ToString) & "', 
text_pelaths_lianikhs      = '" & Mod_Functions.EscapeSTR(Mod_Functions.String_Limit(If(LUE_Pelaths_Lianikhs.EditValue Is Nothing, "", LUE_Pelaths_Lianikhs.Text), 100)) & "', 
Shmeiwseis                 = '" & Mod_Functions.EscapeSTR(Mod_Functions.String_Limit(Memo_Shmeiwseis.Text, 2000)) & "', 
enabled                    = '" & If(CHK_Enabled.Checked, "1", "0") & "', 
" & Mod_SQL_Functions.GET_REM_For_ERP_Update() & "WHERE nr01 = '" & Do_Edit_ID & "'"

                            ' Update Database
                            Mod_SQL_Functions.DATABASE_UPDATE(UpdateSTR)

                    End Select

                Case Else

                    '===============================================================================================================================
                    ' Insert New
                    '===============================================================================================================================

                    Dim InsertSTR As String
                    InsertSTR = "INSERT INTO [DEM_DB].m1_b2b_astheneis (
                        epwnymo, onoma, Patrwnymo, AMKA, Hm_Gennhshs, nr01_giatrou,
                        p01_polhs, tk, Dieythynsh, arithmos, email, Thl_stathero, Thl_kinhto, Thl_Syggenh1, Thl_Syggenh2, Stoixeia_Syggenh1, Stoixeia_Syggenh2,
                        nr01_katasthmata, nr01_synergaths, text_katasthma_h_pelaths,
                        nr01_pelaths_lianikhs, text_pelaths_lianikhs,
                        Shmeiwseis, enabled,
                        remdate, remtime, remuser, remfdate, remftime, remfuser) VALUES (
'" & Mod_Functions.EscapeSTR(Mod_Functions.String_Limit(TXT_Epwnymo.Text, 100)) & "', 
'" & Mod_Functions.EscapeSTR(Mod_Functions.String_Limit(TXT_Onoma.Text, 50)) & "', 
'" & Mod_Functions.EscapeSTR(Mod_Functions.String_Limit(TXT_Patrwnymo.Text, 50)) & "', 
'" & Mod_Functions.EscapeSTR(Mod_Functions.String_Limit(TXT_AMKA.Text, 11)) & "', 
'" & DT_Hm_Gennhshs.DateTime.ToString("yyyy-MM-dd") & "', 
'" & If(LUE_Doctors.EditValue Is Nothing, "-1", LUE_Doctors.EditValue.ToString) & "', 
'" & TXT_Polh_ID.Text & "', 
'" & Mod_Functions.EscapeSTR(Mod_Functions.String_Limit(TXT_TK.Text, 5)) & "', 
'" & Mod_Functions.EscapeSTR(Mod_Functions.String_Limit(TXT_Dieythynsh.Text, 100)) & "', 
'" & Mod_Functions.EscapeSTR(Mod_Functions.String_Limit(TXT_Arithmos.Text, 5)) & "', 
'" & Mod_Functions.EscapeSTR(Mod_Functions.String_Limit(TXT_Email.Text, 100)) & "', 
'" & Mod_Functions.String_Limit(TXT_Thl_Stathero.Text, 10) & "', 
'" & Mod_Functions.String_Limit(TXT_Thl_Kinhto.Text, 10) & "', 
'" & Mod_Functions.String_Limit(TXT_Thl_Syggenh1.Text, 10) & "', 
'" & Mod_Functions.String_Limit(TXT_Thl_Syggenh2.Text, 10) & "', 
'" & Mod_Functions.EscapeSTR(Mod_Functions.String_Limit(TXT_Stoixeia_Syggenh1.Text, 100)) & "', 
'" & Mod_Functions.EscapeSTR(Mod_Functions.String_Limit(TXT_Stoixeia_Syggenh2.Text, 100)) & "', 
'" & If(LUE_Katasthma_Elledor.EditValue Is Nothing, "-1", LUE_Katasthma_Elledor.EditValue.ToString) & "', 
'" & If(LUE_Katasthma_Synergaths.EditValue Is Nothing, "-1", LUE_Katasthma_Synergaths.EditValue.ToString) & "', 
'" & Mod_Functions.EscapeSTR(Mod_Functions.String_Limit(If(LUE_Katasthma_Elledor.EditValue Is Nothing, LUE_Katasthma_Synergaths.Text, LUE_Katasthma_Elledor.Text), 150)) & "', 
'" & If(LUE_Pelaths_Lianikhs.EditValue Is Nothing, "-1", LUE_Pelaths_Lianikhs.EditValue.ToString) & "', 
'" & Mod_Functions.EscapeSTR(Mod_Functions.String_Limit(If(LUE_Pelaths_Lianikhs.EditValue Is Nothing, "", LUE_Pelaths_Lianikhs.Text), 100)) & "', 
'" & Mod_Functions.EscapeSTR(Mod_Functions.String_Limit(Memo_Shmeiwseis.Text, 2000)) & "', 
'" & If(CHK_Enabled.Checked, "1", "0") & "', 
" & Mod_SQL_Functions.GET_REM_For_ERP_Insert() & "); SELECT LAST_INSERT_ID();"

                    ' Insert New Asthenhs
                    Last_Inserted_ID = Mod_SQL_Functions.DATABASE_UPDATE_RETURN_LAST_ID(InsertSTR)

            End Select

            '=====================================================================================================================================
            ' Close Form
            '=====================================================================================================================================

            Me.DialogResult = DialogResult.OK

        Catch ex As Exception
            ' Reached when a query or conversion throws. DialogResult is not set, so the form
            ' stays open with the entered data.
            DevExpress.XtraEditors.XtraMessageBox.Show(Me, "Μη Αναμενόμενο Σφάλμα (BTN_OK_Click)." & vbCrLf _
                                                       & "Σφάλμα: " & ex.Message & " " & If(ex.InnerException IsNot Nothing, ex.InnerException.ToString, ""),
                                                       "Μήνυμα Σφάλματος",
                                                       MessageBoxButtons.OK,
                                                       MessageBoxIcon.Error)
        End Try
    End Sub

#End Region

#Region "Cancel Button Clicked"

    ''' <summary>
    ''' Closes the form without writing to the database. A modal form closed this way reports
    ''' Cancel, and Last_Inserted_ID keeps its value.
    ''' </summary>
    Private Sub BTN_Cancel_Click(sender As Object, e As EventArgs)
        Me.Close()
    End Sub

#End Region

#Region "Check AMKA"

    ''' <summary>
    ''' Every edit of the AMKA box reruns the check, so Correct_AMKA follows the current text; the
    ''' Load handler triggers this too when it fills the box.
    ''' </summary>
    Private Sub TXT_AMKA_EditValueChanged(sender As Object, e As EventArgs) Handles TXT_AMKA.EditValueChanged
        Call Check_AMKA()
    End Sub

    Private Sub Check_AMKA()
        Try

            ' Starts from True so that an earlier failure does not carry over; each rule below
            ' sets False and exits.
            Correct_AMKA = True

            ' Check if AMKA is in correct format
            If TXT_AMKA.Text.Length <> 11 Then
                Correct_AMKA = False
                Exit Sub
            End If

            ' Check if first 6 digets represent a date
            If IsDate(TXT_AMKA.Text.Substring(0, 2) & "/" & TXT_AMKA.Text.Substring(2, 2) & "/" & TXT_AMKA.Text.Substring(4, 2)) = False Then
                Correct_AMKA = False
                Exit Sub
            End If

            ' Get Birth_Date from AMKA
            Dim Hm_Gennhshs As Date
            ' That date is parsed again with the exact ddMMyy pattern. It is applied to the birth
            ' date only if the check digit also matches.
            Hm_Gennhshs = Date.ParseExact(TXT_AMKA.Text.Substring(0, 6), "ddMMyy", US_Culture)

            ' Calculate last digit
            Dim Total_Sum As Integer = 0
            ' Luhn-style sum over the first ten digits, right to left. Digits at even positions
            ' (2, 4 … 10) are doubled and the digits of the product are added, so 7 doubled is 14
            ' and adds 1 + 4 = 5. Digits at odd positions are added as they are.
            For AMKA_Digit = 10 To 1 Step -1
                Dim Digit As Integer = CInt(TXT_AMKA.Text.Substring(AMKA_Digit - 1, 1))
                If (AMKA_Digit Mod 2 = 0) Then
                    Dim Digit_x_Two As String = (Digit * 2).ToString
                    For VV = 0 To Digit_x_Two.Length - 1
                        Total_Sum += CInt(Digit_x_Two.Substring(VV, 1))
                    Next
                Else
                    Total_Sum += Digit
                End If
            Next
            ' The check digit brings the sum up to the next multiple of 10, and the outer Mod 10
            ' turns 10 into 0. For 0101801234 the doubled positions give 2+2+0+4+8 = 16 and the
            ' odd positions 0+0+8+1+3 = 12, for a sum of 28. The check digit is 2, so 01018012342
            ' is accepted.
            Dim Check_Digit As Integer = (10 - (Total_Sum Mod 10)) Mod 10

            ' Compare with Control Digit
            If Check_Digit.ToString <> TXT_AMKA.Text.Substring(10, 1) Then
                Correct_AMKA = False
                Exit Sub
            Else
                ' Only a fully valid AMKA sets the birth date, which in turn refreshes the age
                ' through DT_Hm_Gennhshs_EditValueChanged.
                DT_Hm_Gennhshs.EditValue = Hm_Gennhshs
            End If

        Catch ex As Exception
            ' CInt on a character that is not a digit throws and lands here, so the message is
            ' shown instead of a result.
            DevExpress.XtraEditors.XtraMessageBox.Show(Me, "Μη Αναμενόμενο Σφάλμα (TXT_AMKA_EditValueChanged)." & vbCrLf _
                                                       & "Σφάλμα: " & ex.Message & " " & If(ex.InnerException IsNot Nothing, ex.InnerException.ToString, ""),
                                                       "Μήνυμα Σφάλματος",
                                                       MessageBoxButtons.OK,
                                                       MessageBoxIcon.Error)
        End Try
    End Sub

#End Region

End Class
