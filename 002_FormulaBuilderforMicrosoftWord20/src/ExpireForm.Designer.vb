<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class ExpireForm
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(ExpireForm))
        Me.Label1 = New System.Windows.Forms.Label()
        Me.TVExpireTextBox = New System.Windows.Forms.TextBox()
        Me.LinkLabel1 = New System.Windows.Forms.LinkLabel()
        Me.BuyNowButton = New System.Windows.Forms.Button()
        Me.EnteRegCodeButton = New System.Windows.Forms.Button()
        Me.CloseButton = New System.Windows.Forms.Button()
        Me.NoticeCheckBox = New System.Windows.Forms.CheckBox()
        Me.TextBox1 = New System.Windows.Forms.TextBox()
        Me.SuspendLayout()
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 14.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.ForeColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.Label1.Location = New System.Drawing.Point(16, 11)
        Me.Label1.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(339, 29)
        Me.Label1.TabIndex = 0
        Me.Label1.Text = "Your Trial Version has Expired"
        '
        'TVExpireTextBox
        '
        Me.TVExpireTextBox.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.TVExpireTextBox.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.TVExpireTextBox.ForeColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.TVExpireTextBox.Location = New System.Drawing.Point(21, 44)
        Me.TVExpireTextBox.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.TVExpireTextBox.Multiline = True
        Me.TVExpireTextBox.Name = "TVExpireTextBox"
        Me.TVExpireTextBox.ReadOnly = True
        Me.TVExpireTextBox.Size = New System.Drawing.Size(341, 164)
        Me.TVExpireTextBox.TabIndex = 1
        '
        'LinkLabel1
        '
        Me.LinkLabel1.AutoSize = True
        Me.LinkLabel1.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LinkLabel1.Location = New System.Drawing.Point(40, 213)
        Me.LinkLabel1.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.LinkLabel1.Name = "LinkLabel1"
        Me.LinkLabel1.Size = New System.Drawing.Size(257, 20)
        Me.LinkLabel1.TabIndex = 2
        Me.LinkLabel1.TabStop = True
        Me.LinkLabel1.Text = "Click Here to Buy Formula Builder Now"
        '
        'BuyNowButton
        '
        Me.BuyNowButton.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.BuyNowButton.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.BuyNowButton.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.BuyNowButton.ForeColor = System.Drawing.Color.White
        Me.BuyNowButton.Location = New System.Drawing.Point(44, 238)
        Me.BuyNowButton.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.BuyNowButton.Name = "BuyNowButton"
        Me.BuyNowButton.Size = New System.Drawing.Size(289, 33)
        Me.BuyNowButton.TabIndex = 3
        Me.BuyNowButton.Text = "Buy Formula Builder Now"
        Me.BuyNowButton.UseVisualStyleBackColor = False
        '
        'EnteRegCodeButton
        '
        Me.EnteRegCodeButton.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.EnteRegCodeButton.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.EnteRegCodeButton.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.EnteRegCodeButton.ForeColor = System.Drawing.Color.White
        Me.EnteRegCodeButton.Location = New System.Drawing.Point(44, 277)
        Me.EnteRegCodeButton.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.EnteRegCodeButton.Name = "EnteRegCodeButton"
        Me.EnteRegCodeButton.Size = New System.Drawing.Size(289, 33)
        Me.EnteRegCodeButton.TabIndex = 4
        Me.EnteRegCodeButton.Text = "Enter Registration Code"
        Me.EnteRegCodeButton.UseVisualStyleBackColor = False
        '
        'CloseButton
        '
        Me.CloseButton.Location = New System.Drawing.Point(251, 316)
        Me.CloseButton.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.CloseButton.Name = "CloseButton"
        Me.CloseButton.Size = New System.Drawing.Size(100, 28)
        Me.CloseButton.TabIndex = 5
        Me.CloseButton.Text = "Close"
        Me.CloseButton.UseVisualStyleBackColor = True
        '
        'NoticeCheckBox
        '
        Me.NoticeCheckBox.AutoSize = True
        Me.NoticeCheckBox.Location = New System.Drawing.Point(21, 324)
        Me.NoticeCheckBox.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.NoticeCheckBox.Name = "NoticeCheckBox"
        Me.NoticeCheckBox.Size = New System.Drawing.Size(210, 21)
        Me.NoticeCheckBox.TabIndex = 6
        Me.NoticeCheckBox.Text = "Show Notice When Program Loads"
        Me.NoticeCheckBox.UseVisualStyleBackColor = True
        '
        'TextBox1
        '
        Me.TextBox1.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.TextBox1.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.TextBox1.ForeColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.TextBox1.Location = New System.Drawing.Point(21, 353)
        Me.TextBox1.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.TextBox1.Multiline = True
        Me.TextBox1.Name = "TextBox1"
        Me.TextBox1.ReadOnly = True
        Me.TextBox1.Size = New System.Drawing.Size(329, 90)
        Me.TextBox1.TabIndex = 7
        Me.TextBox1.Text = resources.GetString("TextBox1.Text")
        '
        'ExpireForm
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(8.0!, 16.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.ClientSize = New System.Drawing.Size(379, 453)
        Me.ControlBox = False
        Me.Controls.Add(Me.TextBox1)
        Me.Controls.Add(Me.NoticeCheckBox)
        Me.Controls.Add(Me.CloseButton)
        Me.Controls.Add(Me.EnteRegCodeButton)
        Me.Controls.Add(Me.BuyNowButton)
        Me.Controls.Add(Me.LinkLabel1)
        Me.Controls.Add(Me.TVExpireTextBox)
        Me.Controls.Add(Me.Label1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.SizableToolWindow
        Me.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.MaximumSize = New System.Drawing.Size(385, 481)
        Me.MinimumSize = New System.Drawing.Size(385, 481)
        Me.Name = "ExpireForm"
        Me.SizeGripStyle = System.Windows.Forms.SizeGripStyle.Hide
        Me.Text = "FRT - Trial Version has Expired"
        Me.TopMost = True
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents TVExpireTextBox As System.Windows.Forms.TextBox
    Friend WithEvents LinkLabel1 As System.Windows.Forms.LinkLabel
    Friend WithEvents BuyNowButton As System.Windows.Forms.Button
    Friend WithEvents EnteRegCodeButton As System.Windows.Forms.Button
    Friend WithEvents CloseButton As System.Windows.Forms.Button
    Friend WithEvents NoticeCheckBox As System.Windows.Forms.CheckBox
    Friend WithEvents TextBox1 As System.Windows.Forms.TextBox
End Class
