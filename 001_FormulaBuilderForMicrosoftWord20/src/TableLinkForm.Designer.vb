<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class TableLinkForm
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(TableLinkForm))
        Me.KryptonPanel = New ComponentFactory.Krypton.Toolkit.KryptonPanel()
        Me.KryptonSplitContainer1 = New ComponentFactory.Krypton.Toolkit.KryptonSplitContainer()
        Me.KryptonGroup1 = New ComponentFactory.Krypton.Toolkit.KryptonGroup()
        Me.AssignTableNameButton = New ComponentFactory.Krypton.Toolkit.KryptonButton()
        Me.TableNameTextBox = New ComponentFactory.Krypton.Toolkit.KryptonTextBox()
        Me.KryptonHeader1 = New ComponentFactory.Krypton.Toolkit.KryptonHeader()
        Me.KryptonSplitContainer2 = New ComponentFactory.Krypton.Toolkit.KryptonSplitContainer()
        Me.KryptonGroup2 = New ComponentFactory.Krypton.Toolkit.KryptonGroup()
        Me.RefreshButton = New ComponentFactory.Krypton.Toolkit.KryptonButton()
        Me.LinkToTableCellAddressTextBox = New ComponentFactory.Krypton.Toolkit.KryptonTextBox()
        Me.KryptonHeader2 = New ComponentFactory.Krypton.Toolkit.KryptonHeader()
        Me.KryptonGroup3 = New ComponentFactory.Krypton.Toolkit.KryptonGroup()
        Me.HelpLabel = New ComponentFactory.Krypton.Toolkit.KryptonLabel()
        Me.DecimalsLabel = New ComponentFactory.Krypton.Toolkit.KryptonLabel()
        Me.InsertTableLinkButton = New ComponentFactory.Krypton.Toolkit.KryptonButton()
        Me.KryptonLabel1 = New ComponentFactory.Krypton.Toolkit.KryptonLabel()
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
        Me.NumFormatComboBox = New ComponentFactory.Krypton.Toolkit.KryptonDropButton()
        Me.ContextMenu1 = New ComponentFactory.Krypton.Toolkit.KryptonContextMenu()
        Me.KryptonContextMenuItems1 = New ComponentFactory.Krypton.Toolkit.KryptonContextMenuItems()
        Me.KryptonContextMenuItem1 = New ComponentFactory.Krypton.Toolkit.KryptonContextMenuItem()
        Me.KryptonContextMenuItem2 = New ComponentFactory.Krypton.Toolkit.KryptonContextMenuItem()
        Me.KryptonContextMenuItem3 = New ComponentFactory.Krypton.Toolkit.KryptonContextMenuItem()
        Me.KryptonContextMenuItem4 = New ComponentFactory.Krypton.Toolkit.KryptonContextMenuItem()
        Me.KryptonContextMenuItem5 = New ComponentFactory.Krypton.Toolkit.KryptonContextMenuItem()
        Me.NumericFormatString = New ComponentFactory.Krypton.Toolkit.KryptonTextBox()
        Me.KryptonHeader3 = New ComponentFactory.Krypton.Toolkit.KryptonHeader()
        Me.KryptonManager = New ComponentFactory.Krypton.Toolkit.KryptonManager(Me.components)
        Me.HelpProvider1 = New System.Windows.Forms.HelpProvider()
        Me.TimerTL = New System.Windows.Forms.Timer(Me.components)
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        CType(Me.KryptonPanel, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.KryptonPanel.SuspendLayout()
        CType(Me.KryptonSplitContainer1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.KryptonSplitContainer1.Panel1.SuspendLayout()
        Me.KryptonSplitContainer1.Panel2.SuspendLayout()
        Me.KryptonSplitContainer1.SuspendLayout()
        CType(Me.KryptonGroup1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.KryptonGroup1.Panel.SuspendLayout()
        Me.KryptonGroup1.SuspendLayout()
        CType(Me.KryptonSplitContainer2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.KryptonSplitContainer2.Panel1.SuspendLayout()
        Me.KryptonSplitContainer2.Panel2.SuspendLayout()
        Me.KryptonSplitContainer2.SuspendLayout()
        CType(Me.KryptonGroup2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.KryptonGroup2.Panel.SuspendLayout()
        Me.KryptonGroup2.SuspendLayout()
        CType(Me.KryptonGroup3, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.KryptonGroup3.Panel.SuspendLayout()
        Me.KryptonGroup3.SuspendLayout()
        Me.SuspendLayout()
        '
        'KryptonPanel
        '
        Me.KryptonPanel.AutoSize = True
        Me.KryptonPanel.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.KryptonPanel.Controls.Add(Me.KryptonSplitContainer1)
        Me.KryptonPanel.Dock = System.Windows.Forms.DockStyle.Fill
        Me.KryptonPanel.Location = New System.Drawing.Point(0, 0)
        Me.KryptonPanel.Margin = New System.Windows.Forms.Padding(0)
        Me.KryptonPanel.Name = "KryptonPanel"
        Me.KryptonPanel.Size = New System.Drawing.Size(160, 300)
        Me.KryptonPanel.TabIndex = 0
        '
        'KryptonSplitContainer1
        '
        Me.KryptonSplitContainer1.Cursor = System.Windows.Forms.Cursors.Default
        Me.KryptonSplitContainer1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.KryptonSplitContainer1.FixedPanel = System.Windows.Forms.FixedPanel.Panel1
        Me.KryptonSplitContainer1.IsSplitterFixed = True
        Me.KryptonSplitContainer1.Location = New System.Drawing.Point(0, 0)
        Me.KryptonSplitContainer1.Name = "KryptonSplitContainer1"
        Me.KryptonSplitContainer1.Orientation = System.Windows.Forms.Orientation.Horizontal
        '
        'KryptonSplitContainer1.Panel1
        '
        Me.KryptonSplitContainer1.Panel1.Controls.Add(Me.KryptonGroup1)
        Me.KryptonSplitContainer1.Panel1.Padding = New System.Windows.Forms.Padding(10, 10, 10, 0)
        '
        'KryptonSplitContainer1.Panel2
        '
        Me.KryptonSplitContainer1.Panel2.Controls.Add(Me.KryptonSplitContainer2)
        Me.KryptonSplitContainer1.Size = New System.Drawing.Size(160, 300)
        Me.KryptonSplitContainer1.SplitterDistance = 110
        Me.KryptonSplitContainer1.TabIndex = 0
        '
        'KryptonGroup1
        '
        Me.KryptonGroup1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.KryptonGroup1.Location = New System.Drawing.Point(10, 10)
        Me.KryptonGroup1.Name = "KryptonGroup1"
        '
        'KryptonGroup1.Panel
        '
        Me.KryptonGroup1.Panel.Controls.Add(Me.AssignTableNameButton)
        Me.KryptonGroup1.Panel.Controls.Add(Me.TableNameTextBox)
        Me.KryptonGroup1.Panel.Controls.Add(Me.KryptonHeader1)
        Me.KryptonGroup1.Size = New System.Drawing.Size(140, 100)
        Me.KryptonGroup1.TabIndex = 0
        '
        'AssignTableNameButton
        '
        Me.AssignTableNameButton.AutoSize = True
        Me.AssignTableNameButton.Location = New System.Drawing.Point(5, 48)
        Me.AssignTableNameButton.Name = "AssignTableNameButton"
        Me.AssignTableNameButton.OverrideDefault.Back.Color1 = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.AssignTableNameButton.OverrideDefault.Back.Color2 = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.AssignTableNameButton.OverrideDefault.Content.ShortText.Color1 = System.Drawing.Color.White
        Me.AssignTableNameButton.OverrideDefault.Content.ShortText.Font = New System.Drawing.Font("Verdana", 7.25!, System.Drawing.FontStyle.Bold)
        Me.AssignTableNameButton.Size = New System.Drawing.Size(127, 20)
        Me.AssignTableNameButton.StateNormal.Back.Color1 = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.AssignTableNameButton.StateNormal.Back.Color2 = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.AssignTableNameButton.StateNormal.Content.ShortText.Color1 = System.Drawing.Color.White
        Me.AssignTableNameButton.StateNormal.Content.ShortText.Font = New System.Drawing.Font("Verdana", 7.25!, System.Drawing.FontStyle.Bold)
        Me.AssignTableNameButton.StateTracking.Content.ShortText.Font = New System.Drawing.Font("Verdana", 7.25!, System.Drawing.FontStyle.Bold)
        Me.AssignTableNameButton.TabIndex = 3
        Me.ToolTip1.SetToolTip(Me.AssignTableNameButton, "Assign a table name/change table name.")
        Me.AssignTableNameButton.Values.Text = ""
        '
        'TableNameTextBox
        '
        Me.TableNameTextBox.Location = New System.Drawing.Point(5, 24)
        Me.TableNameTextBox.Name = "TableNameTextBox"
        Me.TableNameTextBox.Size = New System.Drawing.Size(127, 18)
        Me.TableNameTextBox.StateActive.Content.Font = New System.Drawing.Font("Verdana", 8.25!)
        Me.TableNameTextBox.StateCommon.Back.Color1 = System.Drawing.SystemColors.Info
        Me.TableNameTextBox.StateCommon.Content.Font = New System.Drawing.Font("Verdana", 8.25!)
        Me.TableNameTextBox.StateNormal.Content.Font = New System.Drawing.Font("Verdana", 8.25!)
        Me.TableNameTextBox.TabIndex = 2
        Me.ToolTip1.SetToolTip(Me.TableNameTextBox, "The name of the selected table is" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "displayed here." & _
                "  If the table hasn't" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "been named, enter a name and click" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "the button below.")
        '
        'KryptonHeader1
        '
        Me.KryptonHeader1.Dock = System.Windows.Forms.DockStyle.Top
        Me.KryptonHeader1.Location = New System.Drawing.Point(0, 0)
        Me.KryptonHeader1.Name = "KryptonHeader1"
        Me.KryptonHeader1.Size = New System.Drawing.Size(138, 18)
        Me.KryptonHeader1.StateCommon.Content.ShortText.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.KryptonHeader1.TabIndex = 1
        Me.ToolTip1.SetToolTip(Me.KryptonHeader1, "Create a name for your table" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "in the box below.")
        Me.KryptonHeader1.Values.Description = ""
        Me.KryptonHeader1.Values.Heading = "Table Name"
        Me.KryptonHeader1.Values.Image = Nothing
        '
        'KryptonSplitContainer2
        '
        Me.KryptonSplitContainer2.Cursor = System.Windows.Forms.Cursors.Default
        Me.KryptonSplitContainer2.Dock = System.Windows.Forms.DockStyle.Fill
        Me.KryptonSplitContainer2.FixedPanel = System.Windows.Forms.FixedPanel.Panel1
        Me.KryptonSplitContainer2.IsSplitterFixed = True
        Me.KryptonSplitContainer2.Location = New System.Drawing.Point(0, 0)
        Me.KryptonSplitContainer2.Name = "KryptonSplitContainer2"
        Me.KryptonSplitContainer2.Orientation = System.Windows.Forms.Orientation.Horizontal
        '
        'KryptonSplitContainer2.Panel1
        '
        Me.KryptonSplitContainer2.Panel1.Controls.Add(Me.KryptonGroup2)
        Me.KryptonSplitContainer2.Panel1.Padding = New System.Windows.Forms.Padding(10, 0, 10, 0)
        '
        'KryptonSplitContainer2.Panel2
        '
        Me.KryptonSplitContainer2.Panel2.Controls.Add(Me.KryptonGroup3)
        Me.KryptonSplitContainer2.Panel2.Padding = New System.Windows.Forms.Padding(10, 0, 10, 10)
        Me.KryptonSplitContainer2.Size = New System.Drawing.Size(160, 185)
        Me.KryptonSplitContainer2.SplitterDistance = 70
        Me.KryptonSplitContainer2.TabIndex = 0
        '
        'KryptonGroup2
        '
        Me.KryptonGroup2.Dock = System.Windows.Forms.DockStyle.Fill
        Me.KryptonGroup2.Location = New System.Drawing.Point(10, 0)
        Me.KryptonGroup2.Name = "KryptonGroup2"
        '
        'KryptonGroup2.Panel
        '
        Me.KryptonGroup2.Panel.Controls.Add(Me.RefreshButton)
        Me.KryptonGroup2.Panel.Controls.Add(Me.LinkToTableCellAddressTextBox)
        Me.KryptonGroup2.Panel.Controls.Add(Me.KryptonHeader2)
        Me.KryptonGroup2.Size = New System.Drawing.Size(140, 70)
        Me.KryptonGroup2.TabIndex = 0
        '
        'RefreshButton
        '
        Me.RefreshButton.Location = New System.Drawing.Point(110, 25)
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
        Me.RefreshButton.TabIndex = 12
        Me.ToolTip1.SetToolTip(Me.RefreshButton, "Refresh Cell Address Window")
        Me.RefreshButton.Values.Text = "q"
        '
        'LinkToTableCellAddressTextBox
        '
        Me.LinkToTableCellAddressTextBox.Location = New System.Drawing.Point(5, 25)
        Me.LinkToTableCellAddressTextBox.Name = "LinkToTableCellAddressTextBox"
        Me.LinkToTableCellAddressTextBox.ReadOnly = True
        Me.LinkToTableCellAddressTextBox.Size = New System.Drawing.Size(127, 18)
        Me.LinkToTableCellAddressTextBox.StateActive.Content.Font = New System.Drawing.Font("Verdana", 8.25!)
        Me.LinkToTableCellAddressTextBox.StateCommon.Content.Font = New System.Drawing.Font("Verdana", 8.25!)
        Me.LinkToTableCellAddressTextBox.StateDisabled.Content.Font = New System.Drawing.Font("Verdana", 8.25!)
        Me.LinkToTableCellAddressTextBox.StateNormal.Content.Font = New System.Drawing.Font("Verdana", 8.25!)
        Me.LinkToTableCellAddressTextBox.TabIndex = 3
        Me.ToolTip1.SetToolTip(Me.LinkToTableCellAddressTextBox, "Displays the cell address of the selected cell.")
        '
        'KryptonHeader2
        '
        Me.KryptonHeader2.Dock = System.Windows.Forms.DockStyle.Top
        Me.KryptonHeader2.Location = New System.Drawing.Point(0, 0)
        Me.KryptonHeader2.Name = "KryptonHeader2"
        Me.KryptonHeader2.Size = New System.Drawing.Size(138, 18)
        Me.KryptonHeader2.StateCommon.Content.ShortText.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.KryptonHeader2.TabIndex = 2
        Me.ToolTip1.SetToolTip(Me.KryptonHeader2, "The cell address in appears in the box" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "below.  You can refresh the contents " & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "of the box" & _
                " by clicking the refresh button " & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "on the right.")
        Me.KryptonHeader2.Values.Description = ""
        Me.KryptonHeader2.Values.Heading = "Cell Address"
        Me.KryptonHeader2.Values.Image = Nothing
        '
        'KryptonGroup3
        '
        Me.KryptonGroup3.AutoSize = True
        Me.KryptonGroup3.Dock = System.Windows.Forms.DockStyle.Fill
        Me.KryptonGroup3.Location = New System.Drawing.Point(10, 0)
        Me.KryptonGroup3.Name = "KryptonGroup3"
        '
        'KryptonGroup3.Panel
        '
        Me.KryptonGroup3.Panel.Controls.Add(Me.HelpLabel)
        Me.KryptonGroup3.Panel.Controls.Add(Me.DecimalsLabel)
        Me.KryptonGroup3.Panel.Controls.Add(Me.InsertTableLinkButton)
        Me.KryptonGroup3.Panel.Controls.Add(Me.KryptonLabel1)
        Me.KryptonGroup3.Panel.Controls.Add(Me.DecimalsComboBox)
        Me.KryptonGroup3.Panel.Controls.Add(Me.NumFormatComboBox)
        Me.KryptonGroup3.Panel.Controls.Add(Me.NumericFormatString)
        Me.KryptonGroup3.Panel.Controls.Add(Me.KryptonHeader3)
        Me.KryptonGroup3.Size = New System.Drawing.Size(140, 100)
        Me.KryptonGroup3.TabIndex = 0
        '
        'HelpLabel
        '
        Me.HelpLabel.Cursor = System.Windows.Forms.Cursors.Hand
        Me.HelpLabel.Location = New System.Drawing.Point(106, 115)
        Me.HelpLabel.Name = "HelpLabel"
        Me.HelpLabel.Size = New System.Drawing.Size(34, 16)
        Me.HelpLabel.StateCommon.ShortText.Color1 = System.Drawing.Color.Blue
        Me.HelpLabel.StateCommon.ShortText.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Underline, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.HelpLabel.TabIndex = 10
        Me.ToolTip1.SetToolTip(Me.HelpLabel, "Get help on Table Link")
        Me.HelpLabel.Values.Text = "Help"
        '
        'DecimalsLabel
        '
        Me.DecimalsLabel.AutoSize = False
        Me.DecimalsLabel.Location = New System.Drawing.Point(83, 21)
        Me.DecimalsLabel.Name = "DecimalsLabel"
        Me.DecimalsLabel.Size = New System.Drawing.Size(54, 10)
        Me.DecimalsLabel.StateCommon.Padding = New System.Windows.Forms.Padding(1, -5, -5, -5)
        Me.DecimalsLabel.StateCommon.ShortText.Font = New System.Drawing.Font("Verdana", 7.25!, System.Drawing.FontStyle.Bold)
        Me.DecimalsLabel.TabIndex = 9
        Me.DecimalsLabel.Values.Text = "Decimal"
        '
        'InsertTableLinkButton
        '
        Me.InsertTableLinkButton.AutoSize = True
        Me.InsertTableLinkButton.Location = New System.Drawing.Point(5, 77)
        Me.InsertTableLinkButton.Name = "InsertTableLinkButton"
        Me.InsertTableLinkButton.OverrideDefault.Back.Color1 = System.Drawing.Color.Green
        Me.InsertTableLinkButton.OverrideDefault.Back.Color2 = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.InsertTableLinkButton.OverrideDefault.Content.ShortText.Color1 = System.Drawing.Color.White
        Me.InsertTableLinkButton.OverrideDefault.Content.ShortText.Font = New System.Drawing.Font("Verdana", 7.25!, System.Drawing.FontStyle.Bold)
        Me.InsertTableLinkButton.Size = New System.Drawing.Size(127, 20)
        Me.InsertTableLinkButton.StateNormal.Back.Color1 = System.Drawing.Color.Green
        Me.InsertTableLinkButton.StateNormal.Back.Color2 = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.InsertTableLinkButton.StateNormal.Content.ShortText.Color1 = System.Drawing.Color.White
        Me.InsertTableLinkButton.StateNormal.Content.ShortText.Font = New System.Drawing.Font("Verdana", 7.25!, System.Drawing.FontStyle.Bold)
        Me.InsertTableLinkButton.StateTracking.Content.ShortText.Font = New System.Drawing.Font("Verdana", 7.25!, System.Drawing.FontStyle.Bold)
        Me.InsertTableLinkButton.TabIndex = 8
        Me.ToolTip1.SetToolTip(Me.InsertTableLinkButton, "Insert a link to the selected table" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "and cell address in your Word" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "document.")
        Me.InsertTableLinkButton.Values.Text = "Insert Link"
        Me.InsertTableLinkButton.Visible = False
        '
        'KryptonLabel1
        '
        Me.KryptonLabel1.AutoSize = False
        Me.KryptonLabel1.Location = New System.Drawing.Point(5, 21)
        Me.KryptonLabel1.Name = "KryptonLabel1"
        Me.KryptonLabel1.Size = New System.Drawing.Size(100, 10)
        Me.KryptonLabel1.StateCommon.Padding = New System.Windows.Forms.Padding(1, -5, -5, -5)
        Me.KryptonLabel1.StateCommon.ShortText.Font = New System.Drawing.Font("Verdana", 7.25!, System.Drawing.FontStyle.Bold)
        Me.KryptonLabel1.TabIndex = 8
        Me.KryptonLabel1.Values.Text = "Numeric"
        '
        'DecimalsComboBox
        '
        Me.DecimalsComboBox.KryptonContextMenu = Me.ContextMenu2
        Me.DecimalsComboBox.Location = New System.Drawing.Point(97, 33)
        Me.DecimalsComboBox.Name = "DecimalsComboBox"
        Me.DecimalsComboBox.Size = New System.Drawing.Size(35, 20)
        Me.DecimalsComboBox.Splitter = False
        Me.DecimalsComboBox.StateNormal.Content.ShortText.Font = New System.Drawing.Font("Verdana", 7.25!, System.Drawing.FontStyle.Bold)
        Me.DecimalsComboBox.StatePressed.Content.ShortText.Font = New System.Drawing.Font("Verdana", 7.25!, System.Drawing.FontStyle.Bold)
        Me.DecimalsComboBox.StateTracking.Content.ShortText.Font = New System.Drawing.Font("Verdana", 7.25!, System.Drawing.FontStyle.Bold)
        Me.DecimalsComboBox.TabIndex = 7
        Me.ToolTip1.SetToolTip(Me.DecimalsComboBox, "Select the number of decimal " & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "places you want for your link" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "from the dr" & _
                "op-down list.")
        Me.DecimalsComboBox.Values.Text = ""
        '
        'ContextMenu2
        '
        Me.ContextMenu2.Items.AddRange(New ComponentFactory.Krypton.Toolkit.KryptonContextMenuItemBase() {Me.KryptonContextMenuItems2})
        Me.ContextMenu2.StateNormal.ItemTextStandard.ShortText.Font = New System.Drawing.Font("Verdana", 7.25!, System.Drawing.FontStyle.Bold)
        '
        'KryptonContextMenuItems2
        '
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
        'NumFormatComboBox
        '
        Me.NumFormatComboBox.KryptonContextMenu = Me.ContextMenu1
        Me.NumFormatComboBox.Location = New System.Drawing.Point(5, 33)
        Me.NumFormatComboBox.Name = "NumFormatComboBox"
        Me.NumFormatComboBox.Size = New System.Drawing.Size(86, 20)
        Me.NumFormatComboBox.Splitter = False
        Me.NumFormatComboBox.StateNormal.Content.ShortText.Font = New System.Drawing.Font("Verdana", 7.25!, System.Drawing.FontStyle.Bold)
        Me.NumFormatComboBox.StatePressed.Content.ShortText.Font = New System.Drawing.Font("Verdana", 7.25!, System.Drawing.FontStyle.Bold)
        Me.NumFormatComboBox.StateTracking.Content.ShortText.Font = New System.Drawing.Font("Verdana", 7.25!, System.Drawing.FontStyle.Bold)
        Me.NumFormatComboBox.TabIndex = 6
        Me.ToolTip1.SetToolTip(Me.NumFormatComboBox, "Select the numeric format" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "you want for your link" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "from the drop-down li" & _
                "st.")
        Me.NumFormatComboBox.Values.Text = ""
        '
        'ContextMenu1
        '
        Me.ContextMenu1.Items.AddRange(New ComponentFactory.Krypton.Toolkit.KryptonContextMenuItemBase() {Me.KryptonContextMenuItems1})
        Me.ContextMenu1.StateNormal.ItemTextStandard.ShortText.Font = New System.Drawing.Font("Verdana", 7.25!, System.Drawing.FontStyle.Bold)
        '
        'KryptonContextMenuItems1
        '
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
        'NumericFormatString
        '
        Me.NumericFormatString.Location = New System.Drawing.Point(5, 57)
        Me.NumericFormatString.Margin = New System.Windows.Forms.Padding(0)
        Me.NumericFormatString.MinimumSize = New System.Drawing.Size(127, 18)
        Me.NumericFormatString.Name = "NumericFormatString"
        Me.NumericFormatString.Size = New System.Drawing.Size(127, 18)
        Me.NumericFormatString.StateActive.Back.Color1 = System.Drawing.SystemColors.Info
        Me.NumericFormatString.StateActive.Content.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.NumericFormatString.StateCommon.Content.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.NumericFormatString.StateNormal.Content.Font = New System.Drawing.Font("Arial", 8.25!)
        Me.NumericFormatString.TabIndex = 3
        Me.NumericFormatString.Text = "0000###qqqgg"
        Me.ToolTip1.SetToolTip(Me.NumericFormatString, resources.GetString("NumericFormatString.ToolTip"))
        Me.NumericFormatString.WordWrap = False
        '
        'KryptonHeader3
        '
        Me.KryptonHeader3.Dock = System.Windows.Forms.DockStyle.Top
        Me.KryptonHeader3.Location = New System.Drawing.Point(0, 0)
        Me.KryptonHeader3.Name = "KryptonHeader3"
        Me.KryptonHeader3.Size = New System.Drawing.Size(138, 18)
        Me.KryptonHeader3.StateCommon.Content.ShortText.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.KryptonHeader3.TabIndex = 2
        Me.ToolTip1.SetToolTip(Me.KryptonHeader3, "Choose a numeric format from" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "the drop down boxes below.")
        Me.KryptonHeader3.Values.Description = ""
        Me.KryptonHeader3.Values.Heading = "Choose Format"
        Me.KryptonHeader3.Values.Image = Nothing
        '
        'TimerTL
        '
        Me.TimerTL.Enabled = True
        '
        'TableLinkForm
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(160, 300)
        Me.Controls.Add(Me.KryptonPanel)
        Me.HelpProvider1.SetHelpKeyword(Me, "whatistablelink.html")
        Me.HelpProvider1.SetHelpNavigator(Me, System.Windows.Forms.HelpNavigator.Topic)
        Me.MinimumSize = New System.Drawing.Size(171, 335)
        Me.Name = "TableLinkForm"
        Me.HelpProvider1.SetShowHelp(Me, True)
        Me.Text = "Table Link"
        Me.ToolTip1.SetToolTip(Me, "Link to a table cell in the text portion of the same Word document.")
        Me.TopMost = True
        CType(Me.KryptonPanel, System.ComponentModel.ISupportInitialize).EndInit()
        Me.KryptonPanel.ResumeLayout(False)
        Me.KryptonSplitContainer1.Panel1.ResumeLayout(False)
        Me.KryptonSplitContainer1.Panel2.ResumeLayout(False)
        CType(Me.KryptonSplitContainer1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.KryptonSplitContainer1.ResumeLayout(False)
        Me.KryptonGroup1.Panel.ResumeLayout(False)
        Me.KryptonGroup1.Panel.PerformLayout()
        CType(Me.KryptonGroup1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.KryptonGroup1.ResumeLayout(False)
        Me.KryptonSplitContainer2.Panel1.ResumeLayout(False)
        Me.KryptonSplitContainer2.Panel2.ResumeLayout(False)
        Me.KryptonSplitContainer2.Panel2.PerformLayout()
        CType(Me.KryptonSplitContainer2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.KryptonSplitContainer2.ResumeLayout(False)
        Me.KryptonGroup2.Panel.ResumeLayout(False)
        Me.KryptonGroup2.Panel.PerformLayout()
        CType(Me.KryptonGroup2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.KryptonGroup2.ResumeLayout(False)
        Me.KryptonGroup3.Panel.ResumeLayout(False)
        Me.KryptonGroup3.Panel.PerformLayout()
        CType(Me.KryptonGroup3, System.ComponentModel.ISupportInitialize).EndInit()
        Me.KryptonGroup3.ResumeLayout(False)
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents KryptonPanel As ComponentFactory.Krypton.Toolkit.KryptonPanel
    Friend WithEvents KryptonManager As ComponentFactory.Krypton.Toolkit.KryptonManager
    Sub New()

        ' This call is required by the designer.
        InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.

    End Sub
    Friend WithEvents KryptonSplitContainer1 As ComponentFactory.Krypton.Toolkit.KryptonSplitContainer
    Friend WithEvents KryptonSplitContainer2 As ComponentFactory.Krypton.Toolkit.KryptonSplitContainer
    Friend WithEvents KryptonGroup1 As ComponentFactory.Krypton.Toolkit.KryptonGroup
    Friend WithEvents KryptonGroup2 As ComponentFactory.Krypton.Toolkit.KryptonGroup
    Friend WithEvents KryptonGroup3 As ComponentFactory.Krypton.Toolkit.KryptonGroup
    Friend WithEvents KryptonHeader1 As ComponentFactory.Krypton.Toolkit.KryptonHeader
    Friend WithEvents KryptonHeader2 As ComponentFactory.Krypton.Toolkit.KryptonHeader
    Friend WithEvents KryptonHeader3 As ComponentFactory.Krypton.Toolkit.KryptonHeader
    Friend WithEvents TableNameTextBox As ComponentFactory.Krypton.Toolkit.KryptonTextBox
    Friend WithEvents LinkToTableCellAddressTextBox As ComponentFactory.Krypton.Toolkit.KryptonTextBox
    Friend WithEvents NumericFormatString As ComponentFactory.Krypton.Toolkit.KryptonTextBox
    Friend WithEvents DecimalsLabel As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents KryptonLabel1 As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents DecimalsComboBox As ComponentFactory.Krypton.Toolkit.KryptonDropButton
    Friend WithEvents NumFormatComboBox As ComponentFactory.Krypton.Toolkit.KryptonDropButton
    Friend WithEvents AssignTableNameButton As ComponentFactory.Krypton.Toolkit.KryptonButton
    Friend WithEvents InsertTableLinkButton As ComponentFactory.Krypton.Toolkit.KryptonButton
    Friend WithEvents HelpLabel As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents ContextMenu1 As ComponentFactory.Krypton.Toolkit.KryptonContextMenu
    Friend WithEvents KryptonContextMenuItems1 As ComponentFactory.Krypton.Toolkit.KryptonContextMenuItems
    Friend WithEvents KryptonContextMenuItem1 As ComponentFactory.Krypton.Toolkit.KryptonContextMenuItem
    Friend WithEvents KryptonContextMenuItem2 As ComponentFactory.Krypton.Toolkit.KryptonContextMenuItem
    Friend WithEvents KryptonContextMenuItem3 As ComponentFactory.Krypton.Toolkit.KryptonContextMenuItem
    Friend WithEvents KryptonContextMenuItem4 As ComponentFactory.Krypton.Toolkit.KryptonContextMenuItem
    Friend WithEvents KryptonContextMenuItem5 As ComponentFactory.Krypton.Toolkit.KryptonContextMenuItem
    Friend WithEvents ContextMenu2 As ComponentFactory.Krypton.Toolkit.KryptonContextMenu
    Friend WithEvents KryptonContextMenuItems2 As ComponentFactory.Krypton.Toolkit.KryptonContextMenuItems
    Friend WithEvents KryptonContextMenuItem6 As ComponentFactory.Krypton.Toolkit.KryptonContextMenuItem
    Friend WithEvents KryptonContextMenuItem7 As ComponentFactory.Krypton.Toolkit.KryptonContextMenuItem
    Friend WithEvents KryptonContextMenuItem8 As ComponentFactory.Krypton.Toolkit.KryptonContextMenuItem
    Friend WithEvents KryptonContextMenuItem9 As ComponentFactory.Krypton.Toolkit.KryptonContextMenuItem
    Friend WithEvents KryptonContextMenuItem10 As ComponentFactory.Krypton.Toolkit.KryptonContextMenuItem
    Friend WithEvents KryptonContextMenuItem11 As ComponentFactory.Krypton.Toolkit.KryptonContextMenuItem
    Friend WithEvents KryptonContextMenuItem12 As ComponentFactory.Krypton.Toolkit.KryptonContextMenuItem
    Friend WithEvents HelpProvider1 As System.Windows.Forms.HelpProvider
    Friend WithEvents TimerTL As System.Windows.Forms.Timer
    Friend WithEvents ToolTip1 As System.Windows.Forms.ToolTip
    Friend WithEvents RefreshButton As ComponentFactory.Krypton.Toolkit.KryptonButton

End Class
