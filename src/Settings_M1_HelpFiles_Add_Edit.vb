Imports System.IO
Imports DevExpress.XtraEditors

''' <summary>
''' Adds or edits one B2B help file of [DEM_DB].m1_b2b_helpfiles: its description and the document,
''' written in RichEditControl1 and stored as DOCX bytes in the helpfile column. The caller sets
''' Do_Edit and Do_Edit_ID before ShowDialog; after a save the dialog closes with OK, and after an
''' insert Last_Inserted_ID holds the new code.
''' </summary>
Partial Public Class Settings_M1_HelpFiles_Add_Edit

    Public Do_Edit As Boolean
    Public Do_Edit_ID As Integer
    Public Last_Inserted_ID As Integer = 0

    Private Sub Settings_M1_HelpFiles_Add_Edit_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Try
            If Do_Edit Then
                Dim Help_File As DataTable = RETURN_TABLE_PARAMS("SELECT
                        perigrafh,
                        helpfile
                    FROM [DEM_DB].m1_b2b_helpfiles
                    WHERE nr01 = @p0", "Help_File", Do_Edit_ID)

                ' Anything other than exactly one row closes the dialog as cancelled.
                If Help_File.Rows.Count <> 1 Then
                    XtraMessageBox.Show(Me, "Σφάλμα κατά την εύρεση δεδομένων. Βρέθηκαν " & Help_File.Rows.Count & " εγγραφές αντί για [1].", "Μήνυμα Σφάλματος", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                    BTN_Cancel.PerformClick()
                    Exit Sub
                End If

                Me.Text = "Επεξεργασία Αρχείου Βοήθειας [" & Do_Edit_ID.ToString & "]"
                TXT_Perigrafh.Text = Help_File.Rows(0)("perigrafh").ToString
                If Not IsDBNull(Help_File.Rows(0)("helpfile")) Then
                    RichEditControl1.LoadDocument(CType(Help_File.Rows(0)("helpfile"), Byte()), DevExpress.XtraRichEdit.DocumentFormat.OpenXml)
                End If
            End If
        Catch ex As Exception
            XtraMessageBox.Show(Me, "Μη Αναμενόμενο Σφάλμα (Settings_M1_HelpFiles_Add_Edit_Load)." & vbNewLine & "Σφάλμα: " & ex.Message & " " & If(ex.InnerException IsNot Nothing, ex.InnerException.ToString, ""), "Μήνυμα Σφάλματος", MessageBoxButtons.OK, MessageBoxIcon.Error)
            BTN_Cancel.PerformClick()
        End Try
    End Sub

    Private Sub BTN_OK_Click(sender As Object, e As EventArgs) Handles BTN_OK.Click
        Try
            If TXT_Perigrafh.Text.Trim = "" Then
                XtraMessageBox.Show(Me, "Δεν έχετε συμπληρώσει την περιγραφή.", "Μήνυμα Σφάλματος", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                Exit Sub
            End If

            Dim Doc_Bytes As Byte()
            Using Doc_Stream As New MemoryStream
                RichEditControl1.SaveDocument(Doc_Stream, DevExpress.XtraRichEdit.DocumentFormat.OpenXml)
                Doc_Bytes = Doc_Stream.ToArray
            End Using

            If Do_Edit Then
                DATABASE_UPDATE_PARAMS("UPDATE [DEM_DB].m1_b2b_helpfiles SET
                        perigrafh = @p0,
                        helpfile  = @p1,
                        remdate = @p2, remtime = @p3, remuser = @p4
                    WHERE nr01 = @p5", TXT_Perigrafh.Text.Trim, Doc_Bytes, Date.Today.ToString("yyyy-MM-dd"), Date.Now.ToString("HH:mm:ss"), MainForm.Username, Do_Edit_ID)
            Else
                Last_Inserted_ID = DATABASE_UPDATE_PARAMS("INSERT INTO [DEM_DB].m1_b2b_helpfiles (
                        perigrafh, helpfile,
                        remdate, remtime, remuser, remfdate, remftime, remfuser) VALUES (@p0, @p1, @p2, @p3, @p4, @p2, @p3, @p4)", TXT_Perigrafh.Text.Trim, Doc_Bytes, Date.Today.ToString("yyyy-MM-dd"), Date.Now.ToString("HH:mm:ss"), MainForm.Username)
            End If

            ' Reached only when the save did not throw; on an error the dialog stays open.
            DialogResult = DialogResult.OK
        Catch ex As Exception
            XtraMessageBox.Show(Me, "Μη Αναμενόμενο Σφάλμα (BTN_OK_Click)." & vbNewLine & "Σφάλμα: " & ex.Message & " " & If(ex.InnerException IsNot Nothing, ex.InnerException.ToString, ""), "Μήνυμα Σφάλματος", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

End Class
