<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Settings_Taxis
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Settings_Taxis))
        Me.GroupControl1 = New DevExpress.XtraEditors.GroupControl()
        Me.BTN_AutoAdd_Address = New DevExpress.XtraEditors.SimpleButton()
        Me.BTN_Show_Pass = New DevExpress.XtraEditors.SimpleButton()
        Me.TXT_Password = New DevExpress.XtraEditors.TextEdit()
        Me.TXT_Username = New DevExpress.XtraEditors.TextEdit()
        Me.TXT_AFM = New DevExpress.XtraEditors.TextEdit()
        Me.TXT_Address = New DevExpress.XtraEditors.TextEdit()
        Me.Label13 = New System.Windows.Forms.Label()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.Label15 = New System.Windows.Forms.Label()
        Me.Label16 = New System.Windows.Forms.Label()
        Me.GroupControl2 = New DevExpress.XtraEditors.GroupControl()
        Me.BTN_Check_Connection = New DevExpress.XtraEditors.SimpleButton()
        Me.Group_OK_Cancel = New DevExpress.XtraEditors.GroupControl()
        Me.BTN_Cancel = New DevExpress.XtraEditors.SimpleButton()
        Me.BTN_OK = New DevExpress.XtraEditors.SimpleButton()
        CType(Me.GroupControl1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupControl1.SuspendLayout()
        CType(Me.TXT_Password.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TXT_Username.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TXT_AFM.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TXT_Address.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GroupControl2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupControl2.SuspendLayout()
        CType(Me.Group_OK_Cancel, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Group_OK_Cancel.SuspendLayout()
        Me.SuspendLayout()
        '
        'GroupControl1
        '
        Me.GroupControl1.AppearanceCaption.BorderColor = System.Drawing.Color.Lavender
        Me.GroupControl1.AppearanceCaption.Options.UseBorderColor = True
        Me.GroupControl1.Controls.Add(Me.BTN_AutoAdd_Address)
        Me.GroupControl1.Controls.Add(Me.BTN_Show_Pass)
        Me.GroupControl1.Controls.Add(Me.TXT_Password)
        Me.GroupControl1.Controls.Add(Me.TXT_Username)
        Me.GroupControl1.Controls.Add(Me.TXT_AFM)
        Me.GroupControl1.Controls.Add(Me.TXT_Address)
        Me.GroupControl1.Controls.Add(Me.Label13)
        Me.GroupControl1.Controls.Add(Me.Label7)
        Me.GroupControl1.Controls.Add(Me.Label15)
        Me.GroupControl1.Controls.Add(Me.Label16)
        Me.GroupControl1.Location = New System.Drawing.Point(9, 9)
        Me.GroupControl1.Margin = New System.Windows.Forms.Padding(4)
        Me.GroupControl1.Name = "GroupControl1"
        Me.GroupControl1.Size = New System.Drawing.Size(814, 190)
        Me.GroupControl1.TabIndex = 41
        Me.GroupControl1.Text = "Στοιχεία Σύνδεσης με Taxis (Αφορά όλους τους χρήστες)"
        '
        'BTN_AutoAdd_Address
        '
        Me.BTN_AutoAdd_Address.Appearance.BackColor = System.Drawing.SystemColors.Control
        Me.BTN_AutoAdd_Address.Appearance.Options.UseBackColor = True
        Me.BTN_AutoAdd_Address.ImageOptions.Image = My.Resources.Resources.suggestion_16x16
        Me.BTN_AutoAdd_Address.ImageOptions.Location = DevExpress.XtraEditors.ImageLocation.MiddleCenter
        Me.BTN_AutoAdd_Address.Location = New System.Drawing.Point(776, 36)
        Me.BTN_AutoAdd_Address.Margin = New System.Windows.Forms.Padding(4)
        Me.BTN_AutoAdd_Address.Name = "BTN_AutoAdd_Address"
        Me.BTN_AutoAdd_Address.PaintStyle = DevExpress.XtraEditors.Controls.PaintStyles.Light
        Me.BTN_AutoAdd_Address.Size = New System.Drawing.Size(32, 31)
        Me.BTN_AutoAdd_Address.TabIndex = 12
        Me.BTN_AutoAdd_Address.ToolTip = "Αυτόματη Συμπλήρωση προεπιλεγμένης διεύθυνσης"
        '
        'BTN_Show_Pass
        '
        Me.BTN_Show_Pass.Appearance.BackColor = System.Drawing.SystemColors.Control
        Me.BTN_Show_Pass.Appearance.Options.UseBackColor = True
        Me.BTN_Show_Pass.ImageOptions.Image = CType(resources.GetObject("BTN_Show_Pass.ImageOptions.Image"), System.Drawing.Image)
        Me.BTN_Show_Pass.ImageOptions.Location = DevExpress.XtraEditors.ImageLocation.MiddleCenter
        Me.BTN_Show_Pass.Location = New System.Drawing.Point(776, 150)
        Me.BTN_Show_Pass.Margin = New System.Windows.Forms.Padding(4)
        Me.BTN_Show_Pass.Name = "BTN_Show_Pass"
        Me.BTN_Show_Pass.PaintStyle = DevExpress.XtraEditors.Controls.PaintStyles.Light
        Me.BTN_Show_Pass.Size = New System.Drawing.Size(32, 31)
        Me.BTN_Show_Pass.TabIndex = 12
        '
        'TXT_Password
        '
        Me.TXT_Password.EditValue = ""
        Me.TXT_Password.Location = New System.Drawing.Point(252, 152)
        Me.TXT_Password.Margin = New System.Windows.Forms.Padding(4)
        Me.TXT_Password.Name = "TXT_Password"
        Me.TXT_Password.Properties.PasswordChar = Global.Microsoft.VisualBasic.ChrW(42)
        Me.TXT_Password.Size = New System.Drawing.Size(516, 26)
        Me.TXT_Password.TabIndex = 4
        '
        'TXT_Username
        '
        Me.TXT_Username.EditValue = ""
        Me.TXT_Username.Location = New System.Drawing.Point(252, 114)
        Me.TXT_Username.Margin = New System.Windows.Forms.Padding(4)
        Me.TXT_Username.Name = "TXT_Username"
        Me.TXT_Username.Size = New System.Drawing.Size(556, 26)
        Me.TXT_Username.TabIndex = 3
        '
        'TXT_AFM
        '
        Me.TXT_AFM.EditValue = ""
        Me.TXT_AFM.Location = New System.Drawing.Point(252, 76)
        Me.TXT_AFM.Margin = New System.Windows.Forms.Padding(4)
        Me.TXT_AFM.Name = "TXT_AFM"
        Me.TXT_AFM.Size = New System.Drawing.Size(556, 26)
        Me.TXT_AFM.TabIndex = 2
        '
        'TXT_Address
        '
        Me.TXT_Address.EditValue = ""
        Me.TXT_Address.Location = New System.Drawing.Point(252, 38)
        Me.TXT_Address.Margin = New System.Windows.Forms.Padding(4)
        Me.TXT_Address.Name = "TXT_Address"
        Me.TXT_Address.Size = New System.Drawing.Size(516, 26)
        Me.TXT_Address.TabIndex = 1
        '
        'Label13
        '
        Me.Label13.AutoSize = True
        Me.Label13.ForeColor = System.Drawing.Color.FromArgb(CType(CType(40, Byte), Integer), CType(CType(40, Byte), Integer), CType(CType(40, Byte), Integer))
        Me.Label13.Location = New System.Drawing.Point(9, 42)
        Me.Label13.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(185, 19)
        Me.Label13.TabIndex = 1
        Me.Label13.Text = "Διεύθυνση Επικοινωνίας:"
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.ForeColor = System.Drawing.Color.FromArgb(CType(CType(40, Byte), Integer), CType(CType(40, Byte), Integer), CType(CType(40, Byte), Integer))
        Me.Label7.Location = New System.Drawing.Point(8, 80)
        Me.Label7.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(118, 19)
        Me.Label7.TabIndex = 1
        Me.Label7.Text = "Α.Φ.Μ Χρήστη:"
        '
        'Label15
        '
        Me.Label15.AutoSize = True
        Me.Label15.ForeColor = System.Drawing.Color.FromArgb(CType(CType(40, Byte), Integer), CType(CType(40, Byte), Integer), CType(CType(40, Byte), Integer))
        Me.Label15.Location = New System.Drawing.Point(8, 118)
        Me.Label15.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(210, 19)
        Me.Label15.TabIndex = 1
        Me.Label15.Text = "Όνομα Χρήστη (Username):"
        '
        'Label16
        '
        Me.Label16.AutoSize = True
        Me.Label16.ForeColor = System.Drawing.Color.FromArgb(CType(CType(40, Byte), Integer), CType(CType(40, Byte), Integer), CType(CType(40, Byte), Integer))
        Me.Label16.Location = New System.Drawing.Point(8, 156)
        Me.Label16.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(215, 19)
        Me.Label16.TabIndex = 1
        Me.Label16.Text = "Κωδικός Χρήστη (Password):"
        '
        'GroupControl2
        '
        Me.GroupControl2.Controls.Add(Me.BTN_Check_Connection)
        Me.GroupControl2.Location = New System.Drawing.Point(9, 208)
        Me.GroupControl2.Margin = New System.Windows.Forms.Padding(4)
        Me.GroupControl2.Name = "GroupControl2"
        Me.GroupControl2.ShowCaption = False
        Me.GroupControl2.Size = New System.Drawing.Size(814, 50)
        Me.GroupControl2.TabIndex = 43
        Me.GroupControl2.Text = "GroupControl1"
        '
        'BTN_Check_Connection
        '
        Me.BTN_Check_Connection.ImageOptions.Image = CType(resources.GetObject("BTN_Check_Connection.ImageOptions.Image"), System.Drawing.Image)
        Me.BTN_Check_Connection.Location = New System.Drawing.Point(8, 7)
        Me.BTN_Check_Connection.Margin = New System.Windows.Forms.Padding(4)
        Me.BTN_Check_Connection.Name = "BTN_Check_Connection"
        Me.BTN_Check_Connection.Size = New System.Drawing.Size(218, 35)
        Me.BTN_Check_Connection.TabIndex = 5
        Me.BTN_Check_Connection.Text = "Έλεγχος"
        '
        'Group_OK_Cancel
        '
        Me.Group_OK_Cancel.Controls.Add(Me.BTN_Cancel)
        Me.Group_OK_Cancel.Controls.Add(Me.BTN_OK)
        Me.Group_OK_Cancel.Location = New System.Drawing.Point(9, 266)
        Me.Group_OK_Cancel.Margin = New System.Windows.Forms.Padding(4)
        Me.Group_OK_Cancel.Name = "Group_OK_Cancel"
        Me.Group_OK_Cancel.ShowCaption = False
        Me.Group_OK_Cancel.Size = New System.Drawing.Size(814, 50)
        Me.Group_OK_Cancel.TabIndex = 44
        Me.Group_OK_Cancel.Text = "GroupControl1"
        '
        'BTN_Cancel
        '
        Me.BTN_Cancel.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.BTN_Cancel.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.BTN_Cancel.ImageOptions.Image = CType(resources.GetObject("BTN_Cancel.ImageOptions.Image"), System.Drawing.Image)
        Me.BTN_Cancel.Location = New System.Drawing.Point(590, 7)
        Me.BTN_Cancel.Margin = New System.Windows.Forms.Padding(4)
        Me.BTN_Cancel.Name = "BTN_Cancel"
        Me.BTN_Cancel.Size = New System.Drawing.Size(218, 35)
        Me.BTN_Cancel.TabIndex = 7
        Me.BTN_Cancel.Text = "Ακύρωση"
        '
        'BTN_OK
        '
        Me.BTN_OK.ImageOptions.Image = CType(resources.GetObject("BTN_OK.ImageOptions.Image"), System.Drawing.Image)
        Me.BTN_OK.Location = New System.Drawing.Point(8, 7)
        Me.BTN_OK.Margin = New System.Windows.Forms.Padding(4)
        Me.BTN_OK.Name = "BTN_OK"
        Me.BTN_OK.Size = New System.Drawing.Size(218, 35)
        Me.BTN_OK.TabIndex = 6
        Me.BTN_OK.Text = "Καταχώρηση"
        '
        'Settings_Taxis
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(9.0!, 19.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(831, 324)
        Me.Controls.Add(Me.GroupControl2)
        Me.Controls.Add(Me.Group_OK_Cancel)
        Me.Controls.Add(Me.GroupControl1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.Fixed3D
        Me.IconOptions.Image = My.Resources.Resources.gsis_logo_16x16
        Me.Margin = New System.Windows.Forms.Padding(4)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "Settings_Taxis"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Ρυθμίσεις Σύνδεσης με Taxis"
        CType(Me.GroupControl1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupControl1.ResumeLayout(False)
        Me.GroupControl1.PerformLayout()
        CType(Me.TXT_Password.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TXT_Username.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TXT_AFM.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TXT_Address.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GroupControl2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupControl2.ResumeLayout(False)
        CType(Me.Group_OK_Cancel, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Group_OK_Cancel.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub

    Friend WithEvents GroupControl1 As DevExpress.XtraEditors.GroupControl
    Friend WithEvents Label13 As Label
    Friend WithEvents Label7 As Label
    Friend WithEvents Label15 As Label
    Friend WithEvents Label16 As Label
    Friend WithEvents GroupControl2 As DevExpress.XtraEditors.GroupControl
    Friend WithEvents BTN_Check_Connection As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents Group_OK_Cancel As DevExpress.XtraEditors.GroupControl
    Friend WithEvents BTN_Cancel As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents BTN_OK As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents TXT_Password As DevExpress.XtraEditors.TextEdit
    Friend WithEvents TXT_Username As DevExpress.XtraEditors.TextEdit
    Friend WithEvents TXT_AFM As DevExpress.XtraEditors.TextEdit
    Friend WithEvents TXT_Address As DevExpress.XtraEditors.TextEdit
    Friend WithEvents BTN_Show_Pass As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents BTN_AutoAdd_Address As DevExpress.XtraEditors.SimpleButton
End Class
