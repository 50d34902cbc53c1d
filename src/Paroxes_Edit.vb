' Edits three text labels held in the row with nr01 = 1 of m0_ergazomenoi_misthos_paroxes. Load
' fills the three editors from that row and ticks each checkbox whose label is non-empty. The
' checkbox handlers enable an editor only while its box is ticked and clear the editor when the
' box is unticked. OK writes all three editors back to the same row, so an unticked slot is saved
' as an empty label and comes back unticked on the next load.
Imports DevExpress.XtraEditors
Public Class Paroxes_Edit

    Private Sub Paroxes_Edit_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Try
            ' ElementAtOrDefault(0) yields Nothing when no row has nr01 = 1, so the controls keep
            ' their designer state until OK creates the row.
            Dim r As DataRow = RETURN_TABLE("SELECT * FROM [DEM_DB].m0_ergazomenoi_misthos_paroxes WHERE nr01 = 1", "Paroxes").AsEnumerable().ElementAtOrDefault(0)

            If Not r Is Nothing Then
                TXT_Paroxh1.Text = r.Item("paroxh1").ToString
                TXT_Paroxh2.Text = r.Item("paroxh2").ToString
                TXT_Paroxh3.Text = r.Item("paroxh3").ToString

                ' Setting Checked raises the matching CheckedChanged handler when the value
                ' changes, and that handler enables or disables the editor.
                Chk_Paroxh1.Checked = (TXT_Paroxh1.Text <> "") 'Αν βρεθεί το "Λεκτικό παροχής" θέτει το CheckBox True
                Chk_Paroxh2.Checked = (TXT_Paroxh2.Text <> "") 'Αν βρεθεί το "Λεκτικό παροχής" θέτει το CheckBox True
                Chk_Paroxh3.Checked = (TXT_Paroxh3.Text <> "") 'Αν βρεθεί το "Λεκτικό παροχής" θέτει το CheckBox True
            End If
        Catch ex As Exception
            ' A failure while reading leaves the form open with whatever was filled so far.
            XtraMessageBox.Show(Me, "Μη Αναμενόμενο Σφάλμα (Paroxes_Edit_Load)." & vbNewLine & "Σφάλμα: " & ex.Message & " " & If(ex.InnerException Is Nothing, "", ex.InnerException.ToString), "Μήνυμα Σφάλματος", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

    Private Sub Chk_Paroxh1_CheckedChanged(sender As Object, e As EventArgs) Handles Chk_Paroxh1.CheckedChanged
        If Chk_Paroxh1.Checked = True Then
            TXT_Paroxh1.ReadOnly = False
            TXT_Paroxh1.Enabled = True
        Else
            TXT_Paroxh1.ReadOnly = True
            TXT_Paroxh1.Enabled = False
            ' Clearing the text here is what makes OK save an empty label for an unticked slot.
            TXT_Paroxh1.Text = ""
        End If
    End Sub

    Private Sub Chk_Paroxh2_CheckedChanged(sender As Object, e As EventArgs) Handles Chk_Paroxh2.CheckedChanged
        If Chk_Paroxh2.Checked = True Then
            TXT_Paroxh2.ReadOnly = False
            TXT_Paroxh2.Enabled = True
        Else
            TXT_Paroxh2.ReadOnly = True
            TXT_Paroxh2.Enabled = False
            TXT_Paroxh2.Text = ""
        End If
    End Sub

    Private Sub Chk_Paroxh3_CheckedChanged(sender As Object, e As EventArgs) Handles Chk_Paroxh3.CheckedChanged
        If Chk_Paroxh3.Checked = True Then
            TXT_Paroxh3.ReadOnly = False
            TXT_Paroxh3.Enabled = True
        Else
            TXT_Paroxh3.ReadOnly = True
            TXT_Paroxh3.Enabled = False
            TXT_Paroxh3.Text = ""
        End If
    End Sub

    Private Sub BTN_OK_Click(sender As Object, e As EventArgs) Handles BTN_OK.Click
        Try
            ' Writes all three labels to the same row that Load reads, creating it first when it is
            ' missing; the limit of 50 matches the editors' MaxLength.
            If RETURN_TABLE("SELECT * FROM [DEM_DB].m0_ergazomenoi_misthos_paroxes WHERE nr01 = 1", "Paroxes").Rows.Count = 0 Then
                DATABASE_UPDATE("INSERT INTO [DEM_DB].m0_ergazomenoi_misthos_paroxes (nr01) VALUES (1)")
            End If
            ' Each label passes through String_Limit with 50 and then EscapeSTR before being
            ' placed between single quotes. All three columns are overwritten together.
            DATABASE_UPDATE("UPDATE [DEM_DB].m0_ergazomenoi_misthos_paroxes SET " & vbCrLf &
                            "paroxh1       = '" & EscapeSTR(String_Limit(TXT_Paroxh1.Text, 50)) & "', " & vbCrLf &
                            "paroxh2       = '" & EscapeSTR(String_Limit(TXT_Paroxh2.Text, 50)) & "', " & vbCrLf &
                            "paroxh3       = '" & EscapeSTR(String_Limit(TXT_Paroxh3.Text, 50)) & "'" & vbCrLf &
                            "WHERE nr01 = '" & "1" & "'")

            ' This line is reached only when both database calls succeed. On an exception,
            ' DialogResult stays unset and the form stays open for a retry.
            Me.DialogResult = System.Windows.Forms.DialogResult.OK
        Catch ex As Exception
            XtraMessageBox.Show(Me, "Μη Αναμενόμενο Σφάλμα (BTN_OK_Click)." & vbNewLine & "Σφάλμα: " & ex.Message & " " & If(ex.InnerException Is Nothing, "", ex.InnerException.ToString), "Μήνυμα Σφάλματος", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

    Private Sub BTN_Cancel_Click(sender As Object, e As EventArgs) Handles BTN_Cancel.Click
        ' The form closes without writing anything to the database.
        Me.Close()
    End Sub

    Private Sub Paroxes_Edit_FormClosed(sender As Object, e As FormClosedEventArgs) Handles Me.FormClosed
        ' Once disposed, this instance cannot be shown again, so each use needs a new form.
        Me.Dispose()
    End Sub
End Class
