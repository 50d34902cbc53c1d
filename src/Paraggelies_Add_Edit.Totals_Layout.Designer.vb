Partial Class Paraggelies_Add_Edit
    Inherits DevExpress.XtraEditors.XtraForm

    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponentPart5()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Paraggelies_Add_Edit))
        SPIN_Teliko_Synolo_FPA_A.Properties.EditFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        SPIN_Teliko_Synolo_FPA_A.Properties.MaskSettings.Set("hideInsignificantZeros", False)
        SPIN_Teliko_Synolo_FPA_A.Properties.MaskSettings.Set("autoHideDecimalSeparator", False)
        SPIN_Teliko_Synolo_FPA_A.Properties.MaskSettings.Set("mask", "c2")
        SPIN_Teliko_Synolo_FPA_A.Properties.ReadOnly = True
        SPIN_Teliko_Synolo_FPA_A.Properties.UseMaskAsDisplayFormat = True
        SPIN_Teliko_Synolo_FPA_A.Size = New System.Drawing.Size(100, 20)
        SPIN_Teliko_Synolo_FPA_A.TabIndex = 20
        SPIN_Teliko_Synolo_A.EditValue = New Decimal(New Integer() {0, 0, 0, 0})
        SPIN_Teliko_Synolo_A.Location = New System.Drawing.Point(1267, 105)
        SPIN_Teliko_Synolo_A.Name = "SPIN_Teliko_Synolo_A"
        SPIN_Teliko_Synolo_A.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        SPIN_Teliko_Synolo_A.Properties.EditFormat.FormatString = "c2"
        SPIN_Teliko_Synolo_A.Properties.EditFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        SPIN_Teliko_Synolo_A.Properties.MaskSettings.Set("autoHideDecimalSeparator", False)
        SPIN_Teliko_Synolo_A.Properties.MaskSettings.Set("hideInsignificantZeros", False)
        SPIN_Teliko_Synolo_A.Properties.MaskSettings.Set("mask", "c2")
        SPIN_Teliko_Synolo_A.Properties.ReadOnly = True
        SPIN_Teliko_Synolo_A.Properties.UseMaskAsDisplayFormat = True
        SPIN_Teliko_Synolo_A.Size = New System.Drawing.Size(100, 20)
        SPIN_Teliko_Synolo_A.TabIndex = 20
        LabelControl61.Location = New System.Drawing.Point(1392, 56)
        LabelControl61.Name = "LabelControl61"
        LabelControl61.Size = New System.Drawing.Size(71, 13)
        LabelControl61.TabIndex = 19
        LabelControl61.Text = "Έκπτωση (%):"
        LabelControl62.Location = New System.Drawing.Point(1392, 82)
        LabelControl62.Name = "LabelControl62"
        LabelControl62.Size = New System.Drawing.Size(66, 13)
        LabelControl62.TabIndex = 19
        LabelControl62.Text = "Έκπτωση (€):"
        LabelControl67.Location = New System.Drawing.Point(1221, 56)
        LabelControl67.Name = "LabelControl67"
        LabelControl67.Size = New System.Drawing.Size(40, 13)
        LabelControl67.TabIndex = 19
        LabelControl67.Text = "Καθαρό:"
        LabelControl66.Location = New System.Drawing.Point(1221, 82)
        LabelControl66.Name = "LabelControl66"
        LabelControl66.Size = New System.Drawing.Size(26, 13)
        LabelControl66.TabIndex = 19
        LabelControl66.Text = "ΦΠΑ:"
        LabelControl57.Location = New System.Drawing.Point(1613, 56)
        LabelControl57.Name = "LabelControl57"
        LabelControl57.Size = New System.Drawing.Size(40, 13)
        LabelControl57.TabIndex = 19
        LabelControl57.Text = "Καθαρό:"
        LabelControl65.Location = New System.Drawing.Point(1221, 108)
        LabelControl65.Name = "LabelControl65"
        LabelControl65.Size = New System.Drawing.Size(40, 13)
        LabelControl65.TabIndex = 19
        LabelControl65.Text = "Σύνολο:"
        LabelControl58.Location = New System.Drawing.Point(1613, 82)
        LabelControl58.Name = "LabelControl58"
        LabelControl58.Size = New System.Drawing.Size(26, 13)
        LabelControl58.TabIndex = 19
        LabelControl58.Text = "ΦΠΑ:"
        LabelControl59.Location = New System.Drawing.Point(1613, 108)
        LabelControl59.Name = "LabelControl59"
        LabelControl59.Size = New System.Drawing.Size(40, 13)
        LabelControl59.TabIndex = 19
        LabelControl59.Text = "Σύνολο:"
        LabelControl60.Appearance.Options.UseTextOptions = True
        LabelControl60.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        LabelControl60.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.None
        LabelControl60.Location = New System.Drawing.Point(1609, 30)
        LabelControl60.Name = "LabelControl60"
        LabelControl60.Size = New System.Drawing.Size(155, 13)
        LabelControl60.TabIndex = 19
        LabelControl60.Text = "Σύνολο Παραγγελίας"
        LabelControl18.Appearance.Options.UseTextOptions = True
        LabelControl18.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        LabelControl18.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.None
        LabelControl18.Location = New System.Drawing.Point(1388, 30)
        LabelControl18.Name = "LabelControl18"
        LabelControl18.Size = New System.Drawing.Size(204, 13)
        LabelControl18.TabIndex = 19
        LabelControl18.Text = "Έκπτωση Παραγγελίας"
        LabelControl64.Appearance.Options.UseTextOptions = True
        LabelControl64.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        LabelControl64.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.None
        LabelControl64.Location = New System.Drawing.Point(6, 30)
        LabelControl64.Name = "LabelControl64"
        LabelControl64.Size = New System.Drawing.Size(590, 13)
        LabelControl64.TabIndex = 19
        LabelControl64.Text = "Παρατηρήσεις Παραγγελίας"
        LabelControl63.Appearance.Options.UseTextOptions = True
        LabelControl63.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        LabelControl63.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.None
        LabelControl63.Location = New System.Drawing.Point(607, 30)
        LabelControl63.Name = "LabelControl63"
        LabelControl63.Size = New System.Drawing.Size(590, 13)
        LabelControl63.TabIndex = 19
        LabelControl63.Text = "Σημειώσεις Παραγγελίας"
        LabelControl17.Appearance.Options.UseTextOptions = True
        LabelControl17.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        LabelControl17.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.None
        LabelControl17.Location = New System.Drawing.Point(1221, 30)
        LabelControl17.Name = "LabelControl17"
        LabelControl17.Size = New System.Drawing.Size(146, 13)
        LabelControl17.TabIndex = 19
        LabelControl17.Text = "Σύνολο Ειδών"
        DefaultToolTipController1.SetAllowHtmlText(Me, DevExpress.Utils.DefaultBoolean.[Default])
        AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        ClientSize = New System.Drawing.Size(1817, 911)
        Controls.Add(GroupControl4)
        Controls.Add(GroupControl2)
        Controls.Add(GroupControl3)
        Controls.Add(Group_OK_Cancel)
        Controls.Add(GroupControl1)
        FormBorderStyle = System.Windows.Forms.FormBorderStyle.Fixed3D
        IconOptions.Image = CType(resources.GetObject("Paraggelies_Add_Edit.IconOptions.Image"), System.Drawing.Image)
        IconOptions.LargeImage = CType(resources.GetObject("Paraggelies_Add_Edit.IconOptions.LargeImage"), System.Drawing.Image)
        MaximizeBox = False
        MinimizeBox = False
        Name = "Paraggelies_Add_Edit"
        StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Text = "Προσθήκη Παραγγελίας"
        CType(GroupControl1, System.ComponentModel.ISupportInitialize).EndInit()
        GroupControl1.ResumeLayout(False)
        GroupControl1.PerformLayout()
        CType(LUE_Timokatalogos.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(CHK_Times_Me_FPA.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(LUE_Katastash.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(LUE_Tropos_Eisprakshs.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(LUE_Kathestws_FPA.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(LUE_Parastatiko.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(LUE_Ypokatasthma.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(LUE_Pros.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(LUE_Apo.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(LUE_Pwlhths.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(LUE_Skopos_Diakinhshs.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(LUE_Apothikh.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(TXT_Kwdikos.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(LUE_Katasthma.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(LUE_Oxhma.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(LUE_Pelaths.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(TXT_Katastash_Kwd.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(TXT_Tropos_Eisprakshs_Kwd.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(TXT_Kathestws_FPA_Kwd.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(TXT_Parastatiko_Kwd.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(TXT_Ypokatasthma_Kwd.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(TXT_Timokatalogos_Kwd.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(TXT_Apothikh_Kwd.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(TXT_Katasthma_Kwd.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(TXT_Oxhma_Kwd.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(TXT_Pros_Kwd.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(TXT_Apo_Kwd.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(TXT_Pwlhths_Kwd.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(TXT_Skopos_Diakinhshs_Kwd.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(TXT_Pelaths_Kwd.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Memo_Shmeiwseis.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Group_OK_Cancel, System.ComponentModel.ISupportInitialize).EndInit()
        Group_OK_Cancel.ResumeLayout(False)
        CType(TXT_Eidos_Perigrafh.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(TXT_Eidos_Serial_Number.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(TXT_Search.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(GroupControl3, System.ComponentModel.ISupportInitialize).EndInit()
        GroupControl3.ResumeLayout(False)
        GroupControl3.PerformLayout()
        CType(CHK_Eidos_Apothikh.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(SPIN_Ekp1_Poso.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(SPIN_Apot.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(SPIN_Ekp2_Pososto.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(SPIN_Epipleon_Aksia.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(SPIN_Ekp2_Poso.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(TXT_Eidos_Kwd_Ergostasiou.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(SPIN_Ekp1_Pososto.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(SPIN_Meriko_Synolo.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(SPIN_Meriko_Synolo_FPA.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(SPIN_Meriko_Synolo_Kathara.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(SPIN_Eidos_Diathesimh_Posothta.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(SPIN_Eidos_Posothta.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(LUE_Eidos_Apothikh.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Spin_Eidos_Synolo.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Spin_Eidos_Timh_Apoth_A.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Spin_Eidos_Timh_Apoth.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(SPIN_Eidos_Timh.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(SPIN_Eidos_FPA_A.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(SPIN_Eidos_FPA.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(TXT_Eidos_Serial_Number_MK.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(TXT_Eidos_Barcode_EOPYY.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(TXT_Eidos_Apothikh_Kwd.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(TXT_Eidos_MK.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(TXT_Eidos_Kwdikos.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(TXT_Eidos_Barcode.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(TXT_Info_Epidot_FPA_Disabled.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(TXT_Info_Epidot.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(TXT_Eidos_Kwdikos_FPA_A.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(TXT_Eidos_Kwdikos_FPA.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(TXT_Eidos_Ypoomada_Kwd.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(TXT_On_Row_Edit.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(TXT_Eidos_Ypoomada.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(TXT_Eidos_Perigrafh_2.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Grid_List, System.ComponentModel.ISupportInitialize).EndInit()
        CType(GV_List, System.ComponentModel.ISupportInitialize).EndInit()
        CType(GroupControl2, System.ComponentModel.ISupportInitialize).EndInit()
        GroupControl2.ResumeLayout(False)
        CType(Memo_Parathrhseis.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(SPIN_Teliko_Synolo_Kathara.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(SPIN_Teliko_Synolo_FPA.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(SPIN_Teliko_Synolo.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(SPIN_Ekptwsh_Synoloy_Pososto.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(SPIN_Ekptwsh_Synoloy_Poso.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(GroupControl4, System.ComponentModel.ISupportInitialize).EndInit()
        GroupControl4.ResumeLayout(False)
        GroupControl4.PerformLayout()
        CType(SPIN_Teliko_Synolo_Kathara_A.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(SPIN_Teliko_Synolo_FPA_A.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(SPIN_Teliko_Synolo_A.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        ResumeLayout(False)
    End Sub
End Class
