' Adds or edits one row of m1_akoustika_typoi: style, description, gallery picture, enabled flag,
' an optional ERP item charge with its discount, and a mandatory-material flag. On load,
' Fr_Load_Defaults first binds the item lookup to the i00 item list. In edit mode the row for
' Do_Edit_ID is then read and pushed into the controls, and this must come after the binding so
' the lookup can resolve the stored item key. The picture, charge checkbox and lookup handlers
' keep the key text boxes in step with what the user picks. BTN_OK_Click validates, runs an UPDATE
' or an INSERT built from those text boxes and controls, and closes with DialogResult.OK. The
' caller sets Do_Edit and Do_Edit_ID before showing the form and reads Last_Inserted_ID
' afterwards.
Imports System.Globalization
Imports DevExpress.XtraEditors
Public Class Settings_M1_Akoustika_Typoi_Add_Edit

    ''' <summary>
    ''' Used only to format the discount, so the SQL always gets a dot as decimal separator whatever
    ''' the machine's regional settings are.
    ''' </summary>
    Private ReadOnly US_Culture As CultureInfo = CultureInfo.CreateSpecificCulture("En-Us")

    ''' <summary>
    ''' Holds the "Eidh" table, which stays bound as the lookup's data source for the form's
    ''' lifetime, and the "Typoi" table with the row being edited.
    ''' </summary>
    Private ReadOnly TMP_DataSet As New DataSet

    ''' <summary>
    ''' True makes Load fetch and show row Do_Edit_ID and makes OK run an UPDATE on it; False leaves
    ''' the form empty and makes OK insert a new row.
    ''' </summary>
    Public Do_Edit As Boolean
    ''' <summary>
    ''' Key of the row to edit; it is read only when Do_Edit is True.
    ''' </summary>
    Public Do_Edit_ID As Integer
    ''' <summary>
    ''' Set only by a successful insert, so it stays 0 in edit mode or when the insert fails.
    ''' </summary>
    Public Last_Inserted_ID As Integer = 0

    ''' <summary>
    ''' Defaults load first so GLUE_Eidh_Apothikhs already has its data source when its EditValue is
    ''' set below; any exception is reported and the form stays open with whatever was filled so
    ''' far.
    ''' </summary>
    Private Sub Settings_M1_Akoustika_Typoi_Add_Edit_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Try
            '====================================================================
            ' Φόρτωση των προεπιλεγμένων ρυθμίσεων της φόρμας
            '====================================================================
            Fr_Load_Defaults()
            '====================================================================
            If Do_Edit Then
                '====================================================================
                Dim SQLvar As String =
                    "SELECT
                    m1_akoustika_typoi.nr01                 AS `Κωδ.`,
                    m1_akoustika_typoi.Styl                 AS `Στυλ`,
                    m1_akoustika_typoi.name                 AS `Περιγραφή`,
                    m1_akoustika_typoi.picture              AS `ΜΚ Εικόνας`,
                    m0_image_gallery.pic                    AS `Εικόνα`,
                    m1_akoustika_typoi.enabled              AS `Ενεργό`,
                    m1_akoustika_typoi.xrewsh_eidous_erp    AS `Ενεργή Χρέωση Είδους ERP`,
                    m1_akoustika_typoi.mk_eidous_erp        AS `ΜΚ Είδους ERP`,
                    m1_akoustika_typoi.kwd_eidous_erp       AS `Κωδ. Είδους ERP`,
                    m1_akoustika_typoi.ekptwsh              AS `Έκπτωση`,
                    m1_akoustika_typoi.Needs_Yliko          AS `Υποχρεωτικό Υλικό`

                FROM [DEM_DB].m1_akoustika_typoi
                LEFT JOIN [DEM_DB].m0_image_gallery ON m1_akoustika_typoi.picture = m0_image_gallery.nr01
                WHERE m1_akoustika_typoi.nr01 = '" & Do_Edit_ID & "'"
                '====================================================================
                If TMP_DataSet.Tables.Contains("Typoi") Then TMP_DataSet.Tables.Remove("Typoi")
                ' Any earlier "Typoi" table is removed on the line above because
                ' DataSet.Tables.Add throws on a duplicate table name.
                TMP_DataSet.Tables.Add(RETURN_TABLE(SQLvar, "Typoi"))
                '====================================================================
                If TMP_DataSet.Tables("Typoi").Rows.Count <> 1 Then
                    '====================================================================
                    XtraMessageBox.Show(Me, "Σφάλμα κατά την εύρεση δεδομένων. Βρέθηκαν περισσότερες από [1] εγγραφές.",
                                        "Μήνυμα Σφάλματος", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                    '====================================================================
                    BTN_Cancel.PerformClick()
                    '====================================================================
                    Exit Sub
                    '====================================================================
                Else
                    '====================================================================
                    Me.Text = "Επεξεργασία Τύπου [" & Do_Edit_ID.ToString & "]"
                    '====================================================================
                    TXT_Kwdikos.Text = Do_Edit_ID.ToString
                    ' The code box shows the edit key itself; every other field comes from the
                    ' single returned row.
                    Combo_Styl.Text = TMP_DataSet.Tables("Typoi").Rows(0).Item("Στυλ").ToString
                    TXT_Perigrafh.Text = TMP_DataSet.Tables("Typoi").Rows(0).Item("Περιγραφή").ToString
                    TXT_Kwdikos_Eikonas.Text = TMP_DataSet.Tables("Typoi").Rows(0).Item("ΜΚ Εικόνας").ToString
                    ' CBool here, and CInt/CDec below, throw on a DBNull column, which jumps to
                    ' the Catch and leaves the remaining controls unfilled.
                    CHK_Enabled.Checked = CBool(TMP_DataSet.Tables("Typoi").Rows(0).Item("Ενεργό"))
                    '====================================================================
                    CHK_Xrewsh_Eidous.Checked = CBool(TMP_DataSet.Tables("Typoi").Rows(0).Item("Ενεργή Χρέωση Είδους ERP"))
                    ' Setting the charge checkbox above raises CHK_Xrewsh_Eidous_CheckedChanged
                    ' when its value changes, and on False that handler clears the lookup, code
                    ' and discount; these lines run afterwards and overwrite those values with the
                    ' stored ones, while the read-only states stay as the handler set them.
                    TXT_MK_Eidous_ERP.Text = TMP_DataSet.Tables("Typoi").Rows(0).Item("ΜΚ Είδους ERP").ToString
                    TXT_Kwdikos_Eidous_ERP.Text = TMP_DataSet.Tables("Typoi").Rows(0).Item("Κωδ. Είδους ERP").ToString
                    ' Setting EditValue raises GLUE_Eidh_Apothikhs_EditValueChanged, which
                    ' rewrites the ERP key and code boxes from the lookup row; a stored key of -1
                    ' is skipped there, so the values loaded just above remain.
                    GLUE_Eidh_Apothikhs.EditValue = CInt(TMP_DataSet.Tables("Typoi").Rows(0).Item("ΜΚ Είδους ERP"))
                    SPIN_Ekptwsh.Value = CDec(TMP_DataSet.Tables("Typoi").Rows(0).Item("Έκπτωση"))
                    '====================================================================
                    CHK_Force_Yliko.Checked = CBool(TMP_DataSet.Tables("Typoi").Rows(0).Item("Υποχρεωτικό Υλικό"))
                    '====================================================================
                    If TMP_DataSet.Tables("Typoi").Rows(0).Item("ΜΚ Εικόνας").ToString <> "-1" Then
                        '====================================================================
                        Using MS As New System.IO.MemoryStream(CType(TMP_DataSet.Tables("Typoi").Rows(0).Item("Εικόνα"), Byte())), Src_Image As Image = Image.FromStream(MS)
                            '====================================================================
                            Dim Old_Image As Image = PIC_Typos.Image
                            ' A Bitmap copy is taken because an image read with Image.FromStream
                            ' needs its stream kept open, and the stream is disposed at End Using;
                            ' the old image is disposed only after the swap, so the control never
                            ' shows a disposed image.
                            PIC_Typos.Image = New Bitmap(Src_Image)
                            If Old_Image IsNot Nothing Then Old_Image.Dispose()
                            '====================================================================
                        End Using
                        '====================================================================
                    End If
                    '====================================================================
                End If
            End If
            '====================================================================
        Catch ex As Exception
            '====================================================================
            XtraMessageBox.Show(Me, "Μη Αναμενόμενο Σφάλμα (Settings_M1_Akoustika_Typoi_Add_Edit_Load)." & vbCrLf &
                                "Σφάλμα: " & ex.Message & " " & If(ex.InnerException IsNot Nothing, ex.InnerException.ToString, ""),
                                "Μήνυμα Σφάλματος", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Exit Sub
            '====================================================================
        End Try
        '====================================================================
    End Sub

    ''' <summary>
    ''' Loads the whole item list, ordered by name, and binds it to the lookup so that ΜΚ is the
    ''' stored value and Περιγραφή is the shown text.
    ''' </summary>
    Private Sub Fr_Load_Defaults()
        Try
            '====================================================================
            Dim Load_SQLvar As String =
                "SELECT
                    nr01    AS `ΜΚ`,
                    pno     AS `Κωδ.`,
                    name    AS `Περιγραφή`
                FROM [PEG_DB].i00
                ORDER BY name"
            '====================================================================
            If TMP_DataSet.Tables.Contains("Eidh") Then TMP_DataSet.Tables.Remove("Eidh")
            ' The previous "Eidh" table is removed first for the same duplicate-name reason as in
            ' Load.
            TMP_DataSet.Tables.Add(RETURN_TABLE(Load_SQLvar, "Eidh"))
            '====================================================================
            GLUE_Eidh_Apothikhs.Properties.DisplayMember = "Περιγραφή"
            GLUE_Eidh_Apothikhs.Properties.ValueMember = "ΜΚ"
            GLUE_Eidh_Apothikhs.Properties.DataSource = TMP_DataSet.Tables("Eidh")
            ' PopulateViewColumns builds the popup grid columns from the bound table, so it must
            ' run before the Columns lookups by name below.
            GLUE_Eidh_Apothikhs.Properties.PopulateViewColumns()
            ' Sizes scale with MainForm.X_Ratio; for example, a ratio of 1.5 gives a 675 by 450
            ' popup and column widths of 75, 75 and 390.
            GLUE_Eidh_Apothikhs.Properties.PopupFormMinSize = New Size(CInt(450 * MainForm.X_Ratio), CInt(300 * MainForm.X_Ratio))
            GLUE_Eidh_Apothikhs.Properties.View.Columns("ΜΚ").Width = CInt(50 * MainForm.X_Ratio)
            GLUE_Eidh_Apothikhs.Properties.View.Columns("Κωδ.").Width = CInt(50 * MainForm.X_Ratio)
            GLUE_Eidh_Apothikhs.Properties.View.Columns("Περιγραφή").Width = CInt(260 * MainForm.X_Ratio)
            '====================================================================
        Catch ex As Exception
            '====================================================================
            XtraMessageBox.Show(Me, "Μη Αναμενόμενο Σφάλμα (Fr_Load_Defaults)." & vbCrLf &
                                "Σφάλμα: " & ex.Message & " " & If(ex.InnerException IsNot Nothing, ex.InnerException.ToString, ""),
                                "Μήνυμα Σφάλματος", MessageBoxButtons.OK, MessageBoxIcon.Error)
            '====================================================================
        End Try
    End Sub

    ''' <summary>
    ''' Opens Image_Set and, when a picture is chosen, stores its key in TXT_Kwdikos_Eikonas and
    ''' loads its bytes from the gallery into PIC_Typos.
    ''' </summary>
    Private Sub BTN_Load_Picture_Click(sender As Object, e As EventArgs) Handles BTN_Load_Picture.Click
        Try
            If Image_Set.ShowDialog = DialogResult.OK Then
                Dim New_Picture_Id As Integer
                ' A -1 from the dialog means nothing was selected, so the current picture and key
                ' stay as they are.
                New_Picture_Id = CInt(Image_Set.Selected_Image_Nr01)
                If New_Picture_Id = -1 Then
                    Exit Sub
                Else
                    '====================================================================
                    TXT_Kwdikos_Eikonas.Text = New_Picture_Id.ToString
                    '====================================================================
                    Dim SQLvar As String = "SELECT Pic FROM [DEM_DB].m0_image_gallery WHERE nr01 = '" & New_Picture_Id & "'"
                    ' Rows(0) expects the key to exist in the gallery; an empty result throws into
                    ' the Catch after the key text box has already been changed.
                    Dim TMP_DataRow As DataRow = RETURN_TABLE(SQLvar, "Picture").Rows(0)
                    '====================================================================
                    Using MS As New System.IO.MemoryStream(CType(TMP_DataRow("Pic"), Byte())), Src_Image As Image = Image.FromStream(MS)
                        '====================================================================
                        Dim Old_Image As Image = PIC_Typos.Image
                        ' Same copy-then-dispose swap as in Load.
                        PIC_Typos.Image = New Bitmap(Src_Image)
                        If Old_Image IsNot Nothing Then Old_Image.Dispose()
                        '====================================================================
                    End Using
                    '====================================================================
                End If
            End If

        Catch ex As Exception
            XtraMessageBox.Show(Me, "Μη Αναμενόμενο Σφάλμα (On_Image_Set_ItemClick)." & vbCrLf &
                                "Σφάλμα: " & ex.Message & " " & If(ex.InnerException IsNot Nothing, ex.InnerException.ToString, ""),
                                "Μήνυμα Σφάλματος", MessageBoxButtons.OK, MessageBoxIcon.Error)
        Finally
            ' Finally runs on every path, including a cancelled dialog and the early Exit Sub for
            ' no selection.
            Image_Set.Dispose()
        End Try
    End Sub

    ''' <summary>
    ''' Resets the picture key when the picture is cleared; -1 is the same no-picture marker that
    ''' Load checks and OK saves.
    ''' </summary>
    Private Sub PIC_Typos_EditValueChanged(sender As Object, e As EventArgs) Handles PIC_Typos.EditValueChanged
        Try
            '====================================================================
            ' Αν αφαιρέθηκε η εικόνα του Τύπου κατά την επεξεργασία, επαναφέρει την
            ' τιμή της ΜΚ της εικόνας σε ≈ "-1"
            '====================================================================
            If PIC_Typos.Image Is Nothing Then TXT_Kwdikos_Eikonas.Text = "-1"
        Catch ex As Exception
            XtraMessageBox.Show("Μη Αναμενόμενο Σφάλμα (PIC_Typos_EditValueChanged)." & vbCrLf &
                                "Σφάλμα: " & ex.Message & " " & If(ex.InnerException IsNot Nothing, ex.InnerException.ToString, ""),
                                "Μήνυμα Σφάλματος", MessageBoxButtons.OK, MessageBoxIcon.Error)
            '====================================================================
        End Try
    End Sub

    ''' <summary>
    ''' Unchecking clears the item choice and locks the discount at 0, which matches the -1, -1 and
    ''' 0 that OK writes when the charge is off; checking only unlocks the controls and does not
    ''' restore earlier values.
    ''' </summary>
    Private Sub CHK_Xrewsh_Eidous_CheckedChanged(sender As Object, e As EventArgs) Handles CHK_Xrewsh_Eidous.CheckedChanged
        Try
            '====================================================================
            ' Ενεργοποίηση / Απενεργοποίηση της λίστας επιλογής Είδους Χρέωσης ERP
            ' βάσει της κατάστασης του checkbox Χρέωση Είδους
            '====================================================================
            Select Case CHK_Xrewsh_Eidous.Checked
                Case True
                    GLUE_Eidh_Apothikhs.Enabled = True
                    GLUE_Eidh_Apothikhs.Properties.ReadOnly = False
                    SPIN_Ekptwsh.ReadOnly = False
                Case Else
                    GLUE_Eidh_Apothikhs.Enabled = False
                    GLUE_Eidh_Apothikhs.Properties.ReadOnly = True
                    TXT_Kwdikos_Eidous_ERP.Text = "[Δεν έχετε επιλέξει Είδος]"
                    ' This raises the lookup's change handler, which ignores Nothing, so the
                    ' placeholder code set just above is kept.
                    GLUE_Eidh_Apothikhs.EditValue = Nothing
                    SPIN_Ekptwsh.ReadOnly = True
                    SPIN_Ekptwsh.Value = 0
            End Select
            '====================================================================
        Catch ex As Exception
            '====================================================================
            XtraMessageBox.Show(Me, "Μη Αναμενόμενο Σφάλμα (CHK_Xrewsh_Eidous_CheckedChanged)." & vbCrLf &
                                "Σφάλμα: " & ex.Message & " " & If(ex.InnerException IsNot Nothing, ex.InnerException.ToString, ""),
                                "Μήνυμα Σφάλματος", MessageBoxButtons.OK, MessageBoxIcon.Error)
            '====================================================================
        End Try
    End Sub

    ''' <summary>
    ''' Copies the selected item's key and code into the two text boxes that OK saves, because OK
    ''' reads them rather than the lookup.
    ''' </summary>
    Private Sub GLUE_Eidh_Apothikhs_EditValueChanged(sender As Object, e As EventArgs) Handles GLUE_Eidh_Apothikhs.EditValueChanged
        Try
            '====================================================================
            ' Για μη επιλεγμένο Είδος, το EditValue είναι ≈ Nothing
            ' Για επιλεγμένο Είδος, το EditValue είναι ΜΚ του Είδους
            '====================================================================
            If GLUE_Eidh_Apothikhs.EditValue IsNot Nothing AndAlso
               IsNumeric(GLUE_Eidh_Apothikhs.EditValue) Then
                '====================================================================
                If CInt(GLUE_Eidh_Apothikhs.EditValue) > -1 Then
                    '====================================================================
                    TXT_MK_Eidous_ERP.Text = GLUE_Eidh_Apothikhs.EditValue.ToString
                    ' GetSelectedDataRow returns the bound Eidh row whose ΜΚ equals EditValue; if
                    ' no row matches, the Item call below fails and the Catch reports it.
                    Dim EidosDRV As DataRowView = CType(GLUE_Eidh_Apothikhs.GetSelectedDataRow, DataRowView)
                    TXT_Kwdikos_Eidous_ERP.Text = EidosDRV.Item("Κωδ.").ToString
                    '====================================================================
                End If
                '====================================================================
            End If
            '====================================================================
        Catch ex As Exception
            XtraMessageBox.Show(Me, "Μη Αναμενόμενο Σφάλμα (GLUE_Eidh_Apothikhs_EditValueChanged)." & vbCrLf &
                                "Σφάλμα: " & ex.Message & " " & If(ex.InnerException IsNot Nothing, ex.InnerException.ToString, ""),
                                "Μήνυμα Σφάλματος", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

    Private Sub BTN_OK_Click(sender As Object, e As EventArgs) Handles BTN_OK.Click
        Try
            ' Style and description are required; while either is empty nothing is saved and the
            ' form stays open.
            If TXT_Perigrafh.Text = "" OrElse Combo_Styl.Text = "" Then
                XtraMessageBox.Show(Me, "Δεν έχετε συμπληρώσει όλα τα απαραίτητα στοιχεία.",
                                    "Μήνυμα Σφάλματος", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                Exit Sub
            End If
            If CHK_Xrewsh_Eidous.Checked Then
                ' CInt of Nothing would give 0, so Nothing is tested on its own; a negative value
                ' is the -1 no-item marker.
                If GLUE_Eidh_Apothikhs.EditValue Is Nothing OrElse CInt(GLUE_Eidh_Apothikhs.EditValue) < 0 Then
                    XtraMessageBox.Show(Me, "Έχετε ενεργοποιήσει την χρέωση είδους κατά τις παραγγελίες B2B " &
                                            "αλλά δεν έχετε επιλέξει είδος προς χρέωση.",
                                         "Μήνυμα Σφάλματος", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                    Exit Sub
                End If
            End If
            '====================================================================
            Select Case Do_Edit
                Case True
                    ' Booleans are concatenated unquoted as VB text, True or False. With the
                    ' charge off, item key and code are written as -1 and the discount as 0,
                    ' whatever the controls show. The discount is formatted F2 in US culture, so
                    ' 12.5 becomes 12.50, not 12,50. A non-numeric picture key is saved as -1.
                    ' GET_REM_For_ERP_Update supplies the text placed just before WHERE.
                    DATABASE_UPDATE("UPDATE [DEM_DB].m1_akoustika_typoi SET 
styl              = '" & EscapeSTR(Combo_Styl.Text) & "', 
name              = '" & EscapeSTR(TXT_Perigrafh.Text) & "', 
picture           = '" & If(IsNumeric(TXT_Kwdikos_Eikonas.Text), TXT_Kwdikos_Eikonas.Text, "-1") & "', 
enabled           =  " & CHK_Enabled.Checked & ", 
xrewsh_eidous_erp =  " & CHK_Xrewsh_Eidous.Checked & ", 
mk_eidous_erp     = '" & If(CHK_Xrewsh_Eidous.Checked = False, "-1", EscapeSTR(TXT_MK_Eidous_ERP.Text)) & "', 
kwd_eidous_erp    = '" & If(CHK_Xrewsh_Eidous.Checked = False, "-1", EscapeSTR(TXT_Kwdikos_Eidous_ERP.Text)) & "', 
ekptwsh           = '" & If(CHK_Xrewsh_Eidous.Checked = False, "0", CDec(SPIN_Ekptwsh.EditValue).ToString("F2", US_Culture.NumberFormat)) & "', 
Needs_Yliko       =  " & CHK_Force_Yliko.Checked & ", 
" & GET_REM_For_ERP_Update() & "WHERE nr01 = '" & Do_Edit_ID & "'")
                Case Else
                    ' Same values as the update plus the six rem columns from
                    ' GET_REM_For_ERP_Insert; the trailing SELECT LAST_INSERT_ID() returns the new
                    ' key from the same batch.
                    Dim SQLvar As String =
                        "INSERT INTO [DEM_DB].m1_akoustika_typoi (styl, name, picture, enabled, xrewsh_eidous_erp, mk_eidous_erp, kwd_eidous_erp, ekptwsh, Needs_Yliko,
                        remdate, remtime, remuser, remfdate, remftime, remfuser) VALUES ( 
'" & EscapeSTR(Combo_Styl.Text) & "', 
'" & EscapeSTR(TXT_Perigrafh.Text) & "', 
'" & If(IsNumeric(TXT_Kwdikos_Eikonas.Text), TXT_Kwdikos_Eikonas.Text, "-1") & "', 
 " & CHK_Enabled.Checked & ", 
 " & CHK_Xrewsh_Eidous.Checked & ", 
'" & If(CHK_Xrewsh_Eidous.Checked = False, "-1", EscapeSTR(TXT_MK_Eidous_ERP.Text)) & "', 
'" & If(CHK_Xrewsh_Eidous.Checked = False, "-1", EscapeSTR(TXT_Kwdikos_Eidous_ERP.Text)) & "', 
'" & If(CHK_Xrewsh_Eidous.Checked = False, "0", CDec(SPIN_Ekptwsh.EditValue).ToString("F2", US_Culture.NumberFormat)) & "', 
 " & CHK_Force_Yliko.Checked & ", 
" & GET_REM_For_ERP_Insert() & "); SELECT LAST_INSERT_ID();"
                    ' Kept for the caller, for example to select the new type after the dialog
                    ' closes.
                    Last_Inserted_ID = DATABASE_UPDATE_RETURN_LAST_ID(SQLvar)
            End Select
            ' Reached only after the save succeeds, so any exception leaves the dialog open with
            ' the user's input intact.
            Me.DialogResult = DialogResult.OK
        Catch ex As Exception
            XtraMessageBox.Show(Me, "Μη Αναμενόμενο Σφάλμα (BTN_OK_Click)." & vbCrLf &
                                "Σφάλμα: " & ex.Message & " " & If(ex.InnerException IsNot Nothing, ex.InnerException.ToString, ""),
                                "Μήνυμα Σφάλματος", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub
End Class
