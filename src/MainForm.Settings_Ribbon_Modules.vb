Partial Public Class MainForm
    Inherits DevExpress.XtraEditors.XtraForm

#Region "ME ΤΗΝ ΕΠΙΛΟΓΗ ΤΩΝ MODULES ΕΝΕΡΓΟΠΟΙΟΥΝΤΑΙ ΚΑΙ ΤΑ ΕΠΙΜΕΡΟΥΣ ΜΕΝΟΥ"

    ''' <summary>
    ''' Opens the database connection dialog modally and acts on how it closes. OK means new
    ''' settings were saved: the user is told, this form closes and a fresh copy of the same
    ''' executable is started so that it loads them. Any other result re-tests the connection that
    ''' is currently stored and ends the program if that test fails.
    ''' </summary>
    Private Sub BAR_BTN_Settings_Server_Connection_ItemClick(sender As Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles BAR_BTN_Settings_SQL_Server_Connection.ItemClick

        Dim Check_Update_Advise As DialogResult = Settings_DataBase.ShowDialog()

        If Check_Update_Advise = DialogResult.OK Then
            ' Chr(13) + Chr(10) is a carriage return plus line feed, so the restart notice shows
            ' on a second line of the message box.
            DevExpress.XtraEditors.XtraMessageBox.Show("Επιτυχής ενημέρωση." + Chr(13) + Chr(10) + "Θα εκτελεστεί επανεκκίνηση της εφαρμογής για να φορτωθούν τα νέα στοιχεία.", "Μήνυμα Ενημέρωσης", MessageBoxButtons.OK, MessageBoxIcon.Information)
            ' The form is closed before the new process is started, so the old and new windows are
            ' not both on screen while the new copy loads.
            Me.Close()
            Diagnostics.Process.Start(Application.ExecutablePath)
        Else
            ' SQL_Server_Settings_Load supplies the stored settings and
            ' Check_SQL_Server_Connection returns an indexable result. Its element 2 is read as
            ' the success flag.
            Dim Check_Results = Check_SQL_Server_Connection(SQL_Server_Settings_Load)
            ' CBool needs element 2 to convert to a Boolean, such as True or the text "True". A
            ' value that cannot convert makes CBool throw instead of reaching this test.
            If CBool(Check_Results(2)) = False Then
                ' If the dialog is left without OK and the stored connection still fails the
                ' check, the whole application exits.
                Application.Exit()
            End If
        End If

    End Sub

    Private Sub BAR_BTN_Settings_Upd_Server_Connection_ItemClick(sender As Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles BAR_BTN_Settings_Upd_Server_Connection.ItemClick
        ' ShowDialog blocks here until the update-server settings window closes. Its result is not
        ' read, so nothing is restarted afterwards.
        Settings_Update_Server.ShowDialog()
    End Sub

    Private Sub BAR_BTN_Pinakes_Poleis_ItemClick(sender As Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles BAR_BTN_Pinakes_Poleis.ItemClick

        ' Like the other settings buttons below, this opens its form modally and ignores the
        ' dialog result.
        Pinakes_poleis.ShowDialog()

    End Sub

    Private Sub BAR_BTN_Settings_TaxisNet_ItemClick(sender As Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles BAR_BTN_Settings_TaxisNet.ItemClick
        Settings_Taxis.ShowDialog()
    End Sub

    Private Sub BAR_BTN_Settings_Labels_ItemClick(sender As Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles BTN_BTN_Settings_Labels.ItemClick
        Settings_Labels.ShowDialog()
    End Sub

    Private Sub BAR_BTN_Settings_B2B_Genikes_Rythmiseis_ItemClick(sender As Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles BAR_BTN_Settings_B2B_Genikes_Rythmiseis.ItemClick
        Settings_M1_B2B_Settings.ShowDialog()
    End Sub

    Private Sub BAR_BTN_Settings_B2B_Diathesimothta_ItemClick(sender As Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles BAR_BTN_Settings_B2B_Diathesimothta.ItemClick
        Settings_M0_B2B_Diathesimothta.ShowDialog()
    End Sub

    Private Sub BAR_BTN_Settings_B2B_HelpFiles_ItemClick(sender As Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles BAR_BTN_Settings_B2B_HelpFiles.ItemClick
        ' Unlike its neighbours, this form is opened with Show, which is modeless. The handler
        ' returns at once and the main form stays usable while the help-files window is open.
        Settings_M1_B2B_HelpFiles.Show()

    End Sub

    Private Sub BAR_BTN_Settings_Mail_Server_ItemClick(sender As Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles BAR_BTN_Settings_Mail_Server.ItemClick

        Settings_Mail_Server.ShowDialog()

    End Sub

    Private Sub BAR_BTN_Settings_SMS_Server_ItemClick(sender As Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles BAR_BTN_Settings_SMS_Server.ItemClick

        Settings_SMS_Server.ShowDialog()

    End Sub

    Private Sub BAR_BTN_Settings_Apostoles_ItemClick(sender As Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles BAR_BTN_Settings_Apostoles.ItemClick

        Settings_Apostoles.ShowDialog()

    End Sub

    Private Sub BAR_BTN_Settings_M1_Kat_Typoi_ItemClick(sender As Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles BAR_BTN_Settings_M1_Kat_Typoi.ItemClick

        Settings_M1_Akoustika_Typoi.ShowDialog()

    End Sub

    Private Sub BAR_BTN_Settings_M1_Akoystika_Ylika_ItemClick(sender As Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles BAR_BTN_Settings_M1_Akoystika_Ylika.ItemClick

        Settings_M1_Akoustika_Ylika.ShowDialog()

    End Sub

    Private Sub BAR_BTN_Settings_M1_Akoustika_Colors_ItemClick(sender As Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles BAR_BTN_Settings_M1_Akoustika_Colors.ItemClick

        Settings_M1_Akoustika_Colors.ShowDialog()

    End Sub

    Private Sub BAR_BTN_Settings_M1_Kat_Vent_ItemClick(sender As Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles BAR_BTN_Settings_M1_Kat_Vent.ItemClick

        Settings_M1_Akoustika_Vent.ShowDialog()

    End Sub

    Private Sub BAR_BTN_Settings_M1_EOPYY_Defaults_ItemClick(sender As Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles BAR_BTN_Settings_M1_EOPYY_Defaults.ItemClick
        ' Modal like the other settings dialogs, so the main window waits until this form is
        ' closed.
        Settings_M1_EOPYY.ShowDialog()
    End Sub

    Private Sub BAR_BTN_Settings_Export_ItemClick(sender As Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles BAR_BTN_Settings_Export.ItemClick

    End Sub

    ''' <summary>
    ''' The rights check runs on every click, before the form opens. Check_User_Access gets the
    ''' current Username, a module name and the right's text, and its Boolean answer decides between
    ''' opening the form and a refusal message.
    ''' </summary>
    Private Sub BAR_BTN_Ergazomenoi_ItemClick(sender As Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles BAR_BTN_Ergazomenoi.ItemClick

        ' ΕΛΕΓΧΟΣ ΔΙΚΑΙΩΜΑΤΩΝ
        Dim _Check_User_Right As Boolean = Check_User_Access(Username, "Λογιστήριο", "Εργαζόμενοι / Πρόσβαση στη Φόρμα")
        ' On success the form opens with Show, so it is modeless. On refusal only an information
        ' box appears and nothing else changes.
        If _Check_User_Right Then
            Ergazomenoi.Show()
        Else
            DevExpress.XtraEditors.XtraMessageBox.Show("Δεν έχετε δικαίωμα να χρησιμοποιήσετε αυτή την επιλογή.", "Μήνυμα Ενημέρωσης", MessageBoxButtons.OK, MessageBoxIcon.Information)
        End If

    End Sub

    Private Sub BAR_BTN_Syndromhtikes_Yphresies_ItemClick(sender As Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles BAR_BTN_Syndromhtikes_Yphresies.ItemClick

        ' ΕΛΕΓΧΟΣ ΔΙΚΑΙΩΜΑΤΩΝ
        Dim _Check_User_Right As Boolean = Check_User_Access(Username, "Συνδρομητικές Υπηρεσίες", "Πρόσβαση στη Φόρμα")
        ' Same pattern as the employees button, with the subscription-services module and its
        ' form-access right.
        If _Check_User_Right Then
            Syndromes.Show()
        Else
            DevExpress.XtraEditors.XtraMessageBox.Show("Δεν έχετε δικαίωμα να χρησιμοποιήσετε αυτή την επιλογή.", "Μήνυμα Ενημέρωσης", MessageBoxButtons.OK, MessageBoxIcon.Information)
        End If

    End Sub

    Private Sub BAR_BTN_Apodosh_FPA_ItemClick(sender As Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles BAR_BTN_Apodosh_FPA.ItemClick

        ' ΕΛΕΓΧΟΣ ΔΙΚΑΙΩΜΑΤΩΝ
        Dim _Check_User_Right As Boolean = Check_User_Access(Username, "Λογιστήριο", "Απόδοση Φ.Π.Α / Πρόσβαση στη Φόρμα")
        ' The VAT, income-tax and insurance-fund buttons all check a different right under the
        ' same Λογιστήριο module before opening their forms.
        If _Check_User_Right Then
            Fpa_Economics.Show()
        Else
            DevExpress.XtraEditors.XtraMessageBox.Show("Δεν έχετε δικαίωμα να χρησιμοποιήσετε αυτή την επιλογή.", "Μήνυμα Ενημέρωσης", MessageBoxButtons.OK, MessageBoxIcon.Information)
        End If

    End Sub

    Private Sub BAR_BTN_Apodosh_Forou_ItemClick(sender As Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles BAR_BTN_Apodosh_Forou.ItemClick

        ' ΕΛΕΓΧΟΣ ΔΙΚΑΙΩΜΑΤΩΝ
        Dim _Check_User_Right As Boolean = Check_User_Access(Username, "Λογιστήριο", "Απόδοση Φόρου Εισοδήματος / Πρόσβαση στη Φόρμα")
        ' Refusal here leaves Foros_Economics unopened and shows the standard no-rights message.
        If _Check_User_Right Then
            Foros_Economics.Show()
        Else
            DevExpress.XtraEditors.XtraMessageBox.Show("Δεν έχετε δικαίωμα να χρησιμοποιήσετε αυτή την επιλογή.", "Μήνυμα Ενημέρωσης", MessageBoxButtons.OK, MessageBoxIcon.Information)
        End If

    End Sub

    Private Sub BAR_BTN_Apodosh_Tameiwn_ItemClick(sender As Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles BAR_BTN_Apodosh_Tameiwn.ItemClick

        ' ΕΛΕΓΧΟΣ ΔΙΚΑΙΩΜΑΤΩΝ
        Dim _Check_User_Right As Boolean = Check_User_Access(Username, "Λογιστήριο", "Απόδοση Ασφαλιστικών Ταμείων / Πρόσβαση στη Φόρμα")
        ' On success Tameia_Economics opens modeless; otherwise only the refusal message is shown.
        If _Check_User_Right Then
            Tameia_Economics.Show()
        Else
            DevExpress.XtraEditors.XtraMessageBox.Show("Δεν έχετε δικαίωμα να χρησιμοποιήσετε αυτή την επιλογή.", "Μήνυμα Ενημέρωσης", MessageBoxButtons.OK, MessageBoxIcon.Information)
        End If

    End Sub

    Private Sub BAR_BTN_Live_Update_ItemClick(sender As Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles BAR_BTN_Live_Update.ItemClick

        Try

            ' Check_For_New_Version is called with True. A True return is treated below as a
            ' finished upgrade.
            Dim _Check_Update As Boolean = Mod_Update_Functions.Check_For_New_Version(True)

            If _Check_Update Then

                ' The restart is offered, not forced. Answering No keeps the current copy running
                ' until the user restarts it.
                Dim Update_Completed As DialogResult = DevExpress.XtraEditors.XtraMessageBox.Show("Η αναβάθμιση ολοκληρώθηκε επιτυχώς." + Chr(13) + Chr(10) + "Θέλετε να γίνει επανεκκίνηση για να φορτωθεί η νέα έκδοση ?", "Μήνυμα Επιβεβαίωσης", MessageBoxButtons.YesNo, MessageBoxIcon.Question)
                If Update_Completed = DialogResult.Yes Then
                    ' As with the connection settings, this form closes first and then a new
                    ' process of the same executable starts.
                    Me.Close()
                    Diagnostics.Process.Start(Application.ExecutablePath)
                End If

            End If

        Catch ex As Exception

            ' Any exception thrown while checking or updating ends up here. Its message is shown
            ' under a fixed text about talking to the update server, with a blank line between
            ' them.
            DevExpress.XtraEditors.XtraMessageBox.Show("Σφάλμα κατά την επικοινωνία με τον Update Server." + Chr(13) + Chr(10) + Chr(13) + Chr(10) + ex.Message, "Μήνυμα Σφάλματος", MessageBoxButtons.OK, MessageBoxIcon.Error)

        End Try

    End Sub

    Private Sub Ribbon_BTN_Paraggelies_B2B_ItemClick(sender As Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles Ribbon_BTN_Paraggelies_B2B.ItemClick
        ' Ribbon buttons do no work of their own. PerformClick raises the ItemClick of the
        ' matching bar button, so both menus run the same handler.
        BAR_BTN_Paraggelies_B2B.PerformClick()
    End Sub

    Private Sub Ribbon_BTN_Paraggelies_Pelatwn_ItemClick(sender As Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles Ribbon_BTN_Paraggelies_Pelatwn.ItemClick
        BAR_BTN_Paraggelies_Pelatwn.PerformClick()
    End Sub

    Private Sub Ribbon_BTN_Timologhsh_EOPYY_ItemClick(sender As Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles Ribbon_BTN_Timologhsh_EOPYY.ItemClick
        BAR_BTN_Timologhsh_EOPYY.PerformClick()
    End Sub

    Private Sub Ribbon_BTN_Barcode_EOPYY_Import_ItemClick(sender As Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles Ribbon_BTN_Barcode_EOPYY_Import.ItemClick
        BAR_BTN_EOPYY_Barcode_Import.PerformClick()
    End Sub

    Private Sub Ribbon_BTN_Parastatiko_Apo_Xls_Unitron_ItemClick(sender As Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles Ribbon_BTN_Parastatiko_Apo_Xls_Unitron.ItemClick
        BAR_BTN_Parastatiko_Apo_Xls_Unitron.PerformClick()
    End Sub

    Private Sub Ribbon_BTN_Doctors_ItemClick(sender As Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles Ribbon_BTN_Doctors.ItemClick
        BAR_BTN_Doctors.PerformClick()
    End Sub

    Private Sub Ribbon_BTN_Astheneis_ItemClick(sender As Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles Ribbon_BTN_Astheneis.ItemClick
        BAR_BTN_Astheneis.PerformClick()
    End Sub

    Private Sub Ribbon_BTN_Akoustika_ItemClick(sender As Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles Ribbon_BTN_Akoustika.ItemClick
        BAR_BTN_Akoustika.PerformClick()
    End Sub

    Private Sub Ribbon_BTN_Adeies_ItemClick(sender As Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles Ribbon_BTN_Adeies.ItemClick
        BAR_BTN_Adeies.PerformClick()
    End Sub

    Private Sub Ribbon_BTN_Apodosh_FPA_ItemClick(sender As Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles Ribbon_BTN_Apodosh_FPA.ItemClick
        ' Forwarding means the ribbon path gets the same Λογιστήριο rights check as the bar
        ' button, because that check lives in BAR_BTN_Apodosh_FPA's handler.
        BAR_BTN_Apodosh_FPA.PerformClick()
    End Sub

    Private Sub Ribbon_BTN_Apodosh_Forou_ItemClick(sender As Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles Ribbon_BTN_Apodosh_Forou.ItemClick
        BAR_BTN_Apodosh_Forou.PerformClick()
    End Sub

    Private Sub Ribbon_BTN_Apodosh_Tameiwn_ItemClick(sender As Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles Ribbon_BTN_Apodosh_Tameiwn.ItemClick
        BAR_BTN_Apodosh_Tameiwn.PerformClick()
    End Sub

    Private Sub Ribbon_BTN_Taxis_AFM_ItemClick(sender As Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles Ribbon_BTN_Taxis_AFM.ItemClick

        BAR_BTN_Taxis_AFM.PerformClick()

    End Sub

    Private Sub Ribbon_BTN_Pelates_ItemClick(sender As Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles Ribbon_BTN_Pelates.ItemClick
        BAR_BTN_Pelates.PerformClick()
    End Sub

    Private Sub Ribbon_BTN_Apothikh_ItemClick(sender As Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles Ribbon_BTN_Apothikh.ItemClick
        BAR_BTN_Apothikh.PerformClick()
    End Sub

    Private Sub Ribbon_BTN_Apothikh_Me_Texn_Xar_ItemClick(sender As Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles Ribbon_BTN_Apothikh_Me_Texn_Xar.ItemClick
        BAR_BTN_Apothikh_Me_Texn_Xar.PerformClick()
    End Sub

    Private Sub Ribbon_BTN_Apografh_Apothikhs_ItemClick(sender As Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles Ribbon_BTN_Apografh_Apothikhs.ItemClick
        BAR_BTN_Apografh_Apothikhs.PerformClick()
    End Sub

    Private Sub Ribbon_BTN_Eisagwgh_Eidwn_ItemClick(sender As Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles Ribbon_BTN_Eisagwgh_Eidwn.ItemClick
        BAR_BTN_Eisagwgh_Eidwn.PerformClick()
    End Sub

    Private Sub Ribbon_BTN_Image_Gallery_ItemClick(sender As Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles Ribbon_BTN_Image_Gallery.ItemClick
        BAR_BTN_Image_Gallery.PerformClick()
    End Sub

    Private Sub Ribbon_BTN_Syndromhtikes_Yphresies_ItemClick(sender As Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles Ribbon_BTN_Syndromhtikes_Yphresies.ItemClick
        ' The subscription-services access check is reached through the bar button's handler.
        BAR_BTN_Syndromhtikes_Yphresies.PerformClick()
    End Sub

    Private Sub Timer_Bridge_ERP_Connector_Tick(sender As Object, e As EventArgs) Handles Timer_Bridge_ERP_CON.Tick

        ' The Running flag is a re-entry guard. A tick that arrives while an earlier tick is still
        ' inside the Try block does nothing.
        If Not Timer_Bridge_ERP_CON_Running Then

            Timer_Bridge_ERP_CON_Running = True
            Try

            Finally
                ' Resetting the flag in Finally means it clears even if the work throws. Without
                ' this, one failure would block every later tick.
                Timer_Bridge_ERP_CON_Running = False
            End Try

        End If

    End Sub

    Private Sub Timer_Bridge_Connector_WooCommerce_Tick(sender As Object, e As EventArgs) Handles Timer_Bridge_CON_WOO.Tick

        ' Same re-entry guard as the ERP timer, with its own flag, so the two timers never block
        ' each other.
        If Not Timer_Bridge_CON_WOO_Running Then

            Timer_Bridge_CON_WOO_Running = True
            Try

            Finally
                ' Cleared in Finally for the same reason, so later WooCommerce ticks can still run
                ' after an exception.
                Timer_Bridge_CON_WOO_Running = False
            End Try

        End If

    End Sub

#End Region

    ''' <summary>
    ''' Shows or hides, and enables or disables, ribbon pages, page groups, group items and bar
    ''' items by matching the letters in their Tag against the serial number. Every element starts
    ''' hidden and disabled. A Tag of "ALL", or any one of its letters found in the serial, turns
    ''' the element on.
    ''' </summary>
    Private Sub Modules(Serial_Number As String)

        ' Ανάλυση του Serial Number που δόθηκε στις επιμέρους λειτουργίες εντός του προγράμματος.

        ' ΔΗΜΙΟΥΡΓΙΑ ΤΟΥ LIST ΜΕ ΤΑ ΑΤΟΜΙΚΑ MODULES
        For Each _Letter As Char In Serial_Number
            ' Only "0" and the capital letters A to Z are copied into Serial_Number_Modules. The
            ' list is not cleared here, so a second call appends every letter again, duplicates
            ' included.
            If {"0", "A", "B", "C", "D", "E", "F", "G", "H", "I", "J", "K", "L", "M", "N", "O", "P", "Q", "R", "S", "T", "U", "V", "W", "X", "Y", "Z"}.Contains(_Letter.ToString) Then
                Serial_Number_Modules.Add(_Letter.ToString)
            End If
        Next

        ' ΜΕΝΟΥ
        For Each _Menu As DevExpress.XtraBars.Ribbon.RibbonPage In Ribbon_Main.Pages
            ' Each page is hidden first, so a page with no Tag, or with no letter in common with
            ' the serial, stays hidden.
            _Menu.Visible = False
            If IsNothing(_Menu.Tag) = False Then
                If _Menu.Tag.ToString = "ALL" Then
                    _Menu.Visible = True
                Else
                    ' These tests look at the raw Serial_Number, not the filtered list, so any
                    ' character counts. For example, Tag "CD" with serial "0AC" shows the page
                    ' because of C.
                    For Each _Letter As Char In _Menu.Tag.ToString
                        If Serial_Number.Contains(_Letter) Then
                            _Menu.Visible = True
                        End If
                    Next
                End If

                ' ΟΜΑΔΑ ΜΕΝΟΥ
                For Each _Groups As DevExpress.XtraBars.Ribbon.RibbonPageGroup In _Menu.Groups
                    _Groups.Visible = False
                    _Groups.Enabled = False
                    ' A group Tag reads "visible-letters/enabled-letters". A group whose Tag has
                    ' no "/" stays hidden and disabled.
                    If Not IsNothing(_Groups.Tag) AndAlso _Groups.Tag.ToString.Contains("/") Then
                        ' RemoveEmptyEntries drops empty parts, so "/A" or "A/" gives just one
                        ' part. Such a group fails the count test below and stays hidden and
                        ' disabled.
                        Dim _Menus_Array() As String = _Groups.Tag.ToString.Split(New String() {"/"}, StringSplitOptions.RemoveEmptyEntries)
                        If _Menus_Array.Count >= 2 Then
                            ' "ALL" is compared exactly and case-sensitively; "all" is treated as
                            ' the letters a, l and l.
                            If _Menus_Array(0) = "ALL" Then
                                _Groups.Visible = True
                            Else
                                For Each _Letter As Char In _Menus_Array(0)
                                    If Serial_Number.Contains(_Letter) Then
                                        _Groups.Visible = True
                                    End If
                                Next
                            End If
                            ' Visibility and enabling are decided separately. Tag "AB/A" with
                            ' serial "B" gives a group that is visible but disabled.
                            If _Menus_Array(1) = "ALL" Then
                                _Groups.Enabled = True
                            Else
                                For Each _Letter As Char In _Menus_Array(1)
                                    If Serial_Number.Contains(_Letter) Then
                                        _Groups.Enabled = True
                                    End If
                                Next
                            End If
                            ' ΜΕΝΟΥΑΚΙΑ
                            For Each _Items As DevExpress.XtraBars.BarButtonItemLink In _Groups.ItemLinks
                                ' The Tag is read from the linked BarItem, not the link. Changing
                                ' it affects that item wherever else it is linked.
                                _Items.Item.Visibility = DevExpress.XtraBars.BarItemVisibility.Never
                                _Items.Item.Enabled = False
                                If Not IsNothing(_Items.Item.Tag) AndAlso _Items.Item.Tag.ToString.Contains("/") Then
                                    Dim _Menus_Array_Item() As String = _Items.Item.Tag.ToString.Split(New String() {"/"}, StringSplitOptions.RemoveEmptyEntries)
                                    If _Menus_Array_Item.Count >= 2 Then
                                        If _Menus_Array_Item(0) = "ALL" Then
                                            _Items.Item.Visibility = DevExpress.XtraBars.BarItemVisibility.Always
                                        Else
                                            For Each _Letter As Char In _Menus_Array_Item(0)
                                                If Serial_Number.Contains(_Letter) Then
                                                    _Items.Item.Visibility = DevExpress.XtraBars.BarItemVisibility.Always
                                                End If
                                            Next
                                        End If
                                        If _Menus_Array_Item(1) = "ALL" Then
                                            _Items.Item.Enabled = True
                                        Else
                                            For Each _Letter As Char In _Menus_Array_Item(1)
                                                If Serial_Number.Contains(_Letter) Then
                                                    _Items.Item.Enabled = True
                                                End If
                                            Next
                                        End If
                                    End If
                                End If
                            Next
                        End If
                    End If
                Next
            End If

        Next

        ' BAR BUTTONS
        For Each _Items As DevExpress.XtraBars.BarItem In BarManager1.Items
            _Items.Visibility = DevExpress.XtraBars.BarItemVisibility.Never
            _Items.Enabled = False
            ' A bar item with no Tag, or with no "/" in it, ends up hidden and disabled.
            If Not IsNothing(_Items.Tag) AndAlso _Items.Tag.ToString.Contains("/") Then
                Dim _Menus_Array_Item() As String = _Items.Tag.ToString.Split(New String() {"/"}, StringSplitOptions.RemoveEmptyEntries)
                ' With at least two parts, part 0 decides visibility and part 1 decides whether
                ' the item is enabled; any later parts are ignored.
                If _Menus_Array_Item.Count >= 2 Then
                    If _Menus_Array_Item(0) = "ALL" Then
                        _Items.Visibility = DevExpress.XtraBars.BarItemVisibility.Always
                    Else
                        For Each _Letter As Char In _Menus_Array_Item(0)
                            If Serial_Number.Contains(_Letter) Then
                                _Items.Visibility = DevExpress.XtraBars.BarItemVisibility.Always
                            End If
                        Next
                    End If
                    If _Menus_Array_Item(1) = "ALL" Then
                        _Items.Enabled = True
                    Else
                        For Each _Letter As Char In _Menus_Array_Item(1)
                            If Serial_Number.Contains(_Letter) Then
                                _Items.Enabled = True
                            End If
                        Next
                    End If
                End If
            End If
        Next


    End Sub

    Private Sub MainForm_FormClosing(sender As Object, e As FormClosingEventArgs) Handles Me.FormClosing
    End Sub

    Private Sub BAR_Ribbon_Pelates_ItemClick(sender As Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles BAR_Ribbon_Pelates.ItemClick
        ' The Pelates ribbon button opens Kinhseis_Eidwn_Agores_Statistiko modeless, with no
        ' rights check, unlike the accounting buttons.
        Kinhseis_Eidwn_Agores_Statistiko.Show()
    End Sub


    Private Sub Ribbon_BTN_Ergazomenoi_ItemClick(sender As Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles Ribbon_BTN_Ergazomenoi.ItemClick
        ' Forwards to the bar button, so the Λογιστήριο employees right is checked there.
        BAR_BTN_Ergazomenoi.PerformClick()
    End Sub

    Protected Overrides Sub Dispose(disposing As Boolean)
        ' The components container is disposed only when disposing is True, meaning a call from
        ' Dispose rather than from finalization. The base class is always disposed afterwards.
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub
End Class
