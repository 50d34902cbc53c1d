<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Class Eidh_Katakermatismou_Agores_Add_Edit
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
        Dim SuperToolTip1 As DevExpress.Utils.SuperToolTip = New DevExpress.Utils.SuperToolTip()
        Dim ToolTipItem1 As DevExpress.Utils.ToolTipItem = New DevExpress.Utils.ToolTipItem()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Eidh_Katakermatismou_Agores_Add_Edit))
        Me.GroupControl1 = New DevExpress.XtraEditors.GroupControl()
        Me.LabelControl6 = New DevExpress.XtraEditors.LabelControl()
        Me.LabelControl7 = New DevExpress.XtraEditors.LabelControl()
        Me.LabelControl3 = New DevExpress.XtraEditors.LabelControl()
        Me.LabelControl1 = New DevExpress.XtraEditors.LabelControl()
        Me.Group_OK_Cancel = New DevExpress.XtraEditors.GroupControl()
        Me.BTN_OK = New DevExpress.XtraEditors.SimpleButton()
        Me.BTN_Cancel = New DevExpress.XtraEditors.SimpleButton()
        Me.DT_Hm_Agoras = New DevExpress.XtraEditors.DateEdit()
        Me.TXT_Kwdikos = New DevExpress.XtraEditors.TextEdit()
        Me.SPIN_Timh_Agoras = New DevExpress.XtraEditors.SpinEdit()
        Me.LUE_Eidh_Katakermatismou = New DevExpress.XtraEditors.LookUpEdit()
        Me.TXT_Kwd_Eidous_Katakermatismou = New DevExpress.XtraEditors.TextEdit()
        CType(Me.GroupControl1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupControl1.SuspendLayout()
        CType(Me.Group_OK_Cancel, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Group_OK_Cancel.SuspendLayout()
        CType(Me.DT_Hm_Agoras.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.DT_Hm_Agoras.Properties.CalendarTimeProperties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TXT_Kwdikos.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.SPIN_Timh_Agoras.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LUE_Eidh_Katakermatismou.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TXT_Kwd_Eidous_Katakermatismou.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'GroupControl1
        '
        Me.GroupControl1.AppearanceCaption.BorderColor = DevExpress.LookAndFeel.DXSkinColors.FillColors.Primary
        Me.GroupControl1.AppearanceCaption.Options.UseBorderColor = True
        Me.GroupControl1.Controls.Add(Me.TXT_Kwd_Eidous_Katakermatismou)
        Me.GroupControl1.Controls.Add(Me.LUE_Eidh_Katakermatismou)
        Me.GroupControl1.Controls.Add(Me.DT_Hm_Agoras)
        Me.GroupControl1.Controls.Add(Me.LabelControl6)
        Me.GroupControl1.Controls.Add(Me.LabelControl7)
        Me.GroupControl1.Controls.Add(Me.TXT_Kwdikos)
        Me.GroupControl1.Controls.Add(Me.SPIN_Timh_Agoras)
        Me.GroupControl1.Controls.Add(Me.LabelControl3)
        Me.GroupControl1.Controls.Add(Me.LabelControl1)
        Me.GroupControl1.Location = New System.Drawing.Point(6, 1)
        Me.GroupControl1.Name = "GroupControl1"
        Me.GroupControl1.Size = New System.Drawing.Size(557, 130)
        Me.GroupControl1.TabIndex = 0
        Me.GroupControl1.TabStop = True
        Me.GroupControl1.Text = "Στοιχεία Αγοράς"
        '
        'LabelControl6
        '
        Me.LabelControl6.Location = New System.Drawing.Point(5, 81)
        Me.LabelControl6.Name = "LabelControl6"
        Me.LabelControl6.Size = New System.Drawing.Size(99, 13)
        Me.LabelControl6.TabIndex = 0
        Me.LabelControl6.Text = "Ημερομηνία Αγοράς:"
        '
        'LabelControl7
        '
        Me.LabelControl7.Location = New System.Drawing.Point(5, 107)
        Me.LabelControl7.Name = "LabelControl7"
        Me.LabelControl7.Size = New System.Drawing.Size(77, 13)
        Me.LabelControl7.TabIndex = 0
        Me.LabelControl7.Text = "Κόστος Αγοράς:"
        '
        'LabelControl3
        '
        Me.LabelControl3.Location = New System.Drawing.Point(5, 55)
        Me.LabelControl3.Name = "LabelControl3"
        Me.LabelControl3.Size = New System.Drawing.Size(47, 13)
        Me.LabelControl3.TabIndex = 0
        Me.LabelControl3.Text = "Υπηρεσία:"
        '
        'LabelControl1
        '
        Me.LabelControl1.Location = New System.Drawing.Point(5, 29)
        Me.LabelControl1.Name = "LabelControl1"
        Me.LabelControl1.Size = New System.Drawing.Size(95, 13)
        Me.LabelControl1.TabIndex = 0
        Me.LabelControl1.Text = "Κωδικός Εγγραφής:"
        '
        'Group_OK_Cancel
        '
        Me.Group_OK_Cancel.AppearanceCaption.BorderColor = DevExpress.LookAndFeel.DXSkinColors.FillColors.Primary
        Me.Group_OK_Cancel.AppearanceCaption.Options.UseBorderColor = True
        Me.Group_OK_Cancel.Controls.Add(Me.BTN_Cancel)
        Me.Group_OK_Cancel.Controls.Add(Me.BTN_OK)
        Me.Group_OK_Cancel.Location = New System.Drawing.Point(6, 137)
        Me.Group_OK_Cancel.Name = "Group_OK_Cancel"
        Me.Group_OK_Cancel.ShowCaption = False
        Me.Group_OK_Cancel.Size = New System.Drawing.Size(557, 34)
        Me.Group_OK_Cancel.TabIndex = 1
        Me.Group_OK_Cancel.TabStop = True
        Me.Group_OK_Cancel.Text = "GroupControl1"
        '
        'BTN_OK
        '
        Me.BTN_OK.ImageOptions.Image = CType(resources.GetObject("BTN_OK.ImageOptions.Image"), System.Drawing.Image)
        Me.BTN_OK.Location = New System.Drawing.Point(5, 5)
        Me.BTN_OK.Name = "BTN_OK"
        Me.BTN_OK.Size = New System.Drawing.Size(145, 24)
        Me.BTN_OK.TabIndex = 3
        Me.BTN_OK.Text = "Καταχώρηση"
        '
        'BTN_Cancel
        '
        Me.BTN_Cancel.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.BTN_Cancel.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.BTN_Cancel.ImageOptions.Image = CType(resources.GetObject("BTN_Cancel.ImageOptions.Image"), System.Drawing.Image)
        Me.BTN_Cancel.Location = New System.Drawing.Point(407, 5)
        Me.BTN_Cancel.Name = "BTN_Cancel"
        Me.BTN_Cancel.Size = New System.Drawing.Size(145, 24)
        Me.BTN_Cancel.TabIndex = 4
        Me.BTN_Cancel.Text = "Ακύρωση"
        '
        'DT_Hm_Agoras
        '
        Me.DT_Hm_Agoras.EditValue = Nothing
        Me.DT_Hm_Agoras.Location = New System.Drawing.Point(110, 78)
        Me.DT_Hm_Agoras.Name = "DT_Hm_Agoras"
        Me.DT_Hm_Agoras.Properties.Appearance.Options.UseTextOptions = True
        Me.DT_Hm_Agoras.Properties.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.DT_Hm_Agoras.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.DT_Hm_Agoras.Properties.CalendarTimeProperties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.DT_Hm_Agoras.Size = New System.Drawing.Size(442, 20)
        Me.DT_Hm_Agoras.TabIndex = 1
        '
        'TXT_Kwdikos
        '
        Me.TXT_Kwdikos.EditValue = "Νέος..."
        Me.TXT_Kwdikos.Location = New System.Drawing.Point(110, 26)
        Me.TXT_Kwdikos.Name = "TXT_Kwdikos"
        Me.TXT_Kwdikos.Properties.ReadOnly = True
        Me.TXT_Kwdikos.Size = New System.Drawing.Size(442, 20)
        Me.TXT_Kwdikos.TabIndex = 200
        Me.TXT_Kwdikos.TabStop = False
        '
        'SPIN_Timh_Agoras
        '
        Me.SPIN_Timh_Agoras.EditValue = New Decimal(New Integer() {0, 0, 0, 0})
        Me.SPIN_Timh_Agoras.Location = New System.Drawing.Point(110, 104)
        Me.SPIN_Timh_Agoras.Name = "SPIN_Timh_Agoras"
        Me.SPIN_Timh_Agoras.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.SPIN_Timh_Agoras.Properties.MaskSettings.Set("culture", "el")
        Me.SPIN_Timh_Agoras.Properties.MaskSettings.Set("autoHideDecimalSeparator", False)
        Me.SPIN_Timh_Agoras.Properties.MaskSettings.Set("hideInsignificantZeros", False)
        Me.SPIN_Timh_Agoras.Properties.MaskSettings.Set("mask", "c")
        Me.SPIN_Timh_Agoras.Properties.MaxValue = New Decimal(New Integer() {9999999, 0, 0, 131072})
        Me.SPIN_Timh_Agoras.Properties.UseMaskAsDisplayFormat = True
        Me.SPIN_Timh_Agoras.Size = New System.Drawing.Size(442, 20)
        Me.SPIN_Timh_Agoras.TabIndex = 2
        '
        'LUE_Eidh_Katakermatismou
        '
        Me.LUE_Eidh_Katakermatismou.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.LUE_Eidh_Katakermatismou.Location = New System.Drawing.Point(206, 52)
        Me.LUE_Eidh_Katakermatismou.Name = "LUE_Eidh_Katakermatismou"
        Me.LUE_Eidh_Katakermatismou.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.LUE_Eidh_Katakermatismou.Properties.NullText = "Δεν έχετε επιλέξει Υπηρεσία Κατακερματισμού..."
        Me.LUE_Eidh_Katakermatismou.Properties.PopupFilterMode = DevExpress.XtraEditors.PopupFilterMode.StartsWith
        Me.LUE_Eidh_Katakermatismou.Size = New System.Drawing.Size(346, 20)
        ToolTipItem1.ImageOptions.Image = CType(resources.GetObject("resource.Image"), System.Drawing.Image)
        ToolTipItem1.Text = "Επιλογή είδους κατακερματισμού. Είναι το είδος που θα παρακολουθεί τα κόστη αγορών" &
    " για τις συγκεκριμένες υπηρεσίες."
        SuperToolTip1.Items.Add(ToolTipItem1)
        Me.LUE_Eidh_Katakermatismou.SuperTip = SuperToolTip1
        Me.LUE_Eidh_Katakermatismou.TabIndex = 0
        '
        'TXT_Kwd_Eidous_Katakermatismou
        '
        Me.TXT_Kwd_Eidous_Katakermatismou.EditValue = ""
        Me.TXT_Kwd_Eidous_Katakermatismou.Enabled = False
        Me.TXT_Kwd_Eidous_Katakermatismou.Location = New System.Drawing.Point(110, 52)
        Me.TXT_Kwd_Eidous_Katakermatismou.Name = "TXT_Kwd_Eidous_Katakermatismou"
        Me.TXT_Kwd_Eidous_Katakermatismou.Properties.Appearance.Options.UseTextOptions = True
        Me.TXT_Kwd_Eidous_Katakermatismou.Properties.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.TXT_Kwd_Eidous_Katakermatismou.Properties.ReadOnly = True
        Me.TXT_Kwd_Eidous_Katakermatismou.Size = New System.Drawing.Size(90, 20)
        Me.TXT_Kwd_Eidous_Katakermatismou.TabIndex = 502
        Me.TXT_Kwd_Eidous_Katakermatismou.TabStop = False
        Me.TXT_Kwd_Eidous_Katakermatismou.ToolTip = "Κωδικός Είδους Κατακερματισμού (Αγοράς)"
        Me.TXT_Kwd_Eidous_Katakermatismou.ToolTipIconType = DevExpress.Utils.ToolTipIconType.Hand
        '
        'Eidh_Katakermatismou_Agores_Add_Edit
        '
        Me.AcceptButton = Me.BTN_OK
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.CancelButton = Me.BTN_Cancel
        Me.ClientSize = New System.Drawing.Size(570, 177)
        Me.Controls.Add(Me.Group_OK_Cancel)
        Me.Controls.Add(Me.GroupControl1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.Fixed3D
        Me.IconOptions.Image = Global.SelteVel_ERP_Manager.My.Resources.Resources.formatnumbercurrency_16x16
        Me.IconOptions.LargeImage = Global.SelteVel_ERP_Manager.My.Resources.Resources.currency2_32x32
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "Eidh_Katakermatismou_Agores_Add_Edit"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Προσθήκη Αγοράς Υπηρεσίας"
        CType(Me.GroupControl1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupControl1.ResumeLayout(False)
        Me.GroupControl1.PerformLayout()
        CType(Me.Group_OK_Cancel, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Group_OK_Cancel.ResumeLayout(False)
        CType(Me.DT_Hm_Agoras.Properties.CalendarTimeProperties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.DT_Hm_Agoras.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TXT_Kwdikos.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.SPIN_Timh_Agoras.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LUE_Eidh_Katakermatismou.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TXT_Kwd_Eidous_Katakermatismou.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub

    Friend WithEvents GroupControl1 As DevExpress.XtraEditors.GroupControl
    Friend WithEvents TXT_Kwdikos As DevExpress.XtraEditors.TextEdit
    Friend WithEvents LabelControl3 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents LabelControl1 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents Group_OK_Cancel As DevExpress.XtraEditors.GroupControl
    Friend WithEvents BTN_Cancel As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents BTN_OK As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents LabelControl6 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents SPIN_Timh_Agoras As DevExpress.XtraEditors.SpinEdit
    Friend WithEvents LabelControl7 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents DT_Hm_Agoras As DevExpress.XtraEditors.DateEdit
    Friend WithEvents LUE_Eidh_Katakermatismou As DevExpress.XtraEditors.LookUpEdit
    Friend WithEvents TXT_Kwd_Eidous_Katakermatismou As DevExpress.XtraEditors.TextEdit
End Class
