Imports DevExpress.Data
Imports DevExpress.XtraGrid.Views.Base
Imports DevExpress.Utils.Menu
Imports DevExpress.XtraGrid.Menu
Imports DevExpress.Utils
Imports DevExpress.XtraGrid.Columns
Imports DevExpress.XtraGrid.Views.Grid
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Public Class Pwlhseis_Akoustikwn_Group_Eidos
    Inherits DevExpress.XtraEditors.XtraForm

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' Declared WithEvents, so any method whose Handles clause names this field stays bound to
    ''' whatever instance the field holds; assigning a new instance moves those handlers to it.
    ''' </summary>
    Friend WithEvents BTN_Update_Filter As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents BarButtonItem4 As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents BarButtonItem6 As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents BarButtonItem7 As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents PopupContainerControl_Pelates As DevExpress.XtraEditors.PopupContainerControl
    Friend WithEvents BTN_Pelates_Uncheck As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents BTN_Pelates_Check As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents SearchControl_Pelates As DevExpress.XtraEditors.SearchControl
    Friend WithEvents CHK_LB_Pelates As DevExpress.XtraEditors.CheckedListBoxControl
    Friend WithEvents LabelControl1 As DevExpress.XtraEditors.LabelControl
    ''' <summary>
    ''' A bar editor item draws its in-place editor from the repository item set in its Edit
    ''' property.
    ''' </summary>
    Friend WithEvents Popup_Pelates As DevExpress.XtraBars.BarEditItem
    ''' <summary>
    ''' A popup container repository item opens the control set in its PopupControl property as its
    ''' dropdown.
    ''' </summary>
    Friend WithEvents REP_Popup_Pelates As DevExpress.XtraEditors.Repository.RepositoryItemPopupContainerEdit
    Friend WithEvents BarStaticItem5 As DevExpress.XtraBars.BarStaticItem
    Friend WithEvents BarStaticItem7 As DevExpress.XtraBars.BarStaticItem
    ''' <summary>
    ''' Splash and wait forms from this manager run on their own thread, so the form keeps working
    ''' while one is shown.
    ''' </summary>
    Friend WithEvents SplashScreenManager1 As DevExpress.XtraSplashScreen.SplashScreenManager
    Friend WithEvents DefaultToolTipController1 As DevExpress.Utils.DefaultToolTipController
    ''' <summary>
    ''' In a banded view, each column appears only after it is placed under a band such as
    ''' GridBand1.
    ''' </summary>
    Friend WithEvents GV_Analysh_Ana_Pelath As DevExpress.XtraGrid.Views.BandedGrid.BandedGridView
    Friend WithEvents GridBand1 As DevExpress.XtraGrid.Views.BandedGrid.GridBand

End Class
