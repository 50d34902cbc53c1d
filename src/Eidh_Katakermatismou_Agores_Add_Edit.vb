' Dialog for adding or editing one purchase record of a service item, stored in
' m0_syndromes_eidh_katakermatismou_agores. On load it fills the item lookup first. In edit mode
' it then reads the row for Do_Edit_ID and locks the item choice. In add mode it preselects
' Kwd_Eidous_Katakermatismou and today's date. Picking an item copies its code into
' TXT_Kwd_Eidous_Katakermatismou, which is the value OK validates and saves. OK checks access and
' input, runs the UPDATE or INSERT, then calls Calc_Them for the affected year or years. Callers
' set the public fields before showing the form, because Load reads them.
Imports System.Globalization
Imports DevExpress.XtraEditors
Imports MySql.Data.MySqlClient
Public Class Eidh_Katakermatismou_Agores_Add_Edit

    ''' <summary>
    ''' The price is formatted with US number rules so the SQL always gets a dot as the decimal
    ''' separator, whatever the machine's locale; 12.5 becomes "12.50".
    ''' </summary>
    ReadOnly US_Culture As CultureInfo = CultureInfo.CreateSpecificCulture("En-Us")
    ''' <summary>
    ''' Holds the lookup list and the edited row as named tables; each load removes an existing
    ''' table of the same name first, since adding a duplicate name to a DataSet throws.
    ''' </summary>
    ReadOnly TMP_DataSet As New DataSet

    ''' <summary>
    ''' Do_Edit and Do_Edit_ID are set by the caller before the form loads and choose between the
    ''' UPDATE and INSERT paths.
    ''' </summary>
    Public Do_Edit As Boolean = False
    Public Do_Edit_ID As Integer

    ''' <summary>
    ''' Only the insert path assigns this, so it stays 0 after an edit.
    ''' </summary>
    Public Last_Inserted_ID As Integer = 0

    ''' <summary>
    ''' In add mode it preselects the item; in edit mode it only appears in the window title.
    ''' </summary>
    Public Kwd_Eidous_Katakermatismou As String = "" 'APO KLHSH

    ''' <summary>
    ''' Stays empty in add mode, so the year-change check in BTN_OK_Click only runs for edits.
    ''' </summary>
    Private Year_If_Do_Edit As String = "" 'Αποθηκευμένο στο Edit Mode

    Private Sub Eidh_Katakermatismou_Agores_Add_Edit_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Try

            ' Must run before the edit branch assigns EditValue, so the lookup already has a data
            ' source that can resolve the stored code.
            Call Fr_Load_Defaults()

            Select Case Do_Edit
                Case True
                    Dim x_SQL As String = "SELECT
                            eidh_k.nr01                                 AS `Κωδ.`,
                            Agores.Hm_Agoras                            AS `Ημ. Αγοράς`,
                            CAST(Agores.Timh_Agoras AS DECIMAL(7,2))    AS `Τιμή Αγοράς`
                        FROM [DEM_DB].m0_syndromes_eidh_katakermatismou_agores  AS `Agores`
                        LEFT JOIN [DEM_DB].m0_syndromes_eidh_katakermatismou    AS `Eidh_K` ON Agores.nr01_eidous = Eidh_K.nr01
                        WHERE Agores.nr01 = '" & Do_Edit_ID & "' "

                    If TMP_DataSet.Tables.Contains("Agora_Eidous") Then
                        TMP_DataSet.Tables.Remove("Agora_Eidous")
                    End If

                    TMP_DataSet.Tables.Add(RETURN_TABLE(x_SQL, "Agora_Eidous"))

                    Me.Text = "Επεξεργασία Κίνησης [" & Do_Edit_ID.ToString & "] Αγοράς Υπηρεσίας [" & Kwd_Eidous_Katakermatismou & "]"
                    TXT_Kwdikos.EditValue = Do_Edit_ID.ToString
                    ' If the ID matches no row, Rows(0) throws and the catch below cancels the
                    ' dialog. Setting EditValue raises EditValueChanged, which fills
                    ' TXT_Kwd_Eidous_Katakermatismou.
                    LUE_Eidh_Katakermatismou.EditValue = TMP_DataSet.Tables("Agora_Eidous").Rows(0)("Κωδ.").ToString
                    ' Disabled so an edit can change only the date and price, never the item.
                    LUE_Eidh_Katakermatismou.Enabled = False

                    DT_Hm_Agoras.DateTime = CDate(TMP_DataSet.Tables("Agora_Eidous").Rows(0)("Ημ. Αγοράς"))
                    SPIN_Timh_Agoras.EditValue = CDbl(TMP_DataSet.Tables("Agora_Eidous").Rows(0)("Τιμή Αγοράς"))

                    ' Keeps the year as loaded, for example "2023", so OK can tell whether the
                    ' edit moved the purchase into another year.
                    Year_If_Do_Edit = DT_Hm_Agoras.DateTime.Year.ToString

                Case Else 'Νέα Φόρμα
                    If Kwd_Eidous_Katakermatismou <> "" Then
                        LUE_Eidh_Katakermatismou.EditValue = Kwd_Eidous_Katakermatismou
                    End If

                    ' Builds today's date with the time part zeroed.
                    DT_Hm_Agoras.DateTime = New DateTime(DateTime.Now.Year, DateTime.Now.Month, DateTime.Now.Day)

            End Select

        Catch ex As Exception
            XtraMessageBox.Show("Μη Αναμενόμενο Σφάλμα (Eidh_Katakermatismou_Agores_Add_Edit_Load)." & ControlChars.NewLine &
                                "Σφάλμα: " & ex.Message & " " & If(ex.InnerException IsNot Nothing, ex.InnerException.ToString, ""),
                                "Μήνυμα Σφάλματος",
                                MessageBoxButtons.OK, MessageBoxIcon.Error)

            ' Setting DialogResult.Cancel ends the dialog without saving.
            DialogResult = DialogResult.Cancel
        End Try

    End Sub

    Private Sub Fr_Load_Defaults()
        Try

            ' Disabled items are still listed, and their flag is shown as the text Όχι/Ναι.
            Dim x_SQL As String = "SELECT
                    nr01                                AS `Κωδικός`,
                    IF(enabled = False, 'Όχι', 'Ναι')   AS `Ενεργό`,
					perigrafh                           AS `Περιγραφή`
                FROM [DEM_DB].m0_syndromes_eidh_katakermatismou
                ORDER BY perigrafh"

            If TMP_DataSet.Tables.Contains("Lista_eidwn_katakermatismou") Then
                TMP_DataSet.Tables.Remove("Lista_eidwn_katakermatismou")
            End If

            TMP_DataSet.Tables.Add(RETURN_TABLE(x_SQL, "Lista_eidwn_katakermatismou"))

            LUE_Eidh_Katakermatismou.Properties.DisplayMember = "Περιγραφή"
            LUE_Eidh_Katakermatismou.Properties.ValueMember = "Κωδικός"
            LUE_Eidh_Katakermatismou.Properties.DataSource = TMP_DataSet.Tables("Lista_eidwn_katakermatismou")

            LUE_Eidh_Katakermatismou.Properties.PopulateColumns()

            ' Column indexes follow the SELECT order: code, enabled text, description.
            LUE_Eidh_Katakermatismou.Properties.Columns(0).Width = 40
            LUE_Eidh_Katakermatismou.Properties.Columns(1).Width = 40
            LUE_Eidh_Katakermatismou.Properties.Columns(2).Width = 200

            LUE_Eidh_Katakermatismou.Properties.PopupFormMinSize = New Size(400, 250)

        Catch ex As Exception
            XtraMessageBox.Show(Me, "Μη Αναμενόμενο Σφάλμα (Fr_Load_Default_Values)." & ControlChars.NewLine &
                                "Σφάλμα: " & ex.Message & " " & If(ex.InnerException IsNot Nothing, ex.InnerException.ToString, ""),
                                "Μήνυμα Σφάλματος",
                                MessageBoxButtons.OK, MessageBoxIcon.Error)

        End Try
    End Sub

    Private Sub LUE_Eidh_Katakermatismou_EditValueChanged(sender As Object, e As EventArgs) Handles LUE_Eidh_Katakermatismou.EditValueChanged
        Try

            If LUE_Eidh_Katakermatismou.EditValue.ToString <> "" Then
                ' The code is taken from the selected row's Κωδικός column rather than from
                ' EditValue.
                Dim Row_Look_Up As DataRowView = TryCast(LUE_Eidh_Katakermatismou.GetSelectedDataRow(), DataRowView)
                TXT_Kwd_Eidous_Katakermatismou.EditValue = Row_Look_Up("Κωδικός").ToString
            End If

        Catch ex As Exception
            XtraMessageBox.Show("Μη Αναμενόμενο Σφάλμα (LUE_Eidh_Katakermatismou_EditValueChanged)." & ControlChars.NewLine &
                                "Σφάλμα: " & ex.Message & " " & If(ex.InnerException IsNot Nothing, ex.InnerException.ToString, ""),
                                "Μήνυμα Σφάλματος",
                                MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try

    End Sub

    Private Sub BTN_OK_Click(sender As Object, e As EventArgs) Handles BTN_OK.Click
        Try

            ' Only edits need this permission; new records are saved without an access check.
            If Do_Edit Then 'Πρόσβαση μόνο από ΔΙΑΧΕΙΡΙΣΤΗ.
                If Check_User_Access(MainForm.Username, "Διαχείριση Συνδρομητικών Υπηρεσιών", "Διαχείριση Αγοράς Υπηρεσίας -> Καταχώρηση") = False Then
                    Call XtraMessageBox.Show("Δεν έχετε δικαίωμα να χρησιμοποιήσετε αυτή την επιλογή.", "Μήνυμα Ενημέρωσης", MessageBoxButtons.OK, MessageBoxIcon.Information)
                    Exit Sub
                End If
            End If

            ' A zero or negative price is rejected before anything is written.
            If SPIN_Timh_Agoras.Value <= 0 Then
                XtraMessageBox.Show("Δεν έχετε συμπληρώσει τιμή αγοράς.",
                                "Μήνυμα Σφάλματος",
                                MessageBoxButtons.OK, MessageBoxIcon.Error)
                Exit Sub
            End If

            ' An empty code means no item was picked, because only the lookup handler fills this
            ' box.
            If TXT_Kwd_Eidous_Katakermatismou.Text = "" Then
                XtraMessageBox.Show("Δεν έχετε Επιλέξει Υπηρεσία.",
                                "Μήνυμα Σφάλματος",
                                MessageBoxButtons.OK, MessageBoxIcon.Error)
                Exit Sub
            End If

            Select Case Do_Edit
                Case True
                    ' The date is written as yyyy-MM-dd and the price with two decimals. The text
                    ' from GET_REM_For_ERP_Update is placed between the SET list and WHERE.
                    DATABASE_UPDATE("UPDATE [DEM_DB].m0_syndromes_eidh_katakermatismou_agores SET 
Hm_Agoras   = '" & DT_Hm_Agoras.DateTime.ToString("yyyy-MM-dd") & "', 
Timh_Agoras = '" & CDbl(SPIN_Timh_Agoras.EditValue).ToString("F2", US_Culture.NumberFormat) & "', 
" & GET_REM_For_ERP_Update() & "WHERE nr01 = '" & Do_Edit_ID & "'")

                Case Else
                    ' Appends SELECT LAST_INSERT_ID() to the INSERT so the new key can be read
                    ' back.
                    Dim Insert_SQL As String = "INSERT INTO [DEM_DB].m0_syndromes_eidh_katakermatismou_agores (
                        nr01_eidous, Hm_Agoras, Timh_Agoras,
                        remdate, remtime, remuser, remfdate, remftime, remfuser) VALUES (
'" & MySqlHelper.EscapeString(TXT_Kwd_Eidous_Katakermatismou.Text) & "', 
'" & DT_Hm_Agoras.DateTime.ToString("yyyy-MM-dd") & "', 
'" & CDbl(SPIN_Timh_Agoras.EditValue).ToString("F2", US_Culture.NumberFormat) & "', 
" & GET_REM_For_ERP_Insert() & "); SELECT LAST_INSERT_ID();"

                    ' The returned key is stored for the caller to read after the dialog closes.
                    Last_Inserted_ID = DATABASE_UPDATE_RETURN_LAST_ID(Insert_SQL)

            End Select

            'Έλεγχος και αν αλλαχτεί μόνο χρόνος αγοράς κατά την επεξεργασία
            If Year_If_Do_Edit <> "" Then
                ' If a purchase loaded in 2023 is moved to 2024, Calc_Them runs first for 2023 and
                ' then for 2024 below. If the year is unchanged, it runs only once.
                If Year_If_Do_Edit <> DT_Hm_Agoras.DateTime.ToString("yyyy") Then
                    Calc_Them(TXT_Kwd_Eidous_Katakermatismou.Text, Year_If_Do_Edit)
                End If
            End If

            Calc_Them(TXT_Kwd_Eidous_Katakermatismou.Text, DT_Hm_Agoras.DateTime.ToString("yyyy"))

            ' Setting OK closes the dialog. On any error the catch leaves it open and unchanged.
            Me.DialogResult = DialogResult.OK

        Catch ex As Exception
            XtraMessageBox.Show("Μη Αναμενόμενο Σφάλμα (BTN_OK_Click)." & ControlChars.NewLine &
                                "Σφάλμα: " & ex.Message & " " & If(ex.InnerException IsNot Nothing, ex.InnerException.ToString, ""),
                                "Μήνυμα Σφάλματος",
                                MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try

    End Sub

End Class
