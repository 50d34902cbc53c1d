Imports System.ComponentModel
Imports System.Data.SqlClient
Imports System.Globalization
Imports DevExpress.Utils.Menu
Imports DevExpress.XtraBars
Imports DevExpress.XtraEditors.Repository
Imports DevExpress.XtraGrid.Columns
Imports DevExpress.XtraGrid.Views.BandedGrid
Imports DevExpress.XtraGrid.Views.Base
Imports DevExpress.XtraGrid.Views.Grid
Imports DevExpress.DataAccess.Native
Imports DevExpress.XtraBars.Docking2010.Views.NativeMdi
Imports DevExpress.Utils.MVVM
Imports DevExpress.Utils

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Public Class Image_Gallery
    Inherits DevExpress.XtraEditors.XtraForm

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' These columns are LayoutViewColumn objects, so they render as fields inside layout cards
    ''' rather than as grid cells. Declaring them WithEvents lets the form attach handlers to them
    ''' through Handles clauses.
    ''' </summary>
    Friend WithEvents Col_LO_Perigrafh As DevExpress.XtraGrid.Columns.LayoutViewColumn
    Friend WithEvents Col_L0_ID As DevExpress.XtraGrid.Columns.LayoutViewColumn
    Friend WithEvents Col_LO_Diastash As DevExpress.XtraGrid.Columns.LayoutViewColumn
    Friend WithEvents Col_LO_Kathgoria As DevExpress.XtraGrid.Columns.LayoutViewColumn
    Friend WithEvents Col_LO_Hm_Kataxwrhshs As DevExpress.XtraGrid.Columns.LayoutViewColumn
    Friend WithEvents Col_LO_Xrhsths_Kataxwrhshs As DevExpress.XtraGrid.Columns.LayoutViewColumn
    Friend WithEvents Col_LO_Hm_Tropopoihshs As DevExpress.XtraGrid.Columns.LayoutViewColumn
    ''' <summary>
    ''' This is a separate column object from Col_LO_Xrhsths_Tropopoihshs declared further down, so
    ''' any handler or setting must reference the exact field it means.
    ''' </summary>
    Friend WithEvents Col_LO_Xrhsths_Tropopoihshw As DevExpress.XtraGrid.Columns.LayoutViewColumn
    ''' <summary>
    ''' A BarCheckItem holds a Checked state that flips on each click and raises CheckedChanged,
    ''' which the form can handle because of WithEvents.
    ''' </summary>
    Friend WithEvents Chk_Tables As DevExpress.XtraBars.BarCheckItem
    Friend WithEvents Chk_List As DevExpress.XtraBars.BarCheckItem
    Friend WithEvents RibbonPageGroup3 As DevExpress.XtraBars.Ribbon.RibbonPageGroup
    ''' <summary>
    ''' A repository item is a shared editor template. Columns point to it through ColumnEdit, so
    ''' one instance can serve several columns, and changing it affects all of them.
    ''' </summary>
    Friend WithEvents REP_LO_PictureEdit As DevExpress.XtraEditors.Repository.RepositoryItemPictureEdit
    ''' <summary>
    ''' Each LayoutViewField binds a single column to a position on the card template. Editing a
    ''' column's placement therefore means editing its field, not the column itself.
    ''' </summary>
    Friend WithEvents layoutViewField_LayoutViewColumn2 As DevExpress.XtraGrid.Views.Layout.LayoutViewField
    Friend WithEvents layoutViewField_LayoutViewColumn1 As DevExpress.XtraGrid.Views.Layout.LayoutViewField
    Friend WithEvents layoutViewField_LayoutViewColumn1_1 As DevExpress.XtraGrid.Views.Layout.LayoutViewField
    Friend WithEvents layoutViewField_LayoutViewColumn1_2 As DevExpress.XtraGrid.Views.Layout.LayoutViewField
    Friend WithEvents layoutViewField_LayoutViewColumn1_3 As DevExpress.XtraGrid.Views.Layout.LayoutViewField
    Friend WithEvents layoutViewField_LayoutViewColumn1_4 As DevExpress.XtraGrid.Views.Layout.LayoutViewField
    Friend WithEvents layoutViewField_LayoutViewColumn1_5 As DevExpress.XtraGrid.Views.Layout.LayoutViewField
    Friend WithEvents layoutViewField_LayoutViewColumn1_6 As DevExpress.XtraGrid.Views.Layout.LayoutViewField
    Friend WithEvents layoutViewField_LayoutViewColumn1_7 As DevExpress.XtraGrid.Views.Layout.LayoutViewField
    ''' <summary>
    ''' The card is the root template group that the layout view repeats for every record. Fields
    ''' and groups sit inside it.
    ''' </summary>
    Friend WithEvents LayoutViewCard1 As DevExpress.XtraGrid.Views.Layout.LayoutViewCard
    ''' <summary>
    ''' A TabbedControlGroup shows its child groups as tabs, with only one visible at a time.
    ''' </summary>
    Friend WithEvents TabbedGroup1 As DevExpress.XtraLayout.TabbedControlGroup
    Friend WithEvents Group2 As DevExpress.XtraLayout.LayoutControlGroup
    Friend WithEvents Group1 As DevExpress.XtraLayout.LayoutControlGroup
    Friend WithEvents Col_LO_Xrhsths_Tropopoihshs As DevExpress.XtraGrid.Columns.LayoutViewColumn
    ''' <summary>
    ''' This lookup editor is a repository template; its list comes from whatever DataSource and
    ''' display or value members are assigned to it.
    ''' </summary>
    Friend WithEvents REP_LUE_Kathgories_Edit As DevExpress.XtraEditors.Repository.RepositoryItemLookUpEdit
    Friend WithEvents BarButtonItem1 As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents BarButtonGroup1 As DevExpress.XtraBars.BarButtonGroup
    Friend WithEvents BarStaticItem5 As DevExpress.XtraBars.BarStaticItem
    ''' <summary>
    ''' A BarEditItem hosts a repository editor inside the ribbon and exposes the current selection
    ''' through EditValue.
    ''' </summary>
    Friend WithEvents LUE_Kathgories_Edit As DevExpress.XtraBars.BarEditItem
    ''' <summary>
    ''' A BarButtonGroup arranges its items in a single row within a ribbon page group.
    ''' </summary>
    Friend WithEvents BarButtonGroup2 As DevExpress.XtraBars.BarButtonGroup
    Friend WithEvents BTN_Add_Kathgoria As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents BTN_Delete_Kathgoria As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents BTN_Rename_Kathgoria As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents RibbonPageGroup8 As DevExpress.XtraBars.Ribbon.RibbonPageGroup
    Friend WithEvents RibbonPage4 As DevExpress.XtraBars.Ribbon.RibbonPage
    ''' <summary>
    ''' Controls attached to a ToolTipController take their hint appearance and timing from its
    ''' settings.
    ''' </summary>
    Friend WithEvents ToolTipController1 As DevExpress.Utils.ToolTipController
    ''' <summary>
    ''' SplashScreenManager shows and closes a splash or wait form on request, on a separate thread
    ''' from the form's own UI.
    ''' </summary>
    Friend WithEvents SplashScreenManager1 As DevExpress.XtraSplashScreen.SplashScreenManager

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()>
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' Only release the container on an explicit Dispose call. When disposing is False the call
        ' comes from finalization, and managed components may already be collected. The components
        ' field stays Nothing when the designer added no container-owned components, which is why
        ' it is checked first.
        If disposing AndAlso components IsNot Nothing Then
            ' Disposing the container also disposes every component that was added to it.
            components.Dispose()
        End If
        ' This runs on both paths so the base form still releases its window handle and child
        ' controls, whether or not the container was disposed above.
        MyBase.Dispose(disposing)
    End Sub

End Class
