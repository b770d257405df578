<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Form52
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
    Public ToolTip1 As System.Windows.Forms.ToolTip
    Public WithEvents Check55 As System.Windows.Forms.CheckBox
    Public WithEvents Check40 As System.Windows.Forms.CheckBox
    Public WithEvents Check53 As System.Windows.Forms.CheckBox
    Public WithEvents Check52 As System.Windows.Forms.CheckBox
    Public WithEvents Check51 As System.Windows.Forms.CheckBox
    Public WithEvents Check50 As System.Windows.Forms.CheckBox
    Public WithEvents Check49 As System.Windows.Forms.CheckBox
    Public WithEvents Check9 As System.Windows.Forms.CheckBox
    Public WithEvents Check5 As System.Windows.Forms.CheckBox
    Public WithEvents Check12 As System.Windows.Forms.CheckBox
    Public WithEvents Check45 As System.Windows.Forms.CheckBox
    Public WithEvents Check36 As System.Windows.Forms.CheckBox
    Public WithEvents Check37 As System.Windows.Forms.CheckBox
    Public WithEvents Check18 As System.Windows.Forms.CheckBox
    Public WithEvents Check32 As System.Windows.Forms.CheckBox
    Public WithEvents Check44 As System.Windows.Forms.CheckBox
    Public WithEvents Check35 As System.Windows.Forms.CheckBox
    Public WithEvents Check26 As System.Windows.Forms.CheckBox
    Public WithEvents Check17 As System.Windows.Forms.CheckBox
    Public WithEvents Check38 As System.Windows.Forms.CheckBox
    Public WithEvents Check43 As System.Windows.Forms.CheckBox
    Public WithEvents Check34 As System.Windows.Forms.CheckBox
    Public WithEvents Check28 As System.Windows.Forms.CheckBox
    Public WithEvents Check16 As System.Windows.Forms.CheckBox
    Public WithEvents Check39 As System.Windows.Forms.CheckBox
    Public WithEvents Check42 As System.Windows.Forms.CheckBox
    Public WithEvents Check33 As System.Windows.Forms.CheckBox
    Public WithEvents Check24 As System.Windows.Forms.CheckBox
    Public WithEvents Check15 As System.Windows.Forms.CheckBox
    Public WithEvents Check23 As System.Windows.Forms.CheckBox
    Public WithEvents Check11 As System.Windows.Forms.CheckBox
    Public WithEvents Check31 As System.Windows.Forms.CheckBox
    Public WithEvents Check27 As System.Windows.Forms.CheckBox
    Public WithEvents Check14 As System.Windows.Forms.CheckBox
    Public WithEvents Check25 As System.Windows.Forms.CheckBox
    Public WithEvents Check19 As System.Windows.Forms.CheckBox
    Public WithEvents Check22 As System.Windows.Forms.CheckBox
    Public WithEvents Check21 As System.Windows.Forms.CheckBox
    Public WithEvents Check13 As System.Windows.Forms.CheckBox
    Public WithEvents Check20 As System.Windows.Forms.CheckBox
    Public WithEvents Check30 As System.Windows.Forms.CheckBox
    Public WithEvents Check7 As System.Windows.Forms.CheckBox
    Public WithEvents Check54 As System.Windows.Forms.CheckBox
    Public WithEvents Check6 As System.Windows.Forms.CheckBox
    Public WithEvents Check29 As System.Windows.Forms.CheckBox
    Public WithEvents Check48 As System.Windows.Forms.CheckBox
    Public WithEvents Check10 As System.Windows.Forms.CheckBox
    Public WithEvents Check47 As System.Windows.Forms.CheckBox
    Public WithEvents Check8 As System.Windows.Forms.CheckBox
    Public WithEvents Check41 As System.Windows.Forms.CheckBox
    Public WithEvents Check2 As System.Windows.Forms.CheckBox
    Public WithEvents Check4 As System.Windows.Forms.CheckBox
    Public WithEvents Check3 As System.Windows.Forms.CheckBox
    Public WithEvents Check46 As System.Windows.Forms.CheckBox
    Public WithEvents Check1 As System.Windows.Forms.CheckBox
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Form52))
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.Check55 = New System.Windows.Forms.CheckBox()
        Me.Check40 = New System.Windows.Forms.CheckBox()
        Me.Check53 = New System.Windows.Forms.CheckBox()
        Me.Check52 = New System.Windows.Forms.CheckBox()
        Me.Check51 = New System.Windows.Forms.CheckBox()
        Me.Check50 = New System.Windows.Forms.CheckBox()
        Me.Check49 = New System.Windows.Forms.CheckBox()
        Me.Check9 = New System.Windows.Forms.CheckBox()
        Me.Check5 = New System.Windows.Forms.CheckBox()
        Me.Check12 = New System.Windows.Forms.CheckBox()
        Me.Check45 = New System.Windows.Forms.CheckBox()
        Me.Check36 = New System.Windows.Forms.CheckBox()
        Me.Check37 = New System.Windows.Forms.CheckBox()
        Me.Check18 = New System.Windows.Forms.CheckBox()
        Me.Check32 = New System.Windows.Forms.CheckBox()
        Me.Check44 = New System.Windows.Forms.CheckBox()
        Me.Check35 = New System.Windows.Forms.CheckBox()
        Me.Check26 = New System.Windows.Forms.CheckBox()
        Me.Check17 = New System.Windows.Forms.CheckBox()
        Me.Check38 = New System.Windows.Forms.CheckBox()
        Me.Check43 = New System.Windows.Forms.CheckBox()
        Me.Check34 = New System.Windows.Forms.CheckBox()
        Me.Check28 = New System.Windows.Forms.CheckBox()
        Me.Check16 = New System.Windows.Forms.CheckBox()
        Me.Check39 = New System.Windows.Forms.CheckBox()
        Me.Check42 = New System.Windows.Forms.CheckBox()
        Me.Check33 = New System.Windows.Forms.CheckBox()
        Me.Check24 = New System.Windows.Forms.CheckBox()
        Me.Check15 = New System.Windows.Forms.CheckBox()
        Me.Check23 = New System.Windows.Forms.CheckBox()
        Me.Check11 = New System.Windows.Forms.CheckBox()
        Me.Check31 = New System.Windows.Forms.CheckBox()
        Me.Check27 = New System.Windows.Forms.CheckBox()
        Me.Check14 = New System.Windows.Forms.CheckBox()
        Me.Check25 = New System.Windows.Forms.CheckBox()
        Me.Check19 = New System.Windows.Forms.CheckBox()
        Me.Check22 = New System.Windows.Forms.CheckBox()
        Me.Check21 = New System.Windows.Forms.CheckBox()
        Me.Check13 = New System.Windows.Forms.CheckBox()
        Me.Check20 = New System.Windows.Forms.CheckBox()
        Me.Check30 = New System.Windows.Forms.CheckBox()
        Me.Check7 = New System.Windows.Forms.CheckBox()
        Me.Check54 = New System.Windows.Forms.CheckBox()
        Me.Check6 = New System.Windows.Forms.CheckBox()
        Me.Check29 = New System.Windows.Forms.CheckBox()
        Me.Check48 = New System.Windows.Forms.CheckBox()
        Me.Check10 = New System.Windows.Forms.CheckBox()
        Me.Check47 = New System.Windows.Forms.CheckBox()
        Me.Check8 = New System.Windows.Forms.CheckBox()
        Me.Check41 = New System.Windows.Forms.CheckBox()
        Me.Check2 = New System.Windows.Forms.CheckBox()
        Me.Check4 = New System.Windows.Forms.CheckBox()
        Me.Check3 = New System.Windows.Forms.CheckBox()
        Me.Check46 = New System.Windows.Forms.CheckBox()
        Me.Check1 = New System.Windows.Forms.CheckBox()
        Me.Button19 = New System.Windows.Forms.Button()
        Me.Button18 = New System.Windows.Forms.Button()
        Me.Button17 = New System.Windows.Forms.Button()
        Me.SuspendLayout()
        '
        'Check55
        '
        Me.Check55.BackColor = System.Drawing.Color.FromArgb(CType(CType(229, Byte), Integer), CType(CType(236, Byte), Integer), CType(CType(244, Byte), Integer))
        Me.Check55.Cursor = System.Windows.Forms.Cursors.Default
        Me.Check55.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Check55.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Check55.Location = New System.Drawing.Point(200, 240)
        Me.Check55.Name = "Check55"
        Me.Check55.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Check55.Size = New System.Drawing.Size(105, 17)
        Me.Check55.TabIndex = 54
        Me.Check55.Text = "SHOW BAR"
        Me.Check55.UseVisualStyleBackColor = False
        '
        'Check40
        '
        Me.Check40.BackColor = System.Drawing.Color.FromArgb(CType(CType(229, Byte), Integer), CType(CType(236, Byte), Integer), CType(CType(244, Byte), Integer))
        Me.Check40.Cursor = System.Windows.Forms.Cursors.Default
        Me.Check40.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Check40.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Check40.Location = New System.Drawing.Point(296, 168)
        Me.Check40.Name = "Check40"
        Me.Check40.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Check40.Size = New System.Drawing.Size(97, 17)
        Me.Check40.TabIndex = 39
        Me.Check40.Text = "Show table"
        Me.Check40.UseVisualStyleBackColor = False
        '
        'Check53
        '
        Me.Check53.BackColor = System.Drawing.Color.FromArgb(CType(CType(229, Byte), Integer), CType(CType(236, Byte), Integer), CType(CType(244, Byte), Integer))
        Me.Check53.Cursor = System.Windows.Forms.Cursors.Default
        Me.Check53.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Check53.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Check53.Location = New System.Drawing.Point(680, 208)
        Me.Check53.Name = "Check53"
        Me.Check53.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Check53.Size = New System.Drawing.Size(97, 17)
        Me.Check53.TabIndex = 52
        Me.Check53.Text = "Show table"
        Me.Check53.UseVisualStyleBackColor = False
        '
        'Check52
        '
        Me.Check52.BackColor = System.Drawing.Color.FromArgb(CType(CType(229, Byte), Integer), CType(CType(236, Byte), Integer), CType(CType(244, Byte), Integer))
        Me.Check52.Cursor = System.Windows.Forms.Cursors.Default
        Me.Check52.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Check52.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Check52.Location = New System.Drawing.Point(584, 208)
        Me.Check52.Name = "Check52"
        Me.Check52.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Check52.Size = New System.Drawing.Size(97, 17)
        Me.Check52.TabIndex = 51
        Me.Check52.Text = "Show table"
        Me.Check52.UseVisualStyleBackColor = False
        '
        'Check51
        '
        Me.Check51.BackColor = System.Drawing.Color.FromArgb(CType(CType(229, Byte), Integer), CType(CType(236, Byte), Integer), CType(CType(244, Byte), Integer))
        Me.Check51.Cursor = System.Windows.Forms.Cursors.Default
        Me.Check51.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Check51.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Check51.Location = New System.Drawing.Point(488, 208)
        Me.Check51.Name = "Check51"
        Me.Check51.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Check51.Size = New System.Drawing.Size(97, 17)
        Me.Check51.TabIndex = 50
        Me.Check51.Text = "Show table"
        Me.Check51.UseVisualStyleBackColor = False
        '
        'Check50
        '
        Me.Check50.BackColor = System.Drawing.Color.FromArgb(CType(CType(229, Byte), Integer), CType(CType(236, Byte), Integer), CType(CType(244, Byte), Integer))
        Me.Check50.Cursor = System.Windows.Forms.Cursors.Default
        Me.Check50.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Check50.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Check50.Location = New System.Drawing.Point(392, 208)
        Me.Check50.Name = "Check50"
        Me.Check50.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Check50.Size = New System.Drawing.Size(97, 17)
        Me.Check50.TabIndex = 49
        Me.Check50.Text = "Show table"
        Me.Check50.UseVisualStyleBackColor = False
        '
        'Check49
        '
        Me.Check49.BackColor = System.Drawing.Color.FromArgb(CType(CType(229, Byte), Integer), CType(CType(236, Byte), Integer), CType(CType(244, Byte), Integer))
        Me.Check49.Cursor = System.Windows.Forms.Cursors.Default
        Me.Check49.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Check49.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Check49.Location = New System.Drawing.Point(296, 208)
        Me.Check49.Name = "Check49"
        Me.Check49.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Check49.Size = New System.Drawing.Size(97, 17)
        Me.Check49.TabIndex = 48
        Me.Check49.Text = "Show table"
        Me.Check49.UseVisualStyleBackColor = False
        '
        'Check9
        '
        Me.Check9.BackColor = System.Drawing.Color.FromArgb(CType(CType(229, Byte), Integer), CType(CType(236, Byte), Integer), CType(CType(244, Byte), Integer))
        Me.Check9.Cursor = System.Windows.Forms.Cursors.Default
        Me.Check9.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Check9.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Check9.Location = New System.Drawing.Point(776, 8)
        Me.Check9.Name = "Check9"
        Me.Check9.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Check9.Size = New System.Drawing.Size(97, 17)
        Me.Check9.TabIndex = 8
        Me.Check9.Text = "Show table"
        Me.Check9.UseVisualStyleBackColor = False
        '
        'Check5
        '
        Me.Check5.BackColor = System.Drawing.Color.FromArgb(CType(CType(229, Byte), Integer), CType(CType(236, Byte), Integer), CType(CType(244, Byte), Integer))
        Me.Check5.Cursor = System.Windows.Forms.Cursors.Default
        Me.Check5.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Check5.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Check5.Location = New System.Drawing.Point(392, 8)
        Me.Check5.Name = "Check5"
        Me.Check5.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Check5.Size = New System.Drawing.Size(97, 17)
        Me.Check5.TabIndex = 4
        Me.Check5.Text = "Show table"
        Me.Check5.UseVisualStyleBackColor = False
        '
        'Check12
        '
        Me.Check12.BackColor = System.Drawing.Color.FromArgb(CType(CType(229, Byte), Integer), CType(CType(236, Byte), Integer), CType(CType(244, Byte), Integer))
        Me.Check12.Cursor = System.Windows.Forms.Cursors.Default
        Me.Check12.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Check12.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Check12.Location = New System.Drawing.Point(200, 48)
        Me.Check12.Name = "Check12"
        Me.Check12.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Check12.Size = New System.Drawing.Size(97, 17)
        Me.Check12.TabIndex = 11
        Me.Check12.Text = "Show table"
        Me.Check12.UseVisualStyleBackColor = False
        '
        'Check45
        '
        Me.Check45.BackColor = System.Drawing.Color.FromArgb(CType(CType(229, Byte), Integer), CType(CType(236, Byte), Integer), CType(CType(244, Byte), Integer))
        Me.Check45.Cursor = System.Windows.Forms.Cursors.Default
        Me.Check45.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Check45.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Check45.Location = New System.Drawing.Point(776, 168)
        Me.Check45.Name = "Check45"
        Me.Check45.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Check45.Size = New System.Drawing.Size(97, 17)
        Me.Check45.TabIndex = 44
        Me.Check45.Text = "Show table"
        Me.Check45.UseVisualStyleBackColor = False
        '
        'Check36
        '
        Me.Check36.BackColor = System.Drawing.Color.FromArgb(CType(CType(229, Byte), Integer), CType(CType(236, Byte), Integer), CType(CType(244, Byte), Integer))
        Me.Check36.Cursor = System.Windows.Forms.Cursors.Default
        Me.Check36.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Check36.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Check36.Location = New System.Drawing.Point(776, 128)
        Me.Check36.Name = "Check36"
        Me.Check36.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Check36.Size = New System.Drawing.Size(97, 17)
        Me.Check36.TabIndex = 35
        Me.Check36.Text = "Show table"
        Me.Check36.UseVisualStyleBackColor = False
        '
        'Check37
        '
        Me.Check37.BackColor = System.Drawing.Color.FromArgb(CType(CType(229, Byte), Integer), CType(CType(236, Byte), Integer), CType(CType(244, Byte), Integer))
        Me.Check37.Cursor = System.Windows.Forms.Cursors.Default
        Me.Check37.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Check37.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Check37.Location = New System.Drawing.Point(8, 168)
        Me.Check37.Name = "Check37"
        Me.Check37.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Check37.Size = New System.Drawing.Size(97, 17)
        Me.Check37.TabIndex = 36
        Me.Check37.Text = "Show table"
        Me.Check37.UseVisualStyleBackColor = False
        '
        'Check18
        '
        Me.Check18.BackColor = System.Drawing.Color.FromArgb(CType(CType(229, Byte), Integer), CType(CType(236, Byte), Integer), CType(CType(244, Byte), Integer))
        Me.Check18.Cursor = System.Windows.Forms.Cursors.Default
        Me.Check18.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Check18.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Check18.Location = New System.Drawing.Point(776, 48)
        Me.Check18.Name = "Check18"
        Me.Check18.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Check18.Size = New System.Drawing.Size(97, 17)
        Me.Check18.TabIndex = 17
        Me.Check18.Text = "Show table"
        Me.Check18.UseVisualStyleBackColor = False
        '
        'Check32
        '
        Me.Check32.BackColor = System.Drawing.Color.FromArgb(CType(CType(229, Byte), Integer), CType(CType(236, Byte), Integer), CType(CType(244, Byte), Integer))
        Me.Check32.Cursor = System.Windows.Forms.Cursors.Default
        Me.Check32.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Check32.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Check32.Location = New System.Drawing.Point(392, 128)
        Me.Check32.Name = "Check32"
        Me.Check32.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Check32.Size = New System.Drawing.Size(97, 17)
        Me.Check32.TabIndex = 31
        Me.Check32.Text = "Show table"
        Me.Check32.UseVisualStyleBackColor = False
        '
        'Check44
        '
        Me.Check44.BackColor = System.Drawing.Color.FromArgb(CType(CType(229, Byte), Integer), CType(CType(236, Byte), Integer), CType(CType(244, Byte), Integer))
        Me.Check44.Cursor = System.Windows.Forms.Cursors.Default
        Me.Check44.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Check44.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Check44.Location = New System.Drawing.Point(680, 168)
        Me.Check44.Name = "Check44"
        Me.Check44.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Check44.Size = New System.Drawing.Size(97, 17)
        Me.Check44.TabIndex = 43
        Me.Check44.Text = "Show table"
        Me.Check44.UseVisualStyleBackColor = False
        '
        'Check35
        '
        Me.Check35.BackColor = System.Drawing.Color.FromArgb(CType(CType(229, Byte), Integer), CType(CType(236, Byte), Integer), CType(CType(244, Byte), Integer))
        Me.Check35.Cursor = System.Windows.Forms.Cursors.Default
        Me.Check35.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Check35.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Check35.Location = New System.Drawing.Point(680, 128)
        Me.Check35.Name = "Check35"
        Me.Check35.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Check35.Size = New System.Drawing.Size(97, 17)
        Me.Check35.TabIndex = 34
        Me.Check35.Text = "Show table"
        Me.Check35.UseVisualStyleBackColor = False
        '
        'Check26
        '
        Me.Check26.BackColor = System.Drawing.Color.FromArgb(CType(CType(229, Byte), Integer), CType(CType(236, Byte), Integer), CType(CType(244, Byte), Integer))
        Me.Check26.Cursor = System.Windows.Forms.Cursors.Default
        Me.Check26.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Check26.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Check26.Location = New System.Drawing.Point(680, 88)
        Me.Check26.Name = "Check26"
        Me.Check26.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Check26.Size = New System.Drawing.Size(97, 17)
        Me.Check26.TabIndex = 25
        Me.Check26.Text = "Show table"
        Me.Check26.UseVisualStyleBackColor = False
        '
        'Check17
        '
        Me.Check17.BackColor = System.Drawing.Color.FromArgb(CType(CType(229, Byte), Integer), CType(CType(236, Byte), Integer), CType(CType(244, Byte), Integer))
        Me.Check17.Cursor = System.Windows.Forms.Cursors.Default
        Me.Check17.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Check17.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Check17.Location = New System.Drawing.Point(680, 48)
        Me.Check17.Name = "Check17"
        Me.Check17.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Check17.Size = New System.Drawing.Size(97, 17)
        Me.Check17.TabIndex = 16
        Me.Check17.Text = "Show table"
        Me.Check17.UseVisualStyleBackColor = False
        '
        'Check38
        '
        Me.Check38.BackColor = System.Drawing.Color.FromArgb(CType(CType(229, Byte), Integer), CType(CType(236, Byte), Integer), CType(CType(244, Byte), Integer))
        Me.Check38.Cursor = System.Windows.Forms.Cursors.Default
        Me.Check38.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Check38.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Check38.Location = New System.Drawing.Point(104, 168)
        Me.Check38.Name = "Check38"
        Me.Check38.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Check38.Size = New System.Drawing.Size(97, 17)
        Me.Check38.TabIndex = 37
        Me.Check38.Text = "Show table"
        Me.Check38.UseVisualStyleBackColor = False
        '
        'Check43
        '
        Me.Check43.BackColor = System.Drawing.Color.FromArgb(CType(CType(229, Byte), Integer), CType(CType(236, Byte), Integer), CType(CType(244, Byte), Integer))
        Me.Check43.Cursor = System.Windows.Forms.Cursors.Default
        Me.Check43.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Check43.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Check43.Location = New System.Drawing.Point(584, 168)
        Me.Check43.Name = "Check43"
        Me.Check43.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Check43.Size = New System.Drawing.Size(97, 17)
        Me.Check43.TabIndex = 42
        Me.Check43.Text = "Show table"
        Me.Check43.UseVisualStyleBackColor = False
        '
        'Check34
        '
        Me.Check34.BackColor = System.Drawing.Color.FromArgb(CType(CType(229, Byte), Integer), CType(CType(236, Byte), Integer), CType(CType(244, Byte), Integer))
        Me.Check34.Cursor = System.Windows.Forms.Cursors.Default
        Me.Check34.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Check34.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Check34.Location = New System.Drawing.Point(584, 128)
        Me.Check34.Name = "Check34"
        Me.Check34.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Check34.Size = New System.Drawing.Size(97, 17)
        Me.Check34.TabIndex = 33
        Me.Check34.Text = "Show table"
        Me.Check34.UseVisualStyleBackColor = False
        '
        'Check28
        '
        Me.Check28.BackColor = System.Drawing.Color.FromArgb(CType(CType(229, Byte), Integer), CType(CType(236, Byte), Integer), CType(CType(244, Byte), Integer))
        Me.Check28.Cursor = System.Windows.Forms.Cursors.Default
        Me.Check28.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Check28.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Check28.Location = New System.Drawing.Point(8, 128)
        Me.Check28.Name = "Check28"
        Me.Check28.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Check28.Size = New System.Drawing.Size(97, 17)
        Me.Check28.TabIndex = 27
        Me.Check28.Text = "Show table"
        Me.Check28.UseVisualStyleBackColor = False
        '
        'Check16
        '
        Me.Check16.BackColor = System.Drawing.Color.FromArgb(CType(CType(229, Byte), Integer), CType(CType(236, Byte), Integer), CType(CType(244, Byte), Integer))
        Me.Check16.Cursor = System.Windows.Forms.Cursors.Default
        Me.Check16.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Check16.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Check16.Location = New System.Drawing.Point(584, 48)
        Me.Check16.Name = "Check16"
        Me.Check16.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Check16.Size = New System.Drawing.Size(97, 17)
        Me.Check16.TabIndex = 15
        Me.Check16.Text = "Show table"
        Me.Check16.UseVisualStyleBackColor = False
        '
        'Check39
        '
        Me.Check39.BackColor = System.Drawing.Color.FromArgb(CType(CType(229, Byte), Integer), CType(CType(236, Byte), Integer), CType(CType(244, Byte), Integer))
        Me.Check39.Cursor = System.Windows.Forms.Cursors.Default
        Me.Check39.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Check39.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Check39.Location = New System.Drawing.Point(200, 168)
        Me.Check39.Name = "Check39"
        Me.Check39.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Check39.Size = New System.Drawing.Size(97, 17)
        Me.Check39.TabIndex = 38
        Me.Check39.Text = "Show table"
        Me.Check39.UseVisualStyleBackColor = False
        '
        'Check42
        '
        Me.Check42.BackColor = System.Drawing.Color.FromArgb(CType(CType(229, Byte), Integer), CType(CType(236, Byte), Integer), CType(CType(244, Byte), Integer))
        Me.Check42.Cursor = System.Windows.Forms.Cursors.Default
        Me.Check42.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Check42.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Check42.Location = New System.Drawing.Point(488, 168)
        Me.Check42.Name = "Check42"
        Me.Check42.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Check42.Size = New System.Drawing.Size(97, 17)
        Me.Check42.TabIndex = 41
        Me.Check42.Text = "Show table"
        Me.Check42.UseVisualStyleBackColor = False
        '
        'Check33
        '
        Me.Check33.BackColor = System.Drawing.Color.FromArgb(CType(CType(229, Byte), Integer), CType(CType(236, Byte), Integer), CType(CType(244, Byte), Integer))
        Me.Check33.Cursor = System.Windows.Forms.Cursors.Default
        Me.Check33.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Check33.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Check33.Location = New System.Drawing.Point(488, 128)
        Me.Check33.Name = "Check33"
        Me.Check33.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Check33.Size = New System.Drawing.Size(97, 17)
        Me.Check33.TabIndex = 32
        Me.Check33.Text = "Show table"
        Me.Check33.UseVisualStyleBackColor = False
        '
        'Check24
        '
        Me.Check24.BackColor = System.Drawing.Color.FromArgb(CType(CType(229, Byte), Integer), CType(CType(236, Byte), Integer), CType(CType(244, Byte), Integer))
        Me.Check24.Cursor = System.Windows.Forms.Cursors.Default
        Me.Check24.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Check24.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Check24.Location = New System.Drawing.Point(488, 88)
        Me.Check24.Name = "Check24"
        Me.Check24.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Check24.Size = New System.Drawing.Size(97, 17)
        Me.Check24.TabIndex = 23
        Me.Check24.Text = "Show table"
        Me.Check24.UseVisualStyleBackColor = False
        '
        'Check15
        '
        Me.Check15.BackColor = System.Drawing.Color.FromArgb(CType(CType(229, Byte), Integer), CType(CType(236, Byte), Integer), CType(CType(244, Byte), Integer))
        Me.Check15.Cursor = System.Windows.Forms.Cursors.Default
        Me.Check15.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Check15.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Check15.Location = New System.Drawing.Point(488, 48)
        Me.Check15.Name = "Check15"
        Me.Check15.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Check15.Size = New System.Drawing.Size(97, 17)
        Me.Check15.TabIndex = 14
        Me.Check15.Text = "Show table"
        Me.Check15.UseVisualStyleBackColor = False
        '
        'Check23
        '
        Me.Check23.BackColor = System.Drawing.Color.FromArgb(CType(CType(229, Byte), Integer), CType(CType(236, Byte), Integer), CType(CType(244, Byte), Integer))
        Me.Check23.Cursor = System.Windows.Forms.Cursors.Default
        Me.Check23.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Check23.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Check23.Location = New System.Drawing.Point(392, 88)
        Me.Check23.Name = "Check23"
        Me.Check23.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Check23.Size = New System.Drawing.Size(97, 17)
        Me.Check23.TabIndex = 22
        Me.Check23.Text = "Show table"
        Me.Check23.UseVisualStyleBackColor = False
        '
        'Check11
        '
        Me.Check11.BackColor = System.Drawing.Color.FromArgb(CType(CType(229, Byte), Integer), CType(CType(236, Byte), Integer), CType(CType(244, Byte), Integer))
        Me.Check11.Cursor = System.Windows.Forms.Cursors.Default
        Me.Check11.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Check11.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Check11.Location = New System.Drawing.Point(104, 48)
        Me.Check11.Name = "Check11"
        Me.Check11.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Check11.Size = New System.Drawing.Size(97, 17)
        Me.Check11.TabIndex = 10
        Me.Check11.Text = "Show table"
        Me.Check11.UseVisualStyleBackColor = False
        '
        'Check31
        '
        Me.Check31.BackColor = System.Drawing.Color.FromArgb(CType(CType(229, Byte), Integer), CType(CType(236, Byte), Integer), CType(CType(244, Byte), Integer))
        Me.Check31.Cursor = System.Windows.Forms.Cursors.Default
        Me.Check31.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Check31.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Check31.Location = New System.Drawing.Point(296, 128)
        Me.Check31.Name = "Check31"
        Me.Check31.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Check31.Size = New System.Drawing.Size(97, 17)
        Me.Check31.TabIndex = 30
        Me.Check31.Text = "Show table"
        Me.Check31.UseVisualStyleBackColor = False
        '
        'Check27
        '
        Me.Check27.BackColor = System.Drawing.Color.FromArgb(CType(CType(229, Byte), Integer), CType(CType(236, Byte), Integer), CType(CType(244, Byte), Integer))
        Me.Check27.Cursor = System.Windows.Forms.Cursors.Default
        Me.Check27.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Check27.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Check27.Location = New System.Drawing.Point(776, 88)
        Me.Check27.Name = "Check27"
        Me.Check27.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Check27.Size = New System.Drawing.Size(97, 17)
        Me.Check27.TabIndex = 26
        Me.Check27.Text = "Show table"
        Me.Check27.UseVisualStyleBackColor = False
        '
        'Check14
        '
        Me.Check14.BackColor = System.Drawing.Color.FromArgb(CType(CType(229, Byte), Integer), CType(CType(236, Byte), Integer), CType(CType(244, Byte), Integer))
        Me.Check14.Cursor = System.Windows.Forms.Cursors.Default
        Me.Check14.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Check14.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Check14.Location = New System.Drawing.Point(392, 48)
        Me.Check14.Name = "Check14"
        Me.Check14.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Check14.Size = New System.Drawing.Size(97, 17)
        Me.Check14.TabIndex = 13
        Me.Check14.Text = "Show table"
        Me.Check14.UseVisualStyleBackColor = False
        '
        'Check25
        '
        Me.Check25.BackColor = System.Drawing.Color.FromArgb(CType(CType(229, Byte), Integer), CType(CType(236, Byte), Integer), CType(CType(244, Byte), Integer))
        Me.Check25.Cursor = System.Windows.Forms.Cursors.Default
        Me.Check25.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Check25.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Check25.Location = New System.Drawing.Point(584, 88)
        Me.Check25.Name = "Check25"
        Me.Check25.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Check25.Size = New System.Drawing.Size(97, 17)
        Me.Check25.TabIndex = 24
        Me.Check25.Text = "Show table"
        Me.Check25.UseVisualStyleBackColor = False
        '
        'Check19
        '
        Me.Check19.BackColor = System.Drawing.Color.FromArgb(CType(CType(229, Byte), Integer), CType(CType(236, Byte), Integer), CType(CType(244, Byte), Integer))
        Me.Check19.Cursor = System.Windows.Forms.Cursors.Default
        Me.Check19.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Check19.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Check19.Location = New System.Drawing.Point(8, 88)
        Me.Check19.Name = "Check19"
        Me.Check19.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Check19.Size = New System.Drawing.Size(97, 17)
        Me.Check19.TabIndex = 18
        Me.Check19.Text = "Show table"
        Me.Check19.UseVisualStyleBackColor = False
        '
        'Check22
        '
        Me.Check22.BackColor = System.Drawing.Color.FromArgb(CType(CType(229, Byte), Integer), CType(CType(236, Byte), Integer), CType(CType(244, Byte), Integer))
        Me.Check22.Cursor = System.Windows.Forms.Cursors.Default
        Me.Check22.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Check22.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Check22.Location = New System.Drawing.Point(296, 88)
        Me.Check22.Name = "Check22"
        Me.Check22.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Check22.Size = New System.Drawing.Size(97, 17)
        Me.Check22.TabIndex = 21
        Me.Check22.Text = "Show table"
        Me.Check22.UseVisualStyleBackColor = False
        '
        'Check21
        '
        Me.Check21.BackColor = System.Drawing.Color.FromArgb(CType(CType(229, Byte), Integer), CType(CType(236, Byte), Integer), CType(CType(244, Byte), Integer))
        Me.Check21.Cursor = System.Windows.Forms.Cursors.Default
        Me.Check21.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Check21.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Check21.Location = New System.Drawing.Point(200, 88)
        Me.Check21.Name = "Check21"
        Me.Check21.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Check21.Size = New System.Drawing.Size(97, 17)
        Me.Check21.TabIndex = 20
        Me.Check21.Text = "Show table"
        Me.Check21.UseVisualStyleBackColor = False
        '
        'Check13
        '
        Me.Check13.BackColor = System.Drawing.Color.FromArgb(CType(CType(229, Byte), Integer), CType(CType(236, Byte), Integer), CType(CType(244, Byte), Integer))
        Me.Check13.Cursor = System.Windows.Forms.Cursors.Default
        Me.Check13.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Check13.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Check13.Location = New System.Drawing.Point(296, 48)
        Me.Check13.Name = "Check13"
        Me.Check13.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Check13.Size = New System.Drawing.Size(97, 17)
        Me.Check13.TabIndex = 12
        Me.Check13.Text = "Show table"
        Me.Check13.UseVisualStyleBackColor = False
        '
        'Check20
        '
        Me.Check20.BackColor = System.Drawing.Color.FromArgb(CType(CType(229, Byte), Integer), CType(CType(236, Byte), Integer), CType(CType(244, Byte), Integer))
        Me.Check20.Cursor = System.Windows.Forms.Cursors.Default
        Me.Check20.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Check20.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Check20.Location = New System.Drawing.Point(104, 88)
        Me.Check20.Name = "Check20"
        Me.Check20.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Check20.Size = New System.Drawing.Size(97, 17)
        Me.Check20.TabIndex = 19
        Me.Check20.Text = "Show table"
        Me.Check20.UseVisualStyleBackColor = False
        '
        'Check30
        '
        Me.Check30.BackColor = System.Drawing.Color.FromArgb(CType(CType(229, Byte), Integer), CType(CType(236, Byte), Integer), CType(CType(244, Byte), Integer))
        Me.Check30.Cursor = System.Windows.Forms.Cursors.Default
        Me.Check30.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Check30.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Check30.Location = New System.Drawing.Point(200, 128)
        Me.Check30.Name = "Check30"
        Me.Check30.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Check30.Size = New System.Drawing.Size(97, 17)
        Me.Check30.TabIndex = 29
        Me.Check30.Text = "Show table"
        Me.Check30.UseVisualStyleBackColor = False
        '
        'Check7
        '
        Me.Check7.BackColor = System.Drawing.Color.FromArgb(CType(CType(229, Byte), Integer), CType(CType(236, Byte), Integer), CType(CType(244, Byte), Integer))
        Me.Check7.Cursor = System.Windows.Forms.Cursors.Default
        Me.Check7.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Check7.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Check7.Location = New System.Drawing.Point(584, 8)
        Me.Check7.Name = "Check7"
        Me.Check7.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Check7.Size = New System.Drawing.Size(97, 17)
        Me.Check7.TabIndex = 6
        Me.Check7.Text = "Show table"
        Me.Check7.UseVisualStyleBackColor = False
        '
        'Check54
        '
        Me.Check54.BackColor = System.Drawing.Color.FromArgb(CType(CType(229, Byte), Integer), CType(CType(236, Byte), Integer), CType(CType(244, Byte), Integer))
        Me.Check54.Cursor = System.Windows.Forms.Cursors.Default
        Me.Check54.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Check54.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Check54.Location = New System.Drawing.Point(776, 208)
        Me.Check54.Name = "Check54"
        Me.Check54.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Check54.Size = New System.Drawing.Size(97, 17)
        Me.Check54.TabIndex = 53
        Me.Check54.Text = "Show table"
        Me.Check54.UseVisualStyleBackColor = False
        '
        'Check6
        '
        Me.Check6.BackColor = System.Drawing.Color.FromArgb(CType(CType(229, Byte), Integer), CType(CType(236, Byte), Integer), CType(CType(244, Byte), Integer))
        Me.Check6.Cursor = System.Windows.Forms.Cursors.Default
        Me.Check6.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Check6.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Check6.Location = New System.Drawing.Point(488, 8)
        Me.Check6.Name = "Check6"
        Me.Check6.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Check6.Size = New System.Drawing.Size(97, 17)
        Me.Check6.TabIndex = 5
        Me.Check6.Text = "Show table"
        Me.Check6.UseVisualStyleBackColor = False
        '
        'Check29
        '
        Me.Check29.BackColor = System.Drawing.Color.FromArgb(CType(CType(229, Byte), Integer), CType(CType(236, Byte), Integer), CType(CType(244, Byte), Integer))
        Me.Check29.Cursor = System.Windows.Forms.Cursors.Default
        Me.Check29.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Check29.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Check29.Location = New System.Drawing.Point(104, 128)
        Me.Check29.Name = "Check29"
        Me.Check29.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Check29.Size = New System.Drawing.Size(97, 17)
        Me.Check29.TabIndex = 28
        Me.Check29.Text = "Show table"
        Me.Check29.UseVisualStyleBackColor = False
        '
        'Check48
        '
        Me.Check48.BackColor = System.Drawing.Color.FromArgb(CType(CType(229, Byte), Integer), CType(CType(236, Byte), Integer), CType(CType(244, Byte), Integer))
        Me.Check48.Cursor = System.Windows.Forms.Cursors.Default
        Me.Check48.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Check48.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Check48.Location = New System.Drawing.Point(200, 208)
        Me.Check48.Name = "Check48"
        Me.Check48.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Check48.Size = New System.Drawing.Size(97, 17)
        Me.Check48.TabIndex = 47
        Me.Check48.Text = "Show table"
        Me.Check48.UseVisualStyleBackColor = False
        '
        'Check10
        '
        Me.Check10.BackColor = System.Drawing.Color.FromArgb(CType(CType(229, Byte), Integer), CType(CType(236, Byte), Integer), CType(CType(244, Byte), Integer))
        Me.Check10.Cursor = System.Windows.Forms.Cursors.Default
        Me.Check10.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Check10.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Check10.Location = New System.Drawing.Point(8, 48)
        Me.Check10.Name = "Check10"
        Me.Check10.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Check10.Size = New System.Drawing.Size(97, 17)
        Me.Check10.TabIndex = 9
        Me.Check10.Text = "Show table"
        Me.Check10.UseVisualStyleBackColor = False
        '
        'Check47
        '
        Me.Check47.BackColor = System.Drawing.Color.FromArgb(CType(CType(229, Byte), Integer), CType(CType(236, Byte), Integer), CType(CType(244, Byte), Integer))
        Me.Check47.Cursor = System.Windows.Forms.Cursors.Default
        Me.Check47.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Check47.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Check47.Location = New System.Drawing.Point(104, 208)
        Me.Check47.Name = "Check47"
        Me.Check47.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Check47.Size = New System.Drawing.Size(97, 17)
        Me.Check47.TabIndex = 46
        Me.Check47.Text = "Show table"
        Me.Check47.UseVisualStyleBackColor = False
        '
        'Check8
        '
        Me.Check8.BackColor = System.Drawing.Color.FromArgb(CType(CType(229, Byte), Integer), CType(CType(236, Byte), Integer), CType(CType(244, Byte), Integer))
        Me.Check8.Cursor = System.Windows.Forms.Cursors.Default
        Me.Check8.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Check8.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Check8.Location = New System.Drawing.Point(680, 8)
        Me.Check8.Name = "Check8"
        Me.Check8.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Check8.Size = New System.Drawing.Size(97, 17)
        Me.Check8.TabIndex = 7
        Me.Check8.Text = "Show table"
        Me.Check8.UseVisualStyleBackColor = False
        '
        'Check41
        '
        Me.Check41.BackColor = System.Drawing.Color.FromArgb(CType(CType(229, Byte), Integer), CType(CType(236, Byte), Integer), CType(CType(244, Byte), Integer))
        Me.Check41.Cursor = System.Windows.Forms.Cursors.Default
        Me.Check41.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Check41.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Check41.Location = New System.Drawing.Point(392, 168)
        Me.Check41.Name = "Check41"
        Me.Check41.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Check41.Size = New System.Drawing.Size(97, 17)
        Me.Check41.TabIndex = 40
        Me.Check41.Text = "Show table"
        Me.Check41.UseVisualStyleBackColor = False
        '
        'Check2
        '
        Me.Check2.BackColor = System.Drawing.Color.FromArgb(CType(CType(229, Byte), Integer), CType(CType(236, Byte), Integer), CType(CType(244, Byte), Integer))
        Me.Check2.Cursor = System.Windows.Forms.Cursors.Default
        Me.Check2.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Check2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Check2.Location = New System.Drawing.Point(104, 8)
        Me.Check2.Name = "Check2"
        Me.Check2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Check2.Size = New System.Drawing.Size(97, 17)
        Me.Check2.TabIndex = 1
        Me.Check2.Text = "Show table"
        Me.Check2.UseVisualStyleBackColor = False
        '
        'Check4
        '
        Me.Check4.BackColor = System.Drawing.Color.FromArgb(CType(CType(229, Byte), Integer), CType(CType(236, Byte), Integer), CType(CType(244, Byte), Integer))
        Me.Check4.Cursor = System.Windows.Forms.Cursors.Default
        Me.Check4.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Check4.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Check4.Location = New System.Drawing.Point(296, 8)
        Me.Check4.Name = "Check4"
        Me.Check4.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Check4.Size = New System.Drawing.Size(97, 17)
        Me.Check4.TabIndex = 3
        Me.Check4.Text = "Show table"
        Me.Check4.UseVisualStyleBackColor = False
        '
        'Check3
        '
        Me.Check3.BackColor = System.Drawing.Color.FromArgb(CType(CType(229, Byte), Integer), CType(CType(236, Byte), Integer), CType(CType(244, Byte), Integer))
        Me.Check3.Cursor = System.Windows.Forms.Cursors.Default
        Me.Check3.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Check3.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Check3.Location = New System.Drawing.Point(200, 8)
        Me.Check3.Name = "Check3"
        Me.Check3.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Check3.Size = New System.Drawing.Size(97, 17)
        Me.Check3.TabIndex = 2
        Me.Check3.Text = "Show table"
        Me.Check3.UseVisualStyleBackColor = False
        '
        'Check46
        '
        Me.Check46.BackColor = System.Drawing.Color.FromArgb(CType(CType(229, Byte), Integer), CType(CType(236, Byte), Integer), CType(CType(244, Byte), Integer))
        Me.Check46.Cursor = System.Windows.Forms.Cursors.Default
        Me.Check46.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Check46.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Check46.Location = New System.Drawing.Point(8, 208)
        Me.Check46.Name = "Check46"
        Me.Check46.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Check46.Size = New System.Drawing.Size(97, 17)
        Me.Check46.TabIndex = 45
        Me.Check46.Text = "Show table"
        Me.Check46.UseVisualStyleBackColor = False
        '
        'Check1
        '
        Me.Check1.BackColor = System.Drawing.Color.FromArgb(CType(CType(229, Byte), Integer), CType(CType(236, Byte), Integer), CType(CType(244, Byte), Integer))
        Me.Check1.Cursor = System.Windows.Forms.Cursors.Default
        Me.Check1.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Check1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Check1.Location = New System.Drawing.Point(8, 8)
        Me.Check1.Name = "Check1"
        Me.Check1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Check1.Size = New System.Drawing.Size(97, 17)
        Me.Check1.TabIndex = 0
        Me.Check1.Text = "Show table"
        Me.Check1.UseVisualStyleBackColor = False
        '
        'Button19
        '
        Me.Button19.BackgroundImage = CType(resources.GetObject("Button19.BackgroundImage"), System.Drawing.Image)
        Me.Button19.FlatAppearance.BorderColor = System.Drawing.Color.White
        Me.Button19.FlatAppearance.BorderSize = 0
        Me.Button19.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Button19.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button19.ForeColor = System.Drawing.Color.White
        Me.Button19.Location = New System.Drawing.Point(800, 240)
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
        Me.Button18.Location = New System.Drawing.Point(696, 240)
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
        Me.Button17.Location = New System.Drawing.Point(608, 240)
        Me.Button17.Name = "Button17"
        Me.Button17.Size = New System.Drawing.Size(71, 60)
        Me.Button17.TabIndex = 211
        Me.Button17.Text = "Clear All"
        Me.Button17.UseVisualStyleBackColor = True
        '
        'Form52
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 14.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.None
        Me.BackColor = System.Drawing.Color.FromArgb(CType(CType(229, Byte), Integer), CType(CType(236, Byte), Integer), CType(CType(244, Byte), Integer))
        Me.ClientSize = New System.Drawing.Size(880, 306)
        Me.ControlBox = False
        Me.Controls.Add(Me.Button19)
        Me.Controls.Add(Me.Button18)
        Me.Controls.Add(Me.Button17)
        Me.Controls.Add(Me.Check55)
        Me.Controls.Add(Me.Check40)
        Me.Controls.Add(Me.Check53)
        Me.Controls.Add(Me.Check52)
        Me.Controls.Add(Me.Check51)
        Me.Controls.Add(Me.Check50)
        Me.Controls.Add(Me.Check49)
        Me.Controls.Add(Me.Check9)
        Me.Controls.Add(Me.Check5)
        Me.Controls.Add(Me.Check12)
        Me.Controls.Add(Me.Check45)
        Me.Controls.Add(Me.Check36)
        Me.Controls.Add(Me.Check37)
        Me.Controls.Add(Me.Check18)
        Me.Controls.Add(Me.Check32)
        Me.Controls.Add(Me.Check44)
        Me.Controls.Add(Me.Check35)
        Me.Controls.Add(Me.Check26)
        Me.Controls.Add(Me.Check17)
        Me.Controls.Add(Me.Check38)
        Me.Controls.Add(Me.Check43)
        Me.Controls.Add(Me.Check34)
        Me.Controls.Add(Me.Check28)
        Me.Controls.Add(Me.Check16)
        Me.Controls.Add(Me.Check39)
        Me.Controls.Add(Me.Check42)
        Me.Controls.Add(Me.Check33)
        Me.Controls.Add(Me.Check24)
        Me.Controls.Add(Me.Check15)
        Me.Controls.Add(Me.Check23)
        Me.Controls.Add(Me.Check11)
        Me.Controls.Add(Me.Check31)
        Me.Controls.Add(Me.Check27)
        Me.Controls.Add(Me.Check14)
        Me.Controls.Add(Me.Check25)
        Me.Controls.Add(Me.Check19)
        Me.Controls.Add(Me.Check22)
        Me.Controls.Add(Me.Check21)
        Me.Controls.Add(Me.Check13)
        Me.Controls.Add(Me.Check20)
        Me.Controls.Add(Me.Check30)
        Me.Controls.Add(Me.Check7)
        Me.Controls.Add(Me.Check54)
        Me.Controls.Add(Me.Check6)
        Me.Controls.Add(Me.Check29)
        Me.Controls.Add(Me.Check48)
        Me.Controls.Add(Me.Check10)
        Me.Controls.Add(Me.Check47)
        Me.Controls.Add(Me.Check8)
        Me.Controls.Add(Me.Check41)
        Me.Controls.Add(Me.Check2)
        Me.Controls.Add(Me.Check4)
        Me.Controls.Add(Me.Check3)
        Me.Controls.Add(Me.Check46)
        Me.Controls.Add(Me.Check1)
        Me.Cursor = System.Windows.Forms.Cursors.Default
        Me.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Location = New System.Drawing.Point(13, 61)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "Form52"
        Me.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.StartPosition = System.Windows.Forms.FormStartPosition.Manual
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents Button19 As System.Windows.Forms.Button
    Friend WithEvents Button18 As System.Windows.Forms.Button
    Friend WithEvents Button17 As System.Windows.Forms.Button
End Class
