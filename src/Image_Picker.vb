' Lets the user pick one image from a file, drag and drop or the camera, shrink it with a width
' slider, and confirm it with OK. The full-size image picked is kept in Temp_Image, and each
' slider move rebuilds the displayed image from it. PictureEdit1.Tag marks where an image change
' came from: ImageChanged only reacts when the tag is "Load", "Drag" or "Camera". I_Am_Resizing is
' raised around slider-driven image swaps so that the handler neither overwrites Temp_Image nor
' resets the slider while a resized copy is being shown.
Imports DevExpress.XtraEditors.Repository
Imports DevExpress.XtraEditors.TextEditController
Imports System.IO
Imports System.Runtime.InteropServices
Imports DevExpress.XtraEditors
Imports DevExpress.XtraEditors.Controls
Imports System.Management
Imports DevExpress.DataEntry
Imports SelteVel_ERP_Manager.DragDrop
Imports DevExpress.XtraReports.UI

Public Class Image_Picker
    ''' <summary>
    ''' Created on load over PictureEdit1 so images can be dropped onto the editor.
    ''' </summary>
    Private provider As DragDropProvider
    ''' <summary>
    ''' Full-size source image: every resize starts from it, so repeated slider moves do not stack
    ''' scaling loss, and only ImageChanged replaces it.
    ''' </summary>
    Private Temp_Image As Image
    ''' <summary>
    ''' True only while TrackBar_Image_EditValueChanged swaps in a resized copy; the Finally block
    ''' there always clears it.
    ''' </summary>
    Dim I_Am_Resizing As Boolean = False

    ''' <summary>
    ''' Used to free the icon handle created by GetHicon in Open_Form_To_Show_Image.
    ''' </summary>
    <DllImport("user32.dll")>
    Private Shared Function DestroyIcon(hIcon As IntPtr) As Boolean
    End Function


    Private Sub Image_Picker_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        provider = New DragDropProvider(PictureEdit1)
        provider.EnableDragDrop()
        ' An empty tag fails the check in PictureEdit1_ImageChanged, so image changes made by code
        ' are ignored until a load, drop or camera sets a source tag.
        PictureEdit1.Tag = "" ' https://supportcenter.devexpress.com/ticket/details/k18296
    End Sub

