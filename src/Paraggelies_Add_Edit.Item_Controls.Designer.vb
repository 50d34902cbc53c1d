Partial Class Paraggelies_Add_Edit
    Inherits DevExpress.XtraEditors.XtraForm

    Friend WithEvents TXT_Apo_Kwd As DevExpress.XtraEditors.TextEdit
    Friend WithEvents TXT_Pros_Kwd As DevExpress.XtraEditors.TextEdit
    Friend WithEvents TXT_Oxhma_Kwd As DevExpress.XtraEditors.TextEdit
    Friend WithEvents LUE_Pwlhths As DevExpress.XtraEditors.LookUpEdit
    Friend WithEvents LUE_Apothikh As DevExpress.XtraEditors.LookUpEdit
    Friend WithEvents LUE_Katasthma As DevExpress.XtraEditors.LookUpEdit
    Friend WithEvents TXT_Apothikh_Kwd As DevExpress.XtraEditors.TextEdit
    Friend WithEvents TXT_Katasthma_Kwd As DevExpress.XtraEditors.TextEdit
    Friend WithEvents TXT_Pwlhths_Kwd As DevExpress.XtraEditors.TextEdit
    Friend WithEvents LabelControl5 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents TXT_Eidos_Kwdikos As DevExpress.XtraEditors.TextEdit
    Friend WithEvents TXT_Eidos_Barcode As DevExpress.XtraEditors.TextEdit
    Friend WithEvents SPIN_Ekp2_Pososto As DevExpress.XtraEditors.SpinEdit
    Friend WithEvents SPIN_Ekp2_Poso As DevExpress.XtraEditors.SpinEdit
    Friend WithEvents SPIN_Ekp1_Poso As DevExpress.XtraEditors.SpinEdit
    Friend WithEvents SPIN_Ekp1_Pososto As DevExpress.XtraEditors.SpinEdit
    Friend WithEvents SPIN_Meriko_Synolo_Kathara As DevExpress.XtraEditors.SpinEdit
    Friend WithEvents SPIN_Eidos_Posothta As DevExpress.XtraEditors.SpinEdit
    Friend WithEvents SPIN_Eidos_Timh As DevExpress.XtraEditors.SpinEdit
    Friend WithEvents SPIN_Eidos_FPA As DevExpress.XtraEditors.SpinEdit
    Friend WithEvents LabelControl28 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents LabelControl14 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents LabelControl7 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents LabelControl32 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents SPIN_Apot As DevExpress.XtraEditors.SpinEdit
    Friend WithEvents BTN_Add_To_List As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents CHK_Enhlhkas As DevExpress.XtraEditors.CheckButton
    Friend WithEvents SPIN_Meriko_Synolo As DevExpress.XtraEditors.SpinEdit
    Friend WithEvents SPIN_Meriko_Synolo_FPA As DevExpress.XtraEditors.SpinEdit
    Friend WithEvents LabelControl35 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents LabelControl34 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents LUE_Timokatalogos As DevExpress.XtraEditors.LookUpEdit
    Friend WithEvents CHK_Ekp1_Euro_Percent As DevExpress.XtraEditors.CheckButton
    Friend WithEvents TXT_Info_Epidot As DevExpress.XtraEditors.TextEdit
    Friend WithEvents TXT_Eidos_Ypoomada_Kwd As DevExpress.XtraEditors.TextEdit
    Friend WithEvents TXT_Eidos_Ypoomada As DevExpress.XtraEditors.TextEdit
    Friend WithEvents CHK_Anhlikos As DevExpress.XtraEditors.CheckButton
    Friend WithEvents LabelControl36 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents LabelControl38 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents Grid_List As DevExpress.XtraGrid.GridControl
End Class
