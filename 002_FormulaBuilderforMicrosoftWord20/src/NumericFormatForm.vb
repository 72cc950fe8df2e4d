' Lets the user pick a number format and a decimal count, then rewrites every cell of the selected
' Word table region as a formula field that carries the chosen picture. EnterButton_Click calls
' FieldToString, which visits each cell and passes the text to one FieldtoText overload; that
' overload parses the text and passes the result to the other overload, which inserts the field.
' Before a cell is rewritten, its original text or field code and its row and column go into three
' parallel arrays, which UndoButton1_Click replays later. The form registers itself in shared
' myFormLibrary and MenuAction slots while open. A timer moves focus between the form and Word as
' the pointer crosses the form's edges.
Imports System.Windows.Forms
Imports Microsoft.Office.Interop
Imports System.Drawing
Public Class NumericFormatForm
    ''' <summary>
    ''' Taken once when the form is built; every Word call in the form goes through it.
    ''' </summary>
    Private objApplication As Word.Application = AddInAccessor.GetAddIn().Application
    ''' <summary>
    ''' Captured in FieldToString before cells are selected one by one, and reselected at the end of
    ''' both apply and undo so the user's selection comes back.
    ''' </summary>
    Private frt_doc_selRange As Word.Range
    ''' <summary>
    ''' Filled by GetCode with the list index of the Labels entry that matches
    ''' MenuAction._statusText, held as a string; Nothing when nothing matches.
    ''' </summary>
    Private Num_Format_Code As String
    ''' <summary>
    ''' Set together with Num_Format_Code to the column index of that Labels entry.
    ''' </summary>
    Private Dec_Code As String
    ''' <summary>
    ''' Collects one note per cell that could not be converted, appended by both FieldtoText
    ''' overloads, and is shown once at the end of FieldToString.
    ''' </summary>
    Private Num_Format_Message As String = ResourceDecoder.DecryptString(708606788)
    ''' <summary>
    ''' Set by any failed cell conversion, and cleared only after FieldToString has shown the
    ''' collected message.
    ''' </summary>
    Private Error_Adding_Format As Boolean
    Private PivotScalarCode As Integer = 0
    ''' <summary>
    ''' True while the current cell held exactly one field; the two-argument FieldtoText then
    ''' rewrites the code and keeps the inserted field, and resets this flag.
    ''' </summary>
    Private In_String_Table As Boolean
    ''' <summary>
    ''' Set when the parsed text contained a percent sign, so the value is divided by 100.
    ''' </summary>
    Private Percent_Sign As Boolean
    ''' <summary>
    ''' Result of the bounds check in the parameterless DecimalsComboBox_Click; the undo handler
    ''' refuses to restore when it is False.
    ''' </summary>
    Private SelectTableAllwed As Boolean
    ''' <summary>
    ''' Parallel arrays indexed by cell order: Text_Val holds each cell's original text (minus its
    ''' two trailing characters) or field code, row_col_str its row and col_num its column. A
    ''' Nothing Text_Val means there is nothing to undo.
    ''' </summary>
    Private Text_Val() As String
    Private row_col_str() As Integer
    Private col_num() As Integer
    ''' <summary>
    ''' Number of selected cells; it sizes the arrays and the progress bar, and bounds the undo
    ''' loop.
    ''' </summary>
    Private CellsTotal As Integer
    ''' <summary>
    ''' True after an undo or after the user declines the rounding question; Load then drops
    ''' Text_Val so the undo button stays hidden.
    ''' </summary>
    Private Default_Text_Values As Boolean
    ''' <summary>
    ''' Set by the one-argument FieldtoText when a value has more digits after a marker than the
    ''' chosen decimal count; EnterButton_Click then asks the user whether to keep the result.
    ''' </summary>
    Private Remove_Formatting_Message As Boolean
    Private Shared ActiveState As Single = 0
    Public Sub New()
        InitializeComponent()
        ' Add any initialization after the InitializeComponent() call.
    End Sub

    ''' <summary>
    ''' Clears the shared references set in Load, so the next menu action makes a new form rather
    ''' than reusing this one.
    ''' </summary>
    Private Sub NumericFormatForm_FormClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
        Try
            MenuAction._reuseOpenForms = False
            myFormLibrary.FRTActiveForm = Nothing
            myFormLibrary.myNumericFormatForm = Nothing
        Catch ex As Exception
            ' Every handler in this form ends this way: it shows the message and turns screen
            ' updating back on, because a failure midway may have left it off.
            MessageBox.Show(ex.Message, ResourceDecoder.DecryptString(708588028), _
            MessageBoxButtons.OK, MessageBoxIcon.Error)
            objApplication.ScreenUpdating = True
        End Try
    End Sub
    ''' <summary>
    ''' Publishes this form in the shared slots, restores the last choices and sets up help, the
    ''' palette and the focus timer.
    ''' </summary>
    Private Sub NumericFormatForm_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        Try
            myFormLibrary.myNumericFormatForm = Me
            MenuAction._reuseOpenForms = True
            myFormLibrary.FRTActiveForm = Me
            Me.Icon = Resources2.GetIcon()
            ' Two sets of saved choices exist and NF_Q1 picks which one is loaded;
            ' EnterButton_Click writes only the NF set.
            If SettingsAccess.GetSettings().NF_Q1 = True Then
                DecimalsComboBox.Text = SettingsAccess.GetSettings().DecimalSettingNF
                NumFormatComboBox.Text = SettingsAccess.GetSettings().NumericFormatNF
                NumericFormatString.Text = SettingsAccess.GetSettings().NumericStringNF
            Else
                DecimalsComboBox.Text = SettingsAccess.GetSettings().DecimalSetting_NF
                NumFormatComboBox.Text = SettingsAccess.GetSettings().NumericFormat_NF
                NumericFormatString.Text = SettingsAccess.GetSettings().NumericString_NF
            End If
            ' For one decoded format choice, the decimals box is hidden and the picture box can be
            ' edited, so the user types the picture. Every other choice takes the picture from
            ' Labels, as NumFormatComboBox_Click does.
            If NumFormatComboBox.Text = ResourceDecoder.DecryptString(708589730) Then
                DecimalsComboBox.Visible = False
                DecimalsLabel.Visible = False
                NumericFormatString.Enabled = True
            Else
                DecimalsComboBox.Visible = True
                DecimalsLabel.Visible = True
                NumericFormatString.Enabled = False
            End If
            ' Saved texts from a run that was already undone or declined are discarded here so
            ' they cannot be replayed.
            If Default_Text_Values = True Then
                Text_Val = Nothing
            End If
            If Text_Val IsNot Nothing Then
                UndoButton1.Visible = True
            Else
                UndoButton1.Visible = False
            End If
            EnterButton.Focus()
            ' Each tick runs the pointer check below, so focus follows the pointer by polling
            ' instead of by mouse events.
            AddHandler Timer1.Tick, AddressOf NumericFormatForm_MouseLeave
            ' Help path is the install path, a decoded separator and KeyPath; HelpLabel_Click
            ' opens the same file and topic.
            HelpProvider1.HelpNamespace = LicenseModule.InstallPath & ResourceDecoder.DecryptString(708584047) & LicenseModule.KeyPath
            HelpProvider1.SetHelpNavigator(Me, _
            HelpNavigator.Topic)
            HelpProvider1.SetHelpKeyword(Me, ResourceDecoder.DecryptString(708606751))
            KryptonManager.GlobalPaletteMode = SettingsAccess.GetSettings().FormAppearance
        Catch ex As Exception
            MessageBox.Show(ex.Message, ResourceDecoder.DecryptString(708588028), _
            MessageBoxButtons.OK, MessageBoxIcon.Error)
            objApplication.ScreenUpdating = True
        End Try
    End Sub
    ''' <summary>
    ''' Maps the status text back onto the two combo boxes. GetCode finds the Labels entry equal to
    ''' MenuAction._statusText: its list index picks the format and its column index picks the
    ''' decimals. For example, a match at Labels(2, 3) shows the third format choice with decimals
    ''' 3.
    ''' </summary>
    Private Sub UndoButton_Click()
        TableFormulaModule.InitLabels()
        GetCode()
        Try
            ' No match leaves the code as Nothing, so both boxes fall back to decoded default
            ' entries.
            If Num_Format_Code = Nothing Then
                NumFormatComboBox.Text = ResourceDecoder.DecryptString(708589730)
                DecimalsComboBox.Text = ResourceDecoder.DecryptString(708590664)
                Exit Sub
            Else
                If Num_Format_Code = 0 Then
                    NumFormatComboBox.Text = ResourceDecoder.DecryptString(708589649)
                ElseIf Num_Format_Code = 1 Then
                    NumFormatComboBox.Text = ResourceDecoder.DecryptString(708589662)
                ElseIf Num_Format_Code = 2 Then
                    NumFormatComboBox.Text = ResourceDecoder.DecryptString(708589642)
                ElseIf Num_Format_Code = 3 Then
                    NumFormatComboBox.Text = ResourceDecoder.DecryptString(708589693)
                End If
                ' Columns 0 to 6 are shown as the digit itself, while columns 7 and 8 map to
                ' decoded entries.
                If Dec_Code < 7 Then
                    DecimalsComboBox.Text = Dec_Code
                ElseIf Dec_Code = 7 Then
                    DecimalsComboBox.Text = ResourceDecoder.DecryptString(708590664)
                ElseIf Dec_Code = 8 Then
                    DecimalsComboBox.Text = ResourceDecoder.DecryptString(708591512)
                End If
                Exit Sub
            End If
        Catch ex As Exception
            MessageBox.Show(ex.Message, ResourceDecoder.DecryptString(708588028), _
            MessageBoxButtons.OK, MessageBoxIcon.Error)
            objApplication.ScreenUpdating = True
        End Try
    End Sub
    ''' <summary>
    ''' Shows or hides the decimals controls, then reads the picture from Labels(list, decimals).
    ''' The list is 0 to 3 by format choice and the column is CInt of the decimals text; for
    ''' example, the fourth choice with decimals "2" reads Labels(3, 2). Decimals text that is not a
    ''' number makes CInt throw, which goes to the catch below.
    ''' </summary>
    Private Sub NumFormatComboBox_Click()
        Try
            ' Labels is rebuilt first so the lookups below read filled entries.
            TableFormulaModule.InitLabels()
            If NumFormatComboBox.Text = ResourceDecoder.DecryptString(708589730) Then
                DecimalsComboBox.Visible = False
                DecimalsLabel.Visible = False
                NumericFormatString.Enabled = True
            Else
                DecimalsComboBox.Visible = True
                DecimalsLabel.Visible = True
                NumericFormatString.Enabled = False
                If NumFormatComboBox.Text = ResourceDecoder.DecryptString(708589649) Then
                    NumericFormatString.Text = TableFormulaModule.Labels(0, CInt(DecimalsComboBox.Text))
                ElseIf NumFormatComboBox.Text = ResourceDecoder.DecryptString(708589662) Then
                    NumericFormatString.Text = TableFormulaModule.Labels(1, CInt(DecimalsComboBox.Text))
                ElseIf NumFormatComboBox.Text = ResourceDecoder.DecryptString(708589642) Then
                    NumericFormatString.Text = TableFormulaModule.Labels(2, CInt(DecimalsComboBox.Text))
                ElseIf NumFormatComboBox.Text = ResourceDecoder.DecryptString(708589693) Then
                    NumericFormatString.Text = TableFormulaModule.Labels(3, CInt(DecimalsComboBox.Text))
                End If
            End If
            EnterButton.Focus()
        Catch ex As Exception
            MessageBox.Show(ex.Message, ResourceDecoder.DecryptString(708588028), _
            MessageBoxButtons.OK, MessageBoxIcon.Error)
            objApplication.ScreenUpdating = True
        End Try
    End Sub
    ''' <summary>
    ''' Scans the 4 by 9 Labels grid for the status text. The loop never exits early, so when
    ''' several entries match, the last one wins.
    ''' </summary>
    Private Sub GetCode()
        Dim N_F_List As Integer
        Dim N_F_Index As Integer
        Dim N_F_ITEM As String
        ' Reset first so a failed search does not leave codes from an earlier call.
        Num_Format_Code = Nothing
        Dec_Code = Nothing
        Try
            N_F_List = 0
            Do While N_F_List < 4
                N_F_Index = 0
                Do While N_F_Index < 9
                    N_F_ITEM = TableFormulaModule.Labels(N_F_List, N_F_Index)
                    If MenuAction._statusText = N_F_ITEM Then
                        Num_Format_Code = CStr(N_F_List)
                        Dec_Code = CStr(N_F_Index)
                    End If
                    N_F_Index = N_F_Index + 1
                Loop
                N_F_List = N_F_List + 1
            Loop
        Catch ex As Exception
            MessageBox.Show(ex.Message, ResourceDecoder.DecryptString(708588028), _
            MessageBoxButtons.OK, MessageBoxIcon.Error)
            objApplication.ScreenUpdating = True
        End Try
    End Sub

    ''' <summary>
    ''' Main apply loop. It visits the rectangle from the first selected cell's row and column to
    ''' the last cell's, selects each cell, records its original content and row and column, then
    ''' rewrites it through FieldtoText. A cell with one field has its code saved and the field
    ''' deleted; a cell with plain text is parsed as a number.
    ''' </summary>
    Private Sub FieldToString()
        Dim cCell, Intro As Integer
        Dim TableNumber, iNumber As Integer
        Dim CellText As String
        Dim fName As String
        Dim col_first As Integer  'set first column number 
        Dim col_last As Integer 'set last column number
        Dim row_first As Integer 'set first row number 
        Dim row_last As Integer 'set last row number
        Dim CellTextLen As Integer
        Try
            ' Screen updating is off while cells are selected one by one, and is turned back on
            ' after the loop.
            objApplication.ScreenUpdating = False
            Intro = 0
            CellsTotal = 0
            Dim UserCells As Word.Cells = _
            objApplication.Selection.Cells
            Dim Mytable As Word.Table = objApplication.Selection.Tables(1)
            frt_doc_selRange = objApplication.Selection.Range
            CellsTotal = UserCells.Count
            ProgressBar1.Value = 0
            ProgressBar1.Maximum = CellsTotal
            'set arrays and Text_Val array must be set always
            ReDim Text_Val(CellsTotal - 1)
            ReDim row_col_str(CellsTotal - 1)
            ReDim col_num(CellsTotal - 1)
            ' The rectangle's bounds come only from the first and last cells of the selection.
            row_first = UserCells.Item(1).RowIndex
            row_last = UserCells.Item(CellsTotal).RowIndex
            col_first = UserCells.Item(1).ColumnIndex 'set first column number
            col_last = UserCells.Item(CellsTotal).ColumnIndex 'set last column number
            iNumber = row_first
            TableNumber = col_first
            cCell = 0
            For iNumber = row_first To row_last
                For TableNumber = col_first To col_last
                    ' Selecting the cell makes every Selection-based call below act on this cell.
                    Mytable.Cell(iNumber, TableNumber).Select()
                    CellText = _
                    objApplication.Selection.Range.Text
                    ' A Word cell's range text ends with a two-character end-of-cell mark, so a
                    ' length of 2 means an empty cell. That cell is recorded as an empty string,
                    ' so undo writes nothing back.
                    CellTextLen = Len(CellText)
                    If Not CellTextLen = 2 Then
                        Text_Val(cCell) = Strings.Left(CellText, _
                        CellTextLen - 2)
                        row_col_str(cCell) = iNumber
                        col_num(cCell) = TableNumber
                        ' For a field cell, the saved value is the field code. Text before the
                        ' decoded separator becomes fName; for example, a separator at position 8
                        ' gives the first 7 characters trimmed.
                        If objApplication.Selection.Fields.Count = 1 Then
                            In_String_Table = True
                            Text_Val(cCell) = Trim(objApplication.Selection. _
                            Fields(1).Code.Text)
                            Intro = InStr(Text_Val(cCell), ResourceDecoder.DecryptString(708584047))
                            If Intro > 0 Then
                                fName = Trim(Strings.Left(Text_Val(cCell), _
                                Intro - 1))
                            Else
                                fName = Text_Val(cCell)
                            End If
                            ' The field is deleted before the two-argument overload inserts a new
                            ' one in its place.
                            TableFormulaModule.UnProtectCode()
                            objApplication.Selection.Fields(1).Delete()
                            FieldtoText(fName, CellText)
                            Intro = 0
                        Else
                            ' A plain-text cell is passed whole to the one-argument overload,
                            ' which extracts the number.
                            TableFormulaModule.UnProtectCode()
                            FieldtoText(CellText)
                            PivotScalarCode = 0
                        End If
                    Else
                        Text_Val(cCell) = String.Empty
                        row_col_str(cCell) = iNumber
                        col_num(cCell) = TableNumber
                    End If
                    cCell = cCell + 1
                    ProgressBar1.Value = ProgressBar1.Value + 1
                Next TableNumber
            Next iNumber
            ' Returns the user to the selection captured before the loop.
            frt_doc_selRange.Select()
            ProgressBar1.Value = 0
            objApplication.ScreenUpdating = True
            ' The message collected over all cells is shown once, then replaced with a decoded
            ' base text for the next run.
            If Error_Adding_Format = True Then
                MsgBox(Num_Format_Message)
                Error_Adding_Format = False
                Num_Format_Message = Nothing
                Num_Format_Message = ResourceDecoder.DecryptString(708606778)
            End If
        Catch ex As Exception
            MessageBox.Show(ex.Message, ResourceDecoder.DecryptString(708588028), _
            MessageBoxButtons.OK, MessageBoxIcon.Error)
            objApplication.ScreenUpdating = True
        End Try
    End Sub
    ''' <summary>
    ''' Turns cell text into a numeric formula code. Minus signs, points and digits are kept; dollar
    ''' signs, commas, closing parentheses, spaces and non-breaking spaces (code 160) are dropped;
    ''' an opening parenthesis becomes a decoded string; a percent sign sets Percent_Sign; any other
    ''' character is counted in N_Val. For example, "12.5%" keeps "12.5" and becomes 0.125.
    ''' </summary>
    Private Sub FieldtoText(ByVal fName As String)
        Dim cText As String
        Dim c_Val As String = Nothing
        Dim C As Char
        Dim N_Val As Single = 0
        Dim text_Len As Single
        Dim x As Single
        Dim C_V As Single = 0
        Try
            ' cText cuts the last two characters and is used only in failure notes, but the loop
            ' below scans all of fName.
            cText = Strings.Left(fName, (Len(fName) - 2))
            text_Len = Len(fName)
            PivotScalarCode = 0
            N_Val = 0
            Percent_Sign = False
            If text_Len > 0 Then
                For x = 0 To (text_Len - 1)
                    C = fName(CInt(x))
                    C_V = Asc(C)
                    ' And binds tighter than Or, so this tests for code 45, for code 46, or for
                    ' the digit range 48 to 57.
                    If C_V = 45 Or C_V = 46 Or (C_V >= 48) And (C_V <= 57) Then
                        c_Val = c_Val & C
                    Else
                        If C_V = 36 Or C_V = 44 Or C_V = 41 Or C_V = 32 Or C_V = 160 Then
                        ElseIf C_V = 40 Then
                            c_Val = c_Val & ResourceDecoder.DecryptString(708576259)
                        ElseIf C_V = 37 Then
                            Percent_Sign = True
                        Else
                            N_Val = N_Val + 1
                        End If
                    End If
                Next
            End If
            ' More than three unrecognised characters mark the cell as not numeric, and a note
            ' with the cell reference and up to 18 characters of its text is added.
            If N_Val > 3 Then
                FormulaInserter.CaptureSingleCell()
                Num_Format_Message = Num_Format_Message & ResourceDecoder.DecryptString(708584561) & FormulaInserter._formulaReference & ResourceDecoder.DecryptString(708606704) & Strings.Left(cText, 18)
                Error_Adding_Format = True
                N_Val = 0
                Exit Sub
            ElseIf IsNumeric(c_Val) Then
                If Percent_Sign = True Then
                    c_Val = CStr(Val(c_Val) / 100)
                End If
                ' For the fourth format choice the value is scaled by 100 after any percent
                ' division, so "12.5%" turns back into 12.5.
                If NumFormatComboBox.Text = ResourceDecoder.DecryptString(708589693) Then
                    c_Val = CStr(Val(c_Val) * 100)
                End If
                ' Counts the characters after a decoded marker; for example, a marker at position
                ' 3 of a 6-character value leaves 3, which exceeds decimals "2" and sets
                ' Remove_Formatting_Message.
                Dim iZeros As Integer = InStr(Trim(c_Val), ResourceDecoder.DecryptString(708606714))
                If iZeros > 0 Then
                    If Len(c_Val) - iZeros > Val(DecimalsComboBox.Text) Then
                        Remove_Formatting_Message = True
                    End If
                End If
                ' A decoded prefix is added before the call; the overload treats a value equal to
                ' the prefix alone as a failure.
                c_Val = ResourceDecoder.DecryptString(708576879) & c_Val
                FieldtoText(c_Val, cText)
            Else
                FormulaInserter.CaptureSingleCell()
                Num_Format_Message = Num_Format_Message & ResourceDecoder.DecryptString(708584561) & FormulaInserter._formulaReference & ResourceDecoder.DecryptString(708606704) & Strings.Left(cText, 18)
                Error_Adding_Format = True
            End If
        Catch ex As Exception
            MessageBox.Show(ex.Message, ResourceDecoder.DecryptString(708588028), _
            MessageBoxButtons.OK, MessageBoxIcon.Error)
            objApplication.ScreenUpdating = True
        End Try
    End Sub
    ''' <summary>
    ''' Inserts a formula field with code c_Val and the picture in NumericFormatString. For a field
    ''' cell, the code is first reshaped when the picture or the original text holds a decoded
    ''' marker, and the new field is kept. For a plain cell, the field is replaced by its result
    ''' text, so the cell keeps static formatted text.
    ''' </summary>
    Private Sub FieldtoText(ByVal c_Val As String, ByVal cText As String)
        Dim myresult As String
        Dim myCode As Object = Nothing
        Dim myText As Object = Nothing
        Dim iParen As Integer
        Dim Parenth As Integer
        Try
            If c_Val <> ResourceDecoder.DecryptString(708576879) Then
                ' The cell is emptied so the new field is the only content.
                objApplication.Selection.Text = Nothing
                myCode = c_Val
                myText = NumericFormatString.Text
                If In_String_Table = True Then
                    If InStr(myText, ResourceDecoder.DecryptString(708577654)) <> 0 Then
                        iParen = 0
                        ' When the code lacks a decoded substring, it is rebuilt from the
                        ' character at the prefix position, a decoded insert, the rest of the code
                        ' and a decoded suffix. For example, with the prefix at position 1 this is
                        ' Mid(code, 1, 1), the insert, Mid(code, 2, Len) and the suffix.
                        If InStr(myCode, ResourceDecoder.DecryptString(708577662)) = 0 Then
                            iParen = InStr(myCode, ResourceDecoder.DecryptString(708576879))
                            myCode = Mid(myCode, iParen, 1) & ResourceDecoder.DecryptString(708577227) & Mid(myCode, _
                            (iParen + 1), (Len(myCode) - (iParen - 1))) & ResourceDecoder.DecryptString(708577643)
                        End If
                    End If
                    ' When the original field text also holds the marker, a code that already has
                    ' the suffix goes through a String method named by a decoded string, called
                    ' late-bound with two decoded arguments. Otherwise it is wrapped the same way
                    ' as above with a different decoded ending.
                    If InStr(cText, ResourceDecoder.DecryptString(708577654)) <> 0 Then
                        If InStr(myCode, ResourceDecoder.DecryptString(708577643)) <> 0 Then
                            myCode = CallByName(myCode, ResourceDecoder.DecryptString(708606690), CallType.Method, _
                            ResourceDecoder.DecryptString(708577643), ResourceDecoder.DecryptString(708576116))
                        Else
                            Parenth = InStr(myCode, ResourceDecoder.DecryptString(708576879))
                            myCode = Mid(myCode, Parenth, 1) & ResourceDecoder.DecryptString(708577227) & Mid(myCode, _
                            (Parenth + 1), (Len(myCode) - (Parenth - 1))) & ResourceDecoder.DecryptString(708606608)
                        End If
                    End If
                End If

                ' Word's InsertFormula takes the formula code and a number-format picture and
                ' inserts a field in the selection.
                objApplication.Selection.InsertFormula(myCode, myText)
                myCode = Nothing
                myText = Nothing
                ' The flag is reset here so the next cell starts as plain text unless
                ' FieldToString sets it again.
                If In_String_Table = True Then
                    In_String_Table = False
                    TableFormulaModule.InsertBookmarks()
                    objApplication.Selection.StartOf()
                Else
                    ' The whole cell is reselected so Fields(1) is the new field; its displayed
                    ' result replaces it as plain text.
                    objApplication.Selection.Cells(1).Select()
                    myresult = objApplication.Selection.Fields(1).Result.Text
                    objApplication.Selection.Fields(1).Delete()
                    objApplication.Selection.InsertAfter(myresult)
                    TableFormulaModule.InsertBookmarks()
                    objApplication.Selection.StartOf()
                End If
            Else
                ' A value holding only the prefix is recorded as a failure, and nothing is
                ' inserted.
                FormulaInserter.CaptureSingleCell()
                Num_Format_Message = Num_Format_Message & ResourceDecoder.DecryptString(708584561) & FormulaInserter._formulaReference
                Error_Adding_Format = True
            End If
        Catch ex As Exception
            MessageBox.Show(ex.Message, ResourceDecoder.DecryptString(708588028), _
            MessageBoxButtons.OK, MessageBoxIcon.Error)
            objApplication.ScreenUpdating = True
        End Try
    End Sub
    ''' <summary>
    ''' Polled by Timer1. When the pointer is inside the form and the form is not active, the form
    ''' takes focus; when the pointer is outside and the form is active, Word is activated.
    ''' </summary>
    Private Sub NumericFormatForm_MouseLeave()
        Dim active As Boolean
        Dim mp As Point
        Dim w As Boolean
        mp = MousePosition ' get current MousePosition 
        ' MousePosition and the form's edges are both in screen coordinates, and right and bottom
        ' are exclusive; for example, with Left 100 and Right 400, X = 400 counts as outside.
        w = (mp.X >= Me.Left) AndAlso (mp.Y >= Me.Top) AndAlso (mp.X < Me.Right) AndAlso (mp.Y < Me.Bottom)  'check whether the mouse position lies within the form boundaries 
        active = w ' if mouse pointer is within control boundaries then the value is true else false 
        Try
            If active = True Then
                If Me.WindowActive = False Then
                    Me.Focus()
                End If
            Else
                If Me.WindowActive = True Then
                    objApplication.Activate()
                End If
            End If
        Catch ex As Exception
            ' Stopping the timer before the error box keeps the same error from appearing again on
            ' every tick.
            Timer1.Enabled = False
            MessageBox.Show(ex.Message, ResourceDecoder.DecryptString(708588028), _
             MessageBoxButtons.OK, MessageBoxIcon.Error)
            objApplication.ScreenUpdating = True
            ' The form closes after the error, since its timer no longer runs.
            Me.Close()
        End Try
    End Sub

    ''' <summary>
    ''' Replays the recorded cells in order. Saved text with the prefix but no separator goes back
    ''' in as a formula with no picture; text with the separator is split into code and picture;
    ''' anything else is written back as plain text. Bookmark state is cleared after each cell.
    ''' </summary>
    Private Sub UndoButton1_Click()
        Dim cCell As Integer
        Dim myRange As Object = Nothing
        Dim myCode As Object = Nothing
        Try
            Dim Mytable As Word.Table = _
            objApplication.Selection.Tables(1)
            ' The progress bar starts full and counts down one step per restored cell.
            ProgressBar1.Maximum = CellsTotal
            ProgressBar1.Value = CellsTotal
            objApplication.ScreenUpdating = False
            For cCell = 0 To CellsTotal - 1
                Mytable.Cell(row_col_str(cCell), _
                col_num(cCell)).Select()
                Dim intro, IntroCode As Integer
                ' Positions are taken in the trimmed text and decide which of the three restore
                ' paths is used.
                intro = InStr(Trim(Text_Val(cCell)), ResourceDecoder.DecryptString(708576879))
                IntroCode = InStr(Trim(Text_Val(cCell)), ResourceDecoder.DecryptString(708584047))
                TableFormulaModule.UnProtectCode()
                If intro > 0 AndAlso IntroCode = 0 Then
                    objApplication.Selection.Range.Text = String.Empty
                    myCode = Text_Val(cCell)
                    objApplication.Selection.InsertFormula(myCode)
                    TableFormulaModule.InsertBookmarks()
                Else

                    If IntroCode > 0 Then
                        objApplication.Selection.Range.Text = String.Empty
                        myCode = Trim(Strings.Left(Text_Val(cCell), (IntroCode - 1)))
                        ' The picture starts two characters after the separator because Mid is
                        ' 1-based; a separator at 9 gives text from position 11 on. Quote
                        ' characters are then removed through a late-bound String method named by
                        ' a decoded string.
                        myRange = Trim(Mid(Text_Val(cCell), (IntroCode + 2)))
                        myRange = CallByName(myRange, ResourceDecoder.DecryptString(708606620), CallType.Method, _
                         """"c, String.Empty)
                        objApplication.Selection.InsertFormula(myCode, myRange)
                        TableFormulaModule.InsertBookmarks()
                        myCode = Nothing
                        myRange = Nothing
                    Else
                        objApplication.Selection.Range.Text = Text_Val(cCell)
                        TableFormulaModule.InsertBookmarks()
                    End If
                End If
                ' Shared bookmark state is reset so the next cell's InsertBookmarks starts empty.
                TableFormulaModule._bookmarkCount = 0
                TableFormulaModule._hasBookmarks = False
                TableFormulaModule._bookmarkNames = Nothing
                ProgressBar1.Value = ProgressBar1.Value - 1
            Next cCell
            frt_doc_selRange.Select()
            objApplication.ScreenUpdating = True
        Catch ex As Exception
            MessageBox.Show(ex.Message, ResourceDecoder.DecryptString(708588028), _
            MessageBoxButtons.OK, MessageBoxIcon.Error)
            objApplication.ScreenUpdating = True
        End Try
    End Sub
    ''' <summary>
    ''' Asks whether to keep values whose digits exceed the chosen decimals. No restores every cell
    ''' at once and drops the saved texts; Yes keeps the result and shows the undo button. Both
    ''' answers clear the question flag.
    ''' </summary>
    Private Sub RemoveFormatting_Click()
        Try
            Dim myValue As String
            myValue = ResourceDecoder.DecryptString(708606602)
            Dim myCaption As String = ResourceDecoder.DecryptString(708585161)
            Dim res As DialogResult = _
            MessageBox.Show(myValue, myCaption, MessageBoxButtons.YesNo, _
              MessageBoxIcon.Warning)
            If res = DialogResult.No Then
                UndoButton1_Click()
                Default_Text_Values = True
                UndoButton1.Visible = False
                Text_Val = Nothing
                Remove_Formatting_Message = False
                Exit Sub
            Else
                Default_Text_Values = False
                UndoButton1.Visible = True
                Remove_Formatting_Message = False
            End If
        Catch ex As Exception
            MessageBox.Show(ex.Message, ResourceDecoder.DecryptString(708588028), _
            MessageBoxButtons.OK, MessageBoxIcon.Error)
            objApplication.ScreenUpdating = True
        End Try
    End Sub

    Private Sub NotInTableMessage()
        Try
            Dim myValue As String
            myValue = ResourceDecoder.DecryptString(708606579)
            Dim myCaption As String = ResourceDecoder.DecryptString(708585161)
            MessageBox.Show(myValue, myCaption, MessageBoxButtons.OK, MessageBoxIcon.Information)
        Catch ex As Exception
            MessageBox.Show(ex.Message, ResourceDecoder.DecryptString(708588028), _
            MessageBoxButtons.OK, MessageBoxIcon.Error)
            objApplication.ScreenUpdating = True
        End Try
    End Sub
    ''' <summary>
    ''' Checks that the current table still holds the last recorded cell: its row count must reach
    ''' that cell's row and its column count that cell's column. For example, a last cell at row 5
    ''' against a 4-row table sets SelectTableAllwed to False.
    ''' </summary>
    Private Sub DecimalsComboBox_Click()
        Dim cCell As Integer
        Dim rowsCount As Integer
        Dim ColumnsCount As Integer
        cCell = CellsTotal
        ' These reads sit outside the Try, so an error here goes to the caller's handler, which
        ' first makes sure the selection is in a table.
        rowsCount = objApplication.Selection.Tables(1).Rows.Count
        ColumnsCount = objApplication.Selection.Tables(1).Columns.Count
        Try
            If rowsCount >= row_col_str(cCell - 1) Then
                If ColumnsCount >= col_num(cCell - 1) Then
                    SelectTableAllwed = True
                    Exit Sub
                End If
            End If
            SelectTableAllwed = False
        Catch ex As Exception
            MessageBox.Show(ex.Message, ResourceDecoder.DecryptString(708588028), _
            MessageBoxButtons.OK, MessageBoxIcon.Error)
            objApplication.ScreenUpdating = True
        End Try
    End Sub

    ''' <summary>
    ''' Message shown by the undo handler when the table no longer holds the recorded cells.
    ''' </summary>
    Private Sub UndoButton2_Click()
        Try
            Dim myValue As String
            myValue = ResourceDecoder.DecryptString(708607389)
            Dim myCaption As String = ResourceDecoder.DecryptString(708585161)
            MessageBox.Show(myValue, myCaption, MessageBoxButtons.OK, MessageBoxIcon.Information)
        Catch ex As Exception
            MessageBox.Show(ex.Message, ResourceDecoder.DecryptString(708588028), _
            MessageBoxButtons.OK, MessageBoxIcon.Error)
            objApplication.ScreenUpdating = True
        End Try
    End Sub

    ''' <summary>
    ''' Refuses to run outside a table, rewrites the cells, then saves the three choices into the NF
    ''' settings set that Load reads when NF_Q1 is True.
    ''' </summary>
    Private Sub EnterButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles EnterButton.Click
        Try
            If objApplication.Selection.Information(Word.WdInformation.wdWithInTable) = False Then
                Dim myMsg As String = _
                ResourceDecoder.DecryptString(708607230)
                Dim myCaption As String = ResourceDecoder.DecryptString(708584957)
                MessageBox.Show(myMsg, myCaption, _
                MessageBoxButtons.OK, MessageBoxIcon.Information)
                Exit Sub
            End If
            FieldToString()
            SettingsAccess.GetSettings().NumericFormatNF = NumFormatComboBox.Text
            SettingsAccess.GetSettings().NumericStringNF = NumericFormatString.Text
            SettingsAccess.GetSettings().DecimalSettingNF = DecimalsComboBox.Text
            ' When values were rounded, the question decides the undo button and
            ' Default_Text_Values, so the lines below are skipped.
            If Remove_Formatting_Message = True Then
                RemoveFormatting_Click()
                Exit Sub
            End If
            Default_Text_Values = False
            UndoButton1.Visible = True
        Catch ex As Exception
            MessageBox.Show(ex.Message, ResourceDecoder.DecryptString(708588028), _
            MessageBoxButtons.OK, MessageBoxIcon.Error)
            objApplication.ScreenUpdating = True
        End Try
    End Sub
    ''' <summary>
    ''' Each format menu item, here and in the next four handlers, copies its text into the format
    ''' box and reruns the refresh, so the picture and the decimals visibility follow the new
    ''' choice.
    ''' </summary>
    Private Sub NumFormatComboBox_Click(ByVal sender As Object, ByVal e As EventArgs) Handles KryptonContextMenuItem1.Click
        Try
            NumFormatComboBox.Text = KryptonContextMenuItem1.Text
            NumFormatComboBox_Click()
        Catch ex As Exception
            MessageBox.Show(ex.Message, ResourceDecoder.DecryptString(708588028), _
             MessageBoxButtons.OK, MessageBoxIcon.Error)
            objApplication.ScreenUpdating = True
        End Try
    End Sub

    Private Sub NumFormatComboBox_Click1(ByVal sender As Object, ByVal e As EventArgs) Handles KryptonContextMenuItem2.Click
        Try
            NumFormatComboBox.Text = KryptonContextMenuItem2.Text
            NumFormatComboBox_Click()
        Catch ex As Exception
            MessageBox.Show(ex.Message, ResourceDecoder.DecryptString(708588028), _
            MessageBoxButtons.OK, MessageBoxIcon.Error)
            objApplication.ScreenUpdating = True
        End Try
    End Sub

    Private Sub NumFormatComboBox_Click2(ByVal sender As Object, ByVal e As EventArgs) Handles KryptonContextMenuItem3.Click
        Try
            NumFormatComboBox.Text = KryptonContextMenuItem3.Text
            NumFormatComboBox_Click()
        Catch ex As Exception
            MessageBox.Show(ex.Message, ResourceDecoder.DecryptString(708588028), _
            MessageBoxButtons.OK, MessageBoxIcon.Error)
            objApplication.ScreenUpdating = True
        End Try
    End Sub

    Private Sub NumFormatComboBox_Click3(ByVal sender As Object, ByVal e As EventArgs) Handles KryptonContextMenuItem4.Click
        Try
            NumFormatComboBox.Text = KryptonContextMenuItem4.Text
            NumFormatComboBox_Click()
        Catch ex As Exception
            MessageBox.Show(ex.Message, ResourceDecoder.DecryptString(708588028), _
            MessageBoxButtons.OK, MessageBoxIcon.Error)
            objApplication.ScreenUpdating = True
        End Try
    End Sub

    Private Sub NumFormatComboBox_Click4(ByVal sender As Object, ByVal e As EventArgs) Handles KryptonContextMenuItem5.Click
        Try
            NumFormatComboBox.Text = KryptonContextMenuItem5.Text
            NumFormatComboBox_Click()
        Catch ex As Exception
            MessageBox.Show(ex.Message, ResourceDecoder.DecryptString(708588028), _
            MessageBoxButtons.OK, MessageBoxIcon.Error)
            objApplication.ScreenUpdating = True
        End Try
    End Sub
    ''' <summary>
    ''' Each decimals menu item, here and in the next six handlers, sets the decimal count and
    ''' reruns the format refresh, because the picture's Labels column is that count.
    ''' </summary>
    Private Sub DecimalsComboBox_Click(ByVal sender As Object, ByVal e As EventArgs) Handles KryptonContextMenuItem6.Click
        Try
            DecimalsComboBox.Text = KryptonContextMenuItem6.Text
            NumFormatComboBox_Click()
        Catch ex As Exception
            MessageBox.Show(ex.Message, ResourceDecoder.DecryptString(708588028), _
             MessageBoxButtons.OK, MessageBoxIcon.Error)
            objApplication.ScreenUpdating = True
        End Try
    End Sub

    Private Sub DecimalsComboBox_Click1(ByVal sender As Object, ByVal e As EventArgs) Handles KryptonContextMenuItem7.Click
        Try
            DecimalsComboBox.Text = KryptonContextMenuItem7.Text
            NumFormatComboBox_Click()
        Catch ex As Exception
            MessageBox.Show(ex.Message, ResourceDecoder.DecryptString(708588028), _
            MessageBoxButtons.OK, MessageBoxIcon.Error)
            objApplication.ScreenUpdating = True
        End Try
    End Sub

    Private Sub DecimalsComboBox_Click2(ByVal sender As Object, ByVal e As EventArgs) Handles KryptonContextMenuItem8.Click
        Try
            DecimalsComboBox.Text = KryptonContextMenuItem8.Text
            NumFormatComboBox_Click()
        Catch ex As Exception
            MessageBox.Show(ex.Message, ResourceDecoder.DecryptString(708588028), _
            MessageBoxButtons.OK, MessageBoxIcon.Error)
            objApplication.ScreenUpdating = True
        End Try
    End Sub

    Private Sub DecimalsComboBox_Click3(ByVal sender As Object, ByVal e As EventArgs) Handles KryptonContextMenuItem9.Click
        Try
            DecimalsComboBox.Text = KryptonContextMenuItem9.Text
            NumFormatComboBox_Click()
        Catch ex As Exception
            MessageBox.Show(ex.Message, ResourceDecoder.DecryptString(708588028), _
            MessageBoxButtons.OK, MessageBoxIcon.Error)
            objApplication.ScreenUpdating = True
        End Try
    End Sub

    Private Sub DecimalsComboBox_Click4(ByVal sender As Object, ByVal e As EventArgs) Handles KryptonContextMenuItem10.Click
        Try
            DecimalsComboBox.Text = KryptonContextMenuItem10.Text
            NumFormatComboBox_Click()
        Catch ex As Exception
            MessageBox.Show(ex.Message, ResourceDecoder.DecryptString(708588028), _
            MessageBoxButtons.OK, MessageBoxIcon.Error)
            objApplication.ScreenUpdating = True
        End Try
    End Sub

    Private Sub DecimalsComboBox_Click5(ByVal sender As Object, ByVal e As EventArgs) Handles KryptonContextMenuItem11.Click
        Try
            DecimalsComboBox.Text = KryptonContextMenuItem11.Text
            NumFormatComboBox_Click()
        Catch ex As Exception
            MessageBox.Show(ex.Message, ResourceDecoder.DecryptString(708588028), _
            MessageBoxButtons.OK, MessageBoxIcon.Error)
            objApplication.ScreenUpdating = True
        End Try
    End Sub

    Private Sub DecimalsComboBox_Click6(ByVal sender As Object, ByVal e As EventArgs) Handles KryptonContextMenuItem12.Click
        Try
            DecimalsComboBox.Text = KryptonContextMenuItem12.Text
            NumFormatComboBox_Click()
        Catch ex As Exception
            MessageBox.Show(ex.Message, ResourceDecoder.DecryptString(708588028), _
            MessageBoxButtons.OK, MessageBoxIcon.Error)
            objApplication.ScreenUpdating = True
        End Try
    End Sub

    ''' <summary>
    ''' Restores only when the selection is in a table and that table still holds every recorded
    ''' cell; afterwards the button is hidden and the saved texts count as used.
    ''' </summary>
    Private Sub UndoButton1_Click(ByVal sender As Object, ByVal e As EventArgs) Handles UndoButton1.Click
        Try
            objApplication.ScreenUpdating = False
            If objApplication.Selection.Range.Information(Word.WdInformation.wdWithInTable) = False Then
                objApplication.ScreenUpdating = True
                NotInTableMessage()
                Exit Sub
            End If
            DecimalsComboBox_Click()
            If SelectTableAllwed = False Then
                objApplication.ScreenUpdating = True
                UndoButton2_Click()
                Exit Sub
            End If
            UndoButton1_Click()
            UndoButton1.Visible = False
            Default_Text_Values = True
            EnterButton.Focus()
            objApplication.ScreenUpdating = True
        Catch ex As Exception
            MessageBox.Show(ex.Message, ResourceDecoder.DecryptString(708588028), _
            MessageBoxButtons.OK, MessageBoxIcon.Error)
            objApplication.ScreenUpdating = True
        End Try
    End Sub

    ''' <summary>
    ''' Opens the same help file and topic that the F1 help provider uses.
    ''' </summary>
    Private Sub HelpLabel_Click(ByVal sender As Object, ByVal e As EventArgs) Handles HelpLabel.Click
        Try
            Help.ShowHelp(Me, LicenseModule.InstallPath & _
                 ResourceDecoder.DecryptString(708584047) & LicenseModule.KeyPath, _
                HelpNavigator.Topic, ResourceDecoder.DecryptString(708606751))
        Catch ex As Exception
            MessageBox.Show(ex.Message, ResourceDecoder.DecryptString(708588028), _
        MessageBoxButtons.OK, MessageBoxIcon.Error)
            objApplication.ScreenUpdating = True
        End Try
    End Sub

End Class
