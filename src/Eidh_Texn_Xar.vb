Imports System.ComponentModel
Imports System.Globalization
Imports DevExpress.Utils
Imports DevExpress.Utils.Extensions
Imports DevExpress.Utils.Menu
Imports DevExpress.XtraEditors.Repository
Imports DevExpress.XtraGrid.Views.Base
Imports DevExpress.XtraGrid.Views.BandedGrid
Imports MySql.Data.MySqlClient


<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Public Class Eidh_Texn_Xar
    Inherits DevExpress.XtraEditors.XtraForm

    'Required by the Windows Form Designer

    Friend WithEvents BarStaticItem3 As DevExpress.XtraBars.BarStaticItem
    ''' <summary>
    ''' Each control field here is declared Friend WithEvents, so any method with a matching Handles
    ''' clause is attached to whatever instance the field holds, and assigning a new instance moves
    ''' those handlers to it.
    ''' </summary>
    Friend WithEvents BarStaticItem4 As DevExpress.XtraBars.BarStaticItem
    Friend WithEvents BarStaticItem6 As DevExpress.XtraBars.BarStaticItem
    Friend WithEvents CHK_Omades_Eidwn As DevExpress.XtraBars.BarEditItem
    ''' <summary>
    ''' A checked combo box editor shows a check box beside each list item, so its edit value can
    ''' hold several selections at once rather than a single item.
    ''' </summary>
    Friend WithEvents REP_CHK_Omades_Eidwn As DevExpress.XtraEditors.Repository.RepositoryItemCheckedComboBoxEdit
    Friend WithEvents BarStaticItem7 As DevExpress.XtraBars.BarStaticItem
    Friend WithEvents BarStaticItem8 As DevExpress.XtraBars.BarStaticItem
    Friend WithEvents BarStaticItem9 As DevExpress.XtraBars.BarStaticItem
    Friend WithEvents BarStaticItem10 As DevExpress.XtraBars.BarStaticItem
    Friend WithEvents Pull_Down_Menu_Filters As DevExpress.XtraBars.BarSubItem
    Friend WithEvents BTN_Update_Filter As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents BTN_Rename_Filter As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents BarStaticItem5 As DevExpress.XtraBars.BarStaticItem
    Friend WithEvents CHK_Kataskeyastes As DevExpress.XtraBars.BarEditItem
    Friend WithEvents REP_CHK_Kataskeyastes As DevExpress.XtraEditors.Repository.RepositoryItemCheckedComboBoxEdit
    Friend WithEvents RDG_Energa As DevExpress.XtraBars.BarEditItem
    ''' <summary>
    ''' A radio group editor lets the user pick exactly one of its items, unlike the checked combo
    ''' boxes above.
    ''' </summary>
    Friend WithEvents RepositoryItemRadioGroup2 As DevExpress.XtraEditors.Repository.RepositoryItemRadioGroup
    Friend WithEvents BarStaticItem11 As DevExpress.XtraBars.BarStaticItem
    Friend WithEvents BarEditItem1 As DevExpress.XtraBars.BarEditItem
    Friend WithEvents RepositoryItemLookUpEdit1 As DevExpress.XtraEditors.Repository.RepositoryItemLookUpEdit
    ''' <summary>
    ''' A bar check item keeps a Checked state that toggles on each click, so code can read it as an
    ''' on/off switch.
    ''' </summary>
    Friend WithEvents CHK_Enable_Edit As DevExpress.XtraBars.BarCheckItem
    Friend WithEvents RibbonPage3 As DevExpress.XtraBars.Ribbon.RibbonPage
    Friend WithEvents RibbonPageGroup6 As DevExpress.XtraBars.Ribbon.RibbonPageGroup
    Friend WithEvents ToolTipController1 As DevExpress.Utils.ToolTipController
    ''' <summary>
    ''' This is the standard WinForms tooltip component, held alongside the DevExpress
    ''' ToolTipController above; the two show tooltips separately.
    ''' </summary>
    Friend WithEvents ToolTip1 As System.Windows.Forms.ToolTip
    Friend WithEvents BTN_Undo_All As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents BTN_Save_To_DB As DevExpress.XtraBars.BarButtonItem
    ''' <summary>
    ''' The splash screen manager shows and closes splash or wait forms on request.
    ''' </summary>
    Friend WithEvents SplashScreenManager1 As DevExpress.XtraSplashScreen.SplashScreenManager
    Friend WithEvents BarEditItem2 As DevExpress.XtraBars.BarEditItem
    ''' <summary>
    ''' A spin edit editor takes numeric input with up and down buttons.
    ''' </summary>
    Friend WithEvents RepositoryItemSpinEdit1 As DevExpress.XtraEditors.Repository.RepositoryItemSpinEdit
    Friend WithEvents BTN_Layout_Save As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents RibbonPageGroup3 As DevExpress.XtraBars.Ribbon.RibbonPageGroup
    Friend WithEvents CHK_Show_Changed As DevExpress.XtraBars.BarCheckItem
    Friend WithEvents TXT_Changed_Values As DevExpress.XtraBars.BarEditItem
    Friend WithEvents RepositoryItemTextEdit1 As DevExpress.XtraEditors.Repository.RepositoryItemTextEdit
    Friend WithEvents LUE_Ypoomades_Eidwn As DevExpress.XtraBars.BarEditItem
    ''' <summary>
    ''' A lookup editor shows a drop-down list from a data source, displaying one field while
    ''' storing another as its value.
    ''' </summary>
    Friend WithEvents REP_LUE_Ypoomades_Eidwn As DevExpress.XtraEditors.Repository.RepositoryItemLookUpEdit

'Filter Related Vars
    Private Old_Cell_Value As String
    ''' <summary>
    ''' String fields start as Nothing, not an empty string, until first assigned, so code that
    ''' reads this before any assignment gets Nothing.
    ''' </summary>
    Private Old_Cell_Value_Formated As String
'Copy Paste Vars
    Private Paste_Cells() As GridCell
'Undo Vars
'Sql Query Vars
    Private TX_Kwd_Omadas_Xarakthristikwn As String
    Private TX_Pedia_For_Query As String
    ''' <summary>
    ''' Joining Nothing with the &amp; operator in Visual Basic gives the other operand unchanged,
    ''' so an unassigned query fragment adds no text.
    ''' </summary>
    Private TX_Left_Join As String

'Col Grid

End Class
