Imports System.Drawing.Printing
Imports System.Data.SQLite
Imports System.Data.OleDb
Imports System.IO.Ports
Imports System.Math
Imports System.Management


Partial Friend Class Form15
    Inherits System.Windows.Forms.Form

    Private Sub Button2_Click(sender As Object, e As EventArgs) Handles Button2.Click

        ' Nudges the button down one pixel, pauses briefly and moves it back, giving a pressed
        ' look before any work starts.
        Button2.Top = Button2.Top + 1


        Pause(0.04)

        Button2.Top = Button2.Top - 1

        ' The grid must already hold a found invoice. An empty grid skips everything and only
        ' shows the error at the end.
        If DataGridView1.RowCount > 0 Then
            If msgboxYN("Are you sure you want to refund ?", "Yes", "No", False) = "vbYes" Then

                ' These shared totals are reset on every refund. gt collects the pre-tax line
                ' prices, and tx and tx2 collect the recomputed taxes. RefundAmt is built from
                ' them later, then recorded and passed to the card dialogs.
                RefundAmt = 0
                tx = 0
                tx2 = 0
                gt = 0
                Dim printeroff As Boolean = False
                Dim Rec As Boolean
                ' k starts at 1 and means the refund may proceed. o counts the line pairs that
                ' show an earlier individual refund. m counts the invoice lines and starts at
                ' 0, so the counting pass below always runs.
                Dim i, j, k, l, m, n, o As Int16
                o = 0
                k = 1

                Dim receiptForm As Form6
                Dim lineid() As Int16
                Dim itemid() As String
                Dim price(), qty(), supply(), tax(), tax2(), priceGT(), taxGT(), tax2GT() As Single

                ' The setup query below is built from SQLConnectionString, SqlCommandString
                ' and TableString as they stand after OpenSetup. Only the current (first)
                ' setup row is read.
                OpenSetup()

                Dim con1 As New SQLiteConnection(SQLConnectionString)
                Dim cmd1 As New SQLiteCommand(SqlCommandString, con1)
                con1.Open()

                Dim reader1 As SQLiteDataReader
                reader1 = cmd1.ExecuteReader()

                Dim dataTable1 As DataTable
                dataTable1 = New DataTable(TableString)
                dataTable1.Load(reader1)
                BindingSource1.DataSource = dataTable1
                Dim rowV As System.Data.DataRowView

                rowV = BindingSource1.Current

                ' When printeroff is set, Rec is never read. When printing is on, the Printer
                ' column decides whether the receipt form is used.
                If rowV.Row("printeroff") Then
                    printeroff = True
                Else
                    If rowV.Row("Printer") Then
                        Rec = True
                    Else
                        Rec = False
                    End If
                End If

                ' The two tax names are read into shared fields before the reader and
                ' connection close, so later receipt code can label the taxes.
                taxname1 = rowV.Row("tax1")
                taxname2 = rowV.Row("tax2")
                reader1.Close()
                con1.Close()

                If Not printeroff Then
                    If Rec Then
                        receiptForm = Form6
                    End If
                End If

                ' The logo appears on the receipt only when a path is configured, the file
                ' exists and the receipt-logo setting is on. In every other case the image is
                ' hidden, so a logo left from an earlier receipt does not carry over.
                If logo <> "none" And FExists(logo) And ReceiptLogo Then
                    Form6.Image8.Visible = True
                    Dim oldLogo As Image = Form6.Image8.Image
                    Form6.Image8.Image = Image.FromFile(logo)
                    If oldLogo IsNot Nothing Then oldLogo.Dispose()
                Else
                    Form6.Image8.Visible = False
                End If


                ' The connection string is replaced with the invoice database. The later Open*
                ' helpers are called before each table is used again.
                SQLConnectionString = "Data Source=" & dbpath & ";Password=rm321"
                SqlCommandString = ("select [cross].lineid as LineID,[cross].itemid as ItemID,inventory.itemdescription as Description,[cross].qty as Qty,[cross].price as Price,[cross].tax as Tax,[cross].tax2 as Tax2 from invoice,[cross],customer,inventory where invoice.invoiceid=[cross].invoiceid and customer.customerid=[cross].customerid and inventory.itemid=[cross].itemid and invoice.invoiceid = @invoiceid order by [cross].lineid ")
                con1 = New SQLiteConnection(SQLConnectionString)
                cmd1 = New SQLiteCommand(SqlCommandString, con1)
                ' The invoice is looked up by the trimmed number typed in Text1. The refund
                ' rows written later are keyed by Text12 instead.
                cmd1.Parameters.AddWithValue("@invoiceid", Trim(Text1.Text))
                con1.Open()
                reader1 = cmd1.ExecuteReader()

                ' This first pass only counts the invoice's joined lines, so that every
                ' per-line array can be sized to exactly m elements.
                If m = 0 Then
                    While reader1.Read
                        m = m + 1
                    End While
                End If


                reader1.Close()
                con1.Close()
                ' With m lines, each array gets indexes 0 to m-1. An invoice with no joined
                ' lines gives empty arrays, and every later loop over them is skipped.
                ReDim lineid(m - 1)
                ReDim price(m - 1)
                ReDim qty(m - 1)
                ReDim itemid(m - 1)
                ReDim supply(m - 1)
                ReDim tax(m - 1)
                ReDim tax2(m - 1)
                ReDim priceGT(m - 1)
                ReDim taxGT(m - 1)
                ReDim tax2GT(m - 1)

                SQLConnectionString = "Data Source=" & dbpath & ";Password=rm321"
                ' This is the same join with the supply column added. It is ordered by lineid
                ' so that index j lines up across all the arrays.
                SqlCommandString = ("select [cross].supply as Supply,[cross].lineid as LineID,[cross].itemid as ItemID,inventory.itemdescription as Description,[cross].qty as Qty,[cross].price as Price,[cross].tax as Tax,[cross].tax2 as Tax2 from invoice,[cross],customer,inventory where invoice.invoiceid=[cross].invoiceid and customer.customerid=[cross].customerid and inventory.itemid=[cross].itemid and invoice.invoiceid = @invoiceid order by [cross].lineid ")
                con1 = New SQLiteConnection(SQLConnectionString)
                cmd1 = New SQLiteCommand(SqlCommandString, con1)
                cmd1.Parameters.AddWithValue("@invoiceid", Trim(Text1.Text))
                con1.Open()
                reader1 = cmd1.ExecuteReader()

                dataTable1 = New DataTable(TableString)
                dataTable1.Load(reader1)
                BindingSource1.DataSource = dataTable1
                rowV = BindingSource1.Current

                ' Rows are copied by walking the binding source with MoveNext. Each line's two
                ' taxes are rounded to Decimals1 before they are stored. gt sums only the raw
                ' prices.
                For j = 0 To (m - 1)
                    lineid(j) = rowV.Row("lineid")
                    price(j) = rowV.Row("price")
                    supply(j) = rowV.Row("supply")
                    qty(j) = rowV.Row("qty")
                    itemid(j) = rowV.Row("itemid")
                    tax(j) = FormatNumber(CSng(rowV.Row("tax")), Decimals1)
                    tax2(j) = FormatNumber(CSng(rowV.Row("tax2")), Decimals1)
                    gt = gt + price(j)

                    ' With post-tax insertion, a line's gross is its price plus both rounded
                    ' taxes. Otherwise it is the price alone. Only the sign of this gross is
                    ' tested later.
                    If PostTaxInsertion Then


                        priceGT(j) = priceGT(j) + rowV.Row("price") + FormatNumber(rowV.Row("tax"), Decimals1) + FormatNumber(rowV.Row("tax2"), Decimals1)
                    Else

                        priceGT(j) = priceGT(j) + rowV.Row("price")
                    End If

                    taxGT(j) = taxGT(j) + FormatNumber(CDbl(rowV.Row("tax")), Decimals1)
                    tax2GT(j) = tax2GT(j) + FormatNumber(CDbl(rowV.Row("tax2")), Decimals1)

                    BindingSource1.MoveNext()
                    rowV = BindingSource1.Current
                Next j
                reader1.Close()
                con1.Close()


                ' Every ordered pair of different lines is compared. A pair with the same item
                ' and quantity, where the second line's gross is negative, counts as an
                ' already reversed line. Example: item A qty 2 at 10 and item A qty 2 at -10
                ' gives o = 1, because only the pair whose second member is negative counts.
                For l = 0 To m - 1 ' check for duplicates
                    For n = 0 To m - 1
                        If l <> n Then

                            If itemid(l) = itemid(n) And qty(n) = qty(l) AndAlso priceGT(n) < 0 Then
                                o = o + 1
                            End If

                        End If
                    Next n
                Next l

                ' Any such pair blocks the whole-invoice refund, which then ends at the
                ' "already has some items refunded" message.
                If o > 0 Then
                    k = 0
                End If

                If k <> 0 Then
                    ' The grid is hidden while the invoice is rewritten.
                    DataGridView1.Visible = False


                    ' Reversal lines go into the table chosen by OpenCross, on one open
                    ' connection that is reused for every insert.
                    OpenCross()

                    con1 = New SQLiteConnection(SQLConnectionString)
                    cmd1 = New SQLiteCommand(SqlCommandString, con1)
                    con1.Open()

                    For j = 0 To (m - 1)

                        ' Each original line is copied with the same item, customer, quantity
                        ' and supply, but with price and both taxes negated, so each pair nets
                        ' to zero. New line ids continue after the originals. With m = 3, they
                        ' are 4, 5 and 6.
                        Dim com2 As New SQLiteCommand("INSERT INTO " & TableString & " (invoiceid,lineid,itemid,customerid,qty,supply,price,tax,tax2) VALUES (@invoiceid,@lineid,@itemid,@customerid,@qty,@supply,@price,@tax,@tax2)", con1)


                        com2.Parameters.AddWithValue("@invoiceid", Trim(Text12.Text))
                        com2.Parameters.AddWithValue("@lineid", m + j + 1)
                        com2.Parameters.AddWithValue("@itemid", itemid(j))
                        com2.Parameters.AddWithValue("@customerid", Text4.Text)
                        com2.Parameters.AddWithValue("@qty", qty(j))
                        com2.Parameters.AddWithValue("@supply", supply(j))
                        com2.Parameters.AddWithValue("@price", price(j) * -1)
                        com2.Parameters.AddWithValue("@tax", tax(j) * -1)
                        com2.Parameters.AddWithValue("@tax2", tax2(j) * -1)
                        com2.ExecuteNonQuery()
                    Next j

                    con1.Close()


                    '*up stock;
                    OpenInventory()

                    ' The inventory query is loaded into the binding source, but the restock
                    ' loop uses only its connection.
                    con1 = New SQLiteConnection(SQLConnectionString)
                    cmd1 = New SQLiteCommand(SqlCommandString, con1)
                    con1.Open()
                    reader1 = cmd1.ExecuteReader()

                    dataTable1 = New DataTable(TableString)
                    dataTable1.Load(reader1)
                    BindingSource1.DataSource = dataTable1
                    rowV = BindingSource1.Current

                    ' Each refunded quantity is added back to stock, matched by item id. Only
                    ' rows with dtq = 0 are changed. An item listed on two lines is restocked
                    ' twice, once for each line.
                    For j = 0 To (m - 1)
                        Dim com3 As New SQLiteCommand("UPDATE " & TableString & " SET stock = stock + @stock WHERE itemid = @itemid and dtq = @dtq", con1)
                        com3.Parameters.AddWithValue("@stock", qty(j))
                        com3.Parameters.AddWithValue("@itemid", itemid(j))
                        com3.Parameters.AddWithValue("@dtq", 0)
                        com3.ExecuteNonQuery()
                    Next j

                    reader1.Close()
                    con1.Close()

                    Dim z, u As Int16
                    Dim exists As Boolean
                    Dim itemscopy(,) As String

                    ' The lines are grouped by their (tax, tax2) rate pair into itemscopy, and
                    ' each group's prices are summed. Column 0 holds tax, column 1 holds tax2
                    ' and column 2 holds the price total. z ends as the number of distinct
                    ' groups.
                    If m > 0 Then

                        z = 0


                        exists = False
                        ReDim itemscopy(m - 1, 2)
                        For i = 0 To m - 1 'how many items incoming

                            If z = 0 Then

                                itemscopy(0, 0) = tax(i)
                                itemscopy(0, 1) = tax2(i)
                                itemscopy(0, 2) = FormatNumber(price(i), Decimals1)
                                z = z + 1

                            Else
                                ' Existing groups are scanned from index z down to 0. A match
                                ' adds this line's price to that group's total.
                                For u = z To 0 Step -1
                                    If (Trim(CStr(tax(i))) = Trim(itemscopy(u, 0)) And (Trim(CStr(tax2(i))) = Trim(itemscopy(u, 1)))) Then

                                        itemscopy(u, 2) = FormatNumber(itemscopy(u, 2) + price(i), Decimals1)
                                        exists = True

                                    End If
                                Next

                                ' On a match, the decrement here and the increment below leave
                                ' z unchanged. Otherwise a new group is written at index z and
                                ' z grows by one.
                                If exists Then
                                    z = z - 1
                                Else
                                    itemscopy(z, 0) = tax(i)
                                    itemscopy(z, 1) = tax2(i)
                                    itemscopy(z, 2) = FormatNumber(price(i), Decimals1)
                                End If
                                exists = False
                                z = z + 1
                            End If



                        Next i

                    End If

                    ' Taxes are recomputed on each group's total and rounded once per group,
                    ' not per line. Example: lines at 8% for 10 and 5, and one at 5% for 4,
                    ' give groups of 15 and 4. tx = 1.2 + 0.2 = 1.4, and RefundAmt = 19 + 1.4
                    ' = 20.4.
                    If PostTaxInsertion Then
                        For u = 0 To z - 1
                            tx = tx + FormatNumber(itemscopy(u, 2) * itemscopy(u, 0) / 100, Decimals1)
                            tx2 = tx2 + FormatNumber(itemscopy(u, 2) * itemscopy(u, 1) / 100, Decimals1)
                        Next

                        ' Without post-tax insertion, the refund is just the summed prices,
                        ' and no separate tax is added.
                        RefundAmt = FormatNumber(CSng(gt + tx + tx2), Decimals1)
                    Else
                        RefundAmt = FormatNumber(CSng(gt), Decimals1)
                    End If


                    OpenRefunds()

                    con1 = New SQLiteConnection(SQLConnectionString)
                    cmd1 = New SQLiteCommand(SqlCommandString, con1)
                    con1.Open()


                    Dim com1 As New SQLiteCommand("INSERT INTO " & TableString & " ([Date],Amount,invoiceid) VALUES (@Date,@Amount,@invoiceid)", con1)
                    ' The date is passed through its short string form, so the stored refund
                    ' date carries no time of day.
                    com1.Parameters.AddWithValue("@Date", CDate(Today.ToShortDateString))
                    com1.Parameters.AddWithValue("@Amount", RefundAmt)
                    com1.Parameters.AddWithValue("@invoiceid", Trim(Text12.Text))

                    com1.ExecuteNonQuery()
                    con1.Close()
                    ' RefundPrint stays true through the card dialogs and the receipt print
                    ' below. It is cleared near the end.
                    RefundPrint = True


                    Dim temp As String

                    'charge back
                    If Microsoft.VisualBasic.Left(Text6.Text, 3) = "CC:" Then
                        temp = "This was a Charge payment." & Chr(13) & Chr(10) & "Would you like to credit this refund back" & Chr(13) & Chr(10) & "to the same charge card?" & Chr(13) & Chr(10) & "[Select ""NO"", for cash refund]"
                        If msgboxYN(temp, "Yes", "No", False) = "vbYes" Then
                            ' Refund is set before a processor form opens, and each form is
                            ' shown modally, so this method waits until that dialog closes.
                            Refund = True
                            Dim xd As XCHARGE
                            Dim pc As PCCharge
                            Dim cit As ChargeItPro
                            Dim mercury As MercuryPay
                            Dim mercury2 As MercuryPay2
                            Dim mw As MerchantWARE

                            ' Each processor form receives the refund amount and the invoice
                            ' number in Text12. Some of its buttons are hidden. The original
                            ' transaction reference is the text after that processor's marker
                            ' in Text6, taken from the first occurrence up to any next one.
                            If CCProcessing = "X-Charge" Then


                                xd = XCHARGE
                                xd.TextAmount.Text = FormatNumber(RefundAmt, Decimals1)
                                xd.Text3.Text = Trim(Text12.Text)
                                xd.Text2.Text = Text9.Text
                                xd.Button17.Visible = False
                                xd.Button10.Visible = False
                                xd.Button18.Visible = False
                                xd.Button8.Visible = False
                                xd.Button21.Visible = False

                                ' If the marker is missing from Text6, Split returns a single
                                ' element and the reference field is not filled in.
                                Dim words As Object
                                words = Split(Text6.Text, "Approval:")
                                If UBound(words) >= 1 Then xd.txtRefNum.Text = words(1)
                                xd.ShowDialog()
                            ElseIf CCProcessing = "MerchantWARE" Then

                                mw = MerchantWARE
                                mw.TextAmount.Text = FormatNumber(RefundAmt, Decimals1)
                                mw.Text3.Text = Trim(Text12.Text)

                                Dim words As Object
                                words = Split(Text6.Text, "RefNum:")
                                If UBound(words) >= 1 Then mw.txtRefNum.Text = words(1)
                                mw.Button17.Visible = False
                                mw.Button19.Visible = False
                                mw.Button10.Visible = False
                                mw.ShowDialog()
                            ElseIf CCProcessing = "PCCharge" Then

                                pc = PCCharge
                                pc.TextAmount.Text = FormatNumber(RefundAmt, Decimals1)
                                pc.Text3.Text = Trim(Text12.Text)

                                Dim words As Object
                                words = Split(Text6.Text, "TroutD:")
                                If UBound(words) >= 1 Then pc.txtTroutD.Text = words(1)
                                pc.Button17.Visible = False
                                pc.Button21.Visible = False
                                pc.ShowDialog()
                            ElseIf CCProcessing = "ChargeItPro" Then

                                cit = ChargeItPro
                                cit.TextAmount.Text = FormatNumber(RefundAmt, Decimals1)
                                cit.Text3.Text = Trim(Text12.Text)

                                Dim words As Object
                                words = Split(Text6.Text, "UniqueTransID:")
                                If UBound(words) >= 1 Then cit.TextBox_UniqueTransRef.Text = words(1)
                                cit.Button17.Visible = False
                                cit.Button18.Visible = False
                                cit.Button21.Visible = False
                                cit.ShowDialog()
                            ElseIf CCProcessing = "Mercury" Then

                                mercury = MercuryPay
                                mercury.TextAmount.Text = FormatNumber(RefundAmt, Decimals1)
                                mercury.Text3.Text = Trim(Text12.Text)
                                mercury.Text2.Text = Text9.Text
                                mercury.Button17.Visible = False
                                mercury.Button18.Visible = False
                                mercury.Button8.Visible = False
                                mercury.Button21.Visible = False
                                mercury.Button1.Visible = False
                                mercury.Button6.Visible = False
                                mercury.Button4.Visible = False


                                Dim words As Object
                                words = Split(Text6.Text, "Auth:")
                                If UBound(words) >= 1 Then mercury.txtRefNum.Text = words(1)
                                mercury.ShowDialog()
                            ElseIf CCProcessing = "Mercury2" Then

                                mercury2 = MercuryPay2
                                mercury2.TextAmount.Text = FormatNumber(RefundAmt, Decimals1)
                                mercury2.TextBox1.Text = Trim(Text12.Text)
                                mercury2.Text2.Text = Text9.Text
                                mercury2.Button17.Visible = False
                                mercury2.Button13.Visible = False
                                mercury2.Button8.Visible = False
                                mercury2.Button21.Visible = False
                                mercury2.Button1.Visible = False
                                mercury2.Button6.Visible = False
                                mercury2.Button4.Visible = False


                                Dim words As Object
                                words = Split(Text6.Text, "Ref#:")
                                If UBound(words) >= 1 Then mercury2.txtRefNum.Text = words(1)
                                mercury2.ShowDialog()
                            Else
                                ' A processor setting that matches none of the above shows the
                                ' completion message only, without opening the drawer.
                                MsgBox("Transaction done! CHANGE: " & FormatNumber(RefundAmt, Decimals1), MsgBoxStyle.Information, "Thank you!")
                            End If
                        Else

                            ' A cash refund opens the drawer unless the drawer is configured
                            ' as "none", then shows the amount to hand back.
                            If Not drawer = "none" Then
                                KickDrawer()
                            End If
                            MsgBox("Transaction done! CHANGE: " & FormatNumber(RefundAmt, Decimals1), MsgBoxStyle.Information, "Thank you!")

                        End If
                    Else
                        ' Non-card payments always take the cash path, with no prompt.
                        If Not drawer = "none" Then
                            KickDrawer()
                        End If

                        MsgBox("Transaction done! CHANGE: " & FormatNumber(RefundAmt, Decimals1), MsgBoxStyle.Information, "Thank you!")

                    End If

                    ' The invoice is flagged refunded after any of the payment branches,
                    ' including when a card dialog was closed, keyed by the same Text12 number
                    ' as the reversal rows.
                    OpenInvoice()

                    con1 = New SQLiteConnection(SQLConnectionString)
                    cmd1 = New SQLiteCommand(SqlCommandString, con1)
                    con1.Open()

                    Dim com9 As New SQLiteCommand("UPDATE " & TableString & " SET refunded = @refunded WHERE invoiceid = @invoiceid", con1)
                    com9.Parameters.AddWithValue("@refunded", True)
                    com9.Parameters.AddWithValue("@invoiceid", Trim(Text12.Text))
                    com9.ExecuteNonQuery()

                    con1.Close()

                    ' The receipt is printed through Button17's handler only when the printer
                    ' is not switched off, while RefundPrint is still true.
                    If Not printeroff Then
                        Button17_Click(Button17, New System.EventArgs())
                    End If

                    ' RefundPrint is cleared before Button1's handler runs, so later prints
                    ' are not treated as refunds.
                    RefundPrint = False
                    Call Button1_Click(Button1, New System.EventArgs())
                Else
                    ' Reached when the duplicate check found a reversed line. Nothing has been
                    ' written to the database at this point.
                    MsgBox("This invoice already has some items refunded individually!", MsgBoxStyle.Critical, "Error")
                End If
            End If
        Else
            ' Reached when the grid is empty, meaning no invoice has been loaded yet.
            MsgBox("You must select an Invoice first (by entering the invoice number and clicking 'Find')!", MsgBoxStyle.Critical, "Error")
        End If

    End Sub

End Class
