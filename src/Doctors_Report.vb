' Designer-side part of a DevExpress form that holds its control fields, disposal logic and
' form-level state used by the rest of the class. It declares a popup container with a searchable
' checked list and two buttons, bar items with date editors, a splash screen manager and a tooltip
' controller. Fixed cultures, a dataset, a flag, a query string and a memo repository item are
' shared by the class's methods.
Imports DevExpress.XtraEditors
Imports System.Windows.Forms
Imports DevExpress.XtraGrid.Views.Grid
Imports DevExpress.XtraSplashScreen
Imports DevExpress.XtraEditors.Controls
Imports DevExpress.Spreadsheet
Imports DevExpress.XtraPrinting
Imports DevExpress.XtraGrid.Columns
Imports DevExpress.XtraCharts
Imports DevExpress.XtraEditors.Repository
Imports DevExpress.Utils


<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class Doctors_Report
    Inherits DevExpress.XtraEditors.XtraForm

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' A false disposing means a finalizer call, so managed components must not be touched
        ' then.
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        ' Runs in both cases so the form releases its own handle and child controls.
        MyBase.Dispose(disposing)
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' WithEvents lets Handles clauses elsewhere in the class attach to these controls.
    ''' </summary>
    Friend WithEvents PopupContainerControl_Pelates As DevExpress.XtraEditors.PopupContainerControl
    Friend WithEvents BTN_Pelates_Uncheck As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents BTN_Pelates_Check As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents SearchControl_Pelates As DevExpress.XtraEditors.SearchControl
    Friend WithEvents CHK_LB_Pelates As DevExpress.XtraEditors.CheckedListBoxControl
    Friend WithEvents LabelControl1 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents BarStaticItem2 As DevExpress.XtraBars.BarStaticItem
    Friend WithEvents BarStaticItem4 As DevExpress.XtraBars.BarStaticItem
    ''' <summary>
    ''' The BarEditItem holds the value; its repository item defines the date editor used.
    ''' </summary>
    Friend WithEvents DT_Hm_Apo As DevExpress.XtraBars.BarEditItem
    Friend WithEvents REP_DT_Hm_Apo As DevExpress.XtraEditors.Repository.RepositoryItemDateEdit
    Friend WithEvents DT_Hm_Ews As DevExpress.XtraBars.BarEditItem
    Friend WithEvents REP_DT_Hm_Ews As DevExpress.XtraEditors.Repository.RepositoryItemDateEdit
    Friend WithEvents BarStaticItem5 As DevExpress.XtraBars.BarStaticItem
    Friend WithEvents BarStaticItem8 As DevExpress.XtraBars.BarStaticItem
    Friend WithEvents SplashScreenManager1 As DevExpress.XtraSplashScreen.SplashScreenManager
    Friend WithEvents DefaultToolTipController1 As DevExpress.Utils.DefaultToolTipController

    ''' <summary>
    ''' Fixed cultures give formatting independent of machine settings, e.g. 1234.5 renders
    ''' "1.234,5" in el-GR and "1,234.5" in en-US.
    ''' </summary>
    ReadOnly GR_Culture As Globalization.CultureInfo = Globalization.CultureInfo.CreateSpecificCulture("el-GR")
    ReadOnly US_Culture As Globalization.CultureInfo = Globalization.CultureInfo.CreateSpecificCulture("En-Us")
    ''' <summary>
    ''' ReadOnly fixes only the reference; its tables can still change.
    ''' </summary>
    ReadOnly TMP_DataSet As New DataSet
    Dim Copy_Headers_Enabled As Boolean = False
    Dim Query_GV_List As String = ""
    ReadOnly Grid_Memo As New DevExpress.XtraEditors.Repository.RepositoryItemMemoEdit

    ''' <summary>
    ''' InitializeComponent must run first; until then the WithEvents fields are Nothing.
    ''' </summary>
    Public Sub New()
        InitializeComponent()
    End Sub

End Class
