' Stand-in for the DevExpress WinForms suite (DevExpress.XtraGrid: grid export to xlsx/pdf/docx), written from this program's calls.
' The export writes what the view shows: its visible columns (band by band) and rows in the current sort and filter, with
' the cells' display text (numbers and dates as typed values with the column's format in xlsx) and the footer summaries.
' Detail rows are added under their master rows when ExportSettings.DefaultExportType is WYSIWYG and OptionsPrint.PrintDetails is on.
' xlsx: ClosedXML; docx: DocumentFormat.OpenXml; pdf: PDFsharp (fonts from the system, DejaVu Sans on Linux, for Greek text).
Imports System.Globalization
Imports System.IO
Imports DevExpress.Data.Filtering
Imports DevExpress.XtraGrid.Columns
Imports DevExpress.XtraGrid.Views.Base
Imports DevExpress.XtraGrid.Views.BandedGrid
Imports DevExpress.XtraGrid.Views.Grid

Namespace DevExpress.XtraGrid

    ''' <summary>One exported cell: the shown text, and the typed value with an Excel format when it is a plain number or date.</summary>
    Friend Class ExportCell
        Public Text As String = ""
        Public Value As Object
        Public ExcelFormat As String
        Public BackColor As Color = Color.Empty
    End Class

    Friend Enum ExportRowKind
        BandHeader
        Header
        Data
        Footer
    End Enum

    Friend Class ExportRow
        Public Kind As ExportRowKind
        Public Level As Integer
        Public Cells As New List(Of ExportCell)
        ''' <summary>For band rows: how many columns each cell spans.</summary>
        Public Spans As New List(Of Integer)
    End Class

    Friend Class ExportColumn
        Public Caption As String
        Public Width As Integer
    End Class

    ''' <summary>The rows of an export, built from a view.</summary>
    Friend Class ExportTable
        Public Columns As New List(Of ExportColumn)
        Public Rows As New List(Of ExportRow)

        Public ReadOnly Property MaxColumns As Integer
            Get
                Dim m = Columns.Count
                For Each r In Rows
                    m = Math.Max(m, r.Level + If(r.Spans.Count > 0, r.Spans.Sum(), r.Cells.Count))
                Next
                Return m
            End Get
        End Property

        Public Shared Function Build(view As ColumnView) As ExportTable
            Dim t As New ExportTable()
            If view Is Nothing Then Return t
            view.PostEditor()
            Dim withDetails = DevExpress.Export.ExportSettings.DefaultExportType = DevExpress.Export.ExportType.WYSIWYG AndAlso view.OptionsPrint.PrintDetails
            AddView(t, view, 0, withDetails)
            Return t
        End Function

        Private Shared Sub AddView(t As ExportTable, view As ColumnView, level As Integer, withDetails As Boolean)
            Dim cols = view.VisibleColumns
            If level = 0 Then
                For Each c In cols
                    t.Columns.Add(New ExportColumn With {.Caption = c.GetCaption(), .Width = c.Width})
                Next
            End If
            Dim bv = TryCast(view, BandedGridView)
            If bv IsNot Nothing AndAlso bv.VisibleBands.Count > 0 Then
                Dim br As New ExportRow With {.Kind = ExportRowKind.BandHeader, .Level = level}
                For Each b In bv.VisibleBands
                    Dim n = cols.OfType(Of BandedGridColumn)().Count(Function(c) c.OwnerBand Is b)
                    If n = 0 Then Continue For
                    br.Cells.Add(New ExportCell With {.Text = b.GetCaption(), .BackColor = b.AppearanceHeader.BackColor})
                    br.Spans.Add(n)
                Next
                If br.Cells.Any(Function(c) c.Text <> "") Then t.Rows.Add(br)
            End If
            Dim hr As New ExportRow With {.Kind = ExportRowKind.Header, .Level = level}
            For Each c In cols
                hr.Cells.Add(New ExportCell With {.Text = c.GetCaption(), .BackColor = c.AppearanceHeader.BackColor})
            Next
            t.Rows.Add(hr)
            Dim gv = TryCast(view, GridView)
            Dim n2 = view.RowCount
            For h = 0 To n2 - 1
                Dim dr As New ExportRow With {.Kind = ExportRowKind.Data, .Level = level}
                For Each c In cols
                    dr.Cells.Add(MakeCell(view, h, c))
                Next
                t.Rows.Add(dr)
                If withDetails AndAlso gv IsNot Nothing Then
                    For ri = 0 To gv.GetRelationCount(h) - 1
                        Dim existing = TryCast(gv.GetDetailView(h, ri), ColumnView)
                        Dim d = If(existing, gv.CreateDetail(h, gv.GetDataSourceRowIndex(h), ri))
                        If d Is Nothing Then Continue For
                        Try
                            If d.RowCount > 0 Then AddView(t, d, level + 1, True)
                        Finally
                            If existing Is Nothing Then gv.SetMasterRowExpanded(h, ri, False)
                        End Try
                    Next
                End If
            Next
            If gv IsNot Nothing AndAlso cols.Any(Function(c) c.Summary.Count > 0) Then
                Dim fr As New ExportRow With {.Kind = ExportRowKind.Footer, .Level = level}
                For Each c In cols
                    Dim cell As New ExportCell()
                    If c.Summary.Count > 0 Then
                        Dim s = c.SummaryItem
                        cell.Text = s.SummaryText
                        Dim v = s.SummaryValue
                        Dim fmt = ExcelNumberFormat(s.DisplayFormat)
                        If CriteriaNode.IsNumber(v) AndAlso fmt IsNot Nothing Then cell.Value = v : cell.ExcelFormat = fmt
                    End If
                    fr.Cells.Add(cell)
                Next
                t.Rows.Add(fr)
            End If
        End Sub

        Private Shared Function MakeCell(view As ColumnView, h As Integer, c As GridColumn) As ExportCell
            Dim cell As New ExportCell()
            Dim v = CriteriaNode.Norm(view.GetRowCellValue(h, c))
            cell.Text = view.GetRowCellDisplayText(h, c)
            Dim edit = If(c.ColumnEdit Is Nothing, "", c.ColumnEdit.GetType().Name)
            If edit.Contains("LookUp") OrElse edit.Contains("Radio") OrElse edit.Contains("ComboBox") Then Return cell
            Dim df = c.DisplayFormat
            Dim fs = If(df IsNot Nothing AndAlso df.FormatType <> DevExpress.Utils.FormatType.None, df.FormatString, "")
            If CriteriaNode.IsNumber(v) Then
                Dim fmt = If(fs = "", "General", ExcelNumberFormat(fs))
                If fmt IsNot Nothing Then cell.Value = v : cell.ExcelFormat = fmt
            ElseIf TypeOf v Is Date Then
                Dim fmt = ExcelDateFormat(If(fs = "", CultureInfo.CurrentCulture.DateTimeFormat.ShortDatePattern, fs))
                If fmt IsNot Nothing Then cell.Value = v : cell.ExcelFormat = fmt
            End If
            Return cell
        End Function

        ''' <summary>An Excel number format for a .NET one ("N2", "{0:N2} €", "#,##0.00", "P1" ...); Nothing when it has no equivalent.</summary>
        Friend Shared Function ExcelNumberFormat(fs As String) As String
            If String.IsNullOrEmpty(fs) Then Return "General"
            Dim prefix = "", suffix = "", core = fs
            Dim m = Text.RegularExpressions.Regex.Match(fs, "^(.*?)\{0(?::([^}]*))?\}(.*)$", Text.RegularExpressions.RegexOptions.Singleline)
            If m.Success Then
                prefix = m.Groups(1).Value : core = m.Groups(2).Value : suffix = m.Groups(3).Value
                If core = "" Then core = "G"
            End If
            Dim quote = Function(s As String) If(s = "", "", """" & s.Replace("""", "") & """")
            Dim std = Text.RegularExpressions.Regex.Match(core, "^([NnFfCcPpDdGg])(\d*)$")
            Dim body As String
            If std.Success Then
                Dim digits = If(std.Groups(2).Value = "", -1, Integer.Parse(std.Groups(2).Value, CultureInfo.InvariantCulture))
                Dim dec = Function(d As Integer) If(d > 0, "." & New String("0"c, d), "")
                Select Case Char.ToUpperInvariant(std.Groups(1).Value(0))
                    ' N, C and F without a digit count get two decimals here, and P does too; .NET
                    ' takes that default from the current culture's NumberFormatInfo instead.
                    Case "N"c : body = "#,##0" & dec(If(digits < 0, 2, digits))
                    Case "F"c : body = "0" & dec(If(digits < 0, 2, digits))
                    ' In this stub, C always gets a euro suffix whatever the current culture,
                    ' while .NET's C specifier uses the culture's currency symbol and places it as
                    ' the culture's pattern says.
                    Case "C"c : body = "#,##0" & dec(If(digits < 0, 2, digits)) : suffix = " €" & suffix
                    Case "P"c : body = "0" & dec(If(digits < 0, 2, digits)) & "%"
                    Case "D"c : body = If(digits > 0, New String("0"c, digits), "0")
                    Case Else : body = "General"
                End Select
            ElseIf Text.RegularExpressions.Regex.IsMatch(core, "^[#0,.%\s]+$") Then
                body = core.Trim()
                If core.EndsWith(" ") Then suffix = " " & suffix.TrimStart()
            ElseIf Text.RegularExpressions.Regex.IsMatch(core, "^[#0,.]+\s*\S+$") Then
                Dim mm = Text.RegularExpressions.Regex.Match(core, "^([#0,.]+)(\s*)(\S+)$")
                body = mm.Groups(1).Value : suffix = mm.Groups(2).Value & mm.Groups(3).Value & suffix
            Else
                Return Nothing
            End If
            Return quote(prefix) & body & quote(suffix)
        End Function

        Friend Shared Function ExcelDateFormat(fs As String) As String
            If String.IsNullOrEmpty(fs) Then Return Nothing
            If fs.Length = 1 Then
                Dim dtf = CultureInfo.CurrentCulture.DateTimeFormat
                Select Case fs
                    Case "d" : fs = dtf.ShortDatePattern
                    Case "D" : fs = dtf.LongDatePattern
                    Case "g" : fs = dtf.ShortDatePattern & " " & dtf.ShortTimePattern
                    Case "G" : fs = dtf.ShortDatePattern & " " & dtf.LongTimePattern
                    Case "t" : fs = dtf.ShortTimePattern
                    Case "T" : fs = dtf.LongTimePattern
                    Case Else : Return Nothing
                End Select
            End If
            Dim m = Text.RegularExpressions.Regex.Match(fs, "^\{0:([^}]*)\}$")
            If m.Success Then fs = m.Groups(1).Value
            If fs.Contains("{") Then Return Nothing
            Return fs.Replace("HH", "hh").Replace("tt", "AM/PM").Replace("fff", "000")
        End Function
    End Class

    ''' <summary>Writes a view's rows to xlsx, docx or pdf.</summary>
    Friend NotInheritable Class GridExporter
        Private Sub New()
        End Sub

        Private Shared Function SafeSheetName(name As String) As String
            If String.IsNullOrWhiteSpace(name) Then name = "Sheet"
            For Each ch In "[]:*?/\"
                name = name.Replace(ch, " "c)
            Next
            If name.Length > 31 Then name = name.Substring(0, 31)
            Return name
        End Function

        ' ---------------- xlsx ----------------

        Public Shared Sub ExportXlsx(view As ColumnView, path As String, options As DevExpress.XtraPrinting.XlsxExportOptions)
            Dim exType = DevExpress.Export.ExportSettings.DefaultExportType
            Dim ex = TryCast(options, DevExpress.XtraPrinting.XlsxExportOptionsEx)
            Dim saved = exType
            If ex IsNot Nothing AndAlso ex.ExportType <> DevExpress.Export.ExportType.Default Then DevExpress.Export.ExportSettings.DefaultExportType = ex.ExportType
            Dim t As ExportTable
            Try
                t = ExportTable.Build(view)
            Finally
                DevExpress.Export.ExportSettings.DefaultExportType = saved
            End Try
            Using wb As New ClosedXML.Excel.XLWorkbook()
                ' Of the options, only SheetName and, through XlsxExportOptionsEx, ExportType are
                ' read in this stub, so any other XlsxExportOptions setting has no effect here,
                ' unlike DevExpress.
                Dim ws = wb.Worksheets.Add(SafeSheetName(If(options IsNot Nothing, options.SheetName, "Sheet")))
                Dim r = 1
                Dim headerRows = 0
                For Each row In t.Rows
                    Dim c = 1 + row.Level
                    For i = 0 To row.Cells.Count - 1
                        Dim cell = row.Cells(i)
                        Dim xc = ws.Cell(r, c)
                        If cell.Value IsNot Nothing AndAlso row.Kind <> ExportRowKind.Header AndAlso row.Kind <> ExportRowKind.BandHeader Then
                            If TypeOf cell.Value Is Date Then
                                xc.Value = CDate(cell.Value)
                            Else
                                xc.Value = Convert.ToDouble(cell.Value, CultureInfo.InvariantCulture)
                            End If
                            If cell.ExcelFormat IsNot Nothing AndAlso cell.ExcelFormat <> "General" Then xc.Style.NumberFormat.Format = cell.ExcelFormat
                        Else
                            xc.Value = cell.Text
                        End If
                        Dim span = If(row.Spans.Count > i, row.Spans(i), 1)
                        Dim rng = ws.Range(r, c, r, c + span - 1)
                        If span > 1 Then rng.Merge()
                        Select Case row.Kind
                            Case ExportRowKind.BandHeader, ExportRowKind.Header
                                rng.Style.Font.Bold = True
                                rng.Style.Fill.BackgroundColor = ClosedXML.Excel.XLColor.FromColor(If(cell.BackColor.IsEmpty, Color.FromArgb(230, 230, 230), cell.BackColor))
                                rng.Style.Border.OutsideBorder = ClosedXML.Excel.XLBorderStyleValues.Thin
                                If row.Kind = ExportRowKind.BandHeader Then rng.Style.Alignment.Horizontal = ClosedXML.Excel.XLAlignmentHorizontalValues.Center
                            Case ExportRowKind.Footer
                                rng.Style.Font.Bold = True
                                rng.Style.Border.TopBorder = ClosedXML.Excel.XLBorderStyleValues.Thin
                        End Select
                        c += span
                    Next
                    If row.Level = 0 AndAlso (row.Kind = ExportRowKind.Header OrElse row.Kind = ExportRowKind.BandHeader) AndAlso r = headerRows + 1 Then headerRows = r
                    r += 1
                Next
                For i = 0 To t.Columns.Count - 1
                    ws.Column(i + 1).Width = Math.Max(8, Math.Min(80, t.Columns(i).Width / 7.0))
                Next
                If headerRows > 0 Then ws.SheetView.FreezeRows(headerRows)
                wb.SaveAs(path)
            End Using
        End Sub

        ' ---------------- docx ----------------

        Public Shared Sub ExportDocx(view As ColumnView, path As String, options As DevExpress.XtraPrinting.DocxExportOptions)
            ' The options argument is never read in this stub, unlike DevExpress, where
            ' DocxExportOptions settings shape the output. The page is always A4 landscape (16838
            ' by 11906 twips) with 720-twip margins.
            Dim t = ExportTable.Build(view)
            Dim ncols = Math.Max(t.MaxColumns, 1)
            Using doc = DocumentFormat.OpenXml.Packaging.WordprocessingDocument.Create(path, DocumentFormat.OpenXml.WordprocessingDocumentType.Document)
                Dim main = doc.AddMainDocumentPart()
                Dim body As New DocumentFormat.OpenXml.Wordprocessing.Body()
                Dim tbl As New DocumentFormat.OpenXml.Wordprocessing.Table()
                Dim bs = DocumentFormat.OpenXml.Wordprocessing.BorderValues.Single
                tbl.AppendChild(New DocumentFormat.OpenXml.Wordprocessing.TableProperties(
                    New DocumentFormat.OpenXml.Wordprocessing.TableBorders(
                        New DocumentFormat.OpenXml.Wordprocessing.TopBorder() With {.Val = bs, .Size = 4UI},
                        New DocumentFormat.OpenXml.Wordprocessing.LeftBorder() With {.Val = bs, .Size = 4UI},
                        New DocumentFormat.OpenXml.Wordprocessing.BottomBorder() With {.Val = bs, .Size = 4UI},
                        New DocumentFormat.OpenXml.Wordprocessing.RightBorder() With {.Val = bs, .Size = 4UI},
                        New DocumentFormat.OpenXml.Wordprocessing.InsideHorizontalBorder() With {.Val = bs, .Size = 4UI},
                        New DocumentFormat.OpenXml.Wordprocessing.InsideVerticalBorder() With {.Val = bs, .Size = 4UI}),
                    New DocumentFormat.OpenXml.Wordprocessing.TableWidth() With {.Width = "5000", .Type = DocumentFormat.OpenXml.Wordprocessing.TableWidthUnitValues.Pct}))
                For Each row In t.Rows
                    Dim tr As New DocumentFormat.OpenXml.Wordprocessing.TableRow()
                    Dim used = 0
                    If row.Level > 0 Then tr.AppendChild(DocxCell("", row.Level, False, Color.Empty)) : used += row.Level
                    For i = 0 To row.Cells.Count - 1
                        Dim span = If(row.Spans.Count > i, row.Spans(i), 1)
                        Dim bold = row.Kind <> ExportRowKind.Data
                        tr.AppendChild(DocxCell(row.Cells(i).Text, span, bold, If(bold, row.Cells(i).BackColor, Color.Empty)))
                        used += span
                    Next
                    If used < ncols Then tr.AppendChild(DocxCell("", ncols - used, False, Color.Empty))
                    tbl.AppendChild(tr)
                Next
                body.AppendChild(tbl)
                body.AppendChild(New DocumentFormat.OpenXml.Wordprocessing.SectionProperties(
                    New DocumentFormat.OpenXml.Wordprocessing.PageSize() With {.Width = 16838UI, .Height = 11906UI, .Orient = DocumentFormat.OpenXml.Wordprocessing.PageOrientationValues.Landscape},
                    New DocumentFormat.OpenXml.Wordprocessing.PageMargin() With {.Top = 720, .Bottom = 720, .Left = 720UI, .Right = 720UI}))
                main.Document = New DocumentFormat.OpenXml.Wordprocessing.Document(body)
                main.Document.Save()
            End Using
        End Sub

        Private Shared Function DocxCell(text As String, span As Integer, bold As Boolean, back As Color) As DocumentFormat.OpenXml.Wordprocessing.TableCell
            Dim rp As New DocumentFormat.OpenXml.Wordprocessing.RunProperties(New DocumentFormat.OpenXml.Wordprocessing.FontSize() With {.Val = "16"})
            If bold Then rp.AppendChild(New DocumentFormat.OpenXml.Wordprocessing.Bold())
            Dim run As New DocumentFormat.OpenXml.Wordprocessing.Run(rp, New DocumentFormat.OpenXml.Wordprocessing.Text(If(text, "")) With {.Space = DocumentFormat.OpenXml.SpaceProcessingModeValues.Preserve})
            Dim tcp As New DocumentFormat.OpenXml.Wordprocessing.TableCellProperties()
            If span > 1 Then tcp.AppendChild(New DocumentFormat.OpenXml.Wordprocessing.GridSpan() With {.Val = span})
            If Not back.IsEmpty Then tcp.AppendChild(New DocumentFormat.OpenXml.Wordprocessing.Shading() With {.Val = DocumentFormat.OpenXml.Wordprocessing.ShadingPatternValues.Clear, .Fill = String.Format("{0:X2}{1:X2}{2:X2}", back.R, back.G, back.B)})
            Return New DocumentFormat.OpenXml.Wordprocessing.TableCell(tcp, New DocumentFormat.OpenXml.Wordprocessing.Paragraph(run))
        End Function

        ' ---------------- pdf ----------------

        Public Shared Sub ExportPdf(view As ColumnView, path As String)
            WritePdf(ExportTable.Build(view), path)
        End Sub

        ''' <summary>Draws the rows on A4 landscape pages; the column headers are drawn again on each new page.</summary>
        Friend Shared Sub WritePdf(t As ExportTable, path As String)
            PdfFonts.EnsureResolver()
            Dim doc As New PdfSharp.Pdf.PdfDocument()
            Dim font As New PdfSharp.Drawing.XFont(PdfFonts.Family, 7, PdfSharp.Drawing.XFontStyleEx.Regular)
            Dim bold As New PdfSharp.Drawing.XFont(PdfFonts.Family, 7, PdfSharp.Drawing.XFontStyleEx.Bold)
            Dim ncols = Math.Max(t.MaxColumns, 1)
            Const margin As Double = 28, rowH As Double = 13
            Dim page As PdfSharp.Pdf.PdfPage = Nothing
            Dim g As PdfSharp.Drawing.XGraphics = Nothing
            Dim pageW As Double = 0, pageH As Double = 0, y As Double = 0
            ' column widths: the view's widths scaled to the page
            Dim widths(ncols - 1) As Double
            For i = 0 To ncols - 1
                widths(i) = If(i < t.Columns.Count, Math.Max(t.Columns(i).Width, 30), 60)
            Next
            Dim headerRows = t.Rows.Where(Function(r) r.Level = 0 AndAlso (r.Kind = ExportRowKind.Header OrElse r.Kind = ExportRowKind.BandHeader)).ToList()
            Dim newPage = Sub()
                              If g IsNot Nothing Then g.Dispose()
                              page = doc.AddPage()
                              page.Size = PdfSharp.PageSize.A4
                              page.Orientation = PdfSharp.PageOrientation.Landscape
                              pageW = page.Width.Point : pageH = page.Height.Point
                              g = PdfSharp.Drawing.XGraphics.FromPdfPage(page)
                              y = margin
                          End Sub
            Dim scale As Double = 1
            Dim drawRow = Sub(row As ExportRow)
                              Dim x = margin
                              For k = 0 To row.Level - 1
                                  x += widths(Math.Min(k, ncols - 1)) * scale
                              Next
                              Dim ci = row.Level
                              For i = 0 To row.Cells.Count - 1
                                  Dim span = If(row.Spans.Count > i, row.Spans(i), 1)
                                  Dim w As Double = 0
                                  For k = ci To Math.Min(ci + span, ncols) - 1
                                      w += widths(k) * scale
                                  Next
                                  Dim rect As New PdfSharp.Drawing.XRect(x, y, w, rowH)
                                  Dim cell = row.Cells(i)
                                  Dim isHead = row.Kind = ExportRowKind.Header OrElse row.Kind = ExportRowKind.BandHeader
                                  If isHead Then
                                      Dim bc = If(cell.BackColor.IsEmpty, Color.FromArgb(230, 230, 230), cell.BackColor)
                                      g.DrawRectangle(New PdfSharp.Drawing.XSolidBrush(PdfSharp.Drawing.XColor.FromArgb(bc.R, bc.G, bc.B)), rect)
                                  End If
                                  g.DrawRectangle(New PdfSharp.Drawing.XPen(PdfSharp.Drawing.XColors.Gray, 0.5), rect)
                                  Dim f = If(row.Kind = ExportRowKind.Data, font, bold)
                                  Dim txt = Clip(g, cell.Text, f, w - 4)
                                  Dim fmt = If(row.Kind = ExportRowKind.BandHeader, PdfSharp.Drawing.XStringFormats.Center,
                                               If(CriteriaNode.IsNumber(cell.Value), PdfSharp.Drawing.XStringFormats.CenterRight, PdfSharp.Drawing.XStringFormats.CenterLeft))
                                  g.DrawString(txt, f, PdfSharp.Drawing.XBrushes.Black, New PdfSharp.Drawing.XRect(x + 2, y, w - 4, rowH), fmt)
                                  x += w
                                  ci += span
                              Next
                              y += rowH
                          End Sub
            newPage()
            Dim total = widths.Sum()
            scale = Math.Min(1.0, (pageW - 2 * margin) / total)
            For Each row In t.Rows
                If y + rowH > pageH - margin Then
                    newPage()
                    If row.Kind = ExportRowKind.Data Then
                        For Each hr In headerRows
                            drawRow(hr)
                        Next
                    End If
                End If
                drawRow(row)
            Next
            If g IsNot Nothing Then g.Dispose()
            doc.Save(path)
        End Sub

        Private Shared Function Clip(g As PdfSharp.Drawing.XGraphics, s As String, f As PdfSharp.Drawing.XFont, w As Double) As String
            s = If(s, "").Replace(vbCr, " ").Replace(vbLf, " ")
            If w <= 0 Then Return ""
            If g.MeasureString(s, f).Width <= w Then Return s
            Dim lo = 0, hi = s.Length
            While lo < hi
                Dim m = (lo + hi + 1) \ 2
                If g.MeasureString(s.Substring(0, m) & "…", f).Width <= w Then lo = m Else hi = m - 1
            End While
            Return s.Substring(0, lo) & "…"
        End Function
    End Class

    ''' <summary>Gives PDFsharp the font files (it has no access to system fonts outside Windows): DejaVu Sans on Linux, Arial on Windows.</summary>
    Friend NotInheritable Class PdfFonts
        Implements PdfSharp.Fonts.IFontResolver

        Public Const Family As String = "Grid Sans"
        Private Shared ReadOnly _lock As New Object()
        Private Shared _installed As Boolean
        Private ReadOnly _regular As String
        Private ReadOnly _bold As String

        Private Sub New(regular As String, bold As String)
            _regular = regular
            _bold = If(bold, regular)
        End Sub

        Private Shared Function FirstExisting(ParamArray paths As String()) As String
            For Each p In paths
                If p IsNot Nothing AndAlso File.Exists(p) Then Return p
            Next
            Return Nothing
        End Function

        Public Shared Sub EnsureResolver()
            SyncLock _lock
                If _installed Then Return
                Dim win = Environment.GetFolderPath(Environment.SpecialFolder.Fonts)
                Dim regular = FirstExisting("/usr/share/fonts/truetype/dejavu/DejaVuSans.ttf", "/usr/share/fonts/dejavu/DejaVuSans.ttf",
                                            "/usr/share/fonts/TTF/DejaVuSans.ttf", If(win <> "", IO.Path.Combine(win, "arial.ttf"), Nothing))
                Dim bold = FirstExisting("/usr/share/fonts/truetype/dejavu/DejaVuSans-Bold.ttf", "/usr/share/fonts/dejavu/DejaVuSans-Bold.ttf",
                                         "/usr/share/fonts/TTF/DejaVuSans-Bold.ttf", If(win <> "", IO.Path.Combine(win, "arialbd.ttf"), Nothing))
                If regular Is Nothing AndAlso Directory.Exists("/usr/share/fonts") Then
                    regular = Directory.EnumerateFiles("/usr/share/fonts", "*.ttf", SearchOption.AllDirectories).FirstOrDefault()
                End If
                If regular Is Nothing Then Throw New IOException("No TrueType font found for the PDF export.")
                If PdfSharp.Fonts.GlobalFontSettings.FontResolver Is Nothing Then
                    PdfSharp.Fonts.GlobalFontSettings.FontResolver = New PdfFonts(regular, bold)
                Else
                    PdfSharp.Fonts.GlobalFontSettings.FallbackFontResolver = New PdfFonts(regular, bold)
                End If
                _installed = True
            End SyncLock
        End Sub

        Public Function ResolveTypeface(familyName As String, isBold As Boolean, isItalic As Boolean) As PdfSharp.Fonts.FontResolverInfo Implements PdfSharp.Fonts.IFontResolver.ResolveTypeface
            Return New PdfSharp.Fonts.FontResolverInfo(If(isBold, "GridSans#B", "GridSans#R"))
        End Function

        Public Function GetFont(faceName As String) As Byte() Implements PdfSharp.Fonts.IFontResolver.GetFont
            Return File.ReadAllBytes(If(faceName = "GridSans#B", _bold, _regular))
        End Function
    End Class

End Namespace
