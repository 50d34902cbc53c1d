''' <summary>
''' The subsidy percentages per item subgroup ([DEM_DB].m1_paraggelies_pososta_settings), opened from
''' the orders list. Adding and editing go through Paraggelies_pososta_settings_Add_Edit. Subgroups
''' are stored as "[3], [12]", so each row shows the names of the i22 subgroups found in it.
''' </summary>
Public Class Paraggelies_pososta_settings

    ' MySQL - Table Name for Edit (Lock - Unlock)
    Private ReadOnly SQL_Table_Name As String = "m1_paraggelies_pososta_settings"

    Private ReadOnly SQL_List As String = "SELECT
                    pos.nr01            AS `Κωδ.`,
                    (SELECT GROUP_CONCAT(i22.p00 ORDER BY i22.p00 SEPARATOR ', ')
                        FROM [PEG_DB].i22
                        WHERE pos.ypoomades LIKE CONCAT('%[', i22.nr01, ']%'))  AS `Υποομάδες Ειδών`,
                    pos.kat1_pososto    AS `(Ενήλικες) Ποσοστό Επιδότησης`,
                    pos.kat1_max_poso   AS `(Ενήλικες) Μέγιστο Ποσό Επιδότησης`,
                    pos.kat2_pososto    AS `(Ανήλικοι) Ποσοστό Επιδότησης`,
                    pos.kat2_max_poso   AS `(Ανήλικοι) Μέγιστο Ποσό Επιδότησης`
                FROM [DEM_DB].m1_paraggelies_pososta_settings AS pos
                ORDER BY pos.nr01"

    ' The list code is shared with the other small lists (Mod_List_Functions).
    Private Sub Fr_Load_SQL_Query(sender As Object, e As EventArgs) Handles MyBase.Load, BTN_Refresh.ItemClick
        List_Load(Me, GV_List, SQL_List, -1)
    End Sub

    Private Sub BTN_Add_Record_ItemClick(sender As Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles BTN_Add_Record.ItemClick
        List_Add_Edit(Me, GV_List, SQL_Table_Name, SQL_List, Function() Paraggelies_pososta_settings_Add_Edit, False)
    End Sub

    Private Sub BTN_Edit_Record_ItemClick(sender As Object, e As EventArgs) Handles BTN_Edit_Record.ItemClick, GV_List.DoubleClick
        List_Add_Edit(Me, GV_List, SQL_Table_Name, SQL_List, Function() Paraggelies_pososta_settings_Add_Edit, True)
    End Sub

    Private Sub BTN_Remove_Record_ItemClick(sender As Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles BTN_Remove_Record.ItemClick
        List_Remove(Me, GV_List, SQL_Table_Name, SQL_List, "Θέλετε να διαγράψετε τα ποσοστά επιδότησης")
    End Sub

    Private Sub Paraggelies_pososta_settings_FormClosing(sender As Object, e As FormClosingEventArgs) Handles MyBase.FormClosing
        ' Αποδέσμευση Μνήμης: the next opening starts from a new instance.
        Me.Dispose()
    End Sub

End Class
