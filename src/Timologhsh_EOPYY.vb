' Holds one form's fields: fixed Greek and US cultures, a scratch DataSet, a flag and counter that
' start off, and grid editors, whose check box stores "T" or "F".
Partial Public Class Timologhsh_EOPYY
    ''' <summary>
    ''' el-GR writes decimals with a comma and en-US with a period, so the same number formats
    ''' differently under each.
    ''' </summary>
    Private ReadOnly GR_Culture As System.Globalization.CultureInfo = Globalization.CultureInfo.CreateSpecificCulture("el-GR")
    Private ReadOnly US_Culture As System.Globalization.CultureInfo = Globalization.CultureInfo.CreateSpecificCulture("En-Us")

    ''' <summary>
    ''' ReadOnly fixes only the reference, so tables can still be added to it.
    ''' </summary>
    Private ReadOnly TMP_DataSet As New DataSet
    Private Copy_Headers_Enabled As Boolean = False
    Private CustomSummaryCounter1 As Integer = 0

    ' Definition of the CheckBox RepositoryItemCheckEdit
    Private ReadOnly Grid_Checkbox As New DevExpress.XtraEditors.Repository.RepositoryItemCheckEdit With {.AllowGrayed = False, .ValueChecked = "T", .ValueUnchecked = "F"}
    ' Definition of the Custom Repository Items
    Private ReadOnly TextEdit_Enhlikas As New DevExpress.XtraEditors.Repository.RepositoryItemTextEdit
    Private ReadOnly TextEdit_Paidi As New DevExpress.XtraEditors.Repository.RepositoryItemTextEdit
    Private ReadOnly TextEdit_EOPYY_Synolo As New DevExpress.XtraEditors.Repository.RepositoryItemTextEdit

    Public Sub New()
        InitializeComponent()
    End Sub
End Class
