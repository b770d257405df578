Partial Class Form37
    Inherits System.Windows.Forms.Form

    Friend WithEvents PictureBox29 As System.Windows.Forms.PictureBox
    Friend WithEvents PictureBox30 As System.Windows.Forms.PictureBox
    Friend WithEvents PictureBox23 As System.Windows.Forms.PictureBox
    Friend WithEvents PictureBox24 As System.Windows.Forms.PictureBox
    Friend WithEvents PictureBox25 As System.Windows.Forms.PictureBox
    Friend WithEvents PictureBox26 As System.Windows.Forms.PictureBox
    Friend WithEvents PictureBox19 As System.Windows.Forms.PictureBox
    Friend WithEvents PictureBox20 As System.Windows.Forms.PictureBox
    Friend WithEvents PictureBox21 As System.Windows.Forms.PictureBox
    Friend WithEvents PictureBox22 As System.Windows.Forms.PictureBox
    Friend WithEvents PictureBox15 As System.Windows.Forms.PictureBox
    Friend WithEvents PictureBox16 As System.Windows.Forms.PictureBox
    Public WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents PictureBox17 As System.Windows.Forms.PictureBox
    Friend WithEvents PictureBox18 As System.Windows.Forms.PictureBox
    Friend WithEvents PictureBox11 As System.Windows.Forms.PictureBox
    Friend WithEvents PictureBox12 As System.Windows.Forms.PictureBox
    Friend WithEvents PictureBox13 As System.Windows.Forms.PictureBox
    Friend WithEvents PictureBox14 As System.Windows.Forms.PictureBox
    Friend WithEvents PictureBox7 As System.Windows.Forms.PictureBox
    Friend WithEvents PictureBox8 As System.Windows.Forms.PictureBox
    Friend WithEvents PictureBox9 As System.Windows.Forms.PictureBox
    Friend WithEvents PictureBox10 As System.Windows.Forms.PictureBox
    Friend WithEvents PictureBox6 As System.Windows.Forms.PictureBox
    Friend WithEvents PictureBox5 As System.Windows.Forms.PictureBox
    Friend WithEvents PictureBox4 As System.Windows.Forms.PictureBox
    Friend WithEvents PictureBox3 As System.Windows.Forms.PictureBox
    Friend WithEvents Button5 As System.Windows.Forms.Button
    Public WithEvents Label4 As System.Windows.Forms.Label
    Public WithEvents Label3 As System.Windows.Forms.Label
    Public WithEvents Text18 As System.Windows.Forms.TextBox
    Public WithEvents Text1 As System.Windows.Forms.TextBox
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
    Public WithEvents ImgCom7 As System.Windows.Forms.PictureBox
    Public WithEvents ImgCom6 As System.Windows.Forms.PictureBox
    Public WithEvents ImgCom5 As System.Windows.Forms.PictureBox
    Public WithEvents ImgCom4 As System.Windows.Forms.PictureBox
    Public WithEvents ImgCom3 As System.Windows.Forms.PictureBox
    Public WithEvents ImgCom2 As System.Windows.Forms.PictureBox
    Public WithEvents ImgCom1 As System.Windows.Forms.PictureBox
    Public WithEvents ClkImgCom1 As System.Windows.Forms.PictureBox
    Public WithEvents ClkImgCom2 As System.Windows.Forms.PictureBox
    Public WithEvents ClkImgCom3 As System.Windows.Forms.PictureBox
    Public WithEvents ClkImgCom4 As System.Windows.Forms.PictureBox
    Public WithEvents ClkImgCom5 As System.Windows.Forms.PictureBox
    Public WithEvents ClkImgCom6 As System.Windows.Forms.PictureBox
    Public WithEvents ClkImgCom7 As System.Windows.Forms.PictureBox
    Public WithEvents ImgCom73 As System.Windows.Forms.PictureBox
    Public WithEvents ClkImgCom73 As System.Windows.Forms.PictureBox
    Public WithEvents ImgCom72 As System.Windows.Forms.PictureBox
    Public WithEvents ClkImgCom72 As System.Windows.Forms.PictureBox
    Friend WithEvents Button3 As System.Windows.Forms.Button
    Friend WithEvents PictureBox67 As System.Windows.Forms.PictureBox
    Friend WithEvents PictureBox68 As System.Windows.Forms.PictureBox
    Friend WithEvents Button1 As System.Windows.Forms.Button
    Friend WithEvents Button15 As System.Windows.Forms.Button
    Friend WithEvents Button16 As System.Windows.Forms.Button
    Friend WithEvents PictureBox1 As System.Windows.Forms.PictureBox
    Friend WithEvents PictureBox2 As System.Windows.Forms.PictureBox
    Public WithEvents PicCom8 As System.Windows.Forms.PictureBox
    Public WithEvents ImgCom8 As System.Windows.Forms.PictureBox
    Public WithEvents ClkImgCom8 As System.Windows.Forms.PictureBox
    Public WithEvents PicCom9 As System.Windows.Forms.PictureBox
    Public WithEvents ImgCom9 As System.Windows.Forms.PictureBox
    Public WithEvents ClkImgCom9 As System.Windows.Forms.PictureBox
    Public WithEvents PicCom10 As System.Windows.Forms.PictureBox
    Public WithEvents ImgCom10 As System.Windows.Forms.PictureBox
    Public WithEvents ClkImgCom10 As System.Windows.Forms.PictureBox
    Public WithEvents PicCom11 As System.Windows.Forms.PictureBox
    Public WithEvents ImgCom11 As System.Windows.Forms.PictureBox
    Public WithEvents ClkImgCom11 As System.Windows.Forms.PictureBox
    Public WithEvents PicCom12 As System.Windows.Forms.PictureBox
    Public WithEvents ImgCom12 As System.Windows.Forms.PictureBox
    Public WithEvents ClkImgCom12 As System.Windows.Forms.PictureBox
    Public WithEvents PicCom13 As System.Windows.Forms.PictureBox
    Public WithEvents ImgCom13 As System.Windows.Forms.PictureBox
    Public WithEvents ClkImgCom13 As System.Windows.Forms.PictureBox
    Public WithEvents PicCom14 As System.Windows.Forms.PictureBox
    Public WithEvents ImgCom14 As System.Windows.Forms.PictureBox
    Public WithEvents ClkImgCom14 As System.Windows.Forms.PictureBox
    Public WithEvents PicCom15 As System.Windows.Forms.PictureBox
    Public WithEvents ImgCom15 As System.Windows.Forms.PictureBox
    Public WithEvents ClkImgCom15 As System.Windows.Forms.PictureBox
    Public WithEvents PicCom16 As System.Windows.Forms.PictureBox
    Public WithEvents ImgCom16 As System.Windows.Forms.PictureBox
    Public WithEvents ClkImgCom16 As System.Windows.Forms.PictureBox
    Public WithEvents PicCom17 As System.Windows.Forms.PictureBox
    Public WithEvents ImgCom17 As System.Windows.Forms.PictureBox
    Public WithEvents ClkImgCom17 As System.Windows.Forms.PictureBox
    Friend ToolTip1 As System.Windows.Forms.ToolTip

    'The form's own sub-menu number, as Form1 keeps its own (the sub-menu click handlers set it)
    Dim mainMenuNum As Short

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    <System.Diagnostics.DebuggerNonUserCode()> _
    Public Sub New()
        MyBase.New()
        InitializeComponent()
    End Sub

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal Disposing As Boolean)
        If Disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(Disposing)
    End Sub

    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim Form1Resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Form1))
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.BindingSource1 = New System.Windows.Forms.BindingSource(Me.components)
        Me.OpenFileDialog1 = New System.Windows.Forms.OpenFileDialog()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Text1 = New System.Windows.Forms.TextBox()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.Text18 = New System.Windows.Forms.TextBox()
        Me.Button1 = New System.Windows.Forms.Button()
        Me.Button5 = New System.Windows.Forms.Button()
        Me.Button6 = New System.Windows.Forms.Button()
        Me.Button3 = New System.Windows.Forms.Button()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Button15 = New System.Windows.Forms.Button()
        Me.Button17 = New System.Windows.Forms.Button()
        Me.PictureBox33 = New System.Windows.Forms.PictureBox()
        Me.PictureBox32 = New System.Windows.Forms.PictureBox()
        Me.PictureBox31 = New System.Windows.Forms.PictureBox()
        Me.PictureBox34 = New System.Windows.Forms.PictureBox()
        Me.Button18 = New System.Windows.Forms.Button()
        Me.PictureBox37 = New System.Windows.Forms.PictureBox()
        Me.PictureBox36 = New System.Windows.Forms.PictureBox()
        Me.PictureBox35 = New System.Windows.Forms.PictureBox()
        Me.PictureBox38 = New System.Windows.Forms.PictureBox()
        Me.Button19 = New System.Windows.Forms.Button()
        Me.PictureBox41 = New System.Windows.Forms.PictureBox()
        Me.PictureBox40 = New System.Windows.Forms.PictureBox()
        Me.PictureBox39 = New System.Windows.Forms.PictureBox()
        Me.PictureBox42 = New System.Windows.Forms.PictureBox()
        Me.Button20 = New System.Windows.Forms.Button()
        Me.PictureBox45 = New System.Windows.Forms.PictureBox()
        Me.PictureBox44 = New System.Windows.Forms.PictureBox()
        Me.PictureBox43 = New System.Windows.Forms.PictureBox()
        Me.PictureBox46 = New System.Windows.Forms.PictureBox()
        Me.Button21 = New System.Windows.Forms.Button()
        Me.PictureBox49 = New System.Windows.Forms.PictureBox()
        Me.PictureBox48 = New System.Windows.Forms.PictureBox()
        Me.PictureBox47 = New System.Windows.Forms.PictureBox()
        Me.PictureBox50 = New System.Windows.Forms.PictureBox()
        Me.Button22 = New System.Windows.Forms.Button()
        Me.PictureBox53 = New System.Windows.Forms.PictureBox()
        Me.PictureBox52 = New System.Windows.Forms.PictureBox()
        Me.PictureBox51 = New System.Windows.Forms.PictureBox()
        Me.PictureBox54 = New System.Windows.Forms.PictureBox()
        Me.Button23 = New System.Windows.Forms.Button()
        Me.PictureBox57 = New System.Windows.Forms.PictureBox()
        Me.PictureBox56 = New System.Windows.Forms.PictureBox()
        Me.PictureBox55 = New System.Windows.Forms.PictureBox()
        Me.PictureBox58 = New System.Windows.Forms.PictureBox()
        Me.Button24 = New System.Windows.Forms.Button()
        Me.PictureBox61 = New System.Windows.Forms.PictureBox()
        Me.PictureBox60 = New System.Windows.Forms.PictureBox()
        Me.PictureBox59 = New System.Windows.Forms.PictureBox()
        Me.PictureBox62 = New System.Windows.Forms.PictureBox()
        Me.Button16 = New System.Windows.Forms.Button()
        Me.LblCom1 = New System.Windows.Forms.Label()
        Me.PicCom1 = New System.Windows.Forms.PictureBox()
        Me.ClkImgCom1 = New System.Windows.Forms.PictureBox()
        Me.ImgCom1 = New System.Windows.Forms.PictureBox()
        Me.PictureBox4 = New System.Windows.Forms.PictureBox()
        Me.PictureBox5 = New System.Windows.Forms.PictureBox()
        Me.PictureBox6 = New System.Windows.Forms.PictureBox()
        Me.PictureBox3 = New System.Windows.Forms.PictureBox()
        Me.LblCom2 = New System.Windows.Forms.Label()
        Me.PicCom2 = New System.Windows.Forms.PictureBox()
        Me.ClkImgCom2 = New System.Windows.Forms.PictureBox()
        Me.ImgCom2 = New System.Windows.Forms.PictureBox()
        Me.PictureBox9 = New System.Windows.Forms.PictureBox()
        Me.PictureBox8 = New System.Windows.Forms.PictureBox()
        Me.PictureBox7 = New System.Windows.Forms.PictureBox()
        Me.PictureBox10 = New System.Windows.Forms.PictureBox()
        Me.LblCom3 = New System.Windows.Forms.Label()
        Me.PicCom3 = New System.Windows.Forms.PictureBox()
        Me.ClkImgCom3 = New System.Windows.Forms.PictureBox()
        Me.ImgCom3 = New System.Windows.Forms.PictureBox()
        Me.PictureBox13 = New System.Windows.Forms.PictureBox()
        Me.PictureBox12 = New System.Windows.Forms.PictureBox()
        Me.PictureBox11 = New System.Windows.Forms.PictureBox()
        Me.PictureBox14 = New System.Windows.Forms.PictureBox()
        Me.LblCom4 = New System.Windows.Forms.Label()
        Me.PicCom4 = New System.Windows.Forms.PictureBox()
        Me.ClkImgCom4 = New System.Windows.Forms.PictureBox()
        Me.ImgCom4 = New System.Windows.Forms.PictureBox()
        Me.PictureBox17 = New System.Windows.Forms.PictureBox()
        Me.PictureBox16 = New System.Windows.Forms.PictureBox()
        Me.PictureBox15 = New System.Windows.Forms.PictureBox()
        Me.PictureBox18 = New System.Windows.Forms.PictureBox()
        Me.LblCom5 = New System.Windows.Forms.Label()
        Me.PicCom5 = New System.Windows.Forms.PictureBox()
        Me.ClkImgCom5 = New System.Windows.Forms.PictureBox()
        Me.ImgCom5 = New System.Windows.Forms.PictureBox()
        Me.PictureBox21 = New System.Windows.Forms.PictureBox()
        Me.PictureBox20 = New System.Windows.Forms.PictureBox()
        Me.PictureBox19 = New System.Windows.Forms.PictureBox()
        Me.PictureBox22 = New System.Windows.Forms.PictureBox()
        Me.LblCom6 = New System.Windows.Forms.Label()
        Me.PicCom6 = New System.Windows.Forms.PictureBox()
        Me.ClkImgCom6 = New System.Windows.Forms.PictureBox()
        Me.ImgCom6 = New System.Windows.Forms.PictureBox()
        Me.PictureBox25 = New System.Windows.Forms.PictureBox()
        Me.PictureBox24 = New System.Windows.Forms.PictureBox()
        Me.PictureBox23 = New System.Windows.Forms.PictureBox()
        Me.PictureBox26 = New System.Windows.Forms.PictureBox()
        Me.LblCom7 = New System.Windows.Forms.Label()
        Me.PicCom7 = New System.Windows.Forms.PictureBox()
        Me.ClkImgCom7 = New System.Windows.Forms.PictureBox()
        Me.ImgCom7 = New System.Windows.Forms.PictureBox()
        Me.PictureBox29 = New System.Windows.Forms.PictureBox()
        Me.PictureBox28 = New System.Windows.Forms.PictureBox()
        Me.PictureBox27 = New System.Windows.Forms.PictureBox()
        Me.PictureBox30 = New System.Windows.Forms.PictureBox()
        Me.LblCom8 = New System.Windows.Forms.Label()
        Me.PicCom8 = New System.Windows.Forms.PictureBox()
        Me.ClkImgCom8 = New System.Windows.Forms.PictureBox()
        Me.ImgCom8 = New System.Windows.Forms.PictureBox()
        Me.PictureBox93 = New System.Windows.Forms.PictureBox()
        Me.PictureBox92 = New System.Windows.Forms.PictureBox()
        Me.PictureBox91 = New System.Windows.Forms.PictureBox()
        Me.PictureBox94 = New System.Windows.Forms.PictureBox()
        Me.LblCom9 = New System.Windows.Forms.Label()
        Me.PicCom9 = New System.Windows.Forms.PictureBox()
        Me.ClkImgCom9 = New System.Windows.Forms.PictureBox()
        Me.ImgCom9 = New System.Windows.Forms.PictureBox()
        Me.PictureBox89 = New System.Windows.Forms.PictureBox()
        Me.PictureBox88 = New System.Windows.Forms.PictureBox()
        Me.PictureBox87 = New System.Windows.Forms.PictureBox()
        Me.PictureBox90 = New System.Windows.Forms.PictureBox()
        Me.LblCom10 = New System.Windows.Forms.Label()
        Me.PicCom10 = New System.Windows.Forms.PictureBox()
        Me.ClkImgCom10 = New System.Windows.Forms.PictureBox()
        Me.ImgCom10 = New System.Windows.Forms.PictureBox()
        Me.PictureBox85 = New System.Windows.Forms.PictureBox()
        Me.PictureBox84 = New System.Windows.Forms.PictureBox()
        Me.PictureBox83 = New System.Windows.Forms.PictureBox()
        Me.PictureBox86 = New System.Windows.Forms.PictureBox()
        Me.LblCom11 = New System.Windows.Forms.Label()
        Me.PicCom11 = New System.Windows.Forms.PictureBox()
        Me.ClkImgCom11 = New System.Windows.Forms.PictureBox()
        Me.ImgCom11 = New System.Windows.Forms.PictureBox()
        Me.PictureBox81 = New System.Windows.Forms.PictureBox()
        Me.PictureBox80 = New System.Windows.Forms.PictureBox()
        Me.PictureBox79 = New System.Windows.Forms.PictureBox()
        Me.PictureBox82 = New System.Windows.Forms.PictureBox()
        Me.LblCom12 = New System.Windows.Forms.Label()
        Me.PicCom12 = New System.Windows.Forms.PictureBox()
        Me.ClkImgCom12 = New System.Windows.Forms.PictureBox()
        Me.ImgCom12 = New System.Windows.Forms.PictureBox()
        Me.PictureBox77 = New System.Windows.Forms.PictureBox()
        Me.PictureBox76 = New System.Windows.Forms.PictureBox()
        Me.PictureBox75 = New System.Windows.Forms.PictureBox()
        Me.PictureBox78 = New System.Windows.Forms.PictureBox()
        Me.LblCom13 = New System.Windows.Forms.Label()
        Me.PicCom13 = New System.Windows.Forms.PictureBox()
        Me.ClkImgCom13 = New System.Windows.Forms.PictureBox()
        Me.ImgCom13 = New System.Windows.Forms.PictureBox()
        Me.PictureBox73 = New System.Windows.Forms.PictureBox()
        Me.PictureBox72 = New System.Windows.Forms.PictureBox()
        Me.PictureBox71 = New System.Windows.Forms.PictureBox()
        Me.PictureBox74 = New System.Windows.Forms.PictureBox()
        Me.LblCom14 = New System.Windows.Forms.Label()
        Me.PicCom14 = New System.Windows.Forms.PictureBox()
        Me.ClkImgCom14 = New System.Windows.Forms.PictureBox()
        Me.ImgCom14 = New System.Windows.Forms.PictureBox()
        Me.PictureBox69 = New System.Windows.Forms.PictureBox()
        Me.PictureBox68 = New System.Windows.Forms.PictureBox()
        Me.PictureBox67 = New System.Windows.Forms.PictureBox()
        Me.PictureBox70 = New System.Windows.Forms.PictureBox()
        Me.LblCom15 = New System.Windows.Forms.Label()
        Me.PicCom15 = New System.Windows.Forms.PictureBox()
        Me.ClkImgCom15 = New System.Windows.Forms.PictureBox()
        Me.ImgCom15 = New System.Windows.Forms.PictureBox()
        Me.PictureBox130 = New System.Windows.Forms.PictureBox()
        Me.PictureBox129 = New System.Windows.Forms.PictureBox()
        Me.PictureBox128 = New System.Windows.Forms.PictureBox()
        Me.PictureBox131 = New System.Windows.Forms.PictureBox()
        Me.LblCom16 = New System.Windows.Forms.Label()
        Me.PicCom16 = New System.Windows.Forms.PictureBox()
        Me.ClkImgCom16 = New System.Windows.Forms.PictureBox()
        Me.ImgCom16 = New System.Windows.Forms.PictureBox()
        Me.PictureBox126 = New System.Windows.Forms.PictureBox()
        Me.PictureBox125 = New System.Windows.Forms.PictureBox()
        Me.PictureBox124 = New System.Windows.Forms.PictureBox()
        Me.PictureBox127 = New System.Windows.Forms.PictureBox()
        Me.LblCom17 = New System.Windows.Forms.Label()
        Me.PicCom17 = New System.Windows.Forms.PictureBox()
        Me.ClkImgCom17 = New System.Windows.Forms.PictureBox()
        Me.ImgCom17 = New System.Windows.Forms.PictureBox()
        Me.PictureBox122 = New System.Windows.Forms.PictureBox()
        Me.PictureBox121 = New System.Windows.Forms.PictureBox()
        Me.PictureBox120 = New System.Windows.Forms.PictureBox()
        Me.PictureBox123 = New System.Windows.Forms.PictureBox()
        Me.ClkImgCom72 = New System.Windows.Forms.PictureBox()
        Me.ImgCom72 = New System.Windows.Forms.PictureBox()
        Me.ClkImgCom73 = New System.Windows.Forms.PictureBox()
        Me.ImgCom73 = New System.Windows.Forms.PictureBox()
        Me.PictureBox1 = New System.Windows.Forms.PictureBox()
        Me.PictureBox2 = New System.Windows.Forms.PictureBox()
        Me.SuspendLayout()
        '
        'Label3
        '
        Me.Label3.Font = New System.Drawing.Font("Tahoma", 9!, System.Drawing.FontStyle.Bold)
        Me.Label3.Location = New System.Drawing.Point(0, 381)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(108, 17)
        Me.Label3.Text = "Button Text:"
        Me.Label3.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'Text1
        '
        Me.Text1.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold)
        Me.Text1.Location = New System.Drawing.Point(112, 378)
        Me.Text1.Name = "Text1"
        Me.Text1.Size = New System.Drawing.Size(240, 23)
        Me.Text1.TabIndex = 0
        Me.Text1.Text = "Button Text"
        '
        'Label4
        '
        Me.Label4.Font = New System.Drawing.Font("Tahoma", 9!, System.Drawing.FontStyle.Bold)
        Me.Label4.Location = New System.Drawing.Point(0, 413)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(108, 17)
        Me.Label4.Text = "Button Picture:"
        Me.Label4.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'Text18
        '
        Me.Text18.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular)
        Me.Text18.Location = New System.Drawing.Point(112, 410)
        Me.Text18.Name = "Text18"
        Me.Text18.Size = New System.Drawing.Size(240, 23)
        Me.Text18.TabIndex = 1
        '
        'Button1
        '
        Me.Button1.BackColor = System.Drawing.Color.FromArgb(CType(CType(58, Byte), Integer), CType(CType(70, Byte), Integer), CType(CType(84, Byte), Integer))
        Me.Button1.FlatAppearance.BorderSize = 0
        Me.Button1.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Button1.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Me.Button1.ForeColor = System.Drawing.Color.White
        Me.Button1.Location = New System.Drawing.Point(358, 406)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(90, 30)
        Me.Button1.TabIndex = 2
        Me.Button1.Text = "Browse..."
        '
        'Button5
        '
        Me.Button5.BackColor = System.Drawing.Color.FromArgb(CType(CType(58, Byte), Integer), CType(CType(70, Byte), Integer), CType(CType(84, Byte), Integer))
        Me.Button5.FlatAppearance.BorderSize = 0
        Me.Button5.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Button5.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Me.Button5.ForeColor = System.Drawing.Color.White
        Me.Button5.Location = New System.Drawing.Point(460, 376)
        Me.Button5.Name = "Button5"
        Me.Button5.Size = New System.Drawing.Size(130, 60)
        Me.Button5.TabIndex = 3
        Me.Button5.Text = "Add Quick Button"
        '
        'Button6
        '
        Me.Button6.BackColor = System.Drawing.Color.FromArgb(CType(CType(58, Byte), Integer), CType(CType(70, Byte), Integer), CType(CType(84, Byte), Integer))
        Me.Button6.FlatAppearance.BorderSize = 0
        Me.Button6.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Button6.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Me.Button6.ForeColor = System.Drawing.Color.White
        Me.Button6.Location = New System.Drawing.Point(914, 26)
        Me.Button6.Name = "Button6"
        Me.Button6.Size = New System.Drawing.Size(94, 50)
        Me.Button6.TabIndex = 4
        Me.Button6.Text = "New Sub-Menu"
        '
        'Button3
        '
        Me.Button3.BackColor = System.Drawing.Color.FromArgb(CType(CType(58, Byte), Integer), CType(CType(70, Byte), Integer), CType(CType(84, Byte), Integer))
        Me.Button3.FlatAppearance.BorderSize = 0
        Me.Button3.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Button3.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Me.Button3.ForeColor = System.Drawing.Color.White
        Me.Button3.Location = New System.Drawing.Point(876, 376)
        Me.Button3.Name = "Button3"
        Me.Button3.Size = New System.Drawing.Size(132, 60)
        Me.Button3.TabIndex = 5
        Me.Button3.Text = "Close"
        '
        'Label1
        '
        Me.Label1.Font = New System.Drawing.Font("Tahoma", 9!, System.Drawing.FontStyle.Bold)
        Me.Label1.Location = New System.Drawing.Point(8, 6)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(200, 17)
        Me.Label1.Text = "Sub-Menus"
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
        Me.Button15.Location = New System.Drawing.Point(8, 38)
        Me.Button15.Name = "Button15"
        Me.Button15.Size = New System.Drawing.Size(46, 39)
        Me.Button15.TabIndex = 6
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
        Me.Button17.Location = New System.Drawing.Point(60, 26)
        Me.Button17.Name = "Button17"
        Me.Button17.Size = New System.Drawing.Size(88, 50)
        Me.Button17.TabIndex = 7
        '
        'PictureBox33
        '
        Me.PictureBox33.BackColor = System.Drawing.Color.LightSteelBlue
        Me.PictureBox33.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.PictureBox33.Cursor = System.Windows.Forms.Cursors.Hand
        Me.PictureBox33.Location = New System.Drawing.Point(60, 80)
        Me.PictureBox33.Name = "PictureBox33"
        Me.PictureBox33.Size = New System.Drawing.Size(20, 20)
        Me.ToolTip1.SetToolTip(Me.PictureBox33, "Move left (earlier)")
        '
        'PictureBox32
        '
        Me.PictureBox32.BackColor = System.Drawing.Color.LightSteelBlue
        Me.PictureBox32.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.PictureBox32.Cursor = System.Windows.Forms.Cursors.Hand
        Me.PictureBox32.Location = New System.Drawing.Point(82, 80)
        Me.PictureBox32.Name = "PictureBox32"
        Me.PictureBox32.Size = New System.Drawing.Size(20, 20)
        Me.ToolTip1.SetToolTip(Me.PictureBox32, "Move right (later)")
        '
        'PictureBox31
        '
        Me.PictureBox31.BackColor = System.Drawing.Color.Khaki
        Me.PictureBox31.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.PictureBox31.Cursor = System.Windows.Forms.Cursors.Hand
        Me.PictureBox31.Location = New System.Drawing.Point(104, 80)
        Me.PictureBox31.Name = "PictureBox31"
        Me.PictureBox31.Size = New System.Drawing.Size(20, 20)
        Me.ToolTip1.SetToolTip(Me.PictureBox31, "Rename")
        '
        'PictureBox34
        '
        Me.PictureBox34.BackColor = System.Drawing.Color.IndianRed
        Me.PictureBox34.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.PictureBox34.Cursor = System.Windows.Forms.Cursors.Hand
        Me.PictureBox34.Location = New System.Drawing.Point(126, 80)
        Me.PictureBox34.Name = "PictureBox34"
        Me.PictureBox34.Size = New System.Drawing.Size(20, 20)
        Me.ToolTip1.SetToolTip(Me.PictureBox34, "Delete")
        '
        'Button18
        '
        Me.Button18.BackColor = System.Drawing.Color.FromArgb(CType(CType(58, Byte), Integer), CType(CType(70, Byte), Integer), CType(CType(84, Byte), Integer))
        Me.Button18.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Zoom
        Me.Button18.FlatAppearance.BorderSize = 0
        Me.Button18.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Button18.Font = New System.Drawing.Font("Tahoma", 6.75!, System.Drawing.FontStyle.Regular)
        Me.Button18.ForeColor = System.Drawing.Color.White
        Me.Button18.Location = New System.Drawing.Point(160, 26)
        Me.Button18.Name = "Button18"
        Me.Button18.Size = New System.Drawing.Size(88, 50)
        Me.Button18.TabIndex = 8
        '
        'PictureBox37
        '
        Me.PictureBox37.BackColor = System.Drawing.Color.LightSteelBlue
        Me.PictureBox37.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.PictureBox37.Cursor = System.Windows.Forms.Cursors.Hand
        Me.PictureBox37.Location = New System.Drawing.Point(160, 80)
        Me.PictureBox37.Name = "PictureBox37"
        Me.PictureBox37.Size = New System.Drawing.Size(20, 20)
        Me.ToolTip1.SetToolTip(Me.PictureBox37, "Move left (earlier)")
        '
        'PictureBox36
        '
        Me.PictureBox36.BackColor = System.Drawing.Color.LightSteelBlue
        Me.PictureBox36.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.PictureBox36.Cursor = System.Windows.Forms.Cursors.Hand
        Me.PictureBox36.Location = New System.Drawing.Point(182, 80)
        Me.PictureBox36.Name = "PictureBox36"
        Me.PictureBox36.Size = New System.Drawing.Size(20, 20)
        Me.ToolTip1.SetToolTip(Me.PictureBox36, "Move right (later)")
        '
        'PictureBox35
        '
        Me.PictureBox35.BackColor = System.Drawing.Color.Khaki
        Me.PictureBox35.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.PictureBox35.Cursor = System.Windows.Forms.Cursors.Hand
        Me.PictureBox35.Location = New System.Drawing.Point(204, 80)
        Me.PictureBox35.Name = "PictureBox35"
        Me.PictureBox35.Size = New System.Drawing.Size(20, 20)
        Me.ToolTip1.SetToolTip(Me.PictureBox35, "Rename")
        '
        'PictureBox38
        '
        Me.PictureBox38.BackColor = System.Drawing.Color.IndianRed
        Me.PictureBox38.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.PictureBox38.Cursor = System.Windows.Forms.Cursors.Hand
        Me.PictureBox38.Location = New System.Drawing.Point(226, 80)
        Me.PictureBox38.Name = "PictureBox38"
        Me.PictureBox38.Size = New System.Drawing.Size(20, 20)
        Me.ToolTip1.SetToolTip(Me.PictureBox38, "Delete")
        '
        'Button19
        '
        Me.Button19.BackColor = System.Drawing.Color.FromArgb(CType(CType(58, Byte), Integer), CType(CType(70, Byte), Integer), CType(CType(84, Byte), Integer))
        Me.Button19.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Zoom
        Me.Button19.FlatAppearance.BorderSize = 0
        Me.Button19.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Button19.Font = New System.Drawing.Font("Tahoma", 6.75!, System.Drawing.FontStyle.Regular)
        Me.Button19.ForeColor = System.Drawing.Color.White
        Me.Button19.Location = New System.Drawing.Point(260, 26)
        Me.Button19.Name = "Button19"
        Me.Button19.Size = New System.Drawing.Size(88, 50)
        Me.Button19.TabIndex = 9
        '
        'PictureBox41
        '
        Me.PictureBox41.BackColor = System.Drawing.Color.LightSteelBlue
        Me.PictureBox41.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.PictureBox41.Cursor = System.Windows.Forms.Cursors.Hand
        Me.PictureBox41.Location = New System.Drawing.Point(260, 80)
        Me.PictureBox41.Name = "PictureBox41"
        Me.PictureBox41.Size = New System.Drawing.Size(20, 20)
        Me.ToolTip1.SetToolTip(Me.PictureBox41, "Move left (earlier)")
        '
        'PictureBox40
        '
        Me.PictureBox40.BackColor = System.Drawing.Color.LightSteelBlue
        Me.PictureBox40.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.PictureBox40.Cursor = System.Windows.Forms.Cursors.Hand
        Me.PictureBox40.Location = New System.Drawing.Point(282, 80)
        Me.PictureBox40.Name = "PictureBox40"
        Me.PictureBox40.Size = New System.Drawing.Size(20, 20)
        Me.ToolTip1.SetToolTip(Me.PictureBox40, "Move right (later)")
        '
        'PictureBox39
        '
        Me.PictureBox39.BackColor = System.Drawing.Color.Khaki
        Me.PictureBox39.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.PictureBox39.Cursor = System.Windows.Forms.Cursors.Hand
        Me.PictureBox39.Location = New System.Drawing.Point(304, 80)
        Me.PictureBox39.Name = "PictureBox39"
        Me.PictureBox39.Size = New System.Drawing.Size(20, 20)
        Me.ToolTip1.SetToolTip(Me.PictureBox39, "Rename")
        '
        'PictureBox42
        '
        Me.PictureBox42.BackColor = System.Drawing.Color.IndianRed
        Me.PictureBox42.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.PictureBox42.Cursor = System.Windows.Forms.Cursors.Hand
        Me.PictureBox42.Location = New System.Drawing.Point(326, 80)
        Me.PictureBox42.Name = "PictureBox42"
        Me.PictureBox42.Size = New System.Drawing.Size(20, 20)
        Me.ToolTip1.SetToolTip(Me.PictureBox42, "Delete")
        '
        'Button20
        '
        Me.Button20.BackColor = System.Drawing.Color.FromArgb(CType(CType(58, Byte), Integer), CType(CType(70, Byte), Integer), CType(CType(84, Byte), Integer))
        Me.Button20.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Zoom
        Me.Button20.FlatAppearance.BorderSize = 0
        Me.Button20.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Button20.Font = New System.Drawing.Font("Tahoma", 6.75!, System.Drawing.FontStyle.Regular)
        Me.Button20.ForeColor = System.Drawing.Color.White
        Me.Button20.Location = New System.Drawing.Point(360, 26)
        Me.Button20.Name = "Button20"
        Me.Button20.Size = New System.Drawing.Size(88, 50)
        Me.Button20.TabIndex = 10
        '
        'PictureBox45
        '
        Me.PictureBox45.BackColor = System.Drawing.Color.LightSteelBlue
        Me.PictureBox45.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.PictureBox45.Cursor = System.Windows.Forms.Cursors.Hand
        Me.PictureBox45.Location = New System.Drawing.Point(360, 80)
        Me.PictureBox45.Name = "PictureBox45"
        Me.PictureBox45.Size = New System.Drawing.Size(20, 20)
        Me.ToolTip1.SetToolTip(Me.PictureBox45, "Move left (earlier)")
        '
        'PictureBox44
        '
        Me.PictureBox44.BackColor = System.Drawing.Color.LightSteelBlue
        Me.PictureBox44.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.PictureBox44.Cursor = System.Windows.Forms.Cursors.Hand
        Me.PictureBox44.Location = New System.Drawing.Point(382, 80)
        Me.PictureBox44.Name = "PictureBox44"
        Me.PictureBox44.Size = New System.Drawing.Size(20, 20)
        Me.ToolTip1.SetToolTip(Me.PictureBox44, "Move right (later)")
        '
        'PictureBox43
        '
        Me.PictureBox43.BackColor = System.Drawing.Color.Khaki
        Me.PictureBox43.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.PictureBox43.Cursor = System.Windows.Forms.Cursors.Hand
        Me.PictureBox43.Location = New System.Drawing.Point(404, 80)
        Me.PictureBox43.Name = "PictureBox43"
        Me.PictureBox43.Size = New System.Drawing.Size(20, 20)
        Me.ToolTip1.SetToolTip(Me.PictureBox43, "Rename")
        '
        'PictureBox46
        '
        Me.PictureBox46.BackColor = System.Drawing.Color.IndianRed
        Me.PictureBox46.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.PictureBox46.Cursor = System.Windows.Forms.Cursors.Hand
        Me.PictureBox46.Location = New System.Drawing.Point(426, 80)
        Me.PictureBox46.Name = "PictureBox46"
        Me.PictureBox46.Size = New System.Drawing.Size(20, 20)
        Me.ToolTip1.SetToolTip(Me.PictureBox46, "Delete")
        '
        'Button21
        '
        Me.Button21.BackColor = System.Drawing.Color.FromArgb(CType(CType(58, Byte), Integer), CType(CType(70, Byte), Integer), CType(CType(84, Byte), Integer))
        Me.Button21.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Zoom
        Me.Button21.FlatAppearance.BorderSize = 0
        Me.Button21.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Button21.Font = New System.Drawing.Font("Tahoma", 6.75!, System.Drawing.FontStyle.Regular)
        Me.Button21.ForeColor = System.Drawing.Color.White
        Me.Button21.Location = New System.Drawing.Point(460, 26)
        Me.Button21.Name = "Button21"
        Me.Button21.Size = New System.Drawing.Size(88, 50)
        Me.Button21.TabIndex = 11
        '
        'PictureBox49
        '
        Me.PictureBox49.BackColor = System.Drawing.Color.LightSteelBlue
        Me.PictureBox49.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.PictureBox49.Cursor = System.Windows.Forms.Cursors.Hand
        Me.PictureBox49.Location = New System.Drawing.Point(460, 80)
        Me.PictureBox49.Name = "PictureBox49"
        Me.PictureBox49.Size = New System.Drawing.Size(20, 20)
        Me.ToolTip1.SetToolTip(Me.PictureBox49, "Move left (earlier)")
        '
        'PictureBox48
        '
        Me.PictureBox48.BackColor = System.Drawing.Color.LightSteelBlue
        Me.PictureBox48.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.PictureBox48.Cursor = System.Windows.Forms.Cursors.Hand
        Me.PictureBox48.Location = New System.Drawing.Point(482, 80)
        Me.PictureBox48.Name = "PictureBox48"
        Me.PictureBox48.Size = New System.Drawing.Size(20, 20)
        Me.ToolTip1.SetToolTip(Me.PictureBox48, "Move right (later)")
        '
        'PictureBox47
        '
        Me.PictureBox47.BackColor = System.Drawing.Color.Khaki
        Me.PictureBox47.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.PictureBox47.Cursor = System.Windows.Forms.Cursors.Hand
        Me.PictureBox47.Location = New System.Drawing.Point(504, 80)
        Me.PictureBox47.Name = "PictureBox47"
        Me.PictureBox47.Size = New System.Drawing.Size(20, 20)
        Me.ToolTip1.SetToolTip(Me.PictureBox47, "Rename")
        '
        'PictureBox50
        '
        Me.PictureBox50.BackColor = System.Drawing.Color.IndianRed
        Me.PictureBox50.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.PictureBox50.Cursor = System.Windows.Forms.Cursors.Hand
        Me.PictureBox50.Location = New System.Drawing.Point(526, 80)
        Me.PictureBox50.Name = "PictureBox50"
        Me.PictureBox50.Size = New System.Drawing.Size(20, 20)
        Me.ToolTip1.SetToolTip(Me.PictureBox50, "Delete")
        '
        'Button22
        '
        Me.Button22.BackColor = System.Drawing.Color.FromArgb(CType(CType(58, Byte), Integer), CType(CType(70, Byte), Integer), CType(CType(84, Byte), Integer))
        Me.Button22.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Zoom
        Me.Button22.FlatAppearance.BorderSize = 0
        Me.Button22.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Button22.Font = New System.Drawing.Font("Tahoma", 6.75!, System.Drawing.FontStyle.Regular)
        Me.Button22.ForeColor = System.Drawing.Color.White
        Me.Button22.Location = New System.Drawing.Point(560, 26)
        Me.Button22.Name = "Button22"
        Me.Button22.Size = New System.Drawing.Size(88, 50)
        Me.Button22.TabIndex = 12
        '
        'PictureBox53
        '
        Me.PictureBox53.BackColor = System.Drawing.Color.LightSteelBlue
        Me.PictureBox53.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.PictureBox53.Cursor = System.Windows.Forms.Cursors.Hand
        Me.PictureBox53.Location = New System.Drawing.Point(560, 80)
        Me.PictureBox53.Name = "PictureBox53"
        Me.PictureBox53.Size = New System.Drawing.Size(20, 20)
        Me.ToolTip1.SetToolTip(Me.PictureBox53, "Move left (earlier)")
        '
        'PictureBox52
        '
        Me.PictureBox52.BackColor = System.Drawing.Color.LightSteelBlue
        Me.PictureBox52.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.PictureBox52.Cursor = System.Windows.Forms.Cursors.Hand
        Me.PictureBox52.Location = New System.Drawing.Point(582, 80)
        Me.PictureBox52.Name = "PictureBox52"
        Me.PictureBox52.Size = New System.Drawing.Size(20, 20)
        Me.ToolTip1.SetToolTip(Me.PictureBox52, "Move right (later)")
        '
        'PictureBox51
        '
        Me.PictureBox51.BackColor = System.Drawing.Color.Khaki
        Me.PictureBox51.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.PictureBox51.Cursor = System.Windows.Forms.Cursors.Hand
        Me.PictureBox51.Location = New System.Drawing.Point(604, 80)
        Me.PictureBox51.Name = "PictureBox51"
        Me.PictureBox51.Size = New System.Drawing.Size(20, 20)
        Me.ToolTip1.SetToolTip(Me.PictureBox51, "Rename")
        '
        'PictureBox54
        '
        Me.PictureBox54.BackColor = System.Drawing.Color.IndianRed
        Me.PictureBox54.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.PictureBox54.Cursor = System.Windows.Forms.Cursors.Hand
        Me.PictureBox54.Location = New System.Drawing.Point(626, 80)
        Me.PictureBox54.Name = "PictureBox54"
        Me.PictureBox54.Size = New System.Drawing.Size(20, 20)
        Me.ToolTip1.SetToolTip(Me.PictureBox54, "Delete")
        '
        'Button23
        '
        Me.Button23.BackColor = System.Drawing.Color.FromArgb(CType(CType(58, Byte), Integer), CType(CType(70, Byte), Integer), CType(CType(84, Byte), Integer))
        Me.Button23.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Zoom
        Me.Button23.FlatAppearance.BorderSize = 0
        Me.Button23.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Button23.Font = New System.Drawing.Font("Tahoma", 6.75!, System.Drawing.FontStyle.Regular)
        Me.Button23.ForeColor = System.Drawing.Color.White
        Me.Button23.Location = New System.Drawing.Point(660, 26)
        Me.Button23.Name = "Button23"
        Me.Button23.Size = New System.Drawing.Size(88, 50)
        Me.Button23.TabIndex = 13
        '
        'PictureBox57
        '
        Me.PictureBox57.BackColor = System.Drawing.Color.LightSteelBlue
        Me.PictureBox57.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.PictureBox57.Cursor = System.Windows.Forms.Cursors.Hand
        Me.PictureBox57.Location = New System.Drawing.Point(660, 80)
        Me.PictureBox57.Name = "PictureBox57"
        Me.PictureBox57.Size = New System.Drawing.Size(20, 20)
        Me.ToolTip1.SetToolTip(Me.PictureBox57, "Move left (earlier)")
        '
        'PictureBox56
        '
        Me.PictureBox56.BackColor = System.Drawing.Color.LightSteelBlue
        Me.PictureBox56.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.PictureBox56.Cursor = System.Windows.Forms.Cursors.Hand
        Me.PictureBox56.Location = New System.Drawing.Point(682, 80)
        Me.PictureBox56.Name = "PictureBox56"
        Me.PictureBox56.Size = New System.Drawing.Size(20, 20)
        Me.ToolTip1.SetToolTip(Me.PictureBox56, "Move right (later)")
        '
        'PictureBox55
        '
        Me.PictureBox55.BackColor = System.Drawing.Color.Khaki
        Me.PictureBox55.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.PictureBox55.Cursor = System.Windows.Forms.Cursors.Hand
        Me.PictureBox55.Location = New System.Drawing.Point(704, 80)
        Me.PictureBox55.Name = "PictureBox55"
        Me.PictureBox55.Size = New System.Drawing.Size(20, 20)
        Me.ToolTip1.SetToolTip(Me.PictureBox55, "Rename")
        '
        'PictureBox58
        '
        Me.PictureBox58.BackColor = System.Drawing.Color.IndianRed
        Me.PictureBox58.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.PictureBox58.Cursor = System.Windows.Forms.Cursors.Hand
        Me.PictureBox58.Location = New System.Drawing.Point(726, 80)
        Me.PictureBox58.Name = "PictureBox58"
        Me.PictureBox58.Size = New System.Drawing.Size(20, 20)
        Me.ToolTip1.SetToolTip(Me.PictureBox58, "Delete")
        '
        'Button24
        '
        Me.Button24.BackColor = System.Drawing.Color.FromArgb(CType(CType(58, Byte), Integer), CType(CType(70, Byte), Integer), CType(CType(84, Byte), Integer))
        Me.Button24.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Zoom
        Me.Button24.FlatAppearance.BorderSize = 0
        Me.Button24.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Button24.Font = New System.Drawing.Font("Tahoma", 6.75!, System.Drawing.FontStyle.Regular)
        Me.Button24.ForeColor = System.Drawing.Color.White
        Me.Button24.Location = New System.Drawing.Point(760, 26)
        Me.Button24.Name = "Button24"
        Me.Button24.Size = New System.Drawing.Size(88, 50)
        Me.Button24.TabIndex = 14
        '
        'PictureBox61
        '
        Me.PictureBox61.BackColor = System.Drawing.Color.LightSteelBlue
        Me.PictureBox61.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.PictureBox61.Cursor = System.Windows.Forms.Cursors.Hand
        Me.PictureBox61.Location = New System.Drawing.Point(760, 80)
        Me.PictureBox61.Name = "PictureBox61"
        Me.PictureBox61.Size = New System.Drawing.Size(20, 20)
        Me.ToolTip1.SetToolTip(Me.PictureBox61, "Move left (earlier)")
        '
        'PictureBox60
        '
        Me.PictureBox60.BackColor = System.Drawing.Color.LightSteelBlue
        Me.PictureBox60.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.PictureBox60.Cursor = System.Windows.Forms.Cursors.Hand
        Me.PictureBox60.Location = New System.Drawing.Point(782, 80)
        Me.PictureBox60.Name = "PictureBox60"
        Me.PictureBox60.Size = New System.Drawing.Size(20, 20)
        Me.ToolTip1.SetToolTip(Me.PictureBox60, "Move right (later)")
        '
        'PictureBox59
        '
        Me.PictureBox59.BackColor = System.Drawing.Color.Khaki
        Me.PictureBox59.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.PictureBox59.Cursor = System.Windows.Forms.Cursors.Hand
        Me.PictureBox59.Location = New System.Drawing.Point(804, 80)
        Me.PictureBox59.Name = "PictureBox59"
        Me.PictureBox59.Size = New System.Drawing.Size(20, 20)
        Me.ToolTip1.SetToolTip(Me.PictureBox59, "Rename")
        '
        'PictureBox62
        '
        Me.PictureBox62.BackColor = System.Drawing.Color.IndianRed
        Me.PictureBox62.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.PictureBox62.Cursor = System.Windows.Forms.Cursors.Hand
        Me.PictureBox62.Location = New System.Drawing.Point(826, 80)
        Me.PictureBox62.Name = "PictureBox62"
        Me.PictureBox62.Size = New System.Drawing.Size(20, 20)
        Me.ToolTip1.SetToolTip(Me.PictureBox62, "Delete")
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
        Me.Button16.Location = New System.Drawing.Point(862, 38)
        Me.Button16.Name = "Button16"
        Me.Button16.Size = New System.Drawing.Size(46, 39)
        Me.Button16.TabIndex = 15
        Me.Button16.Text = ">"
        '
        'LblCom1
        '
        Me.LblCom1.BackColor = System.Drawing.Color.White
        Me.LblCom1.Font = New System.Drawing.Font("Tahoma", 6.75!, System.Drawing.FontStyle.Regular)
        Me.LblCom1.Location = New System.Drawing.Point(64, 168)
        Me.LblCom1.Name = "LblCom1"
        Me.LblCom1.Size = New System.Drawing.Size(80, 32)
        Me.LblCom1.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'PicCom1
        '
        Me.PicCom1.BackColor = System.Drawing.Color.White
        Me.PicCom1.Location = New System.Drawing.Point(74, 118)
        Me.PicCom1.Name = "PicCom1"
        Me.PicCom1.Size = New System.Drawing.Size(60, 45)
        Me.PicCom1.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        '
        'ClkImgCom1
        '
        Me.ClkImgCom1.BackColor = System.Drawing.Color.FromArgb(CType(CType(58, Byte), Integer), CType(CType(70, Byte), Integer), CType(CType(84, Byte), Integer))
        Me.ClkImgCom1.Image = CType(Form1Resources.GetObject("ClkImgCom5.Image"), System.Drawing.Image)
        Me.ClkImgCom1.Location = New System.Drawing.Point(60, 110)
        Me.ClkImgCom1.Name = "ClkImgCom1"
        Me.ClkImgCom1.Size = New System.Drawing.Size(88, 95)
        Me.ClkImgCom1.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.ClkImgCom1.Visible = False
        '
        'ImgCom1
        '
        Me.ImgCom1.BackColor = System.Drawing.Color.FromArgb(CType(CType(122, Byte), Integer), CType(CType(139, Byte), Integer), CType(CType(157, Byte), Integer))
        Me.ImgCom1.Image = CType(Form1Resources.GetObject("ImgCom5.Image"), System.Drawing.Image)
        Me.ImgCom1.Location = New System.Drawing.Point(60, 110)
        Me.ImgCom1.Name = "ImgCom1"
        Me.ImgCom1.Size = New System.Drawing.Size(88, 95)
        Me.ImgCom1.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        '
        'PictureBox4
        '
        Me.PictureBox4.BackColor = System.Drawing.Color.LightSteelBlue
        Me.PictureBox4.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.PictureBox4.Cursor = System.Windows.Forms.Cursors.Hand
        Me.PictureBox4.Location = New System.Drawing.Point(60, 207)
        Me.PictureBox4.Name = "PictureBox4"
        Me.PictureBox4.Size = New System.Drawing.Size(20, 20)
        Me.ToolTip1.SetToolTip(Me.PictureBox4, "Move left (earlier)")
        '
        'PictureBox5
        '
        Me.PictureBox5.BackColor = System.Drawing.Color.LightSteelBlue
        Me.PictureBox5.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.PictureBox5.Cursor = System.Windows.Forms.Cursors.Hand
        Me.PictureBox5.Location = New System.Drawing.Point(82, 207)
        Me.PictureBox5.Name = "PictureBox5"
        Me.PictureBox5.Size = New System.Drawing.Size(20, 20)
        Me.ToolTip1.SetToolTip(Me.PictureBox5, "Move right (later)")
        '
        'PictureBox6
        '
        Me.PictureBox6.BackColor = System.Drawing.Color.Khaki
        Me.PictureBox6.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.PictureBox6.Cursor = System.Windows.Forms.Cursors.Hand
        Me.PictureBox6.Location = New System.Drawing.Point(104, 207)
        Me.PictureBox6.Name = "PictureBox6"
        Me.PictureBox6.Size = New System.Drawing.Size(20, 20)
        Me.ToolTip1.SetToolTip(Me.PictureBox6, "Rename")
        '
        'PictureBox3
        '
        Me.PictureBox3.BackColor = System.Drawing.Color.IndianRed
        Me.PictureBox3.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.PictureBox3.Cursor = System.Windows.Forms.Cursors.Hand
        Me.PictureBox3.Location = New System.Drawing.Point(126, 207)
        Me.PictureBox3.Name = "PictureBox3"
        Me.PictureBox3.Size = New System.Drawing.Size(20, 20)
        Me.ToolTip1.SetToolTip(Me.PictureBox3, "Delete")
        '
        'LblCom2
        '
        Me.LblCom2.BackColor = System.Drawing.Color.White
        Me.LblCom2.Font = New System.Drawing.Font("Tahoma", 6.75!, System.Drawing.FontStyle.Regular)
        Me.LblCom2.Location = New System.Drawing.Point(164, 168)
        Me.LblCom2.Name = "LblCom2"
        Me.LblCom2.Size = New System.Drawing.Size(80, 32)
        Me.LblCom2.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'PicCom2
        '
        Me.PicCom2.BackColor = System.Drawing.Color.White
        Me.PicCom2.Location = New System.Drawing.Point(174, 118)
        Me.PicCom2.Name = "PicCom2"
        Me.PicCom2.Size = New System.Drawing.Size(60, 45)
        Me.PicCom2.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        '
        'ClkImgCom2
        '
        Me.ClkImgCom2.BackColor = System.Drawing.Color.FromArgb(CType(CType(58, Byte), Integer), CType(CType(70, Byte), Integer), CType(CType(84, Byte), Integer))
        Me.ClkImgCom2.Image = CType(Form1Resources.GetObject("ClkImgCom5.Image"), System.Drawing.Image)
        Me.ClkImgCom2.Location = New System.Drawing.Point(160, 110)
        Me.ClkImgCom2.Name = "ClkImgCom2"
        Me.ClkImgCom2.Size = New System.Drawing.Size(88, 95)
        Me.ClkImgCom2.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.ClkImgCom2.Visible = False
        '
        'ImgCom2
        '
        Me.ImgCom2.BackColor = System.Drawing.Color.FromArgb(CType(CType(122, Byte), Integer), CType(CType(139, Byte), Integer), CType(CType(157, Byte), Integer))
        Me.ImgCom2.Image = CType(Form1Resources.GetObject("ImgCom5.Image"), System.Drawing.Image)
        Me.ImgCom2.Location = New System.Drawing.Point(160, 110)
        Me.ImgCom2.Name = "ImgCom2"
        Me.ImgCom2.Size = New System.Drawing.Size(88, 95)
        Me.ImgCom2.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        '
        'PictureBox9
        '
        Me.PictureBox9.BackColor = System.Drawing.Color.LightSteelBlue
        Me.PictureBox9.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.PictureBox9.Cursor = System.Windows.Forms.Cursors.Hand
        Me.PictureBox9.Location = New System.Drawing.Point(160, 207)
        Me.PictureBox9.Name = "PictureBox9"
        Me.PictureBox9.Size = New System.Drawing.Size(20, 20)
        Me.ToolTip1.SetToolTip(Me.PictureBox9, "Move left (earlier)")
        '
        'PictureBox8
        '
        Me.PictureBox8.BackColor = System.Drawing.Color.LightSteelBlue
        Me.PictureBox8.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.PictureBox8.Cursor = System.Windows.Forms.Cursors.Hand
        Me.PictureBox8.Location = New System.Drawing.Point(182, 207)
        Me.PictureBox8.Name = "PictureBox8"
        Me.PictureBox8.Size = New System.Drawing.Size(20, 20)
        Me.ToolTip1.SetToolTip(Me.PictureBox8, "Move right (later)")
        '
        'PictureBox7
        '
        Me.PictureBox7.BackColor = System.Drawing.Color.Khaki
        Me.PictureBox7.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.PictureBox7.Cursor = System.Windows.Forms.Cursors.Hand
        Me.PictureBox7.Location = New System.Drawing.Point(204, 207)
        Me.PictureBox7.Name = "PictureBox7"
        Me.PictureBox7.Size = New System.Drawing.Size(20, 20)
        Me.ToolTip1.SetToolTip(Me.PictureBox7, "Rename")
        '
        'PictureBox10
        '
        Me.PictureBox10.BackColor = System.Drawing.Color.IndianRed
        Me.PictureBox10.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.PictureBox10.Cursor = System.Windows.Forms.Cursors.Hand
        Me.PictureBox10.Location = New System.Drawing.Point(226, 207)
        Me.PictureBox10.Name = "PictureBox10"
        Me.PictureBox10.Size = New System.Drawing.Size(20, 20)
        Me.ToolTip1.SetToolTip(Me.PictureBox10, "Delete")
        '
        'LblCom3
        '
        Me.LblCom3.BackColor = System.Drawing.Color.White
        Me.LblCom3.Font = New System.Drawing.Font("Tahoma", 6.75!, System.Drawing.FontStyle.Regular)
        Me.LblCom3.Location = New System.Drawing.Point(264, 168)
        Me.LblCom3.Name = "LblCom3"
        Me.LblCom3.Size = New System.Drawing.Size(80, 32)
        Me.LblCom3.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'PicCom3
        '
        Me.PicCom3.BackColor = System.Drawing.Color.White
        Me.PicCom3.Location = New System.Drawing.Point(274, 118)
        Me.PicCom3.Name = "PicCom3"
        Me.PicCom3.Size = New System.Drawing.Size(60, 45)
        Me.PicCom3.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        '
        'ClkImgCom3
        '
        Me.ClkImgCom3.BackColor = System.Drawing.Color.FromArgb(CType(CType(58, Byte), Integer), CType(CType(70, Byte), Integer), CType(CType(84, Byte), Integer))
        Me.ClkImgCom3.Image = CType(Form1Resources.GetObject("ClkImgCom5.Image"), System.Drawing.Image)
        Me.ClkImgCom3.Location = New System.Drawing.Point(260, 110)
        Me.ClkImgCom3.Name = "ClkImgCom3"
        Me.ClkImgCom3.Size = New System.Drawing.Size(88, 95)
        Me.ClkImgCom3.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.ClkImgCom3.Visible = False
        '
        'ImgCom3
        '
        Me.ImgCom3.BackColor = System.Drawing.Color.FromArgb(CType(CType(122, Byte), Integer), CType(CType(139, Byte), Integer), CType(CType(157, Byte), Integer))
        Me.ImgCom3.Image = CType(Form1Resources.GetObject("ImgCom5.Image"), System.Drawing.Image)
        Me.ImgCom3.Location = New System.Drawing.Point(260, 110)
        Me.ImgCom3.Name = "ImgCom3"
        Me.ImgCom3.Size = New System.Drawing.Size(88, 95)
        Me.ImgCom3.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        '
        'PictureBox13
        '
        Me.PictureBox13.BackColor = System.Drawing.Color.LightSteelBlue
        Me.PictureBox13.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.PictureBox13.Cursor = System.Windows.Forms.Cursors.Hand
        Me.PictureBox13.Location = New System.Drawing.Point(260, 207)
        Me.PictureBox13.Name = "PictureBox13"
        Me.PictureBox13.Size = New System.Drawing.Size(20, 20)
        Me.ToolTip1.SetToolTip(Me.PictureBox13, "Move left (earlier)")
        '
        'PictureBox12
        '
        Me.PictureBox12.BackColor = System.Drawing.Color.LightSteelBlue
        Me.PictureBox12.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.PictureBox12.Cursor = System.Windows.Forms.Cursors.Hand
        Me.PictureBox12.Location = New System.Drawing.Point(282, 207)
        Me.PictureBox12.Name = "PictureBox12"
        Me.PictureBox12.Size = New System.Drawing.Size(20, 20)
        Me.ToolTip1.SetToolTip(Me.PictureBox12, "Move right (later)")
        '
        'PictureBox11
        '
        Me.PictureBox11.BackColor = System.Drawing.Color.Khaki
        Me.PictureBox11.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.PictureBox11.Cursor = System.Windows.Forms.Cursors.Hand
        Me.PictureBox11.Location = New System.Drawing.Point(304, 207)
        Me.PictureBox11.Name = "PictureBox11"
        Me.PictureBox11.Size = New System.Drawing.Size(20, 20)
        Me.ToolTip1.SetToolTip(Me.PictureBox11, "Rename")
        '
        'PictureBox14
        '
        Me.PictureBox14.BackColor = System.Drawing.Color.IndianRed
        Me.PictureBox14.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.PictureBox14.Cursor = System.Windows.Forms.Cursors.Hand
        Me.PictureBox14.Location = New System.Drawing.Point(326, 207)
        Me.PictureBox14.Name = "PictureBox14"
        Me.PictureBox14.Size = New System.Drawing.Size(20, 20)
        Me.ToolTip1.SetToolTip(Me.PictureBox14, "Delete")
        '
        'LblCom4
        '
        Me.LblCom4.BackColor = System.Drawing.Color.White
        Me.LblCom4.Font = New System.Drawing.Font("Tahoma", 6.75!, System.Drawing.FontStyle.Regular)
        Me.LblCom4.Location = New System.Drawing.Point(364, 168)
        Me.LblCom4.Name = "LblCom4"
        Me.LblCom4.Size = New System.Drawing.Size(80, 32)
        Me.LblCom4.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'PicCom4
        '
        Me.PicCom4.BackColor = System.Drawing.Color.White
        Me.PicCom4.Location = New System.Drawing.Point(374, 118)
        Me.PicCom4.Name = "PicCom4"
        Me.PicCom4.Size = New System.Drawing.Size(60, 45)
        Me.PicCom4.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        '
        'ClkImgCom4
        '
        Me.ClkImgCom4.BackColor = System.Drawing.Color.FromArgb(CType(CType(58, Byte), Integer), CType(CType(70, Byte), Integer), CType(CType(84, Byte), Integer))
        Me.ClkImgCom4.Image = CType(Form1Resources.GetObject("ClkImgCom5.Image"), System.Drawing.Image)
        Me.ClkImgCom4.Location = New System.Drawing.Point(360, 110)
        Me.ClkImgCom4.Name = "ClkImgCom4"
        Me.ClkImgCom4.Size = New System.Drawing.Size(88, 95)
        Me.ClkImgCom4.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.ClkImgCom4.Visible = False
        '
        'ImgCom4
        '
        Me.ImgCom4.BackColor = System.Drawing.Color.FromArgb(CType(CType(122, Byte), Integer), CType(CType(139, Byte), Integer), CType(CType(157, Byte), Integer))
        Me.ImgCom4.Image = CType(Form1Resources.GetObject("ImgCom5.Image"), System.Drawing.Image)
        Me.ImgCom4.Location = New System.Drawing.Point(360, 110)
        Me.ImgCom4.Name = "ImgCom4"
        Me.ImgCom4.Size = New System.Drawing.Size(88, 95)
        Me.ImgCom4.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        '
        'PictureBox17
        '
        Me.PictureBox17.BackColor = System.Drawing.Color.LightSteelBlue
        Me.PictureBox17.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.PictureBox17.Cursor = System.Windows.Forms.Cursors.Hand
        Me.PictureBox17.Location = New System.Drawing.Point(360, 207)
        Me.PictureBox17.Name = "PictureBox17"
        Me.PictureBox17.Size = New System.Drawing.Size(20, 20)
        Me.ToolTip1.SetToolTip(Me.PictureBox17, "Move left (earlier)")
        '
        'PictureBox16
        '
        Me.PictureBox16.BackColor = System.Drawing.Color.LightSteelBlue
        Me.PictureBox16.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.PictureBox16.Cursor = System.Windows.Forms.Cursors.Hand
        Me.PictureBox16.Location = New System.Drawing.Point(382, 207)
        Me.PictureBox16.Name = "PictureBox16"
        Me.PictureBox16.Size = New System.Drawing.Size(20, 20)
        Me.ToolTip1.SetToolTip(Me.PictureBox16, "Move right (later)")
        '
        'PictureBox15
        '
        Me.PictureBox15.BackColor = System.Drawing.Color.Khaki
        Me.PictureBox15.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.PictureBox15.Cursor = System.Windows.Forms.Cursors.Hand
        Me.PictureBox15.Location = New System.Drawing.Point(404, 207)
        Me.PictureBox15.Name = "PictureBox15"
        Me.PictureBox15.Size = New System.Drawing.Size(20, 20)
        Me.ToolTip1.SetToolTip(Me.PictureBox15, "Rename")
        '
        'PictureBox18
        '
        Me.PictureBox18.BackColor = System.Drawing.Color.IndianRed
        Me.PictureBox18.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.PictureBox18.Cursor = System.Windows.Forms.Cursors.Hand
        Me.PictureBox18.Location = New System.Drawing.Point(426, 207)
        Me.PictureBox18.Name = "PictureBox18"
        Me.PictureBox18.Size = New System.Drawing.Size(20, 20)
        Me.ToolTip1.SetToolTip(Me.PictureBox18, "Delete")
        '
        'LblCom5
        '
        Me.LblCom5.BackColor = System.Drawing.Color.White
        Me.LblCom5.Font = New System.Drawing.Font("Tahoma", 6.75!, System.Drawing.FontStyle.Regular)
        Me.LblCom5.Location = New System.Drawing.Point(464, 168)
        Me.LblCom5.Name = "LblCom5"
        Me.LblCom5.Size = New System.Drawing.Size(80, 32)
        Me.LblCom5.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'PicCom5
        '
        Me.PicCom5.BackColor = System.Drawing.Color.White
        Me.PicCom5.Location = New System.Drawing.Point(474, 118)
        Me.PicCom5.Name = "PicCom5"
        Me.PicCom5.Size = New System.Drawing.Size(60, 45)
        Me.PicCom5.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        '
        'ClkImgCom5
        '
        Me.ClkImgCom5.BackColor = System.Drawing.Color.FromArgb(CType(CType(58, Byte), Integer), CType(CType(70, Byte), Integer), CType(CType(84, Byte), Integer))
        Me.ClkImgCom5.Image = CType(Form1Resources.GetObject("ClkImgCom5.Image"), System.Drawing.Image)
        Me.ClkImgCom5.Location = New System.Drawing.Point(460, 110)
        Me.ClkImgCom5.Name = "ClkImgCom5"
        Me.ClkImgCom5.Size = New System.Drawing.Size(88, 95)
        Me.ClkImgCom5.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.ClkImgCom5.Visible = False
        '
        'ImgCom5
        '
        Me.ImgCom5.BackColor = System.Drawing.Color.FromArgb(CType(CType(122, Byte), Integer), CType(CType(139, Byte), Integer), CType(CType(157, Byte), Integer))
        Me.ImgCom5.Image = CType(Form1Resources.GetObject("ImgCom5.Image"), System.Drawing.Image)
        Me.ImgCom5.Location = New System.Drawing.Point(460, 110)
        Me.ImgCom5.Name = "ImgCom5"
        Me.ImgCom5.Size = New System.Drawing.Size(88, 95)
        Me.ImgCom5.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        '
        'PictureBox21
        '
        Me.PictureBox21.BackColor = System.Drawing.Color.LightSteelBlue
        Me.PictureBox21.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.PictureBox21.Cursor = System.Windows.Forms.Cursors.Hand
        Me.PictureBox21.Location = New System.Drawing.Point(460, 207)
        Me.PictureBox21.Name = "PictureBox21"
        Me.PictureBox21.Size = New System.Drawing.Size(20, 20)
        Me.ToolTip1.SetToolTip(Me.PictureBox21, "Move left (earlier)")
        '
        'PictureBox20
        '
        Me.PictureBox20.BackColor = System.Drawing.Color.LightSteelBlue
        Me.PictureBox20.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.PictureBox20.Cursor = System.Windows.Forms.Cursors.Hand
        Me.PictureBox20.Location = New System.Drawing.Point(482, 207)
        Me.PictureBox20.Name = "PictureBox20"
        Me.PictureBox20.Size = New System.Drawing.Size(20, 20)
        Me.ToolTip1.SetToolTip(Me.PictureBox20, "Move right (later)")
        '
        'PictureBox19
        '
        Me.PictureBox19.BackColor = System.Drawing.Color.Khaki
        Me.PictureBox19.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.PictureBox19.Cursor = System.Windows.Forms.Cursors.Hand
        Me.PictureBox19.Location = New System.Drawing.Point(504, 207)
        Me.PictureBox19.Name = "PictureBox19"
        Me.PictureBox19.Size = New System.Drawing.Size(20, 20)
        Me.ToolTip1.SetToolTip(Me.PictureBox19, "Rename")
        '
        'PictureBox22
        '
        Me.PictureBox22.BackColor = System.Drawing.Color.IndianRed
        Me.PictureBox22.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.PictureBox22.Cursor = System.Windows.Forms.Cursors.Hand
        Me.PictureBox22.Location = New System.Drawing.Point(526, 207)
        Me.PictureBox22.Name = "PictureBox22"
        Me.PictureBox22.Size = New System.Drawing.Size(20, 20)
        Me.ToolTip1.SetToolTip(Me.PictureBox22, "Delete")
        '
        'LblCom6
        '
        Me.LblCom6.BackColor = System.Drawing.Color.White
        Me.LblCom6.Font = New System.Drawing.Font("Tahoma", 6.75!, System.Drawing.FontStyle.Regular)
        Me.LblCom6.Location = New System.Drawing.Point(564, 168)
        Me.LblCom6.Name = "LblCom6"
        Me.LblCom6.Size = New System.Drawing.Size(80, 32)
        Me.LblCom6.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'PicCom6
        '
        Me.PicCom6.BackColor = System.Drawing.Color.White
        Me.PicCom6.Location = New System.Drawing.Point(574, 118)
        Me.PicCom6.Name = "PicCom6"
        Me.PicCom6.Size = New System.Drawing.Size(60, 45)
        Me.PicCom6.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        '
        'ClkImgCom6
        '
        Me.ClkImgCom6.BackColor = System.Drawing.Color.FromArgb(CType(CType(58, Byte), Integer), CType(CType(70, Byte), Integer), CType(CType(84, Byte), Integer))
        Me.ClkImgCom6.Image = CType(Form1Resources.GetObject("ClkImgCom5.Image"), System.Drawing.Image)
        Me.ClkImgCom6.Location = New System.Drawing.Point(560, 110)
        Me.ClkImgCom6.Name = "ClkImgCom6"
        Me.ClkImgCom6.Size = New System.Drawing.Size(88, 95)
        Me.ClkImgCom6.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.ClkImgCom6.Visible = False
        '
        'ImgCom6
        '
        Me.ImgCom6.BackColor = System.Drawing.Color.FromArgb(CType(CType(122, Byte), Integer), CType(CType(139, Byte), Integer), CType(CType(157, Byte), Integer))
        Me.ImgCom6.Image = CType(Form1Resources.GetObject("ImgCom5.Image"), System.Drawing.Image)
        Me.ImgCom6.Location = New System.Drawing.Point(560, 110)
        Me.ImgCom6.Name = "ImgCom6"
        Me.ImgCom6.Size = New System.Drawing.Size(88, 95)
        Me.ImgCom6.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        '
        'PictureBox25
        '
        Me.PictureBox25.BackColor = System.Drawing.Color.LightSteelBlue
        Me.PictureBox25.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.PictureBox25.Cursor = System.Windows.Forms.Cursors.Hand
        Me.PictureBox25.Location = New System.Drawing.Point(560, 207)
        Me.PictureBox25.Name = "PictureBox25"
        Me.PictureBox25.Size = New System.Drawing.Size(20, 20)
        Me.ToolTip1.SetToolTip(Me.PictureBox25, "Move left (earlier)")
        '
        'PictureBox24
        '
        Me.PictureBox24.BackColor = System.Drawing.Color.LightSteelBlue
        Me.PictureBox24.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.PictureBox24.Cursor = System.Windows.Forms.Cursors.Hand
        Me.PictureBox24.Location = New System.Drawing.Point(582, 207)
        Me.PictureBox24.Name = "PictureBox24"
        Me.PictureBox24.Size = New System.Drawing.Size(20, 20)
        Me.ToolTip1.SetToolTip(Me.PictureBox24, "Move right (later)")
        '
        'PictureBox23
        '
        Me.PictureBox23.BackColor = System.Drawing.Color.Khaki
        Me.PictureBox23.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.PictureBox23.Cursor = System.Windows.Forms.Cursors.Hand
        Me.PictureBox23.Location = New System.Drawing.Point(604, 207)
        Me.PictureBox23.Name = "PictureBox23"
        Me.PictureBox23.Size = New System.Drawing.Size(20, 20)
        Me.ToolTip1.SetToolTip(Me.PictureBox23, "Rename")
        '
        'PictureBox26
        '
        Me.PictureBox26.BackColor = System.Drawing.Color.IndianRed
        Me.PictureBox26.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.PictureBox26.Cursor = System.Windows.Forms.Cursors.Hand
        Me.PictureBox26.Location = New System.Drawing.Point(626, 207)
        Me.PictureBox26.Name = "PictureBox26"
        Me.PictureBox26.Size = New System.Drawing.Size(20, 20)
        Me.ToolTip1.SetToolTip(Me.PictureBox26, "Delete")
        '
        'LblCom7
        '
        Me.LblCom7.BackColor = System.Drawing.Color.White
        Me.LblCom7.Font = New System.Drawing.Font("Tahoma", 6.75!, System.Drawing.FontStyle.Regular)
        Me.LblCom7.Location = New System.Drawing.Point(664, 168)
        Me.LblCom7.Name = "LblCom7"
        Me.LblCom7.Size = New System.Drawing.Size(80, 32)
        Me.LblCom7.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'PicCom7
        '
        Me.PicCom7.BackColor = System.Drawing.Color.White
        Me.PicCom7.Location = New System.Drawing.Point(674, 118)
        Me.PicCom7.Name = "PicCom7"
        Me.PicCom7.Size = New System.Drawing.Size(60, 45)
        Me.PicCom7.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        '
        'ClkImgCom7
        '
        Me.ClkImgCom7.BackColor = System.Drawing.Color.FromArgb(CType(CType(58, Byte), Integer), CType(CType(70, Byte), Integer), CType(CType(84, Byte), Integer))
        Me.ClkImgCom7.Image = CType(Form1Resources.GetObject("ClkImgCom5.Image"), System.Drawing.Image)
        Me.ClkImgCom7.Location = New System.Drawing.Point(660, 110)
        Me.ClkImgCom7.Name = "ClkImgCom7"
        Me.ClkImgCom7.Size = New System.Drawing.Size(88, 95)
        Me.ClkImgCom7.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.ClkImgCom7.Visible = False
        '
        'ImgCom7
        '
        Me.ImgCom7.BackColor = System.Drawing.Color.FromArgb(CType(CType(122, Byte), Integer), CType(CType(139, Byte), Integer), CType(CType(157, Byte), Integer))
        Me.ImgCom7.Image = CType(Form1Resources.GetObject("ImgCom5.Image"), System.Drawing.Image)
        Me.ImgCom7.Location = New System.Drawing.Point(660, 110)
        Me.ImgCom7.Name = "ImgCom7"
        Me.ImgCom7.Size = New System.Drawing.Size(88, 95)
        Me.ImgCom7.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        '
        'PictureBox29
        '
        Me.PictureBox29.BackColor = System.Drawing.Color.LightSteelBlue
        Me.PictureBox29.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.PictureBox29.Cursor = System.Windows.Forms.Cursors.Hand
        Me.PictureBox29.Location = New System.Drawing.Point(660, 207)
        Me.PictureBox29.Name = "PictureBox29"
        Me.PictureBox29.Size = New System.Drawing.Size(20, 20)
        Me.ToolTip1.SetToolTip(Me.PictureBox29, "Move left (earlier)")
        '
        'PictureBox28
        '
        Me.PictureBox28.BackColor = System.Drawing.Color.LightSteelBlue
        Me.PictureBox28.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.PictureBox28.Cursor = System.Windows.Forms.Cursors.Hand
        Me.PictureBox28.Location = New System.Drawing.Point(682, 207)
        Me.PictureBox28.Name = "PictureBox28"
        Me.PictureBox28.Size = New System.Drawing.Size(20, 20)
        Me.ToolTip1.SetToolTip(Me.PictureBox28, "Move right (later)")
        '
        'PictureBox27
        '
        Me.PictureBox27.BackColor = System.Drawing.Color.Khaki
        Me.PictureBox27.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.PictureBox27.Cursor = System.Windows.Forms.Cursors.Hand
        Me.PictureBox27.Location = New System.Drawing.Point(704, 207)
        Me.PictureBox27.Name = "PictureBox27"
        Me.PictureBox27.Size = New System.Drawing.Size(20, 20)
        Me.ToolTip1.SetToolTip(Me.PictureBox27, "Rename")
        '
        'PictureBox30
        '
        Me.PictureBox30.BackColor = System.Drawing.Color.IndianRed
        Me.PictureBox30.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.PictureBox30.Cursor = System.Windows.Forms.Cursors.Hand
        Me.PictureBox30.Location = New System.Drawing.Point(726, 207)
        Me.PictureBox30.Name = "PictureBox30"
        Me.PictureBox30.Size = New System.Drawing.Size(20, 20)
        Me.ToolTip1.SetToolTip(Me.PictureBox30, "Delete")
        '
        'LblCom8
        '
        Me.LblCom8.BackColor = System.Drawing.Color.White
        Me.LblCom8.Font = New System.Drawing.Font("Tahoma", 6.75!, System.Drawing.FontStyle.Regular)
        Me.LblCom8.Location = New System.Drawing.Point(764, 168)
        Me.LblCom8.Name = "LblCom8"
        Me.LblCom8.Size = New System.Drawing.Size(80, 32)
        Me.LblCom8.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'PicCom8
        '
        Me.PicCom8.BackColor = System.Drawing.Color.White
        Me.PicCom8.Location = New System.Drawing.Point(774, 118)
        Me.PicCom8.Name = "PicCom8"
        Me.PicCom8.Size = New System.Drawing.Size(60, 45)
        Me.PicCom8.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        '
        'ClkImgCom8
        '
        Me.ClkImgCom8.BackColor = System.Drawing.Color.FromArgb(CType(CType(58, Byte), Integer), CType(CType(70, Byte), Integer), CType(CType(84, Byte), Integer))
        Me.ClkImgCom8.Image = CType(Form1Resources.GetObject("ClkImgCom5.Image"), System.Drawing.Image)
        Me.ClkImgCom8.Location = New System.Drawing.Point(760, 110)
        Me.ClkImgCom8.Name = "ClkImgCom8"
        Me.ClkImgCom8.Size = New System.Drawing.Size(88, 95)
        Me.ClkImgCom8.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.ClkImgCom8.Visible = False
        '
        'ImgCom8
        '
        Me.ImgCom8.BackColor = System.Drawing.Color.FromArgb(CType(CType(122, Byte), Integer), CType(CType(139, Byte), Integer), CType(CType(157, Byte), Integer))
        Me.ImgCom8.Image = CType(Form1Resources.GetObject("ImgCom5.Image"), System.Drawing.Image)
        Me.ImgCom8.Location = New System.Drawing.Point(760, 110)
        Me.ImgCom8.Name = "ImgCom8"
        Me.ImgCom8.Size = New System.Drawing.Size(88, 95)
        Me.ImgCom8.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        '
        'PictureBox93
        '
        Me.PictureBox93.BackColor = System.Drawing.Color.LightSteelBlue
        Me.PictureBox93.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.PictureBox93.Cursor = System.Windows.Forms.Cursors.Hand
        Me.PictureBox93.Location = New System.Drawing.Point(760, 207)
        Me.PictureBox93.Name = "PictureBox93"
        Me.PictureBox93.Size = New System.Drawing.Size(20, 20)
        Me.ToolTip1.SetToolTip(Me.PictureBox93, "Move left (earlier)")
        '
        'PictureBox92
        '
        Me.PictureBox92.BackColor = System.Drawing.Color.LightSteelBlue
        Me.PictureBox92.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.PictureBox92.Cursor = System.Windows.Forms.Cursors.Hand
        Me.PictureBox92.Location = New System.Drawing.Point(782, 207)
        Me.PictureBox92.Name = "PictureBox92"
        Me.PictureBox92.Size = New System.Drawing.Size(20, 20)
        Me.ToolTip1.SetToolTip(Me.PictureBox92, "Move right (later)")
        '
        'PictureBox91
        '
        Me.PictureBox91.BackColor = System.Drawing.Color.Khaki
        Me.PictureBox91.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.PictureBox91.Cursor = System.Windows.Forms.Cursors.Hand
        Me.PictureBox91.Location = New System.Drawing.Point(804, 207)
        Me.PictureBox91.Name = "PictureBox91"
        Me.PictureBox91.Size = New System.Drawing.Size(20, 20)
        Me.ToolTip1.SetToolTip(Me.PictureBox91, "Rename")
        '
        'PictureBox94
        '
        Me.PictureBox94.BackColor = System.Drawing.Color.IndianRed
        Me.PictureBox94.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.PictureBox94.Cursor = System.Windows.Forms.Cursors.Hand
        Me.PictureBox94.Location = New System.Drawing.Point(826, 207)
        Me.PictureBox94.Name = "PictureBox94"
        Me.PictureBox94.Size = New System.Drawing.Size(20, 20)
        Me.ToolTip1.SetToolTip(Me.PictureBox94, "Delete")
        '
        'LblCom9
        '
        Me.LblCom9.BackColor = System.Drawing.Color.White
        Me.LblCom9.Font = New System.Drawing.Font("Tahoma", 6.75!, System.Drawing.FontStyle.Regular)
        Me.LblCom9.Location = New System.Drawing.Point(864, 168)
        Me.LblCom9.Name = "LblCom9"
        Me.LblCom9.Size = New System.Drawing.Size(80, 32)
        Me.LblCom9.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'PicCom9
        '
        Me.PicCom9.BackColor = System.Drawing.Color.White
        Me.PicCom9.Location = New System.Drawing.Point(874, 118)
        Me.PicCom9.Name = "PicCom9"
        Me.PicCom9.Size = New System.Drawing.Size(60, 45)
        Me.PicCom9.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        '
        'ClkImgCom9
        '
        Me.ClkImgCom9.BackColor = System.Drawing.Color.FromArgb(CType(CType(58, Byte), Integer), CType(CType(70, Byte), Integer), CType(CType(84, Byte), Integer))
        Me.ClkImgCom9.Image = CType(Form1Resources.GetObject("ClkImgCom5.Image"), System.Drawing.Image)
        Me.ClkImgCom9.Location = New System.Drawing.Point(860, 110)
        Me.ClkImgCom9.Name = "ClkImgCom9"
        Me.ClkImgCom9.Size = New System.Drawing.Size(88, 95)
        Me.ClkImgCom9.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.ClkImgCom9.Visible = False
        '
        'ImgCom9
        '
        Me.ImgCom9.BackColor = System.Drawing.Color.FromArgb(CType(CType(122, Byte), Integer), CType(CType(139, Byte), Integer), CType(CType(157, Byte), Integer))
        Me.ImgCom9.Image = CType(Form1Resources.GetObject("ImgCom5.Image"), System.Drawing.Image)
        Me.ImgCom9.Location = New System.Drawing.Point(860, 110)
        Me.ImgCom9.Name = "ImgCom9"
        Me.ImgCom9.Size = New System.Drawing.Size(88, 95)
        Me.ImgCom9.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        '
        'PictureBox89
        '
        Me.PictureBox89.BackColor = System.Drawing.Color.LightSteelBlue
        Me.PictureBox89.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.PictureBox89.Cursor = System.Windows.Forms.Cursors.Hand
        Me.PictureBox89.Location = New System.Drawing.Point(860, 207)
        Me.PictureBox89.Name = "PictureBox89"
        Me.PictureBox89.Size = New System.Drawing.Size(20, 20)
        Me.ToolTip1.SetToolTip(Me.PictureBox89, "Move left (earlier)")
        '
        'PictureBox88
        '
        Me.PictureBox88.BackColor = System.Drawing.Color.LightSteelBlue
        Me.PictureBox88.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.PictureBox88.Cursor = System.Windows.Forms.Cursors.Hand
        Me.PictureBox88.Location = New System.Drawing.Point(882, 207)
        Me.PictureBox88.Name = "PictureBox88"
        Me.PictureBox88.Size = New System.Drawing.Size(20, 20)
        Me.ToolTip1.SetToolTip(Me.PictureBox88, "Move right (later)")
        '
        'PictureBox87
        '
        Me.PictureBox87.BackColor = System.Drawing.Color.Khaki
        Me.PictureBox87.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.PictureBox87.Cursor = System.Windows.Forms.Cursors.Hand
        Me.PictureBox87.Location = New System.Drawing.Point(904, 207)
        Me.PictureBox87.Name = "PictureBox87"
        Me.PictureBox87.Size = New System.Drawing.Size(20, 20)
        Me.ToolTip1.SetToolTip(Me.PictureBox87, "Rename")
        '
        'PictureBox90
        '
        Me.PictureBox90.BackColor = System.Drawing.Color.IndianRed
        Me.PictureBox90.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.PictureBox90.Cursor = System.Windows.Forms.Cursors.Hand
        Me.PictureBox90.Location = New System.Drawing.Point(926, 207)
        Me.PictureBox90.Name = "PictureBox90"
        Me.PictureBox90.Size = New System.Drawing.Size(20, 20)
        Me.ToolTip1.SetToolTip(Me.PictureBox90, "Delete")
        '
        'LblCom10
        '
        Me.LblCom10.BackColor = System.Drawing.Color.White
        Me.LblCom10.Font = New System.Drawing.Font("Tahoma", 6.75!, System.Drawing.FontStyle.Regular)
        Me.LblCom10.Location = New System.Drawing.Point(64, 293)
        Me.LblCom10.Name = "LblCom10"
        Me.LblCom10.Size = New System.Drawing.Size(80, 32)
        Me.LblCom10.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'PicCom10
        '
        Me.PicCom10.BackColor = System.Drawing.Color.White
        Me.PicCom10.Location = New System.Drawing.Point(74, 243)
        Me.PicCom10.Name = "PicCom10"
        Me.PicCom10.Size = New System.Drawing.Size(60, 45)
        Me.PicCom10.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        '
        'ClkImgCom10
        '
        Me.ClkImgCom10.BackColor = System.Drawing.Color.FromArgb(CType(CType(58, Byte), Integer), CType(CType(70, Byte), Integer), CType(CType(84, Byte), Integer))
        Me.ClkImgCom10.Image = CType(Form1Resources.GetObject("ClkImgCom5.Image"), System.Drawing.Image)
        Me.ClkImgCom10.Location = New System.Drawing.Point(60, 235)
        Me.ClkImgCom10.Name = "ClkImgCom10"
        Me.ClkImgCom10.Size = New System.Drawing.Size(88, 95)
        Me.ClkImgCom10.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.ClkImgCom10.Visible = False
        '
        'ImgCom10
        '
        Me.ImgCom10.BackColor = System.Drawing.Color.FromArgb(CType(CType(122, Byte), Integer), CType(CType(139, Byte), Integer), CType(CType(157, Byte), Integer))
        Me.ImgCom10.Image = CType(Form1Resources.GetObject("ImgCom5.Image"), System.Drawing.Image)
        Me.ImgCom10.Location = New System.Drawing.Point(60, 235)
        Me.ImgCom10.Name = "ImgCom10"
        Me.ImgCom10.Size = New System.Drawing.Size(88, 95)
        Me.ImgCom10.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        '
        'PictureBox85
        '
        Me.PictureBox85.BackColor = System.Drawing.Color.LightSteelBlue
        Me.PictureBox85.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.PictureBox85.Cursor = System.Windows.Forms.Cursors.Hand
        Me.PictureBox85.Location = New System.Drawing.Point(60, 332)
        Me.PictureBox85.Name = "PictureBox85"
        Me.PictureBox85.Size = New System.Drawing.Size(20, 20)
        Me.ToolTip1.SetToolTip(Me.PictureBox85, "Move left (earlier)")
        '
        'PictureBox84
        '
        Me.PictureBox84.BackColor = System.Drawing.Color.LightSteelBlue
        Me.PictureBox84.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.PictureBox84.Cursor = System.Windows.Forms.Cursors.Hand
        Me.PictureBox84.Location = New System.Drawing.Point(82, 332)
        Me.PictureBox84.Name = "PictureBox84"
        Me.PictureBox84.Size = New System.Drawing.Size(20, 20)
        Me.ToolTip1.SetToolTip(Me.PictureBox84, "Move right (later)")
        '
        'PictureBox83
        '
        Me.PictureBox83.BackColor = System.Drawing.Color.Khaki
        Me.PictureBox83.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.PictureBox83.Cursor = System.Windows.Forms.Cursors.Hand
        Me.PictureBox83.Location = New System.Drawing.Point(104, 332)
        Me.PictureBox83.Name = "PictureBox83"
        Me.PictureBox83.Size = New System.Drawing.Size(20, 20)
        Me.ToolTip1.SetToolTip(Me.PictureBox83, "Rename")
        '
        'PictureBox86
        '
        Me.PictureBox86.BackColor = System.Drawing.Color.IndianRed
        Me.PictureBox86.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.PictureBox86.Cursor = System.Windows.Forms.Cursors.Hand
        Me.PictureBox86.Location = New System.Drawing.Point(126, 332)
        Me.PictureBox86.Name = "PictureBox86"
        Me.PictureBox86.Size = New System.Drawing.Size(20, 20)
        Me.ToolTip1.SetToolTip(Me.PictureBox86, "Delete")
        '
        'LblCom11
        '
        Me.LblCom11.BackColor = System.Drawing.Color.White
        Me.LblCom11.Font = New System.Drawing.Font("Tahoma", 6.75!, System.Drawing.FontStyle.Regular)
        Me.LblCom11.Location = New System.Drawing.Point(164, 293)
        Me.LblCom11.Name = "LblCom11"
        Me.LblCom11.Size = New System.Drawing.Size(80, 32)
        Me.LblCom11.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'PicCom11
        '
        Me.PicCom11.BackColor = System.Drawing.Color.White
        Me.PicCom11.Location = New System.Drawing.Point(174, 243)
        Me.PicCom11.Name = "PicCom11"
        Me.PicCom11.Size = New System.Drawing.Size(60, 45)
        Me.PicCom11.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        '
        'ClkImgCom11
        '
        Me.ClkImgCom11.BackColor = System.Drawing.Color.FromArgb(CType(CType(58, Byte), Integer), CType(CType(70, Byte), Integer), CType(CType(84, Byte), Integer))
        Me.ClkImgCom11.Image = CType(Form1Resources.GetObject("ClkImgCom5.Image"), System.Drawing.Image)
        Me.ClkImgCom11.Location = New System.Drawing.Point(160, 235)
        Me.ClkImgCom11.Name = "ClkImgCom11"
        Me.ClkImgCom11.Size = New System.Drawing.Size(88, 95)
        Me.ClkImgCom11.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.ClkImgCom11.Visible = False
        '
        'ImgCom11
        '
        Me.ImgCom11.BackColor = System.Drawing.Color.FromArgb(CType(CType(122, Byte), Integer), CType(CType(139, Byte), Integer), CType(CType(157, Byte), Integer))
        Me.ImgCom11.Image = CType(Form1Resources.GetObject("ImgCom5.Image"), System.Drawing.Image)
        Me.ImgCom11.Location = New System.Drawing.Point(160, 235)
        Me.ImgCom11.Name = "ImgCom11"
        Me.ImgCom11.Size = New System.Drawing.Size(88, 95)
        Me.ImgCom11.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        '
        'PictureBox81
        '
        Me.PictureBox81.BackColor = System.Drawing.Color.LightSteelBlue
        Me.PictureBox81.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.PictureBox81.Cursor = System.Windows.Forms.Cursors.Hand
        Me.PictureBox81.Location = New System.Drawing.Point(160, 332)
        Me.PictureBox81.Name = "PictureBox81"
        Me.PictureBox81.Size = New System.Drawing.Size(20, 20)
        Me.ToolTip1.SetToolTip(Me.PictureBox81, "Move left (earlier)")
        '
        'PictureBox80
        '
        Me.PictureBox80.BackColor = System.Drawing.Color.LightSteelBlue
        Me.PictureBox80.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.PictureBox80.Cursor = System.Windows.Forms.Cursors.Hand
        Me.PictureBox80.Location = New System.Drawing.Point(182, 332)
        Me.PictureBox80.Name = "PictureBox80"
        Me.PictureBox80.Size = New System.Drawing.Size(20, 20)
        Me.ToolTip1.SetToolTip(Me.PictureBox80, "Move right (later)")
        '
        'PictureBox79
        '
        Me.PictureBox79.BackColor = System.Drawing.Color.Khaki
        Me.PictureBox79.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.PictureBox79.Cursor = System.Windows.Forms.Cursors.Hand
        Me.PictureBox79.Location = New System.Drawing.Point(204, 332)
        Me.PictureBox79.Name = "PictureBox79"
        Me.PictureBox79.Size = New System.Drawing.Size(20, 20)
        Me.ToolTip1.SetToolTip(Me.PictureBox79, "Rename")
        '
        'PictureBox82
        '
        Me.PictureBox82.BackColor = System.Drawing.Color.IndianRed
        Me.PictureBox82.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.PictureBox82.Cursor = System.Windows.Forms.Cursors.Hand
        Me.PictureBox82.Location = New System.Drawing.Point(226, 332)
        Me.PictureBox82.Name = "PictureBox82"
        Me.PictureBox82.Size = New System.Drawing.Size(20, 20)
        Me.ToolTip1.SetToolTip(Me.PictureBox82, "Delete")
        '
        'LblCom12
        '
        Me.LblCom12.BackColor = System.Drawing.Color.White
        Me.LblCom12.Font = New System.Drawing.Font("Tahoma", 6.75!, System.Drawing.FontStyle.Regular)
        Me.LblCom12.Location = New System.Drawing.Point(264, 293)
        Me.LblCom12.Name = "LblCom12"
        Me.LblCom12.Size = New System.Drawing.Size(80, 32)
        Me.LblCom12.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'PicCom12
        '
        Me.PicCom12.BackColor = System.Drawing.Color.White
        Me.PicCom12.Location = New System.Drawing.Point(274, 243)
        Me.PicCom12.Name = "PicCom12"
        Me.PicCom12.Size = New System.Drawing.Size(60, 45)
        Me.PicCom12.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        '
        'ClkImgCom12
        '
        Me.ClkImgCom12.BackColor = System.Drawing.Color.FromArgb(CType(CType(58, Byte), Integer), CType(CType(70, Byte), Integer), CType(CType(84, Byte), Integer))
        Me.ClkImgCom12.Image = CType(Form1Resources.GetObject("ClkImgCom5.Image"), System.Drawing.Image)
        Me.ClkImgCom12.Location = New System.Drawing.Point(260, 235)
        Me.ClkImgCom12.Name = "ClkImgCom12"
        Me.ClkImgCom12.Size = New System.Drawing.Size(88, 95)
        Me.ClkImgCom12.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.ClkImgCom12.Visible = False
        '
        'ImgCom12
        '
        Me.ImgCom12.BackColor = System.Drawing.Color.FromArgb(CType(CType(122, Byte), Integer), CType(CType(139, Byte), Integer), CType(CType(157, Byte), Integer))
        Me.ImgCom12.Image = CType(Form1Resources.GetObject("ImgCom5.Image"), System.Drawing.Image)
        Me.ImgCom12.Location = New System.Drawing.Point(260, 235)
        Me.ImgCom12.Name = "ImgCom12"
        Me.ImgCom12.Size = New System.Drawing.Size(88, 95)
        Me.ImgCom12.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        '
        'PictureBox77
        '
        Me.PictureBox77.BackColor = System.Drawing.Color.LightSteelBlue
        Me.PictureBox77.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.PictureBox77.Cursor = System.Windows.Forms.Cursors.Hand
        Me.PictureBox77.Location = New System.Drawing.Point(260, 332)
        Me.PictureBox77.Name = "PictureBox77"
        Me.PictureBox77.Size = New System.Drawing.Size(20, 20)
        Me.ToolTip1.SetToolTip(Me.PictureBox77, "Move left (earlier)")
        '
        'PictureBox76
        '
        Me.PictureBox76.BackColor = System.Drawing.Color.LightSteelBlue
        Me.PictureBox76.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.PictureBox76.Cursor = System.Windows.Forms.Cursors.Hand
        Me.PictureBox76.Location = New System.Drawing.Point(282, 332)
        Me.PictureBox76.Name = "PictureBox76"
        Me.PictureBox76.Size = New System.Drawing.Size(20, 20)
        Me.ToolTip1.SetToolTip(Me.PictureBox76, "Move right (later)")
        '
        'PictureBox75
        '
        Me.PictureBox75.BackColor = System.Drawing.Color.Khaki
        Me.PictureBox75.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.PictureBox75.Cursor = System.Windows.Forms.Cursors.Hand
        Me.PictureBox75.Location = New System.Drawing.Point(304, 332)
        Me.PictureBox75.Name = "PictureBox75"
        Me.PictureBox75.Size = New System.Drawing.Size(20, 20)
        Me.ToolTip1.SetToolTip(Me.PictureBox75, "Rename")
        '
        'PictureBox78
        '
        Me.PictureBox78.BackColor = System.Drawing.Color.IndianRed
        Me.PictureBox78.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.PictureBox78.Cursor = System.Windows.Forms.Cursors.Hand
        Me.PictureBox78.Location = New System.Drawing.Point(326, 332)
        Me.PictureBox78.Name = "PictureBox78"
        Me.PictureBox78.Size = New System.Drawing.Size(20, 20)
        Me.ToolTip1.SetToolTip(Me.PictureBox78, "Delete")
        '
        'LblCom13
        '
        Me.LblCom13.BackColor = System.Drawing.Color.White
        Me.LblCom13.Font = New System.Drawing.Font("Tahoma", 6.75!, System.Drawing.FontStyle.Regular)
        Me.LblCom13.Location = New System.Drawing.Point(364, 293)
        Me.LblCom13.Name = "LblCom13"
        Me.LblCom13.Size = New System.Drawing.Size(80, 32)
        Me.LblCom13.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'PicCom13
        '
        Me.PicCom13.BackColor = System.Drawing.Color.White
        Me.PicCom13.Location = New System.Drawing.Point(374, 243)
        Me.PicCom13.Name = "PicCom13"
        Me.PicCom13.Size = New System.Drawing.Size(60, 45)
        Me.PicCom13.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        '
        'ClkImgCom13
        '
        Me.ClkImgCom13.BackColor = System.Drawing.Color.FromArgb(CType(CType(58, Byte), Integer), CType(CType(70, Byte), Integer), CType(CType(84, Byte), Integer))
        Me.ClkImgCom13.Image = CType(Form1Resources.GetObject("ClkImgCom5.Image"), System.Drawing.Image)
        Me.ClkImgCom13.Location = New System.Drawing.Point(360, 235)
        Me.ClkImgCom13.Name = "ClkImgCom13"
        Me.ClkImgCom13.Size = New System.Drawing.Size(88, 95)
        Me.ClkImgCom13.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.ClkImgCom13.Visible = False
        '
        'ImgCom13
        '
        Me.ImgCom13.BackColor = System.Drawing.Color.FromArgb(CType(CType(122, Byte), Integer), CType(CType(139, Byte), Integer), CType(CType(157, Byte), Integer))
        Me.ImgCom13.Image = CType(Form1Resources.GetObject("ImgCom5.Image"), System.Drawing.Image)
        Me.ImgCom13.Location = New System.Drawing.Point(360, 235)
        Me.ImgCom13.Name = "ImgCom13"
        Me.ImgCom13.Size = New System.Drawing.Size(88, 95)
        Me.ImgCom13.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        '
        'PictureBox73
        '
        Me.PictureBox73.BackColor = System.Drawing.Color.LightSteelBlue
        Me.PictureBox73.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.PictureBox73.Cursor = System.Windows.Forms.Cursors.Hand
        Me.PictureBox73.Location = New System.Drawing.Point(360, 332)
        Me.PictureBox73.Name = "PictureBox73"
        Me.PictureBox73.Size = New System.Drawing.Size(20, 20)
        Me.ToolTip1.SetToolTip(Me.PictureBox73, "Move left (earlier)")
        '
        'PictureBox72
        '
        Me.PictureBox72.BackColor = System.Drawing.Color.LightSteelBlue
        Me.PictureBox72.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.PictureBox72.Cursor = System.Windows.Forms.Cursors.Hand
        Me.PictureBox72.Location = New System.Drawing.Point(382, 332)
        Me.PictureBox72.Name = "PictureBox72"
        Me.PictureBox72.Size = New System.Drawing.Size(20, 20)
        Me.ToolTip1.SetToolTip(Me.PictureBox72, "Move right (later)")
        '
        'PictureBox71
        '
        Me.PictureBox71.BackColor = System.Drawing.Color.Khaki
        Me.PictureBox71.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.PictureBox71.Cursor = System.Windows.Forms.Cursors.Hand
        Me.PictureBox71.Location = New System.Drawing.Point(404, 332)
        Me.PictureBox71.Name = "PictureBox71"
        Me.PictureBox71.Size = New System.Drawing.Size(20, 20)
        Me.ToolTip1.SetToolTip(Me.PictureBox71, "Rename")
        '
        'PictureBox74
        '
        Me.PictureBox74.BackColor = System.Drawing.Color.IndianRed
        Me.PictureBox74.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.PictureBox74.Cursor = System.Windows.Forms.Cursors.Hand
        Me.PictureBox74.Location = New System.Drawing.Point(426, 332)
        Me.PictureBox74.Name = "PictureBox74"
        Me.PictureBox74.Size = New System.Drawing.Size(20, 20)
        Me.ToolTip1.SetToolTip(Me.PictureBox74, "Delete")
        '
        'LblCom14
        '
        Me.LblCom14.BackColor = System.Drawing.Color.White
        Me.LblCom14.Font = New System.Drawing.Font("Tahoma", 6.75!, System.Drawing.FontStyle.Regular)
        Me.LblCom14.Location = New System.Drawing.Point(464, 293)
        Me.LblCom14.Name = "LblCom14"
        Me.LblCom14.Size = New System.Drawing.Size(80, 32)
        Me.LblCom14.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'PicCom14
        '
        Me.PicCom14.BackColor = System.Drawing.Color.White
        Me.PicCom14.Location = New System.Drawing.Point(474, 243)
        Me.PicCom14.Name = "PicCom14"
        Me.PicCom14.Size = New System.Drawing.Size(60, 45)
        Me.PicCom14.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        '
        'ClkImgCom14
        '
        Me.ClkImgCom14.BackColor = System.Drawing.Color.FromArgb(CType(CType(58, Byte), Integer), CType(CType(70, Byte), Integer), CType(CType(84, Byte), Integer))
        Me.ClkImgCom14.Image = CType(Form1Resources.GetObject("ClkImgCom5.Image"), System.Drawing.Image)
        Me.ClkImgCom14.Location = New System.Drawing.Point(460, 235)
        Me.ClkImgCom14.Name = "ClkImgCom14"
        Me.ClkImgCom14.Size = New System.Drawing.Size(88, 95)
        Me.ClkImgCom14.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.ClkImgCom14.Visible = False
        '
        'ImgCom14
        '
        Me.ImgCom14.BackColor = System.Drawing.Color.FromArgb(CType(CType(122, Byte), Integer), CType(CType(139, Byte), Integer), CType(CType(157, Byte), Integer))
        Me.ImgCom14.Image = CType(Form1Resources.GetObject("ImgCom5.Image"), System.Drawing.Image)
        Me.ImgCom14.Location = New System.Drawing.Point(460, 235)
        Me.ImgCom14.Name = "ImgCom14"
        Me.ImgCom14.Size = New System.Drawing.Size(88, 95)
        Me.ImgCom14.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        '
        'PictureBox69
        '
        Me.PictureBox69.BackColor = System.Drawing.Color.LightSteelBlue
        Me.PictureBox69.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.PictureBox69.Cursor = System.Windows.Forms.Cursors.Hand
        Me.PictureBox69.Location = New System.Drawing.Point(460, 332)
        Me.PictureBox69.Name = "PictureBox69"
        Me.PictureBox69.Size = New System.Drawing.Size(20, 20)
        Me.ToolTip1.SetToolTip(Me.PictureBox69, "Move left (earlier)")
        '
        'PictureBox68
        '
        Me.PictureBox68.BackColor = System.Drawing.Color.LightSteelBlue
        Me.PictureBox68.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.PictureBox68.Cursor = System.Windows.Forms.Cursors.Hand
        Me.PictureBox68.Location = New System.Drawing.Point(482, 332)
        Me.PictureBox68.Name = "PictureBox68"
        Me.PictureBox68.Size = New System.Drawing.Size(20, 20)
        Me.ToolTip1.SetToolTip(Me.PictureBox68, "Move right (later)")
        '
        'PictureBox67
        '
        Me.PictureBox67.BackColor = System.Drawing.Color.Khaki
        Me.PictureBox67.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.PictureBox67.Cursor = System.Windows.Forms.Cursors.Hand
        Me.PictureBox67.Location = New System.Drawing.Point(504, 332)
        Me.PictureBox67.Name = "PictureBox67"
        Me.PictureBox67.Size = New System.Drawing.Size(20, 20)
        Me.ToolTip1.SetToolTip(Me.PictureBox67, "Rename")
        '
        'PictureBox70
        '
        Me.PictureBox70.BackColor = System.Drawing.Color.IndianRed
        Me.PictureBox70.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.PictureBox70.Cursor = System.Windows.Forms.Cursors.Hand
        Me.PictureBox70.Location = New System.Drawing.Point(526, 332)
        Me.PictureBox70.Name = "PictureBox70"
        Me.PictureBox70.Size = New System.Drawing.Size(20, 20)
        Me.ToolTip1.SetToolTip(Me.PictureBox70, "Delete")
        '
        'LblCom15
        '
        Me.LblCom15.BackColor = System.Drawing.Color.White
        Me.LblCom15.Font = New System.Drawing.Font("Tahoma", 6.75!, System.Drawing.FontStyle.Regular)
        Me.LblCom15.Location = New System.Drawing.Point(564, 293)
        Me.LblCom15.Name = "LblCom15"
        Me.LblCom15.Size = New System.Drawing.Size(80, 32)
        Me.LblCom15.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'PicCom15
        '
        Me.PicCom15.BackColor = System.Drawing.Color.White
        Me.PicCom15.Location = New System.Drawing.Point(574, 243)
        Me.PicCom15.Name = "PicCom15"
        Me.PicCom15.Size = New System.Drawing.Size(60, 45)
        Me.PicCom15.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        '
        'ClkImgCom15
        '
        Me.ClkImgCom15.BackColor = System.Drawing.Color.FromArgb(CType(CType(58, Byte), Integer), CType(CType(70, Byte), Integer), CType(CType(84, Byte), Integer))
        Me.ClkImgCom15.Image = CType(Form1Resources.GetObject("ClkImgCom5.Image"), System.Drawing.Image)
        Me.ClkImgCom15.Location = New System.Drawing.Point(560, 235)
        Me.ClkImgCom15.Name = "ClkImgCom15"
        Me.ClkImgCom15.Size = New System.Drawing.Size(88, 95)
        Me.ClkImgCom15.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.ClkImgCom15.Visible = False
        '
        'ImgCom15
        '
        Me.ImgCom15.BackColor = System.Drawing.Color.FromArgb(CType(CType(122, Byte), Integer), CType(CType(139, Byte), Integer), CType(CType(157, Byte), Integer))
        Me.ImgCom15.Image = CType(Form1Resources.GetObject("ImgCom5.Image"), System.Drawing.Image)
        Me.ImgCom15.Location = New System.Drawing.Point(560, 235)
        Me.ImgCom15.Name = "ImgCom15"
        Me.ImgCom15.Size = New System.Drawing.Size(88, 95)
        Me.ImgCom15.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        '
        'PictureBox130
        '
        Me.PictureBox130.BackColor = System.Drawing.Color.LightSteelBlue
        Me.PictureBox130.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.PictureBox130.Cursor = System.Windows.Forms.Cursors.Hand
        Me.PictureBox130.Location = New System.Drawing.Point(560, 332)
        Me.PictureBox130.Name = "PictureBox130"
        Me.PictureBox130.Size = New System.Drawing.Size(20, 20)
        Me.ToolTip1.SetToolTip(Me.PictureBox130, "Move left (earlier)")
        '
        'PictureBox129
        '
        Me.PictureBox129.BackColor = System.Drawing.Color.LightSteelBlue
        Me.PictureBox129.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.PictureBox129.Cursor = System.Windows.Forms.Cursors.Hand
        Me.PictureBox129.Location = New System.Drawing.Point(582, 332)
        Me.PictureBox129.Name = "PictureBox129"
        Me.PictureBox129.Size = New System.Drawing.Size(20, 20)
        Me.ToolTip1.SetToolTip(Me.PictureBox129, "Move right (later)")
        '
        'PictureBox128
        '
        Me.PictureBox128.BackColor = System.Drawing.Color.Khaki
        Me.PictureBox128.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.PictureBox128.Cursor = System.Windows.Forms.Cursors.Hand
        Me.PictureBox128.Location = New System.Drawing.Point(604, 332)
        Me.PictureBox128.Name = "PictureBox128"
        Me.PictureBox128.Size = New System.Drawing.Size(20, 20)
        Me.ToolTip1.SetToolTip(Me.PictureBox128, "Rename")
        '
        'PictureBox131
        '
        Me.PictureBox131.BackColor = System.Drawing.Color.IndianRed
        Me.PictureBox131.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.PictureBox131.Cursor = System.Windows.Forms.Cursors.Hand
        Me.PictureBox131.Location = New System.Drawing.Point(626, 332)
        Me.PictureBox131.Name = "PictureBox131"
        Me.PictureBox131.Size = New System.Drawing.Size(20, 20)
        Me.ToolTip1.SetToolTip(Me.PictureBox131, "Delete")
        '
        'LblCom16
        '
        Me.LblCom16.BackColor = System.Drawing.Color.White
        Me.LblCom16.Font = New System.Drawing.Font("Tahoma", 6.75!, System.Drawing.FontStyle.Regular)
        Me.LblCom16.Location = New System.Drawing.Point(664, 293)
        Me.LblCom16.Name = "LblCom16"
        Me.LblCom16.Size = New System.Drawing.Size(80, 32)
        Me.LblCom16.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'PicCom16
        '
        Me.PicCom16.BackColor = System.Drawing.Color.White
        Me.PicCom16.Location = New System.Drawing.Point(674, 243)
        Me.PicCom16.Name = "PicCom16"
        Me.PicCom16.Size = New System.Drawing.Size(60, 45)
        Me.PicCom16.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        '
        'ClkImgCom16
        '
        Me.ClkImgCom16.BackColor = System.Drawing.Color.FromArgb(CType(CType(58, Byte), Integer), CType(CType(70, Byte), Integer), CType(CType(84, Byte), Integer))
        Me.ClkImgCom16.Image = CType(Form1Resources.GetObject("ClkImgCom5.Image"), System.Drawing.Image)
        Me.ClkImgCom16.Location = New System.Drawing.Point(660, 235)
        Me.ClkImgCom16.Name = "ClkImgCom16"
        Me.ClkImgCom16.Size = New System.Drawing.Size(88, 95)
        Me.ClkImgCom16.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.ClkImgCom16.Visible = False
        '
        'ImgCom16
        '
        Me.ImgCom16.BackColor = System.Drawing.Color.FromArgb(CType(CType(122, Byte), Integer), CType(CType(139, Byte), Integer), CType(CType(157, Byte), Integer))
        Me.ImgCom16.Image = CType(Form1Resources.GetObject("ImgCom5.Image"), System.Drawing.Image)
        Me.ImgCom16.Location = New System.Drawing.Point(660, 235)
        Me.ImgCom16.Name = "ImgCom16"
        Me.ImgCom16.Size = New System.Drawing.Size(88, 95)
        Me.ImgCom16.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        '
        'PictureBox126
        '
        Me.PictureBox126.BackColor = System.Drawing.Color.LightSteelBlue
        Me.PictureBox126.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.PictureBox126.Cursor = System.Windows.Forms.Cursors.Hand
        Me.PictureBox126.Location = New System.Drawing.Point(660, 332)
        Me.PictureBox126.Name = "PictureBox126"
        Me.PictureBox126.Size = New System.Drawing.Size(20, 20)
        Me.ToolTip1.SetToolTip(Me.PictureBox126, "Move left (earlier)")
        '
        'PictureBox125
        '
        Me.PictureBox125.BackColor = System.Drawing.Color.LightSteelBlue
        Me.PictureBox125.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.PictureBox125.Cursor = System.Windows.Forms.Cursors.Hand
        Me.PictureBox125.Location = New System.Drawing.Point(682, 332)
        Me.PictureBox125.Name = "PictureBox125"
        Me.PictureBox125.Size = New System.Drawing.Size(20, 20)
        Me.ToolTip1.SetToolTip(Me.PictureBox125, "Move right (later)")
        '
        'PictureBox124
        '
        Me.PictureBox124.BackColor = System.Drawing.Color.Khaki
        Me.PictureBox124.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.PictureBox124.Cursor = System.Windows.Forms.Cursors.Hand
        Me.PictureBox124.Location = New System.Drawing.Point(704, 332)
        Me.PictureBox124.Name = "PictureBox124"
        Me.PictureBox124.Size = New System.Drawing.Size(20, 20)
        Me.ToolTip1.SetToolTip(Me.PictureBox124, "Rename")
        '
        'PictureBox127
        '
        Me.PictureBox127.BackColor = System.Drawing.Color.IndianRed
        Me.PictureBox127.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.PictureBox127.Cursor = System.Windows.Forms.Cursors.Hand
        Me.PictureBox127.Location = New System.Drawing.Point(726, 332)
        Me.PictureBox127.Name = "PictureBox127"
        Me.PictureBox127.Size = New System.Drawing.Size(20, 20)
        Me.ToolTip1.SetToolTip(Me.PictureBox127, "Delete")
        '
        'LblCom17
        '
        Me.LblCom17.BackColor = System.Drawing.Color.White
        Me.LblCom17.Font = New System.Drawing.Font("Tahoma", 6.75!, System.Drawing.FontStyle.Regular)
        Me.LblCom17.Location = New System.Drawing.Point(764, 293)
        Me.LblCom17.Name = "LblCom17"
        Me.LblCom17.Size = New System.Drawing.Size(80, 32)
        Me.LblCom17.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'PicCom17
        '
        Me.PicCom17.BackColor = System.Drawing.Color.White
        Me.PicCom17.Location = New System.Drawing.Point(774, 243)
        Me.PicCom17.Name = "PicCom17"
        Me.PicCom17.Size = New System.Drawing.Size(60, 45)
        Me.PicCom17.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        '
        'ClkImgCom17
        '
        Me.ClkImgCom17.BackColor = System.Drawing.Color.FromArgb(CType(CType(58, Byte), Integer), CType(CType(70, Byte), Integer), CType(CType(84, Byte), Integer))
        Me.ClkImgCom17.Image = CType(Form1Resources.GetObject("ClkImgCom5.Image"), System.Drawing.Image)
        Me.ClkImgCom17.Location = New System.Drawing.Point(760, 235)
        Me.ClkImgCom17.Name = "ClkImgCom17"
        Me.ClkImgCom17.Size = New System.Drawing.Size(88, 95)
        Me.ClkImgCom17.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.ClkImgCom17.Visible = False
        '
        'ImgCom17
        '
        Me.ImgCom17.BackColor = System.Drawing.Color.FromArgb(CType(CType(122, Byte), Integer), CType(CType(139, Byte), Integer), CType(CType(157, Byte), Integer))
        Me.ImgCom17.Image = CType(Form1Resources.GetObject("ImgCom5.Image"), System.Drawing.Image)
        Me.ImgCom17.Location = New System.Drawing.Point(760, 235)
        Me.ImgCom17.Name = "ImgCom17"
        Me.ImgCom17.Size = New System.Drawing.Size(88, 95)
        Me.ImgCom17.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        '
        'PictureBox122
        '
        Me.PictureBox122.BackColor = System.Drawing.Color.LightSteelBlue
        Me.PictureBox122.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.PictureBox122.Cursor = System.Windows.Forms.Cursors.Hand
        Me.PictureBox122.Location = New System.Drawing.Point(760, 332)
        Me.PictureBox122.Name = "PictureBox122"
        Me.PictureBox122.Size = New System.Drawing.Size(20, 20)
        Me.ToolTip1.SetToolTip(Me.PictureBox122, "Move left (earlier)")
        '
        'PictureBox121
        '
        Me.PictureBox121.BackColor = System.Drawing.Color.LightSteelBlue
        Me.PictureBox121.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.PictureBox121.Cursor = System.Windows.Forms.Cursors.Hand
        Me.PictureBox121.Location = New System.Drawing.Point(782, 332)
        Me.PictureBox121.Name = "PictureBox121"
        Me.PictureBox121.Size = New System.Drawing.Size(20, 20)
        Me.ToolTip1.SetToolTip(Me.PictureBox121, "Move right (later)")
        '
        'PictureBox120
        '
        Me.PictureBox120.BackColor = System.Drawing.Color.Khaki
        Me.PictureBox120.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.PictureBox120.Cursor = System.Windows.Forms.Cursors.Hand
        Me.PictureBox120.Location = New System.Drawing.Point(804, 332)
        Me.PictureBox120.Name = "PictureBox120"
        Me.PictureBox120.Size = New System.Drawing.Size(20, 20)
        Me.ToolTip1.SetToolTip(Me.PictureBox120, "Rename")
        '
        'PictureBox123
        '
        Me.PictureBox123.BackColor = System.Drawing.Color.IndianRed
        Me.PictureBox123.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.PictureBox123.Cursor = System.Windows.Forms.Cursors.Hand
        Me.PictureBox123.Location = New System.Drawing.Point(826, 332)
        Me.PictureBox123.Name = "PictureBox123"
        Me.PictureBox123.Size = New System.Drawing.Size(20, 20)
        Me.ToolTip1.SetToolTip(Me.PictureBox123, "Delete")
        '
        'ClkImgCom72
        '
        Me.ClkImgCom72.BackColor = System.Drawing.Color.FromArgb(CType(CType(58, Byte), Integer), CType(CType(70, Byte), Integer), CType(CType(84, Byte), Integer))
        Me.ClkImgCom72.Location = New System.Drawing.Point(8, 200)
        Me.ClkImgCom72.Name = "ClkImgCom72"
        Me.ClkImgCom72.Size = New System.Drawing.Size(46, 39)
        Me.ClkImgCom72.Visible = False
        '
        'ImgCom72
        '
        Me.ImgCom72.BackColor = System.Drawing.Color.FromArgb(CType(CType(58, Byte), Integer), CType(CType(70, Byte), Integer), CType(CType(84, Byte), Integer))
        Me.ImgCom72.Cursor = System.Windows.Forms.Cursors.Hand
        Me.ImgCom72.Image = CType(Form1Resources.GetObject("Button15.BackgroundImage"), System.Drawing.Image)
        Me.ImgCom72.Location = New System.Drawing.Point(8, 200)
        Me.ImgCom72.Name = "ImgCom72"
        Me.ImgCom72.Size = New System.Drawing.Size(46, 39)
        Me.ImgCom72.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.ToolTip1.SetToolTip(Me.ImgCom72, "Previous page")
        '
        'ClkImgCom73
        '
        Me.ClkImgCom73.BackColor = System.Drawing.Color.FromArgb(CType(CType(58, Byte), Integer), CType(CType(70, Byte), Integer), CType(CType(84, Byte), Integer))
        Me.ClkImgCom73.Location = New System.Drawing.Point(962, 200)
        Me.ClkImgCom73.Name = "ClkImgCom73"
        Me.ClkImgCom73.Size = New System.Drawing.Size(46, 39)
        Me.ClkImgCom73.Visible = False
        '
        'ImgCom73
        '
        Me.ImgCom73.BackColor = System.Drawing.Color.FromArgb(CType(CType(58, Byte), Integer), CType(CType(70, Byte), Integer), CType(CType(84, Byte), Integer))
        Me.ImgCom73.Cursor = System.Windows.Forms.Cursors.Hand
        Me.ImgCom73.Image = CType(Form1Resources.GetObject("Button16.BackgroundImage"), System.Drawing.Image)
        Me.ImgCom73.Location = New System.Drawing.Point(962, 200)
        Me.ImgCom73.Name = "ImgCom73"
        Me.ImgCom73.Size = New System.Drawing.Size(46, 39)
        Me.ImgCom73.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.ToolTip1.SetToolTip(Me.ImgCom73, "Next page")
        '
        'PictureBox1
        '
        Me.PictureBox1.Image = CType(Form1Resources.GetObject("PictureBox1.Image"), System.Drawing.Image)
        Me.PictureBox1.Location = New System.Drawing.Point(620, 376)
        Me.PictureBox1.Name = "PictureBox1"
        Me.PictureBox1.Size = New System.Drawing.Size(73, 60)
        Me.PictureBox1.Visible = False
        '
        'PictureBox2
        '
        Me.PictureBox2.Image = CType(Form1Resources.GetObject("PictureBox2.Image"), System.Drawing.Image)
        Me.PictureBox2.Location = New System.Drawing.Point(700, 376)
        Me.PictureBox2.Name = "PictureBox2"
        Me.PictureBox2.Size = New System.Drawing.Size(73, 60)
        Me.PictureBox2.Visible = False
        '
        'Form37
        '
        Me.BackColor = System.Drawing.Color.FromArgb(CType(CType(229, Byte), Integer), CType(CType(236, Byte), Integer), CType(CType(244, Byte), Integer))
        'The caption and border are set before ClientSize: Mono sizes the window for the caption it has then
        Me.ControlBox = False
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Text = "Quick Menu Buttons"
        Me.ClientSize = New System.Drawing.Size(1016, 446)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.Text1)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.Text18)
        Me.Controls.Add(Me.Button1)
        Me.Controls.Add(Me.Button5)
        Me.Controls.Add(Me.Button6)
        Me.Controls.Add(Me.Button3)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.Button15)
        Me.Controls.Add(Me.Button17)
        Me.Controls.Add(Me.PictureBox33)
        Me.Controls.Add(Me.PictureBox32)
        Me.Controls.Add(Me.PictureBox31)
        Me.Controls.Add(Me.PictureBox34)
        Me.Controls.Add(Me.Button18)
        Me.Controls.Add(Me.PictureBox37)
        Me.Controls.Add(Me.PictureBox36)
        Me.Controls.Add(Me.PictureBox35)
        Me.Controls.Add(Me.PictureBox38)
        Me.Controls.Add(Me.Button19)
        Me.Controls.Add(Me.PictureBox41)
        Me.Controls.Add(Me.PictureBox40)
        Me.Controls.Add(Me.PictureBox39)
        Me.Controls.Add(Me.PictureBox42)
        Me.Controls.Add(Me.Button20)
        Me.Controls.Add(Me.PictureBox45)
        Me.Controls.Add(Me.PictureBox44)
        Me.Controls.Add(Me.PictureBox43)
        Me.Controls.Add(Me.PictureBox46)
        Me.Controls.Add(Me.Button21)
        Me.Controls.Add(Me.PictureBox49)
        Me.Controls.Add(Me.PictureBox48)
        Me.Controls.Add(Me.PictureBox47)
        Me.Controls.Add(Me.PictureBox50)
        Me.Controls.Add(Me.Button22)
        Me.Controls.Add(Me.PictureBox53)
        Me.Controls.Add(Me.PictureBox52)
        Me.Controls.Add(Me.PictureBox51)
        Me.Controls.Add(Me.PictureBox54)
        Me.Controls.Add(Me.Button23)
        Me.Controls.Add(Me.PictureBox57)
        Me.Controls.Add(Me.PictureBox56)
        Me.Controls.Add(Me.PictureBox55)
        Me.Controls.Add(Me.PictureBox58)
        Me.Controls.Add(Me.Button24)
        Me.Controls.Add(Me.PictureBox61)
        Me.Controls.Add(Me.PictureBox60)
        Me.Controls.Add(Me.PictureBox59)
        Me.Controls.Add(Me.PictureBox62)
        Me.Controls.Add(Me.Button16)
        Me.Controls.Add(Me.LblCom1)
        Me.Controls.Add(Me.PicCom1)
        Me.Controls.Add(Me.ClkImgCom1)
        Me.Controls.Add(Me.ImgCom1)
        Me.Controls.Add(Me.PictureBox4)
        Me.Controls.Add(Me.PictureBox5)
        Me.Controls.Add(Me.PictureBox6)
        Me.Controls.Add(Me.PictureBox3)
        Me.Controls.Add(Me.LblCom2)
        Me.Controls.Add(Me.PicCom2)
        Me.Controls.Add(Me.ClkImgCom2)
        Me.Controls.Add(Me.ImgCom2)
        Me.Controls.Add(Me.PictureBox9)
        Me.Controls.Add(Me.PictureBox8)
        Me.Controls.Add(Me.PictureBox7)
        Me.Controls.Add(Me.PictureBox10)
        Me.Controls.Add(Me.LblCom3)
        Me.Controls.Add(Me.PicCom3)
        Me.Controls.Add(Me.ClkImgCom3)
        Me.Controls.Add(Me.ImgCom3)
        Me.Controls.Add(Me.PictureBox13)
        Me.Controls.Add(Me.PictureBox12)
        Me.Controls.Add(Me.PictureBox11)
        Me.Controls.Add(Me.PictureBox14)
        Me.Controls.Add(Me.LblCom4)
        Me.Controls.Add(Me.PicCom4)
        Me.Controls.Add(Me.ClkImgCom4)
        Me.Controls.Add(Me.ImgCom4)
        Me.Controls.Add(Me.PictureBox17)
        Me.Controls.Add(Me.PictureBox16)
        Me.Controls.Add(Me.PictureBox15)
        Me.Controls.Add(Me.PictureBox18)
        Me.Controls.Add(Me.LblCom5)
        Me.Controls.Add(Me.PicCom5)
        Me.Controls.Add(Me.ClkImgCom5)
        Me.Controls.Add(Me.ImgCom5)
        Me.Controls.Add(Me.PictureBox21)
        Me.Controls.Add(Me.PictureBox20)
        Me.Controls.Add(Me.PictureBox19)
        Me.Controls.Add(Me.PictureBox22)
        Me.Controls.Add(Me.LblCom6)
        Me.Controls.Add(Me.PicCom6)
        Me.Controls.Add(Me.ClkImgCom6)
        Me.Controls.Add(Me.ImgCom6)
        Me.Controls.Add(Me.PictureBox25)
        Me.Controls.Add(Me.PictureBox24)
        Me.Controls.Add(Me.PictureBox23)
        Me.Controls.Add(Me.PictureBox26)
        Me.Controls.Add(Me.LblCom7)
        Me.Controls.Add(Me.PicCom7)
        Me.Controls.Add(Me.ClkImgCom7)
        Me.Controls.Add(Me.ImgCom7)
        Me.Controls.Add(Me.PictureBox29)
        Me.Controls.Add(Me.PictureBox28)
        Me.Controls.Add(Me.PictureBox27)
        Me.Controls.Add(Me.PictureBox30)
        Me.Controls.Add(Me.LblCom8)
        Me.Controls.Add(Me.PicCom8)
        Me.Controls.Add(Me.ClkImgCom8)
        Me.Controls.Add(Me.ImgCom8)
        Me.Controls.Add(Me.PictureBox93)
        Me.Controls.Add(Me.PictureBox92)
        Me.Controls.Add(Me.PictureBox91)
        Me.Controls.Add(Me.PictureBox94)
        Me.Controls.Add(Me.LblCom9)
        Me.Controls.Add(Me.PicCom9)
        Me.Controls.Add(Me.ClkImgCom9)
        Me.Controls.Add(Me.ImgCom9)
        Me.Controls.Add(Me.PictureBox89)
        Me.Controls.Add(Me.PictureBox88)
        Me.Controls.Add(Me.PictureBox87)
        Me.Controls.Add(Me.PictureBox90)
        Me.Controls.Add(Me.LblCom10)
        Me.Controls.Add(Me.PicCom10)
        Me.Controls.Add(Me.ClkImgCom10)
        Me.Controls.Add(Me.ImgCom10)
        Me.Controls.Add(Me.PictureBox85)
        Me.Controls.Add(Me.PictureBox84)
        Me.Controls.Add(Me.PictureBox83)
        Me.Controls.Add(Me.PictureBox86)
        Me.Controls.Add(Me.LblCom11)
        Me.Controls.Add(Me.PicCom11)
        Me.Controls.Add(Me.ClkImgCom11)
        Me.Controls.Add(Me.ImgCom11)
        Me.Controls.Add(Me.PictureBox81)
        Me.Controls.Add(Me.PictureBox80)
        Me.Controls.Add(Me.PictureBox79)
        Me.Controls.Add(Me.PictureBox82)
        Me.Controls.Add(Me.LblCom12)
        Me.Controls.Add(Me.PicCom12)
        Me.Controls.Add(Me.ClkImgCom12)
        Me.Controls.Add(Me.ImgCom12)
        Me.Controls.Add(Me.PictureBox77)
        Me.Controls.Add(Me.PictureBox76)
        Me.Controls.Add(Me.PictureBox75)
        Me.Controls.Add(Me.PictureBox78)
        Me.Controls.Add(Me.LblCom13)
        Me.Controls.Add(Me.PicCom13)
        Me.Controls.Add(Me.ClkImgCom13)
        Me.Controls.Add(Me.ImgCom13)
        Me.Controls.Add(Me.PictureBox73)
        Me.Controls.Add(Me.PictureBox72)
        Me.Controls.Add(Me.PictureBox71)
        Me.Controls.Add(Me.PictureBox74)
        Me.Controls.Add(Me.LblCom14)
        Me.Controls.Add(Me.PicCom14)
        Me.Controls.Add(Me.ClkImgCom14)
        Me.Controls.Add(Me.ImgCom14)
        Me.Controls.Add(Me.PictureBox69)
        Me.Controls.Add(Me.PictureBox68)
        Me.Controls.Add(Me.PictureBox67)
        Me.Controls.Add(Me.PictureBox70)
        Me.Controls.Add(Me.LblCom15)
        Me.Controls.Add(Me.PicCom15)
        Me.Controls.Add(Me.ClkImgCom15)
        Me.Controls.Add(Me.ImgCom15)
        Me.Controls.Add(Me.PictureBox130)
        Me.Controls.Add(Me.PictureBox129)
        Me.Controls.Add(Me.PictureBox128)
        Me.Controls.Add(Me.PictureBox131)
        Me.Controls.Add(Me.LblCom16)
        Me.Controls.Add(Me.PicCom16)
        Me.Controls.Add(Me.ClkImgCom16)
        Me.Controls.Add(Me.ImgCom16)
        Me.Controls.Add(Me.PictureBox126)
        Me.Controls.Add(Me.PictureBox125)
        Me.Controls.Add(Me.PictureBox124)
        Me.Controls.Add(Me.PictureBox127)
        Me.Controls.Add(Me.LblCom17)
        Me.Controls.Add(Me.PicCom17)
        Me.Controls.Add(Me.ClkImgCom17)
        Me.Controls.Add(Me.ImgCom17)
        Me.Controls.Add(Me.PictureBox122)
        Me.Controls.Add(Me.PictureBox121)
        Me.Controls.Add(Me.PictureBox120)
        Me.Controls.Add(Me.PictureBox123)
        Me.Controls.Add(Me.ClkImgCom72)
        Me.Controls.Add(Me.ImgCom72)
        Me.Controls.Add(Me.ClkImgCom73)
        Me.Controls.Add(Me.ImgCom73)
        Me.Controls.Add(Me.PictureBox1)
        Me.Controls.Add(Me.PictureBox2)
        Me.Name = "Form37"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
End Class
