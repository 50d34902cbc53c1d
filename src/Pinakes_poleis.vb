''' <summary>
''' The list of cities ([DEM_DB].m0_pinakes_poleis). Adding and editing go through
''' Pinakes_Poleis_Add_Edit, as in the other settings lists.
''' </summary>
Public Class Pinakes_poleis

    ' MySQL - Table Name for Edit (Lock - Unlock)
    Private ReadOnly SQL_Table_Name As String = "m0_pinakes_poleis"

    Private ReadOnly SQL_List As String = "SELECT
                    nr01        AS `Κωδ.`,
                    perigrafh   AS `Όνομα Πόλης`
                FROM [DEM_DB].m0_pinakes_poleis
                ORDER BY perigrafh"

    ' The list code is shared with the other small lists (Mod_List_Functions).
    Private Sub Fr_Load_SQL_Query(sender As Object, e As EventArgs) Handles MyBase.Load, BTN_Refresh.ItemClick
        List_Load(Me, GV_List, SQL_List, -1)
    End Sub

    Private Sub BTN_Add_Record_ItemClick(sender As Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles BTN_Add_Record.ItemClick
        List_Add_Edit(Me, GV_List, SQL_Table_Name, SQL_List, Function() Pinakes_Poleis_Add_Edit, False)
    End Sub

    Private Sub BTN_Edit_Record_ItemClick(sender As Object, e As EventArgs) Handles BTN_Edit_Record.ItemClick, GV_List.DoubleClick
        List_Add_Edit(Me, GV_List, SQL_Table_Name, SQL_List, Function() Pinakes_Poleis_Add_Edit, True)
    End Sub

    Private Sub BTN_Remove_Record_ItemClick(sender As Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles BTN_Remove_Record.ItemClick
        List_Remove(Me, GV_List, SQL_Table_Name, SQL_List, "Θέλετε να διαγράψετε την πόλη")
    End Sub

    Private Sub Pinakes_poleis_FormClosing(sender As Object, e As FormClosingEventArgs) Handles MyBase.FormClosing
        ' Αποδέσμευση Μνήμης: the next opening starts from a new instance.
        Me.Dispose()
    End Sub

End Class
