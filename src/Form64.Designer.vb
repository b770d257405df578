Partial Class Form64
    Inherits System.Windows.Forms.Form

    Public WithEvents Text1 As System.Windows.Forms.TextBox
    Public WithEvents ImgOpt7 As System.Windows.Forms.PictureBox
    Public WithEvents ImgOpt6 As System.Windows.Forms.PictureBox
    Public WithEvents ImgOpt5 As System.Windows.Forms.PictureBox
    Public WithEvents ImgOpt4 As System.Windows.Forms.PictureBox
    Public WithEvents ImgOpt3 As System.Windows.Forms.PictureBox
    Public WithEvents ImgOpt1 As System.Windows.Forms.PictureBox
    Public WithEvents Label1 As System.Windows.Forms.Label
    Public WithEvents Label13 As System.Windows.Forms.Label
    Public WithEvents Label14 As System.Windows.Forms.Label
    Public WithEvents Label15 As System.Windows.Forms.Label
    Public WithEvents Label16 As System.Windows.Forms.Label
    Public WithEvents Label17 As System.Windows.Forms.Label
    Public WithEvents Label18 As System.Windows.Forms.Label
    Public WithEvents Label19 As System.Windows.Forms.Label
    Public WithEvents ImgUnOpt7 As System.Windows.Forms.PictureBox
    Public WithEvents ImgUnOpt6 As System.Windows.Forms.PictureBox
    Public WithEvents ImgUnOpt5 As System.Windows.Forms.PictureBox
    Public WithEvents ImgUnOpt4 As System.Windows.Forms.PictureBox
    Public WithEvents ImgUnOpt3 As System.Windows.Forms.PictureBox
    Public WithEvents ImgUnOpt1 As System.Windows.Forms.PictureBox
    Public WithEvents ImgUnOpt2 As System.Windows.Forms.PictureBox
    Public WithEvents ImgOpt2 As System.Windows.Forms.PictureBox
    Public WithEvents Frame1 As System.Windows.Forms.GroupBox
    Public WithEvents Label2 As System.Windows.Forms.Label

    'Creates the controls declared in Form64.FieldsAndConstructor.vb and Form64.Designer.vb: the
    'customer selection, exclusion and field choices on the left, the output and label choices and
    'the list on the right.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.BindingSource1 = New System.Windows.Forms.BindingSource(Me.components)
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Frame1 = New System.Windows.Forms.GroupBox()
        Me.ImgOpt1 = New System.Windows.Forms.PictureBox()
        Me.ImgUnOpt1 = New System.Windows.Forms.PictureBox()
        Me.Label13 = New System.Windows.Forms.Label()
        Me.Text1 = New System.Windows.Forms.TextBox()
        Me.ImgOpt2 = New System.Windows.Forms.PictureBox()
        Me.ImgUnOpt2 = New System.Windows.Forms.PictureBox()
        Me.Label14 = New System.Windows.Forms.Label()
        Me.ImgOpt3 = New System.Windows.Forms.PictureBox()
        Me.ImgUnOpt3 = New System.Windows.Forms.PictureBox()
        Me.Label15 = New System.Windows.Forms.Label()
        Me.Text2 = New System.Windows.Forms.TextBox()
        Me.ImgOpt4 = New System.Windows.Forms.PictureBox()
        Me.ImgUnOpt4 = New System.Windows.Forms.PictureBox()
        Me.Label16 = New System.Windows.Forms.Label()
        Me.Text3 = New System.Windows.Forms.TextBox()
        Me.ImgOpt5 = New System.Windows.Forms.PictureBox()
        Me.ImgUnOpt5 = New System.Windows.Forms.PictureBox()
        Me.Label17 = New System.Windows.Forms.Label()
        Me.Text4 = New System.Windows.Forms.TextBox()
        Me.ImgOpt6 = New System.Windows.Forms.PictureBox()
        Me.ImgUnOpt6 = New System.Windows.Forms.PictureBox()
        Me.Label18 = New System.Windows.Forms.Label()
        Me.Text5 = New System.Windows.Forms.TextBox()
        Me.ImgOpt7 = New System.Windows.Forms.PictureBox()
        Me.ImgUnOpt7 = New System.Windows.Forms.PictureBox()
        Me.Label19 = New System.Windows.Forms.Label()
        Me.Text6 = New System.Windows.Forms.TextBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Frame2 = New System.Windows.Forms.GroupBox()
        Me.ImgChk1 = New System.Windows.Forms.PictureBox()
        Me.ImgUnChk1 = New System.Windows.Forms.PictureBox()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.Text10 = New System.Windows.Forms.TextBox()
        Me.ImgChk2 = New System.Windows.Forms.PictureBox()
        Me.ImgUnChk2 = New System.Windows.Forms.PictureBox()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.Text9 = New System.Windows.Forms.TextBox()
        Me.ImgChk3 = New System.Windows.Forms.PictureBox()
        Me.ImgUnChk3 = New System.Windows.Forms.PictureBox()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.Text8 = New System.Windows.Forms.TextBox()
        Me.ImgChk4 = New System.Windows.Forms.PictureBox()
        Me.ImgUnChk4 = New System.Windows.Forms.PictureBox()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.Text7 = New System.Windows.Forms.TextBox()
        Me.Frame3 = New System.Windows.Forms.GroupBox()
        Me.ImgChk5 = New System.Windows.Forms.PictureBox()
        Me.ImgUnChk5 = New System.Windows.Forms.PictureBox()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.ImgChk6 = New System.Windows.Forms.PictureBox()
        Me.ImgUnChk6 = New System.Windows.Forms.PictureBox()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.ImgChk7 = New System.Windows.Forms.PictureBox()
        Me.ImgUnChk7 = New System.Windows.Forms.PictureBox()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.PictureBox5 = New System.Windows.Forms.PictureBox()
        Me.Frame4 = New System.Windows.Forms.GroupBox()
        Me.ImgOpt8 = New System.Windows.Forms.PictureBox()
        Me.ImgUnOpt8 = New System.Windows.Forms.PictureBox()
        Me.Label20 = New System.Windows.Forms.Label()
        Me.ImgOpt9 = New System.Windows.Forms.PictureBox()
        Me.ImgUnOpt9 = New System.Windows.Forms.PictureBox()
        Me.Label21 = New System.Windows.Forms.Label()
        Me.Image1 = New System.Windows.Forms.PictureBox()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Image2 = New System.Windows.Forms.PictureBox()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.Label22 = New System.Windows.Forms.Label()
        Me.Combo6 = New System.Windows.Forms.ComboBox()
        Me.Label23 = New System.Windows.Forms.Label()
        Me.Text15 = New System.Windows.Forms.TextBox()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.ComboBox1 = New System.Windows.Forms.ComboBox()
        Me.Text11 = New System.Windows.Forms.TextBox()
        Me.Label24 = New System.Windows.Forms.Label()
        Me.Label25 = New System.Windows.Forms.Label()
        Me.Text12 = New System.Windows.Forms.TextBox()
        Me.Button17 = New System.Windows.Forms.Button()
        Me.Button1 = New System.Windows.Forms.Button()
        Me.Button19 = New System.Windows.Forms.Button()
        Me.Button18 = New System.Windows.Forms.Button()
        Me.Button2 = New System.Windows.Forms.Button()
        Me.Button20 = New System.Windows.Forms.Button()
        CType(Me.BindingSource1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Frame1.SuspendLayout()
        Me.Frame2.SuspendLayout()
        Me.Frame3.SuspendLayout()
        Me.Frame4.SuspendLayout()
        Me.GroupBox1.SuspendLayout()
        Me.SuspendLayout()
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.Location = New System.Drawing.Point(8, 8)
        Me.Label2.Name = "Label2"
        Me.Label2.Text = "Create a mailing list of your customers (and mailing labels in Microsoft Word)"
        '
        'Frame1
        '
        Me.Frame1.Controls.Add(Me.ImgOpt1)
        Me.Frame1.Controls.Add(Me.ImgUnOpt1)
        Me.Frame1.Controls.Add(Me.Label13)
        Me.Frame1.Controls.Add(Me.Text1)
        Me.Frame1.Controls.Add(Me.ImgOpt2)
        Me.Frame1.Controls.Add(Me.ImgUnOpt2)
        Me.Frame1.Controls.Add(Me.Label14)
        Me.Frame1.Controls.Add(Me.ImgOpt3)
        Me.Frame1.Controls.Add(Me.ImgUnOpt3)
        Me.Frame1.Controls.Add(Me.Label15)
        Me.Frame1.Controls.Add(Me.Text2)
        Me.Frame1.Controls.Add(Me.ImgOpt4)
        Me.Frame1.Controls.Add(Me.ImgUnOpt4)
        Me.Frame1.Controls.Add(Me.Label16)
        Me.Frame1.Controls.Add(Me.Text3)
        Me.Frame1.Controls.Add(Me.ImgOpt5)
        Me.Frame1.Controls.Add(Me.ImgUnOpt5)
        Me.Frame1.Controls.Add(Me.Label17)
        Me.Frame1.Controls.Add(Me.Text4)
        Me.Frame1.Controls.Add(Me.ImgOpt6)
        Me.Frame1.Controls.Add(Me.ImgUnOpt6)
        Me.Frame1.Controls.Add(Me.Label18)
        Me.Frame1.Controls.Add(Me.Text5)
        Me.Frame1.Controls.Add(Me.ImgOpt7)
        Me.Frame1.Controls.Add(Me.ImgUnOpt7)
        Me.Frame1.Controls.Add(Me.Label19)
        Me.Frame1.Controls.Add(Me.Text6)
        Me.Frame1.Controls.Add(Me.Label1)
        Me.Frame1.BackColor = System.Drawing.Color.FromArgb(CType(CType(229, Byte), Integer), CType(CType(236, Byte), Integer), CType(CType(244, Byte), Integer))
        Me.Frame1.Location = New System.Drawing.Point(8, 32)
        Me.Frame1.Name = "Frame1"
        Me.Frame1.Size = New System.Drawing.Size(400, 250)
        Me.Frame1.TabIndex = 0
        Me.Frame1.Text = "Select Customers"
        '
        'ImgOpt1
        '
        Me.ImgOpt1.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.ImgOpt1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.ImgOpt1.Cursor = System.Windows.Forms.Cursors.Hand
        Me.ImgOpt1.Location = New System.Drawing.Point(10, 22)
        Me.ImgOpt1.Name = "ImgOpt1"
        Me.ImgOpt1.Size = New System.Drawing.Size(18, 18)
        Me.ImgOpt1.Visible = False
        '
        'ImgUnOpt1
        '
        Me.ImgUnOpt1.BackColor = System.Drawing.Color.White
        Me.ImgUnOpt1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.ImgUnOpt1.Cursor = System.Windows.Forms.Cursors.Hand
        Me.ImgUnOpt1.Location = New System.Drawing.Point(10, 22)
        Me.ImgUnOpt1.Name = "ImgUnOpt1"
        Me.ImgUnOpt1.Size = New System.Drawing.Size(18, 18)
        '
        'Label13
        '
        Me.Label13.AutoSize = True
        Me.Label13.Location = New System.Drawing.Point(34, 24)
        Me.Label13.Name = "Label13"
        Me.Label13.Text = "Birthday within the next"
        '
        'Text1
        '
        Me.Text1.Location = New System.Drawing.Point(240, 21)
        Me.Text1.Name = "Text1"
        Me.Text1.Size = New System.Drawing.Size(40, 20)
        Me.Text1.TabIndex = 1
        '
        'ImgOpt2
        '
        Me.ImgOpt2.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.ImgOpt2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.ImgOpt2.Cursor = System.Windows.Forms.Cursors.Hand
        Me.ImgOpt2.Location = New System.Drawing.Point(10, 54)
        Me.ImgOpt2.Name = "ImgOpt2"
        Me.ImgOpt2.Size = New System.Drawing.Size(18, 18)
        '
        'ImgUnOpt2
        '
        Me.ImgUnOpt2.BackColor = System.Drawing.Color.White
        Me.ImgUnOpt2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.ImgUnOpt2.Cursor = System.Windows.Forms.Cursors.Hand
        Me.ImgUnOpt2.Location = New System.Drawing.Point(10, 54)
        Me.ImgUnOpt2.Name = "ImgUnOpt2"
        Me.ImgUnOpt2.Size = New System.Drawing.Size(18, 18)
        Me.ImgUnOpt2.Visible = False
        '
        'Label14
        '
        Me.Label14.AutoSize = True
        Me.Label14.Location = New System.Drawing.Point(34, 56)
        Me.Label14.Name = "Label14"
        Me.Label14.Text = "All customers"
        '
        'ImgOpt3
        '
        Me.ImgOpt3.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.ImgOpt3.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.ImgOpt3.Cursor = System.Windows.Forms.Cursors.Hand
        Me.ImgOpt3.Location = New System.Drawing.Point(10, 86)
        Me.ImgOpt3.Name = "ImgOpt3"
        Me.ImgOpt3.Size = New System.Drawing.Size(18, 18)
        Me.ImgOpt3.Visible = False
        '
        'ImgUnOpt3
        '
        Me.ImgUnOpt3.BackColor = System.Drawing.Color.White
        Me.ImgUnOpt3.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.ImgUnOpt3.Cursor = System.Windows.Forms.Cursors.Hand
        Me.ImgUnOpt3.Location = New System.Drawing.Point(10, 86)
        Me.ImgUnOpt3.Name = "ImgUnOpt3"
        Me.ImgUnOpt3.Size = New System.Drawing.Size(18, 18)
        '
        'Label15
        '
        Me.Label15.AutoSize = True
        Me.Label15.Location = New System.Drawing.Point(34, 88)
        Me.Label15.Name = "Label15"
        Me.Label15.Text = "Customers who bought Item ID:"
        '
        'Text2
        '
        Me.Text2.Location = New System.Drawing.Point(240, 85)
        Me.Text2.Name = "Text2"
        Me.Text2.Size = New System.Drawing.Size(140, 20)
        Me.Text2.TabIndex = 3
        '
        'ImgOpt4
        '
        Me.ImgOpt4.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.ImgOpt4.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.ImgOpt4.Cursor = System.Windows.Forms.Cursors.Hand
        Me.ImgOpt4.Location = New System.Drawing.Point(10, 118)
        Me.ImgOpt4.Name = "ImgOpt4"
        Me.ImgOpt4.Size = New System.Drawing.Size(18, 18)
        Me.ImgOpt4.Visible = False
        '
        'ImgUnOpt4
        '
        Me.ImgUnOpt4.BackColor = System.Drawing.Color.White
        Me.ImgUnOpt4.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.ImgUnOpt4.Cursor = System.Windows.Forms.Cursors.Hand
        Me.ImgUnOpt4.Location = New System.Drawing.Point(10, 118)
        Me.ImgUnOpt4.Name = "ImgUnOpt4"
        Me.ImgUnOpt4.Size = New System.Drawing.Size(18, 18)
        '
        'Label16
        '
        Me.Label16.AutoSize = True
        Me.Label16.Location = New System.Drawing.Point(34, 120)
        Me.Label16.Name = "Label16"
        Me.Label16.Text = "Zip/Postal Code:"
        '
        'Text3
        '
        Me.Text3.Location = New System.Drawing.Point(240, 117)
        Me.Text3.Name = "Text3"
        Me.Text3.Size = New System.Drawing.Size(140, 20)
        Me.Text3.TabIndex = 4
        '
        'ImgOpt5
        '
        Me.ImgOpt5.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.ImgOpt5.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.ImgOpt5.Cursor = System.Windows.Forms.Cursors.Hand
        Me.ImgOpt5.Location = New System.Drawing.Point(10, 150)
        Me.ImgOpt5.Name = "ImgOpt5"
        Me.ImgOpt5.Size = New System.Drawing.Size(18, 18)
        Me.ImgOpt5.Visible = False
        '
        'ImgUnOpt5
        '
        Me.ImgUnOpt5.BackColor = System.Drawing.Color.White
        Me.ImgUnOpt5.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.ImgUnOpt5.Cursor = System.Windows.Forms.Cursors.Hand
        Me.ImgUnOpt5.Location = New System.Drawing.Point(10, 150)
        Me.ImgUnOpt5.Name = "ImgUnOpt5"
        Me.ImgUnOpt5.Size = New System.Drawing.Size(18, 18)
        '
        'Label17
        '
        Me.Label17.AutoSize = True
        Me.Label17.Location = New System.Drawing.Point(34, 152)
        Me.Label17.Name = "Label17"
        Me.Label17.Text = "State/Province:"
        '
        'Text4
        '
        Me.Text4.Location = New System.Drawing.Point(240, 149)
        Me.Text4.Name = "Text4"
        Me.Text4.Size = New System.Drawing.Size(140, 20)
        Me.Text4.TabIndex = 5
        '
        'ImgOpt6
        '
        Me.ImgOpt6.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.ImgOpt6.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.ImgOpt6.Cursor = System.Windows.Forms.Cursors.Hand
        Me.ImgOpt6.Location = New System.Drawing.Point(10, 182)
        Me.ImgOpt6.Name = "ImgOpt6"
        Me.ImgOpt6.Size = New System.Drawing.Size(18, 18)
        Me.ImgOpt6.Visible = False
        '
        'ImgUnOpt6
        '
        Me.ImgUnOpt6.BackColor = System.Drawing.Color.White
        Me.ImgUnOpt6.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.ImgUnOpt6.Cursor = System.Windows.Forms.Cursors.Hand
        Me.ImgUnOpt6.Location = New System.Drawing.Point(10, 182)
        Me.ImgUnOpt6.Name = "ImgUnOpt6"
        Me.ImgUnOpt6.Size = New System.Drawing.Size(18, 18)
        '
        'Label18
        '
        Me.Label18.AutoSize = True
        Me.Label18.Location = New System.Drawing.Point(34, 184)
        Me.Label18.Name = "Label18"
        Me.Label18.Text = "Country:"
        '
        'Text5
        '
        Me.Text5.Location = New System.Drawing.Point(240, 181)
        Me.Text5.Name = "Text5"
        Me.Text5.Size = New System.Drawing.Size(140, 20)
        Me.Text5.TabIndex = 6
        '
        'ImgOpt7
        '
        Me.ImgOpt7.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.ImgOpt7.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.ImgOpt7.Cursor = System.Windows.Forms.Cursors.Hand
        Me.ImgOpt7.Location = New System.Drawing.Point(10, 214)
        Me.ImgOpt7.Name = "ImgOpt7"
        Me.ImgOpt7.Size = New System.Drawing.Size(18, 18)
        Me.ImgOpt7.Visible = False
        '
        'ImgUnOpt7
        '
        Me.ImgUnOpt7.BackColor = System.Drawing.Color.White
        Me.ImgUnOpt7.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.ImgUnOpt7.Cursor = System.Windows.Forms.Cursors.Hand
        Me.ImgUnOpt7.Location = New System.Drawing.Point(10, 214)
        Me.ImgUnOpt7.Name = "ImgUnOpt7"
        Me.ImgUnOpt7.Size = New System.Drawing.Size(18, 18)
        '
        'Label19
        '
        Me.Label19.AutoSize = True
        Me.Label19.Location = New System.Drawing.Point(34, 216)
        Me.Label19.Name = "Label19"
        Me.Label19.Text = "Comments containing:"
        '
        'Text6
        '
        Me.Text6.Location = New System.Drawing.Point(240, 213)
        Me.Text6.Name = "Text6"
        Me.Text6.Size = New System.Drawing.Size(140, 20)
        Me.Text6.TabIndex = 7
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(286, 24)
        Me.Label1.Name = "Label1"
        Me.Label1.Text = "days"
        '
        'Frame2
        '
        Me.Frame2.Controls.Add(Me.ImgChk1)
        Me.Frame2.Controls.Add(Me.ImgUnChk1)
        Me.Frame2.Controls.Add(Me.Label6)
        Me.Frame2.Controls.Add(Me.Text10)
        Me.Frame2.Controls.Add(Me.ImgChk2)
        Me.Frame2.Controls.Add(Me.ImgUnChk2)
        Me.Frame2.Controls.Add(Me.Label7)
        Me.Frame2.Controls.Add(Me.Text9)
        Me.Frame2.Controls.Add(Me.ImgChk3)
        Me.Frame2.Controls.Add(Me.ImgUnChk3)
        Me.Frame2.Controls.Add(Me.Label8)
        Me.Frame2.Controls.Add(Me.Text8)
        Me.Frame2.Controls.Add(Me.ImgChk4)
        Me.Frame2.Controls.Add(Me.ImgUnChk4)
        Me.Frame2.Controls.Add(Me.Label9)
        Me.Frame2.Controls.Add(Me.Text7)
        Me.Frame2.BackColor = System.Drawing.Color.FromArgb(CType(CType(229, Byte), Integer), CType(CType(236, Byte), Integer), CType(CType(244, Byte), Integer))
        Me.Frame2.Location = New System.Drawing.Point(8, 288)
        Me.Frame2.Name = "Frame2"
        Me.Frame2.Size = New System.Drawing.Size(400, 150)
        Me.Frame2.TabIndex = 1
        Me.Frame2.Text = "Exclude Customers"
        '
        'ImgChk1
        '
        Me.ImgChk1.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.ImgChk1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.ImgChk1.Cursor = System.Windows.Forms.Cursors.Hand
        Me.ImgChk1.Location = New System.Drawing.Point(10, 22)
        Me.ImgChk1.Name = "ImgChk1"
        Me.ImgChk1.Size = New System.Drawing.Size(18, 18)
        Me.ImgChk1.Visible = False
        '
        'ImgUnChk1
        '
        Me.ImgUnChk1.BackColor = System.Drawing.Color.White
        Me.ImgUnChk1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.ImgUnChk1.Cursor = System.Windows.Forms.Cursors.Hand
        Me.ImgUnChk1.Location = New System.Drawing.Point(10, 22)
        Me.ImgUnChk1.Name = "ImgUnChk1"
        Me.ImgUnChk1.Size = New System.Drawing.Size(18, 18)
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Location = New System.Drawing.Point(34, 24)
        Me.Label6.Name = "Label6"
        Me.Label6.Text = "Zip/Postal Code:"
        '
        'Text10
        '
        Me.Text10.Location = New System.Drawing.Point(240, 21)
        Me.Text10.Name = "Text10"
        Me.Text10.Size = New System.Drawing.Size(140, 20)
        Me.Text10.TabIndex = 1
        '
        'ImgChk2
        '
        Me.ImgChk2.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.ImgChk2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.ImgChk2.Cursor = System.Windows.Forms.Cursors.Hand
        Me.ImgChk2.Location = New System.Drawing.Point(10, 54)
        Me.ImgChk2.Name = "ImgChk2"
        Me.ImgChk2.Size = New System.Drawing.Size(18, 18)
        Me.ImgChk2.Visible = False
        '
        'ImgUnChk2
        '
        Me.ImgUnChk2.BackColor = System.Drawing.Color.White
        Me.ImgUnChk2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.ImgUnChk2.Cursor = System.Windows.Forms.Cursors.Hand
        Me.ImgUnChk2.Location = New System.Drawing.Point(10, 54)
        Me.ImgUnChk2.Name = "ImgUnChk2"
        Me.ImgUnChk2.Size = New System.Drawing.Size(18, 18)
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Location = New System.Drawing.Point(34, 56)
        Me.Label7.Name = "Label7"
        Me.Label7.Text = "State/Province:"
        '
        'Text9
        '
        Me.Text9.Location = New System.Drawing.Point(240, 53)
        Me.Text9.Name = "Text9"
        Me.Text9.Size = New System.Drawing.Size(140, 20)
        Me.Text9.TabIndex = 2
        '
        'ImgChk3
        '
        Me.ImgChk3.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.ImgChk3.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.ImgChk3.Cursor = System.Windows.Forms.Cursors.Hand
        Me.ImgChk3.Location = New System.Drawing.Point(10, 86)
        Me.ImgChk3.Name = "ImgChk3"
        Me.ImgChk3.Size = New System.Drawing.Size(18, 18)
        Me.ImgChk3.Visible = False
        '
        'ImgUnChk3
        '
        Me.ImgUnChk3.BackColor = System.Drawing.Color.White
        Me.ImgUnChk3.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.ImgUnChk3.Cursor = System.Windows.Forms.Cursors.Hand
        Me.ImgUnChk3.Location = New System.Drawing.Point(10, 86)
        Me.ImgUnChk3.Name = "ImgUnChk3"
        Me.ImgUnChk3.Size = New System.Drawing.Size(18, 18)
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Location = New System.Drawing.Point(34, 88)
        Me.Label8.Name = "Label8"
        Me.Label8.Text = "Country:"
        '
        'Text8
        '
        Me.Text8.Location = New System.Drawing.Point(240, 85)
        Me.Text8.Name = "Text8"
        Me.Text8.Size = New System.Drawing.Size(140, 20)
        Me.Text8.TabIndex = 3
        '
        'ImgChk4
        '
        Me.ImgChk4.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.ImgChk4.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.ImgChk4.Cursor = System.Windows.Forms.Cursors.Hand
        Me.ImgChk4.Location = New System.Drawing.Point(10, 118)
        Me.ImgChk4.Name = "ImgChk4"
        Me.ImgChk4.Size = New System.Drawing.Size(18, 18)
        Me.ImgChk4.Visible = False
        '
        'ImgUnChk4
        '
        Me.ImgUnChk4.BackColor = System.Drawing.Color.White
        Me.ImgUnChk4.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.ImgUnChk4.Cursor = System.Windows.Forms.Cursors.Hand
        Me.ImgUnChk4.Location = New System.Drawing.Point(10, 118)
        Me.ImgUnChk4.Name = "ImgUnChk4"
        Me.ImgUnChk4.Size = New System.Drawing.Size(18, 18)
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Location = New System.Drawing.Point(34, 120)
        Me.Label9.Name = "Label9"
        Me.Label9.Text = "Comments containing:"
        '
        'Text7
        '
        Me.Text7.Location = New System.Drawing.Point(240, 117)
        Me.Text7.Name = "Text7"
        Me.Text7.Size = New System.Drawing.Size(140, 20)
        Me.Text7.TabIndex = 4
        '
        'Frame3
        '
        Me.Frame3.Controls.Add(Me.ImgChk5)
        Me.Frame3.Controls.Add(Me.ImgUnChk5)
        Me.Frame3.Controls.Add(Me.Label10)
        Me.Frame3.Controls.Add(Me.ImgChk6)
        Me.Frame3.Controls.Add(Me.ImgUnChk6)
        Me.Frame3.Controls.Add(Me.Label11)
        Me.Frame3.Controls.Add(Me.ImgChk7)
        Me.Frame3.Controls.Add(Me.ImgUnChk7)
        Me.Frame3.Controls.Add(Me.Label12)
        Me.Frame3.BackColor = System.Drawing.Color.FromArgb(CType(CType(229, Byte), Integer), CType(CType(236, Byte), Integer), CType(CType(244, Byte), Integer))
        Me.Frame3.Location = New System.Drawing.Point(8, 444)
        Me.Frame3.Name = "Frame3"
        Me.Frame3.Size = New System.Drawing.Size(400, 50)
        Me.Frame3.TabIndex = 2
        Me.Frame3.Text = "Include"
        '
        'ImgChk5
        '
        Me.ImgChk5.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.ImgChk5.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.ImgChk5.Cursor = System.Windows.Forms.Cursors.Hand
        Me.ImgChk5.Location = New System.Drawing.Point(10, 22)
        Me.ImgChk5.Name = "ImgChk5"
        Me.ImgChk5.Size = New System.Drawing.Size(18, 18)
        '
        'ImgUnChk5
        '
        Me.ImgUnChk5.BackColor = System.Drawing.Color.White
        Me.ImgUnChk5.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.ImgUnChk5.Cursor = System.Windows.Forms.Cursors.Hand
        Me.ImgUnChk5.Location = New System.Drawing.Point(10, 22)
        Me.ImgUnChk5.Name = "ImgUnChk5"
        Me.ImgUnChk5.Size = New System.Drawing.Size(18, 18)
        Me.ImgUnChk5.Visible = False
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.Location = New System.Drawing.Point(34, 24)
        Me.Label10.Name = "Label10"
        Me.Label10.Text = "Address"
        '
        'ImgChk6
        '
        Me.ImgChk6.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.ImgChk6.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.ImgChk6.Cursor = System.Windows.Forms.Cursors.Hand
        Me.ImgChk6.Location = New System.Drawing.Point(140, 22)
        Me.ImgChk6.Name = "ImgChk6"
        Me.ImgChk6.Size = New System.Drawing.Size(18, 18)
        Me.ImgChk6.Visible = False
        '
        'ImgUnChk6
        '
        Me.ImgUnChk6.BackColor = System.Drawing.Color.White
        Me.ImgUnChk6.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.ImgUnChk6.Cursor = System.Windows.Forms.Cursors.Hand
        Me.ImgUnChk6.Location = New System.Drawing.Point(140, 22)
        Me.ImgUnChk6.Name = "ImgUnChk6"
        Me.ImgUnChk6.Size = New System.Drawing.Size(18, 18)
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.Location = New System.Drawing.Point(164, 24)
        Me.Label11.Name = "Label11"
        Me.Label11.Text = "E-mail"
        '
        'ImgChk7
        '
        Me.ImgChk7.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.ImgChk7.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.ImgChk7.Cursor = System.Windows.Forms.Cursors.Hand
        Me.ImgChk7.Location = New System.Drawing.Point(270, 22)
        Me.ImgChk7.Name = "ImgChk7"
        Me.ImgChk7.Size = New System.Drawing.Size(18, 18)
        Me.ImgChk7.Visible = False
        '
        'ImgUnChk7
        '
        Me.ImgUnChk7.BackColor = System.Drawing.Color.White
        Me.ImgUnChk7.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.ImgUnChk7.Cursor = System.Windows.Forms.Cursors.Hand
        Me.ImgUnChk7.Location = New System.Drawing.Point(270, 22)
        Me.ImgUnChk7.Name = "ImgUnChk7"
        Me.ImgUnChk7.Size = New System.Drawing.Size(18, 18)
        '
        'Label12
        '
        Me.Label12.AutoSize = True
        Me.Label12.Location = New System.Drawing.Point(294, 24)
        Me.Label12.Name = "Label12"
        Me.Label12.Text = "Phone numbers"
        '
        'PictureBox5
        '
        Me.PictureBox5.Location = New System.Drawing.Point(8, 502)
        Me.PictureBox5.Name = "PictureBox5"
        Me.PictureBox5.Size = New System.Drawing.Size(400, 84)
        Me.PictureBox5.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        '
        'Frame4
        '
        Me.Frame4.Controls.Add(Me.ImgOpt8)
        Me.Frame4.Controls.Add(Me.ImgUnOpt8)
        Me.Frame4.Controls.Add(Me.Label20)
        Me.Frame4.Controls.Add(Me.ImgOpt9)
        Me.Frame4.Controls.Add(Me.ImgUnOpt9)
        Me.Frame4.Controls.Add(Me.Label21)
        Me.Frame4.Controls.Add(Me.Image1)
        Me.Frame4.Controls.Add(Me.Label3)
        Me.Frame4.Controls.Add(Me.Image2)
        Me.Frame4.Controls.Add(Me.Label4)
        Me.Frame4.BackColor = System.Drawing.Color.FromArgb(CType(CType(229, Byte), Integer), CType(CType(236, Byte), Integer), CType(CType(244, Byte), Integer))
        Me.Frame4.Location = New System.Drawing.Point(416, 32)
        Me.Frame4.Name = "Frame4"
        Me.Frame4.Size = New System.Drawing.Size(286, 150)
        Me.Frame4.TabIndex = 3
        Me.Frame4.Text = "Output"
        '
        'ImgOpt8
        '
        Me.ImgOpt8.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.ImgOpt8.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.ImgOpt8.Cursor = System.Windows.Forms.Cursors.Hand
        Me.ImgOpt8.Location = New System.Drawing.Point(10, 22)
        Me.ImgOpt8.Name = "ImgOpt8"
        Me.ImgOpt8.Size = New System.Drawing.Size(18, 18)
        '
        'ImgUnOpt8
        '
        Me.ImgUnOpt8.BackColor = System.Drawing.Color.White
        Me.ImgUnOpt8.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.ImgUnOpt8.Cursor = System.Windows.Forms.Cursors.Hand
        Me.ImgUnOpt8.Location = New System.Drawing.Point(10, 22)
        Me.ImgUnOpt8.Name = "ImgUnOpt8"
        Me.ImgUnOpt8.Size = New System.Drawing.Size(18, 18)
        Me.ImgUnOpt8.Visible = False
        '
        'Label20
        '
        Me.Label20.AutoSize = True
        Me.Label20.Location = New System.Drawing.Point(34, 24)
        Me.Label20.Name = "Label20"
        Me.Label20.Text = "List only (saved as MMD.txt)"
        '
        'ImgOpt9
        '
        Me.ImgOpt9.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.ImgOpt9.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.ImgOpt9.Cursor = System.Windows.Forms.Cursors.Hand
        Me.ImgOpt9.Location = New System.Drawing.Point(10, 52)
        Me.ImgOpt9.Name = "ImgOpt9"
        Me.ImgOpt9.Size = New System.Drawing.Size(18, 18)
        Me.ImgOpt9.Visible = False
        '
        'ImgUnOpt9
        '
        Me.ImgUnOpt9.BackColor = System.Drawing.Color.White
        Me.ImgUnOpt9.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.ImgUnOpt9.Cursor = System.Windows.Forms.Cursors.Hand
        Me.ImgUnOpt9.Location = New System.Drawing.Point(10, 52)
        Me.ImgUnOpt9.Name = "ImgUnOpt9"
        Me.ImgUnOpt9.Size = New System.Drawing.Size(18, 18)
        '
        'Label21
        '
        Me.Label21.AutoSize = True
        Me.Label21.Location = New System.Drawing.Point(34, 54)
        Me.Label21.Name = "Label21"
        Me.Label21.Text = "Mailing labels (Microsoft Word)"
        '
        'Image1
        '
        Me.Image1.Location = New System.Drawing.Point(10, 84)
        Me.Image1.Name = "Image1"
        Me.Image1.Size = New System.Drawing.Size(20, 20)
        '
        'Label3
        '
        Me.Label3.Location = New System.Drawing.Point(34, 84)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(244, 28)
        Me.Label3.Text = "1. Choose the customers and click ""Create List""."
        '
        'Image2
        '
        Me.Image2.Location = New System.Drawing.Point(10, 116)
        Me.Image2.Name = "Image2"
        Me.Image2.Size = New System.Drawing.Size(20, 20)
        '
        'Label4
        '
        Me.Label4.Location = New System.Drawing.Point(34, 116)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(244, 28)
        Me.Label4.Text = "2. Choose a label and click ""Create Labels""."
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.Label22)
        Me.GroupBox1.Controls.Add(Me.Combo6)
        Me.GroupBox1.Controls.Add(Me.Label23)
        Me.GroupBox1.Controls.Add(Me.Text15)
        Me.GroupBox1.Controls.Add(Me.Label5)
        Me.GroupBox1.Controls.Add(Me.ComboBox1)
        Me.GroupBox1.Controls.Add(Me.Text11)
        Me.GroupBox1.Controls.Add(Me.Label24)
        Me.GroupBox1.BackColor = System.Drawing.Color.FromArgb(CType(CType(229, Byte), Integer), CType(CType(236, Byte), Integer), CType(CType(244, Byte), Integer))
        Me.GroupBox1.Location = New System.Drawing.Point(710, 32)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(294, 150)
        Me.GroupBox1.TabIndex = 4
        Me.GroupBox1.Text = "Mailing Labels"
        '
        'Label22
        '
        Me.Label22.AutoSize = True
        Me.Label22.Location = New System.Drawing.Point(10, 24)
        Me.Label22.Name = "Label22"
        Me.Label22.Text = "Label maker:"
        '
        'Combo6
        '
        Me.Combo6.Location = New System.Drawing.Point(100, 20)
        Me.Combo6.Name = "Combo6"
        Me.Combo6.Size = New System.Drawing.Size(184, 22)
        Me.Combo6.TabIndex = 0
        Me.Combo6.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        '
        'Label23
        '
        Me.Label23.AutoSize = True
        Me.Label23.Location = New System.Drawing.Point(10, 52)
        Me.Label23.Name = "Label23"
        Me.Label23.Text = "Find label:"
        '
        'Text15
        '
        Me.Text15.Location = New System.Drawing.Point(100, 48)
        Me.Text15.Name = "Text15"
        Me.Text15.Size = New System.Drawing.Size(184, 20)
        Me.Text15.TabIndex = 1
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Location = New System.Drawing.Point(10, 96)
        Me.Label5.Name = "Label5"
        Me.Label5.Text = "Label product:"
        Me.Label5.Visible = False
        '
        'ComboBox1
        '
        Me.ComboBox1.Location = New System.Drawing.Point(10, 116)
        Me.ComboBox1.Name = "ComboBox1"
        Me.ComboBox1.Size = New System.Drawing.Size(274, 22)
        Me.ComboBox1.TabIndex = 2
        Me.ComboBox1.Visible = False
        '
        'Text11
        '
        Me.Text11.Location = New System.Drawing.Point(10, 116)
        Me.Text11.Name = "Text11"
        Me.Text11.Size = New System.Drawing.Size(274, 20)
        Me.Text11.TabIndex = 3
        Me.Text11.Visible = False
        '
        'Label24
        '
        Me.Label24.Location = New System.Drawing.Point(10, 76)
        Me.Label24.Name = "Label24"
        Me.Label24.Size = New System.Drawing.Size(274, 16)
        Me.Label24.Text = "Choose ""Mailing labels"" to load the labels."
        '
        'Label25
        '
        Me.Label25.AutoSize = True
        Me.Label25.Location = New System.Drawing.Point(416, 190)
        Me.Label25.Name = "Label25"
        Me.Label25.Text = "Mailing list:"
        '
        'Text12
        '
        Me.Text12.Location = New System.Drawing.Point(416, 206)
        Me.Text12.Name = "Text12"
        Me.Text12.Size = New System.Drawing.Size(588, 380)
        Me.Text12.TabIndex = 5
        Me.Text12.Multiline = True
        Me.Text12.ReadOnly = True
        Me.Text12.ScrollBars = System.Windows.Forms.ScrollBars.Both
        Me.Text12.WordWrap = False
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
        Me.Button17.Location = New System.Drawing.Point(416, 596)
        Me.Button17.Name = "Button17"
        Me.Button17.Size = New System.Drawing.Size(71, 60)
        Me.Button17.TabIndex = 6
        Me.Button17.Text = "Create List"
        Me.Button17.UseVisualStyleBackColor = False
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
        Me.Button1.Location = New System.Drawing.Point(491, 596)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(71, 60)
        Me.Button1.TabIndex = 7
        Me.Button1.Text = "Create Labels"
        Me.Button1.UseVisualStyleBackColor = False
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
        Me.Button19.Location = New System.Drawing.Point(566, 596)
        Me.Button19.Name = "Button19"
        Me.Button19.Size = New System.Drawing.Size(71, 60)
        Me.Button19.TabIndex = 8
        Me.Button19.Text = "Print List"
        Me.Button19.UseVisualStyleBackColor = False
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
        Me.Button18.Location = New System.Drawing.Point(641, 596)
        Me.Button18.Name = "Button18"
        Me.Button18.Size = New System.Drawing.Size(71, 60)
        Me.Button18.TabIndex = 9
        Me.Button18.Text = "Clear All"
        Me.Button18.UseVisualStyleBackColor = False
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
        Me.Button2.Location = New System.Drawing.Point(716, 596)
        Me.Button2.Name = "Button2"
        Me.Button2.Size = New System.Drawing.Size(71, 60)
        Me.Button2.TabIndex = 10
        Me.Button2.Text = "OnScreen" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Keyboard"
        Me.Button2.UseVisualStyleBackColor = False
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
        Me.Button20.Location = New System.Drawing.Point(791, 596)
        Me.Button20.Name = "Button20"
        Me.Button20.Size = New System.Drawing.Size(71, 60)
        Me.Button20.TabIndex = 11
        Me.Button20.Text = "Main Menu"
        Me.Button20.UseVisualStyleBackColor = False
        '
        'Form64
        '
        Me.BackColor = System.Drawing.Color.FromArgb(CType(CType(229, Byte), Integer), CType(CType(236, Byte), Integer), CType(CType(244, Byte), Integer))
        Me.ClientSize = New System.Drawing.Size(1012, 690)
        Me.ControlBox = False
        Me.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "Form64"
        Me.Text = "Mailing Lists"
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.Frame1)
        Me.Controls.Add(Me.Frame2)
        Me.Controls.Add(Me.Frame3)
        Me.Controls.Add(Me.PictureBox5)
        Me.Controls.Add(Me.Frame4)
        Me.Controls.Add(Me.GroupBox1)
        Me.Controls.Add(Me.Label25)
        Me.Controls.Add(Me.Text12)
        Me.Controls.Add(Me.Button17)
        Me.Controls.Add(Me.Button1)
        Me.Controls.Add(Me.Button19)
        Me.Controls.Add(Me.Button18)
        Me.Controls.Add(Me.Button2)
        Me.Controls.Add(Me.Button20)
        CType(Me.BindingSource1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Frame1.ResumeLayout(False)
        Me.Frame1.PerformLayout()
        Me.Frame2.ResumeLayout(False)
        Me.Frame2.PerformLayout()
        Me.Frame3.ResumeLayout(False)
        Me.Frame3.PerformLayout()
        Me.Frame4.ResumeLayout(False)
        Me.Frame4.PerformLayout()
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()
    End Sub
End Class
