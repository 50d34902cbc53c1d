' Partial form class that declares per-instance cultures, a scratch DataSet, a tri-state grid
' check editor and a counter, builds its controls in the constructor, and releases its designer
' components on dispose.
Imports System.ComponentModel
Imports DevExpress.XtraEditors
Imports DevExpress.XtraEditors.Repository
Imports DevExpress.XtraGrid.Columns
Imports DevExpress.XtraGrid.Views.BandedGrid

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class Serial_Numbers
    Inherits DevExpress.XtraEditors.XtraForm

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' Created once per form instance, so both cultures are ready without repeated lookups.
    ''' </summary>
    Private ReadOnly GR_Culture As System.Globalization.CultureInfo = System.Globalization.CultureInfo.CreateSpecificCulture("el-GR")
    Private ReadOnly US_Culture As System.Globalization.CultureInfo = System.Globalization.CultureInfo.CreateSpecificCulture("En-Us")
    Private ReadOnly TMP_DataSet As New DataSet
    Private Copy_Headers_Enabled As Boolean = False
    ''' <summary>
    ''' The editor stores strings, not Booleans: "T" shows checked, "F" unchecked, and "Pending" the
    ''' grayed third state.
    ''' </summary>
    Private ReadOnly Grid_Image_Checkbox As New RepositoryItemCheckEdit With {.AllowGrayed = True, .ValueChecked = "T", .ValueUnchecked = "F", .ValueGrayed = "Pending", .GlyphAlignment = DevExpress.Utils.HorzAlignment.Near, .ContentAlignment = DevExpress.Utils.HorzAlignment.Center, .Caption = ""}
    Private CustomSummaryCounter1 As Long = 0

    Public Sub New()
        InitializeComponent()
    End Sub

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' Managed components are freed only on an explicit dispose, and only if the container
        ' exists.
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

End Class
