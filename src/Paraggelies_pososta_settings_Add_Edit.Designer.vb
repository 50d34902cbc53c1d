Imports System.ComponentModel
Imports DevExpress.Utils
Imports DevExpress.XtraEditors
Imports DevExpress.XtraEditors.Repository

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Paraggelies_pososta_settings_Add_Edit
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Paraggelies_pososta_settings_Add_Edit))
        Dim SuperToolTip1 As DevExpress.Utils.SuperToolTip = New DevExpress.Utils.SuperToolTip()
        Dim ToolTipTitleItem2 As DevExpress.Utils.ToolTipTitleItem = New DevExpress.Utils.ToolTipTitleItem()
        Dim ToolTipSeparatorItem3 As DevExpress.Utils.ToolTipSeparatorItem = New DevExpress.Utils.ToolTipSeparatorItem()
        Dim ToolTipItem1 As DevExpress.Utils.ToolTipItem = New DevExpress.Utils.ToolTipItem()
        Me.DefaultToolTipController1 = New DevExpress.Utils.DefaultToolTipController(Me.components)
        Me.Group_OK_Cancel = New DevExpress.XtraEditors.GroupControl()
        Me.BTN_Cancel = New DevExpress.XtraEditors.SimpleButton()
        Me.BTN_OK = New DevExpress.XtraEditors.SimpleButton()
        Me.GroupControl1 = New DevExpress.XtraEditors.GroupControl()
        Me.CHECKED_COMBO_Ypoomades = New DevExpress.XtraEditors.CheckedComboBoxEdit()
        Me.LabelControl15 = New DevExpress.XtraEditors.LabelControl()
        Me.LabelControl20 = New DevExpress.XtraEditors.LabelControl()
        Me.LabelControl1 = New DevExpress.XtraEditors.LabelControl()
        Me.TXT_Kwdikos = New DevExpress.XtraEditors.TextEdit()
        Me.GroupControl7 = New DevExpress.XtraEditors.GroupControl()
        Me.SPIN_Kat2_Max_Poso = New DevExpress.XtraEditors.SpinEdit()
        Me.SPIN_Kat2_Pososto = New DevExpress.XtraEditors.SpinEdit()
        Me.LabelControl3 = New DevExpress.XtraEditors.LabelControl()
        Me.LabelControl4 = New DevExpress.XtraEditors.LabelControl()
        Me.GroupControl4 = New DevExpress.XtraEditors.GroupControl()
        Me.SPIN_Kat1_Max_Poso = New DevExpress.XtraEditors.SpinEdit()
        Me.SPIN_Kat1_Pososto = New DevExpress.XtraEditors.SpinEdit()
        Me.LabelControl2 = New DevExpress.XtraEditors.LabelControl()
        Me.LabelControl7 = New DevExpress.XtraEditors.LabelControl()
        CType(Me.Group_OK_Cancel, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Group_OK_Cancel.SuspendLayout()
        CType(Me.GroupControl1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupControl1.SuspendLayout()
        CType(Me.CHECKED_COMBO_Ypoomades.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TXT_Kwdikos.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GroupControl7, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupControl7.SuspendLayout()
        CType(Me.SPIN_Kat2_Max_Poso.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.SPIN_Kat2_Pososto.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GroupControl4, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupControl4.SuspendLayout()
        CType(Me.SPIN_Kat1_Max_Poso.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.SPIN_Kat1_Pososto.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'DefaultToolTipController1
        '
        '
        '
        '
        Me.DefaultToolTipController1.DefaultController.AllowHtmlText = True
        Me.DefaultToolTipController1.DefaultController.AppearanceTitle.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.DefaultToolTipController1.DefaultController.AppearanceTitle.BorderColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.DefaultToolTipController1.DefaultController.AppearanceTitle.Options.UseBackColor = True
        Me.DefaultToolTipController1.DefaultController.AppearanceTitle.Options.UseBorderColor = True
        Me.DefaultToolTipController1.DefaultController.AutoPopDelay = 25000
        Me.DefaultToolTipController1.DefaultController.KeepWhileHovered = True
        Me.DefaultToolTipController1.DefaultController.Rounded = True
        Me.DefaultToolTipController1.DefaultController.ToolTipType = DevExpress.Utils.ToolTipType.SuperTip
        '
        'Group_OK_Cancel
        '
        Me.Group_OK_Cancel.Controls.Add(Me.BTN_Cancel)
        Me.Group_OK_Cancel.Controls.Add(Me.BTN_OK)
        Me.Group_OK_Cancel.Location = New System.Drawing.Point(6, 180)
        Me.Group_OK_Cancel.Name = "Group_OK_Cancel"
        Me.Group_OK_Cancel.ShowCaption = False
        Me.Group_OK_Cancel.Size = New System.Drawing.Size(601, 34)
        Me.Group_OK_Cancel.TabIndex = 7
        Me.Group_OK_Cancel.Text = "GroupControl1"
        Me.Group_OK_Cancel.ToolTipController = Me.DefaultToolTipController1.DefaultController
        '
        'BTN_Cancel
        '
        Me.BTN_Cancel.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.BTN_Cancel.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.BTN_Cancel.ImageOptions.Image = CType(resources.GetObject("BTN_Cancel.ImageOptions.Image"), System.Drawing.Image)
        Me.BTN_Cancel.Location = New System.Drawing.Point(451, 5)
        Me.BTN_Cancel.Name = "BTN_Cancel"
        Me.BTN_Cancel.Size = New System.Drawing.Size(145, 24)
        Me.BTN_Cancel.TabIndex = 25
        Me.BTN_Cancel.Text = "Έξοδος"
        '
        'BTN_OK
        '
        Me.BTN_OK.ImageOptions.Image = CType(resources.GetObject("BTN_OK.ImageOptions.Image"), System.Drawing.Image)
        Me.BTN_OK.Location = New System.Drawing.Point(5, 5)
        Me.BTN_OK.Name = "BTN_OK"
        Me.BTN_OK.Size = New System.Drawing.Size(145, 24)
        Me.BTN_OK.TabIndex = 24
        Me.BTN_OK.Text = "Καταχώρηση"
        '
        'GroupControl1
        '
        Me.GroupControl1.AppearanceCaption.BorderColor = DevExpress.LookAndFeel.DXSkinColors.FillColors.Primary
        Me.GroupControl1.AppearanceCaption.Options.UseBorderColor = True
        Me.GroupControl1.CaptionImageOptions.Image = Global.SelteVel_ERP_Manager.My.Resources.Resources.boproductgroup_16x16
        Me.GroupControl1.Controls.Add(Me.CHECKED_COMBO_Ypoomades)
        Me.GroupControl1.Controls.Add(Me.LabelControl15)
        Me.GroupControl1.Controls.Add(Me.LabelControl20)
        Me.GroupControl1.Controls.Add(Me.LabelControl1)
        Me.GroupControl1.Controls.Add(Me.TXT_Kwdikos)
        Me.GroupControl1.Location = New System.Drawing.Point(6, 6)
        Me.GroupControl1.Name = "GroupControl1"
        Me.GroupControl1.Size = New System.Drawing.Size(601, 84)
        Me.GroupControl1.TabIndex = 1
        Me.GroupControl1.Text = "    Επιδοτούμενα Είδη"
        Me.GroupControl1.ToolTipController = Me.DefaultToolTipController1.DefaultController
        '
        'CHECKED_COMBO_Ypoomades
        '
        Me.CHECKED_COMBO_Ypoomades.EditValue = ""
        Me.CHECKED_COMBO_Ypoomades.Location = New System.Drawing.Point(175, 55)
        Me.CHECKED_COMBO_Ypoomades.Name = "CHECKED_COMBO_Ypoomades"
        Me.CHECKED_COMBO_Ypoomades.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.CHECKED_COMBO_Ypoomades.Properties.NullText = "[Δεν έχετε επιλέξει Υποομάδες Ειδών...]"
        Me.CHECKED_COMBO_Ypoomades.Size = New System.Drawing.Size(397, 20)
        Me.CHECKED_COMBO_Ypoomades.TabIndex = 1000
        '
        'LabelControl15
        '
        Me.LabelControl15.ImageOptions.Image = CType(resources.GetObject("LabelControl15.ImageOptions.Image"), System.Drawing.Image)
        Me.LabelControl15.Location = New System.Drawing.Point(578, 57)
        Me.LabelControl15.Name = "LabelControl15"
        Me.LabelControl15.Size = New System.Drawing.Size(16, 16)
        ToolTipTitleItem2.ImageOptions.Image = CType(resources.GetObject("resource.Image"), System.Drawing.Image)
        ToolTipTitleItem2.Text = "Info"
        ToolTipItem1.Text = "<color=Red>Υποομάδες Ειδών.</color>" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "<color=Teal>Επιλ" & _
    "έξτε τις υποομάδες, των οποίων τα είδη επιδοτούνται με τα ποσοστά που θα ορίσετε.<color>" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10)
        SuperToolTip1.Items.Add(ToolTipTitleItem2)
        SuperToolTip1.Items.Add(ToolTipSeparatorItem3)
        SuperToolTip1.Items.Add(ToolTipItem1)
        Me.LabelControl15.SuperTip = SuperToolTip1
        Me.LabelControl15.TabIndex = 999
        Me.LabelControl15.ToolTipController = Me.DefaultToolTipController1.DefaultController
        '
        'LabelControl20
        '
        Me.LabelControl20.Location = New System.Drawing.Point(5, 58)
        Me.LabelControl20.Name = "LabelControl20"
        Me.LabelControl20.Size = New System.Drawing.Size(164, 13)
        Me.LabelControl20.TabIndex = 19
        Me.LabelControl20.Text = "Υποομάδες Επιδοτούμενων Ειδών:"
        '
        'LabelControl1
        '
        Me.LabelControl1.Location = New System.Drawing.Point(5, 32)
        Me.LabelControl1.Name = "LabelControl1"
        Me.LabelControl1.Size = New System.Drawing.Size(43, 13)
        Me.LabelControl1.TabIndex = 19
        Me.LabelControl1.Text = "Κωδικός:"
        '
        'TXT_Kwdikos
        '
        Me.TXT_Kwdikos.Location = New System.Drawing.Point(175, 29)
        Me.TXT_Kwdikos.Name = "TXT_Kwdikos"
        Me.TXT_Kwdikos.Properties.NullText = "Νέος..."
        Me.TXT_Kwdikos.Properties.ReadOnly = True
        Me.TXT_Kwdikos.Size = New System.Drawing.Size(419, 20)
        Me.TXT_Kwdikos.TabIndex = 1
        Me.TXT_Kwdikos.TabStop = False
        '
        'GroupControl7
        '
        Me.GroupControl7.AppearanceCaption.BorderColor = DevExpress.LookAndFeel.DXSkinColors.FillColors.Primary
        Me.GroupControl7.AppearanceCaption.Options.UseBorderColor = True
        Me.GroupControl7.CaptionImageOptions.Image = Global.SelteVel_ERP_Manager.My.Resources.Resources.Boy_16x16
        Me.GroupControl7.Controls.Add(Me.SPIN_Kat2_Max_Poso)
        Me.GroupControl7.Controls.Add(Me.SPIN_Kat2_Pososto)
        Me.GroupControl7.Controls.Add(Me.LabelControl3)
        Me.GroupControl7.Controls.Add(Me.LabelControl4)
        Me.GroupControl7.Location = New System.Drawing.Point(311, 96)
        Me.GroupControl7.Name = "GroupControl7"
        Me.GroupControl7.Size = New System.Drawing.Size(296, 78)
        Me.GroupControl7.TabIndex = 4
        Me.GroupControl7.Text = "    Ποσοστά Ανηλίκων"
        Me.GroupControl7.ToolTipController = Me.DefaultToolTipController1.DefaultController
        '
        'SPIN_Kat2_Max_Poso
        '
        Me.SPIN_Kat2_Max_Poso.EditValue = New Decimal(New Integer() {0, 0, 0, 0})
        Me.SPIN_Kat2_Max_Poso.Location = New System.Drawing.Point(175, 52)
        Me.SPIN_Kat2_Max_Poso.Name = "SPIN_Kat2_Max_Poso"
        Me.SPIN_Kat2_Max_Poso.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.SPIN_Kat2_Max_Poso.Properties.DisplayFormat.FormatString = "c3"
        Me.SPIN_Kat2_Max_Poso.Properties.DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.SPIN_Kat2_Max_Poso.Properties.MaskSettings.Set("mask", "c3")
        Me.SPIN_Kat2_Max_Poso.Properties.MaskSettings.Set("hideInsignificantZeros", False)
        Me.SPIN_Kat2_Max_Poso.Properties.MaskSettings.Set("autoHideDecimalSeparator", False)
        Me.SPIN_Kat2_Max_Poso.Properties.MaxValue = New Decimal(New Integer() {10000, 0, 0, 0})
        Me.SPIN_Kat2_Max_Poso.Properties.UseMaskAsDisplayFormat = True
        Me.SPIN_Kat2_Max_Poso.Size = New System.Drawing.Size(116, 20)
        Me.SPIN_Kat2_Max_Poso.TabIndex = 22
        '
        'SPIN_Kat2_Pososto
        '
        Me.SPIN_Kat2_Pososto.EditValue = New Decimal(New Integer() {0, 0, 0, 0})
        Me.SPIN_Kat2_Pososto.Location = New System.Drawing.Point(175, 26)
        Me.SPIN_Kat2_Pososto.Name = "SPIN_Kat2_Pososto"
        Me.SPIN_Kat2_Pososto.Properties.BeepOnError = True
        Me.SPIN_Kat2_Pososto.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.SPIN_Kat2_Pososto.Properties.EditFormat.FormatString = "p3"
        Me.SPIN_Kat2_Pososto.Properties.EditFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.SPIN_Kat2_Pososto.Properties.Increment = New Decimal(New Integer() {1, 0, 0, 131072})
        Me.SPIN_Kat2_Pososto.Properties.MaskSettings.Set("mask", "p3")
        Me.SPIN_Kat2_Pososto.Properties.MaskSettings.Set("hideInsignificantZeros", False)
        Me.SPIN_Kat2_Pososto.Properties.MaskSettings.Set("autoHideDecimalSeparator", False)
        Me.SPIN_Kat2_Pososto.Properties.MaxValue = New Decimal(New Integer() {100, 0, 0, 0})
        Me.SPIN_Kat2_Pososto.Properties.UseMaskAsDisplayFormat = True
        Me.SPIN_Kat2_Pososto.Size = New System.Drawing.Size(116, 20)
        Me.SPIN_Kat2_Pososto.TabIndex = 21
        '
        'LabelControl3
        '
        Me.LabelControl3.Location = New System.Drawing.Point(5, 55)
        Me.LabelControl3.Name = "LabelControl3"
        Me.LabelControl3.Size = New System.Drawing.Size(127, 13)
        Me.LabelControl3.TabIndex = 19
        Me.LabelControl3.Text = "Μέγιστο Ποσό Επιδότησης:"
        '
        'LabelControl4
        '
        Me.LabelControl4.Location = New System.Drawing.Point(5, 32)
        Me.LabelControl4.Name = "LabelControl4"
        Me.LabelControl4.Size = New System.Drawing.Size(103, 13)
        Me.LabelControl4.TabIndex = 19
        Me.LabelControl4.Text = "Ποσοστό Επιδότησης:"
        '
        'GroupControl4
        '
        Me.GroupControl4.AppearanceCaption.BorderColor = DevExpress.LookAndFeel.DXSkinColors.FillColors.Primary
        Me.GroupControl4.AppearanceCaption.Options.UseBorderColor = True
        Me.GroupControl4.CaptionImageOptions.Image = Global.SelteVel_ERP_Manager.My.Resources.Resources.Man_16x16
        Me.GroupControl4.Controls.Add(Me.SPIN_Kat1_Max_Poso)
        Me.GroupControl4.Controls.Add(Me.SPIN_Kat1_Pososto)
        Me.GroupControl4.Controls.Add(Me.LabelControl2)
        Me.GroupControl4.Controls.Add(Me.LabelControl7)
        Me.GroupControl4.Location = New System.Drawing.Point(6, 96)
        Me.GroupControl4.Name = "GroupControl4"
        Me.GroupControl4.Size = New System.Drawing.Size(296, 78)
        Me.GroupControl4.TabIndex = 4
        Me.GroupControl4.Text = "    Ποσοστά Ενηλίκων"
        Me.GroupControl4.ToolTipController = Me.DefaultToolTipController1.DefaultController
        '
        'SPIN_Kat1_Max_Poso
        '
        Me.SPIN_Kat1_Max_Poso.EditValue = New Decimal(New Integer() {0, 0, 0, 0})
        Me.SPIN_Kat1_Max_Poso.Location = New System.Drawing.Point(175, 52)
        Me.SPIN_Kat1_Max_Poso.Name = "SPIN_Kat1_Max_Poso"
        Me.SPIN_Kat1_Max_Poso.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.SPIN_Kat1_Max_Poso.Properties.DisplayFormat.FormatString = "c3"
        Me.SPIN_Kat1_Max_Poso.Properties.DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.SPIN_Kat1_Max_Poso.Properties.MaskSettings.Set("mask", "c3")
        Me.SPIN_Kat1_Max_Poso.Properties.MaskSettings.Set("hideInsignificantZeros", False)
        Me.SPIN_Kat1_Max_Poso.Properties.MaskSettings.Set("autoHideDecimalSeparator", False)
        Me.SPIN_Kat1_Max_Poso.Properties.MaxValue = New Decimal(New Integer() {10000, 0, 0, 0})
        Me.SPIN_Kat1_Max_Poso.Properties.UseMaskAsDisplayFormat = True
        Me.SPIN_Kat1_Max_Poso.Size = New System.Drawing.Size(116, 20)
        Me.SPIN_Kat1_Max_Poso.TabIndex = 22
        '
        'SPIN_Kat1_Pososto
        '
        Me.SPIN_Kat1_Pososto.EditValue = New Decimal(New Integer() {0, 0, 0, 0})
        Me.SPIN_Kat1_Pososto.Location = New System.Drawing.Point(175, 26)
        Me.SPIN_Kat1_Pososto.Name = "SPIN_Kat1_Pososto"
        Me.SPIN_Kat1_Pososto.Properties.BeepOnError = True
        Me.SPIN_Kat1_Pososto.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.SPIN_Kat1_Pososto.Properties.EditFormat.FormatString = "p3"
        Me.SPIN_Kat1_Pososto.Properties.EditFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.SPIN_Kat1_Pososto.Properties.Increment = New Decimal(New Integer() {1, 0, 0, 131072})
        Me.SPIN_Kat1_Pososto.Properties.MaskSettings.Set("mask", "p3")
        Me.SPIN_Kat1_Pososto.Properties.MaskSettings.Set("hideInsignificantZeros", False)
        Me.SPIN_Kat1_Pososto.Properties.MaskSettings.Set("autoHideDecimalSeparator", False)
        Me.SPIN_Kat1_Pososto.Properties.MaxValue = New Decimal(New Integer() {100, 0, 0, 0})
        Me.SPIN_Kat1_Pososto.Properties.UseMaskAsDisplayFormat = True
        Me.SPIN_Kat1_Pososto.Size = New System.Drawing.Size(116, 20)
        Me.SPIN_Kat1_Pososto.TabIndex = 21
        '
        'LabelControl2
        '
        Me.LabelControl2.Location = New System.Drawing.Point(5, 55)
        Me.LabelControl2.Name = "LabelControl2"
        Me.LabelControl2.Size = New System.Drawing.Size(127, 13)
        Me.LabelControl2.TabIndex = 19
        Me.LabelControl2.Text = "Μέγιστο Ποσό Επιδότησης:"
        '
        'LabelControl7
        '
        Me.LabelControl7.Location = New System.Drawing.Point(5, 32)
        Me.LabelControl7.Name = "LabelControl7"
        Me.LabelControl7.Size = New System.Drawing.Size(103, 13)
        Me.LabelControl7.TabIndex = 19
        Me.LabelControl7.Text = "Ποσοστό Επιδότησης:"
        '
        'Paraggelies_pososta_settings_Add_Edit
        '
        Me.AcceptButton = Me.BTN_OK
        Me.DefaultToolTipController1.SetAllowHtmlText(Me, DevExpress.Utils.DefaultBoolean.[Default])
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.CancelButton = Me.BTN_Cancel
        Me.ClientSize = New System.Drawing.Size(613, 219)
        Me.Controls.Add(Me.Group_OK_Cancel)
        Me.Controls.Add(Me.GroupControl7)
        Me.Controls.Add(Me.GroupControl1)
        Me.Controls.Add(Me.GroupControl4)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.Fixed3D
        Me.IconOptions.Image = CType(resources.GetObject("Paraggelies_EOPYY_pososta_settings_Add_Edit.IconOptions.Image"), System.Drawing.Image)
        Me.IconOptions.LargeImage = CType(resources.GetObject("Paraggelies_EOPYY_pososta_settings_Add_Edit.IconOptions.LargeImage"), System.Drawing.Image)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "Paraggelies_EOPYY_pososta_settings_Add_Edit"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Προσθήκη Ποσοστών Επιδότησης"
        CType(Me.Group_OK_Cancel, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Group_OK_Cancel.ResumeLayout(False)
        CType(Me.GroupControl1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupControl1.ResumeLayout(False)
        Me.GroupControl1.PerformLayout()
        CType(Me.CHECKED_COMBO_Ypoomades.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TXT_Kwdikos.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GroupControl7, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupControl7.ResumeLayout(False)
        Me.GroupControl7.PerformLayout()
        CType(Me.SPIN_Kat2_Max_Poso.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.SPIN_Kat2_Pososto.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GroupControl4, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupControl4.ResumeLayout(False)
        Me.GroupControl4.PerformLayout()
        CType(Me.SPIN_Kat1_Max_Poso.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.SPIN_Kat1_Pososto.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents GroupControl1 As GroupControl
    Friend WithEvents TXT_Kwdikos As TextEdit
    Friend WithEvents Group_OK_Cancel As GroupControl
    Friend WithEvents BTN_OK As SimpleButton
    Friend WithEvents BTN_Cancel As SimpleButton
    Friend WithEvents LabelControl1 As LabelControl
    Friend WithEvents GroupControl4 As GroupControl
    Friend WithEvents LabelControl7 As LabelControl
    Friend WithEvents LabelControl15 As LabelControl
    Friend WithEvents DefaultToolTipController1 As DefaultToolTipController
    Friend WithEvents LabelControl20 As LabelControl
    Friend WithEvents CHECKED_COMBO_Ypoomades As CheckedComboBoxEdit
    Friend WithEvents SPIN_Kat1_Pososto As SpinEdit
    Friend WithEvents GroupControl7 As GroupControl
    Friend WithEvents SPIN_Kat2_Max_Poso As SpinEdit
    Friend WithEvents SPIN_Kat2_Pososto As SpinEdit
    Friend WithEvents LabelControl3 As LabelControl
    Friend WithEvents LabelControl4 As LabelControl
    Friend WithEvents SPIN_Kat1_Max_Poso As SpinEdit
    Friend WithEvents LabelControl2 As LabelControl
End Class
