' Stands in for Word itself (the Application, Document, Table, Cell and Field objects behind the
' interfaces of WordApi.vb): a document of paragraphs and tables held in memory, read from and
' written to the plain text form WordHost uses (see DocumentClass.Load).
Imports System.Runtime.InteropServices
Imports System.Text

Namespace Microsoft.Office.Interop.Word

Friend Module WordUtil
    Public Const EndOfCell As String = ChrW(13) & ChrW(7)
    ' The 17 colours of WdColorIndex 0 (wdAuto) to 16, as WdColor values.
    Public ReadOnly IndexColors As Integer() = {-16777216, 0, 16711680, 16776960, 65280, 16711935, 255, 65535,
        16777215, 8388608, 8421376, 32768, 8388736, 128, 32896, 8421504, 12632256}

    ' An omitted optional argument arrives as Nothing or as Missing.Value.
    Function Given(o As Object) As Boolean
        Return o IsNot Nothing AndAlso Not TypeOf o Is System.Reflection.Missing
    End Function

    Function NoMember() As Exception
        Return New COMException("The requested member of the collection does not exist.")
    End Function
End Module

' Word.Application. New() starts with one empty document.
Public Class ApplicationClass
    Implements Application

    Private ReadOnly _doc As DocumentClass
    Friend Clip As ClipData

    Public Event DocumentBeforeClose As ApplicationEvents4_DocumentBeforeCloseEventHandler Implements Application.DocumentBeforeClose
    Public Event DocumentBeforePrint As ApplicationEvents4_DocumentBeforePrintEventHandler Implements Application.DocumentBeforePrint
    Public Event DocumentBeforeSave As ApplicationEvents4_DocumentBeforeSaveEventHandler Implements Application.DocumentBeforeSave
    Public Event WindowBeforeDoubleClick As ApplicationEvents4_WindowBeforeDoubleClickEventHandler Implements Application.WindowBeforeDoubleClick

    ''' <summary>
    ''' This builds the one document the application ever holds, and OpenDocument refills that same
    ''' object. Word instead makes a new Document for each file it opens and can hold many at once.
    ''' </summary>
    Public Sub New()
        _doc = New DocumentClass(Me)
        ActiveDocument = _doc : Selection = _doc.Sel : Application = Me
    End Sub

    ' Reads the document text (see DocumentClass.Load), evaluates its fields and makes it
    ' the active document, with an insertion point at its start. The same document object is
    ' reused, so references taken earlier stay valid.
    Public Function OpenDocument(text As String) As Document
        _doc.Load(text)
        Return _doc
    End Function

    ' Raises the event for the active document; returns Cancel.
    Public Function RaiseDocumentBeforeSave() As Boolean
        Dim saveAsUI As Boolean = False, cancel As Boolean = False
        ' This only raises the event: nothing is saved afterwards, whatever Cancel holds, while in
        ' Word a save follows unless a handler cancels it. SaveAsUI always starts False, and any
        ' change a handler makes to it is dropped.
        RaiseEvent DocumentBeforeSave(_doc, saveAsUI, cancel)
        Return cancel
    End Function

    ''' <summary>
    ''' As with the save event, nothing is printed afterwards, whatever Cancel holds, while Word
    ''' prints unless a handler cancels.
    ''' </summary>
    Public Function RaiseDocumentBeforePrint() As Boolean
        Dim cancel As Boolean = False
        RaiseEvent DocumentBeforePrint(_doc, cancel)
        Return cancel
    End Function

    ''' <summary>
    ''' As with the save event, the document stays open and loaded whatever Cancel holds, while Word
    ''' closes it unless a handler cancels.
    ''' </summary>
    Public Function RaiseDocumentBeforeClose() As Boolean
        Dim cancel As Boolean = False
        RaiseEvent DocumentBeforeClose(_doc, cancel)
        Return cancel
    End Function

    ' Raised for a double-click in the document, with the selection it made.
    Public Function RaiseWindowBeforeDoubleClick() As Boolean
        Dim cancel As Boolean = False
        RaiseEvent WindowBeforeDoubleClick(Selection, cancel)
        Return cancel
    End Function

    ''' <summary>
    ''' Empty here, whereas Word's Activate brings the Word window to the front.
    ''' </summary>
    Public Sub Activate() Implements Application.Activate
    End Sub

    Public ReadOnly Property ActiveDocument As Document Implements Application.ActiveDocument
    Public ReadOnly Property ActiveWindow As Window = New WindowImpl() Implements Application.ActiveWindow
    Public ReadOnly Property Application As Application Implements Application.Application
    Public ReadOnly Property Selection As Selection Implements Application.Selection

    Public Function InchesToPoints(Inches As Single) As Single Implements Application.InchesToPoints
        Return Inches * 72
    End Function

    ''' <summary>
    ''' The value is only stored, since nothing is drawn here, so turning it off has no effect. In
    ''' Word it stops the screen from redrawing until it is turned back on.
    ''' </summary>
    Public Property ScreenUpdating As Boolean = True Implements Application.ScreenUpdating

End Class

Friend Class WindowImpl
    Implements Window, View
    Public ReadOnly Property View As View Implements Window.View
        Get
            Return Me
        End Get
    End Property
    ''' <summary>
    ''' The value is only stored. In Word it shows or hides the on-screen gridlines of tables that
    ''' have no borders.
    ''' </summary>
    Public Property TableGridlines As Boolean Implements View.TableGridlines
End Class

' What Selection.Copy took: a block of cells or a run of text and fields.
Friend Class ClipData
    Public Cells As CellImpl(,)
    Public Items As List(Of Object)
End Class

' Word.Document: a list of blocks, each a paragraph (ParaImpl) or a table (TableImpl).
Public Class DocumentClass
    Implements Document

    Friend App As ApplicationClass
    Friend Blocks As New List(Of Object)
    Friend Marks As New Dictionary(Of String, RangeImpl)(StringComparer.OrdinalIgnoreCase)
    Friend LastSetup As New PageSetupImpl()
    Friend Sel As SelectionClass
    Friend Sorting As WdBookmarkSortBy
    Friend ShowHiddenMarks As Boolean

    Friend Sub New(app As ApplicationClass)
        Me.App = app
        Sel = New SelectionClass(Me)
        Load("")
    End Sub

    ' The text form: a paragraph a line; consecutive lines holding a tab form one table, a row a
    ' line, cells split at tabs (short rows are padded). In a line or cell, {code} is a field,
    ' e.g. {=SUM(ABOVE) \# "#,##0"}, with text around it kept. A line ending in Chr(12) is a
    ' paragraph ended by a section break (page setup is not kept in the text). A document always
    ' ends with a paragraph, as Word's does; an empty one after a final table is not written.
    Friend Sub Load(text As String)
        Blocks.Clear()
        Marks.Clear()
        LastSetup = New PageSetupImpl()
        Dim lines = If(text, "").Replace(vbCrLf, vbLf).Replace(vbCr, vbLf).Split(ChrW(10))
        Dim n = lines.Length
        If n > 1 AndAlso lines(n - 1) = "" Then n -= 1
        Dim rows As List(Of String()) = Nothing
        For i = 0 To n - 1
            Dim ln = lines(i)
            If ln.Contains(vbTab) Then
                If rows Is Nothing Then rows = New List(Of String())
                rows.Add(ln.Split(ChrW(9)))
            Else
                If rows IsNot Nothing Then Blocks.Add(MakeTable(rows)) : rows = Nothing
                Dim p As New ParaImpl(Me)
                If ln.EndsWith(ChrW(12)) Then ln = ln.Substring(0, ln.Length - 1) : p.Break = New PageSetupImpl()
                p.InsertAt(0, ParseItems(ln))
                Blocks.Add(p)
            End If
        Next
        If rows IsNot Nothing Then Blocks.Add(MakeTable(rows))
        Dim last = TryCast(Blocks(Blocks.Count - 1), ParaImpl)
        If last Is Nothing OrElse last.Break IsNot Nothing Then Blocks.Add(New ParaImpl(Me))
        Sel.SetTo(StartRange())
        For Each f In AllFields() : f.Evaluate() : Next
    End Sub

    Private Function MakeTable(rows As List(Of String())) As TableImpl
        Dim cols = 1
        For Each r In rows : cols = Math.Max(cols, r.Length) : Next
        Dim t As New TableImpl(Me, rows.Count, cols)
        For r = 1 To rows.Count
            For c = 1 To rows(r - 1).Length : t.Grid(r, c).InsertAt(0, ParseItems(rows(r - 1)(c - 1))) : Next
        Next
        Return t
    End Function

    Private Shared Function ParseItems(s As String) As List(Of Object)
        Dim items As New List(Of Object)
        Dim i = 0
        While i < s.Length
            Dim j = If(s(i) = "{"c, s.IndexOf("}"c, i), -1)
            If j > i Then
                items.Add(New FieldImpl(" " & s.Substring(i + 1, j - i - 1).Trim() & " "))
                i = j + 1
            Else
                items.Add(s(i).ToString())
                i += 1
            End If
        End While
        Return items
    End Function

    ' Writes the text form back; a field as {code}, or with results:=True as its result.
    Public Function ToText(Optional results As Boolean = False) As String
        Dim sb As New StringBuilder()
        For i = 0 To Blocks.Count - 1
            Dim p = TryCast(Blocks(i), ParaImpl)
            If p IsNot Nothing Then
                Dim prev = If(i > 0, TryCast(Blocks(i - 1), ParaImpl), Nothing)
                If i = Blocks.Count - 1 AndAlso i > 0 AndAlso p.Items.Count = 0 AndAlso p.Break Is Nothing AndAlso
                    (prev Is Nothing OrElse prev.Break IsNot Nothing) Then Exit For
                sb.Append(ItemsText(p.Items, results)).Append(If(p.Break Is Nothing, "", ChrW(12))).Append(vbCrLf)
            Else
                Dim t = CType(Blocks(i), TableImpl)
                For r = 1 To t.NRows
                    For c = 1 To t.NCols
                        If c > 1 Then sb.Append(vbTab)
                        sb.Append(ItemsText(t.Grid(r, c).Items, results).Replace(vbCr, " "))
                    Next
                    sb.Append(vbCrLf)
                Next
            End If
        Next
        Return sb.ToString()
    End Function

    Private Shared Function ItemsText(items As List(Of Object), results As Boolean) As String
        Dim sb As New StringBuilder()
        For Each o In items
            Dim f = TryCast(o, FieldImpl)
            sb.Append(If(f Is Nothing, CStr(o), If(results, f.ResultText, "{" & f.CodeText.Trim() & "}")))
        Next
        Return sb.ToString()
    End Function

    ' For the host's view: each block as a String (a paragraph's text, fields shown by
    ' their results) or a Table.
    Public ReadOnly Property Content As IList(Of Object)
        Get
            Dim l As New List(Of Object)
            For Each b In Blocks
                Dim p = TryCast(b, ParaImpl)
                l.Add(If(p Is Nothing, b, CObj(p.Text())))
            Next
            Return l
        End Get
    End Property

    Public ReadOnly Property Bookmarks As Bookmarks Implements Document.Bookmarks
        Get
            Return New BookmarksImpl(Me, Nothing)
        End Get
    End Property

    Public ReadOnly Property Fields As Fields Implements Document.Fields
        Get
            Return New FieldsImpl(AllFields())
        End Get
    End Property

    Public ReadOnly Property Tables As Tables Implements Document.Tables
        Get
            Return New TablesImpl(Me, Blocks.OfType(Of TableImpl)().ToList())
        End Get
    End Property

    Friend Function StartRange() As RangeImpl
        Dim t = TryCast(Blocks(0), TableImpl)
        Return RangeImpl.AtText(If(t Is Nothing, CType(Blocks(0), Container), t.Grid(1, 1)), 0, 0)
    End Function

    Friend Function BlockOf(c As Container) As Object
        Dim cell = TryCast(c, CellImpl)
        Return If(cell Is Nothing, CObj(c), cell.Table)
    End Function

    Friend Function AllFields() As List(Of FieldImpl)
        Dim l As New List(Of FieldImpl)
        For Each b In Blocks
            For Each c In ContainersOf(b) : c.AddFields(l, 0, c.Items.Count) : Next
        Next
        Return l
    End Function

    Friend Shared Function ContainersOf(block As Object) As List(Of Container)
        Dim l As New List(Of Container)
        Dim t = TryCast(block, TableImpl)
        If t Is Nothing Then
            l.Add(CType(block, Container))
        Else
            For r = 1 To t.NRows
                For c = 1 To t.NCols : l.Add(t.Grid(r, c)) : Next
            Next
        End If
        Return l
    End Function

    ' The page setup of the section holding a block: kept by the section break that ends
    ' it, or by the document for the last section.
    Friend Function SetupOf(block As Object) As PageSetupImpl
        For i = Math.Max(0, Blocks.IndexOf(block)) To Blocks.Count - 1
            Dim p = TryCast(Blocks(i), ParaImpl)
            If p IsNot Nothing AndAlso p.Break IsNot Nothing Then Return p.Break
        Next
        Return LastSetup
    End Function

    ' Keeps the selection and text bookmarks in place after delta items were inserted
    ' (delta > 0) or removed (delta < 0) at pos of c.
    Friend Sub Shift(c As Container, pos As Integer, delta As Integer)
        For Each r In TextRanges()
            If r.Kind = RangeImpl.KText AndAlso r.C Is c Then
                r.S = Adjust(r.S, pos, delta)
                If r.E >= 0 Then r.E = Adjust(r.E, pos, delta)
            End If
        Next
    End Sub

    Private Shared Function Adjust(x As Integer, pos As Integer, delta As Integer) As Integer
        If delta > 0 Then Return If(x > pos, x + delta, x)
        If x <= pos Then Return x
        Return If(x <= pos - delta, pos, x + delta)
    End Function

    Private Function TextRanges() As List(Of RangeImpl)
        Dim l As New List(Of RangeImpl)(Marks.Values)
        l.Add(Sel)
        Return l
    End Function

    ' Splits paragraph p at k (dropping the item at k when drop): the rest goes to a new
    ' paragraph after p, which takes p's ending (mark or section break).
    Friend Function SplitPara(p As ParaImpl, k As Integer, drop As Boolean) As ParaImpl
        Dim np As New ParaImpl(Me)
        np.CopyFormat(p)
        Dim from = If(drop, k + 1, k)
        Dim moved = p.Items.GetRange(from, p.Items.Count - from)
        p.Items.RemoveRange(k, p.Items.Count - k)
        np.InsertAt(0, moved)
        np.Break = p.Break
        p.Break = Nothing
        Blocks.Insert(Blocks.IndexOf(p) + 1, np)
        For Each r In TextRanges()
            If r.Kind = RangeImpl.KText AndAlso r.C Is p Then
                If r.S >= from Then
                    r.C = np : r.S -= from : r.E = If(r.E < 0, -1, r.E - from)
                ElseIf r.E > k OrElse r.E < 0 Then
                    r.E = k
                End If
            End If
        Next
        Return np
    End Function

    ' Joins the paragraph after p onto p (deleting p's paragraph mark or section
    ' break); returns False when no paragraph follows.
    Friend Function JoinNext(p As ParaImpl) As Boolean
        Dim i = Blocks.IndexOf(p)
        Dim nx = If(i + 1 < Blocks.Count, TryCast(Blocks(i + 1), ParaImpl), Nothing)
        If nx Is Nothing Then Return False
        Dim n = p.Items.Count
        For Each r In TextRanges()
            If r.Kind = RangeImpl.KText AndAlso r.C Is nx Then r.C = p : r.S += n : r.E = If(r.E < 0, -1, r.E + n)
        Next
        p.InsertAt(n, nx.Items)
        p.Break = nx.Break
        Blocks.Remove(nx)
        Return True
    End Function

    ' Replaces items s..e of c with items. In a body paragraph a Chr(13) among them starts
    ' a new paragraph. Returns the container and offset where the new items end.
    Friend Function Replace(c As Container, s As Integer, e As Integer, items As List(Of Object), ByRef endC As Container) As Integer
        c.RemoveAt(s, e - s)
        c.InsertAt(s, items)
        endC = c
        Dim endPos = s + items.Count
        Dim cur = TryCast(c, ParaImpl)
        While cur IsNot Nothing
            Dim k = cur.Items.IndexOf(vbCr)
            If k < 0 Then Exit While
            Dim np = SplitPara(cur, k, True)
            If endC Is cur AndAlso endPos > k Then endC = np : endPos -= k + 1
            cur = np
        End While
        Return endPos
    End Function

    ' Puts a new table where r is (replacing its text): before the paragraph when r is at
    ' its start, else splitting it.
    Friend Function InsertTable(r As RangeImpl, rows As Integer, cols As Integer) As TableImpl
        r = r.Resolved()
        If r.Kind = RangeImpl.KBlocks Then r = RangeImpl.AtText(r.FirstContainer(), 0, 0)
        Dim p = TryCast(r.C, ParaImpl)
        If r.Kind <> RangeImpl.KText OrElse p Is Nothing Then Throw New COMException("This command is not available.")
        p.RemoveAt(r.S, r.E - r.S)
        If r.S > 0 Then p = SplitPara(p, r.S, False)
        Dim t As New TableImpl(Me, rows, cols) With {.Lined = True}
        Blocks.Insert(Blocks.IndexOf(p), t)
        Return t
    End Function
End Class

' A run of text and fields: a paragraph or a cell's contents, with its formatting.
Friend MustInherit Class Container
    Public Doc As DocumentClass
    Public Items As New List(Of Object)   ' one-character Strings and FieldImpl
    Public FontName As String = "Calibri"
    Public FontSize As Single = 11
    Public Shade As Integer = WdColor.wdColorAutomatic
    Public Fore As Integer = WdColor.wdColorAutomatic
    Public Texture As Integer
    Public PF As New ParagraphFormatImpl()

    Public MustOverride ReadOnly Property Alive As Boolean

    Public Function TextOf(s As Integer, e As Integer) As String
        Dim sb As New StringBuilder()
        For i = s To e - 1
            Dim f = TryCast(Items(i), FieldImpl)
            sb.Append(If(f Is Nothing, CStr(Items(i)), f.ResultText))
        Next
        Return sb.ToString()
    End Function

    Public Function Text() As String
        Return TextOf(0, Items.Count)
    End Function

    Public Sub AddFields(l As List(Of FieldImpl), s As Integer, e As Integer)
        For i = s To e - 1
            If TypeOf Items(i) Is FieldImpl Then l.Add(CType(Items(i), FieldImpl))
        Next
    End Sub

    Public Sub RemoveAt(s As Integer, n As Integer)
        If n <= 0 Then Return
        For i = s To s + n - 1
            If TypeOf Items(i) Is FieldImpl Then CType(Items(i), FieldImpl).Owner = Nothing
        Next
        Items.RemoveRange(s, n)
        Doc.Shift(Me, s, -n)
    End Sub

    Public Sub InsertAt(s As Integer, l As List(Of Object))
        If l.Count = 0 Then Return
        For Each o In l
            If TypeOf o Is FieldImpl Then CType(o, FieldImpl).Owner = Me
        Next
        Items.InsertRange(s, l)
        Doc.Shift(Me, s, l.Count)
    End Sub

    Public Function CloneItems(s As Integer, e As Integer) As List(Of Object)
        Dim l As New List(Of Object)
        For i = s To e - 1
            Dim f = TryCast(Items(i), FieldImpl)
            l.Add(If(f Is Nothing, Items(i), New FieldImpl(f.CodeText) With {.ResultText = f.ResultText}))
        Next
        Return l
    End Function

    Public Overridable Sub CopyFormat(src As Container)
        FontName = src.FontName : FontSize = src.FontSize
        Shade = src.Shade : Fore = src.Fore : Texture = src.Texture
        PF = src.PF
    End Sub
End Class

Friend Class ParaImpl
    Inherits Container
    ' Nothing: the paragraph ends with a paragraph mark. Otherwise it ends with a section
    ' break, which keeps the page setup of the section it ends.
    Public Break As PageSetupImpl

    Sub New(d As DocumentClass)
        Doc = d
    End Sub

    Public Overrides ReadOnly Property Alive As Boolean
        Get
            Return Doc.Blocks.Contains(Me)
        End Get
    End Property
End Class

Friend Class CellImpl
    Inherits Container
    Implements Cell

    Public Table As TableImpl
    Public ReadOnly Property RowIndex As Integer Implements Cell.RowIndex
    Public ReadOnly Property ColumnIndex As Integer Implements Cell.ColumnIndex
    Public BorderMap As New Dictionary(Of Integer, Integer())   ' WdBorderType → {LineStyle, LineWidth}

    Sub New(t As TableImpl, r As Integer, c As Integer)
        Doc = t.Doc : Table = t : RowIndex = r : ColumnIndex = c
    End Sub

    Public Overrides ReadOnly Property Alive As Boolean
        Get
            Return Doc.Blocks.Contains(Table)
        End Get
    End Property

    Friend Sub MoveTo(t As TableImpl, row As Integer)
        Table = t : _RowIndex = row
    End Sub

    Public Function BorderOf(type As Integer) As Integer()
        If Not BorderMap.ContainsKey(type) Then BorderMap(type) = {If(Table.Lined, WdLineStyle.wdLineStyleSingle, WdLineStyle.wdLineStyleNone), WdLineWidth.wdLineWidth050pt}
        Return BorderMap(type)
    End Function

    Public Overrides Sub CopyFormat(src As Container)
        MyBase.CopyFormat(src)
        Dim sc = TryCast(src, CellImpl)
        If sc IsNot Nothing Then CopyBorders(sc)
    End Sub

    Public Sub CopyBorders(src As CellImpl)
        BorderMap = New Dictionary(Of Integer, Integer())
        For Each kv In src.BorderMap : BorderMap(kv.Key) = CType(kv.Value.Clone(), Integer()) : Next
    End Sub

    Public Property CellBorders As Borders Implements Cell.Borders
        Get
            Return New BordersImpl(Me)
        End Get
        Set(value As Borders)
            CopyBorders(CType(value, BordersImpl).Cell)
        End Set
    End Property

    Public ReadOnly Property CellRange As Range Implements Cell.Range
        Get
            Return RangeImpl.AtCells(Table, RowIndex, ColumnIndex, RowIndex, ColumnIndex)
        End Get
    End Property

    Public Sub SelectCell() Implements Cell.Select
        Doc.Sel.SetTo(RangeImpl.AtCells(Table, RowIndex, ColumnIndex, RowIndex, ColumnIndex))
    End Sub

    Public ReadOnly Property CellShading As Shading Implements Cell.Shading
        Get
            Return New ShadingImpl(New List(Of Container) From {Me})
        End Get
    End Property
End Class

Friend Class TableImpl
    Implements Table

    Public Doc As DocumentClass
    Public Grid As CellImpl(,)
    Public NRows As Integer
    Public NCols As Integer
    Public ColWidths As Single()
    Public ColWidthTypes As WdPreferredWidthType()
    ' Whether cells start with single borders: tables made by Tables.Add (as Word's), not
    ' tables read from the text form, which carries no borders.
    Public Lined As Boolean

    Sub New(d As DocumentClass, rows As Integer, cols As Integer)
        Doc = d : NRows = rows : NCols = cols
        ReDim Grid(rows, cols), ColWidths(cols), ColWidthTypes(cols)
        For r = 1 To rows
            For c = 1 To cols : Grid(r, c) = New CellImpl(Me, r, c) : Next
        Next
    End Sub

    ' Moves rows k and below to a new table (returned, not yet in the document).
    Friend Function SplitAt(k As Integer) As TableImpl
        Dim nt As New TableImpl(Doc, NRows - k + 1, NCols) With {.Lined = Lined,
            .ColWidths = CType(ColWidths.Clone(), Single()), .ColWidthTypes = CType(ColWidthTypes.Clone(), WdPreferredWidthType())}
        Dim g(k - 1, NCols) As CellImpl
        For r = 1 To NRows
            For c = 1 To NCols
                If r < k Then g(r, c) = Grid(r, c) Else nt.Grid(r - k + 1, c) = Grid(r, c) : Grid(r, c).MoveTo(nt, r - k + 1)
            Next
        Next
        Grid = g : NRows = k - 1
        Return nt
    End Function

    Public Function GetCell(Row As Integer, Column As Integer) As Cell Implements Table.Cell
        If Row < 1 OrElse Row > NRows OrElse Column < 1 OrElse Column > NCols Then Throw NoMember()
        Return Grid(Row, Column)
    End Function

    Public ReadOnly Property TableColumns As Columns Implements Table.Columns
        Get
            Return New ColumnsImpl(Me, 1, NCols)
        End Get
    End Property

    Public Property PreferredWidth As Single Implements Table.PreferredWidth
    Public Property PreferredWidthType As WdPreferredWidthType Implements Table.PreferredWidthType

    Public ReadOnly Property TableRange As Range Implements Table.Range
        Get
            Return RangeImpl.AtCells(Me, 1, 1, NRows, NCols)
        End Get
    End Property

    Public ReadOnly Property Rows As Rows Implements Table.Rows
        Get
            ' Enumerating this collection yields the Integers 1 to NRows, not Row objects as
            ' Word's Rows does; only Count behaves alike. For a 3-row table, For Each gives 1, 2,
            ' 3.
            Return New CountList(Enumerable.Range(1, NRows).ToList())
        End Get
    End Property

    Public Sub SelectTable() Implements Table.Select
        Doc.Sel.SetTo(RangeImpl.AtCells(Me, 1, 1, NRows, NCols))
    End Sub
End Class

Friend Class FieldImpl
    Implements Field

    Public CodeText As String
    Public ResultText As String = ""
    Public Owner As Container   ' Nothing once deleted

    Sub New(code As String)
        CodeText = code
    End Sub

    Private Function Part(code As Boolean) As RangeImpl
        Dim p = If(Owner Is Nothing, 0, Owner.Items.IndexOf(Me))
        Dim r = RangeImpl.AtText(Owner, p, p + 1)
        r.FieldOf = Me : r.FieldCode = code
        Return r
    End Function

    Public Property Code As Range Implements Field.Code
        Get
            Return Part(True)
        End Get
        Set(value As Range)
            CodeText = value.Text
        End Set
    End Property

    Public Property Result As Range Implements Field.Result
        Get
            Return Part(False)
        End Get
        Set(value As Range)
            ResultText = value.Text
        End Set
    End Property

    Public Sub Delete() Implements Field.Delete
        If Owner IsNot Nothing Then Owner.RemoveAt(Owner.Items.IndexOf(Me), 1)
    End Sub

    Public Sub SelectField() Implements Field.Select
        If Owner Is Nothing Then Throw New COMException("Object has been deleted.")
        Dim p = Owner.Items.IndexOf(Me)
        Owner.Doc.Sel.SetTo(RangeImpl.AtText(Owner, p, p + 1))
    End Sub

    Public ReadOnly Property Type As WdFieldType Implements Field.Type
        Get
            ' Every field whose code does not start with = reports the same value, -1. Word
            ' reports each field's own kind, for example wdFieldPage for a PAGE field.
            Return If(CodeText.TrimStart().StartsWith("="), WdFieldType.wdFieldExpression, CType(-1, WdFieldType))
        End Get
    End Property

    ' Recomputes the result; False when it is one of Word's error texts.
    Public Function Update() As Boolean Implements Field.Update
        Evaluate()
        Return Not ResultText.StartsWith("!")
    End Function

    ''' <summary>
    ''' Only expression fields get a new result; any other field keeps its ResultText unchanged.
    ''' Word recomputes every kind of field it updates. As a result, Update on a non-expression
    ''' field returns True unless its stored result already starts with "!".
    ''' </summary>
    Public Sub Evaluate()
        If Type = WdFieldType.wdFieldExpression Then ResultText = FieldEval.Run(Me)
    End Sub
