Imports System.Reflection

''' <summary>
''' Card sales through each processor, started as the TENDER button starts them: Form1's
''' Button10 → MoneyCollection → the processor form named by CCProcessing. A timer presses the
''' processor form's sale button as the clerk would; the processor's stand-in answers. The sale
''' must end in an Invoice row carrying the card payment and a CCTransactionLog row; a declined
''' request leaves no invoice.
''' </summary>
Public Class CardTests
    Implements IDisposable

    Private WithEvents Clock As New Timer With {.Interval = 150}
    Private ReadOnly Answers As New Queue(Of Func(Of Form, Boolean))
    Private ReadOnly Seen As New List(Of String)
    Private Deadline As Date

    ' The processor forms that closed themselves are disposed (the program does that when it is
    ' next idle), and disposed controls are finalized while the display is still there (Mono's
    ' finalizers of forms and double-buffered controls fail at the runner's exit).
    Public Sub Dispose() Implements IDisposable.Dispose
        Clock.Dispose()
        Application.RaiseIdle(EventArgs.Empty)
        GC.Collect()
        GC.WaitForPendingFinalizers()
    End Sub

    ' Each tick offers the visible forms to the oldest queued answer; message boxes nobody asked
    ' for are noted and closed.
    Private Sub Clock_Tick(sender As Object, e As EventArgs) Handles Clock.Tick
        For Each f As Form In Application.OpenForms.Cast(Of Form).ToList()
            If Not f.Visible Then Continue For
            If Date.Now > Deadline AndAlso f.Modal Then
                Seen.Add("Left open:" & f.GetType().Name)
                f.Close()
                Continue For
            End If
            If Answers.Count > 0 AndAlso Answers.Peek()(f) Then
                Answers.Dequeue()
                Return
            End If
            If f.GetType().Name = "MessageBoxForm" Then
                Seen.Add("MsgBox:" & f.Text & ":" & CStr(f.GetType().GetField("msgbox_text", BindingFlags.Instance Or BindingFlags.NonPublic).GetValue(f)))
                f.Close()
            End If
        Next
    End Sub

    ''' <summary>Presses a button of the form of type T once it is shown (and, if given, ready).</summary>
    Private Sub Press(Of T As Form)(button As String, Optional ready As Func(Of Boolean) = Nothing)
        Answers.Enqueue(Function(f)
                            If Not TypeOf f Is T OrElse (ready IsNot Nothing AndAlso Not ready()) Then Return False
                            Seen.Add(GetType(T).Name & "." & button)
                            Dim b As Button = f.GetType().GetField("_" & button, BindingFlags.Instance Or BindingFlags.NonPublic).GetValue(f)
                            f.BeginInvoke(New Action(AddressOf b.PerformClick))
                            Return True
                        End Function)
    End Sub

    ''' <summary>
    ''' The sale screen as SaleScreenTestData.Start leaves it (its start-up dialogs answered through
    ''' DialogsTests' queue), then the processor chosen in Setup and one line on the sale ticket.
    ''' </summary>
    Private Sub NewCardSale(processor As String, ParamArray settings() As String)
        Using dialogs As New DialogsTests()
            SaleScreenTestData.Start(dialogs)
        End Using
        SharedTestData.Run("UPDATE Setup SET CCProcessing = '" & processor & "', CustInfo = 0, InvNum = 41",
                           "INSERT INTO SalesGrid (Description, ItemID, Qty, price) VALUES ('Coffee', 'A1', 1, 15)")
        SharedTestData.Run(settings)
        RM.Module1.CCProcessing = processor
        RM.Module1.Decimals1 = 2
        RM.Module1.printeroff = True
        RM.Module1.PolePORT = "none"
        RM.Module1.drawer = "none"
        RM.Module1.salesperson = "Ann"
        RM.Module1.MultiPayAmnts = ""
    End Sub

    ''' <summary>
    ''' The TENDER button with "Charge" chosen on the sale screen; returns when the processor form
    ''' MoneyCollection opened has closed.
    ''' </summary>
    Private Sub Tender()
        Dim main = RM.My.MyProject.Forms.Form1
        main.Text5.Text = "15.00"
        main.ImgOpt1.Visible = False
        main.ImgOpt2.Visible = True
        main.ImgOpt3.Visible = False
        Deadline = Date.Now.AddSeconds(30)
        Clock.Start()
        GetType(RM.Form1).GetMethod("Button10_Click", BindingFlags.Instance Or BindingFlags.NonPublic).Invoke(main, {Nothing, EventArgs.Empty})
        Clock.Stop()
        ' The closed processor form is disposed when the program's loop is next idle.
        Application.RaiseIdle(EventArgs.Empty)
    End Sub

    ''' <summary>
    ''' The X-Charge client shows a decline's reason in a window of its own until the user closes
    ''' it: the clients this process started (their parent, in /proc/ID/stat, is this process) are
    ''' ended.
    ''' </summary>
    Private Shared Sub CloseXChargeWindows()
        Dim self As String = CStr(Process.GetCurrentProcess().Id)
        For Each p As Process In Process.GetProcesses()
            Try
                Dim stat As String = IO.File.ReadAllText("/proc/" & p.Id & "/stat")
                If stat.Substring(stat.LastIndexOf(")"c) + 2).Split(" "c)(1) = self AndAlso IO.File.ReadAllText("/proc/" & p.Id & "/cmdline").Contains("XCharge.exe") Then p.Kill()
            Catch ex As IO.IOException
                ' The process ended meanwhile.
            End Try
        Next
    End Sub

    ''' <summary>
    ''' Customer > Gift Cards (the manager's password) opens the processor form in gift mode with
    ''' the amount on the sale screen; returns when that form has closed.
    ''' </summary>
    Private Sub GiftCards(amount As String)
        Dim main = RM.My.MyProject.Forms.Form1
        main.Text5.Text = amount
        Deadline = Date.Now.AddSeconds(30)
        Clock.Start()
        GetType(RM.Form1).GetMethod("GiftCardsToolStripMenuItem_Click", BindingFlags.Instance Or BindingFlags.NonPublic).Invoke(main, {Nothing, EventArgs.Empty})
        Clock.Stop()
        Application.RaiseIdle(EventArgs.Empty)
    End Sub

    <Fact>
    Public Sub XCharge_CardSaleFromTender_WritesTheInvoiceAndTheLog()
        NewCardSale("X-Charge", "INSERT INTO XCharge (UserID, password, MerchantID, xcpath) VALUES ('shop1', 'pw1', 'MID7', '" & Application.StartupPath & "/XCharge.exe')")
        Press(Of RM.XCHARGE)("Button17")
        Tender()
        Assert.Equal("XCHARGE.Button17", Seen(0))
        Assert.Equal({"42|CC:****1111 Approval:"}, SharedTestData.Rows("SELECT invoiceid, substr(payment, 1, 21) FROM Invoice"))
        Assert.Equal({"X-Charge|MID7|shop1|15.00|42|Ann|1111|SUCCESS"}, SharedTestData.Rows("SELECT Integration, MerchantID, UserID, Amount, Invoice, Employee, Last4Digits, ErrorMessage FROM CCTransactionLog"))
    End Sub

    <Fact>
    Public Sub XCharge_DeclinedRequest_LeavesNoInvoice()
        ' An account without its password: the client declines the request.
        NewCardSale("X-Charge", "INSERT INTO XCharge (UserID, password, MerchantID, xcpath) VALUES ('shop1', '', 'MID7', '" & Application.StartupPath & "/XCharge.exe')")
        Press(Of RM.XCHARGE)("Button17")
        ' Once the processor has answered (the log has its row).
        Press(Of RM.XCHARGE)("Button22", Function() SharedTestData.Rows("SELECT 1 FROM CCTransactionLog").Count > 0)
        Tender()
        CloseXChargeWindows()
        Assert.Equal({"XCHARGE.Button17", "XCHARGE.Button22"}, Seen)
        Assert.Empty(SharedTestData.Rows("SELECT * FROM Invoice"))
        Assert.Equal({"X-Charge|DECLINED"}, SharedTestData.Rows("SELECT Integration, ErrorMessage FROM CCTransactionLog"))
    End Sub

    <Fact>
    Public Sub Mercury_CardSaleFromTender_WritesTheInvoiceAndTheLog()
        NewCardSale("Mercury", "INSERT INTO MercuryPay (UserID, Password, MerchantID, SecureDevice, PADType, COMPort, NETePayHost, GIFTePayHost) VALUES ('shop1', 'pw1', 'MID7', 'EMV_VX805', 'VX805', '1', 'localhost', 'localhost')")
        Press(Of RM.MercuryPay)("Button17")
        Tender()
        Assert.Equal("MercuryPay.Button17", Seen(0))
        Dim invoice = SharedTestData.Rows("SELECT invoiceid, payment FROM Invoice")
        Assert.Single(invoice)
        Assert.Matches("^42\|CC:\*\*\*\*1111 Auth:\d{6} Ref#:42 Rec#:\d+$", invoice(0))
        Assert.Equal({"MercuryPay|MID7|shop1|15.00|42|Ann|1111|Approved"}, SharedTestData.Rows("SELECT Integration, MerchantID, UserID, Amount, Invoice, Employee, Last4Digits, ErrorCode FROM CCTransactionLog"))
    End Sub

    ''' <summary>
    ''' PCCharge charges only once its integration fee is paid (CheckMID): without a valid key the
    ''' sale goes no further than the notice and PayPalPayment, which answers unpaid.
    ''' </summary>
    <Fact>
    Public Sub PCCharge_UnpaidIntegration_ChargesNothing()
        NewCardSale("PCCharge", "INSERT INTO PCCharge (UserID, password, IPaddress, port, processor, MerchantNum, swipetimeout, usbdevice, activated) VALUES ('shop1', 'pw1', '127.0.0.1', '31419', 'FDC', '4455667788', '120', 'USB Card Reader (stand-in)', '')")
        Press(Of RM.PCCharge)("Button17")
        Dim unpaid As String = Nothing
        Answers.Enqueue(Function(f)
                            If Not TypeOf f Is RM.PayPalPayment Then Return False
                            unpaid = f.Controls("Label1").Text
                            f.Close()
                            Return True
                        End Function)
        Press(Of RM.PCCharge)("Button22")
        Tender()
        Assert.StartsWith("PCCharge integration fee: UNPAID", unpaid)
        Assert.Contains("MsgBox:Information:You need to pay the integration fee," & vbNewLine & "before you can use the PCCharge integration to this software!", Seen)
        Assert.Empty(SharedTestData.Rows("SELECT * FROM Invoice"))
        Assert.Empty(SharedTestData.Rows("SELECT * FROM CCTransactionLog"))
    End Sub

    <Fact>
    Public Sub ChargeItPro_CardSaleFromTender_WritesTheInvoiceAndTheLog()
        NewCardSale("ChargeItPro", "INSERT INTO ChargeItPro (UserID, password, Setup) VALUES ('shop1', 'pw1', '127.0.0.1')")
        Press(Of RM.ChargeItPro)("Button17")
        Tender()
        Assert.Equal("ChargeItPro.Button17", Seen(0))
        Dim invoice = SharedTestData.Rows("SELECT invoiceid, payment FROM Invoice")
        Assert.Single(invoice)
        Assert.Matches("^42\|CC:\*\*\*\*1111 Approval:\d{6} UniqueTransID:CIP\d{16}$", invoice(0))
        Assert.Equal({"ChargeItPro|shop1|15.00|42|Ann|1111|APPROVED"}, SharedTestData.Rows("SELECT Integration, UserID, Amount, Invoice, Employee, Last4Digits, ErrorCode FROM CCTransactionLog"))
    End Sub

    <Fact>
    Public Sub Mercury2_CardSaleFromTender_WritesTheInvoiceAndTheLog()
        NewCardSale("Mercury2", "INSERT INTO MercuryPay2 (TerminalID, TerminalSerial, ApiKey, ApiPassword) VALUES ('T100', 'SN555', 'key1', 'pw1')")
        Press(Of RM.MercuryPay2)("Button17")
        Tender()
        Assert.Equal("MercuryPay2.Button17", Seen(0))
        Dim invoice = SharedTestData.Rows("SELECT invoiceid, payment FROM Invoice")
        Assert.Single(invoice)
        Assert.Matches("^42\|CC:\*\*\*\*1111 Auth:\d{6} Ref#:\d{16}$", invoice(0))
        Assert.Equal({"MercuryPay2|T100|SN555|15.00|42|Ann|1111|Approved"}, SharedTestData.Rows("SELECT Integration, MerchantID, UserID, Amount, Invoice, Employee, Last4Digits, ErrorCode FROM CCTransactionLog"))
    End Sub

    ''' <summary>
    ''' Multiple Funding: TENDER opens Form50, whose OK charges each card part in its own processor
    ''' form, one after the other, then takes the cash and writes the invoice with the split.
    ''' </summary>
    <Fact>
    Public Sub MultipleFunding_TwoCardsAndCash_ChargesEachCardThenWritesTheSplit()
        NewCardSale("ChargeItPro", "INSERT INTO ChargeItPro (UserID, password, Setup) VALUES ('shop1', 'pw1', '127.0.0.1')")
        Dim main = RM.My.MyProject.Forms.Form1
        main.Text5.Text = "15.00"
        main.ImgOpt1.Visible = False
        main.ImgOpt2.Visible = False
        main.ImgOpt3.Visible = False
        GetType(RM.Form1).GetMethod("Button10_Click", BindingFlags.Instance Or BindingFlags.NonPublic).Invoke(main, {Nothing, EventArgs.Empty})
        Dim split = RM.My.MyProject.Forms.Form50
        split.Text1.Text = "10"
        split.Text2.Text = "4"
        split.Text4.Text = "1"
        Press(Of RM.ChargeItPro)("Button17")
        Press(Of RM.ChargeItPro)("Button17", Function() SharedTestData.Rows("SELECT 1 FROM CCTransactionLog").Count = 1)
        Deadline = Date.Now.AddSeconds(30)
        Clock.Start()
        split.Button1.PerformClick()
        Clock.Stop()
        Application.RaiseIdle(EventArgs.Empty)
        Assert.Equal({"ChargeItPro.Button17", "ChargeItPro.Button17"}, Seen.Where(Function(s) Not s.StartsWith("MsgBox:")))
        Assert.Equal({"42|Multiple: CC:1111 CC:1111 |CC=10.00;CC=4.00;Cash=1.00;"}, SharedTestData.Rows("SELECT invoiceid, payment, MultiPayAmnts FROM Invoice"))
        Assert.Equal({"10|APPROVED", "4|APPROVED"}, SharedTestData.Rows("SELECT Amount, ErrorCode FROM CCTransactionLog"))
    End Sub

    ''' <summary>A gift card issued for 20.00 in Gift Cards pays the 15.00 sale at TENDER.</summary>
    <Fact>
    Public Sub ChargeItPro_GiftCardIssuedInGiftCards_PaysAtTender()
        NewCardSale("ChargeItPro", "INSERT INTO ChargeItPro (UserID, password, Setup) VALUES ('gift1', 'pw1', '127.0.0.1')")
        Press(Of RM.ChargeItPro)("Button6")
        Press(Of RM.ChargeItPro)("Button22", Function() SharedTestData.Rows("SELECT 1 FROM CCTransactionLog").Count > 0)
        GiftCards("20.00")
        Press(Of RM.ChargeItPro)("Button8")
        Tender()
        Assert.Equal({"ChargeItPro.Button6", "ChargeItPro.Button22", "ChargeItPro.Button8"}, Seen.Where(Function(s) Not s.StartsWith("MsgBox:")))
        Assert.Contains(Seen, Function(s) s.StartsWith("MsgBox:GiftSale:APPROVED") AndAlso s.EndsWith("Balance: 5.00"))
        Assert.Matches("^42\|CC:\*\*\*\*5678 Approval:\d{6} UniqueTransID:CIP\d{16}$", SharedTestData.Rows("SELECT invoiceid, payment FROM Invoice").Single())
        Assert.Equal({"GiftAddValue|20.00|APPROVED", "GiftSale|15.00|APPROVED"}, SharedTestData.Rows("SELECT TransactionType, Amount, ErrorCode FROM CCTransactionLog"))
    End Sub

    ''' <summary>A gift card issued for 20.00 in Gift Cards pays the 15.00 sale at TENDER.</summary>
    <Fact>
    Public Sub Mercury2_GiftCardIssuedInGiftCards_PaysAtTender()
        NewCardSale("Mercury2", "INSERT INTO MercuryPay2 (TerminalID, TerminalSerial, ApiKey, ApiPassword) VALUES ('G100', 'SN555', 'key1', 'pw1')")
        Press(Of RM.MercuryPay2)("Button1")
        Press(Of RM.MercuryPay2)("Button22", Function() SharedTestData.Rows("SELECT 1 FROM CCTransactionLog").Count > 0)
        GiftCards("20.00")
        Press(Of RM.MercuryPay2)("Button8")
        Tender()
        Assert.Equal({"MercuryPay2.Button1", "MercuryPay2.Button22", "MercuryPay2.Button8"}, Seen.Where(Function(s) Not s.StartsWith("MsgBox:")))
        Assert.Contains(Seen, Function(s) s.StartsWith("MsgBox:Approved:TranCode: GiftSale") AndAlso s.Contains("Balance: 5.00"))
        Assert.Matches("^42\|CC:\*\*\*\*5678 Auth:\d{6} Ref#:\d{16}$", SharedTestData.Rows("SELECT invoiceid, payment FROM Invoice").Single())
        Assert.Equal({"GiftIssue|20.00|Approved", "GiftSale|15.00|Approved"}, SharedTestData.Rows("SELECT TransactionType, Amount, ErrorCode FROM CCTransactionLog"))
    End Sub

    ''' <summary>MerchantWARE's terminal path (Genius): the request goes to CayGen beside the program.</summary>
    <Fact>
    Public Sub MerchantWare_TerminalSaleFromTender_WritesTheInvoiceAndTheLog()
        NewCardSale("MerchantWARE", "INSERT INTO MerchantWare (SiteID, AccountName, ForcedDuplicates, Key1, Genius, IPAddress, TerminalID) VALUES ('SITE9', 'Shop', 0, 'KEY9', 1, '127.0.0.1', 'none')")
        Press(Of RM.MerchantWARE)("Button19")
        Tender()
        Assert.Equal("MerchantWARE.Button19", Seen(0))
        Dim invoice = SharedTestData.Rows("SELECT invoiceid, payment FROM Invoice")
        Assert.Single(invoice)
        Assert.Matches("^42\|CC:\*\*\*\*1111 AuthCode:\d{6} RefNum:\d{10}$", invoice(0))
        Assert.Single(SharedTestData.Rows("SELECT * FROM CCTransactionLog"))
    End Sub

    ''' <summary>Remove with a mistyped password deletes no PCCharge account, so it stays in the list.</summary>
    <Fact>
    Public Sub PCCharge_RemoveWithWrongPassword_KeepsTheAccountListed()
        SharedTestData.MakeDatabase()
        SharedTestData.Run("INSERT INTO PCCharge (UserID, password, IPaddress, port, processor, MerchantNum, swipetimeout, usbdevice, activated) VALUES ('shop1', 'pw1', '127.0.0.1', '31419', 'FDC', '4455667788', '120', '', '')")
        RM.Module1.Refund = True
        Using f As New RM.PCCharge()
            f.Show()
            f.TextBox1.Text = "pw2"
            SharedTestData.Click(f.Command18)
            Assert.Contains("shop1", f.Combo1.Items.Cast(Of String)())
        End Using
        Assert.Equal({"shop1"}, SharedTestData.Rows("SELECT UserID FROM PCCharge"))
    End Sub

    ''' <summary>Remove with a mistyped password deletes no Mercury account: it says so and keeps it listed.</summary>
    <Fact>
    Public Sub Mercury_RemoveWithWrongPassword_SaysSoAndKeepsTheAccountListed()
        SharedTestData.MakeDatabase()
        SharedTestData.Run("INSERT INTO MercuryPay (UserID, Password, MerchantID, SecureDevice, PADType, COMPort, NETePayHost, GIFTePayHost) VALUES ('shop1', 'pw1', 'MID7', 'EMV_VX805', 'VX805', '1', 'localhost', 'localhost')")
        RM.Module1.Refund = True
        Using f As New RM.MercuryPay()
            f.Show()
            f.TextBox1.Text = "pw2"
            Assert.Equal({"Error"}, SharedTestData.DialogsShownBy(Sub() SharedTestData.Click(f.Button3)))
            Assert.Contains("shop1", f.Combo1.Items.Cast(Of String)())
        End Using
        Assert.Equal({"shop1"}, SharedTestData.Rows("SELECT UserID FROM MercuryPay"))
    End Sub

    ''' <summary>Setup > Credit Card Processing Setup: the choice is kept in Setup and in CCProcessing.</summary>
    <Fact>
    Public Sub ChangeProcessor_FromTheSetupMenu_SavesTheChoice()
        NewCardSale("none")
        Dim main = RM.My.MyProject.Forms.Form1
        GetType(RM.Form1).GetMethod("CreditCardProcessingSetupToolStripMenuItem_Click", BindingFlags.Instance Or BindingFlags.NonPublic).Invoke(main, {Nothing, EventArgs.Empty})
        Dim f = RM.My.MyProject.Forms.ChangeProcessor
        Assert.True(f.Button1.Visible)
        Assert.False(f.Button17.Visible Or f.Button18.Visible)
        f.Combo1.SelectedItem = "Mercury2"
        Deadline = Date.Now.AddSeconds(30)
        Clock.Start()
        f.Button1.PerformClick()
        Clock.Stop()
        Assert.Equal("Mercury2", RM.Module1.CCProcessing)
        Assert.Equal({"Mercury2"}, SharedTestData.Rows("SELECT CCProcessing FROM Setup"))
    End Sub

End Class
