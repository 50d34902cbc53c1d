' Stand-in for the DevExpress WinForms suite (DevExpress.XtraCharts: ChartControl, Series), written from this program's calls.
' The control keeps its series and draws them as lines over their data source's argument and value columns.
Imports System.ComponentModel
Imports System.Drawing.Drawing2D
Imports System.Globalization

Namespace DevExpress.XtraCharts

    ''' <summary>
    ''' Keeps a list of series over a DataView or DataTable and paints each series itself as a line
    ''' of points on one value axis, stretched to take in zero. Unlike DevExpress's ChartControl,
    ''' Line is the only view type. ClearCache only repaints, and BeginInit does nothing.
    ''' </summary>
    Public Enum ViewType
        Line
    End Enum

    Public Enum ScaleType
        Qualitative
        Numerical
    End Enum

    Public Class ValueDataMemberCollection
        Inherits DevExpress.Utils.ItemCollection(Of String)
    End Class

    Public Class Series
        Public Sub New(name As String, viewType As ViewType)
            Me.Name = name
            Me.ViewType = viewType
        End Sub

        Public Property Name As String = ""
        Public Property ViewType As ViewType
        Public Property DataSource As Object
        Public Property ArgumentDataMember As String = ""
        Public ReadOnly Property ValueDataMembers As New ValueDataMemberCollection()
        ''' <summary>
        ''' The two scale types are only stored. Arguments are always drawn as evenly spaced
        ''' categories and values on a linear axis, whereas DevExpress places points by these
        ''' settings.
        ''' </summary>
        Public Property ArgumentScaleType As ScaleType = ScaleType.Qualitative
        Public Property ValueScaleType As ScaleType = ScaleType.Numerical

        ''' <summary>(argument, value) pairs read from the data source; rows with no numeric value are left out.</summary>
        Friend Function Points(fallbackSource As Object) As List(Of KeyValuePair(Of String, Double))
            Dim list As New List(Of KeyValuePair(Of String, Double))
            Dim source = If(DataSource, fallbackSource)
            Dim view As DataView = Nothing
            ' Only a DataView or a DataTable is read here. Any other source, such as a list of
            ' objects, gives no points, although DevExpress series can bind to such lists.
            If TypeOf source Is DataView Then
                view = DirectCast(source, DataView)
            ElseIf TypeOf source Is DataTable Then
                view = DirectCast(source, DataTable).DefaultView
            End If
            If view Is Nothing OrElse ValueDataMembers.Count = 0 Then Return list
            Dim valueMember = ValueDataMembers(0)
            If Not view.Table.Columns.Contains(valueMember) Then Return list
            Dim hasArg = ArgumentDataMember <> "" AndAlso view.Table.Columns.Contains(ArgumentDataMember)
            Dim i = 0
            For Each r As DataRowView In view
                Dim arg = If(hasArg, Convert.ToString(r(ArgumentDataMember), CultureInfo.CurrentCulture), i.ToString())
                Dim v = r(valueMember)
                Dim d As Double
                If Not (TypeOf v Is DBNull) AndAlso Double.TryParse(Convert.ToString(v, CultureInfo.CurrentCulture), NumberStyles.Any, CultureInfo.CurrentCulture, d) Then list.Add(New KeyValuePair(Of String, Double)(arg, d))
                i += 1
            Next
            Return list
        End Function
    End Class

    Public Class SeriesCollection
        Inherits System.Collections.ObjectModel.Collection(Of Series)

        Private ReadOnly fOwner As ChartControl

        Friend Sub New(owner As ChartControl)
            fOwner = owner
        End Sub

        Protected Overrides Sub InsertItem(index As Integer, item As Series)
            MyBase.InsertItem(index, item)
            fOwner.Invalidate()
        End Sub

        Protected Overrides Sub RemoveItem(index As Integer)
            MyBase.RemoveItem(index)
            fOwner.Invalidate()
        End Sub

        Protected Overrides Sub ClearItems()
            MyBase.ClearItems()
            fOwner.Invalidate()
        End Sub
    End Class

    Public Class ChartControl
        Inherits Control
        Implements ISupportInitialize

        Private Shared ReadOnly Palette As Color() = {Color.SteelBlue, Color.IndianRed, Color.SeaGreen, Color.DarkOrange, Color.MediumPurple,
                                                     Color.Goldenrod, Color.Teal, Color.SaddleBrown, Color.DeepPink, Color.SlateGray}
        Private fDataSource As Object

        Public Sub New()
            Series = New SeriesCollection(Me)
            SetStyle(ControlStyles.AllPaintingInWmPaint Or ControlStyles.OptimizedDoubleBuffer Or ControlStyles.ResizeRedraw Or ControlStyles.UserPaint, True)
            BackColor = Color.White
        End Sub

        <DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)>
        Public ReadOnly Property Series As SeriesCollection

        Public Property DataSource As Object
            Get
                Return fDataSource
            End Get
            Set(value As Object)
                fDataSource = value
                Invalidate()
            End Set
        End Property

        ''' <summary>Series set by the designer.</summary>
        Public Property SeriesSerializable As Series()
            Get
                Return Series.ToArray()
            End Get
            Set(value As Series())
                Series.Clear()
                If value IsNot Nothing Then
                    For Each s In value
                        Series.Add(s)
                    Next
                End If
            End Set
        End Property

        Public Sub ClearCache()
            Invalidate()
        End Sub

        Public Sub BeginInit() Implements ISupportInitialize.BeginInit
        End Sub

        Public Sub EndInit() Implements ISupportInitialize.EndInit
            Invalidate()
        End Sub

        Protected Overrides Sub OnPaint(e As PaintEventArgs)
            MyBase.OnPaint(e)
            Dim g = e.Graphics
            g.SmoothingMode = SmoothingMode.AntiAlias
            Dim data = Series.Select(Function(s) s.Points(fDataSource)).ToList()
            Dim args As New List(Of String)
            For Each pts In data
                For Each p In pts
                    If Not args.Contains(p.Key) Then args.Add(p.Key)
                Next
            Next
            If args.Count = 0 Then Return
            Dim values = data.SelectMany(Function(p) p.Select(Function(x) x.Value)).ToList()
            Dim minV = Math.Min(0, values.Min()), maxV = Math.Max(0, values.Max())
            If maxV = minV Then maxV = minV + 1
            Using f As New Font(Font.FontFamily, 8.0F)
                Dim labelW = CInt(Math.Max(g.MeasureString(maxV.ToString("N0"), f).Width, g.MeasureString(minV.ToString("N0"), f).Width)) + 8
                Dim legendH = CInt(f.GetHeight(g)) + 8
                Dim plot As New Rectangle(labelW + 4, legendH + 4, Math.Max(10, Width - labelW - 20), Math.Max(10, Height - legendH - 40))
                ' value grid
                For i = 0 To 5
                    Dim v = minV + (maxV - minV) * i / 5
                    Dim y = CSng(plot.Bottom - plot.Height * i / 5)
                    g.DrawLine(Pens.Gainsboro, plot.Left, y, plot.Right, y)
                    Dim t = v.ToString("N0")
                    g.DrawString(t, f, Brushes.Black, plot.Left - g.MeasureString(t, f).Width - 2, y - f.GetHeight(g) / 2)
                Next
                g.DrawRectangle(Pens.Gray, plot)
                Dim pad = Math.Min(30.0F, plot.Width / (2.0F * args.Count))
                Dim stepX = If(args.Count > 1, (plot.Width - 2 * pad) / (args.Count - 1), 0.0F)
                Dim xOf = Function(a As String) As Single
                              Return If(args.Count > 1, plot.Left + pad + stepX * args.IndexOf(a), plot.Left + plot.Width / 2.0F)
                          End Function
                Dim yOf = Function(v As Double) As Single
                              Return CSng(plot.Bottom - (v - minV) / (maxV - minV) * plot.Height)
                          End Function
                Dim every = Math.Max(1, CInt(Math.Ceiling(args.Count * 60.0 / Math.Max(1, plot.Width))))
                For i = 0 To args.Count - 1 Step every
                    Dim t = args(i)
                    Dim w = g.MeasureString(t, f).Width
                    g.DrawString(t, f, Brushes.Black, xOf(t) - w / 2, plot.Bottom + 4)
                Next
                Dim lx As Single = plot.Left
                For si = 0 To Series.Count - 1
                    Dim c = Palette(si Mod Palette.Length)
                    Using pen As New Pen(c, 2.0F), br As New SolidBrush(c)
                        Dim pts = data(si).Select(Function(p) New PointF(xOf(p.Key), yOf(p.Value))).ToArray()
                        If pts.Length > 1 Then g.DrawLines(pen, pts)
                        For Each p In pts
                            g.FillEllipse(br, p.X - 3, p.Y - 3, 6, 6)
                        Next
                        g.FillRectangle(br, lx, 6, 12, 8)
                        g.DrawString(Series(si).Name, f, Brushes.Black, lx + 14, 2)
                        lx += 14 + g.MeasureString(Series(si).Name, f).Width + 12
                    End Using
                Next
            End Using
        End Sub
    End Class

End Namespace
