' Prepares the form when it opens and starts the first data load once the form is on screen. The
' Load handler runs a fixed series of setup routines: defaults first, then row filters, the main
' view and the three grids. Shown then triggers a refresh through the refresh button, so data
' loads only after setup has finished. Each routine in this file catches its own exceptions and
' reports them in a message box instead of rethrowing.
Imports System.ComponentModel
Imports System.Xml.Schema
Imports DevExpress.Utils
Imports DevExpress.XtraBars
Imports DevExpress.XtraEditors
Imports DevExpress.XtraEditors.Controls
Imports DevExpress.XtraEditors.Repository
Imports DevExpress.XtraGrid.Views.Base
Imports DevExpress.XtraGrid.Views.Grid
Imports Microsoft.Win32

Partial Public Class Yphresies
    Inherits DevExpress.XtraEditors.XtraForm

    'EVENT HANDLERS - LIKE A PARTIAL OF FORM CLASS'
#Region "LOAD"

    ''' <summary>
    ''' Fr_Load_Defaults catches its own errors, so a failure there is reported and the later setup
    ''' calls still run. An exception that escapes one of the later routines skips every call after
    ''' it.
    ''' </summary>
    Private Sub Yphresies_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Try
            Call Fr_Load_Defaults()
            Call Fr_Load_Row_Filters()
            Call Fr_Arxikopoihsh_View_Main()
            Call Fr_Grid_Arxikopoihsh_Yphresies_Me_Katakermatismo()
            Call Fr_Grid_Arxikopoihsh_Agores()
            Call Fr_Grid_Arxikopoihsh_Yphresies_Ana_Etos()

        Catch ex As Exception
            'Show Error Message'
            DevExpress.XtraEditors.XtraMessageBox.Show("Μη Αναμενόμενο Σφάλμα (Yphresies_Load)." & vbNewLine & "Σφάλμα: " & ex.Message & " " & If(ex.InnerException IsNot Nothing, ex.InnerException.ToString, ""), "Μήνυμα Σφάλματος", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

    Private Sub Yphresies_Shown(sender As Object, e As EventArgs) Handles Me.Shown
        Try
            ' Processes pending window messages so the form finishes painting before the refresh
            ' starts.
            Application.DoEvents()

            'Call Data Refresh'
            Me.BTN_Refresh.PerformClick()

        Catch ex As Exception
            'Show Error Message'
            DevExpress.XtraEditors.XtraMessageBox.Show("Μη Αναμενόμενο Σφάλμα (Yphresies_Shown)." & vbNewLine & "Σφάλμα: " & ex.Message & " " & If(ex.InnerException IsNot Nothing, ex.InnerException.ToString, ""), "Μήνυμα Σφάλματος", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

    'LOAD METHODS'
    Private Sub Fr_Load_Defaults()
        Try

            'Setup Ribbon'
            Me.RibbonControl1.ShowToolbarCustomizeItem = False 'Disable Quick Access Toolbar Customization

            'Setup Category Channge Checkbox'
            Me.Col_Grid_Image_Checkbox.ImageOptions.ImageChecked = My.Resources.apply_16x16 'Green Tick Image
            Me.Col_Grid_Image_Checkbox.ImageOptions.ImageUnchecked = My.Resources.cancel_16x16 'Red X Image
            Me.Col_Grid_Image_Checkbox.ImageOptions.ImageGrayed = My.Resources.question_16x16 'Question Mark Image
            ' The custom style makes the check box draw the three images set above instead of its
            ' default glyphs.
            Me.Col_Grid_Image_Checkbox.CheckBoxOptions.Style = CheckBoxStyle.Custom
            ' Adds the item to the grid's repository so grid columns can use it as their editor.
            Me.Grid_List.RepositoryItems.Add(Me.Col_Grid_Image_Checkbox)
        Catch ex As Exception
            DevExpress.XtraEditors.XtraMessageBox.Show("Μη Αναμενόμενο Σφάλμα (Fr_Load_Default)." & vbNewLine & "Σφάλμα: " & ex.Message & " " & If(ex.InnerException IsNot Nothing, ex.InnerException.ToString, ""), "Μήνυμα Σφάλματος", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

#End Region

End Class
