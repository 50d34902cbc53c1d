' Keeps the order form's lookup editors in step with each other and with the read-only code
' textboxes beside them. Nearly every EditValueChanged handler copies the chosen key into its
' matching code box, and some go further: choosing a customer fills in VAT status, collection
' method and price list from the customer's lookup row, reloads that customer's branches into
' TMP_DataSet and sets the default destination. The price-list handler sets the VAT-inclusive
' checkbox, and that checkbox's handler recalculates the totals. Two EditValueChanging handlers
' use the Do_Edit flag to block changes to a saved order. They also use TMP_DataSet tables such as
' "Proepiloges" and "Dikaiwmata_Katastasewn". Most handlers catch every exception, close any open
' wait form and show the error message.
Imports DevExpress.XtraEditors
Imports DevExpress.XtraPrinting.Export
Imports DevExpress.XtraBars
Imports System.IO.Compression
Imports DevExpress.XtraSplashScreen
Imports DevExpress.XtraEditors.Repository
Imports DevExpress.Utils
Imports DevExpress.XtraReports.UI
Imports DevExpress.XtraEditors.Controls
Imports DevExpress.XtraEditors.Popup
Imports DevExpress.XtraReports.Wizards
Imports DevExpress.DataAccess.Sql
Imports DevExpress.DataAccess
Imports DevExpress.XtraReports.Parameters
Imports DevExpress.XtraGrid.Views.Grid
Imports DevExpress.XtraGrid.Columns

