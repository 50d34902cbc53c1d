Partial Class Doctors_Report
    Inherits DevExpress.XtraEditors.XtraForm

    Friend WithEvents RibbonControl1 As DevExpress.XtraBars.Ribbon.RibbonControl
    Friend WithEvents RibbonPage_Dedomena As DevExpress.XtraBars.Ribbon.RibbonPage
    Friend WithEvents BTN_Refresh As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents RDG_Xrewpistwseis As DevExpress.XtraBars.BarEditItem
    Friend WithEvents REP_RDG_Xrewpistwseis As DevExpress.XtraEditors.Repository.RepositoryItemRadioGroup
    Friend WithEvents RibbonPageGroup2 As DevExpress.XtraBars.Ribbon.RibbonPageGroup
    Friend WithEvents RDG_Typos As DevExpress.XtraBars.BarEditItem
    Friend WithEvents REP_RDG_Typos As DevExpress.XtraEditors.Repository.RepositoryItemRadioGroup
    Friend WithEvents REP_Combo_Apothikes As DevExpress.XtraEditors.Repository.RepositoryItemCheckedComboBoxEdit
    Friend WithEvents Combo_Katasthmata As DevExpress.XtraBars.BarEditItem
    Friend WithEvents REP_Combo_Katasthmata As DevExpress.XtraEditors.Repository.RepositoryItemCheckedComboBoxEdit
    Friend WithEvents REP_Combo_Ypoomades As DevExpress.XtraEditors.Repository.RepositoryItemCheckedComboBoxEdit
    Friend WithEvents BarStaticItem3 As DevExpress.XtraBars.BarStaticItem
    Friend WithEvents RibbonPageGroup3 As DevExpress.XtraBars.Ribbon.RibbonPageGroup
    Friend WithEvents BTN_Layout_Restore As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents BarStaticItem6 As DevExpress.XtraBars.BarStaticItem
    Friend WithEvents BarStaticItem7 As DevExpress.XtraBars.BarStaticItem
    Friend WithEvents BarStaticItem9 As DevExpress.XtraBars.BarStaticItem
    Friend WithEvents BarStaticItem10 As DevExpress.XtraBars.BarStaticItem
    Friend WithEvents BarStaticItem11 As DevExpress.XtraBars.BarStaticItem
    Friend WithEvents SplitContainerControl1 As DevExpress.XtraEditors.SplitContainerControl
    Friend WithEvents Grid_List As DevExpress.XtraGrid.GridControl
    Friend WithEvents GV_List As DevExpress.XtraGrid.Views.BandedGrid.BandedGridView
    Friend WithEvents RibbonPageGroup6 As DevExpress.XtraBars.Ribbon.RibbonPageGroup
    Friend WithEvents BTN_Export_XLSX As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents Chk_Show_Find As DevExpress.XtraBars.BarCheckItem
    Friend WithEvents Find_Type As DevExpress.XtraBars.BarEditItem
    Friend WithEvents REP_Find_Type As DevExpress.XtraEditors.Repository.RepositoryItemRadioGroup
    Friend WithEvents RibbonPageGroup7 As DevExpress.XtraBars.Ribbon.RibbonPageGroup
    Friend WithEvents Chk_Show_Row_Filters As DevExpress.XtraBars.BarCheckItem
    Friend WithEvents RibbonPage1 As DevExpress.XtraBars.Ribbon.RibbonPage
    Friend WithEvents LUE_Row_Filter As DevExpress.XtraBars.BarEditItem
    Friend WithEvents REP_LUE_Row_Filter As DevExpress.XtraEditors.Repository.RepositoryItemLookUpEdit
    Friend WithEvents BTN_Save_Filter As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents BTN_Delete_Filter As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents BTN_Export_PDF As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents BTN_Export_DOC As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents Pull_Down_Menu_Filters As DevExpress.XtraBars.BarSubItem
    Friend WithEvents BTN_Update_Filter As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents BTN_Rename_Filter As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents Popup_Pelates As DevExpress.XtraBars.BarEditItem
    Friend WithEvents REP_Popup_Pelates As DevExpress.XtraEditors.Repository.RepositoryItemPopupContainerEdit
    Friend WithEvents BarStaticItem1 As DevExpress.XtraBars.BarStaticItem
End Class
