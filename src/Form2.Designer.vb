<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Form2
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
        Me.MonthView1 = New System.Windows.Forms.MonthCalendar()
        Me.CapItemID = New System.Windows.Forms.Label()
        Me.Text1 = New System.Windows.Forms.TextBox()
        Me.CapDescription = New System.Windows.Forms.Label()
        Me.Text2 = New System.Windows.Forms.TextBox()
        Me.CapClass = New System.Windows.Forms.Label()
        Me.Combo1 = New System.Windows.Forms.ComboBox()
        Me.Button3 = New System.Windows.Forms.Button()
        Me.Button2 = New System.Windows.Forms.Button()
        Me.CapCost = New System.Windows.Forms.Label()
        Me.Text3 = New System.Windows.Forms.TextBox()
        Me.CapMarkup = New System.Windows.Forms.Label()
        Me.Text14 = New System.Windows.Forms.TextBox()
        Me.CapPrice = New System.Windows.Forms.Label()
        Me.Text19 = New System.Windows.Forms.TextBox()
        Me.CapCommission = New System.Windows.Forms.Label()
        Me.Text8 = New System.Windows.Forms.TextBox()
        Me.Label16 = New System.Windows.Forms.Label()
        Me.Text15 = New System.Windows.Forms.TextBox()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.Text5 = New System.Windows.Forms.TextBox()
        Me.CapDate = New System.Windows.Forms.Label()
        Me.Text4 = New System.Windows.Forms.TextBox()
        Me.CapInvoicePath = New System.Windows.Forms.Label()
        Me.Text12 = New System.Windows.Forms.TextBox()
        Me.ImgChk1 = New System.Windows.Forms.PictureBox()
        Me.ImgUnChk1 = New System.Windows.Forms.PictureBox()
        Me.CapDtq = New System.Windows.Forms.Label()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.Text11 = New System.Windows.Forms.TextBox()
        Me.Label20 = New System.Windows.Forms.Label()
        Me.Text13 = New System.Windows.Forms.TextBox()
        Me.ImgChk2 = New System.Windows.Forms.PictureBox()
        Me.ImgUnChk2 = New System.Windows.Forms.PictureBox()
        Me.Label25 = New System.Windows.Forms.Label()
        Me.Label27 = New System.Windows.Forms.Label()
        Me.Text20 = New System.Windows.Forms.TextBox()
        Me.ImgChk4 = New System.Windows.Forms.PictureBox()
        Me.ImgUnChk4 = New System.Windows.Forms.PictureBox()
        Me.CapWeighed = New System.Windows.Forms.Label()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.ImgChk7 = New System.Windows.Forms.PictureBox()
        Me.Label33 = New System.Windows.Forms.Label()
        Me.ImgChk5 = New System.Windows.Forms.PictureBox()
        Me.ImgUnChk5 = New System.Windows.Forms.PictureBox()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.ImgChk6 = New System.Windows.Forms.PictureBox()
        Me.ImgUnChk6 = New System.Windows.Forms.PictureBox()
        Me.Label26 = New System.Windows.Forms.Label()
        Me.Frame3 = New System.Windows.Forms.GroupBox()
        Me.Combo3 = New System.Windows.Forms.ComboBox()
        Me.List1 = New System.Windows.Forms.ListBox()
        Me.Button4 = New System.Windows.Forms.Button()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.Combo2 = New System.Windows.Forms.ComboBox()
        Me.Button8 = New System.Windows.Forms.Button()
        Me.Button7 = New System.Windows.Forms.Button()
        Me.CapWeb = New System.Windows.Forms.Label()
        Me.Text16 = New System.Windows.Forms.TextBox()
        Me.CapPhone = New System.Windows.Forms.Label()
        Me.Text17 = New System.Windows.Forms.TextBox()
        Me.CapSupplierComments = New System.Windows.Forms.Label()
        Me.Text18 = New System.Windows.Forms.TextBox()
        Me.Combo4 = New System.Windows.Forms.ComboBox()
        Me.CapQty = New System.Windows.Forms.Label()
        Me.text21 = New System.Windows.Forms.TextBox()
        Me.List2 = New System.Windows.Forms.ListBox()
        Me.List3 = New System.Windows.Forms.ListBox()
        Me.Button6 = New System.Windows.Forms.Button()
        Me.Button18 = New System.Windows.Forms.Button()
        Me.Button19 = New System.Windows.Forms.Button()
        Me.Button17 = New System.Windows.Forms.Button()
        Me.Button5 = New System.Windows.Forms.Button()
        Me.Button21 = New System.Windows.Forms.Button()
        Me.Button20 = New System.Windows.Forms.Button()
        Me.Button23 = New System.Windows.Forms.Button()
        Me.Button24 = New System.Windows.Forms.Button()
        Me.Button22 = New System.Windows.Forms.Button()
        Me.Button1 = New System.Windows.Forms.Button()
        Me.Timer1 = New System.Windows.Forms.Timer(Me.components)
        Me.BindingSource1 = New System.Windows.Forms.BindingSource(Me.components)
        Me.Frame3.SuspendLayout()
        Me.GroupBox1.SuspendLayout()
        CType(Me.ImgChk1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ImgUnChk1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ImgChk2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ImgUnChk2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ImgChk4, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ImgUnChk4, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ImgChk7, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ImgChk5, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ImgUnChk5, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ImgChk6, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ImgUnChk6, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.BindingSource1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'MonthView1
        '
        Me.MonthView1.Location = New System.Drawing.Point(154, 318)
        Me.MonthView1.Name = "MonthView1"
        Me.MonthView1.TabIndex = 0
        '
        'CapItemID
        '
        Me.CapItemID.Location = New System.Drawing.Point(10, 12)
        Me.CapItemID.Name = "CapItemID"
        Me.CapItemID.Size = New System.Drawing.Size(140, 17)
        Me.CapItemID.Text = "Item ID:"
        Me.CapItemID.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'Text1
        '
        Me.Text1.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.Text1.Location = New System.Drawing.Point(154, 10)
        Me.Text1.Name = "Text1"
        Me.Text1.Size = New System.Drawing.Size(170, 21)
        Me.Text1.TabIndex = 1
        '
        'CapDescription
        '
        Me.CapDescription.Location = New System.Drawing.Point(10, 40)
        Me.CapDescription.Name = "CapDescription"
        Me.CapDescription.Size = New System.Drawing.Size(140, 17)
        Me.CapDescription.Text = "Description:"
        Me.CapDescription.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'Text2
        '
        Me.Text2.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.Text2.Location = New System.Drawing.Point(154, 38)
        Me.Text2.Name = "Text2"
        Me.Text2.Size = New System.Drawing.Size(170, 21)
        Me.Text2.TabIndex = 2
        Me.Text2.Text = "Description to show on screen and receipt"
        '
        'CapClass
        '
        Me.CapClass.Location = New System.Drawing.Point(10, 68)
        Me.CapClass.Name = "CapClass"
        Me.CapClass.Size = New System.Drawing.Size(140, 17)
        Me.CapClass.Text = "Class:"
        Me.CapClass.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'Combo1
        '
        Me.Combo1.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.Combo1.Location = New System.Drawing.Point(154, 66)
        Me.Combo1.Name = "Combo1"
        Me.Combo1.Size = New System.Drawing.Size(170, 21)
        Me.Combo1.TabIndex = 3
        Me.Combo1.Text = "Select or create a new class"
        '
        'Button3
        '
        Me.Button3.BackColor = System.Drawing.Color.FromArgb(CType(CType(40, Byte), Integer), CType(CType(80, Byte), Integer), CType(CType(160, Byte), Integer))
        Me.Button3.BackgroundImage = My.Resources.Resources.Button1
        Me.Button3.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.Button3.FlatAppearance.BorderSize = 0
        Me.Button3.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Button3.ForeColor = System.Drawing.Color.White
        Me.Button3.Location = New System.Drawing.Point(154, 92)
        Me.Button3.Name = "Button3"
        Me.Button3.Size = New System.Drawing.Size(83, 26)
        Me.Button3.TabIndex = 4
        Me.Button3.Text = "Rename Class"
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
        Me.Button2.Location = New System.Drawing.Point(241, 92)
        Me.Button2.Name = "Button2"
        Me.Button2.Size = New System.Drawing.Size(83, 26)
        Me.Button2.TabIndex = 5
        Me.Button2.Text = "Delete Class"
        Me.Button2.UseVisualStyleBackColor = False
        '
        'CapCost
        '
        Me.CapCost.Location = New System.Drawing.Point(10, 128)
        Me.CapCost.Name = "CapCost"
        Me.CapCost.Size = New System.Drawing.Size(140, 17)
        Me.CapCost.Text = "Cost:"
        Me.CapCost.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'Text3
        '
        Me.Text3.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.Text3.Location = New System.Drawing.Point(154, 126)
        Me.Text3.Name = "Text3"
        Me.Text3.Size = New System.Drawing.Size(90, 21)
        Me.Text3.TabIndex = 6
        '
        'CapMarkup
        '
        Me.CapMarkup.Location = New System.Drawing.Point(10, 156)
        Me.CapMarkup.Name = "CapMarkup"
        Me.CapMarkup.Size = New System.Drawing.Size(140, 17)
        Me.CapMarkup.Text = "Markup (%):"
        Me.CapMarkup.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'Text14
        '
        Me.Text14.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.Text14.Location = New System.Drawing.Point(154, 154)
        Me.Text14.Name = "Text14"
        Me.Text14.Size = New System.Drawing.Size(90, 21)
        Me.Text14.TabIndex = 7
        '
        'CapPrice
        '
        Me.CapPrice.Location = New System.Drawing.Point(10, 184)
        Me.CapPrice.Name = "CapPrice"
        Me.CapPrice.Size = New System.Drawing.Size(140, 17)
        Me.CapPrice.Text = "Sale price:"
        Me.CapPrice.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'Text19
        '
        Me.Text19.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.Text19.Location = New System.Drawing.Point(154, 182)
        Me.Text19.Name = "Text19"
        Me.Text19.Size = New System.Drawing.Size(90, 21)
        Me.Text19.TabIndex = 8
        '
        'CapCommission
        '
        Me.CapCommission.Location = New System.Drawing.Point(10, 212)
        Me.CapCommission.Name = "CapCommission"
        Me.CapCommission.Size = New System.Drawing.Size(140, 17)
        Me.CapCommission.Text = "Commission (%):"
        Me.CapCommission.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'Text8
        '
        Me.Text8.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.Text8.Location = New System.Drawing.Point(154, 210)
        Me.Text8.Name = "Text8"
        Me.Text8.Size = New System.Drawing.Size(90, 21)
        Me.Text8.TabIndex = 9
        '
        'Label16
        '
        Me.Label16.Location = New System.Drawing.Point(10, 240)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(140, 17)
        Me.Label16.Text = "Tax (%)"
        Me.Label16.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'Text15
        '
        Me.Text15.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.Text15.Location = New System.Drawing.Point(154, 238)
        Me.Text15.Name = "Text15"
        Me.Text15.Size = New System.Drawing.Size(90, 21)
        Me.Text15.TabIndex = 10
        '
        'Label7
        '
        Me.Label7.Location = New System.Drawing.Point(10, 268)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(140, 17)
        Me.Label7.Text = "Tax 2 (%)"
        Me.Label7.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'Text5
        '
        Me.Text5.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.Text5.Location = New System.Drawing.Point(154, 266)
        Me.Text5.Name = "Text5"
        Me.Text5.Size = New System.Drawing.Size(90, 21)
        Me.Text5.TabIndex = 11
        '
        'CapDate
        '
        Me.CapDate.Location = New System.Drawing.Point(10, 296)
        Me.CapDate.Name = "CapDate"
        Me.CapDate.Size = New System.Drawing.Size(140, 17)
        Me.CapDate.Text = "Date supplied:"
        Me.CapDate.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'Text4
        '
        Me.Text4.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.Text4.Location = New System.Drawing.Point(154, 294)
        Me.Text4.Name = "Text4"
        Me.Text4.Size = New System.Drawing.Size(90, 21)
        Me.Text4.TabIndex = 12
        '
        'CapInvoicePath
        '
        Me.CapInvoicePath.Location = New System.Drawing.Point(10, 324)
        Me.CapInvoicePath.Name = "CapInvoicePath"
        Me.CapInvoicePath.Size = New System.Drawing.Size(140, 17)
        Me.CapInvoicePath.Text = "Invoice path:"
        Me.CapInvoicePath.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'Text12
        '
        Me.Text12.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.Text12.Location = New System.Drawing.Point(154, 322)
        Me.Text12.Name = "Text12"
        Me.Text12.Size = New System.Drawing.Size(170, 21)
        Me.Text12.TabIndex = 13
        Me.Text12.Text = "none"
        '
        'ImgChk1
        '
        Me.ImgChk1.BackColor = System.Drawing.Color.FromArgb(CType(CType(40, Byte), Integer), CType(CType(80, Byte), Integer), CType(CType(160, Byte), Integer))
        Me.ImgChk1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.ImgChk1.Cursor = System.Windows.Forms.Cursors.Hand
        Me.ImgChk1.Image = CType(form1Resources.GetObject("ImgChk3.Image"), System.Drawing.Image)
        Me.ImgChk1.Location = New System.Drawing.Point(340, 10)
        Me.ImgChk1.Name = "ImgChk1"
        Me.ImgChk1.Size = New System.Drawing.Size(28, 23)
        Me.ImgChk1.Visible = False
        '
        'ImgUnChk1
        '
        Me.ImgUnChk1.BackColor = System.Drawing.Color.White
        Me.ImgUnChk1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.ImgUnChk1.Cursor = System.Windows.Forms.Cursors.Hand
        Me.ImgUnChk1.Image = CType(form1Resources.GetObject("ImgUnChk3.Image"), System.Drawing.Image)
        Me.ImgUnChk1.Location = New System.Drawing.Point(340, 10)
        Me.ImgUnChk1.Name = "ImgUnChk1"
        Me.ImgUnChk1.Size = New System.Drawing.Size(28, 23)
        '
        'CapDtq
        '
        Me.CapDtq.Location = New System.Drawing.Point(372, 14)
        Me.CapDtq.Name = "CapDtq"
        Me.CapDtq.Size = New System.Drawing.Size(280, 17)
        Me.CapDtq.Text = "Do not track the quantity in stock"
        '
        'Label12
        '
        Me.Label12.Location = New System.Drawing.Point(340, 42)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(136, 17)
        Me.Label12.Text = "Quantity added:"
        Me.Label12.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'Text11
        '
        Me.Text11.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.Text11.Location = New System.Drawing.Point(480, 40)
        Me.Text11.Name = "Text11"
        Me.Text11.Size = New System.Drawing.Size(80, 21)
        Me.Text11.TabIndex = 14
        '
        'Label20
        '
        Me.Label20.Location = New System.Drawing.Point(340, 70)
        Me.Label20.Name = "Label20"
        Me.Label20.Size = New System.Drawing.Size(136, 17)
        Me.Label20.Text = "In stock:"
        Me.Label20.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'Text13
        '
        Me.Text13.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.Text13.Location = New System.Drawing.Point(480, 68)
        Me.Text13.Name = "Text13"
        Me.Text13.Size = New System.Drawing.Size(80, 21)
        Me.Text13.TabIndex = 15
        '
        'ImgChk2
        '
        Me.ImgChk2.BackColor = System.Drawing.Color.FromArgb(CType(CType(40, Byte), Integer), CType(CType(80, Byte), Integer), CType(CType(160, Byte), Integer))
        Me.ImgChk2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.ImgChk2.Cursor = System.Windows.Forms.Cursors.Hand
        Me.ImgChk2.Image = CType(form1Resources.GetObject("ImgChk3.Image"), System.Drawing.Image)
        Me.ImgChk2.Location = New System.Drawing.Point(340, 96)
        Me.ImgChk2.Name = "ImgChk2"
        Me.ImgChk2.Size = New System.Drawing.Size(28, 23)
        Me.ImgChk2.Visible = False
        '
        'ImgUnChk2
        '
        Me.ImgUnChk2.BackColor = System.Drawing.Color.White
        Me.ImgUnChk2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.ImgUnChk2.Cursor = System.Windows.Forms.Cursors.Hand
        Me.ImgUnChk2.Image = CType(form1Resources.GetObject("ImgUnChk3.Image"), System.Drawing.Image)
        Me.ImgUnChk2.Location = New System.Drawing.Point(340, 96)
        Me.ImgUnChk2.Name = "ImgUnChk2"
        Me.ImgUnChk2.Size = New System.Drawing.Size(28, 23)
        '
        'Label25
        '
        Me.Label25.Location = New System.Drawing.Point(372, 100)
        Me.Label25.Name = "Label25"
        Me.Label25.Size = New System.Drawing.Size(200, 17)
        Me.Label25.Text = "Low stock alert"
        '
        'Label27
        '
        Me.Label27.Location = New System.Drawing.Point(340, 126)
        Me.Label27.Name = "Label27"
        Me.Label27.Size = New System.Drawing.Size(136, 17)
        Me.Label27.Text = "Alert at quantity:"
        Me.Label27.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'Text20
        '
        Me.Text20.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.Text20.Location = New System.Drawing.Point(480, 124)
        Me.Text20.Name = "Text20"
        Me.Text20.Size = New System.Drawing.Size(80, 21)
        Me.Text20.TabIndex = 16
        Me.Text20.Text = "0"
        '
        'ImgChk4
        '
        Me.ImgChk4.BackColor = System.Drawing.Color.FromArgb(CType(CType(40, Byte), Integer), CType(CType(80, Byte), Integer), CType(CType(160, Byte), Integer))
        Me.ImgChk4.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.ImgChk4.Cursor = System.Windows.Forms.Cursors.Hand
        Me.ImgChk4.Image = CType(form1Resources.GetObject("ImgChk3.Image"), System.Drawing.Image)
        Me.ImgChk4.Location = New System.Drawing.Point(340, 154)
        Me.ImgChk4.Name = "ImgChk4"
        Me.ImgChk4.Size = New System.Drawing.Size(28, 23)
        Me.ImgChk4.Visible = False
        '
        'ImgUnChk4
        '
        Me.ImgUnChk4.BackColor = System.Drawing.Color.White
        Me.ImgUnChk4.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.ImgUnChk4.Cursor = System.Windows.Forms.Cursors.Hand
        Me.ImgUnChk4.Image = CType(form1Resources.GetObject("ImgUnChk3.Image"), System.Drawing.Image)
        Me.ImgUnChk4.Location = New System.Drawing.Point(340, 154)
        Me.ImgUnChk4.Name = "ImgUnChk4"
        Me.ImgUnChk4.Size = New System.Drawing.Size(28, 23)
        '
        'CapWeighed
        '
        Me.CapWeighed.Location = New System.Drawing.Point(372, 158)
        Me.CapWeighed.Name = "CapWeighed"
        Me.CapWeighed.Size = New System.Drawing.Size(200, 17)
        Me.CapWeighed.Text = "Weighed item (scale)"
        '
        'Label8
        '
        Me.Label8.Location = New System.Drawing.Point(340, 192)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(200, 17)
        Me.Label8.Text = "Print this item on:"
        '
        'ImgChk7
        '
        Me.ImgChk7.BackColor = System.Drawing.Color.FromArgb(CType(CType(40, Byte), Integer), CType(CType(80, Byte), Integer), CType(CType(160, Byte), Integer))
        Me.ImgChk7.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.ImgChk7.Cursor = System.Windows.Forms.Cursors.Hand
        Me.ImgChk7.Image = CType(form1Resources.GetObject("ImgChk3.Image"), System.Drawing.Image)
        Me.ImgChk7.Location = New System.Drawing.Point(340, 212)
        Me.ImgChk7.Name = "ImgChk7"
        Me.ImgChk7.Size = New System.Drawing.Size(28, 23)
        '
        'Label33
        '
        Me.Label33.Location = New System.Drawing.Point(372, 216)
        Me.Label33.Name = "Label33"
        Me.Label33.Size = New System.Drawing.Size(200, 17)
        Me.Label33.Text = "Receipt printer"
        '
        'ImgChk5
        '
        Me.ImgChk5.BackColor = System.Drawing.Color.FromArgb(CType(CType(40, Byte), Integer), CType(CType(80, Byte), Integer), CType(CType(160, Byte), Integer))
        Me.ImgChk5.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.ImgChk5.Cursor = System.Windows.Forms.Cursors.Hand
        Me.ImgChk5.Image = CType(form1Resources.GetObject("ImgChk3.Image"), System.Drawing.Image)
        Me.ImgChk5.Location = New System.Drawing.Point(340, 240)
        Me.ImgChk5.Name = "ImgChk5"
        Me.ImgChk5.Size = New System.Drawing.Size(28, 23)
        Me.ImgChk5.Visible = False
        '
        'ImgUnChk5
        '
        Me.ImgUnChk5.BackColor = System.Drawing.Color.White
        Me.ImgUnChk5.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.ImgUnChk5.Cursor = System.Windows.Forms.Cursors.Hand
        Me.ImgUnChk5.Image = CType(form1Resources.GetObject("ImgUnChk3.Image"), System.Drawing.Image)
        Me.ImgUnChk5.Location = New System.Drawing.Point(340, 240)
        Me.ImgUnChk5.Name = "ImgUnChk5"
        Me.ImgUnChk5.Size = New System.Drawing.Size(28, 23)
        '
        'Label10
        '
        Me.Label10.Location = New System.Drawing.Point(372, 244)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(200, 17)
        Me.Label10.Text = "Kitchen printer"
        '
        'ImgChk6
        '
        Me.ImgChk6.BackColor = System.Drawing.Color.FromArgb(CType(CType(40, Byte), Integer), CType(CType(80, Byte), Integer), CType(CType(160, Byte), Integer))
        Me.ImgChk6.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.ImgChk6.Cursor = System.Windows.Forms.Cursors.Hand
        Me.ImgChk6.Image = CType(form1Resources.GetObject("ImgChk3.Image"), System.Drawing.Image)
        Me.ImgChk6.Location = New System.Drawing.Point(340, 268)
        Me.ImgChk6.Name = "ImgChk6"
        Me.ImgChk6.Size = New System.Drawing.Size(28, 23)
        Me.ImgChk6.Visible = False
        '
        'ImgUnChk6
        '
        Me.ImgUnChk6.BackColor = System.Drawing.Color.White
        Me.ImgUnChk6.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.ImgUnChk6.Cursor = System.Windows.Forms.Cursors.Hand
        Me.ImgUnChk6.Image = CType(form1Resources.GetObject("ImgUnChk3.Image"), System.Drawing.Image)
        Me.ImgUnChk6.Location = New System.Drawing.Point(340, 268)
        Me.ImgUnChk6.Name = "ImgUnChk6"
        Me.ImgUnChk6.Size = New System.Drawing.Size(28, 23)
        '
        'Label26
        '
        Me.Label26.Location = New System.Drawing.Point(372, 272)
        Me.Label26.Name = "Label26"
        Me.Label26.Size = New System.Drawing.Size(200, 17)
        Me.Label26.Text = "Bar printer"
        '
        'Frame3
        '
        Me.Frame3.Controls.Add(Me.Button4)
        Me.Frame3.Controls.Add(Me.List1)
        Me.Frame3.Controls.Add(Me.Combo3)
        Me.Frame3.Location = New System.Drawing.Point(340, 186)
        Me.Frame3.Name = "Frame3"
        Me.Frame3.Size = New System.Drawing.Size(310, 170)
        Me.Frame3.TabIndex = 17
        Me.Frame3.Text = "Menus of this modifier"
        Me.Frame3.Visible = False
        '
        'Combo3
        '
        Me.Combo3.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.Combo3.Location = New System.Drawing.Point(8, 20)
        Me.Combo3.Name = "Combo3"
        Me.Combo3.Size = New System.Drawing.Size(294, 21)
        Me.Combo3.TabIndex = 18
        Me.Combo3.Text = "Select menu(s) that apply to this modifier"
        Me.Combo3.Visible = False
        '
        'List1
        '
        Me.List1.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.List1.Location = New System.Drawing.Point(8, 48)
        Me.List1.Name = "List1"
        Me.List1.Size = New System.Drawing.Size(200, 108)
        Me.List1.TabIndex = 19
        Me.List1.Visible = False
        '
        'Button4
        '
        Me.Button4.BackColor = System.Drawing.Color.FromArgb(CType(CType(40, Byte), Integer), CType(CType(80, Byte), Integer), CType(CType(160, Byte), Integer))
        Me.Button4.BackgroundImage = My.Resources.Resources.Button1
        Me.Button4.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.Button4.FlatAppearance.BorderSize = 0
        Me.Button4.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Button4.ForeColor = System.Drawing.Color.White
        Me.Button4.Location = New System.Drawing.Point(214, 48)
        Me.Button4.Name = "Button4"
        Me.Button4.Size = New System.Drawing.Size(88, 26)
        Me.Button4.TabIndex = 20
        Me.Button4.Text = "Remove"
        Me.Button4.Visible = False
        Me.Button4.UseVisualStyleBackColor = False
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.Text18)
        Me.GroupBox1.Controls.Add(Me.CapSupplierComments)
        Me.GroupBox1.Controls.Add(Me.Text17)
        Me.GroupBox1.Controls.Add(Me.CapPhone)
        Me.GroupBox1.Controls.Add(Me.Text16)
        Me.GroupBox1.Controls.Add(Me.CapWeb)
        Me.GroupBox1.Controls.Add(Me.Button7)
        Me.GroupBox1.Controls.Add(Me.Button8)
        Me.GroupBox1.Controls.Add(Me.Combo2)
        Me.GroupBox1.Controls.Add(Me.Label11)
        Me.GroupBox1.Location = New System.Drawing.Point(670, 4)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(320, 196)
        Me.GroupBox1.TabIndex = 21
        Me.GroupBox1.Text = "Supplier"
        '
        'Label11
        '
        Me.Label11.Location = New System.Drawing.Point(4, 22)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(82, 17)
        Me.Label11.Text = "Supplier:"
        Me.Label11.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'Combo2
        '
        Me.Combo2.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.Combo2.Location = New System.Drawing.Point(90, 20)
        Me.Combo2.Name = "Combo2"
        Me.Combo2.Size = New System.Drawing.Size(222, 21)
        Me.Combo2.TabIndex = 22
        Me.Combo2.Text = "Select or create a new supplier"
        '
        'Button8
        '
        Me.Button8.BackColor = System.Drawing.Color.FromArgb(CType(CType(40, Byte), Integer), CType(CType(80, Byte), Integer), CType(CType(160, Byte), Integer))
        Me.Button8.BackgroundImage = My.Resources.Resources.Button1
        Me.Button8.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.Button8.FlatAppearance.BorderSize = 0
        Me.Button8.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Button8.ForeColor = System.Drawing.Color.White
        Me.Button8.Location = New System.Drawing.Point(90, 46)
        Me.Button8.Name = "Button8"
        Me.Button8.Size = New System.Drawing.Size(109, 26)
        Me.Button8.TabIndex = 23
        Me.Button8.Text = "Rename"
        Me.Button8.UseVisualStyleBackColor = False
        '
        'Button7
        '
        Me.Button7.BackColor = System.Drawing.Color.FromArgb(CType(CType(40, Byte), Integer), CType(CType(80, Byte), Integer), CType(CType(160, Byte), Integer))
        Me.Button7.BackgroundImage = My.Resources.Resources.Button1
        Me.Button7.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.Button7.FlatAppearance.BorderSize = 0
        Me.Button7.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Button7.ForeColor = System.Drawing.Color.White
        Me.Button7.Location = New System.Drawing.Point(203, 46)
        Me.Button7.Name = "Button7"
        Me.Button7.Size = New System.Drawing.Size(109, 26)
        Me.Button7.TabIndex = 24
        Me.Button7.Text = "Delete"
        Me.Button7.UseVisualStyleBackColor = False
        '
        'CapWeb
        '
        Me.CapWeb.Location = New System.Drawing.Point(4, 82)
        Me.CapWeb.Name = "CapWeb"
        Me.CapWeb.Size = New System.Drawing.Size(82, 17)
        Me.CapWeb.Text = "Web link:"
        Me.CapWeb.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'Text16
        '
        Me.Text16.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.Text16.Location = New System.Drawing.Point(90, 80)
        Me.Text16.Name = "Text16"
        Me.Text16.Size = New System.Drawing.Size(222, 21)
        Me.Text16.TabIndex = 25
        Me.Text16.Text = "none"
        '
        'CapPhone
        '
        Me.CapPhone.Location = New System.Drawing.Point(4, 110)
        Me.CapPhone.Name = "CapPhone"
        Me.CapPhone.Size = New System.Drawing.Size(82, 17)
        Me.CapPhone.Text = "Phone:"
        Me.CapPhone.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'Text17
        '
        Me.Text17.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.Text17.Location = New System.Drawing.Point(90, 108)
        Me.Text17.Name = "Text17"
        Me.Text17.Size = New System.Drawing.Size(222, 21)
        Me.Text17.TabIndex = 26
        Me.Text17.Text = "888-888-8888"
        '
        'CapSupplierComments
        '
        Me.CapSupplierComments.Location = New System.Drawing.Point(4, 138)
        Me.CapSupplierComments.Name = "CapSupplierComments"
        Me.CapSupplierComments.Size = New System.Drawing.Size(82, 17)
        Me.CapSupplierComments.Text = "Comments:"
        Me.CapSupplierComments.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'Text18
        '
        Me.Text18.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.Text18.Location = New System.Drawing.Point(90, 136)
        Me.Text18.Name = "Text18"
        Me.Text18.Size = New System.Drawing.Size(222, 21)
        Me.Text18.TabIndex = 27
        Me.Text18.Text = "none"
        '
        'Combo4
        '
        Me.Combo4.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.Combo4.Location = New System.Drawing.Point(670, 212)
        Me.Combo4.Name = "Combo4"
        Me.Combo4.Size = New System.Drawing.Size(220, 21)
        Me.Combo4.TabIndex = 28
        Me.Combo4.Text = "Deduct Ingredients"
        '
        'CapQty
        '
        Me.CapQty.Location = New System.Drawing.Point(894, 214)
        Me.CapQty.Name = "CapQty"
        Me.CapQty.Size = New System.Drawing.Size(36, 17)
        Me.CapQty.Text = "Qty:"
        Me.CapQty.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'text21
        '
        Me.text21.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.text21.Location = New System.Drawing.Point(934, 212)
        Me.text21.Name = "text21"
        Me.text21.Size = New System.Drawing.Size(56, 21)
        Me.text21.TabIndex = 29
        '
        'List2
        '
        Me.List2.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.List2.Location = New System.Drawing.Point(670, 240)
        Me.List2.Name = "List2"
        Me.List2.Size = New System.Drawing.Size(220, 108)
        Me.List2.TabIndex = 30
        '
        'List3
        '
        Me.List3.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.List3.Location = New System.Drawing.Point(894, 240)
        Me.List3.Name = "List3"
        Me.List3.Size = New System.Drawing.Size(96, 108)
        Me.List3.TabIndex = 31
        '
        'Button6
        '
        Me.Button6.BackColor = System.Drawing.Color.FromArgb(CType(CType(40, Byte), Integer), CType(CType(80, Byte), Integer), CType(CType(160, Byte), Integer))
        Me.Button6.BackgroundImage = My.Resources.Resources.Button1
        Me.Button6.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.Button6.FlatAppearance.BorderSize = 0
        Me.Button6.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Button6.ForeColor = System.Drawing.Color.White
        Me.Button6.Location = New System.Drawing.Point(670, 354)
        Me.Button6.Name = "Button6"
        Me.Button6.Size = New System.Drawing.Size(140, 26)
        Me.Button6.TabIndex = 32
        Me.Button6.Text = "Remove Ingredient"
        Me.Button6.UseVisualStyleBackColor = False
        '
        'Button18
        '
        Me.Button18.BackColor = System.Drawing.Color.FromArgb(CType(CType(40, Byte), Integer), CType(CType(80, Byte), Integer), CType(CType(160, Byte), Integer))
        Me.Button18.BackgroundImage = My.Resources.Resources.Button1
        Me.Button18.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.Button18.FlatAppearance.BorderSize = 0
        Me.Button18.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Button18.ForeColor = System.Drawing.Color.White
        Me.Button18.Location = New System.Drawing.Point(10, 408)
        Me.Button18.Name = "Button18"
        Me.Button18.Size = New System.Drawing.Size(71, 60)
        Me.Button18.TabIndex = 33
        Me.Button18.Text = "Save"
        Me.Button18.UseVisualStyleBackColor = False
        '
        'Button19
        '
        Me.Button19.BackColor = System.Drawing.Color.FromArgb(CType(CType(40, Byte), Integer), CType(CType(80, Byte), Integer), CType(CType(160, Byte), Integer))
        Me.Button19.BackgroundImage = My.Resources.Resources.Button1
        Me.Button19.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.Button19.FlatAppearance.BorderSize = 0
        Me.Button19.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Button19.ForeColor = System.Drawing.Color.White
        Me.Button19.Location = New System.Drawing.Point(10, 408)
        Me.Button19.Name = "Button19"
        Me.Button19.Size = New System.Drawing.Size(71, 60)
        Me.Button19.TabIndex = 34
        Me.Button19.Text = "Update"
        Me.Button19.Visible = False
        Me.Button19.UseVisualStyleBackColor = False
        '
        'Button17
        '
        Me.Button17.BackColor = System.Drawing.Color.FromArgb(CType(CType(40, Byte), Integer), CType(CType(80, Byte), Integer), CType(CType(160, Byte), Integer))
        Me.Button17.BackgroundImage = My.Resources.Resources.Button1
        Me.Button17.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.Button17.FlatAppearance.BorderSize = 0
        Me.Button17.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Button17.ForeColor = System.Drawing.Color.White
        Me.Button17.Location = New System.Drawing.Point(87, 408)
        Me.Button17.Name = "Button17"
        Me.Button17.Size = New System.Drawing.Size(71, 60)
        Me.Button17.TabIndex = 35
        Me.Button17.Text = "Delete"
        Me.Button17.Visible = False
        Me.Button17.UseVisualStyleBackColor = False
        '
        'Button5
        '
        Me.Button5.BackColor = System.Drawing.Color.FromArgb(CType(CType(40, Byte), Integer), CType(CType(80, Byte), Integer), CType(CType(160, Byte), Integer))
        Me.Button5.BackgroundImage = My.Resources.Resources.Button1
        Me.Button5.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.Button5.FlatAppearance.BorderSize = 0
        Me.Button5.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Button5.ForeColor = System.Drawing.Color.White
        Me.Button5.Location = New System.Drawing.Point(164, 408)
        Me.Button5.Name = "Button5"
        Me.Button5.Size = New System.Drawing.Size(71, 60)
        Me.Button5.TabIndex = 36
        Me.Button5.Text = "Change Item ID"
        Me.Button5.Visible = False
        Me.Button5.UseVisualStyleBackColor = False
        '
        'Button21
        '
        Me.Button21.BackColor = System.Drawing.Color.FromArgb(CType(CType(40, Byte), Integer), CType(CType(80, Byte), Integer), CType(CType(160, Byte), Integer))
        Me.Button21.BackgroundImage = My.Resources.Resources.Button1
        Me.Button21.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.Button21.FlatAppearance.BorderSize = 0
        Me.Button21.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Button21.ForeColor = System.Drawing.Color.White
        Me.Button21.Location = New System.Drawing.Point(241, 408)
        Me.Button21.Name = "Button21"
        Me.Button21.Size = New System.Drawing.Size(71, 60)
        Me.Button21.TabIndex = 37
        Me.Button21.Text = "Print Label"
        Me.Button21.Visible = False
        Me.Button21.UseVisualStyleBackColor = False
        '
        'Button20
        '
        Me.Button20.BackColor = System.Drawing.Color.FromArgb(CType(CType(40, Byte), Integer), CType(CType(80, Byte), Integer), CType(CType(160, Byte), Integer))
        Me.Button20.BackgroundImage = My.Resources.Resources.Button1
        Me.Button20.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.Button20.FlatAppearance.BorderSize = 0
        Me.Button20.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Button20.ForeColor = System.Drawing.Color.White
        Me.Button20.Location = New System.Drawing.Point(318, 408)
        Me.Button20.Name = "Button20"
        Me.Button20.Size = New System.Drawing.Size(71, 60)
        Me.Button20.TabIndex = 38
        Me.Button20.Text = "Clear All"
        Me.Button20.UseVisualStyleBackColor = False
        '
        'Button23
        '
        Me.Button23.BackColor = System.Drawing.Color.FromArgb(CType(CType(40, Byte), Integer), CType(CType(80, Byte), Integer), CType(CType(160, Byte), Integer))
        Me.Button23.BackgroundImage = My.Resources.Resources.Button1
        Me.Button23.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.Button23.FlatAppearance.BorderSize = 0
        Me.Button23.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Button23.ForeColor = System.Drawing.Color.White
        Me.Button23.Location = New System.Drawing.Point(395, 408)
        Me.Button23.Name = "Button23"
        Me.Button23.Size = New System.Drawing.Size(71, 60)
        Me.Button23.TabIndex = 39
        Me.Button23.Text = "New Service"
        Me.Button23.UseVisualStyleBackColor = False
        '
        'Button24
        '
        Me.Button24.BackColor = System.Drawing.Color.FromArgb(CType(CType(40, Byte), Integer), CType(CType(80, Byte), Integer), CType(CType(160, Byte), Integer))
        Me.Button24.BackgroundImage = My.Resources.Resources.Button1
        Me.Button24.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.Button24.FlatAppearance.BorderSize = 0
        Me.Button24.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Button24.ForeColor = System.Drawing.Color.White
        Me.Button24.Location = New System.Drawing.Point(472, 408)
        Me.Button24.Name = "Button24"
        Me.Button24.Size = New System.Drawing.Size(71, 60)
        Me.Button24.TabIndex = 40
        Me.Button24.Text = "New Modifier"
        Me.Button24.UseVisualStyleBackColor = False
        '
        'Button22
        '
        Me.Button22.BackColor = System.Drawing.Color.FromArgb(CType(CType(40, Byte), Integer), CType(CType(80, Byte), Integer), CType(CType(160, Byte), Integer))
        Me.Button22.BackgroundImage = My.Resources.Resources.Button1
        Me.Button22.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.Button22.FlatAppearance.BorderSize = 0
        Me.Button22.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Button22.ForeColor = System.Drawing.Color.White
        Me.Button22.Location = New System.Drawing.Point(549, 408)
        Me.Button22.Name = "Button22"
        Me.Button22.Size = New System.Drawing.Size(71, 60)
        Me.Button22.TabIndex = 41
        Me.Button22.Text = "Find Item"
        Me.Button22.UseVisualStyleBackColor = False
        '
        'Button1
        '
        Me.Button1.BackColor = System.Drawing.Color.FromArgb(CType(CType(40, Byte), Integer), CType(CType(80, Byte), Integer), CType(CType(160, Byte), Integer))
        Me.Button1.BackgroundImage = My.Resources.Resources.Button1
        Me.Button1.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.Button1.FlatAppearance.BorderSize = 0
        Me.Button1.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Button1.ForeColor = System.Drawing.Color.White
        Me.Button1.Location = New System.Drawing.Point(626, 408)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(71, 60)
        Me.Button1.TabIndex = 42
        Me.Button1.Text = "Main Menu"
        Me.Button1.UseVisualStyleBackColor = False
        '
        'Timer1
        '
        Me.Timer1.Interval = 500
        '
        'Form2
        '
        Me.BackColor = System.Drawing.Color.FromArgb(CType(CType(229, Byte), Integer), CType(CType(236, Byte), Integer), CType(CType(244, Byte), Integer))
        Me.ClientSize = New System.Drawing.Size(1000, 510)
        Me.ControlBox = False
        Me.Controls.Add(Me.MonthView1)
        Me.Controls.Add(Me.CapItemID)
        Me.Controls.Add(Me.Text1)
        Me.Controls.Add(Me.CapDescription)
        Me.Controls.Add(Me.Text2)
        Me.Controls.Add(Me.CapClass)
        Me.Controls.Add(Me.Combo1)
        Me.Controls.Add(Me.Button3)
        Me.Controls.Add(Me.Button2)
        Me.Controls.Add(Me.CapCost)
        Me.Controls.Add(Me.Text3)
        Me.Controls.Add(Me.CapMarkup)
        Me.Controls.Add(Me.Text14)
        Me.Controls.Add(Me.CapPrice)
        Me.Controls.Add(Me.Text19)
        Me.Controls.Add(Me.CapCommission)
        Me.Controls.Add(Me.Text8)
        Me.Controls.Add(Me.Label16)
        Me.Controls.Add(Me.Text15)
        Me.Controls.Add(Me.Label7)
        Me.Controls.Add(Me.Text5)
        Me.Controls.Add(Me.CapDate)
        Me.Controls.Add(Me.Text4)
        Me.Controls.Add(Me.CapInvoicePath)
        Me.Controls.Add(Me.Text12)
        Me.Controls.Add(Me.ImgChk1)
        Me.Controls.Add(Me.ImgUnChk1)
        Me.Controls.Add(Me.CapDtq)
        Me.Controls.Add(Me.Label12)
        Me.Controls.Add(Me.Text11)
        Me.Controls.Add(Me.Label20)
        Me.Controls.Add(Me.Text13)
        Me.Controls.Add(Me.ImgChk2)
        Me.Controls.Add(Me.ImgUnChk2)
        Me.Controls.Add(Me.Label25)
        Me.Controls.Add(Me.Label27)
        Me.Controls.Add(Me.Text20)
        Me.Controls.Add(Me.ImgChk4)
        Me.Controls.Add(Me.ImgUnChk4)
        Me.Controls.Add(Me.CapWeighed)
        Me.Controls.Add(Me.Label8)
        Me.Controls.Add(Me.ImgChk7)
        Me.Controls.Add(Me.Label33)
        Me.Controls.Add(Me.ImgChk5)
        Me.Controls.Add(Me.ImgUnChk5)
        Me.Controls.Add(Me.Label10)
        Me.Controls.Add(Me.ImgChk6)
        Me.Controls.Add(Me.ImgUnChk6)
        Me.Controls.Add(Me.Label26)
        Me.Controls.Add(Me.Frame3)
        Me.Controls.Add(Me.GroupBox1)
        Me.Controls.Add(Me.Combo4)
        Me.Controls.Add(Me.CapQty)
        Me.Controls.Add(Me.text21)
        Me.Controls.Add(Me.List2)
        Me.Controls.Add(Me.List3)
        Me.Controls.Add(Me.Button6)
        Me.Controls.Add(Me.Button18)
        Me.Controls.Add(Me.Button19)
        Me.Controls.Add(Me.Button17)
        Me.Controls.Add(Me.Button5)
        Me.Controls.Add(Me.Button21)
        Me.Controls.Add(Me.Button20)
        Me.Controls.Add(Me.Button23)
        Me.Controls.Add(Me.Button24)
        Me.Controls.Add(Me.Button22)
        Me.Controls.Add(Me.Button1)
        Me.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.MaximizeBox = False
        Me.Name = "Form2"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Inventory"
        CType(Me.ImgChk1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ImgUnChk1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ImgChk2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ImgUnChk2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ImgChk4, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ImgUnChk4, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ImgChk7, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ImgChk5, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ImgUnChk5, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ImgChk6, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ImgUnChk6, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.BindingSource1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Frame3.ResumeLayout(False)
        Me.Frame3.PerformLayout()
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents CapItemID As System.Windows.Forms.Label
    Friend WithEvents CapDescription As System.Windows.Forms.Label
    Friend WithEvents CapClass As System.Windows.Forms.Label
    Friend WithEvents CapCost As System.Windows.Forms.Label
    Friend WithEvents CapMarkup As System.Windows.Forms.Label
    Friend WithEvents CapPrice As System.Windows.Forms.Label
    Friend WithEvents CapCommission As System.Windows.Forms.Label
    Friend WithEvents Label16 As System.Windows.Forms.Label
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents CapDate As System.Windows.Forms.Label
    Friend WithEvents CapInvoicePath As System.Windows.Forms.Label
    Friend WithEvents CapDtq As System.Windows.Forms.Label
    Friend WithEvents CapWeighed As System.Windows.Forms.Label
    Friend WithEvents CapWeb As System.Windows.Forms.Label
    Friend WithEvents CapPhone As System.Windows.Forms.Label
    Friend WithEvents CapSupplierComments As System.Windows.Forms.Label
    Friend WithEvents CapQty As System.Windows.Forms.Label
    'Keeps the last List3 top row that Timer1 copied to List2.
    Private LastListPosition As Integer
End Class
