<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Settings_DataBase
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
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Settings_DataBase))
        Me.GroupControl1 = New DevExpress.XtraEditors.GroupControl()
        Me.BTN_Show_Pass = New DevExpress.XtraEditors.SimpleButton()
        Me.BTN_Check_Connection = New DevExpress.XtraEditors.SimpleButton()
        Me.LabelControl4 = New DevExpress.XtraEditors.LabelControl()
        Me.LabelControl3 = New DevExpress.XtraEditors.LabelControl()
        Me.LabelControl2 = New DevExpress.XtraEditors.LabelControl()
        Me.LabelControl1 = New DevExpress.XtraEditors.LabelControl()
        Me.TXT_DB_Pass = New DevExpress.XtraEditors.TextEdit()
        Me.TXT_DB_User = New DevExpress.XtraEditors.TextEdit()
        Me.TXT_DB_Port = New DevExpress.XtraEditors.TextEdit()
        Me.TXT_DB_Host = New DevExpress.XtraEditors.TextEdit()
        Me.GroupControl2 = New DevExpress.XtraEditors.GroupControl()
        Me.LabelControl6 = New DevExpress.XtraEditors.LabelControl()
        Me.LabelControl5 = New DevExpress.XtraEditors.LabelControl()
        Me.LB_DEM = New System.Windows.Forms.ListBox()
        Me.LB_PEG = New System.Windows.Forms.ListBox()
        Me.BTN_Check_Base = New DevExpress.XtraEditors.SimpleButton()
        Me.BehaviorManager1 = New DevExpress.Utils.Behaviors.BehaviorManager(Me.components)
        Me.SplashScreenManager1 = New DevExpress.XtraSplashScreen.SplashScreenManager(Me, GetType(Global.SelteVel_ERP_Manager.WaitForm_Common), True, True)
        Me.BTN_Create_Database = New DevExpress.XtraEditors.SimpleButton()
        Me.BTN_Drop_Database = New DevExpress.XtraEditors.SimpleButton()
        Me.BTN_Backup = New DevExpress.XtraEditors.SimpleButton()
        Me.GroupControl3 = New DevExpress.XtraEditors.GroupControl()
        Me.BTN_DataBase_Update = New DevExpress.XtraEditors.SimpleButton()
        Me.Group_OK_Cancel = New DevExpress.XtraEditors.GroupControl()
        Me.BTN_Cancel = New DevExpress.XtraEditors.SimpleButton()
        Me.BTN_OK = New DevExpress.XtraEditors.SimpleButton()
        Me.CHK_Cloud_DB = New DevExpress.XtraEditors.CheckEdit()
        Me.GroupControl4 = New DevExpress.XtraEditors.GroupControl()
        CType(Me.GroupControl1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupControl1.SuspendLayout()
        CType(Me.TXT_DB_Pass.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TXT_DB_User.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TXT_DB_Port.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TXT_DB_Host.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GroupControl2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupControl2.SuspendLayout()
        CType(Me.BehaviorManager1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GroupControl3, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupControl3.SuspendLayout()
        CType(Me.Group_OK_Cancel, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Group_OK_Cancel.SuspendLayout()
        CType(Me.CHK_Cloud_DB.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GroupControl4, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupControl4.SuspendLayout()
        Me.SuspendLayout()
        '
        'GroupControl1
        '
        Me.GroupControl1.AppearanceCaption.BorderColor = DevExpress.LookAndFeel.DXSkinColors.FillColors.Primary
        Me.GroupControl1.AppearanceCaption.Options.UseBorderColor = True
        Me.GroupControl1.Controls.Add(Me.BTN_Show_Pass)
        Me.GroupControl1.Controls.Add(Me.BTN_Check_Connection)
        Me.GroupControl1.Controls.Add(Me.LabelControl4)
        Me.GroupControl1.Controls.Add(Me.LabelControl3)
        Me.GroupControl1.Controls.Add(Me.LabelControl2)
        Me.GroupControl1.Controls.Add(Me.LabelControl1)
        Me.GroupControl1.Controls.Add(Me.TXT_DB_Pass)
        Me.GroupControl1.Controls.Add(Me.TXT_DB_User)
        Me.GroupControl1.Controls.Add(Me.TXT_DB_Port)
        Me.GroupControl1.Controls.Add(Me.TXT_DB_Host)
        Me.GroupControl1.Location = New System.Drawing.Point(6, 6)
        Me.GroupControl1.Name = "GroupControl1"
        Me.GroupControl1.Size = New System.Drawing.Size(583, 158)
        Me.GroupControl1.TabIndex = 1
        Me.GroupControl1.TabStop = True
        Me.GroupControl1.Text = "Στοιχεία Σύνδεσης με MySQL Server"
        '
        'BTN_Show_Pass
        '
        Me.BTN_Show_Pass.Appearance.BackColor = System.Drawing.SystemColors.Control
        Me.BTN_Show_Pass.Appearance.Options.UseBackColor = True
        Me.BTN_Show_Pass.Enabled = False
        Me.BTN_Show_Pass.ImageOptions.Image = CType(resources.GetObject("BTN_Show_Pass.ImageOptions.Image"), System.Drawing.Image)
        Me.BTN_Show_Pass.ImageOptions.Location = DevExpress.XtraEditors.ImageLocation.MiddleLeft
        Me.BTN_Show_Pass.Location = New System.Drawing.Point(556, 103)
        Me.BTN_Show_Pass.Name = "BTN_Show_Pass"
        Me.BTN_Show_Pass.PaintStyle = DevExpress.XtraEditors.Controls.PaintStyles.Light
        Me.BTN_Show_Pass.Size = New System.Drawing.Size(20, 20)
        Me.BTN_Show_Pass.TabIndex = 12
        Me.BTN_Show_Pass.TabStop = False
        '
        'BTN_Check_Connection
        '
        Me.BTN_Check_Connection.ImageOptions.Image = CType(resources.GetObject("BTN_Check_Connection.ImageOptions.Image"), System.Drawing.Image)
        Me.BTN_Check_Connection.Location = New System.Drawing.Point(115, 130)
        Me.BTN_Check_Connection.Name = "BTN_Check_Connection"
        Me.BTN_Check_Connection.Size = New System.Drawing.Size(463, 23)
        Me.BTN_Check_Connection.TabIndex = 5
        Me.BTN_Check_Connection.Text = "Έλεγχος Σύνδεσης με MySQL Server"
        '
        'LabelControl4
        '
        Me.LabelControl4.Location = New System.Drawing.Point(5, 107)
        Me.LabelControl4.Name = "LabelControl4"
        Me.LabelControl4.Size = New System.Drawing.Size(43, 13)
        Me.LabelControl4.TabIndex = 1
        Me.LabelControl4.Text = "Κωδικός:"
        '
        'LabelControl3
        '
        Me.LabelControl3.Location = New System.Drawing.Point(5, 81)
        Me.LabelControl3.Name = "LabelControl3"
        Me.LabelControl3.Size = New System.Drawing.Size(75, 13)
        Me.LabelControl3.TabIndex = 1
        Me.LabelControl3.Text = "Όνομα Χρήστη:"
        '
        'LabelControl2
        '
        Me.LabelControl2.Location = New System.Drawing.Point(5, 55)
        Me.LabelControl2.Name = "LabelControl2"
        Me.LabelControl2.Size = New System.Drawing.Size(83, 13)
        Me.LabelControl2.TabIndex = 1
        Me.LabelControl2.Text = "Πόρτα Σύνδεσης:"
        '
        'LabelControl1
        '
        Me.LabelControl1.Location = New System.Drawing.Point(5, 29)
        Me.LabelControl1.Name = "LabelControl1"
        Me.LabelControl1.Size = New System.Drawing.Size(103, 13)
        Me.LabelControl1.TabIndex = 1
        Me.LabelControl1.Text = "Διεύθυνση Σύνδεσης:"
        '
        'TXT_DB_Pass
        '
        Me.TXT_DB_Pass.Location = New System.Drawing.Point(115, 104)
        Me.TXT_DB_Pass.Name = "TXT_DB_Pass"
        Me.TXT_DB_Pass.Properties.PasswordChar = Global.Microsoft.VisualBasic.ChrW(42)
        Me.TXT_DB_Pass.Size = New System.Drawing.Size(436, 20)
        Me.TXT_DB_Pass.TabIndex = 4
        '
        'TXT_DB_User
        '
        Me.TXT_DB_User.Location = New System.Drawing.Point(115, 78)
        Me.TXT_DB_User.Name = "TXT_DB_User"
        Me.TXT_DB_User.Size = New System.Drawing.Size(463, 20)
        Me.TXT_DB_User.TabIndex = 3
        '
        'TXT_DB_Port
        '
        Me.TXT_DB_Port.Location = New System.Drawing.Point(115, 52)
        Me.TXT_DB_Port.Name = "TXT_DB_Port"
        Me.TXT_DB_Port.Size = New System.Drawing.Size(463, 20)
        Me.TXT_DB_Port.TabIndex = 2
        '
        'TXT_DB_Host
        '
        Me.TXT_DB_Host.Location = New System.Drawing.Point(115, 26)
        Me.TXT_DB_Host.Name = "TXT_DB_Host"
        Me.TXT_DB_Host.Size = New System.Drawing.Size(463, 20)
        Me.TXT_DB_Host.TabIndex = 1
        '
        'GroupControl2
        '
        Me.GroupControl2.AppearanceCaption.BorderColor = DevExpress.LookAndFeel.DXSkinColors.FillColors.Primary
        Me.GroupControl2.AppearanceCaption.Options.UseBorderColor = True
        Me.GroupControl2.Controls.Add(Me.LabelControl6)
        Me.GroupControl2.Controls.Add(Me.LabelControl5)
        Me.GroupControl2.Controls.Add(Me.LB_DEM)
        Me.GroupControl2.Controls.Add(Me.LB_PEG)
        Me.GroupControl2.Controls.Add(Me.BTN_Check_Base)
        Me.GroupControl2.Location = New System.Drawing.Point(6, 170)
        Me.GroupControl2.Name = "GroupControl2"
        Me.GroupControl2.Size = New System.Drawing.Size(583, 237)
        Me.GroupControl2.TabIndex = 1
        Me.GroupControl2.Text = "Επιλογή DataBase"
        '
        'LabelControl6
        '
        Me.LabelControl6.Appearance.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Me.LabelControl6.Appearance.Options.UseFont = True
        Me.LabelControl6.Appearance.Options.UseTextOptions = True
        Me.LabelControl6.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.LabelControl6.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.None
        Me.LabelControl6.Location = New System.Drawing.Point(297, 30)
        Me.LabelControl6.Name = "LabelControl6"
        Me.LabelControl6.Size = New System.Drawing.Size(281, 23)
        Me.LabelControl6.TabIndex = 21
        Me.LabelControl6.Text = "Manager"
        '
        'LabelControl5
        '
        Me.LabelControl5.Appearance.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Me.LabelControl5.Appearance.Options.UseFont = True
        Me.LabelControl5.Appearance.Options.UseTextOptions = True
        Me.LabelControl5.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.LabelControl5.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.None
        Me.LabelControl5.Location = New System.Drawing.Point(5, 30)
        Me.LabelControl5.Name = "LabelControl5"
        Me.LabelControl5.Size = New System.Drawing.Size(281, 23)
        Me.LabelControl5.TabIndex = 21
        Me.LabelControl5.Text = "Pegasus"
        '
        'LB_DEM
        '
        Me.LB_DEM.FormattingEnabled = True
        Me.LB_DEM.Location = New System.Drawing.Point(297, 56)
        Me.LB_DEM.Name = "LB_DEM"
        Me.LB_DEM.Size = New System.Drawing.Size(281, 147)
        Me.LB_DEM.TabIndex = 2
        '
        'LB_PEG
        '
        Me.LB_PEG.FormattingEnabled = True
        Me.LB_PEG.Location = New System.Drawing.Point(6, 56)
        Me.LB_PEG.Name = "LB_PEG"
        Me.LB_PEG.Size = New System.Drawing.Size(281, 147)
        Me.LB_PEG.TabIndex = 1
        '
        'BTN_Check_Base
        '
        Me.BTN_Check_Base.ImageOptions.Image = CType(resources.GetObject("BTN_Check_Base.ImageOptions.Image"), System.Drawing.Image)
        Me.BTN_Check_Base.Location = New System.Drawing.Point(5, 209)
        Me.BTN_Check_Base.Name = "BTN_Check_Base"
        Me.BTN_Check_Base.Size = New System.Drawing.Size(573, 23)
        Me.BTN_Check_Base.TabIndex = 3
        Me.BTN_Check_Base.Text = "Έλεγχος DataBase Schema"
        '
        'SplashScreenManager1
        '
        Me.SplashScreenManager1.ClosingDelay = 500
        '
        'BTN_Create_Database
        '
        Me.BTN_Create_Database.ImageOptions.Image = Global.SelteVel_ERP_Manager.My.Resources.Resources.addnewdatasource_32x32
        Me.BTN_Create_Database.ImageOptions.Location = DevExpress.XtraEditors.ImageLocation.TopCenter
        Me.BTN_Create_Database.Location = New System.Drawing.Point(5, 26)
        Me.BTN_Create_Database.Name = "BTN_Create_Database"
        Me.BTN_Create_Database.Size = New System.Drawing.Size(171, 54)
        Me.BTN_Create_Database.TabIndex = 1
        Me.BTN_Create_Database.Text = "Κατασκευή DataBase (Manager)"
        Me.BTN_Create_Database.ToolTip = "Κατασκευάζει νέα DataBase, άδεια, με το όνομα που θα ορίσετε"
        Me.BTN_Create_Database.ToolTipIconType = DevExpress.Utils.ToolTipIconType.Hand
        Me.BTN_Create_Database.ToolTipTitle = "Κατασκευή DataBase (Manager)"
        '
        'BTN_Drop_Database
        '
        Me.BTN_Drop_Database.ImageOptions.Image = Global.SelteVel_ERP_Manager.My.Resources.Resources.deletedatasource2_32x32
        Me.BTN_Drop_Database.ImageOptions.Location = DevExpress.XtraEditors.ImageLocation.TopCenter
        Me.BTN_Drop_Database.Location = New System.Drawing.Point(5, 154)
        Me.BTN_Drop_Database.Name = "BTN_Drop_Database"
        Me.BTN_Drop_Database.Size = New System.Drawing.Size(171, 54)
        Me.BTN_Drop_Database.TabIndex = 3
        Me.BTN_Drop_Database.Text = "Διαγραφή DataBase"
        Me.BTN_Drop_Database.ToolTip = "Διαγράφει την DataBase που θα επιλέξετε (Προσοχή, η διαγραφή είναι αμετάκλητη)"
        Me.BTN_Drop_Database.ToolTipIconType = DevExpress.Utils.ToolTipIconType.Hand
        Me.BTN_Drop_Database.ToolTipTitle = "Διαγραφή DataBase"
        '
        'BTN_Backup
        '
        Me.BTN_Backup.ImageOptions.Image = Global.SelteVel_ERP_Manager.My.Resources.Resources.save_32x32
        Me.BTN_Backup.ImageOptions.Location = DevExpress.XtraEditors.ImageLocation.TopCenter
        Me.BTN_Backup.Location = New System.Drawing.Point(5, 213)
        Me.BTN_Backup.Margin = New System.Windows.Forms.Padding(2)
        Me.BTN_Backup.Name = "BTN_Backup"
        Me.BTN_Backup.Size = New System.Drawing.Size(172, 54)
        Me.BTN_Backup.TabIndex = 4
        Me.BTN_Backup.Text = "Backup DataBase"
        Me.BTN_Backup.ToolTip = "Εξάγει τα δεδομένα της DataBase που θα επιλέξετε, σε αρχείο .sql"
        Me.BTN_Backup.ToolTipIconType = DevExpress.Utils.ToolTipIconType.Hand
        Me.BTN_Backup.ToolTipTitle = "Backup DataBase"
        '
        'GroupControl3
        '
        Me.GroupControl3.AppearanceCaption.BorderColor = DevExpress.LookAndFeel.DXSkinColors.FillColors.Success
        Me.GroupControl3.AppearanceCaption.Options.UseBorderColor = True
        Me.GroupControl3.Controls.Add(Me.BTN_DataBase_Update)
        Me.GroupControl3.Controls.Add(Me.BTN_Create_Database)
        Me.GroupControl3.Controls.Add(Me.BTN_Backup)
        Me.GroupControl3.Controls.Add(Me.BTN_Drop_Database)
        Me.GroupControl3.Location = New System.Drawing.Point(595, 6)
        Me.GroupControl3.Name = "GroupControl3"
        Me.GroupControl3.Size = New System.Drawing.Size(181, 481)
        Me.GroupControl3.TabIndex = 3
        Me.GroupControl3.TabStop = True
        Me.GroupControl3.Text = "Εργαλεία Διαχείρισης"
        '
        'BTN_DataBase_Update
        '
        Me.BTN_DataBase_Update.ImageOptions.Image = Global.SelteVel_ERP_Manager.My.Resources.Resources.managedatasource_32x32
        Me.BTN_DataBase_Update.ImageOptions.Location = DevExpress.XtraEditors.ImageLocation.TopCenter
        Me.BTN_DataBase_Update.Location = New System.Drawing.Point(5, 86)
        Me.BTN_DataBase_Update.Name = "BTN_DataBase_Update"
        Me.BTN_DataBase_Update.Size = New System.Drawing.Size(171, 62)
        Me.BTN_DataBase_Update.TabIndex = 2
        Me.BTN_DataBase_Update.Text = "Διαμόρφωση DataBase (Manager)"
        Me.BTN_DataBase_Update.ToolTip = resources.GetString("BTN_DataBase_Update.ToolTip")
        Me.BTN_DataBase_Update.ToolTipTitle = "Διαμόρφωση DataBase (Manager)"
        '
        'Group_OK_Cancel
        '
        Me.Group_OK_Cancel.Controls.Add(Me.BTN_Cancel)
        Me.Group_OK_Cancel.Controls.Add(Me.BTN_OK)
        Me.Group_OK_Cancel.Location = New System.Drawing.Point(6, 453)
        Me.Group_OK_Cancel.Name = "Group_OK_Cancel"
        Me.Group_OK_Cancel.ShowCaption = False
        Me.Group_OK_Cancel.Size = New System.Drawing.Size(583, 34)
        Me.Group_OK_Cancel.TabIndex = 4
        Me.Group_OK_Cancel.TabStop = True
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
        Me.BTN_Cancel.Text = "Έξοδος"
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
        'CHK_Cloud_DB
        '
        Me.CHK_Cloud_DB.Enabled = False
        Me.CHK_Cloud_DB.Location = New System.Drawing.Point(6, 7)
        Me.CHK_Cloud_DB.Name = "CHK_Cloud_DB"
        Me.CHK_Cloud_DB.Properties.Caption = "Cloud Data Base"
        Me.CHK_Cloud_DB.Size = New System.Drawing.Size(193, 20)
        Me.CHK_Cloud_DB.TabIndex = 1
        '
        'GroupControl4
        '
        Me.GroupControl4.Controls.Add(Me.CHK_Cloud_DB)
        Me.GroupControl4.Location = New System.Drawing.Point(6, 413)
        Me.GroupControl4.Name = "GroupControl4"
        Me.GroupControl4.ShowCaption = False
        Me.GroupControl4.Size = New System.Drawing.Size(583, 34)
        Me.GroupControl4.TabIndex = 2
        Me.GroupControl4.TabStop = True
        Me.GroupControl4.Text = "GroupControl4"
        '
        'Settings_DataBase
        '
        Me.AcceptButton = Me.BTN_OK
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.CancelButton = Me.BTN_Cancel
        Me.ClientSize = New System.Drawing.Size(781, 492)
        Me.Controls.Add(Me.GroupControl4)
        Me.Controls.Add(Me.Group_OK_Cancel)
        Me.Controls.Add(Me.GroupControl3)
        Me.Controls.Add(Me.GroupControl2)
        Me.Controls.Add(Me.GroupControl1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.Fixed3D
        Me.IconOptions.Image = CType(resources.GetObject("Settings_DataBase.IconOptions.Image"), System.Drawing.Image)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "Settings_DataBase"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Ρυθμίσεις MySQL Server"
        CType(Me.GroupControl1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupControl1.ResumeLayout(False)
        Me.GroupControl1.PerformLayout()
        CType(Me.TXT_DB_Pass.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TXT_DB_User.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TXT_DB_Port.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TXT_DB_Host.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GroupControl2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupControl2.ResumeLayout(False)
        CType(Me.BehaviorManager1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GroupControl3, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupControl3.ResumeLayout(False)
        CType(Me.Group_OK_Cancel, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Group_OK_Cancel.ResumeLayout(False)
        CType(Me.CHK_Cloud_DB.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GroupControl4, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupControl4.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents GroupControl1 As DevExpress.XtraEditors.GroupControl
    Friend WithEvents GroupControl2 As DevExpress.XtraEditors.GroupControl
    Friend WithEvents TXT_DB_Pass As DevExpress.XtraEditors.TextEdit
    Friend WithEvents TXT_DB_User As DevExpress.XtraEditors.TextEdit
    Friend WithEvents TXT_DB_Port As DevExpress.XtraEditors.TextEdit
    Friend WithEvents TXT_DB_Host As DevExpress.XtraEditors.TextEdit
    Friend WithEvents BTN_Check_Connection As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents LabelControl4 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents LabelControl3 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents LabelControl2 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents LabelControl1 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents LB_DEM As ListBox
    Friend WithEvents LB_PEG As ListBox
    Friend WithEvents BTN_Check_Base As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents BehaviorManager1 As DevExpress.Utils.Behaviors.BehaviorManager
    Friend WithEvents BTN_Show_Pass As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents SplashScreenManager1 As DevExpress.XtraSplashScreen.SplashScreenManager
    Friend WithEvents BTN_Create_Database As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents BTN_Drop_Database As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents BTN_Backup As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents GroupControl3 As DevExpress.XtraEditors.GroupControl
    Friend WithEvents BTN_DataBase_Update As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents Group_OK_Cancel As DevExpress.XtraEditors.GroupControl
    Friend WithEvents BTN_Cancel As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents BTN_OK As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents LabelControl6 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents LabelControl5 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents CHK_Cloud_DB As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents GroupControl4 As DevExpress.XtraEditors.GroupControl
End Class
