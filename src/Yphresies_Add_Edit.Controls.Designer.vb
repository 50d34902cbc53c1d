Partial Class Yphresies_Add_Edit
    Inherits DevExpress.XtraEditors.XtraForm

    Friend WithEvents GroupControl1 As DevExpress.XtraEditors.GroupControl
    Friend WithEvents GroupControl2 As DevExpress.XtraEditors.GroupControl
    Friend WithEvents TXT_Kwdikos As DevExpress.XtraEditors.TextEdit
    Friend WithEvents LabelControl2 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents LabelControl1 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents LabelControl4 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents Group_OK_Cancel As DevExpress.XtraEditors.GroupControl
    Friend WithEvents BTN_Cancel As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents BTN_OK As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents TXT_Perigrafh As DevExpress.XtraEditors.TextEdit
    Friend WithEvents LUE_Eidh_ERP As DevExpress.XtraEditors.LookUpEdit
    Friend WithEvents LabelControl9 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents CHK_Enabled As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents LabelControl6 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents SPIN_i00_Tim_Pwlhshs As DevExpress.XtraEditors.SpinEdit
    Friend WithEvents SPIN_i00_Tim_Agoras As DevExpress.XtraEditors.SpinEdit
    Friend WithEvents COMBO_Periodikothta As DevExpress.XtraEditors.ComboBoxEdit
    Friend WithEvents CHK_Mono_Energa As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents CHK_Katakermatismos As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents LabelControl7 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents LUE_Eidh_Katakermatismou As DevExpress.XtraEditors.LookUpEdit
    Friend WithEvents TXT_Kwdikos_Eidous_Katakermatismou As DevExpress.XtraEditors.TextEdit
    Friend WithEvents TXT_Kwdikos_Eidous_ERP As DevExpress.XtraEditors.TextEdit
    Friend WithEvents Spin_Periodikothta As DevExpress.XtraEditors.SpinEdit
    Friend WithEvents DefaultToolTipController1 As DevExpress.Utils.DefaultToolTipController
    Friend WithEvents LabelControl5 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents LabelControl15 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents GroupControl3 As DevExpress.XtraEditors.GroupControl
    Friend WithEvents Grid_List As DevExpress.XtraGrid.GridControl
    Friend WithEvents GV_List As DevExpress.XtraGrid.Views.BandedGrid.BandedGridView
    Friend WithEvents GridBand1 As DevExpress.XtraGrid.Views.BandedGrid.GridBand
    Friend WithEvents BTN_Layout_Restore As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents Chk_Show_Only_Enabled As DevExpress.XtraEditors.CheckButton
    Friend WithEvents SplashScreenManager1 As DevExpress.XtraSplashScreen.SplashScreenManager
    Friend WithEvents BTN_Sync_Times As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents RDG_Typos As DevExpress.XtraEditors.RadioGroup
    Friend WithEvents LabelControl11 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents GroupControl4 As DevExpress.XtraEditors.GroupControl
    Friend WithEvents TXT_Aitiologia_Timologhshs As DevExpress.XtraEditors.TextEdit
    Friend WithEvents LabelControl3 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents Memo_Plhrhs_Perigrafh As DevExpress.XtraEditors.MemoEdit
    Friend WithEvents LabelControl8 As DevExpress.XtraEditors.LabelControl
End Class
