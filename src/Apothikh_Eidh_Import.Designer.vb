<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Apothikh_Eidh_Import
    Inherits DevExpress.XtraEditors.XtraForm

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Apothikh_Eidh_Import))
        Me.RibbonControl1 = New DevExpress.XtraBars.Ribbon.RibbonControl()
        Me.BTN_Excel_Open = New DevExpress.XtraBars.BarButtonItem()
        Me.BarStaticItem5 = New DevExpress.XtraBars.BarStaticItem()
        Me.TXT_Arxeio_Excel = New DevExpress.XtraBars.BarEditItem()
        Me.Repository_Arxeio_Excel = New DevExpress.XtraEditors.Repository.RepositoryItemTextEdit()
        Me.BarStaticItem6 = New DevExpress.XtraBars.BarStaticItem()
        Me.BarStaticItem7 = New DevExpress.XtraBars.BarStaticItem()
        Me.BarStaticItem8 = New DevExpress.XtraBars.BarStaticItem()
        Me.LUE_Maketes = New DevExpress.XtraBars.BarEditItem()
        Me.REP_LUE_Maketes = New DevExpress.XtraEditors.Repository.RepositoryItemLookUpEdit()
        Me.BTN_Export_XLSX = New DevExpress.XtraBars.BarButtonItem()
        Me.BTN_Check_Data = New DevExpress.XtraBars.BarButtonItem()
        Me.BTN_Update_Data = New DevExpress.XtraBars.BarButtonItem()
        Me.BTN_Export_PDF = New DevExpress.XtraBars.BarButtonItem()
        Me.BTN_Export_DOC = New DevExpress.XtraBars.BarButtonItem()
        Me.BTN_Maketes_Edit = New DevExpress.XtraBars.BarButtonItem()
        Me.BTN_Stop_Data_Check = New DevExpress.XtraBars.BarButtonItem()
        Me.BarStaticItem1 = New DevExpress.XtraBars.BarStaticItem()
        Me.BarStaticItem2 = New DevExpress.XtraBars.BarStaticItem()
        Me.RibbonPage_Eisagwgh = New DevExpress.XtraBars.Ribbon.RibbonPage()
        Me.RibbonPageGroup1 = New DevExpress.XtraBars.Ribbon.RibbonPageGroup()
        Me.RibbonPageGroup2 = New DevExpress.XtraBars.Ribbon.RibbonPageGroup()
        Me.RibbonPageGroup3 = New DevExpress.XtraBars.Ribbon.RibbonPageGroup()
        Me.RibbonPageGroup4 = New DevExpress.XtraBars.Ribbon.RibbonPageGroup()
        Me.RibbonPage1 = New DevExpress.XtraBars.Ribbon.RibbonPage()
        Me.RibbonPageGroup6 = New DevExpress.XtraBars.Ribbon.RibbonPageGroup()
        Me.Repository_EDG_Diathesimothta = New DevExpress.XtraEditors.Repository.RepositoryItemRadioGroup()
        Me.Repository_RDG_Katastash = New DevExpress.XtraEditors.Repository.RepositoryItemRadioGroup()
        Me.Repository_Combo_Apothikes = New DevExpress.XtraEditors.Repository.RepositoryItemCheckedComboBoxEdit()
        Me.Repository_Combo_Omades = New DevExpress.XtraEditors.Repository.RepositoryItemCheckedComboBoxEdit()
        Me.Repository_Combo_Ypoomades = New DevExpress.XtraEditors.Repository.RepositoryItemCheckedComboBoxEdit()
        Me.REP_Combo_Fyllo_Excel = New DevExpress.XtraEditors.Repository.RepositoryItemComboBox()
        Me.RepositoryItemRichTextEdit1 = New DevExpress.XtraEditors.Repository.RepositoryItemRichTextEdit()
        Me.RepositoryItemRadioGroup1 = New DevExpress.XtraEditors.Repository.RepositoryItemRadioGroup()
        Me.Repository_Sthlh_Barcode = New DevExpress.XtraEditors.Repository.RepositoryItemComboBox()
        Me.Repository_Sthlh_Excel = New DevExpress.XtraEditors.Repository.RepositoryItemComboBox()
        Me.RepositoryItemComboBox1 = New DevExpress.XtraEditors.Repository.RepositoryItemComboBox()
        Me.RepositoryItemRadioGroup2 = New DevExpress.XtraEditors.Repository.RepositoryItemRadioGroup()
        Me.REP_LUE_Row_Filter = New DevExpress.XtraEditors.Repository.RepositoryItemLookUpEdit()
        Me.BarStaticItem10 = New DevExpress.XtraBars.BarStaticItem()
        Me.BarStaticItem11 = New DevExpress.XtraBars.BarStaticItem()
        Me.SplitContainerControl1 = New DevExpress.XtraEditors.SplitContainerControl()
        Me.Excel_Control = New DevExpress.XtraSpreadsheet.SpreadsheetControl()
        Me.SplitContainerControl2 = New DevExpress.XtraEditors.SplitContainerControl()
        Me.GroupControl2 = New DevExpress.XtraEditors.GroupControl()
        Me.BTN_Paste = New DevExpress.XtraEditors.SimpleButton()
        Me.BTN_Copy = New DevExpress.XtraEditors.SimpleButton()
        Me.LUE_Pinakes_Pediwn_Maketas = New DevExpress.XtraEditors.LookUpEdit()
        Me.LB_Times_Pediwn = New DevExpress.XtraEditors.ListBoxControl()
        Me.GroupControl1 = New DevExpress.XtraEditors.GroupControl()
        Me.Memo_Errors = New DevExpress.XtraEditors.MemoEdit()
        Me.RepositoryItemProgressBar1 = New DevExpress.XtraEditors.Repository.RepositoryItemProgressBar()
        Me.SplashScreenManager1 = New DevExpress.XtraSplashScreen.SplashScreenManager(Me, GetType(WaitForm_Common), True, True, True)
        CType(Me.RibbonControl1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Repository_Arxeio_Excel, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.REP_LUE_Maketes, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Repository_EDG_Diathesimothta, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Repository_RDG_Katastash, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Repository_Combo_Apothikes, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Repository_Combo_Omades, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Repository_Combo_Ypoomades, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.REP_Combo_Fyllo_Excel, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RepositoryItemRichTextEdit1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RepositoryItemRadioGroup1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Repository_Sthlh_Barcode, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Repository_Sthlh_Excel, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RepositoryItemComboBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RepositoryItemRadioGroup2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.REP_LUE_Row_Filter, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.SplitContainerControl1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.SplitContainerControl1.Panel1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SplitContainerControl1.Panel1.SuspendLayout()
        CType(Me.SplitContainerControl1.Panel2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SplitContainerControl1.Panel2.SuspendLayout()
        Me.SplitContainerControl1.SuspendLayout()
        CType(Me.SplitContainerControl2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.SplitContainerControl2.Panel1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SplitContainerControl2.Panel1.SuspendLayout()
        CType(Me.SplitContainerControl2.Panel2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SplitContainerControl2.Panel2.SuspendLayout()
        Me.SplitContainerControl2.SuspendLayout()
        CType(Me.GroupControl2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupControl2.SuspendLayout()
        CType(Me.LUE_Pinakes_Pediwn_Maketas.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LB_Times_Pediwn, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GroupControl1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupControl1.SuspendLayout()
        CType(Me.Memo_Errors.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RepositoryItemProgressBar1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'RibbonControl1
        '
        Me.RibbonControl1.ExpandCollapseItem.Id = 0
        Me.RibbonControl1.Items.AddRange(New DevExpress.XtraBars.BarItem() {Me.RibbonControl1.ExpandCollapseItem, Me.BTN_Excel_Open, Me.BarStaticItem5, Me.TXT_Arxeio_Excel, Me.BarStaticItem6, Me.BarStaticItem7, Me.BarStaticItem8, Me.LUE_Maketes, Me.BTN_Export_XLSX, Me.BTN_Check_Data, Me.BTN_Update_Data, Me.BTN_Export_PDF, Me.BTN_Export_DOC, Me.BTN_Maketes_Edit, Me.BTN_Stop_Data_Check, Me.BarStaticItem1, Me.BarStaticItem2})
        Me.RibbonControl1.Location = New System.Drawing.Point(0, 0)
        Me.RibbonControl1.MaxItemId = 50
        Me.RibbonControl1.Name = "RibbonControl1"
        Me.RibbonControl1.Pages.AddRange(New DevExpress.XtraBars.Ribbon.RibbonPage() {Me.RibbonPage_Eisagwgh, Me.RibbonPage1})
        Me.RibbonControl1.QuickToolbarItemLinks.Add(Me.BTN_Export_XLSX, True)
        Me.RibbonControl1.QuickToolbarItemLinks.Add(Me.BTN_Export_PDF)
        Me.RibbonControl1.QuickToolbarItemLinks.Add(Me.BTN_Export_DOC)
        Me.RibbonControl1.RepositoryItems.AddRange(New DevExpress.XtraEditors.Repository.RepositoryItem() {Me.Repository_EDG_Diathesimothta, Me.Repository_RDG_Katastash, Me.Repository_Combo_Apothikes, Me.Repository_Combo_Omades, Me.Repository_Combo_Ypoomades, Me.REP_Combo_Fyllo_Excel, Me.RepositoryItemRichTextEdit1, Me.Repository_Arxeio_Excel, Me.RepositoryItemRadioGroup1, Me.Repository_Sthlh_Barcode, Me.Repository_Sthlh_Excel, Me.REP_LUE_Maketes, Me.RepositoryItemComboBox1, Me.RepositoryItemRadioGroup2, Me.REP_LUE_Row_Filter})
        Me.RibbonControl1.Size = New System.Drawing.Size(1501, 150)
        '
        'BTN_Excel_Open
        '
        Me.BTN_Excel_Open.Caption = "Επιλογή Αρχείου Excel"
        Me.BTN_Excel_Open.Id = 12
        Me.BTN_Excel_Open.ImageOptions.Image = My.Resources.Resources.open2_16x16
        Me.BTN_Excel_Open.ImageOptions.LargeImage = My.Resources.Resources.open2_32x32
        Me.BTN_Excel_Open.Name = "BTN_Excel_Open"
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
        'TXT_Arxeio_Excel
        '
        Me.TXT_Arxeio_Excel.Edit = Me.Repository_Arxeio_Excel
        Me.TXT_Arxeio_Excel.EditWidth = 300
        Me.TXT_Arxeio_Excel.Enabled = False
        Me.TXT_Arxeio_Excel.Id = 17
        Me.TXT_Arxeio_Excel.Name = "TXT_Arxeio_Excel"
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
        'BarStaticItem8
        '
        Me.BarStaticItem8.Caption = "Μακέτα Ειδών:"
        Me.BarStaticItem8.Id = 21
        Me.BarStaticItem8.ImageOptions.Image = CType(resources.GetObject("BarStaticItem8.ImageOptions.Image"), System.Drawing.Image)
        Me.BarStaticItem8.ImageOptions.LargeImage = CType(resources.GetObject("BarStaticItem8.ImageOptions.LargeImage"), System.Drawing.Image)
        Me.BarStaticItem8.Name = "BarStaticItem8"
        Me.BarStaticItem8.PaintStyle = DevExpress.XtraBars.BarItemPaintStyle.CaptionGlyph
        '
        'LUE_Maketes
        '
        Me.LUE_Maketes.Edit = Me.REP_LUE_Maketes
        Me.LUE_Maketes.EditWidth = 300
        Me.LUE_Maketes.Id = 28
        Me.LUE_Maketes.Name = "LUE_Maketes"
        '
        'REP_LUE_Maketes
        '
        Me.REP_LUE_Maketes.AutoHeight = False
        Me.REP_LUE_Maketes.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.REP_LUE_Maketes.Name = "REP_LUE_Maketes"
        Me.REP_LUE_Maketes.NullText = "Δεν έχετε επιλέξει μακέτα ειδών..."
        Me.REP_LUE_Maketes.SearchMode = DevExpress.XtraEditors.Controls.SearchMode.OnlyInPopup
        '
        'BTN_Export_XLSX
        '
        Me.BTN_Export_XLSX.Caption = "Εξαγωγή  XLSX"
        Me.BTN_Export_XLSX.Enabled = False
        Me.BTN_Export_XLSX.Id = 30
        Me.BTN_Export_XLSX.ImageOptions.Image = CType(resources.GetObject("BTN_Export_XLSX.ImageOptions.Image"), System.Drawing.Image)
        Me.BTN_Export_XLSX.ImageOptions.LargeImage = CType(resources.GetObject("BTN_Export_XLSX.ImageOptions.LargeImage"), System.Drawing.Image)
        Me.BTN_Export_XLSX.Name = "BTN_Export_XLSX"
        '
        'BTN_Check_Data
        '
        Me.BTN_Check_Data.Caption = "Έλεγχος Δεδομένων"
        Me.BTN_Check_Data.Id = 34
        Me.BTN_Check_Data.ImageOptions.Image = CType(resources.GetObject("BTN_Check_Data.ImageOptions.Image"), System.Drawing.Image)
        Me.BTN_Check_Data.ImageOptions.LargeImage = CType(resources.GetObject("BTN_Check_Data.ImageOptions.LargeImage"), System.Drawing.Image)
        Me.BTN_Check_Data.Name = "BTN_Check_Data"
        '
        'BTN_Update_Data
        '
        Me.BTN_Update_Data.Caption = "Ενημέρωση ERP"
        Me.BTN_Update_Data.Enabled = False
        Me.BTN_Update_Data.Id = 38
        Me.BTN_Update_Data.ImageOptions.Image = CType(resources.GetObject("BTN_Update_Data.ImageOptions.Image"), System.Drawing.Image)
        Me.BTN_Update_Data.ImageOptions.LargeImage = CType(resources.GetObject("BTN_Update_Data.ImageOptions.LargeImage"), System.Drawing.Image)
        Me.BTN_Update_Data.Name = "BTN_Update_Data"
        '
        'BTN_Export_PDF
        '
        Me.BTN_Export_PDF.Caption = "Εξαγωγή PDF"
        Me.BTN_Export_PDF.Enabled = False
        Me.BTN_Export_PDF.Id = 42
        Me.BTN_Export_PDF.ImageOptions.Image = CType(resources.GetObject("BTN_Export_PDF.ImageOptions.Image"), System.Drawing.Image)
        Me.BTN_Export_PDF.ImageOptions.LargeImage = CType(resources.GetObject("BTN_Export_PDF.ImageOptions.LargeImage"), System.Drawing.Image)
        Me.BTN_Export_PDF.Name = "BTN_Export_PDF"
        '
        'BTN_Export_DOC
        '
        Me.BTN_Export_DOC.Caption = "Εξαγωγή DOCX"
        Me.BTN_Export_DOC.Enabled = False
        Me.BTN_Export_DOC.Id = 43
        Me.BTN_Export_DOC.ImageOptions.Image = CType(resources.GetObject("BTN_Export_DOC.ImageOptions.Image"), System.Drawing.Image)
        Me.BTN_Export_DOC.ImageOptions.LargeImage = CType(resources.GetObject("BTN_Export_DOC.ImageOptions.LargeImage"), System.Drawing.Image)
        Me.BTN_Export_DOC.Name = "BTN_Export_DOC"
        '
        'BTN_Maketes_Edit
        '
        Me.BTN_Maketes_Edit.Caption = "Διαχείριση Μακετών Εισαγωγής Ειδών"
        Me.BTN_Maketes_Edit.Id = 44
        Me.BTN_Maketes_Edit.ImageOptions.Image = CType(resources.GetObject("BTN_Maketes_Edit.ImageOptions.Image"), System.Drawing.Image)
        Me.BTN_Maketes_Edit.ImageOptions.LargeImage = CType(resources.GetObject("BTN_Maketes_Edit.ImageOptions.LargeImage"), System.Drawing.Image)
        Me.BTN_Maketes_Edit.Name = "BTN_Maketes_Edit"
        '
        'BTN_Stop_Data_Check
        '
        Me.BTN_Stop_Data_Check.Caption = "Διακοπή Ελέγχου"
        Me.BTN_Stop_Data_Check.Enabled = False
        Me.BTN_Stop_Data_Check.Id = 45
        Me.BTN_Stop_Data_Check.ImageOptions.Image = My.Resources.Resources.panel_32x32
        Me.BTN_Stop_Data_Check.ImageOptions.LargeImage = My.Resources.Resources.panel_32x32
        Me.BTN_Stop_Data_Check.Name = "BTN_Stop_Data_Check"
        '
        'BarStaticItem1
        '
        Me.BarStaticItem1.Caption = "   "
        Me.BarStaticItem1.Id = 48
        Me.BarStaticItem1.Name = "BarStaticItem1"
        '
        'BarStaticItem2
        '
        Me.BarStaticItem2.Caption = "   "
        Me.BarStaticItem2.Id = 49
        Me.BarStaticItem2.Name = "BarStaticItem2"
        '
        'RibbonPage_Eisagwgh
        '
        Me.RibbonPage_Eisagwgh.Groups.AddRange(New DevExpress.XtraBars.Ribbon.RibbonPageGroup() {Me.RibbonPageGroup1, Me.RibbonPageGroup2, Me.RibbonPageGroup3, Me.RibbonPageGroup4})
        Me.RibbonPage_Eisagwgh.Name = "RibbonPage_Eisagwgh"
        Me.RibbonPage_Eisagwgh.Text = "Εισαγωγή Barcodes ΕΟΠΥΥ"
        '
        'RibbonPageGroup1
        '
        Me.RibbonPageGroup1.ItemLinks.Add(Me.BarStaticItem6)
        Me.RibbonPageGroup1.ItemLinks.Add(Me.BarStaticItem7)
        Me.RibbonPageGroup1.ItemLinks.Add(Me.BTN_Excel_Open)
        Me.RibbonPageGroup1.ItemLinks.Add(Me.BarStaticItem1)
        Me.RibbonPageGroup1.ItemLinks.Add(Me.BarStaticItem2)
        Me.RibbonPageGroup1.ItemLinks.Add(Me.BarStaticItem5)
        Me.RibbonPageGroup1.ItemLinks.Add(Me.BarStaticItem8)
        Me.RibbonPageGroup1.ItemLinks.Add(Me.TXT_Arxeio_Excel)
        Me.RibbonPageGroup1.ItemLinks.Add(Me.LUE_Maketes)
        Me.RibbonPageGroup1.ItemsLayout = DevExpress.XtraBars.Ribbon.RibbonPageGroupItemsLayout.TwoRows
        Me.RibbonPageGroup1.Name = "RibbonPageGroup1"
        Me.RibbonPageGroup1.Text = "Αναζήτηση στοιχείων από αρχείο Excel"
        '
        'RibbonPageGroup2
        '
        Me.RibbonPageGroup2.ItemLinks.Add(Me.BTN_Check_Data)
        Me.RibbonPageGroup2.ItemLinks.Add(Me.BTN_Stop_Data_Check)
        Me.RibbonPageGroup2.Name = "RibbonPageGroup2"
        '
        'RibbonPageGroup3
        '
        Me.RibbonPageGroup3.ItemLinks.Add(Me.BTN_Update_Data)
        Me.RibbonPageGroup3.Name = "RibbonPageGroup3"
        '
        'RibbonPageGroup4
        '
        Me.RibbonPageGroup4.ItemLinks.Add(Me.BTN_Maketes_Edit)
        Me.RibbonPageGroup4.Name = "RibbonPageGroup4"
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
        Me.RibbonPageGroup6.ItemLinks.Add(Me.BTN_Export_DOC)
        Me.RibbonPageGroup6.Name = "RibbonPageGroup6"
        '
        'Repository_EDG_Diathesimothta
        '
        Me.Repository_EDG_Diathesimothta.Columns = 1
        Me.Repository_EDG_Diathesimothta.Items.AddRange(New DevExpress.XtraEditors.Controls.RadioGroupItem() {New DevExpress.XtraEditors.Controls.RadioGroupItem("1", "Διαθέσιμα"), New DevExpress.XtraEditors.Controls.RadioGroupItem("2", "Μη Διαθέσιμα"), New DevExpress.XtraEditors.Controls.RadioGroupItem("3", "Όλα")})
        Me.Repository_EDG_Diathesimothta.Name = "Repository_EDG_Diathesimothta"
        '
        'Repository_RDG_Katastash
        '
        Me.Repository_RDG_Katastash.Columns = 1
        Me.Repository_RDG_Katastash.Items.AddRange(New DevExpress.XtraEditors.Controls.RadioGroupItem() {New DevExpress.XtraEditors.Controls.RadioGroupItem("1", "Ενεργά"), New DevExpress.XtraEditors.Controls.RadioGroupItem("2", "Ανενεργά"), New DevExpress.XtraEditors.Controls.RadioGroupItem("3", "Όλα")})
        Me.Repository_RDG_Katastash.Name = "Repository_RDG_Katastash"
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
        'REP_Combo_Fyllo_Excel
        '
        Me.REP_Combo_Fyllo_Excel.AutoHeight = False
        Me.REP_Combo_Fyllo_Excel.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.REP_Combo_Fyllo_Excel.Name = "REP_Combo_Fyllo_Excel"
        Me.REP_Combo_Fyllo_Excel.NullText = "Δεν έχετε επιλέξει φύλλο εργασίας..."
        Me.REP_Combo_Fyllo_Excel.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.DisableTextEditor
        '
        'RepositoryItemRichTextEdit1
        '
        Me.RepositoryItemRichTextEdit1.Name = "RepositoryItemRichTextEdit1"
        Me.RepositoryItemRichTextEdit1.ShowCaretInReadOnly = False
        '
        'RepositoryItemRadioGroup1
        '
        Me.RepositoryItemRadioGroup1.Columns = 1
        Me.RepositoryItemRadioGroup1.Items.AddRange(New DevExpress.XtraEditors.Controls.RadioGroupItem() {New DevExpress.XtraEditors.Controls.RadioGroupItem("1", "Από Serial Numbers"), New DevExpress.XtraEditors.Controls.RadioGroupItem("2", "Από Χαρακτηριστικό Είδους")})
        Me.RepositoryItemRadioGroup1.Name = "RepositoryItemRadioGroup1"
        '
        'Repository_Sthlh_Barcode
        '
        Me.Repository_Sthlh_Barcode.AutoHeight = False
        Me.Repository_Sthlh_Barcode.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.Repository_Sthlh_Barcode.Name = "Repository_Sthlh_Barcode"
        Me.Repository_Sthlh_Barcode.NullText = "Δεν έχετε επιλέξει μακέτα ειδών..."
        Me.Repository_Sthlh_Barcode.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.DisableTextEditor
        '
        'Repository_Sthlh_Excel
        '
        Me.Repository_Sthlh_Excel.AutoHeight = False
        Me.Repository_Sthlh_Excel.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.Repository_Sthlh_Excel.Name = "Repository_Sthlh_Excel"
        Me.Repository_Sthlh_Excel.NullText = "Δεν έχετε επιλέξει στήλη από το Excel..."
        Me.Repository_Sthlh_Excel.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.DisableTextEditor
        '
        'RepositoryItemComboBox1
        '
        Me.RepositoryItemComboBox1.AutoHeight = False
        Me.RepositoryItemComboBox1.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.RepositoryItemComboBox1.Name = "RepositoryItemComboBox1"
        '
        'RepositoryItemRadioGroup2
        '
        Me.RepositoryItemRadioGroup2.Columns = 1
        Me.RepositoryItemRadioGroup2.Items.AddRange(New DevExpress.XtraEditors.Controls.RadioGroupItem() {New DevExpress.XtraEditors.Controls.RadioGroupItem("1", "Μαρκάρισμα"), New DevExpress.XtraEditors.Controls.RadioGroupItem("2", "Απομόνωση")})
        Me.RepositoryItemRadioGroup2.Name = "RepositoryItemRadioGroup2"
        '
        'REP_LUE_Row_Filter
        '
        Me.REP_LUE_Row_Filter.AutoHeight = False
        Me.REP_LUE_Row_Filter.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.REP_LUE_Row_Filter.Name = "REP_LUE_Row_Filter"
        Me.REP_LUE_Row_Filter.NullText = "[Επιλέξτε φίλτρο...]"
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
        Me.SplitContainerControl1.Location = New System.Drawing.Point(0, 150)
        Me.SplitContainerControl1.Name = "SplitContainerControl1"
        '
        'SplitContainerControl1.Panel1
        '
        Me.SplitContainerControl1.Panel1.Controls.Add(Me.Excel_Control)
        Me.SplitContainerControl1.Panel1.Text = "Panel1"
        '
        'SplitContainerControl1.Panel2
        '
        Me.SplitContainerControl1.Panel2.Controls.Add(Me.SplitContainerControl2)
        Me.SplitContainerControl1.Panel2.Text = "Panel2"
        Me.SplitContainerControl1.Size = New System.Drawing.Size(1501, 522)
        Me.SplitContainerControl1.SplitterPosition = 1068
        Me.SplitContainerControl1.TabIndex = 3
        '
        'Excel_Control
        '
        Me.Excel_Control.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Excel_Control.Location = New System.Drawing.Point(0, 0)
        Me.Excel_Control.MenuManager = Me.RibbonControl1
        Me.Excel_Control.Name = "Excel_Control"
        Me.Excel_Control.Options.DocumentCapabilities.Undo = DevExpress.XtraSpreadsheet.DocumentCapability.Hidden
        Me.Excel_Control.ReadOnly = True
        Me.Excel_Control.Size = New System.Drawing.Size(1068, 522)
        Me.Excel_Control.TabIndex = 0
        Me.Excel_Control.Text = "SpreadsheetControl1"
        '
        'SplitContainerControl2
        '
        Me.SplitContainerControl2.Dock = System.Windows.Forms.DockStyle.Fill
        Me.SplitContainerControl2.Horizontal = False
        Me.SplitContainerControl2.Location = New System.Drawing.Point(0, 0)
        Me.SplitContainerControl2.Name = "SplitContainerControl2"
        '
        'SplitContainerControl2.Panel1
        '
        Me.SplitContainerControl2.Panel1.Controls.Add(Me.GroupControl2)
        Me.SplitContainerControl2.Panel1.Text = "Panel1"
        '
        'SplitContainerControl2.Panel2
        '
        Me.SplitContainerControl2.Panel2.Controls.Add(Me.GroupControl1)
        Me.SplitContainerControl2.Panel2.Text = "Panel2"
        Me.SplitContainerControl2.Size = New System.Drawing.Size(423, 522)
        Me.SplitContainerControl2.SplitterPosition = 229
        Me.SplitContainerControl2.TabIndex = 0
        '
        'GroupControl2
        '
        Me.GroupControl2.Appearance.BorderColor = DevExpress.LookAndFeel.DXSkinColors.FillColors.Primary
        Me.GroupControl2.Appearance.Options.UseBorderColor = True
        Me.GroupControl2.CaptionImageOptions.Image = CType(resources.GetObject("GroupControl2.CaptionImageOptions.Image"), System.Drawing.Image)
        Me.GroupControl2.Controls.Add(Me.BTN_Paste)
        Me.GroupControl2.Controls.Add(Me.BTN_Copy)
        Me.GroupControl2.Controls.Add(Me.LUE_Pinakes_Pediwn_Maketas)
        Me.GroupControl2.Controls.Add(Me.LB_Times_Pediwn)
        Me.GroupControl2.Dock = System.Windows.Forms.DockStyle.Fill
        Me.GroupControl2.Location = New System.Drawing.Point(0, 0)
        Me.GroupControl2.Name = "GroupControl2"
        Me.GroupControl2.Size = New System.Drawing.Size(423, 229)
        Me.GroupControl2.TabIndex = 3
        Me.GroupControl2.Text = "  Τιμές πεδίων από πίνακες ERP"
        '
        'BTN_Paste
        '
        Me.BTN_Paste.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.BTN_Paste.Enabled = False
        Me.BTN_Paste.ImageOptions.Image = CType(resources.GetObject("BTN_Paste.ImageOptions.Image"), System.Drawing.Image)
        Me.BTN_Paste.Location = New System.Drawing.Point(34, 204)
        Me.BTN_Paste.Name = "BTN_Paste"
        Me.BTN_Paste.PaintStyle = DevExpress.XtraEditors.Controls.PaintStyles.Light
        Me.BTN_Paste.ShowFocusRectangle = DevExpress.Utils.DefaultBoolean.[False]
        Me.BTN_Paste.Size = New System.Drawing.Size(23, 20)
        Me.BTN_Paste.TabIndex = 8
        Me.BTN_Paste.ToolTipIconType = DevExpress.Utils.ToolTipIconType.Hand
        Me.BTN_Paste.ToolTipTitle = "Επικόλληση από τον Clipboard"
        '
        'BTN_Copy
        '
        Me.BTN_Copy.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.BTN_Copy.ImageOptions.Image = CType(resources.GetObject("BTN_Copy.ImageOptions.Image"), System.Drawing.Image)
        Me.BTN_Copy.Location = New System.Drawing.Point(5, 204)
        Me.BTN_Copy.Name = "BTN_Copy"
        Me.BTN_Copy.PaintStyle = DevExpress.XtraEditors.Controls.PaintStyles.Light
        Me.BTN_Copy.ShowFocusRectangle = DevExpress.Utils.DefaultBoolean.[False]
        Me.BTN_Copy.Size = New System.Drawing.Size(23, 20)
        Me.BTN_Copy.TabIndex = 7
        Me.BTN_Copy.ToolTipIconType = DevExpress.Utils.ToolTipIconType.Hand
        Me.BTN_Copy.ToolTipTitle = "Αντιγραφή στον Clipboard"
        '
        'LUE_Pinakes_Pediwn_Maketas
        '
        Me.LUE_Pinakes_Pediwn_Maketas.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.LUE_Pinakes_Pediwn_Maketas.Location = New System.Drawing.Point(5, 26)
        Me.LUE_Pinakes_Pediwn_Maketas.MenuManager = Me.RibbonControl1
        Me.LUE_Pinakes_Pediwn_Maketas.Name = "LUE_Pinakes_Pediwn_Maketas"
        Me.LUE_Pinakes_Pediwn_Maketas.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.LUE_Pinakes_Pediwn_Maketas.Properties.SearchMode = DevExpress.XtraEditors.Controls.SearchMode.OnlyInPopup
        Me.LUE_Pinakes_Pediwn_Maketas.Size = New System.Drawing.Size(413, 20)
        Me.LUE_Pinakes_Pediwn_Maketas.TabIndex = 1
        '
        'LB_Times_Pediwn
        '
        Me.LB_Times_Pediwn.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.LB_Times_Pediwn.Location = New System.Drawing.Point(5, 52)
        Me.LB_Times_Pediwn.Name = "LB_Times_Pediwn"
        Me.LB_Times_Pediwn.Size = New System.Drawing.Size(413, 146)
        Me.LB_Times_Pediwn.TabIndex = 2
        '
        'GroupControl1
        '
        Me.GroupControl1.Appearance.BorderColor = DevExpress.LookAndFeel.DXSkinColors.FillColors.Primary
        Me.GroupControl1.Appearance.Options.UseBorderColor = True
        Me.GroupControl1.CaptionImageOptions.Image = CType(resources.GetObject("GroupControl1.CaptionImageOptions.Image"), System.Drawing.Image)
        Me.GroupControl1.Controls.Add(Me.Memo_Errors)
        Me.GroupControl1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.GroupControl1.Location = New System.Drawing.Point(0, 0)
        Me.GroupControl1.Name = "GroupControl1"
        Me.GroupControl1.Size = New System.Drawing.Size(423, 283)
        Me.GroupControl1.TabIndex = 0
        Me.GroupControl1.Text = "  Σφάλματα Ελέγχων"
        '
        'Memo_Errors
        '
        Me.Memo_Errors.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Memo_Errors.Location = New System.Drawing.Point(2, 23)
        Me.Memo_Errors.MenuManager = Me.RibbonControl1
        Me.Memo_Errors.Name = "Memo_Errors"
        Me.Memo_Errors.Size = New System.Drawing.Size(419, 258)
        Me.Memo_Errors.TabIndex = 0
        '
        'RepositoryItemProgressBar1
        '
        Me.RepositoryItemProgressBar1.Appearance.BackColor = System.Drawing.Color.LightCyan
        Me.RepositoryItemProgressBar1.Appearance.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(161, Byte))
        Me.RepositoryItemProgressBar1.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.Simple
        Me.RepositoryItemProgressBar1.Name = "RepositoryItemProgressBar1"
        Me.RepositoryItemProgressBar1.ShowTitle = True
        '
        'SplashScreenManager1
        '
        Me.SplashScreenManager1.ClosingDelay = 500
        '
        'Apothikh_Eidh_Import
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(1501, 672)
        Me.Controls.Add(Me.SplitContainerControl1)
        Me.Controls.Add(Me.RibbonControl1)
        Me.IconOptions.Image = CType(resources.GetObject("Apothikh_Eidh_Import.IconOptions.Image"), System.Drawing.Image)
        Me.Name = "Apothikh_Eidh_Import"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Εισαγωγή Ειδών Αποθήκης"
        CType(Me.RibbonControl1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Repository_Arxeio_Excel, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.REP_LUE_Maketes, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Repository_EDG_Diathesimothta, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Repository_RDG_Katastash, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Repository_Combo_Apothikes, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Repository_Combo_Omades, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Repository_Combo_Ypoomades, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.REP_Combo_Fyllo_Excel, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RepositoryItemRichTextEdit1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RepositoryItemRadioGroup1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Repository_Sthlh_Barcode, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Repository_Sthlh_Excel, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RepositoryItemComboBox1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RepositoryItemRadioGroup2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.REP_LUE_Row_Filter, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.SplitContainerControl1.Panel1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.SplitContainerControl1.Panel1.ResumeLayout(False)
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
        CType(Me.GroupControl2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupControl2.ResumeLayout(False)
        CType(Me.LUE_Pinakes_Pediwn_Maketas.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LB_Times_Pediwn, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GroupControl1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupControl1.ResumeLayout(False)
        CType(Me.Memo_Errors.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RepositoryItemProgressBar1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents RibbonControl1 As DevExpress.XtraBars.Ribbon.RibbonControl
    Friend WithEvents Repository_EDG_Diathesimothta As DevExpress.XtraEditors.Repository.RepositoryItemRadioGroup
    Friend WithEvents Repository_RDG_Katastash As DevExpress.XtraEditors.Repository.RepositoryItemRadioGroup
    Friend WithEvents Repository_Combo_Apothikes As DevExpress.XtraEditors.Repository.RepositoryItemCheckedComboBoxEdit
    Friend WithEvents Repository_Combo_Omades As DevExpress.XtraEditors.Repository.RepositoryItemCheckedComboBoxEdit
    Friend WithEvents Repository_Combo_Ypoomades As DevExpress.XtraEditors.Repository.RepositoryItemCheckedComboBoxEdit
    Friend WithEvents BTN_Excel_Open As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents RibbonPage_Eisagwgh As DevExpress.XtraBars.Ribbon.RibbonPage
    Friend WithEvents RibbonPageGroup1 As DevExpress.XtraBars.Ribbon.RibbonPageGroup
    Friend WithEvents REP_Combo_Fyllo_Excel As DevExpress.XtraEditors.Repository.RepositoryItemComboBox
    Friend WithEvents BarStaticItem5 As DevExpress.XtraBars.BarStaticItem
    Friend WithEvents RepositoryItemRichTextEdit1 As DevExpress.XtraEditors.Repository.RepositoryItemRichTextEdit
    Friend WithEvents TXT_Arxeio_Excel As DevExpress.XtraBars.BarEditItem
    Friend WithEvents Repository_Arxeio_Excel As DevExpress.XtraEditors.Repository.RepositoryItemTextEdit
    Friend WithEvents BarStaticItem6 As DevExpress.XtraBars.BarStaticItem
    Friend WithEvents BarStaticItem7 As DevExpress.XtraBars.BarStaticItem
    Friend WithEvents RepositoryItemRadioGroup1 As DevExpress.XtraEditors.Repository.RepositoryItemRadioGroup
    Friend WithEvents BarStaticItem8 As DevExpress.XtraBars.BarStaticItem
    Friend WithEvents Repository_Sthlh_Barcode As DevExpress.XtraEditors.Repository.RepositoryItemComboBox
    Friend WithEvents BarStaticItem10 As DevExpress.XtraBars.BarStaticItem
    Friend WithEvents BarStaticItem11 As DevExpress.XtraBars.BarStaticItem
    Friend WithEvents Repository_Sthlh_Excel As DevExpress.XtraEditors.Repository.RepositoryItemComboBox
    Friend WithEvents SplitContainerControl1 As DevExpress.XtraEditors.SplitContainerControl
    Friend WithEvents Excel_Control As DevExpress.XtraSpreadsheet.SpreadsheetControl
    Friend WithEvents LUE_Maketes As DevExpress.XtraBars.BarEditItem
    Friend WithEvents REP_LUE_Maketes As DevExpress.XtraEditors.Repository.RepositoryItemLookUpEdit
    Friend WithEvents RepositoryItemComboBox1 As DevExpress.XtraEditors.Repository.RepositoryItemComboBox
    Friend WithEvents RibbonPageGroup6 As DevExpress.XtraBars.Ribbon.RibbonPageGroup
    Friend WithEvents BTN_Export_XLSX As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents RepositoryItemRadioGroup2 As DevExpress.XtraEditors.Repository.RepositoryItemRadioGroup
    Friend WithEvents RibbonPage1 As DevExpress.XtraBars.Ribbon.RibbonPage
    Friend WithEvents BTN_Check_Data As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents RibbonPageGroup2 As DevExpress.XtraBars.Ribbon.RibbonPageGroup
    Friend WithEvents BTN_Update_Data As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents REP_LUE_Row_Filter As DevExpress.XtraEditors.Repository.RepositoryItemLookUpEdit
    Friend WithEvents BTN_Export_PDF As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents BTN_Export_DOC As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents BTN_Maketes_Edit As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents RepositoryItemProgressBar1 As DevExpress.XtraEditors.Repository.RepositoryItemProgressBar
    Friend WithEvents RibbonPageGroup3 As DevExpress.XtraBars.Ribbon.RibbonPageGroup
    Friend WithEvents GroupControl1 As DevExpress.XtraEditors.GroupControl
    Friend WithEvents Memo_Errors As DevExpress.XtraEditors.MemoEdit
    Friend WithEvents SplashScreenManager1 As DevExpress.XtraSplashScreen.SplashScreenManager
    Friend WithEvents BTN_Stop_Data_Check As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents RibbonPageGroup4 As DevExpress.XtraBars.Ribbon.RibbonPageGroup
    Friend WithEvents SplitContainerControl2 As DevExpress.XtraEditors.SplitContainerControl
    Friend WithEvents BarStaticItem1 As DevExpress.XtraBars.BarStaticItem
    Friend WithEvents BarStaticItem2 As DevExpress.XtraBars.BarStaticItem
    Friend WithEvents LUE_Pinakes_Pediwn_Maketas As DevExpress.XtraEditors.LookUpEdit
    Friend WithEvents LB_Times_Pediwn As DevExpress.XtraEditors.ListBoxControl
    Friend WithEvents GroupControl2 As DevExpress.XtraEditors.GroupControl
    Friend WithEvents BTN_Copy As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents BTN_Paste As DevExpress.XtraEditors.SimpleButton
End Class
