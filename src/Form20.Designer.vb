<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Form20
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
	Public WithEvents Text5 As System.Windows.Forms.TextBox
	Public WithEvents List5 As System.Windows.Forms.ListBox
	Public WithEvents List4 As System.Windows.Forms.ListBox
	Public WithEvents List3 As System.Windows.Forms.ListBox
	Public WithEvents List2 As System.Windows.Forms.ListBox
	Public WithEvents Text4 As System.Windows.Forms.TextBox
	Public WithEvents Text3 As System.Windows.Forms.TextBox
	Public WithEvents Text2 As System.Windows.Forms.TextBox
	Public WithEvents Text1 As System.Windows.Forms.TextBox
	Public WithEvents Label5 As System.Windows.Forms.Label
	Public WithEvents Label4 As System.Windows.Forms.Label
	Public WithEvents Label3 As System.Windows.Forms.Label
	Public WithEvents Label2 As System.Windows.Forms.Label
	Public WithEvents Label1 As System.Windows.Forms.Label
	Public WithEvents Label6 As System.Windows.Forms.Label
	'NOTE: The following procedure is required by the Windows Form Designer
	'It can be modified using the Windows Form Designer.
	'Do not modify it using the code editor.
	<System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
Me.components = New System.ComponentModel.Container
Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Form20))
Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
Me.Text5 = New System.Windows.Forms.TextBox
Me.List5 = New System.Windows.Forms.ListBox
Me.List4 = New System.Windows.Forms.ListBox
Me.List3 = New System.Windows.Forms.ListBox
Me.List2 = New System.Windows.Forms.ListBox
Me.Text4 = New System.Windows.Forms.TextBox
Me.Text3 = New System.Windows.Forms.TextBox
Me.Text2 = New System.Windows.Forms.TextBox
Me.Text1 = New System.Windows.Forms.TextBox
Me.Label5 = New System.Windows.Forms.Label
Me.Label4 = New System.Windows.Forms.Label
Me.Label3 = New System.Windows.Forms.Label
Me.Label2 = New System.Windows.Forms.Label
Me.Label1 = New System.Windows.Forms.Label
Me.Label6 = New System.Windows.Forms.Label
Me.Button24 = New System.Windows.Forms.Button
Me.Button21 = New System.Windows.Forms.Button
Me.Button22 = New System.Windows.Forms.Button
Me.Button23 = New System.Windows.Forms.Button
Me.MonthView2 = New System.Windows.Forms.MonthCalendar
Me.MonthView1 = New System.Windows.Forms.MonthCalendar
Me.SuspendLayout()
'
'Text5
'
Me.Text5.AcceptsReturn = True
Me.Text5.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer))
Me.Text5.Cursor = System.Windows.Forms.Cursors.IBeam
Me.Text5.Font = New System.Drawing.Font("Courier New", 8.25!)
Me.Text5.ForeColor = System.Drawing.SystemColors.WindowText
Me.Text5.Location = New System.Drawing.Point(8, 40)
Me.Text5.MaxLength = 0
Me.Text5.Multiline = True
Me.Text5.Name = "Text5"
Me.Text5.ReadOnly = True
Me.Text5.RightToLeft = System.Windows.Forms.RightToLeft.No
Me.Text5.ScrollBars = System.Windows.Forms.ScrollBars.Both
Me.Text5.Size = New System.Drawing.Size(625, 305)
Me.Text5.TabIndex = 16
Me.Text5.WordWrap = False
'
'List5
'
Me.List5.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer))
Me.List5.Cursor = System.Windows.Forms.Cursors.Default
Me.List5.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
Me.List5.ForeColor = System.Drawing.Color.Black
Me.List5.ItemHeight = 16
Me.List5.Location = New System.Drawing.Point(8, 400)
Me.List5.Name = "List5"
Me.List5.RightToLeft = System.Windows.Forms.RightToLeft.No
Me.List5.Size = New System.Drawing.Size(57, 36)
Me.List5.TabIndex = 15
Me.List5.Visible = False
'
'List4
'
Me.List4.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer))
Me.List4.Cursor = System.Windows.Forms.Cursors.Default
Me.List4.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
Me.List4.ForeColor = System.Drawing.Color.Black
Me.List4.ItemHeight = 16
Me.List4.Location = New System.Drawing.Point(8, 384)
Me.List4.Name = "List4"
Me.List4.RightToLeft = System.Windows.Forms.RightToLeft.No
Me.List4.Size = New System.Drawing.Size(57, 36)
Me.List4.TabIndex = 14
Me.List4.Visible = False
'
'List3
'
Me.List3.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer))
Me.List3.Cursor = System.Windows.Forms.Cursors.Default
Me.List3.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
Me.List3.ForeColor = System.Drawing.Color.Black
Me.List3.ItemHeight = 16
Me.List3.Location = New System.Drawing.Point(8, 368)
Me.List3.Name = "List3"
Me.List3.RightToLeft = System.Windows.Forms.RightToLeft.No
Me.List3.Size = New System.Drawing.Size(57, 36)
Me.List3.TabIndex = 13
Me.List3.Visible = False
'
'List2
'
Me.List2.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer))
Me.List2.Cursor = System.Windows.Forms.Cursors.Default
Me.List2.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
Me.List2.ForeColor = System.Drawing.Color.Black
Me.List2.ItemHeight = 16
Me.List2.Location = New System.Drawing.Point(8, 352)
Me.List2.Name = "List2"
Me.List2.RightToLeft = System.Windows.Forms.RightToLeft.No
Me.List2.Size = New System.Drawing.Size(57, 36)
Me.List2.TabIndex = 12
Me.List2.Visible = False
'
'Text4
'
Me.Text4.AcceptsReturn = True
Me.Text4.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer))
Me.Text4.Cursor = System.Windows.Forms.Cursors.IBeam
Me.Text4.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
Me.Text4.ForeColor = System.Drawing.Color.Black
Me.Text4.Location = New System.Drawing.Point(432, 392)
Me.Text4.MaxLength = 0
Me.Text4.Name = "Text4"
Me.Text4.RightToLeft = System.Windows.Forms.RightToLeft.No
Me.Text4.Size = New System.Drawing.Size(185, 23)
Me.Text4.TabIndex = 3
'
'Text3
'
Me.Text3.AcceptsReturn = True
Me.Text3.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer))
Me.Text3.Cursor = System.Windows.Forms.Cursors.IBeam
Me.Text3.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
Me.Text3.ForeColor = System.Drawing.Color.Black
Me.Text3.Location = New System.Drawing.Point(320, 392)
Me.Text3.MaxLength = 0
Me.Text3.Name = "Text3"
Me.Text3.RightToLeft = System.Windows.Forms.RightToLeft.No
Me.Text3.Size = New System.Drawing.Size(89, 23)
Me.Text3.TabIndex = 2
'
'Text2
'
Me.Text2.AcceptsReturn = True
Me.Text2.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer))
Me.Text2.Cursor = System.Windows.Forms.Cursors.IBeam
Me.Text2.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
Me.Text2.ForeColor = System.Drawing.Color.Black
Me.Text2.Location = New System.Drawing.Point(208, 392)
Me.Text2.MaxLength = 0
Me.Text2.Name = "Text2"
Me.Text2.RightToLeft = System.Windows.Forms.RightToLeft.No
Me.Text2.Size = New System.Drawing.Size(89, 23)
Me.Text2.TabIndex = 1
'
'Text1
'
Me.Text1.AcceptsReturn = True
Me.Text1.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer))
Me.Text1.Cursor = System.Windows.Forms.Cursors.IBeam
Me.Text1.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
Me.Text1.ForeColor = System.Drawing.Color.Black
Me.Text1.Location = New System.Drawing.Point(96, 392)
Me.Text1.MaxLength = 0
Me.Text1.Name = "Text1"
Me.Text1.RightToLeft = System.Windows.Forms.RightToLeft.No
Me.Text1.Size = New System.Drawing.Size(89, 23)
Me.Text1.TabIndex = 5
'
'Label5
'
Me.Label5.BackColor = System.Drawing.Color.FromArgb(CType(CType(229, Byte), Integer), CType(CType(236, Byte), Integer), CType(CType(244, Byte), Integer))
Me.Label5.Cursor = System.Windows.Forms.Cursors.Default
Me.Label5.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
Me.Label5.ForeColor = System.Drawing.SystemColors.ControlText
Me.Label5.Location = New System.Drawing.Point(320, 416)
Me.Label5.Name = "Label5"
Me.Label5.RightToLeft = System.Windows.Forms.RightToLeft.No
Me.Label5.Size = New System.Drawing.Size(185, 17)
Me.Label5.TabIndex = 11
Me.Label5.TextAlign = System.Drawing.ContentAlignment.TopCenter
'
'Label4
'
Me.Label4.BackColor = System.Drawing.Color.FromArgb(CType(CType(229, Byte), Integer), CType(CType(236, Byte), Integer), CType(CType(244, Byte), Integer))
Me.Label4.Cursor = System.Windows.Forms.Cursors.Default
Me.Label4.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
Me.Label4.ForeColor = System.Drawing.SystemColors.ControlText
Me.Label4.Location = New System.Drawing.Point(432, 376)
Me.Label4.Name = "Label4"
Me.Label4.RightToLeft = System.Windows.Forms.RightToLeft.No
Me.Label4.Size = New System.Drawing.Size(138, 17)
Me.Label4.TabIndex = 10
Me.Label4.Text = "Employee Name"
'
'Label3
'
Me.Label3.BackColor = System.Drawing.Color.FromArgb(CType(CType(229, Byte), Integer), CType(CType(236, Byte), Integer), CType(CType(244, Byte), Integer))
Me.Label3.Cursor = System.Windows.Forms.Cursors.Default
Me.Label3.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
Me.Label3.ForeColor = System.Drawing.SystemColors.ControlText
Me.Label3.Location = New System.Drawing.Point(322, 360)
Me.Label3.Name = "Label3"
Me.Label3.RightToLeft = System.Windows.Forms.RightToLeft.No
Me.Label3.Size = New System.Drawing.Size(87, 29)
Me.Label3.TabIndex = 9
Me.Label3.Text = "Employee Number"
Me.Label3.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
'
'Label2
'
Me.Label2.BackColor = System.Drawing.Color.FromArgb(CType(CType(229, Byte), Integer), CType(CType(236, Byte), Integer), CType(CType(244, Byte), Integer))
Me.Label2.Cursor = System.Windows.Forms.Cursors.Default
Me.Label2.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
Me.Label2.ForeColor = System.Drawing.SystemColors.ControlText
Me.Label2.Location = New System.Drawing.Point(208, 376)
Me.Label2.Name = "Label2"
Me.Label2.RightToLeft = System.Windows.Forms.RightToLeft.No
Me.Label2.Size = New System.Drawing.Size(89, 17)
Me.Label2.TabIndex = 8
Me.Label2.Text = "To Date"
'
'Label1
'
Me.Label1.BackColor = System.Drawing.Color.FromArgb(CType(CType(229, Byte), Integer), CType(CType(236, Byte), Integer), CType(CType(244, Byte), Integer))
Me.Label1.Cursor = System.Windows.Forms.Cursors.Default
Me.Label1.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
Me.Label1.ForeColor = System.Drawing.SystemColors.ControlText
Me.Label1.Location = New System.Drawing.Point(96, 376)
Me.Label1.Name = "Label1"
Me.Label1.RightToLeft = System.Windows.Forms.RightToLeft.No
Me.Label1.Size = New System.Drawing.Size(89, 17)
Me.Label1.TabIndex = 7
Me.Label1.Text = "From Date"
'
'Label6
'
Me.Label6.BackColor = System.Drawing.Color.FromArgb(CType(CType(229, Byte), Integer), CType(CType(236, Byte), Integer), CType(CType(244, Byte), Integer))
Me.Label6.Cursor = System.Windows.Forms.Cursors.Default
Me.Label6.Font = New System.Drawing.Font("Tahoma", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
Me.Label6.ForeColor = System.Drawing.SystemColors.ControlText
Me.Label6.Location = New System.Drawing.Point(8, 8)
Me.Label6.Name = "Label6"
Me.Label6.RightToLeft = System.Windows.Forms.RightToLeft.No
Me.Label6.Size = New System.Drawing.Size(625, 25)
Me.Label6.TabIndex = 6
Me.Label6.Text = "PayCheck Report"
Me.Label6.TextAlign = System.Drawing.ContentAlignment.TopCenter
'
'Button24
'
Me.Button24.BackgroundImage = CType(resources.GetObject("Button24.BackgroundImage"), System.Drawing.Image)
Me.Button24.FlatAppearance.BorderColor = System.Drawing.Color.White
Me.Button24.FlatAppearance.BorderSize = 0
Me.Button24.FlatStyle = System.Windows.Forms.FlatStyle.Flat
Me.Button24.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
Me.Button24.ForeColor = System.Drawing.Color.White
Me.Button24.Location = New System.Drawing.Point(562, 438)
Me.Button24.Name = "Button24"
Me.Button24.Size = New System.Drawing.Size(71, 60)
Me.Button24.TabIndex = 218
Me.Button24.Text = "Main Menu"
Me.Button24.UseVisualStyleBackColor = True
'
'Button21
'
Me.Button21.BackgroundImage = CType(resources.GetObject("Button21.BackgroundImage"), System.Drawing.Image)
Me.Button21.FlatAppearance.BorderColor = System.Drawing.Color.White
Me.Button21.FlatAppearance.BorderSize = 0
Me.Button21.FlatStyle = System.Windows.Forms.FlatStyle.Flat
Me.Button21.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
Me.Button21.ForeColor = System.Drawing.Color.White
Me.Button21.Location = New System.Drawing.Point(322, 438)
Me.Button21.Name = "Button21"
Me.Button21.Size = New System.Drawing.Size(71, 60)
Me.Button21.TabIndex = 222
Me.Button21.Text = "Calculate Report"
Me.Button21.UseVisualStyleBackColor = True
'
'Button22
'
Me.Button22.BackgroundImage = CType(resources.GetObject("Button22.BackgroundImage"), System.Drawing.Image)
Me.Button22.FlatAppearance.BorderColor = System.Drawing.Color.White
Me.Button22.FlatAppearance.BorderSize = 0
Me.Button22.FlatStyle = System.Windows.Forms.FlatStyle.Flat
Me.Button22.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
Me.Button22.ForeColor = System.Drawing.Color.White
Me.Button22.Location = New System.Drawing.Point(402, 438)
Me.Button22.Name = "Button22"
Me.Button22.Size = New System.Drawing.Size(71, 60)
Me.Button22.TabIndex = 221
Me.Button22.Text = "Print"
Me.Button22.UseVisualStyleBackColor = True
'
'Button23
'
Me.Button23.BackgroundImage = CType(resources.GetObject("Button23.BackgroundImage"), System.Drawing.Image)
Me.Button23.FlatAppearance.BorderColor = System.Drawing.Color.White
Me.Button23.FlatAppearance.BorderSize = 0
Me.Button23.FlatStyle = System.Windows.Forms.FlatStyle.Flat
Me.Button23.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
Me.Button23.ForeColor = System.Drawing.Color.White
Me.Button23.Location = New System.Drawing.Point(482, 438)
Me.Button23.Name = "Button23"
Me.Button23.Size = New System.Drawing.Size(71, 60)
Me.Button23.TabIndex = 220
Me.Button23.Text = "Clear All"
Me.Button23.UseVisualStyleBackColor = True
'
'MonthView2
'
Me.MonthView2.Location = New System.Drawing.Point(141, 226)
Me.MonthView2.Name = "MonthView2"
Me.MonthView2.TabIndex = 306
'
'MonthView1
'
Me.MonthView1.Location = New System.Drawing.Point(21, 226)
Me.MonthView1.Name = "MonthView1"
Me.MonthView1.TabIndex = 305
'
'Form20
'
Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 14.0!)
Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.None
Me.BackColor = System.Drawing.Color.FromArgb(CType(CType(229, Byte), Integer), CType(CType(236, Byte), Integer), CType(CType(244, Byte), Integer))
Me.ClientSize = New System.Drawing.Size(637, 501)
Me.ControlBox = False
Me.Controls.Add(Me.MonthView2)
Me.Controls.Add(Me.MonthView1)
Me.Controls.Add(Me.Button21)
Me.Controls.Add(Me.Button22)
Me.Controls.Add(Me.Button23)
Me.Controls.Add(Me.Button24)
Me.Controls.Add(Me.Text5)
Me.Controls.Add(Me.List5)
Me.Controls.Add(Me.List4)
Me.Controls.Add(Me.List3)
Me.Controls.Add(Me.List2)
Me.Controls.Add(Me.Text4)
Me.Controls.Add(Me.Text3)
Me.Controls.Add(Me.Text2)
Me.Controls.Add(Me.Text1)
Me.Controls.Add(Me.Label5)
Me.Controls.Add(Me.Label4)
Me.Controls.Add(Me.Label3)
Me.Controls.Add(Me.Label2)
Me.Controls.Add(Me.Label1)
Me.Controls.Add(Me.Label6)
Me.Cursor = System.Windows.Forms.Cursors.Default
Me.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
Me.Location = New System.Drawing.Point(145, 66)
Me.MaximizeBox = False
Me.MinimizeBox = False
Me.Name = "Form20"
Me.RightToLeft = System.Windows.Forms.RightToLeft.No
Me.StartPosition = System.Windows.Forms.FormStartPosition.Manual
Me.ResumeLayout(False)
Me.PerformLayout()

End Sub
	Friend WithEvents Button24 As System.Windows.Forms.Button
	Friend WithEvents Button21 As System.Windows.Forms.Button
	Friend WithEvents Button22 As System.Windows.Forms.Button
	Friend WithEvents Button23 As System.Windows.Forms.Button
	Friend WithEvents MonthView2 As System.Windows.Forms.MonthCalendar
	Friend WithEvents MonthView1 As System.Windows.Forms.MonthCalendar
#End Region 
End Class
