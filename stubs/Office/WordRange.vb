' Stands in for Word's Range and Selection objects: a span of text and fields inside one paragraph
' or cell, a block of whole cells of one table, or a run of whole blocks (paragraphs and tables).
Imports System.Runtime.InteropServices

Namespace Microsoft.Office.Interop.Word

' Word.Range, and the members Word.Selection adds (the document's selection is a
' SelectionClass, a RangeImpl).
Public Class RangeImpl
    Implements Range, Selection

    Friend Const KText As Integer = 0, KCells As Integer = 1, KBlocks As Integer = 2
    Friend Kind As Integer
    Friend Doc As DocumentClass
    Friend C As Container            ' KText: the paragraph or cell, items S..E (E = -1: to the end)
    Friend S As Integer
    Friend E As Integer
    Friend T As TableImpl            ' KCells: rows R1..R2, columns C1..C2 of T
    Friend R1, C1, R2, C2 As Integer
    Friend B1, B2 As Object          ' KBlocks: blocks B1..B2
    Friend FieldOf As FieldImpl      ' set for Field.Code / Field.Result
    Friend FieldCode As Boolean

    Friend Sub New()
    End Sub

    Friend Shared Function AtText(c As Container, s As Integer, e As Integer) As RangeImpl
        Return New RangeImpl With {.Kind = KText, .C = c, .S = s, .E = e, .Doc = If(c Is Nothing, Nothing, c.Doc)}
    End Function

    Friend Shared Function AtCells(t As TableImpl, r1 As Integer, c1 As Integer, r2 As Integer, c2 As Integer) As RangeImpl
        Return New RangeImpl With {.Kind = KCells, .T = t, .Doc = t.Doc, .R1 = Math.Min(r1, r2), .R2 = Math.Max(r1, r2),
            .C1 = Math.Min(c1, c2), .C2 = Math.Max(c1, c2)}
    End Function

    Friend Shared Function AtBlocks(d As DocumentClass, b1 As Object, b2 As Object) As RangeImpl
        Return New RangeImpl With {.Kind = KBlocks, .Doc = d, .B1 = b1, .B2 = b2}
    End Function

    Friend Function Clone() As RangeImpl
        Dim r As New RangeImpl()
        r.CopyFrom(Me)
        Return r
    End Function

    Friend Sub CopyFrom(o As RangeImpl)
        Kind = o.Kind : Doc = o.Doc : C = o.C : S = o.S : E = o.E : T = o.T
        R1 = o.R1 : C1 = o.C1 : R2 = o.R2 : C2 = o.C2 : B1 = o.B1 : B2 = o.B2
        FieldOf = o.FieldOf : FieldCode = o.FieldCode
    End Sub

    ' A fixed copy, no longer tied to a field's code or result.
    Friend Function Resolved() As RangeImpl
        Dim r = Clone()
        r.FieldOf = Nothing
        r.Fix()
        Return r
    End Function

    ' Brings the range back into the document after edits elsewhere.
    Friend Sub Fix()
        If FieldOf IsNot Nothing OrElse Doc Is Nothing Then Return
        Select Case Kind
            Case KText
                If C Is Nothing OrElse Not C.Alive Then CopyFrom(Doc.StartRange()) : Return
                Dim n = C.Items.Count
                S = Math.Min(Math.Max(S, 0), n)
                E = If(E < 0, n, Math.Min(E, n))
                If E < S Then E = S
            Case KCells
                If Not Doc.Blocks.Contains(T) Then CopyFrom(Doc.StartRange()) : Return
                R1 = Math.Max(1, Math.Min(R1, T.NRows)) : R2 = Math.Max(R1, Math.Min(R2, T.NRows))
                C1 = Math.Max(1, Math.Min(C1, T.NCols)) : C2 = Math.Max(C1, Math.Min(C2, T.NCols))
            Case Else
                If Doc.Blocks.IndexOf(B1) < 0 OrElse Doc.Blocks.IndexOf(B2) < Doc.Blocks.IndexOf(B1) Then
                    B1 = Doc.Blocks(0) : B2 = Doc.Blocks(Doc.Blocks.Count - 1)
                End If
        End Select
    End Sub

    Private Function BlockList() As List(Of Object)
        Select Case Kind
            Case KText : Return New List(Of Object) From {Doc.BlockOf(C)}
            Case KCells : Return New List(Of Object) From {T}
        End Select
        Dim i1 = Doc.Blocks.IndexOf(B1)
        Return Doc.Blocks.GetRange(i1, Doc.Blocks.IndexOf(B2) - i1 + 1)
    End Function

    Friend Function InTable() As Boolean
        Return Kind = KCells OrElse (Kind = KText AndAlso TypeOf C Is CellImpl)
    End Function

    Friend Function TableOf() As TableImpl
        If Kind = KCells Then Return T
        Dim cell = If(Kind = KText, TryCast(C, CellImpl), Nothing)
        Return If(cell Is Nothing, Nothing, cell.Table)
    End Function

    ' Whether this range lies inside o (both fixed): in its blocks, cells or span.
    Friend Function Within(o As RangeImpl) As Boolean
        Select Case o.Kind
            Case KBlocks
                Dim i1 = Doc.Blocks.IndexOf(o.B1), i2 = Doc.Blocks.IndexOf(o.B2)
                Return BlockList().All(Function(b) Doc.Blocks.IndexOf(b) >= i1 AndAlso Doc.Blocks.IndexOf(b) <= i2)
            Case KCells
                Dim cs = If(Kind = KBlocks, New List(Of CellImpl), CellList())
                Return cs.Count > 0 AndAlso cs.All(Function(x) x.Table Is o.T AndAlso x.RowIndex >= o.R1 AndAlso
                    x.RowIndex <= o.R2 AndAlso x.ColumnIndex >= o.C1 AndAlso x.ColumnIndex <= o.C2)
        End Select
        Return Kind = KText AndAlso C Is o.C AndAlso S >= o.S AndAlso E <= o.E
    End Function

    Friend Function TableList() As List(Of TableImpl)
        If Kind = KText AndAlso Not InTable() Then Return New List(Of TableImpl)
        Return BlockList().OfType(Of TableImpl)().ToList()
    End Function

    ' The cells covered, row by row.
    Friend Function CellList() As List(Of CellImpl)
        Dim l As New List(Of CellImpl)
        Select Case Kind
            Case KText
                If TypeOf C Is CellImpl Then l.Add(CType(C, CellImpl))
            Case KCells
                For r = R1 To R2
                    For cc = C1 To C2 : l.Add(T.Grid(r, cc)) : Next
                Next
            Case Else
                For Each t In TableList() : l.AddRange(DocumentClass.ContainersOf(t).Cast(Of CellImpl)()) : Next
        End Select
        Return l
    End Function

    Friend Function Containers() As List(Of Container)
        If Kind = KText Then Return New List(Of Container) From {C}
        If Kind = KCells Then Return CellList().Cast(Of Container)().ToList()
        Dim l As New List(Of Container)
        For Each b In BlockList() : l.AddRange(DocumentClass.ContainersOf(b)) : Next
        Return l
    End Function

    Friend Function FirstContainer() As Container
        Return Containers()(0)
    End Function

    Friend Function FieldList() As List(Of FieldImpl)
        Dim l As New List(Of FieldImpl)
        If FieldOf IsNot Nothing Then
            l.Add(FieldOf)
        ElseIf Kind = KText Then
            C.AddFields(l, S, E)
        Else
            For Each cc In Containers() : cc.AddFields(l, 0, cc.Items.Count) : Next
        End If
        Return l
    End Function

    Friend Function GetText() As String
        If FieldOf IsNot Nothing Then Return If(FieldCode, FieldOf.CodeText, FieldOf.ResultText)
        Fix()
        If Kind = KText Then Return C.TextOf(S, E)
        If Kind = KCells Then Return String.Concat(CellList().Select(Function(x) x.Text() & EndOfCell))
        Dim sb As New System.Text.StringBuilder()
        For Each b In BlockList()
            Dim p = TryCast(b, ParaImpl)
            If p IsNot Nothing Then
                sb.Append(p.Text()).Append(If(p.Break Is Nothing, vbCr, ChrW(12)))
            Else
                Dim t = CType(b, TableImpl)
                For r = 1 To t.NRows
                    For cc = 1 To t.NCols : sb.Append(t.Grid(r, cc).Text()).Append(EndOfCell) : Next
                    sb.Append(EndOfCell)
                Next
            End If
        Next
        Return sb.ToString()
    End Function

    Private Shared Function Chars(s As String) As List(Of Object)
        Return If(s, "").Select(Function(ch) CObj(ch.ToString())).ToList()
    End Function

    ' Replaces the contents with text; afterwards the range covers the new text. In cells
    ' the end-of-cell marks stay; the text goes into the first cell.
    Friend Sub SetText(v As String)
        If FieldOf IsNot Nothing Then
            If FieldCode Then FieldOf.CodeText = v Else FieldOf.ResultText = v
            Return
        End If
        Fix()
        Dim items = Chars(v)
        Select Case Kind
            Case KText
                Dim ec As Container = Nothing
                Dim e2 = Doc.Replace(C, S, E, items, ec)
                If ec IsNot C Then C = ec : S = 0
                E = e2
            Case KCells
                Dim first = True
                For Each cell In CellList()
                    cell.RemoveAt(0, cell.Items.Count)
                    If first Then cell.InsertAt(0, items) : first = False
                Next
            Case Else
                Dim blocks = BlockList()
                Dim last = TryCast(B2, ParaImpl)
                Dim p As New ParaImpl(Doc)
                p.Break = If(last Is Nothing, Nothing, last.Break)
                Doc.Blocks.Insert(Doc.Blocks.IndexOf(B1), p)
                For Each b In blocks
                    For Each cc In DocumentClass.ContainersOf(b) : cc.RemoveAt(0, cc.Items.Count) : Next
                    Doc.Blocks.Remove(b)
                Next
                If p.Break IsNot Nothing AndAlso Doc.Blocks.IndexOf(p) = Doc.Blocks.Count - 1 Then Doc.Blocks.Add(New ParaImpl(Doc))
                Dim ec As Container = Nothing
                Doc.Replace(p, 0, 0, items, ec)
                B1 = p : B2 = ec
        End Select
    End Sub

    Friend Sub CollapseTo(toStart As Boolean)
        Fix()
        FieldOf = Nothing
        Select Case Kind
            Case KText
                If toStart Then E = S Else S = E
            Case KCells
                Dim cell = If(toStart, T.Grid(R1, C1), T.Grid(R2, C2))
                CopyFrom(AtText(cell, If(toStart, 0, cell.Items.Count), If(toStart, 0, cell.Items.Count)))
            Case Else
                Dim cs = Containers()
                Dim cc = If(toStart, cs(0), cs(cs.Count - 1))
                Dim n = If(toStart, 0, cc.Items.Count)
                CopyFrom(AtText(cc, n, n))
        End Select
    End Sub

    ' Inserts text after the range and extends the range over it. After whole cells it goes
    ' at the end of the last cell's contents.
    Friend Sub InsertAfterText(text As String)
        Fix()
        FieldOf = Nothing
        Dim items = Chars(text)
        Dim ec As Container = Nothing
        Select Case Kind
            Case KText
                Dim e2 = Doc.Replace(C, E, E, items, ec)
                If ec IsNot C Then C = ec : S = 0
                E = e2
            Case KCells
                Dim cell = T.Grid(R2, C2)
                cell.InsertAt(cell.Items.Count, items)
            Case Else
                Dim cs = Containers()
                Dim last = cs(cs.Count - 1)
                Doc.Replace(last, last.Items.Count, last.Items.Count, items, ec)
                B2 = Doc.BlockOf(ec)
        End Select
    End Sub

    ' Replaces the range with the field (whole cells: the first cell's contents); the range
    ' becomes the insertion point after it.
    Friend Sub PutField(f As FieldImpl)
        PutItems(New List(Of Object) From {f})
    End Sub

    Private Sub PutItems(items As List(Of Object))
        Fix()
        If Kind = KBlocks Then CollapseTo(True)
        If Kind = KCells Then
            Dim cell = T.Grid(R1, C1)
            cell.RemoveAt(0, cell.Items.Count)
            CopyFrom(AtText(cell, 0, 0))
        End If
        Dim ec As Container = Nothing
        Dim e2 = Doc.Replace(C, S, E, items, ec)
        C = ec : S = e2 : E = e2
    End Sub

    ' Selection.Delete: a span or whole cells lose their contents; an insertion point
    ' deletes the next character, or at a paragraph's end joins the next paragraph.
    Friend Function DeleteContent(count As Integer) As Integer
        Fix()
        Select Case Kind
            Case KText
                If S < E Then C.RemoveAt(S, E - S) : E = S : Return 1
                Dim n = 0
                For i = 1 To count
                    If S < C.Items.Count Then
                        C.RemoveAt(S, 1)
                    ElseIf Not (TypeOf C Is ParaImpl AndAlso Doc.JoinNext(CType(C, ParaImpl))) Then
                        Exit For
                    End If
                    n += 1
                Next
                Return n
            Case KCells
                For Each cell In CellList() : cell.RemoveAt(0, cell.Items.Count) : Next
                Return 1
        End Select
        SetText("")
        CollapseTo(True)
        Return 1
    End Function

    Friend Function Snapshot() As ClipData
        Fix()
        Select Case Kind
            Case KText
                If S = E Then Throw New COMException("This method or property is not available because no text is selected.")
                Return New ClipData With {.Items = C.CloneItems(S, E)}
            Case KCells
                Dim g(R2 - R1, C2 - C1) As CellImpl
                For r = R1 To R2
                    For cc = C1 To C2
                        Dim src = T.Grid(r, cc)
                        Dim x As New CellImpl(T, r, cc)
                        x.CopyFormat(src)
                        x.Items = src.CloneItems(0, src.Items.Count)
                        g(r - R1, cc - C1) = x
                    Next
                Next
                Return New ClipData With {.Cells = g}
        End Select
        Dim items As New List(Of Object)
        For Each b In BlockList()
            For Each cc In DocumentClass.ContainersOf(b)
                items.AddRange(cc.CloneItems(0, cc.Items.Count))
                Dim cell = TryCast(cc, CellImpl)
                items.Add(If(cell Is Nothing OrElse cell.ColumnIndex = cell.Table.NCols, vbCr, vbTab))
            Next
        Next
        Return New ClipData With {.Items = items}
    End Function

    ' Cells go over the cells from the first selected one (clipped to the table), or
    ' become a new table outside a table; text and fields replace the range.
    Friend Sub PasteClip(clip As ClipData)
        If clip Is Nothing Then Throw New COMException("This method or property is not available because the Clipboard is empty or not valid.")
        Fix()
        If clip.Cells IsNot Nothing Then
            Dim rows = clip.Cells.GetLength(0), cols = clip.Cells.GetLength(1)
            Dim t = TableOf()
            Dim r0 = 1, c0 = 1
            If t Is Nothing Then
                If Kind = KBlocks Then CollapseTo(True)
                t = Doc.InsertTable(Me, rows, cols)
            Else
                Dim first = CType(FirstContainer(), CellImpl)
                r0 = first.RowIndex : c0 = first.ColumnIndex
            End If
            For i = 0 To rows - 1
                For j = 0 To cols - 1
                    If r0 + i <= t.NRows AndAlso c0 + j <= t.NCols Then
                        Dim src = clip.Cells(i, j), dest = t.Grid(r0 + i, c0 + j)
                        dest.RemoveAt(0, dest.Items.Count)
                        dest.InsertAt(0, src.CloneItems(0, src.Items.Count))
                        dest.CopyFormat(src)
                    End If
                Next
            Next
            CopyFrom(AtCells(t, r0, c0, r0 + rows - 1, c0 + cols - 1))
            Fix()
            Return
        End If
        PutItems(New ParaImpl(Doc) With {.Items = clip.Items}.CloneItems(0, clip.Items.Count))
    End Sub

    ' ---- Word.Range ----

    Public ReadOnly Property Cells As Cells Implements Range.Cells, Selection.Cells
        Get
            Fix()
            Return New CellsImpl(CellList())
        End Get
    End Property

    Public ReadOnly Property Columns As Columns Implements Range.Columns
        Get
            Fix()
            If Kind = KCells Then Return New ColumnsImpl(T, C1, C2)
            Dim cell = If(Kind = KText, TryCast(C, CellImpl), Nothing)
            If cell Is Nothing Then Throw NoMember()
            Return New ColumnsImpl(cell.Table, cell.ColumnIndex, cell.ColumnIndex)
        End Get
    End Property

    Public ReadOnly Property Fields As Fields Implements Range.Fields, Selection.Fields
        Get
            Fix()
            Return New FieldsImpl(FieldList())
        End Get
    End Property

    Public Property Font As Font Implements Range.Font, Selection.Font
        Get
            Fix()
            Return New FontImpl(Containers())
        End Get
        Set(value As Font)
            Fix()
            Dim f As New FontImpl(Containers())
            f.Name = value.Name
            f.Size = value.Size
        End Set
    End Property

    ' wdWithInTable: a boxed Boolean, True when the range lies in one table.
    Public ReadOnly Property Information(Type As WdInformation) As Object Implements Range.Information, Selection.Information
        Get
            Fix()
            Return InTable()
        End Get
    End Property

    Public Sub InsertAfter(Text As String) Implements Range.InsertAfter, Selection.InsertAfter
        InsertAfterText(Text)
    End Sub

    Public Sub SelectRange() Implements Range.Select
        Doc.Sel.SetTo(Resolved())
    End Sub

    Public Function InRange(Range As Range) As Boolean Implements Range.InRange
        Fix()
        Return Within(CType(Range, RangeImpl).Resolved())
    End Function

    Public ReadOnly Property Shading As Shading Implements Range.Shading
        Get
            Fix()
            Return New ShadingImpl(Containers())
        End Get
    End Property

    ' As Word, a selection that is an insertion point reads as the character after it.
    Public Property Text As String Implements Range.Text, Selection.Text
        Get
            If Not TypeOf Me Is SelectionClass OrElse FieldOf IsNot Nothing Then Return GetText()
            Fix()
            If Kind <> KText OrElse S < E Then Return GetText()
            If S < C.Items.Count Then Return C.TextOf(S, S + 1)
            Return If(TypeOf C Is CellImpl, EndOfCell, vbCr)
        End Get
        Set(value As String)
            SetText(value)
        End Set
    End Property
    ' ---- Word.Selection ----

    Friend Sub SetTo(r As RangeImpl)
        CopyFrom(r)
        FieldOf = Nothing
        Fix()
    End Sub

    Public ReadOnly Property Application As Application Implements Selection.Application
        Get
            Return Doc.App
        End Get
    End Property

    Public ReadOnly Property Bookmarks As Bookmarks Implements Selection.Bookmarks
        Get
            Fix()
            Return New BookmarksImpl(Doc, Clone())
        End Get
    End Property

    Public ReadOnly Property Characters As Characters Implements Selection.Characters
        Get
            Return New CountList(GetText().ToCharArray(), 1)
        End Get
    End Property

    Public Sub Collapse(Optional ByRef Direction As Object = Nothing) Implements Selection.Collapse
        CollapseTo(Not Given(Direction) OrElse CInt(Direction) = WdCollapseDirection.wdCollapseStart)
    End Sub

    Public Sub Copy() Implements Selection.Copy
        Doc.App.Clip = Snapshot()
    End Sub

    Public Function Delete(Optional ByRef Unit As Object = Nothing, Optional ByRef Count As Object = Nothing) As Integer Implements Selection.Delete
        Return DeleteContent(If(Given(Count), CInt(Count), 1))
    End Function

    Public ReadOnly Property Document As Document Implements Selection.Document
        Get
            Return Doc
        End Get
    End Property

    ' A section break before the selection's start (outside tables): the paragraph is
    ' split, its first part now ends the new section; the insertion point follows the break.
    Public Sub InsertBreak(Optional ByRef Type As Object = Nothing) Implements Selection.InsertBreak
        Fix()
        If Kind = KBlocks Then CollapseTo(True)
        Dim p = If(Kind = KText, TryCast(C, ParaImpl), Nothing)
        If p Is Nothing Then Throw New COMException("This command is not available.")
        p.RemoveAt(S, E - S)
        Dim np = Doc.SplitPara(p, S, False)
        p.Break = Doc.SetupOf(np).Copy()
        SetTo(AtText(np, 0, 0))
    End Sub

    ' Replaces the selection (whole cells: the first cell's contents) with the field
    ' " Formula \# "NumberFormat" " and evaluates it; the insertion point follows it.
    Public Sub InsertFormula(Optional ByRef Formula As Object = Nothing, Optional ByRef NumberFormat As Object = Nothing) Implements Selection.InsertFormula
        Dim code = " " & If(Given(Formula), CStr(Formula).Trim(), "=SUM(ABOVE)")
        If Given(NumberFormat) AndAlso CStr(NumberFormat) <> "" Then code &= " \# """ & CStr(NumberFormat) & """"
        Dim f As New FieldImpl(code & " ")
        PutField(f)
        f.Evaluate()
    End Sub

    ' Moves the end; past a cell's contents the whole cell is selected, and a whole cell
    ' less one character is its contents.
    Public Function MoveEnd(Optional ByRef Unit As Object = Nothing, Optional ByRef Count As Object = Nothing) As Integer Implements Selection.MoveEnd
        Dim n = If(Given(Count), CInt(Count), 1)
        Fix()
        If Kind = KText Then
            Dim cell = TryCast(C, CellImpl)
            If E + n > C.Items.Count AndAlso cell IsNot Nothing Then
                SetTo(AtCells(cell.Table, cell.RowIndex, cell.ColumnIndex, cell.RowIndex, cell.ColumnIndex))
            Else
                E = Math.Max(S, Math.Min(E + n, C.Items.Count))
            End If
        ElseIf Kind = KCells AndAlso R1 = R2 AndAlso C1 = C2 AndAlso n < 0 Then
            Dim cell = T.Grid(R1, C1)
            SetTo(AtText(cell, 0, Math.Max(0, cell.Items.Count + 1 + n)))
        End If
        Return n
    End Function

    ' Collapses a non-empty selection to its end (that is the first move), then moves
    ' the insertion point right within its paragraph or cell.
    Public Function MoveRight(Optional ByRef Unit As Object = Nothing, Optional ByRef Count As Object = Nothing, Optional ByRef Extend As Object = Nothing) As Integer Implements Selection.MoveRight
        Dim n = If(Given(Count), CInt(Count), 1)
        Dim ext = Given(Extend) AndAlso CInt(Extend) <> 0
        Fix()
        Dim moved = 0
        If Not ext AndAlso Not (Kind = KText AndAlso S = E) Then CollapseTo(False) : n -= 1 : moved = 1
        If Kind <> KText Then Return moved
        Dim m = Math.Max(0, Math.Min(n, C.Items.Count - E))
        E += m
        If Not ext Then S = E
        Return moved + m
    End Function

    ' Moves the insertion point up Count lines: a paragraph counts as one line; in a
    ' table, to the cell above, and from the first row to the block before the table.
    Public Function MoveUp(Optional ByRef Unit As Object = Nothing, Optional ByRef Count As Object = Nothing, Optional ByRef Extend As Object = Nothing) As Integer Implements Selection.MoveUp
        Dim n = If(Given(Count), CInt(Count), 1)
        CollapseTo(True)
        Dim moved = 0
        For i = 1 To n
            Dim cell = TryCast(C, CellImpl)
            Dim target As Container = Nothing
            If cell IsNot Nothing AndAlso cell.RowIndex > 1 Then
                target = cell.Table.Grid(cell.RowIndex - 1, cell.ColumnIndex)
            Else
                Dim bi = Doc.Blocks.IndexOf(Doc.BlockOf(C))
                If bi > 0 Then
                    Dim t = TryCast(Doc.Blocks(bi - 1), TableImpl)
                    target = If(t Is Nothing, CType(Doc.Blocks(bi - 1), Container), t.Grid(t.NRows, 1))
                End If
            End If
            If target Is Nothing Then Exit For
            C = target : S = Math.Min(S, target.Items.Count) : E = S
            moved += 1
        Next
        Return moved
    End Function

    Public Property PageSetup As PageSetup Implements Selection.PageSetup
        Get
            Fix()
            Return Doc.SetupOf(Doc.BlockOf(FirstContainer()))
        End Get
        Set(value As PageSetup)
            CType(PageSetup, PageSetupImpl).CopyFrom(CType(value, PageSetupImpl))
        End Set
    End Property

    ' A fresh ParagraphFormat shared by all the paragraphs and cells selected, so what is
    ' set through it applies to each of them.
    Public Property ParagraphFormat As ParagraphFormat Implements Selection.ParagraphFormat
        Get
            Fix()
            Dim cs = Containers()
            Dim pf = cs(0).PF.Copy()
            For Each cc In cs : cc.PF = pf : Next
            Return pf
        End Get
        Set(value As ParagraphFormat)
            Fix()
            For Each cc In Containers() : cc.PF = CType(value, ParagraphFormatImpl).Copy() : Next
        End Set
    End Property

    Public Sub Paste() Implements Selection.Paste
        PasteClip(Doc.App.Clip)
    End Sub

    Public ReadOnly Property SelectionRange As Range Implements Selection.Range
        Get
            Fix()
            Return Clone()
        End Get
    End Property

    Public ReadOnly Property Sections As Sections Implements Selection.Sections
        Get
            Fix()
            Dim l As New List(Of SectionImpl)
            Dim seen As New List(Of PageSetupImpl)
            For Each cc In Containers()
                Dim ps = Doc.SetupOf(Doc.BlockOf(cc))
                If Not seen.Contains(ps) Then seen.Add(ps) : l.Add(New SectionImpl(ps))
            Next
            Return New SectionsImpl(l)
        End Get
    End Property

    Public Sub SelectColumn() Implements Selection.SelectColumn
        SelectLines(False)
    End Sub

    Public Sub SelectRow() Implements Selection.SelectRow
        SelectLines(True)
    End Sub

    Private Sub SelectLines(rows As Boolean)
        Fix()
        Dim t = TableOf()
        If t Is Nothing Then Throw New COMException("This command is not available.")
        Dim cs = CellList()
        Dim a = cs(0), b = cs(cs.Count - 1)
        SetTo(If(rows, AtCells(t, a.RowIndex, 1, b.RowIndex, t.NCols), AtCells(t, 1, a.ColumnIndex, t.NRows, b.ColumnIndex)))
    End Sub

    ' In the table's first row: an empty paragraph above the table; further down, the
    ' table is split there with an empty paragraph between. The insertion point goes to it.
    Public Sub SplitTable() Implements Selection.SplitTable
        Fix()
        Dim t = TableOf()
        If t Is Nothing Then Throw New COMException("This command is not available.")
        Dim k = CellList()(0).RowIndex
        Dim p As New ParaImpl(Doc)
        Doc.Blocks.Insert(Doc.Blocks.IndexOf(t) + If(k = 1, 0, 1), p)
        If k > 1 Then Doc.Blocks.Insert(Doc.Blocks.IndexOf(p) + 1, t.SplitAt(k))
        SetTo(AtText(p, 0, 0))
    End Sub

    Public Function StartOf(Optional ByRef Unit As Object = Nothing, Optional ByRef Extend As Object = Nothing) As Integer Implements Selection.StartOf
        CollapseTo(True)
        Return 0
    End Function

    Public ReadOnly Property Tables As Tables Implements Range.Tables, Selection.Tables
        Get
            Fix()
            Return New TablesImpl(Doc, TableList())
        End Get
    End Property

    Public Sub WholeStory() Implements Selection.WholeStory
        SetTo(AtBlocks(Doc, Doc.Blocks(0), Doc.Blocks(Doc.Blocks.Count - 1)))
    End Sub
End Class

' The document's selection (Application.Selection), with what the host and tests use to
' select as a user does.
Public Class SelectionClass
    Inherits RangeImpl

    Friend Sub New(d As DocumentClass)
        Doc = d
    End Sub

    ' An insertion point at the end of the cell's contents, as a click in the cell.
    Public Sub SelectCell(table As Table, row As Integer, column As Integer)
        Dim cell = CType(table.Cell(row, column), CellImpl)
        SetTo(AtText(cell, cell.Items.Count, cell.Items.Count))
    End Sub

    ' The block of whole cells between the two corners, as a shift-click.
    Public Sub SelectCells(table As Table, row1 As Integer, col1 As Integer, row2 As Integer, col2 As Integer)
        table.Cell(row1, col1) : table.Cell(row2, col2)
        SetTo(AtCells(CType(table, TableImpl), row1, col1, row2, col2))
    End Sub

    ' An insertion point at the start of paragraph index: 1-based, counting only the
    ' paragraphs outside tables (the lines of the text form that hold no tab).
    Public Sub SelectParagraph(index As Integer)
        Dim paras = Doc.Blocks.OfType(Of ParaImpl)().ToList()
        If index < 1 OrElse index > paras.Count Then Throw New ArgumentOutOfRangeException(NameOf(index))
        SetTo(AtText(paras(index - 1), 0, 0))
    End Sub
End Class

End Namespace
