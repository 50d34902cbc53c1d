Partial Class Agores_Pwlhseis
    Inherits DevExpress.XtraEditors.XtraForm

    Friend WithEvents Grid_Reports As DevExpress.XtraGrid.GridControl
    Friend WithEvents GV_Reports As DevExpress.XtraGrid.Views.Grid.GridView
    Friend WithEvents RibbonPageGroup1 As DevExpress.XtraBars.Ribbon.RibbonPageGroup
    Friend WithEvents RibbonControl1 As DevExpress.XtraBars.Ribbon.RibbonControl
    Friend WithEvents RepositoryItemDateEdit1 As DevExpress.XtraEditors.Repository.RepositoryItemDateEdit
    Friend WithEvents DT_Hm_Ews As DevExpress.XtraBars.BarEditItem
    Friend WithEvents RepositoryItemDateEdit2 As DevExpress.XtraEditors.Repository.RepositoryItemDateEdit
    Friend WithEvents RibbonPage1 As DevExpress.XtraBars.Ribbon.RibbonPage
    Friend WithEvents RibbonPageGroup2 As DevExpress.XtraBars.Ribbon.RibbonPageGroup
    Friend WithEvents RibbonPage2 As DevExpress.XtraBars.Ribbon.RibbonPage
    Friend WithEvents RibbonPageGroup3 As DevExpress.XtraBars.Ribbon.RibbonPageGroup
    Friend WithEvents RibbonPage3 As DevExpress.XtraBars.Ribbon.RibbonPage
    Friend WithEvents RepositoryItemDateEdit3 As DevExpress.XtraEditors.Repository.RepositoryItemDateEdit
    Friend WithEvents RepositoryItemDateEdit4 As DevExpress.XtraEditors.Repository.RepositoryItemDateEdit
    Friend WithEvents RepositoryItemDateEdit5 As DevExpress.XtraEditors.Repository.RepositoryItemDateEdit
    Friend WithEvents RepositoryItemDateEdit6 As DevExpress.XtraEditors.Repository.RepositoryItemDateEdit
    Friend WithEvents BarStaticItem3 As DevExpress.XtraBars.BarStaticItem
    Friend WithEvents BarStaticItem4 As DevExpress.XtraBars.BarStaticItem
    Friend WithEvents BTN_Refresh As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents RibbonPage4 As DevExpress.XtraBars.Ribbon.RibbonPage
    Friend WithEvents RibbonPageGroup5 As DevExpress.XtraBars.Ribbon.RibbonPageGroup
    Friend WithEvents BTN_Export_XLSX As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents BarButtonItem1 As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents CHK_Visible_Analysh_Arx_Posou_Parastatikou As DevExpress.XtraBars.BarCheckItem
    Friend WithEvents CHK_Visible_Analysh_Synolou_Parastatikou As DevExpress.XtraBars.BarCheckItem
    Friend WithEvents CHK_Visible_Analysh_Plhrwteou_Parastatikou As DevExpress.XtraBars.BarCheckItem
    Friend WithEvents RibbonPageGroup6 As DevExpress.XtraBars.Ribbon.RibbonPageGroup
    Friend WithEvents CHK_Visible_Hmeromhnia As DevExpress.XtraBars.BarCheckItem
    Friend WithEvents CHK_Visible_Stoixeia_Parastatikou As DevExpress.XtraBars.BarCheckItem
    Friend WithEvents RibbonPageGroup7 As DevExpress.XtraBars.Ribbon.RibbonPageGroup
    Friend WithEvents CHK_Visible_Aitiologia_Kinhshs As DevExpress.XtraBars.BarCheckItem
    Friend WithEvents CHK_Visible_Posothta_Kinhshs_Temaxiakh As DevExpress.XtraBars.BarCheckItem
    Friend WithEvents CHK_Visible_Posothta_Kinhshs_Aksiakh As DevExpress.XtraBars.BarCheckItem
    Friend WithEvents CHK_Visible_Posothta_Kinhshs As DevExpress.XtraBars.BarCheckItem
    Friend WithEvents CHK_Visible_Aksia_Tem_Kinhshs_Me_Forous As DevExpress.XtraBars.BarCheckItem
    Friend WithEvents CHK_Visible_Aksia_Kinhshs_Me_Forous As DevExpress.XtraBars.BarCheckItem
    Friend WithEvents CHK_Visible_FPA_Kinhshs As DevExpress.XtraBars.BarCheckItem
    Friend WithEvents CHK_Visible_Eidos_Kinhshs As DevExpress.XtraBars.BarCheckItem
    Friend WithEvents DT_Hm_Apo As DevExpress.XtraBars.BarEditItem
End Class
