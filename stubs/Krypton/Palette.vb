' Stands in for the palette state and values classes of ComponentFactory.Krypton.Toolkit
' (Krypton Toolkit 4.x) that the designers reach through the controls (StateCommon, StateNormal,
' StateTracking, StatePressed, StateActive, StateDisabled, OverrideDefault, Values, LabelStyles):
' get-only objects made with their owner, whose leaves hold what is set. When a leaf changes, the
' owner is told (the changed action), so that a control can apply a font or colour to itself.
Imports System.Windows.Forms

Namespace ComponentFactory.Krypton.Toolkit

    ' ----- values -----

    ''' <summary>Values of KryptonButton and KryptonDropButton: Text is the control's Text.</summary>
    Public Class ButtonValues
        ''' <summary>
        ''' Only Text is held here, read from and written to the owner control; Krypton's
        ''' ButtonValues also carries ExtraText and Image, which this stub lacks.
        ''' </summary>
        Private ReadOnly _owner As Control

        Friend Sub New(ByVal owner As Control)
            _owner = owner
        End Sub

        Public Property Text As String
            Get
                Return _owner.Text
            End Get
            Set(ByVal value As String)
                _owner.Text = value
            End Set
        End Property
    End Class

    ''' <summary>Values of KryptonLabel and KryptonRadioButton: Text is the control's Text.</summary>
    Public Class LabelValues
        Inherits ButtonValues

        Friend Sub New(ByVal owner As Control)
            MyBase.New(owner)
        End Sub
    End Class

    ''' <summary>Values of KryptonHeader: Heading is the control's Text; Description and Image are
    ''' drawn beside it.</summary>
    Public Class HeaderValues
        Private ReadOnly _owner As Control
        Private _description As String = "Description"
        Private _image As Image

        Friend Sub New(ByVal owner As Control)
            _owner = owner
        End Sub

        Public Property Heading As String
            Get
                Return _owner.Text
            End Get
            Set(ByVal value As String)
                _owner.Text = value
            End Set
        End Property

        Public Property Description As String
            Get
                Return _description
            End Get
            Set(ByVal value As String)
                _description = value
                _owner.Invalidate()
            End Set
        End Property

        Public Property Image As Image
            Get
                Return _image
            End Get
            Set(ByVal value As Image)
                _image = value
                _owner.Invalidate()
            End Set
        End Property
    End Class

    ' ----- leaves -----

    Public Class PaletteContentText
        Private ReadOnly _changed As Action
        Private _font As Font
        Private _color1 As Color = Color.Empty
        Private _colorStyle As PaletteColorStyle = PaletteColorStyle.Inherit
        Private _textH As PaletteRelativeAlign = PaletteRelativeAlign.Inherit

        Friend Sub New(ByVal changed As Action)
            _changed = changed
        End Sub

        Public Property Font As Font
            Get
                Return _font
            End Get
            Set(ByVal value As Font)
                _font = value
                If _changed IsNot Nothing Then _changed()
            End Set
        End Property

        Public Property Color1 As Color
            Get
                Return _color1
            End Get
            Set(ByVal value As Color)
                _color1 = value
                If _changed IsNot Nothing Then _changed()
            End Set
        End Property

        Public Property ColorStyle As PaletteColorStyle
            Get
                Return _colorStyle
            End Get
            Set(ByVal value As PaletteColorStyle)
                _colorStyle = value
                If _changed IsNot Nothing Then _changed()
            End Set
        End Property

        Public Property TextH As PaletteRelativeAlign
            Get
                Return _textH
            End Get
            Set(ByVal value As PaletteRelativeAlign)
                _textH = value
                If _changed IsNot Nothing Then _changed()
            End Set
        End Property
    End Class

    Public Class PaletteContent
        Private ReadOnly _changed As Action
        ' Krypton's "inherit" padding.
        Private _padding As New Padding(-1)

        Friend Sub New(ByVal changed As Action)
            _changed = changed
            ShortText = New PaletteContentText(changed)
            LongText = New PaletteContentText(changed)
        End Sub

        Public ReadOnly Property ShortText As PaletteContentText

        Public ReadOnly Property LongText As PaletteContentText

        Public Property Padding As Padding
            Get
                Return _padding
            End Get
            Set(ByVal value As Padding)
                _padding = value
                If _changed IsNot Nothing Then _changed()
            End Set
        End Property
    End Class

    Public Class PaletteContentJustText
        Inherits PaletteContent

        Friend Sub New(ByVal changed As Action)
            MyBase.New(changed)
        End Sub
    End Class

    Public Class PaletteBack
        Private ReadOnly _changed As Action
        Private _color1 As Color = Color.Empty
        Private _color2 As Color = Color.Empty

        Friend Sub New(ByVal changed As Action)
            _changed = changed
        End Sub

        Public Property Color1 As Color
            Get
                Return _color1
            End Get
            Set(ByVal value As Color)
                _color1 = value
                If _changed IsNot Nothing Then _changed()
            End Set
        End Property

        Public Property Color2 As Color
            Get
                Return _color2
            End Get
            Set(ByVal value As Color)
                _color2 = value
                If _changed IsNot Nothing Then _changed()
            End Set
        End Property
    End Class

    Public Class PaletteBorder
        Private ReadOnly _changed As Action
        Private _draw As InheritBool = InheritBool.Inherit
        Private _drawBorders As PaletteDrawBorders = PaletteDrawBorders.Inherit

        Friend Sub New(ByVal changed As Action)
            _changed = changed
        End Sub

        Public Property Draw As InheritBool
            Get
                Return _draw
            End Get
            Set(ByVal value As InheritBool)
                _draw = value
                If _changed IsNot Nothing Then _changed()
            End Set
        End Property

        Public Property DrawBorders As PaletteDrawBorders
            Get
                Return _drawBorders
            End Get
            Set(ByVal value As PaletteDrawBorders)
                _drawBorders = value
                If _changed IsNot Nothing Then _changed()
            End Set
        End Property
    End Class

    Public Class PaletteInputControlBackStates
        Private ReadOnly _changed As Action
        Private _color1 As Color = Color.Empty

        Friend Sub New(ByVal changed As Action)
            _changed = changed
        End Sub

        Public Property Color1 As Color
            Get
                Return _color1
            End Get
            Set(ByVal value As Color)
                _color1 = value
                If _changed IsNot Nothing Then _changed()
            End Set
        End Property
    End Class

    Public Class PaletteInputControlContentStates
        Private ReadOnly _changed As Action
        Private _font As Font

        Friend Sub New(ByVal changed As Action)
            _changed = changed
        End Sub

        Public Property Font As Font
            Get
                Return _font
            End Get
            Set(ByVal value As Font)
                _font = value
                If _changed IsNot Nothing Then _changed()
            End Set
        End Property
    End Class

    ' ----- states -----

    Public Class PaletteTriple

        ''' <summary>
        ''' Only Back and Content are built; Krypton's PaletteTriple also has a Border, which this
        ''' stub does not give.
        ''' </summary>
        Friend Sub New(ByVal changed As Action)
            Back = New PaletteBack(changed)
            Content = New PaletteContent(changed)
        End Sub

        Public ReadOnly Property Back As PaletteBack

        Public ReadOnly Property Content As PaletteContent
    End Class

    Public Class PaletteTripleRedirect

        ''' <summary>
        ''' As with PaletteTriple, there is no Border here, unlike Krypton's redirect, which has
        ''' Back, Border and Content.
        ''' </summary>
        Friend Sub New(ByVal changed As Action)
            Back = New PaletteBack(changed)
            Content = New PaletteContent(changed)
        End Sub

        Public ReadOnly Property Back As PaletteBack

        Public ReadOnly Property Content As PaletteContent
    End Class

    Public Class PaletteTripleMetricRedirect
        Inherits PaletteTripleRedirect

        Friend Sub New(ByVal changed As Action)
            MyBase.New(changed)
        End Sub
    End Class

    Public Class PaletteHeaderRedirect
        Inherits PaletteTripleMetricRedirect

        Friend Sub New(ByVal changed As Action)
            MyBase.New(changed)
        End Sub
    End Class

    Public Class PaletteHeaderButtonRedirect
        Inherits PaletteTripleMetricRedirect

        Friend Sub New(ByVal changed As Action)
            MyBase.New(changed)
        End Sub
    End Class

    Public Class PaletteDoubleRedirect

        ''' <summary>
        ''' Only Border is built; Krypton's PaletteDoubleRedirect also has a Back, so a stub caller
        ''' cannot set a back colour through it.
        ''' </summary>
        Friend Sub New(ByVal changed As Action)
            Border = New PaletteBorder(changed)
        End Sub

        Public ReadOnly Property Border As PaletteBorder
    End Class

    Public Class PaletteFormRedirect
        Inherits PaletteDoubleRedirect

        Friend Sub New(ByVal changed As Action)
            MyBase.New(changed)
            Header = New PaletteHeaderButtonRedirect(changed)
        End Sub

        Public ReadOnly Property Header As PaletteHeaderButtonRedirect
    End Class

    Public Class PaletteInputControlTripleRedirect

        ''' <summary>
        ''' Back and Content only; Krypton's input-control states also carry a Border, which this
        ''' stub does not have.
        ''' </summary>
        Friend Sub New(ByVal changed As Action)
            Back = New PaletteInputControlBackStates(changed)
            Content = New PaletteInputControlContentStates(changed)
        End Sub

        Public ReadOnly Property Back As PaletteInputControlBackStates

        Public ReadOnly Property Content As PaletteInputControlContentStates
    End Class

    Public Class PaletteInputControlTripleStates

        ''' <summary>
        ''' Like the redirect above, there is no Border here, unlike Krypton's input-control states.
        ''' </summary>
        Friend Sub New(ByVal changed As Action)
            Back = New PaletteInputControlBackStates(changed)
            Content = New PaletteInputControlContentStates(changed)
        End Sub

        Public ReadOnly Property Back As PaletteInputControlBackStates

        Public ReadOnly Property Content As PaletteInputControlContentStates
    End Class

    Public Class PaletteComboBoxRedirect

        Friend Sub New(ByVal changed As Action)
            Item = New PaletteTripleRedirect(changed)
        End Sub

        Public ReadOnly Property Item As PaletteTripleRedirect
    End Class

    Public Class PaletteComboBoxStates

        Friend Sub New(ByVal changed As Action)
            Item = New PaletteTriple(changed)
        End Sub

        Public ReadOnly Property Item As PaletteTriple
    End Class

    Public Class PaletteComboBoxJustItemStates

        Friend Sub New(ByVal changed As Action)
            Item = New PaletteTriple(changed)
        End Sub

        Public ReadOnly Property Item As PaletteTriple
    End Class

    Public Class PaletteListStateRedirect
        Inherits PaletteDoubleRedirect

        Friend Sub New(ByVal changed As Action)
            MyBase.New(changed)
            Item = New PaletteTripleRedirect(changed)
        End Sub

        Public ReadOnly Property Item As PaletteTripleRedirect
    End Class

    Public Class PaletteListState

        Friend Sub New(ByVal changed As Action)
            Item = New PaletteTriple(changed)
        End Sub

        Public ReadOnly Property Item As PaletteTriple
    End Class

    Public Class PaletteListItemTriple

        Friend Sub New(ByVal changed As Action)
            Item = New PaletteTriple(changed)
        End Sub

        Public ReadOnly Property Item As PaletteTriple
    End Class

    Public Class PaletteContextMenuItemState

        Friend Sub New(ByVal changed As Action)
            ItemTextStandard = New PaletteContentJustText(changed)
        End Sub

        Public ReadOnly Property ItemTextStandard As PaletteContentJustText
    End Class

    ' ----- KryptonPalette's label styles -----

    Public Class KryptonPaletteLabels
        Private ReadOnly _labelCommon As New KryptonPaletteLabel()

        Friend Sub New()
        End Sub

        Public ReadOnly Property LabelCommon As KryptonPaletteLabel
            Get
                Return _labelCommon
            End Get
        End Property
    End Class

    Public Class KryptonPaletteLabel
        ''' <summary>
        ''' Both states are built with no changed action, so a value set on them is stored but
        ''' nothing is told of it and no control takes it up; in Krypton, changing a palette's label
        ''' styles changes the look of the labels that use that palette.
        ''' </summary>
        Private ReadOnly _stateCommon As New PaletteContent(Nothing)
        Private ReadOnly _stateNormal As New PaletteContent(Nothing)

        Friend Sub New()
        End Sub

        Public ReadOnly Property StateCommon As PaletteContent
            Get
                Return _stateCommon
            End Get
        End Property

        Public ReadOnly Property StateNormal As PaletteContent
            Get
                Return _stateNormal
            End Get
        End Property
    End Class

    ' ----- applying a state to a control -----

    Friend Module PaletteApply

        ''' <summary>A button's font, text colour and back colour from its states.</summary>
        Sub ApplyTriple(ByVal button As Control, ByVal normal As PaletteTriple, ByVal common As PaletteTripleRedirect)
            Dim f As Font = FirstFont(normal.Content.ShortText.Font, common.Content.ShortText.Font)
            If f IsNot Nothing Then button.Font = f
            Dim c As Color = FirstColor(normal.Content.ShortText.Color1, common.Content.ShortText.Color1)
            If Not c.IsEmpty Then button.ForeColor = c
            c = FirstColor(normal.Back.Color1, common.Back.Color1)
            If Not c.IsEmpty Then button.BackColor = c
        End Sub

        ''' <summary>The first font set (the more specific state first), or Nothing.</summary>
        Function FirstFont(ByVal ParamArray fonts As Font()) As Font
            For Each f As Font In fonts
                If f IsNot Nothing Then Return f
            Next
            Return Nothing
        End Function

        ''' <summary>The first colour set (the more specific state first), or Color.Empty.</summary>
        Function FirstColor(ByVal ParamArray colors As Color()) As Color
            For Each c As Color In colors
                If Not c.IsEmpty Then Return c
            Next
            Return Color.Empty
        End Function

        ''' <summary>Turns the graphics so that text drawn into the returned rectangle reads along
        ''' the orientation (Left: bottom to top, Right: top to bottom, Bottom: upside down).</summary>
        Function Turn(ByVal g As Graphics, ByVal size As Size, ByVal orientation As VisualOrientation) As Rectangle
            Select Case orientation
                Case VisualOrientation.Left
                    g.TranslateTransform(0, size.Height)
                    g.RotateTransform(-90)
                    Return New Rectangle(0, 0, size.Height, size.Width)
                Case VisualOrientation.Right
                    g.TranslateTransform(size.Width, 0)
                    g.RotateTransform(90)
                    Return New Rectangle(0, 0, size.Height, size.Width)
                Case VisualOrientation.Bottom
                    g.TranslateTransform(size.Width, size.Height)
                    g.RotateTransform(180)
                    Return New Rectangle(0, 0, size.Width, size.Height)
                Case Else
                    Return New Rectangle(0, 0, size.Width, size.Height)
            End Select
        End Function

    End Module

End Namespace
