' Runs the form's startup: it first wires the grid's in-cell editors and reads two lists from the
' settings module, then sets up the main view and finally loads data by triggering the refresh
' button. Fr_Load_Defaults gives the check boxes their state images and the button editors their
' buttons and tooltips: one button for the account statement, and view and send buttons for email
' and SMS. The three load steps run in a fixed order, so that the editors and handlers exist
' before any rows are shown.
Imports System.Data.SqlClient
Imports DevExpress.Utils
Imports DevExpress.Utils.Menu
Imports DevExpress.XtraBars
Imports DevExpress.XtraEditors.Controls
Imports DevExpress.XtraGrid.Columns
Imports DevExpress.XtraGrid.Views.BandedGrid
Imports DevExpress.XtraGrid.Views.Grid
Imports DevExpress.XtraPrinting
Imports Microsoft.VisualBasic.ApplicationServices

Partial Public Class Ypoloipa_pelatwn
    Inherits DevExpress.XtraEditors.XtraForm

    Private Sub Ypoloipa_pelatwn_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Try
            ' DoEvents processes pending window messages so the form can paint before the slower
            ' setup and data load that follow.
            System.Windows.Forms.Application.DoEvents()

            ' Handlers and editor buttons are configured here, before the view is set up and data
            ' is loaded, so the first rows loaded already use the finished editors.
            Call Fr_Load_Defaults()

            Call Fr_Arxikopoihsh_View_Main()

            ' PerformClick raises the refresh button's Click event, so the first load runs through
            ' the same handler as a manual refresh.
            Me.BTN_Refresh.PerformClick()

        Catch ex As Exception
            ' Any failure in the three steps ends up here; the message shows the exception text
            ' and, when present, the full inner exception, and the form stays open.
            DevExpress.XtraEditors.XtraMessageBox.Show(Me, "Μη Αναμενόμενο Σφάλμα (Ypoloipa_pelatwn_Load)." & vbNewLine &
                                        "Σφάλμα: " & ex.Message & " " & If(ex.InnerException IsNot Nothing, ex.InnerException.ToString, ""), "Μήνυμα Σφάλματος", Windows.Forms.MessageBoxButtons.OK, Windows.Forms.MessageBoxIcon.Error)
        End Try
    End Sub

    Private Sub Fr_Load_Defaults()
        Try
            ' Handlers are attached at runtime with AddHandler, so running this method a second
            ' time would attach them again, and each event would then fire its handler twice.
            AddHandler Grid_Checkbox.EditValueChanged, AddressOf Grid_Checkbox_EditValueChanged
            AddHandler Grid_Kartela_ButtonEdit.ButtonClick, AddressOf Grid_Kartela_ButtonEdit_ButtonClick
            AddHandler Grid_Mail_ButtonEdit.ButtonClick, AddressOf Grid_Mail_ButtonEdit_ButtonClick
            AddHandler Grid_SMS_ButtonEdit.ButtonClick, AddressOf Grid_SMS_ButtonEdit_ButtonClick
            AddHandler Grid_Result_Checkbox.MouseDown, AddressOf Grid_Result_Checkbox_MouseDown

            ' Both settings lists are read once per form load and kept in form-level fields.
            List_Apostoles_Euresh_Stoixeiwn_ERP = Mod_Check_Settings.Apostoles_Euresh_Stoixeiwn_ERP()
            List_Apostoles_Oikonomikh_Kartela_Pelath = Mod_Check_Settings.Apostoles_Oikonomikh_Kartela_Pelath()

            Me.Grid_Image_Checkbox.ImageOptions.ImageChecked = My.Resources.apply_16x16
            Me.Grid_Image_Checkbox.ImageOptions.ImageUnchecked = My.Resources.cancel_16x16
            Me.Grid_Image_Checkbox.ImageOptions.ImageGrayed = My.Resources.question_16x16
            Me.Grid_Image_Checkbox.CheckBoxOptions.Style = CheckBoxStyle.SvgToggle1

            Me.Grid_Result_Checkbox.ImageOptions.ImageChecked = My.Resources.iconsetsymbols3_16x16
            Me.Grid_Result_Checkbox.ImageOptions.ImageUnchecked = My.Resources.iconsetredtoblack4_16x16
            Me.Grid_Result_Checkbox.ImageOptions.ImageGrayed = My.Resources.question_16x16
            Me.Grid_Result_Checkbox.CheckBoxOptions.Style = CheckBoxStyle.SvgToggle1

            Me.Grid_Kartela_View_Button.ImageOptions.Image = My.Resources.currency_16x16
            Me.Grid_Mail_View_Button.ImageOptions.Image = My.Resources.windows_16x16
            Me.Grid_Mail_Send_Button.ImageOptions.Image = My.Resources.mail_16x16
            Me.Grid_SMS_Send_Button.ImageOptions.Image = My.Resources.phone_16x16
            Me.Grid_SMS_View_Button.ImageOptions.Image = My.Resources.windows_16x16

            ' Clear drops any buttons the editor already holds, so each button editor shows only
            ' the buttons added below, in the order they are added, with view before send.
            Me.Grid_Kartela_ButtonEdit.Buttons.Clear()
            Me.Grid_Kartela_ButtonEdit.Buttons.Add(Me.Grid_Kartela_View_Button)

            Me.Grid_Mail_ButtonEdit.Buttons.Clear()
            Me.Grid_Mail_ButtonEdit.Buttons.Add(Me.Grid_Mail_View_Button)
            Me.Grid_Mail_ButtonEdit.Buttons.Add(Me.Grid_Mail_Send_Button)

            Me.Grid_SMS_ButtonEdit.Buttons.Clear()
            Me.Grid_SMS_ButtonEdit.Buttons.Add(Me.Grid_SMS_View_Button)
            Me.Grid_SMS_ButtonEdit.Buttons.Add(Me.Grid_SMS_Send_Button)

            ' One title item, with the info icon, is shared by all five tooltips; each tooltip
            ' adds a separator and its own description of the button it is attached to.
            Dim Tooltip_Tiltle As New ToolTipTitleItem With {.Text = "Info"}
            Tooltip_Tiltle.ImageOptions.Image = My.Resources.info_16x16

            Dim superToolTip1 As New SuperToolTip()
            superToolTip1.Items.Add(Tooltip_Tiltle)
            superToolTip1.Items.AddSeparator()
            superToolTip1.Items.Add("Προβολή Αναλυτικής Καρτέλας Οικονομικών")
            Me.Grid_Kartela_View_Button.SuperTip = superToolTip1

            Dim superToolTip2 As New SuperToolTip()
            superToolTip2.Items.Add(Tooltip_Tiltle)
            superToolTip2.Items.AddSeparator()
            superToolTip2.Items.Add("Προεπισκόπηση αρχείου αποστολής (Αναλυτική Καρτέλα Οικονομικών) μέσω Email")
            Me.Grid_Mail_View_Button.SuperTip = superToolTip2

            Dim superToolTip3 As New SuperToolTip()
            superToolTip3.Items.Add(Tooltip_Tiltle)
            superToolTip3.Items.AddSeparator()
            superToolTip3.Items.Add("Αποστολή Αναλυτικής Καρτέλας Οικονομικών μέσω Email")
            Me.Grid_Mail_Send_Button.SuperTip = superToolTip3

            Dim superToolTip4 As New SuperToolTip()
            superToolTip4.Items.Add(Tooltip_Tiltle)
            superToolTip4.Items.AddSeparator()
            superToolTip4.Items.Add("Προεπισκόπηση κειμένου μέσω SMS")
            Me.Grid_SMS_View_Button.SuperTip = superToolTip4

            Dim superToolTip5 As New SuperToolTip()
            superToolTip5.Items.Add(Tooltip_Tiltle)
            superToolTip5.Items.AddSeparator()
            superToolTip5.Items.Add("Αποστολή κειμένου μέσω SMS")
            Me.Grid_SMS_Send_Button.SuperTip = superToolTip5

        Catch ex As Exception
            DevExpress.XtraEditors.XtraMessageBox.Show(Me, "Μη Αναμενόμενο Σφάλμα (Fr_Load_Default_Values)." & vbNewLine &
                                        "Σφάλμα: " & ex.Message & " " & If(ex.InnerException IsNot Nothing, ex.InnerException.ToString, ""), "Μήνυμα Σφάλματος", Windows.Forms.MessageBoxButtons.OK, Windows.Forms.MessageBoxIcon.Error)
        End Try
    End Sub

End Class
