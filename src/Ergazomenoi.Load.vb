' Prepares the form when it loads by applying ribbon and grid editor defaults, setting row
' filters, initialising the main view and then triggering a refresh. Any exception in these steps
' is caught and shown in an error dialog instead of leaving the load event.
Imports DevExpress.XtraBars
Imports DevExpress.XtraEditors
Imports DevExpress.XtraBars.Ribbon

Partial Public Class Ergazomenoi
    Inherits DevExpress.XtraEditors.XtraForm

    Private Sub Settings_Ergazomenoi_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Try
            Call Fr_Load_Defaults()

            Call Fr_Load_Row_Filters()

            Call Fr_Arxikopoihsh_View_Main()

            ' The refresh runs last, after the defaults, filters and view setup above, and
            ' PerformClick reuses the button's own click handler.
            Call BTN_Refresh.PerformClick()


        Catch ex As Exception
            XtraMessageBox.Show(Me, "Μη Αναμενόμενο Σφάλμα (Doctors_List_Load)." & vbCrLf & "Σφάλμα: " & ex.Message & " " & If(ex.InnerException IsNot Nothing, ex.InnerException.ToString(), ""), "Μήνυμα Σφάλματος", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

    Private Sub Fr_Load_Defaults()
        Try
            Me.RibbonControl1.ShowToolbarCustomizeItem = False

            ' Adding the editor to the grid's repository lets grid columns use it as an in-place
            ' editor.
            Me.Grid_List.RepositoryItems.Add(Me.Col_Grid_Memo)


            Me.Grid_Image_Checkbox.ImageOptions.ImageChecked = My.Resources.Resources.apply_16x16
            Me.Grid_Image_Checkbox.ImageOptions.ImageUnchecked = My.Resources.Resources.cancel_16x16
            Me.Grid_Image_Checkbox.ImageOptions.ImageGrayed = My.Resources.Resources.question_16x16

            ' The custom style makes the checkbox draw the three images above for its checked,
            ' unchecked and grayed states.
            Me.Grid_Image_Checkbox.CheckBoxOptions.Style = DevExpress.XtraEditors.Controls.CheckBoxStyle.Custom

            Me.Grid_List.RepositoryItems.Add(Me.Grid_Image_Checkbox)

        Catch ex As Exception
            XtraMessageBox.Show(Me, "Μη Αναμενόμενο Σφάλμα (Fr_Load_Defaults)." & vbCrLf & "Σφάλμα: " & ex.Message & " " & If(ex.InnerException IsNot Nothing, ex.InnerException.ToString(), ""), "Μήνυμα Σφάλματος", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

End Class
