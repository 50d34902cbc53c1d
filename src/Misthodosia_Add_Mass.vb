' Defines part of a DevExpress form: disposal of its component container, culture objects, a
' scratch dataset, state fields, and shared grid editors. The constructor builds the form's
' controls through InitializeComponent.
Imports DevExpress.XtraEditors.Repository
Imports DevExpress.Utils
Imports System.ComponentModel
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class Misthodosia_Add_Mass
    Inherits DevExpress.XtraEditors.XtraForm

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' Components are released only on an explicit Dispose, not from the finalizer, and only
        ' when a container exists.
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        ' The base call runs in every case so the form itself is still released.
        MyBase.Dispose(disposing)
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    Friend WithEvents RibbonPageGroup3 As DevExpress.XtraBars.Ribbon.RibbonPageGroup
    Friend WithEvents SplashScreenManager1 As DevExpress.XtraSplashScreen.SplashScreenManager
    Friend WithEvents DefaultToolTipController1 As DevExpress.Utils.DefaultToolTipController

    '====================================================================================================
    Private ReadOnly GR_Culture As Globalization.CultureInfo = Globalization.CultureInfo.CreateSpecificCulture("el-GR")
    Private ReadOnly US_Culture As Globalization.CultureInfo = Globalization.CultureInfo.CreateSpecificCulture("En-Us")
    Private ReadOnly TMP_DataSet As DataSet = New DataSet
    Private Copy_Headers_Enabled As Boolean = False
    Private Query_GV_List As String = ""
    Private Paroxh1_Name As String
    Private Paroxh2_Name As String
    Private Paroxh3_Name As String
    ''' <summary>
    ''' Grid cells using this editor accept values from -99999 to 99999 with two decimals, shown in
    ''' the same format while editing and viewing.
    ''' </summary>
    Private ReadOnly Grid_Spin As New RepositoryItemSpinEdit() With {.MaxValue = 99999, .MinValue = -99999, .EditMask = "n2", .UseMaskAsDisplayFormat = True}
    ''' <summary>
    ''' The checkbox stores the strings "T" and "F", and graying is off, so no third value appears.
    ''' </summary>
    Private ReadOnly Grid_Checkbox As New RepositoryItemCheckEdit() With {.AllowGrayed = False, .ValueChecked = "T", .ValueUnchecked = "F"}
    ''' <summary>
    ''' This tri-state checkbox maps its grayed state to "Pending".
    ''' </summary>
    Private ReadOnly Grid_Image_Checkbox As New RepositoryItemCheckEdit() With {.AllowGrayed = True, .ValueChecked = "T", .ValueUnchecked = "F", .ValueGrayed = "Pending", .Caption = "", .GlyphAlignment = HorzAlignment.Near, .ContentAlignment = HorzAlignment.Center}
    '====================================================================================================

    Public Sub New()
        InitializeComponent()
    End Sub

End Class
