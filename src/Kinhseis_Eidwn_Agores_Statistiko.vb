Imports System.ComponentModel
Imports DevExpress.Utils
Imports DevExpress.XtraEditors
Imports DevExpress.XtraSplashScreen
Imports DevExpress.Utils.Menu
Imports DevExpress.XtraBars
Imports DevExpress.XtraEditors.Repository
Imports DevExpress.Spreadsheet
Imports DevExpress.XtraPrinting
Imports DevExpress.XtraPrintingLinks
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class Kinhseis_Eidwn_Agores_Statistiko
    Inherits DevExpress.XtraEditors.XtraForm

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' This is built once per form instance, so every formatting or parsing call reuses the same
    ''' object. Greek formatting uses a comma as the decimal separator: 1234.5 formats as "1.234,5".
    ''' </summary>
    ReadOnly GR_Culture As Globalization.CultureInfo = System.Globalization.CultureInfo.CreateSpecificCulture("el-GR")
    ''' <summary>
    ''' Culture names are case-insensitive, so "En-Us" resolves to en-US. It uses a period as the
    ''' decimal separator, so text produced with one culture can parse to a different number, or
    ''' fail, under the other.
    ''' </summary>
    ReadOnly US_Culture As Globalization.CultureInfo = System.Globalization.CultureInfo.CreateSpecificCulture("En-Us")


    ''' <summary>
    ''' ReadOnly fixes only the reference. The same DataSet lives as long as the form, and its
    ''' tables can still be added, cleared or replaced.
    ''' </summary>
    ReadOnly TMP_DataSet As New DataSet


    ' Ρυθμίζει αν θα μπορεί να γίνει αντιγραφή των Headers (true) ή όχι (false)
    Dim Copy_Headers_Enabled As Boolean = False

    ''' <summary>
    ''' Field initializers above run before this body, so the cultures and TMP_DataSet already exist
    ''' during InitializeComponent. Every designer field stays Nothing until InitializeComponent
    ''' returns, so nothing may touch controls before this call.
    ''' </summary>
    Public Sub New()
        InitializeComponent()
    End Sub

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' Only the explicit Dispose path (disposing = True) may release managed components. From a
        ' finalizer those objects may already be collected. The Nothing check covers a form built
        ' without a components container.
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        ' This is reached on both paths so the base form always frees its own resources. Skipping
        ' it would leave the window handle and base resources held.
        MyBase.Dispose(disposing)
    End Sub

End Class
