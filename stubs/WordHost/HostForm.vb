' Stands in for Word's window: the add-in's ribbon tab (the groups and controls left visible, each
' raising its own events when used) above the document (paragraphs as lines, tables as grids whose
' cells are selected by click and shift-click, a double-click raising Word's event); Save, Print and
' Close raise Word's document events.
Imports System.IO
Imports Microsoft.Office.Tools.Ribbon
Imports Word = Microsoft.Office.Interop.Word

Friend Class HostForm
    Inherits Form

    Private ReadOnly _app As Word.ApplicationClass
    Private _file As String
    Private ReadOnly _ribbon As New FlowLayoutPanel With {.Dock = DockStyle.Top, .AutoSize = True}
    Private ReadOnly _page As New FlowLayoutPanel With {.Dock = DockStyle.Fill, .AutoScroll = True,
        .FlowDirection = FlowDirection.TopDown, .WrapContents = False, .BackColor = Color.White}
    Private ReadOnly _timer As New Timer With {.Interval = 500}
    Private _ribbonSeen As String
    Private _docSeen As String
    Private _anchor As Tuple(Of Word.Table, Integer, Integer)
    Private _lastPress As Tuple(Of Word.Table, Integer, Integer, Integer)

    Sub New(app As Word.ApplicationClass, file As String)
        _app = app
        _file = file
        Text = "WordHost - " & If(file, "Document")
        Size = New Size(1100, 750)
        Dim bar As New ToolStrip With {.Dock = DockStyle.Top}
        bar.Items.Add("Save", Nothing, Sub() SaveDocument())
        bar.Items.Add("Print", Nothing, Sub() PrintDocument())
        bar.Items.Add("Close", Nothing, Sub() Close())
        Controls.Add(_page)
        Controls.Add(_ribbon)
        Controls.Add(bar)
        AddHandler _timer.Tick, Sub() RefreshView()
        _timer.Start()
        RefreshView()
    End Sub

    Private ReadOnly Property Doc As Word.DocumentClass
        Get
            Return CType(_app.ActiveDocument, Word.DocumentClass)
        End Get
    End Property

    ' ---- Save, Print, Close ----

    Private Sub SaveDocument()
        If _app.RaiseDocumentBeforeSave() Then Return
        If _file Is Nothing Then
            Using d As New SaveFileDialog()
                If d.ShowDialog(Me) <> DialogResult.OK Then Return
                _file = d.FileName
            End Using
        End If
        ' Writes the document's text form with File.WriteAllText, the same form Loader reads back
        ' at start, whereas Word saves the document in its own file format.
        File.WriteAllText(_file, Doc.ToText())
        RefreshView()
    End Sub

    Private Sub PrintDocument()
        ' Only raises DocumentBeforePrint and redraws, so nothing is printed whatever the handlers
        ' do, whereas Word goes on to print the document unless a handler cancels.
        _app.RaiseDocumentBeforePrint()
        RefreshView()
    End Sub

    Protected Overrides Sub OnFormClosing(e As FormClosingEventArgs)
        If _app.RaiseDocumentBeforeClose() Then e.Cancel = True : Return
        _timer.Stop()
        If Loader.AddIn IsNot Nothing Then Loader.AddIn.HostShutdown()
        MyBase.OnFormClosing(e)
    End Sub

    ' ---- refreshing: rebuilt when the ribbon's or the document's state changed ----

    Private Sub Act(a As Action)
        Try
            a()
        Catch ex As Exception
            MessageBox.Show(ex.Message, "WordHost")
        End Try
        BeginInvoke(New Action(AddressOf RefreshView))
    End Sub

    Private Sub RefreshView()
        Dim rs = RibbonState()
        If rs <> _ribbonSeen Then _ribbonSeen = rs : BuildRibbon()
        Dim ds = Doc.ToText(True) & SelectionState()
        If ds <> _docSeen Then _docSeen = ds : BuildDocument()
    End Sub

    Private Function RibbonState() As String
        Dim sb As New System.Text.StringBuilder()
        Dim walk As Action(Of RibbonComponent) = Nothing
        walk = Sub(c)
                   sb.Append(c.Name).Append(c.Label)
                   Dim rc = TryCast(c, RibbonControl)
                   If rc IsNot Nothing Then sb.Append(rc.Visible).Append(rc.Enabled)
                   If TypeOf c Is RibbonDropDown AndAlso CType(c, RibbonDropDown).SelectedItem IsNot Nothing Then sb.Append(CType(c, RibbonDropDown).SelectedItem.Label)
                   If TypeOf c Is RibbonEditBox Then sb.Append(CType(c, RibbonEditBox).Text)
                   sb.Append("|")
                   For Each ch In Loader.Children(c)
                       walk(ch)
                   Next
               End Sub
        For Each rb In Loader.Ribbons
            For Each t In rb.Tabs
                walk(t)
            Next
        Next
        Return sb.ToString()
    End Function

    Private Function SelectionState() As String
        Dim sel = _app.Selection
        If Not CBool(sel.Information(Word.WdInformation.wdWithInTable)) Then Return "|text"
        Dim sb As New System.Text.StringBuilder("|" & Doc.Content.IndexOf(sel.Tables(1)))
        For Each c As Word.Cell In sel.Cells
            sb.Append(":").Append(c.RowIndex).Append(",").Append(c.ColumnIndex)
        Next
        Return sb.ToString()
    End Function

    ' ---- the ribbon tab ----

    Private Sub BuildRibbon()
        _ribbon.SuspendLayout()
        _ribbon.Controls.Clear()
        For Each rb In Loader.Ribbons
            For Each t In rb.Tabs
                _ribbon.Controls.Add(New Label With {.Text = t.Label, .AutoSize = True, .Font = New Font(Font, FontStyle.Bold), .Margin = New Padding(6, 12, 6, 0)})
                For Each g In t.Groups
                    If Not g.Visible Then Continue For
                    Dim box As New FlowLayoutPanel With {.AutoSize = True, .FlowDirection = FlowDirection.TopDown,
                        .WrapContents = False, .BorderStyle = BorderStyle.FixedSingle, .Margin = New Padding(4)}
                    Dim flow As New FlowLayoutPanel With {.AutoSize = True, .WrapContents = False}
                    AddItems(flow, g.Items)
                    box.Controls.Add(New Label With {.Text = g.Label, .AutoSize = True})
                    box.Controls.Add(flow)
                    _ribbon.Controls.Add(box)
                Next
            Next
        Next
        _ribbon.ResumeLayout()
    End Sub

    Private Shared Function Caption(c As RibbonComponent) As String
        Return If(String.IsNullOrWhiteSpace(c.Label), c.Name, c.Label)
    End Function

    Private Sub AddItems(panel As FlowLayoutPanel, items As IList(Of RibbonControl))
        For Each c In items
            If Not c.Visible OrElse TypeOf c Is RibbonSeparatorImpl Then Continue For
            Dim ctl As Control
            If TypeOf c Is RibbonBox Then
                Dim inner As New FlowLayoutPanel With {.AutoSize = True, .WrapContents = False,
                    .FlowDirection = If(CType(c, RibbonBox).BoxStyle = RibbonBoxStyle.Vertical, FlowDirection.TopDown, FlowDirection.LeftToRight)}
                AddItems(inner, CType(c, RibbonBox).Items)
                ctl = inner
            ElseIf TypeOf c Is RibbonButtonImpl Then
                Dim b = CType(c, RibbonButtonImpl)
                ctl = New Button With {.Text = Caption(b), .AutoSize = True}
                AddHandler ctl.Click, Sub() Act(AddressOf b.PerformClick)
            ElseIf TypeOf c Is RibbonSplitButtonImpl Then
                Dim s = CType(c, RibbonSplitButtonImpl)
                Dim inner As New FlowLayoutPanel With {.AutoSize = True, .WrapContents = False}
                Dim main As New Button With {.Text = Caption(s), .AutoSize = True}
                AddHandler main.Click, Sub() Act(AddressOf s.PerformClick)
                Dim arrow As New Button With {.Text = "▾", .Width = 24}
                AddHandler arrow.Click, Sub() ShowItems(arrow, s.Items)
                inner.Controls.Add(main)
                inner.Controls.Add(arrow)
                ctl = inner
            ElseIf TypeOf c Is RibbonMenuImpl Then
                Dim m = CType(c, RibbonMenuImpl)
                Dim b As New Button With {.Text = Caption(m) & " ▾", .AutoSize = True}
                AddHandler b.Click, Sub() ShowItems(b, m.Items)
                ctl = b
            ElseIf TypeOf c Is RibbonDropDownImpl Then
                Dim d = CType(c, RibbonDropDownImpl)
                Dim cb As New ComboBox With {.DropDownStyle = ComboBoxStyle.DropDownList, .Width = 130}
                For Each item In d.Items
                    cb.Items.Add(item.Label)
                Next
                If d.SelectedItem IsNot Nothing Then cb.SelectedIndex = d.Items.IndexOf(d.SelectedItem)
                AddHandler cb.SelectionChangeCommitted, Sub() Act(Sub() d.PerformSelect(CStr(cb.SelectedItem)))
                ctl = Labelled(d.Label, cb)
            ElseIf TypeOf c Is RibbonEditBoxImpl Then
                Dim eb = CType(c, RibbonEditBoxImpl)
                Dim tb As New TextBox With {.Text = eb.Text, .Width = 130}
                Dim commit = Sub()
                                 If tb.Text <> If(eb.Text, "") Then Act(Sub() eb.PerformTextChange(tb.Text))
                             End Sub
                AddHandler tb.Leave, Sub() commit()
                AddHandler tb.KeyDown, Sub(o, e) If e.KeyCode = Keys.Enter Then commit()
                ctl = Labelled(eb.Label, tb)
            Else
                ctl = New Label With {.Text = Caption(c), .AutoSize = True}
            End If
            ctl.Enabled = c.Enabled
            panel.Controls.Add(ctl)
        Next
    End Sub

    Private Shared Function Labelled(text As String, ctl As Control) As Control
        If String.IsNullOrWhiteSpace(text) Then Return ctl
        Dim p As New FlowLayoutPanel With {.AutoSize = True, .WrapContents = False}
        p.Controls.Add(New Label With {.Text = text, .AutoSize = True, .Anchor = AnchorStyles.Left})
        p.Controls.Add(ctl)
        Return p
    End Function

    ''' <summary>A menu's or split button's items, opened under its button.</summary>
    Private Sub ShowItems(owner As Control, items As IList(Of RibbonControl))
        Dim menu As New ContextMenuStrip()
        For Each c In items
            If Not c.Visible Then Continue For
            Dim b = TryCast(c, RibbonButtonImpl)
            Dim mi As New ToolStripMenuItem(Caption(c)) With {.Enabled = c.Enabled AndAlso b IsNot Nothing}
            If b IsNot Nothing Then AddHandler mi.Click, Sub() Act(AddressOf b.PerformClick)
            menu.Items.Add(mi)
        Next
        menu.Show(owner, New Point(0, owner.Height))
    End Sub

    ' ---- the document ----

    Private Sub BuildDocument()
        _page.SuspendLayout()
        _page.Controls.Clear()
        Dim sel = CType(_app.Selection, Word.SelectionClass)
        Dim selTable As Word.Table = Nothing
        Dim selCells As New HashSet(Of String)
        If CBool(sel.Information(Word.WdInformation.wdWithInTable)) Then
            selTable = sel.Tables(1)
            For Each c As Word.Cell In sel.Cells
                selCells.Add(c.RowIndex & "," & c.ColumnIndex)
            Next
        End If
        Dim para = 0
        For Each block In Doc.Content
            If TypeOf block Is String Then
                para += 1
                Dim index = para
                Dim l As New Label With {.Text = If(CStr(block) = "", " ", CStr(block)), .AutoSize = True, .Margin = New Padding(8, 4, 8, 4)}
                AddHandler l.Click, Sub() Act(Sub() sel.SelectParagraph(index))
                _page.Controls.Add(l)
            Else
                _page.Controls.Add(TableGrid(CType(block, Word.Table), If(block Is selTable, selCells, New HashSet(Of String))))
            End If
        Next
        _page.ResumeLayout()
    End Sub

    Private Function TableGrid(t As Word.Table, selected As HashSet(Of String)) As DataGridView
        Dim rows = t.Rows.Count, cols = t.Columns.Count
        Dim g As New DataGridView With {.ReadOnly = True, .AllowUserToAddRows = False, .AllowUserToResizeRows = False,
            .SelectionMode = DataGridViewSelectionMode.CellSelect, .ColumnCount = cols, .RowHeadersWidth = 50,
            .AutoSizeColumnsMode = DataGridViewAutoSizeColumnsMode.AllCells, .ScrollBars = ScrollBars.None, .Margin = New Padding(8), .BackgroundColor = Color.White}
        g.DefaultCellStyle.SelectionBackColor = Color.White
        g.DefaultCellStyle.SelectionForeColor = Color.Black
        For c = 1 To cols
            g.Columns(c - 1).HeaderText = ChrW(64 + c).ToString()
            g.Columns(c - 1).SortMode = DataGridViewColumnSortMode.NotSortable
        Next
        For r = 1 To rows
            Dim i = g.Rows.Add()
            g.Rows(i).HeaderCell.Value = r.ToString()
            For c = 1 To cols
                Dim text = t.Cell(r, c).Range.Text
                g.Rows(i).Cells(c - 1).Value = text.Substring(0, text.Length - 2)
                ' Also when the grid itself selects it (a second click on the selected cell).
                If selected.Contains(r & "," & c) Then g.Rows(i).Cells(c - 1).Style.BackColor = Color.LightSkyBlue : g.Rows(i).Cells(c - 1).Style.SelectionBackColor = Color.LightSkyBlue
            Next
        Next
        g.Width = g.RowHeadersWidth + 3 + Enumerable.Range(0, cols).Sum(Function(c) Math.Max(g.Columns(c).GetPreferredWidth(DataGridViewAutoSizeColumnMode.AllCells, True), 60))
        g.Height = g.ColumnHeadersHeight + rows * g.RowTemplate.Height + 3
        AddHandler g.CellMouseDown,
            Sub(o, e)
                If e.RowIndex < 0 OrElse e.ColumnIndex < 0 Then Return
                Dim r = e.RowIndex + 1, c = e.ColumnIndex + 1
                Dim sel = CType(_app.Selection, Word.SelectionClass)
                ' The grid is rebuilt after a click, so a double-click is two presses on one cell in time.
                Dim twice = _lastPress IsNot Nothing AndAlso _lastPress.Item1 Is t AndAlso _lastPress.Item2 = r AndAlso
                    _lastPress.Item3 = c AndAlso Environment.TickCount - _lastPress.Item4 <= SystemInformation.DoubleClickTime
                _lastPress = If(twice, Nothing, Tuple.Create(t, r, c, Environment.TickCount))
                If (ModifierKeys And Keys.Shift) <> 0 AndAlso _anchor IsNot Nothing AndAlso _anchor.Item1 Is t Then
                    Act(Sub() sel.SelectCells(t, _anchor.Item2, _anchor.Item3, r, c))
                ElseIf twice Then
                    Act(Sub()
                            sel.SelectCell(t, r, c)
                            _app.RaiseWindowBeforeDoubleClick()
                        End Sub)
                Else
                    _anchor = Tuple.Create(t, r, c)
                    Act(Sub() sel.SelectCell(t, r, c))
                End If
            End Sub
        AddHandler g.HandleCreated, Sub() g.ClearSelection()
        Return g
    End Function

End Class
