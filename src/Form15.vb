Imports System.Data.SQLite
Imports VB6 = Microsoft.VisualBasic.Compatibility.VB6

Partial Friend Class Form15
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Reprints a chosen invoice's receipt from the button handler. It reads a settings row, and
    ''' then the invoice lines joined with the inventory descriptions, from the SQLite database into
    ''' BindingSource1. When the screen and the shared printer are big enough, it fills Form6's
    ''' lists page by page, groups the lines by tax-rate pair, works out both taxes as added,
    ''' compound-included or plain-included, and prints Form6. Otherwise it hands the job to
    ''' PrintDocument1 for the receipt printer. Shared flags and totals (gt, tx, tx2,
    ''' ReceiptReprint, creprint) tie it to the rest of the program. The flags are reset afterwards,
    ''' and then the form either stays open or returns to Form1.
    ''' </summary>
    Friend WithEvents BindingSource1 As System.Windows.Forms.BindingSource
    Friend WithEvents DataGridView1 As System.Windows.Forms.DataGridView
    Friend WithEvents Button17 As System.Windows.Forms.Button
    Public WithEvents Text4 As System.Windows.Forms.TextBox
    Public WithEvents Text7 As System.Windows.Forms.TextBox
    Public WithEvents Text8 As System.Windows.Forms.TextBox
    Public WithEvents Text9 As System.Windows.Forms.TextBox
    Public WithEvents Text11 As System.Windows.Forms.TextBox
    Public WithEvents Text12 As System.Windows.Forms.TextBox
    Public WithEvents Text13 As System.Windows.Forms.TextBox
    Friend WithEvents PrintDocument1 As System.Drawing.Printing.PrintDocument
    Public WithEvents Text6 As System.Windows.Forms.TextBox
    Public WithEvents Label7 As System.Windows.Forms.Label
    Public WithEvents Label10 As System.Windows.Forms.Label
    Public WithEvents Label11 As System.Windows.Forms.Label
    Public WithEvents Text1 As System.Windows.Forms.TextBox
    Public WithEvents Label12 As System.Windows.Forms.Label

    ''' <summary>
    ''' Values of the invoice line being placed on the page, copied from the current row before the
    ''' cursor moves on.
    ''' </summary>
    Dim line As Int16
    Dim qty As Single
    Dim itemid As String
    Dim itemdescription As String
    Dim price As Single
    ''' <summary>
    ''' Set once BindingSource1 can no longer advance, which ends the line loop.
    ''' </summary>
    Dim endoffile As Boolean
    ''' <summary>
    ''' l counts the distinct tax-rate groups filled in TaxArray. a and m are loop indexes.
    ''' </summary>
    Dim l As Int16
    Dim m As Int16
    Dim foundtax As Boolean
    Dim salesperson1 As String
    ''' <summary>
    ''' One row per distinct (tax, tax2) rate pair: column 0 is rate 1, column 1 is rate 2, and
    ''' column 2 is the summed price held as formatted text.
    ''' </summary>
    Dim TaxArray(,) As String

    Public Sub Button17_Click(sender As System.Object, e As System.EventArgs) Handles Button17.Click
        ' Nudges the button down and back up so a click looks like a press.
        Button17.Top = Button17.Top + 1
        Pause(0.04)
        Button17.Top = Button17.Top - 1
        ' Nothing is printed unless an invoice has been loaded into the grid.
        If DataGridView1.RowCount > 0 Then
            Dim ColA As String = "Collected: "
            Dim ColB As String = "Change Due: "
            Dim s, pagenum As Int16
            Dim ReprintPrinter As Boolean
            Dim ReprintScreen As Boolean
            Dim datarowview As DataRowView
            Dim sqlconnection1 As SQLiteConnection
            Dim reader As SQLiteDataReader
            Dim command As SQLiteCommand
            Dim DT As DataTable
            ReceiptReprint = True
            ReprintScreen = False
            endoffile = False
            ' gt, tx and tx2 are shared accumulators, so they must start from zero on every
            ' reprint.
            gt = 0
            tx = 0
            tx2 = 0
            pagenum = 1
            OpenSetup()


            ' Runs whatever query SqlCommandString holds at this point and takes its first row as
            ' the settings row: printer flags, tax names and end-of-receipt messages.
            sqlconnection1 = New SQLiteConnection(SQLConnectionString)
            command = New SQLiteCommand(SqlCommandString, sqlconnection1)
            sqlconnection1.Open()
            reader = command.ExecuteReader()
            DT = New DataTable(TableString)
            DT.Load(reader)
            BindingSource1.DataSource = DT
            datarowview = BindingSource1.Current()

            ' With printeroff set, ReprintScreen stays true and the whole printing block below is
            ' skipped.
            If datarowview.Row("printeroff") Then
                ReprintScreen = True
            ElseIf datarowview.Row("Printer") Then
                ReprintPrinter = True
            Else
                ReprintPrinter = False
            End If

            ' A forced reprint clears both flags so that printing always happens. The printer
            ' choice is then made again by the size check below.
            If ForcedReprint = True Then
                ReprintScreen = False
                ReprintPrinter = False

            End If

            taxname1 = datarowview.Row("tax1")
            taxname2 = datarowview.Row("tax2")
            endmsg = datarowview.Row("endmsg")
            endmsg2 = datarowview.Row("endmsg2")
            endmsg3 = datarowview.Row("endmsg3")


            reader.Close()
            sqlconnection1.Close()
            ' CInt throws if Text4 does not hold a number, so the customer id must be numeric.
            customerid = CInt(Text4.Text)
            invoiceid = Text12.Text
            salesperson1 = Text9.Text
            register = Text11.Text
            location1 = Text7.Text
            payment = Text6.Text
            If ReprintScreen = False Then
                ReceiptPrintSet()

                ' The full-sheet path is chosen only when the screen height (twips divided by 15)
                ' is at least 975 and the shared printer's scale is at least 11000 by 14625. Any
                ' other case goes to the receipt printer.
                If VB6.PixelsToTwipsY(Screen.PrimaryScreen.Bounds.Height) / 15 >= 975 Then
                    If SharePrinter.Printer.ScaleWidth >= 11000 And SharePrinter.Printer.ScaleHeight >= 14625 Then
                        ReprintPrinter = True
                    Else
                        ReprintPrinter = False
                    End If
                Else
                    ReprintPrinter = False
                End If

                If ReprintPrinter = True Then
                    ReceiptPrintSet()

                    With Form6
                        ' Appends the register number to Form6's existing l4 caption.
                        .l4.Text = .l4.Text & Text11.Text
                        ' The logo is shown only when a path is set, the file exists and receipt
                        ' logos are enabled. Otherwise the image box is hidden.
                        If logo <> "none" And FExists(logo) = True And ReceiptLogo = True Then
                            .Image8.Visible = True
                            .Image8.Image = Image.FromFile(logo)
                        Else
                            .Image8.Visible = False
                        End If
                        .List1.BeginUpdate()
                        .List2.BeginUpdate()
                        .List3.BeginUpdate()
                        .List7.BeginUpdate()
                        .List8.BeginUpdate()
                        SQLConnectionString = "Data Source=" & dbpath & ";Password=rm321"
                        SqlCommandString = "select [cross].lineid as LineID,[cross].itemid as ItemID,inventory.itemdescription as Description,[cross].qty as Qty,[cross].price as Price,[cross].tax as Tax,[cross].tax2 as Tax2 from invoice,[cross],customer,inventory where invoice.invoiceid=[cross].invoiceid and customer.customerid=[cross].customerid and inventory.itemid=[cross].itemid and invoice.invoiceid = @invoiceid order by [cross].lineid "
                        sqlconnection1 = New SQLiteConnection(SQLConnectionString)
                        command = New SQLiteCommand(SqlCommandString, sqlconnection1)
                        command.Parameters.AddWithValue("@invoiceid", Trim(Text1.Text))
                        sqlconnection1.Open()
                        reader = command.ExecuteReader()


                        s = 0
                        While reader.Read
                            s = s + 1
                        End While
                        reader.Close()
                        sqlconnection1.Close()


                        QtyTotal = 0
                        SQLConnectionString = "Data Source=" & dbpath & ";Password=rm321"
                        ' The invoice lines are ordered by lineid and loaded into BindingSource1,
                        ' which the paging loop and the tax grouping both walk.
                        SqlCommandString = "select [cross].lineid as LineID,[cross].itemid as ItemID,inventory.itemdescription as Description,[cross].qty as Qty,[cross].price as Price,[cross].tax as Tax,[cross].tax2 as Tax2 from invoice,[cross],customer,inventory where invoice.invoiceid=[cross].invoiceid and customer.customerid=[cross].customerid and inventory.itemid=[cross].itemid and invoice.invoiceid = @invoiceid order by [cross].lineid "
                        sqlconnection1 = New SQLiteConnection(SQLConnectionString)
                        command = New SQLiteCommand(SqlCommandString, sqlconnection1)
                        command.Parameters.AddWithValue("@invoiceid", Trim(Text1.Text))
                        sqlconnection1.Open()
                        reader = command.ExecuteReader()
                        DT = New DataTable(TableString)
                        DT.Load(reader)
                        BindingSource1.DataSource = DT
                        reader.Close()
                        sqlconnection1.Close()
                        While endoffile = False
                            datarowview = BindingSource1.Current()
                            line = datarowview.Row("lineid")
                            price = datarowview.Row("price")
                            qty = datarowview.Row("qty")
                            itemid = datarowview.Row("itemid")
                            ' Adds the stored price column to the grand total as it is, without
                            ' multiplying by qty.
                            gt = gt + datarowview.Row("price")
                            itemdescription = datarowview.Row("Description")
                            dd = Text13.Text
                            tt = Text8.Text
                            ' At the last row MoveNext leaves the position unchanged, so Current
                            ' returns the same row again. A matching lineid is therefore how the
                            ' loop detects the end.
                            BindingSource1.MoveNext()
                            datarowview = BindingSource1.Current()
                            If line = datarowview.Row("lineid") Then
                                endoffile = True
                            End If
                            ' A page holds 21 lines. The 22nd line triggers printing of the full
                            ' page before that line starts a fresh one.
                            If .List1.Items.Count < 21 Then
                                .List1.Items.Add(CStr(line))
                                .List2.Items.Add(itemdescription)
                                .List3.Items.Add(itemid)
                                .List7.Items.Add(CStr(qty))
                                .List8.Items.Add(FormatNumber(price, Decimals1))
                            Else

                                ' Before each full page prints, the page counter is increased and
                                ' the cash drawer is kicked if one is configured.
                                pagenum = pagenum + 1
                                If drawer <> "none" Then
                                    KickDrawer()
                                End If

                                .PrintForm6()
                                SharePrinter.Printer.EndDoc()
                                .List1.Items.Clear()
                                .List2.Items.Clear()
                                .List3.Items.Clear()
                                .List7.Items.Clear()
                                .List8.Items.Clear()
                                ' Sets Form6's Label7 text to "Page # " and the new page number, as
                                ' the sale receipt does, then adds the line that overflowed as the
                                ' first entry on the new page.
                                .Label7.Text = "Page # " & CStr(pagenum)

                                .List1.Items.Add(CStr(line))
                                .List2.Items.Add(itemdescription)
                                .List3.Items.Add(itemid)
                                .List7.Items.Add(CStr(qty))
                                .List8.Items.Add(FormatNumber(price, Decimals1))
                            End If
                            .List1.EndUpdate()
                            .List2.EndUpdate()
                            .List3.EndUpdate()
                            .List7.EndUpdate()
                            .List8.EndUpdate()
                        End While
                        datarowview = BindingSource1.Current()
                        If BindingSource1.Count > 0 Then
                            l = 0
                            foundtax = False
                            ' Sized for the worst case, where every invoice line has its own rate
                            ' pair.
                            ReDim TaxArray(BindingSource1.Count - 1, 2)
                            ' Rewinds the cursor, because the paging loop left it on the last row.
                            BindingSource1.MoveFirst()
                            datarowview = BindingSource1.Current()
                            For a = 0 To BindingSource1.Count - 1
                                If l = 0 Then
                                    TaxArray(0, 0) = CStr(datarowview.Row("tax"))
                                    TaxArray(0, 1) = CStr(datarowview.Row("tax2"))
                                    TaxArray(0, 2) = FormatNumber(datarowview.Row("price"), Decimals1)
                                    l = l + 1
                                Else
                                    ' Scans the existing groups for the same rate pair. For
                                    ' example, lines (5,0,10.00), (5,0,4.00) and (8,2,6.00) end as
                                    ' groups (5,0,14.00) and (8,2,6.00) with l = 2.
                                    For m = l To 0 Step -1
                                        If Trim(CStr(datarowview.Row("tax"))) = Trim(TaxArray(m, 0)) And Trim(CStr(datarowview.Row("tax2"))) = Trim(TaxArray(m, 1)) Then
                                            ' The stored text and the new price are added
                                            ' numerically, and the sum is reformatted and stored
                                            ' again.
                                            TaxArray(m, 2) = FormatNumber(TaxArray(m, 2) + datarowview.Row("price"), Decimals1)
                                            foundtax = True
                                        End If
                                    Next
                                    If foundtax = True Then
                                        ' When a match is found, this decrement cancels the
                                        ' increment below, so l counts only new groups.
                                        l = l - 1
                                    Else
                                        TaxArray(l, 0) = CStr(datarowview.Row("tax"))
                                        TaxArray(l, 1) = CStr(datarowview.Row("tax2"))
                                        TaxArray(l, 2) = FormatNumber(datarowview.Row("price"), Decimals1)
                                    End If
                                    foundtax = False
                                    l = l + 1
                                End If
                                BindingSource1.MoveNext()
                                datarowview = BindingSource1.Current()
                            Next
                        End If

                        ' Taxes added on top of prices. The 14.00 group at 5% gives tx 0.70, and
                        ' both taxes are then added to the grand total.
                        If PostTaxInsertion = True Then
                            For m = 0 To l - 1
                                If TaxArray(m, 2) >= 0 Then
                                    tx = tx + FormatNumber(TaxArray(m, 2) * TaxArray(m, 0) / 100, Decimals1)
                                    tx2 = tx2 + FormatNumber(TaxArray(m, 2) * TaxArray(m, 1) / 100, Decimals1)
                                Else
                                    ' Negative group totals take this branch, which negates the
                                    ' rates before multiplying.
                                    tx = tx + FormatNumber(TaxArray(m, 2) * (-1 * TaxArray(m, 0)) / 100, Decimals1)
                                    tx2 = tx2 + FormatNumber(TaxArray(m, 2) * (-1 * TaxArray(m, 1)) / 100, Decimals1)
                                End If
                            Next
                            tx = FormatNumber(tx, Decimals1)
                            tx2 = FormatNumber(tx2, Decimals1)
                            gt = gt + FormatNumber(tx, Decimals1) + FormatNumber(tx2, Decimals1)
                        Else
                            For m = 0 To l - 1
                                ' Compound taxes already included in the price. For a group of
                                ' 113.40 at 5% and 8%: 113.40/1.08 = 105.00, so tx2 = 8.40, and
                                ' 105.00/1.05 = 100.00, so tx = 5.00.
                                If TaxCodependent = True Then
                                    If TaxArray(m, 2) >= 0 Then
                                        tx2 = tx2 + FormatNumber(TaxArray(m, 2) - TaxArray(m, 2) / (1 + TaxArray(m, 1) / 100), Decimals1)
                                        tx = tx + FormatNumber(TaxArray(m, 2) / (1 + TaxArray(m, 1) / 100) - TaxArray(m, 2) / (1 + TaxArray(m, 1) / 100) / (1 + TaxArray(m, 0) / 100), Decimals1)
                                    Else
                                        tx2 = tx2 + FormatNumber(TaxArray(m, 2) - TaxArray(m, 2) / (1 + (-1 * TaxArray(m, 1)) / 100), Decimals1)
                                        tx = tx + FormatNumber(TaxArray(m, 2) / (1 + (-1 * TaxArray(m, 1)) / 100) - TaxArray(m, 2) / (1 + (-1 * TaxArray(m, 1)) / 100) / (1 + (-1 * TaxArray(m, 0)) / 100), Decimals1)
                                    End If
                                Else
                                    ' Independent taxes already included: the base is
                                    ' price/(1+(r1+r2)/100). For 113.00 at 5% and 8% the base is
                                    ' 100.00, so tx = 5.00 and tx2 = 8.00. The grand total is left
                                    ' unchanged.
                                    If TaxArray(m, 2) >= 0 Then
                                        tx = tx + FormatNumber(TaxArray(m, 2) / (1 + (Val(TaxArray(m, 0)) + Val(TaxArray(m, 1))) / 100) * TaxArray(m, 0) / 100, Decimals1)
                                        tx2 = tx2 + FormatNumber(TaxArray(m, 2) / (1 + (Val(TaxArray(m, 0)) + Val(TaxArray(m, 1))) / 100) * TaxArray(m, 1) / 100, Decimals1)
                                    Else
                                        tx = tx + FormatNumber(TaxArray(m, 2) / (1 + (Val(-1 * TaxArray(m, 0)) + Val(-1 * TaxArray(m, 1))) / 100) * (-1 * TaxArray(m, 0)) / 100, Decimals1)
                                        tx2 = tx2 + FormatNumber(TaxArray(m, 2) / (1 + (Val(-1 * TaxArray(m, 0)) + Val(-1 * TaxArray(m, 1))) / 100) * (-1 * TaxArray(m, 1)) / 100, Decimals1)
                                    End If

                                End If
                            Next
                            ' Each group's share is rounded before it is summed, and the totals
                            ' are rounded again to Decimals1.
                            tx = FormatNumber(tx, Decimals1)
                            tx2 = FormatNumber(tx2, Decimals1)
                        End If
                        .Label10.Visible = True
                        .Label11.Visible = True
                        ' A second tax named "none" keeps its label hidden.
                        If Trim(taxname2) <> "none" Then
                            .Label12.Visible = True
                            .Label12.Text = taxname2 & ": " & sign & " " & FormatNumber(tx2, Decimals1)
                        End If
                        .Label11.Text = taxname1 & ": " & sign & " " & FormatNumber(tx, Decimals1)
                        ' Appends the currency sign and grand total to Label10's existing caption.
                        .Label10.Text = .Label10.Text & sign & " " & FormatNumber(gt, Decimals1)


                        ' Only cash sales show tender lines. For example, gt 18.50 with 20.00
                        ' collected prints a change due of 1.50.
                        If payment = "Cash" Then
                            If RefundPrint = False Then
                                If amtcol > 0 Then
                                    .Label19.Visible = True
                                    .Label20.Visible = True
                                    .Label19.Text = ColA & sign & " " & FormatNumber(amtcol, Decimals1)
                                    .Label20.Text = ColB & sign & " " & FormatNumber(amtcol - gt, Decimals1)
                                End If
                            Else
                                ' On a refund printout, the change label shows RefundAmt, and no
                                ' collected line is printed.
                                .Label19.Visible = True
                                .Label19.Text = ColB & sign & " " & FormatNumber(RefundAmt, Decimals1)
                            End If
                        End If

                        ' Prints the last, possibly partial, page, ends the document and closes
                        ' Form6.
                        .PrintForm6()
                        SharePrinter.Printer.EndDoc()
                        .Close()
                    End With
                Else

                    ' A numeric ReceiptPrinterData value is used as an index into the installed
                    ' printers list. Otherwise PrintDocument1 keeps its current printer.
                    If IsNumeric(ReceiptPrinterData) = True Then
                        PrintDocument1.PrinterSettings.PrinterName = System.Drawing.Printing.PrinterSettings.InstalledPrinters(CInt(Val(ReceiptPrinterData)))
                    End If
                    ' Zero margins in portrait, applied as the document's default page settings
                    ' before Print starts the job.
                    Dim receiptsize As Printing.PageSettings = New Printing.PageSettings()
                    With receiptsize
                        .Margins.Left = 0
                        .Margins.Right = 0
                        .Margins.Top = 0
                        .Margins.Bottom = 0
                        .Landscape = False
                    End With
                    PrintDocument1.DefaultPageSettings = receiptsize
                    PrintDocument1.Print()
                End If
            End If
            ' Clears the reprint flags so later receipts print normally.
            ReceiptReprint = False
            AutoReprint = False

            If ForcedReprint = True Then
                ReprintScreen = True
            End If


            ' When creprint is set, the flag is cleared and this form stays open. Otherwise the
            ' form closes and Form1 is shown again.
            If creprint = True Then
                creprint = False


            Else
                Me.Close()
                Form1.Show()
                Form1.Activate()
            End If

        Else
            MsgBox("You must select an Invoice first (by entering the invoice number and clicking 'Find')!", MsgBoxStyle.Critical, "Error")
        End If

    End Sub

End Class
