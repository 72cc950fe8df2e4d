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
        Me.Label1.Location = New System.Drawing.Point(12, 9)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(264, 24)
        Me.Label1.TabIndex = 0
        Me.Label1.Text = "Trial Version Expiration Notice"
        '
        'TVExpireTextBox
        '
        Me.TVExpireTextBox.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.TVExpireTextBox.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.TVExpireTextBox.ForeColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.TVExpireTextBox.Location = New System.Drawing.Point(16, 36)
        Me.TVExpireTextBox.Multiline = True
        Me.TVExpireTextBox.Name = "TVExpireTextBox"
        Me.TVExpireTextBox.ReadOnly = True
        Me.TVExpireTextBox.Size = New System.Drawing.Size(256, 133)
        Me.TVExpireTextBox.TabIndex = 1
        '
        'LinkLabel1
        '
        Me.LinkLabel1.AutoSize = True
        Me.LinkLabel1.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LinkLabel1.Location = New System.Drawing.Point(30, 173)
        Me.LinkLabel1.Name = "LinkLabel1"
        Me.LinkLabel1.Size = New System.Drawing.Size(215, 17)
        Me.LinkLabel1.TabIndex = 2
        Me.LinkLabel1.TabStop = True
        Me.LinkLabel1.Text = "www.addinvendor.example"
        '
        'BuyNowButton
        '
        Me.BuyNowButton.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.BuyNowButton.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.BuyNowButton.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.BuyNowButton.ForeColor = System.Drawing.Color.White
        Me.BuyNowButton.Location = New System.Drawing.Point(33, 193)
        Me.BuyNowButton.Name = "BuyNowButton"
        Me.BuyNowButton.Size = New System.Drawing.Size(217, 27)
        Me.BuyNowButton.TabIndex = 3
        Me.BuyNowButton.Text = "Buy Now"
        Me.BuyNowButton.UseVisualStyleBackColor = False
        '
        'EnteRegCodeButton
        '
        Me.EnteRegCodeButton.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.EnteRegCodeButton.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.EnteRegCodeButton.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.EnteRegCodeButton.ForeColor = System.Drawing.Color.White
        Me.EnteRegCodeButton.Location = New System.Drawing.Point(33, 225)
        Me.EnteRegCodeButton.Name = "EnteRegCodeButton"
        Me.EnteRegCodeButton.Size = New System.Drawing.Size(217, 27)
        Me.EnteRegCodeButton.TabIndex = 4
        Me.EnteRegCodeButton.Text = "Enter Registration Code"
        Me.EnteRegCodeButton.UseVisualStyleBackColor = False
        '
        'CloseButton
        '
        Me.CloseButton.Location = New System.Drawing.Point(188, 257)
        Me.CloseButton.Name = "CloseButton"
        Me.CloseButton.Size = New System.Drawing.Size(75, 23)
        Me.CloseButton.TabIndex = 5
        Me.CloseButton.Text = "Close Form"
        Me.CloseButton.UseVisualStyleBackColor = True
        '
        'NoticeCheckBox
        '
        Me.NoticeCheckBox.AutoSize = True
        Me.NoticeCheckBox.Location = New System.Drawing.Point(16, 263)
        Me.NoticeCheckBox.Name = "NoticeCheckBox"
        Me.NoticeCheckBox.Size = New System.Drawing.Size(162, 17)
        Me.NoticeCheckBox.TabIndex = 6
        Me.NoticeCheckBox.Text = "Don't show this notice again."
        Me.NoticeCheckBox.UseVisualStyleBackColor = True
        '
        'TextBox1
        '
        Me.TextBox1.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.TextBox1.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.TextBox1.ForeColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.TextBox1.Location = New System.Drawing.Point(16, 287)
        Me.TextBox1.Multiline = True
        Me.TextBox1.Name = "TextBox1"
        Me.TextBox1.ReadOnly = True
        Me.TextBox1.Size = New System.Drawing.Size(247, 73)
        Me.TextBox1.TabIndex = 7
        Me.TextBox1.Text = resources.GetString("TextBox1.Text")
        '
        'ExpireForm
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.ClientSize = New System.Drawing.Size(277, 363)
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
        Me.MaximumSize = New System.Drawing.Size(293, 397)
        Me.MinimumSize = New System.Drawing.Size(293, 397)
        Me.Name = "ExpireForm"
        Me.SizeGripStyle = System.Windows.Forms.SizeGripStyle.Hide
        Me.Text = "Expiration Notice"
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
