' Declares the designer-held members of a DevExpress ribbon form with three banded grid views,
' plus state that the rest of the class shares. That state covers Greek and US cultures, a working
' DataSet, a query string, a table name and three grid cell editors. The constructor builds the
' controls through InitializeComponent, and Dispose releases them.
Imports DevExpress.XtraBars
Imports DevExpress.XtraSplashScreen
Imports DevExpress.XtraGrid.Views
Imports DevExpress.Utils
Imports DevExpress.Spreadsheet
Imports DevExpress.XtraPrinting
Imports System.Drawing.Printing
Imports DevExpress.XtraBars.Docking2010.Views
Imports DevExpress.XtraEditors.Repository
Imports MySql.Data.MySqlClient
Imports System.IO.File
Imports System.Net.Mail
Imports DevExpress.XtraCharts
Imports DevExpress.XtraPdfViewer
Imports DevExpress.XtraGrid.Export
Imports System.Globalization

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Public Class B2B_Incomming
    Inherits DevExpress.XtraEditors.XtraForm

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()>
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' Runs only on an explicit Dispose(True). `components` stays Nothing when no designer
        ' component needed a container, hence the check.
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        ' The base call runs in every case, so the form's own resources are freed even without a
        ' container.
        MyBase.Dispose(disposing)
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' WithEvents lets Handles clauses elsewhere in the class bind to these controls' events.
    ''' </summary>
    Friend WithEvents RibbonPageGroup6 As DevExpress.XtraBars.Ribbon.RibbonPageGroup
    Friend WithEvents SplashScreenManager1 As DevExpress.XtraSplashScreen.SplashScreenManager
    Friend WithEvents DefaultToolTipController1 As DevExpress.Utils.DefaultToolTipController
    Friend WithEvents RibbonPageGroup2 As DevExpress.XtraBars.Ribbon.RibbonPageGroup
    Friend WithEvents RDG_Energa As BarEditItem
    Friend WithEvents REP_RDG_Energa As DevExpress.XtraEditors.Repository.RepositoryItemRadioGroup
    Friend WithEvents View_Eggrafes As DevExpress.XtraGrid.Views.BandedGrid.BandedGridView
    Friend WithEvents GridBand1 As DevExpress.XtraGrid.Views.BandedGrid.GridBand
    Friend WithEvents View_Akoustika As DevExpress.XtraGrid.Views.BandedGrid.BandedGridView
    Friend WithEvents GridBand2 As DevExpress.XtraGrid.Views.BandedGrid.GridBand
    Friend WithEvents View_Ekmageia As DevExpress.XtraGrid.Views.BandedGrid.BandedGridView
    Friend WithEvents GridBand3 As DevExpress.XtraGrid.Views.BandedGrid.GridBand

    ''' <summary>
    ''' el-GR uses a comma as the decimal separator and en-US a period, so "1.234,5" parses as
    ''' 1234.5 under GR_Culture.
    ''' </summary>
    Private ReadOnly GR_Culture As CultureInfo = CultureInfo.CreateSpecificCulture("el-GR")
    Private ReadOnly US_Culture As CultureInfo = CultureInfo.CreateSpecificCulture("En-Us")
    ''' <summary>
    ''' ReadOnly fixes only the reference, so tables can still be added to or cleared from this
    ''' DataSet.
    ''' </summary>
    Private ReadOnly TMP_DataSet As New DataSet
    Private Copy_Headers_Enabled As Boolean = False
    Private Query_GV_List As String = ""
    Private SQL_Table_Name As String = "m1_b2b_astheneis"

    Private ReadOnly Grid_PictureEdit As New RepositoryItemPictureEdit With {.SizeMode = DevExpress.XtraEditors.Controls.PictureSizeMode.Zoom}
    ''' <summary>
    ''' Keys ignore case, so "A.png" and "a.png" hit the same entry.
    ''' </summary>
    Private ReadOnly Dic_Images As New Generic.Dictionary(Of String, Image)(StringComparer.OrdinalIgnoreCase)
    Private ReadOnly Col_Grid_Memo As New RepositoryItemMemoEdit With {.AcceptsReturn = True}
    ''' <summary>
    ''' Stores strings rather than Booleans: "T" for checked, "F" for unchecked, and "Pending" for
    ''' the grayed third state that AllowGrayed enables.
    ''' </summary>
    Private ReadOnly Grid_Image_Checkbox As New RepositoryItemCheckEdit With {.AllowGrayed = True, .ValueChecked = "T", .ValueUnchecked = "F", .ValueGrayed = "Pending", .GlyphAlignment = HorzAlignment.Near, .ContentAlignment = HorzAlignment.Center, .Caption = ""}

    ''' <summary>
    ''' Field initializers above run before InitializeComponent.
    ''' </summary>
    Public Sub New()
        InitializeComponent()
    End Sub

End Class
