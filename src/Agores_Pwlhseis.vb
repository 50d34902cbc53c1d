' Holds this DevExpress form's component container, its bar editors with their radio-group and
' time-edit repositories, and the disposal that frees the container before the base form cleans
' up.
Partial Public Class Agores_Pwlhseis
    Inherits DevExpress.XtraEditors.XtraForm

    ''' <summary>
    ''' Can stay Nothing when no components were created, which is why Dispose checks it first.
    ''' </summary>
    Private components As System.ComponentModel.IContainer

    Friend WithEvents RADIO_Group_Analyze_Type As DevExpress.XtraBars.BarEditItem
    Friend WithEvents RepositoryItemRadioGroup5 As DevExpress.XtraEditors.Repository.RepositoryItemRadioGroup
    Friend WithEvents RADIO_Group_Report_Type As DevExpress.XtraBars.BarEditItem
    Friend WithEvents RepositoryItemRadioGroup6 As DevExpress.XtraEditors.Repository.RepositoryItemRadioGroup
    Friend WithEvents RepositoryItemRadioGroup7 As DevExpress.XtraEditors.Repository.RepositoryItemRadioGroup
    Friend WithEvents RepositoryItemTimeEdit1 As DevExpress.XtraEditors.Repository.RepositoryItemTimeEdit


    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' Managed components are released only on an explicit Dispose call (disposing True), never
        ' from the finalizer path.
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub
End Class
