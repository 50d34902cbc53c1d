' Sets up the form's ribbon, grid editors, button images and tooltip at load, then calls
' Fr_Load_Row_Filters; any exception is shown in an error message box rather than propagated.
Imports DevExpress.Utils
Imports DevExpress.XtraBars
Imports DevExpress.XtraEditors
Imports DevExpress.XtraEditors.Controls
Imports DevExpress.XtraEditors.Repository
Imports DevExpress.XtraLayout
Imports DevExpress.XtraGrid
Imports DevExpress.XtraGrid.Views.Grid
Imports DevExpress.XtraPdfViewer
Imports DevExpress.XtraPrinting
Imports DevExpress.XtraReports.UI

Partial Public Class Tziros_Pelatwn
    Inherits DevExpress.XtraEditors.XtraForm

    'ΦΟΡΜΑ_ΦΟΡΤΩΣΗΣ   · MAIN_ACTION
    Private Sub Fr_Load_Defaults()
        ' One handler covers every step, so an early failure skips the rest, including the
        ' row-filter load.
        Try

            'ECLIPTIKO_MENU
            RibbonControl1.ShowToolbarCustomizeItem = False

            'HANDLES
            AddHandler Grid_Kartela_ButtonEdit.ButtonClick, AddressOf Grid_Kartela_ButtonEdit_ButtonClick

            'IMAGES
            Grid_Image_Checkbox.ImageOptions.ImageChecked = My.Resources.apply_16x16
            Grid_Image_Checkbox.ImageOptions.ImageUnchecked = My.Resources.cancel_16x16
            Grid_Image_Checkbox.ImageOptions.ImageGrayed = My.Resources.question_16x16
            Grid_Image_Checkbox.CheckBoxOptions.Style = CheckBoxStyle.SvgToggle1

            Grid_Kartela_View_Button.ImageOptions.Image = My.Resources.currency_16x16

            'ΕΝΤΟΛΕΣ_ΦΟΡΜΑΣ
            Grid_Kartela_ButtonEdit.Buttons.Clear()
            ' Clearing first leaves the view button as the editor's only button and stops repeat
            ' calls from stacking copies.
            Grid_Kartela_ButtonEdit.Buttons.Add(Grid_Kartela_View_Button)

            ' Registering these items with the grid lets its columns use them as editors.
            Grid_List.RepositoryItems.Add(Grid_Image_Checkbox)
            Grid_List.RepositoryItems.Add(Grid_Kartela_ButtonEdit)

            Title_Kartela.ImageOptions.Image = My.Resources.currency_16x16
            Grid_Kartela_View_Button.SuperTip = Tooltip_Kartela
            ' Clearing before adding keeps the tooltip to a single title.
            Tooltip_Kartela.Items.Clear()
            Tooltip_Kartela.Items.Add(Title_Kartela)


            'ΦΟΡΤΩΣΕ_ΔΕΔΟΜΕΝΑ
            Fr_Load_Row_Filters()

        Catch ex As Exception
            ' The full inner-exception text, not only its message, is appended when one exists.
            XtraMessageBox.Show("Μη Αναμενόμενο Σφάλμα (Fr_Load_Default)." + vbCrLf _
                + "Σφάλμα: " + ex.Message + " " + If(ex.InnerException Is Nothing, "", ex.InnerException.ToString) _
                , "Μήνυμα Σφάλματος", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub


End Class
