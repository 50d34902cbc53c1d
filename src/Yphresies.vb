' Declares the designer-side half of a DevExpress form: the ribbon buttons, ribbon groups, banded
' grid views and editor items that the form's events bind to, plus private state kept alongside
' them. That state covers a Greek and a US culture, a scratch DataSet, one query string per grid
' view, a table name, a row-filter list, a three-state checkbox editor and a numeric total. The
' constructor builds the controls through InitializeComponent.
Imports System.ComponentModel
Imports System.Data.Odbc
Imports System.Data.SqlClient
Imports System.Globalization

Imports DevExpress.XtraEditors
Imports DevExpress.XtraEditors.Repository
Imports DevExpress.XtraBars
Imports DevExpress.XtraEditors.DXErrorProvider
Imports DevExpress.XtraBars.Ribbon
Imports DevExpress.XtraRichEdit.Commands
Imports DevExpress.XtraSplashScreen
Imports DevExpress.Spreadsheet
Imports DevExpress.XtraReports.UI
Imports DevExpress.XtraReports.Templates
Imports DevExpress.Office.Utils
Imports DevExpress.Office.Model

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Public Class Yphresies
    Inherits DevExpress.XtraEditors.XtraForm

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()>
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' The component container is released only on an explicit Dispose, not on a finalizer call
        ' with disposing False; the base form is disposed in both cases.
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' WithEvents lets handler methods attach to these controls through Handles clauses.
    ''' </summary>
    Friend WithEvents RepositoryItemRadioGroup2 As DevExpress.XtraEditors.Repository.RepositoryItemRadioGroup
    Friend WithEvents ToolTipController1 As DevExpress.Utils.ToolTipController
    Friend WithEvents SplashScreenManager1 As DevExpress.XtraSplashScreen.SplashScreenManager
    Friend WithEvents BarEditItem2 As DevExpress.XtraBars.BarEditItem
    Friend WithEvents RepositoryItemSpinEdit1 As DevExpress.XtraEditors.Repository.RepositoryItemSpinEdit
    Friend WithEvents BTN_Layout_Save As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents BTN_Yphresia_Add As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents BTN_Yphresia_Edit As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents RibbonPageGroup7 As DevExpress.XtraBars.Ribbon.RibbonPageGroup
    Friend WithEvents BTN_Yphresia_Delete As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents BTN_Sygxwneysh As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents GV_Katakermatismenes_Yphresies As DevExpress.XtraGrid.Views.BandedGrid.BandedGridView
    Friend WithEvents GridBand1 As DevExpress.XtraGrid.Views.BandedGrid.GridBand
    Friend WithEvents RibbonPageGroup4 As DevExpress.XtraBars.Ribbon.RibbonPageGroup
    Friend WithEvents GV_Agores As DevExpress.XtraGrid.Views.BandedGrid.BandedGridView
    Friend WithEvents GridBand2 As DevExpress.XtraGrid.Views.BandedGrid.GridBand
    Friend WithEvents BTN_Agores_Eidous_Add As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents BTN_Agores_Edit As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents BTN_Agores_Eidous_Delete As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents GV_Yphresies_Ana_Etos As DevExpress.XtraGrid.Views.BandedGrid.BandedGridView
    Friend WithEvents GridBand3 As DevExpress.XtraGrid.Views.BandedGrid.GridBand
    Friend WithEvents BTN_Show_Kerdos As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents RibbonPageGroup3 As DevExpress.XtraBars.Ribbon.RibbonPageGroup

    ''' <summary>
    ''' In el-GR, 1234.5 formats as "1.234,5", while in en-US it formats as "1,234.5", so parsing
    ''' text requires the matching culture.
    ''' </summary>
    Private ReadOnly GR_Culture As CultureInfo = CultureInfo.CreateSpecificCulture("el-GR")
    Private ReadOnly US_Culture As CultureInfo = CultureInfo.CreateSpecificCulture("En-Us")

    ''' <summary>
    ''' ReadOnly fixes only the reference; tables can still be added to or removed from the set.
    ''' </summary>
    Private ReadOnly TMP_DataSet As New DataSet
    Private Copy_Headers_Enabled As Boolean = False
    ''' <summary>
    ''' Each query string starts empty, so it holds no SQL until it is assigned.
    ''' </summary>
    Private Query_GV_List As String = ""
    Private Query_GV_Katakermatismenes_Yphresies As String = ""
    Private Query_GV_Agores As String = ""
    Private Query_GV_Ananewseis_Yphresiwn_Ana_Etos As String = ""
    Private SQL_Table_Name As String = "m0_syndromes_yphresies"
    Private ReadOnly Fr_Row_Filter_List As New List(Of String)
    ''' <summary>
    ''' The stored cell values are "1" for checked, "0" for unchecked and "Pending" for the grayed
    ''' third state.
    ''' </summary>
    Private ReadOnly Col_Grid_Image_Checkbox As New RepositoryItemCheckEdit With {.AllowGrayed = True, .ValueChecked = "1", .ValueUnchecked = "0", .ValueGrayed = "Pending", .GlyphAlignment = DevExpress.Utils.HorzAlignment.Near, .Caption = "", .ContentAlignment = DevExpress.Utils.HorzAlignment.Center}
    ''' <summary>
    ''' Running Double total that starts at zero.
    ''' </summary>
    Private Custom_Calc_SUM As Double = 0

    ''' <summary>
    ''' Field initializers run before this body, so the cultures and editor already exist when
    ''' InitializeComponent creates the controls.
    ''' </summary>
    Public Sub New()
        InitializeComponent()
    End Sub

End Class
