' Holds the state of a DevExpress form built around the "m1_doctors_economics" table, together
' with the designer's control fields. Those fields include row-filter bar items, a splash screen
' manager and a tooltip controller. The constructor runs InitializeComponent before anything else,
' and Dispose releases the designer's component container.
Imports System.Globalization
Imports DevExpress.XtraEditors.Repository
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Public Class Doctors_Economics
    Inherits DevExpress.XtraEditors.XtraForm

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' Filter bar items are declared WithEvents so that handler methods in this class can attach to
    ''' them through Handles clauses.
    ''' </summary>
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
    ''' The Greek and US English cultures are each created once per form, so values can be parsed or
    ''' formatted in either convention.
    ''' </summary>
    Private ReadOnly GR_Culture As CultureInfo = CultureInfo.CreateSpecificCulture("el-GR")
    Private ReadOnly US_Culture As CultureInfo = CultureInfo.CreateSpecificCulture("En-Us")
    Private ReadOnly TMP_DataSet As DataSet = New DataSet
    Dim Copy_Headers_Enabled As Boolean = False
    Dim Query_GV_List As String = ""
    Dim SQL_Table_Name As String = "m1_doctors_economics"
    Public Doctor_Code As String
    Public Doctor_Name As String

    ''' <summary>
    ''' AcceptsReturn makes Enter insert a line break in a grid memo cell instead of closing the
    ''' editor.
    ''' </summary>
    Private ReadOnly Col_Grid_Memo As New RepositoryItemMemoEdit With {.AcceptsReturn = True}

    Public Sub New()
        InitializeComponent()
    End Sub

    <System.Diagnostics.DebuggerNonUserCode()>
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' The container is released only on an explicit dispose, not during finalization, and the
        ' base Dispose runs in both cases.
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

End Class
