Imports System.Reflection
Imports Excel = Microsoft.Office.Interop.Excel
Imports Word = Microsoft.Office.Interop.Word

''' <summary>
''' The jobs of issue 12's second part, each opened from where the program opens it: inventory
''' browse and labels, the reports, pay, employees and log-in, the waiting list, caller ID and the
''' 2.3 import.
''' </summary>
Public Class ReportsTests

    Private Shared ReadOnly Day As String = Today.ToString("yyyy-MM-dd")

    ''' <summary>Two items of one taxed class and a sale of both by employee 7 today.</summary>
    Private Shared ReadOnly Shop As String() = {
        "INSERT INTO Markup (Class, Tax, Tax2) VALUES ('FOOD', 8, 0)",
        "INSERT INTO Inventory (ItemID, ItemDescription, Class, SupplyPrice, Markup, Comm, Stock) VALUES ('A1', 'Apple', 'FOOD', 2, 50, 10, 5), ('B2', 'Bread', 'FOOD', 1.5, 100, 5, 0)",
        "INSERT INTO Employee (EmpNumber, EmpFN, EmpLN, Hourly, Commision, Payrate, Deduction1, EmpPass) VALUES ('7', 'Ann', 'Lee', 1, 1, 12, 20, 'ann7')",
        "INSERT INTO TimeClock (empnumber, Date, in1, out1) VALUES ('7', '" & Day & "', '9:00 AM', '5:30 PM')",
        "INSERT INTO Invoice (InvoiceID, [Date], [Time], SalesPerson, Register, LocationOrSource, Payment) VALUES (5, '" & Day & " 00:00:00', '0001-01-01 10:00:00', '7', '1', 'NY', 'Cash')",
        "INSERT INTO [Cross] (InvoiceID, LineID, ItemID, CustomerID, Supply, Price, Qty, Tax, Tax2) VALUES (5, 1, 'A1', 0, 2, 3, 1, 8, 0), (5, 2, 'B2', 0, 1.5, 6, 2, 8, 0)"}

    Private Shared Sub Click(control As Control)
        GetType(Control).GetMethod("OnClick", BindingFlags.Instance Or BindingFlags.NonPublic).Invoke(control, {EventArgs.Empty})
    End Sub

    Private Shared Function Sheet() As Excel.Worksheet
        Return Excel.Application.Instances.Last().Sheets("Sheet1")
    End Function

    <Fact>
    Public Sub Form4_BrowseConfidentialInventory_FiltersOutOfStockAndExports()
        FormsATests.FreshStart(Shop)
        RM.My.MyProject.Forms.Form1.bcid_Click(Nothing, EventArgs.Empty)
        Dim f = RM.My.MyProject.Forms.Form4
        Assert.Equal(2, f.DataGridView1.RowCount)
        Assert.False(f.DataGridView1.Columns("dtq").Visible)
        StubsTests.Raise(f, "ImgUnOpt3_Click")
        Assert.Equal(1, f.DataGridView1.RowCount)
        Assert.Equal(3.0, CDbl(f.DataGridView1.Item("SalePrice", 0).Value))
        StubsTests.Raise(f, "Button20_Click")
        Assert.Equal("B2", CStr(Sheet().Cells(4, 1).Formula))
        Assert.Contains("Commission", Enumerable.Range(1, 20).Select(Function(c) CStr(Sheet().Cells(3, c).Formula)))
    End Sub

    ''' <summary>Labels for two items, as a Word mail merge of BCMM.txt; a row without an item is refused.</summary>
    <Fact>
    Public Sub Form24_BarcodeLabelsFromEditInventory_MergeInWord()
        FormsATests.FreshStart(Shop)
        Dim inv = RM.My.MyProject.Forms.Form2
        inv.Text1.Text = "A1" : inv.Text2.Text = "Apple" : inv.Text3.Text = "2" : inv.Text14.Text = "50" : inv.Text15.Text = "8" : inv.Text5.Text = "0"
        StubsTests.DialogsShownBy(Sub() StubsTests.Raise(inv, "Button21_Click"))
        Dim f = RM.My.MyProject.Forms.Form24
        Assert.Equal("*A1*", f.Text1.Text)
        StubsTests.Raise(f, "ImgUnOpt9_Click")
        StubsTests.Raise(f, "ImgUnChk4_Click")
        For Each row In {"A1|3", "Choose an Item ID|1", "B2|2"}
            f.Combo1.Text = row.Split("|"c)(0) : f.Text10.Text = row.Split("|"c)(1)
            StubsTests.Raise(f, "Command1_Click")
        Next
        Assert.Equal(2, f.List1.Items.Count)
        StubsTests.Raise(f, "Button17_Click")
        Dim lines = File.ReadAllLines(Path.Combine(Application.StartupPath, "BCMM.txt"))
        Assert.Equal(6, lines.Length)
        Assert.StartsWith("*B2*" & vbTab & "Bread" & vbTab, lines(5))
        Dim merged = Word.Application.Instances.Last().Documents.Items.Last().Content.Text
        Assert.Contains("Apple", merged)
        Assert.Contains("*B2*", merged)
    End Sub

    ''' <summary>Today's sale totalled for register 1; the tax drill-down lists its lines with its Close button inside the window.</summary>
    <Fact>
    Public Sub Form13_CloseRegister_TotalsTheSaleAndDrillsDown()
        FormsATests.FreshStart(Shop)
        RM.Module1.Decimals1 = 2
        RM.My.MyProject.Forms.Form1.mr_Click(Nothing, EventArgs.Empty)
        Dim f = RM.My.MyProject.Forms.Form13
        StubsTests.Raise(f, "Button3_Click")
        Assert.Equal(FormatNumber(9, 2), f.Text2.Text)
        Assert.Equal({"5"}, f.List1.Items.Cast(Of Object).Select(Function(i) i.ToString()))
        StubsTests.Raise(f, "Label18_Click")
        Dim w = RM.My.MyProject.Forms.GeneralGridWindow
        Assert.Equal(2, w.DataGridView1.RowCount)
        Assert.True(w.ClientRectangle.Contains(w.Button21.Bounds))
    End Sub

    ''' <summary>Profit per invoice: sale price less tax, less supply cost; an empty date is refused.</summary>
    <Fact>
    Public Sub Form28_ProfitReport_FromTodaysSale()
        FormsATests.FreshStart(Shop)
        RM.Module1.Decimals1 = 2
        RM.My.MyProject.Forms.Form1.pr_Click(Nothing, EventArgs.Empty)
        Dim f = RM.My.MyProject.Forms.Form28
        StubsTests.Raise(f, "Button3_Click")
        ' Each line is taken net of its tax and rounded: 3 / 1.08 = 2.78 and 6 / 1.08 = 5.56.
        Assert.Equal({"1", FormatNumber(8.34, 2), FormatNumber(5, 2), FormatNumber(3.34, 2)}, {f.Text1.Text, f.Text2.Text, f.Text3.Text, f.Text5.Text})
        f.Text6.Text = ""
        Assert.Equal({"Error"}, StubsTests.DialogsShownBy(Sub() StubsTests.Raise(f, "Button3_Click")))
    End Sub

    <Fact>
    Public Sub CancelledOrders_LogListsTheCancelledLineAndExports()
        FormsATests.FreshStart("INSERT INTO DeletedOrders (DT, Employee, Table1, Item, Reason) VALUES ('" & Day & " 10:00:00', 'Manager', 'Invoice#: ', 'Apple', 'changed mind')")
        StubsTests.Raise(RM.My.MyProject.Forms.Form1, "CancelledOrdersLogToolStripMenuItem_Click")
        Dim f = RM.My.MyProject.Forms.CancelledOrders
        Assert.Equal("Date - Time", f.DataGridView1.Columns(0).HeaderText)
        Assert.Equal("changed mind", f.DataGridView1.Item(4, 0).Value)
        StubsTests.Raise(f, "Button20_Click")
        Assert.Equal("Apple", CStr(Sheet().Cells(4, 4).Formula))
    End Sub

    ''' <summary>Hours from the time clock and commission per sold line; no employee number is refused.</summary>
    <Fact>
    Public Sub Form20_CalculatePay_HoursAndCommission()
        FormsATests.FreshStart(Shop)
        RM.Module1.Decimals1 = 2
        RM.My.MyProject.Forms.Form1.cp_Click(Nothing, EventArgs.Empty)
        Dim f = RM.My.MyProject.Forms.Form20
        Assert.Equal({"Error"}, StubsTests.DialogsShownBy(Sub() StubsTests.Raise(f, "Button21_Click")))
        f.Text3.Text = "7"
        StubsTests.Raise(f, "Button21_Click")
        Assert.Contains("Hours Worked : 8.5", f.Text5.Text)
        Assert.Contains("Net Hourly Pay : " & FormatNumber(102, 2), f.Text5.Text)
        Assert.Contains("Earned commission: " & FormatNumber(0.6, 2), f.Text5.Text)
        Assert.Contains("Net Pay : " & FormatNumber(102 + 0.6 - 20, 2), f.Text5.Text)
    End Sub

    ''' <summary>Employee Table hides the permission columns; Edit Table adds, reloads and updates an employee.</summary>
    <Fact>
    Public Sub Form16_Form17_AddReloadAndUpdateAnEmployee()
        FormsATests.FreshStart()
        RM.My.MyProject.Forms.Form1.et_Click(Nothing, EventArgs.Empty)
        Dim grid = RM.My.MyProject.Forms.Form16.DataGridView1
        Assert.False(grid.Columns("Pass1").Visible Or grid.Columns("Pass14").Visible)
        StubsTests.Raise(RM.My.MyProject.Forms.Form16, "Button3_Click")
        Dim f = RM.My.MyProject.Forms.Form17
        Assert.Equal({"Error"}, StubsTests.DialogsShownBy(Sub() StubsTests.Raise(f, "Button20_Click")))
        f.Text1.Text = "9" : f.Text2.Text = "Cy" : f.Text3.Text = "Dunn" : f.Text5.Text = "cy9" : f.Text4.Text = "10.5"
        Click(f.ImgUnChk1) : Click(f.ImgUnChk13)
        StubsTests.DialogsShownBy(Sub() StubsTests.Raise(f, "Button20_Click"))
        Assert.Equal(1L, CLng(FormsATests.Scalar("SELECT COUNT(*) FROM Employee WHERE EmpNumber = '9' AND Hourly = 1 AND Pass11 = 1 AND Pass1 = 0 AND EmpPass = 'cy9' AND Payrate = 10.5")))
        StubsTests.Raise(f, "Button17_Click")
        f.Text1.Text = "9"
        StubsTests.Raise(f, "Text1_Leave")
        Assert.True(f.Button19.Visible And f.ImgChk13.Visible And Not f.ImgChk3.Visible)
        Assert.Equal("Dunn", f.Text3.Text)
        f.Text4.Text = "11"
        StubsTests.DialogsShownBy(Sub() StubsTests.Raise(f, "Button19_Click"))
        Assert.Equal(11.0, CDbl(FormsATests.Scalar("SELECT Payrate FROM Employee WHERE EmpNumber = '9'")))
    End Sub

    ''' <summary>Log-Out, then log in with an employee's password: the main window takes input again.</summary>
    <Fact>
    Public Sub Form61_LogInWithAnEmployeePassword_LeavesTheMainWindowEnabled()
        FormsATests.FreshStart(Shop)
        RM.Module1.PolePORT = "none"
        Dim main = RM.My.MyProject.Forms.Form1
        ' Form1 stands in as started already: its Load (the whole start-up) is taken off before the
        ' log-in shows it again.
        Dim loadKey = GetType(Form).GetFields(BindingFlags.NonPublic Or BindingFlags.Static).First(Function(fi) fi.Name = "LoadEvent" Or fi.Name = "EVENT_LOAD").GetValue(Nothing)
        CType(GetType(System.ComponentModel.Component).GetProperty("Events", BindingFlags.NonPublic Or BindingFlags.Instance).GetValue(main), System.ComponentModel.EventHandlerList)(loadKey) = Nothing
        main.Show()
        Dim handle = main.Handle
        ' Log-In is pressed once the log-in window shows, after its own click handler has
        ' returned (it opens the password prompt itself); the prompt gets the employee's password.
        Using clock As New Timer With {.Interval = 100}
            Dim pressed As Boolean
            AddHandler clock.Tick, Sub()
                                       For Each f In Application.OpenForms.Cast(Of Form).Where(Function(o) o.Visible).ToList()
                                           If TypeOf f Is RM.PassInputForm Then
                                               f.Controls("Text1").Text = "ann7"
                                               CType(f.Controls("Button1"), Button).PerformClick()
                                           ElseIf TypeOf f Is RM.Form61 And Not pressed Then
                                               pressed = True
                                               f.BeginInvoke(Sub() CType(f, RM.Form61).Button3.PerformClick())
                                           End If
                                       Next
                                   End Sub
            clock.Start()
            StubsTests.Raise(main, "Button1_Click")
        End Using
        Assert.Equal({"ann7", "7", "Ann"}, {RM.Module1.LogIn, RM.Module1.salesperson, RM.Module1.LoggedInEmpFN})
        Dim xplat = GetType(Form).Assembly.GetType("System.Windows.Forms.XplatUI")
        Assert.True(CBool(xplat.GetMethod("IsEnabled", BindingFlags.Static Or BindingFlags.NonPublic Or BindingFlags.Public).Invoke(Nothing, {handle})))
        main.Hide()
    End Sub

    ''' <summary>Two parties added through the name and comment prompts, a blank name ignored, one removed.</summary>
    <Fact>
    Public Sub Form63_WaitingList_AddTwoIgnoreABlankNameRemoveOne()
        FormsATests.FreshStart()
        RM.My.MyProject.Forms.Form1.wwl_Click(Nothing, EventArgs.Empty)
        Dim f = RM.My.MyProject.Forms.Form63
        Dim answers As New DialogsTests()
        answers.Clock.Start()
        For Each party In {"Smith|patio", "Jones|", " |x"}
            answers.Type(Of RM.Form43)(party.Split("|"c)(0))
            answers.Type(Of RM.Form43)(party.Split("|"c)(1))
            StubsTests.Raise(f, "Button17_Click")
            Threading.Thread.Sleep(1100) ' the delete matches rows by their time to the second
        Next
        Assert.Equal({"Smith", "Jones"}, {f.DataGridView1.Item("Name", 0).Value, f.DataGridView1.Item("Name", 1).Value})
        Assert.Equal("none", f.DataGridView1.Item("Comments", 1).Value)
        f.DataGridView1.CurrentCell = f.DataGridView1.Item(0, 1)
        f.GetType().GetMethod("DataGridView1_CellClick", BindingFlags.Instance Or BindingFlags.NonPublic).Invoke(f, {Nothing, New DataGridViewCellEventArgs(0, 1)})
        StubsTests.Raise(f, "Button18_Click")
        answers.Clock.Stop()
        Assert.Equal("Smith", CStr(FormsATests.Scalar("SELECT group_concat(Name) FROM WaitList")))
    End Sub

    ''' <summary>
    ''' With no modem set the caller-ID screen stays closed; on a call its NMBR and NAME lines fill a
    ''' row and Cust.Info finds the caller in Form21 by phone.
    ''' </summary>
    <Fact>
    Public Sub CallerID_ACallOpensTheCallersCustomerRecord()
        FormsATests.FreshStart("INSERT INTO Customer (customerid, FName, Lname, mi, home, Cell, [Work]) VALUES (9, 'BO', 'RAY', 'none', '555-0101', 'none', 'none')")
        Using f As New RM.CallerID()
            f.DataGridView1.ColumnCount = 5
            Dim answers As New DialogsTests()
            answers.Press(Of RM.Form44)("Button9")
            answers.Clock.Start()
            For Each line In {"AddCIDNumber|555-0101", "AddCIDName|CALLER UNKNOWN"}
                f.GetType().GetMethod(line.Split("|"c)(0), BindingFlags.Instance Or BindingFlags.NonPublic).Invoke(f, {line.Split("|"c)(1)})
            Next
            answers.Clock.Stop()
            Assert.Equal("555-0101", f.DataGridView1.Item(4, 0).Value)
            Assert.Equal("9", RM.My.MyProject.Forms.Form21.Text4.Text)
        End Using
    End Sub

    ''' <summary>
    ''' The 2.3 import reads rm.sdf through the SQL CE stand-in and copies it table by table; this
    ''' old file ends after [Cross], so the chain stops at Appointments, before the restart.
    ''' </summary>
    <Fact>
    Public Sub Form23_UpgradeFrom23_CopiesTheOldTablesUntilOneIsMissing()
        FormsATests.FreshStart()
        Dim sdf = Path.Combine(Application.StartupPath, "rm.sdf")
        Dim setupColumns = "CompanyName companyphone companyaddress Managerpass register Location Printer custinfo barcode endmsg endmsg2 endmsg3 Curency printeroff logo drawer cashdrawerstring barcodefont tax1 tax2 invnum CustNum ReceiptPrinter ReportsPrinter BarcodePrinter bDayNote bDayNoteDays horizontalreceiptmargin decimals PolePORT PoleChars CCProcessing ScalePORT TaxCodependent KitchenPrinter BarPrinter backup1 AutoComplete".Split(" "c)
        File.Delete(sdf)
        Using cn As New SQLiteConnection("Data Source=" & sdf)
            cn.Open()
            Call New SQLiteCommand("CREATE TABLE Setup (" & String.Join(", ", setupColumns.Select(Function(c) c & " DEFAULT 0")) & "); INSERT INTO Setup (CompanyName, Managerpass) VALUES ('Old Bakery', '123');" &
                "CREATE TABLE invoice (invoiceid, Date, Time, salesperson, register, locationorsource, payment, MultiPayAmnts, Refunded); INSERT INTO invoice VALUES (101, '2011-05-02 00:00:00', '0001-01-01 09:15:00', '21', '1', 'NY', 'Cash', 'none', 0);" &
                "CREATE TABLE inventory (itemid, supplyprice, datesupplied, Class, weighed, invoicepath, supplierid, markup, Itemdescription, Dtq, Stock, Lsa, Lsan, Comm); INSERT INTO inventory VALUES ('C3', 4, '2011-04-01', 'CAKES', 0, 'none', 'MILL', 50, 'Carrot Cake', 0, 7, 0, 0, 5);" &
                "CREATE TABLE supplier (supplierweb, supplierservice, Comments, supplierid); CREATE TABLE Markup (Class, tax, tax2); INSERT INTO Markup VALUES ('CAKES', 6, 0);" &
                "CREATE TABLE Customer (customerid, FName, Lname, mi, Address, city, State, Zip, Country, home, Cell, work, Email, birthdate, Picture, Comments, comment2, comment3, specialssent);" &
                "CREATE TABLE [Cross] (invoiceid, lineid, itemid, qty, price, tax, tax2, customerid); INSERT INTO [Cross] VALUES (101, 1, 'C3', 1, 6, 6, 0, 0)", cn).ExecuteNonQuery()
        End Using
        RM.Module1.UpgradeFrom = 23
        RM.Module1.PolePORT = "none"
        Dim f = RM.My.MyProject.Forms.Form23
        Dim answers As New DialogsTests()
        answers.Press(Of RM.Form44)("Button9")
        answers.Clock.Start()
        Dim stop1 = Assert.Throws(Of TargetInvocationException)(Sub() StubsTests.Raise(f, "Button25_Click"))
        answers.Clock.Stop()
        SQLiteConnection.ClearAllPools()
        Assert.Contains("Appointments", stop1.InnerException.Message)
        Assert.Equal(8, answers.Seen.Where(Function(s) s = "Unexpected:MessageBoxForm").Count())
        Assert.Equal({"Old Bakery", "2.3581"}, {CStr(FormsATests.Scalar("SELECT CompanyName FROM Setup")), CStr(FormsATests.Scalar("SELECT DBver FROM Setup"))})
        Assert.Equal("Carrot Cake|6.0", CStr(FormsATests.Scalar("SELECT i.ItemDescription || '|' || c.Price FROM [Cross] c JOIN Invoice v ON v.InvoiceID = c.InvoiceID JOIN Inventory i ON i.ItemID = c.ItemID WHERE v.InvoiceID = 101")))
        Using cn As New SQLiteConnection("Data Source=" & sdf)
            cn.Open()
            Assert.Equal(0L, CLng(New SQLiteCommand("SELECT COUNT(*) FROM invoice", cn).ExecuteScalar()))
        End Using
        SQLiteConnection.ClearAllPools()
        For Each copy In Directory.GetFiles(Application.StartupPath, "rmSDF_Upgrade_*.sdf").Concat({sdf})
            File.Delete(copy)
        Next
    End Sub

End Class
