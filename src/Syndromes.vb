' Defines a form that inherits from the DevExpress XtraForm and holds its designer-declared
' ribbon, bar, grid and editor items together with form-level state: two fixed cultures, a
' dataset, query text, table names, a filter list and shared grid repository editors. The
' constructor builds the controls through InitializeComponent. Dispose releases the designer's
' component container before handing off to the base form.
Imports DevExpress.Office.Utils
Imports DevExpress.Spreadsheet
Imports DevExpress.Utils
Imports DevExpress.XtraEditors.Repository
Imports DevExpress.XtraGrid.Views.BandedGrid
Imports DevExpress.XtraReports.Design
Imports DevExpress.XtraReports.UI

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Public Class Syndromes
    Inherits DevExpress.XtraEditors.XtraForm

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    Friend WithEvents BarStaticItem10 As DevExpress.XtraBars.BarStaticItem
    Friend WithEvents Pull_Down_Menu_Filters As DevExpress.XtraBars.BarSubItem
    Friend WithEvents BTN_Update_Filter As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents BTN_Rename_Filter As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents REP_CHK_Syndromes As DevExpress.XtraEditors.Repository.RepositoryItemCheckedComboBoxEdit
    Friend WithEvents RDG_Energa As DevExpress.XtraBars.BarEditItem
    Friend WithEvents RepositoryItemRadioGroup2 As DevExpress.XtraEditors.Repository.RepositoryItemRadioGroup
    Friend WithEvents RepositoryItemLookUpEdit1 As DevExpress.XtraEditors.Repository.RepositoryItemLookUpEdit
    Friend WithEvents ToolTipController1 As DevExpress.Utils.ToolTipController
    Friend WithEvents ToolTip1 As System.Windows.Forms.ToolTip
    Friend WithEvents SplashScreenManager1 As DevExpress.XtraSplashScreen.SplashScreenManager
    Friend WithEvents BarEditItem2 As DevExpress.XtraBars.BarEditItem
    Friend WithEvents RepositoryItemSpinEdit1 As DevExpress.XtraEditors.Repository.RepositoryItemSpinEdit
    Friend WithEvents BTN_Layout_Save As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents RepositoryItemTextEdit1 As DevExpress.XtraEditors.Repository.RepositoryItemTextEdit
    Friend WithEvents RichEditBarController1 As DevExpress.XtraRichEdit.UI.RichEditBarController
    Friend WithEvents BTN_Yphresies_Show As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents RibbonPageGroup7 As DevExpress.XtraBars.Ribbon.RibbonPageGroup
    Friend WithEvents BTN_Syndromh_add As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents BTN_Syndromh_Edit As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents BTN_Syndromh_Delete As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents RibbonPageGroup8 As DevExpress.XtraBars.Ribbon.RibbonPageGroup
    Friend WithEvents BTN_Ananewsh_Syndromhs As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents GV_Ananewseis As DevExpress.XtraGrid.Views.BandedGrid.BandedGridView
    Friend WithEvents BTN_Ananewsh_Edit As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents Δια As DevExpress.XtraBars.Ribbon.RibbonPageGroup
    Friend WithEvents BTN_Ananewsh_Delete As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents CHK_Sxolia_Memo As DevExpress.XtraBars.BarCheckItem
    Friend WithEvents RibbonPage3 As DevExpress.XtraBars.Ribbon.RibbonPage
    Friend WithEvents RibbonPageGroup3 As DevExpress.XtraBars.Ribbon.RibbonPageGroup
    Friend WithEvents BTN_Paraggelies_Settings As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents BTN_Automations As DevExpress.XtraBars.BarButtonItem

    ''' <summary>
    ''' Both cultures are created once per form instance, so code can format or parse with the el-GR
    ''' convention (comma as decimal separator) or the en-US one (period) no matter what the
    ''' thread's current culture is.
    ''' </summary>
    Private ReadOnly GR_Culture As Globalization.CultureInfo = Globalization.CultureInfo.CreateSpecificCulture("el-GR")
    Private ReadOnly US_Culture As Globalization.CultureInfo = Globalization.CultureInfo.CreateSpecificCulture("En-Us")

    ''' <summary>
    ''' Public and created with the form, so it exists but holds no tables until something fills it.
    ''' </summary>
    Public TMP_DataSet As New DataSet

    Dim Copy_Headers_Enabled As Boolean = False

    ''' <summary>
    ''' Both query strings start empty.
    ''' </summary>
    Private Query_GV_List As String = ""
    Private Query_GV_Ananewseis As String = ""

    ''' <summary>
    ''' Table names are plain fields rather than ReadOnly, so they can be reassigned after
    ''' construction.
    ''' </summary>
    Private SQL_Table_Name As String = "m0_syndromes"
    Private SQL_Table_Name_View2 As String = "m0_syndromes_ananewseis"

    ''' <summary>
    ''' ReadOnly fixes only the list reference; items can still be added or removed.
    ''' </summary>
    Private ReadOnly Fr_Row_Filter_List As New List(Of String)

    ''' <summary>
    ''' Three-state check editor whose states map to strings: a cell value of "1" shows checked, "0"
    ''' unchecked and "Pending" grayed. The empty caption leaves only the glyph, aligned near within
    ''' a centered cell.
    ''' </summary>
    Private ReadOnly Col_Grid_Image_Checkbox As New DevExpress.XtraEditors.Repository.RepositoryItemCheckEdit With {.AllowGrayed = True, .ValueChecked = "1", .ValueUnchecked = "0", .ValueGrayed = "Pending", .Caption = "", .GlyphAlignment = HorzAlignment.Near, .ContentAlignment = HorzAlignment.Center}
    Private ReadOnly Col_Grid_Memo_Sxolia_Syndromhs As New RepositoryItemMemoEdit
    Private ReadOnly Col_Grid_Text_Sxolia_Syndromhs As New RepositoryItemTextEdit

    ''' <summary>
    ''' Three separate editor instances, each with default settings, so configuring one does not
    ''' change the others.
    ''' </summary>
    Private ReadOnly TextEdit_Ananewsh As New RepositoryItemTextEdit
    Private ReadOnly TextEdit_Epektash As New RepositoryItemTextEdit
    Private ReadOnly TextEdit_Pistwsh As New RepositoryItemTextEdit

    Public Sub New()
        InitializeComponent()
    End Sub

    ''' <summary>
    ''' Marks the method as non-user code, so the debugger steps over it.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCode()>
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' Disposing is True only on an explicit Dispose call; from a finalizer, managed components
        ' must not be touched. The Nothing check covers a form whose container was never created.
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        ' Runs in both cases so the base form still releases its own resources.
        MyBase.Dispose(disposing)
    End Sub

End Class
