Partial Class Form1
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Dim DataGridViewCellStyle1 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle2 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle3 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Form1))
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.MainMenu1 = New System.Windows.Forms.MenuStrip
        Me.Inv = New System.Windows.Forms.ToolStripMenuItem
        Me.FInv = New System.Windows.Forms.ToolStripMenuItem
        Me.BrwsInv = New System.Windows.Forms.ToolStripMenuItem
        Me.bcid = New System.Windows.Forms.ToolStripMenuItem
        Me.ins = New System.Windows.Forms.ToolStripMenuItem
        Me.CD = New System.Windows.Forms.ToolStripMenuItem
        Me.CR = New System.Windows.Forms.ToolStripMenuItem
        Me.CPrnt = New System.Windows.Forms.ToolStripMenuItem
        Me.SalesAutomatedDiscountsToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.rpts = New System.Windows.Forms.ToolStripMenuItem
        Me.mr = New System.Windows.Forms.ToolStripMenuItem
        Me.cdb = New System.Windows.Forms.ToolStripMenuItem
        Me.pr = New System.Windows.Forms.ToolStripMenuItem
        Me.btr = New System.Windows.Forms.ToolStripMenuItem
        Me.lsr = New System.Windows.Forms.ToolStripMenuItem
        Me.cstrep = New System.Windows.Forms.ToolStripMenuItem
        Me.InventoryValueToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.CardProcessingTransactionLogToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.Stp = New System.Windows.Forms.ToolStripMenuItem
        Me.ri = New System.Windows.Forms.ToolStripMenuItem
        Me.Hs = New System.Windows.Forms.ToolStripMenuItem
        Me.Gi = New System.Windows.Forms.ToolStripMenuItem
        Me.rds = New System.Windows.Forms.ToolStripMenuItem
        Me.rss = New System.Windows.Forms.ToolStripMenuItem
        Me.qmb = New System.Windows.Forms.ToolStripMenuItem
        Me.scrt = New System.Windows.Forms.ToolStripMenuItem
        Me.rdfv = New System.Windows.Forms.ToolStripMenuItem
        Me.CreditCardProcessingSetupToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.EmailAndSMSSetupToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.hst = New System.Windows.Forms.ToolStripMenuItem
        Me.pi = New System.Windows.Forms.ToolStripMenuItem
        Me.lpi = New System.Windows.Forms.ToolStripMenuItem
        Me.PLI = New System.Windows.Forms.ToolStripMenuItem
        Me.mm = New System.Windows.Forms.ToolStripMenuItem
        Me.ref = New System.Windows.Forms.ToolStripMenuItem
        Me.tor = New System.Windows.Forms.ToolStripMenuItem
        Me.et = New System.Windows.Forms.ToolStripMenuItem
        Me.tct = New System.Windows.Forms.ToolStripMenuItem
        Me.cp = New System.Windows.Forms.ToolStripMenuItem
        Me.CancelledOrdersLogToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.PostAuthorizationToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.tc = New System.Windows.Forms.ToolStripMenuItem
        Me.cust = New System.Windows.Forms.ToolStripMenuItem
        Me.ap = New System.Windows.Forms.ToolStripMenuItem
        Me.wwl = New System.Windows.Forms.ToolStripMenuItem
        Me.ci = New System.Windows.Forms.ToolStripMenuItem
        Me.MLS = New System.Windows.Forms.ToolStripMenuItem
        Me.bcd = New System.Windows.Forms.ToolStripMenuItem
        Me.cc = New System.Windows.Forms.ToolStripMenuItem
        Me.GiftCardsToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.Acc = New System.Windows.Forms.ToolStripMenuItem
        Me.id = New System.Windows.Forms.ToolStripMenuItem
        Me.ix = New System.Windows.Forms.ToolStripMenuItem
        Me.ImportCustomerInfoFromExcelToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.BackupNowmakeARestorePointToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.DataRestorePointsToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.BulkSalesDeletionToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.ud = New System.Windows.Forms.ToolStripMenuItem
        Me.FromVer229ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.FromVer23ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.FromVer232ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.abt = New System.Windows.Forms.ToolStripMenuItem
        Me.hlp = New System.Windows.Forms.ToolStripMenuItem
        Me.ext = New System.Windows.Forms.ToolStripMenuItem
        Me.UserToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.Text1 = New System.Windows.Forms.TextBox
        Me.Text7 = New System.Windows.Forms.TextBox
        Me.Text6 = New System.Windows.Forms.TextBox
        Me.Text2 = New System.Windows.Forms.TextBox
        Me.Text3 = New System.Windows.Forms.TextBox
        Me.Text5 = New System.Windows.Forms.TextBox
        Me.Text4 = New System.Windows.Forms.TextBox
        Me.Text8 = New System.Windows.Forms.TextBox
        Me.LblCom17 = New System.Windows.Forms.Label
        Me.LblCom14 = New System.Windows.Forms.Label
        Me.LblCom15 = New System.Windows.Forms.Label
        Me.LblCom16 = New System.Windows.Forms.Label
        Me.Label23 = New System.Windows.Forms.Label
        Me.Label16 = New System.Windows.Forms.Label
        Me.Label17 = New System.Windows.Forms.Label
        Me.Label18 = New System.Windows.Forms.Label
        Me.Label19 = New System.Windows.Forms.Label
        Me.Label2 = New System.Windows.Forms.Label
        Me.Label9 = New System.Windows.Forms.Label
        Me.Label8 = New System.Windows.Forms.Label
        Me.Label3 = New System.Windows.Forms.Label
        Me.Label5 = New System.Windows.Forms.Label
        Me.Label6 = New System.Windows.Forms.Label
        Me.Label4 = New System.Windows.Forms.Label
        Me.Label10 = New System.Windows.Forms.Label
        Me.Label11 = New System.Windows.Forms.Label
        Me.Label13 = New System.Windows.Forms.Label
        Me.Label14 = New System.Windows.Forms.Label
        Me.Label12 = New System.Windows.Forms.Label
        Me.Label15 = New System.Windows.Forms.Label
        Me.label1 = New System.Windows.Forms.Label
        Me.LblCom5 = New System.Windows.Forms.Label
        Me.LblCom6 = New System.Windows.Forms.Label
        Me.LblCom7 = New System.Windows.Forms.Label
        Me.LblCom8 = New System.Windows.Forms.Label
        Me.LblCom10 = New System.Windows.Forms.Label
        Me.LblCom11 = New System.Windows.Forms.Label
        Me.LblCom12 = New System.Windows.Forms.Label
        Me.DataGridView1 = New System.Windows.Forms.DataGridView
        Me.SerialPort1 = New System.IO.Ports.SerialPort(Me.components)
        Me.SerialPort2 = New System.IO.Ports.SerialPort(Me.components)
        Me.WebBrowser1 = New System.Windows.Forms.WebBrowser
        Me.Label7 = New System.Windows.Forms.Label
        Me.PrintDocument1 = New System.Drawing.Printing.PrintDocument
        Me.PrintDocument3 = New System.Drawing.Printing.PrintDocument
        Me.PrintDocument2 = New System.Drawing.Printing.PrintDocument
        Me.PrintDocument4 = New System.Drawing.Printing.PrintDocument
        Me.PrintDocument5 = New System.Drawing.Printing.PrintDocument
        Me.PicCom17 = New System.Windows.Forms.PictureBox
        Me.PicCom14 = New System.Windows.Forms.PictureBox
        Me.PicCom15 = New System.Windows.Forms.PictureBox
        Me.PicCom16 = New System.Windows.Forms.PictureBox
        Me.PicCom5 = New System.Windows.Forms.PictureBox
        Me.PicCom6 = New System.Windows.Forms.PictureBox
        Me.PicCom7 = New System.Windows.Forms.PictureBox
        Me.PicCom8 = New System.Windows.Forms.PictureBox
        Me.PicCom10 = New System.Windows.Forms.PictureBox
        Me.PicCom11 = New System.Windows.Forms.PictureBox
        Me.PicCom12 = New System.Windows.Forms.PictureBox
        Me.Button35 = New System.Windows.Forms.Button
        Me.Button34 = New System.Windows.Forms.Button
        Me.Button26 = New System.Windows.Forms.Button
        Me.Button27 = New System.Windows.Forms.Button
        Me.Button28 = New System.Windows.Forms.Button
        Me.Button29 = New System.Windows.Forms.Button
        Me.Button30 = New System.Windows.Forms.Button
        Me.Button31 = New System.Windows.Forms.Button
        Me.Button32 = New System.Windows.Forms.Button
        Me.Button33 = New System.Windows.Forms.Button
        Me.PictureBox5 = New System.Windows.Forms.PictureBox
        Me.Button25 = New System.Windows.Forms.Button
        Me.Button21 = New System.Windows.Forms.Button
        Me.Button22 = New System.Windows.Forms.Button
        Me.Button23 = New System.Windows.Forms.Button
        Me.Button24 = New System.Windows.Forms.Button
        Me.Button19 = New System.Windows.Forms.Button
        Me.Button20 = New System.Windows.Forms.Button
        Me.Button18 = New System.Windows.Forms.Button
        Me.Button17 = New System.Windows.Forms.Button
        Me.Button12 = New System.Windows.Forms.Button
        Me.Button16 = New System.Windows.Forms.Button
        Me.Button15 = New System.Windows.Forms.Button
        Me.Button14 = New System.Windows.Forms.Button
        Me.Button13 = New System.Windows.Forms.Button
        Me.Button11 = New System.Windows.Forms.Button
        Me.Button10 = New System.Windows.Forms.Button
        Me.Button9 = New System.Windows.Forms.Button
        Me.Button8 = New System.Windows.Forms.Button
        Me.Button7 = New System.Windows.Forms.Button
        Me.Button6 = New System.Windows.Forms.Button
        Me.Button5 = New System.Windows.Forms.Button
        Me.Button4 = New System.Windows.Forms.Button
        Me.Button3 = New System.Windows.Forms.Button
        Me.Button2 = New System.Windows.Forms.Button
        Me.Button1 = New System.Windows.Forms.Button
        Me.Image2 = New System.Windows.Forms.PictureBox
        Me.Image3 = New System.Windows.Forms.PictureBox
        Me.Image1 = New System.Windows.Forms.PictureBox
        Me.ImgUnOpt4 = New System.Windows.Forms.PictureBox
        Me.Image8 = New System.Windows.Forms.PictureBox
        Me.ImgOpt4 = New System.Windows.Forms.PictureBox
        Me.ImgCom12 = New System.Windows.Forms.PictureBox
        Me.ImgCom11 = New System.Windows.Forms.PictureBox
        Me.ImgCom10 = New System.Windows.Forms.PictureBox
        Me.ImgCom8 = New System.Windows.Forms.PictureBox
        Me.ImgCom7 = New System.Windows.Forms.PictureBox
        Me.ImgCom6 = New System.Windows.Forms.PictureBox
        Me.ImgCom5 = New System.Windows.Forms.PictureBox
        Me.ClkImgCom5 = New System.Windows.Forms.PictureBox
        Me.ClkImgCom12 = New System.Windows.Forms.PictureBox
        Me.ClkImgCom11 = New System.Windows.Forms.PictureBox
        Me.ClkImgCom10 = New System.Windows.Forms.PictureBox
        Me.ClkImgCom8 = New System.Windows.Forms.PictureBox
        Me.ClkImgCom7 = New System.Windows.Forms.PictureBox
        Me.ClkImgCom6 = New System.Windows.Forms.PictureBox
        Me.ImgCom17 = New System.Windows.Forms.PictureBox
        Me.ImgCom16 = New System.Windows.Forms.PictureBox
        Me.ImgCom15 = New System.Windows.Forms.PictureBox
        Me.ImgCom14 = New System.Windows.Forms.PictureBox
        Me.ClkImgCom17 = New System.Windows.Forms.PictureBox
        Me.ClkImgCom16 = New System.Windows.Forms.PictureBox
        Me.ClkImgCom15 = New System.Windows.Forms.PictureBox
        Me.ClkImgCom14 = New System.Windows.Forms.PictureBox
        Me.ImgChk3 = New System.Windows.Forms.PictureBox
        Me.ImgUnChk3 = New System.Windows.Forms.PictureBox
        Me.ImgUnOpt3 = New System.Windows.Forms.PictureBox
        Me.ImgOpt1 = New System.Windows.Forms.PictureBox
        Me.ImgUnOpt2 = New System.Windows.Forms.PictureBox
        Me.ImgOpt3 = New System.Windows.Forms.PictureBox
        Me.ImgUnOpt1 = New System.Windows.Forms.PictureBox
        Me.ImgOpt2 = New System.Windows.Forms.PictureBox
        Me.Image4 = New System.Windows.Forms.PictureBox
        Me.Image5 = New System.Windows.Forms.PictureBox
        Me.Image6 = New System.Windows.Forms.PictureBox
        Me.PictureBox2 = New System.Windows.Forms.PictureBox
        Me.PictureBox1 = New System.Windows.Forms.PictureBox
        Me.PictureBox4 = New System.Windows.Forms.PictureBox
        Me.PictureBox3 = New System.Windows.Forms.PictureBox
        Me.BindingSource1 = New System.Windows.Forms.BindingSource(Me.components)
        Me.BindingSource2 = New System.Windows.Forms.BindingSource(Me.components)
        Me.Label20 = New System.Windows.Forms.Label
        Me.MainMenu1.SuspendLayout()
        CType(Me.DataGridView1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PicCom17, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PicCom14, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PicCom15, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PicCom16, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PicCom5, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PicCom6, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PicCom7, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PicCom8, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PicCom10, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PicCom11, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PicCom12, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox5, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Image2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Image3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Image1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ImgUnOpt4, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Image8, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ImgOpt4, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ImgCom12, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ImgCom11, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ImgCom10, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ImgCom8, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ImgCom7, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ImgCom6, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ImgCom5, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ClkImgCom5, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ClkImgCom12, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ClkImgCom11, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ClkImgCom10, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ClkImgCom8, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ClkImgCom7, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ClkImgCom6, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ImgCom17, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ImgCom16, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ImgCom15, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ImgCom14, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ClkImgCom17, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ClkImgCom16, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ClkImgCom15, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ClkImgCom14, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ImgChk3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ImgUnChk3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ImgUnOpt3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ImgOpt1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ImgUnOpt2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ImgOpt3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ImgUnOpt1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ImgOpt2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Image4, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Image5, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Image6, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox4, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.BindingSource1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.BindingSource2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'MainMenu1
        '
        Me.MainMenu1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.Inv, Me.rpts, Me.Stp, Me.hst, Me.mm, Me.tc, Me.cust, Me.Acc, Me.id, Me.abt, Me.hlp, Me.ext, Me.UserToolStripMenuItem})
        Me.MainMenu1.Location = New System.Drawing.Point(0, 0)
        Me.MainMenu1.Name = "MainMenu1"
        Me.MainMenu1.Size = New System.Drawing.Size(1022, 24)
        Me.MainMenu1.TabIndex = 181
        '
        'Inv
        '
        Me.Inv.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.FInv, Me.BrwsInv, Me.bcid, Me.ins, Me.CD, Me.CR, Me.CPrnt, Me.SalesAutomatedDiscountsToolStripMenuItem})
        Me.Inv.Name = "Inv"
        Me.Inv.Size = New System.Drawing.Size(69, 20)
        Me.Inv.Text = "Inventory"
        '
        'FInv
        '
        Me.FInv.Name = "FInv"
        Me.FInv.Size = New System.Drawing.Size(288, 22)
        Me.FInv.Text = "Edit Inventory"
        '
        'BrwsInv
        '
        Me.BrwsInv.Name = "BrwsInv"
        Me.BrwsInv.Size = New System.Drawing.Size(288, 22)
        Me.BrwsInv.Text = "Browse Non-Confidential Inventory Data"
        '
        'bcid
        '
        Me.bcid.Name = "bcid"
        Me.bcid.Size = New System.Drawing.Size(288, 22)
        Me.bcid.Text = "Browse Confidential Inventory Data"
        '
        'ins
        '
        Me.ins.Name = "ins"
        Me.ins.Size = New System.Drawing.Size(288, 22)
        Me.ins.Text = "Inventory Search"
        '
        'CD
        '
        Me.CD.Name = "CD"
        Me.CD.Size = New System.Drawing.Size(288, 22)
        Me.CD.Text = "Coupon Designer"
        '
        'CR
        '
        Me.CR.Name = "CR"
        Me.CR.Size = New System.Drawing.Size(288, 22)
        Me.CR.Text = "Coupon Rules"
        '
        'CPrnt
        '
        Me.CPrnt.Name = "CPrnt"
        Me.CPrnt.Size = New System.Drawing.Size(288, 22)
        Me.CPrnt.Text = "Coupon Printing"
        '
        'SalesAutomatedDiscountsToolStripMenuItem
        '
        Me.SalesAutomatedDiscountsToolStripMenuItem.Name = "SalesAutomatedDiscountsToolStripMenuItem"
        Me.SalesAutomatedDiscountsToolStripMenuItem.Size = New System.Drawing.Size(288, 22)
        Me.SalesAutomatedDiscountsToolStripMenuItem.Text = "Sales (Automated Discounts)"
        '
        'rpts
        '
        Me.rpts.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mr, Me.cdb, Me.pr, Me.btr, Me.lsr, Me.cstrep, Me.InventoryValueToolStripMenuItem, Me.CardProcessingTransactionLogToolStripMenuItem})
        Me.rpts.Name = "rpts"
        Me.rpts.Size = New System.Drawing.Size(59, 20)
        Me.rpts.Text = "Reports"
        '
        'mr
        '
        Me.mr.Name = "mr"
        Me.mr.Size = New System.Drawing.Size(247, 22)
        Me.mr.Text = "Close Register / General Report"
        '
        'cdb
        '
        Me.cdb.Name = "cdb"
        Me.cdb.Size = New System.Drawing.Size(247, 22)
        Me.cdb.Text = "Cash Drawer Counting Tool"
        '
        'pr
        '
        Me.pr.Name = "pr"
        Me.pr.Size = New System.Drawing.Size(247, 22)
        Me.pr.Text = "Profit Reports"
        '
        'btr
        '
        Me.btr.Name = "btr"
        Me.btr.Size = New System.Drawing.Size(247, 22)
        Me.btr.Text = "Business Traffic Report"
        '
        'lsr
        '
        Me.lsr.Name = "lsr"
        Me.lsr.Size = New System.Drawing.Size(247, 22)
        Me.lsr.Text = "Low Stock Report"
        '
        'cstrep
        '
        Me.cstrep.Name = "cstrep"
        Me.cstrep.Size = New System.Drawing.Size(247, 22)
        Me.cstrep.Text = "Customized Reports"
        '
        'InventoryValueToolStripMenuItem
        '
        Me.InventoryValueToolStripMenuItem.Name = "InventoryValueToolStripMenuItem"
        Me.InventoryValueToolStripMenuItem.Size = New System.Drawing.Size(247, 22)
        Me.InventoryValueToolStripMenuItem.Text = "Inventory Value"
        '
        'CardProcessingTransactionLogToolStripMenuItem
        '
        Me.CardProcessingTransactionLogToolStripMenuItem.Name = "CardProcessingTransactionLogToolStripMenuItem"
        Me.CardProcessingTransactionLogToolStripMenuItem.Size = New System.Drawing.Size(247, 22)
        Me.CardProcessingTransactionLogToolStripMenuItem.Text = "Card Processing Transaction Log"
        '
        'Stp
        '
        Me.Stp.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ri, Me.Hs, Me.Gi, Me.rds, Me.rss, Me.qmb, Me.scrt, Me.rdfv, Me.CreditCardProcessingSetupToolStripMenuItem, Me.EmailAndSMSSetupToolStripMenuItem})
        Me.Stp.Name = "Stp"
        Me.Stp.Size = New System.Drawing.Size(49, 20)
        Me.Stp.Text = "Setup"
        '
        'ri
        '
        Me.ri.Name = "ri"
        Me.ri.Size = New System.Drawing.Size(243, 22)
        Me.ri.Text = "Main Setup"
        '
        'Hs
        '
        Me.Hs.Name = "Hs"
        Me.Hs.Size = New System.Drawing.Size(243, 22)
        Me.Hs.Text = "Hardware Setup"
        '
        'Gi
        '
        Me.Gi.Name = "Gi"
        Me.Gi.Size = New System.Drawing.Size(243, 22)
        Me.Gi.Text = "General Info"
        '
        'rds
        '
        Me.rds.Name = "rds"
        Me.rds.Size = New System.Drawing.Size(243, 22)
        Me.rds.Text = "Invoice / Receipt Setup"
        '
        'rss
        '
        Me.rss.Name = "rss"
        Me.rss.Size = New System.Drawing.Size(243, 22)
        Me.rss.Text = "Regional Standards and Settings"
        '
        'qmb
        '
        Me.qmb.Name = "qmb"
        Me.qmb.Size = New System.Drawing.Size(243, 22)
        Me.qmb.Text = "Quick Menu Buttons"
        '
        'scrt
        '
        Me.scrt.Name = "scrt"
        Me.scrt.Size = New System.Drawing.Size(243, 22)
        Me.scrt.Text = "Security"
        '
        'rdfv
        '
        Me.rdfv.Name = "rdfv"
        Me.rdfv.Size = New System.Drawing.Size(243, 22)
        Me.rdfv.Text = "Re-Design Floor View"
        '
        'CreditCardProcessingSetupToolStripMenuItem
        '
        Me.CreditCardProcessingSetupToolStripMenuItem.Name = "CreditCardProcessingSetupToolStripMenuItem"
        Me.CreditCardProcessingSetupToolStripMenuItem.Size = New System.Drawing.Size(243, 22)
        Me.CreditCardProcessingSetupToolStripMenuItem.Text = "Credit Card Processing Setup"
        '
        'EmailAndSMSSetupToolStripMenuItem
        '
        Me.EmailAndSMSSetupToolStripMenuItem.Name = "EmailAndSMSSetupToolStripMenuItem"
        Me.EmailAndSMSSetupToolStripMenuItem.Size = New System.Drawing.Size(243, 22)
        Me.EmailAndSMSSetupToolStripMenuItem.Text = "e-mail and SMS Setup"
        '
        'hst
        '
        Me.hst.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.pi, Me.lpi, Me.PLI})
        Me.hst.Name = "hst"
        Me.hst.Size = New System.Drawing.Size(57, 20)
        Me.hst.Text = "History"
        '
        'pi
        '
        Me.pi.Name = "pi"
        Me.pi.Size = New System.Drawing.Size(185, 22)
        Me.pi.Text = "Reprint Past Invoices"
        '
        'lpi
        '
        Me.lpi.Name = "lpi"
        Me.lpi.Size = New System.Drawing.Size(185, 22)
        Me.lpi.Text = "Lookup Past Invoices"
        '
        'PLI
        '
        Me.PLI.Name = "PLI"
        Me.PLI.Size = New System.Drawing.Size(185, 22)
        Me.PLI.Text = "Print Last Invoice"
        '
        'mm
        '
        Me.mm.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ref, Me.tor, Me.et, Me.tct, Me.cp, Me.CancelledOrdersLogToolStripMenuItem, Me.PostAuthorizationToolStripMenuItem})
        Me.mm.Name = "mm"
        Me.mm.Size = New System.Drawing.Size(108, 20)
        Me.mm.Text = "Manager's Menu"
        '
        'ref
        '
        Me.ref.Name = "ref"
        Me.ref.Size = New System.Drawing.Size(187, 22)
        Me.ref.Text = "Refund"
        '
        'tor
        '
        Me.tor.Name = "tor"
        Me.tor.Size = New System.Drawing.Size(187, 22)
        Me.tor.Text = "Open CashDrawer"
        '
        'et
        '
        Me.et.Name = "et"
        Me.et.Size = New System.Drawing.Size(187, 22)
        Me.et.Text = "Employee Table"
        '
        'tct
        '
        Me.tct.Name = "tct"
        Me.tct.Size = New System.Drawing.Size(187, 22)
        Me.tct.Text = "Time Clock Table"
        '
        'cp
        '
        Me.cp.Name = "cp"
        Me.cp.Size = New System.Drawing.Size(187, 22)
        Me.cp.Text = "Calculate Pay"
        '
        'CancelledOrdersLogToolStripMenuItem
        '
        Me.CancelledOrdersLogToolStripMenuItem.Name = "CancelledOrdersLogToolStripMenuItem"
        Me.CancelledOrdersLogToolStripMenuItem.Size = New System.Drawing.Size(187, 22)
        Me.CancelledOrdersLogToolStripMenuItem.Text = "Cancelled Orders Log"
        '
        'PostAuthorizationToolStripMenuItem
        '
        Me.PostAuthorizationToolStripMenuItem.Name = "PostAuthorizationToolStripMenuItem"
        Me.PostAuthorizationToolStripMenuItem.Size = New System.Drawing.Size(187, 22)
        Me.PostAuthorizationToolStripMenuItem.Text = "Post-Authorization"
        '
        'tc
        '
        Me.tc.Name = "tc"
        Me.tc.Size = New System.Drawing.Size(76, 20)
        Me.tc.Text = "TimeClock"
        '
        'cust
        '
        Me.cust.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ap, Me.wwl, Me.ci, Me.MLS, Me.bcd, Me.cc, Me.GiftCardsToolStripMenuItem})
        Me.cust.Name = "cust"
        Me.cust.Size = New System.Drawing.Size(71, 20)
        Me.cust.Text = "Customer"
        '
        'ap
        '
        Me.ap.Name = "ap"
        Me.ap.Size = New System.Drawing.Size(236, 22)
        Me.ap.Text = "Reservations/Scheduling"
        '
        'wwl
        '
        Me.wwl.Name = "wwl"
        Me.wwl.Size = New System.Drawing.Size(236, 22)
        Me.wwl.Text = "Walk-In/Waiting List"
        '
        'ci
        '
        Me.ci.Name = "ci"
        Me.ci.Size = New System.Drawing.Size(236, 22)
        Me.ci.Text = "Customer Search, Add, Update"
        '
        'MLS
        '
        Me.MLS.Name = "MLS"
        Me.MLS.Size = New System.Drawing.Size(236, 22)
        Me.MLS.Text = "Mailing Lists"
        '
        'bcd
        '
        Me.bcd.Name = "bcd"
        Me.bcd.Size = New System.Drawing.Size(236, 22)
        Me.bcd.Text = "Browse Customer Data"
        '
        'cc
        '
        Me.cc.Name = "cc"
        Me.cc.Size = New System.Drawing.Size(236, 22)
        Me.cc.Text = "Customer Credit"
        '
        'GiftCardsToolStripMenuItem
        '
        Me.GiftCardsToolStripMenuItem.Name = "GiftCardsToolStripMenuItem"
        Me.GiftCardsToolStripMenuItem.Size = New System.Drawing.Size(236, 22)
        Me.GiftCardsToolStripMenuItem.Text = "Gift Cards"
        '
        'Acc
        '
        Me.Acc.Name = "Acc"
        Me.Acc.Size = New System.Drawing.Size(81, 20)
        Me.Acc.Text = "Accounting"
        '
        'id
        '
        Me.id.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ix, Me.ImportCustomerInfoFromExcelToolStripMenuItem, Me.BackupNowmakeARestorePointToolStripMenuItem, Me.DataRestorePointsToolStripMenuItem, Me.BulkSalesDeletionToolStripMenuItem, Me.ud})
        Me.id.Name = "id"
        Me.id.Size = New System.Drawing.Size(43, 20)
        Me.id.Text = "Data"
        '
        'ix
        '
        Me.ix.Name = "ix"
        Me.ix.Size = New System.Drawing.Size(263, 22)
        Me.ix.Text = "Import Inventory from Excel"
        '
        'ImportCustomerInfoFromExcelToolStripMenuItem
        '
        Me.ImportCustomerInfoFromExcelToolStripMenuItem.Name = "ImportCustomerInfoFromExcelToolStripMenuItem"
        Me.ImportCustomerInfoFromExcelToolStripMenuItem.Size = New System.Drawing.Size(263, 22)
        Me.ImportCustomerInfoFromExcelToolStripMenuItem.Text = "Import Customer Info from Excel"
        '
        'BackupNowmakeARestorePointToolStripMenuItem
        '
        Me.BackupNowmakeARestorePointToolStripMenuItem.Name = "BackupNowmakeARestorePointToolStripMenuItem"
        Me.BackupNowmakeARestorePointToolStripMenuItem.Size = New System.Drawing.Size(263, 22)
        Me.BackupNowmakeARestorePointToolStripMenuItem.Text = "Backup Now (make a Restore Point)"
        '
        'DataRestorePointsToolStripMenuItem
        '
        Me.DataRestorePointsToolStripMenuItem.Name = "DataRestorePointsToolStripMenuItem"
        Me.DataRestorePointsToolStripMenuItem.Size = New System.Drawing.Size(263, 22)
        Me.DataRestorePointsToolStripMenuItem.Text = "Data Restore Points"
        '
        'BulkSalesDeletionToolStripMenuItem
        '
        Me.BulkSalesDeletionToolStripMenuItem.Name = "BulkSalesDeletionToolStripMenuItem"
        Me.BulkSalesDeletionToolStripMenuItem.Size = New System.Drawing.Size(263, 22)
        Me.BulkSalesDeletionToolStripMenuItem.Text = "Bulk Deletion"
        '
        'ud
        '
        Me.ud.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.FromVer229ToolStripMenuItem, Me.FromVer23ToolStripMenuItem, Me.FromVer232ToolStripMenuItem})
        Me.ud.Name = "ud"
        Me.ud.Size = New System.Drawing.Size(263, 22)
        Me.ud.Text = "Upgrade an Old Database"
        '
        'FromVer229ToolStripMenuItem
        '
        Me.FromVer229ToolStripMenuItem.Name = "FromVer229ToolStripMenuItem"
        Me.FromVer229ToolStripMenuItem.Size = New System.Drawing.Size(148, 22)
        Me.FromVer229ToolStripMenuItem.Text = "From ver. 2.29"
        '
        'FromVer23ToolStripMenuItem
        '
        Me.FromVer23ToolStripMenuItem.Name = "FromVer23ToolStripMenuItem"
        Me.FromVer23ToolStripMenuItem.Size = New System.Drawing.Size(148, 22)
        Me.FromVer23ToolStripMenuItem.Text = "From ver. 2.3"
        '
        'FromVer232ToolStripMenuItem
        '
        Me.FromVer232ToolStripMenuItem.Name = "FromVer232ToolStripMenuItem"
        Me.FromVer232ToolStripMenuItem.Size = New System.Drawing.Size(148, 22)
        Me.FromVer232ToolStripMenuItem.Text = "From ver. 2.32"
        '
        'abt
        '
        Me.abt.Name = "abt"
        Me.abt.Size = New System.Drawing.Size(52, 20)
        Me.abt.Text = "About"
        '
        'hlp
        '
        Me.hlp.Name = "hlp"
        Me.hlp.Size = New System.Drawing.Size(84, 20)
        Me.hlp.Text = "Online-Help"
        '
        'ext
        '
        Me.ext.Name = "ext"
        Me.ext.Size = New System.Drawing.Size(37, 20)
        Me.ext.Text = "Exit"
        '
        'UserToolStripMenuItem
        '
        Me.UserToolStripMenuItem.Alignment = System.Windows.Forms.ToolStripItemAlignment.Right
        Me.UserToolStripMenuItem.Name = "UserToolStripMenuItem"
        Me.UserToolStripMenuItem.Size = New System.Drawing.Size(41, 20)
        Me.UserToolStripMenuItem.Text = "user"
        '
        'Text1
        '
        Me.Text1.AcceptsReturn = True
        Me.Text1.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.Text1.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.Text1.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Text1.ForeColor = System.Drawing.Color.Black
        Me.Text1.Location = New System.Drawing.Point(55, 450)
        Me.Text1.MaxLength = 0
        Me.Text1.Name = "Text1"
        Me.Text1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Text1.Size = New System.Drawing.Size(193, 23)
        Me.Text1.TabIndex = 0
        '
        'Text7
        '
        Me.Text7.AcceptsReturn = True
        Me.Text7.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.Text7.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.Text7.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Text7.ForeColor = System.Drawing.Color.Black
        Me.Text7.Location = New System.Drawing.Point(311, 450)
        Me.Text7.MaxLength = 0
        Me.Text7.Name = "Text7"
        Me.Text7.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Text7.Size = New System.Drawing.Size(65, 23)
        Me.Text7.TabIndex = 1
        Me.Text7.Text = "1"
        '
        'Text6
        '
        Me.Text6.AcceptsReturn = True
        Me.Text6.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.Text6.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.Text6.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Text6.ForeColor = System.Drawing.Color.Black
        Me.Text6.Location = New System.Drawing.Point(291, 556)
        Me.Text6.MaxLength = 0
        Me.Text6.Name = "Text6"
        Me.Text6.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Text6.Size = New System.Drawing.Size(89, 20)
        Me.Text6.TabIndex = 2
        '
        'Text2
        '
        Me.Text2.AcceptsReturn = True
        Me.Text2.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.Text2.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.Text2.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Text2.ForeColor = System.Drawing.Color.Black
        Me.Text2.Location = New System.Drawing.Point(696, 544)
        Me.Text2.MaxLength = 0
        Me.Text2.Name = "Text2"
        Me.Text2.ReadOnly = True
        Me.Text2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Text2.Size = New System.Drawing.Size(161, 23)
        Me.Text2.TabIndex = 3
        Me.Text2.Text = "0.00"
        Me.Text2.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Text3
        '
        Me.Text3.AcceptsReturn = True
        Me.Text3.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.Text3.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.Text3.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Text3.ForeColor = System.Drawing.Color.Black
        Me.Text3.Location = New System.Drawing.Point(696, 608)
        Me.Text3.MaxLength = 0
        Me.Text3.Name = "Text3"
        Me.Text3.ReadOnly = True
        Me.Text3.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Text3.Size = New System.Drawing.Size(161, 23)
        Me.Text3.TabIndex = 5
        Me.Text3.Text = "0.00"
        Me.Text3.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Text5
        '
        Me.Text5.AcceptsReturn = True
        Me.Text5.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.Text5.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.Text5.Font = New System.Drawing.Font("Tahoma", 21.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Text5.ForeColor = System.Drawing.Color.Black
        Me.Text5.Location = New System.Drawing.Point(696, 672)
        Me.Text5.MaxLength = 0
        Me.Text5.Name = "Text5"
        Me.Text5.ReadOnly = True
        Me.Text5.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Text5.Size = New System.Drawing.Size(161, 43)
        Me.Text5.TabIndex = 7
        Me.Text5.Text = "0.00"
        Me.Text5.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Text4
        '
        Me.Text4.AcceptsReturn = True
        Me.Text4.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.Text4.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.Text4.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Text4.ForeColor = System.Drawing.Color.Black
        Me.Text4.Location = New System.Drawing.Point(696, 640)
        Me.Text4.MaxLength = 0
        Me.Text4.Name = "Text4"
        Me.Text4.ReadOnly = True
        Me.Text4.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Text4.Size = New System.Drawing.Size(161, 23)
        Me.Text4.TabIndex = 6
        Me.Text4.Text = "0.00"
        Me.Text4.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Text8
        '
        Me.Text8.AcceptsReturn = True
        Me.Text8.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.Text8.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.Text8.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Text8.ForeColor = System.Drawing.Color.Black
        Me.Text8.Location = New System.Drawing.Point(696, 576)
        Me.Text8.MaxLength = 0
        Me.Text8.Name = "Text8"
        Me.Text8.ReadOnly = True
        Me.Text8.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Text8.Size = New System.Drawing.Size(161, 23)
        Me.Text8.TabIndex = 4
        Me.Text8.Text = "0.00"
        Me.Text8.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.Text8.Visible = False
        '
        'LblCom17
        '
        Me.LblCom17.BackColor = System.Drawing.Color.White
        Me.LblCom17.Cursor = System.Windows.Forms.Cursors.Default
        Me.LblCom17.Font = New System.Drawing.Font("Tahoma", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LblCom17.ForeColor = System.Drawing.SystemColors.ControlText
        Me.LblCom17.Location = New System.Drawing.Point(877, 96)
        Me.LblCom17.Name = "LblCom17"
        Me.LblCom17.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LblCom17.Size = New System.Drawing.Size(50, 23)
        Me.LblCom17.TabIndex = 47
        Me.LblCom17.Text = "Label"
        Me.LblCom17.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me.LblCom17.Visible = False
        '
        'LblCom14
        '
        Me.LblCom14.BackColor = System.Drawing.Color.White
        Me.LblCom14.Cursor = System.Windows.Forms.Cursors.Default
        Me.LblCom14.Font = New System.Drawing.Font("Tahoma", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LblCom14.ForeColor = System.Drawing.SystemColors.ControlText
        Me.LblCom14.Location = New System.Drawing.Point(637, 96)
        Me.LblCom14.Name = "LblCom14"
        Me.LblCom14.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LblCom14.Size = New System.Drawing.Size(50, 23)
        Me.LblCom14.TabIndex = 46
        Me.LblCom14.Text = "Label"
        Me.LblCom14.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me.LblCom14.Visible = False
        '
        'LblCom15
        '
        Me.LblCom15.BackColor = System.Drawing.Color.White
        Me.LblCom15.Cursor = System.Windows.Forms.Cursors.Default
        Me.LblCom15.Font = New System.Drawing.Font("Tahoma", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LblCom15.ForeColor = System.Drawing.SystemColors.ControlText
        Me.LblCom15.Location = New System.Drawing.Point(717, 96)
        Me.LblCom15.Name = "LblCom15"
        Me.LblCom15.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LblCom15.Size = New System.Drawing.Size(50, 23)
        Me.LblCom15.TabIndex = 45
        Me.LblCom15.Text = "Label"
        Me.LblCom15.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me.LblCom15.Visible = False
        '
        'LblCom16
        '
        Me.LblCom16.BackColor = System.Drawing.Color.White
        Me.LblCom16.Cursor = System.Windows.Forms.Cursors.Default
        Me.LblCom16.Font = New System.Drawing.Font("Tahoma", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LblCom16.ForeColor = System.Drawing.SystemColors.ControlText
        Me.LblCom16.Location = New System.Drawing.Point(797, 96)
        Me.LblCom16.Name = "LblCom16"
        Me.LblCom16.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LblCom16.Size = New System.Drawing.Size(50, 23)
        Me.LblCom16.TabIndex = 44
        Me.LblCom16.Text = "Label"
        Me.LblCom16.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me.LblCom16.Visible = False
        '
        'Label23
        '
        Me.Label23.BackColor = System.Drawing.Color.FromArgb(CType(CType(229, Byte), Integer), CType(CType(236, Byte), Integer), CType(CType(244, Byte), Integer))
        Me.Label23.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label23.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label23.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label23.Location = New System.Drawing.Point(440, 456)
        Me.Label23.Name = "Label23"
        Me.Label23.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label23.Size = New System.Drawing.Size(113, 17)
        Me.Label23.TabIndex = 28
        Me.Label23.Text = "Tax-Exempt Sale"
        '
        'Label16
        '
        Me.Label16.BackColor = System.Drawing.Color.FromArgb(CType(CType(229, Byte), Integer), CType(CType(236, Byte), Integer), CType(CType(244, Byte), Integer))
        Me.Label16.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label16.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label16.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label16.Location = New System.Drawing.Point(40, 488)
        Me.Label16.Name = "Label16"
        Me.Label16.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label16.Size = New System.Drawing.Size(49, 17)
        Me.Label16.TabIndex = 27
        Me.Label16.Text = "Cash"
        '
        'Label17
        '
        Me.Label17.BackColor = System.Drawing.Color.FromArgb(CType(CType(229, Byte), Integer), CType(CType(236, Byte), Integer), CType(CType(244, Byte), Integer))
        Me.Label17.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label17.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label17.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label17.Location = New System.Drawing.Point(128, 488)
        Me.Label17.Name = "Label17"
        Me.Label17.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label17.Size = New System.Drawing.Size(58, 17)
        Me.Label17.TabIndex = 26
        Me.Label17.Text = "Charge"
        '
        'Label18
        '
        Me.Label18.BackColor = System.Drawing.Color.FromArgb(CType(CType(229, Byte), Integer), CType(CType(236, Byte), Integer), CType(CType(244, Byte), Integer))
        Me.Label18.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label18.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label18.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label18.Location = New System.Drawing.Point(224, 488)
        Me.Label18.Name = "Label18"
        Me.Label18.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label18.Size = New System.Drawing.Size(49, 17)
        Me.Label18.TabIndex = 25
        Me.Label18.Text = "Check"
        '
        'Label19
        '
        Me.Label19.BackColor = System.Drawing.Color.FromArgb(CType(CType(229, Byte), Integer), CType(CType(236, Byte), Integer), CType(CType(244, Byte), Integer))
        Me.Label19.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label19.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label19.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label19.Location = New System.Drawing.Point(320, 488)
        Me.Label19.Name = "Label19"
        Me.Label19.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label19.Size = New System.Drawing.Size(113, 17)
        Me.Label19.TabIndex = 24
        Me.Label19.Text = "Multiple Funding"
        '
        'Label2
        '
        Me.Label2.BackColor = System.Drawing.Color.FromArgb(CType(CType(229, Byte), Integer), CType(CType(236, Byte), Integer), CType(CType(244, Byte), Integer))
        Me.Label2.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label2.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label2.Location = New System.Drawing.Point(0, 454)
        Me.Label2.Name = "Label2"
        Me.Label2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label2.Size = New System.Drawing.Size(49, 17)
        Me.Label2.TabIndex = 22
        Me.Label2.Text = "Item #"
        Me.Label2.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'Label9
        '
        Me.Label9.BackColor = System.Drawing.Color.FromArgb(CType(CType(229, Byte), Integer), CType(CType(236, Byte), Integer), CType(CType(244, Byte), Integer))
        Me.Label9.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label9.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label9.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label9.Location = New System.Drawing.Point(264, 454)
        Me.Label9.Name = "Label9"
        Me.Label9.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label9.Size = New System.Drawing.Size(41, 17)
        Me.Label9.TabIndex = 21
        Me.Label9.Text = "Qty."
        Me.Label9.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'Label8
        '
        Me.Label8.BackColor = System.Drawing.Color.FromArgb(CType(CType(229, Byte), Integer), CType(CType(236, Byte), Integer), CType(CType(244, Byte), Integer))
        Me.Label8.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label8.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label8.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label8.Location = New System.Drawing.Point(291, 532)
        Me.Label8.Name = "Label8"
        Me.Label8.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label8.Size = New System.Drawing.Size(89, 17)
        Me.Label8.TabIndex = 20
        Me.Label8.Text = "Line Number:"
        Me.Label8.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'Label3
        '
        Me.Label3.BackColor = System.Drawing.Color.FromArgb(CType(CType(229, Byte), Integer), CType(CType(236, Byte), Integer), CType(CType(244, Byte), Integer))
        Me.Label3.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label3.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label3.Location = New System.Drawing.Point(528, 544)
        Me.Label3.Name = "Label3"
        Me.Label3.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label3.Size = New System.Drawing.Size(121, 17)
        Me.Label3.TabIndex = 19
        Me.Label3.Text = "TAX"
        Me.Label3.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'Label5
        '
        Me.Label5.BackColor = System.Drawing.Color.FromArgb(CType(CType(229, Byte), Integer), CType(CType(236, Byte), Integer), CType(CType(244, Byte), Integer))
        Me.Label5.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label5.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label5.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label5.Location = New System.Drawing.Point(519, 608)
        Me.Label5.Name = "Label5"
        Me.Label5.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label5.Size = New System.Drawing.Size(130, 23)
        Me.Label5.TabIndex = 18
        Me.Label5.Text = "Untaxed items Total"
        Me.Label5.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'Label6
        '
        Me.Label6.BackColor = System.Drawing.Color.FromArgb(CType(CType(229, Byte), Integer), CType(CType(236, Byte), Integer), CType(CType(244, Byte), Integer))
        Me.Label6.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label6.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label6.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label6.Location = New System.Drawing.Point(520, 680)
        Me.Label6.Name = "Label6"
        Me.Label6.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label6.Size = New System.Drawing.Size(121, 17)
        Me.Label6.TabIndex = 17
        Me.Label6.Text = "GRAND TOTAL"
        Me.Label6.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'Label4
        '
        Me.Label4.BackColor = System.Drawing.Color.FromArgb(CType(CType(229, Byte), Integer), CType(CType(236, Byte), Integer), CType(CType(244, Byte), Integer))
        Me.Label4.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label4.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label4.Location = New System.Drawing.Point(528, 640)
        Me.Label4.Name = "Label4"
        Me.Label4.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label4.Size = New System.Drawing.Size(121, 17)
        Me.Label4.TabIndex = 16
        Me.Label4.Text = "Taxed items Total"
        Me.Label4.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'Label10
        '
        Me.Label10.BackColor = System.Drawing.Color.FromArgb(CType(CType(229, Byte), Integer), CType(CType(236, Byte), Integer), CType(CType(244, Byte), Integer))
        Me.Label10.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label10.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label10.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label10.Location = New System.Drawing.Point(656, 544)
        Me.Label10.Name = "Label10"
        Me.Label10.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label10.Size = New System.Drawing.Size(38, 17)
        Me.Label10.TabIndex = 15
        Me.Label10.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'Label11
        '
        Me.Label11.BackColor = System.Drawing.Color.FromArgb(CType(CType(229, Byte), Integer), CType(CType(236, Byte), Integer), CType(CType(244, Byte), Integer))
        Me.Label11.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label11.Font = New System.Drawing.Font("Tahoma", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label11.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label11.Location = New System.Drawing.Point(648, 680)
        Me.Label11.Name = "Label11"
        Me.Label11.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label11.Size = New System.Drawing.Size(46, 25)
        Me.Label11.TabIndex = 14
        Me.Label11.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'Label13
        '
        Me.Label13.BackColor = System.Drawing.Color.FromArgb(CType(CType(229, Byte), Integer), CType(CType(236, Byte), Integer), CType(CType(244, Byte), Integer))
        Me.Label13.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label13.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label13.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label13.Location = New System.Drawing.Point(656, 640)
        Me.Label13.Name = "Label13"
        Me.Label13.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label13.Size = New System.Drawing.Size(38, 17)
        Me.Label13.TabIndex = 13
        Me.Label13.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'Label14
        '
        Me.Label14.BackColor = System.Drawing.Color.FromArgb(CType(CType(229, Byte), Integer), CType(CType(236, Byte), Integer), CType(CType(244, Byte), Integer))
        Me.Label14.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label14.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label14.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label14.Location = New System.Drawing.Point(656, 608)
        Me.Label14.Name = "Label14"
        Me.Label14.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label14.Size = New System.Drawing.Size(38, 17)
        Me.Label14.TabIndex = 12
        Me.Label14.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'Label12
        '
        Me.Label12.BackColor = System.Drawing.Color.FromArgb(CType(CType(229, Byte), Integer), CType(CType(236, Byte), Integer), CType(CType(244, Byte), Integer))
        Me.Label12.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label12.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label12.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label12.Location = New System.Drawing.Point(656, 576)
        Me.Label12.Name = "Label12"
        Me.Label12.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label12.Size = New System.Drawing.Size(38, 17)
        Me.Label12.TabIndex = 11
        Me.Label12.TextAlign = System.Drawing.ContentAlignment.TopRight
        Me.Label12.Visible = False
        '
        'Label15
        '
        Me.Label15.BackColor = System.Drawing.Color.FromArgb(CType(CType(229, Byte), Integer), CType(CType(236, Byte), Integer), CType(CType(244, Byte), Integer))
        Me.Label15.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label15.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label15.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label15.Location = New System.Drawing.Point(528, 576)
        Me.Label15.Name = "Label15"
        Me.Label15.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label15.Size = New System.Drawing.Size(121, 17)
        Me.Label15.TabIndex = 10
        Me.Label15.Text = "TAX"
        Me.Label15.TextAlign = System.Drawing.ContentAlignment.TopRight
        Me.Label15.Visible = False
        '
        'label1
        '
        Me.label1.BackColor = System.Drawing.Color.FromArgb(CType(CType(229, Byte), Integer), CType(CType(236, Byte), Integer), CType(CType(244, Byte), Integer))
        Me.label1.Cursor = System.Windows.Forms.Cursors.Default
        Me.label1.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.label1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.label1.Location = New System.Drawing.Point(8, 24)
        Me.label1.Name = "label1"
        Me.label1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.label1.Size = New System.Drawing.Size(329, 17)
        Me.label1.TabIndex = 8
        '
        'LblCom5
        '
        Me.LblCom5.BackColor = System.Drawing.Color.White
        Me.LblCom5.Cursor = System.Windows.Forms.Cursors.Default
        Me.LblCom5.Font = New System.Drawing.Font("Tahoma", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LblCom5.ForeColor = System.Drawing.SystemColors.ControlText
        Me.LblCom5.Location = New System.Drawing.Point(77, 96)
        Me.LblCom5.Name = "LblCom5"
        Me.LblCom5.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LblCom5.Size = New System.Drawing.Size(50, 23)
        Me.LblCom5.TabIndex = 43
        Me.LblCom5.Text = "Label"
        Me.LblCom5.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me.LblCom5.Visible = False
        '
        'LblCom6
        '
        Me.LblCom6.BackColor = System.Drawing.Color.White
        Me.LblCom6.Cursor = System.Windows.Forms.Cursors.Default
        Me.LblCom6.Font = New System.Drawing.Font("Tahoma", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LblCom6.ForeColor = System.Drawing.SystemColors.ControlText
        Me.LblCom6.Location = New System.Drawing.Point(157, 96)
        Me.LblCom6.Name = "LblCom6"
        Me.LblCom6.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LblCom6.Size = New System.Drawing.Size(50, 23)
        Me.LblCom6.TabIndex = 42
        Me.LblCom6.Text = "Label"
        Me.LblCom6.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me.LblCom6.Visible = False
        '
        'LblCom7
        '
        Me.LblCom7.BackColor = System.Drawing.Color.White
        Me.LblCom7.Cursor = System.Windows.Forms.Cursors.Default
        Me.LblCom7.Font = New System.Drawing.Font("Tahoma", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LblCom7.ForeColor = System.Drawing.SystemColors.ControlText
        Me.LblCom7.Location = New System.Drawing.Point(237, 96)
        Me.LblCom7.Name = "LblCom7"
        Me.LblCom7.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LblCom7.Size = New System.Drawing.Size(50, 23)
        Me.LblCom7.TabIndex = 41
        Me.LblCom7.Text = "Label"
        Me.LblCom7.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me.LblCom7.Visible = False
        '
        'LblCom8
        '
        Me.LblCom8.BackColor = System.Drawing.Color.White
        Me.LblCom8.Cursor = System.Windows.Forms.Cursors.Default
        Me.LblCom8.Font = New System.Drawing.Font("Tahoma", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LblCom8.ForeColor = System.Drawing.SystemColors.ControlText
        Me.LblCom8.Location = New System.Drawing.Point(317, 96)
        Me.LblCom8.Name = "LblCom8"
        Me.LblCom8.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LblCom8.Size = New System.Drawing.Size(50, 23)
        Me.LblCom8.TabIndex = 40
        Me.LblCom8.Text = "Label"
        Me.LblCom8.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me.LblCom8.Visible = False
        '
        'LblCom10
        '
        Me.LblCom10.BackColor = System.Drawing.Color.White
        Me.LblCom10.Cursor = System.Windows.Forms.Cursors.Default
        Me.LblCom10.Font = New System.Drawing.Font("Tahoma", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LblCom10.ForeColor = System.Drawing.SystemColors.ControlText
        Me.LblCom10.Location = New System.Drawing.Point(397, 96)
        Me.LblCom10.Name = "LblCom10"
        Me.LblCom10.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LblCom10.Size = New System.Drawing.Size(50, 23)
        Me.LblCom10.TabIndex = 39
        Me.LblCom10.Text = "Label"
        Me.LblCom10.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me.LblCom10.Visible = False
        '
        'LblCom11
        '
        Me.LblCom11.BackColor = System.Drawing.Color.White
        Me.LblCom11.Cursor = System.Windows.Forms.Cursors.Default
        Me.LblCom11.Font = New System.Drawing.Font("Tahoma", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LblCom11.ForeColor = System.Drawing.SystemColors.ControlText
        Me.LblCom11.Location = New System.Drawing.Point(477, 96)
        Me.LblCom11.Name = "LblCom11"
        Me.LblCom11.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LblCom11.Size = New System.Drawing.Size(50, 23)
        Me.LblCom11.TabIndex = 38
        Me.LblCom11.Text = "Label"
        Me.LblCom11.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me.LblCom11.Visible = False
        '
        'LblCom12
        '
        Me.LblCom12.BackColor = System.Drawing.Color.White
        Me.LblCom12.Cursor = System.Windows.Forms.Cursors.Default
        Me.LblCom12.Font = New System.Drawing.Font("Tahoma", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LblCom12.ForeColor = System.Drawing.SystemColors.ControlText
        Me.LblCom12.Location = New System.Drawing.Point(557, 96)
        Me.LblCom12.Name = "LblCom12"
        Me.LblCom12.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LblCom12.Size = New System.Drawing.Size(50, 23)
        Me.LblCom12.TabIndex = 37
        Me.LblCom12.Text = "Label"
        Me.LblCom12.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me.LblCom12.Visible = False
        '
        'DataGridView1
        '
        Me.DataGridView1.AllowUserToAddRows = False
        Me.DataGridView1.AllowUserToDeleteRows = False
        Me.DataGridView1.Anchor = System.Windows.Forms.AnchorStyles.Top
        Me.DataGridView1.BackgroundColor = System.Drawing.Color.White
        DataGridViewCellStyle1.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle1.BackColor = System.Drawing.Color.White
        DataGridViewCellStyle1.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle1.ForeColor = System.Drawing.Color.Black
        DataGridViewCellStyle1.SelectionBackColor = System.Drawing.Color.White
        DataGridViewCellStyle1.SelectionForeColor = System.Drawing.Color.Black
        DataGridViewCellStyle1.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.DataGridView1.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle1
        Me.DataGridView1.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        DataGridViewCellStyle2.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle2.BackColor = System.Drawing.SystemColors.Window
        DataGridViewCellStyle2.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle2.ForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle2.SelectionBackColor = System.Drawing.SystemColors.ControlDark
        DataGridViewCellStyle2.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle2.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.DataGridView1.DefaultCellStyle = DataGridViewCellStyle2
        Me.DataGridView1.EditMode = System.Windows.Forms.DataGridViewEditMode.EditProgrammatically
        Me.DataGridView1.GridColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.DataGridView1.Location = New System.Drawing.Point(8, 210)
        Me.DataGridView1.Name = "DataGridView1"
        Me.DataGridView1.ReadOnly = True
        DataGridViewCellStyle3.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle3.BackColor = System.Drawing.Color.White
        DataGridViewCellStyle3.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle3.ForeColor = System.Drawing.Color.Black
        DataGridViewCellStyle3.SelectionBackColor = System.Drawing.SystemColors.ControlDark
        DataGridViewCellStyle3.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle3.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.DataGridView1.RowHeadersDefaultCellStyle = DataGridViewCellStyle3
        Me.DataGridView1.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.DataGridView1.Size = New System.Drawing.Size(833, 232)
        Me.DataGridView1.TabIndex = 182
        '
        'WebBrowser1
        '
        Me.WebBrowser1.Location = New System.Drawing.Point(507, 703)
        Me.WebBrowser1.MinimumSize = New System.Drawing.Size(20, 20)
        Me.WebBrowser1.Name = "WebBrowser1"
        Me.WebBrowser1.Size = New System.Drawing.Size(179, 24)
        Me.WebBrowser1.TabIndex = 219
        Me.WebBrowser1.Visible = False
        '
        'Label7
        '
        Me.Label7.BackColor = System.Drawing.Color.FromArgb(CType(CType(229, Byte), Integer), CType(CType(236, Byte), Integer), CType(CType(244, Byte), Integer))
        Me.Label7.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label7.Font = New System.Drawing.Font("Tahoma", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label7.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label7.Location = New System.Drawing.Point(347, 288)
        Me.Label7.Name = "Label7"
        Me.Label7.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label7.Size = New System.Drawing.Size(294, 63)
        Me.Label7.TabIndex = 221
        Me.Label7.Text = "Routine System Maintenance" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Please Wait"
        Me.Label7.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.Label7.Visible = False
        '
        'PicCom17
        '
        Me.PicCom17.BackColor = System.Drawing.Color.White
        Me.PicCom17.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Zoom
        Me.PicCom17.Cursor = System.Windows.Forms.Cursors.Default
        Me.PicCom17.Location = New System.Drawing.Point(880, 64)
        Me.PicCom17.Name = "PicCom17"
        Me.PicCom17.Size = New System.Drawing.Size(45, 33)
        Me.PicCom17.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PicCom17.TabIndex = 72
        Me.PicCom17.TabStop = False
        Me.PicCom17.Visible = False
        '
        'PicCom14
        '
        Me.PicCom14.BackColor = System.Drawing.Color.White
        Me.PicCom14.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Zoom
        Me.PicCom14.Cursor = System.Windows.Forms.Cursors.Default
        Me.PicCom14.Location = New System.Drawing.Point(640, 64)
        Me.PicCom14.Name = "PicCom14"
        Me.PicCom14.Size = New System.Drawing.Size(45, 33)
        Me.PicCom14.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PicCom14.TabIndex = 73
        Me.PicCom14.TabStop = False
        Me.PicCom14.Visible = False
        '
        'PicCom15
        '
        Me.PicCom15.BackColor = System.Drawing.Color.White
        Me.PicCom15.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Zoom
        Me.PicCom15.Cursor = System.Windows.Forms.Cursors.Default
        Me.PicCom15.Location = New System.Drawing.Point(720, 64)
        Me.PicCom15.Name = "PicCom15"
        Me.PicCom15.Size = New System.Drawing.Size(45, 33)
        Me.PicCom15.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PicCom15.TabIndex = 74
        Me.PicCom15.TabStop = False
        Me.PicCom15.Visible = False
        '
        'PicCom16
        '
        Me.PicCom16.BackColor = System.Drawing.Color.White
        Me.PicCom16.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Zoom
        Me.PicCom16.Cursor = System.Windows.Forms.Cursors.Default
        Me.PicCom16.Location = New System.Drawing.Point(800, 64)
        Me.PicCom16.Name = "PicCom16"
        Me.PicCom16.Size = New System.Drawing.Size(45, 33)
        Me.PicCom16.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PicCom16.TabIndex = 75
        Me.PicCom16.TabStop = False
        Me.PicCom16.Visible = False
        '
        'PicCom5
        '
        Me.PicCom5.BackColor = System.Drawing.Color.White
        Me.PicCom5.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Zoom
        Me.PicCom5.Cursor = System.Windows.Forms.Cursors.Default
        Me.PicCom5.Location = New System.Drawing.Point(80, 64)
        Me.PicCom5.Name = "PicCom5"
        Me.PicCom5.Size = New System.Drawing.Size(45, 33)
        Me.PicCom5.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PicCom5.TabIndex = 83
        Me.PicCom5.TabStop = False
        Me.PicCom5.Visible = False
        '
        'PicCom6
        '
        Me.PicCom6.BackColor = System.Drawing.Color.White
        Me.PicCom6.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Zoom
        Me.PicCom6.Cursor = System.Windows.Forms.Cursors.Default
        Me.PicCom6.Location = New System.Drawing.Point(160, 64)
        Me.PicCom6.Name = "PicCom6"
        Me.PicCom6.Size = New System.Drawing.Size(45, 33)
        Me.PicCom6.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PicCom6.TabIndex = 84
        Me.PicCom6.TabStop = False
        Me.PicCom6.Visible = False
        '
        'PicCom7
        '
        Me.PicCom7.BackColor = System.Drawing.Color.White
        Me.PicCom7.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Zoom
        Me.PicCom7.Cursor = System.Windows.Forms.Cursors.Default
        Me.PicCom7.Location = New System.Drawing.Point(240, 64)
        Me.PicCom7.Name = "PicCom7"
        Me.PicCom7.Size = New System.Drawing.Size(45, 33)
        Me.PicCom7.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PicCom7.TabIndex = 85
        Me.PicCom7.TabStop = False
        Me.PicCom7.Visible = False
        '
        'PicCom8
        '
        Me.PicCom8.BackColor = System.Drawing.Color.White
        Me.PicCom8.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Zoom
        Me.PicCom8.Cursor = System.Windows.Forms.Cursors.Default
        Me.PicCom8.Location = New System.Drawing.Point(320, 64)
        Me.PicCom8.Name = "PicCom8"
        Me.PicCom8.Size = New System.Drawing.Size(45, 33)
        Me.PicCom8.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PicCom8.TabIndex = 86
        Me.PicCom8.TabStop = False
        Me.PicCom8.Visible = False
        '
        'PicCom10
        '
        Me.PicCom10.BackColor = System.Drawing.Color.White
        Me.PicCom10.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Zoom
        Me.PicCom10.Cursor = System.Windows.Forms.Cursors.Default
        Me.PicCom10.Location = New System.Drawing.Point(400, 64)
        Me.PicCom10.Name = "PicCom10"
        Me.PicCom10.Size = New System.Drawing.Size(45, 33)
        Me.PicCom10.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PicCom10.TabIndex = 87
        Me.PicCom10.TabStop = False
        Me.PicCom10.Visible = False
        '
        'PicCom11
        '
        Me.PicCom11.BackColor = System.Drawing.Color.White
        Me.PicCom11.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Zoom
        Me.PicCom11.Cursor = System.Windows.Forms.Cursors.Default
        Me.PicCom11.Location = New System.Drawing.Point(480, 64)
        Me.PicCom11.Name = "PicCom11"
        Me.PicCom11.Size = New System.Drawing.Size(45, 33)
        Me.PicCom11.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PicCom11.TabIndex = 88
        Me.PicCom11.TabStop = False
        Me.PicCom11.Visible = False
        '
        'PicCom12
        '
        Me.PicCom12.BackColor = System.Drawing.Color.White
        Me.PicCom12.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Zoom
        Me.PicCom12.Cursor = System.Windows.Forms.Cursors.Default
        Me.PicCom12.Location = New System.Drawing.Point(560, 64)
        Me.PicCom12.Name = "PicCom12"
        Me.PicCom12.Size = New System.Drawing.Size(45, 33)
        Me.PicCom12.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PicCom12.TabIndex = 89
        Me.PicCom12.TabStop = False
        Me.PicCom12.Visible = False
        '
        'Button35
        '
        Me.Button35.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.Button35.BackgroundImage = CType(resources.GetObject("Button35.BackgroundImage"), System.Drawing.Image)
        Me.Button35.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Zoom
        Me.Button35.FlatAppearance.BorderSize = 0
        Me.Button35.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Button35.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Me.Button35.ForeColor = System.Drawing.Color.White
        Me.Button35.Location = New System.Drawing.Point(887, 429)
        Me.Button35.Name = "Button35"
        Me.Button35.Size = New System.Drawing.Size(100, 20)
        Me.Button35.TabIndex = 244
        Me.Button35.UseVisualStyleBackColor = True
        Me.Button35.Visible = False
        '
        'Button34
        '
        Me.Button34.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.Button34.BackgroundImage = CType(resources.GetObject("Button34.BackgroundImage"), System.Drawing.Image)
        Me.Button34.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Zoom
        Me.Button34.FlatAppearance.BorderSize = 0
        Me.Button34.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Button34.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Me.Button34.ForeColor = System.Drawing.Color.White
        Me.Button34.Location = New System.Drawing.Point(887, 147)
        Me.Button34.Name = "Button34"
        Me.Button34.Size = New System.Drawing.Size(100, 20)
        Me.Button34.TabIndex = 243
        Me.Button34.UseVisualStyleBackColor = True
        Me.Button34.Visible = False
        '
        'Button26
        '
        Me.Button26.BackgroundImage = CType(resources.GetObject("Button26.BackgroundImage"), System.Drawing.Image)
        Me.Button26.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Zoom
        Me.Button26.FlatAppearance.BorderColor = System.Drawing.Color.White
        Me.Button26.FlatAppearance.BorderSize = 0
        Me.Button26.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Button26.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button26.ForeColor = System.Drawing.Color.White
        Me.Button26.Location = New System.Drawing.Point(860, 169)
        Me.Button26.Name = "Button26"
        Me.Button26.Size = New System.Drawing.Size(71, 60)
        Me.Button26.TabIndex = 242
        Me.Button26.UseVisualStyleBackColor = True
        Me.Button26.Visible = False
        '
        'Button27
        '
        Me.Button27.BackgroundImage = CType(resources.GetObject("Button27.BackgroundImage"), System.Drawing.Image)
        Me.Button27.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Zoom
        Me.Button27.FlatAppearance.BorderColor = System.Drawing.Color.White
        Me.Button27.FlatAppearance.BorderSize = 0
        Me.Button27.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Button27.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button27.ForeColor = System.Drawing.Color.White
        Me.Button27.Location = New System.Drawing.Point(940, 169)
        Me.Button27.Name = "Button27"
        Me.Button27.Size = New System.Drawing.Size(71, 60)
        Me.Button27.TabIndex = 241
        Me.Button27.UseVisualStyleBackColor = True
        Me.Button27.Visible = False
        '
        'Button28
        '
        Me.Button28.BackgroundImage = CType(resources.GetObject("Button28.BackgroundImage"), System.Drawing.Image)
        Me.Button28.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Zoom
        Me.Button28.FlatAppearance.BorderColor = System.Drawing.Color.White
        Me.Button28.FlatAppearance.BorderSize = 0
        Me.Button28.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Button28.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button28.ForeColor = System.Drawing.Color.White
        Me.Button28.Location = New System.Drawing.Point(860, 235)
        Me.Button28.Name = "Button28"
        Me.Button28.Size = New System.Drawing.Size(71, 60)
        Me.Button28.TabIndex = 240
        Me.Button28.UseVisualStyleBackColor = True
        Me.Button28.Visible = False
        '
        'Button29
        '
        Me.Button29.BackgroundImage = CType(resources.GetObject("Button29.BackgroundImage"), System.Drawing.Image)
        Me.Button29.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Zoom
        Me.Button29.FlatAppearance.BorderColor = System.Drawing.Color.White
        Me.Button29.FlatAppearance.BorderSize = 0
        Me.Button29.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Button29.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button29.ForeColor = System.Drawing.Color.White
        Me.Button29.Location = New System.Drawing.Point(940, 235)
        Me.Button29.Name = "Button29"
        Me.Button29.Size = New System.Drawing.Size(71, 60)
        Me.Button29.TabIndex = 239
        Me.Button29.UseVisualStyleBackColor = True
        Me.Button29.Visible = False
        '
        'Button30
        '
        Me.Button30.BackgroundImage = CType(resources.GetObject("Button30.BackgroundImage"), System.Drawing.Image)
        Me.Button30.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Zoom
        Me.Button30.FlatAppearance.BorderColor = System.Drawing.Color.White
        Me.Button30.FlatAppearance.BorderSize = 0
        Me.Button30.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Button30.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button30.ForeColor = System.Drawing.Color.White
        Me.Button30.Location = New System.Drawing.Point(860, 301)
        Me.Button30.Name = "Button30"
        Me.Button30.Size = New System.Drawing.Size(71, 60)
        Me.Button30.TabIndex = 238
        Me.Button30.UseVisualStyleBackColor = True
        Me.Button30.Visible = False
        '
        'Button31
        '
        Me.Button31.BackgroundImage = CType(resources.GetObject("Button31.BackgroundImage"), System.Drawing.Image)
        Me.Button31.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Zoom
        Me.Button31.FlatAppearance.BorderColor = System.Drawing.Color.White
        Me.Button31.FlatAppearance.BorderSize = 0
        Me.Button31.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Button31.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button31.ForeColor = System.Drawing.Color.White
        Me.Button31.Location = New System.Drawing.Point(940, 301)
        Me.Button31.Name = "Button31"
        Me.Button31.Size = New System.Drawing.Size(71, 60)
        Me.Button31.TabIndex = 236
        Me.Button31.UseVisualStyleBackColor = True
        Me.Button31.Visible = False
        '
        'Button32
        '
        Me.Button32.BackgroundImage = CType(resources.GetObject("Button32.BackgroundImage"), System.Drawing.Image)
        Me.Button32.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Zoom
        Me.Button32.FlatAppearance.BorderColor = System.Drawing.Color.White
        Me.Button32.FlatAppearance.BorderSize = 0
        Me.Button32.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Button32.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button32.ForeColor = System.Drawing.Color.White
        Me.Button32.Location = New System.Drawing.Point(860, 367)
        Me.Button32.Name = "Button32"
        Me.Button32.Size = New System.Drawing.Size(71, 60)
        Me.Button32.TabIndex = 235
        Me.Button32.UseVisualStyleBackColor = True
        Me.Button32.Visible = False
        '
        'Button33
        '
        Me.Button33.BackgroundImage = CType(resources.GetObject("Button33.BackgroundImage"), System.Drawing.Image)
        Me.Button33.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Zoom
        Me.Button33.FlatAppearance.BorderColor = System.Drawing.Color.White
        Me.Button33.FlatAppearance.BorderSize = 0
        Me.Button33.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Button33.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button33.ForeColor = System.Drawing.Color.White
        Me.Button33.Location = New System.Drawing.Point(940, 367)
        Me.Button33.Name = "Button33"
        Me.Button33.Size = New System.Drawing.Size(71, 60)
        Me.Button33.TabIndex = 237
        Me.Button33.UseVisualStyleBackColor = True
        Me.Button33.Visible = False
        '
        'PictureBox5
        '
        Me.PictureBox5.Image = CType(resources.GetObject("PictureBox5.Image"), System.Drawing.Image)
        Me.PictureBox5.Location = New System.Drawing.Point(434, 672)
        Me.PictureBox5.Name = "PictureBox5"
        Me.PictureBox5.Size = New System.Drawing.Size(58, 56)
        Me.PictureBox5.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PictureBox5.TabIndex = 218
        Me.PictureBox5.TabStop = False
        Me.PictureBox5.Visible = False
        '
        'Button25
        '
        Me.Button25.BackgroundImage = CType(resources.GetObject("Button25.BackgroundImage"), System.Drawing.Image)
        Me.Button25.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Zoom
        Me.Button25.FlatAppearance.BorderSize = 0
        Me.Button25.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Button25.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Me.Button25.ForeColor = System.Drawing.Color.White
        Me.Button25.Location = New System.Drawing.Point(624, 462)
        Me.Button25.Name = "Button25"
        Me.Button25.Size = New System.Drawing.Size(105, 43)
        Me.Button25.TabIndex = 217
        Me.Button25.Text = "Service Charge"
        Me.Button25.UseVisualStyleBackColor = True
        '
        'Button21
        '
        Me.Button21.BackgroundImage = CType(resources.GetObject("Button21.BackgroundImage"), System.Drawing.Image)
        Me.Button21.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Zoom
        Me.Button21.FlatAppearance.BorderColor = System.Drawing.Color.White
        Me.Button21.FlatAppearance.BorderSize = 0
        Me.Button21.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Button21.Font = New System.Drawing.Font("Tahoma", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button21.ForeColor = System.Drawing.Color.White
        Me.Button21.Location = New System.Drawing.Point(430, 147)
        Me.Button21.Name = "Button21"
        Me.Button21.Size = New System.Drawing.Size(71, 60)
        Me.Button21.TabIndex = 214
        Me.Button21.UseVisualStyleBackColor = True
        Me.Button21.Visible = False
        '
        'Button22
        '
        Me.Button22.BackgroundImage = CType(resources.GetObject("Button22.BackgroundImage"), System.Drawing.Image)
        Me.Button22.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Zoom
        Me.Button22.FlatAppearance.BorderColor = System.Drawing.Color.White
        Me.Button22.FlatAppearance.BorderSize = 0
        Me.Button22.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Button22.Font = New System.Drawing.Font("Tahoma", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button22.ForeColor = System.Drawing.Color.White
        Me.Button22.Location = New System.Drawing.Point(507, 147)
        Me.Button22.Name = "Button22"
        Me.Button22.Size = New System.Drawing.Size(71, 60)
        Me.Button22.TabIndex = 213
        Me.Button22.UseVisualStyleBackColor = True
        Me.Button22.Visible = False
        '
        'Button23
        '
        Me.Button23.BackgroundImage = CType(resources.GetObject("Button23.BackgroundImage"), System.Drawing.Image)
        Me.Button23.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Zoom
        Me.Button23.FlatAppearance.BorderColor = System.Drawing.Color.White
        Me.Button23.FlatAppearance.BorderSize = 0
        Me.Button23.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Button23.Font = New System.Drawing.Font("Tahoma", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button23.ForeColor = System.Drawing.Color.White
        Me.Button23.Location = New System.Drawing.Point(584, 147)
        Me.Button23.Name = "Button23"
        Me.Button23.Size = New System.Drawing.Size(71, 60)
        Me.Button23.TabIndex = 212
        Me.Button23.UseVisualStyleBackColor = True
        Me.Button23.Visible = False
        '
        'Button24
        '
        Me.Button24.BackgroundImage = CType(resources.GetObject("Button24.BackgroundImage"), System.Drawing.Image)
        Me.Button24.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Zoom
        Me.Button24.FlatAppearance.BorderColor = System.Drawing.Color.White
        Me.Button24.FlatAppearance.BorderSize = 0
        Me.Button24.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Button24.Font = New System.Drawing.Font("Tahoma", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button24.ForeColor = System.Drawing.Color.White
        Me.Button24.Location = New System.Drawing.Point(661, 147)
        Me.Button24.Name = "Button24"
        Me.Button24.Size = New System.Drawing.Size(71, 60)
        Me.Button24.TabIndex = 211
        Me.Button24.UseVisualStyleBackColor = True
        Me.Button24.Visible = False
        '
        'Button19
        '
        Me.Button19.BackgroundImage = CType(resources.GetObject("Button19.BackgroundImage"), System.Drawing.Image)
        Me.Button19.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Zoom
        Me.Button19.FlatAppearance.BorderColor = System.Drawing.Color.White
        Me.Button19.FlatAppearance.BorderSize = 0
        Me.Button19.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Button19.Font = New System.Drawing.Font("Tahoma", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button19.ForeColor = System.Drawing.Color.White
        Me.Button19.Location = New System.Drawing.Point(276, 147)
        Me.Button19.Name = "Button19"
        Me.Button19.Size = New System.Drawing.Size(71, 60)
        Me.Button19.TabIndex = 210
        Me.Button19.UseVisualStyleBackColor = True
        Me.Button19.Visible = False
        '
        'Button20
        '
        Me.Button20.BackgroundImage = CType(resources.GetObject("Button20.BackgroundImage"), System.Drawing.Image)
        Me.Button20.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Zoom
        Me.Button20.FlatAppearance.BorderColor = System.Drawing.Color.White
        Me.Button20.FlatAppearance.BorderSize = 0
        Me.Button20.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Button20.Font = New System.Drawing.Font("Tahoma", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button20.ForeColor = System.Drawing.Color.White
        Me.Button20.Location = New System.Drawing.Point(353, 147)
        Me.Button20.Name = "Button20"
        Me.Button20.Size = New System.Drawing.Size(71, 60)
        Me.Button20.TabIndex = 209
        Me.Button20.UseVisualStyleBackColor = True
        Me.Button20.Visible = False
        '
        'Button18
        '
        Me.Button18.BackgroundImage = CType(resources.GetObject("Button18.BackgroundImage"), System.Drawing.Image)
        Me.Button18.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Zoom
        Me.Button18.FlatAppearance.BorderColor = System.Drawing.Color.White
        Me.Button18.FlatAppearance.BorderSize = 0
        Me.Button18.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Button18.Font = New System.Drawing.Font("Tahoma", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button18.ForeColor = System.Drawing.Color.White
        Me.Button18.Location = New System.Drawing.Point(199, 147)
        Me.Button18.Name = "Button18"
        Me.Button18.Size = New System.Drawing.Size(71, 60)
        Me.Button18.TabIndex = 208
        Me.Button18.UseVisualStyleBackColor = True
        Me.Button18.Visible = False
        '
        'Button17
        '
        Me.Button17.BackgroundImage = CType(resources.GetObject("Button17.BackgroundImage"), System.Drawing.Image)
        Me.Button17.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Zoom
        Me.Button17.FlatAppearance.BorderColor = System.Drawing.Color.White
        Me.Button17.FlatAppearance.BorderSize = 0
        Me.Button17.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Button17.Font = New System.Drawing.Font("Tahoma", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button17.ForeColor = System.Drawing.Color.White
        Me.Button17.Location = New System.Drawing.Point(122, 147)
        Me.Button17.Name = "Button17"
        Me.Button17.Size = New System.Drawing.Size(71, 60)
        Me.Button17.TabIndex = 207
        Me.Button17.UseVisualStyleBackColor = True
        Me.Button17.Visible = False
        '
        'Button12
        '
        Me.Button12.BackgroundImage = CType(resources.GetObject("Button12.BackgroundImage"), System.Drawing.Image)
        Me.Button12.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Zoom
        Me.Button12.FlatAppearance.BorderSize = 0
        Me.Button12.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Button12.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Me.Button12.ForeColor = System.Drawing.Color.White
        Me.Button12.Location = New System.Drawing.Point(752, 462)
        Me.Button12.Name = "Button12"
        Me.Button12.Size = New System.Drawing.Size(105, 43)
        Me.Button12.TabIndex = 206
        Me.Button12.Text = "Tip Receipt"
        Me.Button12.UseVisualStyleBackColor = True
        '
        'Button16
        '
        Me.Button16.BackgroundImage = CType(resources.GetObject("Button16.BackgroundImage"), System.Drawing.Image)
        Me.Button16.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Zoom
        Me.Button16.FlatAppearance.BorderSize = 0
        Me.Button16.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Button16.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Me.Button16.ForeColor = System.Drawing.Color.White
        Me.Button16.Location = New System.Drawing.Point(763, 160)
        Me.Button16.Name = "Button16"
        Me.Button16.Size = New System.Drawing.Size(46, 39)
        Me.Button16.TabIndex = 199
        Me.Button16.UseVisualStyleBackColor = True
        Me.Button16.Visible = False
        '
        'Button15
        '
        Me.Button15.BackgroundImage = CType(resources.GetObject("Button15.BackgroundImage"), System.Drawing.Image)
        Me.Button15.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Zoom
        Me.Button15.FlatAppearance.BorderSize = 0
        Me.Button15.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Button15.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Me.Button15.ForeColor = System.Drawing.Color.White
        Me.Button15.Location = New System.Drawing.Point(43, 160)
        Me.Button15.Name = "Button15"
        Me.Button15.Size = New System.Drawing.Size(46, 39)
        Me.Button15.TabIndex = 198
        Me.Button15.UseVisualStyleBackColor = True
        Me.Button15.Visible = False
        '
        'Button14
        '
        Me.Button14.BackgroundImage = CType(resources.GetObject("Button14.BackgroundImage"), System.Drawing.Image)
        Me.Button14.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Zoom
        Me.Button14.FlatAppearance.BorderSize = 0
        Me.Button14.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Button14.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Me.Button14.ForeColor = System.Drawing.Color.White
        Me.Button14.Location = New System.Drawing.Point(8, 82)
        Me.Button14.Name = "Button14"
        Me.Button14.Size = New System.Drawing.Size(46, 39)
        Me.Button14.TabIndex = 197
        Me.Button14.UseVisualStyleBackColor = True
        Me.Button14.Visible = False
        '
        'Button13
        '
        Me.Button13.BackgroundImage = CType(resources.GetObject("Button13.BackgroundImage"), System.Drawing.Image)
        Me.Button13.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Zoom
        Me.Button13.FlatAppearance.BorderSize = 0
        Me.Button13.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Button13.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Me.Button13.ForeColor = System.Drawing.Color.White
        Me.Button13.Location = New System.Drawing.Point(955, 82)
        Me.Button13.Name = "Button13"
        Me.Button13.Size = New System.Drawing.Size(46, 39)
        Me.Button13.TabIndex = 196
        Me.Button13.UseVisualStyleBackColor = True
        Me.Button13.Visible = False
        '
        'Button11
        '
        Me.Button11.BackgroundImage = CType(resources.GetObject("Button11.BackgroundImage"), System.Drawing.Image)
        Me.Button11.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Zoom
        Me.Button11.FlatAppearance.BorderSize = 0
        Me.Button11.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Button11.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Me.Button11.ForeColor = System.Drawing.Color.White
        Me.Button11.Location = New System.Drawing.Point(882, 462)
        Me.Button11.Name = "Button11"
        Me.Button11.Size = New System.Drawing.Size(105, 43)
        Me.Button11.TabIndex = 195
        Me.Button11.Text = "Discount"
        Me.Button11.UseVisualStyleBackColor = True
        '
        'Button10
        '
        Me.Button10.BackgroundImage = My.Resources.Resources.Button1
        Me.Button10.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Zoom
        Me.Button10.FlatAppearance.BorderSize = 0
        Me.Button10.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Button10.Font = New System.Drawing.Font("Tahoma", 17.25!, System.Drawing.FontStyle.Bold)
        Me.Button10.ForeColor = System.Drawing.Color.White
        Me.Button10.Location = New System.Drawing.Point(867, 537)
        Me.Button10.Name = "Button10"
        Me.Button10.Size = New System.Drawing.Size(137, 168)
        Me.Button10.TabIndex = 194
        Me.Button10.Text = "TENDER"
        Me.Button10.UseVisualStyleBackColor = True
        '
        'Button9
        '
        Me.Button9.BackgroundImage = CType(resources.GetObject("Button9.BackgroundImage"), System.Drawing.Image)
        Me.Button9.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Zoom
        Me.Button9.FlatAppearance.BorderSize = 0
        Me.Button9.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Button9.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Me.Button9.ForeColor = System.Drawing.Color.White
        Me.Button9.Location = New System.Drawing.Point(176, 640)
        Me.Button9.Name = "Button9"
        Me.Button9.Size = New System.Drawing.Size(105, 43)
        Me.Button9.TabIndex = 193
        Me.Button9.Text = "Custom Item"
        Me.Button9.UseVisualStyleBackColor = True
        '
        'Button8
        '
        Me.Button8.BackgroundImage = CType(resources.GetObject("Button8.BackgroundImage"), System.Drawing.Image)
        Me.Button8.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Zoom
        Me.Button8.FlatAppearance.BorderSize = 0
        Me.Button8.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Button8.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Me.Button8.ForeColor = System.Drawing.Color.White
        Me.Button8.Location = New System.Drawing.Point(288, 591)
        Me.Button8.Name = "Button8"
        Me.Button8.Size = New System.Drawing.Size(105, 43)
        Me.Button8.TabIndex = 190
        Me.Button8.Text = "Clear"
        Me.Button8.UseVisualStyleBackColor = True
        '
        'Button7
        '
        Me.Button7.BackgroundImage = CType(resources.GetObject("Button7.BackgroundImage"), System.Drawing.Image)
        Me.Button7.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Zoom
        Me.Button7.FlatAppearance.BorderSize = 0
        Me.Button7.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Button7.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Me.Button7.ForeColor = System.Drawing.Color.White
        Me.Button7.Location = New System.Drawing.Point(288, 640)
        Me.Button7.Name = "Button7"
        Me.Button7.Size = New System.Drawing.Size(105, 43)
        Me.Button7.TabIndex = 189
        Me.Button7.Text = "Clear All"
        Me.Button7.UseVisualStyleBackColor = True
        '
        'Button6
        '
        Me.Button6.BackgroundImage = CType(resources.GetObject("Button6.BackgroundImage"), System.Drawing.Image)
        Me.Button6.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Zoom
        Me.Button6.FlatAppearance.BorderSize = 0
        Me.Button6.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Button6.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Me.Button6.ForeColor = System.Drawing.Color.White
        Me.Button6.Location = New System.Drawing.Point(176, 591)
        Me.Button6.Name = "Button6"
        Me.Button6.Size = New System.Drawing.Size(105, 43)
        Me.Button6.TabIndex = 188
        Me.Button6.Text = "Edit Price"
        Me.Button6.UseVisualStyleBackColor = True
        '
        'Button5
        '
        Me.Button5.BackgroundImage = CType(resources.GetObject("Button5.BackgroundImage"), System.Drawing.Image)
        Me.Button5.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Zoom
        Me.Button5.FlatAppearance.BorderSize = 0
        Me.Button5.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Button5.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Me.Button5.ForeColor = System.Drawing.Color.White
        Me.Button5.Location = New System.Drawing.Point(176, 544)
        Me.Button5.Name = "Button5"
        Me.Button5.Size = New System.Drawing.Size(105, 43)
        Me.Button5.TabIndex = 187
        Me.Button5.Text = "Delete a line"
        Me.Button5.UseVisualStyleBackColor = True
        '
        'Button4
        '
        Me.Button4.BackgroundImage = CType(resources.GetObject("Button4.BackgroundImage"), System.Drawing.Image)
        Me.Button4.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Zoom
        Me.Button4.FlatAppearance.BorderSize = 0
        Me.Button4.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Button4.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button4.ForeColor = System.Drawing.Color.White
        Me.Button4.Location = New System.Drawing.Point(8, 520)
        Me.Button4.Name = "Button4"
        Me.Button4.Size = New System.Drawing.Size(76, 91)
        Me.Button4.TabIndex = 186
        Me.Button4.Text = "Floor" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Table" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "View"
        Me.Button4.UseVisualStyleBackColor = True
        '
        'Button3
        '
        Me.Button3.BackgroundImage = CType(resources.GetObject("Button3.BackgroundImage"), System.Drawing.Image)
        Me.Button3.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Zoom
        Me.Button3.FlatAppearance.BorderSize = 0
        Me.Button3.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Button3.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button3.ForeColor = System.Drawing.Color.White
        Me.Button3.Location = New System.Drawing.Point(88, 520)
        Me.Button3.Name = "Button3"
        Me.Button3.Size = New System.Drawing.Size(76, 91)
        Me.Button3.TabIndex = 185
        Me.Button3.Text = "Pickup or" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Delivery"
        Me.Button3.UseVisualStyleBackColor = True
        '
        'Button2
        '
        Me.Button2.BackgroundImage = CType(resources.GetObject("Button2.BackgroundImage"), System.Drawing.Image)
        Me.Button2.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Zoom
        Me.Button2.FlatAppearance.BorderSize = 0
        Me.Button2.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Button2.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button2.ForeColor = System.Drawing.Color.White
        Me.Button2.Location = New System.Drawing.Point(88, 616)
        Me.Button2.Name = "Button2"
        Me.Button2.Size = New System.Drawing.Size(76, 91)
        Me.Button2.TabIndex = 184
        Me.Button2.Text = "OnScreen" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Keyboard"
        Me.Button2.UseVisualStyleBackColor = True
        '
        'Button1
        '
        Me.Button1.BackgroundImage = CType(resources.GetObject("Button1.BackgroundImage"), System.Drawing.Image)
        Me.Button1.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Zoom
        Me.Button1.FlatAppearance.BorderSize = 0
        Me.Button1.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Button1.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button1.ForeColor = System.Drawing.Color.White
        Me.Button1.Location = New System.Drawing.Point(8, 616)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(76, 91)
        Me.Button1.TabIndex = 183
        Me.Button1.Text = "Log-Out"
        Me.Button1.UseVisualStyleBackColor = True
        '
        'Image2
        '
        Me.Image2.Cursor = System.Windows.Forms.Cursors.Default
        Me.Image2.Image = CType(resources.GetObject("Image2.Image"), System.Drawing.Image)
        Me.Image2.Location = New System.Drawing.Point(975, 16)
        Me.Image2.Name = "Image2"
        Me.Image2.Size = New System.Drawing.Size(20, 20)
        Me.Image2.TabIndex = 12
        Me.Image2.TabStop = False
        '
        'Image3
        '
        Me.Image3.Cursor = System.Windows.Forms.Cursors.Default
        Me.Image3.Image = CType(resources.GetObject("Image3.Image"), System.Drawing.Image)
        Me.Image3.Location = New System.Drawing.Point(995, 16)
        Me.Image3.Name = "Image3"
        Me.Image3.Size = New System.Drawing.Size(20, 20)
        Me.Image3.TabIndex = 13
        Me.Image3.TabStop = False
        '
        'Image1
        '
        Me.Image1.Cursor = System.Windows.Forms.Cursors.Default
        Me.Image1.Image = CType(resources.GetObject("Image1.Image"), System.Drawing.Image)
        Me.Image1.Location = New System.Drawing.Point(955, 16)
        Me.Image1.Name = "Image1"
        Me.Image1.Size = New System.Drawing.Size(20, 20)
        Me.Image1.TabIndex = 14
        Me.Image1.TabStop = False
        '
        'ImgUnOpt4
        '
        Me.ImgUnOpt4.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Zoom
        Me.ImgUnOpt4.Cursor = System.Windows.Forms.Cursors.Default
        Me.ImgUnOpt4.Image = CType(resources.GetObject("ImgUnOpt4.Image"), System.Drawing.Image)
        Me.ImgUnOpt4.Location = New System.Drawing.Point(288, 480)
        Me.ImgUnOpt4.Name = "ImgUnOpt4"
        Me.ImgUnOpt4.Size = New System.Drawing.Size(29, 29)
        Me.ImgUnOpt4.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.ImgUnOpt4.TabIndex = 76
        Me.ImgUnOpt4.TabStop = False
        '
        'Image8
        '
        Me.Image8.Cursor = System.Windows.Forms.Cursors.Default
        Me.Image8.Location = New System.Drawing.Point(400, 512)
        Me.Image8.Name = "Image8"
        Me.Image8.Size = New System.Drawing.Size(113, 97)
        Me.Image8.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.Image8.TabIndex = 77
        Me.Image8.TabStop = False
        '
        'ImgOpt4
        '
        Me.ImgOpt4.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Zoom
        Me.ImgOpt4.Cursor = System.Windows.Forms.Cursors.Default
        Me.ImgOpt4.Image = CType(resources.GetObject("ImgOpt4.Image"), System.Drawing.Image)
        Me.ImgOpt4.Location = New System.Drawing.Point(288, 480)
        Me.ImgOpt4.Name = "ImgOpt4"
        Me.ImgOpt4.Size = New System.Drawing.Size(29, 29)
        Me.ImgOpt4.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.ImgOpt4.TabIndex = 78
        Me.ImgOpt4.TabStop = False
        Me.ImgOpt4.Visible = False
        '
        'ImgCom12
        '
        Me.ImgCom12.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Zoom
        Me.ImgCom12.Cursor = System.Windows.Forms.Cursors.Default
        Me.ImgCom12.Image = CType(resources.GetObject("ImgCom12.Image"), System.Drawing.Image)
        Me.ImgCom12.Location = New System.Drawing.Point(544, 48)
        Me.ImgCom12.Name = "ImgCom12"
        Me.ImgCom12.Size = New System.Drawing.Size(76, 93)
        Me.ImgCom12.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.ImgCom12.TabIndex = 94
        Me.ImgCom12.TabStop = False
        Me.ImgCom12.Visible = False
        '
        'ImgCom11
        '
        Me.ImgCom11.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Zoom
        Me.ImgCom11.Cursor = System.Windows.Forms.Cursors.Default
        Me.ImgCom11.Image = CType(resources.GetObject("ImgCom11.Image"), System.Drawing.Image)
        Me.ImgCom11.Location = New System.Drawing.Point(464, 48)
        Me.ImgCom11.Name = "ImgCom11"
        Me.ImgCom11.Size = New System.Drawing.Size(76, 93)
        Me.ImgCom11.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.ImgCom11.TabIndex = 95
        Me.ImgCom11.TabStop = False
        Me.ImgCom11.Visible = False
        '
        'ImgCom10
        '
        Me.ImgCom10.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Zoom
        Me.ImgCom10.Cursor = System.Windows.Forms.Cursors.Default
        Me.ImgCom10.Image = CType(resources.GetObject("ImgCom10.Image"), System.Drawing.Image)
        Me.ImgCom10.Location = New System.Drawing.Point(384, 48)
        Me.ImgCom10.Name = "ImgCom10"
        Me.ImgCom10.Size = New System.Drawing.Size(76, 93)
        Me.ImgCom10.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.ImgCom10.TabIndex = 96
        Me.ImgCom10.TabStop = False
        Me.ImgCom10.Visible = False
        '
        'ImgCom8
        '
        Me.ImgCom8.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Zoom
        Me.ImgCom8.Cursor = System.Windows.Forms.Cursors.Default
        Me.ImgCom8.Image = CType(resources.GetObject("ImgCom8.Image"), System.Drawing.Image)
        Me.ImgCom8.Location = New System.Drawing.Point(304, 48)
        Me.ImgCom8.Name = "ImgCom8"
        Me.ImgCom8.Size = New System.Drawing.Size(76, 93)
        Me.ImgCom8.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.ImgCom8.TabIndex = 97
        Me.ImgCom8.TabStop = False
        Me.ImgCom8.Visible = False
        '
        'ImgCom7
        '
        Me.ImgCom7.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Zoom
        Me.ImgCom7.Cursor = System.Windows.Forms.Cursors.Default
        Me.ImgCom7.Image = CType(resources.GetObject("ImgCom7.Image"), System.Drawing.Image)
        Me.ImgCom7.Location = New System.Drawing.Point(224, 48)
        Me.ImgCom7.Name = "ImgCom7"
        Me.ImgCom7.Size = New System.Drawing.Size(76, 93)
        Me.ImgCom7.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.ImgCom7.TabIndex = 98
        Me.ImgCom7.TabStop = False
        Me.ImgCom7.Visible = False
        '
        'ImgCom6
        '
        Me.ImgCom6.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Zoom
        Me.ImgCom6.Cursor = System.Windows.Forms.Cursors.Default
        Me.ImgCom6.Image = CType(resources.GetObject("ImgCom6.Image"), System.Drawing.Image)
        Me.ImgCom6.Location = New System.Drawing.Point(144, 48)
        Me.ImgCom6.Name = "ImgCom6"
        Me.ImgCom6.Size = New System.Drawing.Size(76, 93)
        Me.ImgCom6.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.ImgCom6.TabIndex = 99
        Me.ImgCom6.TabStop = False
        Me.ImgCom6.Visible = False
        '
        'ImgCom5
        '
        Me.ImgCom5.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Zoom
        Me.ImgCom5.Cursor = System.Windows.Forms.Cursors.Default
        Me.ImgCom5.Image = CType(resources.GetObject("ImgCom5.Image"), System.Drawing.Image)
        Me.ImgCom5.Location = New System.Drawing.Point(64, 48)
        Me.ImgCom5.Name = "ImgCom5"
        Me.ImgCom5.Size = New System.Drawing.Size(76, 93)
        Me.ImgCom5.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.ImgCom5.TabIndex = 100
        Me.ImgCom5.TabStop = False
        Me.ImgCom5.Visible = False
        '
        'ClkImgCom5
        '
        Me.ClkImgCom5.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Zoom
        Me.ClkImgCom5.Cursor = System.Windows.Forms.Cursors.Default
        Me.ClkImgCom5.Image = CType(resources.GetObject("ClkImgCom5.Image"), System.Drawing.Image)
        Me.ClkImgCom5.Location = New System.Drawing.Point(64, 48)
        Me.ClkImgCom5.Name = "ClkImgCom5"
        Me.ClkImgCom5.Size = New System.Drawing.Size(76, 93)
        Me.ClkImgCom5.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.ClkImgCom5.TabIndex = 101
        Me.ClkImgCom5.TabStop = False
        Me.ClkImgCom5.Visible = False
        '
        'ClkImgCom12
        '
        Me.ClkImgCom12.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Zoom
        Me.ClkImgCom12.Cursor = System.Windows.Forms.Cursors.Default
        Me.ClkImgCom12.Image = CType(resources.GetObject("ClkImgCom12.Image"), System.Drawing.Image)
        Me.ClkImgCom12.Location = New System.Drawing.Point(544, 48)
        Me.ClkImgCom12.Name = "ClkImgCom12"
        Me.ClkImgCom12.Size = New System.Drawing.Size(76, 93)
        Me.ClkImgCom12.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.ClkImgCom12.TabIndex = 102
        Me.ClkImgCom12.TabStop = False
        Me.ClkImgCom12.Visible = False
        '
        'ClkImgCom11
        '
        Me.ClkImgCom11.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Zoom
        Me.ClkImgCom11.Cursor = System.Windows.Forms.Cursors.Default
        Me.ClkImgCom11.Image = CType(resources.GetObject("ClkImgCom11.Image"), System.Drawing.Image)
        Me.ClkImgCom11.Location = New System.Drawing.Point(464, 48)
        Me.ClkImgCom11.Name = "ClkImgCom11"
        Me.ClkImgCom11.Size = New System.Drawing.Size(76, 93)
        Me.ClkImgCom11.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.ClkImgCom11.TabIndex = 103
        Me.ClkImgCom11.TabStop = False
        Me.ClkImgCom11.Visible = False
        '
        'ClkImgCom10
        '
        Me.ClkImgCom10.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Zoom
        Me.ClkImgCom10.Cursor = System.Windows.Forms.Cursors.Default
        Me.ClkImgCom10.Image = CType(resources.GetObject("ClkImgCom10.Image"), System.Drawing.Image)
        Me.ClkImgCom10.Location = New System.Drawing.Point(384, 48)
        Me.ClkImgCom10.Name = "ClkImgCom10"
        Me.ClkImgCom10.Size = New System.Drawing.Size(76, 93)
        Me.ClkImgCom10.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.ClkImgCom10.TabIndex = 104
        Me.ClkImgCom10.TabStop = False
        Me.ClkImgCom10.Visible = False
        '
        'ClkImgCom8
        '
        Me.ClkImgCom8.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Zoom
        Me.ClkImgCom8.Cursor = System.Windows.Forms.Cursors.Default
        Me.ClkImgCom8.Image = CType(resources.GetObject("ClkImgCom8.Image"), System.Drawing.Image)
        Me.ClkImgCom8.Location = New System.Drawing.Point(304, 48)
        Me.ClkImgCom8.Name = "ClkImgCom8"
        Me.ClkImgCom8.Size = New System.Drawing.Size(76, 93)
        Me.ClkImgCom8.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.ClkImgCom8.TabIndex = 105
        Me.ClkImgCom8.TabStop = False
        Me.ClkImgCom8.Visible = False
        '
        'ClkImgCom7
        '
        Me.ClkImgCom7.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Zoom
        Me.ClkImgCom7.Cursor = System.Windows.Forms.Cursors.Default
        Me.ClkImgCom7.Image = CType(resources.GetObject("ClkImgCom7.Image"), System.Drawing.Image)
        Me.ClkImgCom7.Location = New System.Drawing.Point(224, 48)
        Me.ClkImgCom7.Name = "ClkImgCom7"
        Me.ClkImgCom7.Size = New System.Drawing.Size(76, 93)
        Me.ClkImgCom7.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.ClkImgCom7.TabIndex = 106
        Me.ClkImgCom7.TabStop = False
        Me.ClkImgCom7.Visible = False
        '
        'ClkImgCom6
        '
        Me.ClkImgCom6.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Zoom
        Me.ClkImgCom6.Cursor = System.Windows.Forms.Cursors.Default
        Me.ClkImgCom6.Image = CType(resources.GetObject("ClkImgCom6.Image"), System.Drawing.Image)
        Me.ClkImgCom6.Location = New System.Drawing.Point(144, 48)
        Me.ClkImgCom6.Name = "ClkImgCom6"
        Me.ClkImgCom6.Size = New System.Drawing.Size(76, 93)
        Me.ClkImgCom6.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.ClkImgCom6.TabIndex = 107
        Me.ClkImgCom6.TabStop = False
        Me.ClkImgCom6.Visible = False
        '
        'ImgCom17
        '
        Me.ImgCom17.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Zoom
        Me.ImgCom17.Cursor = System.Windows.Forms.Cursors.Default
        Me.ImgCom17.Image = CType(resources.GetObject("ImgCom17.Image"), System.Drawing.Image)
        Me.ImgCom17.Location = New System.Drawing.Point(864, 48)
        Me.ImgCom17.Name = "ImgCom17"
        Me.ImgCom17.Size = New System.Drawing.Size(76, 93)
        Me.ImgCom17.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.ImgCom17.TabIndex = 114
        Me.ImgCom17.TabStop = False
        Me.ImgCom17.Visible = False
        '
        'ImgCom16
        '
        Me.ImgCom16.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Zoom
        Me.ImgCom16.Cursor = System.Windows.Forms.Cursors.Default
        Me.ImgCom16.Image = CType(resources.GetObject("ImgCom16.Image"), System.Drawing.Image)
        Me.ImgCom16.Location = New System.Drawing.Point(784, 48)
        Me.ImgCom16.Name = "ImgCom16"
        Me.ImgCom16.Size = New System.Drawing.Size(76, 93)
        Me.ImgCom16.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.ImgCom16.TabIndex = 115
        Me.ImgCom16.TabStop = False
        Me.ImgCom16.Visible = False
        '
        'ImgCom15
        '
        Me.ImgCom15.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Zoom
        Me.ImgCom15.Cursor = System.Windows.Forms.Cursors.Default
        Me.ImgCom15.Image = CType(resources.GetObject("ImgCom15.Image"), System.Drawing.Image)
        Me.ImgCom15.Location = New System.Drawing.Point(704, 48)
        Me.ImgCom15.Name = "ImgCom15"
        Me.ImgCom15.Size = New System.Drawing.Size(76, 93)
        Me.ImgCom15.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.ImgCom15.TabIndex = 116
        Me.ImgCom15.TabStop = False
        Me.ImgCom15.Visible = False
        '
        'ImgCom14
        '
        Me.ImgCom14.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Zoom
        Me.ImgCom14.Cursor = System.Windows.Forms.Cursors.Default
        Me.ImgCom14.Image = CType(resources.GetObject("ImgCom14.Image"), System.Drawing.Image)
        Me.ImgCom14.Location = New System.Drawing.Point(624, 48)
        Me.ImgCom14.Name = "ImgCom14"
        Me.ImgCom14.Size = New System.Drawing.Size(76, 93)
        Me.ImgCom14.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.ImgCom14.TabIndex = 117
        Me.ImgCom14.TabStop = False
        Me.ImgCom14.Visible = False
        '
        'ClkImgCom17
        '
        Me.ClkImgCom17.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Zoom
        Me.ClkImgCom17.Cursor = System.Windows.Forms.Cursors.Default
        Me.ClkImgCom17.Image = CType(resources.GetObject("ClkImgCom17.Image"), System.Drawing.Image)
        Me.ClkImgCom17.Location = New System.Drawing.Point(864, 48)
        Me.ClkImgCom17.Name = "ClkImgCom17"
        Me.ClkImgCom17.Size = New System.Drawing.Size(76, 93)
        Me.ClkImgCom17.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.ClkImgCom17.TabIndex = 124
        Me.ClkImgCom17.TabStop = False
        Me.ClkImgCom17.Visible = False
        '
        'ClkImgCom16
        '
        Me.ClkImgCom16.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Zoom
        Me.ClkImgCom16.Cursor = System.Windows.Forms.Cursors.Default
        Me.ClkImgCom16.Image = CType(resources.GetObject("ClkImgCom16.Image"), System.Drawing.Image)
        Me.ClkImgCom16.Location = New System.Drawing.Point(784, 48)
        Me.ClkImgCom16.Name = "ClkImgCom16"
        Me.ClkImgCom16.Size = New System.Drawing.Size(76, 93)
        Me.ClkImgCom16.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.ClkImgCom16.TabIndex = 125
        Me.ClkImgCom16.TabStop = False
        Me.ClkImgCom16.Visible = False
        '
        'ClkImgCom15
        '
        Me.ClkImgCom15.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Zoom
        Me.ClkImgCom15.Cursor = System.Windows.Forms.Cursors.Default
        Me.ClkImgCom15.Image = CType(resources.GetObject("ClkImgCom15.Image"), System.Drawing.Image)
        Me.ClkImgCom15.Location = New System.Drawing.Point(704, 48)
        Me.ClkImgCom15.Name = "ClkImgCom15"
        Me.ClkImgCom15.Size = New System.Drawing.Size(76, 93)
        Me.ClkImgCom15.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.ClkImgCom15.TabIndex = 126
        Me.ClkImgCom15.TabStop = False
        Me.ClkImgCom15.Visible = False
        '
        'ClkImgCom14
        '
        Me.ClkImgCom14.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Zoom
        Me.ClkImgCom14.Cursor = System.Windows.Forms.Cursors.Default
        Me.ClkImgCom14.Image = CType(resources.GetObject("ClkImgCom14.Image"), System.Drawing.Image)
        Me.ClkImgCom14.Location = New System.Drawing.Point(624, 48)
        Me.ClkImgCom14.Name = "ClkImgCom14"
        Me.ClkImgCom14.Size = New System.Drawing.Size(76, 93)
        Me.ClkImgCom14.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.ClkImgCom14.TabIndex = 127
        Me.ClkImgCom14.TabStop = False
        Me.ClkImgCom14.Visible = False
        '
        'ImgChk3
        '
        Me.ImgChk3.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Zoom
        Me.ImgChk3.Cursor = System.Windows.Forms.Cursors.Default
        Me.ImgChk3.Image = CType(resources.GetObject("ImgChk3.Image"), System.Drawing.Image)
        Me.ImgChk3.Location = New System.Drawing.Point(408, 448)
        Me.ImgChk3.Name = "ImgChk3"
        Me.ImgChk3.Size = New System.Drawing.Size(28, 23)
        Me.ImgChk3.TabIndex = 128
        Me.ImgChk3.TabStop = False
        Me.ImgChk3.Visible = False
        '
        'ImgUnChk3
        '
        Me.ImgUnChk3.Cursor = System.Windows.Forms.Cursors.Default
        Me.ImgUnChk3.Image = CType(resources.GetObject("ImgUnChk3.Image"), System.Drawing.Image)
        Me.ImgUnChk3.Location = New System.Drawing.Point(408, 448)
        Me.ImgUnChk3.Name = "ImgUnChk3"
        Me.ImgUnChk3.Size = New System.Drawing.Size(28, 23)
        Me.ImgUnChk3.TabIndex = 129
        Me.ImgUnChk3.TabStop = False
        '
        'ImgUnOpt3
        '
        Me.ImgUnOpt3.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Zoom
        Me.ImgUnOpt3.Cursor = System.Windows.Forms.Cursors.Default
        Me.ImgUnOpt3.Image = CType(resources.GetObject("ImgUnOpt3.Image"), System.Drawing.Image)
        Me.ImgUnOpt3.Location = New System.Drawing.Point(192, 480)
        Me.ImgUnOpt3.Name = "ImgUnOpt3"
        Me.ImgUnOpt3.Size = New System.Drawing.Size(29, 29)
        Me.ImgUnOpt3.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.ImgUnOpt3.TabIndex = 172
        Me.ImgUnOpt3.TabStop = False
        '
        'ImgOpt1
        '
        Me.ImgOpt1.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Zoom
        Me.ImgOpt1.Cursor = System.Windows.Forms.Cursors.Default
        Me.ImgOpt1.Image = CType(resources.GetObject("ImgOpt1.Image"), System.Drawing.Image)
        Me.ImgOpt1.Location = New System.Drawing.Point(8, 480)
        Me.ImgOpt1.Name = "ImgOpt1"
        Me.ImgOpt1.Size = New System.Drawing.Size(29, 29)
        Me.ImgOpt1.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.ImgOpt1.TabIndex = 173
        Me.ImgOpt1.TabStop = False
        '
        'ImgUnOpt2
        '
        Me.ImgUnOpt2.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Zoom
        Me.ImgUnOpt2.Cursor = System.Windows.Forms.Cursors.Default
        Me.ImgUnOpt2.Image = CType(resources.GetObject("ImgUnOpt2.Image"), System.Drawing.Image)
        Me.ImgUnOpt2.Location = New System.Drawing.Point(96, 480)
        Me.ImgUnOpt2.Name = "ImgUnOpt2"
        Me.ImgUnOpt2.Size = New System.Drawing.Size(29, 29)
        Me.ImgUnOpt2.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.ImgUnOpt2.TabIndex = 174
        Me.ImgUnOpt2.TabStop = False
        '
        'ImgOpt3
        '
        Me.ImgOpt3.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Zoom
        Me.ImgOpt3.Cursor = System.Windows.Forms.Cursors.Default
        Me.ImgOpt3.Image = CType(resources.GetObject("ImgOpt3.Image"), System.Drawing.Image)
        Me.ImgOpt3.Location = New System.Drawing.Point(192, 480)
        Me.ImgOpt3.Name = "ImgOpt3"
        Me.ImgOpt3.Size = New System.Drawing.Size(29, 29)
        Me.ImgOpt3.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.ImgOpt3.TabIndex = 175
        Me.ImgOpt3.TabStop = False
        Me.ImgOpt3.Visible = False
        '
        'ImgUnOpt1
        '
        Me.ImgUnOpt1.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Zoom
        Me.ImgUnOpt1.Cursor = System.Windows.Forms.Cursors.Default
        Me.ImgUnOpt1.Image = CType(resources.GetObject("ImgUnOpt1.Image"), System.Drawing.Image)
        Me.ImgUnOpt1.Location = New System.Drawing.Point(8, 480)
        Me.ImgUnOpt1.Name = "ImgUnOpt1"
        Me.ImgUnOpt1.Size = New System.Drawing.Size(29, 29)
        Me.ImgUnOpt1.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.ImgUnOpt1.TabIndex = 176
        Me.ImgUnOpt1.TabStop = False
        Me.ImgUnOpt1.Visible = False
        '
        'ImgOpt2
        '
        Me.ImgOpt2.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Zoom
        Me.ImgOpt2.Cursor = System.Windows.Forms.Cursors.Default
        Me.ImgOpt2.Image = CType(resources.GetObject("ImgOpt2.Image"), System.Drawing.Image)
        Me.ImgOpt2.Location = New System.Drawing.Point(96, 480)
        Me.ImgOpt2.Name = "ImgOpt2"
        Me.ImgOpt2.Size = New System.Drawing.Size(29, 29)
        Me.ImgOpt2.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.ImgOpt2.TabIndex = 177
        Me.ImgOpt2.TabStop = False
        Me.ImgOpt2.Visible = False
        '
        'Image4
        '
        Me.Image4.Cursor = System.Windows.Forms.Cursors.Default
        Me.Image4.Image = CType(resources.GetObject("Image4.Image"), System.Drawing.Image)
        Me.Image4.Location = New System.Drawing.Point(952, 16)
        Me.Image4.Name = "Image4"
        Me.Image4.Size = New System.Drawing.Size(20, 20)
        Me.Image4.TabIndex = 178
        Me.Image4.TabStop = False
        Me.Image4.Visible = False
        '
        'Image5
        '
        Me.Image5.Cursor = System.Windows.Forms.Cursors.Default
        Me.Image5.Image = CType(resources.GetObject("Image5.Image"), System.Drawing.Image)
        Me.Image5.Location = New System.Drawing.Point(976, 16)
        Me.Image5.Name = "Image5"
        Me.Image5.Size = New System.Drawing.Size(20, 20)
        Me.Image5.TabIndex = 179
        Me.Image5.TabStop = False
        Me.Image5.Visible = False
        '
        'Image6
        '
        Me.Image6.Cursor = System.Windows.Forms.Cursors.Default
        Me.Image6.Image = CType(resources.GetObject("Image6.Image"), System.Drawing.Image)
        Me.Image6.Location = New System.Drawing.Point(1000, 16)
        Me.Image6.Name = "Image6"
        Me.Image6.Size = New System.Drawing.Size(20, 20)
        Me.Image6.TabIndex = 180
        Me.Image6.TabStop = False
        Me.Image6.Visible = False
        '
        'PictureBox2
        '
        Me.PictureBox2.Cursor = System.Windows.Forms.Cursors.Default
        Me.PictureBox2.Image = CType(resources.GetObject("PictureBox2.Image"), System.Drawing.Image)
        Me.PictureBox2.Location = New System.Drawing.Point(519, 283)
        Me.PictureBox2.Name = "PictureBox2"
        Me.PictureBox2.Size = New System.Drawing.Size(73, 60)
        Me.PictureBox2.TabIndex = 216
        Me.PictureBox2.TabStop = False
        Me.PictureBox2.Visible = False
        '
        'PictureBox1
        '
        Me.PictureBox1.Cursor = System.Windows.Forms.Cursors.Default
        Me.PictureBox1.Image = CType(resources.GetObject("PictureBox1.Image"), System.Drawing.Image)
        Me.PictureBox1.Location = New System.Drawing.Point(434, 283)
        Me.PictureBox1.Name = "PictureBox1"
        Me.PictureBox1.Size = New System.Drawing.Size(73, 60)
        Me.PictureBox1.TabIndex = 215
        Me.PictureBox1.TabStop = False
        Me.PictureBox1.Visible = False
        '
        'PictureBox4
        '
        Me.PictureBox4.Image = CType(resources.GetObject("PictureBox4.Image"), System.Drawing.Image)
        Me.PictureBox4.Location = New System.Drawing.Point(519, 349)
        Me.PictureBox4.Name = "PictureBox4"
        Me.PictureBox4.Size = New System.Drawing.Size(105, 42)
        Me.PictureBox4.TabIndex = 201
        Me.PictureBox4.TabStop = False
        Me.PictureBox4.Visible = False
        '
        'PictureBox3
        '
        Me.PictureBox3.Image = CType(resources.GetObject("PictureBox3.Image"), System.Drawing.Image)
        Me.PictureBox3.Location = New System.Drawing.Point(399, 349)
        Me.PictureBox3.Name = "PictureBox3"
        Me.PictureBox3.Size = New System.Drawing.Size(105, 42)
        Me.PictureBox3.TabIndex = 200
        Me.PictureBox3.TabStop = False
        Me.PictureBox3.Visible = False
        '
        'Label20
        '
        Me.Label20.BackColor = System.Drawing.Color.FromArgb(CType(CType(229, Byte), Integer), CType(CType(236, Byte), Integer), CType(CType(244, Byte), Integer))
        Me.Label20.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label20.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label20.ForeColor = System.Drawing.SystemColors.ControlDark
        Me.Label20.Location = New System.Drawing.Point(0, 721)
        Me.Label20.Name = "Label20"
        Me.Label20.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label20.Size = New System.Drawing.Size(1022, 17)
        Me.Label20.TabIndex = 245
        Me.Label20.Text = resources.GetString("Label20.Text")
        Me.Label20.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'Form1
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(9.0!, 18.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.None
        Me.BackColor = System.Drawing.Color.FromArgb(CType(CType(229, Byte), Integer), CType(CType(236, Byte), Integer), CType(CType(244, Byte), Integer))
        Me.ClientSize = New System.Drawing.Size(1022, 740)
        Me.ControlBox = False
        Me.Controls.Add(Me.PictureBox5)
        Me.Controls.Add(Me.Label20)
        Me.Controls.Add(Me.LblCom17)
        Me.Controls.Add(Me.LblCom14)
        Me.Controls.Add(Me.LblCom15)
        Me.Controls.Add(Me.LblCom16)
        Me.Controls.Add(Me.LblCom5)
        Me.Controls.Add(Me.LblCom6)
        Me.Controls.Add(Me.LblCom7)
        Me.Controls.Add(Me.LblCom8)
        Me.Controls.Add(Me.LblCom10)
        Me.Controls.Add(Me.LblCom11)
        Me.Controls.Add(Me.LblCom12)
        Me.Controls.Add(Me.PicCom17)
        Me.Controls.Add(Me.PicCom14)
        Me.Controls.Add(Me.PicCom15)
        Me.Controls.Add(Me.PicCom16)
        Me.Controls.Add(Me.PicCom5)
        Me.Controls.Add(Me.PicCom6)
        Me.Controls.Add(Me.PicCom7)
        Me.Controls.Add(Me.PicCom8)
        Me.Controls.Add(Me.PicCom10)
        Me.Controls.Add(Me.PicCom11)
        Me.Controls.Add(Me.PicCom12)
        Me.Controls.Add(Me.Button35)
        Me.Controls.Add(Me.Button34)
        Me.Controls.Add(Me.Button26)
        Me.Controls.Add(Me.Button27)
        Me.Controls.Add(Me.Button28)
        Me.Controls.Add(Me.Button29)
        Me.Controls.Add(Me.Button30)
        Me.Controls.Add(Me.Button31)
        Me.Controls.Add(Me.Button32)
        Me.Controls.Add(Me.Button33)
        Me.Controls.Add(Me.Label7)
        Me.Controls.Add(Me.WebBrowser1)
        Me.Controls.Add(Me.Button25)
        Me.Controls.Add(Me.Button21)
        Me.Controls.Add(Me.Button22)
        Me.Controls.Add(Me.Button23)
        Me.Controls.Add(Me.Button24)
        Me.Controls.Add(Me.Button19)
        Me.Controls.Add(Me.Button20)
        Me.Controls.Add(Me.Button18)
        Me.Controls.Add(Me.Button17)
        Me.Controls.Add(Me.Button12)
        Me.Controls.Add(Me.Button16)
        Me.Controls.Add(Me.Button15)
        Me.Controls.Add(Me.Button14)
        Me.Controls.Add(Me.Button13)
        Me.Controls.Add(Me.Button11)
        Me.Controls.Add(Me.Button10)
        Me.Controls.Add(Me.Button9)
        Me.Controls.Add(Me.Button8)
        Me.Controls.Add(Me.Button7)
        Me.Controls.Add(Me.Button6)
        Me.Controls.Add(Me.Button5)
        Me.Controls.Add(Me.Button4)
        Me.Controls.Add(Me.Button3)
        Me.Controls.Add(Me.Button2)
        Me.Controls.Add(Me.Button1)
        Me.Controls.Add(Me.DataGridView1)
        Me.Controls.Add(Me.Text1)
        Me.Controls.Add(Me.Text7)
        Me.Controls.Add(Me.Text6)
        Me.Controls.Add(Me.Text2)
        Me.Controls.Add(Me.Text3)
        Me.Controls.Add(Me.Text5)
        Me.Controls.Add(Me.Text4)
        Me.Controls.Add(Me.Text8)
        Me.Controls.Add(Me.Image2)
        Me.Controls.Add(Me.Image3)
        Me.Controls.Add(Me.Image1)
        Me.Controls.Add(Me.Label23)
        Me.Controls.Add(Me.ImgUnOpt4)
        Me.Controls.Add(Me.Label16)
        Me.Controls.Add(Me.Label17)
        Me.Controls.Add(Me.Label18)
        Me.Controls.Add(Me.Label19)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.Label9)
        Me.Controls.Add(Me.Label8)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.Label5)
        Me.Controls.Add(Me.Label6)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.Label10)
        Me.Controls.Add(Me.Label11)
        Me.Controls.Add(Me.Label13)
        Me.Controls.Add(Me.Label14)
        Me.Controls.Add(Me.Label12)
        Me.Controls.Add(Me.Label15)
        Me.Controls.Add(Me.Image8)
        Me.Controls.Add(Me.label1)
        Me.Controls.Add(Me.ImgOpt4)
        Me.Controls.Add(Me.ImgCom12)
        Me.Controls.Add(Me.ImgCom11)
        Me.Controls.Add(Me.ImgCom10)
        Me.Controls.Add(Me.ImgCom8)
        Me.Controls.Add(Me.ImgCom7)
        Me.Controls.Add(Me.ImgCom6)
        Me.Controls.Add(Me.ImgCom5)
        Me.Controls.Add(Me.ClkImgCom5)
        Me.Controls.Add(Me.ClkImgCom12)
        Me.Controls.Add(Me.ClkImgCom11)
        Me.Controls.Add(Me.ClkImgCom10)
        Me.Controls.Add(Me.ClkImgCom8)
        Me.Controls.Add(Me.ClkImgCom7)
        Me.Controls.Add(Me.ClkImgCom6)
        Me.Controls.Add(Me.ImgCom17)
        Me.Controls.Add(Me.ImgCom16)
        Me.Controls.Add(Me.ImgCom15)
        Me.Controls.Add(Me.ImgCom14)
        Me.Controls.Add(Me.ClkImgCom17)
        Me.Controls.Add(Me.ClkImgCom16)
        Me.Controls.Add(Me.ClkImgCom15)
        Me.Controls.Add(Me.ClkImgCom14)
        Me.Controls.Add(Me.ImgChk3)
        Me.Controls.Add(Me.ImgUnChk3)
        Me.Controls.Add(Me.ImgUnOpt3)
        Me.Controls.Add(Me.ImgOpt1)
        Me.Controls.Add(Me.ImgUnOpt2)
        Me.Controls.Add(Me.ImgOpt3)
        Me.Controls.Add(Me.ImgUnOpt1)
        Me.Controls.Add(Me.ImgOpt2)
        Me.Controls.Add(Me.Image4)
        Me.Controls.Add(Me.Image5)
        Me.Controls.Add(Me.Image6)
        Me.Controls.Add(Me.MainMenu1)
        Me.Controls.Add(Me.PictureBox2)
        Me.Controls.Add(Me.PictureBox1)
        Me.Controls.Add(Me.PictureBox4)
        Me.Controls.Add(Me.PictureBox3)
        Me.Cursor = System.Windows.Forms.Cursors.Default
        Me.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Location = New System.Drawing.Point(1, 21)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "Form1"
        Me.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.StartPosition = System.Windows.Forms.FormStartPosition.Manual
        Me.MainMenu1.ResumeLayout(False)
        Me.MainMenu1.PerformLayout()
        CType(Me.DataGridView1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PicCom17, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PicCom14, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PicCom15, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PicCom16, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PicCom5, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PicCom6, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PicCom7, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PicCom8, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PicCom10, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PicCom11, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PicCom12, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox5, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Image2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Image3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Image1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ImgUnOpt4, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Image8, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ImgOpt4, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ImgCom12, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ImgCom11, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ImgCom10, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ImgCom8, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ImgCom7, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ImgCom6, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ImgCom5, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ClkImgCom5, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ClkImgCom12, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ClkImgCom11, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ClkImgCom10, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ClkImgCom8, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ClkImgCom7, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ClkImgCom6, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ImgCom17, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ImgCom16, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ImgCom15, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ImgCom14, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ClkImgCom17, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ClkImgCom16, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ClkImgCom15, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ClkImgCom14, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ImgChk3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ImgUnChk3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ImgUnOpt3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ImgOpt1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ImgUnOpt2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ImgOpt3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ImgUnOpt1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ImgOpt2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Image4, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Image5, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Image6, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox4, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.BindingSource1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.BindingSource2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

End Class
