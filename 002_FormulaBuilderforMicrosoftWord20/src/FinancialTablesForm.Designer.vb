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
        Me.components = New System.ComponentModel.Container
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(FinancialTablesForm))
        Me.KryptonPanel1 = New ComponentFactory.Krypton.Toolkit.KryptonPanel
        Me.BuildTableButton = New ComponentFactory.Krypton.Toolkit.KryptonButton
        Me.DecimalComboBox1 = New ComponentFactory.Krypton.Toolkit.KryptonComboBox
        Me.FontSizeComboBox = New ComponentFactory.Krypton.Toolkit.KryptonComboBox
        Me.FontComboBox = New ComponentFactory.Krypton.Toolkit.KryptonComboBox
        Me.SpaceComboBox = New ComponentFactory.Krypton.Toolkit.KryptonComboBox
        Me.TableWidthComboBox = New ComponentFactory.Krypton.Toolkit.KryptonComboBox
        Me.NoColsComboBox = New ComponentFactory.Krypton.Toolkit.KryptonComboBox
        Me.KryptonHeader1 = New ComponentFactory.Krypton.Toolkit.KryptonHeader
        Me.HelpLabel = New ComponentFactory.Krypton.Toolkit.KryptonLabel
        Me.KryptonLabel8 = New ComponentFactory.Krypton.Toolkit.KryptonLabel
        Me.KryptonLabel7 = New ComponentFactory.Krypton.Toolkit.KryptonLabel
        Me.KryptonLabel6 = New ComponentFactory.Krypton.Toolkit.KryptonLabel
        Me.KryptonLabel5 = New ComponentFactory.Krypton.Toolkit.KryptonLabel
        Me.KryptonLabel4 = New ComponentFactory.Krypton.Toolkit.KryptonLabel
        Me.KryptonLabel3 = New ComponentFactory.Krypton.Toolkit.KryptonLabel
        Me.KryptonLabel2 = New ComponentFactory.Krypton.Toolkit.KryptonLabel
        Me.NoRowsTextBox = New ComponentFactory.Krypton.Toolkit.KryptonTextBox
        Me.KryptonManager1 = New ComponentFactory.Krypton.Toolkit.KryptonManager(Me.components)
        Me.ToolStripTextBox1 = New System.Windows.Forms.ToolStripTextBox
        Me.ToolStripTextBox2 = New System.Windows.Forms.ToolStripTextBox
        Me.HelpProvider1 = New System.Windows.Forms.HelpProvider
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        CType(Me.KryptonPanel1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.KryptonPanel1.SuspendLayout()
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
        Me.KryptonPanel1.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.KryptonPanel1.Name = "KryptonPanel1"
        Me.KryptonPanel1.Size = New System.Drawing.Size(432, 226)
        Me.KryptonPanel1.TabIndex = 2
        '
        'BuildTableButton
        '
        Me.BuildTableButton.Location = New System.Drawing.Point(140, 202)
        Me.BuildTableButton.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.BuildTableButton.Name = "BuildTableButton"
        Me.BuildTableButton.OverrideDefault.Back.Color1 = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.BuildTableButton.OverrideDefault.Back.Color2 = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.BuildTableButton.OverrideDefault.Content.ShortText.Color1 = System.Drawing.Color.White
        Me.BuildTableButton.OverrideDefault.Content.ShortText.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.BuildTableButton.Size = New System.Drawing.Size(161, 25)
        Me.BuildTableButton.StateNormal.Back.Color1 = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.BuildTableButton.StateNormal.Back.Color2 = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.BuildTableButton.StateNormal.Content.ShortText.Color1 = System.Drawing.Color.White
        Me.BuildTableButton.StateNormal.Content.ShortText.ColorStyle = ComponentFactory.Krypton.Toolkit.PaletteColorStyle.Switch25
        Me.BuildTableButton.StateNormal.Content.ShortText.Font = New System.Drawing.Font("Tahoma", 7.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.BuildTableButton.StateTracking.Content.ShortText.Font = New System.Drawing.Font("Tahoma", 7.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.BuildTableButton.TabIndex = 18
        Me.BuildTableButton.Text = "Build Table"
        Me.ToolTip1.SetToolTip(Me.BuildTableButton, "Build the table and insert it into your document.")
        Me.BuildTableButton.Values.ExtraText = ""
        Me.BuildTableButton.Values.Image = Nothing
        Me.BuildTableButton.Values.ImageStates.ImageCheckedNormal = Nothing
        Me.BuildTableButton.Values.ImageStates.ImageCheckedPressed = Nothing
        Me.BuildTableButton.Values.ImageStates.ImageCheckedTracking = Nothing
        Me.BuildTableButton.Values.Text = "Build Table"
        '
        'DecimalComboBox1
        '
        Me.DecimalComboBox1.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.DecimalComboBox1.DropDownWidth = 121
        Me.DecimalComboBox1.FormattingEnabled = False
        Me.DecimalComboBox1.Location = New System.Drawing.Point(260, 169)
        Me.DecimalComboBox1.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.DecimalComboBox1.Name = "DecimalComboBox1"
        Me.DecimalComboBox1.Size = New System.Drawing.Size(161, 25)
        Me.DecimalComboBox1.StateCommon.Item.Content.ShortText.Font = New System.Drawing.Font("Tahoma", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.DecimalComboBox1.StateNormal.Item.Content.ShortText.Font = New System.Drawing.Font("Tahoma", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.DecimalComboBox1.StateTracking.Item.Content.ShortText.Font = New System.Drawing.Font("Tahoma", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.DecimalComboBox1.TabIndex = 6
        Me.ToolTip1.SetToolTip(Me.DecimalComboBox1, "Select the number of columns (excluding row heading column) you want for the table" & _
                "")
        '
        'FontSizeComboBox
        '
        Me.FontSizeComboBox.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.FontSizeComboBox.DropDownWidth = 121
        Me.FontSizeComboBox.FormattingEnabled = False
        Me.FontSizeComboBox.Location = New System.Drawing.Point(260, 140)
        Me.FontSizeComboBox.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.FontSizeComboBox.Name = "FontSizeComboBox"
        Me.FontSizeComboBox.Size = New System.Drawing.Size(161, 25)
        Me.FontSizeComboBox.StateCommon.Item.Content.ShortText.Font = New System.Drawing.Font("Tahoma", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FontSizeComboBox.StateNormal.Item.Content.ShortText.Font = New System.Drawing.Font("Tahoma", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FontSizeComboBox.StateTracking.Item.Content.ShortText.Font = New System.Drawing.Font("Tahoma", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FontSizeComboBox.TabIndex = 5
        Me.ToolTip1.SetToolTip(Me.FontSizeComboBox, "Number of numbers in the '0.00' after the decimal point." & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "It refers to numbers only, not negative numbers or special f" & _
                "ormulas." & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Setting this to '0' removes all the decimals from the table.")
        '
        'FontComboBox
        '
        Me.FontComboBox.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.FontComboBox.DropDownWidth = 121
        Me.FontComboBox.FormattingEnabled = False
        Me.FontComboBox.Location = New System.Drawing.Point(260, 112)
        Me.FontComboBox.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.FontComboBox.Name = "FontComboBox"
        Me.FontComboBox.Size = New System.Drawing.Size(161, 25)
        Me.FontComboBox.StateCommon.Item.Content.ShortText.Font = New System.Drawing.Font("Tahoma", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FontComboBox.StateNormal.Item.Content.ShortText.Font = New System.Drawing.Font("Tahoma", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FontComboBox.StateTracking.Item.Content.ShortText.Font = New System.Drawing.Font("Tahoma", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FontComboBox.TabIndex = 4
        Me.ToolTip1.SetToolTip(Me.FontComboBox, "Font size for text in the table, with some exceptions:" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "1. The column headings are slightly larger ( > 1 point)" & _
                "" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "2. Some tables become too wide and wrap onto multiple pages regardless of font " & _
                "size.")
        '
        'SpaceComboBox
        '
        Me.SpaceComboBox.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.SpaceComboBox.DropDownWidth = 121
        Me.SpaceComboBox.FormattingEnabled = False
        Me.SpaceComboBox.Location = New System.Drawing.Point(260, 84)
        Me.SpaceComboBox.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.SpaceComboBox.Name = "SpaceComboBox"
        Me.SpaceComboBox.Size = New System.Drawing.Size(161, 25)
        Me.SpaceComboBox.StateCommon.Item.Content.ShortText.Font = New System.Drawing.Font("Tahoma", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.SpaceComboBox.StateNormal.Item.Content.ShortText.Font = New System.Drawing.Font("Tahoma", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.SpaceComboBox.StateTracking.Item.Content.ShortText.Font = New System.Drawing.Font("Tahoma", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.SpaceComboBox.TabIndex = 3
        Me.ToolTip1.SetToolTip(Me.SpaceComboBox, "Font for text in the table, with 1 exception:" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "The column headings are slightly larger ( > 1 poi" & _
                "nt)" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "")
        '
        'TableWidthComboBox
        '
        Me.TableWidthComboBox.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.TableWidthComboBox.DropDownWidth = 121
        Me.TableWidthComboBox.FormattingEnabled = False
        Me.TableWidthComboBox.Location = New System.Drawing.Point(260, 1)
        Me.TableWidthComboBox.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.TableWidthComboBox.Name = "TableWidthComboBox"
        Me.TableWidthComboBox.Size = New System.Drawing.Size(161, 25)
        Me.TableWidthComboBox.StateCommon.Item.Content.ShortText.Font = New System.Drawing.Font("Tahoma", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TableWidthComboBox.StateNormal.Item.Content.ShortText.Font = New System.Drawing.Font("Tahoma", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TableWidthComboBox.StateTracking.Item.Content.ShortText.Font = New System.Drawing.Font("Tahoma", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TableWidthComboBox.TabIndex = 0
        Me.ToolTip1.SetToolTip(Me.TableWidthComboBox, "Differentiates between the normal & air pocket spacing in the table." & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Air pocket spacing provid" & _
                "es more space" & ChrW(13) & ChrW(10) & "between the table rows.")
        '
        'NoColsComboBox
        '
        Me.NoColsComboBox.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.NoColsComboBox.DropDownWidth = 121
        Me.NoColsComboBox.FormattingEnabled = False
        Me.NoColsComboBox.Location = New System.Drawing.Point(260, 55)
        Me.NoColsComboBox.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.NoColsComboBox.Name = "NoColsComboBox"
        Me.NoColsComboBox.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.NoColsComboBox.Size = New System.Drawing.Size(161, 25)
        Me.NoColsComboBox.StateCommon.Item.Content.ShortText.Font = New System.Drawing.Font("Tahoma", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.NoColsComboBox.StateNormal.Item.Content.ShortText.Font = New System.Drawing.Font("Tahoma", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.NoColsComboBox.StateTracking.Item.Content.ShortText.Font = New System.Drawing.Font("Tahoma", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.NoColsComboBox.TabIndex = 2
        Me.ToolTip1.SetToolTip(Me.NoColsComboBox, resources.GetString("NoColsComboBox.ToolTip"))
        '
        'KryptonHeader1
        '
        Me.KryptonHeader1.Dock = System.Windows.Forms.DockStyle.Left
        Me.KryptonHeader1.Location = New System.Drawing.Point(0, 0)
        Me.KryptonHeader1.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.KryptonHeader1.Name = "KryptonHeader1"
        Me.KryptonHeader1.Orientation = ComponentFactory.Krypton.Toolkit.VisualOrientation.Left
        Me.KryptonHeader1.Size = New System.Drawing.Size(25, 226)
        Me.KryptonHeader1.StateCommon.Content.ShortText.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.KryptonHeader1.TabIndex = 16
        Me.KryptonHeader1.Text = "Build Table"
        Me.KryptonHeader1.Values.Description = ""
        Me.KryptonHeader1.Values.Heading = "Build Table"
        Me.KryptonHeader1.Values.Image = Nothing
        '
        'HelpLabel
        '
        Me.HelpLabel.Cursor = System.Windows.Forms.Cursors.Hand
        Me.HelpLabel.Location = New System.Drawing.Point(373, 207)
        Me.HelpLabel.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.HelpLabel.Name = "HelpLabel"
        Me.HelpLabel.Size = New System.Drawing.Size(40, 20)
        Me.HelpLabel.StateCommon.ShortText.Color1 = System.Drawing.Color.Blue
        Me.HelpLabel.StateCommon.ShortText.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Underline, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.HelpLabel.TabIndex = 15
        Me.HelpLabel.Text = "More Help"
        Me.ToolTip1.SetToolTip(Me.HelpLabel, "Click for more online help and examples.")
        Me.HelpLabel.Values.ExtraText = ""
        Me.HelpLabel.Values.Image = Nothing
        Me.HelpLabel.Values.Text = "More Help"
        '
        'KryptonLabel8
        '
        Me.KryptonLabel8.Location = New System.Drawing.Point(36, 172)
        Me.KryptonLabel8.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.KryptonLabel8.Name = "KryptonLabel8"
        Me.KryptonLabel8.Size = New System.Drawing.Size(118, 21)
        Me.KryptonLabel8.StateCommon.ShortText.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.KryptonLabel8.TabIndex = 14
        Me.KryptonLabel8.TabStop = False
        Me.KryptonLabel8.Text = "Number of Columns"
        Me.KryptonLabel8.Values.ExtraText = ""
        Me.KryptonLabel8.Values.Image = Nothing
        Me.KryptonLabel8.Values.Text = "Number of Columns"
        '
        'KryptonLabel7
        '
        Me.KryptonLabel7.Location = New System.Drawing.Point(36, 144)
        Me.KryptonLabel7.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.KryptonLabel7.Name = "KryptonLabel7"
        Me.KryptonLabel7.Size = New System.Drawing.Size(77, 21)
        Me.KryptonLabel7.StateCommon.ShortText.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.KryptonLabel7.TabIndex = 13
        Me.KryptonLabel7.TabStop = False
        Me.KryptonLabel7.Text = "Decimal Point"
        Me.KryptonLabel7.Values.ExtraText = ""
        Me.KryptonLabel7.Values.Image = Nothing
        Me.KryptonLabel7.Values.Text = "Decimal Point"
        '
        'KryptonLabel6
        '
        Me.KryptonLabel6.Location = New System.Drawing.Point(36, 116)
        Me.KryptonLabel6.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.KryptonLabel6.Name = "KryptonLabel6"
        Me.KryptonLabel6.Size = New System.Drawing.Size(81, 21)
        Me.KryptonLabel6.StateCommon.ShortText.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.KryptonLabel6.TabIndex = 12
        Me.KryptonLabel6.TabStop = False
        Me.KryptonLabel6.Text = "Font Size"
        Me.KryptonLabel6.Values.ExtraText = ""
        Me.KryptonLabel6.Values.Image = Nothing
        Me.KryptonLabel6.Values.Text = "Font Size"
        '
        'KryptonLabel5
        '
        Me.KryptonLabel5.Location = New System.Drawing.Point(36, 87)
        Me.KryptonLabel5.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.KryptonLabel5.Name = "KryptonLabel5"
        Me.KryptonLabel5.Size = New System.Drawing.Size(185, 21)
        Me.KryptonLabel5.StateCommon.ShortText.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.KryptonLabel5.TabIndex = 11
        Me.KryptonLabel5.TabStop = False
        Me.KryptonLabel5.Text = "Font in Table (not Headings)"
        Me.KryptonLabel5.Values.ExtraText = ""
        Me.KryptonLabel5.Values.Image = Nothing
        Me.KryptonLabel5.Values.Text = "Font in Table (not Headings)"
        '
        'KryptonLabel4
        '
        Me.KryptonLabel4.Location = New System.Drawing.Point(36, 58)
        Me.KryptonLabel4.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.KryptonLabel4.Name = "KryptonLabel4"
        Me.KryptonLabel4.Size = New System.Drawing.Size(210, 21)
        Me.KryptonLabel4.StateCommon.ShortText.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.KryptonLabel4.TabIndex = 10
        Me.KryptonLabel4.TabStop = False
        Me.KryptonLabel4.Text = "Table Width (dbl-sided print)"
        Me.KryptonLabel4.Values.ExtraText = ""
        Me.KryptonLabel4.Values.Image = Nothing
        Me.KryptonLabel4.Values.Text = "Table Width (dbl-sided print)"
        '
        'KryptonLabel3
        '
        Me.KryptonLabel3.Location = New System.Drawing.Point(36, 31)
        Me.KryptonLabel3.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.KryptonLabel3.Name = "KryptonLabel3"
        Me.KryptonLabel3.Size = New System.Drawing.Size(126, 21)
        Me.KryptonLabel3.StateCommon.ShortText.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.KryptonLabel3.TabIndex = 9
        Me.KryptonLabel3.TabStop = False
        Me.KryptonLabel3.Text = "Space Between Rows"
        Me.KryptonLabel3.Values.ExtraText = ""
        Me.KryptonLabel3.Values.Image = Nothing
        Me.KryptonLabel3.Values.Text = "Space Between Rows"
        '
        'KryptonLabel2
        '
        Me.KryptonLabel2.Location = New System.Drawing.Point(36, 5)
        Me.KryptonLabel2.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.KryptonLabel2.Name = "KryptonLabel2"
        Me.KryptonLabel2.Size = New System.Drawing.Size(94, 21)
        Me.KryptonLabel2.StateCommon.ShortText.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.KryptonLabel2.TabIndex = 8
        Me.KryptonLabel2.TabStop = False
        Me.KryptonLabel2.Text = "Number of Rows"
        Me.KryptonLabel2.Values.ExtraText = ""
        Me.KryptonLabel2.Values.Image = Nothing
        Me.KryptonLabel2.Values.Text = "Number of Rows"
        '
        'NoRowsTextBox
        '
        Me.NoRowsTextBox.Location = New System.Drawing.Point(260, 33)
        Me.NoRowsTextBox.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.NoRowsTextBox.Name = "NoRowsTextBox"
        Me.NoRowsTextBox.Size = New System.Drawing.Size(133, 18)
        Me.NoRowsTextBox.StateCommon.Content.Font = New System.Drawing.Font("Tahoma", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.NoRowsTextBox.StateNormal.Content.Font = New System.Drawing.Font("Tahoma", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.NoRowsTextBox.TabIndex = 1
        Me.NoRowsTextBox.Text = "Default"
        Me.NoRowsTextBox.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.ToolTip1.SetToolTip(Me.NoRowsTextBox, "Enter '1' for the Number of Rows if you want a empty table to type the values in." & _
                "")
        '
        'ToolStripTextBox1
        '
        Me.ToolStripTextBox1.Name = "ToolStripTextBox1"
        Me.ToolStripTextBox1.Size = New System.Drawing.Size(100, 23)
        Me.ToolStripTextBox1.Text = "DD,000.00"
        '
        'ToolStripTextBox2
        '
        Me.ToolStripTextBox2.Name = "ToolStripTextBox2"
        Me.ToolStripTextBox2.Size = New System.Drawing.Size(100, 23)
        Me.ToolStripTextBox2.Text = " .00"
        '
        'FinancialTablesForm
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(8.0!, 16.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(432, 226)
        Me.Controls.Add(Me.KryptonPanel1)
        Me.HelpProvider1.SetHelpKeyword(Me, "Build Spreadsheet Type Table")
        Me.HelpProvider1.SetHelpNavigator(Me, System.Windows.Forms.HelpNavigator.Topic)
        Me.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.MinimumSize = New System.Drawing.Size(450, 269)
        Me.Name = "FinancialTablesForm"
        Me.HelpProvider1.SetShowHelp(Me, True)
        Me.SizeGripStyle = System.Windows.Forms.SizeGripStyle.Hide
        Me.Text = "Build Spreadsheet-Type Table in Word"
        Me.ToolTip1.SetToolTip(Me, "Quickly build a spreadsheet-type table with the selected formatting.  The table w" & _
                "idth automatically adjusts for single & double-sided documents.")
        Me.TopMost = True
        CType(Me.KryptonPanel1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.KryptonPanel1.ResumeLayout(False)
        Me.KryptonPanel1.PerformLayout()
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
