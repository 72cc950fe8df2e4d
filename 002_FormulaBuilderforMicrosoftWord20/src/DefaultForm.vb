' A Krypton-styled Windows Forms window whose controls are declared here as fields: context menu
' items, two context menus with their item collections, caption and help labels, a help provider,
' a tool tip and three palettes. The constructor builds all of them through InitializeComponent,
' so they are Nothing until it has run. Dispose releases the shared component container only on an
' explicit dispose, then always lets the base form clean up.
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class DefaultForm
    Inherits ComponentFactory.Krypton.Toolkit.KryptonForm

    'Required by the Windows Form Designer
    Private _components As System.ComponentModel.IContainer

    ''' <summary>
    ''' Because these fields are declared WithEvents, any method in the class can attach to their
    ''' events with a Handles clause, and assigning a new object to a field moves those handlers to
    ''' it automatically.
    ''' </summary>
    Friend WithEvents _contextMenuItem1 As ComponentFactory.Krypton.Toolkit.KryptonContextMenuItem
    Friend WithEvents _contextMenuItem2 As ComponentFactory.Krypton.Toolkit.KryptonContextMenuItem
    Friend WithEvents _contextMenuItem3 As ComponentFactory.Krypton.Toolkit.KryptonContextMenuItem
    Friend WithEvents _contextMenuItem4 As ComponentFactory.Krypton.Toolkit.KryptonContextMenuItem
    Friend WithEvents _contextMenuItem5 As ComponentFactory.Krypton.Toolkit.KryptonContextMenuItem
    Friend WithEvents _contextMenu2 As ComponentFactory.Krypton.Toolkit.KryptonContextMenu
    Friend WithEvents _contextMenuItems2 As ComponentFactory.Krypton.Toolkit.KryptonContextMenuItems
    Friend WithEvents _contextMenuItem6 As ComponentFactory.Krypton.Toolkit.KryptonContextMenuItem
    Friend WithEvents _contextMenuItem7 As ComponentFactory.Krypton.Toolkit.KryptonContextMenuItem
    Friend WithEvents _contextMenuItem8 As ComponentFactory.Krypton.Toolkit.KryptonContextMenuItem
    Friend WithEvents _contextMenuItem9 As ComponentFactory.Krypton.Toolkit.KryptonContextMenuItem
    Friend WithEvents _contextMenuItem10 As ComponentFactory.Krypton.Toolkit.KryptonContextMenuItem
    Friend WithEvents _contextMenuItem11 As ComponentFactory.Krypton.Toolkit.KryptonContextMenuItem
    Friend WithEvents _contextMenuItem12 As ComponentFactory.Krypton.Toolkit.KryptonContextMenuItem
    Friend WithEvents _contextMenu3 As ComponentFactory.Krypton.Toolkit.KryptonContextMenu
    Friend WithEvents _contextMenuItems3 As ComponentFactory.Krypton.Toolkit.KryptonContextMenuItems
    Friend WithEvents _contextMenuItem14 As ComponentFactory.Krypton.Toolkit.KryptonContextMenuItem
    Friend WithEvents _contextMenuItem15 As ComponentFactory.Krypton.Toolkit.KryptonContextMenuItem
    Friend WithEvents _contextMenuItem16 As ComponentFactory.Krypton.Toolkit.KryptonContextMenuItem
    Friend WithEvents _contextMenuItem20 As ComponentFactory.Krypton.Toolkit.KryptonContextMenuItem
    Friend WithEvents _helpLabel1 As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents _helpProvider As System.Windows.Forms.HelpProvider
    Friend WithEvents _toolTip As System.Windows.Forms.ToolTip
    Friend WithEvents _captionLabel1 As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents _contextMenuItem17 As ComponentFactory.Krypton.Toolkit.KryptonContextMenuItem
    Friend WithEvents _contextMenuItem21 As ComponentFactory.Krypton.Toolkit.KryptonContextMenuItem
    Friend WithEvents _contextMenuItem22 As ComponentFactory.Krypton.Toolkit.KryptonContextMenuItem
    Friend WithEvents _contextMenuItem13 As ComponentFactory.Krypton.Toolkit.KryptonContextMenuItem
    ''' <summary>
    ''' All three palettes live on the form at once, but a palette styles a control only where it is
    ''' assigned, so holding them here does not by itself change the look.
    ''' </summary>
    Friend WithEvents _office2010BlackPalette As ComponentFactory.Krypton.Toolkit.KryptonPalette
    Friend WithEvents _office2007BlackPalette As ComponentFactory.Krypton.Toolkit.KryptonPalette
    Friend WithEvents _sparklePurplePalette As ComponentFactory.Krypton.Toolkit.KryptonPalette

    Private _cachedValue1 As String
    Private _cachedValue2 As String

    ''' <summary>
    ''' InitializeComponent has to come first, because any code that touches a control field before
    ''' it runs meets Nothing.
    ''' </summary>
    Public Sub New()
        ' This call is required by the Windows Form Designer.
        InitializeComponent()
    End Sub

    'Component overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' When disposing is False the call comes from finalization, where managed objects may
        ' already be gone, so the container is disposed only then; the Nothing check covers a form
        ' whose container was never created.
        If disposing AndAlso _components IsNot Nothing Then
            _components.Dispose()
        End If
        ' This runs on both paths so the base form always releases its own resources.
        MyBase.Dispose(disposing)
    End Sub

End Class
