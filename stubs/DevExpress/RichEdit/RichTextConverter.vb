' Stand-in for the DevExpress WinForms suite (DevExpress.XtraRichEdit: document conversions), written from this program's calls.
' The conversions the program reads back: HTML, plain text, RTF and DOCX in; HTML, text, RTF and DOCX out.
Imports System.IO
Imports System.Net
Imports System.Text
Imports System.Text.RegularExpressions
Imports DocumentFormat.OpenXml.Packaging
Imports OX = DocumentFormat.OpenXml
Imports W = DocumentFormat.OpenXml.Wordprocessing

Namespace DevExpress.XtraRichEdit

    ''' <summary>
    ''' Converts between HTML, plain text, RTF and DOCX using regular expressions, a single-pass RTF
    ''' scanner and the Open XML SDK, and guesses a document's format and text encoding from its
    ''' first bytes. HTML is the common form: DOCX becomes simple HTML, text becomes one paragraph
    ''' per line, and HtmlToText flattens markup back into lines. The RTF reader saves its state on
    ''' a stack at each opening brace and restores it at the closing brace, so skipped destinations
    ''' and font code pages end with their group. Only the formatting named in each summary
    ''' survives. The DevExpress rich text engine keeps far more when it loads or saves these
    ''' formats, including fonts, colours, images and lists.
    ''' </summary>
    Friend Module RichTextConverter

        ' ---------------------------------------------------------------- HTML

        Private ReadOnly BodyRx As New Regex("<body\b[^>]*>(.*)</body\s*>", RegexOptions.IgnoreCase Or RegexOptions.Singleline)

        ''' <summary>True when the string is a whole HTML document (has an html or body element).</summary>
        Friend Function IsHtmlDocument(html As String) As Boolean
            Return Regex.IsMatch(html, "<(html|body)\b", RegexOptions.IgnoreCase)
        End Function

        ''' <summary>The inner part of the body element, or the string itself when it is a fragment.</summary>
        Friend Function HtmlBody(html As String) As String
            Dim m = BodyRx.Match(html)
            Return If(m.Success, m.Groups(1).Value, html)
        End Function

        Friend Function WrapHtml(body As String, enc As Encoding) As String
            Dim charset = If(enc Is Nothing, "utf-8", enc.WebName)
            Return "<!DOCTYPE html>" & vbCrLf &
                   "<html><head><meta http-equiv=""Content-Type"" content=""text/html; charset=" & charset & """><title></title></head>" & vbCrLf &
                   "<body>" & body & "</body></html>"
        End Function

        ''' <summary>Appends a fragment at the end of the body of a document (or of a fragment).</summary>
        Friend Function AppendToBody(html As String, fragment As String) As String
            Dim i = html.LastIndexOf("</body", StringComparison.OrdinalIgnoreCase)
            If i < 0 Then Return html & fragment
            Return html.Substring(0, i) & fragment & html.Substring(i)
        End Function

        Friend Function HtmlToText(html As String) As String
            If String.IsNullOrEmpty(html) Then Return ""
            Dim s = HtmlBody(html)
            s = Regex.Replace(s, "<(head|style|script|title)\b.*?</\1\s*>", "", RegexOptions.IgnoreCase Or RegexOptions.Singleline)
            s = Regex.Replace(s, "<!--.*?-->", "", RegexOptions.Singleline)
            s = Regex.Replace(s, "[ \t\r\n\f]+", " ")
            s = Regex.Replace(s, "<br\b[^>]*>", vbLf, RegexOptions.IgnoreCase)
            s = Regex.Replace(s, "</(p|div|li|tr|h[1-6]|table|ul|ol)\s*>", vbLf, RegexOptions.IgnoreCase)
            s = Regex.Replace(s, "</t[dh]\s*>", vbTab, RegexOptions.IgnoreCase)
            s = Regex.Replace(s, "<[^>]*>", "")
            s = s.Replace("&emsp;", vbTab)
            s = WebUtility.HtmlDecode(s).Replace(ChrW(160), " "c)
            Dim lines = s.Split(ControlChars.Lf).Select(Function(l) l.Trim(" "c)).ToList()
            While lines.Count > 0 AndAlso lines(lines.Count - 1) = ""
                lines.RemoveAt(lines.Count - 1)
            End While
            Return String.Join(vbCrLf, lines)
        End Function

        ''' <summary>One paragraph per line.</summary>
        Friend Function TextToHtml(text As String) As String
            If String.IsNullOrEmpty(text) Then Return ""
            Dim sb As New StringBuilder()
            For Each line In text.Replace(vbCrLf, vbLf).Replace(vbCr, vbLf).Split(ControlChars.Lf)
                sb.Append("<p>").Append(If(line = "", "&nbsp;", EncodeHtml(line))).Append("</p>")
            Next
            Return sb.ToString()
        End Function

        Private Function EncodeHtml(s As String) As String
            Dim sb As New StringBuilder(s.Length + 16)
            For Each ch In s
                Select Case ch
                    Case "&"c : sb.Append("&amp;")
                    Case "<"c : sb.Append("&lt;")
                    Case ">"c : sb.Append("&gt;")
                    Case """"c : sb.Append("&quot;")
                    Case ControlChars.Tab : sb.Append("&emsp;")
                    Case Else : sb.Append(ch)
                End Select
            Next
            Return sb.ToString()
        End Function

        ''' <summary>The Windows clipboard "HTML Format" wrapper around a document.</summary>
        Friend Function ToClipboardHtml(html As String) As String
            Const header = "Version:0.9" & vbCrLf & "StartHTML:{0:D10}" & vbCrLf & "EndHTML:{1:D10}" & vbCrLf &
                           "StartFragment:{2:D10}" & vbCrLf & "EndFragment:{3:D10}" & vbCrLf
            Dim body = HtmlBody(html)
            Dim doc = "<html><body>" & vbCrLf & "<!--StartFragment-->" & body & "<!--EndFragment-->" & vbCrLf & "</body></html>"
            Dim utf8 = Encoding.UTF8
            Dim headLen = String.Format(header, 0, 0, 0, 0).Length
            Dim startFrag = headLen + utf8.GetByteCount(doc.Substring(0, doc.IndexOf("<!--StartFragment-->") + 20))
            Dim endFrag = headLen + utf8.GetByteCount(doc.Substring(0, doc.IndexOf("<!--EndFragment-->")))
            Return String.Format(header, headLen, headLen + utf8.GetByteCount(doc), startFrag, endFrag) & doc
        End Function

        ' ---------------------------------------------------------------- RTF

        Private ReadOnly SkipDestinations As New HashSet(Of String)(StringComparer.Ordinal) From {
            "fonttbl", "colortbl", "stylesheet", "info", "pict", "object", "header", "footer", "headerl", "headerr",
            "headerf", "footerl", "footerr", "footerf", "footnote", "fldinst", "listtable", "listoverridetable",
            "rsidtbl", "generator", "xmlnstbl", "themedata", "colorschememapping", "datastore", "latentstyles",
            "filetbl", "revtbl", "pgdsctbl", "mmathPr", "nonshppict", "shp", "shpinst", "bkmkstart", "bkmkend"}

        ''' <summary>Reads the text of an RTF document: paragraphs, line breaks, tabs, \'hh and \u characters.</summary>
        Friend Function RtfToText(rtf As String) As String
            If String.IsNullOrEmpty(rtf) Then Return ""
            If Not rtf.TrimStart().StartsWith("{\rtf", StringComparison.Ordinal) Then Return rtf
            Dim sb As New StringBuilder()
            Dim defaultCp = 1252
            Dim fontCp As New Dictionary(Of Integer, Integer)
            ' state: skip depth, \uc count, current code page, font being read in the font table
            Dim stack As New Stack(Of Integer())
            Dim skip = False, uc = 1, cp = 0, inFontTbl = False, tblFont = -1
            Dim pendingSkip = 0
            Dim bytes As New List(Of Byte)
            Dim flush = Sub()
                            If bytes.Count = 0 Then Return
                            Dim useCp = If(cp > 0, cp, defaultCp)
                            Dim enc As Encoding
                            Try
                                enc = Encoding.GetEncoding(useCp)
                            Catch
                                enc = Encoding.GetEncoding(1252)
                            End Try
                            If Not skip Then sb.Append(enc.GetString(bytes.ToArray()))
                            bytes.Clear()
                        End Sub
            Dim i = 0
            Dim n = rtf.Length
            While i < n
                Dim ch = rtf(i)
                If ch = "{"c Then
                    flush()
                    stack.Push({If(skip, 1, 0), uc, cp, If(inFontTbl, 1, 0)})
                    i += 1
                ElseIf ch = "}"c Then
                    flush()
                    If stack.Count > 0 Then
                        Dim st = stack.Pop()
                        skip = st(0) = 1 : uc = st(1) : cp = st(2) : inFontTbl = st(3) = 1
                    End If
                    i += 1
                ElseIf ch = "\"c Then
                    If i + 1 >= n Then Exit While
                    Dim nx = rtf(i + 1)
                    If nx = "'"c AndAlso i + 3 < n Then
                        Dim b As Integer
                        If Integer.TryParse(rtf.Substring(i + 2, 2), Globalization.NumberStyles.HexNumber, Nothing, b) Then
                            If pendingSkip > 0 Then pendingSkip -= 1 Else bytes.Add(CByte(b))
                        End If
                        i += 4
                    ElseIf nx = "*"c Then
                        skip = True : i += 2
                    ElseIf Char.IsLetter(nx) Then
                        Dim j = i + 1
                        While j < n AndAlso Char.IsLetter(rtf(j))
                            j += 1
                        End While
                        Dim word = rtf.Substring(i + 1, j - i - 1)
                        Dim k = j
                        If k < n AndAlso (rtf(k) = "-"c OrElse Char.IsDigit(rtf(k))) Then
                            k += 1
                            While k < n AndAlso Char.IsDigit(rtf(k))
                                k += 1
                            End While
                        End If
                        Dim hasArg = k > j
                        Dim arg = If(hasArg, Integer.Parse(rtf.Substring(j, k - j)), 0)
                        If k < n AndAlso rtf(k) = " "c Then k += 1
                        i = k
                        If word <> "u" Then flush()
                        Select Case word
                            Case "ansicpg" : defaultCp = arg
                            Case "fonttbl" : inFontTbl = True : skip = True
                            Case "f"
                                If inFontTbl Then
                                    tblFont = arg
                                ElseIf fontCp.ContainsKey(arg) Then
                                    cp = fontCp(arg)
                                Else
                                    cp = 0
                                End If
                            Case "fcharset"
                                If inFontTbl AndAlso tblFont >= 0 Then fontCp(tblFont) = CharsetToCodePage(arg)
                            Case "uc" : uc = arg
                            Case "u"
                                flush()
                                If Not skip Then sb.Append(ChrW(If(arg < 0, arg + 65536, arg)))
                                pendingSkip = uc
                                Continue While
                            Case "par", "line", "row", "sect", "page"
                                If Not skip Then sb.Append(vbLf)
                            Case "tab", "cell" : If Not skip Then sb.Append(vbTab)
                            Case "emdash" : If Not skip Then sb.Append(ChrW(&H2014))
                            Case "endash" : If Not skip Then sb.Append(ChrW(&H2013))
                            Case "bullet" : If Not skip Then sb.Append(ChrW(&H2022))
                            Case "lquote" : If Not skip Then sb.Append(ChrW(&H2018))
                            Case "rquote" : If Not skip Then sb.Append(ChrW(&H2019))
                            Case "ldblquote" : If Not skip Then sb.Append(ChrW(&H201C))
                            Case "rdblquote" : If Not skip Then sb.Append(ChrW(&H201D))
                            Case Else
                                If SkipDestinations.Contains(word) Then skip = True
                        End Select
                        pendingSkip = 0
                    Else
                        flush()
                        Select Case nx
                            Case "\"c, "{"c, "}"c : If Not skip Then sb.Append(nx)
                            Case "~"c : If Not skip Then sb.Append(" "c)
                            Case "_"c : If Not skip Then sb.Append("-"c)
                            Case ControlChars.Cr, ControlChars.Lf : If Not skip Then sb.Append(vbLf)
                        End Select
                        i += 2
                    End If
                ElseIf ch = ControlChars.Cr OrElse ch = ControlChars.Lf Then
                    i += 1
                Else
                    If pendingSkip > 0 Then
                        pendingSkip -= 1
                    ElseIf inFontTbl Then
                        ' font names are not text
                    Else
                        flush()
                        If Not skip Then sb.Append(ch)
                    End If
                    i += 1
                End If
            End While
            flush()
            Dim text = sb.ToString().TrimEnd(ControlChars.Lf)
            Return text.Replace(vbLf, vbCrLf)
        End Function

        Private Function CharsetToCodePage(charset As Integer) As Integer
            Select Case charset
                Case 161 : Return 1253
                Case 162 : Return 1254
                Case 177 : Return 1255
                Case 178 : Return 1256
                Case 186 : Return 1257
                Case 204 : Return 1251
                Case 238 : Return 1250
                Case 222 : Return 874
                Case Else : Return 0
            End Select
        End Function

        Friend Function TextToRtf(text As String) As String
            Dim sb As New StringBuilder("{\rtf1\ansi\ansicpg1253\deff0{\fonttbl{\f0\fnil\fcharset161 Arial;}}\uc1\pard\f0\fs20 ")
            For Each ch In If(text, "").Replace(vbCrLf, vbLf).Replace(vbCr, vbLf)
                Select Case ch
                    Case "\"c, "{"c, "}"c : sb.Append("\"c).Append(ch)
                    Case ControlChars.Lf : sb.Append("\par ")
                    Case ControlChars.Tab : sb.Append("\tab ")
                    Case Else
                        If AscW(ch) < 128 Then
                            sb.Append(ch)
                        Else
                            Dim code = AscW(ch)
                            sb.Append("\u").Append(If(code > 32767, code - 65536, code)).Append("?")
                        End If
                End Select
            Next
            sb.Append("\par}")
            Return sb.ToString()
        End Function

        ' ---------------------------------------------------------------- DOCX

        ''' <summary>Paragraphs, runs (bold, italic, underline), breaks, tabs and tables of a DOCX as simple HTML.</summary>
        Friend Function DocxToHtml(data As Byte()) As String
            ' Only paragraph alignment, bold, italic, underline, tabs, breaks and table cells
            ' reach the HTML, and everything else in the package is dropped. Images, fonts,
            ' colours, sizes, lists, headers and footers are lost. When DevExpress loads the same
            ' DOCX, its rich edit document keeps that content.
            Dim sb As New StringBuilder()
            Using ms As New MemoryStream(data, False)
                Using doc = WordprocessingDocument.Open(ms, False)
                    Dim body = doc.MainDocumentPart?.Document?.Body
                    If body IsNot Nothing Then AppendBlocks(sb, body.ChildElements)
                End Using
            End Using
            Return sb.ToString()
        End Function

        Private Sub AppendBlocks(sb As StringBuilder, elements As IEnumerable(Of OX.OpenXmlElement))
            For Each el In elements
                If TypeOf el Is W.Paragraph Then
                    AppendParagraph(sb, DirectCast(el, W.Paragraph))
                ElseIf TypeOf el Is W.Table Then
                    sb.Append("<table border=""1"" cellspacing=""0"" cellpadding=""2"">")
                    For Each row In el.Elements(Of W.TableRow)()
                        sb.Append("<tr>")
                        For Each cell In row.Elements(Of W.TableCell)()
                            sb.Append("<td>")
                            AppendBlocks(sb, cell.ChildElements)
                            sb.Append("</td>")
                        Next
                        sb.Append("</tr>")
                    Next
                    sb.Append("</table>")
                ElseIf TypeOf el Is W.SdtBlock Then
                    Dim content = el.GetFirstChild(Of W.SdtContentBlock)()
                    If content IsNot Nothing Then AppendBlocks(sb, content.ChildElements)
                End If
            Next
        End Sub

        Private Sub AppendParagraph(sb As StringBuilder, p As W.Paragraph)
            Dim align = p.ParagraphProperties?.Justification?.Val
            Dim style = ""
            If align IsNot Nothing AndAlso align.HasValue Then
                Dim a = align.Value
                If a = W.JustificationValues.Center Then
                    style = " style=""text-align:center"""
                ElseIf a = W.JustificationValues.Right OrElse a = W.JustificationValues.End Then
                    style = " style=""text-align:right"""
                ElseIf a = W.JustificationValues.Both Then
                    style = " style=""text-align:justify"""
                End If
            End If
            sb.Append("<p").Append(style).Append(">")
            Dim any = False
            For Each r In p.Descendants(Of W.Run)()
                Dim inner As New StringBuilder()
                For Each c In r.ChildElements
                    If TypeOf c Is W.Text Then
                        inner.Append(EncodeHtml(DirectCast(c, W.Text).Text))
                    ElseIf TypeOf c Is W.TabChar Then
                        inner.Append("&emsp;")
                    ElseIf TypeOf c Is W.Break OrElse TypeOf c Is W.CarriageReturn Then
                        inner.Append("<br>")
                    End If
                Next
                If inner.Length = 0 Then Continue For
                Dim rp = r.RunProperties
                Dim s = inner.ToString()
                If rp IsNot Nothing Then
                    If IsOn(rp.Bold) Then s = "<b>" & s & "</b>"
                    If IsOn(rp.Italic) Then s = "<i>" & s & "</i>"
                    If rp.Underline IsNot Nothing AndAlso (rp.Underline.Val Is Nothing OrElse rp.Underline.Val.Value <> W.UnderlineValues.None) Then s = "<u>" & s & "</u>"
                End If
                sb.Append(s)
                any = True
            Next
            If Not any Then sb.Append("&nbsp;")
            sb.Append("</p>")
        End Sub

        Private Function IsOn(t As W.OnOffType) As Boolean
            If t Is Nothing Then Return False
            Return t.Val Is Nothing OrElse Not t.Val.HasValue OrElse t.Val.Value
        End Function

        ''' <summary>A DOCX with one paragraph per line of the text.</summary>
        Friend Function TextToDocx(text As String) As Byte()
            Using ms As New MemoryStream()
                Using doc = WordprocessingDocument.Create(ms, OX.WordprocessingDocumentType.Document)
                    Dim main = doc.AddMainDocumentPart()
                    Dim body As New W.Body()
                    For Each line In If(text, "").Replace(vbCrLf, vbLf).Replace(vbCr, vbLf).Split(ControlChars.Lf)
                        Dim p As New W.Paragraph()
                        If line <> "" Then
                            Dim parts = line.Split(ControlChars.Tab)
                            Dim r As New W.Run()
                            For k = 0 To parts.Length - 1
                                If k > 0 Then r.AppendChild(New W.TabChar())
                                r.AppendChild(New W.Text(parts(k)) With {.Space = OX.SpaceProcessingModeValues.Preserve})
                            Next
                            p.AppendChild(r)
                        End If
                        body.AppendChild(p)
                    Next
                    main.Document = New W.Document(body)
                    main.Document.Save()
                End Using
                Return ms.ToArray()
            End Using
        End Function

        ' ---------------------------------------------------------------- files

        ''' <summary>Reads a text file: BOM first, then a meta charset, then strict UTF-8, else Windows-1253.</summary>
        Friend Function ReadTextFile(data As Byte()) As String
            If data.Length >= 3 AndAlso data(0) = &HEF AndAlso data(1) = &HBB AndAlso data(2) = &HBF Then Return Encoding.UTF8.GetString(data, 3, data.Length - 3)
            If data.Length >= 2 AndAlso data(0) = &HFF AndAlso data(1) = &HFE Then Return Encoding.Unicode.GetString(data, 2, data.Length - 2)
            If data.Length >= 2 AndAlso data(0) = &HFE AndAlso data(1) = &HFF Then Return Encoding.BigEndianUnicode.GetString(data, 2, data.Length - 2)
            Dim ascii = Encoding.ASCII.GetString(data, 0, Math.Min(data.Length, 4096))
            Dim m = Regex.Match(ascii, "charset\s*=\s*[""']?([A-Za-z0-9_\-]+)", RegexOptions.IgnoreCase)
            If m.Success Then
                Try
                    Return Encoding.GetEncoding(m.Groups(1).Value).GetString(data)
                Catch
                End Try
            End If
            Try
                Return New UTF8Encoding(False, True).GetString(data)
            Catch
                Return Encoding.GetEncoding(1253).GetString(data)
            End Try
        End Function

        ''' <summary>The format of a document from its first bytes.</summary>
        Friend Function Sniff(data As Byte()) As DocumentFormat
            If data.Length >= 2 AndAlso data(0) = AscW("P"c) AndAlso data(1) = AscW("K"c) Then Return DocumentFormat.OpenXml
            Dim head = Encoding.ASCII.GetString(data, 0, Math.Min(data.Length, 2048)).TrimStart(ChrW(&HFEFF), " "c, ControlChars.Cr, ControlChars.Lf, ControlChars.Tab)
            If head.StartsWith("{\rtf", StringComparison.Ordinal) Then Return DocumentFormat.Rtf
            If Regex.IsMatch(head, "<(!doctype|html|head|body|p|div|br|span|table)\b", RegexOptions.IgnoreCase) Then Return DocumentFormat.Html
            Return DocumentFormat.PlainText
        End Function

    End Module

End Namespace
