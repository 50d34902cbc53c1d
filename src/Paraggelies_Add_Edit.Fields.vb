' Declares the form's shared state (two fixed cultures, a scratch DataSet, two repository text
' editors, row-edit tracking and the last inserted ID) together with the constructor and the
' designer's dispose pattern.
Partial Public Class Paraggelies_Add_Edit
    Inherits DevExpress.XtraEditors.XtraForm

    'Required by the Windows Form Designer

    ReadOnly GR_Culture As System.Globalization.CultureInfo = System.Globalization.CultureInfo.CreateSpecificCulture("el-GR")
    ReadOnly US_Culture As System.Globalization.CultureInfo = System.Globalization.CultureInfo.CreateSpecificCulture("En-Us")

    ReadOnly TMP_DataSet As New DataSet
    Private Copy_Headers_Enabled As Boolean = False
    Private Query_GV_List As String = ""
    Dim SQL_Table_Name As String = "m1_paraggelies_pososta_settings"
    ReadOnly TextEdit_Enhlikas As New DevExpress.XtraEditors.Repository.RepositoryItemTextEdit
    ReadOnly TextEdit_Paidi As New DevExpress.XtraEditors.Repository.RepositoryItemTextEdit

    ''' <summary>
    ''' Public so callers can read it after the form runs; stays 0 until assigned.
    ''' </summary>
    Public Last_Inserted_ID As Long = 0


    Dim On_Row_Edit As Boolean = False
    ''' <summary>
    ''' Starts at -1 with On_Row_Edit False, meaning no row is in edit.
    ''' </summary>
    Dim On_Row_Edit_RowHandle As Integer = -1

    Public Sub New()
        InitializeComponent()
    End Sub

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()>
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' Components are released only when disposing is True, not during finalization.
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

End Class
