' Declares the designer half of a DevExpress form. It holds toolbar buttons for saving, updating,
' renaming and deleting filters, a lookup editor to pick one, a radio group, and a splash screen
' manager. It also keeps state shared with the form's other partial code: two cultures, a working
' DataSet, a query string and a table name. Dispose releases the component container before the
' base form.
Imports DevExpress.Data
Imports DevExpress.Spreadsheet
Imports DevExpress.XtraBars
Imports DevExpress.XtraEditors
Imports DevExpress.XtraEditors.Repository
Imports DevExpress.XtraGrid.Views.Base
Imports MySql.Data.MySqlClient
Imports System.Globalization
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Public Class Tameia_Economics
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
    Friend WithEvents RDG_Typos As DevExpress.XtraBars.BarEditItem
    Friend WithEvents REP_RDG_Typos As DevExpress.XtraEditors.Repository.RepositoryItemRadioGroup

    ''' <summary>
    ''' Both cultures are built once per form, so text can be parsed or formatted by Greek or US
    ''' English rules.
    ''' </summary>
    ReadOnly GR_Culture As CultureInfo = CultureInfo.CreateSpecificCulture("el-GR")
    ReadOnly US_Culture As CultureInfo = CultureInfo.CreateSpecificCulture("En-Us")
    ReadOnly TMP_DataSet As New DataSet
    Dim Copy_Headers_Enabled As Boolean = False
    Dim Query_GV_List As String = ""
    ''' <summary>
    ''' Unlike the ReadOnly fields, this one can be reassigned at run time.
    ''' </summary>
    Dim SQL_Table_Name As String = "m0_asfalistika_tameia_apodosh"
    ''' <summary>
    ''' This single memo editor has AcceptsReturn set, so Enter adds a new line instead of ending
    ''' the edit.
    ''' </summary>
    ReadOnly Col_Grid_Memo As New RepositoryItemMemoEdit With {.AcceptsReturn = True}

    Public Sub New()
        InitializeComponent()
    End Sub

    <System.Diagnostics.DebuggerNonUserCode()>
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' Container cleanup runs only on an explicit Dispose, not from a finalizer, and only if
        ' the container exists.
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub
End Class
