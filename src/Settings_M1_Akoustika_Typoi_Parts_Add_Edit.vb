' Provides a dialog that adds or edits one row of m1_akoustika_typoi_parts. The row links a list
' of subgroups and up to two extra technical characteristics with chosen values to one part
' subgroup, up to two part characteristics with values, and two ekptwsh amounts. On load,
' Fr_Load_Defaults binds the subgroup lists and reads the fixed subgroup list and first
' characteristic from m1_b2b_settings. Assigning that subgroup list fires the combo handler, which
' runs Fr_Check_Erros and binds the characteristic lookups. Picking a characteristic loads its
' possible values. In edit mode the stored row is then copied into the controls, and BTN_OK_Click
' validates the form and writes with UPDATE or INSERT.
Imports DevExpress.XtraEditors

Public Class Settings_M1_Akoustika_Typoi_Parts_Add_Edit
    ''' <summary>
    ''' Formats the two ekptwsh values with a point as the decimal separator, whatever the thread
    ''' culture is, before they are put into SQL text.
    ''' </summary>
    Private ReadOnly US_Culture As System.Globalization.CultureInfo = System.Globalization.CultureInfo.CreateSpecificCulture("En-Us")
    ''' <summary>
    ''' Holds every lookup table this form loads, each under a fixed name. Before a loader adds a
    ''' table it removes any older table with the same name, because DataSet.Tables.Add throws when
    ''' the name is already present.
    ''' </summary>
    Private ReadOnly TMP_DataSet As DataSet = New DataSet
    ''' <summary>
    ''' The caller sets this and Do_Edit_ID before the form loads. When true, Load fills the
    ''' controls from the row whose nr01 is Do_Edit_ID, and BTN_OK_Click runs an UPDATE instead of
    ''' an INSERT.
    ''' </summary>
    Public Do_Edit As Boolean
    Public Do_Edit_ID As Integer
    ''' <summary>
    ''' Holds the id returned after an INSERT. In edit mode, or when the insert is never reached, it
    ''' stays 0.
    ''' </summary>
    Public Last_Inserted_ID As Integer = 0
    ''' <summary>
    ''' Read from column ID2 of settings row nr01 = 1. It is inserted unquoted into IN (...) lists
    ''' in Fr_Check_Erros, so it must be a comma-separated list of codes.
    ''' </summary>
    Private Kwd_Omadas_Akoustikwn As String = ""
    ''' <summary>
    ''' Read from column ID1 of settings row nr01 = 1. It is the subgroup list that every query in
    ''' Fr_Check_Erros uses, and it is also the first value given to CHK_COMBO_Ypoomades_Akoustikwn.
    ''' </summary>
    Private Kwd_Ypoomadas_Akoustikwn As String = ""
    ''' <summary>
    ''' Set by Fr_Check_Erros from the first row that Fr_Search_Kwd_Omadas_STX returns. The subgroup
    ''' combo handler then passes it to Fr_Search_List_STX to fill the characteristic lookups.
    ''' </summary>
    Private Akoustika_Kwd_Omadas_STX As String = ""


    Sub New()
        InitializeComponent()
    End Sub

    ''' <summary>
    ''' Defaults are loaded first so that every lookup has its data source before the edit values
    ''' are assigned. When Fr_Load_Defaults stops early and disables BTN_OK, this handler still goes
    ''' on to fill the edit fields.
    ''' </summary>
    Private Sub Settings_M1_Akoustika_Typoi_Parts_Add_Edit_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Try
            Call Fr_Load_Defaults()

            If Do_Edit Then
                ' The two ekptwsh columns are aliased to the Greek names that the spin editors
                ' read further down. Renaming an alias here means renaming it at those lookups
                ' too.
                Dim SQL_Statement As String = ("SELECT
                        nr01                        AS `Κωδ.`,
                        Akoustika_STX2,       
                        Akoustika_STX2_Value,
                        Akoustika_STX3,
                        Akoustika_STX3_Value,
                        Part_Ypoomada,
                        Part_STX1, 
                        Part_STX1_Value, 
                        Part_STX2, 
                        Part_STX2_Value,
                        ekptwsh_ergasthriou         AS `Έκπτωση Εργαστηρίου`,
                        ekptwsh_stock               AS `Έκπτωση Stock`
                    FROM [DEM_DB].m1_akoustika_typoi_parts
                    WHERE nr01 = '" & Do_Edit_ID & "'
                    LIMIT 1")

                If TMP_DataSet.Tables.Contains("Parts") Then
                    TMP_DataSet.Tables.Remove("Parts")
                End If

                TMP_DataSet.Tables.Add(RETURN_TABLE(SQL_Statement, "Parts"))

                ' A result of zero rows and a result of several rows both take this branch, and
                ' the form closes by simulating a click on BTN_Cancel.
                If TMP_DataSet.Tables("Parts").Rows.Count <> 1 Then
                    XtraMessageBox.Show(Me, "Σφάλμα κατά την εύρεση δεδομένων. Βρέθηκαν περισσότερες από [1] εγγραφές.", "Μήνυμα Σφάλματος", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                    BTN_Cancel.PerformClick()
                Else
                    Text = "Επεξεργασία Συνδιασμού [" & Do_Edit_ID.ToString & "]"

                    ' Only these three Part_Name values relabel LabelControl2. Any other name
                    ' leaves the designer caption unchanged.
                    Select Case Settings_M1_Akoustika_Typoi_Parts.Part_Name
                        Case "Thin Tubes"
                            LabelControl2.Text = "Υποομάδα Thin Tubes:"
                        Case "Μεγάφωνα"
                            LabelControl2.Text = "Υποομάδα Μεγαφώνων:"
                        Case "Καλώδια"
                            LabelControl2.Text = "Υποομάδα Καλωδίων:"
                    End Select

                    TXT_Kwdikos.Text = Do_Edit_ID.ToString

                    ' The value "-1" marks an unused slot, because BTN_OK_Click writes "-1" for
                    ' each unchecked slot. The check box is set before the lookup so the editors
                    ' are no longer read-only. The lookup is assigned before the values, because
                    ' assigning it fires GLUE_Akoustika_STX2_EditValueChanged, which binds the
                    ' value combo that SetEditValue then fills.
                    If TMP_DataSet.Tables("Parts").Rows(0)("Akoustika_STX2").ToString <> "-1" Then
                        CHK_Akoustika_STX2.Checked = True
                        GLUE_Akoustika_STX2.EditValue = TMP_DataSet.Tables("Parts").Rows(0)("Akoustika_STX2").ToString
                        CHK_COMBO_Akoustika_STX2_Times.SetEditValue(TMP_DataSet.Tables("Parts").Rows(0)("Akoustika_STX2_Value").ToString)
                    End If

                    If TMP_DataSet.Tables("Parts").Rows(0)("Akoustika_STX3").ToString <> "-1" Then
                        CHK_Akoustika_STX3.Checked = True
                        GLUE_Akoustika_STX3.EditValue = TMP_DataSet.Tables("Parts").Rows(0)("Akoustika_STX3").ToString
                        CHK_COMBO_Akoustika_STX3_Times.SetEditValue(TMP_DataSet.Tables("Parts").Rows(0)("Akoustika_STX3_Value").ToString)
                    End If

                    ' This block must run before the Part_STX blocks. Setting the subgroup fires
                    ' GLUE_Ypoomades_Megafwnwn_EditValueChanged, which unchecks both part
                    ' characteristic boxes and rebinds their lookups, so any part values restored
                    ' earlier would be cleared.
                    If TMP_DataSet.Tables("Parts").Rows(0)("Part_Ypoomada").ToString <> "-1" Then
                        GLUE_Ypoomades_Megafwnwn.EditValue = TMP_DataSet.Tables("Parts").Rows(0)("Part_Ypoomada").ToString
                    End If

                    If TMP_DataSet.Tables("Parts").Rows(0)("Part_STX1").ToString <> "-1" Then
                        CHK_Megafwna_STX1.Checked = True
                        GLUE_Megafwna_STX1.EditValue = TMP_DataSet.Tables("Parts").Rows(0)("Part_STX1").ToString
                        CHK_COMBO_Megafwna_STX1_Times.SetEditValue(TMP_DataSet.Tables("Parts").Rows(0)("Part_STX1_Value").ToString)
                    End If

                    If TMP_DataSet.Tables("Parts").Rows(0)("Part_STX2").ToString <> "-1" Then
                        CHK_Megafwna_STX2.Checked = True
                        GLUE_Megafwna_STX2.EditValue = TMP_DataSet.Tables("Parts").Rows(0)("Part_STX2").ToString
                        CHK_COMBO_Megafwna_STX2_Times.SetEditValue(TMP_DataSet.Tables("Parts").Rows(0)("Part_STX2_Value").ToString)
                    End If

                    ' CDec throws on a NULL in either column, and the Catch below then reports it.
                    ' The spin editors stay at their earlier values.
                    Spin_Ekptwsh_Ergasthrio.Value = CDec(TMP_DataSet.Tables("Parts").Rows(0)("Έκπτωση Εργαστηρίου"))
                    Spin_Ekptwsh_Stock.Value = CDec(TMP_DataSet.Tables("Parts").Rows(0)("Έκπτωση Stock"))

                End If
            End If
        Catch ex As Exception
            XtraMessageBox.Show(Me, "Μη Αναμενόμενο Σφάλμα (Settings_M1_Akoustika_Typoi_Parts_Add_Edit_Load)." & vbNewLine & "Σφάλμα: " & ex.Message & " " & If(ex.InnerException IsNot Nothing, ex.InnerException.ToString(), ""), "Μήνυμα Σφάλματος", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

    ''' <summary>
    ''' Binds the subgroup list to both subgroup controls and then reads the fixed settings. Either
    ''' settings check can stop the method and disable BTN_OK, which leaves the form usable only for
    ''' cancelling.
    ''' </summary>
    Private Sub Fr_Load_Defaults()
        Try
            ' One i22 table, ordered by p00, serves both CHK_COMBO_Ypoomades_Akoustikwn and
            ' GLUE_Ypoomades_Megafwnwn. Both use `Κωδικός Υποομάδας` as the stored value.
            Dim SQL_Statement As String = ("SELECT
                    nr01            AS `Κωδικός Υποομάδας`,
                    p01             AS `Κωδικός Ομάδας`,
                    p00             AS `Περιγραφή`
                FROM [PEG_DB].i22
                ORDER BY p00")

            If TMP_DataSet.Tables.Contains("Ypoomades_Eidwn") Then
                TMP_DataSet.Tables.Remove("Ypoomades_Eidwn")
            End If

            TMP_DataSet.Tables.Add(RETURN_TABLE(SQL_Statement, "Ypoomades_Eidwn"))

            CHK_COMBO_Ypoomades_Akoustikwn.Properties.SelectAllItemCaption = "(Επιλογή Όλων)"
            CHK_COMBO_Ypoomades_Akoustikwn.Properties.DisplayMember = "Περιγραφή"
            CHK_COMBO_Ypoomades_Akoustikwn.Properties.ValueMember = "Κωδικός Υποομάδας"
            CHK_COMBO_Ypoomades_Akoustikwn.Properties.DataSource = TMP_DataSet.Tables("Ypoomades_Eidwn")
            ' Item building follows the data source assignment, so the list exists before
            ' SetEditValue selects entries further down.
            CHK_COMBO_Ypoomades_Akoustikwn.Properties.GetItems()

            ' Define some GUI Properties.
            With GLUE_Ypoomades_Megafwnwn.Properties
                .DisplayMember = "Περιγραφή"
                .ValueMember = "Κωδικός Υποομάδας"
                .DataSource = TMP_DataSet.Tables("Ypoomades_Eidwn")
                .PopulateViewColumns()      ' This will populate all columns from the DataSource Table in the popup grid.
                ' You can control in more detail which columns will appear using the Populate View Column Editor.
                .View.Columns.Item("Κωδικός Υποομάδας").Width = 40
                .View.Columns.Item("Περιγραφή").Width = 260
                ' `Κωδικός Ομάδας` stays in the table but is hidden from the popup grid.
                .View.Columns.Item("Κωδικός Ομάδας").Visible = False
            End With


            'Συνεχής Load
            Kwd_Omadas_Akoustikwn = RETURN_SINGLE_VALUE("SELECT ID2 FROM [DEM_DB].m1_b2b_settings WHERE nr01 = 1")
            Kwd_Ypoomadas_Akoustikwn = RETURN_SINGLE_VALUE("SELECT ID1 FROM [DEM_DB].m1_b2b_settings WHERE nr01 = 1")

            ' RETURN_SINGLE_VALUE results are compared with "", so a missing settings value is
            ' treated here as an empty string.
            If Kwd_Omadas_Akoustikwn = "" OrElse Kwd_Ypoomadas_Akoustikwn = "" Then
                XtraMessageBox.Show(Me, "Δεν έχετε ορίσει την υποομάδα ειδών που δηλώνει [Ακουστικά]." & vbNewLine & "Menu: Ρυθμίσεις -> Ρυθμίσεις B2B -> Γενικές Ρυθμίσεις B2B", "Μήνυμα Σφάλματος", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                BTN_OK.Enabled = False
                Exit Sub
            Else
                ' Assigning the list fires CHK_COMBO_Ypoomades_Akoustikwn_EditValueChanged. That
                ' handler runs Fr_Check_Erros and binds GLUE_Akoustika_STX1. It must run before
                ' GLUE_Akoustika_STX1 receives its value below.
                CHK_COMBO_Ypoomades_Akoustikwn.SetEditValue(Kwd_Ypoomadas_Akoustikwn)

                'Πρεπει να εμφανίζονται οι τιμές με το αντικείμενο ρύθμισης.
                Dim Akoustika_STX1 As String = RETURN_SINGLE_VALUE("SELECT ID1 FROM [DEM_DB].m1_b2b_settings WHERE nr01 = " & Settings_M1_Akoustika_Typoi_Parts.Nr01_Typou_B2B_Settings)
                Dim Akoustika_STX1_Time As String = RETURN_SINGLE_VALUE("SELECT ID2 FROM [DEM_DB].m1_b2b_settings WHERE nr01 = " & Settings_M1_Akoustika_Typoi_Parts.Nr01_Typou_B2B_Settings)

                If Akoustika_STX1 = "" OrElse Akoustika_STX1_Time = "" Then
                    XtraMessageBox.Show(Me, "Δεν έχετε ορίσει Τεχνικό χαρακτηριστικό που δηλώνει το Ακουστικό ως [" & If(Settings_M1_Akoustika_Typoi_Parts.Nr01_Typou_B2B_Settings = "2", "RIC", "Custom") & "]." & vbNewLine & "Menu: Ρυθμίσεις -> Ρυθμίσεις B2B -> Γενικές Ρυθμίσεις B2B", "Μήνυμα Σφάλματος", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                    BTN_OK.Enabled = False
                    Exit Sub
                Else
                    ' Setting the lookup fires GLUE_Akoustika_STX1_EditValueChanged, which binds
                    ' the values combo, so SetEditValue on the next line has items to match.
                    GLUE_Akoustika_STX1.EditValue = Akoustika_STX1
                    CHK_COMBO_Akoustika_STX1_Times.SetEditValue(Akoustika_STX1_Time)
                End If
            End If

        Catch ex As Exception
            XtraMessageBox.Show(Me, "Μη Αναμενόμενο Σφάλμα (Fr_Load_Defaults)." & vbNewLine & "Σφάλμα: " & ex.Message & " " & If(ex.InnerException IsNot Nothing, ex.InnerException.ToString(), ""), "Μήνυμα Σφάλματος", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

    ''' <summary>
    ''' Returns True only when all subgroups in Kwd_Ypoomadas_Akoustikwn belong to one p01 group and
    ''' share the same characteristic codes, and when the characteristic group code can be read. On
    ''' success, Akoustika_Kwd_Omadas_STX is set as a side effect. Any exception returns False with
    ''' no message.
    ''' </summary>
    Private Function Fr_Check_Erros() As Boolean
        Try
            If TMP_DataSet.Tables.Contains("Same_Omada") Then
                TMP_DataSet.Tables.Remove("Same_Omada")
            End If

            ' Subgroup codes are inserted unquoted into IN (...). For the list "5,7", rows with
            ' p01 values 3 and 3 pass, while 3 and 4 fail. An empty result skips this test.
            TMP_DataSet.Tables.Add(RETURN_TABLE("SELECT p01 AS `Κωδικός Ομάδας` FROM [PEG_DB].i22 WHERE nr01 IN (" & Kwd_Ypoomadas_Akoustikwn & ")", "Same_Omada"))

            If TMP_DataSet.Tables("Same_Omada").Rows.Count > 0 Then
                Dim Default_Kwd_OMAD As String = TMP_DataSet.Tables("Same_Omada").Rows(0)("Κωδικός Ομάδας").ToString

                For i As Integer = 1 To TMP_DataSet.Tables("Same_Omada").Rows.Count - 1
                    If Default_Kwd_OMAD <> TMP_DataSet.Tables("Same_Omada").Rows(i)("Κωδικός Ομάδας").ToString Then
                        XtraMessageBox.Show(Me, "Οι υποομάδες που επιλέξατε δεν ανήκουν στην ίδια ομάδα. Οι υποομάδες πρέπει να έχουν κοινά χαρακτηριστικά.", "Μήνυμα Σφάλματος", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                        Return False
                    End If
                Next
            End If

            ' ΤΕΧΝΙΚΑ ΧΑΡΑΚΤΗΡΙΣΤΙΚΑ
            Dim SQL_Statement As String = ("SELECT
                    i54.nr01                                AS `Κωδικός Ομάδας ΣΤΧ`,
                    i54.p02                                 AS `Περιγραφή Ομάδας ΣΤΧ`,
                    GROUP_CONCAT(i53.p01 ORDER BY i53.nr01)	AS `Κωδικοί Χαρακτηριστικών`
                FROM [PEG_DB].i53
				LEFT JOIN [PEG_DB].i55 ON i53.p01 = i55.p02
				LEFT JOIN [PEG_DB].i54 ON i55.p01 = i54.nr01
    			WHERE i55.p01 IN (SELECT nr01 FROM [PEG_DB].i54 WHERE p011 IN (" & Kwd_Ypoomadas_Akoustikwn & ")) 
				GROUP BY i54.nr01")

            If TMP_DataSet.Tables.Contains("Ypoomades_Eidwn_STX_Check") Then
                TMP_DataSet.Tables.Remove("Ypoomades_Eidwn_STX_Check")
            End If

            TMP_DataSet.Tables.Add(RETURN_TABLE(SQL_Statement, "Ypoomades_Eidwn_STX_Check"))

            ' Counts the entries that are currently selected in the combo, split on commas. The
            ' value "5,7" gives 2, which requires exactly 2 grouped rows. The query above was
            ' built from Kwd_Ypoomadas_Akoustikwn instead.
            Dim Selected_Ypoomadas_Akoustikwn() As String = CHK_COMBO_Ypoomades_Akoustikwn.EditValue.ToString().Split(","c)

            If TMP_DataSet.Tables("Ypoomades_Eidwn_STX_Check").Rows.Count <> Selected_Ypoomadas_Akoustikwn.Length Then ' Δεν υπάρχουν ίδια stx σε όλες τις υποομάδες
                XtraMessageBox.Show("Δεν βρέθηκαν ίδια Τεχνικά Χαρακτηριστικά για τις επιλεγμένες υποομάδες ειδών. Οι υποομάδες πρέπει να έχουν κοινά χαρακτηριστικά.", "Μήνυμα Σφάλματος", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                Return False
            End If

            ' Every concatenated list is compared with the one in row 0. For example, "10,11" and
            ' "10,11" pass, while "10,11" and "10,12" fail.
            If TMP_DataSet.Tables("Ypoomades_Eidwn_STX_Check").Rows.Count > 0 Then
                Dim Default_Kwd_OMAD As String = TMP_DataSet.Tables("Ypoomades_Eidwn_STX_Check").Rows(0)("Κωδικοί Χαρακτηριστικών").ToString

                For i As Integer = 1 To TMP_DataSet.Tables("Ypoomades_Eidwn_STX_Check").Rows.Count - 1
                    If Default_Kwd_OMAD <> TMP_DataSet.Tables("Ypoomades_Eidwn_STX_Check").Rows(i)("Κωδικοί Χαρακτηριστικών").ToString Then
                        XtraMessageBox.Show("Δεν βρέθηκαν ίδια Τεχνικά Χαρακτηριστικά για τις επιλεγμένες υποομάδες ειδών. Οι υποομάδες πρέπει να έχουν κοινά χαρακτηριστικά.", "Μήνυμα Σφάλματος", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                        Return False
                    End If
                Next
            End If


            If TMP_DataSet.Tables.Contains("Akoustika_Kwd_Omadas_STX") Then
                TMP_DataSet.Tables.Remove("Akoustika_Kwd_Omadas_STX")
            End If

            TMP_DataSet.Tables.Add(Fr_Search_Kwd_Omadas_STX(Kwd_Omadas_Akoustikwn, Kwd_Ypoomadas_Akoustikwn, "Akoustika_Kwd_Omadas_STX"))

            ' If Fr_Search_Kwd_Omadas_STX returns no rows, Rows(0) throws and the Catch returns
            ' False. The subgroup handler then binds no characteristic lists.
            Akoustika_Kwd_Omadas_STX = TMP_DataSet.Tables("Akoustika_Kwd_Omadas_STX").Rows(0)("ΜΚ").ToString

            Return True
        Catch ex As Exception
            Return False
        End Try
    End Function

    ''' <summary>
    ''' Finds the i54 rows whose p010 is in Kwd_Omadas and whose p011 is in kwd_Ypoomads. Both lists
    ''' are placed unquoted into IN (...). On error the method shows a message and returns an empty,
    ''' unnamed DataTable with no columns, which does not carry Ret_TableName.
    ''' </summary>
    Private Function Fr_Search_Kwd_Omadas_STX(Kwd_Omadas As String, kwd_Ypoomads As String, Ret_TableName As String) As DataTable
        Try
            Return RETURN_TABLE("SELECT
					nr01	AS `ΜΚ`,
					p02		AS `Πέριγραφή`
                FROM [PEG_DB].i54
				WHERE p010 IN (" & Kwd_Omadas & ")		/* = Κωδικός ομάδας ειδών */
				  AND p011 IN (" & kwd_Ypoomads & ")    /* = Κωδικός Υποομάδας ειδών */", Ret_TableName)

        Catch ex As Exception
            XtraMessageBox.Show("Μη Αναμενόμενο Σφάλμα (Fr_Search_Kwd_Omadas_STX): " & vbNewLine & ex.Message, "Μήνυμα Σφάλματος", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            Return New DataTable
        End Try
    End Function

    ''' <summary>
    ''' Lists the i53 characteristics that are linked through i55 (i55.p02 = i53.p01) to the
    ''' characteristic group Kwd_Omadas_STX. Because the WHERE clause tests an i55 column, rows
    ''' without a match are dropped, as with an inner join.
    ''' </summary>
    Private Function Fr_Search_List_STX(Kwd_Omadas_STX As String, Ret_TableName As String) As DataTable
        Try
            Return RETURN_TABLE("SELECT
					i53.nr01				AS `ΜΚ`,
				    i53.p02					AS `Περιγραφή`
                FROM [PEG_DB].i53
				LEFT JOIN [PEG_DB].i55 ON i53.p01 = i55.p02
				WHERE i55.p01 = '" & Kwd_Omadas_STX & "'", Ret_TableName)

        Catch ex As Exception
            XtraMessageBox.Show("Μη Αναμενόμενο Σφάλμα (Fr_Search_List_STX): " & vbNewLine & ex.Message, "Μήνυμα Σφάλματος", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            Return New DataTable
        End Try
    End Function

    ''' <summary>
    ''' Lists the i60 value rows whose p01 equals the characteristic code, sorted by description.
    ''' The combos use `Κωδικός` as the stored value and `Περιγραφή` as the shown text.
    ''' </summary>
    Private Function Fr_Search_Pithanes_Times_STX(Kwd_STX As String, Ret_TableName As String) As DataTable
        Try
            Return RETURN_TABLE("SELECT
					i60.nr01			AS `Κωδικός`,
					i60.p02				AS `Περιγραφή`
                FROM [PEG_DB].i60
				LEFT JOIN [PEG_DB].i53 ON i60.p01 = i53.p01
				WHERE i53.p01 = '" & Kwd_STX & "'                   /* Κωδικός Τεχνικού Χαρακτηριστικού */
				ORDER BY i60.p02", Ret_TableName)

        Catch ex As Exception
            XtraMessageBox.Show("Μη Αναμενόμενο Σφάλμα (Fr_Search_List_STX): " & vbNewLine & ex.Message, "Μήνυμα Σφάλματος", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            Return New DataTable
        End Try
    End Function

    ''' <summary>
    ''' Checking the box unlocks the STX2 lookup and its values. Unchecking it clears the values
    ''' first and then the lookup before locking both, so a re-enabled slot starts empty.
    ''' BTN_OK_Click writes "-1" for this slot whenever the box is unchecked.
    ''' </summary>
    Private Sub CHK_Akoustika_STX2_CheckedChanged(sender As Object, e As EventArgs) Handles CHK_Akoustika_STX2.CheckedChanged
        Select Case CHK_Akoustika_STX2.Checked
            Case True
                GLUE_Akoustika_STX2.Properties.ReadOnly = False
                CHK_COMBO_Akoustika_STX2_Times.Properties.ReadOnly = False
            Case Else
                CHK_COMBO_Akoustika_STX2_Times.SetEditValue("")
                GLUE_Akoustika_STX2.Clear()
                GLUE_Akoustika_STX2.Properties.ReadOnly = True
                CHK_COMBO_Akoustika_STX2_Times.Properties.ReadOnly = True
        End Select
    End Sub

    ''' <summary>
    ''' Follows the same rule for slot STX3. While this slot is checked, BTN_OK_Click requires STX2
    ''' to be checked as well.
    ''' </summary>
    Private Sub CHK_Akoustika_STX3_CheckedChanged(sender As Object, e As EventArgs) Handles CHK_Akoustika_STX3.CheckedChanged
        Select Case CHK_Akoustika_STX3.Checked
            Case True
                GLUE_Akoustika_STX3.Properties.ReadOnly = False
                CHK_COMBO_Akoustika_STX3_Times.Properties.ReadOnly = False
            Case Else
                CHK_COMBO_Akoustika_STX3_Times.SetEditValue("")
                GLUE_Akoustika_STX3.Clear()
                GLUE_Akoustika_STX3.Properties.ReadOnly = True
                CHK_COMBO_Akoustika_STX3_Times.Properties.ReadOnly = True
        End Select
    End Sub

    ''' <summary>
    ''' Follows the same lock-and-clear rule for the first part characteristic.
    ''' GLUE_Ypoomades_Megafwnwn_EditValueChanged unchecks this box on every subgroup change.
    ''' </summary>
    Private Sub CHK_Megafwna_STX1_CheckedChanged(sender As Object, e As EventArgs) Handles CHK_Megafwna_STX1.CheckedChanged
        Select Case CHK_Megafwna_STX1.Checked
            Case True
                GLUE_Megafwna_STX1.Properties.ReadOnly = False
                CHK_COMBO_Megafwna_STX1_Times.Properties.ReadOnly = False
            Case Else
                CHK_COMBO_Megafwna_STX1_Times.SetEditValue("")
                GLUE_Megafwna_STX1.Clear()
                GLUE_Megafwna_STX1.Properties.ReadOnly = True
                CHK_COMBO_Megafwna_STX1_Times.Properties.ReadOnly = True
        End Select
    End Sub

    ''' <summary>
    ''' Follows the same lock-and-clear rule for the second part characteristic.
    ''' </summary>
    Private Sub CHK_Megafwna_STX2_CheckedChanged(sender As Object, e As EventArgs) Handles CHK_Megafwna_STX2.CheckedChanged
        Select Case CHK_Megafwna_STX2.Checked
            Case True
                GLUE_Megafwna_STX2.Properties.ReadOnly = False
                CHK_COMBO_Megafwna_STX2_Times.Properties.ReadOnly = False
            Case Else
                CHK_COMBO_Megafwna_STX2_Times.SetEditValue("")
                GLUE_Megafwna_STX2.Clear()
                GLUE_Megafwna_STX2.Properties.ReadOnly = True
                CHK_COMBO_Megafwna_STX2_Times.Properties.ReadOnly = True
        End Select
    End Sub

    ''' <summary>
    ''' Clears STX2 and STX3 first because their choices came from the lists of the previous
    ''' subgroups. GLUE_Akoustika_STX1 keeps its settings value. When Fr_Check_Erros fails, all
    ''' three lookups keep their old data sources.
    ''' </summary>
    Private Sub CHK_COMBO_Ypoomades_Akoustikwn_EditValueChanged(sender As Object, e As EventArgs) Handles CHK_COMBO_Ypoomades_Akoustikwn.EditValueChanged
        Try
            GLUE_Akoustika_STX2.EditValue = Nothing
            GLUE_Akoustika_STX3.EditValue = Nothing

            If CHK_COMBO_Ypoomades_Akoustikwn.EditValue Is Nothing OrElse CHK_COMBO_Ypoomades_Akoustikwn.EditValue.ToString = "" Then Exit Sub

            If Fr_Check_Erros() = True Then
                If TMP_DataSet.Tables.Contains("Akoustika_STX") Then
                    TMP_DataSet.Tables.Remove("Akoustika_STX")
                End If

                ' All three lookups share the single Akoustika_STX table, so they always offer the
                ' same characteristics. Duplicate picks are caught only in BTN_OK_Click.
                TMP_DataSet.Tables.Add(Fr_Search_List_STX(Akoustika_Kwd_Omadas_STX, "Akoustika_STX"))

                ' Define some GUI Properties.
                With GLUE_Akoustika_STX1.Properties
                    .DisplayMember = "Περιγραφή"
                    .ValueMember = "ΜΚ"
                    .DataSource = TMP_DataSet.Tables("Akoustika_STX")
                    .PopulateViewColumns()      ' This will populate all columns from the DataSource Table in the popup grid.
                    ' You can control in more detail which columns will appear using the Populate View Column Editor.
                    .View.Columns.Item("ΜΚ").Width = 80
                    .View.Columns.Item("Περιγραφή").Width = 260
                End With

                ' Define some GUI Properties.
                With GLUE_Akoustika_STX2.Properties
                    .DisplayMember = "Περιγραφή"
                    .ValueMember = "ΜΚ"
                    .DataSource = TMP_DataSet.Tables("Akoustika_STX")
                    .PopulateViewColumns()      ' This will populate all columns from the DataSource Table in the popup grid.
                    ' You can control in more detail which columns will appear using the Populate View Column Editor.
                    .View.Columns.Item("ΜΚ").Width = 80
                    .View.Columns.Item("Περιγραφή").Width = 260
                End With

                ' Define some GUI Properties.
                With GLUE_Akoustika_STX3.Properties
                    .DisplayMember = "Περιγραφή"
                    .ValueMember = "ΜΚ"
                    .DataSource = TMP_DataSet.Tables("Akoustika_STX")
                    .PopulateViewColumns()      ' This will populate all columns from the DataSource Table in the popup grid.
                    ' You can control in more detail which columns will appear using the Populate View Column Editor.
                    .View.Columns.Item("ΜΚ").Width = 80
                    .View.Columns.Item("Περιγραφή").Width = 260
                End With
            End If
        Catch ex As Exception
            XtraMessageBox.Show("Μη Αναμενόμενο Σφάλμα (CHK_COMBO_Ypoomades_Akoustikwn_EditValueChanged): " & vbNewLine & ex.Message, "Μήνυμα Σφάλματος", MessageBoxButtons.OK, MessageBoxIcon.Warning)
        End Try
    End Sub

    ''' <summary>
    ''' Unchecking both part boxes first runs their CheckedChanged handlers, which clear and lock
    ''' the old picks before the lists are rebuilt.
    ''' </summary>
    Private Sub GLUE_Ypoomades_Megafwnwn_EditValueChanged(sender As Object, e As EventArgs) Handles GLUE_Ypoomades_Megafwnwn.EditValueChanged
        Try
            CHK_Megafwna_STX1.Checked = False
            CHK_Megafwna_STX2.Checked = False

            If GLUE_Ypoomades_Megafwnwn.EditValue Is Nothing OrElse GLUE_Ypoomades_Megafwnwn.EditValue.ToString = "" Then Exit Sub

            ' Reads the p01 group of the chosen subgroup, so that Fr_Search_Kwd_Omadas_STX
            ' receives a single group and a single subgroup.
            Dim ky As String = RETURN_SINGLE_VALUE("SELECT p01 FROM [PEG_DB].i22 WHERE nr01 = '" & GLUE_Ypoomades_Megafwnwn.EditValue.ToString & "'")

            If TMP_DataSet.Tables.Contains("Megafwna_Kwd_Omadas_STX") Then
                TMP_DataSet.Tables.Remove("Megafwna_Kwd_Omadas_STX")
            End If

            TMP_DataSet.Tables.Add(Fr_Search_Kwd_Omadas_STX(ky, GLUE_Ypoomades_Megafwnwn.EditValue.ToString, "Megafwna_Kwd_Omadas_STX"))

            If TMP_DataSet.Tables.Contains("Megafwna_STX") Then
                TMP_DataSet.Tables.Remove("Megafwna_STX")
            End If

            ' Only exactly one matching characteristic group enables the part boxes. With zero or
            ' several rows, both boxes are disabled and the lookups keep their previous data
            ' source.
            If TMP_DataSet.Tables("Megafwna_Kwd_Omadas_STX").Rows.Count = 1 Then
                Dim Megafwna_Kwd_Omadas_STX_Values As String = TMP_DataSet.Tables("Megafwna_Kwd_Omadas_STX").Rows(0)("ΜΚ").ToString

                TMP_DataSet.Tables.Add(Fr_Search_List_STX(Megafwna_Kwd_Omadas_STX_Values, "Megafwna_STX"))

                ' Define some GUI Properties.
                With GLUE_Megafwna_STX1.Properties
                    .DisplayMember = "Περιγραφή"
                    .ValueMember = "ΜΚ"
                    .DataSource = TMP_DataSet.Tables("Megafwna_STX")
                    .PopulateViewColumns()      ' This will populate all columns from the DataSource Table in the popup grid.
                    ' You can control in more detail which columns will appear using the Populate View Column Editor.
                    .View.Columns.Item("ΜΚ").Width = 70
                    .View.Columns.Item("Περιγραφή").Width = 260
                End With

                ' Define some GUI Properties.
                With GLUE_Megafwna_STX2.Properties
                    .DisplayMember = "Περιγραφή"
                    .ValueMember = "ΜΚ"
                    .DataSource = TMP_DataSet.Tables("Megafwna_STX")
                    .PopulateViewColumns()      ' This will populate all columns from the DataSource Table in the popup grid.
                    ' You can control in more detail which columns will appear using the Populate View Column Editor.
                    .View.Columns.Item("ΜΚ").Width = 60
                    .View.Columns.Item("Περιγραφή").Width = 260
                End With

                CHK_Megafwna_STX1.Enabled = True
                CHK_Megafwna_STX2.Enabled = True
            Else
                CHK_Megafwna_STX1.Enabled = False
                CHK_Megafwna_STX2.Enabled = False
            End If
        Catch ex As Exception
            XtraMessageBox.Show("Μη Αναμενόμενο Σφάλμα (GLUE_Ypoomades_Megafwnwn_EditValueChanged): " & vbNewLine & ex.Message, "Μήνυμα Σφάλματος", MessageBoxButtons.OK, MessageBoxIcon.Warning)
        End Try
    End Sub

    ''' <summary>
    ''' Rebuilds the value list for the chosen characteristic each time the pick changes. When the
    ''' lookup is cleared to Nothing, the handler exits and the old value list stays bound.
    ''' </summary>
    Private Sub GLUE_Akoustika_STX1_EditValueChanged(sender As Object, e As EventArgs) Handles GLUE_Akoustika_STX1.EditValueChanged
        Try
            If GLUE_Akoustika_STX1.EditValue Is Nothing Then Exit Sub

            If TMP_DataSet.Tables.Contains("Akoustika_STX1_Times") Then
                TMP_DataSet.Tables.Remove("Akoustika_STX1_Times")
            End If

            TMP_DataSet.Tables.Add(Fr_Search_Pithanes_Times_STX(GLUE_Akoustika_STX1.EditValue.ToString, "Akoustika_STX1_Times"))

            CHK_COMBO_Akoustika_STX1_Times.Properties.SelectAllItemCaption = "(Επιλογή Όλων)"
            CHK_COMBO_Akoustika_STX1_Times.Properties.DisplayMember = "Περιγραφή"
            CHK_COMBO_Akoustika_STX1_Times.Properties.ValueMember = "Κωδικός"
            CHK_COMBO_Akoustika_STX1_Times.Properties.DataSource = TMP_DataSet.Tables("Akoustika_STX1_Times")
            CHK_COMBO_Akoustika_STX1_Times.Properties.GetItems()

        Catch ex As Exception
            XtraMessageBox.Show("Μη Αναμενόμενο Σφάλμα (GLUE_Akoustika_STX1_EditValueChanged): " & vbNewLine & ex.Message, "Μήνυμα Σφάλματος", MessageBoxButtons.OK, MessageBoxIcon.Warning)
        End Try
    End Sub

    ''' <summary>
    ''' Applies the same rebuild to slot STX2. Because of the Nothing guard, the clearing in
    ''' CHK_COMBO_Ypoomades_Akoustikwn_EditValueChanged does not reload anything here.
    ''' </summary>
    Private Sub GLUE_Akoustika_STX2_EditValueChanged(sender As Object, e As EventArgs) Handles GLUE_Akoustika_STX2.EditValueChanged
        Try
            If GLUE_Akoustika_STX2.EditValue Is Nothing Then Exit Sub

            If TMP_DataSet.Tables.Contains("Akoustika_STX2_Times") Then
                TMP_DataSet.Tables.Remove("Akoustika_STX2_Times")
            End If

            TMP_DataSet.Tables.Add(Fr_Search_Pithanes_Times_STX(GLUE_Akoustika_STX2.EditValue.ToString, "Akoustika_STX2_Times"))

            CHK_COMBO_Akoustika_STX2_Times.Properties.SelectAllItemCaption = "(Επιλογή Όλων)"
            CHK_COMBO_Akoustika_STX2_Times.Properties.DisplayMember = "Περιγραφή"
            CHK_COMBO_Akoustika_STX2_Times.Properties.ValueMember = "Κωδικός"
            CHK_COMBO_Akoustika_STX2_Times.Properties.DataSource = TMP_DataSet.Tables("Akoustika_STX2_Times")
            CHK_COMBO_Akoustika_STX2_Times.Properties.GetItems()

        Catch ex As Exception
            XtraMessageBox.Show("Μη Αναμενόμενο Σφάλμα (GLUE_Akoustika_STX2_EditValueChanged): " & vbNewLine & ex.Message, "Μήνυμα Σφάλματος", MessageBoxButtons.OK, MessageBoxIcon.Warning)
        End Try
    End Sub

    ''' <summary>
    ''' Applies the same rebuild to slot STX3, with the same early exit on Nothing.
    ''' </summary>
    Private Sub GLUE_Akoustika_STX3_EditValueChanged(sender As Object, e As EventArgs) Handles GLUE_Akoustika_STX3.EditValueChanged
        Try
            If GLUE_Akoustika_STX3.EditValue Is Nothing Then Exit Sub

            If TMP_DataSet.Tables.Contains("Akoustika_STX3_Times") Then
                TMP_DataSet.Tables.Remove("Akoustika_STX3_Times")
            End If

            TMP_DataSet.Tables.Add(Fr_Search_Pithanes_Times_STX(GLUE_Akoustika_STX3.EditValue.ToString, "Akoustika_STX3_Times"))

            CHK_COMBO_Akoustika_STX3_Times.Properties.SelectAllItemCaption = "(Επιλογή Όλων)"
            CHK_COMBO_Akoustika_STX3_Times.Properties.DisplayMember = "Περιγραφή"
            CHK_COMBO_Akoustika_STX3_Times.Properties.ValueMember = "Κωδικός"
            CHK_COMBO_Akoustika_STX3_Times.Properties.DataSource = TMP_DataSet.Tables("Akoustika_STX3_Times")
            CHK_COMBO_Akoustika_STX3_Times.Properties.GetItems()

        Catch ex As Exception
            XtraMessageBox.Show("Μη Αναμενόμενο Σφάλμα (GLUE_Akoustika_STX3_EditValueChanged): " & vbNewLine & ex.Message, "Μήνυμα Σφάλματος", MessageBoxButtons.OK, MessageBoxIcon.Warning)
        End Try
    End Sub

    ''' <summary>
    ''' Applies the same rebuild to the first part characteristic.
    ''' </summary>
    Private Sub GLUE_Megafwna_STX1_EditValueChanged(sender As Object, e As EventArgs) Handles GLUE_Megafwna_STX1.EditValueChanged
        Try
            If GLUE_Megafwna_STX1.EditValue Is Nothing Then Exit Sub

            If TMP_DataSet.Tables.Contains("Megafwna_STX1_Times") Then
                TMP_DataSet.Tables.Remove("Megafwna_STX1_Times")
            End If

            TMP_DataSet.Tables.Add(Fr_Search_Pithanes_Times_STX(GLUE_Megafwna_STX1.EditValue.ToString, "Megafwna_STX1_Times"))

            CHK_COMBO_Megafwna_STX1_Times.Properties.SelectAllItemCaption = "(Επιλογή Όλων)"
            CHK_COMBO_Megafwna_STX1_Times.Properties.DisplayMember = "Περιγραφή"
            CHK_COMBO_Megafwna_STX1_Times.Properties.ValueMember = "Κωδικός"
            CHK_COMBO_Megafwna_STX1_Times.Properties.DataSource = TMP_DataSet.Tables("Megafwna_STX1_Times")
            CHK_COMBO_Megafwna_STX1_Times.Properties.GetItems()

        Catch ex As Exception
            XtraMessageBox.Show("Μη Αναμενόμενο Σφάλμα (GLUE_Megafwna_STX1_EditValueChanged): " & vbNewLine & ex.Message, "Μήνυμα Σφάλματος", MessageBoxButtons.OK, MessageBoxIcon.Warning)
        End Try
    End Sub

    ''' <summary>
    ''' Applies the same rebuild to the second part characteristic.
    ''' </summary>
    Private Sub GLUE_Megafwna_STX2_EditValueChanged(sender As Object, e As EventArgs) Handles GLUE_Megafwna_STX2.EditValueChanged
        Try
            If GLUE_Megafwna_STX2.EditValue Is Nothing Then Exit Sub

            If TMP_DataSet.Tables.Contains("Megafwna_STX2_Times") Then
                TMP_DataSet.Tables.Remove("Megafwna_STX2_Times")
            End If

            TMP_DataSet.Tables.Add(Fr_Search_Pithanes_Times_STX(GLUE_Megafwna_STX2.EditValue.ToString, "Megafwna_STX2_Times"))

            CHK_COMBO_Megafwna_STX2_Times.Properties.SelectAllItemCaption = "(Επιλογή Όλων)"
            CHK_COMBO_Megafwna_STX2_Times.Properties.DisplayMember = "Περιγραφή"
            CHK_COMBO_Megafwna_STX2_Times.Properties.ValueMember = "Κωδικός"
            CHK_COMBO_Megafwna_STX2_Times.Properties.DataSource = TMP_DataSet.Tables("Megafwna_STX2_Times")
            CHK_COMBO_Megafwna_STX2_Times.Properties.GetItems()

        Catch ex As Exception
            XtraMessageBox.Show("Μη Αναμενόμενο Σφάλμα (GLUE_Megafwna_STX2_EditValueChanged): " & vbNewLine & ex.Message, "Μήνυμα Σφάλματος", MessageBoxButtons.OK, MessageBoxIcon.Warning)
        End Try
    End Sub

    ''' <summary>
    ''' Each check either shows a warning and exits, or lets the next check run. Nothing is written
    ''' unless every check passes. DialogResult is set only after the write succeeds.
    ''' </summary>
    Private Sub BTN_OK_Click(sender As Object, e As EventArgs) Handles BTN_OK.Click
        Try
            ' Akoustika STX2
            If CHK_Akoustika_STX3.Checked = True And CHK_Akoustika_STX2.Checked = False Then
                XtraMessageBox.Show("[Προσδιορισμός Ακουστικών] Έχετε ενεργοποιήσει το Τεχνικό Χακακτηριστικό #3# χωρίς να ορίσετε Τιμές στο Τεχνικό Χακακτηριστικό #2#.", "Μήνυμα Σφάλματος", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                Exit Sub
            End If

            If CHK_Akoustika_STX2.Checked AndAlso (CHK_COMBO_Akoustika_STX2_Times.EditValue Is Nothing OrElse CHK_COMBO_Akoustika_STX2_Times.EditValue.ToString = "") Then
                XtraMessageBox.Show("[Προσδιορισμός Ακουστικών] Έχετε ενεργοποιήσει το Τεχνικό Χακακτηριστικό #2# χωρίς να ορίσετε Τιμές.", "Μήνυμα Σφάλματος", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                Exit Sub
            End If

            If CHK_Akoustika_STX3.Checked AndAlso (CHK_COMBO_Akoustika_STX3_Times.EditValue Is Nothing OrElse CHK_COMBO_Akoustika_STX3_Times.EditValue.ToString = "") Then
                XtraMessageBox.Show("[Προσδιορισμός Ακουστικών] Έχετε ενεργοποιήσει το Τεχνικό Χακακτηριστικό #3# χωρίς να ορίσετε Τιμές.", "Μήνυμα Σφάλματος", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                Exit Sub
            End If

            If (CHK_Akoustika_STX2.Checked AndAlso (GLUE_Akoustika_STX2.EditValue Is Nothing OrElse GLUE_Akoustika_STX2.EditValue.ToString = "")) OrElse
                (CHK_Akoustika_STX3.Checked AndAlso (GLUE_Akoustika_STX3.EditValue Is Nothing OrElse GLUE_Akoustika_STX3.EditValue.ToString = "")) Then
                XtraMessageBox.Show("[Προσδιορισμός Ακουστικών] Έχετε ενεργοποιήσει Τεχνικό Χαρακτηριστικό χωρίς να το ορίσετε.", "Μήνυμα Σφάλματος", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                Exit Sub
            End If

            ' GLUE_Akoustika_STX1 is expected to hold the value set by Fr_Load_Defaults. The first
            ' characteristic must differ from STX2 and STX3, and STX2 must differ from STX3. These
            ' checks test EditValue, not the check boxes.
            If GLUE_Akoustika_STX2.EditValue IsNot Nothing AndAlso GLUE_Akoustika_STX1.EditValue.ToString = GLUE_Akoustika_STX2.EditValue.ToString Then
                XtraMessageBox.Show("[Προσδιορισμός Ακουστικών] Έχετε ορίσει πολλαπλές φορές το ίδιο Τεχνικό Χαρακτηριστικό", "Μήνυμα Σφάλματος", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                Exit Sub
            End If

            If GLUE_Akoustika_STX3.EditValue IsNot Nothing AndAlso GLUE_Akoustika_STX1.EditValue.ToString = GLUE_Akoustika_STX3.EditValue.ToString Then
                XtraMessageBox.Show("[Προσδιορισμός Ακουστικών] Έχετε ορίσει πολλαπλές φορές το ίδιο Τεχνικό Χαρακτηριστικό", "Μήνυμα Σφάλματος", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                Exit Sub
            End If

            If GLUE_Akoustika_STX2.EditValue IsNot Nothing AndAlso GLUE_Akoustika_STX3.EditValue IsNot Nothing AndAlso GLUE_Akoustika_STX2.EditValue.ToString = GLUE_Akoustika_STX3.EditValue.ToString Then
                XtraMessageBox.Show("[Προσδιορισμός Ακουστικών] Έχετε ορίσει πολλαπλές φορές το ίδιο Τεχνικό Χαρακτηριστικό", "Μήνυμα Σφάλματος", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                Exit Sub
            End If

            ' Parts megafwna
            If GLUE_Ypoomades_Megafwnwn.EditValue Is Nothing OrElse GLUE_Ypoomades_Megafwnwn.EditValue.ToString = "" Then
                XtraMessageBox.Show("[Προσδιορισμός Part] Δεν έχετε ορίσει υποομάδα Part.", "Μήνυμα Σφάλματος", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                Exit Sub
            End If

            If CHK_Megafwna_STX1.Checked AndAlso (CHK_COMBO_Megafwna_STX1_Times.EditValue Is Nothing OrElse CHK_COMBO_Megafwna_STX1_Times.EditValue.ToString = "") Then
                XtraMessageBox.Show("[Προσδιορισμός Part] Έχετε ενεργοποιήσει το Τεχνικό Χακακτηριστικό #1# χωρίς να ορίσετε Τιμές.", "Μήνυμα Σφάλματος", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                Exit Sub
            End If

            If CHK_Megafwna_STX2.Checked AndAlso (CHK_COMBO_Megafwna_STX2_Times.EditValue Is Nothing OrElse CHK_COMBO_Megafwna_STX2_Times.EditValue.ToString = "") Then
                XtraMessageBox.Show("[Προσδιορισμός Part] Έχετε ενεργοποιήσει το Τεχνικό Χακακτηριστικό #2# χωρίς να ορίσετε Τιμές.", "Μήνυμα Σφάλματος", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                Exit Sub
            End If

            If (CHK_Megafwna_STX1.Checked AndAlso (GLUE_Megafwna_STX1.EditValue Is Nothing OrElse GLUE_Megafwna_STX1.EditValue.ToString = "")) OrElse
                (CHK_Megafwna_STX2.Checked AndAlso (GLUE_Megafwna_STX2.EditValue Is Nothing OrElse GLUE_Megafwna_STX2.EditValue.ToString = "")) Then
                XtraMessageBox.Show("[Προσδιορισμός Part] Έχετε ενεργοποιήσει Τεχνικό Χαρακτηριστικό χωρίς να το ορίσετε.", "Μήνυμα Σφάλματος", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                Exit Sub
            End If

            ' Only two checked part slots are compared, because an unchecked slot is stored as
            ' "-1".
            If CHK_Megafwna_STX1.Checked AndAlso CHK_Megafwna_STX2.Checked Then
                If GLUE_Megafwna_STX1.EditValue.ToString = GLUE_Megafwna_STX2.EditValue.ToString Then
                    XtraMessageBox.Show("[Προσδιορισμός Part] Έχετε ορίσει πολλαπλές φορές το ίδιο Τεχνικό Χαρακτηριστικό", "Μήνυμα Σφάλματος", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                    Exit Sub
                End If
            End If

            ' CRUD
            If Do_Edit Then
                ' Unchecked slots are stored as "-1", the same marker Load tests for. The ekptwsh
                ' values are formatted with F2 in US_Culture, so 12.5 becomes '12.50' rather than
                ' '12,50'. GET_REM_For_ERP_Update's text follows the trailing comma of the last
                ' assignment and comes before WHERE.
                DATABASE_UPDATE("UPDATE [DEM_DB].m1_akoustika_typoi_parts SET 
Type                       = '" & Settings_M1_Akoustika_Typoi_Parts.Type & "', 
Part_Name                  = '" & Settings_M1_Akoustika_Typoi_Parts.Part_Name & "', 
Akoustika_STX2             = '" & If(CHK_Akoustika_STX2.Checked, GLUE_Akoustika_STX2.EditValue.ToString, "-1") & "', 
Akoustika_STX2_Value       = '" & If(CHK_Akoustika_STX2.Checked, CHK_COMBO_Akoustika_STX2_Times.EditValue.ToString, "-1") & "', 
Akoustika_STX3             = '" & If(CHK_Akoustika_STX3.Checked, GLUE_Akoustika_STX3.EditValue.ToString, "-1") & "', 
Akoustika_STX3_Value       = '" & If(CHK_Akoustika_STX3.Checked, CHK_COMBO_Akoustika_STX3_Times.EditValue.ToString, "-1") & "', 
Part_Ypoomada              = '" & If(GLUE_Ypoomades_Megafwnwn.EditValue IsNot Nothing, GLUE_Ypoomades_Megafwnwn.EditValue.ToString, "-1") & "', 
Part_STX1                  = '" & If(CHK_Megafwna_STX1.Checked, GLUE_Megafwna_STX1.EditValue.ToString, "-1") & "', 
Part_STX1_Value            = '" & If(CHK_Megafwna_STX1.Checked, CHK_COMBO_Megafwna_STX1_Times.EditValue.ToString, "-1") & "', 
Part_STX2                  = '" & If(CHK_Megafwna_STX2.Checked, GLUE_Megafwna_STX2.EditValue.ToString, "-1") & "', 
Part_STX2_Value            = '" & If(CHK_Megafwna_STX2.Checked, CHK_COMBO_Megafwna_STX2_Times.EditValue.ToString, "-1") & "', 
ekptwsh_ergasthriou        = '" & CDec(Spin_Ekptwsh_Ergasthrio.EditValue).ToString("F2", US_Culture.NumberFormat) & "', 
ekptwsh_stock              = '" & CDec(Spin_Ekptwsh_Stock.EditValue).ToString("F2", US_Culture.NumberFormat) & "', 
" & GET_REM_For_ERP_Update() & "WHERE nr01 = '" & Do_Edit_ID & "'")
            Else
                ' The column list ends with six rem columns, and GET_REM_For_ERP_Insert supplies
                ' their values. The appended SELECT LAST_INSERT_ID() returns the new id, which is
                ' stored in Last_Inserted_ID.
                Dim SQL_Statement_insert As String = ("INSERT INTO [DEM_DB].m1_akoustika_typoi_parts
                        (Type, Part_Name, Akoustika_STX2, Akoustika_STX2_Value, Akoustika_STX3, Akoustika_STX3_Value,
                            Part_Ypoomada, Part_STX1, Part_STX1_Value, Part_STX2, Part_STX2_Value, ekptwsh_ergasthriou, ekptwsh_stock,
                            remdate, remtime, remuser, remfdate, remftime, remfuser) VALUES ( 
'" & Settings_M1_Akoustika_Typoi_Parts.Type & "', 
'" & Settings_M1_Akoustika_Typoi_Parts.Part_Name & "', 
'" & If(CHK_Akoustika_STX2.Checked, GLUE_Akoustika_STX2.EditValue.ToString, "-1") & "', 
'" & If(CHK_Akoustika_STX2.Checked, CHK_COMBO_Akoustika_STX2_Times.EditValue.ToString, "-1") & "', 
'" & If(CHK_Akoustika_STX3.Checked, GLUE_Akoustika_STX3.EditValue.ToString, "-1") & "', 
'" & If(CHK_Akoustika_STX3.Checked, CHK_COMBO_Akoustika_STX3_Times.EditValue.ToString, "-1") & "', 
'" & If(GLUE_Ypoomades_Megafwnwn.EditValue IsNot Nothing, GLUE_Ypoomades_Megafwnwn.EditValue.ToString, "-1") & "', 
'" & If(CHK_Megafwna_STX1.Checked, GLUE_Megafwna_STX1.EditValue.ToString, "-1") & "', 
'" & If(CHK_Megafwna_STX1.Checked, CHK_COMBO_Megafwna_STX1_Times.EditValue.ToString, "-1") & "', 
'" & If(CHK_Megafwna_STX2.Checked, GLUE_Megafwna_STX2.EditValue.ToString, "-1") & "', 
'" & If(CHK_Megafwna_STX2.Checked, CHK_COMBO_Megafwna_STX2_Times.EditValue.ToString, "-1") & "', 
'" & CDec(Spin_Ekptwsh_Ergasthrio.EditValue).ToString("F2", US_Culture.NumberFormat) & "', 
'" & CDec(Spin_Ekptwsh_Stock.EditValue).ToString("F2", US_Culture.NumberFormat) & "', 
" & GET_REM_For_ERP_Insert() & "); SELECT LAST_INSERT_ID();")

                Last_Inserted_ID = DATABASE_UPDATE_RETURN_LAST_ID(SQL_Statement_insert)
            End If

            ' When the form is shown with ShowDialog, setting DialogResult closes it and gives OK
            ' to the caller.
            Me.DialogResult = Windows.Forms.DialogResult.OK
        Catch ex As Exception
            XtraMessageBox.Show(Me, "Μη Αναμενόμενο Σφάλμα (BTN_OK_Click)." & vbNewLine & "Σφάλμα: " & ex.Message & " " & If(ex.InnerException IsNot Nothing, ex.InnerException.ToString(), ""), "Μήνυμα Σφάλματος", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

End Class
