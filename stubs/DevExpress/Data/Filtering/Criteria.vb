' Stand-in for the DevExpress WinForms suite (DevExpress.Data.Filtering: filter criteria text), written from this program's calls.
' The grid's filters are stored by the program as criteria text ("[Col] = 'x'", "Contains([Col], 'x')",
' "[Col] Between(1, 5)", "[Col] In ('a', 'b')", "Not IsNullOrEmpty([Col])" ...). CriteriaParser turns such
' text into a small tree that CriteriaNode.Evaluate checks against one row.
Imports System.Globalization
Imports System.Text

Namespace DevExpress.Data.Filtering

    ''' <summary>
    ''' Turns criteria text into a tree of CriteriaNode objects with a recursive-descent parser,
    ''' then evaluates that tree for one row, reading field values through a CriteriaValueGetter.
    ''' CriteriaParser reads one token ahead. Its constructor reads the first token, and each
    ''' grammar method calls Next after using one. The grammar levels run Or, And, Not, comparisons,
    ''' additive, multiplicative, unary sign and primary, so each level binds tighter than the one
    ''' above it. Parse returns Nothing for blank text and throws FormatException on text it cannot
    ''' read or on tokens left over. Evaluate treats a null side as false in every comparison except
    ''' &lt;&gt;, and as null in arithmetic. It uses the shared helpers to compare numbers as
    ''' numbers, dates as dates and text without case. A function name it does not know, and that
    ''' does not start with IS, throws InvalidOperationException.
    ''' </summary>
    Public Enum FindPanelParserKind
        [Default]
        Mixed
        [And]
        [Or]
        Old
    End Enum

    ''' <summary>Reads a field's value for the row being tested.</summary>
    Friend Delegate Function CriteriaValueGetter(fieldName As String) As Object

    Friend Enum CriteriaKind
        Constant
        [Property]
        Binary
        [And]
        [Or]
        [Not]
        Negate
        [Function]
        [In]
        Between
        IsNull
    End Enum

    ''' <summary>One node of a parsed criteria expression.</summary>
    Friend Class CriteriaNode
        Public Kind As CriteriaKind
        Public Name As String          ' property name, operator or function name
        Public Value As Object         ' constant
        Public Args As New List(Of CriteriaNode)

        Public Shared Function Constant(v As Object) As CriteriaNode
            Return New CriteriaNode With {.Kind = CriteriaKind.Constant, .Value = v}
        End Function

        Public Function Evaluate(getter As CriteriaValueGetter) As Object
            Select Case Kind
                Case CriteriaKind.Constant : Return Value
                Case CriteriaKind.Property : Return Norm(getter(Name))
                Case CriteriaKind.And
                    For Each a In Args
                        If Not IsTrue(a.Evaluate(getter)) Then Return False
                    Next
                    Return True
                Case CriteriaKind.Or
                    For Each a In Args
                        If IsTrue(a.Evaluate(getter)) Then Return True
                    Next
                    Return False
                Case CriteriaKind.Not : Return Not IsTrue(Args(0).Evaluate(getter))
                Case CriteriaKind.Negate
                    Dim v = Args(0).Evaluate(getter)
                    If v Is Nothing Then Return Nothing
                    Return -ToDec(v)
                Case CriteriaKind.IsNull : Return Args(0).Evaluate(getter) Is Nothing
                Case CriteriaKind.In
                    Dim v = Args(0).Evaluate(getter)
                    For i = 1 To Args.Count - 1
                        If Compare(v, Args(i).Evaluate(getter)) = 0 Then Return True
                    Next
                    Return False
                Case CriteriaKind.Between
                    Dim v = Args(0).Evaluate(getter)
                    If v Is Nothing Then Return False
                    Dim lo = Args(1).Evaluate(getter), hi = Args(2).Evaluate(getter)
                    Return Compare(v, lo) >= 0 AndAlso Compare(v, hi) <= 0
                Case CriteriaKind.Binary : Return EvalBinary(getter)
                Case CriteriaKind.Function : Return EvalFunction(getter)
            End Select
            Return Nothing
        End Function

        Private Function EvalBinary(getter As CriteriaValueGetter) As Object
            Dim a = Args(0).Evaluate(getter), b = Args(1).Evaluate(getter)
            Select Case Name
                Case "=" : Return a IsNot Nothing AndAlso b IsNot Nothing AndAlso Compare(a, b) = 0
                Case "<>" : Return Not (a IsNot Nothing AndAlso b IsNot Nothing AndAlso Compare(a, b) = 0) AndAlso Not (a Is Nothing AndAlso b Is Nothing)
                Case "<" : Return a IsNot Nothing AndAlso b IsNot Nothing AndAlso Compare(a, b) < 0
                Case "<=" : Return a IsNot Nothing AndAlso b IsNot Nothing AndAlso Compare(a, b) <= 0
                Case ">" : Return a IsNot Nothing AndAlso b IsNot Nothing AndAlso Compare(a, b) > 0
                Case ">=" : Return a IsNot Nothing AndAlso b IsNot Nothing AndAlso Compare(a, b) >= 0
                Case "LIKE"
                    If a Is Nothing OrElse b Is Nothing Then Return False
                    Return LikeMatch(ToStr(a), ToStr(b))
            End Select
            If a Is Nothing OrElse b Is Nothing Then Return Nothing
            If Name = "+" AndAlso (TypeOf a Is String OrElse TypeOf b Is String) Then Return ToStr(a) & ToStr(b)
            Dim x = ToDec(a), y = ToDec(b)
            Select Case Name
                Case "+" : Return x + y
                Case "-" : Return x - y
                Case "*" : Return x * y
                Case "/" : If y = 0 Then Return Nothing Else Return x / y
                Case "%" : If y = 0 Then Return Nothing Else Return x Mod y
            End Select
            Return Nothing
        End Function

        Private Function Arg(i As Integer, getter As CriteriaValueGetter) As Object
            If i >= Args.Count Then Return Nothing
            Return Args(i).Evaluate(getter)
        End Function

        Private Function EvalFunction(getter As CriteriaValueGetter) As Object
            Dim today = Date.Today
            Select Case Name
                Case "CONTAINS", "STARTSWITH", "ENDSWITH"
                    Dim a = Arg(0, getter), b = Arg(1, getter)
                    If a Is Nothing OrElse b Is Nothing Then Return False
                    Dim s = ToStr(a), p = ToStr(b)
                    Select Case Name
                        Case "CONTAINS" : Return s.IndexOf(p, StringComparison.CurrentCultureIgnoreCase) >= 0
                        Case "STARTSWITH" : Return s.StartsWith(p, StringComparison.CurrentCultureIgnoreCase)
                        Case Else : Return s.EndsWith(p, StringComparison.CurrentCultureIgnoreCase)
                    End Select
                Case "ISNULL"
                    If Args.Count >= 2 Then
                        Dim v = Arg(0, getter)
                        Return If(v, Arg(1, getter))
                    End If
                    Return Arg(0, getter) Is Nothing
                Case "ISNULLOREMPTY"
                    Dim v = Arg(0, getter)
                    Return v Is Nothing OrElse ToStr(v).Length = 0
                Case "LOWER", "UPPER", "TRIM", "LEN", "TOSTR"
                    Dim v = Arg(0, getter)
                    If v Is Nothing Then Return Nothing
                    Dim s = ToStr(v)
                    Select Case Name
                        Case "LOWER" : Return s.ToLower()
                        Case "UPPER" : Return s.ToUpper()
                        Case "TRIM" : Return s.Trim()
                        Case "LEN" : Return s.Length
                        Case Else : Return s
                    End Select
                Case "SUBSTRING"
                    Dim v = Arg(0, getter)
                    If v Is Nothing Then Return Nothing
                    Dim s = ToStr(v), st = CInt(ToDec(Arg(1, getter)))
                    If st >= s.Length Then Return ""
                    If Args.Count > 2 Then Return s.Substring(st, Math.Min(CInt(ToDec(Arg(2, getter))), s.Length - st))
                    Return s.Substring(st)
                Case "CONCAT"
                    Dim sb As New StringBuilder()
                    For i = 0 To Args.Count - 1
                        sb.Append(ToStr(Arg(i, getter)))
                    Next
                    Return sb.ToString()
                Case "IIF"
                    For i = 0 To Args.Count - 2 Step 2
                        If IsTrue(Arg(i, getter)) Then Return Arg(i + 1, getter)
                    Next
                    Return Arg(Args.Count - 1, getter)
                Case "ABS" : Dim v = Arg(0, getter) : If v Is Nothing Then Return Nothing Else Return Math.Abs(ToDec(v))
                Case "ROUND" : Dim v = Arg(0, getter) : If v Is Nothing Then Return Nothing Else Return Math.Round(ToDec(v), If(Args.Count > 1, CInt(ToDec(Arg(1, getter))), 0))
                Case "GETDATE" : Dim v = ToDate(Arg(0, getter)) : If v.HasValue Then Return v.Value.Date Else Return Nothing
                Case "GETYEAR" : Dim v = ToDate(Arg(0, getter)) : If v.HasValue Then Return v.Value.Year Else Return Nothing
                Case "GETMONTH" : Dim v = ToDate(Arg(0, getter)) : If v.HasValue Then Return v.Value.Month Else Return Nothing
                Case "GETDAY" : Dim v = ToDate(Arg(0, getter)) : If v.HasValue Then Return v.Value.Day Else Return Nothing
                Case "NOW" : Return Date.Now
                Case "TODAY", "LOCALDATETIMETODAY" : Return today
                Case "LOCALDATETIMEYESTERDAY" : Return today.AddDays(-1)
                Case "LOCALDATETIMETOMORROW" : Return today.AddDays(1)
                Case "LOCALDATETIMENOW" : Return Date.Now
                Case "LOCALDATETIMETHISWEEK" : Return WeekStart(today)
                Case "LOCALDATETIMELASTWEEK" : Return WeekStart(today).AddDays(-7)
                Case "LOCALDATETIMENEXTWEEK" : Return WeekStart(today).AddDays(7)
                Case "LOCALDATETIMETHISMONTH" : Return New Date(today.Year, today.Month, 1)
                Case "LOCALDATETIMELASTMONTH" : Return New Date(today.Year, today.Month, 1).AddMonths(-1)
                Case "LOCALDATETIMENEXTMONTH" : Return New Date(today.Year, today.Month, 1).AddMonths(1)
                Case "LOCALDATETIMETHISYEAR" : Return New Date(today.Year, 1, 1)
                Case "LOCALDATETIMELASTYEAR" : Return New Date(today.Year - 1, 1, 1)
                Case "LOCALDATETIMENEXTYEAR" : Return New Date(today.Year + 1, 1, 1)
                Case "ADDDAYS" : Dim v = ToDate(Arg(0, getter)) : If v.HasValue Then Return v.Value.AddDays(CDbl(ToDec(Arg(1, getter)))) Else Return Nothing
                Case "ADDMONTHS" : Dim v = ToDate(Arg(0, getter)) : If v.HasValue Then Return v.Value.AddMonths(CInt(ToDec(Arg(1, getter)))) Else Return Nothing
                Case "ADDYEARS" : Dim v = ToDate(Arg(0, getter)) : If v.HasValue Then Return v.Value.AddYears(CInt(ToDec(Arg(1, getter)))) Else Return Nothing
                Case "DATEDIFFDAY"
                    Dim a = ToDate(Arg(0, getter)), b = ToDate(Arg(1, getter))
                    If Not a.HasValue OrElse Not b.HasValue Then Return Nothing
                    Return CInt((b.Value.Date - a.Value.Date).TotalDays)
            End Select
            If Name.StartsWith("ISOUTLOOKINTERVAL") OrElse Name.StartsWith("IS") Then
                Dim d = ToDate(Arg(0, getter))
                If Not d.HasValue Then Return False
                Dim r = DateRange(Name, today)
                If r Is Nothing Then Return False
                Return d.Value >= r.Item1 AndAlso d.Value < r.Item2
            End If
            Throw New InvalidOperationException("Unknown criteria function: " & Name)
        End Function

        Private Shared Function WeekStart(d As Date) As Date
            Dim first = CultureInfo.CurrentCulture.DateTimeFormat.FirstDayOfWeek
            Dim diff = (7 + (d.DayOfWeek - first)) Mod 7
            Return d.AddDays(-diff).Date
        End Function

        ''' <summary>Date ranges of the Is*/IsOutlookInterval* functions (start inclusive, end exclusive).</summary>
        Private Shared Function DateRange(fn As String, today As Date) As Tuple(Of Date, Date)
            Dim n = fn.Replace("ISOUTLOOKINTERVAL", "").Replace("IS", "")
            Dim ws = WeekStart(today), ms = New Date(today.Year, today.Month, 1), ys = New Date(today.Year, 1, 1)
            Select Case n
                Case "TODAY" : Return Tuple.Create(today, today.AddDays(1))
                Case "YESTERDAY" : Return Tuple.Create(today.AddDays(-1), today)
                Case "TOMORROW" : Return Tuple.Create(today.AddDays(1), today.AddDays(2))
                Case "THISWEEK", "EARLIERTHISWEEK" : Return Tuple.Create(ws, ws.AddDays(7))
                Case "LASTWEEK" : Return Tuple.Create(ws.AddDays(-7), ws)
                Case "NEXTWEEK" : Return Tuple.Create(ws.AddDays(7), ws.AddDays(14))
                Case "THISMONTH", "EARLIERTHISMONTH" : Return Tuple.Create(ms, ms.AddMonths(1))
                Case "LASTMONTH" : Return Tuple.Create(ms.AddMonths(-1), ms)
                Case "NEXTMONTH" : Return Tuple.Create(ms.AddMonths(1), ms.AddMonths(2))
                Case "THISYEAR", "EARLIERTHISYEAR" : Return Tuple.Create(ys, ys.AddYears(1))
                Case "LASTYEAR" : Return Tuple.Create(ys.AddYears(-1), ys)
                Case "NEXTYEAR" : Return Tuple.Create(ys.AddYears(1), ys.AddYears(2))
                Case "PRIORTHISYEAR" : Return Tuple.Create(Date.MinValue, ys)
                Case "BEYONDTHISYEAR" : Return Tuple.Create(ys.AddYears(1), Date.MaxValue)
            End Select
            Return Nothing
        End Function

        ' ---------------- value helpers ----------------

        Friend Shared Function Norm(v As Object) As Object
            If v Is Nothing OrElse TypeOf v Is DBNull Then Return Nothing
            Return v
        End Function

        Friend Shared Function IsTrue(v As Object) As Boolean
            If v Is Nothing Then Return False
            If TypeOf v Is Boolean Then Return CBool(v)
            Dim s = ToStr(v)
            Return s.Equals("True", StringComparison.OrdinalIgnoreCase) OrElse s = "1"
        End Function

        Friend Shared Function ToStr(v As Object) As String
            If v Is Nothing OrElse TypeOf v Is DBNull Then Return ""
            Return Convert.ToString(v, CultureInfo.CurrentCulture)
        End Function

        Friend Shared Function IsNumber(v As Object) As Boolean
            Return TypeOf v Is Byte OrElse TypeOf v Is SByte OrElse TypeOf v Is Short OrElse TypeOf v Is UShort OrElse
                   TypeOf v Is Integer OrElse TypeOf v Is UInteger OrElse TypeOf v Is Long OrElse TypeOf v Is ULong OrElse
                   TypeOf v Is Single OrElse TypeOf v Is Double OrElse TypeOf v Is Decimal
        End Function

        Friend Shared Function TryNumber(v As Object, ByRef d As Decimal) As Boolean
            If v Is Nothing Then Return False
            If IsNumber(v) Then
                Try
                    d = Convert.ToDecimal(v) : Return True
                Catch
                    Return False
                End Try
            End If
            If TypeOf v Is Boolean Then d = If(CBool(v), 1D, 0D) : Return True
            If TypeOf v Is String Then
                Dim s = CStr(v).Trim()
                If Decimal.TryParse(s, NumberStyles.Any, CultureInfo.InvariantCulture, d) Then Return True
                If Decimal.TryParse(s, NumberStyles.Any, CultureInfo.CurrentCulture, d) Then Return True
            End If
            Return False
        End Function

        Friend Shared Function ToDec(v As Object) As Decimal
            Dim d As Decimal
            If TryNumber(v, d) Then Return d
            Return 0D
        End Function

        Friend Shared Function ToDate(v As Object) As Date?
            If v Is Nothing Then Return Nothing
            If TypeOf v Is Date Then Return CDate(v)
            If TypeOf v Is DateTimeOffset Then Return DirectCast(v, DateTimeOffset).DateTime
            Dim d As Date
            If TypeOf v Is String AndAlso (Date.TryParse(CStr(v), CultureInfo.CurrentCulture, DateTimeStyles.None, d) OrElse
                                           Date.TryParse(CStr(v), CultureInfo.InvariantCulture, DateTimeStyles.None, d)) Then Return d
            Return Nothing
        End Function

        ''' <summary>Compares two values the way a filter does: numbers as numbers, dates as dates, text without case.</summary>
        Friend Shared Function Compare(a As Object, b As Object) As Integer
            a = Norm(a) : b = Norm(b)
            If a Is Nothing AndAlso b Is Nothing Then Return 0
            If a Is Nothing Then Return -1
            If b Is Nothing Then Return 1
            If TypeOf a Is Date OrElse TypeOf b Is Date Then
                Dim x = ToDate(a), y = ToDate(b)
                If x.HasValue AndAlso y.HasValue Then Return x.Value.CompareTo(y.Value)
            End If
            If IsNumber(a) OrElse IsNumber(b) OrElse TypeOf a Is Boolean OrElse TypeOf b Is Boolean Then
                Dim x, y As Decimal
                If TryNumber(a, x) AndAlso TryNumber(b, y) Then Return x.CompareTo(y)
                If TypeOf a Is Boolean OrElse TypeOf b Is Boolean Then
                    Return String.Compare(ToStr(a), ToStr(b), StringComparison.OrdinalIgnoreCase)
                End If
            End If
            Return String.Compare(ToStr(a), ToStr(b), CultureInfo.CurrentCulture, CompareOptions.IgnoreCase)
        End Function

        ''' <summary>SQL-style LIKE: % any run, _ one character, case-insensitive.</summary>
        Friend Shared Function LikeMatch(s As String, pattern As String) As Boolean
            Dim rx As New StringBuilder("^")
            For Each ch In pattern
                Select Case ch
                    Case "%"c : rx.Append(".*")
                    Case "_"c : rx.Append(".")
                    Case Else : rx.Append(Text.RegularExpressions.Regex.Escape(ch))
                End Select
            Next
            rx.Append("$")
            Return Text.RegularExpressions.Regex.IsMatch(s, rx.ToString(), Text.RegularExpressions.RegexOptions.IgnoreCase Or Text.RegularExpressions.RegexOptions.Singleline)
        End Function

        ''' <summary>Writes a value as a criteria literal.</summary>
        Friend Shared Function Literal(v As Object) As String
            v = Norm(v)
            If v Is Nothing Then Return "Null"
            If TypeOf v Is Boolean Then Return If(CBool(v), "True", "False")
            If TypeOf v Is Date Then
                Dim d = CDate(v)
                If d.TimeOfDay = TimeSpan.Zero Then Return "#" & d.ToString("yyyy-MM-dd", CultureInfo.InvariantCulture) & "#"
                Return "#" & d.ToString("yyyy-MM-dd HH:mm:ss", CultureInfo.InvariantCulture) & "#"
            End If
            If IsNumber(v) Then
                Dim s = Convert.ToString(v, CultureInfo.InvariantCulture)
                If TypeOf v Is Decimal Then s &= "m"
                Return s
            End If
            Return "'" & ToStr(v).Replace("'", "''") & "'"
        End Function

        Friend Shared Function PropertyText(field As String) As String
            Return "[" & field.Replace("]", "\]") & "]"
        End Function
    End Class

    ''' <summary>Parses criteria text (the DevExpress criteria language as the program stores it).</summary>
    Friend Class CriteriaParser
        Private ReadOnly _s As String
        Private _p As Integer
        Private _tokKind As String   ' "id", "prop", "str", "num", "date", "op", "(", ")", ",", "eof", "guid"
        Private _tokText As String
        Private _tokValue As Object

        Private Sub New(s As String)
            _s = s
            [Next]()
        End Sub

        ''' <summary>Nothing for empty text; throws FormatException on text it cannot read.</summary>
        Public Shared Function Parse(text As String) As CriteriaNode
            If String.IsNullOrWhiteSpace(text) Then Return Nothing
            Dim p As New CriteriaParser(text)
            Dim n = p.ParseOr()
            If p._tokKind <> "eof" Then p.Fail("unexpected '" & p._tokText & "'")
            Return n
        End Function

        Private Sub Fail(msg As String)
            Throw New FormatException("Invalid filter criteria (" & msg & " at " & _p & "): " & _s)
        End Sub

        ' ---------------- tokenizer ----------------
        Private Sub [Next]()
            While _p < _s.Length AndAlso Char.IsWhiteSpace(_s(_p))
                _p += 1
            End While
            _tokValue = Nothing
            If _p >= _s.Length Then _tokKind = "eof" : _tokText = "" : Return
            Dim c = _s(_p)
            If c = "["c Then
                Dim sb As New StringBuilder()
                _p += 1
                While _p < _s.Length AndAlso _s(_p) <> "]"c
                    If _s(_p) = "\"c AndAlso _p + 1 < _s.Length Then _p += 1
                    sb.Append(_s(_p)) : _p += 1
                End While
                If _p >= _s.Length Then Fail("unclosed [")
                _p += 1
                _tokKind = "prop" : _tokText = sb.ToString() : Return
            End If
            If c = "'"c Then
                Dim sb As New StringBuilder()
                _p += 1
                Do
                    If _p >= _s.Length Then Fail("unclosed string")
                    If _s(_p) = "'"c Then
                        If _p + 1 < _s.Length AndAlso _s(_p + 1) = "'"c Then
                            sb.Append("'"c) : _p += 2 : Continue Do
                        End If
                        _p += 1 : Exit Do
                    End If
                    sb.Append(_s(_p)) : _p += 1
                Loop
                _tokKind = "str" : _tokText = sb.ToString() : _tokValue = _tokText : Return
            End If
            If c = "#"c Then
                Dim e = _s.IndexOf("#"c, _p + 1)
                If e < 0 Then Fail("unclosed date")
                Dim t = _s.Substring(_p + 1, e - _p - 1)
                _p = e + 1
                Dim d As Date
                If Not Date.TryParse(t, CultureInfo.InvariantCulture, DateTimeStyles.None, d) AndAlso
                   Not Date.TryParse(t, CultureInfo.CurrentCulture, DateTimeStyles.None, d) Then Fail("bad date " & t)
                _tokKind = "date" : _tokText = t : _tokValue = d : Return
            End If
            ' Text in braces becomes a string constant here, whereas the DevExpress criteria
            ' language reads a braced value as a Guid literal.
            If c = "{"c Then
                Dim e = _s.IndexOf("}"c, _p + 1)
                If e < 0 Then Fail("unclosed {")
                _tokText = _s.Substring(_p + 1, e - _p - 1) : _p = e + 1
                _tokKind = "str" : _tokValue = _tokText : Return
            End If
            If Char.IsDigit(c) OrElse (c = "."c AndAlso _p + 1 < _s.Length AndAlso Char.IsDigit(_s(_p + 1))) Then
                Dim st = _p
                While _p < _s.Length AndAlso (Char.IsDigit(_s(_p)) OrElse _s(_p) = "."c)
                    _p += 1
                End While
                Dim t = _s.Substring(st, _p - st)
                Dim suffix = If(_p < _s.Length AndAlso Char.IsLetter(_s(_p)), Char.ToLowerInvariant(_s(_p)), " "c)
                If "mdflu".IndexOf(suffix) >= 0 Then _p += 1
                If t.Contains(".") OrElse suffix = "m"c Then
                    _tokValue = Decimal.Parse(t, CultureInfo.InvariantCulture)
                    If suffix = "d"c OrElse suffix = "f"c Then _tokValue = Double.Parse(t, CultureInfo.InvariantCulture)
                Else
                    Dim l As Long
                    If Long.TryParse(t, NumberStyles.Integer, CultureInfo.InvariantCulture, l) Then
                        If l <= Integer.MaxValue Then _tokValue = CInt(l) Else _tokValue = l
                    Else
                        _tokValue = Decimal.Parse(t, CultureInfo.InvariantCulture)
                    End If
                End If
                _tokKind = "num" : _tokText = t : Return
            End If
            If Char.IsLetter(c) OrElse c = "_"c OrElse c = "^"c Then
                Dim st = _p
                _p += 1
                While _p < _s.Length AndAlso (Char.IsLetterOrDigit(_s(_p)) OrElse _s(_p) = "_"c OrElse _s(_p) = "."c)
                    _p += 1
                End While
                _tokKind = "id" : _tokText = _s.Substring(st, _p - st) : Return
            End If
            For Each op In {"==", "<>", "!=", "<=", ">=", "&&", "||", "=", "<", ">", "!", "+", "-", "*", "/", "%", "(", ")", ",", "?"}
                If String.CompareOrdinal(_s, _p, op, 0, op.Length) = 0 Then
                    _p += op.Length
                    _tokKind = If(op = "(" OrElse op = ")" OrElse op = ",", op, "op")
                    _tokText = op : Return
                End If
            Next
            Fail("unexpected character '" & c & "'")
        End Sub

        Private Function IsWord(w As String) As Boolean
            Return _tokKind = "id" AndAlso String.Equals(_tokText, w, StringComparison.OrdinalIgnoreCase)
        End Function

        Private Sub Expect(kind As String)
            If _tokKind <> kind Then Fail("expected " & kind)
            [Next]()
        End Sub

        ' ---------------- grammar ----------------
        Private Function ParseOr() As CriteriaNode
            Return ParseChain("Or", "||", CriteriaKind.Or, AddressOf ParseAnd)
        End Function

        Private Function ParseAnd() As CriteriaNode
            Return ParseChain("And", "&&", CriteriaKind.And, AddressOf ParseNot)
        End Function

        ''' <summary>Reads the comma-separated operands up to the closing parenthesis into the node.</summary>
        Private Sub ParseArgs(n As CriteriaNode)
            If _tokKind <> ")" Then
                n.Args.Add(ParseOr())
                While _tokKind = ","
                    [Next]()
                    n.Args.Add(ParseOr())
                End While
            End If
            Expect(")")
        End Sub

        ''' <summary>Operands joined by one operator, written as a word or a symbol; a single operand stands alone.</summary>
        Private Function ParseChain(word As String, symbol As String, kind As CriteriaKind, operand As Func(Of CriteriaNode)) As CriteriaNode
            Dim left = operand()
            If Not (IsWord(word) OrElse (_tokKind = "op" AndAlso _tokText = symbol)) Then Return left
            Dim n As New CriteriaNode With {.Kind = kind}
            n.Args.Add(left)
            While IsWord(word) OrElse (_tokKind = "op" AndAlso _tokText = symbol)
                [Next]()
                n.Args.Add(operand())
            End While
            Return n
        End Function

        Private Function ParseNot() As CriteriaNode
            If IsWord("Not") OrElse (_tokKind = "op" AndAlso _tokText = "!") Then
                [Next]()
                Dim n As New CriteriaNode With {.Kind = CriteriaKind.Not}
                n.Args.Add(ParseNot())
                Return n
            End If
            Return ParseComparison()
        End Function

        Private Function ParseComparison() As CriteriaNode
            Dim left = ParseAdditive()
            Do
                If _tokKind = "op" AndAlso {"=", "==", "<>", "!=", "<", "<=", ">", ">="}.Contains(_tokText) Then
                    Dim op = _tokText
                    If op = "==" Then op = "="
                    If op = "!=" Then op = "<>"
                    [Next]()
                    left = Bin(op, left, ParseAdditive())
                ElseIf IsWord("Like") Then
                    [Next]()
                    left = Bin("LIKE", left, ParseAdditive())
                ElseIf IsWord("Between") Then
                    [Next]()
                    Expect("(")
                    Dim n As New CriteriaNode With {.Kind = CriteriaKind.Between}
                    n.Args.Add(left)
                    n.Args.Add(ParseOr())
                    Expect(",")
                    n.Args.Add(ParseOr())
                    Expect(")")
                    left = n
                ElseIf IsWord("In") Then
                    [Next]()
                    Expect("(")
                    Dim n As New CriteriaNode With {.Kind = CriteriaKind.In}
                    n.Args.Add(left)
                    ParseArgs(n)
                    left = n
                ElseIf IsWord("Is") Then
                    [Next]()
                    Dim neg = False
                    If IsWord("Not") Then neg = True : [Next]()
                    If Not IsWord("Null") Then Fail("expected Null")
                    [Next]()
                    Dim n As New CriteriaNode With {.Kind = CriteriaKind.IsNull}
                    n.Args.Add(left)
                    If neg Then
                        Dim nn As New CriteriaNode With {.Kind = CriteriaKind.Not}
                        nn.Args.Add(n)
                        n = nn
                    End If
                    left = n
                ElseIf IsWord("Not") Then
                    ' "[A] Not In (...)", "[A] Not Like 'x'", "[A] Not Between(...)"
                    Dim save = _p, saveKind = _tokKind, saveText = _tokText
                    [Next]()
                    If IsWord("In") OrElse IsWord("Like") OrElse IsWord("Between") Then
                        Dim inner = ParseComparisonTail(left)
                        Dim nn As New CriteriaNode With {.Kind = CriteriaKind.Not}
                        nn.Args.Add(inner)
                        left = nn
                    Else
                        _p = save : _tokKind = saveKind : _tokText = saveText
                        Exit Do
                    End If
                Else
                    Exit Do
                End If
            Loop
            Return left
        End Function

        Private Function ParseComparisonTail(left As CriteriaNode) As CriteriaNode
            ' Re-enters the comparison loop for exactly one operator following "Not".
            Dim holder As New CriteriaParserTail(Me)
            Return holder.Run(left)
        End Function

        Private Class CriteriaParserTail
            Private ReadOnly _o As CriteriaParser
            Public Sub New(o As CriteriaParser)
                _o = o
            End Sub
            Public Function Run(left As CriteriaNode) As CriteriaNode
                If _o.IsWord("Like") Then
                    _o.[Next]()
                    Return _o.Bin("LIKE", left, _o.ParseAdditive())
                End If
                Dim isIn = _o.IsWord("In")
                _o.[Next]()
                _o.Expect("(")
                Dim n As New CriteriaNode With {.Kind = If(isIn, CriteriaKind.In, CriteriaKind.Between)}
                n.Args.Add(left)
                n.Args.Add(_o.ParseOr())
                While _o._tokKind = ","
                    _o.[Next]()
                    n.Args.Add(_o.ParseOr())
                End While
                _o.Expect(")")
                Return n
            End Function
        End Class

        Private Function Bin(op As String, a As CriteriaNode, b As CriteriaNode) As CriteriaNode
            Dim n As New CriteriaNode With {.Kind = CriteriaKind.Binary, .Name = op}
            n.Args.Add(a) : n.Args.Add(b)
            Return n
        End Function

        Private Function ParseAdditive() As CriteriaNode
            Dim left = ParseMultiplicative()
            While _tokKind = "op" AndAlso (_tokText = "+" OrElse _tokText = "-")
                Dim op = _tokText
                [Next]()
                left = Bin(op, left, ParseMultiplicative())
            End While
            Return left
        End Function

        Private Function ParseMultiplicative() As CriteriaNode
            Dim left = ParseUnary()
            While _tokKind = "op" AndAlso (_tokText = "*" OrElse _tokText = "/" OrElse _tokText = "%")
                Dim op = _tokText
                [Next]()
                left = Bin(op, left, ParseUnary())
            End While
            Return left
        End Function

        Private Function ParseUnary() As CriteriaNode
            If _tokKind = "op" AndAlso _tokText = "-" Then
                [Next]()
                Dim n As New CriteriaNode With {.Kind = CriteriaKind.Negate}
                n.Args.Add(ParseUnary())
                Return n
            End If
            If _tokKind = "op" AndAlso _tokText = "+" Then [Next]() : Return ParseUnary()
            Return ParsePrimary()
        End Function

        Private Function ParsePrimary() As CriteriaNode
            Select Case _tokKind
                Case "prop"
                    Dim n As New CriteriaNode With {.Kind = CriteriaKind.Property, .Name = _tokText}
                    [Next]()
                    Return n
                Case "str", "num", "date"
                    Dim v = _tokValue
                    [Next]()
                    Return CriteriaNode.Constant(v)
                Case "("
                    [Next]()
                    Dim n = ParseOr()
                    Expect(")")
                    Return n
                Case "op"
                    ' A ? placeholder always becomes a null constant here, whereas DevExpress
                    ' fills each ? in criteria text from the parameter values passed to
                    ' CriteriaOperator.Parse.
                    If _tokText = "?" Then [Next]() : Return CriteriaNode.Constant(Nothing)
                Case "id"
                    Dim w = _tokText
                    [Next]()
                    If String.Equals(w, "True", StringComparison.OrdinalIgnoreCase) Then Return CriteriaNode.Constant(True)
                    If String.Equals(w, "False", StringComparison.OrdinalIgnoreCase) Then Return CriteriaNode.Constant(False)
                    If String.Equals(w, "Null", StringComparison.OrdinalIgnoreCase) Then Return CriteriaNode.Constant(Nothing)
                    If _tokKind = "(" Then
                        [Next]()
                        Dim n As New CriteriaNode With {.Kind = CriteriaKind.Function, .Name = w.ToUpperInvariant()}
                        ParseArgs(n)
                        If n.Name = "ISNULL" AndAlso n.Args.Count = 1 Then
                            Dim isn As New CriteriaNode With {.Kind = CriteriaKind.IsNull}
                            isn.Args.Add(n.Args(0))
                            Return isn
                        End If
                        Return n
                    End If
                    ' A bare identifier is a property name (e.g. "Name = 'x'").
                    Return New CriteriaNode With {.Kind = CriteriaKind.Property, .Name = w.TrimStart("^"c)}
            End Select
            Fail("unexpected '" & _tokText & "'")
            Return Nothing
        End Function
    End Class

End Namespace
