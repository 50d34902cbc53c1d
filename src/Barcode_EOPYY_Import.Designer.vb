Partial Class Barcode_EOPYY_Import
    Inherits DevExpress.XtraEditors.XtraForm

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Barcode_EOPYY_Import))
        Dim SuperToolTip2 As DevExpress.Utils.SuperToolTip = New DevExpress.Utils.SuperToolTip()
        Dim ToolTipTitleItem13 As DevExpress.Utils.ToolTipTitleItem = New DevExpress.Utils.ToolTipTitleItem()
        Dim ToolTipSeparatorItem13 As DevExpress.Utils.ToolTipSeparatorItem = New DevExpress.Utils.ToolTipSeparatorItem()
        Dim ToolTipItem23 As DevExpress.Utils.ToolTipItem = New DevExpress.Utils.ToolTipItem()
        Dim SuperToolTip3 As DevExpress.Utils.SuperToolTip = New DevExpress.Utils.SuperToolTip()
        Dim ToolTipTitleItem14 As DevExpress.Utils.ToolTipTitleItem = New DevExpress.Utils.ToolTipTitleItem()
        Dim ToolTipSeparatorItem14 As DevExpress.Utils.ToolTipSeparatorItem = New DevExpress.Utils.ToolTipSeparatorItem()
        Dim ToolTipItem24 As DevExpress.Utils.ToolTipItem = New DevExpress.Utils.ToolTipItem()
        Dim SuperToolTip4 As DevExpress.Utils.SuperToolTip = New DevExpress.Utils.SuperToolTip()
        Dim ToolTipTitleItem15 As DevExpress.Utils.ToolTipTitleItem = New DevExpress.Utils.ToolTipTitleItem()
        Dim ToolTipSeparatorItem15 As DevExpress.Utils.ToolTipSeparatorItem = New DevExpress.Utils.ToolTipSeparatorItem()
        Dim ToolTipItem25 As DevExpress.Utils.ToolTipItem = New DevExpress.Utils.ToolTipItem()
        Dim SuperToolTip5 As DevExpress.Utils.SuperToolTip = New DevExpress.Utils.SuperToolTip()
        Dim ToolTipTitleItem16 As DevExpress.Utils.ToolTipTitleItem = New DevExpress.Utils.ToolTipTitleItem()
        Dim ToolTipSeparatorItem16 As DevExpress.Utils.ToolTipSeparatorItem = New DevExpress.Utils.ToolTipSeparatorItem()
        Dim ToolTipItem26 As DevExpress.Utils.ToolTipItem = New DevExpress.Utils.ToolTipItem()
        Dim SuperToolTip6 As DevExpress.Utils.SuperToolTip = New DevExpress.Utils.SuperToolTip()
        Dim ToolTipTitleItem17 As DevExpress.Utils.ToolTipTitleItem = New DevExpress.Utils.ToolTipTitleItem()
        Dim ToolTipSeparatorItem17 As DevExpress.Utils.ToolTipSeparatorItem = New DevExpress.Utils.ToolTipSeparatorItem()
        Dim ToolTipItem27 As DevExpress.Utils.ToolTipItem = New DevExpress.Utils.ToolTipItem()
        Dim SuperToolTip7 As DevExpress.Utils.SuperToolTip = New DevExpress.Utils.SuperToolTip()
        Dim ToolTipTitleItem18 As DevExpress.Utils.ToolTipTitleItem = New DevExpress.Utils.ToolTipTitleItem()
        Dim ToolTipSeparatorItem18 As DevExpress.Utils.ToolTipSeparatorItem = New DevExpress.Utils.ToolTipSeparatorItem()
        Dim ToolTipItem28 As DevExpress.Utils.ToolTipItem = New DevExpress.Utils.ToolTipItem()
        Dim SuperToolTip8 As DevExpress.Utils.SuperToolTip = New DevExpress.Utils.SuperToolTip()
        Dim ToolTipTitleItem19 As DevExpress.Utils.ToolTipTitleItem = New DevExpress.Utils.ToolTipTitleItem()
        Dim ToolTipSeparatorItem19 As DevExpress.Utils.ToolTipSeparatorItem = New DevExpress.Utils.ToolTipSeparatorItem()
        Dim ToolTipItem29 As DevExpress.Utils.ToolTipItem = New DevExpress.Utils.ToolTipItem()
        Dim SuperToolTip9 As DevExpress.Utils.SuperToolTip = New DevExpress.Utils.SuperToolTip()
        Dim ToolTipTitleItem20 As DevExpress.Utils.ToolTipTitleItem = New DevExpress.Utils.ToolTipTitleItem()
        Dim ToolTipSeparatorItem20 As DevExpress.Utils.ToolTipSeparatorItem = New DevExpress.Utils.ToolTipSeparatorItem()
        Dim ToolTipItem30 As DevExpress.Utils.ToolTipItem = New DevExpress.Utils.ToolTipItem()
        Dim SuperToolTip12 As DevExpress.Utils.SuperToolTip = New DevExpress.Utils.SuperToolTip()
        Dim ToolTipTitleItem22 As DevExpress.Utils.ToolTipTitleItem = New DevExpress.Utils.ToolTipTitleItem()
        Dim ToolTipSeparatorItem22 As DevExpress.Utils.ToolTipSeparatorItem = New DevExpress.Utils.ToolTipSeparatorItem()
        Dim ToolTipItem32 As DevExpress.Utils.ToolTipItem = New DevExpress.Utils.ToolTipItem()
        Dim SuperToolTip13 As DevExpress.Utils.SuperToolTip = New DevExpress.Utils.SuperToolTip()
        Dim ToolTipTitleItem23 As DevExpress.Utils.ToolTipTitleItem = New DevExpress.Utils.ToolTipTitleItem()
        Dim ToolTipSeparatorItem23 As DevExpress.Utils.ToolTipSeparatorItem = New DevExpress.Utils.ToolTipSeparatorItem()
        Dim ToolTipItem33 As DevExpress.Utils.ToolTipItem = New DevExpress.Utils.ToolTipItem()
        Me.RibbonControl1 = New DevExpress.XtraBars.Ribbon.RibbonControl()
        Me.RDG_Diathesimothta = New DevExpress.XtraBars.BarEditItem()
        Me.Repository_EDG_Diathesimothta = New DevExpress.XtraEditors.Repository.RepositoryItemRadioGroup()
        Me.RDG_Katastash = New DevExpress.XtraBars.BarEditItem()
        Me.Repository_RDG_Katastash = New DevExpress.XtraEditors.Repository.RepositoryItemRadioGroup()
        Me.BTN_Excel_Open = New DevExpress.XtraBars.BarButtonItem()
        Me.Combo_Fyllo_Excel = New DevExpress.XtraBars.BarEditItem()
        Me.Repository_Fyllo_Excel = New DevExpress.XtraEditors.Repository.RepositoryItemComboBox()
        Me.BarStaticItem4 = New DevExpress.XtraBars.BarStaticItem()
        Me.BarStaticItem5 = New DevExpress.XtraBars.BarStaticItem()
        Me.Combo_Arxeio_Excel = New DevExpress.XtraBars.BarEditItem()
        Me.Repository_Arxeio_Excel = New DevExpress.XtraEditors.Repository.RepositoryItemTextEdit()
        Me.BarStaticItem6 = New DevExpress.XtraBars.BarStaticItem()
        Me.BarStaticItem7 = New DevExpress.XtraBars.BarStaticItem()
        Me.RDG_Sysxetismos = New DevExpress.XtraBars.BarEditItem()
        Me.RepositoryItemRadioGroup1 = New DevExpress.XtraEditors.Repository.RepositoryItemRadioGroup()
        Me.BarStaticItem8 = New DevExpress.XtraBars.BarStaticItem()
        Me.Combo_Sthlh_Barcode = New DevExpress.XtraBars.BarEditItem()
        Me.Repository_Sthlh_Barcode = New DevExpress.XtraEditors.Repository.RepositoryItemComboBox()
        Me.BarStaticItem9 = New DevExpress.XtraBars.BarStaticItem()
        Me.BarStaticItem12 = New DevExpress.XtraBars.BarStaticItem()
        Me.BarStaticItem13 = New DevExpress.XtraBars.BarStaticItem()
        Me.LUE_Sthlh_Database = New DevExpress.XtraBars.BarEditItem()
        Me.Repository_Sthlh_Database = New DevExpress.XtraEditors.Repository.RepositoryItemLookUpEdit()
        Me.Combo_Sthlh_Excel = New DevExpress.XtraBars.BarEditItem()
        Me.Repository_Sthlh_Excel = New DevExpress.XtraEditors.Repository.RepositoryItemComboBox()
        Me.BTN_Export_XLSX = New DevExpress.XtraBars.BarButtonItem()
        Me.Chk_Show_Find = New DevExpress.XtraBars.BarCheckItem()
        Me.Find_Type = New DevExpress.XtraBars.BarEditItem()
        Me.RepositoryItemRadioGroup2 = New DevExpress.XtraEditors.Repository.RepositoryItemRadioGroup()
        Me.Chk_Show_Row_Filters = New DevExpress.XtraBars.BarCheckItem()
        Me.BTN_Check_Data = New DevExpress.XtraBars.BarButtonItem()
        Me.BTN_Refresh_Grid = New DevExpress.XtraBars.BarButtonItem()
        Me.BTN_Layout_Restore = New DevExpress.XtraBars.BarButtonItem()
        Me.BTN_Update_Data = New DevExpress.XtraBars.BarButtonItem()
        Me.LUE_Row_Filter = New DevExpress.XtraBars.BarEditItem()
        Me.REP_LUE_Row_Filter = New DevExpress.XtraEditors.Repository.RepositoryItemLookUpEdit()
        Me.BTN_Save_Filter = New DevExpress.XtraBars.BarButtonItem()
        Me.BTN_Delete_Filter = New DevExpress.XtraBars.BarButtonItem()
        Me.BTN_Export_PDF = New DevExpress.XtraBars.BarButtonItem()
        Me.BTN_Export_DOCX = New DevExpress.XtraBars.BarButtonItem()
        Me.BarCheck_Mono_Energa = New DevExpress.XtraBars.BarCheckItem()
        Me.BarCheck_Mono_Xwris_Barcode = New DevExpress.XtraBars.BarCheckItem()
        Me.BarCheck_Mono_Arxeiou = New DevExpress.XtraBars.BarCheckItem()
        Me.Combo_Sthlh_Serial = New DevExpress.XtraBars.BarEditItem()
        Me.Repository_Sthlh_Serial = New DevExpress.XtraEditors.Repository.RepositoryItemComboBox()
        Me.BarStaticItem1 = New DevExpress.XtraBars.BarStaticItem()
        Me.Pull_Down_Menu_Filters = New DevExpress.XtraBars.BarSubItem()
        Me.BTN_Update_Filter = New DevExpress.XtraBars.BarButtonItem()
        Me.BTN_Rename_Filter = New DevExpress.XtraBars.BarButtonItem()
        Me.RibbonPage_Eisagwgh = New DevExpress.XtraBars.Ribbon.RibbonPage()
        Me.RibbonPageGroup1 = New DevExpress.XtraBars.Ribbon.RibbonPageGroup()
        Me.RibbonPageGroup4 = New DevExpress.XtraBars.Ribbon.RibbonPageGroup()
        Me.RibbonPageGroup8 = New DevExpress.XtraBars.Ribbon.RibbonPageGroup()
        Me.RibbonPageGroup7 = New DevExpress.XtraBars.Ribbon.RibbonPageGroup()
        Me.RibbonPageGroup5 = New DevExpress.XtraBars.Ribbon.RibbonPageGroup()
        Me.RibbonPage1 = New DevExpress.XtraBars.Ribbon.RibbonPage()
        Me.RibbonPageGroup6 = New DevExpress.XtraBars.Ribbon.RibbonPageGroup()
        Me.Repository_Combo_Apothikes = New DevExpress.XtraEditors.Repository.RepositoryItemCheckedComboBoxEdit()
        Me.Repository_Combo_Omades = New DevExpress.XtraEditors.Repository.RepositoryItemCheckedComboBoxEdit()
        Me.Repository_Combo_Ypoomades = New DevExpress.XtraEditors.Repository.RepositoryItemCheckedComboBoxEdit()
        Me.RepositoryItemRichTextEdit1 = New DevExpress.XtraEditors.Repository.RepositoryItemRichTextEdit()
        Me.RepositoryItemComboBox1 = New DevExpress.XtraEditors.Repository.RepositoryItemComboBox()
        Me.BarStaticItem10 = New DevExpress.XtraBars.BarStaticItem()
        Me.BarStaticItem11 = New DevExpress.XtraBars.BarStaticItem()
        Me.SplitContainerControl1 = New DevExpress.XtraEditors.SplitContainerControl()
        Me.SplitContainerControl2 = New DevExpress.XtraEditors.SplitContainerControl()
        Me.Excel_Control = New DevExpress.XtraSpreadsheet.SpreadsheetControl()
        Me.Grid_List = New DevExpress.XtraGrid.GridControl()
        Me.GV_List = New DevExpress.XtraGrid.Views.BandedGrid.BandedGridView()
        Me.DefaultToolTipController1 = New DevExpress.Utils.DefaultToolTipController(Me.components)
        Me.SplashScreenManager1 = New DevExpress.XtraSplashScreen.SplashScreenManager(Me, GetType(WaitForm_Common), True, True)
        CType(Me.RibbonControl1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Repository_EDG_Diathesimothta, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Repository_RDG_Katastash, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Repository_Fyllo_Excel, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Repository_Arxeio_Excel, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RepositoryItemRadioGroup1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Repository_Sthlh_Barcode, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Repository_Sthlh_Database, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Repository_Sthlh_Excel, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RepositoryItemRadioGroup2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.REP_LUE_Row_Filter, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Repository_Sthlh_Serial, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Repository_Combo_Apothikes, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Repository_Combo_Omades, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Repository_Combo_Ypoomades, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RepositoryItemRichTextEdit1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RepositoryItemComboBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.SplitContainerControl1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.SplitContainerControl1.Panel1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.SplitContainerControl1.Panel2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SplitContainerControl1.Panel2.SuspendLayout()
        Me.SplitContainerControl1.SuspendLayout()
        CType(Me.SplitContainerControl2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.SplitContainerControl2.Panel1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SplitContainerControl2.Panel1.SuspendLayout()
        CType(Me.SplitContainerControl2.Panel2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SplitContainerControl2.Panel2.SuspendLayout()
        Me.SplitContainerControl2.SuspendLayout()
        CType(Me.Grid_List, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GV_List, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'RibbonControl1
        '
        Me.RibbonControl1.EmptyAreaImageOptions.ImagePadding = New System.Windows.Forms.Padding(67, 66, 67, 66)
        Me.RibbonControl1.ExpandCollapseItem.Id = 0
        Me.RibbonControl1.Items.AddRange(New DevExpress.XtraBars.BarItem() {Me.RibbonControl1.ExpandCollapseItem, Me.RDG_Diathesimothta, Me.RDG_Katastash, Me.BTN_Excel_Open, Me.Combo_Fyllo_Excel, Me.BarStaticItem4, Me.BarStaticItem5, Me.Combo_Arxeio_Excel, Me.BarStaticItem6, Me.BarStaticItem7, Me.RDG_Sysxetismos, Me.BarStaticItem8, Me.Combo_Sthlh_Barcode, Me.BarStaticItem9, Me.BarStaticItem12, Me.BarStaticItem13, Me.LUE_Sthlh_Database, Me.Combo_Sthlh_Excel, Me.BTN_Export_XLSX, Me.Chk_Show_Find, Me.Find_Type, Me.Chk_Show_Row_Filters, Me.BTN_Check_Data, Me.BTN_Refresh_Grid, Me.BTN_Layout_Restore, Me.BTN_Update_Data, Me.LUE_Row_Filter, Me.BTN_Save_Filter, Me.BTN_Delete_Filter, Me.BTN_Export_PDF, Me.BTN_Export_DOCX, Me.BarCheck_Mono_Energa, Me.BarCheck_Mono_Xwris_Barcode, Me.BarCheck_Mono_Arxeiou, Me.Combo_Sthlh_Serial, Me.BarStaticItem1, Me.Pull_Down_Menu_Filters, Me.BTN_Update_Filter, Me.BTN_Rename_Filter})
        Me.RibbonControl1.Location = New System.Drawing.Point(0, 0)
        Me.RibbonControl1.Margin = New System.Windows.Forms.Padding(6, 6, 6, 6)
        Me.RibbonControl1.MaxItemId = 52
        Me.RibbonControl1.Name = "RibbonControl1"
        Me.RibbonControl1.OptionsMenuMinWidth = 742
        Me.RibbonControl1.Pages.AddRange(New DevExpress.XtraBars.Ribbon.RibbonPage() {Me.RibbonPage_Eisagwgh, Me.RibbonPage1})
        Me.RibbonControl1.QuickToolbarItemLinks.Add(Me.BTN_Refresh_Grid, True)
        Me.RibbonControl1.QuickToolbarItemLinks.Add(Me.BTN_Layout_Restore, True)
        Me.RibbonControl1.QuickToolbarItemLinks.Add(Me.BTN_Export_XLSX, True)
        Me.RibbonControl1.QuickToolbarItemLinks.Add(Me.BTN_Export_PDF)
        Me.RibbonControl1.QuickToolbarItemLinks.Add(Me.BTN_Export_DOCX)
        Me.RibbonControl1.RepositoryItems.AddRange(New DevExpress.XtraEditors.Repository.RepositoryItem() {Me.Repository_EDG_Diathesimothta, Me.Repository_RDG_Katastash, Me.Repository_Combo_Apothikes, Me.Repository_Combo_Omades, Me.Repository_Combo_Ypoomades, Me.Repository_Fyllo_Excel, Me.RepositoryItemRichTextEdit1, Me.Repository_Arxeio_Excel, Me.RepositoryItemRadioGroup1, Me.Repository_Sthlh_Barcode, Me.Repository_Sthlh_Excel, Me.Repository_Sthlh_Database, Me.RepositoryItemComboBox1, Me.RepositoryItemRadioGroup2, Me.REP_LUE_Row_Filter, Me.Repository_Sthlh_Serial})
        Me.RibbonControl1.Size = New System.Drawing.Size(2840, 219)
        '
        'RDG_Diathesimothta
        '
        Me.RDG_Diathesimothta.Edit = Me.Repository_EDG_Diathesimothta
        Me.RDG_Diathesimothta.EditHeight = 70
        Me.RDG_Diathesimothta.EditValue = "1"
        Me.RDG_Diathesimothta.EditWidth = 100
        Me.RDG_Diathesimothta.Id = 2
        Me.RDG_Diathesimothta.Name = "RDG_Diathesimothta"
        '
        'Repository_EDG_Diathesimothta
        '
        Me.Repository_EDG_Diathesimothta.Columns = 1
        Me.Repository_EDG_Diathesimothta.Items.AddRange(New DevExpress.XtraEditors.Controls.RadioGroupItem() {New DevExpress.XtraEditors.Controls.RadioGroupItem("1", "Διαθέσιμα"), New DevExpress.XtraEditors.Controls.RadioGroupItem("2", "Μη Διαθέσιμα"), New DevExpress.XtraEditors.Controls.RadioGroupItem("3", "Όλα")})
        Me.Repository_EDG_Diathesimothta.Name = "Repository_EDG_Diathesimothta"
        '
        'RDG_Katastash
        '
        Me.RDG_Katastash.Edit = Me.Repository_RDG_Katastash
        Me.RDG_Katastash.EditHeight = 70
        Me.RDG_Katastash.EditValue = "1"
        Me.RDG_Katastash.EditWidth = 90
        Me.RDG_Katastash.Id = 3
        Me.RDG_Katastash.Name = "RDG_Katastash"
        '
        'Repository_RDG_Katastash
        '
        Me.Repository_RDG_Katastash.Columns = 1
        Me.Repository_RDG_Katastash.Items.AddRange(New DevExpress.XtraEditors.Controls.RadioGroupItem() {New DevExpress.XtraEditors.Controls.RadioGroupItem("1", "Ενεργά"), New DevExpress.XtraEditors.Controls.RadioGroupItem("2", "Ανενεργά"), New DevExpress.XtraEditors.Controls.RadioGroupItem("3", "Όλα")})
        Me.Repository_RDG_Katastash.Name = "Repository_RDG_Katastash"
        '
        'BTN_Excel_Open
        '
        Me.BTN_Excel_Open.Caption = "Επιλογή Αρχείου Excel"
        Me.BTN_Excel_Open.Id = 12
        Me.BTN_Excel_Open.ImageOptions.Image = My.Resources.Resources.open2_16x16
        Me.BTN_Excel_Open.ImageOptions.LargeImage = My.Resources.Resources.open2_32x32
        Me.BTN_Excel_Open.Name = "BTN_Excel_Open"
        '
        'Combo_Fyllo_Excel
        '
        Me.Combo_Fyllo_Excel.Edit = Me.Repository_Fyllo_Excel
        Me.Combo_Fyllo_Excel.EditWidth = 230
        Me.Combo_Fyllo_Excel.Enabled = False
        Me.Combo_Fyllo_Excel.Id = 13
        Me.Combo_Fyllo_Excel.Name = "Combo_Fyllo_Excel"
        '
        'Repository_Fyllo_Excel
        '
        Me.Repository_Fyllo_Excel.AutoHeight = False
        Me.Repository_Fyllo_Excel.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.Repository_Fyllo_Excel.Name = "Repository_Fyllo_Excel"
        Me.Repository_Fyllo_Excel.NullText = "Δεν έχετε επιλέξει φύλλο εργασίας..."
        Me.Repository_Fyllo_Excel.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.DisableTextEditor
        '
        'BarStaticItem4
        '
        Me.BarStaticItem4.Caption = "Φύλλο Εργασίας:"
        Me.BarStaticItem4.Id = 14
        Me.BarStaticItem4.ImageOptions.Image = CType(resources.GetObject("BarStaticItem4.ImageOptions.Image"), System.Drawing.Image)
        Me.BarStaticItem4.ImageOptions.LargeImage = CType(resources.GetObject("BarStaticItem4.ImageOptions.LargeImage"), System.Drawing.Image)
        Me.BarStaticItem4.Name = "BarStaticItem4"
        Me.BarStaticItem4.PaintStyle = DevExpress.XtraBars.BarItemPaintStyle.CaptionGlyph
        '
        'BarStaticItem5
        '
        Me.BarStaticItem5.Caption = "Αρχείο Εργασίας:"
        Me.BarStaticItem5.Id = 15
        Me.BarStaticItem5.ImageOptions.Image = CType(resources.GetObject("BarStaticItem5.ImageOptions.Image"), System.Drawing.Image)
        Me.BarStaticItem5.ImageOptions.LargeImage = CType(resources.GetObject("BarStaticItem5.ImageOptions.LargeImage"), System.Drawing.Image)
        Me.BarStaticItem5.Name = "BarStaticItem5"
        Me.BarStaticItem5.PaintStyle = DevExpress.XtraBars.BarItemPaintStyle.CaptionGlyph
        '
        'Combo_Arxeio_Excel
        '
        Me.Combo_Arxeio_Excel.Edit = Me.Repository_Arxeio_Excel
        Me.Combo_Arxeio_Excel.EditWidth = 230
        Me.Combo_Arxeio_Excel.Enabled = False
        Me.Combo_Arxeio_Excel.Id = 17
        Me.Combo_Arxeio_Excel.Name = "Combo_Arxeio_Excel"
        '
        'Repository_Arxeio_Excel
        '
        Me.Repository_Arxeio_Excel.AutoHeight = False
        Me.Repository_Arxeio_Excel.Name = "Repository_Arxeio_Excel"
        Me.Repository_Arxeio_Excel.NullText = "Δεν έχετε επιλέξει αρχείο εργασίας..."
        '
        'BarStaticItem6
        '
        Me.BarStaticItem6.Caption = "    "
        Me.BarStaticItem6.Id = 18
        Me.BarStaticItem6.Name = "BarStaticItem6"
        '
        'BarStaticItem7
        '
        Me.BarStaticItem7.Caption = "    "
        Me.BarStaticItem7.Id = 19
        Me.BarStaticItem7.Name = "BarStaticItem7"
        '
        'RDG_Sysxetismos
        '
        Me.RDG_Sysxetismos.Edit = Me.RepositoryItemRadioGroup1
        Me.RDG_Sysxetismos.EditHeight = 70
        Me.RDG_Sysxetismos.EditValue = "1"
        Me.RDG_Sysxetismos.EditWidth = 160
        Me.RDG_Sysxetismos.Enabled = False
        Me.RDG_Sysxetismos.Id = 20
        Me.RDG_Sysxetismos.Name = "RDG_Sysxetismos"
        '
        'RepositoryItemRadioGroup1
        '
        Me.RepositoryItemRadioGroup1.Columns = 1
        Me.RepositoryItemRadioGroup1.Items.AddRange(New DevExpress.XtraEditors.Controls.RadioGroupItem() {New DevExpress.XtraEditors.Controls.RadioGroupItem("1", "Από Serial Numbers"), New DevExpress.XtraEditors.Controls.RadioGroupItem("2", "Από Χαρακτηριστικό Είδους")})
        Me.RepositoryItemRadioGroup1.Name = "RepositoryItemRadioGroup1"
        '
        'BarStaticItem8
        '
        Me.BarStaticItem8.Caption = "Στήλη Barcode ΕΟΠΥΥ:"
        Me.BarStaticItem8.Id = 21
        Me.BarStaticItem8.ImageOptions.Image = CType(resources.GetObject("BarStaticItem8.ImageOptions.Image"), System.Drawing.Image)
        Me.BarStaticItem8.ImageOptions.LargeImage = CType(resources.GetObject("BarStaticItem8.ImageOptions.LargeImage"), System.Drawing.Image)
        Me.BarStaticItem8.Name = "BarStaticItem8"
        Me.BarStaticItem8.PaintStyle = DevExpress.XtraBars.BarItemPaintStyle.CaptionGlyph
        '
        'Combo_Sthlh_Barcode
        '
        Me.Combo_Sthlh_Barcode.Edit = Me.Repository_Sthlh_Barcode
        Me.Combo_Sthlh_Barcode.EditWidth = 230
        Me.Combo_Sthlh_Barcode.Enabled = False
        Me.Combo_Sthlh_Barcode.Id = 22
        Me.Combo_Sthlh_Barcode.Name = "Combo_Sthlh_Barcode"
        '
        'Repository_Sthlh_Barcode
        '
        Me.Repository_Sthlh_Barcode.AutoHeight = False
        Me.Repository_Sthlh_Barcode.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.Repository_Sthlh_Barcode.Name = "Repository_Sthlh_Barcode"
        Me.Repository_Sthlh_Barcode.NullText = "Δεν έχετε επιλέξει στήλη Barcode..."
        Me.Repository_Sthlh_Barcode.Sorted = True
        Me.Repository_Sthlh_Barcode.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.DisableTextEditor
        '
        'BarStaticItem9
        '
        Me.BarStaticItem9.Caption = "    "
        Me.BarStaticItem9.Id = 23
        Me.BarStaticItem9.Name = "BarStaticItem9"
        '
        'BarStaticItem12
        '
        Me.BarStaticItem12.Caption = "Επιλογή Στήλης Excel:"
        Me.BarStaticItem12.Id = 26
        Me.BarStaticItem12.ImageOptions.Image = CType(resources.GetObject("BarStaticItem12.ImageOptions.Image"), System.Drawing.Image)
        Me.BarStaticItem12.ImageOptions.LargeImage = CType(resources.GetObject("BarStaticItem12.ImageOptions.LargeImage"), System.Drawing.Image)
        Me.BarStaticItem12.Name = "BarStaticItem12"
        Me.BarStaticItem12.PaintStyle = DevExpress.XtraBars.BarItemPaintStyle.CaptionGlyph
        '
        'BarStaticItem13
        '
        Me.BarStaticItem13.Caption = "Επιλογή Στήλης Database:"
        Me.BarStaticItem13.Id = 27
        Me.BarStaticItem13.ImageOptions.Image = CType(resources.GetObject("BarStaticItem13.ImageOptions.Image"), System.Drawing.Image)
        Me.BarStaticItem13.ImageOptions.LargeImage = CType(resources.GetObject("BarStaticItem13.ImageOptions.LargeImage"), System.Drawing.Image)
        Me.BarStaticItem13.Name = "BarStaticItem13"
        Me.BarStaticItem13.PaintStyle = DevExpress.XtraBars.BarItemPaintStyle.CaptionGlyph
        '
        'LUE_Sthlh_Database
        '
        Me.LUE_Sthlh_Database.Edit = Me.Repository_Sthlh_Database
        Me.LUE_Sthlh_Database.EditWidth = 200
        Me.LUE_Sthlh_Database.Id = 28
        Me.LUE_Sthlh_Database.Name = "LUE_Sthlh_Database"
        '
        'Repository_Sthlh_Database
        '
        Me.Repository_Sthlh_Database.AutoHeight = False
        Me.Repository_Sthlh_Database.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.Repository_Sthlh_Database.Name = "Repository_Sthlh_Database"
        Me.Repository_Sthlh_Database.NullText = "Δεν έχετε επιλέξει στήλη από την Database..."
        Me.Repository_Sthlh_Database.SearchMode = DevExpress.XtraEditors.Controls.SearchMode.OnlyInPopup
        '
        'Combo_Sthlh_Excel
        '
        Me.Combo_Sthlh_Excel.Edit = Me.Repository_Sthlh_Excel
        Me.Combo_Sthlh_Excel.EditWidth = 200
        Me.Combo_Sthlh_Excel.Enabled = False
        Me.Combo_Sthlh_Excel.Id = 29
        Me.Combo_Sthlh_Excel.Name = "Combo_Sthlh_Excel"
        '
        'Repository_Sthlh_Excel
        '
        Me.Repository_Sthlh_Excel.AutoHeight = False
        Me.Repository_Sthlh_Excel.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.Repository_Sthlh_Excel.Name = "Repository_Sthlh_Excel"
        Me.Repository_Sthlh_Excel.NullText = "Δεν έχετε επιλέξει στήλη από το Excel..."
        Me.Repository_Sthlh_Excel.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.DisableTextEditor
        '
        'BTN_Export_XLSX
        '
        Me.BTN_Export_XLSX.Caption = "Εξαγωγή  XLSX"
        Me.BTN_Export_XLSX.Id = 30
        Me.BTN_Export_XLSX.ImageOptions.Image = CType(resources.GetObject("BTN_Export_XLSX.ImageOptions.Image"), System.Drawing.Image)
        Me.BTN_Export_XLSX.ImageOptions.LargeImage = CType(resources.GetObject("BTN_Export_XLSX.ImageOptions.LargeImage"), System.Drawing.Image)
        Me.BTN_Export_XLSX.Name = "BTN_Export_XLSX"
        ToolTipTitleItem13.ImageOptions.Image = CType(resources.GetObject("resource.Image"), System.Drawing.Image)
        ToolTipTitleItem13.Text = "Info"
        ToolTipItem23.Text = "<color=Red>Εξαγωγή των αποτελεσμάτων της λίστας σε αρχείο Excel.</color>"
        SuperToolTip2.Items.Add(ToolTipTitleItem13)
        SuperToolTip2.Items.Add(ToolTipSeparatorItem13)
        SuperToolTip2.Items.Add(ToolTipItem23)
        SuperToolTip2.MaxWidth = 500
        Me.BTN_Export_XLSX.SuperTip = SuperToolTip2
        '
        'Chk_Show_Find
        '
        Me.Chk_Show_Find.Caption = "Αναζήτηση"
        Me.Chk_Show_Find.Id = 31
        Me.Chk_Show_Find.ImageOptions.Image = CType(resources.GetObject("Chk_Show_Find.ImageOptions.Image"), System.Drawing.Image)
        Me.Chk_Show_Find.ImageOptions.LargeImage = CType(resources.GetObject("Chk_Show_Find.ImageOptions.LargeImage"), System.Drawing.Image)
        Me.Chk_Show_Find.Name = "Chk_Show_Find"
        ToolTipTitleItem14.ImageOptions.Image = CType(resources.GetObject("resource.Image1"), System.Drawing.Image)
        ToolTipTitleItem14.Text = "Info"
        ToolTipItem24.Text = resources.GetString("ToolTipItem2.Text")
        SuperToolTip3.Items.Add(ToolTipTitleItem14)
        SuperToolTip3.Items.Add(ToolTipSeparatorItem14)
        SuperToolTip3.Items.Add(ToolTipItem24)
        SuperToolTip3.MaxWidth = 500
        Me.Chk_Show_Find.SuperTip = SuperToolTip3
        '
        'Find_Type
        '
        Me.Find_Type.Edit = Me.RepositoryItemRadioGroup2
        Me.Find_Type.EditHeight = 50
        Me.Find_Type.EditValue = "1"
        Me.Find_Type.EditWidth = 90
        Me.Find_Type.Id = 32
        Me.Find_Type.Name = "Find_Type"
        ToolTipTitleItem15.ImageOptions.Image = CType(resources.GetObject("resource.Image2"), System.Drawing.Image)
        ToolTipTitleItem15.Text = "Info"
        ToolTipItem25.Text = resources.GetString("ToolTipItem3.Text")
        SuperToolTip4.Items.Add(ToolTipTitleItem15)
        SuperToolTip4.Items.Add(ToolTipSeparatorItem15)
        SuperToolTip4.Items.Add(ToolTipItem25)
        Me.Find_Type.SuperTip = SuperToolTip4
        Me.Find_Type.Visibility = DevExpress.XtraBars.BarItemVisibility.Never
        '
        'RepositoryItemRadioGroup2
        '
        Me.RepositoryItemRadioGroup2.Columns = 1
        Me.RepositoryItemRadioGroup2.Items.AddRange(New DevExpress.XtraEditors.Controls.RadioGroupItem() {New DevExpress.XtraEditors.Controls.RadioGroupItem("1", "Μαρκάρισμα"), New DevExpress.XtraEditors.Controls.RadioGroupItem("2", "Απομόνωση")})
        Me.RepositoryItemRadioGroup2.Name = "RepositoryItemRadioGroup2"
        '
        'Chk_Show_Row_Filters
        '
        Me.Chk_Show_Row_Filters.Caption = "Φίλτρα"
        Me.Chk_Show_Row_Filters.Id = 33
        Me.Chk_Show_Row_Filters.ImageOptions.LargeImage = CType(resources.GetObject("Chk_Show_Row_Filters.ImageOptions.LargeImage"), System.Drawing.Image)
        Me.Chk_Show_Row_Filters.LargeWidth = 60
        Me.Chk_Show_Row_Filters.Name = "Chk_Show_Row_Filters"
        ToolTipTitleItem16.ImageOptions.Image = CType(resources.GetObject("resource.Image3"), System.Drawing.Image)
        ToolTipTitleItem16.Text = "Info"
        ToolTipItem26.Text = resources.GetString("ToolTipItem4.Text")
        SuperToolTip5.Items.Add(ToolTipTitleItem16)
        SuperToolTip5.Items.Add(ToolTipSeparatorItem16)
        SuperToolTip5.Items.Add(ToolTipItem26)
        SuperToolTip5.MaxWidth = 500
        Me.Chk_Show_Row_Filters.SuperTip = SuperToolTip5
        '
        'BTN_Check_Data
        '
        Me.BTN_Check_Data.Caption = "Συσχέτιση Δεδομένων"
        Me.BTN_Check_Data.Id = 34
        Me.BTN_Check_Data.ImageOptions.Image = CType(resources.GetObject("BTN_Check_Data.ImageOptions.Image"), System.Drawing.Image)
        Me.BTN_Check_Data.ImageOptions.LargeImage = CType(resources.GetObject("BTN_Check_Data.ImageOptions.LargeImage"), System.Drawing.Image)
        Me.BTN_Check_Data.Name = "BTN_Check_Data"
        '
        'BTN_Refresh_Grid
        '
        Me.BTN_Refresh_Grid.Caption = "Ανανέωση Λίστας"
        Me.BTN_Refresh_Grid.Id = 35
        Me.BTN_Refresh_Grid.ImageOptions.Image = CType(resources.GetObject("BTN_Refresh_Grid.ImageOptions.Image"), System.Drawing.Image)
        Me.BTN_Refresh_Grid.ImageOptions.LargeImage = CType(resources.GetObject("BTN_Refresh_Grid.ImageOptions.LargeImage"), System.Drawing.Image)
        Me.BTN_Refresh_Grid.Name = "BTN_Refresh_Grid"
        ToolTipTitleItem17.ImageOptions.Image = CType(resources.GetObject("resource.Image4"), System.Drawing.Image)
        ToolTipTitleItem17.Text = "Info"
        ToolTipItem27.Text = "<color=Red>Αναζήτηση Δεδομένων.</color>" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "<color=Teal>Ανανεώνει τα αποτε" &
    "λέσματα της λίστας, με δεδομένα από την DataBase, ανάλογα με τις επιλογές αναζήτησης" &
    " που έχετε ορίσει.<color>"
        SuperToolTip6.Items.Add(ToolTipTitleItem17)
        SuperToolTip6.Items.Add(ToolTipSeparatorItem17)
        SuperToolTip6.Items.Add(ToolTipItem27)
        SuperToolTip6.MaxWidth = 500
        Me.BTN_Refresh_Grid.SuperTip = SuperToolTip6
        '
        'BTN_Layout_Restore
        '
        Me.BTN_Layout_Restore.Caption = "Επαναφορά Layout"
        Me.BTN_Layout_Restore.Id = 36
        Me.BTN_Layout_Restore.ImageOptions.Image = CType(resources.GetObject("BTN_Layout_Restore.ImageOptions.Image"), System.Drawing.Image)
        Me.BTN_Layout_Restore.ImageOptions.LargeImage = CType(resources.GetObject("BTN_Layout_Restore.ImageOptions.LargeImage"), System.Drawing.Image)
        Me.BTN_Layout_Restore.Name = "BTN_Layout_Restore"
        ToolTipTitleItem18.ImageOptions.Image = CType(resources.GetObject("resource.Image5"), System.Drawing.Image)
        ToolTipTitleItem18.Text = "info"
        ToolTipItem28.Text = resources.GetString("ToolTipItem6.Text")
        SuperToolTip7.Items.Add(ToolTipTitleItem18)
        SuperToolTip7.Items.Add(ToolTipSeparatorItem18)
        SuperToolTip7.Items.Add(ToolTipItem28)
        SuperToolTip7.MaxWidth = 500
        Me.BTN_Layout_Restore.SuperTip = SuperToolTip7
        '
        'BTN_Update_Data
        '
        Me.BTN_Update_Data.Caption = "Ενημέρωση ERP"
        Me.BTN_Update_Data.Id = 38
        Me.BTN_Update_Data.ImageOptions.Image = CType(resources.GetObject("BTN_Update_Data.ImageOptions.Image"), System.Drawing.Image)
        Me.BTN_Update_Data.ImageOptions.LargeImage = CType(resources.GetObject("BTN_Update_Data.ImageOptions.LargeImage"), System.Drawing.Image)
        Me.BTN_Update_Data.Name = "BTN_Update_Data"
        '
        'LUE_Row_Filter
        '
        Me.LUE_Row_Filter.Edit = Me.REP_LUE_Row_Filter
        Me.LUE_Row_Filter.EditWidth = 165
        Me.LUE_Row_Filter.Id = 39
        Me.LUE_Row_Filter.ImageOptions.Image = CType(resources.GetObject("LUE_Row_Filter.ImageOptions.Image"), System.Drawing.Image)
        Me.LUE_Row_Filter.ImageOptions.LargeImage = CType(resources.GetObject("LUE_Row_Filter.ImageOptions.LargeImage"), System.Drawing.Image)
        Me.LUE_Row_Filter.Name = "LUE_Row_Filter"
        ToolTipTitleItem19.ImageOptions.Image = CType(resources.GetObject("resource.Image6"), System.Drawing.Image)
        ToolTipTitleItem19.Text = "Info"
        ToolTipItem29.Text = "<color=Red>Εφαρμογή στην λίστα αποτελεσμάτων, ενός από τα αποθηκευμένα φίλτρα.<col" &
    "or>" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10)
        SuperToolTip8.Items.Add(ToolTipTitleItem19)
        SuperToolTip8.Items.Add(ToolTipSeparatorItem19)
        SuperToolTip8.Items.Add(ToolTipItem29)
        SuperToolTip8.MaxWidth = 500
        Me.LUE_Row_Filter.SuperTip = SuperToolTip8
        Me.LUE_Row_Filter.Visibility = DevExpress.XtraBars.BarItemVisibility.Never
        '
        'REP_LUE_Row_Filter
        '
        Me.REP_LUE_Row_Filter.AutoHeight = False
        Me.REP_LUE_Row_Filter.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.REP_LUE_Row_Filter.Name = "REP_LUE_Row_Filter"
        Me.REP_LUE_Row_Filter.NullText = "[Επιλέξτε φίλτρο...]"
        '
        'BTN_Save_Filter
        '
        Me.BTN_Save_Filter.Caption = "Αποθήκευση Τρέχοντος Φίλτρου"
        Me.BTN_Save_Filter.Id = 40
        Me.BTN_Save_Filter.ImageOptions.Image = CType(resources.GetObject("BTN_Save_Filter.ImageOptions.Image"), System.Drawing.Image)
        Me.BTN_Save_Filter.ImageOptions.LargeImage = CType(resources.GetObject("BTN_Save_Filter.ImageOptions.LargeImage"), System.Drawing.Image)
        Me.BTN_Save_Filter.Name = "BTN_Save_Filter"
        Me.BTN_Save_Filter.RibbonStyle = DevExpress.XtraBars.Ribbon.RibbonItemStyles.SmallWithText
        '
        'BTN_Delete_Filter
        '
        Me.BTN_Delete_Filter.Caption = "Διαγραφή Επιλεγμένου Φίλτρου"
        Me.BTN_Delete_Filter.Id = 41
        Me.BTN_Delete_Filter.ImageOptions.Image = CType(resources.GetObject("BTN_Delete_Filter.ImageOptions.Image"), System.Drawing.Image)
        Me.BTN_Delete_Filter.ImageOptions.LargeImage = CType(resources.GetObject("BTN_Delete_Filter.ImageOptions.LargeImage"), System.Drawing.Image)
        Me.BTN_Delete_Filter.Name = "BTN_Delete_Filter"
        Me.BTN_Delete_Filter.RibbonStyle = DevExpress.XtraBars.Ribbon.RibbonItemStyles.SmallWithText
        '
        'BTN_Export_PDF
        '
        Me.BTN_Export_PDF.Caption = "Εξαγωγή PDF"
        Me.BTN_Export_PDF.Id = 42
        Me.BTN_Export_PDF.ImageOptions.Image = CType(resources.GetObject("BTN_Export_PDF.ImageOptions.Image"), System.Drawing.Image)
        Me.BTN_Export_PDF.ImageOptions.LargeImage = CType(resources.GetObject("BTN_Export_PDF.ImageOptions.LargeImage"), System.Drawing.Image)
        Me.BTN_Export_PDF.Name = "BTN_Export_PDF"
        ToolTipTitleItem20.ImageOptions.Image = CType(resources.GetObject("resource.Image7"), System.Drawing.Image)
        ToolTipTitleItem20.Text = "Info"
        ToolTipItem30.Text = "<color=Red>Εξαγωγή των αποτελεσμάτων της λίστας σε αρχείο PDF.</color>"
        SuperToolTip12.Items.Add(ToolTipTitleItem20)
        SuperToolTip12.Items.Add(ToolTipSeparatorItem20)
        SuperToolTip12.Items.Add(ToolTipItem30)
        SuperToolTip12.MaxWidth = 500
        Me.BTN_Export_PDF.SuperTip = SuperToolTip12
        '
        'BTN_Export_DOCX
        '
        Me.BTN_Export_DOCX.Caption = "Εξαγωγή DOCX"
        Me.BTN_Export_DOCX.Id = 43
        Me.BTN_Export_DOCX.ImageOptions.Image = CType(resources.GetObject("BTN_Export_DOC.ImageOptions.Image"), System.Drawing.Image)
        Me.BTN_Export_DOCX.ImageOptions.LargeImage = CType(resources.GetObject("BTN_Export_DOC.ImageOptions.LargeImage"), System.Drawing.Image)
        Me.BTN_Export_DOCX.Name = "BTN_Export_DOCX"
        ToolTipTitleItem22.ImageOptions.Image = CType(resources.GetObject("resource.Image8"), System.Drawing.Image)
        ToolTipTitleItem22.Text = "Info"
        ToolTipItem32.Text = "<color=Red>Εξαγωγή των αποτελεσμάτων της λίστας σε αρχείο Word.</color>"
        SuperToolTip13.Items.Add(ToolTipTitleItem22)
        SuperToolTip13.Items.Add(ToolTipSeparatorItem22)
        SuperToolTip13.Items.Add(ToolTipItem32)
        SuperToolTip13.MaxWidth = 500
        Me.BTN_Export_DOCX.SuperTip = SuperToolTip13
        '
        'BarCheck_Mono_Energa
        '
        Me.BarCheck_Mono_Energa.BindableChecked = True
        Me.BarCheck_Mono_Energa.Caption = "Μόνο Ενεργά Serial Numbers"
        Me.BarCheck_Mono_Energa.CheckBoxVisibility = DevExpress.XtraBars.CheckBoxVisibility.BeforeText
        Me.BarCheck_Mono_Energa.Checked = True
        Me.BarCheck_Mono_Energa.Id = 44
        Me.BarCheck_Mono_Energa.Name = "BarCheck_Mono_Energa"
        '
        'BarCheck_Mono_Xwris_Barcode
        '
        Me.BarCheck_Mono_Xwris_Barcode.BindableChecked = True
        Me.BarCheck_Mono_Xwris_Barcode.Caption = "Μόνο Χωρίς Barcode ΕΟΠΠΥ"
        Me.BarCheck_Mono_Xwris_Barcode.CheckBoxVisibility = DevExpress.XtraBars.CheckBoxVisibility.BeforeText
        Me.BarCheck_Mono_Xwris_Barcode.Checked = True
        Me.BarCheck_Mono_Xwris_Barcode.Id = 45
        Me.BarCheck_Mono_Xwris_Barcode.Name = "BarCheck_Mono_Xwris_Barcode"
        '
        'BarCheck_Mono_Arxeiou
        '
        Me.BarCheck_Mono_Arxeiou.Caption = "Μόνο Serial Numbers Αρχείου"
        Me.BarCheck_Mono_Arxeiou.CheckBoxVisibility = DevExpress.XtraBars.CheckBoxVisibility.BeforeText
        Me.BarCheck_Mono_Arxeiou.Id = 46
        Me.BarCheck_Mono_Arxeiou.Name = "BarCheck_Mono_Arxeiou"
        '
        'Combo_Sthlh_Serial
        '
        Me.Combo_Sthlh_Serial.Edit = Me.Repository_Sthlh_Serial
        Me.Combo_Sthlh_Serial.EditWidth = 230
        Me.Combo_Sthlh_Serial.Enabled = False
        Me.Combo_Sthlh_Serial.Id = 47
        Me.Combo_Sthlh_Serial.Name = "Combo_Sthlh_Serial"
        '
        'Repository_Sthlh_Serial
        '
        Me.Repository_Sthlh_Serial.AutoHeight = False
        Me.Repository_Sthlh_Serial.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.Repository_Sthlh_Serial.Name = "Repository_Sthlh_Serial"
        Me.Repository_Sthlh_Serial.NullText = "Δεν έχετε επιλέξει στήλη Serial Number..."
        Me.Repository_Sthlh_Serial.Sorted = True
        Me.Repository_Sthlh_Serial.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.DisableTextEditor
        '
        'BarStaticItem1
        '
        Me.BarStaticItem1.Caption = "Στήλη Serial Number:"
        Me.BarStaticItem1.Id = 48
        Me.BarStaticItem1.ImageOptions.Image = My.Resources.Resources.tag_16x16
        Me.BarStaticItem1.ImageOptions.LargeImage = My.Resources.Resources.tag_32x32
        Me.BarStaticItem1.Name = "BarStaticItem1"
        Me.BarStaticItem1.PaintStyle = DevExpress.XtraBars.BarItemPaintStyle.CaptionGlyph
        '
        'Pull_Down_Menu_Filters
        '
        Me.Pull_Down_Menu_Filters.Caption = "Ρυθμίσεις / Διαχείριση Φίλτρων"
        Me.Pull_Down_Menu_Filters.Id = 49
        Me.Pull_Down_Menu_Filters.ImageOptions.Image = CType(resources.GetObject("Pull_Down_Menu_Filters.ImageOptions.Image"), System.Drawing.Image)
        Me.Pull_Down_Menu_Filters.LinksPersistInfo.AddRange(New DevExpress.XtraBars.LinkPersistInfo() {New DevExpress.XtraBars.LinkPersistInfo(Me.BTN_Save_Filter), New DevExpress.XtraBars.LinkPersistInfo(Me.BTN_Delete_Filter), New DevExpress.XtraBars.LinkPersistInfo(Me.BTN_Update_Filter, True), New DevExpress.XtraBars.LinkPersistInfo(Me.BTN_Rename_Filter)})
        Me.Pull_Down_Menu_Filters.Name = "Pull_Down_Menu_Filters"
        ToolTipTitleItem23.ImageOptions.Image = CType(resources.GetObject("resource.Image9"), System.Drawing.Image)
        ToolTipTitleItem23.Text = "Info"
        ToolTipItem33.Text = resources.GetString("ToolTipItem10.Text")
        SuperToolTip9.Items.Add(ToolTipTitleItem23)
        SuperToolTip9.Items.Add(ToolTipSeparatorItem23)
        SuperToolTip9.Items.Add(ToolTipItem33)
        SuperToolTip9.MaxWidth = 500
        Me.Pull_Down_Menu_Filters.SuperTip = SuperToolTip9
        Me.Pull_Down_Menu_Filters.Visibility = DevExpress.XtraBars.BarItemVisibility.Never
        '
        'BTN_Update_Filter
        '
        Me.BTN_Update_Filter.Caption = "Ενημέρωση Επιλεγμένου Φίλτρου"
        Me.BTN_Update_Filter.Id = 50
        Me.BTN_Update_Filter.ImageOptions.Image = CType(resources.GetObject("BTN_Update_Filter.ImageOptions.Image"), System.Drawing.Image)
        Me.BTN_Update_Filter.Name = "BTN_Update_Filter"
        '
        'BTN_Rename_Filter
        '
        Me.BTN_Rename_Filter.Caption = "Μετονομασία Επιλεγμένου Φίλτρου"
        Me.BTN_Rename_Filter.Id = 51
        Me.BTN_Rename_Filter.ImageOptions.Image = CType(resources.GetObject("BTN_Rename_Filter.ImageOptions.Image"), System.Drawing.Image)
        Me.BTN_Rename_Filter.Name = "BTN_Rename_Filter"
        '
        'RibbonPage_Eisagwgh
        '
        Me.RibbonPage_Eisagwgh.Groups.AddRange(New DevExpress.XtraBars.Ribbon.RibbonPageGroup() {Me.RibbonPageGroup1, Me.RibbonPageGroup4, Me.RibbonPageGroup8, Me.RibbonPageGroup7, Me.RibbonPageGroup5})
        Me.RibbonPage_Eisagwgh.Name = "RibbonPage_Eisagwgh"
        Me.RibbonPage_Eisagwgh.Text = "Εισαγωγή Barcodes ΕΟΠΥΥ"
        '
        'RibbonPageGroup1
        '
        Me.RibbonPageGroup1.ItemLinks.Add(Me.BTN_Refresh_Grid)
        Me.RibbonPageGroup1.ItemLinks.Add(Me.BarCheck_Mono_Energa)
        Me.RibbonPageGroup1.ItemLinks.Add(Me.BarCheck_Mono_Xwris_Barcode)
        Me.RibbonPageGroup1.ItemLinks.Add(Me.BarCheck_Mono_Arxeiou)
        Me.RibbonPageGroup1.Name = "RibbonPageGroup1"
        '
        'RibbonPageGroup4
        '
        Me.RibbonPageGroup4.AllowTextClipping = False
        Me.RibbonPageGroup4.ItemLinks.Add(Me.BTN_Excel_Open)
        Me.RibbonPageGroup4.ItemLinks.Add(Me.BarStaticItem5)
        Me.RibbonPageGroup4.ItemLinks.Add(Me.BarStaticItem4)
        Me.RibbonPageGroup4.ItemLinks.Add(Me.Combo_Arxeio_Excel)
        Me.RibbonPageGroup4.ItemLinks.Add(Me.Combo_Fyllo_Excel)
        Me.RibbonPageGroup4.ItemLinks.Add(Me.BarStaticItem1)
        Me.RibbonPageGroup4.ItemLinks.Add(Me.BarStaticItem8)
        Me.RibbonPageGroup4.ItemLinks.Add(Me.Combo_Sthlh_Serial)
        Me.RibbonPageGroup4.ItemLinks.Add(Me.Combo_Sthlh_Barcode)
        Me.RibbonPageGroup4.ItemsLayout = DevExpress.XtraBars.Ribbon.RibbonPageGroupItemsLayout.Flow
        Me.RibbonPageGroup4.Name = "RibbonPageGroup4"
        Me.RibbonPageGroup4.Text = "Αναζήτηση Barcode από αρχείο Excel"
        '
        'RibbonPageGroup8
        '
        Me.RibbonPageGroup8.AllowTextClipping = False
        Me.RibbonPageGroup8.ItemLinks.Add(Me.BTN_Check_Data)
        Me.RibbonPageGroup8.ItemLinks.Add(Me.BTN_Update_Data)
        Me.RibbonPageGroup8.Name = "RibbonPageGroup8"
        Me.RibbonPageGroup8.Text = "Ενέργειες"
        '
        'RibbonPageGroup7
        '
        Me.RibbonPageGroup7.ItemLinks.Add(Me.Chk_Show_Find)
        Me.RibbonPageGroup7.ItemLinks.Add(Me.Find_Type)
        Me.RibbonPageGroup7.ItemLinks.Add(Me.Chk_Show_Row_Filters)
        Me.RibbonPageGroup7.ItemLinks.Add(Me.LUE_Row_Filter)
        Me.RibbonPageGroup7.ItemLinks.Add(Me.Pull_Down_Menu_Filters)
        Me.RibbonPageGroup7.Name = "RibbonPageGroup7"
        Me.RibbonPageGroup7.Text = "Επιλογές Φίλτρων"
        '
        'RibbonPageGroup5
        '
        Me.RibbonPageGroup5.ItemLinks.Add(Me.RDG_Sysxetismos)
        Me.RibbonPageGroup5.ItemLinks.Add(Me.BarStaticItem12)
        Me.RibbonPageGroup5.ItemLinks.Add(Me.BarStaticItem13)
        Me.RibbonPageGroup5.ItemLinks.Add(Me.Combo_Sthlh_Excel)
        Me.RibbonPageGroup5.ItemLinks.Add(Me.LUE_Sthlh_Database)
        Me.RibbonPageGroup5.ItemsLayout = DevExpress.XtraBars.Ribbon.RibbonPageGroupItemsLayout.Flow
        Me.RibbonPageGroup5.Name = "RibbonPageGroup5"
        Me.RibbonPageGroup5.Text = "Ορισμός συσχέτισης δεδομένων (Excel - Database)"
        Me.RibbonPageGroup5.Visible = False
        '
        'RibbonPage1
        '
        Me.RibbonPage1.Groups.AddRange(New DevExpress.XtraBars.Ribbon.RibbonPageGroup() {Me.RibbonPageGroup6})
        Me.RibbonPage1.Name = "RibbonPage1"
        Me.RibbonPage1.Text = "Εξαγωγή Δεδομένων"
        '
        'RibbonPageGroup6
        '
        Me.RibbonPageGroup6.ItemLinks.Add(Me.BTN_Export_XLSX)
        Me.RibbonPageGroup6.ItemLinks.Add(Me.BTN_Export_PDF)
        Me.RibbonPageGroup6.ItemLinks.Add(Me.BTN_Export_DOCX)
        Me.RibbonPageGroup6.Name = "RibbonPageGroup6"
        '
        'Repository_Combo_Apothikes
        '
        Me.Repository_Combo_Apothikes.AutoHeight = False
        Me.Repository_Combo_Apothikes.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.Repository_Combo_Apothikes.Name = "Repository_Combo_Apothikes"
        '
        'Repository_Combo_Omades
        '
        Me.Repository_Combo_Omades.AutoHeight = False
        Me.Repository_Combo_Omades.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.Repository_Combo_Omades.Name = "Repository_Combo_Omades"
        '
        'Repository_Combo_Ypoomades
        '
        Me.Repository_Combo_Ypoomades.AutoHeight = False
        Me.Repository_Combo_Ypoomades.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.Repository_Combo_Ypoomades.Name = "Repository_Combo_Ypoomades"
        '
        'RepositoryItemRichTextEdit1
        '
        Me.RepositoryItemRichTextEdit1.Name = "RepositoryItemRichTextEdit1"
        Me.RepositoryItemRichTextEdit1.ShowCaretInReadOnly = False
        '
        'RepositoryItemComboBox1
        '
        Me.RepositoryItemComboBox1.AutoHeight = False
        Me.RepositoryItemComboBox1.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.RepositoryItemComboBox1.Name = "RepositoryItemComboBox1"
        '
        'BarStaticItem10
        '
        Me.BarStaticItem10.Caption = "    2"
        Me.BarStaticItem10.Id = 18
        Me.BarStaticItem10.Name = "BarStaticItem10"
        '
        'BarStaticItem11
        '
        Me.BarStaticItem11.Caption = "    2"
        Me.BarStaticItem11.Id = 18
        Me.BarStaticItem11.Name = "BarStaticItem11"
        '
        'SplitContainerControl1
        '
        Me.SplitContainerControl1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.SplitContainerControl1.Location = New System.Drawing.Point(0, 219)
        Me.SplitContainerControl1.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.SplitContainerControl1.Name = "SplitContainerControl1"
        '
        'SplitContainerControl1.Panel1
        '
        Me.SplitContainerControl1.Panel1.Text = "Panel1"
        '
        'SplitContainerControl1.Panel2
        '
        Me.SplitContainerControl1.Panel2.Controls.Add(Me.SplitContainerControl2)
        Me.SplitContainerControl1.Panel2.Text = "Panel2"
        Me.SplitContainerControl1.PanelVisibility = DevExpress.XtraEditors.SplitPanelVisibility.Panel2
        Me.SplitContainerControl1.Size = New System.Drawing.Size(2840, 763)
        Me.SplitContainerControl1.SplitterPosition = 150
        Me.SplitContainerControl1.TabIndex = 3
        Me.SplitContainerControl1.ToolTipController = Me.DefaultToolTipController1.DefaultController
        '
        'SplitContainerControl2
        '
        Me.SplitContainerControl2.Dock = System.Windows.Forms.DockStyle.Fill
        Me.SplitContainerControl2.Location = New System.Drawing.Point(0, 0)
        Me.SplitContainerControl2.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.SplitContainerControl2.Name = "SplitContainerControl2"
        '
        'SplitContainerControl2.Panel1
        '
        Me.SplitContainerControl2.Panel1.Controls.Add(Me.Excel_Control)
        Me.SplitContainerControl2.Panel1.Text = "Panel1"
        '
        'SplitContainerControl2.Panel2
        '
        Me.SplitContainerControl2.Panel2.Controls.Add(Me.Grid_List)
        Me.SplitContainerControl2.Panel2.Text = "Panel2"
        Me.SplitContainerControl2.Size = New System.Drawing.Size(2840, 763)
        Me.SplitContainerControl2.SplitterPosition = 961
        Me.SplitContainerControl2.TabIndex = 0
        Me.SplitContainerControl2.ToolTipController = Me.DefaultToolTipController1.DefaultController
        '
        'Excel_Control
        '
        Me.Excel_Control.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Excel_Control.Enabled = False
        Me.Excel_Control.Location = New System.Drawing.Point(0, 0)
        Me.Excel_Control.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.Excel_Control.MenuManager = Me.RibbonControl1
        Me.Excel_Control.Name = "Excel_Control"
        Me.Excel_Control.Options.DocumentCapabilities.Undo = DevExpress.XtraSpreadsheet.DocumentCapability.Hidden
        Me.Excel_Control.ReadOnly = True
        Me.Excel_Control.Size = New System.Drawing.Size(961, 763)
        Me.Excel_Control.TabIndex = 0
        Me.Excel_Control.Text = "SpreadsheetControl1"
        '
        'Grid_List
        '
        Me.Grid_List.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Grid_List.EmbeddedNavigator.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.Grid_List.Location = New System.Drawing.Point(0, 0)
        Me.Grid_List.MainView = Me.GV_List
        Me.Grid_List.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.Grid_List.MenuManager = Me.RibbonControl1
        Me.Grid_List.Name = "Grid_List"
        Me.Grid_List.Size = New System.Drawing.Size(1864, 763)
        Me.Grid_List.TabIndex = 0
        Me.Grid_List.ViewCollection.AddRange(New DevExpress.XtraGrid.Views.Base.BaseView() {Me.GV_List})
        '
        'GV_List
        '
        Me.GV_List.DetailHeight = 525
        Me.GV_List.GridControl = Me.Grid_List
        Me.GV_List.Name = "GV_List"
        Me.GV_List.OptionsEditForm.PopupEditFormWidth = 1200
        '
        'DefaultToolTipController1
        '
        '
        '
        '
        Me.DefaultToolTipController1.DefaultController.AllowHtmlText = True
        Me.DefaultToolTipController1.DefaultController.AppearanceTitle.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.DefaultToolTipController1.DefaultController.AppearanceTitle.BorderColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.DefaultToolTipController1.DefaultController.AppearanceTitle.Options.UseBackColor = True
        Me.DefaultToolTipController1.DefaultController.AppearanceTitle.Options.UseBorderColor = True
        Me.DefaultToolTipController1.DefaultController.AutoPopDelay = 25000
        Me.DefaultToolTipController1.DefaultController.KeepWhileHovered = True
        Me.DefaultToolTipController1.DefaultController.Rounded = True
        Me.DefaultToolTipController1.DefaultController.ToolTipType = DevExpress.Utils.ToolTipType.SuperTip
        '
        'SplashScreenManager1
        '
        Me.SplashScreenManager1.ClosingDelay = 500
        '
        'Barcode_EOPYY_Import
        '
        Me.DefaultToolTipController1.SetAllowHtmlText(Me, DevExpress.Utils.DefaultBoolean.[Default])
        Me.AutoScaleDimensions = New System.Drawing.SizeF(9.0!, 19.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(2840, 982)
        Me.Controls.Add(Me.SplitContainerControl1)
        Me.Controls.Add(Me.RibbonControl1)
        Me.IconOptions.Image = My.Resources.Resources.tag_16x16
        Me.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.Name = "Barcode_EOPYY_Import"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Εισαγωγή Barcodes ΕΟΠΥΥ (Από Excel)"
        CType(Me.RibbonControl1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Repository_EDG_Diathesimothta, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Repository_RDG_Katastash, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Repository_Fyllo_Excel, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Repository_Arxeio_Excel, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RepositoryItemRadioGroup1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Repository_Sthlh_Barcode, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Repository_Sthlh_Database, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Repository_Sthlh_Excel, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RepositoryItemRadioGroup2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.REP_LUE_Row_Filter, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Repository_Sthlh_Serial, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Repository_Combo_Apothikes, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Repository_Combo_Omades, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Repository_Combo_Ypoomades, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RepositoryItemRichTextEdit1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RepositoryItemComboBox1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.SplitContainerControl1.Panel1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.SplitContainerControl1.Panel2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.SplitContainerControl1.Panel2.ResumeLayout(False)
        CType(Me.SplitContainerControl1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.SplitContainerControl1.ResumeLayout(False)
        CType(Me.SplitContainerControl2.Panel1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.SplitContainerControl2.Panel1.ResumeLayout(False)
        CType(Me.SplitContainerControl2.Panel2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.SplitContainerControl2.Panel2.ResumeLayout(False)
        CType(Me.SplitContainerControl2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.SplitContainerControl2.ResumeLayout(False)
        CType(Me.Grid_List, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GV_List, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

End Class
