<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class MercuryPay2
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal Disposing As Boolean)
        If Disposing AndAlso DisposeAfterDialog(Me) Then Return
        If Disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(Disposing)
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.Label_txtTerminalID = New System.Windows.Forms.Label()
        Me.txtTerminalID = New System.Windows.Forms.TextBox()
        Me.Label_txtTerminalSerial = New System.Windows.Forms.Label()
        Me.txtTerminalSerial = New System.Windows.Forms.TextBox()
        Me.Label_txtApiKey = New System.Windows.Forms.Label()
        Me.txtApiKey = New System.Windows.Forms.TextBox()
        Me.Label_txtApiPassword = New System.Windows.Forms.Label()
        Me.txtApiPassword = New System.Windows.Forms.TextBox()
        Me.Label_Text2 = New System.Windows.Forms.Label()
        Me.Text2 = New System.Windows.Forms.TextBox()
        Me.Label_TextBox1 = New System.Windows.Forms.Label()
        Me.TextBox1 = New System.Windows.Forms.TextBox()
        Me.Label_TextAmount = New System.Windows.Forms.Label()
        Me.TextAmount = New System.Windows.Forms.TextBox()
        Me.Label_txtRefNum = New System.Windows.Forms.Label()
        Me.txtRefNum = New System.Windows.Forms.TextBox()
        Me.Button17 = New System.Windows.Forms.Button()
        Me.Button13 = New System.Windows.Forms.Button()
        Me.Button19 = New System.Windows.Forms.Button()
        Me.Button2 = New System.Windows.Forms.Button()
        Me.Button9 = New System.Windows.Forms.Button()
        Me.Button3 = New System.Windows.Forms.Button()
        Me.Button21 = New System.Windows.Forms.Button()
        Me.Button22 = New System.Windows.Forms.Button()
        Me.Button8 = New System.Windows.Forms.Button()
        Me.Button1 = New System.Windows.Forms.Button()
        Me.Button4 = New System.Windows.Forms.Button()
        Me.Button6 = New System.Windows.Forms.Button()
        Me.Button7 = New System.Windows.Forms.Button()
        Me.SuspendLayout()
        '
        'Label_txtTerminalID
        '
        Me.Label_txtTerminalID.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label_txtTerminalID.Location = New System.Drawing.Point(12, 15)
        Me.Label_txtTerminalID.Name = "Label_txtTerminalID"
        Me.Label_txtTerminalID.Size = New System.Drawing.Size(150, 18)
        Me.Label_txtTerminalID.Text = "TerminalID:"
        '
        'txtTerminalID
        '
        Me.txtTerminalID.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtTerminalID.Location = New System.Drawing.Point(168, 12)
        Me.txtTerminalID.Name = "txtTerminalID"
        Me.txtTerminalID.Size = New System.Drawing.Size(380, 23)
        Me.txtTerminalID.TabIndex = 0
        '
        'Label_txtTerminalSerial
        '
        Me.Label_txtTerminalSerial.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label_txtTerminalSerial.Location = New System.Drawing.Point(12, 45)
        Me.Label_txtTerminalSerial.Name = "Label_txtTerminalSerial"
        Me.Label_txtTerminalSerial.Size = New System.Drawing.Size(150, 18)
        Me.Label_txtTerminalSerial.Text = "TerminalSerial:"
        '
        'txtTerminalSerial
        '
        Me.txtTerminalSerial.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtTerminalSerial.Location = New System.Drawing.Point(168, 42)
        Me.txtTerminalSerial.Name = "txtTerminalSerial"
        Me.txtTerminalSerial.Size = New System.Drawing.Size(380, 23)
        Me.txtTerminalSerial.TabIndex = 1
        '
        'Label_txtApiKey
        '
        Me.Label_txtApiKey.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label_txtApiKey.Location = New System.Drawing.Point(12, 75)
        Me.Label_txtApiKey.Name = "Label_txtApiKey"
        Me.Label_txtApiKey.Size = New System.Drawing.Size(150, 18)
        Me.Label_txtApiKey.Text = "ApiKey:"
        '
        'txtApiKey
        '
        Me.txtApiKey.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtApiKey.Location = New System.Drawing.Point(168, 72)
        Me.txtApiKey.Name = "txtApiKey"
        Me.txtApiKey.Size = New System.Drawing.Size(380, 23)
        Me.txtApiKey.TabIndex = 2
        '
        'Label_txtApiPassword
        '
        Me.Label_txtApiPassword.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label_txtApiPassword.Location = New System.Drawing.Point(12, 105)
        Me.Label_txtApiPassword.Name = "Label_txtApiPassword"
        Me.Label_txtApiPassword.Size = New System.Drawing.Size(150, 18)
        Me.Label_txtApiPassword.Text = "ApiPassword:"
        '
        'txtApiPassword
        '
        Me.txtApiPassword.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtApiPassword.Location = New System.Drawing.Point(168, 102)
        Me.txtApiPassword.Name = "txtApiPassword"
        Me.txtApiPassword.Size = New System.Drawing.Size(380, 23)
        Me.txtApiPassword.TabIndex = 3
        Me.txtApiPassword.PasswordChar = Global.Microsoft.VisualBasic.ChrW(42)
        '
        'Label_Text2
        '
        Me.Label_Text2.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label_Text2.Location = New System.Drawing.Point(12, 135)
        Me.Label_Text2.Name = "Label_Text2"
        Me.Label_Text2.Size = New System.Drawing.Size(150, 18)
        Me.Label_Text2.Text = "Operator:"
        '
        'Text2
        '
        Me.Text2.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Text2.Location = New System.Drawing.Point(168, 132)
        Me.Text2.Name = "Text2"
        Me.Text2.Size = New System.Drawing.Size(380, 23)
        Me.Text2.TabIndex = 4
        Me.Text2.ReadOnly = True
        '
        'Label_TextBox1
        '
        Me.Label_TextBox1.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label_TextBox1.Location = New System.Drawing.Point(12, 165)
        Me.Label_TextBox1.Name = "Label_TextBox1"
        Me.Label_TextBox1.Size = New System.Drawing.Size(150, 18)
        Me.Label_TextBox1.Text = "Invoice #:"
        '
        'TextBox1
        '
        Me.TextBox1.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox1.Location = New System.Drawing.Point(168, 162)
        Me.TextBox1.Name = "TextBox1"
        Me.TextBox1.Size = New System.Drawing.Size(380, 23)
        Me.TextBox1.TabIndex = 5
        Me.TextBox1.ReadOnly = True
        '
        'Label_TextAmount
        '
        Me.Label_TextAmount.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label_TextAmount.Location = New System.Drawing.Point(12, 195)
        Me.Label_TextAmount.Name = "Label_TextAmount"
        Me.Label_TextAmount.Size = New System.Drawing.Size(150, 18)
        Me.Label_TextAmount.Text = "Amount:"
        '
        'TextAmount
        '
        Me.TextAmount.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextAmount.Location = New System.Drawing.Point(168, 192)
        Me.TextAmount.Name = "TextAmount"
        Me.TextAmount.Size = New System.Drawing.Size(380, 23)
        Me.TextAmount.TabIndex = 6
        Me.TextAmount.ReadOnly = True
        '
        'Label_txtRefNum
        '
        Me.Label_txtRefNum.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label_txtRefNum.Location = New System.Drawing.Point(12, 225)
        Me.Label_txtRefNum.Name = "Label_txtRefNum"
        Me.Label_txtRefNum.Size = New System.Drawing.Size(150, 18)
        Me.Label_txtRefNum.Text = "Ref# (refund, void):"
        '
        'txtRefNum
        '
        Me.txtRefNum.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtRefNum.Location = New System.Drawing.Point(168, 222)
        Me.txtRefNum.Name = "txtRefNum"
        Me.txtRefNum.Size = New System.Drawing.Size(380, 23)
        Me.txtRefNum.TabIndex = 7
        '
        'Button17
        '
        Me.Button17.BackColor = System.Drawing.Color.SteelBlue
        Me.Button17.BackgroundImage = My.Resources.Resources.Button5
        Me.Button17.FlatAppearance.BorderColor = System.Drawing.Color.White
        Me.Button17.FlatAppearance.BorderSize = 0
        Me.Button17.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Button17.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button17.ForeColor = System.Drawing.Color.White
        Me.Button17.Location = New System.Drawing.Point(12, 260)
        Me.Button17.Name = "Button17"
        Me.Button17.Size = New System.Drawing.Size(100, 60)
        Me.Button17.TabIndex = 8
        Me.Button17.Text = "Credit Sale"
        Me.Button17.UseVisualStyleBackColor = False
        '
        'Button13
        '
        Me.Button13.BackColor = System.Drawing.Color.SteelBlue
        Me.Button13.BackgroundImage = My.Resources.Resources.Button5
        Me.Button13.FlatAppearance.BorderColor = System.Drawing.Color.White
        Me.Button13.FlatAppearance.BorderSize = 0
        Me.Button13.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Button13.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button13.ForeColor = System.Drawing.Color.White
        Me.Button13.Location = New System.Drawing.Point(120, 260)
        Me.Button13.Name = "Button13"
        Me.Button13.Size = New System.Drawing.Size(100, 60)
        Me.Button13.TabIndex = 9
        Me.Button13.Text = "Debit Sale"
        Me.Button13.UseVisualStyleBackColor = False
        '
        'Button19
        '
        Me.Button19.BackColor = System.Drawing.Color.SteelBlue
        Me.Button19.BackgroundImage = My.Resources.Resources.Button5
        Me.Button19.FlatAppearance.BorderColor = System.Drawing.Color.White
        Me.Button19.FlatAppearance.BorderSize = 0
        Me.Button19.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Button19.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button19.ForeColor = System.Drawing.Color.White
        Me.Button19.Location = New System.Drawing.Point(228, 260)
        Me.Button19.Name = "Button19"
        Me.Button19.Size = New System.Drawing.Size(100, 60)
        Me.Button19.TabIndex = 10
        Me.Button19.Text = "Credit Refund"
        Me.Button19.UseVisualStyleBackColor = False
        '
        'Button2
        '
        Me.Button2.BackColor = System.Drawing.Color.SteelBlue
        Me.Button2.BackgroundImage = My.Resources.Resources.Button5
        Me.Button2.FlatAppearance.BorderColor = System.Drawing.Color.White
        Me.Button2.FlatAppearance.BorderSize = 0
        Me.Button2.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Button2.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button2.ForeColor = System.Drawing.Color.White
        Me.Button2.Location = New System.Drawing.Point(336, 260)
        Me.Button2.Name = "Button2"
        Me.Button2.Size = New System.Drawing.Size(100, 60)
        Me.Button2.TabIndex = 11
        Me.Button2.Text = "Debit Refund"
        Me.Button2.UseVisualStyleBackColor = False
        '
        'Button9
        '
        Me.Button9.BackColor = System.Drawing.Color.SteelBlue
        Me.Button9.BackgroundImage = My.Resources.Resources.Button5
        Me.Button9.FlatAppearance.BorderColor = System.Drawing.Color.White
        Me.Button9.FlatAppearance.BorderSize = 0
        Me.Button9.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Button9.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button9.ForeColor = System.Drawing.Color.White
        Me.Button9.Location = New System.Drawing.Point(444, 260)
        Me.Button9.Name = "Button9"
        Me.Button9.Size = New System.Drawing.Size(100, 60)
        Me.Button9.TabIndex = 12
        Me.Button9.Text = "Credit Void"
        Me.Button9.UseVisualStyleBackColor = False
        '
        'Button3
        '
        Me.Button3.BackColor = System.Drawing.Color.SteelBlue
        Me.Button3.BackgroundImage = My.Resources.Resources.Button5
        Me.Button3.FlatAppearance.BorderColor = System.Drawing.Color.White
        Me.Button3.FlatAppearance.BorderSize = 0
        Me.Button3.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Button3.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button3.ForeColor = System.Drawing.Color.White
        Me.Button3.Location = New System.Drawing.Point(12, 328)
        Me.Button3.Name = "Button3"
        Me.Button3.Size = New System.Drawing.Size(100, 60)
        Me.Button3.TabIndex = 13
        Me.Button3.Text = "Save Terminal"
        Me.Button3.UseVisualStyleBackColor = False
        '
        'Button21
        '
        Me.Button21.BackColor = System.Drawing.Color.SteelBlue
        Me.Button21.BackgroundImage = My.Resources.Resources.Button5
        Me.Button21.FlatAppearance.BorderColor = System.Drawing.Color.White
        Me.Button21.FlatAppearance.BorderSize = 0
        Me.Button21.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Button21.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button21.ForeColor = System.Drawing.Color.White
        Me.Button21.Location = New System.Drawing.Point(120, 328)
        Me.Button21.Name = "Button21"
        Me.Button21.Size = New System.Drawing.Size(100, 60)
        Me.Button21.TabIndex = 14
        Me.Button21.Text = "Change Processor"
        Me.Button21.UseVisualStyleBackColor = False
        '
        'Button22
        '
        Me.Button22.BackColor = System.Drawing.Color.SteelBlue
        Me.Button22.BackgroundImage = My.Resources.Resources.Button5
        Me.Button22.FlatAppearance.BorderColor = System.Drawing.Color.White
        Me.Button22.FlatAppearance.BorderSize = 0
        Me.Button22.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Button22.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button22.ForeColor = System.Drawing.Color.White
        Me.Button22.Location = New System.Drawing.Point(228, 328)
        Me.Button22.Name = "Button22"
        Me.Button22.Size = New System.Drawing.Size(100, 60)
        Me.Button22.TabIndex = 15
        Me.Button22.Text = "Cancel"
        Me.Button22.UseVisualStyleBackColor = False
        '
        'Button8
        '
        Me.Button8.BackColor = System.Drawing.Color.SteelBlue
        Me.Button8.BackgroundImage = My.Resources.Resources.Button5
        Me.Button8.FlatAppearance.BorderColor = System.Drawing.Color.White
        Me.Button8.FlatAppearance.BorderSize = 0
        Me.Button8.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Button8.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button8.ForeColor = System.Drawing.Color.White
        Me.Button8.Location = New System.Drawing.Point(336, 328)
        Me.Button8.Name = "Button8"
        Me.Button8.Size = New System.Drawing.Size(100, 60)
        Me.Button8.TabIndex = 16
        Me.Button8.Text = "Gift Card Sale"
        Me.Button8.UseVisualStyleBackColor = False
        '
        'Button1
        '
        Me.Button1.BackColor = System.Drawing.Color.SteelBlue
        Me.Button1.BackgroundImage = My.Resources.Resources.Button5
        Me.Button1.FlatAppearance.BorderColor = System.Drawing.Color.White
        Me.Button1.FlatAppearance.BorderSize = 0
        Me.Button1.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Button1.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button1.ForeColor = System.Drawing.Color.White
        Me.Button1.Location = New System.Drawing.Point(444, 328)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(100, 60)
        Me.Button1.TabIndex = 17
        Me.Button1.Text = "Gift Card Issue"
        Me.Button1.UseVisualStyleBackColor = False
        '
        'Button4
        '
        Me.Button4.BackColor = System.Drawing.Color.SteelBlue
        Me.Button4.BackgroundImage = My.Resources.Resources.Button5
        Me.Button4.FlatAppearance.BorderColor = System.Drawing.Color.White
        Me.Button4.FlatAppearance.BorderSize = 0
        Me.Button4.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Button4.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button4.ForeColor = System.Drawing.Color.White
        Me.Button4.Location = New System.Drawing.Point(12, 396)
        Me.Button4.Name = "Button4"
        Me.Button4.Size = New System.Drawing.Size(100, 60)
        Me.Button4.TabIndex = 18
        Me.Button4.Text = "Gift Card Balance"
        Me.Button4.UseVisualStyleBackColor = False
        '
        'Button6
        '
        Me.Button6.BackColor = System.Drawing.Color.SteelBlue
        Me.Button6.BackgroundImage = My.Resources.Resources.Button5
        Me.Button6.FlatAppearance.BorderColor = System.Drawing.Color.White
        Me.Button6.FlatAppearance.BorderSize = 0
        Me.Button6.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Button6.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button6.ForeColor = System.Drawing.Color.White
        Me.Button6.Location = New System.Drawing.Point(120, 396)
        Me.Button6.Name = "Button6"
        Me.Button6.Size = New System.Drawing.Size(100, 60)
        Me.Button6.TabIndex = 19
        Me.Button6.Text = "Gift Card Add Value"
        Me.Button6.UseVisualStyleBackColor = False
        '
        'Button7
        '
        Me.Button7.BackColor = System.Drawing.Color.SteelBlue
        Me.Button7.BackgroundImage = My.Resources.Resources.Button5
        Me.Button7.FlatAppearance.BorderColor = System.Drawing.Color.White
        Me.Button7.FlatAppearance.BorderSize = 0
        Me.Button7.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Button7.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button7.ForeColor = System.Drawing.Color.White
        Me.Button7.Location = New System.Drawing.Point(228, 396)
        Me.Button7.Name = "Button7"
        Me.Button7.Size = New System.Drawing.Size(100, 60)
        Me.Button7.TabIndex = 20
        Me.Button7.Text = "Gift Card Refund"
        Me.Button7.UseVisualStyleBackColor = False
        '
        'MercuryPay2
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 14.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.None
        Me.BackColor = System.Drawing.Color.FromArgb(CType(CType(229, Byte), Integer), CType(CType(236, Byte), Integer), CType(CType(244, Byte), Integer))
        Me.ClientSize = New System.Drawing.Size(560, 468)
        Me.Controls.Add(Me.Button7)
        Me.Controls.Add(Me.Button6)
        Me.Controls.Add(Me.Button4)
        Me.Controls.Add(Me.Button1)
        Me.Controls.Add(Me.Button8)
        Me.Controls.Add(Me.Button22)
        Me.Controls.Add(Me.Button21)
        Me.Controls.Add(Me.Button3)
        Me.Controls.Add(Me.Button9)
        Me.Controls.Add(Me.Button2)
        Me.Controls.Add(Me.Button19)
        Me.Controls.Add(Me.Button13)
        Me.Controls.Add(Me.Button17)
        Me.Controls.Add(Me.Label_txtRefNum)
        Me.Controls.Add(Me.txtRefNum)
        Me.Controls.Add(Me.Label_TextAmount)
        Me.Controls.Add(Me.TextAmount)
        Me.Controls.Add(Me.Label_TextBox1)
        Me.Controls.Add(Me.TextBox1)
        Me.Controls.Add(Me.Label_Text2)
        Me.Controls.Add(Me.Text2)
        Me.Controls.Add(Me.Label_txtApiPassword)
        Me.Controls.Add(Me.txtApiPassword)
        Me.Controls.Add(Me.Label_txtApiKey)
        Me.Controls.Add(Me.txtApiKey)
        Me.Controls.Add(Me.Label_txtTerminalSerial)
        Me.Controls.Add(Me.txtTerminalSerial)
        Me.Controls.Add(Me.Label_txtTerminalID)
        Me.Controls.Add(Me.txtTerminalID)
        Me.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "MercuryPay2"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Mercury Card Processing (Terminal)"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents Label_txtTerminalID As System.Windows.Forms.Label
    Friend WithEvents txtTerminalID As System.Windows.Forms.TextBox
    Friend WithEvents Label_txtTerminalSerial As System.Windows.Forms.Label
    Friend WithEvents txtTerminalSerial As System.Windows.Forms.TextBox
    Friend WithEvents Label_txtApiKey As System.Windows.Forms.Label
    Friend WithEvents txtApiKey As System.Windows.Forms.TextBox
    Friend WithEvents Label_txtApiPassword As System.Windows.Forms.Label
    Friend WithEvents txtApiPassword As System.Windows.Forms.TextBox
    Friend WithEvents Label_Text2 As System.Windows.Forms.Label
    Friend WithEvents Text2 As System.Windows.Forms.TextBox
    Friend WithEvents Label_TextBox1 As System.Windows.Forms.Label
    Friend WithEvents TextBox1 As System.Windows.Forms.TextBox
    Friend WithEvents Label_TextAmount As System.Windows.Forms.Label
    Friend WithEvents TextAmount As System.Windows.Forms.TextBox
    Friend WithEvents Label_txtRefNum As System.Windows.Forms.Label
    Friend WithEvents txtRefNum As System.Windows.Forms.TextBox
    Friend WithEvents Button17 As System.Windows.Forms.Button
    Friend WithEvents Button13 As System.Windows.Forms.Button
    Friend WithEvents Button19 As System.Windows.Forms.Button
    Friend WithEvents Button2 As System.Windows.Forms.Button
    Friend WithEvents Button9 As System.Windows.Forms.Button
    Friend WithEvents Button3 As System.Windows.Forms.Button
    Friend WithEvents Button21 As System.Windows.Forms.Button
    Friend WithEvents Button22 As System.Windows.Forms.Button
    Friend WithEvents Button8 As System.Windows.Forms.Button
    Friend WithEvents Button1 As System.Windows.Forms.Button
    Friend WithEvents Button4 As System.Windows.Forms.Button
    Friend WithEvents Button6 As System.Windows.Forms.Button
    Friend WithEvents Button7 As System.Windows.Forms.Button
End Class
