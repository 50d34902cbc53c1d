Imports System.Globalization
Imports DevExpress.Spreadsheet
Imports DevExpress.Utils
Imports DevExpress.XtraBars
Imports DevExpress.XtraEditors
Imports DevExpress.XtraEditors.Controls
Imports DevExpress.XtraEditors.Repository
Imports DevExpress.XtraGrid
Imports DevExpress.XtraGrid.Columns
Imports DevExpress.XtraGrid.Views.Base
Imports DevExpress.XtraGrid.Views.BandedGrid
Imports MySql.Data.MySqlClient

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Public Class Pelates
    Inherits DevExpress.XtraEditors.XtraForm

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' WithEvents lets handlers elsewhere in this partial class attach to this item's events
    ''' through Handles clauses, and a BarEditItem shows and edits its value through the repository
    ''' item set as its Edit property.
    ''' </summary>
    Friend WithEvents CHK_Kathgoria_1 As DevExpress.XtraBars.BarEditItem
    ''' <summary>
    ''' A checked combo box repository lets the user tick several items at once rather than choose
    ''' just one.
    ''' </summary>
    Friend WithEvents REP_CHK_Kathgoria_1 As DevExpress.XtraEditors.Repository.RepositoryItemCheckedComboBoxEdit
    Friend WithEvents CHK_Kathgoria_2 As DevExpress.XtraBars.BarEditItem
    Friend WithEvents REP_CHK_Kathgoria_2 As DevExpress.XtraEditors.Repository.RepositoryItemCheckedComboBoxEdit
    Friend WithEvents BarStaticItem7 As DevExpress.XtraBars.BarStaticItem
    Friend WithEvents BarStaticItem8 As DevExpress.XtraBars.BarStaticItem
    Friend WithEvents BarStaticItem9 As DevExpress.XtraBars.BarStaticItem
    Friend WithEvents BarStaticItem10 As DevExpress.XtraBars.BarStaticItem
    ''' <summary>
    ''' A BarSubItem opens as a drop-down menu that lists links to other bar items.
    ''' </summary>
    Friend WithEvents Pull_Down_Menu_Filters As DevExpress.XtraBars.BarSubItem
    Friend WithEvents BTN_Update_Filter As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents BTN_Rename_Filter As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents BarStaticItem5 As DevExpress.XtraBars.BarStaticItem
    Friend WithEvents CHK_Tropos_Eisprakshs As DevExpress.XtraBars.BarEditItem
    Friend WithEvents REP_Tropos_Eisprakshs As DevExpress.XtraEditors.Repository.RepositoryItemCheckedComboBoxEdit
    Friend WithEvents RDG_Energa As DevExpress.XtraBars.BarEditItem
    ''' <summary>
    ''' A radio group repository allows exactly one selected item among its choices at a time.
    ''' </summary>
    Friend WithEvents RepositoryItemRadioGroup2 As DevExpress.XtraEditors.Repository.RepositoryItemRadioGroup
    Friend WithEvents RepositoryItemLookUpEdit1 As DevExpress.XtraEditors.Repository.RepositoryItemLookUpEdit
    ''' <summary>
    ''' A BarCheckItem flips its Checked state on each click and raises CheckedChanged, so other
    ''' code can read whether the option is currently on.
    ''' </summary>
    Friend WithEvents CHK_Enable_Edit As DevExpress.XtraBars.BarCheckItem
    Friend WithEvents RibbonPage3 As DevExpress.XtraBars.Ribbon.RibbonPage
    Friend WithEvents RibbonPageGroup6 As DevExpress.XtraBars.Ribbon.RibbonPageGroup
    ''' <summary>
    ''' Both a DevExpress ToolTipController and a WinForms ToolTip are declared, and each serves
    ''' only the controls wired to it.
    ''' </summary>
    Friend WithEvents ToolTipController1 As DevExpress.Utils.ToolTipController
    Friend WithEvents ToolTip1 As System.Windows.Forms.ToolTip
    Friend WithEvents BTN_Undo_All As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents BTN_Save_To_DB As DevExpress.XtraBars.BarButtonItem
    ''' <summary>
    ''' SplashScreenManager shows and closes splash or wait forms that run on their own thread, so
    ''' they keep updating while the form is busy.
    ''' </summary>
    Friend WithEvents SplashScreenManager1 As DevExpress.XtraSplashScreen.SplashScreenManager
    Friend WithEvents BarEditItem2 As DevExpress.XtraBars.BarEditItem
    ''' <summary>
    ''' A spin edit repository holds a numeric value that up and down buttons step by its increment.
    ''' </summary>
    Friend WithEvents RepositoryItemSpinEdit1 As DevExpress.XtraEditors.Repository.RepositoryItemSpinEdit
    Friend WithEvents BTN_Layout_Save As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents RibbonPageGroup3 As DevExpress.XtraBars.Ribbon.RibbonPageGroup
    Friend WithEvents CHK_Show_Changed As DevExpress.XtraBars.BarCheckItem
    Friend WithEvents TXT_Changed_Values As DevExpress.XtraBars.BarEditItem
    Friend WithEvents RepositoryItemTextEdit1 As DevExpress.XtraEditors.Repository.RepositoryItemTextEdit

    ''' <summary>
    ''' Declared as String, so any cell value kept here is held as text and stays Nothing until it
    ''' is first assigned.
    ''' </summary>
    Private Old_Cell_Value As String
    Private Old_Cell_Value_Formated As String


    'Copy-Paste Variables
    Private Paste_Cells() As GridCell

    'Undo

    ' RepositoryItemCheckEdit - Checkboxes 

    ' RepositoryItemGridLookUpEdit - Drop Downs

    ' RepositoryItemSpinEdit Orio_Pistwshs

    ' RepositoryItemTextEdit
End Class
