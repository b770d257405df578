<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Form15
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal Disposing As Boolean)
        If Disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(Disposing)
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim form1Resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Form1))
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Text1 = New System.Windows.Forms.TextBox()
        Me.Button25 = New System.Windows.Forms.Button()
        Me.Frame1 = New System.Windows.Forms.GroupBox()
        Me.ImgOpt1 = New System.Windows.Forms.PictureBox()
        Me.ImgUnOpt1 = New System.Windows.Forms.PictureBox()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.ImgOpt2 = New System.Windows.Forms.PictureBox()
        Me.ImgUnOpt2 = New System.Windows.Forms.PictureBox()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.ImgOpt3 = New System.Windows.Forms.PictureBox()
        Me.ImgUnOpt3 = New System.Windows.Forms.PictureBox()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.ImgOpt4 = New System.Windows.Forms.PictureBox()
        Me.ImgUnOpt4 = New System.Windows.Forms.PictureBox()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.Text2 = New System.Windows.Forms.TextBox()
        Me.Text3 = New System.Windows.Forms.TextBox()
        Me.CapInvoice = New System.Windows.Forms.Label()
        Me.Text12 = New System.Windows.Forms.TextBox()
        Me.CapDate = New System.Windows.Forms.Label()
        Me.Text13 = New System.Windows.Forms.TextBox()
        Me.CapTime = New System.Windows.Forms.Label()
        Me.Text8 = New System.Windows.Forms.TextBox()
        Me.CapRegister = New System.Windows.Forms.Label()
        Me.Text11 = New System.Windows.Forms.TextBox()
        Me.CapCustomer = New System.Windows.Forms.Label()
        Me.Text4 = New System.Windows.Forms.TextBox()
        Me.CapEmployee = New System.Windows.Forms.Label()
        Me.Text9 = New System.Windows.Forms.TextBox()
        Me.CapLocation = New System.Windows.Forms.Label()
        Me.Text7 = New System.Windows.Forms.TextBox()
        Me.CapPayment = New System.Windows.Forms.Label()
        Me.Text6 = New System.Windows.Forms.TextBox()
        Me.DataGridView1 = New System.Windows.Forms.DataGridView()
        Me.Button17 = New System.Windows.Forms.Button()
        Me.Button3 = New System.Windows.Forms.Button()
        Me.Button2 = New System.Windows.Forms.Button()
        Me.Button4 = New System.Windows.Forms.Button()
        Me.Button1 = New System.Windows.Forms.Button()
        Me.BindingSource1 = New System.Windows.Forms.BindingSource(Me.components)
        Me.PrintDocument1 = New System.Drawing.Printing.PrintDocument()
        Me.Frame1.SuspendLayout()
        CType(Me.ImgOpt1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ImgUnOpt1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ImgOpt2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ImgUnOpt2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ImgOpt3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ImgUnOpt3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ImgOpt4, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ImgUnOpt4, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.DataGridView1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.BindingSource1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'Label1
        '
        Me.Label1.Location = New System.Drawing.Point(10, 14)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(226, 17)
        Me.Label1.Text = "Input the invoice number here:"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'Text1
        '
        Me.Text1.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.Text1.Location = New System.Drawing.Point(240, 12)
        Me.Text1.Name = "Text1"
        Me.Text1.Size = New System.Drawing.Size(150, 21)
        Me.Text1.TabIndex = 0
        '
        'Button25
        '
        Me.Button25.BackColor = System.Drawing.Color.FromArgb(CType(CType(40, Byte), Integer), CType(CType(80, Byte), Integer), CType(CType(160, Byte), Integer))
        Me.Button25.BackgroundImage = My.Resources.Resources.Button1
        Me.Button25.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.Button25.FlatAppearance.BorderSize = 0
        Me.Button25.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Button25.ForeColor = System.Drawing.Color.White
        Me.Button25.Location = New System.Drawing.Point(396, 6)
        Me.Button25.Name = "Button25"
        Me.Button25.Size = New System.Drawing.Size(71, 34)
        Me.Button25.TabIndex = 1
        Me.Button25.Text = "Find"
        Me.Button25.UseVisualStyleBackColor = False
        '
        'Frame1
        '
        Me.Frame1.Controls.Add(Me.Text3)
        Me.Frame1.Controls.Add(Me.Text2)
        Me.Frame1.Controls.Add(Me.Label12)
        Me.Frame1.Controls.Add(Me.ImgUnOpt4)
        Me.Frame1.Controls.Add(Me.ImgOpt4)
        Me.Frame1.Controls.Add(Me.Label11)
        Me.Frame1.Controls.Add(Me.ImgUnOpt3)
        Me.Frame1.Controls.Add(Me.ImgOpt3)
        Me.Frame1.Controls.Add(Me.Label10)
        Me.Frame1.Controls.Add(Me.ImgUnOpt2)
        Me.Frame1.Controls.Add(Me.ImgOpt2)
        Me.Frame1.Controls.Add(Me.Label7)
        Me.Frame1.Controls.Add(Me.ImgUnOpt1)
        Me.Frame1.Controls.Add(Me.ImgOpt1)
        Me.Frame1.Location = New System.Drawing.Point(480, 2)
        Me.Frame1.Name = "Frame1"
        Me.Frame1.Size = New System.Drawing.Size(310, 100)
        Me.Frame1.TabIndex = 2
        Me.Frame1.Text = "Search by"
        '
        'ImgOpt1
        '
        Me.ImgOpt1.BackColor = System.Drawing.Color.FromArgb(CType(CType(40, Byte), Integer), CType(CType(80, Byte), Integer), CType(CType(160, Byte), Integer))
        Me.ImgOpt1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.ImgOpt1.Cursor = System.Windows.Forms.Cursors.Hand
        Me.ImgOpt1.Image = CType(form1Resources.GetObject("ImgOpt1.Image"), System.Drawing.Image)
        Me.ImgOpt1.Location = New System.Drawing.Point(8, 18)
        Me.ImgOpt1.Name = "ImgOpt1"
        Me.ImgOpt1.Size = New System.Drawing.Size(28, 23)
        '
        'ImgUnOpt1
        '
        Me.ImgUnOpt1.BackColor = System.Drawing.Color.White
        Me.ImgUnOpt1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.ImgUnOpt1.Cursor = System.Windows.Forms.Cursors.Hand
        Me.ImgUnOpt1.Image = CType(form1Resources.GetObject("ImgUnOpt1.Image"), System.Drawing.Image)
        Me.ImgUnOpt1.Location = New System.Drawing.Point(8, 18)
        Me.ImgUnOpt1.Name = "ImgUnOpt1"
        Me.ImgUnOpt1.Size = New System.Drawing.Size(28, 23)
        Me.ImgUnOpt1.Visible = False
        '
        'Label7
        '
        Me.Label7.Location = New System.Drawing.Point(40, 22)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(100, 17)
        Me.Label7.Text = "Invoice #"
        '
        'ImgOpt2
        '
        Me.ImgOpt2.BackColor = System.Drawing.Color.FromArgb(CType(CType(40, Byte), Integer), CType(CType(80, Byte), Integer), CType(CType(160, Byte), Integer))
        Me.ImgOpt2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.ImgOpt2.Cursor = System.Windows.Forms.Cursors.Hand
        Me.ImgOpt2.Image = CType(form1Resources.GetObject("ImgOpt1.Image"), System.Drawing.Image)
        Me.ImgOpt2.Location = New System.Drawing.Point(150, 18)
        Me.ImgOpt2.Name = "ImgOpt2"
        Me.ImgOpt2.Size = New System.Drawing.Size(28, 23)
        Me.ImgOpt2.Visible = False
        '
        'ImgUnOpt2
        '
        Me.ImgUnOpt2.BackColor = System.Drawing.Color.White
        Me.ImgUnOpt2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.ImgUnOpt2.Cursor = System.Windows.Forms.Cursors.Hand
        Me.ImgUnOpt2.Image = CType(form1Resources.GetObject("ImgUnOpt1.Image"), System.Drawing.Image)
        Me.ImgUnOpt2.Location = New System.Drawing.Point(150, 18)
        Me.ImgUnOpt2.Name = "ImgUnOpt2"
        Me.ImgUnOpt2.Size = New System.Drawing.Size(28, 23)
        '
        'Label10
        '
        Me.Label10.Location = New System.Drawing.Point(182, 22)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(120, 17)
        Me.Label10.Text = "Customer name"
        '
        'ImgOpt3
        '
        Me.ImgOpt3.BackColor = System.Drawing.Color.FromArgb(CType(CType(40, Byte), Integer), CType(CType(80, Byte), Integer), CType(CType(160, Byte), Integer))
        Me.ImgOpt3.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.ImgOpt3.Cursor = System.Windows.Forms.Cursors.Hand
        Me.ImgOpt3.Image = CType(form1Resources.GetObject("ImgOpt1.Image"), System.Drawing.Image)
        Me.ImgOpt3.Location = New System.Drawing.Point(8, 46)
        Me.ImgOpt3.Name = "ImgOpt3"
        Me.ImgOpt3.Size = New System.Drawing.Size(28, 23)
        Me.ImgOpt3.Visible = False
        '
        'ImgUnOpt3
        '
        Me.ImgUnOpt3.BackColor = System.Drawing.Color.White
        Me.ImgUnOpt3.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.ImgUnOpt3.Cursor = System.Windows.Forms.Cursors.Hand
        Me.ImgUnOpt3.Image = CType(form1Resources.GetObject("ImgUnOpt1.Image"), System.Drawing.Image)
        Me.ImgUnOpt3.Location = New System.Drawing.Point(8, 46)
        Me.ImgUnOpt3.Name = "ImgUnOpt3"
        Me.ImgUnOpt3.Size = New System.Drawing.Size(28, 23)
        '
        'Label11
        '
        Me.Label11.Location = New System.Drawing.Point(40, 50)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(100, 17)
        Me.Label11.Text = "Item"
        '
        'ImgOpt4
        '
        Me.ImgOpt4.BackColor = System.Drawing.Color.FromArgb(CType(CType(40, Byte), Integer), CType(CType(80, Byte), Integer), CType(CType(160, Byte), Integer))
        Me.ImgOpt4.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.ImgOpt4.Cursor = System.Windows.Forms.Cursors.Hand
        Me.ImgOpt4.Image = CType(form1Resources.GetObject("ImgOpt1.Image"), System.Drawing.Image)
        Me.ImgOpt4.Location = New System.Drawing.Point(150, 46)
        Me.ImgOpt4.Name = "ImgOpt4"
        Me.ImgOpt4.Size = New System.Drawing.Size(28, 23)
        Me.ImgOpt4.Visible = False
        '
        'ImgUnOpt4
        '
        Me.ImgUnOpt4.BackColor = System.Drawing.Color.White
        Me.ImgUnOpt4.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.ImgUnOpt4.Cursor = System.Windows.Forms.Cursors.Hand
        Me.ImgUnOpt4.Image = CType(form1Resources.GetObject("ImgUnOpt1.Image"), System.Drawing.Image)
        Me.ImgUnOpt4.Location = New System.Drawing.Point(150, 46)
        Me.ImgUnOpt4.Name = "ImgUnOpt4"
        Me.ImgUnOpt4.Size = New System.Drawing.Size(28, 23)
        '
        'Label12
        '
        Me.Label12.Location = New System.Drawing.Point(182, 50)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(120, 17)
        Me.Label12.Text = "Date range"
        '
        'Text2
        '
        Me.Text2.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.Text2.Location = New System.Drawing.Point(150, 72)
        Me.Text2.Name = "Text2"
        Me.Text2.Size = New System.Drawing.Size(75, 21)
        Me.Text2.TabIndex = 3
        '
        'Text3
        '
        Me.Text3.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.Text3.Location = New System.Drawing.Point(229, 72)
        Me.Text3.Name = "Text3"
        Me.Text3.Size = New System.Drawing.Size(75, 21)
        Me.Text3.TabIndex = 4
        '
        'CapInvoice
        '
        Me.CapInvoice.Location = New System.Drawing.Point(10, 114)
        Me.CapInvoice.Name = "CapInvoice"
        Me.CapInvoice.Size = New System.Drawing.Size(80, 17)
        Me.CapInvoice.Text = "Invoice #:"
        Me.CapInvoice.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'Text12
        '
        Me.Text12.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.Text12.ReadOnly = True
        Me.Text12.Location = New System.Drawing.Point(94, 112)
        Me.Text12.Name = "Text12"
        Me.Text12.Size = New System.Drawing.Size(105, 21)
        Me.Text12.TabIndex = 5
        '
        'CapDate
        '
        Me.CapDate.Location = New System.Drawing.Point(205, 114)
        Me.CapDate.Name = "CapDate"
        Me.CapDate.Size = New System.Drawing.Size(80, 17)
        Me.CapDate.Text = "Date:"
        Me.CapDate.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'Text13
        '
        Me.Text13.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.Text13.ReadOnly = True
        Me.Text13.Location = New System.Drawing.Point(289, 112)
        Me.Text13.Name = "Text13"
        Me.Text13.Size = New System.Drawing.Size(105, 21)
        Me.Text13.TabIndex = 6
        '
        'CapTime
        '
        Me.CapTime.Location = New System.Drawing.Point(400, 114)
        Me.CapTime.Name = "CapTime"
        Me.CapTime.Size = New System.Drawing.Size(80, 17)
        Me.CapTime.Text = "Time:"
        Me.CapTime.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'Text8
        '
        Me.Text8.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.Text8.ReadOnly = True
        Me.Text8.Location = New System.Drawing.Point(484, 112)
        Me.Text8.Name = "Text8"
        Me.Text8.Size = New System.Drawing.Size(105, 21)
        Me.Text8.TabIndex = 7
        '
        'CapRegister
        '
        Me.CapRegister.Location = New System.Drawing.Point(595, 114)
        Me.CapRegister.Name = "CapRegister"
        Me.CapRegister.Size = New System.Drawing.Size(80, 17)
        Me.CapRegister.Text = "Register:"
        Me.CapRegister.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'Text11
        '
        Me.Text11.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.Text11.ReadOnly = True
        Me.Text11.Location = New System.Drawing.Point(679, 112)
        Me.Text11.Name = "Text11"
        Me.Text11.Size = New System.Drawing.Size(105, 21)
        Me.Text11.TabIndex = 8
        '
        'CapCustomer
        '
        Me.CapCustomer.Location = New System.Drawing.Point(10, 144)
        Me.CapCustomer.Name = "CapCustomer"
        Me.CapCustomer.Size = New System.Drawing.Size(80, 17)
        Me.CapCustomer.Text = "Customer #:"
        Me.CapCustomer.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'Text4
        '
        Me.Text4.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.Text4.ReadOnly = True
        Me.Text4.Location = New System.Drawing.Point(94, 142)
        Me.Text4.Name = "Text4"
        Me.Text4.Size = New System.Drawing.Size(105, 21)
        Me.Text4.TabIndex = 9
        '
        'CapEmployee
        '
        Me.CapEmployee.Location = New System.Drawing.Point(205, 144)
        Me.CapEmployee.Name = "CapEmployee"
        Me.CapEmployee.Size = New System.Drawing.Size(80, 17)
        Me.CapEmployee.Text = "Employee #:"
        Me.CapEmployee.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'Text9
        '
        Me.Text9.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.Text9.ReadOnly = True
        Me.Text9.Location = New System.Drawing.Point(289, 142)
        Me.Text9.Name = "Text9"
        Me.Text9.Size = New System.Drawing.Size(105, 21)
        Me.Text9.TabIndex = 10
        '
        'CapLocation
        '
        Me.CapLocation.Location = New System.Drawing.Point(400, 144)
        Me.CapLocation.Name = "CapLocation"
        Me.CapLocation.Size = New System.Drawing.Size(80, 17)
        Me.CapLocation.Text = "Location:"
        Me.CapLocation.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'Text7
        '
        Me.Text7.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.Text7.ReadOnly = True
        Me.Text7.Location = New System.Drawing.Point(484, 142)
        Me.Text7.Name = "Text7"
        Me.Text7.Size = New System.Drawing.Size(105, 21)
        Me.Text7.TabIndex = 11
        '
        'CapPayment
        '
        Me.CapPayment.Location = New System.Drawing.Point(595, 144)
        Me.CapPayment.Name = "CapPayment"
        Me.CapPayment.Size = New System.Drawing.Size(80, 17)
        Me.CapPayment.Text = "Payment:"
        Me.CapPayment.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'Text6
        '
        Me.Text6.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.Text6.ReadOnly = True
        Me.Text6.Location = New System.Drawing.Point(679, 142)
        Me.Text6.Name = "Text6"
        Me.Text6.Size = New System.Drawing.Size(105, 21)
        Me.Text6.TabIndex = 12
        '
        'DataGridView1
        '
        Me.DataGridView1.AllowUserToAddRows = False
        Me.DataGridView1.AllowUserToDeleteRows = False
        Me.DataGridView1.ReadOnly = True
        Me.DataGridView1.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.DataGridView1.BackgroundColor = System.Drawing.Color.White
        Me.DataGridView1.Location = New System.Drawing.Point(10, 176)
        Me.DataGridView1.Name = "DataGridView1"
        Me.DataGridView1.Size = New System.Drawing.Size(780, 320)
        Me.DataGridView1.TabIndex = 13
        '
        'Button17
        '
        Me.Button17.BackColor = System.Drawing.Color.FromArgb(CType(CType(40, Byte), Integer), CType(CType(80, Byte), Integer), CType(CType(160, Byte), Integer))
        Me.Button17.BackgroundImage = My.Resources.Resources.Button1
        Me.Button17.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.Button17.FlatAppearance.BorderSize = 0
        Me.Button17.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Button17.ForeColor = System.Drawing.Color.White
        Me.Button17.Location = New System.Drawing.Point(10, 508)
        Me.Button17.Name = "Button17"
        Me.Button17.Size = New System.Drawing.Size(71, 60)
        Me.Button17.TabIndex = 14
        Me.Button17.Text = "Print"
        Me.Button17.UseVisualStyleBackColor = False
        '
        'Button3
        '
        Me.Button3.BackColor = System.Drawing.Color.FromArgb(CType(CType(40, Byte), Integer), CType(CType(80, Byte), Integer), CType(CType(160, Byte), Integer))
        Me.Button3.BackgroundImage = My.Resources.Resources.Button1
        Me.Button3.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.Button3.FlatAppearance.BorderSize = 0
        Me.Button3.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Button3.ForeColor = System.Drawing.Color.White
        Me.Button3.Location = New System.Drawing.Point(87, 508)
        Me.Button3.Name = "Button3"
        Me.Button3.Size = New System.Drawing.Size(71, 60)
        Me.Button3.TabIndex = 15
        Me.Button3.Text = "Refund selected line(s)"
        Me.Button3.UseVisualStyleBackColor = False
        '
        'Button2
        '
        Me.Button2.BackColor = System.Drawing.Color.FromArgb(CType(CType(40, Byte), Integer), CType(CType(80, Byte), Integer), CType(CType(160, Byte), Integer))
        Me.Button2.BackgroundImage = My.Resources.Resources.Button1
        Me.Button2.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.Button2.FlatAppearance.BorderSize = 0
        Me.Button2.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Button2.ForeColor = System.Drawing.Color.White
        Me.Button2.Location = New System.Drawing.Point(164, 508)
        Me.Button2.Name = "Button2"
        Me.Button2.Size = New System.Drawing.Size(71, 60)
        Me.Button2.TabIndex = 16
        Me.Button2.Text = "Refund whole invoice"
        Me.Button2.UseVisualStyleBackColor = False
        '
        'Button4
        '
        Me.Button4.BackColor = System.Drawing.Color.FromArgb(CType(CType(40, Byte), Integer), CType(CType(80, Byte), Integer), CType(CType(160, Byte), Integer))
        Me.Button4.BackgroundImage = My.Resources.Resources.Button1
        Me.Button4.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.Button4.FlatAppearance.BorderSize = 0
        Me.Button4.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Button4.ForeColor = System.Drawing.Color.White
        Me.Button4.Location = New System.Drawing.Point(241, 508)
        Me.Button4.Name = "Button4"
        Me.Button4.Size = New System.Drawing.Size(71, 60)
        Me.Button4.TabIndex = 17
        Me.Button4.Text = "Split line quantity"
        Me.Button4.UseVisualStyleBackColor = False
        '
        'Button1
        '
        Me.Button1.BackColor = System.Drawing.Color.FromArgb(CType(CType(40, Byte), Integer), CType(CType(80, Byte), Integer), CType(CType(160, Byte), Integer))
        Me.Button1.BackgroundImage = My.Resources.Resources.Button1
        Me.Button1.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.Button1.FlatAppearance.BorderSize = 0
        Me.Button1.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Button1.ForeColor = System.Drawing.Color.White
        Me.Button1.Location = New System.Drawing.Point(719, 508)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(71, 60)
        Me.Button1.TabIndex = 18
        Me.Button1.Text = "Main Menu"
        Me.Button1.UseVisualStyleBackColor = False
        '
        'Form15
        '
        Me.BackColor = System.Drawing.Color.FromArgb(CType(CType(229, Byte), Integer), CType(CType(236, Byte), Integer), CType(CType(244, Byte), Integer))
        Me.ClientSize = New System.Drawing.Size(800, 610)
        Me.ControlBox = False
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.Text1)
        Me.Controls.Add(Me.Button25)
        Me.Controls.Add(Me.Frame1)
        Me.Controls.Add(Me.CapInvoice)
        Me.Controls.Add(Me.Text12)
        Me.Controls.Add(Me.CapDate)
        Me.Controls.Add(Me.Text13)
        Me.Controls.Add(Me.CapTime)
        Me.Controls.Add(Me.Text8)
        Me.Controls.Add(Me.CapRegister)
        Me.Controls.Add(Me.Text11)
        Me.Controls.Add(Me.CapCustomer)
        Me.Controls.Add(Me.Text4)
        Me.Controls.Add(Me.CapEmployee)
        Me.Controls.Add(Me.Text9)
        Me.Controls.Add(Me.CapLocation)
        Me.Controls.Add(Me.Text7)
        Me.Controls.Add(Me.CapPayment)
        Me.Controls.Add(Me.Text6)
        Me.Controls.Add(Me.DataGridView1)
        Me.Controls.Add(Me.Button17)
        Me.Controls.Add(Me.Button3)
        Me.Controls.Add(Me.Button2)
        Me.Controls.Add(Me.Button4)
        Me.Controls.Add(Me.Button1)
        Me.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.MaximizeBox = False
        Me.Name = "Form15"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Invoices"
        CType(Me.ImgOpt1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ImgUnOpt1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ImgOpt2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ImgUnOpt2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ImgOpt3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ImgUnOpt3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ImgOpt4, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ImgUnOpt4, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.DataGridView1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.BindingSource1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Frame1.ResumeLayout(False)
        Me.Frame1.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Frame1 As System.Windows.Forms.GroupBox
    Friend WithEvents CapInvoice As System.Windows.Forms.Label
    Friend WithEvents CapDate As System.Windows.Forms.Label
    Friend WithEvents CapTime As System.Windows.Forms.Label
    Friend WithEvents CapRegister As System.Windows.Forms.Label
    Friend WithEvents CapCustomer As System.Windows.Forms.Label
    Friend WithEvents CapEmployee As System.Windows.Forms.Label
    Friend WithEvents CapLocation As System.Windows.Forms.Label
    Friend WithEvents CapPayment As System.Windows.Forms.Label
    Friend WithEvents Button2 As System.Windows.Forms.Button
End Class
