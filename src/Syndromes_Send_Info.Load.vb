' Sets up the form when it opens. Load runs four setup steps in a fixed order inside one Try
' block, so if an earlier step throws, the later steps are skipped and a Greek error box appears.
' Shown then starts the first refresh by clicking BTN_Refresh. Fr_Load_Defaults gives the grid's
' action button editor two buttons, connects their click handler, and registers this editor and
' the other grid editors with Grid_List. Every method catches its own exceptions and shows the
' message and any inner exception in an XtraMessageBox.
Imports DevExpress.XtraEditors.Repository
Imports DevExpress.XtraEditors
Imports DevExpress.XtraBars
Imports DevExpress.XtraGrid.Columns
Imports DevExpress.XtraGrid.Views.BandedGrid
Imports DevExpress.Utils.VisualEffects
Imports System.Drawing
Imports DevExpress.XtraBars.Ribbon
Imports System.Windows.Forms
Imports DevExpress.XtraGrid.Views.Grid
Imports DevExpress.XtraGrid
Imports DevExpress.XtraCharts
Imports DevExpress.XtraGrid.Views.Base
Imports MySql.Data.MySqlClient
Imports System.ComponentModel
Imports DevExpress.XtraPrinting
Imports System.Management
Imports DevExpress.XtraRichEdit.API.Native
Imports System.Net.Mail
Imports Microsoft.Win32
Imports DevExpress.XtraRichEdit

Partial Public Class Syndromes_Send_Info
    Inherits DevExpress.XtraEditors.XtraForm

#Region "Load Events"
    Private Sub Syndromes_Send_Info_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Try

            ' Defaults run first, so the grid's editors already exist and are registered before
            ' the view setup steps run.
            Call Fr_Load_Defaults()

            Call Fr_Load_Row_Filters()

            Call Fr_Arxikopoihsh_View_Main()

            Call Fr_Grid_Arxikopoihsh_Analysis()

        Catch ex As Exception
            XtraMessageBox.Show("Μη Αναμενόμενο Σφάλμα (Syndromes_Load)." & vbCrLf & "Σφάλμα: " & ex.Message & " " & If(ex.InnerException IsNot Nothing, ex.InnerException.ToString(), ""), "Μήνυμα Σφάλματος", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub
    Private Sub Syndromes_Send_Info_Shown(sender As Object, e As EventArgs) Handles Me.Shown
        Try

            ' Pending window messages are processed first, so the form finishes drawing before the
            ' refresh code runs.
            Application.DoEvents()
            ' PerformClick raises the button's Click event, so the first load runs the same code
            ' as a manual refresh.
            BTN_Refresh.PerformClick()

        Catch ex As Exception
            XtraMessageBox.Show("Μη Αναμενόμενο Σφάλμα (Syndromes_Shown)." & vbCrLf & "Σφάλμα: " & ex.Message & " " & If(ex.InnerException IsNot Nothing, ex.InnerException.ToString(), ""), "Μήνυμα Σφάλματος", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub
#End Region

#Region "Functions"
    Private Sub Fr_Load_Defaults()
        Try

            Grid_Mail_Send_Button.ImageOptions.Image = My.Resources.mail_16x16
            Grid_Delete_Button.ImageOptions.Image = My.Resources.delete_16x16

            ' The buttons are cleared first, so the editor ends up with exactly two buttons:
            ' delete at index 0 and mail at index 1.
            Grid_Actions_ButtonEdit.Buttons.Clear()

            Grid_Actions_ButtonEdit.Buttons.Add(Grid_Delete_Button)
            Grid_Actions_ButtonEdit.Buttons.Add(Grid_Mail_Send_Button)

            ' AddHandler adds one more subscription on each call, so this must run only once, or
            ' each click would run the handler more than once.
            AddHandler Grid_Actions_ButtonEdit.ButtonClick, AddressOf Grid_Actions_ButtonEdit_ButtonClick
            RibbonControl1.ShowToolbarCustomizeItem = False

            ' An editor must be in the grid's RepositoryItems before a column can use it as its
            ' in-place editor.
            Grid_List.RepositoryItems.Add(Grid_Actions_ButtonEdit)

            TextEdit_Ananewsh.ContextImageOptions.Image = My.Resources.refresh_16x16
            TextEdit_Epektash.ContextImageOptions.Image = My.Resources.moveup_16x16
            TextEdit_Pistwsh.ContextImageOptions.Image = My.Resources.movedown_16x16

            Grid_List.RepositoryItems.Add(TextEdit_Ananewsh)
            Grid_List.RepositoryItems.Add(TextEdit_Epektash)
            Grid_List.RepositoryItems.Add(TextEdit_Pistwsh)

            ' These three images stand for the checked, unchecked and indeterminate states of the
            ' check editor.
            Col_Grid_Image_Checkbox.ImageOptions.ImageChecked = My.Resources.apply_16x16
            Col_Grid_Image_Checkbox.ImageOptions.ImageUnchecked = My.Resources.cancel_16x16
            Col_Grid_Image_Checkbox.ImageOptions.ImageGrayed = My.Resources.question_16x16

            Col_Grid_Image_Checkbox.CheckBoxOptions.Style = CType(3, DevExpress.XtraEditors.Controls.CheckBoxStyle)
            Grid_List.RepositoryItems.Add(Col_Grid_Image_Checkbox)

        Catch ex As Exception
            XtraMessageBox.Show("Μη Αναμενόμενο Σφάλμα (Fr_Load_Default)." & vbCrLf & "Σφάλμα: " & ex.Message & " " & If(ex.InnerException IsNot Nothing, ex.InnerException.ToString(), ""), "Μήνυμα Σφάλματος", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

#End Region

End Class
