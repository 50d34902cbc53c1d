<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Send_Email
    Inherits DevExpress.XtraEditors.XtraForm

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Send_Email))
        Me.ΤΧΤ_Email_SendTo_Address = New System.Windows.Forms.TextBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.ΤΧΤ_Email_SendTo_Address_CC = New System.Windows.Forms.TextBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.TXT_Email_SendTo_Subject = New System.Windows.Forms.TextBox()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.TXT_Attachment_FileName = New System.Windows.Forms.TextBox()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.TXT_Body_FileName = New System.Windows.Forms.TextBox()
        Me.GroupControl1 = New DevExpress.XtraEditors.GroupControl()
        Me.BTN_View_Attachment = New DevExpress.XtraEditors.SimpleButton()
        Me.BTN_Edit_Email_SendTo_Address = New DevExpress.XtraEditors.SimpleButton()
        Me.BTN_View_Subject = New DevExpress.XtraEditors.SimpleButton()
        Me.BTN_Edit_Email_SendTo_Subject = New DevExpress.XtraEditors.SimpleButton()
        Me.BTN_Edit_Email_SendTo_Address_CC = New DevExpress.XtraEditors.SimpleButton()
        Me.RichEditControl1 = New DevExpress.XtraRichEdit.RichEditControl()
        Me.PDF_Preview = New DevExpress.XtraPdfViewer.PdfViewer()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.Group_OK_Cancel = New DevExpress.XtraEditors.GroupControl()
        Me.BTN_Cancel = New DevExpress.XtraEditors.SimpleButton()
        Me.BTN_OK = New DevExpress.XtraEditors.SimpleButton()
        CType(Me.GroupControl1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupControl1.SuspendLayout()
        Me.GroupBox1.SuspendLayout()
        CType(Me.Group_OK_Cancel, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Group_OK_Cancel.SuspendLayout()
        Me.SuspendLayout()
        '
        'ΤΧΤ_Email_SendTo_Address
        '
        Me.ΤΧΤ_Email_SendTo_Address.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.ΤΧΤ_Email_SendTo_Address.Location = New System.Drawing.Point(149, 5)
        Me.ΤΧΤ_Email_SendTo_Address.Name = "ΤΧΤ_Email_SendTo_Address"
        Me.ΤΧΤ_Email_SendTo_Address.ReadOnly = True
        Me.ΤΧΤ_Email_SendTo_Address.Size = New System.Drawing.Size(600, 21)
        Me.ΤΧΤ_Email_SendTo_Address.TabIndex = 30
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.ForeColor = System.Drawing.Color.Blue
        Me.Label1.Location = New System.Drawing.Point(5, 8)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(117, 13)
        Me.Label1.TabIndex = 29
        Me.Label1.Text = "Διεύθυνση Αποστολής:"
        '
        'ΤΧΤ_Email_SendTo_Address_CC
        '
        Me.ΤΧΤ_Email_SendTo_Address_CC.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.ΤΧΤ_Email_SendTo_Address_CC.Location = New System.Drawing.Point(149, 32)
        Me.ΤΧΤ_Email_SendTo_Address_CC.Name = "ΤΧΤ_Email_SendTo_Address_CC"
        Me.ΤΧΤ_Email_SendTo_Address_CC.ReadOnly = True
        Me.ΤΧΤ_Email_SendTo_Address_CC.Size = New System.Drawing.Size(600, 21)
        Me.ΤΧΤ_Email_SendTo_Address_CC.TabIndex = 30
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.ForeColor = System.Drawing.Color.Blue
        Me.Label2.Location = New System.Drawing.Point(5, 35)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(127, 13)
        Me.Label2.TabIndex = 29
        Me.Label2.Text = "Διεύθυνση Κοινοποίησης:"
        '
        'TXT_Email_SendTo_Subject
        '
        Me.TXT_Email_SendTo_Subject.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TXT_Email_SendTo_Subject.Location = New System.Drawing.Point(149, 59)
        Me.TXT_Email_SendTo_Subject.Name = "TXT_Email_SendTo_Subject"
        Me.TXT_Email_SendTo_Subject.ReadOnly = True
        Me.TXT_Email_SendTo_Subject.Size = New System.Drawing.Size(600, 21)
        Me.TXT_Email_SendTo_Subject.TabIndex = 30
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.ForeColor = System.Drawing.Color.Blue
        Me.Label3.Location = New System.Drawing.Point(5, 116)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(138, 13)
        Me.Label3.TabIndex = 29
        Me.Label3.Text = "Επισυναπτόμενο Έγγραφο:"
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.ForeColor = System.Drawing.Color.Blue
        Me.Label4.Location = New System.Drawing.Point(5, 89)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(104, 13)
        Me.Label4.TabIndex = 29
        Me.Label4.Text = "Κείμενο Μηνύματος:"
        '
        'TXT_Attachment_FileName
        '
        Me.TXT_Attachment_FileName.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TXT_Attachment_FileName.Location = New System.Drawing.Point(149, 113)
        Me.TXT_Attachment_FileName.Name = "TXT_Attachment_FileName"
        Me.TXT_Attachment_FileName.ReadOnly = True
        Me.TXT_Attachment_FileName.Size = New System.Drawing.Size(600, 21)
        Me.TXT_Attachment_FileName.TabIndex = 30
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.ForeColor = System.Drawing.Color.Blue
        Me.Label5.Location = New System.Drawing.Point(5, 62)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(93, 13)
        Me.Label5.TabIndex = 29
        Me.Label5.Text = "Θέμα Μηνύματος:"
        '
        'TXT_Body_FileName
        '
        Me.TXT_Body_FileName.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TXT_Body_FileName.Location = New System.Drawing.Point(149, 86)
        Me.TXT_Body_FileName.Name = "TXT_Body_FileName"
        Me.TXT_Body_FileName.ReadOnly = True
        Me.TXT_Body_FileName.Size = New System.Drawing.Size(600, 21)
        Me.TXT_Body_FileName.TabIndex = 30
        '
        'GroupControl1
        '
        Me.GroupControl1.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GroupControl1.AppearanceCaption.BorderColor = System.Drawing.Color.Lavender
        Me.GroupControl1.AppearanceCaption.Options.UseBorderColor = True
        Me.GroupControl1.Controls.Add(Me.BTN_View_Attachment)
        Me.GroupControl1.Controls.Add(Me.BTN_Edit_Email_SendTo_Address)
        Me.GroupControl1.Controls.Add(Me.BTN_View_Subject)
        Me.GroupControl1.Controls.Add(Me.ΤΧΤ_Email_SendTo_Address)
        Me.GroupControl1.Controls.Add(Me.BTN_Edit_Email_SendTo_Subject)
        Me.GroupControl1.Controls.Add(Me.Label1)
        Me.GroupControl1.Controls.Add(Me.BTN_Edit_Email_SendTo_Address_CC)
        Me.GroupControl1.Controls.Add(Me.ΤΧΤ_Email_SendTo_Address_CC)
        Me.GroupControl1.Controls.Add(Me.Label2)
        Me.GroupControl1.Controls.Add(Me.TXT_Email_SendTo_Subject)
        Me.GroupControl1.Controls.Add(Me.Label3)
        Me.GroupControl1.Controls.Add(Me.Label4)
        Me.GroupControl1.Controls.Add(Me.TXT_Attachment_FileName)
        Me.GroupControl1.Controls.Add(Me.Label5)
        Me.GroupControl1.Controls.Add(Me.TXT_Body_FileName)
        Me.GroupControl1.Location = New System.Drawing.Point(6, 6)
        Me.GroupControl1.Name = "GroupControl1"
        Me.GroupControl1.ShowCaption = False
        Me.GroupControl1.Size = New System.Drawing.Size(782, 142)
        Me.GroupControl1.TabIndex = 42
        Me.GroupControl1.Text = "Ρύθμιση Αποστολής SMS"
        '
        'BTN_View_Attachment
        '
        Me.BTN_View_Attachment.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.BTN_View_Attachment.Appearance.BackColor = System.Drawing.Color.White
        Me.BTN_View_Attachment.Appearance.Options.UseBackColor = True
        Me.BTN_View_Attachment.ImageOptions.Image = CType(resources.GetObject("BTN_View_Attachment.ImageOptions.Image"), System.Drawing.Image)
        Me.BTN_View_Attachment.ImageOptions.Location = DevExpress.XtraEditors.ImageLocation.MiddleRight
        Me.BTN_View_Attachment.Location = New System.Drawing.Point(755, 113)
        Me.BTN_View_Attachment.Name = "BTN_View_Attachment"
        Me.BTN_View_Attachment.ShowFocusRectangle = DevExpress.Utils.DefaultBoolean.[False]
        Me.BTN_View_Attachment.Size = New System.Drawing.Size(22, 22)
        Me.BTN_View_Attachment.TabIndex = 37
        '
        'BTN_Edit_Email_SendTo_Address
        '
        Me.BTN_Edit_Email_SendTo_Address.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.BTN_Edit_Email_SendTo_Address.Appearance.BackColor = System.Drawing.SystemColors.Control
        Me.BTN_Edit_Email_SendTo_Address.Appearance.BorderColor = System.Drawing.SystemColors.Control
        Me.BTN_Edit_Email_SendTo_Address.Appearance.ForeColor = System.Drawing.SystemColors.Control
        Me.BTN_Edit_Email_SendTo_Address.Appearance.Options.UseBackColor = True
        Me.BTN_Edit_Email_SendTo_Address.Appearance.Options.UseBorderColor = True
        Me.BTN_Edit_Email_SendTo_Address.Appearance.Options.UseForeColor = True
        Me.BTN_Edit_Email_SendTo_Address.AppearancePressed.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.BTN_Edit_Email_SendTo_Address.AppearancePressed.Options.UseBackColor = True
        Me.BTN_Edit_Email_SendTo_Address.ImageOptions.Image = CType(resources.GetObject("BTN_Edit_Email_SendTo_Address.ImageOptions.Image"), System.Drawing.Image)
        Me.BTN_Edit_Email_SendTo_Address.ImageOptions.Location = DevExpress.XtraEditors.ImageLocation.MiddleRight
        Me.BTN_Edit_Email_SendTo_Address.Location = New System.Drawing.Point(755, 5)
        Me.BTN_Edit_Email_SendTo_Address.Name = "BTN_Edit_Email_SendTo_Address"
        Me.BTN_Edit_Email_SendTo_Address.PaintStyle = DevExpress.XtraEditors.Controls.PaintStyles.Light
        Me.BTN_Edit_Email_SendTo_Address.Size = New System.Drawing.Size(22, 22)
        Me.BTN_Edit_Email_SendTo_Address.TabIndex = 37
        '
        'BTN_View_Subject
        '
        Me.BTN_View_Subject.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.BTN_View_Subject.Appearance.BackColor = System.Drawing.Color.White
        Me.BTN_View_Subject.Appearance.BorderColor = System.Drawing.SystemColors.Control
        Me.BTN_View_Subject.Appearance.ForeColor = System.Drawing.SystemColors.Control
        Me.BTN_View_Subject.Appearance.Options.UseBackColor = True
        Me.BTN_View_Subject.Appearance.Options.UseBorderColor = True
        Me.BTN_View_Subject.Appearance.Options.UseForeColor = True
        Me.BTN_View_Subject.AppearancePressed.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.BTN_View_Subject.AppearancePressed.Options.UseBackColor = True
        Me.BTN_View_Subject.ImageOptions.Image = CType(resources.GetObject("BTN_View_Subject.ImageOptions.Image"), System.Drawing.Image)
        Me.BTN_View_Subject.ImageOptions.Location = DevExpress.XtraEditors.ImageLocation.MiddleRight
        Me.BTN_View_Subject.Location = New System.Drawing.Point(755, 86)
        Me.BTN_View_Subject.Name = "BTN_View_Subject"
        Me.BTN_View_Subject.PaintStyle = DevExpress.XtraEditors.Controls.PaintStyles.Light
        Me.BTN_View_Subject.Size = New System.Drawing.Size(22, 22)
        Me.BTN_View_Subject.TabIndex = 37
        '
        'BTN_Edit_Email_SendTo_Subject
        '
        Me.BTN_Edit_Email_SendTo_Subject.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.BTN_Edit_Email_SendTo_Subject.Appearance.BackColor = System.Drawing.SystemColors.Control
        Me.BTN_Edit_Email_SendTo_Subject.Appearance.BorderColor = System.Drawing.SystemColors.Control
        Me.BTN_Edit_Email_SendTo_Subject.Appearance.ForeColor = System.Drawing.SystemColors.Control
        Me.BTN_Edit_Email_SendTo_Subject.Appearance.Options.UseBackColor = True
        Me.BTN_Edit_Email_SendTo_Subject.Appearance.Options.UseBorderColor = True
        Me.BTN_Edit_Email_SendTo_Subject.Appearance.Options.UseForeColor = True
        Me.BTN_Edit_Email_SendTo_Subject.AppearancePressed.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.BTN_Edit_Email_SendTo_Subject.AppearancePressed.Options.UseBackColor = True
        Me.BTN_Edit_Email_SendTo_Subject.ImageOptions.Image = CType(resources.GetObject("BTN_Edit_Email_SendTo_Subject.ImageOptions.Image"), System.Drawing.Image)
        Me.BTN_Edit_Email_SendTo_Subject.ImageOptions.Location = DevExpress.XtraEditors.ImageLocation.MiddleRight
        Me.BTN_Edit_Email_SendTo_Subject.Location = New System.Drawing.Point(755, 59)
        Me.BTN_Edit_Email_SendTo_Subject.Name = "BTN_Edit_Email_SendTo_Subject"
        Me.BTN_Edit_Email_SendTo_Subject.PaintStyle = DevExpress.XtraEditors.Controls.PaintStyles.Light
        Me.BTN_Edit_Email_SendTo_Subject.Size = New System.Drawing.Size(22, 22)
        Me.BTN_Edit_Email_SendTo_Subject.TabIndex = 37
        '
        'BTN_Edit_Email_SendTo_Address_CC
        '
        Me.BTN_Edit_Email_SendTo_Address_CC.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.BTN_Edit_Email_SendTo_Address_CC.Appearance.BackColor = System.Drawing.SystemColors.Control
        Me.BTN_Edit_Email_SendTo_Address_CC.Appearance.BorderColor = System.Drawing.SystemColors.Control
        Me.BTN_Edit_Email_SendTo_Address_CC.Appearance.ForeColor = System.Drawing.SystemColors.Control
        Me.BTN_Edit_Email_SendTo_Address_CC.Appearance.Options.UseBackColor = True
        Me.BTN_Edit_Email_SendTo_Address_CC.Appearance.Options.UseBorderColor = True
        Me.BTN_Edit_Email_SendTo_Address_CC.Appearance.Options.UseForeColor = True
        Me.BTN_Edit_Email_SendTo_Address_CC.AppearancePressed.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.BTN_Edit_Email_SendTo_Address_CC.AppearancePressed.Options.UseBackColor = True
        Me.BTN_Edit_Email_SendTo_Address_CC.ImageOptions.Image = CType(resources.GetObject("BTN_Edit_Email_SendTo_Address_CC.ImageOptions.Image"), System.Drawing.Image)
        Me.BTN_Edit_Email_SendTo_Address_CC.ImageOptions.Location = DevExpress.XtraEditors.ImageLocation.MiddleRight
        Me.BTN_Edit_Email_SendTo_Address_CC.Location = New System.Drawing.Point(755, 32)
        Me.BTN_Edit_Email_SendTo_Address_CC.Name = "BTN_Edit_Email_SendTo_Address_CC"
        Me.BTN_Edit_Email_SendTo_Address_CC.PaintStyle = DevExpress.XtraEditors.Controls.PaintStyles.Light
        Me.BTN_Edit_Email_SendTo_Address_CC.Size = New System.Drawing.Size(22, 22)
        Me.BTN_Edit_Email_SendTo_Address_CC.TabIndex = 37
        '
        'RichEditControl1
        '
        Me.RichEditControl1.AllowDrop = False
        Me.RichEditControl1.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.RichEditControl1.Location = New System.Drawing.Point(7, 13)
        Me.RichEditControl1.Name = "RichEditControl1"
        Me.RichEditControl1.Size = New System.Drawing.Size(766, 704)
        Me.RichEditControl1.TabIndex = 35
        '
        'PDF_Preview
        '
        Me.PDF_Preview.AllowCommentFiltering = False
        Me.PDF_Preview.AllowCommentReplies = False
        Me.PDF_Preview.AllowCommentSorting = False
        Me.PDF_Preview.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.PDF_Preview.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.PDF_Preview.Location = New System.Drawing.Point(7, 13)
        Me.PDF_Preview.Name = "PDF_Preview"
        Me.PDF_Preview.NavigationPaneInitialVisibility = DevExpress.XtraPdfViewer.PdfNavigationPaneVisibility.Visible
        Me.PDF_Preview.NavigationPanePageVisibility = DevExpress.XtraPdfViewer.PdfNavigationPanePageVisibility.[Default]
        Me.PDF_Preview.Size = New System.Drawing.Size(768, 704)
        Me.PDF_Preview.TabIndex = 34
        Me.PDF_Preview.ZoomMode = DevExpress.XtraPdfViewer.PdfZoomMode.FitToWidth
        '
        'GroupBox1
        '
        Me.GroupBox1.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GroupBox1.Controls.Add(Me.RichEditControl1)
        Me.GroupBox1.Controls.Add(Me.PDF_Preview)
        Me.GroupBox1.Location = New System.Drawing.Point(6, 147)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(782, 726)
        Me.GroupBox1.TabIndex = 34
        Me.GroupBox1.TabStop = False
        '
        'Group_OK_Cancel
        '
        Me.Group_OK_Cancel.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Group_OK_Cancel.Controls.Add(Me.BTN_Cancel)
        Me.Group_OK_Cancel.Controls.Add(Me.BTN_OK)
        Me.Group_OK_Cancel.Location = New System.Drawing.Point(6, 879)
        Me.Group_OK_Cancel.Name = "Group_OK_Cancel"
        Me.Group_OK_Cancel.ShowCaption = False
        Me.Group_OK_Cancel.Size = New System.Drawing.Size(782, 34)
        Me.Group_OK_Cancel.TabIndex = 45
        Me.Group_OK_Cancel.Text = "GroupControl1"
        '
        'BTN_Cancel
        '
        Me.BTN_Cancel.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.BTN_Cancel.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.BTN_Cancel.ImageOptions.Image = CType(resources.GetObject("BTN_Cancel.ImageOptions.Image"), System.Drawing.Image)
        Me.BTN_Cancel.Location = New System.Drawing.Point(632, 5)
        Me.BTN_Cancel.Name = "BTN_Cancel"
        Me.BTN_Cancel.Size = New System.Drawing.Size(145, 24)
        Me.BTN_Cancel.TabIndex = 10
        Me.BTN_Cancel.Text = "Ακύρωση"
        '
        'BTN_OK
        '
        Me.BTN_OK.ImageOptions.Image = CType(resources.GetObject("BTN_OK.ImageOptions.Image"), System.Drawing.Image)
        Me.BTN_OK.Location = New System.Drawing.Point(5, 5)
        Me.BTN_OK.Name = "BTN_OK"
        Me.BTN_OK.Size = New System.Drawing.Size(145, 24)
        Me.BTN_OK.TabIndex = 9
        Me.BTN_OK.Text = "Αποστολή"
        '
        'Send_Email
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(795, 919)
        Me.Controls.Add(Me.Group_OK_Cancel)
        Me.Controls.Add(Me.GroupControl1)
        Me.Controls.Add(Me.GroupBox1)
        Me.IconOptions.Image = CType(resources.GetObject("Send_Email.IconOptions.Image"), System.Drawing.Image)
        Me.Name = "Send_Email"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Αποστολή Αλληλογραφίας"
        Me.TopMost = True
        CType(Me.GroupControl1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupControl1.ResumeLayout(False)
        Me.GroupControl1.PerformLayout()
        Me.GroupBox1.ResumeLayout(False)
        CType(Me.Group_OK_Cancel, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Group_OK_Cancel.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub

    Friend WithEvents ΤΧΤ_Email_SendTo_Address As TextBox
    Friend WithEvents Label1 As Label
    Friend WithEvents ΤΧΤ_Email_SendTo_Address_CC As TextBox
    Friend WithEvents Label2 As Label
    Friend WithEvents TXT_Email_SendTo_Subject As TextBox
    Friend WithEvents Label3 As Label
    Friend WithEvents Label4 As Label
    Friend WithEvents TXT_Attachment_FileName As TextBox
    Friend WithEvents Label5 As Label
    Friend WithEvents TXT_Body_FileName As TextBox
    Friend WithEvents GroupControl1 As DevExpress.XtraEditors.GroupControl
    Friend WithEvents RichEditControl1 As DevExpress.XtraRichEdit.RichEditControl
    Friend WithEvents PDF_Preview As DevExpress.XtraPdfViewer.PdfViewer
    Friend WithEvents GroupBox1 As GroupBox
    Friend WithEvents Group_OK_Cancel As DevExpress.XtraEditors.GroupControl
    Friend WithEvents BTN_Cancel As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents BTN_OK As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents BTN_Edit_Email_SendTo_Address As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents BTN_Edit_Email_SendTo_Address_CC As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents BTN_Edit_Email_SendTo_Subject As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents BTN_View_Subject As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents BTN_View_Attachment As DevExpress.XtraEditors.SimpleButton
End Class
