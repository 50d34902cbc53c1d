' Prepares the renewal form when it opens. On load it applies defaults and sets up the main list,
' then either fills the fields from one stored renewal record (edit mode) or seeds a new entry
' from values already on the form. Once the form is visible, the Shown handler runs the form's
' query. Any error during loading shows a message and cancels the form through its Cancel button.
Imports DevExpress.Utils.Drawing
Imports DevExpress.Utils.Menu
Imports DevExpress.XtraEditors
Imports DevExpress.XtraEditors.Controls
Imports DevExpress.XtraEditors.Mask
Imports DevExpress.XtraEditors.TextEditController.NumericController
Imports DevExpress.XtraExport.Helpers
Imports DevExpress.XtraGrid
Imports DevExpress.XtraGrid.Views.Base
Imports DevExpress.XtraGrid.Views.BandedGrid
Imports DevExpress.XtraGrid.Views.BandedGrid.ViewInfo

Partial Public Class Syndromes_Ananewsh
    Inherits DevExpress.XtraEditors.XtraForm

    Private Sub Syndromes_Ananewsh_Load(sender As Object, e As EventArgs) Handles MyBase.Load

        ' Because this is True, the Case below matches only when Do_Edit is True, so that branch
        ' is edit mode.
        Dim Force_Exit As Boolean = True

        Try
            Call Fr_Load_Defaults()                 'Φόρτωση των προκαθορισμένων τιμών

            ' Defaults and the list are set up before the branch, so the values loaded from the
            ' record are written last.
            Call Fr_Arxikopoihsh_View_Main()        'Αρχικοποίηση της κύριας λίστας



            Select Case Do_Edit
                ' The renewal type cannot change while editing.
                Case Force_Exit

                    ''Απενεργοποίηση των πεδίων μη επεξεργάσιμων πεδίων
                    Combo_Typos_Ananewshs.Enabled = False
                    ''ΕΝΑΛΛΑΚΤΙΚΟΣ ΚΩΔΙΚΑΣ ΕΠΕΞΕΡΓΑΣΙΑΣ!!
                    Dim Sql_Query As String = "SELECT
                            typos_ananewshs                         AS `Τύπος Ανανέωσης`,
                            Hm_Ananewshs                            AS `Ημερομηνία Ανανέωσης`,
                            Hm_Lhkshs                               AS `Ημερομηνία Λήξης`,
                            Posothta                                AS `Ποσότητα`,
                            Periodos_Num                            AS `Χρόνος Ανανέωσης`,
                            Periodos_Type                           AS `Περίοδος Ανανέωσης`,
                            CAST(Timh_Agoras AS DECIMAL(7,3))       AS `Τιμή Αγοράς`,
                            CAST(Timh_Pwlhshs AS DECIMAL(7,3))      AS `Τιμή Πώλησης`,
                            CAST(Synolo_Agoras AS DECIMAL(7,2))     AS `Σύνολο Αγοράς`,
                            CAST(Synolo_Pwlhshs AS DECIMAL(7,2))    AS `Σύνολο Πώλησης`,
                            sxolia                                  AS `Σχόλια`

                        FROM [DEM_DB].m0_syndromes_ananewseis
                        WHERE nr01 = '" & CStr(Do_Edit_ID) & "' "

                    ' DataSet.Tables.Add throws if a table with the same name already exists, so
                    ' any copy left from an earlier load is dropped first.
                    If TMP_DataSet.Tables.Contains("Ananewsh") Then
                        TMP_DataSet.Tables.Remove("Ananewsh")
                    End If

                    TMP_DataSet.Tables.Add(RETURN_TABLE(Sql_Query, "Ananewsh"))

                    ' Exactly one row is required. If the query finds none or several, the form is
                    ' cancelled instead of showing partial data.
                    If TMP_DataSet.Tables("Ananewsh").Rows.Count <> 1 Then
                        Call XtraMessageBox.Show("Σφάλμα κατά την εύρεση δεδομένων. Βρέθηκαν περισσότερες από [1] εγγραφές.", "Μήνυμα Σφάλματος", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)

                        Call BTN_Cancel.PerformClick()      'Ακύρωση και αποστασιοποίηση από την εντολή

                    Else

                        Me.Text = "Διαχείριση Κίνησης Ανανέωσης Συνδρομής [Κωδ. " & Do_Edit_ID.ToString & "]"
                        GROUP_Stoixeia_Ananewshs.Text += "   [Κωδ. " & Do_Edit_ID.ToString & "]"


                        ' CInt and CDate throw on a null column value. That exception goes to the
                        ' Catch block, which cancels the form.
                        Combo_Typos_Ananewshs.Text = TMP_DataSet.Tables("Ananewsh").Rows(0)("Τύπος Ανανέωσης").ToString

                        SPIN_Xronos_Periodou.Value = CInt(TMP_DataSet.Tables("Ananewsh").Rows(0)("Χρόνος Ανανέωσης"))
                        COMBO_Typos_Periodou.Text = TMP_DataSet.Tables("Ananewsh").Rows(0)("Περίοδος Ανανέωσης").ToString

                        DT_Lhkshs.DateTime = CDate(TMP_DataSet.Tables("Ananewsh").Rows(0)("Ημερομηνία Λήξης"))
                        DT_Enarkshs.DateTime = CDate(TMP_DataSet.Tables("Ananewsh").Rows(0)("Ημερομηνία Ανανέωσης"))

                        ' The purchase price source is set to free entry only when the checkbox is
                        ' unchecked. The selling price source is always set to free entry.
                        If CHK_Katakermatismos.Checked = False Then
                            Combo_Timh_Agoras_From.EditValue = "Ελεύθερη"
                        End If

                        SPIN_Timh_Agoras.EditValue = CDbl(TMP_DataSet.Tables("Ananewsh").Rows(0)("Τιμή Αγοράς"))
                        Combo_Timh_Pwlhshs_From.EditValue = "Ελεύθερη"
                        SPIN_Timh_Pwlhshs.EditValue = CDbl(TMP_DataSet.Tables("Ananewsh").Rows(0)("Τιμή Πώλησης"))

                        SPIN_Posothta.Value = CInt(TMP_DataSet.Tables("Ananewsh").Rows(0)("Ποσότητα"))

                        Memo_Sxolia_Ananewshs.Text = TMP_DataSet.Tables("Ananewsh").Rows(0)("Σχόλια").ToString

                    End If

                ' For a new entry, the period type and both prices are copied from fields the form
                ' already holds.
                Case False
                    Combo_Typos_Ananewshs.Text = "Ανανέωση"

                    COMBO_Typos_Periodou.Text = TXT_Typos_Periodou.Text

                    SPIN_Timh_Agoras.EditValue = Spin_Stoixeia_Tim_Agoras.EditValue
                    SPIN_Timh_Pwlhshs.EditValue = Spin_Stoixeia_Tim_Pwlhshs.EditValue
            End Select


            DT_Enarkshs.Focus()

        Catch ex As Exception
            Call XtraMessageBox.Show("Μη Αναμενόμενο Σφάλμα (Syndromes_Ananewsh_Load)." & vbCrLf &
                                     "Σφάλμα: " & ex.Message & " " & ex.InnerException?.ToString, "Μήνυμα Σφάλματος", MessageBoxButtons.OK, MessageBoxIcon.Hand)

            ' Whatever step failed, the form is closed through the same path as the user's Cancel.
            Call BTN_Cancel.PerformClick()      'Ακύρωση και αποστασιοποίηση από την εντολή
            Exit Sub
        End Try

    End Sub

    Private Sub Syndromes_Ananewsh_Shown(sender As Object, e As EventArgs) Handles Me.Shown

        Try

            ' Lets pending paint messages run so the form is fully drawn before the query starts.
            Application.DoEvents()  'Επαναφόρτωση του Interface (μη πλήρως διαθέσιμο το interface του user).

            ' This runs after Load has finished, so the query sees fields that are already filled
            ' in.
            Call Fr_Load_SQL_Query()

        Catch ex As Exception
            Call XtraMessageBox.Show("Μη Αναμενόμενο Σφάλμα (Syndromes_Shown)." & vbCrLf &
                              "Σφάλμα: " & ex.Message & " " & ex.InnerException?.ToString, "Μήνυμα Σφάλματος", MessageBoxButtons.OK, MessageBoxIcon.Hand)

        End Try

    End Sub

End Class
