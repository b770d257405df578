<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Form6
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal Disposing As Boolean)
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
        Me.List1 = New System.Windows.Forms.ListBox()
        Me.List3 = New System.Windows.Forms.ListBox()
        Me.List2 = New System.Windows.Forms.ListBox()
        Me.List7 = New System.Windows.Forms.ListBox()
        Me.List8 = New System.Windows.Forms.ListBox()
        Me.l4 = New System.Windows.Forms.Label()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.Label19 = New System.Windows.Forms.Label()
        Me.Label20 = New System.Windows.Forms.Label()
        Me.Label13 = New System.Windows.Forms.Label()
        Me.Image8 = New System.Windows.Forms.PictureBox()
        CType(Me.Image8, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'List1
        '
        Me.List1.Font = New System.Drawing.Font("Courier New", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.List1.IntegralHeight = False
        Me.List1.Location = New System.Drawing.Point(12, 180)
        Me.List1.Name = "List1"
        Me.List1.Size = New System.Drawing.Size(50, 380)
        Me.List1.TabIndex = 0
        '
        'List3
        '
        Me.List3.Font = New System.Drawing.Font("Courier New", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.List3.IntegralHeight = False
        Me.List3.Location = New System.Drawing.Point(66, 180)
        Me.List3.Name = "List3"
        Me.List3.Size = New System.Drawing.Size(150, 380)
        Me.List3.TabIndex = 0
        '
        'List2
        '
        Me.List2.Font = New System.Drawing.Font("Courier New", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.List2.IntegralHeight = False
        Me.List2.Location = New System.Drawing.Point(220, 180)
        Me.List2.Name = "List2"
        Me.List2.Size = New System.Drawing.Size(380, 380)
        Me.List2.TabIndex = 0
        '
        'List7
        '
        Me.List7.Font = New System.Drawing.Font("Courier New", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.List7.IntegralHeight = False
        Me.List7.Location = New System.Drawing.Point(604, 180)
        Me.List7.Name = "List7"
        Me.List7.Size = New System.Drawing.Size(60, 380)
        Me.List7.TabIndex = 0
        '
        'List8
        '
        Me.List8.Font = New System.Drawing.Font("Courier New", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.List8.IntegralHeight = False
        Me.List8.Location = New System.Drawing.Point(668, 180)
        Me.List8.Name = "List8"
        Me.List8.Size = New System.Drawing.Size(100, 380)
        Me.List8.TabIndex = 0
        '
        'l4
        '
        Me.l4.Font = New System.Drawing.Font("Courier New", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.l4.Location = New System.Drawing.Point(12, 120)
        Me.l4.Name = "l4"
        Me.l4.Size = New System.Drawing.Size(300, 20)
        Me.l4.TabIndex = 0
        Me.l4.Text = "Register ID: "
        '
        'Label7
        '
        Me.Label7.Font = New System.Drawing.Font("Courier New", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label7.Location = New System.Drawing.Point(12, 150)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(300, 20)
        Me.Label7.TabIndex = 0
        Me.Label7.Text = "Page # 1"
        '
        'Label11
        '
        Me.Label11.Font = New System.Drawing.Font("Courier New", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label11.Location = New System.Drawing.Point(468, 570)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(300, 20)
        Me.Label11.TabIndex = 0
        Me.Label11.Text = ""
        '
        'Label12
        '
        Me.Label12.Font = New System.Drawing.Font("Courier New", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label12.Location = New System.Drawing.Point(468, 592)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(300, 20)
        Me.Label12.TabIndex = 0
        Me.Label12.Text = ""
        '
        'Label10
        '
        Me.Label10.Font = New System.Drawing.Font("Courier New", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label10.Location = New System.Drawing.Point(468, 614)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(300, 20)
        Me.Label10.TabIndex = 0
        Me.Label10.Text = "TOTAL: "
        '
        'Label19
        '
        Me.Label19.Font = New System.Drawing.Font("Courier New", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label19.Location = New System.Drawing.Point(468, 636)
        Me.Label19.Name = "Label19"
        Me.Label19.Size = New System.Drawing.Size(300, 20)
        Me.Label19.TabIndex = 0
        Me.Label19.Text = ""
        '
        'Label20
        '
        Me.Label20.Font = New System.Drawing.Font("Courier New", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label20.Location = New System.Drawing.Point(468, 658)
        Me.Label20.Name = "Label20"
        Me.Label20.Size = New System.Drawing.Size(300, 20)
        Me.Label20.TabIndex = 0
        Me.Label20.Text = ""
        '
        'Label13
        '
        Me.Label13.Font = New System.Drawing.Font("Courier New", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label13.Location = New System.Drawing.Point(12, 700)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(400, 20)
        Me.Label13.TabIndex = 0
        Me.Label13.Text = ""
        '
        'Image8
        '
        Me.Image8.Location = New System.Drawing.Point(648, 12)
        Me.Image8.Name = "Image8"
        Me.Image8.Size = New System.Drawing.Size(120, 100)
        Me.Image8.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.Image8.TabIndex = 0
        Me.Image8.TabStop = False
        Me.Image8.Visible = False
        '
        'Form6
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 14.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.None
        Me.BackColor = System.Drawing.Color.White
        Me.ClientSize = New System.Drawing.Size(780, 740)
        Me.Controls.Add(Me.Image8)
        Me.Controls.Add(Me.Label13)
        Me.Controls.Add(Me.Label20)
        Me.Controls.Add(Me.Label19)
        Me.Controls.Add(Me.Label10)
        Me.Controls.Add(Me.Label12)
        Me.Controls.Add(Me.Label11)
        Me.Controls.Add(Me.Label7)
        Me.Controls.Add(Me.l4)
        Me.Controls.Add(Me.List8)
        Me.Controls.Add(Me.List7)
        Me.Controls.Add(Me.List2)
        Me.Controls.Add(Me.List3)
        Me.Controls.Add(Me.List1)
        Me.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Name = "Form6"
        Me.ShowInTaskbar = False
        Me.Text = "Invoice"
        CType(Me.Image8, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents List1 As System.Windows.Forms.ListBox
    Friend WithEvents List3 As System.Windows.Forms.ListBox
    Friend WithEvents List2 As System.Windows.Forms.ListBox
    Friend WithEvents List7 As System.Windows.Forms.ListBox
    Friend WithEvents List8 As System.Windows.Forms.ListBox
    Friend WithEvents l4 As System.Windows.Forms.Label
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents Label19 As System.Windows.Forms.Label
    Friend WithEvents Label20 As System.Windows.Forms.Label
    Friend WithEvents Label13 As System.Windows.Forms.Label
    Friend WithEvents Image8 As System.Windows.Forms.PictureBox
End Class
