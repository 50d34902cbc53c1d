' Declares the form's designer controls, culture objects, a shared DataSet and six year labels.
' The controls include a popup bar editor hosting a checked list box with a search box and check
' and uncheck buttons, plus a merge toggle, a splash screen manager and a tooltip controller. The
' year strings are fixed when the instance is built and do not refresh while the form stays open.
Imports System
Imports System.Globalization
Imports DevExpress.Utils
Imports DevExpress.XtraBars
Imports DevExpress.XtraEditors
Imports DevExpress.XtraEditors.Popup
Imports DevExpress.XtraGrid.Columns
Imports DevExpress.XtraGrid.Helpers
Imports MySql.Data.MySqlClient

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class Statistiko_Pelatwn_Akoustikwn_ana_etos
    Inherits DevExpress.XtraEditors.XtraForm

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' WithEvents lets handlers elsewhere in the class bind to these controls through Handles
    ''' clauses.
    ''' </summary>
    Friend WithEvents BTN_Rename_Filter As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents Popup_Pelates As DevExpress.XtraBars.BarEditItem
    Friend WithEvents REP_Popup_Pelates As DevExpress.XtraEditors.Repository.RepositoryItemPopupContainerEdit
    Friend WithEvents PopupContainerControl_Pelates As DevExpress.XtraEditors.PopupContainerControl
    Friend WithEvents CHK_LB_Pelates As DevExpress.XtraEditors.CheckedListBoxControl
    Friend WithEvents LabelControl1 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents SearchControl_Pelates As DevExpress.XtraEditors.SearchControl
    Friend WithEvents BTN_Pelates_Check As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents BTN_Pelates_Uncheck As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents BarStaticItem5 As DevExpress.XtraBars.BarStaticItem
    Friend WithEvents BarStaticItem11 As DevExpress.XtraBars.BarStaticItem
    Friend WithEvents SplashScreenManager1 As DevExpress.XtraSplashScreen.SplashScreenManager
    Friend WithEvents DefaultToolTipController1 As DevExpress.Utils.DefaultToolTipController
    Friend WithEvents CHK_Merge As DevExpress.XtraBars.BarCheckItem

    ''' <summary>
    ''' el-GR formats decimals with a comma and en-US with a dot, so keeping both lets numbers be
    ''' converted between display and invariant-style text.
    ''' </summary>
    Private ReadOnly GR_Culture As CultureInfo = CultureInfo.CreateSpecificCulture("el-GR")
    Private ReadOnly US_Culture As CultureInfo = CultureInfo.CreateSpecificCulture("En-Us")

    ''' <summary>
    ''' ReadOnly fixes only the reference, so tables can still be added to or cleared from this
    ''' DataSet.
    ''' </summary>
    Private ReadOnly TMP_DataSet As New DataSet

    Private Copy_Headers_Enabled As Boolean = False
    ''' <summary>
    ''' Each field reads Date.Now on its own, so for a current year Y, Year1 holds Y and Year6 holds
    ''' Y-5.
    ''' </summary>
    Dim Year1 As String = Year(Date.Now).ToString()
    Dim Year2 As String = (Year(Date.Now) - 1).ToString()
    Dim Year3 As String = (Year(Date.Now) - 2).ToString()
    Dim Year4 As String = (Year(Date.Now) - 3).ToString()
    Dim Year5 As String = (Year(Date.Now) - 4).ToString()
    Dim Year6 As String = (Year(Date.Now) - 5).ToString()

    ''' <summary>
    ''' InitializeComponent must run before any control field is used.
    ''' </summary>
    Public Sub New()
        InitializeComponent()

    End Sub

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' Managed components are released only on an explicit Dispose, not during finalization.
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

End Class
