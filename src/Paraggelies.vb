' Partial designer half of a DevExpress ribbon form that declares the bar editors used as filters:
' a from/to pair of date pickers and several multi-select checked combo boxes. It also holds
' form-wide state: Greek and US culture objects, a scratch DataSet, a query string, a default
' table name and a tri-state checkbox editor. Other partial parts of the class can use all of
' these.
Imports System.ComponentModel
Imports System.Data.OleDb
Imports System.Globalization
Imports DevExpress.Spreadsheet
Imports DevExpress.Utils
Imports DevExpress.Utils.Extensions
Imports DevExpress.Utils.Menu
Imports DevExpress.Utils.MVVM
Imports DevExpress.XtraBars
Imports DevExpress.XtraCharts
Imports DevExpress.XtraCharts.Designer
Imports DevExpress.XtraEditors
Imports DevExpress.XtraEditors.Mask
Imports DevExpress.XtraEditors.Repository
Imports DevExpress.XtraGrid.Columns
Imports DevExpress.XtraGrid.Menu
Imports DevExpress.XtraGrid.Views.BandedGrid
Imports DevExpress.XtraGrid.Views.Base
Imports DevExpress.XtraGrid.Views.Grid
Imports DevExpress.XtraGrid.Views.Layout
Imports DevExpress.XtraLayout
Imports DevExpress.XtraPdfViewer
Imports DevExpress.XtraPrinting
Imports DevExpress.XtraRichEdit
Imports DevExpress.XtraRichEdit.Commands
Imports DevExpress.XtraReports.UI
Imports DevExpress.XtraReports.Wizards3
Imports DevExpress.XtraSplashScreen
Imports DevExpress.XtraSpreadsheet
Imports MySql.Data.MySqlClient
Imports DevExpress.Drawing
Imports DevExpress.Spreadsheet.Functions
Imports DevExpress.XtraPrinting.BarCode
Imports DevExpress.XtraGrid.Views.Card


<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class Paraggelies
    Inherits DevExpress.XtraEditors.XtraForm

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' Only a real Dispose call releases the designer container, and the Nothing check covers a
        ' form that created no container components.
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        ' The base call runs on every path, so the form's own handle and controls are released
        ' even when there is no container.
        MyBase.Dispose(disposing)
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' WithEvents lets methods in other parts of the partial class attach to these items with
    ''' Handles clauses.
    ''' </summary>
    Friend WithEvents RibbonPageGroup7 As DevExpress.XtraBars.Ribbon.RibbonPageGroup
    Friend WithEvents BAR_BTN_Settings_Pososta As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents BarStaticItem1 As DevExpress.XtraBars.BarStaticItem
    Friend WithEvents BarStaticItem2 As DevExpress.XtraBars.BarStaticItem
    ''' <summary>
    ''' Each BarEditItem shows its editor through the repository item declared beside it, here
    ''' REP_Date_Apo.
    ''' </summary>
    Friend WithEvents Combo_Date_Apo As DevExpress.XtraBars.BarEditItem
    Friend WithEvents REP_Date_Apo As DevExpress.XtraEditors.Repository.RepositoryItemDateEdit
    Friend WithEvents Combo_Date_Ews As DevExpress.XtraBars.BarEditItem
    Friend WithEvents REP_Date_Ews As DevExpress.XtraEditors.Repository.RepositoryItemDateEdit
    Friend WithEvents BarStaticItem3 As DevExpress.XtraBars.BarStaticItem
    Friend WithEvents CHK_Edit_Typoi_Katastasewn As DevExpress.XtraBars.BarEditItem
    Friend WithEvents REP_Typoi_Katastasewn As DevExpress.XtraEditors.Repository.RepositoryItemCheckedComboBoxEdit
    Friend WithEvents BarStaticItem4 As DevExpress.XtraBars.BarStaticItem
    Friend WithEvents CHK_Edit_Katastaseis As DevExpress.XtraBars.BarEditItem
    Friend WithEvents REP_Katastaseis As DevExpress.XtraEditors.Repository.RepositoryItemCheckedComboBoxEdit
    Friend WithEvents BarStaticItem5 As DevExpress.XtraBars.BarStaticItem
    Friend WithEvents BarStaticItem6 As DevExpress.XtraBars.BarStaticItem
    Friend WithEvents BarStaticItem7 As DevExpress.XtraBars.BarStaticItem
    Friend WithEvents CHK_Edit_Pwlhths As DevExpress.XtraBars.BarEditItem
    Friend WithEvents RepositoryItemCheckedComboBoxEdit1 As DevExpress.XtraEditors.Repository.RepositoryItemCheckedComboBoxEdit
    Friend WithEvents RibbonPageGroup2 As DevExpress.XtraBars.Ribbon.RibbonPageGroup
    Friend WithEvents RepositoryItemCheckEdit1 As DevExpress.XtraEditors.Repository.RepositoryItemCheckEdit

    ''' <summary>
    ''' The two cultures format numbers differently: one and a half shows as "1,5" under el-GR and
    ''' as "1.5" under en-US.
    ''' </summary>
    ReadOnly GR_Culture As CultureInfo = CultureInfo.CreateSpecificCulture("el-GR")
    ReadOnly US_Culture As CultureInfo = CultureInfo.CreateSpecificCulture("En-Us")
    ''' <summary>
    ''' ReadOnly fixes only the reference, so tables can still be added to or removed from this
    ''' DataSet.
    ''' </summary>
    ReadOnly TMP_DataSet As New DataSet
    Private Copy_Headers_Enabled As Boolean = False

    Dim Query_GV_List As String = ""

    ''' <summary>
    ''' The field is Dim rather than ReadOnly, so other code can replace the default table name at
    ''' run time.
    ''' </summary>
    Dim SQL_Table_Name As String = "a57"   ' Default SQL Table Name 

    ''' <summary>
    ''' AllowGrayed gives the editor three states, mapped to cell values "T" (checked), "F"
    ''' (unchecked) and "Pending" (grayed).
    ''' </summary>
    ReadOnly Grid_Image_Checkbox As New DevExpress.XtraEditors.Repository.RepositoryItemCheckEdit() With {.AllowGrayed = True, .ValueChecked = "T", .ValueUnchecked = "F", .ValueGrayed = "Pending", .Caption = "", .GlyphAlignment = DevExpress.Utils.HorzAlignment.Near, .ContentAlignment = DevExpress.Utils.HorzAlignment.Center}

    ''' <summary>
    ''' VB runs the field initializers above before InitializeComponent, so the cultures and the
    ''' DataSet already exist when the controls are built.
    ''' </summary>
    Public Sub New()
        InitializeComponent()
    End Sub

End Class
