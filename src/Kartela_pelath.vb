' Holds the state shared by a DevExpress XtraForm: two fixed cultures, a DataSet, a report object,
' two string lists, a flag and a public string, together with the editors, ribbon items, grid
' views and popup menus it keeps as WithEvents fields. The constructor calls InitializeComponent
' after VB has run the field initializers, so every field declared with an initializer already
' holds its value by then. Dispose frees the components container before passing control to the
' base form.
Option Explicit On

Imports System.Data
Imports System.ComponentModel
Imports System.Globalization
Imports System.Drawing.Printing 'Gia thn Ektypwsh
Imports System.Drawing.Drawing2D
Imports DevExpress.Utils.Menu
Imports DevExpress.XtraEditors
Imports DevExpress.XtraEditors.Repository
Imports DevExpress.XtraEditors.ButtonsPanelControl
Imports DevExpress.Utils
Imports DevExpress.Charts
Imports DevExpress.Data
Imports DevExpress.XtraBars
Imports DevExpress.XtraGrid
Imports DevExpress.XtraGrid.Views.Base
Imports DevExpress.XtraGrid.Columns
Imports DevExpress.XtraGrid.Views.BandedGrid
Imports DevExpress.XtraPrinting
Imports DevExpress.XtraReports.UI
Imports MySql.Data.MySqlClient 'Gia th xrhsh tou sundesmou MySql.
Imports DevExpress.Spreadsheet 'Gia thn Arxikopoihsh twn header kai thn emfanish toys os Line 1 kai Line 2 ston Excel pinaka
Imports DevExpress.RichEdit
Imports DevExpress.XtraReports.UI.XtraReport


