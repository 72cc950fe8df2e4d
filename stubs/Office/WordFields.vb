' Stands in for Word's evaluation of = (formula) fields: the expression with its operators, cell
' references (B3, B2:B5, ABOVE, LEFT, BELOW, RIGHT), bookmarks (a number, or a bookmarked table
' followed by a cell: "Name B3"), the functions of Word's formula list, cell text read as a number
' as Word reads it, the \# numeric picture, and Word's error texts.
Imports System.Globalization
Imports System.Text
Imports System.Text.RegularExpressions

Namespace Microsoft.Office.Interop.Word

''' <summary>
''' Evaluates the code of an = field with a small recursive-descent parser. Run splits the
''' expression from its switches, then the chain from Expr down to Primary walks one shared position
''' through the expression. Each step yields either a Double or a list of cell numbers, which Scalar
''' narrows to a single value. Cell and bookmark text becomes a number through Read, and
''' FormatNumber lays out the final value with the \# picture. Any error is raised as Fail, and its
''' message, one of Word's error texts, becomes the field's result.
''' </summary>
Friend Class FieldEval
    Private ReadOnly _s As String
    Private _p As Integer
    Private ReadOnly _f As FieldImpl
    ''' <summary>
    ''' This stub always reads numbers with "." as the decimal point and separates arguments with
    ''' ",". Word follows the regional settings instead, so a formula written where ";" is the list
    ''' separator is not read here as Word reads it.
    ''' </summary>
    Private Shared ReadOnly Inv As CultureInfo = CultureInfo.InvariantCulture
    Private Shared ReadOnly Funcs As String() = {"ABS", "AND", "AVERAGE", "COUNT", "DEFINED", "FALSE", "IF", "INT",
        "MAX", "MIN", "MOD", "NOT", "OR", "PRODUCT", "ROUND", "SIGN", "SUM", "TRUE"}
    ''' <summary>
    ''' Only letter-and-number references such as B3 are recognised here. Word also accepts RnCn
    ''' references and whole rows or columns such as 1:1 or B:B, which here fall through to the
    ''' bookmark lookup or end in a syntax error.
    ''' </summary>
    Private Shared ReadOnly CellRef As New Regex("^([A-Za-z]{1,2})([0-9]{1,3})$")
    Private Shared ReadOnly NumberOnly As New Regex("^(-)?(\()?(-)?\$?(-)?(\d[\d,]*(\.\d*)?|\.\d+)(%)?(\))?$")
    Private Shared ReadOnly NumberIn As New Regex("(-)?\$?(\d[\d,]*(\.\d+)?|\.\d+)")

    Private Class Fail
        Inherits Exception
        Sub New(m As String)
            MyBase.New(m)
        End Sub
    End Class

    Private Sub New(s As String, f As FieldImpl)
        _s = s : _f = f
    End Sub

    ' The result text of an = field: the value formatted by its \# picture, or Word's
    ' error text.
    Public Shared Function Run(f As FieldImpl) As String
        Dim code = f.CodeText.Trim()
        Dim cut = SwitchStart(code)
        Dim body = code.Substring(1, cut - 1)
        Dim picture = PictureOf(code.Substring(cut))
        Try
            Dim ev As New FieldEval(body, f)
            If ev.Peek() = ChrW(0) Then Throw New Fail("!Unexpected End of Formula")
            Dim v = ev.Scalar(ev.Expr())
            If ev.Peek() <> ChrW(0) Then
                Throw New Fail(If(Char.IsLetterOrDigit(ev.Peek()), "!Missing Operator", "!Syntax Error, " & ev.Peek()))
            End If
            Return FormatNumber(v, picture)
        Catch ex As Fail
            Return ex.Message
        End Try
    End Function

    Private Shared Function SwitchStart(code As String) As Integer
        Dim q = False
        For i = 0 To code.Length - 1
            If code(i) = """"c Then q = Not q
            If code(i) = "\"c AndAlso Not q Then Return i
        Next
        Return code.Length
    End Function

    ' The argument of the \# switch (quoted or up to the next space), or Nothing.
    Private Shared Function PictureOf(switches As String) As String
        Dim i = switches.IndexOf("\#")
        If i < 0 Then Return Nothing
        Dim rest = switches.Substring(i + 2).TrimStart()
        If rest.StartsWith("""") Then
            Dim j = rest.IndexOf(""""c, 1)
            Return If(j < 0, rest.Substring(1), rest.Substring(1, j - 1))
        End If
        Dim k = rest.IndexOfAny({" "c, "\"c})
        Return If(k < 0, rest, rest.Substring(0, k))
    End Function

    ' ---- the expression ----

    Private Function Peek() As Char
        While _p < _s.Length AndAlso Char.IsWhiteSpace(_s(_p))
            _p += 1
        End While
        Return If(_p < _s.Length, _s(_p), ChrW(0))
    End Function

    Private Function Accept(t As String) As Boolean
        Peek()
        If String.Compare(_s, _p, t, 0, t.Length, StringComparison.Ordinal) <> 0 Then Return False
        _p += t.Length
        Return True
    End Function

    Private Sub Expect(t As String)
        If Accept(t) Then Return
        Throw If(Peek() = ChrW(0), New Fail("!Unexpected End of Formula"), New Fail("!Syntax Error, " & Peek()))
    End Sub

    Private Function Ident() As String
        Peek()
        Dim st = _p
        While _p < _s.Length AndAlso (Char.IsLetterOrDigit(_s(_p)) OrElse _s(_p) = "_"c)
            _p += 1
        End While
        Return _s.Substring(st, _p - st)
    End Function

    ' A value is a Double, or a List(Of Double) for a range or ABOVE/LEFT/BELOW/RIGHT.
    Private Function Scalar(v As Object) As Double
        Dim l = TryCast(v, List(Of Double))
        If l Is Nothing Then Return CDbl(v)
        If l.Count > 1 Then Throw New Fail("!Syntax Error, :")
        Return If(l.Count = 0, 0, l(0))
    End Function

    Private Function Expr() As Object
        Dim a = Additive()
        For Each op In {"<=", ">=", "<>", "=", "<", ">"}
            If Accept(op) Then
                Dim x = Scalar(a), y = Scalar(Additive())
                Dim r As Boolean
                Select Case op
                    Case "<=" : r = x <= y
                    Case ">=" : r = x >= y
                    Case "<>" : r = x <> y
                    Case "=" : r = x = y
                    Case "<" : r = x < y
                    Case Else : r = x > y
                End Select
                Return If(r, 1.0, 0.0)
            End If
        Next
        Return a
    End Function

    Private Function Additive() As Object
        Dim a = Term()
        Do
            If Accept("+") Then
                a = Scalar(a) + Scalar(Term())
            ElseIf Accept("-") Then
                a = Scalar(a) - Scalar(Term())
            Else
                Return a
            End If
        Loop
    End Function

    Private Function Term() As Object
        Dim a = Power()
        Do
            If Accept("*") Then
                a = Scalar(a) * Scalar(Power())
            ElseIf Accept("/") Then
                Dim x = Scalar(a), y = Scalar(Power())
                If y = 0 Then Throw New Fail("!Zero Divide")
                a = x / y
            Else
                Return a
            End If
        Loop
    End Function

    Private Function Power() As Object
        Dim a = Unary()
        While Accept("^")
            a = Math.Pow(Scalar(a), Scalar(Unary()))
        End While
        Return a
    End Function

    Private Function Unary() As Object
        If Accept("-") Then Return -Scalar(Unary())
        If Accept("+") Then Return Unary()
        Dim a = Primary()
        While Accept("%")
            a = Scalar(a) / 100
        End While
        Return a
    End Function

    Private Function Primary() As Object
        Dim ch = Peek()
        If ch = ChrW(0) Then Throw New Fail("!Unexpected End of Formula")
        If Char.IsDigit(ch) OrElse ch = "."c Then
            Dim st = _p
            While _p < _s.Length AndAlso (Char.IsDigit(_s(_p)) OrElse _s(_p) = "."c)
                _p += 1
            End While
            Dim v As Double
            If Not Double.TryParse(_s.Substring(st, _p - st), NumberStyles.AllowDecimalPoint, Inv, v) Then Throw New Fail("!Syntax Error, .")
            Return v
        End If
        If Accept("(") Then
            Dim v = Expr()
            Expect(")")
            Return v
        End If
        If Not (Char.IsLetter(ch) OrElse ch = "_"c) Then Throw New Fail("!Syntax Error, " & ch)
        Dim id = Ident()
        Dim u = id.ToUpperInvariant()
        If Array.IndexOf(Funcs, u) >= 0 AndAlso (Peek() = "("c OrElse u = "TRUE" OrElse u = "FALSE") Then Return CallFunction(u)
        If u = "ABOVE" OrElse u = "BELOW" OrElse u = "LEFT" OrElse u = "RIGHT" Then Return Direction(u)
        If CellRef.IsMatch(id) Then
            Dim cell = TryCast(_f.Owner, CellImpl)
            If cell Is Nothing Then Throw New Fail("!" & u & " Is Not In Table")
            Return Cells(cell.Table, id)
        End If
        Dim mark As RangeImpl = Nothing
        If _f.Owner Is Nothing OrElse Not _f.Owner.Doc.Marks.TryGetValue(id, mark) Then Throw New Fail("!Undefined Bookmark, " & id)
        mark = mark.Resolved()
        ' "Name B3": a cell of the table the bookmark lies in.
        Dim save = _p
        Dim nx = If(Char.IsLetter(Peek()), Ident(), "")
        If CellRef.IsMatch(nx) AndAlso Peek() <> "("c Then
            Dim t = mark.TableOf()
            If t Is Nothing Then Throw New Fail("!Syntax Error, " & nx)
            Return Cells(t, nx)
        End If
        _p = save
        Return Read(mark.GetText().Replace(ChrW(7), "").Replace(vbCr, " ")).Value
    End Function

    ' A cell (a Double) or, with ":", a range of cells (their numbers, row by row).
    Private Function Cells(t As TableImpl, first As String) As Object
        Dim a = Locate(t, first)
        If Not Accept(":") Then Return Read(t.Grid(a.Y, a.X).Text()).Value
        Dim b = Locate(t, Ident())
        Dim l As New List(Of Double)
        For r = Math.Min(a.Y, b.Y) To Math.Max(a.Y, b.Y)
            For c = Math.Min(a.X, b.X) To Math.Max(a.X, b.X)
                Dim n = Read(t.Grid(r, c).Text())
                If n.Kind = 1 OrElse n.Kind = 2 Then l.Add(n.Value)
            Next
        Next
        Return l
    End Function

    Private Shared Function Locate(t As TableImpl, ref As String) As Point
        Dim m = CellRef.Match(ref)
        If Not m.Success Then Throw New Fail("!Syntax Error, " & If(ref = "", ":", ref))
        Dim col = 0
        For Each ch In m.Groups(1).Value.ToUpperInvariant() : col = col * 26 + (AscW(ch) - 64) : Next
        Dim row = CInt(m.Groups(2).Value)
        If row = 0 Then Throw New Fail("!Table Index Cannot be Zero")
        If row > t.NRows OrElse col > t.NCols Then Throw New Fail("!Index Too Large")
        Return New Point(col, row)
    End Function

    ' ABOVE etc., as Word gathers them: from the field's cell outwards, past cells with
    ' no number up to the first holding one, then on while cells hold a number only.
    Private Function Direction(u As String) As List(Of Double)
        Dim cell = TryCast(_f.Owner, CellImpl)
        If cell Is Nothing Then Throw New Fail("!Syntax Error, " & u)
        Dim dr = If(u = "ABOVE", -1, If(u = "BELOW", 1, 0)), dc = If(u = "LEFT", -1, If(u = "RIGHT", 1, 0))
        Dim l As New List(Of Double)
        Dim r = cell.RowIndex + dr, c = cell.ColumnIndex + dc
        While r >= 1 AndAlso r <= cell.Table.NRows AndAlso c >= 1 AndAlso c <= cell.Table.NCols
            Dim n = Read(cell.Table.Grid(r, c).Text())
            If l.Count = 0 Then
                If n.Kind = 1 OrElse n.Kind = 2 Then l.Add(n.Value)
            ElseIf n.Kind = 1 Then
                l.Add(n.Value)
            Else
                Exit While
            End If
            r += dr : c += dc
        End While
        Return l
    End Function

    Private Function CallFunction(u As String) As Object
        Dim args As New List(Of Object)
        If Accept("(") Then
            If u = "DEFINED" Then
                Dim st = _p
                Try
                    Expr()
                    Expect(")")
                    Return 1.0
                Catch ex As Fail
                    _p = st
                    Dim depth = 1
                    While _p < _s.Length AndAlso depth > 0
                        If _s(_p) = "("c Then depth += 1
                        If _s(_p) = ")"c Then depth -= 1
                        _p += 1
                    End While
                    Return 0.0
                End Try
            End If
            If Not Accept(")") Then
                Do
                    args.Add(Expr())
                Loop While Accept(",")
                Expect(")")
            End If
        End If
        Dim all As New List(Of Double)
        For Each a In args
            If TypeOf a Is List(Of Double) Then all.AddRange(CType(a, List(Of Double))) Else all.Add(CDbl(a))
        Next
        Select Case u
            Case "SUM" : Return all.Sum()
            Case "COUNT" : Return CDbl(all.Count)
            Case "AVERAGE"
                If all.Count = 0 Then Throw New Fail("!Zero Divide")
                Return all.Average()
            Case "MAX" : Return If(all.Count = 0, 0, all.Max())
            Case "MIN" : Return If(all.Count = 0, 0, all.Min())
            Case "PRODUCT" : Return If(all.Count = 0, 0, all.Aggregate(1.0, Function(x, y) x * y))
            Case "TRUE" : Return Arity(args, 0, 1.0)
            Case "FALSE" : Return Arity(args, 0, 0.0)
            Case "AND" : Return Arity(args, 2, If(all.All(Function(x) x <> 0), 1.0, 0.0))
            Case "OR" : Return Arity(args, 2, If(all.Any(Function(x) x <> 0), 1.0, 0.0))
        End Select
        Dim need = If(u = "IF", 3, If(u = "MOD" OrElse u = "ROUND", 2, 1))
        Arity(args, need, 0)
        Dim x0 = Scalar(args(0))
        Select Case u
            Case "ABS" : Return Math.Abs(x0)
            Case "INT" : Return Math.Truncate(x0)
            Case "SIGN" : Return CDbl(Math.Sign(x0))
            Case "NOT" : Return If(x0 = 0, 1.0, 0.0)
            Case "IF" : Return If(x0 <> 0, Scalar(args(1)), Scalar(args(2)))
            Case "MOD"
                Dim y = Scalar(args(1))
                If y = 0 Then Throw New Fail("!Zero Divide")
                Return x0 - y * Math.Truncate(x0 / y)
            Case Else ' ROUND
                Dim d = CInt(Math.Truncate(Scalar(args(1))))
                If d >= 0 Then Return Math.Round(x0, Math.Min(d, 15), MidpointRounding.AwayFromZero)
                Dim k = Math.Pow(10, -d)
                Return Math.Round(x0 / k, MidpointRounding.AwayFromZero) * k
        End Select
    End Function

    Private Shared Function Arity(args As List(Of Object), n As Integer, v As Double) As Double
        If args.Count <> n Then Throw New Fail("!Syntax Error, )")
        Return v
    End Function

    ' Cell or bookmark text read as Word reads it. Kind 0: empty; 1: a number only ($,
    ' thousands commas, %, -n or (n) negative); 2: text holding a number; 3: text.
    Friend Shared Function Read(text As String) As (Kind As Integer, Value As Double)
        Dim t = text.Replace(vbCr, " ").Trim()
        If t = "" Then Return (0, 0)
        Dim m = NumberOnly.Match(t.Replace(" ", "").Replace(ChrW(160), ""))
        If m.Success AndAlso m.Groups(2).Success = m.Groups(8).Success Then
            Dim v = Double.Parse(m.Groups(5).Value.Replace(",", ""), Inv)
            If m.Groups(7).Success Then v /= 100
            If m.Groups(1).Success OrElse m.Groups(2).Success OrElse m.Groups(3).Success OrElse m.Groups(4).Success Then v = -v
            Return (1, v)
        End If
        m = NumberIn.Match(t)
        If Not m.Success Then Return (3, 0)
        Dim x = Double.Parse(m.Groups(2).Value.Replace(",", ""), Inv)
        Return (2, If(m.Groups(1).Success, -x, x))
    End Function

    ' ---- the \# picture ----

    ' Without a picture: at most two decimals, no grouping. With one: Word's picture items
    ' (0 # x . , - + 'text' and literal characters; sections positive;negative;zero). # keeps a
    ' space for a missing digit, as Word does.
    Public Shared Function FormatNumber(v As Double, picture As String) As String
        If picture Is Nothing Then Return Math.Round(v, 2, MidpointRounding.AwayFromZero).ToString("0.##", Inv)
        Dim secs As New List(Of String)
        Dim q = False, st = 0
        For i = 0 To picture.Length - 1
            If picture(i) = "'"c Then q = Not q
            If picture(i) = ";"c AndAlso Not q Then secs.Add(picture.Substring(st, i - st)) : st = i + 1
        Next
        secs.Add(picture.Substring(st))
        Dim sign = Math.Sign(v)
        If v < 0 AndAlso secs.Count > 1 Then Return Section(-v, secs(1), sign, False)
        If v = 0 AndAlso secs.Count > 2 Then Return Section(0, secs(2), sign, False)
        Return Section(Math.Abs(v), secs(0), sign, v < 0)
    End Function

    Private Shared Function Section(a As Double, pic As String, sign As Integer, minus As Boolean) As String
        Dim pre As New StringBuilder(), post As New StringBuilder()
        Dim intPic As New StringBuilder()
        Dim frac = 0, seen = False, inFrac = False, dot = False, group = False, signItem = False
        Dim i = 0
        While i < pic.Length
            Dim ch = pic(i)
            Dim outSb = If(seen, post, pre)
            Select Case ch
                Case "'"c
                    Dim j = pic.IndexOf("'"c, i + 1)
                    If j < 0 Then j = pic.Length
                    outSb.Append(pic, i + 1, j - i - 1)
                    i = j
                ' In Word an x item drops every digit to its left. Here x counts as a plain digit
                ' place like #, so all integer digits are kept.
                Case "0"c, "#"c, "x"c
                    seen = True
                    If inFrac Then frac += 1 Else intPic.Append(ch)
                Case "."c
                    If inFrac Then outSb.Append(ch) Else inFrac = True : dot = True : seen = True
                Case ","c
                    If inFrac Then outSb.Append(ch) Else group = True
                Case "-"c
                    signItem = True : outSb.Append(If(sign < 0, "-", " "))
                Case "+"c
                    signItem = True : outSb.Append(If(sign > 0, "+", If(sign < 0, "-", " ")))
                Case Else
                    outSb.Append(ch)
            End Select
            i += 1
        End While
        Dim s = Math.Round(a, Math.Min(frac, 15), MidpointRounding.AwayFromZero).ToString("F" & frac, Inv)
        Dim parts = s.Split("."c)
        Dim pics = intPic.ToString()
        Dim firstZero = pics.IndexOf("0"c)
        Dim minDigits = If(firstZero < 0, 0, pics.Length - firstZero)
        Dim digits = If(parts(0) = "0" AndAlso minDigits = 0, "", parts(0)).PadLeft(minDigits, "0"c)
        Dim raw = digits.PadLeft(pics.Length)
        Dim num As New StringBuilder()
        For k = 0 To raw.Length - 1
            Dim idx = raw.Length - 1 - k
            If group AndAlso k > 0 AndAlso k Mod 3 = 0 Then num.Insert(0, If(Char.IsDigit(raw(idx)), ","c, " "c))
            num.Insert(0, raw(idx))
        Next
        If dot Then num.Append("."c).Append(If(parts.Length > 1, parts(1), ""))
        Return If(minus AndAlso Not signItem, "-", "") & pre.ToString() & num.ToString() & post.ToString()
    End Function
End Class

End Namespace
