Imports MySql.Data.MySqlClient
Module Mod_Functions

    ''' <summary>
    ''' Returns random string
    ''' </summary>
    Public Function GetRandomStringFromRange(ByVal STR_Range As String, ByVal Return_STR_Length As Integer) As String
        Dim Pegasus_Random As New Random()
        Dim builder As New Text.StringBuilder
        ' A length of zero or less skips the loop and returns an empty string.
        For i As Integer = 1 To Return_STR_Length
            Dim Ch As Integer
            ' The upper bound is exclusive, so Ch stays within 0 to Length - 1.
            Ch = Pegasus_Random.Next(0, STR_Range.Length)
            builder.Append(STR_Range.Substring(Ch, 1))
        Next
        Return builder.ToString()
    End Function

    ''' <summary>
    ''' Filters out illegal windows chars when saving files
    ''' </summary>
    Public Function Pegasus_FileName_Reserved_Chars(ByVal File_Name As String) As String
        ' Each reserved character becomes one underscore, so the name keeps its length.
        Return File_Name.Replace("<", "_").Replace(">", "_").Replace(":", "_").Replace("/", "_").Replace("\", "_").Replace("|", "_").Replace("?", "_").Replace("*", "_").Replace("""", "_")
    End Function

    ''' <summary>
    ''' Limits a string to the selected number of max characters
    ''' </summary>
    Public Function String_Limit(ByVal LongString As String, ByVal Max_Chars As Integer) As String
        ' Math.Min keeps Substring in range when the text is already shorter than the limit.
        Return LongString.Substring(0, Math.Min(LongString.Length, Max_Chars))
    End Function

    ''' <summary>
    ''' The saved filter with this name and the highest key, the newest, from a form's filter table (columns Κωδ. and
    ''' Όνομα Φίλτρου); the no-filter row (-1) is never returned. A filter is saved without taking its new key and names
    ''' may repeat, so after the reload the newest row of the name is the one just saved.
    ''' </summary>
    Public Function Newest_Filter_Row(ByVal Filters As DataTable, ByVal Filter_Name As Object) As DataRowView
        Dim Newest As DataRowView = Nothing
        For Each Filter_Row As DataRowView In Filters.DefaultView
            If Filter_Row("Κωδ.").ToString <> "-1" AndAlso Filter_Row("Όνομα Φίλτρου").ToString = Filter_Name.ToString AndAlso (Newest Is Nothing OrElse CLng(Filter_Row("Κωδ.")) > CLng(Newest("Κωδ."))) Then Newest = Filter_Row
        Next
        Return Newest
    End Function

    ''' <summary>
    ''' Returns an escaped string for use as U-Input on the MySQL database
    ''' </summary>
    Public Function EscapeSTR(ByVal Source_STR As String) As String
        Return MySqlHelper.EscapeString(Source_STR)
    End Function

    ''' <summary>
    ''' Checks if a path exists
    ''' </summary>
    Public Function Check_Path_Exists(Path As String) As Boolean
        Return System.IO.Directory.Exists(Path)
    End Function

    ''' <summary>
    ''' Checks if a file exists
    ''' </summary>
    Public Function Check_File_Exists(ByVal FileName As String) As Boolean
        Return My.Computer.FileSystem.FileExists(FileName)
    End Function

    ''' <summary>
    ''' Deletes a selected file
    ''' </summary>
    Public Function Delete_File(ByVal FileName As String) As String
        Try
            My.Computer.FileSystem.DeleteFile(FileName)
            ' An empty string means success. Otherwise the caller gets the exception message.
            Return ""
        Catch ex As Exception
            Return ex.Message
        End Try
    End Function

    ''' <summary>
    ''' Resizes an image
    ''' </summary>
    Public Function Image_Resize(Stream As System.IO.MemoryStream, ByVal Max_Dim As Integer) As System.IO.MemoryStream
        Dim imgToResize As System.Drawing.Image = System.Drawing.Image.FromStream(Stream)
        Dim sourceWidth As Integer = imgToResize.PhysicalDimension.Width
        Dim sourceHeight As Integer = imgToResize.PhysicalDimension.Height
        Dim destWidth As Integer = sourceWidth
        Dim destHeight As Integer = sourceHeight

        ' Square images take the portrait branch. Images already within Max_Dim keep their size.
        If sourceWidth > sourceHeight Then
            'landscape
            If sourceWidth > Max_Dim Then
                ' Shrinks both sides by the same fraction. For 2000x1000 with Max_Dim 500,
                ' (2000-500)/2000 = 0.75, so the height becomes 1000 - 750 = 250.
                Dim Rounded_Perc_Diff As Double = (sourceWidth - Max_Dim) / sourceWidth
                ' Assigning the Double result to an Integer rounds it to a whole pixel.
                destHeight = sourceHeight - (sourceHeight * Rounded_Perc_Diff)
                destWidth = Max_Dim
            End If
        Else
            'Portrait
            If sourceHeight > Max_Dim Then
                Dim Rounded_Perc_Diff As Double = (sourceHeight - Max_Dim) / sourceHeight
                destWidth = sourceWidth - (sourceWidth * Rounded_Perc_Diff)
                destHeight = Max_Dim
            End If
        End If
        Dim b As New System.Drawing.Bitmap(imgToResize, destWidth, destHeight)
        Dim Out_Stream As New System.IO.MemoryStream

        ' Saves in the source image's own format rather than a fixed one.
        b.Save(Out_Stream, imgToResize.RawFormat)
        b.Dispose()
        imgToResize.Dispose()
        Return Out_Stream
    End Function


    ''' <summary>
    ''' Returns an image from gallery
    ''' </summary>
    Public Function Load_Image_From_Gallery(ByVal Nr01 As Long) As System.IO.MemoryStream
        Dim Return_Image As System.IO.MemoryStream

        Try
            ' A negative number asks for the placeholder image instead of a gallery row. If the
            ' placeholder file is missing, the result is Nothing.
            If Nr01 < 0 Then

                Dim File_S1 As String = Application.StartupPath & "\Files\No_Image_Available.jpg"

                If System.IO.File.Exists(File_S1) Then
                    Dim PictureStream As New System.IO.MemoryStream()
                    Dim Img As System.Drawing.Image = System.Drawing.Image.FromFile(File_S1)

                    Img.Save(PictureStream, System.Drawing.Imaging.ImageFormat.Jpeg)
                    Img.Dispose()
                    Return_Image = PictureStream
                Else
                    Return_Image = Nothing
                End If
            Else
                Return_Image = New System.IO.MemoryStream(RETURN_IMAGE_STREAM("SELECT Pic FROM [DEM_DB].m0_image_gallery WHERE nr01 = " & Nr01 & " LIMIT 1"))
            End If

        Catch ex As Exception
            ' Any failure, including a database error, returns Nothing instead of throwing.
            Return_Image = Nothing
        End Try

        Return Return_Image

    End Function

End Module
