Partial Class MainForm
    Inherits DevExpress.XtraEditors.XtraForm

    Friend WithEvents BAR_BTN_Settings_B2B_Genikes_Rythmiseis As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents BarSubItem21 As DevExpress.XtraBars.BarSubItem
    Friend WithEvents BarButtonItem1 As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents BAR_BTN_Eidh_Markup As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents Ribbon_BTN_Ergazomenoi As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents BAR_BTN_Kinhseis_Eidwn_Pwlhseis_Statistiko As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents Ribbon_BTN_Astheneis As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents BAR_BTN_Astheneis As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents BarSubItem22 As DevExpress.XtraBars.BarSubItem
    Friend WithEvents BAR_BTN_Pinakes_Poleis As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents BAR_BTN_Paraggelies_Pelatwn_Report As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents Ribbon_BTN_Paraggelies_Pelatwn As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents RibbonPageGroup5 As DevExpress.XtraBars.Ribbon.RibbonPageGroup
    Friend WithEvents BAR_BTN_Paraggelies_Pelatwn As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents BAR_BTN_Sales_Data As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents Ribbon_BTN_Paraggelies_B2B As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents BAR_BTN_Settings_B2B_Stock_VS_Ergasthrio As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents RibbonPageGroup10 As DevExpress.XtraBars.Ribbon.RibbonPageGroup
    Friend WithEvents BAR_BTN_Paraggelies_B2B As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents BAR_BTN_Epipleon_Kwdikoi_Eidwn As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents BarSubItem2 As DevExpress.XtraBars.BarSubItem
    Friend WithEvents BAR_BTN_Apodosh_FPA As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents BAR_BTN_Apodosh_Forou As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents Ribbon_BTN_Apodosh_FPA As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents Ribbon_BTN_Apodosh_Forou As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents Ribbon_BTN_Apodosh_Tameiwn As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents BAR_BTN_Apodosh_Tameiwn As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents BAR_BTN_Settings_B2B_HelpFiles As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents BAR_BTN_Sysxetizomena_Eidh As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents BAR_BTN_Ypoloipa_Apothikwn As DevExpress.XtraBars.BarButtonItem
End Class
