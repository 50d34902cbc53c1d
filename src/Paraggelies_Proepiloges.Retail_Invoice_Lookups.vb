' Keeps each lookup editor on this form in step with the code text box beside it, and refills
' dependent lookups when a parent choice changes. Each handler reads its lookup's EditValue,
' returns early on Nothing, and writes the value's string form into the matching TXT_..._Kwd box.
' The two Katastash handlers also tint their lookup with the colour stored in the selected row.
' Choosing a Lian store copies it to the Tim and Esw store lookups and reloads the shared
' Apothikes table from i16 for both warehouse lookups; a valid Lian warehouse is then mirrored to
' the Tim warehouse. Choosing a Tim customer reloads that customer's branches from a71, and both
' tables in TMP_DataSet are replaced, not merged, on each reload.
Imports System
Imports System.IO.File
Imports System.Management
Imports System.Runtime.InteropServices.ComTypes
Imports DevExpress.XtraEditors
Imports DevExpress.XtraEditors.Repository
Imports DevExpress.Utils
Imports DevExpress.XtraGrid.Columns
Imports DevExpress.XtraEditors.Controls
Imports DevExpress.XtraGrid.Views.BandedGrid
Imports DevExpress.XtraGrid.Views.Grid
Imports DevExpress.XtraGrid
Imports DevExpress.XtraBars
Imports DevExpress.XtraPrinting
Imports MySql.Data.MySqlClient
Imports DevExpress.DataAccess.Sql
Imports DevExpress.Spreadsheet
Imports DevExpress.XtraSpreadsheet
Imports System.Drawing.Drawing2D
Imports DevExpress.XtraTabbedMdi

