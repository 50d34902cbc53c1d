' Sets up the form when it loads. The Load handler registers grid editors, runs two more setup
' routines and then fires the refresh button, in that order. Any exception closes a visible wait
' form before an error box appears.
Partial Public Class Astheneis
    Inherits DevExpress.XtraEditors.XtraForm

#Region "Load MAIN Form"
    Private Sub Astheneis_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Try
            ' Processes pending window messages so queued UI work finishes before setup begins.
            Application.DoEvents()
            Call Fr_Load_Defaults()
            Call Fr_Load_Row_Filters()
            Call Fr_Arxikopoihsh_View_Main()
            ' PerformClick raises the button's Click event, so the first data load reuses the
            ' refresh handler and runs after all setup.
            BTN_Refresh.PerformClick()
        Catch ex As Exception
            ' Closing a visible wait form first keeps the error box from being hidden behind it.
            If SplashScreenManager1.IsSplashFormVisible Then
                SplashScreenManager1.CloseWaitForm()
            End If
            DevExpress.XtraEditors.XtraMessageBox.Show(
                Me, "Μη Αναμενόμενο Σφάλμα (Doctors_List_Load)." & vbNewLine &
                "Σφάλμα: " & ex.Message & " " & If(ex.InnerException IsNot Nothing, If(ex.InnerException IsNot Nothing, ex.InnerException.ToString, ""), ""),
                "Μήνυμα Σφάλματος", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

    Private Sub Fr_Load_Defaults()
        Try
            RibbonControl1.ShowToolbarCustomizeItem = False

            ' Registering the editor in RepositoryItems lets grid columns reference it.
            Grid_List.RepositoryItems.Add(Col_Grid_Memo)

            Grid_Image_Checkbox.ImageOptions.ImageChecked = My.Resources.apply_16x16
            Grid_Image_Checkbox.ImageOptions.ImageUnchecked = My.Resources.cancel_16x16
            Grid_Image_Checkbox.ImageOptions.ImageGrayed = My.Resources.question_16x16
            ' Custom style makes the three images above replace the default check glyphs;
            ' ImageGrayed covers the indeterminate state.
            Grid_Image_Checkbox.CheckBoxOptions.Style = DevExpress.XtraEditors.Controls.CheckBoxStyle.Custom
            Grid_List.RepositoryItems.Add(Grid_Image_Checkbox)


        Catch ex As Exception
            ' Errors here are caught locally, so Load continues with the remaining steps.
            If SplashScreenManager1.IsSplashFormVisible Then
                SplashScreenManager1.CloseWaitForm()
            End If
            DevExpress.XtraEditors.XtraMessageBox.Show(Me, "Μη Αναμενόμενο Σφάλμα (Fr_Load_Defaults)." & vbNewLine &
                                           "Σφάλμα: " & ex.Message & " " & If(ex.InnerException IsNot Nothing, If(ex.InnerException IsNot Nothing, ex.InnerException.ToString, ""), ""), "Μήνυμα Σφάλματος",
                                           MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub
#End Region

End Class
