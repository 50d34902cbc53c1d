Partial Class Kinhseis_Eidwn_Pwlhseis_Statistiko
    Inherits DevExpress.XtraEditors.XtraForm

    Friend WithEvents BTN_Apothikes_Uncheck As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents BTN_Apothikes_Check As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents SearchControl_Apothikes As DevExpress.XtraEditors.SearchControl
    Friend WithEvents CHK_LB_Apothikes As DevExpress.XtraEditors.CheckedListBoxControl
    Friend WithEvents LabelControl7 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents Ε As DevExpress.XtraBars.Ribbon.RibbonPageGroup
    Friend WithEvents BTN_Layout_Restore As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents Grid_List As DevExpress.XtraGrid.GridControl
    Friend WithEvents View_Mhnes As DevExpress.XtraGrid.Views.BandedGrid.BandedGridView
    Friend WithEvents GV_List As DevExpress.XtraGrid.Views.BandedGrid.BandedGridView
    Friend WithEvents RepositoryItemCheckEdit1 As DevExpress.XtraEditors.Repository.RepositoryItemCheckEdit
    Friend WithEvents DefaultToolTipController1 As DevExpress.Utils.DefaultToolTipController
    Friend WithEvents View_Analysis_Kinhsh As DevExpress.XtraGrid.Views.BandedGrid.BandedGridView
    Friend WithEvents GridBand1 As DevExpress.XtraGrid.Views.BandedGrid.GridBand
    Friend WithEvents View_Analysis_Eidos As DevExpress.XtraGrid.Views.BandedGrid.BandedGridView
    Friend WithEvents GridBand2 As DevExpress.XtraGrid.Views.BandedGrid.GridBand
    Friend WithEvents View_Days As DevExpress.XtraGrid.Views.BandedGrid.BandedGridView
    Friend WithEvents GridBand3 As DevExpress.XtraGrid.Views.BandedGrid.GridBand
    Friend WithEvents CHK_Merge As DevExpress.XtraBars.BarCheckItem
End Class