Partial Public Class Paraggelies_Proepiloges
    Inherits DevExpress.XtraEditors.XtraForm

    ''' <summary>
    ''' Copies the selected key of LUE_Lian_Parastatiko into its code box. The Nothing check comes
    ''' first because EditValue is Nothing after the lookup is cleared, and ToString on it would
    ''' throw; in that case the code box keeps its previous text.
    ''' </summary>
    Private Sub LUE_Lian_Parastatiko_EditValueChanged(sender As Object, e As EventArgs) Handles LUE_Lian_Parastatiko.EditValueChanged
        Try
            If LUE_Lian_Parastatiko.EditValue Is Nothing Then Exit Sub

            TXT_Lian_Parastatiko_Kwd.Text = LUE_Lian_Parastatiko.EditValue.ToString

        Catch ex As Exception
            ' Errors are shown and not rethrown, so a failing handler leaves the form open. The
            ' message names the handler and adds the full inner exception when there is one.
            XtraMessageBox.Show(Me, "Μη Αναμενόμενο Σφάλμα (LUE_Parastatiko_EditValueChanged)." & vbNewLine &
                                "Σφάλμα: " & ex.Message & " " & If(ex.InnerException IsNot Nothing, ex.InnerException.ToString, ""),
                                "Μήνυμα Σφάλματος", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

    ''' <summary>
    ''' Copies the selected status key into its code box and colours the lookup from the selected
    ''' status row.
    ''' </summary>
    Private Sub LUE_Lian_Katastash_EditValueChanged(sender As Object, e As EventArgs) Handles LUE_Lian_Katastash.EditValueChanged
        Try
            If LUE_Lian_Katastash.EditValue Is Nothing Then Exit Sub

            TXT_Lian_Katastash_Kwd.Text = LUE_Lian_Katastash.EditValue.ToString

            ' GetColumnValue reads the Χρώμα column of the row now selected in the lookup's data
            ' source, and FromOle reads that integer as an OLE colour, so 255 gives red. A missing
            ' column or a DBNull value makes CInt throw. The code box has already been updated by
            ' then, but the background keeps its previous colour and the error goes to the message
            ' box.
            Me.LUE_Lian_Katastash.Properties.Appearance.BackColor = ColorTranslator.FromOle(CInt(LUE_Lian_Katastash.GetColumnValue("Χρώμα")))
        Catch ex As Exception
            XtraMessageBox.Show(Me, "Μη Αναμενόμενο Σφάλμα (LUE_Katastash_EditValueChanged)." & vbNewLine &
                                "Σφάλμα: " & ex.Message & " " & If(ex.InnerException IsNot Nothing, ex.InnerException.ToString, ""),
                                "Μήνυμα Σφάλματος", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

    ''' <summary>
    ''' Copies the selected key into its code box, with the same Nothing guard as the other
    ''' handlers.
    ''' </summary>
    Private Sub LUE_Lian_Skopos_Diakinhshs_EditValueChanged(sender As Object, e As EventArgs) Handles LUE_Lian_Skopos_Diakinhshs.EditValueChanged
        Try
            If LUE_Lian_Skopos_Diakinhshs.EditValue Is Nothing Then Exit Sub

            TXT_Lian_Skopos_Diakinhshs_Kwd.Text = LUE_Lian_Skopos_Diakinhshs.EditValue.ToString
        Catch ex As Exception
            XtraMessageBox.Show(Me, "Μη Αναμενόμενο Σφάλμα (LUE_Skopos_Diakinhshs_EditValueChanged)." & vbNewLine &
                                "Σφάλμα: " & ex.Message & " " & If(ex.InnerException IsNot Nothing, ex.InnerException.ToString, ""),
                                "Μήνυμα Σφάλματος", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

    ''' <summary>
    ''' Copies the selected key into its code box; a cleared lookup leaves the box unchanged.
    ''' </summary>
    Private Sub LUE_Lian_Apo_EditValueChanged(sender As Object, e As EventArgs) Handles LUE_Lian_Apo.EditValueChanged
        Try
            If LUE_Lian_Apo.EditValue Is Nothing Then Exit Sub

            TXT_Lian_Apo_Kwd.Text = LUE_Lian_Apo.EditValue.ToString
        Catch ex As Exception
            XtraMessageBox.Show(Me, "Μη Αναμενόμενο Σφάλμα (LUE_Apo_EditValueChanged)." & vbNewLine &
                                "Σφάλμα: " & ex.Message & " " & If(ex.InnerException IsNot Nothing, ex.InnerException.ToString, ""),
                                "Μήνυμα Σφάλματος", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

    ''' <summary>
    ''' Copies the selected key into its code box; a cleared lookup leaves the box unchanged.
    ''' </summary>
    Private Sub LUE_Lian_Pros_EditValueChanged(sender As Object, e As EventArgs) Handles LUE_Lian_Pros.EditValueChanged
        Try
            If LUE_Lian_Pros.EditValue Is Nothing Then Exit Sub

            TXT_Lian_Pros_Kwd.Text = LUE_Lian_Pros.EditValue.ToString
        Catch ex As Exception
            XtraMessageBox.Show(Me, "Μη Αναμενόμενο Σφάλμα (LUE_Pros_EditValueChanged)." & vbNewLine &
                                "Σφάλμα: " & ex.Message & " " & If(ex.InnerException IsNot Nothing, ex.InnerException.ToString, ""),
                                "Μήνυμα Σφάλματος", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

    ''' <summary>
    ''' Copies the selected key into its code box; a cleared lookup leaves the box unchanged.
    ''' </summary>
    Private Sub LUE_Lian_Oxhma_EditValueChanged(sender As Object, e As EventArgs) Handles LUE_Lian_Oxhma.EditValueChanged
        Try
            If LUE_Lian_Oxhma.EditValue Is Nothing Then Exit Sub

            TXT_Lian_Oxhma_Kwd.Text = LUE_Lian_Oxhma.EditValue.ToString
        Catch ex As Exception
            XtraMessageBox.Show(Me, "Μη Αναμενόμενο Σφάλμα (LUE_Oxhma_EditValueChanged)." & vbNewLine &
                                "Σφάλμα: " & ex.Message & " " & If(ex.InnerException IsNot Nothing, ex.InnerException.ToString, ""),
                                "Μήνυμα Σφάλματος", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

    ''' <summary>
    ''' Rebuilds the warehouse choices whenever the Lian store changes, and pushes the new store to
    ''' the Tim and Esw store lookups.
    ''' </summary>
    Private Sub LUE_Lian_Katasthma_EditValueChanged(sender As Object, e As EventArgs) Handles LUE_Lian_Katasthma.EditValueChanged
        Try
            ' Both warehouse lookups are cleared before anything else, so a warehouse of the old
            ' store never survives a store change, even when the method exits early below. Setting
            ' EditValue to Nothing raises the warehouse handlers, which return at their own
            ' Nothing checks.
            LUE_Lian_Apothikh.EditValue = Nothing
            LUE_Tim_Apothikh.EditValue = Nothing

            ' Detaching the data sources leaves both warehouse drop-downs empty until a store is
            ' chosen again. DataSource is reached through the RepositoryItemLookUpEditBase cast.
            CType(LUE_Lian_Apothikh.Properties, RepositoryItemLookUpEditBase).DataSource = Nothing
            CType(LUE_Tim_Apothikh.Properties, RepositoryItemLookUpEditBase).DataSource = Nothing

            ' Both code boxes are emptied here, because the warehouse handlers do not touch them
            ' when their value becomes Nothing.
            TXT_Lian_Apothikh_Kwd.Text = ""
            TXT_Tim_Apothikh_kwd.Text = ""

            ' An empty string counts as no store, so choosing a blank store leaves both warehouse
            ' lookups with no value and no list.
            If LUE_Lian_Katasthma.EditValue Is Nothing OrElse LUE_Lian_Katasthma.EditValue.ToString = "" Then Exit Sub

            TXT_Lian_Katasthma_Kwd.Text = LUE_Lian_Katasthma.EditValue.ToString
            ' Assigning the Tim store raises LUE_Tim_Katasthma_EditValueChanged, and that handler
            ' fills TXT_Tim_Katasthma_kwd.
            LUE_Tim_Katasthma.EditValue = LUE_Lian_Katasthma.EditValue
            LUE_Esw_Katasthma.EditValue = LUE_Lian_Katasthma.EditValue

            ' Selects the i16 rows whose t07p01 equals the store key. The columns are aliased so
            ' the lookups can refer to Κωδ. and Περιγραφή by name, and the rows are ordered by
            ' p01. The key goes through MySqlHelper.EscapeString because it is spliced into a
            ' quoted SQL literal.
            Dim query As String = "SELECT
                    nr01 AS `ΜΚ`,
                    p00  AS `Κωδ.`,
                    p01  AS `Περιγραφή`
                FROM [PEG_DB].i16
                WHERE t07p01 = '" & MySqlHelper.EscapeString(LUE_Lian_Katasthma.EditValue.ToString) & "' 
                ORDER BY p01"

            ' DataSet.Tables.Add throws if a table with the same name already exists, so the old
            ' Apothikes table is removed first and the new result replaces it.
            If TMP_DataSet.Tables.Contains("Apothikes") Then TMP_DataSet.Tables.Remove("Apothikes")
            TMP_DataSet.Tables.Add(RETURN_TABLE(query, "Apothikes"))

            ' Κωδ. (p00) becomes the stored value and Περιγραφή the shown text, which is why
            ' LUE_Lian_Apothikh_EditValueChanged checks warehouses by p00. PopulateColumns
            ' rebuilds the drop-down columns from the new table, ΜΚ included.
            With CType(LUE_Lian_Apothikh.Properties, RepositoryItemLookUpEditBase)
                .DisplayMember = "Περιγραφή"
                .ValueMember = "Κωδ."
                .DataSource = TMP_DataSet.Tables("Apothikes")

                LUE_Lian_Apothikh.Properties.PopulateColumns()
            End With

            ' The Tim warehouse lookup is bound to the same DataTable instance, so both lookups
            ' offer the same warehouses for the chosen store.
            With CType(LUE_Tim_Apothikh.Properties, RepositoryItemLookUpEditBase)
                .DisplayMember = "Περιγραφή"
                .ValueMember = "Κωδ."
                .DataSource = TMP_DataSet.Tables("Apothikes")

                LUE_Tim_Apothikh.Properties.PopulateColumns()
            End With

        Catch ex As Exception
            XtraMessageBox.Show(Me, "Μη Αναμενόμενο Σφάλμα (LUE_Katasthma_EditValueChanged)." & vbNewLine &
                                    "Σφάλμα: " & ex.Message & " " & If(ex.InnerException IsNot Nothing, ex.InnerException.ToString, ""),
                                    "Μήνυμα Σφάλματος", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

    ''' <summary>
    ''' Accepts a Lian warehouse only if it belongs to the current Lian store, then mirrors it to
    ''' the Tim warehouse.
    ''' </summary>
    Private Sub LUE_Lian_Apothikh_EditValueChanged(sender As Object, e As EventArgs) Handles LUE_Lian_Apothikh.EditValueChanged
        Try
            If LUE_Lian_Apothikh.EditValue Is Nothing Then Exit Sub


            ' The count must be exactly 1. Zero means the key is not a warehouse of the current
            ' Lian store, and more than one means p00 repeats within it. In either case neither
            ' the Tim warehouse nor the code box changes. For example, a key listed under the
            ' chosen store counts 1 and passes, while a key of another store counts 0 and the
            ' method returns.
            If RETURN_SINGLE_VALUE_LONG("SELECT COUNT(*) FROM [PEG_DB].i16 WHERE p00 = '" & MySqlHelper.EscapeString(LUE_Lian_Apothikh.EditValue.ToString) & "' AND t07p01 = '" & MySqlHelper.EscapeString(LUE_Lian_Katasthma.EditValue.ToString) & "'") <> 1 Then Exit Sub

            ' This assignment raises LUE_Tim_Apothikh_EditValueChanged, which fills
            ' TXT_Tim_Apothikh_kwd.
            LUE_Tim_Apothikh.EditValue = LUE_Lian_Apothikh.EditValue
            TXT_Lian_Apothikh_Kwd.Text = LUE_Lian_Apothikh.EditValue.ToString
        Catch ex As Exception
            XtraMessageBox.Show(Me, "Μη Αναμενόμενο Σφάλμα (LUE_Apothikh_EditValueChanged)." & vbNewLine &
                                "Σφάλμα: " & ex.Message & " " & If(ex.InnerException IsNot Nothing, ex.InnerException.ToString, ""),
                                "Μήνυμα Σφάλματος", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

    ''' <summary>
    ''' Refreshes the branch list for the chosen Tim customer. The branch lookup is enabled only
    ''' when that customer has at least one a71 row.
    ''' </summary>
    Private Sub LUE_Tim_Pelaths_EditValueChanged(sender As Object, e As EventArgs) Handles LUE_Tim_Pelaths.EditValueChanged
        Try
            If LUE_Tim_Pelaths.EditValue Is Nothing Then Exit Sub

            TXT_Tim_Pelaths_kwd.Text = LUE_Tim_Pelaths.EditValue.ToString

            ' The branch choice is reset on every customer change, before any checks run, so a
            ' branch of the previous customer is never kept. Setting it to Nothing raises the
            ' branch handler, which returns at its Nothing check.
            LUE_Tim_Ypokatasthma.EditValue = Nothing
            TXT_Tim_Ypokatasthma_kwd.Text = ""

            If LUE_Tim_Pelaths.EditValue IsNot Nothing Then
                ' Only numeric keys, such as "123", go on to the database. For any other value the
                ' branch lookup keeps its former Enabled state and data source.
                If IsNumeric(LUE_Tim_Pelaths.EditValue) Then

                    ' Counts the a71 rows whose p601 is the customer key. A count of zero disables
                    ' the branch lookup in the Else branch below instead of binding an empty list.
                    If RETURN_SINGLE_VALUE_LONG("SELECT COUNT(*) FROM [PEG_DB].a71 WHERE p601 = '" & MySqlHelper.EscapeString(LUE_Tim_Pelaths.EditValue.ToString) & "'") > 0 Then

                        LUE_Tim_Ypokatasthma.Enabled = True

                        ' Each branch row gives nr01 as the key and, as display text, p603
                        ' followed by p605 in parentheses when p605 is not empty. For example,
                        ' p603 'A' with p605 'B' gives 'A (B)', and an empty p605 gives just 'A'.
                        ' The list is sorted by that display text.
                        Dim query As String = "SELECT
                            nr01                                                    AS `Κωδ.`,
	            			CONCAT(p603, IF(p605='', '', CONCAT(' (', p605, ')')))  AS `Στοιχεία`
                        FROM [PEG_DB].a71
                        WHERE p601 = '" & MySqlHelper.EscapeString(LUE_Tim_Pelaths.EditValue.ToString) & "'
                        ORDER BY `Στοιχεία`"

                        ' The old table is removed first for the same duplicate-name reason as the
                        ' Apothikes table.
                        If TMP_DataSet.Tables.Contains("Ypokatasthmata_Pelatwn") Then TMP_DataSet.Tables.Remove("Ypokatasthmata_Pelatwn")
                        TMP_DataSet.Tables.Add(RETURN_TABLE(query, "Ypokatasthmata_Pelatwn"))

                        With CType(LUE_Tim_Ypokatasthma.Properties, RepositoryItemLookUpEditBase)
                            .DisplayMember = "Στοιχεία"
                            .ValueMember = "Κωδ."
                            .DataSource = TMP_DataSet.Tables("Ypokatasthmata_Pelatwn")

                            ' PopulateColumns must run before the width line, because it creates
                            ' the Κωδ. column that line looks up.
                            LUE_Tim_Ypokatasthma.Properties.PopulateColumns()
                            ' The key column width is 70 scaled by MainForm.X_Ratio. CInt rounds
                            ' halves to even, so a ratio of 1.25 gives 87.5 and then 88, and a
                            ' ratio of 1.5 gives 105.
                            LUE_Tim_Ypokatasthma.Properties.Columns("Κωδ.").Width = CInt(70 * MainForm.X_Ratio)
                        End With
                    Else
                        ' A numeric customer with no branches disables the lookup, but its
                        ' previous data source stays attached.
                        LUE_Tim_Ypokatasthma.Enabled = False
                    End If
                End If
            End If
        Catch ex As Exception
            XtraMessageBox.Show(Me, "Μη Αναμενόμενο Σφάλμα (LUE_Tim_Pelaths_EditValueChanged)." & vbNewLine &
                                    "Σφάλμα: " & ex.Message & " " & If(ex.InnerException IsNot Nothing, ex.InnerException.ToString, ""),
                                    "Μήνυμα Σφάλματος", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

    ''' <summary>
    ''' Copies the chosen branch key into its code box. When the customer handler clears the branch,
    ''' this returns at the Nothing check, and that handler empties the box itself.
    ''' </summary>
    Private Sub LUE_Tim_Ypokatasthma_EditValueChanged(sender As Object, e As EventArgs) Handles LUE_Tim_Ypokatasthma.EditValueChanged
        Try
            If LUE_Tim_Ypokatasthma.EditValue Is Nothing Then Exit Sub

            TXT_Tim_Ypokatasthma_kwd.Text = LUE_Tim_Ypokatasthma.EditValue.ToString
        Catch ex As Exception
            XtraMessageBox.Show(Me, "Μη Αναμενόμενο Σφάλμα (LUE_Tim_Ypokatasthma_EditValueChanged)." & vbNewLine &
                                "Σφάλμα: " & ex.Message & " " & If(ex.InnerException IsNot Nothing, ex.InnerException.ToString, ""),
                                "Μήνυμα Σφάλματος", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

    ''' <summary>
    ''' Copies the selected key into its code box; a cleared lookup leaves the box unchanged.
    ''' </summary>
    Private Sub LUE_Tim_Parastatiko_EditValueChanged(sender As Object, e As EventArgs) Handles LUE_Tim_Parastatiko.EditValueChanged
        Try
            If LUE_Tim_Parastatiko.EditValue Is Nothing Then Exit Sub

            TXT_Tim_Parastatiko_Kwd.Text = LUE_Tim_Parastatiko.EditValue.ToString
        Catch ex As Exception
            XtraMessageBox.Show(Me, "Μη Αναμενόμενο Σφάλμα (LUE_Parastatiko_EditValueChanged)." & vbNewLine &
                                "Σφάλμα: " & ex.Message & " " & If(ex.InnerException IsNot Nothing, ex.InnerException.ToString, ""),
                                "Μήνυμα Σφάλματος", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

    ''' <summary>
    ''' Copies the selected key into its code box; a cleared lookup leaves the box unchanged.
    ''' </summary>
    Private Sub LUE_Tim_Kathestws_FPA_EditValueChanged(sender As Object, e As EventArgs) Handles LUE_Tim_Kathestws_FPA.EditValueChanged
        Try
            If LUE_Tim_Kathestws_FPA.EditValue Is Nothing Then Exit Sub

            TXT_Tim_Kathestws_FPA_kwd.Text = LUE_Tim_Kathestws_FPA.EditValue.ToString
        Catch ex As Exception
            XtraMessageBox.Show(Me, "Μη Αναμενόμενο Σφάλμα (LUE_Tim_Kathestws_FPA_EditValueChanged)." & vbNewLine &
                                "Σφάλμα: " & ex.Message & " " & If(ex.InnerException IsNot Nothing, ex.InnerException.ToString, ""),
                                "Μήνυμα Σφάλματος", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

    ''' <summary>
    ''' Copies the selected key into its code box; a cleared lookup leaves the box unchanged.
    ''' </summary>
    Private Sub LUE_Tim_Tropos_Eisprakshs_EditValueChanged(sender As Object, e As EventArgs) Handles LUE_Tim_Tropos_Eisprakshs.EditValueChanged
        Try
            If LUE_Tim_Tropos_Eisprakshs.EditValue Is Nothing Then Exit Sub

            TXT_Tim_Tropos_Eisprakshs_kwd.Text = LUE_Tim_Tropos_Eisprakshs.EditValue.ToString
        Catch ex As Exception
            XtraMessageBox.Show(Me, "Μη Αναμενόμενο Σφάλμα (LUE_Tim_Tropos_Eisprakshs_EditValueChanged)." & vbNewLine &
                                "Σφάλμα: " & ex.Message & " " & If(ex.InnerException IsNot Nothing, ex.InnerException.ToString, ""),
                                "Μήνυμα Σφάλματος", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

    ''' <summary>
    ''' Copies the selected status key into its code box and colours the lookup from the selected
    ''' row.
    ''' </summary>
    Private Sub LUE_Tim_Katastash_EditValueChanged(sender As Object, e As EventArgs) Handles LUE_Tim_Katastash.EditValueChanged
        Try
            If LUE_Tim_Katastash.EditValue Is Nothing Then Exit Sub

            TXT_Tim_Katastash_kwd.Text = LUE_Tim_Katastash.EditValue.ToString


            ' This uses the same OLE colour rule as the Lian status lookup. A missing or DBNull
            ' Χρώμα value throws after the code box has been updated.
            Me.LUE_Tim_Katastash.Properties.Appearance.BackColor = ColorTranslator.FromOle(CInt(LUE_Tim_Katastash.GetColumnValue("Χρώμα")))
        Catch ex As Exception
            XtraMessageBox.Show(Me, "Μη Αναμενόμενο Σφάλμα (LUE_Tim_Katastash_EditValueChanged)." & vbNewLine &
                                "Σφάλμα: " & ex.Message & " " & If(ex.InnerException IsNot Nothing, ex.InnerException.ToString, ""),
                                "Μήνυμα Σφάλματος", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

    ''' <summary>
    ''' Copies the selected key into its code box; a cleared lookup leaves the box unchanged.
    ''' </summary>
    Private Sub LUE_Tim_Skopos_Diakinhshs_EditValueChanged(sender As Object, e As EventArgs) Handles LUE_Tim_Skopos_Diakinhshs.EditValueChanged
        Try
            If LUE_Tim_Skopos_Diakinhshs.EditValue Is Nothing Then Exit Sub

            TXT_Tim_Skopos_Diakinhshs_kwd.Text = LUE_Tim_Skopos_Diakinhshs.EditValue.ToString
        Catch ex As Exception
            XtraMessageBox.Show(Me, "Μη Αναμενόμενο Σφάλμα (LUE_Tim_Skopos_Diakinhshs_EditValueChanged)." & vbNewLine &
                                "Σφάλμα: " & ex.Message & " " & If(ex.InnerException IsNot Nothing, ex.InnerException.ToString, ""),
                                "Μήνυμα Σφάλματος", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

    ''' <summary>
    ''' Copies the selected key into its code box; a cleared lookup leaves the box unchanged.
    ''' </summary>
    Private Sub LUE_Tim_Apo_EditValueChanged(sender As Object, e As EventArgs) Handles LUE_Tim_Apo.EditValueChanged
        Try
            If LUE_Tim_Apo.EditValue Is Nothing Then Exit Sub

            TXT_Tim_Apo_kwd.Text = LUE_Tim_Apo.EditValue.ToString
        Catch ex As Exception
            XtraMessageBox.Show(Me, "Μη Αναμενόμενο Σφάλμα (LUE_Tim_Apo_EditValueChanged)." & vbNewLine &
                                "Σφάλμα: " & ex.Message & " " & If(ex.InnerException IsNot Nothing, ex.InnerException.ToString, ""),
                                "Μήνυμα Σφάλματος", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

    ''' <summary>
    ''' Copies the selected key into its code box; a cleared lookup leaves the box unchanged.
    ''' </summary>
    Private Sub LUE_Tim_Pros_EditValueChanged(sender As Object, e As EventArgs) Handles LUE_Tim_Pros.EditValueChanged
        Try
            If LUE_Tim_Pros.EditValue Is Nothing Then Exit Sub

            TXT_Tim_Pros_kwd.Text = LUE_Tim_Pros.EditValue.ToString
        Catch ex As Exception
            XtraMessageBox.Show(Me, "Μη Αναμενόμενο Σφάλμα (LUE_Tim_Pros_EditValueChanged)." & vbNewLine &
                                "Σφάλμα: " & ex.Message & " " & If(ex.InnerException IsNot Nothing, ex.InnerException.ToString, ""),
                                "Μήνυμα Σφάλματος", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

    ''' <summary>
    ''' Copies the selected key into its code box; a cleared lookup leaves the box unchanged.
    ''' </summary>
    Private Sub LUE_Tim_Oxhma_EditValueChanged(sender As Object, e As EventArgs) Handles LUE_Tim_Oxhma.EditValueChanged
        Try
            If LUE_Tim_Oxhma.EditValue Is Nothing Then Exit Sub

            TXT_Tim_Oxhma_kwd.Text = LUE_Tim_Oxhma.EditValue.ToString
        Catch ex As Exception
            XtraMessageBox.Show(Me, "Μη Αναμενόμενο Σφάλμα (LUE_Tim_Oxhma_EditValueChanged)." & vbNewLine &
                                "Σφάλμα: " & ex.Message & " " & If(ex.InnerException IsNot Nothing, ex.InnerException.ToString, ""),
                                "Μήνυμα Σφάλματος", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

    ''' <summary>
    ''' Also runs when LUE_Lian_Katasthma_EditValueChanged assigns this lookup, so its code box
    ''' follows the Lian store too. Changing this lookup directly does not reload the warehouse
    ''' list.
    ''' </summary>
    Private Sub LUE_Tim_Katasthma_EditValueChanged(sender As Object, e As EventArgs) Handles LUE_Tim_Katasthma.EditValueChanged
        Try
            If LUE_Tim_Katasthma.EditValue Is Nothing Then Exit Sub

            TXT_Tim_Katasthma_kwd.Text = LUE_Tim_Katasthma.EditValue.ToString
        Catch ex As Exception
            XtraMessageBox.Show(Me, "Μη Αναμενόμενο Σφάλμα (LUE_Tim_Katasthma_EditValueChanged)." & vbNewLine &
                                "Σφάλμα: " & ex.Message & " " & If(ex.InnerException IsNot Nothing, ex.InnerException.ToString, ""),
                                "Μήνυμα Σφάλματος", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

    ''' <summary>
    ''' Also runs when the Lian warehouse handler copies an accepted value here, and when the Lian
    ''' store handler clears this lookup. In the clearing case it returns at the Nothing check, and
    ''' that handler has already emptied TXT_Tim_Apothikh_kwd.
    ''' </summary>
    Private Sub LUE_Tim_Apothikh_EditValueChanged(sender As Object, e As EventArgs) Handles LUE_Tim_Apothikh.EditValueChanged
        Try
            If LUE_Tim_Apothikh.EditValue Is Nothing Then Exit Sub

            TXT_Tim_Apothikh_kwd.Text = LUE_Tim_Apothikh.EditValue.ToString
        Catch ex As Exception
            XtraMessageBox.Show(Me, "Μη Αναμενόμενο Σφάλμα (LUE_Tim_Apothikh_EditValueChanged)." & vbNewLine &
                                "Σφάλμα: " & ex.Message & " " & If(ex.InnerException IsNot Nothing, ex.InnerException.ToString, ""),
                                "Μήνυμα Σφάλματος", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

End Class
