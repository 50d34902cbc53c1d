' Partial DevExpress form whose constructor runs the designer's InitializeComponent and whose
' Dispose frees the designer's component container. It also holds Greek and US cultures, a scratch
' DataSet, a header-copy flag off by default and a chart type starting at Year.
Imports DevExpress.Office.Utils
Imports DevExpress.Spreadsheet
Imports DevExpress.XtraPivotGrid
Imports DevExpress.XtraRichEdit
Imports DevExpress.XtraSpreadsheet.Utils
Imports MySql.Data.MySqlClient
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class Esoda_Eksoda
    Inherits DevExpress.XtraEditors.XtraForm

    Public Sub New()
        InitializeComponent()
    End Sub

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' The container is freed only on explicit disposal and only if the designer created one.
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        ' The base call runs in every case, including finalization.
        MyBase.Dispose(disposing)
    End Sub

    'Required by the Windows Form Designer

    ReadOnly GR_Culture As System.Globalization.CultureInfo = System.Globalization.CultureInfo.CreateSpecificCulture("el-GR")
    ReadOnly US_Culture As System.Globalization.CultureInfo = System.Globalization.CultureInfo.CreateSpecificCulture("En-Us")
    ReadOnly TMP_DataSet As New DataSet
    Dim Copy_Headers_Enabled As Boolean = False
    Dim Chart_Type As String = "Year"

End Class
