<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class TrialExpirationNotice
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
        Me.Button1 = New System.Windows.Forms.Button()
        Me.TrialVersionTextBox = New System.Windows.Forms.TextBox()
        Me.DaysLeftTextBox = New System.Windows.Forms.TextBox()
        Me.NoticeCheckBox = New System.Windows.Forms.CheckBox()
        Me.EnteRegCodeButton = New System.Windows.Forms.Button()
        Me.BuyNowButton = New System.Windows.Forms.Button()
        Me.LinkLabel1 = New System.Windows.Forms.LinkLabel()
        Me.PictureBox1 = New System.Windows.Forms.PictureBox()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'Button1
        '
        Me.Button1.Location = New System.Drawing.Point(265, 317)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(75, 23)
        Me.Button1.TabIndex = 2
        Me.Button1.Text = "Close Form"
        Me.Button1.UseVisualStyleBackColor = True
        '
        'TrialVersionTextBox
        '
        Me.TrialVersionTextBox.BackColor = System.Drawing.Color.FromArgb(CType(CType(102, Byte), Integer), CType(CType(102, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.TrialVersionTextBox.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.TrialVersionTextBox.Cursor = System.Windows.Forms.Cursors.Default
        Me.TrialVersionTextBox.ForeColor = System.Drawing.Color.White
        Me.TrialVersionTextBox.Location = New System.Drawing.Point(15, 103)
        Me.TrialVersionTextBox.Multiline = True
        Me.TrialVersionTextBox.Name = "TrialVersionTextBox"
        Me.TrialVersionTextBox.Size = New System.Drawing.Size(325, 91)
        Me.TrialVersionTextBox.TabIndex = 4
        '
        'DaysLeftTextBox
        '
        Me.DaysLeftTextBox.BackColor = System.Drawing.Color.FromArgb(CType(CType(102, Byte), Integer), CType(CType(102, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.DaysLeftTextBox.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.DaysLeftTextBox.Cursor = System.Windows.Forms.Cursors.Default
        Me.DaysLeftTextBox.Font = New System.Drawing.Font("Microsoft Sans Serif", 21.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.DaysLeftTextBox.ForeColor = System.Drawing.Color.White
        Me.DaysLeftTextBox.Location = New System.Drawing.Point(14, 278)
        Me.DaysLeftTextBox.Multiline = True
        Me.DaysLeftTextBox.Name = "DaysLeftTextBox"
        Me.DaysLeftTextBox.Size = New System.Drawing.Size(310, 39)
        Me.DaysLeftTextBox.TabIndex = 5
        Me.DaysLeftTextBox.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'NoticeCheckBox
        '
        Me.NoticeCheckBox.AutoSize = True
        Me.NoticeCheckBox.ForeColor = System.Drawing.Color.White
        Me.NoticeCheckBox.Location = New System.Drawing.Point(12, 323)
        Me.NoticeCheckBox.Name = "NoticeCheckBox"
        Me.NoticeCheckBox.Size = New System.Drawing.Size(162, 17)
        Me.NoticeCheckBox.TabIndex = 10
        Me.NoticeCheckBox.Text = "Don't show this notice again."
        Me.NoticeCheckBox.UseVisualStyleBackColor = True
        '
        'EnteRegCodeButton
        '
        Me.EnteRegCodeButton.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.EnteRegCodeButton.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.EnteRegCodeButton.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.EnteRegCodeButton.ForeColor = System.Drawing.Color.White
        Me.EnteRegCodeButton.Location = New System.Drawing.Point(57, 249)
        Me.EnteRegCodeButton.Name = "EnteRegCodeButton"
        Me.EnteRegCodeButton.Size = New System.Drawing.Size(217, 27)
        Me.EnteRegCodeButton.TabIndex = 9
        Me.EnteRegCodeButton.Text = "Enter Registration Code"
        Me.EnteRegCodeButton.UseVisualStyleBackColor = False
        '
        'BuyNowButton
        '
        Me.BuyNowButton.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.BuyNowButton.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.BuyNowButton.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.BuyNowButton.ForeColor = System.Drawing.Color.White
        Me.BuyNowButton.Location = New System.Drawing.Point(57, 217)
        Me.BuyNowButton.Name = "BuyNowButton"
        Me.BuyNowButton.Size = New System.Drawing.Size(217, 27)
        Me.BuyNowButton.TabIndex = 8
        Me.BuyNowButton.Text = "Buy Now"
        Me.BuyNowButton.UseVisualStyleBackColor = False
        '
        'LinkLabel1
        '
        Me.LinkLabel1.AutoSize = True
        Me.LinkLabel1.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LinkLabel1.LinkColor = System.Drawing.Color.Yellow
        Me.LinkLabel1.Location = New System.Drawing.Point(59, 197)
        Me.LinkLabel1.Name = "LinkLabel1"
        Me.LinkLabel1.Size = New System.Drawing.Size(215, 17)
        Me.LinkLabel1.TabIndex = 7
        Me.LinkLabel1.TabStop = True
        Me.LinkLabel1.Text = "www.vendor-site.example"
        '
        'PictureBox1
        '
        Me.PictureBox1.Image = My.Resources.Resources.FRTLogo_web_BluBkgd
        Me.PictureBox1.Location = New System.Drawing.Point(1, 12)
        Me.PictureBox1.Name = "PictureBox1"
        Me.PictureBox1.Size = New System.Drawing.Size(350, 92)
        Me.PictureBox1.TabIndex = 11
        Me.PictureBox1.TabStop = False
        '
        'TrialExpirationNotice
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.FromArgb(CType(CType(102, Byte), Integer), CType(CType(102, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.ClientSize = New System.Drawing.Size(356, 374)
        Me.ControlBox = False
        Me.Controls.Add(Me.PictureBox1)
        Me.Controls.Add(Me.NoticeCheckBox)
        Me.Controls.Add(Me.EnteRegCodeButton)
        Me.Controls.Add(Me.BuyNowButton)
        Me.Controls.Add(Me.LinkLabel1)
        Me.Controls.Add(Me.DaysLeftTextBox)
        Me.Controls.Add(Me.TrialVersionTextBox)
        Me.Controls.Add(Me.Button1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.SizableToolWindow
        Me.MinimumSize = New System.Drawing.Size(360, 377)
        Me.Name = "TrialExpirationNotice"
        Me.SizeGripStyle = System.Windows.Forms.SizeGripStyle.Hide
        Me.Text = "Trial Expiration Notice"
        Me.TopMost = True
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents Button1 As System.Windows.Forms.Button
    Friend WithEvents TrialVersionTextBox As System.Windows.Forms.TextBox
    Friend WithEvents DaysLeftTextBox As System.Windows.Forms.TextBox
    Friend WithEvents NoticeCheckBox As System.Windows.Forms.CheckBox
    Friend WithEvents EnteRegCodeButton As System.Windows.Forms.Button
    Friend WithEvents BuyNowButton As System.Windows.Forms.Button
    Friend WithEvents LinkLabel1 As System.Windows.Forms.LinkLabel
    Friend WithEvents PictureBox1 As System.Windows.Forms.PictureBox
End Class
