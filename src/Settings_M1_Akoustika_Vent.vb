''' <summary>
''' The list of hearing-aid vents ([DEM_DB].m1_akoustika_vent). Adding and editing go through
''' Settings_M1_Akoustika_Vent_Add_Edit. As in the colour and material lists, records are not deleted
''' here; a vent is switched off with its Enabled flag.
''' </summary>
Public Class Settings_M1_Akoustika_Vent

    ' MySQL - Table Name for Edit (Lock - Unlock)
    Private ReadOnly SQL_Table_Name As String = "m1_akoustika_vent"

    Private ReadOnly SQL_List As String = "SELECT
                    nr01        AS `Κωδ.`,
                    name        AS `Περιγραφή`,
                    enabled     AS `Ενεργό`
                FROM [DEM_DB].m1_akoustika_vent
                ORDER BY name"

    ' The list code is shared with the other small lists (Mod_List_Functions).
    Private Sub Fr_Load_SQL_Query(sender As Object, e As EventArgs) Handles MyBase.Load, BTN_Refresh.ItemClick
        List_Load(Me, GV_List, SQL_List, -1)
    End Sub

    Private Sub BTN_Add_Record_ItemClick(sender As Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles BTN_Add_Record.ItemClick
        List_Add_Edit(Me, GV_List, SQL_Table_Name, SQL_List, Function() Settings_M1_Akoustika_Vent_Add_Edit, False)
    End Sub

    Private Sub BTN_Edit_Record_ItemClick(sender As Object, e As EventArgs) Handles BTN_Edit_Record.ItemClick, GV_List.DoubleClick
        List_Add_Edit(Me, GV_List, SQL_Table_Name, SQL_List, Function() Settings_M1_Akoustika_Vent_Add_Edit, True)
    End Sub

    Private Sub Settings_M1_Akoustika_Vent_FormClosing(sender As Object, e As FormClosingEventArgs) Handles MyBase.FormClosing
        ' Αποδέσμευση Μνήμης: the next opening starts from a new instance.
        Me.Dispose()
    End Sub

End Class
