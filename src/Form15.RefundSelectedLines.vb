Imports System.Data.SQLite
Imports Microsoft.Office.Interop
Imports System.Drawing.Imaging
Partial Class Form15
    Inherits System.Windows.Forms.Form

    Dim index As Integer

    Public WithEvents Text2 As TextBox
    Public WithEvents Text3 As TextBox

    Friend WithEvents Button1 As System.Windows.Forms.Button
    Friend WithEvents Button3 As System.Windows.Forms.Button
    Friend WithEvents Button4 As System.Windows.Forms.Button

    ''' <summary>
    ''' Refunds the grid rows the user selected. It loads the settings row and the invoice lines,
    ''' and refuses the whole batch if any chosen line has already been refunded. Otherwise it adds
    ''' negated lines, returns stock and logs the amount. It then pays the amount back by card or
    ''' cash and prints a receipt. Row numbers from the grid are used as 1-based positions into
    ''' arrays loaded in lineid order, so the grid must list this invoice's lines in that same
    ''' order.
    ''' </summary>
    Private Sub Button3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button3.Click
        ' Moves the button down one pixel and back after a 0.04 pause, so the click looks like a
        ' physical press.
        Button3.Top = Button3.Top + 1
        Pause(0.04)
        Button3.Top = Button3.Top - 1
        Dim alreadyRefunded As Boolean
        Dim msg As String
        Dim ab, aa, c As Short
        Dim sel, varr As String
        Dim array_select() As String
        Dim b As Integer
        Dim row As DataGridViewRow
        msg = "Are you sure you want to delete this data ?" ' Define message.
        ' Display message.
        If msgboxYN(msg, "Yes", "No", False) = "vbYes" Then    ' User chose Yes.
            ' SelectedRows only counts rows picked as whole rows, so selecting single cells falls
            ' through to the error message at the end.
            If DataGridView1.SelectedRows.Count > 0 Then
                sel = ""
                ' Builds a comma list of 1-based row numbers, in the order the SelectedRows
                ' collection gives them. For example, rows 0 and 2 give "1,3". Because + binds
                ' tighter than &, row.Index + 1 is added before it is joined.
                For Each row In DataGridView1.SelectedRows
                    If Trim(sel) = "" Then
                        sel = row.Index + 1
                    Else
                        sel = sel & "," & row.Index + 1
                    End If
                Next
                varr = Trim(sel)
                ' The pieces stay strings here and are turned into Integers only when each one is
                ' assigned to index below.
                array_select = varr.Split(",")
                ' RefundAmt is shared and is cleared here, so it holds only the sum of this batch.
                RefundAmt = 0
                ' index must already be nonzero when this handler starts; otherwise the user sees
                ' the select-a-row message. The handler then reuses it as the current row number
                ' and sets it back to 0 before leaving.
                If index <> 0 Then
                    Dim d As Boolean
                    Dim printerOn As Boolean
                    d = False
                    c = 1
                    'open invoice
                    OpenSetup()

                    Dim cn As SQLiteConnection = New SQLiteConnection(SQLConnectionString)
                    Dim command As SQLiteCommand
                    command = New SQLiteCommand(SqlCommandString, cn)
                    cn.Open()
                    Dim reader As SQLiteDataReader = command.ExecuteReader()


                    Dim table As New DataTable(TableString)
                    table.Load(reader)
                    BindingSource1.DataSource = table

                    Dim cBindingObject = CType(BindingSource1.Current, DataRowView)

                    ' printeroff wins over Printer. When printeroff is set, d becomes True, the
                    ' logo set-up is skipped and the receipt is never printed later.
                    If cBindingObject.Row.Item("printeroff") Then
                        d = True
                    ElseIf cBindingObject.Row.Item("Printer") Then
                        printerOn = True
                    Else
                        printerOn = False
                    End If
                    taxname1 = cBindingObject.Row.Item("tax1")
                    taxname2 = cBindingObject.Row.Item("tax2")
                    reader.Close()
                    cn.Close()
                    If d Then
                    ElseIf printerOn Then
                        With Form6
                            ' The receipt logo is loaded into Form6 only if the path is not
                            ' "none", the file exists and ReceiptLogo is on.
                            If Not (logo = "none") And FExists(logo) And ReceiptLogo Then
                                .Image8.Visible = True
                                .Image8.Image = Image.FromFile(logo)
                            Else
                                .Image8.Visible = False
                            End If
                        End With
                    End If
                    'determine how many records
                    Dim records As Integer
                    SQLConnectionString = "Data Source=" & dbpath & ";Password=rm321"
                    ' Reads every line of the original invoice, whose number is in Text1, with
                    ' each item's description, ordered by lineid.
                    SqlCommandString = "select [cross].lineid as LineID,[cross].itemid as ItemID,inventory.itemdescription as Description,[cross].qty as Qty,[cross].price as Price,[cross].tax as Tax,[cross].tax2 as Tax2 from invoice,[cross],customer,inventory where invoice.invoiceid=[cross].invoiceid and customer.customerid=[cross].customerid and inventory.itemid=[cross].itemid and invoice.invoiceid = @invoiceid order by [cross].lineid "
                    cn = New SQLiteConnection(SQLConnectionString)
                    command = New SQLiteCommand(SqlCommandString, cn)
                    command.Parameters.AddWithValue("@invoiceid", Trim(Text1.Text))
                    cn.Open()
                    reader = command.ExecuteReader()
                    ' ab is a local that starts at 0, so this counting pass always runs. Its only
                    ' job is to size the arrays below.
                    If ab = 0 Then
                        While reader.Read()
                            records = records + 1
                        End While
                        ab = records
                    End If
                    reader.Close()
                    cn.Close()
                    ' An upper bound of ab - 1 gives exactly ab elements. With no lines, ab is 0
                    ' and the bound of -1 gives empty arrays.
                    Dim linesid(ab - 1) As Short
                    Dim priceA(ab - 1) As Single
                    Dim qtyA(ab - 1) As Single
                    Dim itemsid(ab - 1) As String
                    Dim supplyA(ab - 1) As Single
                    Dim taxA(ab - 1) As Single
                    Dim tax2A(ab - 1) As Single
                    Dim total(ab - 1) As Single
                    Dim taxxx(ab - 1) As Single
                    Dim tax2x(ab - 1) As Single
                    SQLConnectionString = "Data Source=" & dbpath & ";Password=rm321"
                    ' Same query as before, with the supply column added so it can be copied onto
                    ' the refund lines.
                    SqlCommandString = "select [cross].supply as Supply,[cross].lineid as LineID,[cross].itemid as ItemID,inventory.itemdescription as Description,[cross].qty as Qty,[cross].price as Price,[cross].tax as Tax,[cross].tax2 as Tax2 from invoice,[cross],customer,inventory where invoice.invoiceid=[cross].invoiceid and customer.customerid=[cross].customerid and inventory.itemid=[cross].itemid and invoice.invoiceid = @invoiceid order by [cross].lineid "
                    cn = New SQLiteConnection(SQLConnectionString)
                    command = New SQLiteCommand(SqlCommandString, cn)
                    command.Parameters.AddWithValue("@invoiceid", Trim(Text1.Text))
                    cn.Open()
                    reader = command.ExecuteReader()
                    table = New DataTable(TableString)
                    table.Load(reader)
                    BindingSource1.DataSource = table
                    cBindingObject = CType(BindingSource1.Current, DataRowView)
                    ' Walks the loaded table one row at a time through BindingSource1 and copies
                    ' each invoice line into the parallel arrays at the same position.
                    For aa = 0 To ab - 1 Step 1
                        linesid(aa) = cBindingObject.Row.Item("lineid")
                        priceA(aa) = cBindingObject.Row.Item("price")
                        supplyA(aa) = cBindingObject.Row.Item("supply")
                        qtyA(aa) = cBindingObject.Row.Item("qty")
                        itemsid(aa) = cBindingObject.Row.Item("itemid")
                        taxA(aa) = FormatNumber(CSng(cBindingObject.Row.Item("tax")), Decimals1)
                        tax2A(aa) = FormatNumber(CSng(cBindingObject.Row.Item("tax2")), Decimals1)
                        ' The sign of total is what marks a line as a sale or a refund later on. A
                        ' sale at price 10 is positive. A refund line written below with price -10
                        ' comes out negative, as long as its negated taxes do not outweigh the
                        ' price.
                        If PostTaxInsertion = True Then
                            total(aa) = total(aa) + cBindingObject.Row.Item("price") + FormatNumber(cBindingObject.Row.Item("tax"), Decimals1) + FormatNumber(cBindingObject.Row.Item("tax2"), Decimals1)
                        Else
                            total(aa) = total(aa) + cBindingObject.Row.Item("price")
                        End If
                        taxxx(aa) = taxxx(aa) + FormatNumber(CDbl(cBindingObject.Row.Item("tax")), Decimals1)
                        tax2x(aa) = tax2x(aa) + FormatNumber(CDbl(cBindingObject.Row.Item("tax2")), Decimals1)
                        BindingSource1.MoveNext()
                        cBindingObject = CType(BindingSource1.Current, DataRowView)
                    Next aa
                    reader.Close()
                    cn.Close()
                    ' For each selected row, sums the quantity of every line with the same item.
                    ' Lines with a positive total count as sold (s), and zero or negative ones
                    ' count as refunded (ss). Sold 2 and nothing refunded gives s=2, ss=0 for a
                    ' line of qty 2, so it passes. After a refund of 1, s-ss=1<2 blocks it.
                    ' alreadyRefunded is never cleared, so one blocked row stops the whole batch.
                    For b = 0 To UBound(array_select)
                        index = array_select(b)
                        ' s and ss are Shorts, so fractional Single quantities are rounded when
                        ' they are added in.
                        Dim s, ss As Short
                        s = 0
                        ss = 0
                        For aa = 0 To ab - 1 Step 1
                            If itemsid(index - 1) = itemsid(aa) Then
                                If total(aa) > 0 Then
                                    s = s + qtyA(aa)
                                Else
                                    ss = ss + qtyA(aa)
                                End If
                            End If
                        Next
                        ' Rows of the same item selected earlier in this batch count as refunded too.
                        For aa = 0 To b - 1 Step 1
                            If itemsid(CInt(array_select(aa)) - 1) = itemsid(index - 1) Then ss = ss + qtyA(CInt(array_select(aa)) - 1)
                        Next
                        ' Also catches a selected row that is itself a refund line: sold 1 and
                        ' refunded 1 gives s=1, ss=1, so s<=ss.
                        If s <= ss Then
                            alreadyRefunded = True
                        End If
                        If s - ss < qtyA(index - 1) Then alreadyRefunded = True
                    Next
                    'calculate
                    If alreadyRefunded = False Then
                        For b = 0 To UBound(array_select)
                            index = array_select(b)
                            ' With PostTaxInsertion, the tax columns are used as percentages of
                            ' price and the result is rounded to Decimals1. For example, price 10
                            ' with tax 8 and tax2 0 gives 10 + 0.8 = 10.80. Without it, only the
                            ' price is refunded.
                            If PostTaxInsertion = True Then
                                RefundAmt = RefundAmt + FormatNumber(priceA(index - 1) + (priceA(index - 1) * taxA(index - 1)) / 100 + (priceA(index - 1) * tax2A(index - 1)) / 100, Decimals1)
                            Else
                                RefundAmt = RefundAmt + priceA(index - 1)
                            End If
                        Next
                        ' For each selected row, first writes a negated copy of the line, then
                        ' puts its quantity back into stock.
                        For b = 0 To UBound(array_select)
                            index = array_select(b)
                            DataGridView1.Visible = False
                            OpenCross()
                            cn = New SQLiteConnection(SQLConnectionString)
                            command = New SQLiteCommand(SqlCommandString, cn)
                            cn.Open()
                            ' The new line goes under the invoice in Text12, not Text1. Its lineid
                            ' is ab+1+b so it follows the existing lines: with 5 lines and two
                            ' selected rows, the new lines are 6 and 7. Qty stays positive while
                            ' price, tax and tax2 are negated, and that negative price is what the
                            ' check above counts as refunded.
                            Dim cn1 As SQLiteCommand = New SQLiteCommand("INSERT INTO " & TableString & " (invoiceid,lineid,itemid,customerid,qty,supply,price,tax,tax2) VALUES (@invoiceid,@lineid,@itemid,@customerid,@qty,@supply,@price,@tax,@tax2)", cn)
                            cn1.Parameters.AddWithValue("@invoiceid", Trim(Text12.Text))
                            cn1.Parameters.AddWithValue("@lineid", ab + 1 + b)
                            cn1.Parameters.AddWithValue("@itemid", itemsid(index - 1))
                            cn1.Parameters.AddWithValue("@customerid", Text4.Text)
                            cn1.Parameters.AddWithValue("@qty", qtyA(index - 1))
                            cn1.Parameters.AddWithValue("@supply", supplyA(index - 1))
                            cn1.Parameters.AddWithValue("@price", priceA(index - 1) * -1)
                            cn1.Parameters.AddWithValue("@tax", taxA(index - 1) * -1)
                            cn1.Parameters.AddWithValue("@tax2", tax2A(index - 1) * -1)
                            cn1.ExecuteNonQuery()
                            cn.Close()


                            ' The inventory rows are read only to reset BindingSource1. The stock
                            ' change itself is made by the UPDATE that follows.
                            OpenInventory()
                            cn = New SQLiteConnection(SQLConnectionString)
                            command = New SQLiteCommand(SqlCommandString, cn)
                            cn.Open()
                            reader = command.ExecuteReader()
                            table = New DataTable(TableString)
                            table.Load(reader)
                            BindingSource1.DataSource = table
                            cBindingObject = CType(BindingSource1.Current, DataRowView)
                            ' Adds the refunded quantity back to every inventory row for the item
                            ' where dtq is 0. If no such row exists, nothing changes and no error
                            ' is raised.
                            Dim cn2 As SQLiteCommand = New SQLiteCommand("UPDATE " & TableString & " SET stock = stock + @stock WHERE dtq = @dtq and itemid = @itemid", cn)
                            cn2.Parameters.AddWithValue("@stock", qtyA(index - 1))
                            cn2.Parameters.AddWithValue("@dtq", 0)
                            cn2.Parameters.AddWithValue("@itemid", itemsid(index - 1))
                            cn2.ExecuteNonQuery()
                            reader.Close()
                            cn.Close()
                        Next
                    End If
                    If alreadyRefunded = False Then
                        ' Logs one refund row for the whole batch, with today's date, the summed
                        ' RefundAmt and the invoice number in Text12.
                        OpenRefunds()
                        cn = New SQLiteConnection(SQLConnectionString)
                        command = New SQLiteCommand(SqlCommandString, cn)
                        cn.Open()
                        reader = command.ExecuteReader()
                        table = New DataTable(TableString)
                        table.Load(reader)
                        BindingSource1.DataSource = table
                        cBindingObject = CType(BindingSource1.Current, DataRowView)
                        Dim cn1 As SQLiteCommand = New SQLiteCommand("INSERT INTO " & TableString & " ([Date],Amount,invoiceid) VALUES (@Date,@Amount,@invoiceid)", cn)
                        cn1.Parameters.AddWithValue("@Date", CDate(Today.ToShortDateString))
                        cn1.Parameters.AddWithValue("@Amount", RefundAmt)
                        cn1.Parameters.AddWithValue("@invoiceid", Trim(Text12.Text))
                        cn1.ExecuteNonQuery()
                        reader.Close()
                        cn.Close()
                        ' A payment text starting with "CC:" marks a card payment. Only then is
                        ' the user offered a card credit. Any other payment is refunded as cash.
                        If Microsoft.VisualBasic.Left(Text6.Text, 3) = "CC:" Then
                            Dim strMessage As String
                            strMessage = "This was a Charge payment." & Chr(13) & Chr(10) _
                            & "Would you like to credit this refund back" & Chr(13) & Chr(10) _
                            & "to the same charge card?" & Chr(13) & Chr(10) _
                            & "[Select " & Chr(34) & "NO" & Chr(34) & ", for cash refund]"
                            If msgboxYN(strMessage, "Yes", "No", False) = "vbYes" Then
                                ' Refund is set before the payment dialog opens. It is not cleared
                                ' in this handler.
                                Refund = True
                                Dim Split As Object
                                ' Each CCProcessing value opens its own modal payment form. The
                                ' form gets the rounded amount and the invoice number, and its
                                ' button set is reduced. The reference it needs is the text after
                                ' a marker inside Text6. Split(1) is read unconditionally, so that
                                ' marker must be present in Text6.
                                If CCProcessing = "X-Charge" Then
                                    With XCHARGE
                                        .TextAmount.Text = FormatNumber(RefundAmt, Decimals1)
                                        .Text3.Text = Trim(Text12.Text)
                                        .Text2.Text = Text9.Text
                                        .Button17.Visible = False
                                        .Button10.Visible = False
                                        .Button18.Visible = False
                                        .Button8.Visible = False
                                        .Button5.Visible = False
                                        .Button21.Visible = False
                                        Split = Microsoft.VisualBasic.Split(Text6.Text, "Approval:")
                                        .txtRefNum.Text = Split(1)
                                        .ShowDialog()
                                    End With
                                ElseIf CCProcessing = "MerchantWARE" Then
                                    With MerchantWARE
                                        .TextAmount.Text = FormatNumber(RefundAmt, Decimals1)
                                        .Text3.Text = Trim(Text12.Text)
                                        Split = Microsoft.VisualBasic.Split(Text6.Text, "RefNum:")
                                        .txtRefNum.Text = Split(1)
                                        .Button17.Visible = False
                                        .Button5.Visible = False
                                        .Button19.Visible = False
                                        .Button10.Visible = False
                                        .ShowDialog()
                                    End With
                                ElseIf CCProcessing = "PCCharge" Then
                                    With PCCharge
                                        .TextAmount.Text = FormatNumber(RefundAmt, Decimals1)
                                        .Text3.Text = Trim(Text12.Text)
                                        Split = Microsoft.VisualBasic.Split(Text6.Text, "TroutD:")
                                        .txtTroutD.Text = Split(1)
                                        .Button17.Visible = False
                                        .Button18.Visible = False
                                        .Button21.Visible = False
                                        .ShowDialog()
                                    End With
                                ElseIf CCProcessing = "ChargeItPro" Then
                                    With ChargeItPro
                                        .TextAmount.Text = FormatNumber(RefundAmt, Decimals1)
                                        .Text3.Text = Trim(Text12.Text)
                                        Split = Microsoft.VisualBasic.Split(Text6.Text, "UniqueTransID:")
                                        .TextBox_UniqueTransRef.Text = Split(1)
                                        .Button5.Visible = False
                                        .Button17.Visible = False
                                        .Button18.Visible = False
                                        .Button21.Visible = False
                                        .ShowDialog()
                                    End With
                                ElseIf CCProcessing = "Mercury" Then
                                    With MercuryPay
                                        .TextAmount.Text = FormatNumber(RefundAmt, Decimals1)
                                        .Text3.Text = Trim(Text12.Text)
                                        .Text2.Text = Text9.Text
                                        .Button17.Visible = False
                                        .Button18.Visible = False
                                        .Button8.Visible = False
                                        .Button21.Visible = False
                                        .Button1.Visible = False
                                        .Button6.Visible = False
                                        .Button4.Visible = False
                                        Split = Microsoft.VisualBasic.Split(Text6.Text, "Auth:")
                                        .txtRefNum.Text = Split(1)
                                        .ShowDialog()
                                    End With
                                ElseIf CCProcessing = "Mercury2" Then
                                    With MercuryPay2
                                        .TextAmount.Text = FormatNumber(RefundAmt, Decimals1)
                                        .TextBox1.Text = Trim(Text12.Text)
                                        .Text2.Text = Text9.Text
                                        .Button17.Visible = False
                                        .Button13.Visible = False
                                        .Button8.Visible = False
                                        .Button21.Visible = False
                                        .Button1.Visible = False
                                        .Button6.Visible = False
                                        .Button4.Visible = False
                                        Split = Microsoft.VisualBasic.Split(Text6.Text, "Ref#:")
                                        .txtRefNum.Text = Split(1)
                                        .ShowDialog()
                                    End With
                                Else
                                    ' For an unrecognised CCProcessing value, no card action is
                                    ' taken and the drawer stays shut. Only the amount is shown.
                                    MsgBox("Transaction done! CHANGE: " & FormatNumber(RefundAmt, Decimals1), vbInformation, "Thank you!")
                                End If
                            Else
                                ' On the cash path, the drawer opens unless the drawer setting is
                                ' "none".
                                If drawer <> "none" Then KickDrawer()
                                MsgBox("Transaction done! CHANGE: " & FormatNumber(RefundAmt, Decimals1), vbInformation, "Thank you!")
                            End If
                        Else
                            If drawer <> "none" Then KickDrawer()
                            MsgBox("Transaction done! CHANGE: " & FormatNumber(RefundAmt, Decimals1), vbInformation, "Thank you!")
                        End If
                        ' RefundPrint is True only while Button17_Click runs. That call happens
                        ' only when printeroff was not set.
                        RefundPrint = True
                        If d = False Then Button17_Click(Button17, New System.EventArgs)
                        RefundPrint = False
                        MsgBox("Transaction completed!", vbInformation, "Information")
                        ' Button1_Click runs after every completed refund, whether it was paid by
                        ' card or cash.
                        Button1_Click(Button1, New System.EventArgs)
                    Else
                        ' Shown when any selected row failed the check. In that case nothing has
                        ' been written for the batch: no lines, no stock change and no refund log.
                        MsgBox("This item was already refunded!", vbCritical, "Information")
                    End If
                Else
                    MsgBox("You need to select a row from the table first!", vbCritical, "Error")
                End If
                ' Runs whenever rows were selected, whether or not the refund went through. The
                ' next click therefore needs index set again before this handler will act.
                index = 0
            Else
                MsgBox("Please select a row (not just a single cell), from this invoice, first!" & Chr(13) & Chr(10) _
                       & "To select an entire row, you must click on the" & Chr(13) & Chr(10) _
                       & "very first cell of the row in question.", vbCritical, "Error")
            End If
        End If
    End Sub

End Class
