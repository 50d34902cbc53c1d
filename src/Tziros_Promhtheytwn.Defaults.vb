' Sets up this form's grid editors and tooltip once at load, then loads the row filters. The
' checkbox gets custom state images and the card button-edit gets a single view button. Both
' editors are registered with the grid and the view button is given a titled tooltip. Any
' exception is shown in an error message box instead of being propagated.
Partial Public Class Tziros_Promhtheytwn
    Inherits DevExpress.XtraEditors.XtraForm

    ' -------------------------------------------------------------------------------
    ' The Grid Defines Tools
    ' -------------------------------------------------------------------------------

    ' -------------------------------------------------------------------------------
    ' Declare The Tooltips
    ' -------------------------------------------------------------------------------


    Private Sub Fr_Load_Defaults()

        ' A failure at any step skips the rest, including the row-filter load, and only shows a
        ' message.
        Try

            Me.RibbonControl1.ShowToolbarCustomizeItem = False

            AddHandler Grid_Kartela_ButtonEdit.ButtonClick, AddressOf Grid_Kartela_ButtonEdit_ButtonClick

            'Με διαφορετικό τρόπο βάζουμε τις εικόνες Μέσα στο CheckBox
            Grid_Image_Checkbox.ImageOptions.ImageChecked = My.Resources.apply_16x16
            Grid_Image_Checkbox.ImageOptions.ImageUnchecked = My.Resources.cancel_16x16
            Grid_Image_Checkbox.ImageOptions.ImageGrayed = My.Resources.question_16x16
            ' The custom style is what makes the checkbox draw the checked, unchecked and grayed
            ' images set above.
            Grid_Image_Checkbox.CheckBoxOptions.Style = DevExpress.XtraEditors.Controls.CheckBoxStyle.Custom

            Grid_Kartela_View_Button.ImageOptions.Image = My.Resources.currency_16x16

            ' Clearing first leaves the view button as the editor's only button.
            Grid_Kartela_ButtonEdit.Buttons.Clear()
            Grid_Kartela_ButtonEdit.Buttons.Add(Grid_Kartela_View_Button)

            ' Registering with the grid lets its columns use these editors.
            Me.Grid_List.RepositoryItems.Add(Me.Grid_Image_Checkbox)
            Me.Grid_List.RepositoryItems.Add(Me.Grid_Kartela_ButtonEdit)

            'Tooltips
            Me.Title_Kartela.ImageOptions.Image = My.Resources.currency_16x16
            Me.Grid_Kartela_View_Button.SuperTip = Me.Tooltip_Kartela
            ' Clearing before adding keeps exactly one title in the tooltip.
            Me.Tooltip_Kartela.Items.Clear()
            Me.Tooltip_Kartela.Items.Add(Me.Title_Kartela)


            Call Fr_Load_Row_Filters()

        Catch ex As Exception
            DevExpress.XtraEditors.XtraMessageBox.Show("Μη Αναμενόμενο Σφάλμα (Fr_Load_Default)." & vbNewLine &
                                                       "Σφάλμα: " & ex.Message & " " & If(ex.InnerException IsNot Nothing, ex.InnerException.ToString, ""),
                                                       "Μήνυμα Σφάλματος", Windows.Forms.MessageBoxButtons.OK, Windows.Forms.MessageBoxIcon.Error)
        End Try

    End Sub

End Class
