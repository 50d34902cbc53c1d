' Fills the lookup editors of this defaults form with reference lists read from the database. For
' each list, the method builds a SELECT, passes it to RETURN_TABLE with a table name, and stores
' the result in the form's shared TMP_DataSet under that name. It then binds one or more
' LookUpEdit controls to that table, showing the description alias and returning the "Κωδ." alias
' as the value. Editors whose names differ only by the Lian_, Tim_ or Esw_ prefix share the same
' DataTable instance. Widths and popup sizes are multiplied by MainForm.X_Ratio and
' MainForm.Y_Ratio, and a single Try guards the whole sequence.
Imports DevExpress.Utils
Imports DevExpress.Utils.Drawing
Imports DevExpress.XtraDataLayout
Imports DevExpress.XtraEditors
Imports DevExpress.XtraEditors.Controls
Imports DevExpress.XtraEditors.Repository
Imports DevExpress.XtraPrinting.Native
Imports DevExpress.XtraReports.UI

Partial Public Class Paraggelies_Proepiloges
    Inherits XtraForm

    ''' <summary>
    ''' Loads each list in turn and binds it to its editors. Because every table is removed before
    ''' it is re-added, the method can run again on the same form and replace the lists in place. A
    ''' failure in any block skips all later blocks: editors handled earlier stay bound to fresh
    ''' data, while later ones keep whatever data source they had before.
    ''' </summary>
    Private Sub Fr_Load_Defaults()

        Try

            Dim Sql As String


            ' "Στοιχεία" is p19 followed by p190 in parentheses only when p190 is non-empty, so
            ' p19 "X" with p190 "Y" gives "X (Y)" and with p190 "" gives "X". Under MySQL CONCAT
            ' rules, a NULL p190 makes the whole display value NULL. Rows are ordered by p190, not
            ' by the code column.
            Sql = "SELECT
                    nr01                                                    AS `Κωδ.`,
                    IF(p20='', '', p20)                                     AS `ΑΦΜ`,
	    			CONCAT(p19, IF(p190='', '', CONCAT(' (', p190, ')')))   AS `Στοιχεία`
                FROM [PEG_DB].a01
                ORDER BY p190"

            ' DataTableCollection.Add throws when a table with the same name is already in the
            ' DataSet, so the old table is dropped first; without this, a second call would fail
            ' here and fall into the Catch.
            If TMP_DataSet.Tables.Contains("Pelates") Then TMP_DataSet.Tables.Remove("Pelates")
            TMP_DataSet.Tables.Add(RETURN_TABLE(Sql, "Pelates"))

            ' DisplayMember and ValueMember are matched against the SQL aliases by exact text,
            ' including the trailing period in "Κωδ.", so renaming an alias in the query means
            ' changing these strings as well.
            LUE_Tim_Pelaths.Properties.DisplayMember = "Στοιχεία"
            LUE_Tim_Pelaths.Properties.ValueMember = "Κωδ."
            LUE_Tim_Pelaths.Properties.DataSource = TMP_DataSet.Tables("Pelates")
            ' PopulateColumns creates one popup column per DataTable column; the Columns("...")
            ' lookups below depend on those columns existing, so they must follow this call.
            LUE_Tim_Pelaths.Properties.PopulateColumns()
            ' When X_Ratio is fractional, the product is converted to the integer Width. For
            ' example, 70 × 1.25 = 87.5 becomes 88, because Visual Basic rounds halves to the even
            ' neighbour.
            LUE_Tim_Pelaths.Properties.Columns("Κωδ.").Width = 70 * MainForm.X_Ratio
            LUE_Tim_Pelaths.Properties.Columns("ΑΦΜ").Width = 110 * MainForm.X_Ratio

            '---------------------------------------------------------------------------------------------------

            Sql = "SELECT
                    p01                     AS `Κωδ.`,
                    IF(p00='', '', p00)     AS `Λεκτικό`,
	    			p02                     AS `Περιγραφή`,
                    p02_1                   AS `Σχόλια`
                FROM [PEG_DB].a10
                WHERE ptax >= 0                
                ORDER BY ptax"

            ' This list keeps only rows with ptax >= 0 and is ordered by ptax; the same table
            ' feeds both the Lian_ and Tim_ document editors set up below.
            If TMP_DataSet.Tables.Contains("Parastatika") Then TMP_DataSet.Tables.Remove("Parastatika")
            TMP_DataSet.Tables.Add(RETURN_TABLE(Sql, "Parastatika"))

            LUE_Lian_Parastatiko.Properties.DisplayMember = "Περιγραφή"
            LUE_Lian_Parastatiko.Properties.ValueMember = "Κωδ."
            LUE_Lian_Parastatiko.Properties.DataSource = TMP_DataSet.Tables("Parastatika")
            LUE_Lian_Parastatiko.Properties.PopulateColumns()
            ' The popup's minimum size scales with the screen ratios; for example, with X_Ratio
            ' 1.5 and Y_Ratio 1 it is 900 × 200.
            LUE_Lian_Parastatiko.Properties.PopupFormMinSize = New Size(600 * MainForm.X_Ratio, 200 * MainForm.Y_Ratio)
            LUE_Lian_Parastatiko.Properties.Columns("Κωδ.").Width = 70 * MainForm.X_Ratio
            LUE_Lian_Parastatiko.Properties.Columns("Λεκτικό").Width = 80 * MainForm.X_Ratio
            LUE_Lian_Parastatiko.Properties.Columns("Περιγραφή").Width = 300 * MainForm.X_Ratio
            LUE_Lian_Parastatiko.Properties.Columns("Σχόλια").Width = 270 * MainForm.X_Ratio

            ' Binds to the very same DataTable as LUE_Lian_Parastatiko and repeats its layout, so
            ' any layout change to one editor has to be repeated here to keep them alike.
            LUE_Tim_Parastatiko.Properties.DisplayMember = "Περιγραφή"
            LUE_Tim_Parastatiko.Properties.ValueMember = "Κωδ."
            LUE_Tim_Parastatiko.Properties.DataSource = TMP_DataSet.Tables("Parastatika")
            LUE_Tim_Parastatiko.Properties.PopulateColumns()
            LUE_Tim_Parastatiko.Properties.PopupFormMinSize = New Size(600 * MainForm.X_Ratio, 200 * MainForm.Y_Ratio)
            LUE_Tim_Parastatiko.Properties.Columns("Κωδ.").Width = 70 * MainForm.X_Ratio
            LUE_Tim_Parastatiko.Properties.Columns("Λεκτικό").Width = 80 * MainForm.X_Ratio
            LUE_Tim_Parastatiko.Properties.Columns("Περιγραφή").Width = 300 * MainForm.X_Ratio
            LUE_Tim_Parastatiko.Properties.Columns("Σχόλια").Width = 270 * MainForm.X_Ratio

            '---------------------------------------------------------------------------------------------------

            Sql = "SELECT
                    p01                         AS `Κωδ.`,
	    			p02                         AS `Περιγραφή`,
                    IF(p04 = '1', 'Ναι', 'Όχι') AS `Υποχρεωτική Επιλογή Διάταξης`
                FROM [PEG_DB].a26
                ORDER BY p01"

            ' The third column reads 'Ναι' only when p04 is exactly '1'. Any other value,
            ' including NULL (whose comparison is not true in MySQL), reads 'Όχι'.
            If TMP_DataSet.Tables.Contains("Kathestwta_FPA") Then TMP_DataSet.Tables.Remove("Kathestwta_FPA")
            TMP_DataSet.Tables.Add(RETURN_TABLE(Sql, "Kathestwta_FPA"))

            LUE_Tim_Kathestws_FPA.Properties.DisplayMember = "Περιγραφή"
            LUE_Tim_Kathestws_FPA.Properties.ValueMember = "Κωδ."
            LUE_Tim_Kathestws_FPA.Properties.DataSource = TMP_DataSet.Tables("Kathestwta_FPA")
            LUE_Tim_Kathestws_FPA.Properties.PopulateColumns()
            LUE_Tim_Kathestws_FPA.Properties.Columns("Κωδ.").Width = 70 * MainForm.X_Ratio

            '---------------------------------------------------------------------------------------------------

            Sql = "SELECT
                    nr01                AS `Κωδ.`,
	    			p01                 AS `Περιγραφή`
                FROM [PEG_DB].a14
                ORDER BY nr01"

            ' Only the code width is set here; the description column keeps the width
            ' PopulateColumns gave it.
            If TMP_DataSet.Tables.Contains("Tropoi_Eisprakshs") Then TMP_DataSet.Tables.Remove("Tropoi_Eisprakshs")
            TMP_DataSet.Tables.Add(RETURN_TABLE(Sql, "Tropoi_Eisprakshs"))

            LUE_Tim_Tropos_Eisprakshs.Properties.DisplayMember = "Περιγραφή"
            LUE_Tim_Tropos_Eisprakshs.Properties.ValueMember = "Κωδ."
            LUE_Tim_Tropos_Eisprakshs.Properties.DataSource = TMP_DataSet.Tables("Tropoi_Eisprakshs")
            LUE_Tim_Tropos_Eisprakshs.Properties.PopulateColumns()
            LUE_Tim_Tropos_Eisprakshs.Properties.Columns("Κωδ.").Width = 70 * MainForm.X_Ratio

            '---------------------------------------------------------------------------------------------------

            Sql = "SELECT
                    nr01                AS `Κωδ.`,
	    			p02                 AS `Περιγραφή`,
                    p101                AS `Χρώμα`
                FROM [PEG_DB].a33
                ORDER BY nr01"

            ' The colour column p101 is loaded into the table but hidden in both editors below, so
            ' its values stay available in TMP_DataSet without being shown in the popup.
            If TMP_DataSet.Tables.Contains("Katastaseis") Then TMP_DataSet.Tables.Remove("Katastaseis")
            TMP_DataSet.Tables.Add(RETURN_TABLE(Sql, "Katastaseis"))

            LUE_Lian_Katastash.Properties.DisplayMember = "Περιγραφή"
            LUE_Lian_Katastash.Properties.ValueMember = "Κωδ."
            LUE_Lian_Katastash.Properties.DataSource = TMP_DataSet.Tables("Katastaseis")
            LUE_Lian_Katastash.Properties.PopulateColumns()
            LUE_Lian_Katastash.Properties.Columns("Κωδ.").Width = 70 * MainForm.X_Ratio
            ' Hides the colour column, which PopulateColumns created along with the others.
            LUE_Lian_Katastash.Properties.Columns("Χρώμα").Visible = False

            LUE_Tim_Katastash.Properties.DisplayMember = "Περιγραφή"
            LUE_Tim_Katastash.Properties.ValueMember = "Κωδ."
            LUE_Tim_Katastash.Properties.DataSource = TMP_DataSet.Tables("Katastaseis")
            LUE_Tim_Katastash.Properties.PopulateColumns()
            LUE_Tim_Katastash.Properties.Columns("Κωδ.").Width = 70 * MainForm.X_Ratio
            LUE_Tim_Katastash.Properties.Columns("Χρώμα").Visible = False

            '---------------------------------------------------------------------------------------------------

            Sql = "SELECT
                    nr01                AS `Κωδ.`,
	    			p01                 AS `Περιγραφή`
                FROM [PEG_DB].erpa13
                WHERE p101 = 1
                ORDER BY nr01"

            ' Reads erpa13 rows with p101 = 1. The Apo and Pros lists below read the same table
            ' filtered on p103 instead, so a row can appear in either group or in both. This one
            ' table serves three editors.
            If TMP_DataSet.Tables.Contains("Skopoi_Diakinhshs") Then TMP_DataSet.Tables.Remove("Skopoi_Diakinhshs")
            TMP_DataSet.Tables.Add(RETURN_TABLE(Sql, "Skopoi_Diakinhshs"))

            LUE_Lian_Skopos_Diakinhshs.Properties.DisplayMember = "Περιγραφή"
            LUE_Lian_Skopos_Diakinhshs.Properties.ValueMember = "Κωδ."
            LUE_Lian_Skopos_Diakinhshs.Properties.DataSource = TMP_DataSet.Tables("Skopoi_Diakinhshs")
            LUE_Lian_Skopos_Diakinhshs.Properties.PopulateColumns()
            LUE_Lian_Skopos_Diakinhshs.Properties.Columns("Κωδ.").Width = 70 * MainForm.X_Ratio

            LUE_Tim_Skopos_Diakinhshs.Properties.DisplayMember = "Περιγραφή"
            LUE_Tim_Skopos_Diakinhshs.Properties.ValueMember = "Κωδ."
            LUE_Tim_Skopos_Diakinhshs.Properties.DataSource = TMP_DataSet.Tables("Skopoi_Diakinhshs")
            LUE_Tim_Skopos_Diakinhshs.Properties.PopulateColumns()
            LUE_Tim_Skopos_Diakinhshs.Properties.Columns("Κωδ.").Width = 70 * MainForm.X_Ratio

            LUE_Esw_Skopos_Diakinhshs.Properties.DisplayMember = "Περιγραφή"
            LUE_Esw_Skopos_Diakinhshs.Properties.ValueMember = "Κωδ."
            LUE_Esw_Skopos_Diakinhshs.Properties.DataSource = TMP_DataSet.Tables("Skopoi_Diakinhshs")
            LUE_Esw_Skopos_Diakinhshs.Properties.PopulateColumns()
            LUE_Esw_Skopos_Diakinhshs.Properties.Columns("Κωδ.").Width = 70 * MainForm.X_Ratio

            '---------------------------------------------------------------------------------------------------

            Sql = "SELECT
                    nr01                AS `Κωδ.`,
	    			p01                 AS `Περιγραφή`
                FROM [PEG_DB].erpa13
                WHERE p103 = 1
                ORDER BY nr01"

            ' Rows of erpa13 with p103 = 1 feed the two Apo editors.
            If TMP_DataSet.Tables.Contains("Apo") Then TMP_DataSet.Tables.Remove("Apo")
            TMP_DataSet.Tables.Add(RETURN_TABLE(Sql, "Apo"))

            LUE_Lian_Apo.Properties.DisplayMember = "Περιγραφή"
            LUE_Lian_Apo.Properties.ValueMember = "Κωδ."
            LUE_Lian_Apo.Properties.DataSource = TMP_DataSet.Tables("Apo")
            LUE_Lian_Apo.Properties.PopulateColumns()
            LUE_Lian_Apo.Properties.Columns("Κωδ.").Width = 70 * MainForm.X_Ratio

            LUE_Tim_Apo.Properties.DisplayMember = "Περιγραφή"
            LUE_Tim_Apo.Properties.ValueMember = "Κωδ."
            LUE_Tim_Apo.Properties.DataSource = TMP_DataSet.Tables("Apo")
            LUE_Tim_Apo.Properties.PopulateColumns()
            LUE_Tim_Apo.Properties.Columns("Κωδ.").Width = 70 * MainForm.X_Ratio

            '---------------------------------------------------------------------------------------------------

            Sql = "SELECT
                    nr01                AS `Κωδ.`,
	    			p01                 AS `Περιγραφή`
                FROM [PEG_DB].erpa13
                WHERE p103 = 1
                ORDER BY nr01"

            ' The query is identical to the Apo one, but the result is stored as a separate
            ' DataTable named "Pros". The Pros editors therefore hold their own copy of the rows,
            ' independent of the Apo editors.
            If TMP_DataSet.Tables.Contains("Pros") Then TMP_DataSet.Tables.Remove("Pros")
            TMP_DataSet.Tables.Add(RETURN_TABLE(Sql, "Pros"))

            LUE_Lian_Pros.Properties.DisplayMember = "Περιγραφή"
            LUE_Lian_Pros.Properties.ValueMember = "Κωδ."
            LUE_Lian_Pros.Properties.DataSource = TMP_DataSet.Tables("Pros")
            LUE_Lian_Pros.Properties.PopulateColumns()
            LUE_Lian_Pros.Properties.Columns("Κωδ.").Width = 70 * MainForm.X_Ratio

            LUE_Tim_Pros.Properties.DisplayMember = "Περιγραφή"
            LUE_Tim_Pros.Properties.ValueMember = "Κωδ."
            LUE_Tim_Pros.Properties.DataSource = TMP_DataSet.Tables("Pros")
            LUE_Tim_Pros.Properties.PopulateColumns()
            LUE_Tim_Pros.Properties.Columns("Κωδ.").Width = 70 * MainForm.X_Ratio

            '---------------------------------------------------------------------------------------------------

            Sql = "SELECT
                    nr01                                                                    AS `Κωδ.`,
	    			CONCAT(p01, IF(p02 <> '' AND p02 <> p01, CONCAT(' (', p02, ')'), ''))   AS `Περιγραφή`
                FROM [PEG_DB].a20
                ORDER BY nr01"

            ' The description is p01, with p02 appended in parentheses only when p02 is non-empty
            ' and differs from p01. For example, p01 "A" with p02 "A" or "" gives "A", while p02
            ' "B" gives "A (B)".
            If TMP_DataSet.Tables.Contains("Oxhmata") Then TMP_DataSet.Tables.Remove("Oxhmata")
            TMP_DataSet.Tables.Add(RETURN_TABLE(Sql, "Oxhmata"))

            LUE_Lian_Oxhma.Properties.DisplayMember = "Περιγραφή"
            LUE_Lian_Oxhma.Properties.ValueMember = "Κωδ."
            LUE_Lian_Oxhma.Properties.DataSource = TMP_DataSet.Tables("Oxhmata")
            LUE_Lian_Oxhma.Properties.PopulateColumns()
            LUE_Lian_Oxhma.Properties.Columns("Κωδ.").Width = 70 * MainForm.X_Ratio

            LUE_Tim_Oxhma.Properties.DisplayMember = "Περιγραφή"
            LUE_Tim_Oxhma.Properties.ValueMember = "Κωδ."
            LUE_Tim_Oxhma.Properties.DataSource = TMP_DataSet.Tables("Oxhmata")
            LUE_Tim_Oxhma.Properties.PopulateColumns()
            LUE_Tim_Oxhma.Properties.Columns("Κωδ.").Width = 70 * MainForm.X_Ratio

            LUE_Esw_Oxhma.Properties.DisplayMember = "Περιγραφή"
            LUE_Esw_Oxhma.Properties.ValueMember = "Κωδ."
            LUE_Esw_Oxhma.Properties.DataSource = TMP_DataSet.Tables("Oxhmata")
            LUE_Esw_Oxhma.Properties.PopulateColumns()
            LUE_Esw_Oxhma.Properties.Columns("Κωδ.").Width = 70 * MainForm.X_Ratio

            '---------------------------------------------------------------------------------------------------

            Sql = "SELECT
                    p01                                                                                                             AS `Κωδ.`,
	    			CONCAT(p02, IF(tit_line1 = '', '', CONCAT(' / ', tit_line1)), IF(tit_line2 = '', '', CONCAT(' / ', tit_line2))) AS `Περιγραφή`
                FROM [PEG_DB].t07
                ORDER BY p01"

            ' The description is p02, followed by " / tit_line1" and " / tit_line2", each added
            ' only when that line is non-empty. For example, p02 "M", tit_line1 "" and tit_line2
            ' "Z" give "M / Z".
            If TMP_DataSet.Tables.Contains("Katasthmata") Then TMP_DataSet.Tables.Remove("Katasthmata")
            TMP_DataSet.Tables.Add(RETURN_TABLE(Sql, "Katasthmata"))

            LUE_Lian_Katasthma.Properties.DisplayMember = "Περιγραφή"
            LUE_Lian_Katasthma.Properties.ValueMember = "Κωδ."
            LUE_Lian_Katasthma.Properties.DataSource = TMP_DataSet.Tables("Katasthmata")
            LUE_Lian_Katasthma.Properties.PopulateColumns()
            LUE_Lian_Katasthma.Properties.PopupFormMinSize = New Size(520 * MainForm.X_Ratio, 200 * MainForm.Y_Ratio)
            ' The code column here is 40 wide instead of the 70 used elsewhere, leaving more of
            ' the 520-wide popup for the combined description.
            LUE_Lian_Katasthma.Properties.Columns("Κωδ.").Width = 40 * MainForm.X_Ratio

            LUE_Tim_Katasthma.Properties.DisplayMember = "Περιγραφή"
            LUE_Tim_Katasthma.Properties.ValueMember = "Κωδ."
            LUE_Tim_Katasthma.Properties.DataSource = TMP_DataSet.Tables("Katasthmata")
            LUE_Tim_Katasthma.Properties.PopulateColumns()
            LUE_Tim_Katasthma.Properties.PopupFormMinSize = New Size(520 * MainForm.X_Ratio, 200 * MainForm.Y_Ratio)
            LUE_Tim_Katasthma.Properties.Columns("Κωδ.").Width = 40 * MainForm.X_Ratio

            LUE_Esw_Katasthma.Properties.DisplayMember = "Περιγραφή"
            LUE_Esw_Katasthma.Properties.ValueMember = "Κωδ."
            LUE_Esw_Katasthma.Properties.DataSource = TMP_DataSet.Tables("Katasthmata")
            LUE_Esw_Katasthma.Properties.PopulateColumns()
            LUE_Esw_Katasthma.Properties.PopupFormMinSize = New Size(520 * MainForm.X_Ratio, 200 * MainForm.Y_Ratio)
            LUE_Esw_Katasthma.Properties.Columns("Κωδ.").Width = 40 * MainForm.X_Ratio

            '---------------------------------------------------------------------------------------------------

            Sql = "SELECT
                    p01                     AS `Κωδ.`,
                    IF(p00='', '', p00)     AS `Λεκτικό`,
	    			p02                     AS `Περιγραφή`,
                    p02_1                   AS `Σχόλια`
                FROM [PEG_DB].a30
                ORDER BY p01"

            ' Reads a30 with no filter, ordered by p01. It uses the same four aliases and layout
            ' as the Parastatika list, so the same column-width lines apply.
            If TMP_DataSet.Tables.Contains("Esw_Parastatika") Then TMP_DataSet.Tables.Remove("Esw_Parastatika")
            TMP_DataSet.Tables.Add(RETURN_TABLE(Sql, "Esw_Parastatika"))

            LUE_Esw_Parastatiko.Properties.DisplayMember = "Περιγραφή"
            LUE_Esw_Parastatiko.Properties.ValueMember = "Κωδ."
            LUE_Esw_Parastatiko.Properties.DataSource = TMP_DataSet.Tables("Esw_Parastatika")
            LUE_Esw_Parastatiko.Properties.PopulateColumns()
            LUE_Esw_Parastatiko.Properties.PopupFormMinSize = New Size(600 * MainForm.X_Ratio, 200 * MainForm.Y_Ratio)
            LUE_Esw_Parastatiko.Properties.Columns("Κωδ.").Width = 70 * MainForm.X_Ratio
            LUE_Esw_Parastatiko.Properties.Columns("Λεκτικό").Width = 80 * MainForm.X_Ratio
            LUE_Esw_Parastatiko.Properties.Columns("Περιγραφή").Width = 300 * MainForm.X_Ratio
            LUE_Esw_Parastatiko.Properties.Columns("Σχόλια").Width = 270 * MainForm.X_Ratio

            '---------------------------------------------------------------------------------------------------

            Sql = "SELECT
                    p01                 AS `Κωδ.`,
	    			p02                 AS `Περιγραφή`,
                    p101                AS `Χρώμα`
                FROM [PEG_DB].a64
                ORDER BY p01"

            ' Follows the Katastaseis pattern on a64: the colour column p101 is loaded and then
            ' hidden, and the list is ordered by p01.
            If TMP_DataSet.Tables.Contains("Esw_Katastaseis") Then TMP_DataSet.Tables.Remove("Esw_Katastaseis")
            TMP_DataSet.Tables.Add(RETURN_TABLE(Sql, "Esw_Katastaseis"))

            LUE_Esw_Katastash.Properties.DisplayMember = "Περιγραφή"
            LUE_Esw_Katastash.Properties.ValueMember = "Κωδ."
            LUE_Esw_Katastash.Properties.DataSource = TMP_DataSet.Tables("Esw_Katastaseis")
            LUE_Esw_Katastash.Properties.PopulateColumns()
            LUE_Esw_Katastash.Properties.Columns("Κωδ.").Width = 70 * MainForm.X_Ratio
            LUE_Esw_Katastash.Properties.Columns("Χρώμα").Visible = False

        Catch ex As Exception

            ' Shows a modal error box owned by this form. The text combines ex.Message with the
            ' inner exception's full ToString output when one exists, or nothing when it does not.
            ' The exception is not rethrown, so the caller carries on as if loading had finished.
            XtraMessageBox.Show(Me, "Μη Αναμενόμενο Σφάλμα (Fr_Load_Defaults)." & vbNewLine & "Σφάλμα: " & ex.Message & " " & If(ex.InnerException Is Nothing, "", ex.InnerException.ToString), "Μήνυμα Σφάλματος", MessageBoxButtons.OK, MessageBoxIcon.Error)

        End Try

    End Sub

End Class
