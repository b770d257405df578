Partial Class Form51
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Form51))
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.Label71 = New System.Windows.Forms.Label()
        Me.Label70 = New System.Windows.Forms.Label()
        Me.Label69 = New System.Windows.Forms.Label()
        Me.Label58 = New System.Windows.Forms.Label()
        Me.Label66 = New System.Windows.Forms.Label()
        Me.Label65 = New System.Windows.Forms.Label()
        Me.Label64 = New System.Windows.Forms.Label()
        Me.Label63 = New System.Windows.Forms.Label()
        Me.Label62 = New System.Windows.Forms.Label()
        Me.Label61 = New System.Windows.Forms.Label()
        Me.Label60 = New System.Windows.Forms.Label()
        Me.Label59 = New System.Windows.Forms.Label()
        Me.Label57 = New System.Windows.Forms.Label()
        Me.Label56 = New System.Windows.Forms.Label()
        Me.Label55 = New System.Windows.Forms.Label()
        Me.Image67 = New System.Windows.Forms.PictureBox()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Label14 = New System.Windows.Forms.Label()
        Me.Label13 = New System.Windows.Forms.Label()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.Label54 = New System.Windows.Forms.Label()
        Me.Label53 = New System.Windows.Forms.Label()
        Me.Label52 = New System.Windows.Forms.Label()
        Me.Label51 = New System.Windows.Forms.Label()
        Me.Label50 = New System.Windows.Forms.Label()
        Me.Label49 = New System.Windows.Forms.Label()
        Me.Label48 = New System.Windows.Forms.Label()
        Me.Label47 = New System.Windows.Forms.Label()
        Me.Label46 = New System.Windows.Forms.Label()
        Me.Label45 = New System.Windows.Forms.Label()
        Me.Label44 = New System.Windows.Forms.Label()
        Me.Label43 = New System.Windows.Forms.Label()
        Me.Label42 = New System.Windows.Forms.Label()
        Me.Label41 = New System.Windows.Forms.Label()
        Me.Label40 = New System.Windows.Forms.Label()
        Me.Label39 = New System.Windows.Forms.Label()
        Me.Label38 = New System.Windows.Forms.Label()
        Me.Label37 = New System.Windows.Forms.Label()
        Me.Label36 = New System.Windows.Forms.Label()
        Me.Label35 = New System.Windows.Forms.Label()
        Me.Label34 = New System.Windows.Forms.Label()
        Me.Label33 = New System.Windows.Forms.Label()
        Me.Label32 = New System.Windows.Forms.Label()
        Me.Label31 = New System.Windows.Forms.Label()
        Me.Label30 = New System.Windows.Forms.Label()
        Me.Label29 = New System.Windows.Forms.Label()
        Me.Label28 = New System.Windows.Forms.Label()
        Me.Label27 = New System.Windows.Forms.Label()
        Me.Label26 = New System.Windows.Forms.Label()
        Me.Label25 = New System.Windows.Forms.Label()
        Me.Label24 = New System.Windows.Forms.Label()
        Me.Label23 = New System.Windows.Forms.Label()
        Me.Label22 = New System.Windows.Forms.Label()
        Me.Label21 = New System.Windows.Forms.Label()
        Me.Label20 = New System.Windows.Forms.Label()
        Me.Label19 = New System.Windows.Forms.Label()
        Me.Label18 = New System.Windows.Forms.Label()
        Me.Label17 = New System.Windows.Forms.Label()
        Me.Label16 = New System.Windows.Forms.Label()
        Me.Label15 = New System.Windows.Forms.Label()
        Me.Image42 = New System.Windows.Forms.PictureBox()
        Me.Image45 = New System.Windows.Forms.PictureBox()
        Me.Image36 = New System.Windows.Forms.PictureBox()
        Me.Image27 = New System.Windows.Forms.PictureBox()
        Me.Image18 = New System.Windows.Forms.PictureBox()
        Me.Image53 = New System.Windows.Forms.PictureBox()
        Me.Image44 = New System.Windows.Forms.PictureBox()
        Me.Image35 = New System.Windows.Forms.PictureBox()
        Me.Image26 = New System.Windows.Forms.PictureBox()
        Me.Image17 = New System.Windows.Forms.PictureBox()
        Me.Image52 = New System.Windows.Forms.PictureBox()
        Me.Image43 = New System.Windows.Forms.PictureBox()
        Me.Image34 = New System.Windows.Forms.PictureBox()
        Me.Image25 = New System.Windows.Forms.PictureBox()
        Me.Image16 = New System.Windows.Forms.PictureBox()
        Me.Image15 = New System.Windows.Forms.PictureBox()
        Me.Image24 = New System.Windows.Forms.PictureBox()
        Me.Image33 = New System.Windows.Forms.PictureBox()
        Me.Image51 = New System.Windows.Forms.PictureBox()
        Me.Image50 = New System.Windows.Forms.PictureBox()
        Me.Image32 = New System.Windows.Forms.PictureBox()
        Me.Image23 = New System.Windows.Forms.PictureBox()
        Me.Image14 = New System.Windows.Forms.PictureBox()
        Me.Image40 = New System.Windows.Forms.PictureBox()
        Me.Image31 = New System.Windows.Forms.PictureBox()
        Me.Image22 = New System.Windows.Forms.PictureBox()
        Me.Image49 = New System.Windows.Forms.PictureBox()
        Me.Image48 = New System.Windows.Forms.PictureBox()
        Me.Image39 = New System.Windows.Forms.PictureBox()
        Me.Image30 = New System.Windows.Forms.PictureBox()
        Me.Image12 = New System.Windows.Forms.PictureBox()
        Me.Image47 = New System.Windows.Forms.PictureBox()
        Me.Image38 = New System.Windows.Forms.PictureBox()
        Me.Image29 = New System.Windows.Forms.PictureBox()
        Me.Image20 = New System.Windows.Forms.PictureBox()
        Me.Image11 = New System.Windows.Forms.PictureBox()
        Me.Image37 = New System.Windows.Forms.PictureBox()
        Me.Image28 = New System.Windows.Forms.PictureBox()
        Me.Image19 = New System.Windows.Forms.PictureBox()
        Me.Image10 = New System.Windows.Forms.PictureBox()
        Me.Image8 = New System.Windows.Forms.PictureBox()
        Me.Image7 = New System.Windows.Forms.PictureBox()
        Me.Image6 = New System.Windows.Forms.PictureBox()
        Me.Image5 = New System.Windows.Forms.PictureBox()
        Me.Image4 = New System.Windows.Forms.PictureBox()
        Me.Image3 = New System.Windows.Forms.PictureBox()
        Me.Image2 = New System.Windows.Forms.PictureBox()
        Me.Image9 = New System.Windows.Forms.PictureBox()
        Me.Image46 = New System.Windows.Forms.PictureBox()
        Me.Image211 = New System.Windows.Forms.PictureBox()
        Me.Image231 = New System.Windows.Forms.PictureBox()
        Me.Image251 = New System.Windows.Forms.PictureBox()
        Me.Image243 = New System.Windows.Forms.PictureBox()
        Me.Image235 = New System.Windows.Forms.PictureBox()
        Me.Image227 = New System.Windows.Forms.PictureBox()
        Me.Image1 = New System.Windows.Forms.PictureBox()
        Me.Image201 = New System.Windows.Forms.PictureBox()
        Me.Image41 = New System.Windows.Forms.PictureBox()
        Me.Image246 = New System.Windows.Forms.PictureBox()
        Me.Image209 = New System.Windows.Forms.PictureBox()
        Me.Image202 = New System.Windows.Forms.PictureBox()
        Me.Image203 = New System.Windows.Forms.PictureBox()
        Me.Image204 = New System.Windows.Forms.PictureBox()
        Me.Image205 = New System.Windows.Forms.PictureBox()
        Me.Image206 = New System.Windows.Forms.PictureBox()
        Me.Image207 = New System.Windows.Forms.PictureBox()
        Me.Image208 = New System.Windows.Forms.PictureBox()
        Me.Image210 = New System.Windows.Forms.PictureBox()
        Me.Image219 = New System.Windows.Forms.PictureBox()
        Me.Image228 = New System.Windows.Forms.PictureBox()
        Me.Image237 = New System.Windows.Forms.PictureBox()
        Me.Image220 = New System.Windows.Forms.PictureBox()
        Me.Image229 = New System.Windows.Forms.PictureBox()
        Me.Image238 = New System.Windows.Forms.PictureBox()
        Me.Image247 = New System.Windows.Forms.PictureBox()
        Me.Image212 = New System.Windows.Forms.PictureBox()
        Me.Image230 = New System.Windows.Forms.PictureBox()
        Me.Image239 = New System.Windows.Forms.PictureBox()
        Me.Image248 = New System.Windows.Forms.PictureBox()
        Me.Image249 = New System.Windows.Forms.PictureBox()
        Me.Image222 = New System.Windows.Forms.PictureBox()
        Me.Image240 = New System.Windows.Forms.PictureBox()
        Me.Image214 = New System.Windows.Forms.PictureBox()
        Me.Image223 = New System.Windows.Forms.PictureBox()
        Me.Image232 = New System.Windows.Forms.PictureBox()
        Me.Image250 = New System.Windows.Forms.PictureBox()
        Me.Image233 = New System.Windows.Forms.PictureBox()
        Me.Image224 = New System.Windows.Forms.PictureBox()
        Me.Image215 = New System.Windows.Forms.PictureBox()
        Me.Image216 = New System.Windows.Forms.PictureBox()
        Me.Image225 = New System.Windows.Forms.PictureBox()
        Me.Image234 = New System.Windows.Forms.PictureBox()
        Me.Image252 = New System.Windows.Forms.PictureBox()
        Me.Image217 = New System.Windows.Forms.PictureBox()
        Me.Image226 = New System.Windows.Forms.PictureBox()
        Me.Image244 = New System.Windows.Forms.PictureBox()
        Me.Image253 = New System.Windows.Forms.PictureBox()
        Me.Image218 = New System.Windows.Forms.PictureBox()
        Me.Image236 = New System.Windows.Forms.PictureBox()
        Me.Image245 = New System.Windows.Forms.PictureBox()
        Me.Image242 = New System.Windows.Forms.PictureBox()
        Me.Image13 = New System.Windows.Forms.PictureBox()
        Me.Image54 = New System.Windows.Forms.PictureBox()
        Me.Image21 = New System.Windows.Forms.PictureBox()
        Me.Image241 = New System.Windows.Forms.PictureBox()
        Me.Image254 = New System.Windows.Forms.PictureBox()
        Me.Image213 = New System.Windows.Forms.PictureBox()
        Me.Image221 = New System.Windows.Forms.PictureBox()
        Me.Image165 = New System.Windows.Forms.PictureBox()
        Me.Image160 = New System.Windows.Forms.PictureBox()
        Me.Image159 = New System.Windows.Forms.PictureBox()
        Me.Image162 = New System.Windows.Forms.PictureBox()
        Me.Image163 = New System.Windows.Forms.PictureBox()
        Me.Image164 = New System.Windows.Forms.PictureBox()
        Me.Image166 = New System.Windows.Forms.PictureBox()
        Me.Image66 = New System.Windows.Forms.PictureBox()
        Me.Image65 = New System.Windows.Forms.PictureBox()
        Me.Image64 = New System.Windows.Forms.PictureBox()
        Me.Image63 = New System.Windows.Forms.PictureBox()
        Me.Image62 = New System.Windows.Forms.PictureBox()
        Me.Image60 = New System.Windows.Forms.PictureBox()
        Me.Image59 = New System.Windows.Forms.PictureBox()
        Me.Image158 = New System.Windows.Forms.PictureBox()
        Me.Image161 = New System.Windows.Forms.PictureBox()
        Me.Image61 = New System.Windows.Forms.PictureBox()
        Me.Image155 = New System.Windows.Forms.PictureBox()
        Me.Image55 = New System.Windows.Forms.PictureBox()
        Me.Image156 = New System.Windows.Forms.PictureBox()
        Me.Image157 = New System.Windows.Forms.PictureBox()
        Me.Image56 = New System.Windows.Forms.PictureBox()
        Me.Image57 = New System.Windows.Forms.PictureBox()
        Me.Image58 = New System.Windows.Forms.PictureBox()
        Me.Button3 = New System.Windows.Forms.Button()
        Me.Button17 = New System.Windows.Forms.Button()
        Me.PictureBox5 = New System.Windows.Forms.PictureBox()
        Me.Timer1 = New System.Windows.Forms.Timer(Me.components)
        CType(Me.Image67, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Image42, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Image45, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Image36, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Image27, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Image18, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Image53, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Image44, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Image35, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Image26, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Image17, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Image52, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Image43, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Image34, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Image25, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Image16, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Image15, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Image24, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Image33, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Image51, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Image50, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Image32, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Image23, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Image14, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Image40, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Image31, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Image22, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Image49, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Image48, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Image39, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Image30, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Image12, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Image47, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Image38, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Image29, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Image20, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Image11, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Image37, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Image28, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Image19, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Image10, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Image8, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Image7, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Image6, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Image5, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Image4, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Image3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Image2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Image9, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Image46, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Image211, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Image231, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Image251, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Image243, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Image235, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Image227, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Image1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Image201, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Image41, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Image246, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Image209, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Image202, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Image203, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Image204, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Image205, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Image206, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Image207, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Image208, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Image210, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Image219, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Image228, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Image237, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Image220, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Image229, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Image238, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Image247, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Image212, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Image230, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Image239, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Image248, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Image249, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Image222, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Image240, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Image214, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Image223, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Image232, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Image250, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Image233, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Image224, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Image215, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Image216, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Image225, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Image234, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Image252, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Image217, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Image226, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Image244, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Image253, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Image218, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Image236, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Image245, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Image242, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Image13, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Image54, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Image21, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Image241, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Image254, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Image213, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Image221, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Image165, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Image160, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Image159, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Image162, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Image163, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Image164, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Image166, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Image66, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Image65, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Image64, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Image63, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Image62, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Image60, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Image59, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Image158, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Image161, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Image61, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Image155, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Image55, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Image156, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Image157, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Image56, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Image57, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Image58, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox5, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'Label71
        '
        Me.Label71.BackColor = System.Drawing.Color.FromArgb(CType(CType(58, Byte), Integer), CType(CType(70, Byte), Integer), CType(CType(84, Byte), Integer))
        Me.Label71.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label71.Font = New System.Drawing.Font("Tahoma", 39.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label71.ForeColor = System.Drawing.Color.FromArgb(CType(CType(118, Byte), Integer), CType(CType(126, Byte), Integer), CType(CType(137, Byte), Integer))
        Me.Label71.Location = New System.Drawing.Point(28, 570)
        Me.Label71.Name = "Label71"
        Me.Label71.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label71.Size = New System.Drawing.Size(273, 57)
        Me.Label71.TabIndex = 70
        Me.Label71.Text = "B A R"
        Me.Label71.Visible = False
        '
        'Label70
        '
        Me.Label70.BackColor = System.Drawing.Color.FromArgb(CType(CType(58, Byte), Integer), CType(CType(70, Byte), Integer), CType(CType(84, Byte), Integer))
        Me.Label70.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label70.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label70.ForeColor = System.Drawing.Color.White
        Me.Label70.Location = New System.Drawing.Point(935, 612)
        Me.Label70.Name = "Label70"
        Me.Label70.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label70.Size = New System.Drawing.Size(60, 11)
        Me.Label70.TabIndex = 69
        Me.Label70.Text = "Occupied"
        Me.Label70.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'Label69
        '
        Me.Label69.BackColor = System.Drawing.Color.FromArgb(CType(CType(122, Byte), Integer), CType(CType(139, Byte), Integer), CType(CType(157, Byte), Integer))
        Me.Label69.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label69.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label69.ForeColor = System.Drawing.Color.White
        Me.Label69.Location = New System.Drawing.Point(849, 612)
        Me.Label69.Name = "Label69"
        Me.Label69.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label69.Size = New System.Drawing.Size(60, 11)
        Me.Label69.TabIndex = 68
        Me.Label69.Text = "Available"
        Me.Label69.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'Label58
        '
        Me.Label58.BackColor = System.Drawing.Color.FromArgb(CType(CType(122, Byte), Integer), CType(CType(139, Byte), Integer), CType(CType(157, Byte), Integer))
        Me.Label58.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label58.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label58.ForeColor = System.Drawing.Color.White
        Me.Label58.Location = New System.Drawing.Point(186, 530)
        Me.Label58.Name = "Label58"
        Me.Label58.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label58.Size = New System.Drawing.Size(24, 16)
        Me.Label58.TabIndex = 3
        Me.Label58.Text = "b4"
        Me.Label58.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'Label66
        '
        Me.Label66.BackColor = System.Drawing.Color.FromArgb(CType(CType(122, Byte), Integer), CType(CType(139, Byte), Integer), CType(CType(157, Byte), Integer))
        Me.Label66.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label66.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label66.ForeColor = System.Drawing.Color.White
        Me.Label66.Location = New System.Drawing.Point(634, 581)
        Me.Label66.Name = "Label66"
        Me.Label66.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label66.Size = New System.Drawing.Size(32, 16)
        Me.Label66.TabIndex = 11
        Me.Label66.Text = "b12"
        Me.Label66.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'Label65
        '
        Me.Label65.BackColor = System.Drawing.Color.FromArgb(CType(CType(122, Byte), Integer), CType(CType(139, Byte), Integer), CType(CType(157, Byte), Integer))
        Me.Label65.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label65.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label65.ForeColor = System.Drawing.Color.White
        Me.Label65.Location = New System.Drawing.Point(577, 560)
        Me.Label65.Name = "Label65"
        Me.Label65.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label65.Size = New System.Drawing.Size(32, 16)
        Me.Label65.TabIndex = 10
        Me.Label65.Text = "b11"
        Me.Label65.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'Label64
        '
        Me.Label64.BackColor = System.Drawing.Color.FromArgb(CType(CType(122, Byte), Integer), CType(CType(139, Byte), Integer), CType(CType(157, Byte), Integer))
        Me.Label64.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label64.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label64.ForeColor = System.Drawing.Color.White
        Me.Label64.Location = New System.Drawing.Point(522, 549)
        Me.Label64.Name = "Label64"
        Me.Label64.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label64.Size = New System.Drawing.Size(32, 16)
        Me.Label64.TabIndex = 9
        Me.Label64.Text = "b10"
        Me.Label64.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'Label63
        '
        Me.Label63.BackColor = System.Drawing.Color.FromArgb(CType(CType(122, Byte), Integer), CType(CType(139, Byte), Integer), CType(CType(157, Byte), Integer))
        Me.Label63.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label63.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label63.ForeColor = System.Drawing.Color.White
        Me.Label63.Location = New System.Drawing.Point(470, 541)
        Me.Label63.Name = "Label63"
        Me.Label63.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label63.Size = New System.Drawing.Size(24, 16)
        Me.Label63.TabIndex = 8
        Me.Label63.Text = "b9"
        Me.Label63.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'Label62
        '
        Me.Label62.BackColor = System.Drawing.Color.FromArgb(CType(CType(122, Byte), Integer), CType(CType(139, Byte), Integer), CType(CType(157, Byte), Integer))
        Me.Label62.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label62.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label62.ForeColor = System.Drawing.Color.White
        Me.Label62.Location = New System.Drawing.Point(411, 536)
        Me.Label62.Name = "Label62"
        Me.Label62.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label62.Size = New System.Drawing.Size(24, 16)
        Me.Label62.TabIndex = 7
        Me.Label62.Text = "b8"
        Me.Label62.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'Label61
        '
        Me.Label61.BackColor = System.Drawing.Color.FromArgb(CType(CType(122, Byte), Integer), CType(CType(139, Byte), Integer), CType(CType(157, Byte), Integer))
        Me.Label61.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label61.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label61.ForeColor = System.Drawing.Color.White
        Me.Label61.Location = New System.Drawing.Point(359, 532)
        Me.Label61.Name = "Label61"
        Me.Label61.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label61.Size = New System.Drawing.Size(24, 16)
        Me.Label61.TabIndex = 6
        Me.Label61.Text = "b7"
        Me.Label61.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'Label60
        '
        Me.Label60.BackColor = System.Drawing.Color.FromArgb(CType(CType(122, Byte), Integer), CType(CType(139, Byte), Integer), CType(CType(157, Byte), Integer))
        Me.Label60.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label60.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label60.ForeColor = System.Drawing.Color.White
        Me.Label60.Location = New System.Drawing.Point(302, 530)
        Me.Label60.Name = "Label60"
        Me.Label60.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label60.Size = New System.Drawing.Size(24, 16)
        Me.Label60.TabIndex = 5
        Me.Label60.Text = "b6"
        Me.Label60.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'Label59
        '
        Me.Label59.BackColor = System.Drawing.Color.FromArgb(CType(CType(122, Byte), Integer), CType(CType(139, Byte), Integer), CType(CType(157, Byte), Integer))
        Me.Label59.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label59.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label59.ForeColor = System.Drawing.Color.White
        Me.Label59.Location = New System.Drawing.Point(243, 530)
        Me.Label59.Name = "Label59"
        Me.Label59.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label59.Size = New System.Drawing.Size(24, 16)
        Me.Label59.TabIndex = 4
        Me.Label59.Text = "b5"
        Me.Label59.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'Label57
        '
        Me.Label57.BackColor = System.Drawing.Color.FromArgb(CType(CType(122, Byte), Integer), CType(CType(139, Byte), Integer), CType(CType(157, Byte), Integer))
        Me.Label57.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label57.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label57.ForeColor = System.Drawing.Color.White
        Me.Label57.Location = New System.Drawing.Point(134, 530)
        Me.Label57.Name = "Label57"
        Me.Label57.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label57.Size = New System.Drawing.Size(24, 16)
        Me.Label57.TabIndex = 2
        Me.Label57.Text = "b3"
        Me.Label57.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'Label56
        '
        Me.Label56.BackColor = System.Drawing.Color.FromArgb(CType(CType(122, Byte), Integer), CType(CType(139, Byte), Integer), CType(CType(157, Byte), Integer))
        Me.Label56.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label56.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label56.ForeColor = System.Drawing.Color.White
        Me.Label56.Location = New System.Drawing.Point(78, 530)
        Me.Label56.Name = "Label56"
        Me.Label56.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label56.Size = New System.Drawing.Size(24, 16)
        Me.Label56.TabIndex = 1
        Me.Label56.Text = "b2"
        Me.Label56.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'Label55
        '
        Me.Label55.BackColor = System.Drawing.Color.FromArgb(CType(CType(122, Byte), Integer), CType(CType(139, Byte), Integer), CType(CType(157, Byte), Integer))
        Me.Label55.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label55.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label55.ForeColor = System.Drawing.Color.White
        Me.Label55.Location = New System.Drawing.Point(20, 530)
        Me.Label55.Name = "Label55"
        Me.Label55.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label55.Size = New System.Drawing.Size(24, 16)
        Me.Label55.TabIndex = 0
        Me.Label55.Text = "b1"
        Me.Label55.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'Image67
        '
        Me.Image67.Cursor = System.Windows.Forms.Cursors.Default
        Me.Image67.Image = CType(resources.GetObject("Image67.Image"), System.Drawing.Image)
        Me.Image67.Location = New System.Drawing.Point(839, 602)
        Me.Image67.Name = "Image67"
        Me.Image67.Size = New System.Drawing.Size(165, 33)
        Me.Image67.TabIndex = 71
        Me.Image67.TabStop = False
        '
        'Label9
        '
        Me.Label9.BackColor = System.Drawing.Color.FromArgb(CType(CType(122, Byte), Integer), CType(CType(139, Byte), Integer), CType(CType(157, Byte), Integer))
        Me.Label9.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label9.Font = New System.Drawing.Font("Tahoma", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label9.ForeColor = System.Drawing.Color.White
        Me.Label9.Location = New System.Drawing.Point(789, 30)
        Me.Label9.Name = "Label9"
        Me.Label9.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label9.Size = New System.Drawing.Size(49, 25)
        Me.Label9.TabIndex = 65
        Me.Label9.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'Label8
        '
        Me.Label8.BackColor = System.Drawing.Color.FromArgb(CType(CType(122, Byte), Integer), CType(CType(139, Byte), Integer), CType(CType(157, Byte), Integer))
        Me.Label8.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label8.Font = New System.Drawing.Font("Tahoma", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label8.ForeColor = System.Drawing.Color.White
        Me.Label8.Location = New System.Drawing.Point(698, 30)
        Me.Label8.Name = "Label8"
        Me.Label8.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label8.Size = New System.Drawing.Size(49, 25)
        Me.Label8.TabIndex = 64
        Me.Label8.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'Label7
        '
        Me.Label7.BackColor = System.Drawing.Color.FromArgb(CType(CType(122, Byte), Integer), CType(CType(139, Byte), Integer), CType(CType(157, Byte), Integer))
        Me.Label7.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label7.Font = New System.Drawing.Font("Tahoma", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label7.ForeColor = System.Drawing.Color.White
        Me.Label7.Location = New System.Drawing.Point(600, 30)
        Me.Label7.Name = "Label7"
        Me.Label7.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label7.Size = New System.Drawing.Size(49, 25)
        Me.Label7.TabIndex = 63
        Me.Label7.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'Label6
        '
        Me.Label6.BackColor = System.Drawing.Color.FromArgb(CType(CType(122, Byte), Integer), CType(CType(139, Byte), Integer), CType(CType(157, Byte), Integer))
        Me.Label6.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label6.Font = New System.Drawing.Font("Tahoma", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label6.ForeColor = System.Drawing.Color.White
        Me.Label6.Location = New System.Drawing.Point(508, 30)
        Me.Label6.Name = "Label6"
        Me.Label6.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label6.Size = New System.Drawing.Size(49, 25)
        Me.Label6.TabIndex = 62
        Me.Label6.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'Label5
        '
        Me.Label5.BackColor = System.Drawing.Color.FromArgb(CType(CType(122, Byte), Integer), CType(CType(139, Byte), Integer), CType(CType(157, Byte), Integer))
        Me.Label5.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label5.Font = New System.Drawing.Font("Tahoma", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label5.ForeColor = System.Drawing.Color.White
        Me.Label5.Location = New System.Drawing.Point(416, 30)
        Me.Label5.Name = "Label5"
        Me.Label5.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label5.Size = New System.Drawing.Size(49, 25)
        Me.Label5.TabIndex = 61
        Me.Label5.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'Label4
        '
        Me.Label4.BackColor = System.Drawing.Color.FromArgb(CType(CType(122, Byte), Integer), CType(CType(139, Byte), Integer), CType(CType(157, Byte), Integer))
        Me.Label4.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label4.Font = New System.Drawing.Font("Tahoma", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.ForeColor = System.Drawing.Color.White
        Me.Label4.Location = New System.Drawing.Point(316, 30)
        Me.Label4.Name = "Label4"
        Me.Label4.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label4.Size = New System.Drawing.Size(49, 25)
        Me.Label4.TabIndex = 60
        Me.Label4.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'Label3
        '
        Me.Label3.BackColor = System.Drawing.Color.FromArgb(CType(CType(122, Byte), Integer), CType(CType(139, Byte), Integer), CType(CType(157, Byte), Integer))
        Me.Label3.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label3.Font = New System.Drawing.Font("Tahoma", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.ForeColor = System.Drawing.Color.White
        Me.Label3.Location = New System.Drawing.Point(220, 30)
        Me.Label3.Name = "Label3"
        Me.Label3.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label3.Size = New System.Drawing.Size(49, 25)
        Me.Label3.TabIndex = 59
        Me.Label3.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'Label2
        '
        Me.Label2.BackColor = System.Drawing.Color.FromArgb(CType(CType(122, Byte), Integer), CType(CType(139, Byte), Integer), CType(CType(157, Byte), Integer))
        Me.Label2.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label2.Font = New System.Drawing.Font("Tahoma", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.ForeColor = System.Drawing.Color.White
        Me.Label2.Location = New System.Drawing.Point(121, 30)
        Me.Label2.Name = "Label2"
        Me.Label2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label2.Size = New System.Drawing.Size(49, 25)
        Me.Label2.TabIndex = 58
        Me.Label2.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'Label1
        '
        Me.Label1.BackColor = System.Drawing.Color.FromArgb(CType(CType(122, Byte), Integer), CType(CType(139, Byte), Integer), CType(CType(157, Byte), Integer))
        Me.Label1.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label1.Font = New System.Drawing.Font("Tahoma", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.ForeColor = System.Drawing.Color.White
        Me.Label1.Location = New System.Drawing.Point(22, 30)
        Me.Label1.Name = "Label1"
        Me.Label1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label1.Size = New System.Drawing.Size(49, 25)
        Me.Label1.TabIndex = 57
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'Label14
        '
        Me.Label14.BackColor = System.Drawing.Color.FromArgb(CType(CType(122, Byte), Integer), CType(CType(139, Byte), Integer), CType(CType(157, Byte), Integer))
        Me.Label14.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label14.Font = New System.Drawing.Font("Tahoma", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label14.ForeColor = System.Drawing.Color.White
        Me.Label14.Location = New System.Drawing.Point(416, 114)
        Me.Label14.Name = "Label14"
        Me.Label14.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label14.Size = New System.Drawing.Size(49, 25)
        Me.Label14.TabIndex = 56
        Me.Label14.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'Label13
        '
        Me.Label13.BackColor = System.Drawing.Color.FromArgb(CType(CType(122, Byte), Integer), CType(CType(139, Byte), Integer), CType(CType(157, Byte), Integer))
        Me.Label13.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label13.Font = New System.Drawing.Font("Tahoma", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label13.ForeColor = System.Drawing.Color.White
        Me.Label13.Location = New System.Drawing.Point(316, 114)
        Me.Label13.Name = "Label13"
        Me.Label13.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label13.Size = New System.Drawing.Size(49, 25)
        Me.Label13.TabIndex = 55
        Me.Label13.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'Label12
        '
        Me.Label12.BackColor = System.Drawing.Color.FromArgb(CType(CType(122, Byte), Integer), CType(CType(139, Byte), Integer), CType(CType(157, Byte), Integer))
        Me.Label12.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label12.Font = New System.Drawing.Font("Tahoma", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label12.ForeColor = System.Drawing.Color.White
        Me.Label12.Location = New System.Drawing.Point(220, 114)
        Me.Label12.Name = "Label12"
        Me.Label12.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label12.Size = New System.Drawing.Size(49, 25)
        Me.Label12.TabIndex = 54
        Me.Label12.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'Label11
        '
        Me.Label11.BackColor = System.Drawing.Color.FromArgb(CType(CType(122, Byte), Integer), CType(CType(139, Byte), Integer), CType(CType(157, Byte), Integer))
        Me.Label11.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label11.Font = New System.Drawing.Font("Tahoma", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label11.ForeColor = System.Drawing.Color.White
        Me.Label11.Location = New System.Drawing.Point(121, 114)
        Me.Label11.Name = "Label11"
        Me.Label11.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label11.Size = New System.Drawing.Size(49, 25)
        Me.Label11.TabIndex = 53
        Me.Label11.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'Label10
        '
        Me.Label10.BackColor = System.Drawing.Color.FromArgb(CType(CType(122, Byte), Integer), CType(CType(139, Byte), Integer), CType(CType(157, Byte), Integer))
        Me.Label10.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label10.Font = New System.Drawing.Font("Tahoma", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label10.ForeColor = System.Drawing.Color.White
        Me.Label10.Location = New System.Drawing.Point(22, 114)
        Me.Label10.Name = "Label10"
        Me.Label10.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label10.Size = New System.Drawing.Size(49, 25)
        Me.Label10.TabIndex = 52
        Me.Label10.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'Label54
        '
        Me.Label54.BackColor = System.Drawing.Color.FromArgb(CType(CType(122, Byte), Integer), CType(CType(139, Byte), Integer), CType(CType(157, Byte), Integer))
        Me.Label54.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label54.Font = New System.Drawing.Font("Tahoma", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label54.ForeColor = System.Drawing.Color.White
        Me.Label54.Location = New System.Drawing.Point(789, 455)
        Me.Label54.Name = "Label54"
        Me.Label54.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label54.Size = New System.Drawing.Size(49, 25)
        Me.Label54.TabIndex = 51
        Me.Label54.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'Label53
        '
        Me.Label53.BackColor = System.Drawing.Color.FromArgb(CType(CType(122, Byte), Integer), CType(CType(139, Byte), Integer), CType(CType(157, Byte), Integer))
        Me.Label53.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label53.Font = New System.Drawing.Font("Tahoma", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label53.ForeColor = System.Drawing.Color.White
        Me.Label53.Location = New System.Drawing.Point(698, 455)
        Me.Label53.Name = "Label53"
        Me.Label53.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label53.Size = New System.Drawing.Size(49, 25)
        Me.Label53.TabIndex = 50
        Me.Label53.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'Label52
        '
        Me.Label52.BackColor = System.Drawing.Color.FromArgb(CType(CType(122, Byte), Integer), CType(CType(139, Byte), Integer), CType(CType(157, Byte), Integer))
        Me.Label52.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label52.Font = New System.Drawing.Font("Tahoma", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label52.ForeColor = System.Drawing.Color.White
        Me.Label52.Location = New System.Drawing.Point(600, 455)
        Me.Label52.Name = "Label52"
        Me.Label52.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label52.Size = New System.Drawing.Size(49, 25)
        Me.Label52.TabIndex = 49
        Me.Label52.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'Label51
        '
        Me.Label51.BackColor = System.Drawing.Color.FromArgb(CType(CType(122, Byte), Integer), CType(CType(139, Byte), Integer), CType(CType(157, Byte), Integer))
        Me.Label51.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label51.Font = New System.Drawing.Font("Tahoma", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label51.ForeColor = System.Drawing.Color.White
        Me.Label51.Location = New System.Drawing.Point(508, 455)
        Me.Label51.Name = "Label51"
        Me.Label51.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label51.Size = New System.Drawing.Size(49, 25)
        Me.Label51.TabIndex = 48
        Me.Label51.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'Label50
        '
        Me.Label50.BackColor = System.Drawing.Color.FromArgb(CType(CType(122, Byte), Integer), CType(CType(139, Byte), Integer), CType(CType(157, Byte), Integer))
        Me.Label50.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label50.Font = New System.Drawing.Font("Tahoma", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label50.ForeColor = System.Drawing.Color.White
        Me.Label50.Location = New System.Drawing.Point(416, 455)
        Me.Label50.Name = "Label50"
        Me.Label50.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label50.Size = New System.Drawing.Size(49, 25)
        Me.Label50.TabIndex = 47
        Me.Label50.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'Label49
        '
        Me.Label49.BackColor = System.Drawing.Color.FromArgb(CType(CType(122, Byte), Integer), CType(CType(139, Byte), Integer), CType(CType(157, Byte), Integer))
        Me.Label49.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label49.Font = New System.Drawing.Font("Tahoma", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label49.ForeColor = System.Drawing.Color.White
        Me.Label49.Location = New System.Drawing.Point(316, 455)
        Me.Label49.Name = "Label49"
        Me.Label49.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label49.Size = New System.Drawing.Size(49, 25)
        Me.Label49.TabIndex = 46
        Me.Label49.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'Label48
        '
        Me.Label48.BackColor = System.Drawing.Color.FromArgb(CType(CType(122, Byte), Integer), CType(CType(139, Byte), Integer), CType(CType(157, Byte), Integer))
        Me.Label48.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label48.Font = New System.Drawing.Font("Tahoma", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label48.ForeColor = System.Drawing.Color.White
        Me.Label48.Location = New System.Drawing.Point(220, 455)
        Me.Label48.Name = "Label48"
        Me.Label48.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label48.Size = New System.Drawing.Size(49, 25)
        Me.Label48.TabIndex = 45
        Me.Label48.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'Label47
        '
        Me.Label47.BackColor = System.Drawing.Color.FromArgb(CType(CType(122, Byte), Integer), CType(CType(139, Byte), Integer), CType(CType(157, Byte), Integer))
        Me.Label47.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label47.Font = New System.Drawing.Font("Tahoma", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label47.ForeColor = System.Drawing.Color.White
        Me.Label47.Location = New System.Drawing.Point(121, 455)
        Me.Label47.Name = "Label47"
        Me.Label47.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label47.Size = New System.Drawing.Size(49, 25)
        Me.Label47.TabIndex = 44
        Me.Label47.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'Label46
        '
        Me.Label46.BackColor = System.Drawing.Color.FromArgb(CType(CType(122, Byte), Integer), CType(CType(139, Byte), Integer), CType(CType(157, Byte), Integer))
        Me.Label46.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label46.Font = New System.Drawing.Font("Tahoma", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label46.ForeColor = System.Drawing.Color.White
        Me.Label46.Location = New System.Drawing.Point(22, 455)
        Me.Label46.Name = "Label46"
        Me.Label46.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label46.Size = New System.Drawing.Size(49, 25)
        Me.Label46.TabIndex = 43
        Me.Label46.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'Label45
        '
        Me.Label45.BackColor = System.Drawing.Color.FromArgb(CType(CType(122, Byte), Integer), CType(CType(139, Byte), Integer), CType(CType(157, Byte), Integer))
        Me.Label45.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label45.Font = New System.Drawing.Font("Tahoma", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label45.ForeColor = System.Drawing.Color.White
        Me.Label45.Location = New System.Drawing.Point(789, 370)
        Me.Label45.Name = "Label45"
        Me.Label45.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label45.Size = New System.Drawing.Size(49, 25)
        Me.Label45.TabIndex = 42
        Me.Label45.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'Label44
        '
        Me.Label44.BackColor = System.Drawing.Color.FromArgb(CType(CType(122, Byte), Integer), CType(CType(139, Byte), Integer), CType(CType(157, Byte), Integer))
        Me.Label44.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label44.Font = New System.Drawing.Font("Tahoma", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label44.ForeColor = System.Drawing.Color.White
        Me.Label44.Location = New System.Drawing.Point(698, 370)
        Me.Label44.Name = "Label44"
        Me.Label44.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label44.Size = New System.Drawing.Size(49, 25)
        Me.Label44.TabIndex = 41
        Me.Label44.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'Label43
        '
        Me.Label43.BackColor = System.Drawing.Color.FromArgb(CType(CType(122, Byte), Integer), CType(CType(139, Byte), Integer), CType(CType(157, Byte), Integer))
        Me.Label43.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label43.Font = New System.Drawing.Font("Tahoma", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label43.ForeColor = System.Drawing.Color.White
        Me.Label43.Location = New System.Drawing.Point(600, 370)
        Me.Label43.Name = "Label43"
        Me.Label43.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label43.Size = New System.Drawing.Size(49, 25)
        Me.Label43.TabIndex = 40
        Me.Label43.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'Label42
        '
        Me.Label42.BackColor = System.Drawing.Color.FromArgb(CType(CType(122, Byte), Integer), CType(CType(139, Byte), Integer), CType(CType(157, Byte), Integer))
        Me.Label42.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label42.Font = New System.Drawing.Font("Tahoma", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label42.ForeColor = System.Drawing.Color.White
        Me.Label42.Location = New System.Drawing.Point(508, 370)
        Me.Label42.Name = "Label42"
        Me.Label42.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label42.Size = New System.Drawing.Size(49, 25)
        Me.Label42.TabIndex = 39
        Me.Label42.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'Label41
        '
        Me.Label41.BackColor = System.Drawing.Color.FromArgb(CType(CType(122, Byte), Integer), CType(CType(139, Byte), Integer), CType(CType(157, Byte), Integer))
        Me.Label41.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label41.Font = New System.Drawing.Font("Tahoma", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label41.ForeColor = System.Drawing.Color.White
        Me.Label41.Location = New System.Drawing.Point(416, 370)
        Me.Label41.Name = "Label41"
        Me.Label41.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label41.Size = New System.Drawing.Size(49, 25)
        Me.Label41.TabIndex = 38
        Me.Label41.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'Label40
        '
        Me.Label40.BackColor = System.Drawing.Color.FromArgb(CType(CType(122, Byte), Integer), CType(CType(139, Byte), Integer), CType(CType(157, Byte), Integer))
        Me.Label40.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label40.Font = New System.Drawing.Font("Tahoma", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label40.ForeColor = System.Drawing.Color.White
        Me.Label40.Location = New System.Drawing.Point(316, 370)
        Me.Label40.Name = "Label40"
        Me.Label40.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label40.Size = New System.Drawing.Size(49, 25)
        Me.Label40.TabIndex = 37
        Me.Label40.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'Label39
        '
        Me.Label39.BackColor = System.Drawing.Color.FromArgb(CType(CType(122, Byte), Integer), CType(CType(139, Byte), Integer), CType(CType(157, Byte), Integer))
        Me.Label39.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label39.Font = New System.Drawing.Font("Tahoma", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label39.ForeColor = System.Drawing.Color.White
        Me.Label39.Location = New System.Drawing.Point(220, 370)
        Me.Label39.Name = "Label39"
        Me.Label39.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label39.Size = New System.Drawing.Size(49, 25)
        Me.Label39.TabIndex = 36
        Me.Label39.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'Label38
        '
        Me.Label38.BackColor = System.Drawing.Color.FromArgb(CType(CType(122, Byte), Integer), CType(CType(139, Byte), Integer), CType(CType(157, Byte), Integer))
        Me.Label38.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label38.Font = New System.Drawing.Font("Tahoma", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label38.ForeColor = System.Drawing.Color.White
        Me.Label38.Location = New System.Drawing.Point(121, 370)
        Me.Label38.Name = "Label38"
        Me.Label38.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label38.Size = New System.Drawing.Size(49, 25)
        Me.Label38.TabIndex = 35
        Me.Label38.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'Label37
        '
        Me.Label37.BackColor = System.Drawing.Color.FromArgb(CType(CType(122, Byte), Integer), CType(CType(139, Byte), Integer), CType(CType(157, Byte), Integer))
        Me.Label37.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label37.Font = New System.Drawing.Font("Tahoma", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label37.ForeColor = System.Drawing.Color.White
        Me.Label37.Location = New System.Drawing.Point(22, 370)
        Me.Label37.Name = "Label37"
        Me.Label37.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label37.Size = New System.Drawing.Size(49, 25)
        Me.Label37.TabIndex = 34
        Me.Label37.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'Label36
        '
        Me.Label36.BackColor = System.Drawing.Color.FromArgb(CType(CType(122, Byte), Integer), CType(CType(139, Byte), Integer), CType(CType(157, Byte), Integer))
        Me.Label36.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label36.Font = New System.Drawing.Font("Tahoma", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label36.ForeColor = System.Drawing.Color.White
        Me.Label36.Location = New System.Drawing.Point(789, 286)
        Me.Label36.Name = "Label36"
        Me.Label36.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label36.Size = New System.Drawing.Size(49, 25)
        Me.Label36.TabIndex = 33
        Me.Label36.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'Label35
        '
        Me.Label35.BackColor = System.Drawing.Color.FromArgb(CType(CType(122, Byte), Integer), CType(CType(139, Byte), Integer), CType(CType(157, Byte), Integer))
        Me.Label35.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label35.Font = New System.Drawing.Font("Tahoma", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label35.ForeColor = System.Drawing.Color.White
        Me.Label35.Location = New System.Drawing.Point(698, 286)
        Me.Label35.Name = "Label35"
        Me.Label35.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label35.Size = New System.Drawing.Size(49, 25)
        Me.Label35.TabIndex = 32
        Me.Label35.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'Label34
        '
        Me.Label34.BackColor = System.Drawing.Color.FromArgb(CType(CType(122, Byte), Integer), CType(CType(139, Byte), Integer), CType(CType(157, Byte), Integer))
        Me.Label34.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label34.Font = New System.Drawing.Font("Tahoma", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label34.ForeColor = System.Drawing.Color.White
        Me.Label34.Location = New System.Drawing.Point(600, 286)
        Me.Label34.Name = "Label34"
        Me.Label34.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label34.Size = New System.Drawing.Size(49, 25)
        Me.Label34.TabIndex = 31
        Me.Label34.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'Label33
        '
        Me.Label33.BackColor = System.Drawing.Color.FromArgb(CType(CType(122, Byte), Integer), CType(CType(139, Byte), Integer), CType(CType(157, Byte), Integer))
        Me.Label33.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label33.Font = New System.Drawing.Font("Tahoma", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label33.ForeColor = System.Drawing.Color.White
        Me.Label33.Location = New System.Drawing.Point(508, 286)
        Me.Label33.Name = "Label33"
        Me.Label33.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label33.Size = New System.Drawing.Size(49, 25)
        Me.Label33.TabIndex = 30
        Me.Label33.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'Label32
        '
        Me.Label32.BackColor = System.Drawing.Color.FromArgb(CType(CType(122, Byte), Integer), CType(CType(139, Byte), Integer), CType(CType(157, Byte), Integer))
        Me.Label32.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label32.Font = New System.Drawing.Font("Tahoma", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label32.ForeColor = System.Drawing.Color.White
        Me.Label32.Location = New System.Drawing.Point(416, 286)
        Me.Label32.Name = "Label32"
        Me.Label32.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label32.Size = New System.Drawing.Size(49, 25)
        Me.Label32.TabIndex = 29
        Me.Label32.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'Label31
        '
        Me.Label31.BackColor = System.Drawing.Color.FromArgb(CType(CType(122, Byte), Integer), CType(CType(139, Byte), Integer), CType(CType(157, Byte), Integer))
        Me.Label31.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label31.Font = New System.Drawing.Font("Tahoma", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label31.ForeColor = System.Drawing.Color.White
        Me.Label31.Location = New System.Drawing.Point(316, 286)
        Me.Label31.Name = "Label31"
        Me.Label31.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label31.Size = New System.Drawing.Size(49, 25)
        Me.Label31.TabIndex = 28
        Me.Label31.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'Label30
        '
        Me.Label30.BackColor = System.Drawing.Color.FromArgb(CType(CType(122, Byte), Integer), CType(CType(139, Byte), Integer), CType(CType(157, Byte), Integer))
        Me.Label30.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label30.Font = New System.Drawing.Font("Tahoma", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label30.ForeColor = System.Drawing.Color.White
        Me.Label30.Location = New System.Drawing.Point(220, 286)
        Me.Label30.Name = "Label30"
        Me.Label30.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label30.Size = New System.Drawing.Size(49, 25)
        Me.Label30.TabIndex = 27
        Me.Label30.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'Label29
        '
        Me.Label29.BackColor = System.Drawing.Color.FromArgb(CType(CType(122, Byte), Integer), CType(CType(139, Byte), Integer), CType(CType(157, Byte), Integer))
        Me.Label29.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label29.Font = New System.Drawing.Font("Tahoma", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label29.ForeColor = System.Drawing.Color.White
        Me.Label29.Location = New System.Drawing.Point(121, 286)
        Me.Label29.Name = "Label29"
        Me.Label29.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label29.Size = New System.Drawing.Size(49, 25)
        Me.Label29.TabIndex = 26
        Me.Label29.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'Label28
        '
        Me.Label28.BackColor = System.Drawing.Color.FromArgb(CType(CType(122, Byte), Integer), CType(CType(139, Byte), Integer), CType(CType(157, Byte), Integer))
        Me.Label28.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label28.Font = New System.Drawing.Font("Tahoma", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label28.ForeColor = System.Drawing.Color.White
        Me.Label28.Location = New System.Drawing.Point(22, 286)
        Me.Label28.Name = "Label28"
        Me.Label28.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label28.Size = New System.Drawing.Size(49, 25)
        Me.Label28.TabIndex = 25
        Me.Label28.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'Label27
        '
        Me.Label27.BackColor = System.Drawing.Color.FromArgb(CType(CType(122, Byte), Integer), CType(CType(139, Byte), Integer), CType(CType(157, Byte), Integer))
        Me.Label27.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label27.Font = New System.Drawing.Font("Tahoma", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label27.ForeColor = System.Drawing.Color.White
        Me.Label27.Location = New System.Drawing.Point(789, 201)
        Me.Label27.Name = "Label27"
        Me.Label27.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label27.Size = New System.Drawing.Size(49, 25)
        Me.Label27.TabIndex = 24
        Me.Label27.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'Label26
        '
        Me.Label26.BackColor = System.Drawing.Color.FromArgb(CType(CType(122, Byte), Integer), CType(CType(139, Byte), Integer), CType(CType(157, Byte), Integer))
        Me.Label26.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label26.Font = New System.Drawing.Font("Tahoma", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label26.ForeColor = System.Drawing.Color.White
        Me.Label26.Location = New System.Drawing.Point(698, 201)
        Me.Label26.Name = "Label26"
        Me.Label26.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label26.Size = New System.Drawing.Size(49, 25)
        Me.Label26.TabIndex = 23
        Me.Label26.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'Label25
        '
        Me.Label25.BackColor = System.Drawing.Color.FromArgb(CType(CType(122, Byte), Integer), CType(CType(139, Byte), Integer), CType(CType(157, Byte), Integer))
        Me.Label25.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label25.Font = New System.Drawing.Font("Tahoma", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label25.ForeColor = System.Drawing.Color.White
        Me.Label25.Location = New System.Drawing.Point(600, 201)
        Me.Label25.Name = "Label25"
        Me.Label25.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label25.Size = New System.Drawing.Size(49, 25)
        Me.Label25.TabIndex = 22
        Me.Label25.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'Label24
        '
        Me.Label24.BackColor = System.Drawing.Color.FromArgb(CType(CType(122, Byte), Integer), CType(CType(139, Byte), Integer), CType(CType(157, Byte), Integer))
        Me.Label24.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label24.Font = New System.Drawing.Font("Tahoma", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label24.ForeColor = System.Drawing.Color.White
        Me.Label24.Location = New System.Drawing.Point(508, 201)
        Me.Label24.Name = "Label24"
        Me.Label24.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label24.Size = New System.Drawing.Size(49, 25)
        Me.Label24.TabIndex = 21
        Me.Label24.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'Label23
        '
        Me.Label23.BackColor = System.Drawing.Color.FromArgb(CType(CType(122, Byte), Integer), CType(CType(139, Byte), Integer), CType(CType(157, Byte), Integer))
        Me.Label23.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label23.Font = New System.Drawing.Font("Tahoma", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label23.ForeColor = System.Drawing.Color.White
        Me.Label23.Location = New System.Drawing.Point(416, 201)
        Me.Label23.Name = "Label23"
        Me.Label23.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label23.Size = New System.Drawing.Size(49, 25)
        Me.Label23.TabIndex = 20
        Me.Label23.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'Label22
        '
        Me.Label22.BackColor = System.Drawing.Color.FromArgb(CType(CType(122, Byte), Integer), CType(CType(139, Byte), Integer), CType(CType(157, Byte), Integer))
        Me.Label22.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label22.Font = New System.Drawing.Font("Tahoma", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label22.ForeColor = System.Drawing.Color.White
        Me.Label22.Location = New System.Drawing.Point(316, 201)
        Me.Label22.Name = "Label22"
        Me.Label22.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label22.Size = New System.Drawing.Size(49, 25)
        Me.Label22.TabIndex = 19
        Me.Label22.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'Label21
        '
        Me.Label21.BackColor = System.Drawing.Color.FromArgb(CType(CType(122, Byte), Integer), CType(CType(139, Byte), Integer), CType(CType(157, Byte), Integer))
        Me.Label21.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label21.Font = New System.Drawing.Font("Tahoma", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label21.ForeColor = System.Drawing.Color.White
        Me.Label21.Location = New System.Drawing.Point(220, 201)
        Me.Label21.Name = "Label21"
        Me.Label21.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label21.Size = New System.Drawing.Size(49, 25)
        Me.Label21.TabIndex = 18
        Me.Label21.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'Label20
        '
        Me.Label20.BackColor = System.Drawing.Color.FromArgb(CType(CType(122, Byte), Integer), CType(CType(139, Byte), Integer), CType(CType(157, Byte), Integer))
        Me.Label20.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label20.Font = New System.Drawing.Font("Tahoma", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label20.ForeColor = System.Drawing.Color.White
        Me.Label20.Location = New System.Drawing.Point(121, 201)
        Me.Label20.Name = "Label20"
        Me.Label20.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label20.Size = New System.Drawing.Size(49, 25)
        Me.Label20.TabIndex = 17
        Me.Label20.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'Label19
        '
        Me.Label19.BackColor = System.Drawing.Color.FromArgb(CType(CType(122, Byte), Integer), CType(CType(139, Byte), Integer), CType(CType(157, Byte), Integer))
        Me.Label19.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label19.Font = New System.Drawing.Font("Tahoma", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label19.ForeColor = System.Drawing.Color.White
        Me.Label19.Location = New System.Drawing.Point(22, 201)
        Me.Label19.Name = "Label19"
        Me.Label19.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label19.Size = New System.Drawing.Size(49, 25)
        Me.Label19.TabIndex = 16
        Me.Label19.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'Label18
        '
        Me.Label18.BackColor = System.Drawing.Color.FromArgb(CType(CType(122, Byte), Integer), CType(CType(139, Byte), Integer), CType(CType(157, Byte), Integer))
        Me.Label18.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label18.Font = New System.Drawing.Font("Tahoma", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label18.ForeColor = System.Drawing.Color.White
        Me.Label18.Location = New System.Drawing.Point(789, 114)
        Me.Label18.Name = "Label18"
        Me.Label18.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label18.Size = New System.Drawing.Size(49, 25)
        Me.Label18.TabIndex = 15
        Me.Label18.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'Label17
        '
        Me.Label17.BackColor = System.Drawing.Color.FromArgb(CType(CType(122, Byte), Integer), CType(CType(139, Byte), Integer), CType(CType(157, Byte), Integer))
        Me.Label17.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label17.Font = New System.Drawing.Font("Tahoma", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label17.ForeColor = System.Drawing.Color.White
        Me.Label17.Location = New System.Drawing.Point(698, 114)
        Me.Label17.Name = "Label17"
        Me.Label17.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label17.Size = New System.Drawing.Size(49, 25)
        Me.Label17.TabIndex = 14
        Me.Label17.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'Label16
        '
        Me.Label16.BackColor = System.Drawing.Color.FromArgb(CType(CType(122, Byte), Integer), CType(CType(139, Byte), Integer), CType(CType(157, Byte), Integer))
        Me.Label16.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label16.Font = New System.Drawing.Font("Tahoma", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label16.ForeColor = System.Drawing.Color.White
        Me.Label16.Location = New System.Drawing.Point(600, 114)
        Me.Label16.Name = "Label16"
        Me.Label16.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label16.Size = New System.Drawing.Size(49, 25)
        Me.Label16.TabIndex = 13
        Me.Label16.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'Label15
        '
        Me.Label15.BackColor = System.Drawing.Color.FromArgb(CType(CType(122, Byte), Integer), CType(CType(139, Byte), Integer), CType(CType(157, Byte), Integer))
        Me.Label15.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label15.Font = New System.Drawing.Font("Tahoma", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label15.ForeColor = System.Drawing.Color.White
        Me.Label15.Location = New System.Drawing.Point(508, 114)
        Me.Label15.Name = "Label15"
        Me.Label15.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label15.Size = New System.Drawing.Size(49, 25)
        Me.Label15.TabIndex = 12
        Me.Label15.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'Image42
        '
        Me.Image42.Cursor = System.Windows.Forms.Cursors.Default
        Me.Image42.Image = CType(resources.GetObject("Image42.Image"), System.Drawing.Image)
        Me.Image42.Location = New System.Drawing.Point(484, 338)
        Me.Image42.Name = "Image42"
        Me.Image42.Size = New System.Drawing.Size(100, 88)
        Me.Image42.TabIndex = 72
        Me.Image42.TabStop = False
        '
        'Image45
        '
        Me.Image45.Cursor = System.Windows.Forms.Cursors.Default
        Me.Image45.Image = CType(resources.GetObject("Image45.Image"), System.Drawing.Image)
        Me.Image45.Location = New System.Drawing.Point(765, 338)
        Me.Image45.Name = "Image45"
        Me.Image45.Size = New System.Drawing.Size(100, 88)
        Me.Image45.TabIndex = 73
        Me.Image45.TabStop = False
        '
        'Image36
        '
        Me.Image36.Cursor = System.Windows.Forms.Cursors.Default
        Me.Image36.Image = CType(resources.GetObject("Image36.Image"), System.Drawing.Image)
        Me.Image36.Location = New System.Drawing.Point(765, 254)
        Me.Image36.Name = "Image36"
        Me.Image36.Size = New System.Drawing.Size(100, 88)
        Me.Image36.TabIndex = 74
        Me.Image36.TabStop = False
        '
        'Image27
        '
        Me.Image27.Cursor = System.Windows.Forms.Cursors.Default
        Me.Image27.Image = CType(resources.GetObject("Image27.Image"), System.Drawing.Image)
        Me.Image27.Location = New System.Drawing.Point(765, 169)
        Me.Image27.Name = "Image27"
        Me.Image27.Size = New System.Drawing.Size(100, 88)
        Me.Image27.TabIndex = 75
        Me.Image27.TabStop = False
        '
        'Image18
        '
        Me.Image18.Cursor = System.Windows.Forms.Cursors.Default
        Me.Image18.Image = CType(resources.GetObject("Image18.Image"), System.Drawing.Image)
        Me.Image18.Location = New System.Drawing.Point(765, 82)
        Me.Image18.Name = "Image18"
        Me.Image18.Size = New System.Drawing.Size(100, 88)
        Me.Image18.TabIndex = 76
        Me.Image18.TabStop = False
        '
        'Image53
        '
        Me.Image53.Cursor = System.Windows.Forms.Cursors.Default
        Me.Image53.Image = CType(resources.GetObject("Image53.Image"), System.Drawing.Image)
        Me.Image53.Location = New System.Drawing.Point(674, 423)
        Me.Image53.Name = "Image53"
        Me.Image53.Size = New System.Drawing.Size(100, 88)
        Me.Image53.TabIndex = 77
        Me.Image53.TabStop = False
        '
        'Image44
        '
        Me.Image44.Cursor = System.Windows.Forms.Cursors.Default
        Me.Image44.Image = CType(resources.GetObject("Image44.Image"), System.Drawing.Image)
        Me.Image44.Location = New System.Drawing.Point(674, 338)
        Me.Image44.Name = "Image44"
        Me.Image44.Size = New System.Drawing.Size(100, 88)
        Me.Image44.TabIndex = 78
        Me.Image44.TabStop = False
        '
        'Image35
        '
        Me.Image35.Cursor = System.Windows.Forms.Cursors.Default
        Me.Image35.Image = CType(resources.GetObject("Image35.Image"), System.Drawing.Image)
        Me.Image35.Location = New System.Drawing.Point(674, 254)
        Me.Image35.Name = "Image35"
        Me.Image35.Size = New System.Drawing.Size(100, 88)
        Me.Image35.TabIndex = 79
        Me.Image35.TabStop = False
        '
        'Image26
        '
        Me.Image26.Cursor = System.Windows.Forms.Cursors.Default
        Me.Image26.Image = CType(resources.GetObject("Image26.Image"), System.Drawing.Image)
        Me.Image26.Location = New System.Drawing.Point(674, 169)
        Me.Image26.Name = "Image26"
        Me.Image26.Size = New System.Drawing.Size(100, 88)
        Me.Image26.TabIndex = 80
        Me.Image26.TabStop = False
        '
        'Image17
        '
        Me.Image17.Cursor = System.Windows.Forms.Cursors.Default
        Me.Image17.Image = CType(resources.GetObject("Image17.Image"), System.Drawing.Image)
        Me.Image17.Location = New System.Drawing.Point(674, 82)
        Me.Image17.Name = "Image17"
        Me.Image17.Size = New System.Drawing.Size(100, 88)
        Me.Image17.TabIndex = 81
        Me.Image17.TabStop = False
        '
        'Image52
        '
        Me.Image52.Cursor = System.Windows.Forms.Cursors.Default
        Me.Image52.Image = CType(resources.GetObject("Image52.Image"), System.Drawing.Image)
        Me.Image52.Location = New System.Drawing.Point(576, 423)
        Me.Image52.Name = "Image52"
        Me.Image52.Size = New System.Drawing.Size(100, 88)
        Me.Image52.TabIndex = 82
        Me.Image52.TabStop = False
        '
        'Image43
        '
        Me.Image43.Cursor = System.Windows.Forms.Cursors.Default
        Me.Image43.Image = CType(resources.GetObject("Image43.Image"), System.Drawing.Image)
        Me.Image43.Location = New System.Drawing.Point(576, 338)
        Me.Image43.Name = "Image43"
        Me.Image43.Size = New System.Drawing.Size(100, 88)
        Me.Image43.TabIndex = 83
        Me.Image43.TabStop = False
        '
        'Image34
        '
        Me.Image34.Cursor = System.Windows.Forms.Cursors.Default
        Me.Image34.Image = CType(resources.GetObject("Image34.Image"), System.Drawing.Image)
        Me.Image34.Location = New System.Drawing.Point(576, 254)
        Me.Image34.Name = "Image34"
        Me.Image34.Size = New System.Drawing.Size(100, 88)
        Me.Image34.TabIndex = 84
        Me.Image34.TabStop = False
        '
        'Image25
        '
        Me.Image25.Cursor = System.Windows.Forms.Cursors.Default
        Me.Image25.Image = CType(resources.GetObject("Image25.Image"), System.Drawing.Image)
        Me.Image25.Location = New System.Drawing.Point(576, 169)
        Me.Image25.Name = "Image25"
        Me.Image25.Size = New System.Drawing.Size(100, 88)
        Me.Image25.TabIndex = 85
        Me.Image25.TabStop = False
        '
        'Image16
        '
        Me.Image16.Cursor = System.Windows.Forms.Cursors.Default
        Me.Image16.Image = CType(resources.GetObject("Image16.Image"), System.Drawing.Image)
        Me.Image16.Location = New System.Drawing.Point(576, 82)
        Me.Image16.Name = "Image16"
        Me.Image16.Size = New System.Drawing.Size(100, 88)
        Me.Image16.TabIndex = 86
        Me.Image16.TabStop = False
        '
        'Image15
        '
        Me.Image15.Cursor = System.Windows.Forms.Cursors.Default
        Me.Image15.Image = CType(resources.GetObject("Image15.Image"), System.Drawing.Image)
        Me.Image15.Location = New System.Drawing.Point(484, 82)
        Me.Image15.Name = "Image15"
        Me.Image15.Size = New System.Drawing.Size(100, 88)
        Me.Image15.TabIndex = 87
        Me.Image15.TabStop = False
        '
        'Image24
        '
        Me.Image24.Cursor = System.Windows.Forms.Cursors.Default
        Me.Image24.Image = CType(resources.GetObject("Image24.Image"), System.Drawing.Image)
        Me.Image24.Location = New System.Drawing.Point(484, 169)
        Me.Image24.Name = "Image24"
        Me.Image24.Size = New System.Drawing.Size(100, 88)
        Me.Image24.TabIndex = 88
        Me.Image24.TabStop = False
        '
        'Image33
        '
        Me.Image33.Cursor = System.Windows.Forms.Cursors.Default
        Me.Image33.Image = CType(resources.GetObject("Image33.Image"), System.Drawing.Image)
        Me.Image33.Location = New System.Drawing.Point(484, 254)
        Me.Image33.Name = "Image33"
        Me.Image33.Size = New System.Drawing.Size(100, 88)
        Me.Image33.TabIndex = 89
        Me.Image33.TabStop = False
        '
        'Image51
        '
        Me.Image51.Cursor = System.Windows.Forms.Cursors.Default
        Me.Image51.Image = CType(resources.GetObject("Image51.Image"), System.Drawing.Image)
        Me.Image51.Location = New System.Drawing.Point(484, 423)
        Me.Image51.Name = "Image51"
        Me.Image51.Size = New System.Drawing.Size(100, 88)
        Me.Image51.TabIndex = 90
        Me.Image51.TabStop = False
        '
        'Image50
        '
        Me.Image50.Cursor = System.Windows.Forms.Cursors.Default
        Me.Image50.Image = CType(resources.GetObject("Image50.Image"), System.Drawing.Image)
        Me.Image50.Location = New System.Drawing.Point(392, 423)
        Me.Image50.Name = "Image50"
        Me.Image50.Size = New System.Drawing.Size(100, 88)
        Me.Image50.TabIndex = 91
        Me.Image50.TabStop = False
        '
        'Image32
        '
        Me.Image32.Cursor = System.Windows.Forms.Cursors.Default
        Me.Image32.Image = CType(resources.GetObject("Image32.Image"), System.Drawing.Image)
        Me.Image32.Location = New System.Drawing.Point(392, 254)
        Me.Image32.Name = "Image32"
        Me.Image32.Size = New System.Drawing.Size(100, 88)
        Me.Image32.TabIndex = 92
        Me.Image32.TabStop = False
        '
        'Image23
        '
        Me.Image23.Cursor = System.Windows.Forms.Cursors.Default
        Me.Image23.Image = CType(resources.GetObject("Image23.Image"), System.Drawing.Image)
        Me.Image23.Location = New System.Drawing.Point(392, 169)
        Me.Image23.Name = "Image23"
        Me.Image23.Size = New System.Drawing.Size(100, 88)
        Me.Image23.TabIndex = 93
        Me.Image23.TabStop = False
        '
        'Image14
        '
        Me.Image14.Cursor = System.Windows.Forms.Cursors.Default
        Me.Image14.Image = CType(resources.GetObject("Image14.Image"), System.Drawing.Image)
        Me.Image14.Location = New System.Drawing.Point(392, 82)
        Me.Image14.Name = "Image14"
        Me.Image14.Size = New System.Drawing.Size(100, 88)
        Me.Image14.TabIndex = 94
        Me.Image14.TabStop = False
        '
        'Image40
        '
        Me.Image40.Cursor = System.Windows.Forms.Cursors.Default
        Me.Image40.Image = CType(resources.GetObject("Image40.Image"), System.Drawing.Image)
        Me.Image40.Location = New System.Drawing.Point(292, 338)
        Me.Image40.Name = "Image40"
        Me.Image40.Size = New System.Drawing.Size(100, 88)
        Me.Image40.TabIndex = 95
        Me.Image40.TabStop = False
        '
        'Image31
        '
        Me.Image31.Cursor = System.Windows.Forms.Cursors.Default
        Me.Image31.Image = CType(resources.GetObject("Image31.Image"), System.Drawing.Image)
        Me.Image31.Location = New System.Drawing.Point(292, 254)
        Me.Image31.Name = "Image31"
        Me.Image31.Size = New System.Drawing.Size(100, 88)
        Me.Image31.TabIndex = 96
        Me.Image31.TabStop = False
        '
        'Image22
        '
        Me.Image22.Cursor = System.Windows.Forms.Cursors.Default
        Me.Image22.Image = CType(resources.GetObject("Image22.Image"), System.Drawing.Image)
        Me.Image22.Location = New System.Drawing.Point(292, 169)
        Me.Image22.Name = "Image22"
        Me.Image22.Size = New System.Drawing.Size(100, 88)
        Me.Image22.TabIndex = 97
        Me.Image22.TabStop = False
        '
        'Image49
        '
        Me.Image49.Cursor = System.Windows.Forms.Cursors.Default
        Me.Image49.Image = CType(resources.GetObject("Image49.Image"), System.Drawing.Image)
        Me.Image49.Location = New System.Drawing.Point(292, 423)
        Me.Image49.Name = "Image49"
        Me.Image49.Size = New System.Drawing.Size(100, 88)
        Me.Image49.TabIndex = 98
        Me.Image49.TabStop = False
        '
        'Image48
        '
        Me.Image48.Cursor = System.Windows.Forms.Cursors.Default
        Me.Image48.Image = CType(resources.GetObject("Image48.Image"), System.Drawing.Image)
        Me.Image48.Location = New System.Drawing.Point(196, 423)
        Me.Image48.Name = "Image48"
        Me.Image48.Size = New System.Drawing.Size(100, 88)
        Me.Image48.TabIndex = 99
        Me.Image48.TabStop = False
        '
        'Image39
        '
        Me.Image39.Cursor = System.Windows.Forms.Cursors.Default
        Me.Image39.Image = CType(resources.GetObject("Image39.Image"), System.Drawing.Image)
        Me.Image39.Location = New System.Drawing.Point(196, 338)
        Me.Image39.Name = "Image39"
        Me.Image39.Size = New System.Drawing.Size(100, 88)
        Me.Image39.TabIndex = 100
        Me.Image39.TabStop = False
        '
        'Image30
        '
        Me.Image30.Cursor = System.Windows.Forms.Cursors.Default
        Me.Image30.Image = CType(resources.GetObject("Image30.Image"), System.Drawing.Image)
        Me.Image30.Location = New System.Drawing.Point(196, 254)
        Me.Image30.Name = "Image30"
        Me.Image30.Size = New System.Drawing.Size(100, 88)
        Me.Image30.TabIndex = 101
        Me.Image30.TabStop = False
        '
        'Image12
        '
        Me.Image12.Cursor = System.Windows.Forms.Cursors.Default
        Me.Image12.Image = CType(resources.GetObject("Image12.Image"), System.Drawing.Image)
        Me.Image12.Location = New System.Drawing.Point(196, 82)
        Me.Image12.Name = "Image12"
        Me.Image12.Size = New System.Drawing.Size(100, 88)
        Me.Image12.TabIndex = 102
        Me.Image12.TabStop = False
        '
        'Image47
        '
        Me.Image47.Cursor = System.Windows.Forms.Cursors.Default
        Me.Image47.Image = CType(resources.GetObject("Image47.Image"), System.Drawing.Image)
        Me.Image47.Location = New System.Drawing.Point(97, 423)
        Me.Image47.Name = "Image47"
        Me.Image47.Size = New System.Drawing.Size(100, 88)
        Me.Image47.TabIndex = 103
        Me.Image47.TabStop = False
        '
        'Image38
        '
        Me.Image38.Cursor = System.Windows.Forms.Cursors.Default
        Me.Image38.Image = CType(resources.GetObject("Image38.Image"), System.Drawing.Image)
        Me.Image38.Location = New System.Drawing.Point(97, 338)
        Me.Image38.Name = "Image38"
        Me.Image38.Size = New System.Drawing.Size(100, 88)
        Me.Image38.TabIndex = 104
        Me.Image38.TabStop = False
        '
        'Image29
        '
        Me.Image29.Cursor = System.Windows.Forms.Cursors.Default
        Me.Image29.Image = CType(resources.GetObject("Image29.Image"), System.Drawing.Image)
        Me.Image29.Location = New System.Drawing.Point(97, 254)
        Me.Image29.Name = "Image29"
        Me.Image29.Size = New System.Drawing.Size(100, 88)
        Me.Image29.TabIndex = 105
        Me.Image29.TabStop = False
        '
        'Image20
        '
        Me.Image20.Cursor = System.Windows.Forms.Cursors.Default
        Me.Image20.Image = CType(resources.GetObject("Image20.Image"), System.Drawing.Image)
        Me.Image20.Location = New System.Drawing.Point(97, 169)
        Me.Image20.Name = "Image20"
        Me.Image20.Size = New System.Drawing.Size(100, 88)
        Me.Image20.TabIndex = 106
        Me.Image20.TabStop = False
        '
        'Image11
        '
        Me.Image11.Cursor = System.Windows.Forms.Cursors.Default
        Me.Image11.Image = CType(resources.GetObject("Image11.Image"), System.Drawing.Image)
        Me.Image11.Location = New System.Drawing.Point(97, 82)
        Me.Image11.Name = "Image11"
        Me.Image11.Size = New System.Drawing.Size(100, 88)
        Me.Image11.TabIndex = 107
        Me.Image11.TabStop = False
        '
        'Image37
        '
        Me.Image37.Cursor = System.Windows.Forms.Cursors.Default
        Me.Image37.Image = CType(resources.GetObject("Image37.Image"), System.Drawing.Image)
        Me.Image37.Location = New System.Drawing.Point(-2, 338)
        Me.Image37.Name = "Image37"
        Me.Image37.Size = New System.Drawing.Size(100, 88)
        Me.Image37.TabIndex = 108
        Me.Image37.TabStop = False
        '
        'Image28
        '
        Me.Image28.Cursor = System.Windows.Forms.Cursors.Default
        Me.Image28.Image = CType(resources.GetObject("Image28.Image"), System.Drawing.Image)
        Me.Image28.Location = New System.Drawing.Point(-2, 254)
        Me.Image28.Name = "Image28"
        Me.Image28.Size = New System.Drawing.Size(100, 88)
        Me.Image28.TabIndex = 109
        Me.Image28.TabStop = False
        '
        'Image19
        '
        Me.Image19.Cursor = System.Windows.Forms.Cursors.Default
        Me.Image19.Image = CType(resources.GetObject("Image19.Image"), System.Drawing.Image)
        Me.Image19.Location = New System.Drawing.Point(-2, 169)
        Me.Image19.Name = "Image19"
        Me.Image19.Size = New System.Drawing.Size(100, 88)
        Me.Image19.TabIndex = 110
        Me.Image19.TabStop = False
        '
        'Image10
        '
        Me.Image10.Cursor = System.Windows.Forms.Cursors.Default
        Me.Image10.Image = CType(resources.GetObject("Image10.Image"), System.Drawing.Image)
        Me.Image10.Location = New System.Drawing.Point(-2, 82)
        Me.Image10.Name = "Image10"
        Me.Image10.Size = New System.Drawing.Size(100, 88)
        Me.Image10.TabIndex = 111
        Me.Image10.TabStop = False
        '
        'Image8
        '
        Me.Image8.Cursor = System.Windows.Forms.Cursors.Default
        Me.Image8.Image = CType(resources.GetObject("Image8.Image"), System.Drawing.Image)
        Me.Image8.Location = New System.Drawing.Point(674, -2)
        Me.Image8.Name = "Image8"
        Me.Image8.Size = New System.Drawing.Size(100, 88)
        Me.Image8.TabIndex = 112
        Me.Image8.TabStop = False
        '
        'Image7
        '
        Me.Image7.Cursor = System.Windows.Forms.Cursors.Default
        Me.Image7.Image = CType(resources.GetObject("Image7.Image"), System.Drawing.Image)
        Me.Image7.Location = New System.Drawing.Point(576, -2)
        Me.Image7.Name = "Image7"
        Me.Image7.Size = New System.Drawing.Size(100, 88)
        Me.Image7.TabIndex = 113
        Me.Image7.TabStop = False
        '
        'Image6
        '
        Me.Image6.Cursor = System.Windows.Forms.Cursors.Default
        Me.Image6.Image = CType(resources.GetObject("Image6.Image"), System.Drawing.Image)
        Me.Image6.Location = New System.Drawing.Point(484, -2)
        Me.Image6.Name = "Image6"
        Me.Image6.Size = New System.Drawing.Size(100, 88)
        Me.Image6.TabIndex = 114
        Me.Image6.TabStop = False
        '
        'Image5
        '
        Me.Image5.Cursor = System.Windows.Forms.Cursors.Default
        Me.Image5.Image = CType(resources.GetObject("Image5.Image"), System.Drawing.Image)
        Me.Image5.Location = New System.Drawing.Point(392, -2)
        Me.Image5.Name = "Image5"
        Me.Image5.Size = New System.Drawing.Size(100, 88)
        Me.Image5.TabIndex = 115
        Me.Image5.TabStop = False
        '
        'Image4
        '
        Me.Image4.Cursor = System.Windows.Forms.Cursors.Default
        Me.Image4.Image = CType(resources.GetObject("Image4.Image"), System.Drawing.Image)
        Me.Image4.Location = New System.Drawing.Point(292, -2)
        Me.Image4.Name = "Image4"
        Me.Image4.Size = New System.Drawing.Size(100, 88)
        Me.Image4.TabIndex = 116
        Me.Image4.TabStop = False
        '
        'Image3
        '
        Me.Image3.Cursor = System.Windows.Forms.Cursors.Default
        Me.Image3.Image = CType(resources.GetObject("Image3.Image"), System.Drawing.Image)
        Me.Image3.Location = New System.Drawing.Point(196, -2)
        Me.Image3.Name = "Image3"
        Me.Image3.Size = New System.Drawing.Size(100, 88)
        Me.Image3.TabIndex = 117
        Me.Image3.TabStop = False
        '
        'Image2
        '
        Me.Image2.Cursor = System.Windows.Forms.Cursors.Default
        Me.Image2.Image = CType(resources.GetObject("Image2.Image"), System.Drawing.Image)
        Me.Image2.Location = New System.Drawing.Point(97, -2)
        Me.Image2.Name = "Image2"
        Me.Image2.Size = New System.Drawing.Size(100, 88)
        Me.Image2.TabIndex = 118
        Me.Image2.TabStop = False
        '
        'Image9
        '
        Me.Image9.Cursor = System.Windows.Forms.Cursors.Default
        Me.Image9.Image = CType(resources.GetObject("Image9.Image"), System.Drawing.Image)
        Me.Image9.Location = New System.Drawing.Point(765, -2)
        Me.Image9.Name = "Image9"
        Me.Image9.Size = New System.Drawing.Size(100, 88)
        Me.Image9.TabIndex = 119
        Me.Image9.TabStop = False
        '
        'Image46
        '
        Me.Image46.Cursor = System.Windows.Forms.Cursors.Default
        Me.Image46.Image = CType(resources.GetObject("Image46.Image"), System.Drawing.Image)
        Me.Image46.Location = New System.Drawing.Point(-2, 423)
        Me.Image46.Name = "Image46"
        Me.Image46.Size = New System.Drawing.Size(100, 88)
        Me.Image46.TabIndex = 120
        Me.Image46.TabStop = False
        '
        'Image211
        '
        Me.Image211.Cursor = System.Windows.Forms.Cursors.Default
        Me.Image211.Image = CType(resources.GetObject("Image211.Image"), System.Drawing.Image)
        Me.Image211.Location = New System.Drawing.Point(97, 82)
        Me.Image211.Name = "Image211"
        Me.Image211.Size = New System.Drawing.Size(100, 88)
        Me.Image211.TabIndex = 121
        Me.Image211.TabStop = False
        '
        'Image231
        '
        Me.Image231.Cursor = System.Windows.Forms.Cursors.Default
        Me.Image231.Image = CType(resources.GetObject("Image231.Image"), System.Drawing.Image)
        Me.Image231.Location = New System.Drawing.Point(292, 254)
        Me.Image231.Name = "Image231"
        Me.Image231.Size = New System.Drawing.Size(100, 88)
        Me.Image231.TabIndex = 122
        Me.Image231.TabStop = False
        '
        'Image251
        '
        Me.Image251.Cursor = System.Windows.Forms.Cursors.Default
        Me.Image251.Image = CType(resources.GetObject("Image251.Image"), System.Drawing.Image)
        Me.Image251.Location = New System.Drawing.Point(484, 423)
        Me.Image251.Name = "Image251"
        Me.Image251.Size = New System.Drawing.Size(100, 88)
        Me.Image251.TabIndex = 123
        Me.Image251.TabStop = False
        '
        'Image243
        '
        Me.Image243.Cursor = System.Windows.Forms.Cursors.Default
        Me.Image243.Image = CType(resources.GetObject("Image243.Image"), System.Drawing.Image)
        Me.Image243.Location = New System.Drawing.Point(576, 338)
        Me.Image243.Name = "Image243"
        Me.Image243.Size = New System.Drawing.Size(100, 88)
        Me.Image243.TabIndex = 124
        Me.Image243.TabStop = False
        '
        'Image235
        '
        Me.Image235.Cursor = System.Windows.Forms.Cursors.Default
        Me.Image235.Image = CType(resources.GetObject("Image235.Image"), System.Drawing.Image)
        Me.Image235.Location = New System.Drawing.Point(674, 254)
        Me.Image235.Name = "Image235"
        Me.Image235.Size = New System.Drawing.Size(100, 88)
        Me.Image235.TabIndex = 125
        Me.Image235.TabStop = False
        '
        'Image227
        '
        Me.Image227.Cursor = System.Windows.Forms.Cursors.Default
        Me.Image227.Image = CType(resources.GetObject("Image227.Image"), System.Drawing.Image)
        Me.Image227.Location = New System.Drawing.Point(765, 169)
        Me.Image227.Name = "Image227"
        Me.Image227.Size = New System.Drawing.Size(100, 88)
        Me.Image227.TabIndex = 126
        Me.Image227.TabStop = False
        '
        'Image1
        '
        Me.Image1.Cursor = System.Windows.Forms.Cursors.Default
        Me.Image1.Image = CType(resources.GetObject("Image1.Image"), System.Drawing.Image)
        Me.Image1.Location = New System.Drawing.Point(-2, -2)
        Me.Image1.Name = "Image1"
        Me.Image1.Size = New System.Drawing.Size(100, 88)
        Me.Image1.TabIndex = 127
        Me.Image1.TabStop = False
        '
        'Image201
        '
        Me.Image201.Cursor = System.Windows.Forms.Cursors.Default
        Me.Image201.Image = CType(resources.GetObject("Image201.Image"), System.Drawing.Image)
        Me.Image201.Location = New System.Drawing.Point(-2, -2)
        Me.Image201.Name = "Image201"
        Me.Image201.Size = New System.Drawing.Size(100, 88)
        Me.Image201.TabIndex = 128
        Me.Image201.TabStop = False
        '
        'Image41
        '
        Me.Image41.Cursor = System.Windows.Forms.Cursors.Default
        Me.Image41.Image = CType(resources.GetObject("Image41.Image"), System.Drawing.Image)
        Me.Image41.Location = New System.Drawing.Point(392, 338)
        Me.Image41.Name = "Image41"
        Me.Image41.Size = New System.Drawing.Size(100, 88)
        Me.Image41.TabIndex = 129
        Me.Image41.TabStop = False
        '
        'Image246
        '
        Me.Image246.Cursor = System.Windows.Forms.Cursors.Default
        Me.Image246.Image = CType(resources.GetObject("Image246.Image"), System.Drawing.Image)
        Me.Image246.Location = New System.Drawing.Point(-2, 423)
        Me.Image246.Name = "Image246"
        Me.Image246.Size = New System.Drawing.Size(100, 88)
        Me.Image246.TabIndex = 130
        Me.Image246.TabStop = False
        '
        'Image209
        '
        Me.Image209.Cursor = System.Windows.Forms.Cursors.Default
        Me.Image209.Image = CType(resources.GetObject("Image209.Image"), System.Drawing.Image)
        Me.Image209.Location = New System.Drawing.Point(765, -2)
        Me.Image209.Name = "Image209"
        Me.Image209.Size = New System.Drawing.Size(100, 88)
        Me.Image209.TabIndex = 131
        Me.Image209.TabStop = False
        '
        'Image202
        '
        Me.Image202.Cursor = System.Windows.Forms.Cursors.Default
        Me.Image202.Image = CType(resources.GetObject("Image202.Image"), System.Drawing.Image)
        Me.Image202.Location = New System.Drawing.Point(97, -2)
        Me.Image202.Name = "Image202"
        Me.Image202.Size = New System.Drawing.Size(100, 88)
        Me.Image202.TabIndex = 132
        Me.Image202.TabStop = False
        '
        'Image203
        '
        Me.Image203.Cursor = System.Windows.Forms.Cursors.Default
        Me.Image203.Image = CType(resources.GetObject("Image203.Image"), System.Drawing.Image)
        Me.Image203.Location = New System.Drawing.Point(196, -2)
        Me.Image203.Name = "Image203"
        Me.Image203.Size = New System.Drawing.Size(100, 88)
        Me.Image203.TabIndex = 133
        Me.Image203.TabStop = False
        '
        'Image204
        '
        Me.Image204.Cursor = System.Windows.Forms.Cursors.Default
        Me.Image204.Image = CType(resources.GetObject("Image204.Image"), System.Drawing.Image)
        Me.Image204.Location = New System.Drawing.Point(292, -2)
        Me.Image204.Name = "Image204"
        Me.Image204.Size = New System.Drawing.Size(100, 88)
        Me.Image204.TabIndex = 134
        Me.Image204.TabStop = False
        '
        'Image205
        '
        Me.Image205.Cursor = System.Windows.Forms.Cursors.Default
        Me.Image205.Image = CType(resources.GetObject("Image205.Image"), System.Drawing.Image)
        Me.Image205.Location = New System.Drawing.Point(392, -2)
        Me.Image205.Name = "Image205"
        Me.Image205.Size = New System.Drawing.Size(100, 88)
        Me.Image205.TabIndex = 135
        Me.Image205.TabStop = False
        '
        'Image206
        '
        Me.Image206.Cursor = System.Windows.Forms.Cursors.Default
        Me.Image206.Image = CType(resources.GetObject("Image206.Image"), System.Drawing.Image)
        Me.Image206.Location = New System.Drawing.Point(484, -2)
        Me.Image206.Name = "Image206"
        Me.Image206.Size = New System.Drawing.Size(100, 88)
        Me.Image206.TabIndex = 136
        Me.Image206.TabStop = False
        '
        'Image207
        '
        Me.Image207.Cursor = System.Windows.Forms.Cursors.Default
        Me.Image207.Image = CType(resources.GetObject("Image207.Image"), System.Drawing.Image)
        Me.Image207.Location = New System.Drawing.Point(576, -2)
        Me.Image207.Name = "Image207"
        Me.Image207.Size = New System.Drawing.Size(100, 88)
        Me.Image207.TabIndex = 137
        Me.Image207.TabStop = False
        '
        'Image208
        '
        Me.Image208.Cursor = System.Windows.Forms.Cursors.Default
        Me.Image208.Image = CType(resources.GetObject("Image208.Image"), System.Drawing.Image)
        Me.Image208.Location = New System.Drawing.Point(674, -2)
        Me.Image208.Name = "Image208"
        Me.Image208.Size = New System.Drawing.Size(100, 88)
        Me.Image208.TabIndex = 138
        Me.Image208.TabStop = False
        '
        'Image210
        '
        Me.Image210.Cursor = System.Windows.Forms.Cursors.Default
        Me.Image210.Image = CType(resources.GetObject("Image210.Image"), System.Drawing.Image)
        Me.Image210.Location = New System.Drawing.Point(-2, 82)
        Me.Image210.Name = "Image210"
        Me.Image210.Size = New System.Drawing.Size(100, 88)
        Me.Image210.TabIndex = 139
        Me.Image210.TabStop = False
        '
        'Image219
        '
        Me.Image219.Cursor = System.Windows.Forms.Cursors.Default
        Me.Image219.Image = CType(resources.GetObject("Image219.Image"), System.Drawing.Image)
        Me.Image219.Location = New System.Drawing.Point(-2, 169)
        Me.Image219.Name = "Image219"
        Me.Image219.Size = New System.Drawing.Size(100, 88)
        Me.Image219.TabIndex = 140
        Me.Image219.TabStop = False
        '
        'Image228
        '
        Me.Image228.Cursor = System.Windows.Forms.Cursors.Default
        Me.Image228.Image = CType(resources.GetObject("Image228.Image"), System.Drawing.Image)
        Me.Image228.Location = New System.Drawing.Point(-2, 254)
        Me.Image228.Name = "Image228"
        Me.Image228.Size = New System.Drawing.Size(100, 88)
        Me.Image228.TabIndex = 141
        Me.Image228.TabStop = False
        '
        'Image237
        '
        Me.Image237.Cursor = System.Windows.Forms.Cursors.Default
        Me.Image237.Image = CType(resources.GetObject("Image237.Image"), System.Drawing.Image)
        Me.Image237.Location = New System.Drawing.Point(-2, 338)
        Me.Image237.Name = "Image237"
        Me.Image237.Size = New System.Drawing.Size(100, 88)
        Me.Image237.TabIndex = 142
        Me.Image237.TabStop = False
        '
        'Image220
        '
        Me.Image220.Cursor = System.Windows.Forms.Cursors.Default
        Me.Image220.Image = CType(resources.GetObject("Image220.Image"), System.Drawing.Image)
        Me.Image220.Location = New System.Drawing.Point(97, 169)
        Me.Image220.Name = "Image220"
        Me.Image220.Size = New System.Drawing.Size(100, 88)
        Me.Image220.TabIndex = 143
        Me.Image220.TabStop = False
        '
        'Image229
        '
        Me.Image229.Cursor = System.Windows.Forms.Cursors.Default
        Me.Image229.Image = CType(resources.GetObject("Image229.Image"), System.Drawing.Image)
        Me.Image229.Location = New System.Drawing.Point(97, 254)
        Me.Image229.Name = "Image229"
        Me.Image229.Size = New System.Drawing.Size(100, 88)
        Me.Image229.TabIndex = 144
        Me.Image229.TabStop = False
        '
        'Image238
        '
        Me.Image238.Cursor = System.Windows.Forms.Cursors.Default
        Me.Image238.Image = CType(resources.GetObject("Image238.Image"), System.Drawing.Image)
        Me.Image238.Location = New System.Drawing.Point(97, 338)
        Me.Image238.Name = "Image238"
        Me.Image238.Size = New System.Drawing.Size(100, 88)
        Me.Image238.TabIndex = 145
        Me.Image238.TabStop = False
        '
        'Image247
        '
        Me.Image247.Cursor = System.Windows.Forms.Cursors.Default
        Me.Image247.Image = CType(resources.GetObject("Image247.Image"), System.Drawing.Image)
        Me.Image247.Location = New System.Drawing.Point(97, 423)
        Me.Image247.Name = "Image247"
        Me.Image247.Size = New System.Drawing.Size(100, 88)
        Me.Image247.TabIndex = 146
        Me.Image247.TabStop = False
        '
        'Image212
        '
        Me.Image212.Cursor = System.Windows.Forms.Cursors.Default
        Me.Image212.Image = CType(resources.GetObject("Image212.Image"), System.Drawing.Image)
        Me.Image212.Location = New System.Drawing.Point(196, 82)
        Me.Image212.Name = "Image212"
        Me.Image212.Size = New System.Drawing.Size(100, 88)
        Me.Image212.TabIndex = 147
        Me.Image212.TabStop = False
        '
        'Image230
        '
        Me.Image230.Cursor = System.Windows.Forms.Cursors.Default
        Me.Image230.Image = CType(resources.GetObject("Image230.Image"), System.Drawing.Image)
        Me.Image230.Location = New System.Drawing.Point(196, 254)
        Me.Image230.Name = "Image230"
        Me.Image230.Size = New System.Drawing.Size(100, 88)
        Me.Image230.TabIndex = 148
        Me.Image230.TabStop = False
        '
        'Image239
        '
        Me.Image239.Cursor = System.Windows.Forms.Cursors.Default
        Me.Image239.Image = CType(resources.GetObject("Image239.Image"), System.Drawing.Image)
        Me.Image239.Location = New System.Drawing.Point(196, 338)
        Me.Image239.Name = "Image239"
        Me.Image239.Size = New System.Drawing.Size(100, 88)
        Me.Image239.TabIndex = 149
        Me.Image239.TabStop = False
        '
        'Image248
        '
        Me.Image248.Cursor = System.Windows.Forms.Cursors.Default
        Me.Image248.Image = CType(resources.GetObject("Image248.Image"), System.Drawing.Image)
        Me.Image248.Location = New System.Drawing.Point(196, 423)
        Me.Image248.Name = "Image248"
        Me.Image248.Size = New System.Drawing.Size(100, 88)
        Me.Image248.TabIndex = 150
        Me.Image248.TabStop = False
        '
        'Image249
        '
        Me.Image249.Cursor = System.Windows.Forms.Cursors.Default
        Me.Image249.Image = CType(resources.GetObject("Image249.Image"), System.Drawing.Image)
        Me.Image249.Location = New System.Drawing.Point(292, 423)
        Me.Image249.Name = "Image249"
        Me.Image249.Size = New System.Drawing.Size(100, 88)
        Me.Image249.TabIndex = 151
        Me.Image249.TabStop = False
        '
        'Image222
        '
        Me.Image222.Cursor = System.Windows.Forms.Cursors.Default
        Me.Image222.Image = CType(resources.GetObject("Image222.Image"), System.Drawing.Image)
        Me.Image222.Location = New System.Drawing.Point(292, 169)
        Me.Image222.Name = "Image222"
        Me.Image222.Size = New System.Drawing.Size(100, 88)
        Me.Image222.TabIndex = 152
        Me.Image222.TabStop = False
        '
        'Image240
        '
        Me.Image240.Cursor = System.Windows.Forms.Cursors.Default
        Me.Image240.Image = CType(resources.GetObject("Image240.Image"), System.Drawing.Image)
        Me.Image240.Location = New System.Drawing.Point(292, 338)
        Me.Image240.Name = "Image240"
        Me.Image240.Size = New System.Drawing.Size(100, 88)
        Me.Image240.TabIndex = 153
        Me.Image240.TabStop = False
        '
        'Image214
        '
        Me.Image214.Cursor = System.Windows.Forms.Cursors.Default
        Me.Image214.Image = CType(resources.GetObject("Image214.Image"), System.Drawing.Image)
        Me.Image214.Location = New System.Drawing.Point(392, 82)
        Me.Image214.Name = "Image214"
        Me.Image214.Size = New System.Drawing.Size(100, 88)
        Me.Image214.TabIndex = 154
        Me.Image214.TabStop = False
        '
        'Image223
        '
        Me.Image223.Cursor = System.Windows.Forms.Cursors.Default
        Me.Image223.Image = CType(resources.GetObject("Image223.Image"), System.Drawing.Image)
        Me.Image223.Location = New System.Drawing.Point(392, 169)
        Me.Image223.Name = "Image223"
        Me.Image223.Size = New System.Drawing.Size(100, 88)
        Me.Image223.TabIndex = 155
        Me.Image223.TabStop = False
        '
        'Image232
        '
        Me.Image232.Cursor = System.Windows.Forms.Cursors.Default
        Me.Image232.Image = CType(resources.GetObject("Image232.Image"), System.Drawing.Image)
        Me.Image232.Location = New System.Drawing.Point(392, 254)
        Me.Image232.Name = "Image232"
        Me.Image232.Size = New System.Drawing.Size(100, 88)
        Me.Image232.TabIndex = 156
        Me.Image232.TabStop = False
        '
        'Image250
        '
        Me.Image250.Cursor = System.Windows.Forms.Cursors.Default
        Me.Image250.Image = CType(resources.GetObject("Image250.Image"), System.Drawing.Image)
        Me.Image250.Location = New System.Drawing.Point(392, 423)
        Me.Image250.Name = "Image250"
        Me.Image250.Size = New System.Drawing.Size(100, 88)
        Me.Image250.TabIndex = 157
        Me.Image250.TabStop = False
        '
        'Image233
        '
        Me.Image233.Cursor = System.Windows.Forms.Cursors.Default
        Me.Image233.Image = CType(resources.GetObject("Image233.Image"), System.Drawing.Image)
        Me.Image233.Location = New System.Drawing.Point(484, 254)
        Me.Image233.Name = "Image233"
        Me.Image233.Size = New System.Drawing.Size(100, 88)
        Me.Image233.TabIndex = 158
        Me.Image233.TabStop = False
        '
        'Image224
        '
        Me.Image224.Cursor = System.Windows.Forms.Cursors.Default
        Me.Image224.Image = CType(resources.GetObject("Image224.Image"), System.Drawing.Image)
        Me.Image224.Location = New System.Drawing.Point(484, 169)
        Me.Image224.Name = "Image224"
        Me.Image224.Size = New System.Drawing.Size(100, 88)
        Me.Image224.TabIndex = 159
        Me.Image224.TabStop = False
        '
        'Image215
        '
        Me.Image215.Cursor = System.Windows.Forms.Cursors.Default
        Me.Image215.Image = CType(resources.GetObject("Image215.Image"), System.Drawing.Image)
        Me.Image215.Location = New System.Drawing.Point(484, 82)
        Me.Image215.Name = "Image215"
        Me.Image215.Size = New System.Drawing.Size(100, 88)
        Me.Image215.TabIndex = 160
        Me.Image215.TabStop = False
        '
        'Image216
        '
        Me.Image216.Cursor = System.Windows.Forms.Cursors.Default
        Me.Image216.Image = CType(resources.GetObject("Image216.Image"), System.Drawing.Image)
        Me.Image216.Location = New System.Drawing.Point(576, 82)
        Me.Image216.Name = "Image216"
        Me.Image216.Size = New System.Drawing.Size(100, 88)
        Me.Image216.TabIndex = 161
        Me.Image216.TabStop = False
        '
        'Image225
        '
        Me.Image225.Cursor = System.Windows.Forms.Cursors.Default
        Me.Image225.Image = CType(resources.GetObject("Image225.Image"), System.Drawing.Image)
        Me.Image225.Location = New System.Drawing.Point(576, 169)
        Me.Image225.Name = "Image225"
        Me.Image225.Size = New System.Drawing.Size(100, 88)
        Me.Image225.TabIndex = 162
        Me.Image225.TabStop = False
        '
        'Image234
        '
        Me.Image234.Cursor = System.Windows.Forms.Cursors.Default
        Me.Image234.Image = CType(resources.GetObject("Image234.Image"), System.Drawing.Image)
        Me.Image234.Location = New System.Drawing.Point(576, 254)
        Me.Image234.Name = "Image234"
        Me.Image234.Size = New System.Drawing.Size(100, 88)
        Me.Image234.TabIndex = 163
        Me.Image234.TabStop = False
        '
        'Image252
        '
        Me.Image252.Cursor = System.Windows.Forms.Cursors.Default
        Me.Image252.Image = CType(resources.GetObject("Image252.Image"), System.Drawing.Image)
        Me.Image252.Location = New System.Drawing.Point(576, 423)
        Me.Image252.Name = "Image252"
        Me.Image252.Size = New System.Drawing.Size(100, 88)
        Me.Image252.TabIndex = 164
        Me.Image252.TabStop = False
        '
        'Image217
        '
        Me.Image217.Cursor = System.Windows.Forms.Cursors.Default
        Me.Image217.Image = CType(resources.GetObject("Image217.Image"), System.Drawing.Image)
        Me.Image217.Location = New System.Drawing.Point(674, 82)
        Me.Image217.Name = "Image217"
        Me.Image217.Size = New System.Drawing.Size(100, 88)
        Me.Image217.TabIndex = 165
        Me.Image217.TabStop = False
        '
        'Image226
        '
        Me.Image226.Cursor = System.Windows.Forms.Cursors.Default
        Me.Image226.Image = CType(resources.GetObject("Image226.Image"), System.Drawing.Image)
        Me.Image226.Location = New System.Drawing.Point(674, 169)
        Me.Image226.Name = "Image226"
        Me.Image226.Size = New System.Drawing.Size(100, 88)
        Me.Image226.TabIndex = 166
        Me.Image226.TabStop = False
        '
        'Image244
        '
        Me.Image244.Cursor = System.Windows.Forms.Cursors.Default
        Me.Image244.Image = CType(resources.GetObject("Image244.Image"), System.Drawing.Image)
        Me.Image244.Location = New System.Drawing.Point(674, 338)
        Me.Image244.Name = "Image244"
        Me.Image244.Size = New System.Drawing.Size(100, 88)
        Me.Image244.TabIndex = 167
        Me.Image244.TabStop = False
        '
        'Image253
        '
        Me.Image253.Cursor = System.Windows.Forms.Cursors.Default
        Me.Image253.Image = CType(resources.GetObject("Image253.Image"), System.Drawing.Image)
        Me.Image253.Location = New System.Drawing.Point(674, 423)
        Me.Image253.Name = "Image253"
        Me.Image253.Size = New System.Drawing.Size(100, 88)
        Me.Image253.TabIndex = 168
        Me.Image253.TabStop = False
        '
        'Image218
        '
        Me.Image218.Cursor = System.Windows.Forms.Cursors.Default
        Me.Image218.Image = CType(resources.GetObject("Image218.Image"), System.Drawing.Image)
        Me.Image218.Location = New System.Drawing.Point(765, 82)
        Me.Image218.Name = "Image218"
        Me.Image218.Size = New System.Drawing.Size(100, 88)
        Me.Image218.TabIndex = 169
        Me.Image218.TabStop = False
        '
        'Image236
        '
        Me.Image236.Cursor = System.Windows.Forms.Cursors.Default
        Me.Image236.Image = CType(resources.GetObject("Image236.Image"), System.Drawing.Image)
        Me.Image236.Location = New System.Drawing.Point(765, 254)
        Me.Image236.Name = "Image236"
        Me.Image236.Size = New System.Drawing.Size(100, 88)
        Me.Image236.TabIndex = 170
        Me.Image236.TabStop = False
        '
        'Image245
        '
        Me.Image245.Cursor = System.Windows.Forms.Cursors.Default
        Me.Image245.Image = CType(resources.GetObject("Image245.Image"), System.Drawing.Image)
        Me.Image245.Location = New System.Drawing.Point(765, 338)
        Me.Image245.Name = "Image245"
        Me.Image245.Size = New System.Drawing.Size(100, 88)
        Me.Image245.TabIndex = 171
        Me.Image245.TabStop = False
        '
        'Image242
        '
        Me.Image242.Cursor = System.Windows.Forms.Cursors.Default
        Me.Image242.Image = CType(resources.GetObject("Image242.Image"), System.Drawing.Image)
        Me.Image242.Location = New System.Drawing.Point(484, 338)
        Me.Image242.Name = "Image242"
        Me.Image242.Size = New System.Drawing.Size(100, 88)
        Me.Image242.TabIndex = 172
        Me.Image242.TabStop = False
        '
        'Image13
        '
        Me.Image13.Cursor = System.Windows.Forms.Cursors.Default
        Me.Image13.Image = CType(resources.GetObject("Image13.Image"), System.Drawing.Image)
        Me.Image13.Location = New System.Drawing.Point(292, 82)
        Me.Image13.Name = "Image13"
        Me.Image13.Size = New System.Drawing.Size(100, 88)
        Me.Image13.TabIndex = 173
        Me.Image13.TabStop = False
        '
        'Image54
        '
        Me.Image54.Cursor = System.Windows.Forms.Cursors.Default
        Me.Image54.Image = CType(resources.GetObject("Image54.Image"), System.Drawing.Image)
        Me.Image54.Location = New System.Drawing.Point(765, 423)
        Me.Image54.Name = "Image54"
        Me.Image54.Size = New System.Drawing.Size(100, 88)
        Me.Image54.TabIndex = 174
        Me.Image54.TabStop = False
        '
        'Image21
        '
        Me.Image21.Cursor = System.Windows.Forms.Cursors.Default
        Me.Image21.Image = CType(resources.GetObject("Image21.Image"), System.Drawing.Image)
        Me.Image21.Location = New System.Drawing.Point(196, 169)
        Me.Image21.Name = "Image21"
        Me.Image21.Size = New System.Drawing.Size(100, 88)
        Me.Image21.TabIndex = 175
        Me.Image21.TabStop = False
        '
        'Image241
        '
        Me.Image241.Cursor = System.Windows.Forms.Cursors.Default
        Me.Image241.Image = CType(resources.GetObject("Image241.Image"), System.Drawing.Image)
        Me.Image241.Location = New System.Drawing.Point(392, 338)
        Me.Image241.Name = "Image241"
        Me.Image241.Size = New System.Drawing.Size(100, 88)
        Me.Image241.TabIndex = 176
        Me.Image241.TabStop = False
        '
        'Image254
        '
        Me.Image254.Cursor = System.Windows.Forms.Cursors.Default
        Me.Image254.Image = CType(resources.GetObject("Image254.Image"), System.Drawing.Image)
        Me.Image254.Location = New System.Drawing.Point(765, 423)
        Me.Image254.Name = "Image254"
        Me.Image254.Size = New System.Drawing.Size(100, 88)
        Me.Image254.TabIndex = 177
        Me.Image254.TabStop = False
        '
        'Image213
        '
        Me.Image213.Cursor = System.Windows.Forms.Cursors.Default
        Me.Image213.Image = CType(resources.GetObject("Image213.Image"), System.Drawing.Image)
        Me.Image213.Location = New System.Drawing.Point(292, 82)
        Me.Image213.Name = "Image213"
        Me.Image213.Size = New System.Drawing.Size(100, 88)
        Me.Image213.TabIndex = 178
        Me.Image213.TabStop = False
        '
        'Image221
        '
        Me.Image221.Cursor = System.Windows.Forms.Cursors.Default
        Me.Image221.Image = CType(resources.GetObject("Image221.Image"), System.Drawing.Image)
        Me.Image221.Location = New System.Drawing.Point(196, 169)
        Me.Image221.Name = "Image221"
        Me.Image221.Size = New System.Drawing.Size(100, 88)
        Me.Image221.TabIndex = 179
        Me.Image221.TabStop = False
        '
        'Image165
        '
        Me.Image165.Cursor = System.Windows.Forms.Cursors.Default
        Me.Image165.Image = CType(resources.GetObject("Image165.Image"), System.Drawing.Image)
        Me.Image165.Location = New System.Drawing.Point(564, 506)
        Me.Image165.Name = "Image165"
        Me.Image165.Size = New System.Drawing.Size(57, 129)
        Me.Image165.TabIndex = 180
        Me.Image165.TabStop = False
        Me.Image165.Visible = False
        '
        'Image160
        '
        Me.Image160.Cursor = System.Windows.Forms.Cursors.Default
        Me.Image160.Image = CType(resources.GetObject("Image160.Image"), System.Drawing.Image)
        Me.Image160.Location = New System.Drawing.Point(284, 506)
        Me.Image160.Name = "Image160"
        Me.Image160.Size = New System.Drawing.Size(58, 129)
        Me.Image160.TabIndex = 181
        Me.Image160.TabStop = False
        Me.Image160.Visible = False
        '
        'Image159
        '
        Me.Image159.Cursor = System.Windows.Forms.Cursors.Default
        Me.Image159.Image = CType(resources.GetObject("Image159.Image"), System.Drawing.Image)
        Me.Image159.Location = New System.Drawing.Point(228, 506)
        Me.Image159.Name = "Image159"
        Me.Image159.Size = New System.Drawing.Size(56, 129)
        Me.Image159.TabIndex = 182
        Me.Image159.TabStop = False
        Me.Image159.Visible = False
        '
        'Image162
        '
        Me.Image162.Cursor = System.Windows.Forms.Cursors.Default
        Me.Image162.Image = CType(resources.GetObject("Image162.Image"), System.Drawing.Image)
        Me.Image162.Location = New System.Drawing.Point(396, 506)
        Me.Image162.Name = "Image162"
        Me.Image162.Size = New System.Drawing.Size(57, 129)
        Me.Image162.TabIndex = 183
        Me.Image162.TabStop = False
        Me.Image162.Visible = False
        '
        'Image163
        '
        Me.Image163.Cursor = System.Windows.Forms.Cursors.Default
        Me.Image163.Image = CType(resources.GetObject("Image163.Image"), System.Drawing.Image)
        Me.Image163.Location = New System.Drawing.Point(452, 506)
        Me.Image163.Name = "Image163"
        Me.Image163.Size = New System.Drawing.Size(58, 129)
        Me.Image163.TabIndex = 184
        Me.Image163.TabStop = False
        Me.Image163.Visible = False
        '
        'Image164
        '
        Me.Image164.Cursor = System.Windows.Forms.Cursors.Default
        Me.Image164.Image = CType(resources.GetObject("Image164.Image"), System.Drawing.Image)
        Me.Image164.Location = New System.Drawing.Point(508, 506)
        Me.Image164.Name = "Image164"
        Me.Image164.Size = New System.Drawing.Size(60, 129)
        Me.Image164.TabIndex = 185
        Me.Image164.TabStop = False
        Me.Image164.Visible = False
        '
        'Image166
        '
        Me.Image166.Cursor = System.Windows.Forms.Cursors.Default
        Me.Image166.Image = CType(resources.GetObject("Image166.Image"), System.Drawing.Image)
        Me.Image166.Location = New System.Drawing.Point(620, 506)
        Me.Image166.Name = "Image166"
        Me.Image166.Size = New System.Drawing.Size(77, 129)
        Me.Image166.TabIndex = 186
        Me.Image166.TabStop = False
        Me.Image166.Visible = False
        '
        'Image66
        '
        Me.Image66.Cursor = System.Windows.Forms.Cursors.Default
        Me.Image66.Image = CType(resources.GetObject("Image66.Image"), System.Drawing.Image)
        Me.Image66.Location = New System.Drawing.Point(620, 506)
        Me.Image66.Name = "Image66"
        Me.Image66.Size = New System.Drawing.Size(77, 129)
        Me.Image66.TabIndex = 187
        Me.Image66.TabStop = False
        '
        'Image65
        '
        Me.Image65.Cursor = System.Windows.Forms.Cursors.Default
        Me.Image65.Image = CType(resources.GetObject("Image65.Image"), System.Drawing.Image)
        Me.Image65.Location = New System.Drawing.Point(564, 506)
        Me.Image65.Name = "Image65"
        Me.Image65.Size = New System.Drawing.Size(57, 129)
        Me.Image65.TabIndex = 188
        Me.Image65.TabStop = False
        '
        'Image64
        '
        Me.Image64.Cursor = System.Windows.Forms.Cursors.Default
        Me.Image64.Image = CType(resources.GetObject("Image64.Image"), System.Drawing.Image)
        Me.Image64.Location = New System.Drawing.Point(508, 506)
        Me.Image64.Name = "Image64"
        Me.Image64.Size = New System.Drawing.Size(60, 129)
        Me.Image64.TabIndex = 189
        Me.Image64.TabStop = False
        '
        'Image63
        '
        Me.Image63.Cursor = System.Windows.Forms.Cursors.Default
        Me.Image63.Image = CType(resources.GetObject("Image63.Image"), System.Drawing.Image)
        Me.Image63.Location = New System.Drawing.Point(452, 506)
        Me.Image63.Name = "Image63"
        Me.Image63.Size = New System.Drawing.Size(58, 129)
        Me.Image63.TabIndex = 190
        Me.Image63.TabStop = False
        '
        'Image62
        '
        Me.Image62.Cursor = System.Windows.Forms.Cursors.Default
        Me.Image62.Image = CType(resources.GetObject("Image62.Image"), System.Drawing.Image)
        Me.Image62.Location = New System.Drawing.Point(396, 506)
        Me.Image62.Name = "Image62"
        Me.Image62.Size = New System.Drawing.Size(57, 129)
        Me.Image62.TabIndex = 191
        Me.Image62.TabStop = False
        '
        'Image60
        '
        Me.Image60.Cursor = System.Windows.Forms.Cursors.Default
        Me.Image60.Image = CType(resources.GetObject("Image60.Image"), System.Drawing.Image)
        Me.Image60.Location = New System.Drawing.Point(284, 506)
        Me.Image60.Name = "Image60"
        Me.Image60.Size = New System.Drawing.Size(58, 129)
        Me.Image60.TabIndex = 192
        Me.Image60.TabStop = False
        '
        'Image59
        '
        Me.Image59.Cursor = System.Windows.Forms.Cursors.Default
        Me.Image59.Image = CType(resources.GetObject("Image59.Image"), System.Drawing.Image)
        Me.Image59.Location = New System.Drawing.Point(228, 506)
        Me.Image59.Name = "Image59"
        Me.Image59.Size = New System.Drawing.Size(56, 129)
        Me.Image59.TabIndex = 193
        Me.Image59.TabStop = False
        '
        'Image158
        '
        Me.Image158.Cursor = System.Windows.Forms.Cursors.Default
        Me.Image158.Image = CType(resources.GetObject("Image158.Image"), System.Drawing.Image)
        Me.Image158.Location = New System.Drawing.Point(172, 506)
        Me.Image158.Name = "Image158"
        Me.Image158.Size = New System.Drawing.Size(59, 129)
        Me.Image158.TabIndex = 194
        Me.Image158.TabStop = False
        Me.Image158.Visible = False
        '
        'Image161
        '
        Me.Image161.Cursor = System.Windows.Forms.Cursors.Default
        Me.Image161.Image = CType(resources.GetObject("Image161.Image"), System.Drawing.Image)
        Me.Image161.Location = New System.Drawing.Point(340, 506)
        Me.Image161.Name = "Image161"
        Me.Image161.Size = New System.Drawing.Size(61, 129)
        Me.Image161.TabIndex = 195
        Me.Image161.TabStop = False
        Me.Image161.Visible = False
        '
        'Image61
        '
        Me.Image61.Cursor = System.Windows.Forms.Cursors.Default
        Me.Image61.Image = CType(resources.GetObject("Image61.Image"), System.Drawing.Image)
        Me.Image61.Location = New System.Drawing.Point(340, 506)
        Me.Image61.Name = "Image61"
        Me.Image61.Size = New System.Drawing.Size(61, 129)
        Me.Image61.TabIndex = 196
        Me.Image61.TabStop = False
        '
        'Image155
        '
        Me.Image155.Cursor = System.Windows.Forms.Cursors.Default
        Me.Image155.Image = CType(resources.GetObject("Image155.Image"), System.Drawing.Image)
        Me.Image155.Location = New System.Drawing.Point(-20, 506)
        Me.Image155.Name = "Image155"
        Me.Image155.Size = New System.Drawing.Size(82, 129)
        Me.Image155.TabIndex = 201
        Me.Image155.TabStop = False
        Me.Image155.Visible = False
        '
        'Image55
        '
        Me.Image55.Cursor = System.Windows.Forms.Cursors.Default
        Me.Image55.Image = CType(resources.GetObject("Image55.Image"), System.Drawing.Image)
        Me.Image55.Location = New System.Drawing.Point(-20, 506)
        Me.Image55.Name = "Image55"
        Me.Image55.Size = New System.Drawing.Size(82, 129)
        Me.Image55.TabIndex = 202
        Me.Image55.TabStop = False
        '
        'Image156
        '
        Me.Image156.Cursor = System.Windows.Forms.Cursors.Default
        Me.Image156.Image = CType(resources.GetObject("Image156.Image"), System.Drawing.Image)
        Me.Image156.Location = New System.Drawing.Point(60, 506)
        Me.Image156.Name = "Image156"
        Me.Image156.Size = New System.Drawing.Size(57, 129)
        Me.Image156.TabIndex = 203
        Me.Image156.TabStop = False
        Me.Image156.Visible = False
        '
        'Image157
        '
        Me.Image157.Cursor = System.Windows.Forms.Cursors.Default
        Me.Image157.Image = CType(resources.GetObject("Image157.Image"), System.Drawing.Image)
        Me.Image157.Location = New System.Drawing.Point(116, 506)
        Me.Image157.Name = "Image157"
        Me.Image157.Size = New System.Drawing.Size(61, 129)
        Me.Image157.TabIndex = 204
        Me.Image157.TabStop = False
        Me.Image157.Visible = False
        '
        'Image56
        '
        Me.Image56.Cursor = System.Windows.Forms.Cursors.Default
        Me.Image56.Image = CType(resources.GetObject("Image56.Image"), System.Drawing.Image)
        Me.Image56.Location = New System.Drawing.Point(60, 506)
        Me.Image56.Name = "Image56"
        Me.Image56.Size = New System.Drawing.Size(57, 129)
        Me.Image56.TabIndex = 205
        Me.Image56.TabStop = False
        '
        'Image57
        '
        Me.Image57.Cursor = System.Windows.Forms.Cursors.Default
        Me.Image57.Image = CType(resources.GetObject("Image57.Image"), System.Drawing.Image)
        Me.Image57.Location = New System.Drawing.Point(116, 506)
        Me.Image57.Name = "Image57"
        Me.Image57.Size = New System.Drawing.Size(61, 129)
        Me.Image57.TabIndex = 206
        Me.Image57.TabStop = False
        '
        'Image58
        '
        Me.Image58.Cursor = System.Windows.Forms.Cursors.Default
        Me.Image58.Image = CType(resources.GetObject("Image58.Image"), System.Drawing.Image)
        Me.Image58.Location = New System.Drawing.Point(172, 506)
        Me.Image58.Name = "Image58"
        Me.Image58.Size = New System.Drawing.Size(59, 129)
        Me.Image58.TabIndex = 207
        Me.Image58.TabStop = False
        '
        'Button3
        '
        Me.Button3.BackgroundImage = CType(resources.GetObject("Button3.BackgroundImage"), System.Drawing.Image)
        Me.Button3.FlatAppearance.BorderSize = 0
        Me.Button3.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Button3.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button3.ForeColor = System.Drawing.Color.White
        Me.Button3.Location = New System.Drawing.Point(715, 532)
        Me.Button3.Name = "Button3"
        Me.Button3.Size = New System.Drawing.Size(76, 91)
        Me.Button3.TabIndex = 208
        Me.Button3.Text = "More Table/Bar Orders"
        Me.Button3.UseVisualStyleBackColor = True
        '
        'Button17
        '
        Me.Button17.BackgroundImage = CType(resources.GetObject("Button17.BackgroundImage"), System.Drawing.Image)
        Me.Button17.FlatAppearance.BorderColor = System.Drawing.Color.White
        Me.Button17.FlatAppearance.BorderSize = 0
        Me.Button17.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Button17.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button17.ForeColor = System.Drawing.Color.White
        Me.Button17.Location = New System.Drawing.Point(927, 514)
        Me.Button17.Name = "Button17"
        Me.Button17.Size = New System.Drawing.Size(71, 60)
        Me.Button17.TabIndex = 209
        Me.Button17.Text = "Main Menu"
        Me.Button17.UseVisualStyleBackColor = True
        '
        'PictureBox5
        '
        Me.PictureBox5.Image = CType(resources.GetObject("PictureBox5.Image"), System.Drawing.Image)
        Me.PictureBox5.Location = New System.Drawing.Point(913, 306)
        Me.PictureBox5.Name = "PictureBox5"
        Me.PictureBox5.Size = New System.Drawing.Size(58, 56)
        Me.PictureBox5.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PictureBox5.TabIndex = 219
        Me.PictureBox5.TabStop = False
        Me.PictureBox5.Visible = False
        '
        'Form51
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 14.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.None
        Me.BackColor = System.Drawing.Color.FromArgb(CType(CType(229, Byte), Integer), CType(CType(236, Byte), Integer), CType(CType(244, Byte), Integer))
        Me.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.ClientSize = New System.Drawing.Size(1016, 635)
        Me.ControlBox = False
        Me.Controls.Add(Me.PictureBox5)
        Me.Controls.Add(Me.Label54)
        Me.Controls.Add(Me.Label53)
        Me.Controls.Add(Me.Label52)
        Me.Controls.Add(Me.Label51)
        Me.Controls.Add(Me.Label50)
        Me.Controls.Add(Me.Label49)
        Me.Controls.Add(Me.Label48)
        Me.Controls.Add(Me.Label47)
        Me.Controls.Add(Me.Label46)
        Me.Controls.Add(Me.Image46)
        Me.Controls.Add(Me.Image52)
        Me.Controls.Add(Me.Image51)
        Me.Controls.Add(Me.Image50)
        Me.Controls.Add(Me.Image49)
        Me.Controls.Add(Me.Image48)
        Me.Controls.Add(Me.Image47)
        Me.Controls.Add(Me.Image251)
        Me.Controls.Add(Me.Image246)
        Me.Controls.Add(Me.Image247)
        Me.Controls.Add(Me.Image248)
        Me.Controls.Add(Me.Image249)
        Me.Controls.Add(Me.Image250)
        Me.Controls.Add(Me.Image252)
        Me.Controls.Add(Me.Image54)
        Me.Controls.Add(Me.Image254)
        Me.Controls.Add(Me.Image53)
        Me.Controls.Add(Me.Image253)
        Me.Controls.Add(Me.Label71)
        Me.Controls.Add(Me.Label58)
        Me.Controls.Add(Me.Image158)
        Me.Controls.Add(Me.Image58)
        Me.Controls.Add(Me.Button17)
        Me.Controls.Add(Me.Button3)
        Me.Controls.Add(Me.Label70)
        Me.Controls.Add(Me.Label69)
        Me.Controls.Add(Me.Label66)
        Me.Controls.Add(Me.Label65)
        Me.Controls.Add(Me.Label64)
        Me.Controls.Add(Me.Label63)
        Me.Controls.Add(Me.Label62)
        Me.Controls.Add(Me.Label61)
        Me.Controls.Add(Me.Label60)
        Me.Controls.Add(Me.Label59)
        Me.Controls.Add(Me.Label57)
        Me.Controls.Add(Me.Label56)
        Me.Controls.Add(Me.Label55)
        Me.Controls.Add(Me.Image67)
        Me.Controls.Add(Me.Label9)
        Me.Controls.Add(Me.Label8)
        Me.Controls.Add(Me.Label7)
        Me.Controls.Add(Me.Label6)
        Me.Controls.Add(Me.Label5)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.Label14)
        Me.Controls.Add(Me.Label13)
        Me.Controls.Add(Me.Label12)
        Me.Controls.Add(Me.Label11)
        Me.Controls.Add(Me.Label10)
        Me.Controls.Add(Me.Label45)
        Me.Controls.Add(Me.Label44)
        Me.Controls.Add(Me.Label43)
        Me.Controls.Add(Me.Label42)
        Me.Controls.Add(Me.Label41)
        Me.Controls.Add(Me.Label40)
        Me.Controls.Add(Me.Label39)
        Me.Controls.Add(Me.Label38)
        Me.Controls.Add(Me.Label37)
        Me.Controls.Add(Me.Label36)
        Me.Controls.Add(Me.Label35)
        Me.Controls.Add(Me.Label34)
        Me.Controls.Add(Me.Label33)
        Me.Controls.Add(Me.Label32)
        Me.Controls.Add(Me.Label31)
        Me.Controls.Add(Me.Label30)
        Me.Controls.Add(Me.Label29)
        Me.Controls.Add(Me.Label28)
        Me.Controls.Add(Me.Label27)
        Me.Controls.Add(Me.Label26)
        Me.Controls.Add(Me.Label25)
        Me.Controls.Add(Me.Label24)
        Me.Controls.Add(Me.Label23)
        Me.Controls.Add(Me.Label22)
        Me.Controls.Add(Me.Label21)
        Me.Controls.Add(Me.Label20)
        Me.Controls.Add(Me.Label19)
        Me.Controls.Add(Me.Label18)
        Me.Controls.Add(Me.Label17)
        Me.Controls.Add(Me.Label16)
        Me.Controls.Add(Me.Label15)
        Me.Controls.Add(Me.Image42)
        Me.Controls.Add(Me.Image45)
        Me.Controls.Add(Me.Image36)
        Me.Controls.Add(Me.Image27)
        Me.Controls.Add(Me.Image18)
        Me.Controls.Add(Me.Image44)
        Me.Controls.Add(Me.Image35)
        Me.Controls.Add(Me.Image26)
        Me.Controls.Add(Me.Image17)
        Me.Controls.Add(Me.Image43)
        Me.Controls.Add(Me.Image34)
        Me.Controls.Add(Me.Image25)
        Me.Controls.Add(Me.Image16)
        Me.Controls.Add(Me.Image15)
        Me.Controls.Add(Me.Image24)
        Me.Controls.Add(Me.Image33)
        Me.Controls.Add(Me.Image32)
        Me.Controls.Add(Me.Image23)
        Me.Controls.Add(Me.Image14)
        Me.Controls.Add(Me.Image40)
        Me.Controls.Add(Me.Image31)
        Me.Controls.Add(Me.Image22)
        Me.Controls.Add(Me.Image39)
        Me.Controls.Add(Me.Image30)
        Me.Controls.Add(Me.Image12)
        Me.Controls.Add(Me.Image38)
        Me.Controls.Add(Me.Image29)
        Me.Controls.Add(Me.Image20)
        Me.Controls.Add(Me.Image11)
        Me.Controls.Add(Me.Image37)
        Me.Controls.Add(Me.Image28)
        Me.Controls.Add(Me.Image19)
        Me.Controls.Add(Me.Image10)
        Me.Controls.Add(Me.Image8)
        Me.Controls.Add(Me.Image7)
        Me.Controls.Add(Me.Image6)
        Me.Controls.Add(Me.Image5)
        Me.Controls.Add(Me.Image4)
        Me.Controls.Add(Me.Image3)
        Me.Controls.Add(Me.Image2)
        Me.Controls.Add(Me.Image9)
        Me.Controls.Add(Me.Image211)
        Me.Controls.Add(Me.Image231)
        Me.Controls.Add(Me.Image243)
        Me.Controls.Add(Me.Image235)
        Me.Controls.Add(Me.Image227)
        Me.Controls.Add(Me.Image1)
        Me.Controls.Add(Me.Image201)
        Me.Controls.Add(Me.Image41)
        Me.Controls.Add(Me.Image209)
        Me.Controls.Add(Me.Image202)
        Me.Controls.Add(Me.Image203)
        Me.Controls.Add(Me.Image204)
        Me.Controls.Add(Me.Image205)
        Me.Controls.Add(Me.Image206)
        Me.Controls.Add(Me.Image207)
        Me.Controls.Add(Me.Image208)
        Me.Controls.Add(Me.Image210)
        Me.Controls.Add(Me.Image219)
        Me.Controls.Add(Me.Image228)
        Me.Controls.Add(Me.Image237)
        Me.Controls.Add(Me.Image220)
        Me.Controls.Add(Me.Image229)
        Me.Controls.Add(Me.Image238)
        Me.Controls.Add(Me.Image212)
        Me.Controls.Add(Me.Image230)
        Me.Controls.Add(Me.Image239)
        Me.Controls.Add(Me.Image222)
        Me.Controls.Add(Me.Image240)
        Me.Controls.Add(Me.Image214)
        Me.Controls.Add(Me.Image223)
        Me.Controls.Add(Me.Image232)
        Me.Controls.Add(Me.Image233)
        Me.Controls.Add(Me.Image224)
        Me.Controls.Add(Me.Image215)
        Me.Controls.Add(Me.Image216)
        Me.Controls.Add(Me.Image225)
        Me.Controls.Add(Me.Image234)
        Me.Controls.Add(Me.Image217)
        Me.Controls.Add(Me.Image226)
        Me.Controls.Add(Me.Image244)
        Me.Controls.Add(Me.Image218)
        Me.Controls.Add(Me.Image236)
        Me.Controls.Add(Me.Image245)
        Me.Controls.Add(Me.Image242)
        Me.Controls.Add(Me.Image13)
        Me.Controls.Add(Me.Image21)
        Me.Controls.Add(Me.Image241)
        Me.Controls.Add(Me.Image213)
        Me.Controls.Add(Me.Image221)
        Me.Controls.Add(Me.Image165)
        Me.Controls.Add(Me.Image160)
        Me.Controls.Add(Me.Image159)
        Me.Controls.Add(Me.Image162)
        Me.Controls.Add(Me.Image163)
        Me.Controls.Add(Me.Image164)
        Me.Controls.Add(Me.Image166)
        Me.Controls.Add(Me.Image66)
        Me.Controls.Add(Me.Image65)
        Me.Controls.Add(Me.Image64)
        Me.Controls.Add(Me.Image63)
        Me.Controls.Add(Me.Image62)
        Me.Controls.Add(Me.Image60)
        Me.Controls.Add(Me.Image59)
        Me.Controls.Add(Me.Image161)
        Me.Controls.Add(Me.Image61)
        Me.Controls.Add(Me.Image156)
        Me.Controls.Add(Me.Image157)
        Me.Controls.Add(Me.Image56)
        Me.Controls.Add(Me.Image57)
        Me.Controls.Add(Me.Image155)
        Me.Controls.Add(Me.Image55)
        Me.Cursor = System.Windows.Forms.Cursors.Default
        Me.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Location = New System.Drawing.Point(1, 1)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "Form51"
        Me.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        CType(Me.Image67, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Image42, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Image45, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Image36, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Image27, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Image18, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Image53, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Image44, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Image35, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Image26, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Image17, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Image52, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Image43, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Image34, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Image25, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Image16, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Image15, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Image24, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Image33, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Image51, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Image50, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Image32, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Image23, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Image14, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Image40, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Image31, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Image22, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Image49, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Image48, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Image39, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Image30, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Image12, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Image47, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Image38, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Image29, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Image20, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Image11, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Image37, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Image28, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Image19, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Image10, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Image8, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Image7, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Image6, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Image5, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Image4, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Image3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Image2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Image9, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Image46, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Image211, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Image231, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Image251, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Image243, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Image235, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Image227, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Image1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Image201, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Image41, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Image246, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Image209, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Image202, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Image203, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Image204, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Image205, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Image206, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Image207, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Image208, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Image210, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Image219, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Image228, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Image237, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Image220, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Image229, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Image238, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Image247, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Image212, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Image230, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Image239, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Image248, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Image249, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Image222, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Image240, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Image214, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Image223, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Image232, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Image250, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Image233, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Image224, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Image215, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Image216, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Image225, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Image234, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Image252, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Image217, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Image226, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Image244, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Image253, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Image218, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Image236, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Image245, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Image242, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Image13, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Image54, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Image21, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Image241, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Image254, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Image213, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Image221, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Image165, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Image160, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Image159, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Image162, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Image163, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Image164, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Image166, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Image66, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Image65, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Image64, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Image63, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Image62, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Image60, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Image59, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Image158, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Image161, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Image61, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Image155, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Image55, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Image156, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Image157, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Image56, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Image57, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Image58, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox5, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
End Class
