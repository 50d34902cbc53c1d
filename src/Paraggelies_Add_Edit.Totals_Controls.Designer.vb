Partial Class Paraggelies_Add_Edit
    Inherits DevExpress.XtraEditors.XtraForm

    Friend WithEvents LAB_Eidos_Kwdikos_FPA_A As DevExpress.XtraEditors.LabelControl
    Friend WithEvents TXT_Eidos_Kwdikos_FPA_A As DevExpress.XtraEditors.TextEdit
    Friend WithEvents GroupControl4 As DevExpress.XtraEditors.GroupControl
    Friend WithEvents LabelControl57 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents LabelControl58 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents LabelControl59 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents LabelControl61 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents LabelControl62 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents LabelControl60 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents LabelControl18 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents LabelControl17 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents SPIN_Teliko_Synolo_Kathara_A As DevExpress.XtraEditors.SpinEdit
    Friend WithEvents SPIN_Teliko_Synolo_FPA_A As DevExpress.XtraEditors.SpinEdit
    Friend WithEvents SPIN_Teliko_Synolo_A As DevExpress.XtraEditors.SpinEdit
    Friend WithEvents LabelControl67 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents LabelControl66 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents LabelControl65 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents LabelControl64 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents LabelControl63 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents CheckButton1 As DevExpress.XtraEditors.CheckButton
    Friend WithEvents TXT_Info_Epidot_FPA_Disabled As DevExpress.XtraEditors.TextEdit
    Friend WithEvents SPIN_Epipleon_Aksia As DevExpress.XtraEditors.SpinEdit
    Friend WithEvents Spin_Eidos_Synolo As DevExpress.XtraEditors.SpinEdit
    Friend WithEvents LabelControl68 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents BTN_Arxikopoihsh As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents Chk_Show_Deleted As DevExpress.XtraEditors.CheckButton
    Friend WithEvents BTN_On_Row_Edit As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents TXT_On_Row_Edit As DevExpress.XtraEditors.TextEdit
    Friend WithEvents Spin_Eidos_Timh_Apoth As DevExpress.XtraEditors.SpinEdit
    Friend WithEvents Spin_Eidos_Timh_Apoth_A As DevExpress.XtraEditors.SpinEdit
    Friend WithEvents BTN_Recall_Record As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents LUE_Eidos_Apothikh As DevExpress.XtraEditors.LookUpEdit
    Friend WithEvents LabelControl69 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents TXT_Eidos_Apothikh_Kwd As DevExpress.XtraEditors.TextEdit
    Friend WithEvents CHK_Eidos_Apothikh As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents Label7 As Label
End Class
