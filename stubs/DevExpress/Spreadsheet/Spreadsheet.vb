' Stand-in for the DevExpress WinForms suite (DevExpress.Spreadsheet: workbook, worksheets, cells), written from this program's calls.
' The workbook is read by ClosedXML; cell fills and font colours are written into the ClosedXML workbook too.
Imports System.Globalization
Imports System.IO
Imports ClosedXML.Excel

Namespace DevExpress.Spreadsheet

    Public Enum DocumentFormat
        Xlsx
    End Enum

    Public Enum SearchBy
        Rows
        Columns
    End Enum

    Public Enum SearchIn
        Formulas
        ValuesAndFormulas
        Values
    End Enum

    Public Class SearchOptions
        Public Property SearchBy As SearchBy = SearchBy.Rows
        Public Property SearchIn As SearchIn = SearchIn.Values
        Public Property MatchEntireCellContents As Boolean
        Public Property MatchCase As Boolean
    End Class

    Public Class SpreadsheetHistory
        ''' <summary>
        ''' This stub keeps no undo history, so the flag is only stored and has no effect; in
        ''' DevExpress, setting History.IsEnabled to False stops actions from being recorded for
        ''' undo.
        ''' </summary>
        Public Property IsEnabled As Boolean = True
    End Class

    Public Interface IWorkbook
        ReadOnly Property Worksheets As WorksheetCollection
        ReadOnly Property History As SpreadsheetHistory
    End Interface

    ''' <summary>The loaded workbook: a ClosedXML workbook plus the stand-in's sheet objects.</summary>
    Friend NotInheritable Class WorkbookModel
        Implements IWorkbook

        Friend ReadOnly Book As XLWorkbook
        Private ReadOnly fSheets As WorksheetCollection
        Private ReadOnly fHistory As New SpreadsheetHistory()
        ''' <summary>Raised when the active sheet changes (True) or a cell's look changes (False).</summary>
        Friend Event Changed(isStructure As Boolean)

        Friend Sub New(book As XLWorkbook)
            Me.Book = book
            fSheets = New WorksheetCollection(Me)
        End Sub

        Public ReadOnly Property Worksheets As WorksheetCollection Implements IWorkbook.Worksheets
            Get
                Return fSheets
            End Get
        End Property

        Public ReadOnly Property History As SpreadsheetHistory Implements IWorkbook.History
            Get
                Return fHistory
            End Get
        End Property

        Friend Sub RaiseChanged(isStructure As Boolean)
            RaiseEvent Changed(isStructure)
        End Sub
    End Class

    Public Class WorksheetCollection
        Private ReadOnly fBook As WorkbookModel
        Private ReadOnly fList As New List(Of Worksheet)
        Private fActive As Worksheet

        Friend Sub New(book As WorkbookModel)
            fBook = book
            For Each ws In book.Book.Worksheets
                fList.Add(New Worksheet(book, ws))
            Next
            If fList.Count > 0 Then fActive = fList(0)
        End Sub

        Public ReadOnly Property Count As Integer
            Get
                Return fList.Count
            End Get
        End Property

        Default Public ReadOnly Property Item(index As Integer) As Worksheet
            Get
                Return fList(index)
            End Get
        End Property

        Default Public ReadOnly Property Item(name As String) As Worksheet
            Get
                For Each ws In fList
                    If String.Equals(ws.Name, name, StringComparison.OrdinalIgnoreCase) Then Return ws
                Next
                Throw New ArgumentException("No worksheet named '" & name & "'.")
            End Get
        End Property

        Public Property ActiveWorksheet As Worksheet
            Get
                Return fActive
            End Get
            Set(value As Worksheet)
                If value Is Nothing OrElse Not fList.Contains(value) Then Throw New ArgumentException("The worksheet does not belong to this workbook.")
                fActive = value
                fBook.RaiseChanged(True)
            End Set
        End Property
    End Class

    Public Class Worksheet
        Friend ReadOnly Book As WorkbookModel
        Friend ReadOnly Sheet As IXLWorksheet
        Private fCells As CellCollection
        Private fRows As RowCollection
        Private fColumns As ColumnCollection

        Friend Const MaxRow As Integer = 1048575
        Friend Const MaxColumn As Integer = 16383

        Friend Sub New(book As WorkbookModel, sheet As IXLWorksheet)
            Me.Book = book
            Me.Sheet = sheet
        End Sub

        Public ReadOnly Property Name As String
            Get
                Return Sheet.Name
            End Get
        End Property

        Default Public ReadOnly Property Item(rowIndex As Integer, columnIndex As Integer) As Cell
            Get
                Return New Cell(Me, rowIndex, columnIndex)
            End Get
        End Property

        Default Public ReadOnly Property Item(reference As String) As CellRange
            Get
                Return ParseRange(reference)
            End Get
        End Property

        Public ReadOnly Property Cells As CellCollection
            Get
                If fCells Is Nothing Then fCells = New CellCollection(Me)
                Return fCells
            End Get
        End Property

        Public ReadOnly Property Rows As RowCollection
            Get
                If fRows Is Nothing Then fRows = New RowCollection(Me)
                Return fRows
            End Get
        End Property

        Public ReadOnly Property Columns As ColumnCollection
            Get
                If fColumns Is Nothing Then fColumns = New ColumnCollection(Me)
                Return fColumns
            End Get
        End Property

        ''' <summary>From the topmost/leftmost to the lowest/rightmost cell holding a value (A1 when the sheet is empty).</summary>
        Public Function GetUsedRange() As CellRange
            Dim b = UsedBounds()
            If b Is Nothing Then Return New CellRange(Me, 0, 0, 0, 0)
            Return New CellRange(Me, b(0), b(1), b(2), b(3))
        End Function

        ''' <summary>Zero-based {top, left, bottom, right} of the cells holding values, or Nothing.</summary>
        Friend Function UsedBounds() As Integer()
            ' Cell values never change through the stand-in, so the bounds are read once.
            If fUsedRead Then Return fUsed
            fUsed = ReadUsedBounds()
            fUsedRead = True
            Return fUsed
        End Function

        Private fUsed As Integer()
        Private fUsedRead As Boolean

        Private Function ReadUsedBounds() As Integer()
            Dim top = Integer.MaxValue, left = Integer.MaxValue, bottom = -1, right = -1
            For Each c In Sheet.CellsUsed(XLCellsUsedOptions.AllContents)
                Dim r = c.Address.RowNumber - 1, k = c.Address.ColumnNumber - 1
                If r < top Then top = r
                If r > bottom Then bottom = r
                If k < left Then left = k
                If k > right Then right = k
            Next
            If bottom < 0 Then Return Nothing
            Return {top, left, bottom, right}
        End Function

        Friend Function XCell(rowIndex As Integer, columnIndex As Integer) As IXLCell
            Return Sheet.Cell(rowIndex + 1, columnIndex + 1)
        End Function

        Friend Shared Function ColumnHeading(columnIndex As Integer) As String
            Dim s = ""
            Dim n = columnIndex + 1
            While n > 0
                Dim m = (n - 1) Mod 26
                s = ChrW(65 + m) & s
                n = (n - 1) \ 26
            End While
            Return s
        End Function

        Friend Shared Function ColumnIndexOf(heading As String) As Integer
            Dim n = 0
            For Each ch In heading.Trim().ToUpperInvariant()
                If ch < "A"c OrElse ch > "Z"c Then Throw New ArgumentException("Invalid column heading '" & heading & "'.")
                n = n * 26 + (AscW(ch) - 64)
            Next
            If n = 0 Then Throw New ArgumentException("Invalid column heading '" & heading & "'.")
            Return n - 1
        End Function

        ''' <summary>Parses "A1", "A1:K1", "B:B" or "3:5" into a range.</summary>
        Friend Function ParseRange(reference As String) As CellRange
            If reference Is Nothing Then Throw New ArgumentNullException(NameOf(reference))
            Dim parts = reference.Replace("$", "").Split(":"c)
            If parts.Length > 2 Then Throw New ArgumentException("Invalid range reference '" & reference & "'.")
            Dim a = ParsePart(parts(0))
            Dim b = If(parts.Length = 2, ParsePart(parts(1)), a)
            Dim top = If(a(0) < 0, 0, a(0)), left = If(a(1) < 0, 0, a(1))
            Dim bottom = If(b(0) < 0, MaxRow, b(0)), right = If(b(1) < 0, MaxColumn, b(1))
            If a(0) < 0 AndAlso b(0) >= 0 Then top = 0
            Return New CellRange(Me, Math.Min(top, bottom), Math.Min(left, right), Math.Max(top, bottom), Math.Max(left, right))
        End Function

        ''' <summary>{row, column}, -1 where the part leaves it open ("B" or "3").</summary>
        Private Shared Function ParsePart(part As String) As Integer()
            Dim p = part.Trim().ToUpperInvariant()
            Dim i = 0
            While i < p.Length AndAlso Char.IsLetter(p(i))
                i += 1
            End While
            Dim letters = p.Substring(0, i), digits = p.Substring(i)
            If letters = "" AndAlso digits = "" Then Throw New ArgumentException("Invalid range reference '" & part & "'.")
            Dim col = If(letters = "", -1, ColumnIndexOf(letters))
            Dim row = -1
            If digits <> "" Then
                If Not Integer.TryParse(digits, NumberStyles.None, CultureInfo.InvariantCulture, row) OrElse row < 1 Then Throw New ArgumentException("Invalid range reference '" & part & "'.")
                row -= 1
            End If
            Return {row, col}
        End Function
    End Class

    Public Class CellValue
        Private ReadOnly fValue As XLCellValue

        Friend Sub New(value As XLCellValue)
            fValue = value
        End Sub

        ''' <summary>Empty cells give "", numbers and dates use the current culture, booleans give True/False.</summary>
        Public Overrides Function ToString() As String
            Select Case fValue.Type
                Case XLDataType.Blank
                    Return ""
                Case XLDataType.Text
                    Return fValue.GetText()
                Case XLDataType.Number
                    Return fValue.GetNumber().ToString(CultureInfo.CurrentCulture)
                Case XLDataType.Boolean
                    Return fValue.GetBoolean().ToString()
                Case XLDataType.DateTime
                    Return fValue.GetDateTime().ToString(CultureInfo.CurrentCulture)
                Case XLDataType.TimeSpan
                    Return fValue.GetTimeSpan().ToString()
                Case Else
                    Return fValue.ToString(CultureInfo.CurrentCulture)
            End Select
        End Function
    End Class

    Public Class Fill
        Private ReadOnly fRange As CellRange
        Friend Sub New(range As CellRange)
            fRange = range
        End Sub
        Public Property BackgroundColor As Color
            Get
                Return fRange.FillColor
            End Get
            Set(value As Color)
                fRange.FillColor = value
            End Set
        End Property
    End Class

    Public Class SpreadsheetFont
        Private ReadOnly fRange As CellRange
        Friend Sub New(range As CellRange)
            fRange = range
        End Sub
        Public Property Color As Color
            Get
                Return CellRange.ReadColor(fRange.Owner.XCell(fRange.TopRowIndex, fRange.LeftColumnIndex).Style.Font.FontColor)
            End Get
            Set(value As Color)
                fRange.ApplyStyle(Sub(r) r.Style.Font.FontColor = XLColor.FromColor(value))
            End Set
        End Property
    End Class

    Public Class CellRange
        Friend ReadOnly Owner As Worksheet
        Private ReadOnly fTop, fLeft, fBottom, fRight As Integer

        Friend Sub New(sheet As Worksheet, top As Integer, left As Integer, bottom As Integer, right As Integer)
            Owner = sheet
            fTop = top : fLeft = left : fBottom = bottom : fRight = right
        End Sub

        Public ReadOnly Property TopRowIndex As Integer
            Get
                Return fTop
            End Get
        End Property
        Public ReadOnly Property BottomRowIndex As Integer
            Get
                Return fBottom
            End Get
        End Property
        Public ReadOnly Property LeftColumnIndex As Integer
            Get
                Return fLeft
            End Get
        End Property
        Public ReadOnly Property RightColumnIndex As Integer
            Get
                Return fRight
            End Get
        End Property
        Public ReadOnly Property RowIndex As Integer
            Get
                Return fTop
            End Get
        End Property
        Public ReadOnly Property ColumnIndex As Integer
            Get
                Return fLeft
            End Get
        End Property
        Public ReadOnly Property RowCount As Integer
            Get
                Return fBottom - fTop + 1
            End Get
        End Property
        Public ReadOnly Property ColumnCount As Integer
            Get
                Return fRight - fLeft + 1
            End Get
        End Property

        ''' <summary>The value of the top-left cell.</summary>
        Public ReadOnly Property Value As CellValue
            Get
                Return New CellValue(Owner.XCell(fTop, fLeft).Value)
            End Get
        End Property

        Public Property FillColor As Color
            Get
                Return ReadColor(Owner.XCell(fTop, fLeft).Style.Fill.BackgroundColor)
            End Get
            Set(value As Color)
                ApplyStyle(Sub(r) r.Style.Fill.BackgroundColor = XLColor.FromColor(value))
            End Set
        End Property

        Public ReadOnly Property Fill As Fill
            Get
                Return New Fill(Me)
            End Get
        End Property

        Public ReadOnly Property Font As SpreadsheetFont
            Get
                Return New SpreadsheetFont(Me)
            End Get
        End Property

        ''' <summary>The cells of this range that hold a value, row by row.</summary>
        Public ReadOnly Property ExistingCells As IEnumerable(Of Cell)
            Get
                Return UsedCells(False)
            End Get
        End Property

        ''' <summary>The block of filled cells around this range, bounded by empty rows and columns.</summary>
        Public ReadOnly Property CurrentRegion As CellRange
            Get
                Dim b = Owner.UsedBounds()
                If b Is Nothing Then Return Me
                Dim t = Math.Max(fTop, b(0)), l = Math.Max(fLeft, b(1))
                Dim bo = Math.Min(fBottom, b(2)), r = Math.Min(fRight, b(3))
                If t > bo OrElse l > r Then Return Me
                Dim grown = True
                While grown
                    grown = False
                    If t > 0 AndAlso AnyValue(t - 1, l, t - 1, r) Then t -= 1 : grown = True
                    If bo < b(2) AndAlso AnyValue(bo + 1, l, bo + 1, r) Then bo += 1 : grown = True
                    If l > 0 AndAlso AnyValue(t, l - 1, bo, l - 1) Then l -= 1 : grown = True
                    If r < b(3) AndAlso AnyValue(t, r + 1, bo, r + 1) Then r += 1 : grown = True
                End While
                Return New CellRange(Owner, t, l, bo, r)
            End Get
        End Property

        Public Function Search(text As String, options As SearchOptions) As IEnumerable(Of Cell)
            If options Is Nothing Then options = New SearchOptions()
            Dim cmp = If(options.MatchCase, StringComparison.Ordinal, StringComparison.OrdinalIgnoreCase)
            Dim found As New List(Of Cell)
            ' SearchIn is ignored here: each used cell is matched only on the text
            ' CellValue.ToString gives for its value, whereas DevExpress uses SearchIn to choose
            ' between searching formulas and values.
            For Each c In UsedCells(options.SearchBy = SearchBy.Columns)
                Dim v = c.Value.ToString()
                Dim hit = If(options.MatchEntireCellContents, String.Equals(v, text, cmp), v.IndexOf(text, cmp) >= 0)
                If hit Then found.Add(c)
            Next
            Return found
        End Function

        Private Function UsedCells(byColumns As Boolean) As List(Of Cell)
            Dim list As New List(Of Cell)
            For Each c In Owner.Sheet.CellsUsed(XLCellsUsedOptions.AllContents)
                Dim r = c.Address.RowNumber - 1, k = c.Address.ColumnNumber - 1
                If r >= fTop AndAlso r <= fBottom AndAlso k >= fLeft AndAlso k <= fRight Then list.Add(New Cell(Owner, r, k))
            Next
            If byColumns Then
                list.Sort(Function(x, y) If(x.ColumnIndex <> y.ColumnIndex, x.ColumnIndex.CompareTo(y.ColumnIndex), x.RowIndex.CompareTo(y.RowIndex)))
            Else
                list.Sort(Function(x, y) If(x.RowIndex <> y.RowIndex, x.RowIndex.CompareTo(y.RowIndex), x.ColumnIndex.CompareTo(y.ColumnIndex)))
            End If
            Return list
        End Function

        Private Function AnyValue(top As Integer, left As Integer, bottom As Integer, right As Integer) As Boolean
            For Each c In Owner.Sheet.Range(top + 1, left + 1, bottom + 1, right + 1).CellsUsed(XLCellsUsedOptions.AllContents)
                Return True
            Next
            Return False
        End Function

        ''' <summary>Applies a style change; whole rows, columns or sheets are cut to the used area.</summary>
        Friend Sub ApplyStyle(apply As Action(Of IXLRange))
            Dim t = fTop, l = fLeft, bo = fBottom, r = fRight
            ' Unlike DevExpress, where formatting a whole row, column or sheet covers every cell
            ' of it, a span of more than 65536 rows or 1024 columns is clipped here to the used
            ' area, and nothing is styled on an empty sheet. For example, column C spans rows 0 to
            ' 1048575; on a sheet used down to row 40, only rows 0 to 40 of it are styled.
            If bo - t > 65535 OrElse r - l > 1023 Then
                Dim b = Owner.UsedBounds()
                If b Is Nothing Then Return
                If bo - t > 65535 Then t = Math.Max(t, 0) : bo = Math.Min(bo, b(2))
                If r - l > 1023 Then l = Math.Max(l, 0) : r = Math.Min(r, b(3))
                If t > bo OrElse l > r Then Return
            End If
            apply(Owner.Sheet.Range(t + 1, l + 1, bo + 1, r + 1))
            Owner.Book.RaiseChanged(False)
        End Sub

        Friend Shared Function ReadColor(c As XLColor) As Color
            Try
                If c IsNot Nothing AndAlso c.ColorType = XLColorType.Color Then Return c.Color
            Catch
            End Try
            Return Color.Empty
        End Function
    End Class

    Public Class Cell
        Inherits CellRange

        Friend Sub New(sheet As Worksheet, rowIndex As Integer, columnIndex As Integer)
            MyBase.New(sheet, rowIndex, columnIndex, rowIndex, columnIndex)
        End Sub
    End Class

    Public Class CellCollection
        Inherits CellRange

        Friend Sub New(sheet As Worksheet)
            MyBase.New(sheet, 0, 0, DevExpress.Spreadsheet.Worksheet.MaxRow, DevExpress.Spreadsheet.Worksheet.MaxColumn)
        End Sub

        Default Public ReadOnly Property Item(rowIndex As Integer, columnIndex As Integer) As Cell
            Get
                Return New Cell(Owner, rowIndex, columnIndex)
            End Get
        End Property

        ''' <summary>A single-cell reference such as "D5".</summary>
        Default Public ReadOnly Property Item(reference As String) As Cell
            Get
                Dim r = Owner.ParseRange(reference)
                Return New Cell(Owner, r.TopRowIndex, r.LeftColumnIndex)
            End Get
        End Property
    End Class

    Public Class Row
        Inherits CellRange

        Friend Sub New(sheet As Worksheet, rowIndex As Integer)
            MyBase.New(sheet, rowIndex, 0, rowIndex, DevExpress.Spreadsheet.Worksheet.MaxColumn)
        End Sub

        ''' <summary>The cell of this row in the column with the given heading ("A", "B" ...).</summary>
        Default Public ReadOnly Property Item(columnHeading As String) As Cell
            Get
                Return New Cell(Owner, TopRowIndex, DevExpress.Spreadsheet.Worksheet.ColumnIndexOf(columnHeading))
            End Get
        End Property
    End Class

    Public Class Column
        Inherits CellRange

        Friend Sub New(sheet As Worksheet, columnIndex As Integer)
            MyBase.New(sheet, 0, columnIndex, DevExpress.Spreadsheet.Worksheet.MaxRow, columnIndex)
        End Sub

        Public ReadOnly Property Heading As String
            Get
                Return DevExpress.Spreadsheet.Worksheet.ColumnHeading(LeftColumnIndex)
            End Get
        End Property

        Public Sub AutoFit()
            Try
                Owner.Sheet.Column(LeftColumnIndex + 1).AdjustToContents()
            Catch
            End Try
            Owner.Book.RaiseChanged(False)
        End Sub
    End Class

    Public Class RowCollection
        Private ReadOnly fSheet As Worksheet
        Friend Sub New(sheet As Worksheet)
            fSheet = sheet
        End Sub
        Default Public ReadOnly Property Item(index As Integer) As Row
            Get
                Return New Row(fSheet, index)
            End Get
        End Property
    End Class

    Public Class ColumnCollection
        Private ReadOnly fSheet As Worksheet
        Friend Sub New(sheet As Worksheet)
            fSheet = sheet
        End Sub
        Default Public ReadOnly Property Item(index As Integer) As Column
            Get
                Return New Column(fSheet, index)
            End Get
        End Property
    End Class

    ''' <summary>Loads a workbook for the control.</summary>
    Friend Module WorkbookLoader
        Friend Function Load(stream As Stream) As WorkbookModel
            Dim ms As New MemoryStream()
            stream.CopyTo(ms)
            ms.Position = 0
            Return New WorkbookModel(New XLWorkbook(ms))
        End Function
    End Module

End Namespace
