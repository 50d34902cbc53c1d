' Form that looks up a 9-digit tax number through Taxis_Execute and, if the user agrees, copies
' the returned fields into its text boxes. On load it reads the settings through
' Taxis_Settings_Load and disables the check button when any of the first three entries is empty,
' so lookups run only after those are set. The click handler checks the input before calling
' Taxis_Execute, whose answer list carries an error title in element 0 (empty on success) and a
' message in element 1.
Imports DevExpress.XtraEditors

Public Class Taxis_Request_Form
    ''' <summary>
    ''' Holds the list returned by Taxis_Settings_Load; only entries 0 to 2 are checked here.
    ''' </summary>
    Dim Taxis_Settings As List(Of String) = New List(Of String)

    Private Sub Taxis_AFM_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Try
            Taxis_Settings = Taxis_Settings_Load()

            ' If the list has fewer than three entries, the indexing throws and the catch below
            ' reports it, leaving BTN_Check enabled.
            If Taxis_Settings(0).ToString = "" OrElse Taxis_Settings(1).ToString = "" OrElse Taxis_Settings(2).ToString = "" Then
                XtraMessageBox.Show("Δεν έχετε ρυθμίσει την υπηρεσία." & vbNewLine & "Για ρύθμιση επιλέξτε [Ρυθμίσεις] -> [Ρύθμιση Taxis]", "Μήνυμα Σφάλματος", MessageBoxButtons.OK, MessageBoxIcon.Error)
                BTN_Check.Enabled = False
            End If
        Catch ex As Exception
            XtraMessageBox.Show(Me, "Μη Αναμενόμενο Σφάλμα (Taxis_AFM_Load)." & vbNewLine & "Σφάλμα: " & ex.Message & " " & If(ex.InnerException IsNot Nothing, ex.InnerException.ToString(), ""), "Μήνυμα Σφάλματος", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Exit Sub
        End Try
    End Sub

    Private Sub BTN_Check_Click(sender As Object, e As EventArgs) Handles BTN_Check.Click
        'Έλεγχος αν είναι κενό
        If TXT_Request_AFM.Text = "" Then
            XtraMessageBox.Show(Me, "Συμπληρώστε Α.Φ.Μ. για την αναζήτηση στοιχείων στο TAXIS.", "Μήνυμα Σφάλματος", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Exit Sub
        End If

        'Έλεγχος αν είναι σωστό format Α.Φ.Μ
        If TXT_Request_AFM.Text.Length <> 9 OrElse Not IsNumeric(TXT_Request_AFM.Text) Then
            XtraMessageBox.Show(Me, "Οι χαρακτήρες που έχετε συμπληρώσει δεν αντιστοιχούν σε μορφή Α.Φ.Μ.", "Μήνυμα Σφάλματος", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Exit Sub
        End If

        Try
            ' Only the number is supplied; the remaining arguments are passed as False and empty
            ' strings.
            Dim Taxis_Answer As List(Of String) = Taxis_Execute(TXT_Request_AFM.Text, False, "", "", "", "", "")
            ' On success, elements 2 to 16 are read by position, so a shorter answer throws and
            ' ends up in the catch.
            If Taxis_Answer(0).ToString = "" Then
                'Αποτέλεσμα OK από ΑΑΔΕ, ερώτηση για να γίνει εισαγωγή των στοιχείων
                If XtraMessageBox.Show(Taxis_Answer(1).ToString & vbNewLine & vbNewLine & "Θέλετε να γίνει εισαγωγή των στοιχείων ?", "Μήνυμα Επιβεβαίωσης", MessageBoxButtons.YesNo, MessageBoxIcon.Question) = DialogResult.Yes Then
                    ' The mapping is by index and not in field order, e.g. index 5 goes to the
                    ' deactivation flag and index 2 to TXT_AFM.
                    txt_deactivation_flag.Text = Taxis_Answer(5).ToString
                    TXT_deactivation_flag_descr.Text = Taxis_Answer(6).ToString
                    TXT_AFM.Text = Taxis_Answer(2).ToString
                    TXT_Kwd_DOY.Text = Taxis_Answer(3).ToString
                    TXT_DOY.Text = Taxis_Answer(4).ToString
                    TXT_firm_flag_descr.Text = Taxis_Answer(7).ToString
                    TXT_Epwnymia.Text = Taxis_Answer(8).ToString
                    TXT_postal_area_description.Text = Taxis_Answer(12).ToString
                    TXT_postal_zip_code.Text = Taxis_Answer(11).ToString
                    TXT_postal_address.Text = Taxis_Answer(9).ToString
                    TXT_postal_address_no.Text = Taxis_Answer(10).ToString
                    TXT_regist_date.Text = Taxis_Answer(13).ToString
                    TXT_KAD_Code.Text = Taxis_Answer(14).ToString
                    TXT_KAD_Text.Text = Taxis_Answer(15).ToString
                    MemoEdit1.Text = Taxis_Answer(16).ToString
                End If
            Else
                ' Element 0 is shown as the title line, and element 1 as the error detail.
                XtraMessageBox.Show(Me, Taxis_Answer(0).ToString & vbNewLine & "Σφάλμα: " & Taxis_Answer(1).ToString, "Μήνυμα Σφάλματος", MessageBoxButtons.OK, MessageBoxIcon.Error)
                Exit Sub
            End If
        Catch ex As Exception
            XtraMessageBox.Show(Me, "Μη Αναμενόμενο Σφάλμα (BTN_Check_Taxis_Click)." & vbNewLine & "Σφάλμα: " & ex.Message & " " & If(ex.InnerException IsNot Nothing, ex.InnerException.ToString(), ""), "Μήνυμα Σφάλματος", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

    Private Sub BTN_Cancel_Click(sender As Object, e As EventArgs) Handles BTN_Cancel.Click
        Me.Close()
    End Sub

    Private Sub Taxis_AFM_FormClosing(sender As Object, e As FormClosingEventArgs) Handles MyBase.FormClosing
        ' Disposing on close means this instance can't be shown again, so each lookup needs a new
        ' form.
        Me.Dispose()
    End Sub
End Class
