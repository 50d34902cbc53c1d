' Prepares the form when it loads by filling lookup tables from the database into the shared
' TMP_DataSet and binding the filter editors to them. The load handler runs the default setup
' first, then the row filters, then the main view setup. Each list rebuilds its DataTable under a
' fixed name, so running the setup again replaces the earlier data instead of adding a copy.
Imports System.Data.SqlClient
Imports System.Data.Common
Imports DevExpress.XtraRichEdit
Imports DevExpress.Spreadsheet
Imports DevExpress.XtraSpreadsheet.Menu
Imports DevExpress.Utils.Menu
Imports DevExpress.XtraGrid
Imports DevExpress.XtraGrid.Columns
Imports DevExpress.XtraGrid.Views.Base
Imports DevExpress.XtraGrid.Views.Grid
Imports DevExpress.XtraEditors

Partial Public Class Telos_Etoimothtas
    Inherits DevExpress.XtraEditors.XtraForm

    ' Central photoRepositoryItems for Grid Γραμμής

    Public Overridable Property ShowConditionalFormattingItem As Boolean

    Private Sub Telos_Etoimothtas_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Try
            ' Pending window messages are processed first, so the form can paint before the
            ' database queries block the UI thread.
            Application.DoEvents()

            Fr_Load_Defaults()

            Fr_Load_Row_Filters()
            Fr_Arxikopoihsh_View_Main()

        Catch ex As Exception
            ' Any exception is shown to the user and then swallowed, so the form still opens. The
            ' calls after the failing one are skipped.
            XtraMessageBox.Show(Me, "Μη Αναμενόμενο Σφάλμα (Telos_Etoimothtas_Load)." & vbNewLine &
                                "Σφάλμα: " & ex.Message & " " & ex.InnerException?.ToString,
                                "Μήνυμα Σφάλματος", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

    Private Sub Fr_Load_Defaults()
        Try
            RibbonControl1.ShowToolbarCustomizeItem = False

            '################ Grid photoRepositoryItems Checkbox (Used Many) ##############
            Grid_Image_Checkbox.ImageOptions.ImageChecked = My.Resources.apply_16x16
            Grid_Image_Checkbox.ImageOptions.ImageUnchecked = My.Resources.cancel_16x16
            Grid_Image_Checkbox.ImageOptions.ImageGrayed = My.Resources.question_16x16
            Grid_Image_Checkbox.CheckBoxOptions.Style = CType(3, DevExpress.XtraEditors.Controls.CheckBoxStyle)
            ' The checkbox item is registered with the grid's repository so grid columns can use
            ' it as their editor and show the three images for checked, unchecked and grayed
            ' states.
            Grid_List.RepositoryItems.Add(Grid_Image_Checkbox)

            '**** Λίστα Παραστατικών - Load Defaults
            Dim LF_SQL_Statement As String = "SELECT
                    nr01                                AS `ΜΚ`,
                    p01                                 AS `Κωδικός`,
                    CONCAT(p01, ' ', p00, ' - ', p02) AS `Περιγραφή`
                FROM [PEG_DB].a10
                ORDER BY p01"
            ' DataTableCollection.Add throws when a table with the same name already exists, so
            ' any earlier copy is removed first.
            If TMP_DataSet.Tables.Contains("Lista_Parastatikwn") Then TMP_DataSet.Tables.Remove("Lista_Parastatikwn")
            TMP_DataSet.Tables.Add(RETURN_TABLE(LF_SQL_Statement, "Lista_Parastatikwn"))
            REP_Chk_Edit_Lista_Parastatikwn.SelectAllItemCaption = "(Επιλογή Όλων)"
            REP_Chk_Edit_Lista_Parastatikwn.DisplayMember = "Περιγραφή"
            REP_Chk_Edit_Lista_Parastatikwn.ValueMember = "Κωδικός"
            REP_Chk_Edit_Lista_Parastatikwn.DataSource = TMP_DataSet.Tables("Lista_Parastatikwn")
            ' GROUP_CONCAT returns every code in one comma-separated string, so every entry in the
            ' list starts out selected.
            Chk_Edit_Lista_Parastatikwn.EditValue = RETURN_SINGLE_VALUE("SELECT GROUP_CONCAT(p01) FROM [PEG_DB].a10")

            '**** Omades Peleati - Load Defaults
            LF_SQL_Statement = "SELECT
                nr01    AS `Κωδικός`,
                p00     AS `Περιγραφή`
            FROM [PEG_DB].i21
            ORDER BY nr01"
            ' The groups list is bound without a preset selection. The selection is set separately
            ' just below.
            If TMP_DataSet.Tables.Contains("Omades") Then TMP_DataSet.Tables.Remove("Omades")
            TMP_DataSet.Tables.Add(RETURN_TABLE(LF_SQL_Statement, "Omades"))
            REP_CHK_Edit_Omades.SelectAllItemCaption = "(Επιλογή Όλων)"
            REP_CHK_Edit_Omades.DisplayMember = "Περιγραφή"
            REP_CHK_Edit_Omades.ValueMember = "Κωδικός"
            REP_CHK_Edit_Omades.DataSource = TMP_DataSet.Tables("Omades")

            '**** Ορισμός Επελεγμένων Ομάδων "Πελ" & "Υπο" - Load Default

            CHK_Edit_Omades.EditValue = "2" ' "Πελ"

            ' Both group editors start with the single value "2" selected.
            CHK_Edit_Ypoomades.EditValue = "2" ' "Υπο"

            '**** Λίστα Πελατών - Load Defaults
            LF_SQL_Statement = "SELECT
				IF(nr01 = '120', 'T', 'F')  AS `Check_State`,                
				nr01					    AS `Κωδικός`,
                CONCAT(nr01, ' - ', p19)    AS `Περιγραφή`
            FROM [PEG_DB].a01
            ORDER BY p19"
            ' The query's Check_State column is 'T' only for the row whose nr01 is '120'. Through
            ' CheckMember, that row is the only one checked when the list is bound.
            If TMP_DataSet.Tables.Contains("Pelates") Then TMP_DataSet.Tables.Remove("Pelates")
            TMP_DataSet.Tables.Add(RETURN_TABLE(LF_SQL_Statement, "Pelates"))
            CHK_LB_Pelates.DisplayMember = "Περιγραφή"
            CHK_LB_Pelates.ValueMember = "Κωδικός"
            CHK_LB_Pelates.CheckMember = "Check_State"
            CHK_LB_Pelates.DataSource = TMP_DataSet.Tables("Pelates")

            ' This runs only after the list is bound, so it sees the check states supplied by
            ' Check_State.
            Get_Checked_Pelates()

            '**** Ορισμός Nμερομηνιών - Load Defaults
            DT_Hm_Apo.EditValue = New Date(Date.Now.Year, 1, 1)
            ' The default range runs from 1 January of the current year up to now. For example,
            ' loading on 15 March gives 1 January to 15 March.
            DT_Hm_Ews.EditValue = Date.Now

        Catch ex As Exception
            ' A failure here stops the remaining defaults, but the load handler still goes on to
            ' the filter and view setup.
            XtraMessageBox.Show(Me, "Μη Αναμενόμενο Σφάλμα (Fr_Load_Default_Values)." & vbNewLine &
                                "Σφάλμα: " & ex.Message & " " & ex.InnerException?.ToString,
                                "Μήνυμα Σφάλματος", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

End Class