End Class

' Base of the collections: 1-based Item, enumerable.
Friend Class WordList
    Implements IEnumerable
    Protected ReadOnly L As IList
    Sub New(list As IList)
        L = list
    End Sub
    Public Function GetEnumerator() As IEnumerator Implements IEnumerable.GetEnumerator
        Return L.GetEnumerator()
    End Function
    Protected Function At(i As Integer) As Object
        If i < 1 OrElse i > L.Count Then Throw NoMember()
        Return L(i - 1)
    End Function
End Class

Friend Class CellsImpl
    Inherits WordList
    Implements Cells
    Sub New(list As List(Of CellImpl))
        MyBase.New(list)
    End Sub
    Public ReadOnly Property Count As Integer Implements Cells.Count
        Get
            Return L.Count
        End Get
    End Property
    Default Public ReadOnly Property Item(Index As Integer) As Cell Implements Cells.Item
        Get
            Return CType(At(Index), Cell)
        End Get
    End Property
End Class

Friend Class FieldsImpl
    Inherits WordList
    Implements Fields
    Sub New(list As List(Of FieldImpl))
        MyBase.New(list)
    End Sub

    ' Inserts a field at Range (replacing it): code " = Text \* MERGEFORMAT " for an
    ' expression field with PreserveFormatting, as Word writes it; then evaluates it.
    Public Function Add(Range As Range, Optional ByRef Type As Object = Nothing, Optional ByRef Text As Object = Nothing, Optional ByRef PreserveFormatting As Object = Nothing) As Field Implements Fields.Add
        Dim code = " "
        If Given(Type) AndAlso CInt(Type) = WdFieldType.wdFieldExpression Then code &= "= "
        If Given(Text) Then code &= CStr(Text)
        If Given(PreserveFormatting) AndAlso CBool(PreserveFormatting) Then code &= " \* MERGEFORMAT"
        Dim f As New FieldImpl(code & " ")
        CType(Range, RangeImpl).Resolved().PutField(f)
        f.Evaluate()
        Return f
    End Function

    Public ReadOnly Property Count As Integer Implements Fields.Count
        Get
            Return L.Count
        End Get
    End Property
    Default Public ReadOnly Property Item(Index As Integer) As Field Implements Fields.Item
        Get
            Return CType(At(Index), Field)
        End Get
    End Property

    ' Updates each field in order; returns 0, or the index of the first that failed.
    Public Function Update() As Integer Implements Fields.Update
        Dim bad = 0
        For i = 1 To L.Count
            If Not CType(L(i - 1), FieldImpl).Update() AndAlso bad = 0 Then bad = i
        Next
        Return bad
    End Function
