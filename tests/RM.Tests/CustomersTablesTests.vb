''' <summary>
''' Customer details at the sale (Form5), table orders (Form51, Form53, Form39), the floor
''' designer (Form52) and pickup or delivery orders (Form55, Form56), each from where the program
''' opens it, on the sale screen started as the program starts it, its dialogs answered through
''' DialogsTests' queue.
''' </summary>
Public Class CustomersTablesTests
    Implements IDisposable

    Private ReadOnly Dialogs As New DialogsTests()
    Private ReadOnly Main As RM.Form1 = SaleScreenTestData.Start(Dialogs)

    Public Sub New()
        SharedTestData.Run("INSERT INTO Inventory (ItemID, ItemDescription, SupplyPrice, markup, Class, Stock, dtq) VALUES ('COKE', 'Coca Cola', 0.5, 100, 'DRINKS', 10, 0), ('BURGER', 'Cheese burger', 2, 150, 'FOOD', 10, 0)",
                           "INSERT INTO Markup (Class, Tax, Tax2) VALUES ('DRINKS', 0, 0), ('FOOD', 0, 0)",
                           "UPDATE Floor SET t1 = '1', t2 = '2'")
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        SaleScreenTestData.Finish(Dialogs)
        RM.Module1.FromTable = False
    End Sub

    Private Sub Ring(itemId As String, qty As String)
        Main.Text7.Text = qty
        Main.Text1.Text = itemId
        Main.Text1_KeyPress(Nothing, New KeyPressEventArgs(ChrW(Keys.Return)))
    End Sub

    Private Shared Sub Order(form As RM.Form53, itemId As String, qty As String)
        form.Text7.Text = qty
        form.Text1.Text = itemId
        form.Text1_KeyPress(Nothing, New KeyPressEventArgs(ChrW(Keys.Return)))
    End Sub

    ''' <summary>
    ''' A cash sale with customer info on: Form5 saves the new customer under the next CustNum, the
    ''' sale is stored for that customer and the change due is shown.
    ''' </summary>
    <Fact>
    Public Sub CustomerDetailsAtTheSale_SaveKeepsTheCustomerWithTheSale_AndTheChangeIsShown()
        SharedTestData.Run("UPDATE Setup SET custinfo = 1")
        Ring("COKE", "2")
        Dialogs.Type(Of RM.CashCollection)("5")
        Dialogs.Answers.Enqueue(Function(f)
                                    Dim details = TryCast(f, RM.Form5)
                                    If details Is Nothing Then Return False
                                    details.Text1.Text = "Tom" : details.Text2.Text = "Brown" : details.Text3.Text = "555-0303"
                                    details.BeginInvoke(New Action(AddressOf details.Button19.PerformClick))
                                    Return True
                                End Function)
        Dialogs.CloseMessage()

        SharedTestData.Click(Main.Button10)

        Dim id = CLng(SharedTestData.Scalar("SELECT customerid FROM Customer WHERE FName = 'Tom' AND Lname = 'Brown' AND home = '555-0303'"))
        Assert.Equal(id, CLng(SharedTestData.Scalar("SELECT CustNum FROM Setup")))
        Assert.Equal(id, CLng(SharedTestData.Scalar("SELECT CustomerID FROM [Cross] WHERE ItemID = 'COKE' AND Qty = 2")))
        Assert.Contains("MsgBox:Thank you!", Dialogs.Seen)
    End Sub

    ''' <summary>
    ''' Floor Table View (at its designed size), table 1: items entered on Form53 and placed go to
    ''' TableGrid; Tender brings them to the sale screen, and the paid sale frees the table.
    ''' </summary>
    <Fact>
    Public Sub TableOrder_PlacedThenTendered_IsSoldAndFreesTheTable()
        SharedTestData.Run("UPDATE Setup SET custinfo = 0")
        SharedTestData.Click(Main.Button4)
        Assert.Equal(New Size(1016, 635), RM.My.MyProject.Forms.Form51.ClientSize)
        SharedTestData.Click(RM.My.MyProject.Forms.Form51.Label1)
        Dim table = RM.My.MyProject.Forms.Form53
        Assert.Equal("1", table.Text3.Text)
        Order(table, "COKE", "2")
        Order(table, "BURGER", "2")
        SharedTestData.Click(table.Button2)
        Assert.Equal(2L, SharedTestData.Scalar("SELECT COUNT(*) FROM TableGrid WHERE tablename = '1' AND qty = 2"))

        SharedTestData.Click(table.Button10)
        Assert.Equal(2, Main.DataGridView1.RowCount)
        Dialogs.Type(Of RM.CashCollection)("20")
        Dialogs.CloseMessage()
        SharedTestData.Click(Main.Button10)

        Assert.Contains("MsgBox:Thank you!", Dialogs.Seen)
        Assert.Equal(0L, SharedTestData.Scalar("SELECT COUNT(*) FROM TableGrid"))
        Assert.Equal(2L, SharedTestData.Scalar("SELECT COUNT(*) FROM [Cross] WHERE Qty = 2"))
        Assert.Equal(8L, SharedTestData.Scalar("SELECT Stock FROM Inventory WHERE ItemID = 'BURGER'"))
    End Sub

    ''' <summary>
    ''' Re-Design Floor View: a ticked table box asks for the table's name, Submit saves the names
    ''' of the ticked tables and "none" for the others, and the bar box fills the bar stools.
    ''' </summary>
    <Fact>
    Public Sub ReDesignFloor_SubmitSavesTheNamedTablesAndTheBar()
        Main.rdfv_Click(Nothing, EventArgs.Empty)
        Dim floor = RM.My.MyProject.Forms.Form52
        Dialogs.Type(Of RM.Form43)("Window")
        floor.Check3.CheckState = CheckState.Checked
        floor.Check55.CheckState = CheckState.Checked
        Dialogs.CloseMessage()

        SharedTestData.Click(floor.Button18)

        Assert.Equal("Window", floor.Check3.Text)
        Assert.Equal({"none", "none", "Window", "b1", "b13"}, {SharedTestData.Scalar("SELECT t1 FROM Floor"), SharedTestData.Scalar("SELECT t2 FROM Floor"),
                     SharedTestData.Scalar("SELECT t3 FROM Floor"), SharedTestData.Scalar("SELECT b1 FROM Floor"), SharedTestData.Scalar("SELECT b13 FROM Floor")})
    End Sub

    ''' <summary>
    ''' "More Table/Bar Orders" (Form39): an order named like a table is refused; another name opens
    ''' the order screen for it, and once placed the order is listed there.
    ''' </summary>
    <Fact>
    Public Sub MoreOrders_ATablesNameIsRefused_AnotherOpensItsOrder()
        SharedTestData.Click(Main.Button4)
        SharedTestData.Click(RM.My.MyProject.Forms.Form51.Button3)
        Dim more = RM.My.MyProject.Forms.Form39
        more.Text1.Text = "2"
        Dialogs.CloseMessage()
        SharedTestData.Click(more.Button4)
        Assert.Equal({"MsgBox:Name Conflict Error"}, Dialogs.Seen)
        Assert.False(RM.My.MyProject.Forms.Form53.Visible)

        more.Text1.Text = "SMITH"
        SharedTestData.Click(more.Button4)
        Dim table = RM.My.MyProject.Forms.Form53
        Assert.True(table.Visible)
        Assert.Equal("SMITH", table.Text3.Text)
        Order(table, "COKE", "1")
        SharedTestData.Click(table.Button2)
        SharedTestData.Click(RM.My.MyProject.Forms.Form51.Button3)
        Assert.Contains("SMITH", RM.My.MyProject.Forms.Form39.List1.Items.Cast(Of Object).Select(Function(i) i.ToString()))
    End Sub

    ''' <summary>
    ''' Pickup or Delivery (at its designed size): a new pickup order under a customer's phone opens
    ''' Form56 with that customer, and Continue opens the order screen for the phone, marked PICKUP.
    ''' </summary>
    <Fact>
    Public Sub PickupOrder_ByPhone_FindsTheCustomerAndOpensAPickupOrder()
        SharedTestData.Run("INSERT INTO Customer (customerid, FName, Lname, home) VALUES (7, 'John', 'Smith', '555-0101')")
        SharedTestData.Click(Main.Button3)
        Dim pickup = RM.My.MyProject.Forms.Form55
        Assert.Equal(New Size(308, 410), pickup.ClientSize)
        SharedTestData.Click(pickup.ImgUnOpt2)
        pickup.Text3.Text = "555-0101"
        SharedTestData.Click(pickup.Button3)

        Dim details = RM.My.MyProject.Forms.Form56
        Assert.True(details.Visible)
        Assert.Equal({"PICKUP", "7", "John"}, {details.DeliveryOrPickup, details.Text4.Text, details.Text1.Text})
        SharedTestData.Click(details.Button17)
        Dim table = RM.My.MyProject.Forms.Form53
        Assert.Equal({"555-0101", "PICKUP"}, {table.Text3.Text, table.Label10.Text})
    End Sub

    ''' <summary>The order screen of table 1, opened from the Floor Table View.</summary>
    Private Function OpenTable() As RM.Form53
        SharedTestData.Click(Main.Button4)
        SharedTestData.Click(RM.My.MyProject.Forms.Form51.Label1)
        Return RM.My.MyProject.Forms.Form53
    End Function

    Private Shared Function Items(list As ListBox) As String()
        Return list.Items.Cast(Of Object).Select(Function(i) i.ToString()).ToArray()
    End Function

    ''' <summary>A quantity that is not a number adds no line; the next item is taken as usual.</summary>
    <Fact>
    Public Sub TableOrder_AQuantityThatIsNoNumber_AddsNoLine()
        Dim table = OpenTable()
        Order(table, "COKE", "two")
        Order(table, "BURGER", "2")
        Assert.Equal({"BURGER"}, Items(table.List4))
    End Sub

    ''' <summary>
    ''' View Order drops a line whose item is gone from inventory, and the order lists still scroll
    ''' together afterwards.
    ''' </summary>
    <Fact>
    Public Sub TableOrder_ViewWithAnItemGoneFromInventory_KeepsTheListsScrolledTogether()
        SharedTestData.Run("INSERT INTO TableGrid (tablename, itemno, qty, ItemID, waiter) VALUES ('1', 1, 1, 'GONE', '7')")
        Dim table = OpenTable()
        SharedTestData.Click(table.Button4)
        Assert.Equal(0L, SharedTestData.Scalar("SELECT COUNT(*) FROM TableGrid"))
        Assert.True(table.Timer1.Enabled)
    End Sub

    ''' <summary>Cancel Line with a number past the viewed order's lines cancels nothing.</summary>
    <Fact>
    Public Sub TableOrder_CancelALineNumberPastTheOrder_CancelsNothing()
        SharedTestData.Run("INSERT INTO TableGrid (tablename, itemno, qty, ItemID, waiter) VALUES ('1', 1, 2, 'COKE', '7'), ('1', 2, 1, 'BURGER', '7')")
        Dim table = OpenTable()
        SharedTestData.Click(table.Button4)
        table.Text2.Text = "3"
        SharedTestData.Click(table.Button28)
        Assert.Equal({"1", "2"}, Items(table.List1))
        Assert.Equal(2L, SharedTestData.Scalar("SELECT COUNT(*) FROM TableGrid"))
        Assert.Equal(0L, SharedTestData.Scalar("SELECT COUNT(*) FROM DeletedOrders"))
    End Sub

    ''' <summary>Next page of sub-menus keeps the page when only unnamed (none) buttons follow.</summary>
    <Fact>
    Public Sub TableOrder_NextSubMenuPageOfOnlyUnnamedButtons_KeepsThePage()
        SharedTestData.Run("INSERT INTO QuickSubMenuButtons (ButtonName, ButtonOrder) VALUES ('A', 1), ('B', 2), ('C', 3), ('D', 4), ('E', 5), ('F', 6), ('G', 7), ('H', 8), ('none', 9)")
        Dim table = OpenTable()
        SharedTestData.Click(table.Button16)
        Assert.Equal({"A", "H"}, {table.Button17.Text, table.Button24.Text})
        Assert.True(table.Button17.Visible And table.Button24.Visible)
    End Sub

    ''' <summary>A custom item with two modifiers lists each modifier once in Modifiers.</summary>
    <Fact>
    Public Sub TableOrder_CustomItemWithTwoModifiers_ListsEachModifierOnce()
        Dim table = OpenTable()
        Dialogs.Press(Of RM.Form44)("Button9")
        For Each answer In {"CAKE", "Chocolate cake", "4", "0", "2", "candle", "cream"}
            Dialogs.Type(Of RM.Form43)(answer)
        Next
        ' Each modifier entered on the order is then not found in inventory: No to adding it.
        Dialogs.Press(Of RM.Form44)("Button7")
        Dialogs.Press(Of RM.Form44)("Button7")
        SharedTestData.Click(table.Button29)
        Assert.Equal({"- candle|CUSTOM", "- cream|CUSTOM"}, SharedTestData.Rows("SELECT Modifier, Menu FROM Modifiers ORDER BY Modifier"))
    End Sub

End Class

''' <summary>
''' Shared by the tests run on the sale screen: CustomersTablesTests, SetupScreensTests, SaleTests
''' and CardTests.
''' </summary>
Friend Module SaleScreenTestData

    ''' <summary>What the log-in prompt showed when the last Start started the sale screen, else Nothing.</summary>
    Friend LoginPrompt As String

    ''' <summary>
    ''' Starts the dialogs' clock and returns the sale screen, started once as the program starts it
    ''' (trial notice: Continue Trial, no key now, log-in with the shipped manager password), then
    ''' for each test a fresh database with the given SQL run in it, an empty ticket, Cash chosen
    ''' and no printing.
    ''' </summary>
    Function Start(dialogs As DialogsTests, ParamArray sql() As String) As RM.Form1
        dialogs.Clock.Start()
        Dim main = RM.My.MyProject.Forms.Form1
        LoginPrompt = Nothing
        If Not main.Visible Then
            SharedTestData.MakeDatabase()
            dialogs.Press(Of RM.Form11)("Button2")
            dialogs.Press(Of RM.Form44)("Button7")
            dialogs.Press(Of RM.Form61)("Button3")
            dialogs.Type(Of RM.PassInputForm)("123")
            main.Show()
            LoginPrompt = dialogs.Seen.FirstOrDefault()
        End If
        SharedTestData.MakeDatabase()
        SharedTestData.Run(sql)
        SharedTestData.Click(main.Button7)
        SharedTestData.Click(main.ImgUnOpt1)
        RM.Module1.printeroff = True
        dialogs.Seen.Clear()
        Return main
    End Function

    ''' <summary>Closes the test's forms but the sale screen; every dialog was answered as queued.</summary>
    Sub Finish(dialogs As DialogsTests)
        For Each f As Form In New ArrayList(Application.OpenForms)
            If f IsNot RM.My.MyProject.Forms.Form1 Then f.Dispose()
        Next
        Assert.Empty(dialogs.Answers)
        Assert.DoesNotContain(dialogs.Seen, Function(seen) seen.StartsWith("Unexpected"))
        dialogs.Dispose()
    End Sub

End Module
