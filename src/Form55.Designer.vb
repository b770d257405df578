<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Form55
#Region "Windows Form Designer generated code "
	<System.Diagnostics.DebuggerNonUserCode()> Public Sub New()
		MyBase.New()
		'This call is required by the Windows Form Designer.
		InitializeComponent()
	End Sub
	'Form overrides dispose to clean up the component list.
	<System.Diagnostics.DebuggerNonUserCode()> Protected Overloads Overrides Sub Dispose(ByVal Disposing As Boolean)
		If Disposing Then
			If Not components Is Nothing Then
				components.Dispose()
			End If
		End If
		MyBase.Dispose(Disposing)
	End Sub
	'Required by the Windows Form Designer
	Private components As System.ComponentModel.IContainer
	Public ToolTip1 As System.Windows.Forms.ToolTip
	Public WithEvents List1 As System.Windows.Forms.ListBox
	Public WithEvents Text3 As System.Windows.Forms.TextBox
	Public WithEvents Label17 As System.Windows.Forms.Label
	Public WithEvents Label16 As System.Windows.Forms.Label
	Public WithEvents ImgUnOpt2 As System.Windows.Forms.PictureBox
	Public WithEvents Label1 As System.Windows.Forms.Label
	Public WithEvents Label3 As System.Windows.Forms.Label
	Public WithEvents Label2 As System.Windows.Forms.Label
	Public WithEvents ImgOpt2 As System.Windows.Forms.PictureBox
	Public WithEvents ImgOpt1 As System.Windows.Forms.PictureBox
	Public WithEvents ImgUnOpt1 As System.Windows.Forms.PictureBox
	'NOTE: The following procedure is required by the Windows Form Designer
	'It can be modified using the Windows Form Designer.
	'Do not modify it using the code editor.
	<System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