<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Public Class Kartela_pelath
    Inherits DevExpress.XtraEditors.XtraForm

    ''' <summary>
    ''' The two cultures let the same value be written in either format, for example 1234.5 with
    ''' "N2" gives "1.234,50" under el-GR and "1,234.50" under en-US.
    ''' </summary>
    Private ReadOnly GR_Culture As CultureInfo = CultureInfo.CreateSpecificCulture("el-GR")
    Private ReadOnly US_Culture As CultureInfo = CultureInfo.CreateSpecificCulture("En-Us")

    ''' <summary>
    ''' ReadOnly fixes only the reference, so tables can still be added to, filled or cleared in
    ''' this DataSet during the form's lifetime.
    ''' </summary>
    Private ReadOnly TMP_DataSet As New DataSet 'XRHSIMOPOIITAI MONO APO TIS LISTES KAI TO ARXIKO FORM

    ''' <summary>
    ''' Declared with Dim at class level, so it is Private, and it starts False on every new
    ''' instance of the form.
    ''' </summary>
    Dim Copy_Headers_Enabled As Boolean = False

    ''' <summary>
    ''' With AcceptsReturn set, pressing Enter in a cell that uses this editor adds a line break to
    ''' the text instead of ending the edit, which allows multi-line values.
    ''' </summary>
    Private ReadOnly Col_Grid_Memo As RepositoryItemMemoEdit = New RepositoryItemMemoEdit With {
        .AcceptsReturn = True
    }

    ''' <summary>
    ''' Created empty with the form and not ReadOnly, so other code may replace this instance with a
    ''' different report.
    ''' </summary>
    Dim Report As DevExpress.XtraReports.UI.XtraReport = New XtraReport

    ''' <summary>
    ''' Both lists start empty and are not ReadOnly, so they can be filled or swapped for new lists
    ''' at any time.
    ''' </summary>
    Private List_Apostoles_Euresh_Stoixeiwn_ERP As List(Of String) = New List(Of String)
    Private List_Apostoles_Oikonomikh_Kartela_Pelath As List(Of String) = New List(Of String)

    ''' <summary>
    ''' Public, so code outside the form can set it before or after the form is shown.
    ''' </summary>
    Public Call_From_Ypoloipa_Typos_Analyshs As String = ""

    Public Sub New()
        InitializeComponent()
    End Sub

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()>
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' The disposing flag is True only for an explicit Dispose call, and components is checked
        ' because it stays Nothing until something assigns it.
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        ' Runs whether or not disposing is set, so the base form always releases its own
        ' resources.
        MyBase.Dispose(disposing)
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' Friend WithEvents makes these fields reachable within the assembly and lets methods declared
    ''' with Handles on them receive their events.
    ''' </summary>
    Friend WithEvents RepItem_LookupEdit_Combo_Date_Apo_UP As DevExpress.XtraEditors.Repository.RepositoryItemComboBox
    Friend WithEvents RepositoryItemDateEdit7 As DevExpress.XtraEditors.Repository.RepositoryItemDateEdit
    Friend WithEvents RepositoryItemLookUpEdit1 As DevExpress.XtraEditors.Repository.RepositoryItemLookUpEdit
    Friend WithEvents Chk_Show_Find As DevExpress.XtraBars.BarCheckItem
    Friend WithEvents Chk_Show_Row_Filters As DevExpress.XtraBars.BarCheckItem
    Friend WithEvents Επι As DevExpress.XtraBars.Ribbon.RibbonPageGroup
    Friend WithEvents RepositoryItemCheckEdit1 As DevExpress.XtraEditors.Repository.RepositoryItemCheckEdit
    Friend WithEvents RepositoryItemCheckEdit2 As DevExpress.XtraEditors.Repository.RepositoryItemCheckEdit
    Friend WithEvents RepositoryItemCheckEdit3 As DevExpress.XtraEditors.Repository.RepositoryItemCheckEdit
    Friend WithEvents RepositoryItemCheckEdit4 As DevExpress.XtraEditors.Repository.RepositoryItemCheckEdit
    Friend WithEvents RepositoryItemCheckEdit5 As DevExpress.XtraEditors.Repository.RepositoryItemCheckEdit
    Friend WithEvents RepositoryItemTokenEdit2 As DevExpress.XtraEditors.Repository.RepositoryItemTokenEdit
    Friend WithEvents PopupMenu_Email As DevExpress.XtraBars.PopupMenu
    Friend WithEvents PopupControlContainer1 As DevExpress.XtraBars.PopupControlContainer
    Friend WithEvents BTN_Mail_PDF As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents BTN_Mail_XLS As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents BarButtonItem3 As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents PopupMenu_Analyze As DevExpress.XtraBars.PopupMenu
    Friend WithEvents BarStaticItem15 As DevExpress.XtraBars.BarStaticItem
    Friend WithEvents BTN_Viber As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents Find_Type As DevExpress.XtraBars.BarEditItem
    Friend WithEvents RepositoryItemRadioGroup1 As DevExpress.XtraEditors.Repository.RepositoryItemRadioGroup
    Friend WithEvents RDG_Provolh As DevExpress.XtraBars.BarEditItem
    Friend WithEvents REP_RDG_Provolh As DevExpress.XtraEditors.Repository.RepositoryItemRadioGroup
    Friend WithEvents BTN_Results As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents RibbonPageGroup3 As DevExpress.XtraBars.Ribbon.RibbonPageGroup
    Friend WithEvents RibbonPage2 As DevExpress.XtraBars.Ribbon.RibbonPage
    Friend WithEvents RibbonPageGroup2 As DevExpress.XtraBars.Ribbon.RibbonPageGroup
    ''' <summary>
    ''' Both grid views are banded, so their columns sit under bands rather than directly under the
    ''' view.
    ''' </summary>
    Friend WithEvents GV_List As DevExpress.XtraGrid.Views.BandedGrid.BandedGridView
    Friend WithEvents GV_Kartela_Synoptikh As DevExpress.XtraGrid.Views.BandedGrid.BandedGridView
    Friend WithEvents BTN_Restore_Layout As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents DefaultToolTipController1 As DevExpress.Utils.DefaultToolTipController
    Friend WithEvents SplashScreenManager1 As DevExpress.XtraSplashScreen.SplashScreenManager
    Friend WithEvents REP_LUE_Row_Filter As DevExpress.XtraEditors.Repository.RepositoryItemLookUpEdit
    Friend WithEvents SplitContainerControl1 As DevExpress.XtraEditors.SplitContainerControl
    Friend WithEvents RibbonPageGroup7 As DevExpress.XtraBars.Ribbon.RibbonPageGroup

End Class
