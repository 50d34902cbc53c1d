' Prepares the mass payroll form on load by filling the month and type pickers, reading the three
' benefit captions from the database, setting default year, type and month, then setting up the
' main view and running a refresh. The benefit captions and defaults are set before the view setup
' and refresh run. Errors in either method are shown in a message box and not rethrown, so the
' form still opens.
Imports SelteVel_ERP_Manager
Partial Public Class Misthodosia_Add_Mass
    Inherits DevExpress.XtraEditors.XtraForm


#Region "Main Form"
    Private Sub Misthodosia_Add_Mass_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Try
            Call Fr_Load_Defaults()
            Call Fr_Load_Row_Filters()

            Call Fr_Arxikopoihsh_View_Main()
            ' Runs the refresh button's click handler as if the user pressed it, so data loads
            ' with the defaults just chosen.
            BTN_Refresh.PerformClick()

        Catch ex As Exception
            DevExpress.XtraEditors.XtraMessageBox.Show(Me, "Μη Αναμενόμενο Σφάλμα (Misthodosia_Add_Mass_Load)." & vbNewLine &
                                                       "Σφάλμα: " & ex.Message & " " & If(ex.InnerException IsNot Nothing, ex.InnerException.ToString(), ""), "Μήνυμα Σφάλματος",
                                                       MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub
    Private Sub Fr_Load_Defaults()
        Try
            'Remove Customize Item
            RibbonControl1.ShowToolbarCustomizeItem = False

            'Add to Grid unique Repository items
            Grid_List.RepositoryItems.Add(Grid_Checkbox)
            Grid_Image_Checkbox.ImageOptions.ImageChecked = My.Resources.apply_16x16
            Grid_Image_Checkbox.ImageOptions.ImageUnchecked = My.Resources.cancel_16x16
            Grid_Image_Checkbox.ImageOptions.ImageGrayed = My.Resources.question_16x16
            ' The custom style makes the three images above show for checked, unchecked and grayed
            ' (third) states.
            Grid_Image_Checkbox.CheckBoxOptions.Style = DevExpress.XtraEditors.Controls.CheckBoxStyle.Custom
            Grid_List.RepositoryItems.Add(Grid_Image_Checkbox)

            '-- Load Fixed Defaults --
            Dim Data_Row_Now As DataRow
            Dim Month_Now_String As String = MonthName(Month(New Date(Date.Now.Year, 1, 1)), False)

            'For the Rest of Months
            For i = 1 To 12
                Call REP_Combo_Month.Items.Add(MonthName(i, False))
            Next

            'For Types
            Call REP_Combo_Typos.Items.Add("Μισθοδοσία")
            Call REP_Combo_Typos.Items.Add("Δώρο Χριστουγέννων")
            Call REP_Combo_Typos.Items.Add("Δώρο Πάσχα")
            Call REP_Combo_Typos.Items.Add("Επίδομα Αδείας")

            '-- Find Paroxes' Names
            Data_Row_Now = RETURN_TABLE("SELECT * FROM [DEM_DB].m0_ergazomenoi_misthos_paroxes WHERE nr01 = 1", "Paroxes")(0)
            If Data_Row_Now IsNot Nothing Then
                ' An empty stored name gives just "Παροχή 1"; a name such as "Bonus" gives a
                ' two-line caption, "Παροχή 1", a new line, then "(Bonus)". If the row is Nothing,
                ' the three captions keep their previous values.
                Paroxh1_Name = If(Data_Row_Now.Item("paroxh1").ToString = "", "Παροχή 1", "Παροχή 1" & vbNewLine & "(" & Data_Row_Now.Item("paroxh1").ToString & ")")
                Paroxh2_Name = If(Data_Row_Now.Item("paroxh2").ToString = "", "Παροχή 2", "Παροχή 2" & vbNewLine & "(" & Data_Row_Now.Item("paroxh2").ToString & ")")
                Paroxh3_Name = If(Data_Row_Now.Item("paroxh3").ToString = "", "Παροχή 3", "Παροχή 3" & vbNewLine & "(" & Data_Row_Now.Item("paroxh3").ToString & ")")
            End If

            '-- Set Default Values --
            Spin_Year.EditValue = Date.Now.Year
            ' Must match the first type item exactly.
            Combo_Typos.EditValue = "Μισθοδοσία"
            Combo_Month.EditValue = MonthName(Date.Now.Month, False)

        Catch ex As Exception
            DevExpress.XtraEditors.XtraMessageBox.Show("Μη Αναμενόμενο Σφάλμα (Fr_Load_Defaults)." & vbNewLine &
                                                       "Σφάλμα: " & ex.Message & " " & If(ex.InnerException IsNot Nothing, ex.InnerException.ToString(), ""), "Μήνυμα Σφάλματος",
                                                       MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub
#End Region

End Class
