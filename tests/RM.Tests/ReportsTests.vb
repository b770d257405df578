Imports System.Reflection
Imports Excel = Microsoft.Office.Interop.Excel
Imports Word = Microsoft.Office.Interop.Word

''' <summary>
''' Inventory browse and labels, the reports, pay, employees and log-in, the waiting list, caller
''' ID and the 2.3 import, each opened from where the program opens it.
''' </summary>
Public Class ReportsTests
    Implements IDisposable

    Private ReadOnly Dialogs As New DialogsTests()
    Private Shared ReadOnly Day As String = Today.ToString("yyyy-MM-dd")

    ''' <summary>Two items of one taxed class and a sale of both by employee 7 today.</summary>
    Private Shared ReadOnly Shop As String() = {
        "INSERT INTO Markup (Class, Tax, Tax2) VALUES ('FOOD', 8, 0)",
        "INSERT INTO Inventory (ItemID, ItemDescription, Class, SupplyPrice, Markup, Comm, Stock) VALUES ('A1', 'Apple', 'FOOD', 2, 50, 10, 5), ('B2', 'Bread', 'FOOD', 1.5, 100, 5, 0)",
        "INSERT INTO Employee (EmpNumber, EmpFN, EmpLN, Hourly, Commision, Payrate, Deduction1, EmpPass) VALUES ('7', 'Ann', 'Lee', 1, 1, 12, 20, 'ann7')",
        "INSERT INTO TimeClock (empnumber, Date, in1, out1) VALUES ('7', '" & Day & "', '9:00 AM', '5:30 PM')",
        "INSERT INTO Invoice (InvoiceID, [Date], [Time], SalesPerson, Register, LocationOrSource, Payment) VALUES (5, '" & Day & " 00:00:00', '0001-01-01 10:00:00', '7', '1', 'NY', 'Cash')",
        "INSERT INTO [Cross] (InvoiceID, LineID, ItemID, CustomerID, Supply, Price, Qty, Tax, Tax2) VALUES (5, 1, 'A1', 0, 2, 3, 1, 8, 0), (5, 2, 'B2', 0, 1.5, 6, 2, 8, 0)"}

    ''' <summary>A fresh database with these rows, the manager logged in as Form1_Load leaves it.</summary>
    Private Shared Sub Start(ParamArray sql() As String)
        SharedTestData.MakeDatabase()
        SharedTestData.Run(sql)
        RM.Module1.LogIn = "123"
        RM.Module1.Decimals1 = 2
        RM.Module1.PolePORT = "none"
    End Sub

    Private Shared Function Sheet() As Excel.Worksheet
        Return Excel.Application.Instances.Last().Sheets("Sheet1")
    End Function

    ''' <summary>
    ''' Presses a Print button: no printer is installed here, so the job is refused; the pages
    ''' are then asked for as the print job would, and counted.
    ''' </summary>
    Private Shared Function PagesPrinted(print As Button, doc As Printing.PrintDocument) As Integer
        Assert.Throws(Of Printing.InvalidPrinterException)(Sub() SharedTestData.DialogsShownBy(AddressOf print.PerformClick))
        Dim onPrint = Sub(name As String, e As EventArgs) GetType(Printing.PrintDocument).GetMethod(name, BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(doc, {e})
        onPrint("OnBeginPrint", New Printing.PrintEventArgs())
        Dim pages As Integer, page As Printing.PrintPageEventArgs
        Do
            page = New Printing.PrintPageEventArgs(Graphics.FromImage(New Bitmap(1100, 850)), New Rectangle(50, 50, 1000, 700), New Rectangle(0, 0, 1100, 850), New Printing.PageSettings())
            onPrint("OnPrintPage", page)
            pages += 1
        Loop While page.HasMorePages And pages < 20
        Return pages
    End Function

    Public Sub Dispose() Implements IDisposable.Dispose
        Dialogs.Dispose()
    End Sub

    ''' <summary>Browse, the out-of-stock filter, the Excel export and the printed pages (no printer here: the pages are asked for as the print job would).</summary>
    <Fact>
    Public Sub Form4_BrowseConfidentialInventory_FiltersExportsAndPrints()
        Start(Shop)
        RM.My.MyProject.Forms.Form1.bcid_Click(Nothing, EventArgs.Empty)
        Dim f = RM.My.MyProject.Forms.Form4
        Assert.Equal(2, f.DataGridView1.RowCount)
        Assert.False(f.DataGridView1.Columns("dtq").Visible)
        SharedTestData.Click(f.ImgUnOpt3)
        Assert.Equal(1, f.DataGridView1.RowCount)
        Assert.Equal(3.0, CDbl(f.DataGridView1.Item("SalePrice", 0).Value))
        SharedTestData.Click(f.Button20)
        Assert.Equal("B2", CStr(Sheet().Cells(4, 1).Formula))
        Assert.Contains("Commission", Enumerable.Range(1, 20).Select(Function(c) CStr(Sheet().Cells(3, c).Formula)))
        Assert.Equal(1, PagesPrinted(f.Button1, f.PrintDocument1))
    End Sub

    ''' <summary>The out-of-stock filter with every item in stock prints one page, footed "1 of 1".</summary>
    <Fact>
    Public Sub Form4_PrintAnEmptyFilter_CountsOnePage()
        Start(Shop(0), Shop(1), "UPDATE Inventory SET Stock = 3")
        RM.My.MyProject.Forms.Form1.bcid_Click(Nothing, EventArgs.Empty)
        Dim f = RM.My.MyProject.Forms.Form4
        SharedTestData.Click(f.ImgUnOpt3)
        Assert.Equal(0, f.DataGridView1.RowCount)
        Assert.Equal(1, PagesPrinted(f.Button1, f.PrintDocument1))
        Assert.Equal("1", GetType(RM.Form4).GetField("ToPage", BindingFlags.NonPublic Or BindingFlags.Instance).GetValue(f))
    End Sub

    ''' <summary>Labels for two items, as a Word mail merge of BCMM.txt; a row without an item is refused.</summary>
    <Fact>
    Public Sub Form24_BarcodeLabelsFromEditInventory_MergeInWord()
        Start(Shop)
        Dim inv = RM.My.MyProject.Forms.Form2
        inv.Text1.Text = "A1" : inv.Text2.Text = "Apple" : inv.Text3.Text = "2" : inv.Text14.Text = "50" : inv.Text15.Text = "8" : inv.Text5.Text = "0"
        SharedTestData.DialogsShownBy(Sub() SharedTestData.Click(inv.Button21))
        Dim f = RM.My.MyProject.Forms.Form24
        Assert.Equal("*A1*", f.Text1.Text)
        SharedTestData.Click(f.ImgUnOpt9)
        SharedTestData.Click(f.ImgUnChk4)
        For Each row In {"A1|3", "Choose an Item ID|1", "B2|2"}
            f.Combo1.Text = row.Split("|"c)(0) : f.Text10.Text = row.Split("|"c)(1)
            SharedTestData.Click(f.Command1)
        Next
        Assert.Equal(2, f.List1.Items.Count)
        SharedTestData.Click(f.Button17)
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
        Start(Shop)
        RM.My.MyProject.Forms.Form1.mr_Click(Nothing, EventArgs.Empty)
        Dim f = RM.My.MyProject.Forms.Form13
        SharedTestData.Click(f.Button3)
        Assert.Equal(FormatNumber(9, 2), f.Text2.Text)
        Assert.Equal({"5"}, f.List1.Items.Cast(Of Object).Select(Function(i) i.ToString()))
        SharedTestData.Click(f.Label18)
        Dim w = RM.My.MyProject.Forms.GeneralGridWindow
        Assert.Equal(2, w.DataGridView1.RowCount)
        Assert.True(w.ClientRectangle.Contains(w.Button21.Bounds))
        w.Close()
    End Sub

    ''' <summary>Reset empties the totals; Print and the Excel export then still run (empty totals as zero), the timer left running.</summary>
    <Fact>
    Public Sub Form13_CloseRegister_PrintAfterReset()
        Start(Shop)
        RM.My.MyProject.Forms.Form1.mr_Click(Nothing, EventArgs.Empty)
        Dim f = RM.My.MyProject.Forms.Form13
        SharedTestData.Click(f.Button5)
        Assert.Equal("", f.Text8.Text)
        Dim shown = SharedTestData.DialogsShownBy(Sub() SharedTestData.Click(f.Button4))
        Assert.True(f.Timer1.Enabled, String.Join(",", shown))
        SharedTestData.Click(f.Button9)
        Assert.Equal(FormatNumber(0, 2), CStr(Sheet().Cells(6, 2).Formula))
        f.Close()
    End Sub

    ''' <summary>Profit per invoice: sale price less tax, less supply cost; an empty date is refused.</summary>
    <Fact>
    Public Sub Form28_ProfitReport_FromTodaysSale()
        Start(Shop)
        RM.My.MyProject.Forms.Form1.pr_Click(Nothing, EventArgs.Empty)
        Dim f = RM.My.MyProject.Forms.Form28
        SharedTestData.Click(f.Button3)
        ' Each line is taken net of its tax and rounded: 3 / 1.08 = 2.78 and 6 / 1.08 = 5.56.
        Assert.Equal({"1", FormatNumber(8.34, 2), FormatNumber(5, 2), FormatNumber(3.34, 2)}, {f.Text1.Text, f.Text2.Text, f.Text3.Text, f.Text5.Text})
        f.Text6.Text = ""
        Assert.Equal({"Error"}, SharedTestData.DialogsShownBy(Sub() SharedTestData.Click(f.Button3)))
    End Sub

    ''' <summary>The log of cancelled lines, its Excel export and its printed page.</summary>
    <Fact>
    Public Sub CancelledOrders_LogListsTheCancelledLineExportsAndPrints()
        Start("INSERT INTO DeletedOrders (DT, Employee, Table1, Item, Reason) VALUES ('" & Day & " 10:00:00', 'Manager', 'Invoice#: ', 'Apple', 'changed mind')")
        RM.My.MyProject.Forms.Form1.CancelledOrdersLogToolStripMenuItem.PerformClick()
        Dim f = RM.My.MyProject.Forms.CancelledOrders
        Assert.Equal("Date - Time", f.DataGridView1.Columns(0).HeaderText)
        Assert.Equal("changed mind", f.DataGridView1.Item(4, 0).Value)
        SharedTestData.Click(f.Button20)
        Assert.Equal("Apple", CStr(Sheet().Cells(4, 4).Formula))
        Assert.Equal(1, PagesPrinted(f.Button17, f.PrintDocument1))
    End Sub

    ''' <summary>Hours from the time clock and commission per sold line; no employee number is refused.</summary>
    <Fact>
    Public Sub Form20_CalculatePay_HoursAndCommission()
        Start(Shop)
        RM.My.MyProject.Forms.Form1.cp_Click(Nothing, EventArgs.Empty)
        Dim f = RM.My.MyProject.Forms.Form20
        Assert.Equal({"Error"}, SharedTestData.DialogsShownBy(Sub() SharedTestData.Click(f.Button21)))
        f.Text3.Text = "7"
        SharedTestData.Click(f.Button21)
        Assert.Contains("Hours Worked : 8.5", f.Text5.Text)
        Assert.Contains("Net Hourly Pay : " & FormatNumber(102, 2), f.Text5.Text)
        Assert.Contains("Earned commission: " & FormatNumber(0.6, 2), f.Text5.Text)
        Assert.Contains("Net Pay : " & FormatNumber(102 + 0.6 - 20, 2), f.Text5.Text)
    End Sub

    ''' <summary>Employee Table hides the permission columns; Edit Table adds, reloads and updates an employee.</summary>
    <Fact>
    Public Sub Form16_Form17_AddReloadAndUpdateAnEmployee()
        Start()
        RM.My.MyProject.Forms.Form1.et_Click(Nothing, EventArgs.Empty)
        Dim grid = RM.My.MyProject.Forms.Form16.DataGridView1
        Assert.False(grid.Columns("Pass1").Visible Or grid.Columns("Pass14").Visible)
        SharedTestData.Click(RM.My.MyProject.Forms.Form16.Button3)
        Dim f = RM.My.MyProject.Forms.Form17
        Assert.Equal({"Error"}, SharedTestData.DialogsShownBy(Sub() SharedTestData.Click(f.Button20)))
        f.Text1.Text = "9" : f.Text2.Text = "Cy" : f.Text3.Text = "Dunn" : f.Text5.Text = "cy9" : f.Text4.Text = "10.5"
        SharedTestData.Click(f.ImgUnChk1) : SharedTestData.Click(f.ImgUnChk13)
        SharedTestData.DialogsShownBy(Sub() SharedTestData.Click(f.Button20))
        Assert.Equal(1L, CLng(SharedTestData.Scalar("SELECT COUNT(*) FROM Employee WHERE EmpNumber = '9' AND Hourly = 1 AND Pass11 = 1 AND Pass1 = 0 AND EmpPass = 'cy9' AND Payrate = 10.5")))
        SharedTestData.Click(f.Button17)
        f.Text1.Text = "9"
        SharedTestData.Raise(f.Text1, "OnLeave")
        Assert.True(f.Button19.Visible And f.ImgChk13.Visible And Not f.ImgChk3.Visible)
        Assert.Equal("Dunn", f.Text3.Text)
        f.Text4.Text = "11"
        SharedTestData.DialogsShownBy(Sub() SharedTestData.Click(f.Button19))
        Assert.Equal(11.0, CDbl(SharedTestData.Scalar("SELECT Payrate FROM Employee WHERE EmpNumber = '9'")))
    End Sub

    ''' <summary>Log-Out, then log in with an employee's password: the main window takes input again.</summary>
    <Fact>
    Public Sub Form61_LogInWithAnEmployeePassword_LeavesTheMainWindowEnabled()
        Start(Shop)
        Dim main = RM.My.MyProject.Forms.Form1
        ' Form1 stands in as started already: its Load (the whole start-up) is taken off, and it
        ' is disposed afterwards so that no other test meets it so.
        Dim loadKey = GetType(Form).GetFields(BindingFlags.NonPublic Or BindingFlags.Static).First(Function(fi) fi.Name = "LoadEvent" Or fi.Name = "EVENT_LOAD").GetValue(Nothing)
        CType(GetType(System.ComponentModel.Component).GetProperty("Events", BindingFlags.NonPublic Or BindingFlags.Instance).GetValue(main), System.ComponentModel.EventHandlerList)(loadKey) = Nothing
        main.Show()
        Dialogs.Press(Of RM.Form61)("Button3")
        Dialogs.Type(Of RM.PassInputForm)("ann7")
        Dialogs.Clock.Start()
        SharedTestData.Click(main.Button1)
        Dialogs.Clock.Stop()
        Assert.Equal({"ann7", "7", "Ann"}, {RM.Module1.LogIn, RM.Module1.salesperson, RM.Module1.LoggedInEmpFN})
        Dim xplat = GetType(Form).Assembly.GetType("System.Windows.Forms.XplatUI")
        Assert.True(CBool(xplat.GetMethod("IsEnabled", BindingFlags.Static Or BindingFlags.NonPublic Or BindingFlags.Public).Invoke(Nothing, {main.Handle})))
        main.Close()
        RM.My.MyProject.Forms.Form1 = Nothing
    End Sub

    ''' <summary>Two parties added through the name and comment prompts, a blank name ignored, one removed.</summary>
    <Fact>
    Public Sub Form63_WaitingList_AddTwoIgnoreABlankNameRemoveOne()
        Start()
        RM.My.MyProject.Forms.Form1.wwl_Click(Nothing, EventArgs.Empty)
        Dim f = RM.My.MyProject.Forms.Form63
        Dialogs.Clock.Start()
        For Each party In {"Smith|patio", "Jones|", " |x"}
            Dialogs.Type(Of RM.Form43)(party.Split("|"c)(0))
            Dialogs.Type(Of RM.Form43)(party.Split("|"c)(1))
            SharedTestData.Click(f.Button17)
            Threading.Thread.Sleep(1100) ' Delete matches rows by their time to the second.
        Next
        Assert.Equal({"Smith", "Jones"}, {f.DataGridView1.Item("Name", 0).Value, f.DataGridView1.Item("Name", 1).Value})
        Assert.Equal("none", f.DataGridView1.Item("Comments", 1).Value)
        f.DataGridView1.CurrentCell = f.DataGridView1.Item(0, 1)
        f.GetType().GetMethod("DataGridView1_CellClick", BindingFlags.Instance Or BindingFlags.NonPublic).Invoke(f, {f.DataGridView1, New DataGridViewCellEventArgs(0, 1)})
        SharedTestData.Click(f.Button18)
        Dialogs.Clock.Stop()
        Assert.Equal("Smith", CStr(SharedTestData.Scalar("SELECT group_concat(Name) FROM WaitList")))
    End Sub

    ''' <summary>Delete with the empty new-entry row chosen asks for an entry and removes none.</summary>
    <Fact>
    Public Sub Form63_WaitingList_DeleteOnTheNewEntryRow_RemovesNone()
        Start("INSERT INTO WaitList (Name, Comments) VALUES ('Smith', 'patio')")
        RM.My.MyProject.Forms.Form63 = Nothing
        RM.My.MyProject.Forms.Form1.wwl_Click(Nothing, EventArgs.Empty)
        Dim f = RM.My.MyProject.Forms.Form63
        ' Mono's grid throws as it starts the blank row (Date1 may not be null), yet the click lands on it.
        Try : f.DataGridView1.CurrentCell = f.DataGridView1.Item(0, 1) : Catch ex As NoNullAllowedException : End Try
        Assert.True(f.DataGridView1.CurrentRow.IsNewRow)
        f.GetType().GetMethod("DataGridView1_CellClick", BindingFlags.Instance Or BindingFlags.NonPublic).Invoke(f, {f.DataGridView1, New DataGridViewCellEventArgs(0, 1)})
        Dialogs.CloseMessage()
        Dialogs.Clock.Start()
        SharedTestData.Click(f.Button18)
        Dialogs.Clock.Stop()
        f.Close()
        Assert.Equal({"MsgBox:Restaurant Maid"}, Dialogs.Seen)
        Assert.Equal("Smith", CStr(SharedTestData.Scalar("SELECT group_concat(Name) FROM WaitList")))
    End Sub

    ''' <summary>
    ''' With no modem set the caller-ID screen stays closed (no serial port here); a call's NMBR and
    ''' NAME lines fill a row, and Cust.Info finds the caller in Form21 by the number.
    ''' </summary>
    <Fact>
    Public Sub CallerID_ACallOpensTheCallersCustomerRecord()
        Start("INSERT INTO Customer (customerid, FName, Lname, mi, home, Cell, [Work]) VALUES (9, 'BO', 'RAY', 'none', '555-0101', 'none', 'none')")
        Using f As New RM.CallerID()
            f.DataGridView1.ColumnCount = 5
            Dialogs.Press(Of RM.Form44)("Button9")
            Dialogs.Clock.Start()
            For Each line In {"AddCIDNumber|555-0101", "AddCIDName|CALLER UNKNOWN"}
                f.GetType().GetMethod(line.Split("|"c)(0), BindingFlags.Instance Or BindingFlags.NonPublic).Invoke(f, {line.Split("|"c)(1)})
            Next
            Dialogs.Clock.Stop()
            Assert.Equal("555-0101", f.DataGridView1.Item(4, 0).Value)
            Assert.Equal("9", RM.My.MyProject.Forms.Form21.Text4.Text)
        End Using
    End Sub

    ''' <summary>Two calls; the second row chosen, Pckp/Dlvry pressed twice opens that call's number both times.</summary>
    <Fact>
    Public Sub CallerID_PickupPressedTwice_KeepsTheChosenCall()
        Start()
        Using f As New RM.CallerID()
            f.DataGridView1.ColumnCount = 5
            For Each number In {"555-0101", "555-0202"}
                f.GetType().GetMethod("AddCIDNumber", BindingFlags.Instance Or BindingFlags.NonPublic).Invoke(f, {number})
            Next
            f.DataGridView1.CurrentCell = f.DataGridView1.Item(0, 1)
            f.GetType().GetMethod("DataGridView1_CellClick", BindingFlags.Instance Or BindingFlags.NonPublic).Invoke(f, {f.DataGridView1, New DataGridViewCellEventArgs(0, 1)})
            For press = 1 To 2
                SharedTestData.Click(f.Button3)
                Assert.Equal("555-0202", RM.My.MyProject.Forms.Form55.Text3.Text)
            Next
            RM.My.MyProject.Forms.Form55.Close()
        End Using
    End Sub

    ''' <summary>
    ''' The 2.3 import reads rm.sdf through the SQL CE stand-in and copies it table by table; this
    ''' old file ends after [Cross], so the chain stops at Appointments, before the restart.
    ''' </summary>
    <Fact>
    Public Sub Form23_UpgradeFrom23_CopiesTheOldTablesUntilOneIsMissing()
        Start()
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
        Dim stopped = ImportFrom23UntilItStops()
        SQLiteConnection.ClearAllPools()
        Assert.Contains("Appointments", stopped.InnerException.Message)
        ' The notice that it may take long, then "Table n of 36" for the seven tables copied.
        Assert.Equal(8, Dialogs.Seen.Where(Function(s) s = "Unexpected:MessageBoxForm").Count())
        Assert.Equal({"Old Bakery", "2.3581"}, {CStr(SharedTestData.Scalar("SELECT CompanyName FROM Setup")), CStr(SharedTestData.Scalar("SELECT DBver FROM Setup"))})
        Assert.Equal("Carrot Cake|6.0", CStr(SharedTestData.Scalar("SELECT i.ItemDescription || '|' || c.Price FROM [Cross] c JOIN Invoice v ON v.InvoiceID = c.InvoiceID JOIN Inventory i ON i.ItemID = c.ItemID WHERE v.InvoiceID = 101")))
        Using cn As New SQLiteConnection("Data Source=" & sdf)
            cn.Open()
            Assert.Equal(0L, CLng(New SQLiteCommand("SELECT COUNT(*) FROM invoice", cn).ExecuteScalar()))
        End Using
        SQLiteConnection.ClearAllPools()
        DeleteTheOldDatabase(sdf)
    End Sub

    ''' <summary>
    ''' The 2.3 import copies setup5's rows (a menu page's buttons 17 to 24); this rm.sdf is laid
    ''' out as the schema and ends before setup6, so the chain stops there.
    ''' </summary>
    <Fact>
    Public Sub Form23_UpgradeFrom23_CopiesSetup5()
        Dim sdf = OldDatabaseAsTheSchema("DROP TABLE Setup6; INSERT INTO Setup5 (Menu, Page, Bp17, Bp24) VALUES ('DRINKS', 1, 'COLA', 'TEA')")
        Start()
        Dim stopped = ImportFrom23UntilItStops()
        SQLiteConnection.ClearAllPools()
        Assert.Contains("setup6", stopped.InnerException.Message)
        Assert.Equal({"DRINKS|1|COLA|TEA"}, SharedTestData.Rows("SELECT Menu, Page, Bp17, Bp24 FROM Setup5"))
        DeleteTheOldDatabase(sdf)
    End Sub

    ''' <summary>
    ''' The 2.29 import reads rm229.mdb through the Access ODBC driver, which isn't here, so each
    ''' step stops at the open: the settings, button pages and floor plan stay as they were.
    ''' </summary>
    <Fact>
    Public Sub Form23_UpgradeFrom229_OldDatabaseUnreadable_KeepsTheSettings()
        Start("INSERT INTO Setup2 (Menu, Page, bp1) VALUES ('DRINKS', 1, 'COLA')", "INSERT INTO Setup3 (Menu, Page, Bp1) VALUES ('DRINKS', 1, 'TEA')")
        Dim f = RM.My.MyProject.Forms.Form23
        For Each [step] In {"setup", "setup2", "setup3", "floor"}
            Assert.Throws(Of TargetInvocationException)(Sub() f.GetType().GetMethod([step], BindingFlags.Instance Or BindingFlags.NonPublic).Invoke(f, Nothing))
        Next
        SQLiteConnection.ClearAllPools()
        Assert.Equal({"Your Company's Name Goes Here|DRINKS|COLA|TEA|1"}, SharedTestData.Rows("SELECT CompanyName, (SELECT Menu || '|' || bp1 FROM Setup2), (SELECT Bp1 FROM Setup3), (SELECT COUNT(*) FROM Floor) FROM Setup"))
    End Sub

    ''' <summary>
    ''' A coupon row without a code stops the 2.3 import at CouponClass: the row copied before it
    ''' is taken back out of RM.db3 and rm.sdf is free again, so the user can mend the row and
    ''' import once more without copying the first row twice.
    ''' </summary>
    <Fact>
    Public Sub Form23_UpgradeFrom23_AFailedTableLeavesNoHalfCopy()
        Dim sdf = OldDatabaseAsTheSchema("DROP TABLE CouponClass; CREATE TABLE CouponClass (cpncode, Class); INSERT INTO CouponClass VALUES ('SPRING', 'CAKES'), (NULL, 'BREAD')")
        Start()
        Dim stopped = ImportFrom23UntilItStops()
        Assert.Contains("CouponClass.cpncode", stopped.InnerException.Message)
        Assert.Equal(0L, CLng(SharedTestData.Scalar("SELECT COUNT(*) FROM CouponClass")))
        Using cn As New SQLiteConnection("Data Source=" & sdf & ";Default Timeout=1")
            cn.Open()
            Assert.Equal(1, New SQLiteCommand("UPDATE CouponClass SET cpncode = 'FALL' WHERE cpncode IS NULL", cn).ExecuteNonQuery())
        End Using
        SQLiteConnection.ClearAllPools()
        DeleteTheOldDatabase(sdf)
    End Sub

    ''' <summary>rm.sdf laid out as the schema, then changed by sql: the old database of a 2.3 import.</summary>
    Private Function OldDatabaseAsTheSchema(sql As String) As String
        Dim sdf = Path.Combine(Application.StartupPath, "rm.sdf")
        SharedTestData.MakePlainDatabase()
        File.Copy(Path.Combine(Application.StartupPath, "RM.db3"), sdf, True)
        Using cn As New SQLiteConnection("Data Source=" & sdf)
            cn.Open()
            Call New SQLiteCommand(sql, cn).ExecuteNonQuery()
        End Using
        Return sdf
    End Function

    ''' <summary>Deletes the old database and the copies the import kept of it.</summary>
    Private Sub DeleteTheOldDatabase(sdf As String)
        For Each copy In Directory.GetFiles(Application.StartupPath, "rmSDF_Upgrade_*.sdf").Concat({sdf})
            File.Delete(copy)
        Next
    End Sub

    ''' <summary>Upgrade from 2.3, Yes to its question: runs the import until a step throws, and returns that.</summary>
    Private Function ImportFrom23UntilItStops() As TargetInvocationException
        RM.Module1.UpgradeFrom = 23
        Dialogs.Press(Of RM.Form44)("Button9")
        Dialogs.Clock.Start()
        Dim stopped = Assert.Throws(Of TargetInvocationException)(Sub() RM.My.MyProject.Forms.Form23.GetType().GetMethod("Button25_Click", BindingFlags.Instance Or BindingFlags.NonPublic).Invoke(RM.My.MyProject.Forms.Form23, {Nothing, EventArgs.Empty}))
        Dialogs.Clock.Stop()
        Return stopped
    End Function

End Class
