<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Timologhsh_EOPYY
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

    Friend WithEvents RibbonControl1 As DevExpress.XtraBars.Ribbon.RibbonControl
    Friend WithEvents Αναζήτηση As DevExpress.XtraBars.Ribbon.RibbonPage
    Friend WithEvents Grid_List As DevExpress.XtraGrid.GridControl
    Friend WithEvents GV_List As DevExpress.XtraGrid.Views.BandedGrid.BandedGridView
    Friend WithEvents RepositoryItemCheckEdit1 As DevExpress.XtraEditors.Repository.RepositoryItemCheckEdit
    Friend WithEvents BTN_Refresh As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents RibbonPage_Epeksergasia As DevExpress.XtraBars.Ribbon.RibbonPage
    Friend WithEvents RibbonPageGroup2 As DevExpress.XtraBars.Ribbon.RibbonPageGroup
    Friend WithEvents BarStaticItem1 As DevExpress.XtraBars.BarStaticItem
    Friend WithEvents BarStaticItem2 As DevExpress.XtraBars.BarStaticItem
    Friend WithEvents RibbonPageGroup4 As DevExpress.XtraBars.Ribbon.RibbonPageGroup
    Friend WithEvents DT_Hm_Apo As DevExpress.XtraBars.BarEditItem
    Friend WithEvents RepositoryItemDateEdit1 As DevExpress.XtraEditors.Repository.RepositoryItemDateEdit
    Friend WithEvents DT_Hm_Ews As DevExpress.XtraBars.BarEditItem
    Friend WithEvents RepositoryItemDateEdit2 As DevExpress.XtraEditors.Repository.RepositoryItemDateEdit
    Friend WithEvents BarStaticItem3 As DevExpress.XtraBars.BarStaticItem
    Friend WithEvents BarStaticItem4 As DevExpress.XtraBars.BarStaticItem
    Friend WithEvents CHK_Edit_Parastatika As DevExpress.XtraBars.BarEditItem
    Friend WithEvents REP_Lista_Parastatikwn As DevExpress.XtraEditors.Repository.RepositoryItemCheckedComboBoxEdit
    Friend WithEvents CHK_Edit_Katasthmata As DevExpress.XtraBars.BarEditItem
    Friend WithEvents REP_Katasthmata As DevExpress.XtraEditors.Repository.RepositoryItemCheckedComboBoxEdit
    Friend WithEvents BarStaticItem5 As DevExpress.XtraBars.BarStaticItem
    Friend WithEvents RDG_Katastash As DevExpress.XtraBars.BarEditItem
    Friend WithEvents RepositoryItemRadioGroup1 As DevExpress.XtraEditors.Repository.RepositoryItemRadioGroup
    Friend WithEvents RibbonPageGroup5 As DevExpress.XtraBars.Ribbon.RibbonPageGroup
    Friend WithEvents BTN_Restore_Layout As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents RibbonPageGroup1 As DevExpress.XtraBars.Ribbon.RibbonPageGroup
    Friend WithEvents Chk_Show_Find As DevExpress.XtraBars.BarCheckItem
    Friend WithEvents Find_Type As DevExpress.XtraBars.BarEditItem
    Friend WithEvents RepositoryItemRadioGroup2 As DevExpress.XtraEditors.Repository.RepositoryItemRadioGroup
    Friend WithEvents BarStaticItem7 As DevExpress.XtraBars.BarStaticItem
    Friend WithEvents BTN_Rebate_Refresh As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents BarStaticItem8 As DevExpress.XtraBars.BarStaticItem
    Friend WithEvents BarStaticItem9 As DevExpress.XtraBars.BarStaticItem
    Friend WithEvents BarStaticItem10 As DevExpress.XtraBars.BarStaticItem
    Friend WithEvents BarStaticItem14 As DevExpress.XtraBars.BarStaticItem
    Friend WithEvents BarStaticItem15 As DevExpress.XtraBars.BarStaticItem
    Friend WithEvents BarStaticItem16 As DevExpress.XtraBars.BarStaticItem
    Friend WithEvents BAR_TXT_1_Kathara As DevExpress.XtraBars.BarEditItem
    Friend WithEvents REP_1_Kathara As DevExpress.XtraEditors.Repository.RepositoryItemTextEdit
    Friend WithEvents RibbonPageGroup8 As DevExpress.XtraBars.Ribbon.RibbonPageGroup
    Friend WithEvents RibbonPageGroup7 As DevExpress.XtraBars.Ribbon.RibbonPageGroup
    Friend WithEvents RibbonPageGroup9 As DevExpress.XtraBars.Ribbon.RibbonPageGroup
    Friend WithEvents BAR_TXT_1_FPA As DevExpress.XtraBars.BarEditItem
    Friend WithEvents REP_1_FPA As DevExpress.XtraEditors.Repository.RepositoryItemTextEdit
    Friend WithEvents BarStaticItem17 As DevExpress.XtraBars.BarStaticItem
    Friend WithEvents BAR_TXT_1_Synolo As DevExpress.XtraBars.BarEditItem
    Friend WithEvents REP_1_Synolo As DevExpress.XtraEditors.Repository.RepositoryItemTextEdit
    Friend WithEvents BAR_TXT_2_Kathara As DevExpress.XtraBars.BarEditItem
    Friend WithEvents RepositoryItemTextEdit6 As DevExpress.XtraEditors.Repository.RepositoryItemTextEdit
    Friend WithEvents BAR_TXT_2_FPA As DevExpress.XtraBars.BarEditItem
    Friend WithEvents RepositoryItemTextEdit7 As DevExpress.XtraEditors.Repository.RepositoryItemTextEdit
    Friend WithEvents BAR_TXT_2_Synolo As DevExpress.XtraBars.BarEditItem
    Friend WithEvents RepositoryItemTextEdit8 As DevExpress.XtraEditors.Repository.RepositoryItemTextEdit
    Friend WithEvents BTN_Add_Paraggelia As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents BTN_Export_CSV As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents BTN_Export_XLSX As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents BarStaticItem11 As DevExpress.XtraBars.BarStaticItem
    Friend WithEvents CHK_Edit_Apothikh As DevExpress.XtraBars.BarEditItem
    Friend WithEvents REP_Lista_Apothikwn As DevExpress.XtraEditors.Repository.RepositoryItemCheckedComboBoxEdit
    Friend WithEvents BarStaticItem6 As DevExpress.XtraBars.BarStaticItem
    Friend WithEvents BAR_TXT_Temaxia As DevExpress.XtraBars.BarEditItem
    Friend WithEvents RepositoryItemTextEdit9 As DevExpress.XtraEditors.Repository.RepositoryItemTextEdit
    Friend WithEvents BarStaticItem12 As DevExpress.XtraBars.BarStaticItem
    Friend WithEvents Spin_Rebate_Poso As DevExpress.XtraBars.BarEditItem
    Friend WithEvents REP_Spin_Rebate_Poso As DevExpress.XtraEditors.Repository.RepositoryItemSpinEdit
    Friend WithEvents Spin_Rebate_Pososto As DevExpress.XtraBars.BarEditItem
    Friend WithEvents RepositoryItemSpinEdit2 As DevExpress.XtraEditors.Repository.RepositoryItemSpinEdit
    Friend WithEvents RibbonPageGroup3 As DevExpress.XtraBars.Ribbon.RibbonPageGroup
    Friend WithEvents SplitContainerControl1 As DevExpress.XtraEditors.SplitContainerControl
    Friend WithEvents RibbonPage1 As DevExpress.XtraBars.Ribbon.RibbonPage
    Friend WithEvents RibbonPageGroup6 As DevExpress.XtraBars.Ribbon.RibbonPageGroup
    Friend WithEvents BTN_Export_PDF As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents BTN_Export_DOCX As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents SplashScreenManager1 As DevExpress.XtraSplashScreen.SplashScreenManager
    Friend WithEvents DefaultToolTipController1 As DevExpress.Utils.DefaultToolTipController
    Friend WithEvents BTN_Settings As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents RibbonPageGroup10 As DevExpress.XtraBars.Ribbon.RibbonPageGroup
    Friend WithEvents Chk_Only_View As DevExpress.XtraBars.BarCheckItem
End Class
