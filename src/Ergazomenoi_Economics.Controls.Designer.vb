Partial Class Ergazomenoi_Economics
    Inherits DevExpress.XtraEditors.XtraForm

    Friend WithEvents Grid_List As DevExpress.XtraGrid.GridControl
    Friend WithEvents RibbonControl1 As DevExpress.XtraBars.Ribbon.RibbonControl
    Friend WithEvents REP_DT_Date_Apo As DevExpress.XtraEditors.Repository.RepositoryItemDateEdit
    Friend WithEvents RibbonPage1 As DevExpress.XtraBars.Ribbon.RibbonPage
    Friend WithEvents RibbonPageGroup1 As DevExpress.XtraBars.Ribbon.RibbonPageGroup
    Friend WithEvents BTN_Refresh As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents BTN_Print As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents BTN_Export_PDF As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents BTN_Export_XLSX As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents RepositoryItemTimeEdit1 As DevExpress.XtraEditors.Repository.RepositoryItemTimeEdit
    Friend WithEvents RepositoryItemLookUpEdit3 As DevExpress.XtraEditors.Repository.RepositoryItemLookUpEdit
    Friend WithEvents BarStaticItem1 As DevExpress.XtraBars.BarStaticItem
    Friend WithEvents BarStaticItem2 As DevExpress.XtraBars.BarStaticItem
    Friend WithEvents DT_Date_Apo As DevExpress.XtraBars.BarEditItem
    Friend WithEvents DT_Date_Ews As DevExpress.XtraBars.BarEditItem
    Friend WithEvents REP_DT_Date_Ews As DevExpress.XtraEditors.Repository.RepositoryItemDateEdit
    Friend WithEvents StatusStrip1 As System.Windows.Forms.StatusStrip
    Friend WithEvents ToolStripStatusLabel2 As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents TLS_Item_Ypoloipo_Apo_Metafora As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents ToolStripStatusLabel5 As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents TLS_Item_Ypoloipo_Periodou As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents ToolStripStatusLabel4 As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents TLS_Item_Ypoloipo_Synoliko As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents RibbonPageGroup5 As DevExpress.XtraBars.Ribbon.RibbonPageGroup
    Friend WithEvents BTN_Preview As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents RibbonPageGroup6 As DevExpress.XtraBars.Ribbon.RibbonPageGroup
    Friend WithEvents BTN_Export_DOCX As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents Chk_Show_Find As DevExpress.XtraBars.BarCheckItem
    Friend WithEvents Chk_Show_Row_Filters As DevExpress.XtraBars.BarCheckItem
    Friend WithEvents RibbonPageGroup8 As DevExpress.XtraBars.Ribbon.RibbonPageGroup
    Friend WithEvents PopupControlContainer1 As DevExpress.XtraBars.PopupControlContainer
    Friend WithEvents BTN_Mail_PDF As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents BTN_Mail_XLS As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents Find_Type As DevExpress.XtraBars.BarEditItem
    Friend WithEvents REP_Find_Type As DevExpress.XtraEditors.Repository.RepositoryItemRadioGroup
    Friend WithEvents RibbonPage2 As DevExpress.XtraBars.Ribbon.RibbonPage
    Friend WithEvents RibbonPageGroup2 As DevExpress.XtraBars.Ribbon.RibbonPageGroup
    Friend WithEvents GV_List As DevExpress.XtraGrid.Views.BandedGrid.BandedGridView
    Friend WithEvents GV_Kartela_Synoptikh As DevExpress.XtraGrid.Views.BandedGrid.BandedGridView
    Friend WithEvents BTN_Restore_Layout As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents SplitContainerControl1 As DevExpress.XtraEditors.SplitContainerControl
    Friend WithEvents BTN_Add_Record As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents BTN_Edit_Record As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents BTN_Remove_Record As DevExpress.XtraBars.BarButtonItem
End Class
