' Declares fields and setup for an editor form: disposal of designer components, cultures, a
' working dataset, edit-mode flags, a three-state grid checkbox and zeroed running totals.
Imports System.Data.OleDb
Imports DevExpress.Spreadsheet
Imports DevExpress.XtraBars.ToolbarForm
Imports DevExpress.XtraEditors
Imports DevExpress.XtraEditors.Repository
Imports DevExpress.XtraPrinting
Imports DevExpress.XtraSplashScreen
Imports MySql.Data.MySqlClient

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Public Class Yphresies_Add_Edit
    Inherits DevExpress.XtraEditors.XtraForm

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()>
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' The disposing flag is true only on an explicit Dispose call, and components stays
        ' Nothing when the designer created none.
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' Greek and US cultures are kept side by side, so values can be formatted or parsed either
    ''' way.
    ''' </summary>
    ReadOnly GR_Culture As Globalization.CultureInfo = Globalization.CultureInfo.CreateSpecificCulture("el-GR")
    ReadOnly US_Culture As Globalization.CultureInfo = Globalization.CultureInfo.CreateSpecificCulture("En-Us")
    ReadOnly TMP_DataSet As New DataSet
    ''' <summary>
    ''' These fields are public, so code outside the form can set them.
    ''' </summary>
    Public Do_Edit As Boolean
    Public Do_Edit_ID As Integer
    Public Last_Inserted_ID As Integer = 0
    Private Copy_Headers_Enabled As Boolean = False

    Dim Query_GV_List As String = ""
    ''' <summary>
    ''' A cell value of "1" shows checked, "0" unchecked, and "Pending" the grayed third state that
    ''' AllowGrayed enables.
    ''' </summary>
    ReadOnly Col_Grid_Image_Checkbox As New RepositoryItemCheckEdit With {.AllowGrayed = True, .ValueChecked = "1", .ValueUnchecked = "0", .ValueGrayed = "Pending", .Caption = "", .GlyphAlignment = DevExpress.Utils.HorzAlignment.Near, .ContentAlignment = DevExpress.Utils.HorzAlignment.Center}

    ''' <summary>
    ''' Each total starts at zero.
    ''' </summary>
    Private Custom_Calc_SUM As Double = 0
    Private Custom_Calc_Synolo_Agorwn As Double = 0
    Private Custom_Calc_Synolo_Kerdous As Double = 0
    Public Yphresia_Type As String = ""

    ''' <summary>
    ''' InitializeComponent must run first, because it creates the designer controls.
    ''' </summary>
    Public Sub New()
        InitializeComponent()
    End Sub

End Class
