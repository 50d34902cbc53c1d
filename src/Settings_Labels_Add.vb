Imports DevExpress.XtraEditors

''' <summary>
''' Adds a new label layout of type Label_Type_ID to [DEM_DB].m0_labels. The caller reads
''' TXT_Report_Name after an OK result and finds the new row by that name, so names are kept unique.
''' </summary>
Public Class Settings_Labels_Add

    ' The m0_labels_types code of the data table chosen in Settings_Labels.
    Public Label_Type_ID As String = ""

    Private Sub BTN_OK_Click(sender As Object, e As EventArgs) Handles BTN_OK.Click
        Try
            TXT_Report_Name.Text = TXT_Report_Name.Text.Trim
            If TXT_Report_Name.Text = "" Then
                XtraMessageBox.Show(Me, "Δεν έχετε συμπληρώσει το όνομα της μακέτας.", "Μήνυμα Σφάλματος", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                Exit Sub
            End If

            If RETURN_TABLE_PARAMS("SELECT nr01 FROM [DEM_DB].m0_labels WHERE Label_Name = @p0", "Labels", TXT_Report_Name.Text).Rows.Count > 0 Then
                XtraMessageBox.Show(Me, "Υπάρχει ήδη μακέτα με το όνομα [" & TXT_Report_Name.Text & "].", "Μήνυμα Σφάλματος", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                Exit Sub
            End If

            DATABASE_UPDATE_PARAMS("INSERT INTO [DEM_DB].m0_labels (Label_Name, Label_Type) VALUES (@p0, @p1)", TXT_Report_Name.Text, Label_Type_ID)

            ' Reached only when the insert did not throw; on an error the dialog stays open.
            DialogResult = DialogResult.OK
        Catch ex As Exception
            XtraMessageBox.Show(Me, "Μη Αναμενόμενο Σφάλμα (BTN_OK_Click)." & vbNewLine & "Σφάλμα: " & ex.Message & " " & If(ex.InnerException IsNot Nothing, ex.InnerException.ToString, ""), "Μήνυμα Σφάλματος", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

End Class
