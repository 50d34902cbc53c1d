Partial Class Agores_Pwlhseis
    Inherits DevExpress.XtraEditors.XtraForm

    Friend WithEvents RepositoryItemDateEdit7 As DevExpress.XtraEditors.Repository.RepositoryItemDateEdit
    Friend WithEvents CHK_Visible_MK_Eidous As DevExpress.XtraBars.BarCheckItem
    Friend WithEvents CHK_Visible_Hm_Kataxwrhshs_Eidous As DevExpress.XtraBars.BarCheckItem
    Friend WithEvents CHK_Visible_Kwdikos_Eidous As DevExpress.XtraBars.BarCheckItem
    Friend WithEvents CHK_Visible_Perigrafh_Eidous As DevExpress.XtraBars.BarCheckItem
    Friend WithEvents CHK_Visible_Deyterh_Perigrafh_Eidous As DevExpress.XtraBars.BarCheckItem
    Friend WithEvents CHK_Visible_Barcode_Eidous As DevExpress.XtraBars.BarCheckItem
    Friend WithEvents CHK_Visible_Antistoixia_Eidous As DevExpress.XtraBars.BarCheckItem
    Friend WithEvents CHK_Visible_Typos_Eidous As DevExpress.XtraBars.BarCheckItem
    Friend WithEvents CHK_Visible_Kataskeyasths_Eidous As DevExpress.XtraBars.BarCheckItem
    Friend WithEvents CHK_Visible_Omada_Eidous As DevExpress.XtraBars.BarCheckItem
    Friend WithEvents CHK_Visible_Ypoomada_Eidous As DevExpress.XtraBars.BarCheckItem
    Friend WithEvents CHK_Visible_FPA_Eidous As DevExpress.XtraBars.BarCheckItem
    Friend WithEvents RibbonPageGroup4 As DevExpress.XtraBars.Ribbon.RibbonPageGroup
    Friend WithEvents CHK_Visible_Timh_Kostous_Eidous As DevExpress.XtraBars.BarCheckItem
    Friend WithEvents CHK_Visible_Timh_Agoras_Eidous As DevExpress.XtraBars.BarCheckItem
    Friend WithEvents CHK_Visible_Timh_Yperxondrikhs_Eidous As DevExpress.XtraBars.BarCheckItem
    Friend WithEvents CHK_Visible_Timh_Xondrikhs_Eidous As DevExpress.XtraBars.BarCheckItem
    Friend WithEvents CHK_Visible_Timh_Lianikhs_Eidous As DevExpress.XtraBars.BarCheckItem
    Friend WithEvents RibbonPageGroup8 As DevExpress.XtraBars.Ribbon.RibbonPageGroup
    Friend WithEvents RepositoryItemRadioGroup1 As DevExpress.XtraEditors.Repository.RepositoryItemRadioGroup
    Friend WithEvents RepositoryItemRadioGroup2 As DevExpress.XtraEditors.Repository.RepositoryItemRadioGroup
    Friend WithEvents RepositoryItemRadioGroup3 As DevExpress.XtraEditors.Repository.RepositoryItemRadioGroup
    Friend WithEvents COMBO_Grouping_Fields As DevExpress.XtraBars.BarEditItem
    Friend WithEvents RepositoryItemComboBox1 As DevExpress.XtraEditors.Repository.RepositoryItemComboBox
    Friend WithEvents RibbonPageGroup9 As DevExpress.XtraBars.Ribbon.RibbonPageGroup
    Friend WithEvents CHK_Enable_Grouping_Fields As DevExpress.XtraBars.BarCheckItem
    Friend WithEvents CHK_Enable_Grouping_Periods As DevExpress.XtraBars.BarCheckItem
    Friend WithEvents COMBO_Grouping_Periods As DevExpress.XtraBars.BarEditItem
    Friend WithEvents RepositoryItemComboBox2 As DevExpress.XtraEditors.Repository.RepositoryItemComboBox
    Friend WithEvents RibbonPageGroup10 As DevExpress.XtraBars.Ribbon.RibbonPageGroup
    Friend WithEvents RibbonPageGroup11 As DevExpress.XtraBars.Ribbon.RibbonPageGroup
    Friend WithEvents CHK_Visible_SN As DevExpress.XtraBars.BarCheckItem
    Friend WithEvents CHK_Visible_Partides As DevExpress.XtraBars.BarCheckItem
    Friend WithEvents CHK_Visible_Mh_Energo As DevExpress.XtraBars.BarCheckItem
    Friend WithEvents CHK_Enable_Merge As DevExpress.XtraBars.BarCheckItem
    Friend WithEvents RibbonPageGroup12 As DevExpress.XtraBars.Ribbon.RibbonPageGroup
    Friend WithEvents RepositoryItemRadioGroup4 As DevExpress.XtraEditors.Repository.RepositoryItemRadioGroup
    Friend WithEvents CHK_Visible_Kwdikos_Eidous_Kinhshs As DevExpress.XtraBars.BarCheckItem
End Class
