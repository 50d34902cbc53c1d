' Declares the fields of a DevExpress ribbon form built around a banded grid, with ribbon items
' for layout restore, refresh, find and row-filter options, saved filters, top-N settings, a
' customer status choice and XLSX, PDF and DOCX export. Alongside the controls it keeps two fixed
' cultures, a scratch DataSet, a copy-headers flag, and editor objects for grid cells: a
' three-state checkbox and a button editor with a glyph button. Six caption strings, each "Τζίρος"
' followed by a year, are fixed when the form is created.
Imports System.Data.SqlClient
Imports DevExpress.XtraBars.Ribbon
Imports DevExpress.XtraGrid.Views.Grid
Imports DevExpress.XtraGrid
Imports DevExpress.XtraEditors
Imports DevExpress.Utils
Imports DevExpress.XtraBars
Imports DevExpress.XtraEditors.Repository
Imports DevExpress.Data.Filtering
Imports DevExpress.XtraPrinting
Imports DevExpress.XtraSplashScreen
Imports System.Globalization
Imports MySql.Data.MySqlClient
Imports DevExpress.XtraEditors.Controls
Imports DevExpress.Data.Helpers
Imports SelteVel_ERP_Manager.Samoa_Modules.Classes
Imports DevExpress.XtraGrid.Views.Base
Imports DevExpress.XtraPrinting.Native
Imports DevExpress.XtraEditors.ComboBoxEdit
Imports DevExpress.Utils.Menu
Imports DevExpress.XtraCharts
Imports DevExpress.XlsxExport
Imports DevExpress.XtraGrid.Export
Imports DevExpress.XtraEditors.Mask
'DexExpress Specific Functions

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class Tziros_Pelatwn
    Inherits DevExpress.XtraEditors.XtraForm

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    Friend WithEvents Grid_List As DevExpress.XtraGrid.GridControl
    Friend WithEvents RepositoryItemCheckEdit1 As DevExpress.XtraEditors.Repository.RepositoryItemCheckEdit
    Friend WithEvents RibbonControl1 As DevExpress.XtraBars.Ribbon.RibbonControl
    Friend WithEvents BarStaticItem1 As DevExpress.XtraBars.BarStaticItem
    Friend WithEvents Λί As DevExpress.XtraBars.Ribbon.RibbonPage
    Friend WithEvents RibbonPageGroup1 As DevExpress.XtraBars.Ribbon.RibbonPageGroup
    Friend WithEvents Rib_Page_Apostoles As DevExpress.XtraBars.Ribbon.RibbonPage
    Friend WithEvents BTN_Restore_Layout As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents BTN_Refresh As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents Chk_Show_Find As DevExpress.XtraBars.BarCheckItem
    Friend WithEvents Find_Type As DevExpress.XtraBars.BarEditItem
    Friend WithEvents REP_Find_Type As DevExpress.XtraEditors.Repository.RepositoryItemRadioGroup
    Friend WithEvents Chk_Show_Row_Filters As DevExpress.XtraBars.BarCheckItem
    Friend WithEvents Chk_Top10 As DevExpress.XtraBars.BarCheckItem
    Friend WithEvents Spin_Top10_Count As DevExpress.XtraBars.BarEditItem
    Friend WithEvents REP_Spin_Top10_Count As DevExpress.XtraEditors.Repository.RepositoryItemSpinEdit
    Friend WithEvents BarStaticItem4 As DevExpress.XtraBars.BarStaticItem
    Friend WithEvents Spin_Top10_Years As DevExpress.XtraBars.BarEditItem
    Friend WithEvents REP_Spin_Top10_Years As DevExpress.XtraEditors.Repository.RepositoryItemSpinEdit
    Friend WithEvents RDG_Pelates_Katastash As DevExpress.XtraBars.BarEditItem
    Friend WithEvents REP_RDG_Pelates_Katastash As DevExpress.XtraEditors.Repository.RepositoryItemRadioGroup
    Friend WithEvents RibbonPageGroup13 As DevExpress.XtraBars.Ribbon.RibbonPageGroup
    Friend WithEvents RibbonPageGroup5 As DevExpress.XtraBars.Ribbon.RibbonPageGroup
    Friend WithEvents BTN_Export_XLSX As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents RibbonPageGroup2 As DevExpress.XtraBars.Ribbon.RibbonPageGroup
    ''' <summary>
    ''' Declared as a BandedGridView, so its columns can sit under band headers rather than a single
    ''' flat header row.
    ''' </summary>
    Friend WithEvents GV_List As DevExpress.XtraGrid.Views.BandedGrid.BandedGridView
    Friend WithEvents LUE_Row_Filter As DevExpress.XtraBars.BarEditItem
    Friend WithEvents REP_LUE_Row_Filter As DevExpress.XtraEditors.Repository.RepositoryItemLookUpEdit
    Friend WithEvents Pull_Down_Menu_Filters As DevExpress.XtraBars.BarSubItem
    Friend WithEvents BTN_Save_Filter As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents BTN_Delete_Filter As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents BTN_Update_Filter As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents BTN_Rename_Filter As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents SplitContainerControl1 As DevExpress.XtraEditors.SplitContainerControl
    Friend WithEvents SplashScreenManager1 As DevExpress.XtraSplashScreen.SplashScreenManager
    Friend WithEvents BTN_Export_PDF As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents BTN_Export_DOCX As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents DefaultToolTipController1 As DevExpress.Utils.DefaultToolTipController

    ''' <summary>
    ''' Both cultures are built once per form instance. Culture names are matched without regard to
    ''' case, so "En-Us" resolves to the same culture as "en-US".
    ''' </summary>
    Private ReadOnly GR_Culture As CultureInfo = CultureInfo.CreateSpecificCulture("el-GR")
    Private ReadOnly US_Culture As CultureInfo = CultureInfo.CreateSpecificCulture("En-Us")
    ''' <summary>
    ''' ReadOnly only stops the field from being pointed at another DataSet; its tables and rows can
    ''' still be added, changed or cleared.
    ''' </summary>
    Private ReadOnly TMP_DataSet As New DataSet
    ''' <summary>
    ''' Starts as False for every new form instance.
    ''' </summary>
    Private Copy_Headers_Enabled As Boolean = False
    ''' <summary>
    ''' Three-state checkbox editor that maps stored cell values instead of Booleans: "T" shows
    ''' checked, "F" unchecked and "Pending" grayed. The empty caption leaves only the glyph, which
    ''' is drawn on the near side.
    ''' </summary>
    Private ReadOnly Grid_Image_Checkbox As New Repository.RepositoryItemCheckEdit With {
        .AllowGrayed = True,
            .ValueChecked = "T", .ValueUnchecked = "F", .ValueGrayed = "Pending",
            .Caption = "",
            .GlyphAlignment = HorzAlignment.Near, .ContentAlignment = HorzAlignment.Center}

    Private ReadOnly Grid_Kartela_ButtonEdit As New Repository.RepositoryItemButtonEdit
    ''' <summary>
    ''' Glyph-style button placed on the left of the editor, with the same text used as its caption
    ''' and its tooltip.
    ''' </summary>
    Private ReadOnly Grid_Kartela_View_Button As New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Glyph) With {
        .IsLeft = True, .Caption = "Προβολή Αναλυτικής Καρτέλας", .ToolTip = "Προβολή Αναλυτικής Καρτέλας"}
    Private ReadOnly Title_Kartela As New DevExpress.Utils.ToolTipTitleItem With {.Text = "Προβολή Αναλυτικής Καρτέλας Οικονομικών"}
    ''' <summary>
    ''' Created with no content; the title item declared above is a separate object at this point.
    ''' </summary>
    Private ReadOnly Tooltip_Kartela As New DevExpress.Utils.SuperToolTip

    ''' <summary>
    ''' InitializeComponent must run before any declared control is used, since it creates and wires
    ''' them.
    ''' </summary>
    Public Sub New()
        InitializeComponent()
    End Sub

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' The container is disposed only on an explicit Dispose call. On the finalizer path
        ' (disposing False), or when no components were registered, this step is skipped.
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        ' Always reached, so the base form releases its own resources in both paths.
        MyBase.Dispose(disposing)
    End Sub

'Τίτλοι Ετών Φίλτρων
    Private ReadOnly Year1 As String = "Τζίρος " & Year(Date.Now).ToString
    Private ReadOnly Year2 As String = "Τζίρος " & (Year(Date.Now) - 1).ToString
    Private ReadOnly Year3 As String = "Τζίρος " & (Year(Date.Now) - 2).ToString
    Private ReadOnly Year4 As String = "Τζίρος " & (Year(Date.Now) - 3).ToString
    Private ReadOnly Year5 As String = "Τζίρος " & (Year(Date.Now) - 4).ToString
    Private ReadOnly Year6 As String = "Τζίρος " & (Year(Date.Now) - 5).ToString

End Class