End Class

Friend Class TablesImpl
    Inherits WordList
    Implements Tables
    Private ReadOnly _doc As DocumentClass
    Sub New(d As DocumentClass, list As List(Of TableImpl))
        MyBase.New(list)
        _doc = d
    End Sub
    ''' <summary>
    ''' DefaultTableBehavior and AutoFitBehavior are ignored here. Word uses them to decide whether
    ''' and how the new table's cells resize to fit their contents.
    ''' </summary>
    Public Function Add(Range As Range, NumRows As Integer, NumColumns As Integer, Optional ByRef DefaultTableBehavior As Object = Nothing, Optional ByRef AutoFitBehavior As Object = Nothing) As Table Implements Tables.Add
        Return _doc.InsertTable(CType(Range, RangeImpl), NumRows, NumColumns)
    End Function
    Public ReadOnly Property Count As Integer Implements Tables.Count
        Get
            Return L.Count
        End Get
    End Property
    Default Public ReadOnly Property Item(Index As Integer) As Table Implements Tables.Item
        Get
            Return CType(At(Index), Table)
        End Get
    End Property
End Class

Friend Class ColumnsImpl
    Inherits WordList
    Implements Columns
    Private ReadOnly _t As TableImpl
    Sub New(t As TableImpl, first As Integer, last As Integer)
        MyBase.New(New List(Of ColumnImpl))
        _t = t
        For c = first To last : L.Add(New ColumnImpl(t, c)) : Next
    End Sub
    Public ReadOnly Property Count As Integer Implements Columns.Count
        Get
            Return L.Count
        End Get
    End Property
    Default Public ReadOnly Property Item(Index As Integer) As Column Implements Columns.Item
        Get
            Return CType(At(Index), Column)
        End Get
    End Property
    Public Property PreferredWidthType As WdPreferredWidthType Implements Columns.PreferredWidthType
        Get
            Return _t.ColWidthTypes(CType(L(0), ColumnImpl).Index)
        End Get
        Set(value As WdPreferredWidthType)
            For Each c As ColumnImpl In L : _t.ColWidthTypes(c.Index) = value : Next
        End Set
    End Property
