' Initialises a ribbon form with a grid: on Load it sets defaults, row filters, the main view and
' the grid in that order, and once the form is shown it triggers a refresh through its refresh
' button. Each routine catches any exception and shows a message box naming the routine, adding
' the inner exception text when there is one.
Imports DevExpress.Pdf
Imports DevExpress.XtraBars
Imports DevExpress.XtraEditors
Imports DevExpress.XtraEditors.Repository
Imports DevExpress.XtraExport.Csv
Imports DevExpress.XtraExport.Xls
Imports DevExpress.XtraGrid
Imports DevExpress.XtraPdfViewer
Imports Microsoft.Win32.TaskScheduler
Imports MySql.Data.MySqlClient
Partial Public Class Eidikoi_Kwdikoi_Eidwn
    Inherits DevExpress.XtraEditors.XtraForm

    Private Sub Eidikoi_Kwdikoi_Eidwn_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Try


            Fr_Load_Defaults()
            Fr_Load_Row_Filters()

            Fr_Arxikopoihsh_View_Main()
            Fr_Grid_Arxikopoihsh_Eidikoi_Kwdikoi()

        Catch ex As Exception
            Dim sSQL_Error As String
            ' ToString is called only when an inner exception exists, which avoids a null
            ' reference; otherwise nothing extra is shown.
            If ex.InnerException Is Nothing Then sSQL_Error = "" Else sSQL_Error = ex.InnerException.ToString
            XtraMessageBox.Show("Μη Αναμενόμενο Σφάλμα (" & "Eidikoi_Kwdikoi_Eidwn_Load" & ")." & Chr(13) & Chr(10) &
                                "Σφάλμα: " & ex.Message & " " & sSQL_Error,
                                "Μήνυμα Σφάλματος", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

    Private Sub Eidikoi_Kwdikoi_Eidwn_Shown(sender As Object, e As EventArgs) Handles Me.Shown
        Try
            ' Pending messages are processed first so the form can finish painting before the
            ' refresh starts.
            Application.DoEvents()
            ' Clicking the button from code reuses its own handler, so the first data load takes
            ' the same path as a user refresh.
            BTN_Refresh.PerformClick()
        Catch ex As Exception
            Dim sSQL_Error As String
            If ex.InnerException Is Nothing Then sSQL_Error = "" Else sSQL_Error = ex.InnerException.ToString
            XtraMessageBox.Show("Μη Αναμενόμενο Σφάλμα (" & "Eidikoi_Kwdikoi_Eidwn_Shown" & ")." & Chr(13) & Chr(10) &
                                "Σφάλμα: " & ex.Message & " " & sSQL_Error,
                                "Μήνυμα Σφάλματος", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try

    End Sub

    Private Sub Fr_Load_Defaults()
        Try

            RibbonControl1.ShowToolbarCustomizeItem = False

            ' These are the images the check-box editor shows for its checked, unchecked and
            ' grayed states.
            Col_Grid_Image_Checkbox.ImageOptions.ImageChecked = My.Resources.apply_16x16
            Col_Grid_Image_Checkbox.ImageOptions.ImageUnchecked = My.Resources.cancel_16x16
            Col_Grid_Image_Checkbox.ImageOptions.ImageGrayed = My.Resources.question_16x16
            Col_Grid_Image_Checkbox.CheckBoxOptions.Style = CType(3, DevExpress.XtraEditors.Controls.CheckBoxStyle)
            ' Registering the editor in the grid's repository lets grid columns use it.
            Grid_List.RepositoryItems.Add(Col_Grid_Image_Checkbox)

        Catch ex As Exception
            Dim sSQL_Error As String
            If ex.InnerException Is Nothing Then sSQL_Error = "" Else sSQL_Error = ex.InnerException.ToString
            XtraMessageBox.Show("Μη Αναμενόμενο Σφάλμα (" & "Fr_Load_Default" & ")." & Chr(13) & Chr(10) &
                                "Σφάλμα: " & ex.Message & " " & sSQL_Error,
                                "Μήνυμα Σφάλματος", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

End Class
