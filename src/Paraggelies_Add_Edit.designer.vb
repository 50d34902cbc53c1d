Partial Class Paraggelies_Add_Edit
    Inherits DevExpress.XtraEditors.XtraForm

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Paraggelies_Add_Edit))
        Dim SuperToolTip1 As DevExpress.Utils.SuperToolTip = New DevExpress.Utils.SuperToolTip()
        Dim ToolTipTitleItem1 As DevExpress.Utils.ToolTipTitleItem = New DevExpress.Utils.ToolTipTitleItem()
        Dim ToolTipSeparatorItem1 As DevExpress.Utils.ToolTipSeparatorItem = New DevExpress.Utils.ToolTipSeparatorItem()
        Dim ToolTipItem1 As DevExpress.Utils.ToolTipItem = New DevExpress.Utils.ToolTipItem()
        Dim SuperToolTip2 As DevExpress.Utils.SuperToolTip = New DevExpress.Utils.SuperToolTip()
        Dim ToolTipTitleItem2 As DevExpress.Utils.ToolTipTitleItem = New DevExpress.Utils.ToolTipTitleItem()
        Dim ToolTipSeparatorItem2 As DevExpress.Utils.ToolTipSeparatorItem = New DevExpress.Utils.ToolTipSeparatorItem()
        Dim ToolTipItem2 As DevExpress.Utils.ToolTipItem = New DevExpress.Utils.ToolTipItem()
        Dim SuperToolTip3 As DevExpress.Utils.SuperToolTip = New DevExpress.Utils.SuperToolTip()
        Dim ToolTipTitleItem3 As DevExpress.Utils.ToolTipTitleItem = New DevExpress.Utils.ToolTipTitleItem()
        Dim ToolTipSeparatorItem3 As DevExpress.Utils.ToolTipSeparatorItem = New DevExpress.Utils.ToolTipSeparatorItem()
        Dim ToolTipItem3 As DevExpress.Utils.ToolTipItem = New DevExpress.Utils.ToolTipItem()
        Dim SuperToolTip4 As DevExpress.Utils.SuperToolTip = New DevExpress.Utils.SuperToolTip()
        Dim ToolTipTitleItem4 As DevExpress.Utils.ToolTipTitleItem = New DevExpress.Utils.ToolTipTitleItem()
        Dim ToolTipSeparatorItem4 As DevExpress.Utils.ToolTipSeparatorItem = New DevExpress.Utils.ToolTipSeparatorItem()
        Dim ToolTipItem4 As DevExpress.Utils.ToolTipItem = New DevExpress.Utils.ToolTipItem()
        Dim SuperToolTip5 As DevExpress.Utils.SuperToolTip = New DevExpress.Utils.SuperToolTip()
        Dim ToolTipTitleItem5 As DevExpress.Utils.ToolTipTitleItem = New DevExpress.Utils.ToolTipTitleItem()
        Dim ToolTipSeparatorItem5 As DevExpress.Utils.ToolTipSeparatorItem = New DevExpress.Utils.ToolTipSeparatorItem()
        Dim ToolTipItem5 As DevExpress.Utils.ToolTipItem = New DevExpress.Utils.ToolTipItem()
        Dim SuperToolTip6 As DevExpress.Utils.SuperToolTip = New DevExpress.Utils.SuperToolTip()
        Dim ToolTipTitleItem6 As DevExpress.Utils.ToolTipTitleItem = New DevExpress.Utils.ToolTipTitleItem()
        Dim ToolTipSeparatorItem6 As DevExpress.Utils.ToolTipSeparatorItem = New DevExpress.Utils.ToolTipSeparatorItem()
        Dim ToolTipItem6 As DevExpress.Utils.ToolTipItem = New DevExpress.Utils.ToolTipItem()
        Dim SuperToolTip7 As DevExpress.Utils.SuperToolTip = New DevExpress.Utils.SuperToolTip()
        Dim ToolTipTitleItem7 As DevExpress.Utils.ToolTipTitleItem = New DevExpress.Utils.ToolTipTitleItem()
        Dim ToolTipSeparatorItem7 As DevExpress.Utils.ToolTipSeparatorItem = New DevExpress.Utils.ToolTipSeparatorItem()
        Dim ToolTipItem7 As DevExpress.Utils.ToolTipItem = New DevExpress.Utils.ToolTipItem()
        Dim SuperToolTip8 As DevExpress.Utils.SuperToolTip = New DevExpress.Utils.SuperToolTip()
        Dim ToolTipTitleItem8 As DevExpress.Utils.ToolTipTitleItem = New DevExpress.Utils.ToolTipTitleItem()
        Dim ToolTipSeparatorItem8 As DevExpress.Utils.ToolTipSeparatorItem = New DevExpress.Utils.ToolTipSeparatorItem()
        Dim ToolTipItem8 As DevExpress.Utils.ToolTipItem = New DevExpress.Utils.ToolTipItem()
        Dim SuperToolTip9 As DevExpress.Utils.SuperToolTip = New DevExpress.Utils.SuperToolTip()
        Dim ToolTipTitleItem9 As DevExpress.Utils.ToolTipTitleItem = New DevExpress.Utils.ToolTipTitleItem()
        Dim ToolTipSeparatorItem9 As DevExpress.Utils.ToolTipSeparatorItem = New DevExpress.Utils.ToolTipSeparatorItem()
        Dim ToolTipItem9 As DevExpress.Utils.ToolTipItem = New DevExpress.Utils.ToolTipItem()
        Dim SuperToolTip10 As DevExpress.Utils.SuperToolTip = New DevExpress.Utils.SuperToolTip()
        Dim ToolTipTitleItem10 As DevExpress.Utils.ToolTipTitleItem = New DevExpress.Utils.ToolTipTitleItem()
        Dim ToolTipSeparatorItem10 As DevExpress.Utils.ToolTipSeparatorItem = New DevExpress.Utils.ToolTipSeparatorItem()
        Dim ToolTipItem10 As DevExpress.Utils.ToolTipItem = New DevExpress.Utils.ToolTipItem()
        Dim SuperToolTip11 As DevExpress.Utils.SuperToolTip = New DevExpress.Utils.SuperToolTip()
        Dim ToolTipTitleItem11 As DevExpress.Utils.ToolTipTitleItem = New DevExpress.Utils.ToolTipTitleItem()
        Dim ToolTipSeparatorItem11 As DevExpress.Utils.ToolTipSeparatorItem = New DevExpress.Utils.ToolTipSeparatorItem()
        Dim ToolTipItem11 As DevExpress.Utils.ToolTipItem = New DevExpress.Utils.ToolTipItem()
        Dim SuperToolTip12 As DevExpress.Utils.SuperToolTip = New DevExpress.Utils.SuperToolTip()
        Dim ToolTipTitleItem12 As DevExpress.Utils.ToolTipTitleItem = New DevExpress.Utils.ToolTipTitleItem()
        Dim ToolTipSeparatorItem12 As DevExpress.Utils.ToolTipSeparatorItem = New DevExpress.Utils.ToolTipSeparatorItem()
        Dim ToolTipItem12 As DevExpress.Utils.ToolTipItem = New DevExpress.Utils.ToolTipItem()
        Dim SuperToolTip13 As DevExpress.Utils.SuperToolTip = New DevExpress.Utils.SuperToolTip()
        Dim ToolTipTitleItem13 As DevExpress.Utils.ToolTipTitleItem = New DevExpress.Utils.ToolTipTitleItem()
        Dim ToolTipSeparatorItem13 As DevExpress.Utils.ToolTipSeparatorItem = New DevExpress.Utils.ToolTipSeparatorItem()
        Dim ToolTipItem13 As DevExpress.Utils.ToolTipItem = New DevExpress.Utils.ToolTipItem()
        Dim SuperToolTip14 As DevExpress.Utils.SuperToolTip = New DevExpress.Utils.SuperToolTip()
        Dim ToolTipTitleItem14 As DevExpress.Utils.ToolTipTitleItem = New DevExpress.Utils.ToolTipTitleItem()
        Dim ToolTipSeparatorItem14 As DevExpress.Utils.ToolTipSeparatorItem = New DevExpress.Utils.ToolTipSeparatorItem()
        Dim ToolTipItem14 As DevExpress.Utils.ToolTipItem = New DevExpress.Utils.ToolTipItem()
        Me.GroupControl1 = New DevExpress.XtraEditors.GroupControl()
        Me.LUE_Timokatalogos = New DevExpress.XtraEditors.LookUpEdit()
        Me.CHK_Times_Me_FPA = New DevExpress.XtraEditors.CheckEdit()
        Me.LabelControl52 = New DevExpress.XtraEditors.LabelControl()
        Me.LabelControl16 = New DevExpress.XtraEditors.LabelControl()
        Me.DefaultToolTipController1 = New DevExpress.Utils.DefaultToolTipController(Me.components)
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.LabelControl50 = New DevExpress.XtraEditors.LabelControl()
        Me.LabelControl49 = New DevExpress.XtraEditors.LabelControl()
        Me.LabelControl48 = New DevExpress.XtraEditors.LabelControl()
        Me.LabelControl51 = New DevExpress.XtraEditors.LabelControl()
        Me.LabelControl47 = New DevExpress.XtraEditors.LabelControl()
        Me.LabelControl55 = New DevExpress.XtraEditors.LabelControl()
        Me.LabelControl54 = New DevExpress.XtraEditors.LabelControl()
        Me.LabelControl53 = New DevExpress.XtraEditors.LabelControl()
        Me.LabelControl56 = New DevExpress.XtraEditors.LabelControl()
        Me.LabelControl45 = New DevExpress.XtraEditors.LabelControl()
        Me.LabelControl46 = New DevExpress.XtraEditors.LabelControl()
        Me.LabelControl15 = New DevExpress.XtraEditors.LabelControl()
        Me.LUE_Katastash = New DevExpress.XtraEditors.LookUpEdit()
        Me.LUE_Tropos_Eisprakshs = New DevExpress.XtraEditors.LookUpEdit()
        Me.LUE_Kathestws_FPA = New DevExpress.XtraEditors.LookUpEdit()
        Me.LUE_Parastatiko = New DevExpress.XtraEditors.LookUpEdit()
        Me.LUE_Ypokatasthma = New DevExpress.XtraEditors.LookUpEdit()
        Me.LUE_Pros = New DevExpress.XtraEditors.LookUpEdit()
        Me.LabelControl30 = New DevExpress.XtraEditors.LabelControl()
        Me.LUE_Apo = New DevExpress.XtraEditors.LookUpEdit()
        Me.LUE_Pwlhths = New DevExpress.XtraEditors.LookUpEdit()
        Me.LUE_Skopos_Diakinhshs = New DevExpress.XtraEditors.LookUpEdit()
        Me.LUE_Apothikh = New DevExpress.XtraEditors.LookUpEdit()
        Me.LabelControl1 = New DevExpress.XtraEditors.LabelControl()
        Me.TXT_Kwdikos = New DevExpress.XtraEditors.TextEdit()
        Me.LUE_Katasthma = New DevExpress.XtraEditors.LookUpEdit()
        Me.LUE_Oxhma = New DevExpress.XtraEditors.LookUpEdit()
        Me.LUE_Pelaths = New DevExpress.XtraEditors.LookUpEdit()
        Me.LabelControl33 = New DevExpress.XtraEditors.LabelControl()
        Me.LabelControl31 = New DevExpress.XtraEditors.LabelControl()
        Me.LabelControl44 = New DevExpress.XtraEditors.LabelControl()
        Me.LabelControl29 = New DevExpress.XtraEditors.LabelControl()
        Me.TXT_Katastash_Kwd = New DevExpress.XtraEditors.TextEdit()
        Me.TXT_Tropos_Eisprakshs_Kwd = New DevExpress.XtraEditors.TextEdit()
        Me.TXT_Kathestws_FPA_Kwd = New DevExpress.XtraEditors.TextEdit()
        Me.TXT_Parastatiko_Kwd = New DevExpress.XtraEditors.TextEdit()
        Me.TXT_Ypokatasthma_Kwd = New DevExpress.XtraEditors.TextEdit()
        Me.TXT_Timokatalogos_Kwd = New DevExpress.XtraEditors.TextEdit()
        Me.TXT_Apothikh_Kwd = New DevExpress.XtraEditors.TextEdit()
        Me.TXT_Katasthma_Kwd = New DevExpress.XtraEditors.TextEdit()
        Me.TXT_Oxhma_Kwd = New DevExpress.XtraEditors.TextEdit()
        Me.TXT_Pros_Kwd = New DevExpress.XtraEditors.TextEdit()
        Me.TXT_Apo_Kwd = New DevExpress.XtraEditors.TextEdit()
        Me.TXT_Pwlhths_Kwd = New DevExpress.XtraEditors.TextEdit()
        Me.TXT_Skopos_Diakinhshs_Kwd = New DevExpress.XtraEditors.TextEdit()
        Me.TXT_Pelaths_Kwd = New DevExpress.XtraEditors.TextEdit()
        Me.LabelControl27 = New DevExpress.XtraEditors.LabelControl()
        Me.LabelControl26 = New DevExpress.XtraEditors.LabelControl()
        Me.LabelControl25 = New DevExpress.XtraEditors.LabelControl()
        Me.LabelControl24 = New DevExpress.XtraEditors.LabelControl()
        Me.LabelControl4 = New DevExpress.XtraEditors.LabelControl()
        Me.LabelControl8 = New DevExpress.XtraEditors.LabelControl()
        Me.LabelControl20 = New DevExpress.XtraEditors.LabelControl()
        Me.LabelControl3 = New DevExpress.XtraEditors.LabelControl()
        Me.LabelControl2 = New DevExpress.XtraEditors.LabelControl()
        Me.Memo_Shmeiwseis = New DevExpress.XtraEditors.MemoEdit()
        Me.LabelControl9 = New DevExpress.XtraEditors.LabelControl()
        Me.Group_OK_Cancel = New DevExpress.XtraEditors.GroupControl()
        Me.BTN_Cancel = New DevExpress.XtraEditors.SimpleButton()
        Me.BTN_OK = New DevExpress.XtraEditors.SimpleButton()
        Me.LabelControl10 = New DevExpress.XtraEditors.LabelControl()
        Me.LabelControl11 = New DevExpress.XtraEditors.LabelControl()
        Me.LabelControl12 = New DevExpress.XtraEditors.LabelControl()
        Me.LabelControl22 = New DevExpress.XtraEditors.LabelControl()
        Me.LabelControl21 = New DevExpress.XtraEditors.LabelControl()
        Me.LabelControl19 = New DevExpress.XtraEditors.LabelControl()
        Me.LabelControl6 = New DevExpress.XtraEditors.LabelControl()
        Me.TXT_Eidos_Perigrafh = New DevExpress.XtraEditors.TextEdit()
        Me.TXT_Eidos_Serial_Number = New DevExpress.XtraEditors.TextEdit()
        Me.LabelControl13 = New DevExpress.XtraEditors.LabelControl()
        Me.TXT_Search = New DevExpress.XtraEditors.TextEdit()
        Me.GroupControl3 = New DevExpress.XtraEditors.GroupControl()
        Me.CHK_Eidos_Apothikh = New DevExpress.XtraEditors.CheckEdit()
        Me.BTN_On_Row_Edit = New DevExpress.XtraEditors.SimpleButton()
        Me.BTN_Arxikopoihsh = New DevExpress.XtraEditors.SimpleButton()
        Me.BTN_Anazhthsh = New DevExpress.XtraEditors.SimpleButton()
        Me.BTN_Add_To_List = New DevExpress.XtraEditors.SimpleButton()
        Me.CHK_Ekp1_Euro_Percent = New DevExpress.XtraEditors.CheckButton()
        Me.SPIN_Ekp1_Poso = New DevExpress.XtraEditors.SpinEdit()
        Me.CHK_Anhlikos = New DevExpress.XtraEditors.CheckButton()
        Me.CHK_Enhlhkas = New DevExpress.XtraEditors.CheckButton()
        Me.SPIN_Apot = New DevExpress.XtraEditors.SpinEdit()
        Me.SPIN_Ekp2_Pososto = New DevExpress.XtraEditors.SpinEdit()
        Me.SPIN_Epipleon_Aksia = New DevExpress.XtraEditors.SpinEdit()
        Me.SPIN_Ekp2_Poso = New DevExpress.XtraEditors.SpinEdit()
        Me.LAB_Eidos_Energo_Gia_Pwlhseis = New DevExpress.XtraEditors.LabelControl()
        Me.TXT_Eidos_Kwd_Ergostasiou = New DevExpress.XtraEditors.TextEdit()
        Me.LabelControl43 = New DevExpress.XtraEditors.LabelControl()
        Me.LAB_Eidos_Energo_SN = New DevExpress.XtraEditors.LabelControl()
        Me.LAB_Eidos_Diathesimh_Posothta = New DevExpress.XtraEditors.LabelControl()
        Me.SPIN_Ekp1_Pososto = New DevExpress.XtraEditors.SpinEdit()
        Me.SPIN_Meriko_Synolo = New DevExpress.XtraEditors.SpinEdit()
        Me.SPIN_Meriko_Synolo_FPA = New DevExpress.XtraEditors.SpinEdit()
        Me.SPIN_Meriko_Synolo_Kathara = New DevExpress.XtraEditors.SpinEdit()
        Me.SPIN_Eidos_Diathesimh_Posothta = New DevExpress.XtraEditors.SpinEdit()
        Me.SPIN_Eidos_Posothta = New DevExpress.XtraEditors.SpinEdit()
        Me.LUE_Eidos_Apothikh = New DevExpress.XtraEditors.LookUpEdit()
        Me.Spin_Eidos_Synolo = New DevExpress.XtraEditors.SpinEdit()
        Me.Spin_Eidos_Timh_Apoth_A = New DevExpress.XtraEditors.SpinEdit()
        Me.Spin_Eidos_Timh_Apoth = New DevExpress.XtraEditors.SpinEdit()
        Me.SPIN_Eidos_Timh = New DevExpress.XtraEditors.SpinEdit()
        Me.SPIN_Eidos_FPA_A = New DevExpress.XtraEditors.SpinEdit()
        Me.SPIN_Eidos_FPA = New DevExpress.XtraEditors.SpinEdit()
        Me.LabelControl35 = New DevExpress.XtraEditors.LabelControl()
        Me.LabelControl34 = New DevExpress.XtraEditors.LabelControl()
        Me.LabelControl28 = New DevExpress.XtraEditors.LabelControl()
        Me.LabelControl14 = New DevExpress.XtraEditors.LabelControl()
        Me.LabelControl68 = New DevExpress.XtraEditors.LabelControl()
        Me.LabelControl7 = New DevExpress.XtraEditors.LabelControl()
        Me.LAB_Eidos_Kwdikos_FPA_A = New DevExpress.XtraEditors.LabelControl()
        Me.LabelControl36 = New DevExpress.XtraEditors.LabelControl()
        Me.LabelControl37 = New DevExpress.XtraEditors.LabelControl()
        Me.LabelControl23 = New DevExpress.XtraEditors.LabelControl()
        Me.LabelControl42 = New DevExpress.XtraEditors.LabelControl()
        Me.LabelControl38 = New DevExpress.XtraEditors.LabelControl()
        Me.LabelControl39 = New DevExpress.XtraEditors.LabelControl()
        Me.TXT_Eidos_Serial_Number_MK = New DevExpress.XtraEditors.TextEdit()
        Me.TXT_Eidos_Barcode_EOPYY = New DevExpress.XtraEditors.TextEdit()
        Me.LabelControl40 = New DevExpress.XtraEditors.LabelControl()
        Me.LabelControl32 = New DevExpress.XtraEditors.LabelControl()
        Me.LabelControl41 = New DevExpress.XtraEditors.LabelControl()
        Me.LabelControl5 = New DevExpress.XtraEditors.LabelControl()
        Me.LabelControl69 = New DevExpress.XtraEditors.LabelControl()
        Me.TXT_Eidos_Apothikh_Kwd = New DevExpress.XtraEditors.TextEdit()
        Me.TXT_Eidos_MK = New DevExpress.XtraEditors.TextEdit()
        Me.TXT_Eidos_Kwdikos = New DevExpress.XtraEditors.TextEdit()
        Me.TXT_Eidos_Barcode = New DevExpress.XtraEditors.TextEdit()
        Me.TXT_Info_Epidot_FPA_Disabled = New DevExpress.XtraEditors.TextEdit()
        Me.TXT_Info_Epidot = New DevExpress.XtraEditors.TextEdit()
        Me.TXT_Eidos_Kwdikos_FPA_A = New DevExpress.XtraEditors.TextEdit()
        Me.TXT_Eidos_Kwdikos_FPA = New DevExpress.XtraEditors.TextEdit()
        Me.TXT_Eidos_Ypoomada_Kwd = New DevExpress.XtraEditors.TextEdit()
        Me.TXT_On_Row_Edit = New DevExpress.XtraEditors.TextEdit()
        Me.TXT_Eidos_Ypoomada = New DevExpress.XtraEditors.TextEdit()
        Me.TXT_Eidos_Perigrafh_2 = New DevExpress.XtraEditors.TextEdit()
        Me.Grid_List = New DevExpress.XtraGrid.GridControl()
        Me.GV_List = New DevExpress.XtraGrid.Views.BandedGrid.BandedGridView()
        Me.SplashScreenManager1 = New DevExpress.XtraSplashScreen.SplashScreenManager(Me, GetType(Global.SelteVel_ERP_Manager.WaitForm_Common), True, True)
        Me.GroupControl2 = New DevExpress.XtraEditors.GroupControl()
        Me.BTN_Recall_Record = New DevExpress.XtraEditors.SimpleButton()
        Me.BTN_Remove_Record = New DevExpress.XtraEditors.SimpleButton()
        Me.BTN_Edit_Record = New DevExpress.XtraEditors.SimpleButton()
        Me.BTN_Layout_Restore = New DevExpress.XtraEditors.SimpleButton()
        Me.Chk_Show_Deleted = New DevExpress.XtraEditors.CheckButton()
        Me.Memo_Parathrhseis = New DevExpress.XtraEditors.MemoEdit()
        Me.SPIN_Teliko_Synolo_Kathara = New DevExpress.XtraEditors.SpinEdit()
        Me.SPIN_Teliko_Synolo_FPA = New DevExpress.XtraEditors.SpinEdit()
        Me.SPIN_Teliko_Synolo = New DevExpress.XtraEditors.SpinEdit()
        Me.SPIN_Ekptwsh_Synoloy_Pososto = New DevExpress.XtraEditors.SpinEdit()
        Me.SPIN_Ekptwsh_Synoloy_Poso = New DevExpress.XtraEditors.SpinEdit()
        Me.GroupControl4 = New DevExpress.XtraEditors.GroupControl()
        Me.CheckButton1 = New DevExpress.XtraEditors.CheckButton()
        Me.SPIN_Teliko_Synolo_Kathara_A = New DevExpress.XtraEditors.SpinEdit()
        Me.SPIN_Teliko_Synolo_FPA_A = New DevExpress.XtraEditors.SpinEdit()
        Me.SPIN_Teliko_Synolo_A = New DevExpress.XtraEditors.SpinEdit()
        Me.LabelControl61 = New DevExpress.XtraEditors.LabelControl()
        Me.LabelControl62 = New DevExpress.XtraEditors.LabelControl()
        Me.LabelControl67 = New DevExpress.XtraEditors.LabelControl()
        Me.LabelControl66 = New DevExpress.XtraEditors.LabelControl()
        Me.LabelControl57 = New DevExpress.XtraEditors.LabelControl()
        Me.LabelControl65 = New DevExpress.XtraEditors.LabelControl()
        Me.LabelControl58 = New DevExpress.XtraEditors.LabelControl()
        Me.LabelControl59 = New DevExpress.XtraEditors.LabelControl()
        Me.LabelControl60 = New DevExpress.XtraEditors.LabelControl()
        Me.LabelControl18 = New DevExpress.XtraEditors.LabelControl()
        Me.LabelControl64 = New DevExpress.XtraEditors.LabelControl()
        Me.LabelControl63 = New DevExpress.XtraEditors.LabelControl()
        Me.LabelControl17 = New DevExpress.XtraEditors.LabelControl()
        CType(Me.GroupControl1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupControl1.SuspendLayout()
        CType(Me.LUE_Timokatalogos.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.CHK_Times_Me_FPA.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LUE_Katastash.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LUE_Tropos_Eisprakshs.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LUE_Kathestws_FPA.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LUE_Parastatiko.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LUE_Ypokatasthma.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LUE_Pros.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LUE_Apo.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LUE_Pwlhths.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LUE_Skopos_Diakinhshs.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LUE_Apothikh.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TXT_Kwdikos.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LUE_Katasthma.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LUE_Oxhma.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LUE_Pelaths.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TXT_Katastash_Kwd.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TXT_Tropos_Eisprakshs_Kwd.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TXT_Kathestws_FPA_Kwd.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TXT_Parastatiko_Kwd.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TXT_Ypokatasthma_Kwd.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TXT_Timokatalogos_Kwd.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TXT_Apothikh_Kwd.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TXT_Katasthma_Kwd.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TXT_Oxhma_Kwd.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TXT_Pros_Kwd.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TXT_Apo_Kwd.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TXT_Pwlhths_Kwd.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TXT_Skopos_Diakinhshs_Kwd.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TXT_Pelaths_Kwd.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Memo_Shmeiwseis.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Group_OK_Cancel, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Group_OK_Cancel.SuspendLayout()
        CType(Me.TXT_Eidos_Perigrafh.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TXT_Eidos_Serial_Number.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TXT_Search.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GroupControl3, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupControl3.SuspendLayout()
        CType(Me.CHK_Eidos_Apothikh.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.SPIN_Ekp1_Poso.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.SPIN_Apot.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.SPIN_Ekp2_Pososto.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.SPIN_Epipleon_Aksia.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.SPIN_Ekp2_Poso.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TXT_Eidos_Kwd_Ergostasiou.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.SPIN_Ekp1_Pososto.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.SPIN_Meriko_Synolo.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.SPIN_Meriko_Synolo_FPA.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.SPIN_Meriko_Synolo_Kathara.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.SPIN_Eidos_Diathesimh_Posothta.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.SPIN_Eidos_Posothta.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LUE_Eidos_Apothikh.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Spin_Eidos_Synolo.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Spin_Eidos_Timh_Apoth_A.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Spin_Eidos_Timh_Apoth.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.SPIN_Eidos_Timh.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.SPIN_Eidos_FPA_A.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.SPIN_Eidos_FPA.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TXT_Eidos_Serial_Number_MK.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TXT_Eidos_Barcode_EOPYY.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TXT_Eidos_Apothikh_Kwd.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TXT_Eidos_MK.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TXT_Eidos_Kwdikos.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TXT_Eidos_Barcode.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TXT_Info_Epidot_FPA_Disabled.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TXT_Info_Epidot.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TXT_Eidos_Kwdikos_FPA_A.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TXT_Eidos_Kwdikos_FPA.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TXT_Eidos_Ypoomada_Kwd.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TXT_On_Row_Edit.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TXT_Eidos_Ypoomada.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TXT_Eidos_Perigrafh_2.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Grid_List, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GV_List, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GroupControl2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupControl2.SuspendLayout()
        CType(Me.Memo_Parathrhseis.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.SPIN_Teliko_Synolo_Kathara.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.SPIN_Teliko_Synolo_FPA.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.SPIN_Teliko_Synolo.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.SPIN_Ekptwsh_Synoloy_Pososto.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.SPIN_Ekptwsh_Synoloy_Poso.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GroupControl4, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupControl4.SuspendLayout()
        CType(Me.SPIN_Teliko_Synolo_Kathara_A.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.SPIN_Teliko_Synolo_FPA_A.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.SPIN_Teliko_Synolo_A.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'GroupControl1
        '
        Me.GroupControl1.AppearanceCaption.BorderColor = DevExpress.LookAndFeel.DXSkinColors.FillColors.Primary
        Me.GroupControl1.AppearanceCaption.Options.UseBorderColor = True
        Me.GroupControl1.Controls.Add(Me.LUE_Timokatalogos)
        Me.GroupControl1.Controls.Add(Me.CHK_Times_Me_FPA)
        Me.GroupControl1.Controls.Add(Me.LabelControl52)
        Me.GroupControl1.Controls.Add(Me.LabelControl16)
        Me.GroupControl1.Controls.Add(Me.LabelControl50)
        Me.GroupControl1.Controls.Add(Me.LabelControl49)
        Me.GroupControl1.Controls.Add(Me.LabelControl48)
        Me.GroupControl1.Controls.Add(Me.LabelControl51)
        Me.GroupControl1.Controls.Add(Me.LabelControl47)
        Me.GroupControl1.Controls.Add(Me.LabelControl55)
        Me.GroupControl1.Controls.Add(Me.LabelControl54)
        Me.GroupControl1.Controls.Add(Me.LabelControl53)
        Me.GroupControl1.Controls.Add(Me.LabelControl56)
        Me.GroupControl1.Controls.Add(Me.LabelControl45)
        Me.GroupControl1.Controls.Add(Me.LabelControl46)
        Me.GroupControl1.Controls.Add(Me.LabelControl15)
        Me.GroupControl1.Controls.Add(Me.LUE_Katastash)
        Me.GroupControl1.Controls.Add(Me.LUE_Tropos_Eisprakshs)
        Me.GroupControl1.Controls.Add(Me.LUE_Kathestws_FPA)
        Me.GroupControl1.Controls.Add(Me.LUE_Parastatiko)
        Me.GroupControl1.Controls.Add(Me.LUE_Ypokatasthma)
        Me.GroupControl1.Controls.Add(Me.LUE_Pros)
        Me.GroupControl1.Controls.Add(Me.LabelControl30)
        Me.GroupControl1.Controls.Add(Me.LUE_Apo)
        Me.GroupControl1.Controls.Add(Me.LUE_Pwlhths)
        Me.GroupControl1.Controls.Add(Me.LUE_Skopos_Diakinhshs)
        Me.GroupControl1.Controls.Add(Me.LUE_Apothikh)
        Me.GroupControl1.Controls.Add(Me.LabelControl1)
        Me.GroupControl1.Controls.Add(Me.TXT_Kwdikos)
        Me.GroupControl1.Controls.Add(Me.LUE_Katasthma)
        Me.GroupControl1.Controls.Add(Me.LUE_Oxhma)
        Me.GroupControl1.Controls.Add(Me.LUE_Pelaths)
        Me.GroupControl1.Controls.Add(Me.LabelControl33)
        Me.GroupControl1.Controls.Add(Me.LabelControl31)
        Me.GroupControl1.Controls.Add(Me.LabelControl44)
        Me.GroupControl1.Controls.Add(Me.LabelControl29)
        Me.GroupControl1.Controls.Add(Me.TXT_Katastash_Kwd)
        Me.GroupControl1.Controls.Add(Me.TXT_Tropos_Eisprakshs_Kwd)
        Me.GroupControl1.Controls.Add(Me.TXT_Kathestws_FPA_Kwd)
        Me.GroupControl1.Controls.Add(Me.TXT_Parastatiko_Kwd)
        Me.GroupControl1.Controls.Add(Me.TXT_Ypokatasthma_Kwd)
        Me.GroupControl1.Controls.Add(Me.TXT_Timokatalogos_Kwd)
        Me.GroupControl1.Controls.Add(Me.TXT_Apothikh_Kwd)
        Me.GroupControl1.Controls.Add(Me.TXT_Katasthma_Kwd)
        Me.GroupControl1.Controls.Add(Me.TXT_Oxhma_Kwd)
        Me.GroupControl1.Controls.Add(Me.TXT_Pros_Kwd)
        Me.GroupControl1.Controls.Add(Me.TXT_Apo_Kwd)
        Me.GroupControl1.Controls.Add(Me.TXT_Pwlhths_Kwd)
        Me.GroupControl1.Controls.Add(Me.TXT_Skopos_Diakinhshs_Kwd)
        Me.GroupControl1.Controls.Add(Me.TXT_Pelaths_Kwd)
        Me.GroupControl1.Controls.Add(Me.LabelControl27)
        Me.GroupControl1.Controls.Add(Me.LabelControl26)
        Me.GroupControl1.Controls.Add(Me.LabelControl25)
        Me.GroupControl1.Controls.Add(Me.LabelControl24)
        Me.GroupControl1.Controls.Add(Me.LabelControl4)
        Me.GroupControl1.Controls.Add(Me.LabelControl8)
        Me.GroupControl1.Controls.Add(Me.LabelControl20)
        Me.GroupControl1.Controls.Add(Me.LabelControl3)
        Me.GroupControl1.Controls.Add(Me.LabelControl2)
        Me.GroupControl1.Location = New System.Drawing.Point(6, 6)
        Me.GroupControl1.Name = "GroupControl1"
        Me.GroupControl1.Size = New System.Drawing.Size(1804, 159)
        Me.GroupControl1.TabIndex = 1
        Me.GroupControl1.Text = "Στοιχεία Παραγγελίας"
        Me.GroupControl1.ToolTipController = Me.DefaultToolTipController1.DefaultController
        '
        'LUE_Timokatalogos
        '
        Me.LUE_Timokatalogos.Location = New System.Drawing.Point(1358, 133)
        Me.LUE_Timokatalogos.Name = "LUE_Timokatalogos"
        Me.LUE_Timokatalogos.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Delete)})
        Me.LUE_Timokatalogos.Properties.NullText = "[Δεν έχετε επιλέξει Τιμοκατάλογο...]"
        Me.LUE_Timokatalogos.Size = New System.Drawing.Size(332, 20)
        Me.LUE_Timokatalogos.TabIndex = 14
        '
        'CHK_Times_Me_FPA
        '
        Me.CHK_Times_Me_FPA.Location = New System.Drawing.Point(1696, 133)
        Me.CHK_Times_Me_FPA.Name = "CHK_Times_Me_FPA"
        Me.CHK_Times_Me_FPA.Properties.Caption = "ΦΠΑ"
        Me.CHK_Times_Me_FPA.Size = New System.Drawing.Size(46, 20)
        Me.CHK_Times_Me_FPA.TabIndex = 15
        '
        'LabelControl52
        '
        Me.LabelControl52.ImageOptions.Image = CType(resources.GetObject("LabelControl52.ImageOptions.Image"), System.Drawing.Image)
        Me.LabelControl52.Location = New System.Drawing.Point(552, 135)
        Me.LabelControl52.Name = "LabelControl52"
        Me.LabelControl52.Size = New System.Drawing.Size(16, 16)
        ToolTipTitleItem1.ImageOptions.Image = CType(resources.GetObject("resource.Image"), System.Drawing.Image)
        ToolTipTitleItem1.Text = "Info"
        ToolTipItem1.Text = resources.GetString("ToolTipItem1.Text")
        SuperToolTip1.Items.Add(ToolTipTitleItem1)
        SuperToolTip1.Items.Add(ToolTipSeparatorItem1)
        SuperToolTip1.Items.Add(ToolTipItem1)
        SuperToolTip1.MaxWidth = 500
        Me.LabelControl52.SuperTip = SuperToolTip1
        Me.LabelControl52.TabIndex = 999
        '
        'LabelControl16
        '
        Me.LabelControl16.ImageOptions.Image = CType(resources.GetObject("LabelControl16.ImageOptions.Image"), System.Drawing.Image)
        Me.LabelControl16.Location = New System.Drawing.Point(552, 109)
        Me.LabelControl16.Name = "LabelControl16"
        Me.LabelControl16.Size = New System.Drawing.Size(16, 16)
        ToolTipTitleItem2.ImageOptions.Image = CType(resources.GetObject("resource.Image1"), System.Drawing.Image)
        ToolTipTitleItem2.Text = "Info"
        ToolTipItem2.Text = resources.GetString("ToolTipItem2.Text")
        SuperToolTip2.Items.Add(ToolTipTitleItem2)
        SuperToolTip2.Items.Add(ToolTipSeparatorItem2)
        SuperToolTip2.Items.Add(ToolTipItem2)
        SuperToolTip2.MaxWidth = 500
        Me.LabelControl16.SuperTip = SuperToolTip2
        Me.LabelControl16.TabIndex = 999
        Me.LabelControl16.ToolTipController = Me.DefaultToolTipController1.DefaultController
        '
        'DefaultToolTipController1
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
        'Label1
        '
        Me.DefaultToolTipController1.SetAllowHtmlText(Me.Label1, DevExpress.Utils.DefaultBoolean.[Default])
        Me.Label1.BackColor = System.Drawing.Color.LightSteelBlue
        Me.Label1.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Label1.Location = New System.Drawing.Point(1620, 29)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(5, 162)
        Me.Label1.TabIndex = 1001
        '
        'Label2
        '
        Me.DefaultToolTipController1.SetAllowHtmlText(Me.Label2, DevExpress.Utils.DefaultBoolean.[Default])
        Me.Label2.BackColor = System.Drawing.Color.LightSteelBlue
        Me.Label2.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Label2.Location = New System.Drawing.Point(1099, 29)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(5, 162)
        Me.Label2.TabIndex = 1002
        '
        'Label3
        '
        Me.DefaultToolTipController1.SetAllowHtmlText(Me.Label3, DevExpress.Utils.DefaultBoolean.[Default])
        Me.Label3.BackColor = System.Drawing.Color.LightSteelBlue
        Me.Label3.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Label3.Location = New System.Drawing.Point(838, 29)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(5, 162)
        Me.Label3.TabIndex = 1003
        '
        'Label4
        '
        Me.DefaultToolTipController1.SetAllowHtmlText(Me.Label4, DevExpress.Utils.DefaultBoolean.[Default])
        Me.Label4.BackColor = System.Drawing.Color.LightSteelBlue
        Me.Label4.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Label4.Location = New System.Drawing.Point(1598, 26)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(5, 107)
        Me.Label4.TabIndex = 1001
        '
        'Label5
        '
        Me.DefaultToolTipController1.SetAllowHtmlText(Me.Label5, DevExpress.Utils.DefaultBoolean.[Default])
        Me.Label5.BackColor = System.Drawing.Color.LightSteelBlue
        Me.Label5.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Label5.Location = New System.Drawing.Point(1377, 26)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(5, 107)
        Me.Label5.TabIndex = 1001
        '
        'Label6
        '
        Me.DefaultToolTipController1.SetAllowHtmlText(Me.Label6, DevExpress.Utils.DefaultBoolean.[Default])
        Me.Label6.BackColor = System.Drawing.Color.LightSteelBlue
        Me.Label6.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Label6.Location = New System.Drawing.Point(1207, 26)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(5, 107)
        Me.Label6.TabIndex = 1001
        '
        'Label7
        '
        Me.DefaultToolTipController1.SetAllowHtmlText(Me.Label7, DevExpress.Utils.DefaultBoolean.[Default])
        Me.Label7.BackColor = System.Drawing.Color.LightSteelBlue
        Me.Label7.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Label7.Location = New System.Drawing.Point(5, 55)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(824, 5)
        Me.Label7.TabIndex = 1003
        '
        'LabelControl50
        '
        Me.LabelControl50.ImageOptions.Image = CType(resources.GetObject("LabelControl50.ImageOptions.Image"), System.Drawing.Image)
        Me.LabelControl50.Location = New System.Drawing.Point(1746, 83)
        Me.LabelControl50.Name = "LabelControl50"
        Me.LabelControl50.Size = New System.Drawing.Size(16, 16)
        ToolTipTitleItem3.ImageOptions.Image = CType(resources.GetObject("resource.Image2"), System.Drawing.Image)
        ToolTipTitleItem3.Text = "Info"
        ToolTipItem3.Text = resources.GetString("ToolTipItem3.Text")
        SuperToolTip3.Items.Add(ToolTipTitleItem3)
        SuperToolTip3.Items.Add(ToolTipSeparatorItem3)
        SuperToolTip3.Items.Add(ToolTipItem3)
        SuperToolTip3.MaxWidth = 500
        Me.LabelControl50.SuperTip = SuperToolTip3
        Me.LabelControl50.TabIndex = 999
        '
        'LabelControl49
        '
        Me.LabelControl49.ImageOptions.Image = CType(resources.GetObject("LabelControl49.ImageOptions.Image"), System.Drawing.Image)
        Me.LabelControl49.Location = New System.Drawing.Point(1746, 57)
        Me.LabelControl49.Name = "LabelControl49"
        Me.LabelControl49.Size = New System.Drawing.Size(16, 16)
        ToolTipTitleItem4.ImageOptions.Image = CType(resources.GetObject("resource.Image3"), System.Drawing.Image)
        ToolTipTitleItem4.Text = "Info"
        ToolTipItem4.Text = resources.GetString("ToolTipItem4.Text")
        SuperToolTip4.Items.Add(ToolTipTitleItem4)
        SuperToolTip4.Items.Add(ToolTipSeparatorItem4)
        SuperToolTip4.Items.Add(ToolTipItem4)
        SuperToolTip4.MaxWidth = 500
        Me.LabelControl49.SuperTip = SuperToolTip4
        Me.LabelControl49.TabIndex = 999
        '
        'LabelControl48
        '
        Me.LabelControl48.ImageOptions.Image = CType(resources.GetObject("LabelControl48.ImageOptions.Image"), System.Drawing.Image)
        Me.LabelControl48.Location = New System.Drawing.Point(1746, 31)
        Me.LabelControl48.Name = "LabelControl48"
        Me.LabelControl48.Size = New System.Drawing.Size(16, 16)
        ToolTipTitleItem5.ImageOptions.Image = CType(resources.GetObject("resource.Image4"), System.Drawing.Image)
        ToolTipTitleItem5.Text = "Info"
        ToolTipItem5.Text = resources.GetString("ToolTipItem5.Text")
        SuperToolTip5.Items.Add(ToolTipTitleItem5)
        SuperToolTip5.Items.Add(ToolTipSeparatorItem5)
        SuperToolTip5.Items.Add(ToolTipItem5)
        SuperToolTip5.MaxWidth = 500
        Me.LabelControl48.SuperTip = SuperToolTip5
        Me.LabelControl48.TabIndex = 999
        '
        'LabelControl51
        '
        Me.LabelControl51.ImageOptions.Image = CType(resources.GetObject("LabelControl51.ImageOptions.Image"), System.Drawing.Image)
        Me.LabelControl51.Location = New System.Drawing.Point(1746, 135)
        Me.LabelControl51.Name = "LabelControl51"
        Me.LabelControl51.Size = New System.Drawing.Size(16, 16)
        ToolTipTitleItem6.ImageOptions.Image = CType(resources.GetObject("resource.Image5"), System.Drawing.Image)
        ToolTipTitleItem6.Text = "Info"
        ToolTipItem6.Text = resources.GetString("ToolTipItem6.Text")
        SuperToolTip6.Items.Add(ToolTipTitleItem6)
        SuperToolTip6.Items.Add(ToolTipSeparatorItem6)
        SuperToolTip6.Items.Add(ToolTipItem6)
        SuperToolTip6.MaxWidth = 500
        Me.LabelControl51.SuperTip = SuperToolTip6
        Me.LabelControl51.TabIndex = 999
        '
        'LabelControl47
        '
        Me.LabelControl47.ImageOptions.Image = CType(resources.GetObject("LabelControl47.ImageOptions.Image"), System.Drawing.Image)
        Me.LabelControl47.Location = New System.Drawing.Point(1746, 109)
        Me.LabelControl47.Name = "LabelControl47"
        Me.LabelControl47.Size = New System.Drawing.Size(16, 16)
        ToolTipTitleItem7.ImageOptions.Image = CType(resources.GetObject("resource.Image6"), System.Drawing.Image)
        ToolTipTitleItem7.Text = "Info"
        ToolTipItem7.Text = resources.GetString("ToolTipItem7.Text")
        SuperToolTip7.Items.Add(ToolTipTitleItem7)
        SuperToolTip7.Items.Add(ToolTipSeparatorItem7)
        SuperToolTip7.Items.Add(ToolTipItem7)
        SuperToolTip7.MaxWidth = 500
        Me.LabelControl47.SuperTip = SuperToolTip7
        Me.LabelControl47.TabIndex = 999
        '
        'LabelControl55
        '
        Me.LabelControl55.ImageOptions.Image = CType(resources.GetObject("LabelControl55.ImageOptions.Image"), System.Drawing.Image)
        Me.LabelControl55.Location = New System.Drawing.Point(1147, 31)
        Me.LabelControl55.Name = "LabelControl55"
        Me.LabelControl55.Size = New System.Drawing.Size(16, 16)
        ToolTipTitleItem8.ImageOptions.Image = CType(resources.GetObject("resource.Image7"), System.Drawing.Image)
        ToolTipTitleItem8.Text = "Info"
        ToolTipItem8.Text = resources.GetString("ToolTipItem8.Text")
        SuperToolTip8.Items.Add(ToolTipTitleItem8)
        SuperToolTip8.Items.Add(ToolTipSeparatorItem8)
        SuperToolTip8.Items.Add(ToolTipItem8)
        SuperToolTip8.MaxWidth = 500
        Me.LabelControl55.SuperTip = SuperToolTip8
        Me.LabelControl55.TabIndex = 999
        '
        'LabelControl54
        '
        Me.LabelControl54.ImageOptions.Image = CType(resources.GetObject("LabelControl54.ImageOptions.Image"), System.Drawing.Image)
        Me.LabelControl54.Location = New System.Drawing.Point(1147, 57)
        Me.LabelControl54.Name = "LabelControl54"
        Me.LabelControl54.Size = New System.Drawing.Size(16, 16)
        ToolTipTitleItem9.ImageOptions.Image = CType(resources.GetObject("resource.Image8"), System.Drawing.Image)
        ToolTipTitleItem9.Text = "Info"
        ToolTipItem9.Text = resources.GetString("ToolTipItem9.Text")
        SuperToolTip9.Items.Add(ToolTipTitleItem9)
        SuperToolTip9.Items.Add(ToolTipSeparatorItem9)
        SuperToolTip9.Items.Add(ToolTipItem9)
        SuperToolTip9.MaxWidth = 500
        Me.LabelControl54.SuperTip = SuperToolTip9
        Me.LabelControl54.TabIndex = 999
        '
        'LabelControl53
        '
        Me.LabelControl53.ImageOptions.Image = CType(resources.GetObject("LabelControl53.ImageOptions.Image"), System.Drawing.Image)
        Me.LabelControl53.Location = New System.Drawing.Point(1147, 83)
        Me.LabelControl53.Name = "LabelControl53"
        Me.LabelControl53.Size = New System.Drawing.Size(16, 16)
        ToolTipTitleItem10.ImageOptions.Image = CType(resources.GetObject("resource.Image9"), System.Drawing.Image)
        ToolTipTitleItem10.Text = "Info"
        ToolTipItem10.Text = resources.GetString("ToolTipItem10.Text")
        SuperToolTip10.Items.Add(ToolTipTitleItem10)
        SuperToolTip10.Items.Add(ToolTipSeparatorItem10)
        SuperToolTip10.Items.Add(ToolTipItem10)
        SuperToolTip10.MaxWidth = 500
        Me.LabelControl53.SuperTip = SuperToolTip10
        Me.LabelControl53.TabIndex = 999
        '
        'LabelControl56
        '
        Me.LabelControl56.ImageOptions.Image = CType(resources.GetObject("LabelControl56.ImageOptions.Image"), System.Drawing.Image)
        Me.LabelControl56.Location = New System.Drawing.Point(1147, 135)
        Me.LabelControl56.Name = "LabelControl56"
        Me.LabelControl56.Size = New System.Drawing.Size(16, 16)
        ToolTipTitleItem11.ImageOptions.Image = CType(resources.GetObject("resource.Image10"), System.Drawing.Image)
        ToolTipTitleItem11.Text = "Info"
        ToolTipItem11.Text = "<color=Red>Όχημα Αποστολής.</color>" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "<color=Teal>" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "- Επιλογή Οχήματος." &
    Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "</color>" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10)
        SuperToolTip11.Items.Add(ToolTipTitleItem11)
        SuperToolTip11.Items.Add(ToolTipSeparatorItem11)
        SuperToolTip11.Items.Add(ToolTipItem11)
        SuperToolTip11.MaxWidth = 500
        Me.LabelControl56.SuperTip = SuperToolTip11
        Me.LabelControl56.TabIndex = 999
        '
        'LabelControl45
        '
        Me.LabelControl45.ImageOptions.Image = CType(resources.GetObject("LabelControl45.ImageOptions.Image"), System.Drawing.Image)
        Me.LabelControl45.Location = New System.Drawing.Point(1147, 109)
        Me.LabelControl45.Name = "LabelControl45"
        Me.LabelControl45.Size = New System.Drawing.Size(16, 16)
        ToolTipTitleItem12.ImageOptions.Image = CType(resources.GetObject("resource.Image11"), System.Drawing.Image)
        ToolTipTitleItem12.Text = "Info"
        ToolTipItem12.Text = resources.GetString("ToolTipItem12.Text")
        SuperToolTip12.Items.Add(ToolTipTitleItem12)
        SuperToolTip12.Items.Add(ToolTipSeparatorItem12)
        SuperToolTip12.Items.Add(ToolTipItem12)
        SuperToolTip12.MaxWidth = 500
        Me.LabelControl45.SuperTip = SuperToolTip12
        Me.LabelControl45.TabIndex = 999
        '
        'LabelControl46
        '
        Me.LabelControl46.ImageOptions.Image = CType(resources.GetObject("LabelControl46.ImageOptions.Image"), System.Drawing.Image)
        Me.LabelControl46.Location = New System.Drawing.Point(552, 83)
        Me.LabelControl46.Name = "LabelControl46"
        Me.LabelControl46.Size = New System.Drawing.Size(16, 16)
        ToolTipTitleItem13.ImageOptions.Image = CType(resources.GetObject("resource.Image12"), System.Drawing.Image)
        ToolTipTitleItem13.Text = "Info"
        ToolTipItem13.Text = resources.GetString("ToolTipItem13.Text")
        SuperToolTip13.Items.Add(ToolTipTitleItem13)
        SuperToolTip13.Items.Add(ToolTipSeparatorItem13)
        SuperToolTip13.Items.Add(ToolTipItem13)
        SuperToolTip13.MaxWidth = 500
        Me.LabelControl46.SuperTip = SuperToolTip13
        Me.LabelControl46.TabIndex = 999
        '
        'LabelControl15
        '
        Me.LabelControl15.ImageOptions.Image = CType(resources.GetObject("LabelControl15.ImageOptions.Image"), System.Drawing.Image)
        Me.LabelControl15.Location = New System.Drawing.Point(552, 57)
        Me.LabelControl15.Name = "LabelControl15"
        Me.LabelControl15.Size = New System.Drawing.Size(16, 16)
        ToolTipTitleItem14.ImageOptions.Image = CType(resources.GetObject("resource.Image13"), System.Drawing.Image)
        ToolTipTitleItem14.Text = "Info"
        ToolTipItem14.Text = resources.GetString("ToolTipItem14.Text")
        SuperToolTip14.Items.Add(ToolTipTitleItem14)
        SuperToolTip14.Items.Add(ToolTipSeparatorItem14)
        SuperToolTip14.Items.Add(ToolTipItem14)
        SuperToolTip14.MaxWidth = 500
        Me.LabelControl15.SuperTip = SuperToolTip14
        Me.LabelControl15.TabIndex = 999
        Me.LabelControl15.ToolTipController = Me.DefaultToolTipController1.DefaultController
        '
        'LUE_Katastash
        '
        Me.LUE_Katastash.Location = New System.Drawing.Point(759, 55)
        Me.LUE_Katastash.Name = "LUE_Katastash"
        Me.LUE_Katastash.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Delete)})
        Me.LUE_Katastash.Properties.NullText = "[Δεν έχετε επιλέξει Κατάσταση...]"
        Me.LUE_Katastash.Properties.PopupFilterMode = DevExpress.XtraEditors.PopupFilterMode.Contains
        Me.LUE_Katastash.Properties.SearchMode = DevExpress.XtraEditors.Controls.SearchMode.AutoComplete
        Me.LUE_Katastash.Size = New System.Drawing.Size(384, 20)
        Me.LUE_Katastash.TabIndex = 6
        '
        'LUE_Tropos_Eisprakshs
        '
        Me.LUE_Tropos_Eisprakshs.Location = New System.Drawing.Point(759, 29)
        Me.LUE_Tropos_Eisprakshs.Name = "LUE_Tropos_Eisprakshs"
        Me.LUE_Tropos_Eisprakshs.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Delete)})
        Me.InitializeComponentPart2()
        Me.InitializeComponentPart3()
        Me.InitializeComponentPart4()
        Me.InitializeComponentPart5()

    End Sub

End Class
