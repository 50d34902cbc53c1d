Imports DevExpress.XtraEditors

Namespace DragDrop

    ''' <summary>
    ''' Lets an image file be dropped on a PictureEdit: the first file dropped is loaded into the
    ''' picture, tagged "Drag" so that Image_Picker takes it as its new source image.
    ''' </summary>
    Public Class DragDropProvider

        Private ReadOnly Picture As PictureEdit

        Public Sub New(Picture As PictureEdit)
            Me.Picture = Picture
        End Sub

        Public Sub EnableDragDrop()
            Picture.AllowDrop = True
            AddHandler Picture.DragEnter, AddressOf Picture_DragEnter
            AddHandler Picture.DragDrop, AddressOf Picture_DragDrop
        End Sub

        Private Sub Picture_DragEnter(sender As Object, e As DragEventArgs)
            e.Effect = If(e.Data.GetDataPresent(DataFormats.FileDrop), DragDropEffects.Copy, DragDropEffects.None)
        End Sub

        Private Sub Picture_DragDrop(sender As Object, e As DragEventArgs)
            Try
                Dim Files As String() = TryCast(e.Data.GetData(DataFormats.FileDrop), String())
                If Files Is Nothing OrElse Files.Length = 0 Then Exit Sub
                Picture.Tag = "Drag"
                Picture.Image = Image.FromFile(Files(0))
            Catch ex As Exception
                XtraMessageBox.Show("Μη Αναμενόμενο Σφάλμα (Picture_DragDrop): " & vbNewLine & "" & ex.Message, "Μήνυμα Σφάλματος", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            End Try
        End Sub

    End Class

End Namespace
