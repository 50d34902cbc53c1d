' Refreshes the footer totals of the reports grid whenever one of its cell values changes.
Imports DevExpress.Utils
Imports DevExpress.XtraCharts
Imports DevExpress.XtraEditors
Imports DevExpress.XtraGrid.Columns
Imports DevExpress.XtraGrid.Views.Base
Imports MySql.Data
Imports MySql.Data.MySqlClient
Partial Public Class Agores_Pwlhseis
    Inherits XtraForm

    Private Sub GV_Reports_CellValueChanged(sender As Object, e As CellValueChangedEventArgs) Handles GV_Reports.CellValueChanged
        ' Updates the summary of whichever grid view raised the event, found by casting the
        ' sender.
        TryCast(sender, DevExpress.XtraGrid.Views.Grid.GridView).UpdateTotalSummary()
    End Sub

End Class
