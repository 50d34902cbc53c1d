' Declares part of a DevExpress form: bar items for picking, saving, updating, renaming and
' deleting row filters, plus Greek and US cultures, a scratch DataSet, query and table-name state,
' and a multi-line grid editor. The constructor only calls InitializeComponent, and Dispose frees
' the component container before base cleanup.
Imports System.Globalization
Imports DevExpress.XtraEditors
Imports DevExpress.XtraEditors.Repository
Imports MySql.Data.MySqlClient
Imports DevExpress.Export
Imports DevExpress.XtraPrinting

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Public Class Foros_Economics
    Inherits DevExpress.XtraEditors.XtraForm

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    Friend WithEvents REP_LUE_Row_Filter As DevExpress.XtraEditors.Repository.RepositoryItemLookUpEdit
    Friend WithEvents BTN_Save_Filter As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents BTN_Delete_Filter As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents BarButtonItem5 As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents LUE_Row_Filter As DevExpress.XtraBars.BarEditItem
    Friend WithEvents Pull_Down_Menu_Filters As DevExpress.XtraBars.BarSubItem
    Friend WithEvents BTN_Update_Filter As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents BTN_Rename_Filter As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents SplashScreenManager1 As DevExpress.XtraSplashScreen.SplashScreenManager
    Friend WithEvents DefaultToolTipController1 As DevExpress.Utils.DefaultToolTipController

    ''' <summary>
    ''' Both cultures are built once per form and kept read-only, so either can be reused for
    ''' formatting or parsing.
    ''' </summary>
    Private ReadOnly GR_Culture As CultureInfo = CultureInfo.CreateSpecificCulture("el-GR")
    Private ReadOnly US_Culture As CultureInfo = CultureInfo.CreateSpecificCulture("En-Us")
    Private ReadOnly TMP_DataSet As New DataSet

    Private Copy_Headers_Enabled As Boolean = False
    Private Query_GV_List As String = ""
    ''' <summary>
    ''' Not ReadOnly, so the default table name can be replaced at runtime.
    ''' </summary>
    Private SQL_Table_Name As String = "m0_foros_apodosh"

    ''' <summary>
    ''' AcceptsReturn lets Enter add a line break in memo cells instead of ending the edit.
    ''' </summary>
    Private ReadOnly Col_Grid_Memo As New RepositoryItemMemoEdit With {.AcceptsReturn = True}

    Public Sub New()
        InitializeComponent()
    End Sub

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()>
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' Releases the container only on an explicit Dispose, not finalization, and skips it when
        ' no container exists.
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        ' Runs in every case, so base form cleanup never depends on the container.
        MyBase.Dispose(disposing)
    End Sub

End Class
