Partial Class Kinhseis_Eidwn_Agores_Statistiko
    Inherits DevExpress.XtraEditors.XtraForm

    Friend WithEvents Popup_Ypoomades As DevExpress.XtraBars.BarEditItem
    Friend WithEvents REP_Popup_Ypoomades As DevExpress.XtraEditors.Repository.RepositoryItemPopupContainerEdit
    Friend WithEvents PopupContainerControl_Ypoomades As DevExpress.XtraEditors.PopupContainerControl
    Friend WithEvents BTN_Ypoomades_Uncheck As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents BTN_Ypoomades_Check As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents SearchControl_Ypoomades As DevExpress.XtraEditors.SearchControl
    Friend WithEvents CHK_LB_Ypoomades As DevExpress.XtraEditors.CheckedListBoxControl
    Friend WithEvents LabelControl2 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents Popup_Kataskeyastes As DevExpress.XtraBars.BarEditItem
    Friend WithEvents REP_Popup_Kataskeyastes As DevExpress.XtraEditors.Repository.RepositoryItemPopupContainerEdit
    Friend WithEvents PopupContainerControl_Kataskeyastes As DevExpress.XtraEditors.PopupContainerControl
    Friend WithEvents BTN_Kataskeyastes_Uncheck As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents BTN_Kataskeyastes_Check As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents SearchControl_Kataskeyastes As DevExpress.XtraEditors.SearchControl
    Friend WithEvents CHK_LB_Kataskeyastes As DevExpress.XtraEditors.CheckedListBoxControl
    Friend WithEvents LabelControl3 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents Popup_Typoi_Eidwn As DevExpress.XtraBars.BarEditItem
    Friend WithEvents REP_Popup_Typoi_Eidwn As DevExpress.XtraEditors.Repository.RepositoryItemPopupContainerEdit
    Friend WithEvents PopupContainerControl_Typoi_Eidwn As DevExpress.XtraEditors.PopupContainerControl
    Friend WithEvents BTN_Typoi_Eidwn_Uncheck As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents BTN_Typoi_Eidwn_Check As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents SearchControl_Typoi_Eidwn As DevExpress.XtraEditors.SearchControl
    Friend WithEvents CHK_LB_Typoi_Eidwn As DevExpress.XtraEditors.CheckedListBoxControl
    Friend WithEvents LabelControl4 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents Popup_Omades As DevExpress.XtraBars.BarEditItem
    Friend WithEvents REP_Popup_Omades As DevExpress.XtraEditors.Repository.RepositoryItemPopupContainerEdit
    Friend WithEvents PopupContainerControl_Omades As DevExpress.XtraEditors.PopupContainerControl
    Friend WithEvents BTN_Omades_Uncheck As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents BTN_Omades_Check As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents SearchControl_Omades As DevExpress.XtraEditors.SearchControl
    Friend WithEvents CHK_LB_Omades As DevExpress.XtraEditors.CheckedListBoxControl
    Friend WithEvents LabelControl5 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents Popup_Katasthmata As DevExpress.XtraBars.BarEditItem
    Friend WithEvents REP_Popup_Katasthmata As DevExpress.XtraEditors.Repository.RepositoryItemPopupContainerEdit
    Friend WithEvents PopupContainerControl_Katasthmata As DevExpress.XtraEditors.PopupContainerControl
    Friend WithEvents BTN_Katasthmata_Uncheck As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents BTN_Katasthmata_Check As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents SearchControl_Katasthmata As DevExpress.XtraEditors.SearchControl
    Friend WithEvents CHK_LB_Katasthmata As DevExpress.XtraEditors.CheckedListBoxControl
    Friend WithEvents LabelControl6 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents BarStaticItem1 As DevExpress.XtraBars.BarStaticItem
    Friend WithEvents Popup_Apothikes As DevExpress.XtraBars.BarEditItem
    Friend WithEvents RepositoryItemPopupContainerEdit1 As DevExpress.XtraEditors.Repository.RepositoryItemPopupContainerEdit
    Friend WithEvents PopupContainerControl_Apothikes As DevExpress.XtraEditors.PopupContainerControl
End Class
