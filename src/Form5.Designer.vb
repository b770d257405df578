<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Form5
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal Disposing As Boolean)
        If Disposing AndAlso DisposeAfterDialog(Me) Then Return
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
        Me.ImgOpt1 = New System.Windows.Forms.PictureBox()
        Me.ImgUnOpt1 = New System.Windows.Forms.PictureBox()
        Me.CapPerson = New System.Windows.Forms.Label()
        Me.ImgOpt2 = New System.Windows.Forms.PictureBox()
        Me.ImgUnOpt2 = New System.Windows.Forms.PictureBox()
        Me.CapBusiness = New System.Windows.Forms.Label()
        Me.CapCustomerID = New System.Windows.Forms.Label()
        Me.Text4 = New System.Windows.Forms.TextBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Text1 = New System.Windows.Forms.TextBox()
        Me.Label14 = New System.Windows.Forms.Label()
        Me.Text12 = New System.Windows.Forms.TextBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Text2 = New System.Windows.Forms.TextBox()
        Me.CapAddress = New System.Windows.Forms.Label()
        Me.Text9 = New System.Windows.Forms.TextBox()
        Me.CapCity = New System.Windows.Forms.Label()
        Me.Text8 = New System.Windows.Forms.TextBox()
        Me.CapState = New System.Windows.Forms.Label()
        Me.Text13 = New System.Windows.Forms.TextBox()
        Me.CapZip = New System.Windows.Forms.Label()
        Me.Text14 = New System.Windows.Forms.TextBox()
        Me.CapCountry = New System.Windows.Forms.Label()
        Me.Text15 = New System.Windows.Forms.TextBox()
        Me.Label18 = New System.Windows.Forms.Label()
        Me.Text16 = New System.Windows.Forms.TextBox()
        Me.CapHome = New System.Windows.Forms.Label()
        Me.Text3 = New System.Windows.Forms.TextBox()
        Me.CapCell = New System.Windows.Forms.Label()
        Me.Text5 = New System.Windows.Forms.TextBox()
        Me.CapWork = New System.Windows.Forms.Label()
        Me.Text7 = New System.Windows.Forms.TextBox()
        Me.CapEmail = New System.Windows.Forms.Label()
        Me.Combo1 = New System.Windows.Forms.ComboBox()
        Me.CapComments = New System.Windows.Forms.Label()
        Me.Text6 = New System.Windows.Forms.TextBox()
        Me.Text10 = New System.Windows.Forms.TextBox()
        Me.Text11 = New System.Windows.Forms.TextBox()
        Me.ImgChk1 = New System.Windows.Forms.PictureBox()
        Me.ImgUnChk1 = New System.Windows.Forms.PictureBox()
        Me.CapSpecials = New System.Windows.Forms.Label()
        Me.Image1 = New System.Windows.Forms.PictureBox()
        Me.CapPicture = New System.Windows.Forms.Label()
        Me.Text17 = New System.Windows.Forms.TextBox()
        Me.Frame7 = New System.Windows.Forms.GroupBox()
        Me.Label22 = New System.Windows.Forms.Label()
        Me.ComboBox1 = New System.Windows.Forms.ComboBox()
        Me.LinkLabel1 = New System.Windows.Forms.LinkLabel()
        Me.LinkLabel2 = New System.Windows.Forms.LinkLabel()
        Me.BindingSource1 = New System.Windows.Forms.BindingSource(Me.components)
        Me.Button9 = New System.Windows.Forms.Button()
        Me.Button6 = New System.Windows.Forms.Button()
        Me.Button19 = New System.Windows.Forms.Button()
        Me.Button18 = New System.Windows.Forms.Button()
        Me.Button17 = New System.Windows.Forms.Button()
        Me.Button1 = New System.Windows.Forms.Button()
        Me.Button2 = New System.Windows.Forms.Button()
        Me.Frame7.SuspendLayout()
        CType(Me.ImgOpt1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ImgUnOpt1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ImgOpt2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ImgUnOpt2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ImgChk1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ImgUnChk1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Image1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.BindingSource1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'ImgOpt1
        '
        Me.ImgOpt1.BackColor = System.Drawing.Color.FromArgb(CType(CType(40, Byte), Integer), CType(CType(80, Byte), Integer), CType(CType(160, Byte), Integer))
        Me.ImgOpt1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.ImgOpt1.Cursor = System.Windows.Forms.Cursors.Hand
        Me.ImgOpt1.Image = CType(form1Resources.GetObject("ImgOpt1.Image"), System.Drawing.Image)
        Me.ImgOpt1.Location = New System.Drawing.Point(96, 10)
        Me.ImgOpt1.Name = "ImgOpt1"
        Me.ImgOpt1.Size = New System.Drawing.Size(28, 23)
        '
        'ImgUnOpt1
        '
        Me.ImgUnOpt1.BackColor = System.Drawing.Color.White
        Me.ImgUnOpt1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.ImgUnOpt1.Cursor = System.Windows.Forms.Cursors.Hand
        Me.ImgUnOpt1.Image = CType(form1Resources.GetObject("ImgUnOpt1.Image"), System.Drawing.Image)
        Me.ImgUnOpt1.Location = New System.Drawing.Point(96, 10)
        Me.ImgUnOpt1.Name = "ImgUnOpt1"
        Me.ImgUnOpt1.Size = New System.Drawing.Size(28, 23)
        Me.ImgUnOpt1.Visible = False
        '
        'CapPerson
        '
        Me.CapPerson.Location = New System.Drawing.Point(128, 14)
        Me.CapPerson.Name = "CapPerson"
        Me.CapPerson.Size = New System.Drawing.Size(60, 17)
        Me.CapPerson.Text = "Person"
        '
        'ImgOpt2
        '
        Me.ImgOpt2.BackColor = System.Drawing.Color.FromArgb(CType(CType(40, Byte), Integer), CType(CType(80, Byte), Integer), CType(CType(160, Byte), Integer))
        Me.ImgOpt2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.ImgOpt2.Cursor = System.Windows.Forms.Cursors.Hand
        Me.ImgOpt2.Image = CType(form1Resources.GetObject("ImgOpt1.Image"), System.Drawing.Image)
        Me.ImgOpt2.Location = New System.Drawing.Point(200, 10)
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
        Me.ImgUnOpt2.Location = New System.Drawing.Point(200, 10)
        Me.ImgUnOpt2.Name = "ImgUnOpt2"
        Me.ImgUnOpt2.Size = New System.Drawing.Size(28, 23)
        '
        'CapBusiness
        '
        Me.CapBusiness.Location = New System.Drawing.Point(232, 14)
        Me.CapBusiness.Name = "CapBusiness"
        Me.CapBusiness.Size = New System.Drawing.Size(70, 17)
        Me.CapBusiness.Text = "Business"
        '
        'CapCustomerID
        '
        Me.CapCustomerID.Location = New System.Drawing.Point(560, 14)
        Me.CapCustomerID.Name = "CapCustomerID"
        Me.CapCustomerID.Size = New System.Drawing.Size(90, 17)
        Me.CapCustomerID.Text = "Customer #:"
        Me.CapCustomerID.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'Text4
        '
        Me.Text4.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.Text4.ReadOnly = True
        Me.Text4.Location = New System.Drawing.Point(654, 10)
        Me.Text4.Name = "Text4"
        Me.Text4.Size = New System.Drawing.Size(126, 21)
        Me.Text4.TabIndex = 0
        '
        'Label1
        '
        Me.Label1.Location = New System.Drawing.Point(0, 44)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(92, 17)
        Me.Label1.Text = "First Name:"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'Text1
        '
        Me.Text1.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.Text1.Location = New System.Drawing.Point(96, 42)
        Me.Text1.Name = "Text1"
        Me.Text1.Size = New System.Drawing.Size(120, 21)
        Me.Text1.TabIndex = 1
        '
        'Label14
        '
        Me.Label14.Location = New System.Drawing.Point(220, 44)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(32, 17)
        Me.Label14.Text = "MI:"
        Me.Label14.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'Text12
        '
        Me.Text12.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.Text12.Location = New System.Drawing.Point(256, 42)
        Me.Text12.Name = "Text12"
        Me.Text12.Size = New System.Drawing.Size(40, 21)
        Me.Text12.TabIndex = 2
        '
        'Label2
        '
        Me.Label2.Location = New System.Drawing.Point(304, 44)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(92, 17)
        Me.Label2.Text = "Last Name:"
        Me.Label2.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'Text2
        '
        Me.Text2.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.Text2.Location = New System.Drawing.Point(400, 42)
        Me.Text2.Name = "Text2"
        Me.Text2.Size = New System.Drawing.Size(153, 21)
        Me.Text2.TabIndex = 3
        '
        'CapAddress
        '
        Me.CapAddress.Location = New System.Drawing.Point(0, 76)
        Me.CapAddress.Name = "CapAddress"
        Me.CapAddress.Size = New System.Drawing.Size(92, 17)
        Me.CapAddress.Text = "Address:"
        Me.CapAddress.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'Text9
        '
        Me.Text9.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.Text9.Location = New System.Drawing.Point(96, 74)
        Me.Text9.Name = "Text9"
        Me.Text9.Size = New System.Drawing.Size(457, 21)
        Me.Text9.TabIndex = 4
        '
        'CapCity
        '
        Me.CapCity.Location = New System.Drawing.Point(0, 108)
        Me.CapCity.Name = "CapCity"
        Me.CapCity.Size = New System.Drawing.Size(92, 17)
        Me.CapCity.Text = "City:"
        Me.CapCity.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'Text8
        '
        Me.Text8.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.Text8.Location = New System.Drawing.Point(96, 106)
        Me.Text8.Name = "Text8"
        Me.Text8.Size = New System.Drawing.Size(160, 21)
        Me.Text8.TabIndex = 5
        '
        'CapState
        '
        Me.CapState.Location = New System.Drawing.Point(264, 108)
        Me.CapState.Name = "CapState"
        Me.CapState.Size = New System.Drawing.Size(90, 17)
        Me.CapState.Text = "State:"
        Me.CapState.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'Text13
        '
        Me.Text13.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.Text13.Location = New System.Drawing.Point(358, 106)
        Me.Text13.Name = "Text13"
        Me.Text13.Size = New System.Drawing.Size(70, 21)
        Me.Text13.TabIndex = 6
        '
        'CapZip
        '
        Me.CapZip.Location = New System.Drawing.Point(432, 108)
        Me.CapZip.Name = "CapZip"
        Me.CapZip.Size = New System.Drawing.Size(40, 17)
        Me.CapZip.Text = "Zip:"
        Me.CapZip.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'Text14
        '
        Me.Text14.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.Text14.Location = New System.Drawing.Point(476, 106)
        Me.Text14.Name = "Text14"
        Me.Text14.Size = New System.Drawing.Size(77, 21)
        Me.Text14.TabIndex = 7
        '
        'CapCountry
        '
        Me.CapCountry.Location = New System.Drawing.Point(0, 140)
        Me.CapCountry.Name = "CapCountry"
        Me.CapCountry.Size = New System.Drawing.Size(92, 17)
        Me.CapCountry.Text = "Country:"
        Me.CapCountry.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'Text15
        '
        Me.Text15.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.Text15.Location = New System.Drawing.Point(96, 138)
        Me.Text15.Name = "Text15"
        Me.Text15.Size = New System.Drawing.Size(160, 21)
        Me.Text15.TabIndex = 8
        '
        'Label18
        '
        Me.Label18.Location = New System.Drawing.Point(264, 140)
        Me.Label18.Name = "Label18"
        Me.Label18.Size = New System.Drawing.Size(90, 17)
        Me.Label18.Text = "Birthdate:"
        Me.Label18.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'Text16
        '
        Me.Text16.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.Text16.Location = New System.Drawing.Point(358, 138)
        Me.Text16.Name = "Text16"
        Me.Text16.Size = New System.Drawing.Size(195, 21)
        Me.Text16.TabIndex = 9
        '
        'CapHome
        '
        Me.CapHome.Location = New System.Drawing.Point(0, 172)
        Me.CapHome.Name = "CapHome"
        Me.CapHome.Size = New System.Drawing.Size(92, 17)
        Me.CapHome.Text = "Home Phone:"
        Me.CapHome.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'Text3
        '
        Me.Text3.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.Text3.Location = New System.Drawing.Point(96, 170)
        Me.Text3.Name = "Text3"
        Me.Text3.Size = New System.Drawing.Size(160, 21)
        Me.Text3.TabIndex = 10
        '
        'CapCell
        '
        Me.CapCell.Location = New System.Drawing.Point(264, 172)
        Me.CapCell.Name = "CapCell"
        Me.CapCell.Size = New System.Drawing.Size(90, 17)
        Me.CapCell.Text = "Cell Phone:"
        Me.CapCell.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'Text5
        '
        Me.Text5.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.Text5.Location = New System.Drawing.Point(358, 170)
        Me.Text5.Name = "Text5"
        Me.Text5.Size = New System.Drawing.Size(195, 21)
        Me.Text5.TabIndex = 11
        '
        'CapWork
        '
        Me.CapWork.Location = New System.Drawing.Point(0, 204)
        Me.CapWork.Name = "CapWork"
        Me.CapWork.Size = New System.Drawing.Size(92, 17)
        Me.CapWork.Text = "Work Phone:"
        Me.CapWork.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'Text7
        '
        Me.Text7.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.Text7.Location = New System.Drawing.Point(96, 202)
        Me.Text7.Name = "Text7"
        Me.Text7.Size = New System.Drawing.Size(160, 21)
        Me.Text7.TabIndex = 12
        '
        'CapEmail
        '
        Me.CapEmail.Location = New System.Drawing.Point(264, 204)
        Me.CapEmail.Name = "CapEmail"
        Me.CapEmail.Size = New System.Drawing.Size(90, 17)
        Me.CapEmail.Text = "E-mail:"
        Me.CapEmail.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'Combo1
        '
        Me.Combo1.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.Combo1.Location = New System.Drawing.Point(358, 202)
        Me.Combo1.Name = "Combo1"
        Me.Combo1.Size = New System.Drawing.Size(195, 21)
        Me.Combo1.TabIndex = 13
        '
        'CapComments
        '
        Me.CapComments.Location = New System.Drawing.Point(0, 268)
        Me.CapComments.Name = "CapComments"
        Me.CapComments.Size = New System.Drawing.Size(92, 17)
        Me.CapComments.Text = "Comments:"
        Me.CapComments.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'Text6
        '
        Me.Text6.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.Text6.Location = New System.Drawing.Point(96, 266)
        Me.Text6.Name = "Text6"
        Me.Text6.Size = New System.Drawing.Size(457, 21)
        Me.Text6.TabIndex = 14
        '
        'Text10
        '
        Me.Text10.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.Text10.Location = New System.Drawing.Point(96, 294)
        Me.Text10.Name = "Text10"
        Me.Text10.Size = New System.Drawing.Size(457, 21)
        Me.Text10.TabIndex = 15
        '
        'Text11
        '
        Me.Text11.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.Text11.Location = New System.Drawing.Point(96, 322)
        Me.Text11.Name = "Text11"
        Me.Text11.Size = New System.Drawing.Size(457, 21)
        Me.Text11.TabIndex = 16
        '
        'ImgChk1
        '
        Me.ImgChk1.BackColor = System.Drawing.Color.FromArgb(CType(CType(40, Byte), Integer), CType(CType(80, Byte), Integer), CType(CType(160, Byte), Integer))
        Me.ImgChk1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.ImgChk1.Cursor = System.Windows.Forms.Cursors.Hand
        Me.ImgChk1.Image = CType(form1Resources.GetObject("ImgChk3.Image"), System.Drawing.Image)
        Me.ImgChk1.Location = New System.Drawing.Point(96, 354)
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
        Me.ImgUnChk1.Location = New System.Drawing.Point(96, 354)
        Me.ImgUnChk1.Name = "ImgUnChk1"
        Me.ImgUnChk1.Size = New System.Drawing.Size(28, 23)
        '
        'CapSpecials
        '
        Me.CapSpecials.Location = New System.Drawing.Point(128, 358)
        Me.CapSpecials.Name = "CapSpecials"
        Me.CapSpecials.Size = New System.Drawing.Size(300, 17)
        Me.CapSpecials.Text = "Send specials and offers to this customer"
        '
        'Image1
        '
        Me.Image1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Image1.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.Image1.Location = New System.Drawing.Point(570, 42)
        Me.Image1.Name = "Image1"
        Me.Image1.Size = New System.Drawing.Size(210, 150)
        '
        'CapPicture
        '
        Me.CapPicture.Location = New System.Drawing.Point(570, 200)
        Me.CapPicture.Name = "CapPicture"
        Me.CapPicture.Size = New System.Drawing.Size(56, 17)
        Me.CapPicture.Text = "Picture:"
        '
        'Text17
        '
        Me.Text17.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.Text17.Location = New System.Drawing.Point(630, 198)
        Me.Text17.Name = "Text17"
        Me.Text17.Size = New System.Drawing.Size(150, 21)
        Me.Text17.TabIndex = 17
        '
        'Frame7
        '
        Me.Frame7.Controls.Add(Me.LinkLabel2)
        Me.Frame7.Controls.Add(Me.LinkLabel1)
        Me.Frame7.Controls.Add(Me.ComboBox1)
        Me.Frame7.Controls.Add(Me.Label22)
        Me.Frame7.Location = New System.Drawing.Point(570, 262)
        Me.Frame7.Name = "Frame7"
        Me.Frame7.Size = New System.Drawing.Size(210, 110)
        Me.Frame7.TabIndex = 18
        Me.Frame7.Text = "SMS carrier"
        '
        'Label22
        '
        Me.Label22.Location = New System.Drawing.Point(8, 18)
        Me.Label22.Name = "Label22"
        Me.Label22.Size = New System.Drawing.Size(194, 17)
        Me.Label22.Text = "Carrier of the cell phone:"
        '
        'ComboBox1
        '
        Me.ComboBox1.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.ComboBox1.Location = New System.Drawing.Point(8, 36)
        Me.ComboBox1.Name = "ComboBox1"
        Me.ComboBox1.Size = New System.Drawing.Size(194, 21)
        Me.ComboBox1.TabIndex = 19
        '
        'LinkLabel1
        '
        Me.LinkLabel1.Location = New System.Drawing.Point(8, 64)
        Me.LinkLabel1.Name = "LinkLabel1"
        Me.LinkLabel1.Size = New System.Drawing.Size(194, 17)
        Me.LinkLabel1.TabIndex = 20
        Me.LinkLabel1.Text = "Free carrier lookup"
        '
        'LinkLabel2
        '
        Me.LinkLabel2.Location = New System.Drawing.Point(8, 84)
        Me.LinkLabel2.Name = "LinkLabel2"
        Me.LinkLabel2.Size = New System.Drawing.Size(194, 17)
        Me.LinkLabel2.TabIndex = 21
        Me.LinkLabel2.Text = "Why is the carrier needed?"
        '
        'Button9
        '
        Me.Button9.BackColor = System.Drawing.Color.FromArgb(CType(CType(40, Byte), Integer), CType(CType(80, Byte), Integer), CType(CType(160, Byte), Integer))
        Me.Button9.BackgroundImage = My.Resources.Resources.Button1
        Me.Button9.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.Button9.FlatAppearance.BorderSize = 0
        Me.Button9.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Button9.ForeColor = System.Drawing.Color.White
        Me.Button9.Location = New System.Drawing.Point(358, 230)
        Me.Button9.Name = "Button9"
        Me.Button9.Size = New System.Drawing.Size(95, 26)
        Me.Button9.TabIndex = 22
        Me.Button9.Text = "Add"
        Me.Button9.UseVisualStyleBackColor = False
        '
        'Button6
        '
        Me.Button6.BackColor = System.Drawing.Color.FromArgb(CType(CType(40, Byte), Integer), CType(CType(80, Byte), Integer), CType(CType(160, Byte), Integer))
        Me.Button6.BackgroundImage = My.Resources.Resources.Button1
        Me.Button6.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.Button6.FlatAppearance.BorderSize = 0
        Me.Button6.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Button6.ForeColor = System.Drawing.Color.White
        Me.Button6.Location = New System.Drawing.Point(458, 230)
        Me.Button6.Name = "Button6"
        Me.Button6.Size = New System.Drawing.Size(95, 26)
        Me.Button6.TabIndex = 23
        Me.Button6.Text = "Remove"
        Me.Button6.UseVisualStyleBackColor = False
        '
        'Button19
        '
        Me.Button19.BackColor = System.Drawing.Color.FromArgb(CType(CType(40, Byte), Integer), CType(CType(80, Byte), Integer), CType(CType(160, Byte), Integer))
        Me.Button19.BackgroundImage = My.Resources.Resources.Button1
        Me.Button19.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.Button19.FlatAppearance.BorderSize = 0
        Me.Button19.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Button19.ForeColor = System.Drawing.Color.White
        Me.Button19.Location = New System.Drawing.Point(10, 392)
        Me.Button19.Name = "Button19"
        Me.Button19.Size = New System.Drawing.Size(71, 60)
        Me.Button19.TabIndex = 24
        Me.Button19.Text = "Save"
        Me.Button19.UseVisualStyleBackColor = False
        '
        'Button18
        '
        Me.Button18.BackColor = System.Drawing.Color.FromArgb(CType(CType(40, Byte), Integer), CType(CType(80, Byte), Integer), CType(CType(160, Byte), Integer))
        Me.Button18.BackgroundImage = My.Resources.Resources.Button1
        Me.Button18.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.Button18.FlatAppearance.BorderSize = 0
        Me.Button18.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Button18.ForeColor = System.Drawing.Color.White
        Me.Button18.Location = New System.Drawing.Point(10, 392)
        Me.Button18.Name = "Button18"
        Me.Button18.Size = New System.Drawing.Size(71, 60)
        Me.Button18.TabIndex = 25
        Me.Button18.Text = "Update"
        Me.Button18.Visible = False
        Me.Button18.UseVisualStyleBackColor = False
        '
        'Button17
        '
        Me.Button17.BackColor = System.Drawing.Color.FromArgb(CType(CType(40, Byte), Integer), CType(CType(80, Byte), Integer), CType(CType(160, Byte), Integer))
        Me.Button17.BackgroundImage = My.Resources.Resources.Button1
        Me.Button17.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.Button17.FlatAppearance.BorderSize = 0
        Me.Button17.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Button17.ForeColor = System.Drawing.Color.White
        Me.Button17.Location = New System.Drawing.Point(87, 392)
        Me.Button17.Name = "Button17"
        Me.Button17.Size = New System.Drawing.Size(71, 60)
        Me.Button17.TabIndex = 26
        Me.Button17.Text = "Continue"
        Me.Button17.Visible = False
        Me.Button17.UseVisualStyleBackColor = False
        '
        'Button1
        '
        Me.Button1.BackColor = System.Drawing.Color.FromArgb(CType(CType(40, Byte), Integer), CType(CType(80, Byte), Integer), CType(CType(160, Byte), Integer))
        Me.Button1.BackgroundImage = My.Resources.Resources.Button1
        Me.Button1.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.Button1.FlatAppearance.BorderSize = 0
        Me.Button1.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Button1.ForeColor = System.Drawing.Color.White
        Me.Button1.Location = New System.Drawing.Point(164, 392)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(71, 60)
        Me.Button1.TabIndex = 27
        Me.Button1.Text = "Skip"
        Me.Button1.UseVisualStyleBackColor = False
        '
        'Button2
        '
        Me.Button2.BackColor = System.Drawing.Color.FromArgb(CType(CType(40, Byte), Integer), CType(CType(80, Byte), Integer), CType(CType(160, Byte), Integer))
        Me.Button2.BackgroundImage = My.Resources.Resources.Button1
        Me.Button2.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.Button2.FlatAppearance.BorderSize = 0
        Me.Button2.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Button2.ForeColor = System.Drawing.Color.White
        Me.Button2.Location = New System.Drawing.Point(709, 392)
        Me.Button2.Name = "Button2"
        Me.Button2.Size = New System.Drawing.Size(71, 60)
        Me.Button2.TabIndex = 28
        Me.Button2.Text = "Keyboard"
        Me.Button2.UseVisualStyleBackColor = False
        '
        'Form5
        '
        Me.BackColor = System.Drawing.Color.FromArgb(CType(CType(229, Byte), Integer), CType(CType(236, Byte), Integer), CType(CType(244, Byte), Integer))
        Me.ClientSize = New System.Drawing.Size(790, 490)
        Me.ControlBox = False
        Me.Controls.Add(Me.ImgOpt1)
        Me.Controls.Add(Me.ImgUnOpt1)
        Me.Controls.Add(Me.CapPerson)
        Me.Controls.Add(Me.ImgOpt2)
        Me.Controls.Add(Me.ImgUnOpt2)
        Me.Controls.Add(Me.CapBusiness)
        Me.Controls.Add(Me.CapCustomerID)
        Me.Controls.Add(Me.Text4)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.Text1)
        Me.Controls.Add(Me.Label14)
        Me.Controls.Add(Me.Text12)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.Text2)
        Me.Controls.Add(Me.CapAddress)
        Me.Controls.Add(Me.Text9)
        Me.Controls.Add(Me.CapCity)
        Me.Controls.Add(Me.Text8)
        Me.Controls.Add(Me.CapState)
        Me.Controls.Add(Me.Text13)
        Me.Controls.Add(Me.CapZip)
        Me.Controls.Add(Me.Text14)
        Me.Controls.Add(Me.CapCountry)
        Me.Controls.Add(Me.Text15)
        Me.Controls.Add(Me.Label18)
        Me.Controls.Add(Me.Text16)
        Me.Controls.Add(Me.CapHome)
        Me.Controls.Add(Me.Text3)
        Me.Controls.Add(Me.CapCell)
        Me.Controls.Add(Me.Text5)
        Me.Controls.Add(Me.CapWork)
        Me.Controls.Add(Me.Text7)
        Me.Controls.Add(Me.CapEmail)
        Me.Controls.Add(Me.Combo1)
        Me.Controls.Add(Me.CapComments)
        Me.Controls.Add(Me.Text6)
        Me.Controls.Add(Me.Text10)
        Me.Controls.Add(Me.Text11)
        Me.Controls.Add(Me.ImgChk1)
        Me.Controls.Add(Me.ImgUnChk1)
        Me.Controls.Add(Me.CapSpecials)
        Me.Controls.Add(Me.Image1)
        Me.Controls.Add(Me.CapPicture)
        Me.Controls.Add(Me.Text17)
        Me.Controls.Add(Me.Frame7)
        Me.Controls.Add(Me.Button9)
        Me.Controls.Add(Me.Button6)
        Me.Controls.Add(Me.Button19)
        Me.Controls.Add(Me.Button18)
        Me.Controls.Add(Me.Button17)
        Me.Controls.Add(Me.Button1)
        Me.Controls.Add(Me.Button2)
        Me.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.MaximizeBox = False
        Me.Name = "Form5"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Customer Information"
        CType(Me.ImgOpt1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ImgUnOpt1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ImgOpt2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ImgUnOpt2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ImgChk1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ImgUnChk1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Image1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.BindingSource1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Frame7.ResumeLayout(False)
        Me.Frame7.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents CapPerson As System.Windows.Forms.Label
    Friend WithEvents CapBusiness As System.Windows.Forms.Label
    Friend WithEvents CapCustomerID As System.Windows.Forms.Label
    Friend WithEvents CapAddress As System.Windows.Forms.Label
    Friend WithEvents CapCity As System.Windows.Forms.Label
    Friend WithEvents CapState As System.Windows.Forms.Label
    Friend WithEvents CapZip As System.Windows.Forms.Label
    Friend WithEvents CapCountry As System.Windows.Forms.Label
    Friend WithEvents CapHome As System.Windows.Forms.Label
    Friend WithEvents CapCell As System.Windows.Forms.Label
    Friend WithEvents CapWork As System.Windows.Forms.Label
    Friend WithEvents CapEmail As System.Windows.Forms.Label
    Friend WithEvents CapComments As System.Windows.Forms.Label
    Friend WithEvents CapSpecials As System.Windows.Forms.Label
    Friend WithEvents CapPicture As System.Windows.Forms.Label
End Class
