' Builds a report grid from a date range and radio choices, then reloads it on demand. Load sets
' the defaults and grid options. Refresh runs Fr_Load_Query, fetches the result into a form-level
' DataSet and binds it.
Imports DevExpress.XtraEditors.Repository
Imports DevExpress.XtraBars
Imports DevExpress.XtraGrid.Localization
Imports DevExpress.XtraGrid.Views.Grid
Imports DevExpress.LookAndFeel
Imports DevExpress.XtraGrid.Columns
Imports DevExpress.XtraGrid.Views.Base
Imports DevExpress.XtraEditors
Imports DevExpress.Data.Filtering
Imports DevExpress.XtraPrinting
Imports DevExpress.XtraGrid
Imports DevExpress.XtraCharts

Partial Public Class Agores_Pwlhseis
    Inherits DevExpress.XtraEditors.XtraForm

    ReadOnly TMP_DataSet As New DataSet
    Dim Query As String = ""
    Dim Custom_Calc_BasedON As String = "Start_Counting"
    Dim Custom_Calc_SUM As Double = 0

    'GRID PROPERTIES
    ReadOnly Custom_Calc_Entries As New List(Of String)
    ''' <summary>
    ''' Stores "T" or "F" in the cell, and with AllowGrayed off there is no third state.
    ''' </summary>
    ReadOnly Grid_Checkbox As New RepositoryItemCheckEdit With {.AllowGrayed = False, .ValueChecked = "T", .ValueUnchecked = "F"}

    Public Overridable Property ShowConditionalFormattingItem As Boolean = True

    Dim Max_Length_Counter As Long = 0

    Public Sub New()
        InitializeComponent()
    End Sub

    Private Sub Agores_Pwlhseis_Load(sender As System.Object, e As System.EventArgs) Handles Me.Load
        ' The default range runs from 1 January of the current year up to now.
        DT_Hm_Apo.EditValue = New DateTime(DateTime.Now.Year, 1, 1)
        DT_Hm_Ews.EditValue = DateTime.Now
        RADIO_Group_Analyze_Type.EditValue = 0
        RADIO_Group_Report_Type.EditValue = 0
        Grid_Reports.RepositoryItems.Add(Grid_Checkbox)
        GV_Reports.OptionsMenu.ShowGroupSummaryEditorItem = True
        GV_Reports.OptionsView.ShowFooter = True
    End Sub

    Private Sub BTN_Refresh_ItemClick(sender As System.Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles BTN_Refresh.ItemClick
        ' This must run first because it sets Query, which RETURN_TABLE executes below.
        Fr_Load_Query()
        Grid_Reports.DataSource = Nothing
        GV_Reports.Columns.Clear()
        If TMP_DataSet.Tables.Contains("Report") Then
            ' A DataSet rejects a second table with the same name, so the old Report table is
            ' dropped first.
            TMP_DataSet.Tables.Remove("Report")
        End If
        TMP_DataSet.Tables.Add(Mod_SQL_Functions.RETURN_TABLE(Query, "Report"))
        Grid_Reports.DataSource = TMP_DataSet.Tables("Report")
    End Sub

End Class
