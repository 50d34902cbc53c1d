Partial Class Paraggelies_Add_Edit
    Inherits DevExpress.XtraEditors.XtraForm

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponentPart4()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Paraggelies_Add_Edit))
        Dim SuperToolTip1 As DevExpress.Utils.SuperToolTip = New DevExpress.Utils.SuperToolTip()
        Dim ToolTipTitleItem7 As DevExpress.Utils.ToolTipTitleItem = New DevExpress.Utils.ToolTipTitleItem()
        Dim ToolTipSeparatorItem7 As DevExpress.Utils.ToolTipSeparatorItem = New DevExpress.Utils.ToolTipSeparatorItem()
        Dim ToolTipItem6 As DevExpress.Utils.ToolTipItem = New DevExpress.Utils.ToolTipItem()
        Dim SuperToolTip2 As DevExpress.Utils.SuperToolTip = New DevExpress.Utils.SuperToolTip()
        Dim ToolTipTitleItem8 As DevExpress.Utils.ToolTipTitleItem = New DevExpress.Utils.ToolTipTitleItem()
        Dim ToolTipSeparatorItem8 As DevExpress.Utils.ToolTipSeparatorItem = New DevExpress.Utils.ToolTipSeparatorItem()
        Dim ToolTipItem7 As DevExpress.Utils.ToolTipItem = New DevExpress.Utils.ToolTipItem()
        Dim SuperToolTip3 As DevExpress.Utils.SuperToolTip = New DevExpress.Utils.SuperToolTip()
        Dim ToolTipTitleItem9 As DevExpress.Utils.ToolTipTitleItem = New DevExpress.Utils.ToolTipTitleItem()
        Dim ToolTipSeparatorItem9 As DevExpress.Utils.ToolTipSeparatorItem = New DevExpress.Utils.ToolTipSeparatorItem()
        Dim ToolTipItem8 As DevExpress.Utils.ToolTipItem = New DevExpress.Utils.ToolTipItem()
        Dim SuperToolTip4 As DevExpress.Utils.SuperToolTip = New DevExpress.Utils.SuperToolTip()
        Dim ToolTipTitleItem10 As DevExpress.Utils.ToolTipTitleItem = New DevExpress.Utils.ToolTipTitleItem()
        Dim ToolTipSeparatorItem10 As DevExpress.Utils.ToolTipSeparatorItem = New DevExpress.Utils.ToolTipSeparatorItem()
        Dim ToolTipItem9 As DevExpress.Utils.ToolTipItem = New DevExpress.Utils.ToolTipItem()
        Dim SuperToolTip5 As DevExpress.Utils.SuperToolTip = New DevExpress.Utils.SuperToolTip()
        Dim ToolTipTitleItem11 As DevExpress.Utils.ToolTipTitleItem = New DevExpress.Utils.ToolTipTitleItem()
        Dim ToolTipSeparatorItem11 As DevExpress.Utils.ToolTipSeparatorItem = New DevExpress.Utils.ToolTipSeparatorItem()
        Dim ToolTipItem10 As DevExpress.Utils.ToolTipItem = New DevExpress.Utils.ToolTipItem()
        Dim SuperToolTip6 As DevExpress.Utils.SuperToolTip = New DevExpress.Utils.SuperToolTip()
        Dim ToolTipTitleItem12 As DevExpress.Utils.ToolTipTitleItem = New DevExpress.Utils.ToolTipTitleItem()
        Dim ToolTipSeparatorItem12 As DevExpress.Utils.ToolTipSeparatorItem = New DevExpress.Utils.ToolTipSeparatorItem()
        Dim ToolTipItem11 As DevExpress.Utils.ToolTipItem = New DevExpress.Utils.ToolTipItem()
        Dim SuperToolTip7 As DevExpress.Utils.SuperToolTip = New DevExpress.Utils.SuperToolTip()
        Dim ToolTipTitleItem13 As DevExpress.Utils.ToolTipTitleItem = New DevExpress.Utils.ToolTipTitleItem()
        Dim ToolTipSeparatorItem13 As DevExpress.Utils.ToolTipSeparatorItem = New DevExpress.Utils.ToolTipSeparatorItem()
        Dim ToolTipItem12 As DevExpress.Utils.ToolTipItem = New DevExpress.Utils.ToolTipItem()
        Dim SuperToolTip8 As DevExpress.Utils.SuperToolTip = New DevExpress.Utils.SuperToolTip()
        Dim ToolTipTitleItem14 As DevExpress.Utils.ToolTipTitleItem = New DevExpress.Utils.ToolTipTitleItem()
        Dim ToolTipSeparatorItem14 As DevExpress.Utils.ToolTipSeparatorItem = New DevExpress.Utils.ToolTipSeparatorItem()
        Dim ToolTipItem13 As DevExpress.Utils.ToolTipItem = New DevExpress.Utils.ToolTipItem()
        Dim SuperToolTip9 As DevExpress.Utils.SuperToolTip = New DevExpress.Utils.SuperToolTip()
        Dim ToolTipTitleItem15 As DevExpress.Utils.ToolTipTitleItem = New DevExpress.Utils.ToolTipTitleItem()
        Dim ToolTipSeparatorItem15 As DevExpress.Utils.ToolTipSeparatorItem = New DevExpress.Utils.ToolTipSeparatorItem()
        Dim ToolTipItem14 As DevExpress.Utils.ToolTipItem = New DevExpress.Utils.ToolTipItem()
        '
        'SPIN_Eidos_FPA
        '
        ToolTipTitleItem7.ImageOptions.Image = CType(resources.GetObject("resource.Image31"), System.Drawing.Image)
        ToolTipTitleItem7.Text = "Info"
        ToolTipItem6.Text = resources.GetString("ToolTipItem32.Text")
        SuperToolTip1.Items.Add(ToolTipTitleItem7)
        SuperToolTip1.Items.Add(ToolTipSeparatorItem7)
        SuperToolTip1.Items.Add(ToolTipItem6)
        SuperToolTip1.MaxWidth = 500
        Me.SPIN_Eidos_FPA.SuperTip = SuperToolTip1
        Me.SPIN_Eidos_FPA.TabIndex = 20
        Me.SPIN_Eidos_FPA.TabStop = False
        '
        'LabelControl35
        '
        Me.LabelControl35.Location = New System.Drawing.Point(1634, 121)
        Me.LabelControl35.Name = "LabelControl35"
        Me.LabelControl35.Size = New System.Drawing.Size(40, 13)
        Me.LabelControl35.TabIndex = 19
        Me.LabelControl35.Text = "Σύνολο:"
        '
        'LabelControl34
        '
        Me.LabelControl34.Location = New System.Drawing.Point(1634, 95)
        Me.LabelControl34.Name = "LabelControl34"
        Me.LabelControl34.Size = New System.Drawing.Size(26, 13)
        Me.LabelControl34.TabIndex = 19
        Me.LabelControl34.Text = "ΦΠΑ:"
        '
        'LabelControl28
        '
        Me.LabelControl28.Location = New System.Drawing.Point(1634, 69)
        Me.LabelControl28.Name = "LabelControl28"
        Me.LabelControl28.Size = New System.Drawing.Size(40, 13)
        Me.LabelControl28.TabIndex = 19
        Me.LabelControl28.Text = "Καθαρό:"
        '
        'LabelControl14
        '
        Me.LabelControl14.Location = New System.Drawing.Point(850, 69)
        Me.LabelControl14.Name = "LabelControl14"
        Me.LabelControl14.Size = New System.Drawing.Size(51, 13)
        Me.LabelControl14.TabIndex = 19
        Me.LabelControl14.Text = "Ποσότητα:"
        '
        'LabelControl68
        '
        Me.LabelControl68.Location = New System.Drawing.Point(850, 121)
        Me.LabelControl68.Name = "LabelControl68"
        Me.LabelControl68.Size = New System.Drawing.Size(40, 13)
        Me.LabelControl68.TabIndex = 19
        Me.LabelControl68.Text = "Σύνολο:"
        '
        'LabelControl7
        '
        Me.LabelControl7.Location = New System.Drawing.Point(850, 95)
        Me.LabelControl7.Name = "LabelControl7"
        Me.LabelControl7.Size = New System.Drawing.Size(24, 13)
        Me.LabelControl7.TabIndex = 19
        Me.LabelControl7.Text = "Τιμή:"
        '
        'LAB_Eidos_Kwdikos_FPA_A
        '
        Me.LAB_Eidos_Kwdikos_FPA_A.Location = New System.Drawing.Point(850, 172)
        Me.LAB_Eidos_Kwdikos_FPA_A.Name = "LAB_Eidos_Kwdikos_FPA_A"
        Me.LAB_Eidos_Kwdikos_FPA_A.Size = New System.Drawing.Size(52, 13)
        Me.LAB_Eidos_Kwdikos_FPA_A.TabIndex = 19
        Me.LAB_Eidos_Kwdikos_FPA_A.Text = "Φ.Π.Α (A):"
        Me.LAB_Eidos_Kwdikos_FPA_A.Visible = False
        '
        'LabelControl36
        '
        Me.LabelControl36.Location = New System.Drawing.Point(1113, 146)
        Me.LabelControl36.Name = "LabelControl36"
        Me.LabelControl36.Size = New System.Drawing.Size(90, 13)
        Me.LabelControl36.TabIndex = 19
        Me.LabelControl36.Text = "Τύπος Επιδότησης:"
        '
        'LabelControl37
        '
        Me.LabelControl37.Location = New System.Drawing.Point(430, 173)
        Me.LabelControl37.Name = "LabelControl37"
        Me.LabelControl37.Size = New System.Drawing.Size(67, 13)
        Me.LabelControl37.TabIndex = 19
        Me.LabelControl37.Text = "Ενεργό Είδος:"
        '
        'LabelControl23
        '
        Me.LabelControl23.Location = New System.Drawing.Point(430, 147)
        Me.LabelControl23.Name = "LabelControl23"
        Me.LabelControl23.Size = New System.Drawing.Size(100, 13)
        Me.LabelControl23.TabIndex = 19
        Me.LabelControl23.Text = "Διαθέσιμη Ποσότητα:"
        '
        'LabelControl42
        '
        Me.LabelControl42.Location = New System.Drawing.Point(430, 121)
        Me.LabelControl42.Name = "LabelControl42"
        Me.LabelControl42.Size = New System.Drawing.Size(79, 13)
        Me.LabelControl42.TabIndex = 19
        Me.LabelControl42.Text = "Barcode ΕΟΠΥΥ:"
        '
        'LabelControl38
        '
        Me.LabelControl38.Location = New System.Drawing.Point(430, 69)
        Me.LabelControl38.Name = "LabelControl38"
        Me.LabelControl38.Size = New System.Drawing.Size(86, 13)
        Me.LabelControl38.TabIndex = 19
        Me.LabelControl38.Text = "Υποομάδα Είδους:"
        '
        'LabelControl39
        '
        Me.LabelControl39.Location = New System.Drawing.Point(6, 173)
        Me.LabelControl39.Name = "LabelControl39"
        Me.LabelControl39.Size = New System.Drawing.Size(73, 13)
        Me.LabelControl39.TabIndex = 19
        Me.LabelControl39.Text = "Περιγραφή (2):"
        '
        'TXT_Eidos_Serial_Number_MK
        '
        Me.TXT_Eidos_Serial_Number_MK.Location = New System.Drawing.Point(536, 92)
        Me.TXT_Eidos_Serial_Number_MK.Name = "TXT_Eidos_Serial_Number_MK"
        Me.TXT_Eidos_Serial_Number_MK.Properties.Appearance.Options.UseTextOptions = True
        Me.TXT_Eidos_Serial_Number_MK.Properties.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.TXT_Eidos_Serial_Number_MK.Properties.MaxLength = 100
        Me.TXT_Eidos_Serial_Number_MK.Properties.ReadOnly = True
        Me.TXT_Eidos_Serial_Number_MK.Size = New System.Drawing.Size(51, 20)
        Me.TXT_Eidos_Serial_Number_MK.TabIndex = 2
        Me.TXT_Eidos_Serial_Number_MK.TabStop = False
        '
        'TXT_Eidos_Barcode_EOPYY
        '
        Me.TXT_Eidos_Barcode_EOPYY.Location = New System.Drawing.Point(536, 118)
        Me.TXT_Eidos_Barcode_EOPYY.Name = "TXT_Eidos_Barcode_EOPYY"
        Me.TXT_Eidos_Barcode_EOPYY.Properties.Appearance.Options.UseTextOptions = True
        Me.TXT_Eidos_Barcode_EOPYY.Properties.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Near
        Me.TXT_Eidos_Barcode_EOPYY.Properties.MaxLength = 100
        Me.TXT_Eidos_Barcode_EOPYY.Properties.ReadOnly = True
        Me.TXT_Eidos_Barcode_EOPYY.Size = New System.Drawing.Size(293, 20)
        Me.TXT_Eidos_Barcode_EOPYY.TabIndex = 2
        Me.TXT_Eidos_Barcode_EOPYY.TabStop = False
        '
        'LabelControl40
        '
        Me.LabelControl40.Appearance.Options.UseTextOptions = True
        Me.LabelControl40.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.LabelControl40.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.None
        Me.LabelControl40.Location = New System.Drawing.Point(1634, 30)
        Me.LabelControl40.Name = "LabelControl40"
        Me.LabelControl40.Size = New System.Drawing.Size(161, 13)
        Me.LabelControl40.TabIndex = 19
        Me.LabelControl40.Text = "Σύνολα"
        '
        'LabelControl32
        '
        Me.LabelControl32.Appearance.Options.UseTextOptions = True
        Me.LabelControl32.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.LabelControl32.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.None
        Me.LabelControl32.Location = New System.Drawing.Point(1495, 30)
        Me.LabelControl32.Name = "LabelControl32"
        Me.LabelControl32.Size = New System.Drawing.Size(115, 13)
        Me.LabelControl32.TabIndex = 19
        Me.LabelControl32.Text = "Αποτέλεσμα"
        '
        'LabelControl41
        '
        Me.LabelControl41.Appearance.Options.UseTextOptions = True
        Me.LabelControl41.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.LabelControl41.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.None
        Me.LabelControl41.Location = New System.Drawing.Point(850, 30)
        Me.LabelControl41.Name = "LabelControl41"
        Me.LabelControl41.Size = New System.Drawing.Size(240, 13)
        Me.LabelControl41.TabIndex = 19
        Me.LabelControl41.Text = "Τιμές"
        '
        'LabelControl5
        '
        Me.LabelControl5.Location = New System.Drawing.Point(6, 95)
        Me.LabelControl5.Name = "LabelControl5"
        Me.LabelControl5.Size = New System.Drawing.Size(43, 13)
        Me.LabelControl5.TabIndex = 19
        Me.LabelControl5.Text = "Barcode:"
        '
        'LabelControl69
        '
        Me.LabelControl69.Location = New System.Drawing.Point(6, 32)
        Me.LabelControl69.Name = "LabelControl69"
        Me.LabelControl69.Size = New System.Drawing.Size(92, 13)
        Me.LabelControl69.TabIndex = 19
        Me.LabelControl69.Text = "Αλλαγή Αποθήκης:"
        '
        'TXT_Eidos_Apothikh_Kwd
        '
        Me.TXT_Eidos_Apothikh_Kwd.Location = New System.Drawing.Point(107, 29)
        Me.TXT_Eidos_Apothikh_Kwd.Name = "TXT_Eidos_Apothikh_Kwd"
        Me.TXT_Eidos_Apothikh_Kwd.Properties.Appearance.Options.UseTextOptions = True
        Me.TXT_Eidos_Apothikh_Kwd.Properties.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.TXT_Eidos_Apothikh_Kwd.Properties.MaxLength = 100
        Me.TXT_Eidos_Apothikh_Kwd.Properties.ReadOnly = True
        Me.TXT_Eidos_Apothikh_Kwd.Size = New System.Drawing.Size(51, 20)
        Me.TXT_Eidos_Apothikh_Kwd.TabIndex = 2
        Me.TXT_Eidos_Apothikh_Kwd.TabStop = False
        '
        'TXT_Eidos_MK
        '
        Me.TXT_Eidos_MK.Location = New System.Drawing.Point(107, 66)
        Me.TXT_Eidos_MK.Name = "TXT_Eidos_MK"
        Me.TXT_Eidos_MK.Properties.Appearance.Options.UseTextOptions = True
        Me.TXT_Eidos_MK.Properties.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.TXT_Eidos_MK.Properties.MaxLength = 100
        Me.TXT_Eidos_MK.Properties.ReadOnly = True
        Me.TXT_Eidos_MK.Size = New System.Drawing.Size(51, 20)
        Me.TXT_Eidos_MK.TabIndex = 2
        Me.TXT_Eidos_MK.TabStop = False
        '
        'TXT_Eidos_Kwdikos
        '
        Me.TXT_Eidos_Kwdikos.Location = New System.Drawing.Point(164, 66)
        Me.TXT_Eidos_Kwdikos.Name = "TXT_Eidos_Kwdikos"
        Me.TXT_Eidos_Kwdikos.Properties.Appearance.Options.UseTextOptions = True
        Me.TXT_Eidos_Kwdikos.Properties.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Near
        Me.TXT_Eidos_Kwdikos.Properties.MaxLength = 100
        Me.TXT_Eidos_Kwdikos.Properties.ReadOnly = True
        Me.TXT_Eidos_Kwdikos.Size = New System.Drawing.Size(236, 20)
        Me.TXT_Eidos_Kwdikos.TabIndex = 2
        Me.TXT_Eidos_Kwdikos.TabStop = False
        '
        'TXT_Eidos_Barcode
        '
        Me.TXT_Eidos_Barcode.Location = New System.Drawing.Point(107, 92)
        Me.TXT_Eidos_Barcode.Name = "TXT_Eidos_Barcode"
        Me.TXT_Eidos_Barcode.Properties.Appearance.Options.UseTextOptions = True
        Me.TXT_Eidos_Barcode.Properties.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Near
        Me.TXT_Eidos_Barcode.Properties.MaxLength = 100
        Me.TXT_Eidos_Barcode.Properties.ReadOnly = True
        Me.TXT_Eidos_Barcode.Size = New System.Drawing.Size(293, 20)
        Me.TXT_Eidos_Barcode.TabIndex = 2
        Me.TXT_Eidos_Barcode.TabStop = False
        '
        'TXT_Info_Epidot_FPA_Disabled
        '
        Me.TXT_Info_Epidot_FPA_Disabled.Location = New System.Drawing.Point(1113, 169)
        Me.TXT_Info_Epidot_FPA_Disabled.Name = "TXT_Info_Epidot_FPA_Disabled"
        Me.TXT_Info_Epidot_FPA_Disabled.Properties.Appearance.Options.UseTextOptions = True
        Me.TXT_Info_Epidot_FPA_Disabled.Properties.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Near
        Me.TXT_Info_Epidot_FPA_Disabled.Properties.MaxLength = 100
        Me.TXT_Info_Epidot_FPA_Disabled.Properties.ReadOnly = True
        Me.TXT_Info_Epidot_FPA_Disabled.Size = New System.Drawing.Size(497, 20)
        Me.TXT_Info_Epidot_FPA_Disabled.TabIndex = 2
        Me.TXT_Info_Epidot_FPA_Disabled.TabStop = False
        '
        'TXT_Info_Epidot
        '
        Me.TXT_Info_Epidot.Location = New System.Drawing.Point(1271, 143)
        Me.TXT_Info_Epidot.Name = "TXT_Info_Epidot"
        Me.TXT_Info_Epidot.Properties.Appearance.Options.UseTextOptions = True
        Me.TXT_Info_Epidot.Properties.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Near
        Me.TXT_Info_Epidot.Properties.MaxLength = 100
        Me.TXT_Info_Epidot.Properties.ReadOnly = True
        Me.TXT_Info_Epidot.Size = New System.Drawing.Size(339, 20)
        ToolTipTitleItem8.ImageOptions.Image = CType(resources.GetObject("resource.Image32"), System.Drawing.Image)
        ToolTipTitleItem8.Text = "Info"
        ToolTipItem7.Text = resources.GetString("ToolTipItem33.Text")
        SuperToolTip2.Items.Add(ToolTipTitleItem8)
        SuperToolTip2.Items.Add(ToolTipSeparatorItem8)
        SuperToolTip2.Items.Add(ToolTipItem7)
        SuperToolTip2.MaxWidth = 500
        Me.TXT_Info_Epidot.SuperTip = SuperToolTip2
        Me.TXT_Info_Epidot.TabIndex = 2
        Me.TXT_Info_Epidot.TabStop = False
        '
        'TXT_Eidos_Kwdikos_FPA_A
        '
        Me.TXT_Eidos_Kwdikos_FPA_A.EditValue = "0"
        Me.TXT_Eidos_Kwdikos_FPA_A.Location = New System.Drawing.Point(908, 170)
        Me.TXT_Eidos_Kwdikos_FPA_A.Name = "TXT_Eidos_Kwdikos_FPA_A"
        Me.TXT_Eidos_Kwdikos_FPA_A.Properties.Appearance.Options.UseTextOptions = True
        Me.TXT_Eidos_Kwdikos_FPA_A.Properties.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.TXT_Eidos_Kwdikos_FPA_A.Properties.MaxLength = 100
        Me.TXT_Eidos_Kwdikos_FPA_A.Properties.ReadOnly = True
        Me.TXT_Eidos_Kwdikos_FPA_A.Size = New System.Drawing.Size(16, 20)
        Me.TXT_Eidos_Kwdikos_FPA_A.TabIndex = 2
        Me.TXT_Eidos_Kwdikos_FPA_A.TabStop = False
        Me.TXT_Eidos_Kwdikos_FPA_A.Visible = False
        '
        'TXT_Eidos_Kwdikos_FPA
        '
        Me.TXT_Eidos_Kwdikos_FPA.EditValue = "0"
        Me.TXT_Eidos_Kwdikos_FPA.Location = New System.Drawing.Point(908, 144)
        Me.TXT_Eidos_Kwdikos_FPA.Name = "TXT_Eidos_Kwdikos_FPA"
        Me.TXT_Eidos_Kwdikos_FPA.Properties.Appearance.Options.UseTextOptions = True
        Me.TXT_Eidos_Kwdikos_FPA.Properties.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.TXT_Eidos_Kwdikos_FPA.Properties.MaxLength = 100
        Me.TXT_Eidos_Kwdikos_FPA.Properties.ReadOnly = True
        Me.TXT_Eidos_Kwdikos_FPA.Size = New System.Drawing.Size(16, 20)
        ToolTipTitleItem9.ImageOptions.Image = CType(resources.GetObject("resource.Image33"), System.Drawing.Image)
        ToolTipTitleItem9.Text = "Info"
        ToolTipItem8.Text = resources.GetString("ToolTipItem34.Text")
        SuperToolTip3.Items.Add(ToolTipTitleItem9)
        SuperToolTip3.Items.Add(ToolTipSeparatorItem9)
        SuperToolTip3.Items.Add(ToolTipItem8)
        SuperToolTip3.MaxWidth = 500
        Me.TXT_Eidos_Kwdikos_FPA.SuperTip = SuperToolTip3
        Me.TXT_Eidos_Kwdikos_FPA.TabIndex = 2
        Me.TXT_Eidos_Kwdikos_FPA.TabStop = False
        '
        'TXT_Eidos_Ypoomada_Kwd
        '
        Me.TXT_Eidos_Ypoomada_Kwd.Location = New System.Drawing.Point(536, 66)
        Me.TXT_Eidos_Ypoomada_Kwd.Name = "TXT_Eidos_Ypoomada_Kwd"
        Me.TXT_Eidos_Ypoomada_Kwd.Properties.Appearance.Options.UseTextOptions = True
        Me.TXT_Eidos_Ypoomada_Kwd.Properties.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.TXT_Eidos_Ypoomada_Kwd.Properties.MaxLength = 100
        Me.TXT_Eidos_Ypoomada_Kwd.Properties.ReadOnly = True
        Me.TXT_Eidos_Ypoomada_Kwd.Size = New System.Drawing.Size(51, 20)
        Me.TXT_Eidos_Ypoomada_Kwd.TabIndex = 2
        Me.TXT_Eidos_Ypoomada_Kwd.TabStop = False
        '
        'TXT_On_Row_Edit
        '
        Me.TXT_On_Row_Edit.EditValue = "Επεξεργασία Εγγραφής σε Εξέλιξη...."
        Me.TXT_On_Row_Edit.Enabled = False
        Me.TXT_On_Row_Edit.Location = New System.Drawing.Point(1271, 117)
        Me.TXT_On_Row_Edit.Name = "TXT_On_Row_Edit"
        Me.TXT_On_Row_Edit.Properties.Appearance.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.TXT_On_Row_Edit.Properties.Appearance.Options.UseBackColor = True
        Me.TXT_On_Row_Edit.Properties.Appearance.Options.UseTextOptions = True
        Me.TXT_On_Row_Edit.Properties.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Near
        Me.TXT_On_Row_Edit.Properties.MaxLength = 100
        Me.TXT_On_Row_Edit.Properties.ReadOnly = True
        Me.TXT_On_Row_Edit.Size = New System.Drawing.Size(339, 20)
        ToolTipTitleItem10.ImageOptions.Image = CType(resources.GetObject("resource.Image34"), System.Drawing.Image)
        ToolTipTitleItem10.Text = "Info"
        ToolTipItem9.Text = resources.GetString("ToolTipItem35.Text")
        SuperToolTip4.Items.Add(ToolTipTitleItem10)
        SuperToolTip4.Items.Add(ToolTipSeparatorItem10)
        SuperToolTip4.Items.Add(ToolTipItem9)
        SuperToolTip4.MaxWidth = 500
        Me.TXT_On_Row_Edit.SuperTip = SuperToolTip4
        Me.TXT_On_Row_Edit.TabIndex = 2
        Me.TXT_On_Row_Edit.TabStop = False
        Me.TXT_On_Row_Edit.Visible = False
        '
        'TXT_Eidos_Ypoomada
        '
        Me.TXT_Eidos_Ypoomada.Location = New System.Drawing.Point(593, 66)
        Me.TXT_Eidos_Ypoomada.Name = "TXT_Eidos_Ypoomada"
        Me.TXT_Eidos_Ypoomada.Properties.Appearance.Options.UseTextOptions = True
        Me.TXT_Eidos_Ypoomada.Properties.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Near
        Me.TXT_Eidos_Ypoomada.Properties.MaxLength = 100
        Me.TXT_Eidos_Ypoomada.Properties.ReadOnly = True
        Me.TXT_Eidos_Ypoomada.Size = New System.Drawing.Size(236, 20)
        Me.TXT_Eidos_Ypoomada.TabIndex = 2
        Me.TXT_Eidos_Ypoomada.TabStop = False
        '
        'TXT_Eidos_Perigrafh_2
        '
        Me.TXT_Eidos_Perigrafh_2.Location = New System.Drawing.Point(107, 170)
        Me.TXT_Eidos_Perigrafh_2.Name = "TXT_Eidos_Perigrafh_2"
        Me.TXT_Eidos_Perigrafh_2.Properties.Appearance.Options.UseTextOptions = True
        Me.TXT_Eidos_Perigrafh_2.Properties.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Near
        Me.TXT_Eidos_Perigrafh_2.Properties.MaxLength = 100
        Me.TXT_Eidos_Perigrafh_2.Properties.ReadOnly = True
        Me.TXT_Eidos_Perigrafh_2.Size = New System.Drawing.Size(293, 20)
        Me.TXT_Eidos_Perigrafh_2.TabIndex = 2
        Me.TXT_Eidos_Perigrafh_2.TabStop = False
        '
        'Grid_List
        '
        Me.Grid_List.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Grid_List.Location = New System.Drawing.Point(6, 55)
        Me.Grid_List.MainView = Me.GV_List
        Me.Grid_List.Name = "Grid_List"
        Me.Grid_List.Size = New System.Drawing.Size(1793, 286)
        Me.Grid_List.TabIndex = 1000
        Me.Grid_List.ViewCollection.AddRange(New DevExpress.XtraGrid.Views.Base.BaseView() {Me.GV_List})
        '
        'GV_List
        '
        Me.GV_List.DetailHeight = 359
        Me.GV_List.GridControl = Me.Grid_List
        Me.GV_List.Name = "GV_List"
        Me.GV_List.OptionsFind.FindNullPrompt = "Λεκτικό Αναζήτησης..."
        '
        'SplashScreenManager1
        '
        Me.SplashScreenManager1.ClosingDelay = 500
        '
        'GroupControl2
        '
        Me.GroupControl2.AppearanceCaption.BorderColor = DevExpress.LookAndFeel.DXSkinColors.FillColors.Primary
        Me.GroupControl2.AppearanceCaption.Options.UseBorderColor = True
        Me.GroupControl2.Controls.Add(Me.BTN_Recall_Record)
        Me.GroupControl2.Controls.Add(Me.BTN_Remove_Record)
        Me.GroupControl2.Controls.Add(Me.BTN_Edit_Record)
        Me.GroupControl2.Controls.Add(Me.BTN_Layout_Restore)
        Me.GroupControl2.Controls.Add(Me.Grid_List)
        Me.GroupControl2.Controls.Add(Me.Chk_Show_Deleted)
        Me.GroupControl2.Location = New System.Drawing.Point(6, 376)
        Me.GroupControl2.Name = "GroupControl2"
        Me.GroupControl2.Size = New System.Drawing.Size(1804, 346)
        Me.GroupControl2.TabIndex = 3
        Me.GroupControl2.Text = "Λίστα Ειδών Παραγγελίας"
        Me.GroupControl2.ToolTipController = Me.DefaultToolTipController1.DefaultController
        '
        'BTN_Recall_Record
        '
        Me.BTN_Recall_Record.Appearance.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.BTN_Recall_Record.Appearance.Options.UseBackColor = True
        Me.BTN_Recall_Record.Enabled = False
        Me.BTN_Recall_Record.ImageOptions.Image = CType(resources.GetObject("BTN_Recall_Record.ImageOptions.Image"), System.Drawing.Image)
        Me.BTN_Recall_Record.ImageOptions.Location = DevExpress.XtraEditors.ImageLocation.MiddleCenter
        Me.BTN_Recall_Record.Location = New System.Drawing.Point(84, 26)
        Me.BTN_Recall_Record.Name = "BTN_Recall_Record"
        Me.BTN_Recall_Record.Size = New System.Drawing.Size(23, 23)
        ToolTipTitleItem11.ImageOptions.Image = CType(resources.GetObject("resource.Image35"), System.Drawing.Image)
        ToolTipTitleItem11.Text = "Info"
        ToolTipItem10.Text = resources.GetString("ToolTipItem36.Text")
        SuperToolTip5.Items.Add(ToolTipTitleItem11)
        SuperToolTip5.Items.Add(ToolTipSeparatorItem11)
        SuperToolTip5.Items.Add(ToolTipItem10)
        SuperToolTip5.MaxWidth = 500
        Me.BTN_Recall_Record.SuperTip = SuperToolTip5
        Me.BTN_Recall_Record.TabIndex = 1004
        '
        'BTN_Remove_Record
        '
        Me.BTN_Remove_Record.Appearance.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.BTN_Remove_Record.Appearance.Options.UseBackColor = True
        Me.BTN_Remove_Record.Enabled = False
        Me.BTN_Remove_Record.ImageOptions.Image = CType(resources.GetObject("BTN_Remove_Record.ImageOptions.Image"), System.Drawing.Image)
        Me.BTN_Remove_Record.ImageOptions.Location = DevExpress.XtraEditors.ImageLocation.MiddleCenter
        Me.BTN_Remove_Record.Location = New System.Drawing.Point(58, 26)
        Me.BTN_Remove_Record.Name = "BTN_Remove_Record"
        Me.BTN_Remove_Record.Size = New System.Drawing.Size(23, 23)
        ToolTipTitleItem12.ImageOptions.Image = CType(resources.GetObject("resource.Image36"), System.Drawing.Image)
        ToolTipTitleItem12.Text = "Info"
        ToolTipItem11.Text = resources.GetString("ToolTipItem37.Text")
        SuperToolTip6.Items.Add(ToolTipTitleItem12)
        SuperToolTip6.Items.Add(ToolTipSeparatorItem12)
        SuperToolTip6.Items.Add(ToolTipItem11)
        SuperToolTip6.MaxWidth = 500
        Me.BTN_Remove_Record.SuperTip = SuperToolTip6
        Me.BTN_Remove_Record.TabIndex = 1004
        '
        'BTN_Edit_Record
        '
        Me.BTN_Edit_Record.Appearance.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.BTN_Edit_Record.Appearance.Options.UseBackColor = True
        Me.BTN_Edit_Record.Enabled = False
        Me.BTN_Edit_Record.ImageOptions.Image = CType(resources.GetObject("BTN_Edit_Record.ImageOptions.Image"), System.Drawing.Image)
        Me.BTN_Edit_Record.ImageOptions.Location = DevExpress.XtraEditors.ImageLocation.MiddleCenter
        Me.BTN_Edit_Record.Location = New System.Drawing.Point(32, 26)
        Me.BTN_Edit_Record.Name = "BTN_Edit_Record"
        Me.BTN_Edit_Record.Size = New System.Drawing.Size(23, 23)
        ToolTipTitleItem13.ImageOptions.Image = CType(resources.GetObject("resource.Image37"), System.Drawing.Image)
        ToolTipItem12.Text = resources.GetString("ToolTipItem38.Text")
        SuperToolTip7.Items.Add(ToolTipTitleItem13)
        SuperToolTip7.Items.Add(ToolTipSeparatorItem13)
        SuperToolTip7.Items.Add(ToolTipItem12)
        SuperToolTip7.MaxWidth = 500
        Me.BTN_Edit_Record.SuperTip = SuperToolTip7
        Me.BTN_Edit_Record.TabIndex = 1004
        '
        'BTN_Layout_Restore
        '
        Me.BTN_Layout_Restore.Appearance.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.BTN_Layout_Restore.Appearance.Options.UseBackColor = True
        Me.BTN_Layout_Restore.ImageOptions.Image = CType(resources.GetObject("BTN_Layout_Restore.ImageOptions.Image"), System.Drawing.Image)
        Me.BTN_Layout_Restore.ImageOptions.Location = DevExpress.XtraEditors.ImageLocation.MiddleCenter
        Me.BTN_Layout_Restore.Location = New System.Drawing.Point(6, 26)
        Me.BTN_Layout_Restore.Name = "BTN_Layout_Restore"
        Me.BTN_Layout_Restore.Size = New System.Drawing.Size(23, 23)
        ToolTipTitleItem14.ImageOptions.Image = CType(resources.GetObject("resource.Image38"), System.Drawing.Image)
        ToolTipTitleItem14.Text = "Info"
        ToolTipItem13.Text = resources.GetString("ToolTipItem39.Text")
        SuperToolTip8.Items.Add(ToolTipTitleItem14)
        SuperToolTip8.Items.Add(ToolTipSeparatorItem14)
        SuperToolTip8.Items.Add(ToolTipItem13)
        SuperToolTip8.MaxWidth = 500
        Me.BTN_Layout_Restore.SuperTip = SuperToolTip8
        Me.BTN_Layout_Restore.TabIndex = 1004
        '
        'Chk_Show_Deleted
        '
        Me.Chk_Show_Deleted.ImageOptions.Image = CType(resources.GetObject("Chk_Show_Deleted.ImageOptions.Image"), System.Drawing.Image)
        Me.Chk_Show_Deleted.ImageOptions.Location = DevExpress.XtraEditors.ImageLocation.MiddleCenter
        Me.Chk_Show_Deleted.Location = New System.Drawing.Point(110, 26)
        Me.Chk_Show_Deleted.Name = "Chk_Show_Deleted"
        Me.Chk_Show_Deleted.PaintStyle = DevExpress.XtraEditors.Controls.PaintStyles.Light
        Me.Chk_Show_Deleted.Size = New System.Drawing.Size(23, 23)
        ToolTipTitleItem15.ImageOptions.Image = CType(resources.GetObject("resource.Image39"), System.Drawing.Image)
        ToolTipTitleItem15.Text = "Info"
        ToolTipItem14.Text = resources.GetString("ToolTipItem40.Text")
        SuperToolTip9.Items.Add(ToolTipTitleItem15)
        SuperToolTip9.Items.Add(ToolTipSeparatorItem15)
        SuperToolTip9.Items.Add(ToolTipItem14)
        SuperToolTip9.MaxWidth = 500
        Me.Chk_Show_Deleted.SuperTip = SuperToolTip9
        Me.Chk_Show_Deleted.TabIndex = 8
        Me.Chk_Show_Deleted.TabStop = False
        '
        'Memo_Parathrhseis
        '
        Me.Memo_Parathrhseis.Location = New System.Drawing.Point(5, 52)
        Me.Memo_Parathrhseis.Name = "Memo_Parathrhseis"
        Me.Memo_Parathrhseis.Properties.MaxLength = 2000
        Me.Memo_Parathrhseis.Size = New System.Drawing.Size(591, 80)
        Me.Memo_Parathrhseis.TabIndex = 1
        '
        'SPIN_Teliko_Synolo_Kathara
        '
        Me.SPIN_Teliko_Synolo_Kathara.EditValue = New Decimal(New Integer() {0, 0, 0, 0})
        Me.SPIN_Teliko_Synolo_Kathara.Location = New System.Drawing.Point(1659, 53)
        Me.SPIN_Teliko_Synolo_Kathara.Name = "SPIN_Teliko_Synolo_Kathara"
        Me.SPIN_Teliko_Synolo_Kathara.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.SPIN_Teliko_Synolo_Kathara.Properties.EditFormat.FormatString = "c2"
        Me.SPIN_Teliko_Synolo_Kathara.Properties.EditFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.SPIN_Teliko_Synolo_Kathara.Properties.MaskSettings.Set("autoHideDecimalSeparator", False)
        Me.SPIN_Teliko_Synolo_Kathara.Properties.MaskSettings.Set("hideInsignificantZeros", False)
        Me.SPIN_Teliko_Synolo_Kathara.Properties.MaskSettings.Set("mask", "c2")
        Me.SPIN_Teliko_Synolo_Kathara.Properties.ReadOnly = True
        Me.SPIN_Teliko_Synolo_Kathara.Properties.UseMaskAsDisplayFormat = True
        Me.SPIN_Teliko_Synolo_Kathara.Size = New System.Drawing.Size(100, 20)
        Me.SPIN_Teliko_Synolo_Kathara.TabIndex = 20
        '
        'SPIN_Teliko_Synolo_FPA
        '
        Me.SPIN_Teliko_Synolo_FPA.EditValue = New Decimal(New Integer() {0, 0, 0, 0})
        Me.SPIN_Teliko_Synolo_FPA.Location = New System.Drawing.Point(1659, 79)
        Me.SPIN_Teliko_Synolo_FPA.Name = "SPIN_Teliko_Synolo_FPA"
        Me.SPIN_Teliko_Synolo_FPA.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.SPIN_Teliko_Synolo_FPA.Properties.EditFormat.FormatString = "c2"
        Me.SPIN_Teliko_Synolo_FPA.Properties.EditFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.SPIN_Teliko_Synolo_FPA.Properties.MaskSettings.Set("hideInsignificantZeros", False)
        Me.SPIN_Teliko_Synolo_FPA.Properties.MaskSettings.Set("autoHideDecimalSeparator", False)
        Me.SPIN_Teliko_Synolo_FPA.Properties.MaskSettings.Set("mask", "c2")
        Me.SPIN_Teliko_Synolo_FPA.Properties.ReadOnly = True
        Me.SPIN_Teliko_Synolo_FPA.Properties.UseMaskAsDisplayFormat = True
        Me.SPIN_Teliko_Synolo_FPA.Size = New System.Drawing.Size(100, 20)
        Me.SPIN_Teliko_Synolo_FPA.TabIndex = 20
        '
        'SPIN_Teliko_Synolo
        '
        Me.SPIN_Teliko_Synolo.EditValue = New Decimal(New Integer() {0, 0, 0, 0})
        Me.SPIN_Teliko_Synolo.Location = New System.Drawing.Point(1659, 105)
        Me.SPIN_Teliko_Synolo.Name = "SPIN_Teliko_Synolo"
        Me.SPIN_Teliko_Synolo.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.SPIN_Teliko_Synolo.Properties.EditFormat.FormatString = "c2"
        Me.SPIN_Teliko_Synolo.Properties.EditFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.SPIN_Teliko_Synolo.Properties.MaskSettings.Set("autoHideDecimalSeparator", False)
        Me.SPIN_Teliko_Synolo.Properties.MaskSettings.Set("hideInsignificantZeros", False)
        Me.SPIN_Teliko_Synolo.Properties.MaskSettings.Set("mask", "c2")
        Me.SPIN_Teliko_Synolo.Properties.ReadOnly = True
        Me.SPIN_Teliko_Synolo.Properties.UseMaskAsDisplayFormat = True
        Me.SPIN_Teliko_Synolo.Size = New System.Drawing.Size(100, 20)
        Me.SPIN_Teliko_Synolo.TabIndex = 20
        '
        'SPIN_Ekptwsh_Synoloy_Pososto
        '
        Me.SPIN_Ekptwsh_Synoloy_Pososto.EditValue = New Decimal(New Integer() {0, 0, 0, 0})
        Me.SPIN_Ekptwsh_Synoloy_Pososto.Enabled = False
        Me.SPIN_Ekptwsh_Synoloy_Pososto.Location = New System.Drawing.Point(1469, 53)
        Me.SPIN_Ekptwsh_Synoloy_Pososto.Name = "SPIN_Ekptwsh_Synoloy_Pososto"
        Me.SPIN_Ekptwsh_Synoloy_Pososto.Properties.BeepOnError = True
        Me.SPIN_Ekptwsh_Synoloy_Pososto.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.SPIN_Ekptwsh_Synoloy_Pososto.Properties.EditFormat.FormatString = "p3"
        Me.SPIN_Ekptwsh_Synoloy_Pososto.Properties.EditFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.SPIN_Ekptwsh_Synoloy_Pososto.Properties.Increment = New Decimal(New Integer() {1, 0, 0, 131072})
        Me.SPIN_Ekptwsh_Synoloy_Pososto.Properties.MaskSettings.Set("mask", "p3")
        Me.SPIN_Ekptwsh_Synoloy_Pososto.Properties.MaskSettings.Set("hideInsignificantZeros", False)
        Me.SPIN_Ekptwsh_Synoloy_Pososto.Properties.MaskSettings.Set("autoHideDecimalSeparator", False)
        Me.SPIN_Ekptwsh_Synoloy_Pososto.Properties.UseMaskAsDisplayFormat = True
        Me.SPIN_Ekptwsh_Synoloy_Pososto.Size = New System.Drawing.Size(100, 20)
        Me.SPIN_Ekptwsh_Synoloy_Pososto.TabIndex = 20
        '
        'SPIN_Ekptwsh_Synoloy_Poso
        '
        Me.SPIN_Ekptwsh_Synoloy_Poso.EditValue = New Decimal(New Integer() {0, 0, 0, 0})
        Me.SPIN_Ekptwsh_Synoloy_Poso.Enabled = False
        Me.SPIN_Ekptwsh_Synoloy_Poso.Location = New System.Drawing.Point(1469, 79)
        Me.SPIN_Ekptwsh_Synoloy_Poso.Name = "SPIN_Ekptwsh_Synoloy_Poso"
        Me.SPIN_Ekptwsh_Synoloy_Poso.Properties.BeepOnError = True
        Me.SPIN_Ekptwsh_Synoloy_Poso.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.SPIN_Ekptwsh_Synoloy_Poso.Properties.EditFormat.FormatString = "c2"
        Me.SPIN_Ekptwsh_Synoloy_Poso.Properties.EditFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.SPIN_Ekptwsh_Synoloy_Poso.Properties.MaskSettings.Set("mask", "c2")
        Me.SPIN_Ekptwsh_Synoloy_Poso.Properties.MaskSettings.Set("autoHideDecimalSeparator", False)
        Me.SPIN_Ekptwsh_Synoloy_Poso.Properties.MaskSettings.Set("hideInsignificantZeros", False)
        Me.SPIN_Ekptwsh_Synoloy_Poso.Properties.UseMaskAsDisplayFormat = True
        Me.SPIN_Ekptwsh_Synoloy_Poso.Size = New System.Drawing.Size(100, 20)
        Me.SPIN_Ekptwsh_Synoloy_Poso.TabIndex = 20
        '
        'GroupControl4
        '
        Me.GroupControl4.AppearanceCaption.BorderColor = DevExpress.LookAndFeel.DXSkinColors.FillColors.Primary
        Me.GroupControl4.AppearanceCaption.Options.UseBorderColor = True
        Me.GroupControl4.Controls.Add(Me.CheckButton1)
        Me.GroupControl4.Controls.Add(Me.Memo_Shmeiwseis)
        Me.GroupControl4.Controls.Add(Me.Memo_Parathrhseis)
        Me.GroupControl4.Controls.Add(Me.SPIN_Ekptwsh_Synoloy_Poso)
        Me.GroupControl4.Controls.Add(Me.Label6)
        Me.GroupControl4.Controls.Add(Me.Label5)
        Me.GroupControl4.Controls.Add(Me.Label4)
        Me.GroupControl4.Controls.Add(Me.SPIN_Ekptwsh_Synoloy_Pososto)
        Me.GroupControl4.Controls.Add(Me.SPIN_Teliko_Synolo_Kathara_A)
        Me.GroupControl4.Controls.Add(Me.SPIN_Teliko_Synolo_FPA_A)
        Me.GroupControl4.Controls.Add(Me.SPIN_Teliko_Synolo_Kathara)
        Me.GroupControl4.Controls.Add(Me.SPIN_Teliko_Synolo_A)
        Me.GroupControl4.Controls.Add(Me.SPIN_Teliko_Synolo_FPA)
        Me.GroupControl4.Controls.Add(Me.SPIN_Teliko_Synolo)
        Me.GroupControl4.Controls.Add(Me.LabelControl61)
        Me.GroupControl4.Controls.Add(Me.LabelControl62)
        Me.GroupControl4.Controls.Add(Me.LabelControl67)
        Me.GroupControl4.Controls.Add(Me.LabelControl66)
        Me.GroupControl4.Controls.Add(Me.LabelControl57)
        Me.GroupControl4.Controls.Add(Me.LabelControl65)
        Me.GroupControl4.Controls.Add(Me.LabelControl58)
        Me.GroupControl4.Controls.Add(Me.LabelControl59)
        Me.GroupControl4.Controls.Add(Me.LabelControl60)
        Me.GroupControl4.Controls.Add(Me.LabelControl18)
        Me.GroupControl4.Controls.Add(Me.LabelControl64)
        Me.GroupControl4.Controls.Add(Me.LabelControl63)
        Me.GroupControl4.Controls.Add(Me.LabelControl17)
        Me.GroupControl4.Location = New System.Drawing.Point(6, 728)
        Me.GroupControl4.Name = "GroupControl4"
        Me.GroupControl4.Size = New System.Drawing.Size(1804, 137)
        Me.GroupControl4.TabIndex = 4
        Me.GroupControl4.Text = "Σύνολα"
        Me.GroupControl4.ToolTipController = Me.DefaultToolTipController1.DefaultController
        '
        'CheckButton1
        '
        Me.CheckButton1.Enabled = False
        Me.CheckButton1.ImageOptions.Image = My.Resources.Resources.product_16x16
        Me.CheckButton1.ImageOptions.Location = DevExpress.XtraEditors.ImageLocation.MiddleCenter
        Me.CheckButton1.Location = New System.Drawing.Point(1571, 79)
        Me.CheckButton1.Name = "CheckButton1"
        Me.CheckButton1.PaintStyle = DevExpress.XtraEditors.Controls.PaintStyles.Light
        Me.CheckButton1.Size = New System.Drawing.Size(20, 20)
        Me.CheckButton1.TabIndex = 1002
        '
        'SPIN_Teliko_Synolo_Kathara_A
        '
        Me.SPIN_Teliko_Synolo_Kathara_A.EditValue = New Decimal(New Integer() {0, 0, 0, 0})
        Me.SPIN_Teliko_Synolo_Kathara_A.Location = New System.Drawing.Point(1267, 53)
        Me.SPIN_Teliko_Synolo_Kathara_A.Name = "SPIN_Teliko_Synolo_Kathara_A"
        Me.SPIN_Teliko_Synolo_Kathara_A.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.SPIN_Teliko_Synolo_Kathara_A.Properties.EditFormat.FormatString = "c2"
        Me.SPIN_Teliko_Synolo_Kathara_A.Properties.EditFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.SPIN_Teliko_Synolo_Kathara_A.Properties.MaskSettings.Set("autoHideDecimalSeparator", False)
        Me.SPIN_Teliko_Synolo_Kathara_A.Properties.MaskSettings.Set("hideInsignificantZeros", False)
        Me.SPIN_Teliko_Synolo_Kathara_A.Properties.MaskSettings.Set("mask", "c2")
        Me.SPIN_Teliko_Synolo_Kathara_A.Properties.ReadOnly = True
        Me.SPIN_Teliko_Synolo_Kathara_A.Properties.UseMaskAsDisplayFormat = True
        Me.SPIN_Teliko_Synolo_Kathara_A.Size = New System.Drawing.Size(100, 20)
        Me.SPIN_Teliko_Synolo_Kathara_A.TabIndex = 20
        '
        'SPIN_Teliko_Synolo_FPA_A
        '
        Me.SPIN_Teliko_Synolo_FPA_A.EditValue = New Decimal(New Integer() {0, 0, 0, 0})
        Me.SPIN_Teliko_Synolo_FPA_A.Location = New System.Drawing.Point(1267, 79)
        Me.SPIN_Teliko_Synolo_FPA_A.Name = "SPIN_Teliko_Synolo_FPA_A"
        Me.SPIN_Teliko_Synolo_FPA_A.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.SPIN_Teliko_Synolo_FPA_A.Properties.EditFormat.FormatString = "c2"
    End Sub
End Class
