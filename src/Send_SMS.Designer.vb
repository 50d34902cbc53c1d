<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Send_SMS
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Send_SMS))
        Me.GroupBox7 = New System.Windows.Forms.GroupBox()
        Me.BTN_Edit_SMS_Message = New DevExpress.XtraEditors.SimpleButton()
        Me.BTN_Edit_SMS_Number = New DevExpress.XtraEditors.SimpleButton()
        Me.TXT_SMS_Message = New System.Windows.Forms.TextBox()
        Me.TXT_SMS_Chars = New System.Windows.Forms.TextBox()
        Me.TXT_SMS_To = New System.Windows.Forms.TextBox()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.Group_OK_Cancel = New DevExpress.XtraEditors.GroupControl()
        Me.BTN_Cancel = New DevExpress.XtraEditors.SimpleButton()
        Me.BTN_OK = New DevExpress.XtraEditors.SimpleButton()
        Me.GroupBox7.SuspendLayout()
        CType(Me.Group_OK_Cancel, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Group_OK_Cancel.SuspendLayout()
        Me.SuspendLayout()
        '
        'GroupBox7
        '
        Me.GroupBox7.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GroupBox7.Controls.Add(Me.BTN_Edit_SMS_Message)
        Me.GroupBox7.Controls.Add(Me.BTN_Edit_SMS_Number)
        Me.GroupBox7.Controls.Add(Me.TXT_SMS_Message)
        Me.GroupBox7.Controls.Add(Me.TXT_SMS_Chars)
        Me.GroupBox7.Controls.Add(Me.TXT_SMS_To)
        Me.GroupBox7.Controls.Add(Me.Label10)
        Me.GroupBox7.Controls.Add(Me.Label7)
        Me.GroupBox7.Controls.Add(Me.Label9)
        Me.GroupBox7.Location = New System.Drawing.Point(6, 6)
        Me.GroupBox7.Name = "GroupBox7"
        Me.GroupBox7.Size = New System.Drawing.Size(782, 154)
        Me.GroupBox7.TabIndex = 34
        Me.GroupBox7.TabStop = False
        '
        'BTN_Edit_SMS_Message
        '
        Me.BTN_Edit_SMS_Message.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.BTN_Edit_SMS_Message.Appearance.BackColor = System.Drawing.SystemColors.Control
        Me.BTN_Edit_SMS_Message.Appearance.BorderColor = System.Drawing.SystemColors.Control
        Me.BTN_Edit_SMS_Message.Appearance.ForeColor = System.Drawing.SystemColors.Control
        Me.BTN_Edit_SMS_Message.Appearance.Options.UseBackColor = True
        Me.BTN_Edit_SMS_Message.Appearance.Options.UseBorderColor = True
        Me.BTN_Edit_SMS_Message.Appearance.Options.UseForeColor = True
        Me.BTN_Edit_SMS_Message.AppearancePressed.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.BTN_Edit_SMS_Message.AppearancePressed.Options.UseBackColor = True
        Me.BTN_Edit_SMS_Message.ImageOptions.Image = CType(resources.GetObject("BTN_Edit_SMS_Message.ImageOptions.Image"), System.Drawing.Image)
        Me.BTN_Edit_SMS_Message.Location = New System.Drawing.Point(751, 45)
        Me.BTN_Edit_SMS_Message.Name = "BTN_Edit_SMS_Message"
        Me.BTN_Edit_SMS_Message.PaintStyle = DevExpress.XtraEditors.Controls.PaintStyles.Light
        Me.BTN_Edit_SMS_Message.Size = New System.Drawing.Size(25, 21)
        Me.BTN_Edit_SMS_Message.TabIndex = 37
        '
        'BTN_Edit_SMS_Number
        '
        Me.BTN_Edit_SMS_Number.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.BTN_Edit_SMS_Number.Appearance.BackColor = System.Drawing.SystemColors.Control
        Me.BTN_Edit_SMS_Number.Appearance.BorderColor = System.Drawing.SystemColors.Control
        Me.BTN_Edit_SMS_Number.Appearance.ForeColor = System.Drawing.SystemColors.Control
        Me.BTN_Edit_SMS_Number.Appearance.Options.UseBackColor = True
        Me.BTN_Edit_SMS_Number.Appearance.Options.UseBorderColor = True
        Me.BTN_Edit_SMS_Number.Appearance.Options.UseForeColor = True
        Me.BTN_Edit_SMS_Number.AppearancePressed.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.BTN_Edit_SMS_Number.AppearancePressed.Options.UseBackColor = True
        Me.BTN_Edit_SMS_Number.ImageOptions.Image = CType(resources.GetObject("BTN_Edit_SMS_Number.ImageOptions.Image"), System.Drawing.Image)
        Me.BTN_Edit_SMS_Number.Location = New System.Drawing.Point(751, 18)
        Me.BTN_Edit_SMS_Number.Name = "BTN_Edit_SMS_Number"
        Me.BTN_Edit_SMS_Number.PaintStyle = DevExpress.XtraEditors.Controls.PaintStyles.Light
        Me.BTN_Edit_SMS_Number.Size = New System.Drawing.Size(25, 21)
        Me.BTN_Edit_SMS_Number.TabIndex = 37
        '
        'TXT_SMS_Message
        '
        Me.TXT_SMS_Message.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TXT_SMS_Message.Location = New System.Drawing.Point(139, 45)
        Me.TXT_SMS_Message.Multiline = True
        Me.TXT_SMS_Message.Name = "TXT_SMS_Message"
        Me.TXT_SMS_Message.ReadOnly = True
        Me.TXT_SMS_Message.Size = New System.Drawing.Size(606, 74)
        Me.TXT_SMS_Message.TabIndex = 30
        '
        'TXT_SMS_Chars
        '
        Me.TXT_SMS_Chars.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TXT_SMS_Chars.Location = New System.Drawing.Point(139, 125)
        Me.TXT_SMS_Chars.Name = "TXT_SMS_Chars"
        Me.TXT_SMS_Chars.ReadOnly = True
        Me.TXT_SMS_Chars.Size = New System.Drawing.Size(606, 21)
        Me.TXT_SMS_Chars.TabIndex = 30
        '
        'TXT_SMS_To
        '
        Me.TXT_SMS_To.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TXT_SMS_To.Location = New System.Drawing.Point(139, 18)
        Me.TXT_SMS_To.Name = "TXT_SMS_To"
        Me.TXT_SMS_To.ReadOnly = True
        Me.TXT_SMS_To.Size = New System.Drawing.Size(606, 21)
        Me.TXT_SMS_To.TabIndex = 30
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.ForeColor = System.Drawing.Color.Blue
        Me.Label10.Location = New System.Drawing.Point(6, 128)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(68, 13)
        Me.Label10.TabIndex = 29
        Me.Label10.Text = "Χαρακτήρες:"
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.ForeColor = System.Drawing.Color.Blue
        Me.Label7.Location = New System.Drawing.Point(6, 48)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(105, 13)
        Me.Label7.TabIndex = 29
        Me.Label7.Text = "Μήνυμα Αποστολής:"
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.ForeColor = System.Drawing.Color.Blue
        Me.Label9.Location = New System.Drawing.Point(6, 21)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(109, 13)
        Me.Label9.TabIndex = 29
        Me.Label9.Text = "Νούμερο Αποστολής:"
        '
        'Group_OK_Cancel
        '
        Me.Group_OK_Cancel.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Group_OK_Cancel.Controls.Add(Me.BTN_Cancel)
        Me.Group_OK_Cancel.Controls.Add(Me.BTN_OK)
        Me.Group_OK_Cancel.Location = New System.Drawing.Point(6, 166)
        Me.Group_OK_Cancel.Name = "Group_OK_Cancel"
        Me.Group_OK_Cancel.ShowCaption = False
        Me.Group_OK_Cancel.Size = New System.Drawing.Size(782, 34)
        Me.Group_OK_Cancel.TabIndex = 46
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
        'Send_SMS
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(795, 206)
        Me.Controls.Add(Me.Group_OK_Cancel)
        Me.Controls.Add(Me.GroupBox7)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.Fixed3D
        Me.IconOptions.Image = CType(resources.GetObject("Send_SMS.IconOptions.Image"), System.Drawing.Image)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "Send_SMS"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Αποστολή SMS"
        Me.GroupBox7.ResumeLayout(False)
        Me.GroupBox7.PerformLayout()
        CType(Me.Group_OK_Cancel, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Group_OK_Cancel.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub

    Friend WithEvents GroupBox7 As GroupBox
    Friend WithEvents BTN_Edit_SMS_Message As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents BTN_Edit_SMS_Number As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents TXT_SMS_Message As TextBox
    Friend WithEvents TXT_SMS_Chars As TextBox
    Friend WithEvents TXT_SMS_To As TextBox
    Friend WithEvents Label10 As Label
    Friend WithEvents Label7 As Label
    Friend WithEvents Label9 As Label
    Friend WithEvents Group_OK_Cancel As DevExpress.XtraEditors.GroupControl
    Friend WithEvents BTN_Cancel As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents BTN_OK As DevExpress.XtraEditors.SimpleButton
End Class
