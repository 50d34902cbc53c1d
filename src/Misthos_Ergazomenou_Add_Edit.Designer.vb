<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Misthos_Ergazomenou_Add_Edit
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Misthos_Ergazomenou_Add_Edit))
        Me.GroupControl1 = New DevExpress.XtraEditors.GroupControl()
        Me.LAB_Asfaleia_Kai_FMY = New DevExpress.XtraEditors.LabelControl()
        Me.LAB_Paroxes_Kai_Misthos = New DevExpress.XtraEditors.LabelControl()
        Me.LAB_Asfaleia = New DevExpress.XtraEditors.LabelControl()
        Me.LAB_Paroxes = New DevExpress.XtraEditors.LabelControl()
        Me.LAB_FMY = New DevExpress.XtraEditors.LabelControl()
        Me.LAB_Misthos = New DevExpress.XtraEditors.LabelControl()
        Me.LUE_Ergazomenoi = New DevExpress.XtraEditors.LookUpEdit()
        Me.Spin_FMY = New DevExpress.XtraEditors.SpinEdit()
        Me.SPIN_EFKA = New DevExpress.XtraEditors.SpinEdit()
        Me.Spin_IKA_Ergodoth = New DevExpress.XtraEditors.SpinEdit()
        Me.Spin_IKA_Ergazomenou = New DevExpress.XtraEditors.SpinEdit()
        Me.Spin_Misthos = New DevExpress.XtraEditors.SpinEdit()
        Me.Spin_Paroxh3 = New DevExpress.XtraEditors.SpinEdit()
        Me.LabelControl17 = New DevExpress.XtraEditors.LabelControl()
        Me.LabelControl20 = New DevExpress.XtraEditors.LabelControl()
        Me.LabelControl16 = New DevExpress.XtraEditors.LabelControl()
        Me.LabelControl15 = New DevExpress.XtraEditors.LabelControl()
        Me.LabelControl14 = New DevExpress.XtraEditors.LabelControl()
        Me.LabelControl13 = New DevExpress.XtraEditors.LabelControl()
        Me.LabelControl12 = New DevExpress.XtraEditors.LabelControl()
        Me.Lab_Paroxh3 = New DevExpress.XtraEditors.LabelControl()
        Me.Lab_Paroxh2 = New DevExpress.XtraEditors.LabelControl()
        Me.Lab_Paroxh1 = New DevExpress.XtraEditors.LabelControl()
        Me.LabelControl11 = New DevExpress.XtraEditors.LabelControl()
        Me.LabelControl10 = New DevExpress.XtraEditors.LabelControl()
        Me.Spin_Paroxh2 = New DevExpress.XtraEditors.SpinEdit()
        Me.Spin_Paroxh1 = New DevExpress.XtraEditors.SpinEdit()
        Me.Spin_Bonus = New DevExpress.XtraEditors.SpinEdit()
        Me.Memo_Sxolia = New DevExpress.XtraEditors.MemoEdit()
        Me.TXT_ID_Ergazomenos = New DevExpress.XtraEditors.TextEdit()
        Me.TXT_Kwdikos = New DevExpress.XtraEditors.TextEdit()
        Me.Spin_Teliko_Synolo = New DevExpress.XtraEditors.SpinEdit()
        Me.Group_OK_Cancel = New DevExpress.XtraEditors.GroupControl()
        Me.BTN_Cancel = New DevExpress.XtraEditors.SimpleButton()
        Me.BTN_OK = New DevExpress.XtraEditors.SimpleButton()
        Me.Spin_Synolo_Paroxwn = New DevExpress.XtraEditors.SpinEdit()
        Me.Spin_Synolo_Misthou = New DevExpress.XtraEditors.SpinEdit()
        Me.Spin_Synolo_Asfalishs = New DevExpress.XtraEditors.SpinEdit()
        Me.Spin_Synolo_Paroxwn_Ethsio = New DevExpress.XtraEditors.SpinEdit()
        Me.Spin_Synolo_Misthou_Ethsio = New DevExpress.XtraEditors.SpinEdit()
        Me.Spin_Synolo_Asfalishs_Ethsio = New DevExpress.XtraEditors.SpinEdit()
        Me.Spin_Teliko_Synolo_Ethsio = New DevExpress.XtraEditors.SpinEdit()
        Me.GroupControl3 = New DevExpress.XtraEditors.GroupControl()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.LabelControl6 = New DevExpress.XtraEditors.LabelControl()
        Me.LabelControl5 = New DevExpress.XtraEditors.LabelControl()
        Me.LabelControl23 = New DevExpress.XtraEditors.LabelControl()
        Me.LabelControl22 = New DevExpress.XtraEditors.LabelControl()
        Me.LabelControl24 = New DevExpress.XtraEditors.LabelControl()
        Me.LabelControl21 = New DevExpress.XtraEditors.LabelControl()
        Me.LabelControl4 = New DevExpress.XtraEditors.LabelControl()
        Me.Lab_Wriaio_Kostos = New DevExpress.XtraEditors.LabelControl()
        Me.LabelControl19 = New DevExpress.XtraEditors.LabelControl()
        Me.LabelControl18 = New DevExpress.XtraEditors.LabelControl()
        Me.LabelControl9 = New DevExpress.XtraEditors.LabelControl()
        Me.LabelControl8 = New DevExpress.XtraEditors.LabelControl()
        Me.LabelControl7 = New DevExpress.XtraEditors.LabelControl()
        Me.LabelControl2 = New DevExpress.XtraEditors.LabelControl()
        Me.LabelControl3 = New DevExpress.XtraEditors.LabelControl()
        Me.LabelControl1 = New DevExpress.XtraEditors.LabelControl()
        Me.Spin_Kostos_Wra_12 = New DevExpress.XtraEditors.SpinEdit()
        Me.Spin_Kostos_Wra_11 = New DevExpress.XtraEditors.SpinEdit()
        Me.Spin_Kostos_mhnas_12 = New DevExpress.XtraEditors.SpinEdit()
        Me.Spin_Kostos_mhnas_11 = New DevExpress.XtraEditors.SpinEdit()
        Me.Spin_Kostos_Etos = New DevExpress.XtraEditors.SpinEdit()
        CType(Me.GroupControl1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupControl1.SuspendLayout()
        CType(Me.LUE_Ergazomenoi.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Spin_FMY.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.SPIN_EFKA.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Spin_IKA_Ergodoth.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Spin_IKA_Ergazomenou.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Spin_Misthos.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Spin_Paroxh3.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Spin_Paroxh2.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Spin_Paroxh1.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Spin_Bonus.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Memo_Sxolia.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TXT_ID_Ergazomenos.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TXT_Kwdikos.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Spin_Teliko_Synolo.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Group_OK_Cancel, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Group_OK_Cancel.SuspendLayout()
        CType(Me.Spin_Synolo_Paroxwn.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Spin_Synolo_Misthou.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Spin_Synolo_Asfalishs.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Spin_Synolo_Paroxwn_Ethsio.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Spin_Synolo_Misthou_Ethsio.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Spin_Synolo_Asfalishs_Ethsio.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Spin_Teliko_Synolo_Ethsio.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GroupControl3, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupControl3.SuspendLayout()
        CType(Me.Spin_Kostos_Wra_12.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Spin_Kostos_Wra_11.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Spin_Kostos_mhnas_12.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Spin_Kostos_mhnas_11.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Spin_Kostos_Etos.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'GroupControl1
        '
        Me.GroupControl1.Appearance.BorderColor = DevExpress.LookAndFeel.DXSkinColors.FillColors.Primary
        Me.GroupControl1.Appearance.Options.UseBorderColor = True
        Me.GroupControl1.AppearanceCaption.BorderColor = DevExpress.LookAndFeel.DXSkinColors.FillColors.Primary
        Me.GroupControl1.AppearanceCaption.Options.UseBorderColor = True
        Me.GroupControl1.Controls.Add(Me.LAB_Asfaleia_Kai_FMY)
        Me.GroupControl1.Controls.Add(Me.LAB_Paroxes_Kai_Misthos)
        Me.GroupControl1.Controls.Add(Me.LAB_Asfaleia)
        Me.GroupControl1.Controls.Add(Me.LAB_Paroxes)
        Me.GroupControl1.Controls.Add(Me.LAB_FMY)
        Me.GroupControl1.Controls.Add(Me.LAB_Misthos)
        Me.GroupControl1.Controls.Add(Me.LUE_Ergazomenoi)
        Me.GroupControl1.Controls.Add(Me.Spin_FMY)
        Me.GroupControl1.Controls.Add(Me.SPIN_EFKA)
        Me.GroupControl1.Controls.Add(Me.Spin_IKA_Ergodoth)
        Me.GroupControl1.Controls.Add(Me.Spin_IKA_Ergazomenou)
        Me.GroupControl1.Controls.Add(Me.Spin_Misthos)
        Me.GroupControl1.Controls.Add(Me.Spin_Paroxh3)
        Me.GroupControl1.Controls.Add(Me.LabelControl17)
        Me.GroupControl1.Controls.Add(Me.LabelControl20)
        Me.GroupControl1.Controls.Add(Me.LabelControl16)
        Me.GroupControl1.Controls.Add(Me.LabelControl15)
        Me.GroupControl1.Controls.Add(Me.LabelControl14)
        Me.GroupControl1.Controls.Add(Me.LabelControl13)
        Me.GroupControl1.Controls.Add(Me.LabelControl12)
        Me.GroupControl1.Controls.Add(Me.Lab_Paroxh3)
        Me.GroupControl1.Controls.Add(Me.Lab_Paroxh2)
        Me.GroupControl1.Controls.Add(Me.Lab_Paroxh1)
        Me.GroupControl1.Controls.Add(Me.LabelControl11)
        Me.GroupControl1.Controls.Add(Me.LabelControl10)
        Me.GroupControl1.Controls.Add(Me.Spin_Paroxh2)
        Me.GroupControl1.Controls.Add(Me.Spin_Paroxh1)
        Me.GroupControl1.Controls.Add(Me.Spin_Bonus)
        Me.GroupControl1.Controls.Add(Me.Memo_Sxolia)
        Me.GroupControl1.Controls.Add(Me.TXT_ID_Ergazomenos)
        Me.GroupControl1.Controls.Add(Me.TXT_Kwdikos)
        Me.GroupControl1.Location = New System.Drawing.Point(6, 6)
        Me.GroupControl1.Name = "GroupControl1"
        Me.GroupControl1.Size = New System.Drawing.Size(439, 383)
        Me.GroupControl1.TabIndex = 43
        Me.GroupControl1.Text = "Στοιχεία Μισθού"
        '
        'LAB_Asfaleia_Kai_FMY
        '
        Me.LAB_Asfaleia_Kai_FMY.Appearance.Options.UseTextOptions = True
        Me.LAB_Asfaleia_Kai_FMY.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.LAB_Asfaleia_Kai_FMY.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.Vertical
        Me.LAB_Asfaleia_Kai_FMY.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.HotFlat
        Me.LAB_Asfaleia_Kai_FMY.Location = New System.Drawing.Point(195, 208)
        Me.LAB_Asfaleia_Kai_FMY.Name = "LAB_Asfaleia_Kai_FMY"
        Me.LAB_Asfaleia_Kai_FMY.Size = New System.Drawing.Size(66, 98)
        Me.LAB_Asfaleia_Kai_FMY.TabIndex = 16
        Me.LAB_Asfaleia_Kai_FMY.Text = "0,00 €"
        Me.LAB_Asfaleia_Kai_FMY.UseMnemonic = False
        '
        'LAB_Paroxes_Kai_Misthos
        '
        Me.LAB_Paroxes_Kai_Misthos.Appearance.Options.UseTextOptions = True
        Me.LAB_Paroxes_Kai_Misthos.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.LAB_Paroxes_Kai_Misthos.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.Vertical
        Me.LAB_Paroxes_Kai_Misthos.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.HotFlat
        Me.LAB_Paroxes_Kai_Misthos.Location = New System.Drawing.Point(195, 78)
        Me.LAB_Paroxes_Kai_Misthos.Name = "LAB_Paroxes_Kai_Misthos"
        Me.LAB_Paroxes_Kai_Misthos.Size = New System.Drawing.Size(66, 124)
        Me.LAB_Paroxes_Kai_Misthos.TabIndex = 16
        Me.LAB_Paroxes_Kai_Misthos.Text = "0,00 €"
        Me.LAB_Paroxes_Kai_Misthos.UseMnemonic = False
        '
        'LAB_Asfaleia
        '
        Me.LAB_Asfaleia.Appearance.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.LAB_Asfaleia.Appearance.Options.UseBackColor = True
        Me.LAB_Asfaleia.Appearance.Options.UseTextOptions = True
        Me.LAB_Asfaleia.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.LAB_Asfaleia.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.Vertical
        Me.LAB_Asfaleia.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.HotFlat
        Me.LAB_Asfaleia.Location = New System.Drawing.Point(267, 208)
        Me.LAB_Asfaleia.Name = "LAB_Asfaleia"
        Me.LAB_Asfaleia.Size = New System.Drawing.Size(66, 72)
        Me.LAB_Asfaleia.TabIndex = 17
        Me.LAB_Asfaleia.Text = "0,00 €"
        Me.LAB_Asfaleia.UseMnemonic = False
        '
        'LAB_Paroxes
        '
        Me.LAB_Paroxes.Appearance.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.LAB_Paroxes.Appearance.Options.UseBackColor = True
        Me.LAB_Paroxes.Appearance.Options.UseTextOptions = True
        Me.LAB_Paroxes.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.LAB_Paroxes.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.Vertical
        Me.LAB_Paroxes.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.HotFlat
        Me.LAB_Paroxes.Location = New System.Drawing.Point(267, 78)
        Me.LAB_Paroxes.Name = "LAB_Paroxes"
        Me.LAB_Paroxes.Size = New System.Drawing.Size(66, 73)
        Me.LAB_Paroxes.TabIndex = 18
        Me.LAB_Paroxes.Text = "0,00 €"
        Me.LAB_Paroxes.UseMnemonic = False
        '
        'LAB_FMY
        '
        Me.LAB_FMY.Appearance.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.LAB_FMY.Appearance.Options.UseBackColor = True
        Me.LAB_FMY.Appearance.Options.UseTextOptions = True
        Me.LAB_FMY.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.LAB_FMY.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.Vertical
        Me.LAB_FMY.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.HotFlat
        Me.LAB_FMY.Location = New System.Drawing.Point(267, 286)
        Me.LAB_FMY.Name = "LAB_FMY"
        Me.LAB_FMY.Size = New System.Drawing.Size(66, 20)
        Me.LAB_FMY.TabIndex = 19
        Me.LAB_FMY.Text = "0,00 €"
        Me.LAB_FMY.UseMnemonic = False
        '
        'LAB_Misthos
        '
        Me.LAB_Misthos.Appearance.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.LAB_Misthos.Appearance.Options.UseBackColor = True
        Me.LAB_Misthos.Appearance.Options.UseTextOptions = True
        Me.LAB_Misthos.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.LAB_Misthos.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.Vertical
        Me.LAB_Misthos.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.HotFlat
        Me.LAB_Misthos.Location = New System.Drawing.Point(267, 157)
        Me.LAB_Misthos.Name = "LAB_Misthos"
        Me.LAB_Misthos.Size = New System.Drawing.Size(66, 45)
        Me.LAB_Misthos.TabIndex = 19
        Me.LAB_Misthos.Text = "0,00 €"
        Me.LAB_Misthos.UseMnemonic = False
        '
        'LUE_Ergazomenoi
        '
        Me.LUE_Ergazomenoi.Location = New System.Drawing.Point(195, 52)
        Me.LUE_Ergazomenoi.Name = "LUE_Ergazomenoi"
        Me.LUE_Ergazomenoi.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.LUE_Ergazomenoi.Properties.NullText = "Δεν έχετε επιλέξει Εργαζόμενο..."
        Me.LUE_Ergazomenoi.Size = New System.Drawing.Size(239, 20)
        Me.LUE_Ergazomenoi.TabIndex = 3
        '
        'Spin_FMY
        '
        Me.Spin_FMY.EditValue = New Decimal(New Integer() {0, 0, 0, 0})
        Me.Spin_FMY.Location = New System.Drawing.Point(339, 286)
        Me.Spin_FMY.Name = "Spin_FMY"
        Me.Spin_FMY.Properties.Appearance.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.Spin_FMY.Properties.Appearance.Options.UseBackColor = True
        Me.Spin_FMY.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.Spin_FMY.Properties.DisplayFormat.FormatString = "c2"
        Me.Spin_FMY.Properties.DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.Spin_FMY.Properties.EditFormat.FormatString = "c2"
        Me.Spin_FMY.Properties.EditFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.Spin_FMY.Properties.MaskSettings.Set("culture", "el")
        Me.Spin_FMY.Properties.MaskSettings.Set("mask", "c2")
        Me.Spin_FMY.Properties.MaxValue = New Decimal(New Integer() {9999999, 0, 0, 131072})
        Me.Spin_FMY.Size = New System.Drawing.Size(95, 20)
        Me.Spin_FMY.TabIndex = 11
        '
        'SPIN_EFKA
        '
        Me.SPIN_EFKA.EditValue = New Decimal(New Integer() {0, 0, 0, 0})
        Me.SPIN_EFKA.Location = New System.Drawing.Point(339, 260)
        Me.SPIN_EFKA.Name = "SPIN_EFKA"
        Me.SPIN_EFKA.Properties.Appearance.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.SPIN_EFKA.Properties.Appearance.Options.UseBackColor = True
        Me.SPIN_EFKA.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.SPIN_EFKA.Properties.DisplayFormat.FormatString = "c2"
        Me.SPIN_EFKA.Properties.DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.SPIN_EFKA.Properties.EditFormat.FormatString = "c2"
        Me.SPIN_EFKA.Properties.EditFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.SPIN_EFKA.Properties.MaskSettings.Set("culture", "el")
        Me.SPIN_EFKA.Properties.MaskSettings.Set("mask", "c2")
        Me.SPIN_EFKA.Properties.MaxValue = New Decimal(New Integer() {9999999, 0, 0, 131072})
        Me.SPIN_EFKA.Size = New System.Drawing.Size(95, 20)
        Me.SPIN_EFKA.TabIndex = 10
        '
        'Spin_IKA_Ergodoth
        '
        Me.Spin_IKA_Ergodoth.EditValue = New Decimal(New Integer() {0, 0, 0, 0})
        Me.Spin_IKA_Ergodoth.Location = New System.Drawing.Point(339, 234)
        Me.Spin_IKA_Ergodoth.Name = "Spin_IKA_Ergodoth"
        Me.Spin_IKA_Ergodoth.Properties.Appearance.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.Spin_IKA_Ergodoth.Properties.Appearance.Options.UseBackColor = True
        Me.Spin_IKA_Ergodoth.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.Spin_IKA_Ergodoth.Properties.DisplayFormat.FormatString = "c2"
        Me.Spin_IKA_Ergodoth.Properties.DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.Spin_IKA_Ergodoth.Properties.EditFormat.FormatString = "c2"
        Me.Spin_IKA_Ergodoth.Properties.EditFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.Spin_IKA_Ergodoth.Properties.MaskSettings.Set("culture", "el")
        Me.Spin_IKA_Ergodoth.Properties.MaskSettings.Set("mask", "c2")
        Me.Spin_IKA_Ergodoth.Properties.MaxValue = New Decimal(New Integer() {9999999, 0, 0, 131072})
        Me.Spin_IKA_Ergodoth.Size = New System.Drawing.Size(95, 20)
        Me.Spin_IKA_Ergodoth.TabIndex = 10
        '
        'Spin_IKA_Ergazomenou
        '
        Me.Spin_IKA_Ergazomenou.EditValue = New Decimal(New Integer() {0, 0, 0, 0})
        Me.Spin_IKA_Ergazomenou.Location = New System.Drawing.Point(339, 208)
        Me.Spin_IKA_Ergazomenou.Name = "Spin_IKA_Ergazomenou"
        Me.Spin_IKA_Ergazomenou.Properties.Appearance.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.Spin_IKA_Ergazomenou.Properties.Appearance.Options.UseBackColor = True
        Me.Spin_IKA_Ergazomenou.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.Spin_IKA_Ergazomenou.Properties.DisplayFormat.FormatString = "c2"
        Me.Spin_IKA_Ergazomenou.Properties.DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.Spin_IKA_Ergazomenou.Properties.EditFormat.FormatString = "c2"
        Me.Spin_IKA_Ergazomenou.Properties.EditFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.Spin_IKA_Ergazomenou.Properties.MaskSettings.Set("culture", "el")
        Me.Spin_IKA_Ergazomenou.Properties.MaskSettings.Set("mask", "c2")
        Me.Spin_IKA_Ergazomenou.Properties.MaxValue = New Decimal(New Integer() {9999999, 0, 0, 131072})
        Me.Spin_IKA_Ergazomenou.Size = New System.Drawing.Size(95, 20)
        Me.Spin_IKA_Ergazomenou.TabIndex = 9
        '
        'Spin_Misthos
        '
        Me.Spin_Misthos.EditValue = New Decimal(New Integer() {0, 0, 0, 0})
        Me.Spin_Misthos.Location = New System.Drawing.Point(339, 182)
        Me.Spin_Misthos.Name = "Spin_Misthos"
        Me.Spin_Misthos.Properties.Appearance.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.Spin_Misthos.Properties.Appearance.Options.UseBackColor = True
        Me.Spin_Misthos.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.Spin_Misthos.Properties.DisplayFormat.FormatString = "c2"
        Me.Spin_Misthos.Properties.DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.Spin_Misthos.Properties.EditFormat.FormatString = "c2"
        Me.Spin_Misthos.Properties.EditFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.Spin_Misthos.Properties.MaskSettings.Set("culture", "el")
        Me.Spin_Misthos.Properties.MaskSettings.Set("mask", "c2")
        Me.Spin_Misthos.Properties.MaxValue = New Decimal(New Integer() {9999999, 0, 0, 131072})
        Me.Spin_Misthos.Size = New System.Drawing.Size(95, 20)
        Me.Spin_Misthos.TabIndex = 8
        '
        'Spin_Paroxh3
        '
        Me.Spin_Paroxh3.EditValue = New Decimal(New Integer() {0, 0, 0, 0})
        Me.Spin_Paroxh3.Location = New System.Drawing.Point(339, 130)
        Me.Spin_Paroxh3.Name = "Spin_Paroxh3"
        Me.Spin_Paroxh3.Properties.Appearance.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.Spin_Paroxh3.Properties.Appearance.Options.UseBackColor = True
        Me.Spin_Paroxh3.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.Spin_Paroxh3.Properties.DisplayFormat.FormatString = "c"
        Me.Spin_Paroxh3.Properties.DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.Spin_Paroxh3.Properties.EditFormat.FormatString = "c"
        Me.Spin_Paroxh3.Properties.EditFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.Spin_Paroxh3.Properties.MaskSettings.Set("culture", "el")
        Me.Spin_Paroxh3.Properties.MaskSettings.Set("mask", "c")
        Me.Spin_Paroxh3.Properties.MaxValue = New Decimal(New Integer() {9999999, 0, 0, 131072})
        Me.Spin_Paroxh3.Size = New System.Drawing.Size(95, 20)
        Me.Spin_Paroxh3.TabIndex = 6
        '
        'LabelControl17
        '
        Me.LabelControl17.Location = New System.Drawing.Point(5, 314)
        Me.LabelControl17.Name = "LabelControl17"
        Me.LabelControl17.Size = New System.Drawing.Size(70, 13)
        Me.LabelControl17.TabIndex = 0
        Me.LabelControl17.Text = "Παρατηρήσεις:"
        '
        'LabelControl20
        '
        Me.LabelControl20.Location = New System.Drawing.Point(5, 263)
        Me.LabelControl20.Name = "LabelControl20"
        Me.LabelControl20.Size = New System.Drawing.Size(43, 13)
        Me.LabelControl20.TabIndex = 0
        Me.LabelControl20.Text = "Ε.Φ.Κ.Α:"
        '
        'LabelControl16
        '
        Me.LabelControl16.Location = New System.Drawing.Point(5, 289)
        Me.LabelControl16.Name = "LabelControl16"
        Me.LabelControl16.Size = New System.Drawing.Size(34, 13)
        Me.LabelControl16.TabIndex = 0
        Me.LabelControl16.Text = "Φ.Μ.Υ:"
        '
        'LabelControl15
        '
        Me.LabelControl15.Location = New System.Drawing.Point(5, 237)
        Me.LabelControl15.Name = "LabelControl15"
        Me.LabelControl15.Size = New System.Drawing.Size(115, 13)
        Me.LabelControl15.TabIndex = 0
        Me.LabelControl15.Text = "Ι.Κ.Α (Ποσό Εργοδότη):"
        '
        'LabelControl14
        '
        Me.LabelControl14.Location = New System.Drawing.Point(5, 211)
        Me.LabelControl14.Name = "LabelControl14"
        Me.LabelControl14.Size = New System.Drawing.Size(131, 13)
        Me.LabelControl14.TabIndex = 0
        Me.LabelControl14.Text = "Ι.Κ.Α (Ποσό Εργαζόμενου):"
        '
        'LabelControl13
        '
        Me.LabelControl13.Location = New System.Drawing.Point(5, 185)
        Me.LabelControl13.Name = "LabelControl13"
        Me.LabelControl13.Size = New System.Drawing.Size(37, 13)
        Me.LabelControl13.TabIndex = 0
        Me.LabelControl13.Text = "Μισθός:"
        '
        'LabelControl12
        '
        Me.LabelControl12.Location = New System.Drawing.Point(5, 159)
        Me.LabelControl12.Name = "LabelControl12"
        Me.LabelControl12.Size = New System.Drawing.Size(33, 13)
        Me.LabelControl12.TabIndex = 0
        Me.LabelControl12.Text = "Bonus:"
        '
        'Lab_Paroxh3
        '
        Me.Lab_Paroxh3.Location = New System.Drawing.Point(5, 133)
        Me.Lab_Paroxh3.Name = "Lab_Paroxh3"
        Me.Lab_Paroxh3.Size = New System.Drawing.Size(50, 13)
        Me.Lab_Paroxh3.TabIndex = 0
        Me.Lab_Paroxh3.Text = "Παροχή 3:"
        '
        'Lab_Paroxh2
        '
        Me.Lab_Paroxh2.Location = New System.Drawing.Point(5, 107)
        Me.Lab_Paroxh2.Name = "Lab_Paroxh2"
        Me.Lab_Paroxh2.Size = New System.Drawing.Size(50, 13)
        Me.Lab_Paroxh2.TabIndex = 0
        Me.Lab_Paroxh2.Text = "Παροχή 2:"
        '
        'Lab_Paroxh1
        '
        Me.Lab_Paroxh1.Location = New System.Drawing.Point(5, 81)
        Me.Lab_Paroxh1.Name = "Lab_Paroxh1"
        Me.Lab_Paroxh1.Size = New System.Drawing.Size(50, 13)
        Me.Lab_Paroxh1.TabIndex = 0
        Me.Lab_Paroxh1.Text = "Παροχή 1:"
        '
        'LabelControl11
        '
        Me.LabelControl11.Location = New System.Drawing.Point(5, 55)
        Me.LabelControl11.Name = "LabelControl11"
        Me.LabelControl11.Size = New System.Drawing.Size(66, 13)
        Me.LabelControl11.TabIndex = 0
        Me.LabelControl11.Text = "Εργαζόμενος:"
        '
        'LabelControl10
        '
        Me.LabelControl10.Location = New System.Drawing.Point(5, 29)
        Me.LabelControl10.Name = "LabelControl10"
        Me.LabelControl10.Size = New System.Drawing.Size(43, 13)
        Me.LabelControl10.TabIndex = 0
        Me.LabelControl10.Text = "Κωδικός:"
        '
        'Spin_Paroxh2
        '
        Me.Spin_Paroxh2.EditValue = New Decimal(New Integer() {0, 0, 0, 0})
        Me.Spin_Paroxh2.Location = New System.Drawing.Point(339, 104)
        Me.Spin_Paroxh2.Name = "Spin_Paroxh2"
        Me.Spin_Paroxh2.Properties.Appearance.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.Spin_Paroxh2.Properties.Appearance.Options.UseBackColor = True
        Me.Spin_Paroxh2.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.Spin_Paroxh2.Properties.DisplayFormat.FormatString = "c"
        Me.Spin_Paroxh2.Properties.DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.Spin_Paroxh2.Properties.EditFormat.FormatString = "c"
        Me.Spin_Paroxh2.Properties.EditFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.Spin_Paroxh2.Properties.MaskSettings.Set("culture", "el")
        Me.Spin_Paroxh2.Properties.MaskSettings.Set("mask", "c")
        Me.Spin_Paroxh2.Properties.MaxValue = New Decimal(New Integer() {9999999, 0, 0, 131072})
        Me.Spin_Paroxh2.Size = New System.Drawing.Size(95, 20)
        Me.Spin_Paroxh2.TabIndex = 5
        '
        'Spin_Paroxh1
        '
        Me.Spin_Paroxh1.EditValue = New Decimal(New Integer() {0, 0, 0, 0})
        Me.Spin_Paroxh1.Location = New System.Drawing.Point(339, 78)
        Me.Spin_Paroxh1.Name = "Spin_Paroxh1"
        Me.Spin_Paroxh1.Properties.Appearance.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.Spin_Paroxh1.Properties.Appearance.Options.UseBackColor = True
        Me.Spin_Paroxh1.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.Spin_Paroxh1.Properties.DisplayFormat.FormatString = "c"
        Me.Spin_Paroxh1.Properties.DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.Spin_Paroxh1.Properties.EditFormat.FormatString = "c"
        Me.Spin_Paroxh1.Properties.EditFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.Spin_Paroxh1.Properties.MaskSettings.Set("culture", "el")
        Me.Spin_Paroxh1.Properties.MaskSettings.Set("mask", "c")
        Me.Spin_Paroxh1.Properties.MaxValue = New Decimal(New Integer() {9999999, 0, 0, 131072})
        Me.Spin_Paroxh1.Size = New System.Drawing.Size(95, 20)
        Me.Spin_Paroxh1.TabIndex = 4
        '
        'Spin_Bonus
        '
        Me.Spin_Bonus.EditValue = New Decimal(New Integer() {0, 0, 0, 0})
        Me.Spin_Bonus.Location = New System.Drawing.Point(339, 156)
        Me.Spin_Bonus.Name = "Spin_Bonus"
        Me.Spin_Bonus.Properties.Appearance.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.Spin_Bonus.Properties.Appearance.Options.UseBackColor = True
        Me.Spin_Bonus.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.Spin_Bonus.Properties.DisplayFormat.FormatString = "c"
        Me.Spin_Bonus.Properties.DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.Spin_Bonus.Properties.EditFormat.FormatString = "c"
        Me.Spin_Bonus.Properties.EditFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.Spin_Bonus.Properties.MaskSettings.Set("culture", "el")
        Me.Spin_Bonus.Properties.MaskSettings.Set("mask", "c")
        Me.Spin_Bonus.Properties.MaxValue = New Decimal(New Integer() {9999999, 0, 0, 131072})
        Me.Spin_Bonus.Size = New System.Drawing.Size(95, 20)
        Me.Spin_Bonus.TabIndex = 7
        '
        'Memo_Sxolia
        '
        Me.Memo_Sxolia.Location = New System.Drawing.Point(103, 312)
        Me.Memo_Sxolia.Name = "Memo_Sxolia"
        Me.Memo_Sxolia.Properties.MaxLength = 1000
        Me.Memo_Sxolia.Size = New System.Drawing.Size(331, 66)
        Me.Memo_Sxolia.TabIndex = 12
        '
        'TXT_ID_Ergazomenos
        '
        Me.TXT_ID_Ergazomenos.EditValue = ""
        Me.TXT_ID_Ergazomenos.Location = New System.Drawing.Point(103, 52)
        Me.TXT_ID_Ergazomenos.Name = "TXT_ID_Ergazomenos"
        Me.TXT_ID_Ergazomenos.Properties.NullText = "Νέος..."
        Me.TXT_ID_Ergazomenos.Properties.ReadOnly = True
        Me.TXT_ID_Ergazomenos.Size = New System.Drawing.Size(86, 20)
        Me.TXT_ID_Ergazomenos.TabIndex = 2
        Me.TXT_ID_Ergazomenos.TabStop = False
        '
        'TXT_Kwdikos
        '
        Me.TXT_Kwdikos.EditValue = ""
        Me.TXT_Kwdikos.Location = New System.Drawing.Point(103, 26)
        Me.TXT_Kwdikos.Name = "TXT_Kwdikos"
        Me.TXT_Kwdikos.Properties.NullText = "Νέος..."
        Me.TXT_Kwdikos.Properties.ReadOnly = True
        Me.TXT_Kwdikos.Size = New System.Drawing.Size(331, 20)
        Me.TXT_Kwdikos.TabIndex = 1
        Me.TXT_Kwdikos.TabStop = False
        '
        'Spin_Teliko_Synolo
        '
        Me.Spin_Teliko_Synolo.EditValue = New Decimal(New Integer() {0, 0, 0, 0})
        Me.Spin_Teliko_Synolo.Location = New System.Drawing.Point(200, 136)
        Me.Spin_Teliko_Synolo.Name = "Spin_Teliko_Synolo"
        Me.Spin_Teliko_Synolo.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.Spin_Teliko_Synolo.Properties.DisplayFormat.FormatString = "c2"
        Me.Spin_Teliko_Synolo.Properties.DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.Spin_Teliko_Synolo.Properties.EditFormat.FormatString = "c2"
        Me.Spin_Teliko_Synolo.Properties.EditFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.Spin_Teliko_Synolo.Properties.MaskSettings.Set("culture", "el")
        Me.Spin_Teliko_Synolo.Properties.MaskSettings.Set("mask", "c2")
        Me.Spin_Teliko_Synolo.Properties.MaxValue = New Decimal(New Integer() {9999999, 0, 0, 131072})
        Me.Spin_Teliko_Synolo.Properties.ReadOnly = True
        Me.Spin_Teliko_Synolo.Size = New System.Drawing.Size(95, 20)
        Me.Spin_Teliko_Synolo.TabIndex = 7
        Me.Spin_Teliko_Synolo.TabStop = False
        '
        'Group_OK_Cancel
        '
        Me.Group_OK_Cancel.AppearanceCaption.BorderColor = DevExpress.LookAndFeel.DXSkinColors.FillColors.Primary
        Me.Group_OK_Cancel.AppearanceCaption.Options.UseBorderColor = True
        Me.Group_OK_Cancel.Controls.Add(Me.BTN_Cancel)
        Me.Group_OK_Cancel.Controls.Add(Me.BTN_OK)
        Me.Group_OK_Cancel.Location = New System.Drawing.Point(6, 661)
        Me.Group_OK_Cancel.Name = "Group_OK_Cancel"
        Me.Group_OK_Cancel.ShowCaption = False
        Me.Group_OK_Cancel.Size = New System.Drawing.Size(439, 34)
        Me.Group_OK_Cancel.TabIndex = 46
        Me.Group_OK_Cancel.Text = "GroupControl1"
        '
        'BTN_Cancel
        '
        Me.BTN_Cancel.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.BTN_Cancel.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.BTN_Cancel.ImageOptions.Image = CType(resources.GetObject("BTN_Cancel.ImageOptions.Image"), System.Drawing.Image)
        Me.BTN_Cancel.Location = New System.Drawing.Point(289, 5)
        Me.BTN_Cancel.Name = "BTN_Cancel"
        Me.BTN_Cancel.Size = New System.Drawing.Size(145, 24)
        Me.BTN_Cancel.TabIndex = 14
        Me.BTN_Cancel.Text = "Έξοδος"
        '
        'BTN_OK
        '
        Me.BTN_OK.ImageOptions.Image = CType(resources.GetObject("BTN_OK.ImageOptions.Image"), System.Drawing.Image)
        Me.BTN_OK.Location = New System.Drawing.Point(5, 5)
        Me.BTN_OK.Name = "BTN_OK"
        Me.BTN_OK.Size = New System.Drawing.Size(145, 24)
        Me.BTN_OK.TabIndex = 13
        Me.BTN_OK.Text = "Καταχώρηση"
        '
        'Spin_Synolo_Paroxwn
        '
        Me.Spin_Synolo_Paroxwn.EditValue = New Decimal(New Integer() {0, 0, 0, 0})
        Me.Spin_Synolo_Paroxwn.Location = New System.Drawing.Point(200, 45)
        Me.Spin_Synolo_Paroxwn.Name = "Spin_Synolo_Paroxwn"
        Me.Spin_Synolo_Paroxwn.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.Spin_Synolo_Paroxwn.Properties.DisplayFormat.FormatString = "c2"
        Me.Spin_Synolo_Paroxwn.Properties.DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.Spin_Synolo_Paroxwn.Properties.EditFormat.FormatString = "c2"
        Me.Spin_Synolo_Paroxwn.Properties.EditFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.Spin_Synolo_Paroxwn.Properties.MaskSettings.Set("culture", "el")
        Me.Spin_Synolo_Paroxwn.Properties.MaskSettings.Set("mask", "c2")
        Me.Spin_Synolo_Paroxwn.Properties.MaxValue = New Decimal(New Integer() {9999999, 0, 0, 131072})
        Me.Spin_Synolo_Paroxwn.Properties.ReadOnly = True
        Me.Spin_Synolo_Paroxwn.Size = New System.Drawing.Size(95, 20)
        Me.Spin_Synolo_Paroxwn.TabIndex = 7
        Me.Spin_Synolo_Paroxwn.TabStop = False
        '
        'Spin_Synolo_Misthou
        '
        Me.Spin_Synolo_Misthou.EditValue = New Decimal(New Integer() {0, 0, 0, 0})
        Me.Spin_Synolo_Misthou.Location = New System.Drawing.Point(200, 71)
        Me.Spin_Synolo_Misthou.Name = "Spin_Synolo_Misthou"
        Me.Spin_Synolo_Misthou.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.Spin_Synolo_Misthou.Properties.DisplayFormat.FormatString = "c2"
        Me.Spin_Synolo_Misthou.Properties.DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.Spin_Synolo_Misthou.Properties.EditFormat.FormatString = "c2"
        Me.Spin_Synolo_Misthou.Properties.EditFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.Spin_Synolo_Misthou.Properties.MaskSettings.Set("culture", "el")
        Me.Spin_Synolo_Misthou.Properties.MaskSettings.Set("mask", "c2")
        Me.Spin_Synolo_Misthou.Properties.MaxValue = New Decimal(New Integer() {9999999, 0, 0, 131072})
        Me.Spin_Synolo_Misthou.Properties.ReadOnly = True
        Me.Spin_Synolo_Misthou.Size = New System.Drawing.Size(95, 20)
        Me.Spin_Synolo_Misthou.TabIndex = 7
        Me.Spin_Synolo_Misthou.TabStop = False
        '
        'Spin_Synolo_Asfalishs
        '
        Me.Spin_Synolo_Asfalishs.EditValue = New Decimal(New Integer() {0, 0, 0, 0})
        Me.Spin_Synolo_Asfalishs.Location = New System.Drawing.Point(200, 97)
        Me.Spin_Synolo_Asfalishs.Name = "Spin_Synolo_Asfalishs"
        Me.Spin_Synolo_Asfalishs.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.Spin_Synolo_Asfalishs.Properties.DisplayFormat.FormatString = "c2"
        Me.Spin_Synolo_Asfalishs.Properties.DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.Spin_Synolo_Asfalishs.Properties.EditFormat.FormatString = "c2"
        Me.Spin_Synolo_Asfalishs.Properties.EditFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.Spin_Synolo_Asfalishs.Properties.MaskSettings.Set("culture", "el")
        Me.Spin_Synolo_Asfalishs.Properties.MaskSettings.Set("mask", "c2")
        Me.Spin_Synolo_Asfalishs.Properties.MaxValue = New Decimal(New Integer() {9999999, 0, 0, 131072})
        Me.Spin_Synolo_Asfalishs.Properties.ReadOnly = True
        Me.Spin_Synolo_Asfalishs.Size = New System.Drawing.Size(95, 20)
        Me.Spin_Synolo_Asfalishs.TabIndex = 7
        Me.Spin_Synolo_Asfalishs.TabStop = False
        '
        'Spin_Synolo_Paroxwn_Ethsio
        '
        Me.Spin_Synolo_Paroxwn_Ethsio.EditValue = New Decimal(New Integer() {0, 0, 0, 0})
        Me.Spin_Synolo_Paroxwn_Ethsio.Location = New System.Drawing.Point(339, 45)
        Me.Spin_Synolo_Paroxwn_Ethsio.Name = "Spin_Synolo_Paroxwn_Ethsio"
        Me.Spin_Synolo_Paroxwn_Ethsio.Properties.Appearance.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.Spin_Synolo_Paroxwn_Ethsio.Properties.Appearance.Options.UseBackColor = True
        Me.Spin_Synolo_Paroxwn_Ethsio.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.Spin_Synolo_Paroxwn_Ethsio.Properties.DisplayFormat.FormatString = "c2"
        Me.Spin_Synolo_Paroxwn_Ethsio.Properties.DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.Spin_Synolo_Paroxwn_Ethsio.Properties.EditFormat.FormatString = "c2"
        Me.Spin_Synolo_Paroxwn_Ethsio.Properties.EditFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.Spin_Synolo_Paroxwn_Ethsio.Properties.MaskSettings.Set("culture", "el")
        Me.Spin_Synolo_Paroxwn_Ethsio.Properties.MaskSettings.Set("mask", "c2")
        Me.Spin_Synolo_Paroxwn_Ethsio.Properties.MaxValue = New Decimal(New Integer() {9999999, 0, 0, 131072})
        Me.Spin_Synolo_Paroxwn_Ethsio.Properties.ReadOnly = True
        Me.Spin_Synolo_Paroxwn_Ethsio.Size = New System.Drawing.Size(95, 20)
        Me.Spin_Synolo_Paroxwn_Ethsio.TabIndex = 7
        Me.Spin_Synolo_Paroxwn_Ethsio.TabStop = False
        '
        'Spin_Synolo_Misthou_Ethsio
        '
        Me.Spin_Synolo_Misthou_Ethsio.EditValue = New Decimal(New Integer() {0, 0, 0, 0})
        Me.Spin_Synolo_Misthou_Ethsio.Location = New System.Drawing.Point(339, 71)
        Me.Spin_Synolo_Misthou_Ethsio.Name = "Spin_Synolo_Misthou_Ethsio"
        Me.Spin_Synolo_Misthou_Ethsio.Properties.Appearance.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.Spin_Synolo_Misthou_Ethsio.Properties.Appearance.Options.UseBackColor = True
        Me.Spin_Synolo_Misthou_Ethsio.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.Spin_Synolo_Misthou_Ethsio.Properties.DisplayFormat.FormatString = "c2"
        Me.Spin_Synolo_Misthou_Ethsio.Properties.DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.Spin_Synolo_Misthou_Ethsio.Properties.EditFormat.FormatString = "c2"
        Me.Spin_Synolo_Misthou_Ethsio.Properties.EditFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.Spin_Synolo_Misthou_Ethsio.Properties.MaskSettings.Set("culture", "el")
        Me.Spin_Synolo_Misthou_Ethsio.Properties.MaskSettings.Set("mask", "c2")
        Me.Spin_Synolo_Misthou_Ethsio.Properties.MaxValue = New Decimal(New Integer() {9999999, 0, 0, 131072})
        Me.Spin_Synolo_Misthou_Ethsio.Properties.ReadOnly = True
        Me.Spin_Synolo_Misthou_Ethsio.Size = New System.Drawing.Size(95, 20)
        Me.Spin_Synolo_Misthou_Ethsio.TabIndex = 7
        Me.Spin_Synolo_Misthou_Ethsio.TabStop = False
        '
        'Spin_Synolo_Asfalishs_Ethsio
        '
        Me.Spin_Synolo_Asfalishs_Ethsio.EditValue = New Decimal(New Integer() {0, 0, 0, 0})
        Me.Spin_Synolo_Asfalishs_Ethsio.Location = New System.Drawing.Point(339, 97)
        Me.Spin_Synolo_Asfalishs_Ethsio.Name = "Spin_Synolo_Asfalishs_Ethsio"
        Me.Spin_Synolo_Asfalishs_Ethsio.Properties.Appearance.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.Spin_Synolo_Asfalishs_Ethsio.Properties.Appearance.Options.UseBackColor = True
        Me.Spin_Synolo_Asfalishs_Ethsio.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.Spin_Synolo_Asfalishs_Ethsio.Properties.DisplayFormat.FormatString = "c2"
        Me.Spin_Synolo_Asfalishs_Ethsio.Properties.DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.Spin_Synolo_Asfalishs_Ethsio.Properties.EditFormat.FormatString = "c2"
        Me.Spin_Synolo_Asfalishs_Ethsio.Properties.EditFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.Spin_Synolo_Asfalishs_Ethsio.Properties.MaskSettings.Set("culture", "el")
        Me.Spin_Synolo_Asfalishs_Ethsio.Properties.MaskSettings.Set("mask", "c2")
        Me.Spin_Synolo_Asfalishs_Ethsio.Properties.MaxValue = New Decimal(New Integer() {9999999, 0, 0, 131072})
        Me.Spin_Synolo_Asfalishs_Ethsio.Properties.ReadOnly = True
        Me.Spin_Synolo_Asfalishs_Ethsio.Size = New System.Drawing.Size(95, 20)
        Me.Spin_Synolo_Asfalishs_Ethsio.TabIndex = 7
        Me.Spin_Synolo_Asfalishs_Ethsio.TabStop = False
        '
        'Spin_Teliko_Synolo_Ethsio
        '
        Me.Spin_Teliko_Synolo_Ethsio.EditValue = New Decimal(New Integer() {0, 0, 0, 0})
        Me.Spin_Teliko_Synolo_Ethsio.Location = New System.Drawing.Point(340, 136)
        Me.Spin_Teliko_Synolo_Ethsio.Name = "Spin_Teliko_Synolo_Ethsio"
        Me.Spin_Teliko_Synolo_Ethsio.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.Spin_Teliko_Synolo_Ethsio.Properties.DisplayFormat.FormatString = "c2"
        Me.Spin_Teliko_Synolo_Ethsio.Properties.DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.Spin_Teliko_Synolo_Ethsio.Properties.EditFormat.FormatString = "c2"
        Me.Spin_Teliko_Synolo_Ethsio.Properties.EditFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.Spin_Teliko_Synolo_Ethsio.Properties.MaskSettings.Set("culture", "el")
        Me.Spin_Teliko_Synolo_Ethsio.Properties.MaskSettings.Set("mask", "c2")
        Me.Spin_Teliko_Synolo_Ethsio.Properties.MaxValue = New Decimal(New Integer() {9999999, 0, 0, 131072})
        Me.Spin_Teliko_Synolo_Ethsio.Properties.ReadOnly = True
        Me.Spin_Teliko_Synolo_Ethsio.Size = New System.Drawing.Size(95, 20)
        Me.Spin_Teliko_Synolo_Ethsio.TabIndex = 7
        Me.Spin_Teliko_Synolo_Ethsio.TabStop = False
        '
        'GroupControl3
        '
        Me.GroupControl3.Appearance.BorderColor = DevExpress.LookAndFeel.DXSkinColors.FillColors.Primary
        Me.GroupControl3.Appearance.Options.UseBorderColor = True
        Me.GroupControl3.Controls.Add(Me.Label2)
        Me.GroupControl3.Controls.Add(Me.Label1)
        Me.GroupControl3.Controls.Add(Me.LabelControl6)
        Me.GroupControl3.Controls.Add(Me.LabelControl5)
        Me.GroupControl3.Controls.Add(Me.LabelControl23)
        Me.GroupControl3.Controls.Add(Me.LabelControl22)
        Me.GroupControl3.Controls.Add(Me.LabelControl24)
        Me.GroupControl3.Controls.Add(Me.LabelControl21)
        Me.GroupControl3.Controls.Add(Me.LabelControl4)
        Me.GroupControl3.Controls.Add(Me.Lab_Wriaio_Kostos)
        Me.GroupControl3.Controls.Add(Me.LabelControl19)
        Me.GroupControl3.Controls.Add(Me.LabelControl18)
        Me.GroupControl3.Controls.Add(Me.LabelControl9)
        Me.GroupControl3.Controls.Add(Me.LabelControl8)
        Me.GroupControl3.Controls.Add(Me.LabelControl7)
        Me.GroupControl3.Controls.Add(Me.LabelControl2)
        Me.GroupControl3.Controls.Add(Me.LabelControl3)
        Me.GroupControl3.Controls.Add(Me.Spin_Synolo_Asfalishs)
        Me.GroupControl3.Controls.Add(Me.LabelControl1)
        Me.GroupControl3.Controls.Add(Me.Spin_Synolo_Misthou)
        Me.GroupControl3.Controls.Add(Me.Spin_Synolo_Paroxwn_Ethsio)
        Me.GroupControl3.Controls.Add(Me.Spin_Synolo_Asfalishs_Ethsio)
        Me.GroupControl3.Controls.Add(Me.Spin_Teliko_Synolo)
        Me.GroupControl3.Controls.Add(Me.Spin_Synolo_Misthou_Ethsio)
        Me.GroupControl3.Controls.Add(Me.Spin_Kostos_Wra_12)
        Me.GroupControl3.Controls.Add(Me.Spin_Kostos_Wra_11)
        Me.GroupControl3.Controls.Add(Me.Spin_Kostos_mhnas_12)
        Me.GroupControl3.Controls.Add(Me.Spin_Kostos_mhnas_11)
        Me.GroupControl3.Controls.Add(Me.Spin_Kostos_Etos)
        Me.GroupControl3.Controls.Add(Me.Spin_Teliko_Synolo_Ethsio)
        Me.GroupControl3.Controls.Add(Me.Spin_Synolo_Paroxwn)
        Me.GroupControl3.Location = New System.Drawing.Point(6, 395)
        Me.GroupControl3.Name = "GroupControl3"
        Me.GroupControl3.Size = New System.Drawing.Size(439, 260)
        Me.GroupControl3.TabIndex = 48
        Me.GroupControl3.Text = "Σύνολα - Ανάλυση"
        '
        'Label2
        '
        Me.Label2.BackColor = System.Drawing.Color.LightSteelBlue
        Me.Label2.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Label2.Location = New System.Drawing.Point(6, 164)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(429, 4)
        Me.Label2.TabIndex = 8
        '
        'Label1
        '
        Me.Label1.BackColor = System.Drawing.Color.LightSteelBlue
        Me.Label1.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Label1.Location = New System.Drawing.Point(6, 125)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(429, 4)
        Me.Label1.TabIndex = 8
        '
        'LabelControl6
        '
        Me.LabelControl6.Location = New System.Drawing.Point(301, 100)
        Me.LabelControl6.Name = "LabelControl6"
        Me.LabelControl6.Size = New System.Drawing.Size(32, 13)
        Me.LabelControl6.TabIndex = 0
        Me.LabelControl6.Text = "x 14 ="
        '
        'LabelControl5
        '
        Me.LabelControl5.Location = New System.Drawing.Point(301, 74)
        Me.LabelControl5.Name = "LabelControl5"
        Me.LabelControl5.Size = New System.Drawing.Size(32, 13)
        Me.LabelControl5.TabIndex = 0
        Me.LabelControl5.Text = "x 14 ="
        '
        'LabelControl23
        '
        Me.LabelControl23.Location = New System.Drawing.Point(317, 230)
        Me.LabelControl23.Name = "LabelControl23"
        Me.LabelControl23.Size = New System.Drawing.Size(16, 13)
        Me.LabelControl23.TabIndex = 0
        Me.LabelControl23.Text = "/11"
        '
        'LabelControl22
        '
        Me.LabelControl22.Location = New System.Drawing.Point(317, 204)
        Me.LabelControl22.Name = "LabelControl22"
        Me.LabelControl22.Size = New System.Drawing.Size(16, 13)
        Me.LabelControl22.TabIndex = 0
        Me.LabelControl22.Text = "/11"
        '
        'LabelControl24
        '
        Me.LabelControl24.Location = New System.Drawing.Point(178, 230)
        Me.LabelControl24.Name = "LabelControl24"
        Me.LabelControl24.Size = New System.Drawing.Size(16, 13)
        Me.LabelControl24.TabIndex = 0
        Me.LabelControl24.Text = "/12"
        '
        'LabelControl21
        '
        Me.LabelControl21.Location = New System.Drawing.Point(178, 204)
        Me.LabelControl21.Name = "LabelControl21"
        Me.LabelControl21.Size = New System.Drawing.Size(16, 13)
        Me.LabelControl21.TabIndex = 0
        Me.LabelControl21.Text = "/12"
        '
        'LabelControl4
        '
        Me.LabelControl4.Location = New System.Drawing.Point(301, 48)
        Me.LabelControl4.Name = "LabelControl4"
        Me.LabelControl4.Size = New System.Drawing.Size(32, 13)
        Me.LabelControl4.TabIndex = 0
        Me.LabelControl4.Text = "x 12 ="
        '
        'Lab_Wriaio_Kostos
        '
        Me.Lab_Wriaio_Kostos.Location = New System.Drawing.Point(5, 230)
        Me.Lab_Wriaio_Kostos.Name = "Lab_Wriaio_Kostos"
        Me.Lab_Wriaio_Kostos.Size = New System.Drawing.Size(146, 13)
        Me.Lab_Wriaio_Kostos.TabIndex = 0
        Me.Lab_Wriaio_Kostos.Text = "Ωριαίο Κόστος (Μηνιαίο / 000):"
        '
        'LabelControl19
        '
        Me.LabelControl19.Location = New System.Drawing.Point(5, 204)
        Me.LabelControl19.Name = "LabelControl19"
        Me.LabelControl19.Size = New System.Drawing.Size(164, 13)
        Me.LabelControl19.TabIndex = 0
        Me.LabelControl19.Text = "Μηνιαίο Κόστος (Σύνολο / Μήνες):"
        '
        'LabelControl18
        '
        Me.LabelControl18.Location = New System.Drawing.Point(5, 178)
        Me.LabelControl18.Name = "LabelControl18"
        Me.LabelControl18.Size = New System.Drawing.Size(72, 13)
        Me.LabelControl18.TabIndex = 0
        Me.LabelControl18.Text = "Ετήσιο Κόστος:"
        '
        'LabelControl9
        '
        Me.LabelControl9.Location = New System.Drawing.Point(5, 139)
        Me.LabelControl9.Name = "LabelControl9"
        Me.LabelControl9.Size = New System.Drawing.Size(74, 13)
        Me.LabelControl9.TabIndex = 0
        Me.LabelControl9.Text = "Τελικά Σύνολα:"
        '
        'LabelControl8
        '
        Me.LabelControl8.Location = New System.Drawing.Point(5, 100)
        Me.LabelControl8.Name = "LabelControl8"
        Me.LabelControl8.Size = New System.Drawing.Size(95, 13)
        Me.LabelControl8.TabIndex = 0
        Me.LabelControl8.Text = "Σύνολο Ασφάλισης:"
        '
        'LabelControl7
        '
        Me.LabelControl7.Location = New System.Drawing.Point(5, 74)
        Me.LabelControl7.Name = "LabelControl7"
        Me.LabelControl7.Size = New System.Drawing.Size(73, 13)
        Me.LabelControl7.TabIndex = 0
        Me.LabelControl7.Text = "Σύνολο Μισθού"
        '
        'LabelControl2
        '
        Me.LabelControl2.Location = New System.Drawing.Point(6, 48)
        Me.LabelControl2.Name = "LabelControl2"
        Me.LabelControl2.Size = New System.Drawing.Size(88, 13)
        Me.LabelControl2.TabIndex = 0
        Me.LabelControl2.Text = "Σύνολο Παροχών:"
        '
        'LabelControl3
        '
        Me.LabelControl3.Appearance.Options.UseTextOptions = True
        Me.LabelControl3.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.LabelControl3.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.None
        Me.LabelControl3.Location = New System.Drawing.Point(339, 26)
        Me.LabelControl3.Name = "LabelControl3"
        Me.LabelControl3.Size = New System.Drawing.Size(95, 13)
        Me.LabelControl3.TabIndex = 0
        Me.LabelControl3.Text = "Ετήσιο Ποσό"
        '
        'LabelControl1
        '
        Me.LabelControl1.Appearance.Options.UseTextOptions = True
        Me.LabelControl1.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.LabelControl1.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.None
        Me.LabelControl1.Location = New System.Drawing.Point(200, 26)
        Me.LabelControl1.Name = "LabelControl1"
        Me.LabelControl1.Size = New System.Drawing.Size(95, 13)
        Me.LabelControl1.TabIndex = 0
        Me.LabelControl1.Text = "Μηνιαίο Ποσό"
        '
        'Spin_Kostos_Wra_12
        '
        Me.Spin_Kostos_Wra_12.EditValue = New Decimal(New Integer() {0, 0, 0, 0})
        Me.Spin_Kostos_Wra_12.Location = New System.Drawing.Point(200, 227)
        Me.Spin_Kostos_Wra_12.Name = "Spin_Kostos_Wra_12"
        Me.Spin_Kostos_Wra_12.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.Spin_Kostos_Wra_12.Properties.DisplayFormat.FormatString = "c2"
        Me.Spin_Kostos_Wra_12.Properties.DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.Spin_Kostos_Wra_12.Properties.EditFormat.FormatString = "c2"
        Me.Spin_Kostos_Wra_12.Properties.EditFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.Spin_Kostos_Wra_12.Properties.MaskSettings.Set("culture", "el")
        Me.Spin_Kostos_Wra_12.Properties.MaskSettings.Set("mask", "c2")
        Me.Spin_Kostos_Wra_12.Properties.MaxValue = New Decimal(New Integer() {9999999, 0, 0, 131072})
        Me.Spin_Kostos_Wra_12.Properties.ReadOnly = True
        Me.Spin_Kostos_Wra_12.Size = New System.Drawing.Size(95, 20)
        Me.Spin_Kostos_Wra_12.TabIndex = 7
        Me.Spin_Kostos_Wra_12.TabStop = False
        '
        'Spin_Kostos_Wra_11
        '
        Me.Spin_Kostos_Wra_11.EditValue = New Decimal(New Integer() {0, 0, 0, 0})
        Me.Spin_Kostos_Wra_11.Location = New System.Drawing.Point(339, 227)
        Me.Spin_Kostos_Wra_11.Name = "Spin_Kostos_Wra_11"
        Me.Spin_Kostos_Wra_11.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.Spin_Kostos_Wra_11.Properties.DisplayFormat.FormatString = "c2"
        Me.Spin_Kostos_Wra_11.Properties.DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.Spin_Kostos_Wra_11.Properties.EditFormat.FormatString = "c2"
        Me.Spin_Kostos_Wra_11.Properties.EditFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.Spin_Kostos_Wra_11.Properties.MaskSettings.Set("culture", "el")
        Me.Spin_Kostos_Wra_11.Properties.MaskSettings.Set("mask", "c2")
        Me.Spin_Kostos_Wra_11.Properties.MaxValue = New Decimal(New Integer() {9999999, 0, 0, 131072})
        Me.Spin_Kostos_Wra_11.Properties.ReadOnly = True
        Me.Spin_Kostos_Wra_11.Size = New System.Drawing.Size(95, 20)
        Me.Spin_Kostos_Wra_11.TabIndex = 7
        Me.Spin_Kostos_Wra_11.TabStop = False
        '
        'Spin_Kostos_mhnas_12
        '
        Me.Spin_Kostos_mhnas_12.EditValue = New Decimal(New Integer() {0, 0, 0, 0})
        Me.Spin_Kostos_mhnas_12.Location = New System.Drawing.Point(200, 201)
        Me.Spin_Kostos_mhnas_12.Name = "Spin_Kostos_mhnas_12"
        Me.Spin_Kostos_mhnas_12.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.Spin_Kostos_mhnas_12.Properties.DisplayFormat.FormatString = "c2"
        Me.Spin_Kostos_mhnas_12.Properties.DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.Spin_Kostos_mhnas_12.Properties.EditFormat.FormatString = "c2"
        Me.Spin_Kostos_mhnas_12.Properties.EditFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.Spin_Kostos_mhnas_12.Properties.MaskSettings.Set("culture", "el")
        Me.Spin_Kostos_mhnas_12.Properties.MaskSettings.Set("mask", "c2")
        Me.Spin_Kostos_mhnas_12.Properties.MaxValue = New Decimal(New Integer() {9999999, 0, 0, 131072})
        Me.Spin_Kostos_mhnas_12.Properties.ReadOnly = True
        Me.Spin_Kostos_mhnas_12.Size = New System.Drawing.Size(95, 20)
        Me.Spin_Kostos_mhnas_12.TabIndex = 7
        Me.Spin_Kostos_mhnas_12.TabStop = False
        '
        'Spin_Kostos_mhnas_11
        '
        Me.Spin_Kostos_mhnas_11.EditValue = New Decimal(New Integer() {0, 0, 0, 0})
        Me.Spin_Kostos_mhnas_11.Location = New System.Drawing.Point(339, 201)
        Me.Spin_Kostos_mhnas_11.Name = "Spin_Kostos_mhnas_11"
        Me.Spin_Kostos_mhnas_11.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.Spin_Kostos_mhnas_11.Properties.DisplayFormat.FormatString = "c2"
        Me.Spin_Kostos_mhnas_11.Properties.DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.Spin_Kostos_mhnas_11.Properties.EditFormat.FormatString = "c2"
        Me.Spin_Kostos_mhnas_11.Properties.EditFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.Spin_Kostos_mhnas_11.Properties.MaskSettings.Set("culture", "el")
        Me.Spin_Kostos_mhnas_11.Properties.MaskSettings.Set("mask", "c2")
        Me.Spin_Kostos_mhnas_11.Properties.MaxValue = New Decimal(New Integer() {9999999, 0, 0, 131072})
        Me.Spin_Kostos_mhnas_11.Properties.ReadOnly = True
        Me.Spin_Kostos_mhnas_11.Size = New System.Drawing.Size(95, 20)
        Me.Spin_Kostos_mhnas_11.TabIndex = 7
        Me.Spin_Kostos_mhnas_11.TabStop = False
        '
        'Spin_Kostos_Etos
        '
        Me.Spin_Kostos_Etos.EditValue = New Decimal(New Integer() {0, 0, 0, 0})
        Me.Spin_Kostos_Etos.Location = New System.Drawing.Point(200, 175)
        Me.Spin_Kostos_Etos.Name = "Spin_Kostos_Etos"
        Me.Spin_Kostos_Etos.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.Spin_Kostos_Etos.Properties.DisplayFormat.FormatString = "c2"
        Me.Spin_Kostos_Etos.Properties.DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.Spin_Kostos_Etos.Properties.EditFormat.FormatString = "c2"
        Me.Spin_Kostos_Etos.Properties.EditFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.Spin_Kostos_Etos.Properties.MaskSettings.Set("culture", "el")
        Me.Spin_Kostos_Etos.Properties.MaskSettings.Set("mask", "c2")
        Me.Spin_Kostos_Etos.Properties.MaxValue = New Decimal(New Integer() {9999999, 0, 0, 131072})
        Me.Spin_Kostos_Etos.Properties.ReadOnly = True
        Me.Spin_Kostos_Etos.Size = New System.Drawing.Size(234, 20)
        Me.Spin_Kostos_Etos.TabIndex = 7
        Me.Spin_Kostos_Etos.TabStop = False
        '
        'Misthos_Ergazomenou_Add_Edit
        '
        Me.AcceptButton = Me.BTN_OK
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.CancelButton = Me.BTN_Cancel
        Me.ClientSize = New System.Drawing.Size(450, 700)
        Me.Controls.Add(Me.GroupControl3)
        Me.Controls.Add(Me.Group_OK_Cancel)
        Me.Controls.Add(Me.GroupControl1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.Fixed3D
        Me.IconOptions.Image = CType(resources.GetObject("Misthos_Ergazomenou_Add_Edit.IconOptions.Image"), System.Drawing.Image)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "Misthos_Ergazomenou_Add_Edit"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Διαχείριση Μισθού (Προεπιλεγμένες Τιμές)"
        CType(Me.GroupControl1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupControl1.ResumeLayout(False)
        Me.GroupControl1.PerformLayout()
        CType(Me.LUE_Ergazomenoi.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Spin_FMY.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.SPIN_EFKA.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Spin_IKA_Ergodoth.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Spin_IKA_Ergazomenou.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Spin_Misthos.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Spin_Paroxh3.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Spin_Paroxh2.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Spin_Paroxh1.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Spin_Bonus.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Memo_Sxolia.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TXT_ID_Ergazomenos.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TXT_Kwdikos.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Spin_Teliko_Synolo.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Group_OK_Cancel, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Group_OK_Cancel.ResumeLayout(False)
        CType(Me.Spin_Synolo_Paroxwn.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Spin_Synolo_Misthou.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Spin_Synolo_Asfalishs.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Spin_Synolo_Paroxwn_Ethsio.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Spin_Synolo_Misthou_Ethsio.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Spin_Synolo_Asfalishs_Ethsio.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Spin_Teliko_Synolo_Ethsio.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GroupControl3, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupControl3.ResumeLayout(False)
        Me.GroupControl3.PerformLayout()
        CType(Me.Spin_Kostos_Wra_12.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Spin_Kostos_Wra_11.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Spin_Kostos_mhnas_12.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Spin_Kostos_mhnas_11.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Spin_Kostos_Etos.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub

    Friend WithEvents GroupControl1 As DevExpress.XtraEditors.GroupControl
    Friend WithEvents Spin_Teliko_Synolo As DevExpress.XtraEditors.SpinEdit
    Friend WithEvents Spin_IKA_Ergazomenou As DevExpress.XtraEditors.SpinEdit
    Friend WithEvents Spin_Misthos As DevExpress.XtraEditors.SpinEdit
    Friend WithEvents Spin_Bonus As DevExpress.XtraEditors.SpinEdit
    Friend WithEvents Memo_Sxolia As DevExpress.XtraEditors.MemoEdit
    Friend WithEvents TXT_Kwdikos As DevExpress.XtraEditors.TextEdit
    Friend WithEvents Group_OK_Cancel As DevExpress.XtraEditors.GroupControl
    Friend WithEvents BTN_Cancel As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents BTN_OK As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents TXT_ID_Ergazomenos As DevExpress.XtraEditors.TextEdit
    Friend WithEvents Spin_IKA_Ergodoth As DevExpress.XtraEditors.SpinEdit
    Friend WithEvents Spin_FMY As DevExpress.XtraEditors.SpinEdit
    Friend WithEvents Spin_Paroxh3 As DevExpress.XtraEditors.SpinEdit
    Friend WithEvents Spin_Paroxh2 As DevExpress.XtraEditors.SpinEdit
    Friend WithEvents Spin_Paroxh1 As DevExpress.XtraEditors.SpinEdit
    Friend WithEvents LUE_Ergazomenoi As DevExpress.XtraEditors.LookUpEdit
    Friend WithEvents Spin_Synolo_Paroxwn As DevExpress.XtraEditors.SpinEdit
    Friend WithEvents Spin_Synolo_Asfalishs As DevExpress.XtraEditors.SpinEdit
    Friend WithEvents Spin_Synolo_Misthou As DevExpress.XtraEditors.SpinEdit
    Friend WithEvents Spin_Synolo_Paroxwn_Ethsio As DevExpress.XtraEditors.SpinEdit
    Friend WithEvents Spin_Synolo_Asfalishs_Ethsio As DevExpress.XtraEditors.SpinEdit
    Friend WithEvents Spin_Synolo_Misthou_Ethsio As DevExpress.XtraEditors.SpinEdit
    Friend WithEvents Spin_Teliko_Synolo_Ethsio As DevExpress.XtraEditors.SpinEdit
    Friend WithEvents GroupControl3 As DevExpress.XtraEditors.GroupControl
    Friend WithEvents LabelControl2 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents LabelControl1 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents LabelControl6 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents LabelControl5 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents LabelControl4 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents LabelControl3 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents LabelControl12 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents LabelControl11 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents LabelControl10 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents LabelControl9 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents LabelControl8 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents LabelControl7 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents LabelControl17 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents LabelControl16 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents LabelControl15 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents LabelControl14 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents LabelControl13 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents Lab_Paroxh3 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents Lab_Paroxh2 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents Lab_Paroxh1 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents Lab_Wriaio_Kostos As DevExpress.XtraEditors.LabelControl
    Friend WithEvents LabelControl19 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents LabelControl18 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents Spin_Kostos_Wra_11 As DevExpress.XtraEditors.SpinEdit
    Friend WithEvents Spin_Kostos_mhnas_11 As DevExpress.XtraEditors.SpinEdit
    Friend WithEvents Spin_Kostos_Etos As DevExpress.XtraEditors.SpinEdit
    Friend WithEvents LabelControl22 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents LabelControl21 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents Spin_Kostos_mhnas_12 As DevExpress.XtraEditors.SpinEdit
    Friend WithEvents LabelControl23 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents LabelControl24 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents Spin_Kostos_Wra_12 As DevExpress.XtraEditors.SpinEdit
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents SPIN_EFKA As DevExpress.XtraEditors.SpinEdit
    Friend WithEvents LabelControl20 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents LAB_Paroxes_Kai_Misthos As DevExpress.XtraEditors.LabelControl
    Friend WithEvents LAB_Asfaleia As DevExpress.XtraEditors.LabelControl
    Friend WithEvents LAB_Paroxes As DevExpress.XtraEditors.LabelControl
    Friend WithEvents LAB_Misthos As DevExpress.XtraEditors.LabelControl
    Friend WithEvents LAB_Asfaleia_Kai_FMY As DevExpress.XtraEditors.LabelControl
    Friend WithEvents LAB_FMY As DevExpress.XtraEditors.LabelControl
End Class
