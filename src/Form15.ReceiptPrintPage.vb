Imports System.Data.SQLite
Imports System.Drawing.Printing

Partial Friend Class Form15
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Draws the whole receipt in one PrintPage call, and e.HasMorePages is never set, so
    ''' everything lands on one page. A running y starts at the top margin and grows by one font
    ''' height per printed row. Centered text uses x = (usable - measured) / 2 and right-aligned
    ''' text uses x = usable - measured, where usable is the clip width minus Hpm percent of it.
    ''' Employee, customer and line-item data are read from SQLite during the call, and several
    ''' form-level values are read and written along the way.
    ''' </summary>
    Private Sub PrintDocument1_PrintPage(ByVal sender As Object, ByVal e As System.Drawing.Printing.PrintPageEventArgs) Handles PrintDocument1.PrintPage

        ' All ordinary text uses this font. The barcode section swaps in BarcodeFont1 and then
        ' recreates this font, so later rows measure and print with it again.
        Dim printFont As New Font(ReceiptFontName, ReceiptFontSize)
        Dim y As Single
        Dim SQLCon As SQLiteConnection
        Dim SQLRecord As SQLiteCommand
        Dim SQLReader As SQLiteDataReader
        Dim VisibleClipBoundsWidth As Single

        ' Both text boxes go through CDate, so text that is not a valid date raises an
        ' InvalidCastException here, before anything is drawn.
        dd = CDate(Text13.Text)
        tt = CDate(Text8.Text)
        ' The width derived from PrinterPaperWidthOldWay serves as a cross-check against the width
        ' the printer reports; see the test below.
        Dim OldWayVisibleClipBoundsWidth As Double = (PrinterPaperWidthOldWay / 14.39640911223211)
        Dim k, n As Short
        Dim location, dateandtime, employee, customer, register1, invoice1 As String
        Dim TipDue, TotalDue, SubTotal, GrandTotal, Collected, ChangeDue, QuantityPurchased, PaymentTitle, customerid1, CustomerName1, Home1, Cell1, Work1 As String
        Dim gt1 As Single
        Dim row As DataRowView
        Dim InvoiceTable As DataTable = Nothing

        'Setting PAGE 'e' clip box Rectangle width
        Dim tRectfVisibleClipBounds As RectangleF = e.Graphics.VisibleClipBounds
        ' The reported clip width is kept only when it lies within 5 units of the derived width;
        ' otherwise the derived width is used. For example, a derived 283 with a reported 280
        ' keeps 280, while a reported 300 falls back to 283. Every later layout calculation starts
        ' from the chosen value.
        If Math.Abs(OldWayVisibleClipBoundsWidth - tRectfVisibleClipBounds.Width) < 5 Then 'OLD WAY OF ROUGHLY DETERMINING PRINTER CLIPBOX WIDTH
            VisibleClipBoundsWidth = e.Graphics.VisibleClipBounds.Width
        Else
            VisibleClipBoundsWidth = (PrinterPaperWidthOldWay / 14.39640911223211)
        End If

        'Get Employee Name
        If Not salesperson1 = "none" Then
            OpenEmployee()
            Dim empCon As New SQLiteConnection(SQLConnectionString)
            Dim empSQLQuery As New SQLiteCommand("SELECT * FROM Employee WHERE empnumber = @salesperson", empCon)
            empSQLQuery.Parameters.AddWithValue("@salesperson", salesperson1)
            empCon.Open()

            Dim CustomerSQLite_DataReader As SQLiteDataReader
            CustomerSQLite_DataReader = empSQLQuery.ExecuteReader()
            ' If several employee rows match, the last one read sets the name. If none match,
            ' EmpFN and EmpLN keep whatever they already held, and that earlier name is what
            ' prints on the employee row.
            While CustomerSQLite_DataReader.Read
                EmpFN = CustomerSQLite_DataReader.Item("empfn").ToString 'Employee FNAME from DATABASE
                EmpLN = CustomerSQLite_DataReader.Item("empln").ToString 'Employee LNAME from DATABASE
            End While
            CustomerSQLite_DataReader.Close()
            empCon.Close()
        End If

        ' Customer details are fetched only when the CustomerName flag is set. The same flag later
        ' decides whether the name, address and phone block prints, so both places must stay in
        ' step.
        If CustomerName = True Then
            OpenCustomer()
            Dim CustomerSQLite_Connection As New SQLiteConnection(SQLConnectionString)
            Dim CustomerSQLite_Query As New SQLiteCommand("SELECT * FROM Customer WHERE customerid = @customerid", CustomerSQLite_Connection)
            CustomerSQLite_Query.Parameters.AddWithValue("@customerid", customerid)
            CustomerSQLite_Connection.Open()

            Dim CustomerSQLite_DataReader As SQLiteDataReader
            CustomerSQLite_DataReader = CustomerSQLite_Query.ExecuteReader()
            ' The same last-row-wins rule as the employee read applies here: with no matching
            ' customer, the name, address and phone fields keep their previous values.
            While CustomerSQLite_DataReader.Read
                FName = CustomerSQLite_DataReader.Item("FName").ToString 'Customer Name from Database
                Lname = CustomerSQLite_DataReader.Item("Lname").ToString 'Last Name from Database
                Address = CustomerSQLite_DataReader.Item("Address").ToString 'Address from Database
                city = CustomerSQLite_DataReader.Item("city").ToString 'City from Database
                State = CustomerSQLite_DataReader.Item("State").ToString 'State from Database
                Zip = CustomerSQLite_DataReader.Item("Zip").ToString 'Zip from Database
                Country = CustomerSQLite_DataReader.Item("Country").ToString 'Country from Database
                home = CustomerSQLite_DataReader.Item("home").ToString 'Customer home phone from Database
                Cell = CustomerSQLite_DataReader.Item("Cell").ToString 'Customer cell phone from Database
                Work = CustomerSQLite_DataReader.Item("work").ToString 'Customer work phone from Database

            End While
            CustomerSQLite_DataReader.Close()
            CustomerSQLite_Connection.Close()
        End If

        invoice1 = "Invoice #: " 'Invoice Number-Static label
        register1 = "Register ID: " 'Register ID-Static label
        location = "Location: " 'Location-Static label
        dateandtime = "Date and time: " 'Column Titles
        employee = "Employee: "
        customer = "For: "

        ' Layout starts at the top margin of PrintDocument1's default page settings.
        y = PrintDocument1.DefaultPageSettings.Margins.Top

        'Print company logo
        If Not logo = "none" And FExists(logo) And ReceiptLogo = True Then
            Dim Picture As Image
            Picture = Image.FromFile(logo)
            Dim Hpicture, Wpicture, Wscale As Single
            ' Logo sizing is measured against the usable width; for example, clip width 300 and
            ' Hpm 10 give 270. A 540x200 image gets Wscale 0.5 and draws as 270x100. A narrower
            ' image keeps its size and is centered. An image exactly 270 wide falls to the last
            ' branch and draws unscaled at the left.
            If Picture.Width > VisibleClipBoundsWidth - (VisibleClipBoundsWidth * Hpm / 100) Then
                Wscale = ((VisibleClipBoundsWidth - (VisibleClipBoundsWidth * Hpm / 100)) / Picture.Width)

                Wpicture = Picture.Width * Wscale
                Hpicture = Picture.Height * Wscale

                ' The logo is drawn at the page origin, not at y. Only the height it takes is
                ' added to y, so the following text sits below it.
                e.Graphics.DrawImage(Picture, 0, 0, Wpicture, Hpicture)

                y = y + Hpicture

            ElseIf Picture.Width < VisibleClipBoundsWidth - (VisibleClipBoundsWidth * Hpm / 100) Then
                Dim diff As Single = VisibleClipBoundsWidth - (VisibleClipBoundsWidth * Hpm / 100)
                Dim excessdiff As Single = diff - Picture.Width

                ' For a 170-wide image in a 270 usable width, excessdiff is 100, so the image
                ' starts 50 units in.
                e.Graphics.DrawImage(Picture, excessdiff / 2, 0)
                y = y + Picture.Height

            Else
                e.Graphics.DrawImage(Picture, 0, 0)
                y = y + Picture.Height
            End If
            Picture.Dispose()
        End If

        y = y + printFont.Height
        ' The invoice id is wrapped in asterisks, then measured and centered in BarcodeFont1. The
        ' font is rebuilt from ReceiptFontName afterwards so that later measurements are not taken
        ' in the barcode font.
        If BarcodeReceipt Then
            printFont = New Font(BarcodeFont1, ReceiptFontSize)
            Dim VisibleClipBoundsWidth_Barcode As Single = (VisibleClipBoundsWidth - (VisibleClipBoundsWidth * Hpm / 100))
            Dim barcodesize As SizeF = e.Graphics.MeasureString("*" & invoiceid & "*", printFont)
            Dim BarcodeX As Single = (VisibleClipBoundsWidth_Barcode - barcodesize.Width) / 2
            e.Graphics.DrawString("*" & invoiceid & "*", printFont, Brushes.Black, BarcodeX, y)
            y = y + printFont.Height
            printFont = New Font(ReceiptFontName, ReceiptFontSize)
            y = y + printFont.Height
        End If
        ' The company name, phone and address rows each repeat the same centering pattern, one row
        ' apiece.
        Dim VisibleClipBoundsWidth_CompanyName1 As Single = (VisibleClipBoundsWidth - (VisibleClipBoundsWidth * Hpm / 100))
        Dim CompanyName1size As SizeF = e.Graphics.MeasureString(CompanyName1, printFont)
        Dim CompanyName1X As Single = (VisibleClipBoundsWidth_CompanyName1 - CompanyName1size.Width) / 2
        e.Graphics.DrawString(CompanyName1, printFont, Brushes.Black, CompanyName1X, y)
        y = y + printFont.Height

        Dim VisibleClipBoundsWidth_CompanyPhone As Single = (VisibleClipBoundsWidth - (VisibleClipBoundsWidth * Hpm / 100))
        Dim CompanyPhonesize As SizeF = e.Graphics.MeasureString(CompanyPhone, printFont)
        Dim CompanyPhoneX As Single = (VisibleClipBoundsWidth_CompanyPhone - CompanyPhonesize.Width) / 2
        e.Graphics.DrawString(CompanyPhone, printFont, Brushes.Black, CompanyPhoneX, y)
        y = y + printFont.Height

        Dim VisibleClipBoundsWidth_CompanyAddress As Single = (VisibleClipBoundsWidth - (VisibleClipBoundsWidth * Hpm / 100))
        Dim CompanyAddresssize As SizeF = e.Graphics.MeasureString(CompanyAddress, printFont)
        Dim CompanyAddressX As Single = (VisibleClipBoundsWidth_CompanyAddress - CompanyAddresssize.Width) / 2
        e.Graphics.DrawString(CompanyAddress, printFont, Brushes.Black, CompanyAddressX, y)
        y = y + printFont.Height

        'Print invoice information below:
        y = y + printFont.Height 'add extra linefeed to separate header from invoice details
        'Print invoice Number
        e.Graphics.DrawString(invoice1 & invoiceid, printFont, Brushes.Black, 0, y)
        y = y + printFont.Height
        'Print register ID
        y = y + printFont.Height 'add extra linefeed
        ' The register line does not advance y, so the location text that follows is right-aligned
        ' on the same row.
        e.Graphics.DrawString(register1 & register, printFont, Brushes.Black, 0, y)
        'Print location
        Dim VisibleClipBoundsWidth_location As Single
        VisibleClipBoundsWidth_location = (VisibleClipBoundsWidth - (VisibleClipBoundsWidth * Hpm / 100))
        Dim locationinsize As SizeF = e.Graphics.MeasureString(location & CompanyLocation, printFont)
        Dim locationinx As Single = (VisibleClipBoundsWidth_location - locationinsize.Width)
        e.Graphics.DrawString(location & CompanyLocation, printFont, Brushes.Black, locationinx, y)
        y = y + printFont.Height
        'Print date and time
        e.Graphics.DrawString(dateandtime & dd & " / " & tt, printFont, Brushes.Black, 0, y)

        y = y + printFont.Height

        'Print employee name
        If (salesperson1 <> "none" And salesperson1 <> "") Then 'if employee record exists - print employee name in receipt
            ' This row prints only when salesperson1 is neither "none" nor empty. The lookup above
            ' ran for any value other than "none".
            e.Graphics.DrawString(employee & EmpFN & " " & EmpLN, printFont, Brushes.Black, 0, y)
            y = y + printFont.Height
        End If

        y = y + printFont.Height

        'Print company table
        If table1 <> "" Then
            ' This row prints only when table1 is non-empty; a blank row follows either way.
            e.Graphics.DrawString(customer & table1, printFont, Brushes.Black, 0, y)
            y = y + printFont.Height
        End If
        y = y + printFont.Height

        ' Line1 grows one dash at a time until its measured width reaches the usable width, so it
        ' ends as the first length at least that wide. The same string is reused for every
        ' separator further down.
        Line1 = "-"
        While (((VisibleClipBoundsWidth - (VisibleClipBoundsWidth * Hpm / 100)) > e.Graphics.MeasureString(Line1, printFont).Width))
            Line1 = Line1 + "-"
        End While


        e.Graphics.DrawString(Line1, printFont, Brushes.Black, 0, y)
        y = y + printFont.Height

        '=======================================DATABASE CONNECTION COMMANDS=================================================================

        SQLConnectionString = "Data Source=" & dbpath & ";Password=rm321"
        ' The query joins the cross rows with invoice, customer and inventory, so a cross row
        ' whose customer or item has no matching row is left off the receipt. Rows come back
        ' ordered by lineid.
        SqlCommandString = "select [cross].lineid as LineID,[cross].itemid as ItemID,inventory.itemdescription as Description,[cross].qty as Qty,[cross].price as Price,[cross].tax as Tax,[cross].tax2 as Tax2 from invoice,[cross],customer,inventory where invoice.invoiceid=[cross].invoiceid and customer.customerid=[cross].customerid and inventory.itemid=[cross].itemid and invoice.invoiceid = @invoiceid order by [cross].lineid "


        SQLCon = New SQLiteConnection(SQLConnectionString)
        SQLRecord = New SQLiteCommand(SqlCommandString, SQLCon)
        ' The invoice id is taken from Text1 with spaces trimmed, not from invoiceid, which only
        ' feeds the barcode and the invoice number row.
        SQLRecord.Parameters.AddWithValue("@invoiceid", Trim(Text1.Text))

        SQLCon.Open()
        SQLReader = SQLRecord.ExecuteReader()
        ' This first pass only counts the matching rows into k. endoffile is cleared so that the
        ' printing loop below runs at least once.
        k = 0
        endoffile = False
        While SQLReader.Read
            k = k + 1
        End While
        SQLReader.Close()
        SQLCon.Close()

        'Print Item,Itemdescription, and Price

        QtyTotal = 0

        ' The first pass loads the invoice lines into a new DataTable and binds it to
        ' BindingSource1 at its first row; each pass prints the current row, then moves forward
        ' to test for the end.
        Do While Not endoffile

            If InvoiceTable Is Nothing Then
            SQLConnectionString = "Data Source=" & dbpath & ";Password=rm321"
            SqlCommandString = "select [cross].lineid as LineID,[cross].itemid as ItemID,inventory.itemdescription as Description,[cross].qty as Qty,[cross].price as Price,[cross].tax as Tax,[cross].tax2 as Tax2 from invoice,[cross],customer,inventory where invoice.invoiceid=[cross].invoiceid and customer.customerid=[cross].customerid and inventory.itemid=[cross].itemid and invoice.invoiceid = @invoiceid order by [cross].lineid "


            SQLCon = New SQLiteConnection(SQLConnectionString)
            SQLRecord = New SQLiteCommand(SqlCommandString, SQLCon)
            SQLRecord.Parameters.AddWithValue("@invoiceid", Trim(Text1.Text))
            SQLCon.Open()
            SQLReader = SQLRecord.ExecuteReader()
            InvoiceTable = New DataTable(TableString)
            InvoiceTable.Load(SQLReader)
            Me.BindingSource1.DataSource = InvoiceTable
            SQLReader.Close()
            SQLCon.Close()
            BindingSource1.MoveFirst()
            End If
            If BindingSource1.Count = 0 Then Exit Do
            row = BindingSource1.Current
            line = row.Row.Item("lineid")
            price = row.Row.Item("price")

            qty = row.Row.Item("qty")
            ItemId = row.Row.Item("itemid")

            ' The line price is added to gt unchanged; tax is added on top later only when
            ' PostTaxInsertion is set.
            gt = gt + row.Row.Item("price")

            itemdescription = row.Row.Item("Description")
            BindingSource1.MoveNext()
            row = BindingSource1.Current
            ' MoveNext does not go past the last row, so if the row after the move still has the
            ' same lineid, the loop has reached the end. The row just read is still printed; with
            ' a single item, the first pass prints it and stops.
            If (line = row.Row.Item("lineid")) Then
                endoffile = True

            End If


            ' QtyTotal sums the qty column, so three of one item adds 3, not 1.
            QtyTotal = QtyTotal + qty 'increment QtyTotal by qty

            ' Quantity and description go on the left. The price, formatted to Decimals1 places,
            ' is right-aligned on the same row.
            e.Graphics.DrawString(qty & " " & itemdescription, printFont, Brushes.Black, 0, y)


            Dim VisibleClipBoundsWidth_location1 As Single
            VisibleClipBoundsWidth_location1 = (VisibleClipBoundsWidth - (VisibleClipBoundsWidth * Hpm / 100))
            Dim locationinsize1 As SizeF = e.Graphics.MeasureString("  " & FormatNumber(price, Decimals1), printFont)
            Dim locationinx1 As Single = (VisibleClipBoundsWidth_location1 - locationinsize1.Width)
            e.Graphics.DrawString("  " & FormatNumber(price, Decimals1), printFont, Brushes.Black, locationinx1, y)
            y = y + printFont.Height


        Loop

        'Calculate Tax totals

        row = BindingSource1.Current
        ' Tax grouping is skipped when no rows are bound, which leaves TaxArray and l as they
        ' were.
        If BindingSource1.Count > 0 Then
            l = 0
            foundtax = False
            ' TaxArray has one row per invoice line, the worst case when every line has a
            ' different rate pair. Column 0 holds tax, column 1 tax2, and column 2 the summed
            ' price as formatted text. l counts the groups filled so far.
            ReDim TaxArray(0 To BindingSource1.Count - 1, 0 To 2) '(TaxName1, TaxName2, TaxableAmount) As String
            BindingSource1.MoveFirst()

            row = BindingSource1.Current
            ' Lines that share both rates are merged into one group. For rows (6, 4, 10.00), (6,
            ' 4, 5.00) and (0, 0, 3.00), the result is (6, 4, 15.00) and (0, 0, 3.00), with l
            ' ending at 2.
            For a = 0 To BindingSource1.Count - 1
                If (l = 0) Then
                    TaxArray(0, 0) = row.Row.Item("tax")
                    TaxArray(0, 1) = row.Row.Item("tax2")
                    TaxArray(0, 2) = FormatNumber(row.Row.Item("price"), Decimals1)
                    l = l + 1
                Else
                    'Search through array to see if array item already exists
                    For m = l To 0 Step -1
                        If Trim(row.Row.Item("tax")) = Trim(TaxArray(m, 0)) And Trim(row.Row.Item("tax2")) = Trim(TaxArray(m, 1)) Then
                            TaxArray(m, 2) = FormatNumber(TaxArray(m, 2) + row.Row.Item("price"), Decimals1)
                            foundtax = True

                        End If
                    Next m
                    ' When a match was found, l is decremented here and incremented again below,
                    ' so the group count is unchanged. Otherwise the new group takes slot l and l
                    ' grows by one.
                    If foundtax = True Then ' tax already exists in the array - add its price to the subtotal
                        l = l - 1
                    Else 'tax is not in the array, create a new row with its values
                        TaxArray(l, 0) = row.Row.Item("tax")
                        TaxArray(l, 1) = row.Row.Item("tax2")
                        TaxArray(l, 2) = FormatNumber(row.Row.Item("price"), Decimals1)
                    End If
                    foundtax = False
                    l = l + 1
                End If

                BindingSource1.MoveNext()
                row = BindingSource1.Current
            Next a 'foreach dataset
        End If

        'START OF NEW TAX CALCULATION CODE

        If PostTaxInsertion = True Then
            ' With PostTaxInsertion set, prices exclude tax. Each group's tax is its amount times
            ' the rate over 100, rounded per group to Decimals1; for example, 15.00 at 6 percent
            ' adds 0.90 to tx. The rounded tx and tx2 are then added to gt.
            For m = 0 To l - 1
                ' For a negative group amount, the rates are negated before the same formula is
                ' applied; the other branches below do the same.
                If TaxArray(m, 2) >= 0 Then
                    tx = tx + FormatNumber(((TaxArray(m, 2) * TaxArray(m, 0)) / 100), Decimals1)
                    tx2 = tx2 + (FormatNumber(((TaxArray(m, 2) * TaxArray(m, 1)) / 100), Decimals1))
                Else
                    tx = tx + FormatNumber(((TaxArray(m, 2) * (-1 * TaxArray(m, 0))) / 100), Decimals1)
                    tx2 = tx2 + (FormatNumber(((TaxArray(m, 2) * (-1 * TaxArray(m, 1))) / 100), Decimals1))
                End If
            Next m
            tx = FormatNumber(tx, Decimals1)
            tx2 = FormatNumber(tx2, Decimals1)
            gt = gt + FormatNumber(tx, Decimals1) + FormatNumber(tx2, Decimals1)

        Else

            For m = 0 To l - 1
                ' Otherwise prices already include tax, so it is extracted rather than added and
                ' gt is left as is. With TaxCodependent set, tax2 is taken off first and tax is
                ' taken from the remainder: 115.50 with tax2 5 and tax 10 gives tx2 = 115.50 -
                ' 110.00 = 5.50 and tx = 110.00 - 100.00 = 10.00.
                If TaxCodependent = True Then
                    If TaxArray(m, 2) >= 0 Then
                        tx2 = tx2 + FormatNumber((TaxArray(m, 2) - (TaxArray(m, 2) / (1 + (TaxArray(m, 1) / 100)))), Decimals1)
                        tx = tx + FormatNumber(((TaxArray(m, 2) / (1 + (TaxArray(m, 1) / 100))) - ((TaxArray(m, 2) / (1 + (TaxArray(m, 1) / 100))) / (1 + (TaxArray(m, 0) / 100)))), Decimals1)
                    Else
                        tx2 = tx2 + FormatNumber((TaxArray(m, 2) - (TaxArray(m, 2) / (1 + (-1 * TaxArray(m, 1) / 100)))), Decimals1)
                        tx = tx + FormatNumber(((TaxArray(m, 2) / (1 + (-1 * TaxArray(m, 1) / 100))) - ((TaxArray(m, 2) / (1 + (-1 * TaxArray(m, 1) / 100))) / (1 + (-1 * TaxArray(m, 0) / 100)))), Decimals1)
                    End If
                Else
                    If TaxArray(m, 2) >= 0 Then
                        ' Without TaxCodependent, both rates apply to the same base: the amount
                        ' divided by one plus the combined rate. For 110.00 with rates 6 and 4,
                        ' the base is 100.00, so tx gains 6.00 and tx2 gains 4.00.
                        tx = tx + FormatNumber(((TaxArray(m, 2) / (1 + ((Val(TaxArray(m, 0)) + Val(TaxArray(m, 1))) / 100))) * TaxArray(m, 0) / 100), Decimals1)
                        tx2 = tx2 + (FormatNumber(((TaxArray(m, 2) / (1 + ((Val(TaxArray(m, 0)) + Val(TaxArray(m, 1))) / 100))) * TaxArray(m, 1)) / 100, Decimals1))

                    Else
                        tx = tx + FormatNumber(((TaxArray(m, 2) / (1 + ((Val(-1 * TaxArray(m, 0)) + Val(-1 * TaxArray(m, 1))) / 100))) * (-1 * TaxArray(m, 0)) / 100), Decimals1)
                        tx2 = tx2 + (FormatNumber(((TaxArray(m, 2) / (1 + ((Val(-1 * TaxArray(m, 0)) + Val(-1 * TaxArray(m, 1))) / 100))) * (-1 * TaxArray(m, 1)) / 100), Decimals1))

                    End If
                End If
            Next m
            ' tx and tx2 are rounded again after summing. These rounded values are the ones that
            ' print and the ones the subtotal subtracts.
            tx = FormatNumber(tx, Decimals1)
            tx2 = FormatNumber(tx2, Decimals1)
        End If

        TipDue = "TIP: "
        TotalDue = "TOTAL: "
        SubTotal = "SubTotal: "
        GrandTotal = "TOTAL: "
        Collected = "Collected: "
        ChangeDue = "Change Due: "
        QuantityPurchased = "# of Items: "
        PaymentTitle = "Payment Method: "
        customerid1 = "Customer ID: "
        CustomerName1 = "Customer: "
        Home1 = "Home: "
        Cell1 = "Cell: "
        Work1 = "Work: "

        ' The subtotal is gt minus both taxes, each rounded to Decimals1 first. In the inclusive
        ' example, gt 110.00 with tx 6.00 and tx2 4.00 prints 100.00.
        gt1 = FormatNumber(FormatNumber(gt, Decimals1) - FormatNumber(tx, Decimals1) - FormatNumber(tx2, Decimals1), Decimals1)


        ' ReceiptReprint is cleared once the totals are worked out.
        ReceiptReprint = False

        e.Graphics.DrawString(Line1, printFont, Brushes.Black, 0, y)
        y = y + printFont.Height

        e.Graphics.DrawString(SubTotal, printFont, Brushes.Black, 0, y)
        Dim VisibleClipBoundsWidth_gt1 As Single = (VisibleClipBoundsWidth - (VisibleClipBoundsWidth * Hpm / 100))
        ' Amounts are prefixed with sign and two spaces and then right-aligned; the same pattern
        ' follows for each tax and for the total.
        Dim gt1size As SizeF = e.Graphics.MeasureString(sign & "  " & FormatNumber(gt1, Decimals1), printFont)
        Dim gt1x As Single = (VisibleClipBoundsWidth_gt1 - gt1size.Width)
        e.Graphics.DrawString(sign & "  " & FormatNumber(gt1, Decimals1), printFont, Brushes.Black, gt1x, y)
        y = y + printFont.Height

        'Print Tax1

        e.Graphics.DrawString(taxname1 & ": ", printFont, Brushes.Black, 0, y)

        Dim VisibleClipBoundsWidth_xtax As Single = (VisibleClipBoundsWidth - (VisibleClipBoundsWidth * Hpm / 100))
        Dim xtaxsize As SizeF = e.Graphics.MeasureString(sign & "  " & FormatNumber(tx, Decimals1), printFont)
        Dim xtaxx As Single = (VisibleClipBoundsWidth_xtax - xtaxsize.Width)
        e.Graphics.DrawString(sign & "  " & FormatNumber(tx, Decimals1), printFont, Brushes.Black, xtaxx, y)
        y = y + printFont.Height
        '-----------------------------------------------------------

        'Print Tax2

        If (Trim(taxname2) <> "none") Then
            ' The second tax row is left out when taxname2, trimmed, is "none". tx2 still takes
            ' part in the subtotal arithmetic above.
            e.Graphics.DrawString(taxname2 & ": ", printFont, Brushes.Black, 0, y)
            Dim VisibleClipBoundsWidth_xtax1 As Single = (VisibleClipBoundsWidth - (VisibleClipBoundsWidth * Hpm / 100))
            Dim xtaxsize1 As SizeF = e.Graphics.MeasureString(sign & "  " & FormatNumber(tx2, Decimals1), printFont)
            Dim xtaxx1 As Single = (VisibleClipBoundsWidth_xtax1 - xtaxsize1.Width)
            e.Graphics.DrawString(sign & "  " & FormatNumber(tx2, Decimals1), printFont, Brushes.Black, xtaxx1, y)
            y = y + printFont.Height
        End If
        ' ----------------------------------------------------------------
        'Print TOTAL

        e.Graphics.DrawString(GrandTotal, printFont, Brushes.Black, 0, y)
        Dim VisibleClipBoundsWidth_TotalDue As Single = (VisibleClipBoundsWidth - (VisibleClipBoundsWidth * Hpm / 100))
        ' The TOTAL row prints gt, which includes tax either because the prices already did or
        ' because it was added above.
        Dim TotalDuesize As SizeF = e.Graphics.MeasureString(sign & "  " & FormatNumber(gt, Decimals1), printFont)
        Dim TotalDuex As Single = (VisibleClipBoundsWidth_TotalDue - TotalDuesize.Width)
        e.Graphics.DrawString(sign & "  " & FormatNumber(gt, Decimals1), printFont, Brushes.Black, TotalDuex, y)
        y = y + printFont.Height

        e.Graphics.DrawString(Line1, printFont, Brushes.Black, 0, y)
        y = y + printFont.Height
        e.Graphics.DrawString(QuantityPurchased & " " & QtyTotal, printFont, Brushes.Black, 0, y)
        y = y + printFont.Height

        'Print Payment Type - option for split tender flash card type
        Dim VisibleClipBoundsWidth_payment As Single = (VisibleClipBoundsWidth - (VisibleClipBoundsWidth * Hpm / 100))
        Dim paymentsize As SizeF = e.Graphics.MeasureString(PaymentTitle & payment, printFont)

        ' If the whole payment row fits the usable width, it prints as one row. Otherwise payment
        ' is split on single spaces and each word gets its own row, with the first word after the
        ' title. For example, "Cash CC Visa" prints as "Payment Method: Cash", then "CC", then
        ' "Visa".
        If VisibleClipBoundsWidth_payment >= paymentsize.Width Then
            e.Graphics.DrawString(PaymentTitle & payment, printFont, Brushes.Black, 0, y)
            y = y + printFont.Height
        Else
            Dim pmt() As String
            pmt = Trim(payment).Split(" ")
            For i As Integer = 0 To UBound(pmt)
                If i = 0 Then
                    e.Graphics.DrawString(PaymentTitle & pmt(i), printFont, Brushes.Black, 0, y)
                    y = y + printFont.Height
                Else
                    e.Graphics.DrawString(pmt(i), printFont, Brushes.Black, 0, y)
                    y = y + printFont.Height
                End If
            Next i

        End If


        ' A customerid of "0", after trimming, means no customer block. Any other id prints
        ' right-aligned, followed by a blank row.
        If Not (Trim(customerid) = "0") Then
            'Print Customer ID:
            Dim VisibleClipBoundsWidth_customerid As Single = ((VisibleClipBoundsWidth - (VisibleClipBoundsWidth * Hpm / 100)))
            Dim customeridsize As SizeF = e.Graphics.MeasureString(customerid1 & customerid, printFont)
            Dim customeridx As Single = (VisibleClipBoundsWidth_customerid - customeridsize.Width)
            e.Graphics.DrawString(customerid1 & customerid, printFont, Brushes.Black, customeridx, y)
            y = y + printFont.Height

            y = y + printFont.Height
            'Print Customer information
            If (CustomerName = True) Then
                ' "none" marks a missing value. The name row needs both first and last name, and
                ' the address block keys off Address alone before printing the street, the
                ' city/state/zip row and the country.
                If (Not Lname = "none" And Not FName = "none") Then
                    'Print Customer Name:
                    Dim VisibleClipBoundsWidth_CustomerName1 As Single = ((VisibleClipBoundsWidth - (VisibleClipBoundsWidth * Hpm / 100)))
                    Dim CustomerName1size As SizeF = e.Graphics.MeasureString(CustomerName1 & FName & " " & Lname, printFont)
                    Dim CustomerName1x As Single = (VisibleClipBoundsWidth_CustomerName1 - CustomerName1size.Width)
                    e.Graphics.DrawString(CustomerName1 & FName & " " & Lname, printFont, Brushes.Black, CustomerName1x, y)
                    y = y + printFont.Height

                    ' Print customer address
                    If (CustomerAddress = True) Then
                        If (Not Address = "none") Then
                            Dim VisibleClipBoundsWidth_CustomerAddressline As Single = (VisibleClipBoundsWidth - (VisibleClipBoundsWidth * Hpm / 100))
                            Dim CustomerAddressline1size As SizeF = e.Graphics.MeasureString(Address, printFont)
                            Dim CustomerAddressline1x As Single = (VisibleClipBoundsWidth_CustomerAddressline - CustomerAddressline1size.Width)
                            e.Graphics.DrawString(Address, printFont, Brushes.Black, CustomerAddressline1x, y)
                            y = y + printFont.Height

                            Dim VisibleClipBoundsWidth_CustomerAddressline2 As Single = (VisibleClipBoundsWidth - (VisibleClipBoundsWidth * Hpm / 100))
                            Dim CustomerAddressline2size As SizeF = e.Graphics.MeasureString(city & ", " & State & " " & Zip, printFont)
                            Dim CustomerAddressline2x As Single = (VisibleClipBoundsWidth_CustomerAddressline2 - CustomerAddressline2size.Width)
                            e.Graphics.DrawString(city & ", " & State & " " & Zip, printFont, Brushes.Black, CustomerAddressline2x, y)
                            y = y + printFont.Height

                            Dim VisibleClipBoundsWidth_CustomerAddressline3 As Single = (VisibleClipBoundsWidth - (VisibleClipBoundsWidth * Hpm / 100))
                            Dim CustomerAddressline3size As SizeF = e.Graphics.MeasureString(Country, printFont)
                            Dim CustomerAddressline3x As Single = (VisibleClipBoundsWidth_CustomerAddressline3 - CustomerAddressline3size.Width)
                            e.Graphics.DrawString(Country, printFont, Brushes.Black, CustomerAddressline3x, y)
                            y = y + printFont.Height

                        End If
                    End If 'Print customer address

                    'Print customer phone contact information        
                    If (CustomerPhone = True) Then
                        ' The phone block prints when any of the home, cell and work numbers is
                        ' not "none", and each number has its own "none" check.
                        If Not (home = "none" And Cell = "none" And Work = "none") Then
                            If home <> "none" Then
                                'Print Home phone
                                Dim VisibleClipBoundsWidth_CustomerHome1 As Single = (VisibleClipBoundsWidth - (VisibleClipBoundsWidth * Hpm / 100))
                                Dim CustomerHome1size As SizeF = e.Graphics.MeasureString(Home1 & home, printFont)
                                Dim CustomerHome1x As Single = (VisibleClipBoundsWidth_CustomerHome1 - CustomerHome1size.Width)
                                e.Graphics.DrawString(Home1 & home, printFont, Brushes.Black, CustomerHome1x, y)
                                y = y + printFont.Height
                            End If

                            If Cell <> "none" Then
                                'Print Cell phone
                                Dim VisibleClipBoundsWidth_CustomerCell1 As Single = (VisibleClipBoundsWidth - (VisibleClipBoundsWidth * Hpm / 100))
                                Dim CustomerCell1size As SizeF = e.Graphics.MeasureString(Cell1 & Cell, printFont)
                                Dim CustomerCell1x As Single = (VisibleClipBoundsWidth_CustomerCell1 - CustomerCell1size.Width)
                                e.Graphics.DrawString(Cell1 & Cell, printFont, Brushes.Black, CustomerCell1x, y)
                                y = y + printFont.Height
                            End If

                            If Work <> "none" Then
                                'Print Work phone
                                Dim VisibleClipBoundsWidth_CustomerWork1 As Single = (VisibleClipBoundsWidth - (VisibleClipBoundsWidth * Hpm / 100))
                                Dim CustomerWork1size As SizeF = e.Graphics.MeasureString(Work1 & Work, printFont)
                                Dim CustomerWork1x As Single = (VisibleClipBoundsWidth_CustomerWork1 - CustomerWork1size.Width)
                                e.Graphics.DrawString(Work1 & Work, printFont, Brushes.Black, CustomerWork1x, y)
                                y = y + printFont.Height
                            End If


                        End If
                    End If 'Print customer phone contact number
                End If
            End If 'Print customer information
        End If 'if customer id is not 0

        ' Unless AutoReprint is set, EMV is cleared here, so EMV data can print only on an
        ' automatic reprint.
        If AutoReprint = False Then
            EMV = False
        End If
        'Print EMV receipt code if commands positions are less than or equal to total positions in EmvReceipt
        For n = 1 To Len(Trim(payment)) - 1
            ' The scan compares two characters at a time, case-insensitively, against "CC".
            If Trim(UCase(Mid(payment, n, 2))) = "CC" And EMV = True Then

                ' EmvReceipt is a "~"-separated list of name=value entries. Each name prints with
                ' its first letter upper-cased and the rest lower-cased, and the value is
                ' right-aligned on the same row, so "LABEL=value" prints "Label:" on the left and
                ' "value" on the right. An entry without "=" has no item(1) and raises an
                ' IndexOutOfRangeException.
                Dim Dict = Trim(EmvReceipt).Split("~")
                'Print EMV command codes and then EMV codes     
                y = y + printFont.Height
                For p = 0 To UBound(Dict)
                    Dim item = Trim(Dict(p)).Split("=")
                    e.Graphics.DrawString(UCase(Microsoft.VisualBasic.Left(item(0), 1)) & LCase(Microsoft.VisualBasic.Right(item(0), Len(item(0)) - 1)) & ":", printFont, Brushes.Black, 0, y)
                    Dim VisibleClipBoundsWidth_emv As Single = (VisibleClipBoundsWidth - (VisibleClipBoundsWidth * Hpm / 100))
                    Dim emvsize As SizeF = e.Graphics.MeasureString(item(1), printFont)
                    Dim emvx As Single = (VisibleClipBoundsWidth_emv - emvsize.Width)
                    e.Graphics.DrawString(item(1), printFont, Brushes.Black, emvx, y)
                    y = y + printFont.Height
                Next p
            End If


            ' When PreAuthorization is set, blank tip and total lines are printed right-aligned,
            ' with an extra blank row between them.
            If PreAuthorization = True And n = 1 Then
                y = y + printFont.Height
                'Print Tip:
                Dim VisibleClipBoundsWidth_tip As Single = (VisibleClipBoundsWidth - (VisibleClipBoundsWidth * Hpm / 100))
                Dim tipsize As SizeF = e.Graphics.MeasureString(TipDue & "__________", printFont)
                Dim tipx As Single = (VisibleClipBoundsWidth_tip - tipsize.Width)
                e.Graphics.DrawString(TipDue & "__________", printFont, Brushes.Black, tipx, y)
                y = y + printFont.Height

                'Print Total Due
                y = y + printFont.Height 'add extra linefeed
                Dim VisibleClipBoundsWidth_total As Single = (VisibleClipBoundsWidth - (VisibleClipBoundsWidth * Hpm / 100))
                Dim totalsize As SizeF = e.Graphics.MeasureString(TotalDue & "__________", printFont)
                Dim totalx As Single = (VisibleClipBoundsWidth_total - totalsize.Width)
                e.Graphics.DrawString(TotalDue & "__________", printFont, Brushes.Black, totalx, y)
                y = y + printFont.Height
            End If

            ' A CC match prints a centered signature line and a three-row cardholder agreement,
            ' then sets n to Len(Trim(payment)). Next then pushes n past the bound, so this
            ' block prints at most once. For "CC Visa", the match is at n 1, n becomes 7 and then
            ' 8, which is past the bound of 6.
            If Trim(UCase(Mid(payment, n, 2))) = "CC" Then
                y = y + printFont.Height
                Dim VisibleClipBoundsWidth_X As Single = (VisibleClipBoundsWidth - (VisibleClipBoundsWidth * Hpm / 100))
                Dim Xsize As SizeF = e.Graphics.MeasureString("X____________________________", printFont)
                Dim Xx As Single = (VisibleClipBoundsWidth_X - Xsize.Width) / 2
                e.Graphics.DrawString("X____________________________", printFont, Brushes.Black, Xx, y)

                y = y + printFont.Height
                Dim VisibleClipBoundsWidth_Buyer1 As Single = (VisibleClipBoundsWidth - (VisibleClipBoundsWidth * Hpm / 100))
                Dim Buyer1size As SizeF = e.Graphics.MeasureString("Buyer agrees to pay total amount", printFont)
                Dim Buyer1x As Single = (VisibleClipBoundsWidth_Buyer1 - Buyer1size.Width) / 2
                e.Graphics.DrawString("Buyer agrees to pay total amount", printFont, Brushes.Black, Buyer1x, y)

                y = y + printFont.Height
                Dim VisibleClipBoundsWidth_Buyer2 As Single = (VisibleClipBoundsWidth - (VisibleClipBoundsWidth * Hpm / 100))
                Dim Buyer2size As SizeF = e.Graphics.MeasureString("above according to cardholder's", printFont)
                Dim Buyer2x As Single = (VisibleClipBoundsWidth_Buyer2 - Buyer2size.Width) / 2
                e.Graphics.DrawString("above according to cardholder's", printFont, Brushes.Black, Buyer2x, y)

                y = y + printFont.Height
                Dim VisibleClipBoundsWidth_Buyer3 As Single = (VisibleClipBoundsWidth - (VisibleClipBoundsWidth * Hpm / 100))
                Dim Buyer3size As SizeF = e.Graphics.MeasureString("agreement with issuer.", printFont)
                Dim Buyer3x As Single = (VisibleClipBoundsWidth_Buyer3 - Buyer3size.Width) / 2
                e.Graphics.DrawString("agreement with issuer.", printFont, Brushes.Black, Buyer3x, y)

                y = y + printFont.Height
                y = y + printFont.Height
                n = Len(Trim(payment))
            End If
        Next n


        ' Change prints only on a non-refund receipt whose payment is exactly "Cash" and when
        ' amtcol is positive. Change is amtcol minus gt, so 120.00 collected against 110.00 prints
        ' 10.00.
        If RefundPrint = False Then
            If (payment = "Cash") Then
                If amtcol > 0 Then
                    '=====================================================CHANGE DUE AREA=================================================================
                    'Print Paid + writing + amount
                    e.Graphics.DrawString(Collected & sign & " " & FormatNumber(amtcol, Decimals1), printFont, Brushes.Black, 0, y)
                    y = y + printFont.Height

                    e.Graphics.DrawString(ChangeDue & sign & " " & FormatNumber(amtcol - gt, Decimals1), printFont, Brushes.Black, 0, y)
                    y = y + printFont.Height
                    'END Print Paid + writing + amount
                    '==================================================END OF CHANGE DUE AREA==============================================================
                End If
            End If
        Else
            ' Refund receipts print RefundAmt instead and skip the change rows, whatever the
            ' payment.
            e.Graphics.DrawString("Refund Amount:" & sign & " " & FormatNumber(RefundAmt, Decimals1), printFont, Brushes.Black, 0, y)
            y = y + printFont.Height
        End If

        y = y + printFont.Height
        ' Print End Message:
        Dim theStringFormat As New StringFormat
        theStringFormat.Alignment = StringAlignment.Center
        ' Each closing message is measured twice: once unconstrained, to see whether it fits on
        ' one row, and once wrapped to the usable width. A message that fits is centered by hand;
        ' a longer one is drawn into a rectangle of its wrapped size with centered alignment.
        Dim size3 As SizeF = e.Graphics.MeasureString(endmsg, printFont, CInt(VisibleClipBoundsWidth - (VisibleClipBoundsWidth * Hpm / 100)))
        Dim endmsgsize As SizeF = e.Graphics.MeasureString(endmsg, printFont)
        If endmsgsize.Width < (VisibleClipBoundsWidth) - (VisibleClipBoundsWidth * Hpm / 100) Then
            Dim VisibleClipBoundsWidth_endmsg As Single = (VisibleClipBoundsWidth - (VisibleClipBoundsWidth * Hpm / 100))
            Dim endmsgx As Single = (VisibleClipBoundsWidth_endmsg - endmsgsize.Width) / 2
            e.Graphics.DrawString(endmsg, printFont, Brushes.Black, endmsgx, y)
        Else
            e.Graphics.DrawString(endmsg, printFont, Brushes.Black, New Rectangle(0, y, size3.Width, size3.Height), theStringFormat)
        End If
        ' y grows by the wrapped height either way, so a message that wrapped to three rows moves
        ' the next one down by three font heights plus a blank row.
        y = y + size3.Height
        y = y + printFont.Height


        ' The second and third messages follow the same fit-or-wrap rule.
        Dim size4 As SizeF = e.Graphics.MeasureString(endmsg2, printFont, CInt(VisibleClipBoundsWidth - (VisibleClipBoundsWidth * Hpm / 100)))
        Dim endmsg2size As SizeF = e.Graphics.MeasureString(endmsg2, printFont)
        If endmsg2size.Width < (VisibleClipBoundsWidth) - (VisibleClipBoundsWidth * Hpm / 100) Then
            Dim VisibleClipBoundsWidth_endmsg2 As Single = ((VisibleClipBoundsWidth - (VisibleClipBoundsWidth * Hpm / 100)))
            Dim endmsg2x As Single = (VisibleClipBoundsWidth_endmsg2 - endmsg2size.Width) / 2
            e.Graphics.DrawString(endmsg2, printFont, Brushes.Black, endmsg2x, y)
        Else
            e.Graphics.DrawString(endmsg2, printFont, Brushes.Black, New Rectangle(0, y, size4.Width, size4.Height), theStringFormat)
        End If
        y = y + size4.Height

        'Print third header:

        y = y + printFont.Height

        Dim size5 As SizeF = e.Graphics.MeasureString(endmsg3, printFont, CInt(VisibleClipBoundsWidth - (VisibleClipBoundsWidth * Hpm / 100)))
        Dim endmsg3size As SizeF = e.Graphics.MeasureString(endmsg3, printFont)
        If endmsg3size.Width < (VisibleClipBoundsWidth - (VisibleClipBoundsWidth * Hpm / 100)) Then
            Dim VisibleClipBoundsWidth_endmsg3 As Single = (VisibleClipBoundsWidth - (VisibleClipBoundsWidth * Hpm / 100))
            Dim endmsg3x As Single = (VisibleClipBoundsWidth_endmsg3 - endmsg3size.Width) / 2
            e.Graphics.DrawString(endmsg3, printFont, Brushes.Black, endmsg3x, y)
        Else
            e.Graphics.DrawString(endmsg3, printFont, Brushes.Black, New Rectangle(0, y, size5.Width, size5.Height), theStringFormat)
        End If

        ' amtcol is cleared after printing, so a later print without a new collected amount skips
        ' the change rows.
        amtcol = 0
        '===========================================================================================================================================================================================
    End Sub

End Class
