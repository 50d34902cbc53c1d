Imports System.IO
Imports DevExpress.XtraEditors

''' <summary>
''' A DOCX editor. The caller puts the document in Doc_Stream_Bytes (or leaves Nothing for a new one)
''' before ShowDialog, and afterwards reads Do_Save: True means Doc_Stream_Bytes now holds the edited
''' document, which the caller stores (Settings_Apostoles: the e-mail message template).
''' </summary>
Public Class Settings_Editor_DOCX

    Public Doc_Stream_Bytes As Byte() = Nothing
    Public Do_Save As Boolean = False

    Private Sub Settings_Editor_DOCX_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Try
            If Doc_Stream_Bytes IsNot Nothing Then
                RichEditControl1.LoadDocument(Doc_Stream_Bytes, DevExpress.XtraRichEdit.DocumentFormat.OpenXml)
            End If
        Catch ex As Exception
            XtraMessageBox.Show(Me, "Μη Αναμενόμενο Σφάλμα (Settings_Editor_DOCX_Load)." & vbNewLine & "Σφάλμα: " & ex.Message & " " & If(ex.InnerException IsNot Nothing, ex.InnerException.ToString, ""), "Μήνυμα Σφάλματος", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

    Private Sub BTN_OK_Click(sender As Object, e As EventArgs) Handles BTN_OK.Click
        Try
            Using Doc_Stream As New MemoryStream
                RichEditControl1.SaveDocument(Doc_Stream, DevExpress.XtraRichEdit.DocumentFormat.OpenXml)
                Doc_Stream_Bytes = Doc_Stream.ToArray
            End Using
            Do_Save = True
            DialogResult = DialogResult.OK
        Catch ex As Exception
            XtraMessageBox.Show(Me, "Μη Αναμενόμενο Σφάλμα (BTN_OK_Click)." & vbNewLine & "Σφάλμα: " & ex.Message & " " & If(ex.InnerException IsNot Nothing, ex.InnerException.ToString, ""), "Μήνυμα Σφάλματος", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

End Class
