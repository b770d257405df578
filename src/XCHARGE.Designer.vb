<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class XCHARGE
#Region "Windows Form Designer generated code "
	<System.Diagnostics.DebuggerNonUserCode()> Public Sub New()
		MyBase.New()
		'This call is required by the Windows Form Designer.
		InitializeComponent()
	End Sub
	'Form overrides dispose to clean up the component list.
	<System.Diagnostics.DebuggerNonUserCode()> Protected Overloads Overrides Sub Dispose(ByVal Disposing As Boolean)
		If Disposing AndAlso DisposeAfterDialog(Me) Then Return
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
	'NOTE: The following procedure is required by the Windows Form Designer
	'It can be modified using the Windows Form Designer.
	'Do not modify it using the code editor.
	<System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
Me.components = New System.ComponentModel.Container
Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(XCHARGE))
Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
Me.Button2 = New System.Windows.Forms.Button
Me.TextBox2 = New System.Windows.Forms.TextBox
Me.Label6 = New System.Windows.Forms.Label
Me.Button1 = New System.Windows.Forms.Button
Me.Button3 = New System.Windows.Forms.Button
Me.TextBox1 = New System.Windows.Forms.TextBox
Me.Combo1 = New System.Windows.Forms.ComboBox
Me.LabelKey = New System.Windows.Forms.Label
Me.LabelSiteID = New System.Windows.Forms.Label
Me.Text2 = New System.Windows.Forms.TextBox
Me.Text3 = New System.Windows.Forms.TextBox
Me.TextAmount = New System.Windows.Forms.TextBox
Me.Text1 = New System.Windows.Forms.TextBox
Me.Image1 = New System.Windows.Forms.PictureBox
Me.Label2 = New System.Windows.Forms.Label
Me.Label5 = New System.Windows.Forms.Label
Me.LabelAmount = New System.Windows.Forms.Label
Me.Label1 = New System.Windows.Forms.Label
Me.Button21 = New System.Windows.Forms.Button
Me.Button22 = New System.Windows.Forms.Button
Me.Button19 = New System.Windows.Forms.Button
Me.Button20 = New System.Windows.Forms.Button
Me.Button18 = New System.Windows.Forms.Button
Me.Button17 = New System.Windows.Forms.Button
Me.Button5 = New System.Windows.Forms.Button
Me.Button7 = New System.Windows.Forms.Button
Me.Button8 = New System.Windows.Forms.Button
Me.Button4 = New System.Windows.Forms.Button
Me.Button6 = New System.Windows.Forms.Button
Me.txtRefNum = New System.Windows.Forms.TextBox
Me.Timer1 = New System.Windows.Forms.Timer(Me.components)
Me.PrintDocument1 = New System.Drawing.Printing.PrintDocument
Me.Button9 = New System.Windows.Forms.Button
Me.Button10 = New System.Windows.Forms.Button
CType(Me.Image1, System.ComponentModel.ISupportInitialize).BeginInit()
Me.SuspendLayout()
'
'Button2
'
Me.Button2.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
Me.Button2.Location = New System.Drawing.Point(469, 43)
Me.Button2.Name = "Button2"
Me.Button2.Size = New System.Drawing.Size(113, 21)
Me.Button2.TabIndex = 56
Me.Button2.Text = "Clear Fields"
Me.Button2.UseVisualStyleBackColor = True
'
'TextBox2
'
Me.TextBox2.AcceptsReturn = True
Me.TextBox2.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer))
Me.TextBox2.Cursor = System.Windows.Forms.Cursors.IBeam
Me.TextBox2.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
Me.TextBox2.ForeColor = System.Drawing.SystemColors.WindowText
Me.TextBox2.Location = New System.Drawing.Point(179, 72)
Me.TextBox2.MaxLength = 0
Me.TextBox2.Name = "TextBox2"
Me.TextBox2.PasswordChar = Global.Microsoft.VisualBasic.ChrW(42)
Me.TextBox2.RightToLeft = System.Windows.Forms.RightToLeft.No
Me.TextBox2.Size = New System.Drawing.Size(266, 21)
Me.TextBox2.TabIndex = 12
'
'Label6
'
Me.Label6.BackColor = System.Drawing.Color.FromArgb(CType(CType(229, Byte), Integer), CType(CType(236, Byte), Integer), CType(CType(244, Byte), Integer))
Me.Label6.Cursor = System.Windows.Forms.Cursors.Default
Me.Label6.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
Me.Label6.ForeColor = System.Drawing.SystemColors.ControlText
Me.Label6.Location = New System.Drawing.Point(88, 71)
Me.Label6.Name = "Label6"
Me.Label6.RightToLeft = System.Windows.Forms.RightToLeft.No
Me.Label6.Size = New System.Drawing.Size(85, 20)
Me.Label6.TabIndex = 81
Me.Label6.Text = "Merchant ID"
Me.Label6.TextAlign = System.Drawing.ContentAlignment.MiddleRight
'
'Button1
'
Me.Button1.BackColor = System.Drawing.SystemColors.Control
Me.Button1.Cursor = System.Windows.Forms.Cursors.Default
Me.Button1.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
Me.Button1.ForeColor = System.Drawing.SystemColors.ControlText
Me.Button1.Location = New System.Drawing.Point(469, 71)
Me.Button1.Name = "Button1"
Me.Button1.RightToLeft = System.Windows.Forms.RightToLeft.No
Me.Button1.Size = New System.Drawing.Size(113, 21)
Me.Button1.TabIndex = 58
Me.Button1.Text = "Remove Account"
Me.Button1.UseVisualStyleBackColor = False
'
'Button3
'
Me.Button3.BackColor = System.Drawing.SystemColors.Control
Me.Button3.Cursor = System.Windows.Forms.Cursors.Default
Me.Button3.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
Me.Button3.ForeColor = System.Drawing.SystemColors.ControlText
Me.Button3.Location = New System.Drawing.Point(469, 13)
Me.Button3.Name = "Button3"
Me.Button3.RightToLeft = System.Windows.Forms.RightToLeft.No
Me.Button3.Size = New System.Drawing.Size(113, 21)
Me.Button3.TabIndex = 54
Me.Button3.Text = "Save Account"
Me.Button3.UseVisualStyleBackColor = False
'
'TextBox1
'
Me.TextBox1.AcceptsReturn = True
Me.TextBox1.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer))
Me.TextBox1.Cursor = System.Windows.Forms.Cursors.IBeam
Me.TextBox1.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
Me.TextBox1.ForeColor = System.Drawing.SystemColors.WindowText
Me.TextBox1.Location = New System.Drawing.Point(180, 45)
Me.TextBox1.MaxLength = 0
Me.TextBox1.Name = "TextBox1"
Me.TextBox1.PasswordChar = Global.Microsoft.VisualBasic.ChrW(42)
Me.TextBox1.RightToLeft = System.Windows.Forms.RightToLeft.No
Me.TextBox1.Size = New System.Drawing.Size(265, 21)
Me.TextBox1.TabIndex = 11
'
'Combo1
'
Me.Combo1.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer))
Me.Combo1.Cursor = System.Windows.Forms.Cursors.Default
Me.Combo1.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
Me.Combo1.ForeColor = System.Drawing.SystemColors.WindowText
Me.Combo1.Location = New System.Drawing.Point(180, 16)
Me.Combo1.Name = "Combo1"
Me.Combo1.RightToLeft = System.Windows.Forms.RightToLeft.No
Me.Combo1.Size = New System.Drawing.Size(265, 21)
Me.Combo1.TabIndex = 10
'
'LabelKey
'
Me.LabelKey.BackColor = System.Drawing.Color.FromArgb(CType(CType(229, Byte), Integer), CType(CType(236, Byte), Integer), CType(CType(244, Byte), Integer))
Me.LabelKey.Cursor = System.Windows.Forms.Cursors.Default
Me.LabelKey.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
Me.LabelKey.ForeColor = System.Drawing.SystemColors.ControlText
Me.LabelKey.Location = New System.Drawing.Point(108, 46)
Me.LabelKey.Name = "LabelKey"
Me.LabelKey.RightToLeft = System.Windows.Forms.RightToLeft.No
Me.LabelKey.Size = New System.Drawing.Size(65, 17)
Me.LabelKey.TabIndex = 80
Me.LabelKey.Text = "Password"
Me.LabelKey.TextAlign = System.Drawing.ContentAlignment.MiddleRight
'
'LabelSiteID
'
Me.LabelSiteID.BackColor = System.Drawing.Color.FromArgb(CType(CType(229, Byte), Integer), CType(CType(236, Byte), Integer), CType(CType(244, Byte), Integer))
Me.LabelSiteID.Cursor = System.Windows.Forms.Cursors.Default
Me.LabelSiteID.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
Me.LabelSiteID.ForeColor = System.Drawing.SystemColors.ControlText
Me.LabelSiteID.Location = New System.Drawing.Point(108, 12)
Me.LabelSiteID.Name = "LabelSiteID"
Me.LabelSiteID.RightToLeft = System.Windows.Forms.RightToLeft.No
Me.LabelSiteID.Size = New System.Drawing.Size(65, 31)
Me.LabelSiteID.TabIndex = 79
Me.LabelSiteID.Text = "UserID"
Me.LabelSiteID.TextAlign = System.Drawing.ContentAlignment.MiddleRight
'
'Text2
'
Me.Text2.AcceptsReturn = True
Me.Text2.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer))
Me.Text2.Cursor = System.Windows.Forms.Cursors.IBeam
Me.Text2.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
Me.Text2.ForeColor = System.Drawing.SystemColors.WindowText
Me.Text2.Location = New System.Drawing.Point(456, 113)
Me.Text2.MaxLength = 0
Me.Text2.Name = "Text2"
Me.Text2.ReadOnly = True
Me.Text2.RightToLeft = System.Windows.Forms.RightToLeft.No
Me.Text2.Size = New System.Drawing.Size(81, 21)
Me.Text2.TabIndex = 2
'
'Text3
'
Me.Text3.AcceptsReturn = True
Me.Text3.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer))
Me.Text3.Cursor = System.Windows.Forms.Cursors.IBeam
Me.Text3.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
Me.Text3.ForeColor = System.Drawing.SystemColors.WindowText
Me.Text3.Location = New System.Drawing.Point(296, 113)
Me.Text3.MaxLength = 0
Me.Text3.Name = "Text3"
Me.Text3.ReadOnly = True
Me.Text3.RightToLeft = System.Windows.Forms.RightToLeft.No
Me.Text3.Size = New System.Drawing.Size(81, 21)
Me.Text3.TabIndex = 1
'
'TextAmount
'
Me.TextAmount.AcceptsReturn = True
Me.TextAmount.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer))
Me.TextAmount.Cursor = System.Windows.Forms.Cursors.IBeam
Me.TextAmount.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
Me.TextAmount.ForeColor = System.Drawing.SystemColors.WindowText
Me.TextAmount.Location = New System.Drawing.Point(144, 111)
Me.TextAmount.MaxLength = 0
Me.TextAmount.Name = "TextAmount"
Me.TextAmount.ReadOnly = True
Me.TextAmount.RightToLeft = System.Windows.Forms.RightToLeft.No
Me.TextAmount.Size = New System.Drawing.Size(73, 21)
Me.TextAmount.TabIndex = 0
Me.TextAmount.Text = "0.00"
'
'Text1
'
Me.Text1.AcceptsReturn = True
Me.Text1.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer))
Me.Text1.Cursor = System.Windows.Forms.Cursors.IBeam
Me.Text1.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
Me.Text1.ForeColor = System.Drawing.SystemColors.WindowText
Me.Text1.Location = New System.Drawing.Point(300, 150)
Me.Text1.MaxLength = 0
Me.Text1.Name = "Text1"
Me.Text1.RightToLeft = System.Windows.Forms.RightToLeft.No
Me.Text1.Size = New System.Drawing.Size(273, 21)
Me.Text1.TabIndex = 13
Me.Text1.Text = "C:\Program Files\X-Charge\XCharge.exe"
'
'Image1
'
Me.Image1.Cursor = System.Windows.Forms.Cursors.Default
Me.Image1.Image = CType(resources.GetObject("Image1.Image"), System.Drawing.Image)
Me.Image1.Location = New System.Drawing.Point(12, 12)
Me.Image1.Name = "Image1"
Me.Image1.Size = New System.Drawing.Size(72, 49)
Me.Image1.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
Me.Image1.TabIndex = 66
Me.Image1.TabStop = False
'
'Label2
'
Me.Label2.BackColor = System.Drawing.Color.FromArgb(CType(CType(229, Byte), Integer), CType(CType(236, Byte), Integer), CType(CType(244, Byte), Integer))
Me.Label2.Cursor = System.Windows.Forms.Cursors.Default
Me.Label2.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
Me.Label2.ForeColor = System.Drawing.SystemColors.ControlText
Me.Label2.Location = New System.Drawing.Point(386, 113)
Me.Label2.Name = "Label2"
Me.Label2.RightToLeft = System.Windows.Forms.RightToLeft.No
Me.Label2.Size = New System.Drawing.Size(66, 17)
Me.Label2.TabIndex = 59
Me.Label2.Text = "Employee"
Me.Label2.TextAlign = System.Drawing.ContentAlignment.MiddleRight
'
'Label5
'
Me.Label5.BackColor = System.Drawing.Color.FromArgb(CType(CType(229, Byte), Integer), CType(CType(236, Byte), Integer), CType(CType(244, Byte), Integer))
Me.Label5.Cursor = System.Windows.Forms.Cursors.Default
Me.Label5.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
Me.Label5.ForeColor = System.Drawing.SystemColors.ControlText
Me.Label5.Location = New System.Drawing.Point(227, 113)
Me.Label5.Name = "Label5"
Me.Label5.RightToLeft = System.Windows.Forms.RightToLeft.No
Me.Label5.Size = New System.Drawing.Size(66, 17)
Me.Label5.TabIndex = 55
Me.Label5.Text = "Invoice #"
Me.Label5.TextAlign = System.Drawing.ContentAlignment.MiddleRight
'
'LabelAmount
'
Me.LabelAmount.BackColor = System.Drawing.Color.FromArgb(CType(CType(229, Byte), Integer), CType(CType(236, Byte), Integer), CType(CType(244, Byte), Integer))
Me.LabelAmount.Cursor = System.Windows.Forms.Cursors.Default
Me.LabelAmount.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
Me.LabelAmount.ForeColor = System.Drawing.SystemColors.ControlText
Me.LabelAmount.Location = New System.Drawing.Point(68, 113)
Me.LabelAmount.Name = "LabelAmount"
Me.LabelAmount.RightToLeft = System.Windows.Forms.RightToLeft.No
Me.LabelAmount.Size = New System.Drawing.Size(72, 17)
Me.LabelAmount.TabIndex = 51
Me.LabelAmount.Text = "Amount"
Me.LabelAmount.TextAlign = System.Drawing.ContentAlignment.MiddleRight
'
'Label1
'
Me.Label1.BackColor = System.Drawing.Color.FromArgb(CType(CType(229, Byte), Integer), CType(CType(236, Byte), Integer), CType(CType(244, Byte), Integer))
Me.Label1.Cursor = System.Windows.Forms.Cursors.Default
Me.Label1.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
Me.Label1.ForeColor = System.Drawing.SystemColors.ControlText
Me.Label1.Location = New System.Drawing.Point(12, 150)
Me.Label1.Name = "Label1"
Me.Label1.RightToLeft = System.Windows.Forms.RightToLeft.No
Me.Label1.Size = New System.Drawing.Size(281, 17)
Me.Label1.TabIndex = 48
Me.Label1.Text = "Full Path to the X-Charge program on your PC:"
Me.Label1.TextAlign = System.Drawing.ContentAlignment.TopRight
'
'Button21
'
Me.Button21.BackgroundImage = CType(resources.GetObject("Button21.BackgroundImage"), System.Drawing.Image)
Me.Button21.FlatAppearance.BorderColor = System.Drawing.Color.White
Me.Button21.FlatAppearance.BorderSize = 0
Me.Button21.FlatStyle = System.Windows.Forms.FlatStyle.Flat
Me.Button21.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
Me.Button21.ForeColor = System.Drawing.Color.White
Me.Button21.Location = New System.Drawing.Point(509, 187)
Me.Button21.Name = "Button21"
Me.Button21.Size = New System.Drawing.Size(71, 60)
Me.Button21.TabIndex = 220
Me.Button21.Text = "Change Processor"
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
Me.Button22.Location = New System.Drawing.Point(509, 253)
Me.Button22.Name = "Button22"
Me.Button22.Size = New System.Drawing.Size(71, 60)
Me.Button22.TabIndex = 219
Me.Button22.Text = "Cancel"
Me.Button22.UseVisualStyleBackColor = True
'
'Button19
'
Me.Button19.BackgroundImage = CType(resources.GetObject("Button19.BackgroundImage"), System.Drawing.Image)
Me.Button19.FlatAppearance.BorderColor = System.Drawing.Color.White
Me.Button19.FlatAppearance.BorderSize = 0
Me.Button19.FlatStyle = System.Windows.Forms.FlatStyle.Flat
Me.Button19.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
Me.Button19.ForeColor = System.Drawing.Color.White
Me.Button19.Location = New System.Drawing.Point(12, 253)
Me.Button19.Name = "Button19"
Me.Button19.Size = New System.Drawing.Size(71, 60)
Me.Button19.TabIndex = 218
Me.Button19.Text = "Credit Refund"
Me.Button19.UseVisualStyleBackColor = True
'
'Button20
'
Me.Button20.BackgroundImage = CType(resources.GetObject("Button20.BackgroundImage"), System.Drawing.Image)
Me.Button20.FlatAppearance.BorderColor = System.Drawing.Color.White
Me.Button20.FlatAppearance.BorderSize = 0
Me.Button20.FlatStyle = System.Windows.Forms.FlatStyle.Flat
Me.Button20.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
Me.Button20.ForeColor = System.Drawing.Color.White
Me.Button20.Location = New System.Drawing.Point(89, 253)
Me.Button20.Name = "Button20"
Me.Button20.Size = New System.Drawing.Size(71, 60)
Me.Button20.TabIndex = 217
Me.Button20.Text = "Debit Refund"
Me.Button20.UseVisualStyleBackColor = True
'
'Button18
'
Me.Button18.BackgroundImage = CType(resources.GetObject("Button18.BackgroundImage"), System.Drawing.Image)
Me.Button18.FlatAppearance.BorderColor = System.Drawing.Color.White
Me.Button18.FlatAppearance.BorderSize = 0
Me.Button18.FlatStyle = System.Windows.Forms.FlatStyle.Flat
Me.Button18.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
Me.Button18.ForeColor = System.Drawing.Color.White
Me.Button18.Location = New System.Drawing.Point(89, 187)
Me.Button18.Name = "Button18"
Me.Button18.Size = New System.Drawing.Size(71, 60)
Me.Button18.TabIndex = 216
Me.Button18.Text = "Debit  Sale"
Me.Button18.UseVisualStyleBackColor = True
'
'Button17
'
Me.Button17.BackgroundImage = CType(resources.GetObject("Button17.BackgroundImage"), System.Drawing.Image)
Me.Button17.FlatAppearance.BorderColor = System.Drawing.Color.White
Me.Button17.FlatAppearance.BorderSize = 0
Me.Button17.FlatStyle = System.Windows.Forms.FlatStyle.Flat
Me.Button17.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
Me.Button17.ForeColor = System.Drawing.Color.White
Me.Button17.Location = New System.Drawing.Point(12, 187)
Me.Button17.Name = "Button17"
Me.Button17.Size = New System.Drawing.Size(71, 60)
Me.Button17.TabIndex = 215
Me.Button17.Text = "Credit Sale"
Me.Button17.UseVisualStyleBackColor = True
'
'Button5
'
Me.Button5.FlatAppearance.BorderColor = System.Drawing.Color.White
Me.Button5.FlatAppearance.BorderSize = 0
Me.Button5.FlatStyle = System.Windows.Forms.FlatStyle.Flat
Me.Button5.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
Me.Button5.ForeColor = System.Drawing.Color.White
Me.Button5.Image = CType(resources.GetObject("Button5.Image"), System.Drawing.Image)
Me.Button5.Location = New System.Drawing.Point(243, 253)
Me.Button5.Name = "Button5"
Me.Button5.Size = New System.Drawing.Size(71, 60)
Me.Button5.TabIndex = 260
Me.Button5.Text = "Gift Card Void"
Me.Button5.UseVisualStyleBackColor = True
'
'Button7
'
Me.Button7.FlatAppearance.BorderColor = System.Drawing.Color.White
Me.Button7.FlatAppearance.BorderSize = 0
Me.Button7.FlatStyle = System.Windows.Forms.FlatStyle.Flat
Me.Button7.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
Me.Button7.ForeColor = System.Drawing.Color.White
Me.Button7.Image = CType(resources.GetObject("Button7.Image"), System.Drawing.Image)
Me.Button7.Location = New System.Drawing.Point(166, 253)
Me.Button7.Name = "Button7"
Me.Button7.Size = New System.Drawing.Size(71, 60)
Me.Button7.TabIndex = 259
Me.Button7.Text = "Gift Card Refund"
Me.Button7.UseVisualStyleBackColor = True
'
'Button8
'
Me.Button8.FlatAppearance.BorderColor = System.Drawing.Color.White
Me.Button8.FlatAppearance.BorderSize = 0
Me.Button8.FlatStyle = System.Windows.Forms.FlatStyle.Flat
Me.Button8.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
Me.Button8.ForeColor = System.Drawing.Color.White
Me.Button8.Image = CType(resources.GetObject("Button8.Image"), System.Drawing.Image)
Me.Button8.Location = New System.Drawing.Point(166, 187)
Me.Button8.Name = "Button8"
Me.Button8.Size = New System.Drawing.Size(71, 60)
Me.Button8.TabIndex = 258
Me.Button8.Text = "Gift Card Sale"
Me.Button8.UseVisualStyleBackColor = True
'
'Button4
'
Me.Button4.FlatAppearance.BorderColor = System.Drawing.Color.White
Me.Button4.FlatAppearance.BorderSize = 0
Me.Button4.FlatStyle = System.Windows.Forms.FlatStyle.Flat
Me.Button4.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
Me.Button4.ForeColor = System.Drawing.Color.White
Me.Button4.Image = CType(resources.GetObject("Button4.Image"), System.Drawing.Image)
Me.Button4.Location = New System.Drawing.Point(397, 253)
Me.Button4.Name = "Button4"
Me.Button4.Size = New System.Drawing.Size(71, 60)
Me.Button4.TabIndex = 257
Me.Button4.Text = "Gift Card Balance"
Me.Button4.UseVisualStyleBackColor = True
'
'Button6
'
Me.Button6.BackgroundImage = CType(resources.GetObject("Button6.BackgroundImage"), System.Drawing.Image)
Me.Button6.FlatAppearance.BorderColor = System.Drawing.Color.White
Me.Button6.FlatAppearance.BorderSize = 0
Me.Button6.FlatStyle = System.Windows.Forms.FlatStyle.Flat
Me.Button6.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
Me.Button6.ForeColor = System.Drawing.Color.White
Me.Button6.Location = New System.Drawing.Point(320, 253)
Me.Button6.Name = "Button6"
Me.Button6.Size = New System.Drawing.Size(71, 60)
Me.Button6.TabIndex = 256
Me.Button6.Text = "Gift Card Add Value "
Me.Button6.UseVisualStyleBackColor = True
'
'txtRefNum
'
Me.txtRefNum.Location = New System.Drawing.Point(329, 112)
Me.txtRefNum.Name = "txtRefNum"
Me.txtRefNum.Size = New System.Drawing.Size(61, 20)
Me.txtRefNum.TabIndex = 261
Me.txtRefNum.Visible = False
'
'Timer1
'
'
'PrintDocument1
'
'
'Button9
'
Me.Button9.FlatAppearance.BorderColor = System.Drawing.Color.White
Me.Button9.FlatAppearance.BorderSize = 0
Me.Button9.FlatStyle = System.Windows.Forms.FlatStyle.Flat
Me.Button9.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
Me.Button9.ForeColor = System.Drawing.Color.White
Me.Button9.Image = CType(resources.GetObject("Button9.Image"), System.Drawing.Image)
Me.Button9.Location = New System.Drawing.Point(320, 187)
Me.Button9.Name = "Button9"
Me.Button9.Size = New System.Drawing.Size(71, 60)
Me.Button9.TabIndex = 265
Me.Button9.Text = "PostAuthorization"
Me.Button9.UseVisualStyleBackColor = True
Me.Button9.Visible = False
'
'Button10
'
Me.Button10.FlatAppearance.BorderColor = System.Drawing.Color.White
Me.Button10.FlatAppearance.BorderSize = 0
Me.Button10.FlatStyle = System.Windows.Forms.FlatStyle.Flat
Me.Button10.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
Me.Button10.ForeColor = System.Drawing.Color.White
Me.Button10.Image = CType(resources.GetObject("Button10.Image"), System.Drawing.Image)
Me.Button10.Location = New System.Drawing.Point(243, 187)
Me.Button10.Name = "Button10"
Me.Button10.Size = New System.Drawing.Size(71, 60)
Me.Button10.TabIndex = 264
Me.Button10.Text = "PreAuth orization"
Me.Button10.UseVisualStyleBackColor = True
'
'XCHARGE
'
Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 14.0!)
Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.None
Me.BackColor = System.Drawing.Color.FromArgb(CType(CType(229, Byte), Integer), CType(CType(236, Byte), Integer), CType(CType(244, Byte), Integer))
Me.ClientSize = New System.Drawing.Size(592, 321)
Me.ControlBox = False
Me.Controls.Add(Me.Button9)
Me.Controls.Add(Me.Button10)
Me.Controls.Add(Me.Button5)
Me.Controls.Add(Me.Button7)
Me.Controls.Add(Me.Button8)
Me.Controls.Add(Me.Button4)
Me.Controls.Add(Me.Button6)
Me.Controls.Add(Me.Button21)
Me.Controls.Add(Me.Button22)
Me.Controls.Add(Me.Button19)
Me.Controls.Add(Me.Button20)
Me.Controls.Add(Me.Button18)
Me.Controls.Add(Me.Button17)
Me.Controls.Add(Me.Button2)
Me.Controls.Add(Me.TextBox2)
Me.Controls.Add(Me.Label6)
Me.Controls.Add(Me.Button1)
Me.Controls.Add(Me.Button3)
Me.Controls.Add(Me.TextBox1)
Me.Controls.Add(Me.Combo1)
Me.Controls.Add(Me.LabelKey)
Me.Controls.Add(Me.LabelSiteID)
Me.Controls.Add(Me.Text2)
Me.Controls.Add(Me.Text3)
Me.Controls.Add(Me.TextAmount)
Me.Controls.Add(Me.Text1)
Me.Controls.Add(Me.Image1)
Me.Controls.Add(Me.Label2)
Me.Controls.Add(Me.Label5)
Me.Controls.Add(Me.LabelAmount)
Me.Controls.Add(Me.Label1)
Me.Controls.Add(Me.txtRefNum)
Me.Cursor = System.Windows.Forms.Cursors.Default
Me.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
Me.Location = New System.Drawing.Point(1, 1)
Me.MaximizeBox = False
Me.MinimizeBox = False
Me.Name = "XCHARGE"
Me.RightToLeft = System.Windows.Forms.RightToLeft.No
CType(Me.Image1, System.ComponentModel.ISupportInitialize).EndInit()
Me.ResumeLayout(False)
Me.PerformLayout()

