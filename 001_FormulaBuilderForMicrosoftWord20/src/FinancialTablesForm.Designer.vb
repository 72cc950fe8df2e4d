<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FinancialTablesForm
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(FinancialTablesForm))
        Me.KryptonPanel1 = New ComponentFactory.Krypton.Toolkit.KryptonPanel()
        Me.BuildTableButton = New ComponentFactory.Krypton.Toolkit.KryptonButton()
        Me.DecimalComboBox1 = New ComponentFactory.Krypton.Toolkit.KryptonComboBox()
        Me.FontSizeComboBox = New ComponentFactory.Krypton.Toolkit.KryptonComboBox()
        Me.FontComboBox = New ComponentFactory.Krypton.Toolkit.KryptonComboBox()
        Me.SpaceComboBox = New ComponentFactory.Krypton.Toolkit.KryptonComboBox()
        Me.TableWidthComboBox = New ComponentFactory.Krypton.Toolkit.KryptonComboBox()
        Me.NoColsComboBox = New ComponentFactory.Krypton.Toolkit.KryptonComboBox()
        Me.KryptonHeader1 = New ComponentFactory.Krypton.Toolkit.KryptonHeader()
        Me.HelpLabel = New ComponentFactory.Krypton.Toolkit.KryptonLabel()
        Me.KryptonLabel8 = New ComponentFactory.Krypton.Toolkit.KryptonLabel()
        Me.KryptonLabel7 = New ComponentFactory.Krypton.Toolkit.KryptonLabel()
        Me.KryptonLabel6 = New ComponentFactory.Krypton.Toolkit.KryptonLabel()
        Me.KryptonLabel5 = New ComponentFactory.Krypton.Toolkit.KryptonLabel()
        Me.KryptonLabel4 = New ComponentFactory.Krypton.Toolkit.KryptonLabel()
        Me.KryptonLabel3 = New ComponentFactory.Krypton.Toolkit.KryptonLabel()
        Me.KryptonLabel2 = New ComponentFactory.Krypton.Toolkit.KryptonLabel()
        Me.NoRowsTextBox = New ComponentFactory.Krypton.Toolkit.KryptonTextBox()
        Me.KryptonManager1 = New ComponentFactory.Krypton.Toolkit.KryptonManager(Me.components)
        Me.ToolStripTextBox1 = New System.Windows.Forms.ToolStripTextBox()
        Me.ToolStripTextBox2 = New System.Windows.Forms.ToolStripTextBox()
        Me.HelpProvider1 = New System.Windows.Forms.HelpProvider()
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        CType(Me.KryptonPanel1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.KryptonPanel1.SuspendLayout()
        CType(Me.DecimalComboBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.FontSizeComboBox, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.FontComboBox, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.SpaceComboBox, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TableWidthComboBox, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.NoColsComboBox, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'KryptonPanel1
        '
        Me.KryptonPanel1.Controls.Add(Me.BuildTableButton)
        Me.KryptonPanel1.Controls.Add(Me.DecimalComboBox1)
        Me.KryptonPanel1.Controls.Add(Me.FontSizeComboBox)
        Me.KryptonPanel1.Controls.Add(Me.FontComboBox)
        Me.KryptonPanel1.Controls.Add(Me.SpaceComboBox)
        Me.KryptonPanel1.Controls.Add(Me.TableWidthComboBox)
        Me.KryptonPanel1.Controls.Add(Me.NoColsComboBox)
        Me.KryptonPanel1.Controls.Add(Me.KryptonHeader1)
        Me.KryptonPanel1.Controls.Add(Me.HelpLabel)
        Me.KryptonPanel1.Controls.Add(Me.KryptonLabel8)
        Me.KryptonPanel1.Controls.Add(Me.KryptonLabel7)
        Me.KryptonPanel1.Controls.Add(Me.KryptonLabel6)
        Me.KryptonPanel1.Controls.Add(Me.KryptonLabel5)
        Me.KryptonPanel1.Controls.Add(Me.KryptonLabel4)
        Me.KryptonPanel1.Controls.Add(Me.KryptonLabel3)
        Me.KryptonPanel1.Controls.Add(Me.KryptonLabel2)
        Me.KryptonPanel1.Controls.Add(Me.NoRowsTextBox)
        Me.KryptonPanel1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.KryptonPanel1.Location = New System.Drawing.Point(0, 0)
        Me.KryptonPanel1.Name = "KryptonPanel1"
        Me.KryptonPanel1.Size = New System.Drawing.Size(326, 188)
        Me.KryptonPanel1.TabIndex = 2
        '
        'BuildTableButton
        '
        Me.BuildTableButton.Location = New System.Drawing.Point(105, 164)
        Me.BuildTableButton.Name = "BuildTableButton"
        Me.BuildTableButton.OverrideDefault.Back.Color1 = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.BuildTableButton.OverrideDefault.Back.Color2 = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.BuildTableButton.OverrideDefault.Content.ShortText.Color1 = System.Drawing.Color.White
        Me.BuildTableButton.OverrideDefault.Content.ShortText.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.BuildTableButton.Size = New System.Drawing.Size(121, 20)
        Me.BuildTableButton.StateNormal.Back.Color1 = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.BuildTableButton.StateNormal.Back.Color2 = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.BuildTableButton.StateNormal.Content.ShortText.Color1 = System.Drawing.Color.White
        Me.BuildTableButton.StateNormal.Content.ShortText.ColorStyle = ComponentFactory.Krypton.Toolkit.PaletteColorStyle.Dashed
        Me.BuildTableButton.StateNormal.Content.ShortText.Font = New System.Drawing.Font("Verdana", 7.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.BuildTableButton.StateTracking.Content.ShortText.Font = New System.Drawing.Font("Verdana", 7.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.BuildTableButton.TabIndex = 18
        Me.ToolTip1.SetToolTip(Me.BuildTableButton, "Build the table according to" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "the above settings.")
        Me.BuildTableButton.Values.Text = "Build Table"
        '
        'DecimalComboBox1
        '
        Me.DecimalComboBox1.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.DecimalComboBox1.DropDownWidth = 121
        Me.DecimalComboBox1.Location = New System.Drawing.Point(195, 137)
        Me.DecimalComboBox1.Name = "DecimalComboBox1"
        Me.DecimalComboBox1.Size = New System.Drawing.Size(121, 21)
        Me.DecimalComboBox1.StateCommon.Item.Content.ShortText.Font = New System.Drawing.Font("Verdana", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.DecimalComboBox1.StateNormal.Item.Content.ShortText.Font = New System.Drawing.Font("Verdana", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.DecimalComboBox1.StateTracking.Item.Content.ShortText.Font = New System.Drawing.Font("Verdana", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.DecimalComboBox1.TabIndex = 6
        Me.ToolTip1.SetToolTip(Me.DecimalComboBox1, "Choose the number of decimal places" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "for your numeric columns.  This optio" & _
        "n" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "automatically adds a decimal tab to" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "the table" & _
        " cells.  You can adjust the" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "decimal tab after the table is built.")
        '
        'FontSizeComboBox
        '
        Me.FontSizeComboBox.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.FontSizeComboBox.DropDownWidth = 121
        Me.FontSizeComboBox.Location = New System.Drawing.Point(195, 114)
        Me.FontSizeComboBox.Name = "FontSizeComboBox"
        Me.FontSizeComboBox.Size = New System.Drawing.Size(121, 21)
        Me.FontSizeComboBox.StateCommon.Item.Content.ShortText.Font = New System.Drawing.Font("Verdana", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FontSizeComboBox.StateNormal.Item.Content.ShortText.Font = New System.Drawing.Font("Verdana", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FontSizeComboBox.StateTracking.Item.Content.ShortText.Font = New System.Drawing.Font("Verdana", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FontSizeComboBox.TabIndex = 5
        Me.ToolTip1.SetToolTip(Me.FontSizeComboBox, "Choose a font size or leave it at Default")
        '
        'FontComboBox
        '
        Me.FontComboBox.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.FontComboBox.DropDownWidth = 121
        Me.FontComboBox.Location = New System.Drawing.Point(195, 91)
        Me.FontComboBox.Name = "FontComboBox"
        Me.FontComboBox.Size = New System.Drawing.Size(121, 21)
        Me.FontComboBox.StateCommon.Item.Content.ShortText.Font = New System.Drawing.Font("Verdana", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FontComboBox.StateNormal.Item.Content.ShortText.Font = New System.Drawing.Font("Verdana", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FontComboBox.StateTracking.Item.Content.ShortText.Font = New System.Drawing.Font("Verdana", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FontComboBox.TabIndex = 4
        Me.ToolTip1.SetToolTip(Me.FontComboBox, "Choose a font type or leave it at Default")
        '
        'SpaceComboBox
        '
        Me.SpaceComboBox.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.SpaceComboBox.DropDownWidth = 121
        Me.SpaceComboBox.Location = New System.Drawing.Point(195, 68)
        Me.SpaceComboBox.Name = "SpaceComboBox"
        Me.SpaceComboBox.Size = New System.Drawing.Size(121, 21)
        Me.SpaceComboBox.StateCommon.Item.Content.ShortText.Font = New System.Drawing.Font("Verdana", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.SpaceComboBox.StateNormal.Item.Content.ShortText.Font = New System.Drawing.Font("Verdana", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.SpaceComboBox.StateTracking.Item.Content.ShortText.Font = New System.Drawing.Font("Verdana", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.SpaceComboBox.TabIndex = 3
        Me.ToolTip1.SetToolTip(Me.SpaceComboBox, "You can add narrow columns to " & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "add space in-between columns " & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "c" & _
        "ontaining numbers. You can add" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "up to two space columns with one" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "of the colum" & _
        "ns storing a currency" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "symbol - useful for SEC reporting. ")
        '
        'TableWidthComboBox
        '
        Me.TableWidthComboBox.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.TableWidthComboBox.DropDownWidth = 121
        Me.TableWidthComboBox.Location = New System.Drawing.Point(195, 1)
        Me.TableWidthComboBox.Name = "TableWidthComboBox"
        Me.TableWidthComboBox.Size = New System.Drawing.Size(121, 21)
        Me.TableWidthComboBox.StateCommon.Item.Content.ShortText.Font = New System.Drawing.Font("Verdana", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TableWidthComboBox.StateNormal.Item.Content.ShortText.Font = New System.Drawing.Font("Verdana", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TableWidthComboBox.StateTracking.Item.Content.ShortText.Font = New System.Drawing.Font("Verdana", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TableWidthComboBox.TabIndex = 0
        Me.ToolTip1.SetToolTip(Me.TableWidthComboBox, "Select a table width from " & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "the drop down list" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10))
        '
        'NoColsComboBox
        '
        Me.NoColsComboBox.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.NoColsComboBox.DropDownWidth = 121
        Me.NoColsComboBox.Location = New System.Drawing.Point(195, 45)
        Me.NoColsComboBox.Name = "NoColsComboBox"
        Me.NoColsComboBox.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.NoColsComboBox.Size = New System.Drawing.Size(121, 21)
        Me.NoColsComboBox.StateCommon.Item.Content.ShortText.Font = New System.Drawing.Font("Verdana", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.NoColsComboBox.StateNormal.Item.Content.ShortText.Font = New System.Drawing.Font("Verdana", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.NoColsComboBox.StateTracking.Item.Content.ShortText.Font = New System.Drawing.Font("Verdana", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.NoColsComboBox.TabIndex = 2
        Me.ToolTip1.SetToolTip(Me.NoColsComboBox, resources.GetString("NoColsComboBox.ToolTip"))
        '
        'KryptonHeader1
        '
        Me.KryptonHeader1.Dock = System.Windows.Forms.DockStyle.Left
        Me.KryptonHeader1.Location = New System.Drawing.Point(0, 0)
        Me.KryptonHeader1.Name = "KryptonHeader1"
        Me.KryptonHeader1.Orientation = ComponentFactory.Krypton.Toolkit.VisualOrientation.Left
        Me.KryptonHeader1.Size = New System.Drawing.Size(21, 188)
        Me.KryptonHeader1.StateCommon.Content.ShortText.Font = New System.Drawing.Font("Verdana", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.KryptonHeader1.TabIndex = 16
        Me.KryptonHeader1.Values.Description = ""
        Me.KryptonHeader1.Values.Heading = "Build Financial Table "
        Me.KryptonHeader1.Values.Image = Nothing
        '
        'HelpLabel
        '
        Me.HelpLabel.Cursor = System.Windows.Forms.Cursors.Hand
        Me.HelpLabel.Location = New System.Drawing.Point(280, 168)
        Me.HelpLabel.Name = "HelpLabel"
        Me.HelpLabel.Size = New System.Drawing.Size(34, 16)
        Me.HelpLabel.StateCommon.ShortText.Color1 = System.Drawing.Color.Blue
        Me.HelpLabel.StateCommon.ShortText.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Underline, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.HelpLabel.TabIndex = 15
        Me.ToolTip1.SetToolTip(Me.HelpLabel, "Get help on Financial Table Builder")
        Me.HelpLabel.Values.Text = "Help"
        '
        'KryptonLabel8
        '
        Me.KryptonLabel8.Location = New System.Drawing.Point(27, 140)
        Me.KryptonLabel8.Name = "KryptonLabel8"
        Me.KryptonLabel8.Size = New System.Drawing.Size(96, 18)
        Me.KryptonLabel8.StateCommon.ShortText.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.KryptonLabel8.TabIndex = 14
        Me.KryptonLabel8.TabStop = False
        Me.KryptonLabel8.Values.Text = "Decimal Places"
        '
        'KryptonLabel7
        '
        Me.KryptonLabel7.Location = New System.Drawing.Point(27, 117)
        Me.KryptonLabel7.Name = "KryptonLabel7"
        Me.KryptonLabel7.Size = New System.Drawing.Size(63, 18)
        Me.KryptonLabel7.StateCommon.ShortText.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.KryptonLabel7.TabIndex = 13
        Me.KryptonLabel7.TabStop = False
        Me.KryptonLabel7.Values.Text = "Font Size"
        '
        'KryptonLabel6
        '
        Me.KryptonLabel6.Location = New System.Drawing.Point(27, 94)
        Me.KryptonLabel6.Name = "KryptonLabel6"
        Me.KryptonLabel6.Size = New System.Drawing.Size(66, 18)
        Me.KryptonLabel6.StateCommon.ShortText.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.KryptonLabel6.TabIndex = 12
        Me.KryptonLabel6.TabStop = False
        Me.KryptonLabel6.Values.Text = "Font Type"
        '
        'KryptonLabel5
        '
        Me.KryptonLabel5.Location = New System.Drawing.Point(27, 71)
        Me.KryptonLabel5.Name = "KryptonLabel5"
        Me.KryptonLabel5.Size = New System.Drawing.Size(149, 18)
        Me.KryptonLabel5.StateCommon.ShortText.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.KryptonLabel5.TabIndex = 11
        Me.KryptonLabel5.TabStop = False
        Me.KryptonLabel5.Values.Text = "Space Between Columns"
        '
        'KryptonLabel4
        '
        Me.KryptonLabel4.Location = New System.Drawing.Point(27, 47)
        Me.KryptonLabel4.Name = "KryptonLabel4"
        Me.KryptonLabel4.Size = New System.Drawing.Size(170, 18)
        Me.KryptonLabel4.StateCommon.ShortText.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.KryptonLabel4.TabIndex = 10
        Me.KryptonLabel4.TabStop = False
        Me.KryptonLabel4.Values.Text = "Number of Numeric Columns "
        '
        'KryptonLabel3
        '
        Me.KryptonLabel3.Location = New System.Drawing.Point(27, 25)
        Me.KryptonLabel3.Name = "KryptonLabel3"
        Me.KryptonLabel3.Size = New System.Drawing.Size(102, 18)
        Me.KryptonLabel3.StateCommon.ShortText.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.KryptonLabel3.TabIndex = 9
        Me.KryptonLabel3.TabStop = False
        Me.KryptonLabel3.Values.Text = "Number of Rows"
        '
        'KryptonLabel2
        '
        Me.KryptonLabel2.Location = New System.Drawing.Point(27, 4)
        Me.KryptonLabel2.Name = "KryptonLabel2"
        Me.KryptonLabel2.Size = New System.Drawing.Size(76, 18)
        Me.KryptonLabel2.StateCommon.ShortText.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.KryptonLabel2.TabIndex = 8
        Me.KryptonLabel2.TabStop = False
        Me.KryptonLabel2.Values.Text = "Table Width"
        '
        'NoRowsTextBox
        '
        Me.NoRowsTextBox.Location = New System.Drawing.Point(195, 27)
        Me.NoRowsTextBox.Name = "NoRowsTextBox"
        Me.NoRowsTextBox.Size = New System.Drawing.Size(100, 16)
        Me.NoRowsTextBox.StateCommon.Content.Font = New System.Drawing.Font("Verdana", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.NoRowsTextBox.StateNormal.Content.Font = New System.Drawing.Font("Verdana", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.NoRowsTextBox.TabIndex = 1
        Me.NoRowsTextBox.Text = "5"
        Me.NoRowsTextBox.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.ToolTip1.SetToolTip(Me.NoRowsTextBox, "Enter the number of rows" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "for your table.  The maximum" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "number of" & _
        " rows using this" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "option is 60.  You can add more" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "rows after the table is " & _
        "built.")
        '
        'ToolStripTextBox1
        '
        Me.ToolStripTextBox1.Name = "ToolStripTextBox1"
        Me.ToolStripTextBox1.Size = New System.Drawing.Size(100, 23)
        Me.ToolStripTextBox1.Text = "Alan"
        '
        'ToolStripTextBox2
        '
        Me.ToolStripTextBox2.Name = "ToolStripTextBox2"
        Me.ToolStripTextBox2.Size = New System.Drawing.Size(100, 23)
        Me.ToolStripTextBox2.Text = "Beth"
        '
        'FinancialTablesForm
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(326, 188)
        Me.Controls.Add(Me.KryptonPanel1)
        Me.HelpProvider1.SetHelpKeyword(Me, "financialtablebuilder.html")
        Me.HelpProvider1.SetHelpNavigator(Me, System.Windows.Forms.HelpNavigator.Topic)
        Me.MinimumSize = New System.Drawing.Size(342, 226)
        Me.Name = "FinancialTablesForm"
        Me.HelpProvider1.SetShowHelp(Me, True)
        Me.SizeGripStyle = System.Windows.Forms.SizeGripStyle.Hide
        Me.Text = "Financial Table Builder"
        Me.ToolTip1.SetToolTip(Me, "BuildFinancil")
        Me.TopMost = True
        CType(Me.KryptonPanel1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.KryptonPanel1.ResumeLayout(False)
        Me.KryptonPanel1.PerformLayout()
        CType(Me.DecimalComboBox1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.FontSizeComboBox, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.FontComboBox, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.SpaceComboBox, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TableWidthComboBox, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.NoColsComboBox, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents KryptonPanel1 As ComponentFactory.Krypton.Toolkit.KryptonPanel
    Friend WithEvents KryptonManager1 As ComponentFactory.Krypton.Toolkit.KryptonManager
    Friend WithEvents NoRowsTextBox As ComponentFactory.Krypton.Toolkit.KryptonTextBox
    Friend WithEvents KryptonLabel2 As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents KryptonLabel8 As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents KryptonLabel7 As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents KryptonLabel6 As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents KryptonLabel5 As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents KryptonLabel4 As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents KryptonLabel3 As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents HelpLabel As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents KryptonHeader1 As ComponentFactory.Krypton.Toolkit.KryptonHeader
    Friend WithEvents ToolStripTextBox1 As System.Windows.Forms.ToolStripTextBox
    Friend WithEvents ToolStripTextBox2 As System.Windows.Forms.ToolStripTextBox
    Friend WithEvents NoColsComboBox As ComponentFactory.Krypton.Toolkit.KryptonComboBox
    Friend WithEvents TableWidthComboBox As ComponentFactory.Krypton.Toolkit.KryptonComboBox
    Friend WithEvents DecimalComboBox1 As ComponentFactory.Krypton.Toolkit.KryptonComboBox
    Friend WithEvents FontSizeComboBox As ComponentFactory.Krypton.Toolkit.KryptonComboBox
    Friend WithEvents FontComboBox As ComponentFactory.Krypton.Toolkit.KryptonComboBox
    Friend WithEvents SpaceComboBox As ComponentFactory.Krypton.Toolkit.KryptonComboBox
    Friend WithEvents HelpProvider1 As System.Windows.Forms.HelpProvider
    Friend WithEvents ToolTip1 As System.Windows.Forms.ToolTip
    Friend WithEvents BuildTableButton As ComponentFactory.Krypton.Toolkit.KryptonButton
End Class