End Class

Friend Class ColumnImpl
    Implements Column
    Private ReadOnly _t As TableImpl
    Public ReadOnly Index As Integer
    Sub New(t As TableImpl, c As Integer)
        _t = t : Index = c
    End Sub
    Public Property PreferredWidth As Single Implements Column.PreferredWidth
        Get
            Return _t.ColWidths(Index)
        End Get
        Set(value As Single)
            _t.ColWidths(Index) = value
        End Set
    End Property
    Public Sub SelectColumn() Implements Column.Select
        _t.Doc.Sel.SetTo(RangeImpl.AtCells(_t, 1, Index, _t.NRows, Index))
    End Sub
End Class

' Rows and Characters: enumerable, counted. As Word, an insertion point counts one character.
Friend Class CountList
    Inherits WordList
    Implements Rows, Characters
    Private ReadOnly _min As Integer
    Sub New(list As IList, Optional min As Integer = 0)
        MyBase.New(list)
        _min = min
    End Sub
    Public ReadOnly Property Count As Integer Implements Rows.Count, Characters.Count
        Get
            Return Math.Max(_min, L.Count)
        End Get
    End Property
End Class

Friend Class SectionsImpl
    Inherits WordList
    Implements Sections
    Sub New(list As List(Of SectionImpl))
        MyBase.New(list)
    End Sub
    Default Public ReadOnly Property Item(Index As Integer) As Section Implements Sections.Item
        Get
            Return CType(At(Index), Section)
        End Get
    End Property
