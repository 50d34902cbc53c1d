' Fills the document and store check-edit controls and their item lists from the first row of the
' Proepiloges table, so the form opens with the stored defaults selected.
Partial Public Class Timologhsh_EOPYY
    Inherits DevExpress.XtraEditors.XtraForm

#Region " ΟΙ ΡΟΥΤΙΝΕΣ ΤΗΣ ΜΟΡΦΗΣ " 
    Private Sub Fr_Load_Chk_Edit_Values()
        Try
            ' Only row 0 is read, so the table needs at least one row; an empty table throws and
            ' is reported below.
            CHK_Edit_Parastatika.EditValue = TMP_DataSet.Tables("Proepiloges").Rows(0).Item("Κωδ. Παραστατικού Λιανικής").ToString 'Παραστατικό Λιανικής
            CHK_Edit_Katasthmata.EditValue = TMP_DataSet.Tables("Proepiloges").Rows(0).Item("Κωδ. Καταστήματος").ToString            'Κατάστημα

            ' Each item is cleared before comparing, so afterwards only items whose value text
            ' equals the stored code stay checked.
            For i1 = 0 To REP_Lista_Parastatikwn.Items.Count - 1
                REP_Lista_Parastatikwn.Items(i1).CheckState = CheckState.Unchecked
                If REP_Lista_Parastatikwn.Items(i1).Value.ToString = TMP_DataSet.Tables("Proepiloges").Rows(0).Item("Κωδ. Παραστατικού Λιανικής").ToString Then
                    REP_Lista_Parastatikwn.Items(i1).CheckState = CheckState.Checked
                End If
            Next

            ' The store list gets the same clear-then-match pass, keyed on the stored store code.
            For i2 = 0 To REP_Katasthmata.Items.Count - 1
                REP_Katasthmata.Items(i2).CheckState = CheckState.Unchecked
                If REP_Katasthmata.Items(i2).Value.ToString = TMP_DataSet.Tables("Proepiloges").Rows(0).Item("Κωδ. Καταστήματος").ToString Then
                    REP_Katasthmata.Items(i2).CheckState = CheckState.Checked
                End If
            Next

        Catch ex As Exception
            ' The error is shown but not rethrown, so controls set before the failure keep their
            ' new values.
            DevExpress.XtraEditors.XtraMessageBox.Show("Μη Αναμενόμενο Σφάλμα (Fr_Load_Chk_Edit_Values)." & ControlChars.NewLine & "Σφάλμα: " & ex.Message & " " & If(ex.InnerException IsNot Nothing, ex.InnerException.ToString, ""), "Μήνυμα Σφάλματος", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub
#End Region

End Class
