Partial Class MainForm
    Inherits DevExpress.XtraEditors.XtraForm

    Friend WithEvents BAR_BTN_Settings_Apostoles As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents BarSubItem10 As DevExpress.XtraBars.BarSubItem
    Friend WithEvents BTN_Settings_Reports As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents BarSubItem11 As DevExpress.XtraBars.BarSubItem
    Friend WithEvents BAR_BTN_Tziros_Pelatwn As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents BAR_BTN_Tziros_Promhtheytwn As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents BarButtonItem6 As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents BarButtonItem7 As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents BarSubItem12 As DevExpress.XtraBars.BarSubItem
    Friend WithEvents BarSubItem13 As DevExpress.XtraBars.BarSubItem
    Friend WithEvents BAR_BTN_Timologhsh_EOPYY As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents BAR_BTN_Settings_M1_EOPYY_Defaults As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents BAR_BTN_Esoda_Eksoda As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents Ribbon_BTN_Timologhsh_EOPYY As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents Ribbon_BTN_Barcode_EOPYY_Import As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents Ribbon_BTN_Doctors As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents Ergaleia_EARplus As DevExpress.XtraBars.Ribbon.RibbonPage

    Friend WithEvents RibbonPageGroup7 As DevExpress.XtraBars.Ribbon.RibbonPageGroup
    Friend WithEvents BAR_BTN_Taxis_AFM As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents BAR_BTN_Settings_TaxisNet As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents BAR_Ribbon_Pelates As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents BTN_BTN_Settings_Labels As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents Λε As DevExpress.XtraBars.Ribbon.RibbonPage

    Friend WithEvents RibbonPageGroup8 As DevExpress.XtraBars.Ribbon.RibbonPageGroup
    Friend WithEvents BAR_BTN_Reports_Pwlhseis_Akoustikwn_Group_Eidos As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents BarSubItem14 As DevExpress.XtraBars.BarSubItem
    Friend WithEvents BarSubItem15 As DevExpress.XtraBars.BarSubItem
    Friend WithEvents BAR_BTN_Settings_Misthodosia As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents BAR_BTN_Ergazomenoi As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents BAR_BTN_Doctors As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents BarButtonItem8 As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents BarSubItem16 As DevExpress.XtraBars.BarSubItem
    Friend WithEvents FormAssistant1 As DevExpress.XtraBars.FormAssistant
    Friend WithEvents BAR_BTN_Reports_Pwlhseis_Akoustikwn As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents BAR_BTN_Kinhseis_Eidwn_Pwlhseis As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents Ribbon_BTN_Adeies As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents BAR_BTN_Adeies As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents BAR_BTN_Kinhseis_Eidwn_Agores As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents BarSubItem17 As DevExpress.XtraBars.BarSubItem
    Friend WithEvents BAR_BTN_Apothikh As DevExpress.XtraBars.BarButtonItem
End Class
