' Stands in for the components of ComponentFactory.Krypton.Toolkit (Krypton Toolkit 4.x) that the
' designers and forms use: KryptonManager (the global palette mode and palette, held), IPalette,
' KryptonPalette (held settings), and KryptonContextMenu with its items, shown as a WinForms
' ContextMenuStrip by the button that owns it; choosing an item raises the item's Click.
Imports System.Collections.ObjectModel
Imports System.ComponentModel
Imports System.Windows.Forms

Namespace ComponentFactory.Krypton.Toolkit

    ''' <summary>The palette mode and palette are global: every manager shares them.</summary>
    Public NotInheritable Class KryptonManager
        Inherits Component

        Private Shared _globalPaletteMode As PaletteModeManager = PaletteModeManager.Office2007Blue
        Private Shared _globalPalette As IPalette

        Public Sub New(ByVal container As IContainer)
            container.Add(Me)
        End Sub

        ''' <summary>Custom cannot be set here: assigning GlobalPalette selects it. Any other mode
        ''' drops the global palette.</summary>
        Public Property GlobalPaletteMode As PaletteModeManager
            Get
                Return _globalPaletteMode
            End Get
            Set(ByVal value As PaletteModeManager)
                If value <> PaletteModeManager.Custom Then
                    _globalPaletteMode = value
                    _globalPalette = Nothing
                End If
            End Set
        End Property

        Public Property GlobalPalette As IPalette
            Get
                Return _globalPalette
            End Get
            Set(ByVal value As IPalette)
                _globalPalette = value
                _globalPaletteMode = If(value Is Nothing, PaletteModeManager.Office2007Blue, PaletteModeManager.Custom)
            End Set
        End Property
    End Class

    Public Interface IPalette
    End Interface

    Public Class KryptonPalette
        Inherits Component
        Implements IPalette

        Private ReadOnly _labelStyles As New KryptonPaletteLabels()
        Private _basePaletteMode As PaletteMode = PaletteMode.Office2007Blue

        Public Sub New(ByVal container As IContainer)
            container.Add(Me)
        End Sub

        Public Property BasePaletteMode As PaletteMode
            Get
                Return _basePaletteMode
            End Get
            Set(ByVal value As PaletteMode)
                ' Only stored in this stub. In Krypton, BasePaletteMode picks the built-in palette
                ' that a KryptonPalette falls back to for any value it does not set itself.
                _basePaletteMode = value
            End Set
        End Property

        Public ReadOnly Property LabelStyles As KryptonPaletteLabels
            Get
                Return _labelStyles
            End Get
        End Property
    End Class

    Public MustInherit Class KryptonContextMenuItemBase
        Inherits Component

        ''' <summary>Adds this entry to the menu strip being shown.</summary>
        Friend MustOverride Sub AddTo(ByVal strip As ContextMenuStrip)
    End Class

    Public Class KryptonContextMenuCollection
        Inherits Collection(Of KryptonContextMenuItemBase)

        Public Sub AddRange(ByVal itemArray As KryptonContextMenuItemBase())
            For Each item As KryptonContextMenuItemBase In itemArray
                Add(item)
            Next
        End Sub
    End Class

    Public Class KryptonContextMenu
        Inherits Component

        Private ReadOnly _items As New KryptonContextMenuCollection()
        Private ReadOnly _stateNormal As New PaletteContextMenuItemState(Nothing)
        Private _tag As Object
        Private _paletteMode As PaletteMode = PaletteMode.Global
        Private _strip As ContextMenuStrip

        Public ReadOnly Property Items As KryptonContextMenuCollection
            Get
                Return _items
            End Get
        End Property

        Public ReadOnly Property StateNormal As PaletteContextMenuItemState
            Get
                Return _stateNormal
            End Get
        End Property

        Public Property Tag As Object
            Get
                Return _tag
            End Get
            Set(ByVal value As Object)
                _tag = value
            End Set
        End Property

        Public Property PaletteMode As PaletteMode
            Get
                Return _paletteMode
            End Get
            Set(ByVal value As PaletteMode)
                ' Only stored in this stub, so the strip is drawn with the WinForms renderer
                ' whatever mode is set. In Krypton, PaletteMode chooses the palette the context
                ' menu draws with.
                _paletteMode = value
            End Set
        End Property

        ''' <summary>Shows the items as a ContextMenuStrip at a point of the control.</summary>
        Friend Sub ShowFor(ByVal control As Control, ByVal location As Point)
            If _strip IsNot Nothing Then _strip.Dispose()
            _strip = New ContextMenuStrip()
            If _stateNormal.ItemTextStandard.ShortText.Font IsNot Nothing Then _strip.Font = _stateNormal.ItemTextStandard.ShortText.Font
            For Each item As KryptonContextMenuItemBase In _items
                item.AddTo(_strip)
            Next
            _strip.Show(control, location)
        End Sub

        Protected Overrides Sub Dispose(ByVal disposing As Boolean)
            If disposing AndAlso _strip IsNot Nothing Then _strip.Dispose()
            MyBase.Dispose(disposing)
        End Sub
    End Class

    ''' <summary>A group of menu items.</summary>
    Public Class KryptonContextMenuItems
        Inherits KryptonContextMenuItemBase

        Private ReadOnly _items As New KryptonContextMenuCollection()
        Private _imageColumn As Boolean = True

        Public ReadOnly Property Items As KryptonContextMenuCollection
            Get
                Return _items
            End Get
        End Property

        ''' <summary>False shows the items without the image margin.</summary>
        Public Property ImageColumn As Boolean
            Get
                Return _imageColumn
            End Get
            Set(ByVal value As Boolean)
                _imageColumn = value
            End Set
        End Property

        Friend Overrides Sub AddTo(ByVal strip As ContextMenuStrip)
            ' In this stub, turning the image column off in any one group hides the image margin
            ' of the whole strip, for every group. In Krypton, ImageColumn applies only to the
            ' group that sets it.
            If Not _imageColumn Then strip.ShowImageMargin = False
            For Each item As KryptonContextMenuItemBase In _items
                item.AddTo(strip)
            Next
        End Sub
    End Class

    Public Class KryptonContextMenuItem
        Inherits KryptonContextMenuItemBase

        Private _text As String = "Menu Item"

        Public Event Click As EventHandler

        Public Property Text As String
            Get
                Return _text
            End Get
            Set(ByVal value As String)
                _text = value
            End Set
        End Property

        ''' <summary>Raises Click, as choosing the item does.</summary>
        Public Sub PerformClick()
            RaiseEvent Click(Me, EventArgs.Empty)
        End Sub

        Friend Overrides Sub AddTo(ByVal strip As ContextMenuStrip)
            Dim menuItem As New ToolStripMenuItem(_text)
            AddHandler menuItem.Click, Sub(sender As Object, e As EventArgs) PerformClick()
            strip.Items.Add(menuItem)
        End Sub
    End Class

End Namespace
