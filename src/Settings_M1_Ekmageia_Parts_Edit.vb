' Edits one row of [DEM_DB].m1_b2b_settings that stores a subgroup, two optional STX slots with
' their chosen values, and a discount. On load, the subgroup list is bound first. Then Do_Edit_ID
' is picked from Settings_M1_Akoustika_Typoi_Parts.Part_Name and Type, and the saved row is pushed
' into the editors. Their change handlers cascade: the subgroup fills both STX lookups, and each
' STX lookup fills its own checked value list. All lookup tables live in TMP_DataSet under fixed
' names and are replaced on each reload. BTN_OK validates the choices and writes them back, using
' -1 for unused slots.
Imports System.ComponentModel
Imports DevExpress.Data.Filtering.Helpers
Imports DevExpress.Spreadsheet.Functions
Imports DevExpress.Utils.Drawing.Helpers
Imports DevExpress.Utils.Extensions
Imports DevExpress.XtraCharts.Native
Imports DevExpress.XtraRichEdit.Import.Html
Imports System.Globalization
Imports DevExpress.XtraEditors
Imports DevExpress.XtraRichEdit.Model

Public Class Settings_M1_Ekmageia_Parts_Edit

    ''' <summary>
    ''' Used only when saving, so the discount is always written with a dot as the decimal
    ''' separator, whatever the machine's regional settings are.
    ''' </summary>
    Private ReadOnly US_Culture As CultureInfo = CultureInfo.CreateSpecificCulture("En-Us")
    ''' <summary>
    ''' Holds every lookup table of the form, keyed by name. Each reload removes the old table of
    ''' that name first, because adding a second table with the same name to a DataSet throws.
    ''' </summary>
    Private ReadOnly TMP_DataSet As New DataSet
    ''' <summary>
    ''' Value of nr01 that selects the settings row both read on load and updated on OK. Load
    ''' overwrites it for every Part_Name/Type pair it knows; for any other pair it keeps its
    ''' previous value.
    ''' </summary>
    Public Do_Edit_ID As Integer

    Private Sub Settings_M1_Ekmageia_Parts_Edit_Load(sender As Object, e As EventArgs) Handles MyBase.Load

        Try

            ' Runs before the saved row is applied, so the subgroup lookup already has a data
            ' source when its EditValue is set from id1.
            Fr_Load_Defaults()

            ' Each branch maps a part kind to a fixed settings row. For example, Part_Name
            ' "Μεγάφωνα" with Type "RIC Open" gives 16, and "Καλώδια" gives 18 whatever the Type
            ' is.
            Select Case Settings_M1_Akoustika_Typoi_Parts.Part_Name
                Case "Thin Tubes"
                    Me.Text = "Ρύθμιση συμβατών [Thin Tubes] για Εκμαγεία [" & Settings_M1_Akoustika_Typoi_Parts.Type & "]"
                    Me.LabelControl2.Text = "Υποομάδα Thin Tubes:"
                    Do_Edit_ID = 14
                Case "Μεγάφωνα"
                    Me.Text = "Ρύθμιση συμβατών [Μεγαφώνων] για Κελύφη [" & Settings_M1_Akoustika_Typoi_Parts.Type & "]"
                    Me.LabelControl2.Text = "Υποομάδα Μεγαφώνων:"
                    Select Case Settings_M1_Akoustika_Typoi_Parts.Type
                        Case "Custom"
                            Do_Edit_ID = 15
                        Case "RIC Open"
                            Do_Edit_ID = 16
                        Case "RIC Closed"
                            Do_Edit_ID = 17
                    End Select
                Case "Καλώδια"
                    Me.Text = "Ρύθμιση συμβατών [Καλωδίων] για Κελύφη [" & Settings_M1_Akoustika_Typoi_Parts.Type & "]"
                    Me.LabelControl2.Text = "Υποομάδα Καλωδίων:"
                    Do_Edit_ID = 18
            End Select

            ' Do_Edit_ID is an Integer, so concatenating it puts only digits into the query text.
            Dim TMP_Query As String = "SELECT id1, id2, id3, id4, id5, id6 FROM [DEM_DB].m1_b2b_settings WHERE nr01 = '" & Do_Edit_ID & "' LIMIT 1"

            If TMP_DataSet.Tables.Contains("Parts") Then
                TMP_DataSet.Tables.Remove("Parts")
            End If
            TMP_DataSet.Tables.Add(RETURN_TABLE(TMP_Query, "Parts"))

            ' With LIMIT 1 the table has zero or one row, so this branch is reached only when no
            ' row has nr01 equal to Do_Edit_ID. In that case the form closes through the Cancel
            ' handler.
            If TMP_DataSet.Tables("Parts").Rows.Count <> 1 Then
                XtraMessageBox.Show(Me, "Σφάλμα κατά την εύρεση δεδομένων. Βρέθηκαν περισσότερες από [1] εγγραφές.",
                                     "Μήνυμα Σφάλματος", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                BTN_Cancel.PerformClick()
                Exit Sub
            End If

            ' "-1" marks an unused field. Setting the subgroup fires its EditValueChanged handler,
            ' which unchecks both STX boxes and reloads their lookups, so this must happen before
            ' id2 and id4 are applied below.
            If TMP_DataSet.Tables("Parts").Rows(0)("id1").ToString <> "-1" Then GLUE_Ypoomades_Megafwnwn.EditValue = TMP_DataSet.Tables("Parts").Rows(0)("id1").ToString
            ' Order matters here. Checking the box makes the editors writable. Setting the STX
            ' value then fires its handler, which loads the value list, and only after that can
            ' SetEditValue select the stored id3 values.
            If TMP_DataSet.Tables("Parts").Rows(0)("id2").ToString <> "-1" Then
                CHK_Megafwna_STX1.Checked = True
                GLUE_Megafwna_STX1.EditValue = TMP_DataSet.Tables("Parts").Rows(0)("id2").ToString
                CHK_COMBO_Megafwna_STX1_Times.SetEditValue(TMP_DataSet.Tables("Parts").Rows(0)("id3").ToString)
            End If
            If TMP_DataSet.Tables("Parts").Rows(0)("id4").ToString <> "-1" Then
                CHK_Megafwna_STX2.Checked = True
                GLUE_Megafwna_STX2.EditValue = TMP_DataSet.Tables("Parts").Rows(0)("id4").ToString
                CHK_COMBO_Megafwna_STX2_Times.SetEditValue(TMP_DataSet.Tables("Parts").Rows(0)("id5").ToString)
            End If
            ' id6 has no -1 test; the column is expected to hold the discount saved as a
            ' two-decimal number by BTN_OK.
            Spin_Ekptwsh.Value = CType(TMP_DataSet.Tables("Parts").Rows(0)("id6"), Decimal)

        Catch ex As Exception
            XtraMessageBox.Show(Me, "Μη Αναμενόμενο Σφάλμα (Settings_M1_Akoustika_Typoi_Parts_Add_Edit_Load)." & vbCrLf &
                                "Σφάλμα: " & ex.Message & " " & If(ex.InnerException IsNot Nothing, ex.InnerException.ToString, ""),
                                "Μήνυμα Σφάλματος", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try

    End Sub

    Private Sub Fr_Load_Defaults()

        Try

            ' The Greek aliases become the DataTable column names. The DisplayMember, ValueMember
            ' and column settings below refer to them by exactly these strings.
            Dim TMP_Query As String = "SELECT
                    nr01            AS `Κωδικός Υποομάδας`,
                    p01             AS `Κωδικός Ομάδας`,
                    p00             AS `Περιγραφή`
                FROM [PEG_DB].i22
                ORDER BY p00"

            If TMP_DataSet.Tables.Contains("Ypoomades_Eidwn") Then
                TMP_DataSet.Tables.Remove("Ypoomades_Eidwn")
            End If
            TMP_DataSet.Tables.Add(RETURN_TABLE(TMP_Query, "Ypoomades_Eidwn"))

            GLUE_Ypoomades_Megafwnwn.Properties.DisplayMember = "Περιγραφή"
            GLUE_Ypoomades_Megafwnwn.Properties.ValueMember = "Κωδικός Υποομάδας"
            GLUE_Ypoomades_Megafwnwn.Properties.DataSource = TMP_DataSet.Tables("Ypoomades_Eidwn")
            GLUE_Ypoomades_Megafwnwn.Properties.PopulateViewColumns()

            GLUE_Ypoomades_Megafwnwn.Properties.View.Columns("Κωδικός Υποομάδας").Width = 40
            GLUE_Ypoomades_Megafwnwn.Properties.View.Columns("Περιγραφή").Width = 260
            ' The group code stays in the table but is hidden from the dropdown; only the subgroup
            ' code and description are shown.
            GLUE_Ypoomades_Megafwnwn.Properties.View.Columns("Κωδικός Ομάδας").Visible = False

        Catch ex As Exception
            XtraMessageBox.Show(Me, "Μη Αναμενόμενο Σφάλμα (Fr_Load_Defaults)." & vbCrLf &
                                "Σφάλμα: " & ex.Message & " " & If(ex.InnerException IsNot Nothing, ex.InnerException.ToString, ""),
                                "Μήνυμα Σφάλματος", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try

    End Sub

    ''' <summary>
    ''' Returns the i54 rows whose group and subgroup codes both match. The caller enables the STX
    ''' slots only when exactly one row comes back.
    ''' </summary>
    Private Function Fr_Search_Kwd_Omadas_STX(Kwd_Omadas As String, kwd_Ypoomads As String, Ret_TableName As String) As DataTable

        Try
            Return RETURN_TABLE("SELECT
					nr01	AS `ΜΚ`,
					p02		AS `Πέριγραφή`
                FROM [PEG_DB].i54
				WHERE p010 IN ('" & Sql_Text(Kwd_Omadas) & "')		/* = Κωδικός ομάδας ειδών */
				  AND p011 IN ('" & Sql_Text(kwd_Ypoomads) & "')    /* = Κωδικός Υποομάδας ειδών */", Ret_TableName)
        Catch ex As Exception
            XtraMessageBox.Show("Μη Αναμενόμενο Σφάλμα (Fr_Search_Kwd_Omadas_STX): " & vbCrLf & ex.Message, "Μήνυμα Σφάλματος", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            ' On failure this returns an empty table that still carries the requested name, so the
            ' caller's later lookup of TMP_DataSet.Tables(Ret_TableName) finds a table with zero
            ' rows.
            Return New DataTable(Ret_TableName)
        End Try

    End Function

    ''' <summary>
    ''' Lists the i60 values linked to one i53 entry, sorted by description. The WHERE on i53.p01
    ''' drops the rows the LEFT JOIN would leave unmatched, so only linked values are returned.
    ''' </summary>
    Private Function Fr_Search_Pithanes_Times_STX(Kwd_STX As String, Ret_TableName As String) As DataTable

        Try
            Return RETURN_TABLE("SELECT
					i60.nr01			AS `Κωδικός`,
					i60.p02				AS `Περιγραφή`
                FROM [PEG_DB].i60
				LEFT JOIN [PEG_DB].i53 ON i60.p01 = i53.p01
				WHERE i53.p01 = '" & Sql_Text(Kwd_STX) & "'                   /* Κωδικός Τεχνικού Χαρακτηριστικού */
				ORDER BY i60.p02", Ret_TableName)
        Catch ex As Exception
            XtraMessageBox.Show("Μη Αναμενόμενο Σφάλμα (Fr_Search_List_STX): " & vbCrLf & ex.Message, "Μήνυμα Σφάλματος", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            Return New DataTable
        End Try

    End Function

    ''' <summary>
    ''' Checking makes slot 1 editable. Unchecking first empties the selected values, then clears
    ''' the lookup, then locks both, so a disabled slot never keeps stale choices that BTN_OK would
    ''' test.
    ''' </summary>
    Private Sub CHK_Megafwna_STX1_CheckedChanged(sender As Object, e As EventArgs) Handles CHK_Megafwna_STX1.CheckedChanged

        Select Case CHK_Megafwna_STX1.Checked
            Case True
                GLUE_Megafwna_STX1.Properties.ReadOnly = False
                CHK_COMBO_Megafwna_STX1_Times.Properties.ReadOnly = False
            Case False
                CHK_COMBO_Megafwna_STX1_Times.SetEditValue("")
                GLUE_Megafwna_STX1.Clear()
                GLUE_Megafwna_STX1.Properties.ReadOnly = True
                CHK_COMBO_Megafwna_STX1_Times.Properties.ReadOnly = True
        End Select

    End Sub

    ''' <summary>
    ''' Same as slot 1, applied to the second STX slot.
    ''' </summary>
    Private Sub CHK_Megafwna_STX2_CheckedChanged(sender As Object, e As EventArgs) Handles CHK_Megafwna_STX2.CheckedChanged

        Select Case CHK_Megafwna_STX2.Checked
            Case True
                GLUE_Megafwna_STX2.Properties.ReadOnly = False
                CHK_COMBO_Megafwna_STX2_Times.Properties.ReadOnly = False
            Case False
                CHK_COMBO_Megafwna_STX2_Times.SetEditValue("")
                GLUE_Megafwna_STX2.Clear()
                GLUE_Megafwna_STX2.Properties.ReadOnly = True
                CHK_COMBO_Megafwna_STX2_Times.Properties.ReadOnly = True
        End Select

    End Sub

    Private Sub GLUE_Ypoomades_Megafwnwn_EditValueChanged(sender As Object, e As EventArgs) Handles GLUE_Ypoomades_Megafwnwn.EditValueChanged

        Try

            ' Unchecking both boxes runs their CheckedChanged handlers, which clear and lock the
            ' STX editors before their lookups are rebuilt for the new subgroup.
            CHK_Megafwna_STX1.Checked = False
            CHK_Megafwna_STX2.Checked = False

            If GLUE_Ypoomades_Megafwnwn.EditValue Is Nothing OrElse GLUE_Ypoomades_Megafwnwn.EditValue.ToString = "" Then Exit Sub

            ' Finds the group code (p01) of the selected subgroup, because the i54 search needs
            ' both the group and the subgroup code.
            Dim Kwd_Omadas_Ypoomadas_Megafwnwn As String = RETURN_SINGLE_VALUE("SELECT p01 FROM [PEG_DB].i22 WHERE nr01 = '" & Sql_Text(GLUE_Ypoomades_Megafwnwn.EditValue.ToString) & "'")

            If TMP_DataSet.Tables.Contains("Megafwna_Kwd_Omadas_STX") Then
                TMP_DataSet.Tables.Remove("Megafwna_Kwd_Omadas_STX")
            End If
            TMP_DataSet.Tables.Add(Fr_Search_Kwd_Omadas_STX(Kwd_Omadas_Ypoomadas_Megafwnwn, GLUE_Ypoomades_Megafwnwn.EditValue.ToString, "Megafwna_Kwd_Omadas_STX"))

            ' Exactly one i54 match is required; its ΜΚ selects the i53 entries through i55. With
            ' no match or several matches, both slot checkboxes are disabled.
            If TMP_DataSet.Tables("Megafwna_Kwd_Omadas_STX").Rows.Count = 1 Then

                Dim Megafwna_Stixeia As String = "SELECT
					    i53.nr01				AS `ΜΚ`,
				        i53.p02					AS `Περιγραφή`
                    FROM [PEG_DB].i53
				    LEFT JOIN [PEG_DB].i55 ON i53.p01 = i55.p02
				    WHERE i55.p01 = '" & Sql_Text(TMP_DataSet.Tables("Megafwna_Kwd_Omadas_STX").Rows(0)("ΜΚ").ToString) & "'"

                If TMP_DataSet.Tables.Contains("Megafwna_STX") Then
                    TMP_DataSet.Tables.Remove("Megafwna_STX")
                End If
                TMP_DataSet.Tables.Add(RETURN_TABLE(Megafwna_Stixeia, "Megafwna_STX"))

                GLUE_Megafwna_STX1.Properties.DisplayMember = "Περιγραφή"
                GLUE_Megafwna_STX1.Properties.ValueMember = "ΜΚ"
                ' Both STX lookups bind to the same Megafwna_STX table, so both offer the same
                ' choices. BTN_OK rejects the case where both checked slots pick the same one.
                GLUE_Megafwna_STX1.Properties.DataSource = TMP_DataSet.Tables("Megafwna_STX")
                GLUE_Megafwna_STX1.Properties.PopulateViewColumns()
                GLUE_Megafwna_STX1.Properties.View.Columns("ΜΚ").Width = 70
                GLUE_Megafwna_STX1.Properties.View.Columns("Περιγραφή").Width = 260

                GLUE_Megafwna_STX2.Properties.DisplayMember = "Περιγραφή"
                GLUE_Megafwna_STX2.Properties.ValueMember = "ΜΚ"
                GLUE_Megafwna_STX2.Properties.DataSource = TMP_DataSet.Tables("Megafwna_STX")
                GLUE_Megafwna_STX2.Properties.PopulateViewColumns()
                GLUE_Megafwna_STX2.Properties.View.Columns("ΜΚ").Width = 60
                GLUE_Megafwna_STX2.Properties.View.Columns("Περιγραφή").Width = 260

                CHK_Megafwna_STX1.Enabled = True
                CHK_Megafwna_STX2.Enabled = True

            Else
                CHK_Megafwna_STX1.Enabled = False
                CHK_Megafwna_STX2.Enabled = False
            End If

        Catch ex As Exception
            XtraMessageBox.Show("Μη Αναμενόμενο Σφάλμα (GLUE_Ypoomades_Megafwnwn_EditValueChanged): " & vbCrLf & ex.Message, "Μήνυμα Σφάλματος", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
        End Try

    End Sub

    Private Sub GLUE_Megafwna_STX1_EditValueChanged(sender As Object, e As EventArgs) Handles GLUE_Megafwna_STX1.EditValueChanged

        Try

            ' A cleared lookup leaves the current value list unchanged. Only a real selection
            ' rebuilds it.
            If GLUE_Megafwna_STX1.EditValue Is Nothing Then Exit Sub

            If TMP_DataSet.Tables.Contains("Megafwna_STX1_Times") Then
                TMP_DataSet.Tables.Remove("Megafwna_STX1_Times")
            End If

            ' Each slot has its own value table name, so reloading slot 1 never replaces the list
            ' bound to slot 2.
            TMP_DataSet.Tables.Add(Fr_Search_Pithanes_Times_STX(GLUE_Megafwna_STX1.EditValue.ToString, "Megafwna_STX1_Times"))

            CHK_COMBO_Megafwna_STX1_Times.Properties.SelectAllItemCaption = "(Επιλογή Όλων)"
            CHK_COMBO_Megafwna_STX1_Times.Properties.DisplayMember = "Περιγραφή"
            CHK_COMBO_Megafwna_STX1_Times.Properties.ValueMember = "Κωδικός"
            CHK_COMBO_Megafwna_STX1_Times.Properties.DataSource = TMP_DataSet.Tables("Megafwna_STX1_Times")
            ' Builds the checked list items from the newly bound DataSource, so the items exist
            ' before any stored value is selected.
            CHK_COMBO_Megafwna_STX1_Times.Properties.GetItems()

        Catch ex As Exception
            XtraMessageBox.Show("Μη Αναμενόμενο Σφάλμα (GLUE_Megafwna_STX1_EditValueChanged): " & vbCrLf & ex.Message, "Μήνυμα Σφάλματος", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
        End Try

    End Sub

    Private Sub GLUE_Megafwna_STX2_EditValueChanged(sender As Object, e As EventArgs) Handles GLUE_Megafwna_STX2.EditValueChanged

        Try

            ' Same flow as slot 1, using the table name Megafwna_STX2_Times.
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
            XtraMessageBox.Show("Μη Αναμενόμενο Σφάλμα (GLUE_Megafwna_STX2_EditValueChanged): " & vbCrLf & ex.Message, "Μήνυμα Σφάλματος", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
        End Try


    End Sub

    Private Sub BTN_OK_Click(sender As Object, e As EventArgs) Handles BTN_OK.Click

        Try

            ' The checks run in order, and the first failure shows its message and leaves the form
            ' open: subgroup set, values chosen for each checked slot, a lookup chosen for each
            ' checked slot, and no STX picked twice.
            If GLUE_Ypoomades_Megafwnwn.EditValue Is Nothing OrElse GLUE_Ypoomades_Megafwnwn.EditValue.ToString = "" Then
                XtraMessageBox.Show("[Προσδιορισμός Part] Δεν έχετε ορίσει υποομάδα Part.", "Μήνυμα Σφάλματος", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                Exit Sub
            End If

            If CHK_Megafwna_STX1.Checked = True AndAlso (CHK_COMBO_Megafwna_STX1_Times.EditValue Is Nothing OrElse
                    CHK_COMBO_Megafwna_STX1_Times.EditValue.ToString = "") Then
                XtraMessageBox.Show("[Προσδιορισμός Part] Έχετε ενεργοποιήσει το Τεχνικό Χακακτηριστικό #1# χωρίς να ορίσετε Τιμές.", "Μήνυμα Σφάλματος", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                Exit Sub
            End If

            If CHK_Megafwna_STX2.Checked = True AndAlso (CHK_COMBO_Megafwna_STX2_Times.EditValue Is Nothing OrElse
                    CHK_COMBO_Megafwna_STX2_Times.EditValue.ToString = "") Then
                XtraMessageBox.Show("[Προσδιορισμός Part] Έχετε ενεργοποιήσει το Τεχνικό Χακακτηριστικό #2# χωρίς να ορίσετε Τιμές.", "Μήνυμα Σφάλματος", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                Exit Sub
            End If

            If (CHK_Megafwna_STX1.Checked = True AndAlso (GLUE_Megafwna_STX1.EditValue Is Nothing OrElse GLUE_Megafwna_STX1.EditValue.ToString = "")) OrElse
                (CHK_Megafwna_STX2.Checked = True AndAlso (GLUE_Megafwna_STX2.EditValue Is Nothing OrElse GLUE_Megafwna_STX2.EditValue.ToString = "")) Then
                XtraMessageBox.Show("[Προσδιορισμός Part] Έχετε ενεργοποιήσει Τεχνικό Χαρακτηριστικό χωρίς να το ορίσετε.", "Μήνυμα Σφάλματος", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                Exit Sub
            End If

            ' Reaching this line means both checked lookups hold non-empty values, so calling
            ' ToString on their EditValue here cannot hit Nothing.
            If CHK_Megafwna_STX1.Checked = True AndAlso CHK_Megafwna_STX2.Checked = True AndAlso
                GLUE_Megafwna_STX1.EditValue.ToString = GLUE_Megafwna_STX2.EditValue.ToString Then
                XtraMessageBox.Show("[Προσδιορισμός Part] Έχετε ορίσει πολλαπλές φορές το ίδιο Τεχνικό Χαρακτηριστικό",
                                    "Μήνυμα Σφάλματος", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                Exit Sub
            End If

            ' Unchecked slots are written as "-1", which Load reads as unused. id3 and id5 store
            ' the checked combo's EditValue as one string. The discount uses F2 with en-US
            ' formatting, so 7.5 is stored as '7.50'.
            Dim TMP_Query As String = "UPDATE [DEM_DB].m1_b2b_settings SET 
id1 = '" & Sql_Text(If(GLUE_Ypoomades_Megafwnwn.EditValue IsNot Nothing, GLUE_Ypoomades_Megafwnwn.EditValue.ToString, "-1")) & "', 
id2 = '" & Sql_Text(If(CHK_Megafwna_STX1.Checked = True, GLUE_Megafwna_STX1.EditValue.ToString, "-1")) & "', 
id3 = '" & Sql_Text(If(CHK_Megafwna_STX1.Checked = True, CHK_COMBO_Megafwna_STX1_Times.EditValue.ToString, "-1")) & "', 
id4 = '" & Sql_Text(If(CHK_Megafwna_STX2.Checked = True, GLUE_Megafwna_STX2.EditValue.ToString, "-1")) & "', 
id5 = '" & Sql_Text(If(CHK_Megafwna_STX2.Checked = True, CHK_COMBO_Megafwna_STX2_Times.EditValue.ToString, "-1")) & "', 
id6 = '" & CType(Spin_Ekptwsh.EditValue, Decimal).ToString("F2", US_Culture.NumberFormat) & "' 
WHERE nr01 = '" & Do_Edit_ID & "'"

            DATABASE_UPDATE(TMP_Query)
            ' The form closes only after DATABASE_UPDATE returns. An exception there jumps to the
            ' handler below and leaves the form open.
            Me.Close()
        Catch ex As Exception
            XtraMessageBox.Show(Me, "Μη Αναμενόμενο Σφάλμα (BTN_OK_Click)." & vbCrLf &
                                "Σφάλμα: " & ex.Message & " " & If(ex.InnerException IsNot Nothing, ex.InnerException.ToString, ""),
                                "Μήνυμα Σφάλματος", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try

    End Sub

    ''' <summary>
    ''' Escapes a value with MySqlHelper.EscapeString before it is placed inside quotes in the SQL
    ''' text. Nothing is treated as an empty string.
    ''' </summary>
    Private Shared Function Sql_Text(Value As String) As String
        Return Global.MySql.Data.MySqlClient.MySqlHelper.EscapeString(If(Value, ""))
    End Function

    ''' <summary>
    ''' Also triggered by Load through PerformClick when the settings row is missing.
    ''' </summary>
    Private Sub BTN_Cancel_Click(sender As Object, e As EventArgs) Handles BTN_Cancel.Click

        Me.Close()

    End Sub

    Private Sub Settings_M1_Ekmageia_Parts_Edit_FormClosing(sender As Object, e As FormClosingEventArgs) Handles MyBase.FormClosing
        ' Disposing on close means the same instance cannot be shown again, so each edit needs a
        ' new form instance.
        Me.Dispose()
    End Sub

End Class