End Class

Friend Class SectionImpl
    Implements Section
    Private _setup As PageSetupImpl
    Sub New(s As PageSetupImpl)
        _setup = s
    End Sub
    Public Property PageSetup As PageSetup Implements Section.PageSetup
        Get
            Return _setup
        End Get
        Set(value As PageSetup)
            _setup.CopyFrom(CType(value, PageSetupImpl))
        End Set
    End Property
End Class

' Letter paper, 1-inch margins; turning the page swaps width and height, as Word does.
Friend Class PageSetupImpl
    Implements PageSetup
    Public Property LeftMargin As Single = 72 Implements PageSetup.LeftMargin
    Public Property RightMargin As Single = 72 Implements PageSetup.RightMargin
    Public Property PageWidth As Single = 612 Implements PageSetup.PageWidth
    Public PageHeight As Single = 792
    Private _orient As WdOrientation
    Public Property Orientation As WdOrientation Implements PageSetup.Orientation
        Get
            Return _orient
        End Get
        Set(value As WdOrientation)
            If value <> _orient Then
                Dim w = PageWidth : PageWidth = PageHeight : PageHeight = w
            End If
            _orient = value
        End Set
    End Property
    Public Function Copy() As PageSetupImpl
        Return CType(MemberwiseClone(), PageSetupImpl)
    End Function
    Public Sub CopyFrom(o As PageSetupImpl)
        LeftMargin = o.LeftMargin : RightMargin = o.RightMargin : PageWidth = o.PageWidth
        PageHeight = o.PageHeight : _orient = o._orient
    End Sub
