Imports System.Reflection
Imports Microsoft.VisualBasic.PowerPacks.Printing.Compatibility.VB6

''' <summary>
''' Inventory, customer, coupon, SMS and split-check screens, each opened the way the
''' program opens it and run on data entered here.
''' </summary>
Public Class InventoryCustomerAndCouponScreensTests

    ''' <summary>
    ''' A fresh RM.db3 beside the program from src/RM.schema.sql, encrypted as the program keeps it;
    ''' it is the station's and the shared database (dbpath) at once, with a few items and a table,
    ''' and the row an item deleted in Edit Inventory leaves (renamed DELETED ITEM, its stock kept).
    ''' </summary>
    Private Shared Sub FreshDatabase()
        SharedTestData.MakeDatabase()
        SharedTestData.Run("INSERT INTO Inventory (ItemID, ItemDescription, SupplyPrice, markup, Class, Stock, Lsa, lsan, dtq) VALUES " &
                           "('COKE', 'Coca Cola can', 0.5, 100, 'DRINKS', 4, 1, 10, 0), ('BURGER', 'Cheese burger', 2, 150, 'FOOD', 20, 0, 50, 0), " &
                           "('FRIES', 'French fries', 1, 200, 'FOOD', 5, 1, 5, 0), ('WATER', 'Water bottle', 0.25, 300, 'DRINKS', 30, 1, 5, 0), ('TIP', 'Tip', 0, 0, 'TIP', 0, 0, 0, 1), " &
                           "('DELETED ITEM', 'DELETED ITEM', 1, 100, 'DRINKS', 48, 0, 0, 0)")
        SharedTestData.Run("INSERT INTO Markup (Class, Tax, Tax2) VALUES ('DRINKS', 0, 0), ('FOOD', 0, 0)")
        RM.Module1.Decimals1 = 2
        RM.Module1.sign = "$"
        RM.Module1.LogIn = "123"
    End Sub

    ''' <summary>Runs a form's event handler as its control's event would.</summary>
    Private Shared Sub Raise(target As Object, handler As String)
        target.GetType().GetMethod(handler, BindingFlags.Instance Or BindingFlags.NonPublic Or BindingFlags.Public).Invoke(target, {Nothing, EventArgs.Empty})
    End Sub

    ''' <summary>Types the text into a drop-down's edit box as a user does (setting Text would pick a listed item that matches but for letter case).</summary>
    Private Shared Sub TypeInto(box As ComboBox, text As String)
        CType(GetType(ComboBox).GetField("textbox_ctrl", BindingFlags.Instance Or BindingFlags.NonPublic).GetValue(box), TextBox).Text = text
    End Sub

    Private Shared Function Column(grid As DataGridView, name As String) As List(Of String)
        Return grid.Rows.Cast(Of DataGridViewRow)().Select(Function(r) r.Cells(name).FormattedValue.ToString()).ToList()
    End Function

    ''' <summary>A workbook with these rows (cells split at ",") saved through Excel, as a user makes one.</summary>
    Private Shared Function Workbook(ParamArray lines As String()) As String
        Dim file As String = Path.Combine(Path.GetTempPath(), "rm-import-" & Guid.NewGuid().ToString("N") & ".xlsx")
        Dim xl As Object = CreateObject("Excel.Application")
        Dim book As Object = xl.Workbooks.Add()
        Dim sheet As Object = book.Worksheets(1)
        For r = 0 To lines.Length - 1
            Dim cells As String() = lines(r).Split(","c)
            For c = 0 To cells.Length - 1
                If cells(c) <> "" Then sheet.Cells(r + 1, c + 1).Value = If(IsNumeric(cells(c)), CObj(CDbl(cells(c))), cells(c))
            Next
        Next
        book.SaveAs(file)
        book.Close(False)
        xl.Quit()
        Return file
    End Function

    <Fact>
    Public Sub BrowseInventory_ShowsTheSalePriceButNeitherCostNorMarkup()
        FreshDatabase()
        Using main As New RM.Form1()
            main.BrwsInv_Click(Nothing, EventArgs.Empty)
        End Using
        Dim f As RM.Form3 = RM.My.MyProject.Forms.Form3
        Try
            Dim shown = f.DataGridView1.Columns.Cast(Of DataGridViewColumn)().Select(Function(c) c.DataPropertyName).ToList()
            Assert.DoesNotContain("SupplyPrice", shown)
            Assert.DoesNotContain("markup", shown, StringComparer.OrdinalIgnoreCase)
            Assert.Equal({"BURGER", "COKE", "FRIES", "WATER"}, Column(f.DataGridView1, "ItemID"))
            Assert.Equal({"5.00", "1.00", "3.00", "1.00"}, Column(f.DataGridView1, "SalePrice"))
        Finally
            f.Close()
        End Try
    End Sub

    <Fact>
    Public Sub BrowseCustomers_ListsTheCustomerTableToTheManager()
        FreshDatabase()
        SharedTestData.Run("INSERT INTO Customer (CustomerID, FName, LName) VALUES (7, 'Mary', 'Jones')")
        Using main As New RM.Form1()
            main.bcd_Click(Nothing, EventArgs.Empty)
        End Using
        Dim f As RM.Form14 = RM.My.MyProject.Forms.Form14
        Try
            Assert.Equal({"0", "7"}, Column(f.DataGridView1, "CustomerID"))
            Assert.Equal("Jones", Column(f.DataGridView1, "LName")(1))
        Finally
            f.Close()
        End Try
    End Sub

    <Fact>
    Public Sub InventorySearch_FindsItemsByIdOrDescription()
        FreshDatabase()
        Using main As New RM.Form1()
            main.ins_Click(Nothing, EventArgs.Empty)
        End Using
        Dim f As RM.Form30 = RM.My.MyProject.Forms.Form30
        Try
            f.Text1.Text = "fr"
            Raise(f, "Button1_Click")
            Assert.Equal({"FRIES"}, Column(f.DataGridView1, "ItemID"))
            f.Text1.Text = "burger"
            Raise(f, "Button1_Click")
            Assert.Equal({"BURGER"}, Column(f.DataGridView1, "ItemID"))
        Finally
            f.Close()
        End Try
    End Sub

    <Fact>
    Public Sub InventoryValue_TotalsTheStockAtCostAndAtSalePrice()
        FreshDatabase()
        Using main As New RM.Form1()
            Raise(main, "InventoryValueToolStripMenuItem_Click")
        End Using
        Dim f As RM.Form31 = RM.My.MyProject.Forms.Form31
        Try
            ' Cost: 4 x 0.50 + 20 x 2 + 5 x 1 + 30 x 0.25; at sale price: 4 x 1 + 20 x 5 + 5 x 3 + 30 x 1.
            Assert.Equal("Value at cost: $ " & FormatNumber(54.5, 2), f.Label1.Text)
            Assert.Equal("Value at sale price: $ " & FormatNumber(149, 2), f.Label2.Text)
        Finally
            f.Close()
        End Try
    End Sub

    ''' <summary>Only items with the alert set count; an item exactly at its level is low.</summary>
    <Fact>
    Public Sub LowStockReport_ListsAlertedItemsAtOrBelowTheirLevel()
        FreshDatabase()
        Using main As New RM.Form1()
            main.lsr_Click(Nothing, EventArgs.Empty)
        End Using
        Dim f As RM.Form45 = RM.My.MyProject.Forms.Form45
        Try
            Assert.Equal({"COKE", "FRIES"}, Column(f.DataGridView1, "ItemID"))
        Finally
            f.Close()
        End Try
    End Sub

    ''' <summary>
    ''' An item already there is updated, a new one inserted with its stock counted, and the rows end
    ''' at the first one without an ItemID.
    ''' </summary>
    <Fact>
    Public Sub InventoryImport_UpdatesAndAddsTheWorkbooksItems()
        FreshDatabase()
        Dim file As String = Workbook("ItemID,Notes,ItemDescription,SupplyPrice,Markup,Class,Stock",
                                      "coke,x,Coke can,0.6,100,drinks,12",
                                      "tea,,Iced tea,0.4,150,,24",
                                      ",,,,,,",
                                      "NEVER,,Never read,1,1,,1")
        Using main As New RM.Form1()
            main.ix_Click(Nothing, EventArgs.Empty)
        End Using
        Dim f As RM.Form46 = RM.My.MyProject.Forms.Form46
        Try
            Assert.Equal(2, f.ImportWorkbook(file))
        Finally
            f.Close()
            IO.File.Delete(file)
        End Try
        Assert.Equal({"COKE|Coke can|0.6|100|DRINKS|12|False", "TEA|Iced tea|0.4|150|none|24|False"},
                     SharedTestData.Rows("SELECT ItemID, ItemDescription, SupplyPrice, markup, Class, Stock, dtq FROM Inventory WHERE ItemID IN ('COKE', 'TEA', 'NEVER') ORDER BY ItemID"))
        ' The sale screen reads each item's class from Markup: the new class gets its row.
        Assert.Equal({"DRINKS", "FOOD", "none"}, SharedTestData.Rows("SELECT Class FROM Markup ORDER BY Class"))
    End Sub

    <Fact>
    Public Sub CustomerImport_GivesEachCustomerTheNextCustomerNumber()
        FreshDatabase()
        SharedTestData.Run("UPDATE Setup SET CustNum = 41")
        Dim file As String = Workbook("FName,LName,Cell,Carrier,email", "Mary,Jones,555-1234,@vtext.com,mary@x.com", "Bob,,,,")
        Using main As New RM.Form1()
            Raise(main, "ImportCustomerInfoFromExcelToolStripMenuItem_Click")
        End Using
        Dim f As RM.CustomerImport = RM.My.MyProject.Forms.CustomerImport
        Try
            Assert.Equal(2, f.ImportWorkbook(file))
        Finally
            f.Close()
            IO.File.Delete(file)
        End Try
        Assert.Equal({"42|Mary|Jones|555-1234|@vtext.com|none|mary@x.com;", "43|Bob|none|none|none|none|none"},
                     SharedTestData.Rows("SELECT CustomerID, FName, LName, cell, Carrier, Home, email FROM Customer WHERE CustomerID > 0 ORDER BY CustomerID"))
        Assert.Equal({"43"}, SharedTestData.Rows("SELECT CustNum FROM Setup"))
    End Sub

    <Fact>
    Public Sub CouponDesigner_AddsACouponAndItsLines()
        FreshDatabase()
        Using main As New RM.Form1()
            main.CD_Click(Nothing, EventArgs.Empty)
        End Using
        Dim f As RM.Form59 = RM.My.MyProject.Forms.Form59
        Try
            f.Text1.Text = "Ten off" : f.Text2.Text = "cpn10" : f.Text3.Text = "0" : f.Text4.Text = "10"
            Raise(f, "Button1_Click")
            f.Text5.Text = "10% OFF"
            Raise(f, "Button3_Click")
            f.Text5.Text = "your whole order"
            Raise(f, "Button3_Click")
        Finally
            f.Close()
        End Try
        Assert.Equal({"CPN10|Ten off|0|10"}, SharedTestData.Rows("SELECT cpncode, cpnname, pricedscnt, percentagedscnt FROM Coupons"))
        Assert.Equal({"1|10% OFF", "2|your whole order"}, SharedTestData.Rows("SELECT [lineNo], lntext FROM CouponLines WHERE cpnname = 'Ten off' ORDER BY [lineNo]"))
    End Sub

    ''' <summary>
    ''' Sales (Automated Discounts) from the Inventory menu: a named "each item 10% off" sale is
    ''' saved; once cleared, the form refuses to save a sale with no name.
    ''' </summary>
    <Fact>
    Public Sub AutomatedDiscounts_SavesANamedSale_AndRefusesOneWithoutAName()
        FreshDatabase()
        Using main As New RM.Form1()
            main.SalesAutomatedDiscountsToolStripMenuItem.PerformClick()
        End Using
        Dim f As RM.Sales = RM.My.MyProject.Forms.Sales
        Try
            Assert.True(f.Visible)
            f.Combo2.Text = "Summer"
            Raise(f, "ImgUnOpt5_Click")
            f.TextBox1.Text = "10"
            Assert.Equal({"Information"}, SharedTestData.DialogsShownBy(Sub() Raise(f, "Button18_Click")))
            Raise(f, "Button20_Click")
            Assert.Equal({"Error"}, SharedTestData.DialogsShownBy(Sub() Raise(f, "Button18_Click")))
        Finally
            f.Close()
        End Try
        Assert.Equal({"Summer|0|10"}, SharedTestData.Rows("SELECT SaleName, BuyQty, GetPercentageOff FROM AutomatedSales"))
    End Sub

    ''' <summary>A stored sale typed in other letter case is deleted from every sale table and untags its items.</summary>
    <Fact>
    Public Sub AutomatedDiscounts_DeletesASaleTypedInOtherLetterCase()
        FreshDatabase()
        SharedTestData.Run("INSERT INTO AutomatedSales (SaleName, BuyQty, GetPercentageOff) VALUES ('Summer', 0, 10)")
        SharedTestData.Run("INSERT INTO AutomatedSalesDay (SaleName, SaleDay) VALUES ('Summer', 'Monday')")
        SharedTestData.Run("UPDATE Inventory SET AutomatedSale = 'Summer' WHERE ItemID = 'COKE'")
        Using main As New RM.Form1()
            main.SalesAutomatedDiscountsToolStripMenuItem.PerformClick()
        End Using
        Dim f As RM.Sales = RM.My.MyProject.Forms.Sales
        Try
            TypeInto(f.Combo2, "summer")
            Assert.Equal({"Information"}, SharedTestData.DialogsShownBy(Sub() Raise(f, "Button17_Click")))
        Finally
            f.Close()
        End Try
        Assert.Empty(SharedTestData.Rows("SELECT SaleName FROM AutomatedSales UNION ALL SELECT SaleName FROM AutomatedSalesDay"))
        Assert.Equal("none", SharedTestData.Scalar("SELECT AutomatedSale FROM Inventory WHERE ItemID = 'COKE'"))
    End Sub

    ''' <summary>A stored sale saved again under its name in other letter case is replaced, not doubled.</summary>
    <Fact>
    Public Sub AutomatedDiscounts_ResavingASaleInOtherLetterCase_ReplacesIt()
        FreshDatabase()
        SharedTestData.Run("INSERT INTO AutomatedSales (SaleName, BuyQty, GetPercentageOff) VALUES ('Summer', 0, 10)")
        SharedTestData.Run("INSERT INTO AutomatedSalesDay (SaleName, SaleDay) VALUES ('Summer', 'Monday')")
        Using main As New RM.Form1()
            main.SalesAutomatedDiscountsToolStripMenuItem.PerformClick()
        End Using
        Dim f As RM.Sales = RM.My.MyProject.Forms.Sales
        Try
            TypeInto(f.Combo2, "summer")
            Raise(f, "ImgUnOpt5_Click")
            f.TextBox1.Text = "20"
            Assert.Equal({"Information"}, SharedTestData.DialogsShownBy(Sub() Raise(f, "Button18_Click")))
        Finally
            f.Close()
        End Try
        Assert.Equal({"summer|0|20"}, SharedTestData.Rows("SELECT SaleName, BuyQty, GetPercentageOff FROM AutomatedSales"))
        Assert.Empty(SharedTestData.Rows("SELECT SaleName FROM AutomatedSalesDay"))
    End Sub

    ''' <summary>The sale screen looks items up before coupons, so an item's code can't be a coupon's.</summary>
    <Fact>
    Public Sub CouponDesigner_RefusesABarcodeNumberThatIsAnItem()
        FreshDatabase()
        Using f As New RM.Form59()
            f.Show()
            f.Text1.Text = "Free drink" : f.Text2.Text = "coke" : f.Text3.Text = "1" : f.Text4.Text = "0"
            Assert.Equal({"Error"}, SharedTestData.DialogsShownBy(Sub() Raise(f, "Button1_Click")))
        End Using
        Assert.Empty(SharedTestData.Rows("SELECT * FROM Coupons"))
    End Sub

    ''' <summary>
    ''' The rules CouponRules writes are the ones the sale screen's coupon check reads and passes or
    ''' fails: today's weekday and an all-day time pass, last year's dates and an item not on the
    ''' (empty) sale fail.
    ''' </summary>
    <Fact>
    Public Sub CouponRules_AreReadByTheSaleScreensCouponCheck()
        FreshDatabase()
        SharedTestData.Run("INSERT INTO Coupons (cpncode, cpnname, pricedscnt, percentagedscnt) VALUES ('CPN10', 'Ten off', 0, 10)")
        Using main As New RM.Form1()
            main.CR_Click(Nothing, EventArgs.Empty)
        End Using
        Dim f As RM.CouponRules = RM.My.MyProject.Forms.CouponRules
        Try
            Assert.Equal("Ten off", f.Combo1.Text)
            Dim lastYear As Integer = Year(Today) - 1
            For Each rule In {({"Day", Today.ToString("dddd")}), ({"Time", "12:00 AM-11:59 PM"}),
                              ({"Date", DateSerial(lastYear, 1, 1).ToShortDateString & "-" & DateSerial(lastYear, 12, 31).ToShortDateString}), ({"Item", "coke"})}
                f.Combo2.Text = rule(0)
                f.Text1.Text = rule(1)
                Raise(f, "Button1_Click")
            Next
            Assert.Equal(4, f.DataGridView1.Rows.Count)
        Finally
            f.Close()
        End Try

        Using main As New RM.Form1()
            main.GetType().GetMethod("GetCouponRestrictions", BindingFlags.Instance Or BindingFlags.NonPublic).Invoke(main, {"Ten off"})
            main.GetType().GetMethod("CheckCouponRestrictions", BindingFlags.Instance Or BindingFlags.NonPublic).Invoke(main, Nothing)
            Dim flag = Function(name As String) CBool(GetType(RM.Form1).GetField(name, BindingFlags.Instance Or BindingFlags.NonPublic).GetValue(main))
            Assert.True(flag("DayRestrictions") And flag("DayRestrictionCleared"))
            Assert.True(flag("TimeRestrictions") And flag("TimeRestrictionCleared"))
            Assert.True(flag("DateRestrictions"))
            Assert.False(flag("DateRestrictionCleared"))
            Assert.True(flag("ItemRestrictions"))
            Assert.False(flag("ItemRestrictionCleared"))
        End Using
    End Sub

    ''' <summary>Each copy is the coupon's lines in their fonts, then its number in the barcode font.</summary>
    <Fact>
    Public Sub CouponPrinting_PrintsTheLinesAndTheBarcode()
        FreshDatabase()
        SharedTestData.Run("INSERT INTO Coupons (cpncode, cpnname, pricedscnt, percentagedscnt, brcdfntsize, barcodeAlignment) VALUES ('CPN10', 'Ten off', 0, 10, 24, 'Center')")
        SharedTestData.Run("INSERT INTO CouponLines (cpnname, [lineNo], lntext, fntsize, fntcolor, fntstyle, fnteffect, fntname, txtalignment, LineSpacing) VALUES " &
                           "('Ten off', 2, 'your whole order', 10, 'Black', 'Regular', 'None', 'Arial', 'Left', 0), ('Ten off', 1, '10% OFF', 14, 'Black', 'Bold', 'None', 'Arial', 'Center', 0)")
        RM.Module1.printeroff = False
        RM.Module1.ReceiptFontName = "Arial"
        RM.Module1.ReceiptFontSize = 8
        Using main As New RM.Form1()
            main.CPrnt_Click(Nothing, EventArgs.Empty)
        End Using
        Dim f As RM.PrintCoupons = RM.My.MyProject.Forms.PrintCoupons
        Try
            f.Text1.Text = "1"
            Assert.Empty(SharedTestData.DialogsShownBy(Sub() Raise(f, "Button1_Click")))
        Finally
            f.Close()
        End Try
        Dim items As List(Of PrinterItem) = RM.Module1.SharePrinter.Printer.LastDocument.Pages(0)
        Assert.Equal({"10% OFF", "your whole order", "*CPN10*"}, items.Select(Function(i) i.Text))
        Assert.True(items(0).Font.Bold And items(0).Font.Size = 14 And items(0).X > 0)
        Assert.Equal(0, items(1).X)
        Assert.Equal(24, items(2).Font.Size)
    End Sub

    ''' <summary>The text goes to the number's digits at the carrier's gateway, from the saved account.</summary>
    <Fact>
    Public Sub TestSMS_IsAnEmailToTheCarriersGatewayFromTheSavedAccount()
        FreshDatabase()
        SharedTestData.Run("UPDATE emailSetup SET email = 'shop@example.com', server = 'smtp.example.com', port = '587', username = 'shop', password = 'x', ssl = 1")
        Using f As New RM.SMS()
            f.Show()
            f.Text1.Text = "(555) 123-4567"
            f.Combo1.Text = "@vtext.com"
            f.Text2.Text = "Hello"
            Using mail As System.Net.Mail.MailMessage = f.SMSMessage()
                Assert.Equal("5551234567@vtext.com", mail.To.Single().Address)
                Assert.Equal("shop@example.com", mail.From.Address)
                Assert.Equal("Hello", mail.Body)
            End Using
        End Using
    End Sub

    ''' <summary>The item found from the inventory editor is loaded into it.</summary>
    <Fact>
    Public Sub ItemLookup_LoadsTheChosenItemIntoTheInventoryEditor()
        FreshDatabase()
        Dim editor As RM.Form2 = RM.My.MyProject.Forms.Form2
        Try
            editor.Show()
            Raise(editor, "Button22_Click")
            Dim f As RM.Form27 = RM.My.MyProject.Forms.Form27
            f.Text1.Text = "burg"
            Raise(f, "Button1_Click")
            Assert.Equal({"BURGER"}, Column(f.DataGridView1, "ItemID"))
            SharedTestData.DialogsShownBy(Sub() Raise(f, "Button2_Click"))
            Assert.Equal("BURGER", editor.Text1.Text)
            Assert.Equal("Cheese burger", editor.Text2.Text)
        Finally
            editor.Close()
        End Try
    End Sub

    ''' <summary>
    ''' The chosen lines of table T4 go to the sale screen with the table's server as salesperson,
    ''' the others stay on the table.
    ''' </summary>
    <Fact>
    Public Sub SplitCheck_TakesTheChosenLinesToTheSaleScreen()
        FreshDatabase()
        SharedTestData.Run("INSERT INTO TableGrid (tablename, itemno, qty, ItemID, waiter) VALUES ('T4', 1, 2, 'COKE', '7'), ('T4', 2, 1, 'BURGER', '7'), ('T5', 1, 1, 'FRIES', '8')")
        SharedTestData.Run("INSERT INTO Employee (EmpNumber, EmpFN, EmpLN, EmpPass) VALUES ('7', 'Ann', 'Lee', '777')")
        RM.Module1.PolePORT = "none"
        Dim table As New RM.Form53()
        table.Text3.Text = "T4"
        table.Text4.Text = "7"
        Raise(table, "Button12_Click")
        Dim f As RM.Form36 = RM.My.MyProject.Forms.Form36
        Assert.Equal({"COKE", "BURGER"}, Column(f.DataGridView1, "ItemID"))
        f.DataGridView1.ClearSelection()
        f.DataGridView1.Rows(0).Selected = True
        SharedTestData.DialogsShownBy(Sub() Raise(f, "Button1_Click"))
        Assert.Equal({"COKE|2"}, SharedTestData.Rows("SELECT ItemID, Qty FROM SalesGrid WHERE Qty > 0"))
        ' Put back and taken off again: the stock is what it was.
        Assert.Equal({"4"}, SharedTestData.Rows("SELECT Stock FROM Inventory WHERE ItemID = 'COKE'"))
        Assert.True(RM.Module1.FromTable)
        Assert.Equal("T4", RM.Module1.FromTableNo)
        Assert.Equal("7", RM.Module1.salesperson)
        Assert.Equal(3, SharedTestData.Rows("SELECT * FROM TableGrid").Count)
    End Sub

End Class
