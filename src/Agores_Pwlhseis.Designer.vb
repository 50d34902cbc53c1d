Partial Class Agores_Pwlhseis
    Inherits DevExpress.XtraEditors.XtraForm

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Agores_Pwlhseis))
        Me.Grid_Reports = New DevExpress.XtraGrid.GridControl()
        Me.GV_Reports = New DevExpress.XtraGrid.Views.Grid.GridView()
        Me.RibbonPageGroup1 = New DevExpress.XtraBars.Ribbon.RibbonPageGroup()
        Me.RibbonControl1 = New DevExpress.XtraBars.Ribbon.RibbonControl()
        Me.DT_Hm_Ews = New DevExpress.XtraBars.BarEditItem()
        Me.RepositoryItemDateEdit2 = New DevExpress.XtraEditors.Repository.RepositoryItemDateEdit()
        Me.BarStaticItem3 = New DevExpress.XtraBars.BarStaticItem()
        Me.BarStaticItem4 = New DevExpress.XtraBars.BarStaticItem()
        Me.BTN_Refresh = New DevExpress.XtraBars.BarButtonItem()
        Me.BTN_Export_XLSX = New DevExpress.XtraBars.BarButtonItem()
        Me.BarButtonItem1 = New DevExpress.XtraBars.BarButtonItem()
        Me.CHK_Visible_Analysh_Arx_Posou_Parastatikou = New DevExpress.XtraBars.BarCheckItem()
        Me.CHK_Visible_Analysh_Synolou_Parastatikou = New DevExpress.XtraBars.BarCheckItem()
        Me.CHK_Visible_Analysh_Plhrwteou_Parastatikou = New DevExpress.XtraBars.BarCheckItem()
        Me.CHK_Visible_Hmeromhnia = New DevExpress.XtraBars.BarCheckItem()
        Me.CHK_Visible_Stoixeia_Parastatikou = New DevExpress.XtraBars.BarCheckItem()
        Me.CHK_Visible_Aitiologia_Kinhshs = New DevExpress.XtraBars.BarCheckItem()
        Me.CHK_Visible_Posothta_Kinhshs_Temaxiakh = New DevExpress.XtraBars.BarCheckItem()
        Me.CHK_Visible_Posothta_Kinhshs_Aksiakh = New DevExpress.XtraBars.BarCheckItem()
        Me.CHK_Visible_Posothta_Kinhshs = New DevExpress.XtraBars.BarCheckItem()
        Me.CHK_Visible_Aksia_Tem_Kinhshs_Me_Forous = New DevExpress.XtraBars.BarCheckItem()
        Me.CHK_Visible_Aksia_Kinhshs_Me_Forous = New DevExpress.XtraBars.BarCheckItem()
        Me.CHK_Visible_FPA_Kinhshs = New DevExpress.XtraBars.BarCheckItem()
        Me.CHK_Visible_Eidos_Kinhshs = New DevExpress.XtraBars.BarCheckItem()
        Me.DT_Hm_Apo = New DevExpress.XtraBars.BarEditItem()
        Me.RepositoryItemDateEdit7 = New DevExpress.XtraEditors.Repository.RepositoryItemDateEdit()
        Me.CHK_Visible_MK_Eidous = New DevExpress.XtraBars.BarCheckItem()
        Me.CHK_Visible_Hm_Kataxwrhshs_Eidous = New DevExpress.XtraBars.BarCheckItem()
        Me.CHK_Visible_Kwdikos_Eidous = New DevExpress.XtraBars.BarCheckItem()
        Me.CHK_Visible_Perigrafh_Eidous = New DevExpress.XtraBars.BarCheckItem()
        Me.CHK_Visible_Deyterh_Perigrafh_Eidous = New DevExpress.XtraBars.BarCheckItem()
        Me.CHK_Visible_Barcode_Eidous = New DevExpress.XtraBars.BarCheckItem()
        Me.CHK_Visible_Antistoixia_Eidous = New DevExpress.XtraBars.BarCheckItem()
        Me.CHK_Visible_Typos_Eidous = New DevExpress.XtraBars.BarCheckItem()
        Me.CHK_Visible_Kataskeyasths_Eidous = New DevExpress.XtraBars.BarCheckItem()
        Me.CHK_Visible_Omada_Eidous = New DevExpress.XtraBars.BarCheckItem()
        Me.CHK_Visible_Ypoomada_Eidous = New DevExpress.XtraBars.BarCheckItem()
        Me.CHK_Visible_FPA_Eidous = New DevExpress.XtraBars.BarCheckItem()
        Me.CHK_Visible_Timh_Kostous_Eidous = New DevExpress.XtraBars.BarCheckItem()
        Me.CHK_Visible_Timh_Agoras_Eidous = New DevExpress.XtraBars.BarCheckItem()
        Me.CHK_Visible_Timh_Yperxondrikhs_Eidous = New DevExpress.XtraBars.BarCheckItem()
        Me.CHK_Visible_Timh_Xondrikhs_Eidous = New DevExpress.XtraBars.BarCheckItem()
        Me.CHK_Visible_Timh_Lianikhs_Eidous = New DevExpress.XtraBars.BarCheckItem()
        Me.COMBO_Grouping_Fields = New DevExpress.XtraBars.BarEditItem()
        Me.RepositoryItemComboBox1 = New DevExpress.XtraEditors.Repository.RepositoryItemComboBox()
        Me.CHK_Enable_Grouping_Fields = New DevExpress.XtraBars.BarCheckItem()
        Me.CHK_Enable_Grouping_Periods = New DevExpress.XtraBars.BarCheckItem()
        Me.COMBO_Grouping_Periods = New DevExpress.XtraBars.BarEditItem()
        Me.RepositoryItemComboBox2 = New DevExpress.XtraEditors.Repository.RepositoryItemComboBox()
        Me.CHK_Visible_SN = New DevExpress.XtraBars.BarCheckItem()
        Me.CHK_Visible_Partides = New DevExpress.XtraBars.BarCheckItem()
        Me.CHK_Visible_Mh_Energo = New DevExpress.XtraBars.BarCheckItem()
        Me.CHK_Enable_Merge = New DevExpress.XtraBars.BarCheckItem()
        Me.CHK_Visible_Kwdikos_Eidous_Kinhshs = New DevExpress.XtraBars.BarCheckItem()
        Me.RADIO_Group_Analyze_Type = New DevExpress.XtraBars.BarEditItem()
        Me.RepositoryItemRadioGroup5 = New DevExpress.XtraEditors.Repository.RepositoryItemRadioGroup()
        Me.RADIO_Group_Report_Type = New DevExpress.XtraBars.BarEditItem()
        Me.RepositoryItemRadioGroup6 = New DevExpress.XtraEditors.Repository.RepositoryItemRadioGroup()
        Me.RepositoryItemRadioGroup7 = New DevExpress.XtraEditors.Repository.RepositoryItemRadioGroup()
        Me.RibbonPage2 = New DevExpress.XtraBars.Ribbon.RibbonPage()
        Me.RibbonPageGroup3 = New DevExpress.XtraBars.Ribbon.RibbonPageGroup()
        Me.RibbonPage1 = New DevExpress.XtraBars.Ribbon.RibbonPage()
        Me.RibbonPageGroup2 = New DevExpress.XtraBars.Ribbon.RibbonPageGroup()
        Me.RibbonPageGroup8 = New DevExpress.XtraBars.Ribbon.RibbonPageGroup()
        Me.RibbonPageGroup11 = New DevExpress.XtraBars.Ribbon.RibbonPageGroup()
        Me.RibbonPageGroup9 = New DevExpress.XtraBars.Ribbon.RibbonPageGroup()
        Me.RibbonPageGroup10 = New DevExpress.XtraBars.Ribbon.RibbonPageGroup()
        Me.RibbonPageGroup12 = New DevExpress.XtraBars.Ribbon.RibbonPageGroup()
        Me.RibbonPage4 = New DevExpress.XtraBars.Ribbon.RibbonPage()
        Me.RibbonPageGroup6 = New DevExpress.XtraBars.Ribbon.RibbonPageGroup()
        Me.RibbonPageGroup5 = New DevExpress.XtraBars.Ribbon.RibbonPageGroup()
        Me.RibbonPageGroup7 = New DevExpress.XtraBars.Ribbon.RibbonPageGroup()
        Me.RibbonPageGroup4 = New DevExpress.XtraBars.Ribbon.RibbonPageGroup()
        Me.RepositoryItemDateEdit1 = New DevExpress.XtraEditors.Repository.RepositoryItemDateEdit()
        Me.RepositoryItemDateEdit3 = New DevExpress.XtraEditors.Repository.RepositoryItemDateEdit()
        Me.RepositoryItemDateEdit4 = New DevExpress.XtraEditors.Repository.RepositoryItemDateEdit()
        Me.RepositoryItemDateEdit5 = New DevExpress.XtraEditors.Repository.RepositoryItemDateEdit()
        Me.RepositoryItemDateEdit6 = New DevExpress.XtraEditors.Repository.RepositoryItemDateEdit()
        Me.RepositoryItemRadioGroup1 = New DevExpress.XtraEditors.Repository.RepositoryItemRadioGroup()
        Me.RepositoryItemRadioGroup2 = New DevExpress.XtraEditors.Repository.RepositoryItemRadioGroup()
        Me.RepositoryItemRadioGroup3 = New DevExpress.XtraEditors.Repository.RepositoryItemRadioGroup()
        Me.RepositoryItemRadioGroup4 = New DevExpress.XtraEditors.Repository.RepositoryItemRadioGroup()
        Me.RibbonPage3 = New DevExpress.XtraBars.Ribbon.RibbonPage()
        Me.RepositoryItemTimeEdit1 = New DevExpress.XtraEditors.Repository.RepositoryItemTimeEdit()
        CType(Me.Grid_Reports, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GV_Reports, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RibbonControl1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RepositoryItemDateEdit2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RepositoryItemDateEdit2.CalendarTimeProperties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RepositoryItemDateEdit7, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RepositoryItemDateEdit7.CalendarTimeProperties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RepositoryItemComboBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RepositoryItemComboBox2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RepositoryItemRadioGroup5, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RepositoryItemRadioGroup6, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RepositoryItemRadioGroup7, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RepositoryItemDateEdit1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RepositoryItemDateEdit1.CalendarTimeProperties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RepositoryItemDateEdit3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RepositoryItemDateEdit3.CalendarTimeProperties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RepositoryItemDateEdit4, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RepositoryItemDateEdit4.CalendarTimeProperties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RepositoryItemDateEdit5, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RepositoryItemDateEdit5.CalendarTimeProperties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RepositoryItemDateEdit6, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RepositoryItemDateEdit6.CalendarTimeProperties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RepositoryItemRadioGroup1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RepositoryItemRadioGroup2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RepositoryItemRadioGroup3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RepositoryItemRadioGroup4, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RepositoryItemTimeEdit1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'Grid_Reports
        '
        Me.Grid_Reports.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Grid_Reports.Location = New System.Drawing.Point(0, 152)
        Me.Grid_Reports.MainView = Me.GV_Reports
        Me.Grid_Reports.Name = "Grid_Reports"
        Me.Grid_Reports.Size = New System.Drawing.Size(1682, 555)
        Me.Grid_Reports.TabIndex = 0
        Me.Grid_Reports.ViewCollection.AddRange(New DevExpress.XtraGrid.Views.Base.BaseView() {Me.GV_Reports})
        '
        'GV_Reports
        '
        Me.GV_Reports.GridControl = Me.Grid_Reports
        Me.GV_Reports.Name = "GV_Reports"
        '
        'RibbonPageGroup1
        '
        Me.RibbonPageGroup1.ImageOptions.Image = CType(resources.GetObject("RibbonPageGroup1.ImageOptions.Image"), System.Drawing.Image)
        Me.RibbonPageGroup1.ItemsLayout = DevExpress.XtraBars.Ribbon.RibbonPageGroupItemsLayout.TwoRows
        Me.RibbonPageGroup1.Name = "RibbonPageGroup1"
        Me.RibbonPageGroup1.Text = "Εύρος Ημερομηνιών"
        '
        'RibbonControl1
        '
        '
        '
        '
        Me.RibbonControl1.ExpandCollapseItem.Id = 0
        Me.RibbonControl1.Items.AddRange(New DevExpress.XtraBars.BarItem() {Me.RibbonControl1.ExpandCollapseItem, Me.RibbonControl1.SearchEditItem, Me.DT_Hm_Ews, Me.BarStaticItem3, Me.BarStaticItem4, Me.BTN_Refresh, Me.BTN_Export_XLSX, Me.BarButtonItem1, Me.CHK_Visible_Analysh_Arx_Posou_Parastatikou, Me.CHK_Visible_Analysh_Synolou_Parastatikou, Me.CHK_Visible_Analysh_Plhrwteou_Parastatikou, Me.CHK_Visible_Hmeromhnia, Me.CHK_Visible_Stoixeia_Parastatikou, Me.CHK_Visible_Aitiologia_Kinhshs, Me.CHK_Visible_Posothta_Kinhshs_Temaxiakh, Me.CHK_Visible_Posothta_Kinhshs_Aksiakh, Me.CHK_Visible_Posothta_Kinhshs, Me.CHK_Visible_Aksia_Tem_Kinhshs_Me_Forous, Me.CHK_Visible_Aksia_Kinhshs_Me_Forous, Me.CHK_Visible_FPA_Kinhshs, Me.CHK_Visible_Eidos_Kinhshs, Me.DT_Hm_Apo, Me.CHK_Visible_MK_Eidous, Me.CHK_Visible_Hm_Kataxwrhshs_Eidous, Me.CHK_Visible_Kwdikos_Eidous, Me.CHK_Visible_Perigrafh_Eidous, Me.CHK_Visible_Deyterh_Perigrafh_Eidous, Me.CHK_Visible_Barcode_Eidous, Me.CHK_Visible_Antistoixia_Eidous, Me.CHK_Visible_Typos_Eidous, Me.CHK_Visible_Kataskeyasths_Eidous, Me.CHK_Visible_Omada_Eidous, Me.CHK_Visible_Ypoomada_Eidous, Me.CHK_Visible_FPA_Eidous, Me.CHK_Visible_Timh_Kostous_Eidous, Me.CHK_Visible_Timh_Agoras_Eidous, Me.CHK_Visible_Timh_Yperxondrikhs_Eidous, Me.CHK_Visible_Timh_Xondrikhs_Eidous, Me.CHK_Visible_Timh_Lianikhs_Eidous, Me.COMBO_Grouping_Fields, Me.CHK_Enable_Grouping_Fields, Me.CHK_Enable_Grouping_Periods, Me.COMBO_Grouping_Periods, Me.CHK_Visible_SN, Me.CHK_Visible_Partides, Me.CHK_Visible_Mh_Energo, Me.CHK_Enable_Merge, Me.CHK_Visible_Kwdikos_Eidous_Kinhshs, Me.RADIO_Group_Analyze_Type, Me.RADIO_Group_Report_Type})
        Me.RibbonControl1.Location = New System.Drawing.Point(0, 0)
        Me.RibbonControl1.MaxItemId = 75
        Me.RibbonControl1.Name = "RibbonControl1"
        Me.RibbonControl1.Pages.AddRange(New DevExpress.XtraBars.Ribbon.RibbonPage() {Me.RibbonPage2, Me.RibbonPage1, Me.RibbonPage4})
        Me.RibbonControl1.QuickToolbarItemLinks.Add(Me.BTN_Refresh)
        Me.RibbonControl1.RepositoryItems.AddRange(New DevExpress.XtraEditors.Repository.RepositoryItem() {Me.RepositoryItemDateEdit1, Me.RepositoryItemDateEdit2, Me.RepositoryItemDateEdit3, Me.RepositoryItemDateEdit4, Me.RepositoryItemDateEdit5, Me.RepositoryItemDateEdit6, Me.RepositoryItemDateEdit7, Me.RepositoryItemRadioGroup1, Me.RepositoryItemRadioGroup2, Me.RepositoryItemRadioGroup3, Me.RepositoryItemComboBox1, Me.RepositoryItemComboBox2, Me.RepositoryItemRadioGroup4, Me.RepositoryItemRadioGroup5, Me.RepositoryItemRadioGroup6, Me.RepositoryItemRadioGroup7})
        Me.RibbonControl1.Size = New System.Drawing.Size(1682, 153)
        '
        'DT_Hm_Ews
        '
        Me.DT_Hm_Ews.Caption = "Ημερομηνία Έως"
        Me.DT_Hm_Ews.Edit = Me.RepositoryItemDateEdit2
        Me.DT_Hm_Ews.EditValue = New Date(2022, 6, 24, 14, 38, 49, 892)
        Me.DT_Hm_Ews.EditWidth = 100
        Me.DT_Hm_Ews.Id = 2
        Me.DT_Hm_Ews.Name = "DT_Hm_Ews"
        Me.DT_Hm_Ews.RibbonStyle = DevExpress.XtraBars.Ribbon.RibbonItemStyles.SmallWithoutText
        '
        'RepositoryItemDateEdit2
        '
        Me.RepositoryItemDateEdit2.AutoHeight = False
        Me.RepositoryItemDateEdit2.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.RepositoryItemDateEdit2.CalendarTimeProperties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.RepositoryItemDateEdit2.Name = "RepositoryItemDateEdit2"
        '
        'BarStaticItem3
        '
        Me.BarStaticItem3.Caption = "Ημερομηνία Από:"
        Me.BarStaticItem3.Id = 9
        Me.BarStaticItem3.ImageOptions.Image = CType(resources.GetObject("BarStaticItem3.ImageOptions.Image"), System.Drawing.Image)
        Me.BarStaticItem3.ImageOptions.LargeImage = CType(resources.GetObject("BarStaticItem3.ImageOptions.LargeImage"), System.Drawing.Image)
        Me.BarStaticItem3.Name = "BarStaticItem3"
        Me.BarStaticItem3.PaintStyle = DevExpress.XtraBars.BarItemPaintStyle.CaptionGlyph
        '
        'BarStaticItem4
        '
        Me.BarStaticItem4.Caption = "Ημερομηνία Έως:"
        Me.BarStaticItem4.Id = 10
        Me.BarStaticItem4.ImageOptions.Image = CType(resources.GetObject("BarStaticItem4.ImageOptions.Image"), System.Drawing.Image)
        Me.BarStaticItem4.ImageOptions.LargeImage = CType(resources.GetObject("BarStaticItem4.ImageOptions.LargeImage"), System.Drawing.Image)
        Me.BarStaticItem4.Name = "BarStaticItem4"
        Me.BarStaticItem4.PaintStyle = DevExpress.XtraBars.BarItemPaintStyle.CaptionGlyph
        '
        'BTN_Refresh
        '
        Me.BTN_Refresh.Caption = "Ανανέωση"
        Me.BTN_Refresh.Id = 11
        Me.BTN_Refresh.ImageOptions.Image = CType(resources.GetObject("BTN_Refresh.ImageOptions.Image"), System.Drawing.Image)
        Me.BTN_Refresh.ImageOptions.LargeImage = CType(resources.GetObject("BTN_Refresh.ImageOptions.LargeImage"), System.Drawing.Image)
        Me.BTN_Refresh.Name = "BTN_Refresh"
        '
        'BTN_Export_XLSX
        '
        Me.BTN_Export_XLSX.Caption = "Εξαγωγή Excel"
        Me.BTN_Export_XLSX.Id = 12
        Me.BTN_Export_XLSX.ImageOptions.Image = CType(resources.GetObject("BTN_Export_XLSX.ImageOptions.Image"), System.Drawing.Image)
        Me.BTN_Export_XLSX.ImageOptions.LargeImage = CType(resources.GetObject("BTN_Export_XLSX.ImageOptions.LargeImage"), System.Drawing.Image)
        Me.BTN_Export_XLSX.Name = "BTN_Export_XLSX"
        '
        'BarButtonItem1
        '
        Me.BarButtonItem1.Caption = "Εξαγωγή PDF"
        Me.BarButtonItem1.Id = 13
        Me.BarButtonItem1.ImageOptions.Image = CType(resources.GetObject("BarButtonItem1.ImageOptions.Image"), System.Drawing.Image)
        Me.BarButtonItem1.ImageOptions.LargeImage = CType(resources.GetObject("BarButtonItem1.ImageOptions.LargeImage"), System.Drawing.Image)
        Me.BarButtonItem1.Name = "BarButtonItem1"
        '
        'CHK_Visible_Analysh_Arx_Posou_Parastatikou
        '
        Me.CHK_Visible_Analysh_Arx_Posou_Parastatikou.Caption = "Ανάλυση Αρχικού ποσού"
        Me.CHK_Visible_Analysh_Arx_Posou_Parastatikou.CheckBoxVisibility = DevExpress.XtraBars.CheckBoxVisibility.BeforeText
        Me.CHK_Visible_Analysh_Arx_Posou_Parastatikou.Id = 15
        Me.CHK_Visible_Analysh_Arx_Posou_Parastatikou.ImageOptions.Image = CType(resources.GetObject("CHK_Visible_Analysh_Arx_Posou_Parastatikou.ImageOptions.Image"), System.Drawing.Image)
        Me.CHK_Visible_Analysh_Arx_Posou_Parastatikou.ImageOptions.LargeImage = CType(resources.GetObject("CHK_Visible_Analysh_Arx_Posou_Parastatikou.ImageOptions.LargeImage"), System.Drawing.Image)
        Me.CHK_Visible_Analysh_Arx_Posou_Parastatikou.Name = "CHK_Visible_Analysh_Arx_Posou_Parastatikou"
        '
        'CHK_Visible_Analysh_Synolou_Parastatikou
        '
        Me.CHK_Visible_Analysh_Synolou_Parastatikou.BindableChecked = True
        Me.CHK_Visible_Analysh_Synolou_Parastatikou.Caption = "Ανάλυση Συνόλου"
        Me.CHK_Visible_Analysh_Synolou_Parastatikou.CheckBoxVisibility = DevExpress.XtraBars.CheckBoxVisibility.BeforeText
        Me.CHK_Visible_Analysh_Synolou_Parastatikou.Checked = True
        Me.CHK_Visible_Analysh_Synolou_Parastatikou.Id = 16
        Me.CHK_Visible_Analysh_Synolou_Parastatikou.ImageOptions.Image = CType(resources.GetObject("CHK_Visible_Analysh_Synolou_Parastatikou.ImageOptions.Image"), System.Drawing.Image)
        Me.CHK_Visible_Analysh_Synolou_Parastatikou.ImageOptions.LargeImage = CType(resources.GetObject("CHK_Visible_Analysh_Synolou_Parastatikou.ImageOptions.LargeImage"), System.Drawing.Image)
        Me.CHK_Visible_Analysh_Synolou_Parastatikou.Name = "CHK_Visible_Analysh_Synolou_Parastatikou"
        '
        'CHK_Visible_Analysh_Plhrwteou_Parastatikou
        '
        Me.CHK_Visible_Analysh_Plhrwteou_Parastatikou.Caption = "Ανάλυση Πληρωτέου"
        Me.CHK_Visible_Analysh_Plhrwteou_Parastatikou.CheckBoxVisibility = DevExpress.XtraBars.CheckBoxVisibility.BeforeText
        Me.CHK_Visible_Analysh_Plhrwteou_Parastatikou.Id = 17
        Me.CHK_Visible_Analysh_Plhrwteou_Parastatikou.ImageOptions.Image = CType(resources.GetObject("CHK_Visible_Analysh_Plhrwteou_Parastatikou.ImageOptions.Image"), System.Drawing.Image)
        Me.CHK_Visible_Analysh_Plhrwteou_Parastatikou.ImageOptions.LargeImage = CType(resources.GetObject("CHK_Visible_Analysh_Plhrwteou_Parastatikou.ImageOptions.LargeImage"), System.Drawing.Image)
        Me.CHK_Visible_Analysh_Plhrwteou_Parastatikou.Name = "CHK_Visible_Analysh_Plhrwteou_Parastatikou"
        '
        'CHK_Visible_Hmeromhnia
        '
        Me.CHK_Visible_Hmeromhnia.BindableChecked = True
        Me.CHK_Visible_Hmeromhnia.Caption = "Ημερομηνία"
        Me.CHK_Visible_Hmeromhnia.CheckBoxVisibility = DevExpress.XtraBars.CheckBoxVisibility.BeforeText
        Me.CHK_Visible_Hmeromhnia.Checked = True
        Me.CHK_Visible_Hmeromhnia.Id = 18
        Me.CHK_Visible_Hmeromhnia.ImageOptions.Image = CType(resources.GetObject("CHK_Visible_Hmeromhnia.ImageOptions.Image"), System.Drawing.Image)
        Me.CHK_Visible_Hmeromhnia.ImageOptions.LargeImage = CType(resources.GetObject("CHK_Visible_Hmeromhnia.ImageOptions.LargeImage"), System.Drawing.Image)
        Me.CHK_Visible_Hmeromhnia.Name = "CHK_Visible_Hmeromhnia"
        '
        'CHK_Visible_Stoixeia_Parastatikou
        '
        Me.CHK_Visible_Stoixeia_Parastatikou.BindableChecked = True
        Me.CHK_Visible_Stoixeia_Parastatikou.Caption = "Ανάλυση Στοιχείων"
        Me.CHK_Visible_Stoixeia_Parastatikou.CheckBoxVisibility = DevExpress.XtraBars.CheckBoxVisibility.BeforeText
        Me.CHK_Visible_Stoixeia_Parastatikou.Checked = True
        Me.CHK_Visible_Stoixeia_Parastatikou.Id = 20
        Me.CHK_Visible_Stoixeia_Parastatikou.ImageOptions.Image = CType(resources.GetObject("CHK_Visible_Stoixeia_Parastatikou.ImageOptions.Image"), System.Drawing.Image)
        Me.CHK_Visible_Stoixeia_Parastatikou.ImageOptions.LargeImage = CType(resources.GetObject("CHK_Visible_Stoixeia_Parastatikou.ImageOptions.LargeImage"), System.Drawing.Image)
        Me.CHK_Visible_Stoixeia_Parastatikou.Name = "CHK_Visible_Stoixeia_Parastatikou"
        '
        'CHK_Visible_Aitiologia_Kinhshs
        '
        Me.CHK_Visible_Aitiologia_Kinhshs.Caption = "Αιτιολογία"
        Me.CHK_Visible_Aitiologia_Kinhshs.CheckBoxVisibility = DevExpress.XtraBars.CheckBoxVisibility.BeforeText
        Me.CHK_Visible_Aitiologia_Kinhshs.Id = 21
        Me.CHK_Visible_Aitiologia_Kinhshs.ImageOptions.Image = CType(resources.GetObject("CHK_Visible_Aitiologia_Kinhshs.ImageOptions.Image"), System.Drawing.Image)
        Me.CHK_Visible_Aitiologia_Kinhshs.ImageOptions.LargeImage = CType(resources.GetObject("CHK_Visible_Aitiologia_Kinhshs.ImageOptions.LargeImage"), System.Drawing.Image)
        Me.CHK_Visible_Aitiologia_Kinhshs.Name = "CHK_Visible_Aitiologia_Kinhshs"
        '
        'CHK_Visible_Posothta_Kinhshs_Temaxiakh
        '
        Me.CHK_Visible_Posothta_Kinhshs_Temaxiakh.Caption = "Ποσότητα (Τεμαχιακή)"
        Me.CHK_Visible_Posothta_Kinhshs_Temaxiakh.CheckBoxVisibility = DevExpress.XtraBars.CheckBoxVisibility.BeforeText
        Me.CHK_Visible_Posothta_Kinhshs_Temaxiakh.Id = 22
        Me.CHK_Visible_Posothta_Kinhshs_Temaxiakh.ImageOptions.Image = CType(resources.GetObject("CHK_Visible_Posothta_Kinhshs_Temaxiakh.ImageOptions.Image"), System.Drawing.Image)
        Me.CHK_Visible_Posothta_Kinhshs_Temaxiakh.ImageOptions.LargeImage = CType(resources.GetObject("CHK_Visible_Posothta_Kinhshs_Temaxiakh.ImageOptions.LargeImage"), System.Drawing.Image)
        Me.CHK_Visible_Posothta_Kinhshs_Temaxiakh.Name = "CHK_Visible_Posothta_Kinhshs_Temaxiakh"
        '
        'CHK_Visible_Posothta_Kinhshs_Aksiakh
        '
        Me.CHK_Visible_Posothta_Kinhshs_Aksiakh.Caption = "Ποσότητα (Αξιακή)"
        Me.CHK_Visible_Posothta_Kinhshs_Aksiakh.CheckBoxVisibility = DevExpress.XtraBars.CheckBoxVisibility.BeforeText
        Me.CHK_Visible_Posothta_Kinhshs_Aksiakh.Id = 23
        Me.CHK_Visible_Posothta_Kinhshs_Aksiakh.ImageOptions.Image = CType(resources.GetObject("CHK_Visible_Posothta_Kinhshs_Aksiakh.ImageOptions.Image"), System.Drawing.Image)
        Me.CHK_Visible_Posothta_Kinhshs_Aksiakh.ImageOptions.LargeImage = CType(resources.GetObject("CHK_Visible_Posothta_Kinhshs_Aksiakh.ImageOptions.LargeImage"), System.Drawing.Image)
        Me.CHK_Visible_Posothta_Kinhshs_Aksiakh.Name = "CHK_Visible_Posothta_Kinhshs_Aksiakh"
        '
        'CHK_Visible_Posothta_Kinhshs
        '
        Me.CHK_Visible_Posothta_Kinhshs.BindableChecked = True
        Me.CHK_Visible_Posothta_Kinhshs.Caption = "Ποσότητα"
        Me.CHK_Visible_Posothta_Kinhshs.CheckBoxVisibility = DevExpress.XtraBars.CheckBoxVisibility.BeforeText
        Me.CHK_Visible_Posothta_Kinhshs.Checked = True
        Me.CHK_Visible_Posothta_Kinhshs.Id = 24
        Me.CHK_Visible_Posothta_Kinhshs.ImageOptions.Image = CType(resources.GetObject("CHK_Visible_Posothta_Kinhshs.ImageOptions.Image"), System.Drawing.Image)
        Me.CHK_Visible_Posothta_Kinhshs.ImageOptions.LargeImage = CType(resources.GetObject("CHK_Visible_Posothta_Kinhshs.ImageOptions.LargeImage"), System.Drawing.Image)
        Me.CHK_Visible_Posothta_Kinhshs.Name = "CHK_Visible_Posothta_Kinhshs"
        '
        'CHK_Visible_Aksia_Tem_Kinhshs_Me_Forous
        '
        Me.CHK_Visible_Aksia_Tem_Kinhshs_Me_Forous.Caption = "Αξία Τεμαχίου (Με φόρους)"
        Me.CHK_Visible_Aksia_Tem_Kinhshs_Me_Forous.CheckBoxVisibility = DevExpress.XtraBars.CheckBoxVisibility.BeforeText
        Me.CHK_Visible_Aksia_Tem_Kinhshs_Me_Forous.Id = 25
        Me.CHK_Visible_Aksia_Tem_Kinhshs_Me_Forous.ImageOptions.Image = CType(resources.GetObject("CHK_Visible_Aksia_Tem_Kinhshs_Me_Forous.ImageOptions.Image"), System.Drawing.Image)
        Me.CHK_Visible_Aksia_Tem_Kinhshs_Me_Forous.ImageOptions.LargeImage = CType(resources.GetObject("CHK_Visible_Aksia_Tem_Kinhshs_Me_Forous.ImageOptions.LargeImage"), System.Drawing.Image)
        Me.CHK_Visible_Aksia_Tem_Kinhshs_Me_Forous.Name = "CHK_Visible_Aksia_Tem_Kinhshs_Me_Forous"
        '
        'CHK_Visible_Aksia_Kinhshs_Me_Forous
        '
        Me.CHK_Visible_Aksia_Kinhshs_Me_Forous.BindableChecked = True
        Me.CHK_Visible_Aksia_Kinhshs_Me_Forous.Caption = "Αξία Συνολική (Με φόρους)"
        Me.CHK_Visible_Aksia_Kinhshs_Me_Forous.CheckBoxVisibility = DevExpress.XtraBars.CheckBoxVisibility.BeforeText
        Me.CHK_Visible_Aksia_Kinhshs_Me_Forous.Checked = True
        Me.CHK_Visible_Aksia_Kinhshs_Me_Forous.Id = 26
        Me.CHK_Visible_Aksia_Kinhshs_Me_Forous.ImageOptions.Image = CType(resources.GetObject("CHK_Visible_Aksia_Kinhshs_Me_Forous.ImageOptions.Image"), System.Drawing.Image)
        Me.CHK_Visible_Aksia_Kinhshs_Me_Forous.ImageOptions.LargeImage = CType(resources.GetObject("CHK_Visible_Aksia_Kinhshs_Me_Forous.ImageOptions.LargeImage"), System.Drawing.Image)
        Me.CHK_Visible_Aksia_Kinhshs_Me_Forous.Name = "CHK_Visible_Aksia_Kinhshs_Me_Forous"
        '
        'CHK_Visible_FPA_Kinhshs
        '
        Me.CHK_Visible_FPA_Kinhshs.BindableChecked = True
        Me.CHK_Visible_FPA_Kinhshs.Caption = "ΦΠΑ"
        Me.CHK_Visible_FPA_Kinhshs.CheckBoxVisibility = DevExpress.XtraBars.CheckBoxVisibility.BeforeText
        Me.CHK_Visible_FPA_Kinhshs.Checked = True
        Me.CHK_Visible_FPA_Kinhshs.Id = 27
        Me.CHK_Visible_FPA_Kinhshs.ImageOptions.Image = CType(resources.GetObject("CHK_Visible_FPA_Kinhshs.ImageOptions.Image"), System.Drawing.Image)
        Me.CHK_Visible_FPA_Kinhshs.ImageOptions.LargeImage = CType(resources.GetObject("CHK_Visible_FPA_Kinhshs.ImageOptions.LargeImage"), System.Drawing.Image)
        Me.CHK_Visible_FPA_Kinhshs.Name = "CHK_Visible_FPA_Kinhshs"
        '
        'CHK_Visible_Eidos_Kinhshs
        '
        Me.CHK_Visible_Eidos_Kinhshs.BindableChecked = True
        Me.CHK_Visible_Eidos_Kinhshs.Caption = "Είδος"
        Me.CHK_Visible_Eidos_Kinhshs.CheckBoxVisibility = DevExpress.XtraBars.CheckBoxVisibility.BeforeText
        Me.CHK_Visible_Eidos_Kinhshs.Checked = True
        Me.CHK_Visible_Eidos_Kinhshs.Id = 28
        Me.CHK_Visible_Eidos_Kinhshs.ImageOptions.Image = CType(resources.GetObject("CHK_Visible_Eidos_Kinhshs.ImageOptions.Image"), System.Drawing.Image)
        Me.CHK_Visible_Eidos_Kinhshs.ImageOptions.LargeImage = CType(resources.GetObject("CHK_Visible_Eidos_Kinhshs.ImageOptions.LargeImage"), System.Drawing.Image)
        Me.CHK_Visible_Eidos_Kinhshs.Name = "CHK_Visible_Eidos_Kinhshs"
        '
        'DT_Hm_Apo
        '
        Me.DT_Hm_Apo.Caption = "Ημερομηνία Από"
        Me.DT_Hm_Apo.Edit = Me.RepositoryItemDateEdit7
        Me.DT_Hm_Apo.EditValue = New Date(2022, 6, 25, 9, 53, 58, 506)
        Me.DT_Hm_Apo.EditWidth = 100
        Me.DT_Hm_Apo.Id = 30
        Me.DT_Hm_Apo.Name = "DT_Hm_Apo"
        Me.DT_Hm_Apo.RibbonStyle = DevExpress.XtraBars.Ribbon.RibbonItemStyles.SmallWithoutText
        '
        'RepositoryItemDateEdit7
        '
        Me.RepositoryItemDateEdit7.AutoHeight = False
        Me.RepositoryItemDateEdit7.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.RepositoryItemDateEdit7.CalendarTimeProperties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.RepositoryItemDateEdit7.Name = "RepositoryItemDateEdit7"
        '
        'CHK_Visible_MK_Eidous
        '
        Me.CHK_Visible_MK_Eidous.Caption = "ΜΚ"
        Me.CHK_Visible_MK_Eidous.CheckBoxVisibility = DevExpress.XtraBars.CheckBoxVisibility.BeforeText
        Me.CHK_Visible_MK_Eidous.Id = 31
        Me.CHK_Visible_MK_Eidous.ImageOptions.Image = CType(resources.GetObject("CHK_Visible_MK_Eidous.ImageOptions.Image"), System.Drawing.Image)
        Me.CHK_Visible_MK_Eidous.ImageOptions.LargeImage = CType(resources.GetObject("CHK_Visible_MK_Eidous.ImageOptions.LargeImage"), System.Drawing.Image)
        Me.CHK_Visible_MK_Eidous.Name = "CHK_Visible_MK_Eidous"
        '
        'CHK_Visible_Hm_Kataxwrhshs_Eidous
        '
        Me.CHK_Visible_Hm_Kataxwrhshs_Eidous.Caption = "Ημ. Καταχώρησης"
        Me.CHK_Visible_Hm_Kataxwrhshs_Eidous.CheckBoxVisibility = DevExpress.XtraBars.CheckBoxVisibility.BeforeText
        Me.CHK_Visible_Hm_Kataxwrhshs_Eidous.Id = 32
        Me.CHK_Visible_Hm_Kataxwrhshs_Eidous.ImageOptions.Image = CType(resources.GetObject("CHK_Visible_Hm_Kataxwrhshs_Eidous.ImageOptions.Image"), System.Drawing.Image)
        Me.CHK_Visible_Hm_Kataxwrhshs_Eidous.ImageOptions.LargeImage = CType(resources.GetObject("CHK_Visible_Hm_Kataxwrhshs_Eidous.ImageOptions.LargeImage"), System.Drawing.Image)
        Me.CHK_Visible_Hm_Kataxwrhshs_Eidous.Name = "CHK_Visible_Hm_Kataxwrhshs_Eidous"
        '
        'CHK_Visible_Kwdikos_Eidous
        '
        Me.CHK_Visible_Kwdikos_Eidous.Caption = "Κωδικός"
        Me.CHK_Visible_Kwdikos_Eidous.CheckBoxVisibility = DevExpress.XtraBars.CheckBoxVisibility.BeforeText
        Me.CHK_Visible_Kwdikos_Eidous.Id = 33
        Me.CHK_Visible_Kwdikos_Eidous.ImageOptions.Image = CType(resources.GetObject("CHK_Visible_Kwdikos_Eidous.ImageOptions.Image"), System.Drawing.Image)
        Me.CHK_Visible_Kwdikos_Eidous.ImageOptions.LargeImage = CType(resources.GetObject("CHK_Visible_Kwdikos_Eidous.ImageOptions.LargeImage"), System.Drawing.Image)
        Me.CHK_Visible_Kwdikos_Eidous.Name = "CHK_Visible_Kwdikos_Eidous"
        '
        'CHK_Visible_Perigrafh_Eidous
        '
        Me.CHK_Visible_Perigrafh_Eidous.BindableChecked = True
        Me.CHK_Visible_Perigrafh_Eidous.Caption = "Περιγραφή"
        Me.CHK_Visible_Perigrafh_Eidous.CheckBoxVisibility = DevExpress.XtraBars.CheckBoxVisibility.BeforeText
        Me.CHK_Visible_Perigrafh_Eidous.Checked = True
        Me.CHK_Visible_Perigrafh_Eidous.Id = 34
        Me.CHK_Visible_Perigrafh_Eidous.ImageOptions.Image = CType(resources.GetObject("CHK_Visible_Perigrafh_Eidous.ImageOptions.Image"), System.Drawing.Image)
        Me.CHK_Visible_Perigrafh_Eidous.ImageOptions.LargeImage = CType(resources.GetObject("CHK_Visible_Perigrafh_Eidous.ImageOptions.LargeImage"), System.Drawing.Image)
        Me.CHK_Visible_Perigrafh_Eidous.Name = "CHK_Visible_Perigrafh_Eidous"
        '
        'CHK_Visible_Deyterh_Perigrafh_Eidous
        '
        Me.CHK_Visible_Deyterh_Perigrafh_Eidous.Caption = "Δεύτερη Περιγραφή"
        Me.CHK_Visible_Deyterh_Perigrafh_Eidous.CheckBoxVisibility = DevExpress.XtraBars.CheckBoxVisibility.BeforeText
        Me.CHK_Visible_Deyterh_Perigrafh_Eidous.Id = 35
        Me.CHK_Visible_Deyterh_Perigrafh_Eidous.ImageOptions.Image = CType(resources.GetObject("CHK_Visible_Deyterh_Perigrafh_Eidous.ImageOptions.Image"), System.Drawing.Image)
        Me.CHK_Visible_Deyterh_Perigrafh_Eidous.ImageOptions.LargeImage = CType(resources.GetObject("CHK_Visible_Deyterh_Perigrafh_Eidous.ImageOptions.LargeImage"), System.Drawing.Image)
        Me.CHK_Visible_Deyterh_Perigrafh_Eidous.Name = "CHK_Visible_Deyterh_Perigrafh_Eidous"
        '
        'CHK_Visible_Barcode_Eidous
        '
        Me.CHK_Visible_Barcode_Eidous.Caption = "Barcode"
        Me.CHK_Visible_Barcode_Eidous.CheckBoxVisibility = DevExpress.XtraBars.CheckBoxVisibility.BeforeText
        Me.CHK_Visible_Barcode_Eidous.Id = 36
        Me.CHK_Visible_Barcode_Eidous.ImageOptions.Image = CType(resources.GetObject("CHK_Visible_Barcode_Eidous.ImageOptions.Image"), System.Drawing.Image)
        Me.CHK_Visible_Barcode_Eidous.ImageOptions.LargeImage = CType(resources.GetObject("CHK_Visible_Barcode_Eidous.ImageOptions.LargeImage"), System.Drawing.Image)
        Me.CHK_Visible_Barcode_Eidous.Name = "CHK_Visible_Barcode_Eidous"
        Me.CHK_Visible_Barcode_Eidous.RibbonStyle = DevExpress.XtraBars.Ribbon.RibbonItemStyles.SmallWithText
        '
        'CHK_Visible_Antistoixia_Eidous
        '
        Me.CHK_Visible_Antistoixia_Eidous.Caption = "Αντιστοιχία"
        Me.CHK_Visible_Antistoixia_Eidous.CheckBoxVisibility = DevExpress.XtraBars.CheckBoxVisibility.BeforeText
        Me.CHK_Visible_Antistoixia_Eidous.Id = 37
        Me.CHK_Visible_Antistoixia_Eidous.ImageOptions.Image = CType(resources.GetObject("CHK_Visible_Antistoixia_Eidous.ImageOptions.Image"), System.Drawing.Image)
        Me.CHK_Visible_Antistoixia_Eidous.ImageOptions.LargeImage = CType(resources.GetObject("CHK_Visible_Antistoixia_Eidous.ImageOptions.LargeImage"), System.Drawing.Image)
        Me.CHK_Visible_Antistoixia_Eidous.Name = "CHK_Visible_Antistoixia_Eidous"
        '
        'CHK_Visible_Typos_Eidous
        '
        Me.CHK_Visible_Typos_Eidous.Caption = "Τύπος"
        Me.CHK_Visible_Typos_Eidous.CheckBoxVisibility = DevExpress.XtraBars.CheckBoxVisibility.BeforeText
        Me.CHK_Visible_Typos_Eidous.Id = 38
        Me.CHK_Visible_Typos_Eidous.ImageOptions.Image = CType(resources.GetObject("CHK_Visible_Typos_Eidous.ImageOptions.Image"), System.Drawing.Image)
        Me.CHK_Visible_Typos_Eidous.ImageOptions.LargeImage = CType(resources.GetObject("CHK_Visible_Typos_Eidous.ImageOptions.LargeImage"), System.Drawing.Image)
        Me.CHK_Visible_Typos_Eidous.Name = "CHK_Visible_Typos_Eidous"
        '
        'CHK_Visible_Kataskeyasths_Eidous
        '
        Me.CHK_Visible_Kataskeyasths_Eidous.Caption = "Κατασκευαστής"
        Me.CHK_Visible_Kataskeyasths_Eidous.CheckBoxVisibility = DevExpress.XtraBars.CheckBoxVisibility.BeforeText
        Me.CHK_Visible_Kataskeyasths_Eidous.Id = 39
        Me.CHK_Visible_Kataskeyasths_Eidous.ImageOptions.Image = CType(resources.GetObject("CHK_Visible_Kataskeyasths_Eidous.ImageOptions.Image"), System.Drawing.Image)
        Me.CHK_Visible_Kataskeyasths_Eidous.ImageOptions.LargeImage = CType(resources.GetObject("CHK_Visible_Kataskeyasths_Eidous.ImageOptions.LargeImage"), System.Drawing.Image)
        Me.CHK_Visible_Kataskeyasths_Eidous.Name = "CHK_Visible_Kataskeyasths_Eidous"
        '
        'CHK_Visible_Omada_Eidous
        '
        Me.CHK_Visible_Omada_Eidous.BindableChecked = True
        Me.CHK_Visible_Omada_Eidous.Caption = "Ομάδα"
        Me.CHK_Visible_Omada_Eidous.CheckBoxVisibility = DevExpress.XtraBars.CheckBoxVisibility.BeforeText
        Me.CHK_Visible_Omada_Eidous.Checked = True
        Me.CHK_Visible_Omada_Eidous.Id = 40
        Me.CHK_Visible_Omada_Eidous.ImageOptions.Image = CType(resources.GetObject("CHK_Visible_Omada_Eidous.ImageOptions.Image"), System.Drawing.Image)
        Me.CHK_Visible_Omada_Eidous.ImageOptions.LargeImage = CType(resources.GetObject("CHK_Visible_Omada_Eidous.ImageOptions.LargeImage"), System.Drawing.Image)
        Me.CHK_Visible_Omada_Eidous.Name = "CHK_Visible_Omada_Eidous"
        '
        'CHK_Visible_Ypoomada_Eidous
        '
        Me.CHK_Visible_Ypoomada_Eidous.BindableChecked = True
        Me.CHK_Visible_Ypoomada_Eidous.Caption = "Υποομάδα"
        Me.CHK_Visible_Ypoomada_Eidous.CheckBoxVisibility = DevExpress.XtraBars.CheckBoxVisibility.BeforeText
        Me.CHK_Visible_Ypoomada_Eidous.Checked = True
        Me.CHK_Visible_Ypoomada_Eidous.Id = 41
        Me.CHK_Visible_Ypoomada_Eidous.ImageOptions.Image = CType(resources.GetObject("CHK_Visible_Ypoomada_Eidous.ImageOptions.Image"), System.Drawing.Image)
        Me.CHK_Visible_Ypoomada_Eidous.ImageOptions.LargeImage = CType(resources.GetObject("CHK_Visible_Ypoomada_Eidous.ImageOptions.LargeImage"), System.Drawing.Image)
        Me.CHK_Visible_Ypoomada_Eidous.Name = "CHK_Visible_Ypoomada_Eidous"
        '
        'CHK_Visible_FPA_Eidous
        '
        Me.CHK_Visible_FPA_Eidous.Caption = "ΦΠΑ (%)"
        Me.CHK_Visible_FPA_Eidous.CheckBoxVisibility = DevExpress.XtraBars.CheckBoxVisibility.BeforeText
        Me.CHK_Visible_FPA_Eidous.Id = 42
        Me.CHK_Visible_FPA_Eidous.ImageOptions.Image = CType(resources.GetObject("CHK_Visible_FPA_Eidous.ImageOptions.Image"), System.Drawing.Image)
        Me.CHK_Visible_FPA_Eidous.ImageOptions.LargeImage = CType(resources.GetObject("CHK_Visible_FPA_Eidous.ImageOptions.LargeImage"), System.Drawing.Image)
        Me.CHK_Visible_FPA_Eidous.Name = "CHK_Visible_FPA_Eidous"
        '
        'CHK_Visible_Timh_Kostous_Eidous
        '
        Me.CHK_Visible_Timh_Kostous_Eidous.Caption = "Τιμή Κόστους"
        Me.CHK_Visible_Timh_Kostous_Eidous.CheckBoxVisibility = DevExpress.XtraBars.CheckBoxVisibility.BeforeText
        Me.CHK_Visible_Timh_Kostous_Eidous.Id = 44
        Me.CHK_Visible_Timh_Kostous_Eidous.ImageOptions.Image = CType(resources.GetObject("CHK_Visible_Timh_Kostous_Eidous.ImageOptions.Image"), System.Drawing.Image)
        Me.CHK_Visible_Timh_Kostous_Eidous.ImageOptions.LargeImage = CType(resources.GetObject("CHK_Visible_Timh_Kostous_Eidous.ImageOptions.LargeImage"), System.Drawing.Image)
        Me.CHK_Visible_Timh_Kostous_Eidous.Name = "CHK_Visible_Timh_Kostous_Eidous"
        '
        'CHK_Visible_Timh_Agoras_Eidous
        '
        Me.CHK_Visible_Timh_Agoras_Eidous.Caption = "Τιμή Αγοράς"
        Me.CHK_Visible_Timh_Agoras_Eidous.CheckBoxVisibility = DevExpress.XtraBars.CheckBoxVisibility.BeforeText
        Me.CHK_Visible_Timh_Agoras_Eidous.Id = 45
        Me.CHK_Visible_Timh_Agoras_Eidous.ImageOptions.Image = CType(resources.GetObject("CHK_Visible_Timh_Agoras_Eidous.ImageOptions.Image"), System.Drawing.Image)
        Me.CHK_Visible_Timh_Agoras_Eidous.ImageOptions.LargeImage = CType(resources.GetObject("CHK_Visible_Timh_Agoras_Eidous.ImageOptions.LargeImage"), System.Drawing.Image)
        Me.CHK_Visible_Timh_Agoras_Eidous.Name = "CHK_Visible_Timh_Agoras_Eidous"
        '
        'CHK_Visible_Timh_Yperxondrikhs_Eidous
        '
        Me.CHK_Visible_Timh_Yperxondrikhs_Eidous.Caption = "Τιμή Υπερχονδρικής"
        Me.CHK_Visible_Timh_Yperxondrikhs_Eidous.CheckBoxVisibility = DevExpress.XtraBars.CheckBoxVisibility.BeforeText
        Me.CHK_Visible_Timh_Yperxondrikhs_Eidous.Id = 46
        Me.CHK_Visible_Timh_Yperxondrikhs_Eidous.ImageOptions.Image = CType(resources.GetObject("CHK_Visible_Timh_Yperxondrikhs_Eidous.ImageOptions.Image"), System.Drawing.Image)
        Me.CHK_Visible_Timh_Yperxondrikhs_Eidous.ImageOptions.LargeImage = CType(resources.GetObject("CHK_Visible_Timh_Yperxondrikhs_Eidous.ImageOptions.LargeImage"), System.Drawing.Image)
        Me.CHK_Visible_Timh_Yperxondrikhs_Eidous.Name = "CHK_Visible_Timh_Yperxondrikhs_Eidous"
        '
        'CHK_Visible_Timh_Xondrikhs_Eidous
        '
        Me.CHK_Visible_Timh_Xondrikhs_Eidous.Caption = "Τιμή Χονδρικής"
        Me.CHK_Visible_Timh_Xondrikhs_Eidous.CheckBoxVisibility = DevExpress.XtraBars.CheckBoxVisibility.BeforeText
        Me.CHK_Visible_Timh_Xondrikhs_Eidous.Id = 47
        Me.CHK_Visible_Timh_Xondrikhs_Eidous.ImageOptions.Image = CType(resources.GetObject("CHK_Visible_Timh_Xondrikhs_Eidous.ImageOptions.Image"), System.Drawing.Image)
        Me.CHK_Visible_Timh_Xondrikhs_Eidous.ImageOptions.LargeImage = CType(resources.GetObject("CHK_Visible_Timh_Xondrikhs_Eidous.ImageOptions.LargeImage"), System.Drawing.Image)
        Me.CHK_Visible_Timh_Xondrikhs_Eidous.Name = "CHK_Visible_Timh_Xondrikhs_Eidous"
        '
        'CHK_Visible_Timh_Lianikhs_Eidous
        '
        Me.CHK_Visible_Timh_Lianikhs_Eidous.Caption = "Τιμή Λιανικής"
        Me.CHK_Visible_Timh_Lianikhs_Eidous.CheckBoxVisibility = DevExpress.XtraBars.CheckBoxVisibility.BeforeText
        Me.CHK_Visible_Timh_Lianikhs_Eidous.Id = 48
        Me.CHK_Visible_Timh_Lianikhs_Eidous.ImageOptions.Image = CType(resources.GetObject("CHK_Visible_Timh_Lianikhs_Eidous.ImageOptions.Image"), System.Drawing.Image)
        Me.CHK_Visible_Timh_Lianikhs_Eidous.ImageOptions.LargeImage = CType(resources.GetObject("CHK_Visible_Timh_Lianikhs_Eidous.ImageOptions.LargeImage"), System.Drawing.Image)
        Me.CHK_Visible_Timh_Lianikhs_Eidous.Name = "CHK_Visible_Timh_Lianikhs_Eidous"
        '
        'COMBO_Grouping_Fields
        '
        Me.COMBO_Grouping_Fields.Edit = Me.RepositoryItemComboBox1
        Me.COMBO_Grouping_Fields.EditWidth = 160
        Me.COMBO_Grouping_Fields.Enabled = False
        Me.COMBO_Grouping_Fields.Id = 59
        Me.COMBO_Grouping_Fields.Name = "COMBO_Grouping_Fields"
        '
        'RepositoryItemComboBox1
        '
        Me.RepositoryItemComboBox1.AutoComplete = False
        Me.RepositoryItemComboBox1.AutoHeight = False
        Me.RepositoryItemComboBox1.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.RepositoryItemComboBox1.Items.AddRange(New Object() {"Κίνηση Είδους", "Κωδικός Είδους", "Τύπος Είδους", "Κατασκευαστής Είδους", "Ομάδα Είδους", "Υποομάδα Είδους"})
        Me.RepositoryItemComboBox1.Name = "RepositoryItemComboBox1"
        Me.RepositoryItemComboBox1.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.DisableTextEditor
        '
        'CHK_Enable_Grouping_Fields
        '
        Me.CHK_Enable_Grouping_Fields.Caption = "Group Πεδίων"
        Me.CHK_Enable_Grouping_Fields.CheckBoxVisibility = DevExpress.XtraBars.CheckBoxVisibility.BeforeText
        Me.CHK_Enable_Grouping_Fields.Id = 61
        Me.CHK_Enable_Grouping_Fields.ImageOptions.Image = CType(resources.GetObject("CHK_Enable_Grouping_Fields.ImageOptions.Image"), System.Drawing.Image)
        Me.CHK_Enable_Grouping_Fields.ImageOptions.LargeImage = CType(resources.GetObject("CHK_Enable_Grouping_Fields.ImageOptions.LargeImage"), System.Drawing.Image)
        Me.CHK_Enable_Grouping_Fields.Name = "CHK_Enable_Grouping_Fields"
        '
        'CHK_Enable_Grouping_Periods
        '
        Me.CHK_Enable_Grouping_Periods.Caption = "Group Περιόδων"
        Me.CHK_Enable_Grouping_Periods.CheckBoxVisibility = DevExpress.XtraBars.CheckBoxVisibility.BeforeText
        Me.CHK_Enable_Grouping_Periods.Id = 62
        Me.CHK_Enable_Grouping_Periods.ImageOptions.Image = CType(resources.GetObject("CHK_Enable_Grouping_Periods.ImageOptions.Image"), System.Drawing.Image)
        Me.CHK_Enable_Grouping_Periods.ImageOptions.LargeImage = CType(resources.GetObject("CHK_Enable_Grouping_Periods.ImageOptions.LargeImage"), System.Drawing.Image)
        Me.CHK_Enable_Grouping_Periods.Name = "CHK_Enable_Grouping_Periods"
        '
        'COMBO_Grouping_Periods
        '
        Me.COMBO_Grouping_Periods.Caption = "BarEditItem1"
        Me.COMBO_Grouping_Periods.Edit = Me.RepositoryItemComboBox2
        Me.COMBO_Grouping_Periods.EditWidth = 160
        Me.COMBO_Grouping_Periods.Enabled = False
        Me.COMBO_Grouping_Periods.Id = 63
        Me.COMBO_Grouping_Periods.Name = "COMBO_Grouping_Periods"
        Me.COMBO_Grouping_Periods.RibbonStyle = DevExpress.XtraBars.Ribbon.RibbonItemStyles.SmallWithoutText
        '
        'RepositoryItemComboBox2
        '
        Me.RepositoryItemComboBox2.AutoHeight = False
        Me.RepositoryItemComboBox2.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.RepositoryItemComboBox2.Items.AddRange(New Object() {"Ανά Έτος", "Ανά Μήνα", "Ανά Ημέρα"})
        Me.RepositoryItemComboBox2.Name = "RepositoryItemComboBox2"
        Me.RepositoryItemComboBox2.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.DisableTextEditor
        '
        'CHK_Visible_SN
        '
        Me.CHK_Visible_SN.Caption = "Παρακολουθεί SN"
        Me.CHK_Visible_SN.CheckBoxVisibility = DevExpress.XtraBars.CheckBoxVisibility.BeforeText
        Me.CHK_Visible_SN.Id = 66
        Me.CHK_Visible_SN.ImageOptions.Image = CType(resources.GetObject("CHK_Visible_SN.ImageOptions.Image"), System.Drawing.Image)
        Me.CHK_Visible_SN.ImageOptions.LargeImage = CType(resources.GetObject("CHK_Visible_SN.ImageOptions.LargeImage"), System.Drawing.Image)
        Me.CHK_Visible_SN.Name = "CHK_Visible_SN"
        '
        'CHK_Visible_Partides
        '
        Me.CHK_Visible_Partides.Caption = "Παρακολουθεί Παρτίδες"
        Me.CHK_Visible_Partides.CheckBoxVisibility = DevExpress.XtraBars.CheckBoxVisibility.BeforeText
        Me.CHK_Visible_Partides.Id = 67
        Me.CHK_Visible_Partides.ImageOptions.Image = CType(resources.GetObject("CHK_Visible_Partides.ImageOptions.Image"), System.Drawing.Image)
        Me.CHK_Visible_Partides.ImageOptions.LargeImage = CType(resources.GetObject("CHK_Visible_Partides.ImageOptions.LargeImage"), System.Drawing.Image)
        Me.CHK_Visible_Partides.Name = "CHK_Visible_Partides"
        '
        'CHK_Visible_Mh_Energo
        '
        Me.CHK_Visible_Mh_Energo.Caption = "Μη Ενεργό Είδος"
        Me.CHK_Visible_Mh_Energo.CheckBoxVisibility = DevExpress.XtraBars.CheckBoxVisibility.BeforeText
        Me.CHK_Visible_Mh_Energo.Id = 68
        Me.CHK_Visible_Mh_Energo.ImageOptions.Image = CType(resources.GetObject("CHK_Visible_Mh_Energo.ImageOptions.Image"), System.Drawing.Image)
        Me.CHK_Visible_Mh_Energo.ImageOptions.LargeImage = CType(resources.GetObject("CHK_Visible_Mh_Energo.ImageOptions.LargeImage"), System.Drawing.Image)
        Me.CHK_Visible_Mh_Energo.Name = "CHK_Visible_Mh_Energo"
        '
        'CHK_Enable_Merge
        '
        Me.CHK_Enable_Merge.BindableChecked = True
        Me.CHK_Enable_Merge.Caption = "Συχγώνευση Κελιών"
        Me.CHK_Enable_Merge.CheckBoxVisibility = DevExpress.XtraBars.CheckBoxVisibility.BeforeText
        Me.CHK_Enable_Merge.Checked = True
        Me.CHK_Enable_Merge.Id = 69
        Me.CHK_Enable_Merge.ImageOptions.Image = CType(resources.GetObject("CHK_Enable_Merge.ImageOptions.Image"), System.Drawing.Image)
        Me.CHK_Enable_Merge.ImageOptions.LargeImage = CType(resources.GetObject("CHK_Enable_Merge.ImageOptions.LargeImage"), System.Drawing.Image)
        Me.CHK_Enable_Merge.Name = "CHK_Enable_Merge"
        '
        'CHK_Visible_Kwdikos_Eidous_Kinhshs
        '
        Me.CHK_Visible_Kwdikos_Eidous_Kinhshs.BindableChecked = True
        Me.CHK_Visible_Kwdikos_Eidous_Kinhshs.Caption = "Κωδικός"
        Me.CHK_Visible_Kwdikos_Eidous_Kinhshs.CheckBoxVisibility = DevExpress.XtraBars.CheckBoxVisibility.BeforeText
        Me.CHK_Visible_Kwdikos_Eidous_Kinhshs.Checked = True
        Me.CHK_Visible_Kwdikos_Eidous_Kinhshs.Id = 71
        Me.CHK_Visible_Kwdikos_Eidous_Kinhshs.ImageOptions.Image = CType(resources.GetObject("CHK_Visible_Kwdikos_Eidous_Kinhshs.ImageOptions.Image"), System.Drawing.Image)
        Me.CHK_Visible_Kwdikos_Eidous_Kinhshs.ImageOptions.LargeImage = CType(resources.GetObject("CHK_Visible_Kwdikos_Eidous_Kinhshs.ImageOptions.LargeImage"), System.Drawing.Image)
        Me.CHK_Visible_Kwdikos_Eidous_Kinhshs.Name = "CHK_Visible_Kwdikos_Eidous_Kinhshs"
        '
        'RADIO_Group_Analyze_Type
        '
        Me.RADIO_Group_Analyze_Type.Edit = Me.RepositoryItemRadioGroup5
        Me.RADIO_Group_Analyze_Type.EditHeight = 70
        Me.RADIO_Group_Analyze_Type.EditWidth = 170
        Me.RADIO_Group_Analyze_Type.Id = 72
        Me.RADIO_Group_Analyze_Type.ImageOptions.Image = CType(resources.GetObject("RADIO_Group_Analyze_Type.ImageOptions.Image"), System.Drawing.Image)
        Me.RADIO_Group_Analyze_Type.ImageOptions.LargeImage = CType(resources.GetObject("RADIO_Group_Analyze_Type.ImageOptions.LargeImage"), System.Drawing.Image)
        Me.RADIO_Group_Analyze_Type.Name = "RADIO_Group_Analyze_Type"
        '
        'RepositoryItemRadioGroup5
        '
        Me.RepositoryItemRadioGroup5.Columns = 1
        Me.RepositoryItemRadioGroup5.Items.AddRange(New DevExpress.XtraEditors.Controls.RadioGroupItem() {New DevExpress.XtraEditors.Controls.RadioGroupItem(0, "Ανάλυση στο Παραστατικό", True, Nothing, "RADIO_Analyze_Parastatiko"), New DevExpress.XtraEditors.Controls.RadioGroupItem(1, "Ανάλυση στο Είδος", True, Nothing, "RADIO_Analyze_Eidos")})
        Me.RepositoryItemRadioGroup5.ItemsLayout = DevExpress.XtraEditors.RadioGroupItemsLayout.Flow
        Me.RepositoryItemRadioGroup5.Name = "RepositoryItemRadioGroup5"
        '
        'RADIO_Group_Report_Type
        '
        Me.RADIO_Group_Report_Type.Edit = Me.RepositoryItemRadioGroup6
        Me.RADIO_Group_Report_Type.EditHeight = 70
        Me.RADIO_Group_Report_Type.EditWidth = 100
        Me.RADIO_Group_Report_Type.Id = 73
        Me.RADIO_Group_Report_Type.ImageOptions.Image = CType(resources.GetObject("RADIO_Group_Report_Type.ImageOptions.Image"), System.Drawing.Image)
        Me.RADIO_Group_Report_Type.ImageOptions.LargeImage = CType(resources.GetObject("RADIO_Group_Report_Type.ImageOptions.LargeImage"), System.Drawing.Image)
        Me.RADIO_Group_Report_Type.Name = "RADIO_Group_Report_Type"
        '
        'RepositoryItemRadioGroup6
        '
        Me.RepositoryItemRadioGroup6.Columns = 1
        Me.RepositoryItemRadioGroup6.Items.AddRange(New DevExpress.XtraEditors.Controls.RadioGroupItem() {New DevExpress.XtraEditors.Controls.RadioGroupItem(0, "Αγορές"), New DevExpress.XtraEditors.Controls.RadioGroupItem(1, "Πωλήσεις")})
        Me.RepositoryItemRadioGroup6.ItemsLayout = DevExpress.XtraEditors.RadioGroupItemsLayout.Flow
        Me.RepositoryItemRadioGroup6.Name = "RepositoryItemRadioGroup6"
        '
        'RepositoryItemRadioGroup7
        '
        Me.RepositoryItemRadioGroup7.Name = "RepositoryItemRadioGroup7"
        '
        'RibbonPage2
        '
        Me.RibbonPage2.Groups.AddRange(New DevExpress.XtraBars.Ribbon.RibbonPageGroup() {Me.RibbonPageGroup3})
        Me.RibbonPage2.ImageOptions.Image = CType(resources.GetObject("RibbonPage2.ImageOptions.Image"), System.Drawing.Image)
        Me.RibbonPage2.Name = "RibbonPage2"
        Me.RibbonPage2.Text = "Λειτουργίες"
        '
        'RibbonPageGroup3
        '
        Me.RibbonPageGroup3.ItemLinks.Add(Me.BTN_Refresh)
        Me.RibbonPageGroup3.ItemLinks.Add(Me.BarButtonItem1)
        Me.RibbonPageGroup3.ItemLinks.Add(Me.BTN_Export_XLSX)
        Me.RibbonPageGroup3.Name = "RibbonPageGroup3"
        '
        'RibbonPage1
        '
        Me.RibbonPage1.Groups.AddRange(New DevExpress.XtraBars.Ribbon.RibbonPageGroup() {Me.RibbonPageGroup2, Me.RibbonPageGroup8, Me.RibbonPageGroup11, Me.RibbonPageGroup9, Me.RibbonPageGroup10, Me.RibbonPageGroup12})
        Me.RibbonPage1.ImageOptions.Image = CType(resources.GetObject("RibbonPage1.ImageOptions.Image"), System.Drawing.Image)
        Me.RibbonPage1.Name = "RibbonPage1"
        Me.RibbonPage1.Text = "Επιλογές Αναζήτησης"
        '
        'RibbonPageGroup2
        '
        Me.RibbonPageGroup2.AllowTextClipping = False
        Me.RibbonPageGroup2.ItemLinks.Add(Me.BarStaticItem3)
        Me.RibbonPageGroup2.ItemLinks.Add(Me.BarStaticItem4)
        Me.RibbonPageGroup2.ItemLinks.Add(Me.DT_Hm_Apo)
        Me.RibbonPageGroup2.ItemLinks.Add(Me.DT_Hm_Ews)
        Me.RibbonPageGroup2.ItemsLayout = DevExpress.XtraBars.Ribbon.RibbonPageGroupItemsLayout.TwoRows
        Me.RibbonPageGroup2.Name = "RibbonPageGroup2"
        Me.RibbonPageGroup2.Text = "Επιλογή Ημερομηνιών"
        '
        'RibbonPageGroup8
        '
        Me.RibbonPageGroup8.ItemLinks.Add(Me.RADIO_Group_Report_Type)
        Me.RibbonPageGroup8.Name = "RibbonPageGroup8"
        Me.RibbonPageGroup8.Text = "Επιλογή Αναφοράς"
        '
        'RibbonPageGroup11
        '
        Me.RibbonPageGroup11.ItemLinks.Add(Me.RADIO_Group_Analyze_Type)
        Me.RibbonPageGroup11.Name = "RibbonPageGroup11"
        Me.RibbonPageGroup11.Text = "Τύπος Ανάλυσης"
        '
        'RibbonPageGroup9
        '
        Me.RibbonPageGroup9.ItemLinks.Add(Me.CHK_Enable_Grouping_Fields)
        Me.RibbonPageGroup9.ItemLinks.Add(Me.COMBO_Grouping_Fields)
        Me.RibbonPageGroup9.Name = "RibbonPageGroup9"
        Me.RibbonPageGroup9.Text = "Ομαδοποίηση Πεδίων"
        '
        'RibbonPageGroup10
        '
        Me.RibbonPageGroup10.ItemLinks.Add(Me.CHK_Enable_Grouping_Periods)
        Me.RibbonPageGroup10.ItemLinks.Add(Me.COMBO_Grouping_Periods)
        Me.RibbonPageGroup10.Name = "RibbonPageGroup10"
        Me.RibbonPageGroup10.Text = "Ομαδοποίηση Περιόδων"
        '
        'RibbonPageGroup12
        '
        Me.RibbonPageGroup12.ItemLinks.Add(Me.CHK_Enable_Merge)
        Me.RibbonPageGroup12.Name = "RibbonPageGroup12"
        '
        'RibbonPage4
        '
        Me.RibbonPage4.Groups.AddRange(New DevExpress.XtraBars.Ribbon.RibbonPageGroup() {Me.RibbonPageGroup6, Me.RibbonPageGroup5, Me.RibbonPageGroup7, Me.RibbonPageGroup4})
        Me.RibbonPage4.ImageOptions.Image = CType(resources.GetObject("RibbonPage4.ImageOptions.Image"), System.Drawing.Image)
        Me.RibbonPage4.Name = "RibbonPage4"
        Me.RibbonPage4.Text = "Επιλογές Ανάλυσης"
        '
        'RibbonPageGroup6
        '
        Me.RibbonPageGroup6.ItemLinks.Add(Me.CHK_Visible_Hmeromhnia)
        Me.RibbonPageGroup6.Name = "RibbonPageGroup6"
        '
        'RibbonPageGroup5
        '
        Me.RibbonPageGroup5.ItemLinks.Add(Me.CHK_Visible_Stoixeia_Parastatikou)
        Me.RibbonPageGroup5.ItemLinks.Add(Me.CHK_Visible_Analysh_Arx_Posou_Parastatikou)
        Me.RibbonPageGroup5.ItemLinks.Add(Me.CHK_Visible_Analysh_Synolou_Parastatikou)
        Me.RibbonPageGroup5.ItemLinks.Add(Me.CHK_Visible_Analysh_Plhrwteou_Parastatikou)
        Me.RibbonPageGroup5.ItemsLayout = DevExpress.XtraBars.Ribbon.RibbonPageGroupItemsLayout.TwoRows
        Me.RibbonPageGroup5.Name = "RibbonPageGroup5"
        Me.RibbonPageGroup5.Text = "Στοιχεία Παραστατικού"
        '
        'RibbonPageGroup7
        '
        Me.RibbonPageGroup7.ItemLinks.Add(Me.CHK_Visible_Kwdikos_Eidous_Kinhshs)
        Me.RibbonPageGroup7.ItemLinks.Add(Me.CHK_Visible_Eidos_Kinhshs)
        Me.RibbonPageGroup7.ItemLinks.Add(Me.CHK_Visible_Aitiologia_Kinhshs)
        Me.RibbonPageGroup7.ItemLinks.Add(Me.CHK_Visible_Posothta_Kinhshs_Temaxiakh)
        Me.RibbonPageGroup7.ItemLinks.Add(Me.CHK_Visible_Posothta_Kinhshs_Aksiakh)
        Me.RibbonPageGroup7.ItemLinks.Add(Me.CHK_Visible_Posothta_Kinhshs)
        Me.RibbonPageGroup7.ItemLinks.Add(Me.CHK_Visible_Aksia_Tem_Kinhshs_Me_Forous)
        Me.RibbonPageGroup7.ItemLinks.Add(Me.CHK_Visible_Aksia_Kinhshs_Me_Forous)
        Me.RibbonPageGroup7.ItemLinks.Add(Me.CHK_Visible_FPA_Kinhshs)
        Me.RibbonPageGroup7.Name = "RibbonPageGroup7"
        Me.RibbonPageGroup7.Text = "Στοιχεία Κίνησης Είδους"
        '
        'RibbonPageGroup4
        '
        Me.RibbonPageGroup4.AllowTextClipping = False
        Me.RibbonPageGroup4.ItemLinks.Add(Me.CHK_Visible_MK_Eidous)
        Me.RibbonPageGroup4.ItemLinks.Add(Me.CHK_Visible_Hm_Kataxwrhshs_Eidous)
        Me.RibbonPageGroup4.ItemLinks.Add(Me.CHK_Visible_Kwdikos_Eidous)
        Me.RibbonPageGroup4.ItemLinks.Add(Me.CHK_Visible_Perigrafh_Eidous)
        Me.RibbonPageGroup4.ItemLinks.Add(Me.CHK_Visible_Deyterh_Perigrafh_Eidous)
        Me.RibbonPageGroup4.ItemLinks.Add(Me.CHK_Visible_Barcode_Eidous)
        Me.RibbonPageGroup4.ItemLinks.Add(Me.CHK_Visible_Antistoixia_Eidous)
        Me.RibbonPageGroup4.ItemLinks.Add(Me.CHK_Visible_Typos_Eidous)
        Me.RibbonPageGroup4.ItemLinks.Add(Me.CHK_Visible_Kataskeyasths_Eidous)
        Me.RibbonPageGroup4.ItemLinks.Add(Me.CHK_Visible_Omada_Eidous)
        Me.RibbonPageGroup4.ItemLinks.Add(Me.CHK_Visible_Ypoomada_Eidous)
        Me.RibbonPageGroup4.ItemLinks.Add(Me.CHK_Visible_FPA_Eidous)
        Me.RibbonPageGroup4.ItemLinks.Add(Me.CHK_Visible_Timh_Kostous_Eidous)
        Me.RibbonPageGroup4.ItemLinks.Add(Me.CHK_Visible_Timh_Agoras_Eidous)
        Me.RibbonPageGroup4.ItemLinks.Add(Me.CHK_Visible_Timh_Yperxondrikhs_Eidous)
        Me.RibbonPageGroup4.ItemLinks.Add(Me.CHK_Visible_Timh_Xondrikhs_Eidous)
        Me.RibbonPageGroup4.ItemLinks.Add(Me.CHK_Visible_Timh_Lianikhs_Eidous)
        Me.RibbonPageGroup4.ItemLinks.Add(Me.CHK_Visible_SN)
        Me.RibbonPageGroup4.ItemLinks.Add(Me.CHK_Visible_Partides)
        Me.RibbonPageGroup4.ItemLinks.Add(Me.CHK_Visible_Mh_Energo)
        Me.RibbonPageGroup4.Name = "RibbonPageGroup4"
        Me.RibbonPageGroup4.Text = "Στοιχεία Αποθήκης Είδους"
        '
        'RepositoryItemDateEdit1
        '
        Me.RepositoryItemDateEdit1.AutoHeight = False
        Me.RepositoryItemDateEdit1.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.RepositoryItemDateEdit1.CalendarTimeProperties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.RepositoryItemDateEdit1.Name = "RepositoryItemDateEdit1"
        '
        'RepositoryItemDateEdit3
        '
        Me.RepositoryItemDateEdit3.AutoHeight = False
        Me.RepositoryItemDateEdit3.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.RepositoryItemDateEdit3.CalendarTimeProperties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.RepositoryItemDateEdit3.Name = "RepositoryItemDateEdit3"
        '
        'RepositoryItemDateEdit4
        '
        Me.RepositoryItemDateEdit4.AutoHeight = False
        Me.RepositoryItemDateEdit4.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.RepositoryItemDateEdit4.CalendarTimeProperties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.RepositoryItemDateEdit4.Name = "RepositoryItemDateEdit4"
        '
        'RepositoryItemDateEdit5
        '
        Me.RepositoryItemDateEdit5.AutoHeight = False
        Me.RepositoryItemDateEdit5.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.RepositoryItemDateEdit5.CalendarTimeProperties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.RepositoryItemDateEdit5.Name = "RepositoryItemDateEdit5"
        '
        'RepositoryItemDateEdit6
        '
        Me.RepositoryItemDateEdit6.AutoHeight = False
        Me.RepositoryItemDateEdit6.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.RepositoryItemDateEdit6.CalendarTimeProperties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.RepositoryItemDateEdit6.Name = "RepositoryItemDateEdit6"
        '
        'RepositoryItemRadioGroup1
        '
        Me.RepositoryItemRadioGroup1.Appearance.Options.UseImage = True
        Me.RepositoryItemRadioGroup1.Columns = 2
        Me.RepositoryItemRadioGroup1.Items.AddRange(New DevExpress.XtraEditors.Controls.RadioGroupItem() {New DevExpress.XtraEditors.Controls.RadioGroupItem(True, "Αγορές", True, Nothing, "Dok1"), New DevExpress.XtraEditors.Controls.RadioGroupItem(False, "Πωλήσεις", True, Nothing, "Dok2")})
        Me.RepositoryItemRadioGroup1.Name = "RepositoryItemRadioGroup1"
        '
        'RepositoryItemRadioGroup2
        '
        Me.RepositoryItemRadioGroup2.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.Simple
        Me.RepositoryItemRadioGroup2.Columns = 2
        Me.RepositoryItemRadioGroup2.Name = "RepositoryItemRadioGroup2"
        '
        'RepositoryItemRadioGroup3
        '
        Me.RepositoryItemRadioGroup3.Name = "RepositoryItemRadioGroup3"
        '
        'RepositoryItemRadioGroup4
        '
        Me.RepositoryItemRadioGroup4.Appearance.GradientMode = System.Drawing.Drawing2D.LinearGradientMode.Vertical
        Me.RepositoryItemRadioGroup4.Columns = 5
        Me.RepositoryItemRadioGroup4.GlyphAlignment = DevExpress.Utils.HorzAlignment.[Default]
        Me.RepositoryItemRadioGroup4.Items.AddRange(New DevExpress.XtraEditors.Controls.RadioGroupItem() {New DevExpress.XtraEditors.Controls.RadioGroupItem(Nothing, "test1"), New DevExpress.XtraEditors.Controls.RadioGroupItem(Nothing, "test2")})
        Me.RepositoryItemRadioGroup4.Name = "RepositoryItemRadioGroup4"
        '
        'RibbonPage3
        '
        Me.RibbonPage3.Name = "RibbonPage3"
        Me.RibbonPage3.Text = "RibbonPage3"
        '
        'RepositoryItemTimeEdit1
        '
        Me.RepositoryItemTimeEdit1.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.RepositoryItemTimeEdit1.Name = "RepositoryItemTimeEdit1"
        '
        'Agores_Pwlhseis
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(1682, 714)
        Me.Controls.Add(Me.RibbonControl1)
        Me.Controls.Add(Me.Grid_Reports)
        Me.Name = "Mainform"
        Me.Text = "Report Tool"
        CType(Me.Grid_Reports, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GV_Reports, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RibbonControl1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RepositoryItemDateEdit2.CalendarTimeProperties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RepositoryItemDateEdit2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RepositoryItemDateEdit7.CalendarTimeProperties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RepositoryItemDateEdit7, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RepositoryItemComboBox1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RepositoryItemComboBox2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RepositoryItemRadioGroup5, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RepositoryItemRadioGroup6, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RepositoryItemRadioGroup7, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RepositoryItemDateEdit1.CalendarTimeProperties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RepositoryItemDateEdit1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RepositoryItemDateEdit3.CalendarTimeProperties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RepositoryItemDateEdit3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RepositoryItemDateEdit4.CalendarTimeProperties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RepositoryItemDateEdit4, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RepositoryItemDateEdit5.CalendarTimeProperties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RepositoryItemDateEdit5, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RepositoryItemDateEdit6.CalendarTimeProperties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RepositoryItemDateEdit6, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RepositoryItemRadioGroup1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RepositoryItemRadioGroup2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RepositoryItemRadioGroup3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RepositoryItemRadioGroup4, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RepositoryItemTimeEdit1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
End Class
