<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Form60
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
	Public WithEvents Frame7 As System.Windows.Forms.GroupBox
	Public WithEvents Text1 As System.Windows.Forms.TextBox
	Public WithEvents Text2 As System.Windows.Forms.TextBox
	Public WithEvents Label1 As System.Windows.Forms.Label
	Public WithEvents Label2 As System.Windows.Forms.Label
	Public WithEvents Frame1 As System.Windows.Forms.GroupBox
	Public WithEvents ImgUnOpt1 As System.Windows.Forms.PictureBox
	Public WithEvents ImgOpt2 As System.Windows.Forms.PictureBox
	Public WithEvents Label3 As System.Windows.Forms.Label
	Public WithEvents Label5 As System.Windows.Forms.Label
	Public WithEvents Label6 As System.Windows.Forms.Label
	Public WithEvents ImgOpt1 As System.Windows.Forms.PictureBox
	Public WithEvents ImgUnOpt2 As System.Windows.Forms.PictureBox
	Public WithEvents Frame2 As System.Windows.Forms.GroupBox
	Public WithEvents ImgUnOpt3 As System.Windows.Forms.PictureBox
	Public WithEvents ImgOpt4 As System.Windows.Forms.PictureBox
	Public WithEvents Label4 As System.Windows.Forms.Label
	Public WithEvents Label7 As System.Windows.Forms.Label
	Public WithEvents Label8 As System.Windows.Forms.Label
	Public WithEvents ImgOpt3 As System.Windows.Forms.PictureBox
	Public WithEvents ImgUnOpt4 As System.Windows.Forms.PictureBox
	Public WithEvents Frame3 As System.Windows.Forms.GroupBox
	Public WithEvents ImgUnOpt5 As System.Windows.Forms.PictureBox
	Public WithEvents ImgOpt6 As System.Windows.Forms.PictureBox
	Public WithEvents Label9 As System.Windows.Forms.Label
	Public WithEvents Label10 As System.Windows.Forms.Label
	Public WithEvents ImgOpt5 As System.Windows.Forms.PictureBox
	Public WithEvents ImgUnOpt6 As System.Windows.Forms.PictureBox
	Public WithEvents Frame4 As System.Windows.Forms.GroupBox
	Public WithEvents ImgUnOpt7 As System.Windows.Forms.PictureBox
	Public WithEvents ImgOpt8 As System.Windows.Forms.PictureBox
	Public WithEvents Label11 As System.Windows.Forms.Label
	Public WithEvents Label12 As System.Windows.Forms.Label
	Public WithEvents ImgOpt7 As System.Windows.Forms.PictureBox
	Public WithEvents ImgUnOpt8 As System.Windows.Forms.PictureBox
	Public WithEvents Frame5 As System.Windows.Forms.GroupBox
	Public WithEvents ImgUnOpt9 As System.Windows.Forms.PictureBox
	Public WithEvents ImgOpt10 As System.Windows.Forms.PictureBox
	Public WithEvents Label13 As System.Windows.Forms.Label
	Public WithEvents Label14 As System.Windows.Forms.Label
	Public WithEvents ImgOpt9 As System.Windows.Forms.PictureBox
	Public WithEvents ImgUnOpt10 As System.Windows.Forms.PictureBox
	Public WithEvents Frame6 As System.Windows.Forms.GroupBox
	Friend WithEvents BindingSource1 As System.Windows.Forms.BindingSource
	Friend WithEvents Button19 As System.Windows.Forms.Button
	Friend WithEvents Button18 As System.Windows.Forms.Button
	Friend WithEvents Button17 As System.Windows.Forms.Button
	Friend WithEvents TrackBar1 As System.Windows.Forms.TrackBar
	Public WithEvents ImgUnOpt11 As System.Windows.Forms.PictureBox
	Public WithEvents ImgOpt12 As System.Windows.Forms.PictureBox
	Public WithEvents Label15 As System.Windows.Forms.Label
	Public WithEvents Label16 As System.Windows.Forms.Label
	Public WithEvents ImgOpt11 As System.Windows.Forms.PictureBox
	Public WithEvents ImgUnOpt12 As System.Windows.Forms.PictureBox
	Public WithEvents GroupBox1 As System.Windows.Forms.GroupBox
	Public WithEvents TextBox1 As System.Windows.Forms.TextBox
	Public WithEvents TextBox2 As System.Windows.Forms.TextBox
	Public WithEvents Label17 As System.Windows.Forms.Label
	Public WithEvents Label18 As System.Windows.Forms.Label
	'NOTE: The following procedure is required by the Windows Form Designer
	'It can be modified using the Windows Form Designer.
	'Do not modify it using the code editor.
	<System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
		Me.components = New System.ComponentModel.Container()
		Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Form60))
		Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
		Me.Frame7 = New System.Windows.Forms.GroupBox
		Me.TrackBar1 = New System.Windows.Forms.TrackBar
		Me.Frame1 = New System.Windows.Forms.GroupBox
		Me.Text1 = New System.Windows.Forms.TextBox
		Me.Text2 = New System.Windows.Forms.TextBox
		Me.Label1 = New System.Windows.Forms.Label
		Me.Label2 = New System.Windows.Forms.Label
		Me.Frame2 = New System.Windows.Forms.GroupBox
		Me.ImgUnOpt1 = New System.Windows.Forms.PictureBox
		Me.ImgOpt2 = New System.Windows.Forms.PictureBox
		Me.Label3 = New System.Windows.Forms.Label
		Me.Label5 = New System.Windows.Forms.Label
		Me.Label6 = New System.Windows.Forms.Label
		Me.ImgOpt1 = New System.Windows.Forms.PictureBox
		Me.ImgUnOpt2 = New System.Windows.Forms.PictureBox
		Me.Frame3 = New System.Windows.Forms.GroupBox
		Me.ImgUnOpt3 = New System.Windows.Forms.PictureBox
		Me.ImgOpt4 = New System.Windows.Forms.PictureBox
		Me.Label4 = New System.Windows.Forms.Label
		Me.Label7 = New System.Windows.Forms.Label
		Me.Label8 = New System.Windows.Forms.Label
		Me.ImgOpt3 = New System.Windows.Forms.PictureBox
		Me.ImgUnOpt4 = New System.Windows.Forms.PictureBox
		Me.Frame4 = New System.Windows.Forms.GroupBox
		Me.ImgUnOpt5 = New System.Windows.Forms.PictureBox
		Me.ImgOpt6 = New System.Windows.Forms.PictureBox
		Me.Label9 = New System.Windows.Forms.Label
		Me.Label10 = New System.Windows.Forms.Label
		Me.ImgOpt5 = New System.Windows.Forms.PictureBox
		Me.ImgUnOpt6 = New System.Windows.Forms.PictureBox
		Me.Frame5 = New System.Windows.Forms.GroupBox
		Me.ImgUnOpt7 = New System.Windows.Forms.PictureBox
		Me.ImgOpt8 = New System.Windows.Forms.PictureBox
		Me.Label11 = New System.Windows.Forms.Label
		Me.Label12 = New System.Windows.Forms.Label
		Me.ImgOpt7 = New System.Windows.Forms.PictureBox
		Me.ImgUnOpt8 = New System.Windows.Forms.PictureBox
		Me.Frame6 = New System.Windows.Forms.GroupBox
		Me.ImgUnOpt9 = New System.Windows.Forms.PictureBox
		Me.ImgOpt10 = New System.Windows.Forms.PictureBox
		Me.Label13 = New System.Windows.Forms.Label
		Me.Label14 = New System.Windows.Forms.Label
		Me.ImgOpt9 = New System.Windows.Forms.PictureBox
		Me.ImgUnOpt10 = New System.Windows.Forms.PictureBox
		Me.BindingSource1 = New System.Windows.Forms.BindingSource(Me.components)
		Me.Button19 = New System.Windows.Forms.Button
		Me.Button18 = New System.Windows.Forms.Button
		Me.Button17 = New System.Windows.Forms.Button
		Me.ImgUnOpt11 = New System.Windows.Forms.PictureBox
		Me.ImgOpt12 = New System.Windows.Forms.PictureBox
		Me.Label15 = New System.Windows.Forms.Label
		Me.Label16 = New System.Windows.Forms.Label
		Me.ImgOpt11 = New System.Windows.Forms.PictureBox
		Me.ImgUnOpt12 = New System.Windows.Forms.PictureBox
		Me.GroupBox1 = New System.Windows.Forms.GroupBox
		Me.TextBox1 = New System.Windows.Forms.TextBox
		Me.TextBox2 = New System.Windows.Forms.TextBox
		Me.Label17 = New System.Windows.Forms.Label
		Me.Label18 = New System.Windows.Forms.Label
		Me.Frame7.SuspendLayout()
		CType(Me.TrackBar1, System.ComponentModel.ISupportInitialize).BeginInit()
		Me.Frame1.SuspendLayout()
		Me.Frame2.SuspendLayout()
		CType(Me.ImgUnOpt1, System.ComponentModel.ISupportInitialize).BeginInit()
		CType(Me.ImgOpt2, System.ComponentModel.ISupportInitialize).BeginInit()
		CType(Me.ImgOpt1, System.ComponentModel.ISupportInitialize).BeginInit()
		CType(Me.ImgUnOpt2, System.ComponentModel.ISupportInitialize).BeginInit()
		Me.Frame3.SuspendLayout()
		CType(Me.ImgUnOpt3, System.ComponentModel.ISupportInitialize).BeginInit()
		CType(Me.ImgOpt4, System.ComponentModel.ISupportInitialize).BeginInit()
		CType(Me.ImgOpt3, System.ComponentModel.ISupportInitialize).BeginInit()
		CType(Me.ImgUnOpt4, System.ComponentModel.ISupportInitialize).BeginInit()
		Me.Frame4.SuspendLayout()
		CType(Me.ImgUnOpt5, System.ComponentModel.ISupportInitialize).BeginInit()
		CType(Me.ImgOpt6, System.ComponentModel.ISupportInitialize).BeginInit()
		CType(Me.ImgOpt5, System.ComponentModel.ISupportInitialize).BeginInit()
		CType(Me.ImgUnOpt6, System.ComponentModel.ISupportInitialize).BeginInit()
		Me.Frame5.SuspendLayout()
		CType(Me.ImgUnOpt7, System.ComponentModel.ISupportInitialize).BeginInit()
		CType(Me.ImgOpt8, System.ComponentModel.ISupportInitialize).BeginInit()
		CType(Me.ImgOpt7, System.ComponentModel.ISupportInitialize).BeginInit()
		CType(Me.ImgUnOpt8, System.ComponentModel.ISupportInitialize).BeginInit()
		Me.Frame6.SuspendLayout()
		CType(Me.ImgUnOpt9, System.ComponentModel.ISupportInitialize).BeginInit()
		CType(Me.ImgOpt10, System.ComponentModel.ISupportInitialize).BeginInit()
		CType(Me.ImgOpt9, System.ComponentModel.ISupportInitialize).BeginInit()
		CType(Me.ImgUnOpt10, System.ComponentModel.ISupportInitialize).BeginInit()
		CType(Me.BindingSource1, System.ComponentModel.ISupportInitialize).BeginInit()
		CType(Me.ImgUnOpt11, System.ComponentModel.ISupportInitialize).BeginInit()
		CType(Me.ImgOpt12, System.ComponentModel.ISupportInitialize).BeginInit()
		CType(Me.ImgOpt11, System.ComponentModel.ISupportInitialize).BeginInit()
		CType(Me.ImgUnOpt12, System.ComponentModel.ISupportInitialize).BeginInit()
		Me.GroupBox1.SuspendLayout()
		Me.SuspendLayout()
		'
		'Frame7
		'
		Me.Frame7.BackColor = System.Drawing.Color.FromArgb(CType(CType(229, Byte), Integer), CType(CType(236, Byte), Integer), CType(CType(244, Byte), Integer))
		Me.Frame7.Controls.Add(Me.TrackBar1)
		Me.Frame7.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Frame7.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Frame7.Location = New System.Drawing.Point(359, 120)
		Me.Frame7.Name = "Frame7"
		Me.Frame7.Padding = New System.Windows.Forms.Padding(0)
		Me.Frame7.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Frame7.Size = New System.Drawing.Size(324, 73)
		Me.Frame7.TabIndex = 22
		Me.Frame7.TabStop = False
		Me.Frame7.Text = "Decrease horizontal printing length by (%)"
		'
		'TrackBar1
		'
		Me.TrackBar1.Location = New System.Drawing.Point(9, 26)
		Me.TrackBar1.Name = "TrackBar1"
		Me.TrackBar1.Size = New System.Drawing.Size(306, 45)
		Me.TrackBar1.TabIndex = 215
		'
		'Frame1
		'
		Me.Frame1.BackColor = System.Drawing.Color.FromArgb(CType(CType(229, Byte), Integer), CType(CType(236, Byte), Integer), CType(CType(244, Byte), Integer))
		Me.Frame1.Controls.Add(Me.Text1)
		Me.Frame1.Controls.Add(Me.Text2)
		Me.Frame1.Controls.Add(Me.Label1)
		Me.Frame1.Controls.Add(Me.Label2)
		Me.Frame1.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Frame1.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Frame1.Location = New System.Drawing.Point(3, 8)
		Me.Frame1.Name = "Frame1"
		Me.Frame1.Padding = New System.Windows.Forms.Padding(0)
		Me.Frame1.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Frame1.Size = New System.Drawing.Size(324, 58)
		Me.Frame1.TabIndex = 19
		Me.Frame1.TabStop = False
		Me.Frame1.Text = "Invoice / Receipt Printer Font Settings"
		'
		'Text1
		'
		Me.Text1.AcceptsReturn = True
		Me.Text1.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer))
		Me.Text1.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.Text1.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Text1.ForeColor = System.Drawing.Color.Black
		Me.Text1.Location = New System.Drawing.Point(9, 31)
		Me.Text1.MaxLength = 0
		Me.Text1.Name = "Text1"
		Me.Text1.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Text1.Size = New System.Drawing.Size(121, 23)
		Me.Text1.TabIndex = 0
		'
		'Text2
		'
		Me.Text2.AcceptsReturn = True
		Me.Text2.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer))
		Me.Text2.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.Text2.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Text2.ForeColor = System.Drawing.Color.Black
		Me.Text2.Location = New System.Drawing.Point(171, 31)
		Me.Text2.MaxLength = 0
		Me.Text2.Name = "Text2"
		Me.Text2.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Text2.Size = New System.Drawing.Size(33, 23)
		Me.Text2.TabIndex = 1
		'
		'Label1
		'
		Me.Label1.BackColor = System.Drawing.Color.FromArgb(CType(CType(229, Byte), Integer), CType(CType(236, Byte), Integer), CType(CType(244, Byte), Integer))
		Me.Label1.Cursor = System.Windows.Forms.Cursors.Default
		Me.Label1.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Label1.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Label1.Location = New System.Drawing.Point(11, 16)
		Me.Label1.Name = "Label1"
		Me.Label1.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Label1.Size = New System.Drawing.Size(70, 12)
		Me.Label1.TabIndex = 21
		Me.Label1.Text = "Font Name:"
		Me.Label1.TextAlign = System.Drawing.ContentAlignment.TopRight
		'
		'Label2
		'
		Me.Label2.BackColor = System.Drawing.Color.FromArgb(CType(CType(229, Byte), Integer), CType(CType(236, Byte), Integer), CType(CType(244, Byte), Integer))
		Me.Label2.Cursor = System.Windows.Forms.Cursors.Default
		Me.Label2.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Label2.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Label2.Location = New System.Drawing.Point(168, 16)
		Me.Label2.Name = "Label2"
		Me.Label2.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Label2.Size = New System.Drawing.Size(63, 12)
		Me.Label2.TabIndex = 20
		Me.Label2.Text = "Font Size:"
		Me.Label2.TextAlign = System.Drawing.ContentAlignment.TopRight
		'
		'Frame2
		'
		Me.Frame2.BackColor = System.Drawing.Color.FromArgb(CType(CType(229, Byte), Integer), CType(CType(236, Byte), Integer), CType(CType(244, Byte), Integer))
		Me.Frame2.Controls.Add(Me.ImgUnOpt1)
		Me.Frame2.Controls.Add(Me.ImgOpt2)
		Me.Frame2.Controls.Add(Me.Label3)
		Me.Frame2.Controls.Add(Me.Label5)
		Me.Frame2.Controls.Add(Me.Label6)
		Me.Frame2.Controls.Add(Me.ImgOpt1)
		Me.Frame2.Controls.Add(Me.ImgUnOpt2)
		Me.Frame2.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Frame2.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Frame2.Location = New System.Drawing.Point(3, 134)
		Me.Frame2.Name = "Frame2"
		Me.Frame2.Padding = New System.Windows.Forms.Padding(0)
		Me.Frame2.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Frame2.Size = New System.Drawing.Size(322, 81)
		Me.Frame2.TabIndex = 15
		Me.Frame2.TabStop = False
		Me.Frame2.Text = "Logo on Invoice / Receipt"
		'
		'ImgUnOpt1
		'
		Me.ImgUnOpt1.Cursor = System.Windows.Forms.Cursors.Default
		Me.ImgUnOpt1.Image = CType(resources.GetObject("ImgUnOpt1.Image"), System.Drawing.Image)
		Me.ImgUnOpt1.Location = New System.Drawing.Point(16, 16)
		Me.ImgUnOpt1.Name = "ImgUnOpt1"
		Me.ImgUnOpt1.Size = New System.Drawing.Size(29, 29)
		Me.ImgUnOpt1.TabIndex = 0
		Me.ImgUnOpt1.TabStop = False
		'
		'ImgOpt2
		'
		Me.ImgOpt2.Cursor = System.Windows.Forms.Cursors.Default
		Me.ImgOpt2.Image = CType(resources.GetObject("ImgOpt2.Image"), System.Drawing.Image)
		Me.ImgOpt2.Location = New System.Drawing.Point(112, 16)
		Me.ImgOpt2.Name = "ImgOpt2"
		Me.ImgOpt2.Size = New System.Drawing.Size(29, 29)
		Me.ImgOpt2.TabIndex = 1
		Me.ImgOpt2.TabStop = False
		'
		'Label3
		'
		Me.Label3.BackColor = System.Drawing.Color.FromArgb(CType(CType(229, Byte), Integer), CType(CType(236, Byte), Integer), CType(CType(244, Byte), Integer))
		Me.Label3.Cursor = System.Windows.Forms.Cursors.Default
		Me.Label3.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Label3.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Label3.Location = New System.Drawing.Point(8, 56)
		Me.Label3.Name = "Label3"
		Me.Label3.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Label3.Size = New System.Drawing.Size(249, 17)
		Me.Label3.TabIndex = 18
		Me.Label3.Text = "Make sure your printer can print graphics."
		Me.Label3.TextAlign = System.Drawing.ContentAlignment.TopCenter
		'
		'Label5
		'
		Me.Label5.BackColor = System.Drawing.Color.FromArgb(CType(CType(229, Byte), Integer), CType(CType(236, Byte), Integer), CType(CType(244, Byte), Integer))
		Me.Label5.Cursor = System.Windows.Forms.Cursors.Default
		Me.Label5.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Label5.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Label5.Location = New System.Drawing.Point(48, 24)
		Me.Label5.Name = "Label5"
		Me.Label5.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Label5.Size = New System.Drawing.Size(41, 17)
		Me.Label5.TabIndex = 17
		Me.Label5.Text = "Yes"
		'
		'Label6
		'
		Me.Label6.BackColor = System.Drawing.Color.FromArgb(CType(CType(229, Byte), Integer), CType(CType(236, Byte), Integer), CType(CType(244, Byte), Integer))
		Me.Label6.Cursor = System.Windows.Forms.Cursors.Default
		Me.Label6.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Label6.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Label6.Location = New System.Drawing.Point(144, 24)
		Me.Label6.Name = "Label6"
		Me.Label6.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Label6.Size = New System.Drawing.Size(41, 17)
		Me.Label6.TabIndex = 16
		Me.Label6.Text = "No"
		'
		'ImgOpt1
		'
		Me.ImgOpt1.Cursor = System.Windows.Forms.Cursors.Default
		Me.ImgOpt1.Image = CType(resources.GetObject("ImgOpt1.Image"), System.Drawing.Image)
		Me.ImgOpt1.Location = New System.Drawing.Point(16, 16)
		Me.ImgOpt1.Name = "ImgOpt1"
		Me.ImgOpt1.Size = New System.Drawing.Size(29, 29)
		Me.ImgOpt1.TabIndex = 19
		Me.ImgOpt1.TabStop = False
		Me.ImgOpt1.Visible = False
		'
		'ImgUnOpt2
		'
		Me.ImgUnOpt2.Cursor = System.Windows.Forms.Cursors.Default
		Me.ImgUnOpt2.Image = CType(resources.GetObject("ImgUnOpt2.Image"), System.Drawing.Image)
		Me.ImgUnOpt2.Location = New System.Drawing.Point(112, 16)
		Me.ImgUnOpt2.Name = "ImgUnOpt2"
		Me.ImgUnOpt2.Size = New System.Drawing.Size(29, 29)
		Me.ImgUnOpt2.TabIndex = 20
		Me.ImgUnOpt2.TabStop = False
		Me.ImgUnOpt2.Visible = False
		'
		'Frame3
		'
		Me.Frame3.BackColor = System.Drawing.Color.FromArgb(CType(CType(229, Byte), Integer), CType(CType(236, Byte), Integer), CType(CType(244, Byte), Integer))
		Me.Frame3.Controls.Add(Me.ImgUnOpt3)
		Me.Frame3.Controls.Add(Me.ImgOpt4)
		Me.Frame3.Controls.Add(Me.Label4)
		Me.Frame3.Controls.Add(Me.Label7)
		Me.Frame3.Controls.Add(Me.Label8)
		Me.Frame3.Controls.Add(Me.ImgOpt3)
		Me.Frame3.Controls.Add(Me.ImgUnOpt4)
		Me.Frame3.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Frame3.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Frame3.Location = New System.Drawing.Point(3, 221)
		Me.Frame3.Name = "Frame3"
		Me.Frame3.Padding = New System.Windows.Forms.Padding(0)
		Me.Frame3.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Frame3.Size = New System.Drawing.Size(322, 81)
		Me.Frame3.TabIndex = 11
		Me.Frame3.TabStop = False
		Me.Frame3.Text = "Invoice Number as a Barcode on Invoice / Receipt"
		'
		'ImgUnOpt3
		'
		Me.ImgUnOpt3.Cursor = System.Windows.Forms.Cursors.Default
		Me.ImgUnOpt3.Image = CType(resources.GetObject("ImgUnOpt3.Image"), System.Drawing.Image)
		Me.ImgUnOpt3.Location = New System.Drawing.Point(16, 16)
		Me.ImgUnOpt3.Name = "ImgUnOpt3"
		Me.ImgUnOpt3.Size = New System.Drawing.Size(29, 29)
		Me.ImgUnOpt3.TabIndex = 0
		Me.ImgUnOpt3.TabStop = False
		'
		'ImgOpt4
		'
		Me.ImgOpt4.Cursor = System.Windows.Forms.Cursors.Default
		Me.ImgOpt4.Image = CType(resources.GetObject("ImgOpt4.Image"), System.Drawing.Image)
		Me.ImgOpt4.Location = New System.Drawing.Point(112, 16)
		Me.ImgOpt4.Name = "ImgOpt4"
		Me.ImgOpt4.Size = New System.Drawing.Size(29, 29)
		Me.ImgOpt4.TabIndex = 1
		Me.ImgOpt4.TabStop = False
		'
		'Label4
		'
		Me.Label4.BackColor = System.Drawing.Color.FromArgb(CType(CType(229, Byte), Integer), CType(CType(236, Byte), Integer), CType(CType(244, Byte), Integer))
		Me.Label4.Cursor = System.Windows.Forms.Cursors.Default
		Me.Label4.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Label4.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Label4.Location = New System.Drawing.Point(11, 48)
		Me.Label4.Name = "Label4"
		Me.Label4.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Label4.Size = New System.Drawing.Size(308, 21)
		Me.Label4.TabIndex = 14
		Me.Label4.Text = "Make sure your printer can print Code39 Barcodes."
		Me.Label4.TextAlign = System.Drawing.ContentAlignment.TopCenter
		'
		'Label7
		'
		Me.Label7.BackColor = System.Drawing.Color.FromArgb(CType(CType(229, Byte), Integer), CType(CType(236, Byte), Integer), CType(CType(244, Byte), Integer))
		Me.Label7.Cursor = System.Windows.Forms.Cursors.Default
		Me.Label7.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Label7.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Label7.Location = New System.Drawing.Point(48, 24)
		Me.Label7.Name = "Label7"
		Me.Label7.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Label7.Size = New System.Drawing.Size(41, 17)
		Me.Label7.TabIndex = 13
		Me.Label7.Text = "Yes"
		'
		'Label8
		'
		Me.Label8.BackColor = System.Drawing.Color.FromArgb(CType(CType(229, Byte), Integer), CType(CType(236, Byte), Integer), CType(CType(244, Byte), Integer))
		Me.Label8.Cursor = System.Windows.Forms.Cursors.Default
		Me.Label8.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Label8.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Label8.Location = New System.Drawing.Point(144, 24)
		Me.Label8.Name = "Label8"
		Me.Label8.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Label8.Size = New System.Drawing.Size(41, 17)
		Me.Label8.TabIndex = 12
		Me.Label8.Text = "No"
		'
		'ImgOpt3
		'
		Me.ImgOpt3.Cursor = System.Windows.Forms.Cursors.Default
		Me.ImgOpt3.Image = CType(resources.GetObject("ImgOpt3.Image"), System.Drawing.Image)
		Me.ImgOpt3.Location = New System.Drawing.Point(16, 16)
		Me.ImgOpt3.Name = "ImgOpt3"
		Me.ImgOpt3.Size = New System.Drawing.Size(29, 29)
		Me.ImgOpt3.TabIndex = 15
		Me.ImgOpt3.TabStop = False
		Me.ImgOpt3.Visible = False
		'
		'ImgUnOpt4
		'
		Me.ImgUnOpt4.Cursor = System.Windows.Forms.Cursors.Default
		Me.ImgUnOpt4.Image = CType(resources.GetObject("ImgUnOpt4.Image"), System.Drawing.Image)
		Me.ImgUnOpt4.Location = New System.Drawing.Point(112, 16)
		Me.ImgUnOpt4.Name = "ImgUnOpt4"
		Me.ImgUnOpt4.Size = New System.Drawing.Size(29, 29)
		Me.ImgUnOpt4.TabIndex = 16
		Me.ImgUnOpt4.TabStop = False
		Me.ImgUnOpt4.Visible = False
		'
		'Frame4
		'
		Me.Frame4.BackColor = System.Drawing.Color.FromArgb(CType(CType(229, Byte), Integer), CType(CType(236, Byte), Integer), CType(CType(244, Byte), Integer))
		Me.Frame4.Controls.Add(Me.ImgUnOpt5)
		Me.Frame4.Controls.Add(Me.ImgOpt6)
		Me.Frame4.Controls.Add(Me.Label9)
		Me.Frame4.Controls.Add(Me.Label10)
		Me.Frame4.Controls.Add(Me.ImgOpt5)
		Me.Frame4.Controls.Add(Me.ImgUnOpt6)
		Me.Frame4.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Frame4.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Frame4.Location = New System.Drawing.Point(3, 308)
		Me.Frame4.Name = "Frame4"
		Me.Frame4.Padding = New System.Windows.Forms.Padding(0)
		Me.Frame4.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Frame4.Size = New System.Drawing.Size(324, 49)
		Me.Frame4.TabIndex = 8
		Me.Frame4.TabStop = False
		Me.Frame4.Text = "Customer's Name on Invoice / Receipt"
		'
		'ImgUnOpt5
		'
		Me.ImgUnOpt5.Cursor = System.Windows.Forms.Cursors.Default
		Me.ImgUnOpt5.Image = CType(resources.GetObject("ImgUnOpt5.Image"), System.Drawing.Image)
		Me.ImgUnOpt5.Location = New System.Drawing.Point(16, 17)
		Me.ImgUnOpt5.Name = "ImgUnOpt5"
		Me.ImgUnOpt5.Size = New System.Drawing.Size(29, 29)
		Me.ImgUnOpt5.TabIndex = 0
		Me.ImgUnOpt5.TabStop = False
		'
		'ImgOpt6
		'
		Me.ImgOpt6.Cursor = System.Windows.Forms.Cursors.Default
		Me.ImgOpt6.Image = CType(resources.GetObject("ImgOpt6.Image"), System.Drawing.Image)
		Me.ImgOpt6.Location = New System.Drawing.Point(112, 17)
		Me.ImgOpt6.Name = "ImgOpt6"
		Me.ImgOpt6.Size = New System.Drawing.Size(29, 29)
		Me.ImgOpt6.TabIndex = 1
		Me.ImgOpt6.TabStop = False
		'
		'Label9
		'
		Me.Label9.BackColor = System.Drawing.Color.FromArgb(CType(CType(229, Byte), Integer), CType(CType(236, Byte), Integer), CType(CType(244, Byte), Integer))
		Me.Label9.Cursor = System.Windows.Forms.Cursors.Default
		Me.Label9.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Label9.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Label9.Location = New System.Drawing.Point(48, 25)
		Me.Label9.Name = "Label9"
		Me.Label9.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Label9.Size = New System.Drawing.Size(41, 17)
		Me.Label9.TabIndex = 10
		Me.Label9.Text = "Yes"
		'
		'Label10
		'
		Me.Label10.BackColor = System.Drawing.Color.FromArgb(CType(CType(229, Byte), Integer), CType(CType(236, Byte), Integer), CType(CType(244, Byte), Integer))
		Me.Label10.Cursor = System.Windows.Forms.Cursors.Default
		Me.Label10.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Label10.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Label10.Location = New System.Drawing.Point(144, 25)
		Me.Label10.Name = "Label10"
		Me.Label10.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Label10.Size = New System.Drawing.Size(41, 17)
		Me.Label10.TabIndex = 9
		Me.Label10.Text = "No"
		'
		'ImgOpt5
		'
		Me.ImgOpt5.Cursor = System.Windows.Forms.Cursors.Default
		Me.ImgOpt5.Image = CType(resources.GetObject("ImgOpt5.Image"), System.Drawing.Image)
		Me.ImgOpt5.Location = New System.Drawing.Point(16, 17)
		Me.ImgOpt5.Name = "ImgOpt5"
		Me.ImgOpt5.Size = New System.Drawing.Size(29, 29)
		Me.ImgOpt5.TabIndex = 11
		Me.ImgOpt5.TabStop = False
		Me.ImgOpt5.Visible = False
		'
		'ImgUnOpt6
		'
		Me.ImgUnOpt6.Cursor = System.Windows.Forms.Cursors.Default
		Me.ImgUnOpt6.Image = CType(resources.GetObject("ImgUnOpt6.Image"), System.Drawing.Image)
		Me.ImgUnOpt6.Location = New System.Drawing.Point(112, 17)
		Me.ImgUnOpt6.Name = "ImgUnOpt6"
		Me.ImgUnOpt6.Size = New System.Drawing.Size(29, 29)
		Me.ImgUnOpt6.TabIndex = 12
		Me.ImgUnOpt6.TabStop = False
		Me.ImgUnOpt6.Visible = False
		'
		'Frame5
		'
		Me.Frame5.BackColor = System.Drawing.Color.FromArgb(CType(CType(229, Byte), Integer), CType(CType(236, Byte), Integer), CType(CType(244, Byte), Integer))
		Me.Frame5.Controls.Add(Me.ImgUnOpt7)
		Me.Frame5.Controls.Add(Me.ImgOpt8)
		Me.Frame5.Controls.Add(Me.Label11)
		Me.Frame5.Controls.Add(Me.Label12)
		Me.Frame5.Controls.Add(Me.ImgOpt7)
		Me.Frame5.Controls.Add(Me.ImgUnOpt8)
		Me.Frame5.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Frame5.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Frame5.Location = New System.Drawing.Point(359, 8)
		Me.Frame5.Name = "Frame5"
		Me.Frame5.Padding = New System.Windows.Forms.Padding(0)
		Me.Frame5.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Frame5.Size = New System.Drawing.Size(324, 49)
		Me.Frame5.TabIndex = 5
		Me.Frame5.TabStop = False
		Me.Frame5.Text = "Customer's Address on Invoice / Receipt"
		'
		'ImgUnOpt7
		'
		Me.ImgUnOpt7.Cursor = System.Windows.Forms.Cursors.Default
		Me.ImgUnOpt7.Image = CType(resources.GetObject("ImgUnOpt7.Image"), System.Drawing.Image)
		Me.ImgUnOpt7.Location = New System.Drawing.Point(24, 16)
		Me.ImgUnOpt7.Name = "ImgUnOpt7"
		Me.ImgUnOpt7.Size = New System.Drawing.Size(29, 29)
		Me.ImgUnOpt7.TabIndex = 0
		Me.ImgUnOpt7.TabStop = False
		'
		'ImgOpt8
		'
		Me.ImgOpt8.Cursor = System.Windows.Forms.Cursors.Default
		Me.ImgOpt8.Image = CType(resources.GetObject("ImgOpt8.Image"), System.Drawing.Image)
		Me.ImgOpt8.Location = New System.Drawing.Point(104, 16)
		Me.ImgOpt8.Name = "ImgOpt8"
		Me.ImgOpt8.Size = New System.Drawing.Size(29, 29)
		Me.ImgOpt8.TabIndex = 1
		Me.ImgOpt8.TabStop = False
		'
		'Label11
		'
		Me.Label11.BackColor = System.Drawing.Color.FromArgb(CType(CType(229, Byte), Integer), CType(CType(236, Byte), Integer), CType(CType(244, Byte), Integer))
		Me.Label11.Cursor = System.Windows.Forms.Cursors.Default
		Me.Label11.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Label11.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Label11.Location = New System.Drawing.Point(56, 24)
		Me.Label11.Name = "Label11"
		Me.Label11.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Label11.Size = New System.Drawing.Size(41, 17)
		Me.Label11.TabIndex = 7
		Me.Label11.Text = "Yes"
		'
		'Label12
		'
		Me.Label12.BackColor = System.Drawing.Color.FromArgb(CType(CType(229, Byte), Integer), CType(CType(236, Byte), Integer), CType(CType(244, Byte), Integer))
		Me.Label12.Cursor = System.Windows.Forms.Cursors.Default
		Me.Label12.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Label12.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Label12.Location = New System.Drawing.Point(136, 24)
		Me.Label12.Name = "Label12"
		Me.Label12.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Label12.Size = New System.Drawing.Size(41, 17)
		Me.Label12.TabIndex = 6
		Me.Label12.Text = "No"
		'
		'ImgOpt7
		'
		Me.ImgOpt7.Cursor = System.Windows.Forms.Cursors.Default
		Me.ImgOpt7.Image = CType(resources.GetObject("ImgOpt7.Image"), System.Drawing.Image)
		Me.ImgOpt7.Location = New System.Drawing.Point(24, 16)
		Me.ImgOpt7.Name = "ImgOpt7"
		Me.ImgOpt7.Size = New System.Drawing.Size(29, 29)
		Me.ImgOpt7.TabIndex = 8
		Me.ImgOpt7.TabStop = False
		Me.ImgOpt7.Visible = False
		'
		'ImgUnOpt8
		'
		Me.ImgUnOpt8.Cursor = System.Windows.Forms.Cursors.Default
		Me.ImgUnOpt8.Image = CType(resources.GetObject("ImgUnOpt8.Image"), System.Drawing.Image)
		Me.ImgUnOpt8.Location = New System.Drawing.Point(104, 16)
		Me.ImgUnOpt8.Name = "ImgUnOpt8"
		Me.ImgUnOpt8.Size = New System.Drawing.Size(29, 29)
		Me.ImgUnOpt8.TabIndex = 9
		Me.ImgUnOpt8.TabStop = False
		Me.ImgUnOpt8.Visible = False
		'
		'Frame6
		'
		Me.Frame6.BackColor = System.Drawing.Color.FromArgb(CType(CType(229, Byte), Integer), CType(CType(236, Byte), Integer), CType(CType(244, Byte), Integer))
		Me.Frame6.Controls.Add(Me.ImgUnOpt9)
		Me.Frame6.Controls.Add(Me.ImgOpt10)
		Me.Frame6.Controls.Add(Me.Label13)
		Me.Frame6.Controls.Add(Me.Label14)
		Me.Frame6.Controls.Add(Me.ImgOpt9)
		Me.Frame6.Controls.Add(Me.ImgUnOpt10)
		Me.Frame6.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Frame6.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Frame6.Location = New System.Drawing.Point(359, 64)
		Me.Frame6.Name = "Frame6"
		Me.Frame6.Padding = New System.Windows.Forms.Padding(0)
		Me.Frame6.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Frame6.Size = New System.Drawing.Size(324, 49)
		Me.Frame6.TabIndex = 2
		Me.Frame6.TabStop = False
		Me.Frame6.Text = "Customer's Phone Number(s) on Invoice / Receipt"
		'
		'ImgUnOpt9
		'
		Me.ImgUnOpt9.Cursor = System.Windows.Forms.Cursors.Default
		Me.ImgUnOpt9.Image = CType(resources.GetObject("ImgUnOpt9.Image"), System.Drawing.Image)
		Me.ImgUnOpt9.Location = New System.Drawing.Point(24, 16)
		Me.ImgUnOpt9.Name = "ImgUnOpt9"
		Me.ImgUnOpt9.Size = New System.Drawing.Size(29, 29)
		Me.ImgUnOpt9.TabIndex = 0
		Me.ImgUnOpt9.TabStop = False
		'
		'ImgOpt10
		'
		Me.ImgOpt10.Cursor = System.Windows.Forms.Cursors.Default
		Me.ImgOpt10.Image = CType(resources.GetObject("ImgOpt10.Image"), System.Drawing.Image)
		Me.ImgOpt10.Location = New System.Drawing.Point(104, 16)
		Me.ImgOpt10.Name = "ImgOpt10"
		Me.ImgOpt10.Size = New System.Drawing.Size(29, 29)
		Me.ImgOpt10.TabIndex = 1
		Me.ImgOpt10.TabStop = False
		'
		'Label13
		'
		Me.Label13.BackColor = System.Drawing.Color.FromArgb(CType(CType(229, Byte), Integer), CType(CType(236, Byte), Integer), CType(CType(244, Byte), Integer))
		Me.Label13.Cursor = System.Windows.Forms.Cursors.Default
		Me.Label13.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Label13.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Label13.Location = New System.Drawing.Point(56, 24)
		Me.Label13.Name = "Label13"
		Me.Label13.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Label13.Size = New System.Drawing.Size(41, 17)
		Me.Label13.TabIndex = 4
		Me.Label13.Text = "Yes"
		'
		'Label14
		'
		Me.Label14.BackColor = System.Drawing.Color.FromArgb(CType(CType(229, Byte), Integer), CType(CType(236, Byte), Integer), CType(CType(244, Byte), Integer))
		Me.Label14.Cursor = System.Windows.Forms.Cursors.Default
		Me.Label14.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Label14.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Label14.Location = New System.Drawing.Point(136, 24)
		Me.Label14.Name = "Label14"
		Me.Label14.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Label14.Size = New System.Drawing.Size(41, 17)
		Me.Label14.TabIndex = 3
		Me.Label14.Text = "No"
		'
		'ImgOpt9
		'
		Me.ImgOpt9.Cursor = System.Windows.Forms.Cursors.Default
		Me.ImgOpt9.Image = CType(resources.GetObject("ImgOpt9.Image"), System.Drawing.Image)
		Me.ImgOpt9.Location = New System.Drawing.Point(24, 16)
		Me.ImgOpt9.Name = "ImgOpt9"
		Me.ImgOpt9.Size = New System.Drawing.Size(29, 29)
		Me.ImgOpt9.TabIndex = 5
		Me.ImgOpt9.TabStop = False
		Me.ImgOpt9.Visible = False
		'
		'ImgUnOpt10
		'
		Me.ImgUnOpt10.Cursor = System.Windows.Forms.Cursors.Default
		Me.ImgUnOpt10.Image = CType(resources.GetObject("ImgUnOpt10.Image"), System.Drawing.Image)
		Me.ImgUnOpt10.Location = New System.Drawing.Point(104, 16)
		Me.ImgUnOpt10.Name = "ImgUnOpt10"
		Me.ImgUnOpt10.Size = New System.Drawing.Size(29, 29)
		Me.ImgUnOpt10.TabIndex = 6
		Me.ImgUnOpt10.TabStop = False
		Me.ImgUnOpt10.Visible = False
		'
		'Button19
		'
		Me.Button19.BackgroundImage = CType(resources.GetObject("Button19.BackgroundImage"), System.Drawing.Image)
		Me.Button19.FlatAppearance.BorderColor = System.Drawing.Color.White
		Me.Button19.FlatAppearance.BorderSize = 0
		Me.Button19.FlatStyle = System.Windows.Forms.FlatStyle.Flat
		Me.Button19.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Button19.ForeColor = System.Drawing.Color.White
		Me.Button19.Location = New System.Drawing.Point(620, 298)
		Me.Button19.Name = "Button19"
		Me.Button19.Size = New System.Drawing.Size(71, 60)
		Me.Button19.TabIndex = 213
		Me.Button19.Text = "Main Menu"
		Me.Button19.UseVisualStyleBackColor = True
		'
		'Button18
		'
		Me.Button18.BackgroundImage = CType(resources.GetObject("Button18.BackgroundImage"), System.Drawing.Image)
		Me.Button18.FlatAppearance.BorderColor = System.Drawing.Color.White
		Me.Button18.FlatAppearance.BorderSize = 0
		Me.Button18.FlatStyle = System.Windows.Forms.FlatStyle.Flat
		Me.Button18.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Button18.ForeColor = System.Drawing.Color.White
		Me.Button18.Location = New System.Drawing.Point(472, 298)
		Me.Button18.Name = "Button18"
		Me.Button18.Size = New System.Drawing.Size(71, 60)
		Me.Button18.TabIndex = 212
		Me.Button18.Text = "Submit Changes"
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
		Me.Button17.Location = New System.Drawing.Point(395, 298)
		Me.Button17.Name = "Button17"
		Me.Button17.Size = New System.Drawing.Size(71, 60)
		Me.Button17.TabIndex = 211
		Me.Button17.Text = "Restore Defaults"
		Me.Button17.UseVisualStyleBackColor = True
		'
		'ImgUnOpt11
		'
		Me.ImgUnOpt11.Cursor = System.Windows.Forms.Cursors.Default
		Me.ImgUnOpt11.Image = CType(resources.GetObject("ImgUnOpt11.Image"), System.Drawing.Image)
		Me.ImgUnOpt11.Location = New System.Drawing.Point(367, 206)
		Me.ImgUnOpt11.Name = "ImgUnOpt11"
		Me.ImgUnOpt11.Size = New System.Drawing.Size(29, 29)
		Me.ImgUnOpt11.TabIndex = 214
		Me.ImgUnOpt11.TabStop = False
		'
		'ImgOpt12
		'
		Me.ImgOpt12.Cursor = System.Windows.Forms.Cursors.Default
		Me.ImgOpt12.Image = CType(resources.GetObject("ImgOpt12.Image"), System.Drawing.Image)
		Me.ImgOpt12.Location = New System.Drawing.Point(367, 242)
		Me.ImgOpt12.Name = "ImgOpt12"
		Me.ImgOpt12.Size = New System.Drawing.Size(29, 29)
		Me.ImgOpt12.TabIndex = 215
		Me.ImgOpt12.TabStop = False
		'
		'Label15
		'
		Me.Label15.BackColor = System.Drawing.Color.FromArgb(CType(CType(229, Byte), Integer), CType(CType(236, Byte), Integer), CType(CType(244, Byte), Integer))
		Me.Label15.Cursor = System.Windows.Forms.Cursors.Default
		Me.Label15.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Label15.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Label15.Location = New System.Drawing.Point(399, 206)
		Me.Label15.Name = "Label15"
		Me.Label15.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Label15.Size = New System.Drawing.Size(284, 29)
		Me.Label15.TabIndex = 217
		Me.Label15.Text = "Shorten receipts by combining multiple lines with same ItemID, in one line with c" & _
			"ombined quantity."
		'
		'Label16
		'
		Me.Label16.BackColor = System.Drawing.Color.FromArgb(CType(CType(229, Byte), Integer), CType(CType(236, Byte), Integer), CType(CType(244, Byte), Integer))
		Me.Label16.Cursor = System.Windows.Forms.Cursors.Default
		Me.Label16.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Label16.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Label16.Location = New System.Drawing.Point(399, 242)
		Me.Label16.Name = "Label16"
		Me.Label16.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Label16.Size = New System.Drawing.Size(267, 29)
		Me.Label16.TabIndex = 216
		Me.Label16.Text = "Leave potentially longer receipts, with the posibility of multiple lines of the s" & _
			"ame itemID"
		'
		'ImgOpt11
		'
		Me.ImgOpt11.Cursor = System.Windows.Forms.Cursors.Default
		Me.ImgOpt11.Image = CType(resources.GetObject("ImgOpt11.Image"), System.Drawing.Image)
		Me.ImgOpt11.Location = New System.Drawing.Point(367, 206)
		Me.ImgOpt11.Name = "ImgOpt11"
		Me.ImgOpt11.Size = New System.Drawing.Size(29, 29)
		Me.ImgOpt11.TabIndex = 218
		Me.ImgOpt11.TabStop = False
		Me.ImgOpt11.Visible = False
		'
		'ImgUnOpt12
		'
		Me.ImgUnOpt12.Cursor = System.Windows.Forms.Cursors.Default
		Me.ImgUnOpt12.Image = CType(resources.GetObject("ImgUnOpt12.Image"), System.Drawing.Image)
		Me.ImgUnOpt12.Location = New System.Drawing.Point(367, 242)
		Me.ImgUnOpt12.Name = "ImgUnOpt12"
		Me.ImgUnOpt12.Size = New System.Drawing.Size(29, 29)
		Me.ImgUnOpt12.TabIndex = 219
		Me.ImgUnOpt12.TabStop = False
		Me.ImgUnOpt12.Visible = False
		'
		'GroupBox1
		'
		Me.GroupBox1.BackColor = System.Drawing.Color.FromArgb(CType(CType(229, Byte), Integer), CType(CType(236, Byte), Integer), CType(CType(244, Byte), Integer))
		Me.GroupBox1.Controls.Add(Me.TextBox1)
		Me.GroupBox1.Controls.Add(Me.TextBox2)
		Me.GroupBox1.Controls.Add(Me.Label17)
		Me.GroupBox1.Controls.Add(Me.Label18)
		Me.GroupBox1.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.GroupBox1.ForeColor = System.Drawing.SystemColors.ControlText
		Me.GroupBox1.Location = New System.Drawing.Point(3, 72)
		Me.GroupBox1.Name = "GroupBox1"
		Me.GroupBox1.Padding = New System.Windows.Forms.Padding(0)
		Me.GroupBox1.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.GroupBox1.Size = New System.Drawing.Size(324, 58)
		Me.GroupBox1.TabIndex = 220
		Me.GroupBox1.TabStop = False
		Me.GroupBox1.Text = "Kitchen / Bar Printer Font Settings"
		'
		'TextBox1
		'
		Me.TextBox1.AcceptsReturn = True
		Me.TextBox1.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer))
		Me.TextBox1.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.TextBox1.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.TextBox1.ForeColor = System.Drawing.Color.Black
		Me.TextBox1.Location = New System.Drawing.Point(9, 31)
		Me.TextBox1.MaxLength = 0
		Me.TextBox1.Name = "TextBox1"
		Me.TextBox1.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.TextBox1.Size = New System.Drawing.Size(121, 23)
		Me.TextBox1.TabIndex = 0
		'
		'TextBox2
		'
		Me.TextBox2.AcceptsReturn = True
		Me.TextBox2.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer))
		Me.TextBox2.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.TextBox2.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.TextBox2.ForeColor = System.Drawing.Color.Black
		Me.TextBox2.Location = New System.Drawing.Point(171, 31)
		Me.TextBox2.MaxLength = 0
		Me.TextBox2.Name = "TextBox2"
		Me.TextBox2.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.TextBox2.Size = New System.Drawing.Size(33, 23)
		Me.TextBox2.TabIndex = 1
		'
		'Label17
		'
		Me.Label17.BackColor = System.Drawing.Color.FromArgb(CType(CType(229, Byte), Integer), CType(CType(236, Byte), Integer), CType(CType(244, Byte), Integer))
		Me.Label17.Cursor = System.Windows.Forms.Cursors.Default
		Me.Label17.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Label17.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Label17.Location = New System.Drawing.Point(11, 16)
		Me.Label17.Name = "Label17"
		Me.Label17.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Label17.Size = New System.Drawing.Size(70, 12)
		Me.Label17.TabIndex = 21
		Me.Label17.Text = "Font Name:"
		Me.Label17.TextAlign = System.Drawing.ContentAlignment.TopRight
		'
		'Label18
		'
		Me.Label18.BackColor = System.Drawing.Color.FromArgb(CType(CType(229, Byte), Integer), CType(CType(236, Byte), Integer), CType(CType(244, Byte), Integer))
		Me.Label18.Cursor = System.Windows.Forms.Cursors.Default
		Me.Label18.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Label18.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Label18.Location = New System.Drawing.Point(168, 16)
		Me.Label18.Name = "Label18"
		Me.Label18.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Label18.Size = New System.Drawing.Size(63, 12)
		Me.Label18.TabIndex = 20
		Me.Label18.Text = "Font Size:"
		Me.Label18.TextAlign = System.Drawing.ContentAlignment.TopRight
		'
		'Form60
		'
		Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 14.0!)
		Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.None
		Me.BackColor = System.Drawing.Color.FromArgb(CType(CType(229, Byte), Integer), CType(CType(236, Byte), Integer), CType(CType(244, Byte), Integer))
		Me.ClientSize = New System.Drawing.Size(695, 363)
		Me.ControlBox = False
		Me.Controls.Add(Me.GroupBox1)
		Me.Controls.Add(Me.ImgUnOpt12)
		Me.Controls.Add(Me.ImgOpt11)
		Me.Controls.Add(Me.Label15)
		Me.Controls.Add(Me.Label16)
		Me.Controls.Add(Me.Button19)
		Me.Controls.Add(Me.Frame7)
		Me.Controls.Add(Me.Button18)
		Me.Controls.Add(Me.Frame1)
		Me.Controls.Add(Me.Button17)
		Me.Controls.Add(Me.Frame2)
		Me.Controls.Add(Me.Frame3)
		Me.Controls.Add(Me.Frame4)
		Me.Controls.Add(Me.Frame5)
		Me.Controls.Add(Me.Frame6)
		Me.Controls.Add(Me.ImgUnOpt11)
		Me.Controls.Add(Me.ImgOpt12)
		Me.Cursor = System.Windows.Forms.Cursors.Default
		Me.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
		Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
		Me.Location = New System.Drawing.Point(1, 1)
		Me.MaximizeBox = False
		Me.MinimizeBox = False
		Me.Name = "Form60"
		Me.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Frame7.ResumeLayout(False)
		Me.Frame7.PerformLayout()
		CType(Me.TrackBar1, System.ComponentModel.ISupportInitialize).EndInit()
		Me.Frame1.ResumeLayout(False)
		Me.Frame1.PerformLayout()
		Me.Frame2.ResumeLayout(False)
		CType(Me.ImgUnOpt1, System.ComponentModel.ISupportInitialize).EndInit()
		CType(Me.ImgOpt2, System.ComponentModel.ISupportInitialize).EndInit()
		CType(Me.ImgOpt1, System.ComponentModel.ISupportInitialize).EndInit()
		CType(Me.ImgUnOpt2, System.ComponentModel.ISupportInitialize).EndInit()
		Me.Frame3.ResumeLayout(False)
		CType(Me.ImgUnOpt3, System.ComponentModel.ISupportInitialize).EndInit()
		CType(Me.ImgOpt4, System.ComponentModel.ISupportInitialize).EndInit()
		CType(Me.ImgOpt3, System.ComponentModel.ISupportInitialize).EndInit()
		CType(Me.ImgUnOpt4, System.ComponentModel.ISupportInitialize).EndInit()
		Me.Frame4.ResumeLayout(False)
		CType(Me.ImgUnOpt5, System.ComponentModel.ISupportInitialize).EndInit()
		CType(Me.ImgOpt6, System.ComponentModel.ISupportInitialize).EndInit()
		CType(Me.ImgOpt5, System.ComponentModel.ISupportInitialize).EndInit()
		CType(Me.ImgUnOpt6, System.ComponentModel.ISupportInitialize).EndInit()
		Me.Frame5.ResumeLayout(False)
		CType(Me.ImgUnOpt7, System.ComponentModel.ISupportInitialize).EndInit()
		CType(Me.ImgOpt8, System.ComponentModel.ISupportInitialize).EndInit()
		CType(Me.ImgOpt7, System.ComponentModel.ISupportInitialize).EndInit()
		CType(Me.ImgUnOpt8, System.ComponentModel.ISupportInitialize).EndInit()
		Me.Frame6.ResumeLayout(False)
		CType(Me.ImgUnOpt9, System.ComponentModel.ISupportInitialize).EndInit()
		CType(Me.ImgOpt10, System.ComponentModel.ISupportInitialize).EndInit()
		CType(Me.ImgOpt9, System.ComponentModel.ISupportInitialize).EndInit()
		CType(Me.ImgUnOpt10, System.ComponentModel.ISupportInitialize).EndInit()
		CType(Me.BindingSource1, System.ComponentModel.ISupportInitialize).EndInit()
		CType(Me.ImgUnOpt11, System.ComponentModel.ISupportInitialize).EndInit()
		CType(Me.ImgOpt12, System.ComponentModel.ISupportInitialize).EndInit()
		CType(Me.ImgOpt11, System.ComponentModel.ISupportInitialize).EndInit()
		CType(Me.ImgUnOpt12, System.ComponentModel.ISupportInitialize).EndInit()
		Me.GroupBox1.ResumeLayout(False)
		Me.GroupBox1.PerformLayout()
		Me.ResumeLayout(False)

	End Sub
#End Region 
End Class
