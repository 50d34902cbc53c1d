<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Settings_M1_Akoustika_Typoi_Add_Edit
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Settings_M1_Akoustika_Typoi_Add_Edit))
        Me.GroupControl1 = New DevExpress.XtraEditors.GroupControl()
        Me.BTN_Load_Picture = New DevExpress.XtraEditors.SimpleButton()
        Me.LabelControl3 = New DevExpress.XtraEditors.LabelControl()
        Me.PIC_Typos = New DevExpress.XtraEditors.PictureEdit()
        Me.TXT_Kwdikos_Eikonas = New DevExpress.XtraEditors.TextEdit()
        Me.TXT_Kwdikos = New DevExpress.XtraEditors.TextEdit()
        Me.Combo_Styl = New DevExpress.XtraEditors.ComboBoxEdit()
        Me.CHK_Enabled = New DevExpress.XtraEditors.CheckEdit()
        Me.LabelControl5 = New DevExpress.XtraEditors.LabelControl()
        Me.LabelControl4 = New DevExpress.XtraEditors.LabelControl()
        Me.LabelControl10 = New DevExpress.XtraEditors.LabelControl()
        Me.LabelControl2 = New DevExpress.XtraEditors.LabelControl()
        Me.LabelControl1 = New DevExpress.XtraEditors.LabelControl()
        Me.TXT_Perigrafh = New DevExpress.XtraEditors.TextEdit()
        Me.Group_OK_Cancel = New DevExpress.XtraEditors.GroupControl()
        Me.BTN_Cancel = New DevExpress.XtraEditors.SimpleButton()
        Me.BTN_OK = New DevExpress.XtraEditors.SimpleButton()
        Me.B2B = New DevExpress.XtraEditors.GroupControl()
        Me.SPIN_Ekptwsh = New DevExpress.XtraEditors.SpinEdit()
        Me.TXT_Kwdikos_Eidous_ERP = New DevExpress.XtraEditors.TextEdit()
        Me.LabelControl9 = New DevExpress.XtraEditors.LabelControl()
        Me.LabelControl8 = New DevExpress.XtraEditors.LabelControl()
        Me.CHK_Xrewsh_Eidous = New DevExpress.XtraEditors.CheckEdit()
        Me.CHK_Force_Yliko = New DevExpress.XtraEditors.CheckEdit()
        Me.LabelControl7 = New DevExpress.XtraEditors.LabelControl()
        Me.GLUE_Eidh_Apothikhs = New DevExpress.XtraEditors.GridLookUpEdit()
        Me.GridLookUpEdit1View = New DevExpress.XtraGrid.Views.Grid.GridView()
        Me.LabelControl11 = New DevExpress.XtraEditors.LabelControl()
        Me.LabelControl6 = New DevExpress.XtraEditors.LabelControl()
        Me.TXT_MK_Eidous_ERP = New DevExpress.XtraEditors.TextEdit()
        CType(Me.GroupControl1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupControl1.SuspendLayout()
        CType(Me.PIC_Typos.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TXT_Kwdikos_Eikonas.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TXT_Kwdikos.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Combo_Styl.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.CHK_Enabled.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TXT_Perigrafh.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Group_OK_Cancel, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Group_OK_Cancel.SuspendLayout()
        CType(Me.B2B, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.B2B.SuspendLayout()
        CType(Me.SPIN_Ekptwsh.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TXT_Kwdikos_Eidous_ERP.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.CHK_Xrewsh_Eidous.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.CHK_Force_Yliko.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GLUE_Eidh_Apothikhs.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GridLookUpEdit1View, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TXT_MK_Eidous_ERP.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'GroupControl1
        '
        Me.GroupControl1.Controls.Add(Me.BTN_Load_Picture)
        Me.GroupControl1.Controls.Add(Me.LabelControl3)
        Me.GroupControl1.Controls.Add(Me.PIC_Typos)
        Me.GroupControl1.Controls.Add(Me.TXT_Kwdikos_Eikonas)
        Me.GroupControl1.Controls.Add(Me.TXT_Kwdikos)
        Me.GroupControl1.Controls.Add(Me.Combo_Styl)
        Me.GroupControl1.Controls.Add(Me.CHK_Enabled)
        Me.GroupControl1.Controls.Add(Me.LabelControl5)
        Me.GroupControl1.Controls.Add(Me.LabelControl4)
        Me.GroupControl1.Controls.Add(Me.LabelControl10)
        Me.GroupControl1.Controls.Add(Me.LabelControl2)
        Me.GroupControl1.Controls.Add(Me.LabelControl1)
        Me.GroupControl1.Controls.Add(Me.TXT_Perigrafh)
        Me.GroupControl1.Location = New System.Drawing.Point(6, 6)
        Me.GroupControl1.Name = "GroupControl1"
        Me.GroupControl1.ShowCaption = False
        Me.GroupControl1.Size = New System.Drawing.Size(555, 376)
        Me.GroupControl1.TabIndex = 0
        Me.GroupControl1.TabStop = True
        Me.GroupControl1.Text = "GroupControl1"
        '
        'BTN_Load_Picture
        '
        Me.BTN_Load_Picture.ImageOptions.Image = CType(resources.GetObject("BTN_Load_Picture.ImageOptions.Image"), System.Drawing.Image)
        Me.BTN_Load_Picture.ImageOptions.Location = DevExpress.XtraEditors.ImageLocation.MiddleLeft
        Me.BTN_Load_Picture.Location = New System.Drawing.Point(79, 110)
        Me.BTN_Load_Picture.Name = "BTN_Load_Picture"
        Me.BTN_Load_Picture.PaintStyle = DevExpress.XtraEditors.Controls.PaintStyles.Light
        Me.BTN_Load_Picture.Size = New System.Drawing.Size(23, 23)
        Me.BTN_Load_Picture.TabIndex = 8
        Me.BTN_Load_Picture.Text = "Επιλογή Εικόνας"
        Me.BTN_Load_Picture.ToolTip = "Επιλογή Εικόνας"
        '
        'LabelControl3
        '
        Me.LabelControl3.Location = New System.Drawing.Point(5, 115)
        Me.LabelControl3.Name = "LabelControl3"
        Me.LabelControl3.Size = New System.Drawing.Size(36, 13)
        Me.LabelControl3.TabIndex = 6
        Me.LabelControl3.Text = "Εικόνα:"
        '
        'PIC_Typos
        '
        Me.PIC_Typos.Location = New System.Drawing.Point(110, 110)
        Me.PIC_Typos.Name = "PIC_Typos"
        Me.PIC_Typos.Properties.ShowCameraMenuItem = DevExpress.XtraEditors.Controls.CameraMenuItemVisibility.Auto
        Me.PIC_Typos.Properties.ShowMenu = False
        Me.PIC_Typos.Properties.SizeMode = DevExpress.XtraEditors.Controls.PictureSizeMode.Squeeze
        Me.PIC_Typos.Size = New System.Drawing.Size(440, 236)
        Me.PIC_Typos.TabIndex = 7
        '
        'TXT_Kwdikos_Eikonas
        '
        Me.TXT_Kwdikos_Eikonas.Location = New System.Drawing.Point(109, 83)
        Me.TXT_Kwdikos_Eikonas.Name = "TXT_Kwdikos_Eikonas"
        Me.TXT_Kwdikos_Eikonas.Properties.NullText = "Νέος..."
        Me.TXT_Kwdikos_Eikonas.Properties.ReadOnly = True
        Me.TXT_Kwdikos_Eikonas.Size = New System.Drawing.Size(441, 20)
        Me.TXT_Kwdikos_Eikonas.TabIndex = 0
        Me.TXT_Kwdikos_Eikonas.TabStop = False
        '
        'TXT_Kwdikos
        '
        Me.TXT_Kwdikos.Location = New System.Drawing.Point(109, 5)
        Me.TXT_Kwdikos.Name = "TXT_Kwdikos"
        Me.TXT_Kwdikos.Properties.NullText = "Νέος..."
        Me.TXT_Kwdikos.Properties.ReadOnly = True
        Me.TXT_Kwdikos.Size = New System.Drawing.Size(441, 20)
        Me.TXT_Kwdikos.TabIndex = 0
        Me.TXT_Kwdikos.TabStop = False
        '
        'Combo_Styl
        '
        Me.Combo_Styl.Location = New System.Drawing.Point(109, 31)
        Me.Combo_Styl.Name = "Combo_Styl"
        Me.Combo_Styl.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.Combo_Styl.Properties.Items.AddRange(New Object() {"BTE", "RIC Open", "RIC Closed", "Custom"})
        Me.Combo_Styl.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.DisableTextEditor
        Me.Combo_Styl.Size = New System.Drawing.Size(441, 20)
        Me.Combo_Styl.TabIndex = 1
        '
        'CHK_Enabled
        '
        Me.CHK_Enabled.EditValue = True
        Me.CHK_Enabled.Location = New System.Drawing.Point(109, 352)
        Me.CHK_Enabled.Name = "CHK_Enabled"
        Me.CHK_Enabled.Properties.Caption = ""
        Me.CHK_Enabled.Size = New System.Drawing.Size(16, 20)
        Me.CHK_Enabled.TabIndex = 4
        '
        'LabelControl5
        '
        Me.LabelControl5.Location = New System.Drawing.Point(5, 355)
        Me.LabelControl5.Name = "LabelControl5"
        Me.LabelControl5.Size = New System.Drawing.Size(39, 13)
        Me.LabelControl5.TabIndex = 1
        Me.LabelControl5.Text = "Ενεργό:"
        '
        'LabelControl4
        '
        Me.LabelControl4.Location = New System.Drawing.Point(5, 34)
        Me.LabelControl4.Name = "LabelControl4"
        Me.LabelControl4.Size = New System.Drawing.Size(27, 13)
        Me.LabelControl4.TabIndex = 1
        Me.LabelControl4.Text = "Στυλ:"
        '
        'LabelControl10
        '
        Me.LabelControl10.Location = New System.Drawing.Point(5, 86)
        Me.LabelControl10.Name = "LabelControl10"
        Me.LabelControl10.Size = New System.Drawing.Size(68, 13)
        Me.LabelControl10.TabIndex = 1
        Me.LabelControl10.Text = "Κωδ. Εικόνας:"
        '
        'LabelControl2
        '
        Me.LabelControl2.Location = New System.Drawing.Point(5, 60)
        Me.LabelControl2.Name = "LabelControl2"
        Me.LabelControl2.Size = New System.Drawing.Size(56, 13)
        Me.LabelControl2.TabIndex = 1
        Me.LabelControl2.Text = "Περιγραφή:"
        '
        'LabelControl1
        '
        Me.LabelControl1.Location = New System.Drawing.Point(5, 8)
        Me.LabelControl1.Name = "LabelControl1"
        Me.LabelControl1.Size = New System.Drawing.Size(43, 13)
        Me.LabelControl1.TabIndex = 1
        Me.LabelControl1.Text = "Κωδικός:"
        '
        'TXT_Perigrafh
        '
        Me.TXT_Perigrafh.Location = New System.Drawing.Point(109, 57)
        Me.TXT_Perigrafh.Name = "TXT_Perigrafh"
        Me.TXT_Perigrafh.Properties.MaxLength = 100
        Me.TXT_Perigrafh.Size = New System.Drawing.Size(441, 20)
        Me.TXT_Perigrafh.TabIndex = 3
        '
        'Group_OK_Cancel
        '
        Me.Group_OK_Cancel.AppearanceCaption.BorderColor = DevExpress.LookAndFeel.DXSkinColors.FillColors.Primary
        Me.Group_OK_Cancel.AppearanceCaption.Options.UseBorderColor = True
        Me.Group_OK_Cancel.Controls.Add(Me.BTN_Cancel)
        Me.Group_OK_Cancel.Controls.Add(Me.BTN_OK)
        Me.Group_OK_Cancel.Location = New System.Drawing.Point(6, 553)
        Me.Group_OK_Cancel.Name = "Group_OK_Cancel"
        Me.Group_OK_Cancel.ShowCaption = False
        Me.Group_OK_Cancel.Size = New System.Drawing.Size(555, 34)
        Me.Group_OK_Cancel.TabIndex = 1
        Me.Group_OK_Cancel.TabStop = True
        Me.Group_OK_Cancel.Text = "GroupControl1"
        '
        'BTN_Cancel
        '
        Me.BTN_Cancel.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.BTN_Cancel.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.BTN_Cancel.ImageOptions.Image = CType(resources.GetObject("BTN_Cancel.ImageOptions.Image"), System.Drawing.Image)
        Me.BTN_Cancel.Location = New System.Drawing.Point(403, 5)
        Me.BTN_Cancel.Name = "BTN_Cancel"
        Me.BTN_Cancel.Size = New System.Drawing.Size(145, 24)
        Me.BTN_Cancel.TabIndex = 6
        Me.BTN_Cancel.Text = "Έξοδος"
        '
        'BTN_OK
        '
        Me.BTN_OK.ImageOptions.Image = Global.SelteVel_ERP_Manager.My.Resources.Resources.checkbox_16x16
        Me.BTN_OK.Location = New System.Drawing.Point(5, 5)
        Me.BTN_OK.Name = "BTN_OK"
        Me.BTN_OK.Size = New System.Drawing.Size(145, 24)
        Me.BTN_OK.TabIndex = 5
        Me.BTN_OK.Text = "Αποθήκευση"
        '
        'B2B
        '
        Me.B2B.AppearanceCaption.BorderColor = DevExpress.LookAndFeel.DXSkinColors.FillColors.Primary
        Me.B2B.AppearanceCaption.Options.UseBorderColor = True
        Me.B2B.Controls.Add(Me.SPIN_Ekptwsh)
        Me.B2B.Controls.Add(Me.TXT_MK_Eidous_ERP)
        Me.B2B.Controls.Add(Me.TXT_Kwdikos_Eidous_ERP)
        Me.B2B.Controls.Add(Me.LabelControl9)
        Me.B2B.Controls.Add(Me.LabelControl8)
        Me.B2B.Controls.Add(Me.CHK_Xrewsh_Eidous)
        Me.B2B.Controls.Add(Me.CHK_Force_Yliko)
        Me.B2B.Controls.Add(Me.LabelControl7)
        Me.B2B.Controls.Add(Me.GLUE_Eidh_Apothikhs)
        Me.B2B.Controls.Add(Me.LabelControl11)
        Me.B2B.Controls.Add(Me.LabelControl6)
        Me.B2B.Location = New System.Drawing.Point(6, 388)
        Me.B2B.Name = "B2B"
        Me.B2B.Size = New System.Drawing.Size(555, 159)
        Me.B2B.TabIndex = 2
        Me.B2B.Text = "Ρυθμίσεις Παραγγελιών (B2B) "
        '
        'SPIN_Ekptwsh
        '
        Me.SPIN_Ekptwsh.EditValue = New Decimal(New Integer() {0, 0, 0, 0})
        Me.SPIN_Ekptwsh.Location = New System.Drawing.Point(176, 108)
        Me.SPIN_Ekptwsh.Name = "SPIN_Ekptwsh"
        Me.SPIN_Ekptwsh.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.SPIN_Ekptwsh.Properties.DisplayFormat.FormatString = "P"
        Me.SPIN_Ekptwsh.Properties.DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.SPIN_Ekptwsh.Properties.EditFormat.FormatString = "P"
        Me.SPIN_Ekptwsh.Properties.EditFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.SPIN_Ekptwsh.Properties.MaskSettings.Set("mask", "P")
        Me.SPIN_Ekptwsh.Properties.MaskSettings.Set("hideInsignificantZeros", False)
        Me.SPIN_Ekptwsh.Properties.MaskSettings.Set("autoHideDecimalSeparator", False)
        Me.SPIN_Ekptwsh.Properties.MaskSettings.Set("culture", "el")
        Me.SPIN_Ekptwsh.Properties.MaxValue = New Decimal(New Integer() {100, 0, 0, 0})
        Me.SPIN_Ekptwsh.Properties.ReadOnly = True
        Me.SPIN_Ekptwsh.Properties.UseMaskAsDisplayFormat = True
        Me.SPIN_Ekptwsh.Size = New System.Drawing.Size(374, 20)
        Me.SPIN_Ekptwsh.TabIndex = 21
        '
        'TXT_Kwdikos_Eidous_ERP
        '
        Me.TXT_Kwdikos_Eidous_ERP.EditValue = "[Δεν έχετε επιλέξει Είδος]"
        Me.TXT_Kwdikos_Eidous_ERP.Location = New System.Drawing.Point(366, 56)
        Me.TXT_Kwdikos_Eidous_ERP.Name = "TXT_Kwdikos_Eidous_ERP"
        Me.TXT_Kwdikos_Eidous_ERP.Properties.NullText = "Νέος..."
        Me.TXT_Kwdikos_Eidous_ERP.Properties.ReadOnly = True
        Me.TXT_Kwdikos_Eidous_ERP.Size = New System.Drawing.Size(184, 20)
        Me.TXT_Kwdikos_Eidous_ERP.TabIndex = 19
        Me.TXT_Kwdikos_Eidous_ERP.TabStop = False
        '
        'LabelControl9
        '
        Me.LabelControl9.Location = New System.Drawing.Point(5, 33)
        Me.LabelControl9.Name = "LabelControl9"
        Me.LabelControl9.Size = New System.Drawing.Size(141, 13)
        Me.LabelControl9.TabIndex = 20
        Me.LabelControl9.Text = "Χρέωση / Τιμολόγηση Είδους:"
        '
        'LabelControl8
        '
        Me.LabelControl8.Location = New System.Drawing.Point(5, 59)
        Me.LabelControl8.Name = "LabelControl8"
        Me.LabelControl8.Size = New System.Drawing.Size(165, 13)
        Me.LabelControl8.TabIndex = 20
        Me.LabelControl8.Text = "ΜΚ / Κωδικός Είδους Τιμολόγησης:"
        '
        'CHK_Xrewsh_Eidous
        '
        Me.CHK_Xrewsh_Eidous.Location = New System.Drawing.Point(176, 30)
        Me.CHK_Xrewsh_Eidous.Name = "CHK_Xrewsh_Eidous"
        Me.CHK_Xrewsh_Eidous.Properties.Caption = ""
        Me.CHK_Xrewsh_Eidous.Size = New System.Drawing.Size(16, 20)
        Me.CHK_Xrewsh_Eidous.TabIndex = 18
        '
        'CHK_Force_Yliko
        '
        Me.CHK_Force_Yliko.Location = New System.Drawing.Point(176, 134)
        Me.CHK_Force_Yliko.Name = "CHK_Force_Yliko"
        Me.CHK_Force_Yliko.Properties.Caption = ""
        Me.CHK_Force_Yliko.Size = New System.Drawing.Size(16, 20)
        Me.CHK_Force_Yliko.TabIndex = 18
        '
        'LabelControl7
        '
        Me.LabelControl7.Location = New System.Drawing.Point(5, 137)
        Me.LabelControl7.Name = "LabelControl7"
        Me.LabelControl7.Size = New System.Drawing.Size(142, 13)
        Me.LabelControl7.TabIndex = 17
        Me.LabelControl7.Text = "Υποχρεωτική Επιλογή Υλικού:"
        '
        'GLUE_Eidh_Apothikhs
        '
        Me.GLUE_Eidh_Apothikhs.Enabled = False
        Me.GLUE_Eidh_Apothikhs.Location = New System.Drawing.Point(176, 82)
        Me.GLUE_Eidh_Apothikhs.Name = "GLUE_Eidh_Apothikhs"
        Me.GLUE_Eidh_Apothikhs.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.GLUE_Eidh_Apothikhs.Properties.NullText = "[Δεν έχετε επιλέξει Είδος]"
        Me.GLUE_Eidh_Apothikhs.Properties.PopupView = Me.GridLookUpEdit1View
        Me.GLUE_Eidh_Apothikhs.Properties.ReadOnly = True
        Me.GLUE_Eidh_Apothikhs.Size = New System.Drawing.Size(374, 20)
        Me.GLUE_Eidh_Apothikhs.TabIndex = 16
        '
        'GridLookUpEdit1View
        '
        Me.GridLookUpEdit1View.FocusRectStyle = DevExpress.XtraGrid.Views.Grid.DrawFocusRectStyle.RowFocus
        Me.GridLookUpEdit1View.Name = "GridLookUpEdit1View"
        Me.GridLookUpEdit1View.OptionsSelection.EnableAppearanceFocusedCell = False
        Me.GridLookUpEdit1View.OptionsView.ShowGroupPanel = False
        '
        'LabelControl11
        '
        Me.LabelControl11.Location = New System.Drawing.Point(5, 111)
        Me.LabelControl11.Name = "LabelControl11"
        Me.LabelControl11.Size = New System.Drawing.Size(49, 13)
        Me.LabelControl11.TabIndex = 15
        Me.LabelControl11.Text = "Έκπτωση:"
        '
        'LabelControl6
        '
        Me.LabelControl6.Location = New System.Drawing.Point(5, 85)
        Me.LabelControl6.Name = "LabelControl6"
        Me.LabelControl6.Size = New System.Drawing.Size(154, 13)
        Me.LabelControl6.TabIndex = 15
        Me.LabelControl6.Text = "Περιγραφή Είδους Τιμολόγησης:"
        '
        'TXT_MK_Eidous_ERP
        '
        Me.TXT_MK_Eidous_ERP.EditValue = "[Δεν έχετε επιλέξει Είδος]"
        Me.TXT_MK_Eidous_ERP.Location = New System.Drawing.Point(176, 56)
        Me.TXT_MK_Eidous_ERP.Name = "TXT_MK_Eidous_ERP"
        Me.TXT_MK_Eidous_ERP.Properties.NullText = "Νέος..."
        Me.TXT_MK_Eidous_ERP.Properties.ReadOnly = True
        Me.TXT_MK_Eidous_ERP.Size = New System.Drawing.Size(184, 20)
        Me.TXT_MK_Eidous_ERP.TabIndex = 19
        Me.TXT_MK_Eidous_ERP.TabStop = False
        '
        'Settings_M1_Akoustika_Typoi_Add_Edit
        '
        Me.AcceptButton = Me.BTN_OK
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.CancelButton = Me.BTN_Cancel
        Me.ClientSize = New System.Drawing.Size(568, 594)
        Me.Controls.Add(Me.B2B)
        Me.Controls.Add(Me.Group_OK_Cancel)
        Me.Controls.Add(Me.GroupControl1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.Fixed3D
        Me.IconOptions.Image = Global.SelteVel_ERP_Manager.My.Resources.Resources.ekmageia_typoi_16x16
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "Settings_M1_Akoustika_Typoi_Add_Edit"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Διαχείριση Τύπου"
        CType(Me.GroupControl1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupControl1.ResumeLayout(False)
        Me.GroupControl1.PerformLayout()
        CType(Me.PIC_Typos.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TXT_Kwdikos_Eikonas.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TXT_Kwdikos.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Combo_Styl.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.CHK_Enabled.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TXT_Perigrafh.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Group_OK_Cancel, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Group_OK_Cancel.ResumeLayout(False)
        CType(Me.B2B, System.ComponentModel.ISupportInitialize).EndInit()
        Me.B2B.ResumeLayout(False)
        Me.B2B.PerformLayout()
        CType(Me.SPIN_Ekptwsh.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TXT_Kwdikos_Eidous_ERP.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.CHK_Xrewsh_Eidous.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.CHK_Force_Yliko.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GLUE_Eidh_Apothikhs.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GridLookUpEdit1View, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TXT_MK_Eidous_ERP.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents GroupControl1 As DevExpress.XtraEditors.GroupControl
    Friend WithEvents LabelControl2 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents LabelControl1 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents TXT_Perigrafh As DevExpress.XtraEditors.TextEdit
    Friend WithEvents Group_OK_Cancel As DevExpress.XtraEditors.GroupControl
    Friend WithEvents BTN_OK As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents CHK_Enabled As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents LabelControl5 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents LabelControl4 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents TXT_Kwdikos As DevExpress.XtraEditors.TextEdit
    Friend WithEvents BTN_Cancel As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents B2B As DevExpress.XtraEditors.GroupControl
    Friend WithEvents GLUE_Eidh_Apothikhs As DevExpress.XtraEditors.GridLookUpEdit
    Friend WithEvents GridLookUpEdit1View As DevExpress.XtraGrid.Views.Grid.GridView
    Friend WithEvents LabelControl6 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents TXT_Kwdikos_Eidous_ERP As DevExpress.XtraEditors.TextEdit
    Friend WithEvents LabelControl8 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents CHK_Force_Yliko As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents LabelControl7 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents LabelControl9 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents CHK_Xrewsh_Eidous As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents LabelControl3 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents PIC_Typos As DevExpress.XtraEditors.PictureEdit
    Friend WithEvents Combo_Styl As DevExpress.XtraEditors.ComboBoxEdit
    Friend WithEvents TXT_Kwdikos_Eikonas As DevExpress.XtraEditors.TextEdit
    Friend WithEvents LabelControl10 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents BTN_Load_Picture As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents SPIN_Ekptwsh As DevExpress.XtraEditors.SpinEdit
    Friend WithEvents LabelControl11 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents TXT_MK_Eidous_ERP As DevExpress.XtraEditors.TextEdit
End Class
