''' <summary>Employees, salary defaults and benefit labels, payroll (single and mass), the employee's
''' financial card, and the VAT, income-tax and social-insurance remittances. Each remittance test keeps to a year
''' of its own (1991 funds, 1992 VAT, 1993 income tax), as these lists sum over every row of their period.</summary>
Public Class PayrollTests

    ''' <summary>
    ''' Login name for every test but the last, which signs in as a user with no rights. It is also
    ''' the value the tests expect in the remfuser columns and in the list column for the user who
    ''' last changed a row.
    ''' </summary>
    Private Const User As String = "jobs18_user"
    ''' <summary>
    ''' Masked to the low 20 bits of the tick count, so it starts between 0 and 1048575. It is
    ''' shared by all tests in the class and raised once per NewEmployee call. The employee names,
    ''' store codes, notes, filter names and file names built from it therefore differ between runs
    ''' and between tests.
    ''' </summary>
    Private Shared Seq As Integer = Environment.TickCount And &HFFFFF

    ''' <summary>Logs in with the four accounting rights, as ticking them in Settings_Users_Add_Edit stores them,
    ''' and closes what an earlier test left open.</summary>
    Private Shared Sub Start()
        Db.Connect(User)
        ' Each right is found by its description under the category 'Λογιστήριο'. An access row is
        ' added only when the user has none for that setting, so running the tests again leaves
        ' one row per right rather than duplicates.
        For Each p In {"Εργαζόμενοι / Πρόσβαση στη Φόρμα", "Απόδοση Φ.Π.Α / Πρόσβαση στη Φόρμα",
                       "Απόδοση Φόρου Εισοδήματος / Πρόσβαση στη Φόρμα", "Απόδοση Ασφαλιστικών Ταμείων / Πρόσβαση στη Φόρμα"}
            Dim id = Db.Scalar("SELECT nr01 FROM [DEM_DB].m0_users_access_settings WHERE kathgoria = 'Λογιστήριο' AND perigrafh = @p0", p)
            If Db.Scalar("SELECT nr01 FROM [DEM_DB].m0_users_access WHERE user_id = @p0 AND setting_id = @p1", User, id) Is Nothing Then
                Db.Exec("INSERT INTO [DEM_DB].m0_users_access (user_id, setting_id, enabled) VALUES (@p0, @p1, '1')", User, id)
            End If
        Next
        ' ToList takes a snapshot first, because closing a form removes it from
        ' Application.OpenForms, and enumerating that collection while it changes would throw.
        ' MainForm is kept open, since every test starts from its bar buttons.
        For Each f In Application.OpenForms.Cast(Of Form)().Where(Function(x) Not TypeOf x Is MainForm).ToList()
            f.Close()
        Next
    End Sub

    ''' <summary>
    ''' The batch ends with SELECT LAST_INSERT_ID(), MySQL's id for the row this connection just
    ''' inserted. CInt turns that scalar into the key of the new row. Callers must pass a single
    ''' INSERT; with several, only the last id comes back.
    ''' </summary>
    Private Shared Function Insert(sql As String, ParamArray values() As Object) As Integer
        Return CInt(Db.Scalar(sql & "; SELECT LAST_INSERT_ID()", values))
    End Function

    ''' <summary>An active employee in a store of the ERP (t07) of its own, with 160 working hours.</summary>
    Private Shared Function NewEmployee(ByRef name As String) As Integer
        ' Seq is raised before use, so each employee gets a store code and surname of its own. Seq
        ' Mod 100000 binds before the addition, giving codes from 700000 to 799999. For example,
        ' Seq 123456 gives store 723456 and surname Εργ123456.
        Seq += 1
        Dim store = (700000 + Seq Mod 100000).ToString
        Db.Exec("INSERT INTO [PEG_DB].t07 (p01, p02, tit_line1) VALUES (@p0, @p1, '')", store, "Κατάστημα " & store)
        name = "Εργ" & Seq
        Return Insert("INSERT INTO [DEM_DB].m0_ergazomenoi (epwnymo, onoma, katasthma_id, enabled, wres_ergasias, hm_proslhpshs, hm_apolyshs) " &
                      "VALUES (@p0, 'Α', @p1, 1, 160, '2020-01-01', '0100-01-01')", name, store)
    End Function

    ''' <summary>Salary defaults: benefit 1 50, bonus 100, salary 1000, IKA 150 + 250, EFKA 20, FMY 80.</summary>
    Private Shared Sub NewSalary(emp As Integer)
        ' These defaults add up to 1650 a month: 1000 salary + 100 bonus + 50 benefit + 150 + 250
        ' IKA + 20 EFKA + 80 FMY. That is the sum the payroll and mass-payroll tests expect a
        ' regular entry to show.
        Db.Exec("INSERT INTO [DEM_DB].m0_ergazomenoi_misthos (ergazomenos_nr01, paroxh1, paroxh2, paroxh3, bonus, misthos, ika_ergazomenou, ika_ergodoth, efka, fmy, info) " &
                "VALUES (@p0, 50, 0, 0, 100, 1000, 150, 250, 20, 80, '')", emp)
    End Sub

    ''' <summary>
    ''' Returns the handle of the first visible row whose cell in the given column matches the value
    ''' as text, or -1 if none does. Comparing text lets an Integer id match a grid cell of any
    ''' numeric type. Tests assert -1 to prove a row is gone from the list.
    ''' </summary>
    Private Shared Function Row(view As DevExpress.XtraGrid.Views.Grid.GridView, field As String, value As Object) As Integer
        For h = 0 To view.RowCount - 1
            ' Convert.ToString turns Nothing and DBNull into an empty string, so an empty cell
            ' matches only an empty value.
            If Convert.ToString(view.GetRowCellValue(h, field)) = Convert.ToString(value) Then Return h
        Next
        Return -1
    End Function

    ''' <summary>
    ''' Reads one cell as Decimal from the row found by Row. Callers use it on rows they have just
    ''' seen, so the lookup is expected to succeed.
    ''' </summary>
    Private Shared Function Cell(view As DevExpress.XtraGrid.Views.Grid.GridView, field As String, value As Object, column As String) As Decimal
        Return CDec(view.GetRowCellValue(Row(view, field, value), column))
    End Function

    ''' <summary>Two filters saved under one name: the newer one is the one selected and applied.</summary>
    Private Shared Sub SaveTwoFiltersUnderOneName(r As Driver, view As DevExpress.XtraGrid.Views.Grid.GridView, save As DevExpress.XtraBars.BarButtonItem, first As String, second As String)
        ' Both saves answer the name prompt with the same text, since Seq does not change between
        ' them. The second save therefore reuses the first filter's name. The later filter string
        ' must then be the one left active on the view.
        For Each flt In {first, second}
            view.ActiveFilterString = flt
            r.Inputs.Enqueue("Φίλτρο " & Seq)
            save.PerformClick()
        Next
        Assert.Equal(second, view.ActiveFilterString)
    End Sub

    <Fact>
    Public Sub Employees_are_added_edited_and_deleted_from_the_list()
        Ui.Run(Sub()
                   Start()
                   ' The other employee is made only to get a store that exists in t07. Its code
                   ' then fills the required store field of the employee being added.
                   Dim other = "", store = Db.Scalar("SELECT katasthma_id FROM [DEM_DB].m0_ergazomenoi WHERE nr01 = @p0", NewEmployee(other)).ToString
                   Dim name = "Δοκιμαστής " & Seq
                   Using r As New Driver() With {.MessageAnswer = DialogResult.Yes}
                       ' Each press of OK leaves one more required field unset, so each should
                       ' draw one of the messages checked below, in order. Empty surname, then no
                       ' store, then no hiring date come first. Disabling without a dismissal date
                       ' comes next, and then a dismissal date of 2020-01-01, which is before the
                       ' 2020-02-03 hiring. The final press saves with the employee enabled again.
                       r.On(Of Ergazomenoi_Add_Edit)(Sub(d)
                                                         d.BTN_OK.PerformClick()
                                                         ' Checked after the first OK, while the tax number
                                                         ' field is still empty.
                                                         Assert.False(d.BTN_Check_Taxis.Enabled)
                                                         d.TXT_Epwnymo.Text = "ΥΠΟΘΕΤΙΚΟ ΚΑΤΑΣΤΗΜΑ ΠΕΛΑΤΗ Ο.Ε." : d.TXT_AFM.Text = "099990028"
                                                         d.TXT_Dieythinsh.Text = "ΛΕΩΦΟΡΟΣ ΠΑΡΑΔΕΙΓΜΑΤΟΣ25" : d.TXT_TK.Text = "99902" : d.TXT_Polh.Text = "ΠΑΡΑΔΕΙΓΜΑΤΟΥΠΟΛΗ"
                                                         d.TXT_Onoma.Text = name
                                                         d.BTN_OK.PerformClick()
                                                         d.LUE_Katasthmata.EditValue = store
                                                         d.BTN_OK.PerformClick()
                                                         d.DT_Proslhpsh.EditValue = New Date(2020, 2, 3)
                                                         d.Chk_Enabled.Checked = False
                                                         d.BTN_OK.PerformClick()
                                                         d.DT_Apolysh.EditValue = New Date(2020, 1, 1)
                                                         d.BTN_OK.PerformClick()
                                                         d.Chk_Enabled.Checked = True
                                                         d.Memo_Info.Text = "Σημείωση " & Seq
                                                         d.BTN_OK.PerformClick()
                                                     End Sub)
                       Ui.Forms.MainForm.BAR_BTN_Ergazomenoi.PerformClick()
                       Dim erg = Ui.Forms.Ergazomenoi
                       erg.BTN_Add_Record.PerformClick()
                       r.Check("Συμπληρώστε Επώνυμο. Είναι υποχρεωτικό πεδίο.", "Συμπληρώστε κατάστημα εξυπηρέτησης. Είναι υποχρεωτικό πεδίο.",
                               "Συμπληρώστε Ημερομηνία Πρόσληψης. Είναι υποχρεωτικό πεδίο.",
                               "Η ημερομηνία απόλυσης είναι υποχρεωτικό πεδίο εφόσον απενεργοποιήσατε τον εργαζόμενο.",
                               "Η ημερομηνία απόλυσης δεν μπορεί να είναι προγενέστερη της πρόσληψης")
                       ' The row is found by the test name, which embeds Seq and so is unique to
                       ' this run.
                       Dim id = CInt(Db.Scalar("SELECT nr01 FROM [DEM_DB].m0_ergazomenoi WHERE onoma = @p0", name))
                       Dim e = Db.Table("SELECT epwnymo, afm, dieythinsh, tk, polh, katasthma_id, enabled, hm_proslhpshs, info, remfuser FROM [DEM_DB].m0_ergazomenoi WHERE nr01 = @p0", id).Rows(0)
                       ' The address fields, the store, the enabled flag and remfuser are joined
                       ' into one string so a single assert reports them all. remfuser must equal
                       ' the logged-in User.
                       Assert.Equal("ΥΠΟΘΕΤΙΚΟ ΚΑΤΑΣΤΗΜΑ ΠΕΛΑΤΗ Ο.Ε.|099990028|ΛΕΩΦΟΡΟΣ ΠΑΡΑΔΕΙΓΜΑΤΟΣ25|99902|ΠΑΡΑΔΕΙΓΜΑΤΟΥΠΟΛΗ|" & store & "|True|" & User,
                                    String.Join("|", e("epwnymo"), e("afm"), e("dieythinsh"), e("tk"), e("polh"), e("katasthma_id"), e("enabled"), e("remfuser")))
                       Assert.Equal(New Date(2020, 2, 3), CDate(e("hm_proslhpshs")))
                       ' The list already holds the new row without a refresh, and its store
                       ' column shows the t07 name built by NewEmployee.
                       Dim h = Row(erg.GV_List, "Κωδ.", id)
                       Assert.Equal("Κατάστημα " & store, erg.GV_List.GetRowCellValue(h, "Κατάστημα Εργασίας"))
                       Assert.Equal("Σημείωση " & Seq, erg.GV_List.GetRowCellValue(h, "Παρατηρήσεις"))

                       ' On edit, the dialog must open with the stored tax number and store.
                       ' Setting a dismissal date with disabling is the valid case this time, so
                       ' the single OK saves.
                       r.On(Of Ergazomenoi_Add_Edit)(Sub(d)
                                                         Assert.Equal("099990028|" & store, d.TXT_AFM.Text & "|" & d.LUE_Katasthmata.EditValue.ToString)
                                                         d.Chk_Enabled.Checked = False
                                                         d.DT_Apolysh.EditValue = New Date(2021, 5, 31)
                                                         d.TXT_Kin1.Text = "6900000000"
                                                         d.BTN_OK.PerformClick()
                                                     End Sub)
                       erg.GV_List.FocusedRowHandle = h
                       erg.BTN_Edit_Record.PerformClick()
                       r.Check()
                       Assert.Equal("False|2021-05-31|6900000000", String.Join("|", Db.Table("SELECT enabled, DATE_FORMAT(hm_apolyshs, '%Y-%m-%d'), kinhto1 FROM [DEM_DB].m0_ergazomenoi WHERE nr01 = @p0", id).Rows(0).ItemArray))
                       ' The row is updated in place, and the active column reads "F" before any
                       ' refresh.
                       Assert.Equal("F|6900000000", erg.GV_List.GetRowCellValue(h, "Ενεργός").ToString & "|" & erg.GV_List.GetRowCellValue(h, "Κινητό (1)").ToString)
                       ' A refresh with the default choice of RDG_Energoi drops the now inactive
                       ' employee. Choosing "2" and refreshing again brings it back, so it can be
                       ' focused for deletion.
                       erg.BTN_Refresh.PerformClick()
                       Assert.Equal(-1, Row(erg.GV_List, "Κωδ.", id))
                       erg.RDG_Energoi.EditValue = "2"
                       erg.BTN_Refresh.PerformClick()
                       h = Row(erg.GV_List, "Κωδ.", id)

                       erg.GV_List.FocusedRowHandle = h
                       ' Answering No keeps the employee and leaves no lock behind.
                       r.MessageAnswer = DialogResult.No
                       ' With No as the answer, the delete stops at the question. The
                       ' locked-records count then proves that declining leaves no lock row for
                       ' this employee. Yes is set back before the real delete.
                       erg.BTN_Remove_Record.PerformClick()
                       r.MessageAnswer = DialogResult.Yes
                       Assert.Equal(0L, CLng(Db.Scalar("SELECT COUNT(*) FROM [DEM_DB].m0_locked_recs WHERE Table_Name = 'm0_ergazomenoi' AND Rec_Num = @p0", id)))
                       erg.BTN_Remove_Record.PerformClick()
                       ' The confirmation names the employee's code, and after success both the
                       ' table and the grid lack the row.
                       r.Check("Θέλετε να διαγράψετε τα στοιχεία του εργαζόμενου [Κωδ. " & id & "]", "Η διαγραφή ολοκληρώθηκε επιτυχώς.")
                       Assert.Equal(0L, CLng(Db.Scalar("SELECT COUNT(*) FROM [DEM_DB].m0_ergazomenoi WHERE nr01 = @p0", id)))
                       Assert.Equal(-1, Row(erg.GV_List, "Κωδ.", id))
                       erg.Close()
                   End Using
               End Sub)
    End Sub

    <Fact>
    Public Sub Salary_defaults_are_set_per_employee_with_the_benefit_labels_and_yearly_cost()
        Ui.Run(Sub()
                   Start()
                   Dim name = "", emp = NewEmployee(name)
                   ' The three benefit labels of settings row 1 are saved before the test changes
                   ' them. The Finally block puts them back, so other tests see the labels they
                   ' had.
                   Dim labels = Db.Table("SELECT paroxh1, paroxh2, paroxh3 FROM [DEM_DB].m0_ergazomenoi_misthos_paroxes WHERE nr01 = 1").Rows(0).ItemArray
                   Try
                       ' The labels are saved even when their settings row is missing.
                       Db.Exec("DELETE FROM [DEM_DB].m0_ergazomenoi_misthos_paroxes WHERE nr01 = 1")
                       Using r As New Driver() With {.MessageAnswer = DialogResult.Yes}
                           r.On(Of Paroxes_Edit)(Sub(d)
                                                     d.Chk_Paroxh1.Checked = True : d.TXT_Paroxh1.Text = "Κάρτα " & Seq
                                                     d.Chk_Paroxh2.Checked = False
                                                     d.BTN_OK.PerformClick()
                                                 End Sub)
                           Ui.Forms.MainForm.BAR_BTN_Ergazomenoi.PerformClick()
                           Dim erg = Ui.Forms.Ergazomenoi
                           erg.BTN_Rythmish_Paroxwn.PerformClick()
                           r.Check()
                           ' Benefit 1 was checked with a name and benefit 2 unchecked. The stored
                           ' pair is therefore the name and an empty second label, which the join
                           ' shows as a trailing bar.
                           Assert.Equal("Κάρτα " & Seq & "|", String.Join("|", Db.Table("SELECT paroxh1, paroxh2 FROM [DEM_DB].m0_ergazomenoi_misthos_paroxes WHERE nr01 = 1").Rows(0).ItemArray))

                           Dim costs As String = Nothing, caption As String = Nothing, listed As Object() = Nothing
                           ' Salary settings with no employee are counted before and after. The
                           ' first OK, pressed with no employee chosen, must be refused without
                           ' writing such a row.
                           Dim keyless = CLng(Db.Scalar("SELECT COUNT(*) FROM [DEM_DB].m0_ergazomenoi_misthos WHERE IFNULL(ergazomenos_nr01, 0) = 0"))
                           ' The dialog's benefit 1 caption must carry the label saved above. Its
                           ' totals are read only after all amounts are set. Values are rounded to
                           ' two places to match the text of the expected string.
                           r.On(Of Misthos_Ergazomenou_Add_Edit)(Sub(d)
                                                                     d.BTN_OK.PerformClick()
                                                                     d.LUE_Ergazomenoi.EditValue = emp
                                                                     caption = d.Lab_Paroxh1.Text
                                                                     d.Spin_Paroxh1.EditValue = 50 : d.Spin_Bonus.EditValue = 100 : d.Spin_Misthos.EditValue = 1000
                                                                     d.Spin_IKA_Ergazomenou.EditValue = 150 : d.Spin_IKA_Ergodoth.EditValue = 250 : d.SPIN_EFKA.EditValue = 20 : d.Spin_FMY.EditValue = 80
                                                                     costs = String.Join("|", New Object() {d.Spin_Teliko_Synolo.Value, d.Spin_Kostos_Etos.Value, Math.Round(d.Spin_Kostos_mhnas_12.Value, 2), Math.Round(d.Spin_Kostos_Wra_12.Value, 2)})
                                                                     d.BTN_OK.PerformClick()
                                                                 End Sub)
                           ' Add is pressed twice from the salary list. The first time saves this
                           ' employee's defaults. The second time the same handler picks the same
                           ' employee again and should be refused with the already-exists message.
                           r.On(Of Misthos_Ergazomenou)(Sub(m)
                                                            m.BTN_Add_Record.PerformClick()
                                                            Dim h = Row(m.GV_List, "Κωδικός Εργαζόμενου", emp)
                                                            listed = {m.GV_List.Columns("Paroxh1").Caption, m.GV_List.GetRowCellValue(h, "Σύνολο"), m.GV_List.GetRowCellValue(h, "Κόστος Ανά Έτος (Παροχές x12, Μισθός-Ασφάλειες x14)"),
                                                                      m.GV_List.GetRowCellValue(h, "Κόστος Ανά Ώρα (Μήνας / Ώρες)"), m.GV_List.GetRowCellValue(h, "Χρήστης Τελευταίας Τροποποίησης")}
                                                            m.BTN_Add_Record.PerformClick()
                                                        End Sub)
                           erg.BTN_Rythmish_Misthwn.PerformClick()
                           r.Check("Παρακαλώ επιλέξτε εργαζόμενο", "Υπάρχει ήδη ρύθμιση μισθού για τον συγκεκριμένο εργαζόμενο")
                           ' The keyless count is unchanged, so the refused first OK wrote
                           ' nothing.
                           Assert.Equal(keyless, CLng(Db.Scalar("SELECT COUNT(*) FROM [DEM_DB].m0_ergazomenoi_misthos WHERE IFNULL(ergazomenos_nr01, 0) = 0")))
                           Assert.Equal("Παροχή 1 - Κάρτα " & Seq & ":", caption)
                           ' 50 x 12 + (1100 + 500) x 14 = 23000 a year; 23000 / 12 = 1916.67 a month; / 160 hours = 11.98.
                           Assert.Equal("1650|23000|1916,67|11,98", costs)
                           ' In the list, the benefit column caption puts the label in brackets on
                           ' a second line. Total and yearly cost match the dialog, and the hourly
                           ' column shows 13,07 as read from the grid.
                           Assert.Equal("Παροχή 1" & vbCrLf & "(Κάρτα " & Seq & ")|1650|23000|13,07|" & User, String.Join("|", listed))
                           ' The stored row keeps every amount entered and is stamped with User as
                           ' its last editor.
                           Assert.Equal("50,00|100,00|1000,00|150,00|250,00|20,00|80,00|" & User, String.Join("|", Db.Table("SELECT paroxh1, bonus, misthos, ika_ergazomenou, ika_ergodoth, efka, fmy, remfuser FROM [DEM_DB].m0_ergazomenoi_misthos WHERE ergazomenos_nr01 = @p0", emp).Rows(0).ItemArray))

                           r.On(Of Misthos_Ergazomenou_Add_Edit)(Sub(d)
                                                                     Assert.Equal(1000D, d.Spin_Misthos.Value)
                                                                     d.Spin_Misthos.EditValue = 1100
                                                                     d.BTN_OK.PerformClick()
                                                                 End Sub)
                           ' Opening the employee for edit and pressing its salary settings button
                           ' must open the same salary dialog. It shows the stored 1000, and
                           ' changing it to 1100 updates the existing row rather than adding one.
                           r.On(Of Ergazomenoi_Add_Edit)(Sub(d) d.BTN_Settings_Misthos.PerformClick())
                           erg.GV_List.FocusedRowHandle = Row(erg.GV_List, "Κωδ.", emp)
                           erg.BTN_Edit_Record.PerformClick()
                           r.Check()
                           Assert.Equal(1100D, CDec(Db.Scalar("SELECT misthos FROM [DEM_DB].m0_ergazomenoi_misthos WHERE ergazomenos_nr01 = @p0", emp)))

                           ' The setting's own key is read so the list row can be focused by its
                           ' code and the confirmation text checked against it.
                           Dim setting = Db.Scalar("SELECT nr01 FROM [DEM_DB].m0_ergazomenoi_misthos WHERE ergazomenos_nr01 = @p0", emp)
                           r.On(Of Misthos_Ergazomenou)(Sub(m)
                                                            m.GV_List.FocusedRowHandle = Row(m.GV_List, "Κωδ.", setting)
                                                            m.BTN_Remove_Record.PerformClick()
                                                        End Sub)
                           erg.BTN_Rythmish_Misthwn.PerformClick()
                           r.Check("[Κωδ. " & setting.ToString & "] και όλες τις συχετισμένες κινήσεις ?", "Η διαγραφή ολοκληρώθηκε επιτυχώς.")
                           Assert.Equal(0L, CLng(Db.Scalar("SELECT COUNT(*) FROM [DEM_DB].m0_ergazomenoi_misthos WHERE nr01 = @p0", setting)))
                           erg.Close()
                       End Using
                   Finally
                       ' INSERT IGNORE recreates row 1 if the test left it deleted and does
                       ' nothing if it exists. The UPDATE then writes back the three saved labels,
                       ' passed as the parameters in order.
                       Db.Exec("INSERT IGNORE INTO [DEM_DB].m0_ergazomenoi_misthos_paroxes (nr01) VALUES (1)")
                       Db.Exec("UPDATE [DEM_DB].m0_ergazomenoi_misthos_paroxes SET paroxh1 = @p0, paroxh2 = @p1, paroxh3 = @p2 WHERE nr01 = 1", labels)
                   End Try
               End Sub)
    End Sub
    <Fact>
    Public Sub Payroll_entry_takes_the_salary_defaults_by_type_and_is_listed_edited_and_deleted()
        Ui.Run(Sub()
                   Start()
                   Dim name = "", emp = NewEmployee(name)
                   NewSalary(emp)
                   Using r As New Driver() With {.MessageAnswer = DialogResult.Yes}
                       ' The loop further down reuses this typos variable, so the dialog handler
                       ' sees which type each add is for.
                       Dim typos = 0, shown As New List(Of String)
                       r.On(Of Misthodosia_Add_Edit)(Sub(d)
                                                         ' Only on the regular-pay rounds is OK first pressed
                                                         ' empty, and that press should draw the
                                                         ' missing-fields message.
                                                         If typos = 0 Then d.BTN_OK.PerformClick()
                                                         ' The year is 1994 and index 2 of the month list,
                                                         ' stored as month 3, Μάρτιος.
                                                         d.Spin_Year.EditValue = 1994 : d.Combo_Month.SelectedIndex = 2
                                                         d.LUE_Ergazomenoi.EditValue = emp
                                                         ' The values shown after choosing the type are
                                                         ' captured before saving. This proves the dialog
                                                         ' fills the amounts from the salary defaults by
                                                         ' type.
                                                         d.Combo_Typos.SelectedIndex = typos
                                                         shown.Add(String.Join("|", {d.SPIN_Paroxh1.Value, d.Spin_Bonus.Value, d.Spin_Misthos.Value, d.Spin_Asfaleia_Ergazomenou.Value,
                                                                                    d.Spin_Asfaleia_Ergodoth.Value, d.SPIN_EFKA.Value, d.Spin_FMY.Value, d.Spin_Synolo.Value}.Select(Function(v) v.ToString("0.##"))))
                                                         d.BTN_OK.PerformClick()
                                                         ' In a single-line If, the statements after the
                                                         ' colon are also conditional. Only the bonus round,
                                                         ' whose total is zero and refused, sets a 70 bonus
                                                         ' and saves again.
                                                         If typos = 4 Then d.Spin_Bonus.EditValue = 70 : d.BTN_OK.PerformClick()
                                                     End Sub)
                       Ui.Forms.MainForm.BAR_BTN_Ergazomenoi.PerformClick()
                       Ui.Forms.Ergazomenoi.BTN_Misthodosia.PerformClick()
                       Dim m = Ui.Forms.Misthodosia
                       ' Adds in order regular pay, regular pay again, Easter gift and bonus. The
                       ' second regular-pay add for the same month should be refused as a
                       ' duplicate. Only three entries are saved.
                       For Each typos In {0, 0, 2, 4}
                           m.BTN_Add_Record.PerformClick()
                       Next
                       r.Check("Δεν έχετε συμπληρώσει όλα τα απαραίτητα πεδία", "Υπάρχει υφιστάμενη καταχώρηση για τον τύπο μισθοδοσίας που επιλέξατε στον εργαζόμενο.",
                               "Το σύνολο του μισθού είναι μηδενικό.")
                       ' Regular pay takes the defaults, Easter gift half of salary, bonus and contributions without EFKA, a bonus nothing.
                       Assert.Equal({"50|100|1000|150|250|20|80|1650", "50|100|1000|150|250|20|80|1650", "0|50|500|75|125|0|40|790", "0|0|0|0|0|0|0|0"}, shown.ToArray)
                       Dim rows = Db.Table("SELECT nr01, typos, month, month_name, misthos, bonus, efka FROM [DEM_DB].m0_ergazomenoi_misthodosia WHERE ergazomenos_nr01 = @p0 ORDER BY nr01", emp)
                       ' The key is skipped and each saved row joined. Regular pay keeps the full
                       ' defaults, the gift half of salary and bonus with no EFKA, and the bonus
                       ' only the 70 typed.
                       Assert.Equal("Μισθοδοσία|3|Μάρτιος|1000,00|100,00|20,00 Δώρο Πάσχα|3|Μάρτιος|500,00|50,00|0,00 Bonus|3|Μάρτιος|0,00|70,00|0,00",
                                    String.Join(" ", rows.Rows.Cast(Of DataRow)().Select(Function(x) String.Join("|", x.ItemArray.Skip(1)))))

                       ' The list range is set to 1994, so the March entries created above appear.
                       m.DT_Date_Apo.EditValue = New Date(1994, 1, 1) : m.DT_Date_Ews.EditValue = New Date(1994, 12, 31)
                       m.BTN_Refresh.PerformClick()
                       ' The three keys come in insert order: regular pay, gift, bonus.
                       Dim pay = rows.Rows(0)("nr01"), gift = rows.Rows(1)("nr01"), bonus = rows.Rows(2)("nr01")
                       Assert.Equal(1650D, Cell(m.GV_List, "Κωδ.", pay, "Σύνολο Πληρωμών (Από Εργοδότη)"))
                       ' The bonus entry's earnings total is just its 70. The regular entry's
                       ' employer total is 1650, as in NewSalary.
                       Assert.Equal(70D, Cell(m.GV_List, "Κωδ.", bonus, "Σύνολο Αποδοχών"))

                       ' Editing the gift must open it with its type, the 500 it was saved with
                       ' and the employee's full name. A changed salary and comment are then saved
                       ' back to the same row and shown in the list.
                       r.On(Of Misthodosia_Add_Edit)(Sub(d)
                                                         shown.Add(d.Combo_Typos.Text & "|" & d.Spin_Misthos.Value & "|" & d.LUE_Ergazomenoi.Text)
                                                         d.Spin_Misthos.EditValue = 550 : d.Memo_Sxolia.Text = "Διόρθωση"
                                                         d.BTN_OK.PerformClick()
                                                     End Sub)
                       m.GV_List.FocusedRowHandle = Row(m.GV_List, "Κωδ.", gift)
                       m.BTN_Edit_Record.PerformClick()
                       Assert.Equal("Δώρο Πάσχα|500|" & name & " Α", shown.Last)
                       Assert.Equal("550,00|Διόρθωση", String.Join("|", Db.Table("SELECT misthos, info FROM [DEM_DB].m0_ergazomenoi_misthodosia WHERE nr01 = @p0", gift).Rows(0).ItemArray))
                       Assert.Equal(550D, Cell(m.GV_List, "Κωδ.", gift, "Μισθός"))

                       ' A right-click on a row gives the copy and add/edit/delete items; its edit item opens that row.
                       r.On(Of Misthodosia_Add_Edit)(Sub(d) shown.Add(d.Combo_Typos.Text & "|" & d.Spin_Misthos.Value))
                       ' The context menu for the regular-pay row has the header, copy and three
                       ' payroll items in this order. Its edit item must open that row's dialog,
                       ' proven by the regular type and the 1000 salary.
                       Dim menu = RightClick(m.Grid_List, m.GV_List, Row(m.GV_List, "Κωδ.", pay), "Κωδ.")
                       Assert.Equal("Ενεργοποίηση Κεφαλίδων|Αντιγραφή|Αντιγραφή (Formated)|Προσθήκη Μισθοδοσίας|Διαχείριση Μισθοδοσίας|Διαγραφή Μισθοδοσίας",
                                    String.Join("|", menu.Items.Cast(Of DevExpress.Utils.Menu.DXMenuItem)().Select(Function(i) i.Caption)))
                       ' GenerateClickEvent is reached by reflection whatever its visibility, so
                       ' the item's click fires as if chosen with the mouse.
                       GetType(DevExpress.Utils.Menu.DXMenuItem).GetMethod("GenerateClickEvent", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Public Or Reflection.BindingFlags.Instance).
                           Invoke(menu.Items.Cast(Of DevExpress.Utils.Menu.DXMenuItem)().First(Function(i) i.Caption = "Διαχείριση Μισθοδοσίας"), Nothing)
                       Assert.Equal("Μισθοδοσία|1000", shown.Last)

                       ' The export path is queued as the file-save answer, and No answers the
                       ' prompt that follows the export. The employee's full name must appear in
                       ' three cells of the data sheet, one per payroll row.
                       Dim xlsx = IO.Path.Combine(IO.Path.GetTempPath(), "jobs18_" & Seq & ".xlsx")
                       r.Files.Enqueue(xlsx) : r.MessageAnswer = DialogResult.No
                       m.BTN_Export_XLSX.PerformClick()
                       Using wb As New ClosedXML.Excel.XLWorkbook(xlsx)
                           Assert.Equal(3, wb.Worksheet("Δεδομένα Λίστας").CellsUsed().Count(Function(c) c.GetString() = name & " Α"))
                       End Using
                       r.MessageAnswer = DialogResult.Yes
                       m.GV_List.FocusedRowHandle = Row(m.GV_List, "Κωδ.", bonus)
                       m.BTN_Remove_Record.PerformClick()
                       r.Check("Θέλετε να διαγράψετε την κίνηση μισθοδοσίας με [Κωδ. " & bonus.ToString & "] ?", "Η διαγραφή ολοκληρώθηκε επιτυχώς.")
                       Assert.Equal(0L, CLng(Db.Scalar("SELECT COUNT(*) FROM [DEM_DB].m0_ergazomenoi_misthodosia WHERE nr01 = @p0", bonus)))
                       ' Unchecking the first type in the type filter and refreshing must hide the
                       ' regular-pay row. After the bonus delete, that leaves the gift as the only
                       ' row found for this employee.
                       m.REP_Combo_Typos.Items(0).CheckState = CheckState.Unchecked
                       m.BTN_Refresh.PerformClick()
                       Assert.Equal("-1 " & gift.ToString, Row(m.GV_List, "Κωδ.", pay) & " " & m.GV_List.GetRowCellValue(Row(m.GV_List, "ID Εργαζόμενου", emp), "Κωδ.").ToString)
                       r.Check()
                       ' A filter saved under the name of an older one is the one selected and applied; the no-filter row is none to update.
                       SaveTwoFiltersUnderOneName(r, m.GV_List, m.BTN_Save_Filter, "[Κωδ.] >= 0", "[Κωδ.] >= 1")
                       ' The value "-1" selects the no-filter entry. Updating it must give the
                       ' no-filter-selected message and never the updated-filter success text.
                       m.LUE_Row_Filter.EditValue = "-1"
                       m.BTN_Update_Filter.PerformClick()
                       r.Check("Το νέο φίλτρο αποθηκεύτηκε επιτυχώς.", "Δεν έχετε επιλέξει φίλτρο.")
                       Assert.False(r.SawText("Ολοκληρώθηκε η ενημέρωση του επιλεγμένου φίλτρου."), r.Log)
                       m.LUE_Row_Filter.EditValue = Nothing
                       m.Close()
                   End Using
               End Sub)
    End Sub

    ''' <summary>An edited pay entry moved to a month, or an edited gift moved to a year, where the employee has that
    ''' entry already is refused and stays where it was.</summary>
    <Fact>
    Public Sub Payroll_entry_cannot_be_moved_onto_an_entry_of_the_same_type_when_edited()
        Ui.Run(Sub()
                   Start()
                   Dim name = "", emp = NewEmployee(name)
                   ' Entries are inserted straight into the table with a salary of 1000 and zero
                   ' for everything else. The lambda returns each new key.
                   Dim entry = Function(y As Integer, mo As Integer, t As String) Insert("INSERT INTO [DEM_DB].m0_ergazomenoi_misthodosia (ergazomenos_nr01, year, month, typos, bonus, misthos, paroxh1, paroxh2, paroxh3, ika_ergazomenou, ika_ergodoth, efka, fmy, info) " &
                                                                                    "VALUES (@p0, @p1, @p2, @p3, 0, 1000, 0, 0, 0, 0, 0, 0, 0, '')", emp, y, mo, t)
                   ' March pay, April pay, the 1994 gift and the 1995 gift. The two edits below
                   ' try to move April onto March and the 1995 gift onto 1994.
                   Dim march = entry(1994, 3, "Μισθοδοσία"), april = entry(1994, 4, "Μισθοδοσία"), gift94 = entry(1994, 3, "Δώρο Πάσχα"), gift95 = entry(1995, 3, "Δώρο Πάσχα")
                   Using r As New Driver() With {.MessageAnswer = DialogResult.Yes}
                       ' April's pay moved to March, and the 1995 Easter gift moved to 1994, where the employee has them already.
                       r.On(Of Misthodosia_Add_Edit)(Sub(d)
                                                         ' Do_Edit_ID tells the two dialogs apart. April's
                                                         ' pay gets month index 2, which is March. The other
                                                         ' dialog, the 1995 gift, gets year 1994.
                                                         If d.Do_Edit_ID = april Then d.Combo_Month.SelectedIndex = 2 Else d.Spin_Year.EditValue = 1994
                                                         d.BTN_OK.PerformClick()
                                                     End Sub)
                       Ui.Forms.MainForm.BAR_BTN_Ergazomenoi.PerformClick()
                       Ui.Forms.Ergazomenoi.BTN_Misthodosia.PerformClick()
                       Dim m = Ui.Forms.Misthodosia
                       m.DT_Date_Apo.EditValue = New Date(1994, 1, 1) : m.DT_Date_Ews.EditValue = New Date(1995, 12, 31)
                       m.BTN_Refresh.PerformClick()
                       ' The list range spans 1994 and 1995, so both entries can be focused by
                       ' their code.
                       For Each id In {april, gift95}
                           m.GV_List.FocusedRowHandle = Row(m.GV_List, "Κωδ.", id)
                           m.BTN_Edit_Record.PerformClick()
                       Next
                       r.Check()
                       ' Each refused move must show the duplicate-entry message once, two times
                       ' in all. Both rows keep their year and month.
                       Assert.Equal(2, r.Seen.Where(Function(x) x.Contains("Υπάρχει υφιστάμενη καταχώρηση για τον τύπο μισθοδοσίας που επιλέξατε στον εργαζόμενο.")).Count)
                       Assert.Equal("1994|4 1995|3", String.Join(" ", Db.Table("SELECT year, month FROM [DEM_DB].m0_ergazomenoi_misthodosia WHERE nr01 IN (@p0, @p1) ORDER BY nr01", april, gift95).Rows.Cast(Of DataRow)().Select(Function(x) String.Join("|", x.ItemArray))))
                       m.Close()
                   End Using
               End Sub)
    End Sub

    <Fact>
    Public Sub Mass_payroll_enters_each_active_employee_once_with_the_payments_given()
        Ui.Run(Sub()
                   Start()
                   Dim na = "", nb = "", nc = ""
                   ' Only a and b get salary defaults, so c enters the mass list with a zero
                   ' salary.
                   Dim a = NewEmployee(na), b = NewEmployee(nb), c = NewEmployee(nc)
                   NewSalary(a) : NewSalary(b)
                   ' The mass entry lists every active employee: the ones earlier tests left are retired first.
                   Db.Exec("UPDATE [DEM_DB].m0_ergazomenoi SET enabled = 0 WHERE nr01 NOT IN (@p0, @p1, @p2)", a, b, c)
                   Using r As New Driver() With {.MessageAnswer = DialogResult.Yes}
                       Dim listed As String = Nothing, round = 0
                       ' The first round reads the listed employees and whether each is checked.
                       ' It then tries to add, which should stop on c's zero salary. Next it
                       ' removes c, enters a 300 payment for a and a 1200 salary for b, and adds.
                       ' The second round comes from the later mass-entry click.
                       r.On(Of Misthodosia_Add_Mass)(Sub(d)
                                                         round += 1
                                                         d.Spin_Year.EditValue = 1995 : d.Combo_Month.EditValue = MonthName(3)
                                                         ' Both statements follow the If: the second round
                                                         ' only presses add and leaves.
                                                         If round = 2 Then d.BTN_Add_Mass.PerformClick() : Return
                                                         listed = String.Join(" ", Enumerable.Range(0, d.GV_List.RowCount).Select(Function(i) d.GV_List.GetRowCellValue(i, "ID Εργαζόμενου").ToString & ":" & d.GV_List.GetRowCellValue(i, "Έλεγχος").ToString))
                                                         d.BTN_Add_Mass.PerformClick()
                                                         d.GV_List.FocusedRowHandle = Row(d.GV_List, "ID Εργαζόμενου", c)
                                                         d.BTN_Remove_Record.PerformClick()
                                                         d.GV_List.SetRowCellValue(Row(d.GV_List, "ID Εργαζόμενου", a), "Ποσό Πληρωμής", 300D)
                                                         d.GV_List.SetRowCellValue(Row(d.GV_List, "ID Εργαζόμενου", b), "Μισθός", 1200D)
                                                         ' Raising b's salary from 1000 to 1200 lifts the
                                                         ' 1650 default total to 1850. Clearing the 100 bonus
                                                         ' then gives 1750, as the assert below expects. The
                                                         ' bonus is restored before adding.
                                                         listed &= " " & Cell(d.GV_List, "ID Εργαζόμενου", b, "Σύνολο Πληρωμών (Από Εργοδότη)")
                                                         ' A cleared amount counts as zero in the totals.
                                                         d.GV_List.SetRowCellValue(Row(d.GV_List, "ID Εργαζόμενου", b), "Bonus", DBNull.Value)
                                                         listed &= " " & Cell(d.GV_List, "ID Εργαζόμενου", b, "Σύνολο Πληρωμών (Από Εργοδότη)")
                                                         d.GV_List.SetRowCellValue(Row(d.GV_List, "ID Εργαζόμενου", b), "Bonus", 100D)
                                                         d.BTN_Add_Mass.PerformClick()
                                                     End Sub)
                       Ui.Forms.MainForm.BAR_BTN_Ergazomenoi.PerformClick()
                       Ui.Forms.Ergazomenoi.BTN_Misthodosia.PerformClick()
                       Ui.Forms.Misthodosia.BTN_Add_Mass.PerformClick()
                       ' The expected messages are c's zero salary, the question to remove c, and
                       ' success for two employees.
                       r.Check("Ο μισθός του εργαζόμενου [" & nc & " Α] είναι μηδενικός.", "Θέλετε να διαγράψετε την εγγραφή μισθοδοσίας του Εργαζόμενου [" & nc & " Α] ?",
                               "Καταχωρήθηκε επιτυχώς, [Μισθοδοσία] για [2] εργαζόμενους.")
                       ' All three active employees were listed and checked, followed by the two
                       ' totals traced above.
                       Assert.Equal(a & ":T " & b & ":T " & c & ":T 1850 1750", listed)
                       Assert.Equal(a & "|Μισθοδοσία|1000,00 " & b & "|Μισθοδοσία|1200,00",
                                    String.Join(" ", Db.Table("SELECT ergazomenos_nr01, typos, misthos FROM [DEM_DB].m0_ergazomenoi_misthodosia WHERE year = 1995 AND month = 3 AND ergazomenos_nr01 IN (@p0, @p1, @p2) ORDER BY ergazomenos_nr01", a, b, c).Rows.Cast(Of DataRow)().Select(Function(x) String.Join("|", x.ItemArray))))
                       ' Only a, given a payment amount, gets a payment row with the mass-entry
                       ' comment. b has no payment row.
                       Assert.Equal("300,00|Πληρωμή από Καταχώρηση Μαζικής Μισθοδοσίας", String.Join("|", Db.Table("SELECT poso, sxolia FROM [DEM_DB].m0_ergazomenoi_misthodosia_plhrwmes WHERE ergazomenos_nr01 = @p0", a).Rows(0).ItemArray))
                       Assert.Equal(0L, CLng(Db.Scalar("SELECT COUNT(*) FROM [DEM_DB].m0_ergazomenoi_misthodosia_plhrwmes WHERE ergazomenos_nr01 = @p0", b)))

                       ' A second mass entry for the same month must stop at a, who already has
                       ' payroll. The count for a and b stays at two.
                       Ui.Forms.Misthodosia.BTN_Add_Mass.PerformClick()
                       r.Check("Βρέθηκε καταχωρημένη μισθοδοσία για τον εγαζόμενο [" & na & " Α].")
                       Assert.Equal(2L, CLng(Db.Scalar("SELECT COUNT(*) FROM [DEM_DB].m0_ergazomenoi_misthodosia WHERE ergazomenos_nr01 IN (@p0, @p1)", a, b)))
                       Ui.Forms.Misthodosia.Close()
                   End Using
               End Sub)
    End Sub
    <Fact>
    Public Sub Financial_card_lists_payroll_credits_and_payments_with_the_carried_balance()
        Ui.Run(Sub()
                   Start()
                   Dim name = "", emp = NewEmployee(name)
                   ' December 1995 pay of 1000, January 1996 pay of 1000 plus a 100 bonus, and
                   ' February pay of 1000. A payment of 600 is dated 1995-12-31, before the card's
                   ' range.
                   Db.Exec("INSERT INTO [DEM_DB].m0_ergazomenoi_misthodosia (ergazomenos_nr01, year, month, typos, bonus, misthos, paroxh1, paroxh2, paroxh3, ika_ergazomenou, ika_ergodoth, efka, fmy, info) VALUES " &
                           "(@p0, 1995, 12, 'Μισθοδοσία', 0, 1000, 0, 0, 0, 0, 0, 0, 0, ''), (@p0, 1996, 1, 'Μισθοδοσία', 100, 1000, 0, 0, 0, 0, 0, 0, 0, ''), (@p0, 1996, 2, 'Μισθοδοσία', 0, 1000, 0, 0, 0, 0, 0, 0, 0, '');" &
                           "INSERT INTO [DEM_DB].m0_ergazomenoi_misthodosia_plhrwmes (ergazomenos_nr01, hmeromhnia, wra, poso, sxolia) VALUES (@p0, '1995-12-31', '10:00', 600, '')", emp)
                   Using r As New Driver() With {.MessageAnswer = DialogResult.Yes}
                       ' The first OK, with the date cleared, should draw the date-and-time
                       ' message. The second saves a 400 advance on 1996-02-15.
                       r.On(Of Ergazomenoi_Economics_Add_Edit)(Sub(d)
                                                                   d.DT_Hmeromhnia.EditValue = Nothing
                                                                   d.BTN_OK.PerformClick()
                                                                   d.DT_Hmeromhnia.EditValue = New Date(1996, 2, 15)
                                                                   d.Spin_Poso.EditValue = 400 : d.Memo_Sxolia.Text = "Προκαταβολή"
                                                                   d.BTN_OK.PerformClick()
                                                               End Sub)
                       Ui.Forms.MainForm.BAR_BTN_Ergazomenoi.PerformClick()
                       Dim erg = Ui.Forms.Ergazomenoi
                       erg.GV_List.FocusedRowHandle = Row(erg.GV_List, "Κωδ.", emp)
                       ' The card opens for the focused employee, so the row is focused by its
                       ' code first.
                       erg.BTN_Oikonomikh_Kartela.PerformClick()
                       Dim card = Ui.Forms.Ergazomenoi_Economics
                       card.DT_Date_Apo.EditValue = New Date(1996, 1, 1) : card.DT_Date_Ews.EditValue = New Date(1996, 12, 31)
                       card.BTN_Refresh.PerformClick()
                       card.BTN_Add_Record.PerformClick()
                       r.Check("Συμπληρώστε [Ημερομηνία] και [Ώρα]. Είναι υποχρεωτικά πεδία.")
                       Dim pay = Db.Scalar("SELECT nr01 FROM [DEM_DB].m0_ergazomenoi_misthodosia_plhrwmes WHERE ergazomenos_nr01 = @p0 AND hmeromhnia = '1996-02-15' AND poso = 400 AND sxolia = 'Προκαταβολή'", emp)
                       Assert.NotNull(pay)
                       ' Carried: 600 paid less 1000 due = -400; then January's 1100 due, the 400 paid, February's 1000 due.
                       Dim lines = Enumerable.Range(0, card.GV_List.RowCount).Select(Function(i) card.GV_List.GetRowCellValue(i, "Τύπος").ToString & ":" & CDec(card.GV_List.GetRowCellValue(i, "Προοδευτικό Υπόλοιπο")).ToString("0.##"))
                       ' Each row's running balance follows the traced amounts.
                       Assert.Equal("Υπόλοιπο Από Μεταφορά:-400 Μισθοδοσία:-1500 Πληρωμή:-1100 Μισθοδοσία:-2100", String.Join(" ", lines))
                       ' The period balance counts only 1996: -1100 - 1000 + 400 = -1700. The
                       ' total adds the -400 carried: -2100.
                       Assert.Equal("-400,00 € -1.700,00 € -2.100,00 €", card.TLS_Item_Ypoloipo_Apo_Metafora.Text & " " & card.TLS_Item_Ypoloipo_Periodou.Text & " " & card.TLS_Item_Ypoloipo_Synoliko.Text)

                       r.On(Of Ergazomenoi_Economics_Add_Edit)(Sub(d)
                                                                   Assert.Equal(400D, CDec(d.Spin_Poso.EditValue))
                                                                   d.Spin_Poso.EditValue = 450
                                                                   d.BTN_OK.PerformClick()
                                                               End Sub)
                       card.GV_List.FocusedRowHandle = Row(card.GV_List, "Κωδ.", pay)
                       ' Raising the payment from 400 to 450 moves the period balance from -1700
                       ' to -1650.
                       card.BTN_Edit_Record.PerformClick()
                       Assert.Equal(450D, CDec(Db.Scalar("SELECT poso FROM [DEM_DB].m0_ergazomenoi_misthodosia_plhrwmes WHERE nr01 = @p0", pay)))
                       Assert.Equal("-1.650,00 €", card.TLS_Item_Ypoloipo_Periodou.Text)

                       r.On(Of Misthodosia_Add_Edit)(Sub(d)
                                                         Assert.Equal(100D, CDec(d.Spin_Bonus.EditValue))
                                                         d.Spin_Bonus.EditValue = 150
                                                         d.BTN_OK.PerformClick()
                                                     End Sub)
                       ' Row 0 is the carried balance, so row 1 is January's payroll. Its code on
                       ' the card has two leading characters before the table key, which
                       ' Substring(2) drops for the query.
                       Dim january = card.GV_List.GetRowCellValue(1, "Κωδ.").ToString
                       card.GV_List.FocusedRowHandle = 1
                       card.BTN_Edit_Record.PerformClick()
                       r.Check()
                       ' The bonus rises from 100 to 150, so January's credit becomes 1150.
                       Assert.Equal(150D, CDec(Db.Scalar("SELECT bonus FROM [DEM_DB].m0_ergazomenoi_misthodosia WHERE nr01 = @p0", january.Substring(2))))
                       Assert.Equal(1150D, Cell(card.GV_List, "Κωδ.", january, "Πίστωση (Σύνολο)"))
                       ' Delete is tried first on a payroll row, which should be refused since
                       ' only payments may be deleted. It is then done on the payment, with its
                       ' question and success message.
                       card.GV_List.FocusedRowHandle = Row(card.GV_List, "Τύπος", "Μισθοδοσία")
                       card.BTN_Remove_Record.PerformClick()
                       card.GV_List.FocusedRowHandle = Row(card.GV_List, "Κωδ.", pay)
                       card.BTN_Remove_Record.PerformClick()
                       r.Check("Μπορείτε να διαγράψετε μόνο [Πληρωμές]. Η επιλεγμένη κίνηση δεν είναι [Πληρωμή].", "Θέλετε να διαγράψετε την κίνηση [Πληρωμής] [Κωδ. " & pay.ToString & "] ?",
                               "Η διαγραφή ολοκληρώθηκε επιτυχώς.")
                       Assert.Equal(0L, CLng(Db.Scalar("SELECT COUNT(*) FROM [DEM_DB].m0_ergazomenoi_misthodosia_plhrwmes WHERE nr01 = @p0", pay)))
                       card.Close()
                       erg.BTN_Refresh.PerformClick()
                       r.Check()
                       ' Across all dates, salaries are 1000 + 1150 + 1000 = 3150. Payments are
                       ' the 600 left after the delete, and 3150 - 600 = 2550 is left to pay.
                       Assert.Equal("3150|600|2550", String.Join("|", {"Μισθοί", "Πληρωμές", "Υπόλοιπο Προς Πληρωμή"}.Select(Function(c) Cell(erg.GV_List, "Κωδ.", emp, c).ToString("0.##"))))

                       ' Payments before the start date are carried even with no payroll before it.
                       Dim other = "", emp2 = NewEmployee(other)
                       Db.Exec("INSERT INTO [DEM_DB].m0_ergazomenoi_misthodosia (ergazomenos_nr01, year, month, typos, bonus, misthos, paroxh1, paroxh2, paroxh3, ika_ergazomenou, ika_ergodoth, efka, fmy, info) VALUES " &
                               "(@p0, 1996, 1, 'Μισθοδοσία', 0, 1000, 0, 0, 0, 0, 0, 0, 0, '');" &
                               "INSERT INTO [DEM_DB].m0_ergazomenoi_misthodosia_plhrwmes (ergazomenos_nr01, hmeromhnia, wra, poso, sxolia) VALUES (@p0, '1995-12-31', '10:00', 600, '')", emp2)
                       erg.BTN_Refresh.PerformClick()
                       erg.GV_List.FocusedRowHandle = Row(erg.GV_List, "Κωδ.", emp2)
                       erg.BTN_Oikonomikh_Kartela.PerformClick()
                       card = Ui.Forms.Ergazomenoi_Economics
                       card.DT_Date_Apo.EditValue = New Date(1996, 1, 1) : card.DT_Date_Ews.EditValue = New Date(1996, 12, 31)
                       card.BTN_Refresh.PerformClick()
                       ' The 600 paid before the range is carried as +600, and January's 1000
                       ' brings the running balance to -400.
                       Assert.Equal("Υπόλοιπο Από Μεταφορά:600 Μισθοδοσία:-400", String.Join(" ", Enumerable.Range(0, card.GV_List.RowCount).Select(Function(i) card.GV_List.GetRowCellValue(i, "Τύπος").ToString & ":" & CDec(card.GV_List.GetRowCellValue(i, "Προοδευτικό Υπόλοιπο")).ToString("0.##"))))
                       card.Close()
                       r.Check()
                       erg.Close()
                   End Using
               End Sub)
    End Sub

    <Fact>
    Public Sub Vat_remittance_keeps_credit_periods_apart_and_balances_them_with_payments()
        Ui.Run(Sub()
                   Start()
                   ' Removes 1992 remittances, the two test movement codes and the documents of
                   ' the years used. The two codes are then made again, so the sums below count
                   ' only rows made here.
                   Db.Exec("DELETE FROM [DEM_DB].m0_fpa_apodosh WHERE YEAR(hmeromhnia) = 1992;" &
                           "DELETE FROM [PEG_DB].i01 WHERE p05 IN ('J18S', 'J18P'); DELETE FROM [PEG_DB].a55 WHERE YEAR(p01) IN (1992, 1993); DELETE FROM [PEG_DB].a56 WHERE YEAR(p01) = 1992;" &
                           "DELETE FROM [PEG_DB].i15 WHERE p01 IN ('J18S', 'J18P'); INSERT INTO [PEG_DB].i15 (p01, p05, p06) VALUES ('J18S', 0, 1), ('J18P', 1, 0)")
                   ' Sales of 1000 and purchases of 400 at 24% in February 1992: VAT 240 less 96 = 144 to pay.
                   Dim sale = Insert("INSERT INTO [PEG_DB].a55 (p01) VALUES ('1992-02-10')"), buy = Insert("INSERT INTO [PEG_DB].a56 (p01) VALUES ('1992-02-20')")
                   ' Sales of 1000 in May 1992 and no purchases: all 240 is due.
                   Dim may = Insert("INSERT INTO [PEG_DB].a55 (p01) VALUES ('1992-05-10')")
                   ' The three lines tie to the February sale, the February purchase and the May
                   ' sale. Each is 1000 or 400 at 0.24, giving VAT of 240, 96 and 240.
                   Db.Exec("INSERT INTO [PEG_DB].i01 (p06, p07, p05, p012, fp011) VALUES (@p0, 2, 'J18S', 1000, 0.24), (@p1, 1, 'J18P', 400, 0.24), (@p2, 2, 'J18S', 1000, 0.24)", sale, buy, may)
                   Using r As New Driver() With {.MessageAnswer = DialogResult.Yes}
                       Dim round = 0
                       ' Each round dates the remittance one month later: May, June and July 1992.
                       ' This orders the rows asserted below.
                       r.On(Of Fpa_Economics_Add_Edit)(Sub(d)
                                                           round += 1
                                                           d.DT_Hmeromhnia.EditValue = New Date(1992, 4 + round, 10)
                                                           Select Case round
                                                               Case 1
                                                                   ' The first OK lacks an amount. The second, with
                                                                   ' amount 500 and a period ending on its start day,
                                                                   ' is expected to draw the end-before-start message
                                                                   ' checked below. Extending the end to March 31 lets
                                                                   ' the final OK save.
                                                                   d.DT_Periodos_Apo.EditValue = New Date(1992, 1, 1) : d.DT_Periodos_Ews.EditValue = New Date(1992, 1, 1)
                                                                   d.BTN_OK.PerformClick()
                                                                   d.Spin_Poso.EditValue = 500
                                                                   d.BTN_OK.PerformClick()
                                                                   d.DT_Periodos_Ews.EditValue = New Date(1992, 3, 31)
                                                               Case 2
                                                                   ' March to June overlaps the stored January to March
                                                                   ' credit and is refused with that row's code.
                                                                   ' Starting in April removes the overlap.
                                                                   d.DT_Periodos_Apo.EditValue = New Date(1992, 3, 1) : d.DT_Periodos_Ews.EditValue = New Date(1992, 6, 30)
                                                                   d.Spin_Poso.EditValue = 200
                                                                   d.BTN_OK.PerformClick()
                                                                   d.DT_Periodos_Apo.EditValue = New Date(1992, 4, 1)
                                                               Case 3
                                                                   ' A credit period holding both stored ones whole is refused too.
                                                                   d.DT_Periodos_Apo.EditValue = New Date(1991, 12, 1) : d.DT_Periodos_Ews.EditValue = New Date(1992, 12, 31)
                                                                   d.Spin_Poso.EditValue = 100
                                                                   d.BTN_OK.PerformClick()
                                                                   ' Index 1 makes this a payment, stored as type 2,
                                                                   ' whose 300 saves with no credit period. Its period
                                                                   ' dates then read 0100-01-01.
                                                                   d.Combo_Kin_Code.SelectedIndex = 1
                                                                   d.Spin_Poso.EditValue = 300
                                                           End Select
                                                           d.BTN_OK.PerformClick()
                                                       End Sub)
                       Ui.Forms.MainForm.BAR_BTN_Apodosh_FPA.PerformClick()
                       Dim f = Ui.Forms.Fpa_Economics
                       f.DT_Date_Apo.EditValue = New Date(1992, 1, 1) : f.DT_Date_Ews.EditValue = New Date(1992, 12, 31)
                       f.BTN_Refresh.PerformClick()
                       For i = 1 To 3
                           f.BTN_Add_Record.PerformClick()
                       Next
                       Dim first = Db.Scalar("SELECT nr01 FROM [DEM_DB].m0_fpa_apodosh WHERE periodos_apo = '1992-01-01'")
                       ' Expected in order: missing amount, end before start, overlap with the
                       ' first credit, and the covering period naming both credits.
                       r.Check("Συμπληρώστε Ποσό. Είναι υποχρεωτικό πεδίο.", "Η περίοδος λήξης είναι μικρότερη της περιόδου έναρξης.",
                               "Η περίοδος που έχετε συμπληρώσει βρίσκεται εντλός της περιόδου με κωδικό [" & first.ToString & "].",
                               "Η περίοδος που έχετε συμπληρώσει βρίσκεται εντλός της περιόδου με κωδικό [" & first.ToString & "," & Db.Scalar("SELECT nr01 FROM [DEM_DB].m0_fpa_apodosh WHERE periodos_apo = '1992-04-01'").ToString & "].")
                       Assert.Equal("1992-01-01|1992-03-31|1|500,00 1992-04-01|1992-06-30|1|200,00 0100-01-01|0100-01-01|2|300,00",
                                    String.Join(" ", Db.Table("SELECT DATE_FORMAT(periodos_apo, '%Y-%m-%d'), DATE_FORMAT(periodos_ews, '%Y-%m-%d'), typos, poso FROM [DEM_DB].m0_fpa_apodosh WHERE YEAR(hmeromhnia) = 1992 ORDER BY hmeromhnia").Rows.Cast(Of DataRow)().Select(Function(x) String.Join("|", x.ItemArray))))
                       ' The January to March credit sums the February sale and purchase: 240
                       ' sales VAT less 96 purchases gives 144 to remit.
                       Assert.Equal("240|96|144", String.Join("|", {"Φ.Π.Α Πωλήσεων", "Φ.Π.Α Αγορών", "Φ.Π.Α Απόδοσης"}.Select(Function(c) Cell(f.GV_List, "Κωδ.", first, c).ToString("0.##"))))
                       Assert.Equal(240D, Cell(f.GV_List, "Κωδ.", Db.Scalar("SELECT nr01 FROM [DEM_DB].m0_fpa_apodosh WHERE periodos_apo = '1992-04-01'"), "Φ.Π.Α Απόδοσης"))
                       ' The year's credits of 500 and 200 against the 300 payment give -500 - 200
                       ' + 300 = -400.
                       Assert.Equal("-400,00 €", f.TLS_Item_Ypoloipo_Periodou.Text)

                       ' Only the amount is changed, so the stored period must come back unchanged
                       ' with 550.
                       r.On(Of Fpa_Economics_Add_Edit)(Sub(d)
                                                           d.Spin_Poso.EditValue = 550
                                                           d.BTN_OK.PerformClick()
                                                       End Sub)
                       f.GV_List.FocusedRowHandle = Row(f.GV_List, "Κωδ.", first)
                       f.BTN_Edit_Record.PerformClick()
                       r.Check()
                       Assert.Equal("1992-01-01|1992-03-31|550,00", String.Join("|", Db.Table("SELECT DATE_FORMAT(periodos_apo, '%Y-%m-%d'), DATE_FORMAT(periodos_ews, '%Y-%m-%d'), poso FROM [DEM_DB].m0_fpa_apodosh WHERE nr01 = @p0", first).Rows(0).ItemArray))

                       ' From June 1, the 550 credit dated May 10 is carried as -550. The period
                       ' then holds the June 10 credit of 200 and the July 10 payment of 300,
                       ' giving +100, for a total of -450.
                       f.DT_Date_Apo.EditValue = New Date(1992, 6, 1)
                       f.BTN_Refresh.PerformClick()
                       Assert.Equal("Υπόλοιπο Από Μεταφορά", f.GV_List.GetRowCellValue(0, "Τύπος"))
                       Assert.Equal("-550,00 € 100,00 € -450,00 €", f.TLS_Item_Ypoloipo_Apo_Metafora.Text & " " & f.TLS_Item_Ypoloipo_Periodou.Text & " " & f.TLS_Item_Ypoloipo_Synoliko.Text)
                       ' Row 1 is the June credit, the first after the carried balance, and it is
                       ' the one deleted.
                       Dim second = f.GV_List.GetRowCellValue(1, "Κωδ.")
                       f.GV_List.FocusedRowHandle = 1
                       f.BTN_Remove_Record.PerformClick()
                       r.Check("Θέλετε να διαγράψετε την κίνηση [Κωδ. " & second.ToString & "] ?", "Η διαγραφή ολοκληρώθηκε επιτυχώς.")
                       Assert.Equal(0L, CLng(Db.Scalar("SELECT COUNT(*) FROM [DEM_DB].m0_fpa_apodosh WHERE nr01 = @p0", second)))
                       ' A credit period over the year end sums the sales of December and January: 240 + 120.
                       Dim dec = Insert("INSERT INTO [PEG_DB].a55 (p01) VALUES ('1992-12-10')"), jan = Insert("INSERT INTO [PEG_DB].a55 (p01) VALUES ('1993-01-10')")
                       Db.Exec("INSERT INTO [PEG_DB].i01 (p06, p07, p05, p012, fp011) VALUES (@p0, 2, 'J18S', 1000, 0.24), (@p1, 2, 'J18S', 500, 0.24)", dec, jan)
                       Dim span = Insert("INSERT INTO [DEM_DB].m0_fpa_apodosh (hmeromhnia, wra, periodos_apo, periodos_ews, typos, poso, sxolia) VALUES ('1992-12-31', '10:00', '1992-12-01', '1993-01-31', 1, 100, '')")
                       f.BTN_Refresh.PerformClick()
                       r.Check()
                       ' The span's hmeromhnia of 1992-12-31 keeps it inside the June to December
                       ' list. Its sales VAT takes the December 1992 and January 1993 sales.
                       Assert.Equal(360D, Cell(f.GV_List, "Κωδ.", span, "Φ.Π.Α Πωλήσεων"))
                       f.Close()
                   End Using
               End Sub)
    End Sub

    <Fact>
    Public Sub Income_tax_remittance_records_credits_and_payments_with_their_comments()
        Ui.Run(Sub()
                   Start()
                   ' 1993 income-tax rows are removed so the list and balances hold only this
                   ' test's two entries.
                   Db.Exec("DELETE FROM [DEM_DB].m0_foros_apodosh WHERE YEAR(hmeromhnia) = 1993")
                   Using r As New Driver() With {.MessageAnswer = DialogResult.Yes}
                       Dim round = 0
                       ' Round one is dated April 5 and saves an 800 credit for the first quarter
                       ' with a comment. Round two is dated May 5, switches to a payment, and
                       ' presses OK once without an amount to draw the message before saving 500.
                       r.On(Of Foros_Economics_Add_Edit)(Sub(d)
                                                             round += 1
                                                             d.DT_Hmeromhnia.EditValue = New Date(1993, 3 + round, 5)
                                                             If round = 1 Then
                                                                 d.DT_Periodos_Apo.EditValue = New Date(1993, 1, 1) : d.DT_Periodos_Ews.EditValue = New Date(1993, 3, 31)
                                                                 d.Spin_Poso.EditValue = 800 : d.Memo_Sxolia.Text = "Φόρος 'Α' τριμήνου"
                                                             Else
                                                                 d.Combo_Kin_Code.SelectedIndex = 1
                                                                 d.BTN_OK.PerformClick()
                                                                 d.Spin_Poso.EditValue = 500
                                                             End If
                                                             d.BTN_OK.PerformClick()
                                                         End Sub)
                       Ui.Forms.MainForm.BAR_BTN_Apodosh_Forou.PerformClick()
                       Dim f = Ui.Forms.Foros_Economics
                       f.DT_Date_Apo.EditValue = New Date(1993, 1, 1) : f.DT_Date_Ews.EditValue = New Date(1993, 12, 31)
                       f.BTN_Refresh.PerformClick()
                       f.BTN_Add_Record.PerformClick()
                       f.BTN_Add_Record.PerformClick()
                       r.Check("Συμπληρώστε Ποσό. Είναι υποχρεωτικό πεδίο.")
                       ' The payment is stored with the empty-period date and an empty comment.
                       ' The join ends in a bar because the comment is empty.
                       Assert.Equal("1993-01-01|1|800,00|Φόρος 'Α' τριμήνου 0100-01-01|2|500,00|",
                                    String.Join(" ", Db.Table("SELECT DATE_FORMAT(periodos_apo, '%Y-%m-%d'), typos, poso, sxolia FROM [DEM_DB].m0_foros_apodosh WHERE YEAR(hmeromhnia) = 1993 ORDER BY hmeromhnia").Rows.Cast(Of DataRow)().Select(Function(x) String.Join("|", x.ItemArray))))
                       ' -800 credited plus 500 paid gives -300.
                       Assert.Equal("-300,00 €", f.TLS_Item_Ypoloipo_Synoliko.Text)
                       f.DT_Date_Apo.EditValue = New Date(1993, 5, 1)
                       f.BTN_Refresh.PerformClick()
                       ' From May 1, the April 5 credit is carried as -800. The total stays -300
                       ' since the May payment is inside the range.
                       Assert.Equal("Υπόλοιπο Από Μεταφορά|-800", f.GV_List.GetRowCellValue(0, "Τύπος").ToString & "|" & CDec(f.GV_List.GetRowCellValue(0, "Προοδευτικό Υπόλοιπο")).ToString("0.##"))
                       Assert.Equal("-300,00 €", f.TLS_Item_Ypoloipo_Synoliko.Text)
                       r.Check()
                       ' A filter saved under the name of an older one is the one selected and applied.
                       SaveTwoFiltersUnderOneName(r, f.GV_List, f.BTN_Save_Filter, "[Κωδ.] >= 0", "[Κωδ.] >= 1")
                       r.Check("Το νέο φίλτρο αποθηκεύτηκε επιτυχώς.")
                       f.LUE_Row_Filter.EditValue = Nothing
                       f.Close()
                   End Using
               End Sub)
    End Sub

    <Fact>
    Public Sub Insurance_fund_remittance_balances_payroll_contributions_against_fund_payments()
        Ui.Run(Sub()
                   Start()
                   ' 1991 payroll and fund payments are removed so the fund balance counts only
                   ' the two months made below.
                   Db.Exec("DELETE FROM [DEM_DB].m0_ergazomenoi_misthodosia WHERE year = 1991; DELETE FROM [DEM_DB].m0_asfalistika_tameia_apodosh WHERE YEAR(hmeromhnia) = 1991")
                   Dim name = "", emp = NewEmployee(name)
                   ' Each month owes 100 + 200 IKA, 30 EFKA and 50 FMY, 380 in all.
                   Db.Exec("INSERT INTO [DEM_DB].m0_ergazomenoi_misthodosia (ergazomenos_nr01, year, month, typos, misthos, ika_ergazomenou, ika_ergodoth, efka, fmy) VALUES " &
                           "(@p0, 1991, 1, 'Μισθοδοσία', 1000, 100, 200, 30, 50), (@p0, 1991, 2, 'Μισθοδοσία', 1000, 100, 200, 30, 50)", emp)
                   Using r As New Driver() With {.MessageAnswer = DialogResult.Yes}
                       ' The first OK lacks a payment category. The second, with category "1", has
                       ' amount 0 and is refused for the amount. The third saves a 300 IKA payment
                       ' dated 1991-02-10.
                       r.On(Of Tameia_Economics_Add_Edit)(Sub(d)
                                                              d.DT_Hmeromhnia.EditValue = New Date(1991, 2, 10)
                                                              d.Spin_Poso.EditValue = 300
                                                              d.BTN_OK.PerformClick()
                                                              d.RDG_Typos_Plhrwmhs.EditValue = "1"
                                                              d.Spin_Poso.EditValue = 0
                                                              d.BTN_OK.PerformClick()
                                                              d.Spin_Poso.EditValue = 300
                                                              d.BTN_OK.PerformClick()
                                                          End Sub)
                       Ui.Forms.MainForm.BAR_BTN_Apodosh_Tameiwn.PerformClick()
                       Dim f = Ui.Forms.Tameia_Economics
                       f.DT_Date_Apo.EditValue = New Date(1991, 1, 1) : f.DT_Date_Ews.EditValue = New Date(1991, 12, 31)
                       f.BTN_Refresh.PerformClick()
                       f.BTN_Add_Record.PerformClick()
                       r.Check("Συμπληρώστε Κατηγορίας Πληρωμής. Είναι υποχρεωτικό πεδίο.", "Συμπληρώστε Ποσό. Είναι υποχρεωτικό πεδίο.")
                       Assert.Equal("1|300,00", String.Join("|", Db.Table("SELECT typos, poso FROM [DEM_DB].m0_asfalistika_tameia_apodosh WHERE YEAR(hmeromhnia) = 1991").Rows(0).ItemArray))
                       ' Two payroll months owe 300 IKA + 30 EFKA + 50 FMY each; 300 was paid to IKA.
                       Dim lines = Function() String.Join(" ", Enumerable.Range(0, f.GV_List.RowCount).Select(Function(i) f.GV_List.GetRowCellValue(i, "Τύπος").ToString & ":" & CDec(f.GV_List.GetRowCellValue(i, "Προοδευτικό Υπόλοιπο")).ToString("0.##")))
                       ' The total after the add is -380 - 380 + 300 = -460.
                       Assert.Equal("-460,00 €", f.TLS_Item_Ypoloipo_Synoliko.Text)
                       f.BTN_Refresh.PerformClick()
                       ' The February 10 payment sits between the two payroll months: -380, then
                       ' +300 to -80, then -380 to -460.
                       Assert.Equal("Μισθοδοσία:-380 Πληρωμή Ι.Κ.Α:-80 Μισθοδοσία:-460", lines())
                       ' Choosing type "1" limits the balances to IKA: 300 a month. From February
                       ' 1, January's -300 is carried, the payment brings it to 0, and February's
                       ' payroll to -300.
                       f.RDG_Typos.EditValue = "1"
                       f.DT_Date_Apo.EditValue = New Date(1991, 2, 1)
                       f.BTN_Refresh.PerformClick()
                       Assert.Equal("Υπόλοιπο Από Μεταφορά:-300 Πληρωμή Ι.Κ.Α:0 Μισθοδοσία:-300", lines())
                       ' The period balance is 0, since February's 300 payment offsets its 300 of
                       ' IKA.
                       Assert.Equal("-300,00 € 0,00 € -300,00 €", f.TLS_Item_Ypoloipo_Apo_Metafora.Text & " " & f.TLS_Item_Ypoloipo_Periodou.Text & " " & f.TLS_Item_Ypoloipo_Synoliko.Text)

                       ' Row 1 is the payment, right after the carried balance. Editing it must
                       ' show type 1 and 300 before turning it into a 30 EFKA payment.
                       Dim paid = f.GV_List.GetRowCellValue(1, "Κωδ.")
                       r.On(Of Tameia_Economics_Add_Edit)(Sub(d)
                                                              Assert.Equal("1|300", d.RDG_Typos_Plhrwmhs.EditValue.ToString & "|" & CDec(d.Spin_Poso.EditValue).ToString("0.##"))
                                                              d.RDG_Typos_Plhrwmhs.EditValue = "2" : d.Spin_Poso.EditValue = 30
                                                              d.BTN_OK.PerformClick()
                                                          End Sub)
                       f.GV_List.FocusedRowHandle = 1
                       f.BTN_Edit_Record.PerformClick()
                       Assert.Equal("2|30,00", String.Join("|", Db.Table("SELECT typos, poso FROM [DEM_DB].m0_asfalistika_tameia_apodosh WHERE nr01 = @p0", paid).Rows(0).ItemArray))
                       ' The list updates the row's type text in place. The row is still focused,
                       ' so the delete that follows removes it.
                       Assert.Equal("Πληρωμή Ε.Φ.Κ.Α", f.GV_List.GetRowCellValue(1, "Τύπος"))
                       f.BTN_Remove_Record.PerformClick()
                       r.Check("Θέλετε να διαγράψετε την κίνηση [Κωδ. " & paid.ToString & "] ?", "Η διαγραφή ολοκληρώθηκε επιτυχώς.")
                       Assert.Equal(0L, CLng(Db.Scalar("SELECT COUNT(*) FROM [DEM_DB].m0_asfalistika_tameia_apodosh WHERE nr01 = @p0", paid)))
                       ' A filter saved under the name of an older one is the one selected and applied; the no-filter row is none to update or rename.
                       SaveTwoFiltersUnderOneName(r, f.GV_List, f.BTN_Save_Filter, "[Χρέωση] >= 0", "[Χρέωση] >= 1")
                       ' With the no-filter entry chosen, both update and rename must refuse with
                       ' the no-filter-selected message. That is why it is counted twice.
                       f.LUE_Row_Filter.EditValue = "-1"
                       f.BTN_Update_Filter.PerformClick()
                       r.Inputs.Enqueue("Άλλο " & Seq)
                       f.BTN_Rename_Filter.PerformClick()
                       r.Check("Το νέο φίλτρο αποθηκεύτηκε επιτυχώς.", "Δεν έχετε επιλέξει φίλτρο.")
                       Assert.Equal(2, r.Seen.Where(Function(x) x.Contains("Δεν έχετε επιλέξει φίλτρο.")).Count)
                       f.LUE_Row_Filter.EditValue = Nothing
                       f.Close()
                   End Using
               End Sub)
    End Sub

    <Fact>
    Public Sub Accounting_menu_items_are_refused_without_the_user_right()
        Ui.Run(Sub()
                   Start()
                   ' The test reconnects as a user given no rights, so each accounting menu item
                   ' should be refused.
                   Db.Connect("jobs18_norights")
                   Using w As New DialogWatcher()
                       Dim m = Ui.Forms.MainForm
                       ' All four accounting items are clicked in turn, each followed by a pause.
                       For Each item In {m.BAR_BTN_Ergazomenoi, m.BAR_BTN_Apodosh_FPA, m.BAR_BTN_Apodosh_Forou, m.BAR_BTN_Apodosh_Tameiwn}
                           item.PerformClick()
                           Ui.Pump(400)
                       Next
                       ' Each click must show the no-right message once, four in all. None of the
                       ' four accounting forms may be open afterwards.
                       Assert.Equal(4, w.Seen.Where(Function(s) s.Contains("Δεν έχετε δικαίωμα να χρησιμοποιήσετε αυτή την επιλογή.")).Count)
                       Assert.False(Application.OpenForms.Cast(Of Form)().Any(Function(f) TypeOf f Is Ergazomenoi OrElse TypeOf f Is Fpa_Economics OrElse TypeOf f Is Foros_Economics OrElse TypeOf f Is Tameia_Economics))
                   End Using
               End Sub)
    End Sub
End Class
