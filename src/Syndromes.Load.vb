' Prepares the Syndromes form when it opens. On Load, it sets up the ribbon, the in-place editor
' images and the checkbox images for the grid, then loads the row filters and initialises the
' views. On Shown, it pumps pending messages and then clicks the refresh button, so data is
' fetched only after the form is visible. Each handler catches its own exceptions and shows them
' in a Greek error box.
Imports DevExpress.XtraEditors

Partial Public Class Syndromes
    Inherits DevExpress.XtraEditors.XtraForm

    Private Sub Syndromes_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Try

            '########### Φόρτωση ρυθμίσεων
            Fr_Load_Defaults()

            '########### Φόρτωμα Φίλτρων
            Fr_Load_Row_Filters()

            ' Fr_Load_Defaults has its own handler, so a failure there does not stop these steps.
            ' A failure in any of the later steps skips the ones after it.
            Call Fr_Arxikopoihsh_View_Main()

            Call Fr_Grid_Arxikopoihsh_Analysis()

        Catch ex As Exception
            Call XtraMessageBox.Show("Μη Αναμενόμενο Σφάλμα (Syndromes_Load)." & vbNewLine & "Σφάλμα: " & ex.Message & " " & If(ex.InnerException IsNot Nothing, ex.InnerException.ToString, ""), "Μήνυμα Σφάλματος", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

    Private Sub Syndromes_Shown(sender As Object, e As EventArgs) Handles Me.Shown
        Try
            ' Lets pending paint messages run, so the form is drawn before the refresh work
            ' starts.
            Application.DoEvents()
            ' Reuses the refresh button's click handler as the single path for loading data.
            BTN_Refresh.PerformClick()
        Catch ex As Exception
            Call XtraMessageBox.Show("Μη Αναμενόμενο Σφάλμα (Syndromes_Shown)." & vbNewLine & "Σφάλμα: " & ex.Message & " " & If(ex.InnerException IsNot Nothing, ex.InnerException.ToString, ""), "Μήνυμα Σφάλματος", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

    Private Sub Fr_Load_Defaults()
        Try

            RibbonControl1.ShowToolbarCustomizeItem = False 'Enable/disable icon toolbar dropdown
            '########## Force "Ref" Field Events
            TextEdit_Ananewsh.ContextImageOptions.Image = My.Resources.refresh_16x16
            TextEdit_Epektash.ContextImageOptions.Image = My.Resources.moveup_16x16
            TextEdit_Pistwsh.ContextImageOptions.Image = My.Resources.movedown_16x16

            ' Adding these editors to the grid's repository lets grid columns use them as in-place
            ' editors.
            Grid_List.RepositoryItems.Add(TextEdit_Ananewsh)
            Grid_List.RepositoryItems.Add(TextEdit_Epektash)
            Grid_List.RepositoryItems.Add(TextEdit_Pistwsh)

            '########## Force "Checkbox"  Grid Events
            Col_Grid_Image_Checkbox.ImageOptions.ImageChecked = My.Resources.apply_16x16
            Col_Grid_Image_Checkbox.ImageOptions.ImageUnchecked = My.Resources.cancel_16x16
            Col_Grid_Image_Checkbox.ImageOptions.ImageGrayed = My.Resources.question_16x16


            ' The Custom style makes the checkbox draw the three images set above for the checked,
            ' unchecked and grayed states.
            Col_Grid_Image_Checkbox.CheckBoxOptions.Style = DevExpress.XtraEditors.Controls.CheckBoxStyle.Custom
            Grid_List.RepositoryItems.Add(Col_Grid_Image_Checkbox)

        Catch ex As Exception
            Call XtraMessageBox.Show("Μη Αναμενόμενο Σφάλμα (Fr_Load_Default)." & vbNewLine & "Σφάλμα: " & ex.Message & " " & If(ex.InnerException IsNot Nothing, ex.InnerException.ToString, ""), "Μήνυμα Σφάλματος", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

End Class
