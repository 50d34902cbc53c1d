' Dialog that adds or edits one i08 row, pairing a special code (pe02) with an item code (pe01)
' chosen from table i00. The caller sets Do_Edit and Do_Edit_ID, or optionally Kwdikos_Eidous,
' before showing the form. Load binds the item lookup through Fr_Load_Defaults and, when editing,
' reads the existing row. Choosing an item copies its code into TXT_Kwd_Eidous, which is what
' BTN_OK writes. BTN_OK rejects a special code already held by another row, then updates or
' inserts the row and returns DialogResult.OK.
Imports System.Globalization
Imports DevExpress.XtraEditors
Imports DevExpress.XtraEditors.Popup
Imports MySql.Data.MySqlClient

Public Class Eidikoi_Kwdikoi_Eidwn_Add_Edit
    ReadOnly US_Culture As CultureInfo = CultureInfo.CreateSpecificCulture("En-Us")
    ''' <summary>
    ''' Holds Lista_eidwn for the lookup and Eidikos_Kwdikos_Load for the edited row; each table is
    ''' removed by name before being added again, because a DataSet rejects a second table with the
    ''' same name.
    ''' </summary>
    ReadOnly TMP_DataSet As New DataSet
    Public Do_Edit As Boolean
    Public Do_Edit_ID As Integer
    ''' <summary>
    ''' Set to the new nr01 after an insert so the caller can read it; it stays 0 in edit mode.
    ''' </summary>
    Public Last_Inserted_ID As Long = 0
    ''' <summary>
    ''' Item code to preselect in add mode; it is ignored when editing.
    ''' </summary>
    Public Kwdikos_Eidous As String = ""

    Private Sub Eidikoi_Kwdikoi_Add_Edit_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Try
            ' The lookup must be bound first, or setting EditValue below would have no row to
            ' match.
            Call Fr_Load_Defaults()
            If Do_Edit = True Then
                Dim SQL_Query As String = "SELECT
                        i08.nr01                        AS `Κωδ.`,
                        i08.pe02                        AS `Ειδικός Κωδικός`,
                        i00.nr01                        AS `ΜΚ Είδους`,
                        i00.pno                         AS `Κωδικός Είδους`
                    FROM [PEG_DB].i08
                    LEFT JOIN [PEG_DB].i00 ON i08.pe01 = i00.pno
                    WHERE i08.nr01 = '" & Do_Edit_ID & "' "

                If TMP_DataSet.Tables.Contains("Eidikos_Kwdikos_Load") Then TMP_DataSet.Tables.Remove("Eidikos_Kwdikos_Load")
                TMP_DataSet.Tables.Add(RETURN_TABLE(SQL_Query, "Eidikos_Kwdikos_Load"))

                ' Zero rows also land here, so a missing record closes the form the same way as
                ' extra rows.
                If TMP_DataSet.Tables("Eidikos_Kwdikos_Load").Rows.Count <> 1 Then
                    XtraMessageBox.Show("Σφάλμα κατά την εύρεση δεδομένων. Βρέθηκαν περισσότερες από [1] εγγραφές.", "Μήνυμα Σφάλματος", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                    Close()
                Else
                    Text = "Επεξεργασία Εγγραφής [" & Do_Edit_ID.ToString & "]"
                    TXT_Kwdikos.Text = Do_Edit_ID.ToString

                    ' The item is fixed in edit mode. The value is set as a string because the
                    ' lookup's value column is CAST(pno AS CHAR), so a pno of 123 must be given as
                    ' "123" to match. Setting it fires EditValueChanged, which fills
                    ' TXT_Kwd_Eidous.
                    LUE_Eidh.Enabled = False
                    LUE_Eidh.EditValue = TMP_DataSet.Tables("Eidikos_Kwdikos_Load").Rows(0)("Κωδικός Είδους").ToString
                    TXT_Eidikos_Kwdikos.Text = TMP_DataSet.Tables("Eidikos_Kwdikos_Load").Rows(0)("Ειδικός Κωδικός").ToString
                End If
            Else
                ' Setting EditValue here also fills TXT_Kwd_Eidous through EditValueChanged.
                If Kwdikos_Eidous <> "" Then LUE_Eidh.EditValue = Kwdikos_Eidous
            End If
        Catch ex As Exception
            XtraMessageBox.Show("Μη Αναμενόμενο Σφάλμα (Eidikoi_Kwdikoi_Add_Edit_Load)." & vbNewLine & "Σφάλμα: " & ex.Message & " " & If(Not (ex.InnerException Is Nothing), ex.InnerException.ToString, ""), "Μήνυμα Σφάλματος", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Close()
        End Try
    End Sub

    Private Sub Fr_Load_Defaults()
        Try
            ' PopulateColumns creates the columns in this select order, and the widths below
            ' address them by index 0 to 3.
            Dim SQL_Query As String = "SELECT
                    nr01                            AS `ΜΚ`,
                    CAST(pno as CHAR)               AS `Κωδικός`,    
                    IF(p203 = True, 'Όχι', 'Ναι')   AS `Ενεργό`,
					CONCAT(pno, ' // ', name)       AS `Περιγραφή`
                FROM [PEG_DB].i00
                [%%Mono_Energa%%]
                ORDER BY name"
            ' The placeholder becomes either a filter on p203 or nothing, so unticking the box
            ' lists inactive items too.
            SQL_Query = SQL_Query.Replace("[%%Mono_Energa%%]", If(CHK_Mono_Energa.Checked = True, "WHERE p203 = False", ""))

            If TMP_DataSet.Tables.Contains("Lista_eidwn") Then TMP_DataSet.Tables.Remove("Lista_eidwn")
            TMP_DataSet.Tables.Add(RETURN_TABLE(SQL_Query, "Lista_eidwn"))

            LUE_Eidh.Properties.DisplayMember = "Περιγραφή"
            LUE_Eidh.Properties.ValueMember = "Κωδικός"
            LUE_Eidh.Properties.DataSource = TMP_DataSet.Tables("Lista_eidwn")
            LUE_Eidh.Properties.PopulateColumns()

            ' Without a window handle, the binding is kept but column sizing is skipped; the call
            ' from Load runs with the handle ready.
            If IsHandleCreated = False Then Exit Sub
            ' Widths scale with the main form's X_Ratio. With a ratio of 1.5, the description
            ' column is 375 pixels wide. The popup's minimum height stays 250 unscaled.
            LUE_Eidh.Properties.Columns(0).Width = 30 * My.Forms.MainForm.X_Ratio
            LUE_Eidh.Properties.Columns(1).Width = 50 * My.Forms.MainForm.X_Ratio
            LUE_Eidh.Properties.Columns(2).Width = 40 * My.Forms.MainForm.X_Ratio
            LUE_Eidh.Properties.Columns(3).Width = 250 * My.Forms.MainForm.X_Ratio
            LUE_Eidh.Properties.PopupFormMinSize = New Size(580 * My.Forms.MainForm.X_Ratio, 250)
        Catch ex As Exception
            XtraMessageBox.Show(Me, "Μη Αναμενόμενο Σφάλμα (Fr_Refresh_List_Eidwn)." & vbNewLine & "Σφάλμα: " & ex.Message & " " & If(Not (ex.InnerException Is Nothing), ex.InnerException.ToString, ""), "Μήνυμα Σφάλματος", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

    Private Sub CHK_Mono_Energa_CheckedChanged(sender As Object, e As EventArgs) Handles CHK_Mono_Energa.CheckedChanged
        Call Fr_Load_Defaults()
    End Sub

    Private Sub LUE_Eidh_EditValueChanged(sender As Object, e As EventArgs) Handles LUE_Eidh.EditValueChanged
        If LUE_Eidh.EditValue IsNot Nothing Then
            ' This textbox, not the lookup, supplies pe01 in BTN_OK.
            TXT_Kwd_Eidous.Text = LUE_Eidh.EditValue.ToString
        Else
            TXT_Kwd_Eidous.Text = ""
        End If
    End Sub

    Private Sub LUE_Eidh_CustomDrawCell(sender As Object, e As LookUpCustomDrawCellArgs) Handles LUE_Eidh.CustomDrawCell
        ' Selected rows keep their highlight, so the selection stays visible.
        If Not e.IsRowSelected AndAlso e.Column.Caption = "Ενεργό" AndAlso e.DisplayText = "Όχι" Then
            e.Appearance.BackColor = Color.Red
        End If
    End Sub

    Private Sub BTN_OK_Click(sender As Object, e As EventArgs) Handles BTN_OK.Click
        Dim Is_OK As Boolean = True
        Try
            If LUE_Eidh.EditValue Is Nothing OrElse LUE_Eidh.Text.ToString = "" Then
                XtraMessageBox.Show("Δεν έχετε συμπληρώσει όλα τα απαραίτητα πεδία", "Μήνυμα Σφάλματος", MessageBoxButtons.OK, MessageBoxIcon.Error)
                Exit Sub
            Else
                ' The code is cut to 50 characters, as it will be stored, so the test compares the
                ' same value. In edit mode the row's own nr01 is excluded, so saving an unchanged
                ' code passes. IFNULL turns a null pe01 into an empty string, which the check
                ' below treats as no match.
                Dim Returned_Value As String = RETURN_SINGLE_VALUE("SELECT
                    IFNULL(pe01, '')
                FROM [PEG_DB].i08
                WHERE pe02 = '" & MySqlHelper.EscapeString(String_Limit(TXT_Eidikos_Kwdikos.Text, 50)) & "'" & If(Do_Edit = True, " AND nr01 <> '" & MySqlHelper.EscapeString(TXT_Kwdikos.Text) & "'", ""))

                If Returned_Value <> "" Then
                    XtraMessageBox.Show("Ο Ειδικός Κωδικός υπάρχει ήδη στο είδος με κωδικό [" & Returned_Value & "].", "Μήνυμα Σφάλματος", MessageBoxButtons.OK, MessageBoxIcon.Error)
                    Exit Sub
                End If
            End If

            Select Case Do_Edit
                Case True
                    If Is_OK Then
                        DATABASE_UPDATE("UPDATE [PEG_DB].i08 SET 
pe01 = '" & MySqlHelper.EscapeString(TXT_Kwd_Eidous.Text) & "', 
pe02 = '" & MySqlHelper.EscapeString(String_Limit(TXT_Eidikos_Kwdikos.Text, 50)) & "', 
" & GET_REM_For_ERP_Update() & "WHERE nr01 = '" & Do_Edit_ID & "'")
                    End If
                Case False
                    ' The new key is found before the insert and kept for Last_Inserted_ID. pe020
                    ' is written as 1 and the other numeric columns as 0.
                    Dim Current_nr01 As Long = Find_New_NR01("i08")
                    DATABASE_UPDATE("INSERT INTO [PEG_DB].i08 (
                        nr01, pe01, pe02, pe020, pe03, i49p01, pe06, petim1, petim4, petim3, petim2,
                        remdate, remtime, remuser, remfdate, remftime, remfuser) VALUES (
'" & Current_nr01 & "', 
'" & MySqlHelper.EscapeString(TXT_Kwd_Eidous.Text) & "', 
'" & MySqlHelper.EscapeString(String_Limit(TXT_Eidikos_Kwdikos.Text, 50)) & "', 
'" & 1 & "', 
'" & 0 & "', 
'" & 0 & "', 
'" & 0 & "', 
'" & 0 & "', 
'" & 0 & "', 
'" & 0 & "', 
'" & 0 & "', 
" & GET_REM_For_ERP_Insert() & ")")
                    Last_Inserted_ID = Current_nr01
            End Select

            ' Setting DialogResult closes the modal form. On an exception it is not set, so the
            ' form stays open.
            DialogResult = DialogResult.OK
        Catch ex As Exception
            XtraMessageBox.Show("Μη Αναμενόμενο Σφάλμα (BTN_OK_Click)." & vbNewLine & "Σφάλμα: " & ex.Message & " " & If(Not (ex.InnerException Is Nothing), ex.InnerException.ToString, ""), "Μήνυμα Σφάλματος", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

    Private Sub BTN_Cancel_Click(sender As Object, e As EventArgs) Handles BTN_Cancel.Click
        ' Closing a modal form this way gives the caller Cancel, and Last_Inserted_ID stays 0.
        Close()
    End Sub
End Class
