Imports DevExpress.XtraWaitForm

''' <summary>
''' The wait form the screens show through their SplashScreenManager1 (ShowWaitForm, then
''' SetWaitFormDescription for the step in progress).
''' </summary>
Public Class WaitForm_Common
    Inherits WaitForm

    Public Sub New()
        InitializeComponent()
    End Sub

    Public Overrides Sub SetDescription(description As String)
        MyBase.SetDescription(description)
        Me.progressPanel1.Description = description
    End Sub

End Class