End Class

Friend Class BookmarkImpl
    Implements Bookmark
    Private ReadOnly _doc As DocumentClass
    Private ReadOnly _name As String
    Sub New(d As DocumentClass, n As String)
        _doc = d : _name = n
    End Sub

    Private Function Mark() As RangeImpl
        Dim r As RangeImpl = Nothing
        If Not _doc.Marks.TryGetValue(_name, r) Then Throw New COMException("Object has been deleted.")
        Return r.Resolved()
    End Function

    Public Sub Delete() Implements Bookmark.Delete
        _doc.Marks.Remove(_name)
    End Sub

    ' True when it marks no text (a collapsed range).
    Public ReadOnly Property Empty As Boolean Implements Bookmark.Empty
        Get
            Dim r = Mark()
            Return r.Kind = RangeImpl.KText AndAlso r.S = r.E
        End Get
    End Property

    Public ReadOnly Property Name As String Implements Bookmark.Name
        Get
            Return _name
        End Get
    End Property

    Public ReadOnly Property Range As Range Implements Bookmark.Range
        Get
            Return Mark()
        End Get
    End Property

    Public Sub SelectMark() Implements Bookmark.Select
        Mark().SelectRange()
    End Sub
End Class

' The document's bookmarks in name order, or those within a range.
Friend Class BookmarksImpl
    Inherits WordList
    Implements Bookmarks
    Private ReadOnly _doc As DocumentClass
    Private ReadOnly _owner As RangeImpl

    ' owner: the range whose Bookmarks these are (Nothing for the document's).
    Sub New(d As DocumentClass, owner As RangeImpl)
        MyBase.New(d.Marks.Keys.OrderBy(Function(k) k, StringComparer.OrdinalIgnoreCase).
            Where(Function(k) owner Is Nothing OrElse d.Marks(k).Resolved().Within(owner)).
            Select(Function(k) New BookmarkImpl(d, k)).ToList())
        _doc = d : _owner = owner
    End Sub

    ' Range may be a Range or a Selection; omitted, the owner range or the selection.
    ' A range over all of a cell's contents keeps marking them as they change.
    Public Function Add(Name As String, Optional ByRef Range As Object = Nothing) As Bookmark Implements Bookmarks.Add
        If Name Is Nothing OrElse Not System.Text.RegularExpressions.Regex.IsMatch(Name, "^[A-Za-z][A-Za-z0-9_]{0,39}$") Then
            Throw New COMException("Bad bookmark name.")
        End If
        Dim r As RangeImpl
        If Not Given(Range) Then
            r = If(_owner, _doc.Sel)
        Else
            r = CType(Range, RangeImpl)
        End If
        r = r.Resolved()
        If r.Kind = RangeImpl.KText AndAlso TypeOf r.C Is CellImpl AndAlso r.S = 0 AndAlso r.E = r.C.Items.Count Then r.E = -1
        _doc.Marks(Name) = r
        Return New BookmarkImpl(_doc, Name)
    End Function

    ''' <summary>
    ''' The value is only stored, and the list stays in name order whatever it holds. In Word this
    ''' setting chooses how names are sorted in the Bookmark dialog box.
    ''' </summary>
    Public Property DefaultSorting As WdBookmarkSortBy Implements Bookmarks.DefaultSorting
        Get
            Return _doc.Sorting
        End Get
        Set(value As WdBookmarkSortBy)
            _doc.Sorting = value
        End Set
    End Property

    Public ReadOnly Property Count As Integer Implements Bookmarks.Count
        Get
            Return L.Count
        End Get
    End Property

    ' By index (1-based, in the order above) or by name.
    Default Public ReadOnly Property Item(Index As Object) As Bookmark Implements Bookmarks.Item
        Get
            If Not TypeOf Index Is String Then Return CType(At(CInt(Index)), Bookmark)
            If Not _doc.Marks.ContainsKey(CStr(Index)) Then Throw NoMember()
            Return New BookmarkImpl(_doc, _doc.Marks.Keys.First(Function(k) String.Equals(k, CStr(Index), StringComparison.OrdinalIgnoreCase)))
        End Get
    End Property

    Public Function Exists(Name As String) As Boolean Implements Bookmarks.Exists
        Return Name IsNot Nothing AndAlso _doc.Marks.ContainsKey(Name)
    End Function

    ''' <summary>
    ''' The value is only stored, and the collection's contents never change with it. In Word it
    ''' decides whether hidden bookmarks are included in the collection.
    ''' </summary>
    Public Property ShowHidden As Boolean Implements Bookmarks.ShowHidden
        Get
            Return _doc.ShowHiddenMarks
        End Get
        Set(value As Boolean)
            _doc.ShowHiddenMarks = value
        End Set
    End Property
