Partial Class Form22
    Inherits System.Windows.Forms.Form

    'Creates the controls the pieces of Form22 declare: the calendar, the view and employee
    'options, the appointment fields on the left, the schedule grid and the button row below it.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.BindingSource1 = New System.Windows.Forms.BindingSource(Me.components)
        Me.PrintDocument1 = New System.Drawing.Printing.PrintDocument()
        Me.MonthView1 = New System.Windows.Forms.MonthCalendar()
        Me.Frame1 = New System.Windows.Forms.GroupBox()
        Me.ImgOpt1 = New System.Windows.Forms.PictureBox()
        Me.ImgUnOpt1 = New System.Windows.Forms.PictureBox()
        Me.Label17 = New System.Windows.Forms.Label()
        Me.ImgOpt2 = New System.Windows.Forms.PictureBox()
        Me.ImgUnOpt2 = New System.Windows.Forms.PictureBox()
        Me.Label18 = New System.Windows.Forms.Label()
        Me.ImgOpt3 = New System.Windows.Forms.PictureBox()
        Me.ImgUnOpt3 = New System.Windows.Forms.PictureBox()
        Me.Label19 = New System.Windows.Forms.Label()
        Me.Frame2 = New System.Windows.Forms.GroupBox()
        Me.ImgOpt4 = New System.Windows.Forms.PictureBox()
        Me.ImgUnOpt4 = New System.Windows.Forms.PictureBox()
        Me.Label20 = New System.Windows.Forms.Label()
        Me.ImgOpt5 = New System.Windows.Forms.PictureBox()
        Me.ImgUnOpt5 = New System.Windows.Forms.PictureBox()
        Me.Label21 = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Text1 = New System.Windows.Forms.TextBox()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.Text3 = New System.Windows.Forms.TextBox()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Combo1 = New System.Windows.Forms.ComboBox()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.Text2 = New System.Windows.Forms.TextBox()
        Me.Label13 = New System.Windows.Forms.Label()
        Me.Text7 = New System.Windows.Forms.TextBox()
        Me.ImgChk1 = New System.Windows.Forms.PictureBox()
        Me.ImgUnChk1 = New System.Windows.Forms.PictureBox()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.ImgChk2 = New System.Windows.Forms.PictureBox()
        Me.ImgUnChk2 = New System.Windows.Forms.PictureBox()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.Text9 = New System.Windows.Forms.TextBox()
        Me.Label14 = New System.Windows.Forms.Label()
        Me.Text8 = New System.Windows.Forms.TextBox()
        Me.ImgChk3 = New System.Windows.Forms.PictureBox()
        Me.ImgUnChk3 = New System.Windows.Forms.PictureBox()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.ImgChk4 = New System.Windows.Forms.PictureBox()
        Me.ImgUnChk4 = New System.Windows.Forms.PictureBox()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.Text4 = New System.Windows.Forms.TextBox()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.Text6 = New System.Windows.Forms.TextBox()
        Me.Label15 = New System.Windows.Forms.Label()
        Me.Text5 = New System.Windows.Forms.TextBox()
        Me.Text11 = New System.Windows.Forms.TextBox()
        Me.DataGridView1 = New System.Windows.Forms.DataGridView()
        Me.Button17 = New System.Windows.Forms.Button()
        Me.Button21 = New System.Windows.Forms.Button()
        Me.Button20 = New System.Windows.Forms.Button()
        Me.Button18 = New System.Windows.Forms.Button()
        Me.Button22 = New System.Windows.Forms.Button()
        Me.Button19 = New System.Windows.Forms.Button()
        Me.Button3 = New System.Windows.Forms.Button()
        Me.Button1 = New System.Windows.Forms.Button()
        Me.Button2 = New System.Windows.Forms.Button()
        Me.Button23 = New System.Windows.Forms.Button()
        CType(Me.BindingSource1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.DataGridView1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Frame1.SuspendLayout()
        Me.Frame2.SuspendLayout()
        Me.SuspendLayout()
        '
        'MonthView1
        '
        Me.MonthView1.Location = New System.Drawing.Point(8, 8)
        Me.MonthView1.Name = "MonthView1"
        Me.MonthView1.TabIndex = 0
        '
        'Frame1
        '
        Me.Frame1.Controls.Add(Me.ImgOpt1)
        Me.Frame1.Controls.Add(Me.ImgUnOpt1)
        Me.Frame1.Controls.Add(Me.Label17)
        Me.Frame1.Controls.Add(Me.ImgOpt2)
        Me.Frame1.Controls.Add(Me.ImgUnOpt2)
        Me.Frame1.Controls.Add(Me.Label18)
        Me.Frame1.Controls.Add(Me.ImgOpt3)
        Me.Frame1.Controls.Add(Me.ImgUnOpt3)
        Me.Frame1.Controls.Add(Me.Label19)
        Me.Frame1.BackColor = System.Drawing.Color.FromArgb(CType(CType(229, Byte), Integer), CType(CType(236, Byte), Integer), CType(CType(244, Byte), Integer))
        Me.Frame1.Location = New System.Drawing.Point(8, 180)
        Me.Frame1.Name = "Frame1"
        Me.Frame1.Size = New System.Drawing.Size(252, 48)
        Me.Frame1.TabIndex = 1
        Me.Frame1.Text = "View"
        '
        'ImgOpt1
        '
        Me.ImgOpt1.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.ImgOpt1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.ImgOpt1.Cursor = System.Windows.Forms.Cursors.Hand
        Me.ImgOpt1.Location = New System.Drawing.Point(10, 20)
        Me.ImgOpt1.Name = "ImgOpt1"
        Me.ImgOpt1.Size = New System.Drawing.Size(18, 18)
        '
        'ImgUnOpt1
        '
        Me.ImgUnOpt1.BackColor = System.Drawing.Color.White
        Me.ImgUnOpt1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.ImgUnOpt1.Cursor = System.Windows.Forms.Cursors.Hand
        Me.ImgUnOpt1.Location = New System.Drawing.Point(10, 20)
        Me.ImgUnOpt1.Name = "ImgUnOpt1"
        Me.ImgUnOpt1.Size = New System.Drawing.Size(18, 18)
        Me.ImgUnOpt1.Visible = False
        '
        'Label17
        '
        Me.Label17.AutoSize = True
        Me.Label17.Location = New System.Drawing.Point(32, 22)
        Me.Label17.Name = "Label17"
        Me.Label17.Text = "Day"
        '
        'ImgOpt2
        '
        Me.ImgOpt2.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.ImgOpt2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.ImgOpt2.Cursor = System.Windows.Forms.Cursors.Hand
        Me.ImgOpt2.Location = New System.Drawing.Point(90, 20)
        Me.ImgOpt2.Name = "ImgOpt2"
        Me.ImgOpt2.Size = New System.Drawing.Size(18, 18)
        Me.ImgOpt2.Visible = False
        '
        'ImgUnOpt2
        '
        Me.ImgUnOpt2.BackColor = System.Drawing.Color.White
        Me.ImgUnOpt2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.ImgUnOpt2.Cursor = System.Windows.Forms.Cursors.Hand
        Me.ImgUnOpt2.Location = New System.Drawing.Point(90, 20)
        Me.ImgUnOpt2.Name = "ImgUnOpt2"
        Me.ImgUnOpt2.Size = New System.Drawing.Size(18, 18)
        '
        'Label18
        '
        Me.Label18.AutoSize = True
        Me.Label18.Location = New System.Drawing.Point(112, 22)
        Me.Label18.Name = "Label18"
        Me.Label18.Text = "Week"
        '
        'ImgOpt3
        '
        Me.ImgOpt3.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.ImgOpt3.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.ImgOpt3.Cursor = System.Windows.Forms.Cursors.Hand
        Me.ImgOpt3.Location = New System.Drawing.Point(170, 20)
        Me.ImgOpt3.Name = "ImgOpt3"
        Me.ImgOpt3.Size = New System.Drawing.Size(18, 18)
        Me.ImgOpt3.Visible = False
        '
        'ImgUnOpt3
        '
        Me.ImgUnOpt3.BackColor = System.Drawing.Color.White
        Me.ImgUnOpt3.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.ImgUnOpt3.Cursor = System.Windows.Forms.Cursors.Hand
        Me.ImgUnOpt3.Location = New System.Drawing.Point(170, 20)
        Me.ImgUnOpt3.Name = "ImgUnOpt3"
        Me.ImgUnOpt3.Size = New System.Drawing.Size(18, 18)
        '
        'Label19
        '
        Me.Label19.AutoSize = True
        Me.Label19.Location = New System.Drawing.Point(192, 22)
        Me.Label19.Name = "Label19"
        Me.Label19.Text = "Month"
        '
        'Frame2
        '
        Me.Frame2.Controls.Add(Me.ImgOpt4)
        Me.Frame2.Controls.Add(Me.ImgUnOpt4)
        Me.Frame2.Controls.Add(Me.Label20)
        Me.Frame2.Controls.Add(Me.ImgOpt5)
        Me.Frame2.Controls.Add(Me.ImgUnOpt5)
        Me.Frame2.Controls.Add(Me.Label21)
        Me.Frame2.BackColor = System.Drawing.Color.FromArgb(CType(CType(229, Byte), Integer), CType(CType(236, Byte), Integer), CType(CType(244, Byte), Integer))
        Me.Frame2.Location = New System.Drawing.Point(8, 232)
        Me.Frame2.Name = "Frame2"
        Me.Frame2.Size = New System.Drawing.Size(252, 48)
        Me.Frame2.TabIndex = 2
        Me.Frame2.Text = "Employees"
        '
        'ImgOpt4
        '
        Me.ImgOpt4.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.ImgOpt4.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.ImgOpt4.Cursor = System.Windows.Forms.Cursors.Hand
        Me.ImgOpt4.Location = New System.Drawing.Point(10, 20)
        Me.ImgOpt4.Name = "ImgOpt4"
        Me.ImgOpt4.Size = New System.Drawing.Size(18, 18)
        '
        'ImgUnOpt4
        '
        Me.ImgUnOpt4.BackColor = System.Drawing.Color.White
        Me.ImgUnOpt4.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.ImgUnOpt4.Cursor = System.Windows.Forms.Cursors.Hand
        Me.ImgUnOpt4.Location = New System.Drawing.Point(10, 20)
        Me.ImgUnOpt4.Name = "ImgUnOpt4"
        Me.ImgUnOpt4.Size = New System.Drawing.Size(18, 18)
        Me.ImgUnOpt4.Visible = False
        '
        'Label20
        '
        Me.Label20.AutoSize = True
        Me.Label20.Location = New System.Drawing.Point(32, 22)
        Me.Label20.Name = "Label20"
        Me.Label20.Text = "All"
        '
        'ImgOpt5
        '
        Me.ImgOpt5.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.ImgOpt5.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.ImgOpt5.Cursor = System.Windows.Forms.Cursors.Hand
        Me.ImgOpt5.Location = New System.Drawing.Point(90, 20)
        Me.ImgOpt5.Name = "ImgOpt5"
        Me.ImgOpt5.Size = New System.Drawing.Size(18, 18)
        Me.ImgOpt5.Visible = False
        '
        'ImgUnOpt5
        '
        Me.ImgUnOpt5.BackColor = System.Drawing.Color.White
        Me.ImgUnOpt5.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.ImgUnOpt5.Cursor = System.Windows.Forms.Cursors.Hand
        Me.ImgUnOpt5.Location = New System.Drawing.Point(90, 20)
        Me.ImgUnOpt5.Name = "ImgUnOpt5"
        Me.ImgUnOpt5.Size = New System.Drawing.Size(18, 18)
        '
        'Label21
        '
        Me.Label21.AutoSize = True
        Me.Label21.Location = New System.Drawing.Point(112, 22)
        Me.Label21.Name = "Label21"
        Me.Label21.Text = "Selected Employee"
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(8, 292)
        Me.Label1.Name = "Label1"
        Me.Label1.Text = "Date:"
        '
        'Text1
        '
        Me.Text1.Location = New System.Drawing.Point(100, 288)
        Me.Text1.Name = "Text1"
        Me.Text1.Size = New System.Drawing.Size(160, 20)
        Me.Text1.TabIndex = 3
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Location = New System.Drawing.Point(8, 318)
        Me.Label8.Name = "Label8"
        Me.Label8.Text = "To Date:"
        Me.Label8.Visible = False
        '
        'Text3
        '
        Me.Text3.Location = New System.Drawing.Point(100, 314)
        Me.Text3.Name = "Text3"
        Me.Text3.Size = New System.Drawing.Size(160, 20)
        Me.Text3.TabIndex = 4
        Me.Text3.Visible = False
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(8, 344)
        Me.Label3.Name = "Label3"
        Me.Label3.Text = "Employee:"
        '
        'Combo1
        '
        Me.Combo1.Location = New System.Drawing.Point(100, 340)
        Me.Combo1.Name = "Combo1"
        Me.Combo1.Size = New System.Drawing.Size(160, 22)
        Me.Combo1.TabIndex = 5
        Me.Combo1.Text = "Select Employee"
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(8, 372)
        Me.Label4.Name = "Label4"
        Me.Label4.Text = "From Time:"
        '
        'Text2
        '
        Me.Text2.Location = New System.Drawing.Point(100, 368)
        Me.Text2.Name = "Text2"
        Me.Text2.Size = New System.Drawing.Size(26, 20)
        Me.Text2.TabIndex = 6
        Me.Text2.Text = "00"
        Me.Text2.MaxLength = 2
        '
        'Label13
        '
        Me.Label13.AutoSize = True
        Me.Label13.Location = New System.Drawing.Point(127, 371)
        Me.Label13.Name = "Label13"
        Me.Label13.Text = ":"
        '
        'Text7
        '
        Me.Text7.Location = New System.Drawing.Point(136, 368)
        Me.Text7.Name = "Text7"
        Me.Text7.Size = New System.Drawing.Size(26, 20)
        Me.Text7.TabIndex = 7
        Me.Text7.Text = "00"
        Me.Text7.MaxLength = 2
        '
        'ImgChk1
        '
        Me.ImgChk1.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.ImgChk1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.ImgChk1.Cursor = System.Windows.Forms.Cursors.Hand
        Me.ImgChk1.Location = New System.Drawing.Point(168, 369)
        Me.ImgChk1.Name = "ImgChk1"
        Me.ImgChk1.Size = New System.Drawing.Size(18, 18)
        Me.ImgChk1.Visible = False
        '
        'ImgUnChk1
        '
        Me.ImgUnChk1.BackColor = System.Drawing.Color.White
        Me.ImgUnChk1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.ImgUnChk1.Cursor = System.Windows.Forms.Cursors.Hand
        Me.ImgUnChk1.Location = New System.Drawing.Point(168, 369)
        Me.ImgUnChk1.Name = "ImgUnChk1"
        Me.ImgUnChk1.Size = New System.Drawing.Size(18, 18)
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Location = New System.Drawing.Point(188, 372)
        Me.Label9.Name = "Label9"
        Me.Label9.Text = "AM"
        '
        'ImgChk2
        '
        Me.ImgChk2.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.ImgChk2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.ImgChk2.Cursor = System.Windows.Forms.Cursors.Hand
        Me.ImgChk2.Location = New System.Drawing.Point(214, 369)
        Me.ImgChk2.Name = "ImgChk2"
        Me.ImgChk2.Size = New System.Drawing.Size(18, 18)
        Me.ImgChk2.Visible = False
        '
        'ImgUnChk2
        '
        Me.ImgUnChk2.BackColor = System.Drawing.Color.White
        Me.ImgUnChk2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.ImgUnChk2.Cursor = System.Windows.Forms.Cursors.Hand
        Me.ImgUnChk2.Location = New System.Drawing.Point(214, 369)
        Me.ImgUnChk2.Name = "ImgUnChk2"
        Me.ImgUnChk2.Size = New System.Drawing.Size(18, 18)
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.Location = New System.Drawing.Point(234, 372)
        Me.Label10.Name = "Label10"
        Me.Label10.Text = "PM"
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Location = New System.Drawing.Point(8, 398)
        Me.Label5.Name = "Label5"
        Me.Label5.Text = "To Time:"
        '
        'Text9
        '
        Me.Text9.Location = New System.Drawing.Point(100, 394)
        Me.Text9.Name = "Text9"
        Me.Text9.Size = New System.Drawing.Size(26, 20)
        Me.Text9.TabIndex = 8
        Me.Text9.Text = "00"
        Me.Text9.MaxLength = 2
        '
        'Label14
        '
        Me.Label14.AutoSize = True
        Me.Label14.Location = New System.Drawing.Point(127, 397)
        Me.Label14.Name = "Label14"
        Me.Label14.Text = ":"
        '
        'Text8
        '
        Me.Text8.Location = New System.Drawing.Point(136, 394)
        Me.Text8.Name = "Text8"
        Me.Text8.Size = New System.Drawing.Size(26, 20)
        Me.Text8.TabIndex = 9
        Me.Text8.Text = "00"
        Me.Text8.MaxLength = 2
        '
        'ImgChk3
        '
        Me.ImgChk3.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.ImgChk3.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.ImgChk3.Cursor = System.Windows.Forms.Cursors.Hand
        Me.ImgChk3.Location = New System.Drawing.Point(168, 395)
        Me.ImgChk3.Name = "ImgChk3"
        Me.ImgChk3.Size = New System.Drawing.Size(18, 18)
        Me.ImgChk3.Visible = False
        '
        'ImgUnChk3
        '
        Me.ImgUnChk3.BackColor = System.Drawing.Color.White
        Me.ImgUnChk3.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.ImgUnChk3.Cursor = System.Windows.Forms.Cursors.Hand
        Me.ImgUnChk3.Location = New System.Drawing.Point(168, 395)
        Me.ImgUnChk3.Name = "ImgUnChk3"
        Me.ImgUnChk3.Size = New System.Drawing.Size(18, 18)
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.Location = New System.Drawing.Point(188, 398)
        Me.Label11.Name = "Label11"
        Me.Label11.Text = "AM"
        '
        'ImgChk4
        '
        Me.ImgChk4.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.ImgChk4.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.ImgChk4.Cursor = System.Windows.Forms.Cursors.Hand
        Me.ImgChk4.Location = New System.Drawing.Point(214, 395)
        Me.ImgChk4.Name = "ImgChk4"
        Me.ImgChk4.Size = New System.Drawing.Size(18, 18)
        Me.ImgChk4.Visible = False
        '
        'ImgUnChk4
        '
        Me.ImgUnChk4.BackColor = System.Drawing.Color.White
        Me.ImgUnChk4.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.ImgUnChk4.Cursor = System.Windows.Forms.Cursors.Hand
        Me.ImgUnChk4.Location = New System.Drawing.Point(214, 395)
        Me.ImgUnChk4.Name = "ImgUnChk4"
        Me.ImgUnChk4.Size = New System.Drawing.Size(18, 18)
        '
        'Label12
        '
        Me.Label12.AutoSize = True
        Me.Label12.Location = New System.Drawing.Point(234, 398)
        Me.Label12.Name = "Label12"
        Me.Label12.Text = "PM"
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Location = New System.Drawing.Point(8, 424)
        Me.Label6.Name = "Label6"
        Me.Label6.Text = "Customer Name:"
        '
        'Text4
        '
        Me.Text4.Location = New System.Drawing.Point(100, 420)
        Me.Text4.Name = "Text4"
        Me.Text4.Size = New System.Drawing.Size(160, 20)
        Me.Text4.TabIndex = 10
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Location = New System.Drawing.Point(8, 450)
        Me.Label7.Name = "Label7"
        Me.Label7.Text = "Phone:"
        '
        'Text6
        '
        Me.Text6.Location = New System.Drawing.Point(100, 446)
        Me.Text6.Name = "Text6"
        Me.Text6.Size = New System.Drawing.Size(160, 20)
        Me.Text6.TabIndex = 11
        '
        'Label15
        '
        Me.Label15.AutoSize = True
        Me.Label15.Location = New System.Drawing.Point(8, 476)
        Me.Label15.Name = "Label15"
        Me.Label15.Text = "Comments:"
        '
        'Text5
        '
        Me.Text5.Location = New System.Drawing.Point(100, 472)
        Me.Text5.Name = "Text5"
        Me.Text5.Size = New System.Drawing.Size(160, 60)
        Me.Text5.TabIndex = 12
        Me.Text5.Multiline = True
        '
        'Text11
        '
        Me.Text11.Location = New System.Drawing.Point(100, 540)
        Me.Text11.Name = "Text11"
        Me.Text11.Size = New System.Drawing.Size(160, 20)
        Me.Text11.Visible = False
        '
        'DataGridView1
        '
        Me.DataGridView1.Location = New System.Drawing.Point(268, 8)
        Me.DataGridView1.Name = "DataGridView1"
        Me.DataGridView1.Size = New System.Drawing.Size(736, 584)
        Me.DataGridView1.TabIndex = 13
        Me.DataGridView1.AllowUserToAddRows = False
        Me.DataGridView1.AllowUserToDeleteRows = False
        Me.DataGridView1.ReadOnly = True
        Me.DataGridView1.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        '
        'Button17
        '
        Me.Button17.BackColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(96, Byte), Integer), CType(CType(144, Byte), Integer))
        Me.Button17.BackgroundImage = My.Resources.Resources.Button5
        Me.Button17.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.Button17.FlatAppearance.BorderSize = 0
        Me.Button17.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Button17.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button17.ForeColor = System.Drawing.Color.White
        Me.Button17.Location = New System.Drawing.Point(268, 600)
        Me.Button17.Name = "Button17"
        Me.Button17.Size = New System.Drawing.Size(71, 60)
        Me.Button17.TabIndex = 14
        Me.Button17.Text = "Add"
        Me.Button17.UseVisualStyleBackColor = False
        '
        'Button21
        '
        Me.Button21.BackColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(96, Byte), Integer), CType(CType(144, Byte), Integer))
        Me.Button21.BackgroundImage = My.Resources.Resources.Button5
        Me.Button21.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.Button21.FlatAppearance.BorderSize = 0
        Me.Button21.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Button21.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button21.ForeColor = System.Drawing.Color.White
        Me.Button21.Location = New System.Drawing.Point(341, 600)
        Me.Button21.Name = "Button21"
        Me.Button21.Size = New System.Drawing.Size(71, 60)
        Me.Button21.TabIndex = 15
        Me.Button21.Text = "Delete"
        Me.Button21.UseVisualStyleBackColor = False
        '
        'Button20
        '
        Me.Button20.BackColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(96, Byte), Integer), CType(CType(144, Byte), Integer))
        Me.Button20.BackgroundImage = My.Resources.Resources.Button5
        Me.Button20.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.Button20.FlatAppearance.BorderSize = 0
        Me.Button20.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Button20.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button20.ForeColor = System.Drawing.Color.White
        Me.Button20.Location = New System.Drawing.Point(414, 600)
        Me.Button20.Name = "Button20"
        Me.Button20.Size = New System.Drawing.Size(71, 60)
        Me.Button20.TabIndex = 16
        Me.Button20.Text = "Clear All"
        Me.Button20.UseVisualStyleBackColor = False
        '
        'Button18
        '
        Me.Button18.BackColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(96, Byte), Integer), CType(CType(144, Byte), Integer))
        Me.Button18.BackgroundImage = My.Resources.Resources.Button5
        Me.Button18.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.Button18.FlatAppearance.BorderSize = 0
        Me.Button18.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Button18.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button18.ForeColor = System.Drawing.Color.White
        Me.Button18.Location = New System.Drawing.Point(487, 600)
        Me.Button18.Name = "Button18"
        Me.Button18.Size = New System.Drawing.Size(71, 60)
        Me.Button18.TabIndex = 17
        Me.Button18.Text = "Show"
        Me.Button18.UseVisualStyleBackColor = False
        '
        'Button22
        '
        Me.Button22.BackColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(96, Byte), Integer), CType(CType(144, Byte), Integer))
        Me.Button22.BackgroundImage = My.Resources.Resources.Button5
        Me.Button22.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.Button22.FlatAppearance.BorderSize = 0
        Me.Button22.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Button22.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button22.ForeColor = System.Drawing.Color.White
        Me.Button22.Location = New System.Drawing.Point(560, 600)
        Me.Button22.Name = "Button22"
        Me.Button22.Size = New System.Drawing.Size(71, 60)
        Me.Button22.TabIndex = 18
        Me.Button22.Text = "Customer Info"
        Me.Button22.UseVisualStyleBackColor = False
        '
        'Button19
        '
        Me.Button19.BackColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(96, Byte), Integer), CType(CType(144, Byte), Integer))
        Me.Button19.BackgroundImage = My.Resources.Resources.Button5
        Me.Button19.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.Button19.FlatAppearance.BorderSize = 0
        Me.Button19.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Button19.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button19.ForeColor = System.Drawing.Color.White
        Me.Button19.Location = New System.Drawing.Point(633, 600)
        Me.Button19.Name = "Button19"
        Me.Button19.Size = New System.Drawing.Size(71, 60)
        Me.Button19.TabIndex = 19
        Me.Button19.Text = "Print"
        Me.Button19.UseVisualStyleBackColor = False
        '
        'Button3
        '
        Me.Button3.BackColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(96, Byte), Integer), CType(CType(144, Byte), Integer))
        Me.Button3.BackgroundImage = My.Resources.Resources.Button5
        Me.Button3.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.Button3.FlatAppearance.BorderSize = 0
        Me.Button3.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Button3.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button3.ForeColor = System.Drawing.Color.White
        Me.Button3.Location = New System.Drawing.Point(706, 600)
        Me.Button3.Name = "Button3"
        Me.Button3.Size = New System.Drawing.Size(71, 60)
        Me.Button3.TabIndex = 20
        Me.Button3.Text = "Export to Excel"
        Me.Button3.UseVisualStyleBackColor = False
        '
        'Button1
        '
        Me.Button1.BackColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(96, Byte), Integer), CType(CType(144, Byte), Integer))
        Me.Button1.BackgroundImage = My.Resources.Resources.Button5
        Me.Button1.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.Button1.FlatAppearance.BorderSize = 0
        Me.Button1.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Button1.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button1.ForeColor = System.Drawing.Color.White
        Me.Button1.Location = New System.Drawing.Point(779, 600)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(71, 60)
        Me.Button1.TabIndex = 21
        Me.Button1.Text = "Working Hours"
        Me.Button1.UseVisualStyleBackColor = False
        '
        'Button2
        '
        Me.Button2.BackColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(96, Byte), Integer), CType(CType(144, Byte), Integer))
        Me.Button2.BackgroundImage = My.Resources.Resources.Button5
        Me.Button2.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.Button2.FlatAppearance.BorderSize = 0
        Me.Button2.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Button2.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button2.ForeColor = System.Drawing.Color.White
        Me.Button2.Location = New System.Drawing.Point(852, 600)
        Me.Button2.Name = "Button2"
        Me.Button2.Size = New System.Drawing.Size(71, 60)
        Me.Button2.TabIndex = 22
        Me.Button2.Text = "OnScreen" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Keyboard"
        Me.Button2.UseVisualStyleBackColor = False
        '
        'Button23
        '
        Me.Button23.BackColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(96, Byte), Integer), CType(CType(144, Byte), Integer))
        Me.Button23.BackgroundImage = My.Resources.Resources.Button5
        Me.Button23.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.Button23.FlatAppearance.BorderSize = 0
        Me.Button23.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Button23.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button23.ForeColor = System.Drawing.Color.White
        Me.Button23.Location = New System.Drawing.Point(925, 600)
        Me.Button23.Name = "Button23"
        Me.Button23.Size = New System.Drawing.Size(71, 60)
        Me.Button23.TabIndex = 23
        Me.Button23.Text = "Main Menu"
        Me.Button23.UseVisualStyleBackColor = False
        '
        'Form22
        '
        Me.BackColor = System.Drawing.Color.FromArgb(CType(CType(229, Byte), Integer), CType(CType(236, Byte), Integer), CType(CType(244, Byte), Integer))
        Me.ClientSize = New System.Drawing.Size(1012, 692)
        Me.ControlBox = False
        Me.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "Form22"
        Me.Text = "Reservations / Scheduling"
        Me.Controls.Add(Me.MonthView1)
        Me.Controls.Add(Me.Frame1)
        Me.Controls.Add(Me.Frame2)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.Text1)
        Me.Controls.Add(Me.Label8)
        Me.Controls.Add(Me.Text3)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.Combo1)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.Text2)
        Me.Controls.Add(Me.Label13)
        Me.Controls.Add(Me.Text7)
        Me.Controls.Add(Me.ImgChk1)
        Me.Controls.Add(Me.ImgUnChk1)
        Me.Controls.Add(Me.Label9)
        Me.Controls.Add(Me.ImgChk2)
        Me.Controls.Add(Me.ImgUnChk2)
        Me.Controls.Add(Me.Label10)
        Me.Controls.Add(Me.Label5)
        Me.Controls.Add(Me.Text9)
        Me.Controls.Add(Me.Label14)
        Me.Controls.Add(Me.Text8)
        Me.Controls.Add(Me.ImgChk3)
        Me.Controls.Add(Me.ImgUnChk3)
        Me.Controls.Add(Me.Label11)
        Me.Controls.Add(Me.ImgChk4)
        Me.Controls.Add(Me.ImgUnChk4)
        Me.Controls.Add(Me.Label12)
        Me.Controls.Add(Me.Label6)
        Me.Controls.Add(Me.Text4)
        Me.Controls.Add(Me.Label7)
        Me.Controls.Add(Me.Text6)
        Me.Controls.Add(Me.Label15)
        Me.Controls.Add(Me.Text5)
        Me.Controls.Add(Me.Text11)
        Me.Controls.Add(Me.DataGridView1)
        Me.Controls.Add(Me.Button17)
        Me.Controls.Add(Me.Button21)
        Me.Controls.Add(Me.Button20)
        Me.Controls.Add(Me.Button18)
        Me.Controls.Add(Me.Button22)
        Me.Controls.Add(Me.Button19)
        Me.Controls.Add(Me.Button3)
        Me.Controls.Add(Me.Button1)
        Me.Controls.Add(Me.Button2)
        Me.Controls.Add(Me.Button23)
        CType(Me.BindingSource1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.DataGridView1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Frame1.ResumeLayout(False)
        Me.Frame1.PerformLayout()
        Me.Frame2.ResumeLayout(False)
        Me.Frame2.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()
    End Sub
End Class
