Imports System.Reflection

''' <summary>
''' Form2, Form5, Form13, Form15, Form21, Form23 and Form56: each opens from where the program
''' opens it and its Load runs; Form15's Find and Form21's customer jobs do their work.
''' </summary>
Public Class CustomerInventoryAndInvoiceFormsTests

    ''' <summary>
    ''' A fresh RM.db3 from src/RM.schema.sql, encrypted as the first start leaves it, the manager
    ''' logged in, and no form of an earlier test left open.
    ''' </summary>
    Private Shared Sub FreshStart(ParamArray sql() As String)
        For Each f As Form In New ArrayList(Application.OpenForms)
            f.Close()
        Next
        SharedTestData.MakeDatabase()
        SharedTestData.Run(sql)
        RM.Module1.LogIn = SharedTestData.Scalar("SELECT ManagerPass FROM Setup").ToString()
    End Sub

    Private Shared Function Centered(f As Form) As Boolean
        Dim screenSize = Screen.PrimaryScreen.Bounds.Size
        Return Math.Abs(f.Left - (screenSize.Width - f.Width) \ 2) <= 1 And Math.Abs(f.Top - (screenSize.Height - f.Height) \ 2) <= 1
    End Function

    <Fact>
    Public Sub Form2_EditInventory_LoadFillsTheClassesAndDate()
        FreshStart()
        RM.My.MyProject.Forms.Form1.FInv_Click(Nothing, EventArgs.Empty)
        Dim f = RM.My.MyProject.Forms.Form2
        Assert.True(f.Visible)
        Assert.Equal(CStr(Today), f.Text4.Text)
        Assert.Equal(CLng(SharedTestData.Scalar("SELECT COUNT(*) FROM Markup")), CLng(f.Combo1.Items.Count))
    End Sub

    <Fact>
    Public Sub Form5_CustomerInfoAtTheSale_LoadFillsTheCarriers()
        FreshStart("UPDATE Setup SET custinfo = 1")
        Dim carriers As Integer = -1
        Using watch As New Timer With {.Interval = 200}
            AddHandler watch.Tick, Sub()
                                       Dim f = RM.My.MyProject.Forms.Form5
                                       If f.Visible Then carriers = f.ComboBox1.Items.Count : f.Close()
                                   End Sub
            watch.Start()
            RM.Module1.CustomerInfo()
        End Using
        Assert.Equal(58, carriers)
    End Sub

    ''' <summary>
    ''' Customer details at the sale, the e-mail box left: an address two customers share loads
    ''' the first of them, and one that only ends another customer's address loads nobody.
    ''' </summary>
    <Fact>
    Public Sub Form5_LookupByEmail_ASharedAddressLoads_AnotherAddressesTailLoadsNobody()
        FreshStart("INSERT INTO Customer (CustomerID, FName, LName, email) VALUES (1, 'Ann', 'Lee', 'ann@x.com;'), (2, 'Bob', 'Lee', 'bob@y.com;ann@x.com;'), (3, 'Jo', 'Ray', 'joann@z.com;')")
        Using f As New RM.Form5()
            f.Combo1.Text = "ann@x.com"
            SharedTestData.Raise(f.Combo1, "OnLeave")
            Assert.Equal({"1", "Ann", "ann@x.com"}, {f.Text4.Text, f.Text1.Text, String.Join(",", f.Combo1.Items.Cast(Of Object))})
        End Using
        Using f As New RM.Form5()
            f.Combo1.Text = "ann@z.com"
            SharedTestData.Raise(f.Combo1, "OnLeave")
            Assert.Equal({"", ""}, {f.Text4.Text, f.Text1.Text})
        End Using
    End Sub

    ''' <summary>Two customers of one name: the typed middle initial loads the second of them.</summary>
    <Fact>
    Public Sub Form5_LookupByName_TheTypedInitialLoadsTheSecondNamesake()
        FreshStart("INSERT INTO Customer (CustomerID, FName, LName, MI, home) VALUES (1, 'Ann', 'Lee', 'A', '555-0101'), (2, 'Ann', 'Lee', 'B', '555-0202')")
        Using f As New RM.Form5()
            f.Text1.Text = "Ann" : f.Text2.Text = "Lee" : f.Text12.Text = "B"
            SharedTestData.DialogsShownBy(Sub() SharedTestData.Raise(f.Text1, "OnLeave"))
            Assert.Equal({"2", "555-0202"}, {f.Text4.Text, f.Text3.Text})
        End Using
    End Sub

    ''' <summary>A name typed in lower case loads the customer's own state, not another's that sorts first.</summary>
    <Fact>
    Public Sub Form5_LookupByName_KeepsTheStoredState()
        FreshStart("INSERT INTO Customer (CustomerID, FName, LName, State) VALUES (1, 'Ann', 'Lee', 'ca'), (2, 'Bob', 'Ray', 'California')")
        Using f As New RM.Form5()
            f.Text1.Text = "ann" : f.Text2.Text = "lee"
            SharedTestData.Raise(f.Text2, "OnLeave")
            Assert.Equal({"1", "ca"}, {f.Text4.Text, f.Text13.Text})
        End Using
    End Sub

    ''' <summary>Two customers sharing a home and a cell number: leaving either box loads the first of them.</summary>
    <Fact>
    Public Sub Form5_LookupByPhone_ASharedNumberLoads()
        FreshStart("INSERT INTO Customer (CustomerID, FName, LName, home, cell, email) VALUES (1, 'Ann', 'Lee', '555-0101', '555-0909', 'ann@x.com;'), (2, 'Bob', 'Lee', '555-0101', '555-0909', 'bob@y.com;')")
        For Each useCell In {False, True}
            Using f As New RM.Form5()
                Dim phone = If(useCell, f.Text5, f.Text3)
                phone.Text = If(useCell, "555-0909", "555-0101")
                SharedTestData.Raise(phone, "OnLeave")
                Assert.Equal({"1", "ann@x.com"}, {f.Text4.Text, f.Combo1.Text})
            End Using
        Next
    End Sub

    ''' <summary>Two customers sharing a work number: leaving the box loads one of them whole.</summary>
    <Fact>
    Public Sub Form5_LookupByWorkPhone_ASharedNumberLoadsOneCustomer()
        FreshStart("INSERT INTO Customer (CustomerID, FName, LName, work, Address) VALUES (1, 'Ann', 'Lee', '555-0303', '1 Main St'), (2, 'Bob', 'Lee', '555-0303', 'none')")
        Using f As New RM.Form5()
            f.Text7.Text = "555-0303"
            SharedTestData.Raise(f.Text7, "OnLeave")
            Assert.Equal({"1", "Ann", "1 Main St"}, {f.Text4.Text, f.Text1.Text, f.Text9.Text})
        End Using
    End Sub

    ''' <summary>Delete on the completion the home phone offers takes it away for good.</summary>
    <Fact>
    Public Sub Form5_DeleteOnTheOfferedPhone_RemovesIt()
        FreshStart(Sale)
        Using f As New RM.Form5()
            f.Text3.Text = "555"
            Assert.Equal("555-0101", f.Text3.Text)
            GetType(Control).GetMethod("OnKeyDown", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(f.Text3, {New KeyEventArgs(Keys.Delete)})
            f.Text3.SelectedText = ""
            Assert.Equal("555", f.Text3.Text)
        End Using
    End Sub

    <Fact>
    Public Sub Form13_CloseRegisterReport_LoadListsTheRegisters()
        FreshStart("INSERT INTO Invoice (invoiceid, [Date], [Time], salesperson, register, locationorsource, payment) VALUES (1, '2024-01-02 00:00:00', '0001-01-01 10:00:00', 'none', 'R7', 'NY', 'Cash')")
        RM.My.MyProject.Forms.Form1.mr_Click(Nothing, EventArgs.Empty)
        Dim f = RM.My.MyProject.Forms.Form13
        Assert.True(f.Visible)
        Assert.Contains("R7", f.ListBox1.Items.Cast(Of Object).Select(Function(i) i.ToString()))
        Assert.StartsWith("Today's date: ", f.Label2.Text)
    End Sub

    ''' <summary>
    ''' Update of an existing item, loaded by Enter on its ID: the row gets the new description and
    ''' the stock plus the quantity added.
    ''' </summary>
    <Fact>
    Public Sub Form2_UpdateAnExistingItem_SavesItsRow()
        FreshStart("INSERT INTO Markup (Class, Tax, Tax2) VALUES ('FOOD', 0, 0)", "INSERT INTO Supplier (supplierid) VALUES ('ACME')",
                   "INSERT INTO Inventory (ItemID, ItemDescription, SupplyPrice, Class, SupplierID, markup, Stock, dtq) VALUES ('A1', 'Apple', 2, 'FOOD', 'ACME', 50, 5, 0)")
        RM.My.MyProject.Forms.Form1.FInv_Click(Nothing, EventArgs.Empty)
        Dim f = RM.My.MyProject.Forms.Form2
        f.Text1.Text = "A1"
        GetType(Control).GetMethod("OnKeyPress", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(f.Text1, {New KeyPressEventArgs(ChrW(13))})
        f.Text2.Text = "Green apple"
        f.Text11.Text = "3"
        Using dialogs As New DialogsTests()
            dialogs.Press(Of RM.Form44)("Button9")
            dialogs.CloseMessage()
            dialogs.Clock.Start()
            SharedTestData.Click(f.Button19)
            Assert.Equal({"MsgBox:Information"}, dialogs.Seen)
        End Using
        Assert.Equal({"A1|Green apple|8"}, SharedTestData.Rows("SELECT ItemID, ItemDescription, Stock FROM Inventory"))
    End Sub

    ''' <summary>
    ''' Save of a new item with an ingredient, in a class already there, with another tax: the item
    ''' and its recipe row are written, and the class takes the new tax, as the warning shown says.
    ''' </summary>
    <Fact>
    Public Sub Form2_SaveANewItem_WritesItsRowsAndTheClassesNewTax()
        FreshStart("INSERT INTO Markup (Class, Tax, Tax2) VALUES ('FOOD', 7, 0)",
                   "INSERT INTO Inventory (ItemID, ItemDescription, Class, Stock, dtq) VALUES ('FLOUR', 'Flour', 'FOOD', 100, 0)")
        RM.My.MyProject.Forms.Form1.FInv_Click(Nothing, EventArgs.Empty)
        Dim f = RM.My.MyProject.Forms.Form2
        f.Text1.Text = "pie"
        f.Text2.Text = "Apple pie"
        RM.Module1.AutoComplete = True
        f.Combo1.SelectedItem = "FOOD"
        f.Text3.Text = "2"
        f.Text14.Text = "50"
        f.Text15.Text = "8"
        f.Combo2.Text = "ACME"
        f.Text11.Text = "10"
        f.text21.Text = "0.5"
        f.Combo4.SelectedItem = "FLOUR"
        Using dialogs As New DialogsTests()
            dialogs.Press(Of RM.Form44)("Button9")
            dialogs.Press(Of RM.GeneralWindow)("Button7")
            dialogs.CloseMessage()
            dialogs.Clock.Start()
            SharedTestData.Click(f.Button18)
            Assert.Equal({"MsgBox:Information"}, dialogs.Seen)
        End Using
        Assert.Equal({"PIE|Apple pie|2|50|FOOD|ACME|10"}, SharedTestData.Rows("SELECT ItemID, ItemDescription, SupplyPrice, markup, Class, SupplierID, Stock FROM Inventory WHERE ItemID = 'PIE'"))
        Assert.Equal({"PIE|FLOUR|0.5"}, SharedTestData.Rows("SELECT * FROM RecipeDeductions"))
        Assert.Equal({"FOOD|8"}, SharedTestData.Rows("SELECT Class, Tax FROM Markup"))
    End Sub

    ''' <summary>
    ''' Edit Supplier to its own name in other letters (ACME to "acme") keeps the supplier.
    ''' </summary>
    <Fact>
    Public Sub Form2_RenameASupplierToItsOwnNameInOtherCase_KeepsIt()
        FreshStart("INSERT INTO Supplier (supplierid) VALUES ('ACME')", "INSERT INTO Inventory (ItemID, ItemDescription, SupplierID) VALUES ('A1', 'Apple', 'ACME')")
        RM.My.MyProject.Forms.Form1.FInv_Click(Nothing, EventArgs.Empty)
        Dim f = RM.My.MyProject.Forms.Form2
        f.Combo2.Text = "ACME"
        Using dialogs As New DialogsTests()
            dialogs.Type(Of RM.Form43)("acme")
            dialogs.Press(Of RM.Form44)("Button9")
            dialogs.Clock.Start()
            SharedTestData.Click(f.Button8)
        End Using
        Assert.Equal({"ACME"}, SharedTestData.Rows("SELECT supplierid FROM Supplier"))
        Assert.Equal({"ACME"}, SharedTestData.Rows("SELECT SupplierID FROM Inventory"))
    End Sub

    ''' <summary>
    ''' Edit Class to its own name in other letters (FOOD to "food") keeps the class's Markup row
    ''' and its tax.
    ''' </summary>
    <Fact>
    Public Sub Form2_RenameAClassToItsOwnNameInOtherCase_KeepsItsMarkup()
        FreshStart("INSERT INTO Markup (Class, Tax, Tax2) VALUES ('FOOD', 7, 0)")
        RM.My.MyProject.Forms.Form1.FInv_Click(Nothing, EventArgs.Empty)
        Dim f = RM.My.MyProject.Forms.Form2
        f.Combo1.Text = "FOOD"
        Using dialogs As New DialogsTests()
            dialogs.Type(Of RM.Form43)("food")
            dialogs.Press(Of RM.Form44)("Button9")
            dialogs.Clock.Start()
            SharedTestData.Click(f.Button3)
        End Using
        Assert.Equal({"FOOD|7"}, SharedTestData.Rows("SELECT Class, Tax FROM Markup"))
    End Sub

    Private Shared ReadOnly Sale As String() = {
        "INSERT INTO Invoice (invoiceid, [Date], [Time], salesperson, register, locationorsource, payment) VALUES (5, '2024-03-04 00:00:00', '0001-01-01 13:14:15', '1', 'R1', 'NY', 'Cash')",
        "INSERT INTO Customer (customerid, FName, Lname, mi, Address, city, State, Zip, Country, home, Cell, [Work], Email, birthdate, Picture, Comments, comment2, comment3, specialssent, Carrier) VALUES (9, 'ANN', 'LEE', 'none', 'none', 'none', 'none', 'none', 'none', '555-0101', 'none', 'none', 'none', 'none', 'none', 'none', 'none', 'none', 0, 'none')",
        "INSERT INTO Inventory (ItemID, ItemDescription, Class) VALUES ('A1', 'Apple', 'FOOD'), ('B2', 'Bread', 'FOOD')",
        "INSERT INTO [Cross] (InvoiceID, LineID, ItemID, CustomerID, Supply, Price, Qty, Tax, Tax2) VALUES (5, 1, 'A1', 9, 1, 2.5, 1, 0, 0), (5, 2, 'B2', 9, 1, 3, 2, 0, 0)"}

    ''' <summary>
    ''' Reprint past invoices: Find loads the typed invoice's row and its lines, LineID first and in
    ''' line order, which the print, refund and split code rely on.
    ''' </summary>
    <Fact>
    Public Sub Form15_FindByNumber_LoadsTheInvoiceAndItsLines()
        FreshStart(Sale)
        RM.My.MyProject.Forms.Form1.pi_Click(Nothing, EventArgs.Empty)
        Dim f = RM.My.MyProject.Forms.Form15
        Assert.True(f.Visible And Centered(f))
        f.Text1.Text = "5"
        f.Button25_Click(Nothing, EventArgs.Empty)
        Assert.Equal({"5", "9", "R1", "Cash", "1"}, {f.Text12.Text, f.Text4.Text, f.Text11.Text, f.Text6.Text, f.Text9.Text})
        Assert.Equal(CDate("2024-03-04"), CDate(f.Text13.Text))
        Assert.Equal(2, f.DataGridView1.RowCount)
        Assert.Equal("LineID", f.DataGridView1.Columns(0).Name)
        Assert.Equal({"1", "2"}, {f.DataGridView1.Item(0, 0).Value.ToString(), f.DataGridView1.Item(0, 1).Value.ToString()})
    End Sub

    ''' <summary>
    ''' Split lines with two rows selected, both with quantity 2: each becomes two lines of one,
    ''' numbered 1 to 4 with no number used twice.
    ''' </summary>
    <Fact>
    Public Sub Form15_SplitTwoSelectedLines_NumbersEachNewLineOnce()
        FreshStart(Sale.Concat({"UPDATE [Cross] SET Qty = 2, Price = 5 WHERE LineID = 1"}).ToArray())
        RM.My.MyProject.Forms.Form1.pi_Click(Nothing, EventArgs.Empty)
        Dim f = RM.My.MyProject.Forms.Form15
        f.Text1.Text = "5"
        f.Button25_Click(Nothing, EventArgs.Empty)
        f.DataGridView1.Rows(0).Selected = True
        f.DataGridView1.Rows(1).Selected = True
        SharedTestData.Click(f.Button4)
        Assert.Equal({"1|B2", "2|B2", "3|A1", "4|A1"}, SharedTestData.Rows("SELECT LineID, ItemID FROM [Cross] WHERE InvoiceID = 5 ORDER BY LineID, ItemID"))
    End Sub

    ''' <summary>
    ''' A card slip reprint (CreditReprint) runs Find on the hidden form with creprint set: Find
    ''' loads the invoice and prints it at once, which clears creprint and keeps the form open.
    ''' </summary>
    <Fact>
    Public Sub Form15_FindForACardSlipReprint_PrintsAtOnce()
        FreshStart(Sale.Concat({"UPDATE Setup SET printeroff = 1"}).ToArray())
        Dim f = RM.My.MyProject.Forms.Form15
        f.Hide()
        f.Text1.Text = "5"
        RM.Module1.creprint = True
        f.Button25_Click(Nothing, EventArgs.Empty)
        Assert.False(RM.Module1.creprint)
        Assert.Equal(2, f.DataGridView1.RowCount)
        Assert.False(f.IsDisposed)
    End Sub

    ''' <summary>
    ''' Lookup past invoices, searching by customer name: the grid lists that customer's invoices.
    ''' </summary>
    <Fact>
    Public Sub Form15_FindByCustomerName_ListsTheirInvoices()
        FreshStart(Sale)
        RM.My.MyProject.Forms.Form1.lpi_Click(Nothing, EventArgs.Empty)
        Dim f = RM.My.MyProject.Forms.Form15
        GetType(RM.Form15).GetMethod("ImgUnOpt2_Click", BindingFlags.Instance Or BindingFlags.NonPublic).Invoke(f, {Nothing, EventArgs.Empty})
        f.Text1.Text = "lee"
        f.Button25_Click(Nothing, EventArgs.Empty)
        Assert.Equal(1, f.DataGridView1.RowCount)
        Assert.Equal("5", f.DataGridView1.Item("InvoiceID", 0).Value.ToString())
        Assert.Equal("", f.Text12.Text)
    End Sub

    ''' <summary>
    ''' Customer search/add: Add (as Form22 registers a caller) stores a new customer under the next
    ''' CustNum; after Clear All, leaving the home phone finds that customer again.
    ''' </summary>
    <Fact>
    Public Sub Form21_AddThenFindByHomePhone()
        FreshStart()
        RM.My.MyProject.Forms.Form1.ci_Click(Nothing, EventArgs.Empty)
        Dim f = RM.My.MyProject.Forms.Form21
        Assert.True(f.Visible)
        Dim newId = CLng(SharedTestData.Scalar("SELECT CustNum FROM Setup")) + 1
        f.Text1.Text = "Bob"
        f.Text2.Text = "Ray"
        f.Text3.Text = "555-0199"
        f.Button20_Click(Nothing, EventArgs.Empty)
        Assert.Equal(newId, CLng(SharedTestData.Scalar("SELECT customerid FROM Customer WHERE home = '555-0199' AND FName = 'Bob' AND Lname = 'Ray'")))
        Assert.Equal(newId, CLng(SharedTestData.Scalar("SELECT CustNum FROM Setup")))
        Dim clearAll = GetType(RM.Form21).GetMethod("Button17_Click", BindingFlags.Instance Or BindingFlags.NonPublic)
        clearAll.Invoke(f, {Nothing, EventArgs.Empty})
        Assert.Equal("", f.Text4.Text)
        f.Text3.Text = "555-0199"
        f.Text3_Leave(Nothing, EventArgs.Empty)
        Assert.Equal({CStr(newId), "Bob", "Ray"}, {f.Text4.Text, f.Text1.Text, f.Text2.Text})
        Assert.True(f.Button19.Visible And Not f.Button20.Visible)
    End Sub

    ''' <summary>Customer search, two customers of one name: the typed middle initial loads the second of them.</summary>
    <Fact>
    Public Sub Form21_FindByName_TheTypedInitialLoadsTheSecondNamesake()
        FreshStart("INSERT INTO Customer (CustomerID, FName, LName, MI, home) VALUES (1, 'Ann', 'Lee', 'A', '555-0101'), (2, 'Ann', 'Lee', 'B', '555-0202')")
        RM.My.MyProject.Forms.Form1.ci_Click(Nothing, EventArgs.Empty)
        Dim f = RM.My.MyProject.Forms.Form21
        f.Text1.Text = "Ann" : f.Text2.Text = "Lee" : f.Text12.Text = "B"
        SharedTestData.DialogsShownBy(Sub() f.Text2_Leave(Nothing, EventArgs.Empty))
        Assert.Equal({"2", "555-0202"}, {f.Text4.Text, f.Text3.Text})
    End Sub

    ''' <summary>Customer search, a name typed in lower case: the customer's own city is loaded, not another's that sorts first.</summary>
    <Fact>
    Public Sub Form21_FindByName_KeepsTheStoredCity()
        FreshStart("INSERT INTO Customer (CustomerID, FName, LName, City) VALUES (1, 'Ann', 'Lee', 'springfield'), (2, 'Bob', 'Ray', 'Springfield Gardens')")
        RM.My.MyProject.Forms.Form1.ci_Click(Nothing, EventArgs.Empty)
        Dim f = RM.My.MyProject.Forms.Form21
        f.Text1.Text = "ann" : f.Text2.Text = "lee"
        f.Text2_Leave(Nothing, EventArgs.Empty)
        Assert.Equal({"1", "springfield"}, {f.Text4.Text, f.Text8.Text})
    End Sub

    ''' <summary>
    ''' Merge Profiles, the older id asked first: the older row takes the newer cell phone and both
    ''' e-mails, its own cell moves to Comment2, and the newer row goes.
    ''' </summary>
    <Fact>
    Public Sub Form21_MergeProfiles_FoldsTheNewerIntoTheOlder()
        FreshStart("INSERT INTO Customer (CustomerID, FName, LName, cell, email, home) VALUES (1, 'Ann', 'Lee', '555-0101', 'ann@old.com;', 'none'), (2, 'Ann', 'Lee', '555-0202', 'ann@new.com;', '555-0303')")
        MergeProfiles1Into2()
        Assert.Equal({"1|555-0303|555-0202|ann@new.com;ann@old.com;|555-0101"}, SharedTestData.Rows("SELECT CustomerID, home, cell, email, comment2 FROM Customer WHERE CustomerID > 0"))
    End Sub

    ''' <summary>
    ''' Merge Profiles with an older id that is not on file merges nothing and keeps the newer row.
    ''' </summary>
    <Fact>
    Public Sub Form21_MergeProfiles_WithNoOlderProfile_KeepsTheNewer()
        FreshStart("INSERT INTO Customer (CustomerID, FName, LName, cell, email, home) VALUES (2, 'Ann', 'Lee', '555-0202', 'ann@new.com;', '555-0303')")
        MergeProfiles1Into2()
        Assert.Equal({"2|Ann|Lee|555-0202"}, SharedTestData.Rows("SELECT CustomerID, FName, LName, cell FROM Customer WHERE CustomerID > 0"))
    End Sub

    ''' <summary>Customer Info, Merge Profiles, Yes: older id 1, newer id 2.</summary>
    Private Shared Sub MergeProfiles1Into2()
        RM.My.MyProject.Forms.Form1.ci_Click(Nothing, EventArgs.Empty)
        Using dialogs As New DialogsTests()
            dialogs.Press(Of RM.Form44)("Button9")
            dialogs.Type(Of RM.Form43)("1")
            dialogs.Type(Of RM.Form43)("2")
            dialogs.Clock.Start()
            SharedTestData.Click(RM.My.MyProject.Forms.Form21.Button2)
        End Using
    End Sub

    ''' <summary>
    ''' Form21's person/business option pair swaps the layout as Form5's and Form56's do.
    ''' </summary>
    <Fact>
    Public Sub Form21_BusinessAndPersonOptions_SwapTheNameFields()
        FreshStart()
        RM.My.MyProject.Forms.Form1.ci_Click(Nothing, EventArgs.Empty)
        Dim f = RM.My.MyProject.Forms.Form21
        Dim click = Sub(name As String) GetType(RM.Form21).GetMethod(name, BindingFlags.Instance Or BindingFlags.NonPublic).Invoke(f, {Nothing, EventArgs.Empty})
        click("ImgUnOpt2_Click")
        Assert.Equal({"BUSINESS", "Business"}, {f.Text1.Text, f.Label2.Text})
        Assert.True(f.ImgOpt2.Visible And f.ImgUnOpt1.Visible And Not f.Text1.Visible And Not f.Text12.Visible)
        click("ImgUnOpt1_Click")
        Assert.Equal({"", "Last Name:"}, {f.Text1.Text, f.Label2.Text})
        Assert.True(f.ImgOpt1.Visible And f.ImgUnOpt2.Visible And f.Text1.Visible And f.Text16.Visible)
    End Sub

    <Fact>
    Public Sub Form23_UpgradeFrom232_LoadCentersIt()
        FreshStart()
        GetType(RM.Form1).GetMethod("FromVer232ToolStripMenuItem_Click", BindingFlags.Instance Or BindingFlags.NonPublic).Invoke(RM.My.MyProject.Forms.Form1, {Nothing, EventArgs.Empty})
        Dim f = RM.My.MyProject.Forms.Form23
        Assert.True(f.Visible And Centered(f))
    End Sub

    ''' <summary>Form55 hands a pickup or delivery order to Form56 this way.</summary>
    <Fact>
    Public Sub Form56_FromPickupOrDelivery_LoadCentersIt()
        FreshStart(Sale)
        Dim f = RM.My.MyProject.Forms.Form56
        f.Show()
        f.DeliveryOrPickup = "PICKUP"
        f.Text3.Text = "555-0101"
        f.Text3_Leave(Nothing, EventArgs.Empty)
        Assert.True(Centered(f))
        Assert.Equal("9", f.Text4.Text)
    End Sub

    ''' <summary>Two customers share a home phone: the order form takes one of them whole.</summary>
    <Fact>
    Public Sub Form56_APhoneTwoCustomersShare_LoadsOneOfThem()
        FreshStart("INSERT INTO Customer (customerid, FName, Lname, home, Address) VALUES (7, 'John', 'Smith', '555-0101', '1 Main St'), (8, 'Ann', 'Lee', '555-0101', 'none')")
        Dim f = RM.My.MyProject.Forms.Form56
        f.Show()
        f.Text3.Text = "555-0101"
        f.Text3_Leave(Nothing, EventArgs.Empty)
        Assert.Equal({"7", "John", "1 Main St"}, {f.Text4.Text, f.Text1.Text, f.Text9.Text})
    End Sub

    ''' <summary>An e-mail that only ends another customer's address finds no one; the whole address does.</summary>
    <Fact>
    Public Sub Form56_AnEmailThatEndsAnotherAddress_FindsNoOne()
        FreshStart("INSERT INTO Customer (customerid, FName, Lname, Email) VALUES (7, 'John', 'Smith', 'js@home.com;bob@x.com;')")
        Dim f = RM.My.MyProject.Forms.Form56
        f.Show()
        f.Combo1.Text = "b@x.com"
        SharedTestData.Raise(f.Combo1, "OnLeave")
        Assert.Equal("", f.Text4.Text)
        f.Combo1.Text = "bob@x.com"
        SharedTestData.Raise(f.Combo1, "OnLeave")
        Assert.Equal("7", f.Text4.Text)
    End Sub

    ''' <summary>Delete on the completion the home phone offers takes it away for good.</summary>
    <Fact>
    Public Sub Form56_DeleteOnTheOfferedPhone_RemovesIt()
        FreshStart(Sale)
        Dim f = RM.My.MyProject.Forms.Form56
        f.Show()
        f.Text3.Text = "555"
        Assert.Equal("555-0101", f.Text3.Text)
        GetType(Control).GetMethod("OnKeyDown", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(f.Text3, {New KeyEventArgs(Keys.Delete)})
        f.Text3.SelectedText = ""
        Assert.Equal("555", f.Text3.Text)
    End Sub

    ''' <summary>
    ''' Exit (or the window image) runs the close-and-backup routine once per click: one handler.
    ''' </summary>
    <Fact>
    Public Sub Form1_Exit_IsHandledOnce()
        Dim ext = RM.My.MyProject.Forms.Form1.ext
        Dim key = GetType(ToolStripItem).GetFields(BindingFlags.NonPublic Or BindingFlags.Static).First(Function(fi) fi.Name = "EventClick" Or fi.Name = "ClickEvent").GetValue(Nothing)
        Dim events = CType(GetType(System.ComponentModel.Component).GetProperty("Events", BindingFlags.NonPublic Or BindingFlags.Instance).GetValue(ext), System.ComponentModel.EventHandlerList)
        Assert.Single(events(key).GetInvocationList())
    End Sub

End Class
