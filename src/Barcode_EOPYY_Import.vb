' Partial class of a DevExpress form that declares its ribbon buttons, filter lookups, check
' items, splash managers and tooltip controller, plus private fields for cultures, a dataset, grid
' editors and two summary counters. The constructor builds the designer controls, and Dispose
' releases the components container together with the form.
Imports System.Data.Odbc
Imports System.Data.SqlClient
Imports System.Globalization
Imports DevExpress.Data
Imports DevExpress.Export
Imports DevExpress.Utils.Menu
Imports DevExpress.XtraBars
Imports DevExpress.XtraEditors.Repository
Imports DevExpress.XtraEditors.TextEdit
Imports DevExpress.XtraGrid
Imports DevExpress.XtraGrid.Columns
Imports DevExpress.XtraGrid.Views.Base
Imports DevExpress.XtraGrid.Views.BandedGrid
Imports DevExpress.XtraSpreadsheet
Imports DevExpress.XtraSplashScreen
Imports DevExpress.XtraSpreadsheet.Model

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Public Class Barcode_EOPYY_Import
    Inherits DevExpress.XtraEditors.XtraForm

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()>
    Protected Overrides Sub Dispose(disposing As Boolean)
        ' The container is disposed only on an explicit Dispose call, not during finalization, and
        ' only if it was created.
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        ' The base form is disposed in every case, whether or not the container existed.
        MyBase.Dispose(disposing)
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' WithEvents lets methods bind to these items through Handles clauses, and assigning a new
    ''' object to a field moves those handlers to it.
    ''' </summary>
    Friend WithEvents BTN_Refresh_Grid As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents BTN_Layout_Restore As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents RibbonPageGroup8 As DevExpress.XtraBars.Ribbon.RibbonPageGroup
    Friend WithEvents BTN_Update_Data As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents LUE_Row_Filter As DevExpress.XtraBars.BarEditItem
    Friend WithEvents REP_LUE_Row_Filter As DevExpress.XtraEditors.Repository.RepositoryItemLookUpEdit
    Friend WithEvents BTN_Save_Filter As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents BTN_Delete_Filter As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents BTN_Export_PDF As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents BTN_Export_DOCX As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents SplashScreenManager1 As DevExpress.XtraSplashScreen.SplashScreenManager
    Friend WithEvents SplashScreenManager2 As DevExpress.XtraSplashScreen.SplashScreenManager
    Friend WithEvents BarCheck_Mono_Energa As DevExpress.XtraBars.BarCheckItem
    Friend WithEvents BarCheck_Mono_Xwris_Barcode As DevExpress.XtraBars.BarCheckItem
    Friend WithEvents BarCheck_Mono_Arxeiou As DevExpress.XtraBars.BarCheckItem
    Friend WithEvents Combo_Sthlh_Serial As DevExpress.XtraBars.BarEditItem
    Friend WithEvents Repository_Sthlh_Serial As DevExpress.XtraEditors.Repository.RepositoryItemComboBox
    Friend WithEvents BarStaticItem1 As DevExpress.XtraBars.BarStaticItem
    Friend WithEvents Pull_Down_Menu_Filters As DevExpress.XtraBars.BarSubItem
    Friend WithEvents BTN_Update_Filter As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents BTN_Rename_Filter As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents DefaultToolTipController1 As DevExpress.Utils.DefaultToolTipController

    ''' <summary>
    ''' Both cultures are created once per form instance, so text can be parsed or formatted in the
    ''' Greek or US conventions.
    ''' </summary>
    Private ReadOnly GR_Culture As CultureInfo = CultureInfo.CreateSpecificCulture("el-GR")
    Private ReadOnly US_Culture As CultureInfo = CultureInfo.CreateSpecificCulture("En-Us")
    ''' <summary>
    ''' ReadOnly fixes only the reference: tables can still be added to or cleared from this
    ''' dataset.
    ''' </summary>
    Private ReadOnly TMP_DataSet As New System.Data.DataSet()
    ''' <summary>
    ''' The editor stores "T" when checked, "F" when unchecked and "Pending" for the grayed third
    ''' state, which AllowGrayed enables. For example, a cell holding "Pending" shows as grayed.
    ''' </summary>
    Private ReadOnly Grid_Image_Checkbox As New DevExpress.XtraEditors.Repository.RepositoryItemCheckEdit With {.AllowGrayed = True, .ValueChecked = "T", .ValueUnchecked = "F", .ValueGrayed = "Pending", .GlyphAlignment = DevExpress.Utils.HorzAlignment.Near, .Caption = "", .ContentAlignment = DevExpress.Utils.HorzAlignment.Center}
    Private ReadOnly TextEdit_No_Error As New DevExpress.XtraEditors.Repository.RepositoryItemTextEdit()
    Private ReadOnly TextEdit_Error_Found As New DevExpress.XtraEditors.Repository.RepositoryItemTextEdit()
    Private ReadOnly TextEdit_Empty As New DevExpress.XtraEditors.Repository.RepositoryItemTextEdit()
    ''' <summary>
    ''' Both counters start at zero and are not ReadOnly, so they can be changed after construction.
    ''' </summary>
    Private CustomSummaryCounter1 As Integer = 0
    Private CustomSummaryCounter2 As Integer = 0

    ''' <summary>
    ''' Every WithEvents field stays Nothing until InitializeComponent runs, so that call must come
    ''' before any use of the controls.
    ''' </summary>
    Public Sub New()
        InitializeComponent()
    End Sub
End Class
