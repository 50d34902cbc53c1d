' Declares the designer-side fields of a DevExpress ribbon form: bar and ribbon items, a popup
' panel with a search box, checked list and check/uncheck buttons, a splash screen manager and a
' tooltip controller. It also sets up shared culture objects and grid editors that are built once
' per form instance. The constructor builds the controls, and Dispose releases the component
' container.
Imports DevExpress.XtraBars
Imports DevExpress.XtraBars.Ribbon
Imports DevExpress.XtraEditors
Imports DevExpress.XtraEditors.Repository
Imports DevExpress.XtraGrid
Imports DevExpress.XtraGrid.Views.BandedGrid
Imports DevExpress.XtraGrid.Views.Base

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class Kinhseis_Eidwn_Agores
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
    Friend WithEvents RibbonPageGroup3 As DevExpress.XtraBars.Ribbon.RibbonPageGroup
    Friend WithEvents PopupContainerControl_Promhtheytes As DevExpress.XtraEditors.PopupContainerControl
    Friend WithEvents BTN_Promhtheytes_Uncheck As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents BTN_Promhtheytes_Check As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents SearchControl_Promhtheytes As DevExpress.XtraEditors.SearchControl
    Friend WithEvents CHK_LB_Promhtheytes As DevExpress.XtraEditors.CheckedListBoxControl
    Friend WithEvents LabelControl1 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents Popup_Promhtheytes As DevExpress.XtraBars.BarEditItem
    Friend WithEvents REP_Popup_Promhtheytes As DevExpress.XtraEditors.Repository.RepositoryItemPopupContainerEdit
    Friend WithEvents SplashScreenManager1 As DevExpress.XtraSplashScreen.SplashScreenManager
    Friend WithEvents CHK_Merge As DevExpress.XtraBars.BarCheckItem
    Friend WithEvents DefaultToolTipController1 As DevExpress.Utils.DefaultToolTipController

    'Culture για παραχώρηση Prices και Dates από SQL
    Private ReadOnly GR_Culture As Globalization.CultureInfo = Globalization.CultureInfo.CreateSpecificCulture("el-GR")
    ''' <summary>
    ''' The two cultures format numbers differently: el-GR writes 1234.5 as "1234,5" and en-US
    ''' writes it as "1234.5". Culture names are case-insensitive, so "En-Us" resolves to en-US.
    ''' </summary>
    Private ReadOnly US_Culture As Globalization.CultureInfo = Globalization.CultureInfo.CreateSpecificCulture("En-Us")

    'Global Datasets για αποφυγή Schema Lock στον SQL Connector (D25)
    Private ReadOnly TMP_DataSet As New DataSet

    'Editors για το Grid αποφυγή lags.
    Private Copy_Headers_Enabled As Boolean = False
    ''' <summary>
    ''' With AcceptsReturn set, Enter adds a new line inside the cell instead of ending the edit.
    ''' </summary>
    Private ReadOnly Col_Grid_Memo As New RepositoryItemMemoEdit With {
        .AcceptsReturn = True
        }

    ''' <summary>
    ''' Maps string cell values to the three check states: "T" is checked, "F" is unchecked and
    ''' "Pending" is grayed. The grayed state only shows because AllowGrayed is True. The empty
    ''' caption leaves only the glyph in the cell.
    ''' </summary>
    Private ReadOnly Grid_Image_Checkbox As New RepositoryItemCheckEdit With {
        .AllowGrayed = True,
        .ValueChecked = "T",
        .ValueUnchecked = "F",
        .ValueGrayed = "Pending",
        .Caption = "",
        .GlyphAlignment = DevExpress.Utils.HorzAlignment.Near,
        .ContentAlignment = DevExpress.Utils.HorzAlignment.Center
    }

    ''' <summary>
    ''' The WithEvents fields above start as Nothing, so InitializeComponent has to run before any
    ''' code or handler uses them.
    ''' </summary>
    Public Sub New()
        InitializeComponent()
    End Sub

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' When disposing is False, Dispose is running from finalization, and the managed container
        ' is left alone. The Nothing check covers forms that never created a container.
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        ' This always runs so the base form releases its own handle and child controls.
        MyBase.Dispose(disposing)
    End Sub
End Class
