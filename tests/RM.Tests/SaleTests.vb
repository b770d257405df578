Imports System.Reflection

''' <summary>
''' The sale path and the other jobs of the main screen, each driven through Form1's own handlers
''' on a Form1 started as the program starts it, its dialogs answered through DialogsTests' queue.
''' </summary>
Public Class SaleTests
    Implements IDisposable

    Private ReadOnly Dialogs As New DialogsTests()
    Private Shared Started As RM.Form1
    Private Shared ReadOnly Backups As String = Path.Combine(Path.GetTempPath(), "rm_sale_backups")

    ''' <summary>Two items as Form2 stores them: APL1 3.00 with 8% tax in it, BRD2 2.00 untaxed.</summary>
    Private Shared ReadOnly Items As String() = {
        "INSERT INTO Markup (Class, Tax, Tax2, ReceiptPrinter) VALUES ('FOOD', 8, 0, 1), ('BAKERY', 0, 0, 1)",
        "INSERT INTO Supplier (supplierid, supplierservice) VALUES ('ACME', '888-888-8888')",
        "INSERT INTO Inventory (ItemID, ItemDescription, SupplyPrice, Class, SupplierID, markup, Stock, dtq) VALUES ('APL1', 'Apple pie', 2, 'FOOD', 'ACME', 50, 10, 0), ('BRD2', 'Bread loaf', 1, 'BAKERY', 'ACME', 100, 5, 0)"}

    Private Shared ReadOnly Property Main As RM.Form1
        Get
            Return RM.My.MyProject.Forms.Form1
        End Get
    End Property

    Public Sub New()
        Dialogs.Clock.Start()
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        Assert.Empty(Dialogs.Answers)
        Assert.DoesNotContain(Dialogs.Seen, Function(s) s.StartsWith("Unexpected"))
        Dialogs.Dispose()
    End Sub

    ''' <summary>
    ''' The sale screen as SaleScreenTestData.Start leaves it (started once as the program starts,
    ''' then for each test a fresh database, an empty ticket and Cash chosen), with the two items.
    ''' </summary>
    Private Sub Start(ParamArray sql() As String)
        Started = SaleScreenTestData.Start(Dialogs, Items.Concat(sql).ToArray())
    End Sub

    ''' <summary>Types the code into Item # and presses Enter.</summary>
    Private Shared Sub Ring(code As String)
        Main.Text1.Text = code
        GetType(Control).GetMethod("OnKeyPress", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(Main.Text1, {New KeyPressEventArgs(ChrW(13))})
    End Sub

    Private Shared Sub Key(k As Keys)
        GetType(Control).GetMethod("OnKeyDown", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(Main, {New KeyEventArgs(k)})
    End Sub

    ''' <summary>Clicks a line of the ticket, which makes it the selected line.</summary>
    Private Shared Sub SelectLine(index As Integer)
        Main.DataGridView1.CurrentCell = Main.DataGridView1.Rows(index).Cells("Description")
        SharedTestData.Click(Main.DataGridView1)
    End Sub

    ''' <summary>Answers the next message box with the button of that caption.</summary>
    Private Sub Answer(button As String)
        Dialogs.Answers.Enqueue(Function(f)
                                    If f.GetType().Name <> "MessageBoxForm" Then Return False
                                    Dialogs.Seen.Add("MsgBox:" & f.Text)
                                    f.Controls.OfType(Of Button)().First(Function(b) b.Text = button).PerformClick()
                                    Return True
                                End Function)
    End Sub

    Private Shared Function Ticket() As String()
        Return Main.DataGridView1.Rows.Cast(Of DataGridViewRow)().Select(Function(r) r.Cells("ItemID").Value.ToString() & " " & FormatNumber(r.Cells("price").Value, 2)).ToArray()
    End Function

    Private Shared Function Printed() As String()
        Return RM.Module1.SharePrinter.Printer.LastDocument.Text.Split(ChrW(10))
    End Function

    ''' <summary>
    ''' Form1_Load as the program runs it: the trial notice, no key now, the log-in through Form61
    ''' and PassInputForm with the shipped manager password, the main screen filled.
    ''' </summary>
    <Fact>
    Public Sub Start_ShowsTheTrialNotice_LogsInTheManager_AndOpensTheMainScreen()
        If Main.Visible Then Main.Close()
        Start()
        Assert.True(Main.Visible)
        Assert.False(Main.Label7.Visible)
        Assert.True(RM.Module1.DEMO)
        Assert.Equal("123", RM.Module1.LogIn)
        Assert.Equal("Please enter a Manager or Employee Password:|123|123", SaleScreenTestData.LoginPrompt)
        Assert.Equal("Your Company's Name Goes Here", Main.label1.Text)
        ' Mono leaves the windows behind a modal dialog disabled when the dialog is only disposed.
        Dim xplat = GetType(Form).Assembly.GetType("System.Windows.Forms.XplatUI")
        Assert.True(CBool(xplat.GetMethod("IsEnabled", BindingFlags.Static Or BindingFlags.NonPublic Or BindingFlags.Public).Invoke(Nothing, {Main.Handle})))
    End Sub

    ''' <summary>
    ''' Two items rung up by ItemID, TENDER with Cash: the collected amount asked for, the customer
    ''' skipped, Invoice and Cross written, the receipt with the change due printed, the ticket
    ''' emptied and the stock lowered.
    ''' </summary>
    <Fact>
    Public Sub CashSale_TwoItems_WritesInvoiceAndCross_PrintsTheReceipt_AndEmptiesTheTicket()
        Start()
        Ring("apl1")
        Ring("BRD2")
        Assert.Equal({"APL1 3.00", "BRD2 2.00"}, Ticket())
        Assert.Equal("5.00", Main.Text5.Text)
        RM.Module1.printeroff = False
        Dialogs.Type(Of RM.CashCollection)("20")
        Dialogs.Press(Of RM.Form5)("Button1")
        Dialogs.CloseMessage()
        SharedTestData.Click(Main.Button10)

        Assert.Equal({"Please collect: 5.00, and enter the collected amount below :|5.00|5.00", "MsgBox:Thank you!"}, Dialogs.Seen)
        Assert.Equal({"1|Cash|False"}, SharedTestData.Rows("SELECT InvoiceID, Payment, Refunded FROM Invoice"))
        Assert.Equal({"1|1|APL1|1|3|8", "1|2|BRD2|1|2|0"}, SharedTestData.Rows("SELECT InvoiceID, LineID, ItemID, Qty, Price, Tax FROM [Cross] ORDER BY LineID"))
        Assert.Equal({"APL1|9", "BRD2|4"}, SharedTestData.Rows("SELECT ItemID, Stock FROM Inventory ORDER BY ItemID"))
        Dim receipt = Printed()
        Assert.Contains("Invoice # 1", receipt.First(Function(l) l.StartsWith("Invoice #")))
        Assert.Contains("Apple pie", receipt)
        Assert.Contains("Bread loaf", receipt)
        Assert.Contains("Change Due: $ 15.00", receipt)
        Assert.Equal(0, Main.DataGridView1.RowCount)
        Assert.Equal("0.00", Main.Text5.Text)
    End Sub

    ''' <summary>A customer with a cell number and no home number has the cell number on the receipt.</summary>
    <Fact>
    Public Sub ReceiptFooter_ACustomerWithNoHomeNumber_GetsTheCellNumber()
        Start()
        Dim shown = {RM.Module1.CustomerName, RM.Module1.CustomerPhone}
        RM.Module1.customerid = 9 : RM.Module1.CustomerName = True : RM.Module1.CustomerPhone = True
        RM.Module1.FName = "ANN" : RM.Module1.Lname = "LEE" : RM.Module1.home = "none" : RM.Module1.Cell = "555-0102" : RM.Module1.Work = "none"
        Try
            RM.Module1.ReceiptFooter()
            RM.Module1.SharePrinter.Printer.EndDoc()
        Finally
            RM.Module1.customerid = 0 : RM.Module1.CustomerName = shown(0) : RM.Module1.CustomerPhone = shown(1)
        End Try
        Assert.Contains("Cell: 555-0102", Printed())
    End Sub

    ''' <summary>An unknown code asks whether to add it; Yes opens Edit Inventory with the code.</summary>
    <Fact>
    Public Sub UnknownItemCode_AsksToAddIt_AndYesOpensEditInventoryWithTheCode()
        Start()
        Dialogs.Press(Of RM.Form44)("Button9")
        Ring("XYZ9")
        Assert.Equal(0, Main.DataGridView1.RowCount)
        Dim f = RM.My.MyProject.Forms.Form2
        Assert.True(f.Visible)
        Assert.Equal("XYZ9", f.Text1.Text)
        f.Close()
    End Sub

    ''' <summary>F9 prints the ticket with the signature line and adds the tip typed as a line.</summary>
    <Fact>
    Public Sub TipReceipt_F9_PrintsTheTicket_AndAddsTheTip()
        Start()
        Ring("APL1")
        Dialogs.Type(Of RM.Form43)("1.50")
        Key(Keys.F9)
        Assert.Equal({"Please enter the TIP amount:|0.00|0.00"}, Dialogs.Seen)
        Assert.Contains("Apple pie", Printed())
        Assert.Contains("X____________________________", Printed())
        Assert.Equal({"APL1 3.00", "TIP 1.50"}, Ticket())
        Assert.Equal("4.50", Main.Text5.Text)
    End Sub

    ''' <summary>A tip added while the NONE supplier exists leaves the other suppliers' details alone.</summary>
    <Fact>
    Public Sub TipReceipt_WithTheNoneSupplier_KeepsTheOtherSuppliersDetails()
        Start("INSERT INTO Supplier (supplierid) VALUES ('NONE')")
        Ring("APL1")
        Dialogs.Type(Of RM.Form43)("1.50")
        Key(Keys.F9)
        Assert.Equal({"APL1 3.00", "TIP 1.50"}, Ticket())
        Assert.Equal({"888-888-8888"}, SharedTestData.Rows("SELECT supplierservice FROM Supplier WHERE supplierid = 'ACME'"))
    End Sub

    ''' <summary>
    ''' Discount: a percentage off the selected line, then an amount off the ticket spread over
    ''' its lines; a value that is not a number is refused.
    ''' </summary>
    <Fact>
    Public Sub Discounts_PercentOffALine_AmountOffTheTicket_AndANonNumberIsRefused()
        Start()
        Ring("APL1")
        Ring("BRD2")
        SelectLine(0)
        Dialogs.Type(Of RM.Form43)("")
        Dialogs.CloseMessage()
        SharedTestData.Click(Main.Button11)
        RM.My.MyProject.Forms.DiscountOptions.Button1.PerformClick()
        Assert.Equal("MsgBox:Error", Dialogs.Seen.Last())
        Assert.Equal({"APL1 3.00", "BRD2 2.00"}, Ticket())

        Dialogs.Type(Of RM.Form43)("10")
        SharedTestData.Click(Main.Button11)
        RM.My.MyProject.Forms.DiscountOptions.Button1.PerformClick()
        Assert.Equal({"APL1 2.70", "BRD2 2.00"}, Ticket())

        Dialogs.Type(Of RM.Form43)("0.47")
        SharedTestData.Click(Main.Button11)
        RM.My.MyProject.Forms.DiscountOptions.Button3.PerformClick()
        Assert.Equal("4.23", Main.Text5.Text)
    End Sub

    ''' <summary>
    ''' Sales saved on the Sales (Automated Discounts) screen for today take effect when their items
    ''' are rung: each item 20 % off, buy one get one half off; one for tomorrow's weekday doesn't.
    ''' </summary>
    <Fact>
    Public Sub AutomatedSales_SavedForToday_DiscountTheItemsRung_AndOneForAnotherDayDoesNot()
        Start("INSERT INTO Inventory (ItemID, ItemDescription, SupplyPrice, Class, dtq) VALUES ('CAKE', 'Cake', 4, 'BAKERY', 1)")
        Main.SalesAutomatedDiscountsToolStripMenuItem.PerformClick()
        Dim f = RM.My.MyProject.Forms.Sales
        For Each sale In {({"Twenty", "APL1", "ImgUnOpt5", "0"}), ({"Half", "BRD2", "ImgUnOpt1", "0"}), ({"Never", "CAKE", "ImgUnOpt5", "1"})}
            f.Combo2.Text = sale(0) : f.Combo3.Text = sale(1) : f.TextBox1.Text = "20"
            SharedTestData.Click(f.Controls.Find(sale(2), True)(0))
            ' ImgUnChk5 to ImgUnChk11 are Monday to Sunday.
            SharedTestData.Click(f.Controls.Find("ImgUnChk" & 5 + (Today.AddDays(sale(3)).DayOfWeek + 6) Mod 7, True)(0))
            SharedTestData.Click(f.Command6)
            SharedTestData.Click(f.Command1)
            Dialogs.CloseMessage()
            SharedTestData.Click(f.Button18)
        Next
        f.Close()
        Ring("APL1") : Ring("BRD2") : Ring("BRD2") : Ring("CAKE")
        Assert.Equal({"APL1 2.40", "BRD2 2.00", "BRD2 1.00", "CAKE 4.00"}, Ticket())
    End Sub

    <Fact>
    Public Sub ServiceCharge_AddsThePercentOfTheTicket()
        Start()
        Ring("APL1")
        Ring("BRD2")
        Dialogs.Type(Of RM.Form43)("10")
        SharedTestData.Click(Main.Button25)
        Assert.Equal({"APL1 3.00", "BRD2 2.00", "SERVICE CHARGE % 0.50"}, Ticket())
        Assert.Equal("5.50", Main.Text5.Text)
    End Sub

    ''' <summary>
    ''' Percentage coupons rung as items: one limited to a class takes its percent of that class's
    ''' lines; one without rules rung after it takes its percent of the whole ticket.
    ''' </summary>
    <Fact>
    Public Sub PercentCoupons_AClassRuleTakesItsLines_ALaterCouponWithoutRulesTheWholeTicket()
        Start("UPDATE Markup SET Tax = 0",
              "INSERT INTO Coupons (cpncode, cpnname, pricedscnt, percentagedscnt) VALUES ('CPN10', 'Bread ten', 0, 10), ('CPNALL', 'All ten', 0, 10)",
              "INSERT INTO CouponClass (cpncode, Class) VALUES ('Bread ten', 'BAKERY')")
        Ring("APL1")
        Ring("BRD2")
        Ring("CPN10")
        Ring("CPNALL")
        Assert.Equal({"APL1 3.00", "BRD2 2.00", "COUPON DISCOUNT -0.20", "COUPON DISCOUNT -0.48"}, Ticket())
    End Sub

    <Fact>
    Public Sub CustomItem_IsAddedToInventory_AndRungUp()
        Start()
        Dialogs.Press(Of RM.Form44)("Button9")
        Dialogs.Type(Of RM.Form43)("giftbox")
        Dialogs.Type(Of RM.Form43)("Gift box")
        Dialogs.Type(Of RM.Form43)("4.25")
        Dialogs.Type(Of RM.Form43)("0")
        SharedTestData.Click(Main.Button9)
        Assert.Equal({"GIFTBOX 4.25"}, Ticket())
        Assert.Equal({"GIFTBOX|Gift box|CUSTOM"}, SharedTestData.Rows("SELECT ItemID, ItemDescription, Class FROM Inventory WHERE ItemID = 'GIFTBOX'"))
    End Sub

    <Fact>
    Public Sub DeleteALine_RemovesTheSelectedLine_AndReturnsItsStock()
        Start()
        Ring("APL1")
        Ring("BRD2")
        SelectLine(1)
        SharedTestData.Click(Main.Button5)
        Assert.Equal({"APL1 3.00"}, Ticket())
        Assert.Equal({"APL1|9", "BRD2|5"}, SharedTestData.Rows("SELECT ItemID, Stock FROM Inventory ORDER BY ItemID"))
    End Sub

    ''' <summary>
    ''' An item with a recipe lowers its own stock and its ingredient's, by the quantity times the
    ''' recipe's; a line refused for want of stock lowers neither.
    ''' </summary>
    <Fact>
    Public Sub RecipeItem_LowersTheIngredientsStock_AndARefusedLineDoesNot()
        Start("INSERT INTO RecipeDeductions (MainItem, RecipeIngredient, Qty) VALUES ('APL1', 'BRD2', 0.5)")
        Main.Text7.Text = "2"
        Ring("APL1")
        Dialogs.CloseMessage()
        Main.Text7.Text = "20"
        Ring("APL1")
        Assert.Equal({"APL1 6.00"}, Ticket())
        Assert.Equal({"APL1|8", "BRD2|4"}, SharedTestData.Rows("SELECT ItemID, Stock FROM Inventory ORDER BY ItemID"))
    End Sub

    <Fact>
    Public Sub ClearAll_F2_EmptiesTheTicket_AndReturnsTheStock()
        Start()
        Ring("APL1")
        Ring("BRD2")
        Key(Keys.F2)
        Assert.Equal(0, Main.DataGridView1.RowCount)
        Assert.Equal({"APL1|10", "BRD2|5"}, SharedTestData.Rows("SELECT ItemID, Stock FROM Inventory ORDER BY ItemID"))
    End Sub

    <Fact>
    Public Sub EditPrice_ChangesTheSelectedLine()
        Start()
        Ring("APL1")
        Ring("BRD2")
        SelectLine(1)
        Dialogs.Type(Of RM.Form43)("2.5")
        SharedTestData.Click(Main.Button6)
        Assert.Equal({"APL1 3.00", "BRD2 2.50"}, Ticket())
        Assert.Equal("5.50", Main.Text5.Text)
    End Sub

    ''' <summary>With Tax-Exempt Sale ticked, a taxed item is rung up without its tax.</summary>
    <Fact>
    Public Sub TaxExemptSale_RingsTaxedItemsWithoutTax()
        Start()
        SharedTestData.Click(Main.ImgUnChk3)
        Ring("APL1")
        Assert.Equal("0.00", Main.Text2.Text)
        Assert.Equal("3.00", Main.Text3.Text)
        Assert.Equal("0.00", Main.Text4.Text)
    End Sub

    ''' <summary>An item whose class has no Markup row, rung after a taxed item, is rung without tax.</summary>
    <Fact>
    Public Sub ItemWithoutAMarkupRow_AfterATaxedItem_IsRungWithoutTax()
        Start("UPDATE Markup SET Tax2 = 2 WHERE Class = 'FOOD'",
              "INSERT INTO Inventory (ItemID, ItemDescription, SupplyPrice, Class, SupplierID, markup, Stock, dtq) VALUES ('NAPK', 'Napkin', 1, 'PAPER', 'ACME', 0, 5, 0)")
        Ring("APL1")
        Ring("NAPK")
        Assert.Equal({"APL1|8|2", "NAPK|0|0"}, SharedTestData.Rows("SELECT ItemID, tax, tax2 FROM SalesGrid ORDER BY ItemID"))
    End Sub

    <Fact>
    Public Sub CheckPayment_StoresTheCheckNumber()
        Start()
        Ring("APL1")
        SharedTestData.Click(Main.Label18)
        Dialogs.Type(Of RM.Form43)("1042")
        Dialogs.CloseMessage()
        Dialogs.Press(Of RM.Form5)("Button1")
        SharedTestData.Click(Main.Button10)
        Assert.Equal({"1|CHK: 1042"}, SharedTestData.Rows("SELECT InvoiceID, Payment FROM Invoice"))
        Assert.Equal({"1|APL1|3"}, SharedTestData.Rows("SELECT InvoiceID, ItemID, Price FROM [Cross]"))
    End Sub

    ''' <summary>
    ''' F3 reprints the highest invoice only where a printer is installed (PLI_Click does nothing
    ''' otherwise, as on a machine without one), so after F3 this runs the steps F3 runs past that
    ''' check: Form15 hidden, Find on the last invoice number, then a forced Print.
    ''' </summary>
    <Fact>
    Public Sub PrintLastInvoice_ReprintsTheHighestInvoice()
        Start("INSERT INTO Invoice (invoiceid, [Date], [Time], salesperson, register, locationorsource, payment) VALUES (1, '2024-03-04 00:00:00', '0001-01-01 13:14:15', 'none', '1', 'NY', 'Cash'), (2, '2024-03-04 00:00:00', '0001-01-01 13:20:00', 'none', '1', 'NY', 'Cash')",
              "INSERT INTO [Cross] (InvoiceID, LineID, ItemID, CustomerID, Supply, Price, Qty, Tax, Tax2) VALUES (1, 1, 'APL1', 0, 2, 3, 1, 8, 0), (2, 1, 'BRD2', 0, 1, 2, 1, 0, 0)")
        Key(Keys.F3)
        Dim f = RM.My.MyProject.Forms.Form15
        f.Hide()
        f.Text1.Text = CStr(SharedTestData.Scalar("SELECT MAX(invoiceid) FROM Invoice"))
        f.Button25_Click(Nothing, EventArgs.Empty)
        RM.Module1.ForcedReprint = True
        f.Button17_Click(Nothing, EventArgs.Empty)
        RM.Module1.ForcedReprint = False
        Assert.False(f.Visible)
        Assert.Contains("Bread loaf", Printed())
        Assert.DoesNotContain("Apple pie", Printed())
        Assert.Contains("Payment: Cash", Printed())
    End Sub

    ''' <summary>
    ''' Manager's Menu > Refund, the whole invoice: negative Cross lines, the stock back, a Refunds
    ''' row and the invoice marked refunded.
    ''' </summary>
    <Fact>
    Public Sub Refund_WholeInvoice_ReversesItsLines_ReturnsTheStock_AndMarksItRefunded()
        Start("INSERT INTO Invoice (invoiceid, [Date], [Time], salesperson, register, locationorsource, payment) VALUES (1, '2024-03-04 00:00:00', '0001-01-01 13:14:15', 'none', '1', 'NY', 'Cash')",
              "INSERT INTO [Cross] (InvoiceID, LineID, ItemID, CustomerID, Supply, Price, Qty, Tax, Tax2) VALUES (1, 1, 'APL1', 0, 2, 3, 1, 8, 0), (1, 2, 'BRD2', 0, 1, 2, 1, 0, 0)",
              "UPDATE Inventory SET Stock = Stock - 1")
        Main.ref.PerformClick()
        Dim f = RM.My.MyProject.Forms.Form15
        Assert.True(f.Visible)
        f.Text1.Text = "1"
        f.Button25_Click(Nothing, EventArgs.Empty)
        Dialogs.Press(Of RM.Form44)("Button9")
        Dialogs.CloseMessage()
        SharedTestData.Click(f.Button2)
        Assert.Equal({"1|1|APL1|3", "1|2|BRD2|2", "1|3|APL1|-3", "1|4|BRD2|-2"}, SharedTestData.Rows("SELECT InvoiceID, LineID, ItemID, Price FROM [Cross] ORDER BY LineID"))
        Assert.Equal({"APL1|10", "BRD2|5"}, SharedTestData.Rows("SELECT ItemID, Stock FROM Inventory ORDER BY ItemID"))
        Assert.Equal({"5|1"}, SharedTestData.Rows("SELECT Amount, invoiceid FROM Refunds"))
        Assert.Equal({"True"}, SharedTestData.Rows("SELECT Refunded FROM Invoice"))
    End Sub

    Private Sub PointTheBackupAtATempFolder()
        If Directory.Exists(Backups) Then Directory.Delete(Backups, True)
        Directory.CreateDirectory(Backups)
        SharedTestData.Run("UPDATE Setup SET backup1 = '" & Backups & "', databasepath = '" & RM.Module1.dbpath & "'")
    End Sub

    ''' <summary>Exit voids the open ticket, returns its stock and copies RM.db3 into backup1.</summary>
    <Fact>
    Public Sub Exit_ReturnsTheTicketsStock_CopiesTheDatabaseToBackup1_AndCloses()
        Start()
        PointTheBackupAtATempFolder()
        Ring("APL1")
        Main.ext.PerformClick()
        Assert.True(Started.IsDisposed)
        Assert.Equal({"APL1|10"}, SharedTestData.Rows("SELECT ItemID, Stock FROM Inventory WHERE ItemID = 'APL1'"))
        Dim copy = Assert.Single(Directory.GetFiles(Backups, "RM_Backup_*.db3"))
        Assert.Equal(New FileInfo(Path.Combine(Application.StartupPath, "RM.db3")).Length, New FileInfo(copy).Length)
    End Sub

    ''' <summary>Data > Backup Now asks first: Cancel keeps the program open, OK backs up and closes.</summary>
    <Fact>
    Public Sub BackupNow_CancelKeepsRunning_OkCopiesTheDatabaseAndCloses()
        Start()
        PointTheBackupAtATempFolder()
        Answer("Cancel")
        Main.BackupNowmakeARestorePointToolStripMenuItem.PerformClick()
        Assert.False(Started.IsDisposed)
        Assert.Empty(Directory.GetFiles(Backups))
        Answer("OK")
        Main.BackupNowmakeARestorePointToolStripMenuItem.PerformClick()
        Assert.True(Started.IsDisposed)
        Assert.Single(Directory.GetFiles(Backups, "RM_Backup_*.db3"))
        Assert.Equal({"MsgBox:Are you sure?", "MsgBox:Are you sure?"}, Dialogs.Seen)
    End Sub

End Class
