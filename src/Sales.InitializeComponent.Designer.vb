Partial Class Sales
	Inherits System.Windows.Forms.Form
#Region "Windows Form Designer generated code "
	<System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
		Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Sales))
		Me.MonthView1 = New System.Windows.Forms.MonthCalendar
		Me.Frame1 = New System.Windows.Forms.GroupBox
		Me.Label3 = New System.Windows.Forms.Label
		Me.TextBox2 = New System.Windows.Forms.TextBox
		Me.Label8 = New System.Windows.Forms.Label
		Me.Label9 = New System.Windows.Forms.Label
		Me.TextBox3 = New System.Windows.Forms.TextBox
		Me.Label2 = New System.Windows.Forms.Label
		Me.TextBox1 = New System.Windows.Forms.TextBox
		Me.Label7 = New System.Windows.Forms.Label
		Me.Label1 = New System.Windows.Forms.Label
		Me.Text10 = New System.Windows.Forms.TextBox
		Me.Label6 = New System.Windows.Forms.Label
		Me.Label5 = New System.Windows.Forms.Label
		Me.Label4 = New System.Windows.Forms.Label
		Me.Button21 = New System.Windows.Forms.Button
		Me.Button19 = New System.Windows.Forms.Button
		Me.Button20 = New System.Windows.Forms.Button
		Me.MonthView2 = New System.Windows.Forms.MonthCalendar
		Me.Frame2 = New System.Windows.Forms.GroupBox
		Me.Frame5 = New System.Windows.Forms.GroupBox
		Me.Label24 = New System.Windows.Forms.Label
		Me.Label23 = New System.Windows.Forms.Label
		Me.Label22 = New System.Windows.Forms.Label
		Me.Label21 = New System.Windows.Forms.Label
		Me.Label20 = New System.Windows.Forms.Label
		Me.Label18 = New System.Windows.Forms.Label
		Me.Label12 = New System.Windows.Forms.Label
		Me.Frame6 = New System.Windows.Forms.GroupBox
		Me.Text9 = New System.Windows.Forms.TextBox
		Me.Text8 = New System.Windows.Forms.TextBox
		Me.Text7 = New System.Windows.Forms.TextBox
		Me.Text2 = New System.Windows.Forms.TextBox
		Me.Command3 = New System.Windows.Forms.Button
		Me.Command2 = New System.Windows.Forms.Button
		Me.List3 = New System.Windows.Forms.ListBox
		Me.Label17 = New System.Windows.Forms.Label
		Me.Label16 = New System.Windows.Forms.Label
		Me.Label15 = New System.Windows.Forms.Label
		Me.Label13 = New System.Windows.Forms.Label
		Me.Label14 = New System.Windows.Forms.Label
		Me.Label19 = New System.Windows.Forms.Label
		Me.Label25 = New System.Windows.Forms.Label
		Me.Label28 = New System.Windows.Forms.Label
		Me.Label29 = New System.Windows.Forms.Label
		Me.Frame4 = New System.Windows.Forms.GroupBox
		Me.Command9 = New System.Windows.Forms.Button
		Me.Command1 = New System.Windows.Forms.Button
		Me.List2 = New System.Windows.Forms.ListBox
		Me.Text6 = New System.Windows.Forms.TextBox
		Me.Text1 = New System.Windows.Forms.TextBox
		Me.Label30 = New System.Windows.Forms.Label
		Me.Label31 = New System.Windows.Forms.Label
		Me.Label32 = New System.Windows.Forms.Label
		Me.Frame3 = New System.Windows.Forms.GroupBox
		Me.Button2 = New System.Windows.Forms.Button
		Me.Button1 = New System.Windows.Forms.Button
		Me.Combo3 = New System.Windows.Forms.ComboBox
		Me.Command7 = New System.Windows.Forms.Button
		Me.Command6 = New System.Windows.Forms.Button
		Me.List5 = New System.Windows.Forms.ListBox
		Me.Combo1 = New System.Windows.Forms.ComboBox
		Me.Command5 = New System.Windows.Forms.Button
		Me.Command4 = New System.Windows.Forms.Button
		Me.List4 = New System.Windows.Forms.ListBox
		Me.Label27 = New System.Windows.Forms.Label
		Me.Label26 = New System.Windows.Forms.Label
		Me.Label10 = New System.Windows.Forms.Label
		Me.Label11 = New System.Windows.Forms.Label
		Me.Button18 = New System.Windows.Forms.Button
		Me.Button17 = New System.Windows.Forms.Button
		Me.Combo2 = New System.Windows.Forms.ComboBox
		Me.ImgOpt4 = New System.Windows.Forms.PictureBox
		Me.ImgOpt5 = New System.Windows.Forms.PictureBox
		Me.ImgOpt1 = New System.Windows.Forms.PictureBox
		Me.ImgOpt2 = New System.Windows.Forms.PictureBox
		Me.ImgOpt3 = New System.Windows.Forms.PictureBox
		Me.ImgUnOpt4 = New System.Windows.Forms.PictureBox
		Me.ImgUnOpt5 = New System.Windows.Forms.PictureBox
		Me.ImgUnOpt2 = New System.Windows.Forms.PictureBox
		Me.ImgUnOpt3 = New System.Windows.Forms.PictureBox
		Me.ImgUnOpt1 = New System.Windows.Forms.PictureBox
		Me.ImgChk9 = New System.Windows.Forms.PictureBox
		Me.ImgChk10 = New System.Windows.Forms.PictureBox
		Me.ImgChk5 = New System.Windows.Forms.PictureBox
		Me.ImgChk6 = New System.Windows.Forms.PictureBox
		Me.ImgChk7 = New System.Windows.Forms.PictureBox
		Me.ImgChk8 = New System.Windows.Forms.PictureBox
		Me.ImgChk11 = New System.Windows.Forms.PictureBox
		Me.ImgUnChk9 = New System.Windows.Forms.PictureBox
		Me.ImgUnChk10 = New System.Windows.Forms.PictureBox
		Me.ImgUnChk5 = New System.Windows.Forms.PictureBox
		Me.ImgUnChk6 = New System.Windows.Forms.PictureBox
		Me.ImgUnChk7 = New System.Windows.Forms.PictureBox
		Me.ImgUnChk8 = New System.Windows.Forms.PictureBox
		Me.ImgUnChk11 = New System.Windows.Forms.PictureBox
		Me.ImgChk1 = New System.Windows.Forms.PictureBox
		Me.ImgChk2 = New System.Windows.Forms.PictureBox
		Me.ImgChk3 = New System.Windows.Forms.PictureBox
		Me.ImgChk4 = New System.Windows.Forms.PictureBox
		Me.ImgUnChk1 = New System.Windows.Forms.PictureBox
		Me.ImgUnChk2 = New System.Windows.Forms.PictureBox
		Me.ImgUnChk3 = New System.Windows.Forms.PictureBox
		Me.ImgUnChk4 = New System.Windows.Forms.PictureBox
		Me.Frame1.SuspendLayout()
		Me.Frame2.SuspendLayout()
		Me.Frame5.SuspendLayout()
		Me.Frame6.SuspendLayout()
		Me.Frame4.SuspendLayout()
		Me.Frame3.SuspendLayout()
		CType(Me.ImgOpt4, System.ComponentModel.ISupportInitialize).BeginInit()
		CType(Me.ImgOpt5, System.ComponentModel.ISupportInitialize).BeginInit()
		CType(Me.ImgOpt1, System.ComponentModel.ISupportInitialize).BeginInit()
		CType(Me.ImgOpt2, System.ComponentModel.ISupportInitialize).BeginInit()
		CType(Me.ImgOpt3, System.ComponentModel.ISupportInitialize).BeginInit()
		CType(Me.ImgUnOpt4, System.ComponentModel.ISupportInitialize).BeginInit()
		CType(Me.ImgUnOpt5, System.ComponentModel.ISupportInitialize).BeginInit()
		CType(Me.ImgUnOpt2, System.ComponentModel.ISupportInitialize).BeginInit()
		CType(Me.ImgUnOpt3, System.ComponentModel.ISupportInitialize).BeginInit()
		CType(Me.ImgUnOpt1, System.ComponentModel.ISupportInitialize).BeginInit()
		CType(Me.ImgChk9, System.ComponentModel.ISupportInitialize).BeginInit()
		CType(Me.ImgChk10, System.ComponentModel.ISupportInitialize).BeginInit()
		CType(Me.ImgChk5, System.ComponentModel.ISupportInitialize).BeginInit()
		CType(Me.ImgChk6, System.ComponentModel.ISupportInitialize).BeginInit()
		CType(Me.ImgChk7, System.ComponentModel.ISupportInitialize).BeginInit()
		CType(Me.ImgChk8, System.ComponentModel.ISupportInitialize).BeginInit()
		CType(Me.ImgChk11, System.ComponentModel.ISupportInitialize).BeginInit()
		CType(Me.ImgUnChk9, System.ComponentModel.ISupportInitialize).BeginInit()
		CType(Me.ImgUnChk10, System.ComponentModel.ISupportInitialize).BeginInit()
		CType(Me.ImgUnChk5, System.ComponentModel.ISupportInitialize).BeginInit()
		CType(Me.ImgUnChk6, System.ComponentModel.ISupportInitialize).BeginInit()
		CType(Me.ImgUnChk7, System.ComponentModel.ISupportInitialize).BeginInit()
		CType(Me.ImgUnChk8, System.ComponentModel.ISupportInitialize).BeginInit()
		CType(Me.ImgUnChk11, System.ComponentModel.ISupportInitialize).BeginInit()
		CType(Me.ImgChk1, System.ComponentModel.ISupportInitialize).BeginInit()
		CType(Me.ImgChk2, System.ComponentModel.ISupportInitialize).BeginInit()
		CType(Me.ImgChk3, System.ComponentModel.ISupportInitialize).BeginInit()
		CType(Me.ImgChk4, System.ComponentModel.ISupportInitialize).BeginInit()
		CType(Me.ImgUnChk1, System.ComponentModel.ISupportInitialize).BeginInit()
		CType(Me.ImgUnChk2, System.ComponentModel.ISupportInitialize).BeginInit()
		CType(Me.ImgUnChk3, System.ComponentModel.ISupportInitialize).BeginInit()
		CType(Me.ImgUnChk4, System.ComponentModel.ISupportInitialize).BeginInit()
		Me.SuspendLayout()
		Me.MonthView1.Location = New System.Drawing.Point(303, 84)
		Me.MonthView1.Name = "MonthView1"
		Me.MonthView1.TabIndex = 316
		Me.Frame1.BackColor = System.Drawing.Color.FromArgb(CType(229, Byte), CType(236, Byte), CType(244, Byte))
		Me.Frame1.Controls.Add(Me.ImgOpt4)
		Me.Frame1.Controls.Add(Me.ImgOpt5)
		Me.Frame1.Controls.Add(Me.ImgOpt1)
		Me.Frame1.Controls.Add(Me.ImgOpt2)
		Me.Frame1.Controls.Add(Me.ImgOpt3)
		Me.Frame1.Controls.Add(Me.Label3)
		Me.Frame1.Controls.Add(Me.TextBox2)
		Me.Frame1.Controls.Add(Me.Label8)
		Me.Frame1.Controls.Add(Me.Label9)
		Me.Frame1.Controls.Add(Me.TextBox3)
		Me.Frame1.Controls.Add(Me.ImgUnOpt4)
		Me.Frame1.Controls.Add(Me.Label2)
		Me.Frame1.Controls.Add(Me.TextBox1)
		Me.Frame1.Controls.Add(Me.Label7)
		Me.Frame1.Controls.Add(Me.ImgUnOpt5)
		Me.Frame1.Controls.Add(Me.Label1)
		Me.Frame1.Controls.Add(Me.Text10)
		Me.Frame1.Controls.Add(Me.Label6)
		Me.Frame1.Controls.Add(Me.Label5)
		Me.Frame1.Controls.Add(Me.Label4)
		Me.Frame1.Controls.Add(Me.ImgUnOpt2)
		Me.Frame1.Controls.Add(Me.ImgUnOpt3)
		Me.Frame1.Controls.Add(Me.ImgUnOpt1)
		Me.Frame1.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Frame1.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Frame1.Location = New System.Drawing.Point(6, 101)
		Me.Frame1.Name = "Frame1"
		Me.Frame1.Padding = New System.Windows.Forms.Padding(0)
		Me.Frame1.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Frame1.Size = New System.Drawing.Size(297, 148)
		Me.Frame1.TabIndex = 313
		Me.Frame1.TabStop = False
		Me.Frame1.Text = "Typical Types of Sales:"
		Me.Label3.BackColor = System.Drawing.Color.FromArgb(CType(229, Byte), CType(236, Byte), CType(244, Byte))
		Me.Label3.Cursor = System.Windows.Forms.Cursors.Default
		Me.Label3.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Label3.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Label3.Location = New System.Drawing.Point(172, 72)
		Me.Label3.Name = "Label3"
		Me.Label3.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Label3.Size = New System.Drawing.Size(103, 17)
		Me.Label3.TabIndex = 51
		Me.Label3.Text = "% OFF"
		Me.TextBox2.AcceptsReturn = True
		Me.TextBox2.BackColor = System.Drawing.Color.FromArgb(CType(192, Byte), CType(192, Byte), CType(192, Byte))
		Me.TextBox2.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.TextBox2.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.TextBox2.ForeColor = System.Drawing.Color.Black
		Me.TextBox2.Location = New System.Drawing.Point(140, 67)
		Me.TextBox2.MaxLength = 0
		Me.TextBox2.Name = "TextBox2"
		Me.TextBox2.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.TextBox2.Size = New System.Drawing.Size(33, 23)
		Me.TextBox2.TabIndex = 50
		Me.TextBox2.Text = "0"
		Me.Label8.BackColor = System.Drawing.Color.FromArgb(CType(229, Byte), CType(236, Byte), CType(244, Byte))
		Me.Label8.Cursor = System.Windows.Forms.Cursors.Default
		Me.Label8.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Label8.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Label8.Location = New System.Drawing.Point(40, 72)
		Me.Label8.Name = "Label8"
		Me.Label8.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Label8.Size = New System.Drawing.Size(103, 17)
		Me.Label8.TabIndex = 49
		Me.Label8.Text = "Buy One Get One"
		Me.Label9.BackColor = System.Drawing.Color.FromArgb(CType(229, Byte), CType(236, Byte), CType(244, Byte))
		Me.Label9.Cursor = System.Windows.Forms.Cursors.Default
		Me.Label9.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Label9.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Label9.Location = New System.Drawing.Point(98, 96)
		Me.Label9.Name = "Label9"
		Me.Label9.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Label9.Size = New System.Drawing.Size(54, 17)
		Me.Label9.TabIndex = 48
		Me.Label9.Text = "Get One"
		Me.TextBox3.AcceptsReturn = True
		Me.TextBox3.BackColor = System.Drawing.Color.FromArgb(CType(192, Byte), CType(192, Byte), CType(192, Byte))
		Me.TextBox3.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.TextBox3.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.TextBox3.ForeColor = System.Drawing.Color.Black
		Me.TextBox3.Location = New System.Drawing.Point(66, 91)
		Me.TextBox3.MaxLength = 0
		Me.TextBox3.Name = "TextBox3"
		Me.TextBox3.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.TextBox3.Size = New System.Drawing.Size(33, 23)
		Me.TextBox3.TabIndex = 47
		Me.TextBox3.Text = "0"
		Me.Label2.BackColor = System.Drawing.Color.FromArgb(CType(229, Byte), CType(236, Byte), CType(244, Byte))
		Me.Label2.Cursor = System.Windows.Forms.Cursors.Default
		Me.Label2.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Label2.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Label2.Location = New System.Drawing.Point(149, 120)
		Me.Label2.Name = "Label2"
		Me.Label2.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Label2.Size = New System.Drawing.Size(48, 17)
		Me.Label2.TabIndex = 41
		Me.Label2.Text = "% OFF"
		Me.TextBox1.AcceptsReturn = True
		Me.TextBox1.BackColor = System.Drawing.Color.FromArgb(CType(192, Byte), CType(192, Byte), CType(192, Byte))
		Me.TextBox1.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.TextBox1.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.TextBox1.ForeColor = System.Drawing.Color.Black
		Me.TextBox1.Location = New System.Drawing.Point(115, 115)
		Me.TextBox1.MaxLength = 0
		Me.TextBox1.Name = "TextBox1"
		Me.TextBox1.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.TextBox1.Size = New System.Drawing.Size(33, 23)
		Me.TextBox1.TabIndex = 40
		Me.TextBox1.Text = "0"
		Me.Label7.BackColor = System.Drawing.Color.FromArgb(CType(229, Byte), CType(236, Byte), CType(244, Byte))
		Me.Label7.Cursor = System.Windows.Forms.Cursors.Default
		Me.Label7.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Label7.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Label7.Location = New System.Drawing.Point(40, 120)
		Me.Label7.Name = "Label7"
		Me.Label7.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Label7.Size = New System.Drawing.Size(80, 17)
		Me.Label7.TabIndex = 38
		Me.Label7.Text = "Each item is "
		Me.Label1.BackColor = System.Drawing.Color.FromArgb(CType(229, Byte), CType(236, Byte), CType(244, Byte))
		Me.Label1.Cursor = System.Windows.Forms.Cursors.Default
		Me.Label1.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Label1.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Label1.Location = New System.Drawing.Point(188, 96)
		Me.Label1.Name = "Label1"
		Me.Label1.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Label1.Size = New System.Drawing.Size(87, 17)
		Me.Label1.TabIndex = 34
		Me.Label1.Text = "% OFF"
		Me.Text10.AcceptsReturn = True
		Me.Text10.BackColor = System.Drawing.Color.FromArgb(CType(192, Byte), CType(192, Byte), CType(192, Byte))
		Me.Text10.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.Text10.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Text10.ForeColor = System.Drawing.Color.Black
		Me.Text10.Location = New System.Drawing.Point(154, 91)
		Me.Text10.MaxLength = 0
		Me.Text10.Name = "Text10"
		Me.Text10.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Text10.Size = New System.Drawing.Size(33, 23)
		Me.Text10.TabIndex = 33
		Me.Text10.Text = "0"
		Me.Label6.BackColor = System.Drawing.Color.FromArgb(CType(229, Byte), CType(236, Byte), CType(244, Byte))
		Me.Label6.Cursor = System.Windows.Forms.Cursors.Default
		Me.Label6.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Label6.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Label6.Location = New System.Drawing.Point(40, 96)
		Me.Label6.Name = "Label6"
		Me.Label6.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Label6.Size = New System.Drawing.Size(29, 17)
		Me.Label6.TabIndex = 14
		Me.Label6.Text = "Buy"
		Me.Label5.BackColor = System.Drawing.Color.FromArgb(CType(229, Byte), CType(236, Byte), CType(244, Byte))
		Me.Label5.Cursor = System.Windows.Forms.Cursors.Default
		Me.Label5.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Label5.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Label5.Location = New System.Drawing.Point(40, 48)
		Me.Label5.Name = "Label5"
		Me.Label5.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Label5.Size = New System.Drawing.Size(249, 17)
		Me.Label5.TabIndex = 13
		Me.Label5.Text = "Buy One Get One FREE"
		Me.Label4.BackColor = System.Drawing.Color.FromArgb(CType(229, Byte), CType(236, Byte), CType(244, Byte))
		Me.Label4.Cursor = System.Windows.Forms.Cursors.Default
		Me.Label4.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Label4.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Label4.Location = New System.Drawing.Point(40, 24)
		Me.Label4.Name = "Label4"
		Me.Label4.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Label4.Size = New System.Drawing.Size(251, 17)
		Me.Label4.TabIndex = 12
		Me.Label4.Text = "Buy One Get One HALF (1/2) OFF"
		Me.Button21.BackgroundImage = CType(resources.GetObject("Button21.BackgroundImage"), System.Drawing.Image)
		Me.Button21.FlatAppearance.BorderColor = System.Drawing.Color.White
		Me.Button21.FlatAppearance.BorderSize = 0
		Me.Button21.FlatStyle = System.Windows.Forms.FlatStyle.Flat
		Me.Button21.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Button21.ForeColor = System.Drawing.Color.White
		Me.Button21.Location = New System.Drawing.Point(685, 302)
		Me.Button21.Name = "Button21"
		Me.Button21.Size = New System.Drawing.Size(71, 60)
		Me.Button21.TabIndex = 320
		Me.Button21.Text = "Update Sale"
		Me.Button21.UseVisualStyleBackColor = True
		Me.Button19.BackgroundImage = CType(resources.GetObject("Button19.BackgroundImage"), System.Drawing.Image)
		Me.Button19.FlatAppearance.BorderColor = System.Drawing.Color.White
		Me.Button19.FlatAppearance.BorderSize = 0
		Me.Button19.FlatStyle = System.Windows.Forms.FlatStyle.Flat
		Me.Button19.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Button19.ForeColor = System.Drawing.Color.White
		Me.Button19.Location = New System.Drawing.Point(685, 526)
		Me.Button19.Name = "Button19"
		Me.Button19.Size = New System.Drawing.Size(71, 60)
		Me.Button19.TabIndex = 319
		Me.Button19.Text = "< Back"
		Me.Button19.UseVisualStyleBackColor = True
		Me.Button20.BackgroundImage = CType(resources.GetObject("Button20.BackgroundImage"), System.Drawing.Image)
		Me.Button20.FlatAppearance.BorderColor = System.Drawing.Color.White
		Me.Button20.FlatAppearance.BorderSize = 0
		Me.Button20.FlatStyle = System.Windows.Forms.FlatStyle.Flat
		Me.Button20.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Button20.ForeColor = System.Drawing.Color.White
		Me.Button20.Location = New System.Drawing.Point(685, 458)
		Me.Button20.Name = "Button20"
		Me.Button20.Size = New System.Drawing.Size(71, 60)
		Me.Button20.TabIndex = 318
		Me.Button20.Text = "Clear All"
		Me.Button20.UseVisualStyleBackColor = True
		Me.MonthView2.Location = New System.Drawing.Point(529, 84)
		Me.MonthView2.Name = "MonthView2"
		Me.MonthView2.TabIndex = 317
		Me.Frame2.BackColor = System.Drawing.Color.FromArgb(CType(229, Byte), CType(236, Byte), CType(244, Byte))
		Me.Frame2.Controls.Add(Me.Frame5)
		Me.Frame2.Controls.Add(Me.Frame6)
		Me.Frame2.Controls.Add(Me.Frame4)
		Me.Frame2.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Frame2.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Frame2.Location = New System.Drawing.Point(318, 10)
		Me.Frame2.Name = "Frame2"
		Me.Frame2.Padding = New System.Windows.Forms.Padding(0)
		Me.Frame2.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Frame2.Size = New System.Drawing.Size(361, 577)
		Me.Frame2.TabIndex = 315
		Me.Frame2.TabStop = False
		Me.Frame2.Text = "Time and Date Rules"
		Me.Frame5.BackColor = System.Drawing.Color.FromArgb(CType(229, Byte), CType(236, Byte), CType(244, Byte))
		Me.Frame5.Controls.Add(Me.Label24)
		Me.Frame5.Controls.Add(Me.Label23)
		Me.Frame5.Controls.Add(Me.Label22)
		Me.Frame5.Controls.Add(Me.Label21)
		Me.Frame5.Controls.Add(Me.Label20)
		Me.Frame5.Controls.Add(Me.Label18)
		Me.Frame5.Controls.Add(Me.Label12)
		Me.Frame5.Controls.Add(Me.ImgChk9)
		Me.Frame5.Controls.Add(Me.ImgChk10)
		Me.Frame5.Controls.Add(Me.ImgChk5)
		Me.Frame5.Controls.Add(Me.ImgChk6)
		Me.Frame5.Controls.Add(Me.ImgChk7)
		Me.Frame5.Controls.Add(Me.ImgChk8)
		Me.Frame5.Controls.Add(Me.ImgChk11)
		Me.Frame5.Controls.Add(Me.ImgUnChk9)
		Me.Frame5.Controls.Add(Me.ImgUnChk10)
		Me.Frame5.Controls.Add(Me.ImgUnChk5)
		Me.Frame5.Controls.Add(Me.ImgUnChk6)
		Me.Frame5.Controls.Add(Me.ImgUnChk7)
		Me.Frame5.Controls.Add(Me.ImgUnChk8)
		Me.Frame5.Controls.Add(Me.ImgUnChk11)
		Me.Frame5.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Frame5.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Frame5.Location = New System.Drawing.Point(8, 416)
		Me.Frame5.Name = "Frame5"
		Me.Frame5.Padding = New System.Windows.Forms.Padding(0)
		Me.Frame5.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Frame5.Size = New System.Drawing.Size(345, 153)
		Me.Frame5.TabIndex = 41
		Me.Frame5.TabStop = False
		Me.Frame5.Text = "Day of Week Restraint"
		Me.Label24.BackColor = System.Drawing.Color.FromArgb(CType(229, Byte), CType(236, Byte), CType(244, Byte))
		Me.Label24.Cursor = System.Windows.Forms.Cursors.Default
		Me.Label24.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Label24.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Label24.Location = New System.Drawing.Point(216, 112)
		Me.Label24.Name = "Label24"
		Me.Label24.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Label24.Size = New System.Drawing.Size(81, 17)
		Me.Label24.TabIndex = 58
		Me.Label24.Text = "Sunday"
		Me.Label23.BackColor = System.Drawing.Color.FromArgb(CType(229, Byte), CType(236, Byte), CType(244, Byte))
		Me.Label23.Cursor = System.Windows.Forms.Cursors.Default
		Me.Label23.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Label23.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Label23.Location = New System.Drawing.Point(216, 80)
		Me.Label23.Name = "Label23"
		Me.Label23.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Label23.Size = New System.Drawing.Size(81, 17)
		Me.Label23.TabIndex = 57
		Me.Label23.Text = "Saturday"
		Me.Label22.BackColor = System.Drawing.Color.FromArgb(CType(229, Byte), CType(236, Byte), CType(244, Byte))
		Me.Label22.Cursor = System.Windows.Forms.Cursors.Default
		Me.Label22.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Label22.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Label22.Location = New System.Drawing.Point(216, 48)
		Me.Label22.Name = "Label22"
		Me.Label22.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Label22.Size = New System.Drawing.Size(81, 17)
		Me.Label22.TabIndex = 56
		Me.Label22.Text = "Friday"
		Me.Label21.BackColor = System.Drawing.Color.FromArgb(CType(229, Byte), CType(236, Byte), CType(244, Byte))
		Me.Label21.Cursor = System.Windows.Forms.Cursors.Default
		Me.Label21.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Label21.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Label21.Location = New System.Drawing.Point(80, 128)
		Me.Label21.Name = "Label21"
		Me.Label21.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Label21.Size = New System.Drawing.Size(81, 17)
		Me.Label21.TabIndex = 55
		Me.Label21.Text = "Thursday"
		Me.Label20.BackColor = System.Drawing.Color.FromArgb(CType(229, Byte), CType(236, Byte), CType(244, Byte))
		Me.Label20.Cursor = System.Windows.Forms.Cursors.Default
		Me.Label20.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Label20.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Label20.Location = New System.Drawing.Point(80, 96)
		Me.Label20.Name = "Label20"
		Me.Label20.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Label20.Size = New System.Drawing.Size(81, 17)
		Me.Label20.TabIndex = 54
		Me.Label20.Text = "Wednesday"
		Me.Label18.BackColor = System.Drawing.Color.FromArgb(CType(229, Byte), CType(236, Byte), CType(244, Byte))
		Me.Label18.Cursor = System.Windows.Forms.Cursors.Default
		Me.Label18.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Label18.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Label18.Location = New System.Drawing.Point(80, 64)
		Me.Label18.Name = "Label18"
		Me.Label18.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Label18.Size = New System.Drawing.Size(81, 17)
		Me.Label18.TabIndex = 53
		Me.Label18.Text = "Tuesday"
		Me.Label12.BackColor = System.Drawing.Color.FromArgb(CType(229, Byte), CType(236, Byte), CType(244, Byte))
		Me.Label12.Cursor = System.Windows.Forms.Cursors.Default
		Me.Label12.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Label12.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Label12.Location = New System.Drawing.Point(80, 32)
		Me.Label12.Name = "Label12"
		Me.Label12.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Label12.Size = New System.Drawing.Size(81, 17)
		Me.Label12.TabIndex = 52
		Me.Label12.Text = "Monday"
		Me.Frame6.BackColor = System.Drawing.Color.FromArgb(CType(229, Byte), CType(236, Byte), CType(244, Byte))
		Me.Frame6.Controls.Add(Me.Text9)
		Me.Frame6.Controls.Add(Me.Text8)
		Me.Frame6.Controls.Add(Me.Text7)
		Me.Frame6.Controls.Add(Me.Text2)
		Me.Frame6.Controls.Add(Me.Command3)
		Me.Frame6.Controls.Add(Me.Command2)
		Me.Frame6.Controls.Add(Me.List3)
		Me.Frame6.Controls.Add(Me.ImgChk1)
		Me.Frame6.Controls.Add(Me.ImgChk2)
		Me.Frame6.Controls.Add(Me.ImgChk3)
		Me.Frame6.Controls.Add(Me.ImgChk4)
		Me.Frame6.Controls.Add(Me.Label17)
		Me.Frame6.Controls.Add(Me.Label16)
		Me.Frame6.Controls.Add(Me.Label15)
		Me.Frame6.Controls.Add(Me.Label13)
		Me.Frame6.Controls.Add(Me.Label14)
		Me.Frame6.Controls.Add(Me.Label19)
		Me.Frame6.Controls.Add(Me.Label25)
		Me.Frame6.Controls.Add(Me.Label28)
		Me.Frame6.Controls.Add(Me.Label29)
		Me.Frame6.Controls.Add(Me.ImgUnChk1)
		Me.Frame6.Controls.Add(Me.ImgUnChk2)
		Me.Frame6.Controls.Add(Me.ImgUnChk3)
		Me.Frame6.Controls.Add(Me.ImgUnChk4)
		Me.Frame6.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Frame6.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Frame6.Location = New System.Drawing.Point(8, 208)
		Me.Frame6.Name = "Frame6"
		Me.Frame6.Padding = New System.Windows.Forms.Padding(0)
		Me.Frame6.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Frame6.Size = New System.Drawing.Size(345, 201)
		Me.Frame6.TabIndex = 40
		Me.Frame6.TabStop = False
		Me.Frame6.Text = "Time Restraint"
		Me.Text9.AcceptsReturn = True
		Me.Text9.BackColor = System.Drawing.Color.FromArgb(CType(192, Byte), CType(192, Byte), CType(192, Byte))
		Me.Text9.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.Text9.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Text9.ForeColor = System.Drawing.Color.Black
		Me.Text9.Location = New System.Drawing.Point(144, 88)
		Me.Text9.MaxLength = 0
		Me.Text9.Name = "Text9"
		Me.Text9.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Text9.Size = New System.Drawing.Size(25, 23)
		Me.Text9.TabIndex = 17
		Me.Text9.Text = "00"
		Me.Text8.AcceptsReturn = True
		Me.Text8.BackColor = System.Drawing.Color.FromArgb(CType(192, Byte), CType(192, Byte), CType(192, Byte))
		Me.Text8.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.Text8.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Text8.ForeColor = System.Drawing.Color.Black
		Me.Text8.Location = New System.Drawing.Point(184, 88)
		Me.Text8.MaxLength = 0
		Me.Text8.Name = "Text8"
		Me.Text8.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Text8.Size = New System.Drawing.Size(25, 23)
		Me.Text8.TabIndex = 18
		Me.Text8.Text = "00"
		Me.Text7.AcceptsReturn = True
		Me.Text7.BackColor = System.Drawing.Color.FromArgb(CType(192, Byte), CType(192, Byte), CType(192, Byte))
		Me.Text7.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.Text7.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Text7.ForeColor = System.Drawing.Color.Black
		Me.Text7.Location = New System.Drawing.Point(184, 32)
		Me.Text7.MaxLength = 0
		Me.Text7.Name = "Text7"
		Me.Text7.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Text7.Size = New System.Drawing.Size(25, 23)
		Me.Text7.TabIndex = 16
		Me.Text7.Text = "00"
		Me.Text2.AcceptsReturn = True
		Me.Text2.BackColor = System.Drawing.Color.FromArgb(CType(192, Byte), CType(192, Byte), CType(192, Byte))
		Me.Text2.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.Text2.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Text2.ForeColor = System.Drawing.Color.Black
		Me.Text2.Location = New System.Drawing.Point(144, 32)
		Me.Text2.MaxLength = 0
		Me.Text2.Name = "Text2"
		Me.Text2.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Text2.Size = New System.Drawing.Size(25, 23)
		Me.Text2.TabIndex = 15
		Me.Text2.Text = "00"
		Me.Command3.BackColor = System.Drawing.SystemColors.Control
		Me.Command3.Cursor = System.Windows.Forms.Cursors.Default
		Me.Command3.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Command3.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Command3.Location = New System.Drawing.Point(8, 168)
		Me.Command3.Name = "Command3"
		Me.Command3.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Command3.Size = New System.Drawing.Size(41, 25)
		Me.Command3.TabIndex = 20
		Me.Command3.Text = "Clear"
		Me.Command3.UseVisualStyleBackColor = False
		Me.Command2.BackColor = System.Drawing.SystemColors.Control
		Me.Command2.Cursor = System.Windows.Forms.Cursors.Default
		Me.Command2.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Command2.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Command2.Location = New System.Drawing.Point(8, 128)
		Me.Command2.Name = "Command2"
		Me.Command2.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Command2.Size = New System.Drawing.Size(41, 25)
		Me.Command2.TabIndex = 19
		Me.Command2.Text = "Add"
		Me.Command2.UseVisualStyleBackColor = False
		Me.List3.BackColor = System.Drawing.Color.FromArgb(CType(192, Byte), CType(192, Byte), CType(192, Byte))
		Me.List3.Cursor = System.Windows.Forms.Cursors.Default
		Me.List3.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.List3.ForeColor = System.Drawing.Color.Black
		Me.List3.ItemHeight = 16
		Me.List3.Location = New System.Drawing.Point(56, 144)
		Me.List3.Name = "List3"
		Me.List3.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.List3.Size = New System.Drawing.Size(281, 52)
		Me.List3.TabIndex = 21
		Me.Label17.BackColor = System.Drawing.Color.FromArgb(CType(229, Byte), CType(236, Byte), CType(244, Byte))
		Me.Label17.Cursor = System.Windows.Forms.Cursors.Default
		Me.Label17.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Label17.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Label17.Location = New System.Drawing.Point(248, 104)
		Me.Label17.Name = "Label17"
		Me.Label17.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Label17.Size = New System.Drawing.Size(25, 17)
		Me.Label17.TabIndex = 51
		Me.Label17.Text = "PM"
		Me.Label16.BackColor = System.Drawing.Color.FromArgb(CType(229, Byte), CType(236, Byte), CType(244, Byte))
		Me.Label16.Cursor = System.Windows.Forms.Cursors.Default
		Me.Label16.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Label16.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Label16.Location = New System.Drawing.Point(248, 80)
		Me.Label16.Name = "Label16"
		Me.Label16.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Label16.Size = New System.Drawing.Size(25, 17)
		Me.Label16.TabIndex = 50
		Me.Label16.Text = "AM"
		Me.Label15.BackColor = System.Drawing.Color.FromArgb(CType(229, Byte), CType(236, Byte), CType(244, Byte))
		Me.Label15.Cursor = System.Windows.Forms.Cursors.Default
		Me.Label15.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Label15.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Label15.Location = New System.Drawing.Point(248, 48)
		Me.Label15.Name = "Label15"
		Me.Label15.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Label15.Size = New System.Drawing.Size(25, 17)
		Me.Label15.TabIndex = 49
		Me.Label15.Text = "PM"
		Me.Label13.BackColor = System.Drawing.Color.FromArgb(CType(229, Byte), CType(236, Byte), CType(244, Byte))
		Me.Label13.Cursor = System.Windows.Forms.Cursors.Default
		Me.Label13.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Label13.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Label13.Location = New System.Drawing.Point(248, 24)
		Me.Label13.Name = "Label13"
		Me.Label13.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Label13.Size = New System.Drawing.Size(25, 17)
		Me.Label13.TabIndex = 48
		Me.Label13.Text = "AM"
		Me.Label14.BackColor = System.Drawing.Color.FromArgb(CType(229, Byte), CType(236, Byte), CType(244, Byte))
		Me.Label14.Cursor = System.Windows.Forms.Cursors.Default
		Me.Label14.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Label14.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Label14.Location = New System.Drawing.Point(176, 88)
		Me.Label14.Name = "Label14"
		Me.Label14.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Label14.Size = New System.Drawing.Size(9, 17)
		Me.Label14.TabIndex = 47
		Me.Label14.Text = ":"
		Me.Label19.BackColor = System.Drawing.Color.FromArgb(CType(229, Byte), CType(236, Byte), CType(244, Byte))
		Me.Label19.Cursor = System.Windows.Forms.Cursors.Default
		Me.Label19.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Label19.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Label19.Location = New System.Drawing.Point(176, 32)
		Me.Label19.Name = "Label19"
		Me.Label19.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Label19.Size = New System.Drawing.Size(9, 17)
		Me.Label19.TabIndex = 46
		Me.Label19.Text = ":"
		Me.Label25.BackColor = System.Drawing.Color.FromArgb(CType(229, Byte), CType(236, Byte), CType(244, Byte))
		Me.Label25.Cursor = System.Windows.Forms.Cursors.Default
		Me.Label25.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Label25.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Label25.Location = New System.Drawing.Point(67, 88)
		Me.Label25.Name = "Label25"
		Me.Label25.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Label25.Size = New System.Drawing.Size(70, 17)
		Me.Label25.TabIndex = 45
		Me.Label25.Text = "To time :"
		Me.Label25.TextAlign = System.Drawing.ContentAlignment.TopRight
		Me.Label28.BackColor = System.Drawing.Color.FromArgb(CType(229, Byte), CType(236, Byte), CType(244, Byte))
		Me.Label28.Cursor = System.Windows.Forms.Cursors.Default
		Me.Label28.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Label28.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Label28.Location = New System.Drawing.Point(64, 32)
		Me.Label28.Name = "Label28"
		Me.Label28.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Label28.Size = New System.Drawing.Size(73, 17)
		Me.Label28.TabIndex = 44
		Me.Label28.Text = "From time :"
		Me.Label28.TextAlign = System.Drawing.ContentAlignment.TopRight
		Me.Label29.BackColor = System.Drawing.Color.FromArgb(CType(229, Byte), CType(236, Byte), CType(244, Byte))
		Me.Label29.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
		Me.Label29.Cursor = System.Windows.Forms.Cursors.Default
		Me.Label29.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Label29.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Label29.Location = New System.Drawing.Point(56, 128)
		Me.Label29.Name = "Label29"
		Me.Label29.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Label29.Size = New System.Drawing.Size(281, 17)
		Me.Label29.TabIndex = 43
		Me.Label29.Text = "Created Time Restraints"
		Me.Label29.TextAlign = System.Drawing.ContentAlignment.TopCenter
		Me.Frame4.BackColor = System.Drawing.Color.FromArgb(CType(229, Byte), CType(236, Byte), CType(244, Byte))
		Me.Frame4.Controls.Add(Me.Command9)
		Me.Frame4.Controls.Add(Me.Command1)
		Me.Frame4.Controls.Add(Me.List2)
		Me.Frame4.Controls.Add(Me.Text6)
		Me.Frame4.Controls.Add(Me.Text1)
		Me.Frame4.Controls.Add(Me.Label30)
		Me.Frame4.Controls.Add(Me.Label31)
		Me.Frame4.Controls.Add(Me.Label32)
		Me.Frame4.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Frame4.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Frame4.Location = New System.Drawing.Point(8, 24)
		Me.Frame4.Name = "Frame4"
		Me.Frame4.Padding = New System.Windows.Forms.Padding(0)
		Me.Frame4.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Frame4.Size = New System.Drawing.Size(345, 177)
		Me.Frame4.TabIndex = 32
		Me.Frame4.TabStop = False
		Me.Frame4.Text = "Date Restraint"
		Me.Command9.BackColor = System.Drawing.SystemColors.Control
		Me.Command9.Cursor = System.Windows.Forms.Cursors.Default
		Me.Command9.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Command9.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Command9.Location = New System.Drawing.Point(8, 147)
		Me.Command9.Name = "Command9"
		Me.Command9.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Command9.Size = New System.Drawing.Size(41, 25)
		Me.Command9.TabIndex = 13
		Me.Command9.Text = "Clear"
		Me.Command9.UseVisualStyleBackColor = False
		Me.Command1.BackColor = System.Drawing.SystemColors.Control
		Me.Command1.Cursor = System.Windows.Forms.Cursors.Default
		Me.Command1.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Command1.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Command1.Location = New System.Drawing.Point(8, 104)
		Me.Command1.Name = "Command1"
		Me.Command1.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Command1.Size = New System.Drawing.Size(41, 25)
		Me.Command1.TabIndex = 12
		Me.Command1.Text = "Add"
		Me.Command1.UseVisualStyleBackColor = False
		Me.List2.BackColor = System.Drawing.Color.FromArgb(CType(192, Byte), CType(192, Byte), CType(192, Byte))
		Me.List2.Cursor = System.Windows.Forms.Cursors.Default
		Me.List2.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.List2.ForeColor = System.Drawing.Color.Black
		Me.List2.ItemHeight = 16
		Me.List2.Location = New System.Drawing.Point(56, 120)
		Me.List2.Name = "List2"
		Me.List2.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.List2.Size = New System.Drawing.Size(281, 52)
		Me.List2.TabIndex = 14
		Me.Text6.AcceptsReturn = True
		Me.Text6.BackColor = System.Drawing.Color.FromArgb(CType(192, Byte), CType(192, Byte), CType(192, Byte))
		Me.Text6.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.Text6.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Text6.ForeColor = System.Drawing.Color.Black
		Me.Text6.Location = New System.Drawing.Point(80, 24)
		Me.Text6.MaxLength = 0
		Me.Text6.Name = "Text6"
		Me.Text6.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Text6.Size = New System.Drawing.Size(89, 23)
		Me.Text6.TabIndex = 10
		Me.Text1.AcceptsReturn = True
		Me.Text1.BackColor = System.Drawing.Color.FromArgb(CType(192, Byte), CType(192, Byte), CType(192, Byte))
		Me.Text1.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.Text1.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Text1.ForeColor = System.Drawing.Color.Black
		Me.Text1.Location = New System.Drawing.Point(240, 24)
		Me.Text1.MaxLength = 0
		Me.Text1.Name = "Text1"
		Me.Text1.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Text1.Size = New System.Drawing.Size(89, 23)
		Me.Text1.TabIndex = 11
		Me.Label30.BackColor = System.Drawing.Color.FromArgb(CType(229, Byte), CType(236, Byte), CType(244, Byte))
		Me.Label30.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
		Me.Label30.Cursor = System.Windows.Forms.Cursors.Default
		Me.Label30.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Label30.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Label30.Location = New System.Drawing.Point(56, 104)
		Me.Label30.Name = "Label30"
		Me.Label30.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Label30.Size = New System.Drawing.Size(281, 17)
		Me.Label30.TabIndex = 39
		Me.Label30.Text = "Created Date Restraints"
		Me.Label30.TextAlign = System.Drawing.ContentAlignment.TopCenter
		Me.Label31.BackColor = System.Drawing.Color.FromArgb(CType(229, Byte), CType(236, Byte), CType(244, Byte))
		Me.Label31.Cursor = System.Windows.Forms.Cursors.Default
		Me.Label31.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Label31.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Label31.Location = New System.Drawing.Point(8, 24)
		Me.Label31.Name = "Label31"
		Me.Label31.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Label31.Size = New System.Drawing.Size(73, 17)
		Me.Label31.TabIndex = 36
		Me.Label31.Text = "From Date :"
		Me.Label32.BackColor = System.Drawing.Color.FromArgb(CType(229, Byte), CType(236, Byte), CType(244, Byte))
		Me.Label32.Cursor = System.Windows.Forms.Cursors.Default
		Me.Label32.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Label32.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Label32.Location = New System.Drawing.Point(184, 24)
		Me.Label32.Name = "Label32"
		Me.Label32.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Label32.Size = New System.Drawing.Size(57, 17)
		Me.Label32.TabIndex = 35
		Me.Label32.Text = "To Date :"
		Me.Frame3.BackColor = System.Drawing.Color.FromArgb(CType(229, Byte), CType(236, Byte), CType(244, Byte))
		Me.Frame3.Controls.Add(Me.Button2)
		Me.Frame3.Controls.Add(Me.Button1)
		Me.Frame3.Controls.Add(Me.Combo3)
		Me.Frame3.Controls.Add(Me.Command7)
		Me.Frame3.Controls.Add(Me.Command6)
		Me.Frame3.Controls.Add(Me.List5)
		Me.Frame3.Controls.Add(Me.Combo1)
		Me.Frame3.Controls.Add(Me.Command5)
		Me.Frame3.Controls.Add(Me.Command4)
		Me.Frame3.Controls.Add(Me.List4)
		Me.Frame3.Controls.Add(Me.Label27)
		Me.Frame3.Controls.Add(Me.Label26)
		Me.Frame3.Controls.Add(Me.Label10)
		Me.Frame3.Controls.Add(Me.Label11)
		Me.Frame3.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Frame3.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Frame3.Location = New System.Drawing.Point(6, 255)
		Me.Frame3.Name = "Frame3"
		Me.Frame3.Padding = New System.Windows.Forms.Padding(0)
		Me.Frame3.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Frame3.Size = New System.Drawing.Size(297, 332)
		Me.Frame3.TabIndex = 314
		Me.Frame3.TabStop = False
		Me.Frame3.Text = "Sale Rules"
		Me.Button2.BackColor = System.Drawing.SystemColors.Control
		Me.Button2.Cursor = System.Windows.Forms.Cursors.Default
		Me.Button2.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Button2.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Button2.Location = New System.Drawing.Point(8, 257)
		Me.Button2.Name = "Button2"
		Me.Button2.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Button2.Size = New System.Drawing.Size(41, 36)
		Me.Button2.TabIndex = 62
		Me.Button2.Text = "Add  All"
		Me.Button2.UseVisualStyleBackColor = False
		Me.Button1.BackColor = System.Drawing.SystemColors.Control
		Me.Button1.Cursor = System.Windows.Forms.Cursors.Default
		Me.Button1.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Button1.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Button1.Location = New System.Drawing.Point(7, 97)
		Me.Button1.Name = "Button1"
		Me.Button1.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Button1.Size = New System.Drawing.Size(41, 36)
		Me.Button1.TabIndex = 61
		Me.Button1.Text = "Add  All"
		Me.Button1.UseVisualStyleBackColor = False
		Me.Combo3.BackColor = System.Drawing.Color.FromArgb(CType(192, Byte), CType(192, Byte), CType(192, Byte))
		Me.Combo3.Cursor = System.Windows.Forms.Cursors.Default
		Me.Combo3.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Combo3.ForeColor = System.Drawing.Color.Black
		Me.Combo3.Location = New System.Drawing.Point(8, 203)
		Me.Combo3.Name = "Combo3"
		Me.Combo3.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Combo3.Size = New System.Drawing.Size(281, 21)
		Me.Combo3.Sorted = True
		Me.Combo3.TabIndex = 6
		Me.Combo3.Text = "Select an Item/Service"
		Me.Command7.BackColor = System.Drawing.SystemColors.Control
		Me.Command7.Cursor = System.Windows.Forms.Cursors.Default
		Me.Command7.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Command7.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Command7.Location = New System.Drawing.Point(8, 299)
		Me.Command7.Name = "Command7"
		Me.Command7.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Command7.Size = New System.Drawing.Size(41, 25)
		Me.Command7.TabIndex = 8
		Me.Command7.Text = "Clear"
		Me.Command7.UseVisualStyleBackColor = False
		Me.Command6.BackColor = System.Drawing.SystemColors.Control
		Me.Command6.Cursor = System.Windows.Forms.Cursors.Default
		Me.Command6.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Command6.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Command6.Location = New System.Drawing.Point(8, 226)
		Me.Command6.Name = "Command6"
		Me.Command6.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Command6.Size = New System.Drawing.Size(41, 25)
		Me.Command6.TabIndex = 7
		Me.Command6.Text = "Add"
		Me.Command6.UseVisualStyleBackColor = False
		Me.List5.BackColor = System.Drawing.Color.FromArgb(CType(192, Byte), CType(192, Byte), CType(192, Byte))
		Me.List5.Cursor = System.Windows.Forms.Cursors.Default
		Me.List5.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.List5.ForeColor = System.Drawing.Color.Black
		Me.List5.ItemHeight = 16
		Me.List5.Location = New System.Drawing.Point(56, 248)
		Me.List5.Name = "List5"
		Me.List5.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.List5.Size = New System.Drawing.Size(233, 68)
		Me.List5.TabIndex = 9
		Me.Combo1.BackColor = System.Drawing.Color.FromArgb(CType(192, Byte), CType(192, Byte), CType(192, Byte))
		Me.Combo1.Cursor = System.Windows.Forms.Cursors.Default
		Me.Combo1.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Combo1.ForeColor = System.Drawing.Color.Black
		Me.Combo1.Location = New System.Drawing.Point(7, 42)
		Me.Combo1.Name = "Combo1"
		Me.Combo1.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Combo1.Size = New System.Drawing.Size(281, 21)
		Me.Combo1.Sorted = True
		Me.Combo1.TabIndex = 2
		Me.Combo1.Text = "Select a Class"
		Me.Command5.BackColor = System.Drawing.SystemColors.Control
		Me.Command5.Cursor = System.Windows.Forms.Cursors.Default
		Me.Command5.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Command5.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Command5.Location = New System.Drawing.Point(7, 139)
		Me.Command5.Name = "Command5"
		Me.Command5.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Command5.Size = New System.Drawing.Size(41, 25)
		Me.Command5.TabIndex = 4
		Me.Command5.Text = "Clear"
		Me.Command5.UseVisualStyleBackColor = False
		Me.Command4.BackColor = System.Drawing.SystemColors.Control
		Me.Command4.Cursor = System.Windows.Forms.Cursors.Default
		Me.Command4.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Command4.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Command4.Location = New System.Drawing.Point(7, 66)
		Me.Command4.Name = "Command4"
		Me.Command4.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Command4.Size = New System.Drawing.Size(41, 25)
		Me.Command4.TabIndex = 3
		Me.Command4.Text = "Add"
		Me.Command4.UseVisualStyleBackColor = False
		Me.List4.BackColor = System.Drawing.Color.FromArgb(CType(192, Byte), CType(192, Byte), CType(192, Byte))
		Me.List4.Cursor = System.Windows.Forms.Cursors.Default
		Me.List4.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.List4.ForeColor = System.Drawing.Color.Black
		Me.List4.ItemHeight = 16
		Me.List4.Location = New System.Drawing.Point(55, 87)
		Me.List4.Name = "List4"
		Me.List4.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.List4.Size = New System.Drawing.Size(233, 68)
		Me.List4.TabIndex = 5
		Me.Label27.BackColor = System.Drawing.Color.FromArgb(CType(229, Byte), CType(236, Byte), CType(244, Byte))
		Me.Label27.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
		Me.Label27.Cursor = System.Windows.Forms.Cursors.Default
		Me.Label27.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Label27.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Label27.Location = New System.Drawing.Point(56, 231)
		Me.Label27.Name = "Label27"
		Me.Label27.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Label27.Size = New System.Drawing.Size(233, 17)
		Me.Label27.TabIndex = 60
		Me.Label27.Text = "Items / Services"
		Me.Label27.TextAlign = System.Drawing.ContentAlignment.TopCenter
		Me.Label26.BackColor = System.Drawing.Color.FromArgb(CType(229, Byte), CType(236, Byte), CType(244, Byte))
		Me.Label26.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
		Me.Label26.Cursor = System.Windows.Forms.Cursors.Default
		Me.Label26.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Label26.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Label26.Location = New System.Drawing.Point(55, 71)
		Me.Label26.Name = "Label26"
		Me.Label26.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Label26.Size = New System.Drawing.Size(233, 17)
		Me.Label26.TabIndex = 59
		Me.Label26.Text = "Classes"
		Me.Label26.TextAlign = System.Drawing.ContentAlignment.TopCenter
		Me.Label10.BackColor = System.Drawing.Color.FromArgb(CType(229, Byte), CType(236, Byte), CType(244, Byte))
		Me.Label10.Cursor = System.Windows.Forms.Cursors.Default
		Me.Label10.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Label10.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Label10.Location = New System.Drawing.Point(6, 183)
		Me.Label10.Name = "Label10"
		Me.Label10.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Label10.Size = New System.Drawing.Size(226, 17)
		Me.Label10.TabIndex = 31
		Me.Label10.Text = "Valid only for these items / services:"
		Me.Label11.BackColor = System.Drawing.Color.FromArgb(CType(229, Byte), CType(236, Byte), CType(244, Byte))
		Me.Label11.Cursor = System.Windows.Forms.Cursors.Default
		Me.Label11.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Label11.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Label11.Location = New System.Drawing.Point(5, 24)
		Me.Label11.Name = "Label11"
		Me.Label11.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Label11.Size = New System.Drawing.Size(273, 17)
		Me.Label11.TabIndex = 30
		Me.Label11.Text = "Valid only for all items in these Classes:"
		Me.Button18.BackgroundImage = CType(resources.GetObject("Button18.BackgroundImage"), System.Drawing.Image)
		Me.Button18.FlatAppearance.BorderColor = System.Drawing.Color.White
		Me.Button18.FlatAppearance.BorderSize = 0
		Me.Button18.FlatStyle = System.Windows.Forms.FlatStyle.Flat
		Me.Button18.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Button18.ForeColor = System.Drawing.Color.White
		Me.Button18.Location = New System.Drawing.Point(685, 236)
		Me.Button18.Name = "Button18"
		Me.Button18.Size = New System.Drawing.Size(71, 60)
		Me.Button18.TabIndex = 312
		Me.Button18.Text = "Save Sale"
		Me.Button18.UseVisualStyleBackColor = True
		Me.Button17.BackgroundImage = CType(resources.GetObject("Button17.BackgroundImage"), System.Drawing.Image)
		Me.Button17.FlatAppearance.BorderColor = System.Drawing.Color.White
		Me.Button17.FlatAppearance.BorderSize = 0
		Me.Button17.FlatStyle = System.Windows.Forms.FlatStyle.Flat
		Me.Button17.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Button17.ForeColor = System.Drawing.Color.White
		Me.Button17.Location = New System.Drawing.Point(685, 368)
		Me.Button17.Name = "Button17"
		Me.Button17.Size = New System.Drawing.Size(71, 60)
		Me.Button17.TabIndex = 311
		Me.Button17.Text = "Delete Sale"
		Me.Button17.UseVisualStyleBackColor = True
		Me.Combo2.BackColor = System.Drawing.Color.FromArgb(CType(192, Byte), CType(192, Byte), CType(192, Byte))
		Me.Combo2.Cursor = System.Windows.Forms.Cursors.Default
		Me.Combo2.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Combo2.ForeColor = System.Drawing.Color.Black
		Me.Combo2.Location = New System.Drawing.Point(6, 34)
		Me.Combo2.Name = "Combo2"
		Me.Combo2.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Combo2.Size = New System.Drawing.Size(297, 21)
		Me.Combo2.Sorted = True
		Me.Combo2.TabIndex = 310
		Me.Combo2.Text = "Name a New or Select an Existing Sale"
		Me.ImgOpt4.Cursor = System.Windows.Forms.Cursors.Default
		Me.ImgOpt4.Image = CType(resources.GetObject("ImgOpt4.Image"), System.Drawing.Image)
		Me.ImgOpt4.Location = New System.Drawing.Point(8, 88)
		Me.ImgOpt4.Name = "ImgOpt4"
		Me.ImgOpt4.Size = New System.Drawing.Size(29, 29)
		Me.ImgOpt4.TabIndex = 42
		Me.ImgOpt4.TabStop = False
		Me.ImgOpt4.Visible = False
		Me.ImgOpt5.Cursor = System.Windows.Forms.Cursors.Default
		Me.ImgOpt5.Image = CType(resources.GetObject("ImgOpt5.Image"), System.Drawing.Image)
		Me.ImgOpt5.Location = New System.Drawing.Point(8, 112)
		Me.ImgOpt5.Name = "ImgOpt5"
		Me.ImgOpt5.Size = New System.Drawing.Size(29, 29)
		Me.ImgOpt5.TabIndex = 37
		Me.ImgOpt5.TabStop = False
		Me.ImgOpt5.Visible = False
		Me.ImgOpt1.Cursor = System.Windows.Forms.Cursors.Default
		Me.ImgOpt1.Image = CType(resources.GetObject("ImgOpt1.Image"), System.Drawing.Image)
		Me.ImgOpt1.Location = New System.Drawing.Point(8, 16)
		Me.ImgOpt1.Name = "ImgOpt1"
		Me.ImgOpt1.Size = New System.Drawing.Size(29, 29)
		Me.ImgOpt1.TabIndex = 0
		Me.ImgOpt1.TabStop = False
		Me.ImgOpt2.Cursor = System.Windows.Forms.Cursors.Default
		Me.ImgOpt2.Image = CType(resources.GetObject("ImgOpt2.Image"), System.Drawing.Image)
		Me.ImgOpt2.Location = New System.Drawing.Point(8, 40)
		Me.ImgOpt2.Name = "ImgOpt2"
		Me.ImgOpt2.Size = New System.Drawing.Size(29, 29)
		Me.ImgOpt2.TabIndex = 1
		Me.ImgOpt2.TabStop = False
		Me.ImgOpt2.Visible = False
		Me.ImgOpt3.Cursor = System.Windows.Forms.Cursors.Default
		Me.ImgOpt3.Image = CType(resources.GetObject("ImgOpt3.Image"), System.Drawing.Image)
		Me.ImgOpt3.Location = New System.Drawing.Point(8, 64)
		Me.ImgOpt3.Name = "ImgOpt3"
		Me.ImgOpt3.Size = New System.Drawing.Size(29, 29)
		Me.ImgOpt3.TabIndex = 2
		Me.ImgOpt3.TabStop = False
		Me.ImgOpt3.Visible = False
		Me.ImgUnOpt4.Cursor = System.Windows.Forms.Cursors.Default
		Me.ImgUnOpt4.Image = CType(resources.GetObject("ImgUnOpt4.Image"), System.Drawing.Image)
		Me.ImgUnOpt4.Location = New System.Drawing.Point(8, 88)
		Me.ImgUnOpt4.Name = "ImgUnOpt4"
		Me.ImgUnOpt4.Size = New System.Drawing.Size(29, 29)
		Me.ImgUnOpt4.TabIndex = 44
		Me.ImgUnOpt4.TabStop = False
		Me.ImgUnOpt5.Cursor = System.Windows.Forms.Cursors.Default
		Me.ImgUnOpt5.Image = CType(resources.GetObject("ImgUnOpt5.Image"), System.Drawing.Image)
		Me.ImgUnOpt5.Location = New System.Drawing.Point(8, 112)
		Me.ImgUnOpt5.Name = "ImgUnOpt5"
		Me.ImgUnOpt5.Size = New System.Drawing.Size(29, 29)
		Me.ImgUnOpt5.TabIndex = 39
		Me.ImgUnOpt5.TabStop = False
		Me.ImgUnOpt2.Cursor = System.Windows.Forms.Cursors.Default
		Me.ImgUnOpt2.Image = CType(resources.GetObject("ImgUnOpt2.Image"), System.Drawing.Image)
		Me.ImgUnOpt2.Location = New System.Drawing.Point(8, 40)
		Me.ImgUnOpt2.Name = "ImgUnOpt2"
		Me.ImgUnOpt2.Size = New System.Drawing.Size(29, 29)
		Me.ImgUnOpt2.TabIndex = 16
		Me.ImgUnOpt2.TabStop = False
		Me.ImgUnOpt3.Cursor = System.Windows.Forms.Cursors.Default
		Me.ImgUnOpt3.Image = CType(resources.GetObject("ImgUnOpt3.Image"), System.Drawing.Image)
		Me.ImgUnOpt3.Location = New System.Drawing.Point(8, 64)
		Me.ImgUnOpt3.Name = "ImgUnOpt3"
		Me.ImgUnOpt3.Size = New System.Drawing.Size(29, 29)
		Me.ImgUnOpt3.TabIndex = 17
		Me.ImgUnOpt3.TabStop = False
		Me.ImgUnOpt1.Cursor = System.Windows.Forms.Cursors.Default
		Me.ImgUnOpt1.Image = CType(resources.GetObject("ImgUnOpt1.Image"), System.Drawing.Image)
		Me.ImgUnOpt1.Location = New System.Drawing.Point(8, 16)
		Me.ImgUnOpt1.Name = "ImgUnOpt1"
		Me.ImgUnOpt1.Size = New System.Drawing.Size(29, 29)
		Me.ImgUnOpt1.TabIndex = 19
		Me.ImgUnOpt1.TabStop = False
		Me.ImgUnOpt1.Visible = False
		Me.ImgChk9.Cursor = System.Windows.Forms.Cursors.Default
		Me.ImgChk9.Image = CType(resources.GetObject("ImgChk9.Image"), System.Drawing.Image)
		Me.ImgChk9.Location = New System.Drawing.Point(184, 40)
		Me.ImgChk9.Name = "ImgChk9"
		Me.ImgChk9.Size = New System.Drawing.Size(28, 23)
		Me.ImgChk9.TabIndex = 59
		Me.ImgChk9.TabStop = False
		Me.ImgChk9.Visible = False
		Me.ImgChk10.Cursor = System.Windows.Forms.Cursors.Default
		Me.ImgChk10.Image = CType(resources.GetObject("ImgChk10.Image"), System.Drawing.Image)
		Me.ImgChk10.Location = New System.Drawing.Point(184, 72)
		Me.ImgChk10.Name = "ImgChk10"
		Me.ImgChk10.Size = New System.Drawing.Size(28, 23)
		Me.ImgChk10.TabIndex = 60
		Me.ImgChk10.TabStop = False
		Me.ImgChk10.Visible = False
		Me.ImgChk5.Cursor = System.Windows.Forms.Cursors.Default
		Me.ImgChk5.Image = CType(resources.GetObject("ImgChk5.Image"), System.Drawing.Image)
		Me.ImgChk5.Location = New System.Drawing.Point(48, 24)
		Me.ImgChk5.Name = "ImgChk5"
		Me.ImgChk5.Size = New System.Drawing.Size(28, 23)
		Me.ImgChk5.TabIndex = 61
		Me.ImgChk5.TabStop = False
		Me.ImgChk5.Visible = False
		Me.ImgChk6.Cursor = System.Windows.Forms.Cursors.Default
		Me.ImgChk6.Image = CType(resources.GetObject("ImgChk6.Image"), System.Drawing.Image)
		Me.ImgChk6.Location = New System.Drawing.Point(48, 56)
		Me.ImgChk6.Name = "ImgChk6"
		Me.ImgChk6.Size = New System.Drawing.Size(28, 23)
		Me.ImgChk6.TabIndex = 62
		Me.ImgChk6.TabStop = False
		Me.ImgChk6.Visible = False
		Me.ImgChk7.Cursor = System.Windows.Forms.Cursors.Default
		Me.ImgChk7.Image = CType(resources.GetObject("ImgChk7.Image"), System.Drawing.Image)
		Me.ImgChk7.Location = New System.Drawing.Point(48, 88)
		Me.ImgChk7.Name = "ImgChk7"
		Me.ImgChk7.Size = New System.Drawing.Size(28, 23)
		Me.ImgChk7.TabIndex = 63
		Me.ImgChk7.TabStop = False
		Me.ImgChk7.Visible = False
		Me.ImgChk8.Cursor = System.Windows.Forms.Cursors.Default
		Me.ImgChk8.Image = CType(resources.GetObject("ImgChk8.Image"), System.Drawing.Image)
		Me.ImgChk8.Location = New System.Drawing.Point(48, 120)
		Me.ImgChk8.Name = "ImgChk8"
		Me.ImgChk8.Size = New System.Drawing.Size(28, 23)
		Me.ImgChk8.TabIndex = 64
		Me.ImgChk8.TabStop = False
		Me.ImgChk8.Visible = False
		Me.ImgChk11.Cursor = System.Windows.Forms.Cursors.Default
		Me.ImgChk11.Image = CType(resources.GetObject("ImgChk11.Image"), System.Drawing.Image)
		Me.ImgChk11.Location = New System.Drawing.Point(184, 104)
		Me.ImgChk11.Name = "ImgChk11"
		Me.ImgChk11.Size = New System.Drawing.Size(28, 23)
		Me.ImgChk11.TabIndex = 65
		Me.ImgChk11.TabStop = False
		Me.ImgChk11.Visible = False
		Me.ImgUnChk9.Cursor = System.Windows.Forms.Cursors.Default
		Me.ImgUnChk9.Image = CType(resources.GetObject("ImgUnChk9.Image"), System.Drawing.Image)
		Me.ImgUnChk9.Location = New System.Drawing.Point(184, 40)
		Me.ImgUnChk9.Name = "ImgUnChk9"
		Me.ImgUnChk9.Size = New System.Drawing.Size(28, 23)
		Me.ImgUnChk9.TabIndex = 66
		Me.ImgUnChk9.TabStop = False
		Me.ImgUnChk10.Cursor = System.Windows.Forms.Cursors.Default
		Me.ImgUnChk10.Image = CType(resources.GetObject("ImgUnChk10.Image"), System.Drawing.Image)
		Me.ImgUnChk10.Location = New System.Drawing.Point(184, 72)
		Me.ImgUnChk10.Name = "ImgUnChk10"
		Me.ImgUnChk10.Size = New System.Drawing.Size(28, 23)
		Me.ImgUnChk10.TabIndex = 67
		Me.ImgUnChk10.TabStop = False
		Me.ImgUnChk5.Cursor = System.Windows.Forms.Cursors.Default
		Me.ImgUnChk5.Image = CType(resources.GetObject("ImgUnChk5.Image"), System.Drawing.Image)
		Me.ImgUnChk5.Location = New System.Drawing.Point(48, 24)
		Me.ImgUnChk5.Name = "ImgUnChk5"
		Me.ImgUnChk5.Size = New System.Drawing.Size(28, 23)
		Me.ImgUnChk5.TabIndex = 68
		Me.ImgUnChk5.TabStop = False
		Me.ImgUnChk6.Cursor = System.Windows.Forms.Cursors.Default
		Me.ImgUnChk6.Image = CType(resources.GetObject("ImgUnChk6.Image"), System.Drawing.Image)
		Me.ImgUnChk6.Location = New System.Drawing.Point(48, 56)
		Me.ImgUnChk6.Name = "ImgUnChk6"
		Me.ImgUnChk6.Size = New System.Drawing.Size(28, 23)
		Me.ImgUnChk6.TabIndex = 69
		Me.ImgUnChk6.TabStop = False
		Me.ImgUnChk7.Cursor = System.Windows.Forms.Cursors.Default
		Me.ImgUnChk7.Image = CType(resources.GetObject("ImgUnChk7.Image"), System.Drawing.Image)
		Me.ImgUnChk7.Location = New System.Drawing.Point(48, 88)
		Me.ImgUnChk7.Name = "ImgUnChk7"
		Me.ImgUnChk7.Size = New System.Drawing.Size(28, 23)
		Me.ImgUnChk7.TabIndex = 70
		Me.ImgUnChk7.TabStop = False
		Me.ImgUnChk8.Cursor = System.Windows.Forms.Cursors.Default
		Me.ImgUnChk8.Image = CType(resources.GetObject("ImgUnChk8.Image"), System.Drawing.Image)
		Me.ImgUnChk8.Location = New System.Drawing.Point(48, 120)
		Me.ImgUnChk8.Name = "ImgUnChk8"
		Me.ImgUnChk8.Size = New System.Drawing.Size(28, 23)
		Me.ImgUnChk8.TabIndex = 71
		Me.ImgUnChk8.TabStop = False
		Me.ImgUnChk11.Cursor = System.Windows.Forms.Cursors.Default
		Me.ImgUnChk11.Image = CType(resources.GetObject("ImgUnChk11.Image"), System.Drawing.Image)
		Me.ImgUnChk11.Location = New System.Drawing.Point(184, 104)
		Me.ImgUnChk11.Name = "ImgUnChk11"
		Me.ImgUnChk11.Size = New System.Drawing.Size(28, 23)
		Me.ImgUnChk11.TabIndex = 72
		Me.ImgUnChk11.TabStop = False
		Me.ImgChk1.Cursor = System.Windows.Forms.Cursors.Default
		Me.ImgChk1.Image = CType(resources.GetObject("ImgChk1.Image"), System.Drawing.Image)
		Me.ImgChk1.Location = New System.Drawing.Point(216, 16)
		Me.ImgChk1.Name = "ImgChk1"
		Me.ImgChk1.Size = New System.Drawing.Size(28, 23)
		Me.ImgChk1.TabIndex = 22
		Me.ImgChk1.TabStop = False
		Me.ImgChk1.Visible = False
		Me.ImgChk2.Cursor = System.Windows.Forms.Cursors.Default
		Me.ImgChk2.Image = CType(resources.GetObject("ImgChk2.Image"), System.Drawing.Image)
		Me.ImgChk2.Location = New System.Drawing.Point(216, 40)
		Me.ImgChk2.Name = "ImgChk2"
		Me.ImgChk2.Size = New System.Drawing.Size(28, 23)
		Me.ImgChk2.TabIndex = 23
		Me.ImgChk2.TabStop = False
		Me.ImgChk2.Visible = False
		Me.ImgChk3.Cursor = System.Windows.Forms.Cursors.Default
		Me.ImgChk3.Image = CType(resources.GetObject("ImgChk3.Image"), System.Drawing.Image)
		Me.ImgChk3.Location = New System.Drawing.Point(216, 72)
		Me.ImgChk3.Name = "ImgChk3"
		Me.ImgChk3.Size = New System.Drawing.Size(28, 23)
		Me.ImgChk3.TabIndex = 24
		Me.ImgChk3.TabStop = False
		Me.ImgChk3.Visible = False
		Me.ImgChk4.Cursor = System.Windows.Forms.Cursors.Default
		Me.ImgChk4.Image = CType(resources.GetObject("ImgChk4.Image"), System.Drawing.Image)
		Me.ImgChk4.Location = New System.Drawing.Point(216, 96)
		Me.ImgChk4.Name = "ImgChk4"
		Me.ImgChk4.Size = New System.Drawing.Size(28, 23)
		Me.ImgChk4.TabIndex = 25
		Me.ImgChk4.TabStop = False
		Me.ImgChk4.Visible = False
		Me.ImgUnChk1.Cursor = System.Windows.Forms.Cursors.Default
		Me.ImgUnChk1.Image = CType(resources.GetObject("ImgUnChk1.Image"), System.Drawing.Image)
		Me.ImgUnChk1.Location = New System.Drawing.Point(216, 16)
		Me.ImgUnChk1.Name = "ImgUnChk1"
		Me.ImgUnChk1.Size = New System.Drawing.Size(28, 23)
		Me.ImgUnChk1.TabIndex = 52
		Me.ImgUnChk1.TabStop = False
		Me.ImgUnChk2.Cursor = System.Windows.Forms.Cursors.Default
		Me.ImgUnChk2.Image = CType(resources.GetObject("ImgUnChk2.Image"), System.Drawing.Image)
		Me.ImgUnChk2.Location = New System.Drawing.Point(216, 40)
		Me.ImgUnChk2.Name = "ImgUnChk2"
		Me.ImgUnChk2.Size = New System.Drawing.Size(28, 23)
		Me.ImgUnChk2.TabIndex = 53
		Me.ImgUnChk2.TabStop = False
		Me.ImgUnChk3.Cursor = System.Windows.Forms.Cursors.Default
		Me.ImgUnChk3.Image = CType(resources.GetObject("ImgUnChk3.Image"), System.Drawing.Image)
		Me.ImgUnChk3.Location = New System.Drawing.Point(216, 72)
		Me.ImgUnChk3.Name = "ImgUnChk3"
		Me.ImgUnChk3.Size = New System.Drawing.Size(28, 23)
		Me.ImgUnChk3.TabIndex = 54
		Me.ImgUnChk3.TabStop = False
		Me.ImgUnChk4.Cursor = System.Windows.Forms.Cursors.Default
		Me.ImgUnChk4.Image = CType(resources.GetObject("ImgUnChk4.Image"), System.Drawing.Image)
		Me.ImgUnChk4.Location = New System.Drawing.Point(216, 96)
		Me.ImgUnChk4.Name = "ImgUnChk4"
		Me.ImgUnChk4.Size = New System.Drawing.Size(28, 23)
		Me.ImgUnChk4.TabIndex = 55
		Me.ImgUnChk4.TabStop = False
		Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 14.0!)
		Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.None
		Me.BackColor = System.Drawing.Color.FromArgb(CType(229, Byte), CType(236, Byte), CType(244, Byte))
		Me.ClientSize = New System.Drawing.Size(768, 598)
		Me.ControlBox = False
		Me.Controls.Add(Me.MonthView1)
		Me.Controls.Add(Me.Frame1)
		Me.Controls.Add(Me.Button21)
		Me.Controls.Add(Me.Button19)
		Me.Controls.Add(Me.Button20)
		Me.Controls.Add(Me.MonthView2)
		Me.Controls.Add(Me.Frame2)
		Me.Controls.Add(Me.Frame3)
		Me.Controls.Add(Me.Button18)
		Me.Controls.Add(Me.Button17)
		Me.Controls.Add(Me.Combo2)
		Me.Font = New System.Drawing.Font("Arial", 8.0!)
		Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
		Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
		Me.Location = New System.Drawing.Point(1, 1)
		Me.MaximizeBox = False
		Me.MinimizeBox = False
		Me.Name = "Sales"
		Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
		Me.Frame1.ResumeLayout(False)
		Me.Frame1.PerformLayout()
		Me.Frame2.ResumeLayout(False)
		Me.Frame5.ResumeLayout(False)
		Me.Frame6.ResumeLayout(False)
		Me.Frame6.PerformLayout()
		Me.Frame4.ResumeLayout(False)
		Me.Frame4.PerformLayout()
		Me.Frame3.ResumeLayout(False)
		CType(Me.ImgOpt4, System.ComponentModel.ISupportInitialize).EndInit()
		CType(Me.ImgOpt5, System.ComponentModel.ISupportInitialize).EndInit()
		CType(Me.ImgOpt1, System.ComponentModel.ISupportInitialize).EndInit()
		CType(Me.ImgOpt2, System.ComponentModel.ISupportInitialize).EndInit()
		CType(Me.ImgOpt3, System.ComponentModel.ISupportInitialize).EndInit()
		CType(Me.ImgUnOpt4, System.ComponentModel.ISupportInitialize).EndInit()
		CType(Me.ImgUnOpt5, System.ComponentModel.ISupportInitialize).EndInit()
		CType(Me.ImgUnOpt2, System.ComponentModel.ISupportInitialize).EndInit()
		CType(Me.ImgUnOpt3, System.ComponentModel.ISupportInitialize).EndInit()
		CType(Me.ImgUnOpt1, System.ComponentModel.ISupportInitialize).EndInit()
		CType(Me.ImgChk9, System.ComponentModel.ISupportInitialize).EndInit()
		CType(Me.ImgChk10, System.ComponentModel.ISupportInitialize).EndInit()
		CType(Me.ImgChk5, System.ComponentModel.ISupportInitialize).EndInit()
		CType(Me.ImgChk6, System.ComponentModel.ISupportInitialize).EndInit()
		CType(Me.ImgChk7, System.ComponentModel.ISupportInitialize).EndInit()
		CType(Me.ImgChk8, System.ComponentModel.ISupportInitialize).EndInit()
		CType(Me.ImgChk11, System.ComponentModel.ISupportInitialize).EndInit()
		CType(Me.ImgUnChk9, System.ComponentModel.ISupportInitialize).EndInit()
		CType(Me.ImgUnChk10, System.ComponentModel.ISupportInitialize).EndInit()
		CType(Me.ImgUnChk5, System.ComponentModel.ISupportInitialize).EndInit()
		CType(Me.ImgUnChk6, System.ComponentModel.ISupportInitialize).EndInit()
		CType(Me.ImgUnChk7, System.ComponentModel.ISupportInitialize).EndInit()
		CType(Me.ImgUnChk8, System.ComponentModel.ISupportInitialize).EndInit()
		CType(Me.ImgUnChk11, System.ComponentModel.ISupportInitialize).EndInit()
		CType(Me.ImgChk1, System.ComponentModel.ISupportInitialize).EndInit()
		CType(Me.ImgChk2, System.ComponentModel.ISupportInitialize).EndInit()
		CType(Me.ImgChk3, System.ComponentModel.ISupportInitialize).EndInit()
		CType(Me.ImgChk4, System.ComponentModel.ISupportInitialize).EndInit()
		CType(Me.ImgUnChk1, System.ComponentModel.ISupportInitialize).EndInit()
		CType(Me.ImgUnChk2, System.ComponentModel.ISupportInitialize).EndInit()
		CType(Me.ImgUnChk3, System.ComponentModel.ISupportInitialize).EndInit()
		CType(Me.ImgUnChk4, System.ComponentModel.ISupportInitialize).EndInit()
		Me.ResumeLayout(False)

	End Sub
#End Region 
End Class
