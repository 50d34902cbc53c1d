' Declares the designer-managed controls and per-instance state of a DevExpress ribbon form built
' around one banded grid. The ribbon holds buttons and editors for restoring the layout,
' refreshing, the find panel, row filters, top-N counts and years, saved-filter commands, and
' export to XLSX, PDF and DOCX. Fields set when the form is created include Greek and US cultures,
' a scratch DataSet, grid cell editors, a tooltip for a card-view button, and six turnover column
' captions built from the current year. The constructor runs InitializeComponent, and Dispose
' releases the designer's component container before the base form.
Imports System.Data.OleDb
Imports System.Globalization
Imports DevExpress.Data
Imports DevExpress.LookAndFeel
Imports DevExpress.Utils
Imports DevExpress.Utils.Menu
Imports DevExpress.XtraBars
Imports DevExpress.XtraEditors
Imports DevExpress.XtraEditors.Controls
Imports DevExpress.XtraEditors.Repository
Imports DevExpress.XtraGrid.Views.Grid
Imports DevExpress.XtraRichEdit
Imports DevExpress.XtraSplashScreen
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class Tziros_Promhtheytwn
    Inherits DevExpress.XtraEditors.XtraForm

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' Grid_List is the grid control; GV_List below is its BandedGridView, so columns can sit under
    ''' shared band headers.
    ''' </summary>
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
    ''' A banded view is used instead of a plain GridView, so code that needs GridView members must
    ''' still work with this subclass.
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

    ' General 
    Private ReadOnly GR_Culture As CultureInfo = CultureInfo.CreateSpecificCulture("el-GR")
    ''' <summary>
    ''' Culture names are matched without regard to case, so "En-Us" resolves to en-US. Both
    ''' cultures are built once for each form instance.
    ''' </summary>
    Private ReadOnly US_Culture As CultureInfo = CultureInfo.CreateSpecificCulture("En-Us")
    ''' <summary>
    ''' ReadOnly fixes only the reference: tables can still be added to or cleared from this DataSet
    ''' during the form's life.
    ''' </summary>
    Private ReadOnly TMP_DataSet As New DataSet

    ' Copy Headers to Windows Clipboard
    Private Copy_Headers_Enabled As Boolean = False

    ' Grid_Checkboxes 
    Private ReadOnly Grid_Image_Checkbox As New RepositoryItemCheckEdit With {.AllowGrayed = True,
        .ValueChecked = "T", .ValueUnchecked = "F", .ValueGrayed = "Pending", .Caption = "",
        .GlyphAlignment = HorzAlignment.Near, .ContentAlignment = HorzAlignment.Center}

    ' Grid_ButtonEdit for Kartela 
    Private ReadOnly Grid_Kartela_ButtonEdit As New RepositoryItemButtonEdit
    ''' <summary>
    ''' The Glyph predefine shows an image rather than the standard ellipsis, and IsLeft places the
    ''' button at the left edge of the cell editor; caption and tooltip share the same text.
    ''' </summary>
    Private ReadOnly Grid_Kartela_View_Button As New EditorButton(ButtonPredefines.Glyph) With {.IsLeft = True,
                                                    .Caption = "Προβολή Αναλυτικής Καρτέλας",
                                                    .ToolTip = "Προβολή Αναλυτικής Καρτέλας"}
    Private ReadOnly Title_Kartela As New ToolTipTitleItem With {.Text = "Προβολή Αναλυτικής Καρτέλας Οικονομικών"}
    ''' <summary>
    ''' Created empty here; the title item above is a separate object and is not attached by this
    ''' declaration.
    ''' </summary>
    Private ReadOnly Tooltip_Kartela As New SuperToolTip

    ' Custom Columns (Years) 
    Private ReadOnly Year1 As String = "Τζίρος " & Year(Now).ToString
    ''' <summary>
    ''' These captions are computed once, when the instance is built, from the local clock. If
    ''' Year(Now) returns Y, Year1 through Year6 read "Τζίρος Y" down to "Τζίρος Y-5". A form left
    ''' open across New Year keeps the old captions.
    ''' </summary>
    Private ReadOnly Year2 As String = "Τζίρος " & (Year(Now) - 1).ToString
    Private ReadOnly Year3 As String = "Τζίρος " & (Year(Now) - 2).ToString
    Private ReadOnly Year4 As String = "Τζίρος " & (Year(Now) - 3).ToString
    Private ReadOnly Year5 As String = "Τζίρος " & (Year(Now) - 4).ToString
    Private ReadOnly Year6 As String = "Τζίρος " & (Year(Now) - 5).ToString

    ''' <summary>
    ''' Field initializers run before InitializeComponent, so the cultures, editors and captions
    ''' already exist when the designer code runs.
    ''' </summary>
    Public Sub New()
        InitializeComponent()
    End Sub

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' components stays Nothing when the designer created no container-owned components, hence
        ' the guard.
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        ' Runs on both the disposing and finalizer paths so the base form always releases its own
        ' resources.
        MyBase.Dispose(disposing)
    End Sub

End Class
