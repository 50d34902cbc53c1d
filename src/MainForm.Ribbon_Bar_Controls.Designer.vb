Partial Class MainForm
    Inherits DevExpress.XtraEditors.XtraForm

    Friend WithEvents Ribbon_Main As DevExpress.XtraBars.Ribbon.RibbonControl
    Friend WithEvents Ribbon_Page_ERP As DevExpress.XtraBars.Ribbon.RibbonPage
    Friend WithEvents Ribbon_Main_PGroup_1 As DevExpress.XtraBars.Ribbon.RibbonPageGroup
    Friend WithEvents Ribbon_BTN_Pelates As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents BTN_Promhtheytes As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents Ribbon_BTN_Apothikh As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents Ribbon_Main_Page_2 As DevExpress.XtraBars.Ribbon.RibbonPage
    Friend WithEvents RibbonStatusBar1 As DevExpress.XtraBars.Ribbon.RibbonStatusBar
    Friend WithEvents BarTXT_Lhksh_Adeias As DevExpress.XtraBars.BarStaticItem
    Friend WithEvents BarTXT_Database As DevExpress.XtraBars.BarStaticItem
    Friend WithEvents BarManager1 As DevExpress.XtraBars.BarManager
    Friend WithEvents Bar2 As DevExpress.XtraBars.Bar
    Friend WithEvents BarSubItem1 As DevExpress.XtraBars.BarSubItem
    Friend WithEvents BAR_BTN_Settings_SQL_Server_Connection As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents barDockControlTop As DevExpress.XtraBars.BarDockControl
    Friend WithEvents barDockControlBottom As DevExpress.XtraBars.BarDockControl
    Friend WithEvents barDockControlLeft As DevExpress.XtraBars.BarDockControl
    Friend WithEvents barDockControlRight As DevExpress.XtraBars.BarDockControl
    Friend WithEvents BAR_BTN_Settings_Serial_Number As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents BAR_BTN_Settings_Upd_Server_Connection As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents Bar1 As DevExpress.XtraBars.Bar
    Friend WithEvents BAR_BTN_Live_Update As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents BAR_BTN_Settings_Export As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents BarSubItem3 As DevExpress.XtraBars.BarSubItem
    Friend WithEvents BAR_BTN_Settings_M1_Kat_Typoi As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents BAR_BTN_Settings_M1_Akoystika_Ylika As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents BAR_BTN_Settings_M1_Kat_Vent As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents Bar4 As DevExpress.XtraBars.Bar
    Friend WithEvents Timer_Bridge_ERP_CON As Timer
    Friend WithEvents BarSubItem4 As DevExpress.XtraBars.BarSubItem
    Friend WithEvents Bar5 As DevExpress.XtraBars.Bar
    Friend WithEvents Timer_Bridge_CON_WOO As Timer
    Friend WithEvents Bar_TXT_Fullname As DevExpress.XtraBars.BarStaticItem
    Friend WithEvents BarSubItem5 As DevExpress.XtraBars.BarSubItem
    Friend WithEvents BarSubItem6 As DevExpress.XtraBars.BarSubItem
    Friend WithEvents BAR_BTN_Reports_Telos_Etoimothtas As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents BarSubItem7 As DevExpress.XtraBars.BarSubItem
    Friend WithEvents BAR_BTN_Oikonomikh_Kartela_Pelath As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents BAR_BTN_Ypoloipa_Pelatwn As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents BarSubItem8 As DevExpress.XtraBars.BarSubItem
    Friend WithEvents BAR_ΒΤΝ_Agores_Pwlhseis As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents BAR_BTN_Settings_Mail_Server As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents BAR_BTN_Settings_SMS_Server As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents BarSubItem9 As DevExpress.XtraBars.BarSubItem
End Class
