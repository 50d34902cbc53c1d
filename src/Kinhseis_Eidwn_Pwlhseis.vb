' Partial form class built on a DevExpress XtraForm that declares the form's bar items, a popup
' editor, a checked list box, a search control, check and uncheck buttons, a splash screen manager
' and a tooltip controller, along with shared read-only cultures, a scratch DataSet and two
' reusable grid editors. The constructor builds the controls, and Dispose releases the designer's
' component container.
Imports System.Globalization
Imports DevExpress.XtraEditors.Repository

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class Kinhseis_Eidwn_Pwlhseis
    Inherits DevExpress.XtraEditors.XtraForm

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    Friend WithEvents BarStaticItem7 As DevExpress.XtraBars.BarStaticItem
    Friend WithEvents BarStaticItem8 As DevExpress.XtraBars.BarStaticItem
    Friend WithEvents BarStaticItem9 As DevExpress.XtraBars.BarStaticItem
    Friend WithEvents BarStaticItem10 As DevExpress.XtraBars.BarStaticItem
    Friend WithEvents Pull_Down_Menu_Filters As DevExpress.XtraBars.BarSubItem
    Friend WithEvents BTN_Update_Filter As DevExpress.XtraBars.BarButtonItem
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
    ''' Both cultures are created once per form and cannot be reassigned; culture names are matched
    ''' case-insensitively, so "En-Us" gives the en-US culture.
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
    ''' With AcceptsReturn set, Enter adds a new line inside the memo cell rather than ending the
    ''' edit.
    ''' </summary>
    Private ReadOnly Col_Grid_Memo As New RepositoryItemMemoEdit With {.AcceptsReturn = True}
    ''' <summary>
    ''' A three-state check editor: a cell value of "T" shows checked, "F" shows unchecked and
    ''' "Pending" shows the grayed state.
    ''' </summary>
    Private ReadOnly Grid_Image_Checkbox As New RepositoryItemCheckEdit With {.AllowGrayed = True, .ValueChecked = "T", .ValueUnchecked = "F", .ValueGrayed = "Pending", .Caption = "", .GlyphAlignment = DevExpress.Utils.HorzAlignment.Near, .ContentAlignment = DevExpress.Utils.HorzAlignment.Center}

    ''' <summary>
    ''' The WithEvents controls stay Nothing until InitializeComponent runs.
    ''' </summary>
    Public Sub New()
        InitializeComponent()
    End Sub

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' The container is disposed only on an explicit Dispose call, and only if it was created.
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub
End Class
