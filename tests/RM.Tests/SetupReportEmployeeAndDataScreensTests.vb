' Each test starts with a freshly made database and a fixed set of RM.Module1 globals, because
' xUnit builds a new instance of the class for every test and disposes it afterwards. Menu opens a
' screen by invoking Form1's menu handler through reflection, and Raise then drives the screen's
' own button handlers the same way. Answering wraps any step that opens modal boxes: a timer
' answers or closes each box and records its caption. The outcome is then checked either in the
' grid and labels or, through Sql, in the encrypted RM.db3 beside the program. Sale seeds Invoice
' and Cross rows for the report and deletion tests.
Imports System.Reflection

''' <summary>
''' Setup, report, employee and data screens, each opened as its menu item opens it and
''' driven through its own button handlers, on a fresh database made from src/RM.schema.sql.
''' </summary>
Public Class SetupReportEmployeeAndDataScreensTests
    Implements IDisposable

    ''' <summary>
    ''' The helper opens this file with the same password on every call.
    ''' </summary>
    Private Shared ReadOnly DbFile As String = Path.Combine(Application.StartupPath, "RM.db3")

    ''' <summary>A fresh RM.db3 beside the program, encrypted as the first start leaves it, and the manager logged in.</summary>
    Public Sub New()
        ' This runs before every test, so no test sees another test's rows.
        SharedTestData.MakeDatabase()
        ' These globals are ones the assertions depend on. For example, two decimals and the $
        ' sign produce label texts such as "Balance: $ 70.00".
        RM.Module1.LogIn = "123"
        RM.Module1.Decimals1 = 2
        RM.Module1.sign = "$"
        RM.Module1.PolePORT = "none"
    End Sub

    ''' <summary>Closes what a test left open, but never Form1 (its Load is the whole start).</summary>
    Public Sub Dispose() Implements IDisposable.Dispose
        ' The collection is copied first because closing a form removes it from OpenForms, which
        ' would break enumeration of the live collection.
        For Each f As Form In New ArrayList(Application.OpenForms)
            ' Form1 stays open across tests. Every other form is closed, so Menu's Single never
            ' finds a leftover screen from an earlier test.
            If Not TypeOf f Is RM.Form1 Then f.Close()
        Next
    End Sub

    Private Shared Function Sql(query As String, ParamArray values() As Object) As Object
        Using cn As New SQLiteConnection("Data Source=" & DbFile & ";Password=rm321")
            cn.Open()
            Dim cmd As New SQLiteCommand(query, cn)
            For i As Integer = 0 To values.Length - 1
                cmd.Parameters.AddWithValue("@p" & i, values(i))
            Next
            ' Returns the first column of the first row. Integers come back as Long, which is why
            ' the tests compare with 3L and 1L.
            Return cmd.ExecuteScalar()
        End Using
    End Function

    ''' <summary>Runs a form's (or Form1's) event handler as its control's event would.</summary>
    Private Shared Sub Raise(target As Object, handler As String)
        ' The handler may be private. It receives Nothing as sender, so a handler that reads
        ' sender would not behave as it does under a real click.
        target.GetType().GetMethod(handler, BindingFlags.Instance Or BindingFlags.NonPublic Or BindingFlags.Public).Invoke(target, {Nothing, EventArgs.Empty})
    End Sub

    ''' <summary>Opens a screen through Form1's menu handler and returns the form it showed.</summary>
    Private Shared Function Menu(Of T As Form)(handler As String) As T
        Raise(RM.My.MyProject.Forms.Form1, handler)
        ' Single throws if the handler showed no form of type T or left two open. That is why the
        ' card log test closes its first form before reopening the screen.
        Return Application.OpenForms.OfType(Of T)().Single()
    End Function

    ''' <summary>
    ''' Runs code that opens modal boxes: the yes/no box (Form44) is answered Yes, any other box is
    ''' handed to look (if given) and closed. Returns the boxes' captions.
    ''' </summary>
    Private Shared Function Answering(work As Action, Optional look As Action(Of Form) = Nothing) As List(Of String)
        ' Captions are collected in the order the boxes appear, and tests compare the whole list,
        ' so an extra or missing box fails the test.
        Dim shown As New List(Of String)
        ' This is the Windows Forms timer. Its ticks run on the UI thread from the message loop
        ' that a modal box pumps, so it can reach a box while work is still blocked inside
        ' ShowDialog.
        Using watch As New Timer With {.Interval = 200}
            AddHandler watch.Tick, Sub()
                                       For Each f As Form In New ArrayList(Application.OpenForms)
                                           ' Screens opened with Show are not modal, so they stay
                                           ' open for the test to inspect.
                                           If Not f.Modal Then Continue For
                                           shown.Add(f.Text)
                                           If TypeOf f Is RM.Form44 Then
                                               ' Button9 is the Yes button of Form44.
                                               CType(f, RM.Form44).Button9.PerformClick()
                                           Else
                                               If look IsNot Nothing Then look(f)
                                               ' look sees the box while it is still open, and
                                               ' closing the box ends its ShowDialog, returning
                                               ' control to work.
                                               f.Close()
                                           End If
                                       Next
                                   End Sub
            watch.Start()
            ' The timer is started before work so the first box is caught within about 200 ms. The
            ' Using block disposes it once work returns, so later boxes are not answered.
            work()
        End Using
        Return shown
    End Function

    ''' <summary>A sale as FinishSale stores it: the invoice with its day and time, and one line.</summary>
    Private Shared Sub Sale(id As Integer, day As Date, time As String, price As Double, Optional person As String = "1")
        ' The time is parsed from text such as "9:05 AM" with CDate. Register is always '1' and
        ' payment 'Cash'.
        Sql("INSERT INTO Invoice (InvoiceID, [Date], [Time], SalesPerson, Register, Payment) VALUES (@p0, @p1, @p2, @p3, '1', 'Cash')", id, day, CDate(time), person)
        ' Each invoice gets one SODA line with quantity 1, so its amount equals price.
        Sql("INSERT INTO [Cross] (InvoiceID, LineID, ItemID, Qty, Price) VALUES (@p0, 1, 'SODA', 1, @p1)", id, price)
    End Sub

    <Fact>
    Public Sub MainSetup_SavesThisStationsSetupRow()
        Dim backups As String = Path.Combine(Path.GetTempPath(), "rm-backups")
        ' CreateDirectory does nothing when the folder already exists, so the test can run
        ' repeatedly.
        Directory.CreateDirectory(backups)
        Dim f = Menu(Of RM.Form8)("ri_Click")
        ' A fresh database holds register 1.
        Assert.Equal("1", f.Text1.Text)
        f.Text1.Text = "7"
        f.Text2.Text = "Boston"
        f.Text4.Text = backups
        f.CheckBox2.Checked = False
        ' A successful save shows one box, captioned with the screen's name.
        Assert.Equal({"Main Setup"}, Answering(Sub() Raise(f, "Button19_Click")))
        Assert.Equal("7", Sql("SELECT register FROM Setup"))
        Assert.Equal(backups, Sql("SELECT backup1 FROM Setup"))
        Assert.False(CBool(Sql("SELECT custinfo FROM Setup")))
        Assert.Equal("Boston", RM.Module1.location1)

        ' A database path Form1_Load would refuse at the next start is not kept.
        f.Text3.Text = Path.Combine(backups, "missing.db3")
        ' The refused save leaves databasepath at "none", the value the first save kept.
        Assert.Equal({"Error"}, Answering(Sub() Raise(f, "Button19_Click")))
        Assert.Equal("none", Sql("SELECT databasepath FROM Setup"))
    End Sub
    <Fact>
    Public Sub GeneralInfo_SavesTheCompanyAndItsNameDecidesTheRegistrationKey()
        ' The name is set first because the screen shows this global as the company name.
        RM.Module1.CompanyName1 = "Your Company's Name Goes Here"
        Dim f = Menu(Of RM.Form9)("Gi_Click")
        Assert.Equal("Your Company's Name Goes Here", f.Text1.Text)
        f.Text1.Text = "Corner Cafe"
        f.Text2.Text = "(555) 010-2030"
        Assert.Equal({"General Info"}, Answering(Sub() Raise(f, "Button19_Click")))
        Assert.Equal("Corner Cafe", Sql("SELECT CompanyName FROM Setup"))
        Assert.Equal("(555) 010-2030", Sql("SELECT CompanyPhone FROM Setup"))
        ' The key the registration check expects now belongs to the new name.
        Dim key As String = RM.My.MyProject.Forms.Form1.ThePasswordShouldBe()
        RM.Module1.CompanyName1 = "Another Cafe"
        Assert.NotEqual(key, RM.My.MyProject.Forms.Form1.ThePasswordShouldBe())
    End Sub

    <Fact>
    Public Sub Security_SetsOrDisablesTheManagerPasswordAndKeepsTheManagerLoggedIn()
        Dim f = Menu(Of RM.Form10)("scrt_Click")
        f.Text1.Text = "4711"
        f.Text2.Text = "4712"
        ' The password and its confirmation differ, so an Error box appears and the stored
        ' password stays "123".
        Assert.Equal({"Error"}, Answering(Sub() Raise(f, "Button19_Click")))
        Assert.Equal("123", Sql("SELECT managerpass FROM Setup"))

        f.Text2.Text = "4711"
        Assert.Equal({"Security"}, Answering(Sub() Raise(f, "Button19_Click")))
        Assert.Equal("4711", Sql("SELECT managerpass FROM Setup"))
        ' LogIn is updated to the new password, so the manager remains logged in.
        Assert.Equal("4711", RM.Module1.LogIn)

        ' With CheckBox1 ticked, the literal "disabled" is stored instead of a password.
        f.CheckBox1.Checked = True
        Answering(Sub() Raise(f, "Button19_Click"))
        Assert.Equal("disabled", Sql("SELECT managerpass FROM Setup"))
    End Sub

    <Fact>
    Public Sub Regional_SavesCurrencyDecimalsDateFormatAndTaxes()
        Dim f = Menu(Of RM.Form41)("rss_Click")
        ' A fresh setup shows $ as the sign.
        Assert.Equal("$", f.Text3.Text)
        f.Text1.Text = "Germany"
        f.Text2.Text = "Euro"
        f.Text3.Text = "EUR"
        f.Combo1.Text = "3"
        f.Combo2.Text = "dd.MM.yyyy"
        f.Text5.Text = "VAT"
        f.CheckBox2.Checked = True
        Assert.Equal({"Regional Standards and Settings"}, Answering(Sub() Raise(f, "Button19_Click")))
        ' Form1_Load takes the sign as the third part of curency.
        Assert.Equal("EUR", Trim(Sql("SELECT curency FROM Setup").ToString.Split("-")(2)))
        ' The chosen decimals come back as an integer, 3L.
        Assert.Equal(3L, Sql("SELECT decimals FROM Setup"))
        Assert.Equal("VAT", Sql("SELECT tax2 FROM Setup"))
        Assert.Equal("dd.MM.yyyy", Sql("SELECT DateFormat FROM Setup6"))
        Assert.True(CBool(Sql("SELECT PostTaxInsertion FROM Setup6")))

        ' A dash inside a part would shift the sign Form1_Load reads.
        f.Text2.Text = "Euro-Cent"
        ' "Euro-Cent" is refused with Error, and the row keeps the earlier save, whose parts are
        ' joined with " - ".
        Assert.Equal({"Error"}, Answering(Sub() Raise(f, "Button19_Click")))
        Assert.Equal("Germany - Euro - EUR", Sql("SELECT curency FROM Setup"))
    End Sub

    <Fact>
    Public Sub TrafficReport_CountsTheSalesByHourAndByDay()
        ' 4 March 2024 is a Monday. The 99 sale thirty days later falls outside the six-day range
        ' and never appears.
        Dim monday As New Date(2024, 3, 4)
        Sale(1, monday, "9:05 AM", 10)
        Sale(2, monday, "9:40 AM", 5)
        Sale(3, monday.AddDays(1), "1:15 PM", 7)
        Sale(4, monday.AddDays(30), "9:00 AM", 99)
        Dim f = Menu(Of RM.Form12)("btr_Click")
        f.DateTimePicker1.Value = monday
        f.DateTimePicker2.Value = monday.AddDays(6)

        Raise(f, "Button1_Click")
        Dim rows = f.DataGridView1.Rows
        ' 9:05 and 9:40 share the 09:00–09:59 bucket, giving a count of 2 and an amount of 10 + 5
        ' = 15. The 1:15 PM sale falls in 13:00–13:59.
        Assert.Equal(2, rows.Count)
        Assert.Equal("09:00 - 09:59", rows(0).Cells("Period").Value)
        Assert.Equal(2L, rows(0).Cells("Sales").Value)
        Assert.Equal(15.0, rows(0).Cells("Amount").Value)
        Assert.Equal("13:00 - 13:59", rows(1).Cells("Period").Value)

        ' Grouped by day, Monday holds 15 and Tuesday holds 7.
        Raise(f, "Button2_Click")
        Assert.Equal({"Monday", "Tuesday"}, f.DataGridView1.Rows.Cast(Of DataGridViewRow).Select(Function(r) r.Cells("Period").Value.ToString))
        Assert.Equal(7.0, f.DataGridView1.Rows(1).Cells("Amount").Value)
    End Sub

    <Fact>
    Public Sub CustomizedReport_SumsTheChosenSalesAndKeepsItsChoices()
        Dim day As Date = Today
        Sale(1, day, "9:05 AM", 10, "1")
        Sale(2, day, "9:40 AM", 5, "2")
        Sale(3, day, "1:15 PM", 7, "1")
        ' Refund writes its line with the quantity kept and the price negated.
        Sql("INSERT INTO [Cross] (InvoiceID, LineID, ItemID, Qty, Price) VALUES (3, 2, 'SODA', 1, -7)")
        Dim f = Menu(Of RM.Form25)("cstrep_Click")
        ' Grouped by employee, person 1 has 10 + 7 − 7 = 10 with quantity 1. The refund line
        ' therefore counts against both the amount and the quantity.
        f.Combo2.Text = "Employee"
        Raise(f, "Button1_Click")
        Assert.Equal(2, f.DataGridView1.Rows.Count)
        Assert.Equal(10.0, f.DataGridView1.Rows(0).Cells("Amount").Value)
        Assert.Equal(1.0, f.DataGridView1.Rows(0).Cells("Qty").Value)

        ' Combo3 limits the report to employee 2, and Combo1 names the report that Button2 saves.
        f.Combo3.Text = "2"
        f.Combo1.Text = "Second till"
        Assert.Equal({"Customized Reports"}, Answering(Sub() Raise(f, "Button2_Click")))
        f.Close()

        ' The kept report comes back with its choices.
        f = Menu(Of RM.Form25)("cstrep_Click")
        ' Choosing the saved name brings back its grouping and its filter.
        f.Combo1.SelectedItem = "Second till"
        Assert.Equal("Employee", f.Combo2.Text)
        Assert.Equal("2", f.Combo3.Text)
        Raise(f, "Button1_Click")
        ' Only employee 2's sale of 5 remains.
        Assert.Equal(1, f.DataGridView1.Rows.Count)
        Assert.Equal(5.0, f.DataGridView1.Rows(0).Cells("Amount").Value)
        ' Run again by another grouping: the grid shows the new columns.
        f.Combo2.Text = "Day"
        Raise(f, "Button1_Click")
        Assert.Equal(day.ToString("yyyy-MM-dd"), f.DataGridView1.Rows(0).Cells("Day").Value)
        Assert.Equal(4, f.DataGridView1.Columns.Count)
    End Sub

    <Fact>
    Public Sub Accounting_KeepsTheEntriesOfAnAccountWithItsRunningBalance()
        ' The account is entered as text, so no account needs to exist beforehand.
        Dim f = Menu(Of RM.Form33)("Acc_Click")
        f.Combo1.Text = "C-100"
        f.DateTimePicker1.Value = New Date(2024, 5, 2)
        f.Text5.Text = "30"
        ' The entries are entered out of date order. RadioButton2 makes the 30 a deduction and
        ' RadioButton1 makes the 100 a credit.
        f.RadioButton2.Checked = True
        Raise(f, "Button2_Click")
        f.DateTimePicker1.Value = New Date(2024, 5, 1)
        f.Text2.Text = "Payment"
        f.Text5.Text = "100"
        f.RadioButton1.Checked = True
        Raise(f, "Button2_Click")

        ' In date order: +100 then -30.
        Assert.Equal({100.0, 70.0}, f.DataGridView1.Rows.Cast(Of DataGridViewRow).Select(Function(r) CDbl(r.Cells("balance").Value)))
        Assert.Equal("Balance: $ " & FormatNumber(70, 2), f.Label8.Text)

        ' Row 0 is the 1 May payment of 100, so deleting it leaves only the −30 entry.
        f.DataGridView1.Rows(0).Selected = True
        f.BindingSource1.Position = 0
        Answering(Sub() Raise(f, "Button3_Click"))
        Assert.Equal(1L, Sql("SELECT COUNT(*) FROM Accounting WHERE AccountID = 'C-100'"))
        Assert.Equal("Balance: $ " & FormatNumber(-30, 2), f.Label8.Text)
    End Sub

    <Fact>
    Public Sub CashDrawer_CountsTheCoinsAndBillsAndKeepsTheTotal()
        Dim f = Menu(Of RM.Form58)("cdb_Click")
        ' Rows are keyed by their Kind text.
        Dim rows = f.DataGridView1.Rows.Cast(Of DataGridViewRow).ToDictionary(Function(r) r.Cells("Kind").Value.ToString)
        rows("Coin 4").Cells("Count").Value = "3"
        rows("Bill 3").Cells("Count").Value = "2"
        ' Bill 8's value is overwritten with 500. The rest of the 510.75 total, 10.75, comes from
        ' the grid's preset values for Coin 4 and Bill 3.
        rows("Bill 8").Cells("Value").Value = "500"
        rows("Bill 8").Cells("Count").Value = "1"
        Assert.Equal({"Cash Drawer Counting Tool"}, Answering(Sub() Raise(f, "Button19_Click")))
        Assert.Equal("Total in the drawer: $ " & FormatNumber(510.75, 2), f.Label1.Text)
        ' The balance is stored as formatted text.
        Assert.Equal(FormatNumber(510.75, 2), Sql("SELECT BalanceAmount FROM CashBalance"))
        Assert.Equal("500", Sql("SELECT bill8 FROM CashBalance"))
        Assert.Equal(Today.ToShortDateString, Sql("SELECT BalanceDate FROM CashBalance"))
    End Sub

    <Fact>
    Public Sub TimeClock_PunchesInThenOutIntoTodaysRow()
        Sql("INSERT INTO Employee (EmpNumber, EmpFN, EmpLN) VALUES ('5', 'Ann', 'Lee')")
        Raise(RM.My.MyProject.Forms.Form1, "tc_Click")
        Dim f = Application.OpenForms.OfType(Of RM.Form19)().Single()
        ' The number box has focus as soon as the screen opens.
        Assert.True(f.Text1.Focused)
        f.Text1.Text = "5"
        Raise(f, "Button1_Click")
        Assert.StartsWith("Ann Lee punched IN at ", f.Label2.Text)
        f.Text1.Text = "5"
        Raise(f, "Button1_Click")
        Assert.StartsWith("Ann Lee punched OUT at ", f.Label2.Text)
        ' The OUT punch fills the same day's row instead of adding a second one.
        Assert.Equal(1L, Sql("SELECT COUNT(*) FROM TimeClock WHERE empnumber = '5' AND [Date] = @p0", Today))
        Dim out1 As String = Sql("SELECT out1 FROM TimeClock")
        ' out1 is twelve-hour text with seconds and AM/PM, without a leading zero.
        Assert.Matches("^(1[012]|[1-9]):[0-5][0-9]:[0-5][0-9] (AM|PM)$", out1)
        ' The unused slot holds an empty string here, whereas Form26 writes NULL.
        Assert.Equal("", Sql("SELECT in2 FROM TimeClock"))

        f.Text1.Text = "6"
        ' Employee 6 does not exist, so the punch shows an Error box.
        Assert.Equal({"Error"}, Answering(Sub() Raise(f, "Button1_Click")))
    End Sub

    <Fact>
    Public Sub TimeClockTable_EditsTheChosenRowInForm26()
        Sql("INSERT INTO Employee (EmpNumber, EmpFN, EmpLN) VALUES ('5', 'Ann', 'Lee')")
        Sql("INSERT INTO TimeClock (empnumber, [Date], in1, out1, in2) VALUES ('5', @p0, '8:00:00 AM', '12:00:00 PM', '1:00:00 PM')", New Date(2024, 5, 6))
        Dim f = Menu(Of RM.Form18)("tct_Click")
        Assert.Equal("Ann", f.DataGridView1.Rows(0).Cells("EmpFN").Value)
        f.DataGridView1.Rows(0).Selected = True
        Raise(f, "Button1_Click")
        Dim editor = Application.OpenForms.OfType(Of RM.Form26)().Single()
        ' Text4 shows out1.
        Assert.Equal("12:00:00 PM", editor.Text4.Text)

        ' The editor saves the day with in2 taken out: Form26 writes the blank slot as NULL.
        editor.Text5.Text = ""
        Assert.Equal({"Information"}, Answering(Sub() Raise(editor, "Button19_Click")))
        Assert.Equal(DBNull.Value, Sql("SELECT in2 FROM TimeClock"))
    End Sub

    <Fact>
    Public Sub RestorePoints_ListTheExitBackupsAndPutTheChosenOneBack()
        Dim backups As String = Path.Combine(Path.GetTempPath(), "rm-restore-" & Guid.NewGuid().ToString("N"))
        Directory.CreateDirectory(backups)
        Sql("UPDATE Setup SET backup1 = @p0, databasepath = @p1", backups, DbFile)
        ' Pooled connections are released so none holds the file while it is copied.
        SQLiteConnection.ClearAllPools()
        ' Both copies are taken before the company name changes, so restoring either one brings
        ' back the original name.
        File.Copy(DbFile, Path.Combine(backups, "RM_Backup_20240101_120000.db3"))
        File.Copy(DbFile, Path.Combine(backups, "RM_Backup_20240301_120000.db3"))
        Sql("UPDATE Setup SET CompanyName = 'Entered after the backups'")

        Dim f = Menu(Of RM.DataRestorePoints)("DataRestorePointsToolStripMenuItem_Click")
        ' The backups are listed newest first.
        Assert.Equal({"RM_Backup_20240301_120000.db3", "RM_Backup_20240101_120000.db3"}, f.ListBox1.Items.Cast(Of String))
        ' Index 1 is the older backup.
        f.ListBox1.SelectedIndex = 1
        Assert.Equal({"Please choose"}, Answering(Sub() Raise(f, "Button1_Click")))

        ' The pools are cleared again so the next query reads the restored file.
        SQLiteConnection.ClearAllPools()
        Assert.Equal("Your Company's Name Goes Here", Sql("SELECT CompanyName FROM Setup"))
        ' The exit backup taken before the restore keeps what was entered since.
        Assert.Equal(3, Directory.GetFiles(backups, "RM_Backup_*.db3").Length)
        ' The folder name carries a new Guid, so removing it touches only this test's copies.
        Directory.Delete(backups, True)
    End Sub

    <Fact>
    Public Sub BulkDeletion_DeletesTheSalesUpToTheChosenDay()
        ' The second sale falls on the chosen day and the third on the day after.
        Sale(1, New Date(2023, 1, 10), "9:05 AM", 10)
        Sale(2, New Date(2023, 6, 30), "9:05 AM", 10)
        Sale(3, New Date(2023, 7, 1), "9:05 AM", 10)
        Dim f = Menu(Of RM.BulkDeletion)("BulkSalesDeletionToolStripMenuItem_Click")
        f.DateTimePicker1.Value = New Date(2023, 6, 30)
        Answering(Sub() Raise(f, "Button1_Click"))
        ' Sales up to and including 30 June are deleted, so only invoice 3 and its line remain.
        Assert.Equal(3L, Sql("SELECT MIN(InvoiceID) FROM Invoice"))
        Assert.Equal(1L, Sql("SELECT COUNT(*) FROM [Cross]"))
        Assert.StartsWith("2 sales", f.Label2.Text)
    End Sub

    <Fact>
    Public Sub CardLog_ShowsTheLogAndItsPostAuthorizationOpensTheProcessor()
        Sql("INSERT INTO CCTransactionLog (DT, Integration, UserID, Amount, Invoice, TransactionType, ErrorCode) VALUES (@p0, 'X-Charge', 'clerk', '40.00', '12', 'PreAuth', 'XC-991')", New Date(2024, 5, 6, 20, 0, 0))
        ' This entry leaves the user, invoice, type and error code unset.
        Sql("INSERT INTO CCTransactionLog (DT, Integration, Amount) VALUES (@p0, 'PCCharge', '5.00')", New Date(2024, 5, 7, 9, 0, 0))
        Dim f = Menu(Of RM.CCProcessingLog)("CardProcessingTransactionLogToolStripMenuItem_Click")
        Assert.Equal(2, f.DataGridView1.Rows.Count)
        ' The plain log view hides Button9.
        Assert.False(f.Button9.Visible)
        f.Close()

        f = Menu(Of RM.CCProcessingLog)("PostAuthorizationToolStripMenuItem_Click")
        ' In post-authorization mode Button9 is shown and Button17 and Button20 are hidden.
        Assert.True(f.Button9.Visible)
        Assert.False(f.Button17.Visible Or f.Button20.Visible)
        ' Row 1 is the X-Charge PreAuth entry, so the grid lists the later entry first. The
        ' selection and the binding position are both moved to that row.
        f.DataGridView1.Rows(1).Selected = True
        f.BindingSource1.Position = 1
        Dim seen As String = ""
        Dim processor As RM.XCHARGE = Nothing
        Answering(Sub() Raise(f, "Button9_Click"), Sub(box)
                                                     Dim x = TryCast(box, RM.XCHARGE)
                                                     ' The processor form opens with the entry's amount,
                                                     ' its invoice, and its error code in the reference
                                                     ' box, with Button9 shown and Button17 hidden.
                                                     If x IsNot Nothing Then seen = x.TextAmount.Text & " " & x.Text3.Text & " " & x.txtRefNum.Text & " " & x.Button9.Visible & " " & x.Button17.Visible
                                                     If x IsNot Nothing Then processor = x
                                                 End Sub)
        processor.Dispose() ' the next card sale gets a new form, not this post-authorization one
        Assert.Equal("40.00 12 XC-991 True False", seen)
    End Sub
End Class
