Imports Microsoft.VisualBasic.Compatibility.VB6

Partial Friend Class Form13
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Builds the whole report in one pass: it validates registers and dates, reads the matching
    ''' invoices in time order, and tallies how many card, cheque and cash payments there are. It
    ''' then prices each invoice line by line, splitting out both taxes and the untaxed items. It
    ''' adds each invoice's lines to the card, cheque or cash total, sorts the three parallel lists
    ''' by invoice number, and finally sums refunds whose invoices are not in the list.
    ''' </summary>
    Private Sub Button3_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Button3.Click
        ' Timer1 stays off while the report runs and is switched back on at the end of every
        ' branch below.
        Timer1.Enabled = False
        ' The three Count variables are the next free column in their explained arrays. Because
        ' they start at zero and the arrays are cut back to one column just below, each run
        ' rewrites those arrays from column 0.
        Dim i(3), k(3) As String : Dim Tax1Count, Tax2Count, NonTaxedCount, LineCount, ChkSum, CCSum, CashSum, LastIndex As Integer
        ' ReDim Preserve can only resize the last dimension, which is why these arrays are laid
        ' out as (field, row). Cutting back to one cleared column leaves a single blank row if
        ' this run adds nothing.
        If Not RefundsExplainedArray Is Nothing Then Array.Clear(RefundsExplainedArray, 0, RefundsExplainedArray.Length) : ReDim Preserve RefundsExplainedArray(1, 0) 'need clean-up for reuse
        If Not Tax1ExplainedArray Is Nothing Then Array.Clear(Tax1ExplainedArray, 0, Tax1ExplainedArray.Length) : ReDim Preserve Tax1ExplainedArray(3, 0) 'need clean-up for reuse
        If Not Tax2ExplainedArray Is Nothing Then Array.Clear(Tax2ExplainedArray, 0, Tax2ExplainedArray.Length) : ReDim Preserve Tax2ExplainedArray(3, 0) 'need clean-up for reuse
        If Not NonTaxedExplainedArray Is Nothing Then Array.Clear(NonTaxedExplainedArray, 0, NonTaxedExplainedArray.Length) : ReDim Preserve NonTaxedExplainedArray(2, 0) 'need clean-up for reuse
        ' Nudging the button down one pixel, pausing briefly and moving it back gives a visual
        ' press effect before the work starts.
        Button3.Top = Button3.Top + 1
        Dim j, l, r, u, v As Integer, CashInvoices() As Integer, Tax1, Tax1Insertion, Tax2, Tax2Insertion As Single, CashTax1, CashTax2 As Single, CheckInvoices() As Integer, PaymentFound, IsListed As Boolean, CardLines, CheckLines, CashLines As Integer, GroupFound As Boolean, TaxLessTotal, NonTaxedTotal, RefundsRemoved As Single, CardInvoices() As Integer, CashTotal, InvoiceTax1, InvoiceTax2 As Single, CardTax1, CardTax2 As Single, n As Integer, TaxGroups(,) As String, InvoiceTotal, CheckTotal, CardTotal As Single, myconnect As SQLite.SQLiteConnection, myreader As SQLite.SQLiteDataReader, Command As SQLite.SQLiteCommand, RefundRow As Integer : Pause(0.04) : Button3.Top = Button3.Top - 1
        Me.Cursor = Windows.Forms.Cursors.WaitCursor
        Label15.Text = "CHARGES:" : Label16.Text = "CHECKS:" : List1.Items.Clear() : List2.Items.Clear() : List3.Items.Clear() : Text2.Text = "" : Text3.Text = "" : Text4.Text = "" : Text5.Text = "" : Text9.Text = "" : Text10.Text = "" : Text11.Text = ""
        If Text7.Visible = True Then Text7.Text = ""
        ' gt is the running grand total. NonTaxedTotal, CashTotal, CardTotal and CheckTotal are locals, so they start at
        ' zero on each click.
        Text8.Text = "" : TaxLessTotal = 0 : gt = 0
        If ListBox1.Items.Count > 0 Then
            If IsDate(Trim(Text6.Text)) = True And IsDate(Trim(Text1.Text)) = True Then 'if there are dates in the date text input boxes
                Dim ReportsDateFrom, ReportsDateTo As Date
                ' Assigning the trimmed text to a Date parses it with the current culture. The
                ' fixed-format strings built below then no longer depend on how the user typed the
                ' date.
                ReportsDateFrom = Trim(Text6.Text) : ReportsDateTo = Trim(Text1.Text) 'turn it to date because of bug when user chooses mm/dd/yyyy but expects dd/mm/yyyy
                Dim FromTimeAndDate, UntilTimeAndDate, incase As String
                ' TimeValue keeps only the time of day from the picker. The result looks like
                ' "yyyy-MM-dd HH:mm:ss", matching the DateAndTime column built in the query.
                FromTimeAndDate = ReportsDateFrom.ToString("yyyy-MM-dd") + " " + TimeValue(DateTimePicker1.Value).ToString("HH:mm:ss")
                UntilTimeAndDate = ReportsDateTo.ToString("yyyy-MM-dd") + " " + TimeValue(DateTimePicker2.Value).ToString("HH:mm:ss")
                ' Both values are fixed-width with the largest unit first, so comparing them as
                ' strings also orders them in time. A range whose start equals its end goes to the
                ' message branch.
                If FromTimeAndDate < UntilTimeAndDate Then
                    For q = 0 To ListBox1.Items.Count - 1
                        If q = 0 Then
                            incase = "@reg" & q
                        Else
                            incase = incase + ",@reg" & q
                        End If
                    Next q
                    SQLConnectionString = "Data Source=" + dbpath + ";Password=rm321"
                    ' DateAndTime joins the first ten characters of Date with Time from character
                    ' 12 onward, giving the same shape as the bounds. BETWEEN is inclusive at both
                    ' ends. Ordering by DateAndTime puts List1 and List3 in time order.
                    myconnect = New SQLite.SQLiteConnection(SQLConnectionString) : Command = New SQLite.SQLiteCommand("SELECT InvoiceID,(SUBSTR(Date, 1,10) || ' ' || SUBSTR(Time, 12)) AS DateAndTime,SalesPerson,LocationOrSource,Payment,Refunded,MultiPayAmnts FROM invoice WHERE invoice.register IN (" + incase + ") AND DateAndTime BETWEEN @datetime1 and @datetime2 order by DateAndTime", myconnect) : For q = 0 To ListBox1.Items.Count - 1 : Command.Parameters.AddWithValue("@reg" & q, GetItemString(ListBox1, q)) : Next q : Command.Parameters.AddWithValue("@datetime1", FromTimeAndDate) : Command.Parameters.AddWithValue("@datetime2", UntilTimeAndDate) : myconnect.Open() : myreader = Command.ExecuteReader : List1.BeginUpdate() : List3.BeginUpdate()
                    Do While myreader.Read()
                        ' List1 gets the invoice id and List3 the readable date and time at the
                        ' same index; List2 gets the invoice total at that index later, so the
                        ' three lists stay parallel.
                        List1.Items.Add((myreader("invoiceid")).ToString) : List3.Items.Add(CDate((myreader("DateAndTime")).ToString).ToShortDateString + " - " + CDate((myreader("DateAndTime")).ToString).ToShortTimeString)
                        ' Refunded invoices are still listed, but only rows whose Refunded field
                        ' reads "False" count toward the payment tallies.
                        If (myreader("Refunded")).ToString = "False" Then
                            If Strings.Left((myreader("payment")).ToString, 2) = "CC" Then
                                CCSum = CCSum + 1
                            ElseIf Strings.Left((myreader("payment")).ToString, 3) = "CHK" Then
                                ChkSum = ChkSum + 1
                            ElseIf Strings.Left((myreader("payment")).ToString, 4) = "Cash" Then
                                CashSum = CashSum + 1
                            Else
                                ' Any other payment is read as a mixed payment from MultiPayAmnts,
                                ' split on ";" into parts such as "CC=10" or "Cash=5.25". Each
                                ' recognised part adds one to its count.
                                Dim xo() As String = Trim((myreader("MultiPayAmnts")).ToString).Split(";"c)
                                For q = LBound(xo) To UBound(xo) 'once to see if we want to save secend and/or third type of pay values here
                                    If Trim(xo(q)) <> "" Then
                                        If Strings.Left(Trim(xo(q)), 3) = "CC=" Then
                                            CCSum = CCSum + 1
                                        ElseIf Strings.Left(Trim(xo(q)), 4) = "Chk=" Then
                                            ChkSum = ChkSum + 1
                                        ElseIf Strings.Left(Trim(xo(q)), 5) = "Cash=" Then
                                            CashSum = CashSum + 1
                                        End If
                                    End If
                                Next q
                            End If
                        End If
                    Loop : List1.EndUpdate() : List3.EndUpdate() : myreader.Close()
                    If CCSum - 1 > -1 Then ReDim CardInvoices(CCSum - 1)
                    If ChkSum - 1 > -1 Then ReDim CheckInvoices(ChkSum - 1)
                    If CashSum - 1 > -1 Then ReDim CashInvoices(CashSum - 1)
                    ' The counters are zeroed so they can serve as fill positions while the same
                    ' command is run again for the second pass.
                    CCSum = 0 : ChkSum = 0 : CashSum = 0 : myreader.Close() : myreader = Command.ExecuteReader
                    Do While myreader.Read 'load payment MultiPayAmnts according to order
                        If (myreader("Refunded")).ToString = "False" Then
                            If Strings.Left((myreader("payment")).ToString, 2) = "CC" Then
                                ' Single-method invoices have their id stored in CardInvoices, CheckInvoices or CashInvoices in
                                ' query order. Each counter ends with the same value as in the
                                ' first pass.
                                CardInvoices(CCSum) = (myreader("invoiceid")).ToString : CCSum = CCSum + 1
                            ElseIf Strings.Left((myreader("payment")).ToString, 3) = "CHK" Then
                                CheckInvoices(ChkSum) = (myreader("invoiceid")).ToString : ChkSum = ChkSum + 1
                            ElseIf Strings.Left((myreader("payment")).ToString, 4) = "Cash" Then
                                CashInvoices(CashSum) = (myreader("invoiceid")).ToString : CashSum = CashSum + 1
                            Else
                                Dim xo() As String = Trim((myreader("MultiPayAmnts")).ToString).Split(";"c)
                                For q = LBound(xo) To UBound(xo)
                                    If Trim(xo(q)) <> "" Then
                                        If Strings.Left(Trim(xo(q)), 3) = "CC=" Then
                                            ' Mixed-payment amounts go straight into CardTotal (card), CheckTotal
                                            ' (cheque) or CashTotal (cash), using the text after the
                                            ' prefix. For example, "Cash=5.25" has length 9;
                                            ' removing 5 characters leaves "5.25", which is added
                                            ' to CashTotal.
                                            CCSum = CCSum + 1 : CardTotal = FormatNumber(CSng(CardTotal + CDbl(Strings.Right(Trim(xo(q)), Len(Trim(xo(q))) - 3))), Decimals1)
                                        ElseIf Strings.Left(Trim(xo(q)), 4) = "Chk=" Then
                                            ChkSum = ChkSum + 1 : CheckTotal = FormatNumber(CSng(CheckTotal + CDbl(Strings.Right(Trim(xo(q)), Len(Trim(xo(q))) - 4))), Decimals1)
                                        ElseIf Strings.Left(Trim(xo(q)), 5) = "Cash=" Then
                                            CashSum = CashSum + 1 : CashTotal = FormatNumber(CSng(CashTotal + CDbl(Strings.Right(Trim(xo(q)), Len(Trim(xo(q))) - 5))), Decimals1)
                                        End If
                                    End If
                                Next q
                            End If
                        End If
                    Loop : myreader.Close() : myconnect.Close()
                    ' For example, three card payments show as "3 CHARGES:".
                    Label15.Text = CCSum & " " & Label15.Text : Label16.Text = ChkSum & " " & Label16.Text
                    List2.BeginUpdate() 'already sorted above because of reading invoices based on time added or based on sorted datetime (invoiceid)!
                    For j = 0 To List1.Items.Count - 1
                        ' Each invoice gets its own connection and line-item query. InvoiceTotal
                        ' collects this invoice's total, while InvoiceTax1 and InvoiceTax2 collect its tax1 and
                        ' tax2, all reset here.
                        InvoiceTotal = 0 : InvoiceTax1 = 0 : InvoiceTax2 = 0 : SQLConnectionString = "Data Source=" + dbpath + ";Password=rm321" : myconnect = New SQLite.SQLiteConnection(SQLConnectionString) : Command = New SQLite.SQLiteCommand("SELECT invoice.[Date] as invoice_date, [cross].lineID as line_id, [cross].price as cross_price, [cross].tax as cross_tax, [cross].tax2 as cross_tax2, [cross].invoiceID as cross_invoiceid FROM invoice,[cross] WHERE invoice.invoiceid=[cross].invoiceid and [cross].invoiceid= @invoiceID order by invoice.[Date]", myconnect)
                        Command.Parameters.AddWithValue("@invoiceID", GetItemString(List1, j)) : myconnect.Open() : myreader = Command.ExecuteReader
                        Do While myreader.Read()
                            ' The invoice total is rounded to Decimals1 places after every line,
                            ' not once at the end.
                            InvoiceTotal = FormatNumber(CSng(InvoiceTotal + CDbl((myreader("cross_price")).ToString)), Decimals1)
                            ' Only a line with both rates at zero counts as untaxed. It is
                            ' recorded as invoice id, line id and price.
                            If CDbl((myreader("cross_tax")).ToString) = 0 And CDbl((myreader("cross_tax2")).ToString) = 0 Then 'tax free items
                                NonTaxedTotal = FormatNumber(CSng(NonTaxedTotal + CDbl((myreader("cross_price")).ToString)), Decimals1)
                                ReDim Preserve NonTaxedExplainedArray(2, NonTaxedCount)
                                NonTaxedExplainedArray(0, NonTaxedCount) = GetItemString(List1, j)
                                NonTaxedExplainedArray(1, NonTaxedCount) = (myreader("line_id")).ToString
                                NonTaxedExplainedArray(2, NonTaxedCount) = FormatNumber((myreader("cross_price")).ToString, Decimals1)
                                NonTaxedCount = NonTaxedCount + 1
                            End If
                            LineCount = LineCount + 1
                            ' Any nonzero tax1 rate, including a negative one, is recorded. The
                            ' tax2 block below records only rates above zero.
                            If CDbl((myreader("cross_tax")).ToString) <> 0 Then 'in split line items below this handles all other tax1 items not nontaxitems according to previous if part of the do loop
                                ReDim Preserve Tax1ExplainedArray(3, Tax1Count)
                                Tax1ExplainedArray(0, Tax1Count) = GetItemString(List1, j)
                                Tax1ExplainedArray(1, Tax1Count) = (myreader("line_id")).ToString
                                Tax1ExplainedArray(2, Tax1Count) = FormatNumber((myreader("cross_price")).ToString, Decimals1)
                                Tax1ExplainedArray(3, Tax1Count) = (myreader("cross_tax")).ToString
                                Tax1Count = Tax1Count + 1
                            End If
                            If CDbl((myreader("cross_tax2")).ToString) > 0 Then
                                ReDim Preserve Tax2ExplainedArray(3, Tax2Count)
                                Tax2ExplainedArray(0, Tax2Count) = GetItemString(List1, j)
                                Tax2ExplainedArray(1, Tax2Count) = (myreader("line_id")).ToString
                                Tax2ExplainedArray(2, Tax2Count) = FormatNumber((myreader("cross_price")).ToString, Decimals1)
                                Tax2ExplainedArray(3, Tax2Count) = (myreader("cross_tax2")).ToString
                                Tax2Count = Tax2Count + 1
                            End If
                        Loop : myreader.Close()
                        u = 0 : If LineCount > 0 Then
                            ' The same lines are read again and grouped by their (tax1, tax2)
                            ' pair, with prices summed and u counting the groups. For example,
                            ' lines (5,0,10), (5,0,4) and (0,8,3) give rows (5,0,14) and (0,8,3),
                            ' with u = 2.
                            u = 0 : GroupFound = False : ReDim TaxGroups(LineCount - 1, 2) : myreader = Command.ExecuteReader
                            Do While myreader.Read()
                                If u = 0 Then
                                    TaxGroups(0, 0) = (myreader("cross_tax")).ToString 'tax1
                                    TaxGroups(0, 1) = (myreader("cross_tax2")).ToString 'tax2
                                    TaxGroups(0, 2) = FormatNumber((myreader("cross_price")).ToString, Decimals1) 'price
                                    u = u + 1
                                Else
                                    For n = u To 0 Step -1
                                        ' Rates are compared as trimmed strings, so "5" and "5.0"
                                        ' form separate groups.
                                        If Trim((myreader("cross_tax")).ToString) = Trim(TaxGroups(n, 0)) And Trim((myreader("cross_tax2")).ToString) = Trim(TaxGroups(n, 1)) Then TaxGroups(n, 2) = FormatNumber(CDbl(TaxGroups(n, 2)) + CDbl((myreader("cross_price")).ToString), Decimals1) : GroupFound = True
                                    Next n
                                    ' On a match, u is lowered here and raised again below, so it
                                    ' is unchanged. Otherwise the line opens a new group at row u.
                                    If GroupFound = True Then u = u - 1 Else TaxGroups(u, 0) = (myreader("cross_tax")).ToString : TaxGroups(u, 1) = (myreader("cross_tax2")).ToString : TaxGroups(u, 2) = FormatNumber((myreader("cross_price")).ToString, Decimals1)
                                    GroupFound = False : u = u + 1
                                End If
                            Loop : myreader.Close()
                        End If
                        ' When PostTaxInsertion is on, prices exclude tax, so each group's tax is
                        ' price times rate divided by 100, rounded per group. For example, 14.00
                        ' at tax1 5 gives 0.70, and the tax is then added to the invoice total.
                        If PostTaxInsertion = True Then
                            For n = 0 To u - 1
                                If TaxGroups(n, 2) >= 0 Then
                                    InvoiceTax1 = InvoiceTax1 + FormatNumber(TaxGroups(n, 2) * TaxGroups(n, 0) / 100, Decimals1)
                                    InvoiceTax2 = InvoiceTax2 + FormatNumber(TaxGroups(n, 2) * TaxGroups(n, 1) / 100, Decimals1)
                                Else
                                    ' For a negative group sum the rates are negated before
                                    ' multiplying. For example, -10.00 at tax1 5 gives -10 × -5 /
                                    ' 100 = 0.50.
                                    InvoiceTax1 = InvoiceTax1 + FormatNumber(TaxGroups(n, 2) * (-1 * TaxGroups(n, 0)) / 100, Decimals1)
                                    InvoiceTax2 = InvoiceTax2 + FormatNumber(TaxGroups(n, 2) * (-1 * TaxGroups(n, 1)) / 100, Decimals1)
                                End If
                            Next n : InvoiceTax1 = CSng(FormatNumber(InvoiceTax1, Decimals1)) : InvoiceTax2 = CSng(FormatNumber(InvoiceTax2, Decimals1)) : InvoiceTotal = CSng(FormatNumber(InvoiceTotal + InvoiceTax1 + InvoiceTax2, Decimals1))
                        Else
                            ' Otherwise prices already include tax, so tax is taken back out and
                            ' the invoice total is left as it is.
                            For n = 0 To u - 1
                                If TaxCodependent = True Then
                                    If TaxGroups(n, 2) >= 0 Then 'excludes refunds
                                        ' When TaxCodependent is set, tax2 sits on top of a
                                        ' tax1-inclusive amount. For example, 113.40 with tax2 8
                                        ' and tax1 5: 113.40 / 1.08 = 105, so InvoiceTax2 gains 8.40; then
                                        ' 105 − 105 / 1.05 gives InvoiceTax1 5.00.
                                        InvoiceTax2 = InvoiceTax2 + FormatNumber(TaxGroups(n, 2) - (TaxGroups(n, 2) / (1 + ((TaxGroups(n, 1) / 100)))), Decimals1)
                                        InvoiceTax1 = InvoiceTax1 + FormatNumber(TaxGroups(n, 2) / (1 + (TaxGroups(n, 1) / 100)) - (TaxGroups(n, 2) / (1 + (TaxGroups(n, 1) / 100))) / (1 + (TaxGroups(n, 0) / 100)), Decimals1)
                                    Else 'this is ONLY for Refunds
                                        InvoiceTax2 = InvoiceTax2 + FormatNumber(TaxGroups(n, 2) - (TaxGroups(n, 2) / (1 + (-1 * TaxGroups(n, 1) / 100))), Decimals1)
                                        InvoiceTax1 = InvoiceTax1 + FormatNumber(TaxGroups(n, 2) / (1 + (-1 * TaxGroups(n, 1) / 100)) - (TaxGroups(n, 2) / (1 + (-1 * TaxGroups(n, 1) / 100))) / (1 + (-1 * TaxGroups(n, 0) / 100)), Decimals1)
                                    End If
                                Else
                                    If TaxGroups(n, 2) >= 0 Then
                                        ' Without TaxCodependent, both rates share one base. For
                                        ' example, 113.00 with rates 5 and 8: the base is 113 /
                                        ' 1.13 = 100, so InvoiceTax1 gains 5.00 and InvoiceTax2 gains 8.00.
                                        InvoiceTax1 = InvoiceTax1 + FormatNumber(TaxGroups(n, 2) / (1 + (Val(TaxGroups(n, 0)) + Val(TaxGroups(n, 1))) / 100) * TaxGroups(n, 0) / 100, Decimals1)
                                        InvoiceTax2 = InvoiceTax2 + FormatNumber(TaxGroups(n, 2) / (1 + (Val(TaxGroups(n, 0)) + Val(TaxGroups(n, 1))) / 100) * TaxGroups(n, 1) / 100, Decimals1)
                                    Else 'this handles refunds
                                        ' The negative-sum case uses the negated rates in both the
                                        ' base and the share.
                                        InvoiceTax1 = InvoiceTax1 + FormatNumber(TaxGroups(n, 2) / (1 + (Val(CStr(-1 * TaxGroups(n, 0))) + Val(CStr(-1 * TaxGroups(n, 1)))) / 100) * (-1 * TaxGroups(n, 0)) / 100, Decimals1)
                                        InvoiceTax2 = InvoiceTax2 + FormatNumber(TaxGroups(n, 2) / (1 + (Val(CStr(-1 * TaxGroups(n, 0))) + Val(CStr(-1 * TaxGroups(n, 1)))) / 100) * (-1 * TaxGroups(n, 1)) / 100, Decimals1)
                                    End If
                                End If
                            Next n : InvoiceTax1 = CSng(FormatNumber(InvoiceTax1, Decimals1)) : InvoiceTax2 = CSng(FormatNumber(InvoiceTax2, Decimals1))
                        End If
                        ' CardLines will count this invoice's lines that belong to a single-card invoice.
                        LineCount = 0 : CardLines = 0
                        If CCSum > 0 Then
                            myreader = Command.ExecuteReader : Do While myreader.Read()
                                For r = 0 To CCSum - 1
                                    ' Each matching line adds its price to CardTotal and sets
                                    ' PaymentFound, which skips the cheque and cash checks for
                                    ' this invoice.
                                    If CardInvoices(r) = (myreader("cross_invoiceID")).ToString Then PaymentFound = True : CardLines = CardLines + 1 : CardTotal = FormatNumber(CSng(CardTotal + CDbl((myreader("cross_price")).ToString)), Decimals1)
                                Next r
                            Loop : myreader.Close()
                        End If
                        If CardLines > 0 Then
                            u = 0 : GroupFound = False : ReDim TaxGroups(CardLines - 1, 2) : myreader = Command.ExecuteReader : Do While myreader.Read() 'invoice lookup arrangement begins here below
                                For r = 0 To CCSum - 1
                                    If CardInvoices(r) = (myreader("cross_invoiceID")).ToString Then
                                        If u = 0 Then
                                            TaxGroups(0, 0) = (myreader("cross_tax")).ToString 'tax1
                                            TaxGroups(0, 1) = (myreader("cross_tax2")).ToString 'tax2
                                            TaxGroups(0, 2) = FormatNumber((myreader("cross_price")).ToString, Decimals1) 'price
                                            u = u + 1
                                        Else
                                            For n = u To 0 Step -1
                                                If Trim((myreader("cross_tax")).ToString) = Trim(TaxGroups(n, 0)) And Trim((myreader("cross_tax2")).ToString) = Trim(TaxGroups(n, 1)) Then TaxGroups(n, 2) = FormatNumber(CDbl(TaxGroups(n, 2)) + CDbl((myreader("cross_price")).ToString), Decimals1) : GroupFound = True
                                            Next n
                                            If GroupFound = True Then u = u - 1 Else TaxGroups(u, 0) = (myreader("cross_tax")).ToString : TaxGroups(u, 1) = (myreader("cross_tax2")).ToString : TaxGroups(u, 2) = FormatNumber((myreader("cross_price")).ToString, Decimals1)
                                            GroupFound = False : u = u + 1
                                        End If
                                    End If
                                Next r
                            Loop : myreader.Close()
                        End If
                        If CardLines > 0 Then
                            ' Card tax is added to CardTotal only when prices exclude tax. With
                            ' tax-inclusive prices, the line prices already hold it.
                            CardTax1 = 0 : CardTax2 = 0 : If PostTaxInsertion = True Then
                                For n = 0 To u - 1
                                    If TaxGroups(n, 2) >= 0 Then 'checks for refunds and places them correctly within
                                        CardTax1 = CardTax1 + FormatNumber(TaxGroups(n, 2) * TaxGroups(n, 0) / 100, Decimals1)
                                        CardTax2 = CardTax2 + FormatNumber(TaxGroups(n, 2) * TaxGroups(n, 1) / 100, Decimals1)
                                    Else
                                        CardTax1 = CardTax1 + FormatNumber(TaxGroups(n, 2) * (-1 * TaxGroups(n, 0)) / 100, Decimals1)
                                        CardTax2 = CardTax2 + FormatNumber(TaxGroups(n, 2) * (-1 * TaxGroups(n, 1)) / 100, Decimals1)
                                    End If
                                Next n : CardTax1 = CSng(FormatNumber(CardTax1, Decimals1)) : CardTax2 = CSng(FormatNumber(CardTax2, Decimals1)) : CardTotal = CSng(FormatNumber(CardTotal + CardTax1 + CardTax2, Decimals1))
                            End If
                        End If
                        If PaymentFound = False Then
                            ' Cheque lines are checked only if the invoice was not found among the
                            ' card invoices. They follow the same count, group and tax steps,
                            ' feeding CheckTotal.
                            CheckLines = 0 : If ChkSum > 0 Then
                                myreader = Command.ExecuteReader : Do While myreader.Read()
                                    For r = 0 To ChkSum - 1
                                        If CheckInvoices(r) = (myreader("cross_invoiceID")).ToString Then PaymentFound = True : CheckLines = CheckLines + 1 : CheckTotal = FormatNumber(CSng(CheckTotal + CDbl((myreader("cross_price")).ToString)), Decimals1)
                                    Next r
                                Loop : myreader.Close()
                            End If
                            If CheckLines > 0 Then
                                u = 0 : GroupFound = False : ReDim TaxGroups(CheckLines - 1, 2) : myreader = Command.ExecuteReader : Do While myreader.Read()
                                    For r = 0 To ChkSum - 1
                                        If CheckInvoices(r) = (myreader("cross_invoiceID")).ToString Then
                                            If u = 0 Then
                                                TaxGroups(0, 0) = (myreader("cross_tax")).ToString 'tax1
                                                TaxGroups(0, 1) = (myreader("cross_tax2")).ToString 'tax2
                                                TaxGroups(0, 2) = FormatNumber((myreader("cross_price")).ToString, Decimals1) 'price
                                                u = u + 1
                                            Else
                                                For n = u To 0 Step -1
                                                    If Trim((myreader("cross_tax")).ToString) = Trim(TaxGroups(n, 0)) And Trim((myreader("cross_tax2")).ToString) = Trim(TaxGroups(n, 1)) Then TaxGroups(n, 2) = FormatNumber(CDbl(TaxGroups(n, 2)) + CDbl((myreader("cross_price")).ToString), Decimals1) : GroupFound = True
                                                Next n
                                                If GroupFound = True Then u = u - 1 Else TaxGroups(u, 0) = (myreader("cross_tax")).ToString : TaxGroups(u, 1) = (myreader("cross_tax2")).ToString : TaxGroups(u, 2) = FormatNumber((myreader("cross_price")).ToString, Decimals1)
                                                GroupFound = False : u = u + 1
                                            End If
                                        End If
                                    Next r
                                Loop : myreader.Close()
                            End If
                            If CheckLines > 0 Then
                                Tax1 = 0 : Tax2 = 0 : If PostTaxInsertion = True Then
                                    For n = 0 To u - 1
                                        If TaxGroups(n, 2) >= 0 Then
                                            Tax1 = Tax1 + FormatNumber(TaxGroups(n, 2) * TaxGroups(n, 0) / 100, Decimals1)
                                            Tax2 = Tax2 + FormatNumber(TaxGroups(n, 2) * TaxGroups(n, 1) / 100, Decimals1)
                                        Else
                                            Tax1 = Tax1 + FormatNumber(TaxGroups(n, 2) * (-1 * TaxGroups(n, 0)) / 100, Decimals1)
                                            Tax2 = Tax2 + FormatNumber(TaxGroups(n, 2) * (-1 * TaxGroups(n, 1)) / 100, Decimals1)
                                        End If
                                    Next n : Tax1 = CSng(FormatNumber(Tax1, Decimals1)) : Tax2 = CSng(FormatNumber(Tax2, Decimals1)) : CheckTotal = CSng(FormatNumber(CheckTotal + Tax1 + Tax2, Decimals1))
                                End If
                            End If
                        End If
                        If PaymentFound = False Then 'if none of the above below exist
                            ' Cash is checked last, only if neither card nor cheque matched, and
                            ' feeds CashTotal.
                            CashLines = 0 : If CashSum > 0 Then
                                myreader = Command.ExecuteReader : Do While myreader.Read()
                                    For r = 0 To CashSum - 1
                                        If CashInvoices(r) = (myreader("cross_invoiceID")).ToString Then PaymentFound = True : CashLines = CashLines + 1 : CashTotal = FormatNumber(CashTotal + CSng((myreader("cross_price")).ToString), Decimals1)
                                    Next r
                                Loop : myreader.Close()
                            End If
                            If CashLines > 0 Then
                                u = 0 : GroupFound = False : ReDim TaxGroups(CashLines - 1, 2) : myreader = Command.ExecuteReader : Do While myreader.Read()
                                    For r = 0 To CashSum - 1
                                        If CashInvoices(r) = (myreader("cross_invoiceID")).ToString Then
                                            If u = 0 Then
                                                TaxGroups(0, 0) = (myreader("cross_tax")).ToString 'tax1
                                                TaxGroups(0, 1) = (myreader("cross_tax2")).ToString 'tax2
                                                TaxGroups(0, 2) = FormatNumber((myreader("cross_price")).ToString, Decimals1) 'price
                                                u = u + 1
                                            Else
                                                For n = u To 0 Step -1
                                                    If Trim((myreader("cross_tax")).ToString) = Trim(TaxGroups(n, 0)) And Trim((myreader("cross_tax2")).ToString) = Trim(TaxGroups(n, 1)) Then TaxGroups(n, 2) = FormatNumber(CDbl(TaxGroups(n, 2)) + CDbl((myreader("cross_price")).ToString), Decimals1) : GroupFound = True
                                                Next n
                                                If GroupFound = True Then u = u - 1 Else TaxGroups(u, 0) = (myreader("cross_tax")).ToString : TaxGroups(u, 1) = (myreader("cross_tax2")).ToString : TaxGroups(u, 2) = FormatNumber((myreader("cross_price")).ToString, Decimals1)
                                                GroupFound = False : u = u + 1
                                            End If
                                        End If
                                    Next r
                                Loop : myreader.Close()
                            End If
                            If CashLines > 0 Then
                                ' Here CashTax1 and CashTax2 hold the tax1 and tax2 of
                                ' this invoice's cash lines, which are added to CashTotal when prices
                                ' exclude tax.
                                CashTax1 = 0 : CashTax2 = 0
                                If PostTaxInsertion = True Then
                                    For n = 0 To u - 1
                                        If TaxGroups(n, 2) >= 0 Then
                                            CashTax1 = CashTax1 + FormatNumber(TaxGroups(n, 2) * TaxGroups(n, 0) / 100, Decimals1)
                                            CashTax2 = CashTax2 + FormatNumber(TaxGroups(n, 2) * TaxGroups(n, 1) / 100, Decimals1)
                                        Else
                                            CashTax1 = CashTax1 + FormatNumber(TaxGroups(n, 2) * (-1 * TaxGroups(n, 0)) / 100, Decimals1)
                                            CashTax2 = CashTax2 + FormatNumber(TaxGroups(n, 2) * (-1 * TaxGroups(n, 1)) / 100, Decimals1)
                                        End If
                                    Next n : CashTax1 = CSng(FormatNumber(CashTax1, Decimals1)) : CashTax2 = CSng(FormatNumber(CashTax2, Decimals1)) : CashTotal = CSng(FormatNumber(CashTotal + CashTax1 + CashTax2, Decimals1))
                                End If
                            End If
                        End If
                        ' PaymentFound is cleared for the next invoice. The invoice total goes
                        ' into List2 at the same index as List1, and the invoice's taxes are added
                        ' to the report totals.
                        PaymentFound = False : List2.Items.Add(FormatNumber(InvoiceTotal, Decimals1)) : Tax1Insertion = CSng(FormatNumber(Tax1Insertion + InvoiceTax1, Decimals1)) : Tax2Insertion = CSng(FormatNumber(Tax2Insertion + InvoiceTax2, Decimals1))
                        myreader.Close() : myconnect.Close()
                    Next j : List2.EndUpdate()
                    ' gt is the sum of all invoice totals. The taxed net is gt minus both taxes
                    ' minus untaxed items; for example, 127.40 − 5.70 − 8.00 − 3.00 = 110.70.
                    For j = 0 To List2.Items.Count - 1 : gt = CSng(FormatNumber(CSng(gt + CDbl(GetItemString(List2, j))), Decimals1)) : Next j : TaxLessTotal = CSng(FormatNumber(gt - Tax1Insertion - Tax2Insertion - NonTaxedTotal, Decimals1))
                    ' Text2 shows the grand total, Text3 tax1, Text4 the taxed net, Text5 untaxed
                    ' items, Text9 cash, Text10 card and Text11 cheque.
                    Text2.Text = FormatNumber(gt, Decimals1) : Text3.Text = FormatNumber(Tax1Insertion, Decimals1) : Text4.Text = FormatNumber(TaxLessTotal, Decimals1) : Text5.Text = FormatNumber(NonTaxedTotal, Decimals1) : Text9.Text = FormatNumber(CashTotal, Decimals1) : Text10.Text = FormatNumber(CardTotal, Decimals1) : Text11.Text = FormatNumber(CheckTotal, Decimals1)
                    If Text7.Visible = True Then Text7.Text = FormatNumber(Tax2Insertion, Decimals1) 'this is very important do not question next til.end
                    ' Selection sort of the three parallel lists by numeric invoice id, with rows
                    ' swapped at the same index in all three so they stay aligned. With zero or
                    ' one invoice the loop does not run.
                    LastIndex = List1.Items.Count - 1
                    For a = 0 To LastIndex - 1 : i(1) = GetItemString(List1, a) : i(2) = GetItemString(List2, a) : i(3) = GetItemString(List3, a) : l = a
                        ' i(1) holds the smallest id found so far and l its index. For example,
                        ' ids 12, 9, 15 give l = 1 on the first pass, and swapping gives 9, 12,
                        ' 15.
                        For j = a + 1 To LastIndex : v = CInt(i(1)) : r = CInt(GetItemString(List1, j))
                            If v > r Then i(1) = GetItemString(List1, j) : i(2) = GetItemString(List2, j) : i(3) = GetItemString(List3, j) : l = j
                        Next j
                        If l <> a Then
                            k(1) = GetItemString(List1, a) : k(2) = GetItemString(List2, a) : k(3) = GetItemString(List3, a)
                            SetItemString(List1, a, GetItemString(List1, l)) : SetItemString(List2, a, GetItemString(List2, l)) : SetItemString(List3, a, GetItemString(List3, l))
                            SetItemString(List1, l, k(1)) : SetItemString(List2, l, k(2)) : SetItemString(List3, l, k(3))
                        End If
                    Next a
                    ' Refunds are filtered by date alone. ToShortDateString drops the times chosen
                    ' in the pickers.
                    SQLConnectionString = "Data Source=" + dbpath + ";Password=rm321" : myconnect = New SQLite.SQLiteConnection(SQLConnectionString) : Command = New SQLite.SQLiteCommand("SELECT * FROM refunds WHERE Date BETWEEN @dt1 and @dt2 order by Date", myconnect) : Command.Parameters.AddWithValue("@dt1", CDate(ReportsDateFrom.ToShortDateString)) : Command.Parameters.AddWithValue("@dt2", CDate(ReportsDateTo.ToShortDateString)) : myconnect.Open() : RefundRow = 0 : myreader = Command.ExecuteReader
                    Do While myreader.Read()
                        IsListed = False
                        ' Each refund is checked against the listed invoices by id; the loop stops
                        ' at the first match.
                        For q = 0 To List1.Items.Count - 1
                            If GetItemString(List1, q) = (myreader("invoiceid")).ToString Then IsListed = True : Exit For
                        Next q
                        If IsListed = False Then
                            ' Only refunds whose invoice is not listed are summed and recorded as
                            ' invoice id and amount, with RefundRow as the next row.
                            RefundsRemoved = RefundsRemoved + CSng((myreader("Amount")).ToString)
                            ReDim Preserve RefundsExplainedArray(1, RefundRow)
                            RefundsExplainedArray(0, RefundRow) = (myreader("invoiceid")).ToString
                            RefundsExplainedArray(1, RefundRow) = FormatNumber((myreader("Amount")).ToString, Decimals1)
                            RefundRow = RefundRow + 1
                        End If
                    Loop : myreader.Close() : myconnect.Close()
                    ' The sum is shown negated; for example, refunds of 25 display as -25.00.
                    Text8.Text = FormatNumber((RefundsRemoved) * -1, Decimals1)
                Else
                    MsgBox("Please make sure ""from date"" is earlier or equal date than ""to date""" + vbCrLf + "Also make sure ""from time"" is earlier or equal time than ""to time""", MsgBoxStyle.Critical, "Error")
                End If
            Else
                ' Both date boxes are cleared and the "from" box gets focus, so the user can
                ' re-enter the range.
                Text6.Text = "" : Text1.Text = "" : Text6.Focus() : MsgBox("Please input proper dates in the date boxes", MsgBoxStyle.Critical, "Error")
            End If
        Else
            MsgBox("Please assign Registers that are to be included in this report!", MsgBoxStyle.Critical, "Error")
        End If
        Me.Cursor = Windows.Forms.Cursors.Default : Timer1.Enabled = True
    End Sub

End Class
