Imports System.Globalization
Imports DevExpress.XtraEditors

Public Class Misthodosia_Add_Edit

    ''' <summary>
    ''' Used to format every amount written to SQL, so the decimal separator is always '.' whatever
    ''' the machine's culture is.
    ''' </summary>
    Private ReadOnly US_Culture As CultureInfo = CultureInfo.CreateSpecificCulture("En-Us")
    ''' <summary>
    ''' Shared store for the tables the form fetches. Each fetch first removes any table of the same
    ''' name, because a DataSet rejects a second table with a name it already has.
    ''' </summary>
    Private ReadOnly TMP_DataSet As New DataSet

    ''' <summary>
    ''' The caller sets these two before showing the form. When Do_Edit is True, the entry with key
    ''' Do_Edit_ID is loaded and later updated instead of inserted.
    ''' </summary>
    Public Do_Edit As Boolean
    Public Do_Edit_ID As Long
    ''' <summary>
    ''' Filled only after a successful insert, with the key returned by the appended SELECT
    ''' LAST_INSERT_ID(). In edit mode it stays 0.
    ''' </summary>
    Public Last_Inserted_ID As Integer = 0

    Private Sub Misthodosia_Add_Edit_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Try
            ' Defaults go first, so the month items and the employee lookup source exist before
            ' the stored values are pushed into them below.
            Fr_Load_Default_Values()
            If Do_Edit = True Then
                Dim SQL = "SELECT
                        year                                    AS `Έτος`,
                        month                                   AS `ID Μήνα`,
                        typos                                   AS `Τύπος`,
                        ergazomenos_nr01                        AS `ID Εργαζόμενου`,
                        CAST(paroxh1 AS DECIMAL(7,2))           AS `Παροχή 1`,
                        CAST(paroxh2 AS DECIMAL(7,2))           AS `Παροχή 2`,
                        CAST(paroxh3 AS DECIMAL(7,2))           AS `Παροχή 3`,
                        CAST(bonus AS DECIMAL(7,2))             AS `Bonus`,
                        CAST(misthos AS DECIMAL(7,2))           AS `Μισθός`,
                        CAST(ika_ergazomenou AS DECIMAL(7,2))   AS `Ι.Κ.Α (Ποσό Εργαζόμενου)`,
                        CAST(ika_ergodoth AS DECIMAL(7,2))      AS `Ι.Κ.Α (Ποσό Εργοδότη)`,
                        CAST(efka AS DECIMAL(7,2))              AS `Ε.Φ.Κ.Α`,
                        CAST(fmy AS DECIMAL(7,2))               AS `Φ.Μ.Υ`,
                        info                                    AS `Παρατηρήσεις`
                    FROM [DEM_DB].m0_ergazomenoi_misthodosia
                    WHERE nr01 = '" & Do_Edit_ID & "' "
                If TMP_DataSet.Tables.Contains("Misthos_Load") Then TMP_DataSet.Tables.Remove("Misthos_Load")
                TMP_DataSet.Tables.Add(RETURN_TABLE(SQL, "Misthos_Load"))

                ' Any row count other than exactly one shows the warning and closes the form
                ' through the cancel handler, so the fields are never filled from a missing or
                ' ambiguous entry.
                If TMP_DataSet.Tables("Misthos_Load").Rows.Count <> 1 Then
                    XtraMessageBox.Show("Σφάλμα κατά την εύρεση δεδομένων. Βρέθηκαν περισσότερες από [1] εγγραφές.", "Μήνυμα Σφάλματος", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                    BTN_Cancel.PerformClick()
                Else
                    TXT_Kwdikos.Text = Do_Edit_ID.ToString
                    Spin_Year.EditValue = TMP_DataSet.Tables("Misthos_Load").Rows(0)("Έτος").ToString
                    ' Months are stored as 1 to 12 and the combo indexes are 0 to 11, so a stored
                    ' month 3 selects index 2.
                    Combo_Month.SelectedIndex = CType((TMP_DataSet.Tables("Misthos_Load").Rows(0)("ID Μήνα")), Integer) - 1
                    Combo_Typos.Text = TMP_DataSet.Tables("Misthos_Load").Rows(0)("Τύπος").ToString
                    LUE_Ergazomenoi.EditValue = CType((TMP_DataSet.Tables("Misthos_Load").Rows(0)("ID Εργαζόμενου")), ULong)
                    ' Kept in step with the lookup, because BTN_OK_Click reads this text box when
                    ' it checks whether the employee is enabled.
                    TXT_Ergazomenos_ID.Text = TMP_DataSet.Tables("Misthos_Load").Rows(0)("ID Εργαζόμενου").ToString
                    SPIN_Paroxh1.Value = CType((TMP_DataSet.Tables("Misthos_Load").Rows(0)("Παροχή 1")), Decimal)
                    SPIN_Paroxh2.Value = CType((TMP_DataSet.Tables("Misthos_Load").Rows(0)("Παροχή 2")), Decimal)
                    SPIN_Paroxh3.Value = CType((TMP_DataSet.Tables("Misthos_Load").Rows(0)("Παροχή 3")), Decimal)
                    Spin_Bonus.EditValue = CType((TMP_DataSet.Tables("Misthos_Load").Rows(0)("Bonus")), Double)
                    Spin_Misthos.EditValue = CType((TMP_DataSet.Tables("Misthos_Load").Rows(0)("Μισθός")), Double)
                    Spin_Asfaleia_Ergazomenou.EditValue = CType((TMP_DataSet.Tables("Misthos_Load").Rows(0)("Ι.Κ.Α (Ποσό Εργαζόμενου)")), Double)
                    Spin_Asfaleia_Ergodoth.EditValue = CType((TMP_DataSet.Tables("Misthos_Load").Rows(0)("Ι.Κ.Α (Ποσό Εργοδότη)")), Double)
                    SPIN_EFKA.EditValue = CType((TMP_DataSet.Tables("Misthos_Load").Rows(0)("Ε.Φ.Κ.Α")), Double)
                    Spin_FMY.EditValue = CType((TMP_DataSet.Tables("Misthos_Load").Rows(0)("Φ.Μ.Υ")), Double)
                    Memo_Sxolia.Text = TMP_DataSet.Tables("Misthos_Load").Rows(0)("Παρατηρήσεις").ToString
                    Me.Text = "Επεξεργασία Κίνησης Μισθοδοσίας [" & Do_Edit_ID.ToString & "]"
                End If
            Else
                Me.Text = "Προσθήκη Κίνησης Μισθοδοσίας"
                TXT_Kwdikos.Text = "* Νέος *"
                ' In add mode the period defaults to today. Type and employee are left for the
                ' user to pick, which the calculation needs before it fills anything.
                Spin_Year.Value = DateTime.Now.Year
                Combo_Month.SelectedIndex = DateTime.Now.Month - 1
            End If
        Catch ex As Exception
            XtraMessageBox.Show(Me, "Μη Αναμενόμενο Σφάλμα (Misthodosia_Add_Edit_Load)." & vbNewLine &
                                    "Σφάλμα: " & ex.Message & " " & If(ex.InnerException IsNot Nothing, ex.InnerException.ToString(), ""), "Μήνυμα Σφάλματος", MessageBoxButtons.OK, MessageBoxIcon.Error)
            BTN_Cancel.PerformClick()
        End Try
    End Sub

    Private Sub Fr_Load_Default_Values()
        Try
            Combo_Month.Properties.Items.Clear()
            ' MonthName gives the names of the current culture, and item i-1 matches month i.
            ' BTN_OK_Click stores this text as month_name.
            For i = 1 To 12
                Combo_Month.Properties.Items.Add(MonthName(i))
            Next

            ' Inactive employees stay selectable but get a suffix, and the list is sorted with
            ' enabled employees first, then by the shown name. The lookup displays the name and
            ' yields the key as its EditValue.
            Dim SQL = "SELECT
                    m0_ergazomenoi.nr01                                                                         AS `Κωδικός`,
					IF(Enabled = '1', CONCAT(epwnymo, ' ', onoma), CONCAT(epwnymo, ' ', onoma, ' (Ανενεργός)')) AS `Περιγραφή`
                FROM [DEM_DB].m0_ergazomenoi
                ORDER BY enabled DESC, `Περιγραφή`"
            If TMP_DataSet.Tables.Contains("Lista_ergazomenwn") Then TMP_DataSet.Tables.Remove("Lista_ergazomenwn")
            TMP_DataSet.Tables.Add(RETURN_TABLE(SQL, "Lista_ergazomenwn"))
            LUE_Ergazomenoi.Properties.DisplayMember = "Περιγραφή"
            LUE_Ergazomenoi.Properties.ValueMember = "Κωδικός"
            LUE_Ergazomenoi.Properties.DataSource = TMP_DataSet.Tables("Lista_ergazomenwn")

            ' Only the settings row with nr01 = 1 names the three allowances. ElementAtOrDefault
            ' returns Nothing when there is no row, and then the labels keep their designer text.
            Dim Lista_Paroxes = RETURN_TABLE("SELECT * FROM [DEM_DB].m0_ergazomenoi_misthos_paroxes WHERE nr01 = 1", "Paroxes").AsEnumerable.ElementAtOrDefault(0)
            If Lista_Paroxes IsNot Nothing Then
                ' An empty name gives a plain numbered label. Otherwise the name is added, for
                ' example "Παροχή 1 - X:" for a name X.
                Lab_Paroxh1.Text = If(Lista_Paroxes("paroxh1").ToString = "", "Παροχή 1:", "Παροχή 1 - " & Lista_Paroxes("paroxh1").ToString & ":")
                Lab_Paroxh2.Text = If(Lista_Paroxes("paroxh2").ToString = "", "Παροχή 2:", "Παροχή 2 - " & Lista_Paroxes("paroxh2").ToString & ":")
                Lab_Paroxh3.Text = If(Lista_Paroxes("paroxh3").ToString = "", "Παροχή 3:", "Παροχή 3 - " & Lista_Paroxes("paroxh3").ToString & ":")
            End If

        Catch ex As Exception
            XtraMessageBox.Show(Me, "Μη Αναμενόμενο Σφάλμα (Fr_Load_Default_Values)." & vbNewLine &
                                    "Σφάλμα: " & ex.Message & " " & If(ex.InnerException IsNot Nothing, ex.InnerException.ToString(), ""), "Μήνυμα Σφάλματος", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

    ''' <summary>
    ''' One handler serves three events. The type decides which spinners are enabled, and in edit
    ''' mode the stored values are never recalculated here, so loading an entry does not overwrite
    ''' its amounts.
    ''' </summary>
    Private Sub Combo_Typos_SelectedIndexChanged(sender As Object, e As EventArgs) Handles Combo_Typos.SelectedIndexChanged, LUE_Ergazomenoi.EditValueChanged, Spin_Year.EditValueChanged
        ' "Μισθοδοσία" enables everything. The two gift types and "Επίδομα Αδείας" disable the
        ' allowances and EFKA. "Bonus" leaves only the bonus spinner enabled.
        Select Case Combo_Typos.EditValue.ToString()
            Case "Μισθοδοσία"
                SPIN_Paroxh1.Enabled = True
                SPIN_Paroxh2.Enabled = True
                SPIN_Paroxh3.Enabled = True
                Spin_Bonus.Enabled = True
                Spin_Misthos.Enabled = True
                Spin_Asfaleia_Ergazomenou.Enabled = True
                Spin_Asfaleia_Ergodoth.Enabled = True
                SPIN_EFKA.Enabled = True
                Spin_FMY.Enabled = True
                LAB_Paroxes.Enabled = True
                LAB_Asfaleia.Enabled = True
                LAB_FMY.Enabled = True
            Case "Δώρο Χριστουγέννων"
                SPIN_Paroxh1.Enabled = False
                SPIN_Paroxh2.Enabled = False
                SPIN_Paroxh3.Enabled = False
                Spin_Bonus.Enabled = True
                Spin_Misthos.Enabled = True
                Spin_Asfaleia_Ergazomenou.Enabled = True
                Spin_Asfaleia_Ergodoth.Enabled = True
                SPIN_EFKA.Enabled = False   '//Disabled
                Spin_FMY.Enabled = True
                LAB_Paroxes.Enabled = False '//Disabled
                LAB_Asfaleia.Enabled = True
                LAB_FMY.Enabled = True
            Case "Δώρο Πάσχα", "Επίδομα Αδείας"
                SPIN_Paroxh1.Enabled = False
                SPIN_Paroxh2.Enabled = False
                SPIN_Paroxh3.Enabled = False
                Spin_Bonus.Enabled = True
                Spin_Misthos.Enabled = True
                Spin_Asfaleia_Ergazomenou.Enabled = True
                Spin_Asfaleia_Ergodoth.Enabled = True
                SPIN_EFKA.Enabled = False   '//Disabled
                Spin_FMY.Enabled = True
                LAB_Paroxes.Enabled = False '//Disabled
                LAB_Asfaleia.Enabled = True
                LAB_FMY.Enabled = True
            Case "Bonus"
                SPIN_Paroxh1.Enabled = False
                SPIN_Paroxh2.Enabled = False
                SPIN_Paroxh3.Enabled = False
                Spin_Bonus.Enabled = True
                Spin_Misthos.Enabled = False    '//Disabled
                Spin_Asfaleia_Ergazomenou.Enabled = False   '//Disabled
                Spin_Asfaleia_Ergodoth.Enabled = False      '//Disabled
                SPIN_EFKA.Enabled = False   '//Disabled
                Spin_FMY.Enabled = False    '//Disabled
                LAB_Paroxes.Enabled = False '//Disabled
                LAB_Asfaleia.Enabled = False    '//Disabled
                LAB_FMY.Enabled = False     '//Disabled
        End Select
        ' Only a new entry is refilled from the salary row when type, employee or year changes.
        ' Editing needs the refresh button.
        If Do_Edit = False Then Fr_Load_And_Calculate_Data()
    End Sub

    ''' <summary>
    ''' Forces the recalculation even in edit mode, replacing the loaded amounts with freshly
    ''' derived ones.
    ''' </summary>
    Private Sub BTN_Refresh_Values_Click(sender As Object, e As EventArgs) Handles BTN_Refresh_Values.Click
        Fr_Load_And_Calculate_Data()
    End Sub

    ''' <summary>
    ''' Derives the default amounts for the chosen type from the employee's stored salary row. When
    ''' a selection is missing or there is no salary row, every amount becomes 0 instead.
    ''' </summary>
    Private Sub Fr_Load_And_Calculate_Data()
        Try
            ' Every one of the four selections must be present. Otherwise the amounts are zeroed
            ' and nothing is queried.
            If Spin_Year.EditValue Is Nothing OrElse
                   Combo_Month.EditValue Is Nothing OrElse
                   Combo_Typos.EditValue Is Nothing OrElse
                   LUE_Ergazomenoi.EditValue Is Nothing OrElse
                   Spin_Year.EditValue.ToString = "" OrElse
                   Combo_Month.EditValue.ToString = "" OrElse
                   Combo_Typos.EditValue.ToString = "" OrElse
                   LUE_Ergazomenoi.EditValue.ToString = "" Then
                Fr_Set_Zero_Values()
                Exit Sub
            End If

            '//Visibility
            TXT_Ergazomenos_ID.Text = LUE_Ergazomenoi.EditValue.ToString
            ' IFNULL turns missing columns into 0, so the assignments below never receive DBNull.
            ' LIMIT 1 means only the first matching salary row is used.
            Dim SQL = "SELECT
                        IFNULL(Paroxh1, 0)          AS `Παροχή 1`,
                        IFNULL(Paroxh2, 0)          AS `Παροχή 2`,
                        IFNULL(Paroxh3, 0)          AS `Παροχή 3`,
                        IFNULL(bonus, 0)            AS `Bonus`,
                        IFNULL(misthos, 0)          AS `Μισθός`,
                        IFNULL(ika_ergazomenou, 0)  AS `Ι.Κ.Α (Ποσό Εργαζόμενου)`,
                        IFNULL(ika_ergodoth, 0)     AS `Ι.Κ.Α (Ποσό Εργοδότη)`,
                        IFNULL(efka, 0)             AS `Ε.Φ.Κ.Α`,
                        IFNULL(fmy, 0)              AS `Φ.Μ.Υ`
                    FROM [DEM_DB].m0_ergazomenoi_misthos
                    WHERE ergazomenos_nr01 = '" & LUE_Ergazomenoi.EditValue.ToString & "' LIMIT 1"
            If TMP_DataSet.Tables.Contains("Misthos_Ergazomenou") Then TMP_DataSet.Tables.Remove("Misthos_Ergazomenou")
            TMP_DataSet.Tables.Add(RETURN_TABLE(SQL, "Misthos_Ergazomenou"))

            If TMP_DataSet.Tables("Misthos_Ergazomenou").Rows.Count = 0 Then
                XtraMessageBox.Show("Δεν έχετε ρυθμίσει τον μισθό του εργαζόμενου. Μπορείτε να καταχωρήσετε τα νούμερα χειροκίνητα,", "Μήνυμα Ενημέρωσης", MessageBoxButtons.OK, MessageBoxIcon.Information)
                Fr_Set_Zero_Values()
                Exit Sub
            End If

            Select Case Combo_Typos.EditValue.ToString()
                Case "Μισθοδοσία"
                    ' The row values are Objects, and they are converted implicitly into the
                    ' Decimal Value of each spinner.
                    SPIN_Paroxh1.Value = TMP_DataSet.Tables("Misthos_Ergazomenou").Rows(0)("Παροχή 1")
                    SPIN_Paroxh2.Value = TMP_DataSet.Tables("Misthos_Ergazomenou").Rows(0)("Παροχή 2")
                    SPIN_Paroxh3.Value = TMP_DataSet.Tables("Misthos_Ergazomenou").Rows(0)("Παροχή 3")
                    Spin_Bonus.Value = TMP_DataSet.Tables("Misthos_Ergazomenou").Rows(0)("Bonus")
                    Spin_Misthos.Value = TMP_DataSet.Tables("Misthos_Ergazomenou").Rows(0)("Μισθός")
                    Spin_Asfaleia_Ergazomenou.Value = TMP_DataSet.Tables("Misthos_Ergazomenou").Rows(0)("Ι.Κ.Α (Ποσό Εργαζόμενου)")
                    Spin_Asfaleia_Ergodoth.Value = TMP_DataSet.Tables("Misthos_Ergazomenou").Rows(0)("Ι.Κ.Α (Ποσό Εργοδότη)")
                    SPIN_EFKA.Value = TMP_DataSet.Tables("Misthos_Ergazomenou").Rows(0)("Ε.Φ.Κ.Α")
                    Spin_FMY.Value = TMP_DataSet.Tables("Misthos_Ergazomenou").Rows(0)("Φ.Μ.Υ")
                ' The Christmas gift keeps bonus, salary, both contribution amounts and FMY at
                ' their full monthly values. The allowances and EFKA are set to 0.
                Case "Δώρο Χριστουγέννων"
                    SPIN_Paroxh1.Value = 0
                    SPIN_Paroxh2.Value = 0
                    SPIN_Paroxh3.Value = 0
                    Spin_Bonus.Value = TMP_DataSet.Tables("Misthos_Ergazomenou").Rows(0)("Bonus")
                    Spin_Misthos.Value = TMP_DataSet.Tables("Misthos_Ergazomenou").Rows(0)("Μισθός")
                    Spin_Asfaleia_Ergazomenou.Value = TMP_DataSet.Tables("Misthos_Ergazomenou").Rows(0)("Ι.Κ.Α (Ποσό Εργαζόμενου)")
                    Spin_Asfaleia_Ergodoth.Value = TMP_DataSet.Tables("Misthos_Ergazomenou").Rows(0)("Ι.Κ.Α (Ποσό Εργοδότη)")
                    SPIN_EFKA.Value = 0         '//Disabled
                    Spin_FMY.Value = TMP_DataSet.Tables("Misthos_Ergazomenou").Rows(0)("Φ.Μ.Υ")
                Case "Δώρο Πάσχα", "Επίδομα Αδείας"
                    SPIN_Paroxh1.Value = 0
                    SPIN_Paroxh2.Value = 0
                    SPIN_Paroxh3.Value = 0
                    ' The Easter gift and the leave allowance take half of each monthly amount.
                    ' For example, a salary of 1000.00 with contributions of 150.00 and 220.00
                    ' gives 500.00, 75.00 and 110.00.
                    Spin_Bonus.Value = CDec(TMP_DataSet.Tables("Misthos_Ergazomenou").Rows(0)("Bonus")) / 2
                    Spin_Misthos.Value = CDec(TMP_DataSet.Tables("Misthos_Ergazomenou").Rows(0)("Μισθός")) / 2
                    Spin_Asfaleia_Ergazomenou.Value = CDec(TMP_DataSet.Tables("Misthos_Ergazomenou").Rows(0)("Ι.Κ.Α (Ποσό Εργαζόμενου)")) / 2
                    Spin_Asfaleia_Ergodoth.Value = CDec(TMP_DataSet.Tables("Misthos_Ergazomenou").Rows(0)("Ι.Κ.Α (Ποσό Εργοδότη)")) / 2
                    SPIN_EFKA.Value = 0         '//Disabled
                    Spin_FMY.Value = CDec(TMP_DataSet.Tables("Misthos_Ergazomenou").Rows(0)("Φ.Μ.Υ")) / 2
                ' For a bonus every amount starts at 0, and the user types the bonus by hand. Only
                ' that spinner is enabled.
                Case "Bonus"
                    SPIN_Paroxh1.Value = 0          '//Disabled
                    SPIN_Paroxh2.Value = 0          '//Disabled
                    SPIN_Paroxh3.Value = 0          '//Disabled
                    Spin_Bonus.Value = 0
                    Spin_Misthos.Value = 0          '//Disabled
                    Spin_Asfaleia_Ergazomenou.Value = 0     '//Disabled
                    Spin_Asfaleia_Ergodoth.Value = 0        '//Disabled
                    SPIN_EFKA.Value = 0         '//Disabled
                    Spin_FMY.Value = 0   '//Disabled
            End Select

        Catch ex As Exception
            XtraMessageBox.Show("Μη Αναμενόμενο Σφάλμα (Fr_Load_And_Calculate_Data)." & vbNewLine &
                                "Σφάλμα: " & ex.Message & " " & If(ex.InnerException IsNot Nothing, ex.InnerException.ToString(), ""), "Μήνυμα Σφάλματος", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

    ''' <summary>
    ''' Resets all nine amount spinners. Each assignment raises the totals handler below.
    ''' </summary>
    Private Sub Fr_Set_Zero_Values()
        SPIN_Paroxh1.Value = 0
        SPIN_Paroxh2.Value = 0
        SPIN_Paroxh3.Value = 0
        Spin_Bonus.Value = 0
        Spin_Misthos.Value = 0
        Spin_Asfaleia_Ergazomenou.Value = 0
        Spin_Asfaleia_Ergodoth.Value = 0
        SPIN_EFKA.Value = 0
        Spin_FMY.Value = 0
    End Sub

    ''' <summary>
    ''' Runs whenever any of the nine amounts changes. Spin_Synolo is the sum of all nine, and
    ''' BTN_OK_Click rejects a zero total.
    ''' </summary>
    Private Sub Spin_Bonus_EditValueChanged(sender As Object, e As EventArgs) Handles Spin_Bonus.EditValueChanged, Spin_Misthos.EditValueChanged, Spin_Asfaleia_Ergazomenou.EditValueChanged, Spin_Asfaleia_Ergodoth.EditValueChanged, SPIN_EFKA.EditValueChanged, Spin_FMY.EditValueChanged, SPIN_Paroxh1.EditValueChanged, SPIN_Paroxh2.EditValueChanged, SPIN_Paroxh3.EditValueChanged
        Spin_Synolo.EditValue = SPIN_Paroxh1.Value + SPIN_Paroxh2.Value + SPIN_Paroxh3.Value + Spin_Bonus.Value + Spin_Misthos.Value + Spin_Asfaleia_Ergazomenou.Value + Spin_Asfaleia_Ergodoth.Value + SPIN_EFKA.Value + Spin_FMY.Value

        ' Format uses the current culture for separators. With allowances of 10, 20 and 30, a
        ' bonus of 100 and a salary of 1000, the labels show 60.00 €, 1,100.00 € and 1,160.00 € in
        ' en-US notation.
        LAB_Paroxes.Text = Format(SPIN_Paroxh1.Value + SPIN_Paroxh2.Value + SPIN_Paroxh3.Value, "#,0.00 €")
        LAB_Misthos.Text = Format(Spin_Bonus.Value + Spin_Misthos.Value, "#,0.00 €")
        LAB_Paroxes_Kai_Misthos.Text = Format(SPIN_Paroxh1.Value + SPIN_Paroxh2.Value + SPIN_Paroxh3.Value + Spin_Bonus.Value + Spin_Misthos.Value, "#,0.00 €")
        ' The contribution label adds both contribution amounts and EFKA, and FMY is added only in
        ' the combined label.
        LAB_Asfaleia.Text = Format(Spin_Asfaleia_Ergazomenou.Value + Spin_Asfaleia_Ergodoth.Value + SPIN_EFKA.Value, "#,0.00 €")
        LAB_FMY.Text = Format(Spin_FMY.Value, "#,0.00 €")
        LAB_Asfaleia_Kai_FMY.Text = Format(Spin_Asfaleia_Ergazomenou.Value + Spin_Asfaleia_Ergodoth.Value + SPIN_EFKA.Value + Spin_FMY.Value, "#,0.00 €")
    End Sub

    Private Sub BTN_OK_Click(sender As Object, e As EventArgs) Handles BTN_OK.Click
        Try
            ' Checks that all four selections are filled, in the same way as the calculation
            ' guard, before any query runs.
            If Spin_Year.EditValue Is Nothing OrElse
               Combo_Month.EditValue Is Nothing OrElse
               LUE_Ergazomenoi.EditValue Is Nothing OrElse
               Combo_Typos.EditValue Is Nothing OrElse
               Spin_Year.EditValue.ToString = "" OrElse
               Combo_Month.EditValue.ToString = "" OrElse
               LUE_Ergazomenoi.EditValue.ToString = "" OrElse
               Combo_Typos.EditValue.ToString = "" Then
                XtraMessageBox.Show("Δεν έχετε συμπληρώσει όλα τα απαραίτητα πεδία", "Μήνυμα Σφάλματος", MessageBoxButtons.OK, MessageBoxIcon.Error)
                Exit Sub
            End If

            If Spin_Synolo.Value = 0 Then
                XtraMessageBox.Show("Το σύνολο του μισθού είναι μηδενικό.", "Μήνυμα Σφάλματος", MessageBoxButtons.OK, MessageBoxIcon.Error)
                Exit Sub
            End If
            ' TXT_Ergazomenos_ID mirrors the chosen employee. An employee whose enabled flag
            ' converts to False needs an explicit Yes before saving.
            If CType(RETURN_SINGLE_VALUE("SELECT enabled FROM [DEM_DB].m0_ergazomenoi WHERE nr01 = '" & TXT_Ergazomenos_ID.Text & "'"), Boolean) = False Then
                If XtraMessageBox.Show("Προσοχή. Ο εργαζόμενος που επεξεργάζεστε είναι απενεργοποιημένος. Θέλετε να γίνει καταχώρηση ?", "Μήνυμα Επιβεβαίωσης", MessageBoxButtons.YesNo, MessageBoxIcon.Question) <> Windows.Forms.DialogResult.Yes Then Exit Sub
            End If

            Select Case Combo_Typos.EditValue.ToString()
                Case "Μισθοδοσία"
                    ' A payroll entry must be unique per year, month, type and employee. The nr01
                    ' <> @p0 term excludes the entry being edited, and on insert 0 is passed
                    ' instead.
                    If CType(RETURN_TABLE_PARAMS("SELECT COUNT(*) FROM [DEM_DB].m0_ergazomenoi_misthodosia WHERE 
year =             '" & Spin_Year.EditValue.ToString & "'                   AND 
month =            '" & (Combo_Month.SelectedIndex + 1).ToString & "' AND 
typos =            '" & Combo_Typos.Text & "'                               AND 
ergazomenos_nr01 = '" & LUE_Ergazomenoi.EditValue.ToString & "' AND nr01 <> @p0", "Count", If(Do_Edit = True, Do_Edit_ID, 0)).Rows(0)(0), Integer) > 0 Then
                        XtraMessageBox.Show("Υπάρχει υφιστάμενη καταχώρηση για τον τύπο μισθοδοσίας που επιλέξατε στον εργαζόμενο.", "Μήνυμα Σφάλματος", MessageBoxButtons.OK, MessageBoxIcon.Error)
                        Exit Sub
                    End If
                ' The gift types and the leave allowance must be unique per year, type and
                ' employee, whatever the month. The "Bonus" type has no duplicate check, so
                ' several bonuses per period are accepted.
                Case "Δώρο Χριστουγέννων", "Δώρο Πάσχα", "Επίδομα Αδείας"
                    If CType(RETURN_TABLE_PARAMS("SELECT COUNT(*) FROM [DEM_DB].m0_ergazomenoi_misthodosia WHERE 
year =             '" & Spin_Year.EditValue.ToString & "'                   AND 
typos =            '" & Combo_Typos.Text & "'                               AND 
ergazomenos_nr01 = '" & LUE_Ergazomenoi.EditValue.ToString & "' AND nr01 <> @p0", "Count", If(Do_Edit = True, Do_Edit_ID, 0)).Rows(0)(0), Integer) > 0 Then
                        XtraMessageBox.Show("Υπάρχει υφιστάμενη καταχώρηση για τον τύπο μισθοδοσίας που επιλέξατε στον εργαζόμενο.", "Μήνυμα Σφάλματος", MessageBoxButtons.OK, MessageBoxIcon.Error)
                        Exit Sub
                    End If
            End Select

            If Do_Edit = True Then

                ' Amounts are written with "F2" and the en-US culture, so 1234.5 becomes
                ' "1234.50". The comment text is passed through String_Limit with 1000 and through
                ' EscapeSTR. The GET_REM_For_ERP_Update fragment follows the comma after info and
                ' comes before WHERE.
                Dim SQL_Update As String = "UPDATE [DEM_DB].m0_ergazomenoi_misthodosia SET 
year             = '" & Spin_Year.EditValue.ToString & "', 
month            = '" & (Combo_Month.SelectedIndex + 1).ToString & "', 
month_name       = '" & Combo_Month.Text & "', 
typos            = '" & Combo_Typos.Text & "', 
ergazomenos_nr01 = '" & LUE_Ergazomenoi.EditValue.ToString & "', 
paroxh1          = '" & SPIN_Paroxh1.Value.ToString("F2", US_Culture.NumberFormat) & "', 
paroxh2          = '" & SPIN_Paroxh2.Value.ToString("F2", US_Culture.NumberFormat) & "', 
paroxh3          = '" & SPIN_Paroxh3.Value.ToString("F2", US_Culture.NumberFormat) & "', 
bonus            = '" & CDbl(Spin_Bonus.EditValue).ToString("F2", US_Culture.NumberFormat) & "', 
misthos          = '" & CDbl(Spin_Misthos.EditValue).ToString("F2", US_Culture.NumberFormat) & "', 
ika_ergazomenou  = '" & CDbl(Spin_Asfaleia_Ergazomenou.EditValue).ToString("F2", US_Culture.NumberFormat) & "', 
ika_ergodoth     = '" & CDbl(Spin_Asfaleia_Ergodoth.EditValue).ToString("F2", US_Culture.NumberFormat) & "', 
efka             = '" & CDbl(SPIN_EFKA.EditValue).ToString("F2", US_Culture.NumberFormat) & "', 
fmy              = '" & CDbl(Spin_FMY.EditValue).ToString("F2", US_Culture.NumberFormat) & "', 
info             = '" & EscapeSTR(String_Limit(Memo_Sxolia.Text, 1000)) & "', 
" & GET_REM_For_ERP_Update() & "WHERE nr01 = '" & CType(Do_Edit_ID, String) & "'"
                DATABASE_UPDATE(SQL_Update)
            Else
                ' The column list ends with six rem columns, and GET_REM_For_ERP_Insert supplies
                ' their values. The trailing SELECT LAST_INSERT_ID() returns the new key in the
                ' same call.
                Dim SQL_Insert As String = "INSERT INTO [DEM_DB].m0_ergazomenoi_misthodosia (
                        year, month, month_name, typos, ergazomenos_nr01, paroxh1, paroxh2, paroxh3, bonus, misthos, ika_ergazomenou, ika_ergodoth, efka, fmy, info,
                        remdate, remtime, remuser, remfdate, remftime, remfuser) VALUES (
'" & Spin_Year.EditValue.ToString & "', 
'" & (Combo_Month.SelectedIndex + 1).ToString & "', 
'" & Combo_Month.Text & "', 
'" & Combo_Typos.Text & "', 
'" & LUE_Ergazomenoi.EditValue.ToString & "', 
'" & SPIN_Paroxh1.Value.ToString("F2", US_Culture.NumberFormat) & "', 
'" & SPIN_Paroxh2.Value.ToString("F2", US_Culture.NumberFormat) & "', 
'" & SPIN_Paroxh3.Value.ToString("F2", US_Culture.NumberFormat) & "', 
'" & CDbl(Spin_Bonus.EditValue).ToString("F2", US_Culture.NumberFormat) & "', 
'" & CDbl(Spin_Misthos.EditValue).ToString("F2", US_Culture.NumberFormat) & "', 
'" & CDbl(Spin_Asfaleia_Ergazomenou.EditValue).ToString("F2", US_Culture.NumberFormat) & "', 
'" & CDbl(Spin_Asfaleia_Ergodoth.EditValue).ToString("F2", US_Culture.NumberFormat) & "', 
'" & CDbl(SPIN_EFKA.EditValue).ToString("F2", US_Culture.NumberFormat) & "', 
'" & CDbl(Spin_FMY.EditValue).ToString("F2", US_Culture.NumberFormat) & "', 
'" & EscapeSTR(String_Limit(Memo_Sxolia.Text, 1000)) & "', 
" & GET_REM_For_ERP_Insert() & "); SELECT LAST_INSERT_ID();"
                Last_Inserted_ID = DATABASE_UPDATE_RETURN_LAST_ID(SQL_Insert)
            End If

            ' Reached only after the save succeeds. Setting DialogResult closes a form shown with
            ' ShowDialog and reports OK, while any exception leaves the form open after the
            ' message.
            Me.DialogResult = DialogResult.OK
        Catch ex As Exception
            XtraMessageBox.Show("Μη Αναμενόμενο Σφάλμα (BTN_OK_Click)." & vbNewLine &
                                "Σφάλμα: " & ex.Message & " " & If(ex.InnerException IsNot Nothing, ex.InnerException.ToString(), ""), "Μήνυμα Σφάλματος", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

    ''' <summary>
    ''' Also used by the load code to abort when data cannot be read.
    ''' </summary>
    Private Sub BTN_Cancel_Click(sender As Object, e As EventArgs) Handles BTN_Cancel.Click
        Me.Close()
    End Sub

End Class
