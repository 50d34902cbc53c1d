' Settings form for PDF printing where the user picks two folders, one for new PDF files and one
' for processed PDF files. Both buttons share XtraFolderBrowserDialog1 and write the chosen folder
' into their own text editor. Any exception is reported in a message box and the handler then
' returns.
Imports DevExpress.XtraEditors

Partial Public Class Settings_PDF_Print
    Inherits DevExpress.XtraEditors.XtraForm


    Private Sub Settings_PDF_Print_Load(sender As Object, e As EventArgs)

    End Sub


    ''' <summary>
    ''' Each click resets Title and SelectedPath, so the shared dialog never carries over settings
    ''' from the other button.
    ''' </summary>
    Private Sub BTN_Select_Path_For_New_Files_Click(sender As Object, e As EventArgs) Handles BTN_Select_Path_For_New_Files.Click
        Try

            '-------------------------------------------------------------------------------------
            XtraFolderBrowserDialog1.Title = "Επιλογή Φακέλου Νέων Αρχείων PDF"
            XtraFolderBrowserDialog1.UseParentFormIcon = True
            ' Seeds the dialog with the folder already in the text box so browsing starts there;
            ' an empty box leaves SelectedPath empty.
            XtraFolderBrowserDialog1.SelectedPath = If(TXT_Path_PDF_New.Text = "", "", TXT_Path_PDF_New.Text)
            ' Cancelling leaves the text box as it was; only OK writes the folder, through
            ' EditValue.
            If XtraFolderBrowserDialog1.ShowDialog() = DialogResult.OK Then TXT_Path_PDF_New.EditValue = XtraFolderBrowserDialog1.SelectedPath


            '-------------------------------------------------------------------------------------
        Catch ex As Exception
            ' The message names the handler, then adds the exception message and, when present,
            ' the full inner exception text.
            XtraMessageBox.Show("Μη Αναμενόμενο Σφάλμα (BTN_Select_Path_For_New_Files_Click)." & vbNewLine & "Σφάλμα: " & ex.Message & " " & If(ex.InnerException IsNot Nothing, ex.InnerException.ToString, ""), "Μήνυμα Σφάλματος", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Exit Sub
        End Try
    End Sub


    ''' <summary>
    ''' Same flow as the new-files handler, but reads and writes TXT_Path_PDF_Existed.
    ''' </summary>
    Private Sub BTN_Select_Path_For_Existed_Files_Click(sender As Object, e As EventArgs) Handles BTN_Select_Path_For_Existed_Files.Click
        Try

            '-------------------------------------------------------------------------------------
            XtraFolderBrowserDialog1.Title = "Επιλογή Φακέλου Επεξεργασμένων Αρχείων PDF"
            XtraFolderBrowserDialog1.UseParentFormIcon = True
            XtraFolderBrowserDialog1.SelectedPath = If(TXT_Path_PDF_Existed.Text = "", "", TXT_Path_PDF_Existed.Text)
            If XtraFolderBrowserDialog1.ShowDialog() = DialogResult.OK Then TXT_Path_PDF_Existed.EditValue = XtraFolderBrowserDialog1.SelectedPath


            '-------------------------------------------------------------------------------------
        Catch ex As Exception
            XtraMessageBox.Show("Μη Αναμενόμενο Σφάλμα (BTN_Select_Path_For_Existed_Files_Click)." & vbNewLine & "Σφάλμα: " & ex.Message & " " & If(ex.InnerException IsNot Nothing, ex.InnerException.ToString, ""), "Μήνυμα Σφάλματος", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Exit Sub
        End Try
    End Sub

End Class
