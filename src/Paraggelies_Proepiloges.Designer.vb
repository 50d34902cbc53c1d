<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Class Paraggelies_Proepiloges
    Inherits DevExpress.XtraEditors.XtraForm

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()>
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    Friend WithEvents GroupControl1 As DevExpress.XtraEditors.GroupControl
    Friend WithEvents TXT_Kwdikos As DevExpress.XtraEditors.TextEdit
    Friend WithEvents Group_OK_Cancel As DevExpress.XtraEditors.GroupControl
    Friend WithEvents BTN_OK As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents BTN_Cancel As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents LabelControl1 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents LabelControl15 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents DefaultToolTipController1 As DevExpress.Utils.DefaultToolTipController
    Friend WithEvents LabelControl20 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents LUE_Lian_Parastatiko As DevExpress.XtraEditors.LookUpEdit
    Friend WithEvents LUE_Lian_Pros As DevExpress.XtraEditors.LookUpEdit
    Friend WithEvents LUE_Lian_Apo As DevExpress.XtraEditors.LookUpEdit
    Friend WithEvents LUE_Lian_Skopos_Diakinhshs As DevExpress.XtraEditors.LookUpEdit
    Friend WithEvents LUE_Lian_Oxhma As DevExpress.XtraEditors.LookUpEdit
    Friend WithEvents LabelControl31 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents LabelControl30 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents LabelControl29 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents TXT_Lian_Parastatiko_Kwd As DevExpress.XtraEditors.TextEdit
    Friend WithEvents LabelControl27 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents LabelControl26 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents LabelControl25 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents LabelControl24 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents LUE_Lian_Katastash As DevExpress.XtraEditors.LookUpEdit
    Friend WithEvents TXT_Lian_Katastash_Kwd As DevExpress.XtraEditors.TextEdit
    Friend WithEvents TXT_Lian_Skopos_Diakinhshs_Kwd As DevExpress.XtraEditors.TextEdit
    Friend WithEvents TXT_Lian_Apo_Kwd As DevExpress.XtraEditors.TextEdit
    Friend WithEvents TXT_Lian_Pros_Kwd As DevExpress.XtraEditors.TextEdit
    Friend WithEvents TXT_Lian_Oxhma_Kwd As DevExpress.XtraEditors.TextEdit
    Friend WithEvents LUE_Lian_Apothikh As DevExpress.XtraEditors.LookUpEdit
    Friend WithEvents LUE_Lian_Katasthma As DevExpress.XtraEditors.LookUpEdit
    Friend WithEvents TXT_Lian_Apothikh_Kwd As DevExpress.XtraEditors.TextEdit
    Friend WithEvents TXT_Lian_Katasthma_Kwd As DevExpress.XtraEditors.TextEdit
    Friend WithEvents GroupControl2 As DevExpress.XtraEditors.GroupControl
    Friend WithEvents LUE_Tim_Pelaths As DevExpress.XtraEditors.LookUpEdit
    Friend WithEvents TXT_Tim_Pelaths_kwd As DevExpress.XtraEditors.TextEdit
    Friend WithEvents LabelControl2 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents LUE_Tim_Parastatiko As DevExpress.XtraEditors.LookUpEdit
    Friend WithEvents LUE_Tim_Ypokatasthma As DevExpress.XtraEditors.LookUpEdit
    Friend WithEvents TXT_Tim_Ypokatasthma_kwd As DevExpress.XtraEditors.TextEdit
    Friend WithEvents LabelControl3 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents LUE_Tim_Tropos_Eisprakshs As DevExpress.XtraEditors.LookUpEdit
    Friend WithEvents LUE_Tim_Kathestws_FPA As DevExpress.XtraEditors.LookUpEdit
    Friend WithEvents TXT_Tim_Kathestws_FPA_kwd As DevExpress.XtraEditors.TextEdit
    Friend WithEvents TXT_Tim_Parastatiko_Kwd As DevExpress.XtraEditors.TextEdit
    Friend WithEvents LabelControl5 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents LabelControl6 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents LUE_Tim_Katastash As DevExpress.XtraEditors.LookUpEdit
    Friend WithEvents TXT_Tim_Tropos_Eisprakshs_kwd As DevExpress.XtraEditors.TextEdit
    Friend WithEvents LabelControl9 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents LUE_Tim_Oxhma As DevExpress.XtraEditors.LookUpEdit
    Friend WithEvents LUE_Tim_Pros As DevExpress.XtraEditors.LookUpEdit
    Friend WithEvents LUE_Tim_Apo As DevExpress.XtraEditors.LookUpEdit
    Friend WithEvents LUE_Tim_Skopos_Diakinhshs As DevExpress.XtraEditors.LookUpEdit
    Friend WithEvents TXT_Tim_Katastash_kwd As DevExpress.XtraEditors.TextEdit
    Friend WithEvents LabelControl10 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents TXT_Tim_Oxhma_kwd As DevExpress.XtraEditors.TextEdit
    Friend WithEvents TXT_Tim_Pros_kwd As DevExpress.XtraEditors.TextEdit
    Friend WithEvents LabelControl14 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents TXT_Tim_Apo_kwd As DevExpress.XtraEditors.TextEdit
    Friend WithEvents TXT_Tim_Skopos_Diakinhshs_kwd As DevExpress.XtraEditors.TextEdit
    Friend WithEvents LabelControl11 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents LabelControl13 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents LabelControl12 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents LUE_Tim_Apothikh As DevExpress.XtraEditors.LookUpEdit
    Friend WithEvents LUE_Tim_Katasthma As DevExpress.XtraEditors.LookUpEdit
    Friend WithEvents LabelControl19 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents LabelControl18 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents LabelControl17 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents TXT_Tim_Apothikh_kwd As DevExpress.XtraEditors.TextEdit
    Friend WithEvents TXT_Tim_Katasthma_kwd As DevExpress.XtraEditors.TextEdit
    Friend WithEvents LabelControl22 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents MEMO_Lian_Shmeiwseis As DevExpress.XtraEditors.MemoEdit
    Friend WithEvents MEMO_Tim_Shmeiwseis As DevExpress.XtraEditors.MemoEdit
    Friend WithEvents LabelControl36 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents LabelControl35 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents LabelControl34 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents LabelControl33 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents LabelControl32 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents LabelControl39 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents LabelControl38 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents LabelControl37 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents LabelControl40 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents LabelControl42 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents LabelControl41 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents LabelControl44 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents LabelControl43 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents LabelControl48 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents LabelControl47 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents LabelControl46 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents LabelControl51 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents LabelControl50 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents LabelControl49 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents LabelControl53 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents LabelControl52 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents BTN_Tim_Ypokatasthma_Reset As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents CHK_Tim_Times_Me_FPA As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents LabelControl45 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents LabelControl7 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents GroupControl3 As DevExpress.XtraEditors.GroupControl
    Friend WithEvents LUE_Esw_Parastatiko As DevExpress.XtraEditors.LookUpEdit
    Friend WithEvents TXT_Esw_Parastatiko_Kwd As DevExpress.XtraEditors.TextEdit
    Friend WithEvents LabelControl4 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents LabelControl8 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents MEMO_Esw_Shmeiwseis As DevExpress.XtraEditors.MemoEdit
    Friend WithEvents LabelControl55 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents LabelControl54 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents LabelControl16 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents LabelControl21 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents LabelControl28 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents TXT_Esw_Skopos_Diakinhshs_Kwd As DevExpress.XtraEditors.TextEdit
    Friend WithEvents TXT_Esw_Oxhma_Kwd As DevExpress.XtraEditors.TextEdit
    Friend WithEvents LabelControl23 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents LUE_Esw_Oxhma As DevExpress.XtraEditors.LookUpEdit
    Friend WithEvents LUE_Esw_Skopos_Diakinhshs As DevExpress.XtraEditors.LookUpEdit
    Friend WithEvents LabelControl59 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents LabelControl57 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents LUE_Esw_Katastash As DevExpress.XtraEditors.LookUpEdit
    Friend WithEvents LUE_Esw_Katasthma As DevExpress.XtraEditors.LookUpEdit
    Friend WithEvents TXT_Esw_Katastash_Kwd As DevExpress.XtraEditors.TextEdit
    Friend WithEvents LabelControl56 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents TXT_Esw_Katasthma_Kwd As DevExpress.XtraEditors.TextEdit
    Friend WithEvents LabelControl58 As DevExpress.XtraEditors.LabelControl
End Class
