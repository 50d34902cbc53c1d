' Sets up the customer order list form when it loads: default controls first, then any saved row
' filters, then the saved grid views. The defaults step reads the order statuses into a table in
' TMP_DataSet and binds them to a checked list box. It then calls Get_Checked_Katastaseis and
' fills an empty date range.
Imports DevExpress.Utils
Imports DevExpress.XtraEditors
Imports DevExpress.XtraEditors.Controls
Imports DevExpress.XtraEditors.Repository
Imports DevExpress.XtraGrid.Views.Base
Imports DevExpress.XtraGrid.Views.Card
Imports DevExpress.XtraGrid.Views.Grid
Imports DevExpress.XtraGrid.Views.Tile

Partial Public Class Paraggelies_Pelatwn_List
    Inherits DevExpress.XtraEditors.XtraForm

    ''' <summary>
    ''' The three setup steps run in a fixed order inside one Try block.
    ''' </summary>
    Private Sub Paraggelies_Pelatwn_List_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Try
            'Εμφάνιση Κατάστασης Φόρτωσης
            Application.DoEvents()

            'Φόρτωση Βασικών Στοιχείων Φόρμας 
            Fr_Load_Defaults()

            'Φορτώνει Τυχόν Αποθηκευμένα Φίλτρα
            Fr_Load_Row_Filters()

            'Αρχικοποίηση Αποθηκευμένων Απόψεων του Gridview
            Fr_Arxikopoihsh_View_Main()

        Catch ex As Exception
            ' An exception that escapes any step skips the remaining steps. It is shown together
            ' with the full text of the inner exception, if there is one.
            XtraMessageBox.Show(Me, "Μη Αναμενόμενο Σφάλμα (Pwlhseis_Akoustikwn_Group_Eidos_Load)." & vbNewLine & "Σφάλμα: " & ex.Message & " " & If(ex.InnerException IsNot Nothing, ex.InnerException.ToString(), ""), "Μήνυμα Σφάλματος", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub
    Private Sub Fr_Load_Defaults()
        Try
            '---------------------------------------------------------------- RIBBON -------------------------------------------------------------------
            '-------------------------------------------------------------- Visibilities ---------------------------------------------------------------
            Me.RibbonControl1.ShowToolbarCustomizeItem = False

            '----------------------------------------------------------------- Dicance -------------------------------------------------------------------
            'Katastaseis Paraggeliwn
            Dim Query_Katastaseis As String = "SELECT
				'T'				AS `Check_State`,                
				p01				AS `Κωδικός`,
                p02				AS `Περιγραφή`
            FROM [PEG_DB].a33
            ORDER BY p02"
            ' DataSet.Tables.Add throws on a duplicate table name, so any earlier copy is dropped
            ' first and repeated loads still work.
            If TMP_DataSet.Tables.Contains("Katastaseis_Paraggeliwn") Then TMP_DataSet.Tables.Remove("Katastaseis_Paraggeliwn")
            TMP_DataSet.Tables.Add(RETURN_TABLE(Query_Katastaseis, "Katastaseis_Paraggeliwn"))
            Me.CHK_LB_Katastaseis.DisplayMember = "Περιγραφή"
            Me.CHK_LB_Katastaseis.ValueMember = "Κωδικός"
            ' Every row carries the same literal 'T' in Check_State, so all statuses start in the
            ' same check state.
            Me.CHK_LB_Katastaseis.CheckMember = "Check_State"
            ' The data source is assigned only after the display, value and check members are set,
            ' so it binds with those columns.
            Me.CHK_LB_Katastaseis.DataSource = TMP_DataSet.Tables("Katastaseis_Paraggeliwn")
            'Invoke Teleutaiwn Eidwn Paraggeliwn Pelathn
            Get_Checked_Katastaseis()

            'Check for Dates
            If Me.Combo_Date_Apo.EditValue Is Nothing Then Me.Combo_Date_Apo.EditValue = New Date(Date.Now.Year, 1, 1)
            ' Only empty dates are filled, so the default range runs from 1 January of the current
            ' year to the current moment.
            If Me.Combo_Date_Ews.EditValue Is Nothing Then Me.Combo_Date_Ews.EditValue = Date.Now
        Catch ex As Exception
            ' Errors are caught here, so Load still goes on to the filters and views after a
            ' failed defaults step.
            XtraMessageBox.Show(Me, "Μη Αναμενόμενο Σφάλμα (Fr_Load_Default)." & vbNewLine & "Σφάλμα: " & ex.Message & " " & If(ex.InnerException IsNot Nothing, ex.InnerException.ToString(), ""), "Μήνυμα Σφάλματος", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub
End Class