End Class

Friend Class BordersImpl
    Inherits WordList
    Implements Borders
    Public ReadOnly Cell As CellImpl
    Sub New(c As CellImpl)
        MyBase.New(New List(Of BorderImpl) From {New BorderImpl(c, -1), New BorderImpl(c, -2), New BorderImpl(c, -3), New BorderImpl(c, -4)})
        Cell = c
    End Sub
    Default Public ReadOnly Property Item(Index As WdBorderType) As Border Implements Borders.Item
        Get
            Return New BorderImpl(Cell, Index)
        End Get
    End Property
End Class

Friend Class BorderImpl
    Implements Border
    Private ReadOnly _c As CellImpl
    Private ReadOnly _t As Integer
    Sub New(c As CellImpl, t As Integer)
        _c = c : _t = t
    End Sub
    Public Property LineStyle As WdLineStyle Implements Border.LineStyle
        Get
            Return CType(_c.BorderOf(_t)(0), WdLineStyle)
        End Get
        Set(value As WdLineStyle)
            _c.BorderOf(_t)(0) = value
        End Set
    End Property
    Public Property LineWidth As WdLineWidth Implements Border.LineWidth
        Get
            Return CType(_c.BorderOf(_t)(1), WdLineWidth)
        End Get
        Set(value As WdLineWidth)
            _c.BorderOf(_t)(1) = value
        End Set
    End Property
End Class

