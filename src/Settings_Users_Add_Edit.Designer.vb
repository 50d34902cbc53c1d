<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Settings_Users_Add_Edit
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Settings_Users_Add_Edit))
        Me.GroupControl1 = New DevExpress.XtraEditors.GroupControl()
        Me.CHK_Admin = New DevExpress.XtraEditors.CheckEdit()
        Me.CHK_Enabled = New DevExpress.XtraEditors.CheckEdit()
        Me.LabelControl5 = New DevExpress.XtraEditors.LabelControl()
        Me.LabelControl7 = New DevExpress.XtraEditors.LabelControl()
        Me.LabelControl6 = New DevExpress.XtraEditors.LabelControl()
        Me.LabelControl4 = New DevExpress.XtraEditors.LabelControl()
        Me.LabelControl3 = New DevExpress.XtraEditors.LabelControl()
        Me.LabelControl2 = New DevExpress.XtraEditors.LabelControl()
        Me.LabelControl1 = New DevExpress.XtraEditors.LabelControl()
        Me.TXT_Password = New DevExpress.XtraEditors.TextEdit()
        Me.TXT_UserName = New DevExpress.XtraEditors.TextEdit()
        Me.TXT_NickName = New DevExpress.XtraEditors.TextEdit()
        Me.TXT_Kwdikos = New DevExpress.XtraEditors.TextEdit()
        Me.TXT_Kwd_Phgasou = New DevExpress.XtraEditors.TextEdit()
        Me.Group_OK_Cancel = New DevExpress.XtraEditors.GroupControl()
        Me.BTN_Cancel = New DevExpress.XtraEditors.SimpleButton()
        Me.BTN_OK = New DevExpress.XtraEditors.SimpleButton()
        Me.GroupControl2 = New DevExpress.XtraEditors.GroupControl()
        Me.LISTBOX_Kathgories = New DevExpress.XtraEditors.ListBoxControl()
        Me.LabelControl8 = New DevExpress.XtraEditors.LabelControl()
        Me.CHKED_LISTBOX_Access = New DevExpress.XtraEditors.CheckedListBoxControl()
        Me.LabelControl9 = New DevExpress.XtraEditors.LabelControl()
        Me.BTN_Save_Access_Settings = New DevExpress.XtraEditors.SimpleButton()
        CType(Me.GroupControl1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupControl1.SuspendLayout()
        CType(Me.CHK_Admin.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.CHK_Enabled.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TXT_Password.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TXT_UserName.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TXT_NickName.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TXT_Kwdikos.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TXT_Kwd_Phgasou.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Group_OK_Cancel, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Group_OK_Cancel.SuspendLayout()
        CType(Me.GroupControl2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupControl2.SuspendLayout()
        CType(Me.LISTBOX_Kathgories, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.CHKED_LISTBOX_Access, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'GroupControl1
        '
        Me.GroupControl1.AppearanceCaption.BorderColor = DevExpress.LookAndFeel.DXSkinColors.FillColors.Primary
        Me.GroupControl1.AppearanceCaption.Options.UseBorderColor = True
        Me.GroupControl1.Controls.Add(Me.CHK_Admin)
        Me.GroupControl1.Controls.Add(Me.CHK_Enabled)
        Me.GroupControl1.Controls.Add(Me.LabelControl5)
        Me.GroupControl1.Controls.Add(Me.LabelControl7)
        Me.GroupControl1.Controls.Add(Me.LabelControl6)
        Me.GroupControl1.Controls.Add(Me.LabelControl4)
        Me.GroupControl1.Controls.Add(Me.LabelControl3)
        Me.GroupControl1.Controls.Add(Me.LabelControl2)
        Me.GroupControl1.Controls.Add(Me.LabelControl1)
        Me.GroupControl1.Controls.Add(Me.TXT_Password)
        Me.GroupControl1.Controls.Add(Me.TXT_UserName)
        Me.GroupControl1.Controls.Add(Me.TXT_NickName)
        Me.GroupControl1.Controls.Add(Me.TXT_Kwdikos)
        Me.GroupControl1.Controls.Add(Me.TXT_Kwd_Phgasou)
        Me.GroupControl1.Location = New System.Drawing.Point(6, 6)
        Me.GroupControl1.Name = "GroupControl1"
        Me.GroupControl1.Size = New System.Drawing.Size(548, 207)
        Me.GroupControl1.TabIndex = 1
        Me.GroupControl1.TabStop = True
        Me.GroupControl1.Text = "Στοιχεία Χρήστη"
        '
        'CHK_Admin
        '
        Me.CHK_Admin.Location = New System.Drawing.Point(149, 182)
        Me.CHK_Admin.Name = "CHK_Admin"
        Me.CHK_Admin.Properties.Caption = ""
        Me.CHK_Admin.Size = New System.Drawing.Size(16, 20)
        Me.CHK_Admin.TabIndex = 7
        '
        'CHK_Enabled
        '
        Me.CHK_Enabled.Location = New System.Drawing.Point(149, 156)
        Me.CHK_Enabled.Name = "CHK_Enabled"
        Me.CHK_Enabled.Properties.Caption = ""
        Me.CHK_Enabled.Size = New System.Drawing.Size(16, 20)
        Me.CHK_Enabled.TabIndex = 6
        '
        'LabelControl5
        '
        Me.LabelControl5.Location = New System.Drawing.Point(5, 29)
        Me.LabelControl5.Name = "LabelControl5"
        Me.LabelControl5.Size = New System.Drawing.Size(43, 13)
        Me.LabelControl5.TabIndex = 25
        Me.LabelControl5.Text = "Κωδικός:"
        '
        'LabelControl7
        '
        Me.LabelControl7.Location = New System.Drawing.Point(5, 185)
        Me.LabelControl7.Name = "LabelControl7"
        Me.LabelControl7.Size = New System.Drawing.Size(90, 13)
        Me.LabelControl7.TabIndex = 24
        Me.LabelControl7.Text = "Δικαιώματα Admin:"
        '
        'LabelControl6
        '
        Me.LabelControl6.Location = New System.Drawing.Point(5, 159)
        Me.LabelControl6.Name = "LabelControl6"
        Me.LabelControl6.Size = New System.Drawing.Size(44, 13)
        Me.LabelControl6.TabIndex = 24
        Me.LabelControl6.Text = "Ενεργός:"
        '
        'LabelControl4
        '
        Me.LabelControl4.Location = New System.Drawing.Point(5, 133)
        Me.LabelControl4.Name = "LabelControl4"
        Me.LabelControl4.Size = New System.Drawing.Size(138, 13)
        Me.LabelControl4.TabIndex = 24
        Me.LabelControl4.Text = "Κωδικός Χρήστη (Password):"
        '
        'LabelControl3
        '
        Me.LabelControl3.Location = New System.Drawing.Point(5, 107)
        Me.LabelControl3.Name = "LabelControl3"
        Me.LabelControl3.Size = New System.Drawing.Size(134, 13)
        Me.LabelControl3.TabIndex = 23
        Me.LabelControl3.Text = "Όνομα Χρήστη (Username):"
        '
        'LabelControl2
        '
        Me.LabelControl2.Location = New System.Drawing.Point(5, 81)
        Me.LabelControl2.Name = "LabelControl2"
        Me.LabelControl2.Size = New System.Drawing.Size(94, 13)
        Me.LabelControl2.TabIndex = 22
        Me.LabelControl2.Text = "Περιγραφή Χρήστη:"
        '
        'LabelControl1
        '
        Me.LabelControl1.Location = New System.Drawing.Point(5, 56)
        Me.LabelControl1.Name = "LabelControl1"
        Me.LabelControl1.Size = New System.Drawing.Size(89, 13)
        Me.LabelControl1.TabIndex = 21
        Me.LabelControl1.Text = "Κωδικός Πήγασου:"
        '
        'TXT_Password
        '
        Me.TXT_Password.EditValue = ""
        Me.TXT_Password.Location = New System.Drawing.Point(149, 130)
        Me.TXT_Password.Name = "TXT_Password"
        Me.TXT_Password.Properties.MaxLength = 50
        Me.TXT_Password.Size = New System.Drawing.Size(394, 20)
        Me.TXT_Password.TabIndex = 5
        '
        'TXT_UserName
        '
        Me.TXT_UserName.EditValue = ""
        Me.TXT_UserName.Location = New System.Drawing.Point(149, 104)
        Me.TXT_UserName.Name = "TXT_UserName"
        Me.TXT_UserName.Properties.MaxLength = 50
        Me.TXT_UserName.Properties.ReadOnly = True
        Me.TXT_UserName.Size = New System.Drawing.Size(394, 20)
        Me.TXT_UserName.TabIndex = 4
        Me.TXT_UserName.TabStop = False
        '
        'TXT_NickName
        '
        Me.TXT_NickName.EditValue = ""
        Me.TXT_NickName.Location = New System.Drawing.Point(149, 78)
        Me.TXT_NickName.Name = "TXT_NickName"
        Me.TXT_NickName.Properties.MaxLength = 50
        Me.TXT_NickName.Properties.ReadOnly = True
        Me.TXT_NickName.Size = New System.Drawing.Size(394, 20)
        Me.TXT_NickName.TabIndex = 3
        Me.TXT_NickName.TabStop = False
        '
        'TXT_Kwdikos
        '
        Me.TXT_Kwdikos.EditValue = ""
        Me.TXT_Kwdikos.Location = New System.Drawing.Point(149, 26)
        Me.TXT_Kwdikos.Name = "TXT_Kwdikos"
        Me.TXT_Kwdikos.Properties.NullText = "* Νέο *"
        Me.TXT_Kwdikos.Properties.ReadOnly = True
        Me.TXT_Kwdikos.Size = New System.Drawing.Size(394, 20)
        Me.TXT_Kwdikos.TabIndex = 1
        Me.TXT_Kwdikos.TabStop = False
        '
        'TXT_Kwd_Phgasou
        '
        Me.TXT_Kwd_Phgasou.EditValue = ""
        Me.TXT_Kwd_Phgasou.Location = New System.Drawing.Point(149, 52)
        Me.TXT_Kwd_Phgasou.Name = "TXT_Kwd_Phgasou"
        Me.TXT_Kwd_Phgasou.Properties.DisplayFormat.FormatString = "Ν9"
        Me.TXT_Kwd_Phgasou.Properties.DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.TXT_Kwd_Phgasou.Properties.EditFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.TXT_Kwd_Phgasou.Properties.MaxLength = 9
        Me.TXT_Kwd_Phgasou.Properties.NullText = "Υποχρεωτικό Πεδίο..."
        Me.TXT_Kwd_Phgasou.Properties.ReadOnly = True
        Me.TXT_Kwd_Phgasou.Size = New System.Drawing.Size(394, 20)
        Me.TXT_Kwd_Phgasou.TabIndex = 2
        Me.TXT_Kwd_Phgasou.TabStop = False
        '
        'Group_OK_Cancel
        '
        Me.Group_OK_Cancel.AppearanceCaption.BorderColor = DevExpress.LookAndFeel.DXSkinColors.FillColors.Primary
        Me.Group_OK_Cancel.AppearanceCaption.Options.UseBorderColor = True
        Me.Group_OK_Cancel.Controls.Add(Me.BTN_Cancel)
        Me.Group_OK_Cancel.Controls.Add(Me.BTN_OK)
        Me.Group_OK_Cancel.Location = New System.Drawing.Point(6, 692)
        Me.Group_OK_Cancel.Name = "Group_OK_Cancel"
        Me.Group_OK_Cancel.ShowCaption = False
        Me.Group_OK_Cancel.Size = New System.Drawing.Size(548, 34)
        Me.Group_OK_Cancel.TabIndex = 3
        Me.Group_OK_Cancel.TabStop = True
        Me.Group_OK_Cancel.Text = "GroupControl1"
        '
        'BTN_Cancel
        '
        Me.BTN_Cancel.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.BTN_Cancel.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.BTN_Cancel.ImageOptions.Image = CType(resources.GetObject("BTN_Cancel.ImageOptions.Image"), System.Drawing.Image)
        Me.BTN_Cancel.Location = New System.Drawing.Point(398, 5)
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
        'GroupControl2
        '
        Me.GroupControl2.AppearanceCaption.BorderColor = DevExpress.LookAndFeel.DXSkinColors.FillColors.Primary
        Me.GroupControl2.AppearanceCaption.Options.UseBorderColor = True
        Me.GroupControl2.Controls.Add(Me.BTN_Save_Access_Settings)
        Me.GroupControl2.Controls.Add(Me.CHKED_LISTBOX_Access)
        Me.GroupControl2.Controls.Add(Me.LISTBOX_Kathgories)
        Me.GroupControl2.Controls.Add(Me.LabelControl9)
        Me.GroupControl2.Controls.Add(Me.LabelControl8)
        Me.GroupControl2.Location = New System.Drawing.Point(6, 219)
        Me.GroupControl2.Name = "GroupControl2"
        Me.GroupControl2.Size = New System.Drawing.Size(548, 467)
        Me.GroupControl2.TabIndex = 2
        Me.GroupControl2.TabStop = True
        Me.GroupControl2.Text = "Δικαιώματα Χρήστη"
        '
        'LISTBOX_Kathgories
        '
        Me.LISTBOX_Kathgories.Location = New System.Drawing.Point(149, 26)
        Me.LISTBOX_Kathgories.Name = "LISTBOX_Kathgories"
        Me.LISTBOX_Kathgories.Size = New System.Drawing.Size(394, 200)
        Me.LISTBOX_Kathgories.TabIndex = 1
        '
        'LabelControl8
        '
        Me.LabelControl8.Location = New System.Drawing.Point(5, 29)
        Me.LabelControl8.Name = "LabelControl8"
        Me.LabelControl8.Size = New System.Drawing.Size(122, 13)
        Me.LabelControl8.TabIndex = 24
        Me.LabelControl8.Text = "Κατηγορίες Δικαιωμάτων:"
        '
        'CHKED_LISTBOX_Access
        '
        Me.CHKED_LISTBOX_Access.CheckOnClick = True
        Me.CHKED_LISTBOX_Access.Location = New System.Drawing.Point(149, 232)
        Me.CHKED_LISTBOX_Access.Name = "CHKED_LISTBOX_Access"
        Me.CHKED_LISTBOX_Access.Size = New System.Drawing.Size(394, 200)
        Me.CHKED_LISTBOX_Access.TabIndex = 2
        '
        'LabelControl9
        '
        Me.LabelControl9.Location = New System.Drawing.Point(5, 236)
        Me.LabelControl9.Name = "LabelControl9"
        Me.LabelControl9.Size = New System.Drawing.Size(58, 13)
        Me.LabelControl9.TabIndex = 24
        Me.LabelControl9.Text = "Δικαιώματα:"
        '
        'BTN_Save_Access_Settings
        '
        Me.BTN_Save_Access_Settings.ImageOptions.Image = CType(resources.GetObject("BTN_Save_Access_Settings.ImageOptions.Image"), System.Drawing.Image)
        Me.BTN_Save_Access_Settings.Location = New System.Drawing.Point(149, 438)
        Me.BTN_Save_Access_Settings.Name = "BTN_Save_Access_Settings"
        Me.BTN_Save_Access_Settings.Size = New System.Drawing.Size(394, 23)
        Me.BTN_Save_Access_Settings.TabIndex = 3
        Me.BTN_Save_Access_Settings.Text = "Αποθήκευση Δικαιωμάτων Κατηγορίας"
        '
        'Settings_Users_Add_Edit
        '
        Me.AcceptButton = Me.BTN_OK
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.CancelButton = Me.BTN_Cancel
        Me.ClientSize = New System.Drawing.Size(561, 732)
        Me.Controls.Add(Me.GroupControl2)
        Me.Controls.Add(Me.Group_OK_Cancel)
        Me.Controls.Add(Me.GroupControl1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.Fixed3D
        Me.IconOptions.Image = CType(resources.GetObject("Settings_Users_Add_Edit.IconOptions.Image"), System.Drawing.Image)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "Settings_Users_Add_Edit"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Προσθήκη / Τροποποίηση"
        CType(Me.GroupControl1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupControl1.ResumeLayout(False)
        Me.GroupControl1.PerformLayout()
        CType(Me.CHK_Admin.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.CHK_Enabled.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TXT_Password.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TXT_UserName.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TXT_NickName.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TXT_Kwdikos.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TXT_Kwd_Phgasou.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Group_OK_Cancel, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Group_OK_Cancel.ResumeLayout(False)
        CType(Me.GroupControl2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupControl2.ResumeLayout(False)
        Me.GroupControl2.PerformLayout()
        CType(Me.LISTBOX_Kathgories, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.CHKED_LISTBOX_Access, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents GroupControl1 As DevExpress.XtraEditors.GroupControl
    Friend WithEvents TXT_NickName As DevExpress.XtraEditors.TextEdit
    Friend WithEvents TXT_Kwd_Phgasou As DevExpress.XtraEditors.TextEdit
    Friend WithEvents TXT_Kwdikos As DevExpress.XtraEditors.TextEdit
    Friend WithEvents TXT_Password As DevExpress.XtraEditors.TextEdit
    Friend WithEvents TXT_UserName As DevExpress.XtraEditors.TextEdit
    Friend WithEvents Group_OK_Cancel As DevExpress.XtraEditors.GroupControl
    Friend WithEvents BTN_Cancel As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents BTN_OK As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents LabelControl1 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents LabelControl3 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents LabelControl2 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents CHK_Enabled As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents LabelControl5 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents LabelControl4 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents CHK_Admin As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents LabelControl7 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents LabelControl6 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents GroupControl2 As DevExpress.XtraEditors.GroupControl
    Friend WithEvents LabelControl8 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents LISTBOX_Kathgories As DevExpress.XtraEditors.ListBoxControl
    Friend WithEvents CHKED_LISTBOX_Access As DevExpress.XtraEditors.CheckedListBoxControl
    Friend WithEvents LabelControl9 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents BTN_Save_Access_Settings As DevExpress.XtraEditors.SimpleButton
End Class
