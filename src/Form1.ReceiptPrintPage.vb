Imports System.Data.SQLite

Partial Friend Class Form1
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Draws the whole receipt on a single page and moves a running Top coordinate down after each
    ''' element. HasMorePages is never set, so the receipt is one page however many rows it has.
    ''' While it walks the grid it also inserts one database row per sold line, so every call writes
    ''' those rows. It ends by clearing amtcol and setting PrintingPassedOK.
    ''' </summary>
    Private Sub PrintDocument1_PrintPage(sender As Object, e As Printing.PrintPageEventArgs) Handles PrintDocument1.PrintPage

        Dim PaperWidth As Single
        Dim font As Font = New Font(ReceiptFontName, ReceiptFontSize)
        ' gt, tx and tx2 are shared fields that are reset here and reloaded from the text boxes
        ' inside the item loop. With an empty grid the loop never runs, so tx and tx2 stay 0 on
        ' the tax lines.
        gt = 0.0
        tx = 0.0
        tx2 = 0.0

        Dim qty As Single
        Dim x As Integer
        Dim desc, itemid As String
        Dim lineid As Short
        Dim discount, price As Single
        Dim tax, tax2 As Single

        Dim incr As Short = 1

        Dim Collected As String = "Collected: "
        Dim ChangeDue As String = "Change Due: "

        Dim NumOfDVRows As Short
        NumOfDVRows = DataGridView1.RowCount

        x = 0
        ' QtyTotal adds up the qty of every grid row and is printed later as "# of Items", so it
        ' must start at zero for each receipt.
        QtyTotal = 0

        ' A candidate paper width is derived by dividing PrinterPaperWidthOldWay by a fixed
        ' divisor. The same division is repeated in the Else branch.
        Dim PrintingZoomFactor2 As Double = PrinterPaperWidthOldWay / 14.39640911223211

        ' The printer's clip width is used only when it lies within 5 units of the derived width;
        ' otherwise the derived width is used. Example: derived 280 with clip 283 gives 283, but
        ' clip 300 gives 280.
        If Math.Abs(PrintingZoomFactor2 - e.Graphics.VisibleClipBounds.Width) < 5 Then
            PaperWidth = e.Graphics.VisibleClipBounds.Width
        Else
            PaperWidth = PrinterPaperWidthOldWay / 14.39640911223211
        End If

        Dim Invoicenum As String = "Invoice #: "
        Dim RegisterTitle As String = "Register ID: "

        Dim Top As Single

        Dim Location As String = "Location: "
        Dim DateTimeTitle As String = "Date and time: "
        Dim EmployeeTitle As String = "Employee: "
        Dim ForTitle As String = "For: "

        Dim SQLCmd As SQLiteCommand
        Dim connection As SQLiteConnection

        Dim Lefty As Single
        Dim ZWidth, Zheight As Single
        Dim LogoImage As Image

        Dim FinalHeader As Single
        Dim CenteredText As SizeF
        Dim CenteredTextFinal As Single

        ' Top starts at the top margin. Every drawn element adds its height to it, and that is the
        ' only thing that keeps lines from overlapping.
        Top = PrintDocument1.DefaultPageSettings.Margins.Top

        'Logo
        If Not logo = "none" And FExists(logo) = True And ReceiptLogo = True Then
            LogoImage = System.Drawing.Bitmap.FromFile(logo)
            Try

            ' A logo wider than the usable width is scaled by the ratio. Example: a 504x200 image
            ' with usable width 252 gives Lefty 0.5, so it is drawn at 252x100 and Top grows by
            ' 100.
            If LogoImage.Width > PaperWidth - PaperWidth * Hpm / 100 Then
                Lefty = (PaperWidth - PaperWidth * Hpm / 100) / LogoImage.Width
                ZWidth = LogoImage.Width * Lefty
                Zheight = LogoImage.Height * Lefty
                e.Graphics.DrawImage(LogoImage, 0, 0, ZWidth, Zheight)
                Top = Top + Zheight
            ElseIf LogoImage.Width < PaperWidth - PaperWidth * Hpm / 100 Then
                ' For a narrower image, Lefty becomes the left offset that centres it at its
                ' natural size. Example: a 152-wide image in 252 gives an offset of 50.
                Lefty = (PaperWidth - PaperWidth * Hpm / 100 - LogoImage.Width) / 2
                e.Graphics.DrawImage(LogoImage, Lefty, 0)
                Top = Top + LogoImage.Height
            Else
                e.Graphics.DrawImage(LogoImage, 0, 0)
                Top = Top + LogoImage.Height
            End If
            Finally
                LogoImage.Dispose()
            End Try
            ' One blank line separates the logo from the next block.
            Top = Top + font.Height
        End If


        ' The invoice id is wrapped in asterisks and drawn centred in BarcodeFont1. The receipt
        ' font is restored afterwards, so every later line uses ReceiptFontName.
        If BarcodeReceipt Then

            font.Dispose()
            font = New Font(BarcodeFont1, ReceiptFontSize)

            FinalHeader = PaperWidth - PaperWidth * Hpm / 100
            CenteredText = e.Graphics.MeasureString("*" & invoiceid & "*", font)
            ' Centring offset is (usable width − text width) / 2. Example: 252 and 152 give x =
            ' 50.
            CenteredTextFinal = (FinalHeader - CenteredText.Width) / 2
            e.Graphics.DrawString("*" & invoiceid & "*", font, Brushes.Black, CenteredTextFinal, Top)

            Top = Top + font.Height
            font.Dispose()
            font = New Font(ReceiptFontName, ReceiptFontSize)

            Top = Top + font.Height
        End If


        ' Company name, phone and address are each centred with the same formula, one line apiece.
        FinalHeader = PaperWidth - PaperWidth * Hpm / 100
        CenteredText = e.Graphics.MeasureString(CompanyName1, font)
        CenteredTextFinal = (FinalHeader - CenteredText.Width) / 2
        e.Graphics.DrawString(CompanyName1, font, Brushes.Black, CenteredTextFinal, Top)

        Top = Top + font.Height

        FinalHeader = PaperWidth - PaperWidth * Hpm / 100
        CenteredText = e.Graphics.MeasureString(CompanyPhone, font)
        CenteredTextFinal = (FinalHeader - CenteredText.Width) / 2
        e.Graphics.DrawString(CompanyPhone, font, Brushes.Black, CenteredTextFinal, Top)
        Top = Top + font.Height

        FinalHeader = PaperWidth - PaperWidth * Hpm / 100
        CenteredText = e.Graphics.MeasureString(CompanyAddress, font)
        CenteredTextFinal = (FinalHeader - CenteredText.Width) / 2
        e.Graphics.DrawString(CompanyAddress, font, Brushes.Black, CenteredTextFinal, Top)

        Top = Top + font.Height
        Top = Top + font.Height

        e.Graphics.DrawString(Invoicenum & invoiceid, font, Brushes.Black, 0, Top)

        Top = Top + font.Height
        Top = Top + font.Height

        ' The register id is drawn at the left and the location on the same Top with no advance
        ' between them, so both share one line.
        e.Graphics.DrawString(RegisterTitle & register, font, Brushes.Black, 0, Top)

        FinalHeader = PaperWidth - PaperWidth * Hpm / 100
        CenteredText = e.Graphics.MeasureString(Location & CompanyLocation, font)
        ' Right alignment puts x at usable width minus text width, so the text ends at the right
        ' edge.
        CenteredTextFinal = FinalHeader - CenteredText.Width

        e.Graphics.DrawString(Location & CompanyLocation, font, Brushes.Black, CenteredTextFinal, Top)

        Top = Top + font.Height
        e.Graphics.DrawString(DateTimeTitle & dd & " / " & tt, font, Brushes.Black, 0, Top)
        Top = Top + font.Height

        ' The employee line appears only when salesperson is neither "none" nor empty.
        If Not salesperson = "none" And salesperson <> "" Then

            e.Graphics.DrawString(EmployeeTitle & EmpFN & " " & EmpLN, font, Brushes.Black, 0, Top)
            Top = Top + font.Height
        End If

        Top = Top + font.Height

        ' The "For:" line appears only when table1 is not empty.
        If Not table1 = "" Then
            e.Graphics.DrawString(ForTitle & table1, font, Brushes.Black, 0, Top)
            Top = Top + font.Height
        End If

        Top = Top + font.Height
        '-----------------------

        Line1 = "-"

        ' Line1 gains one dash at a time until its measured width is no longer less than the
        ' usable width, so it ends at or just past the edge. It is reused for the separators below
        ' the items and totals.
        While PaperWidth - PaperWidth * Hpm / 100 > e.Graphics.MeasureString(Line1, font).Width

            Line1 += "-"

        End While
        e.Graphics.DrawString(Line1, font, Brushes.Black, 0, Top)
        Top = Top + font.Height

        OpenCross()

        ' One connection serves every insert in the loop and is closed right after it.
        connection = New SQLiteConnection(SQLConnectionString)

        SQLCmd = New SQLiteCommand(SqlCommandString, connection)
        connection.Open()
        Try

        ' Walks grid rows 0 to RowCount−1. Cell values are converted implicitly to the declared
        ' types, so a non-numeric cell throws here.
        Do While x <= DataGridView1.RowCount - 1

            ' lineid is a Short, so itemno must fit the 16-bit range.
            lineid = DataGridView1.Rows(x).Cells("itemno").Value
            price = DataGridView1.Rows(x).Cells("price").Value
            qty = DataGridView1.Rows(x).Cells("qty").Value
            itemid = DataGridView1.Rows(x).Cells("itemid").Value
            desc = DataGridView1.Rows(x).Cells("description").Value
            tax = DataGridView1.Rows(x).Cells("tax").Value
            tax2 = DataGridView1.Rows(x).Cells("tax2").Value
            ' The "supply" cell is read into discount and stored under @supply.
            discount = DataGridView1.Rows(x).Cells("supply").Value

            x = x + 1

            ' These values come from the text boxes, not from the row, so each pass reloads the
            ' same totals. FormatNumber rounds them to Decimals1 places before they are stored
            ' back as Single.
            tx = FormatNumber(CSng(Text2.Text), Decimals1)
            tx2 = FormatNumber(CSng(Text8.Text), Decimals1)
            gt = FormatNumber(CSng(Text5.Text), Decimals1)


            Dim INSERTsqlcommand1 As SQLiteCommand
            ' The table name comes from TableString. Values are bound as parameters, and every row
            ' also carries invoiceid and customerid.
            INSERTsqlcommand1 = New SQLiteCommand("INSERT INTO " & TableString & " (invoiceid,lineid,itemid,qty,supply,price,tax,tax2,customerid) VALUES (@invoiceid, @lineid, @itemid, @qty, @supply, @price, @tax, @tax2, @customerid)", connection)

            INSERTsqlcommand1.Parameters.AddWithValue("@invoiceid", invoiceid)
            INSERTsqlcommand1.Parameters.AddWithValue("@lineid", lineid)
            INSERTsqlcommand1.Parameters.AddWithValue("@itemid", itemid)
            INSERTsqlcommand1.Parameters.AddWithValue("@qty", qty)
            INSERTsqlcommand1.Parameters.AddWithValue("@supply", discount)
            INSERTsqlcommand1.Parameters.AddWithValue("@price", price)
            INSERTsqlcommand1.Parameters.AddWithValue("@tax", tax)
            INSERTsqlcommand1.Parameters.AddWithValue("@tax2", tax2)
            INSERTsqlcommand1.Parameters.AddWithValue("@customerid", customerid)

            INSERTsqlcommand1.ExecuteNonQuery()
            QtyTotal = QtyTotal + qty
            ' Quantity and description are drawn at the left and the price is right-aligned on the
            ' same line. Example: usable 252 with a price 40 wide gives x = 212.
            e.Graphics.DrawString(qty & " " & desc, font, Brushes.Black, 0, Top)
            FinalHeader = PaperWidth - PaperWidth * Hpm / 100
            CenteredText = e.Graphics.MeasureString("  " & FormatNumber(price, Decimals1), font)
            CenteredTextFinal = FinalHeader - CenteredText.Width

            e.Graphics.DrawString("  " & FormatNumber(price, Decimals1), font, Brushes.Black, CenteredTextFinal, Top)

            Top = Top + font.Height

        Loop
        Finally
            connection.Close()
        End Try

        '-----------------------

        Dim Tip As String = "TIP: "
        Dim sub1 As String
        Dim Total As String
        Dim Total1 As String = "TOTAL: "

        Dim AmountBeforeTIPandTOTAL As Single
        Dim vat As Single
        Dim vat2 As Single
        Dim TotalAmount As Single
        Dim TotalAndTip As Single

        Dim Amount1 As String
        Dim Amount2 As String
        Dim ItemsTotal As String
        Dim PaymentTitle As String

        '-----------------------
        Dim CustomerID1 As String
        Dim Customer As String
        Dim HomeTitle As String
        Dim CellTitle As String
        Dim WorkTitle As String
        Dim PaymentPos As Short

        ' vat and vat2 read the same boxes as tx and tx2. TotalAmount comes from Text3 and
        ' TotalAndTip from Text4.
        vat = FormatNumber(CSng(Text2.Text), Decimals1)
        vat2 = FormatNumber(CSng(Text8.Text), Decimals1)
        TotalAmount = FormatNumber(CSng(Text3.Text), Decimals1)
        TotalAndTip = FormatNumber(CSng(Text4.Text), Decimals1)

        ' The subtotal is Text3 plus Text4 when PostTaxInsertion is set, and both taxes are
        ' subtracted otherwise. Example: 10 + 0 with taxes 0.80 and 0.20 gives 10.00 or 9.00.
        If PostTaxInsertion = True Then
            AmountBeforeTIPandTOTAL = TotalAmount + TotalAndTip
        Else
            AmountBeforeTIPandTOTAL = TotalAmount + TotalAndTip - vat - vat2
        End If

        sub1 = "SubTotal: "
        Total = "TOTAL: "

        Amount1 = "Collected: "
        Amount2 = "Change Due: "
        ItemsTotal = "# of Items: "
        PaymentTitle = "Payment Method: "

        '-----------------------
        CustomerID1 = "Customer ID: "
        Customer = "Customer: "
        HomeTitle = "Home: "
        CellTitle = "Cell: "
        WorkTitle = "Work: "


        ' On a reprint the subtotal is instead gt minus tx and tx2, for example 10.80 − 0.70 −
        ' 0.10 = 10.00. The flag is cleared so only this print uses that path.
        If ReceiptReprint = True Then 'check ReceiptReprint
            AmountBeforeTIPandTOTAL = FormatNumber(CSng(FormatNumber(gt, Decimals1) - FormatNumber(tx, Decimals1) - FormatNumber(tx2, Decimals1)), Decimals1)
            ReceiptReprint = False
        Else
            gt = FormatNumber(CSng(Text5.Text), Decimals1)
        End If
        '-----------------------

        e.Graphics.DrawString(Line1, font, Brushes.Black, 0, Top)
        Top = Top + font.Height

        ' Each total line puts its label at the left and sign plus the amount right-aligned.
        e.Graphics.DrawString(sub1, font, Brushes.Black, 0, Top)
        FinalHeader = PaperWidth - PaperWidth * Hpm / 100
        CenteredText = e.Graphics.MeasureString(sign & "  " & FormatNumber(AmountBeforeTIPandTOTAL, Decimals1), font)
        CenteredTextFinal = FinalHeader - CenteredText.Width

        e.Graphics.DrawString(sign & "  " & FormatNumber(AmountBeforeTIPandTOTAL, Decimals1), font, Brushes.Black, CenteredTextFinal, Top)
        Top = Top + font.Height

        e.Graphics.DrawString(taxname1 & ": ", font, Brushes.Black, 0, Top)

        FinalHeader = PaperWidth - PaperWidth * Hpm / 100
        CenteredText = e.Graphics.MeasureString(sign & "  " & FormatNumber(tx, Decimals1), font)
        CenteredTextFinal = FinalHeader - CenteredText.Width

        e.Graphics.DrawString(sign & "  " & FormatNumber(tx, Decimals1), font, Brushes.Black, CenteredTextFinal, Top)
        Top = Top + font.Height

        ' The second tax line is printed unless taxname2 trims to "none".
        If Not Trim(taxname2) = "none" Then
            e.Graphics.DrawString(taxname2 & ": ", font, Brushes.Black, 0, Top)

            FinalHeader = PaperWidth - PaperWidth * Hpm / 100
            CenteredText = e.Graphics.MeasureString(sign & "  " & FormatNumber(tx2, Decimals1), font)
            CenteredTextFinal = FinalHeader - CenteredText.Width

            e.Graphics.DrawString(sign & "  " & FormatNumber(tx2, Decimals1), font, Brushes.Black, CenteredTextFinal, Top)
            Top = Top + font.Height
        End If

        e.Graphics.DrawString(Total, font, Brushes.Black, 0, Top)

        FinalHeader = PaperWidth - PaperWidth * Hpm / 100
        CenteredText = e.Graphics.MeasureString(sign & "  " & FormatNumber(gt, Decimals1), font)
        CenteredTextFinal = FinalHeader - CenteredText.Width

        e.Graphics.DrawString(sign & "  " & FormatNumber(gt, Decimals1), font, Brushes.Black, CenteredTextFinal, Top)
        Top = Top + font.Height

        e.Graphics.DrawString(Line1, font, Brushes.Black, 0, Top)
        Top = Top + font.Height

        ' Prints the sum of quantities, not the number of rows. Example: rows with qty 3 and 1.5
        ' print 4.5.
        e.Graphics.DrawString(ItemsTotal & " " & QtyTotal, font, Brushes.Black, 0, Top)
        Top = Top + font.Height

        ' When the payment text fits, it prints on one line. Otherwise the trimmed text is split
        ' on spaces, with the first word after the title and each later word on its own line.
        ' Example: "CC Visa Debit" becomes "Payment Method: CC", "Visa", "Debit".
        If PaperWidth - PaperWidth * Hpm / 100 >= e.Graphics.MeasureString(PaymentTitle & payment, font).Width Then
            e.Graphics.DrawString(PaymentTitle & payment, font, Brushes.Black, 0, Top)
            Top = Top + font.Height
        Else
            Dim PaymentWords As String() = Trim(payment).Split(New Char() {" "c})

            For t As Integer = 0 To UBound(PaymentWords)
                If t = 0 Then
                    e.Graphics.DrawString(PaymentTitle & PaymentWords(t), font, Brushes.Black, 0, Top)
                    Top = Top + font.Height
                Else
                    e.Graphics.DrawString(PaymentWords(t), font, Brushes.Black, 0, Top)
                    Top = Top + font.Height
                End If
            Next
        End If

        ' The customer block appears only when customerid does not trim to "0", and all its lines
        ' are right-aligned. Address and phone lines sit inside the name block, so they print only
        ' when the name prints.
        If Not Trim(customerid) = "0" Then

            FinalHeader = PaperWidth - PaperWidth * Hpm / 100
            CenteredText = e.Graphics.MeasureString(CustomerID1 & customerid, font)
            CenteredTextFinal = FinalHeader - CenteredText.Width

            e.Graphics.DrawString(CustomerID1 & customerid, font, Brushes.Black, CenteredTextFinal, Top)
            Top = Top + font.Height
            Top = Top + font.Height

            If CustomerName AndAlso (Not Lname = "none" And Not FName = "none") Then

                FinalHeader = PaperWidth - PaperWidth * Hpm / 100
                CenteredText = e.Graphics.MeasureString(Customer & FName & " " & Lname, font)
                CenteredTextFinal = FinalHeader - CenteredText.Width

                e.Graphics.DrawString(Customer & FName & " " & Lname, font, Brushes.Black, CenteredTextFinal, Top)
                Top = Top + font.Height

                ' The address prints as three lines: Address; city, State and Zip; and Country.
                If CustomerAddress And Not Address = "none" Then

                    FinalHeader = PaperWidth - PaperWidth * Hpm / 100
                    CenteredText = e.Graphics.MeasureString(Address, font)
                    CenteredTextFinal = FinalHeader - CenteredText.Width
                    e.Graphics.DrawString(Address, font, Brushes.Black, CenteredTextFinal, Top)
                    Top = Top + font.Height

                    FinalHeader = PaperWidth - PaperWidth * Hpm / 100
                    CenteredText = e.Graphics.MeasureString(city & ", " & State & " " & Zip, font)
                    CenteredTextFinal = FinalHeader - CenteredText.Width

                    e.Graphics.DrawString(city & ", " & State & " " & Zip, font, Brushes.Black, CenteredTextFinal, Top)
                    Top = Top + font.Height

                    FinalHeader = PaperWidth - PaperWidth * Hpm / 100
                    CenteredText = e.Graphics.MeasureString(Country, font)
                    CenteredTextFinal = FinalHeader - CenteredText.Width

                    e.Graphics.DrawString(Country, font, Brushes.Black, CenteredTextFinal, Top)
                    Top = Top + font.Height
                End If

                ' The phone block is entered when CustomerPhone is set. The home, cell and work
                ' lines are each skipped when they equal "none".
                If CustomerPhone Then

                    If Not home = "none" Then

                        FinalHeader = PaperWidth - PaperWidth * Hpm / 100
                        CenteredText = e.Graphics.MeasureString(HomeTitle & home, font)
                        CenteredTextFinal = FinalHeader - CenteredText.Width

                        e.Graphics.DrawString(HomeTitle & home, font, Brushes.Black, CenteredTextFinal, Top)
                        Top = Top + font.Height

                    End If

                    If Not Cell = "none" Then

                        FinalHeader = PaperWidth - PaperWidth * Hpm / 100
                        CenteredText = e.Graphics.MeasureString(CellTitle & Cell, font)
                        CenteredTextFinal = FinalHeader - CenteredText.Width

                        e.Graphics.DrawString(CellTitle & Cell, font, Brushes.Black, CenteredTextFinal, Top)
                        Top = Top + font.Height

                    End If
                    If Not Work = "none" Then

                        FinalHeader = PaperWidth - PaperWidth * Hpm / 100
                        CenteredText = e.Graphics.MeasureString(WorkTitle & Work, font)
                        CenteredTextFinal = FinalHeader - CenteredText.Width

                        e.Graphics.DrawString(WorkTitle & Work, font, Brushes.Black, CenteredTextFinal, Top)
                        Top = Top + font.Height

                    End If
                End If

            End If
        End If


        ' Looks at each two-character slice of payment for "CC". Example: "CC Visa" (length 7)
        ' checks positions 1 to 6 and matches at 1. The PreAuthorization block runs only on the
        ' first pass.
        For PaymentPos = 1 To Len(Trim(payment)) - 1

            If Trim(UCase(Mid(payment, PaymentPos, 2))) = "CC" And EMV = True Then

                ' EmvReceipt holds "~"-separated name=value entries. Each name is printed with a
                ' capital first letter, the rest lower case and a colon, and its value is
                ' right-aligned. Example: "TERMINAL=5" gives "Terminal:" and "5". An entry with no
                ' "=" throws an index error.
                Dim EmvEntries As String() = Trim(EmvReceipt).Split(New Char() {"~"c})
                Dim EmvNameValue As String()

                Top = Top + font.Height

                For t As Integer = 0 To UBound(EmvEntries)

                    EmvNameValue = Trim(EmvEntries(t)).Split(New Char() {"="c})
                    e.Graphics.DrawString(UCase(Strings.Left(EmvNameValue(0), 1)) & LCase(Strings.Right(EmvNameValue(0), Len(EmvNameValue(0)) - 1)) & ":", font, Brushes.Black, 0, Top)
                    FinalHeader = PaperWidth - PaperWidth * Hpm / 100
                    CenteredText = e.Graphics.MeasureString(EmvNameValue(1), font)
                    CenteredTextFinal = FinalHeader - CenteredText.Width

                    e.Graphics.DrawString(EmvNameValue(1), font, Brushes.Black, CenteredTextFinal, Top)
                    Top = Top + font.Height
                Next
            End If


            ' Blank tip and total lines are right-aligned for the customer to fill in.
            If PreAuthorization = True And PaymentPos = 1 Then
                Top = Top + font.Height

                FinalHeader = PaperWidth - PaperWidth * Hpm / 100
                CenteredText = e.Graphics.MeasureString(Tip & "__________", font)
                CenteredTextFinal = FinalHeader - CenteredText.Width

                e.Graphics.DrawString(Tip & "__________", font, Brushes.Black, CenteredTextFinal, Top)
                Top = Top + font.Height

                Top = Top + font.Height

                FinalHeader = PaperWidth - PaperWidth * Hpm / 100
                CenteredText = e.Graphics.MeasureString(Total1 & "__________", font)
                CenteredTextFinal = FinalHeader - CenteredText.Width

                e.Graphics.DrawString(Total1 & "__________", font, Brushes.Black, CenteredTextFinal, Top)
                Top = Top + font.Height

            End If

            ' The signature line and the three agreement lines are centred.
            If Trim(UCase(Mid(payment, PaymentPos, 2))) = "CC" Then

                Top = Top + font.Height

                FinalHeader = PaperWidth - PaperWidth * Hpm / 100
                CenteredText = e.Graphics.MeasureString("X____________________________", font)
                CenteredTextFinal = (FinalHeader - CenteredText.Width) / 2

                e.Graphics.DrawString("X____________________________", font, Brushes.Black, CenteredTextFinal, Top)
                Top = Top + font.Height

                FinalHeader = PaperWidth - PaperWidth * Hpm / 100
                CenteredText = e.Graphics.MeasureString("Buyer agrees to pay total amount", font)
                CenteredTextFinal = (FinalHeader - CenteredText.Width) / 2

                e.Graphics.DrawString("Buyer agrees to pay total amount", font, Brushes.Black, CenteredTextFinal, Top)
                Top = Top + font.Height


                FinalHeader = PaperWidth - PaperWidth * Hpm / 100
                CenteredText = e.Graphics.MeasureString("above according to cardholder's", font)
                CenteredTextFinal = (FinalHeader - CenteredText.Width) / 2

                e.Graphics.DrawString("above according to cardholder's", font, Brushes.Black, CenteredTextFinal, Top)
                Top = Top + font.Height


                FinalHeader = PaperWidth - PaperWidth * Hpm / 100
                CenteredText = e.Graphics.MeasureString("agreement with issuer.", font)
                CenteredTextFinal = (FinalHeader - CenteredText.Width) / 2

                e.Graphics.DrawString("agreement with issuer.", font, Brushes.Black, CenteredTextFinal, Top)
                Top = Top + font.Height

                Top = Top + font.Height

                ' Setting PaymentPos to length−1 makes the Next step exceed the loop's upper bound, so
                ' the card slip prints at most once.
                PaymentPos = Len(Trim(payment)) - 1
            End If

        Next


        ' For cash, change due is amtcol − gt. Example: 20 collected on 10.80 prints 9.20. The
        ' collected and change lines appear only when amtcol > 0. A refund prints RefundAmt under
        ' the "Change Due" label instead.
        If payment = "Cash" Then

            If Not RefundPrint Then

                If amtcol > 0 Then
                    e.Graphics.DrawString(Amount1 & sign & " " & FormatNumber(amtcol, Decimals1), font, Brushes.Black, 0, Top)

                    Top = Top + font.Height

                    e.Graphics.DrawString(Amount2 & sign & " " & FormatNumber(amtcol - gt, Decimals1), font, Brushes.Black, 0, Top)
                    Top = Top + font.Height

                End If

            Else
                e.Graphics.DrawString(Amount2 & sign & " " & FormatNumber(RefundAmt, Decimals1), font, Brushes.Black, 0, Top)
                Top = Top + font.Height
            End If

        End If


        Top = Top + font.Height


        Dim CenteredArea As SizeF
        Dim sf As New StringFormat With {
              .Alignment = StringAlignment.Center
        }

        ' CenteredArea is the text's size when wrapped to the usable width, and Top advances by
        ' its height in both branches.
        CenteredArea = e.Graphics.MeasureString(endmsg, font, CInt(PaperWidth - PaperWidth * Hpm / 100))
        CenteredText = e.Graphics.MeasureString(endmsg, font)
        ' A message that fits is centred by offset. A longer one is drawn into a rectangle with
        ' centre alignment so it wraps across lines.
        If CenteredText.Width < PaperWidth - PaperWidth * Hpm / 100 Then
            CenteredTextFinal = (PaperWidth - PaperWidth * Hpm / 100 - e.Graphics.MeasureString(endmsg, font).Width) / 2
            e.Graphics.DrawString(endmsg, font, Brushes.Black, CenteredTextFinal, Top)
        Else
            e.Graphics.DrawString(endmsg, font, Brushes.Black, New Rectangle(0, Top, CenteredArea.Width, CenteredArea.Height), sf)

        End If
        Top = Top + CenteredArea.Height

        Top = Top + font.Height


        ' endmsg2 and endmsg3 follow the same fit-or-wrap rule as endmsg.
        CenteredArea = e.Graphics.MeasureString(endmsg2, font, CInt(PaperWidth - PaperWidth * Hpm / 100))

        If e.Graphics.MeasureString(endmsg2, font).Width < PaperWidth - PaperWidth * Hpm / 100 Then

            CenteredText = e.Graphics.MeasureString(endmsg2, font)
            CenteredTextFinal = (PaperWidth - PaperWidth * Hpm / 100 - CenteredText.Width) / 2
            e.Graphics.DrawString(endmsg2, font, Brushes.Black, CenteredTextFinal, Top)
        Else
            e.Graphics.DrawString(endmsg2, font, Brushes.Black, New Rectangle(0, Top, CenteredArea.Width, CenteredArea.Height), sf)
        End If

        Top = Top + CenteredArea.Height

        Top = Top + font.Height

        CenteredArea = e.Graphics.MeasureString(endmsg3, font, CInt(PaperWidth - PaperWidth * Hpm / 100))

        If e.Graphics.MeasureString(endmsg3, font).Width < PaperWidth - PaperWidth * Hpm / 100 Then

            CenteredText = e.Graphics.MeasureString(endmsg3, font)
            CenteredTextFinal = (PaperWidth - PaperWidth * Hpm / 100 - CenteredText.Width) / 2
            e.Graphics.DrawString(endmsg3, font, Brushes.Black, CenteredTextFinal, Top)

        Else
            e.Graphics.DrawString(endmsg3, font, Brushes.Black, New Rectangle(0, Top, CenteredArea.Width, CenteredArea.Height), sf)
        End If


        font.Dispose()

        ' amtcol is cleared so the next receipt does not show this collected amount.
        amtcol = 0

        ' Reached only when every step above completed, so an exception earlier leaves
        ' PrintingPassedOK unchanged.
        PrintingPassedOK = True

    End Sub


End Class