Partial Public Class Paraggelies_Add_Edit
    Inherits XtraForm

    ''' <summary>
    ''' In edit mode this refuses a new customer whose VAT status (p45) or price list (p48) in a01
    ''' differs from the code already on the order. It compares against the code textboxes, not the
    ''' lookups. The check is skipped when either value is Nothing or Do_Edit is False, so new
    ''' orders and clearing the field pass unchecked.
    ''' </summary>
    Private Sub LUE_Pelaths_EditValueChanging(sender As Object, e As ChangingEventArgs) Handles LUE_Pelaths.EditValueChanging
        Try
            ' Check if the control is in "Edit" mode, and it's not the first time the form is loaded.
            If e.OldValue Is Nothing OrElse e.NewValue Is Nothing OrElse Do_Edit = False Then Exit Sub

            ' Quotes are doubled and backslashes escaped before the key is put into the SQL text.
            ' The test below is a plain string comparison, so codes such as "1" and "01" count as
            ' different.
            Dim FPA_Status_Code As String = RETURN_SINGLE_VALUE("SELECT p45 FROM [PEG_DB].a01 WHERE nr01 = '" & e.NewValue.ToString.Replace("\", "\\").Replace("'", "''") & "'")

            If FPA_Status_Code <> TXT_Kathestws_FPA_Kwd.Text Then
                XtraMessageBox.Show(Me, "Ο Πελάτης που επιλέξατε σχετίζεται με διαφορετικό Καθεστώς Φ.Π.Α από τον υφιστάμενο. Δεν επιτρέπεται να αλλάξετε πελάτη Παραγγελίας.", "Μήνυμα Σφάλματος", MessageBoxButtons.OK, MessageBoxIcon.Information)
                ' Cancelling keeps the old customer, so EditValueChanged does not fire and the
                ' dependent fields are left as they were.
                e.Cancel = True
                Exit Sub
            End If

            ' The price list is checked only after the VAT status passes, so the user sees at most
            ' one refusal message.
            Dim Prices_Catalog_Code As String = RETURN_SINGLE_VALUE("SELECT p48 FROM [PEG_DB].a01 WHERE nr01 = '" & e.NewValue.ToString.Replace("\", "\\").Replace("'", "''") & "'")

            If Prices_Catalog_Code <> TXT_Timokatalogos_Kwd.Text Then
                XtraMessageBox.Show(Me, "Ο Πελάτης που επιλέξατε σχετίζεται με διαφορετικό Τιμοκατάλογο από τον υφιστάμενο. Δεν επιτρέπεται να αλλάξετε πελάτη Παραγγελίας.", "Μήνυμα Σφάλματος", MessageBoxButtons.OK, MessageBoxIcon.Information)
                e.Cancel = True
                Exit Sub
            End If

        Catch ex As Exception
            ' Any failure, such as a query error, also cancels, so an error can never leave a
            ' customer change half applied.
            e.Cancel = True ' Cancel the change in case of an error
            If SplashScreenManager1.IsSplashFormVisible Then SplashScreenManager1.CloseWaitForm()
            XtraMessageBox.Show(Me, "Μη Αναμενόμενο Σφάλμα (LUE_Pelaths_EditValueChanging)." & vbNewLine & "Σφάλμα: " & ex.Message & " " & If(ex.InnerException IsNot Nothing, ex.InnerException.ToString, ""), "Μήνυμα Σφάλματος", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

    Private Sub LUE_Pelaths_EditValueChanged(sender As Object, e As EventArgs) Handles LUE_Pelaths.EditValueChanged
        Try
            If LUE_Pelaths.EditValue Is Nothing = True Then Exit Sub

            TXT_Pelaths_Kwd.Text = LUE_Pelaths.EditValue.ToString

            ' Reads the "Ενεργός" column from the lookup's current row, where "Όχι" marks an
            ' inactive customer. An inactive customer is still accepted; it is only flagged in red
            ' with a tooltip and a message. If the column is missing, ToString on Nothing throws
            ' and the catch block reports it.
            Dim My_Active_string As String = LUE_Pelaths.GetColumnValue("Ενεργός").ToString
            If My_Active_string = "Όχι" Then
                TXT_Pelaths_Kwd.BackColor = Color.Red
                TXT_Pelaths_Kwd.ToolTip = "Ο επιλεγμένος πελάτης είναι ανενεργός"
                XtraMessageBox.Show(Me, "Ο επιλεγμένος πελάτης είναι ανενεργός.", "Μήνυμα Ενημέρωσης", MessageBoxButtons.OK, MessageBoxIcon.Information)
            Else
                ' Puts back the neutral grey background, so a red flag from an earlier inactive
                ' customer does not stay.
                TXT_Pelaths_Kwd.BackColor = Color.FromArgb(255, 240, 240, 240)
                TXT_Pelaths_Kwd.ToolTip = ""
            End If

            ' The branch is cleared before the new customer's branches load, so a branch from the
            ' previous customer can never stay selected. Clearing it fires
            ' LUE_Ypokatasthma_EditValueChanged, which reloads the destination list with no branch
            ' chosen.
            LUE_Ypokatasthma.EditValue = Nothing
            TXT_Ypokatasthma_Kwd.Text = ""

            ' Lamvanoume ta proepilegmena stoixeia tou Pelath.

            If LUE_Pelaths.EditValue Is Nothing = False Then
                ' Defaults are applied only when the key is numeric; for any other key the handler
                ' stops here, with the branch already cleared.
                If IsNumeric(LUE_Pelaths.EditValue) Then
                    ' Each of these assignments fires that lookup's own EditValueChanged handler.
                    ' The VAT status handler runs Fr_Check_Kathestws_FPA. The price-list handler
                    ' sets CHK_Times_Me_FPA, which can recalculate the order.
                    LUE_Kathestws_FPA.EditValue = LUE_Pelaths.GetColumnValue("Κωδ. Καθεστώς Φ.Π.Α")
                    LUE_Tropos_Eisprakshs.EditValue = LUE_Pelaths.GetColumnValue("Κωδ. Τρόπος Είσπραξης")
                    LUE_Timokatalogos.EditValue = LUE_Pelaths.GetColumnValue("Κωδ. Τιμοκαταλόγου")

                    ' Elegxoume an o pelaths exei ypokatasthmata.
                    '
                    Dim HasSubs As Long = RETURN_SINGLE_VALUE_LONG(
                        "SELECT COUNT(*) FROM [PEG_DB].a71 WHERE p601 = '" & LUE_Pelaths.EditValue.ToString.Replace("\", "\\").Replace("'", "''") & "'"
                    )

                    ' The count of a71 rows linked to the customer through p601 decides whether
                    ' the branch lookup is used. For example, 0 disables it and 3 enables it and
                    ' loads those 3 branches.
                    If HasSubs > 0 Then
                        LUE_Ypokatasthma.Enabled = True
                        ' Selected Client has Substores.
                        '
                        Dim TMP_SQL = "SELECT
                            nr01                                                    AS `Κωδ.`,
	            			CONCAT(p603, IF(p605='', '', CONCAT(' (', p605, ')')))  AS `Στοιχεία`
                        FROM [PEG_DB].a71
                        WHERE p601 = '" & LUE_Pelaths.EditValue.ToString.Replace("\", "\\").Replace("'", "''") & "'
                        ORDER BY `Στοιχεία`"

                        ' Grafoume to TMP_SQL mesa sto TMP_DataSet 
                        '
                        If TMP_DataSet.Tables.Contains("Ypokatasthmata_Pelatwn") Then
                            ' The old table is removed first, because Tables.Add throws when a
                            ' table with the same name already exists.
                            TMP_DataSet.Tables.Remove("Ypokatasthmata_Pelatwn")
                        End If
                        TMP_DataSet.Tables.Add(RETURN_TABLE(TMP_SQL, "Ypokatasthmata_Pelatwn"))

                        ' The lookup shows "Στοιχεία" and stores "Κωδ.". The display text is built
                        ' in the SQL as p603, followed by p605 in brackets when p605 is not empty.
                        LUE_Ypokatasthma.Properties.DisplayMember = "Στοιχεία"
                        LUE_Ypokatasthma.Properties.ValueMember = "Κωδ."
                        LUE_Ypokatasthma.Properties.DataSource = TMP_DataSet.Tables("Ypokatasthmata_Pelatwn")
                        LUE_Ypokatasthma.Properties.PopulateColumns()
                        ' The code column width is scaled by MainForm.X_Ratio. For example, a
                        ' ratio of 1.25 gives 87.5, and CInt rounds half to even, so the width is
                        ' 88.
                        LUE_Ypokatasthma.Properties.Columns("Κωδ.").Width = CInt(70 * MainForm.X_Ratio)
                    Else
                        LUE_Ypokatasthma.Enabled = False
                    End If

                    ' With no branch selected, the destination is enabled and taken from the
                    ' defaults row.
                    If LUE_Ypokatasthma.EditValue Is Nothing = True Then
                        LUE_Pros.Enabled = True
                        ' Pernoume to proepilegmeno Ypokatasthma
                        If TMP_DataSet.Tables("Proepiloges").Rows(0)("Λιαν. Προς").ToString <> "-1" Then
                            LUE_Pros.EditValue = CInt(TMP_DataSet.Tables("Proepiloges").Rows(0)("Λιαν. Προς")).ToString
                        End If
                    End If

                End If

            End If
        Catch ex As Exception
            If SplashScreenManager1.IsSplashFormVisible Then SplashScreenManager1.CloseWaitForm()
            XtraMessageBox.Show(Me, "Μη Αναμενόμενο Σφάλμα (LUE_Pelaths_EditValueChanged)." & vbNewLine & "Σφάλμα: " & ex.Message & " " & If(ex.InnerException IsNot Nothing, ex.InnerException.ToString, ""), "Μήνυμα Σφάλματος", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

    ''' <summary>
    ''' Paints the "Ενεργός" cell red for inactive customers in the dropdown. The selected row is
    ''' skipped so its highlight stays readable. There is no Try block here, unlike the other
    ''' handlers.
    ''' </summary>
    Private Sub LUE_Pelaths_CustomDrawCell(sender As Object, e As LookUpCustomDrawCellArgs) Handles LUE_Pelaths.CustomDrawCell
        ' Elegxoume an einai energos o pelaths h oxi, gia na ton sxediasoume katallila.
        '
        If e.IsRowSelected = False AndAlso
            e.Column.Caption = "Ενεργός" AndAlso
            e.DisplayText = "Όχι" Then
            e.Appearance.BackColor = Color.Red
        End If
    End Sub

    ''' <summary>
    ''' The destination list is reloaded even when the branch has just been cleared to Nothing. The
    ''' branch code box is not emptied here; the customer handler does that.
    ''' </summary>
    Private Sub LUE_Ypokatasthma_EditValueChanged(sender As Object, e As EventArgs) Handles LUE_Ypokatasthma.EditValueChanged
        Try
            If LUE_Ypokatasthma.EditValue Is Nothing = False Then
                TXT_Ypokatasthma_Kwd.Text = LUE_Ypokatasthma.EditValue.ToString
            End If

            Fr_Load_List_Pros()
        Catch ex As Exception
            If SplashScreenManager1.IsSplashFormVisible Then SplashScreenManager1.CloseWaitForm()
            XtraMessageBox.Show(Me, "Μη Αναμενόμενο Σφάλμα (LUE_Ypokatasthma_EditValueChanged)." & vbNewLine & "Σφάλμα: " & ex.Message & " " & If(ex.InnerException IsNot Nothing, ex.InnerException.ToString, ""), "Μήνυμα Σφάλματος", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub
    ''' <summary>
    ''' Copies the chosen document type key into its code box. Nothing is ignored, so the box keeps
    ''' its last value.
    ''' </summary>
    Private Sub LUE_Parastatiko_EditValueChanged(sender As Object, e As EventArgs) Handles LUE_Parastatiko.EditValueChanged
        Try
            If LUE_Parastatiko.EditValue Is Nothing Then Exit Sub

            TXT_Parastatiko_Kwd.Text = LUE_Parastatiko.EditValue.ToString

        Catch ex As Exception
            If SplashScreenManager1.IsSplashFormVisible Then SplashScreenManager1.CloseWaitForm()
            XtraMessageBox.Show(Me, "Μη Αναμενόμενο Σφάλμα (LUE_Parastatiko_EditValueChanged)." & vbNewLine & "Σφάλμα: " & ex.Message & " " & If(ex.InnerException IsNot Nothing, ex.InnerException.ToString, ""), "Μήνυμα Σφάλματος", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub
    ''' <summary>
    ''' After copying the key, Fr_Check_Kathestws_FPA re-runs, so any change of VAT status,
    ''' including one cascaded from the customer, is checked again.
    ''' </summary>
    Private Sub LUE_Kathestws_FPA_EditValueChanged(sender As Object, e As EventArgs) Handles LUE_Kathestws_FPA.EditValueChanged
        Try
            If LUE_Kathestws_FPA.EditValue Is Nothing Then Exit Sub

            TXT_Kathestws_FPA_Kwd.Text = LUE_Kathestws_FPA.EditValue.ToString

            Fr_Check_Kathestws_FPA()
        Catch ex As Exception
            If SplashScreenManager1.IsSplashFormVisible Then SplashScreenManager1.CloseWaitForm()
            XtraMessageBox.Show(Me, "Μη Αναμενόμενο Σφάλμα (LUE_Kathestws_FPA_EditValueChanged)." & vbNewLine & "Σφάλμα: " & ex.Message & " " & If(ex.InnerException IsNot Nothing, ex.InnerException.ToString, ""), "Μήνυμα Σφάλματος", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub
    ''' <summary>
    ''' Copies the collection method key. This also runs when the customer handler sets the
    ''' customer's default.
    ''' </summary>
    Private Sub LUE_Tropos_Eisprakshs_EditValueChanged(sender As Object, e As EventArgs) Handles LUE_Tropos_Eisprakshs.EditValueChanged
        Try
            If LUE_Tropos_Eisprakshs.EditValue Is Nothing Then Exit Sub

            TXT_Tropos_Eisprakshs_Kwd.Text = LUE_Tropos_Eisprakshs.EditValue.ToString

        Catch ex As Exception
            If SplashScreenManager1.IsSplashFormVisible Then SplashScreenManager1.CloseWaitForm()
            XtraMessageBox.Show(Me, "Μη Αναμενόμενο Σφάλμα (LUE_Tropos_Eisprakshs_EditValueChanged)." & vbNewLine & "Σφάλμα: " & ex.Message & " " & If(ex.InnerException IsNot Nothing, ex.InnerException.ToString, ""), "Μήνυμα Σφάλματος", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

    ''' <summary>
    ''' In edit mode, a status change is allowed only if the old status's row in
    ''' "Dikaiwmata_Katastasewn" has "Change" equal to "True". Unlike the customer check, NewValue
    ''' is not tested, so clearing the status is also blocked.
    ''' </summary>
    Private Sub LUE_Katastash_EditValueChanging(sender As Object, e As ChangingEventArgs) Handles LUE_Katastash.EditValueChanging
        Try
            ' Check if the control is in "Edit" mode, and it's not the first time the form is loaded.
            If e.OldValue Is Nothing OrElse Do_Edit = False Then Exit Sub

            ' == KATASTASH DIAKORAVISMENH YPARXEI STATHEROTHTA ==
            '
            If TMP_DataSet.Tables("Dikaiwmata_Katastasewn").Select("[Κωδ.] = '" & e.OldValue.ToString & "'").First.Item("Change").ToString <> "True" Then
                ' If no row matches the old code, First throws, and the catch block below cancels
                ' the change as well.
                XtraMessageBox.Show(Me, "Ο Τύπος Κατάστασης της Παραγγελίας δεν επιτρέπει την αλλαγή Κατάστασης.", "Μήνυμα Σφάλματος", MessageBoxButtons.OK, MessageBoxIcon.Information)
                e.Cancel = True
                Exit Sub
            End If
            ' == KATASTASH DIAKORAVISMENH YPARXEI STATHEROTHTA ==

        Catch ex As Exception
            e.Cancel = True ' Cancel the change in case of an error
            If SplashScreenManager1.IsSplashFormVisible Then SplashScreenManager1.CloseWaitForm()
            XtraMessageBox.Show(Me, "Μη Αναμενόμενο Σφάλμα (LUE_Katastash_EditValueChanging)." & vbNewLine & "Σφάλμα: " & ex.Message & " " & If(ex.InnerException IsNot Nothing, ex.InnerException.ToString, ""), "Μήνυμα Σφάλματος", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub
    Private Sub LUE_Katastash_EditValueChanged(sender As Object, e As EventArgs) Handles LUE_Katastash.EditValueChanged
        Try
            If LUE_Katastash.EditValue Is Nothing Then Exit Sub

            TXT_Katastash_Kwd.Text = LUE_Katastash.EditValue.ToString

            ' "Χρώμα" holds an OLE colour integer, which FromOle reads in BGR order. For example,
            ' 255 gives red. The whole editor takes the colour of the selected status.
            Dim Row_Color As Integer = CInt(LUE_Katastash.GetColumnValue("Χρώμα"))
            LUE_Katastash.Properties.Appearance.BackColor = ColorTranslator.FromOle(Row_Color)
        Catch ex As Exception
            If SplashScreenManager1.IsSplashFormVisible Then SplashScreenManager1.CloseWaitForm()
            XtraMessageBox.Show(Me, "Μη Αναμενόμενο Σφάλμα (LUE_Katastash_EditValueChanged)." & vbNewLine & "Σφάλμα: " & ex.Message & " " & If(ex.InnerException IsNot Nothing, ex.InnerException.ToString, ""), "Μήνυμα Σφάλματος", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub
    ''' <summary>
    ''' Colours each "Περιέχει"-style description cell in the dropdown. It relies on e.RowIndex
    ''' pointing to the same row in the "Katastaseis" table.
    ''' </summary>
    Private Sub LUE_Katastash_CustomDrawCell(sender As Object, e As LookUpCustomDrawCellArgs) Handles LUE_Katastash.CustomDrawCell
        Try
            If e.Column.FieldName = "Περιγραφή" Then
                ' Any failure, such as a bad index or a null colour, is ignored, and the cell is
                ' drawn with its default look.
                Dim Row_Color As Integer = CInt(TMP_DataSet.Tables("Katastaseis").Rows(e.RowIndex)("Χρώμα"))
                e.Appearance.BackColor = ColorTranslator.FromOle(Row_Color)
            End If
        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' Copies the salesperson key into its code box. Nothing leaves the box unchanged.
    ''' </summary>
    Private Sub LUE_Pwlhths_EditValueChanged(sender As Object, e As EventArgs) Handles LUE_Pwlhths.EditValueChanged
        Try
            If LUE_Pwlhths.EditValue Is Nothing Then Exit Sub

            TXT_Pwlhths_Kwd.Text = LUE_Pwlhths.EditValue.ToString

        Catch ex As Exception
            If SplashScreenManager1.IsSplashFormVisible Then SplashScreenManager1.CloseWaitForm()
            XtraMessageBox.Show(Me, "Μη Αναμενόμενο Σφάλμα (LUE_Pwlhths_EditValueChanged)." & vbNewLine & "Σφάλμα: " & ex.Message & " " & If(ex.InnerException IsNot Nothing, ex.InnerException.ToString, ""), "Μήνυμα Σφάλματος", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub
    ''' <summary>
    ''' Copies the selected movement purpose key into its code box.
    ''' </summary>
    Private Sub LUE_Skopos_Diakinhshs_EditValueChanged(sender As Object, e As EventArgs) Handles LUE_Skopos_Diakinhshs.EditValueChanged
        Try
            If LUE_Skopos_Diakinhshs.EditValue Is Nothing Then Exit Sub

            TXT_Skopos_Diakinhshs_Kwd.Text = LUE_Skopos_Diakinhshs.EditValue.ToString

        Catch ex As Exception
            If SplashScreenManager1.IsSplashFormVisible Then SplashScreenManager1.CloseWaitForm()
            XtraMessageBox.Show(Me, "Μη Αναμενόμενο Σφάλμα (LUE_Skopos_Diakinhshs_EditValueChanged)." & vbNewLine & "Σφάλμα: " & ex.Message & " " & If(ex.InnerException IsNot Nothing, ex.InnerException.ToString, ""), "Μήνυμα Σφάλματος", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub
    ''' <summary>
    ''' Copies the key into TXT_Apo_Kwd. Nothing leaves the box unchanged.
    ''' </summary>
    Private Sub LUE_Apo_EditValueChanged(sender As Object, e As EventArgs) Handles LUE_Apo.EditValueChanged
        Try
            If LUE_Apo.EditValue Is Nothing Then Exit Sub

            TXT_Apo_Kwd.Text = LUE_Apo.EditValue.ToString

        Catch ex As Exception
            If SplashScreenManager1.IsSplashFormVisible Then SplashScreenManager1.CloseWaitForm()
            XtraMessageBox.Show(Me, "Μη Αναμενόμενο Σφάλμα (LUE_Apo_EditValueChanged)." & vbNewLine & "Σφάλμα: " & ex.Message & " " & If(ex.InnerException IsNot Nothing, ex.InnerException.ToString, ""), "Μήνυμα Σφάλματος", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub
    ''' <summary>
    ''' LUE_Pros is set both from the customer defaults and by Fr_Load_List_Pros, and each of those
    ''' assignments lands here.
    ''' </summary>
    Private Sub LUE_Pros_EditValueChanged(sender As Object, e As EventArgs) Handles LUE_Pros.EditValueChanged
        Try
            If LUE_Pros.EditValue Is Nothing Then Exit Sub

            TXT_Pros_Kwd.Text = LUE_Pros.EditValue.ToString

        Catch ex As Exception
            If SplashScreenManager1.IsSplashFormVisible Then SplashScreenManager1.CloseWaitForm()
            XtraMessageBox.Show(Me, "Μη Αναμενόμενο Σφάλμα (LUE_Pros_EditValueChanged)." & vbNewLine & "Σφάλμα: " & ex.Message & " " & If(ex.InnerException IsNot Nothing, ex.InnerException.ToString, ""), "Μήνυμα Σφάλματος", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub
    ''' <summary>
    ''' Copies the vehicle lookup key into its code box.
    ''' </summary>
    Private Sub LUE_Oxhma_EditValueChanged(sender As Object, e As EventArgs) Handles LUE_Oxhma.EditValueChanged
        Try
            If LUE_Oxhma.EditValue Is Nothing Then Exit Sub

            TXT_Oxhma_Kwd.Text = LUE_Oxhma.EditValue.ToString

        Catch ex As Exception
            If SplashScreenManager1.IsSplashFormVisible Then SplashScreenManager1.CloseWaitForm()
            XtraMessageBox.Show(Me, "Μη Αναμενόμενο Σφάλμα (LUE_Oxhma_EditValueChanged)." & vbNewLine & "Σφάλμα: " & ex.Message & " " & If(ex.InnerException IsNot Nothing, ex.InnerException.ToString, ""), "Μήνυμα Σφάλματος", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub
    ''' <summary>
    ''' Copies the LUE_Katasthma key into TXT_Katasthma_Kwd.
    ''' </summary>
    Private Sub LUE_Katasthma_EditValueChanged(sender As Object, e As EventArgs) Handles LUE_Katasthma.EditValueChanged
        Try
            If LUE_Katasthma.EditValue Is Nothing Then Exit Sub

            TXT_Katasthma_Kwd.Text = LUE_Katasthma.EditValue.ToString

        Catch ex As Exception
            If SplashScreenManager1.IsSplashFormVisible Then SplashScreenManager1.CloseWaitForm()
            XtraMessageBox.Show(Me, "Μη Αναμενόμενο Σφάλμα (LUE_Katasthma_EditValueChanged)." & vbNewLine & "Σφάλμα: " & ex.Message & " " & If(ex.InnerException IsNot Nothing, ex.InnerException.ToString, ""), "Μήνυμα Σφάλματος", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub
    ''' <summary>
    ''' Also selects the same key in LUE_Eidos_Apothikh, so both lookups show the same warehouse.
    ''' Clearing the warehouse exits early and leaves LUE_Eidos_Apothikh unchanged.
    ''' </summary>
    Private Sub LUE_Apothikh_EditValueChanged(sender As Object, e As EventArgs) Handles LUE_Apothikh.EditValueChanged
        Try
            If LUE_Apothikh.EditValue Is Nothing Then Exit Sub

            TXT_Apothikh_Kwd.Text = LUE_Apothikh.EditValue.ToString

            LUE_Eidos_Apothikh.EditValue = LUE_Apothikh.EditValue

        Catch ex As Exception
            If SplashScreenManager1.IsSplashFormVisible Then SplashScreenManager1.CloseWaitForm()
            XtraMessageBox.Show(Me, "Μη Αναμενόμενο Σφάλμα (LUE_Apothikh_EditValueChanged)." & vbNewLine & "Σφάλμα: " & ex.Message & " " & If(ex.InnerException IsNot Nothing, ex.InnerException.ToString, ""), "Μήνυμα Σφάλματος", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub
    Private Sub LUE_Timokatalogos_EditValueChanged(sender As Object, e As EventArgs) Handles LUE_Timokatalogos.EditValueChanged
        Try
            If LUE_Timokatalogos.EditValue Is Nothing Then Exit Sub

            TXT_Timokatalogos_Kwd.Text = LUE_Timokatalogos.EditValue.ToString

            ' Only the text "Ναι" counts as prices that include VAT; any other value unchecks the
            ' box. CheckedChanged fires only when the state actually changes.
            If LUE_Timokatalogos.GetColumnValue("Περιέχει ΦΠΑ").ToString = "Ναι" Then
                CHK_Times_Me_FPA.Checked = True
            Else
                CHK_Times_Me_FPA.Checked = False
            End If

        Catch ex As Exception
            If SplashScreenManager1.IsSplashFormVisible Then SplashScreenManager1.CloseWaitForm()
            XtraMessageBox.Show(Me, "Μη Αναμενόμενο Σφάλμα (LUE_Timokatalogos_EditValueChanged)." & vbNewLine & "Σφάλμα: " & ex.Message & " " & If(ex.InnerException IsNot Nothing, ex.InnerException.ToString, ""), "Μήνυμα Σφάλματος", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub
    ''' <summary>
    ''' Rebuilds the totals whenever the VAT-inclusive flag changes. The VAT check runs first, then
    ''' Calc, then Fr_Calc_Synolo_Eidous, in that order.
    ''' </summary>
    Private Sub CHK_Times_Me_FPA_CheckedChanged(sender As Object, e As EventArgs) Handles CHK_Times_Me_FPA.CheckedChanged
        Try

            If CHK_Times_Me_FPA.Checked = False Then
                ' A Text inform message if the user has no permit to enable Energeies Epidotisis
                ' The option will be Disabled.
                TXT_Info_Epidot_FPA_Disabled.Text = "Δεν επιτρέπεται Επιδότηση. / Οι τιμές δεν περιέχουν Φ.Π.Α"
                ' When prices exclude VAT, both subsidy boxes are cleared, as the info text says
                ' subsidy is not allowed then. This happens before the recalculation below.
                CHK_Enhlhkas.Checked = False
                CHK_Anhlikos.Checked = False
            Else
                ' Checking the box again only clears the notice; the subsidy boxes stay unchecked
                ' until the user sets them.
                TXT_Info_Epidot_FPA_Disabled.Text = ""
            End If

            Fr_Check_Kathestws_FPA()
            Calc()
            Fr_Calc_Synolo_Eidous()

        Catch ex As Exception
            If SplashScreenManager1.IsSplashFormVisible Then SplashScreenManager1.CloseWaitForm()
            XtraMessageBox.Show(Me, "Μη Αναμενόμενο Σφάλμα (CHK_Times_Me_FPA_CheckedChanged)." & vbNewLine & "Σφάλμα: " & ex.Message & " " & If(ex.InnerException IsNot Nothing, ex.InnerException.ToString, ""), "Μήνυμα Σφάλματος", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

End Class
