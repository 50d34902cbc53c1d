' Partial definition of a DevExpress XtraForm that declares the form's ribbon buttons, check
' items, bar editors and the repository editors behind them, along with Greek and US culture
' objects, a working DataSet and query-related state. The constructor builds the designer
' controls, and Dispose releases the component container before handing off to the base form.
Imports System.Data.SqlTypes
Imports System.Data.SqlClient
Imports DevExpress.XtraBars
Imports DevExpress.XtraEditors
Imports DevExpress.XtraEditors.Controls
Imports DevExpress.XtraEditors.Repository
Imports DevExpress.XtraGrid
Imports DevExpress.XtraGrid.Columns
Imports DevExpress.XtraGrid.Views.Base
Imports DevExpress.XtraGrid.Views.BandedGrid
Imports DevExpress.XtraExport
Imports DevExpress.XtraEditors.Filtering
Imports DevExpress.XtraEditors.Filtering.Templates
Imports MySql.Data.MySqlClient
Imports DevExpress.Office.Crypto
Imports DevExpress.XtraEditors.DXErrorProvider
Imports System.Globalization
Imports DevExpress.Data

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Public Class Apografh_Apothikhs
    Inherits DevExpress.XtraEditors.XtraForm

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' WithEvents lets event handlers in the class attach to these items through Handles clauses,
    ''' and Friend makes them reachable from elsewhere in the assembly. Each field is Nothing until
    ''' InitializeComponent runs.
    ''' </summary>
    Friend WithEvents BTN_Rename_Filter As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents REP_CHK_Kataskeyastes As DevExpress.XtraEditors.Repository.RepositoryItemCheckedComboBoxEdit
    Friend WithEvents RepositoryItemRadioGroup2 As DevExpress.XtraEditors.Repository.RepositoryItemRadioGroup
    Friend WithEvents RepositoryItemLookUpEdit1 As DevExpress.XtraEditors.Repository.RepositoryItemLookUpEdit
    Friend WithEvents SplashScreenManager1 As DevExpress.XtraSplashScreen.SplashScreenManager
    Friend WithEvents BarEditItem2 As DevExpress.XtraBars.BarEditItem
    Friend WithEvents RepositoryItemSpinEdit1 As DevExpress.XtraEditors.Repository.RepositoryItemSpinEdit
    Friend WithEvents BTN_Layout_Save As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents RepositoryItemTextEdit1 As DevExpress.XtraEditors.Repository.RepositoryItemTextEdit
    Friend WithEvents BTN_Add_Record As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents BTN_Apografh_Start As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents CHK_Ypolog1 As DevExpress.XtraBars.BarCheckItem
    Friend WithEvents CHK_Ypolog2 As DevExpress.XtraBars.BarCheckItem
    Friend WithEvents COMBO_Ypolog1 As DevExpress.XtraBars.BarEditItem
    Friend WithEvents REP_COMBO_Ypolog1 As DevExpress.XtraEditors.Repository.RepositoryItemComboBox
    Friend WithEvents CHK_Ypolog3 As DevExpress.XtraBars.BarCheckItem
    Friend WithEvents CHK_Ypolog4 As DevExpress.XtraBars.BarCheckItem
    Friend WithEvents COMBO_Ypolog2 As DevExpress.XtraBars.BarEditItem
    Friend WithEvents REP_COMBO_Ypolog2 As DevExpress.XtraEditors.Repository.RepositoryItemComboBox
    Friend WithEvents COMBO_Ypolog3 As DevExpress.XtraBars.BarEditItem
    Friend WithEvents REP_COMBO_Ypolog3 As DevExpress.XtraEditors.Repository.RepositoryItemComboBox
    Friend WithEvents COMBO_Ypolog4 As DevExpress.XtraBars.BarEditItem
    Friend WithEvents REP_COMBO_Ypolog4 As DevExpress.XtraEditors.Repository.RepositoryItemComboBox
    Friend WithEvents BTN_Ypologismos_Kostous As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents RibbonPage3 As DevExpress.XtraBars.Ribbon.RibbonPage
    Friend WithEvents RibbonPageGroup3 As DevExpress.XtraBars.Ribbon.RibbonPageGroup
    Friend WithEvents BTN_Save_To_Peg As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents RibbonPageGroup1 As DevExpress.XtraBars.Ribbon.RibbonPageGroup
    Friend WithEvents BTN_Remove_Record As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents RibbonPageGroup6 As DevExpress.XtraBars.Ribbon.RibbonPageGroup
    Friend WithEvents BarStaticItem3 As DevExpress.XtraBars.BarStaticItem
    Friend WithEvents BarStaticItem4 As DevExpress.XtraBars.BarStaticItem
    Friend WithEvents LUE_Kin_Eisagwghs As DevExpress.XtraBars.BarEditItem
    Friend WithEvents REP_LUE_Kin_Eisagwghs As DevExpress.XtraEditors.Repository.RepositoryItemLookUpEdit
    Friend WithEvents LUE_Kin_Eksagwghs As DevExpress.XtraBars.BarEditItem
    Friend WithEvents REP_LUE_Kin_Eksagwghs As DevExpress.XtraEditors.Repository.RepositoryItemLookUpEdit
    Friend WithEvents RibbonPageGroup7 As DevExpress.XtraBars.Ribbon.RibbonPageGroup
    Friend WithEvents BTN_Edit_Record As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents DefaultToolTipController1 As DevExpress.Utils.DefaultToolTipController

    'Dates
    Private ReadOnly GR_Culture As CultureInfo = System.Globalization.CultureInfo.CreateSpecificCulture("el-GR")
    Private ReadOnly US_Culture As CultureInfo = System.Globalization.CultureInfo.CreateSpecificCulture("En-Us")

    ''' <summary>
    ''' ReadOnly fixes only the reference. Tables and rows inside the DataSet can still be added,
    ''' changed or cleared.
    ''' </summary>
    Private ReadOnly TMP_DataSet As New DataSet
    ''' <summary>
    ''' The value starts as False, because the string Boolean.FalseString is implicitly converted to
    ''' Boolean when assigned.
    ''' </summary>
    Private Copy_Headers_Enabled As Boolean = Boolean.FalseString

    ''' <summary>
    ''' The query text starts as an empty string, not Nothing, so it can be concatenated or checked
    ''' for length without a null test.
    ''' </summary>
    Private Query_GV_List As String = ""
    ''' <summary>
    ''' The table name is held in a mutable field, so it can be reassigned from its initial value
    ''' "m0_apografh".
    ''' </summary>
    Private SQL_Table_Name As String = "m0_apografh"

    ''' <summary>
    ''' This field is Public and defaults to False, so code outside the form can read or set it.
    ''' </summary>
    Public Parakolouthei_SN As Boolean = False

    'Editors,Grids 
    Private ReadOnly Col_Grid_Image_Checkbox As New RepositoryItemCheckEdit With {.AllowGrayed = True, .ValueChecked = "1", .ValueUnchecked = "0", .ValueGrayed = "Pending", .GlyphAlignment = DevExpress.Utils.HorzAlignment.Near, .ContentAlignment = DevExpress.Utils.HorzAlignment.Center, .Caption = ""}

    ''' <summary>
    ''' InitializeComponent must run first, because it creates and wires every WithEvents field
    ''' above.
    ''' </summary>
    Public Sub New()
        InitializeComponent()
    End Sub

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()>
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' Managed components are released only on an explicit Dispose, when disposing is True, and
        ' only if the container was ever created.
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        ' The base XtraForm cleanup runs in every case, including finalizer calls where disposing
        ' is False.
        MyBase.Dispose(disposing)
    End Sub
End Class
