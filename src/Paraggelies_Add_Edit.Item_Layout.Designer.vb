Partial Class Paraggelies_Add_Edit
    Inherits DevExpress.XtraEditors.XtraForm

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponentPart3()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Paraggelies_Add_Edit))
        Dim SuperToolTip166 As DevExpress.Utils.SuperToolTip = New DevExpress.Utils.SuperToolTip()
        Dim ToolTipTitleItem259 As DevExpress.Utils.ToolTipTitleItem = New DevExpress.Utils.ToolTipTitleItem()
        Dim ToolTipSeparatorItem166 As DevExpress.Utils.ToolTipSeparatorItem = New DevExpress.Utils.ToolTipSeparatorItem()
        Dim ToolTipItem260 As DevExpress.Utils.ToolTipItem = New DevExpress.Utils.ToolTipItem()
        Dim SuperToolTip167 As DevExpress.Utils.SuperToolTip = New DevExpress.Utils.SuperToolTip()
        Dim ToolTipTitleItem260 As DevExpress.Utils.ToolTipTitleItem = New DevExpress.Utils.ToolTipTitleItem()
        Dim ToolTipSeparatorItem167 As DevExpress.Utils.ToolTipSeparatorItem = New DevExpress.Utils.ToolTipSeparatorItem()
        Dim ToolTipItem261 As DevExpress.Utils.ToolTipItem = New DevExpress.Utils.ToolTipItem()
        Dim SuperToolTip168 As DevExpress.Utils.SuperToolTip = New DevExpress.Utils.SuperToolTip()
        Dim ToolTipTitleItem261 As DevExpress.Utils.ToolTipTitleItem = New DevExpress.Utils.ToolTipTitleItem()
        Dim ToolTipSeparatorItem168 As DevExpress.Utils.ToolTipSeparatorItem = New DevExpress.Utils.ToolTipSeparatorItem()
        Dim ToolTipItem262 As DevExpress.Utils.ToolTipItem = New DevExpress.Utils.ToolTipItem()
        Dim SuperToolTip169 As DevExpress.Utils.SuperToolTip = New DevExpress.Utils.SuperToolTip()
        Dim ToolTipTitleItem262 As DevExpress.Utils.ToolTipTitleItem = New DevExpress.Utils.ToolTipTitleItem()
        Dim ToolTipSeparatorItem169 As DevExpress.Utils.ToolTipSeparatorItem = New DevExpress.Utils.ToolTipSeparatorItem()
        Dim ToolTipItem263 As DevExpress.Utils.ToolTipItem = New DevExpress.Utils.ToolTipItem()
        Dim SuperToolTip170 As DevExpress.Utils.SuperToolTip = New DevExpress.Utils.SuperToolTip()
        Dim ToolTipTitleItem263 As DevExpress.Utils.ToolTipTitleItem = New DevExpress.Utils.ToolTipTitleItem()
        Dim ToolTipSeparatorItem170 As DevExpress.Utils.ToolTipSeparatorItem = New DevExpress.Utils.ToolTipSeparatorItem()
        Dim ToolTipItem264 As DevExpress.Utils.ToolTipItem = New DevExpress.Utils.ToolTipItem()
        Dim SuperToolTip171 As DevExpress.Utils.SuperToolTip = New DevExpress.Utils.SuperToolTip()
        Dim ToolTipTitleItem264 As DevExpress.Utils.ToolTipTitleItem = New DevExpress.Utils.ToolTipTitleItem()
        Dim ToolTipSeparatorItem171 As DevExpress.Utils.ToolTipSeparatorItem = New DevExpress.Utils.ToolTipSeparatorItem()
        Dim ToolTipItem265 As DevExpress.Utils.ToolTipItem = New DevExpress.Utils.ToolTipItem()
        Dim SuperToolTip172 As DevExpress.Utils.SuperToolTip = New DevExpress.Utils.SuperToolTip()
        Dim ToolTipTitleItem265 As DevExpress.Utils.ToolTipTitleItem = New DevExpress.Utils.ToolTipTitleItem()
        Dim ToolTipSeparatorItem172 As DevExpress.Utils.ToolTipSeparatorItem = New DevExpress.Utils.ToolTipSeparatorItem()
        Dim ToolTipItem266 As DevExpress.Utils.ToolTipItem = New DevExpress.Utils.ToolTipItem()
        Dim SuperToolTip173 As DevExpress.Utils.SuperToolTip = New DevExpress.Utils.SuperToolTip()
        Dim ToolTipTitleItem266 As DevExpress.Utils.ToolTipTitleItem = New DevExpress.Utils.ToolTipTitleItem()
        Dim ToolTipSeparatorItem173 As DevExpress.Utils.ToolTipSeparatorItem = New DevExpress.Utils.ToolTipSeparatorItem()
        Dim ToolTipItem267 As DevExpress.Utils.ToolTipItem = New DevExpress.Utils.ToolTipItem()
        Dim SuperToolTip174 As DevExpress.Utils.SuperToolTip = New DevExpress.Utils.SuperToolTip()
        Dim ToolTipTitleItem267 As DevExpress.Utils.ToolTipTitleItem = New DevExpress.Utils.ToolTipTitleItem()
        Dim ToolTipSeparatorItem174 As DevExpress.Utils.ToolTipSeparatorItem = New DevExpress.Utils.ToolTipSeparatorItem()
        Dim ToolTipItem268 As DevExpress.Utils.ToolTipItem = New DevExpress.Utils.ToolTipItem()
        Dim SuperToolTip175 As DevExpress.Utils.SuperToolTip = New DevExpress.Utils.SuperToolTip()
        Dim ToolTipTitleItem268 As DevExpress.Utils.ToolTipTitleItem = New DevExpress.Utils.ToolTipTitleItem()
        Dim ToolTipSeparatorItem175 As DevExpress.Utils.ToolTipSeparatorItem = New DevExpress.Utils.ToolTipSeparatorItem()
        Dim ToolTipItem269 As DevExpress.Utils.ToolTipItem = New DevExpress.Utils.ToolTipItem()
        Dim SuperToolTip176 As DevExpress.Utils.SuperToolTip = New DevExpress.Utils.SuperToolTip()
        Dim ToolTipTitleItem269 As DevExpress.Utils.ToolTipTitleItem = New DevExpress.Utils.ToolTipTitleItem()
        Dim ToolTipSeparatorItem176 As DevExpress.Utils.ToolTipSeparatorItem = New DevExpress.Utils.ToolTipSeparatorItem()
        Dim ToolTipItem270 As DevExpress.Utils.ToolTipItem = New DevExpress.Utils.ToolTipItem()
        Dim SuperToolTip177 As DevExpress.Utils.SuperToolTip = New DevExpress.Utils.SuperToolTip()
        Dim ToolTipTitleItem270 As DevExpress.Utils.ToolTipTitleItem = New DevExpress.Utils.ToolTipTitleItem()
        Dim ToolTipSeparatorItem177 As DevExpress.Utils.ToolTipSeparatorItem = New DevExpress.Utils.ToolTipSeparatorItem()
        Dim ToolTipItem271 As DevExpress.Utils.ToolTipItem = New DevExpress.Utils.ToolTipItem()
        Dim SuperToolTip178 As DevExpress.Utils.SuperToolTip = New DevExpress.Utils.SuperToolTip()
        Dim ToolTipTitleItem271 As DevExpress.Utils.ToolTipTitleItem = New DevExpress.Utils.ToolTipTitleItem()
        Dim ToolTipSeparatorItem178 As DevExpress.Utils.ToolTipSeparatorItem = New DevExpress.Utils.ToolTipSeparatorItem()
        Dim ToolTipItem272 As DevExpress.Utils.ToolTipItem = New DevExpress.Utils.ToolTipItem()
        Dim SuperToolTip179 As DevExpress.Utils.SuperToolTip = New DevExpress.Utils.SuperToolTip()
        Dim ToolTipTitleItem272 As DevExpress.Utils.ToolTipTitleItem = New DevExpress.Utils.ToolTipTitleItem()
        Dim ToolTipSeparatorItem179 As DevExpress.Utils.ToolTipSeparatorItem = New DevExpress.Utils.ToolTipSeparatorItem()
        Dim ToolTipItem273 As DevExpress.Utils.ToolTipItem = New DevExpress.Utils.ToolTipItem()
        '
        'BTN_Add_To_List
        '
        ToolTipTitleItem259.ImageOptions.Image = CType(resources.GetObject("resource.Image17"), System.Drawing.Image)
        ToolTipTitleItem259.Text = "Info"
        ToolTipItem260.Text = resources.GetString("ToolTipItem18.Text")
        SuperToolTip166.Items.Add(ToolTipTitleItem259)
        SuperToolTip166.Items.Add(ToolTipSeparatorItem166)
        SuperToolTip166.Items.Add(ToolTipItem260)
        SuperToolTip166.MaxWidth = 500
        Me.BTN_Add_To_List.SuperTip = SuperToolTip166
        Me.BTN_Add_To_List.TabIndex = 6
        Me.BTN_Add_To_List.Text = "&Προσθήκη / Ενημέρωση"
        '
        'CHK_Ekp1_Euro_Percent
        '
        Me.CHK_Ekp1_Euro_Percent.Enabled = False
        Me.CHK_Ekp1_Euro_Percent.ImageOptions.Image = My.Resources.Resources.percentage_16x16
        Me.CHK_Ekp1_Euro_Percent.ImageOptions.Location = DevExpress.XtraEditors.ImageLocation.MiddleCenter
        Me.CHK_Ekp1_Euro_Percent.Location = New System.Drawing.Point(1184, 66)
        Me.CHK_Ekp1_Euro_Percent.Name = "CHK_Ekp1_Euro_Percent"
        Me.CHK_Ekp1_Euro_Percent.PaintStyle = DevExpress.XtraEditors.Controls.PaintStyles.Light
        Me.CHK_Ekp1_Euro_Percent.Size = New System.Drawing.Size(20, 20)
        ToolTipTitleItem260.ImageOptions.Image = CType(resources.GetObject("resource.Image18"), System.Drawing.Image)
        ToolTipTitleItem260.Text = "Info"
        ToolTipItem261.Text = resources.GetString("ToolTipItem19.Text")
        SuperToolTip167.Items.Add(ToolTipTitleItem260)
        SuperToolTip167.Items.Add(ToolTipSeparatorItem167)
        SuperToolTip167.Items.Add(ToolTipItem261)
        SuperToolTip167.MaxWidth = 500
        Me.CHK_Ekp1_Euro_Percent.SuperTip = SuperToolTip167
        Me.CHK_Ekp1_Euro_Percent.TabIndex = 5
        Me.CHK_Ekp1_Euro_Percent.TabStop = False
        '
        'SPIN_Ekp1_Poso
        '
        Me.SPIN_Ekp1_Poso.EditValue = New Decimal(New Integer() {0, 0, 0, 0})
        Me.SPIN_Ekp1_Poso.Enabled = False
        Me.SPIN_Ekp1_Poso.Location = New System.Drawing.Point(1349, 65)
        Me.SPIN_Ekp1_Poso.Name = "SPIN_Ekp1_Poso"
        Me.SPIN_Ekp1_Poso.Properties.BeepOnError = True
        Me.SPIN_Ekp1_Poso.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.SPIN_Ekp1_Poso.Properties.EditFormat.FormatString = "c2"
        Me.SPIN_Ekp1_Poso.Properties.EditFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.SPIN_Ekp1_Poso.Properties.MaskSettings.Set("mask", "c2")
        Me.SPIN_Ekp1_Poso.Properties.MaskSettings.Set("autoHideDecimalSeparator", False)
        Me.SPIN_Ekp1_Poso.Properties.MaskSettings.Set("hideInsignificantZeros", False)
        Me.SPIN_Ekp1_Poso.Properties.UseMaskAsDisplayFormat = True
        Me.SPIN_Ekp1_Poso.Size = New System.Drawing.Size(115, 20)
        Me.SPIN_Ekp1_Poso.TabIndex = 5
        '
        'CHK_Anhlikos
        '
        Me.CHK_Anhlikos.Enabled = False
        Me.CHK_Anhlikos.ImageOptions.Image = My.Resources.Resources.Boy_16x16
        Me.CHK_Anhlikos.ImageOptions.Location = DevExpress.XtraEditors.ImageLocation.MiddleCenter
        Me.CHK_Anhlikos.Location = New System.Drawing.Point(1240, 143)
        Me.CHK_Anhlikos.Name = "CHK_Anhlikos"
        Me.CHK_Anhlikos.PaintStyle = DevExpress.XtraEditors.Controls.PaintStyles.Light
        Me.CHK_Anhlikos.Size = New System.Drawing.Size(20, 20)
        ToolTipTitleItem261.ImageOptions.Image = CType(resources.GetObject("resource.Image19"), System.Drawing.Image)
        ToolTipTitleItem261.Text = "Info"
        ToolTipItem262.Text = resources.GetString("ToolTipItem20.Text")
        SuperToolTip168.Items.Add(ToolTipTitleItem261)
        SuperToolTip168.Items.Add(ToolTipSeparatorItem168)
        SuperToolTip168.Items.Add(ToolTipItem262)
        SuperToolTip168.MaxWidth = 500
        Me.CHK_Anhlikos.SuperTip = SuperToolTip168
        Me.CHK_Anhlikos.TabIndex = 70
        Me.CHK_Anhlikos.TabStop = False
        '
        'CHK_Enhlhkas
        '
        Me.CHK_Enhlhkas.Enabled = False
        Me.CHK_Enhlhkas.ImageOptions.Image = My.Resources.Resources.Man_16x16
        Me.CHK_Enhlhkas.ImageOptions.Location = DevExpress.XtraEditors.ImageLocation.MiddleCenter
        Me.CHK_Enhlhkas.Location = New System.Drawing.Point(1212, 143)
        Me.CHK_Enhlhkas.Name = "CHK_Enhlhkas"
        Me.CHK_Enhlhkas.PaintStyle = DevExpress.XtraEditors.Controls.PaintStyles.Light
        Me.CHK_Enhlhkas.Size = New System.Drawing.Size(20, 20)
        ToolTipTitleItem262.ImageOptions.Image = CType(resources.GetObject("resource.Image20"), System.Drawing.Image)
        ToolTipTitleItem262.Text = "Info"
        ToolTipItem263.Text = resources.GetString("ToolTipItem21.Text")
        SuperToolTip169.Items.Add(ToolTipTitleItem262)
        SuperToolTip169.Items.Add(ToolTipSeparatorItem169)
        SuperToolTip169.Items.Add(ToolTipItem263)
        SuperToolTip169.MaxWidth = 500
        Me.CHK_Enhlhkas.SuperTip = SuperToolTip169
        Me.CHK_Enhlhkas.TabIndex = 60
        Me.CHK_Enhlhkas.TabStop = False
        '
        'SPIN_Apot
        '
        Me.SPIN_Apot.EditValue = New Decimal(New Integer() {0, 0, 0, 0})
        Me.SPIN_Apot.Location = New System.Drawing.Point(1495, 91)
        Me.SPIN_Apot.Name = "SPIN_Apot"
        Me.SPIN_Apot.Properties.BeepOnError = True
        Me.SPIN_Apot.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.SPIN_Apot.Properties.EditFormat.FormatString = "c2"
        Me.SPIN_Apot.Properties.EditFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.SPIN_Apot.Properties.MaskSettings.Set("autoHideDecimalSeparator", False)
        Me.SPIN_Apot.Properties.MaskSettings.Set("hideInsignificantZeros", False)
        Me.SPIN_Apot.Properties.MaskSettings.Set("mask", "c2")
        Me.SPIN_Apot.Properties.ReadOnly = True
        Me.SPIN_Apot.Properties.UseMaskAsDisplayFormat = True
        Me.SPIN_Apot.Size = New System.Drawing.Size(115, 20)
        Me.SPIN_Apot.TabIndex = 20
        Me.SPIN_Apot.TabStop = False
        '
        'SPIN_Ekp2_Pososto
        '
        Me.SPIN_Ekp2_Pososto.EditValue = New Decimal(New Integer() {0, 0, 0, 0})
        Me.SPIN_Ekp2_Pososto.Enabled = False
        Me.SPIN_Ekp2_Pososto.Location = New System.Drawing.Point(1208, 91)
        Me.SPIN_Ekp2_Pososto.Name = "SPIN_Ekp2_Pososto"
        Me.SPIN_Ekp2_Pososto.Properties.BeepOnError = True
        Me.SPIN_Ekp2_Pososto.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.SPIN_Ekp2_Pososto.Properties.EditFormat.FormatString = "p3"
        Me.SPIN_Ekp2_Pososto.Properties.EditFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.SPIN_Ekp2_Pososto.Properties.Increment = New Decimal(New Integer() {1, 0, 0, 131072})
        Me.SPIN_Ekp2_Pososto.Properties.MaskSettings.Set("mask", "p3")
        Me.SPIN_Ekp2_Pososto.Properties.MaskSettings.Set("hideInsignificantZeros", False)
        Me.SPIN_Ekp2_Pososto.Properties.MaskSettings.Set("autoHideDecimalSeparator", False)
        Me.SPIN_Ekp2_Pososto.Properties.MaxValue = New Decimal(New Integer() {100, 0, 0, 0})
        Me.SPIN_Ekp2_Pososto.Properties.UseMaskAsDisplayFormat = True
        Me.SPIN_Ekp2_Pososto.Size = New System.Drawing.Size(115, 20)
        ToolTipTitleItem263.ImageOptions.Image = CType(resources.GetObject("resource.Image21"), System.Drawing.Image)
        ToolTipTitleItem263.Text = "Info"
        ToolTipItem264.Text = resources.GetString("ToolTipItem22.Text")
        SuperToolTip170.Items.Add(ToolTipTitleItem263)
        SuperToolTip170.Items.Add(ToolTipSeparatorItem170)
        SuperToolTip170.Items.Add(ToolTipItem264)
        SuperToolTip170.MaxWidth = 500
        Me.SPIN_Ekp2_Pososto.SuperTip = SuperToolTip170
        Me.SPIN_Ekp2_Pososto.TabIndex = 20
        '
        'SPIN_Epipleon_Aksia
        '
        Me.SPIN_Epipleon_Aksia.EditValue = New Decimal(New Integer() {0, 0, 0, 0})
        Me.SPIN_Epipleon_Aksia.Enabled = False
        Me.SPIN_Epipleon_Aksia.Location = New System.Drawing.Point(1495, 66)
        Me.SPIN_Epipleon_Aksia.Name = "SPIN_Epipleon_Aksia"
        Me.SPIN_Epipleon_Aksia.Properties.Appearance.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.SPIN_Epipleon_Aksia.Properties.Appearance.Options.UseBackColor = True
        Me.SPIN_Epipleon_Aksia.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.SPIN_Epipleon_Aksia.Properties.DisplayFormat.FormatString = "c5"
        Me.SPIN_Epipleon_Aksia.Properties.DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.SPIN_Epipleon_Aksia.Properties.MaskSettings.Set("mask", "c5")
        Me.SPIN_Epipleon_Aksia.Properties.MaskSettings.Set("hideInsignificantZeros", False)
        Me.SPIN_Epipleon_Aksia.Properties.MaskSettings.Set("autoHideDecimalSeparator", False)
        Me.SPIN_Epipleon_Aksia.Properties.UseMaskAsDisplayFormat = True
        Me.SPIN_Epipleon_Aksia.Size = New System.Drawing.Size(115, 20)
        Me.SPIN_Epipleon_Aksia.TabIndex = 20
        '
        'SPIN_Ekp2_Poso
        '
        Me.SPIN_Ekp2_Poso.EditValue = New Decimal(New Integer() {0, 0, 0, 0})
        Me.SPIN_Ekp2_Poso.Enabled = False
        Me.SPIN_Ekp2_Poso.Location = New System.Drawing.Point(1349, 91)
        Me.SPIN_Ekp2_Poso.Name = "SPIN_Ekp2_Poso"
        Me.SPIN_Ekp2_Poso.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.SPIN_Ekp2_Poso.Properties.DisplayFormat.FormatString = "c2"
        Me.SPIN_Ekp2_Poso.Properties.DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.SPIN_Ekp2_Poso.Properties.MaskSettings.Set("mask", "c2")
        Me.SPIN_Ekp2_Poso.Properties.MaskSettings.Set("hideInsignificantZeros", False)
        Me.SPIN_Ekp2_Poso.Properties.MaskSettings.Set("autoHideDecimalSeparator", False)
        Me.SPIN_Ekp2_Poso.Properties.UseMaskAsDisplayFormat = True
        Me.SPIN_Ekp2_Poso.Size = New System.Drawing.Size(115, 20)
        ToolTipTitleItem264.ImageOptions.Image = CType(resources.GetObject("resource.Image22"), System.Drawing.Image)
        ToolTipTitleItem264.Text = "Info"
        ToolTipItem265.Text = resources.GetString("ToolTipItem23.Text")
        SuperToolTip171.Items.Add(ToolTipTitleItem264)
        SuperToolTip171.Items.Add(ToolTipSeparatorItem171)
        SuperToolTip171.Items.Add(ToolTipItem265)
        SuperToolTip171.MaxWidth = 500
        Me.SPIN_Ekp2_Poso.SuperTip = SuperToolTip171
        Me.SPIN_Ekp2_Poso.TabIndex = 20
        '
        'LAB_Eidos_Energo_Gia_Pwlhseis
        '
        Me.LAB_Eidos_Energo_Gia_Pwlhseis.ImageOptions.Image = CType(resources.GetObject("LAB_Eidos_Energo_Gia_Pwlhseis.ImageOptions.Image"), System.Drawing.Image)
        Me.LAB_Eidos_Energo_Gia_Pwlhseis.Location = New System.Drawing.Point(810, 173)
        Me.LAB_Eidos_Energo_Gia_Pwlhseis.Name = "LAB_Eidos_Energo_Gia_Pwlhseis"
        Me.LAB_Eidos_Energo_Gia_Pwlhseis.Size = New System.Drawing.Size(16, 16)
        ToolTipTitleItem265.ImageOptions.Image = CType(resources.GetObject("resource.Image23"), System.Drawing.Image)
        ToolTipTitleItem265.Text = "Info"
        ToolTipItem266.Text = resources.GetString("ToolTipItem24.Text")
        SuperToolTip172.Items.Add(ToolTipTitleItem265)
        SuperToolTip172.Items.Add(ToolTipSeparatorItem172)
        SuperToolTip172.Items.Add(ToolTipItem266)
        SuperToolTip172.MaxWidth = 500
        Me.LAB_Eidos_Energo_Gia_Pwlhseis.SuperTip = SuperToolTip172
        Me.LAB_Eidos_Energo_Gia_Pwlhseis.TabIndex = 999
        '
        'TXT_Eidos_Kwd_Ergostasiou
        '
        Me.TXT_Eidos_Kwd_Ergostasiou.Location = New System.Drawing.Point(107, 118)
        Me.TXT_Eidos_Kwd_Ergostasiou.Name = "TXT_Eidos_Kwd_Ergostasiou"
        Me.TXT_Eidos_Kwd_Ergostasiou.Properties.Appearance.Options.UseTextOptions = True
        Me.TXT_Eidos_Kwd_Ergostasiou.Properties.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Near
        Me.TXT_Eidos_Kwd_Ergostasiou.Properties.MaxLength = 100
        Me.TXT_Eidos_Kwd_Ergostasiou.Properties.ReadOnly = True
        Me.TXT_Eidos_Kwd_Ergostasiou.Size = New System.Drawing.Size(293, 20)
        Me.TXT_Eidos_Kwd_Ergostasiou.TabIndex = 2
        Me.TXT_Eidos_Kwd_Ergostasiou.TabStop = False
        '
        'LabelControl43
        '
        Me.LabelControl43.Location = New System.Drawing.Point(6, 121)
        Me.LabelControl43.Name = "LabelControl43"
        Me.LabelControl43.Size = New System.Drawing.Size(92, 13)
        Me.LabelControl43.TabIndex = 19
        Me.LabelControl43.Text = "Κωδ. Εργοστασίου:"
        '
        'LAB_Eidos_Energo_SN
        '
        Me.LAB_Eidos_Energo_SN.ImageOptions.Image = CType(resources.GetObject("LAB_Eidos_Energo_SN.ImageOptions.Image"), System.Drawing.Image)
        Me.LAB_Eidos_Energo_SN.Location = New System.Drawing.Point(810, 94)
        Me.LAB_Eidos_Energo_SN.Name = "LAB_Eidos_Energo_SN"
        Me.LAB_Eidos_Energo_SN.Size = New System.Drawing.Size(16, 16)
        ToolTipTitleItem266.ImageOptions.Image = CType(resources.GetObject("resource.Image24"), System.Drawing.Image)
        ToolTipTitleItem266.Text = "Info"
        ToolTipItem267.Text = resources.GetString("ToolTipItem25.Text")
        SuperToolTip173.Items.Add(ToolTipTitleItem266)
        SuperToolTip173.Items.Add(ToolTipSeparatorItem173)
        SuperToolTip173.Items.Add(ToolTipItem267)
        SuperToolTip173.MaxWidth = 500
        Me.LAB_Eidos_Energo_SN.SuperTip = SuperToolTip173
        Me.LAB_Eidos_Energo_SN.TabIndex = 999
        '
        'LAB_Eidos_Diathesimh_Posothta
        '
        Me.LAB_Eidos_Diathesimh_Posothta.ImageOptions.Image = CType(resources.GetObject("LAB_Eidos_Diathesimh_Posothta.ImageOptions.Image"), System.Drawing.Image)
        Me.LAB_Eidos_Diathesimh_Posothta.Location = New System.Drawing.Point(810, 147)
        Me.LAB_Eidos_Diathesimh_Posothta.Name = "LAB_Eidos_Diathesimh_Posothta"
        Me.LAB_Eidos_Diathesimh_Posothta.Size = New System.Drawing.Size(16, 16)
        ToolTipTitleItem267.ImageOptions.Image = CType(resources.GetObject("resource.Image25"), System.Drawing.Image)
        ToolTipTitleItem267.Text = "Info"
        ToolTipItem268.Text = resources.GetString("ToolTipItem26.Text")
        SuperToolTip174.Items.Add(ToolTipTitleItem267)
        SuperToolTip174.Items.Add(ToolTipSeparatorItem174)
        SuperToolTip174.Items.Add(ToolTipItem268)
        SuperToolTip174.MaxWidth = 500
        Me.LAB_Eidos_Diathesimh_Posothta.SuperTip = SuperToolTip174
        Me.LAB_Eidos_Diathesimh_Posothta.TabIndex = 999
        '
        'SPIN_Ekp1_Pososto
        '
        Me.SPIN_Ekp1_Pososto.EditValue = New Decimal(New Integer() {0, 0, 0, 0})
        Me.SPIN_Ekp1_Pososto.Location = New System.Drawing.Point(1208, 66)
        Me.SPIN_Ekp1_Pososto.Name = "SPIN_Ekp1_Pososto"
        Me.SPIN_Ekp1_Pososto.Properties.BeepOnError = True
        Me.SPIN_Ekp1_Pososto.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.SPIN_Ekp1_Pososto.Properties.EditFormat.FormatString = "p3"
        Me.SPIN_Ekp1_Pososto.Properties.EditFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.SPIN_Ekp1_Pososto.Properties.Increment = New Decimal(New Integer() {1, 0, 0, 131072})
        Me.SPIN_Ekp1_Pososto.Properties.MaskSettings.Set("mask", "p3")
        Me.SPIN_Ekp1_Pososto.Properties.MaskSettings.Set("hideInsignificantZeros", False)
        Me.SPIN_Ekp1_Pososto.Properties.MaskSettings.Set("autoHideDecimalSeparator", False)
        Me.SPIN_Ekp1_Pososto.Properties.UseMaskAsDisplayFormat = True
        Me.SPIN_Ekp1_Pososto.Size = New System.Drawing.Size(115, 20)
        ToolTipTitleItem268.ImageOptions.Image = CType(resources.GetObject("resource.Image26"), System.Drawing.Image)
        ToolTipTitleItem268.Text = "Info"
        ToolTipItem269.Text = "<color=Red>Έκπτωση Είδους.</color>" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "<color=Teal>" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "</color>"
        SuperToolTip175.Items.Add(ToolTipTitleItem268)
        SuperToolTip175.Items.Add(ToolTipSeparatorItem175)
        SuperToolTip175.Items.Add(ToolTipItem269)
        SuperToolTip175.MaxWidth = 500
        Me.SPIN_Ekp1_Pososto.SuperTip = SuperToolTip175
        Me.SPIN_Ekp1_Pososto.TabIndex = 4
        '
        'SPIN_Meriko_Synolo
        '
        Me.SPIN_Meriko_Synolo.EditValue = New Decimal(New Integer() {0, 0, 0, 0})
        Me.SPIN_Meriko_Synolo.Location = New System.Drawing.Point(1680, 118)
        Me.SPIN_Meriko_Synolo.Name = "SPIN_Meriko_Synolo"
        Me.SPIN_Meriko_Synolo.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.SPIN_Meriko_Synolo.Properties.EditFormat.FormatString = "c2"
        Me.SPIN_Meriko_Synolo.Properties.EditFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.SPIN_Meriko_Synolo.Properties.MaskSettings.Set("autoHideDecimalSeparator", False)
        Me.SPIN_Meriko_Synolo.Properties.MaskSettings.Set("hideInsignificantZeros", False)
        Me.SPIN_Meriko_Synolo.Properties.MaskSettings.Set("mask", "c2")
        Me.SPIN_Meriko_Synolo.Properties.ReadOnly = True
        Me.SPIN_Meriko_Synolo.Properties.UseMaskAsDisplayFormat = True
        Me.SPIN_Meriko_Synolo.Size = New System.Drawing.Size(115, 20)
        Me.SPIN_Meriko_Synolo.TabIndex = 20
        Me.SPIN_Meriko_Synolo.TabStop = False
        '
        'SPIN_Meriko_Synolo_FPA
        '
        Me.SPIN_Meriko_Synolo_FPA.EditValue = New Decimal(New Integer() {0, 0, 0, 0})
        Me.SPIN_Meriko_Synolo_FPA.Location = New System.Drawing.Point(1680, 92)
        Me.SPIN_Meriko_Synolo_FPA.Name = "SPIN_Meriko_Synolo_FPA"
        Me.SPIN_Meriko_Synolo_FPA.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.SPIN_Meriko_Synolo_FPA.Properties.EditFormat.FormatString = "c2"
        Me.SPIN_Meriko_Synolo_FPA.Properties.EditFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.SPIN_Meriko_Synolo_FPA.Properties.MaskSettings.Set("hideInsignificantZeros", False)
        Me.SPIN_Meriko_Synolo_FPA.Properties.MaskSettings.Set("autoHideDecimalSeparator", False)
        Me.SPIN_Meriko_Synolo_FPA.Properties.MaskSettings.Set("mask", "c2")
        Me.SPIN_Meriko_Synolo_FPA.Properties.ReadOnly = True
        Me.SPIN_Meriko_Synolo_FPA.Properties.UseMaskAsDisplayFormat = True
        Me.SPIN_Meriko_Synolo_FPA.Size = New System.Drawing.Size(115, 20)
        Me.SPIN_Meriko_Synolo_FPA.TabIndex = 20
        Me.SPIN_Meriko_Synolo_FPA.TabStop = False
        '
        'SPIN_Meriko_Synolo_Kathara
        '
        Me.SPIN_Meriko_Synolo_Kathara.EditValue = New Decimal(New Integer() {0, 0, 0, 0})
        Me.SPIN_Meriko_Synolo_Kathara.Location = New System.Drawing.Point(1680, 66)
        Me.SPIN_Meriko_Synolo_Kathara.Name = "SPIN_Meriko_Synolo_Kathara"
        Me.SPIN_Meriko_Synolo_Kathara.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.SPIN_Meriko_Synolo_Kathara.Properties.EditFormat.FormatString = "c2"
        Me.SPIN_Meriko_Synolo_Kathara.Properties.EditFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.SPIN_Meriko_Synolo_Kathara.Properties.MaskSettings.Set("autoHideDecimalSeparator", False)
        Me.SPIN_Meriko_Synolo_Kathara.Properties.MaskSettings.Set("hideInsignificantZeros", False)
        Me.SPIN_Meriko_Synolo_Kathara.Properties.MaskSettings.Set("mask", "c2")
        Me.SPIN_Meriko_Synolo_Kathara.Properties.ReadOnly = True
        Me.SPIN_Meriko_Synolo_Kathara.Properties.UseMaskAsDisplayFormat = True
        Me.SPIN_Meriko_Synolo_Kathara.Size = New System.Drawing.Size(115, 20)
        Me.SPIN_Meriko_Synolo_Kathara.TabIndex = 20
        Me.SPIN_Meriko_Synolo_Kathara.TabStop = False
        '
        'SPIN_Eidos_Diathesimh_Posothta
        '
        Me.SPIN_Eidos_Diathesimh_Posothta.EditValue = New Decimal(New Integer() {0, 0, 0, 0})
        Me.SPIN_Eidos_Diathesimh_Posothta.Location = New System.Drawing.Point(536, 144)
        Me.SPIN_Eidos_Diathesimh_Posothta.Name = "SPIN_Eidos_Diathesimh_Posothta"
        Me.SPIN_Eidos_Diathesimh_Posothta.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.SPIN_Eidos_Diathesimh_Posothta.Properties.DisplayFormat.FormatString = "n2"
        Me.SPIN_Eidos_Diathesimh_Posothta.Properties.DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.SPIN_Eidos_Diathesimh_Posothta.Properties.EditFormat.FormatString = "c3"
        Me.SPIN_Eidos_Diathesimh_Posothta.Properties.EditFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.SPIN_Eidos_Diathesimh_Posothta.Properties.MaskSettings.Set("mask", "n2")
        Me.SPIN_Eidos_Diathesimh_Posothta.Properties.MaskSettings.Set("hideInsignificantZeros", False)
        Me.SPIN_Eidos_Diathesimh_Posothta.Properties.MaskSettings.Set("autoHideDecimalSeparator", False)
        Me.SPIN_Eidos_Diathesimh_Posothta.Properties.ReadOnly = True
        Me.SPIN_Eidos_Diathesimh_Posothta.Properties.UseMaskAsDisplayFormat = True
        Me.SPIN_Eidos_Diathesimh_Posothta.Size = New System.Drawing.Size(268, 20)
        Me.SPIN_Eidos_Diathesimh_Posothta.TabIndex = 20
        Me.SPIN_Eidos_Diathesimh_Posothta.TabStop = False
        '
        'SPIN_Eidos_Posothta
        '
        Me.SPIN_Eidos_Posothta.EditValue = New Decimal(New Integer() {0, 0, 0, 0})
        Me.SPIN_Eidos_Posothta.Enabled = False
        Me.SPIN_Eidos_Posothta.Location = New System.Drawing.Point(930, 66)
        Me.SPIN_Eidos_Posothta.Name = "SPIN_Eidos_Posothta"
        Me.SPIN_Eidos_Posothta.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.SPIN_Eidos_Posothta.Properties.DisplayFormat.FormatString = "n2"
        Me.SPIN_Eidos_Posothta.Properties.DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.SPIN_Eidos_Posothta.Properties.EditFormat.FormatString = "c3"
        Me.SPIN_Eidos_Posothta.Properties.EditFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.SPIN_Eidos_Posothta.Properties.MaskSettings.Set("mask", "n2")
        Me.SPIN_Eidos_Posothta.Properties.MaskSettings.Set("hideInsignificantZeros", False)
        Me.SPIN_Eidos_Posothta.Properties.MaskSettings.Set("autoHideDecimalSeparator", False)
        Me.SPIN_Eidos_Posothta.Properties.UseMaskAsDisplayFormat = True
        Me.SPIN_Eidos_Posothta.Size = New System.Drawing.Size(160, 20)
        ToolTipTitleItem269.ImageOptions.Image = CType(resources.GetObject("resource.Image27"), System.Drawing.Image)
        ToolTipTitleItem269.Text = "Info"
        ToolTipItem270.Text = resources.GetString("ToolTipItem28.Text")
        SuperToolTip176.Items.Add(ToolTipTitleItem269)
        SuperToolTip176.Items.Add(ToolTipSeparatorItem176)
        SuperToolTip176.Items.Add(ToolTipItem270)
        SuperToolTip176.MaxWidth = 500
        Me.SPIN_Eidos_Posothta.SuperTip = SuperToolTip176
        Me.SPIN_Eidos_Posothta.TabIndex = 2
        '
        'LUE_Eidos_Apothikh
        '
        Me.LUE_Eidos_Apothikh.Enabled = False
        Me.LUE_Eidos_Apothikh.Location = New System.Drawing.Point(164, 29)
        Me.LUE_Eidos_Apothikh.Name = "LUE_Eidos_Apothikh"
        Me.LUE_Eidos_Apothikh.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.LUE_Eidos_Apothikh.Properties.NullText = "[Δεν έχετε επιλέξει Αποθήκη Κίνησης...]"
        Me.LUE_Eidos_Apothikh.Properties.PopupFilterMode = DevExpress.XtraEditors.PopupFilterMode.StartsWith
        Me.LUE_Eidos_Apothikh.Properties.SearchMode = DevExpress.XtraEditors.Controls.SearchMode.OnlyInPopup
        Me.LUE_Eidos_Apothikh.Size = New System.Drawing.Size(214, 20)
        Me.LUE_Eidos_Apothikh.TabIndex = 13
        '
        'Spin_Eidos_Synolo
        '
        Me.Spin_Eidos_Synolo.EditValue = New Decimal(New Integer() {0, 0, 0, 0})
        Me.Spin_Eidos_Synolo.Location = New System.Drawing.Point(930, 118)
        Me.Spin_Eidos_Synolo.Name = "Spin_Eidos_Synolo"
        Me.Spin_Eidos_Synolo.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.Spin_Eidos_Synolo.Properties.EditFormat.FormatString = "c3"
        Me.Spin_Eidos_Synolo.Properties.EditFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.Spin_Eidos_Synolo.Properties.MaskSettings.Set("mask", "c3")
        Me.Spin_Eidos_Synolo.Properties.MaskSettings.Set("hideInsignificantZeros", False)
        Me.Spin_Eidos_Synolo.Properties.MaskSettings.Set("autoHideDecimalSeparator", False)
        Me.Spin_Eidos_Synolo.Properties.ReadOnly = True
        Me.Spin_Eidos_Synolo.Properties.UseMaskAsDisplayFormat = True
        Me.Spin_Eidos_Synolo.Size = New System.Drawing.Size(160, 20)
        ToolTipTitleItem270.ImageOptions.Image = CType(resources.GetObject("resource.Image28"), System.Drawing.Image)
        ToolTipTitleItem270.Text = "Info"
        ToolTipItem271.Text = "<color=Red>Αρχικό Σύνολο Πώλησης Είδους.</color>" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "<color=Teal>" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "- Εμφανίζει το α" & "ρχικό ποσό προ εκπτώσεων (Ποσότητα x Τιμή)." & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "</color>" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10)
        SuperToolTip177.Items.Add(ToolTipTitleItem270)
        SuperToolTip177.Items.Add(ToolTipSeparatorItem177)
        SuperToolTip177.Items.Add(ToolTipItem271)
        SuperToolTip177.MaxWidth = 500
        Me.Spin_Eidos_Synolo.SuperTip = SuperToolTip177
        Me.Spin_Eidos_Synolo.TabIndex = 3
        Me.Spin_Eidos_Synolo.TabStop = False
        '
        'Spin_Eidos_Timh_Apoth_A
        '
        Me.Spin_Eidos_Timh_Apoth_A.EditValue = New Decimal(New Integer() {0, 0, 0, 0})
        Me.Spin_Eidos_Timh_Apoth_A.Location = New System.Drawing.Point(930, 169)
        Me.Spin_Eidos_Timh_Apoth_A.Name = "Spin_Eidos_Timh_Apoth_A"
        Me.Spin_Eidos_Timh_Apoth_A.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.Spin_Eidos_Timh_Apoth_A.Properties.EditFormat.FormatString = "c3"
        Me.Spin_Eidos_Timh_Apoth_A.Properties.EditFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.Spin_Eidos_Timh_Apoth_A.Properties.MaskSettings.Set("mask", "c3")
        Me.Spin_Eidos_Timh_Apoth_A.Properties.MaskSettings.Set("hideInsignificantZeros", False)
        Me.Spin_Eidos_Timh_Apoth_A.Properties.MaskSettings.Set("autoHideDecimalSeparator", False)
        Me.Spin_Eidos_Timh_Apoth_A.Properties.ReadOnly = True
        Me.Spin_Eidos_Timh_Apoth_A.Properties.UseMaskAsDisplayFormat = True
        Me.Spin_Eidos_Timh_Apoth_A.Size = New System.Drawing.Size(90, 20)
        Me.Spin_Eidos_Timh_Apoth_A.TabIndex = 3
        Me.Spin_Eidos_Timh_Apoth_A.TabStop = False
        Me.Spin_Eidos_Timh_Apoth_A.Visible = False
        '
        'Spin_Eidos_Timh_Apoth
        '
        Me.Spin_Eidos_Timh_Apoth.EditValue = New Decimal(New Integer() {0, 0, 0, 0})
        Me.Spin_Eidos_Timh_Apoth.Location = New System.Drawing.Point(930, 143)
        Me.Spin_Eidos_Timh_Apoth.Name = "Spin_Eidos_Timh_Apoth"
        Me.Spin_Eidos_Timh_Apoth.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.Spin_Eidos_Timh_Apoth.Properties.EditFormat.FormatString = "c3"
        Me.Spin_Eidos_Timh_Apoth.Properties.EditFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.Spin_Eidos_Timh_Apoth.Properties.MaskSettings.Set("mask", "c3")
        Me.Spin_Eidos_Timh_Apoth.Properties.MaskSettings.Set("hideInsignificantZeros", False)
        Me.Spin_Eidos_Timh_Apoth.Properties.MaskSettings.Set("autoHideDecimalSeparator", False)
        Me.Spin_Eidos_Timh_Apoth.Properties.ReadOnly = True
        Me.Spin_Eidos_Timh_Apoth.Properties.UseMaskAsDisplayFormat = True
        Me.Spin_Eidos_Timh_Apoth.Size = New System.Drawing.Size(90, 20)
        ToolTipTitleItem271.ImageOptions.Image = CType(resources.GetObject("resource.Image29"), System.Drawing.Image)
        ToolTipTitleItem271.Text = "Info"
        ToolTipItem272.Text = resources.GetString("ToolTipItem30.Text")
        SuperToolTip178.Items.Add(ToolTipTitleItem271)
        SuperToolTip178.Items.Add(ToolTipSeparatorItem178)
        SuperToolTip178.Items.Add(ToolTipItem272)
        SuperToolTip178.MaxWidth = 500
        Me.Spin_Eidos_Timh_Apoth.SuperTip = SuperToolTip178
        Me.Spin_Eidos_Timh_Apoth.TabIndex = 3
        Me.Spin_Eidos_Timh_Apoth.TabStop = False
        '
        'SPIN_Eidos_Timh
        '
        Me.SPIN_Eidos_Timh.EditValue = New Decimal(New Integer() {0, 0, 0, 0})
        Me.SPIN_Eidos_Timh.Location = New System.Drawing.Point(930, 92)
        Me.SPIN_Eidos_Timh.Name = "SPIN_Eidos_Timh"
        Me.SPIN_Eidos_Timh.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.SPIN_Eidos_Timh.Properties.EditFormat.FormatString = "c3"
        Me.SPIN_Eidos_Timh.Properties.EditFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.SPIN_Eidos_Timh.Properties.MaskSettings.Set("mask", "c3")
        Me.SPIN_Eidos_Timh.Properties.MaskSettings.Set("hideInsignificantZeros", False)
        Me.SPIN_Eidos_Timh.Properties.MaskSettings.Set("autoHideDecimalSeparator", False)
        Me.SPIN_Eidos_Timh.Properties.UseMaskAsDisplayFormat = True
        Me.SPIN_Eidos_Timh.Size = New System.Drawing.Size(160, 20)
        ToolTipTitleItem272.ImageOptions.Image = CType(resources.GetObject("resource.Image30"), System.Drawing.Image)
        ToolTipTitleItem272.Text = "Info"
        ToolTipItem273.Text = resources.GetString("ToolTipItem31.Text")
        SuperToolTip179.Items.Add(ToolTipTitleItem272)
        SuperToolTip179.Items.Add(ToolTipSeparatorItem179)
        SuperToolTip179.Items.Add(ToolTipItem273)
        SuperToolTip179.MaxWidth = 500
        Me.SPIN_Eidos_Timh.SuperTip = SuperToolTip179
        Me.SPIN_Eidos_Timh.TabIndex = 3
        '
        'SPIN_Eidos_FPA_A
        '
        Me.SPIN_Eidos_FPA_A.EditValue = New Decimal(New Integer() {0, 0, 0, 0})
        Me.SPIN_Eidos_FPA_A.Location = New System.Drawing.Point(1026, 170)
        Me.SPIN_Eidos_FPA_A.Name = "SPIN_Eidos_FPA_A"
        Me.SPIN_Eidos_FPA_A.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.SPIN_Eidos_FPA_A.Properties.EditFormat.FormatString = "p2"
        Me.SPIN_Eidos_FPA_A.Properties.EditFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.SPIN_Eidos_FPA_A.Properties.MaskSettings.Set("autoHideDecimalSeparator", False)
        Me.SPIN_Eidos_FPA_A.Properties.MaskSettings.Set("hideInsignificantZeros", False)
        Me.SPIN_Eidos_FPA_A.Properties.MaskSettings.Set("mask", "p2")
        Me.SPIN_Eidos_FPA_A.Properties.ReadOnly = True
        Me.SPIN_Eidos_FPA_A.Properties.UseMaskAsDisplayFormat = True
        Me.SPIN_Eidos_FPA_A.Size = New System.Drawing.Size(64, 20)
        Me.SPIN_Eidos_FPA_A.TabIndex = 20
        Me.SPIN_Eidos_FPA_A.TabStop = False
        Me.SPIN_Eidos_FPA_A.Visible = False
        '
        'SPIN_Eidos_FPA
        '
        Me.SPIN_Eidos_FPA.EditValue = New Decimal(New Integer() {0, 0, 0, 0})
        Me.SPIN_Eidos_FPA.Location = New System.Drawing.Point(1026, 144)
        Me.SPIN_Eidos_FPA.Name = "SPIN_Eidos_FPA"
        Me.SPIN_Eidos_FPA.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.SPIN_Eidos_FPA.Properties.EditFormat.FormatString = "p2"
        Me.SPIN_Eidos_FPA.Properties.EditFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.SPIN_Eidos_FPA.Properties.MaskSettings.Set("autoHideDecimalSeparator", False)
        Me.SPIN_Eidos_FPA.Properties.MaskSettings.Set("hideInsignificantZeros", False)
        Me.SPIN_Eidos_FPA.Properties.MaskSettings.Set("mask", "p2")
        Me.SPIN_Eidos_FPA.Properties.ReadOnly = True
        Me.SPIN_Eidos_FPA.Properties.UseMaskAsDisplayFormat = True
        Me.SPIN_Eidos_FPA.Size = New System.Drawing.Size(64, 20)

    End Sub

End Class
