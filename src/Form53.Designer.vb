Partial Class Form53
    Inherits System.Windows.Forms.Form

    Public WithEvents LblCom18 As System.Windows.Forms.Label
    Public WithEvents LblCom19 As System.Windows.Forms.Label
    Public WithEvents LblCom20 As System.Windows.Forms.Label
    Public WithEvents PicCom16 As System.Windows.Forms.PictureBox
    Public WithEvents LblCom16 As System.Windows.Forms.Label
    Public WithEvents PicCom14 As System.Windows.Forms.PictureBox
    Public WithEvents LblCom14 As System.Windows.Forms.Label
    Public WithEvents PicCom15 As System.Windows.Forms.PictureBox
    Public WithEvents LblCom15 As System.Windows.Forms.Label
    Public WithEvents PicCom12 As System.Windows.Forms.PictureBox
    Public WithEvents PicCom13 As System.Windows.Forms.PictureBox
    Public WithEvents LblCom12 As System.Windows.Forms.Label
    Public WithEvents LblCom13 As System.Windows.Forms.Label
    Public WithEvents PicCom11 As System.Windows.Forms.PictureBox
    Public WithEvents LblCom11 As System.Windows.Forms.Label
    Public WithEvents PicCom9 As System.Windows.Forms.PictureBox
    Public WithEvents PicCom10 As System.Windows.Forms.PictureBox
    Public WithEvents LblCom9 As System.Windows.Forms.Label
    Public WithEvents LblCom10 As System.Windows.Forms.Label
    Public WithEvents PicCom1 As System.Windows.Forms.PictureBox
    Public WithEvents PicCom2 As System.Windows.Forms.PictureBox
    Public WithEvents PicCom3 As System.Windows.Forms.PictureBox
    Public WithEvents PicCom4 As System.Windows.Forms.PictureBox
    Public WithEvents PicCom5 As System.Windows.Forms.PictureBox
    Public WithEvents PicCom6 As System.Windows.Forms.PictureBox
    Public WithEvents PicCom7 As System.Windows.Forms.PictureBox
    Public WithEvents LblCom1 As System.Windows.Forms.Label
    Public WithEvents LblCom2 As System.Windows.Forms.Label
    Public WithEvents LblCom3 As System.Windows.Forms.Label
    Public WithEvents LblCom4 As System.Windows.Forms.Label
    Public WithEvents LblCom5 As System.Windows.Forms.Label
    Public WithEvents LblCom6 As System.Windows.Forms.Label
    Public WithEvents LblCom7 As System.Windows.Forms.Label
    Public WithEvents PicCom8 As System.Windows.Forms.PictureBox
    Public WithEvents LblCom8 As System.Windows.Forms.Label
    Public WithEvents ImgCom17 As System.Windows.Forms.PictureBox
    Public WithEvents ImgCom24 As System.Windows.Forms.PictureBox
    Public WithEvents ImgCom23 As System.Windows.Forms.PictureBox
    Public WithEvents ImgCom22 As System.Windows.Forms.PictureBox
    Public WithEvents ImgCom21 As System.Windows.Forms.PictureBox
    Public WithEvents ImgCom20 As System.Windows.Forms.PictureBox
    Public WithEvents ImgCom19 As System.Windows.Forms.PictureBox
    Public WithEvents ImgCom18 As System.Windows.Forms.PictureBox
    Public WithEvents ImgCom16 As System.Windows.Forms.PictureBox
    Public WithEvents ImgCom14 As System.Windows.Forms.PictureBox
    Public WithEvents ImgCom15 As System.Windows.Forms.PictureBox
    Public WithEvents ImgCom13 As System.Windows.Forms.PictureBox
    Public WithEvents ImgCom12 As System.Windows.Forms.PictureBox
    Public WithEvents ImgCom11 As System.Windows.Forms.PictureBox
    Public WithEvents ImgCom10 As System.Windows.Forms.PictureBox
    Public WithEvents ImgCom9 As System.Windows.Forms.PictureBox
    Public WithEvents ImgCom7 As System.Windows.Forms.PictureBox
    Public WithEvents ImgCom6 As System.Windows.Forms.PictureBox
    Public WithEvents ImgCom5 As System.Windows.Forms.PictureBox
    Public WithEvents ImgCom4 As System.Windows.Forms.PictureBox

    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim Form1Resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Form1))
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.BindingSource1 = New System.Windows.Forms.BindingSource(Me.components)
        Me.Timer1 = New System.Windows.Forms.Timer(Me.components)
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Text1 = New System.Windows.Forms.TextBox()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.Text7 = New System.Windows.Forms.TextBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Text3 = New System.Windows.Forms.TextBox()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.Text4 = New System.Windows.Forms.TextBox()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.List1 = New System.Windows.Forms.ListBox()
        Me.List2 = New System.Windows.Forms.ListBox()
        Me.List3 = New System.Windows.Forms.ListBox()
        Me.List4 = New System.Windows.Forms.ListBox()
        Me.List5 = New System.Windows.Forms.ListBox()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.Text2 = New System.Windows.Forms.TextBox()
        Me.Button28 = New System.Windows.Forms.Button()
        Me.ImgChk3 = New System.Windows.Forms.PictureBox()
        Me.ImgUnChk3 = New System.Windows.Forms.PictureBox()
        Me.Label23 = New System.Windows.Forms.Label()
        Me.Button2 = New System.Windows.Forms.Button()
        Me.Button4 = New System.Windows.Forms.Button()
        Me.Button9 = New System.Windows.Forms.Button()
        Me.Button29 = New System.Windows.Forms.Button()
        Me.Button35 = New System.Windows.Forms.Button()
        Me.Button34 = New System.Windows.Forms.Button()
        Me.Button37 = New System.Windows.Forms.Button()
        Me.Button12 = New System.Windows.Forms.Button()
        Me.Button3 = New System.Windows.Forms.Button()
        Me.Button1 = New System.Windows.Forms.Button()
        Me.Button11 = New System.Windows.Forms.Button()
        Me.Button10 = New System.Windows.Forms.Button()
        Me.Button5 = New System.Windows.Forms.Button()
        Me.Frame4 = New System.Windows.Forms.GroupBox()
        Me.Button15 = New System.Windows.Forms.Button()
        Me.Button17 = New System.Windows.Forms.Button()
        Me.Button18 = New System.Windows.Forms.Button()
        Me.Button19 = New System.Windows.Forms.Button()
        Me.Button20 = New System.Windows.Forms.Button()
        Me.Button21 = New System.Windows.Forms.Button()
        Me.Button22 = New System.Windows.Forms.Button()
        Me.Button23 = New System.Windows.Forms.Button()
        Me.Button24 = New System.Windows.Forms.Button()
        Me.Button16 = New System.Windows.Forms.Button()
        Me.Frame5 = New System.Windows.Forms.GroupBox()
        Me.Button31 = New System.Windows.Forms.Button()
        Me.LblCom1 = New System.Windows.Forms.Label()
        Me.PicCom1 = New System.Windows.Forms.PictureBox()
        Me.ClkImgCom1 = New System.Windows.Forms.PictureBox()
        Me.ImgCom1 = New System.Windows.Forms.PictureBox()
        Me.LblCom2 = New System.Windows.Forms.Label()
        Me.PicCom2 = New System.Windows.Forms.PictureBox()
        Me.ClkImgCom2 = New System.Windows.Forms.PictureBox()
        Me.ImgCom2 = New System.Windows.Forms.PictureBox()
        Me.LblCom3 = New System.Windows.Forms.Label()
        Me.PicCom3 = New System.Windows.Forms.PictureBox()
        Me.ClkImgCom3 = New System.Windows.Forms.PictureBox()
        Me.ImgCom3 = New System.Windows.Forms.PictureBox()
        Me.LblCom4 = New System.Windows.Forms.Label()
        Me.PicCom4 = New System.Windows.Forms.PictureBox()
        Me.ClkImgCom4 = New System.Windows.Forms.PictureBox()
        Me.ImgCom4 = New System.Windows.Forms.PictureBox()
        Me.LblCom5 = New System.Windows.Forms.Label()
        Me.PicCom5 = New System.Windows.Forms.PictureBox()
        Me.ClkImgCom5 = New System.Windows.Forms.PictureBox()
        Me.ImgCom5 = New System.Windows.Forms.PictureBox()
        Me.LblCom6 = New System.Windows.Forms.Label()
        Me.PicCom6 = New System.Windows.Forms.PictureBox()
        Me.ClkImgCom6 = New System.Windows.Forms.PictureBox()
        Me.ImgCom6 = New System.Windows.Forms.PictureBox()
        Me.LblCom7 = New System.Windows.Forms.Label()
        Me.PicCom7 = New System.Windows.Forms.PictureBox()
        Me.ClkImgCom7 = New System.Windows.Forms.PictureBox()
        Me.ImgCom7 = New System.Windows.Forms.PictureBox()
        Me.LblCom8 = New System.Windows.Forms.Label()
        Me.PicCom8 = New System.Windows.Forms.PictureBox()
        Me.ClkImgCom8 = New System.Windows.Forms.PictureBox()
        Me.ImgCom8 = New System.Windows.Forms.PictureBox()
        Me.LblCom9 = New System.Windows.Forms.Label()
        Me.PicCom9 = New System.Windows.Forms.PictureBox()
        Me.ClkImgCom9 = New System.Windows.Forms.PictureBox()
        Me.ImgCom9 = New System.Windows.Forms.PictureBox()
        Me.LblCom10 = New System.Windows.Forms.Label()
        Me.PicCom10 = New System.Windows.Forms.PictureBox()
        Me.ClkImgCom10 = New System.Windows.Forms.PictureBox()
        Me.ImgCom10 = New System.Windows.Forms.PictureBox()
        Me.LblCom11 = New System.Windows.Forms.Label()
        Me.PicCom11 = New System.Windows.Forms.PictureBox()
        Me.ClkImgCom11 = New System.Windows.Forms.PictureBox()
        Me.ImgCom11 = New System.Windows.Forms.PictureBox()
        Me.LblCom12 = New System.Windows.Forms.Label()
        Me.PicCom12 = New System.Windows.Forms.PictureBox()
        Me.ClkImgCom12 = New System.Windows.Forms.PictureBox()
        Me.ImgCom12 = New System.Windows.Forms.PictureBox()
        Me.LblCom13 = New System.Windows.Forms.Label()
        Me.PicCom13 = New System.Windows.Forms.PictureBox()
        Me.ClkImgCom13 = New System.Windows.Forms.PictureBox()
        Me.ImgCom13 = New System.Windows.Forms.PictureBox()
        Me.LblCom14 = New System.Windows.Forms.Label()
        Me.PicCom14 = New System.Windows.Forms.PictureBox()
        Me.ClkImgCom14 = New System.Windows.Forms.PictureBox()
        Me.ImgCom14 = New System.Windows.Forms.PictureBox()
        Me.LblCom15 = New System.Windows.Forms.Label()
        Me.PicCom15 = New System.Windows.Forms.PictureBox()
        Me.ClkImgCom15 = New System.Windows.Forms.PictureBox()
        Me.ImgCom15 = New System.Windows.Forms.PictureBox()
        Me.LblCom16 = New System.Windows.Forms.Label()
        Me.PicCom16 = New System.Windows.Forms.PictureBox()
        Me.ClkImgCom16 = New System.Windows.Forms.PictureBox()
        Me.ImgCom16 = New System.Windows.Forms.PictureBox()
        Me.LblCom17 = New System.Windows.Forms.Label()
        Me.PicCom17 = New System.Windows.Forms.PictureBox()
        Me.ClkImgCom17 = New System.Windows.Forms.PictureBox()
        Me.ImgCom17 = New System.Windows.Forms.PictureBox()
        Me.LblCom18 = New System.Windows.Forms.Label()
        Me.PicCom18 = New System.Windows.Forms.PictureBox()
        Me.ClkImgCom18 = New System.Windows.Forms.PictureBox()
        Me.ImgCom18 = New System.Windows.Forms.PictureBox()
        Me.LblCom19 = New System.Windows.Forms.Label()
        Me.PicCom19 = New System.Windows.Forms.PictureBox()
        Me.ClkImgCom19 = New System.Windows.Forms.PictureBox()
        Me.ImgCom19 = New System.Windows.Forms.PictureBox()
        Me.LblCom20 = New System.Windows.Forms.Label()
        Me.PicCom20 = New System.Windows.Forms.PictureBox()
        Me.ClkImgCom20 = New System.Windows.Forms.PictureBox()
        Me.ImgCom20 = New System.Windows.Forms.PictureBox()
        Me.LblCom21 = New System.Windows.Forms.Label()
        Me.PicCom21 = New System.Windows.Forms.PictureBox()
        Me.ClkImgCom21 = New System.Windows.Forms.PictureBox()
        Me.ImgCom21 = New System.Windows.Forms.PictureBox()
        Me.LblCom22 = New System.Windows.Forms.Label()
        Me.PicCom22 = New System.Windows.Forms.PictureBox()
        Me.ClkImgCom22 = New System.Windows.Forms.PictureBox()
        Me.ImgCom22 = New System.Windows.Forms.PictureBox()
        Me.LblCom23 = New System.Windows.Forms.Label()
        Me.PicCom23 = New System.Windows.Forms.PictureBox()
        Me.ClkImgCom23 = New System.Windows.Forms.PictureBox()
        Me.ImgCom23 = New System.Windows.Forms.PictureBox()
        Me.LblCom24 = New System.Windows.Forms.Label()
        Me.PicCom24 = New System.Windows.Forms.PictureBox()
        Me.ClkImgCom24 = New System.Windows.Forms.PictureBox()
        Me.ImgCom24 = New System.Windows.Forms.PictureBox()
        Me.Button30 = New System.Windows.Forms.Button()
        Me.Frame3 = New System.Windows.Forms.GroupBox()
        Me.Button32 = New System.Windows.Forms.Button()
        Me.Button6 = New System.Windows.Forms.Button()
        Me.Button7 = New System.Windows.Forms.Button()
        Me.Button8 = New System.Windows.Forms.Button()
        Me.Button27 = New System.Windows.Forms.Button()
        Me.Button26 = New System.Windows.Forms.Button()
        Me.Button14 = New System.Windows.Forms.Button()
        Me.Button25 = New System.Windows.Forms.Button()
        Me.Button13 = New System.Windows.Forms.Button()
        Me.Button33 = New System.Windows.Forms.Button()
        Me.PictureBox1 = New System.Windows.Forms.PictureBox()
        Me.PictureBox2 = New System.Windows.Forms.PictureBox()
        Me.PictureBox5 = New System.Windows.Forms.PictureBox()
        Me.Frame4.SuspendLayout()
        Me.Frame5.SuspendLayout()
        Me.Frame3.SuspendLayout()
        Me.SuspendLayout()
        '
        'Timer1
        '
        Me.Timer1.Interval = 500
        '
        'Label2
        '
        Me.Label2.Font = New System.Drawing.Font("Tahoma", 9!, System.Drawing.FontStyle.Bold)
        Me.Label2.Location = New System.Drawing.Point(4, 490)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(52, 17)
        Me.Label2.Text = "Item #"
        Me.Label2.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'Text1
        '
        Me.Text1.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold)
        Me.Text1.Location = New System.Drawing.Point(60, 487)
        Me.Text1.Name = "Text1"
        Me.Text1.Size = New System.Drawing.Size(220, 23)
        Me.Text1.TabIndex = 0
        '
        'Label9
        '
        Me.Label9.Font = New System.Drawing.Font("Tahoma", 9!, System.Drawing.FontStyle.Bold)
        Me.Label9.Location = New System.Drawing.Point(290, 490)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(36, 17)
        Me.Label9.Text = "Qty."
        Me.Label9.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'Text7
        '
        Me.Text7.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold)
        Me.Text7.Location = New System.Drawing.Point(330, 487)
        Me.Text7.Name = "Text7"
        Me.Text7.Size = New System.Drawing.Size(50, 23)
        Me.Text7.TabIndex = 1
        Me.Text7.Text = "1"
        '
        'Label1
        '
        Me.Label1.Font = New System.Drawing.Font("Tahoma", 9!, System.Drawing.FontStyle.Bold)
        Me.Label1.Location = New System.Drawing.Point(752, 10)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(70, 17)
        Me.Label1.Text = "Table:"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'Text3
        '
        Me.Text3.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold)
        Me.Text3.Location = New System.Drawing.Point(826, 7)
        Me.Text3.Name = "Text3"
        Me.Text3.Size = New System.Drawing.Size(186, 23)
        Me.Text3.TabIndex = 2
        '
        'Label6
        '
        Me.Label6.Font = New System.Drawing.Font("Tahoma", 9!, System.Drawing.FontStyle.Bold)
        Me.Label6.Location = New System.Drawing.Point(752, 38)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(70, 17)
        Me.Label6.Text = "Server #:"
        Me.Label6.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'Text4
        '
        Me.Text4.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold)
        Me.Text4.Location = New System.Drawing.Point(826, 35)
        Me.Text4.Name = "Text4"
        Me.Text4.Size = New System.Drawing.Size(186, 23)
        Me.Text4.TabIndex = 3
        '
        'Label10
        '
        Me.Label10.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold)
        Me.Label10.ForeColor = System.Drawing.Color.Red
        Me.Label10.Location = New System.Drawing.Point(752, 62)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(260, 20)
        Me.Label10.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'Label3
        '
        Me.Label3.Font = New System.Drawing.Font("Tahoma", 9!, System.Drawing.FontStyle.Bold)
        Me.Label3.Location = New System.Drawing.Point(752, 88)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(32, 17)
        Me.Label3.Text = "#"
        Me.Label3.TextAlign = System.Drawing.ContentAlignment.TopLeft
        '
        'Label4
        '
        Me.Label4.Font = New System.Drawing.Font("Tahoma", 9!, System.Drawing.FontStyle.Bold)
        Me.Label4.Location = New System.Drawing.Point(786, 88)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(42, 17)
        Me.Label4.Text = "Qty"
        Me.Label4.TextAlign = System.Drawing.ContentAlignment.TopLeft
        '
        'Label5
        '
        Me.Label5.Font = New System.Drawing.Font("Tahoma", 9!, System.Drawing.FontStyle.Bold)
        Me.Label5.Location = New System.Drawing.Point(830, 88)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(150, 17)
        Me.Label5.Text = "Description"
        Me.Label5.TextAlign = System.Drawing.ContentAlignment.TopLeft
        '
        'List1
        '
        Me.List1.Font = New System.Drawing.Font("Tahoma", 9!, System.Drawing.FontStyle.Regular)
        Me.List1.IntegralHeight = False
        Me.List1.Location = New System.Drawing.Point(752, 106)
        Me.List1.Name = "List1"
        Me.List1.Size = New System.Drawing.Size(32, 304)
        Me.List1.TabIndex = 4
        '
        'List2
        '
        Me.List2.Font = New System.Drawing.Font("Tahoma", 9!, System.Drawing.FontStyle.Regular)
        Me.List2.IntegralHeight = False
        Me.List2.Location = New System.Drawing.Point(786, 106)
        Me.List2.Name = "List2"
        Me.List2.Size = New System.Drawing.Size(42, 304)
        Me.List2.TabIndex = 5
        '
        'List3
        '
        Me.List3.Font = New System.Drawing.Font("Tahoma", 9!, System.Drawing.FontStyle.Regular)
        Me.List3.IntegralHeight = False
        Me.List3.Location = New System.Drawing.Point(830, 106)
        Me.List3.Name = "List3"
        Me.List3.Size = New System.Drawing.Size(182, 304)
        Me.List3.TabIndex = 6
        '
        'List4
        '
        Me.List4.Font = New System.Drawing.Font("Tahoma", 9!, System.Drawing.FontStyle.Regular)
        Me.List4.IntegralHeight = False
        Me.List4.Location = New System.Drawing.Point(830, 106)
        Me.List4.Name = "List4"
        Me.List4.Size = New System.Drawing.Size(182, 304)
        Me.List4.TabIndex = 7
        Me.List4.Visible = False
        '
        'List5
        '
        Me.List5.Font = New System.Drawing.Font("Tahoma", 9!, System.Drawing.FontStyle.Regular)
        Me.List5.IntegralHeight = False
        Me.List5.Location = New System.Drawing.Point(830, 106)
        Me.List5.Name = "List5"
        Me.List5.Size = New System.Drawing.Size(182, 304)
        Me.List5.TabIndex = 8
        Me.List5.Visible = False
        '
        'Label8
        '
        Me.Label8.Font = New System.Drawing.Font("Tahoma", 9!, System.Drawing.FontStyle.Bold)
        Me.Label8.Location = New System.Drawing.Point(752, 418)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(100, 17)
        Me.Label8.Text = "Line Number:"
        Me.Label8.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'Text2
        '
        Me.Text2.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold)
        Me.Text2.Location = New System.Drawing.Point(856, 415)
        Me.Text2.Name = "Text2"
        Me.Text2.Size = New System.Drawing.Size(50, 23)
        Me.Text2.TabIndex = 9
        '
        'Button28
        '
        Me.Button28.BackColor = System.Drawing.Color.FromArgb(CType(CType(58, Byte), Integer), CType(CType(70, Byte), Integer), CType(CType(84, Byte), Integer))
        Me.Button28.FlatAppearance.BorderSize = 0
        Me.Button28.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Button28.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Me.Button28.ForeColor = System.Drawing.Color.White
        Me.Button28.Location = New System.Drawing.Point(910, 410)
        Me.Button28.Name = "Button28"
        Me.Button28.Size = New System.Drawing.Size(102, 34)
        Me.Button28.TabIndex = 10
        Me.Button28.Text = "Delete a Line"
        '
        'ImgChk3
        '
        Me.ImgChk3.BackColor = System.Drawing.Color.FromArgb(CType(CType(58, Byte), Integer), CType(CType(70, Byte), Integer), CType(CType(84, Byte), Integer))
        Me.ImgChk3.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.ImgChk3.Image = CType(Form1Resources.GetObject("ImgChk3.Image"), System.Drawing.Image)
        Me.ImgChk3.Location = New System.Drawing.Point(752, 452)
        Me.ImgChk3.Name = "ImgChk3"
        Me.ImgChk3.Size = New System.Drawing.Size(23, 23)
        Me.ImgChk3.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.ImgChk3.Visible = False
        '
        'ImgUnChk3
        '
        Me.ImgUnChk3.BackColor = System.Drawing.Color.White
        Me.ImgUnChk3.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.ImgUnChk3.Image = CType(Form1Resources.GetObject("ImgUnChk3.Image"), System.Drawing.Image)
        Me.ImgUnChk3.Location = New System.Drawing.Point(752, 452)
        Me.ImgUnChk3.Name = "ImgUnChk3"
        Me.ImgUnChk3.Size = New System.Drawing.Size(23, 23)
        Me.ImgUnChk3.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        '
        'Label23
        '
        Me.Label23.Font = New System.Drawing.Font("Tahoma", 9!, System.Drawing.FontStyle.Bold)
        Me.Label23.Location = New System.Drawing.Point(780, 455)
        Me.Label23.Name = "Label23"
        Me.Label23.Size = New System.Drawing.Size(120, 17)
        Me.Label23.Text = "Waiter Copy"
        Me.Label23.TextAlign = System.Drawing.ContentAlignment.TopLeft
        '
        'Button2
        '
        Me.Button2.BackColor = System.Drawing.Color.FromArgb(CType(CType(58, Byte), Integer), CType(CType(70, Byte), Integer), CType(CType(84, Byte), Integer))
        Me.Button2.FlatAppearance.BorderSize = 0
        Me.Button2.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Button2.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Me.Button2.ForeColor = System.Drawing.Color.White
        Me.Button2.Location = New System.Drawing.Point(4, 520)
        Me.Button2.Name = "Button2"
        Me.Button2.Size = New System.Drawing.Size(105, 43)
        Me.Button2.TabIndex = 11
        Me.Button2.Text = "Place Order"
        '
        'Button4
        '
        Me.Button4.BackColor = System.Drawing.Color.FromArgb(CType(CType(58, Byte), Integer), CType(CType(70, Byte), Integer), CType(CType(84, Byte), Integer))
        Me.Button4.FlatAppearance.BorderSize = 0
        Me.Button4.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Button4.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Me.Button4.ForeColor = System.Drawing.Color.White
        Me.Button4.Location = New System.Drawing.Point(116, 520)
        Me.Button4.Name = "Button4"
        Me.Button4.Size = New System.Drawing.Size(105, 43)
        Me.Button4.TabIndex = 12
        Me.Button4.Text = "View Order"
        '
        'Button9
        '
        Me.Button9.BackColor = System.Drawing.Color.FromArgb(CType(CType(58, Byte), Integer), CType(CType(70, Byte), Integer), CType(CType(84, Byte), Integer))
        Me.Button9.FlatAppearance.BorderSize = 0
        Me.Button9.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Button9.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Me.Button9.ForeColor = System.Drawing.Color.White
        Me.Button9.Location = New System.Drawing.Point(228, 520)
        Me.Button9.Name = "Button9"
        Me.Button9.Size = New System.Drawing.Size(105, 43)
        Me.Button9.TabIndex = 13
        Me.Button9.Text = "Clear"
        '
        'Button29
        '
        Me.Button29.BackColor = System.Drawing.Color.FromArgb(CType(CType(58, Byte), Integer), CType(CType(70, Byte), Integer), CType(CType(84, Byte), Integer))
        Me.Button29.FlatAppearance.BorderSize = 0
        Me.Button29.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Button29.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Me.Button29.ForeColor = System.Drawing.Color.White
        Me.Button29.Location = New System.Drawing.Point(340, 520)
        Me.Button29.Name = "Button29"
        Me.Button29.Size = New System.Drawing.Size(105, 43)
        Me.Button29.TabIndex = 14
        Me.Button29.Text = "Custom Item"
        '
        'Button35
        '
        Me.Button35.BackColor = System.Drawing.Color.FromArgb(CType(CType(58, Byte), Integer), CType(CType(70, Byte), Integer), CType(CType(84, Byte), Integer))
        Me.Button35.FlatAppearance.BorderSize = 0
        Me.Button35.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Button35.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Me.Button35.ForeColor = System.Drawing.Color.White
        Me.Button35.Location = New System.Drawing.Point(452, 520)
        Me.Button35.Name = "Button35"
        Me.Button35.Size = New System.Drawing.Size(105, 43)
        Me.Button35.TabIndex = 15
        Me.Button35.Text = "Service Charge"
        '
        'Button34
        '
        Me.Button34.BackColor = System.Drawing.Color.FromArgb(CType(CType(58, Byte), Integer), CType(CType(70, Byte), Integer), CType(CType(84, Byte), Integer))
        Me.Button34.FlatAppearance.BorderSize = 0
        Me.Button34.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Button34.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Me.Button34.ForeColor = System.Drawing.Color.White
        Me.Button34.Location = New System.Drawing.Point(564, 520)
        Me.Button34.Name = "Button34"
        Me.Button34.Size = New System.Drawing.Size(105, 43)
        Me.Button34.TabIndex = 16
        Me.Button34.Text = "Kitchen/Bar Message"
        '
        'Button37
        '
        Me.Button37.BackColor = System.Drawing.Color.FromArgb(CType(CType(58, Byte), Integer), CType(CType(70, Byte), Integer), CType(CType(84, Byte), Integer))
        Me.Button37.FlatAppearance.BorderSize = 0
        Me.Button37.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Button37.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Me.Button37.ForeColor = System.Drawing.Color.White
        Me.Button37.Location = New System.Drawing.Point(676, 520)
        Me.Button37.Name = "Button37"
        Me.Button37.Size = New System.Drawing.Size(105, 43)
        Me.Button37.TabIndex = 17
        Me.Button37.Text = "Price Estimate"
        '
        'Button12
        '
        Me.Button12.BackColor = System.Drawing.Color.FromArgb(CType(CType(58, Byte), Integer), CType(CType(70, Byte), Integer), CType(CType(84, Byte), Integer))
        Me.Button12.FlatAppearance.BorderSize = 0
        Me.Button12.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Button12.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Me.Button12.ForeColor = System.Drawing.Color.White
        Me.Button12.Location = New System.Drawing.Point(788, 520)
        Me.Button12.Name = "Button12"
        Me.Button12.Size = New System.Drawing.Size(105, 43)
        Me.Button12.TabIndex = 18
        Me.Button12.Text = "Split Check"
        '
        'Button3
        '
        Me.Button3.BackColor = System.Drawing.Color.FromArgb(CType(CType(58, Byte), Integer), CType(CType(70, Byte), Integer), CType(CType(84, Byte), Integer))
        Me.Button3.FlatAppearance.BorderSize = 0
        Me.Button3.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Button3.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Me.Button3.ForeColor = System.Drawing.Color.White
        Me.Button3.Location = New System.Drawing.Point(4, 570)
        Me.Button3.Name = "Button3"
        Me.Button3.Size = New System.Drawing.Size(105, 43)
        Me.Button3.TabIndex = 19
        Me.Button3.Text = "Print Receipt"
        '
        'Button1
        '
        Me.Button1.BackColor = System.Drawing.Color.FromArgb(CType(CType(58, Byte), Integer), CType(CType(70, Byte), Integer), CType(CType(84, Byte), Integer))
        Me.Button1.FlatAppearance.BorderSize = 0
        Me.Button1.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Button1.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Me.Button1.ForeColor = System.Drawing.Color.White
        Me.Button1.Location = New System.Drawing.Point(116, 570)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(105, 43)
        Me.Button1.TabIndex = 20
        Me.Button1.Text = "Tip Receipt"
        '
        'Button11
        '
        Me.Button11.BackColor = System.Drawing.Color.FromArgb(CType(CType(58, Byte), Integer), CType(CType(70, Byte), Integer), CType(CType(84, Byte), Integer))
        Me.Button11.FlatAppearance.BorderSize = 0
        Me.Button11.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Button11.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Me.Button11.ForeColor = System.Drawing.Color.White
        Me.Button11.Location = New System.Drawing.Point(228, 570)
        Me.Button11.Name = "Button11"
        Me.Button11.Size = New System.Drawing.Size(105, 43)
        Me.Button11.TabIndex = 21
        Me.Button11.Text = "Move Customer(s)"
        '
        'Button10
        '
        Me.Button10.BackColor = System.Drawing.Color.FromArgb(CType(CType(58, Byte), Integer), CType(CType(70, Byte), Integer), CType(CType(84, Byte), Integer))
        Me.Button10.FlatAppearance.BorderSize = 0
        Me.Button10.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Button10.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Me.Button10.ForeColor = System.Drawing.Color.White
        Me.Button10.Location = New System.Drawing.Point(340, 570)
        Me.Button10.Name = "Button10"
        Me.Button10.Size = New System.Drawing.Size(105, 43)
        Me.Button10.TabIndex = 22
        Me.Button10.Text = "Tender"
        '
        'Button5
        '
        Me.Button5.BackColor = System.Drawing.Color.FromArgb(CType(CType(58, Byte), Integer), CType(CType(70, Byte), Integer), CType(CType(84, Byte), Integer))
        Me.Button5.FlatAppearance.BorderSize = 0
        Me.Button5.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Button5.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Me.Button5.ForeColor = System.Drawing.Color.White
        Me.Button5.Location = New System.Drawing.Point(452, 570)
        Me.Button5.Name = "Button5"
        Me.Button5.Size = New System.Drawing.Size(105, 43)
        Me.Button5.TabIndex = 23
        Me.Button5.Text = "Back to Floor"
        '
        'Frame4
        '
        Me.Frame4.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Me.Frame4.Location = New System.Drawing.Point(4, 2)
        Me.Frame4.Name = "Frame4"
        Me.Frame4.Size = New System.Drawing.Size(742, 88)
        Me.Frame4.TabIndex = 24
        Me.Frame4.Text = "Menu"
        Me.Frame4.Controls.Add(Me.Button15)
        Me.Frame4.Controls.Add(Me.Button17)
        Me.Frame4.Controls.Add(Me.Button18)
        Me.Frame4.Controls.Add(Me.Button19)
        Me.Frame4.Controls.Add(Me.Button20)
        Me.Frame4.Controls.Add(Me.Button21)
        Me.Frame4.Controls.Add(Me.Button22)
        Me.Frame4.Controls.Add(Me.Button23)
        Me.Frame4.Controls.Add(Me.Button24)
        Me.Frame4.Controls.Add(Me.Button16)
        '
        'Button15
        '
        Me.Button15.BackColor = System.Drawing.Color.FromArgb(CType(CType(58, Byte), Integer), CType(CType(70, Byte), Integer), CType(CType(84, Byte), Integer))
        Me.Button15.BackgroundImage = CType(Form1Resources.GetObject("Button15.BackgroundImage"), System.Drawing.Image)
        Me.Button15.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Zoom
        Me.Button15.FlatAppearance.BorderSize = 0
        Me.Button15.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Button15.Font = New System.Drawing.Font("Tahoma", 12!, System.Drawing.FontStyle.Bold)
        Me.Button15.ForeColor = System.Drawing.Color.White
        Me.Button15.Location = New System.Drawing.Point(6, 32)
        Me.Button15.Name = "Button15"
        Me.Button15.Size = New System.Drawing.Size(46, 39)
        Me.Button15.TabIndex = 25
        Me.Button15.Text = "<"
        '
        'Button17
        '
        Me.Button17.BackColor = System.Drawing.Color.FromArgb(CType(CType(58, Byte), Integer), CType(CType(70, Byte), Integer), CType(CType(84, Byte), Integer))
        Me.Button17.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Zoom
        Me.Button17.FlatAppearance.BorderSize = 0
        Me.Button17.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Button17.Font = New System.Drawing.Font("Tahoma", 6.75!, System.Drawing.FontStyle.Regular)
        Me.Button17.ForeColor = System.Drawing.Color.White
        Me.Button17.Location = New System.Drawing.Point(58, 18)
        Me.Button17.Name = "Button17"
        Me.Button17.Size = New System.Drawing.Size(74, 62)
        Me.Button17.TabIndex = 26
        Me.Button17.Text = "Sub Menu 1"
        '
        'Button18
        '
        Me.Button18.BackColor = System.Drawing.Color.FromArgb(CType(CType(58, Byte), Integer), CType(CType(70, Byte), Integer), CType(CType(84, Byte), Integer))
        Me.Button18.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Zoom
        Me.Button18.FlatAppearance.BorderSize = 0
        Me.Button18.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Button18.Font = New System.Drawing.Font("Tahoma", 6.75!, System.Drawing.FontStyle.Regular)
        Me.Button18.ForeColor = System.Drawing.Color.White
        Me.Button18.Location = New System.Drawing.Point(136, 18)
        Me.Button18.Name = "Button18"
        Me.Button18.Size = New System.Drawing.Size(74, 62)
        Me.Button18.TabIndex = 27
        Me.Button18.Text = "Sub Menu 2"
        '
        'Button19
        '
        Me.Button19.BackColor = System.Drawing.Color.FromArgb(CType(CType(58, Byte), Integer), CType(CType(70, Byte), Integer), CType(CType(84, Byte), Integer))
        Me.Button19.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Zoom
        Me.Button19.FlatAppearance.BorderSize = 0
        Me.Button19.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Button19.Font = New System.Drawing.Font("Tahoma", 6.75!, System.Drawing.FontStyle.Regular)
        Me.Button19.ForeColor = System.Drawing.Color.White
        Me.Button19.Location = New System.Drawing.Point(214, 18)
        Me.Button19.Name = "Button19"
        Me.Button19.Size = New System.Drawing.Size(74, 62)
        Me.Button19.TabIndex = 28
        Me.Button19.Text = "Sub Menu 3"
        '
        'Button20
        '
        Me.Button20.BackColor = System.Drawing.Color.FromArgb(CType(CType(58, Byte), Integer), CType(CType(70, Byte), Integer), CType(CType(84, Byte), Integer))
        Me.Button20.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Zoom
        Me.Button20.FlatAppearance.BorderSize = 0
        Me.Button20.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Button20.Font = New System.Drawing.Font("Tahoma", 6.75!, System.Drawing.FontStyle.Regular)
        Me.Button20.ForeColor = System.Drawing.Color.White
        Me.Button20.Location = New System.Drawing.Point(292, 18)
        Me.Button20.Name = "Button20"
        Me.Button20.Size = New System.Drawing.Size(74, 62)
        Me.Button20.TabIndex = 29
        Me.Button20.Text = "Sub Menu 4"
        '
        'Button21
        '
        Me.Button21.BackColor = System.Drawing.Color.FromArgb(CType(CType(58, Byte), Integer), CType(CType(70, Byte), Integer), CType(CType(84, Byte), Integer))
        Me.Button21.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Zoom
        Me.Button21.FlatAppearance.BorderSize = 0
        Me.Button21.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Button21.Font = New System.Drawing.Font("Tahoma", 6.75!, System.Drawing.FontStyle.Regular)
        Me.Button21.ForeColor = System.Drawing.Color.White
        Me.Button21.Location = New System.Drawing.Point(370, 18)
        Me.Button21.Name = "Button21"
        Me.Button21.Size = New System.Drawing.Size(74, 62)
        Me.Button21.TabIndex = 30
        Me.Button21.Text = "Sub Menu 5"
        '
        'Button22
        '
        Me.Button22.BackColor = System.Drawing.Color.FromArgb(CType(CType(58, Byte), Integer), CType(CType(70, Byte), Integer), CType(CType(84, Byte), Integer))
        Me.Button22.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Zoom
        Me.Button22.FlatAppearance.BorderSize = 0
        Me.Button22.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Button22.Font = New System.Drawing.Font("Tahoma", 6.75!, System.Drawing.FontStyle.Regular)
        Me.Button22.ForeColor = System.Drawing.Color.White
        Me.Button22.Location = New System.Drawing.Point(448, 18)
        Me.Button22.Name = "Button22"
        Me.Button22.Size = New System.Drawing.Size(74, 62)
        Me.Button22.TabIndex = 31
        Me.Button22.Text = "Sub Menu 6"
        '
        'Button23
        '
        Me.Button23.BackColor = System.Drawing.Color.FromArgb(CType(CType(58, Byte), Integer), CType(CType(70, Byte), Integer), CType(CType(84, Byte), Integer))
        Me.Button23.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Zoom
        Me.Button23.FlatAppearance.BorderSize = 0
        Me.Button23.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Button23.Font = New System.Drawing.Font("Tahoma", 6.75!, System.Drawing.FontStyle.Regular)
        Me.Button23.ForeColor = System.Drawing.Color.White
        Me.Button23.Location = New System.Drawing.Point(526, 18)
        Me.Button23.Name = "Button23"
        Me.Button23.Size = New System.Drawing.Size(74, 62)
        Me.Button23.TabIndex = 32
        Me.Button23.Text = "Sub Menu 7"
        '
        'Button24
        '
        Me.Button24.BackColor = System.Drawing.Color.FromArgb(CType(CType(58, Byte), Integer), CType(CType(70, Byte), Integer), CType(CType(84, Byte), Integer))
        Me.Button24.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Zoom
        Me.Button24.FlatAppearance.BorderSize = 0
        Me.Button24.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Button24.Font = New System.Drawing.Font("Tahoma", 6.75!, System.Drawing.FontStyle.Regular)
        Me.Button24.ForeColor = System.Drawing.Color.White
        Me.Button24.Location = New System.Drawing.Point(604, 18)
        Me.Button24.Name = "Button24"
        Me.Button24.Size = New System.Drawing.Size(74, 62)
        Me.Button24.TabIndex = 33
        Me.Button24.Text = "Sub Menu 8"
        '
        'Button16
        '
        Me.Button16.BackColor = System.Drawing.Color.FromArgb(CType(CType(58, Byte), Integer), CType(CType(70, Byte), Integer), CType(CType(84, Byte), Integer))
        Me.Button16.BackgroundImage = CType(Form1Resources.GetObject("Button16.BackgroundImage"), System.Drawing.Image)
        Me.Button16.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Zoom
        Me.Button16.FlatAppearance.BorderSize = 0
        Me.Button16.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Button16.Font = New System.Drawing.Font("Tahoma", 12!, System.Drawing.FontStyle.Bold)
        Me.Button16.ForeColor = System.Drawing.Color.White
        Me.Button16.Location = New System.Drawing.Point(684, 32)
        Me.Button16.Name = "Button16"
        Me.Button16.Size = New System.Drawing.Size(46, 39)
        Me.Button16.TabIndex = 34
        Me.Button16.Text = ">"
        '
        'Frame5
        '
        Me.Frame5.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Me.Frame5.Location = New System.Drawing.Point(4, 92)
        Me.Frame5.Name = "Frame5"
        Me.Frame5.Size = New System.Drawing.Size(742, 318)
        Me.Frame5.TabIndex = 35
        Me.Frame5.Text = "Items"
        Me.Frame5.Controls.Add(Me.Button31)
        Me.Frame5.Controls.Add(Me.LblCom1)
        Me.Frame5.Controls.Add(Me.PicCom1)
        Me.Frame5.Controls.Add(Me.ClkImgCom1)
        Me.Frame5.Controls.Add(Me.ImgCom1)
        Me.Frame5.Controls.Add(Me.LblCom2)
        Me.Frame5.Controls.Add(Me.PicCom2)
        Me.Frame5.Controls.Add(Me.ClkImgCom2)
        Me.Frame5.Controls.Add(Me.ImgCom2)
        Me.Frame5.Controls.Add(Me.LblCom3)
        Me.Frame5.Controls.Add(Me.PicCom3)
        Me.Frame5.Controls.Add(Me.ClkImgCom3)
        Me.Frame5.Controls.Add(Me.ImgCom3)
        Me.Frame5.Controls.Add(Me.LblCom4)
        Me.Frame5.Controls.Add(Me.PicCom4)
        Me.Frame5.Controls.Add(Me.ClkImgCom4)
        Me.Frame5.Controls.Add(Me.ImgCom4)
        Me.Frame5.Controls.Add(Me.LblCom5)
        Me.Frame5.Controls.Add(Me.PicCom5)
        Me.Frame5.Controls.Add(Me.ClkImgCom5)
        Me.Frame5.Controls.Add(Me.ImgCom5)
        Me.Frame5.Controls.Add(Me.LblCom6)
        Me.Frame5.Controls.Add(Me.PicCom6)
        Me.Frame5.Controls.Add(Me.ClkImgCom6)
        Me.Frame5.Controls.Add(Me.ImgCom6)
        Me.Frame5.Controls.Add(Me.LblCom7)
        Me.Frame5.Controls.Add(Me.PicCom7)
        Me.Frame5.Controls.Add(Me.ClkImgCom7)
        Me.Frame5.Controls.Add(Me.ImgCom7)
        Me.Frame5.Controls.Add(Me.LblCom8)
        Me.Frame5.Controls.Add(Me.PicCom8)
        Me.Frame5.Controls.Add(Me.ClkImgCom8)
        Me.Frame5.Controls.Add(Me.ImgCom8)
        Me.Frame5.Controls.Add(Me.LblCom9)
        Me.Frame5.Controls.Add(Me.PicCom9)
        Me.Frame5.Controls.Add(Me.ClkImgCom9)
        Me.Frame5.Controls.Add(Me.ImgCom9)
        Me.Frame5.Controls.Add(Me.LblCom10)
        Me.Frame5.Controls.Add(Me.PicCom10)
        Me.Frame5.Controls.Add(Me.ClkImgCom10)
        Me.Frame5.Controls.Add(Me.ImgCom10)
        Me.Frame5.Controls.Add(Me.LblCom11)
        Me.Frame5.Controls.Add(Me.PicCom11)
        Me.Frame5.Controls.Add(Me.ClkImgCom11)
        Me.Frame5.Controls.Add(Me.ImgCom11)
        Me.Frame5.Controls.Add(Me.LblCom12)
        Me.Frame5.Controls.Add(Me.PicCom12)
        Me.Frame5.Controls.Add(Me.ClkImgCom12)
        Me.Frame5.Controls.Add(Me.ImgCom12)
        Me.Frame5.Controls.Add(Me.LblCom13)
        Me.Frame5.Controls.Add(Me.PicCom13)
        Me.Frame5.Controls.Add(Me.ClkImgCom13)
        Me.Frame5.Controls.Add(Me.ImgCom13)
        Me.Frame5.Controls.Add(Me.LblCom14)
        Me.Frame5.Controls.Add(Me.PicCom14)
        Me.Frame5.Controls.Add(Me.ClkImgCom14)
        Me.Frame5.Controls.Add(Me.ImgCom14)
        Me.Frame5.Controls.Add(Me.LblCom15)
        Me.Frame5.Controls.Add(Me.PicCom15)
        Me.Frame5.Controls.Add(Me.ClkImgCom15)
        Me.Frame5.Controls.Add(Me.ImgCom15)
        Me.Frame5.Controls.Add(Me.LblCom16)
        Me.Frame5.Controls.Add(Me.PicCom16)
        Me.Frame5.Controls.Add(Me.ClkImgCom16)
        Me.Frame5.Controls.Add(Me.ImgCom16)
        Me.Frame5.Controls.Add(Me.LblCom17)
        Me.Frame5.Controls.Add(Me.PicCom17)
        Me.Frame5.Controls.Add(Me.ClkImgCom17)
        Me.Frame5.Controls.Add(Me.ImgCom17)
        Me.Frame5.Controls.Add(Me.LblCom18)
        Me.Frame5.Controls.Add(Me.PicCom18)
        Me.Frame5.Controls.Add(Me.ClkImgCom18)
        Me.Frame5.Controls.Add(Me.ImgCom18)
        Me.Frame5.Controls.Add(Me.LblCom19)
        Me.Frame5.Controls.Add(Me.PicCom19)
        Me.Frame5.Controls.Add(Me.ClkImgCom19)
        Me.Frame5.Controls.Add(Me.ImgCom19)
        Me.Frame5.Controls.Add(Me.LblCom20)
        Me.Frame5.Controls.Add(Me.PicCom20)
        Me.Frame5.Controls.Add(Me.ClkImgCom20)
        Me.Frame5.Controls.Add(Me.ImgCom20)
        Me.Frame5.Controls.Add(Me.LblCom21)
        Me.Frame5.Controls.Add(Me.PicCom21)
        Me.Frame5.Controls.Add(Me.ClkImgCom21)
        Me.Frame5.Controls.Add(Me.ImgCom21)
        Me.Frame5.Controls.Add(Me.LblCom22)
        Me.Frame5.Controls.Add(Me.PicCom22)
        Me.Frame5.Controls.Add(Me.ClkImgCom22)
        Me.Frame5.Controls.Add(Me.ImgCom22)
        Me.Frame5.Controls.Add(Me.LblCom23)
        Me.Frame5.Controls.Add(Me.PicCom23)
        Me.Frame5.Controls.Add(Me.ClkImgCom23)
        Me.Frame5.Controls.Add(Me.ImgCom23)
        Me.Frame5.Controls.Add(Me.LblCom24)
        Me.Frame5.Controls.Add(Me.PicCom24)
        Me.Frame5.Controls.Add(Me.ClkImgCom24)
        Me.Frame5.Controls.Add(Me.ImgCom24)
        Me.Frame5.Controls.Add(Me.Button30)
        '
        'Button31
        '
        Me.Button31.BackColor = System.Drawing.Color.FromArgb(CType(CType(58, Byte), Integer), CType(CType(70, Byte), Integer), CType(CType(84, Byte), Integer))
        Me.Button31.FlatAppearance.BorderSize = 0
        Me.Button31.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Button31.Font = New System.Drawing.Font("Tahoma", 12!, System.Drawing.FontStyle.Bold)
        Me.Button31.ForeColor = System.Drawing.Color.White
        Me.Button31.Location = New System.Drawing.Point(6, 140)
        Me.Button31.Name = "Button31"
        Me.Button31.Size = New System.Drawing.Size(46, 39)
        Me.Button31.TabIndex = 36
        Me.Button31.Text = "<"
        '
        'LblCom1
        '
        Me.LblCom1.BackColor = System.Drawing.Color.White
        Me.LblCom1.Font = New System.Drawing.Font("Tahoma", 6.75!, System.Drawing.FontStyle.Regular)
        Me.LblCom1.Location = New System.Drawing.Point(61, 68)
        Me.LblCom1.Name = "LblCom1"
        Me.LblCom1.Size = New System.Drawing.Size(70, 38)
        Me.LblCom1.Text = "Button1"
        Me.LblCom1.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'PicCom1
        '
        Me.PicCom1.BackColor = System.Drawing.Color.White
        Me.PicCom1.Location = New System.Drawing.Point(71, 24)
        Me.PicCom1.Name = "PicCom1"
        Me.PicCom1.Size = New System.Drawing.Size(50, 40)
        Me.PicCom1.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        '
        'ClkImgCom1
        '
        Me.ClkImgCom1.BackColor = System.Drawing.Color.FromArgb(CType(CType(58, Byte), Integer), CType(CType(70, Byte), Integer), CType(CType(84, Byte), Integer))
        Me.ClkImgCom1.Image = CType(Form1Resources.GetObject("ClkImgCom5.Image"), System.Drawing.Image)
        Me.ClkImgCom1.Location = New System.Drawing.Point(58, 18)
        Me.ClkImgCom1.Name = "ClkImgCom1"
        Me.ClkImgCom1.Size = New System.Drawing.Size(76, 93)
        Me.ClkImgCom1.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.ClkImgCom1.Visible = False
        '
        'ImgCom1
        '
        Me.ImgCom1.BackColor = System.Drawing.Color.FromArgb(CType(CType(122, Byte), Integer), CType(CType(139, Byte), Integer), CType(CType(157, Byte), Integer))
        Me.ImgCom1.Image = CType(Form1Resources.GetObject("ImgCom5.Image"), System.Drawing.Image)
        Me.ImgCom1.Location = New System.Drawing.Point(58, 18)
        Me.ImgCom1.Name = "ImgCom1"
        Me.ImgCom1.Size = New System.Drawing.Size(76, 93)
        Me.ImgCom1.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        '
        'LblCom2
        '
        Me.LblCom2.BackColor = System.Drawing.Color.White
        Me.LblCom2.Font = New System.Drawing.Font("Tahoma", 6.75!, System.Drawing.FontStyle.Regular)
        Me.LblCom2.Location = New System.Drawing.Point(139, 68)
        Me.LblCom2.Name = "LblCom2"
        Me.LblCom2.Size = New System.Drawing.Size(70, 38)
        Me.LblCom2.Text = "Button2"
        Me.LblCom2.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'PicCom2
        '
        Me.PicCom2.BackColor = System.Drawing.Color.White
        Me.PicCom2.Location = New System.Drawing.Point(149, 24)
        Me.PicCom2.Name = "PicCom2"
        Me.PicCom2.Size = New System.Drawing.Size(50, 40)
        Me.PicCom2.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        '
        'ClkImgCom2
        '
        Me.ClkImgCom2.BackColor = System.Drawing.Color.FromArgb(CType(CType(58, Byte), Integer), CType(CType(70, Byte), Integer), CType(CType(84, Byte), Integer))
        Me.ClkImgCom2.Image = CType(Form1Resources.GetObject("ClkImgCom5.Image"), System.Drawing.Image)
        Me.ClkImgCom2.Location = New System.Drawing.Point(136, 18)
        Me.ClkImgCom2.Name = "ClkImgCom2"
        Me.ClkImgCom2.Size = New System.Drawing.Size(76, 93)
        Me.ClkImgCom2.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.ClkImgCom2.Visible = False
        '
        'ImgCom2
        '
        Me.ImgCom2.BackColor = System.Drawing.Color.FromArgb(CType(CType(122, Byte), Integer), CType(CType(139, Byte), Integer), CType(CType(157, Byte), Integer))
        Me.ImgCom2.Image = CType(Form1Resources.GetObject("ImgCom5.Image"), System.Drawing.Image)
        Me.ImgCom2.Location = New System.Drawing.Point(136, 18)
        Me.ImgCom2.Name = "ImgCom2"
        Me.ImgCom2.Size = New System.Drawing.Size(76, 93)
        Me.ImgCom2.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        '
        'LblCom3
        '
        Me.LblCom3.BackColor = System.Drawing.Color.White
        Me.LblCom3.Font = New System.Drawing.Font("Tahoma", 6.75!, System.Drawing.FontStyle.Regular)
        Me.LblCom3.Location = New System.Drawing.Point(217, 68)
        Me.LblCom3.Name = "LblCom3"
        Me.LblCom3.Size = New System.Drawing.Size(70, 38)
        Me.LblCom3.Text = "Button3"
        Me.LblCom3.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'PicCom3
        '
        Me.PicCom3.BackColor = System.Drawing.Color.White
        Me.PicCom3.Location = New System.Drawing.Point(227, 24)
        Me.PicCom3.Name = "PicCom3"
        Me.PicCom3.Size = New System.Drawing.Size(50, 40)
        Me.PicCom3.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        '
        'ClkImgCom3
        '
        Me.ClkImgCom3.BackColor = System.Drawing.Color.FromArgb(CType(CType(58, Byte), Integer), CType(CType(70, Byte), Integer), CType(CType(84, Byte), Integer))
        Me.ClkImgCom3.Image = CType(Form1Resources.GetObject("ClkImgCom5.Image"), System.Drawing.Image)
        Me.ClkImgCom3.Location = New System.Drawing.Point(214, 18)
        Me.ClkImgCom3.Name = "ClkImgCom3"
        Me.ClkImgCom3.Size = New System.Drawing.Size(76, 93)
        Me.ClkImgCom3.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.ClkImgCom3.Visible = False
        '
        'ImgCom3
        '
        Me.ImgCom3.BackColor = System.Drawing.Color.FromArgb(CType(CType(122, Byte), Integer), CType(CType(139, Byte), Integer), CType(CType(157, Byte), Integer))
        Me.ImgCom3.Image = CType(Form1Resources.GetObject("ImgCom5.Image"), System.Drawing.Image)
        Me.ImgCom3.Location = New System.Drawing.Point(214, 18)
        Me.ImgCom3.Name = "ImgCom3"
        Me.ImgCom3.Size = New System.Drawing.Size(76, 93)
        Me.ImgCom3.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        '
        'LblCom4
        '
        Me.LblCom4.BackColor = System.Drawing.Color.White
        Me.LblCom4.Font = New System.Drawing.Font("Tahoma", 6.75!, System.Drawing.FontStyle.Regular)
        Me.LblCom4.Location = New System.Drawing.Point(295, 68)
        Me.LblCom4.Name = "LblCom4"
        Me.LblCom4.Size = New System.Drawing.Size(70, 38)
        Me.LblCom4.Text = "Button4"
        Me.LblCom4.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'PicCom4
        '
        Me.PicCom4.BackColor = System.Drawing.Color.White
        Me.PicCom4.Location = New System.Drawing.Point(305, 24)
        Me.PicCom4.Name = "PicCom4"
        Me.PicCom4.Size = New System.Drawing.Size(50, 40)
        Me.PicCom4.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        '
        'ClkImgCom4
        '
        Me.ClkImgCom4.BackColor = System.Drawing.Color.FromArgb(CType(CType(58, Byte), Integer), CType(CType(70, Byte), Integer), CType(CType(84, Byte), Integer))
        Me.ClkImgCom4.Image = CType(Form1Resources.GetObject("ClkImgCom5.Image"), System.Drawing.Image)
        Me.ClkImgCom4.Location = New System.Drawing.Point(292, 18)
        Me.ClkImgCom4.Name = "ClkImgCom4"
        Me.ClkImgCom4.Size = New System.Drawing.Size(76, 93)
        Me.ClkImgCom4.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.ClkImgCom4.Visible = False
        '
        'ImgCom4
        '
        Me.ImgCom4.BackColor = System.Drawing.Color.FromArgb(CType(CType(122, Byte), Integer), CType(CType(139, Byte), Integer), CType(CType(157, Byte), Integer))
        Me.ImgCom4.Image = CType(Form1Resources.GetObject("ImgCom5.Image"), System.Drawing.Image)
        Me.ImgCom4.Location = New System.Drawing.Point(292, 18)
        Me.ImgCom4.Name = "ImgCom4"
        Me.ImgCom4.Size = New System.Drawing.Size(76, 93)
        Me.ImgCom4.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        '
        'LblCom5
        '
        Me.LblCom5.BackColor = System.Drawing.Color.White
        Me.LblCom5.Font = New System.Drawing.Font("Tahoma", 6.75!, System.Drawing.FontStyle.Regular)
        Me.LblCom5.Location = New System.Drawing.Point(373, 68)
        Me.LblCom5.Name = "LblCom5"
        Me.LblCom5.Size = New System.Drawing.Size(70, 38)
        Me.LblCom5.Text = "Button5"
        Me.LblCom5.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'PicCom5
        '
        Me.PicCom5.BackColor = System.Drawing.Color.White
        Me.PicCom5.Location = New System.Drawing.Point(383, 24)
        Me.PicCom5.Name = "PicCom5"
        Me.PicCom5.Size = New System.Drawing.Size(50, 40)
        Me.PicCom5.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        '
        'ClkImgCom5
        '
        Me.ClkImgCom5.BackColor = System.Drawing.Color.FromArgb(CType(CType(58, Byte), Integer), CType(CType(70, Byte), Integer), CType(CType(84, Byte), Integer))
        Me.ClkImgCom5.Image = CType(Form1Resources.GetObject("ClkImgCom5.Image"), System.Drawing.Image)
        Me.ClkImgCom5.Location = New System.Drawing.Point(370, 18)
        Me.ClkImgCom5.Name = "ClkImgCom5"
        Me.ClkImgCom5.Size = New System.Drawing.Size(76, 93)
        Me.ClkImgCom5.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.ClkImgCom5.Visible = False
        '
        'ImgCom5
        '
        Me.ImgCom5.BackColor = System.Drawing.Color.FromArgb(CType(CType(122, Byte), Integer), CType(CType(139, Byte), Integer), CType(CType(157, Byte), Integer))
        Me.ImgCom5.Image = CType(Form1Resources.GetObject("ImgCom5.Image"), System.Drawing.Image)
        Me.ImgCom5.Location = New System.Drawing.Point(370, 18)
        Me.ImgCom5.Name = "ImgCom5"
        Me.ImgCom5.Size = New System.Drawing.Size(76, 93)
        Me.ImgCom5.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        '
        'LblCom6
        '
        Me.LblCom6.BackColor = System.Drawing.Color.White
        Me.LblCom6.Font = New System.Drawing.Font("Tahoma", 6.75!, System.Drawing.FontStyle.Regular)
        Me.LblCom6.Location = New System.Drawing.Point(451, 68)
        Me.LblCom6.Name = "LblCom6"
        Me.LblCom6.Size = New System.Drawing.Size(70, 38)
        Me.LblCom6.Text = "Button6"
        Me.LblCom6.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'PicCom6
        '
        Me.PicCom6.BackColor = System.Drawing.Color.White
        Me.PicCom6.Location = New System.Drawing.Point(461, 24)
        Me.PicCom6.Name = "PicCom6"
        Me.PicCom6.Size = New System.Drawing.Size(50, 40)
        Me.PicCom6.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        '
        'ClkImgCom6
        '
        Me.ClkImgCom6.BackColor = System.Drawing.Color.FromArgb(CType(CType(58, Byte), Integer), CType(CType(70, Byte), Integer), CType(CType(84, Byte), Integer))
        Me.ClkImgCom6.Image = CType(Form1Resources.GetObject("ClkImgCom5.Image"), System.Drawing.Image)
        Me.ClkImgCom6.Location = New System.Drawing.Point(448, 18)
        Me.ClkImgCom6.Name = "ClkImgCom6"
        Me.ClkImgCom6.Size = New System.Drawing.Size(76, 93)
        Me.ClkImgCom6.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.ClkImgCom6.Visible = False
        '
        'ImgCom6
        '
        Me.ImgCom6.BackColor = System.Drawing.Color.FromArgb(CType(CType(122, Byte), Integer), CType(CType(139, Byte), Integer), CType(CType(157, Byte), Integer))
        Me.ImgCom6.Image = CType(Form1Resources.GetObject("ImgCom5.Image"), System.Drawing.Image)
        Me.ImgCom6.Location = New System.Drawing.Point(448, 18)
        Me.ImgCom6.Name = "ImgCom6"
        Me.ImgCom6.Size = New System.Drawing.Size(76, 93)
        Me.ImgCom6.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        '
        'LblCom7
        '
        Me.LblCom7.BackColor = System.Drawing.Color.White
        Me.LblCom7.Font = New System.Drawing.Font("Tahoma", 6.75!, System.Drawing.FontStyle.Regular)
        Me.LblCom7.Location = New System.Drawing.Point(529, 68)
        Me.LblCom7.Name = "LblCom7"
        Me.LblCom7.Size = New System.Drawing.Size(70, 38)
        Me.LblCom7.Text = "Button7"
        Me.LblCom7.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'PicCom7
        '
        Me.PicCom7.BackColor = System.Drawing.Color.White
        Me.PicCom7.Location = New System.Drawing.Point(539, 24)
        Me.PicCom7.Name = "PicCom7"
        Me.PicCom7.Size = New System.Drawing.Size(50, 40)
        Me.PicCom7.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        '
        'ClkImgCom7
        '
        Me.ClkImgCom7.BackColor = System.Drawing.Color.FromArgb(CType(CType(58, Byte), Integer), CType(CType(70, Byte), Integer), CType(CType(84, Byte), Integer))
        Me.ClkImgCom7.Image = CType(Form1Resources.GetObject("ClkImgCom5.Image"), System.Drawing.Image)
        Me.ClkImgCom7.Location = New System.Drawing.Point(526, 18)
        Me.ClkImgCom7.Name = "ClkImgCom7"
        Me.ClkImgCom7.Size = New System.Drawing.Size(76, 93)
        Me.ClkImgCom7.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.ClkImgCom7.Visible = False
        '
        'ImgCom7
        '
        Me.ImgCom7.BackColor = System.Drawing.Color.FromArgb(CType(CType(122, Byte), Integer), CType(CType(139, Byte), Integer), CType(CType(157, Byte), Integer))
        Me.ImgCom7.Image = CType(Form1Resources.GetObject("ImgCom5.Image"), System.Drawing.Image)
        Me.ImgCom7.Location = New System.Drawing.Point(526, 18)
        Me.ImgCom7.Name = "ImgCom7"
        Me.ImgCom7.Size = New System.Drawing.Size(76, 93)
        Me.ImgCom7.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        '
        'LblCom8
        '
        Me.LblCom8.BackColor = System.Drawing.Color.White
        Me.LblCom8.Font = New System.Drawing.Font("Tahoma", 6.75!, System.Drawing.FontStyle.Regular)
        Me.LblCom8.Location = New System.Drawing.Point(607, 68)
        Me.LblCom8.Name = "LblCom8"
        Me.LblCom8.Size = New System.Drawing.Size(70, 38)
        Me.LblCom8.Text = "Button8"
        Me.LblCom8.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'PicCom8
        '
        Me.PicCom8.BackColor = System.Drawing.Color.White
        Me.PicCom8.Location = New System.Drawing.Point(617, 24)
        Me.PicCom8.Name = "PicCom8"
        Me.PicCom8.Size = New System.Drawing.Size(50, 40)
        Me.PicCom8.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        '
        'ClkImgCom8
        '
        Me.ClkImgCom8.BackColor = System.Drawing.Color.FromArgb(CType(CType(58, Byte), Integer), CType(CType(70, Byte), Integer), CType(CType(84, Byte), Integer))
        Me.ClkImgCom8.Image = CType(Form1Resources.GetObject("ClkImgCom5.Image"), System.Drawing.Image)
        Me.ClkImgCom8.Location = New System.Drawing.Point(604, 18)
        Me.ClkImgCom8.Name = "ClkImgCom8"
        Me.ClkImgCom8.Size = New System.Drawing.Size(76, 93)
        Me.ClkImgCom8.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.ClkImgCom8.Visible = False
        '
        'ImgCom8
        '
        Me.ImgCom8.BackColor = System.Drawing.Color.FromArgb(CType(CType(122, Byte), Integer), CType(CType(139, Byte), Integer), CType(CType(157, Byte), Integer))
        Me.ImgCom8.Image = CType(Form1Resources.GetObject("ImgCom5.Image"), System.Drawing.Image)
        Me.ImgCom8.Location = New System.Drawing.Point(604, 18)
        Me.ImgCom8.Name = "ImgCom8"
        Me.ImgCom8.Size = New System.Drawing.Size(76, 93)
        Me.ImgCom8.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        '
        'LblCom9
        '
        Me.LblCom9.BackColor = System.Drawing.Color.White
        Me.LblCom9.Font = New System.Drawing.Font("Tahoma", 6.75!, System.Drawing.FontStyle.Regular)
        Me.LblCom9.Location = New System.Drawing.Point(61, 166)
        Me.LblCom9.Name = "LblCom9"
        Me.LblCom9.Size = New System.Drawing.Size(70, 38)
        Me.LblCom9.Text = "Button9"
        Me.LblCom9.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'PicCom9
        '
        Me.PicCom9.BackColor = System.Drawing.Color.White
        Me.PicCom9.Location = New System.Drawing.Point(71, 122)
        Me.PicCom9.Name = "PicCom9"
        Me.PicCom9.Size = New System.Drawing.Size(50, 40)
        Me.PicCom9.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        '
        'ClkImgCom9
        '
        Me.ClkImgCom9.BackColor = System.Drawing.Color.FromArgb(CType(CType(58, Byte), Integer), CType(CType(70, Byte), Integer), CType(CType(84, Byte), Integer))
        Me.ClkImgCom9.Image = CType(Form1Resources.GetObject("ClkImgCom5.Image"), System.Drawing.Image)
        Me.ClkImgCom9.Location = New System.Drawing.Point(58, 116)
        Me.ClkImgCom9.Name = "ClkImgCom9"
        Me.ClkImgCom9.Size = New System.Drawing.Size(76, 93)
        Me.ClkImgCom9.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.ClkImgCom9.Visible = False
        '
        'ImgCom9
        '
        Me.ImgCom9.BackColor = System.Drawing.Color.FromArgb(CType(CType(122, Byte), Integer), CType(CType(139, Byte), Integer), CType(CType(157, Byte), Integer))
        Me.ImgCom9.Image = CType(Form1Resources.GetObject("ImgCom5.Image"), System.Drawing.Image)
        Me.ImgCom9.Location = New System.Drawing.Point(58, 116)
        Me.ImgCom9.Name = "ImgCom9"
        Me.ImgCom9.Size = New System.Drawing.Size(76, 93)
        Me.ImgCom9.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        '
        'LblCom10
        '
        Me.LblCom10.BackColor = System.Drawing.Color.White
        Me.LblCom10.Font = New System.Drawing.Font("Tahoma", 6.75!, System.Drawing.FontStyle.Regular)
        Me.LblCom10.Location = New System.Drawing.Point(139, 166)
        Me.LblCom10.Name = "LblCom10"
        Me.LblCom10.Size = New System.Drawing.Size(70, 38)
        Me.LblCom10.Text = "Button10"
        Me.LblCom10.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'PicCom10
        '
        Me.PicCom10.BackColor = System.Drawing.Color.White
        Me.PicCom10.Location = New System.Drawing.Point(149, 122)
        Me.PicCom10.Name = "PicCom10"
        Me.PicCom10.Size = New System.Drawing.Size(50, 40)
        Me.PicCom10.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        '
        'ClkImgCom10
        '
        Me.ClkImgCom10.BackColor = System.Drawing.Color.FromArgb(CType(CType(58, Byte), Integer), CType(CType(70, Byte), Integer), CType(CType(84, Byte), Integer))
        Me.ClkImgCom10.Image = CType(Form1Resources.GetObject("ClkImgCom5.Image"), System.Drawing.Image)
        Me.ClkImgCom10.Location = New System.Drawing.Point(136, 116)
        Me.ClkImgCom10.Name = "ClkImgCom10"
        Me.ClkImgCom10.Size = New System.Drawing.Size(76, 93)
        Me.ClkImgCom10.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.ClkImgCom10.Visible = False
        '
        'ImgCom10
        '
        Me.ImgCom10.BackColor = System.Drawing.Color.FromArgb(CType(CType(122, Byte), Integer), CType(CType(139, Byte), Integer), CType(CType(157, Byte), Integer))
        Me.ImgCom10.Image = CType(Form1Resources.GetObject("ImgCom5.Image"), System.Drawing.Image)
        Me.ImgCom10.Location = New System.Drawing.Point(136, 116)
        Me.ImgCom10.Name = "ImgCom10"
        Me.ImgCom10.Size = New System.Drawing.Size(76, 93)
        Me.ImgCom10.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        '
        'LblCom11
        '
        Me.LblCom11.BackColor = System.Drawing.Color.White
        Me.LblCom11.Font = New System.Drawing.Font("Tahoma", 6.75!, System.Drawing.FontStyle.Regular)
        Me.LblCom11.Location = New System.Drawing.Point(217, 166)
        Me.LblCom11.Name = "LblCom11"
        Me.LblCom11.Size = New System.Drawing.Size(70, 38)
        Me.LblCom11.Text = "Button11"
        Me.LblCom11.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'PicCom11
        '
        Me.PicCom11.BackColor = System.Drawing.Color.White
        Me.PicCom11.Location = New System.Drawing.Point(227, 122)
        Me.PicCom11.Name = "PicCom11"
        Me.PicCom11.Size = New System.Drawing.Size(50, 40)
        Me.PicCom11.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        '
        'ClkImgCom11
        '
        Me.ClkImgCom11.BackColor = System.Drawing.Color.FromArgb(CType(CType(58, Byte), Integer), CType(CType(70, Byte), Integer), CType(CType(84, Byte), Integer))
        Me.ClkImgCom11.Image = CType(Form1Resources.GetObject("ClkImgCom5.Image"), System.Drawing.Image)
        Me.ClkImgCom11.Location = New System.Drawing.Point(214, 116)
        Me.ClkImgCom11.Name = "ClkImgCom11"
        Me.ClkImgCom11.Size = New System.Drawing.Size(76, 93)
        Me.ClkImgCom11.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.ClkImgCom11.Visible = False
        '
        'ImgCom11
        '
        Me.ImgCom11.BackColor = System.Drawing.Color.FromArgb(CType(CType(122, Byte), Integer), CType(CType(139, Byte), Integer), CType(CType(157, Byte), Integer))
        Me.ImgCom11.Image = CType(Form1Resources.GetObject("ImgCom5.Image"), System.Drawing.Image)
        Me.ImgCom11.Location = New System.Drawing.Point(214, 116)
        Me.ImgCom11.Name = "ImgCom11"
        Me.ImgCom11.Size = New System.Drawing.Size(76, 93)
        Me.ImgCom11.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        '
        'LblCom12
        '
        Me.LblCom12.BackColor = System.Drawing.Color.White
        Me.LblCom12.Font = New System.Drawing.Font("Tahoma", 6.75!, System.Drawing.FontStyle.Regular)
        Me.LblCom12.Location = New System.Drawing.Point(295, 166)
        Me.LblCom12.Name = "LblCom12"
        Me.LblCom12.Size = New System.Drawing.Size(70, 38)
        Me.LblCom12.Text = "Button12"
        Me.LblCom12.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'PicCom12
        '
        Me.PicCom12.BackColor = System.Drawing.Color.White
        Me.PicCom12.Location = New System.Drawing.Point(305, 122)
        Me.PicCom12.Name = "PicCom12"
        Me.PicCom12.Size = New System.Drawing.Size(50, 40)
        Me.PicCom12.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        '
        'ClkImgCom12
        '
        Me.ClkImgCom12.BackColor = System.Drawing.Color.FromArgb(CType(CType(58, Byte), Integer), CType(CType(70, Byte), Integer), CType(CType(84, Byte), Integer))
        Me.ClkImgCom12.Image = CType(Form1Resources.GetObject("ClkImgCom5.Image"), System.Drawing.Image)
        Me.ClkImgCom12.Location = New System.Drawing.Point(292, 116)
        Me.ClkImgCom12.Name = "ClkImgCom12"
        Me.ClkImgCom12.Size = New System.Drawing.Size(76, 93)
        Me.ClkImgCom12.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.ClkImgCom12.Visible = False
        '
        'ImgCom12
        '
        Me.ImgCom12.BackColor = System.Drawing.Color.FromArgb(CType(CType(122, Byte), Integer), CType(CType(139, Byte), Integer), CType(CType(157, Byte), Integer))
        Me.ImgCom12.Image = CType(Form1Resources.GetObject("ImgCom5.Image"), System.Drawing.Image)
        Me.ImgCom12.Location = New System.Drawing.Point(292, 116)
        Me.ImgCom12.Name = "ImgCom12"
        Me.ImgCom12.Size = New System.Drawing.Size(76, 93)
        Me.ImgCom12.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        '
        'LblCom13
        '
        Me.LblCom13.BackColor = System.Drawing.Color.White
        Me.LblCom13.Font = New System.Drawing.Font("Tahoma", 6.75!, System.Drawing.FontStyle.Regular)
        Me.LblCom13.Location = New System.Drawing.Point(373, 166)
        Me.LblCom13.Name = "LblCom13"
        Me.LblCom13.Size = New System.Drawing.Size(70, 38)
        Me.LblCom13.Text = "Button13"
        Me.LblCom13.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'PicCom13
        '
        Me.PicCom13.BackColor = System.Drawing.Color.White
        Me.PicCom13.Location = New System.Drawing.Point(383, 122)
        Me.PicCom13.Name = "PicCom13"
        Me.PicCom13.Size = New System.Drawing.Size(50, 40)
        Me.PicCom13.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        '
        'ClkImgCom13
        '
        Me.ClkImgCom13.BackColor = System.Drawing.Color.FromArgb(CType(CType(58, Byte), Integer), CType(CType(70, Byte), Integer), CType(CType(84, Byte), Integer))
        Me.ClkImgCom13.Image = CType(Form1Resources.GetObject("ClkImgCom5.Image"), System.Drawing.Image)
        Me.ClkImgCom13.Location = New System.Drawing.Point(370, 116)
        Me.ClkImgCom13.Name = "ClkImgCom13"
        Me.ClkImgCom13.Size = New System.Drawing.Size(76, 93)
        Me.ClkImgCom13.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.ClkImgCom13.Visible = False
        '
        'ImgCom13
        '
        Me.ImgCom13.BackColor = System.Drawing.Color.FromArgb(CType(CType(122, Byte), Integer), CType(CType(139, Byte), Integer), CType(CType(157, Byte), Integer))
        Me.ImgCom13.Image = CType(Form1Resources.GetObject("ImgCom5.Image"), System.Drawing.Image)
        Me.ImgCom13.Location = New System.Drawing.Point(370, 116)
        Me.ImgCom13.Name = "ImgCom13"
        Me.ImgCom13.Size = New System.Drawing.Size(76, 93)
        Me.ImgCom13.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        '
        'LblCom14
        '
        Me.LblCom14.BackColor = System.Drawing.Color.White
        Me.LblCom14.Font = New System.Drawing.Font("Tahoma", 6.75!, System.Drawing.FontStyle.Regular)
        Me.LblCom14.Location = New System.Drawing.Point(451, 166)
        Me.LblCom14.Name = "LblCom14"
        Me.LblCom14.Size = New System.Drawing.Size(70, 38)
        Me.LblCom14.Text = "Button14"
        Me.LblCom14.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'PicCom14
        '
        Me.PicCom14.BackColor = System.Drawing.Color.White
        Me.PicCom14.Location = New System.Drawing.Point(461, 122)
        Me.PicCom14.Name = "PicCom14"
        Me.PicCom14.Size = New System.Drawing.Size(50, 40)
        Me.PicCom14.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        '
        'ClkImgCom14
        '
        Me.ClkImgCom14.BackColor = System.Drawing.Color.FromArgb(CType(CType(58, Byte), Integer), CType(CType(70, Byte), Integer), CType(CType(84, Byte), Integer))
        Me.ClkImgCom14.Image = CType(Form1Resources.GetObject("ClkImgCom5.Image"), System.Drawing.Image)
        Me.ClkImgCom14.Location = New System.Drawing.Point(448, 116)
        Me.ClkImgCom14.Name = "ClkImgCom14"
        Me.ClkImgCom14.Size = New System.Drawing.Size(76, 93)
        Me.ClkImgCom14.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.ClkImgCom14.Visible = False
        '
        'ImgCom14
        '
        Me.ImgCom14.BackColor = System.Drawing.Color.FromArgb(CType(CType(122, Byte), Integer), CType(CType(139, Byte), Integer), CType(CType(157, Byte), Integer))
        Me.ImgCom14.Image = CType(Form1Resources.GetObject("ImgCom5.Image"), System.Drawing.Image)
        Me.ImgCom14.Location = New System.Drawing.Point(448, 116)
        Me.ImgCom14.Name = "ImgCom14"
        Me.ImgCom14.Size = New System.Drawing.Size(76, 93)
        Me.ImgCom14.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        '
        'LblCom15
        '
        Me.LblCom15.BackColor = System.Drawing.Color.White
        Me.LblCom15.Font = New System.Drawing.Font("Tahoma", 6.75!, System.Drawing.FontStyle.Regular)
        Me.LblCom15.Location = New System.Drawing.Point(529, 166)
        Me.LblCom15.Name = "LblCom15"
        Me.LblCom15.Size = New System.Drawing.Size(70, 38)
        Me.LblCom15.Text = "Button15"
        Me.LblCom15.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'PicCom15
        '
        Me.PicCom15.BackColor = System.Drawing.Color.White
        Me.PicCom15.Location = New System.Drawing.Point(539, 122)
        Me.PicCom15.Name = "PicCom15"
        Me.PicCom15.Size = New System.Drawing.Size(50, 40)
        Me.PicCom15.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        '
        'ClkImgCom15
        '
        Me.ClkImgCom15.BackColor = System.Drawing.Color.FromArgb(CType(CType(58, Byte), Integer), CType(CType(70, Byte), Integer), CType(CType(84, Byte), Integer))
        Me.ClkImgCom15.Image = CType(Form1Resources.GetObject("ClkImgCom5.Image"), System.Drawing.Image)
        Me.ClkImgCom15.Location = New System.Drawing.Point(526, 116)
        Me.ClkImgCom15.Name = "ClkImgCom15"
        Me.ClkImgCom15.Size = New System.Drawing.Size(76, 93)
        Me.ClkImgCom15.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.ClkImgCom15.Visible = False
        '
        'ImgCom15
        '
        Me.ImgCom15.BackColor = System.Drawing.Color.FromArgb(CType(CType(122, Byte), Integer), CType(CType(139, Byte), Integer), CType(CType(157, Byte), Integer))
        Me.ImgCom15.Image = CType(Form1Resources.GetObject("ImgCom5.Image"), System.Drawing.Image)
        Me.ImgCom15.Location = New System.Drawing.Point(526, 116)
        Me.ImgCom15.Name = "ImgCom15"
        Me.ImgCom15.Size = New System.Drawing.Size(76, 93)
        Me.ImgCom15.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        '
        'LblCom16
        '
        Me.LblCom16.BackColor = System.Drawing.Color.White
        Me.LblCom16.Font = New System.Drawing.Font("Tahoma", 6.75!, System.Drawing.FontStyle.Regular)
        Me.LblCom16.Location = New System.Drawing.Point(607, 166)
        Me.LblCom16.Name = "LblCom16"
        Me.LblCom16.Size = New System.Drawing.Size(70, 38)
        Me.LblCom16.Text = "Button16"
        Me.LblCom16.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'PicCom16
        '
        Me.PicCom16.BackColor = System.Drawing.Color.White
        Me.PicCom16.Location = New System.Drawing.Point(617, 122)
        Me.PicCom16.Name = "PicCom16"
        Me.PicCom16.Size = New System.Drawing.Size(50, 40)
        Me.PicCom16.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        '
        'ClkImgCom16
        '
        Me.ClkImgCom16.BackColor = System.Drawing.Color.FromArgb(CType(CType(58, Byte), Integer), CType(CType(70, Byte), Integer), CType(CType(84, Byte), Integer))
        Me.ClkImgCom16.Image = CType(Form1Resources.GetObject("ClkImgCom5.Image"), System.Drawing.Image)
        Me.ClkImgCom16.Location = New System.Drawing.Point(604, 116)
        Me.ClkImgCom16.Name = "ClkImgCom16"
        Me.ClkImgCom16.Size = New System.Drawing.Size(76, 93)
        Me.ClkImgCom16.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.ClkImgCom16.Visible = False
        '
        'ImgCom16
        '
        Me.ImgCom16.BackColor = System.Drawing.Color.FromArgb(CType(CType(122, Byte), Integer), CType(CType(139, Byte), Integer), CType(CType(157, Byte), Integer))
        Me.ImgCom16.Image = CType(Form1Resources.GetObject("ImgCom5.Image"), System.Drawing.Image)
        Me.ImgCom16.Location = New System.Drawing.Point(604, 116)
        Me.ImgCom16.Name = "ImgCom16"
        Me.ImgCom16.Size = New System.Drawing.Size(76, 93)
        Me.ImgCom16.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        '
        'LblCom17
        '
        Me.LblCom17.BackColor = System.Drawing.Color.White
        Me.LblCom17.Font = New System.Drawing.Font("Tahoma", 6.75!, System.Drawing.FontStyle.Regular)
        Me.LblCom17.Location = New System.Drawing.Point(61, 264)
        Me.LblCom17.Name = "LblCom17"
        Me.LblCom17.Size = New System.Drawing.Size(70, 38)
        Me.LblCom17.Text = "Button17"
        Me.LblCom17.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'PicCom17
        '
        Me.PicCom17.BackColor = System.Drawing.Color.White
        Me.PicCom17.Location = New System.Drawing.Point(71, 220)
        Me.PicCom17.Name = "PicCom17"
        Me.PicCom17.Size = New System.Drawing.Size(50, 40)
        Me.PicCom17.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        '
        'ClkImgCom17
        '
        Me.ClkImgCom17.BackColor = System.Drawing.Color.FromArgb(CType(CType(58, Byte), Integer), CType(CType(70, Byte), Integer), CType(CType(84, Byte), Integer))
        Me.ClkImgCom17.Image = CType(Form1Resources.GetObject("ClkImgCom5.Image"), System.Drawing.Image)
        Me.ClkImgCom17.Location = New System.Drawing.Point(58, 214)
        Me.ClkImgCom17.Name = "ClkImgCom17"
        Me.ClkImgCom17.Size = New System.Drawing.Size(76, 93)
        Me.ClkImgCom17.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.ClkImgCom17.Visible = False
        '
        'ImgCom17
        '
        Me.ImgCom17.BackColor = System.Drawing.Color.FromArgb(CType(CType(122, Byte), Integer), CType(CType(139, Byte), Integer), CType(CType(157, Byte), Integer))
        Me.ImgCom17.Image = CType(Form1Resources.GetObject("ImgCom5.Image"), System.Drawing.Image)
        Me.ImgCom17.Location = New System.Drawing.Point(58, 214)
        Me.ImgCom17.Name = "ImgCom17"
        Me.ImgCom17.Size = New System.Drawing.Size(76, 93)
        Me.ImgCom17.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        '
        'LblCom18
        '
        Me.LblCom18.BackColor = System.Drawing.Color.White
        Me.LblCom18.Font = New System.Drawing.Font("Tahoma", 6.75!, System.Drawing.FontStyle.Regular)
        Me.LblCom18.Location = New System.Drawing.Point(139, 264)
        Me.LblCom18.Name = "LblCom18"
        Me.LblCom18.Size = New System.Drawing.Size(70, 38)
        Me.LblCom18.Text = "Button18"
        Me.LblCom18.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'PicCom18
        '
        Me.PicCom18.BackColor = System.Drawing.Color.White
        Me.PicCom18.Location = New System.Drawing.Point(149, 220)
        Me.PicCom18.Name = "PicCom18"
        Me.PicCom18.Size = New System.Drawing.Size(50, 40)
        Me.PicCom18.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        '
        'ClkImgCom18
        '
        Me.ClkImgCom18.BackColor = System.Drawing.Color.FromArgb(CType(CType(58, Byte), Integer), CType(CType(70, Byte), Integer), CType(CType(84, Byte), Integer))
        Me.ClkImgCom18.Image = CType(Form1Resources.GetObject("ClkImgCom5.Image"), System.Drawing.Image)
        Me.ClkImgCom18.Location = New System.Drawing.Point(136, 214)
        Me.ClkImgCom18.Name = "ClkImgCom18"
        Me.ClkImgCom18.Size = New System.Drawing.Size(76, 93)
        Me.ClkImgCom18.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.ClkImgCom18.Visible = False
        '
        'ImgCom18
        '
        Me.ImgCom18.BackColor = System.Drawing.Color.FromArgb(CType(CType(122, Byte), Integer), CType(CType(139, Byte), Integer), CType(CType(157, Byte), Integer))
        Me.ImgCom18.Image = CType(Form1Resources.GetObject("ImgCom5.Image"), System.Drawing.Image)
        Me.ImgCom18.Location = New System.Drawing.Point(136, 214)
        Me.ImgCom18.Name = "ImgCom18"
        Me.ImgCom18.Size = New System.Drawing.Size(76, 93)
        Me.ImgCom18.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        '
        'LblCom19
        '
        Me.LblCom19.BackColor = System.Drawing.Color.White
        Me.LblCom19.Font = New System.Drawing.Font("Tahoma", 6.75!, System.Drawing.FontStyle.Regular)
        Me.LblCom19.Location = New System.Drawing.Point(217, 264)
        Me.LblCom19.Name = "LblCom19"
        Me.LblCom19.Size = New System.Drawing.Size(70, 38)
        Me.LblCom19.Text = "Button19"
        Me.LblCom19.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'PicCom19
        '
        Me.PicCom19.BackColor = System.Drawing.Color.White
        Me.PicCom19.Location = New System.Drawing.Point(227, 220)
        Me.PicCom19.Name = "PicCom19"
        Me.PicCom19.Size = New System.Drawing.Size(50, 40)
        Me.PicCom19.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        '
        'ClkImgCom19
        '
        Me.ClkImgCom19.BackColor = System.Drawing.Color.FromArgb(CType(CType(58, Byte), Integer), CType(CType(70, Byte), Integer), CType(CType(84, Byte), Integer))
        Me.ClkImgCom19.Image = CType(Form1Resources.GetObject("ClkImgCom5.Image"), System.Drawing.Image)
        Me.ClkImgCom19.Location = New System.Drawing.Point(214, 214)
        Me.ClkImgCom19.Name = "ClkImgCom19"
        Me.ClkImgCom19.Size = New System.Drawing.Size(76, 93)
        Me.ClkImgCom19.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.ClkImgCom19.Visible = False
        '
        'ImgCom19
        '
        Me.ImgCom19.BackColor = System.Drawing.Color.FromArgb(CType(CType(122, Byte), Integer), CType(CType(139, Byte), Integer), CType(CType(157, Byte), Integer))
        Me.ImgCom19.Image = CType(Form1Resources.GetObject("ImgCom5.Image"), System.Drawing.Image)
        Me.ImgCom19.Location = New System.Drawing.Point(214, 214)
        Me.ImgCom19.Name = "ImgCom19"
        Me.ImgCom19.Size = New System.Drawing.Size(76, 93)
        Me.ImgCom19.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        '
        'LblCom20
        '
        Me.LblCom20.BackColor = System.Drawing.Color.White
        Me.LblCom20.Font = New System.Drawing.Font("Tahoma", 6.75!, System.Drawing.FontStyle.Regular)
        Me.LblCom20.Location = New System.Drawing.Point(295, 264)
        Me.LblCom20.Name = "LblCom20"
        Me.LblCom20.Size = New System.Drawing.Size(70, 38)
        Me.LblCom20.Text = "Button20"
        Me.LblCom20.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'PicCom20
        '
        Me.PicCom20.BackColor = System.Drawing.Color.White
        Me.PicCom20.Location = New System.Drawing.Point(305, 220)
        Me.PicCom20.Name = "PicCom20"
        Me.PicCom20.Size = New System.Drawing.Size(50, 40)
        Me.PicCom20.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        '
        'ClkImgCom20
        '
        Me.ClkImgCom20.BackColor = System.Drawing.Color.FromArgb(CType(CType(58, Byte), Integer), CType(CType(70, Byte), Integer), CType(CType(84, Byte), Integer))
        Me.ClkImgCom20.Image = CType(Form1Resources.GetObject("ClkImgCom5.Image"), System.Drawing.Image)
        Me.ClkImgCom20.Location = New System.Drawing.Point(292, 214)
        Me.ClkImgCom20.Name = "ClkImgCom20"
        Me.ClkImgCom20.Size = New System.Drawing.Size(76, 93)
        Me.ClkImgCom20.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.ClkImgCom20.Visible = False
        '
        'ImgCom20
        '
        Me.ImgCom20.BackColor = System.Drawing.Color.FromArgb(CType(CType(122, Byte), Integer), CType(CType(139, Byte), Integer), CType(CType(157, Byte), Integer))
        Me.ImgCom20.Image = CType(Form1Resources.GetObject("ImgCom5.Image"), System.Drawing.Image)
        Me.ImgCom20.Location = New System.Drawing.Point(292, 214)
        Me.ImgCom20.Name = "ImgCom20"
        Me.ImgCom20.Size = New System.Drawing.Size(76, 93)
        Me.ImgCom20.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        '
        'LblCom21
        '
        Me.LblCom21.BackColor = System.Drawing.Color.White
        Me.LblCom21.Font = New System.Drawing.Font("Tahoma", 6.75!, System.Drawing.FontStyle.Regular)
        Me.LblCom21.Location = New System.Drawing.Point(373, 264)
        Me.LblCom21.Name = "LblCom21"
        Me.LblCom21.Size = New System.Drawing.Size(70, 38)
        Me.LblCom21.Text = "Button21"
        Me.LblCom21.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'PicCom21
        '
        Me.PicCom21.BackColor = System.Drawing.Color.White
        Me.PicCom21.Location = New System.Drawing.Point(383, 220)
        Me.PicCom21.Name = "PicCom21"
        Me.PicCom21.Size = New System.Drawing.Size(50, 40)
        Me.PicCom21.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        '
        'ClkImgCom21
        '
        Me.ClkImgCom21.BackColor = System.Drawing.Color.FromArgb(CType(CType(58, Byte), Integer), CType(CType(70, Byte), Integer), CType(CType(84, Byte), Integer))
        Me.ClkImgCom21.Image = CType(Form1Resources.GetObject("ClkImgCom5.Image"), System.Drawing.Image)
        Me.ClkImgCom21.Location = New System.Drawing.Point(370, 214)
        Me.ClkImgCom21.Name = "ClkImgCom21"
        Me.ClkImgCom21.Size = New System.Drawing.Size(76, 93)
        Me.ClkImgCom21.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.ClkImgCom21.Visible = False
        '
        'ImgCom21
        '
        Me.ImgCom21.BackColor = System.Drawing.Color.FromArgb(CType(CType(122, Byte), Integer), CType(CType(139, Byte), Integer), CType(CType(157, Byte), Integer))
        Me.ImgCom21.Image = CType(Form1Resources.GetObject("ImgCom5.Image"), System.Drawing.Image)
        Me.ImgCom21.Location = New System.Drawing.Point(370, 214)
        Me.ImgCom21.Name = "ImgCom21"
        Me.ImgCom21.Size = New System.Drawing.Size(76, 93)
        Me.ImgCom21.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        '
        'LblCom22
        '
        Me.LblCom22.BackColor = System.Drawing.Color.White
        Me.LblCom22.Font = New System.Drawing.Font("Tahoma", 6.75!, System.Drawing.FontStyle.Regular)
        Me.LblCom22.Location = New System.Drawing.Point(451, 264)
        Me.LblCom22.Name = "LblCom22"
        Me.LblCom22.Size = New System.Drawing.Size(70, 38)
        Me.LblCom22.Text = "Button22"
        Me.LblCom22.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'PicCom22
        '
        Me.PicCom22.BackColor = System.Drawing.Color.White
        Me.PicCom22.Location = New System.Drawing.Point(461, 220)
        Me.PicCom22.Name = "PicCom22"
        Me.PicCom22.Size = New System.Drawing.Size(50, 40)
        Me.PicCom22.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        '
        'ClkImgCom22
        '
        Me.ClkImgCom22.BackColor = System.Drawing.Color.FromArgb(CType(CType(58, Byte), Integer), CType(CType(70, Byte), Integer), CType(CType(84, Byte), Integer))
        Me.ClkImgCom22.Image = CType(Form1Resources.GetObject("ClkImgCom5.Image"), System.Drawing.Image)
        Me.ClkImgCom22.Location = New System.Drawing.Point(448, 214)
        Me.ClkImgCom22.Name = "ClkImgCom22"
        Me.ClkImgCom22.Size = New System.Drawing.Size(76, 93)
        Me.ClkImgCom22.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.ClkImgCom22.Visible = False
        '
        'ImgCom22
        '
        Me.ImgCom22.BackColor = System.Drawing.Color.FromArgb(CType(CType(122, Byte), Integer), CType(CType(139, Byte), Integer), CType(CType(157, Byte), Integer))
        Me.ImgCom22.Image = CType(Form1Resources.GetObject("ImgCom5.Image"), System.Drawing.Image)
        Me.ImgCom22.Location = New System.Drawing.Point(448, 214)
        Me.ImgCom22.Name = "ImgCom22"
        Me.ImgCom22.Size = New System.Drawing.Size(76, 93)
        Me.ImgCom22.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        '
        'LblCom23
        '
        Me.LblCom23.BackColor = System.Drawing.Color.White
        Me.LblCom23.Font = New System.Drawing.Font("Tahoma", 6.75!, System.Drawing.FontStyle.Regular)
        Me.LblCom23.Location = New System.Drawing.Point(529, 264)
        Me.LblCom23.Name = "LblCom23"
        Me.LblCom23.Size = New System.Drawing.Size(70, 38)
        Me.LblCom23.Text = "Button23"
        Me.LblCom23.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'PicCom23
        '
        Me.PicCom23.BackColor = System.Drawing.Color.White
        Me.PicCom23.Location = New System.Drawing.Point(539, 220)
        Me.PicCom23.Name = "PicCom23"
        Me.PicCom23.Size = New System.Drawing.Size(50, 40)
        Me.PicCom23.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        '
        'ClkImgCom23
        '
        Me.ClkImgCom23.BackColor = System.Drawing.Color.FromArgb(CType(CType(58, Byte), Integer), CType(CType(70, Byte), Integer), CType(CType(84, Byte), Integer))
        Me.ClkImgCom23.Image = CType(Form1Resources.GetObject("ClkImgCom5.Image"), System.Drawing.Image)
        Me.ClkImgCom23.Location = New System.Drawing.Point(526, 214)
        Me.ClkImgCom23.Name = "ClkImgCom23"
        Me.ClkImgCom23.Size = New System.Drawing.Size(76, 93)
        Me.ClkImgCom23.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.ClkImgCom23.Visible = False
        '
        'ImgCom23
        '
        Me.ImgCom23.BackColor = System.Drawing.Color.FromArgb(CType(CType(122, Byte), Integer), CType(CType(139, Byte), Integer), CType(CType(157, Byte), Integer))
        Me.ImgCom23.Image = CType(Form1Resources.GetObject("ImgCom5.Image"), System.Drawing.Image)
        Me.ImgCom23.Location = New System.Drawing.Point(526, 214)
        Me.ImgCom23.Name = "ImgCom23"
        Me.ImgCom23.Size = New System.Drawing.Size(76, 93)
        Me.ImgCom23.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        '
        'LblCom24
        '
        Me.LblCom24.BackColor = System.Drawing.Color.White
        Me.LblCom24.Font = New System.Drawing.Font("Tahoma", 6.75!, System.Drawing.FontStyle.Regular)
        Me.LblCom24.Location = New System.Drawing.Point(607, 264)
        Me.LblCom24.Name = "LblCom24"
        Me.LblCom24.Size = New System.Drawing.Size(70, 38)
        Me.LblCom24.Text = "Button24"
        Me.LblCom24.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'PicCom24
        '
        Me.PicCom24.BackColor = System.Drawing.Color.White
        Me.PicCom24.Location = New System.Drawing.Point(617, 220)
        Me.PicCom24.Name = "PicCom24"
        Me.PicCom24.Size = New System.Drawing.Size(50, 40)
        Me.PicCom24.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        '
        'ClkImgCom24
        '
        Me.ClkImgCom24.BackColor = System.Drawing.Color.FromArgb(CType(CType(58, Byte), Integer), CType(CType(70, Byte), Integer), CType(CType(84, Byte), Integer))
        Me.ClkImgCom24.Image = CType(Form1Resources.GetObject("ClkImgCom5.Image"), System.Drawing.Image)
        Me.ClkImgCom24.Location = New System.Drawing.Point(604, 214)
        Me.ClkImgCom24.Name = "ClkImgCom24"
        Me.ClkImgCom24.Size = New System.Drawing.Size(76, 93)
        Me.ClkImgCom24.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.ClkImgCom24.Visible = False
        '
        'ImgCom24
        '
        Me.ImgCom24.BackColor = System.Drawing.Color.FromArgb(CType(CType(122, Byte), Integer), CType(CType(139, Byte), Integer), CType(CType(157, Byte), Integer))
        Me.ImgCom24.Image = CType(Form1Resources.GetObject("ImgCom5.Image"), System.Drawing.Image)
        Me.ImgCom24.Location = New System.Drawing.Point(604, 214)
        Me.ImgCom24.Name = "ImgCom24"
        Me.ImgCom24.Size = New System.Drawing.Size(76, 93)
        Me.ImgCom24.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        '
        'Button30
        '
        Me.Button30.BackColor = System.Drawing.Color.FromArgb(CType(CType(58, Byte), Integer), CType(CType(70, Byte), Integer), CType(CType(84, Byte), Integer))
        Me.Button30.FlatAppearance.BorderSize = 0
        Me.Button30.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Button30.Font = New System.Drawing.Font("Tahoma", 12!, System.Drawing.FontStyle.Bold)
        Me.Button30.ForeColor = System.Drawing.Color.White
        Me.Button30.Location = New System.Drawing.Point(684, 140)
        Me.Button30.Name = "Button30"
        Me.Button30.Size = New System.Drawing.Size(46, 39)
        Me.Button30.TabIndex = 37
        Me.Button30.Text = ">"
        '
        'Frame3
        '
        Me.Frame3.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Me.Frame3.Location = New System.Drawing.Point(4, 412)
        Me.Frame3.Name = "Frame3"
        Me.Frame3.Size = New System.Drawing.Size(742, 66)
        Me.Frame3.TabIndex = 38
        Me.Frame3.Text = "Modifiers"
        Me.Frame3.Controls.Add(Me.Button32)
        Me.Frame3.Controls.Add(Me.Button6)
        Me.Frame3.Controls.Add(Me.Button7)
        Me.Frame3.Controls.Add(Me.Button8)
        Me.Frame3.Controls.Add(Me.Button27)
        Me.Frame3.Controls.Add(Me.Button26)
        Me.Frame3.Controls.Add(Me.Button14)
        Me.Frame3.Controls.Add(Me.Button25)
        Me.Frame3.Controls.Add(Me.Button13)
        Me.Frame3.Controls.Add(Me.Button33)
        '
        'Button32
        '
        Me.Button32.BackColor = System.Drawing.Color.FromArgb(CType(CType(58, Byte), Integer), CType(CType(70, Byte), Integer), CType(CType(84, Byte), Integer))
        Me.Button32.FlatAppearance.BorderSize = 0
        Me.Button32.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Button32.Font = New System.Drawing.Font("Tahoma", 12!, System.Drawing.FontStyle.Bold)
        Me.Button32.ForeColor = System.Drawing.Color.White
        Me.Button32.Location = New System.Drawing.Point(6, 18)
        Me.Button32.Name = "Button32"
        Me.Button32.Size = New System.Drawing.Size(46, 39)
        Me.Button32.TabIndex = 39
        Me.Button32.Text = "<"
        '
        'Button6
        '
        Me.Button6.BackColor = System.Drawing.Color.FromArgb(CType(CType(58, Byte), Integer), CType(CType(70, Byte), Integer), CType(CType(84, Byte), Integer))
        Me.Button6.FlatAppearance.BorderSize = 0
        Me.Button6.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Button6.Font = New System.Drawing.Font("Tahoma", 7!, System.Drawing.FontStyle.Bold)
        Me.Button6.ForeColor = System.Drawing.Color.White
        Me.Button6.Location = New System.Drawing.Point(58, 16)
        Me.Button6.Name = "Button6"
        Me.Button6.Size = New System.Drawing.Size(74, 44)
        Me.Button6.TabIndex = 40
        '
        'Button7
        '
        Me.Button7.BackColor = System.Drawing.Color.FromArgb(CType(CType(58, Byte), Integer), CType(CType(70, Byte), Integer), CType(CType(84, Byte), Integer))
        Me.Button7.FlatAppearance.BorderSize = 0
        Me.Button7.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Button7.Font = New System.Drawing.Font("Tahoma", 7!, System.Drawing.FontStyle.Bold)
        Me.Button7.ForeColor = System.Drawing.Color.White
        Me.Button7.Location = New System.Drawing.Point(136, 16)
        Me.Button7.Name = "Button7"
        Me.Button7.Size = New System.Drawing.Size(74, 44)
        Me.Button7.TabIndex = 41
        '
        'Button8
        '
        Me.Button8.BackColor = System.Drawing.Color.FromArgb(CType(CType(58, Byte), Integer), CType(CType(70, Byte), Integer), CType(CType(84, Byte), Integer))
        Me.Button8.FlatAppearance.BorderSize = 0
        Me.Button8.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Button8.Font = New System.Drawing.Font("Tahoma", 7!, System.Drawing.FontStyle.Bold)
        Me.Button8.ForeColor = System.Drawing.Color.White
        Me.Button8.Location = New System.Drawing.Point(214, 16)
        Me.Button8.Name = "Button8"
        Me.Button8.Size = New System.Drawing.Size(74, 44)
        Me.Button8.TabIndex = 42
        '
        'Button27
        '
        Me.Button27.BackColor = System.Drawing.Color.FromArgb(CType(CType(58, Byte), Integer), CType(CType(70, Byte), Integer), CType(CType(84, Byte), Integer))
        Me.Button27.FlatAppearance.BorderSize = 0
        Me.Button27.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Button27.Font = New System.Drawing.Font("Tahoma", 7!, System.Drawing.FontStyle.Bold)
        Me.Button27.ForeColor = System.Drawing.Color.White
        Me.Button27.Location = New System.Drawing.Point(292, 16)
        Me.Button27.Name = "Button27"
        Me.Button27.Size = New System.Drawing.Size(74, 44)
        Me.Button27.TabIndex = 43
        '
        'Button26
        '
        Me.Button26.BackColor = System.Drawing.Color.FromArgb(CType(CType(58, Byte), Integer), CType(CType(70, Byte), Integer), CType(CType(84, Byte), Integer))
        Me.Button26.FlatAppearance.BorderSize = 0
        Me.Button26.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Button26.Font = New System.Drawing.Font("Tahoma", 7!, System.Drawing.FontStyle.Bold)
        Me.Button26.ForeColor = System.Drawing.Color.White
        Me.Button26.Location = New System.Drawing.Point(370, 16)
        Me.Button26.Name = "Button26"
        Me.Button26.Size = New System.Drawing.Size(74, 44)
        Me.Button26.TabIndex = 44
        '
        'Button14
        '
        Me.Button14.BackColor = System.Drawing.Color.FromArgb(CType(CType(58, Byte), Integer), CType(CType(70, Byte), Integer), CType(CType(84, Byte), Integer))
        Me.Button14.FlatAppearance.BorderSize = 0
        Me.Button14.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Button14.Font = New System.Drawing.Font("Tahoma", 7!, System.Drawing.FontStyle.Bold)
        Me.Button14.ForeColor = System.Drawing.Color.White
        Me.Button14.Location = New System.Drawing.Point(448, 16)
        Me.Button14.Name = "Button14"
        Me.Button14.Size = New System.Drawing.Size(74, 44)
        Me.Button14.TabIndex = 45
        '
        'Button25
        '
        Me.Button25.BackColor = System.Drawing.Color.FromArgb(CType(CType(58, Byte), Integer), CType(CType(70, Byte), Integer), CType(CType(84, Byte), Integer))
        Me.Button25.FlatAppearance.BorderSize = 0
        Me.Button25.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Button25.Font = New System.Drawing.Font("Tahoma", 7!, System.Drawing.FontStyle.Bold)
        Me.Button25.ForeColor = System.Drawing.Color.White
        Me.Button25.Location = New System.Drawing.Point(526, 16)
        Me.Button25.Name = "Button25"
        Me.Button25.Size = New System.Drawing.Size(74, 44)
        Me.Button25.TabIndex = 46
        '
        'Button13
        '
        Me.Button13.BackColor = System.Drawing.Color.FromArgb(CType(CType(58, Byte), Integer), CType(CType(70, Byte), Integer), CType(CType(84, Byte), Integer))
        Me.Button13.FlatAppearance.BorderSize = 0
        Me.Button13.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Button13.Font = New System.Drawing.Font("Tahoma", 7!, System.Drawing.FontStyle.Bold)
        Me.Button13.ForeColor = System.Drawing.Color.White
        Me.Button13.Location = New System.Drawing.Point(604, 16)
        Me.Button13.Name = "Button13"
        Me.Button13.Size = New System.Drawing.Size(74, 44)
        Me.Button13.TabIndex = 47
        '
        'Button33
        '
        Me.Button33.BackColor = System.Drawing.Color.FromArgb(CType(CType(58, Byte), Integer), CType(CType(70, Byte), Integer), CType(CType(84, Byte), Integer))
        Me.Button33.FlatAppearance.BorderSize = 0
        Me.Button33.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Button33.Font = New System.Drawing.Font("Tahoma", 12!, System.Drawing.FontStyle.Bold)
        Me.Button33.ForeColor = System.Drawing.Color.White
        Me.Button33.Location = New System.Drawing.Point(684, 18)
        Me.Button33.Name = "Button33"
        Me.Button33.Size = New System.Drawing.Size(46, 39)
        Me.Button33.TabIndex = 48
        Me.Button33.Text = ">"
        '
        'PictureBox1
        '
        Me.PictureBox1.Image = CType(Form1Resources.GetObject("PictureBox1.Image"), System.Drawing.Image)
        Me.PictureBox1.Location = New System.Drawing.Point(752, 480)
        Me.PictureBox1.Name = "PictureBox1"
        Me.PictureBox1.Size = New System.Drawing.Size(73, 60)
        Me.PictureBox1.Visible = False
        '
        'PictureBox2
        '
        Me.PictureBox2.Image = CType(Form1Resources.GetObject("PictureBox2.Image"), System.Drawing.Image)
        Me.PictureBox2.Location = New System.Drawing.Point(830, 480)
        Me.PictureBox2.Name = "PictureBox2"
        Me.PictureBox2.Size = New System.Drawing.Size(73, 60)
        Me.PictureBox2.Visible = False
        '
        'PictureBox5
        '
        Me.PictureBox5.Location = New System.Drawing.Point(910, 480)
        Me.PictureBox5.Name = "PictureBox5"
        Me.PictureBox5.Size = New System.Drawing.Size(58, 56)
        Me.PictureBox5.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PictureBox5.Visible = False
        '
        'Form53
        '
        Me.BackColor = System.Drawing.Color.FromArgb(CType(CType(229, Byte), Integer), CType(CType(236, Byte), Integer), CType(CType(244, Byte), Integer))
        'The caption and border are set before ClientSize: Mono sizes the window for the caption it has then
        Me.ControlBox = False
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Text = "Table Order"
        Me.ClientSize = New System.Drawing.Size(1016, 620)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.Text1)
        Me.Controls.Add(Me.Label9)
        Me.Controls.Add(Me.Text7)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.Text3)
        Me.Controls.Add(Me.Label6)
        Me.Controls.Add(Me.Text4)
        Me.Controls.Add(Me.Label10)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.Label5)
        Me.Controls.Add(Me.List1)
        Me.Controls.Add(Me.List2)
        Me.Controls.Add(Me.List3)
        Me.Controls.Add(Me.List4)
        Me.Controls.Add(Me.List5)
        Me.Controls.Add(Me.Label8)
        Me.Controls.Add(Me.Text2)
        Me.Controls.Add(Me.Button28)
        Me.Controls.Add(Me.ImgChk3)
        Me.Controls.Add(Me.ImgUnChk3)
        Me.Controls.Add(Me.Label23)
        Me.Controls.Add(Me.Button2)
        Me.Controls.Add(Me.Button4)
        Me.Controls.Add(Me.Button9)
        Me.Controls.Add(Me.Button29)
        Me.Controls.Add(Me.Button35)
        Me.Controls.Add(Me.Button34)
        Me.Controls.Add(Me.Button37)
        Me.Controls.Add(Me.Button12)
        Me.Controls.Add(Me.Button3)
        Me.Controls.Add(Me.Button1)
        Me.Controls.Add(Me.Button11)
        Me.Controls.Add(Me.Button10)
        Me.Controls.Add(Me.Button5)
        Me.Controls.Add(Me.Frame4)
        Me.Controls.Add(Me.Frame5)
        Me.Controls.Add(Me.Frame3)
        Me.Controls.Add(Me.PictureBox1)
        Me.Controls.Add(Me.PictureBox2)
        Me.Controls.Add(Me.PictureBox5)
        Me.Name = "Form53"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Frame4.ResumeLayout(False)
        Me.Frame5.ResumeLayout(False)
        Me.Frame3.ResumeLayout(False)
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
End Class
