' Lets the user create a new image gallery entry or edit an existing one in the m0_image_gallery
' table. The caller sets Do_Edit and Do_Edit_ID before the form loads. Load first fills the
' category lookup, then for an edit reads the matching row into the shared TMP_DataSet and shows
' its code, description, category and picture. Clicking the picture opens Image_Picker to replace
' it. OK validates the fields, encodes the picture as JPEG, and either updates the row or inserts
' a new one, keeping the new key in Last_Inserted_ID.
Imports System.Globalization
Imports DevExpress.XtraEditors
Public Class Image_Gallery_Add_Edit

    Private ReadOnly US_Culture As CultureInfo = CultureInfo.CreateSpecificCulture("En-Us")
    ''' <summary>
    ''' Holds the "Categories" and "Image" tables; each loader removes its table by name before
    ''' adding a fresh one, since adding a second table with the same name raises an error.
    ''' </summary>
    Private ReadOnly TMP_DataSet As New DataSet
    Public Do_Edit As Boolean 'True if it is an Edit True, Add False
    Public Do_Edit_ID As Integer
    ''' <summary>
    ''' Set only by an insert in BTN_OK, from the SELECT LAST_INSERT_ID() result; it stays 0 after
    ''' an edit or a cancel.
    ''' </summary>
    Public Last_Inserted_ID As Integer = 0

    Private Sub Image_Gallery_Add_Edit_Load(ByVal sender As Object, ByVal e As EventArgs) Handles MyBase.Load
        Try

            ' Categories are loaded first so the lookup has its data source before an edit assigns
            ' its EditValue.
            Fr_Load_Default_Values() 'Load Default Values

            Select Case Do_Edit
                Case True ' It is an edit.
                    Dim S_SQL_String As String = "SELECT
                    nr01                            AS `Κωδ.`,
                    name                            AS `Περιγραφή`,
                    category                        AS `Κατηγορία`,
                    pic                             AS `Εικόνα`
                    FROM [DEM_DB].m0_image_gallery
                    WHERE nr01 = '" & Do_Edit_ID & "'"

                    'Remove the DataTable in the DataSet if it Exists
                    If TMP_DataSet.Tables.Contains("Image") Then TMP_DataSet.Tables.Remove("Image")

                    'Add DataTable to DataSet 
                    TMP_DataSet.Tables.Add(RETURN_TABLE(S_SQL_String, "Image"))

                    ' Any count other than exactly one, including zero rows when Do_Edit_ID
                    ' matches nothing, takes Case Else, which warns and closes the form.
                    Select Case TMP_DataSet.Tables("Image").Rows.Count
                        Case 1
                            TXT_Kwdikos.Text = TMP_DataSet.Tables("Image").Rows(0).Item("Κωδ.").ToString
                            TXT_Perigrafh.Text = TMP_DataSet.Tables("Image").Rows(0).Item("Περιγραφή").ToString

                            ' EditValue is matched against the lookup's ValueMember "Κωδ."; a
                            ' non-numeric or null category leaves the lookup empty, and BTN_OK
                            ' then refuses to save until one is chosen.
                            If IsNumeric(TMP_DataSet.Tables("Image").Rows(0).Item("Κατηγορία")) = True Then LUE_Kathgoria.EditValue = CInt(TMP_DataSet.Tables("Image").Rows(0).Item("Κατηγορία"))

                            ' A DBNull in the picture column fails this cast and lands in the
                            ' Catch, which closes the form.
                            Using S_Stream As New IO.MemoryStream(CType(TMP_DataSet.Tables("Image").Rows(0).Item("Εικόνα"), Byte()))
                                ' Copying into a new Bitmap detaches the image from the stream,
                                ' which Image.FromStream needs kept open and which the Using block
                                ' disposes.
                                PictureEdit1.Image = New Bitmap(Image.FromStream(S_Stream))
                            End Using

                            ' For example, code 12 and description "Sunset" give "Επεξεργασία
                            ' Εικόνας [12 / Sunset]".
                            Me.Text = "Επεξεργασία Εικόνας [" & TXT_Kwdikos.Text & " / " & TXT_Perigrafh.Text & "]"

                        Case Else ' If <> 1 then error
                            XtraMessageBox.Show("Σφάλμα κατά την εύρεση δεδομένων. Βρέθηκαν περισσότερες από [1] εγγραφές.",
                           "Μήνυμα Σφάλματος", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                            BTN_Cancel_Click(BTN_Cancel, EventArgs.Empty)
                            Exit Sub
                    End Select

                Case False 'If it is a New Entry
                    Me.Text = "Προσθήκη Νέας Εικόνας"
                    TXT_Kwdikos.Text = "* Νέος *"

            End Select

        Catch ex As Exception
            XtraMessageBox.Show(Me, "Μη Αναμενόμενο Σφάλμα (Image_Gallery_Add_Edit_Load)." & vbNewLine &
                            "Σφάλμα: " & ex.Message & " " & If(ex.InnerException IsNot Nothing, ex.InnerException.ToString, ""),
                            "Μήνυμα Σφάλματος", MessageBoxButtons.OK, MessageBoxIcon.Hand)
            BTN_Cancel_Click(BTN_Cancel, EventArgs.Empty)
            Exit Sub
        End Try
    End Sub

    Private Sub Fr_Load_Default_Values()
        Try
            'Load Categories
            Dim S_SQL_String_Category As String = "
				SELECT
					Categories.nr01 AS `Κωδ.`,
					Categories.name AS `Περιγραφή`
				FROM [DEM_DB].m0_image_gallery_categories AS `Categories`
                GROUP BY Categories.nr01"

            'Remove the DataTable in the DataSet if it Exists
            If TMP_DataSet.Tables.Contains("Categories") = True Then TMP_DataSet.Tables.Remove("Categories")

            'Fill the DataSet
            TMP_DataSet.Tables.Add(RETURN_TABLE(S_SQL_String_Category, "Categories"))

            ' ValueMember makes EditValue the category code, which BTN_OK writes to the category
            ' column.
            LUE_Kathgoria.Properties.DisplayMember = "Περιγραφή"
            LUE_Kathgoria.Properties.ValueMember = "Κωδ."
            LUE_Kathgoria.Properties.DataSource = TMP_DataSet.Tables("Categories")
            ' PopulateColumns builds the lookup columns from the table, so the column width can
            ' only be set after it.
            LUE_Kathgoria.Properties.PopulateColumns()

            LUE_Kathgoria.Properties.Columns("Κωδ.").Width = 15 'Set the width of the Columns

        Catch ex As Exception
            XtraMessageBox.Show(Me, "Μη Αναμενόμενο Σφάλμα (Fr_Load_Categories)." & vbNewLine &
                            "Σφάλμα: " & ex.Message & " " & If(ex.InnerException IsNot Nothing, ex.InnerException.ToString, ""),
                            "Μήνυμα Σφάλματος", MessageBoxButtons.OK, MessageBoxIcon.Hand)
            ' Errors here only return from this method, so Load still goes on, with an empty
            ' category lookup.
            Exit Sub
        End Try

    End Sub

    Private Sub PictureEdit1_Click(ByVal sender As Object, ByVal e As EventArgs) Handles PictureEdit1.Click
        Try

            If PictureEdit1.Image IsNot Nothing Then
                ' The current picture is handed to the picker, tagged "Load", only when one
                ' exists.
                Image_Picker.PictureEdit1.Tag = "Load"
                Image_Picker.PictureEdit1.Image = PictureEdit1.Image
            End If

            If Image_Picker.ShowDialog() = Windows.Forms.DialogResult.OK Then
                If Image_Picker.PictureEdit1.Image IsNot Nothing Then
                    ' A picker closed with OK but without an image keeps the existing picture.
                    PictureEdit1.Image = Image_Picker.PictureEdit1.Image
                End If
            End If

        Catch ex As Exception
            XtraMessageBox.Show(Me, "Μη Αναμενόμενο Σφάλμα (PictureEdit1_Click): " & vbNewLine &
                                ex.Message, "Μήνυμα Σφάλματος",
                                MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
        Finally
            ' Disposing the default Image_Picker instance after every click, even on failure,
            ' means the next click gets a new instance.
            Image_Picker.Dispose()
        End Try
    End Sub

    Private Sub BTN_OK_Click(ByVal sender As Object, ByVal e As EventArgs) Handles BTN_OK.Click
        ' These checks run before the Try, so nothing is encoded or written until description,
        ' category and picture are all present.
        If TXT_Perigrafh.Text = "" Then XtraMessageBox.Show(Me, "Συμπληρώστε Πέριγραφή. Είναι υποχρεωτικό πεδίο.", "Μήνυμα Σφάλματος", MessageBoxButtons.OK, MessageBoxIcon.Hand) : Exit Sub
        If LUE_Kathgoria.EditValue Is Nothing Then XtraMessageBox.Show(Me, "Συμπληρώστε Κατηγορίας. Είναι υποχρεωτικό πεδίο.", "Μήνυμα Σφάλματος", MessageBoxButtons.OK, MessageBoxIcon.Hand) : Exit Sub
        If PictureEdit1.Image Is Nothing Then XtraMessageBox.Show(Me, "Δεν έχετε επιλέξει εικόνα", "Μήνυμα Σφάλματος", MessageBoxButtons.OK, MessageBoxIcon.Hand) : Exit Sub
        Try

            Dim S_Stream As New IO.MemoryStream
            ' Whatever format the picture came in, it is stored re-encoded as JPEG, with its width
            ' and height in their own columns.
            PictureEdit1.Image.Save(S_Stream, Drawing.Imaging.ImageFormat.Jpeg)
            Dim S_Buffer() As Byte = S_Stream.GetBuffer

            ' The update branch is taken when Do_Edit is True.
            If Do_Edit = True = True Then
                ' The text from GET_REM_For_ERP_Update sits between the height assignment and
                ' WHERE, so it has to complete the SET list; the image bytes travel as the
                ' @ImageStream parameter, not inside the SQL text.
                DATABASE_UPDATE_WITH_IMAGE("UPDATE [DEM_DB].m0_image_gallery SET 
name       = '" & MySql.Data.MySqlClient.MySqlHelper.EscapeString(TXT_Perigrafh.Text) & "', 
category  = '" & MySql.Data.MySqlClient.MySqlHelper.EscapeString(LUE_Kathgoria.EditValue.ToString) & "', 
pic            =  @ImageStream, 
width      = '" & PictureEdit1.Image.Width.ToString & "', 
height     = '" & PictureEdit1.Image.Height.ToString & "', 
" & GET_REM_For_ERP_Update() & "WHERE nr01 = '" & Do_Edit_ID & "'", S_Buffer)

            Else
                ' Eleven columns are named but only five values are written here, so
                ' GET_REM_For_ERP_Insert must supply the six rem values in the listed order; the
                ' trailing SELECT LAST_INSERT_ID() returns the new row's key in the same call.
                Dim S_SQL_String As String = "INSERT INTO [DEM_DB].m0_image_gallery (name, category, pic, width, height,
                        remdate, remtime, remuser, remfdate, remftime, remfuser) VALUES (
'" & MySql.Data.MySqlClient.MySqlHelper.EscapeString(TXT_Perigrafh.Text) & "', 
'" & MySql.Data.MySqlClient.MySqlHelper.EscapeString(LUE_Kathgoria.EditValue.ToString) & "', 
@ImageStream, 
'" & PictureEdit1.Image.Width.ToString & "', 
'" & PictureEdit1.Image.Height.ToString & "', 
" & GET_REM_For_ERP_Insert() & "); SELECT LAST_INSERT_ID();"
                Last_Inserted_ID = DATABASE_UPDATE_WITH_IMAGE_RETURN_LAST_ID(S_SQL_String, S_Buffer)
            End If

            ' Setting DialogResult closes the modal form; after an exception it stays unset, and
            ' the form remains open for another try.
            Me.DialogResult = Windows.Forms.DialogResult.OK

        Catch ex As Exception
            XtraMessageBox.Show(Me, "Μη Αναμενόμενο Σφάλμα (BTN_OK_Click)." & vbNewLine &
                        "Σφάλμα: " & ex.Message & " " & If(ex.InnerException IsNot Nothing, ex.InnerException.ToString, ""),
                        "Μήνυμα Σφάλματος", MessageBoxButtons.OK, MessageBoxIcon.Hand)
            Exit Sub
        End Try
    End Sub

    ''' <summary>
    ''' Also called from Load to close the form when loading fails.
    ''' </summary>
    Private Sub BTN_Cancel_Click(ByVal sender As Object, ByVal e As EventArgs) Handles BTN_Cancel.Click
        Me.Close()
    End Sub

End Class
