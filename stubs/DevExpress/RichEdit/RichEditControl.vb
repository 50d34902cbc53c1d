' Stand-in for the DevExpress WinForms suite (DevExpress.XtraRichEdit: RichEditControl and its document), written from this program's calls.
' The document is kept as HTML (as given, for HTML input) and shown as plain text in a RichTextBox.
Imports System.ComponentModel
Imports System.Drawing.Printing
Imports System.IO
Imports System.Text
Imports DevExpress.XtraRichEdit.API.Native
Imports DevExpress.XtraRichEdit.Export

Namespace DevExpress.XtraRichEdit

    Public Enum DocumentFormat
        Undefined
        PlainText
        Rtf
        Html
        OpenXml
    End Enum

    Public Enum RichEditViewType
        Simple
        Draft
        PrintLayout
    End Enum

    Public Class RichEditControlOptions
        Public ReadOnly Property Export As New RichEditDocumentExportOptions()
    End Class

    Public Class PrintLayoutView
        ''' <summary>
        ''' ZoomFactor is only stored, and nothing in this stub reads it, so the text is never
        ''' scaled. In DevExpress it zooms the view.
        ''' </summary>
        Public Property ZoomFactor As Single = 1.0F
    End Class

    Public Class SimpleView
        Public Property ZoomFactor As Single = 1.0F
    End Class

    Public Class RichEditViews
        Public ReadOnly Property PrintLayoutView As New PrintLayoutView()
        Public ReadOnly Property SimpleView As New SimpleView()
    End Class

    ''' <summary>
    ''' Derives from the WinForms RichTextBox, so the user edits, selects and scrolls in that box.
    ''' DevExpress's RichEditControl is not a RichTextBox; it lays out and edits formatted pages
    ''' itself.
    ''' </summary>
    Public Class RichEditControl
        Inherits RichTextBox

        Private ReadOnly fDocument As Document
        Private fShowing As Boolean
        Private fUserEdited As Boolean

        Public Sub New()
            fDocument = New Document(Me)
        End Sub

        <DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)>
        Public ReadOnly Property Document As Document
            Get
                Return fDocument
            End Get
        End Property

        Public ReadOnly Property Options As New RichEditControlOptions()

        Public ReadOnly Property Views As New RichEditViews()

        ''' <summary>
        ''' ActiveViewType is only stored and never read here, so setting it changes nothing on
        ''' screen. DevExpress switches the control to the chosen view.
        ''' </summary>
        Public Property ActiveViewType As RichEditViewType = RichEditViewType.PrintLayout

        Public ReadOnly Property DpiX As Single
            Get
                Try
                    Using g = CreateGraphics()
                        Return g.DpiX
                    End Using
                Catch
                    Return 96.0F
                End Try
            End Get
        End Property

        <DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)>
        Public Property HtmlText As String
            Get
                Return fDocument.HtmlText
            End Get
            Set(value As String)
                fDocument.HtmlText = value
            End Set
        End Property

        ''' <summary>Loads a file; the format comes from the extension, else from the content.</summary>
        Public Sub LoadDocument(fileName As String)
            LoadDocument(File.ReadAllBytes(fileName), FormatOfFile(fileName))
        End Sub

        Public Sub LoadDocument(buffer As Byte(), documentFormat As DocumentFormat)
            If documentFormat = DocumentFormat.Undefined Then documentFormat = Sniff(buffer)
            Select Case documentFormat
                Case DocumentFormat.OpenXml
                    fDocument.SetContent(DocxToHtml(buffer), buffer)
                Case DocumentFormat.Rtf
                    ' RTF is cut down to plain text before it is stored, so fonts, colours and
                    ' paragraph formatting are lost on load. DevExpress keeps them.
                    fDocument.SetContent(TextToHtml(RtfToText(ReadTextFile(buffer))), Nothing)
                Case DocumentFormat.Html
                    fDocument.SetContent(ReadTextFile(buffer), Nothing)
                Case Else
                    fDocument.SetContent(TextToHtml(ReadTextFile(buffer)), Nothing)
            End Select
        End Sub

        ''' <summary>Writes the document; an unedited DOCX is written back as it was loaded.</summary>
        Public Sub SaveDocument(stream As Stream, documentFormat As DocumentFormat)
            Dim data As Byte()
            Select Case documentFormat
                Case DocumentFormat.OpenXml
                    ' Once the box has been edited, OriginalDocx is Nothing, so the DOCX written
                    ' holds only plain text. Likewise, the RTF is built from plain text.
                    ' DevExpress writes the formatted document in both cases.
                    data = If(fDocument.OriginalDocx, TextToDocx(fDocument.Text))
                Case DocumentFormat.Rtf
                    data = Encoding.ASCII.GetBytes(fDocument.RtfText)
                Case DocumentFormat.Html
                    data = Encoding.UTF8.GetBytes(fDocument.HtmlText)
                Case Else
                    data = Encoding.UTF8.GetBytes(fDocument.Text)
            End Select
            stream.Write(data, 0, data.Length)
        End Sub

        ''' <summary>Puts the document on the clipboard as text, RTF and HTML.</summary>
        Public Shadows Sub Copy()
            ' Copies the whole document, whatever is selected. DevExpress's Copy puts only the
            ' selection on the clipboard. Because this method is Shadows, a call made through a
            ' RichTextBox reference still runs RichTextBox.Copy on the box's selection.
            Dim obj As New DataObject()
            Dim text = fDocument.Text
            obj.SetData(DataFormats.UnicodeText, text)
            obj.SetData(DataFormats.Text, text)
            obj.SetData(DataFormats.Rtf, fDocument.RtfText)
            obj.SetData(DataFormats.Html, ToClipboardHtml(fDocument.HtmlText))
            Clipboard.SetDataObject(obj, True)
        End Sub

        ''' <summary>A print preview of the document's text.</summary>
        Public Sub ShowPrintPreview()
            ' The preview prints the plain text in a 10-point face of the control's font, with no
            ' formatting or page layout from the document. DevExpress previews the laid-out pages.
            Dim lines = fDocument.Text.Replace(vbCrLf, vbLf).Split(ControlChars.Lf)
            Dim index = 0
            Using doc As New PrintDocument()
                AddHandler doc.BeginPrint, Sub() index = 0
                AddHandler doc.PrintPage,
                    Sub(s, e)
                        Dim area = e.MarginBounds
                        Dim y As Single = area.Top
                        Using f As New Font(Font.FontFamily, 10.0F)
                            While index < lines.Length
                                Dim size = e.Graphics.MeasureString(If(lines(index) = "", " ", lines(index)), f, area.Width)
                                If y + size.Height > area.Bottom AndAlso y > area.Top Then Exit While
                                e.Graphics.DrawString(lines(index), f, Brushes.Black, New RectangleF(area.Left, y, area.Width, size.Height))
                                y += size.Height
                                index += 1
                            End While
                        End Using
                        e.HasMorePages = index < lines.Length
                    End Sub
                Using dlg As New PrintPreviewDialog() With {.Document = doc, .Width = 900, .Height = 700}
                    dlg.ShowDialog(FindForm())
                End Using
            End Using
        End Sub

        Friend Sub ShowText(text As String)
            fShowing = True
            Try
                MyBase.Text = text
            Finally
                fShowing = False
            End Try
            fUserEdited = False
        End Sub

        ''' <summary>True once the user typed in the box; the document then follows the box's text.</summary>
        Friend ReadOnly Property UserEdited As Boolean
            Get
                Return fUserEdited
            End Get
        End Property

        Protected Overrides Sub OnTextChanged(e As EventArgs)
            If Not fShowing Then fUserEdited = True
            MyBase.OnTextChanged(e)
        End Sub

        Friend ReadOnly Property BoxText As String
            Get
                Return MyBase.Text
            End Get
        End Property

        Private Shared Function FormatOfFile(fileName As String) As DocumentFormat
            Select Case Path.GetExtension(fileName).ToLowerInvariant()
                Case ".htm", ".html" : Return DocumentFormat.Html
                Case ".rtf" : Return DocumentFormat.Rtf
                Case ".docx" : Return DocumentFormat.OpenXml
                Case ".txt" : Return DocumentFormat.PlainText
                Case Else : Return DocumentFormat.Undefined
            End Select
        End Function
    End Class

