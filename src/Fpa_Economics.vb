' Declares part of a form built on XtraForm. It holds the toolbar items for choosing, saving,
' updating, renaming and deleting row filters, along with form-wide state: a Greek and a US
' culture, a scratch DataSet, a query string and a table name. The constructor runs
' InitializeComponent, and Dispose releases the designer's component container before the base
' form.
Imports System.Globalization
Imports DevExpress.XtraBars
Imports DevExpress.XtraCharts
Imports MySql.Data.MySqlClient

Imports DevExpress.Utils.Menu
Imports DevExpress.Utils
Imports DevExpress.XtraGrid
Imports DevExpress.XtraGrid.Views.BandedGrid
Imports System.ComponentModel
Imports DevExpress.XtraGrid.Views.Base
Imports DevExpress.XtraGrid.Columns
Imports DevExpress.Data
Imports DevExpress.XtraBars.Docking2010
Imports DevExpress.XtraEditors
Imports DevExpress.XtraEditors.Repository
Imports DevExpress.XtraEditors.Controls
Imports DevExpress.LookAndFeel
Imports DevExpress.XtraPrinting
Imports System.Drawing.Drawing2D
Imports System.Drawing.Printing
Imports System.Data.OleDb
Imports DevExpress.Data.Filtering
Imports DevExpress.Utils.Frames

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Public Class Fpa_Economics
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
    Friend WithEvents DefaultToolTipController1 As DevExpress.Utils.DefaultToolTipController

    ''' <summary>
    ''' Both cultures are created once for each form instance, and ReadOnly keeps these references
    ''' fixed for the form's lifetime.
    ''' </summary>
    ReadOnly GR_Culture As CultureInfo = CultureInfo.CreateSpecificCulture("el-GR")
    ReadOnly US_Culture As CultureInfo = CultureInfo.CreateSpecificCulture("En-Us")
    ReadOnly TMP_DataSet As New DataSet
    Dim Copy_Headers_Enabled As Boolean = False
    Dim Query_GV_List As String = ""
    ''' <summary>
    ''' Starts as m0_fpa_apodosh, but it is not ReadOnly, so other code in the class can reassign
    ''' the table name.
    ''' </summary>
    Dim SQL_Table_Name As String = "m0_fpa_apodosh"

    ''' <summary>
    ''' AcceptsReturn makes Enter insert a line break in the cell instead of ending the edit; every
    ''' column given this editor shares the one instance.
    ''' </summary>
    Private ReadOnly Col_Grid_Memo As New RepositoryItemMemoEdit() With {.AcceptsReturn = True}

    Public Sub New()
        InitializeComponent()
    End Sub

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()>
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' The container is disposed only on an explicit Dispose call and only if one exists. The
        ' base call runs in every case.
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub
End Class
