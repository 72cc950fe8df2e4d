Imports System.ComponentModel
Imports System.ComponentModel.Design


<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FormulaBuilderForm
    Inherits ComponentFactory.Krypton.Toolkit.KryptonForm

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overloads Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing Then
            If Not (components Is Nothing) Then
                components.Dispose()
            End If
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    Friend WithEvents ContentPanel As ComponentFactory.Krypton.Toolkit.KryptonPanel
    Friend WithEvents PaletteManager As ComponentFactory.Krypton.Toolkit.KryptonManager
    Friend WithEvents FunctionListBox As ComponentFactory.Krypton.Toolkit.KryptonListBox
    Friend WithEvents FormulaTextBox As ComponentFactory.Krypton.Toolkit.KryptonTextBox
    Friend WithEvents ClearFormulaButton As ComponentFactory.Krypton.Toolkit.KryptonButton
    Friend WithEvents AddCellRefButton As ComponentFactory.Krypton.Toolkit.KryptonButton
    Friend WithEvents TitleHeader As ComponentFactory.Krypton.Toolkit.KryptonHeader
    Friend WithEvents DecimalsDropButton As ComponentFactory.Krypton.Toolkit.KryptonDropButton
    Friend WithEvents NumericFormatTextBox As ComponentFactory.Krypton.Toolkit.KryptonTextBox
    Friend WithEvents EnterButton As ComponentFactory.Krypton.Toolkit.KryptonButton
    Friend WithEvents FunctionLabel As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents DecimalsLabel As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents HelpProviderControl As System.Windows.Forms.HelpProvider
    Friend WithEvents ToolTipHelper As System.Windows.Forms.ToolTip
    Friend WithEvents HelpLabel As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents FormatContextMenu As ComponentFactory.Krypton.Toolkit.KryptonContextMenu
    Friend WithEvents FormatMenuItems As ComponentFactory.Krypton.Toolkit.KryptonContextMenuItems
    Friend WithEvents FormatItemOne As ComponentFactory.Krypton.Toolkit.KryptonContextMenuItem
    Friend WithEvents FormatItemTwo As ComponentFactory.Krypton.Toolkit.KryptonContextMenuItem
    Friend WithEvents FormatItemThree As ComponentFactory.Krypton.Toolkit.KryptonContextMenuItem
    Friend WithEvents FormatItemFour As ComponentFactory.Krypton.Toolkit.KryptonContextMenuItem
    Friend WithEvents DecimalsContextMenu As ComponentFactory.Krypton.Toolkit.KryptonContextMenu
    Friend WithEvents DecimalsMenuItems As ComponentFactory.Krypton.Toolkit.KryptonContextMenuItems
    Friend WithEvents DecimalItemOne As ComponentFactory.Krypton.Toolkit.KryptonContextMenuItem
    Friend WithEvents DecimalItemTwo As ComponentFactory.Krypton.Toolkit.KryptonContextMenuItem
    Friend WithEvents DecimalItemThree As ComponentFactory.Krypton.Toolkit.KryptonContextMenuItem
    Friend WithEvents DecimalItemFour As ComponentFactory.Krypton.Toolkit.KryptonContextMenuItem
    Friend WithEvents DecimalItemFive As ComponentFactory.Krypton.Toolkit.KryptonContextMenuItem
    Friend WithEvents DecimalItemSix As ComponentFactory.Krypton.Toolkit.KryptonContextMenuItem
    Friend WithEvents DecimalItemSeven As ComponentFactory.Krypton.Toolkit.KryptonContextMenuItem
    Friend WithEvents FormatItemFive As ComponentFactory.Krypton.Toolkit.KryptonContextMenuItem
    Friend WithEvents RefreshTimer As System.Windows.Forms.Timer
    Friend WithEvents AddButton As ComponentFactory.Krypton.Toolkit.KryptonButton
    Friend WithEvents MultiplyButton As ComponentFactory.Krypton.Toolkit.KryptonButton
    Friend WithEvents SubtractButton As ComponentFactory.Krypton.Toolkit.KryptonButton
    Friend WithEvents DivideButton As ComponentFactory.Krypton.Toolkit.KryptonButton
    Friend WithEvents ClosedParenButton As ComponentFactory.Krypton.Toolkit.KryptonButton
    Friend WithEvents OpenParenButton As ComponentFactory.Krypton.Toolkit.KryptonButton
    Friend WithEvents BackspaceButton As ComponentFactory.Krypton.Toolkit.KryptonButton
    Friend WithEvents NumFormatDropButton As ComponentFactory.Krypton.Toolkit.KryptonDropButton
    Friend WithEvents BookmarkFunctionButton As ComponentFactory.Krypton.Toolkit.KryptonButton
    Friend WithEvents CreateBookmarkButton As ComponentFactory.Krypton.Toolkit.KryptonButton
    Friend WithEvents DeleteBookmarkButton As ComponentFactory.Krypton.Toolkit.KryptonButton
    Friend WithEvents BookmarkHeader As ComponentFactory.Krypton.Toolkit.KryptonHeader
    Friend WithEvents RefreshButton As ComponentFactory.Krypton.Toolkit.KryptonButton
    Friend WithEvents SideHeader As ComponentFactory.Krypton.Toolkit.KryptonHeader
    Friend WithEvents BookmarkListBox As ComponentFactory.Krypton.Toolkit.KryptonListBox
    Friend WithEvents HighlightBookmarkButton As ComponentFactory.Krypton.Toolkit.KryptonButton
    Friend WithEvents BookmarkNameTextBox As ComponentFactory.Krypton.Toolkit.KryptonTextBox

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(FormulaBuilderForm))
        Me.ContentPanel = New ComponentFactory.Krypton.Toolkit.KryptonPanel
        Me.HighlightBookmarkButton = New ComponentFactory.Krypton.Toolkit.KryptonButton
        Me.BookmarkNameTextBox = New ComponentFactory.Krypton.Toolkit.KryptonTextBox
        Me.BookmarkHeader = New ComponentFactory.Krypton.Toolkit.KryptonHeader
        Me.DeleteBookmarkButton = New ComponentFactory.Krypton.Toolkit.KryptonButton
        Me.SideHeader = New ComponentFactory.Krypton.Toolkit.KryptonHeader
        Me.FormulaTextBox = New ComponentFactory.Krypton.Toolkit.KryptonTextBox
        Me.CreateBookmarkButton = New ComponentFactory.Krypton.Toolkit.KryptonButton
        Me.FunctionListBox = New ComponentFactory.Krypton.Toolkit.KryptonListBox
        Me.RefreshButton = New ComponentFactory.Krypton.Toolkit.KryptonButton
        Me.BookmarkListBox = New ComponentFactory.Krypton.Toolkit.KryptonListBox
        Me.TitleHeader = New ComponentFactory.Krypton.Toolkit.KryptonHeader
        Me.NumFormatDropButton = New ComponentFactory.Krypton.Toolkit.KryptonDropButton
        Me.FormatContextMenu = New ComponentFactory.Krypton.Toolkit.KryptonContextMenu
        Me.FormatMenuItems = New ComponentFactory.Krypton.Toolkit.KryptonContextMenuItems
        Me.FormatItemOne = New ComponentFactory.Krypton.Toolkit.KryptonContextMenuItem
        Me.FormatItemTwo = New ComponentFactory.Krypton.Toolkit.KryptonContextMenuItem
        Me.FormatItemThree = New ComponentFactory.Krypton.Toolkit.KryptonContextMenuItem
        Me.FormatItemFour = New ComponentFactory.Krypton.Toolkit.KryptonContextMenuItem
        Me.FormatItemFive = New ComponentFactory.Krypton.Toolkit.KryptonContextMenuItem
        Me.FunctionLabel = New ComponentFactory.Krypton.Toolkit.KryptonLabel
        Me.ClosedParenButton = New ComponentFactory.Krypton.Toolkit.KryptonButton
        Me.DivideButton = New ComponentFactory.Krypton.Toolkit.KryptonButton
        Me.ClearFormulaButton = New ComponentFactory.Krypton.Toolkit.KryptonButton
        Me.MultiplyButton = New ComponentFactory.Krypton.Toolkit.KryptonButton
        Me.EnterButton = New ComponentFactory.Krypton.Toolkit.KryptonButton
        Me.NumericFormatTextBox = New ComponentFactory.Krypton.Toolkit.KryptonTextBox
        Me.HelpLabel = New ComponentFactory.Krypton.Toolkit.KryptonLabel
        Me.DecimalsLabel = New ComponentFactory.Krypton.Toolkit.KryptonLabel
        Me.BackspaceButton = New ComponentFactory.Krypton.Toolkit.KryptonButton
        Me.DecimalsDropButton = New ComponentFactory.Krypton.Toolkit.KryptonDropButton
        Me.DecimalsContextMenu = New ComponentFactory.Krypton.Toolkit.KryptonContextMenu
        Me.DecimalsMenuItems = New ComponentFactory.Krypton.Toolkit.KryptonContextMenuItems
        Me.DecimalItemOne = New ComponentFactory.Krypton.Toolkit.KryptonContextMenuItem
        Me.DecimalItemTwo = New ComponentFactory.Krypton.Toolkit.KryptonContextMenuItem
        Me.DecimalItemThree = New ComponentFactory.Krypton.Toolkit.KryptonContextMenuItem
        Me.DecimalItemFour = New ComponentFactory.Krypton.Toolkit.KryptonContextMenuItem
        Me.DecimalItemFive = New ComponentFactory.Krypton.Toolkit.KryptonContextMenuItem
        Me.DecimalItemSix = New ComponentFactory.Krypton.Toolkit.KryptonContextMenuItem
        Me.DecimalItemSeven = New ComponentFactory.Krypton.Toolkit.KryptonContextMenuItem
        Me.BookmarkFunctionButton = New ComponentFactory.Krypton.Toolkit.KryptonButton
        Me.SubtractButton = New ComponentFactory.Krypton.Toolkit.KryptonButton
        Me.AddButton = New ComponentFactory.Krypton.Toolkit.KryptonButton
        Me.OpenParenButton = New ComponentFactory.Krypton.Toolkit.KryptonButton
        Me.AddCellRefButton = New ComponentFactory.Krypton.Toolkit.KryptonButton
        Me.PaletteManager = New ComponentFactory.Krypton.Toolkit.KryptonManager(Me.components)
        Me.HelpProviderControl = New System.Windows.Forms.HelpProvider
        Me.ToolTipHelper = New System.Windows.Forms.ToolTip(Me.components)
        Me.RefreshTimer = New System.Windows.Forms.Timer(Me.components)
        CType(Me.ContentPanel, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.ContentPanel.SuspendLayout()
        Me.SuspendLayout()
        '
        'ContentPanel
        '
        Me.ContentPanel.AutoScroll = True
        Me.ContentPanel.AutoSize = True
        Me.ContentPanel.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.ContentPanel.Controls.Add(Me.HighlightBookmarkButton)
        Me.ContentPanel.Controls.Add(Me.BookmarkNameTextBox)
        Me.ContentPanel.Controls.Add(Me.BookmarkHeader)
        Me.ContentPanel.Controls.Add(Me.DeleteBookmarkButton)
        Me.ContentPanel.Controls.Add(Me.SideHeader)
        Me.ContentPanel.Controls.Add(Me.FormulaTextBox)
        Me.ContentPanel.Controls.Add(Me.CreateBookmarkButton)
        Me.ContentPanel.Controls.Add(Me.FunctionListBox)
        Me.ContentPanel.Controls.Add(Me.RefreshButton)
        Me.ContentPanel.Controls.Add(Me.BookmarkListBox)
        Me.ContentPanel.Controls.Add(Me.TitleHeader)
        Me.ContentPanel.Controls.Add(Me.NumFormatDropButton)
        Me.ContentPanel.Controls.Add(Me.FunctionLabel)
        Me.ContentPanel.Controls.Add(Me.ClosedParenButton)
        Me.ContentPanel.Controls.Add(Me.DivideButton)
        Me.ContentPanel.Controls.Add(Me.ClearFormulaButton)
        Me.ContentPanel.Controls.Add(Me.MultiplyButton)
        Me.ContentPanel.Controls.Add(Me.EnterButton)
        Me.ContentPanel.Controls.Add(Me.NumericFormatTextBox)
        Me.ContentPanel.Controls.Add(Me.HelpLabel)
        Me.ContentPanel.Controls.Add(Me.DecimalsLabel)
        Me.ContentPanel.Controls.Add(Me.BackspaceButton)
        Me.ContentPanel.Controls.Add(Me.DecimalsDropButton)
        Me.ContentPanel.Controls.Add(Me.BookmarkFunctionButton)
        Me.ContentPanel.Controls.Add(Me.SubtractButton)
        Me.ContentPanel.Controls.Add(Me.AddButton)
        Me.ContentPanel.Controls.Add(Me.OpenParenButton)
        Me.ContentPanel.Controls.Add(Me.AddCellRefButton)
        Me.ContentPanel.Dock = System.Windows.Forms.DockStyle.Fill
        Me.HelpProviderControl.SetHelpNavigator(Me.ContentPanel, System.Windows.Forms.HelpNavigator.TableOfContents)
        Me.ContentPanel.Location = New System.Drawing.Point(0, 0)
        Me.ContentPanel.Name = ResourceDecoder.DecryptString(708583874)
        Me.HelpProviderControl.SetShowHelp(Me.ContentPanel, True)
        Me.ContentPanel.Size = New System.Drawing.Size(397, 298)
        Me.ContentPanel.TabIndex = 0
        '
        'HighlightBookmarkButton
        '
        Me.HighlightBookmarkButton.Location = New System.Drawing.Point(247, 265)
        Me.HighlightBookmarkButton.Name = ResourceDecoder.DecryptString(708583367)
        Me.HighlightBookmarkButton.OverrideDefault.Back.Color1 = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.HighlightBookmarkButton.OverrideDefault.Back.Color2 = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.HighlightBookmarkButton.OverrideDefault.Content.ShortText.Color1 = System.Drawing.Color.White
        Me.HighlightBookmarkButton.OverrideDefault.Content.ShortText.Font = New System.Drawing.Font(ResourceDecoder.DecryptString(708583916), 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.HighlightBookmarkButton.Size = New System.Drawing.Size(121, 20)
        Me.HighlightBookmarkButton.StateNormal.Back.Color1 = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.HighlightBookmarkButton.StateNormal.Back.Color2 = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.HighlightBookmarkButton.StateNormal.Content.ShortText.Color1 = System.Drawing.Color.White
        Me.HighlightBookmarkButton.StateNormal.Content.ShortText.Font = New System.Drawing.Font(ResourceDecoder.DecryptString(708581362), 7.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.HighlightBookmarkButton.StateTracking.Content.ShortText.Font = New System.Drawing.Font(ResourceDecoder.DecryptString(708581362), 7.25!, System.Drawing.FontStyle.Bold)
        Me.HighlightBookmarkButton.TabIndex = 24
        Me.ToolTipHelper.SetToolTip(Me.HighlightBookmarkButton, ResourceDecoder.DecryptString(708583397))
        Me.HighlightBookmarkButton.Values.Text = ResourceDecoder.DecryptString(708583290)
        '
        'BookmarkNameTextBox
        '
        Me.BookmarkNameTextBox.Location = New System.Drawing.Point(247, 242)
        Me.BookmarkNameTextBox.Name = ResourceDecoder.DecryptString(708583189)
        Me.BookmarkNameTextBox.Size = New System.Drawing.Size(114, 17)
        Me.BookmarkNameTextBox.StateActive.Back.Color1 = System.Drawing.SystemColors.Info
        Me.BookmarkNameTextBox.StateActive.Content.Font = New System.Drawing.Font(ResourceDecoder.DecryptString(708582641), 8.25!)
        Me.BookmarkNameTextBox.StateCommon.Content.Font = New System.Drawing.Font(ResourceDecoder.DecryptString(708582641), 8.25!)
        Me.BookmarkNameTextBox.StateNormal.Content.Font = New System.Drawing.Font(ResourceDecoder.DecryptString(708582641), 8.25!)
        Me.BookmarkNameTextBox.TabIndex = 23
        Me.BookmarkNameTextBox.TabStop = False
        '
        'BookmarkHeader
        '
        Me.BookmarkHeader.HeaderStyle = ComponentFactory.Krypton.Toolkit.HeaderStyle.Secondary
        Me.BookmarkHeader.Location = New System.Drawing.Point(121, 215)
        Me.BookmarkHeader.Name = ResourceDecoder.DecryptString(708583183)
        Me.BookmarkHeader.Size = New System.Drawing.Size(112, 22)
        Me.BookmarkHeader.TabIndex = 22
        Me.BookmarkHeader.Values.Description = String.Empty
        Me.BookmarkHeader.Values.Heading = ResourceDecoder.DecryptString(708583202)
        Me.BookmarkHeader.Values.Image = Nothing
        '
        'DeleteBookmarkButton
        '
        Me.DeleteBookmarkButton.Location = New System.Drawing.Point(119, 265)
        Me.DeleteBookmarkButton.Name = ResourceDecoder.DecryptString(708583131)
        Me.DeleteBookmarkButton.OverrideDefault.Back.Color1 = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.DeleteBookmarkButton.OverrideDefault.Back.Color2 = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.DeleteBookmarkButton.OverrideDefault.Content.ShortText.Color1 = System.Drawing.Color.White
        Me.DeleteBookmarkButton.OverrideDefault.Content.ShortText.Font = New System.Drawing.Font(ResourceDecoder.DecryptString(708583916), 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.DeleteBookmarkButton.Size = New System.Drawing.Size(121, 20)
        Me.DeleteBookmarkButton.StateNormal.Back.Color1 = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.DeleteBookmarkButton.StateNormal.Back.Color2 = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.DeleteBookmarkButton.StateNormal.Content.ShortText.Color1 = System.Drawing.Color.White
        Me.DeleteBookmarkButton.StateNormal.Content.ShortText.Font = New System.Drawing.Font(ResourceDecoder.DecryptString(708581362), 7.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.DeleteBookmarkButton.StateTracking.Content.ShortText.Font = New System.Drawing.Font(ResourceDecoder.DecryptString(708581362), 7.25!, System.Drawing.FontStyle.Bold)
        Me.DeleteBookmarkButton.TabIndex = 19
        Me.ToolTipHelper.SetToolTip(Me.DeleteBookmarkButton, ResourceDecoder.DecryptString(708583156))
        Me.DeleteBookmarkButton.Values.Text = ResourceDecoder.DecryptString(708583038)
        '
        'SideHeader
        '
        Me.SideHeader.Dock = System.Windows.Forms.DockStyle.Left
        Me.SideHeader.Location = New System.Drawing.Point(0, 0)
        Me.SideHeader.Name = ResourceDecoder.DecryptString(708584132)
        Me.SideHeader.Orientation = ComponentFactory.Krypton.Toolkit.VisualOrientation.Left
        Me.SideHeader.Size = New System.Drawing.Size(21, 298)
        Me.SideHeader.StateCommon.Content.LongText.Font = New System.Drawing.Font(ResourceDecoder.DecryptString(708581362), 7.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.SideHeader.StateCommon.Content.ShortText.Font = New System.Drawing.Font(ResourceDecoder.DecryptString(708581362), 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.SideHeader.TabIndex = 1
        Me.SideHeader.TabStop = False
        Me.SideHeader.Values.Heading = ResourceDecoder.DecryptString(708584132)
        Me.SideHeader.Values.Image = Nothing
        '
        'FormulaTextBox
        '
        Me.FormulaTextBox.Location = New System.Drawing.Point(109, 21)
        Me.FormulaTextBox.MinimumSize = New System.Drawing.Size(0, 46)
        Me.FormulaTextBox.Multiline = True
        Me.FormulaTextBox.Name = ResourceDecoder.DecryptString(708582932)
        Me.HelpProviderControl.SetShowHelp(Me.FormulaTextBox, True)
        Me.FormulaTextBox.Size = New System.Drawing.Size(257, 46)
        Me.FormulaTextBox.StateActive.Content.Font = New System.Drawing.Font(ResourceDecoder.DecryptString(708582641), 8.25!)
        Me.FormulaTextBox.StateCommon.Back.Color1 = System.Drawing.SystemColors.Info
        Me.FormulaTextBox.StateCommon.Content.Font = New System.Drawing.Font(ResourceDecoder.DecryptString(708582641), 8.25!)
        Me.FormulaTextBox.StateNormal.Content.Font = New System.Drawing.Font(ResourceDecoder.DecryptString(708582641), 8.25!)
        Me.FormulaTextBox.TabIndex = 0
        Me.ToolTipHelper.SetToolTip(Me.FormulaTextBox, ResourceDecoder.DecryptString(708582961))
        '
        'CreateBookmarkButton
        '
        Me.CreateBookmarkButton.Location = New System.Drawing.Point(119, 242)
        Me.CreateBookmarkButton.Name = ResourceDecoder.DecryptString(708575704)
        Me.CreateBookmarkButton.OverrideDefault.Back.Color1 = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.CreateBookmarkButton.OverrideDefault.Back.Color2 = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.CreateBookmarkButton.OverrideDefault.Content.ShortText.Color1 = System.Drawing.Color.White
        Me.CreateBookmarkButton.OverrideDefault.Content.ShortText.Font = New System.Drawing.Font(ResourceDecoder.DecryptString(708583916), 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CreateBookmarkButton.Size = New System.Drawing.Size(121, 20)
        Me.CreateBookmarkButton.StateNormal.Back.Color1 = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.CreateBookmarkButton.StateNormal.Back.Color2 = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.CreateBookmarkButton.StateNormal.Content.ShortText.Color1 = System.Drawing.Color.White
        Me.CreateBookmarkButton.StateNormal.Content.ShortText.Font = New System.Drawing.Font(ResourceDecoder.DecryptString(708581362), 7.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CreateBookmarkButton.StateTracking.Content.ShortText.Font = New System.Drawing.Font(ResourceDecoder.DecryptString(708581362), 7.25!, System.Drawing.FontStyle.Bold)
        Me.CreateBookmarkButton.TabIndex = 17
        Me.ToolTipHelper.SetToolTip(Me.CreateBookmarkButton, ResourceDecoder.DecryptString(708575733))
        Me.CreateBookmarkButton.Values.Text = ResourceDecoder.DecryptString(708575517)
        '
        'FunctionListBox
        '
        Me.FunctionListBox.Location = New System.Drawing.Point(19, 0)
        Me.FunctionListBox.Margin = New System.Windows.Forms.Padding(3, 1, 1, 1)
        Me.FunctionListBox.Name = ResourceDecoder.DecryptString(708575539)
        Me.FunctionListBox.Size = New System.Drawing.Size(89, 294)
        Me.FunctionListBox.StateCommon.Item.Content.ShortText.Font = New System.Drawing.Font(ResourceDecoder.DecryptString(708581362), 6.75!)
        Me.FunctionListBox.StateNormal.Item.Content.ShortText.Font = New System.Drawing.Font(ResourceDecoder.DecryptString(708581362), 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FunctionListBox.StatePressed.Item.Content.ShortText.Font = New System.Drawing.Font(ResourceDecoder.DecryptString(708581362), 6.75!)
        Me.FunctionListBox.StateTracking.Item.Content.ShortText.Font = New System.Drawing.Font(ResourceDecoder.DecryptString(708581362), 6.75!)
        Me.FunctionListBox.TabIndex = 16
        Me.FunctionListBox.TabStop = False
        Me.ToolTipHelper.SetToolTip(Me.FunctionListBox, resources.GetString(ResourceDecoder.DecryptString(708575529)))
        '
        'RefreshButton
        '
        Me.RefreshButton.Location = New System.Drawing.Point(339, 92)
        Me.RefreshButton.Margin = New System.Windows.Forms.Padding(3, 0, 3, 3)
        Me.RefreshButton.Name = ResourceDecoder.DecryptString(708584318)
        Me.RefreshButton.OverrideDefault.Back.Color1 = System.Drawing.Color.WhiteSmoke
        Me.RefreshButton.OverrideDefault.Back.Color2 = System.Drawing.Color.Silver
        Me.RefreshButton.OverrideDefault.Content.ShortText.Color1 = System.Drawing.Color.Green
        Me.RefreshButton.OverrideDefault.Content.ShortText.Font = New System.Drawing.Font(ResourceDecoder.DecryptString(708584210), 14.25!)
        Me.RefreshButton.Size = New System.Drawing.Size(22, 18)
        Me.RefreshButton.StateCommon.Content.ShortText.Color1 = System.Drawing.Color.Green
        Me.RefreshButton.StateCommon.Content.ShortText.Font = New System.Drawing.Font(ResourceDecoder.DecryptString(708584210), 14.25!)
        Me.RefreshButton.StateNormal.Back.Color1 = System.Drawing.Color.WhiteSmoke
        Me.RefreshButton.StateNormal.Back.Color2 = System.Drawing.Color.Silver
        Me.RefreshButton.StateNormal.Content.Padding = New System.Windows.Forms.Padding(-5, -7, -5, -5)
        Me.RefreshButton.StateNormal.Content.ShortText.Color1 = System.Drawing.Color.Green
        Me.RefreshButton.StateNormal.Content.ShortText.Font = New System.Drawing.Font(ResourceDecoder.DecryptString(708584210), 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(2, Byte))
        Me.RefreshButton.StateTracking.Content.Padding = New System.Windows.Forms.Padding(-5, -7, -5, -5)
        Me.RefreshButton.StateTracking.Content.ShortText.Color1 = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.RefreshButton.StateTracking.Content.ShortText.Font = New System.Drawing.Font(ResourceDecoder.DecryptString(708584210), 14.25!)
        Me.RefreshButton.TabIndex = 11
        Me.RefreshButton.TabStop = False
        Me.ToolTipHelper.SetToolTip(Me.RefreshButton, ResourceDecoder.DecryptString(708575431))
        Me.RefreshButton.Values.Text = ResourceDecoder.DecryptString(708584195)
        '
        'BookmarkListBox
        '
        Me.BookmarkListBox.Location = New System.Drawing.Point(19, 0)
        Me.BookmarkListBox.Margin = New System.Windows.Forms.Padding(3, 1, 1, 1)
        Me.BookmarkListBox.Name = ResourceDecoder.DecryptString(708575364)
        Me.BookmarkListBox.Size = New System.Drawing.Size(89, 294)
        Me.BookmarkListBox.StateCommon.Item.Content.ShortText.Font = New System.Drawing.Font(ResourceDecoder.DecryptString(708581362), 6.75!)
        Me.BookmarkListBox.StateNormal.Item.Content.ShortText.Font = New System.Drawing.Font(ResourceDecoder.DecryptString(708581362), 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.BookmarkListBox.StatePressed.Item.Content.ShortText.Font = New System.Drawing.Font(ResourceDecoder.DecryptString(708581362), 6.75!)
        Me.BookmarkListBox.StateTracking.Item.Content.ShortText.Font = New System.Drawing.Font(ResourceDecoder.DecryptString(708581362), 6.75!)
        Me.BookmarkListBox.TabIndex = 21
        Me.BookmarkListBox.TabStop = False
        Me.ToolTipHelper.SetToolTip(Me.BookmarkListBox, ResourceDecoder.DecryptString(708575418))
        '
        'TitleHeader
        '
        Me.TitleHeader.AutoSize = False
        Me.TitleHeader.Location = New System.Drawing.Point(109, 0)
        Me.TitleHeader.Name = ResourceDecoder.DecryptString(708584280)
        Me.TitleHeader.Size = New System.Drawing.Size(257, 21)
        Me.TitleHeader.StateCommon.Content.LongText.Font = New System.Drawing.Font(ResourceDecoder.DecryptString(708581362), 7.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TitleHeader.StateCommon.Content.ShortText.Font = New System.Drawing.Font(ResourceDecoder.DecryptString(708581362), 9.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TitleHeader.TabIndex = 0
        Me.TitleHeader.TabStop = False
        Me.ToolTipHelper.SetToolTip(Me.TitleHeader, ResourceDecoder.DecryptString(708575328))
        Me.TitleHeader.Values.Description = ResourceDecoder.DecryptString(708575244)
        Me.TitleHeader.Values.Heading = ResourceDecoder.DecryptString(708575270)
        Me.TitleHeader.Values.Image = Nothing
        '
        'NumFormatDropButton
        '
        Me.NumFormatDropButton.KryptonContextMenu = Me.FormatContextMenu
        Me.NumFormatDropButton.Location = New System.Drawing.Point(155, 92)
        Me.NumFormatDropButton.Name = ResourceDecoder.DecryptString(708576221)
        Me.NumFormatDropButton.Size = New System.Drawing.Size(106, 20)
        Me.NumFormatDropButton.Splitter = False
        Me.NumFormatDropButton.StateNormal.Content.ShortText.Font = New System.Drawing.Font(ResourceDecoder.DecryptString(708581362), 7.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.NumFormatDropButton.StatePressed.Content.ShortText.Font = New System.Drawing.Font(ResourceDecoder.DecryptString(708581362), 7.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.NumFormatDropButton.StateTracking.Content.ShortText.Font = New System.Drawing.Font(ResourceDecoder.DecryptString(708581362), 7.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.NumFormatDropButton.TabIndex = 1
        Me.ToolTipHelper.SetToolTip(Me.NumFormatDropButton, ResourceDecoder.DecryptString(708576244))
        Me.NumFormatDropButton.Values.Text = String.Empty
        '
        'FormatContextMenu
        '
        Me.FormatContextMenu.Items.AddRange(New ComponentFactory.Krypton.Toolkit.KryptonContextMenuItemBase() {Me.FormatMenuItems})
        Me.FormatContextMenu.StateNormal.ItemTextStandard.ShortText.Font = New System.Drawing.Font(ResourceDecoder.DecryptString(708581362), 7.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        '
        'FormatMenuItems
        '
        Me.FormatMenuItems.ImageColumn = False
        Me.FormatMenuItems.Items.AddRange(New ComponentFactory.Krypton.Toolkit.KryptonContextMenuItemBase() {Me.FormatItemOne, Me.FormatItemTwo, Me.FormatItemThree, Me.FormatItemFour, Me.FormatItemFive})
        '
        'FormatItemOne
        '
        Me.FormatItemOne.Text = ResourceDecoder.DecryptString(708589649)
        '
        'FormatItemTwo
        '
        Me.FormatItemTwo.Text = ResourceDecoder.DecryptString(708589662)
        '
        'FormatItemThree
        '
        Me.FormatItemThree.Text = ResourceDecoder.DecryptString(708589642)
        '
        'FormatItemFour
        '
        Me.FormatItemFour.Text = ResourceDecoder.DecryptString(708589693)
        '
        'FormatItemFive
        '
        Me.FormatItemFive.Text = ResourceDecoder.DecryptString(708589730)
        '
        'FunctionLabel
        '
        Me.FunctionLabel.AutoSize = False
        Me.FunctionLabel.Location = New System.Drawing.Point(155, 79)
        Me.FunctionLabel.Name = ResourceDecoder.DecryptString(708583505)
        Me.FunctionLabel.Size = New System.Drawing.Size(100, 10)
        Me.FunctionLabel.StateCommon.Padding = New System.Windows.Forms.Padding(1, -5, -5, -5)
        Me.FunctionLabel.StateCommon.ShortText.Font = New System.Drawing.Font(ResourceDecoder.DecryptString(708581362), 7.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FunctionLabel.TabIndex = 3
        Me.FunctionLabel.TabStop = False
        Me.FunctionLabel.Values.Text = ResourceDecoder.DecryptString(708590852)
        '
        'ClosedParenButton
        '
        Me.ClosedParenButton.Location = New System.Drawing.Point(272, 189)
        Me.ClosedParenButton.Name = ResourceDecoder.DecryptString(708576171)
        Me.ClosedParenButton.Size = New System.Drawing.Size(20, 20)
        Me.ClosedParenButton.StateCommon.Content.ShortText.Font = New System.Drawing.Font(ResourceDecoder.DecryptString(708581362), 7.25!, System.Drawing.FontStyle.Bold)
        Me.ClosedParenButton.StateNormal.Content.ShortText.Font = New System.Drawing.Font(ResourceDecoder.DecryptString(708581362), 7.25!, System.Drawing.FontStyle.Bold)
        Me.ClosedParenButton.StateTracking.Content.ShortText.Font = New System.Drawing.Font(ResourceDecoder.DecryptString(708581362), 7.25!, System.Drawing.FontStyle.Bold)
        Me.ClosedParenButton.TabIndex = 15
        Me.ToolTipHelper.SetToolTip(Me.ClosedParenButton, ResourceDecoder.DecryptString(708576092))
        Me.ClosedParenButton.Values.Text = ResourceDecoder.DecryptString(708576116)
        '
        'DivideButton
        '
        Me.DivideButton.KryptonContextMenu = Me.FormatContextMenu
        Me.DivideButton.Location = New System.Drawing.Point(232, 189)
        Me.DivideButton.Name = ResourceDecoder.DecryptString(708576124)
        Me.DivideButton.Size = New System.Drawing.Size(20, 20)
        Me.DivideButton.StateCommon.Content.ShortText.Font = New System.Drawing.Font(ResourceDecoder.DecryptString(708581362), 7.25!, System.Drawing.FontStyle.Bold)
        Me.DivideButton.StateNormal.Content.ShortText.Font = New System.Drawing.Font(ResourceDecoder.DecryptString(708581362), 7.25!, System.Drawing.FontStyle.Bold)
        Me.DivideButton.StateTracking.Content.ShortText.Font = New System.Drawing.Font(ResourceDecoder.DecryptString(708581362), 7.25!, System.Drawing.FontStyle.Bold)
        Me.DivideButton.TabIndex = 13
        Me.ToolTipHelper.SetToolTip(Me.DivideButton, ResourceDecoder.DecryptString(708576017))
        Me.DivideButton.Values.Text = ResourceDecoder.DecryptString(708576028)
        '
        'ClearFormulaButton
        '
        Me.ClearFormulaButton.Location = New System.Drawing.Point(121, 163)
        Me.ClearFormulaButton.Name = ResourceDecoder.DecryptString(708576004)
        Me.ClearFormulaButton.OverrideDefault.Back.Color1 = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.ClearFormulaButton.OverrideDefault.Back.Color2 = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.ClearFormulaButton.OverrideDefault.Content.ShortText.Color1 = System.Drawing.Color.White
        Me.ClearFormulaButton.OverrideDefault.Content.ShortText.Font = New System.Drawing.Font(ResourceDecoder.DecryptString(708583916), 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ClearFormulaButton.Size = New System.Drawing.Size(57, 20)
        Me.ClearFormulaButton.StateCommon.Content.ShortText.Font = New System.Drawing.Font(ResourceDecoder.DecryptString(708581362), 6.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ClearFormulaButton.StateNormal.Back.Color1 = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.ClearFormulaButton.StateNormal.Back.Color2 = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.ClearFormulaButton.StateNormal.Content.ShortText.Color1 = System.Drawing.Color.White
        Me.ClearFormulaButton.StateNormal.Content.ShortText.Font = New System.Drawing.Font(ResourceDecoder.DecryptString(708581362), 7.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ClearFormulaButton.StateTracking.Content.ShortText.Font = New System.Drawing.Font(ResourceDecoder.DecryptString(708581362), 7.25!, System.Drawing.FontStyle.Bold)
        Me.ClearFormulaButton.TabIndex = 7
        Me.ToolTipHelper.SetToolTip(Me.ClearFormulaButton, ResourceDecoder.DecryptString(708576063))
        Me.ClearFormulaButton.Values.Text = ResourceDecoder.DecryptString(708575967)
        '
        'MultiplyButton
        '
        Me.MultiplyButton.Location = New System.Drawing.Point(212, 189)
        Me.MultiplyButton.Margin = New System.Windows.Forms.Padding(0)
        Me.MultiplyButton.Name = ResourceDecoder.DecryptString(708575947)
        Me.MultiplyButton.Size = New System.Drawing.Size(20, 20)
        Me.MultiplyButton.StateCommon.Content.Padding = New System.Windows.Forms.Padding(-1, 3, -1, -1)
        Me.MultiplyButton.StateCommon.Content.ShortText.Font = New System.Drawing.Font(ResourceDecoder.DecryptString(708581362), 7.25!, System.Drawing.FontStyle.Bold)
        Me.MultiplyButton.StateNormal.Content.Padding = New System.Windows.Forms.Padding(-1, -1, -1, -2)
        Me.MultiplyButton.StateNormal.Content.ShortText.Font = New System.Drawing.Font(ResourceDecoder.DecryptString(708581362), 7.25!, System.Drawing.FontStyle.Bold)
        Me.MultiplyButton.StateTracking.Content.ShortText.Font = New System.Drawing.Font(ResourceDecoder.DecryptString(708581362), 7.25!, System.Drawing.FontStyle.Bold)
        Me.MultiplyButton.TabIndex = 12
        Me.ToolTipHelper.SetToolTip(Me.MultiplyButton, ResourceDecoder.DecryptString(708575998))
        Me.MultiplyButton.Values.Text = ResourceDecoder.DecryptString(708575983)
        '
        'EnterButton
        '
        Me.EnterButton.Location = New System.Drawing.Point(247, 163)
        Me.EnterButton.Name = ResourceDecoder.DecryptString(708575894)
        Me.EnterButton.OverrideDefault.Back.Color1 = System.Drawing.Color.Green
        Me.EnterButton.OverrideDefault.Back.Color2 = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.EnterButton.OverrideDefault.Content.ShortText.Color1 = System.Drawing.Color.White
        Me.EnterButton.OverrideDefault.Content.ShortText.Font = New System.Drawing.Font(ResourceDecoder.DecryptString(708583916), 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.EnterButton.Size = New System.Drawing.Size(121, 20)
        Me.EnterButton.StateCommon.Content.ShortText.Font = New System.Drawing.Font(ResourceDecoder.DecryptString(708581362), 6.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.EnterButton.StateNormal.Back.Color1 = System.Drawing.Color.Green
        Me.EnterButton.StateNormal.Back.Color2 = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.EnterButton.StateNormal.Content.ShortText.Color1 = System.Drawing.Color.White
        Me.EnterButton.StateNormal.Content.ShortText.Font = New System.Drawing.Font(ResourceDecoder.DecryptString(708581362), 7.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.EnterButton.StateTracking.Content.ShortText.Font = New System.Drawing.Font(ResourceDecoder.DecryptString(708581362), 7.25!, System.Drawing.FontStyle.Bold)
        Me.EnterButton.TabIndex = 9
        Me.ToolTipHelper.SetToolTip(Me.EnterButton, ResourceDecoder.DecryptString(708575880))
        Me.EnterButton.Values.Text = ResourceDecoder.DecryptString(708575798)
        '
        'NumericFormatTextBox
        '
        Me.NumericFormatTextBox.Enabled = False
        Me.NumericFormatTextBox.Location = New System.Drawing.Point(155, 115)
        Me.NumericFormatTextBox.Name = ResourceDecoder.DecryptString(708587054)
        Me.NumericFormatTextBox.Size = New System.Drawing.Size(177, 17)
        Me.NumericFormatTextBox.StateActive.Back.Color1 = System.Drawing.SystemColors.Info
        Me.NumericFormatTextBox.StateActive.Content.Font = New System.Drawing.Font(ResourceDecoder.DecryptString(708582641), 8.25!)
        Me.NumericFormatTextBox.StateCommon.Content.Font = New System.Drawing.Font(ResourceDecoder.DecryptString(708582641), 8.25!)
        Me.NumericFormatTextBox.StateDisabled.Content.Font = New System.Drawing.Font(ResourceDecoder.DecryptString(708582641), 8.25!)
        Me.NumericFormatTextBox.StateNormal.Content.Font = New System.Drawing.Font(ResourceDecoder.DecryptString(708582641), 8.25!)
        Me.NumericFormatTextBox.TabIndex = 3
        Me.NumericFormatTextBox.TabStop = False
        Me.ToolTipHelper.SetToolTip(Me.NumericFormatTextBox, resources.GetString(ResourceDecoder.DecryptString(708575789)))
        '
        'HelpLabel
        '
        Me.HelpLabel.Cursor = System.Windows.Forms.Cursors.Hand
        Me.HelpLabel.Location = New System.Drawing.Point(324, 193)
        Me.HelpLabel.Name = ResourceDecoder.DecryptString(708586614)
        Me.HelpLabel.Size = New System.Drawing.Size(34, 16)
        Me.HelpLabel.StateCommon.ShortText.Color1 = System.Drawing.Color.Blue
        Me.HelpLabel.StateCommon.ShortText.Font = New System.Drawing.Font(ResourceDecoder.DecryptString(708583916), 8.25!, System.Drawing.FontStyle.Underline, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.HelpLabel.TabIndex = 9
        Me.HelpLabel.TabStop = False
        Me.ToolTipHelper.SetToolTip(Me.HelpLabel, ResourceDecoder.DecryptString(708576719))
        Me.HelpLabel.Values.Text = ResourceDecoder.DecryptString(708589139)
        '
        'DecimalsLabel
        '
        Me.DecimalsLabel.AutoSize = False
        Me.DecimalsLabel.Location = New System.Drawing.Point(276, 79)
        Me.DecimalsLabel.Margin = New System.Windows.Forms.Padding(0)
        Me.DecimalsLabel.Name = ResourceDecoder.DecryptString(708576657)
        Me.DecimalsLabel.Size = New System.Drawing.Size(54, 10)
        Me.DecimalsLabel.StateCommon.Padding = New System.Windows.Forms.Padding(1, -5, -5, -5)
        Me.DecimalsLabel.StateCommon.ShortText.Font = New System.Drawing.Font(ResourceDecoder.DecryptString(708581362), 7.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.DecimalsLabel.TabIndex = 6
        Me.DecimalsLabel.TabStop = False
        Me.DecimalsLabel.Values.Text = ResourceDecoder.DecryptString(708586456)
        '
        'BackspaceButton
        '
        Me.BackspaceButton.Location = New System.Drawing.Point(185, 163)
        Me.BackspaceButton.Name = ResourceDecoder.DecryptString(708576645)
        Me.BackspaceButton.OverrideDefault.Back.Color1 = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.BackspaceButton.OverrideDefault.Back.Color2 = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.BackspaceButton.OverrideDefault.Content.ShortText.Color1 = System.Drawing.Color.White
        Me.BackspaceButton.OverrideDefault.Content.ShortText.Font = New System.Drawing.Font(ResourceDecoder.DecryptString(708583916), 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.BackspaceButton.Size = New System.Drawing.Size(57, 20)
        Me.BackspaceButton.StateCommon.Content.ShortText.Font = New System.Drawing.Font(ResourceDecoder.DecryptString(708581362), 6.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.BackspaceButton.StateNormal.Back.Color1 = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.BackspaceButton.StateNormal.Back.Color2 = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.BackspaceButton.StateNormal.Content.ShortText.Color1 = System.Drawing.Color.White
        Me.BackspaceButton.StateNormal.Content.ShortText.Font = New System.Drawing.Font(ResourceDecoder.DecryptString(708581362), 7.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.BackspaceButton.StateTracking.Content.ShortText.Font = New System.Drawing.Font(ResourceDecoder.DecryptString(708581362), 7.25!, System.Drawing.FontStyle.Bold)
        Me.BackspaceButton.TabIndex = 8
        Me.ToolTipHelper.SetToolTip(Me.BackspaceButton, ResourceDecoder.DecryptString(708576699))
        Me.BackspaceButton.Values.Text = ResourceDecoder.DecryptString(708576683)
        '
        'DecimalsDropButton
        '
        Me.DecimalsDropButton.KryptonContextMenu = Me.DecimalsContextMenu
        Me.DecimalsDropButton.Location = New System.Drawing.Point(271, 92)
        Me.DecimalsDropButton.Name = ResourceDecoder.DecryptString(708576594)
        Me.DecimalsDropButton.Size = New System.Drawing.Size(61, 20)
        Me.DecimalsDropButton.Splitter = False
        Me.DecimalsDropButton.StateNormal.Content.ShortText.Font = New System.Drawing.Font(ResourceDecoder.DecryptString(708581362), 7.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.DecimalsDropButton.StatePressed.Content.ShortText.Font = New System.Drawing.Font(ResourceDecoder.DecryptString(708581362), 7.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.DecimalsDropButton.StateTracking.Content.ShortText.Font = New System.Drawing.Font(ResourceDecoder.DecryptString(708581362), 7.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.DecimalsDropButton.TabIndex = 2
        Me.ToolTipHelper.SetToolTip(Me.DecimalsDropButton, ResourceDecoder.DecryptString(708576587))
        Me.DecimalsDropButton.Values.Text = String.Empty
        '
        'DecimalsContextMenu
        '
        Me.DecimalsContextMenu.Items.AddRange(New ComponentFactory.Krypton.Toolkit.KryptonContextMenuItemBase() {Me.DecimalsMenuItems})
        Me.DecimalsContextMenu.StateNormal.ItemTextStandard.ShortText.Font = New System.Drawing.Font(ResourceDecoder.DecryptString(708581362), 7.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        '
        'DecimalsMenuItems
        '
        Me.DecimalsMenuItems.ImageColumn = False
        Me.DecimalsMenuItems.Items.AddRange(New ComponentFactory.Krypton.Toolkit.KryptonContextMenuItemBase() {Me.DecimalItemOne, Me.DecimalItemTwo, Me.DecimalItemThree, Me.DecimalItemFour, Me.DecimalItemFive, Me.DecimalItemSix, Me.DecimalItemSeven})
        '
        'DecimalItemOne
        '
        Me.DecimalItemOne.Text = ResourceDecoder.DecryptString(708590664)
        '
        'DecimalItemTwo
        '
        Me.DecimalItemTwo.Text = ResourceDecoder.DecryptString(708590626)
        '
        'DecimalItemThree
        '
        Me.DecimalItemThree.Text = ResourceDecoder.DecryptString(708591512)
        '
        'DecimalItemFour
        '
        Me.DecimalItemFour.Text = ResourceDecoder.DecryptString(708591438)
        '
        'DecimalItemFive
        '
        Me.DecimalItemFive.Text = ResourceDecoder.DecryptString(708591398)
        '
        'DecimalItemSix
        '
        Me.DecimalItemSix.Text = ResourceDecoder.DecryptString(708591263)
        '
        'DecimalItemSeven
        '
        Me.DecimalItemSeven.Text = ResourceDecoder.DecryptString(708591220)
        '
        'BookmarkFunctionButton
        '
        Me.BookmarkFunctionButton.Location = New System.Drawing.Point(121, 141)
        Me.BookmarkFunctionButton.Name = ResourceDecoder.DecryptString(708576555)
        Me.BookmarkFunctionButton.OverrideDefault.Content.ShortText.Color1 = System.Drawing.Color.White
        Me.BookmarkFunctionButton.OverrideDefault.Content.ShortText.Font = New System.Drawing.Font(ResourceDecoder.DecryptString(708583916), 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.BookmarkFunctionButton.Size = New System.Drawing.Size(121, 20)
        Me.BookmarkFunctionButton.StateCommon.Content.ShortText.Font = New System.Drawing.Font(ResourceDecoder.DecryptString(708581362), 6.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.BookmarkFunctionButton.StateNormal.Back.Color1 = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.BookmarkFunctionButton.StateNormal.Back.Color2 = System.Drawing.Color.Purple
        Me.BookmarkFunctionButton.StateNormal.Content.ShortText.Color1 = System.Drawing.Color.White
        Me.BookmarkFunctionButton.StateNormal.Content.ShortText.Font = New System.Drawing.Font(ResourceDecoder.DecryptString(708581362), 7.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.BookmarkFunctionButton.StateTracking.Content.ShortText.Font = New System.Drawing.Font(ResourceDecoder.DecryptString(708581362), 7.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.BookmarkFunctionButton.TabIndex = 5
        Me.ToolTipHelper.SetToolTip(Me.BookmarkFunctionButton, ResourceDecoder.DecryptString(708576454))
        Me.BookmarkFunctionButton.Values.Text = ResourceDecoder.DecryptString(708576328)
        '
        'SubtractButton
        '
        Me.SubtractButton.Location = New System.Drawing.Point(192, 189)
        Me.SubtractButton.Name = ResourceDecoder.DecryptString(708576383)
        Me.SubtractButton.Size = New System.Drawing.Size(20, 20)
        Me.SubtractButton.StateCommon.Content.ShortText.Font = New System.Drawing.Font(ResourceDecoder.DecryptString(708581362), 7.25!, System.Drawing.FontStyle.Bold)
        Me.SubtractButton.StateNormal.Content.ShortText.Font = New System.Drawing.Font(ResourceDecoder.DecryptString(708581362), 7.25!, System.Drawing.FontStyle.Bold)
        Me.SubtractButton.StateTracking.Content.ShortText.Font = New System.Drawing.Font(ResourceDecoder.DecryptString(708581362), 7.25!, System.Drawing.FontStyle.Bold)
        Me.SubtractButton.TabIndex = 11
        Me.ToolTipHelper.SetToolTip(Me.SubtractButton, ResourceDecoder.DecryptString(708576274))
        Me.SubtractButton.Values.Text = ResourceDecoder.DecryptString(708576259)
        '
        'AddButton
        '
        Me.AddButton.Location = New System.Drawing.Point(172, 189)
        Me.AddButton.Name = ResourceDecoder.DecryptString(708576267)
        Me.AddButton.Size = New System.Drawing.Size(20, 20)
        Me.AddButton.StateCommon.Content.ShortText.Font = New System.Drawing.Font(ResourceDecoder.DecryptString(708581362), 7.25!, System.Drawing.FontStyle.Bold)
        Me.AddButton.StateNormal.Content.ShortText.Font = New System.Drawing.Font(ResourceDecoder.DecryptString(708581362), 7.25!, System.Drawing.FontStyle.Bold)
        Me.AddButton.StateTracking.Content.ShortText.Font = New System.Drawing.Font(ResourceDecoder.DecryptString(708581362), 7.25!, System.Drawing.FontStyle.Bold)
        Me.AddButton.TabIndex = 10
        Me.ToolTipHelper.SetToolTip(Me.AddButton, ResourceDecoder.DecryptString(708587882))
        Me.AddButton.Values.Text = ResourceDecoder.DecryptString(708576315)
        '
        'OpenParenButton
        '
        Me.OpenParenButton.Location = New System.Drawing.Point(252, 189)
        Me.OpenParenButton.Name = ResourceDecoder.DecryptString(708576291)
        Me.OpenParenButton.Size = New System.Drawing.Size(20, 20)
        Me.OpenParenButton.StateCommon.Content.ShortText.Font = New System.Drawing.Font(ResourceDecoder.DecryptString(708581362), 7.25!, System.Drawing.FontStyle.Bold)
        Me.OpenParenButton.StateNormal.Content.ShortText.Font = New System.Drawing.Font(ResourceDecoder.DecryptString(708581362), 7.25!, System.Drawing.FontStyle.Bold)
        Me.OpenParenButton.StateTracking.Content.ShortText.Font = New System.Drawing.Font(ResourceDecoder.DecryptString(708581362), 7.25!, System.Drawing.FontStyle.Bold)
        Me.OpenParenButton.TabIndex = 14
        Me.ToolTipHelper.SetToolTip(Me.OpenParenButton, ResourceDecoder.DecryptString(708577234))
        Me.OpenParenButton.Values.Text = ResourceDecoder.DecryptString(708577227)
        '
        'AddCellRefButton
        '
        Me.AddCellRefButton.Location = New System.Drawing.Point(247, 141)
        Me.AddCellRefButton.Name = ResourceDecoder.DecryptString(708577267)
        Me.AddCellRefButton.OverrideDefault.Back.Color1 = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.AddCellRefButton.OverrideDefault.Back.Color2 = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.AddCellRefButton.OverrideDefault.Content.ShortText.Color1 = System.Drawing.Color.White
        Me.AddCellRefButton.OverrideDefault.Content.ShortText.Font = New System.Drawing.Font(ResourceDecoder.DecryptString(708583916), 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.AddCellRefButton.Size = New System.Drawing.Size(121, 20)
        Me.AddCellRefButton.StateNormal.Back.Color1 = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.AddCellRefButton.StateNormal.Back.Color2 = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.AddCellRefButton.StateNormal.Content.ShortText.Color1 = System.Drawing.Color.White
        Me.AddCellRefButton.StateNormal.Content.ShortText.ColorStyle = ComponentFactory.Krypton.Toolkit.PaletteColorStyle.Dashed
        Me.AddCellRefButton.StateNormal.Content.ShortText.Font = New System.Drawing.Font(ResourceDecoder.DecryptString(708581362), 7.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.AddCellRefButton.StateTracking.Content.ShortText.Font = New System.Drawing.Font(ResourceDecoder.DecryptString(708581362), 7.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.AddCellRefButton.TabIndex = 6
        Me.ToolTipHelper.SetToolTip(Me.AddCellRefButton, ResourceDecoder.DecryptString(708577256))
        Me.AddCellRefButton.Values.Text = ResourceDecoder.DecryptString(708577103)
        '
        'RefreshTimer
        '
        Me.RefreshTimer.Enabled = True
        '
        'FormulaBuilderForm
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.ClientSize = New System.Drawing.Size(397, 298)
        Me.Controls.Add(Me.ContentPanel)
        Me.HelpProviderControl.SetHelpKeyword(Me, String.Empty)
        Me.HelpProviderControl.SetHelpNavigator(Me, System.Windows.Forms.HelpNavigator.Topic)
        Me.Name = ResourceDecoder.DecryptString(708577124)
        Me.HelpProviderControl.SetShowHelp(Me, True)
        Me.SizeGripStyle = System.Windows.Forms.SizeGripStyle.Show
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = ResourceDecoder.DecryptString(708577055)
        Me.ToolTipHelper.SetToolTip(Me, ResourceDecoder.DecryptString(708577082))
        Me.TopMost = True
        CType(Me.ContentPanel, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ContentPanel.ResumeLayout(False)
        Me.ContentPanel.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

End Class
