<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Class Settings_SMS_Server
    Inherits DevExpress.XtraEditors.XtraForm

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()>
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
    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Settings_SMS_Server))
        Me.GroupControl1 = New DevExpress.XtraEditors.GroupControl()
        Me.CHK_Enabled = New DevExpress.XtraEditors.CheckEdit()
        Me.LabelControl8 = New DevExpress.XtraEditors.LabelControl()
        Me.TextEdit3 = New DevExpress.XtraEditors.TextEdit()
        Me.TextEdit2 = New DevExpress.XtraEditors.TextEdit()
        Me.TextEdit1 = New DevExpress.XtraEditors.TextEdit()
        Me.TXT_SMS_Auth_Key = New DevExpress.XtraEditors.TextEdit()
        Me.TXT_SMS_User = New DevExpress.XtraEditors.TextEdit()
        Me.TXT_SMS_Domain = New DevExpress.XtraEditors.TextEdit()
        Me.LabelControl6 = New DevExpress.XtraEditors.LabelControl()
        Me.LabelControl5 = New DevExpress.XtraEditors.LabelControl()
        Me.LabelControl4 = New DevExpress.XtraEditors.LabelControl()
        Me.LabelControl3 = New DevExpress.XtraEditors.LabelControl()
        Me.LabelControl2 = New DevExpress.XtraEditors.LabelControl()
        Me.LabelControl1 = New DevExpress.XtraEditors.LabelControl()
        Me.TXT_SMS_Result = New System.Windows.Forms.TextBox()
        Me.BTN_Show_Pass = New DevExpress.XtraEditors.SimpleButton()
        Me.Group_OK_Cancel = New DevExpress.XtraEditors.GroupControl()
        Me.BTN_Cancel = New DevExpress.XtraEditors.SimpleButton()
        Me.BTN_OK = New DevExpress.XtraEditors.SimpleButton()
        Me.SplashScreenManager1 = New DevExpress.XtraSplashScreen.SplashScreenManager(Me, GetType(WaitForm_Common), True, True)
        CType(Me.GroupControl1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupControl1.SuspendLayout()
        CType(Me.CHK_Enabled.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TextEdit3.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TextEdit2.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TextEdit1.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TXT_SMS_Auth_Key.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TXT_SMS_User.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TXT_SMS_Domain.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Group_OK_Cancel, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Group_OK_Cancel.SuspendLayout()
        Me.SuspendLayout()
        '
        'GroupControl1
        '
        Me.GroupControl1.AppearanceCaption.BorderColor = DevExpress.LookAndFeel.DXSkinColors.FillColors.Primary
        Me.GroupControl1.AppearanceCaption.Options.UseBorderColor = True
        Me.GroupControl1.Controls.Add(Me.CHK_Enabled)
        Me.GroupControl1.Controls.Add(Me.LabelControl8)
        Me.GroupControl1.Controls.Add(Me.TextEdit3)
        Me.GroupControl1.Controls.Add(Me.TextEdit2)
        Me.GroupControl1.Controls.Add(Me.TextEdit1)
        Me.GroupControl1.Controls.Add(Me.TXT_SMS_Auth_Key)
        Me.GroupControl1.Controls.Add(Me.TXT_SMS_User)
        Me.GroupControl1.Controls.Add(Me.TXT_SMS_Domain)
        Me.GroupControl1.Controls.Add(Me.LabelControl6)
        Me.GroupControl1.Controls.Add(Me.LabelControl5)
        Me.GroupControl1.Controls.Add(Me.LabelControl4)
        Me.GroupControl1.Controls.Add(Me.LabelControl3)
        Me.GroupControl1.Controls.Add(Me.LabelControl2)
        Me.GroupControl1.Controls.Add(Me.LabelControl1)
        Me.GroupControl1.Controls.Add(Me.TXT_SMS_Result)
        Me.GroupControl1.Controls.Add(Me.BTN_Show_Pass)
        Me.GroupControl1.Location = New System.Drawing.Point(6, 6)
        Me.GroupControl1.Name = "GroupControl1"
        Me.GroupControl1.Size = New System.Drawing.Size(1006, 208)
        Me.GroupControl1.TabIndex = 41
        Me.GroupControl1.Text = "Στοιχεία Σύνδεσης με SMS Server"
        '
        'CHK_Enabled
        '
        Me.CHK_Enabled.Enabled = False
        Me.CHK_Enabled.Location = New System.Drawing.Point(121, 182)
        Me.CHK_Enabled.Margin = New System.Windows.Forms.Padding(2, 2, 2, 2)
        Me.CHK_Enabled.Name = "CHK_Enabled"
        Me.CHK_Enabled.Properties.Caption = ""
        Me.CHK_Enabled.Properties.GlyphAlignment = DevExpress.Utils.HorzAlignment.Far
        Me.CHK_Enabled.Size = New System.Drawing.Size(19, 20)
        Me.CHK_Enabled.TabIndex = 18
        '
        'LabelControl8
        '
        Me.LabelControl8.Location = New System.Drawing.Point(5, 185)
        Me.LabelControl8.Name = "LabelControl8"
        Me.LabelControl8.Size = New System.Drawing.Size(83, 13)
        Me.LabelControl8.TabIndex = 17
        Me.LabelControl8.Text = "Σύνδεση Ενεργή:"
        '
        'TextEdit3
        '
        Me.TextEdit3.EditValue = ""
        Me.TextEdit3.Enabled = False
        Me.TextEdit3.Location = New System.Drawing.Point(121, 157)
        Me.TextEdit3.Name = "TextEdit3"
        Me.TextEdit3.Size = New System.Drawing.Size(300, 20)
        Me.TextEdit3.TabIndex = 12
        '
        'TextEdit2
        '
        Me.TextEdit2.EditValue = ""
        Me.TextEdit2.Enabled = False
        Me.TextEdit2.Location = New System.Drawing.Point(121, 131)
        Me.TextEdit2.Name = "TextEdit2"
        Me.TextEdit2.Size = New System.Drawing.Size(300, 20)
        Me.TextEdit2.TabIndex = 12
        '
        'TextEdit1
        '
        Me.TextEdit1.EditValue = ""
        Me.TextEdit1.Enabled = False
        Me.TextEdit1.Location = New System.Drawing.Point(121, 105)
        Me.TextEdit1.Name = "TextEdit1"
        Me.TextEdit1.Size = New System.Drawing.Size(300, 20)
        Me.TextEdit1.TabIndex = 12
        '
        'TXT_SMS_Auth_Key
        '
        Me.TXT_SMS_Auth_Key.EditValue = ""
        Me.TXT_SMS_Auth_Key.Location = New System.Drawing.Point(121, 79)
        Me.TXT_SMS_Auth_Key.Name = "TXT_SMS_Auth_Key"
        Me.TXT_SMS_Auth_Key.Properties.PasswordChar = Global.Microsoft.VisualBasic.ChrW(42)
        Me.TXT_SMS_Auth_Key.Size = New System.Drawing.Size(273, 20)
        Me.TXT_SMS_Auth_Key.TabIndex = 12
        '
        'TXT_SMS_User
        '
        Me.TXT_SMS_User.EditValue = ""
        Me.TXT_SMS_User.Location = New System.Drawing.Point(121, 53)
        Me.TXT_SMS_User.Name = "TXT_SMS_User"
        Me.TXT_SMS_User.Size = New System.Drawing.Size(300, 20)
        Me.TXT_SMS_User.TabIndex = 12
        '
        'TXT_SMS_Domain
        '
        Me.TXT_SMS_Domain.EditValue = "http://api.bulker.gr/http/sms.php?"
        Me.TXT_SMS_Domain.Location = New System.Drawing.Point(121, 27)
        Me.TXT_SMS_Domain.Name = "TXT_SMS_Domain"
        Me.TXT_SMS_Domain.Size = New System.Drawing.Size(300, 20)
        Me.TXT_SMS_Domain.TabIndex = 12
        '
        'LabelControl6
        '
        Me.LabelControl6.Location = New System.Drawing.Point(5, 160)
        Me.LabelControl6.Name = "LabelControl6"
        Me.LabelControl6.Size = New System.Drawing.Size(106, 13)
        Me.LabelControl6.TabIndex = 11
        Me.LabelControl6.Text = "Authorization Key (4):"
        '
        'LabelControl5
        '
        Me.LabelControl5.Location = New System.Drawing.Point(5, 134)
        Me.LabelControl5.Name = "LabelControl5"
        Me.LabelControl5.Size = New System.Drawing.Size(106, 13)
        Me.LabelControl5.TabIndex = 11
        Me.LabelControl5.Text = "Authorization Key (3):"
        '
        'LabelControl4
        '
        Me.LabelControl4.Location = New System.Drawing.Point(5, 108)
        Me.LabelControl4.Name = "LabelControl4"
        Me.LabelControl4.Size = New System.Drawing.Size(106, 13)
        Me.LabelControl4.TabIndex = 11
        Me.LabelControl4.Text = "Authorization Key (2):"
        '
        'LabelControl3
        '
        Me.LabelControl3.Location = New System.Drawing.Point(5, 82)
        Me.LabelControl3.Name = "LabelControl3"
        Me.LabelControl3.Size = New System.Drawing.Size(89, 13)
        Me.LabelControl3.TabIndex = 11
        Me.LabelControl3.Text = "Authorization Key:"
        '
        'LabelControl2
        '
        Me.LabelControl2.Location = New System.Drawing.Point(5, 56)
        Me.LabelControl2.Name = "LabelControl2"
        Me.LabelControl2.Size = New System.Drawing.Size(110, 13)
        Me.LabelControl2.TabIndex = 11
        Me.LabelControl2.Text = "Όνομα Χρήστη (From):"
        '
        'LabelControl1
        '
        Me.LabelControl1.Location = New System.Drawing.Point(5, 30)
        Me.LabelControl1.Name = "LabelControl1"
        Me.LabelControl1.Size = New System.Drawing.Size(97, 13)
        Me.LabelControl1.TabIndex = 11
        Me.LabelControl1.Text = "SMS Server Domain:"
        '
        'TXT_SMS_Result
        '
        Me.TXT_SMS_Result.Location = New System.Drawing.Point(427, 26)
        Me.TXT_SMS_Result.Multiline = True
        Me.TXT_SMS_Result.Name = "TXT_SMS_Result"
        Me.TXT_SMS_Result.ReadOnly = True
        Me.TXT_SMS_Result.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.TXT_SMS_Result.Size = New System.Drawing.Size(573, 177)
        Me.TXT_SMS_Result.TabIndex = 10
        '
        'BTN_Show_Pass
        '
        Me.BTN_Show_Pass.Appearance.BackColor = System.Drawing.SystemColors.Control
        Me.BTN_Show_Pass.Appearance.Options.UseBackColor = True
        Me.BTN_Show_Pass.ImageOptions.Image = CType(resources.GetObject("BTN_Show_Pass.ImageOptions.Image"), System.Drawing.Image)
        Me.BTN_Show_Pass.ImageOptions.Location = DevExpress.XtraEditors.ImageLocation.MiddleCenter
        Me.BTN_Show_Pass.Location = New System.Drawing.Point(399, 77)
        Me.BTN_Show_Pass.Name = "BTN_Show_Pass"
        Me.BTN_Show_Pass.PaintStyle = DevExpress.XtraEditors.Controls.PaintStyles.Light
        Me.BTN_Show_Pass.Size = New System.Drawing.Size(22, 21)
        Me.BTN_Show_Pass.TabIndex = 9
        '
        'Group_OK_Cancel
        '
        Me.Group_OK_Cancel.Controls.Add(Me.BTN_Cancel)
        Me.Group_OK_Cancel.Controls.Add(Me.BTN_OK)
        Me.Group_OK_Cancel.Location = New System.Drawing.Point(6, 220)
        Me.Group_OK_Cancel.Name = "Group_OK_Cancel"
        Me.Group_OK_Cancel.ShowCaption = False
        Me.Group_OK_Cancel.Size = New System.Drawing.Size(1006, 34)
        Me.Group_OK_Cancel.TabIndex = 44
        Me.Group_OK_Cancel.Text = "GroupControl1"
        '
        'BTN_Cancel
        '
        Me.BTN_Cancel.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.BTN_Cancel.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.BTN_Cancel.ImageOptions.Image = CType(resources.GetObject("BTN_Cancel.ImageOptions.Image"), System.Drawing.Image)
        Me.BTN_Cancel.Location = New System.Drawing.Point(820, 5)
        Me.BTN_Cancel.Name = "BTN_Cancel"
        Me.BTN_Cancel.Size = New System.Drawing.Size(181, 24)
        Me.BTN_Cancel.TabIndex = 8
        Me.BTN_Cancel.Text = "Έξοδος"
        '
        'BTN_OK
        '
        Me.BTN_OK.ImageOptions.Image = CType(resources.GetObject("BTN_OK.ImageOptions.Image"), System.Drawing.Image)
        Me.BTN_OK.Location = New System.Drawing.Point(5, 5)
        Me.BTN_OK.Name = "BTN_OK"
        Me.BTN_OK.Size = New System.Drawing.Size(181, 24)
        Me.BTN_OK.TabIndex = 7
        Me.BTN_OK.Text = "Έλεγχος / Καταχώρηση"
        '
        'SplashScreenManager1
        '
        Me.SplashScreenManager1.ClosingDelay = 500
        '
        'Settings_SMS_Server
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.CancelButton = Me.BTN_Cancel
        Me.ClientSize = New System.Drawing.Size(1019, 260)
        Me.Controls.Add(Me.Group_OK_Cancel)
        Me.Controls.Add(Me.GroupControl1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.Fixed3D
        Me.IconOptions.Image = CType(resources.GetObject("Settings_SMS_Server.IconOptions.Image"), System.Drawing.Image)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "Settings_SMS_Server"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Ρυθμίσεις Σύνδεσης με SMS Server"
        CType(Me.GroupControl1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupControl1.ResumeLayout(False)
        Me.GroupControl1.PerformLayout()
        CType(Me.CHK_Enabled.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TextEdit3.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TextEdit2.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TextEdit1.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TXT_SMS_Auth_Key.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TXT_SMS_User.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TXT_SMS_Domain.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Group_OK_Cancel, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Group_OK_Cancel.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub

    Friend WithEvents GroupControl1 As DevExpress.XtraEditors.GroupControl
    Friend WithEvents TXT_SMS_Result As System.Windows.Forms.TextBox
    Friend WithEvents BTN_Show_Pass As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents Group_OK_Cancel As DevExpress.XtraEditors.GroupControl
    Friend WithEvents BTN_Cancel As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents BTN_OK As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents LabelControl2 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents LabelControl1 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents TXT_SMS_Domain As DevExpress.XtraEditors.TextEdit
    Friend WithEvents LabelControl6 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents LabelControl5 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents LabelControl4 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents LabelControl3 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents TextEdit2 As DevExpress.XtraEditors.TextEdit
    Friend WithEvents TextEdit1 As DevExpress.XtraEditors.TextEdit
    Friend WithEvents TXT_SMS_Auth_Key As DevExpress.XtraEditors.TextEdit
    Friend WithEvents TXT_SMS_User As DevExpress.XtraEditors.TextEdit
    Friend WithEvents TextEdit3 As DevExpress.XtraEditors.TextEdit
    Friend WithEvents CHK_Enabled As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents LabelControl8 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents SplashScreenManager1 As DevExpress.XtraSplashScreen.SplashScreenManager
End Class