End Namespace

Namespace DevExpress.XtraRichEdit.API.Native

    Public Class Page
        ''' <summary>Letter width in document units (1/300 inch).</summary>
        Public Property Width As Single = 2550.0F
    End Class

    Public Class Section
        Public ReadOnly Property Page As New Page()
    End Class

    Public Class SectionCollection
        ''' <summary>
        ''' The collection always holds exactly one section, whatever the content. DevExpress has
        ''' one entry per section of the document.
        ''' </summary>
        Private ReadOnly fList As New List(Of Section) From {New Section()}
        Default Public ReadOnly Property Item(index As Integer) As Section
            Get
                Return fList(index)
            End Get
        End Property
    End Class

    ''' <summary>The document of a RichEditControl, kept as HTML.</summary>
    Public Class Document
        Private ReadOnly fOwner As RichEditControl
        Private fHtml As String = ""
        Private fDocx As Byte()

        Friend Sub New(owner As RichEditControl)
            fOwner = owner
        End Sub

        Public ReadOnly Property Sections As New SectionCollection()

        Friend Sub SetContent(html As String, docx As Byte())
            fHtml = If(html, "")
            fDocx = docx
            fOwner.ShowText(HtmlToText(fHtml))
        End Sub

        Private Sub SyncFromBox()
            If fOwner.UserEdited Then
                fHtml = TextToHtml(fOwner.BoxText)
                fDocx = Nothing
                fOwner.ShowText(fOwner.BoxText)
            End If
        End Sub

        ''' <summary>The DOCX bytes the document was loaded from, while it is unchanged.</summary>
        Friend ReadOnly Property OriginalDocx As Byte()
            Get
                SyncFromBox()
                Return fDocx
            End Get
        End Property

        ''' <summary>A whole HTML document: given HTML documents come back as they were set.</summary>
        Public Property HtmlText As String
            Get
                SyncFromBox()
                If IsHtmlDocument(fHtml) Then Return fHtml
                Return WrapHtml(fHtml, fOwner.Options.Export.Html.Encoding)
            End Get
            Set(value As String)
                SetContent(value, Nothing)
            End Set
        End Property

        Public Sub AppendHtmlText(htmlText As String)
            SyncFromBox()
            SetContent(AppendToBody(fHtml, HtmlBody(If(htmlText, ""))), Nothing)
        End Sub

        Public Property RtfText As String
            Get
                Return TextToRtf(Text)
            End Get
            Set(value As String)
                SetContent(TextToHtml(RtfToText(value)), Nothing)
            End Set
        End Property

        Friend ReadOnly Property Text As String
            Get
                SyncFromBox()
                Return HtmlToText(fHtml)
            End Get
        End Property
    End Class

End Namespace

Namespace DevExpress.XtraRichEdit.Export

    Public Class HtmlDocumentExporterOptions
        Public Property Encoding As Encoding = Encoding.UTF8
        Public Property CssPropertiesExportType As DevExpress.XtraRichEdit.Export.Html.CssPropertiesExportType
    End Class

    Public Class RichEditDocumentExportOptions
        Public ReadOnly Property Html As New HtmlDocumentExporterOptions()
    End Class

    Public Class RichTextEditDocumentExportOptions
        Inherits RichEditDocumentExportOptions
    End Class

End Namespace

Namespace DevExpress.XtraRichEdit.Export.Html

    Public Enum CssPropertiesExportType
        Style
        Link
        Inline
    End Enum

End Namespace

Namespace DevExpress.Office.Utils

    Public NotInheritable Class Units
        Private Sub New()
        End Sub
        ''' <summary>Document units are 1/300 inch.</summary>
        Public Shared Function DocumentsToPixelsF(value As Single, dpi As Single) As Single
            Return value * dpi / 300.0F
        End Function
    End Class

End Namespace
