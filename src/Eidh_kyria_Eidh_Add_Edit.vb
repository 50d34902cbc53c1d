' Add/edit form that first fills a lookup editor with items from the i00 table. When the caller
' has set edit mode, it then reads the one m0_foros_apodosh row whose nr01 matches the given ID
' and shows its code and that ID in the form title. Both query results pass through RETURN_TABLE
' and are kept as named tables in one shared DataSet, replaced on each load. Any exception is
' reported in a message box.
Imports System.Globalization
Imports DevExpress.XtraEditors
Public Class Eidh_kyria_Eidh_Add_Edit
    Private ReadOnly US_Culture As CultureInfo = CultureInfo.CreateSpecificCulture("En-Us")
    Private ReadOnly GR_Culture As CultureInfo = CultureInfo.CreateSpecificCulture("el-GR")
    Private ReadOnly TMP_DataSet As DataSet = New DataSet
    ''' <summary>
    ''' The caller sets these before the form loads; Load reads them to choose between edit mode and
    ''' new mode, and the ID is placed in the WHERE clause.
    ''' </summary>
    Public Do_Edit As Boolean
    Public Do_Edit_ID As Long
    Public Last_Inserted_ID As Long = 0
    Private Sub Eidh_kyria_Eidh_Add_Edit_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Try
            Fr_Load_Defaults()
            If Do_Edit = True Then
                ' The Τύπος column inverts the stored flag: typos '1' comes back as '0', and any
                ' other value as '1'.
                Dim SQL_Str_Edit As String = "SELECT
                        nr01                        AS `Κωδ.`,
                        CAST(hmeromhnia AS DATE)    AS `Ημερομηνία`,
                        wra                         AS `Ώρα`,
                        CAST(periodos_apo AS DATE)  AS `Περίοδος (Από)`,
                        CAST(periodos_ews AS DATE)  AS `Περίοδος (Έως)`,
                        IF(typos='1', '0', '1')     AS `Τύπος`,
                        CAST(poso AS DECIMAL(9,2))  AS `Ποσό`,
                        sxolia                      AS `Σχόλια`
                    FROM [DEM_DB].m0_foros_apodosh
                    WHERE nr01 = '" & Do_Edit_ID & "' "

                ' DataSet.Tables.Add throws on a duplicate table name, so any earlier "foros"
                ' table is dropped first.
                If TMP_DataSet.Tables.Contains("foros") Then TMP_DataSet.Tables.Remove("foros")
                TMP_DataSet.Tables.Add(RETURN_TABLE(SQL_Str_Edit, "foros"))
                ' Zero rows fail this check just as several rows do.
                If TMP_DataSet.Tables("foros").Rows.Count <> 1 Then
                    XtraMessageBox.Show(Me, "Σφάλμα κατά την εύρεση δεδομένων. Βρέθηκαν περισσότερες από [1] εγγραφές.", "Μήνυμα Σφάλματος", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                    BTN_Cancel.PerformClick()
                    Exit Sub
                Else
                    TXT_Kwdikos.Text = TMP_DataSet.Tables("foros").Rows(0).Item("Κωδ.").ToString
                    Me.Text = "Επεξεργασία Κίνησης [" & Do_Edit_ID.ToString & "]"
                End If


            Else
                Me.Text = "Προσθήκη Νέας Κίνηης"
                TXT_Kwdikos.Text = "* Νέος *"
            End If
        Catch ex As Exception
            XtraMessageBox.Show(Me, "Μη Αναμενόμενο Σφάλμα (foros_Economics_Add_Edit_Load)." & vbCrLf & "Σφάλμα: " & ex.Message & " " & If(ex.InnerException IsNot Nothing, ex.InnerException.ToString, ""), "Μήνυμα Σφάλματος", MessageBoxButtons.OK, MessageBoxIcon.Error)
            BTN_Cancel.PerformClick()
        End Try
    End Sub
    Private Sub Fr_Load_Defaults()
        Try
            Dim SQL_STR_Eidh_ERP As String = "SELECT
                    nr01                            AS `ΜΚ`,
                    pno                             AS `Κωδικός`,    
                    IF(p203 = True, 'Όχι', 'Ναι')   AS `Ενεργό`,
					name                            AS `Περιγραφή`,
                    p9000                            AS `Δεύτερη Περιγραφή`
                FROM [PEG_DB].i00
                ORDER BY name"

            ' Same remove-then-add step as in Load, so reloading the list does not throw.
            If TMP_DataSet.Tables.Contains("Lista_eidwn") Then TMP_DataSet.Tables.Remove("Lista_eidwn")
            TMP_DataSet.Tables.Add(RETURN_TABLE(SQL_STR_Eidh_ERP, "Lista_eidwn"))

            ' Binding happens only once the window handle exists, which is the case during Load.
            ' DisplayMember and ValueMember must match the Greek column aliases in the query
            ' exactly.
            If Me.IsHandleCreated Then
                GLUE_Eidh_Kyrio.Properties.DisplayMember = "Περιγραφή"
                GLUE_Eidh_Kyrio.Properties.ValueMember = "ΜΚ"
                GLUE_Eidh_Kyrio.Properties.DataSource = TMP_DataSet.Tables("Lista_eidwn")
            End If

        Catch ex As Exception
            XtraMessageBox.Show(Me, "Μη Αναμενόμενο Σφάλμα (Fr_Load_Defaults)." & vbCrLf & "Σφάλμα: " & ex.Message & " " & If(ex.InnerException IsNot Nothing, ex.InnerException.ToString, ""), "Μήνυμα Σφάλματος", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

    ''' <summary>
    ''' Shows the message that date and time are mandatory and returns without writing anything.
    ''' </summary>
    Private Sub BTN_OK_Click(sender As Object, e As EventArgs) Handles BTN_OK.Click
        XtraMessageBox.Show("Συμπληρώστε [Ημερομηνία] και [Ώρα]. Είναι υποχρεωτικά πεδία.", "Μήνυμα Σφάλματος", MessageBoxButtons.OK, MessageBoxIcon.Error)
        Exit Sub
    End Sub

    ''' <summary>
    ''' Closes the form; nothing is saved.
    ''' </summary>
    Private Sub BTN_Cancel_Click(sender As Object, e As EventArgs)
        Me.Close()
    End Sub

End Class