#Region "PictureEdit1 Behavior & Options"
    Private Sub BTN_Inage_New_Click(sender As Object, e As EventArgs) Handles BTN_Image_New.Click
        Try
            ' Clears the tag before clearing the image, so the Nothing image does not pass the
            ' source check in ImageChanged and call back into this button.
            Temp_Image = Nothing
            PictureEdit1.Tag = "" ' https://supportcenter.devexpress.com/ticket/details/k18296
            PictureEdit1.Image = Nothing
            LAB_Diastash.Text = "Διαστάσεις :  0x0"
            ' Matches the slider minimum of 1 set in Load_Image_To_PictureBox.
            LAB_Max.Text = "1"
        Catch ex As Exception
            XtraMessageBox.Show("Μη Αναμενόμενο Σφάλμα (BTN_Inage_New)." & ControlChars.NewLine & "Σφάλμα: " & ex.Message & " " & (If(ex.InnerException IsNot Nothing, ex.InnerException.ToString, String.Empty)), "Μήνυμα Σφάλματος", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub
    Private Sub BTN_Image_Load_Click(sender As Object, e As EventArgs) Handles BTN_Image_Load.Click
        Try
            Dim OFD As New XtraOpenFileDialog
            OFD.Filter = "(*.jpg)|*.jpg|All files|*.*"
            OFD.Title = "Επιλογή Εικόνας"
            With OFD
                Dim result As DialogResult = .ShowDialog()
                If result = Windows.Forms.DialogResult.OK Then
                    ' Set before assigning Image so the ImageChanged handler accepts this change
                    ' and stores the new Temp_Image.
                    PictureEdit1.Tag = "Load" ' https://supportcenter.devexpress.com/ticket/details/k18296
                    ' The file is read fully into a byte array first, so the image comes from an
                    ' in-memory stream rather than from the open file.
                    PictureEdit1.Image = Image.FromStream(New MemoryStream(File.ReadAllBytes(.FileName.ToString)))
                End If
            End With
        Catch ex As Exception
            XtraMessageBox.Show("Μη Αναμενόμενο Σφάλμα (BTN_Image_Load_Click): " & vbNewLine & "" & ex.Message, "Μήνυμα Σφάλματος", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
        End Try
    End Sub
    Private Sub BTN_Image_Resize_To_Default_Click(sender As Object, e As EventArgs) Handles BTN_Image_Resize_To_Default.Click
        Dim Reduce_By_Percentage As Boolean = True
        Try
            ' Checks the displayed image, but the sizes below come from Temp_Image, the full-size
            ' original.
            If PictureEdit1.Image Is Nothing Then Exit Sub
            Dim Max_Size As Integer = 300 'px
            Dim Cur_Image_Dimension_Width As Integer = Temp_Image.PhysicalDimension.Width
            Dim Cur_Image_Dimension_Height As Integer = Temp_Image.PhysicalDimension.Height
            Dim New_Width As Integer = Cur_Image_Dimension_Width
            ' Picks the longer side and caps it at 300 px, keeping the aspect ratio. Landscape
            ' 800x600: width is over 300, so New_Width = 300. Portrait or square 600x900: height
            ' is over 300, Percentage = 600/900, so New_Width = 600 - 400 = 200. Images already
            ' within 300 keep their width.
            Select Case (Cur_Image_Dimension_Width > Cur_Image_Dimension_Height)
                Case True
                    If Reduce_By_Percentage = True AndAlso Cur_Image_Dimension_Width > Max_Size Then
                        'Κανον 3 πως βρισκουμε το καινουργιο ποσοστο (Width)
                        Dim Diafora_Original As Double = Cur_Image_Dimension_Width - Max_Size
                        Dim Percentage As Double = (Diafora_Original / Cur_Image_Dimension_Width)
                        Dim New_Height As Integer = (Cur_Image_Dimension_Height - (Cur_Image_Dimension_Height * Percentage))
                        New_Width = Max_Size
                    End If
                Case Else
                    If Cur_Image_Dimension_Height > Max_Size Then
                        'Κανον 3 πως βρισκουμε το καινουργιο ποσοστο (Height)
                        Dim Diafora_Original As Double = Cur_Image_Dimension_Height - Max_Size
                        Dim Percentage As Double = (Diafora_Original / Cur_Image_Dimension_Height)
                        New_Width = (Cur_Image_Dimension_Width - (Cur_Image_Dimension_Width * Percentage))
                    End If
            End Select
            ' Only the slider is set here; its EditValueChanged handler does the actual resize.
            TrackBar_Image.Value = New_Width
        Catch ex As Exception
            XtraMessageBox.Show("Μη Αναμενόμενο Σφάλμα (BTN_Image_Resize_To_Default_Click): " & vbNewLine & "" & ex.Message, "Μήνυμα Σφάλματος", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
        End Try
    End Sub
    Private Sub TrackBar_Image_EditValueChanged(sender As Object, e As EventArgs) Handles TrackBar_Image.EditValueChanged
        Try
            ' The slider is also moved while no image is loaded; nothing is resized then.
            If PictureEdit1.Image Is Nothing Then Exit Sub
            ' Raised before assigning Image so PictureEdit1_ImageChanged keeps Temp_Image as the
            ' original and skips reloading the slider.
            I_Am_Resizing = True
            ' Resizes the original, not the currently shown copy, so moving the slider back up
            ' restores detail.
            PictureEdit1.Image = Image_Resize(Me.Temp_Image, TrackBar_Image.Value)
            LAB_Diastash.Text = "Διαστάσεις: " & PictureEdit1.Image.Width & "x" & PictureEdit1.Image.Height
        Catch ex As Exception
        Finally
            I_Am_Resizing = False
        End Try
    End Sub
    ''' <summary>
    ''' Scales Cur_Image to New_Width and keeps its aspect ratio. For 800x600 and New_Width 300:
    ''' Percentage = 500/800 = 0.625, so the height is 600 - 375 = 225, giving a 300x225 bitmap. The
    ''' height is floored at 1 so very narrow widths still make a valid bitmap. On any failure the
    ''' unchanged input is returned.
    ''' </summary>
    Private Function Image_Resize(Cur_Image As Image, New_Width As Integer) As Image
        Try
            Dim Cur_Image_Dimension_Width As Integer = Cur_Image.PhysicalDimension.Width
            Dim Cur_Image_Dimension_Height As Integer = Cur_Image.PhysicalDimension.Height
            'Κανον 3 πως βρισκουμε το καινουργιο ποσοστο (Width)
            Dim Diafora_Original As Double = Cur_Image_Dimension_Width - New_Width
            Dim Percentage As Double = (Diafora_Original / Cur_Image_Dimension_Width)
            Dim New_Height As Integer = Math.Max(1, (Cur_Image_Dimension_Height - (Cur_Image_Dimension_Height * Percentage)))
            Return New Bitmap(Cur_Image, New_Width, New_Height)
        Catch ex As Exception
            Return Cur_Image
        End Try
    End Function


    Private Sub PictureEdit1_ImageChanged(sender As Object, e As EventArgs) Handles PictureEdit1.ImageChanged
        ' A null tag would make the ToString call below throw.
        If PictureEdit1.Tag Is Nothing Then Exit Sub ' FIXING ISSUE : https://supportcenter.devexpress.com/ticket/details/t828317
        If {"Load", "Drag", "Camera"}.Contains(PictureEdit1.Tag.ToString) = False Then Exit Sub ' https://supportcenter.devexpress.com/ticket/details/k18296
        ' An image removed through the editor while the tag is still a source value resets the
        ' whole state as the New button does.
        If PictureEdit1.Image Is Nothing Then
            BTN_Image_New.PerformClick()
            Exit Sub
        End If
        ' Only a user-sourced image becomes the new original; resized copies are display only.
        If I_Am_Resizing = False Then
            Me.Temp_Image = PictureEdit1.Image
        End If
        Load_Image_To_PictureBox()
    End Sub

    Private Sub Load_Image_To_PictureBox()
        ' Keeps the slider range and value from being rebuilt from a resized copy.
        If I_Am_Resizing = True Then Exit Sub
        LAB_Diastash.Text = "Διαστάσεις: " & PictureEdit1.Image.Width & "x" & PictureEdit1.Image.Height
        ' The range runs from 1 to the original width, so the slider can only shrink the image,
        ' never enlarge it.
        TrackBar_Image.Properties.Minimum = 1
        TrackBar_Image.Properties.Maximum = Temp_Image.Width
        LAB_Max.Text = Temp_Image.Width.ToString
        ' Moving the slider to full width raises EditValueChanged when the value actually changes,
        ' which redraws the image at its original size under I_Am_Resizing.
        TrackBar_Image.Value = Temp_Image.Width
    End Sub

    Private Sub PictureEdit1_MouseClick(sender As Object, e As MouseEventArgs) Handles PictureEdit1.MouseClick
        Try
            If e.Button <> Windows.Forms.MouseButtons.Left Then Exit Sub
            If PictureEdit1.Image Is Nothing Then Exit Sub
            ' Opens the currently displayed image, which may be a resized copy, in its own window.
            Open_Form_To_Show_Image(PictureEdit1.Image, "Image Full Size")
        Catch ex As Exception
            XtraMessageBox.Show("Μη Αναμενόμενο Σφάλμα (PictureEdit1_MouseClick)." & ControlChars.NewLine & "Σφάλμα: " & ex.Message & " " & (If(ex.InnerException IsNot Nothing, ex.InnerException.ToString, String.Empty)), "Μήνυμα Σφάλματος", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

    Private Sub PictureEdit1_PopupMenuShowing(sender As Object, e As DevExpress.XtraEditors.Events.PopupMenuShowingEventArgs) Handles PictureEdit1.PopupMenuShowing
        Try
            ' https://supportcenter.devexpress.com/ticket/details/q482420
            For i As Integer = e.PopupMenu.Items.Count - 1 To 0 Step -1
                ' Drops the editor's built-in load, cut and paste entries, so those paths cannot
                ' change the image without a source tag.
                If {"PictureEditMenuLoad", "PictureEditMenuCut", "PictureEditMenuPaste"}.Contains(e.PopupMenu.Items(i).Tag.ToString) = True Then
                    e.PopupMenu.Items.RemoveAt(i)
                End If
            Next
        Catch ex As Exception
            XtraMessageBox.Show("Μη Αναμενόμενο Σφάλμα (PictureEdit1_PopupMenuShowing): " & vbNewLine & "" & ex.Message, "Μήνυμα Σφάλματος", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
        End Try
    End Sub

    Private Sub PictureEdit1_TakePictureDialogShowing(sender As Object, e As Camera.TakePictureDialogShowingEventArgs) Handles PictureEdit1.TakePictureDialogShowing
        ' Clears the current image and tag before the camera dialog opens.
        BTN_Image_New.PerformClick()
    End Sub

    Private Sub PictureEdit1_TakePictureDialogClosed(sender As Object, e As Camera.TakePictureDialogClosedEventArgs) Handles PictureEdit1.TakePictureDialogClosed
        ' https://supportcenter.devexpress.com/ticket/details/k18296
        ' When file dialog for image selection or drag & drop events activated, "tag" property of the control will be set to the "Load", "Drag", "Camera" string values
        PictureEdit1.Tag = "Camera"
    End Sub

    Private Sub Open_Form_To_Show_Image(New_Image As Image, New_Image_Name As String)
        Try
            Dim P1 As New PictureEdit With {.Image = New_Image, .Dock = DockStyle.Fill}
            ' GetHicon creates an unmanaged icon handle that Icon.FromHandle does not take
            ' ownership of, so it is freed with DestroyIcon when the form closes.
            Dim H_Icon As IntPtr = My.Resources.insertimage_16x16.GetHicon()
            Dim NF1 As New Form With {.Icon = Icon.FromHandle(H_Icon), .Text = New_Image_Name,
                                             .Width = P1.Image.Width,
                                             .Height = P1.Image.Height}
            P1.Properties.SizeMode = PictureSizeMode.Zoom
            NF1.Controls.Add(P1)
            ' user32 exists only on Windows (under Mono the call throws), so elsewhere the handle stays.
            If Environment.OSVersion.Platform = PlatformID.Win32NT Then AddHandler NF1.FormClosed, Sub(s, ev) DestroyIcon(H_Icon)
            NF1.Width = P1.Image.Width
            NF1.Height = P1.Image.Height
            ' Shown modeless, so several preview windows can be open at once.
            NF1.Show()
        Catch ex As Exception
            XtraMessageBox.Show("Μη Αναμενόμενο Σφάλμα (Open_Form_To_Show_Image)." & ControlChars.NewLine & "Σφάλμα: " & ex.Message & " " & (If(ex.InnerException IsNot Nothing, ex.InnerException.ToString, String.Empty)), "Μήνυμα Σφάλματος", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub
#End Region


    Private Sub BTN_OK_Click(sender As Object, e As EventArgs) Handles BTN_OK.Click
        Try
            ' OK is refused while no image is shown; the caller reads the result from this form.
            If PictureEdit1.Image Is Nothing Then
                XtraMessageBox.Show("Δεν έχετε επιλέξει εικόνα.", "Μήνυμα Σφάλματος", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                Exit Sub
            End If
            ' Setting DialogResult closes the form when it is shown modally and returns OK to the
            ' caller.
            Me.DialogResult = Windows.Forms.DialogResult.OK
        Catch ex As Exception
            XtraMessageBox.Show("Μη Αναμενόμενο Σφάλμα (BTN_Save_Click)." & ControlChars.NewLine & "Σφάλμα: " & ex.Message & " " & (If(ex.InnerException IsNot Nothing, ex.InnerException.ToString, String.Empty)), "Μήνυμα Σφάλματος", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub


    Private Sub BTN_Original_Size_Click(sender As Object, e As EventArgs) Handles BTN_Original_Size.Click
        ' Clip with scroll bars shows the image at actual pixel size.
        PictureEdit1.Properties.SizeMode = PictureSizeMode.Clip
        PictureEdit1.Properties.ShowScrollBars = True
    End Sub
    Private Sub BTN_Fit_Click(sender As Object, e As EventArgs) Handles BTN_Fit.Click
        ' Zoom fits the whole image into the editor, so scroll bars are not needed.
        PictureEdit1.Properties.SizeMode = PictureSizeMode.Zoom
        PictureEdit1.Properties.ShowScrollBars = False
    End Sub

End Class
