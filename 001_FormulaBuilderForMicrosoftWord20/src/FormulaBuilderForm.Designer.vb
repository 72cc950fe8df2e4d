<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FormulaBuilderForm
    Inherits ComponentFactory.Krypton.Toolkit.KryptonForm

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(FormulaBuilderForm))
        Me.KryptonPanel = New ComponentFactory.Krypton.Toolkit.KryptonPanel()
        Me.HighlightBookmarkButton = New ComponentFactory.Krypton.Toolkit.KryptonButton()
        Me.BookmarkNameTextBox = New ComponentFactory.Krypton.Toolkit.KryptonTextBox()
        Me.BookMarkHeader = New ComponentFactory.Krypton.Toolkit.KryptonHeader()
        Me.DeleteBookmarkButton = New ComponentFactory.Krypton.Toolkit.KryptonButton()
        Me.KryptonHeader2 = New ComponentFactory.Krypton.Toolkit.KryptonHeader()
        Me.FormulaWindowTextBox = New ComponentFactory.Krypton.Toolkit.KryptonTextBox()
        Me.CreateBookmarkButton = New ComponentFactory.Krypton.Toolkit.KryptonButton()
        Me.FunctionListBox = New ComponentFactory.Krypton.Toolkit.KryptonListBox()
        Me.RefreshButton = New ComponentFactory.Krypton.Toolkit.KryptonButton()
        Me.BookmarkListBox = New ComponentFactory.Krypton.Toolkit.KryptonListBox()
        Me.KryptonHeader1 = New ComponentFactory.Krypton.Toolkit.KryptonHeader()
        Me.NumFormatComboBox1 = New ComponentFactory.Krypton.Toolkit.KryptonDropButton()
        Me.ContextMenu1 = New ComponentFactory.Krypton.Toolkit.KryptonContextMenu()
        Me.KryptonContextMenuItems1 = New ComponentFactory.Krypton.Toolkit.KryptonContextMenuItems()
        Me.KryptonContextMenuItem1 = New ComponentFactory.Krypton.Toolkit.KryptonContextMenuItem()
        Me.KryptonContextMenuItem2 = New ComponentFactory.Krypton.Toolkit.KryptonContextMenuItem()
        Me.KryptonContextMenuItem3 = New ComponentFactory.Krypton.Toolkit.KryptonContextMenuItem()
        Me.KryptonContextMenuItem4 = New ComponentFactory.Krypton.Toolkit.KryptonContextMenuItem()
        Me.KryptonContextMenuItem5 = New ComponentFactory.Krypton.Toolkit.KryptonContextMenuItem()
        Me.KryptonLabel1 = New ComponentFactory.Krypton.Toolkit.KryptonLabel()
        Me.closedButton = New ComponentFactory.Krypton.Toolkit.KryptonButton()
        Me.divideButton = New ComponentFactory.Krypton.Toolkit.KryptonButton()
        Me.ClearFormulaButton = New ComponentFactory.Krypton.Toolkit.KryptonButton()
        Me.multiplyButton = New ComponentFactory.Krypton.Toolkit.KryptonButton()
        Me.EnterButton = New ComponentFactory.Krypton.Toolkit.KryptonButton()
        Me.NumericFormatString = New ComponentFactory.Krypton.Toolkit.KryptonTextBox()
        Me.HelpLabel = New ComponentFactory.Krypton.Toolkit.KryptonLabel()
        Me.DecimalsLabel = New ComponentFactory.Krypton.Toolkit.KryptonLabel()
        Me.BackSpaceButton = New ComponentFactory.Krypton.Toolkit.KryptonButton()
        Me.DecimalsComboBox = New ComponentFactory.Krypton.Toolkit.KryptonDropButton()
        Me.ContextMenu2 = New ComponentFactory.Krypton.Toolkit.KryptonContextMenu()
        Me.KryptonContextMenuItems2 = New ComponentFactory.Krypton.Toolkit.KryptonContextMenuItems()
        Me.KryptonContextMenuItem6 = New ComponentFactory.Krypton.Toolkit.KryptonContextMenuItem()
        Me.KryptonContextMenuItem7 = New ComponentFactory.Krypton.Toolkit.KryptonContextMenuItem()
        Me.KryptonContextMenuItem8 = New ComponentFactory.Krypton.Toolkit.KryptonContextMenuItem()
        Me.KryptonContextMenuItem9 = New ComponentFactory.Krypton.Toolkit.KryptonContextMenuItem()
        Me.KryptonContextMenuItem10 = New ComponentFactory.Krypton.Toolkit.KryptonContextMenuItem()
        Me.KryptonContextMenuItem11 = New ComponentFactory.Krypton.Toolkit.KryptonContextMenuItem()
        Me.KryptonContextMenuItem12 = New ComponentFactory.Krypton.Toolkit.KryptonContextMenuItem()
        Me.BookmarkFunctionButton = New ComponentFactory.Krypton.Toolkit.KryptonButton()
        Me.subtractButton = New ComponentFactory.Krypton.Toolkit.KryptonButton()
        Me.addButton = New ComponentFactory.Krypton.Toolkit.KryptonButton()
        Me.openButton = New ComponentFactory.Krypton.Toolkit.KryptonButton()
        Me.AddCellRefButton = New ComponentFactory.Krypton.Toolkit.KryptonButton()
        Me.KryptonManager = New ComponentFactory.Krypton.Toolkit.KryptonManager(Me.components)
        Me.HelpProvider1 = New System.Windows.Forms.HelpProvider()
        Me.FBToolTip = New System.Windows.Forms.ToolTip(Me.components)
        Me.Timer1 = New System.Windows.Forms.Timer(Me.components)
        CType(Me.KryptonPanel, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.KryptonPanel.SuspendLayout()
        Me.SuspendLayout()
        '
        'KryptonPanel
        '
        Me.KryptonPanel.AutoScroll = True
        Me.KryptonPanel.AutoSize = True
        Me.KryptonPanel.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.KryptonPanel.Controls.Add(Me.HighlightBookmarkButton)
        Me.KryptonPanel.Controls.Add(Me.BookmarkNameTextBox)
        Me.KryptonPanel.Controls.Add(Me.BookMarkHeader)
        Me.KryptonPanel.Controls.Add(Me.DeleteBookmarkButton)
        Me.KryptonPanel.Controls.Add(Me.KryptonHeader2)
        Me.KryptonPanel.Controls.Add(Me.FormulaWindowTextBox)
        Me.KryptonPanel.Controls.Add(Me.CreateBookmarkButton)
        Me.KryptonPanel.Controls.Add(Me.FunctionListBox)
        Me.KryptonPanel.Controls.Add(Me.RefreshButton)
        Me.KryptonPanel.Controls.Add(Me.BookmarkListBox)
        Me.KryptonPanel.Controls.Add(Me.KryptonHeader1)
        Me.KryptonPanel.Controls.Add(Me.NumFormatComboBox1)
        Me.KryptonPanel.Controls.Add(Me.KryptonLabel1)
        Me.KryptonPanel.Controls.Add(Me.closedButton)
        Me.KryptonPanel.Controls.Add(Me.divideButton)
        Me.KryptonPanel.Controls.Add(Me.ClearFormulaButton)
        Me.KryptonPanel.Controls.Add(Me.multiplyButton)
        Me.KryptonPanel.Controls.Add(Me.EnterButton)
        Me.KryptonPanel.Controls.Add(Me.NumericFormatString)
        Me.KryptonPanel.Controls.Add(Me.HelpLabel)
        Me.KryptonPanel.Controls.Add(Me.DecimalsLabel)
        Me.KryptonPanel.Controls.Add(Me.BackSpaceButton)
        Me.KryptonPanel.Controls.Add(Me.DecimalsComboBox)
        Me.KryptonPanel.Controls.Add(Me.BookmarkFunctionButton)
        Me.KryptonPanel.Controls.Add(Me.subtractButton)
        Me.KryptonPanel.Controls.Add(Me.addButton)
        Me.KryptonPanel.Controls.Add(Me.openButton)
        Me.KryptonPanel.Controls.Add(Me.AddCellRefButton)
        Me.KryptonPanel.Dock = System.Windows.Forms.DockStyle.Fill
        Me.HelpProvider1.SetHelpNavigator(Me.KryptonPanel, System.Windows.Forms.HelpNavigator.TableOfContents)
        Me.KryptonPanel.Location = New System.Drawing.Point(0, 0)
        Me.KryptonPanel.Name = "KryptonPanel"
        Me.HelpProvider1.SetShowHelp(Me.KryptonPanel, True)
        Me.KryptonPanel.Size = New System.Drawing.Size(397, 298)
        Me.KryptonPanel.TabIndex = 0
        '
        'HighlightBookmarkButton
        '
        Me.HighlightBookmarkButton.Location = New System.Drawing.Point(247, 265)
        Me.HighlightBookmarkButton.Name = "HighlightBookmarkButton"
        Me.HighlightBookmarkButton.OverrideDefault.Back.Color1 = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.HighlightBookmarkButton.OverrideDefault.Back.Color2 = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.HighlightBookmarkButton.OverrideDefault.Content.ShortText.Color1 = System.Drawing.Color.White
        Me.HighlightBookmarkButton.OverrideDefault.Content.ShortText.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.HighlightBookmarkButton.Size = New System.Drawing.Size(121, 20)
        Me.HighlightBookmarkButton.StateNormal.Back.Color1 = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.HighlightBookmarkButton.StateNormal.Back.Color2 = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.HighlightBookmarkButton.StateNormal.Content.ShortText.Color1 = System.Drawing.Color.White
        Me.HighlightBookmarkButton.StateNormal.Content.ShortText.Font = New System.Drawing.Font("Verdana", 7.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.HighlightBookmarkButton.StateTracking.Content.ShortText.Font = New System.Drawing.Font("Verdana", 7.25!, System.Drawing.FontStyle.Bold)
        Me.HighlightBookmarkButton.TabIndex = 24
        Me.FBToolTip.SetToolTip(Me.HighlightBookmarkButton, "Locate a bookmark in the table." & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Select the name in the Bookmark" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "list then click this button to " & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "highlight it.")
        Me.HighlightBookmarkButton.Values.Text = "Highlight Bookmark"
        '
        'BookmarkNameTextBox
        '
        Me.BookmarkNameTextBox.Location = New System.Drawing.Point(247, 242)
        Me.BookmarkNameTextBox.Name = "BookmarkNameTextBox"
        Me.BookmarkNameTextBox.Size = New System.Drawing.Size(114, 17)
        Me.BookmarkNameTextBox.StateActive.Back.Color1 = System.Drawing.SystemColors.Info
        Me.BookmarkNameTextBox.StateActive.Content.Font = New System.Drawing.Font("Arial", 8.25!)
        Me.BookmarkNameTextBox.StateCommon.Content.Font = New System.Drawing.Font("Arial", 8.25!)
        Me.BookmarkNameTextBox.StateNormal.Content.Font = New System.Drawing.Font("Arial", 8.25!)
        Me.BookmarkNameTextBox.TabIndex = 23
        Me.BookmarkNameTextBox.TabStop = False
        '
        'BookMarkHeader
        '
        Me.BookMarkHeader.HeaderStyle = ComponentFactory.Krypton.Toolkit.HeaderStyle.Secondary
        Me.BookMarkHeader.Location = New System.Drawing.Point(121, 215)
        Me.BookMarkHeader.Name = "BookMarkHeader"
        Me.BookMarkHeader.Size = New System.Drawing.Size(112, 22)
        Me.BookMarkHeader.TabIndex = 22
        Me.BookMarkHeader.Values.Description = ""
        Me.BookMarkHeader.Values.Heading = "Bookmark Options"
        Me.BookMarkHeader.Values.Image = Nothing
        '
        'DeleteBookmarkButton
        '
        Me.DeleteBookmarkButton.Location = New System.Drawing.Point(119, 265)
        Me.DeleteBookmarkButton.Name = "DeleteBookmarkButton"
        Me.DeleteBookmarkButton.OverrideDefault.Back.Color1 = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.DeleteBookmarkButton.OverrideDefault.Back.Color2 = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.DeleteBookmarkButton.OverrideDefault.Content.ShortText.Color1 = System.Drawing.Color.White
        Me.DeleteBookmarkButton.OverrideDefault.Content.ShortText.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.DeleteBookmarkButton.Size = New System.Drawing.Size(121, 20)
        Me.DeleteBookmarkButton.StateNormal.Back.Color1 = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.DeleteBookmarkButton.StateNormal.Back.Color2 = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.DeleteBookmarkButton.StateNormal.Content.ShortText.Color1 = System.Drawing.Color.White
        Me.DeleteBookmarkButton.StateNormal.Content.ShortText.Font = New System.Drawing.Font("Verdana", 7.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.DeleteBookmarkButton.StateTracking.Content.ShortText.Font = New System.Drawing.Font("Verdana", 7.25!, System.Drawing.FontStyle.Bold)
        Me.DeleteBookmarkButton.TabIndex = 19
        Me.FBToolTip.SetToolTip(Me.DeleteBookmarkButton, "Delete a Bookmark that appears" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "in the Bookmark list.  Select the" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Bookmark name in the list then " & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "click this button to delete it.")
        Me.DeleteBookmarkButton.Values.Text = "Delete Bookmark"
        '
        'KryptonHeader2
        '
        Me.KryptonHeader2.Dock = System.Windows.Forms.DockStyle.Left
        Me.KryptonHeader2.Location = New System.Drawing.Point(0, 0)
        Me.KryptonHeader2.Name = "KryptonHeader2"
        Me.KryptonHeader2.Orientation = ComponentFactory.Krypton.Toolkit.VisualOrientation.Left
        Me.KryptonHeader2.Size = New System.Drawing.Size(21, 298)
        Me.KryptonHeader2.StateCommon.Content.LongText.Font = New System.Drawing.Font("Verdana", 7.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.KryptonHeader2.StateCommon.Content.ShortText.Font = New System.Drawing.Font("Verdana", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.KryptonHeader2.TabIndex = 1
        Me.KryptonHeader2.TabStop = False
        Me.KryptonHeader2.Values.Heading = "KryptonHeader2"
        Me.KryptonHeader2.Values.Image = Nothing
        '
        'FormulaWindowTextBox
        '
        Me.FormulaWindowTextBox.Location = New System.Drawing.Point(109, 21)
        Me.FormulaWindowTextBox.MinimumSize = New System.Drawing.Size(0, 46)
        Me.FormulaWindowTextBox.Multiline = True
        Me.FormulaWindowTextBox.Name = "FormulaWindowTextBox"
        Me.HelpProvider1.SetShowHelp(Me.FormulaWindowTextBox, True)
        Me.FormulaWindowTextBox.Size = New System.Drawing.Size(257, 46)
        Me.FormulaWindowTextBox.StateActive.Content.Font = New System.Drawing.Font("Arial", 8.25!)
        Me.FormulaWindowTextBox.StateCommon.Back.Color1 = System.Drawing.SystemColors.Info
        Me.FormulaWindowTextBox.StateCommon.Content.Font = New System.Drawing.Font("Arial", 8.25!)
        Me.FormulaWindowTextBox.StateNormal.Content.Font = New System.Drawing.Font("Arial", 8.25!)
        Me.FormulaWindowTextBox.TabIndex = 0
        Me.FBToolTip.SetToolTip(Me.FormulaWindowTextBox, "Enter formula directly in this box")
        '
        'CreateBookmarkButton
        '
        Me.CreateBookmarkButton.Location = New System.Drawing.Point(119, 242)
        Me.CreateBookmarkButton.Name = "CreateBookmarkButton"
        Me.CreateBookmarkButton.OverrideDefault.Back.Color1 = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.CreateBookmarkButton.OverrideDefault.Back.Color2 = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.CreateBookmarkButton.OverrideDefault.Content.ShortText.Color1 = System.Drawing.Color.White
        Me.CreateBookmarkButton.OverrideDefault.Content.ShortText.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CreateBookmarkButton.Size = New System.Drawing.Size(121, 20)
        Me.CreateBookmarkButton.StateNormal.Back.Color1 = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.CreateBookmarkButton.StateNormal.Back.Color2 = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.CreateBookmarkButton.StateNormal.Content.ShortText.Color1 = System.Drawing.Color.White
        Me.CreateBookmarkButton.StateNormal.Content.ShortText.Font = New System.Drawing.Font("Verdana", 7.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CreateBookmarkButton.StateTracking.Content.ShortText.Font = New System.Drawing.Font("Verdana", 7.25!, System.Drawing.FontStyle.Bold)
        Me.CreateBookmarkButton.TabIndex = 17
        Me.FBToolTip.SetToolTip(Me.CreateBookmarkButton, "Create a bookmark for the contents" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "of a single cell. The bookmark name " & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "can be added to the Formula" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Window by double-clicking the " & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "name in the Bookmark list.")
        Me.CreateBookmarkButton.Values.Text = "Create Bookmark"
        '
        'FunctionListBox
        '
        Me.FunctionListBox.Location = New System.Drawing.Point(19, 0)
        Me.FunctionListBox.Margin = New System.Windows.Forms.Padding(3, 1, 1, 1)
        Me.FunctionListBox.Name = "FunctionListBox"
        Me.FunctionListBox.Size = New System.Drawing.Size(89, 294)
        Me.FunctionListBox.StateCommon.Item.Content.ShortText.Font = New System.Drawing.Font("Verdana", 6.75!)
        Me.FunctionListBox.StateNormal.Item.Content.ShortText.Font = New System.Drawing.Font("Verdana", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FunctionListBox.StatePressed.Item.Content.ShortText.Font = New System.Drawing.Font("Verdana", 6.75!)
        Me.FunctionListBox.StateTracking.Item.Content.ShortText.Font = New System.Drawing.Font("Verdana", 6.75!)
        Me.FunctionListBox.TabIndex = 16
        Me.FunctionListBox.TabStop = False
        Me.FBToolTip.SetToolTip(Me.FunctionListBox, resources.GetString("FunctionListBox.ToolTip"))
        '
        'RefreshButton
        '
        Me.RefreshButton.Location = New System.Drawing.Point(339, 92)
        Me.RefreshButton.Margin = New System.Windows.Forms.Padding(3, 0, 3, 3)
        Me.RefreshButton.Name = "RefreshButton"
        Me.RefreshButton.OverrideDefault.Back.Color1 = System.Drawing.Color.WhiteSmoke
        Me.RefreshButton.OverrideDefault.Back.Color2 = System.Drawing.Color.Silver
        Me.RefreshButton.OverrideDefault.Content.ShortText.Color1 = System.Drawing.Color.Green
        Me.RefreshButton.OverrideDefault.Content.ShortText.Font = New System.Drawing.Font("Webdings", 14.25!)
        Me.RefreshButton.Size = New System.Drawing.Size(22, 18)
        Me.RefreshButton.StateCommon.Content.ShortText.Color1 = System.Drawing.Color.Green
        Me.RefreshButton.StateCommon.Content.ShortText.Font = New System.Drawing.Font("Webdings", 14.25!)
        Me.RefreshButton.StateNormal.Back.Color1 = System.Drawing.Color.WhiteSmoke
        Me.RefreshButton.StateNormal.Back.Color2 = System.Drawing.Color.Silver
        Me.RefreshButton.StateNormal.Content.Padding = New System.Windows.Forms.Padding(-5, -7, -5, -5)
        Me.RefreshButton.StateNormal.Content.ShortText.Color1 = System.Drawing.Color.Green
        Me.RefreshButton.StateNormal.Content.ShortText.Font = New System.Drawing.Font("Webdings", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(2, Byte))
        Me.RefreshButton.StateTracking.Content.Padding = New System.Windows.Forms.Padding(-5, -7, -5, -5)
        Me.RefreshButton.StateTracking.Content.ShortText.Color1 = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.RefreshButton.StateTracking.Content.ShortText.Font = New System.Drawing.Font("Webdings", 14.25!)
        Me.RefreshButton.TabIndex = 11
        Me.RefreshButton.TabStop = False
        Me.FBToolTip.SetToolTip(Me.RefreshButton, "Refresh formula window" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "with contents of selected" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "cell.")
        Me.RefreshButton.Values.Text = "q"
        '
        'BookmarkListBox
        '
        Me.BookmarkListBox.Location = New System.Drawing.Point(19, 0)
        Me.BookmarkListBox.Margin = New System.Windows.Forms.Padding(3, 1, 1, 1)
        Me.BookmarkListBox.Name = "BookmarkListBox"
        Me.BookmarkListBox.Size = New System.Drawing.Size(89, 294)
        Me.BookmarkListBox.StateCommon.Item.Content.ShortText.Font = New System.Drawing.Font("Verdana", 6.75!)
        Me.BookmarkListBox.StateNormal.Item.Content.ShortText.Font = New System.Drawing.Font("Verdana", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.BookmarkListBox.StatePressed.Item.Content.ShortText.Font = New System.Drawing.Font("Verdana", 6.75!)
        Me.BookmarkListBox.StateTracking.Item.Content.ShortText.Font = New System.Drawing.Font("Verdana", 6.75!)
        Me.BookmarkListBox.TabIndex = 21
        Me.BookmarkListBox.TabStop = False
        Me.FBToolTip.SetToolTip(Me.BookmarkListBox, "Double-click a Bookmark name to" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "add it to the Formula Window. ")
        '
        'KryptonHeader1
        '
        Me.KryptonHeader1.AutoSize = False
        Me.KryptonHeader1.Location = New System.Drawing.Point(109, 0)
        Me.KryptonHeader1.Name = "KryptonHeader1"
        Me.KryptonHeader1.Size = New System.Drawing.Size(257, 21)
        Me.KryptonHeader1.StateCommon.Content.LongText.Font = New System.Drawing.Font("Verdana", 7.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.KryptonHeader1.StateCommon.Content.ShortText.Font = New System.Drawing.Font("Verdana", 9.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.KryptonHeader1.TabIndex = 0
        Me.KryptonHeader1.TabStop = False
        Me.FBToolTip.SetToolTip(Me.KryptonHeader1, "Build your formula" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "in the box below.")
        Me.KryptonHeader1.Values.Description = "Enter Formula Below"
        Me.KryptonHeader1.Values.Heading = "Formula Window"
        Me.KryptonHeader1.Values.Image = Nothing
        '
        'NumFormatComboBox1
        '
        Me.NumFormatComboBox1.KryptonContextMenu = Me.ContextMenu1
        Me.NumFormatComboBox1.Location = New System.Drawing.Point(155, 92)
        Me.NumFormatComboBox1.Name = "NumFormatComboBox1"
        Me.NumFormatComboBox1.Size = New System.Drawing.Size(106, 20)
        Me.NumFormatComboBox1.Splitter = False
        Me.NumFormatComboBox1.StateNormal.Content.ShortText.Font = New System.Drawing.Font("Verdana", 7.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.NumFormatComboBox1.StatePressed.Content.ShortText.Font = New System.Drawing.Font("Verdana", 7.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.NumFormatComboBox1.StateTracking.Content.ShortText.Font = New System.Drawing.Font("Verdana", 7.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.NumFormatComboBox1.TabIndex = 1
        Me.FBToolTip.SetToolTip(Me.NumFormatComboBox1, "Select the numeric format" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "you want for your formula" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "from the drop-down lis" & _
                "t.")
        Me.NumFormatComboBox1.Values.Text = ""
        '
        'ContextMenu1
        '
        Me.ContextMenu1.Items.AddRange(New ComponentFactory.Krypton.Toolkit.KryptonContextMenuItemBase() {Me.KryptonContextMenuItems1})
        Me.ContextMenu1.StateNormal.ItemTextStandard.ShortText.Font = New System.Drawing.Font("Verdana", 7.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        '
        'KryptonContextMenuItems1
        '
        Me.KryptonContextMenuItems1.ImageColumn = False
        Me.KryptonContextMenuItems1.Items.AddRange(New ComponentFactory.Krypton.Toolkit.KryptonContextMenuItemBase() {Me.KryptonContextMenuItem1, Me.KryptonContextMenuItem2, Me.KryptonContextMenuItem3, Me.KryptonContextMenuItem4, Me.KryptonContextMenuItem5})
        '
        'KryptonContextMenuItem1
        '
        Me.KryptonContextMenuItem1.Text = "Standard"
        '
        'KryptonContextMenuItem2
        '
        Me.KryptonContextMenuItem2.Text = "Fixed"
        '
        'KryptonContextMenuItem3
        '
        Me.KryptonContextMenuItem3.Text = "Currency $"
        '
        'KryptonContextMenuItem4
        '
        Me.KryptonContextMenuItem4.Text = "Percent"
        '
        'KryptonContextMenuItem5
        '
        Me.KryptonContextMenuItem5.Text = "Custom"
        '
        'KryptonLabel1
        '
        Me.KryptonLabel1.AutoSize = False
        Me.KryptonLabel1.Location = New System.Drawing.Point(155, 79)
        Me.KryptonLabel1.Name = "KryptonLabel1"
        Me.KryptonLabel1.Size = New System.Drawing.Size(100, 10)
        Me.KryptonLabel1.StateCommon.Padding = New System.Windows.Forms.Padding(1, -5, -5, -5)
        Me.KryptonLabel1.StateCommon.ShortText.Font = New System.Drawing.Font("Verdana", 7.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.KryptonLabel1.TabIndex = 3
        Me.KryptonLabel1.TabStop = False
        Me.KryptonLabel1.Values.Text = "Numeric Format"
        '
        'closedButton
        '
        Me.closedButton.Location = New System.Drawing.Point(272, 189)
        Me.closedButton.Name = "closedButton"
        Me.closedButton.Size = New System.Drawing.Size(20, 20)
        Me.closedButton.StateCommon.Content.ShortText.Font = New System.Drawing.Font("Verdana", 7.25!, System.Drawing.FontStyle.Bold)
        Me.closedButton.StateNormal.Content.ShortText.Font = New System.Drawing.Font("Verdana", 7.25!, System.Drawing.FontStyle.Bold)
        Me.closedButton.StateTracking.Content.ShortText.Font = New System.Drawing.Font("Verdana", 7.25!, System.Drawing.FontStyle.Bold)
        Me.closedButton.TabIndex = 15
        Me.FBToolTip.SetToolTip(Me.closedButton, "Parenthesis close")
        Me.closedButton.Values.Text = ")"
        '
        'divideButton
        '
        Me.divideButton.Location = New System.Drawing.Point(232, 189)
        Me.divideButton.Name = "divideButton"
        Me.divideButton.Size = New System.Drawing.Size(20, 20)
        Me.divideButton.StateCommon.Content.ShortText.Font = New System.Drawing.Font("Verdana", 7.25!, System.Drawing.FontStyle.Bold)
        Me.divideButton.StateNormal.Content.ShortText.Font = New System.Drawing.Font("Verdana", 7.25!, System.Drawing.FontStyle.Bold)
        Me.divideButton.StateTracking.Content.ShortText.Font = New System.Drawing.Font("Verdana", 7.25!, System.Drawing.FontStyle.Bold)
        Me.divideButton.TabIndex = 13
        Me.FBToolTip.SetToolTip(Me.divideButton, "Divide")
        Me.divideButton.Values.Text = "/"
        '
        'ClearFormulaButton
        '
        Me.ClearFormulaButton.Location = New System.Drawing.Point(121, 163)
        Me.ClearFormulaButton.Name = "ClearFormulaButton"
        Me.ClearFormulaButton.OverrideDefault.Back.Color1 = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.ClearFormulaButton.OverrideDefault.Back.Color2 = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.ClearFormulaButton.OverrideDefault.Content.ShortText.Color1 = System.Drawing.Color.White
        Me.ClearFormulaButton.OverrideDefault.Content.ShortText.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ClearFormulaButton.Size = New System.Drawing.Size(57, 20)
        Me.ClearFormulaButton.StateCommon.Content.ShortText.Font = New System.Drawing.Font("Verdana", 6.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ClearFormulaButton.StateNormal.Back.Color1 = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.ClearFormulaButton.StateNormal.Back.Color2 = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.ClearFormulaButton.StateNormal.Content.ShortText.Color1 = System.Drawing.Color.White
        Me.ClearFormulaButton.StateNormal.Content.ShortText.Font = New System.Drawing.Font("Verdana", 7.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ClearFormulaButton.StateTracking.Content.ShortText.Font = New System.Drawing.Font("Verdana", 7.25!, System.Drawing.FontStyle.Bold)
        Me.ClearFormulaButton.TabIndex = 7
        Me.FBToolTip.SetToolTip(Me.ClearFormulaButton, "Clear the Formula Window.")
        Me.ClearFormulaButton.Values.Text = "Clear"
        '
        'multiplyButton
        '
        Me.multiplyButton.Location = New System.Drawing.Point(212, 189)
        Me.multiplyButton.Margin = New System.Windows.Forms.Padding(0)
        Me.multiplyButton.Name = "multiplyButton"
        Me.multiplyButton.Size = New System.Drawing.Size(20, 20)
        Me.multiplyButton.StateCommon.Content.Padding = New System.Windows.Forms.Padding(-1, 3, -1, -1)
        Me.multiplyButton.StateCommon.Content.ShortText.Font = New System.Drawing.Font("Verdana", 7.25!, System.Drawing.FontStyle.Bold)
        Me.multiplyButton.StateNormal.Content.Padding = New System.Windows.Forms.Padding(-1, -1, -1, -2)
        Me.multiplyButton.StateNormal.Content.ShortText.Font = New System.Drawing.Font("Verdana", 7.25!, System.Drawing.FontStyle.Bold)
        Me.multiplyButton.StateTracking.Content.ShortText.Font = New System.Drawing.Font("Verdana", 7.25!, System.Drawing.FontStyle.Bold)
        Me.multiplyButton.TabIndex = 12
        Me.FBToolTip.SetToolTip(Me.multiplyButton, "Multiply")
        Me.multiplyButton.Values.Text = " *"
        '
        'EnterButton
        '
        Me.EnterButton.Location = New System.Drawing.Point(247, 163)
        Me.EnterButton.Name = "EnterButton"
        Me.EnterButton.OverrideDefault.Back.Color1 = System.Drawing.Color.Green
        Me.EnterButton.OverrideDefault.Back.Color2 = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.EnterButton.OverrideDefault.Content.ShortText.Color1 = System.Drawing.Color.White
        Me.EnterButton.OverrideDefault.Content.ShortText.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.EnterButton.Size = New System.Drawing.Size(121, 20)
        Me.EnterButton.StateCommon.Content.ShortText.Font = New System.Drawing.Font("Verdana", 6.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.EnterButton.StateNormal.Back.Color1 = System.Drawing.Color.Green
        Me.EnterButton.StateNormal.Back.Color2 = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.EnterButton.StateNormal.Content.ShortText.Color1 = System.Drawing.Color.White
        Me.EnterButton.StateNormal.Content.ShortText.Font = New System.Drawing.Font("Verdana", 7.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.EnterButton.StateTracking.Content.ShortText.Font = New System.Drawing.Font("Verdana", 7.25!, System.Drawing.FontStyle.Bold)
        Me.EnterButton.TabIndex = 9
        Me.FBToolTip.SetToolTip(Me.EnterButton, "Once your formula is built in the " & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Formula Window, click this button " & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "to insert it in the table cell sel" & _
                "ected" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "in your Word document.")
        Me.EnterButton.Values.Text = "Insert Formula"
        '
        'NumericFormatString
        '
        Me.NumericFormatString.Enabled = False
        Me.NumericFormatString.Location = New System.Drawing.Point(155, 115)
        Me.NumericFormatString.Name = "NumericFormatString"
        Me.NumericFormatString.Size = New System.Drawing.Size(177, 17)
        Me.NumericFormatString.StateActive.Back.Color1 = System.Drawing.SystemColors.Info
        Me.NumericFormatString.StateActive.Content.Font = New System.Drawing.Font("Arial", 8.25!)
        Me.NumericFormatString.StateCommon.Content.Font = New System.Drawing.Font("Arial", 8.25!)
        Me.NumericFormatString.StateDisabled.Content.Font = New System.Drawing.Font("Arial", 8.25!)
        Me.NumericFormatString.StateNormal.Content.Font = New System.Drawing.Font("Arial", 8.25!)
        Me.NumericFormatString.TabIndex = 3
        Me.NumericFormatString.TabStop = False
        Me.FBToolTip.SetToolTip(Me.NumericFormatString, resources.GetString("NumericFormatString.ToolTip"))
        '
        'HelpLabel
        '
        Me.HelpLabel.Cursor = System.Windows.Forms.Cursors.Hand
        Me.HelpLabel.Location = New System.Drawing.Point(324, 193)
        Me.HelpLabel.Name = "HelpLabel"
        Me.HelpLabel.Size = New System.Drawing.Size(34, 16)
        Me.HelpLabel.StateCommon.ShortText.Color1 = System.Drawing.Color.Blue
        Me.HelpLabel.StateCommon.ShortText.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Underline, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.HelpLabel.TabIndex = 9
        Me.HelpLabel.TabStop = False
        Me.FBToolTip.SetToolTip(Me.HelpLabel, "Get help on Formula Builder")
        Me.HelpLabel.Values.Text = "Help"
        '
        'DecimalsLabel
        '
        Me.DecimalsLabel.AutoSize = False
        Me.DecimalsLabel.Location = New System.Drawing.Point(276, 79)
        Me.DecimalsLabel.Margin = New System.Windows.Forms.Padding(0)
        Me.DecimalsLabel.Name = "DecimalsLabel"
        Me.DecimalsLabel.Size = New System.Drawing.Size(54, 10)
        Me.DecimalsLabel.StateCommon.Padding = New System.Windows.Forms.Padding(1, -5, -5, -5)
        Me.DecimalsLabel.StateCommon.ShortText.Font = New System.Drawing.Font("Verdana", 7.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.DecimalsLabel.TabIndex = 6
        Me.DecimalsLabel.TabStop = False
        Me.DecimalsLabel.Values.Text = "Decimal"
        '
        'BackSpaceButton
        '
        Me.BackSpaceButton.Location = New System.Drawing.Point(185, 163)
        Me.BackSpaceButton.Name = "BackSpaceButton"
        Me.BackSpaceButton.OverrideDefault.Back.Color1 = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.BackSpaceButton.OverrideDefault.Back.Color2 = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.BackSpaceButton.OverrideDefault.Content.ShortText.Color1 = System.Drawing.Color.White
        Me.BackSpaceButton.OverrideDefault.Content.ShortText.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.BackSpaceButton.Size = New System.Drawing.Size(57, 20)
        Me.BackSpaceButton.StateCommon.Content.ShortText.Font = New System.Drawing.Font("Verdana", 6.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.BackSpaceButton.StateNormal.Back.Color1 = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.BackSpaceButton.StateNormal.Back.Color2 = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.BackSpaceButton.StateNormal.Content.ShortText.Color1 = System.Drawing.Color.White
        Me.BackSpaceButton.StateNormal.Content.ShortText.Font = New System.Drawing.Font("Verdana", 7.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.BackSpaceButton.StateTracking.Content.ShortText.Font = New System.Drawing.Font("Verdana", 7.25!, System.Drawing.FontStyle.Bold)
        Me.BackSpaceButton.TabIndex = 8
        Me.FBToolTip.SetToolTip(Me.BackSpaceButton, "Backspace")
        Me.BackSpaceButton.Values.Text = "BS"
        '
        'DecimalsComboBox
        '
        Me.DecimalsComboBox.KryptonContextMenu = Me.ContextMenu2
        Me.DecimalsComboBox.Location = New System.Drawing.Point(271, 92)
        Me.DecimalsComboBox.Name = "DecimalsComboBox"
        Me.DecimalsComboBox.Size = New System.Drawing.Size(61, 20)
        Me.DecimalsComboBox.Splitter = False
        Me.DecimalsComboBox.StateNormal.Content.ShortText.Font = New System.Drawing.Font("Verdana", 7.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.DecimalsComboBox.StatePressed.Content.ShortText.Font = New System.Drawing.Font("Verdana", 7.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.DecimalsComboBox.StateTracking.Content.ShortText.Font = New System.Drawing.Font("Verdana", 7.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.DecimalsComboBox.TabIndex = 2
        Me.FBToolTip.SetToolTip(Me.DecimalsComboBox, "Select the number of decimal " & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "places you want for your formula" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "from the drop-down " & _
                "list.")
        Me.DecimalsComboBox.Values.Text = ""
        '
        'ContextMenu2
        '
        Me.ContextMenu2.Items.AddRange(New ComponentFactory.Krypton.Toolkit.KryptonContextMenuItemBase() {Me.KryptonContextMenuItems2})
        Me.ContextMenu2.StateNormal.ItemTextStandard.ShortText.Font = New System.Drawing.Font("Verdana", 7.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        '
        'KryptonContextMenuItems2
        '
        Me.KryptonContextMenuItems2.ImageColumn = False
        Me.KryptonContextMenuItems2.Items.AddRange(New ComponentFactory.Krypton.Toolkit.KryptonContextMenuItemBase() {Me.KryptonContextMenuItem6, Me.KryptonContextMenuItem7, Me.KryptonContextMenuItem8, Me.KryptonContextMenuItem9, Me.KryptonContextMenuItem10, Me.KryptonContextMenuItem11, Me.KryptonContextMenuItem12})
        '
        'KryptonContextMenuItem6
        '
        Me.KryptonContextMenuItem6.Text = "0"
        '
        'KryptonContextMenuItem7
        '
        Me.KryptonContextMenuItem7.Text = "1"
        '
        'KryptonContextMenuItem8
        '
        Me.KryptonContextMenuItem8.Text = "2"
        '
        'KryptonContextMenuItem9
        '
        Me.KryptonContextMenuItem9.Text = "3"
        '
        'KryptonContextMenuItem10
        '
        Me.KryptonContextMenuItem10.Text = "4"
        '
        'KryptonContextMenuItem11
        '
        Me.KryptonContextMenuItem11.Text = "5"
        '
        'KryptonContextMenuItem12
        '
        Me.KryptonContextMenuItem12.Text = "6"
        '
        'BookmarkFunctionButton
        '
        Me.BookmarkFunctionButton.Location = New System.Drawing.Point(121, 141)
        Me.BookmarkFunctionButton.Name = "BookmarkFunctionButton"
        Me.BookmarkFunctionButton.OverrideDefault.Content.ShortText.Color1 = System.Drawing.Color.White
        Me.BookmarkFunctionButton.OverrideDefault.Content.ShortText.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.BookmarkFunctionButton.Size = New System.Drawing.Size(121, 20)
        Me.BookmarkFunctionButton.StateCommon.Content.ShortText.Font = New System.Drawing.Font("Verdana", 6.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.BookmarkFunctionButton.StateNormal.Back.Color1 = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.BookmarkFunctionButton.StateNormal.Back.Color2 = System.Drawing.Color.Purple
        Me.BookmarkFunctionButton.StateNormal.Content.ShortText.Color1 = System.Drawing.Color.White
        Me.BookmarkFunctionButton.StateNormal.Content.ShortText.Font = New System.Drawing.Font("Verdana", 7.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.BookmarkFunctionButton.StateTracking.Content.ShortText.Font = New System.Drawing.Font("Verdana", 7.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.BookmarkFunctionButton.TabIndex = 5
        Me.FBToolTip.SetToolTip(Me.BookmarkFunctionButton, "Bookmark a cell and refer to the" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "cell's bookmark name in the " & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "formula.  Bookmarked cells a" & _
                "ct" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "as absolute cell addresses.")
        Me.BookmarkFunctionButton.Values.Text = "Show Bookmarks"
        '
        'subtractButton
        '
        Me.subtractButton.Location = New System.Drawing.Point(192, 189)
        Me.subtractButton.Name = "subtractButton"
        Me.subtractButton.Size = New System.Drawing.Size(20, 20)
        Me.subtractButton.StateCommon.Content.ShortText.Font = New System.Drawing.Font("Verdana", 7.25!, System.Drawing.FontStyle.Bold)
        Me.subtractButton.StateNormal.Content.ShortText.Font = New System.Drawing.Font("Verdana", 7.25!, System.Drawing.FontStyle.Bold)
        Me.subtractButton.StateTracking.Content.ShortText.Font = New System.Drawing.Font("Verdana", 7.25!, System.Drawing.FontStyle.Bold)
        Me.subtractButton.TabIndex = 11
        Me.FBToolTip.SetToolTip(Me.subtractButton, "Subtract")
        Me.subtractButton.Values.Text = "-"
        '
        'addButton
        '
        Me.addButton.Location = New System.Drawing.Point(172, 189)
        Me.addButton.Name = "addButton"
        Me.addButton.Size = New System.Drawing.Size(20, 20)
        Me.addButton.StateCommon.Content.ShortText.Font = New System.Drawing.Font("Verdana", 7.25!, System.Drawing.FontStyle.Bold)
        Me.addButton.StateNormal.Content.ShortText.Font = New System.Drawing.Font("Verdana", 7.25!, System.Drawing.FontStyle.Bold)
        Me.addButton.StateTracking.Content.ShortText.Font = New System.Drawing.Font("Verdana", 7.25!, System.Drawing.FontStyle.Bold)
        Me.addButton.TabIndex = 10
        Me.FBToolTip.SetToolTip(Me.addButton, "Add")
        Me.addButton.Values.Text = "+"
        '
        'openButton
        '
        Me.openButton.Location = New System.Drawing.Point(252, 189)
        Me.openButton.Name = "openButton"
        Me.openButton.Size = New System.Drawing.Size(20, 20)
        Me.openButton.StateCommon.Content.ShortText.Font = New System.Drawing.Font("Verdana", 7.25!, System.Drawing.FontStyle.Bold)
        Me.openButton.StateNormal.Content.ShortText.Font = New System.Drawing.Font("Verdana", 7.25!, System.Drawing.FontStyle.Bold)
        Me.openButton.StateTracking.Content.ShortText.Font = New System.Drawing.Font("Verdana", 7.25!, System.Drawing.FontStyle.Bold)
        Me.openButton.TabIndex = 14
        Me.FBToolTip.SetToolTip(Me.openButton, "Parenthesis open")
        Me.openButton.Values.Text = "("
        '
        'AddCellRefButton
        '
        Me.AddCellRefButton.Location = New System.Drawing.Point(247, 141)
        Me.AddCellRefButton.Name = "AddCellRefButton"
        Me.AddCellRefButton.OverrideDefault.Back.Color1 = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.AddCellRefButton.OverrideDefault.Back.Color2 = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.AddCellRefButton.OverrideDefault.Content.ShortText.Color1 = System.Drawing.Color.White
        Me.AddCellRefButton.OverrideDefault.Content.ShortText.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.AddCellRefButton.Size = New System.Drawing.Size(121, 20)
        Me.AddCellRefButton.StateNormal.Back.Color1 = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.AddCellRefButton.StateNormal.Back.Color2 = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.AddCellRefButton.StateNormal.Content.ShortText.Color1 = System.Drawing.Color.White
        Me.AddCellRefButton.StateNormal.Content.ShortText.ColorStyle = ComponentFactory.Krypton.Toolkit.PaletteColorStyle.Switch25
        Me.AddCellRefButton.StateNormal.Content.ShortText.Font = New System.Drawing.Font("Verdana", 7.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.AddCellRefButton.StateTracking.Content.ShortText.Font = New System.Drawing.Font("Verdana", 7.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.AddCellRefButton.TabIndex = 6
        Me.FBToolTip.SetToolTip(Me.AddCellRefButton, "Select a cell or a range of " & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "cells then click this button" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "to add it to the Formula " & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Win" & _
                "dow.")
        Me.AddCellRefButton.Values.Text = "Add Cell Address"
        '
        'KryptonManager
        '
        '
        'Timer1
        '
        Me.Timer1.Enabled = True
        '
        'FormulaBuilderForm
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.ClientSize = New System.Drawing.Size(397, 298)
        Me.Controls.Add(Me.KryptonPanel)
        Me.HelpProvider1.SetHelpKeyword(Me, "")
        Me.HelpProvider1.SetHelpNavigator(Me, System.Windows.Forms.HelpNavigator.Topic)
        Me.Name = "FormulaBuilderForm"
        Me.HelpProvider1.SetShowHelp(Me, True)
        Me.SizeGripStyle = System.Windows.Forms.SizeGripStyle.Show
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Formula Builder Wizard"
        Me.FBToolTip.SetToolTip(Me, "Add cells to the Formula Window " & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "by double-clicking the cell.")
        Me.TopMost = True
        CType(Me.KryptonPanel, System.ComponentModel.ISupportInitialize).EndInit()
        Me.KryptonPanel.ResumeLayout(False)
        Me.KryptonPanel.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

    Friend WithEvents KryptonPanel As ComponentFactory.Krypton.Toolkit.KryptonPanel
    Friend WithEvents KryptonManager As ComponentFactory.Krypton.Toolkit.KryptonManager
    Friend WithEvents FunctionListBox As ComponentFactory.Krypton.Toolkit.KryptonListBox
    Friend WithEvents FormulaWindowTextBox As ComponentFactory.Krypton.Toolkit.KryptonTextBox
    Friend WithEvents ClearFormulaButton As ComponentFactory.Krypton.Toolkit.KryptonButton
    Friend WithEvents AddCellRefButton As ComponentFactory.Krypton.Toolkit.KryptonButton
    Friend WithEvents KryptonHeader1 As ComponentFactory.Krypton.Toolkit.KryptonHeader
    Friend WithEvents DecimalsComboBox As ComponentFactory.Krypton.Toolkit.KryptonDropButton
    Friend WithEvents NumericFormatString As ComponentFactory.Krypton.Toolkit.KryptonTextBox
    Friend WithEvents EnterButton As ComponentFactory.Krypton.Toolkit.KryptonButton
    Friend WithEvents KryptonLabel1 As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents DecimalsLabel As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents HelpProvider1 As System.Windows.Forms.HelpProvider
    Friend WithEvents FBToolTip As System.Windows.Forms.ToolTip
    Friend WithEvents HelpLabel As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents ContextMenu1 As ComponentFactory.Krypton.Toolkit.KryptonContextMenu
    Friend WithEvents KryptonContextMenuItems1 As ComponentFactory.Krypton.Toolkit.KryptonContextMenuItems
    Friend WithEvents KryptonContextMenuItem1 As ComponentFactory.Krypton.Toolkit.KryptonContextMenuItem
    Friend WithEvents KryptonContextMenuItem2 As ComponentFactory.Krypton.Toolkit.KryptonContextMenuItem
    Friend WithEvents KryptonContextMenuItem3 As ComponentFactory.Krypton.Toolkit.KryptonContextMenuItem
    Friend WithEvents KryptonContextMenuItem4 As ComponentFactory.Krypton.Toolkit.KryptonContextMenuItem
    Friend WithEvents ContextMenu2 As ComponentFactory.Krypton.Toolkit.KryptonContextMenu
    Friend WithEvents KryptonContextMenuItems2 As ComponentFactory.Krypton.Toolkit.KryptonContextMenuItems
    Friend WithEvents KryptonContextMenuItem6 As ComponentFactory.Krypton.Toolkit.KryptonContextMenuItem
    Friend WithEvents KryptonContextMenuItem7 As ComponentFactory.Krypton.Toolkit.KryptonContextMenuItem
    Friend WithEvents KryptonContextMenuItem8 As ComponentFactory.Krypton.Toolkit.KryptonContextMenuItem
    Friend WithEvents KryptonContextMenuItem9 As ComponentFactory.Krypton.Toolkit.KryptonContextMenuItem
    Friend WithEvents KryptonContextMenuItem10 As ComponentFactory.Krypton.Toolkit.KryptonContextMenuItem
    Friend WithEvents KryptonContextMenuItem11 As ComponentFactory.Krypton.Toolkit.KryptonContextMenuItem
    Friend WithEvents KryptonContextMenuItem12 As ComponentFactory.Krypton.Toolkit.KryptonContextMenuItem
    Friend WithEvents KryptonContextMenuItem5 As ComponentFactory.Krypton.Toolkit.KryptonContextMenuItem
    Friend WithEvents Timer1 As System.Windows.Forms.Timer
    Friend WithEvents addButton As ComponentFactory.Krypton.Toolkit.KryptonButton
    Friend WithEvents multiplyButton As ComponentFactory.Krypton.Toolkit.KryptonButton
    Friend WithEvents subtractButton As ComponentFactory.Krypton.Toolkit.KryptonButton
    Friend WithEvents divideButton As ComponentFactory.Krypton.Toolkit.KryptonButton
    Friend WithEvents closedButton As ComponentFactory.Krypton.Toolkit.KryptonButton
    Friend WithEvents openButton As ComponentFactory.Krypton.Toolkit.KryptonButton
    Friend WithEvents BackSpaceButton As ComponentFactory.Krypton.Toolkit.KryptonButton
    Friend WithEvents NumFormatComboBox1 As ComponentFactory.Krypton.Toolkit.KryptonDropButton
    Friend WithEvents BookmarkFunctionButton As ComponentFactory.Krypton.Toolkit.KryptonButton
    Friend WithEvents CreateBookmarkButton As ComponentFactory.Krypton.Toolkit.KryptonButton
    Friend WithEvents DeleteBookmarkButton As ComponentFactory.Krypton.Toolkit.KryptonButton
    Friend WithEvents BookMarkHeader As ComponentFactory.Krypton.Toolkit.KryptonHeader
    Friend WithEvents RefreshButton As ComponentFactory.Krypton.Toolkit.KryptonButton
    Friend WithEvents KryptonHeader2 As ComponentFactory.Krypton.Toolkit.KryptonHeader
    Friend WithEvents BookmarkListBox As ComponentFactory.Krypton.Toolkit.KryptonListBox
    Friend WithEvents HighlightBookmarkButton As ComponentFactory.Krypton.Toolkit.KryptonButton
    Friend WithEvents BookmarkNameTextBox As ComponentFactory.Krypton.Toolkit.KryptonTextBox
End Class