' The font of a range: reads the first container (9999999 / "" when they differ, as
' Word's wdUndefined), sets all.
Friend Class FontImpl
    Implements Font
    Private ReadOnly _t As List(Of Container)
    Sub New(targets As List(Of Container))
        _t = targets
    End Sub
    Public Property Name As String Implements Font.Name
        Get
            If _t.Count = 0 Then Return ""
            Return If(_t.All(Function(c) c.FontName = _t(0).FontName), _t(0).FontName, "")
        End Get
        Set(value As String)
            _t.ForEach(Sub(c) c.FontName = value)
        End Set
    End Property
    Public Property Size As Single Implements Font.Size
        Get
            If _t.Count = 0 Then Return 9999999
            Return If(_t.All(Function(c) c.FontSize = _t(0).FontSize), _t(0).FontSize, 9999999)
        End Get
        Set(value As Single)
            _t.ForEach(Sub(c) c.FontSize = value)
        End Set
    End Property
End Class

' Shading of a range: reads the first container, sets all. The colour index and the
' colour are one setting, as in Word (9999999 = no index for that colour).
Friend Class ShadingImpl
    Implements Shading
    Private ReadOnly _t As List(Of Container)
    Sub New(targets As List(Of Container))
        _t = targets
    End Sub
    Private ReadOnly Property First As Container
        Get
            Return If(_t.Count > 0, _t(0), New ParaImpl(Nothing))
        End Get
    End Property
    Public Property BackgroundPatternColor As WdColor Implements Shading.BackgroundPatternColor
        Get
            Return CType(First.Shade, WdColor)
        End Get
        Set(value As WdColor)
            _t.ForEach(Sub(c) c.Shade = value)
        End Set
    End Property
    Public Property BackgroundPatternColorIndex As WdColorIndex Implements Shading.BackgroundPatternColorIndex
        Get
            Dim i = Array.IndexOf(IndexColors, First.Shade)
            Return CType(If(i < 0, 9999999, i), WdColorIndex)
        End Get
        Set(value As WdColorIndex)
            BackgroundPatternColor = CType(IndexColors(CInt(value)), WdColor)
        End Set
    End Property
    Public Property ForegroundPatternColor As WdColor Implements Shading.ForegroundPatternColor
        Get
            Return CType(First.Fore, WdColor)
        End Get
        Set(value As WdColor)
            _t.ForEach(Sub(c) c.Fore = value)
        End Set
    End Property
    Public Property Texture As WdTextureIndex Implements Shading.Texture
        Get
            Return CType(First.Texture, WdTextureIndex)
        End Get
        Set(value As WdTextureIndex)
            _t.ForEach(Sub(c) c.Texture = value)
        End Set
    End Property
End Class

' Paragraph formatting. The containers a selection covers share one object, so a
' setting made through it reaches all of them (see SelectionClass.ParagraphFormat).
Friend Class ParagraphFormatImpl
    Implements ParagraphFormat
    Public Tabs As New List(Of Single)
    Public Property Alignment As WdParagraphAlignment Implements ParagraphFormat.Alignment
    Public Property CharacterUnitFirstLineIndent As Single Implements ParagraphFormat.CharacterUnitFirstLineIndent
    Public Property CharacterUnitLeftIndent As Single Implements ParagraphFormat.CharacterUnitLeftIndent
    Public Property CharacterUnitRightIndent As Single Implements ParagraphFormat.CharacterUnitRightIndent
    Public Property FirstLineIndent As Single Implements ParagraphFormat.FirstLineIndent
    Public Property Hyphenation As Integer Implements ParagraphFormat.Hyphenation
    Public Property KeepTogether As Integer Implements ParagraphFormat.KeepTogether
    Public Property KeepWithNext As Integer Implements ParagraphFormat.KeepWithNext
    Public Property LeftIndent As Single Implements ParagraphFormat.LeftIndent
    Public Property LineSpacingRule As WdLineSpacing Implements ParagraphFormat.LineSpacingRule
    Public Property LineUnitAfter As Single Implements ParagraphFormat.LineUnitAfter
    Public Property LineUnitBefore As Single Implements ParagraphFormat.LineUnitBefore
    Public Property NoLineNumber As Integer Implements ParagraphFormat.NoLineNumber
    Public Property OutlineLevel As WdOutlineLevel = WdOutlineLevel.wdOutlineLevelBodyText Implements ParagraphFormat.OutlineLevel
    Public Property PageBreakBefore As Integer Implements ParagraphFormat.PageBreakBefore
    Public Property RightIndent As Single Implements ParagraphFormat.RightIndent
    Public Property SpaceAfter As Single Implements ParagraphFormat.SpaceAfter
    Public Property SpaceAfterAuto As Integer Implements ParagraphFormat.SpaceAfterAuto
    Public Property SpaceBefore As Single Implements ParagraphFormat.SpaceBefore
    Public Property SpaceBeforeAuto As Integer Implements ParagraphFormat.SpaceBeforeAuto
    Public Property WidowControl As Integer Implements ParagraphFormat.WidowControl
    Public Property TabStops As TabStops Implements ParagraphFormat.TabStops
        Get
            Return New TabStopsImpl(Tabs)
        End Get
        Set(value As TabStops)
            Tabs = New List(Of Single)(CType(value, TabStopsImpl).Positions)
        End Set
    End Property
    Public Function Copy() As ParagraphFormatImpl
        Dim p = CType(MemberwiseClone(), ParagraphFormatImpl)
        p.Tabs = New List(Of Single)(Tabs)
        Return p
    End Function
End Class

Friend Class TabStopsImpl
    Inherits WordList
    Implements TabStops
    Public ReadOnly Positions As List(Of Single)
    Sub New(l As List(Of Single))
        MyBase.New(l)
        Positions = l
    End Sub
    ''' <summary>
    ''' Alignment and Leader are ignored and only the position is kept, whereas Word stores each tab
    ''' stop's alignment and leader. The returned TabStop has no members, unlike Word's.
    ''' </summary>
    Public Function Add(Position As Single, Optional ByRef Alignment As Object = Nothing, Optional ByRef Leader As Object = Nothing) As TabStop Implements TabStops.Add
        If Not Positions.Contains(Position) Then Positions.Add(Position) : Positions.Sort()
        Return New TabStopImpl()
    End Function
End Class

Friend Class TabStopImpl
    Implements TabStop
End Class

End Namespace
