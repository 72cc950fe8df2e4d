' Stands in for the VSTO ribbon (Microsoft.Office.Tools.Ribbon): RibbonBase, RibbonCollectionBase,
' the factory and the controls. The controls hold what the designer sets and raise Click,
' SelectionChanged and TextChanged when the host uses them (PerformClick, PerformSelect,
' PerformTextChange). Properties several kinds of control share are declared once: Label, Enabled
' and Visible on RibbonComponent; the designer's display settings (ControlSize, Image, KeyTip,
' OfficeImageId, ScreenTip, ShowImage, SizeString, SuperTip) on RibbonControl.
Namespace Microsoft.Office.Tools.Ribbon

Public Delegate Sub RibbonUIEventHandler(sender As Object, e As RibbonUIEventArgs)
Public Delegate Sub RibbonControlEventHandler(sender As Object, e As RibbonControlEventArgs)

Public Enum RibbonBoxStyle
    Horizontal = 0
    Vertical = 1
End Enum

''' <summary>
''' Both event-argument interfaces are empty in this stub, so a handler gets neither the RibbonUI
''' that VSTO's RibbonUIEventArgs gives nor the Control of RibbonControlEventArgs; sender is the
''' only way to reach the control.
''' </summary>
Public Interface RibbonUIEventArgs
End Interface

Public Interface RibbonControlEventArgs
End Interface

Friend Class RibbonEventArgsImpl
    Inherits EventArgs
    Implements RibbonUIEventArgs, RibbonControlEventArgs
End Class

Public Interface RibbonComponent
    Property Name As String
    Property Label As String
    Property Enabled As Boolean
    Property Visible As Boolean
    Sub SuspendLayout()
    Sub ResumeLayout(performLayout As Boolean)
    Sub PerformLayout()
End Interface

Public Interface RibbonControl
    Inherits RibbonComponent
    Property ControlSize As Microsoft.Office.Core.RibbonControlSize
    Property Image As System.Drawing.Image
    Property KeyTip As String
    Property OfficeImageId As String
    Property ScreenTip As String
    Property ShowImage As Boolean
    Property SizeString As String
    Property SuperTip As String
End Interface

Public Interface RibbonTab
    Inherits RibbonComponent
    ReadOnly Property Groups As IList(Of RibbonGroup)
End Interface

Public Interface RibbonGroup
    Inherits RibbonComponent
    ReadOnly Property Items As IList(Of RibbonControl)
End Interface

Public Interface RibbonBox
    Inherits RibbonControl
    Property BoxStyle As RibbonBoxStyle
    ReadOnly Property Items As IList(Of RibbonControl)
End Interface

Public Interface RibbonButton
    Inherits RibbonControl
    Event Click As RibbonControlEventHandler
End Interface

Public Interface RibbonSplitButton
    Inherits RibbonControl
    ReadOnly Property Items As IList(Of RibbonControl)
    Event Click As RibbonControlEventHandler
End Interface

Public Interface RibbonMenu
    Inherits RibbonControl
    ReadOnly Property Items As IList(Of RibbonControl)
End Interface

Public Interface RibbonSeparator
    Inherits RibbonControl
End Interface

Public Interface RibbonDropDownItem
    Inherits RibbonComponent
End Interface

Public Interface RibbonDropDown
    Inherits RibbonControl
    ReadOnly Property Items As IList(Of RibbonDropDownItem)
    Property SelectedItem As RibbonDropDownItem
    Event SelectionChanged As RibbonControlEventHandler
End Interface

Public Interface RibbonEditBox
    Inherits RibbonControl
    Property Text As String
    Event TextChanged As RibbonControlEventHandler
End Interface

Public Interface RibbonFactory
    Function CreateRibbonBox() As RibbonBox
    Function CreateRibbonButton() As RibbonButton
    Function CreateRibbonDropDown() As RibbonDropDown
    Function CreateRibbonDropDownItem() As RibbonDropDownItem
    Function CreateRibbonEditBox() As RibbonEditBox
    Function CreateRibbonGroup() As RibbonGroup
    Function CreateRibbonMenu() As RibbonMenu
    Function CreateRibbonSeparator() As RibbonSeparator
    Function CreateRibbonSplitButton() As RibbonSplitButton
    Function CreateRibbonTab() As RibbonTab
End Interface

' The ribbon factory; it also keeps the ribbons created with it.
Friend Class RibbonFactoryImpl
    Implements RibbonFactory
    Public ReadOnly Ribbons As New List(Of RibbonBase)
    Public Function CreateRibbonBox() As RibbonBox Implements RibbonFactory.CreateRibbonBox
        Return New RibbonBoxImpl()
    End Function
    Public Function CreateRibbonButton() As RibbonButton Implements RibbonFactory.CreateRibbonButton
        Return New RibbonButtonImpl()
    End Function
    Public Function CreateRibbonDropDown() As RibbonDropDown Implements RibbonFactory.CreateRibbonDropDown
        Return New RibbonDropDownImpl()
    End Function
    Public Function CreateRibbonDropDownItem() As RibbonDropDownItem Implements RibbonFactory.CreateRibbonDropDownItem
        Return New RibbonDropDownItemImpl()
    End Function
    Public Function CreateRibbonEditBox() As RibbonEditBox Implements RibbonFactory.CreateRibbonEditBox
        Return New RibbonEditBoxImpl()
    End Function
    Public Function CreateRibbonGroup() As RibbonGroup Implements RibbonFactory.CreateRibbonGroup
        Return New RibbonGroupImpl()
    End Function
    Public Function CreateRibbonMenu() As RibbonMenu Implements RibbonFactory.CreateRibbonMenu
        Return New RibbonMenuImpl()
    End Function
    Public Function CreateRibbonSeparator() As RibbonSeparator Implements RibbonFactory.CreateRibbonSeparator
        Return New RibbonSeparatorImpl()
    End Function
    Public Function CreateRibbonSplitButton() As RibbonSplitButton Implements RibbonFactory.CreateRibbonSplitButton
        Return New RibbonSplitButtonImpl()
    End Function
    Public Function CreateRibbonTab() As RibbonTab Implements RibbonFactory.CreateRibbonTab
        Return New RibbonTabImpl()
    End Function
End Class

Public MustInherit Class RibbonBase
    Inherits System.ComponentModel.Component

    Private ReadOnly _factory As RibbonFactory

    Public Sub New(factory As RibbonFactory)
        _factory = factory
        Dim f = TryCast(factory, RibbonFactoryImpl)
        If f IsNot Nothing Then f.Ribbons.Add(Me)
    End Sub

    Public ReadOnly Property Factory As RibbonFactory
        Get
            Return _factory
        End Get
    End Property

    Public Property Name As String
    Public Property RibbonType As String
    Public ReadOnly Property Tabs As IList(Of RibbonTab) = New List(Of RibbonTab)
    Public Event Load As RibbonUIEventHandler

    Friend Sub RaiseLoad()
        RaiseEvent Load(Me, New RibbonEventArgsImpl())
    End Sub
End Class

Public MustInherit Class RibbonCollectionBase
    Private ReadOnly _factory As RibbonFactory

    Public Sub New(factory As RibbonFactory)
        _factory = factory
    End Sub

    ' The ribbon of that type created with this factory (Nothing if none).
    Public Function GetRibbon(Of TRibbon)() As TRibbon
        Dim f = TryCast(_factory, RibbonFactoryImpl)
        If f IsNot Nothing Then
            For Each r In f.Ribbons
                If TypeOf r Is TRibbon Then Return CType(CObj(r), TRibbon)
            Next
        End If
        Return Nothing
    End Function
End Class

' What every control holds (see RibbonControl).
Public MustInherit Class RibbonControlImpl
    Implements RibbonControl
    Public Property Name As String Implements RibbonComponent.Name
    Public Property Label As String Implements RibbonComponent.Label
    Public Property Enabled As Boolean = True Implements RibbonComponent.Enabled
    Public Property Visible As Boolean = True Implements RibbonComponent.Visible
    Public Property ControlSize As Microsoft.Office.Core.RibbonControlSize Implements RibbonControl.ControlSize
    Public Property Image As System.Drawing.Image Implements RibbonControl.Image
    Public Property KeyTip As String Implements RibbonControl.KeyTip
    Public Property OfficeImageId As String Implements RibbonControl.OfficeImageId
    Public Property ScreenTip As String Implements RibbonControl.ScreenTip
    Public Property ShowImage As Boolean Implements RibbonControl.ShowImage
    Public Property SizeString As String Implements RibbonControl.SizeString
    Public Property SuperTip As String Implements RibbonControl.SuperTip
    Public Sub SuspendLayout() Implements RibbonComponent.SuspendLayout
    End Sub
    Public Sub ResumeLayout(performLayout As Boolean) Implements RibbonComponent.ResumeLayout
    End Sub
    Public Sub PerformLayout() Implements RibbonComponent.PerformLayout
    End Sub
End Class

''' <summary>
''' Tabs, groups and drop-down items inherit RibbonControlImpl here, so their objects also carry the
''' display settings of RibbonControl; in VSTO these are components, not controls, and code that
''' goes through their interfaces sees only the members those interfaces declare.
''' </summary>
Public Class RibbonTabImpl
    Inherits RibbonControlImpl
    Implements RibbonTab
    Public ReadOnly Property Groups As IList(Of RibbonGroup) = New List(Of RibbonGroup) Implements RibbonTab.Groups
End Class

Public Class RibbonGroupImpl
    Inherits RibbonControlImpl
    Implements RibbonGroup
    Public ReadOnly Property Items As IList(Of RibbonControl) = New List(Of RibbonControl) Implements RibbonGroup.Items
End Class

Public Class RibbonBoxImpl
    Inherits RibbonControlImpl
    Implements RibbonBox
    Public Property BoxStyle As RibbonBoxStyle Implements RibbonBox.BoxStyle
    Public ReadOnly Property Items As IList(Of RibbonControl) = New List(Of RibbonControl) Implements RibbonBox.Items
End Class

Public Class RibbonSeparatorImpl
    Inherits RibbonControlImpl
    Implements RibbonSeparator
End Class

Public Class RibbonDropDownItemImpl
    Inherits RibbonControlImpl
    Implements RibbonDropDownItem
End Class

Public Class RibbonButtonImpl
    Inherits RibbonControlImpl
    Implements RibbonButton
    Public Event Click As RibbonControlEventHandler Implements RibbonButton.Click

    ' Raises Click with this control as sender, as a click on it does.
    Public Sub PerformClick()
        RaiseEvent Click(Me, New RibbonEventArgsImpl())
    End Sub
End Class

Public Class RibbonSplitButtonImpl
    Inherits RibbonControlImpl
    Implements RibbonSplitButton
    Public ReadOnly Property Items As IList(Of RibbonControl) = New List(Of RibbonControl) Implements RibbonSplitButton.Items
    Public Event Click As RibbonControlEventHandler Implements RibbonSplitButton.Click

    Public Sub PerformClick()
        RaiseEvent Click(Me, New RibbonEventArgsImpl())
    End Sub
End Class

Public Class RibbonMenuImpl
    Inherits RibbonControlImpl
    Implements RibbonMenu
    Public ReadOnly Property Items As IList(Of RibbonControl) = New List(Of RibbonControl) Implements RibbonMenu.Items
End Class

Public Class RibbonDropDownImpl
    Inherits RibbonControlImpl
    Implements RibbonDropDown
    Private _selected As RibbonDropDownItem
    Public ReadOnly Property Items As IList(Of RibbonDropDownItem) = New List(Of RibbonDropDownItem) Implements RibbonDropDown.Items
    Public Event SelectionChanged As RibbonControlEventHandler Implements RibbonDropDown.SelectionChanged

    ' As in VSTO, the first item until another is chosen. Setting it raises nothing.
    Public Property SelectedItem As RibbonDropDownItem Implements RibbonDropDown.SelectedItem
        Get
            If _selected Is Nothing AndAlso Items.Count > 0 Then Return Items(0)
            Return _selected
        End Get
        Set(value As RibbonDropDownItem)
            _selected = value
        End Set
    End Property

    ' Selects the item with that label and raises SelectionChanged, as the user's choice.
    Public Sub PerformSelect(label As String)
        Dim item = Items.FirstOrDefault(Function(i) i.Label = label)
        If item Is Nothing Then Throw New ArgumentException("No item labelled '" & label & "' in " & Name & ".")
        _selected = item
        RaiseEvent SelectionChanged(Me, New RibbonEventArgsImpl())
    End Sub
End Class

Public Class RibbonEditBoxImpl
    Inherits RibbonControlImpl
    Implements RibbonEditBox
    Public Property Text As String Implements RibbonEditBox.Text
    Public Event TextChanged As RibbonControlEventHandler Implements RibbonEditBox.TextChanged

    ' Sets Text and raises TextChanged, as the user's edit (setting Text raises nothing).
    Public Sub PerformTextChange(text As String)
        Me.Text = text
        RaiseEvent TextChanged(Me, New RibbonEventArgsImpl())
    End Sub
End Class

End Namespace
