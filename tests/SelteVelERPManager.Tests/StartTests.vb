Public Class StartTests

    ''' <summary>
    ''' The start as My.Application makes it: MainForm shown runs its own checks (regional settings, application
    ''' ID, licence). With no licence it says the program is not active, offers the activation form, and closes, with no
    ''' error on the way: it never reaches the SQL-server check or the login.
    ''' </summary>
    <Fact>
    Public Sub Unlicensed_start_offers_activation_and_goes_no_further()
        Ui.Run(Sub()
                   Using watcher As New DialogWatcher()
                       Dim main = Ui.Forms.MainForm
                       main.Show()
                       Ui.Pump(500)
                       Assert.True(watcher.SawText("Η εφαρμογή δεν είναι ενεργή."), watcher.Log)
                       Assert.True(watcher.SawText("Η λειτουργία της εφαρμογής θα τερματιστεί."), watcher.Log)
                       ' No error on the way, and the activation form is the last form before the closing message.
                       Assert.False(watcher.SawText("Μη Αναμενόμενο Σφάλμα"), watcher.Log)
                       Assert.StartsWith("Activate_Software:", watcher.Seen(watcher.Seen.Count - 2))
                       Assert.True(main.IsDisposed OrElse Not main.Visible)
                       Assert.DoesNotContain(watcher.Seen, Function(s) s.StartsWith("Settings_DataBase:") OrElse s.StartsWith("User_Login:"))
                   End Using
               End Sub)
    End Sub

End Class
