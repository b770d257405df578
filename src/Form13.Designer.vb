<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Form13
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
        Me.MonthView1 = New System.Windows.Forms.MonthCalendar()
        Me.MonthView2 = New System.Windows.Forms.MonthCalendar()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.CapFrom = New System.Windows.Forms.Label()
        Me.Text6 = New System.Windows.Forms.TextBox()
        Me.DateTimePicker1 = New System.Windows.Forms.DateTimePicker()
        Me.CapTo = New System.Windows.Forms.Label()
        Me.Text1 = New System.Windows.Forms.TextBox()
        Me.DateTimePicker2 = New System.Windows.Forms.DateTimePicker()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Combo3 = New System.Windows.Forms.ComboBox()
        Me.Command4 = New System.Windows.Forms.Button()
        Me.Command8 = New System.Windows.Forms.Button()
        Me.ListBox1 = New System.Windows.Forms.ListBox()
        Me.Command11 = New System.Windows.Forms.Button()
        Me.Label22 = New System.Windows.Forms.Label()
        Me.Text8 = New System.Windows.Forms.TextBox()
        Me.CapCash = New System.Windows.Forms.Label()
        Me.Text9 = New System.Windows.Forms.TextBox()
        Me.Label15 = New System.Windows.Forms.Label()
        Me.Text10 = New System.Windows.Forms.TextBox()
        Me.Label16 = New System.Windows.Forms.Label()
        Me.Text11 = New System.Windows.Forms.TextBox()
        Me.Label17 = New System.Windows.Forms.Label()
        Me.Text4 = New System.Windows.Forms.TextBox()
        Me.Label19 = New System.Windows.Forms.Label()
        Me.Text5 = New System.Windows.Forms.TextBox()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.Text3 = New System.Windows.Forms.TextBox()
        Me.Label18 = New System.Windows.Forms.Label()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.Text7 = New System.Windows.Forms.TextBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.Text2 = New System.Windows.Forms.TextBox()
        Me.Label21 = New System.Windows.Forms.Label()
        Me.CapList1 = New System.Windows.Forms.Label()
        Me.CapList2 = New System.Windows.Forms.Label()
        Me.CapList3 = New System.Windows.Forms.Label()
        Me.List1 = New System.Windows.Forms.ListBox()
        Me.List2 = New System.Windows.Forms.ListBox()
        Me.List3 = New System.Windows.Forms.ListBox()
        Me.Button3 = New System.Windows.Forms.Button()
        Me.Button4 = New System.Windows.Forms.Button()
        Me.Button9 = New System.Windows.Forms.Button()
        Me.Button5 = New System.Windows.Forms.Button()
        Me.Timer1 = New System.Windows.Forms.Timer(Me.components)
        Me.BindingSource1 = New System.Windows.Forms.BindingSource(Me.components)
        CType(Me.BindingSource1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'MonthView1
        '
        Me.MonthView1.Location = New System.Drawing.Point(58, 56)
        Me.MonthView1.Name = "MonthView1"
        Me.MonthView1.TabIndex = 0
        '
        'MonthView2
        '
        Me.MonthView2.Location = New System.Drawing.Point(58, 84)
        Me.MonthView2.Name = "MonthView2"
        Me.MonthView2.TabIndex = 1
        '
        'Label2
        '
        Me.Label2.Location = New System.Drawing.Point(10, 8)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(300, 17)
        Me.Label2.Text = "Today's date:"
        '
        'CapFrom
        '
        Me.CapFrom.Location = New System.Drawing.Point(10, 36)
        Me.CapFrom.Name = "CapFrom"
        Me.CapFrom.Size = New System.Drawing.Size(44, 17)
        Me.CapFrom.Text = "From:"
        Me.CapFrom.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'Text6
        '
        Me.Text6.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.Text6.Location = New System.Drawing.Point(58, 34)
        Me.Text6.Name = "Text6"
        Me.Text6.Size = New System.Drawing.Size(100, 21)
        Me.Text6.TabIndex = 2
        '
        'DateTimePicker1
        '
        Me.DateTimePicker1.Format = System.Windows.Forms.DateTimePickerFormat.Time
        Me.DateTimePicker1.ShowUpDown = True
        Me.DateTimePicker1.Location = New System.Drawing.Point(164, 34)
        Me.DateTimePicker1.Name = "DateTimePicker1"
        Me.DateTimePicker1.Size = New System.Drawing.Size(100, 21)
        Me.DateTimePicker1.TabIndex = 3
        '
        'CapTo
        '
        Me.CapTo.Location = New System.Drawing.Point(10, 64)
        Me.CapTo.Name = "CapTo"
        Me.CapTo.Size = New System.Drawing.Size(44, 17)
        Me.CapTo.Text = "To:"
        Me.CapTo.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'Text1
        '
        Me.Text1.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.Text1.Location = New System.Drawing.Point(58, 62)
        Me.Text1.Name = "Text1"
        Me.Text1.Size = New System.Drawing.Size(100, 21)
        Me.Text1.TabIndex = 4
        '
        'DateTimePicker2
        '
        Me.DateTimePicker2.Format = System.Windows.Forms.DateTimePickerFormat.Time
        Me.DateTimePicker2.ShowUpDown = True
        Me.DateTimePicker2.Location = New System.Drawing.Point(164, 62)
        Me.DateTimePicker2.Name = "DateTimePicker2"
        Me.DateTimePicker2.Size = New System.Drawing.Size(100, 21)
        Me.DateTimePicker2.TabIndex = 5
        '
        'Label3
        '
        Me.Label3.Location = New System.Drawing.Point(10, 96)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(250, 17)
        Me.Label3.Text = "Register(s) in the report:"
        '
        'Combo3
        '
        Me.Combo3.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.Combo3.Location = New System.Drawing.Point(10, 114)
        Me.Combo3.Name = "Combo3"
        Me.Combo3.Size = New System.Drawing.Size(150, 21)
        Me.Combo3.TabIndex = 6
        Me.Combo3.Text = "Select"
        '
        'Command4
        '
        Me.Command4.BackColor = System.Drawing.Color.FromArgb(CType(CType(40, Byte), Integer), CType(CType(80, Byte), Integer), CType(CType(160, Byte), Integer))
        Me.Command4.BackgroundImage = My.Resources.Resources.Button1
        Me.Command4.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.Command4.FlatAppearance.BorderSize = 0
        Me.Command4.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Command4.ForeColor = System.Drawing.Color.White
        Me.Command4.Location = New System.Drawing.Point(166, 112)
        Me.Command4.Name = "Command4"
        Me.Command4.Size = New System.Drawing.Size(70, 25)
        Me.Command4.TabIndex = 7
        Me.Command4.Text = "Add"
        Me.Command4.UseVisualStyleBackColor = False
        '
        'Command8
        '
        Me.Command8.BackColor = System.Drawing.Color.FromArgb(CType(CType(40, Byte), Integer), CType(CType(80, Byte), Integer), CType(CType(160, Byte), Integer))
        Me.Command8.BackgroundImage = My.Resources.Resources.Button1
        Me.Command8.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.Command8.FlatAppearance.BorderSize = 0
        Me.Command8.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Command8.ForeColor = System.Drawing.Color.White
        Me.Command8.Location = New System.Drawing.Point(240, 112)
        Me.Command8.Name = "Command8"
        Me.Command8.Size = New System.Drawing.Size(70, 25)
        Me.Command8.TabIndex = 8
        Me.Command8.Text = "Add All"
        Me.Command8.UseVisualStyleBackColor = False
        '
        'ListBox1
        '
        Me.ListBox1.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.ListBox1.Location = New System.Drawing.Point(10, 144)
        Me.ListBox1.Name = "ListBox1"
        Me.ListBox1.Size = New System.Drawing.Size(150, 95)
        Me.ListBox1.TabIndex = 9
        '
        'Command11
        '
        Me.Command11.BackColor = System.Drawing.Color.FromArgb(CType(CType(40, Byte), Integer), CType(CType(80, Byte), Integer), CType(CType(160, Byte), Integer))
        Me.Command11.BackgroundImage = My.Resources.Resources.Button1
        Me.Command11.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.Command11.FlatAppearance.BorderSize = 0
        Me.Command11.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Command11.ForeColor = System.Drawing.Color.White
        Me.Command11.Location = New System.Drawing.Point(166, 144)
        Me.Command11.Name = "Command11"
        Me.Command11.Size = New System.Drawing.Size(70, 25)
        Me.Command11.TabIndex = 10
        Me.Command11.Text = "Remove"
        Me.Command11.UseVisualStyleBackColor = False
        '
        'Label22
        '
        Me.Label22.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Label22.ForeColor = System.Drawing.Color.Blue
        Me.Label22.Location = New System.Drawing.Point(200, 259)
        Me.Label22.Name = "Label22"
        Me.Label22.Size = New System.Drawing.Size(200, 17)
        Me.Label22.Text = "Refunds from past sales:"
        Me.Label22.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'Text8
        '
        Me.Text8.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.Text8.ReadOnly = True
        Me.Text8.Location = New System.Drawing.Point(408, 257)
        Me.Text8.Name = "Text8"
        Me.Text8.Size = New System.Drawing.Size(76, 21)
        Me.Text8.TabIndex = 11
        '
        'CapCash
        '
        Me.CapCash.Location = New System.Drawing.Point(200, 283)
        Me.CapCash.Name = "CapCash"
        Me.CapCash.Size = New System.Drawing.Size(200, 17)
        Me.CapCash.Text = "CASH:"
        Me.CapCash.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'Text9
        '
        Me.Text9.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.Text9.ReadOnly = True
        Me.Text9.Location = New System.Drawing.Point(408, 281)
        Me.Text9.Name = "Text9"
        Me.Text9.Size = New System.Drawing.Size(76, 21)
        Me.Text9.TabIndex = 12
        '
        'Label15
        '
        Me.Label15.Location = New System.Drawing.Point(200, 307)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(200, 17)
        Me.Label15.Text = "CHARGES:"
        Me.Label15.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'Text10
        '
        Me.Text10.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.Text10.ReadOnly = True
        Me.Text10.Location = New System.Drawing.Point(408, 305)
        Me.Text10.Name = "Text10"
        Me.Text10.Size = New System.Drawing.Size(76, 21)
        Me.Text10.TabIndex = 13
        '
        'Label16
        '
        Me.Label16.Location = New System.Drawing.Point(200, 331)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(200, 17)
        Me.Label16.Text = "CHECKS:"
        Me.Label16.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'Text11
        '
        Me.Text11.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.Text11.ReadOnly = True
        Me.Text11.Location = New System.Drawing.Point(408, 329)
        Me.Text11.Name = "Text11"
        Me.Text11.Size = New System.Drawing.Size(76, 21)
        Me.Text11.TabIndex = 14
        '
        'Label17
        '
        Me.Label17.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Label17.ForeColor = System.Drawing.Color.Blue
        Me.Label17.Location = New System.Drawing.Point(200, 379)
        Me.Label17.Name = "Label17"
        Me.Label17.Size = New System.Drawing.Size(200, 17)
        Me.Label17.Text = "Taxed total:"
        Me.Label17.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'Text4
        '
        Me.Text4.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.Text4.ReadOnly = True
        Me.Text4.Location = New System.Drawing.Point(408, 377)
        Me.Text4.Name = "Text4"
        Me.Text4.Size = New System.Drawing.Size(76, 21)
        Me.Text4.TabIndex = 15
        '
        'Label19
        '
        Me.Label19.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Label19.ForeColor = System.Drawing.Color.Blue
        Me.Label19.Location = New System.Drawing.Point(200, 403)
        Me.Label19.Name = "Label19"
        Me.Label19.Size = New System.Drawing.Size(200, 17)
        Me.Label19.Text = "Untaxed total:"
        Me.Label19.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'Text5
        '
        Me.Text5.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.Text5.ReadOnly = True
        Me.Text5.Location = New System.Drawing.Point(408, 401)
        Me.Text5.Name = "Text5"
        Me.Text5.Size = New System.Drawing.Size(76, 21)
        Me.Text5.TabIndex = 16
        '
        'Label8
        '
        Me.Label8.Location = New System.Drawing.Point(200, 427)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(200, 17)
        Me.Label8.Text = "Tax collected"
        Me.Label8.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'Text3
        '
        Me.Text3.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.Text3.ReadOnly = True
        Me.Text3.Location = New System.Drawing.Point(408, 425)
        Me.Text3.Name = "Text3"
        Me.Text3.Size = New System.Drawing.Size(76, 21)
        Me.Text3.TabIndex = 17
        '
        'Label18
        '
        Me.Label18.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Label18.ForeColor = System.Drawing.Color.Blue
        Me.Label18.Location = New System.Drawing.Point(490, 427)
        Me.Label18.Name = "Label18"
        Me.Label18.Size = New System.Drawing.Size(70, 17)
        Me.Label18.Text = "(details)"
        '
        'Label12
        '
        Me.Label12.Location = New System.Drawing.Point(200, 451)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(200, 17)
        Me.Label12.Text = "Tax 2 collected"
        Me.Label12.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'Text7
        '
        Me.Text7.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.Text7.ReadOnly = True
        Me.Text7.Location = New System.Drawing.Point(408, 449)
        Me.Text7.Name = "Text7"
        Me.Text7.Size = New System.Drawing.Size(76, 21)
        Me.Text7.TabIndex = 18
        '
        'Label1
        '
        Me.Label1.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Label1.ForeColor = System.Drawing.Color.Blue
        Me.Label1.Location = New System.Drawing.Point(490, 451)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(70, 17)
        Me.Label1.Text = "(details)"
        '
        'Label7
        '
        Me.Label7.Location = New System.Drawing.Point(200, 475)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(200, 17)
        Me.Label7.Text = "Grand Total :"
        '
        'Text2
        '
        Me.Text2.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.Text2.ReadOnly = True
        Me.Text2.Location = New System.Drawing.Point(408, 473)
        Me.Text2.Name = "Text2"
        Me.Text2.Size = New System.Drawing.Size(76, 21)
        Me.Text2.TabIndex = 19
        '
        'Label21
        '
        Me.Label21.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Label21.ForeColor = System.Drawing.Color.Blue
        Me.Label21.Location = New System.Drawing.Point(490, 475)
        Me.Label21.Name = "Label21"
        Me.Label21.Size = New System.Drawing.Size(90, 17)
        Me.Label21.Text = "(check sum)"
        '
        'CapList1
        '
        Me.CapList1.Location = New System.Drawing.Point(520, 28)
        Me.CapList1.Name = "CapList1"
        Me.CapList1.Size = New System.Drawing.Size(90, 17)
        Me.CapList1.Text = "Invoice #"
        '
        'CapList2
        '
        Me.CapList2.Location = New System.Drawing.Point(612, 28)
        Me.CapList2.Name = "CapList2"
        Me.CapList2.Size = New System.Drawing.Size(90, 17)
        Me.CapList2.Text = "Amount"
        '
        'CapList3
        '
        Me.CapList3.Location = New System.Drawing.Point(704, 28)
        Me.CapList3.Name = "CapList3"
        Me.CapList3.Size = New System.Drawing.Size(180, 17)
        Me.CapList3.Text = "Date - Time"
        '
        'List1
        '
        Me.List1.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.List1.Location = New System.Drawing.Point(520, 46)
        Me.List1.Name = "List1"
        Me.List1.Size = New System.Drawing.Size(90, 444)
        Me.List1.TabIndex = 20
        '
        'List2
        '
        Me.List2.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.List2.Location = New System.Drawing.Point(612, 46)
        Me.List2.Name = "List2"
        Me.List2.Size = New System.Drawing.Size(90, 444)
        Me.List2.TabIndex = 21
        '
        'List3
        '
        Me.List3.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.List3.Location = New System.Drawing.Point(704, 46)
        Me.List3.Name = "List3"
        Me.List3.Size = New System.Drawing.Size(180, 444)
        Me.List3.TabIndex = 22
        '
        'Button3
        '
        Me.Button3.BackColor = System.Drawing.Color.FromArgb(CType(CType(40, Byte), Integer), CType(CType(80, Byte), Integer), CType(CType(160, Byte), Integer))
        Me.Button3.BackgroundImage = My.Resources.Resources.Button1
        Me.Button3.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.Button3.FlatAppearance.BorderSize = 0
        Me.Button3.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Button3.ForeColor = System.Drawing.Color.White
        Me.Button3.Location = New System.Drawing.Point(10, 508)
        Me.Button3.Name = "Button3"
        Me.Button3.Size = New System.Drawing.Size(71, 60)
        Me.Button3.TabIndex = 23
        Me.Button3.Text = "Calculate"
        Me.Button3.UseVisualStyleBackColor = False
        '
        'Button4
        '
        Me.Button4.BackColor = System.Drawing.Color.FromArgb(CType(CType(40, Byte), Integer), CType(CType(80, Byte), Integer), CType(CType(160, Byte), Integer))
        Me.Button4.BackgroundImage = My.Resources.Resources.Button1
        Me.Button4.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.Button4.FlatAppearance.BorderSize = 0
        Me.Button4.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Button4.ForeColor = System.Drawing.Color.White
        Me.Button4.Location = New System.Drawing.Point(87, 508)
        Me.Button4.Name = "Button4"
        Me.Button4.Size = New System.Drawing.Size(71, 60)
        Me.Button4.TabIndex = 24
        Me.Button4.Text = "Print"
        Me.Button4.UseVisualStyleBackColor = False
        '
        'Button9
        '
        Me.Button9.BackColor = System.Drawing.Color.FromArgb(CType(CType(40, Byte), Integer), CType(CType(80, Byte), Integer), CType(CType(160, Byte), Integer))
        Me.Button9.BackgroundImage = My.Resources.Resources.Button1
        Me.Button9.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.Button9.FlatAppearance.BorderSize = 0
        Me.Button9.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Button9.ForeColor = System.Drawing.Color.White
        Me.Button9.Location = New System.Drawing.Point(164, 508)
        Me.Button9.Name = "Button9"
        Me.Button9.Size = New System.Drawing.Size(71, 60)
        Me.Button9.TabIndex = 25
        Me.Button9.Text = "Export to Excel"
        Me.Button9.UseVisualStyleBackColor = False
        '
        'Button5
        '
        Me.Button5.BackColor = System.Drawing.Color.FromArgb(CType(CType(40, Byte), Integer), CType(CType(80, Byte), Integer), CType(CType(160, Byte), Integer))
        Me.Button5.BackgroundImage = My.Resources.Resources.Button1
        Me.Button5.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.Button5.FlatAppearance.BorderSize = 0
        Me.Button5.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Button5.ForeColor = System.Drawing.Color.White
        Me.Button5.Location = New System.Drawing.Point(241, 508)
        Me.Button5.Name = "Button5"
        Me.Button5.Size = New System.Drawing.Size(71, 60)
        Me.Button5.TabIndex = 26
        Me.Button5.Text = "Clear All"
        Me.Button5.UseVisualStyleBackColor = False
        '
        'Timer1
        '
        Me.Timer1.Enabled = True
        Me.Timer1.Interval = 500
        '
        'Form13
        '
        Me.BackColor = System.Drawing.Color.FromArgb(CType(CType(229, Byte), Integer), CType(CType(236, Byte), Integer), CType(CType(244, Byte), Integer))
        Me.ClientSize = New System.Drawing.Size(900, 580)
        Me.Controls.Add(Me.MonthView1)
        Me.Controls.Add(Me.MonthView2)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.CapFrom)
        Me.Controls.Add(Me.Text6)
        Me.Controls.Add(Me.DateTimePicker1)
        Me.Controls.Add(Me.CapTo)
        Me.Controls.Add(Me.Text1)
        Me.Controls.Add(Me.DateTimePicker2)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.Combo3)
        Me.Controls.Add(Me.Command4)
        Me.Controls.Add(Me.Command8)
        Me.Controls.Add(Me.ListBox1)
        Me.Controls.Add(Me.Command11)
        Me.Controls.Add(Me.Label22)
        Me.Controls.Add(Me.Text8)
        Me.Controls.Add(Me.CapCash)
        Me.Controls.Add(Me.Text9)
        Me.Controls.Add(Me.Label15)
        Me.Controls.Add(Me.Text10)
        Me.Controls.Add(Me.Label16)
        Me.Controls.Add(Me.Text11)
        Me.Controls.Add(Me.Label17)
        Me.Controls.Add(Me.Text4)
        Me.Controls.Add(Me.Label19)
        Me.Controls.Add(Me.Text5)
        Me.Controls.Add(Me.Label8)
        Me.Controls.Add(Me.Text3)
        Me.Controls.Add(Me.Label18)
        Me.Controls.Add(Me.Label12)
        Me.Controls.Add(Me.Text7)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.Label7)
        Me.Controls.Add(Me.Text2)
        Me.Controls.Add(Me.Label21)
        Me.Controls.Add(Me.CapList1)
        Me.Controls.Add(Me.CapList2)
        Me.Controls.Add(Me.CapList3)
        Me.Controls.Add(Me.List1)
        Me.Controls.Add(Me.List2)
        Me.Controls.Add(Me.List3)
        Me.Controls.Add(Me.Button3)
        Me.Controls.Add(Me.Button4)
        Me.Controls.Add(Me.Button9)
        Me.Controls.Add(Me.Button5)
        Me.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.MaximizeBox = False
        Me.Name = "Form13"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Close Register / General Report"
        CType(Me.BindingSource1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents CapFrom As System.Windows.Forms.Label
    Friend WithEvents CapTo As System.Windows.Forms.Label
    Friend WithEvents Command8 As System.Windows.Forms.Button
    Friend WithEvents Command11 As System.Windows.Forms.Button
    Friend WithEvents Label22 As System.Windows.Forms.Label
    Friend WithEvents CapCash As System.Windows.Forms.Label
    Friend WithEvents Label17 As System.Windows.Forms.Label
    Friend WithEvents Label19 As System.Windows.Forms.Label
    Friend WithEvents Label18 As System.Windows.Forms.Label
    Friend WithEvents Label21 As System.Windows.Forms.Label
    Friend WithEvents CapList1 As System.Windows.Forms.Label
    Friend WithEvents CapList2 As System.Windows.Forms.Label
    Friend WithEvents CapList3 As System.Windows.Forms.Label
    Friend WithEvents Button9 As System.Windows.Forms.Button
End Class
