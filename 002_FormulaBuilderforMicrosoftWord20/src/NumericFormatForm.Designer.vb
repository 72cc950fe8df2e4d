<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class NumericFormatForm
    Inherits ComponentFactory.Krypton.Toolkit.KryptonForm

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    Private components As System.ComponentModel.IContainer

    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Me.NumericFormatPanel = New ComponentFactory.Krypton.Toolkit.KryptonPanel()
        Me.UndoButton1 = New ComponentFactory.Krypton.Toolkit.KryptonButton()
        Me.EnterButton = New ComponentFactory.Krypton.Toolkit.KryptonButton()
        Me.NumericFormatString = New ComponentFactory.Krypton.Toolkit.KryptonTextBox()
        Me.NumFormatComboBox = New ComponentFactory.Krypton.Toolkit.KryptonDropButton()
        Me.ContextMenu1 = New ComponentFactory.Krypton.Toolkit.KryptonContextMenu()
        Me.KryptonContextMenuItems1 = New ComponentFactory.Krypton.Toolkit.KryptonContextMenuItems()
        Me.KryptonContextMenuItem1 = New ComponentFactory.Krypton.Toolkit.KryptonContextMenuItem()
        Me.KryptonContextMenuItem2 = New ComponentFactory.Krypton.Toolkit.KryptonContextMenuItem()
        Me.KryptonContextMenuItem3 = New ComponentFactory.Krypton.Toolkit.KryptonContextMenuItem()
        Me.KryptonContextMenuItem4 = New ComponentFactory.Krypton.Toolkit.KryptonContextMenuItem()
        Me.KryptonContextMenuItem5 = New ComponentFactory.Krypton.Toolkit.KryptonContextMenuItem()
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
        Me.DecimalsLabel = New ComponentFactory.Krypton.Toolkit.KryptonLabel()
        Me.KryptonLabel1 = New ComponentFactory.Krypton.Toolkit.KryptonLabel()
        Me.ProgressBar1 = New System.Windows.Forms.ProgressBar()
        Me.HelpLabel = New ComponentFactory.Krypton.Toolkit.KryptonLabel()
        Me.KryptonManager = New ComponentFactory.Krypton.Toolkit.KryptonManager(Me.components)
        Me.KryptonHeader1 = New ComponentFactory.Krypton.Toolkit.KryptonHeader()
        Me.Timer1 = New System.Windows.Forms.Timer(Me.components)
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.HelpProvider1 = New System.Windows.Forms.HelpProvider()
        CType(Me.NumericFormatPanel, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.NumericFormatPanel.SuspendLayout()
        Me.SuspendLayout()
        '
        'NumericFormatPanel
        '
        Me.NumericFormatPanel.Controls.Add(Me.UndoButton1)
        Me.NumericFormatPanel.Controls.Add(Me.EnterButton)
        Me.NumericFormatPanel.Controls.Add(Me.NumericFormatString)
        Me.NumericFormatPanel.Controls.Add(Me.NumFormatComboBox)
        Me.NumericFormatPanel.Controls.Add(Me.DecimalsComboBox)
        Me.NumericFormatPanel.Controls.Add(Me.DecimalsLabel)
        Me.NumericFormatPanel.Controls.Add(Me.KryptonLabel1)
        Me.NumericFormatPanel.Controls.Add(Me.ProgressBar1)
        Me.NumericFormatPanel.Controls.Add(Me.HelpLabel)
        Me.NumericFormatPanel.Dock = System.Windows.Forms.DockStyle.Fill
        Me.NumericFormatPanel.Location = New System.Drawing.Point(0, 0)
        Me.NumericFormatPanel.Margin = New System.Windows.Forms.Padding(4)
        Me.NumericFormatPanel.Name = ResourceDecoder.DecryptString(708605538)
        Me.NumericFormatPanel.Size = New System.Drawing.Size(257, 182)
        Me.NumericFormatPanel.TabIndex = 0
        Me.ToolTip1.SetToolTip(Me.NumericFormatPanel, ResourceDecoder.DecryptString(708605469))
        '
        'UndoButton1
        '
        Me.UndoButton1.Location = New System.Drawing.Point(41, 155)
        Me.UndoButton1.Margin = New System.Windows.Forms.Padding(4)
        Me.UndoButton1.Name = ResourceDecoder.DecryptString(708606430)
        Me.UndoButton1.OverrideDefault.Back.Color1 = System.Drawing.Color.FromArgb(255, 128, 0)
        Me.UndoButton1.OverrideDefault.Back.Color2 = System.Drawing.Color.FromArgb(255, 192, 128)
        Me.UndoButton1.OverrideDefault.Content.ShortText.Color1 = System.Drawing.Color.White
        Me.UndoButton1.OverrideDefault.Content.ShortText.Font = New System.Drawing.Font(ResourceDecoder.DecryptString(708583916), 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.UndoButton1.Size = New System.Drawing.Size(161, 25)
        Me.UndoButton1.StateCommon.Content.ShortText.Font = New System.Drawing.Font(ResourceDecoder.DecryptString(708581362), 6.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.UndoButton1.StateNormal.Back.Color1 = System.Drawing.Color.FromArgb(255, 128, 0)
        Me.UndoButton1.StateNormal.Back.Color2 = System.Drawing.Color.FromArgb(255, 192, 128)
        Me.UndoButton1.StateNormal.Content.ShortText.Color1 = System.Drawing.Color.White
        Me.UndoButton1.StateNormal.Content.ShortText.Font = New System.Drawing.Font(ResourceDecoder.DecryptString(708581362), 7.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.UndoButton1.StateTracking.Content.ShortText.Font = New System.Drawing.Font(ResourceDecoder.DecryptString(708581362), 7.25!, System.Drawing.FontStyle.Bold)
        Me.UndoButton1.TabIndex = 23
        Me.UndoButton1.Text = ResourceDecoder.DecryptString(708606448)
        Me.ToolTip1.SetToolTip(Me.UndoButton1, ResourceDecoder.DecryptString(708606441))
        Me.UndoButton1.Values.ExtraText = String.Empty
        Me.UndoButton1.Values.Image = Nothing
        Me.UndoButton1.Values.ImageStates.ImageCheckedNormal = Nothing
        Me.UndoButton1.Values.ImageStates.ImageCheckedPressed = Nothing
        Me.UndoButton1.Values.ImageStates.ImageCheckedTracking = Nothing
        Me.UndoButton1.Values.Text = ResourceDecoder.DecryptString(708606448)
        '
        'EnterButton
        '
        Me.EnterButton.Location = New System.Drawing.Point(41, 98)
        Me.EnterButton.Margin = New System.Windows.Forms.Padding(4)
        Me.EnterButton.Name = ResourceDecoder.DecryptString(708575894)
        Me.EnterButton.OverrideDefault.Back.Color1 = System.Drawing.Color.Green
        Me.EnterButton.OverrideDefault.Back.Color2 = System.Drawing.Color.FromArgb(0, 192, 0)
        Me.EnterButton.OverrideDefault.Content.ShortText.Color1 = System.Drawing.Color.White
        Me.EnterButton.OverrideDefault.Content.ShortText.Font = New System.Drawing.Font(ResourceDecoder.DecryptString(708583916), 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.EnterButton.Size = New System.Drawing.Size(161, 25)
        Me.EnterButton.StateCommon.Content.ShortText.Font = New System.Drawing.Font(ResourceDecoder.DecryptString(708581362), 6.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.EnterButton.StateNormal.Back.Color1 = System.Drawing.Color.Green
        Me.EnterButton.StateNormal.Back.Color2 = System.Drawing.Color.FromArgb(0, 192, 0)
        Me.EnterButton.StateNormal.Content.ShortText.Color1 = System.Drawing.Color.White
        Me.EnterButton.StateNormal.Content.ShortText.Font = New System.Drawing.Font(ResourceDecoder.DecryptString(708581362), 7.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.EnterButton.StateTracking.Content.ShortText.Font = New System.Drawing.Font(ResourceDecoder.DecryptString(708581362), 7.25!, System.Drawing.FontStyle.Bold)
        Me.EnterButton.TabIndex = 22
        Me.EnterButton.Text = ResourceDecoder.DecryptString(708606341)
        Me.ToolTip1.SetToolTip(Me.EnterButton, ResourceDecoder.DecryptString(708606384))
        Me.EnterButton.Values.ExtraText = String.Empty
        Me.EnterButton.Values.Image = Nothing
        Me.EnterButton.Values.ImageStates.ImageCheckedNormal = Nothing
        Me.EnterButton.Values.ImageStates.ImageCheckedPressed = Nothing
        Me.EnterButton.Values.ImageStates.ImageCheckedTracking = Nothing
        Me.EnterButton.Values.Text = ResourceDecoder.DecryptString(708606341)
        '
        'NumericFormatString
        '
        Me.NumericFormatString.Enabled = False
        Me.NumericFormatString.Location = New System.Drawing.Point(15, 74)
        Me.NumericFormatString.Margin = New System.Windows.Forms.Padding(4)
        Me.NumericFormatString.Name = ResourceDecoder.DecryptString(708587054)
        Me.NumericFormatString.Size = New System.Drawing.Size(231, 20)
        Me.NumericFormatString.StateActive.Back.Color1 = System.Drawing.SystemColors.Info
        Me.NumericFormatString.StateActive.Content.Font = New System.Drawing.Font(ResourceDecoder.DecryptString(708582641), 8.25!)
        Me.NumericFormatString.StateCommon.Content.Font = New System.Drawing.Font(ResourceDecoder.DecryptString(708582641), 8.25!)
        Me.NumericFormatString.StateDisabled.Content.Font = New System.Drawing.Font(ResourceDecoder.DecryptString(708582641), 8.25!)
        Me.NumericFormatString.StateNormal.Content.Font = New System.Drawing.Font(ResourceDecoder.DecryptString(708582641), 8.25!)
        Me.NumericFormatString.TabIndex = 21
        Me.NumericFormatString.TabStop = False
        '
        'NumFormatComboBox
        '
        Me.NumFormatComboBox.KryptonContextMenu = Me.ContextMenu1
        Me.NumFormatComboBox.Location = New System.Drawing.Point(15, 46)
        Me.NumFormatComboBox.Margin = New System.Windows.Forms.Padding(4)
        Me.NumFormatComboBox.Name = ResourceDecoder.DecryptString(708606306)
        Me.NumFormatComboBox.Size = New System.Drawing.Size(141, 25)
        Me.NumFormatComboBox.Splitter = False
        Me.NumFormatComboBox.StateNormal.Content.ShortText.Font = New System.Drawing.Font(ResourceDecoder.DecryptString(708581362), 7.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.NumFormatComboBox.StatePressed.Content.ShortText.Font = New System.Drawing.Font(ResourceDecoder.DecryptString(708581362), 7.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.NumFormatComboBox.StateTracking.Content.ShortText.Font = New System.Drawing.Font(ResourceDecoder.DecryptString(708581362), 7.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.NumFormatComboBox.TabIndex = 20
        Me.ToolTip1.SetToolTip(Me.NumFormatComboBox, ResourceDecoder.DecryptString(708606234))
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
        Me.ContextMenu1.StateNormal.ItemTextStandard.ShortText.Font = New System.Drawing.Font(ResourceDecoder.DecryptString(708581362), 7.25!, System.Drawing.FontStyle.Bold)
        Me.ContextMenu1.Tag = Nothing
        '
        'KryptonContextMenuItems1
        '
        Me.KryptonContextMenuItems1.Items.AddRange(New ComponentFactory.Krypton.Toolkit.KryptonContextMenuItemBase() {Me.KryptonContextMenuItem1, Me.KryptonContextMenuItem2, Me.KryptonContextMenuItem3, Me.KryptonContextMenuItem4, Me.KryptonContextMenuItem5})
        '
        'KryptonContextMenuItem1
        '
        Me.KryptonContextMenuItem1.ImageTransparentColor = System.Drawing.Color.Empty
        Me.KryptonContextMenuItem1.Text = ResourceDecoder.DecryptString(708589649)
        '
        'KryptonContextMenuItem2
        '
        Me.KryptonContextMenuItem2.ImageTransparentColor = System.Drawing.Color.Empty
        Me.KryptonContextMenuItem2.Text = ResourceDecoder.DecryptString(708589662)
        '
        'KryptonContextMenuItem3
        '
        Me.KryptonContextMenuItem3.ImageTransparentColor = System.Drawing.Color.Empty
        Me.KryptonContextMenuItem3.Text = ResourceDecoder.DecryptString(708589642)
        '
        'KryptonContextMenuItem4
        '
        Me.KryptonContextMenuItem4.ImageTransparentColor = System.Drawing.Color.Empty
        Me.KryptonContextMenuItem4.Text = ResourceDecoder.DecryptString(708589693)
        '
        'KryptonContextMenuItem5
        '
        Me.KryptonContextMenuItem5.ImageTransparentColor = System.Drawing.Color.Empty
        Me.KryptonContextMenuItem5.Text = ResourceDecoder.DecryptString(708589730)
        '
        'DecimalsComboBox
        '
        Me.DecimalsComboBox.KryptonContextMenu = Me.ContextMenu2
        Me.DecimalsComboBox.Location = New System.Drawing.Point(164, 46)
        Me.DecimalsComboBox.Margin = New System.Windows.Forms.Padding(4)
        Me.DecimalsComboBox.Name = ResourceDecoder.DecryptString(708576594)
        Me.DecimalsComboBox.Size = New System.Drawing.Size(81, 25)
        Me.DecimalsComboBox.Splitter = False
        Me.DecimalsComboBox.StateNormal.Content.ShortText.Font = New System.Drawing.Font(ResourceDecoder.DecryptString(708581362), 7.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.DecimalsComboBox.StatePressed.Content.ShortText.Font = New System.Drawing.Font(ResourceDecoder.DecryptString(708581362), 7.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.DecimalsComboBox.StateTracking.Content.ShortText.Font = New System.Drawing.Font(ResourceDecoder.DecryptString(708581362), 7.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.DecimalsComboBox.TabIndex = 19
        Me.ToolTip1.SetToolTip(Me.DecimalsComboBox, ResourceDecoder.DecryptString(708606185))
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
        Me.ContextMenu2.StateNormal.ItemTextStandard.ShortText.Font = New System.Drawing.Font(ResourceDecoder.DecryptString(708581362), 7.25!, System.Drawing.FontStyle.Bold)
        Me.ContextMenu2.Tag = Nothing
        '
        'KryptonContextMenuItems2
        '
        Me.KryptonContextMenuItems2.Items.AddRange(New ComponentFactory.Krypton.Toolkit.KryptonContextMenuItemBase() {Me.KryptonContextMenuItem6, Me.KryptonContextMenuItem7, Me.KryptonContextMenuItem8, Me.KryptonContextMenuItem9, Me.KryptonContextMenuItem10, Me.KryptonContextMenuItem11, Me.KryptonContextMenuItem12})
        '
        'KryptonContextMenuItem6
        '
        Me.KryptonContextMenuItem6.ImageTransparentColor = System.Drawing.Color.Empty
        Me.KryptonContextMenuItem6.Text = ResourceDecoder.DecryptString(708590664)
        '
        'KryptonContextMenuItem7
        '
        Me.KryptonContextMenuItem7.ImageTransparentColor = System.Drawing.Color.Empty
        Me.KryptonContextMenuItem7.Text = ResourceDecoder.DecryptString(708590626)
        '
        'KryptonContextMenuItem8
        '
        Me.KryptonContextMenuItem8.ImageTransparentColor = System.Drawing.Color.Empty
        Me.KryptonContextMenuItem8.Text = ResourceDecoder.DecryptString(708591512)
        '
        'KryptonContextMenuItem9
        '
        Me.KryptonContextMenuItem9.ImageTransparentColor = System.Drawing.Color.Empty
        Me.KryptonContextMenuItem9.Text = ResourceDecoder.DecryptString(708591438)
        '
        'KryptonContextMenuItem10
        '
        Me.KryptonContextMenuItem10.ImageTransparentColor = System.Drawing.Color.Empty
        Me.KryptonContextMenuItem10.Text = ResourceDecoder.DecryptString(708591398)
        '
        'KryptonContextMenuItem11
        '
        Me.KryptonContextMenuItem11.ImageTransparentColor = System.Drawing.Color.Empty
        Me.KryptonContextMenuItem11.Text = ResourceDecoder.DecryptString(708591263)
        '
        'KryptonContextMenuItem12
        '
        Me.KryptonContextMenuItem12.ImageTransparentColor = System.Drawing.Color.Empty
        Me.KryptonContextMenuItem12.Text = ResourceDecoder.DecryptString(708591220)
        '
        'DecimalsLabel
        '
        Me.DecimalsLabel.AutoSize = False
        Me.DecimalsLabel.Location = New System.Drawing.Point(164, 30)
        Me.DecimalsLabel.Margin = New System.Windows.Forms.Padding(0)
        Me.DecimalsLabel.Name = ResourceDecoder.DecryptString(708576657)
        Me.DecimalsLabel.Size = New System.Drawing.Size(72, 12)
        Me.DecimalsLabel.StateCommon.Padding = New System.Windows.Forms.Padding(1, -5, -5, -5)
        Me.DecimalsLabel.StateCommon.ShortText.Font = New System.Drawing.Font(ResourceDecoder.DecryptString(708581362), 7.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.DecimalsLabel.TabIndex = 18
        Me.DecimalsLabel.TabStop = False
        Me.DecimalsLabel.Text = ResourceDecoder.DecryptString(708586456)
        Me.DecimalsLabel.Values.ExtraText = String.Empty
        Me.DecimalsLabel.Values.Image = Nothing
        Me.DecimalsLabel.Values.Text = ResourceDecoder.DecryptString(708586456)
        '
        'KryptonLabel1
        '
        Me.KryptonLabel1.AutoSize = False
        Me.KryptonLabel1.Location = New System.Drawing.Point(15, 30)
        Me.KryptonLabel1.Margin = New System.Windows.Forms.Padding(4)
        Me.KryptonLabel1.Name = ResourceDecoder.DecryptString(708583505)
        Me.KryptonLabel1.Size = New System.Drawing.Size(133, 12)
        Me.KryptonLabel1.StateCommon.Padding = New System.Windows.Forms.Padding(1, -5, -5, -5)
        Me.KryptonLabel1.StateCommon.ShortText.Font = New System.Drawing.Font(ResourceDecoder.DecryptString(708581362), 7.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.KryptonLabel1.TabIndex = 17
        Me.KryptonLabel1.TabStop = False
        Me.KryptonLabel1.Text = ResourceDecoder.DecryptString(708590852)
        Me.KryptonLabel1.Values.ExtraText = String.Empty
        Me.KryptonLabel1.Values.Image = Nothing
        Me.KryptonLabel1.Values.Text = ResourceDecoder.DecryptString(708590852)
        '
        'ProgressBar1
        '
        Me.ProgressBar1.Location = New System.Drawing.Point(15, 126)
        Me.ProgressBar1.Margin = New System.Windows.Forms.Padding(4)
        Me.ProgressBar1.Name = ResourceDecoder.DecryptString(708606051)
        Me.ProgressBar1.Size = New System.Drawing.Size(236, 25)
        Me.ProgressBar1.Step = 0
        Me.ProgressBar1.TabIndex = 16
        Me.ToolTip1.SetToolTip(Me.ProgressBar1, ResourceDecoder.DecryptString(708605972))
        '
        'HelpLabel
        '
        Me.HelpLabel.Cursor = System.Windows.Forms.Cursors.Hand
        Me.HelpLabel.Location = New System.Drawing.Point(205, 158)
        Me.HelpLabel.Margin = New System.Windows.Forms.Padding(4)
        Me.HelpLabel.Name = ResourceDecoder.DecryptString(708586614)
        Me.HelpLabel.Size = New System.Drawing.Size(40, 20)
        Me.HelpLabel.StateCommon.ShortText.Color1 = System.Drawing.Color.Blue
        Me.HelpLabel.StateCommon.ShortText.Font = New System.Drawing.Font(ResourceDecoder.DecryptString(708583916), 8.25!, System.Drawing.FontStyle.Underline, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.HelpLabel.TabIndex = 15
        Me.HelpLabel.Text = ResourceDecoder.DecryptString(708589139)
        Me.ToolTip1.SetToolTip(Me.HelpLabel, ResourceDecoder.DecryptString(708605995))
        Me.HelpLabel.Values.ExtraText = String.Empty
        Me.HelpLabel.Values.Image = Nothing
        Me.HelpLabel.Values.Text = ResourceDecoder.DecryptString(708589139)
        '
        'KryptonHeader1
        '
        Me.KryptonHeader1.Dock = System.Windows.Forms.DockStyle.Top
        Me.KryptonHeader1.Location = New System.Drawing.Point(0, 0)
        Me.KryptonHeader1.Margin = New System.Windows.Forms.Padding(4)
        Me.KryptonHeader1.Name = ResourceDecoder.DecryptString(708584280)
        Me.KryptonHeader1.Size = New System.Drawing.Size(257, 25)
        Me.KryptonHeader1.StateCommon.Content.ShortText.Font = New System.Drawing.Font(ResourceDecoder.DecryptString(708581362), 9.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.KryptonHeader1.TabIndex = 1
        Me.KryptonHeader1.Text = ResourceDecoder.DecryptString(708606926)
        Me.ToolTip1.SetToolTip(Me.KryptonHeader1, ResourceDecoder.DecryptString(708606956))
        Me.KryptonHeader1.Values.Description = String.Empty
        Me.KryptonHeader1.Values.Heading = ResourceDecoder.DecryptString(708606926)
        Me.KryptonHeader1.Values.Image = Nothing
        '
        'Timer1
        '
        Me.Timer1.Enabled = True
        '
        'NumericFormatForm
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(8.0!, 16.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.ClientSize = New System.Drawing.Size(257, 182)
        Me.Controls.Add(Me.KryptonHeader1)
        Me.Controls.Add(Me.NumericFormatPanel)
        Me.Margin = New System.Windows.Forms.Padding(4)
        Me.MinimumSize = New System.Drawing.Size(267, 217)
        Me.Name = ResourceDecoder.DecryptString(708606892)
        Me.SizeGripStyle = System.Windows.Forms.SizeGripStyle.Hide
        Me.Text = ResourceDecoder.DecryptString(708589386)
        Me.ToolTip1.SetToolTip(Me, ResourceDecoder.DecryptString(708605469))
        Me.TopMost = True
        CType(Me.NumericFormatPanel, System.ComponentModel.ISupportInitialize).EndInit()
        Me.NumericFormatPanel.ResumeLayout(False)
        Me.NumericFormatPanel.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()
    End Sub

    Friend WithEvents NumericFormatPanel As ComponentFactory.Krypton.Toolkit.KryptonPanel
    Friend WithEvents KryptonManager As ComponentFactory.Krypton.Toolkit.KryptonManager
    Friend WithEvents KryptonHeader1 As ComponentFactory.Krypton.Toolkit.KryptonHeader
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
    Friend WithEvents Timer1 As System.Windows.Forms.Timer
    Friend WithEvents HelpLabel As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents ProgressBar1 As System.Windows.Forms.ProgressBar
    Friend WithEvents ToolTip1 As System.Windows.Forms.ToolTip
    Friend WithEvents HelpProvider1 As System.Windows.Forms.HelpProvider
    Friend WithEvents KryptonLabel1 As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents DecimalsLabel As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents NumFormatComboBox As ComponentFactory.Krypton.Toolkit.KryptonDropButton
    Friend WithEvents DecimalsComboBox As ComponentFactory.Krypton.Toolkit.KryptonDropButton
    Friend WithEvents NumericFormatString As ComponentFactory.Krypton.Toolkit.KryptonTextBox
    Friend WithEvents EnterButton As ComponentFactory.Krypton.Toolkit.KryptonButton
    Friend WithEvents UndoButton1 As ComponentFactory.Krypton.Toolkit.KryptonButton
End Class
