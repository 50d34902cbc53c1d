' Stand-in for the DevExpress WinForms suite (DevExpress.XtraGrid: view layout save/restore), written from this program's calls.
' A layout is a small XML document: the columns (visibility, order, width, sort, header colour, alignment, footer summaries),
' the bands, the group summaries and the filter. Restoring applies it to the columns that exist (matched by Name, else by
' FieldName); a layout in another format (e.g. one saved by the original suite) or an empty one is ignored without error.
Imports System.Globalization
Imports System.Xml.Linq
Imports DevExpress.Data
Imports DevExpress.Utils
Imports DevExpress.XtraGrid.Columns
Imports DevExpress.XtraGrid.Views.Base
Imports DevExpress.XtraGrid.Views.BandedGrid
Imports DevExpress.XtraGrid.Views.Grid

Namespace DevExpress.XtraGrid

    Friend NotInheritable Class GridLayoutSerializer
        Private Sub New()
        End Sub

        Private Const RootName As String = "GridViewLayout"
        Private Shared ReadOnly Inv As CultureInfo = CultureInfo.InvariantCulture

        Private Shared Function ColorText(c As Color) As String
            If c.IsEmpty Then Return ""
            Return c.ToArgb().ToString(Inv)
        End Function

        Private Shared Function ParseColor(s As String) As Color
            Dim v As Integer
            If String.IsNullOrEmpty(s) OrElse Not Integer.TryParse(s, NumberStyles.Integer, Inv, v) Then Return Color.Empty
            Return Color.FromArgb(v)
        End Function

        Private Shared Function Key(c As GridColumn) As String
            Return If(String.IsNullOrEmpty(c.Name), c.FieldName, c.Name)
        End Function

        ''' <summary>
        ''' This stub always writes header colours and alignments. In DevExpress, OptionsLayout
        ''' decides which parts go into a layout, and appearance is left out unless StoreAppearance
        ''' is on.
        ''' </summary>
        Public Shared Sub Save(v As BaseView, stream As IO.Stream)
            Dim cv = TryCast(v, ColumnView)
            Dim root As New XElement(RootName, New XAttribute("View", If(v.Name, "")))
            If cv IsNot Nothing Then
                Dim vis = cv.VisibleColumns
                For Each c In cv.Columns
                    Dim bc = TryCast(c, BandedGridColumn)
                    Dim ce As New XElement("Column",
                        New XAttribute("Key", Key(c)), New XAttribute("FieldName", c.FieldName), New XAttribute("Caption", If(c.Caption, "")),
                        New XAttribute("Visible", c.Visible), New XAttribute("VisibleIndex", vis.IndexOf(c)),
                        New XAttribute("Width", c.Width), New XAttribute("SortOrder", c.SortOrder.ToString()), New XAttribute("SortIndex", c.SortIndex),
                        New XAttribute("Band", If(bc IsNot Nothing AndAlso bc.OwnerBand IsNot Nothing, bc.OwnerBand.Name, "")),
                        New XAttribute("HeaderBackColor", ColorText(c.AppearanceHeader.BackColor)),
                        New XAttribute("HeaderAlign", c.AppearanceHeader.TextOptions.HAlignment.ToString()),
                        New XAttribute("CellAlign", c.AppearanceCell.TextOptions.HAlignment.ToString()))
                    For Each s In c.Summary
                        ce.Add(New XElement("Summary", New XAttribute("Type", s.SummaryType.ToString()), New XAttribute("FieldName", s.FieldName), New XAttribute("Format", s.DisplayFormat)))
                    Next
                    root.Add(ce)
                Next
                Dim bv = TryCast(v, BandedGridView)
                If bv IsNot Nothing Then
                    Dim vb = bv.VisibleBands
                    For Each b In bv.Bands
                        root.Add(New XElement("Band", New XAttribute("Name", b.Name), New XAttribute("Caption", b.Caption),
                                              New XAttribute("Visible", b.Visible), New XAttribute("VisibleIndex", vb.IndexOf(b)),
                                              New XAttribute("BackColor", ColorText(b.AppearanceHeader.BackColor)),
                                              New XAttribute("Align", b.AppearanceHeader.TextOptions.HAlignment.ToString()),
                                              New XAttribute("Bold", (b.AppearanceHeader.FontStyleDelta And FontStyle.Bold) <> 0)))
                    Next
                End If
                Dim gv = TryCast(v, GridView)
                If gv IsNot Nothing Then
                    For Each s In gv.GroupSummary
                        root.Add(New XElement("GroupSummary", New XAttribute("Type", s.SummaryType.ToString()), New XAttribute("FieldName", s.FieldName),
                                              New XAttribute("Format", s.DisplayFormat),
                                              New XAttribute("Column", If(s.ShowInGroupColumnFooter IsNot Nothing, Key(s.ShowInGroupColumnFooter), ""))))
                    Next
                End If
                root.Add(New XElement("Filter", cv.ActiveFilterString), New XElement("FilterEnabled", cv.ActiveFilterEnabled))
            End If
            Dim doc As New XDocument(New XDeclaration("1.0", "utf-8", Nothing), root)
            Dim settings As New Xml.XmlWriterSettings With {.Encoding = New Text.UTF8Encoding(False), .Indent = True, .CloseOutput = False}
            Using w = Xml.XmlWriter.Create(stream, settings)
                doc.Save(w)
            End Using
        End Sub

        Private Shared Function Attr(e As XElement, name As String, Optional def As String = "") As String
            Dim a = e.Attribute(name)
            Return If(a Is Nothing, def, a.Value)
        End Function

        Private Shared Function AttrInt(e As XElement, name As String, def As Integer) As Integer
            Dim v As Integer
            If Integer.TryParse(Attr(e, name), NumberStyles.Integer, Inv, v) Then Return v
            Return def
        End Function

        Private Shared Function AttrBool(e As XElement, name As String, def As Boolean) As Boolean
            Dim v As Boolean
            If Boolean.TryParse(Attr(e, name), v) Then Return v
            Return def
        End Function

        Private Shared Function AttrEnum(Of T As Structure)(e As XElement, name As String, def As T) As T
            Dim v As T
            If [Enum].TryParse(Attr(e, name), v) Then Return v
            Return def
        End Function

        ''' <summary>
        ''' This stub reads only layouts in its own GridViewLayout format and applies every stored
        ''' part whatever the view's OptionsLayout says, while DevExpress restores only what
        ''' OptionsLayout allows.
        ''' </summary>
        Public Shared Sub Restore(v As BaseView, stream As IO.Stream)
            Dim cv = TryCast(v, ColumnView)
            If cv Is Nothing OrElse stream Is Nothing Then Return
            Dim root As XElement
            Try
                ' layouts saved from MemoryStream.GetBuffer carry trailing zero bytes
                Dim ms As New IO.MemoryStream()
                stream.CopyTo(ms)
                Dim bytes = ms.ToArray()
                Dim n = bytes.Length
                While n > 0 AndAlso bytes(n - 1) = 0
                    n -= 1
                End While
                If n = 0 Then Return
                root = XDocument.Load(New IO.MemoryStream(bytes, 0, n)).Root
            Catch ex As Exception
                Return
            End Try
            If root Is Nothing OrElse root.Name.LocalName <> RootName Then Return
            cv.BeginUpdate()
            Try
                Dim bv = TryCast(v, BandedGridView)
                If bv IsNot Nothing Then
                    For Each be In root.Elements("Band")
                        Dim b = bv.Bands.FirstOrDefault(Function(x) x.Name = Attr(be, "Name") AndAlso x.Name <> "")
                        If b Is Nothing Then Continue For
                        b.Caption = Attr(be, "Caption", b.Caption)
                        Dim bvi = AttrInt(be, "VisibleIndex", -1)
                        b.Visible = AttrBool(be, "Visible", True)
                        If b.Visible AndAlso bvi >= 0 Then b.VisibleIndex = bvi
                        b.AppearanceHeader.BackColor = ParseColor(Attr(be, "BackColor"))
                        b.AppearanceHeader.TextOptions.HAlignment = AttrEnum(be, "Align", b.AppearanceHeader.TextOptions.HAlignment)
                        If AttrBool(be, "Bold", False) Then b.AppearanceHeader.FontStyleDelta = FontStyle.Bold
                    Next
                End If
                Dim order As New List(Of Tuple(Of Integer, GridColumn))
                For Each ce In root.Elements("Column")
                    Dim k = Attr(ce, "Key")
                    Dim c = cv.Columns.FirstOrDefault(Function(x) Key(x) = k)
                    If c Is Nothing Then c = cv.Columns.ColumnByFieldName(Attr(ce, "FieldName"))
                    If c Is Nothing Then Continue For
                    Dim bn = Attr(ce, "Band")
                    Dim bc = TryCast(c, BandedGridColumn)
                    If bv IsNot Nothing AndAlso bc IsNot Nothing AndAlso bn <> "" AndAlso (bc.OwnerBand Is Nothing OrElse bc.OwnerBand.Name <> bn) Then
                        Dim band = bv.Bands.FirstOrDefault(Function(x) x.Name = bn)
                        If band IsNot Nothing Then bc.OwnerBand = band
                    End If
                    c.Width = AttrInt(ce, "Width", c.Width)
                    c.SortOrder = AttrEnum(ce, "SortOrder", ColumnSortOrder.None)
                    c.SortIndex = AttrInt(ce, "SortIndex", -1)
                    c.AppearanceHeader.BackColor = ParseColor(Attr(ce, "HeaderBackColor"))
                    c.AppearanceHeader.TextOptions.HAlignment = AttrEnum(ce, "HeaderAlign", c.AppearanceHeader.TextOptions.HAlignment)
                    c.AppearanceCell.TextOptions.HAlignment = AttrEnum(ce, "CellAlign", c.AppearanceCell.TextOptions.HAlignment)
                    Dim sums = ce.Elements("Summary").ToList()
                    c.Summary.Clear()
                    For Each se In sums
                        c.Summary.Add(New GridColumnSummaryItem(AttrEnum(se, "Type", SummaryItemType.None), Attr(se, "FieldName"), Attr(se, "Format")))
                    Next
                    Dim visible = AttrBool(ce, "Visible", True)
                    c.Visible = visible
                    If visible Then order.Add(Tuple.Create(AttrInt(ce, "VisibleIndex", Integer.MaxValue), c))
                Next
                Dim i = 0
                For Each p In order.OrderBy(Function(x) x.Item1)
                    p.Item2._order = i
                    i += 1
                Next
                Dim gv = TryCast(v, GridView)
                If gv IsNot Nothing AndAlso root.Elements("GroupSummary").Any() Then
                    gv.GroupSummary.Clear()
                    For Each se In root.Elements("GroupSummary")
                        Dim colKey = Attr(se, "Column")
                        Dim col = cv.Columns.FirstOrDefault(Function(x) Key(x) = colKey)
                        gv.GroupSummary.Add(AttrEnum(se, "Type", SummaryItemType.None), Attr(se, "FieldName"), col, Attr(se, "Format"))
                    Next
                End If
            Finally
                cv.EndUpdate()
            End Try
            Dim fe = root.Element("Filter")
            Try
                cv.ActiveFilterString = If(fe Is Nothing, "", fe.Value)
            Catch ex As FormatException
                cv.ActiveFilterString = ""
            End Try
            Dim en = root.Element("FilterEnabled")
            If en IsNot Nothing Then cv.ActiveFilterEnabled = Not String.Equals(en.Value, "false", StringComparison.OrdinalIgnoreCase)
            cv.InvalidateSummaries()
        End Sub
    End Class

End Namespace
