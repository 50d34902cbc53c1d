Partial Class Paraggelies_Proepiloges
    Inherits DevExpress.XtraEditors.XtraForm

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponent()
        Me.components = New ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Paraggelies_Proepiloges))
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
        Dim SuperToolTip15 As DevExpress.Utils.SuperToolTip = New DevExpress.Utils.SuperToolTip()
        Dim ToolTipTitleItem15 As DevExpress.Utils.ToolTipTitleItem = New DevExpress.Utils.ToolTipTitleItem()
        Dim ToolTipSeparatorItem15 As DevExpress.Utils.ToolTipSeparatorItem = New DevExpress.Utils.ToolTipSeparatorItem()
        Dim ToolTipItem15 As DevExpress.Utils.ToolTipItem = New DevExpress.Utils.ToolTipItem()
        Dim SuperToolTip16 As DevExpress.Utils.SuperToolTip = New DevExpress.Utils.SuperToolTip()
        Dim ToolTipTitleItem16 As DevExpress.Utils.ToolTipTitleItem = New DevExpress.Utils.ToolTipTitleItem()
        Dim ToolTipSeparatorItem16 As DevExpress.Utils.ToolTipSeparatorItem = New DevExpress.Utils.ToolTipSeparatorItem()
        Dim ToolTipItem16 As DevExpress.Utils.ToolTipItem = New DevExpress.Utils.ToolTipItem()
        Dim SuperToolTip17 As DevExpress.Utils.SuperToolTip = New DevExpress.Utils.SuperToolTip()
        Dim ToolTipTitleItem17 As DevExpress.Utils.ToolTipTitleItem = New DevExpress.Utils.ToolTipTitleItem()
        Dim ToolTipSeparatorItem17 As DevExpress.Utils.ToolTipSeparatorItem = New DevExpress.Utils.ToolTipSeparatorItem()
        Dim ToolTipItem17 As DevExpress.Utils.ToolTipItem = New DevExpress.Utils.ToolTipItem()
        Dim SuperToolTip18 As DevExpress.Utils.SuperToolTip = New DevExpress.Utils.SuperToolTip()
        Dim ToolTipTitleItem18 As DevExpress.Utils.ToolTipTitleItem = New DevExpress.Utils.ToolTipTitleItem()
        Dim ToolTipSeparatorItem18 As DevExpress.Utils.ToolTipSeparatorItem = New DevExpress.Utils.ToolTipSeparatorItem()
        Dim ToolTipItem18 As DevExpress.Utils.ToolTipItem = New DevExpress.Utils.ToolTipItem()
        Dim SuperToolTip19 As DevExpress.Utils.SuperToolTip = New DevExpress.Utils.SuperToolTip()
        Dim ToolTipTitleItem19 As DevExpress.Utils.ToolTipTitleItem = New DevExpress.Utils.ToolTipTitleItem()
        Dim ToolTipSeparatorItem19 As DevExpress.Utils.ToolTipSeparatorItem = New DevExpress.Utils.ToolTipSeparatorItem()
        Dim ToolTipItem19 As DevExpress.Utils.ToolTipItem = New DevExpress.Utils.ToolTipItem()
        Dim SuperToolTip20 As DevExpress.Utils.SuperToolTip = New DevExpress.Utils.SuperToolTip()
        Dim ToolTipTitleItem20 As DevExpress.Utils.ToolTipTitleItem = New DevExpress.Utils.ToolTipTitleItem()
        Dim ToolTipSeparatorItem20 As DevExpress.Utils.ToolTipSeparatorItem = New DevExpress.Utils.ToolTipSeparatorItem()
        Dim ToolTipItem20 As DevExpress.Utils.ToolTipItem = New DevExpress.Utils.ToolTipItem()
        Dim SuperToolTip21 As DevExpress.Utils.SuperToolTip = New DevExpress.Utils.SuperToolTip()
        Dim ToolTipTitleItem21 As DevExpress.Utils.ToolTipTitleItem = New DevExpress.Utils.ToolTipTitleItem()
        Dim ToolTipSeparatorItem21 As DevExpress.Utils.ToolTipSeparatorItem = New DevExpress.Utils.ToolTipSeparatorItem()
        Dim ToolTipItem21 As DevExpress.Utils.ToolTipItem = New DevExpress.Utils.ToolTipItem()
        Dim SuperToolTip22 As DevExpress.Utils.SuperToolTip = New DevExpress.Utils.SuperToolTip()
        Dim ToolTipTitleItem22 As DevExpress.Utils.ToolTipTitleItem = New DevExpress.Utils.ToolTipTitleItem()
        Dim ToolTipSeparatorItem22 As DevExpress.Utils.ToolTipSeparatorItem = New DevExpress.Utils.ToolTipSeparatorItem()
        Dim ToolTipItem22 As DevExpress.Utils.ToolTipItem = New DevExpress.Utils.ToolTipItem()
        Dim SuperToolTip23 As DevExpress.Utils.SuperToolTip = New DevExpress.Utils.SuperToolTip()
        Dim ToolTipTitleItem23 As DevExpress.Utils.ToolTipTitleItem = New DevExpress.Utils.ToolTipTitleItem()
        Dim ToolTipSeparatorItem23 As DevExpress.Utils.ToolTipSeparatorItem = New DevExpress.Utils.ToolTipSeparatorItem()
        Dim ToolTipItem23 As DevExpress.Utils.ToolTipItem = New DevExpress.Utils.ToolTipItem()
        Dim SuperToolTip24 As DevExpress.Utils.SuperToolTip = New DevExpress.Utils.SuperToolTip()
        Dim ToolTipTitleItem24 As DevExpress.Utils.ToolTipTitleItem = New DevExpress.Utils.ToolTipTitleItem()
        Dim ToolTipSeparatorItem24 As DevExpress.Utils.ToolTipSeparatorItem = New DevExpress.Utils.ToolTipSeparatorItem()
        Dim ToolTipItem24 As DevExpress.Utils.ToolTipItem = New DevExpress.Utils.ToolTipItem()
        Dim SuperToolTip25 As DevExpress.Utils.SuperToolTip = New DevExpress.Utils.SuperToolTip()
        Dim ToolTipTitleItem25 As DevExpress.Utils.ToolTipTitleItem = New DevExpress.Utils.ToolTipTitleItem()
        Dim ToolTipSeparatorItem25 As DevExpress.Utils.ToolTipSeparatorItem = New DevExpress.Utils.ToolTipSeparatorItem()
        Dim ToolTipItem25 As DevExpress.Utils.ToolTipItem = New DevExpress.Utils.ToolTipItem()
        Dim SuperToolTip26 As DevExpress.Utils.SuperToolTip = New DevExpress.Utils.SuperToolTip()
        Dim ToolTipTitleItem26 As DevExpress.Utils.ToolTipTitleItem = New DevExpress.Utils.ToolTipTitleItem()
        Dim ToolTipSeparatorItem26 As DevExpress.Utils.ToolTipSeparatorItem = New DevExpress.Utils.ToolTipSeparatorItem()
        Dim ToolTipItem26 As DevExpress.Utils.ToolTipItem = New DevExpress.Utils.ToolTipItem()
        Dim SuperToolTip27 As DevExpress.Utils.SuperToolTip = New DevExpress.Utils.SuperToolTip()
        Dim ToolTipTitleItem27 As DevExpress.Utils.ToolTipTitleItem = New DevExpress.Utils.ToolTipTitleItem()
        Dim ToolTipSeparatorItem27 As DevExpress.Utils.ToolTipSeparatorItem = New DevExpress.Utils.ToolTipSeparatorItem()
        Dim ToolTipItem27 As DevExpress.Utils.ToolTipItem = New DevExpress.Utils.ToolTipItem()
        Dim SuperToolTip28 As DevExpress.Utils.SuperToolTip = New DevExpress.Utils.SuperToolTip()
        Dim ToolTipTitleItem28 As DevExpress.Utils.ToolTipTitleItem = New DevExpress.Utils.ToolTipTitleItem()
        Dim ToolTipSeparatorItem28 As DevExpress.Utils.ToolTipSeparatorItem = New DevExpress.Utils.ToolTipSeparatorItem()
        Dim ToolTipItem28 As DevExpress.Utils.ToolTipItem = New DevExpress.Utils.ToolTipItem()
        Dim SuperToolTip29 As DevExpress.Utils.SuperToolTip = New DevExpress.Utils.SuperToolTip()
        Dim ToolTipTitleItem29 As DevExpress.Utils.ToolTipTitleItem = New DevExpress.Utils.ToolTipTitleItem()
        Dim ToolTipSeparatorItem29 As DevExpress.Utils.ToolTipSeparatorItem = New DevExpress.Utils.ToolTipSeparatorItem()
        Dim ToolTipItem29 As DevExpress.Utils.ToolTipItem = New DevExpress.Utils.ToolTipItem()
        Dim SuperToolTip30 As DevExpress.Utils.SuperToolTip = New DevExpress.Utils.SuperToolTip()
        Dim ToolTipTitleItem30 As DevExpress.Utils.ToolTipTitleItem = New DevExpress.Utils.ToolTipTitleItem()
        Dim ToolTipSeparatorItem30 As DevExpress.Utils.ToolTipSeparatorItem = New DevExpress.Utils.ToolTipSeparatorItem()
        Dim ToolTipItem30 As DevExpress.Utils.ToolTipItem = New DevExpress.Utils.ToolTipItem()
        Dim SuperToolTip31 As DevExpress.Utils.SuperToolTip = New DevExpress.Utils.SuperToolTip()
        Dim ToolTipTitleItem31 As DevExpress.Utils.ToolTipTitleItem = New DevExpress.Utils.ToolTipTitleItem()
        Dim ToolTipSeparatorItem31 As DevExpress.Utils.ToolTipSeparatorItem = New DevExpress.Utils.ToolTipSeparatorItem()
        Dim ToolTipItem31 As DevExpress.Utils.ToolTipItem = New DevExpress.Utils.ToolTipItem()
        Me.GroupControl1 = New DevExpress.XtraEditors.GroupControl()
        Me.MEMO_Lian_Shmeiwseis = New DevExpress.XtraEditors.MemoEdit()
        Me.LabelControl39 = New DevExpress.XtraEditors.LabelControl()
        Me.LabelControl38 = New DevExpress.XtraEditors.LabelControl()
        Me.LabelControl37 = New DevExpress.XtraEditors.LabelControl()
        Me.LabelControl36 = New DevExpress.XtraEditors.LabelControl()
        Me.LabelControl35 = New DevExpress.XtraEditors.LabelControl()
        Me.LabelControl34 = New DevExpress.XtraEditors.LabelControl()
        Me.LabelControl33 = New DevExpress.XtraEditors.LabelControl()
        Me.LabelControl32 = New DevExpress.XtraEditors.LabelControl()
        Me.LabelControl15 = New DevExpress.XtraEditors.LabelControl()
        Me.DefaultToolTipController1 = New DevExpress.Utils.DefaultToolTipController(Me.components)
        Me.LUE_Lian_Katastash = New DevExpress.XtraEditors.LookUpEdit()
        Me.LUE_Lian_Parastatiko = New DevExpress.XtraEditors.LookUpEdit()
        Me.LUE_Lian_Pros = New DevExpress.XtraEditors.LookUpEdit()
        Me.LUE_Lian_Apo = New DevExpress.XtraEditors.LookUpEdit()
        Me.LUE_Lian_Skopos_Diakinhshs = New DevExpress.XtraEditors.LookUpEdit()
        Me.LUE_Lian_Apothikh = New DevExpress.XtraEditors.LookUpEdit()
        Me.LUE_Lian_Katasthma = New DevExpress.XtraEditors.LookUpEdit()
        Me.LUE_Lian_Oxhma = New DevExpress.XtraEditors.LookUpEdit()
        Me.LabelControl31 = New DevExpress.XtraEditors.LabelControl()
        Me.LabelControl22 = New DevExpress.XtraEditors.LabelControl()
        Me.LabelControl30 = New DevExpress.XtraEditors.LabelControl()
        Me.LabelControl29 = New DevExpress.XtraEditors.LabelControl()
        Me.TXT_Lian_Katastash_Kwd = New DevExpress.XtraEditors.TextEdit()
        Me.TXT_Lian_Parastatiko_Kwd = New DevExpress.XtraEditors.TextEdit()
        Me.TXT_Lian_Apothikh_Kwd = New DevExpress.XtraEditors.TextEdit()
        Me.TXT_Lian_Katasthma_Kwd = New DevExpress.XtraEditors.TextEdit()
        Me.TXT_Lian_Oxhma_Kwd = New DevExpress.XtraEditors.TextEdit()
        Me.TXT_Lian_Pros_Kwd = New DevExpress.XtraEditors.TextEdit()
        Me.TXT_Lian_Apo_Kwd = New DevExpress.XtraEditors.TextEdit()
        Me.TXT_Lian_Skopos_Diakinhshs_Kwd = New DevExpress.XtraEditors.TextEdit()
        Me.LabelControl27 = New DevExpress.XtraEditors.LabelControl()
        Me.LabelControl26 = New DevExpress.XtraEditors.LabelControl()
        Me.LabelControl25 = New DevExpress.XtraEditors.LabelControl()
        Me.LabelControl24 = New DevExpress.XtraEditors.LabelControl()
        Me.LabelControl20 = New DevExpress.XtraEditors.LabelControl()
        Me.LabelControl1 = New DevExpress.XtraEditors.LabelControl()
        Me.TXT_Kwdikos = New DevExpress.XtraEditors.TextEdit()
        Me.Group_OK_Cancel = New DevExpress.XtraEditors.GroupControl()
        Me.BTN_Cancel = New DevExpress.XtraEditors.SimpleButton()
        Me.BTN_OK = New DevExpress.XtraEditors.SimpleButton()
        Me.GroupControl2 = New DevExpress.XtraEditors.GroupControl()
        Me.BTN_Tim_Ypokatasthma_Reset = New DevExpress.XtraEditors.SimpleButton()
        Me.CHK_Tim_Times_Me_FPA = New DevExpress.XtraEditors.CheckEdit()
        Me.MEMO_Tim_Shmeiwseis = New DevExpress.XtraEditors.MemoEdit()
        Me.LUE_Tim_Oxhma = New DevExpress.XtraEditors.LookUpEdit()
        Me.LUE_Tim_Pros = New DevExpress.XtraEditors.LookUpEdit()
        Me.LUE_Tim_Apo = New DevExpress.XtraEditors.LookUpEdit()
        Me.LUE_Tim_Skopos_Diakinhshs = New DevExpress.XtraEditors.LookUpEdit()
        Me.LUE_Tim_Katastash = New DevExpress.XtraEditors.LookUpEdit()
        Me.LUE_Tim_Tropos_Eisprakshs = New DevExpress.XtraEditors.LookUpEdit()
        Me.LUE_Tim_Kathestws_FPA = New DevExpress.XtraEditors.LookUpEdit()
        Me.LUE_Tim_Parastatiko = New DevExpress.XtraEditors.LookUpEdit()
        Me.LUE_Tim_Apothikh = New DevExpress.XtraEditors.LookUpEdit()
        Me.LabelControl45 = New DevExpress.XtraEditors.LabelControl()
        Me.LUE_Tim_Ypokatasthma = New DevExpress.XtraEditors.LookUpEdit()
        Me.LUE_Tim_Katasthma = New DevExpress.XtraEditors.LookUpEdit()
        Me.LabelControl53 = New DevExpress.XtraEditors.LabelControl()
        Me.LabelControl52 = New DevExpress.XtraEditors.LabelControl()
        Me.LabelControl51 = New DevExpress.XtraEditors.LabelControl()
        Me.LabelControl50 = New DevExpress.XtraEditors.LabelControl()
        Me.LabelControl49 = New DevExpress.XtraEditors.LabelControl()
        Me.LabelControl48 = New DevExpress.XtraEditors.LabelControl()
        Me.LabelControl47 = New DevExpress.XtraEditors.LabelControl()
        Me.LabelControl46 = New DevExpress.XtraEditors.LabelControl()
        Me.LabelControl44 = New DevExpress.XtraEditors.LabelControl()
        Me.LabelControl43 = New DevExpress.XtraEditors.LabelControl()
        Me.LabelControl42 = New DevExpress.XtraEditors.LabelControl()
        Me.LabelControl41 = New DevExpress.XtraEditors.LabelControl()
        Me.LabelControl40 = New DevExpress.XtraEditors.LabelControl()
        Me.LUE_Tim_Pelaths = New DevExpress.XtraEditors.LookUpEdit()
        Me.TXT_Tim_Katastash_kwd = New DevExpress.XtraEditors.TextEdit()
        Me.LabelControl19 = New DevExpress.XtraEditors.LabelControl()
        Me.LabelControl18 = New DevExpress.XtraEditors.LabelControl()
        Me.TXT_Tim_Tropos_Eisprakshs_kwd = New DevExpress.XtraEditors.TextEdit()
        Me.LabelControl17 = New DevExpress.XtraEditors.LabelControl()
        Me.TXT_Tim_Kathestws_FPA_kwd = New DevExpress.XtraEditors.TextEdit()
        Me.TXT_Tim_Parastatiko_Kwd = New DevExpress.XtraEditors.TextEdit()
        Me.TXT_Tim_Ypokatasthma_kwd = New DevExpress.XtraEditors.TextEdit()
        Me.TXT_Tim_Pelaths_kwd = New DevExpress.XtraEditors.TextEdit()
        Me.LabelControl5 = New DevExpress.XtraEditors.LabelControl()
        Me.TXT_Tim_Apothikh_kwd = New DevExpress.XtraEditors.TextEdit()
        Me.LabelControl10 = New DevExpress.XtraEditors.LabelControl()
        Me.TXT_Tim_Katasthma_kwd = New DevExpress.XtraEditors.TextEdit()
        Me.LabelControl3 = New DevExpress.XtraEditors.LabelControl()
        Me.LabelControl2 = New DevExpress.XtraEditors.LabelControl()
        Me.TXT_Tim_Oxhma_kwd = New DevExpress.XtraEditors.TextEdit()
        Me.LabelControl7 = New DevExpress.XtraEditors.LabelControl()
        Me.LabelControl6 = New DevExpress.XtraEditors.LabelControl()
        Me.TXT_Tim_Pros_kwd = New DevExpress.XtraEditors.TextEdit()
        Me.LabelControl14 = New DevExpress.XtraEditors.LabelControl()
        Me.LabelControl9 = New DevExpress.XtraEditors.LabelControl()
        Me.TXT_Tim_Apo_kwd = New DevExpress.XtraEditors.TextEdit()
        Me.TXT_Tim_Skopos_Diakinhshs_kwd = New DevExpress.XtraEditors.TextEdit()
        Me.LabelControl11 = New DevExpress.XtraEditors.LabelControl()
        Me.LabelControl13 = New DevExpress.XtraEditors.LabelControl()
        Me.LabelControl12 = New DevExpress.XtraEditors.LabelControl()
        Me.GroupControl3 = New DevExpress.XtraEditors.GroupControl()
        Me.MEMO_Esw_Shmeiwseis = New DevExpress.XtraEditors.MemoEdit()
        Me.LabelControl55 = New DevExpress.XtraEditors.LabelControl()
        Me.LUE_Esw_Parastatiko = New DevExpress.XtraEditors.LookUpEdit()
        Me.LabelControl59 = New DevExpress.XtraEditors.LabelControl()
        Me.TXT_Esw_Parastatiko_Kwd = New DevExpress.XtraEditors.TextEdit()
        Me.LabelControl4 = New DevExpress.XtraEditors.LabelControl()
        Me.LabelControl54 = New DevExpress.XtraEditors.LabelControl()
        Me.LabelControl8 = New DevExpress.XtraEditors.LabelControl()
        Me.LabelControl16 = New DevExpress.XtraEditors.LabelControl()
        Me.LabelControl57 = New DevExpress.XtraEditors.LabelControl()
        Me.LabelControl21 = New DevExpress.XtraEditors.LabelControl()
        Me.LabelControl28 = New DevExpress.XtraEditors.LabelControl()
        Me.LUE_Esw_Katastash = New DevExpress.XtraEditors.LookUpEdit()
        Me.TXT_Esw_Skopos_Diakinhshs_Kwd = New DevExpress.XtraEditors.TextEdit()
        Me.TXT_Esw_Oxhma_Kwd = New DevExpress.XtraEditors.TextEdit()
        Me.LabelControl23 = New DevExpress.XtraEditors.LabelControl()
        Me.LUE_Esw_Oxhma = New DevExpress.XtraEditors.LookUpEdit()
        Me.LUE_Esw_Katasthma = New DevExpress.XtraEditors.LookUpEdit()
        Me.LUE_Esw_Skopos_Diakinhshs = New DevExpress.XtraEditors.LookUpEdit()
        Me.TXT_Esw_Katastash_Kwd = New DevExpress.XtraEditors.TextEdit()
        Me.LabelControl56 = New DevExpress.XtraEditors.LabelControl()
        Me.TXT_Esw_Katasthma_Kwd = New DevExpress.XtraEditors.TextEdit()
        Me.LabelControl58 = New DevExpress.XtraEditors.LabelControl()
        CType(Me.GroupControl1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupControl1.SuspendLayout()
        CType(Me.MEMO_Lian_Shmeiwseis.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LUE_Lian_Katastash.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LUE_Lian_Parastatiko.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LUE_Lian_Pros.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LUE_Lian_Apo.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LUE_Lian_Skopos_Diakinhshs.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LUE_Lian_Apothikh.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LUE_Lian_Katasthma.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LUE_Lian_Oxhma.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TXT_Lian_Katastash_Kwd.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TXT_Lian_Parastatiko_Kwd.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TXT_Lian_Apothikh_Kwd.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TXT_Lian_Katasthma_Kwd.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TXT_Lian_Oxhma_Kwd.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TXT_Lian_Pros_Kwd.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TXT_Lian_Apo_Kwd.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TXT_Lian_Skopos_Diakinhshs_Kwd.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TXT_Kwdikos.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Group_OK_Cancel, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Group_OK_Cancel.SuspendLayout()
        CType(Me.GroupControl2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupControl2.SuspendLayout()
        CType(Me.CHK_Tim_Times_Me_FPA.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.MEMO_Tim_Shmeiwseis.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LUE_Tim_Oxhma.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LUE_Tim_Pros.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LUE_Tim_Apo.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LUE_Tim_Skopos_Diakinhshs.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LUE_Tim_Katastash.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LUE_Tim_Tropos_Eisprakshs.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LUE_Tim_Kathestws_FPA.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LUE_Tim_Parastatiko.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LUE_Tim_Apothikh.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LUE_Tim_Ypokatasthma.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LUE_Tim_Katasthma.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LUE_Tim_Pelaths.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TXT_Tim_Katastash_kwd.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TXT_Tim_Tropos_Eisprakshs_kwd.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TXT_Tim_Kathestws_FPA_kwd.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TXT_Tim_Parastatiko_Kwd.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TXT_Tim_Ypokatasthma_kwd.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TXT_Tim_Pelaths_kwd.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TXT_Tim_Apothikh_kwd.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TXT_Tim_Katasthma_kwd.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TXT_Tim_Oxhma_kwd.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TXT_Tim_Pros_kwd.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TXT_Tim_Apo_kwd.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TXT_Tim_Skopos_Diakinhshs_kwd.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GroupControl3, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupControl3.SuspendLayout()
        CType(Me.MEMO_Esw_Shmeiwseis.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LUE_Esw_Parastatiko.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TXT_Esw_Parastatiko_Kwd.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LUE_Esw_Katastash.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TXT_Esw_Skopos_Diakinhshs_Kwd.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TXT_Esw_Oxhma_Kwd.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LUE_Esw_Oxhma.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LUE_Esw_Katasthma.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LUE_Esw_Skopos_Diakinhshs.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TXT_Esw_Katastash_Kwd.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TXT_Esw_Katasthma_Kwd.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'GroupControl1
        '
        Me.GroupControl1.AppearanceCaption.BorderColor = DevExpress.LookAndFeel.DXSkinColors.FillColors.Primary
        Me.GroupControl1.AppearanceCaption.Options.UseBorderColor = True
        Me.GroupControl1.Controls.Add(Me.MEMO_Lian_Shmeiwseis)
        Me.GroupControl1.Controls.Add(Me.LabelControl39)
        Me.GroupControl1.Controls.Add(Me.LabelControl38)
        Me.GroupControl1.Controls.Add(Me.LabelControl37)
        Me.GroupControl1.Controls.Add(Me.LabelControl36)
        Me.GroupControl1.Controls.Add(Me.LabelControl35)
        Me.GroupControl1.Controls.Add(Me.LabelControl34)
        Me.GroupControl1.Controls.Add(Me.LabelControl33)
        Me.GroupControl1.Controls.Add(Me.LabelControl32)
        Me.GroupControl1.Controls.Add(Me.LabelControl15)
        Me.GroupControl1.Controls.Add(Me.LUE_Lian_Katastash)
        Me.GroupControl1.Controls.Add(Me.LUE_Lian_Parastatiko)
        Me.GroupControl1.Controls.Add(Me.LUE_Lian_Pros)
        Me.GroupControl1.Controls.Add(Me.LUE_Lian_Apo)
        Me.GroupControl1.Controls.Add(Me.LUE_Lian_Skopos_Diakinhshs)
        Me.GroupControl1.Controls.Add(Me.LUE_Lian_Apothikh)
        Me.GroupControl1.Controls.Add(Me.LUE_Lian_Katasthma)
        Me.GroupControl1.Controls.Add(Me.LUE_Lian_Oxhma)
        Me.GroupControl1.Controls.Add(Me.LabelControl31)
        Me.GroupControl1.Controls.Add(Me.LabelControl22)
        Me.GroupControl1.Controls.Add(Me.LabelControl30)
        Me.GroupControl1.Controls.Add(Me.LabelControl29)
        Me.GroupControl1.Controls.Add(Me.TXT_Lian_Katastash_Kwd)
        Me.GroupControl1.Controls.Add(Me.TXT_Lian_Parastatiko_Kwd)
        Me.GroupControl1.Controls.Add(Me.TXT_Lian_Apothikh_Kwd)
        Me.GroupControl1.Controls.Add(Me.TXT_Lian_Katasthma_Kwd)
        Me.GroupControl1.Controls.Add(Me.TXT_Lian_Oxhma_Kwd)
        Me.GroupControl1.Controls.Add(Me.TXT_Lian_Pros_Kwd)
        Me.GroupControl1.Controls.Add(Me.TXT_Lian_Apo_Kwd)
        Me.GroupControl1.Controls.Add(Me.TXT_Lian_Skopos_Diakinhshs_Kwd)
        Me.GroupControl1.Controls.Add(Me.LabelControl27)
        Me.GroupControl1.Controls.Add(Me.LabelControl26)
        Me.GroupControl1.Controls.Add(Me.LabelControl25)
        Me.GroupControl1.Controls.Add(Me.LabelControl24)
        Me.GroupControl1.Controls.Add(Me.LabelControl20)
        Me.GroupControl1.Controls.Add(Me.LabelControl1)
        Me.GroupControl1.Controls.Add(Me.TXT_Kwdikos)
        Me.GroupControl1.Location = New System.Drawing.Point(6, 6)
        Me.GroupControl1.Name = "GroupControl1"
        Me.GroupControl1.Size = New System.Drawing.Size(648, 327)
        Me.GroupControl1.TabIndex = 1
        Me.GroupControl1.TabStop = True
        Me.GroupControl1.Text = "Προεπιλογές Παραγγελίας (Για Πώληση)"
        Me.GroupControl1.ToolTipController = Me.DefaultToolTipController1.DefaultController
        '
        'MEMO_Lian_Shmeiwseis
        '
        Me.MEMO_Lian_Shmeiwseis.Location = New System.Drawing.Point(173, 260)
        Me.MEMO_Lian_Shmeiwseis.Name = "MEMO_Lian_Shmeiwseis"
        Me.MEMO_Lian_Shmeiwseis.Properties.MaxLength = 250
        Me.MEMO_Lian_Shmeiwseis.Size = New System.Drawing.Size(447, 62)
        Me.MEMO_Lian_Shmeiwseis.TabIndex = 14
        '
        'LabelControl39
        '
        Me.LabelControl39.ImageOptions.Image = CType(resources.GetObject("LabelControl39.ImageOptions.Image"), System.Drawing.Image)
        Me.LabelControl39.Location = New System.Drawing.Point(625, 261)
        Me.LabelControl39.Name = "LabelControl39"
        Me.LabelControl39.Size = New System.Drawing.Size(16, 16)
        ToolTipTitleItem3.ImageOptions.Image = CType(resources.GetObject("resource.Image"), System.Drawing.Image)
        ToolTipTitleItem3.Text = "Info"
        ToolTipItem3.Text = "<color=Red>Παραστατικό Λιανικής.</color>" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "<color=Teal>Ορίστε αν χρειάζεστε [Σημειώσεις] να συμπληρώ" &
    "νονται αυτόματα κατά την καταχώρηση παραγγελιών προς τον πελάτη λιανικής.</color>" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10)
        SuperToolTip3.Items.Add(ToolTipTitleItem3)
        SuperToolTip3.Items.Add(ToolTipSeparatorItem3)
        SuperToolTip3.Items.Add(ToolTipItem3)
        SuperToolTip3.MaxWidth = 500
        Me.LabelControl39.SuperTip = SuperToolTip3
        Me.LabelControl39.TabIndex = 999
        '
        'LabelControl38
        '
        Me.LabelControl38.ImageOptions.Image = CType(resources.GetObject("LabelControl38.ImageOptions.Image"), System.Drawing.Image)
        Me.LabelControl38.Location = New System.Drawing.Point(625, 236)
        Me.LabelControl38.Name = "LabelControl38"
        Me.LabelControl38.Size = New System.Drawing.Size(16, 16)
        ToolTipTitleItem4.ImageOptions.Image = CType(resources.GetObject("resource.Image1"), System.Drawing.Image)
        ToolTipTitleItem4.Text = "Info"
        ToolTipItem4.Text = "<color=Red>Παραστατικό Λιανικής.</color>" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "<color=Teal>Ορ" &
    "ίστε την επιθυμητή [Αποθήκη] κίνησης εμπορευμάτων για την καταχώρηση παραγγελιώ" &
    "ν προς τον πελάτη λιανικής.</color>" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10)
        SuperToolTip4.Items.Add(ToolTipTitleItem4)
        SuperToolTip4.Items.Add(ToolTipSeparatorItem4)
        SuperToolTip4.Items.Add(ToolTipItem4)
        SuperToolTip4.MaxWidth = 500
        Me.LabelControl38.SuperTip = SuperToolTip4
        Me.LabelControl38.TabIndex = 999
        '
        'LabelControl37
        '
        Me.LabelControl37.ImageOptions.Image = CType(resources.GetObject("LabelControl37.ImageOptions.Image"), System.Drawing.Image)
        Me.LabelControl37.Location = New System.Drawing.Point(625, 210)
        Me.LabelControl37.Name = "LabelControl37"
        Me.LabelControl37.Size = New System.Drawing.Size(16, 16)
        ToolTipTitleItem5.ImageOptions.Image = CType(resources.GetObject("resource.Image2"), System.Drawing.Image)
        ToolTipTitleItem5.Text = "Info"
        ToolTipItem5.Text = "<color=Red>Παραστατικό Λιανικής.</color>" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "<color=Teal>Ορί" &
    "στε το επιθυμητό [Κατάστημα] κίνησης εμπορευμάτων για την καταχώρηση παραγγελιώ" &
    "ν προς τον πελάτη λιανικής.</color>" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10)
        SuperToolTip5.Items.Add(ToolTipTitleItem5)
        SuperToolTip5.Items.Add(ToolTipSeparatorItem5)
        SuperToolTip5.Items.Add(ToolTipItem5)
        SuperToolTip5.MaxWidth = 500
        Me.LabelControl37.SuperTip = SuperToolTip5
        Me.LabelControl37.TabIndex = 999
        '
        'LabelControl36
        '
        Me.LabelControl36.ImageOptions.Image = CType(resources.GetObject("LabelControl36.ImageOptions.Image"), System.Drawing.Image)
        Me.LabelControl36.Location = New System.Drawing.Point(625, 184)
        Me.LabelControl36.Name = "LabelControl36"
        Me.LabelControl36.Size = New System.Drawing.Size(16, 16)
        ToolTipTitleItem6.ImageOptions.Image = CType(resources.GetObject("resource.Image3"), System.Drawing.Image)
        ToolTipTitleItem6.Text = "Info"
        ToolTipItem6.Text = "<color=Red>Παραστατικό Λιανικής.</color>" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "<color=Teal>Ορίστε το" &
    " επιθυμητό [Όχημα / Αριθμό Οχήματος] για την καταχώρηση παραγγελιών προς τον πε" &
    "λάτη λιανικής.</color>" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10)
        SuperToolTip6.Items.Add(ToolTipTitleItem6)
        SuperToolTip6.Items.Add(ToolTipSeparatorItem6)
        SuperToolTip6.Items.Add(ToolTipItem6)
        SuperToolTip6.MaxWidth = 500
        Me.LabelControl36.SuperTip = SuperToolTip6
        Me.LabelControl36.TabIndex = 999
        '
        'LabelControl35
        '
        Me.LabelControl35.ImageOptions.Image = CType(resources.GetObject("LabelControl35.ImageOptions.Image"), System.Drawing.Image)
        Me.LabelControl35.Location = New System.Drawing.Point(625, 158)
        Me.LabelControl35.Name = "LabelControl35"
        Me.LabelControl35.Size = New System.Drawing.Size(16, 16)
        ToolTipTitleItem7.ImageOptions.Image = CType(resources.GetObject("resource.Image4"), System.Drawing.Image)
        ToolTipTitleItem7.Text = "Info"
        ToolTipItem7.Text = resources.GetString("ToolTipItem5.Text")
        SuperToolTip7.Items.Add(ToolTipTitleItem7)
        SuperToolTip7.Items.Add(ToolTipSeparatorItem7)
        SuperToolTip7.Items.Add(ToolTipItem7)
        SuperToolTip7.MaxWidth = 500
        Me.LabelControl35.SuperTip = SuperToolTip7
        Me.LabelControl35.TabIndex = 999
        '
        'LabelControl34
        '
        Me.LabelControl34.ImageOptions.Image = CType(resources.GetObject("LabelControl34.ImageOptions.Image"), System.Drawing.Image)
        Me.LabelControl34.Location = New System.Drawing.Point(625, 132)
        Me.LabelControl34.Name = "LabelControl34"
        Me.LabelControl34.Size = New System.Drawing.Size(16, 16)
        ToolTipTitleItem8.ImageOptions.Image = CType(resources.GetObject("resource.Image5"), System.Drawing.Image)
        ToolTipTitleItem8.Text = "Info"
        ToolTipItem8.Text = resources.GetString("ToolTipItem6.Text")
        SuperToolTip8.Items.Add(ToolTipTitleItem8)
        SuperToolTip8.Items.Add(ToolTipSeparatorItem8)
        SuperToolTip8.Items.Add(ToolTipItem8)
        SuperToolTip8.MaxWidth = 500
        Me.LabelControl34.SuperTip = SuperToolTip8
        Me.LabelControl34.TabIndex = 999
        '
        'LabelControl33
        '
        Me.LabelControl33.ImageOptions.Image = CType(resources.GetObject("LabelControl33.ImageOptions.Image"), System.Drawing.Image)
        Me.LabelControl33.Location = New System.Drawing.Point(625, 106)
        Me.LabelControl33.Name = "LabelControl33"
        Me.LabelControl33.Size = New System.Drawing.Size(16, 16)
        ToolTipTitleItem9.ImageOptions.Image = CType(resources.GetObject("resource.Image6"), System.Drawing.Image)
        ToolTipTitleItem9.Text = "Info"
        ToolTipItem9.Text = "<color=Red>Παραστατικό Λιανικής.</color>" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "<color=Teal>Ορ" &
    "ίστε τον επιθυμητό [Σκοπό Διακίνησης] για την καταχώρηση παραγγελιών προς τον π" &
    "ελάτη λιανικής.</color>"
        SuperToolTip9.Items.Add(ToolTipTitleItem9)
        SuperToolTip9.Items.Add(ToolTipSeparatorItem9)
        SuperToolTip9.Items.Add(ToolTipItem9)
        SuperToolTip9.MaxWidth = 500
        Me.LabelControl33.SuperTip = SuperToolTip9
        Me.LabelControl33.TabIndex = 999
        '
        'LabelControl32
        '
        Me.LabelControl32.ImageOptions.Image = CType(resources.GetObject("LabelControl32.ImageOptions.Image"), System.Drawing.Image)
        Me.LabelControl32.Location = New System.Drawing.Point(625, 80)
        Me.LabelControl32.Name = "LabelControl32"
        Me.LabelControl32.Size = New System.Drawing.Size(16, 16)
        ToolTipTitleItem10.ImageOptions.Image = CType(resources.GetObject("resource.Image7"), System.Drawing.Image)
        ToolTipTitleItem10.Text = "Info"
        ToolTipItem10.Text = "<color=Red>Παραστατικό Λιανικής.</color>" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "<color=Teal>Ορί" &
    "στε την επιθυμητή [Κατάσταση] για την καταχώρηση παραγγελιών προς τον πελάτη λι" &
    "ανικής.</color>" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10)
        SuperToolTip10.Items.Add(ToolTipTitleItem10)
        SuperToolTip10.Items.Add(ToolTipSeparatorItem10)
        SuperToolTip10.Items.Add(ToolTipItem10)
        SuperToolTip10.MaxWidth = 500
        Me.LabelControl32.SuperTip = SuperToolTip10
        Me.LabelControl32.TabIndex = 999
        '
        'LabelControl15
        '
        Me.LabelControl15.ImageOptions.Image = CType(resources.GetObject("LabelControl15.ImageOptions.Image"), System.Drawing.Image)
        Me.LabelControl15.Location = New System.Drawing.Point(625, 54)
        Me.LabelControl15.Name = "LabelControl15"
        Me.LabelControl15.Size = New System.Drawing.Size(16, 16)
        ToolTipTitleItem11.ImageOptions.Image = CType(resources.GetObject("resource.Image8"), System.Drawing.Image)
        ToolTipTitleItem11.Text = "Info"
        ToolTipItem11.Text = "<color=Red>Παραστατικό Λιανικής.</color>" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "<color=Teal>Ορί" &
    "στε το επιθυμητό [Παραστατικό Πώλησης] για την καταχώρηση παραγγελιών προς τον " &
    "πελάτη λιανικής.</color>" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10)
        SuperToolTip11.Items.Add(ToolTipTitleItem11)
        SuperToolTip11.Items.Add(ToolTipSeparatorItem11)
        SuperToolTip11.Items.Add(ToolTipItem11)
        SuperToolTip11.MaxWidth = 500
        Me.LabelControl15.SuperTip = SuperToolTip11
        Me.LabelControl15.TabIndex = 999
        Me.LabelControl15.ToolTipController = Me.DefaultToolTipController1.DefaultController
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
        'LUE_Lian_Katastash
        '
        Me.LUE_Lian_Katastash.Location = New System.Drawing.Point(173, 78)
        Me.LUE_Lian_Katastash.Name = "LUE_Lian_Katastash"
        Me.LUE_Lian_Katastash.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.LUE_Lian_Katastash.Properties.NullText = "[Δεν έχετε επιλέξει Κατάσταση...]"
        Me.LUE_Lian_Katastash.Properties.PopupFilterMode = DevExpress.XtraEditors.PopupFilterMode.Contains
        Me.LUE_Lian_Katastash.Properties.SearchMode = DevExpress.XtraEditors.Controls.SearchMode.AutoFilter
        Me.LUE_Lian_Katastash.Size = New System.Drawing.Size(447, 20)
        Me.LUE_Lian_Katastash.TabIndex = 5
        '
        'LUE_Lian_Parastatiko
        '
        Me.LUE_Lian_Parastatiko.Location = New System.Drawing.Point(173, 52)
        Me.LUE_Lian_Parastatiko.Name = "LUE_Lian_Parastatiko"
        Me.LUE_Lian_Parastatiko.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.LUE_Lian_Parastatiko.Properties.NullText = "[Δεν έχετε επιλέξει Παραστατικο...]"
        Me.LUE_Lian_Parastatiko.Properties.PopupFilterMode = DevExpress.XtraEditors.PopupFilterMode.Contains
        Me.LUE_Lian_Parastatiko.Properties.SearchMode = DevExpress.XtraEditors.Controls.SearchMode.AutoFilter
        Me.LUE_Lian_Parastatiko.Size = New System.Drawing.Size(447, 20)
        Me.LUE_Lian_Parastatiko.TabIndex = 1
        '
        'LUE_Lian_Pros
        '
        Me.LUE_Lian_Pros.Location = New System.Drawing.Point(173, 156)
        Me.LUE_Lian_Pros.Name = "LUE_Lian_Pros"
        Me.LUE_Lian_Pros.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.LUE_Lian_Pros.Properties.NullText = "[Δεν έχετε επιλέξει Τόπο Προορισμού...]"
        Me.LUE_Lian_Pros.Properties.PopupFilterMode = DevExpress.XtraEditors.PopupFilterMode.Contains
        Me.LUE_Lian_Pros.Properties.SearchMode = DevExpress.XtraEditors.Controls.SearchMode.AutoFilter
        Me.LUE_Lian_Pros.Size = New System.Drawing.Size(447, 20)
        Me.LUE_Lian_Pros.TabIndex = 8
        '
        'LUE_Lian_Apo
        '
        Me.LUE_Lian_Apo.Location = New System.Drawing.Point(173, 130)
        Me.LUE_Lian_Apo.Name = "LUE_Lian_Apo"
        Me.LUE_Lian_Apo.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.LUE_Lian_Apo.Properties.NullText = "[Δεν έχετε επιλέξει Τόπο Προέλευσης...]"
        Me.LUE_Lian_Apo.Properties.PopupFilterMode = DevExpress.XtraEditors.PopupFilterMode.Contains
        Me.LUE_Lian_Apo.Properties.SearchMode = DevExpress.XtraEditors.Controls.SearchMode.AutoFilter
        Me.LUE_Lian_Apo.Size = New System.Drawing.Size(447, 20)
        Me.LUE_Lian_Apo.TabIndex = 7
        '
        'LUE_Lian_Skopos_Diakinhshs
        '
        Me.LUE_Lian_Skopos_Diakinhshs.Location = New System.Drawing.Point(173, 104)
        Me.LUE_Lian_Skopos_Diakinhshs.Name = "LUE_Lian_Skopos_Diakinhshs"
        Me.LUE_Lian_Skopos_Diakinhshs.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.LUE_Lian_Skopos_Diakinhshs.Properties.NullText = "[Δεν έχετε επιλέξει Σκοπό Διακίνησης...]"
        Me.LUE_Lian_Skopos_Diakinhshs.Properties.PopupFilterMode = DevExpress.XtraEditors.PopupFilterMode.Contains
        Me.LUE_Lian_Skopos_Diakinhshs.Properties.SearchMode = DevExpress.XtraEditors.Controls.SearchMode.AutoFilter
        Me.LUE_Lian_Skopos_Diakinhshs.Size = New System.Drawing.Size(447, 20)
        Me.LUE_Lian_Skopos_Diakinhshs.TabIndex = 6
        '
        'LUE_Lian_Apothikh
        '
        Me.LUE_Lian_Apothikh.Location = New System.Drawing.Point(173, 234)
        Me.LUE_Lian_Apothikh.Name = "LUE_Lian_Apothikh"
        Me.LUE_Lian_Apothikh.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.LUE_Lian_Apothikh.Properties.NullText = "[Δεν έχετε επιλέξει Αποθήκη Κίνησης...]"
        Me.LUE_Lian_Apothikh.Properties.PopupFilterMode = DevExpress.XtraEditors.PopupFilterMode.Contains
        Me.LUE_Lian_Apothikh.Properties.SearchMode = DevExpress.XtraEditors.Controls.SearchMode.AutoFilter
        Me.LUE_Lian_Apothikh.Size = New System.Drawing.Size(447, 20)
        Me.LUE_Lian_Apothikh.TabIndex = 11
        '
        'LUE_Lian_Katasthma
        '
        Me.LUE_Lian_Katasthma.Location = New System.Drawing.Point(173, 208)
        Me.LUE_Lian_Katasthma.Name = "LUE_Lian_Katasthma"
        Me.LUE_Lian_Katasthma.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.LUE_Lian_Katasthma.Properties.NullText = "[Δεν έχετε επιλέξει Κατάστημα Κίνησης...]"
        Me.LUE_Lian_Katasthma.Properties.PopupFilterMode = DevExpress.XtraEditors.PopupFilterMode.Contains
        Me.LUE_Lian_Katasthma.Properties.SearchMode = DevExpress.XtraEditors.Controls.SearchMode.AutoFilter
        Me.LUE_Lian_Katasthma.Size = New System.Drawing.Size(447, 20)
        Me.LUE_Lian_Katasthma.TabIndex = 10
        '
        'LUE_Lian_Oxhma
        '
        Me.LUE_Lian_Oxhma.Location = New System.Drawing.Point(173, 182)
        Me.LUE_Lian_Oxhma.Name = "LUE_Lian_Oxhma"
        Me.LUE_Lian_Oxhma.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.LUE_Lian_Oxhma.Properties.NullText = "[Δεν έχετε επιλέξει Όχημα Αποστολής...]"
        Me.LUE_Lian_Oxhma.Properties.PopupFilterMode = DevExpress.XtraEditors.PopupFilterMode.Contains
        Me.LUE_Lian_Oxhma.Properties.SearchMode = DevExpress.XtraEditors.Controls.SearchMode.AutoFilter
        Me.LUE_Lian_Oxhma.Size = New System.Drawing.Size(447, 20)
        Me.LUE_Lian_Oxhma.TabIndex = 9
        '
        'LabelControl31
        '
        Me.LabelControl31.Location = New System.Drawing.Point(6, 81)
        Me.LabelControl31.Name = "LabelControl31"
        Me.LabelControl31.Size = New System.Drawing.Size(56, 13)
        Me.LabelControl31.TabIndex = 19
        Me.LabelControl31.Text = "Κατάσταση:"
        '
        'LabelControl22
        '
        Me.LabelControl22.Location = New System.Drawing.Point(5, 263)
        Me.LabelControl22.Name = "LabelControl22"
        Me.LabelControl22.Size = New System.Drawing.Size(55, 13)
        Me.LabelControl22.TabIndex = 19
        Me.LabelControl22.Text = "Σημειώσεις:"
        '
        'LabelControl30
        '
        Me.LabelControl30.Location = New System.Drawing.Point(5, 237)
        Me.LabelControl30.Name = "LabelControl30"
        Me.LabelControl30.Size = New System.Drawing.Size(87, 13)
        Me.LabelControl30.TabIndex = 19
        Me.LabelControl30.Text = "Αποθήκη Κίνησης:"
        '
        'LabelControl29
        '
        Me.LabelControl29.Location = New System.Drawing.Point(5, 211)
        Me.LabelControl29.Name = "LabelControl29"
        Me.LabelControl29.Size = New System.Drawing.Size(96, 13)
        Me.LabelControl29.TabIndex = 19
        Me.LabelControl29.Text = "Κατάστημα Κίνησης:"
        '
        'TXT_Lian_Katastash_Kwd
        '
        Me.TXT_Lian_Katastash_Kwd.Location = New System.Drawing.Point(107, 78)
        Me.TXT_Lian_Katastash_Kwd.Name = "TXT_Lian_Katastash_Kwd"
        Me.TXT_Lian_Katastash_Kwd.Properties.Appearance.Options.UseTextOptions = True
        Me.TXT_Lian_Katastash_Kwd.Properties.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.TXT_Lian_Katastash_Kwd.Properties.ReadOnly = True
        Me.TXT_Lian_Katastash_Kwd.Size = New System.Drawing.Size(60, 20)
        Me.TXT_Lian_Katastash_Kwd.TabIndex = 18
        Me.TXT_Lian_Katastash_Kwd.TabStop = False
        '
        'TXT_Lian_Parastatiko_Kwd
        '
        Me.TXT_Lian_Parastatiko_Kwd.Location = New System.Drawing.Point(107, 51)
        Me.TXT_Lian_Parastatiko_Kwd.Name = "TXT_Lian_Parastatiko_Kwd"
        Me.TXT_Lian_Parastatiko_Kwd.Properties.Appearance.Options.UseTextOptions = True
        Me.TXT_Lian_Parastatiko_Kwd.Properties.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.TXT_Lian_Parastatiko_Kwd.Properties.ReadOnly = True
        Me.TXT_Lian_Parastatiko_Kwd.Size = New System.Drawing.Size(60, 20)
        Me.TXT_Lian_Parastatiko_Kwd.TabIndex = 18
        Me.TXT_Lian_Parastatiko_Kwd.TabStop = False
        '
        'TXT_Lian_Apothikh_Kwd
        '
        Me.TXT_Lian_Apothikh_Kwd.Location = New System.Drawing.Point(107, 234)
        Me.TXT_Lian_Apothikh_Kwd.Name = "TXT_Lian_Apothikh_Kwd"
        Me.TXT_Lian_Apothikh_Kwd.Properties.Appearance.Options.UseTextOptions = True
        Me.TXT_Lian_Apothikh_Kwd.Properties.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.TXT_Lian_Apothikh_Kwd.Properties.ReadOnly = True
        Me.TXT_Lian_Apothikh_Kwd.Size = New System.Drawing.Size(60, 20)
        Me.TXT_Lian_Apothikh_Kwd.TabIndex = 18
        Me.TXT_Lian_Apothikh_Kwd.TabStop = False
        '
        'TXT_Lian_Katasthma_Kwd
        '
        Me.TXT_Lian_Katasthma_Kwd.Location = New System.Drawing.Point(107, 208)
        Me.TXT_Lian_Katasthma_Kwd.Name = "TXT_Lian_Katasthma_Kwd"
        Me.TXT_Lian_Katasthma_Kwd.Properties.Appearance.Options.UseTextOptions = True
        Me.TXT_Lian_Katasthma_Kwd.Properties.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.TXT_Lian_Katasthma_Kwd.Properties.ReadOnly = True
        Me.TXT_Lian_Katasthma_Kwd.Size = New System.Drawing.Size(60, 20)
        Me.TXT_Lian_Katasthma_Kwd.TabIndex = 18
        Me.TXT_Lian_Katasthma_Kwd.TabStop = False
        '
        'TXT_Lian_Oxhma_Kwd
        '
        Me.TXT_Lian_Oxhma_Kwd.Location = New System.Drawing.Point(107, 182)
        Me.TXT_Lian_Oxhma_Kwd.Name = "TXT_Lian_Oxhma_Kwd"
        Me.TXT_Lian_Oxhma_Kwd.Properties.Appearance.Options.UseTextOptions = True
        Me.TXT_Lian_Oxhma_Kwd.Properties.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.TXT_Lian_Oxhma_Kwd.Properties.ReadOnly = True
        Me.TXT_Lian_Oxhma_Kwd.Size = New System.Drawing.Size(60, 20)
        Me.TXT_Lian_Oxhma_Kwd.TabIndex = 18
        Me.TXT_Lian_Oxhma_Kwd.TabStop = False
        '
        'TXT_Lian_Pros_Kwd
        '
        Me.TXT_Lian_Pros_Kwd.Location = New System.Drawing.Point(107, 156)
        Me.TXT_Lian_Pros_Kwd.Name = "TXT_Lian_Pros_Kwd"
        Me.TXT_Lian_Pros_Kwd.Properties.Appearance.Options.UseTextOptions = True
        Me.TXT_Lian_Pros_Kwd.Properties.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.TXT_Lian_Pros_Kwd.Properties.ReadOnly = True
        Me.TXT_Lian_Pros_Kwd.Size = New System.Drawing.Size(60, 20)
        Me.TXT_Lian_Pros_Kwd.TabIndex = 18
        Me.TXT_Lian_Pros_Kwd.TabStop = False
        '
        'TXT_Lian_Apo_Kwd
        '
        Me.TXT_Lian_Apo_Kwd.Location = New System.Drawing.Point(107, 130)
        Me.TXT_Lian_Apo_Kwd.Name = "TXT_Lian_Apo_Kwd"
        Me.TXT_Lian_Apo_Kwd.Properties.Appearance.Options.UseTextOptions = True
        Me.TXT_Lian_Apo_Kwd.Properties.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.TXT_Lian_Apo_Kwd.Properties.ReadOnly = True
        Me.TXT_Lian_Apo_Kwd.Size = New System.Drawing.Size(60, 20)
        Me.TXT_Lian_Apo_Kwd.TabIndex = 18
        Me.TXT_Lian_Apo_Kwd.TabStop = False
        '
        'TXT_Lian_Skopos_Diakinhshs_Kwd
        '
        Me.TXT_Lian_Skopos_Diakinhshs_Kwd.Location = New System.Drawing.Point(107, 104)
        Me.TXT_Lian_Skopos_Diakinhshs_Kwd.Name = "TXT_Lian_Skopos_Diakinhshs_Kwd"
        Me.TXT_Lian_Skopos_Diakinhshs_Kwd.Properties.Appearance.Options.UseTextOptions = True
        Me.TXT_Lian_Skopos_Diakinhshs_Kwd.Properties.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.TXT_Lian_Skopos_Diakinhshs_Kwd.Properties.ReadOnly = True
        Me.TXT_Lian_Skopos_Diakinhshs_Kwd.Size = New System.Drawing.Size(60, 20)
        Me.TXT_Lian_Skopos_Diakinhshs_Kwd.TabIndex = 18
        Me.TXT_Lian_Skopos_Diakinhshs_Kwd.TabStop = False
        '
        'LabelControl27
        '
        Me.LabelControl27.Location = New System.Drawing.Point(4, 185)
        Me.LabelControl27.Name = "LabelControl27"
        Me.LabelControl27.Size = New System.Drawing.Size(37, 13)
        Me.LabelControl27.TabIndex = 19
        Me.LabelControl27.Text = "Όχημα:"
        '
        'LabelControl26
        '
        Me.LabelControl26.Location = New System.Drawing.Point(5, 159)
        Me.LabelControl26.Name = "LabelControl26"
        Me.LabelControl26.Size = New System.Drawing.Size(28, 13)
        Me.LabelControl26.TabIndex = 19
        Me.LabelControl26.Text = "Προς:"
        '
        'LabelControl25
        '
        Me.LabelControl25.Location = New System.Drawing.Point(5, 136)
        Me.LabelControl25.Name = "LabelControl25"
        Me.LabelControl25.Size = New System.Drawing.Size(23, 13)
        Me.LabelControl25.TabIndex = 19
        Me.LabelControl25.Text = "Από:"
        '
        'LabelControl24
        '
        Me.LabelControl24.Location = New System.Drawing.Point(5, 107)
        Me.LabelControl24.Name = "LabelControl24"
        Me.LabelControl24.Size = New System.Drawing.Size(94, 13)
        Me.LabelControl24.TabIndex = 19
        Me.LabelControl24.Text = "Σκοπός Διακίνησης:"
        '
        'LabelControl20
        '
        Me.LabelControl20.Location = New System.Drawing.Point(6, 55)
        Me.LabelControl20.Name = "LabelControl20"
        Me.LabelControl20.Size = New System.Drawing.Size(65, 13)
        Me.LabelControl20.TabIndex = 19
        Me.LabelControl20.Text = "Παραστατικό:"
        '
        'LabelControl1
        '
        Me.LabelControl1.Location = New System.Drawing.Point(5, 29)
        Me.LabelControl1.Name = "LabelControl1"
        Me.LabelControl1.Size = New System.Drawing.Size(43, 13)
        Me.LabelControl1.TabIndex = 19
        Me.LabelControl1.Text = "Κωδικός:"
        '
        'TXT_Kwdikos
        '
        Me.TXT_Kwdikos.Location = New System.Drawing.Point(107, 26)
        Me.TXT_Kwdikos.Name = "TXT_Kwdikos"
        Me.TXT_Kwdikos.Properties.NullText = "Νέος..."
        Me.TXT_Kwdikos.Properties.ReadOnly = True
        Me.TXT_Kwdikos.Size = New System.Drawing.Size(513, 20)
        Me.TXT_Kwdikos.TabIndex = 1
        Me.TXT_Kwdikos.TabStop = False
        '
        'Group_OK_Cancel
        '
        Me.Group_OK_Cancel.Controls.Add(Me.BTN_Cancel)
        Me.Group_OK_Cancel.Controls.Add(Me.BTN_OK)
        Me.Group_OK_Cancel.Location = New System.Drawing.Point(6, 553)
        Me.Group_OK_Cancel.Name = "Group_OK_Cancel"
        Me.Group_OK_Cancel.ShowCaption = False
        Me.Group_OK_Cancel.Size = New System.Drawing.Size(1301, 34)
        Me.Group_OK_Cancel.TabIndex = 4
        Me.Group_OK_Cancel.TabStop = True
        Me.Group_OK_Cancel.Text = "GroupControl1"
        Me.Group_OK_Cancel.ToolTipController = Me.DefaultToolTipController1.DefaultController
        '
        'BTN_Cancel
        '
        Me.BTN_Cancel.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.BTN_Cancel.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.BTN_Cancel.ImageOptions.Image = CType(resources.GetObject("BTN_Cancel.ImageOptions.Image"), System.Drawing.Image)
        Me.BTN_Cancel.Location = New System.Drawing.Point(1151, 5)
        Me.BTN_Cancel.Name = "BTN_Cancel"
        Me.BTN_Cancel.Size = New System.Drawing.Size(145, 24)
        Me.BTN_Cancel.TabIndex = 2
        Me.BTN_Cancel.Text = "Έξοδος"
        '
        'BTN_OK
        '
        Me.BTN_OK.ImageOptions.Image = CType(resources.GetObject("BTN_OK.ImageOptions.Image"), System.Drawing.Image)
        Me.BTN_OK.Location = New System.Drawing.Point(5, 5)
        Me.BTN_OK.Name = "BTN_OK"
        Me.BTN_OK.Size = New System.Drawing.Size(145, 24)
        Me.BTN_OK.TabIndex = 1
        Me.BTN_OK.Text = "Καταχώρηση"
        '
        'GroupControl2
        '
        Me.GroupControl2.AppearanceCaption.BorderColor = DevExpress.LookAndFeel.DXSkinColors.FillColors.Primary
        Me.GroupControl2.AppearanceCaption.Options.UseBorderColor = True
        Me.GroupControl2.Controls.Add(Me.BTN_Tim_Ypokatasthma_Reset)
        Me.GroupControl2.Controls.Add(Me.CHK_Tim_Times_Me_FPA)
        Me.GroupControl2.Controls.Add(Me.MEMO_Tim_Shmeiwseis)
        Me.GroupControl2.Controls.Add(Me.LUE_Tim_Oxhma)
        Me.GroupControl2.Controls.Add(Me.LUE_Tim_Pros)
        Me.GroupControl2.Controls.Add(Me.LUE_Tim_Apo)
        Me.GroupControl2.Controls.Add(Me.LUE_Tim_Skopos_Diakinhshs)
        Me.GroupControl2.Controls.Add(Me.LUE_Tim_Katastash)
        Me.GroupControl2.Controls.Add(Me.LUE_Tim_Tropos_Eisprakshs)
        Me.GroupControl2.Controls.Add(Me.LUE_Tim_Kathestws_FPA)
        Me.GroupControl2.Controls.Add(Me.LUE_Tim_Parastatiko)
        Me.GroupControl2.Controls.Add(Me.LUE_Tim_Apothikh)
        Me.GroupControl2.Controls.Add(Me.LabelControl45)
        Me.GroupControl2.Controls.Add(Me.LUE_Tim_Ypokatasthma)
        Me.GroupControl2.Controls.Add(Me.LUE_Tim_Katasthma)
        Me.GroupControl2.Controls.Add(Me.LabelControl53)
        Me.GroupControl2.Controls.Add(Me.LabelControl52)
        Me.GroupControl2.Controls.Add(Me.LabelControl51)
        Me.GroupControl2.Controls.Add(Me.LabelControl50)
        Me.GroupControl2.Controls.Add(Me.LabelControl49)
        Me.GroupControl2.Controls.Add(Me.LabelControl48)
        Me.GroupControl2.Controls.Add(Me.LabelControl47)
        Me.GroupControl2.Controls.Add(Me.LabelControl46)
        Me.GroupControl2.Controls.Add(Me.LabelControl44)
        Me.GroupControl2.Controls.Add(Me.LabelControl43)
        Me.GroupControl2.Controls.Add(Me.LabelControl42)
        Me.GroupControl2.Controls.Add(Me.LabelControl41)
        Me.GroupControl2.Controls.Add(Me.LabelControl40)
        Me.GroupControl2.Controls.Add(Me.LUE_Tim_Pelaths)
        Me.GroupControl2.Controls.Add(Me.TXT_Tim_Katastash_kwd)
        Me.GroupControl2.Controls.Add(Me.LabelControl19)
        Me.GroupControl2.Controls.Add(Me.LabelControl18)
        Me.GroupControl2.Controls.Add(Me.TXT_Tim_Tropos_Eisprakshs_kwd)
        Me.GroupControl2.Controls.Add(Me.LabelControl17)
        Me.GroupControl2.Controls.Add(Me.TXT_Tim_Kathestws_FPA_kwd)
        Me.GroupControl2.Controls.Add(Me.TXT_Tim_Parastatiko_Kwd)
        Me.GroupControl2.Controls.Add(Me.TXT_Tim_Ypokatasthma_kwd)
        Me.GroupControl2.Controls.Add(Me.TXT_Tim_Pelaths_kwd)
        Me.GroupControl2.Controls.Add(Me.LabelControl5)
        Me.GroupControl2.Controls.Add(Me.TXT_Tim_Apothikh_kwd)
        Me.GroupControl2.Controls.Add(Me.LabelControl10)
        Me.GroupControl2.Controls.Add(Me.TXT_Tim_Katasthma_kwd)
        Me.GroupControl2.Controls.Add(Me.LabelControl3)
        Me.GroupControl2.Controls.Add(Me.LabelControl2)
        Me.GroupControl2.Controls.Add(Me.TXT_Tim_Oxhma_kwd)
        Me.GroupControl2.Controls.Add(Me.LabelControl7)
        Me.GroupControl2.Controls.Add(Me.LabelControl6)
        Me.GroupControl2.Controls.Add(Me.TXT_Tim_Pros_kwd)
        Me.GroupControl2.Controls.Add(Me.LabelControl14)
        Me.GroupControl2.Controls.Add(Me.LabelControl9)
        Me.GroupControl2.Controls.Add(Me.TXT_Tim_Apo_kwd)
        Me.GroupControl2.Controls.Add(Me.TXT_Tim_Skopos_Diakinhshs_kwd)
        Me.GroupControl2.Controls.Add(Me.LabelControl11)
        Me.GroupControl2.Controls.Add(Me.LabelControl13)
        Me.GroupControl2.Controls.Add(Me.LabelControl12)
        Me.GroupControl2.Location = New System.Drawing.Point(659, 6)
        Me.GroupControl2.Name = "GroupControl2"
        Me.GroupControl2.Size = New System.Drawing.Size(648, 542)
        Me.GroupControl2.TabIndex = 3
        Me.GroupControl2.TabStop = True
        Me.GroupControl2.Text = "Προεπιλογές Παραγγελίας (Για τιμολόγηση στον ΕΟΠΥΥ)"
        Me.GroupControl2.ToolTipController = Me.DefaultToolTipController1.DefaultController
        '
        'BTN_Tim_Ypokatasthma_Reset
        '
        Me.BTN_Tim_Ypokatasthma_Reset.ImageOptions.Image = CType(resources.GetObject("BTN_Tim_Ypokatasthma_Reset.ImageOptions.Image"), System.Drawing.Image)
        Me.BTN_Tim_Ypokatasthma_Reset.ImageOptions.Location = DevExpress.XtraEditors.ImageLocation.MiddleLeft
        Me.BTN_Tim_Ypokatasthma_Reset.Location = New System.Drawing.Point(594, 52)
        Me.BTN_Tim_Ypokatasthma_Reset.Name = "BTN_Tim_Ypokatasthma_Reset"
        Me.BTN_Tim_Ypokatasthma_Reset.PaintStyle = DevExpress.XtraEditors.Controls.PaintStyles.Light
        Me.BTN_Tim_Ypokatasthma_Reset.ShowFocusRectangle = DevExpress.Utils.DefaultBoolean.[False]
        Me.BTN_Tim_Ypokatasthma_Reset.Size = New System.Drawing.Size(23, 20)
        Me.BTN_Tim_Ypokatasthma_Reset.TabIndex = 15
        Me.BTN_Tim_Ypokatasthma_Reset.ToolTipIconType = DevExpress.Utils.ToolTipIconType.Hand
        Me.BTN_Tim_Ypokatasthma_Reset.ToolTipTitle = "Αντιγραφή στον Clipboard"
        '
        'CHK_Tim_Times_Me_FPA
        '
        Me.CHK_Tim_Times_Me_FPA.Location = New System.Drawing.Point(173, 130)
        Me.CHK_Tim_Times_Me_FPA.Name = "CHK_Tim_Times_Me_FPA"
        Me.CHK_Tim_Times_Me_FPA.Properties.Caption = ""
        Me.CHK_Tim_Times_Me_FPA.Size = New System.Drawing.Size(17, 20)
        Me.CHK_Tim_Times_Me_FPA.TabIndex = 5
        '
        'MEMO_Tim_Shmeiwseis
        '
        Me.MEMO_Tim_Shmeiwseis.Location = New System.Drawing.Point(173, 364)
        Me.MEMO_Tim_Shmeiwseis.Name = "MEMO_Tim_Shmeiwseis"
        Me.MEMO_Tim_Shmeiwseis.Properties.MaxLength = 250
        Me.MEMO_Tim_Shmeiwseis.Size = New System.Drawing.Size(447, 172)
        Me.MEMO_Tim_Shmeiwseis.TabIndex = 14
        '
        'LUE_Tim_Oxhma
        '
        Me.LUE_Tim_Oxhma.Location = New System.Drawing.Point(173, 286)
        Me.LUE_Tim_Oxhma.Name = "LUE_Tim_Oxhma"
        Me.LUE_Tim_Oxhma.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.LUE_Tim_Oxhma.Properties.NullText = "[Δεν έχετε επιλέξει Όχημα Αποστολής...]"
        Me.LUE_Tim_Oxhma.Properties.PopupFilterMode = DevExpress.XtraEditors.PopupFilterMode.Contains
        Me.LUE_Tim_Oxhma.Properties.SearchMode = DevExpress.XtraEditors.Controls.SearchMode.AutoFilter
        Me.LUE_Tim_Oxhma.Size = New System.Drawing.Size(447, 20)
        Me.LUE_Tim_Oxhma.TabIndex = 11
        '
        'LUE_Tim_Pros
        '
        Me.LUE_Tim_Pros.Location = New System.Drawing.Point(173, 260)
        Me.LUE_Tim_Pros.Name = "LUE_Tim_Pros"
        Me.LUE_Tim_Pros.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.LUE_Tim_Pros.Properties.NullText = "[Δεν έχετε επιλέξει Τόπο Προορισμού...]"
        Me.LUE_Tim_Pros.Properties.PopupFilterMode = DevExpress.XtraEditors.PopupFilterMode.Contains
        Me.LUE_Tim_Pros.Properties.SearchMode = DevExpress.XtraEditors.Controls.SearchMode.AutoFilter
        Me.LUE_Tim_Pros.Size = New System.Drawing.Size(447, 20)
        Me.LUE_Tim_Pros.TabIndex = 10
        '
        'LUE_Tim_Apo
        '
        Me.LUE_Tim_Apo.Location = New System.Drawing.Point(173, 234)
        Me.LUE_Tim_Apo.Name = "LUE_Tim_Apo"
        Me.LUE_Tim_Apo.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.LUE_Tim_Apo.Properties.NullText = "[Δεν έχετε επιλέξει Τόπο Προέλευσης...]"
        Me.LUE_Tim_Apo.Properties.PopupFilterMode = DevExpress.XtraEditors.PopupFilterMode.Contains
        Me.LUE_Tim_Apo.Properties.SearchMode = DevExpress.XtraEditors.Controls.SearchMode.AutoFilter
        Me.LUE_Tim_Apo.Size = New System.Drawing.Size(447, 20)
        Me.LUE_Tim_Apo.TabIndex = 9
        '
        'LUE_Tim_Skopos_Diakinhshs
        '
        Me.LUE_Tim_Skopos_Diakinhshs.Location = New System.Drawing.Point(173, 208)
        Me.LUE_Tim_Skopos_Diakinhshs.Name = "LUE_Tim_Skopos_Diakinhshs"
        Me.LUE_Tim_Skopos_Diakinhshs.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.LUE_Tim_Skopos_Diakinhshs.Properties.NullText = "[Δεν έχετε επιλέξει Σκοπό Διακίνησης...]"
        Me.LUE_Tim_Skopos_Diakinhshs.Properties.PopupFilterMode = DevExpress.XtraEditors.PopupFilterMode.Contains
        Me.LUE_Tim_Skopos_Diakinhshs.Properties.SearchMode = DevExpress.XtraEditors.Controls.SearchMode.AutoFilter
        Me.LUE_Tim_Skopos_Diakinhshs.Size = New System.Drawing.Size(447, 20)
        Me.LUE_Tim_Skopos_Diakinhshs.TabIndex = 8
        '
        'LUE_Tim_Katastash
        '
        Me.LUE_Tim_Katastash.Location = New System.Drawing.Point(173, 182)
        Me.LUE_Tim_Katastash.Name = "LUE_Tim_Katastash"
        Me.LUE_Tim_Katastash.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.LUE_Tim_Katastash.Properties.NullText = "[Δεν έχετε επιλέξει Κατάσταση...]"
        Me.LUE_Tim_Katastash.Properties.PopupFilterMode = DevExpress.XtraEditors.PopupFilterMode.Contains
        Me.LUE_Tim_Katastash.Properties.SearchMode = DevExpress.XtraEditors.Controls.SearchMode.AutoFilter
        Me.LUE_Tim_Katastash.Size = New System.Drawing.Size(447, 20)
        Me.LUE_Tim_Katastash.TabIndex = 7
        '
        'LUE_Tim_Tropos_Eisprakshs
        '
        Me.LUE_Tim_Tropos_Eisprakshs.Location = New System.Drawing.Point(173, 156)
        Me.LUE_Tim_Tropos_Eisprakshs.Name = "LUE_Tim_Tropos_Eisprakshs"
        Me.LUE_Tim_Tropos_Eisprakshs.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.LUE_Tim_Tropos_Eisprakshs.Properties.NullText = "[Δεν έχετε επιλέξει Τρόπο Είσπραξης...]"
        Me.LUE_Tim_Tropos_Eisprakshs.Properties.PopupFilterMode = DevExpress.XtraEditors.PopupFilterMode.Contains
        Me.LUE_Tim_Tropos_Eisprakshs.Properties.SearchMode = DevExpress.XtraEditors.Controls.SearchMode.AutoFilter
        Me.LUE_Tim_Tropos_Eisprakshs.Size = New System.Drawing.Size(447, 20)
        Me.LUE_Tim_Tropos_Eisprakshs.TabIndex = 6
        '
        'LUE_Tim_Kathestws_FPA
        '
        Me.LUE_Tim_Kathestws_FPA.Location = New System.Drawing.Point(173, 104)
        Me.LUE_Tim_Kathestws_FPA.Name = "LUE_Tim_Kathestws_FPA"
        Me.LUE_Tim_Kathestws_FPA.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.LUE_Tim_Kathestws_FPA.Properties.NullText = "[Δεν έχετε επιλέξει Καθεστώς ΦΠΑ..]"
        Me.LUE_Tim_Kathestws_FPA.Properties.PopupFilterMode = DevExpress.XtraEditors.PopupFilterMode.Contains
        Me.LUE_Tim_Kathestws_FPA.Properties.SearchMode = DevExpress.XtraEditors.Controls.SearchMode.AutoFilter
        Me.LUE_Tim_Kathestws_FPA.Size = New System.Drawing.Size(447, 20)
        Me.LUE_Tim_Kathestws_FPA.TabIndex = 4
        '
        'LUE_Tim_Parastatiko
        '
        Me.LUE_Tim_Parastatiko.Location = New System.Drawing.Point(173, 78)
        Me.LUE_Tim_Parastatiko.Name = "LUE_Tim_Parastatiko"
        Me.LUE_Tim_Parastatiko.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.LUE_Tim_Parastatiko.Properties.NullText = "[Δεν έχετε επιλέξει Παραστατικο...]"
        Me.LUE_Tim_Parastatiko.Properties.PopupFilterMode = DevExpress.XtraEditors.PopupFilterMode.Contains
        Me.LUE_Tim_Parastatiko.Properties.SearchMode = DevExpress.XtraEditors.Controls.SearchMode.AutoFilter
        Me.LUE_Tim_Parastatiko.Size = New System.Drawing.Size(447, 20)
        Me.LUE_Tim_Parastatiko.TabIndex = 3
        '
        'LUE_Tim_Apothikh
        '
        Me.LUE_Tim_Apothikh.Enabled = False
        Me.LUE_Tim_Apothikh.Location = New System.Drawing.Point(173, 338)
        Me.LUE_Tim_Apothikh.Name = "LUE_Tim_Apothikh"
        Me.LUE_Tim_Apothikh.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.LUE_Tim_Apothikh.Properties.NullText = "[Δεν έχετε επιλέξει Αποθήκη Κίνησης...]"
        Me.LUE_Tim_Apothikh.Properties.PopupFilterMode = DevExpress.XtraEditors.PopupFilterMode.Contains
        Me.LUE_Tim_Apothikh.Properties.SearchMode = DevExpress.XtraEditors.Controls.SearchMode.AutoFilter
        Me.LUE_Tim_Apothikh.Size = New System.Drawing.Size(447, 20)
        Me.LUE_Tim_Apothikh.TabIndex = 13
        '
        'LabelControl45
        '
        Me.LabelControl45.ImageOptions.Image = CType(resources.GetObject("LabelControl45.ImageOptions.Image"), System.Drawing.Image)
        Me.LabelControl45.Location = New System.Drawing.Point(625, 132)
        Me.LabelControl45.Name = "LabelControl45"
        Me.LabelControl45.Size = New System.Drawing.Size(16, 16)
        ToolTipTitleItem12.ImageOptions.Image = CType(resources.GetObject("resource.Image9"), System.Drawing.Image)
        ToolTipTitleItem12.Text = "Info"
        ToolTipItem12.Text = "<color=Red>Παραστατικό ΕΟΠΥΥ.</color>" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "<color=Teal>Ορ" &
    "ίστε αν οι τιμές κατά την καταχώρηση παραγγελιών προς τον ΕΟΠΥΥ θα συμπεριλαμβ" &
    "άνουν [ΦΠΑ].</color>" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10)
        SuperToolTip12.Items.Add(ToolTipTitleItem12)
        SuperToolTip12.Items.Add(ToolTipSeparatorItem12)
        SuperToolTip12.Items.Add(ToolTipItem12)
        SuperToolTip12.MaxWidth = 500
        Me.LabelControl45.SuperTip = SuperToolTip12
        Me.LabelControl45.TabIndex = 999
        '
        'LUE_Tim_Ypokatasthma
        '
        Me.LUE_Tim_Ypokatasthma.Enabled = False
        Me.LUE_Tim_Ypokatasthma.Location = New System.Drawing.Point(173, 52)
        Me.LUE_Tim_Ypokatasthma.Name = "LUE_Tim_Ypokatasthma"
        Me.LUE_Tim_Ypokatasthma.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.LUE_Tim_Ypokatasthma.Properties.NullText = "[Δεν έχετε επιλέξει Υποκατάστημα Πελάτη..]"
        Me.LUE_Tim_Ypokatasthma.Properties.PopupFilterMode = DevExpress.XtraEditors.PopupFilterMode.Contains
        Me.LUE_Tim_Ypokatasthma.Properties.SearchMode = DevExpress.XtraEditors.Controls.SearchMode.AutoFilter
        Me.LUE_Tim_Ypokatasthma.Size = New System.Drawing.Size(417, 20)
        Me.LUE_Tim_Ypokatasthma.TabIndex = 2
        '
        'LUE_Tim_Katasthma
        '
        Me.LUE_Tim_Katasthma.Enabled = False
        Me.LUE_Tim_Katasthma.Location = New System.Drawing.Point(173, 312)
        Me.LUE_Tim_Katasthma.Name = "LUE_Tim_Katasthma"
        Me.LUE_Tim_Katasthma.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.LUE_Tim_Katasthma.Properties.NullText = "[Δεν έχετε επιλέξει Κατάστημα Κίνησης...]"
        Me.LUE_Tim_Katasthma.Properties.PopupFilterMode = DevExpress.XtraEditors.PopupFilterMode.Contains
        Me.LUE_Tim_Katasthma.Properties.SearchMode = DevExpress.XtraEditors.Controls.SearchMode.AutoFilter
        Me.LUE_Tim_Katasthma.Size = New System.Drawing.Size(447, 20)
        Me.LUE_Tim_Katasthma.TabIndex = 12
        '
        'LabelControl53
        '
        Me.LabelControl53.ImageOptions.Image = CType(resources.GetObject("LabelControl53.ImageOptions.Image"), System.Drawing.Image)
        Me.LabelControl53.Location = New System.Drawing.Point(625, 366)
        Me.LabelControl53.Name = "LabelControl53"
        Me.LabelControl53.Size = New System.Drawing.Size(16, 16)
        ToolTipTitleItem13.ImageOptions.Image = CType(resources.GetObject("resource.Image10"), System.Drawing.Image)
        ToolTipTitleItem13.Text = "Info"
        ToolTipItem13.Text = "<color=Red>Παραστατικό ΕΟΠΥΥ.</color>" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "<color=Teal>Ορί" &
    "στε αν χρειάζεστε [Σημειώσεις] να συμπληρώνονται αυτόματα κατά την καταχώρηση παραγγελιών και τιμολόγηση προς τον ΕΟΠΥΥ.</color>" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10)
        SuperToolTip13.Items.Add(ToolTipTitleItem13)
        SuperToolTip13.Items.Add(ToolTipSeparatorItem13)
        SuperToolTip13.Items.Add(ToolTipItem13)
        SuperToolTip13.MaxWidth = 500
        Me.LabelControl53.SuperTip = SuperToolTip13
        Me.LabelControl53.TabIndex = 999
        '
        'LabelControl52
        '
        Me.LabelControl52.ImageOptions.Image = CType(resources.GetObject("LabelControl52.ImageOptions.Image"), System.Drawing.Image)
        Me.LabelControl52.Location = New System.Drawing.Point(625, 340)
        Me.LabelControl52.Name = "LabelControl52"
        Me.LabelControl52.Size = New System.Drawing.Size(16, 16)
        ToolTipTitleItem14.ImageOptions.Image = CType(resources.GetObject("resource.Image11"), System.Drawing.Image)
        ToolTipTitleItem14.Text = "Info"
        ToolTipItem14.Text = "<color=Red>Παραστατικό ΕΟΠΥΥ.</color>" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "<color=Teal>Ορί" &
    "ζεται αυτόματα σύμφωνα με την [Αποθήκη] που έχετε ορίσει για την Λιανική Πώληση." &
    "</color>"
        SuperToolTip14.Items.Add(ToolTipTitleItem14)
        SuperToolTip14.Items.Add(ToolTipSeparatorItem14)
        SuperToolTip14.Items.Add(ToolTipItem14)
        SuperToolTip14.MaxWidth = 500
        Me.LabelControl52.SuperTip = SuperToolTip14
        Me.LabelControl52.TabIndex = 999
        '
        'LabelControl51
        '
        Me.LabelControl51.ImageOptions.Image = CType(resources.GetObject("LabelControl51.ImageOptions.Image"), System.Drawing.Image)
        Me.LabelControl51.Location = New System.Drawing.Point(625, 314)
        Me.LabelControl51.Name = "LabelControl51"
        Me.LabelControl51.Size = New System.Drawing.Size(16, 16)
        ToolTipTitleItem15.ImageOptions.Image = CType(resources.GetObject("resource.Image12"), System.Drawing.Image)
        ToolTipTitleItem15.Text = "Info"
        ToolTipItem15.Text = "<color=Red>Παραστατικό ΕΟΠΥΥ.</color>" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "<color=Teal>Ορί" &
    "ζεται αυτόματα σύμφωνα με το [Κατάστημα] που έχετε ορίσει για την Λιανική Πώλησ" &
    "η.</color>"
        SuperToolTip15.Items.Add(ToolTipTitleItem15)
        SuperToolTip15.Items.Add(ToolTipSeparatorItem15)
        SuperToolTip15.Items.Add(ToolTipItem15)
        SuperToolTip15.MaxWidth = 500
        Me.LabelControl51.SuperTip = SuperToolTip15
        Me.LabelControl51.TabIndex = 999
        '
        'LabelControl50
        '
        Me.LabelControl50.ImageOptions.Image = CType(resources.GetObject("LabelControl50.ImageOptions.Image"), System.Drawing.Image)
        Me.LabelControl50.Location = New System.Drawing.Point(625, 288)
        Me.LabelControl50.Name = "LabelControl50"
        Me.LabelControl50.Size = New System.Drawing.Size(16, 16)
        ToolTipTitleItem16.ImageOptions.Image = CType(resources.GetObject("resource.Image13"), System.Drawing.Image)
        ToolTipTitleItem16.Text = "Info"
        ToolTipItem16.Text = "<color=Red>Παραστατικό ΕΟΠΥΥ.</color>" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "<color=Teal>Ορί" &
    "στε το επιθυμητό ['Οχημα / Αριθμό Οχήματος] για την καταχώρηση παραγγελιών και " &
    "τιμολόγηση προς τον ΕΟΠΥΥ.</color>"
        SuperToolTip16.Items.Add(ToolTipTitleItem16)
        SuperToolTip16.Items.Add(ToolTipSeparatorItem16)
        SuperToolTip16.Items.Add(ToolTipItem16)
        SuperToolTip16.MaxWidth = 500
        Me.LabelControl50.SuperTip = SuperToolTip16
        Me.LabelControl50.TabIndex = 999
        '
        'LabelControl49
        '
        Me.LabelControl49.ImageOptions.Image = CType(resources.GetObject("LabelControl49.ImageOptions.Image"), System.Drawing.Image)
        Me.LabelControl49.Location = New System.Drawing.Point(625, 262)
        Me.LabelControl49.Name = "LabelControl49"
        Me.LabelControl49.Size = New System.Drawing.Size(16, 16)
        ToolTipTitleItem17.ImageOptions.Image = CType(resources.GetObject("resource.Image14"), System.Drawing.Image)
        ToolTipTitleItem17.Text = "Info"
        ToolTipItem17.Text = resources.GetString("ToolTipItem15.Text")
        SuperToolTip17.Items.Add(ToolTipTitleItem17)
        SuperToolTip17.Items.Add(ToolTipSeparatorItem17)
        SuperToolTip17.Items.Add(ToolTipItem17)
        SuperToolTip17.MaxWidth = 500
        Me.LabelControl49.SuperTip = SuperToolTip17
        Me.LabelControl49.TabIndex = 999
        '
        'LabelControl48
        '
        Me.LabelControl48.ImageOptions.Image = CType(resources.GetObject("LabelControl48.ImageOptions.Image"), System.Drawing.Image)
        Me.LabelControl48.Location = New System.Drawing.Point(625, 236)
        Me.LabelControl48.Name = "LabelControl48"
        Me.LabelControl48.Size = New System.Drawing.Size(16, 16)
        ToolTipTitleItem18.ImageOptions.Image = CType(resources.GetObject("resource.Image15"), System.Drawing.Image)
        ToolTipTitleItem18.Text = "Info"
        ToolTipItem18.Text = resources.GetString("ToolTipItem16.Text")
        SuperToolTip18.Items.Add(ToolTipTitleItem18)
        SuperToolTip18.Items.Add(ToolTipSeparatorItem18)
        SuperToolTip18.Items.Add(ToolTipItem18)
        SuperToolTip18.MaxWidth = 500
        Me.LabelControl48.SuperTip = SuperToolTip18
        Me.LabelControl48.TabIndex = 999
        '
        'LabelControl47
        '
        Me.LabelControl47.ImageOptions.Image = CType(resources.GetObject("LabelControl47.ImageOptions.Image"), System.Drawing.Image)
        Me.LabelControl47.Location = New System.Drawing.Point(625, 210)
        Me.LabelControl47.Name = "LabelControl47"
        Me.LabelControl47.Size = New System.Drawing.Size(16, 16)
        ToolTipTitleItem19.ImageOptions.Image = CType(resources.GetObject("resource.Image16"), System.Drawing.Image)
        ToolTipTitleItem19.Text = "Info"
        ToolTipItem19.Text = "<color=Red>Παραστατικό ΕΟΠΥΥ.</color>" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "<color=Teal>Ορίσ" &
    "τε τον επιθυμητό [Σκοπό Διακίνησης] για την καταχώρηση παραγγελιών και τιμολόγη" &
    "ση προς τον ΕΟΠΥΥ.</color>"
        SuperToolTip19.Items.Add(ToolTipTitleItem19)
        SuperToolTip19.Items.Add(ToolTipSeparatorItem19)
        SuperToolTip19.Items.Add(ToolTipItem19)
        SuperToolTip19.MaxWidth = 500
        Me.LabelControl47.SuperTip = SuperToolTip19
        Me.LabelControl47.TabIndex = 999
        '
        'LabelControl46
        '
        Me.LabelControl46.ImageOptions.Image = CType(resources.GetObject("LabelControl46.ImageOptions.Image"), System.Drawing.Image)
        Me.LabelControl46.Location = New System.Drawing.Point(625, 184)
        Me.LabelControl46.Name = "LabelControl46"
        Me.LabelControl46.Size = New System.Drawing.Size(16, 16)
        ToolTipTitleItem20.ImageOptions.Image = CType(resources.GetObject("resource.Image17"), System.Drawing.Image)
        ToolTipTitleItem20.Text = "Info"
        ToolTipItem20.Text = "<color=Red>Παραστατικό ΕΟΠΥΥ.</color>" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "<color=Teal>Ορίσ" &
    "τε την επιθυμητή [Αρχική Κατάσταση] για την καταχώρηση παραγγελιών και τιμολόγη" &
    "ση προς τον ΕΟΠΥΥ.</color>"
        SuperToolTip20.Items.Add(ToolTipTitleItem20)
        SuperToolTip20.Items.Add(ToolTipSeparatorItem20)
        SuperToolTip20.Items.Add(ToolTipItem20)
        SuperToolTip20.MaxWidth = 500
        Me.LabelControl46.SuperTip = SuperToolTip20
        Me.LabelControl46.TabIndex = 999
        '
        'LabelControl44
        '
        Me.LabelControl44.ImageOptions.Image = CType(resources.GetObject("LabelControl44.ImageOptions.Image"), System.Drawing.Image)
        Me.LabelControl44.Location = New System.Drawing.Point(625, 158)
        Me.LabelControl44.Name = "LabelControl44"
        Me.LabelControl44.Size = New System.Drawing.Size(16, 16)
        ToolTipTitleItem21.ImageOptions.Image = CType(resources.GetObject("resource.Image18"), System.Drawing.Image)
        ToolTipTitleItem21.Text = "Info"
        ToolTipItem21.Text = "<color=Red>Παραστατικό ΕΟΠΥΥ.</color>" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "<color=Teal>Ορίσ" &
    "τε τον επιθυμητό [Τρόπο Είσπραξης] για την καταχώρηση παραγγελιών και τιμολόγησ" &
    "η προς τον ΕΟΠΥΥ.</color>"
        SuperToolTip21.Items.Add(ToolTipTitleItem21)
        SuperToolTip21.Items.Add(ToolTipSeparatorItem21)
        SuperToolTip21.Items.Add(ToolTipItem21)
        SuperToolTip21.MaxWidth = 500
        Me.LabelControl44.SuperTip = SuperToolTip21
        Me.LabelControl44.TabIndex = 999
        '
        'LabelControl43
        '
        Me.LabelControl43.ImageOptions.Image = CType(resources.GetObject("LabelControl43.ImageOptions.Image"), System.Drawing.Image)
        Me.LabelControl43.Location = New System.Drawing.Point(625, 106)
        Me.LabelControl43.Name = "LabelControl43"
        Me.LabelControl43.Size = New System.Drawing.Size(16, 16)
        ToolTipTitleItem22.ImageOptions.Image = CType(resources.GetObject("resource.Image19"), System.Drawing.Image)
        ToolTipTitleItem22.Text = "Info"
        ToolTipItem22.Text = "<color=Red>Παραστατικό ΕΟΠΥΥ.</color>" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "<color=Teal>Ορί" &
    "στε το επιθυμητό [Καθεστώς ΦΠΑ] για την καταχώρηση παραγγελιών και τιμολόγηση " &
    "προς τον ΕΟΠΥΥ.</color>"
        SuperToolTip22.Items.Add(ToolTipTitleItem22)
        SuperToolTip22.Items.Add(ToolTipSeparatorItem22)
        SuperToolTip22.Items.Add(ToolTipItem22)
        SuperToolTip22.MaxWidth = 500
        Me.LabelControl43.SuperTip = SuperToolTip22
        Me.LabelControl43.TabIndex = 999
        '
        'LabelControl42
        '
        Me.LabelControl42.ImageOptions.Image = CType(resources.GetObject("LabelControl42.ImageOptions.Image"), System.Drawing.Image)
        Me.LabelControl42.Location = New System.Drawing.Point(625, 80)
        Me.LabelControl42.Name = "LabelControl42"
        Me.LabelControl42.Size = New System.Drawing.Size(16, 16)
        ToolTipTitleItem23.ImageOptions.Image = CType(resources.GetObject("resource.Image20"), System.Drawing.Image)
        ToolTipTitleItem23.Text = "Info"
        ToolTipItem23.Text = "<color=Red>Παραστατικό ΕΟΠΥΥ.</color>" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "<color=Teal>Ορί" &
    "στε το επιθυμητό [Παραστατικό] για την καταχώρηση παραγγελιών και τιμολόγηση πρ" &
    "ος τον ΕΟΠΥΥ.</color>"
        SuperToolTip23.Items.Add(ToolTipTitleItem23)
        SuperToolTip23.Items.Add(ToolTipSeparatorItem23)
        SuperToolTip23.Items.Add(ToolTipItem23)
        SuperToolTip23.MaxWidth = 500
        Me.LabelControl42.SuperTip = SuperToolTip23
        Me.LabelControl42.TabIndex = 999
        '
        'LabelControl41
        '
        Me.LabelControl41.ImageOptions.Image = CType(resources.GetObject("LabelControl41.ImageOptions.Image"), System.Drawing.Image)
        Me.LabelControl41.Location = New System.Drawing.Point(625, 54)
        Me.LabelControl41.Name = "LabelControl41"
        Me.LabelControl41.Size = New System.Drawing.Size(16, 16)
        ToolTipTitleItem24.ImageOptions.Image = CType(resources.GetObject("resource.Image21"), System.Drawing.Image)
        ToolTipTitleItem24.Text = "Info"
        ToolTipItem24.Text = "<color=Red>Παραστατικό ΕΟΠΥΥ.</color>" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "<color=Teal>Ορί" &
    "στε το [Υποκατάστημα Πελάτη] (αν υπάρχει) που αντιπροσωπεύει τον ΕΟΠΥΥ.</color>" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10)
        SuperToolTip24.Items.Add(ToolTipTitleItem24)
        SuperToolTip24.Items.Add(ToolTipSeparatorItem24)
        SuperToolTip24.Items.Add(ToolTipItem24)
        SuperToolTip24.MaxWidth = 500
        Me.LabelControl41.SuperTip = SuperToolTip24
        Me.LabelControl41.TabIndex = 999
        '
        'LabelControl40
        '
        Me.LabelControl40.ImageOptions.Image = CType(resources.GetObject("LabelControl40.ImageOptions.Image"), System.Drawing.Image)
        Me.LabelControl40.Location = New System.Drawing.Point(625, 28)
        Me.LabelControl40.Name = "LabelControl40"
        Me.LabelControl40.Size = New System.Drawing.Size(16, 16)
        ToolTipTitleItem25.ImageOptions.Image = CType(resources.GetObject("resource.Image22"), System.Drawing.Image)
        ToolTipTitleItem25.Text = "Info"
        ToolTipItem25.Text = "<color=Red>Παραστατικό ΕΟΠΥΥ.</color>" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "<color=Teal>Ορί" &
    "στε τον [Πελάτη] που αντιπροσωπεύει τον ΕΟΠΥΥ.</color>" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10)
        SuperToolTip25.Items.Add(ToolTipTitleItem25)
        SuperToolTip25.Items.Add(ToolTipSeparatorItem25)
        SuperToolTip25.Items.Add(ToolTipItem25)
        SuperToolTip25.MaxWidth = 500
        Me.LabelControl40.SuperTip = SuperToolTip25
        Me.LabelControl40.TabIndex = 999
        '
        'LUE_Tim_Pelaths
        '
        Me.LUE_Tim_Pelaths.Location = New System.Drawing.Point(173, 26)
        Me.LUE_Tim_Pelaths.Name = "LUE_Tim_Pelaths"
        Me.LUE_Tim_Pelaths.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.LUE_Tim_Pelaths.Properties.NullText = "[Δεν έχετε επιλέξει Πελάτη...]"
        Me.LUE_Tim_Pelaths.Properties.PopupFilterMode = DevExpress.XtraEditors.PopupFilterMode.Contains
        Me.LUE_Tim_Pelaths.Properties.SearchMode = DevExpress.XtraEditors.Controls.SearchMode.AutoFilter
        Me.LUE_Tim_Pelaths.Size = New System.Drawing.Size(447, 20)
        Me.LUE_Tim_Pelaths.TabIndex = 1
        '
        'TXT_Tim_Katastash_kwd
        '
        Me.TXT_Tim_Katastash_kwd.Location = New System.Drawing.Point(107, 182)
        Me.TXT_Tim_Katastash_kwd.Name = "TXT_Tim_Katastash_kwd"
        Me.TXT_Tim_Katastash_kwd.Properties.Appearance.Options.UseTextOptions = True
        Me.TXT_Tim_Katastash_kwd.Properties.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.TXT_Tim_Katastash_kwd.Properties.ReadOnly = True
        Me.TXT_Tim_Katastash_kwd.Size = New System.Drawing.Size(60, 20)
        Me.TXT_Tim_Katastash_kwd.TabIndex = 18
        Me.TXT_Tim_Katastash_kwd.TabStop = False
        '
        'LabelControl19
        '
        Me.LabelControl19.Location = New System.Drawing.Point(5, 367)
        Me.LabelControl19.Name = "LabelControl19"
        Me.LabelControl19.Size = New System.Drawing.Size(55, 13)
        Me.LabelControl19.TabIndex = 19
        Me.LabelControl19.Text = "Σημειώσεις:"
        '
        'LabelControl18
        '
        Me.LabelControl18.Location = New System.Drawing.Point(5, 341)
        Me.LabelControl18.Name = "LabelControl18"
        Me.LabelControl18.Size = New System.Drawing.Size(87, 13)
        Me.LabelControl18.TabIndex = 19
        Me.LabelControl18.Text = "Αποθήκη Κίνησης:"
        '
        'TXT_Tim_Tropos_Eisprakshs_kwd
        '
        Me.TXT_Tim_Tropos_Eisprakshs_kwd.Location = New System.Drawing.Point(107, 156)
        Me.TXT_Tim_Tropos_Eisprakshs_kwd.Name = "TXT_Tim_Tropos_Eisprakshs_kwd"
        Me.TXT_Tim_Tropos_Eisprakshs_kwd.Properties.Appearance.Options.UseTextOptions = True
        Me.TXT_Tim_Tropos_Eisprakshs_kwd.Properties.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.TXT_Tim_Tropos_Eisprakshs_kwd.Properties.ReadOnly = True
        Me.TXT_Tim_Tropos_Eisprakshs_kwd.Size = New System.Drawing.Size(60, 20)
        Me.TXT_Tim_Tropos_Eisprakshs_kwd.TabIndex = 18
        Me.TXT_Tim_Tropos_Eisprakshs_kwd.TabStop = False
        '
        'LabelControl17
        '
        Me.LabelControl17.Location = New System.Drawing.Point(5, 315)
        Me.LabelControl17.Name = "LabelControl17"
        Me.LabelControl17.Size = New System.Drawing.Size(96, 13)
        Me.LabelControl17.TabIndex = 19
        Me.LabelControl17.Text = "Κατάστημα Κίνησης:"
        '
        'TXT_Tim_Kathestws_FPA_kwd
        '
        Me.TXT_Tim_Kathestws_FPA_kwd.Location = New System.Drawing.Point(107, 104)
        Me.TXT_Tim_Kathestws_FPA_kwd.Name = "TXT_Tim_Kathestws_FPA_kwd"
        Me.TXT_Tim_Kathestws_FPA_kwd.Properties.Appearance.Options.UseTextOptions = True
        Me.TXT_Tim_Kathestws_FPA_kwd.Properties.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.TXT_Tim_Kathestws_FPA_kwd.Properties.ReadOnly = True
        Me.TXT_Tim_Kathestws_FPA_kwd.Size = New System.Drawing.Size(60, 20)
        Me.TXT_Tim_Kathestws_FPA_kwd.TabIndex = 18
        Me.TXT_Tim_Kathestws_FPA_kwd.TabStop = False
        '
        'TXT_Tim_Parastatiko_Kwd
        '
        Me.TXT_Tim_Parastatiko_Kwd.Location = New System.Drawing.Point(107, 78)
        Me.TXT_Tim_Parastatiko_Kwd.Name = "TXT_Tim_Parastatiko_Kwd"
        Me.TXT_Tim_Parastatiko_Kwd.Properties.Appearance.Options.UseTextOptions = True
        Me.TXT_Tim_Parastatiko_Kwd.Properties.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.TXT_Tim_Parastatiko_Kwd.Properties.ReadOnly = True
        Me.TXT_Tim_Parastatiko_Kwd.Size = New System.Drawing.Size(60, 20)
        Me.TXT_Tim_Parastatiko_Kwd.TabIndex = 18
        Me.TXT_Tim_Parastatiko_Kwd.TabStop = False
        '
        'TXT_Tim_Ypokatasthma_kwd
        '
        Me.TXT_Tim_Ypokatasthma_kwd.Location = New System.Drawing.Point(107, 52)
        Me.TXT_Tim_Ypokatasthma_kwd.Name = "TXT_Tim_Ypokatasthma_kwd"
        Me.TXT_Tim_Ypokatasthma_kwd.Properties.Appearance.Options.UseTextOptions = True
        Me.TXT_Tim_Ypokatasthma_kwd.Properties.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.TXT_Tim_Ypokatasthma_kwd.Properties.ReadOnly = True
        Me.TXT_Tim_Ypokatasthma_kwd.Size = New System.Drawing.Size(60, 20)
        Me.TXT_Tim_Ypokatasthma_kwd.TabIndex = 18
        Me.TXT_Tim_Ypokatasthma_kwd.TabStop = False
        '
        'TXT_Tim_Pelaths_kwd
        '
        Me.TXT_Tim_Pelaths_kwd.Location = New System.Drawing.Point(107, 26)
        Me.TXT_Tim_Pelaths_kwd.Name = "TXT_Tim_Pelaths_kwd"
        Me.TXT_Tim_Pelaths_kwd.Properties.Appearance.Options.UseTextOptions = True
        Me.TXT_Tim_Pelaths_kwd.Properties.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.TXT_Tim_Pelaths_kwd.Properties.ReadOnly = True
        Me.TXT_Tim_Pelaths_kwd.Size = New System.Drawing.Size(60, 20)
        Me.TXT_Tim_Pelaths_kwd.TabIndex = 18
        Me.TXT_Tim_Pelaths_kwd.TabStop = False
        '
        'LabelControl5
        '
        Me.LabelControl5.Location = New System.Drawing.Point(5, 81)
        Me.LabelControl5.Name = "LabelControl5"
        Me.LabelControl5.Size = New System.Drawing.Size(65, 13)
        Me.LabelControl5.TabIndex = 19
        Me.LabelControl5.Text = "Παραστατικό:"
        '
        'TXT_Tim_Apothikh_kwd
        '
        Me.TXT_Tim_Apothikh_kwd.Location = New System.Drawing.Point(107, 338)
        Me.TXT_Tim_Apothikh_kwd.Name = "TXT_Tim_Apothikh_kwd"
        Me.TXT_Tim_Apothikh_kwd.Properties.Appearance.Options.UseTextOptions = True
        Me.TXT_Tim_Apothikh_kwd.Properties.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.TXT_Tim_Apothikh_kwd.Properties.ReadOnly = True
        Me.TXT_Tim_Apothikh_kwd.Size = New System.Drawing.Size(60, 20)
        Me.TXT_Tim_Apothikh_kwd.TabIndex = 18
        Me.TXT_Tim_Apothikh_kwd.TabStop = False
        '
        'LabelControl10
        '
        Me.LabelControl10.Location = New System.Drawing.Point(5, 185)
        Me.LabelControl10.Name = "LabelControl10"
        Me.LabelControl10.Size = New System.Drawing.Size(56, 13)
        Me.LabelControl10.TabIndex = 19
        Me.LabelControl10.Text = "Κατάσταση:"
        '
        'TXT_Tim_Katasthma_kwd
        '
        Me.TXT_Tim_Katasthma_kwd.Location = New System.Drawing.Point(107, 312)
        Me.TXT_Tim_Katasthma_kwd.Name = "TXT_Tim_Katasthma_kwd"
        Me.TXT_Tim_Katasthma_kwd.Properties.Appearance.Options.UseTextOptions = True
        Me.TXT_Tim_Katasthma_kwd.Properties.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.TXT_Tim_Katasthma_kwd.Properties.ReadOnly = True
        Me.TXT_Tim_Katasthma_kwd.Size = New System.Drawing.Size(60, 20)
        Me.TXT_Tim_Katasthma_kwd.TabIndex = 18
        Me.TXT_Tim_Katasthma_kwd.TabStop = False
        '
        'LabelControl3
        '
        Me.LabelControl3.Location = New System.Drawing.Point(5, 55)
        Me.LabelControl3.Name = "LabelControl3"
        Me.LabelControl3.Size = New System.Drawing.Size(74, 13)
        Me.LabelControl3.TabIndex = 19
        Me.LabelControl3.Text = "Υποκατάστημα:"
        '
        'LabelControl2
        '
        Me.LabelControl2.Location = New System.Drawing.Point(5, 29)
        Me.LabelControl2.Name = "LabelControl2"
        Me.LabelControl2.Size = New System.Drawing.Size(44, 13)
        Me.LabelControl2.TabIndex = 19
        Me.LabelControl2.Text = "Πελάτης:"
        '
        'TXT_Tim_Oxhma_kwd
        '
        Me.TXT_Tim_Oxhma_kwd.Location = New System.Drawing.Point(107, 286)
        Me.TXT_Tim_Oxhma_kwd.Name = "TXT_Tim_Oxhma_kwd"
        Me.TXT_Tim_Oxhma_kwd.Properties.Appearance.Options.UseTextOptions = True
        Me.TXT_Tim_Oxhma_kwd.Properties.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.TXT_Tim_Oxhma_kwd.Properties.ReadOnly = True
        Me.TXT_Tim_Oxhma_kwd.Size = New System.Drawing.Size(60, 20)
        Me.TXT_Tim_Oxhma_kwd.TabIndex = 18
        Me.TXT_Tim_Oxhma_kwd.TabStop = False
        '
        'LabelControl7
        '
        Me.LabelControl7.Location = New System.Drawing.Point(4, 133)
        Me.LabelControl7.Name = "LabelControl7"
        Me.LabelControl7.Size = New System.Drawing.Size(67, 13)
        Me.LabelControl7.TabIndex = 19
        Me.LabelControl7.Text = "Τιμές με ΦΠΑ:"
        '
        'LabelControl6
        '
        Me.LabelControl6.Location = New System.Drawing.Point(4, 107)
        Me.LabelControl6.Name = "LabelControl6"
        Me.LabelControl6.Size = New System.Drawing.Size(76, 13)
        Me.LabelControl6.TabIndex = 19
        Me.LabelControl6.Text = "Καθεστώς ΦΠΑ:"
        '
        'TXT_Tim_Pros_kwd
        '
        Me.TXT_Tim_Pros_kwd.Location = New System.Drawing.Point(107, 260)
        Me.TXT_Tim_Pros_kwd.Name = "TXT_Tim_Pros_kwd"
        Me.TXT_Tim_Pros_kwd.Properties.Appearance.Options.UseTextOptions = True
        Me.TXT_Tim_Pros_kwd.Properties.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.TXT_Tim_Pros_kwd.Properties.ReadOnly = True
        Me.TXT_Tim_Pros_kwd.Size = New System.Drawing.Size(60, 20)
        Me.TXT_Tim_Pros_kwd.TabIndex = 18
        Me.TXT_Tim_Pros_kwd.TabStop = False
        '
        'LabelControl14
        '
        Me.LabelControl14.Location = New System.Drawing.Point(4, 289)
        Me.LabelControl14.Name = "LabelControl14"
        Me.LabelControl14.Size = New System.Drawing.Size(37, 13)
        Me.LabelControl14.TabIndex = 19
        Me.LabelControl14.Text = "Όχημα:"
        '
        'LabelControl9
        '
        Me.LabelControl9.Location = New System.Drawing.Point(4, 159)
        Me.LabelControl9.Name = "LabelControl9"
        Me.LabelControl9.Size = New System.Drawing.Size(90, 13)
        Me.LabelControl9.TabIndex = 19
        Me.LabelControl9.Text = "Τρόπος Είσπραξης:"
        '
        'TXT_Tim_Apo_kwd
        '
        Me.TXT_Tim_Apo_kwd.Location = New System.Drawing.Point(107, 234)
        Me.TXT_Tim_Apo_kwd.Name = "TXT_Tim_Apo_kwd"
        Me.TXT_Tim_Apo_kwd.Properties.Appearance.Options.UseTextOptions = True
        Me.TXT_Tim_Apo_kwd.Properties.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.TXT_Tim_Apo_kwd.Properties.ReadOnly = True
        Me.TXT_Tim_Apo_kwd.Size = New System.Drawing.Size(60, 20)
        Me.TXT_Tim_Apo_kwd.TabIndex = 18
        Me.TXT_Tim_Apo_kwd.TabStop = False
        '
        'TXT_Tim_Skopos_Diakinhshs_kwd
        '
        Me.TXT_Tim_Skopos_Diakinhshs_kwd.Location = New System.Drawing.Point(107, 208)
        Me.TXT_Tim_Skopos_Diakinhshs_kwd.Name = "TXT_Tim_Skopos_Diakinhshs_kwd"
        Me.TXT_Tim_Skopos_Diakinhshs_kwd.Properties.Appearance.Options.UseTextOptions = True
        Me.TXT_Tim_Skopos_Diakinhshs_kwd.Properties.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.TXT_Tim_Skopos_Diakinhshs_kwd.Properties.ReadOnly = True
        Me.TXT_Tim_Skopos_Diakinhshs_kwd.Size = New System.Drawing.Size(60, 20)
        Me.TXT_Tim_Skopos_Diakinhshs_kwd.TabIndex = 18
        Me.TXT_Tim_Skopos_Diakinhshs_kwd.TabStop = False
        '
        'LabelControl11
        '
        Me.LabelControl11.Location = New System.Drawing.Point(5, 211)
        Me.LabelControl11.Name = "LabelControl11"
        Me.LabelControl11.Size = New System.Drawing.Size(94, 13)
        Me.LabelControl11.TabIndex = 19
        Me.LabelControl11.Text = "Σκοπός Διακίνησης:"
        '
        'LabelControl13
        '
        Me.LabelControl13.Location = New System.Drawing.Point(5, 263)
        Me.LabelControl13.Name = "LabelControl13"
        Me.LabelControl13.Size = New System.Drawing.Size(28, 13)
        Me.LabelControl13.TabIndex = 19
        Me.LabelControl13.Text = "Προς:"
        '
        'LabelControl12
        '
        Me.LabelControl12.Location = New System.Drawing.Point(5, 237)
        Me.LabelControl12.Name = "LabelControl12"
        Me.LabelControl12.Size = New System.Drawing.Size(23, 13)
        Me.LabelControl12.TabIndex = 19
        Me.LabelControl12.Text = "Από:"
        '
        'GroupControl3
        '
        Me.GroupControl3.AppearanceCaption.BorderColor = DevExpress.LookAndFeel.DXSkinColors.FillColors.Primary
        Me.GroupControl3.AppearanceCaption.Options.UseBorderColor = True
        Me.GroupControl3.Controls.Add(Me.MEMO_Esw_Shmeiwseis)
        Me.GroupControl3.Controls.Add(Me.LabelControl55)
        Me.GroupControl3.Controls.Add(Me.LUE_Esw_Parastatiko)
        Me.GroupControl3.Controls.Add(Me.LabelControl59)
        Me.GroupControl3.Controls.Add(Me.TXT_Esw_Parastatiko_Kwd)
        Me.GroupControl3.Controls.Add(Me.LabelControl4)
        Me.GroupControl3.Controls.Add(Me.LabelControl54)
        Me.GroupControl3.Controls.Add(Me.LabelControl8)
        Me.GroupControl3.Controls.Add(Me.LabelControl16)
        Me.GroupControl3.Controls.Add(Me.LabelControl57)
        Me.GroupControl3.Controls.Add(Me.LabelControl21)
        Me.GroupControl3.Controls.Add(Me.LabelControl28)
        Me.GroupControl3.Controls.Add(Me.LUE_Esw_Katastash)
        Me.GroupControl3.Controls.Add(Me.TXT_Esw_Skopos_Diakinhshs_Kwd)
        Me.GroupControl3.Controls.Add(Me.TXT_Esw_Oxhma_Kwd)
        Me.GroupControl3.Controls.Add(Me.LabelControl23)
        Me.GroupControl3.Controls.Add(Me.LUE_Esw_Oxhma)
        Me.GroupControl3.Controls.Add(Me.LUE_Esw_Katasthma)
        Me.GroupControl3.Controls.Add(Me.LUE_Esw_Skopos_Diakinhshs)
        Me.GroupControl3.Controls.Add(Me.TXT_Esw_Katastash_Kwd)
        Me.GroupControl3.Controls.Add(Me.LabelControl56)
        Me.GroupControl3.Controls.Add(Me.TXT_Esw_Katasthma_Kwd)
        Me.GroupControl3.Controls.Add(Me.LabelControl58)
        Me.GroupControl3.Location = New System.Drawing.Point(6, 338)
        Me.GroupControl3.Margin = New System.Windows.Forms.Padding(2, 2, 2, 2)
        Me.GroupControl3.Name = "GroupControl3"
        Me.GroupControl3.Size = New System.Drawing.Size(648, 210)
        Me.GroupControl3.TabIndex = 2
        Me.GroupControl3.TabStop = True
        Me.GroupControl3.Text = "Προεπιλογές Παραγγελίας (Για Εσωτερική Διακίνηση)"
        Me.GroupControl3.ToolTipController = Me.DefaultToolTipController1.DefaultController
        '
        'MEMO_Esw_Shmeiwseis
        '
        Me.MEMO_Esw_Shmeiwseis.Location = New System.Drawing.Point(173, 142)
        Me.MEMO_Esw_Shmeiwseis.Name = "MEMO_Esw_Shmeiwseis"
        Me.MEMO_Esw_Shmeiwseis.Properties.MaxLength = 250
        Me.MEMO_Esw_Shmeiwseis.Size = New System.Drawing.Size(447, 62)
        Me.MEMO_Esw_Shmeiwseis.TabIndex = 6
        '
        'LabelControl55
        '
        Me.LabelControl55.ImageOptions.Image = CType(resources.GetObject("LabelControl55.ImageOptions.Image"), System.Drawing.Image)
        Me.LabelControl55.Location = New System.Drawing.Point(625, 144)
        Me.LabelControl55.Name = "LabelControl55"
        Me.LabelControl55.Size = New System.Drawing.Size(16, 16)
        ToolTipTitleItem26.ImageOptions.Image = CType(resources.GetObject("resource.Image23"), System.Drawing.Image)
        ToolTipTitleItem26.Text = "Info"
        ToolTipItem26.Text = "<color=Red>Παραστατικό Εσωτερικής Διακίνησης.</color>" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "<col" &
    "or=Teal>Ορίστε αν χρειάζεστε [Σημειώσεις] να συμπληρώνονται αυτόματα κατά την κ" &
    "αταχώρηση παραγγελιών Εσωτερικής Διακίνησης.</color>" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10)
        SuperToolTip26.Items.Add(ToolTipTitleItem26)
        SuperToolTip26.Items.Add(ToolTipSeparatorItem26)
        SuperToolTip26.Items.Add(ToolTipItem26)
        SuperToolTip26.MaxWidth = 500
        Me.LabelControl55.SuperTip = SuperToolTip26
        Me.LabelControl55.TabIndex = 999
        '
        'LUE_Esw_Parastatiko
        '
        Me.LUE_Esw_Parastatiko.Location = New System.Drawing.Point(173, 26)
        Me.LUE_Esw_Parastatiko.Name = "LUE_Esw_Parastatiko"
        Me.LUE_Esw_Parastatiko.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.LUE_Esw_Parastatiko.Properties.NullText = "[Δεν έχετε επιλέξει Παραστατικό Κίνησης...]"
        Me.LUE_Esw_Parastatiko.Properties.PopupFilterMode = DevExpress.XtraEditors.PopupFilterMode.Contains
        Me.LUE_Esw_Parastatiko.Properties.SearchMode = DevExpress.XtraEditors.Controls.SearchMode.AutoFilter
        Me.LUE_Esw_Parastatiko.Size = New System.Drawing.Size(447, 20)
        Me.LUE_Esw_Parastatiko.TabIndex = 1
        '
        'LabelControl59
        '
        Me.LabelControl59.ImageOptions.Image = CType(resources.GetObject("LabelControl59.ImageOptions.Image"), System.Drawing.Image)
        Me.LabelControl59.Location = New System.Drawing.Point(625, 121)
        Me.LabelControl59.Name = "LabelControl59"
        Me.LabelControl59.Size = New System.Drawing.Size(16, 16)
        ToolTipTitleItem27.ImageOptions.Image = CType(resources.GetObject("resource.Image24"), System.Drawing.Image)
        ToolTipTitleItem27.Text = "Info"
        ToolTipItem27.Text = "<color=Red>Παραστατικό Εσωτερικής Διακίνησης.</color>" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "<col" &
    "or=Teal>Ορίστε το επιθυμητό [Κατάστημα] κίνησης εμπορευμάτων για την καταχώρηση πα" &
    "ραγγελιών Εσωτερικής Διακίνησης.</color>" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10)
        SuperToolTip27.Items.Add(ToolTipTitleItem27)
        SuperToolTip27.Items.Add(ToolTipSeparatorItem27)
        SuperToolTip27.Items.Add(ToolTipItem27)
        SuperToolTip27.MaxWidth = 500
        Me.LabelControl59.SuperTip = SuperToolTip27
        Me.LabelControl59.TabIndex = 999
        '
        'TXT_Esw_Parastatiko_Kwd
        '
        Me.TXT_Esw_Parastatiko_Kwd.Location = New System.Drawing.Point(107, 26)
        Me.TXT_Esw_Parastatiko_Kwd.Name = "TXT_Esw_Parastatiko_Kwd"
        Me.TXT_Esw_Parastatiko_Kwd.Properties.Appearance.Options.UseTextOptions = True
        Me.TXT_Esw_Parastatiko_Kwd.Properties.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.TXT_Esw_Parastatiko_Kwd.Properties.ReadOnly = True
        Me.TXT_Esw_Parastatiko_Kwd.Size = New System.Drawing.Size(60, 20)
        Me.TXT_Esw_Parastatiko_Kwd.TabIndex = 18
        Me.TXT_Esw_Parastatiko_Kwd.TabStop = False
        '
        'LabelControl4
        '
        Me.LabelControl4.Location = New System.Drawing.Point(5, 29)
        Me.LabelControl4.Name = "LabelControl4"
        Me.LabelControl4.Size = New System.Drawing.Size(65, 13)
        Me.LabelControl4.TabIndex = 19
        Me.LabelControl4.Text = "Παραστατικό:"
        '
        'LabelControl54
        '
        Me.LabelControl54.ImageOptions.Image = CType(resources.GetObject("LabelControl54.ImageOptions.Image"), System.Drawing.Image)
        Me.LabelControl54.Location = New System.Drawing.Point(625, 98)
        Me.LabelControl54.Name = "LabelControl54"
        Me.LabelControl54.Size = New System.Drawing.Size(16, 16)
        ToolTipTitleItem28.ImageOptions.Image = CType(resources.GetObject("resource.Image25"), System.Drawing.Image)
        ToolTipTitleItem28.Text = "Info"
        ToolTipItem28.Text = "<color=Red>Παραστατικό Εσωτερικής Διακίνησης.</color>" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "<col" &
    "or=Teal>Ορίστε το επιθυμητό [Όχημα / Αριθμό Οχήματος] για την καταχώρηση παραγγελ" &
    "ιών Εσωτερικής Διακίνησης.</color>" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10)
        SuperToolTip28.Items.Add(ToolTipTitleItem28)
        SuperToolTip28.Items.Add(ToolTipSeparatorItem28)
        SuperToolTip28.Items.Add(ToolTipItem28)
        SuperToolTip28.MaxWidth = 500
        Me.LabelControl54.SuperTip = SuperToolTip28
        Me.LabelControl54.TabIndex = 999
        '
        'LabelControl8
        '
        Me.LabelControl8.ImageOptions.Image = CType(resources.GetObject("LabelControl8.ImageOptions.Image"), System.Drawing.Image)
        Me.LabelControl8.Location = New System.Drawing.Point(625, 28)
        Me.LabelControl8.Name = "LabelControl8"
        Me.LabelControl8.Size = New System.Drawing.Size(16, 16)
        ToolTipTitleItem29.ImageOptions.Image = CType(resources.GetObject("resource.Image26"), System.Drawing.Image)
        ToolTipTitleItem29.Text = "Info"
        ToolTipItem29.Text = resources.GetString("ToolTipItem27.Text")
        SuperToolTip29.Items.Add(ToolTipTitleItem29)
        SuperToolTip29.Items.Add(ToolTipSeparatorItem29)
        SuperToolTip29.Items.Add(ToolTipItem29)
        SuperToolTip29.MaxWidth = 500
        Me.LabelControl8.SuperTip = SuperToolTip29
        Me.LabelControl8.TabIndex = 999
        '
        'LabelControl16
        '
        Me.LabelControl16.Location = New System.Drawing.Point(5, 76)
        Me.LabelControl16.Name = "LabelControl16"
        Me.LabelControl16.Size = New System.Drawing.Size(94, 13)
        Me.LabelControl16.TabIndex = 19
        Me.LabelControl16.Text = "Σκοπός Διακίνησης:"
        '
        'LabelControl57
        '
        Me.LabelControl57.ImageOptions.Image = CType(resources.GetObject("LabelControl57.ImageOptions.Image"), System.Drawing.Image)
        Me.LabelControl57.Location = New System.Drawing.Point(625, 51)
        Me.LabelControl57.Name = "LabelControl57"
        Me.LabelControl57.Size = New System.Drawing.Size(16, 16)
        ToolTipTitleItem30.ImageOptions.Image = CType(resources.GetObject("resource.Image27"), System.Drawing.Image)
        ToolTipTitleItem30.Text = "Info"
        ToolTipItem30.Text = "<color=Red>Παραστατικό Εσωτερικής Διακίνησης.</color>" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "<col" &
    "or=Teal>Ορίστε την επιθυμητή [Κατάσταση] για την καταχώρηση παραγγελιών Εσωτερικ" &
    "ής Διακίνησης.</color>" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10)
        SuperToolTip30.Items.Add(ToolTipTitleItem30)
        SuperToolTip30.Items.Add(ToolTipSeparatorItem30)
        SuperToolTip30.Items.Add(ToolTipItem30)
        SuperToolTip30.MaxWidth = 500
        Me.LabelControl57.SuperTip = SuperToolTip30
        Me.LabelControl57.TabIndex = 999
        '
        'LabelControl21
        '
        Me.LabelControl21.Location = New System.Drawing.Point(4, 98)
        Me.LabelControl21.Name = "LabelControl21"
        Me.LabelControl21.Size = New System.Drawing.Size(37, 13)
        Me.LabelControl21.TabIndex = 19
        Me.LabelControl21.Text = "Όχημα:"
        '
        'LabelControl28
        '
        Me.LabelControl28.ImageOptions.Image = CType(resources.GetObject("LabelControl28.ImageOptions.Image"), System.Drawing.Image)
        Me.LabelControl28.Location = New System.Drawing.Point(625, 75)
        Me.LabelControl28.Name = "LabelControl28"
        Me.LabelControl28.Size = New System.Drawing.Size(16, 16)
        ToolTipTitleItem31.ImageOptions.Image = CType(resources.GetObject("resource.Image28"), System.Drawing.Image)
        ToolTipTitleItem31.Text = "Info"
        ToolTipItem31.Text = "<color=Red>Παραστατικό Εσωτερικής Διακίνησης.</color>" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "<col" &
    "or=Teal>Ορίστε τον επιθυμητό [Σκοπό Διακίνησης] για την καταχώρηση παραγγελιών Εσ" &
    "ωτερικής Διακίνησης.</color>"
        SuperToolTip31.Items.Add(ToolTipTitleItem31)
        SuperToolTip31.Items.Add(ToolTipSeparatorItem31)
        SuperToolTip31.Items.Add(ToolTipItem31)
        SuperToolTip31.MaxWidth = 500
        Me.LabelControl28.SuperTip = SuperToolTip31
        Me.LabelControl28.TabIndex = 999
        '
        'LUE_Esw_Katastash
        '
        Me.LUE_Esw_Katastash.Location = New System.Drawing.Point(173, 49)
        Me.LUE_Esw_Katastash.Name = "LUE_Esw_Katastash"
        Me.LUE_Esw_Katastash.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.LUE_Esw_Katastash.Properties.NullText = "[Δεν έχετε επιλέξει Κατάσταση...]"
        Me.LUE_Esw_Katastash.Properties.PopupFilterMode = DevExpress.XtraEditors.PopupFilterMode.Contains
        Me.LUE_Esw_Katastash.Properties.SearchMode = DevExpress.XtraEditors.Controls.SearchMode.AutoFilter
        Me.LUE_Esw_Katastash.Size = New System.Drawing.Size(447, 20)
        Me.LUE_Esw_Katastash.TabIndex = 2
        '
        'TXT_Esw_Skopos_Diakinhshs_Kwd
        '
        Me.TXT_Esw_Skopos_Diakinhshs_Kwd.Location = New System.Drawing.Point(107, 73)
        Me.TXT_Esw_Skopos_Diakinhshs_Kwd.Name = "TXT_Esw_Skopos_Diakinhshs_Kwd"
        Me.TXT_Esw_Skopos_Diakinhshs_Kwd.Properties.Appearance.Options.UseTextOptions = True
        Me.TXT_Esw_Skopos_Diakinhshs_Kwd.Properties.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.TXT_Esw_Skopos_Diakinhshs_Kwd.Properties.ReadOnly = True
        Me.TXT_Esw_Skopos_Diakinhshs_Kwd.Size = New System.Drawing.Size(60, 20)
        Me.TXT_Esw_Skopos_Diakinhshs_Kwd.TabIndex = 18
        Me.TXT_Esw_Skopos_Diakinhshs_Kwd.TabStop = False
        '
        'TXT_Esw_Oxhma_Kwd
        '
        Me.TXT_Esw_Oxhma_Kwd.Location = New System.Drawing.Point(107, 96)
        Me.TXT_Esw_Oxhma_Kwd.Name = "TXT_Esw_Oxhma_Kwd"
        Me.TXT_Esw_Oxhma_Kwd.Properties.Appearance.Options.UseTextOptions = True
        Me.TXT_Esw_Oxhma_Kwd.Properties.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.TXT_Esw_Oxhma_Kwd.Properties.ReadOnly = True
        Me.TXT_Esw_Oxhma_Kwd.Size = New System.Drawing.Size(60, 20)
        Me.TXT_Esw_Oxhma_Kwd.TabIndex = 18
        Me.TXT_Esw_Oxhma_Kwd.TabStop = False
        '
        'LabelControl23
        '
        Me.LabelControl23.Location = New System.Drawing.Point(5, 146)
        Me.LabelControl23.Name = "LabelControl23"
        Me.LabelControl23.Size = New System.Drawing.Size(55, 13)
        Me.LabelControl23.TabIndex = 19
        Me.LabelControl23.Text = "Σημειώσεις:"
        '
        'LUE_Esw_Oxhma
        '
        Me.LUE_Esw_Oxhma.Location = New System.Drawing.Point(173, 96)
        Me.LUE_Esw_Oxhma.Name = "LUE_Esw_Oxhma"
        Me.LUE_Esw_Oxhma.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.LUE_Esw_Oxhma.Properties.NullText = "[Δεν έχετε επιλέξει Όχημα Αποστολής...]"
        Me.LUE_Esw_Oxhma.Properties.PopupFilterMode = DevExpress.XtraEditors.PopupFilterMode.Contains
        Me.LUE_Esw_Oxhma.Properties.SearchMode = DevExpress.XtraEditors.Controls.SearchMode.AutoFilter
        Me.LUE_Esw_Oxhma.Size = New System.Drawing.Size(447, 20)
        Me.LUE_Esw_Oxhma.TabIndex = 4
        '
        'LUE_Esw_Katasthma
        '
        Me.LUE_Esw_Katasthma.Enabled = False
        Me.LUE_Esw_Katasthma.Location = New System.Drawing.Point(173, 119)
        Me.LUE_Esw_Katasthma.Name = "LUE_Esw_Katasthma"
        Me.LUE_Esw_Katasthma.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.LUE_Esw_Katasthma.Properties.NullText = "[Δεν έχετε επιλέξει Κατάστημα Κίνησης...]"
        Me.LUE_Esw_Katasthma.Properties.PopupFilterMode = DevExpress.XtraEditors.PopupFilterMode.Contains
        Me.LUE_Esw_Katasthma.Properties.SearchMode = DevExpress.XtraEditors.Controls.SearchMode.AutoFilter
        Me.LUE_Esw_Katasthma.Size = New System.Drawing.Size(447, 20)
        Me.LUE_Esw_Katasthma.TabIndex = 5
        '
        'LUE_Esw_Skopos_Diakinhshs
        '
        Me.LUE_Esw_Skopos_Diakinhshs.Location = New System.Drawing.Point(173, 73)
        Me.LUE_Esw_Skopos_Diakinhshs.Name = "LUE_Esw_Skopos_Diakinhshs"
        Me.LUE_Esw_Skopos_Diakinhshs.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.LUE_Esw_Skopos_Diakinhshs.Properties.NullText = "[Δεν έχετε επιλέξει Σκοπό Διακίνησης...]"
        Me.LUE_Esw_Skopos_Diakinhshs.Properties.PopupFilterMode = DevExpress.XtraEditors.PopupFilterMode.Contains
        Me.LUE_Esw_Skopos_Diakinhshs.Properties.SearchMode = DevExpress.XtraEditors.Controls.SearchMode.AutoFilter
        Me.LUE_Esw_Skopos_Diakinhshs.Size = New System.Drawing.Size(447, 20)
        Me.LUE_Esw_Skopos_Diakinhshs.TabIndex = 3
        '
        'TXT_Esw_Katastash_Kwd
        '
        Me.TXT_Esw_Katastash_Kwd.Location = New System.Drawing.Point(107, 49)
        Me.TXT_Esw_Katastash_Kwd.Name = "TXT_Esw_Katastash_Kwd"
        Me.TXT_Esw_Katastash_Kwd.Properties.Appearance.Options.UseTextOptions = True
        Me.TXT_Esw_Katastash_Kwd.Properties.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.TXT_Esw_Katastash_Kwd.Properties.ReadOnly = True
        Me.TXT_Esw_Katastash_Kwd.Size = New System.Drawing.Size(60, 20)
        Me.TXT_Esw_Katastash_Kwd.TabIndex = 18
        Me.TXT_Esw_Katastash_Kwd.TabStop = False
        '
        'LabelControl56
        '
        Me.LabelControl56.Location = New System.Drawing.Point(6, 53)
        Me.LabelControl56.Name = "LabelControl56"
        Me.LabelControl56.Size = New System.Drawing.Size(56, 13)
        Me.LabelControl56.TabIndex = 19
        Me.LabelControl56.Text = "Κατάσταση:"
        '
        'TXT_Esw_Katasthma_Kwd
        '
        Me.TXT_Esw_Katasthma_Kwd.Location = New System.Drawing.Point(107, 119)
        Me.TXT_Esw_Katasthma_Kwd.Name = "TXT_Esw_Katasthma_Kwd"
        Me.TXT_Esw_Katasthma_Kwd.Properties.Appearance.Options.UseTextOptions = True
        Me.TXT_Esw_Katasthma_Kwd.Properties.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.TXT_Esw_Katasthma_Kwd.Properties.ReadOnly = True
        Me.TXT_Esw_Katasthma_Kwd.Size = New System.Drawing.Size(60, 20)
        Me.TXT_Esw_Katasthma_Kwd.TabIndex = 18
        Me.TXT_Esw_Katasthma_Kwd.TabStop = False
        '
        'LabelControl58
        '
        Me.LabelControl58.Location = New System.Drawing.Point(5, 122)
        Me.LabelControl58.Name = "LabelControl58"
        Me.LabelControl58.Size = New System.Drawing.Size(96, 13)
        Me.LabelControl58.TabIndex = 19
        Me.LabelControl58.Text = "Κατάστημα Κίνησης:"
        '
        'Paraggelies_Proepiloges
        '
        Me.AcceptButton = Me.BTN_OK
        Me.DefaultToolTipController1.SetAllowHtmlText(Me, DevExpress.Utils.DefaultBoolean.[Default])
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.CancelButton = Me.BTN_Cancel
        Me.ClientSize = New System.Drawing.Size(1314, 593)
        Me.Controls.Add(Me.GroupControl3)
        Me.Controls.Add(Me.GroupControl2)
        Me.Controls.Add(Me.Group_OK_Cancel)
        Me.Controls.Add(Me.GroupControl1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.Fixed3D
        Me.IconOptions.Image = CType(resources.GetObject("Paraggelies_Proepiloges.IconOptions.Image"), System.Drawing.Image)
        Me.IconOptions.LargeImage = CType(resources.GetObject("Paraggelies_Proepiloges.IconOptions.LargeImage"), System.Drawing.Image)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "Paraggelies_Proepiloges"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Προεπιλογές Παραγγελιών"
        CType(Me.GroupControl1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupControl1.ResumeLayout(False)
        Me.GroupControl1.PerformLayout()
        CType(Me.MEMO_Lian_Shmeiwseis.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LUE_Lian_Katastash.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LUE_Lian_Parastatiko.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LUE_Lian_Pros.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LUE_Lian_Apo.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LUE_Lian_Skopos_Diakinhshs.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LUE_Lian_Apothikh.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LUE_Lian_Katasthma.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LUE_Lian_Oxhma.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TXT_Lian_Katastash_Kwd.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TXT_Lian_Parastatiko_Kwd.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TXT_Lian_Apothikh_Kwd.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TXT_Lian_Katasthma_Kwd.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TXT_Lian_Oxhma_Kwd.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TXT_Lian_Pros_Kwd.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TXT_Lian_Apo_Kwd.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TXT_Lian_Skopos_Diakinhshs_Kwd.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TXT_Kwdikos.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Group_OK_Cancel, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Group_OK_Cancel.ResumeLayout(False)
        CType(Me.GroupControl2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupControl2.ResumeLayout(False)
        Me.GroupControl2.PerformLayout()
        CType(Me.CHK_Tim_Times_Me_FPA.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.MEMO_Tim_Shmeiwseis.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LUE_Tim_Oxhma.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LUE_Tim_Pros.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LUE_Tim_Apo.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LUE_Tim_Skopos_Diakinhshs.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LUE_Tim_Katastash.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LUE_Tim_Tropos_Eisprakshs.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LUE_Tim_Kathestws_FPA.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LUE_Tim_Parastatiko.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LUE_Tim_Apothikh.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LUE_Tim_Ypokatasthma.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LUE_Tim_Katasthma.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LUE_Tim_Pelaths.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TXT_Tim_Katastash_kwd.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TXT_Tim_Tropos_Eisprakshs_kwd.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TXT_Tim_Kathestws_FPA_kwd.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TXT_Tim_Parastatiko_Kwd.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TXT_Tim_Ypokatasthma_kwd.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TXT_Tim_Pelaths_kwd.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TXT_Tim_Apothikh_kwd.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TXT_Tim_Katasthma_kwd.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TXT_Tim_Oxhma_kwd.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TXT_Tim_Pros_kwd.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TXT_Tim_Apo_kwd.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TXT_Tim_Skopos_Diakinhshs_kwd.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GroupControl3, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupControl3.ResumeLayout(False)
        Me.GroupControl3.PerformLayout()
        CType(Me.MEMO_Esw_Shmeiwseis.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LUE_Esw_Parastatiko.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TXT_Esw_Parastatiko_Kwd.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LUE_Esw_Katastash.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TXT_Esw_Skopos_Diakinhshs_Kwd.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TXT_Esw_Oxhma_Kwd.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LUE_Esw_Oxhma.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LUE_Esw_Katasthma.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LUE_Esw_Skopos_Diakinhshs.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TXT_Esw_Katastash_Kwd.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TXT_Esw_Katasthma_Kwd.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
End Class
