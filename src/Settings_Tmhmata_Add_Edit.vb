' Form for adding or editing one row of m0_users_tmhmata (a description and a color) together with
' the users linked to it in m0_users_per_tmhma. On load, Fr_Load_Defaults binds a checked list to
' the users table, and in edit mode the stored row is read back and its linked users are ticked.
' BTN_OK_Click inserts or updates the row, then rewrites its user links from the ticked items.
' Callers set Do_Edit and Do_Edit_ID before showing the form, and can read Last_Inserted_ID after
' a successful add.
Imports DevExpress.XtraEditors

Public Class Settings_Tmhmata_Add_Edit

    ' ######### CULTURE ###################################################################################################################
    Private ReadOnly US_Culture As System.Globalization.CultureInfo = System.Globalization.CultureInfo.CreateSpecificCulture("En-Us")
    ' ######### DATA TABLES ###################################################################################################################
    Private ReadOnly TMP_DataSet As New DataSet

    ' ######### PUBLIC VARIABLES ##########################################################################################################
    Public Do_Edit As Boolean
    ''' <summary>
    ''' Key of the row being edited. After an insert it is set to the new key, so later saves target
    ''' that row.
    ''' </summary>
    Public Do_Edit_ID As Long
    ''' <summary>
    ''' Stays zero until an insert from this form returns a key.
    ''' </summary>
    Public Last_Inserted_ID As Long = 0

    Private Sub Settings_Tmhmata_Add_Edit_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Try
            ' The users list must exist before the edit lookup, because ticking maps user keys to
            ' row positions in the Xrhstes table.
            Fr_Load_Defaults()

            If Do_Edit Then
                ' GROUP_CONCAT joins the linked user keys into one comma-separated value, e.g.
                ' users 3 and 7 give "3,7". The LEFT JOIN keeps a row that has no users, leaving
                ' that value null.
                Dim SelectCommand As String = "SELECT
                    tmhmata.nr01                                AS `ID`,
                    tmhmata.perigrafh                           AS `Περιγραφή`,
                    tmhmata.xrwma                               AS `Χρώμα`,
                    GROUP_CONCAT(users_per_tmhma.m0_users_nr01) AS `Χρήστες Τμήματος`

                FROM [DEM_DB].m0_users_tmhmata          AS `tmhmata`
                LEFT JOIN [DEM_DB].m0_users_per_tmhma   AS `users_per_tmhma` ON tmhmata.nr01 = users_per_tmhma.m0_tmhmata_nr01
                WHERE tmhmata.nr01 = '" & Do_Edit_ID & "'
                GROUP BY tmhmata.nr01"

                ' A DataSet throws if a table with the same name is added twice, so any earlier
                ' copy is removed first.
                If TMP_DataSet.Tables.Contains("View_Main") Then
                    TMP_DataSet.Tables.Remove("View_Main")
                End If

                TMP_DataSet.Tables.Add(RETURN_TABLE(SelectCommand, "View_Main"))

                ' Any count other than one, including zero for a missing key, shows the message
                ' and closes the form through the cancel button.
                If TMP_DataSet.Tables("View_Main").Rows.Count <> 1 Then
                    XtraMessageBox.Show(Me, "Σφάλμα κατά την εύρεση δεδομένων. Βρέθηκαν περισσότερες από [1] εγγραφές.", "Μήνυμα Σφάλματος", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                    BTN_Cancel.PerformClick() ' CLOSE FORM
                    Exit Sub
                Else
                    Me.Text = "Επεξεργασία Τμήματος [" & Do_Edit_ID.ToString & "]"

                    TXT_Kwdikos.Text = Do_Edit_ID.ToString
                    TXT_Perigrafh.Text = TMP_DataSet.Tables("View_Main").Rows(0).Item("Περιγραφή").ToString
                    ' The color is stored as the text of a signed ARGB integer, e.g. "-16776961"
                    ' is 0xFF0000FF, opaque blue.
                    CPE_Xrwma.Color = Drawing.Color.FromArgb(CInt(TMP_DataSet.Tables("View_Main").Rows(0).Item("Χρώμα").ToString))

                    Dim List_Items() As String = Split(TMP_DataSet.Tables("View_Main").Rows(0).Item("Χρήστες Τμήματος").ToString, ",")
                    ' A null user list becomes "" after ToString, and splitting "" gives one empty
                    ' element, which this check skips.
                    If List_Items(0) <> "" Then
                        For Each ITEM_IDS As String In List_Items
                            ' A linked key absent from the loaded list, such as a user with
                            ' peg_nr01 not above zero, matches no row and stays unticked.
                            Dim Rows_Array() As DataRow = TMP_DataSet.Tables("Xrhstes").Select("[Κωδ.] = '" & ITEM_IDS & "'")
                            If Rows_Array.Length = 1 Then
                                ' The row index equals the item index because the checked list is
                                ' bound directly to this table in its current order.
                                Dim Idx As Integer = TMP_DataSet.Tables("Xrhstes").Rows.IndexOf(Rows_Array(0))
                                CHK_List_Xrhstes.SetItemCheckState(Idx, CheckState.Checked)
                            End If
                        Next
                    End If
                End If
            End If
        Catch ex As Exception
            XtraMessageBox.Show(Me, "Μη Αναμενόμενο Σφάλμα (Settings_Tmhmata_Add_Edit_Load)." & ControlChars.NewLine & "Σφάλμα: " & ex.Message & " " & (If(ex.InnerException IsNot Nothing, ex.InnerException.ToString, "")), "Μήνυμα Σφάλματος", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

    ' ##################################################################################
    ' ######################      FORM INITIAL CONTROL SETUP
    ' ##################################################################################

    Private Sub Fr_Load_Defaults()
        Try
            ' Lists only users with peg_nr01 above zero, sorted by nickname, showing "nickname
            ' (username)" with nr01 as the value.
            Dim SelectCommand As String = "
                SELECT
                    nr01                                    AS `Κωδ.`,
                    CONCAT(nickname, ' (', username, ')')   AS `Περιγραφή`
                FROM [DEM_DB].m0_users
                WHERE peg_nr01 > 0
                ORDER BY nickname"
            If TMP_DataSet.Tables.Contains("Xrhstes") Then TMP_DataSet.Tables.Remove("Xrhstes")
            TMP_DataSet.Tables.Add(RETURN_TABLE(SelectCommand, "Xrhstes"))

            CHK_List_Xrhstes.DisplayMember = "Περιγραφή"
            CHK_List_Xrhstes.ValueMember = "Κωδ."
            CHK_List_Xrhstes.DataSource = TMP_DataSet.Tables("Xrhstes")
        Catch ex As Exception
            XtraMessageBox.Show(Me, "Μη Αναμενόμενο Σφάλμα (Fr_Load_Defaults)." & ControlChars.NewLine & "Σφάλμα: " & ex.Message & " " & (If(ex.InnerException IsNot Nothing, ex.InnerException.ToString, "")), "Μήνυμα Σφάλματος", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

    Private Sub BTN_OK_Click(sender As Object, e As EventArgs) Handles BTN_OK.Click
        Dim do_next As Boolean = True
        Try
            ' An ARGB value of 0 (transparent black) is treated as no color chosen.
            If TXT_Perigrafh.Text = "" OrElse CPE_Xrwma.Color.ToArgb.ToString = "0" Then
                XtraMessageBox.Show(Me, "Δεν έχετε συμπληρώσει όλα τα απαραίτητα στοιχεία.", "Μήνυμα Σφάλματος", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                Exit Sub
            End If

            Select Case Do_Edit
                Case True
                    If do_next Then
                        ' GET_REM_For_ERP_Update supplies the trailing SET columns before WHERE.
                        ' The description is escaped first, then cut to 50 characters.
                        Dim SQL_Update As String = "UPDATE [DEM_DB].m0_users_tmhmata SET 
perigrafh = '" & String_Limit(EscapeSTR(TXT_Perigrafh.Text), 50) & "', 
xrwma     = '" & CPE_Xrwma.Color.ToArgb.ToString & "', 
" & GET_REM_For_ERP_Update() & "WHERE nr01 = '" & Do_Edit_ID & "'"
                        DATABASE_UPDATE(SQL_Update)
                    End If
                Case Else
                    ' The second statement makes the call return the key generated by this insert.
                    Dim SQL_Insert As String = "INSERT INTO [DEM_DB].m0_users_tmhmata (perigrafh, xrwma, remdate, remtime, remuser, remfdate, remftime, remfuser) VALUES ( 
'" & String_Limit(EscapeSTR(TXT_Perigrafh.Text), 50) & "', 
'" & CPE_Xrwma.Color.ToArgb.ToString & "', 
" & GET_REM_For_ERP_Insert() & "); SELECT LAST_INSERT_ID();"
                    Last_Inserted_ID = DATABASE_UPDATE_RETURN_LAST_ID(SQL_Insert)
                    ' The row now exists, so a later OK on this form updates it instead of inserting
                    ' another one.
                    Do_Edit = True
                    Do_Edit_ID = Last_Inserted_ID
            End Select

            ' Both branches leave Do_Edit True, so this resolves to Do_Edit_ID.
            Dim USE_ID = If(Do_Edit, Do_Edit_ID, Last_Inserted_ID)

            ' Links are replaced outright: all existing ones are deleted, then one row is inserted
            ' per ticked user. With nothing ticked, the row ends up with no users.
            DATABASE_DELETE("DELETE FROM [DEM_DB].m0_users_per_tmhma WHERE m0_tmhmata_nr01 = '" & USE_ID.ToString & "'")

            Dim KWDIKOI_XRHSTWN_LIST As New List(Of String)
            For I As Integer = 0 To CHK_List_Xrhstes.ItemCount - 1
                If CHK_List_Xrhstes.GetItemCheckState(I) = CheckState.Checked Then
                    ' GetItemValue reads the ValueMember column, so the user's nr01 key is what
                    ' gets stored.
                    DATABASE_UPDATE("INSERT INTO [DEM_DB].m0_users_per_tmhma (m0_tmhmata_nr01, m0_users_nr01, remdate, remtime, remuser, remfdate, remftime, remfuser) VALUES (
'" & USE_ID.ToString & "', 
'" & CHK_List_Xrhstes.GetItemValue(I).ToString & "', 
" & GET_REM_For_ERP_Insert() & ");")
                End If
            Next

            ' Setting DialogResult closes a modal form. On an exception it stays open, and OK can
            ' be pressed again.
            DialogResult = DialogResult.OK ' RESULT
        Catch ex As Exception
            XtraMessageBox.Show(Me, "Μη Αναμενόμενο Σφάλμα (BTN_OK_Click)." & ControlChars.NewLine & "Σφάλμα: " & ex.Message & " " & (If(ex.InnerException IsNot Nothing, ex.InnerException.ToString, "")), "Μήνυμα Σφάλματος", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

End Class
