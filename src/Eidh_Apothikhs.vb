Imports System.Globalization
Imports DevExpress.Utils
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class Eidh_Apothikhs
    Inherits DevExpress.XtraEditors.XtraForm

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' A checked combo lets the user tick several entries. By default its edit value is one string
    ''' of the checked values joined by the separator character, so code that reads it must split
    ''' that string.
    ''' </summary>
    Friend WithEvents REP_CHK_Typoi_Eidwn As DevExpress.XtraEditors.Repository.RepositoryItemCheckedComboBoxEdit
    Friend WithEvents BarStaticItem3 As DevExpress.XtraBars.BarStaticItem
    Friend WithEvents BarStaticItem4 As DevExpress.XtraBars.BarStaticItem
    Friend WithEvents BarStaticItem6 As DevExpress.XtraBars.BarStaticItem
    ''' <summary>
    ''' A BarEditItem has no editor of its own. It shows and stores its EditValue through the
    ''' repository item set in its Edit property, and because it is WithEvents, Handles clauses bind
    ''' to whatever instance this field holds.
    ''' </summary>
    Friend WithEvents CHK_Omades_Eidwn As DevExpress.XtraBars.BarEditItem
    Friend WithEvents REP_CHK_Omades_Eidwn As DevExpress.XtraEditors.Repository.RepositoryItemCheckedComboBoxEdit
    Friend WithEvents CHK_YpoOmades_Eidwn As DevExpress.XtraBars.BarEditItem
    Friend WithEvents REP_CHK_YpoOmades_Eidwn As DevExpress.XtraEditors.Repository.RepositoryItemCheckedComboBoxEdit
    Friend WithEvents BarStaticItem7 As DevExpress.XtraBars.BarStaticItem
    Friend WithEvents BarStaticItem8 As DevExpress.XtraBars.BarStaticItem
    Friend WithEvents BarStaticItem9 As DevExpress.XtraBars.BarStaticItem
    Friend WithEvents BarStaticItem10 As DevExpress.XtraBars.BarStaticItem
    ''' <summary>
    ''' A BarSubItem shows only the bar items linked into it, so a button appears in this drop-down
    ''' only after it is added to the sub item's links.
    ''' </summary>
    Friend WithEvents Pull_Down_Menu_Filters As DevExpress.XtraBars.BarSubItem
    Friend WithEvents BTN_Update_Filter As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents BTN_Rename_Filter As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents BarStaticItem5 As DevExpress.XtraBars.BarStaticItem
    Friend WithEvents CHK_Kataskeyastes As DevExpress.XtraBars.BarEditItem
    Friend WithEvents REP_CHK_Kataskeyastes As DevExpress.XtraEditors.Repository.RepositoryItemCheckedComboBoxEdit
    ''' <summary>
    ''' A radio group allows exactly one choice, and the hosting BarEditItem's EditValue becomes the
    ''' Value of the selected item.
    ''' </summary>
    Friend WithEvents RDG_Energa As DevExpress.XtraBars.BarEditItem
    Friend WithEvents RepositoryItemRadioGroup2 As DevExpress.XtraEditors.Repository.RepositoryItemRadioGroup
    Friend WithEvents BarStaticItem11 As DevExpress.XtraBars.BarStaticItem
    Friend WithEvents BarEditItem1 As DevExpress.XtraBars.BarEditItem
    Friend WithEvents RepositoryItemLookUpEdit1 As DevExpress.XtraEditors.Repository.RepositoryItemLookUpEdit
    ''' <summary>
    ''' Each click flips Checked and raises CheckedChanged, so handlers run on both the turning on
    ''' and the turning off.
    ''' </summary>
    Friend WithEvents CHK_Enable_Edit As DevExpress.XtraBars.BarCheckItem
    Friend WithEvents RibbonPage3 As DevExpress.XtraBars.Ribbon.RibbonPage
    Friend WithEvents RibbonPageGroup6 As DevExpress.XtraBars.Ribbon.RibbonPageGroup
    Friend WithEvents ToolTipController1 As DevExpress.Utils.ToolTipController
    ''' <summary>
    ''' This is the standard Windows Forms ToolTip, separate from ToolTipController1, so each shows
    ''' hints only for the controls registered with it.
    ''' </summary>
    Friend WithEvents ToolTip1 As ToolTip
    Friend WithEvents BTN_Undo_All As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents BTN_Save_To_DB As DevExpress.XtraBars.BarButtonItem
    ''' <summary>
    ''' ShowWaitForm and CloseWaitForm must be called in pairs, because showing a wait form while
    ''' one is already open throws an exception.
    ''' </summary>
    Friend WithEvents SplashScreenManager1 As DevExpress.XtraSplashScreen.SplashScreenManager
    Friend WithEvents BarEditItem2 As DevExpress.XtraBars.BarEditItem
    ''' <summary>
    ''' A spin editor's value is numeric, usually Decimal, so code reading it through BarEditItem2
    ''' should convert it rather than cast it to Integer.
    ''' </summary>
    Friend WithEvents RepositoryItemSpinEdit1 As DevExpress.XtraEditors.Repository.RepositoryItemSpinEdit
    Friend WithEvents BTN_Layout_Save As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents RibbonPageGroup3 As DevExpress.XtraBars.Ribbon.RibbonPageGroup
    Friend WithEvents CHK_Show_Changed As DevExpress.XtraBars.BarCheckItem
    Friend WithEvents TXT_Changed_Values As DevExpress.XtraBars.BarEditItem
    Friend WithEvents RepositoryItemTextEdit1 As DevExpress.XtraEditors.Repository.RepositoryItemTextEdit
    ''' <summary>
    ''' Its bar commands act only on the RichEditControl assigned to its Control property.
    ''' </summary>
    Friend WithEvents RichEditBarController1 As DevExpress.XtraRichEdit.UI.RichEditBarController

#Region "Global Variables"

    ''' <summary>
    ''' Variable needed to know if the updated cell has the same value as the older_cell_value
    ''' </summary>
    ''' <remarks></remarks>
    Private Old_Cell_Value As String


    ''' <summary>
    ''' Stored as a String, like Old_Cell_Value, so any comparison between the two is a text
    ''' comparison.
    ''' </summary>
    Private Old_Cell_Value_Formated As String

    ''' <summary>
    ''' Not ReadOnly, so the whole array can be replaced. It holds Nothing until first assigned, so
    ''' check for Nothing before reading its Length or indexing it.
    ''' </summary>
    Private Paste_Cells() As DevExpress.XtraGrid.Views.Base.GridCell

#End Region

#Region "Grids Properties Defined By User"


#End Region

End Class
