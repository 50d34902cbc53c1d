''' <summary>
''' Previews an email body file and a PDF attachment, lets the user unlock the recipient, CC and
''' subject fields, and sends the email through Mod_Mail_Functions.Send_Email. The caller fills the
''' file-name text boxes, the address fields, Synallassomenos_ID/Type and Call_From before the form
''' loads, because Load reads the file names straight away. The send result string is handed back to
''' Ypoloipa_pelatwn only when Call_From equals "Ypoloipa_Pelatwn".
''' </summary>
Public Class Send_Email
    Public Call_From As String
    Public Synallassomenos_ID As String = ""
    Public Synallassomenos_Type As String = ""
    Private Sub Send_Email_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Try
            ' The editor is hidden at load, so the attachment view is the starting view; the view
            ' buttons switch only this visibility.
            RichEditControl1.Visible = False
            ' If loading the body or the PDF preview fails, the form closes and the error message
            ' is shown.
            RichEditControl1.LoadDocument(Me.TXT_Body_FileName.Text)
            RichEditControl1.ReadOnly = True
            RichEditControl1.ActiveViewType = DevExpress.XtraRichEdit.RichEditViewType.Simple
            ' Zooms so the first section's page width fits the control minus 100 pixels. For
            ' example, a 900 px control and a 1000 px page give 800 / 1000 = 0.8.
            Dim requiredWidthForOnePage As Integer = RichEditControl1.Width - 100
            Dim richEditPageWidthInPixels As Single = Devexpress.Office.Utils.Units.DocumentsToPixelsF(RichEditControl1.Document.Sections(0).Page.Width, RichEditControl1.DpiX)
            Me.RichEditControl1.Views.SimpleView.ZoomFactor = requiredWidthForOnePage / richEditPageWidthInPixels


            Me.PDF_Preview.DocumentFilePath = Me.TXT_Attachment_FileName.Text
            PDF_Preview.Refresh()
        Catch ex As Exception
            Me.Close()
            DevExpress.XtraEditors.XtraMessageBox.Show("Μη Αναμενόμενο Σφάλμα (Send_Email_Load)." & Microsoft.VisualBasic.vbCrLf & "Σφάλμα: " & ex.Message & " " & If(Not ex.InnerException Is Nothing, ex.InnerException.ToString, ""), "Μήνυμα Σφάλματος", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

    Private Sub BTN_Edit_Email_SendTo_Address_Click(sender As Object, e As EventArgs) Handles BTN_Edit_Email_SendTo_Address.Click
        ' The edit buttons only lift ReadOnly; nothing locks a field again.
        Me.ΤΧΤ_Email_SendTo_Address.ReadOnly = False
    End Sub

    Private Sub BTN_Edit_Email_SendTo_Address_CC_Click(sender As Object, e As EventArgs) Handles BTN_Edit_Email_SendTo_Address_CC.Click
        Me.ΤΧΤ_Email_SendTo_Address_CC.ReadOnly = False
    End Sub

    Private Sub BTN_Edit_Email_SendTo_Subject_Click(sender As Object, e As EventArgs) Handles BTN_Edit_Email_SendTo_Subject.Click
        Me.TXT_Email_SendTo_Subject.ReadOnly = False
    End Sub

    Private Sub BTN_View_Subject_Click(sender As Object, e As EventArgs) Handles BTN_View_Subject.Click
        Me.RichEditControl1.Visible = True
        Me.BTN_View_Subject.PaintStyle = DevExpress.XtraEditors.Controls.PaintStyles.Default
        Me.BTN_View_Attachment.PaintStyle = DevExpress.XtraEditors.Controls.PaintStyles.Light
        Me.BTN_View_Attachment.Focus()
    End Sub

    Private Sub BTN_View_Attachment_Click(sender As Object, e As EventArgs) Handles BTN_View_Attachment.Click
        Me.RichEditControl1.Visible = False
        Me.BTN_View_Attachment.PaintStyle = DevExpress.XtraEditors.Controls.PaintStyles.Default
        Me.BTN_View_Subject.PaintStyle = DevExpress.XtraEditors.Controls.PaintStyles.Light
        Me.BTN_View_Subject.Focus()
    End Sub

    Private Sub BTN_OK_Click(sender As Object, e As EventArgs) Handles BTN_OK.Click
        Try
            ' Hides the form before the send call; it closes only after the result has been passed
            ' back.
            Me.Hide()
            Dim Send_Result As String = Mod_Mail_Functions.Send_Email(1, Synallassomenos_ID, Synallassomenos_Type, Me.ΤΧΤ_Email_SendTo_Address.Text, Me.ΤΧΤ_Email_SendTo_Address_CC.Text, Me.TXT_Email_SendTo_Subject.Text, Me.TXT_Body_FileName.Text, Me.TXT_Attachment_FileName.Text)
            If Call_From = "Ypoloipa_Pelatwn" Then
                Ypoloipa_pelatwn.Send_Result = Send_Result
            End If
            Me.Close()
        Catch ex As Exception
            MsgBox("Άγνωστο σφάλμα:" & ex.Message, MsgBoxStyle.Exclamation, "Μήνημα Σφάλματος")
        End Try
    End Sub

    Private Sub Send_Email_FormClosing(sender As Object, e As FormClosingEventArgs) Handles Me.FormClosing
        ' Disposes the form while it closes, so this instance cannot be shown again.
        Me.Dispose()
    End Sub

End Class
