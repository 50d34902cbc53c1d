' Stand-in for the DevExpress WinForms suite (DevExpress.XtraPdfViewer: PdfViewer), written from this program's calls.
' A plain control: it opens the document (PDFsharp reads it) and shows its file name and page count; pages are not drawn.
Imports System.IO

Namespace DevExpress.XtraPdfViewer

    Public Enum PdfZoomMode
        FitToWidth
    End Enum

    Public Enum PdfNavigationPaneVisibility
        Visible
    End Enum

    Public Enum PdfNavigationPanePageVisibility
        [Default]
    End Enum

    Public Class PdfViewer
        Inherits UserControl

        Private ReadOnly fLabel As New Label() With {.Dock = DockStyle.Fill, .TextAlign = ContentAlignment.MiddleCenter}
        Private fPath As String = ""

        Public Sub New()
            BackColor = Color.White
            Controls.Add(fLabel)
        End Sub

        Public Property ZoomMode As PdfZoomMode
        Public Property NavigationPaneInitialVisibility As PdfNavigationPaneVisibility
        Public Property NavigationPanePageVisibility As PdfNavigationPanePageVisibility
        Public Property AllowCommentFiltering As Boolean = True
        Public Property AllowCommentReplies As Boolean = True
        Public Property AllowCommentSorting As Boolean = True

        ''' <summary>Setting a path opens that document; an empty path closes it.</summary>
        Public Property DocumentFilePath As String
            Get
                Return fPath
            End Get
            Set(value As String)
                If String.IsNullOrEmpty(value) Then
                    fPath = ""
                    fLabel.Text = ""
                Else
                    LoadDocument(value)
                End If
            End Set
        End Property

        Public Sub LoadDocument(path As String)
            If Not File.Exists(path) Then Throw New FileNotFoundException("The PDF file was not found.", path)
            Dim pages = -1
            Try
                Using doc = PdfSharp.Pdf.IO.PdfReader.Open(path, PdfSharp.Pdf.IO.PdfDocumentOpenMode.InformationOnly)
                    pages = doc.PageCount
                End Using
            Catch
            End Try
            fPath = path
            fLabel.Text = IO.Path.GetFileName(path) & If(pages >= 0, vbCrLf & pages.ToString() & If(pages = 1, " page", " pages"), "")
        End Sub
    End Class

End Namespace
