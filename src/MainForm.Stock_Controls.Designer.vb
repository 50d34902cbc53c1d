Partial Class MainForm
    Inherits DevExpress.XtraEditors.XtraForm

    Friend WithEvents Ribbon_BTN_Parastatiko_Apo_Xls_Unitron As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents BAR_BTN_Parastatiko_Apo_Xls_Unitron As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents BarSubItem18 As DevExpress.XtraBars.BarSubItem
    Friend WithEvents BAR_BTN_Serial_Numbers As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents BAR_BTN_Image_Gallery As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents SplashScreenManager1 As DevExpress.XtraSplashScreen.SplashScreenManager
    Friend WithEvents Ribbon_BTN_Akoustika As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents BAR_BTN_Akoustika As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents BAR_BTN_Kinhseis_Eidwn_Agores_Statistiko As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents BAR_BTN_Pelates As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents Ribbon_BTN_Apografh_Apothikhs As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents RibbonPageGroup6 As DevExpress.XtraBars.Ribbon.RibbonPageGroup
    Friend WithEvents BAR_BTN_Apografh_Apothikhs As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents Ribbon_BTN_Syndromhtikes_Yphresies As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents BarSubItem19 As DevExpress.XtraBars.BarSubItem
    Friend WithEvents Ribbon_BTN_Taxis_AFM As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents Ribbon_BTN_Image_Gallery As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents RibbonPageGroup11 As DevExpress.XtraBars.Ribbon.RibbonPageGroup
    Friend WithEvents BAR_BTN_Syndromhtikes_Yphresies As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents BAR_BTN_Settings_M1_Akoustika_Colors As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents RepositoryItemRibbonSearchEdit1 As DevExpress.XtraBars.Ribbon.Internal.RepositoryItemRibbonSearchEdit
    Friend WithEvents Ribbon_BTN_Apothikh_Me_Texn_Xar As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents RibbonPageGroup4 As DevExpress.XtraBars.Ribbon.RibbonPageGroup
    Friend WithEvents RepositoryItemRibbonSearchEdit2 As DevExpress.XtraBars.Ribbon.Internal.RepositoryItemRibbonSearchEdit
    Friend WithEvents BAR_BTN_Promhtheytes As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents BAR_BTN_Apothikh_Me_Texn_Xar As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents RibbonPageGroup3 As DevExpress.XtraBars.Ribbon.RibbonPageGroup
    Friend WithEvents RibbonPageGroup2 As DevExpress.XtraBars.Ribbon.RibbonPageGroup
    Friend WithEvents BAR_BTN_EOPYY_Barcode_Import As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents RepositoryItemRibbonSearchEdit3 As DevExpress.XtraBars.Ribbon.Internal.RepositoryItemRibbonSearchEdit
    Friend WithEvents RepositoryItemRibbonSearchEdit4 As DevExpress.XtraBars.Ribbon.Internal.RepositoryItemRibbonSearchEdit
    Friend WithEvents BAR_BTN_Settings_B2B_Diathesimothta As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents BarSubItem20 As DevExpress.XtraBars.BarSubItem
    Friend WithEvents Ribbon_BTN_Eisagwgh_Eidwn As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents RibbonPageGroup1 As DevExpress.XtraBars.Ribbon.RibbonPageGroup
    Friend WithEvents BAR_BTN_Eisagwgh_Eidwn As DevExpress.XtraBars.BarButtonItem
End Class
