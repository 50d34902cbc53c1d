' Declares a DevExpress ribbon form's ribbon items, grid editor items and per-instance working
' state, including two fixed cultures, a scratch DataSet, a tri-state grid check editor and a Long
' counter. The constructor builds the designer layout, and Dispose releases the designer's
' component container before the base form.
Imports System.ComponentModel
Imports System.Data.SqlClient
Imports System.Globalization
Imports DevExpress.Data
Imports DevExpress.Utils
Imports DevExpress.XtraBars
Imports DevExpress.XtraDialogs
Imports DevExpress.XtraEditors
Imports DevExpress.XtraEditors.Repository
Imports DevExpress.XtraGrid
Imports DevExpress.XtraGrid.Columns
Imports DevExpress.XtraGrid.Views.BandedGrid
Imports DevExpress.XtraGrid.Views.Base
Imports DevExpress.XtraGrid.Views.Grid
Imports DevExpress.XtraSplashScreen

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class Ypoloipa_Apothikhs
    Inherits DevExpress.XtraEditors.XtraForm

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    Friend WithEvents RepositoryItemDateEdit2 As DevExpress.XtraEditors.Repository.RepositoryItemDateEdit
    Friend WithEvents RibbonPageGroup1 As DevExpress.XtraBars.Ribbon.RibbonPageGroup
    Friend WithEvents BarStaticItem4 As DevExpress.XtraBars.BarStaticItem
    Friend WithEvents RepositoryItemRadioGroup1 As DevExpress.XtraEditors.Repository.RepositoryItemRadioGroup
    Friend WithEvents CHK_Thetiko As DevExpress.XtraBars.BarCheckItem
    Friend WithEvents CHK_Arnhtiko As DevExpress.XtraBars.BarCheckItem
    Friend WithEvents CHK_Mhdeniko As DevExpress.XtraBars.BarCheckItem
    Friend WithEvents BarStaticItem5 As DevExpress.XtraBars.BarStaticItem
    Friend WithEvents BarStaticItem8 As DevExpress.XtraBars.BarStaticItem
    Friend WithEvents BarStaticItem12 As DevExpress.XtraBars.BarStaticItem

#Region "Global Variables"
    ''' <summary>
    ''' Created once per form and read-only, so each formatting or parsing call can pick one culture
    ''' explicitly: el-GR uses a comma as decimal separator, en-US a period.
    ''' </summary>
    Private ReadOnly GR_Culture As CultureInfo = CultureInfo.CreateSpecificCulture("el-GR")
    Private ReadOnly US_Culture As CultureInfo = CultureInfo.CreateSpecificCulture("En-Us")

    ''' <summary>
    ''' ReadOnly fixes only the reference; tables and rows inside this DataSet can still be added,
    ''' filled or cleared.
    ''' </summary>
    Private ReadOnly TMP_DataSet As New DataSet
    Private Copy_Headers_Enabled As Boolean = False
    ''' <summary>
    ''' Three-state check editor: a cell value of "1" shows checked, "0" unchecked, and "Pending"
    ''' shows the grayed state, which AllowGrayed enables.
    ''' </summary>
    Private ReadOnly Col_Grid_Image_Checkbox As New RepositoryItemCheckEdit With {.AllowGrayed = True,
                                                                                  .ValueChecked = "1",
                                                                                  .ValueUnchecked = "0",
                                                                                  .ValueGrayed = "Pending",
                                                                                  .Caption = "",
                                                                                  .GlyphAlignment = HorzAlignment.Near,
                                                                                  .ContentAlignment = HorzAlignment.Center}
    Private CustomSummaryCounter1 As Long = 0
#End Region

    Public Sub New()

        ' This call is required by the designer.
        InitializeComponent()

    End Sub

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' components is Nothing when the designer added no container-owned parts, so the check
        ' avoids a null call; managed parts are released only when disposing is True.
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        ' Runs on every path, so the base form always frees its own resources.
        MyBase.Dispose(disposing)
    End Sub
End Class
