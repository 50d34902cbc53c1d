' Stand-in for the DevExpress WinForms suite (DevExpress.XtraReports: XtraReport, parameters, print and design tools), written from this program's calls.
' No served package renders REPX layouts: the report keeps the layout bytes it is given (LoadLayout / SaveLayoutToXml
' round-trip), the parameters the layout declares, and its data; the preview and the PDF export (PDFsharp, through the grid export's writer) show the parameters and the data rows.
Imports System.ComponentModel
Imports System.Drawing.Printing
Imports System.IO
Imports System.Reflection
Imports System.Text
Imports System.Text.RegularExpressions
Imports System.Xml.Linq
Imports DevExpress.XtraReports.Parameters

Namespace DevExpress.XtraReports.Parameters

    ''' <summary>
    ''' Builds the preview grid, the paged print and the PDF from the same PrintTable rows, headed
    ''' by HeaderLines and filtered by FilterString through a criteria parser found by reflection.
    ''' In DevExpress the loaded layout's bands and controls decide what is output; here only its
    ''' parameter names and DisplayName are used.
    ''' </summary>
    Public Class Parameter
        Public Property Name As String = ""
        Public Property Value As Object
    End Class

    Public Class ParameterCollection
        Inherits System.Collections.ObjectModel.Collection(Of Parameter)

        ''' <summary>The parameter with this name, or Nothing when the layout declares none.</summary>
        Default Public Overloads ReadOnly Property Item(name As String) As Parameter
            Get
                For Each p In Me
                    If String.Equals(p.Name, name, StringComparison.Ordinal) Then Return p
                Next
                Return Nothing
            End Get
        End Property
    End Class

End Namespace

Namespace DevExpress.XtraReports.UI

    Public Class XtraReport
        Inherits Component

        Private fLayout As Byte()

        Public Property DisplayName As String = ""
        Public Property Name As String = ""
        Public Property DataSource As Object
        Public Property DataMember As String = ""
        Public Property FilterString As String = ""

        <DesignerSerializationVisibility(DesignerSerializationVisibility.Content)>
        Public ReadOnly Property Parameters As New ParameterCollection()

        ''' <summary>Field name and caption of each printed column, when the report was generated from a grid.</summary>
        Friend ReadOnly Property Columns As New List(Of KeyValuePair(Of String, String))

        ''' <summary>Keeps the layout bytes and takes the parameters they declare.</summary>
        Public Sub LoadLayout(stream As Stream)
            Using ms As New MemoryStream()
                stream.CopyTo(ms)
                SetLayout(ms.ToArray())
            End Using
        End Sub

        ''' <summary>Writes back the layout bytes given to LoadLayout, or a small XML layout with the parameters.</summary>
        Public Sub SaveLayoutToXml(stream As Stream)
            ' Writes back the bytes exactly as loaded, so a DisplayName or parameter changed
            ' afterwards is not saved. DevExpress instead serializes the report's current state.
            Dim data = If(fLayout, Encoding.UTF8.GetBytes(NewLayoutXml()))
            stream.Write(data, 0, data.Length)
        End Sub

        Friend ReadOnly Property LayoutText As String
            Get
                If fLayout Is Nothing Then Return NewLayoutXml()
                Return DecodeLayout(fLayout)
            End Get
        End Property

        Friend Sub SetLayout(data As Byte())
            fLayout = data
            Dim text = DecodeLayout(data)
            Dim declared = ReadParameters(text)
            ' Values already set survive a reload; parameters the new layout lacks are dropped.
            Dim old = Parameters.ToDictionary(Function(p) p.Name, Function(p) p.Value)
            Parameters.Clear()
            For Each pName In declared
                Dim p As New Parameter With {.Name = pName}
                If old.ContainsKey(pName) Then p.Value = old(pName)
                Parameters.Add(p)
            Next
            Dim m = Regex.Match(text, "\bDisplayName\s*=\s*""([^""]*)""")
            ' DisplayName is taken from the layout only while it is still empty, and parameter
            ' values stored in the layout are never read. DevExpress LoadLayout replaces both with
            ' the layout's own values.
            If m.Success AndAlso DisplayName = "" Then DisplayName = System.Net.WebUtility.HtmlDecode(m.Groups(1).Value)
        End Sub

        Private Shared Function DecodeLayout(data As Byte()) As String
            If data Is Nothing Then Return ""
            If data.Length >= 3 AndAlso data(0) = &HEF AndAlso data(1) = &HBB AndAlso data(2) = &HBF Then Return Encoding.UTF8.GetString(data, 3, data.Length - 3)
            If data.Length >= 2 AndAlso data(0) = &HFF AndAlso data(1) = &HFE Then Return Encoding.Unicode.GetString(data, 2, data.Length - 2)
            Return Encoding.UTF8.GetString(data)
        End Function

        ''' <summary>Parameter names from an XML layout (Parameters/Item*) or a code layout (New ...Parameters.Parameter).</summary>
        Private Shared Function ReadParameters(text As String) As List(Of String)
            Dim names As New List(Of String)
            If text.TrimStart().StartsWith("<", StringComparison.Ordinal) Then
                Try
                    Dim doc = XDocument.Parse(text)
                    For Each ps In doc.Descendants().Where(Function(x) x.Name.LocalName = "Parameters")
                        For Each item In ps.Elements()
                            Dim a = item.Attribute("Name")
                            If a IsNot Nothing AndAlso Not names.Contains(a.Value) Then names.Add(a.Value)
                        Next
                    Next
                Catch
                End Try
            Else
                Dim vars As New HashSet(Of String)
                For Each m As Match In Regex.Matches(text, "(?:this\.|Me\.)?(\w+)\s*=\s*[Nn]ew\s+(?:Global\.)?DevExpress\.XtraReports\.Parameters\.Parameter\s*\(")
                    vars.Add(m.Groups(1).Value)
                Next
                For Each m As Match In Regex.Matches(text, "(?:this\.|Me\.)?(\w+)\.Name\s*=\s*""([^""]*)""")
                    If vars.Contains(m.Groups(1).Value) AndAlso Not names.Contains(m.Groups(2).Value) Then names.Add(m.Groups(2).Value)
                Next
            End If
            Return names
        End Function

        Private Function NewLayoutXml() As String
            Dim root As New XElement("XtraReportsLayoutSerializer",
                                     New XAttribute("SerializerVersion", "1"),
                                     New XAttribute("Ref", "1"),
                                     New XAttribute("ControlType", "DevExpress.XtraReports.UI.XtraReport"),
                                     New XAttribute("Name", If(Name, "")),
                                     New XAttribute("DisplayName", If(DisplayName, "")))
            If Parameters.Count > 0 Then
                Dim ps As New XElement("Parameters")
                For i = 0 To Parameters.Count - 1
                    ps.Add(New XElement("Item" & (i + 1).ToString(), New XAttribute("Ref", (i + 2).ToString()), New XAttribute("Name", Parameters(i).Name)))
                Next
                root.Add(ps)
            End If
            Return New XDeclaration("1.0", "utf-8", "yes").ToString() & vbCrLf & root.ToString()
        End Function

        ''' <summary>What the report prints above its rows: its title, then each parameter with its value.</summary>
        Friend Function HeaderLines() As List(Of String)
            Dim lines = Parameters.Select(Function(p) p.Name & ": " & ReportPrintTool.FormatValue(p.Value)).ToList()
            If DisplayName <> "" Then lines.Insert(0, DisplayName)
            Return lines
        End Function

        ''' <summary>Writes the report to a PDF file through the grid export's PDF writer (PDFsharp): the header lines, then
        ''' the rows under the columns' captions.</summary>
        Public Sub ExportToPdf(path As String)
            Dim table = PrintTable()
            Dim t As New DevExpress.XtraGrid.ExportTable()
            Dim head As New DevExpress.XtraGrid.ExportRow With {.Kind = DevExpress.XtraGrid.ExportRowKind.Header}
            For Each c As DataColumn In table.Columns
                t.Columns.Add(New DevExpress.XtraGrid.ExportColumn With {.Caption = c.ColumnName, .Width = 100})
                head.Cells.Add(New DevExpress.XtraGrid.ExportCell With {.Text = c.ColumnName})
            Next
            For Each line In HeaderLines()
                Dim r As New DevExpress.XtraGrid.ExportRow With {.Kind = DevExpress.XtraGrid.ExportRowKind.Data}
                r.Cells.Add(New DevExpress.XtraGrid.ExportCell With {.Text = line})
                r.Spans.Add(Math.Max(table.Columns.Count, 1))
                t.Rows.Add(r)
            Next
            t.Rows.Add(head)
            For Each row As DataRow In table.Rows
                Dim r As New DevExpress.XtraGrid.ExportRow With {.Kind = DevExpress.XtraGrid.ExportRowKind.Data}
                r.Cells.AddRange(row.ItemArray.Select(Function(v) New DevExpress.XtraGrid.ExportCell With {.Text = ReportPrintTool.FormatValue(v), .Value = v}))
                t.Rows.Add(r)
            Next
            DevExpress.XtraGrid.GridExporter.WritePdf(t, path)
        End Sub

        ''' <summary>The rows to print: the data source's rows that pass FilterString, in the report's columns.</summary>
        Friend Function PrintTable() As DataTable
            Dim source As DataTable = Nothing
            Dim rows As IEnumerable(Of DataRow) = Nothing
            ' Only a DataView, DataTable or DataSet source yields rows, and DataMember only picks
            ' a DataSet table. Any other source prints an empty table, while DevExpress reports
            ' also bind to lists and other sources.
            If TypeOf DataSource Is DataView Then
                Dim dv = DirectCast(DataSource, DataView)
                source = dv.Table
                rows = dv.Cast(Of DataRowView)().Select(Function(r) r.Row).ToList()
            ElseIf TypeOf DataSource Is DataTable Then
                source = DirectCast(DataSource, DataTable)
                rows = source.Rows.Cast(Of DataRow)().ToList()
            ElseIf TypeOf DataSource Is DataSet AndAlso DirectCast(DataSource, DataSet).Tables.Count > 0 Then
                Dim ds = DirectCast(DataSource, DataSet)
                source = If(DataMember <> "" AndAlso ds.Tables.Contains(DataMember), ds.Tables(DataMember), ds.Tables(0))
                rows = source.Rows.Cast(Of DataRow)().ToList()
            End If
            Dim result As New DataTable(If(DisplayName, ""))
            If source Is Nothing Then Return result
            Dim cols = Columns.Where(Function(c) source.Columns.Contains(c.Key)).ToList()
            If cols.Count = 0 Then cols = source.Columns.Cast(Of DataColumn)().Select(Function(c) New KeyValuePair(Of String, String)(c.ColumnName, c.ColumnName)).ToList()
            For Each c In cols
                Dim name = c.Value
                Dim k = 2
                While result.Columns.Contains(name)
                    name = c.Value & " (" & k & ")" : k += 1
                End While
                result.Columns.Add(name, source.Columns(c.Key).DataType)
            Next
            ' Create gives Nothing when the parser type is absent or the text fails to parse. The
            ' filter is then skipped and every row prints, whereas DevExpress applies FilterString
            ' itself.
            Dim filter = ReportFilter.Create(FilterString)
            For Each r In rows
                If r.RowState = DataRowState.Deleted Then Continue For
                If filter IsNot Nothing AndAlso Not filter.Passes(r) Then Continue For
                result.Rows.Add(cols.Select(Function(c) r(c.Key)).ToArray())
            Next
            Return result
        End Function
    End Class

    ''' <summary>Applies a criteria-syntax filter through the stand-in's criteria parser (DevExpress.Data.Filtering), when present.</summary>
    Friend NotInheritable Class ReportFilter
        Private fNode As Object
        Private fGetter As [Delegate]
        Private fRow As DataRow

        Friend Shared Function Create(text As String) As ReportFilter
            If String.IsNullOrWhiteSpace(text) Then Return Nothing
            Try
                Dim asm = GetType(ReportFilter).Assembly
                Dim parser = asm.GetType("DevExpress.Data.Filtering.CriteriaParser")
                Dim getterType = asm.GetType("DevExpress.Data.Filtering.CriteriaValueGetter")
                If parser Is Nothing OrElse getterType Is Nothing Then Return Nothing
                Dim f As New ReportFilter()
                f.fNode = parser.InvokeMember("Parse", BindingFlags.InvokeMethod Or BindingFlags.Public Or BindingFlags.NonPublic Or BindingFlags.Static, Nothing, Nothing, {text})
                If f.fNode Is Nothing Then Return Nothing
                f.fGetter = [Delegate].CreateDelegate(getterType, f, GetType(ReportFilter).GetMethod("GetValue", BindingFlags.Instance Or BindingFlags.NonPublic))
                Return f
            Catch
                Return Nothing
            End Try
        End Function

        Private Function GetValue(fieldName As String) As Object
            If fRow Is Nothing OrElse Not fRow.Table.Columns.Contains(fieldName) Then Return Nothing
            Dim v = fRow(fieldName)
            Return If(TypeOf v Is DBNull, Nothing, v)
        End Function

        Friend Function Passes(row As DataRow) As Boolean
            fRow = row
            Try
                Dim v = fNode.GetType().InvokeMember("Evaluate", BindingFlags.InvokeMethod Or BindingFlags.Public Or BindingFlags.NonPublic Or BindingFlags.Instance, Nothing, fNode, {fGetter})
                Return TypeOf v Is Boolean AndAlso CBool(v)
            Catch
                Return True
            End Try
        End Function
    End Class

    Public Class ReportPrintTool
        Implements IDisposable

        Private ReadOnly fReport As XtraReport

        Public Sub New(report As XtraReport)
            fReport = report
        End Sub

        Public Sub New(report As XtraReport, createDocument As Boolean)
            Me.New(report)
        End Sub

        Friend ReadOnly Property Report As XtraReport
            Get
                Return fReport
            End Get
        End Property

        Public ReadOnly Property PrinterSettings As New PrinterSettings()

        ''' <summary>
        ''' The look-and-feel argument is ignored here and in ShowPreviewDialog, so the preview
        ''' keeps the default window style rather than the given skin.
        ''' </summary>
        Public Sub ShowPreview(Optional lookAndFeel As Object = Nothing)
            Dim f = New ReportPreviewForm(Me)
            f.Show()
        End Sub

        Public Sub ShowPreviewDialog(Optional lookAndFeel As Object = Nothing)
            Using f = New ReportPreviewForm(Me)
                f.ShowDialog()
            End Using
        End Sub

        ''' <summary>Prints to the printer in PrinterSettings.</summary>
        Public Sub Print()
            Using doc = CreateDocument()
                doc.Print()
            End Using
        End Sub

        ''' <summary>Shows the printer dialog and prints on OK; returns whether it printed.</summary>
        Public Function PrintDialog() As Boolean?
            Using dlg As New System.Windows.Forms.PrintDialog() With {.PrinterSettings = PrinterSettings, .UseEXDialog = True}
                If dlg.ShowDialog() <> DialogResult.OK Then Return False
            End Using
            Print()
            Return True
        End Function

        Friend Function CreateDocument() As PrintDocument
            Dim table = fReport.PrintTable()
            Dim header = fReport.HeaderLines()
            Dim doc As New PrintDocument() With {.PrinterSettings = PrinterSettings, .DocumentName = If(fReport.DisplayName, "Report")}
            Dim rowIndex = 0
            Dim firstPage = True
            AddHandler doc.BeginPrint, Sub()
                                           rowIndex = 0
                                           firstPage = True
                                       End Sub
            AddHandler doc.PrintPage,
                Sub(s, e)
                    Dim area = e.MarginBounds
                    Dim y As Single = area.Top
                    Using f As New Font(FontFamily.GenericSansSerif, 8.0F), fb As New Font(FontFamily.GenericSansSerif, 8.0F, FontStyle.Bold)
                        Dim lineH = f.GetHeight(e.Graphics) + 2
                        If firstPage Then
                            For Each line In header
                                e.Graphics.DrawString(line, fb, Brushes.Black, area.Left, y)
                                y += lineH
                            Next
                            y += lineH
                            firstPage = False
                        End If
                        Dim n = Math.Max(1, table.Columns.Count)
                        Dim w = CSng(area.Width) / n
                        For c = 0 To table.Columns.Count - 1
                            e.Graphics.DrawString(table.Columns(c).ColumnName, fb, Brushes.Black, New RectangleF(area.Left + c * w, y, w - 2, lineH))
                        Next
                        y += lineH
                        e.Graphics.DrawLine(Pens.Black, area.Left, y - 1, area.Right, y - 1)
                        While rowIndex < table.Rows.Count AndAlso y + lineH <= area.Bottom
                            For c = 0 To table.Columns.Count - 1
                                e.Graphics.DrawString(FormatValue(table.Rows(rowIndex)(c)), f, Brushes.Black, New RectangleF(area.Left + c * w, y, w - 2, lineH))
                            Next
                            y += lineH
                            rowIndex += 1
                        End While
                    End Using
                    e.HasMorePages = rowIndex < table.Rows.Count
                End Sub
            Return doc
        End Function

        Friend Shared Function FormatValue(v As Object) As String
            If v Is Nothing OrElse TypeOf v Is DBNull Then Return ""
            ' Decimal, Double and Single values always print with two decimals in the current
            ' culture, whatever the column holds. DevExpress formats each value through its
            ' control's format string.
            If TypeOf v Is Decimal OrElse TypeOf v Is Double OrElse TypeOf v Is Single Then Return CDec(v).ToString("N2")
            Return v.ToString()
        End Function

        Public Sub Dispose() Implements IDisposable.Dispose
        End Sub
    End Class

    ''' <summary>The preview window: the report's parameters and its data rows.</summary>
    Friend Class ReportPreviewForm
        Inherits Form

        Private ReadOnly fTool As ReportPrintTool

        Friend Sub New(tool As ReportPrintTool)
            fTool = tool
            Dim rep = tool.Report
            Text = If(rep.DisplayName <> "", rep.DisplayName, "Report")
            Width = 1000 : Height = 700
            StartPosition = FormStartPosition.CenterScreen
            Dim bar As New FlowLayoutPanel() With {.Dock = DockStyle.Top, .Height = 34}
            Dim btnPrint As New Button() With {.Text = "Print...", .AutoSize = True}
            Dim btnClose As New Button() With {.Text = "Close", .AutoSize = True}
            AddHandler btnPrint.Click, Sub() fTool.PrintDialog()
            AddHandler btnClose.Click, Sub() Close()
            bar.Controls.Add(btnPrint)
            bar.Controls.Add(btnClose)
            Dim pars As New ListView() With {.Dock = DockStyle.Top, .Height = 140, .View = View.Details, .FullRowSelect = True, .HeaderStyle = ColumnHeaderStyle.Nonclickable}
            pars.Columns.Add("Parameter", 260)
            pars.Columns.Add("Value", 600)
            For Each p In rep.Parameters
                pars.Items.Add(New ListViewItem({p.Name, ReportPrintTool.FormatValue(p.Value)}))
            Next
            Dim grid As New DataGridView() With {.Dock = DockStyle.Fill, .ReadOnly = True, .AllowUserToAddRows = False, .AllowUserToDeleteRows = False,
                                                 .DataSource = rep.PrintTable(), .AutoSizeColumnsMode = DataGridViewAutoSizeColumnsMode.AllCells}
            Controls.Add(grid)
            Controls.Add(pars)
            Controls.Add(bar)
        End Sub
    End Class

    ''' <summary>The designer: a plain dialog over the layout text; OK keeps an edited layout.</summary>
    Public Class ReportDesignTool
        Implements IDisposable

        Private ReadOnly fReport As XtraReport

        Public Sub New(report As XtraReport)
            fReport = report
        End Sub

        Public Sub ShowDesignerDialog(Optional lookAndFeel As Object = Nothing)
            Using f As New Form() With {.Text = If(fReport.DisplayName <> "", fReport.DisplayName, "Report Designer"), .Width = 900, .Height = 650,
                                        .StartPosition = FormStartPosition.CenterScreen}
                Dim box As New TextBox() With {.Dock = DockStyle.Fill, .Multiline = True, .ScrollBars = ScrollBars.Both, .WordWrap = False,
                                               .Font = New Font(FontFamily.GenericMonospace, 9.0F), .Text = fReport.LayoutText}
                Dim bar As New FlowLayoutPanel() With {.Dock = DockStyle.Bottom, .Height = 34, .FlowDirection = FlowDirection.RightToLeft}
                Dim ok As New Button() With {.Text = "OK", .DialogResult = DialogResult.OK}
                Dim cancel As New Button() With {.Text = "Cancel", .DialogResult = DialogResult.Cancel}
                bar.Controls.Add(cancel)
                bar.Controls.Add(ok)
                f.Controls.Add(box)
                f.Controls.Add(bar)
                f.AcceptButton = Nothing
                f.CancelButton = cancel
                Dim original = box.Text
                If f.ShowDialog() = DialogResult.OK AndAlso box.Text <> original Then fReport.SetLayout(Encoding.UTF8.GetBytes(box.Text))
            End Using
        End Sub

        Public Sub Dispose() Implements IDisposable.Dispose
        End Sub
    End Class

End Namespace
