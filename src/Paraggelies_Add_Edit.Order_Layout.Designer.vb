Partial Class Paraggelies_Add_Edit
    Inherits DevExpress.XtraEditors.XtraForm

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponentPart2()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Paraggelies_Add_Edit))
        Dim SuperToolTip1 As DevExpress.Utils.SuperToolTip = New DevExpress.Utils.SuperToolTip()
        Dim ToolTipTitleItem1 As DevExpress.Utils.ToolTipTitleItem = New DevExpress.Utils.ToolTipTitleItem()
        Dim ToolTipSeparatorItem1 As DevExpress.Utils.ToolTipSeparatorItem = New DevExpress.Utils.ToolTipSeparatorItem()
        Dim ToolTipItem1 As DevExpress.Utils.ToolTipItem = New DevExpress.Utils.ToolTipItem()
        Dim SuperToolTip2 As DevExpress.Utils.SuperToolTip = New DevExpress.Utils.SuperToolTip()
        Dim ToolTipTitleItem2 As DevExpress.Utils.ToolTipTitleItem = New DevExpress.Utils.ToolTipTitleItem()
        Dim ToolTipSeparatorItem2 As DevExpress.Utils.ToolTipSeparatorItem = New DevExpress.Utils.ToolTipSeparatorItem()
        Dim ToolTipItem2 As DevExpress.Utils.ToolTipItem = New DevExpress.Utils.ToolTipItem()
        Dim SuperToolTip3 As DevExpress.Utils.SuperToolTip = New DevExpress.Utils.SuperToolTip()
        Dim ToolTipTitleItem3 As DevExpress.Utils.ToolTipTitleItem = New DevExpress.Utils.ToolTipTitleItem()
        Dim ToolTipSeparatorItem3 As DevExpress.Utils.ToolTipSeparatorItem = New DevExpress.Utils.ToolTipSeparatorItem()
        Dim ToolTipItem3 As DevExpress.Utils.ToolTipItem = New DevExpress.Utils.ToolTipItem()
        Me.LUE_Tropos_Eisprakshs.Properties.NullText = "[Δεν έχετε επιλέξει Τρόπο Είσπραξης...]"
        Me.LUE_Tropos_Eisprakshs.Properties.PopupFilterMode = DevExpress.XtraEditors.PopupFilterMode.Contains
        Me.LUE_Tropos_Eisprakshs.Properties.SearchMode = DevExpress.XtraEditors.Controls.SearchMode.AutoComplete
        Me.LUE_Tropos_Eisprakshs.Size = New System.Drawing.Size(384, 20)
        Me.LUE_Tropos_Eisprakshs.TabIndex = 5
        '
        'LUE_Kathestws_FPA
        '
        Me.LUE_Kathestws_FPA.Location = New System.Drawing.Point(164, 133)
        Me.LUE_Kathestws_FPA.Name = "LUE_Kathestws_FPA"
        Me.LUE_Kathestws_FPA.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.LUE_Kathestws_FPA.Properties.NullText = "[Δεν έχετε επιλέξει Καθεστώς Φ.Π.Α...]"
        Me.LUE_Kathestws_FPA.Properties.PopupFilterMode = DevExpress.XtraEditors.PopupFilterMode.Contains
        Me.LUE_Kathestws_FPA.Properties.SearchMode = DevExpress.XtraEditors.Controls.SearchMode.AutoComplete
        Me.LUE_Kathestws_FPA.Size = New System.Drawing.Size(384, 20)
        Me.LUE_Kathestws_FPA.TabIndex = 4
        '
        'LUE_Parastatiko
        '
        Me.LUE_Parastatiko.Location = New System.Drawing.Point(164, 107)
        Me.LUE_Parastatiko.Name = "LUE_Parastatiko"
        Me.LUE_Parastatiko.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.LUE_Parastatiko.Properties.NullText = "[Δεν έχετε επιλέξει Παραστατικο...]"
        Me.LUE_Parastatiko.Properties.PopupFilterMode = DevExpress.XtraEditors.PopupFilterMode.Contains
        Me.LUE_Parastatiko.Properties.SearchMode = DevExpress.XtraEditors.Controls.SearchMode.AutoComplete
        Me.LUE_Parastatiko.Size = New System.Drawing.Size(384, 20)
        Me.LUE_Parastatiko.TabIndex = 3
        '
        'LUE_Ypokatasthma
        '
        Me.LUE_Ypokatasthma.Enabled = False
        Me.LUE_Ypokatasthma.Location = New System.Drawing.Point(164, 81)
        Me.LUE_Ypokatasthma.Name = "LUE_Ypokatasthma"
        Me.LUE_Ypokatasthma.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.LUE_Ypokatasthma.Properties.NullText = "[Δεν έχετε επιλέξει Υποκατάστημα...]"
        Me.LUE_Ypokatasthma.Properties.PopupFilterMode = DevExpress.XtraEditors.PopupFilterMode.Contains
        Me.LUE_Ypokatasthma.Properties.SearchMode = DevExpress.XtraEditors.Controls.SearchMode.AutoComplete
        Me.LUE_Ypokatasthma.Size = New System.Drawing.Size(384, 20)
        Me.LUE_Ypokatasthma.TabIndex = 2
        '
        'LUE_Pros
        '
        Me.LUE_Pros.Location = New System.Drawing.Point(1358, 55)
        Me.LUE_Pros.Name = "LUE_Pros"
        Me.LUE_Pros.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.LUE_Pros.Properties.NullText = "[Δεν έχετε επιλέξει Τόπο Προορισμού...]"
        Me.LUE_Pros.Properties.PopupFilterMode = DevExpress.XtraEditors.PopupFilterMode.Contains
        Me.LUE_Pros.Properties.SearchMode = DevExpress.XtraEditors.Controls.SearchMode.AutoComplete
        Me.LUE_Pros.Size = New System.Drawing.Size(384, 20)
        Me.LUE_Pros.TabIndex = 11
        '
        'LabelControl30
        '
        Me.LabelControl30.Location = New System.Drawing.Point(1199, 110)
        Me.LabelControl30.Name = "LabelControl30"
        Me.LabelControl30.Size = New System.Drawing.Size(87, 13)
        Me.LabelControl30.TabIndex = 19
        Me.LabelControl30.Text = "Αποθήκη Κίνησης:"
        '
        'LUE_Apo
        '
        Me.LUE_Apo.Enabled = False
        Me.LUE_Apo.Location = New System.Drawing.Point(1358, 29)
        Me.LUE_Apo.Name = "LUE_Apo"
        Me.LUE_Apo.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.LUE_Apo.Properties.NullText = "[Δεν έχετε επιλέξει Τόπο Προέλευσης...]"
        Me.LUE_Apo.Properties.PopupFilterMode = DevExpress.XtraEditors.PopupFilterMode.Contains
        Me.LUE_Apo.Properties.SearchMode = DevExpress.XtraEditors.Controls.SearchMode.AutoComplete
        Me.LUE_Apo.Size = New System.Drawing.Size(384, 20)
        Me.LUE_Apo.TabIndex = 10
        '
        'LUE_Pwlhths
        '
        Me.LUE_Pwlhths.Enabled = False
        Me.LUE_Pwlhths.Location = New System.Drawing.Point(759, 81)
        Me.LUE_Pwlhths.Name = "LUE_Pwlhths"
        Me.LUE_Pwlhths.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.LUE_Pwlhths.Properties.NullText = "[Δεν έχετε επιλέξει Πωλητή...]"
        Me.LUE_Pwlhths.Properties.PopupFilterMode = DevExpress.XtraEditors.PopupFilterMode.Contains
        Me.LUE_Pwlhths.Properties.SearchMode = DevExpress.XtraEditors.Controls.SearchMode.AutoComplete
        Me.LUE_Pwlhths.Size = New System.Drawing.Size(384, 20)
        Me.LUE_Pwlhths.TabIndex = 7
        '
        'LUE_Skopos_Diakinhshs
        '
        Me.LUE_Skopos_Diakinhshs.Enabled = False
        Me.LUE_Skopos_Diakinhshs.Location = New System.Drawing.Point(759, 107)
        Me.LUE_Skopos_Diakinhshs.Name = "LUE_Skopos_Diakinhshs"
        Me.LUE_Skopos_Diakinhshs.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.LUE_Skopos_Diakinhshs.Properties.NullText = "[Δεν έχετε επιλέξει Σκοπό Διακίνησης...]"
        Me.LUE_Skopos_Diakinhshs.Properties.PopupFilterMode = DevExpress.XtraEditors.PopupFilterMode.Contains
        Me.LUE_Skopos_Diakinhshs.Properties.SearchMode = DevExpress.XtraEditors.Controls.SearchMode.AutoComplete
        Me.LUE_Skopos_Diakinhshs.Size = New System.Drawing.Size(384, 20)
        Me.LUE_Skopos_Diakinhshs.TabIndex = 8
        '
        'LUE_Apothikh
        '
        Me.LUE_Apothikh.Enabled = False
        Me.LUE_Apothikh.Location = New System.Drawing.Point(1358, 107)
        Me.LUE_Apothikh.Name = "LUE_Apothikh"
        Me.LUE_Apothikh.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.LUE_Apothikh.Properties.NullText = "[Δεν έχετε επιλέξει Αποθήκη Κίνησης...]"
        Me.LUE_Apothikh.Properties.PopupFilterMode = DevExpress.XtraEditors.PopupFilterMode.Contains
        Me.LUE_Apothikh.Properties.SearchMode = DevExpress.XtraEditors.Controls.SearchMode.AutoComplete
        Me.LUE_Apothikh.Size = New System.Drawing.Size(384, 20)
        Me.LUE_Apothikh.TabIndex = 13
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
        Me.TXT_Kwdikos.Location = New System.Drawing.Point(107, 29)
        Me.TXT_Kwdikos.Name = "TXT_Kwdikos"
        Me.TXT_Kwdikos.Properties.NullText = "Νέος..."
        Me.TXT_Kwdikos.Properties.ReadOnly = True
        Me.TXT_Kwdikos.Size = New System.Drawing.Size(441, 20)
        Me.TXT_Kwdikos.TabIndex = 1
        Me.TXT_Kwdikos.TabStop = False
        '
        'LUE_Katasthma
        '
        Me.LUE_Katasthma.Enabled = False
        Me.LUE_Katasthma.Location = New System.Drawing.Point(1358, 81)
        Me.LUE_Katasthma.Name = "LUE_Katasthma"
        Me.LUE_Katasthma.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.LUE_Katasthma.Properties.NullText = "[Δεν έχετε επιλέξει Κατάστημα Κίνησης...]"
        Me.LUE_Katasthma.Properties.PopupFilterMode = DevExpress.XtraEditors.PopupFilterMode.Contains
        Me.LUE_Katasthma.Properties.SearchMode = DevExpress.XtraEditors.Controls.SearchMode.AutoComplete
        Me.LUE_Katasthma.Size = New System.Drawing.Size(384, 20)
        Me.LUE_Katasthma.TabIndex = 12
        '
        'LUE_Oxhma
        '
        Me.LUE_Oxhma.Location = New System.Drawing.Point(759, 133)
        Me.LUE_Oxhma.Name = "LUE_Oxhma"
        Me.LUE_Oxhma.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.LUE_Oxhma.Properties.NullText = "[Δεν έχετε επιλέξει Όχημα...]"
        Me.LUE_Oxhma.Properties.PopupFilterMode = DevExpress.XtraEditors.PopupFilterMode.Contains
        Me.LUE_Oxhma.Properties.SearchMode = DevExpress.XtraEditors.Controls.SearchMode.AutoComplete
        Me.LUE_Oxhma.Size = New System.Drawing.Size(384, 20)
        Me.LUE_Oxhma.TabIndex = 9
        '
        'LUE_Pelaths
        '
        Me.LUE_Pelaths.Location = New System.Drawing.Point(164, 55)
        Me.LUE_Pelaths.Name = "LUE_Pelaths"
        Me.LUE_Pelaths.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.LUE_Pelaths.Properties.NullText = "[Δεν έχετε επιλέξει Πελάτη...]"
        Me.LUE_Pelaths.Properties.PopupFilterMode = DevExpress.XtraEditors.PopupFilterMode.Contains
        Me.LUE_Pelaths.Properties.SearchMode = DevExpress.XtraEditors.Controls.SearchMode.AutoComplete
        Me.LUE_Pelaths.Size = New System.Drawing.Size(384, 20)
        Me.LUE_Pelaths.TabIndex = 1
        '
        'LabelControl33
        '
        Me.LabelControl33.Location = New System.Drawing.Point(602, 85)
        Me.LabelControl33.Name = "LabelControl33"
        Me.LabelControl33.Size = New System.Drawing.Size(47, 13)
        Me.LabelControl33.TabIndex = 19
        Me.LabelControl33.Text = "Πωλητής:"
        '
        'LabelControl31
        '
        Me.LabelControl31.Location = New System.Drawing.Point(602, 60)
        Me.LabelControl31.Name = "LabelControl31"
        Me.LabelControl31.Size = New System.Drawing.Size(56, 13)
        Me.LabelControl31.TabIndex = 19
        Me.LabelControl31.Text = "Κατάσταση:"
        '
        'LabelControl44
        '
        Me.LabelControl44.Location = New System.Drawing.Point(1199, 136)
        Me.LabelControl44.Name = "LabelControl44"
        Me.LabelControl44.Size = New System.Drawing.Size(76, 13)
        Me.LabelControl44.TabIndex = 19
        Me.LabelControl44.Text = "Τιμοκατάλογος:"
        '
        'LabelControl29
        '
        Me.LabelControl29.Location = New System.Drawing.Point(1199, 83)
        Me.LabelControl29.Name = "LabelControl29"
        Me.LabelControl29.Size = New System.Drawing.Size(96, 13)
        Me.LabelControl29.TabIndex = 19
        Me.LabelControl29.Text = "Κατάστημα Κίνησης:"
        '
        'TXT_Katastash_Kwd
        '
        Me.TXT_Katastash_Kwd.Location = New System.Drawing.Point(702, 55)
        Me.TXT_Katastash_Kwd.Name = "TXT_Katastash_Kwd"
        Me.TXT_Katastash_Kwd.Properties.Appearance.Options.UseTextOptions = True
        Me.TXT_Katastash_Kwd.Properties.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.TXT_Katastash_Kwd.Properties.ReadOnly = True
        Me.TXT_Katastash_Kwd.Size = New System.Drawing.Size(51, 20)
        Me.TXT_Katastash_Kwd.TabIndex = 18
        Me.TXT_Katastash_Kwd.TabStop = False
        '
        'TXT_Tropos_Eisprakshs_Kwd
        '
        Me.TXT_Tropos_Eisprakshs_Kwd.Location = New System.Drawing.Point(702, 29)
        Me.TXT_Tropos_Eisprakshs_Kwd.Name = "TXT_Tropos_Eisprakshs_Kwd"
        Me.TXT_Tropos_Eisprakshs_Kwd.Properties.Appearance.Options.UseTextOptions = True
        Me.TXT_Tropos_Eisprakshs_Kwd.Properties.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.TXT_Tropos_Eisprakshs_Kwd.Properties.ReadOnly = True
        Me.TXT_Tropos_Eisprakshs_Kwd.Size = New System.Drawing.Size(51, 20)
        Me.TXT_Tropos_Eisprakshs_Kwd.TabIndex = 18
        Me.TXT_Tropos_Eisprakshs_Kwd.TabStop = False
        '
        'TXT_Kathestws_FPA_Kwd
        '
        Me.TXT_Kathestws_FPA_Kwd.Location = New System.Drawing.Point(107, 133)
        Me.TXT_Kathestws_FPA_Kwd.Name = "TXT_Kathestws_FPA_Kwd"
        Me.TXT_Kathestws_FPA_Kwd.Properties.Appearance.Options.UseTextOptions = True
        Me.TXT_Kathestws_FPA_Kwd.Properties.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.TXT_Kathestws_FPA_Kwd.Properties.ReadOnly = True
        Me.TXT_Kathestws_FPA_Kwd.Size = New System.Drawing.Size(51, 20)
        Me.TXT_Kathestws_FPA_Kwd.TabIndex = 18
        Me.TXT_Kathestws_FPA_Kwd.TabStop = False
        '
        'TXT_Parastatiko_Kwd
        '
        Me.TXT_Parastatiko_Kwd.Location = New System.Drawing.Point(107, 107)
        Me.TXT_Parastatiko_Kwd.Name = "TXT_Parastatiko_Kwd"
        Me.TXT_Parastatiko_Kwd.Properties.Appearance.Options.UseTextOptions = True
        Me.TXT_Parastatiko_Kwd.Properties.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.TXT_Parastatiko_Kwd.Properties.ReadOnly = True
        Me.TXT_Parastatiko_Kwd.Size = New System.Drawing.Size(51, 20)
        Me.TXT_Parastatiko_Kwd.TabIndex = 18
        Me.TXT_Parastatiko_Kwd.TabStop = False
        '
        'TXT_Ypokatasthma_Kwd
        '
        Me.TXT_Ypokatasthma_Kwd.Location = New System.Drawing.Point(107, 81)
        Me.TXT_Ypokatasthma_Kwd.Name = "TXT_Ypokatasthma_Kwd"
        Me.TXT_Ypokatasthma_Kwd.Properties.Appearance.Options.UseTextOptions = True
        Me.TXT_Ypokatasthma_Kwd.Properties.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.TXT_Ypokatasthma_Kwd.Properties.ReadOnly = True
        Me.TXT_Ypokatasthma_Kwd.Size = New System.Drawing.Size(51, 20)
        Me.TXT_Ypokatasthma_Kwd.TabIndex = 18
        Me.TXT_Ypokatasthma_Kwd.TabStop = False
        '
        'TXT_Timokatalogos_Kwd
        '
        Me.TXT_Timokatalogos_Kwd.Location = New System.Drawing.Point(1301, 133)
        Me.TXT_Timokatalogos_Kwd.Name = "TXT_Timokatalogos_Kwd"
        Me.TXT_Timokatalogos_Kwd.Properties.Appearance.Options.UseTextOptions = True
        Me.TXT_Timokatalogos_Kwd.Properties.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.TXT_Timokatalogos_Kwd.Properties.ReadOnly = True
        Me.TXT_Timokatalogos_Kwd.Size = New System.Drawing.Size(51, 20)
        Me.TXT_Timokatalogos_Kwd.TabIndex = 18
        Me.TXT_Timokatalogos_Kwd.TabStop = False
        '
        'TXT_Apothikh_Kwd
        '
        Me.TXT_Apothikh_Kwd.Location = New System.Drawing.Point(1301, 107)
        Me.TXT_Apothikh_Kwd.Name = "TXT_Apothikh_Kwd"
        Me.TXT_Apothikh_Kwd.Properties.Appearance.Options.UseTextOptions = True
        Me.TXT_Apothikh_Kwd.Properties.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.TXT_Apothikh_Kwd.Properties.ReadOnly = True
        Me.TXT_Apothikh_Kwd.Size = New System.Drawing.Size(51, 20)
        Me.TXT_Apothikh_Kwd.TabIndex = 18
        Me.TXT_Apothikh_Kwd.TabStop = False
        '
        'TXT_Katasthma_Kwd
        '
        Me.TXT_Katasthma_Kwd.Location = New System.Drawing.Point(1301, 81)
        Me.TXT_Katasthma_Kwd.Name = "TXT_Katasthma_Kwd"
        Me.TXT_Katasthma_Kwd.Properties.Appearance.Options.UseTextOptions = True
        Me.TXT_Katasthma_Kwd.Properties.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.TXT_Katasthma_Kwd.Properties.ReadOnly = True
        Me.TXT_Katasthma_Kwd.Size = New System.Drawing.Size(51, 20)
        Me.TXT_Katasthma_Kwd.TabIndex = 18
        Me.TXT_Katasthma_Kwd.TabStop = False
        '
        'TXT_Oxhma_Kwd
        '
        Me.TXT_Oxhma_Kwd.Location = New System.Drawing.Point(702, 133)
        Me.TXT_Oxhma_Kwd.Name = "TXT_Oxhma_Kwd"
        Me.TXT_Oxhma_Kwd.Properties.Appearance.Options.UseTextOptions = True
        Me.TXT_Oxhma_Kwd.Properties.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.TXT_Oxhma_Kwd.Properties.ReadOnly = True
        Me.TXT_Oxhma_Kwd.Size = New System.Drawing.Size(51, 20)
        Me.TXT_Oxhma_Kwd.TabIndex = 18
        Me.TXT_Oxhma_Kwd.TabStop = False
        '
        'TXT_Pros_Kwd
        '
        Me.TXT_Pros_Kwd.Location = New System.Drawing.Point(1301, 55)
        Me.TXT_Pros_Kwd.Name = "TXT_Pros_Kwd"
        Me.TXT_Pros_Kwd.Properties.Appearance.Options.UseTextOptions = True
        Me.TXT_Pros_Kwd.Properties.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.TXT_Pros_Kwd.Properties.ReadOnly = True
        Me.TXT_Pros_Kwd.Size = New System.Drawing.Size(51, 20)
        Me.TXT_Pros_Kwd.TabIndex = 18
        Me.TXT_Pros_Kwd.TabStop = False
        '
        'TXT_Apo_Kwd
        '
        Me.TXT_Apo_Kwd.Location = New System.Drawing.Point(1301, 29)
        Me.TXT_Apo_Kwd.Name = "TXT_Apo_Kwd"
        Me.TXT_Apo_Kwd.Properties.Appearance.Options.UseTextOptions = True
        Me.TXT_Apo_Kwd.Properties.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.TXT_Apo_Kwd.Properties.ReadOnly = True
        Me.TXT_Apo_Kwd.Size = New System.Drawing.Size(51, 20)
        Me.TXT_Apo_Kwd.TabIndex = 18
        Me.TXT_Apo_Kwd.TabStop = False
        '
        'TXT_Pwlhths_Kwd
        '
        Me.TXT_Pwlhths_Kwd.Location = New System.Drawing.Point(702, 81)
        Me.TXT_Pwlhths_Kwd.Name = "TXT_Pwlhths_Kwd"
        Me.TXT_Pwlhths_Kwd.Properties.Appearance.Options.UseTextOptions = True
        Me.TXT_Pwlhths_Kwd.Properties.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.TXT_Pwlhths_Kwd.Properties.ReadOnly = True
        Me.TXT_Pwlhths_Kwd.Size = New System.Drawing.Size(51, 20)
        Me.TXT_Pwlhths_Kwd.TabIndex = 18
        Me.TXT_Pwlhths_Kwd.TabStop = False
        '
        'TXT_Skopos_Diakinhshs_Kwd
        '
        Me.TXT_Skopos_Diakinhshs_Kwd.Location = New System.Drawing.Point(702, 107)
        Me.TXT_Skopos_Diakinhshs_Kwd.Name = "TXT_Skopos_Diakinhshs_Kwd"
        Me.TXT_Skopos_Diakinhshs_Kwd.Properties.Appearance.Options.UseTextOptions = True
        Me.TXT_Skopos_Diakinhshs_Kwd.Properties.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.TXT_Skopos_Diakinhshs_Kwd.Properties.ReadOnly = True
        Me.TXT_Skopos_Diakinhshs_Kwd.Size = New System.Drawing.Size(51, 20)
        Me.TXT_Skopos_Diakinhshs_Kwd.TabIndex = 18
        Me.TXT_Skopos_Diakinhshs_Kwd.TabStop = False
        '
        'TXT_Pelaths_Kwd
        '
        Me.TXT_Pelaths_Kwd.Location = New System.Drawing.Point(107, 55)
        Me.TXT_Pelaths_Kwd.Name = "TXT_Pelaths_Kwd"
        Me.TXT_Pelaths_Kwd.Properties.Appearance.Options.UseTextOptions = True
        Me.TXT_Pelaths_Kwd.Properties.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.TXT_Pelaths_Kwd.Properties.ReadOnly = True
        Me.TXT_Pelaths_Kwd.Size = New System.Drawing.Size(51, 20)
        Me.TXT_Pelaths_Kwd.TabIndex = 18
        Me.TXT_Pelaths_Kwd.TabStop = False
        '
        'LabelControl27
        '
        Me.LabelControl27.Location = New System.Drawing.Point(602, 135)
        Me.LabelControl27.Name = "LabelControl27"
        Me.LabelControl27.Size = New System.Drawing.Size(37, 13)
        Me.LabelControl27.TabIndex = 19
        Me.LabelControl27.Text = "Όχημα:"
        '
        'LabelControl26
        '
        Me.LabelControl26.Location = New System.Drawing.Point(1199, 58)
        Me.LabelControl26.Name = "LabelControl26"
        Me.LabelControl26.Size = New System.Drawing.Size(28, 13)
        Me.LabelControl26.TabIndex = 19
        Me.LabelControl26.Text = "Προς:"
        '
        'LabelControl25
        '
        Me.LabelControl25.Location = New System.Drawing.Point(1199, 32)
        Me.LabelControl25.Name = "LabelControl25"
        Me.LabelControl25.Size = New System.Drawing.Size(23, 13)
        Me.LabelControl25.TabIndex = 19
        Me.LabelControl25.Text = "Από:"
        '
        'LabelControl24
        '
        Me.LabelControl24.Location = New System.Drawing.Point(602, 110)
        Me.LabelControl24.Name = "LabelControl24"
        Me.LabelControl24.Size = New System.Drawing.Size(94, 13)
        Me.LabelControl24.TabIndex = 19
        Me.LabelControl24.Text = "Σκοπός Διακίνησης:"
        '
        'LabelControl4
        '
        Me.LabelControl4.Location = New System.Drawing.Point(602, 32)
        Me.LabelControl4.Name = "LabelControl4"
        Me.LabelControl4.Size = New System.Drawing.Size(90, 13)
        Me.LabelControl4.TabIndex = 19
        Me.LabelControl4.Text = "Τρόπος Είσπραξης:"
        '
        'LabelControl8
        '
        Me.LabelControl8.Location = New System.Drawing.Point(5, 136)
        Me.LabelControl8.Name = "LabelControl8"
        Me.LabelControl8.Size = New System.Drawing.Size(76, 13)
        Me.LabelControl8.TabIndex = 19
        Me.LabelControl8.Text = "Καθεστώς ΦΠΑ:"
        '
        'LabelControl20
        '
        Me.LabelControl20.Location = New System.Drawing.Point(5, 110)
        Me.LabelControl20.Name = "LabelControl20"
        Me.LabelControl20.Size = New System.Drawing.Size(65, 13)
        Me.LabelControl20.TabIndex = 19
        Me.LabelControl20.Text = "Παραστατικό:"
        '
        'LabelControl3
        '
        Me.LabelControl3.Location = New System.Drawing.Point(5, 84)
        Me.LabelControl3.Name = "LabelControl3"
        Me.LabelControl3.Size = New System.Drawing.Size(74, 13)
        Me.LabelControl3.TabIndex = 19
        Me.LabelControl3.Text = "Υποκατάστημα:"
        '
        'LabelControl2
        '
        Me.LabelControl2.Location = New System.Drawing.Point(5, 60)
        Me.LabelControl2.Name = "LabelControl2"
        Me.LabelControl2.Size = New System.Drawing.Size(44, 13)
        Me.LabelControl2.TabIndex = 19
        Me.LabelControl2.Text = "Πελάτης:"
        '
        'Memo_Shmeiwseis
        '
        Me.Memo_Shmeiwseis.Location = New System.Drawing.Point(607, 52)
        Me.Memo_Shmeiwseis.Name = "Memo_Shmeiwseis"
        Me.Memo_Shmeiwseis.Properties.MaxLength = 2000
        Me.Memo_Shmeiwseis.Size = New System.Drawing.Size(590, 80)
        Me.Memo_Shmeiwseis.TabIndex = 2
        '
        'LabelControl9
        '
        Me.LabelControl9.Location = New System.Drawing.Point(850, 147)
        Me.LabelControl9.Name = "LabelControl9"
        Me.LabelControl9.Size = New System.Drawing.Size(34, 13)
        Me.LabelControl9.TabIndex = 19
        Me.LabelControl9.Text = "Φ.Π.Α:"
        '
        'Group_OK_Cancel
        '
        Me.Group_OK_Cancel.Controls.Add(Me.BTN_Cancel)
        Me.Group_OK_Cancel.Controls.Add(Me.BTN_OK)
        Me.Group_OK_Cancel.Location = New System.Drawing.Point(6, 871)
        Me.Group_OK_Cancel.Name = "Group_OK_Cancel"
        Me.Group_OK_Cancel.ShowCaption = False
        Me.Group_OK_Cancel.Size = New System.Drawing.Size(1804, 34)
        Me.Group_OK_Cancel.TabIndex = 5
        Me.Group_OK_Cancel.Text = "GroupControl1"
        Me.Group_OK_Cancel.ToolTipController = Me.DefaultToolTipController1.DefaultController
        '
        'BTN_Cancel
        '
        Me.BTN_Cancel.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.BTN_Cancel.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.BTN_Cancel.ImageOptions.Image = CType(resources.GetObject("BTN_Cancel.ImageOptions.Image"), System.Drawing.Image)
        Me.BTN_Cancel.Location = New System.Drawing.Point(1654, 5)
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
        'LabelControl10
        '
        Me.LabelControl10.Location = New System.Drawing.Point(1113, 68)
        Me.LabelControl10.Name = "LabelControl10"
        Me.LabelControl10.Size = New System.Drawing.Size(49, 13)
        Me.LabelControl10.TabIndex = 19
        Me.LabelControl10.Text = "Έκπτωση:"
        '
        'LabelControl11
        '
        Me.LabelControl11.Location = New System.Drawing.Point(1113, 94)
        Me.LabelControl11.Name = "LabelControl11"
        Me.LabelControl11.Size = New System.Drawing.Size(89, 13)
        Me.LabelControl11.TabIndex = 19
        Me.LabelControl11.Text = "Επιδότηση ΕΟΠΥΥ:"
        '
        'LabelControl12
        '
        Me.LabelControl12.Appearance.Options.UseTextOptions = True
        Me.LabelControl12.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.LabelControl12.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.Vertical
        Me.LabelControl12.Location = New System.Drawing.Point(1208, 30)
        Me.LabelControl12.Name = "LabelControl12"
        Me.LabelControl12.Size = New System.Drawing.Size(115, 13)
        Me.LabelControl12.TabIndex = 19
        Me.LabelControl12.Text = "Ποσοστό"
        '
        'LabelControl22
        '
        Me.LabelControl22.Location = New System.Drawing.Point(6, 147)
        Me.LabelControl22.Name = "LabelControl22"
        Me.LabelControl22.Size = New System.Drawing.Size(56, 13)
        Me.LabelControl22.TabIndex = 19
        Me.LabelControl22.Text = "Περιγραφή:"
        '
        'LabelControl21
        '
        Me.LabelControl21.Location = New System.Drawing.Point(6, 69)
        Me.LabelControl21.Name = "LabelControl21"
        Me.LabelControl21.Size = New System.Drawing.Size(43, 13)
        Me.LabelControl21.TabIndex = 19
        Me.LabelControl21.Text = "Κωδικός:"
        '
        'LabelControl19
        '
        Me.LabelControl19.Location = New System.Drawing.Point(430, 95)
        Me.LabelControl19.Name = "LabelControl19"
        Me.LabelControl19.Size = New System.Drawing.Size(70, 13)
        Me.LabelControl19.TabIndex = 19
        Me.LabelControl19.Text = "Serial Number:"
        '
        'LabelControl6
        '
        Me.LabelControl6.Appearance.Options.UseTextOptions = True
        Me.LabelControl6.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.LabelControl6.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.Vertical
        Me.LabelControl6.Location = New System.Drawing.Point(1349, 30)
        Me.LabelControl6.Name = "LabelControl6"
        Me.LabelControl6.Size = New System.Drawing.Size(115, 13)
        Me.LabelControl6.TabIndex = 19
        Me.LabelControl6.Text = "Ποσό"
        '
        'TXT_Eidos_Perigrafh
        '
        Me.TXT_Eidos_Perigrafh.Location = New System.Drawing.Point(107, 144)
        Me.TXT_Eidos_Perigrafh.Name = "TXT_Eidos_Perigrafh"
        Me.TXT_Eidos_Perigrafh.Properties.Appearance.Options.UseTextOptions = True
        Me.TXT_Eidos_Perigrafh.Properties.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Near
        Me.TXT_Eidos_Perigrafh.Properties.MaxLength = 100
        Me.TXT_Eidos_Perigrafh.Properties.ReadOnly = True
        Me.TXT_Eidos_Perigrafh.Size = New System.Drawing.Size(293, 20)
        Me.TXT_Eidos_Perigrafh.TabIndex = 2
        Me.TXT_Eidos_Perigrafh.TabStop = False
        '
        'TXT_Eidos_Serial_Number
        '
        Me.TXT_Eidos_Serial_Number.Location = New System.Drawing.Point(593, 92)
        Me.TXT_Eidos_Serial_Number.Name = "TXT_Eidos_Serial_Number"
        Me.TXT_Eidos_Serial_Number.Properties.Appearance.Options.UseTextOptions = True
        Me.TXT_Eidos_Serial_Number.Properties.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Near
        Me.TXT_Eidos_Serial_Number.Properties.MaxLength = 100
        Me.TXT_Eidos_Serial_Number.Properties.ReadOnly = True
        Me.TXT_Eidos_Serial_Number.Size = New System.Drawing.Size(211, 20)
        Me.TXT_Eidos_Serial_Number.TabIndex = 2
        Me.TXT_Eidos_Serial_Number.TabStop = False
        '
        'LabelControl13
        '
        Me.LabelControl13.Location = New System.Drawing.Point(430, 30)
        Me.LabelControl13.Name = "LabelControl13"
        Me.LabelControl13.Size = New System.Drawing.Size(56, 13)
        Me.LabelControl13.TabIndex = 19
        Me.LabelControl13.Text = "Αναζήτηση:"
        '
        'TXT_Search
        '
        Me.TXT_Search.Location = New System.Drawing.Point(536, 29)
        Me.TXT_Search.Name = "TXT_Search"
        Me.TXT_Search.Properties.Appearance.Options.UseTextOptions = True
        Me.TXT_Search.Properties.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Near
        Me.TXT_Search.Properties.MaxLength = 100
        Me.TXT_Search.Size = New System.Drawing.Size(235, 20)
        Me.TXT_Search.TabIndex = 1
        '
        'GroupControl3
        '
        Me.GroupControl3.AppearanceCaption.BorderColor = DevExpress.LookAndFeel.DXSkinColors.FillColors.Primary
        Me.GroupControl3.AppearanceCaption.Options.UseBorderColor = True
        Me.GroupControl3.Controls.Add(Me.CHK_Eidos_Apothikh)
        Me.GroupControl3.Controls.Add(Me.BTN_On_Row_Edit)
        Me.GroupControl3.Controls.Add(Me.BTN_Arxikopoihsh)
        Me.GroupControl3.Controls.Add(Me.BTN_Anazhthsh)
        Me.GroupControl3.Controls.Add(Me.Label7)
        Me.GroupControl3.Controls.Add(Me.Label3)
        Me.GroupControl3.Controls.Add(Me.Label2)
        Me.GroupControl3.Controls.Add(Me.Label1)
        Me.GroupControl3.Controls.Add(Me.BTN_Add_To_List)
        Me.GroupControl3.Controls.Add(Me.CHK_Ekp1_Euro_Percent)
        Me.GroupControl3.Controls.Add(Me.SPIN_Ekp1_Poso)
        Me.GroupControl3.Controls.Add(Me.CHK_Anhlikos)
        Me.GroupControl3.Controls.Add(Me.CHK_Enhlhkas)
        Me.GroupControl3.Controls.Add(Me.SPIN_Apot)
        Me.GroupControl3.Controls.Add(Me.SPIN_Ekp2_Pososto)
        Me.GroupControl3.Controls.Add(Me.SPIN_Epipleon_Aksia)
        Me.GroupControl3.Controls.Add(Me.SPIN_Ekp2_Poso)
        Me.GroupControl3.Controls.Add(Me.LAB_Eidos_Energo_Gia_Pwlhseis)
        Me.GroupControl3.Controls.Add(Me.TXT_Eidos_Kwd_Ergostasiou)
        Me.GroupControl3.Controls.Add(Me.LabelControl43)
        Me.GroupControl3.Controls.Add(Me.LAB_Eidos_Energo_SN)
        Me.GroupControl3.Controls.Add(Me.LAB_Eidos_Diathesimh_Posothta)
        Me.GroupControl3.Controls.Add(Me.SPIN_Ekp1_Pososto)
        Me.GroupControl3.Controls.Add(Me.SPIN_Meriko_Synolo)
        Me.GroupControl3.Controls.Add(Me.SPIN_Meriko_Synolo_FPA)
        Me.GroupControl3.Controls.Add(Me.SPIN_Meriko_Synolo_Kathara)
        Me.GroupControl3.Controls.Add(Me.SPIN_Eidos_Diathesimh_Posothta)
        Me.GroupControl3.Controls.Add(Me.SPIN_Eidos_Posothta)
        Me.GroupControl3.Controls.Add(Me.LUE_Eidos_Apothikh)
        Me.GroupControl3.Controls.Add(Me.Spin_Eidos_Synolo)
        Me.GroupControl3.Controls.Add(Me.Spin_Eidos_Timh_Apoth_A)
        Me.GroupControl3.Controls.Add(Me.Spin_Eidos_Timh_Apoth)
        Me.GroupControl3.Controls.Add(Me.SPIN_Eidos_Timh)
        Me.GroupControl3.Controls.Add(Me.SPIN_Eidos_FPA_A)
        Me.GroupControl3.Controls.Add(Me.SPIN_Eidos_FPA)
        Me.GroupControl3.Controls.Add(Me.LabelControl13)
        Me.GroupControl3.Controls.Add(Me.TXT_Search)
        Me.GroupControl3.Controls.Add(Me.LabelControl35)
        Me.GroupControl3.Controls.Add(Me.LabelControl34)
        Me.GroupControl3.Controls.Add(Me.LabelControl28)
        Me.GroupControl3.Controls.Add(Me.LabelControl14)
        Me.GroupControl3.Controls.Add(Me.LabelControl68)
        Me.GroupControl3.Controls.Add(Me.LabelControl7)
        Me.GroupControl3.Controls.Add(Me.LAB_Eidos_Kwdikos_FPA_A)
        Me.GroupControl3.Controls.Add(Me.LabelControl9)
        Me.GroupControl3.Controls.Add(Me.LabelControl36)
        Me.GroupControl3.Controls.Add(Me.LabelControl37)
        Me.GroupControl3.Controls.Add(Me.LabelControl23)
        Me.GroupControl3.Controls.Add(Me.LabelControl42)
        Me.GroupControl3.Controls.Add(Me.LabelControl38)
        Me.GroupControl3.Controls.Add(Me.LabelControl39)
        Me.GroupControl3.Controls.Add(Me.LabelControl22)
        Me.GroupControl3.Controls.Add(Me.TXT_Eidos_Serial_Number_MK)
        Me.GroupControl3.Controls.Add(Me.TXT_Eidos_Barcode_EOPYY)
        Me.GroupControl3.Controls.Add(Me.TXT_Eidos_Serial_Number)
        Me.GroupControl3.Controls.Add(Me.LabelControl40)
        Me.GroupControl3.Controls.Add(Me.LabelControl32)
        Me.GroupControl3.Controls.Add(Me.LabelControl6)
        Me.GroupControl3.Controls.Add(Me.LabelControl11)
        Me.GroupControl3.Controls.Add(Me.LabelControl41)
        Me.GroupControl3.Controls.Add(Me.LabelControl12)
        Me.GroupControl3.Controls.Add(Me.LabelControl10)
        Me.GroupControl3.Controls.Add(Me.LabelControl5)
        Me.GroupControl3.Controls.Add(Me.LabelControl69)
        Me.GroupControl3.Controls.Add(Me.LabelControl21)
        Me.GroupControl3.Controls.Add(Me.TXT_Eidos_Apothikh_Kwd)
        Me.GroupControl3.Controls.Add(Me.TXT_Eidos_MK)
        Me.GroupControl3.Controls.Add(Me.TXT_Eidos_Kwdikos)
        Me.GroupControl3.Controls.Add(Me.TXT_Eidos_Barcode)
        Me.GroupControl3.Controls.Add(Me.TXT_Info_Epidot_FPA_Disabled)
        Me.GroupControl3.Controls.Add(Me.TXT_Info_Epidot)
        Me.GroupControl3.Controls.Add(Me.TXT_Eidos_Kwdikos_FPA_A)
        Me.GroupControl3.Controls.Add(Me.TXT_Eidos_Kwdikos_FPA)
        Me.GroupControl3.Controls.Add(Me.TXT_Eidos_Ypoomada_Kwd)
        Me.GroupControl3.Controls.Add(Me.TXT_On_Row_Edit)
        Me.GroupControl3.Controls.Add(Me.TXT_Eidos_Ypoomada)
        Me.GroupControl3.Controls.Add(Me.TXT_Eidos_Perigrafh_2)
        Me.GroupControl3.Controls.Add(Me.TXT_Eidos_Perigrafh)
        Me.GroupControl3.Controls.Add(Me.LabelControl19)
        Me.GroupControl3.Location = New System.Drawing.Point(6, 171)
        Me.GroupControl3.Name = "GroupControl3"
        Me.GroupControl3.Size = New System.Drawing.Size(1804, 199)
        Me.GroupControl3.TabIndex = 2
        Me.GroupControl3.Text = "Προσθήκη Ειδών"
        Me.GroupControl3.ToolTipController = Me.DefaultToolTipController1.DefaultController
        '
        'CHK_Eidos_Apothikh
        '
        Me.CHK_Eidos_Apothikh.Location = New System.Drawing.Point(384, 29)
        Me.CHK_Eidos_Apothikh.Name = "CHK_Eidos_Apothikh"
        Me.CHK_Eidos_Apothikh.Properties.Caption = ""
        Me.CHK_Eidos_Apothikh.Size = New System.Drawing.Size(16, 20)
        Me.CHK_Eidos_Apothikh.TabIndex = 1005
        '
        'BTN_On_Row_Edit
        '
        Me.BTN_On_Row_Edit.ImageOptions.Image = CType(resources.GetObject("BTN_On_Row_Edit.ImageOptions.Image"), System.Drawing.Image)
        Me.BTN_On_Row_Edit.ImageOptions.Location = DevExpress.XtraEditors.ImageLocation.MiddleRight
        Me.BTN_On_Row_Edit.Location = New System.Drawing.Point(1242, 118)
        Me.BTN_On_Row_Edit.Name = "BTN_On_Row_Edit"
        Me.BTN_On_Row_Edit.PaintStyle = DevExpress.XtraEditors.Controls.PaintStyles.Light
        Me.BTN_On_Row_Edit.Size = New System.Drawing.Size(16, 16)
        ToolTipTitleItem1.ImageOptions.Image = CType(resources.GetObject("resource.Image14"), System.Drawing.Image)
        ToolTipTitleItem1.Text = "Info"
        ToolTipItem1.Text = resources.GetString("ToolTipItem15.Text")
        SuperToolTip1.Items.Add(ToolTipTitleItem1)
        SuperToolTip1.Items.Add(ToolTipSeparatorItem1)
        SuperToolTip1.Items.Add(ToolTipItem1)
        SuperToolTip1.MaxWidth = 500
        Me.BTN_On_Row_Edit.SuperTip = SuperToolTip1
        Me.BTN_On_Row_Edit.TabIndex = 1004
        Me.BTN_On_Row_Edit.TabStop = False
        Me.BTN_On_Row_Edit.Visible = False
        '
        'BTN_Arxikopoihsh
        '
        Me.BTN_Arxikopoihsh.ImageOptions.Image = CType(resources.GetObject("BTN_Arxikopoihsh.ImageOptions.Image"), System.Drawing.Image)
        Me.BTN_Arxikopoihsh.ImageOptions.Location = DevExpress.XtraEditors.ImageLocation.MiddleRight
        Me.BTN_Arxikopoihsh.Location = New System.Drawing.Point(806, 26)
        Me.BTN_Arxikopoihsh.Name = "BTN_Arxikopoihsh"
        Me.BTN_Arxikopoihsh.PaintStyle = DevExpress.XtraEditors.Controls.PaintStyles.Light
        Me.BTN_Arxikopoihsh.Size = New System.Drawing.Size(23, 23)
        ToolTipTitleItem2.ImageOptions.Image = CType(resources.GetObject("resource.Image15"), System.Drawing.Image)
        ToolTipTitleItem2.Text = "Info"
        ToolTipItem2.Text = "<color=Red>Αρχικοποίηση Πεδίων.</color>" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "<color=Teal>" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "- Κα" & _
    "θαρίζει όλα τα πεδία από ότι δεδομένα έχουν από προηγούμενη αναζήτηση είδους." & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "</colo" & _
    "r>" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10)
        SuperToolTip2.Items.Add(ToolTipTitleItem2)
        SuperToolTip2.Items.Add(ToolTipSeparatorItem2)
        SuperToolTip2.Items.Add(ToolTipItem2)
        SuperToolTip2.MaxWidth = 500
        Me.BTN_Arxikopoihsh.SuperTip = SuperToolTip2
        Me.BTN_Arxikopoihsh.TabIndex = 1004
        '
        'BTN_Anazhthsh
        '
        Me.BTN_Anazhthsh.ImageOptions.Image = CType(resources.GetObject("BTN_Anazhthsh.ImageOptions.Image"), System.Drawing.Image)
        Me.BTN_Anazhthsh.ImageOptions.Location = DevExpress.XtraEditors.ImageLocation.MiddleRight
        Me.BTN_Anazhthsh.Location = New System.Drawing.Point(777, 27)
        Me.BTN_Anazhthsh.Name = "BTN_Anazhthsh"
        Me.BTN_Anazhthsh.PaintStyle = DevExpress.XtraEditors.Controls.PaintStyles.Light
        Me.BTN_Anazhthsh.Size = New System.Drawing.Size(23, 23)
        ToolTipTitleItem3.ImageOptions.Image = CType(resources.GetObject("resource.Image16"), System.Drawing.Image)
        ToolTipTitleItem3.Text = "Info"
        ToolTipItem3.Text = resources.GetString("ToolTipItem17.Text")
        SuperToolTip3.Items.Add(ToolTipTitleItem3)
        SuperToolTip3.Items.Add(ToolTipSeparatorItem3)
        SuperToolTip3.Items.Add(ToolTipItem3)
        SuperToolTip3.MaxWidth = 500
        Me.BTN_Anazhthsh.SuperTip = SuperToolTip3
        Me.BTN_Anazhthsh.TabIndex = 1004
        Me.BTN_Anazhthsh.TabStop = False
        '
        'BTN_Add_To_List
        '
        Me.BTN_Add_To_List.Enabled = False
        Me.BTN_Add_To_List.ImageOptions.Image = CType(resources.GetObject("BTN_Add_To_List.ImageOptions.Image"), System.Drawing.Image)
        Me.BTN_Add_To_List.Location = New System.Drawing.Point(1634, 144)
        Me.BTN_Add_To_List.Name = "BTN_Add_To_List"
        Me.BTN_Add_To_List.Size = New System.Drawing.Size(161, 46)
    End Sub

End Class
