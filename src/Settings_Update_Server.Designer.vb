<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Settings_Update_Server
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Settings_Update_Server))
        Me.GroupControl1 = New DevExpress.XtraEditors.GroupControl()
        Me.BTN_Show_Pass = New DevExpress.XtraEditors.SimpleButton()
        Me.CHK_Auto_Update = New DevExpress.XtraEditors.CheckEdit()
        Me.LabelControl4 = New DevExpress.XtraEditors.LabelControl()
        Me.LabelControl3 = New DevExpress.XtraEditors.LabelControl()
        Me.LabelControl2 = New DevExpress.XtraEditors.LabelControl()
        Me.LabelControl6 = New DevExpress.XtraEditors.LabelControl()
        Me.LabelControl5 = New DevExpress.XtraEditors.LabelControl()
        Me.LabelControl1 = New DevExpress.XtraEditors.LabelControl()
        Me.TXT_Srv_Pass = New DevExpress.XtraEditors.TextEdit()
        Me.TXT_Srv_User = New DevExpress.XtraEditors.TextEdit()
        Me.TXT_Srv_Path_B2B_Connector = New DevExpress.XtraEditors.TextEdit()
        Me.TXT_Srv_Path_ERP_Manager = New DevExpress.XtraEditors.TextEdit()
        Me.TXT_Srv_Address = New DevExpress.XtraEditors.TextEdit()
        Me.Group_OK_Cancel = New DevExpress.XtraEditors.GroupControl()
        Me.BTN_Cancel = New DevExpress.XtraEditors.SimpleButton()
        Me.BTN_OK = New DevExpress.XtraEditors.SimpleButton()
        Me.GroupControl2 = New DevExpress.XtraEditors.GroupControl()
        Me.BTN_AutoComplete = New DevExpress.XtraEditors.SimpleButton()
        Me.BTN_Check_Connection = New DevExpress.XtraEditors.SimpleButton()
        CType(Me.GroupControl1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupControl1.SuspendLayout()
        CType(Me.CHK_Auto_Update.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TXT_Srv_Pass.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TXT_Srv_User.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TXT_Srv_Path_B2B_Connector.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TXT_Srv_Path_ERP_Manager.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TXT_Srv_Address.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Group_OK_Cancel, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Group_OK_Cancel.SuspendLayout()
        CType(Me.GroupControl2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupControl2.SuspendLayout()
        Me.SuspendLayout()
        '
        'GroupControl1
        '
        Me.GroupControl1.AppearanceCaption.BorderColor = DevExpress.LookAndFeel.DXSkinColors.FillColors.Primary
        Me.GroupControl1.AppearanceCaption.Options.UseBorderColor = True
        Me.GroupControl1.Controls.Add(Me.BTN_Show_Pass)
        Me.GroupControl1.Controls.Add(Me.CHK_Auto_Update)
        Me.GroupControl1.Controls.Add(Me.LabelControl4)
        Me.GroupControl1.Controls.Add(Me.LabelControl3)
        Me.GroupControl1.Controls.Add(Me.LabelControl2)
        Me.GroupControl1.Controls.Add(Me.LabelControl6)
        Me.GroupControl1.Controls.Add(Me.LabelControl5)
        Me.GroupControl1.Controls.Add(Me.LabelControl1)
        Me.GroupControl1.Controls.Add(Me.TXT_Srv_Pass)
        Me.GroupControl1.Controls.Add(Me.TXT_Srv_User)
        Me.GroupControl1.Controls.Add(Me.TXT_Srv_Path_B2B_Connector)
        Me.GroupControl1.Controls.Add(Me.TXT_Srv_Path_ERP_Manager)
        Me.GroupControl1.Controls.Add(Me.TXT_Srv_Address)
        Me.GroupControl1.Location = New System.Drawing.Point(6, 6)
        Me.GroupControl1.Name = "GroupControl1"
        Me.GroupControl1.Size = New System.Drawing.Size(583, 184)
        Me.GroupControl1.TabIndex = 1
        Me.GroupControl1.Text = "Στοιχεία Σύνδεσης με Update Server"
        '
        'BTN_Show_Pass
        '
        Me.BTN_Show_Pass.Appearance.BackColor = System.Drawing.SystemColors.Control
        Me.BTN_Show_Pass.Appearance.Options.UseBackColor = True
        Me.BTN_Show_Pass.ImageOptions.Image = CType(resources.GetObject("BTN_Show_Pass.ImageOptions.Image"), System.Drawing.Image)
        Me.BTN_Show_Pass.ImageOptions.Location = DevExpress.XtraEditors.ImageLocation.MiddleCenter
        Me.BTN_Show_Pass.Location = New System.Drawing.Point(555, 129)
        Me.BTN_Show_Pass.Name = "BTN_Show_Pass"
        Me.BTN_Show_Pass.PaintStyle = DevExpress.XtraEditors.Controls.PaintStyles.Light
        Me.BTN_Show_Pass.Size = New System.Drawing.Size(20, 20)
        Me.BTN_Show_Pass.TabIndex = 12
        '
        'CHK_Auto_Update
        '
        Me.CHK_Auto_Update.Location = New System.Drawing.Point(212, 156)
        Me.CHK_Auto_Update.Name = "CHK_Auto_Update"
        Me.CHK_Auto_Update.Properties.Caption = "(Κατά την Εκκίνηση)"
        Me.CHK_Auto_Update.Size = New System.Drawing.Size(166, 20)
        Me.CHK_Auto_Update.TabIndex = 6
        '
        'LabelControl4
        '
        Me.LabelControl4.Location = New System.Drawing.Point(6, 159)
        Me.LabelControl4.Name = "LabelControl4"
        Me.LabelControl4.Size = New System.Drawing.Size(174, 13)
        Me.LabelControl4.TabIndex = 1
        Me.LabelControl4.Text = "Αυτόματος Έλεγχος Αναβαθμίσεων:"
        '
        'LabelControl3
        '
        Me.LabelControl3.Location = New System.Drawing.Point(5, 133)
        Me.LabelControl3.Name = "LabelControl3"
        Me.LabelControl3.Size = New System.Drawing.Size(157, 13)
        Me.LabelControl3.TabIndex = 1
        Me.LabelControl3.Text = "Κωδικός Πρόσβασης (Password):"
        '
        'LabelControl2
        '
        Me.LabelControl2.Location = New System.Drawing.Point(5, 107)
        Me.LabelControl2.Name = "LabelControl2"
        Me.LabelControl2.Size = New System.Drawing.Size(134, 13)
        Me.LabelControl2.TabIndex = 1
        Me.LabelControl2.Text = "Όνομα Χρήστη (Username):"
        '
        'LabelControl6
        '
        Me.LabelControl6.Location = New System.Drawing.Point(5, 81)
        Me.LabelControl6.Name = "LabelControl6"
        Me.LabelControl6.Size = New System.Drawing.Size(201, 13)
        Me.LabelControl6.TabIndex = 1
        Me.LabelControl6.Text = "Φάκελος Αναβαθμίσεων (B2B Connector):"
        '
        'LabelControl5
        '
        Me.LabelControl5.Location = New System.Drawing.Point(5, 55)
        Me.LabelControl5.Name = "LabelControl5"
        Me.LabelControl5.Size = New System.Drawing.Size(194, 13)
        Me.LabelControl5.TabIndex = 1
        Me.LabelControl5.Text = "Φάκελος Αναβαθμίσεων (ERP Manager):"
        '
        'LabelControl1
        '
        Me.LabelControl1.Location = New System.Drawing.Point(5, 29)
        Me.LabelControl1.Name = "LabelControl1"
        Me.LabelControl1.Size = New System.Drawing.Size(182, 13)
        Me.LabelControl1.TabIndex = 1
        Me.LabelControl1.Text = "Διεύθυνση Σύνδεσης (Hostname / IP):"
        '
        'TXT_Srv_Pass
        '
        Me.TXT_Srv_Pass.Location = New System.Drawing.Point(212, 130)
        Me.TXT_Srv_Pass.Name = "TXT_Srv_Pass"
        Me.TXT_Srv_Pass.Properties.MaxLength = 100
        Me.TXT_Srv_Pass.Properties.PasswordChar = Global.Microsoft.VisualBasic.ChrW(42)
        Me.TXT_Srv_Pass.Size = New System.Drawing.Size(338, 20)
        Me.TXT_Srv_Pass.TabIndex = 5
        '
        'TXT_Srv_User
        '
        Me.TXT_Srv_User.Location = New System.Drawing.Point(212, 104)
        Me.TXT_Srv_User.Name = "TXT_Srv_User"
        Me.TXT_Srv_User.Properties.MaxLength = 100
        Me.TXT_Srv_User.Size = New System.Drawing.Size(365, 20)
        Me.TXT_Srv_User.TabIndex = 4
        '
        'TXT_Srv_Path_B2B_Connector
        '
        Me.TXT_Srv_Path_B2B_Connector.Location = New System.Drawing.Point(212, 78)
        Me.TXT_Srv_Path_B2B_Connector.Name = "TXT_Srv_Path_B2B_Connector"
        Me.TXT_Srv_Path_B2B_Connector.Properties.MaxLength = 100
        Me.TXT_Srv_Path_B2B_Connector.Size = New System.Drawing.Size(365, 20)
        Me.TXT_Srv_Path_B2B_Connector.TabIndex = 3
        Me.TXT_Srv_Path_B2B_Connector.Tag = ""
        '
        'TXT_Srv_Path_ERP_Manager
        '
        Me.TXT_Srv_Path_ERP_Manager.Location = New System.Drawing.Point(212, 52)
        Me.TXT_Srv_Path_ERP_Manager.Name = "TXT_Srv_Path_ERP_Manager"
        Me.TXT_Srv_Path_ERP_Manager.Properties.MaxLength = 100
        Me.TXT_Srv_Path_ERP_Manager.Size = New System.Drawing.Size(365, 20)
        Me.TXT_Srv_Path_ERP_Manager.TabIndex = 2
        Me.TXT_Srv_Path_ERP_Manager.Tag = ""
        '
        'TXT_Srv_Address
        '
        Me.TXT_Srv_Address.Location = New System.Drawing.Point(212, 26)
        Me.TXT_Srv_Address.Name = "TXT_Srv_Address"
        Me.TXT_Srv_Address.Properties.MaxLength = 100
        Me.TXT_Srv_Address.Size = New System.Drawing.Size(365, 20)
        Me.TXT_Srv_Address.TabIndex = 1
        Me.TXT_Srv_Address.Tag = ""
        '
        'Group_OK_Cancel
        '
        Me.Group_OK_Cancel.Controls.Add(Me.BTN_Cancel)
        Me.Group_OK_Cancel.Controls.Add(Me.BTN_OK)
        Me.Group_OK_Cancel.Location = New System.Drawing.Point(6, 236)
        Me.Group_OK_Cancel.Name = "Group_OK_Cancel"
        Me.Group_OK_Cancel.ShowCaption = False
        Me.Group_OK_Cancel.Size = New System.Drawing.Size(583, 34)
        Me.Group_OK_Cancel.TabIndex = 3
        Me.Group_OK_Cancel.Text = "GroupControl1"
        '
        'BTN_Cancel
        '
        Me.BTN_Cancel.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.BTN_Cancel.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.BTN_Cancel.ImageOptions.Image = CType(resources.GetObject("BTN_Cancel.ImageOptions.Image"), System.Drawing.Image)
        Me.BTN_Cancel.Location = New System.Drawing.Point(433, 5)
        Me.BTN_Cancel.Name = "BTN_Cancel"
        Me.BTN_Cancel.Size = New System.Drawing.Size(145, 24)
        Me.BTN_Cancel.TabIndex = 2
        Me.BTN_Cancel.Text = "Ακύρωση"
        '
        'BTN_OK
        '
        Me.BTN_OK.ImageOptions.Image = CType(resources.GetObject("BTN_OK.ImageOptions.Image"), System.Drawing.Image)
        Me.BTN_OK.Location = New System.Drawing.Point(5, 5)
        Me.BTN_OK.Name = "BTN_OK"
        Me.BTN_OK.Size = New System.Drawing.Size(145, 24)
        Me.BTN_OK.TabIndex = 1
        Me.BTN_OK.Text = "Καταχώρηση"
        '
        'GroupControl2
        '
        Me.GroupControl2.Controls.Add(Me.BTN_AutoComplete)
        Me.GroupControl2.Controls.Add(Me.BTN_Check_Connection)
        Me.GroupControl2.Location = New System.Drawing.Point(6, 196)
        Me.GroupControl2.Name = "GroupControl2"
        Me.GroupControl2.ShowCaption = False
        Me.GroupControl2.Size = New System.Drawing.Size(583, 34)
        Me.GroupControl2.TabIndex = 2
        Me.GroupControl2.Text = "GroupControl1"
        '
        'BTN_AutoComplete
        '
        Me.BTN_AutoComplete.ImageOptions.Image = My.Resources.Resources.editname_16x16
        Me.BTN_AutoComplete.Location = New System.Drawing.Point(6, 5)
        Me.BTN_AutoComplete.Name = "BTN_AutoComplete"
        Me.BTN_AutoComplete.Size = New System.Drawing.Size(210, 24)
        Me.BTN_AutoComplete.TabIndex = 1
        Me.BTN_AutoComplete.Text = "Αυτόματη Συμπλήρωση Ρυθμίσεων"
        '
        'BTN_Check_Connection
        '
        Me.BTN_Check_Connection.ImageOptions.Image = CType(resources.GetObject("BTN_Check_Connection.ImageOptions.Image"), System.Drawing.Image)
        Me.BTN_Check_Connection.Location = New System.Drawing.Point(367, 5)
        Me.BTN_Check_Connection.Name = "BTN_Check_Connection"
        Me.BTN_Check_Connection.Size = New System.Drawing.Size(210, 24)
        Me.BTN_Check_Connection.TabIndex = 2
        Me.BTN_Check_Connection.Text = "Έλεγχος"
        '
        'Settings_Update_Server
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(596, 276)
        Me.Controls.Add(Me.GroupControl2)
        Me.Controls.Add(Me.Group_OK_Cancel)
        Me.Controls.Add(Me.GroupControl1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.Fixed3D
        Me.IconOptions.Image = CType(resources.GetObject("Settings_Update_Server.IconOptions.Image"), System.Drawing.Image)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "Settings_Update_Server"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Ρυθμίσεις Σύνδεσης με Update Server"
        CType(Me.GroupControl1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupControl1.ResumeLayout(False)
        Me.GroupControl1.PerformLayout()
        CType(Me.CHK_Auto_Update.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TXT_Srv_Pass.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TXT_Srv_User.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TXT_Srv_Path_B2B_Connector.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TXT_Srv_Path_ERP_Manager.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TXT_Srv_Address.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Group_OK_Cancel, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Group_OK_Cancel.ResumeLayout(False)
        CType(Me.GroupControl2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupControl2.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub

    Friend WithEvents GroupControl1 As DevExpress.XtraEditors.GroupControl
    Friend WithEvents LabelControl3 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents LabelControl2 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents LabelControl1 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents TXT_Srv_Pass As DevExpress.XtraEditors.TextEdit
    Friend WithEvents TXT_Srv_User As DevExpress.XtraEditors.TextEdit
    Friend WithEvents TXT_Srv_Address As DevExpress.XtraEditors.TextEdit
    Friend WithEvents Group_OK_Cancel As DevExpress.XtraEditors.GroupControl
    Friend WithEvents BTN_Cancel As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents BTN_OK As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents CHK_Auto_Update As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents LabelControl4 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents GroupControl2 As DevExpress.XtraEditors.GroupControl
    Friend WithEvents BTN_Check_Connection As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents BTN_Show_Pass As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents LabelControl5 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents TXT_Srv_Path_ERP_Manager As DevExpress.XtraEditors.TextEdit
    Friend WithEvents BTN_AutoComplete As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents LabelControl6 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents TXT_Srv_Path_B2B_Connector As DevExpress.XtraEditors.TextEdit
End Class
