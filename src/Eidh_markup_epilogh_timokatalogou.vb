' Lets the user pick one markup price list from a lookup and returns its code. When the window
' handle is created, the price-list rows are read into a table named "List" in a private DataSet.
' The Load handler binds the lookup to that table, so the query has to run first. The save button
' copies the chosen code into Return_ID. An empty result or any error sets DialogResult to Cancel,
' which closes the dialog when it is shown modally.
Imports DevExpress.XtraEditors
Imports MySql.Data.MySqlClient

Public Class Eidh_markup_epilogh_timokatalogou
    ''' <summary>
    ''' Shared between the HandleCreated and Load handlers: the first fills the "List" table and the
    ''' second binds to it.
    ''' </summary>
    Private ReadOnly TMP_DataSet As New DataSet
    ''' <summary>
    ''' Public so it can be read after the dialog closes; stays 0 unless a numeric code is saved.
    ''' </summary>
    Public Return_ID As Integer = 0

    'Create
    Private Sub Eidh_markup_epilogh_timokatalogou_HandleCreated(sender As Object, e As EventArgs) Handles Me.HandleCreated
        ' The column aliases become the table's column names, and Load binds to "Κωδ." and
        ' "Περιγραφή", so renaming an alias breaks the lookup. An existing "List" table is removed
        ' first because a second table with the same name cannot be added.
        Try
            'Set SQL
            Dim SQL_Sentence As String = "SELECT
                    nr01                                                                AS `Κωδ.`,
                    type                                                                AS `Περιγραφή`,
                    IF(Pedio_Timhs_Agoras = 'i00.timh1', 'Τιμή Κόστους', 'Τιμή Αγοράς') AS `Τιμή Βάσης (Αγοράς)`,
                    CONCAT(Min_Markup, '%')                                             AS `Markup`,
                    CONCAT('0€ - ', Max_Price_1, '€ -> ', Round_Decimals_1, ' Δεκαδικά /// ', Max_Price_1, '€ - ', Max_Price_2, '€ -> ', Round_Decimals_2, ' Δεδικαδικά /// ', Max_Price_2, '€ και άνω -> ', Round_Decimals_3, ' Δεδικαδικά') AS `Διαβάθμιση Στρογγυλοποίησης`
                FROM [DEM_DB].m0_eidh_markup_settings "

            'Delete If Exist
            If TMP_DataSet.Tables.Contains("List") Then TMP_DataSet.Tables.Remove("List")

            'Get Table
            TMP_DataSet.Tables.Add(RETURN_TABLE(SQL_Sentence, "List"))

            'Data Check
            If TMP_DataSet.Tables("List").Rows.Count < 1 Then
                'Show Msg
                XtraMessageBox.Show("Δεν βρέθηκαν τιμοκατάλογοι αποθήκης.", "Μήνυμα Ενημέρωσης", MessageBoxButtons.OK, MessageBoxIcon.Information)

                ' Setting DialogResult on a modal form closes it, so the user never sees an empty
                ' list.
                DialogResult = DialogResult.Cancel
            End If

        Catch ex As Exception
            'Show Msg
            XtraMessageBox.Show("Μη Αναμενόμενο Σφάλμα (Eidh_markup_epilogh_timokatalogou_HandleCreated)." & vbNewLine & "Σφάλμα: " & ex.Message & " " & If(ex.InnerException Is Nothing, "", ex.InnerException.ToString), "Μήνυμα Σφάλματος", MessageBoxButtons.OK, MessageBoxIcon.Error)

            DialogResult = DialogResult.Cancel
        End Try
    End Sub


    'Load
    Private Sub Eidh_markup_epilogh_timokatalogou_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Try
            With LUE_List.Properties
                .DisplayMember = "Περιγραφή"
                .ValueMember = "Κωδ."
                .DataSource = TMP_DataSet.Tables("List")
                ' PopulateColumns builds one lookup column per table column; the "Κωδ." column
                ' exists only after this call, so the width is set afterwards.
                .PopulateColumns()

                'Set Columns Widths
                .Columns("Κωδ.").Width = 20
            End With

        Catch ex As Exception
            'Show Msg
            XtraMessageBox.Show("Μη Αναμενόμενο Σφάλμα (Epilogh_Apo_Pinaka_Load)." & vbNewLine & "Σφάλμα: " & ex.Message & " " & If(ex.InnerException Is Nothing, "", ex.InnerException.ToString), "Μήνυμα Σφάλματος", MessageBoxButtons.OK, MessageBoxIcon.Error)

            DialogResult = DialogResult.Cancel
        End Try
    End Sub


    'Save
    Private Sub BTN_Save_Click(sender As Object, e As EventArgs) Handles BTN_Save.Click
        ' Return_ID changes only when the selection is non-null, non-empty and numeric; otherwise
        ' it keeps its earlier value.
        Try
            'Check If Row Is Selected
            If LUE_List.EditValue IsNot Nothing AndAlso LUE_List.EditValue.ToString <> "" AndAlso IsNumeric(LUE_List.EditValue) Then Return_ID = LUE_List.EditValue

        Catch ex As Exception
            'Show Msg
            XtraMessageBox.Show("Μη Αναμενόμενο Σφάλμα (BTN_Save_Click)." & vbNewLine & "Σφάλμα: " & ex.Message & " " & If(ex.InnerException Is Nothing, "", ex.InnerException.ToString), "Μήνυμα Σφάλματος", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub
End Class