Me.components = New System.ComponentModel.Container
Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Form55))
Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
Me.List1 = New System.Windows.Forms.ListBox
Me.Text3 = New System.Windows.Forms.TextBox
Me.Label17 = New System.Windows.Forms.Label
Me.Label16 = New System.Windows.Forms.Label
Me.ImgUnOpt2 = New System.Windows.Forms.PictureBox
Me.Label1 = New System.Windows.Forms.Label
Me.Label3 = New System.Windows.Forms.Label
Me.Label2 = New System.Windows.Forms.Label
Me.ImgOpt2 = New System.Windows.Forms.PictureBox
Me.ImgOpt1 = New System.Windows.Forms.PictureBox
Me.ImgUnOpt1 = New System.Windows.Forms.PictureBox
Me.Button4 = New System.Windows.Forms.Button
Me.Button3 = New System.Windows.Forms.Button
Me.Button17 = New System.Windows.Forms.Button
CType(Me.ImgUnOpt2, System.ComponentModel.ISupportInitialize).BeginInit()
CType(Me.ImgOpt2, System.ComponentModel.ISupportInitialize).BeginInit()
CType(Me.ImgOpt1, System.ComponentModel.ISupportInitialize).BeginInit()
CType(Me.ImgUnOpt1, System.ComponentModel.ISupportInitialize).BeginInit()
Me.SuspendLayout()
'
'List1
'
Me.List1.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer))
Me.List1.Cursor = System.Windows.Forms.Cursors.Default
Me.List1.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
Me.List1.ForeColor = System.Drawing.Color.Black
Me.List1.ItemHeight = 16
Me.List1.Location = New System.Drawing.Point(24, 16)
Me.List1.Name = "List1"
Me.List1.RightToLeft = System.Windows.Forms.RightToLeft.No
Me.List1.Size = New System.Drawing.Size(185, 276)
Me.List1.TabIndex = 3
'
'Text3
'
Me.Text3.AcceptsReturn = True
Me.Text3.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer))
Me.Text3.Cursor = System.Windows.Forms.Cursors.IBeam
Me.Text3.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
Me.Text3.ForeColor = System.Drawing.Color.Black
Me.Text3.Location = New System.Drawing.Point(80, 384)
Me.Text3.MaxLength = 0
Me.Text3.Name = "Text3"
Me.Text3.RightToLeft = System.Windows.Forms.RightToLeft.No
Me.Text3.Size = New System.Drawing.Size(129, 21)
Me.Text3.TabIndex = 0
'
'Label17
'
Me.Label17.BackColor = System.Drawing.Color.FromArgb(CType(CType(229, Byte), Integer), CType(CType(236, Byte), Integer), CType(CType(244, Byte), Integer))
Me.Label17.Cursor = System.Windows.Forms.Cursors.Default
Me.Label17.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
Me.Label17.ForeColor = System.Drawing.SystemColors.ControlText
Me.Label17.Location = New System.Drawing.Point(160, 304)
Me.Label17.Name = "Label17"
Me.Label17.RightToLeft = System.Windows.Forms.RightToLeft.No
Me.Label17.Size = New System.Drawing.Size(65, 17)
Me.Label17.TabIndex = 6
Me.Label17.Text = "Pickup"
'
'Label16
'
Me.Label16.BackColor = System.Drawing.Color.FromArgb(CType(CType(229, Byte), Integer), CType(CType(236, Byte), Integer), CType(CType(244, Byte), Integer))
Me.Label16.Cursor = System.Windows.Forms.Cursors.Default
Me.Label16.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
Me.Label16.ForeColor = System.Drawing.SystemColors.ControlText
Me.Label16.Location = New System.Drawing.Point(64, 304)
Me.Label16.Name = "Label16"
Me.Label16.RightToLeft = System.Windows.Forms.RightToLeft.No
Me.Label16.Size = New System.Drawing.Size(61, 17)
Me.Label16.TabIndex = 5
Me.Label16.Text = "Delivery"
'
'ImgUnOpt2
'
Me.ImgUnOpt2.Cursor = System.Windows.Forms.Cursors.Default
Me.ImgUnOpt2.Image = CType(resources.GetObject("ImgUnOpt2.Image"), System.Drawing.Image)
Me.ImgUnOpt2.Location = New System.Drawing.Point(128, 296)
Me.ImgUnOpt2.Name = "ImgUnOpt2"
Me.ImgUnOpt2.Size = New System.Drawing.Size(29, 29)
Me.ImgUnOpt2.TabIndex = 10
Me.ImgUnOpt2.TabStop = False
'
'Label1
'
Me.Label1.BackColor = System.Drawing.Color.FromArgb(CType(CType(229, Byte), Integer), CType(CType(236, Byte), Integer), CType(CType(244, Byte), Integer))
Me.Label1.Cursor = System.Windows.Forms.Cursors.Default
Me.Label1.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
Me.Label1.ForeColor = System.Drawing.SystemColors.ControlText
Me.Label1.Location = New System.Drawing.Point(32, 0)
Me.Label1.Name = "Label1"
Me.Label1.RightToLeft = System.Windows.Forms.RightToLeft.No
Me.Label1.Size = New System.Drawing.Size(169, 17)
Me.Label1.TabIndex = 4
Me.Label1.Text = "OPEN ORDERS :"
Me.Label1.TextAlign = System.Drawing.ContentAlignment.TopCenter
'
'Label3
'
Me.Label3.BackColor = System.Drawing.Color.FromArgb(CType(CType(229, Byte), Integer), CType(CType(236, Byte), Integer), CType(CType(244, Byte), Integer))
Me.Label3.Cursor = System.Windows.Forms.Cursors.Default
Me.Label3.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
Me.Label3.ForeColor = System.Drawing.SystemColors.ControlText
Me.Label3.Location = New System.Drawing.Point(16, 384)
Me.Label3.Name = "Label3"
Me.Label3.RightToLeft = System.Windows.Forms.RightToLeft.No
Me.Label3.Size = New System.Drawing.Size(58, 17)
Me.Label3.TabIndex = 2
Me.Label3.Text = "Phone #"
'
'Label2
'
Me.Label2.BackColor = System.Drawing.Color.FromArgb(CType(CType(229, Byte), Integer), CType(CType(236, Byte), Integer), CType(CType(244, Byte), Integer))
Me.Label2.Cursor = System.Windows.Forms.Cursors.Default
Me.Label2.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
Me.Label2.ForeColor = System.Drawing.SystemColors.ControlText
Me.Label2.Location = New System.Drawing.Point(12, 344)
Me.Label2.Name = "Label2"
Me.Label2.RightToLeft = System.Windows.Forms.RightToLeft.No
Me.Label2.Size = New System.Drawing.Size(213, 37)
Me.Label2.TabIndex = 1
Me.Label2.Text = "Please input the guest's phone number to designate a unique order:  "
Me.Label2.TextAlign = System.Drawing.ContentAlignment.TopCenter
'
'ImgOpt2
'
Me.ImgOpt2.Cursor = System.Windows.Forms.Cursors.Default
Me.ImgOpt2.Image = CType(resources.GetObject("ImgOpt2.Image"), System.Drawing.Image)
Me.ImgOpt2.Location = New System.Drawing.Point(128, 296)
Me.ImgOpt2.Name = "ImgOpt2"
Me.ImgOpt2.Size = New System.Drawing.Size(29, 29)
Me.ImgOpt2.TabIndex = 11
Me.ImgOpt2.TabStop = False
Me.ImgOpt2.Visible = False
'
'ImgOpt1
'
Me.ImgOpt1.Cursor = System.Windows.Forms.Cursors.Default
Me.ImgOpt1.Image = CType(resources.GetObject("ImgOpt1.Image"), System.Drawing.Image)
Me.ImgOpt1.Location = New System.Drawing.Point(32, 296)
Me.ImgOpt1.Name = "ImgOpt1"
Me.ImgOpt1.Size = New System.Drawing.Size(29, 29)
Me.ImgOpt1.TabIndex = 12
Me.ImgOpt1.TabStop = False
'
'ImgUnOpt1
'
Me.ImgUnOpt1.Cursor = System.Windows.Forms.Cursors.Default
Me.ImgUnOpt1.Image = CType(resources.GetObject("ImgUnOpt1.Image"), System.Drawing.Image)
Me.ImgUnOpt1.Location = New System.Drawing.Point(32, 296)
Me.ImgUnOpt1.Name = "ImgUnOpt1"
Me.ImgUnOpt1.Size = New System.Drawing.Size(29, 29)
Me.ImgUnOpt1.TabIndex = 13
Me.ImgUnOpt1.TabStop = False
Me.ImgUnOpt1.Visible = False
'
'Button4
'
Me.Button4.BackgroundImage = CType(resources.GetObject("Button4.BackgroundImage"), System.Drawing.Image)
Me.Button4.FlatAppearance.BorderSize = 0
Me.Button4.FlatStyle = System.Windows.Forms.FlatStyle.Flat
Me.Button4.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
Me.Button4.ForeColor = System.Drawing.Color.White
Me.Button4.Location = New System.Drawing.Point(216, 192)
Me.Button4.Name = "Button4"
Me.Button4.Size = New System.Drawing.Size(76, 91)
Me.Button4.TabIndex = 188
Me.Button4.Text = "View Existing Order"
Me.Button4.UseVisualStyleBackColor = True
'
'Button3
'
Me.Button3.BackgroundImage = CType(resources.GetObject("Button3.BackgroundImage"), System.Drawing.Image)
Me.Button3.FlatAppearance.BorderSize = 0
Me.Button3.FlatStyle = System.Windows.Forms.FlatStyle.Flat
Me.Button3.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
Me.Button3.ForeColor = System.Drawing.Color.White
Me.Button3.Location = New System.Drawing.Point(216, 72)
Me.Button3.Name = "Button3"
Me.Button3.Size = New System.Drawing.Size(76, 91)
Me.Button3.TabIndex = 187
Me.Button3.Text = "Add New Order"
Me.Button3.UseVisualStyleBackColor = True
'
'Button17
'
Me.Button17.BackgroundImage = CType(resources.GetObject("Button17.BackgroundImage"), System.Drawing.Image)
Me.Button17.FlatAppearance.BorderColor = System.Drawing.Color.White
Me.Button17.FlatAppearance.BorderSize = 0
Me.Button17.FlatStyle = System.Windows.Forms.FlatStyle.Flat
Me.Button17.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
Me.Button17.ForeColor = System.Drawing.Color.White
Me.Button17.Location = New System.Drawing.Point(232, 344)
Me.Button17.Name = "Button17"
Me.Button17.Size = New System.Drawing.Size(71, 60)
Me.Button17.TabIndex = 208
Me.Button17.Text = "< Back"
Me.Button17.UseVisualStyleBackColor = True
'
'Form55
'
Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 14.0!)
Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.None
Me.BackColor = System.Drawing.Color.FromArgb(CType(CType(229, Byte), Integer), CType(CType(236, Byte), Integer), CType(CType(244, Byte), Integer))
Me.ClientSize = New System.Drawing.Size(308, 410)
Me.ControlBox = False
Me.Controls.Add(Me.Button17)
Me.Controls.Add(Me.Button4)
Me.Controls.Add(Me.Button3)
Me.Controls.Add(Me.List1)
Me.Controls.Add(Me.Text3)
Me.Controls.Add(Me.Label17)
Me.Controls.Add(Me.Label16)
Me.Controls.Add(Me.ImgUnOpt2)
Me.Controls.Add(Me.Label1)
Me.Controls.Add(Me.Label3)
Me.Controls.Add(Me.Label2)
Me.Controls.Add(Me.ImgOpt2)
Me.Controls.Add(Me.ImgOpt1)
Me.Controls.Add(Me.ImgUnOpt1)
Me.Cursor = System.Windows.Forms.Cursors.Default
Me.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
Me.Location = New System.Drawing.Point(224, 29)
Me.MaximizeBox = False
Me.MinimizeBox = False
Me.Name = "Form55"
Me.RightToLeft = System.Windows.Forms.RightToLeft.No
Me.StartPosition = System.Windows.Forms.FormStartPosition.Manual
CType(Me.ImgUnOpt2, System.ComponentModel.ISupportInitialize).EndInit()
CType(Me.ImgOpt2, System.ComponentModel.ISupportInitialize).EndInit()
CType(Me.ImgOpt1, System.ComponentModel.ISupportInitialize).EndInit()
CType(Me.ImgUnOpt1, System.ComponentModel.ISupportInitialize).EndInit()
Me.ResumeLayout(False)
Me.PerformLayout()

End Sub
	Friend WithEvents Button4 As System.Windows.Forms.Button
	Friend WithEvents Button3 As System.Windows.Forms.Button
	Friend WithEvents Button17 As System.Windows.Forms.Button
#End Region 
End Class
