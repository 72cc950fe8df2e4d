<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class TableLinkForm
    Inherits ComponentFactory.Krypton.Toolkit.KryptonForm

    'Descendant l'actualisation pour nettoyer la liste des composants.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Requise par le Concepteur Windows Form
    Private components As System.ComponentModel.IContainer

    'REMARQUE : la procédure suivante est requise par le Concepteur Windows Form
    'Elle peut être modifiée à l'aide du Concepteur Windows Form.  
    'Ne la modifiez pas à l'aide de l'éditeur de code.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(TableLinkForm))
        Me.KryptonPanel = New ComponentFactory.Krypton.Toolkit.KryptonPanel
        Me.KryptonSplitContainer1 = New ComponentFactory.Krypton.Toolkit.KryptonSplitContainer
        Me.KryptonGroup1 = New ComponentFactory.Krypton.Toolkit.KryptonGroup
        Me.AssignTableNameButton = New ComponentFactory.Krypton.Toolkit.KryptonButton
        Me.TableNameTextBox = New ComponentFactory.Krypton.Toolkit.KryptonTextBox
        Me.KryptonHeader1 = New ComponentFactory.Krypton.Toolkit.KryptonHeader
        Me.KryptonSplitContainer2 = New ComponentFactory.Krypton.Toolkit.KryptonSplitContainer
        Me.KryptonGroup2 = New ComponentFactory.Krypton.Toolkit.KryptonGroup
        Me.RefreshButton = New ComponentFactory.Krypton.Toolkit.KryptonButton
        Me.LinkToTableCellAddressTextBox = New ComponentFactory.Krypton.Toolkit.KryptonTextBox
        Me.KryptonHeader2 = New ComponentFactory.Krypton.Toolkit.KryptonHeader
        Me.KryptonGroup3 = New ComponentFactory.Krypton.Toolkit.KryptonGroup
        Me.HelpLabel = New ComponentFactory.Krypton.Toolkit.KryptonLabel
        Me.DecimalsLabel = New ComponentFactory.Krypton.Toolkit.KryptonLabel
        Me.InsertTableLinkButton = New ComponentFactory.Krypton.Toolkit.KryptonButton
        Me.KryptonLabel1 = New ComponentFactory.Krypton.Toolkit.KryptonLabel
        Me.DecimalsComboBox = New ComponentFactory.Krypton.Toolkit.KryptonDropButton
        Me.ContextMenu2 = New ComponentFactory.Krypton.Toolkit.KryptonContextMenu
        Me.KryptonContextMenuItems2 = New ComponentFactory.Krypton.Toolkit.KryptonContextMenuItems
        Me.KryptonContextMenuItem6 = New ComponentFactory.Krypton.Toolkit.KryptonContextMenuItem
        Me.KryptonContextMenuItem7 = New ComponentFactory.Krypton.Toolkit.KryptonContextMenuItem
        Me.KryptonContextMenuItem8 = New ComponentFactory.Krypton.Toolkit.KryptonContextMenuItem
        Me.KryptonContextMenuItem9 = New ComponentFactory.Krypton.Toolkit.KryptonContextMenuItem
        Me.KryptonContextMenuItem10 = New ComponentFactory.Krypton.Toolkit.KryptonContextMenuItem
        Me.KryptonContextMenuItem11 = New ComponentFactory.Krypton.Toolkit.KryptonContextMenuItem
        Me.KryptonContextMenuItem12 = New ComponentFactory.Krypton.Toolkit.KryptonContextMenuItem
        Me.NumFormatComboBox = New ComponentFactory.Krypton.Toolkit.KryptonDropButton
        Me.ContextMenu1 = New ComponentFactory.Krypton.Toolkit.KryptonContextMenu
        Me.KryptonContextMenuItems1 = New ComponentFactory.Krypton.Toolkit.KryptonContextMenuItems
        Me.KryptonContextMenuItem1 = New ComponentFactory.Krypton.Toolkit.KryptonContextMenuItem
        Me.KryptonContextMenuItem2 = New ComponentFactory.Krypton.Toolkit.KryptonContextMenuItem
        Me.KryptonContextMenuItem3 = New ComponentFactory.Krypton.Toolkit.KryptonContextMenuItem
        Me.KryptonContextMenuItem4 = New ComponentFactory.Krypton.Toolkit.KryptonContextMenuItem
        Me.KryptonContextMenuItem5 = New ComponentFactory.Krypton.Toolkit.KryptonContextMenuItem
        Me.NumericFormatString = New ComponentFactory.Krypton.Toolkit.KryptonTextBox
        Me.KryptonHeader3 = New ComponentFactory.Krypton.Toolkit.KryptonHeader
        Me.KryptonManager = New ComponentFactory.Krypton.Toolkit.KryptonManager(Me.components)
        Me.HelpProvider1 = New System.Windows.Forms.HelpProvider
        Me.TimerTL = New System.Windows.Forms.Timer(Me.components)
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        CType(Me.KryptonPanel, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.KryptonPanel.SuspendLayout()
        CType(Me.KryptonSplitContainer1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.KryptonSplitContainer1.Panel1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.KryptonSplitContainer1.Panel1.SuspendLayout()
        CType(Me.KryptonSplitContainer1.Panel2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.KryptonSplitContainer1.Panel2.SuspendLayout()
        Me.KryptonSplitContainer1.SuspendLayout()
        CType(Me.KryptonGroup1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.KryptonGroup1.Panel, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.KryptonGroup1.Panel.SuspendLayout()
        Me.KryptonGroup1.SuspendLayout()
        CType(Me.KryptonSplitContainer2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.KryptonSplitContainer2.Panel1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.KryptonSplitContainer2.Panel1.SuspendLayout()
        CType(Me.KryptonSplitContainer2.Panel2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.KryptonSplitContainer2.Panel2.SuspendLayout()
        Me.KryptonSplitContainer2.SuspendLayout()
        CType(Me.KryptonGroup2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.KryptonGroup2.Panel, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.KryptonGroup2.Panel.SuspendLayout()
        Me.KryptonGroup2.SuspendLayout()
        CType(Me.KryptonGroup3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.KryptonGroup3.Panel, System.ComponentModel.ISupportInitialize).BeginInit()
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
        Me.KryptonPanel.Size = New System.Drawing.Size(213, 369)
        Me.KryptonPanel.TabIndex = 0
        '
        'KryptonSplitContainer1
        '
        Me.KryptonSplitContainer1.Cursor = System.Windows.Forms.Cursors.Default
        Me.KryptonSplitContainer1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.KryptonSplitContainer1.FixedPanel = System.Windows.Forms.FixedPanel.Panel1
        Me.KryptonSplitContainer1.IsSplitterFixed = True
        Me.KryptonSplitContainer1.Location = New System.Drawing.Point(0, 0)
        Me.KryptonSplitContainer1.Margin = New System.Windows.Forms.Padding(4)
        Me.KryptonSplitContainer1.Name = "KryptonSplitContainer1"
        Me.KryptonSplitContainer1.Orientation = System.Windows.Forms.Orientation.Horizontal
        '
        'KryptonSplitContainer1.Panel1
        '
        Me.KryptonSplitContainer1.Panel1.Controls.Add(Me.KryptonGroup1)
        Me.KryptonSplitContainer1.Panel1.Padding = New System.Windows.Forms.Padding(13, 12, 13, 0)
        '
        'KryptonSplitContainer1.Panel2
        '
        Me.KryptonSplitContainer1.Panel2.Controls.Add(Me.KryptonSplitContainer2)
        Me.KryptonSplitContainer1.Size = New System.Drawing.Size(213, 369)
        Me.KryptonSplitContainer1.SplitterDistance = 110
        Me.KryptonSplitContainer1.TabIndex = 0
        '
        'KryptonGroup1
        '
        Me.KryptonGroup1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.KryptonGroup1.Location = New System.Drawing.Point(13, 12)
        Me.KryptonGroup1.Margin = New System.Windows.Forms.Padding(4)
        Me.KryptonGroup1.Name = "KryptonGroup1"
        '
        'KryptonGroup1.Panel
        '
        Me.KryptonGroup1.Panel.Controls.Add(Me.AssignTableNameButton)
        Me.KryptonGroup1.Panel.Controls.Add(Me.TableNameTextBox)
        Me.KryptonGroup1.Panel.Controls.Add(Me.KryptonHeader1)
        Me.KryptonGroup1.Size = New System.Drawing.Size(187, 98)
        Me.KryptonGroup1.TabIndex = 0
        '
        'AssignTableNameButton
        '
        Me.AssignTableNameButton.AutoSize = True
        Me.AssignTableNameButton.Location = New System.Drawing.Point(7, 59)
        Me.AssignTableNameButton.Margin = New System.Windows.Forms.Padding(4)
        Me.AssignTableNameButton.Name = "AssignTableNameButton"
        Me.AssignTableNameButton.OverrideDefault.Back.Color1 = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.AssignTableNameButton.OverrideDefault.Back.Color2 = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.AssignTableNameButton.OverrideDefault.Content.ShortText.Color1 = System.Drawing.Color.White
        Me.AssignTableNameButton.OverrideDefault.Content.ShortText.Font = New System.Drawing.Font("Microsoft Sans Serif", 7.25!, System.Drawing.FontStyle.Bold)
        Me.AssignTableNameButton.Size = New System.Drawing.Size(169, 25)
        Me.AssignTableNameButton.StateNormal.Back.Color1 = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.AssignTableNameButton.StateNormal.Back.Color2 = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.AssignTableNameButton.StateNormal.Content.ShortText.Color1 = System.Drawing.Color.White
        Me.AssignTableNameButton.StateNormal.Content.ShortText.Font = New System.Drawing.Font("Microsoft Sans Serif", 7.25!, System.Drawing.FontStyle.Bold)
        Me.AssignTableNameButton.StateTracking.Content.ShortText.Font = New System.Drawing.Font("Microsoft Sans Serif", 7.25!, System.Drawing.FontStyle.Bold)
        Me.AssignTableNameButton.TabIndex = 3
        Me.ToolTip1.SetToolTip(Me.AssignTableNameButton, "<html>Assign this name to the table's range as a named Bookmark<br></html>")
        Me.AssignTableNameButton.Values.ExtraText = String.Empty
        Me.AssignTableNameButton.Values.Image = Nothing
        Me.AssignTableNameButton.Values.ImageStates.ImageCheckedNormal = Nothing
        Me.AssignTableNameButton.Values.ImageStates.ImageCheckedPressed = Nothing
        Me.AssignTableNameButton.Values.ImageStates.ImageCheckedTracking = Nothing
        Me.AssignTableNameButton.Values.Text = String.Empty
        '
        'TableNameTextBox
        '
        Me.TableNameTextBox.Location = New System.Drawing.Point(7, 30)
        Me.TableNameTextBox.Margin = New System.Windows.Forms.Padding(4)
        Me.TableNameTextBox.Name = "TableNameTextBox"
        Me.TableNameTextBox.Size = New System.Drawing.Size(169, 21)
        Me.TableNameTextBox.StateActive.Content.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.TableNameTextBox.StateCommon.Back.Color1 = System.Drawing.SystemColors.Info
        Me.TableNameTextBox.StateCommon.Content.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.TableNameTextBox.StateNormal.Content.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.TableNameTextBox.TabIndex = 2
        Me.ToolTip1.SetToolTip(Me.TableNameTextBox, "<html>By default, the selected range is assigned the name of the 1st available Tab" & _
                "le<br></html>")
        '
        'KryptonHeader1
        '
        Me.KryptonHeader1.Dock = System.Windows.Forms.DockStyle.Top
        Me.KryptonHeader1.Location = New System.Drawing.Point(0, 0)
        Me.KryptonHeader1.Margin = New System.Windows.Forms.Padding(4)
        Me.KryptonHeader1.Name = "KryptonHeader1"
        Me.KryptonHeader1.Size = New System.Drawing.Size(185, 22)
        Me.KryptonHeader1.StateCommon.Content.ShortText.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.KryptonHeader1.TabIndex = 1
        Me.KryptonHeader1.Text = "Table Name"
        Me.ToolTip1.SetToolTip(Me.KryptonHeader1, "<html>Each table is referenced to by a table's name, stored as a 'Bookmark'. Pres" & _
                "sing TAB inside this field brings up the table name selector<br></html>")
        Me.KryptonHeader1.Values.Description = String.Empty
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
        Me.KryptonSplitContainer2.Margin = New System.Windows.Forms.Padding(4)
        Me.KryptonSplitContainer2.Name = "KryptonSplitContainer2"
        Me.KryptonSplitContainer2.Orientation = System.Windows.Forms.Orientation.Horizontal
        '
        'KryptonSplitContainer2.Panel1
        '
        Me.KryptonSplitContainer2.Panel1.Controls.Add(Me.KryptonGroup2)
        Me.KryptonSplitContainer2.Panel1.Padding = New System.Windows.Forms.Padding(13, 0, 13, 0)
        '
        'KryptonSplitContainer2.Panel2
        '
        Me.KryptonSplitContainer2.Panel2.Controls.Add(Me.KryptonGroup3)
        Me.KryptonSplitContainer2.Panel2.Padding = New System.Windows.Forms.Padding(13, 0, 13, 12)
        Me.KryptonSplitContainer2.Size = New System.Drawing.Size(213, 254)
        Me.KryptonSplitContainer2.SplitterDistance = 70
        Me.KryptonSplitContainer2.TabIndex = 0
        '
        'KryptonGroup2
        '
        Me.KryptonGroup2.Dock = System.Windows.Forms.DockStyle.Fill
        Me.KryptonGroup2.Location = New System.Drawing.Point(13, 0)
        Me.KryptonGroup2.Margin = New System.Windows.Forms.Padding(4)
        Me.KryptonGroup2.Name = "KryptonGroup2"
        '
        'KryptonGroup2.Panel
        '
        Me.KryptonGroup2.Panel.Controls.Add(Me.RefreshButton)
        Me.KryptonGroup2.Panel.Controls.Add(Me.LinkToTableCellAddressTextBox)
        Me.KryptonGroup2.Panel.Controls.Add(Me.KryptonHeader2)
        Me.KryptonGroup2.Size = New System.Drawing.Size(187, 70)
        Me.KryptonGroup2.TabIndex = 0
        '
        'RefreshButton
        '
        Me.RefreshButton.Location = New System.Drawing.Point(147, 31)
        Me.RefreshButton.Margin = New System.Windows.Forms.Padding(4, 0, 4, 4)
        Me.RefreshButton.Name = "RefreshButton"
        Me.RefreshButton.OverrideDefault.Back.Color1 = System.Drawing.Color.WhiteSmoke
        Me.RefreshButton.OverrideDefault.Back.Color2 = System.Drawing.Color.Silver
        Me.RefreshButton.OverrideDefault.Content.ShortText.Color1 = System.Drawing.Color.Green
        Me.RefreshButton.OverrideDefault.Content.ShortText.Font = New System.Drawing.Font("Tahoma", 14.25!)
        Me.RefreshButton.Size = New System.Drawing.Size(29, 22)
        Me.RefreshButton.StateCommon.Content.ShortText.Color1 = System.Drawing.Color.Green
        Me.RefreshButton.StateCommon.Content.ShortText.Font = New System.Drawing.Font("Tahoma", 14.25!)
        Me.RefreshButton.StateNormal.Back.Color1 = System.Drawing.Color.WhiteSmoke
        Me.RefreshButton.StateNormal.Back.Color2 = System.Drawing.Color.Silver
        Me.RefreshButton.StateNormal.Content.Padding = New System.Windows.Forms.Padding(-5, -7, -5, -5)
        Me.RefreshButton.StateNormal.Content.ShortText.Color1 = System.Drawing.Color.Green
        Me.RefreshButton.StateNormal.Content.ShortText.Font = New System.Drawing.Font("Tahoma", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(2, Byte))
        Me.RefreshButton.StateTracking.Content.Padding = New System.Windows.Forms.Padding(-5, -7, -5, -5)
        Me.RefreshButton.StateTracking.Content.ShortText.Color1 = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.RefreshButton.StateTracking.Content.ShortText.Font = New System.Drawing.Font("Tahoma", 14.25!)
        Me.RefreshButton.TabIndex = 12
        Me.RefreshButton.Text = "OK"
        Me.ToolTip1.SetToolTip(Me.RefreshButton, "<html>Insert table link</html>")
        Me.RefreshButton.Values.ExtraText = String.Empty
        Me.RefreshButton.Values.Image = Nothing
        Me.RefreshButton.Values.ImageStates.ImageCheckedNormal = Nothing
        Me.RefreshButton.Values.ImageStates.ImageCheckedPressed = Nothing
        Me.RefreshButton.Values.ImageStates.ImageCheckedTracking = Nothing
        Me.RefreshButton.Values.Text = "OK"
        '
        'LinkToTableCellAddressTextBox
        '
        Me.LinkToTableCellAddressTextBox.Location = New System.Drawing.Point(7, 31)
        Me.LinkToTableCellAddressTextBox.Margin = New System.Windows.Forms.Padding(4)
        Me.LinkToTableCellAddressTextBox.Name = "LinkToTableCellAddressTextBox"
        Me.LinkToTableCellAddressTextBox.ReadOnly = True
        Me.LinkToTableCellAddressTextBox.Size = New System.Drawing.Size(169, 21)
        Me.LinkToTableCellAddressTextBox.StateActive.Content.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.LinkToTableCellAddressTextBox.StateCommon.Content.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.LinkToTableCellAddressTextBox.StateDisabled.Content.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.LinkToTableCellAddressTextBox.StateNormal.Content.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.LinkToTableCellAddressTextBox.TabIndex = 3
        Me.ToolTip1.SetToolTip(Me.LinkToTableCellAddressTextBox, "<html>Table Cell identifier is updated whenever the cursor is moved into a Table C" & _
                "ell<br></html>")
        '
        'KryptonHeader2
        '
        Me.KryptonHeader2.Dock = System.Windows.Forms.DockStyle.Top
        Me.KryptonHeader2.Location = New System.Drawing.Point(0, 0)
        Me.KryptonHeader2.Margin = New System.Windows.Forms.Padding(4)
        Me.KryptonHeader2.Name = "KryptonHeader2"
        Me.KryptonHeader2.Size = New System.Drawing.Size(185, 22)
        Me.KryptonHeader2.StateCommon.Content.ShortText.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.KryptonHeader2.TabIndex = 2
        Me.KryptonHeader2.Text = "Link To Table Cell"
        Me.ToolTip1.SetToolTip(Me.KryptonHeader2, "<html>Tables can be linked to from elsewhere in the Document. Pressing TAB inside" & _
                " this field asks for confirmation to insert the table reference in this selectio" & _
                "n.<br></html>")
        Me.KryptonHeader2.Values.Description = String.Empty
        Me.KryptonHeader2.Values.Heading = "Link To Table Cell"
        Me.KryptonHeader2.Values.Image = Nothing
        '
        'KryptonGroup3
        '
        Me.KryptonGroup3.AutoSize = True
        Me.KryptonGroup3.Dock = System.Windows.Forms.DockStyle.Fill
        Me.KryptonGroup3.Location = New System.Drawing.Point(13, 0)
        Me.KryptonGroup3.Margin = New System.Windows.Forms.Padding(4)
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
        Me.KryptonGroup3.Size = New System.Drawing.Size(187, 167)
        Me.KryptonGroup3.TabIndex = 0
        '
        'HelpLabel
        '
        Me.HelpLabel.Cursor = System.Windows.Forms.Cursors.Hand
        Me.HelpLabel.Location = New System.Drawing.Point(141, 141)
        Me.HelpLabel.Margin = New System.Windows.Forms.Padding(4)
        Me.HelpLabel.Name = "HelpLabel"
        Me.HelpLabel.Size = New System.Drawing.Size(40, 20)
        Me.HelpLabel.StateCommon.ShortText.Color1 = System.Drawing.Color.Blue
        Me.HelpLabel.StateCommon.ShortText.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Underline, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.HelpLabel.TabIndex = 10
        Me.HelpLabel.Text = "Format"
        Me.ToolTip1.SetToolTip(Me.HelpLabel, "<html>Click to select 'Number' or 'Numeric Value' Format<br></html>")
        Me.HelpLabel.Values.ExtraText = String.Empty
        Me.HelpLabel.Values.Image = Nothing
        Me.HelpLabel.Values.Text = "Format"
        '
        'DecimalsLabel
        '
        Me.DecimalsLabel.AutoSize = False
        Me.DecimalsLabel.Location = New System.Drawing.Point(111, 26)
        Me.DecimalsLabel.Margin = New System.Windows.Forms.Padding(4)
        Me.DecimalsLabel.Name = "DecimalsLabel"
        Me.DecimalsLabel.Size = New System.Drawing.Size(72, 12)
        Me.DecimalsLabel.StateCommon.Padding = New System.Windows.Forms.Padding(1, -5, -5, -5)
        Me.DecimalsLabel.StateCommon.ShortText.Font = New System.Drawing.Font("Microsoft Sans Serif", 7.25!, System.Drawing.FontStyle.Bold)
        Me.DecimalsLabel.TabIndex = 9
        Me.DecimalsLabel.Text = "Decimals"
        Me.DecimalsLabel.Values.ExtraText = String.Empty
        Me.DecimalsLabel.Values.Image = Nothing
        Me.DecimalsLabel.Values.Text = "Decimals"
        '
        'InsertTableLinkButton
        '
        Me.InsertTableLinkButton.AutoSize = True
        Me.InsertTableLinkButton.Location = New System.Drawing.Point(7, 95)
        Me.InsertTableLinkButton.Margin = New System.Windows.Forms.Padding(4)
        Me.InsertTableLinkButton.Name = "InsertTableLinkButton"
        Me.InsertTableLinkButton.OverrideDefault.Back.Color1 = System.Drawing.Color.Green
        Me.InsertTableLinkButton.OverrideDefault.Back.Color2 = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.InsertTableLinkButton.OverrideDefault.Content.ShortText.Color1 = System.Drawing.Color.White
        Me.InsertTableLinkButton.OverrideDefault.Content.ShortText.Font = New System.Drawing.Font("Microsoft Sans Serif", 7.25!, System.Drawing.FontStyle.Bold)
        Me.InsertTableLinkButton.Size = New System.Drawing.Size(169, 25)
        Me.InsertTableLinkButton.StateNormal.Back.Color1 = System.Drawing.Color.Green
        Me.InsertTableLinkButton.StateNormal.Back.Color2 = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.InsertTableLinkButton.StateNormal.Content.ShortText.Color1 = System.Drawing.Color.White
        Me.InsertTableLinkButton.StateNormal.Content.ShortText.Font = New System.Drawing.Font("Microsoft Sans Serif", 7.25!, System.Drawing.FontStyle.Bold)
        Me.InsertTableLinkButton.StateTracking.Content.ShortText.Font = New System.Drawing.Font("Microsoft Sans Serif", 7.25!, System.Drawing.FontStyle.Bold)
        Me.InsertTableLinkButton.TabIndex = 8
        Me.InsertTableLinkButton.Text = "Help"
        Me.ToolTip1.SetToolTip(Me.InsertTableLinkButton, "<html>Click for Help</html>")
        Me.InsertTableLinkButton.Values.ExtraText = String.Empty
        Me.InsertTableLinkButton.Values.Image = Nothing
        Me.InsertTableLinkButton.Values.ImageStates.ImageCheckedNormal = Nothing
        Me.InsertTableLinkButton.Values.ImageStates.ImageCheckedPressed = Nothing
        Me.InsertTableLinkButton.Values.ImageStates.ImageCheckedTracking = Nothing
        Me.InsertTableLinkButton.Values.Text = "Help"
        Me.InsertTableLinkButton.Visible = False
        '
        'KryptonLabel1
        '
        Me.KryptonLabel1.AutoSize = False
        Me.KryptonLabel1.Location = New System.Drawing.Point(7, 26)
        Me.KryptonLabel1.Margin = New System.Windows.Forms.Padding(4)
        Me.KryptonLabel1.Name = "KryptonLabel1"
        Me.KryptonLabel1.Size = New System.Drawing.Size(133, 12)
        Me.KryptonLabel1.StateCommon.Padding = New System.Windows.Forms.Padding(1, -5, -5, -5)
        Me.KryptonLabel1.StateCommon.ShortText.Font = New System.Drawing.Font("Microsoft Sans Serif", 7.25!, System.Drawing.FontStyle.Bold)
        Me.KryptonLabel1.TabIndex = 8
        Me.KryptonLabel1.Text = "Number Format"
        Me.KryptonLabel1.Values.ExtraText = String.Empty
        Me.KryptonLabel1.Values.Image = Nothing
        Me.KryptonLabel1.Values.Text = "Number Format"
        '
        'DecimalsComboBox
        '
        Me.DecimalsComboBox.KryptonContextMenu = Me.ContextMenu2
        Me.DecimalsComboBox.Location = New System.Drawing.Point(129, 41)
        Me.DecimalsComboBox.Margin = New System.Windows.Forms.Padding(4)
        Me.DecimalsComboBox.Name = "DecimalsComboBox"
        Me.DecimalsComboBox.Size = New System.Drawing.Size(47, 25)
        Me.DecimalsComboBox.Splitter = False
        Me.DecimalsComboBox.StateNormal.Content.ShortText.Font = New System.Drawing.Font("Microsoft Sans Serif", 7.25!, System.Drawing.FontStyle.Bold)
        Me.DecimalsComboBox.StatePressed.Content.ShortText.Font = New System.Drawing.Font("Microsoft Sans Serif", 7.25!, System.Drawing.FontStyle.Bold)
        Me.DecimalsComboBox.StateTracking.Content.ShortText.Font = New System.Drawing.Font("Microsoft Sans Serif", 7.25!, System.Drawing.FontStyle.Bold)
        Me.DecimalsComboBox.TabIndex = 7
        Me.ToolTip1.SetToolTip(Me.DecimalsComboBox, "<html>Select number of Decimals</html>")
        Me.DecimalsComboBox.Values.ExtraText = String.Empty
        Me.DecimalsComboBox.Values.Image = Nothing
        Me.DecimalsComboBox.Values.ImageStates.ImageCheckedNormal = Nothing
        Me.DecimalsComboBox.Values.ImageStates.ImageCheckedPressed = Nothing
        Me.DecimalsComboBox.Values.ImageStates.ImageCheckedTracking = Nothing
        Me.DecimalsComboBox.Values.Text = String.Empty
        '
        'ContextMenu2
        '
        Me.ContextMenu2.Items.AddRange(New ComponentFactory.Krypton.Toolkit.KryptonContextMenuItemBase() {Me.KryptonContextMenuItems2})
        Me.ContextMenu2.StateNormal.ItemTextStandard.ShortText.Font = New System.Drawing.Font("Microsoft Sans Serif", 7.25!, System.Drawing.FontStyle.Bold)
        Me.ContextMenu2.Tag = Nothing
        '
        'KryptonContextMenuItems2
        '
        Me.KryptonContextMenuItems2.Items.AddRange(New ComponentFactory.Krypton.Toolkit.KryptonContextMenuItemBase() {Me.KryptonContextMenuItem6, Me.KryptonContextMenuItem7, Me.KryptonContextMenuItem8, Me.KryptonContextMenuItem9, Me.KryptonContextMenuItem10, Me.KryptonContextMenuItem11, Me.KryptonContextMenuItem12})
        '
        'KryptonContextMenuItem6
        '
        Me.KryptonContextMenuItem6.ImageTransparentColor = System.Drawing.Color.Empty
        Me.KryptonContextMenuItem6.Text = "No Decimals (0)"
        '
        'KryptonContextMenuItem7
        '
        Me.KryptonContextMenuItem7.ImageTransparentColor = System.Drawing.Color.Empty
        Me.KryptonContextMenuItem7.Text = "1 Digits After The Point"
        '
        'KryptonContextMenuItem8
        '
        Me.KryptonContextMenuItem8.ImageTransparentColor = System.Drawing.Color.Empty
        Me.KryptonContextMenuItem8.Text = "2 Digits After The Point"
        '
        'KryptonContextMenuItem9
        '
        Me.KryptonContextMenuItem9.ImageTransparentColor = System.Drawing.Color.Empty
        Me.KryptonContextMenuItem9.Text = "3 Digits After The Point"
        '
        'KryptonContextMenuItem10
        '
        Me.KryptonContextMenuItem10.ImageTransparentColor = System.Drawing.Color.Empty
        Me.KryptonContextMenuItem10.Text = "4 Digits After The Point"
        '
        'KryptonContextMenuItem11
        '
        Me.KryptonContextMenuItem11.ImageTransparentColor = System.Drawing.Color.Empty
        Me.KryptonContextMenuItem11.Text = "5 Digits After The Point"
        '
        'KryptonContextMenuItem12
        '
        Me.KryptonContextMenuItem12.ImageTransparentColor = System.Drawing.Color.Empty
        Me.KryptonContextMenuItem12.Text = "6 Digits After The Point"
        '
        'NumFormatComboBox
        '
        Me.NumFormatComboBox.KryptonContextMenu = Me.ContextMenu1
        Me.NumFormatComboBox.Location = New System.Drawing.Point(7, 41)
        Me.NumFormatComboBox.Margin = New System.Windows.Forms.Padding(4)
        Me.NumFormatComboBox.Name = "NumFormatComboBox"
        Me.NumFormatComboBox.Size = New System.Drawing.Size(115, 25)
        Me.NumFormatComboBox.Splitter = False
        Me.NumFormatComboBox.StateNormal.Content.ShortText.Font = New System.Drawing.Font("Microsoft Sans Serif", 7.25!, System.Drawing.FontStyle.Bold)
        Me.NumFormatComboBox.StatePressed.Content.ShortText.Font = New System.Drawing.Font("Microsoft Sans Serif", 7.25!, System.Drawing.FontStyle.Bold)
        Me.NumFormatComboBox.StateTracking.Content.ShortText.Font = New System.Drawing.Font("Microsoft Sans Serif", 7.25!, System.Drawing.FontStyle.Bold)
        Me.NumFormatComboBox.TabIndex = 6
        Me.ToolTip1.SetToolTip(Me.NumFormatComboBox, "<html>Select the number format</html>")
        Me.NumFormatComboBox.Values.ExtraText = String.Empty
        Me.NumFormatComboBox.Values.Image = Nothing
        Me.NumFormatComboBox.Values.ImageStates.ImageCheckedNormal = Nothing
        Me.NumFormatComboBox.Values.ImageStates.ImageCheckedPressed = Nothing
        Me.NumFormatComboBox.Values.ImageStates.ImageCheckedTracking = Nothing
        Me.NumFormatComboBox.Values.Text = String.Empty
        '
        'ContextMenu1
        '
        Me.ContextMenu1.Items.AddRange(New ComponentFactory.Krypton.Toolkit.KryptonContextMenuItemBase() {Me.KryptonContextMenuItems1})
        Me.ContextMenu1.StateNormal.ItemTextStandard.ShortText.Font = New System.Drawing.Font("Microsoft Sans Serif", 7.25!, System.Drawing.FontStyle.Bold)
        Me.ContextMenu1.Tag = Nothing
        '
        'KryptonContextMenuItems1
        '
        Me.KryptonContextMenuItems1.Items.AddRange(New ComponentFactory.Krypton.Toolkit.KryptonContextMenuItemBase() {Me.KryptonContextMenuItem1, Me.KryptonContextMenuItem2, Me.KryptonContextMenuItem3, Me.KryptonContextMenuItem4, Me.KryptonContextMenuItem5})
        '
        'KryptonContextMenuItem1
        '
        Me.KryptonContextMenuItem1.ImageTransparentColor = System.Drawing.Color.Empty
        Me.KryptonContextMenuItem1.Text = "0"
        '
        'KryptonContextMenuItem2
        '
        Me.KryptonContextMenuItem2.ImageTransparentColor = System.Drawing.Color.Empty
        Me.KryptonContextMenuItem2.Text = "0.0"
        '
        'KryptonContextMenuItem3
        '
        Me.KryptonContextMenuItem3.ImageTransparentColor = System.Drawing.Color.Empty
        Me.KryptonContextMenuItem3.Text = "0.00"
        '
        'KryptonContextMenuItem4
        '
        Me.KryptonContextMenuItem4.ImageTransparentColor = System.Drawing.Color.Empty
        Me.KryptonContextMenuItem4.Text = ",000"
        '
        'KryptonContextMenuItem5
        '
        Me.KryptonContextMenuItem5.ImageTransparentColor = System.Drawing.Color.Empty
        Me.KryptonContextMenuItem5.Text = "Formula"
        '
        'NumericFormatString
        '
        Me.NumericFormatString.Location = New System.Drawing.Point(7, 70)
        Me.NumericFormatString.Margin = New System.Windows.Forms.Padding(0)
        Me.NumericFormatString.MinimumSize = New System.Drawing.Size(169, 18)
        Me.NumericFormatString.Name = "NumericFormatString"
        Me.NumericFormatString.Size = New System.Drawing.Size(169, 20)
        Me.NumericFormatString.StateActive.Back.Color1 = System.Drawing.SystemColors.Info
        Me.NumericFormatString.StateActive.Content.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.NumericFormatString.StateCommon.Content.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.NumericFormatString.StateNormal.Content.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.NumericFormatString.TabIndex = 3
        Me.NumericFormatString.Text = "12 March 2005"
        Me.ToolTip1.SetToolTip(Me.NumericFormatString, resources.GetString("NumericFormatString.ToolTip"))
        Me.NumericFormatString.WordWrap = False
        '
        'KryptonHeader3
        '
        Me.KryptonHeader3.Dock = System.Windows.Forms.DockStyle.Top
        Me.KryptonHeader3.Location = New System.Drawing.Point(0, 0)
        Me.KryptonHeader3.Margin = New System.Windows.Forms.Padding(4)
        Me.KryptonHeader3.Name = "KryptonHeader3"
        Me.KryptonHeader3.Size = New System.Drawing.Size(185, 22)
        Me.KryptonHeader3.StateCommon.Content.ShortText.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.KryptonHeader3.TabIndex = 2
        Me.KryptonHeader3.Text = "Link Number Format"
        Me.ToolTip1.SetToolTip(Me.KryptonHeader3, "<html>Choose your format and decimals within each table reference in the Document</" & _
                "html>")
        Me.KryptonHeader3.Values.Description = String.Empty
        Me.KryptonHeader3.Values.Heading = "Link Number Format"
        Me.KryptonHeader3.Values.Image = Nothing
        '
        'TimerTL
        '
        Me.TimerTL.Enabled = True
        '
        'TableLinkForm
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(8.0!, 16.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(213, 369)
        Me.Controls.Add(Me.KryptonPanel)
        Me.HelpProvider1.SetHelpKeyword(Me, "Table Group")
        Me.HelpProvider1.SetHelpNavigator(Me, System.Windows.Forms.HelpNavigator.Topic)
        Me.Margin = New System.Windows.Forms.Padding(4)
        Me.MinimumSize = New System.Drawing.Size(223, 404)
        Me.Name = "myTableLinkForm"
        Me.HelpProvider1.SetShowHelp(Me, True)
        Me.Text = "Table Link Settings"
        Me.ToolTip1.SetToolTip(Me, "<html>Select the first cell of your table. Double click on a table line to return " & _
                "to this Dialogue Box.<br></html>")
        Me.TopMost = True
        CType(Me.KryptonPanel, System.ComponentModel.ISupportInitialize).EndInit()
        Me.KryptonPanel.ResumeLayout(False)
        CType(Me.KryptonSplitContainer1.Panel1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.KryptonSplitContainer1.Panel1.ResumeLayout(False)
        CType(Me.KryptonSplitContainer1.Panel2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.KryptonSplitContainer1.Panel2.ResumeLayout(False)
        CType(Me.KryptonSplitContainer1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.KryptonSplitContainer1.ResumeLayout(False)
        CType(Me.KryptonGroup1.Panel, System.ComponentModel.ISupportInitialize).EndInit()
        Me.KryptonGroup1.Panel.ResumeLayout(False)
        Me.KryptonGroup1.Panel.PerformLayout()
        CType(Me.KryptonGroup1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.KryptonGroup1.ResumeLayout(False)
        CType(Me.KryptonSplitContainer2.Panel1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.KryptonSplitContainer2.Panel1.ResumeLayout(False)
        CType(Me.KryptonSplitContainer2.Panel2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.KryptonSplitContainer2.Panel2.ResumeLayout(False)
        Me.KryptonSplitContainer2.Panel2.PerformLayout()
        CType(Me.KryptonSplitContainer2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.KryptonSplitContainer2.ResumeLayout(False)
        CType(Me.KryptonGroup2.Panel, System.ComponentModel.ISupportInitialize).EndInit()
        Me.KryptonGroup2.Panel.ResumeLayout(False)
        Me.KryptonGroup2.Panel.PerformLayout()
        CType(Me.KryptonGroup2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.KryptonGroup2.ResumeLayout(False)
        CType(Me.KryptonGroup3.Panel, System.ComponentModel.ISupportInitialize).EndInit()
        Me.KryptonGroup3.Panel.ResumeLayout(False)
        Me.KryptonGroup3.Panel.PerformLayout()
        CType(Me.KryptonGroup3, System.ComponentModel.ISupportInitialize).EndInit()
        Me.KryptonGroup3.ResumeLayout(False)
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents KryptonPanel As ComponentFactory.Krypton.Toolkit.KryptonPanel
    Friend WithEvents KryptonManager As ComponentFactory.Krypton.Toolkit.KryptonManager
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
