Partial Class MainForm
    Inherits DevExpress.XtraEditors.XtraForm

    'NOTE: THE FOLLOWING PROCEDURE IS REQUIRED BY THE WINDOWS FORM DESIGNER
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(MainForm))
        Dim EditorButtonImageOptions1 As DevExpress.XtraEditors.Controls.EditorButtonImageOptions = New DevExpress.XtraEditors.Controls.EditorButtonImageOptions()
        Dim SerializableAppearanceObject1 As DevExpress.Utils.SerializableAppearanceObject = New DevExpress.Utils.SerializableAppearanceObject()
        Dim SerializableAppearanceObject2 As DevExpress.Utils.SerializableAppearanceObject = New DevExpress.Utils.SerializableAppearanceObject()
        Dim SerializableAppearanceObject3 As DevExpress.Utils.SerializableAppearanceObject = New DevExpress.Utils.SerializableAppearanceObject()
        Dim SerializableAppearanceObject4 As DevExpress.Utils.SerializableAppearanceObject = New DevExpress.Utils.SerializableAppearanceObject()
        Dim EditorButtonImageOptions2 As DevExpress.XtraEditors.Controls.EditorButtonImageOptions = New DevExpress.XtraEditors.Controls.EditorButtonImageOptions()
        Dim SerializableAppearanceObject5 As DevExpress.Utils.SerializableAppearanceObject = New DevExpress.Utils.SerializableAppearanceObject()
        Dim SerializableAppearanceObject6 As DevExpress.Utils.SerializableAppearanceObject = New DevExpress.Utils.SerializableAppearanceObject()
        Dim SerializableAppearanceObject7 As DevExpress.Utils.SerializableAppearanceObject = New DevExpress.Utils.SerializableAppearanceObject()
        Dim SerializableAppearanceObject8 As DevExpress.Utils.SerializableAppearanceObject = New DevExpress.Utils.SerializableAppearanceObject()
        Dim EditorButtonImageOptions3 As DevExpress.XtraEditors.Controls.EditorButtonImageOptions = New DevExpress.XtraEditors.Controls.EditorButtonImageOptions()
        Dim SerializableAppearanceObject9 As DevExpress.Utils.SerializableAppearanceObject = New DevExpress.Utils.SerializableAppearanceObject()
        Dim SerializableAppearanceObject10 As DevExpress.Utils.SerializableAppearanceObject = New DevExpress.Utils.SerializableAppearanceObject()
        Dim SerializableAppearanceObject11 As DevExpress.Utils.SerializableAppearanceObject = New DevExpress.Utils.SerializableAppearanceObject()
        Dim SerializableAppearanceObject12 As DevExpress.Utils.SerializableAppearanceObject = New DevExpress.Utils.SerializableAppearanceObject()
        Dim EditorButtonImageOptions4 As DevExpress.XtraEditors.Controls.EditorButtonImageOptions = New DevExpress.XtraEditors.Controls.EditorButtonImageOptions()
        Dim SerializableAppearanceObject13 As DevExpress.Utils.SerializableAppearanceObject = New DevExpress.Utils.SerializableAppearanceObject()
        Dim SerializableAppearanceObject14 As DevExpress.Utils.SerializableAppearanceObject = New DevExpress.Utils.SerializableAppearanceObject()
        Dim SerializableAppearanceObject15 As DevExpress.Utils.SerializableAppearanceObject = New DevExpress.Utils.SerializableAppearanceObject()
        Dim SerializableAppearanceObject16 As DevExpress.Utils.SerializableAppearanceObject = New DevExpress.Utils.SerializableAppearanceObject()
        Dim EditorButtonImageOptions5 As DevExpress.XtraEditors.Controls.EditorButtonImageOptions = New DevExpress.XtraEditors.Controls.EditorButtonImageOptions()
        Dim SerializableAppearanceObject17 As DevExpress.Utils.SerializableAppearanceObject = New DevExpress.Utils.SerializableAppearanceObject()
        Dim SerializableAppearanceObject18 As DevExpress.Utils.SerializableAppearanceObject = New DevExpress.Utils.SerializableAppearanceObject()
        Dim SerializableAppearanceObject19 As DevExpress.Utils.SerializableAppearanceObject = New DevExpress.Utils.SerializableAppearanceObject()
        Dim SerializableAppearanceObject20 As DevExpress.Utils.SerializableAppearanceObject = New DevExpress.Utils.SerializableAppearanceObject()
        Dim EditorButtonImageOptions6 As DevExpress.XtraEditors.Controls.EditorButtonImageOptions = New DevExpress.XtraEditors.Controls.EditorButtonImageOptions()
        Dim SerializableAppearanceObject21 As DevExpress.Utils.SerializableAppearanceObject = New DevExpress.Utils.SerializableAppearanceObject()
        Dim SerializableAppearanceObject22 As DevExpress.Utils.SerializableAppearanceObject = New DevExpress.Utils.SerializableAppearanceObject()
        Dim SerializableAppearanceObject23 As DevExpress.Utils.SerializableAppearanceObject = New DevExpress.Utils.SerializableAppearanceObject()
        Dim SerializableAppearanceObject24 As DevExpress.Utils.SerializableAppearanceObject = New DevExpress.Utils.SerializableAppearanceObject()
        Dim EditorButtonImageOptions7 As DevExpress.XtraEditors.Controls.EditorButtonImageOptions = New DevExpress.XtraEditors.Controls.EditorButtonImageOptions()
        Dim SerializableAppearanceObject25 As DevExpress.Utils.SerializableAppearanceObject = New DevExpress.Utils.SerializableAppearanceObject()
        Dim SerializableAppearanceObject26 As DevExpress.Utils.SerializableAppearanceObject = New DevExpress.Utils.SerializableAppearanceObject()
        Dim SerializableAppearanceObject27 As DevExpress.Utils.SerializableAppearanceObject = New DevExpress.Utils.SerializableAppearanceObject()
        Dim SerializableAppearanceObject28 As DevExpress.Utils.SerializableAppearanceObject = New DevExpress.Utils.SerializableAppearanceObject()
        Dim EditorButtonImageOptions8 As DevExpress.XtraEditors.Controls.EditorButtonImageOptions = New DevExpress.XtraEditors.Controls.EditorButtonImageOptions()
        Dim SerializableAppearanceObject29 As DevExpress.Utils.SerializableAppearanceObject = New DevExpress.Utils.SerializableAppearanceObject()
        Dim SerializableAppearanceObject30 As DevExpress.Utils.SerializableAppearanceObject = New DevExpress.Utils.SerializableAppearanceObject()
        Dim SerializableAppearanceObject31 As DevExpress.Utils.SerializableAppearanceObject = New DevExpress.Utils.SerializableAppearanceObject()
        Dim SerializableAppearanceObject32 As DevExpress.Utils.SerializableAppearanceObject = New DevExpress.Utils.SerializableAppearanceObject()
        Me.Ribbon_Main = New DevExpress.XtraBars.Ribbon.RibbonControl()
        Me.Ribbon_BTN_Pelates = New DevExpress.XtraBars.BarButtonItem()
        Me.BTN_Promhtheytes = New DevExpress.XtraBars.BarButtonItem()
        Me.Ribbon_BTN_Apothikh = New DevExpress.XtraBars.BarButtonItem()
        Me.BarTXT_Lhksh_Adeias = New DevExpress.XtraBars.BarStaticItem()
        Me.BarTXT_Database = New DevExpress.XtraBars.BarStaticItem()
        Me.Bar_TXT_Fullname = New DevExpress.XtraBars.BarStaticItem()
        Me.Ribbon_BTN_Timologhsh_EOPYY = New DevExpress.XtraBars.BarButtonItem()
        Me.Ribbon_BTN_Barcode_EOPYY_Import = New DevExpress.XtraBars.BarButtonItem()
        Me.Ribbon_BTN_Doctors = New DevExpress.XtraBars.BarButtonItem()
        Me.BAR_Ribbon_Pelates = New DevExpress.XtraBars.BarButtonItem()
        Me.Ribbon_BTN_Adeies = New DevExpress.XtraBars.BarButtonItem()
        Me.Ribbon_BTN_Parastatiko_Apo_Xls_Unitron = New DevExpress.XtraBars.BarButtonItem()
        Me.Ribbon_BTN_Akoustika = New DevExpress.XtraBars.BarButtonItem()
        Me.Ribbon_BTN_Apografh_Apothikhs = New DevExpress.XtraBars.BarButtonItem()
        Me.Ribbon_BTN_Syndromhtikes_Yphresies = New DevExpress.XtraBars.BarButtonItem()
        Me.Ribbon_BTN_Taxis_AFM = New DevExpress.XtraBars.BarButtonItem()
        Me.Ribbon_BTN_Image_Gallery = New DevExpress.XtraBars.BarButtonItem()
        Me.Ribbon_BTN_Apothikh_Me_Texn_Xar = New DevExpress.XtraBars.BarButtonItem()
        Me.Ribbon_BTN_Eisagwgh_Eidwn = New DevExpress.XtraBars.BarButtonItem()
        Me.Ribbon_BTN_Ergazomenoi = New DevExpress.XtraBars.BarButtonItem()
        Me.Ribbon_BTN_Astheneis = New DevExpress.XtraBars.BarButtonItem()
        Me.Ribbon_BTN_Paraggelies_Pelatwn = New DevExpress.XtraBars.BarButtonItem()
        Me.Ribbon_BTN_Paraggelies_B2B = New DevExpress.XtraBars.BarButtonItem()
        Me.Ribbon_BTN_Apodosh_FPA = New DevExpress.XtraBars.BarButtonItem()
        Me.Ribbon_BTN_Apodosh_Forou = New DevExpress.XtraBars.BarButtonItem()
        Me.Ribbon_BTN_Apodosh_Tameiwn = New DevExpress.XtraBars.BarButtonItem()
        Me.Ergaleia_ElleDor = New DevExpress.XtraBars.Ribbon.RibbonPage()
        Me.RibbonPageGroup5 = New DevExpress.XtraBars.Ribbon.RibbonPageGroup()
        Me.RibbonPageGroup10 = New DevExpress.XtraBars.Ribbon.RibbonPageGroup()
        Me.RibbonPageGroup7 = New DevExpress.XtraBars.Ribbon.RibbonPageGroup()
        Me.Λε = New DevExpress.XtraBars.Ribbon.RibbonPage()
        Me.RibbonPageGroup11 = New DevExpress.XtraBars.Ribbon.RibbonPageGroup()
        Me.RibbonPageGroup8 = New DevExpress.XtraBars.Ribbon.RibbonPageGroup()
        Me.Ribbon_Page_ERP = New DevExpress.XtraBars.Ribbon.RibbonPage()
        Me.Ribbon_Main_PGroup_1 = New DevExpress.XtraBars.Ribbon.RibbonPageGroup()
        Me.RibbonPageGroup4 = New DevExpress.XtraBars.Ribbon.RibbonPageGroup()
        Me.RibbonPageGroup6 = New DevExpress.XtraBars.Ribbon.RibbonPageGroup()
        Me.RibbonPageGroup1 = New DevExpress.XtraBars.Ribbon.RibbonPageGroup()
        Me.Ribbon_Main_Page_2 = New DevExpress.XtraBars.Ribbon.RibbonPage()
        Me.RibbonPageGroup3 = New DevExpress.XtraBars.Ribbon.RibbonPageGroup()
        Me.RibbonPageGroup2 = New DevExpress.XtraBars.Ribbon.RibbonPageGroup()
        Me.RibbonStatusBar1 = New DevExpress.XtraBars.Ribbon.RibbonStatusBar()
        Me.BarManager1 = New DevExpress.XtraBars.BarManager(Me.components)
        Me.Bar2 = New DevExpress.XtraBars.Bar()
        Me.BarSubItem13 = New DevExpress.XtraBars.BarSubItem()
        Me.BAR_BTN_Paraggelies_B2B = New DevExpress.XtraBars.BarButtonItem()
        Me.BAR_BTN_Paraggelies_Pelatwn = New DevExpress.XtraBars.BarButtonItem()
        Me.BAR_BTN_Timologhsh_EOPYY = New DevExpress.XtraBars.BarButtonItem()
        Me.BAR_BTN_Astheneis = New DevExpress.XtraBars.BarButtonItem()
        Me.BAR_BTN_Doctors = New DevExpress.XtraBars.BarButtonItem()
        Me.BAR_BTN_EOPYY_Barcode_Import = New DevExpress.XtraBars.BarButtonItem()
        Me.BAR_BTN_Parastatiko_Apo_Xls_Unitron = New DevExpress.XtraBars.BarButtonItem()
        Me.BAR_BTN_Akoustika = New DevExpress.XtraBars.BarButtonItem()
        Me.BarSubItem12 = New DevExpress.XtraBars.BarSubItem()
        Me.BAR_BTN_Taxis_AFM = New DevExpress.XtraBars.BarButtonItem()
        Me.BAR_BTN_Image_Gallery = New DevExpress.XtraBars.BarButtonItem()
        Me.BAR_BTN_Syndromhtikes_Yphresies = New DevExpress.XtraBars.BarButtonItem()
        Me.BarSubItem2 = New DevExpress.XtraBars.BarSubItem()
        Me.BarSubItem14 = New DevExpress.XtraBars.BarSubItem()
        Me.BAR_BTN_Ergazomenoi = New DevExpress.XtraBars.BarButtonItem()
        Me.BAR_BTN_Adeies = New DevExpress.XtraBars.BarButtonItem()
        Me.BAR_BTN_Apodosh_FPA = New DevExpress.XtraBars.BarButtonItem()
        Me.BAR_BTN_Apodosh_Forou = New DevExpress.XtraBars.BarButtonItem()
        Me.BAR_BTN_Apodosh_Tameiwn = New DevExpress.XtraBars.BarButtonItem()
        Me.BarSubItem17 = New DevExpress.XtraBars.BarSubItem()
        Me.BAR_BTN_Pelates = New DevExpress.XtraBars.BarButtonItem()
        Me.BAR_BTN_Promhtheytes = New DevExpress.XtraBars.BarButtonItem()
        Me.BarSubItem21 = New DevExpress.XtraBars.BarSubItem()
        Me.BAR_BTN_Apothikh = New DevExpress.XtraBars.BarButtonItem()
        Me.BAR_BTN_Eidh_Markup = New DevExpress.XtraBars.BarButtonItem()
        Me.BAR_BTN_Apothikh_Me_Texn_Xar = New DevExpress.XtraBars.BarButtonItem()
        Me.BAR_BTN_Epipleon_Kwdikoi_Eidwn = New DevExpress.XtraBars.BarButtonItem()
        Me.BAR_BTN_Sysxetizomena_Eidh = New DevExpress.XtraBars.BarButtonItem()
        Me.BAR_BTN_Apografh_Apothikhs = New DevExpress.XtraBars.BarButtonItem()
        Me.BAR_BTN_Eisagwgh_Eidwn = New DevExpress.XtraBars.BarButtonItem()
        Me.BarSubItem5 = New DevExpress.XtraBars.BarSubItem()
        Me.BarSubItem6 = New DevExpress.XtraBars.BarSubItem()
        Me.BAR_BTN_Reports_Telos_Etoimothtas = New DevExpress.XtraBars.BarButtonItem()
        Me.BAR_BTN_Reports_Pwlhseis_Akoustikwn = New DevExpress.XtraBars.BarButtonItem()
        Me.BAR_BTN_Reports_Pwlhseis_Akoustikwn_Group_Eidos = New DevExpress.XtraBars.BarButtonItem()
        Me.BAR_BTN_Sales_Data = New DevExpress.XtraBars.BarButtonItem()
        Me.BarSubItem11 = New DevExpress.XtraBars.BarSubItem()
        Me.BAR_BTN_Tziros_Pelatwn = New DevExpress.XtraBars.BarButtonItem()
        Me.BAR_BTN_Tziros_Promhtheytwn = New DevExpress.XtraBars.BarButtonItem()
        Me.BAR_BTN_Esoda_Eksoda = New DevExpress.XtraBars.BarButtonItem()
        Me.BarSubItem8 = New DevExpress.XtraBars.BarSubItem()
        Me.BAR_BTN_Kinhseis_Eidwn_Pwlhseis = New DevExpress.XtraBars.BarButtonItem()
        Me.BAR_BTN_Kinhseis_Eidwn_Agores = New DevExpress.XtraBars.BarButtonItem()
        Me.BAR_BTN_Kinhseis_Eidwn_Pwlhseis_Statistiko = New DevExpress.XtraBars.BarButtonItem()
        Me.BAR_BTN_Kinhseis_Eidwn_Agores_Statistiko = New DevExpress.XtraBars.BarButtonItem()
        Me.BAR_ΒΤΝ_Agores_Pwlhseis = New DevExpress.XtraBars.BarButtonItem()
        Me.BarSubItem7 = New DevExpress.XtraBars.BarSubItem()
        Me.BAR_BTN_Paraggelies_Pelatwn_Report = New DevExpress.XtraBars.BarButtonItem()
        Me.BAR_BTN_Oikonomikh_Kartela_Pelath = New DevExpress.XtraBars.BarButtonItem()
        Me.BAR_BTN_Ypoloipa_Pelatwn = New DevExpress.XtraBars.BarButtonItem()
        Me.BarSubItem10 = New DevExpress.XtraBars.BarSubItem()
        Me.BarButtonItem6 = New DevExpress.XtraBars.BarButtonItem()
        Me.BarButtonItem7 = New DevExpress.XtraBars.BarButtonItem()
        Me.BarSubItem18 = New DevExpress.XtraBars.BarSubItem()
        Me.BAR_BTN_Serial_Numbers = New DevExpress.XtraBars.BarButtonItem()
        Me.BAR_BTN_Ypoloipa_Apothikwn = New DevExpress.XtraBars.BarButtonItem()
        Me.BarSubItem4 = New DevExpress.XtraBars.BarSubItem()
        Me.BarSubItem1 = New DevExpress.XtraBars.BarSubItem()
        Me.BAR_BTN_Settings_Serial_Number = New DevExpress.XtraBars.BarButtonItem()
        Me.BAR_BTN_Settings_SQL_Server_Connection = New DevExpress.XtraBars.BarButtonItem()
        Me.BAR_BTN_Settings_Upd_Server_Connection = New DevExpress.XtraBars.BarButtonItem()
        Me.BarSubItem22 = New DevExpress.XtraBars.BarSubItem()
        Me.BAR_BTN_Pinakes_Poleis = New DevExpress.XtraBars.BarButtonItem()
        Me.BAR_BTN_Settings_TaxisNet = New DevExpress.XtraBars.BarButtonItem()
        Me.BTN_Settings_Reports = New DevExpress.XtraBars.BarButtonItem()
        Me.BTN_BTN_Settings_Labels = New DevExpress.XtraBars.BarButtonItem()
        Me.BarSubItem9 = New DevExpress.XtraBars.BarSubItem()
        Me.BAR_BTN_Settings_Mail_Server = New DevExpress.XtraBars.BarButtonItem()
        Me.BAR_BTN_Settings_SMS_Server = New DevExpress.XtraBars.BarButtonItem()
        Me.BAR_BTN_Settings_Apostoles = New DevExpress.XtraBars.BarButtonItem()
        Me.BarSubItem3 = New DevExpress.XtraBars.BarSubItem()
        Me.BarSubItem20 = New DevExpress.XtraBars.BarSubItem()
        Me.BAR_BTN_Settings_B2B_Genikes_Rythmiseis = New DevExpress.XtraBars.BarButtonItem()
        Me.BAR_BTN_Settings_B2B_Diathesimothta = New DevExpress.XtraBars.BarButtonItem()
        Me.BAR_BTN_Settings_B2B_HelpFiles = New DevExpress.XtraBars.BarButtonItem()
        Me.BAR_BTN_Settings_M1_Kat_Typoi = New DevExpress.XtraBars.BarButtonItem()
        Me.BAR_BTN_Settings_M1_Akoystika_Ylika = New DevExpress.XtraBars.BarButtonItem()
        Me.BAR_BTN_Settings_M1_Akoustika_Colors = New DevExpress.XtraBars.BarButtonItem()
        Me.BAR_BTN_Settings_M1_Kat_Vent = New DevExpress.XtraBars.BarButtonItem()
        Me.BAR_BTN_Settings_Export = New DevExpress.XtraBars.BarButtonItem()
        Me.BarSubItem15 = New DevExpress.XtraBars.BarSubItem()
        Me.BarSubItem16 = New DevExpress.XtraBars.BarSubItem()
        Me.Bar1 = New DevExpress.XtraBars.Bar()
        Me.BAR_BTN_Live_Update = New DevExpress.XtraBars.BarButtonItem()
        Me.Bar4 = New DevExpress.XtraBars.Bar()
        Me.Bar5 = New DevExpress.XtraBars.Bar()
        Me.barDockControlTop = New DevExpress.XtraBars.BarDockControl()
        Me.barDockControlBottom = New DevExpress.XtraBars.BarDockControl()
        Me.barDockControlLeft = New DevExpress.XtraBars.BarDockControl()
        Me.barDockControlRight = New DevExpress.XtraBars.BarDockControl()
        Me.BAR_BTN_Settings_M1_EOPYY_Defaults = New DevExpress.XtraBars.BarButtonItem()
        Me.BAR_BTN_Settings_Misthodosia = New DevExpress.XtraBars.BarButtonItem()
        Me.BarButtonItem8 = New DevExpress.XtraBars.BarButtonItem()
        Me.BarSubItem19 = New DevExpress.XtraBars.BarSubItem()
        Me.BarButtonItem1 = New DevExpress.XtraBars.BarButtonItem()
        Me.BAR_BTN_Settings_B2B_Stock_VS_Ergasthrio = New DevExpress.XtraBars.BarButtonItem()
        Me.Timer_Bridge_ERP_CON = New System.Windows.Forms.Timer(Me.components)
        Me.Timer_Bridge_CON_WOO = New System.Windows.Forms.Timer(Me.components)
        Me.FormAssistant1 = New DevExpress.XtraBars.FormAssistant()
        Me.SplashScreenManager1 = New DevExpress.XtraSplashScreen.SplashScreenManager(Me, GetType(Global.SelteVel_ERP_Manager.WaitForm_Common), True, True)
        Me.RepositoryItemRibbonSearchEdit1 = New DevExpress.XtraBars.Ribbon.Internal.RepositoryItemRibbonSearchEdit()
        Me.RepositoryItemRibbonSearchEdit2 = New DevExpress.XtraBars.Ribbon.Internal.RepositoryItemRibbonSearchEdit()
        Me.RepositoryItemRibbonSearchEdit3 = New DevExpress.XtraBars.Ribbon.Internal.RepositoryItemRibbonSearchEdit()
        Me.RepositoryItemRibbonSearchEdit4 = New DevExpress.XtraBars.Ribbon.Internal.RepositoryItemRibbonSearchEdit()
        CType(Me.Ribbon_Main, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.BarManager1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RepositoryItemRibbonSearchEdit1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RepositoryItemRibbonSearchEdit2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RepositoryItemRibbonSearchEdit3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RepositoryItemRibbonSearchEdit4, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        'Ribbon_Main
        Me.Ribbon_Main.ExpandCollapseItem.Id = 0
        Me.Ribbon_Main.Items.AddRange(New DevExpress.XtraBars.BarItem() {Me.Ribbon_Main.ExpandCollapseItem, Me.Ribbon_BTN_Pelates, Me.BTN_Promhtheytes, Me.Ribbon_BTN_Apothikh, Me.BarTXT_Lhksh_Adeias, Me.BarTXT_Database, Me.Bar_TXT_Fullname, Me.Ribbon_BTN_Timologhsh_EOPYY, Me.Ribbon_BTN_Barcode_EOPYY_Import, Me.Ribbon_BTN_Doctors, Me.BAR_Ribbon_Pelates, Me.Ribbon_BTN_Adeies, Me.Ribbon_BTN_Parastatiko_Apo_Xls_Unitron, Me.Ribbon_BTN_Akoustika, Me.Ribbon_BTN_Apografh_Apothikhs, Me.Ribbon_BTN_Syndromhtikes_Yphresies, Me.Ribbon_BTN_Taxis_AFM, Me.Ribbon_BTN_Image_Gallery, Me.Ribbon_BTN_Apothikh_Me_Texn_Xar, Me.Ribbon_BTN_Eisagwgh_Eidwn, Me.Ribbon_BTN_Ergazomenoi, Me.Ribbon_BTN_Astheneis, Me.Ribbon_BTN_Paraggelies_Pelatwn, Me.Ribbon_BTN_Paraggelies_B2B, Me.Ribbon_BTN_Apodosh_FPA, Me.Ribbon_BTN_Apodosh_Forou, Me.Ribbon_BTN_Apodosh_Tameiwn})
        Me.Ribbon_Main.Location = New System.Drawing.Point(0, 49)
        Me.Ribbon_Main.MaxItemId = 45
        Me.Ribbon_Main.Name = "Ribbon_Main"
        Me.Ribbon_Main.Pages.AddRange(New DevExpress.XtraBars.Ribbon.RibbonPage() {Me.Ergaleia_ElleDor, Me.Λε, Me.Ribbon_Page_ERP, Me.Ribbon_Main_Page_2})
        Me.Ribbon_Main.Size = New System.Drawing.Size(1003, 153)
        Me.Ribbon_Main.StatusBar = Me.RibbonStatusBar1
        'Ribbon_BTN_Pelates
        Me.Ribbon_BTN_Pelates.Caption = "Πελάτες"
        Me.Ribbon_BTN_Pelates.Id = 1
        Me.Ribbon_BTN_Pelates.ImageOptions.Image = CType(resources.GetObject("Ribbon_BTN_Pelates.ImageOptions.Image"), System.Drawing.Image)
        Me.Ribbon_BTN_Pelates.ImageOptions.LargeImage = CType(resources.GetObject("Ribbon_BTN_Pelates.ImageOptions.LargeImage"), System.Drawing.Image)
        Me.Ribbon_BTN_Pelates.Name = "Ribbon_BTN_Pelates"
        Me.Ribbon_BTN_Pelates.Tag = "ALL/0F"
        'BTN_Promhtheytes
        Me.BTN_Promhtheytes.Caption = "Προμηθευτές"
        Me.BTN_Promhtheytes.Enabled = False
        Me.BTN_Promhtheytes.Id = 2
        Me.BTN_Promhtheytes.ImageOptions.Image = CType(resources.GetObject("BTN_Promhtheytes.ImageOptions.Image"), System.Drawing.Image)
        Me.BTN_Promhtheytes.ImageOptions.LargeImage = CType(resources.GetObject("BTN_Promhtheytes.ImageOptions.LargeImage"), System.Drawing.Image)
        Me.BTN_Promhtheytes.Name = "BTN_Promhtheytes"
        Me.BTN_Promhtheytes.Tag = "0/0"
        'Ribbon_BTN_Apothikh
        Me.Ribbon_BTN_Apothikh.Caption = "Αποθήκη"
        Me.Ribbon_BTN_Apothikh.Id = 3
        Me.Ribbon_BTN_Apothikh.ImageOptions.Image = CType(resources.GetObject("Ribbon_BTN_Apothikh.ImageOptions.Image"), System.Drawing.Image)
        Me.Ribbon_BTN_Apothikh.ImageOptions.LargeImage = CType(resources.GetObject("Ribbon_BTN_Apothikh.ImageOptions.LargeImage"), System.Drawing.Image)
        Me.Ribbon_BTN_Apothikh.Name = "Ribbon_BTN_Apothikh"
        Me.Ribbon_BTN_Apothikh.Tag = "ALL/0F"
        'BarTXT_Lhksh_Adeias
        Me.BarTXT_Lhksh_Adeias.Caption = "Λήξη Άδειας:"
        Me.BarTXT_Lhksh_Adeias.Id = 9
        Me.BarTXT_Lhksh_Adeias.ImageOptions.Image = My.Resources.Resources.encryptdocument_16x16
        Me.BarTXT_Lhksh_Adeias.ImageOptions.LargeImage = My.Resources.Resources.encryptdocument_32x32
        Me.BarTXT_Lhksh_Adeias.ItemInMenuAppearance.Normal.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.BarTXT_Lhksh_Adeias.ItemInMenuAppearance.Normal.Options.UseBackColor = True
        Me.BarTXT_Lhksh_Adeias.Name = "BarTXT_Lhksh_Adeias"
        Me.BarTXT_Lhksh_Adeias.PaintStyle = DevExpress.XtraBars.BarItemPaintStyle.CaptionGlyph
        Me.BarTXT_Lhksh_Adeias.Tag = "AA"
        'BarTXT_Database
        Me.BarTXT_Database.Caption = "MySQL Server:"
        Me.BarTXT_Database.Id = 11
        Me.BarTXT_Database.ImageOptions.Image = CType(resources.GetObject("BarTXT_Database.ImageOptions.Image"), System.Drawing.Image)
        Me.BarTXT_Database.ImageOptions.LargeImage = CType(resources.GetObject("BarTXT_Database.ImageOptions.LargeImage"), System.Drawing.Image)
        Me.BarTXT_Database.Name = "BarTXT_Database"
        Me.BarTXT_Database.PaintStyle = DevExpress.XtraBars.BarItemPaintStyle.CaptionGlyph
        Me.BarTXT_Database.Tag = "AA"
        'Bar_TXT_Fullname
        Me.Bar_TXT_Fullname.Caption = "Χρήστης:"
        Me.Bar_TXT_Fullname.Id = 17
        Me.Bar_TXT_Fullname.ImageOptions.Image = My.Resources.Resources.bouser_16x16
        Me.Bar_TXT_Fullname.ImageOptions.LargeImage = My.Resources.Resources.bouser_32x32
        Me.Bar_TXT_Fullname.Name = "Bar_TXT_Fullname"
        Me.Bar_TXT_Fullname.PaintStyle = DevExpress.XtraBars.BarItemPaintStyle.CaptionGlyph
        'Ribbon_BTN_Timologhsh_EOPYY
        Me.Ribbon_BTN_Timologhsh_EOPYY.Caption = "Τιμολόγηση ΕΟΠΥΥ"
        Me.Ribbon_BTN_Timologhsh_EOPYY.Id = 19
        Me.Ribbon_BTN_Timologhsh_EOPYY.ImageOptions.Image = My.Resources.Resources.eoppy
        Me.Ribbon_BTN_Timologhsh_EOPYY.Name = "Ribbon_BTN_Timologhsh_EOPYY"
        Me.Ribbon_BTN_Timologhsh_EOPYY.RibbonStyle = CType((DevExpress.XtraBars.Ribbon.RibbonItemStyles.Default Or DevExpress.XtraBars.Ribbon.RibbonItemStyles.SmallWithText), DevExpress.XtraBars.Ribbon.RibbonItemStyles)
        Me.Ribbon_BTN_Timologhsh_EOPYY.Tag = "0AB/0AB"
        'Ribbon_BTN_Barcode_EOPYY_Import
        Me.Ribbon_BTN_Barcode_EOPYY_Import.Caption = "Εισαγωγή Barcodes ΕΟΠΥΥ (Από Excel)"
        Me.Ribbon_BTN_Barcode_EOPYY_Import.Id = 20
        Me.Ribbon_BTN_Barcode_EOPYY_Import.ImageOptions.Image = CType(resources.GetObject("Ribbon_BTN_Barcode_EOPYY_Import.ImageOptions.Image"), System.Drawing.Image)
        Me.Ribbon_BTN_Barcode_EOPYY_Import.ImageOptions.LargeImage = CType(resources.GetObject("Ribbon_BTN_Barcode_EOPYY_Import.ImageOptions.LargeImage"), System.Drawing.Image)
        Me.Ribbon_BTN_Barcode_EOPYY_Import.Name = "Ribbon_BTN_Barcode_EOPYY_Import"
        Me.Ribbon_BTN_Barcode_EOPYY_Import.RibbonStyle = CType((DevExpress.XtraBars.Ribbon.RibbonItemStyles.Default Or DevExpress.XtraBars.Ribbon.RibbonItemStyles.SmallWithText), DevExpress.XtraBars.Ribbon.RibbonItemStyles)
        Me.Ribbon_BTN_Barcode_EOPYY_Import.SmallWithTextWidth = 290
        Me.Ribbon_BTN_Barcode_EOPYY_Import.Tag = "0AB/0A"
        'Ribbon_BTN_Doctors
        Me.Ribbon_BTN_Doctors.Caption = "Επιστήμονες"
        Me.Ribbon_BTN_Doctors.Id = 21
        Me.Ribbon_BTN_Doctors.ImageOptions.Image = My.Resources.Resources.Doctor_16x16
        Me.Ribbon_BTN_Doctors.ImageOptions.LargeImage = CType(resources.GetObject("Ribbon_BTN_Doctors.ImageOptions.LargeImage"), System.Drawing.Image)
        Me.Ribbon_BTN_Doctors.Name = "Ribbon_BTN_Doctors"
        Me.Ribbon_BTN_Doctors.RibbonStyle = CType((DevExpress.XtraBars.Ribbon.RibbonItemStyles.Default Or DevExpress.XtraBars.Ribbon.RibbonItemStyles.SmallWithText), DevExpress.XtraBars.Ribbon.RibbonItemStyles)
        Me.Ribbon_BTN_Doctors.SmallWithTextWidth = 100
        Me.Ribbon_BTN_Doctors.Tag = "0AB/0A"
        'BAR_Ribbon_Pelates
        Me.BAR_Ribbon_Pelates.Caption = "TEST !!!"
        Me.BAR_Ribbon_Pelates.Enabled = False
        Me.BAR_Ribbon_Pelates.Id = 22
        Me.BAR_Ribbon_Pelates.ImageOptions.Image = CType(resources.GetObject("BAR_Ribbon_Pelates.ImageOptions.Image"), System.Drawing.Image)
        Me.BAR_Ribbon_Pelates.ImageOptions.LargeImage = CType(resources.GetObject("BAR_Ribbon_Pelates.ImageOptions.LargeImage"), System.Drawing.Image)
        Me.BAR_Ribbon_Pelates.Name = "BAR_Ribbon_Pelates"
        Me.BAR_Ribbon_Pelates.RibbonStyle = CType((DevExpress.XtraBars.Ribbon.RibbonItemStyles.Default Or DevExpress.XtraBars.Ribbon.RibbonItemStyles.SmallWithText), DevExpress.XtraBars.Ribbon.RibbonItemStyles)
        Me.BAR_Ribbon_Pelates.Tag = "0/0"
        'Ribbon_BTN_Adeies
        Me.Ribbon_BTN_Adeies.Caption = "Άδειες"
        Me.Ribbon_BTN_Adeies.Id = 26
        Me.Ribbon_BTN_Adeies.ImageOptions.Image = CType(resources.GetObject("Ribbon_BTN_Adeies.ImageOptions.Image"), System.Drawing.Image)
        Me.Ribbon_BTN_Adeies.ImageOptions.LargeImage = CType(resources.GetObject("Ribbon_BTN_Adeies.ImageOptions.LargeImage"), System.Drawing.Image)
        Me.Ribbon_BTN_Adeies.Name = "Ribbon_BTN_Adeies"
        Me.Ribbon_BTN_Adeies.Tag = "ALL/0C"
        'Ribbon_BTN_Parastatiko_Apo_Xls_Unitron
        Me.Ribbon_BTN_Parastatiko_Apo_Xls_Unitron.Caption = "Εισαγωγή Παραστατικού Αγοράς Unitron (Από Excel)"
        Me.Ribbon_BTN_Parastatiko_Apo_Xls_Unitron.Id = 27
        Me.Ribbon_BTN_Parastatiko_Apo_Xls_Unitron.ImageOptions.Image = CType(resources.GetObject("Ribbon_BTN_Parastatiko_Apo_Xls_Unitron.ImageOptions.Image"), System.Drawing.Image)
        Me.Ribbon_BTN_Parastatiko_Apo_Xls_Unitron.ImageOptions.LargeImage = CType(resources.GetObject("Ribbon_BTN_Parastatiko_Apo_Xls_Unitron.ImageOptions.LargeImage"), System.Drawing.Image)
        Me.Ribbon_BTN_Parastatiko_Apo_Xls_Unitron.Name = "Ribbon_BTN_Parastatiko_Apo_Xls_Unitron"
        Me.Ribbon_BTN_Parastatiko_Apo_Xls_Unitron.RibbonStyle = CType((DevExpress.XtraBars.Ribbon.RibbonItemStyles.Default Or DevExpress.XtraBars.Ribbon.RibbonItemStyles.SmallWithText), DevExpress.XtraBars.Ribbon.RibbonItemStyles)
        Me.Ribbon_BTN_Parastatiko_Apo_Xls_Unitron.SmallWithTextWidth = 290
        Me.Ribbon_BTN_Parastatiko_Apo_Xls_Unitron.Tag = "0AB/0A"
        'Ribbon_BTN_Akoustika
        Me.Ribbon_BTN_Akoustika.Caption = "Ακουστικά"
        Me.Ribbon_BTN_Akoustika.Enabled = False
        Me.Ribbon_BTN_Akoustika.Id = 28
        Me.Ribbon_BTN_Akoustika.ImageOptions.Image = My.Resources.Resources.Akoustiko_Icon_16x16
        Me.Ribbon_BTN_Akoustika.Name = "Ribbon_BTN_Akoustika"
        Me.Ribbon_BTN_Akoustika.Tag = "0AB/0A"
        'Ribbon_BTN_Apografh_Apothikhs
        Me.Ribbon_BTN_Apografh_Apothikhs.Caption = "Απογραφή Ειδών Αποθήκης"
        Me.Ribbon_BTN_Apografh_Apothikhs.Id = 29
        Me.Ribbon_BTN_Apografh_Apothikhs.ImageOptions.Image = CType(resources.GetObject("Ribbon_BTN_Apografh_Apothikhs.ImageOptions.Image"), System.Drawing.Image)
        Me.Ribbon_BTN_Apografh_Apothikhs.ImageOptions.LargeImage = CType(resources.GetObject("Ribbon_BTN_Apografh_Apothikhs.ImageOptions.LargeImage"), System.Drawing.Image)
        Me.Ribbon_BTN_Apografh_Apothikhs.Name = "Ribbon_BTN_Apografh_Apothikhs"
        Me.Ribbon_BTN_Apografh_Apothikhs.Tag = "ALL/0G"
        'Ribbon_BTN_Syndromhtikes_Yphresies
        Me.Ribbon_BTN_Syndromhtikes_Yphresies.Caption = "Συνδρομητικές Υπηρεσίες"
        Me.Ribbon_BTN_Syndromhtikes_Yphresies.Id = 30
        Me.Ribbon_BTN_Syndromhtikes_Yphresies.ImageOptions.Image = CType(resources.GetObject("Ribbon_BTN_Syndromhtikes_Yphresies.ImageOptions.Image"), System.Drawing.Image)
        Me.Ribbon_BTN_Syndromhtikes_Yphresies.ImageOptions.LargeImage = CType(resources.GetObject("Ribbon_BTN_Syndromhtikes_Yphresies.ImageOptions.LargeImage"), System.Drawing.Image)
        Me.Ribbon_BTN_Syndromhtikes_Yphresies.Name = "Ribbon_BTN_Syndromhtikes_Yphresies"
        Me.Ribbon_BTN_Syndromhtikes_Yphresies.RibbonStyle = CType((DevExpress.XtraBars.Ribbon.RibbonItemStyles.Default Or DevExpress.XtraBars.Ribbon.RibbonItemStyles.SmallWithText), DevExpress.XtraBars.Ribbon.RibbonItemStyles)
        Me.Ribbon_BTN_Syndromhtikes_Yphresies.Tag = "0E/0E"
        'Ribbon_BTN_Taxis_AFM
        Me.Ribbon_BTN_Taxis_AFM.Caption = "Αναζήτηση Στοιχείων Α.Φ.Μ (Taxis)"
        Me.Ribbon_BTN_Taxis_AFM.Id = 31
        Me.Ribbon_BTN_Taxis_AFM.ImageOptions.Image = My.Resources.Resources.gsis_logo_16x16
        Me.Ribbon_BTN_Taxis_AFM.Name = "Ribbon_BTN_Taxis_AFM"
        Me.Ribbon_BTN_Taxis_AFM.Tag = "ALL/ALL"
        'Ribbon_BTN_Image_Gallery
        Me.Ribbon_BTN_Image_Gallery.Caption = "Συλλογή Εικόνων"
        Me.Ribbon_BTN_Image_Gallery.Id = 32
        Me.Ribbon_BTN_Image_Gallery.ImageOptions.Image = CType(resources.GetObject("Ribbon_BTN_Image_Gallery.ImageOptions.Image"), System.Drawing.Image)
        Me.Ribbon_BTN_Image_Gallery.ImageOptions.LargeImage = CType(resources.GetObject("Ribbon_BTN_Image_Gallery.ImageOptions.LargeImage"), System.Drawing.Image)
        Me.Ribbon_BTN_Image_Gallery.Name = "Ribbon_BTN_Image_Gallery"
        Me.Ribbon_BTN_Image_Gallery.RibbonStyle = CType((DevExpress.XtraBars.Ribbon.RibbonItemStyles.Default Or DevExpress.XtraBars.Ribbon.RibbonItemStyles.SmallWithText), DevExpress.XtraBars.Ribbon.RibbonItemStyles)
        Me.Ribbon_BTN_Image_Gallery.Tag = "ALL/ALL"
        'Ribbon_BTN_Apothikh_Me_Texn_Xar
        Me.Ribbon_BTN_Apothikh_Me_Texn_Xar.Caption = "Είδη με Τεχνικά Χαρακτηριστικά"
        Me.Ribbon_BTN_Apothikh_Me_Texn_Xar.Id = 34
        Me.Ribbon_BTN_Apothikh_Me_Texn_Xar.ImageOptions.Image = CType(resources.GetObject("Ribbon_BTN_Apothikh_Me_Texn_Xar.ImageOptions.Image"), System.Drawing.Image)
        Me.Ribbon_BTN_Apothikh_Me_Texn_Xar.ImageOptions.LargeImage = CType(resources.GetObject("Ribbon_BTN_Apothikh_Me_Texn_Xar.ImageOptions.LargeImage"), System.Drawing.Image)
        Me.Ribbon_BTN_Apothikh_Me_Texn_Xar.Name = "Ribbon_BTN_Apothikh_Me_Texn_Xar"
        Me.Ribbon_BTN_Apothikh_Me_Texn_Xar.Tag = "ALL/0F"
        'Ribbon_BTN_Eisagwgh_Eidwn
        Me.Ribbon_BTN_Eisagwgh_Eidwn.Caption = "Εισαγωγή Ειδών Αποθήκης"
        Me.Ribbon_BTN_Eisagwgh_Eidwn.Id = 35
        Me.Ribbon_BTN_Eisagwgh_Eidwn.ImageOptions.Image = CType(resources.GetObject("Ribbon_BTN_Eisagwgh_Eidwn.ImageOptions.Image"), System.Drawing.Image)
        Me.Ribbon_BTN_Eisagwgh_Eidwn.ImageOptions.LargeImage = CType(resources.GetObject("Ribbon_BTN_Eisagwgh_Eidwn.ImageOptions.LargeImage"), System.Drawing.Image)
        Me.Ribbon_BTN_Eisagwgh_Eidwn.Name = "Ribbon_BTN_Eisagwgh_Eidwn"
        Me.Ribbon_BTN_Eisagwgh_Eidwn.Tag = "ALL/0F"
        'Ribbon_BTN_Ergazomenoi
        Me.Ribbon_BTN_Ergazomenoi.Caption = "Εργαζόμενοι"
        Me.Ribbon_BTN_Ergazomenoi.Id = 37
        Me.Ribbon_BTN_Ergazomenoi.ImageOptions.LargeImage = CType(resources.GetObject("Ribbon_BTN_Ergazomenoi.ImageOptions.LargeImage"), System.Drawing.Image)
        Me.Ribbon_BTN_Ergazomenoi.Name = "Ribbon_BTN_Ergazomenoi"
        Me.Ribbon_BTN_Ergazomenoi.Tag = "ALL/0C"
        'Ribbon_BTN_Astheneis
        Me.Ribbon_BTN_Astheneis.Caption = "Ασθενείς"
        Me.Ribbon_BTN_Astheneis.Id = 38
        Me.Ribbon_BTN_Astheneis.ImageOptions.Image = CType(resources.GetObject("Ribbon_BTN_Astheneis.ImageOptions.Image"), System.Drawing.Image)
        Me.Ribbon_BTN_Astheneis.Name = "Ribbon_BTN_Astheneis"
        Me.Ribbon_BTN_Astheneis.SmallWithTextWidth = 100
        Me.Ribbon_BTN_Astheneis.Tag = "0AB/0A"
        'Ribbon_BTN_Paraggelies_Pelatwn
        Me.Ribbon_BTN_Paraggelies_Pelatwn.Caption = "Παραγγελίες Πελατών"
        Me.Ribbon_BTN_Paraggelies_Pelatwn.Id = 39
        Me.Ribbon_BTN_Paraggelies_Pelatwn.ImageOptions.Image = CType(resources.GetObject("Ribbon_BTN_Paraggelies_Pelatwn.ImageOptions.Image"), System.Drawing.Image)
        Me.Ribbon_BTN_Paraggelies_Pelatwn.ImageOptions.LargeImage = My.Resources.Resources.packageproduct_32x32
        Me.Ribbon_BTN_Paraggelies_Pelatwn.Name = "Ribbon_BTN_Paraggelies_Pelatwn"
        Me.Ribbon_BTN_Paraggelies_Pelatwn.RibbonStyle = CType((DevExpress.XtraBars.Ribbon.RibbonItemStyles.Default Or DevExpress.XtraBars.Ribbon.RibbonItemStyles.SmallWithText), DevExpress.XtraBars.Ribbon.RibbonItemStyles)
        Me.Ribbon_BTN_Paraggelies_Pelatwn.Tag = "0AB/0AB"
        'Ribbon_BTN_Paraggelies_B2B
        Me.Ribbon_BTN_Paraggelies_B2B.Caption = "Παραγγελίες B2B DONT USE!"
        Me.Ribbon_BTN_Paraggelies_B2B.Id = 41
        Me.Ribbon_BTN_Paraggelies_B2B.ImageOptions.Image = My.Resources.Resources.packageproduct_16x16
        Me.Ribbon_BTN_Paraggelies_B2B.ImageOptions.LargeImage = My.Resources.Resources.packageproduct_32x32
        Me.Ribbon_BTN_Paraggelies_B2B.Name = "Ribbon_BTN_Paraggelies_B2B"
        Me.Ribbon_BTN_Paraggelies_B2B.RibbonStyle = CType((DevExpress.XtraBars.Ribbon.RibbonItemStyles.Default Or DevExpress.XtraBars.Ribbon.RibbonItemStyles.SmallWithText), DevExpress.XtraBars.Ribbon.RibbonItemStyles)
        Me.Ribbon_BTN_Paraggelies_B2B.Tag = "0AB/0A"
        'Ribbon_BTN_Apodosh_FPA
        Me.Ribbon_BTN_Apodosh_FPA.Caption = "Απόδοση Φ.Π.Α"
        Me.Ribbon_BTN_Apodosh_FPA.Id = 42
        Me.Ribbon_BTN_Apodosh_FPA.ImageOptions.LargeImage = CType(resources.GetObject("Ribbon_BTN_Apodosh_FPA.ImageOptions.LargeImage"), System.Drawing.Image)
        Me.Ribbon_BTN_Apodosh_FPA.LargeWidth = 90
        Me.Ribbon_BTN_Apodosh_FPA.Name = "Ribbon_BTN_Apodosh_FPA"
        Me.Ribbon_BTN_Apodosh_FPA.Tag = "ALL/0C"
        'Ribbon_BTN_Apodosh_Forou
        Me.Ribbon_BTN_Apodosh_Forou.Caption = "Απόδοση Φόρου Εισοδήματος"
        Me.Ribbon_BTN_Apodosh_Forou.Id = 43
        Me.Ribbon_BTN_Apodosh_Forou.ImageOptions.LargeImage = CType(resources.GetObject("Ribbon_BTN_Apodosh_Forou.ImageOptions.LargeImage"), System.Drawing.Image)
        Me.Ribbon_BTN_Apodosh_Forou.LargeWidth = 90
        Me.Ribbon_BTN_Apodosh_Forou.Name = "Ribbon_BTN_Apodosh_Forou"
        Me.Ribbon_BTN_Apodosh_Forou.Tag = "ALL/0C"
        'Ribbon_BTN_Apodosh_Tameiwn
        Me.Ribbon_BTN_Apodosh_Tameiwn.Caption = "Απόδοση Ασφαλιστικών Ταμείων"
        Me.Ribbon_BTN_Apodosh_Tameiwn.Id = 44
        Me.Ribbon_BTN_Apodosh_Tameiwn.ImageOptions.Image = CType(resources.GetObject("Ribbon_BTN_Apodosh_Tameiwn.ImageOptions.Image"), System.Drawing.Image)
        Me.Ribbon_BTN_Apodosh_Tameiwn.ImageOptions.LargeImage = CType(resources.GetObject("Ribbon_BTN_Apodosh_Tameiwn.ImageOptions.LargeImage"), System.Drawing.Image)
        Me.Ribbon_BTN_Apodosh_Tameiwn.Name = "Ribbon_BTN_Apodosh_Tameiwn"
        Me.Ribbon_BTN_Apodosh_Tameiwn.RibbonStyle = DevExpress.XtraBars.Ribbon.RibbonItemStyles.Large
        Me.Ribbon_BTN_Apodosh_Tameiwn.Tag = "ALL/0C"
        'Ergaleia_ElleDor
        Me.Ergaleia_ElleDor.Groups.AddRange(New DevExpress.XtraBars.Ribbon.RibbonPageGroup() {Me.RibbonPageGroup5, Me.RibbonPageGroup10, Me.RibbonPageGroup7})
        Me.Ergaleia_ElleDor.ImageOptions.Image = My.Resources.Resources.elledor_16x16
        Me.Ergaleia_ElleDor.Name = "Ergaleia_ElleDor"
        Me.Ergaleia_ElleDor.Tag = "0AB"
        Me.Ergaleia_ElleDor.Text = "Εργαλεία ElleDor"
        'RibbonPageGroup5
        Me.RibbonPageGroup5.ItemLinks.Add(Me.Ribbon_BTN_Paraggelies_B2B)
        Me.RibbonPageGroup5.ItemLinks.Add(Me.Ribbon_BTN_Paraggelies_Pelatwn)
        Me.RibbonPageGroup5.ItemLinks.Add(Me.Ribbon_BTN_Timologhsh_EOPYY)
        Me.RibbonPageGroup5.Name = "RibbonPageGroup5"
        Me.RibbonPageGroup5.Tag = "0AB/AB0"
        'RibbonPageGroup10
        Me.RibbonPageGroup10.ItemLinks.Add(Me.Ribbon_BTN_Astheneis)
        Me.RibbonPageGroup10.ItemLinks.Add(Me.Ribbon_BTN_Doctors)
        Me.RibbonPageGroup10.Name = "RibbonPageGroup10"
        Me.RibbonPageGroup10.Tag = "0AB/AB0"
        'RibbonPageGroup7
        Me.RibbonPageGroup7.ItemLinks.Add(Me.Ribbon_BTN_Barcode_EOPYY_Import)
        Me.RibbonPageGroup7.ItemLinks.Add(Me.Ribbon_BTN_Parastatiko_Apo_Xls_Unitron)
        Me.RibbonPageGroup7.ItemLinks.Add(Me.Ribbon_BTN_Akoustika)
        Me.RibbonPageGroup7.Name = "RibbonPageGroup7"
        Me.RibbonPageGroup7.Tag = "0AB/AB0"
        'Λε
        Me.Λε.Groups.AddRange(New DevExpress.XtraBars.Ribbon.RibbonPageGroup() {Me.RibbonPageGroup11, Me.RibbonPageGroup8})
        Me.Λε.ImageOptions.Image = CType(resources.GetObject("Λε.ImageOptions.Image"), System.Drawing.Image)
        Me.Λε.Name = "Λε"
        Me.Λε.Tag = "ALL"
        Me.Λε.Text = "Εργαλεία (Λειτουργίες)"
        'RibbonPageGroup11
        Me.RibbonPageGroup11.ItemLinks.Add(Me.Ribbon_BTN_Taxis_AFM)
        Me.RibbonPageGroup11.ItemLinks.Add(Me.Ribbon_BTN_Image_Gallery)
        Me.RibbonPageGroup11.ItemLinks.Add(Me.Ribbon_BTN_Syndromhtikes_Yphresies)
        Me.RibbonPageGroup11.Name = "RibbonPageGroup11"
        Me.RibbonPageGroup11.Tag = "ALL/ALL"
        'RibbonPageGroup8
        Me.RibbonPageGroup8.ItemLinks.Add(Me.Ribbon_BTN_Ergazomenoi)
        Me.RibbonPageGroup8.ItemLinks.Add(Me.Ribbon_BTN_Adeies)
        Me.RibbonPageGroup8.ItemLinks.Add(Me.Ribbon_BTN_Apodosh_FPA)
        Me.RibbonPageGroup8.ItemLinks.Add(Me.Ribbon_BTN_Apodosh_Forou)
        Me.RibbonPageGroup8.ItemLinks.Add(Me.Ribbon_BTN_Apodosh_Tameiwn)
        Me.RibbonPageGroup8.Name = "RibbonPageGroup8"
        Me.RibbonPageGroup8.Tag = "ALL/0C"
        Me.RibbonPageGroup8.Text = "Λογιστήριο"
        'Ribbon_Page_ERP
        Me.Ribbon_Page_ERP.Groups.AddRange(New DevExpress.XtraBars.Ribbon.RibbonPageGroup() {Me.Ribbon_Main_PGroup_1, Me.RibbonPageGroup4, Me.RibbonPageGroup6, Me.RibbonPageGroup1})
        Me.Ribbon_Page_ERP.ImageOptions.Image = CType(resources.GetObject("Ribbon_Page_ERP.ImageOptions.Image"), System.Drawing.Image)
        Me.Ribbon_Page_ERP.Name = "Ribbon_Page_ERP"
        Me.Ribbon_Page_ERP.Tag = "ALL"
        Me.Ribbon_Page_ERP.Text = "ERP"
        'Ribbon_Main_PGroup_1
        Me.Ribbon_Main_PGroup_1.ItemLinks.Add(Me.Ribbon_BTN_Pelates)
        Me.Ribbon_Main_PGroup_1.ItemLinks.Add(Me.BTN_Promhtheytes)
        Me.Ribbon_Main_PGroup_1.ItemLinks.Add(Me.Ribbon_BTN_Apothikh)
        Me.Ribbon_Main_PGroup_1.Name = "Ribbon_Main_PGroup_1"
        Me.Ribbon_Main_PGroup_1.Tag = "ALL/ALL"
        Me.Ribbon_Main_PGroup_1.Text = "Βασικοί Πίνακες"
        'RibbonPageGroup4
        Me.RibbonPageGroup4.ItemLinks.Add(Me.Ribbon_BTN_Apothikh_Me_Texn_Xar)
        Me.RibbonPageGroup4.Name = "RibbonPageGroup4"
        Me.RibbonPageGroup4.Tag = "ALL/ALL"
        'RibbonPageGroup6
        Me.RibbonPageGroup6.ItemLinks.Add(Me.Ribbon_BTN_Apografh_Apothikhs)
        Me.RibbonPageGroup6.Name = "RibbonPageGroup6"
        Me.RibbonPageGroup6.Tag = "ALL/ALL"
        'RibbonPageGroup1
        Me.RibbonPageGroup1.ItemLinks.Add(Me.Ribbon_BTN_Eisagwgh_Eidwn)
        Me.RibbonPageGroup1.Name = "RibbonPageGroup1"
        Me.RibbonPageGroup1.Tag = "ALL/ALL"
        'Ribbon_Main_Page_2
        Me.Ribbon_Main_Page_2.Groups.AddRange(New DevExpress.XtraBars.Ribbon.RibbonPageGroup() {Me.RibbonPageGroup3, Me.RibbonPageGroup2})
        Me.Ribbon_Main_Page_2.ImageOptions.Image = CType(resources.GetObject("Ribbon_Main_Page_2.ImageOptions.Image"), System.Drawing.Image)
        Me.Ribbon_Main_Page_2.Name = "Ribbon_Main_Page_2"
        Me.Ribbon_Main_Page_2.Tag = "A"
        Me.Ribbon_Main_Page_2.Text = "  Ρυθμίσεις"
        'RibbonPageGroup3
        Me.RibbonPageGroup3.ItemLinks.Add(Me.BAR_Ribbon_Pelates)
        Me.RibbonPageGroup3.Name = "RibbonPageGroup3"
        Me.RibbonPageGroup3.Text = "RibbonPageGroup3"
        'RibbonPageGroup2
        Me.RibbonPageGroup2.Name = "RibbonPageGroup2"
        Me.RibbonPageGroup2.Text = "RibbonPageGroup2"
        'RibbonStatusBar1
        Me.RibbonStatusBar1.ItemLinks.Add(Me.BarTXT_Database)
        Me.RibbonStatusBar1.ItemLinks.Add(Me.Bar_TXT_Fullname)
        Me.RibbonStatusBar1.ItemLinks.Add(Me.BarTXT_Lhksh_Adeias)
        Me.RibbonStatusBar1.Location = New System.Drawing.Point(0, 493)
        Me.RibbonStatusBar1.Name = "RibbonStatusBar1"
        Me.RibbonStatusBar1.Ribbon = Me.Ribbon_Main
        Me.RibbonStatusBar1.Size = New System.Drawing.Size(1003, 27)
        'BarManager1
        Me.BarManager1.AllowQuickCustomization = False
        Me.BarManager1.Bars.AddRange(New DevExpress.XtraBars.Bar() {Me.Bar2, Me.Bar1, Me.Bar4, Me.Bar5})
        Me.BarManager1.DockControls.Add(Me.barDockControlTop)
        Me.BarManager1.DockControls.Add(Me.barDockControlBottom)
        Me.BarManager1.DockControls.Add(Me.barDockControlLeft)
        Me.BarManager1.DockControls.Add(Me.barDockControlRight)
        Me.BarManager1.Form = Me
        Me.BarManager1.Items.AddRange(New DevExpress.XtraBars.BarItem() {Me.BarSubItem1, Me.BAR_BTN_Settings_SQL_Server_Connection, Me.BAR_BTN_Settings_Serial_Number, Me.BAR_BTN_Settings_Upd_Server_Connection, Me.BAR_BTN_Live_Update, Me.BAR_BTN_Settings_Export, Me.BarSubItem3, Me.BAR_BTN_Settings_M1_Kat_Typoi, Me.BAR_BTN_Settings_M1_Akoystika_Ylika, Me.BAR_BTN_Settings_M1_Kat_Vent, Me.BarSubItem4, Me.BarSubItem5, Me.BarSubItem6, Me.BAR_BTN_Reports_Telos_Etoimothtas, Me.BarSubItem7, Me.BAR_BTN_Oikonomikh_Kartela_Pelath, Me.BAR_BTN_Ypoloipa_Pelatwn, Me.BarSubItem8, Me.BAR_ΒΤΝ_Agores_Pwlhseis, Me.BAR_BTN_Settings_Mail_Server, Me.BAR_BTN_Settings_SMS_Server, Me.BarSubItem9, Me.BAR_BTN_Settings_Apostoles, Me.BarSubItem10, Me.BTN_Settings_Reports, Me.BarButtonItem6, Me.BarButtonItem7, Me.BarSubItem11, Me.BAR_BTN_Tziros_Pelatwn, Me.BAR_BTN_Tziros_Promhtheytwn, Me.BarSubItem12, Me.BarSubItem13, Me.BAR_BTN_Timologhsh_EOPYY, Me.BAR_BTN_Settings_M1_EOPYY_Defaults, Me.BAR_BTN_Esoda_Eksoda, Me.BAR_BTN_Taxis_AFM, Me.BAR_BTN_Settings_TaxisNet, Me.BTN_BTN_Settings_Labels, Me.BAR_BTN_Reports_Pwlhseis_Akoustikwn_Group_Eidos, Me.BarSubItem14, Me.BarSubItem15, Me.BAR_BTN_Settings_Misthodosia, Me.BAR_BTN_Ergazomenoi, Me.BAR_BTN_Doctors, Me.BarButtonItem8, Me.BarSubItem16, Me.BAR_BTN_Reports_Pwlhseis_Akoustikwn, Me.BAR_BTN_Kinhseis_Eidwn_Pwlhseis, Me.BAR_BTN_Adeies, Me.BAR_BTN_Kinhseis_Eidwn_Agores, Me.BarSubItem17, Me.BAR_BTN_Apothikh, Me.BAR_BTN_Parastatiko_Apo_Xls_Unitron, Me.BarSubItem18, Me.BAR_BTN_Serial_Numbers, Me.BAR_BTN_Image_Gallery, Me.BAR_BTN_Akoustika, Me.BAR_BTN_Kinhseis_Eidwn_Agores_Statistiko, Me.BAR_BTN_Pelates, Me.BAR_BTN_Apografh_Apothikhs, Me.BarSubItem19, Me.BAR_BTN_Syndromhtikes_Yphresies, Me.BAR_BTN_Settings_M1_Akoustika_Colors, Me.BAR_BTN_Apothikh_Me_Texn_Xar, Me.BAR_BTN_Promhtheytes, Me.BAR_BTN_EOPYY_Barcode_Import, Me.BAR_BTN_Settings_B2B_Diathesimothta, Me.BarSubItem20, Me.BAR_BTN_Eisagwgh_Eidwn, Me.BAR_BTN_Settings_B2B_Genikes_Rythmiseis, Me.BarButtonItem1, Me.BarSubItem21, Me.BAR_BTN_Eidh_Markup, Me.BAR_BTN_Kinhseis_Eidwn_Pwlhseis_Statistiko, Me.BAR_BTN_Astheneis, Me.BarSubItem22, Me.BAR_BTN_Pinakes_Poleis, Me.BAR_BTN_Paraggelies_Pelatwn_Report, Me.BAR_BTN_Paraggelies_Pelatwn, Me.BAR_BTN_Sales_Data, Me.BAR_BTN_Settings_B2B_Stock_VS_Ergasthrio, Me.BAR_BTN_Paraggelies_B2B, Me.BAR_BTN_Epipleon_Kwdikoi_Eidwn, Me.BarSubItem2, Me.BAR_BTN_Apodosh_FPA, Me.BAR_BTN_Apodosh_Forou, Me.BAR_BTN_Apodosh_Tameiwn, Me.BAR_BTN_Settings_B2B_HelpFiles, Me.BAR_BTN_Sysxetizomena_Eidh, Me.BAR_BTN_Ypoloipa_Apothikwn})
        Me.BarManager1.MainMenu = Me.Bar2
        Me.BarManager1.MaxItemId = 107
        'Bar2
        Me.Bar2.BarName = "Main menu"
        Me.Bar2.CanDockStyle = DevExpress.XtraBars.BarCanDockStyle.Top
        Me.Bar2.DockCol = 0
        Me.Bar2.DockRow = 0
        Me.Bar2.DockStyle = DevExpress.XtraBars.BarDockStyle.Top
        Me.Bar2.LinksPersistInfo.AddRange(New DevExpress.XtraBars.LinkPersistInfo() {New DevExpress.XtraBars.LinkPersistInfo(Me.BarSubItem13, True), New DevExpress.XtraBars.LinkPersistInfo(Me.BarSubItem12), New DevExpress.XtraBars.LinkPersistInfo(DevExpress.XtraBars.BarLinkUserDefines.PaintStyle, Me.BarSubItem17, DevExpress.XtraBars.BarItemPaintStyle.CaptionGlyph), New DevExpress.XtraBars.LinkPersistInfo(Me.BarSubItem5), New DevExpress.XtraBars.LinkPersistInfo(Me.BarSubItem4, True), New DevExpress.XtraBars.LinkPersistInfo(Me.BarSubItem1), New DevExpress.XtraBars.LinkPersistInfo(Me.BarSubItem16)})
        Me.Bar2.OptionsBar.AllowQuickCustomization = False
        Me.Bar2.OptionsBar.DrawDragBorder = False
        Me.Bar2.OptionsBar.MultiLine = True
        Me.Bar2.OptionsBar.UseWholeRow = True
        Me.Bar2.Text = "Main menu"
        'BarSubItem13
        Me.BarSubItem13.Caption = "Εργαλεία ElleDor"
        Me.BarSubItem13.Id = 38
        Me.BarSubItem13.ImageOptions.Image = My.Resources.Resources.elledor_16x16
        Me.BarSubItem13.LinksPersistInfo.AddRange(New DevExpress.XtraBars.LinkPersistInfo() {New DevExpress.XtraBars.LinkPersistInfo(Me.BAR_BTN_Paraggelies_B2B), New DevExpress.XtraBars.LinkPersistInfo(Me.BAR_BTN_Paraggelies_Pelatwn), New DevExpress.XtraBars.LinkPersistInfo(Me.BAR_BTN_Timologhsh_EOPYY), New DevExpress.XtraBars.LinkPersistInfo(Me.BAR_BTN_Astheneis, True), New DevExpress.XtraBars.LinkPersistInfo(Me.BAR_BTN_Doctors), New DevExpress.XtraBars.LinkPersistInfo(Me.BAR_BTN_EOPYY_Barcode_Import, True), New DevExpress.XtraBars.LinkPersistInfo(Me.BAR_BTN_Parastatiko_Apo_Xls_Unitron), New DevExpress.XtraBars.LinkPersistInfo(Me.BAR_BTN_Akoustika)})
        Me.BarSubItem13.Name = "BarSubItem13"
        Me.BarSubItem13.PaintStyle = DevExpress.XtraBars.BarItemPaintStyle.CaptionGlyph
        Me.BarSubItem13.Tag = "0AB/0AB"
        'BAR_BTN_Paraggelies_B2B
        Me.BAR_BTN_Paraggelies_B2B.Caption = "Παραγγελίες B2B (Don't Use)"
        Me.BAR_BTN_Paraggelies_B2B.Id = 98
        Me.BAR_BTN_Paraggelies_B2B.ImageOptions.Image = CType(resources.GetObject("BAR_BTN_Paraggelies_B2B.ImageOptions.Image"), System.Drawing.Image)
        Me.BAR_BTN_Paraggelies_B2B.Name = "BAR_BTN_Paraggelies_B2B"
        Me.BAR_BTN_Paraggelies_B2B.Tag = "0AB/0A"
        'BAR_BTN_Paraggelies_Pelatwn
        Me.BAR_BTN_Paraggelies_Pelatwn.Caption = "Παραγγελίες Πελατών"
        Me.BAR_BTN_Paraggelies_Pelatwn.Id = 95
        Me.BAR_BTN_Paraggelies_Pelatwn.ImageOptions.Image = CType(resources.GetObject("BAR_BTN_Paraggelies_Pelatwn.ImageOptions.Image"), System.Drawing.Image)
        Me.BAR_BTN_Paraggelies_Pelatwn.Name = "BAR_BTN_Paraggelies_Pelatwn"
        Me.BAR_BTN_Paraggelies_Pelatwn.Tag = "0AB/0AB"
        'BAR_BTN_Timologhsh_EOPYY
        Me.BAR_BTN_Timologhsh_EOPYY.Caption = "Τιμολόγηση ΕΟΠΥΥ"
        Me.BAR_BTN_Timologhsh_EOPYY.Id = 39
        Me.BAR_BTN_Timologhsh_EOPYY.ImageOptions.Image = My.Resources.Resources.eoppy
        Me.BAR_BTN_Timologhsh_EOPYY.Name = "BAR_BTN_Timologhsh_EOPYY"
        Me.BAR_BTN_Timologhsh_EOPYY.Tag = "0AB/0AB"
        'BAR_BTN_Astheneis
        Me.BAR_BTN_Astheneis.Caption = "Ασθενείς"
        Me.BAR_BTN_Astheneis.Id = 91
        Me.BAR_BTN_Astheneis.ImageOptions.Image = CType(resources.GetObject("BAR_BTN_Astheneis.ImageOptions.Image"), System.Drawing.Image)
        Me.BAR_BTN_Astheneis.Name = "BAR_BTN_Astheneis"
        Me.BAR_BTN_Astheneis.Tag = "0AB/0A"
        'BAR_BTN_Doctors
        Me.BAR_BTN_Doctors.Caption = "Επιστήμονες"
        Me.BAR_BTN_Doctors.Id = 52
        Me.BAR_BTN_Doctors.ImageOptions.Image = My.Resources.Resources.Doctor_16x16
        Me.BAR_BTN_Doctors.Name = "BAR_BTN_Doctors"
        Me.BAR_BTN_Doctors.Tag = "0AB/0A"
        'BAR_BTN_EOPYY_Barcode_Import
        Me.BAR_BTN_EOPYY_Barcode_Import.Caption = "Εισαγωγή Barcodes ΕΟΠΥΥ (Από Excel)"
        Me.BAR_BTN_EOPYY_Barcode_Import.Id = 82
        Me.BAR_BTN_EOPYY_Barcode_Import.ImageOptions.Image = CType(resources.GetObject("BAR_BTN_EOPYY_Barcode_Import.ImageOptions.Image"), System.Drawing.Image)
        Me.BAR_BTN_EOPYY_Barcode_Import.ImageOptions.LargeImage = CType(resources.GetObject("BAR_BTN_EOPYY_Barcode_Import.ImageOptions.LargeImage"), System.Drawing.Image)
        Me.BAR_BTN_EOPYY_Barcode_Import.Name = "BAR_BTN_EOPYY_Barcode_Import"
        Me.BAR_BTN_EOPYY_Barcode_Import.Tag = "0AB/0A"
        'BAR_BTN_Parastatiko_Apo_Xls_Unitron
        Me.BAR_BTN_Parastatiko_Apo_Xls_Unitron.Caption = "Εισαγωγή Παραστατικού Αγοράς Unitron (Από Excel)"
        Me.BAR_BTN_Parastatiko_Apo_Xls_Unitron.Id = 61
        Me.BAR_BTN_Parastatiko_Apo_Xls_Unitron.ImageOptions.Image = CType(resources.GetObject("BAR_BTN_Parastatiko_Apo_Xls_Unitron.ImageOptions.Image"), System.Drawing.Image)
        Me.BAR_BTN_Parastatiko_Apo_Xls_Unitron.ImageOptions.LargeImage = CType(resources.GetObject("BAR_BTN_Parastatiko_Apo_Xls_Unitron.ImageOptions.LargeImage"), System.Drawing.Image)
        Me.BAR_BTN_Parastatiko_Apo_Xls_Unitron.Name = "BAR_BTN_Parastatiko_Apo_Xls_Unitron"
        Me.BAR_BTN_Parastatiko_Apo_Xls_Unitron.Tag = "0AB/0A"
        'BAR_BTN_Akoustika
        Me.BAR_BTN_Akoustika.Caption = "Ακουστικά"
        Me.BAR_BTN_Akoustika.Enabled = False
        Me.BAR_BTN_Akoustika.Id = 65
        Me.BAR_BTN_Akoustika.ImageOptions.Image = My.Resources.Resources.Akoustiko_Icon_16x16
        Me.BAR_BTN_Akoustika.Name = "BAR_BTN_Akoustika"
        Me.BAR_BTN_Akoustika.Tag = "0AB/0A"
        'BarSubItem12
        Me.BarSubItem12.Caption = "Εργαλεία - Λειτουργίες"
        Me.BarSubItem12.Id = 37
        Me.BarSubItem12.ImageOptions.Image = CType(resources.GetObject("BarSubItem12.ImageOptions.Image"), System.Drawing.Image)
        Me.BarSubItem12.ImageOptions.LargeImage = CType(resources.GetObject("BarSubItem12.ImageOptions.LargeImage"), System.Drawing.Image)
        Me.BarSubItem12.LinksPersistInfo.AddRange(New DevExpress.XtraBars.LinkPersistInfo() {New DevExpress.XtraBars.LinkPersistInfo(DevExpress.XtraBars.BarLinkUserDefines.PaintStyle, Me.BAR_BTN_Taxis_AFM, DevExpress.XtraBars.BarItemPaintStyle.CaptionGlyph), New DevExpress.XtraBars.LinkPersistInfo(Me.BAR_BTN_Image_Gallery), New DevExpress.XtraBars.LinkPersistInfo(Me.BAR_BTN_Syndromhtikes_Yphresies), New DevExpress.XtraBars.LinkPersistInfo(Me.BarSubItem2)})
        Me.BarSubItem12.Name = "BarSubItem12"
        Me.BarSubItem12.PaintStyle = DevExpress.XtraBars.BarItemPaintStyle.CaptionGlyph
        Me.BarSubItem12.Tag = "ALL/ALL"
        'BAR_BTN_Taxis_AFM
        Me.BAR_BTN_Taxis_AFM.Caption = "Αναζήτηση Στοιχείων Α.Φ.Μ (Taxis)"
        Me.BAR_BTN_Taxis_AFM.Id = 43
        Me.BAR_BTN_Taxis_AFM.ImageOptions.Image = My.Resources.Resources.gsis_logo_16x16
        Me.BAR_BTN_Taxis_AFM.Name = "BAR_BTN_Taxis_AFM"
        Me.BAR_BTN_Taxis_AFM.Tag = "ALL/ALL"
        'BAR_BTN_Image_Gallery
        Me.BAR_BTN_Image_Gallery.Caption = "Συλλογή Εικόνων"
        Me.BAR_BTN_Image_Gallery.Id = 64
        Me.BAR_BTN_Image_Gallery.ImageOptions.Image = CType(resources.GetObject("BAR_BTN_Image_Gallery.ImageOptions.Image"), System.Drawing.Image)
        Me.BAR_BTN_Image_Gallery.ImageOptions.LargeImage = CType(resources.GetObject("BAR_BTN_Image_Gallery.ImageOptions.LargeImage"), System.Drawing.Image)
        Me.BAR_BTN_Image_Gallery.Name = "BAR_BTN_Image_Gallery"
        Me.BAR_BTN_Image_Gallery.Tag = "ALL/ALL"
        'BAR_BTN_Syndromhtikes_Yphresies
        Me.BAR_BTN_Syndromhtikes_Yphresies.Caption = "Συνδρομητικές Υπηρεσίες"
        Me.BAR_BTN_Syndromhtikes_Yphresies.Id = 70
        Me.BAR_BTN_Syndromhtikes_Yphresies.ImageOptions.Image = CType(resources.GetObject("BAR_BTN_Syndromhtikes_Yphresies.ImageOptions.Image"), System.Drawing.Image)
        Me.BAR_BTN_Syndromhtikes_Yphresies.ImageOptions.LargeImage = CType(resources.GetObject("BAR_BTN_Syndromhtikes_Yphresies.ImageOptions.LargeImage"), System.Drawing.Image)
        Me.BAR_BTN_Syndromhtikes_Yphresies.Name = "BAR_BTN_Syndromhtikes_Yphresies"
        Me.BAR_BTN_Syndromhtikes_Yphresies.Tag = "0E/0E"
        'BarSubItem2
        Me.BarSubItem2.Caption = "Λογιστήριο"
        Me.BarSubItem2.Id = 100
        Me.BarSubItem2.ImageOptions.Image = My.Resources.Resources.project_16x16
        Me.BarSubItem2.ImageOptions.LargeImage = My.Resources.Resources.project_32x32
        Me.BarSubItem2.LinksPersistInfo.AddRange(New DevExpress.XtraBars.LinkPersistInfo() {New DevExpress.XtraBars.LinkPersistInfo(Me.BarSubItem14), New DevExpress.XtraBars.LinkPersistInfo(Me.BAR_BTN_Apodosh_FPA), New DevExpress.XtraBars.LinkPersistInfo(Me.BAR_BTN_Apodosh_Forou), New DevExpress.XtraBars.LinkPersistInfo(Me.BAR_BTN_Apodosh_Tameiwn)})
        Me.BarSubItem2.Name = "BarSubItem2"
        Me.BarSubItem2.Tag = "ALL/ALL"
        'BarSubItem14
        Me.BarSubItem14.Caption = "Διαχείριση Εργαζομένων"
        Me.BarSubItem14.Id = 47
        Me.BarSubItem14.ImageOptions.Image = CType(resources.GetObject("BarSubItem14.ImageOptions.Image"), System.Drawing.Image)
        Me.BarSubItem14.ImageOptions.LargeImage = CType(resources.GetObject("BarSubItem14.ImageOptions.LargeImage"), System.Drawing.Image)
        Me.BarSubItem14.LinksPersistInfo.AddRange(New DevExpress.XtraBars.LinkPersistInfo() {New DevExpress.XtraBars.LinkPersistInfo(Me.BAR_BTN_Ergazomenoi), New DevExpress.XtraBars.LinkPersistInfo(Me.BAR_BTN_Adeies)})
        Me.BarSubItem14.Name = "BarSubItem14"
        Me.BarSubItem14.Tag = "ALL/ALL"
        'BAR_BTN_Ergazomenoi
        Me.BAR_BTN_Ergazomenoi.Caption = "Εργαζόμενοι"
        Me.BAR_BTN_Ergazomenoi.Id = 51
        Me.BAR_BTN_Ergazomenoi.ImageOptions.Image = CType(resources.GetObject("BAR_BTN_Ergazomenoi.ImageOptions.Image"), System.Drawing.Image)
        Me.BAR_BTN_Ergazomenoi.ImageOptions.LargeImage = CType(resources.GetObject("BAR_BTN_Ergazomenoi.ImageOptions.LargeImage"), System.Drawing.Image)
        Me.BAR_BTN_Ergazomenoi.Name = "BAR_BTN_Ergazomenoi"
        Me.BAR_BTN_Ergazomenoi.Tag = "ALL/0C"
        'BAR_BTN_Adeies
        Me.BAR_BTN_Adeies.Caption = "Άδειες"
        Me.BAR_BTN_Adeies.Id = 57
        Me.BAR_BTN_Adeies.ImageOptions.Image = CType(resources.GetObject("BAR_BTN_Adeies.ImageOptions.Image"), System.Drawing.Image)
        Me.BAR_BTN_Adeies.ImageOptions.LargeImage = CType(resources.GetObject("BAR_BTN_Adeies.ImageOptions.LargeImage"), System.Drawing.Image)
        Me.BAR_BTN_Adeies.Name = "BAR_BTN_Adeies"
        Me.BAR_BTN_Adeies.Tag = "ALL/0C"
        'BAR_BTN_Apodosh_FPA
        Me.BAR_BTN_Apodosh_FPA.Caption = "Απόδοση Φ.Π.Α"
        Me.BAR_BTN_Apodosh_FPA.Id = 101
        Me.BAR_BTN_Apodosh_FPA.ImageOptions.Image = My.Resources.Resources.projectdirectory_16x16
        Me.BAR_BTN_Apodosh_FPA.ImageOptions.LargeImage = My.Resources.Resources.projectdirectory_32x32
        Me.BAR_BTN_Apodosh_FPA.Name = "BAR_BTN_Apodosh_FPA"
        Me.BAR_BTN_Apodosh_FPA.Tag = "ALL/0C"
        'BAR_BTN_Apodosh_Forou
        Me.BAR_BTN_Apodosh_Forou.Caption = "Απόδοση Φόρου Εισοδήματος"
        Me.BAR_BTN_Apodosh_Forou.Id = 102
        Me.BAR_BTN_Apodosh_Forou.ImageOptions.Image = My.Resources.Resources.projectdirectory_16x16
        Me.BAR_BTN_Apodosh_Forou.ImageOptions.LargeImage = My.Resources.Resources.projectdirectory_32x32
        Me.BAR_BTN_Apodosh_Forou.Name = "BAR_BTN_Apodosh_Forou"
        Me.BAR_BTN_Apodosh_Forou.Tag = "ALL/0C"
        'BAR_BTN_Apodosh_Tameiwn
        Me.BAR_BTN_Apodosh_Tameiwn.Caption = "Απόδοση Ασφαλιστικών Ταμείων"
        Me.BAR_BTN_Apodosh_Tameiwn.Id = 103
        Me.BAR_BTN_Apodosh_Tameiwn.ImageOptions.Image = CType(resources.GetObject("BAR_BTN_Apodosh_Tameiwn.ImageOptions.Image"), System.Drawing.Image)
        Me.BAR_BTN_Apodosh_Tameiwn.Name = "BAR_BTN_Apodosh_Tameiwn"
        Me.BAR_BTN_Apodosh_Tameiwn.Tag = "ALL/0C"
        'BarSubItem17
        Me.BarSubItem17.Caption = "ERP"
        Me.BarSubItem17.Id = 59
        Me.BarSubItem17.ImageOptions.Image = CType(resources.GetObject("BarSubItem17.ImageOptions.Image"), System.Drawing.Image)
        Me.BarSubItem17.ImageOptions.LargeImage = CType(resources.GetObject("BarSubItem17.ImageOptions.LargeImage"), System.Drawing.Image)
        Me.BarSubItem17.LinksPersistInfo.AddRange(New DevExpress.XtraBars.LinkPersistInfo() {New DevExpress.XtraBars.LinkPersistInfo(Me.BAR_BTN_Pelates), New DevExpress.XtraBars.LinkPersistInfo(Me.BAR_BTN_Promhtheytes), New DevExpress.XtraBars.LinkPersistInfo(Me.BarSubItem21, True)})
        Me.BarSubItem17.Name = "BarSubItem17"
        Me.BarSubItem17.Tag = "ALL/ALL"
        'BAR_BTN_Pelates
        Me.BAR_BTN_Pelates.Caption = "Πελάτες"
        Me.BAR_BTN_Pelates.Id = 67
        Me.BAR_BTN_Pelates.ImageOptions.Image = CType(resources.GetObject("BAR_BTN_Pelates.ImageOptions.Image"), System.Drawing.Image)
        Me.BAR_BTN_Pelates.ImageOptions.LargeImage = CType(resources.GetObject("BAR_BTN_Pelates.ImageOptions.LargeImage"), System.Drawing.Image)
        Me.BAR_BTN_Pelates.Name = "BAR_BTN_Pelates"
        Me.BAR_BTN_Pelates.Tag = "ALL/0F"
        'BAR_BTN_Promhtheytes
        Me.BAR_BTN_Promhtheytes.Caption = "Προμηθευτές"
        Me.BAR_BTN_Promhtheytes.Enabled = False
        Me.BAR_BTN_Promhtheytes.Id = 80
        Me.BAR_BTN_Promhtheytes.ImageOptions.Image = CType(resources.GetObject("BAR_BTN_Promhtheytes.ImageOptions.Image"), System.Drawing.Image)
        Me.BAR_BTN_Promhtheytes.ImageOptions.LargeImage = CType(resources.GetObject("BAR_BTN_Promhtheytes.ImageOptions.LargeImage"), System.Drawing.Image)
        Me.BAR_BTN_Promhtheytes.Name = "BAR_BTN_Promhtheytes"
        'BarSubItem21
        Me.BarSubItem21.Caption = "Αποθήκη"
        Me.BarSubItem21.Id = 88
        Me.BarSubItem21.ImageOptions.Image = CType(resources.GetObject("BarSubItem21.ImageOptions.Image"), System.Drawing.Image)
        Me.BarSubItem21.LinksPersistInfo.AddRange(New DevExpress.XtraBars.LinkPersistInfo() {New DevExpress.XtraBars.LinkPersistInfo(Me.BAR_BTN_Apothikh), New DevExpress.XtraBars.LinkPersistInfo(Me.BAR_BTN_Eidh_Markup), New DevExpress.XtraBars.LinkPersistInfo(Me.BAR_BTN_Apothikh_Me_Texn_Xar), New DevExpress.XtraBars.LinkPersistInfo(Me.BAR_BTN_Epipleon_Kwdikoi_Eidwn), New DevExpress.XtraBars.LinkPersistInfo(Me.BAR_BTN_Sysxetizomena_Eidh), New DevExpress.XtraBars.LinkPersistInfo(Me.BAR_BTN_Apografh_Apothikhs, True), New DevExpress.XtraBars.LinkPersistInfo(Me.BAR_BTN_Eisagwgh_Eidwn)})
        Me.BarSubItem21.Name = "BarSubItem21"
        Me.BarSubItem21.Tag = "ALL/ALL"
        'BAR_BTN_Apothikh
        Me.BAR_BTN_Apothikh.Caption = "Είδη"
        Me.BAR_BTN_Apothikh.Id = 60
        Me.BAR_BTN_Apothikh.ImageOptions.Image = CType(resources.GetObject("BAR_BTN_Apothikh.ImageOptions.Image"), System.Drawing.Image)
        Me.BAR_BTN_Apothikh.ImageOptions.LargeImage = CType(resources.GetObject("BAR_BTN_Apothikh.ImageOptions.LargeImage"), System.Drawing.Image)
        Me.BAR_BTN_Apothikh.Name = "BAR_BTN_Apothikh"
        Me.BAR_BTN_Apothikh.Tag = "ALL/0F"
        'BAR_BTN_Eidh_Markup
        Me.BAR_BTN_Eidh_Markup.Caption = "Είδη - Markup"
        Me.BAR_BTN_Eidh_Markup.Id = 89
        Me.BAR_BTN_Eidh_Markup.ImageOptions.Image = CType(resources.GetObject("BAR_BTN_Eidh_Markup.ImageOptions.Image"), System.Drawing.Image)
        Me.BAR_BTN_Eidh_Markup.Name = "BAR_BTN_Eidh_Markup"
        Me.BAR_BTN_Eidh_Markup.Tag = "ALL/0F"
        'BAR_BTN_Apothikh_Me_Texn_Xar
        Me.BAR_BTN_Apothikh_Me_Texn_Xar.Caption = "Είδη - Mε Τεχνικά Χαρακτηριστικά"
        Me.BAR_BTN_Apothikh_Me_Texn_Xar.Id = 79
        Me.BAR_BTN_Apothikh_Me_Texn_Xar.ImageOptions.Image = CType(resources.GetObject("BAR_BTN_Apothikh_Me_Texn_Xar.ImageOptions.Image"), System.Drawing.Image)
        Me.BAR_BTN_Apothikh_Me_Texn_Xar.ImageOptions.LargeImage = CType(resources.GetObject("BAR_BTN_Apothikh_Me_Texn_Xar.ImageOptions.LargeImage"), System.Drawing.Image)
        Me.BAR_BTN_Apothikh_Me_Texn_Xar.Name = "BAR_BTN_Apothikh_Me_Texn_Xar"
        Me.BAR_BTN_Apothikh_Me_Texn_Xar.Tag = "ALL/0F"
        'BAR_BTN_Epipleon_Kwdikoi_Eidwn
        Me.BAR_BTN_Epipleon_Kwdikoi_Eidwn.Caption = "Είδη - Ειδικοί Κωδικοί Ειδών"
        Me.BAR_BTN_Epipleon_Kwdikoi_Eidwn.Id = 99
        Me.BAR_BTN_Epipleon_Kwdikoi_Eidwn.ImageOptions.Image = CType(resources.GetObject("BAR_BTN_Epipleon_Kwdikoi_Eidwn.ImageOptions.Image"), System.Drawing.Image)
        Me.BAR_BTN_Epipleon_Kwdikoi_Eidwn.Name = "BAR_BTN_Epipleon_Kwdikoi_Eidwn"
        Me.BAR_BTN_Epipleon_Kwdikoi_Eidwn.Tag = "ALL/0F"
        'BAR_BTN_Sysxetizomena_Eidh
        Me.BAR_BTN_Sysxetizomena_Eidh.Caption = "Είδη - Συσχετιζόμενα Είδη"
        Me.BAR_BTN_Sysxetizomena_Eidh.Id = 105
        Me.BAR_BTN_Sysxetizomena_Eidh.ImageOptions.Image = CType(resources.GetObject("BAR_BTN_Sysxetizomena_Eidh.ImageOptions.Image"), System.Drawing.Image)
        Me.BAR_BTN_Sysxetizomena_Eidh.Name = "BAR_BTN_Sysxetizomena_Eidh"
        Me.BAR_BTN_Sysxetizomena_Eidh.Tag = "ALL/0F"
        'BAR_BTN_Apografh_Apothikhs
        Me.BAR_BTN_Apografh_Apothikhs.Caption = "Απογραφή Ειδών Αποθήκης"
        Me.BAR_BTN_Apografh_Apothikhs.Id = 68
        Me.BAR_BTN_Apografh_Apothikhs.ImageOptions.Image = CType(resources.GetObject("BAR_BTN_Apografh_Apothikhs.ImageOptions.Image"), System.Drawing.Image)
        Me.BAR_BTN_Apografh_Apothikhs.ImageOptions.LargeImage = CType(resources.GetObject("BAR_BTN_Apografh_Apothikhs.ImageOptions.LargeImage"), System.Drawing.Image)
        Me.BAR_BTN_Apografh_Apothikhs.Name = "BAR_BTN_Apografh_Apothikhs"
        Me.BAR_BTN_Apografh_Apothikhs.Tag = "ALL/0G"
        'BAR_BTN_Eisagwgh_Eidwn
        Me.BAR_BTN_Eisagwgh_Eidwn.Caption = "Εισαγωγή Ειδών Αποθήκης"
        Me.BAR_BTN_Eisagwgh_Eidwn.Id = 85
        Me.BAR_BTN_Eisagwgh_Eidwn.ImageOptions.Image = CType(resources.GetObject("BAR_BTN_Eisagwgh_Eidwn.ImageOptions.Image"), System.Drawing.Image)
        Me.BAR_BTN_Eisagwgh_Eidwn.ImageOptions.LargeImage = CType(resources.GetObject("BAR_BTN_Eisagwgh_Eidwn.ImageOptions.LargeImage"), System.Drawing.Image)
        Me.BAR_BTN_Eisagwgh_Eidwn.Name = "BAR_BTN_Eisagwgh_Eidwn"
        Me.BAR_BTN_Eisagwgh_Eidwn.Tag = "ALL/0F"
        'BarSubItem5
        Me.BarSubItem5.Caption = "Αναφορές"
        Me.BarSubItem5.Id = 18
        Me.BarSubItem5.ImageOptions.Image = CType(resources.GetObject("BarSubItem5.ImageOptions.Image"), System.Drawing.Image)
        Me.BarSubItem5.ImageOptions.LargeImage = CType(resources.GetObject("BarSubItem5.ImageOptions.LargeImage"), System.Drawing.Image)
        Me.BarSubItem5.LinksPersistInfo.AddRange(New DevExpress.XtraBars.LinkPersistInfo() {New DevExpress.XtraBars.LinkPersistInfo(Me.BarSubItem6), New DevExpress.XtraBars.LinkPersistInfo(Me.BarSubItem11), New DevExpress.XtraBars.LinkPersistInfo(Me.BarSubItem8), New DevExpress.XtraBars.LinkPersistInfo(Me.BarSubItem7), New DevExpress.XtraBars.LinkPersistInfo(Me.BarSubItem10), New DevExpress.XtraBars.LinkPersistInfo(Me.BarSubItem18)})
        Me.BarSubItem5.Name = "BarSubItem5"
        Me.BarSubItem5.PaintStyle = DevExpress.XtraBars.BarItemPaintStyle.CaptionGlyph
        Me.BarSubItem5.Tag = "ALL/ALL"
        'BarSubItem6
        Me.BarSubItem6.Caption = "ElleDor"
        Me.BarSubItem6.Id = 19
        Me.BarSubItem6.ImageOptions.Image = My.Resources.Resources.elledor_16x16
        Me.BarSubItem6.LinksPersistInfo.AddRange(New DevExpress.XtraBars.LinkPersistInfo() {New DevExpress.XtraBars.LinkPersistInfo(Me.BAR_BTN_Reports_Telos_Etoimothtas), New DevExpress.XtraBars.LinkPersistInfo(Me.BAR_BTN_Reports_Pwlhseis_Akoustikwn), New DevExpress.XtraBars.LinkPersistInfo(Me.BAR_BTN_Reports_Pwlhseis_Akoustikwn_Group_Eidos), New DevExpress.XtraBars.LinkPersistInfo(Me.BAR_BTN_Sales_Data)})
        Me.BarSubItem6.Name = "BarSubItem6"
        Me.BarSubItem6.Tag = "0AB/0AB"
        'BAR_BTN_Reports_Telos_Etoimothtas
        Me.BAR_BTN_Reports_Telos_Etoimothtas.Caption = "Τέλος Ετοιμότητας"
        Me.BAR_BTN_Reports_Telos_Etoimothtas.Id = 20
        Me.BAR_BTN_Reports_Telos_Etoimothtas.ImageOptions.Image = CType(resources.GetObject("BAR_BTN_Reports_Telos_Etoimothtas.ImageOptions.Image"), System.Drawing.Image)
        Me.BAR_BTN_Reports_Telos_Etoimothtas.Name = "BAR_BTN_Reports_Telos_Etoimothtas"
        Me.BAR_BTN_Reports_Telos_Etoimothtas.Tag = "0AB/0A"
        'BAR_BTN_Reports_Pwlhseis_Akoustikwn
        Me.BAR_BTN_Reports_Pwlhseis_Akoustikwn.Caption = "Πωλήσεις Ακουστικών"
        Me.BAR_BTN_Reports_Pwlhseis_Akoustikwn.Id = 55
        Me.BAR_BTN_Reports_Pwlhseis_Akoustikwn.ImageOptions.Image = CType(resources.GetObject("BAR_BTN_Reports_Pwlhseis_Akoustikwn.ImageOptions.Image"), System.Drawing.Image)
        Me.BAR_BTN_Reports_Pwlhseis_Akoustikwn.Name = "BAR_BTN_Reports_Pwlhseis_Akoustikwn"
        Me.BAR_BTN_Reports_Pwlhseis_Akoustikwn.Tag = "0AB/0A"
        'BAR_BTN_Reports_Pwlhseis_Akoustikwn_Group_Eidos
        Me.BAR_BTN_Reports_Pwlhseis_Akoustikwn_Group_Eidos.Caption = "Πωλήσεις Ακουστικών (Ομαδοποίηση Ειδών)"
        Me.BAR_BTN_Reports_Pwlhseis_Akoustikwn_Group_Eidos.Id = 46
        Me.BAR_BTN_Reports_Pwlhseis_Akoustikwn_Group_Eidos.ImageOptions.Image = CType(resources.GetObject("BAR_BTN_Reports_Pwlhseis_Akoustikwn_Group_Eidos.ImageOptions.Image"), System.Drawing.Image)
        Me.BAR_BTN_Reports_Pwlhseis_Akoustikwn_Group_Eidos.Name = "BAR_BTN_Reports_Pwlhseis_Akoustikwn_Group_Eidos"
        Me.BAR_BTN_Reports_Pwlhseis_Akoustikwn_Group_Eidos.Tag = "0AB/0A"
        'BAR_BTN_Sales_Data
        Me.BAR_BTN_Sales_Data.Caption = "Sales Data"
        Me.BAR_BTN_Sales_Data.Id = 96
        Me.BAR_BTN_Sales_Data.ImageOptions.Image = CType(resources.GetObject("BAR_BTN_Sales_Data.ImageOptions.Image"), System.Drawing.Image)
        Me.BAR_BTN_Sales_Data.Name = "BAR_BTN_Sales_Data"
        Me.BAR_BTN_Sales_Data.Tag = "0AB/0A"
        'BarSubItem11
        Me.BarSubItem11.Caption = "Λογιστηρίου"
        Me.BarSubItem11.Id = 34
        Me.BarSubItem11.ImageOptions.Image = CType(resources.GetObject("BarSubItem11.ImageOptions.Image"), System.Drawing.Image)
        Me.BarSubItem11.ImageOptions.LargeImage = CType(resources.GetObject("BarSubItem11.ImageOptions.LargeImage"), System.Drawing.Image)
        Me.BarSubItem11.LinksPersistInfo.AddRange(New DevExpress.XtraBars.LinkPersistInfo() {New DevExpress.XtraBars.LinkPersistInfo(Me.BAR_BTN_Tziros_Pelatwn), New DevExpress.XtraBars.LinkPersistInfo(Me.BAR_BTN_Tziros_Promhtheytwn), New DevExpress.XtraBars.LinkPersistInfo(Me.BAR_BTN_Esoda_Eksoda)})
        Me.BarSubItem11.Name = "BarSubItem11"
        Me.BarSubItem11.Tag = "ALL/ALL"
        'BAR_BTN_Tziros_Pelatwn
        Me.BAR_BTN_Tziros_Pelatwn.Caption = "Τζίρος Πελατών"
        Me.BAR_BTN_Tziros_Pelatwn.Id = 35
        Me.BAR_BTN_Tziros_Pelatwn.ImageOptions.Image = CType(resources.GetObject("BAR_BTN_Tziros_Pelatwn.ImageOptions.Image"), System.Drawing.Image)
        Me.BAR_BTN_Tziros_Pelatwn.ImageOptions.LargeImage = CType(resources.GetObject("BAR_BTN_Tziros_Pelatwn.ImageOptions.LargeImage"), System.Drawing.Image)
        Me.BAR_BTN_Tziros_Pelatwn.Name = "BAR_BTN_Tziros_Pelatwn"
        Me.BAR_BTN_Tziros_Pelatwn.Tag = "ALL/0I"
        'BAR_BTN_Tziros_Promhtheytwn
        Me.BAR_BTN_Tziros_Promhtheytwn.Caption = "Τζίρος Προμηθευτών"
        Me.BAR_BTN_Tziros_Promhtheytwn.Id = 36
        Me.BAR_BTN_Tziros_Promhtheytwn.ImageOptions.Image = CType(resources.GetObject("BAR_BTN_Tziros_Promhtheytwn.ImageOptions.Image"), System.Drawing.Image)
        Me.BAR_BTN_Tziros_Promhtheytwn.ImageOptions.LargeImage = CType(resources.GetObject("BAR_BTN_Tziros_Promhtheytwn.ImageOptions.LargeImage"), System.Drawing.Image)
        Me.BAR_BTN_Tziros_Promhtheytwn.Name = "BAR_BTN_Tziros_Promhtheytwn"
        Me.BAR_BTN_Tziros_Promhtheytwn.Tag = "ALL/0I"
        'BAR_BTN_Esoda_Eksoda
        Me.BAR_BTN_Esoda_Eksoda.Caption = "Έσοδα - Έξοδα"
        Me.BAR_BTN_Esoda_Eksoda.Id = 41
        Me.BAR_BTN_Esoda_Eksoda.ImageOptions.Image = CType(resources.GetObject("BAR_BTN_Esoda_Eksoda.ImageOptions.Image"), System.Drawing.Image)
        Me.BAR_BTN_Esoda_Eksoda.ImageOptions.LargeImage = CType(resources.GetObject("BAR_BTN_Esoda_Eksoda.ImageOptions.LargeImage"), System.Drawing.Image)
        Me.BAR_BTN_Esoda_Eksoda.Name = "BAR_BTN_Esoda_Eksoda"
        Me.BAR_BTN_Esoda_Eksoda.Tag = "ALL/0I"
        'BarSubItem8
        Me.BarSubItem8.Caption = "Αγορών - Πωλήσεων"
        Me.BarSubItem8.Id = 24
        Me.BarSubItem8.ImageOptions.Image = CType(resources.GetObject("BarSubItem8.ImageOptions.Image"), System.Drawing.Image)
        Me.BarSubItem8.ImageOptions.LargeImage = CType(resources.GetObject("BarSubItem8.ImageOptions.LargeImage"), System.Drawing.Image)
        Me.BarSubItem8.LinksPersistInfo.AddRange(New DevExpress.XtraBars.LinkPersistInfo() {New DevExpress.XtraBars.LinkPersistInfo(Me.BAR_BTN_Kinhseis_Eidwn_Pwlhseis, True), New DevExpress.XtraBars.LinkPersistInfo(Me.BAR_BTN_Kinhseis_Eidwn_Agores), New DevExpress.XtraBars.LinkPersistInfo(Me.BAR_BTN_Kinhseis_Eidwn_Pwlhseis_Statistiko, True), New DevExpress.XtraBars.LinkPersistInfo(DevExpress.XtraBars.BarLinkUserDefines.PaintStyle, Me.BAR_BTN_Kinhseis_Eidwn_Agores_Statistiko, DevExpress.XtraBars.BarItemPaintStyle.CaptionGlyph), New DevExpress.XtraBars.LinkPersistInfo(Me.BAR_ΒΤΝ_Agores_Pwlhseis, True)})
        Me.BarSubItem8.Name = "BarSubItem8"
        Me.BarSubItem8.Tag = "ALL/ALL"
        'BAR_BTN_Kinhseis_Eidwn_Pwlhseis
        Me.BAR_BTN_Kinhseis_Eidwn_Pwlhseis.Caption = "Κινήσεις Ειδών - Από Πωλήσεις"
        Me.BAR_BTN_Kinhseis_Eidwn_Pwlhseis.Id = 56
        Me.BAR_BTN_Kinhseis_Eidwn_Pwlhseis.ImageOptions.Image = CType(resources.GetObject("BAR_BTN_Kinhseis_Eidwn_Pwlhseis.ImageOptions.Image"), System.Drawing.Image)
        Me.BAR_BTN_Kinhseis_Eidwn_Pwlhseis.ImageOptions.LargeImage = CType(resources.GetObject("BAR_BTN_Kinhseis_Eidwn_Pwlhseis.ImageOptions.LargeImage"), System.Drawing.Image)
        Me.BAR_BTN_Kinhseis_Eidwn_Pwlhseis.Name = "BAR_BTN_Kinhseis_Eidwn_Pwlhseis"
        Me.BAR_BTN_Kinhseis_Eidwn_Pwlhseis.Tag = "ALL/0J"
        'BAR_BTN_Kinhseis_Eidwn_Agores
        Me.BAR_BTN_Kinhseis_Eidwn_Agores.Caption = "Κινήσεις Ειδών - Από Αγορές"
        Me.BAR_BTN_Kinhseis_Eidwn_Agores.Id = 58
        Me.BAR_BTN_Kinhseis_Eidwn_Agores.ImageOptions.Image = CType(resources.GetObject("BAR_BTN_Kinhseis_Eidwn_Agores.ImageOptions.Image"), System.Drawing.Image)
        Me.BAR_BTN_Kinhseis_Eidwn_Agores.ImageOptions.LargeImage = CType(resources.GetObject("BAR_BTN_Kinhseis_Eidwn_Agores.ImageOptions.LargeImage"), System.Drawing.Image)
        Me.BAR_BTN_Kinhseis_Eidwn_Agores.Name = "BAR_BTN_Kinhseis_Eidwn_Agores"
        Me.BAR_BTN_Kinhseis_Eidwn_Agores.Tag = "ALL/0J"
        'BAR_BTN_Kinhseis_Eidwn_Pwlhseis_Statistiko
        Me.BAR_BTN_Kinhseis_Eidwn_Pwlhseis_Statistiko.Caption = "Κινήσεις Ειδών - Από Πωλήσεις (Στατιστικό)"
        Me.BAR_BTN_Kinhseis_Eidwn_Pwlhseis_Statistiko.Id = 90
        Me.BAR_BTN_Kinhseis_Eidwn_Pwlhseis_Statistiko.ImageOptions.Image = My.Resources.Resources.report_16x16
        Me.BAR_BTN_Kinhseis_Eidwn_Pwlhseis_Statistiko.ImageOptions.LargeImage = My.Resources.Resources.report_32x32
        Me.BAR_BTN_Kinhseis_Eidwn_Pwlhseis_Statistiko.Name = "BAR_BTN_Kinhseis_Eidwn_Pwlhseis_Statistiko"
        Me.BAR_BTN_Kinhseis_Eidwn_Pwlhseis_Statistiko.Tag = "ALL/0J"
        'BAR_BTN_Kinhseis_Eidwn_Agores_Statistiko
        Me.BAR_BTN_Kinhseis_Eidwn_Agores_Statistiko.Caption = "Κινήσεις Ειδών - Από Αγορές (Στατιστικό)"
        Me.BAR_BTN_Kinhseis_Eidwn_Agores_Statistiko.Id = 66
        Me.BAR_BTN_Kinhseis_Eidwn_Agores_Statistiko.ImageOptions.Image = My.Resources.Resources.report_16x16
        Me.BAR_BTN_Kinhseis_Eidwn_Agores_Statistiko.ImageOptions.LargeImage = My.Resources.Resources.report_32x32
        Me.BAR_BTN_Kinhseis_Eidwn_Agores_Statistiko.Name = "BAR_BTN_Kinhseis_Eidwn_Agores_Statistiko"
        Me.BAR_BTN_Kinhseis_Eidwn_Agores_Statistiko.Tag = "ALL/0J"
        'BAR_ΒΤΝ_Agores_Pwlhseis
        Me.BAR_ΒΤΝ_Agores_Pwlhseis.Caption = "Αγορές - Πωλήσεις"
        Me.BAR_ΒΤΝ_Agores_Pwlhseis.Enabled = False
        Me.BAR_ΒΤΝ_Agores_Pwlhseis.Id = 25
        Me.BAR_ΒΤΝ_Agores_Pwlhseis.Name = "BAR_ΒΤΝ_Agores_Pwlhseis"
        Me.BAR_ΒΤΝ_Agores_Pwlhseis.Tag = "ALL/0"
        'BarSubItem7
        Me.BarSubItem7.Caption = "Πελατών"
        Me.BarSubItem7.Id = 21
        Me.BarSubItem7.ImageOptions.Image = CType(resources.GetObject("BarSubItem7.ImageOptions.Image"), System.Drawing.Image)
        Me.BarSubItem7.ImageOptions.LargeImage = CType(resources.GetObject("BarSubItem7.ImageOptions.LargeImage"), System.Drawing.Image)
        Me.BarSubItem7.LinksPersistInfo.AddRange(New DevExpress.XtraBars.LinkPersistInfo() {New DevExpress.XtraBars.LinkPersistInfo(Me.BAR_BTN_Paraggelies_Pelatwn_Report), New DevExpress.XtraBars.LinkPersistInfo(Me.BAR_BTN_Oikonomikh_Kartela_Pelath), New DevExpress.XtraBars.LinkPersistInfo(Me.BAR_BTN_Ypoloipa_Pelatwn)})
        Me.BarSubItem7.Name = "BarSubItem7"
        Me.BarSubItem7.Tag = "ALL/ALL"
        'BAR_BTN_Paraggelies_Pelatwn_Report
        Me.BAR_BTN_Paraggelies_Pelatwn_Report.Caption = "Παραγγελίες"
        Me.BAR_BTN_Paraggelies_Pelatwn_Report.Id = 94
        Me.BAR_BTN_Paraggelies_Pelatwn_Report.ImageOptions.Image = CType(resources.GetObject("BAR_BTN_Paraggelies_Pelatwn_Report.ImageOptions.Image"), System.Drawing.Image)
        Me.BAR_BTN_Paraggelies_Pelatwn_Report.Name = "BAR_BTN_Paraggelies_Pelatwn_Report"
        Me.BAR_BTN_Paraggelies_Pelatwn_Report.Tag = "ALL/0K"
        'BAR_BTN_Oikonomikh_Kartela_Pelath
        Me.BAR_BTN_Oikonomikh_Kartela_Pelath.Caption = "Οικονομική Καρτέλα"
        Me.BAR_BTN_Oikonomikh_Kartela_Pelath.Id = 22
        Me.BAR_BTN_Oikonomikh_Kartela_Pelath.ImageOptions.Image = CType(resources.GetObject("BAR_BTN_Oikonomikh_Kartela_Pelath.ImageOptions.Image"), System.Drawing.Image)
        Me.BAR_BTN_Oikonomikh_Kartela_Pelath.ImageOptions.LargeImage = CType(resources.GetObject("BAR_BTN_Oikonomikh_Kartela_Pelath.ImageOptions.LargeImage"), System.Drawing.Image)
        Me.BAR_BTN_Oikonomikh_Kartela_Pelath.Name = "BAR_BTN_Oikonomikh_Kartela_Pelath"
        Me.BAR_BTN_Oikonomikh_Kartela_Pelath.Tag = "ALL/0K"
        'BAR_BTN_Ypoloipa_Pelatwn
        Me.BAR_BTN_Ypoloipa_Pelatwn.Caption = "Υπόλοιπα / Ενηλικίωση Υπολοίπων"
        Me.BAR_BTN_Ypoloipa_Pelatwn.Id = 23
        Me.BAR_BTN_Ypoloipa_Pelatwn.ImageOptions.Image = CType(resources.GetObject("BAR_BTN_Ypoloipa_Pelatwn.ImageOptions.Image"), System.Drawing.Image)
        Me.BAR_BTN_Ypoloipa_Pelatwn.ImageOptions.LargeImage = CType(resources.GetObject("BAR_BTN_Ypoloipa_Pelatwn.ImageOptions.LargeImage"), System.Drawing.Image)
        Me.BAR_BTN_Ypoloipa_Pelatwn.Name = "BAR_BTN_Ypoloipa_Pelatwn"
        Me.BAR_BTN_Ypoloipa_Pelatwn.Tag = "ALL/0K"
        'BarSubItem10
        Me.BarSubItem10.Caption = "Προμηθευτών"
        Me.BarSubItem10.Id = 30
        Me.BarSubItem10.ImageOptions.Image = CType(resources.GetObject("BarSubItem10.ImageOptions.Image"), System.Drawing.Image)
        Me.BarSubItem10.ImageOptions.LargeImage = CType(resources.GetObject("BarSubItem10.ImageOptions.LargeImage"), System.Drawing.Image)
        Me.BarSubItem10.LinksPersistInfo.AddRange(New DevExpress.XtraBars.LinkPersistInfo() {New DevExpress.XtraBars.LinkPersistInfo(Me.BarButtonItem6), New DevExpress.XtraBars.LinkPersistInfo(Me.BarButtonItem7)})
        Me.BarSubItem10.Name = "BarSubItem10"
        Me.BarSubItem10.Tag = "ALL/ALL"
        'BarButtonItem6
        Me.BarButtonItem6.Caption = "Οικονομική Καρτέλα"
        Me.BarButtonItem6.Enabled = False
        Me.BarButtonItem6.Id = 32
        Me.BarButtonItem6.ImageOptions.Image = CType(resources.GetObject("BarButtonItem6.ImageOptions.Image"), System.Drawing.Image)
        Me.BarButtonItem6.ImageOptions.LargeImage = CType(resources.GetObject("BarButtonItem6.ImageOptions.LargeImage"), System.Drawing.Image)
        Me.BarButtonItem6.Name = "BarButtonItem6"
        Me.BarButtonItem6.Tag = "ALL/0"
        'BarButtonItem7
        Me.BarButtonItem7.Caption = "Υπόλοιπα / Ενηλικίωση Υπολοίπων"
        Me.BarButtonItem7.Enabled = False
        Me.BarButtonItem7.Id = 33
        Me.BarButtonItem7.ImageOptions.Image = CType(resources.GetObject("BarButtonItem7.ImageOptions.Image"), System.Drawing.Image)
        Me.BarButtonItem7.ImageOptions.LargeImage = CType(resources.GetObject("BarButtonItem7.ImageOptions.LargeImage"), System.Drawing.Image)
        Me.BarButtonItem7.Name = "BarButtonItem7"
        Me.BarButtonItem7.Tag = "ALL/0"
        'BarSubItem18
        Me.BarSubItem18.Caption = "Αποθήκης"
        Me.BarSubItem18.Id = 62
        Me.BarSubItem18.ImageOptions.Image = CType(resources.GetObject("BarSubItem18.ImageOptions.Image"), System.Drawing.Image)
        Me.BarSubItem18.ImageOptions.LargeImage = CType(resources.GetObject("BarSubItem18.ImageOptions.LargeImage"), System.Drawing.Image)
        Me.BarSubItem18.LinksPersistInfo.AddRange(New DevExpress.XtraBars.LinkPersistInfo() {New DevExpress.XtraBars.LinkPersistInfo(Me.BAR_BTN_Serial_Numbers), New DevExpress.XtraBars.LinkPersistInfo(Me.BAR_BTN_Ypoloipa_Apothikwn)})
        Me.BarSubItem18.Name = "BarSubItem18"
        Me.BarSubItem18.Tag = "ALL/ALL"
        'BAR_BTN_Serial_Numbers
        Me.BAR_BTN_Serial_Numbers.Caption = "Κατάσταση Serial Numbers"
        Me.BAR_BTN_Serial_Numbers.Id = 63
        Me.BAR_BTN_Serial_Numbers.ImageOptions.Image = CType(resources.GetObject("BAR_BTN_Serial_Numbers.ImageOptions.Image"), System.Drawing.Image)
        Me.BAR_BTN_Serial_Numbers.ImageOptions.LargeImage = CType(resources.GetObject("BAR_BTN_Serial_Numbers.ImageOptions.LargeImage"), System.Drawing.Image)
        Me.BAR_BTN_Serial_Numbers.Name = "BAR_BTN_Serial_Numbers"
        Me.BAR_BTN_Serial_Numbers.Tag = "ALL/0L"
        'BAR_BTN_Ypoloipa_Apothikwn
        Me.BAR_BTN_Ypoloipa_Apothikwn.Caption = "Υπόλοιπα Αποθηκών"
        Me.BAR_BTN_Ypoloipa_Apothikwn.Id = 106
        Me.BAR_BTN_Ypoloipa_Apothikwn.ImageOptions.Image = CType(resources.GetObject("BAR_BTN_Ypoloipa_Apothikwn.ImageOptions.Image"), System.Drawing.Image)
        Me.BAR_BTN_Ypoloipa_Apothikwn.Name = "BAR_BTN_Ypoloipa_Apothikwn"
        Me.BAR_BTN_Ypoloipa_Apothikwn.Tag = "ALL/0L"
        'BarSubItem4
        Me.BarSubItem4.Caption = "Ρουτίνες"
        Me.BarSubItem4.Id = 14
        Me.BarSubItem4.ImageOptions.Image = CType(resources.GetObject("BarSubItem4.ImageOptions.Image"), System.Drawing.Image)
        Me.BarSubItem4.ImageOptions.LargeImage = CType(resources.GetObject("BarSubItem4.ImageOptions.LargeImage"), System.Drawing.Image)
        Me.BarSubItem4.Name = "BarSubItem4"
        Me.BarSubItem4.PaintStyle = DevExpress.XtraBars.BarItemPaintStyle.CaptionGlyph
        Me.BarSubItem4.Tag = "ALL/ALL"
        'BarSubItem1
        Me.BarSubItem1.Caption = "Ρυθμίσεις"
        Me.BarSubItem1.Id = 0
        Me.BarSubItem1.ImageOptions.Image = CType(resources.GetObject("BarSubItem1.ImageOptions.Image"), System.Drawing.Image)
        Me.BarSubItem1.ImageOptions.LargeImage = CType(resources.GetObject("BarSubItem1.ImageOptions.LargeImage"), System.Drawing.Image)
        Me.BarSubItem1.LinksPersistInfo.AddRange(New DevExpress.XtraBars.LinkPersistInfo() {New DevExpress.XtraBars.LinkPersistInfo(Me.BAR_BTN_Settings_Serial_Number), New DevExpress.XtraBars.LinkPersistInfo(DevExpress.XtraBars.BarLinkUserDefines.PaintStyle, Me.BAR_BTN_Settings_SQL_Server_Connection, DevExpress.XtraBars.BarItemPaintStyle.CaptionGlyph), New DevExpress.XtraBars.LinkPersistInfo(Me.BAR_BTN_Settings_Upd_Server_Connection), New DevExpress.XtraBars.LinkPersistInfo(Me.BarSubItem22), New DevExpress.XtraBars.LinkPersistInfo(DevExpress.XtraBars.BarLinkUserDefines.PaintStyle, Me.BAR_BTN_Settings_TaxisNet, DevExpress.XtraBars.BarItemPaintStyle.CaptionGlyph), New DevExpress.XtraBars.LinkPersistInfo(Me.BTN_Settings_Reports), New DevExpress.XtraBars.LinkPersistInfo(Me.BTN_BTN_Settings_Labels), New DevExpress.XtraBars.LinkPersistInfo(Me.BarSubItem9), New DevExpress.XtraBars.LinkPersistInfo(Me.BarSubItem3), New DevExpress.XtraBars.LinkPersistInfo(Me.BAR_BTN_Settings_Export), New DevExpress.XtraBars.LinkPersistInfo(Me.BarSubItem15)})
        Me.BarSubItem1.Name = "BarSubItem1"
        Me.BarSubItem1.PaintStyle = DevExpress.XtraBars.BarItemPaintStyle.CaptionGlyph
        Me.BarSubItem1.Tag = "ALL/ALL"
        'BAR_BTN_Settings_Serial_Number
        Me.BAR_BTN_Settings_Serial_Number.Caption = "Έλεγχος Serial Number"
        Me.BAR_BTN_Settings_Serial_Number.Id = 2
        Me.BAR_BTN_Settings_Serial_Number.ImageOptions.Image = CType(resources.GetObject("BAR_BTN_Settings_Serial_Number.ImageOptions.Image"), System.Drawing.Image)
        Me.BAR_BTN_Settings_Serial_Number.ImageOptions.LargeImage = CType(resources.GetObject("BAR_BTN_Settings_Serial_Number.ImageOptions.LargeImage"), System.Drawing.Image)
        Me.BAR_BTN_Settings_Serial_Number.Name = "BAR_BTN_Settings_Serial_Number"
        Me.BAR_BTN_Settings_Serial_Number.Tag = "ALL/ALL"
        'BAR_BTN_Settings_SQL_Server_Connection
        Me.BAR_BTN_Settings_SQL_Server_Connection.Caption = "Ρύθμιση MySQL Server"
        Me.BAR_BTN_Settings_SQL_Server_Connection.Id = 1
        Me.BAR_BTN_Settings_SQL_Server_Connection.ImageOptions.Image = CType(resources.GetObject("BAR_BTN_Settings_SQL_Server_Connection.ImageOptions.Image"), System.Drawing.Image)
        Me.BAR_BTN_Settings_SQL_Server_Connection.ImageOptions.LargeImage = CType(resources.GetObject("BAR_BTN_Settings_SQL_Server_Connection.ImageOptions.LargeImage"), System.Drawing.Image)
        Me.BAR_BTN_Settings_SQL_Server_Connection.Name = "BAR_BTN_Settings_SQL_Server_Connection"
        Me.BAR_BTN_Settings_SQL_Server_Connection.Tag = "ALL/ALL"
        'BAR_BTN_Settings_Upd_Server_Connection
        Me.BAR_BTN_Settings_Upd_Server_Connection.AccessibleRole = System.Windows.Forms.AccessibleRole.Clock
        Me.BAR_BTN_Settings_Upd_Server_Connection.Caption = "Ρύθμιση Update Server"
        Me.BAR_BTN_Settings_Upd_Server_Connection.Id = 6
        Me.BAR_BTN_Settings_Upd_Server_Connection.ImageOptions.Image = CType(resources.GetObject("BAR_BTN_Settings_Upd_Server_Connection.ImageOptions.Image"), System.Drawing.Image)
        Me.BAR_BTN_Settings_Upd_Server_Connection.ImageOptions.LargeImage = CType(resources.GetObject("BAR_BTN_Settings_Upd_Server_Connection.ImageOptions.LargeImage"), System.Drawing.Image)
        Me.BAR_BTN_Settings_Upd_Server_Connection.Name = "BAR_BTN_Settings_Upd_Server_Connection"
        Me.BAR_BTN_Settings_Upd_Server_Connection.Tag = "ALL/ALL"
        'BarSubItem22
        Me.BarSubItem22.Caption = "Βοηθητικοί Πίνακες"
        Me.BarSubItem22.Id = 92
        Me.BarSubItem22.ImageOptions.Image = CType(resources.GetObject("BarSubItem22.ImageOptions.Image"), System.Drawing.Image)
        Me.BarSubItem22.LinksPersistInfo.AddRange(New DevExpress.XtraBars.LinkPersistInfo() {New DevExpress.XtraBars.LinkPersistInfo(DevExpress.XtraBars.BarLinkUserDefines.PaintStyle, Me.BAR_BTN_Pinakes_Poleis, DevExpress.XtraBars.BarItemPaintStyle.CaptionGlyph)})
        Me.BarSubItem22.Name = "BarSubItem22"
        'BAR_BTN_Pinakes_Poleis
        Me.BAR_BTN_Pinakes_Poleis.Caption = "Πόλεις"
        Me.BAR_BTN_Pinakes_Poleis.Id = 93
        Me.BAR_BTN_Pinakes_Poleis.ImageOptions.Image = CType(resources.GetObject("BAR_BTN_Pinakes_Poleis.ImageOptions.Image"), System.Drawing.Image)
        Me.BAR_BTN_Pinakes_Poleis.Name = "BAR_BTN_Pinakes_Poleis"
        Me.BAR_BTN_Pinakes_Poleis.Tag = "ALL/ALL"
        'BAR_BTN_Settings_TaxisNet
        Me.BAR_BTN_Settings_TaxisNet.Caption = "Ρύθμιση Taxis"
        Me.BAR_BTN_Settings_TaxisNet.Id = 44
        Me.BAR_BTN_Settings_TaxisNet.ImageOptions.Image = My.Resources.Resources.gsis_logo_16x16
        Me.BAR_BTN_Settings_TaxisNet.Name = "BAR_BTN_Settings_TaxisNet"
        Me.BAR_BTN_Settings_TaxisNet.Tag = "ALL/ALL"
        'BTN_Settings_Reports
        Me.BTN_Settings_Reports.Caption = "Ρυθμίσεις Αναφορών"
        Me.BTN_Settings_Reports.Enabled = False
        Me.BTN_Settings_Reports.Id = 31
        Me.BTN_Settings_Reports.ImageOptions.Image = CType(resources.GetObject("BTN_Settings_Reports.ImageOptions.Image"), System.Drawing.Image)
        Me.BTN_Settings_Reports.ImageOptions.LargeImage = CType(resources.GetObject("BTN_Settings_Reports.ImageOptions.LargeImage"), System.Drawing.Image)
        Me.BTN_Settings_Reports.Name = "BTN_Settings_Reports"
        Me.BTN_Settings_Reports.Tag = "ALL/0"
        'BTN_BTN_Settings_Labels
        Me.BTN_BTN_Settings_Labels.Caption = "Ρυθμίσεις Ετικετών"
        Me.BTN_BTN_Settings_Labels.Id = 45
        Me.BTN_BTN_Settings_Labels.ImageOptions.Image = CType(resources.GetObject("BTN_BTN_Settings_Labels.ImageOptions.Image"), System.Drawing.Image)
        Me.BTN_BTN_Settings_Labels.ImageOptions.LargeImage = CType(resources.GetObject("BTN_BTN_Settings_Labels.ImageOptions.LargeImage"), System.Drawing.Image)
        Me.BTN_BTN_Settings_Labels.Name = "BTN_BTN_Settings_Labels"
        Me.BTN_BTN_Settings_Labels.Tag = "ALL/0"
        'BarSubItem9
        Me.BarSubItem9.Caption = "Ρυθμίσεις Επικοινωνίας"
        Me.BarSubItem9.Id = 28
        Me.BarSubItem9.ImageOptions.Image = CType(resources.GetObject("BarSubItem9.ImageOptions.Image"), System.Drawing.Image)
        Me.BarSubItem9.ImageOptions.LargeImage = CType(resources.GetObject("BarSubItem9.ImageOptions.LargeImage"), System.Drawing.Image)
        Me.BarSubItem9.LinksPersistInfo.AddRange(New DevExpress.XtraBars.LinkPersistInfo() {New DevExpress.XtraBars.LinkPersistInfo(Me.BAR_BTN_Settings_Mail_Server), New DevExpress.XtraBars.LinkPersistInfo(Me.BAR_BTN_Settings_SMS_Server), New DevExpress.XtraBars.LinkPersistInfo(Me.BAR_BTN_Settings_Apostoles)})
        Me.BarSubItem9.Name = "BarSubItem9"
        Me.BarSubItem9.Tag = "ALL/0"
        'BAR_BTN_Settings_Mail_Server
        Me.BAR_BTN_Settings_Mail_Server.Caption = "Σύνδεση με Mail Server"
        Me.BAR_BTN_Settings_Mail_Server.Id = 26
        Me.BAR_BTN_Settings_Mail_Server.ImageOptions.Image = CType(resources.GetObject("BAR_BTN_Settings_Mail_Server.ImageOptions.Image"), System.Drawing.Image)
        Me.BAR_BTN_Settings_Mail_Server.ImageOptions.LargeImage = CType(resources.GetObject("BAR_BTN_Settings_Mail_Server.ImageOptions.LargeImage"), System.Drawing.Image)
        Me.BAR_BTN_Settings_Mail_Server.Name = "BAR_BTN_Settings_Mail_Server"
        Me.BAR_BTN_Settings_Mail_Server.Tag = "ALL/0"
        'BAR_BTN_Settings_SMS_Server
        Me.BAR_BTN_Settings_SMS_Server.Caption = "Σύνδεση με SMS Server"
        Me.BAR_BTN_Settings_SMS_Server.Id = 27
        Me.BAR_BTN_Settings_SMS_Server.ImageOptions.Image = CType(resources.GetObject("BAR_BTN_Settings_SMS_Server.ImageOptions.Image"), System.Drawing.Image)
        Me.BAR_BTN_Settings_SMS_Server.ImageOptions.LargeImage = CType(resources.GetObject("BAR_BTN_Settings_SMS_Server.ImageOptions.LargeImage"), System.Drawing.Image)
        Me.BAR_BTN_Settings_SMS_Server.Name = "BAR_BTN_Settings_SMS_Server"
        Me.BAR_BTN_Settings_SMS_Server.Tag = "ALL/0"
        'BAR_BTN_Settings_Apostoles
        Me.BAR_BTN_Settings_Apostoles.Caption = "Ρυθμίσεις Αποστολής"
        Me.BAR_BTN_Settings_Apostoles.Id = 29
        Me.BAR_BTN_Settings_Apostoles.ImageOptions.Image = CType(resources.GetObject("BAR_BTN_Settings_Apostoles.ImageOptions.Image"), System.Drawing.Image)
        Me.BAR_BTN_Settings_Apostoles.ImageOptions.LargeImage = CType(resources.GetObject("BAR_BTN_Settings_Apostoles.ImageOptions.LargeImage"), System.Drawing.Image)
        Me.BAR_BTN_Settings_Apostoles.Name = "BAR_BTN_Settings_Apostoles"
        Me.BAR_BTN_Settings_Apostoles.Tag = "ALL/0"
        'BarSubItem3
        Me.BarSubItem3.Caption = "Ρυθμίσεις Elledor"
        Me.BarSubItem3.Id = 9
        Me.BarSubItem3.ImageOptions.Image = My.Resources.Resources.elledor_16x16
        Me.BarSubItem3.LinksPersistInfo.AddRange(New DevExpress.XtraBars.LinkPersistInfo() {New DevExpress.XtraBars.LinkPersistInfo(Me.BarSubItem20), New DevExpress.XtraBars.LinkPersistInfo(Me.BAR_BTN_Settings_M1_Kat_Typoi), New DevExpress.XtraBars.LinkPersistInfo(Me.BAR_BTN_Settings_M1_Akoystika_Ylika), New DevExpress.XtraBars.LinkPersistInfo(Me.BAR_BTN_Settings_M1_Akoustika_Colors), New DevExpress.XtraBars.LinkPersistInfo(Me.BAR_BTN_Settings_M1_Kat_Vent)})
        Me.BarSubItem3.Name = "BarSubItem3"
        Me.BarSubItem3.Tag = "0A/0A"
        'BarSubItem20
        Me.BarSubItem20.Caption = "Ρυθμίσεις B2B"
        Me.BarSubItem20.Id = 84
        Me.BarSubItem20.ImageOptions.Image = My.Resources.Resources.boorder_16x16
        Me.BarSubItem20.ImageOptions.LargeImage = My.Resources.Resources.boorder_16x16
        Me.BarSubItem20.LinksPersistInfo.AddRange(New DevExpress.XtraBars.LinkPersistInfo() {New DevExpress.XtraBars.LinkPersistInfo(Me.BAR_BTN_Settings_B2B_Genikes_Rythmiseis), New DevExpress.XtraBars.LinkPersistInfo(Me.BAR_BTN_Settings_B2B_Diathesimothta), New DevExpress.XtraBars.LinkPersistInfo(Me.BAR_BTN_Settings_B2B_HelpFiles)})
        Me.BarSubItem20.Name = "BarSubItem20"
        Me.BarSubItem20.Tag = "0A/0A"
        'BAR_BTN_Settings_B2B_Genikes_Rythmiseis
        Me.BAR_BTN_Settings_B2B_Genikes_Rythmiseis.Caption = "Γενικές Ρυθμίσεις B2B"
        Me.BAR_BTN_Settings_B2B_Genikes_Rythmiseis.Id = 86
        Me.BAR_BTN_Settings_B2B_Genikes_Rythmiseis.ImageOptions.Image = My.Resources.Resources.ide_16x16
        Me.BAR_BTN_Settings_B2B_Genikes_Rythmiseis.Name = "BAR_BTN_Settings_B2B_Genikes_Rythmiseis"
        Me.BAR_BTN_Settings_B2B_Genikes_Rythmiseis.Tag = "0A/0A"
        'BAR_BTN_Settings_B2B_Diathesimothta
        Me.BAR_BTN_Settings_B2B_Diathesimothta.Caption = "Ρύθμιση Υπολογισμού Διαθεσιμότητας Ειδών"
        Me.BAR_BTN_Settings_B2B_Diathesimothta.Id = 83
        Me.BAR_BTN_Settings_B2B_Diathesimothta.ImageOptions.Image = CType(resources.GetObject("BAR_BTN_Settings_B2B_Diathesimothta.ImageOptions.Image"), System.Drawing.Image)
        Me.BAR_BTN_Settings_B2B_Diathesimothta.ImageOptions.LargeImage = CType(resources.GetObject("BAR_BTN_Settings_B2B_Diathesimothta.ImageOptions.LargeImage"), System.Drawing.Image)
        Me.BAR_BTN_Settings_B2B_Diathesimothta.Name = "BAR_BTN_Settings_B2B_Diathesimothta"
        Me.BAR_BTN_Settings_B2B_Diathesimothta.Tag = "0A/0A"
        'BAR_BTN_Settings_B2B_HelpFiles
        Me.BAR_BTN_Settings_B2B_HelpFiles.Caption = "Ρύθμιση Αρχείων Οδηγιών (Help Files)"
        Me.BAR_BTN_Settings_B2B_HelpFiles.Id = 104
        Me.BAR_BTN_Settings_B2B_HelpFiles.ImageOptions.Image = CType(resources.GetObject("BAR_BTN_Settings_B2B_HelpFiles.ImageOptions.Image"), System.Drawing.Image)
        Me.BAR_BTN_Settings_B2B_HelpFiles.Name = "BAR_BTN_Settings_B2B_HelpFiles"
        Me.BAR_BTN_Settings_B2B_HelpFiles.Tag = "0A/0A"
        'BAR_BTN_Settings_M1_Kat_Typoi
        Me.BAR_BTN_Settings_M1_Kat_Typoi.Caption = "Τύποι Εκμαγείων / Συμβατά Parts"
        Me.BAR_BTN_Settings_M1_Kat_Typoi.Id = 10
        Me.BAR_BTN_Settings_M1_Kat_Typoi.ImageOptions.Image = My.Resources.Resources.ekmageia_typoi_16x16
        Me.BAR_BTN_Settings_M1_Kat_Typoi.Name = "BAR_BTN_Settings_M1_Kat_Typoi"
        Me.BAR_BTN_Settings_M1_Kat_Typoi.Tag = "0A/0A"
        'BAR_BTN_Settings_M1_Akoystika_Ylika
        Me.BAR_BTN_Settings_M1_Akoystika_Ylika.Caption = "Υλικά Ακουστικών"
        Me.BAR_BTN_Settings_M1_Akoystika_Ylika.Id = 12
        Me.BAR_BTN_Settings_M1_Akoystika_Ylika.ImageOptions.Image = CType(resources.GetObject("BAR_BTN_Settings_M1_Akoystika_Ylika.ImageOptions.Image"), System.Drawing.Image)
        Me.BAR_BTN_Settings_M1_Akoystika_Ylika.ImageOptions.LargeImage = CType(resources.GetObject("BAR_BTN_Settings_M1_Akoystika_Ylika.ImageOptions.LargeImage"), System.Drawing.Image)
        Me.BAR_BTN_Settings_M1_Akoystika_Ylika.Name = "BAR_BTN_Settings_M1_Akoystika_Ylika"
        Me.BAR_BTN_Settings_M1_Akoystika_Ylika.Tag = "0A/0A"
        'BAR_BTN_Settings_M1_Akoustika_Colors
        Me.BAR_BTN_Settings_M1_Akoustika_Colors.Caption = "Χρώματα Ακουστικών"
        Me.BAR_BTN_Settings_M1_Akoustika_Colors.Id = 71
        Me.BAR_BTN_Settings_M1_Akoustika_Colors.ImageOptions.Image = CType(resources.GetObject("BAR_BTN_Settings_M1_Akoustika_Colors.ImageOptions.Image"), System.Drawing.Image)
        Me.BAR_BTN_Settings_M1_Akoustika_Colors.ImageOptions.LargeImage = CType(resources.GetObject("BAR_BTN_Settings_M1_Akoustika_Colors.ImageOptions.LargeImage"), System.Drawing.Image)
        Me.BAR_BTN_Settings_M1_Akoustika_Colors.Name = "BAR_BTN_Settings_M1_Akoustika_Colors"
        Me.BAR_BTN_Settings_M1_Akoustika_Colors.Tag = "0A/0A"
        'BAR_BTN_Settings_M1_Kat_Vent
        Me.BAR_BTN_Settings_M1_Kat_Vent.Caption = "Vent Ακουστικών"
        Me.BAR_BTN_Settings_M1_Kat_Vent.Id = 13
        Me.BAR_BTN_Settings_M1_Kat_Vent.ImageOptions.Image = My.Resources.Resources.rulerhorizontal_16x16
        Me.BAR_BTN_Settings_M1_Kat_Vent.ImageOptions.LargeImage = My.Resources.Resources.rulerhorizontal_32x32
        Me.BAR_BTN_Settings_M1_Kat_Vent.Name = "BAR_BTN_Settings_M1_Kat_Vent"
        Me.BAR_BTN_Settings_M1_Kat_Vent.Tag = "0A/0A"
        'BAR_BTN_Settings_Export
        Me.BAR_BTN_Settings_Export.Caption = "Εξαγωγή Ρυθμίσεων"
        Me.BAR_BTN_Settings_Export.Id = 8
        Me.BAR_BTN_Settings_Export.ImageOptions.Image = CType(resources.GetObject("BAR_BTN_Settings_Export.ImageOptions.Image"), System.Drawing.Image)
        Me.BAR_BTN_Settings_Export.ImageOptions.LargeImage = CType(resources.GetObject("BAR_BTN_Settings_Export.ImageOptions.LargeImage"), System.Drawing.Image)
        Me.BAR_BTN_Settings_Export.Name = "BAR_BTN_Settings_Export"
        Me.BAR_BTN_Settings_Export.Tag = "ALL/ALL"
        'BarSubItem15
        Me.BarSubItem15.Caption = "Ρυθμίσεις Εργαζόμενων"
        Me.BarSubItem15.Id = 49
        Me.BarSubItem15.ImageOptions.Image = CType(resources.GetObject("BarSubItem15.ImageOptions.Image"), System.Drawing.Image)
        Me.BarSubItem15.ImageOptions.LargeImage = CType(resources.GetObject("BarSubItem15.ImageOptions.LargeImage"), System.Drawing.Image)
        Me.BarSubItem15.Name = "BarSubItem15"
        Me.BarSubItem15.Tag = "ALL/0CD"
        'BarSubItem16
        Me.BarSubItem16.Caption = "Αυτοματισμοί"
        Me.BarSubItem16.Id = 54
        Me.BarSubItem16.Name = "BarSubItem16"
        'Bar1
        Me.Bar1.BarName = "Custom 4"
        Me.Bar1.DockCol = 1
        Me.Bar1.DockRow = 1
        Me.Bar1.DockStyle = DevExpress.XtraBars.BarDockStyle.Top
        Me.Bar1.LinksPersistInfo.AddRange(New DevExpress.XtraBars.LinkPersistInfo() {New DevExpress.XtraBars.LinkPersistInfo(Me.BAR_BTN_Live_Update)})
        Me.Bar1.Offset = 811
        Me.Bar1.Text = "Custom 4"
        'BAR_BTN_Live_Update
        Me.BAR_BTN_Live_Update.Caption = "Αναβάθμιση Εφαρμογής (Live Update)"
        Me.BAR_BTN_Live_Update.Id = 7
        Me.BAR_BTN_Live_Update.ImageOptions.Image = CType(resources.GetObject("BAR_BTN_Live_Update.ImageOptions.Image"), System.Drawing.Image)
        Me.BAR_BTN_Live_Update.ImageOptions.LargeImage = CType(resources.GetObject("BAR_BTN_Live_Update.ImageOptions.LargeImage"), System.Drawing.Image)
        Me.BAR_BTN_Live_Update.Name = "BAR_BTN_Live_Update"
        Me.BAR_BTN_Live_Update.Tag = "ALL/ALL"
        'Bar4
        Me.Bar4.BarName = "Ρυθμίσεις Εκμαγείων"
        Me.Bar4.DockCol = 2
        Me.Bar4.DockRow = 1
        Me.Bar4.DockStyle = DevExpress.XtraBars.BarDockStyle.Top
        Me.Bar4.LinksPersistInfo.AddRange(New DevExpress.XtraBars.LinkPersistInfo() {New DevExpress.XtraBars.LinkPersistInfo(Me.BAR_BTN_Settings_M1_Akoystika_Ylika), New DevExpress.XtraBars.LinkPersistInfo(Me.BAR_BTN_Settings_M1_Kat_Typoi), New DevExpress.XtraBars.LinkPersistInfo(Me.BAR_BTN_Settings_M1_Kat_Vent)})
        Me.Bar4.Offset = 868
        Me.Bar4.Text = "Ρυθμίσεις Εκμαγείων"
        'Bar5
        Me.Bar5.BarName = "Ρουτίνες"
        Me.Bar5.DockCol = 0
        Me.Bar5.DockRow = 1
        Me.Bar5.DockStyle = DevExpress.XtraBars.BarDockStyle.Top
        Me.Bar5.Offset = 771
        Me.Bar5.Text = "Ρουτίνες"
        'barDockControlTop
        Me.barDockControlTop.CausesValidation = False
        Me.barDockControlTop.Dock = System.Windows.Forms.DockStyle.Top
        Me.barDockControlTop.Location = New System.Drawing.Point(0, 0)
        Me.barDockControlTop.Manager = Me.BarManager1
        Me.barDockControlTop.Size = New System.Drawing.Size(1003, 49)
        'barDockControlBottom
        Me.barDockControlBottom.CausesValidation = False
        Me.barDockControlBottom.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.barDockControlBottom.Location = New System.Drawing.Point(0, 520)
        Me.barDockControlBottom.Manager = Me.BarManager1
        Me.barDockControlBottom.Size = New System.Drawing.Size(1003, 0)
        'barDockControlLeft
        Me.barDockControlLeft.CausesValidation = False
        Me.barDockControlLeft.Dock = System.Windows.Forms.DockStyle.Left
        Me.barDockControlLeft.Location = New System.Drawing.Point(0, 49)
        Me.barDockControlLeft.Manager = Me.BarManager1
        Me.barDockControlLeft.Size = New System.Drawing.Size(0, 471)
        'barDockControlRight
        Me.barDockControlRight.CausesValidation = False
        Me.barDockControlRight.Dock = System.Windows.Forms.DockStyle.Right
        Me.barDockControlRight.Location = New System.Drawing.Point(1003, 49)
        Me.barDockControlRight.Manager = Me.BarManager1
        Me.barDockControlRight.Size = New System.Drawing.Size(0, 471)
        'BAR_BTN_Settings_M1_EOPYY_Defaults
        Me.BAR_BTN_Settings_M1_EOPYY_Defaults.Caption = "Τιμολόγηση ΕΟΠΥΥ"
        Me.BAR_BTN_Settings_M1_EOPYY_Defaults.Id = 40
        Me.BAR_BTN_Settings_M1_EOPYY_Defaults.ImageOptions.Image = My.Resources.Resources.eoppy
        Me.BAR_BTN_Settings_M1_EOPYY_Defaults.Name = "BAR_BTN_Settings_M1_EOPYY_Defaults"
        Me.BAR_BTN_Settings_M1_EOPYY_Defaults.Tag = "0AB/0AB"
        'BAR_BTN_Settings_Misthodosia
        Me.BAR_BTN_Settings_Misthodosia.Caption = "Ρυθμίσεις Μισθοδοσίας"
        Me.BAR_BTN_Settings_Misthodosia.Id = 50
        Me.BAR_BTN_Settings_Misthodosia.ImageOptions.Image = CType(resources.GetObject("BAR_BTN_Settings_Misthodosia.ImageOptions.Image"), System.Drawing.Image)
        Me.BAR_BTN_Settings_Misthodosia.Name = "BAR_BTN_Settings_Misthodosia"
        Me.BAR_BTN_Settings_Misthodosia.Tag = "ALL/0C"
        'BarButtonItem8
        Me.BarButtonItem8.Caption = "BarButtonItem8"
        Me.BarButtonItem8.Id = 53
        Me.BarButtonItem8.Name = "BarButtonItem8"
        'BarSubItem19
        Me.BarSubItem19.Caption = "Εργαλεία ElleDor"
        Me.BarSubItem19.Id = 69
        Me.BarSubItem19.Name = "BarSubItem19"
        'BarButtonItem1
        Me.BarButtonItem1.Caption = "BarButtonItem1"
        Me.BarButtonItem1.Id = 87
        Me.BarButtonItem1.Name = "BarButtonItem1"
        'BAR_BTN_Settings_B2B_Stock_VS_Ergasthrio
        Me.BAR_BTN_Settings_B2B_Stock_VS_Ergasthrio.Caption = "Ρυθμίσεις Παραγγελιών Stock VS Εργαστηρίου"
        Me.BAR_BTN_Settings_B2B_Stock_VS_Ergasthrio.Enabled = False
        Me.BAR_BTN_Settings_B2B_Stock_VS_Ergasthrio.Id = 97
        Me.BAR_BTN_Settings_B2B_Stock_VS_Ergasthrio.ImageOptions.Image = CType(resources.GetObject("BAR_BTN_Settings_B2B_Stock_VS_Ergasthrio.ImageOptions.Image"), System.Drawing.Image)
        Me.BAR_BTN_Settings_B2B_Stock_VS_Ergasthrio.Name = "BAR_BTN_Settings_B2B_Stock_VS_Ergasthrio"
        Me.BAR_BTN_Settings_B2B_Stock_VS_Ergasthrio.Tag = "0A/0A"
        'Timer_Bridge_ERP_CON
        Me.Timer_Bridge_ERP_CON.Interval = 10000
        'Timer_Bridge_CON_WOO
        Me.Timer_Bridge_CON_WOO.Interval = 60000
        'SplashScreenManager1
        Me.SplashScreenManager1.ClosingDelay = 500
        'RepositoryItemRibbonSearchEdit1
        Me.RepositoryItemRibbonSearchEdit1.AllowFocused = False
        Me.RepositoryItemRibbonSearchEdit1.AutoHeight = False
        Me.RepositoryItemRibbonSearchEdit1.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.NoBorder
        EditorButtonImageOptions1.AllowGlyphSkinning = DevExpress.Utils.DefaultBoolean.[True]
        EditorButtonImageOptions1.SvgImage = CType(resources.GetObject("EditorButtonImageOptions1.SvgImage"), DevExpress.Utils.Svg.SvgImage)
        Me.RepositoryItemRibbonSearchEdit1.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Glyph, "", -1, True, True, True, EditorButtonImageOptions1, New DevExpress.Utils.KeyShortcut(System.Windows.Forms.Keys.None), SerializableAppearanceObject1, SerializableAppearanceObject2, SerializableAppearanceObject3, SerializableAppearanceObject4, "", Nothing, Nothing, DevExpress.Utils.ToolTipAnchor.Default), New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Search, "", -1, True, False, False, EditorButtonImageOptions2, New DevExpress.Utils.KeyShortcut(System.Windows.Forms.Keys.None), SerializableAppearanceObject5, SerializableAppearanceObject6, SerializableAppearanceObject7, SerializableAppearanceObject8, "", Nothing, Nothing, DevExpress.Utils.ToolTipAnchor.Default)})
        Me.RepositoryItemRibbonSearchEdit1.Name = "RepositoryItemRibbonSearchEdit1"
        Me.RepositoryItemRibbonSearchEdit1.NullText = "Search"
        'RepositoryItemRibbonSearchEdit2
        Me.RepositoryItemRibbonSearchEdit2.AllowFocused = False
        Me.RepositoryItemRibbonSearchEdit2.AutoHeight = False
        Me.RepositoryItemRibbonSearchEdit2.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.NoBorder
        EditorButtonImageOptions3.AllowGlyphSkinning = DevExpress.Utils.DefaultBoolean.[True]
        EditorButtonImageOptions3.SvgImage = CType(resources.GetObject("EditorButtonImageOptions3.SvgImage"), DevExpress.Utils.Svg.SvgImage)
        Me.RepositoryItemRibbonSearchEdit2.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Glyph, "", -1, True, True, True, EditorButtonImageOptions3, New DevExpress.Utils.KeyShortcut(System.Windows.Forms.Keys.None), SerializableAppearanceObject9, SerializableAppearanceObject10, SerializableAppearanceObject11, SerializableAppearanceObject12, "", Nothing, Nothing, DevExpress.Utils.ToolTipAnchor.Default), New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Search, "", -1, True, False, False, EditorButtonImageOptions4, New DevExpress.Utils.KeyShortcut(System.Windows.Forms.Keys.None), SerializableAppearanceObject13, SerializableAppearanceObject14, SerializableAppearanceObject15, SerializableAppearanceObject16, "", Nothing, Nothing, DevExpress.Utils.ToolTipAnchor.Default)})
        Me.RepositoryItemRibbonSearchEdit2.Name = "RepositoryItemRibbonSearchEdit2"
        Me.RepositoryItemRibbonSearchEdit2.NullText = "Search"
        'RepositoryItemRibbonSearchEdit3
        Me.RepositoryItemRibbonSearchEdit3.AllowFocused = False
        Me.RepositoryItemRibbonSearchEdit3.AutoHeight = False
        Me.RepositoryItemRibbonSearchEdit3.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.NoBorder
        EditorButtonImageOptions5.AllowGlyphSkinning = DevExpress.Utils.DefaultBoolean.[True]
        EditorButtonImageOptions5.SvgImage = CType(resources.GetObject("EditorButtonImageOptions5.SvgImage"), DevExpress.Utils.Svg.SvgImage)
        Me.RepositoryItemRibbonSearchEdit3.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Glyph, "", -1, True, True, True, EditorButtonImageOptions5, New DevExpress.Utils.KeyShortcut(System.Windows.Forms.Keys.None), SerializableAppearanceObject17, SerializableAppearanceObject18, SerializableAppearanceObject19, SerializableAppearanceObject20, "", Nothing, Nothing, DevExpress.Utils.ToolTipAnchor.Default), New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Search, "", -1, True, False, False, EditorButtonImageOptions6, New DevExpress.Utils.KeyShortcut(System.Windows.Forms.Keys.None), SerializableAppearanceObject21, SerializableAppearanceObject22, SerializableAppearanceObject23, SerializableAppearanceObject24, "", Nothing, Nothing, DevExpress.Utils.ToolTipAnchor.Default)})
        Me.RepositoryItemRibbonSearchEdit3.Name = "RepositoryItemRibbonSearchEdit3"
        Me.RepositoryItemRibbonSearchEdit3.NullText = "Search"
        'RepositoryItemRibbonSearchEdit4
        Me.RepositoryItemRibbonSearchEdit4.AllowFocused = False
        Me.RepositoryItemRibbonSearchEdit4.AutoHeight = False
        Me.RepositoryItemRibbonSearchEdit4.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.NoBorder
        EditorButtonImageOptions7.AllowGlyphSkinning = DevExpress.Utils.DefaultBoolean.[True]
        EditorButtonImageOptions7.SvgImage = CType(resources.GetObject("EditorButtonImageOptions7.SvgImage"), DevExpress.Utils.Svg.SvgImage)
        Me.RepositoryItemRibbonSearchEdit4.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Glyph, "", -1, True, True, True, EditorButtonImageOptions7, New DevExpress.Utils.KeyShortcut(System.Windows.Forms.Keys.None), SerializableAppearanceObject25, SerializableAppearanceObject26, SerializableAppearanceObject27, SerializableAppearanceObject28, "", Nothing, Nothing, DevExpress.Utils.ToolTipAnchor.Default), New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Search, "", -1, True, False, False, EditorButtonImageOptions8, New DevExpress.Utils.KeyShortcut(System.Windows.Forms.Keys.None), SerializableAppearanceObject29, SerializableAppearanceObject30, SerializableAppearanceObject31, SerializableAppearanceObject32, "", Nothing, Nothing, DevExpress.Utils.ToolTipAnchor.Default)})
        Me.RepositoryItemRibbonSearchEdit4.Name = "RepositoryItemRibbonSearchEdit4"
        Me.RepositoryItemRibbonSearchEdit4.NullText = "Search"
        'MainForm
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(1003, 520)
        Me.Controls.Add(Me.RibbonStatusBar1)
        Me.Controls.Add(Me.Ribbon_Main)
        Me.Controls.Add(Me.barDockControlLeft)
        Me.Controls.Add(Me.barDockControlRight)
        Me.Controls.Add(Me.barDockControlBottom)
        Me.Controls.Add(Me.barDockControlTop)
        Me.IconOptions.Image = CType(resources.GetObject("MainForm.IconOptions.Image"), System.Drawing.Image)
        Me.Name = "MainForm"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "SelteVel - ERP Manager"
        CType(Me.Ribbon_Main, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.BarManager1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RepositoryItemRibbonSearchEdit1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RepositoryItemRibbonSearchEdit2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RepositoryItemRibbonSearchEdit3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RepositoryItemRibbonSearchEdit4, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

End Class
