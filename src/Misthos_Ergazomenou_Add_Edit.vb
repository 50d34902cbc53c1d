' Dialog form that creates or edits one row of m0_ergazomenoi_misthos, picked by Do_Edit and
' Do_Edit_ID, which the caller sets before the form loads. On load it fills the LUE_Ergazomenoi
' lookup with enabled rows of m0_ergazomenoi and relabels the three Paroxh labels from row nr01 =
' 1 of the paroxes table. In edit mode it then reads the row and pushes each amount into its spin
' editor. Any change to an amount editor or to the lookup reruns Fr_Calculate_Values, which
' derives monthly, yearly and hourly totals. BTN_OK writes the amounts back with an UPDATE or an
' INSERT, and for inserts leaves the new key in Last_Inserted_ID.
Imports DevExpress.XtraEditors

Public Class Misthos_Ergazomenou_Add_Edit

    ' Δημιουργώ αντικείμενο US_Culture στο οποίο έχει οριστεί η αμερικάνικη μορφή για τους αριθμούς (δηλαδή ως οριοθέτης της δεκαδικής τιμής έχει την τελεία και όχι το κόμμα)
    ReadOnly US_Culture As Globalization.CultureInfo = Globalization.CultureInfo.CreateSpecificCulture("En-Us")
    ''' <summary>
    ''' Holds the named tables Misthos_Load and Lista_Ergazomenwn; each load first removes a table
    ''' of the same name, because adding a second table with an existing name to a DataSet throws.
    ''' </summary>
    ReadOnly TMP_DataSet As New DataSet

    ''' <summary>
    ''' Set by the caller before showing the form: True loads row Do_Edit_ID and locks the lookup,
    ''' False starts a blank new row.
    ''' </summary>
    Public Do_Edit As Boolean
    Public Do_Edit_ID As Integer
    ''' <summary>
    ''' Filled only after a successful INSERT in BTN_OK_Click; it stays 0 in edit mode or when
    ''' saving fails.
    ''' </summary>
    Public Last_Inserted_ID As Integer = 0
    ''' <summary>
    ''' Value of wres_ergasias for the selected lookup row, refreshed in
    ''' LUE_Ergazomenoi_EditValueChanged; Fr_Calculate_Values divides by it and treats 0 as no
    ''' hourly cost.
    ''' </summary>
    Dim Wres_Ergasias_Ergazomenou As Long = 0
    Private Sub Misthos_Ergazomenou_Add_Edit_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Try

            ' Defaults must load first so the lookup has its data source before the edit branch
            ' sets its EditValue.
            Call Fr_Load_Default_Values()

            ' Αν επρόκειτο για επεξεργασία του εργαζόμενου
            If Do_Edit Then
                Select Case Do_Edit
                    Case True
                        Dim SQL_Εντολή As String =
                            "SELECT
                            IFNULL(Misthos.nr01, 0)                                     AS `Κωδ.`,
                            Ergazomenoi.nr01                                            AS `Κωδικός Εργαζόμενου`,    
                            CONCAT(Ergazomenoi.epwnymo, ' ', Ergazomenoi.onoma)         AS `Ονοματεπώνυμο Εργαζόμενου`,
                            CAST(IFNULL(Misthos.paroxh1, 0) AS DECIMAL(7,2))            AS `Παροχή 1`,
                            CAST(IFNULL(Misthos.paroxh2, 0) AS DECIMAL(7,2))            AS `Παροχή 2`,
                            CAST(IFNULL(Misthos.paroxh3, 0) AS DECIMAL(7,2))            AS `Παροχή 3`,
                            CAST(IFNULL(Misthos.bonus, 0) AS DECIMAL(7,2))              AS `Bonus`,
                            CAST(IFNULL(Misthos.misthos, 0) AS DECIMAL(7,2))            AS `Μισθός`,
                            CAST(IFNULL(Misthos.ika_ergazomenou, 0) AS DECIMAL(7,2))    AS `Ι.Κ.Α (Ποσό Εργαζόμενου)`,
                            CAST(IFNULL(Misthos.ika_ergodoth, 0) AS DECIMAL(7,2))       AS `Ι.Κ.Α (Ποσό Εργοδότη)`,
                            CAST(IFNULL(Misthos.efka, 0) AS DECIMAL(7,2))               AS `Ε.Φ.Κ.Α`,
                            CAST(IFNULL(Misthos.fmy, 0) AS DECIMAL(7,2))                AS `Φ.Μ.Υ`,
                            IFNULL(Misthos.info, '')                                    AS `Παρατηρήσεις`

                        FROM [DEM_DB].m0_ergazomenoi_misthos AS `Misthos`
                        LEFT JOIN [DEM_DB].m0_ergazomenoi AS `Ergazomenoi` ON Misthos.ergazomenos_nr01 = Ergazomenoi.nr01
                        WHERE Misthos.nr01 = '" & Do_Edit_ID & "' "

                        If TMP_DataSet.Tables.Contains("Misthos_Load") Then TMP_DataSet.Tables.Remove("Misthos_Load")
                        TMP_DataSet.Tables.Add(RETURN_TABLE(SQL_Εντολή, "Misthos_Load"))

                        ' Αν δεν προέκυψαν 1 γραμμή δεδομένων από το παραπάνω query...
                        If TMP_DataSet.Tables("Misthos_Load").Rows.Count <> 1 Then
                            ' Any count other than one, including zero rows, abandons the form
                            ' through BTN_Cancel, which closes it.
                            XtraMessageBox.Show("Σφάλμα κατά την εύρεση δεδομένων. Βρέθηκαν περισσότερες από [1] εγγραφές.", "Μήνυμα Σφάλματος", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                            BTN_Cancel.PerformClick()
                            Exit Sub
                        End If

                        ' IFNULL turns a missing key into 0, so TXT_Kwdikos always gets text,
                        ' which the UPDATE later uses in its WHERE clause.
                        TXT_Kwdikos.Text = TMP_DataSet.Tables("Misthos_Load").Rows(0)("Κωδ.").ToString()
                        ' Setting EditValue raises EditValueChanged, which fetches the hours for
                        ' this key and recomputes the totals.
                        LUE_Ergazomenoi.EditValue = TMP_DataSet.Tables("Misthos_Load").Rows(0)("Κωδικός Εργαζόμενου").ToString

                        ' IFNULL and CAST in the query make each amount column a non-null number,
                        ' so CDbl never meets DBNull; each assignment also fires the shared
                        ' handler and recomputes totals.
                        Spin_Paroxh1.EditValue = CDbl(TMP_DataSet.Tables("Misthos_Load").Rows(0)("Παροχή 1"))
                        Spin_Paroxh2.EditValue = CDbl(TMP_DataSet.Tables("Misthos_Load").Rows(0)("Παροχή 2"))
                        Spin_Paroxh3.EditValue = CDbl(TMP_DataSet.Tables("Misthos_Load").Rows(0)("Παροχή 3"))

                        Spin_Bonus.EditValue = CDbl(TMP_DataSet.Tables("Misthos_Load").Rows(0)("Bonus"))
                        Spin_Misthos.EditValue = CDbl(TMP_DataSet.Tables("Misthos_Load").Rows(0)("Μισθός"))
                        Spin_IKA_Ergazomenou.EditValue = CDbl(TMP_DataSet.Tables("Misthos_Load").Rows(0)("Ι.Κ.Α (Ποσό Εργαζόμενου)"))
                        Spin_IKA_Ergodoth.EditValue = CDbl(TMP_DataSet.Tables("Misthos_Load").Rows(0)("Ι.Κ.Α (Ποσό Εργοδότη)"))
                        SPIN_EFKA.EditValue = CDbl(TMP_DataSet.Tables("Misthos_Load").Rows(0)("Ε.Φ.Κ.Α"))
                        Spin_FMY.EditValue = CDbl(TMP_DataSet.Tables("Misthos_Load").Rows(0)("Φ.Μ.Υ"))
                        Memo_Sxolia.Text = TMP_DataSet.Tables("Misthos_Load").Rows(0)("Παρατηρήσεις").ToString

                        ' Locking the lookup in edit mode keeps the key written by the UPDATE
                        ' equal to the one loaded.
                        LUE_Ergazomenoi.Enabled = False
                        Me.Text = "Επεξεργασία Στοιχείων [" & LUE_Ergazomenoi.Text & "]"
                End Select
            Else
                ' The placeholder key is never sent to the database, since only the UPDATE path
                ' reads TXT_Kwdikos.
                Me.Text = "Προσθήκη Νέων Στοιχείων"
                TXT_Kwdikos.Text = "* Νέος *"
            End If


        Catch ex As Exception
            ' Any failure during load reports the message plus the inner exception and closes the
            ' form.
            XtraMessageBox.Show(Me, "Μη Αναμενόμενο Σφάλμα (Misthos_Ergazomenou_Add_Edit_Load)." & vbCrLf &
                                "Σφάλμα: " & ex.Message & " " & If(ex.InnerException IsNot Nothing, ex.InnerException.ToString(), ""), "Μήνυμα Σφάλματος", MessageBoxButtons.OK, MessageBoxIcon.Error)
            BTN_Cancel.PerformClick()
            Exit Sub
        End Try
    End Sub
    ''' <summary>
    ''' Only enabled rows are offered, ordered by epwnymo; PopulateColumns must run after DataSource
    ''' is set so the Columns collection holds the two aliases sized below.
    ''' </summary>
    Private Sub Fr_Load_Default_Values()
        Try
            Dim SQL_Εντολή As String

            ' Φορτώνω τους εργαζόμενους
            SQL_Εντολή = "SELECT
                nr01                         AS `Κωδ.`,
				CONCAT(epwnymo, ' ', onoma)  AS `Περιγραφή (Εμφανίζονται μόνο οι ενεργοί Εργαζόμενοι)`
            FROM [DEM_DB].m0_ergazomenoi
            WHERE Enabled = True
            ORDER BY epwnymo"

            If TMP_DataSet.Tables.Contains("Lista_Ergazomenwn") Then TMP_DataSet.Tables.Remove("Lista_Ergazomenwn")
            TMP_DataSet.Tables.Add(RETURN_TABLE(SQL_Εντολή, "Lista_Ergazomenwn"))

            LUE_Ergazomenoi.Properties.DisplayMember = "Περιγραφή (Εμφανίζονται μόνο οι ενεργοί Εργαζόμενοι)"
            LUE_Ergazomenoi.Properties.ValueMember = "Κωδ."

            LUE_Ergazomenoi.Properties.DataSource = TMP_DataSet.Tables("Lista_Ergazomenwn")
            LUE_Ergazomenoi.Properties.PopulateColumns()

            LUE_Ergazomenoi.Properties.PopupFormMinSize = New Size(550, 200)

            LUE_Ergazomenoi.Properties.Columns("Κωδ.").Width = 10
            LUE_Ergazomenoi.Properties.Columns("Περιγραφή (Εμφανίζονται μόνο οι ενεργοί Εργαζόμενοι)").Width = 80

            ' Ορισμός default τιμής παροχών
            Dim List_Paroxes As DataRow = RETURN_TABLE("SELECT * FROM [DEM_DB].m0_ergazomenoi_misthos_paroxes WHERE nr01 = 1", "Paroxes").AsEnumerable(0)
            If List_Paroxes IsNot Nothing Then
                ' An empty stored name leaves the bare numbered label; otherwise the name is
                ' appended, e.g. a stored value X gives "Παροχή 1 - X:".
                Lab_Paroxh1.Text = If(List_Paroxes("paroxh1").ToString = "", "Παροχή 1:", "Παροχή 1 - " & List_Paroxes("paroxh1").ToString & ":")
                Lab_Paroxh2.Text = If(List_Paroxes("paroxh2").ToString = "", "Παροχή 2:", "Παροχή 2 - " & List_Paroxes("paroxh2").ToString & ":")
                Lab_Paroxh3.Text = If(List_Paroxes("paroxh3").ToString = "", "Παροχή 3:", "Παροχή 3 - " & List_Paroxes("paroxh3").ToString & ":")
            End If

        Catch ex As Exception
            ' The error is shown but not rethrown, so Load goes on into the edit branch even if
            ' the lookup was not filled.
            XtraMessageBox.Show(Me, "Μη Αναμενόμενο Σφάλμα (Fr_Load_Default_Values)." & vbCrLf &
                                "Σφάλμα: " & ex.Message & " " & If(ex.InnerException IsNot Nothing, ex.InnerException.ToString(), ""), "Μήνυμα Σφάλματος", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Exit Sub
        End Try
    End Sub
    Private Sub LUE_Ergazomenoi_EditValueChanged(sender As Object, e As EventArgs) Handles LUE_Ergazomenoi.EditValueChanged
        Try
            ' Copies the chosen key into TXT_ID_Ergazomenos, which BTN_OK_Click uses both for the
            ' duplicate check and as the saved key.
            TXT_ID_Ergazomenos.Text = If(LUE_Ergazomenoi.EditValue IsNot Nothing AndAlso LUE_Ergazomenoi.EditValue.ToString <> "", LUE_Ergazomenoi.EditValue.ToString(), "")

            ' IFNULL keeps a null hours value at 0; the label then shows the divisor used for the
            ' hourly figures.
            Wres_Ergasias_Ergazomenou = RETURN_SINGLE_VALUE_LONG("SELECT IFNULL(wres_ergasias, 0) FROM [DEM_DB].m0_ergazomenoi WHERE nr01 = '" & EscapeSTR(TXT_ID_Ergazomenos.Text) & "'")
            Lab_Wriaio_Kostos.Text = "Ωριαίο Κόστος (Μηνιαίο / " & Wres_Ergasias_Ergazomenou.ToString & "):"

            Call Fr_Calculate_Values()
        Catch ex As Exception
            XtraMessageBox.Show(Me, "Μη Αναμενόμενο Σφάλμα (LUE_Ergazomenoi_EditValueChanged)." & vbCrLf &
                                "Σφάλμα: " & ex.Message & " " & If(ex.InnerException IsNot Nothing, ex.InnerException.ToString(), ""), "Μήνυμα Σφάλματος", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Exit Sub
        End Try
    End Sub
    ''' <summary>
    ''' One handler for all nine amount editors, so any edit refreshes every derived field.
    ''' </summary>
    Private Sub Spin_Bonus_EditValueChanged(sender As Object, e As EventArgs) Handles Spin_Paroxh1.EditValueChanged,
                                                                                      Spin_Paroxh2.EditValueChanged,
                                                                                      Spin_Paroxh3.EditValueChanged,
                                                                                      Spin_Bonus.EditValueChanged,
                                                                                      Spin_Misthos.EditValueChanged,
                                                                                      SPIN_EFKA.EditValueChanged,
                                                                                      Spin_FMY.EditValueChanged,
                                                                                      Spin_IKA_Ergodoth.EditValueChanged,
                                                                                      Spin_IKA_Ergazomenou.EditValueChanged
        Call Fr_Calculate_Values()
    End Sub
    ''' <summary>
    ''' Groups the monthly amounts, spreads them over the year, then divides the yearly cost by 11
    ''' and 12 months and by Wres_Ergasias_Ergazomenou.
    ''' </summary>
    Private Sub Fr_Calculate_Values()
        LAB_Paroxes.Text = Format(Spin_Paroxh1.Value + Spin_Paroxh2.Value + Spin_Paroxh3.Value, "#,0.00 €")
        LAB_Misthos.Text = Format(Spin_Bonus.Value + Spin_Misthos.Value, "#,0.00 €")
        LAB_Paroxes_Kai_Misthos.Text = Format(Spin_Paroxh1.Value + Spin_Paroxh2.Value + Spin_Paroxh3.Value + Spin_Bonus.Value + Spin_Misthos.Value, "#,0.00 €")
        ' LAB_Asfaleia leaves Spin_FMY out, while LAB_Asfaleia_Kai_FMY and Spin_Synolo_Asfalishs
        ' below include it.
        LAB_Asfaleia.Text = Format(Spin_IKA_Ergazomenou.Value + Spin_IKA_Ergodoth.Value + SPIN_EFKA.Value, "#,0.00 €")
        LAB_FMY.Text = Format(Spin_FMY.Value, "#,0.00 €")
        LAB_Asfaleia_Kai_FMY.Text = Format(Spin_IKA_Ergazomenou.Value + Spin_IKA_Ergodoth.Value + SPIN_EFKA.Value + Spin_FMY.Value, "#,0.00 €")

        ' The total editors are not in the shared handler's list, so setting them here does not
        ' re-enter this method.
        Spin_Synolo_Paroxwn.Value = Spin_Paroxh1.Value + Spin_Paroxh2.Value + Spin_Paroxh3.Value
        Spin_Synolo_Misthou.Value = Spin_Bonus.Value + Spin_Misthos.Value
        Spin_Synolo_Asfalishs.Value = Spin_IKA_Ergazomenou.Value + Spin_IKA_Ergodoth.Value + SPIN_EFKA.Value + Spin_FMY.Value

        Spin_Teliko_Synolo.Value = Spin_Synolo_Paroxwn.Value + Spin_Synolo_Misthou.Value + Spin_Synolo_Asfalishs.Value

        ' Paroxh totals count 12 times a year, the other two groups 14 times; e.g. paroxes 100,
        ' misthos 1000 and contributions 300 give 1200 + 14000 + 4200 = 19400 per year.
        Spin_Synolo_Paroxwn_Ethsio.Value = Spin_Synolo_Paroxwn.Value * 12
        Spin_Synolo_Misthou_Ethsio.Value = Spin_Synolo_Misthou.Value * 14
        Spin_Synolo_Asfalishs_Ethsio.Value = Spin_Synolo_Asfalishs.Value * 14

        Spin_Teliko_Synolo_Ethsio.Value = Spin_Synolo_Paroxwn_Ethsio.Value + Spin_Synolo_Misthou_Ethsio.Value + Spin_Synolo_Asfalishs_Ethsio.Value

        Spin_Kostos_Etos.Value = Spin_Teliko_Synolo_Ethsio.Value
        ' With 19400 per year this gives about 1763.64 over 11 months and 1616.67 over 12; with
        ' 160 hours these become about 11.02 and 10.10 per hour.
        Spin_Kostos_mhnas_11.Value = Spin_Kostos_Etos.Value / 11
        Spin_Kostos_mhnas_12.Value = Spin_Kostos_Etos.Value / 12
        ' A zero hours value yields 0 instead of a division by zero.
        Spin_Kostos_Wra_11.Value = If(Wres_Ergasias_Ergazomenou = 0, 0, (Spin_Kostos_mhnas_11.Value / Wres_Ergasias_Ergazomenou))
        Spin_Kostos_Wra_12.Value = If(Wres_Ergasias_Ergazomenou = 0, 0, (Spin_Kostos_mhnas_12.Value / Wres_Ergasias_Ergazomenou))
    End Sub
    Private Sub BTN_OK_Click(sender As Object, EventArgs As EventArgs) Handles BTN_OK.Click
        Try
            ' New rows need a chosen key; in edit mode the key comes from the loaded row.
            If Do_Edit = False AndAlso TXT_ID_Ergazomenos.Text.Trim = "" Then
                XtraMessageBox.Show(Me, "Παρακαλώ επιλέξτε εργαζόμενο", "Μήνυμα Σφάλματος", MessageBoxButtons.OK, MessageBoxIcon.Error)
                Exit Sub
            End If

            ' The count only blocks inserts, so this form does not add a second row for a key that
            ' already has one.
            Dim Ypoloipo As Long = RETURN_SINGLE_VALUE_LONG("SELECT COUNT(*) FROM [DEM_DB].m0_ergazomenoi_misthos WHERE ergazomenos_nr01 = '" & EscapeSTR(TXT_ID_Ergazomenos.Text) & "'")

            If Do_Edit = False And Ypoloipo > 0 Then
                XtraMessageBox.Show(Me, "Υπάρχει ήδη ρύθμιση μισθού για τον συγκεκριμένο εργαζόμενο", "Μήνυμα Σφάλματος", MessageBoxButtons.OK, MessageBoxIcon.Error)
                Exit Sub
            End If

            If Do_Edit = True Then
                Select Case Do_Edit
                    Case True
                        ' Amounts go out with F2 and the US culture so the decimal separator is a
                        ' dot whatever the Windows locale, e.g. 1234.5 becomes 1234.50; notes are
                        ' cut to 1000 characters before escaping, and the text from
                        ' GET_REM_For_ERP_Update sits between the info column's trailing comma and
                        ' WHERE.
                        DATABASE_UPDATE("UPDATE [DEM_DB].m0_ergazomenoi_misthos SET 
ergazomenos_nr01 = '" & EscapeSTR(TXT_ID_Ergazomenos.Text) & "', 
paroxh1          = '" & Spin_Paroxh1.Value.ToString("F2", US_Culture.NumberFormat) & "', 
paroxh2          = '" & Spin_Paroxh2.Value.ToString("F2", US_Culture.NumberFormat) & "', 
paroxh3          = '" & Spin_Paroxh3.Value.ToString("F2", US_Culture.NumberFormat) & "', 
bonus            = '" & Spin_Bonus.Value.ToString("F2", US_Culture.NumberFormat) & "', 
misthos          = '" & Spin_Misthos.Value.ToString("F2", US_Culture.NumberFormat) & "', 
ika_ergazomenou  = '" & Spin_IKA_Ergazomenou.Value.ToString("F2", US_Culture.NumberFormat) & "', 
ika_ergodoth     = '" & Spin_IKA_Ergodoth.Value.ToString("F2", US_Culture.NumberFormat) & "', 
efka             = '" & SPIN_EFKA.Value.ToString("F2", US_Culture.NumberFormat) & "', 
fmy              = '" & Spin_FMY.Value.ToString("F2", US_Culture.NumberFormat) & "', 
info             = '" & EscapeSTR(String_Limit(Memo_Sxolia.Text, 1000)) & "', 
" & GET_REM_For_ERP_Update() & "WHERE nr01 = '" & EscapeSTR(TXT_Kwdikos.Text.ToString) & "'")
                End Select
            Else
                ' Uses the same formatting as the update; GET_REM_For_ERP_Insert fills the six rem
                ' columns listed, and the trailing SELECT LAST_INSERT_ID() returns the new key
                ' from the same batch.
                Dim SQL_Εντολή As String = "INSERT INTO [DEM_DB].m0_ergazomenoi_misthos (
                        ergazomenos_nr01, paroxh1, paroxh2, paroxh3, bonus, misthos, ika_ergazomenou, ika_ergodoth, efka, fmy, info,
                        remdate, remtime, remuser, remfdate, remftime, remfuser) VALUES (
'" & EscapeSTR(TXT_ID_Ergazomenos.Text) & "', 
'" & Spin_Paroxh1.Value.ToString("F2", US_Culture.NumberFormat) & "', 
'" & Spin_Paroxh2.Value.ToString("F2", US_Culture.NumberFormat) & "', 
'" & Spin_Paroxh3.Value.ToString("F2", US_Culture.NumberFormat) & "', 
'" & Spin_Bonus.Value.ToString("F2", US_Culture.NumberFormat) & "', 
'" & Spin_Misthos.Value.ToString("F2", US_Culture.NumberFormat) & "', 
'" & Spin_IKA_Ergazomenou.Value.ToString("F2", US_Culture.NumberFormat) & "', 
'" & Spin_IKA_Ergodoth.Value.ToString("F2", US_Culture.NumberFormat) & "', 
'" & SPIN_EFKA.Value.ToString("F2", US_Culture.NumberFormat) & "', 
'" & Spin_FMY.Value.ToString("F2", US_Culture.NumberFormat) & "', 
'" & EscapeSTR(String_Limit(Memo_Sxolia.Text, 1000)) & "', 
" & GET_REM_For_ERP_Insert() & "); SELECT LAST_INSERT_ID();"

                Last_Inserted_ID = DATABASE_UPDATE_RETURN_LAST_ID(SQL_Εντολή)
            End If

            ' Setting DialogResult closes the modal form; when an exception is caught above, the
            ' form stays open so the user can correct and retry.
            Me.DialogResult = Windows.Forms.DialogResult.OK

        Catch ex As Exception
            XtraMessageBox.Show(Me, "Μη Αναμενόμενο Σφάλμα (BTN_OK_Click)." & vbCrLf &
                                "Σφάλμα: " & ex.Message & " " & If(ex.InnerException IsNot Nothing, ex.InnerException.ToString(), ""), "Μήνυμα Σφάλματος", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Exit Sub
        End Try
    End Sub
    ''' <summary>
    ''' Also used by the load paths to abandon the form after an error.
    ''' </summary>
    Private Sub BTN_Cancel_Click(sender As Object, EventArgs As EventArgs) Handles BTN_Cancel.Click
        Me.Close()
    End Sub
End Class
