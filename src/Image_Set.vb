' Lets the user pick one image from a database-backed gallery, grouped by category. On load, a
' lookup is filled with each category and its image count, and the first category is selected.
' Each category change rebuilds the gallery by reading that category's images one at a time.
' Clicking an item stores its code in Selected_Image_Nr01. Save or a double-click closes the
' dialog with OK only once an image has been picked, so callers read Selected_Image_Nr01 after an
' OK result.
Imports System.IO
Imports DevExpress.Utils
Imports DevExpress.XtraBars.Ribbon
Imports DevExpress.XtraBars.Ribbon.Gallery
Imports DevExpress.XtraEditors

Public Class Image_Set
    ''' <summary>
    ''' Holds the "Categories" and "List" tables. Each table is removed before it is re-added
    ''' because adding a duplicate table name to a DataSet throws.
    ''' </summary>
    Private ReadOnly TMP_DataSet As New DataSet
    ''' <summary>
    ''' Code of the clicked gallery item. Empty means nothing is selected, and it is reset on every
    ''' category change.
    ''' </summary>
    Public Selected_Image_Nr01 As String = ""
    Private Sub Image_Set_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Try
            ' The LEFT JOIN keeps categories that have no images, and COUNT over Images.nr01 gives
            ' them 0.
            Dim QueryText As String = "SELECT
                    Categories.nr01     AS `Κωδικός`,
                    Categories.name     AS `Περιγραφή`,
                    COUNT(Images.nr01)  AS `Σύνολο Εικόνων`
                FROM [DEM_DB].m0_image_gallery_Categories AS `Categories`
                LEFT JOIN [DEM_DB].m0_image_gallery AS `Images` ON Categories.nr01 = Images.category
                GROUP BY Categories.nr01"

            If TMP_DataSet.Tables.Contains("Categories") Then TMP_DataSet.Tables.Remove("Categories")
            TMP_DataSet.Tables.Add(RETURN_TABLE(QueryText, "Categories"))

            LUE_Kathgories.Properties.DisplayMember = "Περιγραφή"
            LUE_Kathgories.Properties.ValueMember = "Κωδικός"
            LUE_Kathgories.Properties.DataSource = TMP_DataSet.Tables("Categories")
            ' PopulateColumns builds the lookup columns from the table, so the count column exists
            ' only after this call and before its width is set.
            LUE_Kathgories.Properties.PopulateColumns()
            LUE_Kathgories.Properties.Columns("Σύνολο Εικόνων").Width = 80

            ' Setting the index changes EditValue and fires the handler below, which fills the
            ' gallery with the first category. An empty table leaves the gallery empty.
            If TMP_DataSet.Tables("Categories").Rows.Count > 0 Then LUE_Kathgories.ItemIndex = 0

        Catch ex As Exception
            XtraMessageBox.Show("Μη Αναμενόμενο Σφάλμα (Apothikh_Eidh_Set_Image_Load)." & vbCrLf & "Σφάλμα: " & ex.Message & " " & If(ex.InnerException IsNot Nothing, ex.InnerException.ToString, ""), "Μήνυμα Σφάλματος", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub
    Private Sub LUE_Kathgories_EditValueChanged(sender As Object, e As EventArgs) Handles LUE_Kathgories.EditValueChanged
        Try
            ' Clearing before the empty-text check means a cleared lookup leaves no group and no
            ' selection.
            Image_Gallery.Gallery.Groups.Clear()
            Selected_Image_Nr01 = ""
            If LUE_Kathgories.Text = "" Then Exit Sub

            Dim Selectedgroup = New GalleryItemGroup With {.Caption = LUE_Kathgories.Text}
            Image_Gallery.Gallery.Groups.Add(Selectedgroup)

            Dim QueryText As String = "SELECT
                    nr01    AS `Κωδικός`,
                    name    AS `Περιγραφή`
                FROM [DEM_DB].m0_image_gallery
                WHERE Category = '" & MySql.Data.MySqlClient.MySqlHelper.EscapeString(LUE_Kathgories.EditValue.ToString) & "'"

            If TMP_DataSet.Tables.Contains("List") Then TMP_DataSet.Tables.Remove("List")
            TMP_DataSet.Tables.Add(RETURN_TABLE(QueryText, "List"))

            For Each row As DataRow In TMP_DataSet.Tables("List").Rows
                ' One query per image, so a category with 5 images costs 6 queries in total.
                Dim QueryImage As String = "SELECT Pic FROM [DEM_DB].m0_image_gallery WHERE nr01 = '" & MySql.Data.MySqlClient.MySqlHelper.EscapeString(row("Κωδικός").ToString) & "' LIMIT 1"
                Using Ms As New MemoryStream(RETURN_IMAGE_STREAM(QueryImage))
                    Dim Image01 As Image
                    ' Image.FromStream needs its stream kept open for the image's lifetime, so the
                    ' copy into a new Bitmap is what allows Ms to be disposed.
                    Using TmpImage As Image = Image.FromStream(Ms)
                        Image01 = New Bitmap(TmpImage)
                    End Using
                    ' Tag carries the item code read on click, and the description is used as both
                    ' caption and Value.
                    Selectedgroup.Items.Add(New GalleryItem(Image01, row("Περιγραφή").ToString, "") With {
                                                    .Tag = row("Κωδικός").ToString,
                                                    .Value = row("Περιγραφή").ToString})
                End Using
            Next


        Catch ex As Exception
            XtraMessageBox.Show("Μη Αναμενόμενο Σφάλμα (LUE_Kathgories_EditValueChanged)." & vbCrLf & "Σφάλμα: " & ex.Message & " " & If(ex.InnerException IsNot Nothing, ex.InnerException.ToString, ""), "Μήνυμα Σφάλματος", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub
    Private Sub Image_Gallery_Gallery_ItemClick(sender As Object, e As GalleryItemClickEventArgs) Handles Image_Gallery.Gallery.ItemClick
        Selected_Image_Nr01 = e.Item.Tag.ToString
    End Sub
    Private Sub Image_Gallery_DoubleClick(sender As Object, e As EventArgs) Handles Image_Gallery.DoubleClick
        ' Double-click goes through the same empty-selection check as Save.
        BTN_Save.PerformClick()
    End Sub
    Private Sub BTN_Save_Click(sender As Object, e As EventArgs) Handles BTN_Save.Click
        If Selected_Image_Nr01 = "" Then
            XtraMessageBox.Show("Δεν έχετε επιλέξει εικόνα.", "Μήνυμα Σφάλματος", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Exit Sub
        End If
        ' Setting DialogResult closes the modal dialog and reports OK to the caller.
        Me.DialogResult = DialogResult.OK
    End Sub
End Class
