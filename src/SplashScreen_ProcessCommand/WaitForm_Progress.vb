' A DevExpress splash screen that handles commands sent while it is shown, updating a progress
' panel's description and driving a progress bar by step, position or maximum.
Imports DevExpress.XtraSplashScreen

Namespace SplashScreen_ProcessCommand
Public Class WaitForm_Progress
    Inherits SplashScreen

    Public Sub New()
        InitializeComponent()
    End Sub

#Region "Overrides"

    Public Overrides Sub ProcessCommand(ByVal cmd As [Enum], ByVal arg As Object)
        MyBase.ProcessCommand(cmd, arg)
        Dim command As SplashScreenCommand = CType(cmd, SplashScreenCommand)
        Select Case command
            Case SplashScreenCommand.SetDescription
                Me.progressPanel1.Description = arg.ToString()
            Case SplashScreenCommand.SetProgress
                ' An argument of zero advances the bar one step instead of resetting it, so 0
                ' never sets position zero; 40 sets position 40.
                If CInt(arg) = 0 Then
                    ProgressBarControl2.PerformStep()
                Else
                    ProgressBarControl2.Position = CInt(arg)
                End If
            Case SplashScreenCommand.SetMaximum
                ProgressBarControl2.Properties.Maximum = CInt(arg)
        End Select
    End Sub

#End Region

    Public Enum SplashScreenCommand
        SetProgress
        SetMaximum
        SetDescription
    End Enum

End Class
End Namespace
