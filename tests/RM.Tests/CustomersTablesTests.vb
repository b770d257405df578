Imports System.Reflection

''' <summary>
''' Customer details at the sale (Form5), table orders (Form51, Form53, Form39), the floor
''' designer (Form52) and pickup or delivery orders (Form55, Form56), each from where the program
''' opens it, on a fresh database (FormsCTestData).
''' </summary>
Public Class CustomersTablesTests
    Implements IDisposable

    Private ReadOnly Main As RM.Form1 = RM.My.MyProject.Forms.Form1

    Public Sub New()
        SaleScreenTestData.Prepare(Main)
        FormsCTestData.Run("INSERT INTO Inventory (ItemID, ItemDescription, SupplyPrice, markup, Class, Stock, dtq) VALUES ('COKE', 'Coca Cola', 0.5, 100, 'DRINKS', 10, 0), ('BURGER', 'Cheese burger', 2, 150, 'FOOD', 10, 0)",
                           "INSERT INTO Markup (Class, Tax, Tax2) VALUES ('DRINKS', 0, 0), ('FOOD', 0, 0)",
                           "UPDATE Floor SET t1 = '1', t2 = '2'")
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        For Each f As Form In New ArrayList(Application.OpenForms)
            f.Dispose()
        Next
        Main.Dispose()
        RM.Module1.FromTable = False
        SQLiteConnection.ClearAllPools()
    End Sub

    Private Shared Sub Collect(amount As String)
        Dim box = Application.OpenForms.OfType(Of RM.CashCollection)().Single()
        box.Text1.Text = amount
        box.Button1.PerformClick()
    End Sub

    Private Sub Ring(itemId As String, Optional qty As String = "1")
        Main.Text7.Text = qty
        Main.Text1.Text = itemId
        Main.Text1_KeyPress(Nothing, New KeyPressEventArgs(ChrW(Keys.Return)))
    End Sub

    ''' <summary>
    ''' A cash sale with customer info on: Form5 saves the new customer under the next CustNum, the
    ''' sale is stored for that customer, Form5's ShowDialog returns and the change due is shown.
    ''' </summary>
    <Fact>
    Public Sub CustomerDetailsAtTheSale_SaveKeepsTheCustomerWithTheSale_AndTheChangeIsShown()
        FormsCTestData.Run("UPDATE Setup SET custinfo = 1")
        Ring("COKE", "2")
        FormsCTestData.Click(Main.Label16)
        Dim answers As New Dictionary(Of String, Action(Of Form)) From {
            {"CashCollection", Sub(f) Collect("5")},
            {"Form5", Sub(f)
                          Dim details = CType(f, RM.Form5)
                          details.Text1.Text = "Tom" : details.Text2.Text = "Brown" : details.Text3.Text = "555-0303"
                          FormsCTestData.Click(details.Button19)
                      End Sub}}

        Dim shown = SaleScreenTestData.Answering(Sub() FormsCTestData.Click(Main.Button10), answers)

        Dim id = CLng(FormsCTestData.Scalar("SELECT customerid FROM Customer WHERE FName = 'Tom' AND Lname = 'Brown' AND home = '555-0303'"))
        Assert.Equal(id, CLng(FormsCTestData.Scalar("SELECT CustNum FROM Setup")))
        Assert.Equal(id, CLng(FormsCTestData.Scalar("SELECT CustomerID FROM [Cross] WHERE ItemID = 'COKE' AND Qty = 2")))
        Assert.Equal({"Thank you!"}, shown)
    End Sub

    ''' <summary>
    ''' Floor Table View (at its designed size), table 1: items entered on Form53 and placed go to
    ''' TableGrid; Tender brings them to the sale screen, and the paid sale frees the table.
    ''' </summary>
    <Fact>
    Public Sub TableOrder_PlacedThenTendered_IsSoldAndFreesTheTable()
        FormsCTestData.Run("UPDATE Setup SET custinfo = 0")
        FormsCTestData.Click(Main.Button4)
        Assert.Equal(New Size(1016, 635), RM.My.MyProject.Forms.Form51.ClientSize)
        FormsCTestData.Click(RM.My.MyProject.Forms.Form51.Label1)
        Dim order = RM.My.MyProject.Forms.Form53
        Assert.Equal("1", order.Text3.Text)
        For Each line In {"COKE", "BURGER"}
            order.Text7.Text = "2"
            order.Text1.Text = line
            order.Text1_KeyPress(Nothing, New KeyPressEventArgs(ChrW(Keys.Return)))
        Next
        FormsCTestData.Click(order.Button2)
        Assert.Equal(2L, FormsCTestData.Scalar("SELECT COUNT(*) FROM TableGrid WHERE tablename = '1' AND qty = 2"))

        FormsCTestData.Click(order.Button10)
        Assert.Equal(2, Main.DataGridView1.RowCount)
        FormsCTestData.Click(Main.Label16)
        Dim shown = SaleScreenTestData.Answering(Sub() FormsCTestData.Click(Main.Button10), New Dictionary(Of String, Action(Of Form)) From {{"CashCollection", Sub(f) Collect("20")}})

        Assert.Equal({"Thank you!"}, shown)
        Assert.Equal(0L, FormsCTestData.Scalar("SELECT COUNT(*) FROM TableGrid"))
        Assert.Equal(2L, FormsCTestData.Scalar("SELECT COUNT(*) FROM [Cross] WHERE Qty = 2"))
        Assert.Equal(8L, FormsCTestData.Scalar("SELECT Stock FROM Inventory WHERE ItemID = 'BURGER'"))
    End Sub

    ''' <summary>
    ''' Re-Design Floor View: a ticked table box asks for the table's name, Submit saves the names
    ''' of the ticked tables and "none" for the others, and the bar box fills the bar stools.
    ''' </summary>
    <Fact>
    Public Sub ReDesignFloor_SubmitSavesTheNamedTablesAndTheBar()
        Main.rdfv_Click(Nothing, EventArgs.Empty)
        Dim floor = RM.My.MyProject.Forms.Form52
        Dim name = Sub(f As Form)
                       CType(f, RM.Form43).Text1.Text = "Window"
                       CType(f, RM.Form43).Button1.PerformClick()
                   End Sub
        SaleScreenTestData.Answering(Sub() floor.Check3.CheckState = CheckState.Checked, New Dictionary(Of String, Action(Of Form)) From {{"Form43", name}})
        floor.Check55.CheckState = CheckState.Checked

        Dim shown = SaleScreenTestData.Answering(Sub() FormsCTestData.Click(floor.Button18), New Dictionary(Of String, Action(Of Form)))

        Assert.Equal("Window", floor.Check3.Text)
        Assert.Equal({"none", "none", "Window", "b1", "b13"}, {FormsCTestData.Scalar("SELECT t1 FROM Floor"), FormsCTestData.Scalar("SELECT t2 FROM Floor"),
                     FormsCTestData.Scalar("SELECT t3 FROM Floor"), FormsCTestData.Scalar("SELECT b1 FROM Floor"), FormsCTestData.Scalar("SELECT b13 FROM Floor")})
        Assert.Single(shown)
    End Sub

    ''' <summary>
    ''' "More Table/Bar Orders" (Form39): an order named like a table is refused; another name opens
    ''' the order screen for it, and once placed the order is listed there.
    ''' </summary>
    <Fact>
    Public Sub MoreOrders_ATablesNameIsRefused_AnotherOpensItsOrder()
        FormsCTestData.Click(Main.Button4)
        FormsCTestData.Click(RM.My.MyProject.Forms.Form51.Button3)
        Dim more = RM.My.MyProject.Forms.Form39
        more.Text1.Text = "2"
        Assert.Equal({"Name Conflict Error"}, SaleScreenTestData.Answering(Sub() FormsCTestData.Click(more.Button4), New Dictionary(Of String, Action(Of Form))))
        Assert.False(RM.My.MyProject.Forms.Form53.Visible)

        more.Text1.Text = "SMITH"
        FormsCTestData.Click(more.Button4)
        Dim order = RM.My.MyProject.Forms.Form53
        Assert.True(order.Visible)
        Assert.Equal("SMITH", order.Text3.Text)
        order.Text1.Text = "COKE"
        order.Text1_KeyPress(Nothing, New KeyPressEventArgs(ChrW(Keys.Return)))
        FormsCTestData.Click(order.Button2)
        FormsCTestData.Click(RM.My.MyProject.Forms.Form51.Button3)
        Assert.Contains("SMITH", RM.My.MyProject.Forms.Form39.List1.Items.Cast(Of Object).Select(Function(i) i.ToString()))
    End Sub

    ''' <summary>
    ''' Pickup or Delivery (at its designed size): a new pickup order under a customer's phone opens
    ''' Form56 with that customer, and Continue opens the order screen for the phone, marked PICKUP.
    ''' </summary>
    <Fact>
    Public Sub PickupOrder_ByPhone_FindsTheCustomerAndOpensAPickupOrder()
        FormsCTestData.Run("INSERT INTO Customer (customerid, FName, Lname, home) VALUES (7, 'John', 'Smith', '555-0101')")
        FormsCTestData.Click(Main.Button3)
        Dim pickup = RM.My.MyProject.Forms.Form55
        Assert.Equal(New Size(308, 410), pickup.ClientSize)
        FormsCTestData.Click(pickup.ImgUnOpt2)
        pickup.Text3.Text = "555-0101"
        FormsCTestData.Click(pickup.Button3)

        Dim details = RM.My.MyProject.Forms.Form56
        Assert.True(details.Visible)
        Assert.Equal({"PICKUP", "7", "John"}, {details.DeliveryOrPickup, details.Text4.Text, details.Text1.Text})
        FormsCTestData.Click(details.Button17)
        Dim order = RM.My.MyProject.Forms.Form53
        Assert.Equal({"555-0101", "PICKUP"}, {order.Text3.Text, order.Label10.Text})
    End Sub

End Class

''' <summary>
''' Shared by CustomersTablesTests and SetupScreensTests: the sale screen as the start leaves it,
''' and dialogs answered while the program's own routine waits on them.
''' </summary>
Friend Module SaleScreenTestData

    ''' <summary>
    ''' A fresh database (FormsCTestData) without printing, the settings Form1_Load reads for a till
    ''' without pole display or cash drawer, and the sale screen shown as after the start and log-in
    ''' (its Load, the start itself, left out): the sale's end and Form37 read and show it.
    ''' </summary>
    Sub Prepare(main As RM.Form1)
        FormsCTestData.MakeDatabase()
        FormsCTestData.Run("UPDATE Setup SET printeroff = 1")
        RM.Module1.PolePORT = "none"
        RM.Module1.drawer = "none"
        RM.Module1.Decimals1 = 2
        RM.Module1.ReceiptFontName = "Arial" : RM.Module1.ReceiptFontSize = 8
        RM.Module1.KitchenBarFontName = "Arial" : RM.Module1.KitchenBarFontSize = 8
        RM.Module1.LogIn = "123"
        Dim startFlow = GetType(RM.Form1).GetMethod("Form1_Load", BindingFlags.Instance Or BindingFlags.NonPublic)
        RemoveHandler main.Load, CType([Delegate].CreateDelegate(GetType(EventHandler), main, startFlow), EventHandler)
        main.Show()
    End Sub

    ''' <summary>
    ''' Runs work while a timer answers the dialogs it opens: a dialog whose type is named in answers
    ''' gets that answer (once), any other modal box is closed. The captions of the closed boxes come
    ''' back.
    ''' </summary>
    Function Answering(work As Action, answers As Dictionary(Of String, Action(Of Form))) As List(Of String)
        Dim closed As New List(Of String), answered As New HashSet(Of Form)
        Using watch As New System.Windows.Forms.Timer With {.Interval = 200}
            AddHandler watch.Tick, Sub()
                                       For Each f As Form In New ArrayList(Application.OpenForms)
                                           If Not f.Visible Or answered.Contains(f) Then Continue For
                                           If answers.ContainsKey(f.GetType().Name) Then
                                               answered.Add(f)
                                               ' Posted, so that this tick ends and the timer goes on answering
                                               ' the boxes the answer opens.
                                               Dim answer = answers(f.GetType().Name), dialog = f
                                               f.BeginInvoke(New Action(Sub() answer(dialog)))
                                           ElseIf f.Modal Then
                                               closed.Add(f.Text)
                                               f.Close()
                                           End If
                                       Next
                                   End Sub
            watch.Start()
            work()
        End Using
        Return closed
    End Function

End Module