End Sub
    Friend WithEvents Button2 As System.Windows.Forms.Button
    Public WithEvents TextBox2 As System.Windows.Forms.TextBox
    Public WithEvents Label6 As System.Windows.Forms.Label
    Public WithEvents Button1 As System.Windows.Forms.Button
    Public WithEvents Button3 As System.Windows.Forms.Button
    Public WithEvents TextBox1 As System.Windows.Forms.TextBox
    Public WithEvents Combo1 As System.Windows.Forms.ComboBox
    Public WithEvents LabelKey As System.Windows.Forms.Label
    Public WithEvents LabelSiteID As System.Windows.Forms.Label
    Public WithEvents Text2 As System.Windows.Forms.TextBox
    Public WithEvents Text3 As System.Windows.Forms.TextBox
    Public WithEvents TextAmount As System.Windows.Forms.TextBox
    Public WithEvents Text1 As System.Windows.Forms.TextBox
    Public WithEvents Image1 As System.Windows.Forms.PictureBox
    Public WithEvents Label2 As System.Windows.Forms.Label
    Public WithEvents Label5 As System.Windows.Forms.Label
    Public WithEvents LabelAmount As System.Windows.Forms.Label
    Public WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Button21 As System.Windows.Forms.Button
    Friend WithEvents Button22 As System.Windows.Forms.Button
    Friend WithEvents Button19 As System.Windows.Forms.Button
    Friend WithEvents Button20 As System.Windows.Forms.Button
    Friend WithEvents Button18 As System.Windows.Forms.Button
    Friend WithEvents Button17 As System.Windows.Forms.Button
    Friend WithEvents Button5 As System.Windows.Forms.Button
    Friend WithEvents Button7 As System.Windows.Forms.Button
    Friend WithEvents Button8 As System.Windows.Forms.Button
    Friend WithEvents Button4 As System.Windows.Forms.Button
    Friend WithEvents Button6 As System.Windows.Forms.Button
    Friend WithEvents txtRefNum As System.Windows.Forms.TextBox
    Friend WithEvents Timer1 As System.Windows.Forms.Timer
    Friend WithEvents PrintDocument1 As System.Drawing.Printing.PrintDocument
    Friend WithEvents Button9 As System.Windows.Forms.Button
    Friend WithEvents Button10 As System.Windows.Forms.Button
#End Region 
End Class
