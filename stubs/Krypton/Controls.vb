' Stands in for the controls of ComponentFactory.Krypton.Toolkit (Krypton Toolkit 4.x) that the
' designers and forms use. Each derives from its WinForms counterpart and keeps the Krypton-only
' members the files set or read; palette fonts and colours of the common and normal states are
' applied to the control, the other states are held. Values.Text is the control's Text.
Imports System.ComponentModel
Imports System.Windows.Forms

Namespace ComponentFactory.Krypton.Toolkit

    Public Class KryptonForm
        Inherits Form

        ''' <summary>
        ''' Only held in this stub, and the form keeps the standard Windows frame and caption. A
        ''' Krypton form draws its own caption and border from the palette.
        ''' </summary>
        Private ReadOnly _stateCommon As New PaletteFormRedirect(Nothing)
        Private _windowActive As Boolean

        ''' <summary>True while the form is the active window.</summary>
        Public ReadOnly Property WindowActive As Boolean
            Get
                Return _windowActive
            End Get
        End Property

        Public ReadOnly Property StateCommon As PaletteFormRedirect
            Get
                Return _stateCommon
            End Get
        End Property

        Protected Overrides Sub OnActivated(ByVal e As EventArgs)
            _windowActive = True
            MyBase.OnActivated(e)
        End Sub

        Protected Overrides Sub OnDeactivate(ByVal e As EventArgs)
            _windowActive = False
            MyBase.OnDeactivate(e)
        End Sub
    End Class

    Public Class KryptonPanel
        Inherits Panel
        Implements ISupportInitialize

        Public Sub BeginInit() Implements ISupportInitialize.BeginInit
        End Sub

        Public Sub EndInit() Implements ISupportInitialize.EndInit
        End Sub
    End Class

    ''' <summary>The panel inside a KryptonGroup.</summary>
    Public NotInheritable Class KryptonGroupPanel
        Inherits KryptonPanel

        Friend Sub New()
        End Sub
    End Class

    ''' <summary>Panel1 and Panel2 of a KryptonSplitContainer.</summary>
    Public NotInheritable Class KryptonSplitterPanel
        Inherits KryptonPanel

        Friend Sub New()
        End Sub
    End Class

    ''' <summary>A panel with a border (unless StateCommon.Border.Draw is False) around its Panel,
    ''' which holds the contents.</summary>
    Public Class KryptonGroup
        Inherits Panel
        Implements ISupportInitialize

        Private ReadOnly _panel As New KryptonGroupPanel()
        Private _groupBackStyle As PaletteBackStyle

        Public Sub New()
            StateCommon = New PaletteDoubleRedirect(AddressOf ApplyPalette)
            BorderStyle = BorderStyle.FixedSingle
            _panel.Dock = DockStyle.Fill
            Controls.Add(_panel)
        End Sub

        Public ReadOnly Property Panel As KryptonGroupPanel
            Get
                Return _panel
            End Get
        End Property

        Public ReadOnly Property StateCommon As PaletteDoubleRedirect

        Public Property GroupBackStyle As PaletteBackStyle
            Get
                Return _groupBackStyle
            End Get
            Set(ByVal value As PaletteBackStyle)
                ' Only stored in this stub. In Krypton, GroupBackStyle picks the background style
                ' the group paints with.
                _groupBackStyle = value
            End Set
        End Property

        Public Sub BeginInit() Implements ISupportInitialize.BeginInit
        End Sub

        Public Sub EndInit() Implements ISupportInitialize.EndInit
        End Sub

        Private Sub ApplyPalette()
            BorderStyle = If(StateCommon.Border.Draw = InheritBool.False, BorderStyle.None, BorderStyle.FixedSingle)
        End Sub
    End Class

    ''' <summary>A SplitContainer whose Panel1 and Panel2 are KryptonSplitterPanels (each fills the
    ''' SplitContainer's own panel).</summary>
    Public Class KryptonSplitContainer
        Inherits SplitContainer

        Private ReadOnly _panel1 As New KryptonSplitterPanel()
        Private ReadOnly _panel2 As New KryptonSplitterPanel()

        Public Sub New()
            _panel1.Dock = DockStyle.Fill
            _panel2.Dock = DockStyle.Fill
            MyBase.Panel1.Controls.Add(_panel1)
            MyBase.Panel2.Controls.Add(_panel2)
        End Sub

        Public Shadows ReadOnly Property Panel1 As KryptonSplitterPanel
            Get
                Return _panel1
            End Get
        End Property

        Public Shadows ReadOnly Property Panel2 As KryptonSplitterPanel
            Get
                Return _panel2
            End Get
        End Property
    End Class

    Public Class KryptonLabel
        Inherits Label

        Private _orientation As VisualOrientation = VisualOrientation.Top

        Public Sub New()
            Values = New LabelValues(Me)
            StateCommon = New PaletteContent(AddressOf ApplyPalette)
            StateNormal = New PaletteContent(AddressOf ApplyPalette)
            AutoSize = True
        End Sub

        Public ReadOnly Property Values As LabelValues

        Public ReadOnly Property StateCommon As PaletteContent

        Public ReadOnly Property StateNormal As PaletteContent

        ''' <summary>Left and Right draw the text turned, reading up or down.</summary>
        Public Property Orientation As VisualOrientation
            Get
                Return _orientation
            End Get
            Set(ByVal value As VisualOrientation)
                _orientation = value
                If AutoSize Then Size = PreferredSize
                Invalidate()
            End Set
        End Property

        Public Overrides Function GetPreferredSize(ByVal proposedSize As Size) As Size
            Dim s As Size = MyBase.GetPreferredSize(proposedSize)
            If _orientation = VisualOrientation.Left OrElse _orientation = VisualOrientation.Right Then Return New Size(s.Height, s.Width)
            Return s
        End Function

        Protected Overrides Sub OnPaint(ByVal e As PaintEventArgs)
            If _orientation = VisualOrientation.Top Then
                MyBase.OnPaint(e)
                Return
            End If
            Dim area As Rectangle = PaletteApply.Turn(e.Graphics, ClientSize, _orientation)
            Using brush As New SolidBrush(ForeColor), format As New StringFormat()
                format.LineAlignment = StringAlignment.Center
                e.Graphics.DrawString(Text, Font, brush, area, format)
            End Using
        End Sub

        Private Sub ApplyPalette()
            Dim f As Font = PaletteApply.FirstFont(StateNormal.ShortText.Font, StateCommon.ShortText.Font)
            If f IsNot Nothing Then Font = f
            Dim c As Color = PaletteApply.FirstColor(StateNormal.ShortText.Color1, StateCommon.ShortText.Color1)
            If Not c.IsEmpty Then ForeColor = c
            Dim align As PaletteRelativeAlign = If(StateNormal.ShortText.TextH <> PaletteRelativeAlign.Inherit, StateNormal.ShortText.TextH, StateCommon.ShortText.TextH)
            Select Case align
                Case PaletteRelativeAlign.Near
                    TextAlign = ContentAlignment.MiddleLeft
                Case PaletteRelativeAlign.Center
                    TextAlign = ContentAlignment.MiddleCenter
                Case PaletteRelativeAlign.Far
                    TextAlign = ContentAlignment.MiddleRight
            End Select
        End Sub
    End Class

    ''' <summary>A header bar: Values.Heading (the Text) and Values.Description, drawn along the
    ''' Orientation.</summary>
    Public Class KryptonHeader
        Inherits Label

        Private _headerStyle As HeaderStyle = HeaderStyle.Primary
        Private _orientation As VisualOrientation = VisualOrientation.Top

        Public Sub New()
            Values = New HeaderValues(Me)
            StateCommon = New PaletteHeaderRedirect(AddressOf Invalidate)
            Text = "Heading"
            ' In this stub the header background is a fixed system colour painted through
            ' BackColor. Krypton paints the header background from its palette instead.
            BackColor = SystemColors.GradientActiveCaption
        End Sub

        Public ReadOnly Property Values As HeaderValues

        Public ReadOnly Property StateCommon As PaletteHeaderRedirect

        Public Property HeaderStyle As HeaderStyle
            Get
                Return _headerStyle
            End Get
            Set(ByVal value As HeaderStyle)
                ' Only stored in this stub, so the header looks the same for every style. In
                ' Krypton, HeaderStyle selects the palette styling the header is drawn with.
                _headerStyle = value
            End Set
        End Property

        Public Property Orientation As VisualOrientation
            Get
                Return _orientation
            End Get
            Set(ByVal value As VisualOrientation)
                _orientation = value
                Invalidate()
            End Set
        End Property

        Protected Overrides Sub OnPaint(ByVal e As PaintEventArgs)
            Dim g As Graphics = e.Graphics
            Dim area As Rectangle = PaletteApply.Turn(g, ClientSize, _orientation)
            Dim x As Single = area.X + 2
            If Values.Image IsNot Nothing Then
                g.DrawImage(Values.Image, x, area.Y + (area.Height - Values.Image.Height) \ 2)
                x += Values.Image.Width + 2
            End If
            Dim headingFont As Font = If(StateCommon.Content.ShortText.Font, Font)
            Dim descriptionFont As Font = If(StateCommon.Content.LongText.Font, Font)
            Using brush As New SolidBrush(ForeColor), format As New StringFormat(StringFormatFlags.NoWrap)
                format.LineAlignment = StringAlignment.Center
                format.Trimming = StringTrimming.EllipsisCharacter
                g.DrawString(Text, headingFont, brush, New RectangleF(x, area.Y, Math.Max(0, area.Right - x), area.Height), format)
                x += g.MeasureString(Text, headingFont).Width + 6
                If Not String.IsNullOrEmpty(Values.Description) AndAlso x < area.Right Then
                    g.DrawString(Values.Description, descriptionFont, brush, New RectangleF(x, area.Y, area.Right - x, area.Height), format)
                End If
            End Using
        End Sub
    End Class

    Public Class KryptonButton
        Inherits Button

        Private _kryptonContextMenu As KryptonContextMenu

        Public Sub New()
            Values = New ButtonValues(Me)
            StateCommon = New PaletteTripleRedirect(AddressOf ApplyPalette)
            StateNormal = New PaletteTriple(AddressOf ApplyPalette)
            StateTracking = New PaletteTriple(Nothing)
            OverrideDefault = New PaletteTripleRedirect(Nothing)
        End Sub

        Public ReadOnly Property Values As ButtonValues

        Public ReadOnly Property StateCommon As PaletteTripleRedirect

        Public ReadOnly Property StateNormal As PaletteTriple

        Public ReadOnly Property StateTracking As PaletteTriple

        Public ReadOnly Property OverrideDefault As PaletteTripleRedirect

        ''' <summary>Shown when the button is right-clicked.</summary>
        Public Property KryptonContextMenu As KryptonContextMenu
            Get
                Return _kryptonContextMenu
            End Get
            Set(ByVal value As KryptonContextMenu)
                _kryptonContextMenu = value
            End Set
        End Property

        Protected Overrides Sub OnMouseUp(ByVal e As MouseEventArgs)
            MyBase.OnMouseUp(e)
            If e.Button = MouseButtons.Right AndAlso _kryptonContextMenu IsNot Nothing Then
                _kryptonContextMenu.ShowFor(Me, e.Location)
            End If
        End Sub

        Private Sub ApplyPalette()
            PaletteApply.ApplyTriple(Me, StateNormal, StateCommon)
        End Sub
    End Class

    ''' <summary>A button with a drop arrow that shows its KryptonContextMenu below it: on any click
    ''' when Splitter is False, on a click on the arrow part when Splitter is True (a click on the
    ''' rest raises Click).</summary>
    Public Class KryptonDropButton
        Inherits Button

        Private Const ArrowWidth As Integer = 14
        Private _kryptonContextMenu As KryptonContextMenu
        Private _splitter As Boolean = True
        Private _arrowPressed As Boolean

        Public Sub New()
            Values = New ButtonValues(Me)
            StateCommon = New PaletteTripleRedirect(AddressOf ApplyPalette)
            StateNormal = New PaletteTriple(AddressOf ApplyPalette)
            StateTracking = New PaletteTriple(Nothing)
            StatePressed = New PaletteTriple(Nothing)
            Padding = New Padding(0, 0, ArrowWidth, 0)
        End Sub

        Public ReadOnly Property Values As ButtonValues

        Public ReadOnly Property StateCommon As PaletteTripleRedirect

        Public ReadOnly Property StateNormal As PaletteTriple

        Public ReadOnly Property StateTracking As PaletteTriple

        Public ReadOnly Property StatePressed As PaletteTriple

        Public Property Splitter As Boolean
            Get
                Return _splitter
            End Get
            Set(ByVal value As Boolean)
                _splitter = value
                Invalidate()
            End Set
        End Property

        Public Property KryptonContextMenu As KryptonContextMenu
            Get
                Return _kryptonContextMenu
            End Get
            Set(ByVal value As KryptonContextMenu)
                _kryptonContextMenu = value
            End Set
        End Property

        Protected Overrides Sub OnMouseDown(ByVal e As MouseEventArgs)
            _arrowPressed = e.X >= Width - ArrowWidth
            MyBase.OnMouseDown(e)
        End Sub

        Protected Overrides Sub OnClick(ByVal e As EventArgs)
            Dim arrow As Boolean = _arrowPressed
            _arrowPressed = False
            If _kryptonContextMenu IsNot Nothing AndAlso (Not _splitter OrElse arrow) Then
                _kryptonContextMenu.ShowFor(Me, New Point(0, Height))
            Else
                MyBase.OnClick(e)
            End If
        End Sub

        Protected Overrides Sub OnPaint(ByVal e As PaintEventArgs)
            MyBase.OnPaint(e)
            Dim x As Integer = Width - ArrowWidth \ 2 - 3
            Dim y As Integer = Height \ 2 - 1
            Using brush As New SolidBrush(If(Enabled, ForeColor, SystemColors.GrayText))
                e.Graphics.FillPolygon(brush, New Point() {New Point(x - 3, y), New Point(x + 4, y), New Point(x, y + 4)})
            End Using
            If _splitter Then
                e.Graphics.DrawLine(SystemPens.ControlDark, Width - ArrowWidth, 4, Width - ArrowWidth, Height - 5)
            End If
        End Sub

        Private Sub ApplyPalette()
            PaletteApply.ApplyTriple(Me, StateNormal, StateCommon)
        End Sub
    End Class

    Public Class KryptonRadioButton
        Inherits RadioButton

        Public Sub New()
            Values = New LabelValues(Me)
        End Sub

        Public ReadOnly Property Values As LabelValues
    End Class

    Public Class KryptonTextBox
        Inherits TextBox

        Public Sub New()
            StateCommon = New PaletteInputControlTripleRedirect(AddressOf ApplyPalette)
            StateNormal = New PaletteInputControlTripleStates(AddressOf ApplyPalette)
            StateActive = New PaletteInputControlTripleStates(Nothing)
            StateDisabled = New PaletteInputControlTripleStates(Nothing)
        End Sub

        ''' <summary>The text box itself.</summary>
        Public ReadOnly Property TextBox As System.Windows.Forms.TextBox
            Get
                ' In this stub the property gives back the control itself. In Krypton,
                ' KryptonTextBox is a container, and TextBox gives the inner WinForms TextBox it
                ' hosts.
                Return Me
            End Get
        End Property

        Public ReadOnly Property StateCommon As PaletteInputControlTripleRedirect

        Public ReadOnly Property StateNormal As PaletteInputControlTripleStates

        Public ReadOnly Property StateActive As PaletteInputControlTripleStates

        Public ReadOnly Property StateDisabled As PaletteInputControlTripleStates

        Private Sub ApplyPalette()
            Dim f As Font = PaletteApply.FirstFont(StateNormal.Content.Font, StateCommon.Content.Font)
            If f IsNot Nothing Then Font = f
            Dim c As Color = PaletteApply.FirstColor(StateNormal.Back.Color1, StateCommon.Back.Color1)
            If Not c.IsEmpty Then BackColor = c
        End Sub
    End Class

    Public Class KryptonListBox
        Inherits ListBox

        Public Sub New()
            StateCommon = New PaletteListStateRedirect(AddressOf ApplyPalette)
            StateNormal = New PaletteListState(AddressOf ApplyPalette)
            StateTracking = New PaletteListItemTriple(Nothing)
            StatePressed = New PaletteListItemTriple(Nothing)
        End Sub

        ''' <summary>The list box itself.</summary>
        Public ReadOnly Property ListBox As System.Windows.Forms.ListBox
            Get
                ' In this stub the property gives back the control itself. In Krypton,
                ' KryptonListBox is a container, and ListBox gives the inner WinForms ListBox it
                ' hosts.
                Return Me
            End Get
        End Property

        Public ReadOnly Property StateCommon As PaletteListStateRedirect

        Public ReadOnly Property StateNormal As PaletteListState

        Public ReadOnly Property StateTracking As PaletteListItemTriple

        Public ReadOnly Property StatePressed As PaletteListItemTriple

        Private Sub ApplyPalette()
            Dim f As Font = PaletteApply.FirstFont(StateNormal.Item.Content.ShortText.Font, StateCommon.Item.Content.ShortText.Font)
            If f IsNot Nothing Then Font = f
        End Sub
    End Class

    ''' <summary>The item fonts set in the states belong to the drop-down list; they are held.</summary>
    Public Class KryptonComboBox
        Inherits ComboBox
        Implements ISupportInitialize

        Private ReadOnly _stateCommon As New PaletteComboBoxRedirect(Nothing)
        Private ReadOnly _stateNormal As New PaletteComboBoxStates(Nothing)
        Private ReadOnly _stateTracking As New PaletteComboBoxJustItemStates(Nothing)

        Public ReadOnly Property StateCommon As PaletteComboBoxRedirect
            Get
                Return _stateCommon
            End Get
        End Property

        Public ReadOnly Property StateNormal As PaletteComboBoxStates
            Get
                Return _stateNormal
            End Get
        End Property

        Public ReadOnly Property StateTracking As PaletteComboBoxJustItemStates
            Get
                Return _stateTracking
            End Get
        End Property

        Public Sub BeginInit() Implements ISupportInitialize.BeginInit
        End Sub

        Public Sub EndInit() Implements ISupportInitialize.EndInit
        End Sub
    End Class

End Namespace
