Imports DevExpress.Spreadsheet
Imports DevExpress.Utils.Diagnostics
Imports DevExpress.XtraEditors
Imports DevExpress.XtraEditors.Repository
Imports DevExpress.XtraExport.Helpers
Imports DevExpress.XtraReports.Design
Imports DevExpress.XtraRichEdit.Model
Imports MySql.Data.MySqlClient
Imports DM = SelteVel_ERP_Manager.DataModule1
Imports QNT = SelteVel_ERP_Manager.myQuant
Imports HLP = SelteVel_ERP_Manager.Helpers
Imports SPL = DevExpress.XtraSplashScreen

Partial Public Class Barcode_EOPYY_Import
    Inherits DevExpress.XtraEditors.XtraForm


    ''' <summary>
    ''' Steps run in this order so that the row filters, view layout and serial combos are ready
    ''' before the first data load. The refresh click runs last and loads the grid at once. An
    ''' exception escaping any step skips the remaining steps, including the refresh.
    ''' </summary>
    Private Sub Barcode_EOPYY_Import_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Try

            ' ##################################    ΓΕΝΙΚΑ ΤΟΥ ΔΙΑΒΑΣΜΑΤΟΣ

            Application.DoEvents()

            'Αρχικοποίηση των Defaults του Entity (Ribbon - RepItems - Styles Toolbar - Grid)
            Fr_Load_Defaults()

            'Aρχικοποίηση του COmbo με τα Φίλτρα Γραμμής
            Fr_Load_Row_Filters()

            'Αρχικοποίηση της View     (Αν έχει ρυθμιστεί καποιο Layout της view και είναι ενεργό Να ενημερωθεί και το αντίστοιχο Combo
            Fr_Arxikopoihsh_View_Main()

            'Φόρτωμα ComboBox (Έτος - Serial Σειριών)
            Fr_Load_Combo_Database_Values()


            'Αφού Ολοκληρώθηκε Η ΦΟΡΤΩΣΗ ΚΑΙ Η ΑΡΧΙΚΟΠΟΙΗΣΗ ΤΉΣ View ΚΑΙ ΤΩΝ ΑΔΕΙΑΝ ΛΕΙΤΟΥΡΓΙΚΟΤΗΤΩΝ 
            'Εκκινείται κατευθείαν 
            BTN_Refresh_Grid.PerformClick()

        Catch ex As Exception
            ' Only the message of the outer exception is shown, but the inner exception is
            ' shown in full through ToString.
            DevExpress.XtraEditors.XtraMessageBox.Show(Me, "Μη Αναμενόμενο Σφάλμα (Barcode_EOPYY_Import_Load)." & vbCrLf & "Σφάλμα: " & ex.Message & " " & If(ex.InnerException IsNot Nothing, ex.InnerException.ToString, ""), "Μήνυμα Σφάλματος", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Exit Sub
        End Try

    End Sub

    ''' <summary>
    ''' This method catches its own errors, so a failure here shows a message and Load still
    ''' goes on to the next steps. A failing assignment skips only the assignments after it.
    ''' </summary>
    Private Sub Fr_Load_Defaults()
        Try

            ' ################   Τα Στυλ του Ribbon ######################### Στα Χρώματα και το πλαίσιο της Grid

            RibbonControl1.ShowToolbarCustomizeItem = False   'Απόκρυψη Του ΟΙΚΟΝΙΔΙΟΥ ΜΕ ΤΟ ΚΛΕΙΔΙ


            ' ##### Τα Εικονίδια των Grid_Image_CheckEdit στην view του Main Data όπου είναι CheckBox
            '  Την true την έχει verified ή Εκτύπωση

            Grid_Image_Checkbox.ImageOptions.ImageChecked = My.Resources.apply_16x16  ' Η Checked   είναι true  τικ
            Grid_Image_Checkbox.ImageOptions.ImageUnchecked = My.Resources.cancel_16x16 ' Unchecked είναι false
            Grid_Image_Checkbox.ImageOptions.ImageGrayed = My.Resources.question_16x16 ' Σε περίπτωση που δεν έχει ορισθεί τιμή
            ' The numeric value is cast straight to CheckBoxStyle, so it must stay a defined
            ' member of that enum.
            Grid_Image_Checkbox.CheckBoxOptions.Style = CType(3, DevExpress.XtraEditors.Controls.CheckBoxStyle)


            ' ############### ΕΙΚΟΝΙΔΙΑ ΑΠΟ ΤΗΝ CONTEXT MENA ΤΩΝ REPO ITEM MEMO EXT ####################################
            TextEdit_No_Error.ContextImageOptions.Image = My.Resources.iconsetsymbols3_16x16                         ' Εικονίδιο Δεν Υπάρχει Λάθος Στη Γραμμή
            TextEdit_Error_Found.ContextImageOptions.Image = My.Resources.iconsetredtoblack4_16x16                   ' Εικονίδιο Υπάρχει Λάθος Στη Γραμμή


        Catch ex As Exception
            DevExpress.XtraEditors.XtraMessageBox.Show(Me, "Μη Αναμενόμενο Σφάλμα (Fr_Load_Defaults)." & vbCrLf & "Σφάλμα: " & ex.Message & " " & If(ex.InnerException IsNot Nothing, ex.InnerException.ToString, ""), "Μήνυμα Σφάλματος", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Exit Sub
        End Try

    End Sub


End Class
