' Declares the form's side of a designer-managed partial class: the ribbon filter commands, a
' splash screen manager, a tooltip controller, fixed Greek and US cultures, a scratch DataSet, a
' default SQL table name, public employee ID and name fields, and one set of grid repository
' editors. The constructor runs InitializeComponent. Dispose releases the designer's component
' container before the base form cleans up.
Imports System.Drawing.Printing
Imports System.Globalization
Imports DevExpress.DataAccess.Native.DataSourceWizard
Imports DevExpress.Spreadsheet
Imports DevExpress.Utils
Imports DevExpress.Utils.Extensions
Imports DevExpress.XtraBars
Imports DevExpress.XtraGrid.Views.BandedGrid

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Public Class Ergazomenoi_Economics
    Inherits DevExpress.XtraEditors.XtraForm

    'Απαιτείται από το Windows Form Designer
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' WithEvents lets handlers elsewhere in the partial class attach to these items with Handles
    ''' clauses.
    ''' </summary>
    Friend WithEvents RibbonPageGroup3 As DevExpress.XtraBars.Ribbon.RibbonPageGroup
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
    ''' Specific cultures fix the number and date formats whatever the machine's locale is.
    ''' </summary>
    ReadOnly GR_Culture As CultureInfo = CultureInfo.CreateSpecificCulture("el-GR")
    ReadOnly US_Culture As CultureInfo = CultureInfo.CreateSpecificCulture("En-Us")

    ''' <summary>
    ''' Only the reference is ReadOnly, so tables can still be added to or cleared from this
    ''' DataSet.
    ''' </summary>
    ReadOnly TMP_DataSet As New DataSet

    Private Copy_Headers_Enabled As Boolean = False
    Private Query_GV_List As String = ""
    Private SQL_Table_Name As String = "m0_ergazomenoi_misthodosia_plhrwmes"

    ''' <summary>
    ''' -1 marks that no ID has been assigned yet; the field is Public so code outside the form can
    ''' set it.
    ''' </summary>
    Public Ergazomenos_ID As Long = -1
    Public Ergazomenos_Name As String = ""

    'make Repo Items  
    Private ReadOnly TextEdit_Christmas As New DevExpress.XtraEditors.Repository.RepositoryItemTextEdit
    ''' <summary>
    ''' These editors are created once per form instance and can be shared by several grid columns.
    ''' </summary>
    Private ReadOnly TextEdit_Pasxa As New DevExpress.XtraEditors.Repository.RepositoryItemTextEdit
    Private ReadOnly TextEdit_Adeia As New DevExpress.XtraEditors.Repository.RepositoryItemTextEdit
    Private ReadOnly Textedit_Bonus As New DevExpress.XtraEditors.Repository.RepositoryItemTextEdit
    Private ReadOnly Textedit_Plhrwmh As New DevExpress.XtraEditors.Repository.RepositoryItemTextEdit
    ''' <summary>
    ''' AcceptsReturn makes Enter insert a line break instead of ending the edit.
    ''' </summary>
    Private ReadOnly Col_Grid_Memo As New DevExpress.XtraEditors.Repository.RepositoryItemMemoEdit With {.AcceptsReturn = True}

    Public Sub New()
        InitializeComponent()
    End Sub

    'Επικάλυψη της dispose για καθαρισμό πεδίων
    <System.Diagnostics.DebuggerNonUserCode()>
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' When disposing is False the call comes from finalization, so managed components are left
        ' alone.
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

End Class
