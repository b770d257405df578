Partial Class Form17
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Form17))
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.Frame1 = New System.Windows.Forms.GroupBox()
        Me.Label37 = New System.Windows.Forms.Label()
        Me.Label36 = New System.Windows.Forms.Label()
        Me.ImgChk15 = New System.Windows.Forms.PictureBox()
        Me.Text5 = New System.Windows.Forms.TextBox()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.Label13 = New System.Windows.Forms.Label()
        Me.Label24 = New System.Windows.Forms.Label()
        Me.Label25 = New System.Windows.Forms.Label()
        Me.Label26 = New System.Windows.Forms.Label()
        Me.Label27 = New System.Windows.Forms.Label()
        Me.Label28 = New System.Windows.Forms.Label()
        Me.Label29 = New System.Windows.Forms.Label()
        Me.Label30 = New System.Windows.Forms.Label()
        Me.Label31 = New System.Windows.Forms.Label()
        Me.Label32 = New System.Windows.Forms.Label()
        Me.Label33 = New System.Windows.Forms.Label()
        Me.Label34 = New System.Windows.Forms.Label()
        Me.Label35 = New System.Windows.Forms.Label()
        Me.ImgChk7 = New System.Windows.Forms.PictureBox()
        Me.ImgChk14 = New System.Windows.Forms.PictureBox()
        Me.ImgChk3 = New System.Windows.Forms.PictureBox()
        Me.ImgChk13 = New System.Windows.Forms.PictureBox()
        Me.ImgChk12 = New System.Windows.Forms.PictureBox()
        Me.ImgChk11 = New System.Windows.Forms.PictureBox()
        Me.ImgChk10 = New System.Windows.Forms.PictureBox()
        Me.ImgChk9 = New System.Windows.Forms.PictureBox()
        Me.ImgChk8 = New System.Windows.Forms.PictureBox()
        Me.ImgChk6 = New System.Windows.Forms.PictureBox()
        Me.ImgChk5 = New System.Windows.Forms.PictureBox()
        Me.ImgChk4 = New System.Windows.Forms.PictureBox()
        Me.ImgUnChk14 = New System.Windows.Forms.PictureBox()
        Me.ImgUnChk13 = New System.Windows.Forms.PictureBox()
        Me.ImgUnChk12 = New System.Windows.Forms.PictureBox()
        Me.ImgUnChk11 = New System.Windows.Forms.PictureBox()
        Me.ImgUnChk10 = New System.Windows.Forms.PictureBox()
        Me.ImgUnChk9 = New System.Windows.Forms.PictureBox()
        Me.ImgUnChk8 = New System.Windows.Forms.PictureBox()
        Me.ImgUnChk7 = New System.Windows.Forms.PictureBox()
        Me.ImgUnChk6 = New System.Windows.Forms.PictureBox()
        Me.ImgUnChk5 = New System.Windows.Forms.PictureBox()
        Me.ImgUnChk4 = New System.Windows.Forms.PictureBox()
        Me.ImgUnChk3 = New System.Windows.Forms.PictureBox()
        Me.ImgUnChk15 = New System.Windows.Forms.PictureBox()
        Me.ImgChk16 = New System.Windows.Forms.PictureBox()
        Me.ImgUnChk16 = New System.Windows.Forms.PictureBox()
        Me.Text1 = New System.Windows.Forms.TextBox()
        Me.Text2 = New System.Windows.Forms.TextBox()
        Me.Text3 = New System.Windows.Forms.TextBox()
        Me.Text6 = New System.Windows.Forms.TextBox()
        Me.Text7 = New System.Windows.Forms.TextBox()
        Me.Text8 = New System.Windows.Forms.TextBox()
        Me.Text9 = New System.Windows.Forms.TextBox()
        Me.Text4 = New System.Windows.Forms.TextBox()
        Me.Text16 = New System.Windows.Forms.TextBox()
        Me.Text14 = New System.Windows.Forms.TextBox()
        Me.Text13 = New System.Windows.Forms.TextBox()
        Me.Text10 = New System.Windows.Forms.TextBox()
        Me.Text11 = New System.Windows.Forms.TextBox()
        Me.Text12 = New System.Windows.Forms.TextBox()
        Me.Text17 = New System.Windows.Forms.TextBox()
        Me.Text18 = New System.Windows.Forms.TextBox()
        Me.Text15 = New System.Windows.Forms.TextBox()
        Me.Text19 = New System.Windows.Forms.TextBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.Label18 = New System.Windows.Forms.Label()
        Me.Label17 = New System.Windows.Forms.Label()
        Me.Label16 = New System.Windows.Forms.Label()
        Me.Label14 = New System.Windows.Forms.Label()
        Me.Label19 = New System.Windows.Forms.Label()
        Me.Label20 = New System.Windows.Forms.Label()
        Me.Label21 = New System.Windows.Forms.Label()
        Me.Label22 = New System.Windows.Forms.Label()
        Me.Label23 = New System.Windows.Forms.Label()
        Me.Label15 = New System.Windows.Forms.Label()
        Me.ImgChk2 = New System.Windows.Forms.PictureBox()
        Me.ImgChk1 = New System.Windows.Forms.PictureBox()
        Me.ImgUnChk2 = New System.Windows.Forms.PictureBox()
        Me.ImgUnChk1 = New System.Windows.Forms.PictureBox()
        Me.BindingSource1 = New System.Windows.Forms.BindingSource(Me.components)
        Me.Button21 = New System.Windows.Forms.Button()
        Me.Button19 = New System.Windows.Forms.Button()
        Me.Button20 = New System.Windows.Forms.Button()
        Me.Button18 = New System.Windows.Forms.Button()
        Me.Button17 = New System.Windows.Forms.Button()
        Me.Frame1.SuspendLayout()
        CType(Me.ImgChk15, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ImgChk7, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ImgChk14, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ImgChk3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ImgChk13, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ImgChk12, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ImgChk11, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ImgChk10, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ImgChk9, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ImgChk8, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ImgChk6, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ImgChk5, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ImgChk4, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ImgUnChk14, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ImgUnChk13, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ImgUnChk12, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ImgUnChk11, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ImgUnChk10, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ImgUnChk9, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ImgUnChk8, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ImgUnChk7, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ImgUnChk6, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ImgUnChk5, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ImgUnChk4, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ImgUnChk3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ImgUnChk15, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ImgChk16, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ImgUnChk16, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ImgChk2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ImgChk1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ImgUnChk2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ImgUnChk1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.BindingSource1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'Frame1
        '
        Me.Frame1.BackColor = System.Drawing.Color.FromArgb(CType(CType(229, Byte), Integer), CType(CType(236, Byte), Integer), CType(CType(244, Byte), Integer))
        Me.Frame1.Controls.Add(Me.Label37)
        Me.Frame1.Controls.Add(Me.Label36)
        Me.Frame1.Controls.Add(Me.ImgChk15)
        Me.Frame1.Controls.Add(Me.Text5)
        Me.Frame1.Controls.Add(Me.Label12)
        Me.Frame1.Controls.Add(Me.Label13)
        Me.Frame1.Controls.Add(Me.Label24)
        Me.Frame1.Controls.Add(Me.Label25)
        Me.Frame1.Controls.Add(Me.Label26)
        Me.Frame1.Controls.Add(Me.Label27)
        Me.Frame1.Controls.Add(Me.Label28)
        Me.Frame1.Controls.Add(Me.Label29)
        Me.Frame1.Controls.Add(Me.Label30)
        Me.Frame1.Controls.Add(Me.Label31)
        Me.Frame1.Controls.Add(Me.Label32)
        Me.Frame1.Controls.Add(Me.Label33)
        Me.Frame1.Controls.Add(Me.Label34)
        Me.Frame1.Controls.Add(Me.Label35)
        Me.Frame1.Controls.Add(Me.ImgChk7)
        Me.Frame1.Controls.Add(Me.ImgChk14)
        Me.Frame1.Controls.Add(Me.ImgChk3)
        Me.Frame1.Controls.Add(Me.ImgChk13)
        Me.Frame1.Controls.Add(Me.ImgChk12)
        Me.Frame1.Controls.Add(Me.ImgChk11)
        Me.Frame1.Controls.Add(Me.ImgChk10)
        Me.Frame1.Controls.Add(Me.ImgChk9)
        Me.Frame1.Controls.Add(Me.ImgChk8)
        Me.Frame1.Controls.Add(Me.ImgChk6)
        Me.Frame1.Controls.Add(Me.ImgChk5)
        Me.Frame1.Controls.Add(Me.ImgChk4)
        Me.Frame1.Controls.Add(Me.ImgUnChk14)
        Me.Frame1.Controls.Add(Me.ImgUnChk13)
        Me.Frame1.Controls.Add(Me.ImgUnChk12)
        Me.Frame1.Controls.Add(Me.ImgUnChk11)
        Me.Frame1.Controls.Add(Me.ImgUnChk10)
        Me.Frame1.Controls.Add(Me.ImgUnChk9)
        Me.Frame1.Controls.Add(Me.ImgUnChk8)
        Me.Frame1.Controls.Add(Me.ImgUnChk7)
        Me.Frame1.Controls.Add(Me.ImgUnChk6)
        Me.Frame1.Controls.Add(Me.ImgUnChk5)
        Me.Frame1.Controls.Add(Me.ImgUnChk4)
        Me.Frame1.Controls.Add(Me.ImgUnChk3)
        Me.Frame1.Controls.Add(Me.ImgUnChk15)
        Me.Frame1.Controls.Add(Me.ImgChk16)
        Me.Frame1.Controls.Add(Me.ImgUnChk16)
        Me.Frame1.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Frame1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Frame1.Location = New System.Drawing.Point(408, 8)
        Me.Frame1.Name = "Frame1"
        Me.Frame1.Padding = New System.Windows.Forms.Padding(0)
        Me.Frame1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Frame1.Size = New System.Drawing.Size(353, 359)
        Me.Frame1.TabIndex = 40
        Me.Frame1.TabStop = False
        Me.Frame1.Text = "Employee Security Settings"
        '
        'Label37
        '
        Me.Label37.BackColor = System.Drawing.Color.FromArgb(CType(CType(229, Byte), Integer), CType(CType(236, Byte), Integer), CType(CType(244, Byte), Integer))
        Me.Label37.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label37.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label37.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label37.Location = New System.Drawing.Point(229, 86)
        Me.Label37.Name = "Label37"
        Me.Label37.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label37.Size = New System.Drawing.Size(121, 27)
        Me.Label37.TabIndex = 84
        Me.Label37.Text = "Cancel Orders, Delete Sales"
        '
        'Label36
        '
        Me.Label36.BackColor = System.Drawing.Color.FromArgb(CType(CType(229, Byte), Integer), CType(CType(236, Byte), Integer), CType(CType(244, Byte), Integer))
        Me.Label36.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label36.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label36.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label36.Location = New System.Drawing.Point(229, 336)
        Me.Label36.Name = "Label36"
        Me.Label36.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label36.Size = New System.Drawing.Size(93, 17)
        Me.Label36.TabIndex = 81
        Me.Label36.Text = "Accounting"
        '
        'ImgChk15
        '
        Me.ImgChk15.Cursor = System.Windows.Forms.Cursors.Default
        Me.ImgChk15.Image = CType(resources.GetObject("ImgChk15.Image"), System.Drawing.Image)
        Me.ImgChk15.Location = New System.Drawing.Point(197, 328)
        Me.ImgChk15.Name = "ImgChk15"
        Me.ImgChk15.Size = New System.Drawing.Size(28, 23)
        Me.ImgChk15.TabIndex = 82
        Me.ImgChk15.TabStop = False
        Me.ImgChk15.Visible = False
        '
        'Text5
        '
        Me.Text5.AcceptsReturn = True
        Me.Text5.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.Text5.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.Text5.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Text5.ForeColor = System.Drawing.Color.Black
        Me.Text5.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.Text5.Location = New System.Drawing.Point(184, 24)
        Me.Text5.MaxLength = 0
        Me.Text5.Name = "Text5"
        Me.Text5.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Text5.Size = New System.Drawing.Size(161, 21)
        Me.Text5.TabIndex = 17
        '
        'Label12
        '
        Me.Label12.BackColor = System.Drawing.Color.FromArgb(CType(CType(229, Byte), Integer), CType(CType(236, Byte), Integer), CType(CType(244, Byte), Integer))
        Me.Label12.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label12.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label12.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label12.Location = New System.Drawing.Point(3, 24)
        Me.Label12.Name = "Label12"
        Me.Label12.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label12.Size = New System.Drawing.Size(184, 17)
        Me.Label12.TabIndex = 54
        Me.Label12.Text = "Current/New Log-In Pass:"
        Me.Label12.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'Label13
        '
        Me.Label13.BackColor = System.Drawing.Color.FromArgb(CType(CType(229, Byte), Integer), CType(CType(236, Byte), Integer), CType(CType(244, Byte), Integer))
        Me.Label13.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label13.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label13.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label13.Location = New System.Drawing.Point(8, 56)
        Me.Label13.Name = "Label13"
        Me.Label13.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label13.Size = New System.Drawing.Size(337, 17)
        Me.Label13.TabIndex = 53
        Me.Label13.Text = "This Employee is allowed to do the following:"
        Me.Label13.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'Label24
        '
        Me.Label24.BackColor = System.Drawing.Color.FromArgb(CType(CType(229, Byte), Integer), CType(CType(236, Byte), Integer), CType(CType(244, Byte), Integer))
        Me.Label24.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label24.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label24.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label24.Location = New System.Drawing.Point(40, 96)
        Me.Label24.Name = "Label24"
        Me.Label24.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label24.Size = New System.Drawing.Size(121, 17)
        Me.Label24.TabIndex = 52
        Me.Label24.Text = "Price Change"
        '
        'Label25
        '
        Me.Label25.BackColor = System.Drawing.Color.FromArgb(CType(CType(229, Byte), Integer), CType(CType(236, Byte), Integer), CType(CType(244, Byte), Integer))
        Me.Label25.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label25.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label25.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label25.Location = New System.Drawing.Point(40, 126)
        Me.Label25.Name = "Label25"
        Me.Label25.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label25.Size = New System.Drawing.Size(121, 31)
        Me.Label25.TabIndex = 51
        Me.Label25.Text = "Full control of Customer Data"
        '
        'Label26
        '
        Me.Label26.BackColor = System.Drawing.Color.FromArgb(CType(CType(229, Byte), Integer), CType(CType(236, Byte), Integer), CType(CType(244, Byte), Integer))
        Me.Label26.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label26.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label26.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label26.Location = New System.Drawing.Point(40, 176)
        Me.Label26.Name = "Label26"
        Me.Label26.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label26.Size = New System.Drawing.Size(121, 17)
        Me.Label26.TabIndex = 50
        Me.Label26.Text = "Issue Discount"
        '
        'Label27
        '
        Me.Label27.BackColor = System.Drawing.Color.FromArgb(CType(CType(229, Byte), Integer), CType(CType(236, Byte), Integer), CType(CType(244, Byte), Integer))
        Me.Label27.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label27.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label27.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label27.Location = New System.Drawing.Point(40, 206)
        Me.Label27.Name = "Label27"
        Me.Label27.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label27.Size = New System.Drawing.Size(105, 33)
        Me.Label27.TabIndex = 49
        Me.Label27.Text = "Calculate All PayChecks"
        '
        'Label28
        '
        Me.Label28.BackColor = System.Drawing.Color.FromArgb(CType(CType(229, Byte), Integer), CType(CType(236, Byte), Integer), CType(CType(244, Byte), Integer))
        Me.Label28.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label28.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label28.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label28.Location = New System.Drawing.Point(229, 166)
        Me.Label28.Name = "Label28"
        Me.Label28.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label28.Size = New System.Drawing.Size(121, 33)
        Me.Label28.TabIndex = 48
        Me.Label28.Text = "Open Cash Drawer any time"
        '
        'Label29
        '
        Me.Label29.BackColor = System.Drawing.Color.FromArgb(CType(CType(229, Byte), Integer), CType(CType(236, Byte), Integer), CType(CType(244, Byte), Integer))
        Me.Label29.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label29.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label29.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label29.Location = New System.Drawing.Point(229, 206)
        Me.Label29.Name = "Label29"
        Me.Label29.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label29.Size = New System.Drawing.Size(117, 31)
        Me.Label29.TabIndex = 47
        Me.Label29.Text = "Full control of Inventory"
        '
        'Label30
        '
        Me.Label30.BackColor = System.Drawing.Color.FromArgb(CType(CType(229, Byte), Integer), CType(CType(236, Byte), Integer), CType(CType(244, Byte), Integer))
        Me.Label30.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label30.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label30.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label30.Location = New System.Drawing.Point(229, 256)
        Me.Label30.Name = "Label30"
        Me.Label30.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label30.Size = New System.Drawing.Size(121, 17)
        Me.Label30.TabIndex = 46
        Me.Label30.Text = "Full Report Access"
        '
        'Label31
        '
        Me.Label31.BackColor = System.Drawing.Color.FromArgb(CType(CType(229, Byte), Integer), CType(CType(236, Byte), Integer), CType(CType(244, Byte), Integer))
        Me.Label31.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label31.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label31.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label31.Location = New System.Drawing.Point(229, 296)
        Me.Label31.Name = "Label31"
        Me.Label31.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label31.Size = New System.Drawing.Size(121, 17)
        Me.Label31.TabIndex = 45
        Me.Label31.Text = "Software Setup"
        '
        'Label32
        '
        Me.Label32.BackColor = System.Drawing.Color.FromArgb(CType(CType(229, Byte), Integer), CType(CType(236, Byte), Integer), CType(CType(244, Byte), Integer))
        Me.Label32.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label32.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label32.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label32.Location = New System.Drawing.Point(40, 246)
        Me.Label32.Name = "Label32"
        Me.Label32.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label32.Size = New System.Drawing.Size(113, 33)
        Me.Label32.TabIndex = 44
        Me.Label32.Text = "Edit/View Employee Table"
        '
        'Label33
        '
        Me.Label33.BackColor = System.Drawing.Color.FromArgb(CType(CType(229, Byte), Integer), CType(CType(236, Byte), Integer), CType(CType(244, Byte), Integer))
        Me.Label33.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label33.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label33.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label33.Location = New System.Drawing.Point(40, 296)
        Me.Label33.Name = "Label33"
        Me.Label33.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label33.Size = New System.Drawing.Size(105, 17)
        Me.Label33.TabIndex = 43
        Me.Label33.Text = "Issue Refunds"
        '
        'Label34
        '
        Me.Label34.BackColor = System.Drawing.Color.FromArgb(CType(CType(229, Byte), Integer), CType(CType(236, Byte), Integer), CType(CType(244, Byte), Integer))
        Me.Label34.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label34.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label34.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label34.Location = New System.Drawing.Point(38, 326)
        Me.Label34.Name = "Label34"
        Me.Label34.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label34.Size = New System.Drawing.Size(132, 27)
        Me.Label34.TabIndex = 42
        Me.Label34.Text = "Administrator Security"
        '
        'Label35
        '
        Me.Label35.BackColor = System.Drawing.Color.FromArgb(CType(CType(229, Byte), Integer), CType(CType(236, Byte), Integer), CType(CType(244, Byte), Integer))
        Me.Label35.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label35.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label35.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label35.Location = New System.Drawing.Point(229, 126)
        Me.Label35.Name = "Label35"
        Me.Label35.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label35.Size = New System.Drawing.Size(121, 31)
        Me.Label35.TabIndex = 41
        Me.Label35.Text = "Edit/View TimeClock Table"
        '
        'ImgChk7
        '
        Me.ImgChk7.Cursor = System.Windows.Forms.Cursors.Default
        Me.ImgChk7.Image = CType(resources.GetObject("ImgChk7.Image"), System.Drawing.Image)
        Me.ImgChk7.Location = New System.Drawing.Point(8, 248)
        Me.ImgChk7.Name = "ImgChk7"
        Me.ImgChk7.Size = New System.Drawing.Size(28, 23)
        Me.ImgChk7.TabIndex = 55
        Me.ImgChk7.TabStop = False
        Me.ImgChk7.Visible = False
        '
        'ImgChk14
        '
        Me.ImgChk14.Cursor = System.Windows.Forms.Cursors.Default
        Me.ImgChk14.Image = CType(resources.GetObject("ImgChk14.Image"), System.Drawing.Image)
        Me.ImgChk14.Location = New System.Drawing.Point(197, 288)
        Me.ImgChk14.Name = "ImgChk14"
        Me.ImgChk14.Size = New System.Drawing.Size(28, 23)
        Me.ImgChk14.TabIndex = 56
        Me.ImgChk14.TabStop = False
        Me.ImgChk14.Visible = False
        '
        'ImgChk3
        '
        Me.ImgChk3.Cursor = System.Windows.Forms.Cursors.Default
        Me.ImgChk3.Image = CType(resources.GetObject("ImgChk3.Image"), System.Drawing.Image)
        Me.ImgChk3.Location = New System.Drawing.Point(8, 88)
        Me.ImgChk3.Name = "ImgChk3"
        Me.ImgChk3.Size = New System.Drawing.Size(28, 23)
        Me.ImgChk3.TabIndex = 57
        Me.ImgChk3.TabStop = False
        Me.ImgChk3.Visible = False
        '
        'ImgChk13
        '
        Me.ImgChk13.Cursor = System.Windows.Forms.Cursors.Default
        Me.ImgChk13.Image = CType(resources.GetObject("ImgChk13.Image"), System.Drawing.Image)
        Me.ImgChk13.Location = New System.Drawing.Point(197, 248)
        Me.ImgChk13.Name = "ImgChk13"
        Me.ImgChk13.Size = New System.Drawing.Size(28, 23)
        Me.ImgChk13.TabIndex = 58
        Me.ImgChk13.TabStop = False
        Me.ImgChk13.Visible = False
        '
        'ImgChk12
        '
        Me.ImgChk12.Cursor = System.Windows.Forms.Cursors.Default
        Me.ImgChk12.Image = CType(resources.GetObject("ImgChk12.Image"), System.Drawing.Image)
        Me.ImgChk12.Location = New System.Drawing.Point(197, 208)
        Me.ImgChk12.Name = "ImgChk12"
        Me.ImgChk12.Size = New System.Drawing.Size(28, 23)
        Me.ImgChk12.TabIndex = 59
        Me.ImgChk12.TabStop = False
        Me.ImgChk12.Visible = False
        '
        'ImgChk11
        '
        Me.ImgChk11.Cursor = System.Windows.Forms.Cursors.Default
        Me.ImgChk11.Image = CType(resources.GetObject("ImgChk11.Image"), System.Drawing.Image)
        Me.ImgChk11.Location = New System.Drawing.Point(197, 168)
        Me.ImgChk11.Name = "ImgChk11"
        Me.ImgChk11.Size = New System.Drawing.Size(28, 23)
        Me.ImgChk11.TabIndex = 60
        Me.ImgChk11.TabStop = False
        Me.ImgChk11.Visible = False
        '
        'ImgChk10
        '
        Me.ImgChk10.Cursor = System.Windows.Forms.Cursors.Default
        Me.ImgChk10.Image = CType(resources.GetObject("ImgChk10.Image"), System.Drawing.Image)
        Me.ImgChk10.Location = New System.Drawing.Point(197, 128)
        Me.ImgChk10.Name = "ImgChk10"
        Me.ImgChk10.Size = New System.Drawing.Size(28, 23)
        Me.ImgChk10.TabIndex = 61
        Me.ImgChk10.TabStop = False
        Me.ImgChk10.Visible = False
        '
        'ImgChk9
        '
        Me.ImgChk9.Cursor = System.Windows.Forms.Cursors.Default
        Me.ImgChk9.Image = CType(resources.GetObject("ImgChk9.Image"), System.Drawing.Image)
        Me.ImgChk9.Location = New System.Drawing.Point(6, 328)
        Me.ImgChk9.Name = "ImgChk9"
        Me.ImgChk9.Size = New System.Drawing.Size(28, 23)
        Me.ImgChk9.TabIndex = 62
        Me.ImgChk9.TabStop = False
        Me.ImgChk9.Visible = False
        '
        'ImgChk8
        '
        Me.ImgChk8.Cursor = System.Windows.Forms.Cursors.Default
        Me.ImgChk8.Image = CType(resources.GetObject("ImgChk8.Image"), System.Drawing.Image)
        Me.ImgChk8.Location = New System.Drawing.Point(8, 288)
        Me.ImgChk8.Name = "ImgChk8"
        Me.ImgChk8.Size = New System.Drawing.Size(28, 23)
        Me.ImgChk8.TabIndex = 63
        Me.ImgChk8.TabStop = False
        Me.ImgChk8.Visible = False
        '
        'ImgChk6
        '
        Me.ImgChk6.Cursor = System.Windows.Forms.Cursors.Default
        Me.ImgChk6.Image = CType(resources.GetObject("ImgChk6.Image"), System.Drawing.Image)
        Me.ImgChk6.Location = New System.Drawing.Point(8, 208)
        Me.ImgChk6.Name = "ImgChk6"
        Me.ImgChk6.Size = New System.Drawing.Size(28, 23)
        Me.ImgChk6.TabIndex = 64
        Me.ImgChk6.TabStop = False
        Me.ImgChk6.Visible = False
        '
        'ImgChk5
        '
        Me.ImgChk5.Cursor = System.Windows.Forms.Cursors.Default
        Me.ImgChk5.Image = CType(resources.GetObject("ImgChk5.Image"), System.Drawing.Image)
        Me.ImgChk5.Location = New System.Drawing.Point(8, 168)
        Me.ImgChk5.Name = "ImgChk5"
        Me.ImgChk5.Size = New System.Drawing.Size(28, 23)
        Me.ImgChk5.TabIndex = 65
        Me.ImgChk5.TabStop = False
        Me.ImgChk5.Visible = False
        '
        'ImgChk4
        '
        Me.ImgChk4.Cursor = System.Windows.Forms.Cursors.Default
        Me.ImgChk4.Image = CType(resources.GetObject("ImgChk4.Image"), System.Drawing.Image)
        Me.ImgChk4.Location = New System.Drawing.Point(8, 128)
        Me.ImgChk4.Name = "ImgChk4"
        Me.ImgChk4.Size = New System.Drawing.Size(28, 23)
        Me.ImgChk4.TabIndex = 66
        Me.ImgChk4.TabStop = False
        Me.ImgChk4.Visible = False
        '
        'ImgUnChk14
        '
        Me.ImgUnChk14.Cursor = System.Windows.Forms.Cursors.Default
        Me.ImgUnChk14.Image = CType(resources.GetObject("ImgUnChk14.Image"), System.Drawing.Image)
        Me.ImgUnChk14.Location = New System.Drawing.Point(197, 288)
        Me.ImgUnChk14.Name = "ImgUnChk14"
        Me.ImgUnChk14.Size = New System.Drawing.Size(28, 23)
        Me.ImgUnChk14.TabIndex = 67
        Me.ImgUnChk14.TabStop = False
        '
        'ImgUnChk13
        '
        Me.ImgUnChk13.Cursor = System.Windows.Forms.Cursors.Default
        Me.ImgUnChk13.Image = CType(resources.GetObject("ImgUnChk13.Image"), System.Drawing.Image)
        Me.ImgUnChk13.Location = New System.Drawing.Point(197, 248)
        Me.ImgUnChk13.Name = "ImgUnChk13"
        Me.ImgUnChk13.Size = New System.Drawing.Size(28, 23)
        Me.ImgUnChk13.TabIndex = 68
        Me.ImgUnChk13.TabStop = False
        '
        'ImgUnChk12
        '
        Me.ImgUnChk12.Cursor = System.Windows.Forms.Cursors.Default
        Me.ImgUnChk12.Image = CType(resources.GetObject("ImgUnChk12.Image"), System.Drawing.Image)
        Me.ImgUnChk12.Location = New System.Drawing.Point(197, 208)
        Me.ImgUnChk12.Name = "ImgUnChk12"
        Me.ImgUnChk12.Size = New System.Drawing.Size(28, 23)
        Me.ImgUnChk12.TabIndex = 69
        Me.ImgUnChk12.TabStop = False
        '
        'ImgUnChk11
        '
        Me.ImgUnChk11.Cursor = System.Windows.Forms.Cursors.Default
        Me.ImgUnChk11.Image = CType(resources.GetObject("ImgUnChk11.Image"), System.Drawing.Image)
        Me.ImgUnChk11.Location = New System.Drawing.Point(197, 168)
        Me.ImgUnChk11.Name = "ImgUnChk11"
        Me.ImgUnChk11.Size = New System.Drawing.Size(28, 23)
        Me.ImgUnChk11.TabIndex = 70
        Me.ImgUnChk11.TabStop = False
        '
        'ImgUnChk10
        '
        Me.ImgUnChk10.Cursor = System.Windows.Forms.Cursors.Default
        Me.ImgUnChk10.Image = CType(resources.GetObject("ImgUnChk10.Image"), System.Drawing.Image)
        Me.ImgUnChk10.Location = New System.Drawing.Point(197, 128)
        Me.ImgUnChk10.Name = "ImgUnChk10"
        Me.ImgUnChk10.Size = New System.Drawing.Size(28, 23)
        Me.ImgUnChk10.TabIndex = 71
        Me.ImgUnChk10.TabStop = False
        '
        'ImgUnChk9
        '
        Me.ImgUnChk9.Cursor = System.Windows.Forms.Cursors.Default
        Me.ImgUnChk9.Image = CType(resources.GetObject("ImgUnChk9.Image"), System.Drawing.Image)
        Me.ImgUnChk9.Location = New System.Drawing.Point(6, 328)
        Me.ImgUnChk9.Name = "ImgUnChk9"
        Me.ImgUnChk9.Size = New System.Drawing.Size(28, 23)
        Me.ImgUnChk9.TabIndex = 72
        Me.ImgUnChk9.TabStop = False
        '
        'ImgUnChk8
        '
        Me.ImgUnChk8.Cursor = System.Windows.Forms.Cursors.Default
        Me.ImgUnChk8.Image = CType(resources.GetObject("ImgUnChk8.Image"), System.Drawing.Image)
        Me.ImgUnChk8.Location = New System.Drawing.Point(8, 288)
        Me.ImgUnChk8.Name = "ImgUnChk8"
        Me.ImgUnChk8.Size = New System.Drawing.Size(28, 23)
        Me.ImgUnChk8.TabIndex = 73
        Me.ImgUnChk8.TabStop = False
        '
        'ImgUnChk7
        '
        Me.ImgUnChk7.Cursor = System.Windows.Forms.Cursors.Default
        Me.ImgUnChk7.Image = CType(resources.GetObject("ImgUnChk7.Image"), System.Drawing.Image)
        Me.ImgUnChk7.Location = New System.Drawing.Point(8, 248)
        Me.ImgUnChk7.Name = "ImgUnChk7"
        Me.ImgUnChk7.Size = New System.Drawing.Size(28, 23)
        Me.ImgUnChk7.TabIndex = 74
        Me.ImgUnChk7.TabStop = False
        '
        'ImgUnChk6
        '
        Me.ImgUnChk6.Cursor = System.Windows.Forms.Cursors.Default
        Me.ImgUnChk6.Image = CType(resources.GetObject("ImgUnChk6.Image"), System.Drawing.Image)
        Me.ImgUnChk6.Location = New System.Drawing.Point(8, 208)
        Me.ImgUnChk6.Name = "ImgUnChk6"
        Me.ImgUnChk6.Size = New System.Drawing.Size(28, 23)
        Me.ImgUnChk6.TabIndex = 75
        Me.ImgUnChk6.TabStop = False
        '
        'ImgUnChk5
        '
        Me.ImgUnChk5.Cursor = System.Windows.Forms.Cursors.Default
        Me.ImgUnChk5.Image = CType(resources.GetObject("ImgUnChk5.Image"), System.Drawing.Image)
        Me.ImgUnChk5.Location = New System.Drawing.Point(8, 168)
        Me.ImgUnChk5.Name = "ImgUnChk5"
        Me.ImgUnChk5.Size = New System.Drawing.Size(28, 23)
        Me.ImgUnChk5.TabIndex = 76
        Me.ImgUnChk5.TabStop = False
        '
        'ImgUnChk4
        '
        Me.ImgUnChk4.Cursor = System.Windows.Forms.Cursors.Default
        Me.ImgUnChk4.Image = CType(resources.GetObject("ImgUnChk4.Image"), System.Drawing.Image)
        Me.ImgUnChk4.Location = New System.Drawing.Point(8, 128)
        Me.ImgUnChk4.Name = "ImgUnChk4"
        Me.ImgUnChk4.Size = New System.Drawing.Size(28, 23)
        Me.ImgUnChk4.TabIndex = 77
        Me.ImgUnChk4.TabStop = False
        '
        'ImgUnChk3
        '
        Me.ImgUnChk3.Cursor = System.Windows.Forms.Cursors.Default
        Me.ImgUnChk3.Image = CType(resources.GetObject("ImgUnChk3.Image"), System.Drawing.Image)
        Me.ImgUnChk3.Location = New System.Drawing.Point(8, 88)
        Me.ImgUnChk3.Name = "ImgUnChk3"
        Me.ImgUnChk3.Size = New System.Drawing.Size(28, 23)
        Me.ImgUnChk3.TabIndex = 78
        Me.ImgUnChk3.TabStop = False
        '
        'ImgUnChk15
        '
        Me.ImgUnChk15.Cursor = System.Windows.Forms.Cursors.Default
        Me.ImgUnChk15.Image = CType(resources.GetObject("ImgUnChk15.Image"), System.Drawing.Image)
        Me.ImgUnChk15.Location = New System.Drawing.Point(197, 328)
        Me.ImgUnChk15.Name = "ImgUnChk15"
        Me.ImgUnChk15.Size = New System.Drawing.Size(28, 23)
        Me.ImgUnChk15.TabIndex = 83
        Me.ImgUnChk15.TabStop = False
        '
        'ImgChk16
        '
        Me.ImgChk16.Cursor = System.Windows.Forms.Cursors.Default
        Me.ImgChk16.Image = CType(resources.GetObject("ImgChk16.Image"), System.Drawing.Image)
        Me.ImgChk16.Location = New System.Drawing.Point(197, 88)
        Me.ImgChk16.Name = "ImgChk16"
        Me.ImgChk16.Size = New System.Drawing.Size(28, 23)
        Me.ImgChk16.TabIndex = 85
        Me.ImgChk16.TabStop = False
        Me.ImgChk16.Visible = False
        '
        'ImgUnChk16
        '
        Me.ImgUnChk16.Cursor = System.Windows.Forms.Cursors.Default
        Me.ImgUnChk16.Image = CType(resources.GetObject("ImgUnChk16.Image"), System.Drawing.Image)
        Me.ImgUnChk16.Location = New System.Drawing.Point(197, 88)
        Me.ImgUnChk16.Name = "ImgUnChk16"
        Me.ImgUnChk16.Size = New System.Drawing.Size(28, 23)
        Me.ImgUnChk16.TabIndex = 86
        Me.ImgUnChk16.TabStop = False
        '
        'Text1
        '
        Me.Text1.AcceptsReturn = True
        Me.Text1.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.Text1.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.Text1.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Text1.ForeColor = System.Drawing.Color.Black
        Me.Text1.Location = New System.Drawing.Point(152, 8)
        Me.Text1.MaxLength = 0
        Me.Text1.Name = "Text1"
        Me.Text1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Text1.Size = New System.Drawing.Size(209, 23)
        Me.Text1.TabIndex = 0
        '
        'Text2
        '
        Me.Text2.AcceptsReturn = True
        Me.Text2.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.Text2.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.Text2.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Text2.ForeColor = System.Drawing.Color.Black
        Me.Text2.Location = New System.Drawing.Point(152, 48)
        Me.Text2.MaxLength = 0
        Me.Text2.Name = "Text2"
        Me.Text2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Text2.Size = New System.Drawing.Size(209, 23)
        Me.Text2.TabIndex = 1
        '
        'Text3
        '
        Me.Text3.AcceptsReturn = True
        Me.Text3.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.Text3.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.Text3.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Text3.ForeColor = System.Drawing.Color.Black
        Me.Text3.Location = New System.Drawing.Point(152, 80)
        Me.Text3.MaxLength = 0
        Me.Text3.Name = "Text3"
        Me.Text3.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Text3.Size = New System.Drawing.Size(209, 23)
        Me.Text3.TabIndex = 2
        '
        'Text6
        '
        Me.Text6.AcceptsReturn = True
        Me.Text6.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.Text6.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.Text6.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Text6.ForeColor = System.Drawing.Color.Black
        Me.Text6.Location = New System.Drawing.Point(136, 400)
        Me.Text6.MaxLength = 0
        Me.Text6.Name = "Text6"
        Me.Text6.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Text6.Size = New System.Drawing.Size(201, 23)
        Me.Text6.TabIndex = 12
        Me.Text6.Text = "none"
        '
        'Text7
        '
        Me.Text7.AcceptsReturn = True
        Me.Text7.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.Text7.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.Text7.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Text7.ForeColor = System.Drawing.Color.Black
        Me.Text7.Location = New System.Drawing.Point(136, 424)
        Me.Text7.MaxLength = 0
        Me.Text7.Name = "Text7"
        Me.Text7.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Text7.Size = New System.Drawing.Size(201, 23)
        Me.Text7.TabIndex = 13
        Me.Text7.Text = "0"
        '
        'Text8
        '
        Me.Text8.AcceptsReturn = True
        Me.Text8.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.Text8.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.Text8.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Text8.ForeColor = System.Drawing.Color.Black
        Me.Text8.Location = New System.Drawing.Point(136, 448)
        Me.Text8.MaxLength = 0
        Me.Text8.Name = "Text8"
        Me.Text8.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Text8.Size = New System.Drawing.Size(201, 23)
        Me.Text8.TabIndex = 14
        Me.Text8.Text = "0"
        '
        'Text9
        '
        Me.Text9.AcceptsReturn = True
        Me.Text9.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.Text9.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.Text9.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Text9.ForeColor = System.Drawing.Color.Black
        Me.Text9.Location = New System.Drawing.Point(136, 472)
        Me.Text9.MaxLength = 0
        Me.Text9.Name = "Text9"
        Me.Text9.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Text9.Size = New System.Drawing.Size(201, 23)
        Me.Text9.TabIndex = 15
        Me.Text9.Text = "0"
        '
        'Text4
        '
        Me.Text4.AcceptsReturn = True
        Me.Text4.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.Text4.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.Text4.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Text4.ForeColor = System.Drawing.Color.Black
        Me.Text4.Location = New System.Drawing.Point(136, 496)
        Me.Text4.MaxLength = 0
        Me.Text4.Name = "Text4"
        Me.Text4.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Text4.Size = New System.Drawing.Size(105, 23)
        Me.Text4.TabIndex = 16
        Me.Text4.Text = "0"
        '
        'Text16
        '
        Me.Text16.AcceptsReturn = True
        Me.Text16.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.Text16.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.Text16.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Text16.ForeColor = System.Drawing.Color.Black
        Me.Text16.Location = New System.Drawing.Point(136, 312)
        Me.Text16.MaxLength = 0
        Me.Text16.Name = "Text16"
        Me.Text16.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Text16.Size = New System.Drawing.Size(129, 23)
        Me.Text16.TabIndex = 10
        '
        'Text14
        '
        Me.Text14.AcceptsReturn = True
        Me.Text14.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.Text14.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.Text14.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Text14.ForeColor = System.Drawing.Color.Black
        Me.Text14.Location = New System.Drawing.Point(136, 168)
        Me.Text14.MaxLength = 0
        Me.Text14.Name = "Text14"
        Me.Text14.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Text14.Size = New System.Drawing.Size(73, 23)
        Me.Text14.TabIndex = 6
        '
        'Text13
        '
        Me.Text13.AcceptsReturn = True
        Me.Text13.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.Text13.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.Text13.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Text13.ForeColor = System.Drawing.Color.Black
        Me.Text13.Location = New System.Drawing.Point(344, 144)
        Me.Text13.MaxLength = 0
        Me.Text13.Name = "Text13"
        Me.Text13.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Text13.Size = New System.Drawing.Size(57, 23)
        Me.Text13.TabIndex = 5
        '
        'Text10
        '
        Me.Text10.AcceptsReturn = True
        Me.Text10.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.Text10.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.Text10.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Text10.ForeColor = System.Drawing.Color.Black
        Me.Text10.Location = New System.Drawing.Point(136, 144)
        Me.Text10.MaxLength = 0
        Me.Text10.Name = "Text10"
        Me.Text10.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Text10.Size = New System.Drawing.Size(105, 23)
        Me.Text10.TabIndex = 4
        '
        'Text11
        '
        Me.Text11.AcceptsReturn = True
        Me.Text11.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.Text11.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.Text11.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Text11.ForeColor = System.Drawing.Color.Black
        Me.Text11.Location = New System.Drawing.Point(136, 232)
        Me.Text11.MaxLength = 0
        Me.Text11.Name = "Text11"
        Me.Text11.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Text11.Size = New System.Drawing.Size(129, 23)
        Me.Text11.TabIndex = 8
        '
        'Text12
        '
        Me.Text12.AcceptsReturn = True
        Me.Text12.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.Text12.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.Text12.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Text12.ForeColor = System.Drawing.Color.Black
        Me.Text12.Location = New System.Drawing.Point(136, 208)
        Me.Text12.MaxLength = 0
        Me.Text12.Name = "Text12"
        Me.Text12.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Text12.Size = New System.Drawing.Size(129, 23)
        Me.Text12.TabIndex = 7
        '
        'Text17
        '
        Me.Text17.AcceptsReturn = True
        Me.Text17.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.Text17.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.Text17.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Text17.ForeColor = System.Drawing.Color.Black
        Me.Text17.Location = New System.Drawing.Point(136, 120)
        Me.Text17.MaxLength = 0
        Me.Text17.Name = "Text17"
        Me.Text17.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Text17.Size = New System.Drawing.Size(265, 23)
        Me.Text17.TabIndex = 3
        '
        'Text18
        '
        Me.Text18.AcceptsReturn = True
        Me.Text18.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.Text18.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.Text18.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Text18.ForeColor = System.Drawing.Color.Black
        Me.Text18.Location = New System.Drawing.Point(432, 417)
        Me.Text18.MaxLength = 250
        Me.Text18.Multiline = True
        Me.Text18.Name = "Text18"
        Me.Text18.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Text18.ScrollBars = System.Windows.Forms.ScrollBars.Both
        Me.Text18.Size = New System.Drawing.Size(329, 99)
        Me.Text18.TabIndex = 18
        Me.Text18.WordWrap = False
        '
        'Text15
        '
        Me.Text15.AcceptsReturn = True
        Me.Text15.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.Text15.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.Text15.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Text15.ForeColor = System.Drawing.Color.Black
        Me.Text15.Location = New System.Drawing.Point(136, 272)
        Me.Text15.MaxLength = 0
        Me.Text15.Name = "Text15"
        Me.Text15.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Text15.Size = New System.Drawing.Size(201, 23)
        Me.Text15.TabIndex = 9
        '
        'Text19
        '
        Me.Text19.AcceptsReturn = True
        Me.Text19.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.Text19.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.Text19.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Text19.ForeColor = System.Drawing.Color.Black
        Me.Text19.Location = New System.Drawing.Point(136, 344)
        Me.Text19.MaxLength = 0
        Me.Text19.Name = "Text19"
        Me.Text19.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Text19.Size = New System.Drawing.Size(129, 23)
        Me.Text19.TabIndex = 11
        '
        'Label1
        '
        Me.Label1.BackColor = System.Drawing.Color.FromArgb(CType(CType(229, Byte), Integer), CType(CType(236, Byte), Integer), CType(CType(244, Byte), Integer))
        Me.Label1.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label1.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label1.Location = New System.Drawing.Point(32, 8)
        Me.Label1.Name = "Label1"
        Me.Label1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label1.Size = New System.Drawing.Size(113, 17)
        Me.Label1.TabIndex = 39
        Me.Label1.Text = "Employee Number :"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'Label2
        '
        Me.Label2.BackColor = System.Drawing.Color.FromArgb(CType(CType(229, Byte), Integer), CType(CType(236, Byte), Integer), CType(CType(244, Byte), Integer))
        Me.Label2.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label2.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label2.Location = New System.Drawing.Point(8, 48)
        Me.Label2.Name = "Label2"
        Me.Label2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label2.Size = New System.Drawing.Size(137, 17)
        Me.Label2.TabIndex = 38
        Me.Label2.Text = "Employee's First Name :"
        Me.Label2.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'Label3
        '
        Me.Label3.BackColor = System.Drawing.Color.FromArgb(CType(CType(229, Byte), Integer), CType(CType(236, Byte), Integer), CType(CType(244, Byte), Integer))
        Me.Label3.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label3.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label3.Location = New System.Drawing.Point(8, 80)
        Me.Label3.Name = "Label3"
        Me.Label3.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label3.Size = New System.Drawing.Size(137, 17)
        Me.Label3.TabIndex = 37
        Me.Label3.Text = "Employee's Last Name :"
        Me.Label3.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'Label4
        '
        Me.Label4.BackColor = System.Drawing.Color.FromArgb(CType(CType(229, Byte), Integer), CType(CType(236, Byte), Integer), CType(CType(244, Byte), Integer))
        Me.Label4.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label4.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label4.Location = New System.Drawing.Point(16, 376)
        Me.Label4.Name = "Label4"
        Me.Label4.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label4.Size = New System.Drawing.Size(113, 17)
        Me.Label4.TabIndex = 36
        Me.Label4.Text = " Hourly :"
        Me.Label4.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'Label5
        '
        Me.Label5.BackColor = System.Drawing.Color.FromArgb(CType(CType(229, Byte), Integer), CType(CType(236, Byte), Integer), CType(CType(244, Byte), Integer))
        Me.Label5.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label5.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label5.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label5.Location = New System.Drawing.Point(168, 376)
        Me.Label5.Name = "Label5"
        Me.Label5.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label5.Size = New System.Drawing.Size(113, 17)
        Me.Label5.TabIndex = 35
        Me.Label5.Text = " Commission :"
        Me.Label5.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'Label6
        '
        Me.Label6.BackColor = System.Drawing.Color.FromArgb(CType(CType(229, Byte), Integer), CType(CType(236, Byte), Integer), CType(CType(244, Byte), Integer))
        Me.Label6.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label6.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label6.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label6.Location = New System.Drawing.Point(16, 400)
        Me.Label6.Name = "Label6"
        Me.Label6.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label6.Size = New System.Drawing.Size(113, 17)
        Me.Label6.TabIndex = 34
        Me.Label6.Text = "Deduction notes :"
        Me.Label6.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'Label7
        '
        Me.Label7.BackColor = System.Drawing.Color.FromArgb(CType(CType(229, Byte), Integer), CType(CType(236, Byte), Integer), CType(CType(244, Byte), Integer))
        Me.Label7.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label7.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label7.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label7.Location = New System.Drawing.Point(16, 424)
        Me.Label7.Name = "Label7"
        Me.Label7.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label7.Size = New System.Drawing.Size(113, 17)
        Me.Label7.TabIndex = 33
        Me.Label7.Text = "Deduction 1 :"
        Me.Label7.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'Label8
        '
        Me.Label8.BackColor = System.Drawing.Color.FromArgb(CType(CType(229, Byte), Integer), CType(CType(236, Byte), Integer), CType(CType(244, Byte), Integer))
        Me.Label8.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label8.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label8.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label8.Location = New System.Drawing.Point(16, 448)
        Me.Label8.Name = "Label8"
        Me.Label8.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label8.Size = New System.Drawing.Size(113, 17)
        Me.Label8.TabIndex = 32
        Me.Label8.Text = " Deduction 2 :"
        Me.Label8.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'Label9
        '
        Me.Label9.BackColor = System.Drawing.Color.FromArgb(CType(CType(229, Byte), Integer), CType(CType(236, Byte), Integer), CType(CType(244, Byte), Integer))
        Me.Label9.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label9.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label9.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label9.Location = New System.Drawing.Point(16, 472)
        Me.Label9.Name = "Label9"
        Me.Label9.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label9.Size = New System.Drawing.Size(113, 17)
        Me.Label9.TabIndex = 31
        Me.Label9.Text = " Deduction 3 :"
        Me.Label9.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'Label10
        '
        Me.Label10.BackColor = System.Drawing.Color.FromArgb(CType(CType(229, Byte), Integer), CType(CType(236, Byte), Integer), CType(CType(244, Byte), Integer))
        Me.Label10.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label10.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label10.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label10.Location = New System.Drawing.Point(16, 496)
        Me.Label10.Name = "Label10"
        Me.Label10.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label10.Size = New System.Drawing.Size(113, 17)
        Me.Label10.TabIndex = 30
        Me.Label10.Text = "Payrate :"
        Me.Label10.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'Label11
        '
        Me.Label11.BackColor = System.Drawing.Color.FromArgb(CType(CType(229, Byte), Integer), CType(CType(236, Byte), Integer), CType(CType(244, Byte), Integer))
        Me.Label11.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label11.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label11.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label11.Location = New System.Drawing.Point(240, 496)
        Me.Label11.Name = "Label11"
        Me.Label11.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label11.Size = New System.Drawing.Size(113, 17)
        Me.Label11.TabIndex = 29
        Me.Label11.Text = " per hour."
        '
        'Label18
        '
        Me.Label18.BackColor = System.Drawing.Color.FromArgb(CType(CType(229, Byte), Integer), CType(CType(236, Byte), Integer), CType(CType(244, Byte), Integer))
        Me.Label18.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label18.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label18.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label18.Location = New System.Drawing.Point(56, 312)
        Me.Label18.Name = "Label18"
        Me.Label18.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label18.Size = New System.Drawing.Size(73, 17)
        Me.Label18.TabIndex = 28
        Me.Label18.Text = "Birth date:"
        Me.Label18.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'Label17
        '
        Me.Label17.BackColor = System.Drawing.Color.FromArgb(CType(CType(229, Byte), Integer), CType(CType(236, Byte), Integer), CType(CType(244, Byte), Integer))
        Me.Label17.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label17.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label17.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label17.Location = New System.Drawing.Point(240, 144)
        Me.Label17.Name = "Label17"
        Me.Label17.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label17.Size = New System.Drawing.Size(97, 17)
        Me.Label17.TabIndex = 27
        Me.Label17.Text = "State/Province:"
        Me.Label17.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'Label16
        '
        Me.Label16.BackColor = System.Drawing.Color.FromArgb(CType(CType(229, Byte), Integer), CType(CType(236, Byte), Integer), CType(CType(244, Byte), Integer))
        Me.Label16.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label16.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label16.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label16.Location = New System.Drawing.Point(24, 168)
        Me.Label16.Name = "Label16"
        Me.Label16.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label16.Size = New System.Drawing.Size(105, 17)
        Me.Label16.TabIndex = 26
        Me.Label16.Text = "Zip/Postal Code :"
        Me.Label16.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'Label14
        '
        Me.Label14.BackColor = System.Drawing.Color.FromArgb(CType(CType(229, Byte), Integer), CType(CType(236, Byte), Integer), CType(CType(244, Byte), Integer))
        Me.Label14.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label14.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label14.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label14.Location = New System.Drawing.Point(56, 144)
        Me.Label14.Name = "Label14"
        Me.Label14.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label14.Size = New System.Drawing.Size(73, 17)
        Me.Label14.TabIndex = 25
        Me.Label14.Text = "City :"
        Me.Label14.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'Label19
        '
        Me.Label19.BackColor = System.Drawing.Color.FromArgb(CType(CType(229, Byte), Integer), CType(CType(236, Byte), Integer), CType(CType(244, Byte), Integer))
        Me.Label19.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label19.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label19.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label19.Location = New System.Drawing.Point(16, 232)
        Me.Label19.Name = "Label19"
        Me.Label19.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label19.Size = New System.Drawing.Size(113, 17)
        Me.Label19.TabIndex = 24
        Me.Label19.Text = "Cell Phone#:"
        Me.Label19.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'Label20
        '
        Me.Label20.BackColor = System.Drawing.Color.FromArgb(CType(CType(229, Byte), Integer), CType(CType(236, Byte), Integer), CType(CType(244, Byte), Integer))
        Me.Label20.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label20.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label20.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label20.Location = New System.Drawing.Point(352, 417)
        Me.Label20.Name = "Label20"
        Me.Label20.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label20.Size = New System.Drawing.Size(73, 17)
        Me.Label20.TabIndex = 23
        Me.Label20.Text = "Comments:"
        Me.Label20.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'Label21
        '
        Me.Label21.BackColor = System.Drawing.Color.FromArgb(CType(CType(229, Byte), Integer), CType(CType(236, Byte), Integer), CType(CType(244, Byte), Integer))
        Me.Label21.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label21.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label21.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label21.Location = New System.Drawing.Point(56, 120)
        Me.Label21.Name = "Label21"
        Me.Label21.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label21.Size = New System.Drawing.Size(73, 17)
        Me.Label21.TabIndex = 22
        Me.Label21.Text = "Street:"
        Me.Label21.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'Label22
        '
        Me.Label22.BackColor = System.Drawing.Color.FromArgb(CType(CType(229, Byte), Integer), CType(CType(236, Byte), Integer), CType(CType(244, Byte), Integer))
        Me.Label22.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label22.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label22.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label22.Location = New System.Drawing.Point(16, 208)
        Me.Label22.Name = "Label22"
        Me.Label22.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label22.Size = New System.Drawing.Size(113, 17)
        Me.Label22.TabIndex = 21
        Me.Label22.Text = "Home Phone#:"
        Me.Label22.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'Label23
        '
        Me.Label23.BackColor = System.Drawing.Color.FromArgb(CType(CType(229, Byte), Integer), CType(CType(236, Byte), Integer), CType(CType(244, Byte), Integer))
        Me.Label23.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label23.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label23.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label23.Location = New System.Drawing.Point(72, 272)
        Me.Label23.Name = "Label23"
        Me.Label23.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label23.Size = New System.Drawing.Size(57, 17)
        Me.Label23.TabIndex = 20
        Me.Label23.Text = "E-mail :"
        Me.Label23.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'Label15
        '
        Me.Label15.BackColor = System.Drawing.Color.FromArgb(CType(CType(229, Byte), Integer), CType(CType(236, Byte), Integer), CType(CType(244, Byte), Integer))
        Me.Label15.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label15.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label15.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label15.Location = New System.Drawing.Point(56, 344)
        Me.Label15.Name = "Label15"
        Me.Label15.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label15.Size = New System.Drawing.Size(73, 17)
        Me.Label15.TabIndex = 19
        Me.Label15.Text = "Hire date:"
        Me.Label15.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'ImgChk2
        '
        Me.ImgChk2.Cursor = System.Windows.Forms.Cursors.Default
        Me.ImgChk2.Image = CType(resources.GetObject("ImgChk2.Image"), System.Drawing.Image)
        Me.ImgChk2.Location = New System.Drawing.Point(288, 368)
        Me.ImgChk2.Name = "ImgChk2"
        Me.ImgChk2.Size = New System.Drawing.Size(28, 23)
        Me.ImgChk2.TabIndex = 66
        Me.ImgChk2.TabStop = False
        Me.ImgChk2.Visible = False
        '
        'ImgChk1
        '
        Me.ImgChk1.Cursor = System.Windows.Forms.Cursors.Default
        Me.ImgChk1.Image = CType(resources.GetObject("ImgChk1.Image"), System.Drawing.Image)
        Me.ImgChk1.Location = New System.Drawing.Point(136, 368)
        Me.ImgChk1.Name = "ImgChk1"
        Me.ImgChk1.Size = New System.Drawing.Size(28, 23)
        Me.ImgChk1.TabIndex = 67
        Me.ImgChk1.TabStop = False
        Me.ImgChk1.Visible = False
        '
        'ImgUnChk2
        '
        Me.ImgUnChk2.Cursor = System.Windows.Forms.Cursors.Default
        Me.ImgUnChk2.Image = CType(resources.GetObject("ImgUnChk2.Image"), System.Drawing.Image)
        Me.ImgUnChk2.Location = New System.Drawing.Point(288, 368)
        Me.ImgUnChk2.Name = "ImgUnChk2"
        Me.ImgUnChk2.Size = New System.Drawing.Size(28, 23)
        Me.ImgUnChk2.TabIndex = 68
        Me.ImgUnChk2.TabStop = False
        '
        'ImgUnChk1
        '
        Me.ImgUnChk1.Cursor = System.Windows.Forms.Cursors.Default
        Me.ImgUnChk1.Image = CType(resources.GetObject("ImgUnChk1.Image"), System.Drawing.Image)
        Me.ImgUnChk1.Location = New System.Drawing.Point(136, 368)
        Me.ImgUnChk1.Name = "ImgUnChk1"
        Me.ImgUnChk1.Size = New System.Drawing.Size(28, 23)
        Me.ImgUnChk1.TabIndex = 69
        Me.ImgUnChk1.TabStop = False
        '
        'Button21
        '
        Me.Button21.BackgroundImage = CType(resources.GetObject("Button21.BackgroundImage"), System.Drawing.Image)
        Me.Button21.FlatAppearance.BorderColor = System.Drawing.Color.White
        Me.Button21.FlatAppearance.BorderSize = 0
        Me.Button21.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Button21.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button21.ForeColor = System.Drawing.Color.White
        Me.Button21.Location = New System.Drawing.Point(767, 456)
        Me.Button21.Name = "Button21"
        Me.Button21.Size = New System.Drawing.Size(71, 60)
        Me.Button21.TabIndex = 219
        Me.Button21.Text = "Main Menu"
        Me.Button21.UseVisualStyleBackColor = True
        '
        'Button19
        '
        Me.Button19.BackgroundImage = CType(resources.GetObject("Button19.BackgroundImage"), System.Drawing.Image)
        Me.Button19.FlatAppearance.BorderColor = System.Drawing.Color.White
        Me.Button19.FlatAppearance.BorderSize = 0
        Me.Button19.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Button19.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button19.ForeColor = System.Drawing.Color.White
        Me.Button19.Location = New System.Drawing.Point(767, 133)
        Me.Button19.Name = "Button19"
        Me.Button19.Size = New System.Drawing.Size(71, 60)
        Me.Button19.TabIndex = 218
        Me.Button19.Text = "Update"
        Me.Button19.UseVisualStyleBackColor = True
        Me.Button19.Visible = False
        '
        'Button20
        '
        Me.Button20.BackgroundImage = CType(resources.GetObject("Button20.BackgroundImage"), System.Drawing.Image)
        Me.Button20.FlatAppearance.BorderColor = System.Drawing.Color.White
        Me.Button20.FlatAppearance.BorderSize = 0
        Me.Button20.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Button20.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button20.ForeColor = System.Drawing.Color.White
        Me.Button20.Location = New System.Drawing.Point(767, 197)
        Me.Button20.Name = "Button20"
        Me.Button20.Size = New System.Drawing.Size(71, 60)
        Me.Button20.TabIndex = 217
        Me.Button20.Text = "Add"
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
        Me.Button18.Location = New System.Drawing.Point(767, 69)
        Me.Button18.Name = "Button18"
        Me.Button18.Size = New System.Drawing.Size(71, 60)
        Me.Button18.TabIndex = 216
        Me.Button18.Text = "Delete"
        Me.Button18.UseVisualStyleBackColor = True
        Me.Button18.Visible = False
        '
        'Button17
        '
        Me.Button17.BackgroundImage = CType(resources.GetObject("Button17.BackgroundImage"), System.Drawing.Image)
        Me.Button17.FlatAppearance.BorderColor = System.Drawing.Color.White
        Me.Button17.FlatAppearance.BorderSize = 0
        Me.Button17.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Button17.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button17.ForeColor = System.Drawing.Color.White
        Me.Button17.Location = New System.Drawing.Point(767, 5)
        Me.Button17.Name = "Button17"
        Me.Button17.Size = New System.Drawing.Size(71, 60)
        Me.Button17.TabIndex = 215
        Me.Button17.Text = "Clear All"
        Me.Button17.UseVisualStyleBackColor = True
        '
        'Form17
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 14.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.None
        Me.BackColor = System.Drawing.Color.FromArgb(CType(CType(229, Byte), Integer), CType(CType(236, Byte), Integer), CType(CType(244, Byte), Integer))
        Me.ClientSize = New System.Drawing.Size(846, 520)
        Me.ControlBox = False
        Me.Controls.Add(Me.Button21)
        Me.Controls.Add(Me.Button20)
        Me.Controls.Add(Me.Frame1)
        Me.Controls.Add(Me.Button19)
        Me.Controls.Add(Me.Text1)
        Me.Controls.Add(Me.Text2)
        Me.Controls.Add(Me.Text3)
        Me.Controls.Add(Me.Button18)
        Me.Controls.Add(Me.Text6)
        Me.Controls.Add(Me.Text7)
        Me.Controls.Add(Me.Button17)
        Me.Controls.Add(Me.Text8)
        Me.Controls.Add(Me.Text9)
        Me.Controls.Add(Me.Text4)
        Me.Controls.Add(Me.Text16)
        Me.Controls.Add(Me.Text14)
        Me.Controls.Add(Me.Text13)
        Me.Controls.Add(Me.Text10)
        Me.Controls.Add(Me.Text11)
        Me.Controls.Add(Me.Text12)
        Me.Controls.Add(Me.Text17)
        Me.Controls.Add(Me.Text18)
        Me.Controls.Add(Me.Text15)
        Me.Controls.Add(Me.Text19)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.Label5)
        Me.Controls.Add(Me.Label6)
        Me.Controls.Add(Me.Label7)
        Me.Controls.Add(Me.Label8)
        Me.Controls.Add(Me.Label9)
        Me.Controls.Add(Me.Label10)
        Me.Controls.Add(Me.Label11)
        Me.Controls.Add(Me.Label18)
        Me.Controls.Add(Me.Label17)
        Me.Controls.Add(Me.Label16)
        Me.Controls.Add(Me.Label14)
        Me.Controls.Add(Me.Label19)
        Me.Controls.Add(Me.Label20)
        Me.Controls.Add(Me.Label21)
        Me.Controls.Add(Me.Label22)
        Me.Controls.Add(Me.Label23)
        Me.Controls.Add(Me.Label15)
        Me.Controls.Add(Me.ImgChk2)
        Me.Controls.Add(Me.ImgChk1)
        Me.Controls.Add(Me.ImgUnChk2)
        Me.Controls.Add(Me.ImgUnChk1)
        Me.Cursor = System.Windows.Forms.Cursors.Default
        Me.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Location = New System.Drawing.Point(113, 91)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "Form17"
        Me.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.StartPosition = System.Windows.Forms.FormStartPosition.Manual
        Me.Frame1.ResumeLayout(False)
        Me.Frame1.PerformLayout()
        CType(Me.ImgChk15, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ImgChk7, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ImgChk14, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ImgChk3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ImgChk13, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ImgChk12, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ImgChk11, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ImgChk10, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ImgChk9, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ImgChk8, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ImgChk6, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ImgChk5, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ImgChk4, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ImgUnChk14, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ImgUnChk13, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ImgUnChk12, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ImgUnChk11, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ImgUnChk10, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ImgUnChk9, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ImgUnChk8, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ImgUnChk7, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ImgUnChk6, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ImgUnChk5, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ImgUnChk4, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ImgUnChk3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ImgUnChk15, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ImgChk16, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ImgUnChk16, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ImgChk2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ImgChk1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ImgUnChk2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ImgUnChk1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.BindingSource1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
End Class
