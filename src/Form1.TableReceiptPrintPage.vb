Imports System.Data.SqlClient
Imports System.Data.OleDb
Imports ClassSIM2
Imports PoorMansTCP
Imports Newtonsoft.Json
Imports System.Security.Cryptography
Imports System.Data.Sql
Imports System.Data.SqlServerCe
Imports System.Management
Imports System.Net.NetworkInformation
Imports System.Net.Sockets
Imports System.Data.SQLite

Partial Friend Class Form1
    Inherits System.Windows.Forms.Form

    Private Sub PrintDocument1_QueryPageSettings(sender As Object, e As System.Drawing.Printing.QueryPageSettingsEventArgs) Handles PrintDocument1.QueryPageSettings

    End Sub
    Private Sub PrintDocument2_BeginPrint(sender As Object, e As System.Drawing.Printing.PrintEventArgs) Handles PrintDocument2.BeginPrint

    End Sub
    Private Sub PrintDocument2_EndPrint(sender As Object, e As System.Drawing.Printing.PrintEventArgs) Handles PrintDocument2.EndPrint

    End Sub

    ''' <summary>
    ''' Draws everything on a single page because e.HasMorePages is never set. Drawing also deletes
    ''' every row of the sales table, so each run of this handler changes stored data.
    ''' </summary>
    Private Sub PrintDocument2_PrintPage(ByVal sender As Object, ByVal e As System.Drawing.Printing.PrintPageEventArgs) Handles PrintDocument2.PrintPage
        Dim Font As Font = New Font(ReceiptFontName, ReceiptFontSize)
        Dim invexists As Boolean = False
        ' These shared totals are reset here and refilled from the text boxes inside the item
        ' loop.
        gt = 0
        tx = 0
        tx2 = 0
        Dim rowcounttoremove As Short = DataGridView1.RowCount
        Dim r As Integer = 0
        Dim descrreceipt As String, itemidreceipt As String
        Dim itemnoreceipt As Short

        ' The round trip through CDate and CStr keeps only the short date and short time text in
        ' the current culture.
        dd = CStr(CDate(Today.ToShortDateString))
        tt = CStr(CDate(TimeOfDay.ToShortTimeString))

        Dim PaperWidth As Single
        ' When PrinterPaperWidthOldWay divided by the constant lands within 5 units of the
        ' printable clip width, the clip width is used; otherwise the converted setting is used.
        ' For example, a converted 280 against a clip of 283 gives 283, while against a clip of
        ' 200 it gives 280.
        If Math.Abs(PrinterPaperWidthOldWay / 14.39640911223211 - e.Graphics.VisibleClipBounds.Width()) < 5 Then PaperWidth = e.Graphics.VisibleClipBounds.Width Else PaperWidth = PrinterPaperWidthOldWay / 14.39640911223211

        Dim price As Single
        Dim l As Single
        Dim invoice As String = "Invoice #: "
        Dim reg As String = "Register ID: "
        Dim loc As String = "Location: "
        Dim time As String = "Date and time: "
        Dim emp As String = "Employee: "
        Dim ptname As String = "For: "
        Dim coll As String = "Collected: "
        Dim chng As String = "Change Due: "
        Dim tip As String = "TIP: "
        Dim tot As String = "TOTAL: "
        ' The cursor starts at the top margin, and every printed line adds Font.Height to it.
        l = PrintDocument1.DefaultPageSettings.Margins.Top

        Dim qty As Single

        ' The logo is drawn only when logo is not "none", the file exists and ReceiptLogo is set.
        If logo <> "none" And FExists(logo) Then
            If ReceiptLogo Then
                Dim i As Image = Image.FromFile(logo)
                ' The usable width is PaperWidth minus Hpm percent of it. With PaperWidth 280 and
                ' Hpm 10 that is 252, so a 504 by 200 image gets scale 0.5 and is drawn 252 by
                ' 100.
                If i.Width > PaperWidth - PaperWidth * Hpm / 100 Then
                    Dim scaleFactor As Single = (PaperWidth - PaperWidth * Hpm / 100) / i.Width
                    Dim newWidth As Single = i.Width * scaleFactor
                    Dim newHeight As Single = i.Height * scaleFactor
                    e.Graphics.DrawImage(i, 0.0F, 0.0F, newWidth, newHeight)
                    l = l + newHeight
                ElseIf i.Width < PaperWidth - PaperWidth * Hpm / 100 Then
                    Dim px As Single = (PaperWidth - PaperWidth * Hpm / 100 - i.Width) / 2
                    e.Graphics.DrawImage(i, px, 0.0F)
                    l = l + i.Height
                Else
                    e.Graphics.DrawImage(i, 0, 0)
                    l = l + i.Height
                End If
                i.Dispose()

                ' This adds one blank line between the logo and the text below it.
                l = l + Font.Height
            End If
        End If
        OpenSetupNT()
        Dim SqlLiteConnection2 As SQLiteConnection
        SqlLiteConnection2 = New SQLiteConnection(SQLConnectionString)
        Dim SqlLiteCommand2 As SQLiteCommand
        SqlLiteCommand2 = New SQLiteCommand(SqlCommandString, SqlLiteConnection2)
        SqlLiteConnection2.Open()
        Dim sqlliteReader02 As SQLiteDataReader
        sqlliteReader02 = SqlLiteCommand2.ExecuteReader()
        ' Only the first row is read. The next invoice number is invnum plus one, so 1041 gives
        ' "1042". If the query returns no row, bii and invoiceid keep their earlier values.
        Do While sqlliteReader02.Read()
            bii = CInt(sqlliteReader02("invnum").ToString())
            invoiceid = CStr(bii + 1)
            Exit Do
        Loop
        sqlliteReader02.Close()
        SqlLiteConnection2.Close()
        ' The invoice number is wrapped in asterisks, drawn centred in BarcodeFont1, and then the
        ' receipt font is restored with one blank line after it.
        If BarcodeReceipt Then
            Font.Dispose()
            Font = New Font(BarcodeFont1, ReceiptFontSize)
            Dim l3 As Single = CType(PaperWidth - PaperWidth * Hpm / 100 - CType(e.Graphics.MeasureString("*" & invoiceid & "*", Font).Width(), Single), Single)
            l3 = l3 / 2
            e.Graphics.DrawString("*" & invoiceid & "*", Font, Brushes.Black, l3, l)
            l = l + Font.Height
            Font.Dispose()
            Font = New Font(ReceiptFontName, ReceiptFontSize)
            l = l + Font.Height

        End If
        Dim l2 As Single
        ' Centring works out half of the leftover width. A 100-wide name in a usable width of 252
        ' starts at x 76. The same formula centres the phone and address lines.
        l2 = CType(PaperWidth - PaperWidth * Hpm / 100 - CType(e.Graphics.MeasureString(CompanyName1, Font).Width(), Single), Single)
        l2 = l2 / 2

        e.Graphics.DrawString(CompanyName1, Font, Brushes.Black, l2, l)
        l = l + Font.Height


        l2 = CType(PaperWidth - PaperWidth * Hpm / 100 - e.Graphics.MeasureString(CompanyPhone, Font).Width(), Single)
        l2 = l2 / 2
        e.Graphics.DrawString(CompanyPhone, Font, Brushes.Black, l2, l)
        l = l + Font.Height

        l2 = CType(PaperWidth - PaperWidth * Hpm / 100 - e.Graphics.MeasureString(CompanyAddress, Font).Width(), Single)
        l2 = l2 / 2

        e.Graphics.DrawString(CompanyAddress, Font, Brushes.Black, l2, l)
        l = l + Font.Height


        l = l + Font.Height
        e.Graphics.DrawString(invoice & invoiceid, Font, Brushes.Black, 0, l)
        l = l + Font.Height

        l = l + Font.Height
        ' The register is left-aligned, and the location is right-aligned on the same line by
        ' subtracting its measured width from the usable width.
        e.Graphics.DrawString(reg & register, Font, Brushes.Black, 0, l)
        l2 = PaperWidth - PaperWidth * Hpm / 100 - e.Graphics.MeasureString(loc & CompanyLocation, Font).Width()
        e.Graphics.DrawString(loc & CompanyLocation, Font, Brushes.Black, l2, l)
        l = l + Font.Height
        e.Graphics.DrawString(time & dd & " / " & tt, Font, Brushes.Black, 0, l)
        l = l + Font.Height
        ' The employee line is printed only when salesperson is neither "none" nor empty.
        If salesperson <> "none" And salesperson <> "" Then
            e.Graphics.DrawString(emp & EmpFN & " " & EmpLN, Font, Brushes.Black, 0, l)
            l = l + Font.Height
        End If
        l = l + Font.Height
        ' The table name is printed after "For: " only when table1 is not empty.
        If table1 <> "" Then
            e.Graphics.DrawString(ptname & table1, Font, Brushes.Black, 0, l)
            l = l + Font.Height
        End If
        l = l + Font.Height
        ' Dashes are added until the string is at least as wide as the usable width. Line1 is then
        ' reused for every separator below.
        Line1 = "-"
        Do While PaperWidth - PaperWidth * Hpm / 100 > e.Graphics.MeasureString(Line1, Font).Width
            Line1 = Line1 + "-"
        Loop
        e.Graphics.DrawString(Line1, Font, Brushes.Black, 0, l)
        l = l + Font.Height

        OpenSalesGrid()
        SqlLiteConnection2 = New SQLiteConnection(SQLConnectionString)
        SqlLiteCommand2 = New SQLiteCommand("SELECT COUNT(*) FROM " & TableString, SqlLiteConnection2)
        SqlLiteConnection2.Open()
        rowcounttoremove = CShort(SqlLiteCommand2.ExecuteScalar())
        SqlLiteConnection2.Close()
        Dim describeditems As Integer
        ' QtyTotal gathers the printed quantities across the loop.
        QtyTotal = 0
        If rowcounttoremove = 0 Then invexists = True
        ' Each pass runs the sales query again, uses its first row, deletes that itemno and counts
        ' what is left. The loop ends only when the count reaches zero, so three rows take three
        ' passes with counts 2, 1 and 0.
        Do Until invexists = True
            OpenSalesGrid()
            SqlLiteConnection2 = New SQLiteConnection(SQLConnectionString)
            SqlLiteCommand2 = New SQLiteCommand(SqlCommandString, SqlLiteConnection2)
            SqlLiteConnection2.Open()
            Dim te As SQLiteDataReader
            te = SqlLiteCommand2.ExecuteReader()
            Try
            Do While te.Read()
                itemnoreceipt = CShort(te("itemno").ToString())
                price = CType(te("price").ToString(), Single)
                qty = CType(te("qty").ToString(), Single)
                itemidreceipt = te("ItemID").ToString()
                ' gt is taken from Text5 on every pass, so it holds the same form value and not a
                ' sum of the prices.
                gt = CSng(FormatNumber(CType(Text5.Text, Single), Decimals1))
                Exit Do
            Loop

            ' The delete matches by itemno through a parameter, so every row that shares that
            ' itemno is removed in this pass.
            SqlLiteCommand2 = New SQLiteCommand("DELETE FROM " & TableString & " WHERE itemno = @itemno", SqlLiteConnection2)
            SqlLiteCommand2.Parameters.AddWithValue("@itemno", itemnoreceipt)
            SqlLiteCommand2.ExecuteNonQuery()
            Finally
                te.Close()
                SqlLiteConnection2.Close()
            End Try
            SqlLiteConnection2 = New SQLiteConnection(SQLConnectionString)
            SqlLiteCommand2 = New SQLiteCommand("SELECT COUNT(*) FROM " & TableString, SqlLiteConnection2)
            SqlLiteConnection2.Open()
            describeditems = CType(SqlLiteCommand2.ExecuteScalar(), Integer)
            If describeditems = 0 Then invexists = True
            SqlLiteConnection2.Close()
            ' The tax values are read again on each pass and rounded to Decimals1 places by
            ' formatting and then converting back to Single.
            tx = CSng(FormatNumber(CType(Text2.Text, Single), Decimals1))
            tx2 = CSng(FormatNumber(CType(Text8.Text, Single), Decimals1))

            ' The whole inventory is scanned for an ItemID that matches after trimming and
            ' ignoring case. If several rows match, the last one supplies the description.
            OpenInventory()
            SqlLiteConnection2 = New SQLiteConnection(SQLConnectionString)
            SqlLiteCommand2 = New SQLiteCommand(SqlCommandString, SqlLiteConnection2)
            SqlLiteConnection2.Open()
            Dim sqlliteReader0 As SQLiteDataReader
            sqlliteReader0 = SqlLiteCommand2.ExecuteReader()
            descrreceipt = ""
            Do While sqlliteReader0.Read()
                If UCase(Trim(itemidreceipt)) = UCase(Trim(sqlliteReader0("ItemID").ToString())) Then
                    descrreceipt = sqlliteReader0("itemdescription").ToString()
                End If
            Loop
            sqlliteReader0.Close()
            SqlLiteConnection2.Close()

            ' CInt rounds the running sum to a whole number after each item.
            QtyTotal = CInt(QtyTotal + qty)
            ' Each item line shows the quantity and description on the left, and the price column
            ' right-aligned with two spaces in front of it.
            e.Graphics.DrawString(CStr(qty) & " " & descrreceipt, Font, Brushes.Black, 0, l)
            l2 = (PaperWidth) - PaperWidth * Hpm / 100 - e.Graphics.MeasureString("  " & FormatNumber(price, Decimals1), Font).Width
            e.Graphics.DrawString("  " & FormatNumber(price, Decimals1), Font, Brushes.Black, l2, l)
            l = l + Font.Height
        Loop
        e.Graphics.DrawString(Line1, Font, Brushes.Black, 0, l)
        l = l + Font.Height

        ' Each tax is printed as its name on the left and the amount with the sign prefix
        ' right-aligned, using Decimals1 places.
        e.Graphics.DrawString(taxname1 & ": ", Font, Brushes.Black, 0, l)
        l2 = PaperWidth - PaperWidth * Hpm / 100 - e.Graphics.MeasureString(sign & "  " & FormatNumber(tx, Decimals1), Font).Width
        e.Graphics.DrawString(sign & "  " & FormatNumber(tx, Decimals1), Font, Brushes.Black, l2, l)
        l = l + Font.Height
        ' The second tax line is skipped when taxname2, trimmed, equals "none".
        If Trim(taxname2) <> "none" Then
            e.Graphics.DrawString(taxname2 & ": ", Font, Brushes.Black, 0, l)
            l2 = PaperWidth - PaperWidth * Hpm / 100 - e.Graphics.MeasureString(sign & "  " & FormatNumber(tx2, Decimals1), Font).Width
            e.Graphics.DrawString(sign & "  " & FormatNumber(tx2, Decimals1), Font, Brushes.Black, l2, l)
            l = l + Font.Height
        End If

        ' The tip layout adds blank TIP and TOTAL lines to write in, each right-aligned with a
        ' blank line after it, before the closing messages.
        If TipLineOnTblRcpt Then
            e.Graphics.DrawString(tot, Font, Brushes.Black, 0, l)
            l2 = PaperWidth - PaperWidth * Hpm / 100 - e.Graphics.MeasureString(sign & "  " & FormatNumber(gt, Decimals1), Font).Width
            e.Graphics.DrawString(sign & "  " & FormatNumber(gt, Decimals1), Font, Brushes.Black, l2, l)
            l = l + Font.Height
            e.Graphics.DrawString(Line1, Font, Brushes.Black, 0, l)
            l = l + Font.Height
            l = l + Font.Height
            l2 = PaperWidth - PaperWidth * Hpm / 100 - e.Graphics.MeasureString(tip & "__________", Font).Width
            e.Graphics.DrawString(tip & "__________", Font, Brushes.Black, l2, l)
            l = l + Font.Height
            l = l + Font.Height
            l2 = PaperWidth - PaperWidth * Hpm / 100 - e.Graphics.MeasureString(tot & "__________", Font).Width
            e.Graphics.DrawString(tot & "__________", Font, Brushes.Black, l2, l)
            l = l + Font.Height
            l = l + Font.Height
            Dim sf As New StringFormat()
            sf.Alignment = StringAlignment.Center
            ' msgsize is measured with wrapping at the usable width, so its height is correct even
            ' for long messages.
            Dim msgsize As SizeF = e.Graphics.MeasureString(endmsg, Font, CInt(PaperWidth - PaperWidth * Hpm / 100))
            ' A message that fits on one line is centred by computing its x position. A longer one
            ' is drawn into a rectangle of the wrapped size, and the StringFormat centres each
            ' line.
            If e.Graphics.MeasureString(endmsg, Font).Width < PaperWidth - PaperWidth * Hpm / 100 Then
                l2 = (PaperWidth - PaperWidth * Hpm / 100 - e.Graphics.MeasureString(endmsg, Font).Width) / 2
                e.Graphics.DrawString(endmsg, Font, Brushes.Black, l2, l)
            Else
                e.Graphics.DrawString(endmsg, Font, Brushes.Black, New Rectangle(0, CInt(l), CInt(msgsize.Width), CInt(msgsize.Height)), sf)
            End If
            ' The cursor moves down by the wrapped message height plus one blank line.
            l = l + msgsize.Height
            l = l + Font.Height
            msgsize = e.Graphics.MeasureString(endmsg2, Font, CInt(PaperWidth - PaperWidth * Hpm / 100))
            If e.Graphics.MeasureString(endmsg2, Font).Width < PaperWidth - PaperWidth * Hpm / 100 Then
                l2 = (PaperWidth - PaperWidth * Hpm / 100 - e.Graphics.MeasureString(endmsg2, Font).Width) / 2
                e.Graphics.DrawString(endmsg2, Font, Brushes.Black, l2, l)
            Else
                e.Graphics.DrawString(endmsg2, Font, Brushes.Black, New Rectangle(0, CInt(l), CInt(msgsize.Width), CInt(msgsize.Height)), sf)
            End If
            l = l + msgsize.Height
            l = l + Font.Height
            msgsize = e.Graphics.MeasureString(endmsg3, Font, CInt(PaperWidth - PaperWidth * Hpm / 100))
            If e.Graphics.MeasureString(endmsg3, Font).Width < PaperWidth - PaperWidth * Hpm / 100 Then
                l2 = (PaperWidth - PaperWidth * Hpm / 100 - e.Graphics.MeasureString(endmsg3, Font).Width) / 2
                e.Graphics.DrawString(endmsg3, Font, Brushes.Black, l2, l)
            Else
                e.Graphics.DrawString(endmsg3, Font, Brushes.Black, New Rectangle(0, CInt(l), CInt(msgsize.Width), CInt(msgsize.Height)), sf)
            End If
            ' The flag is cleared after use, so later bills leave out the tip lines unless
            ' something sets it again.
            TipLineOnTblRcpt = False
        Else
            ' Without the tip option, the total, a separator and the three closing messages are
            ' laid out the same way as in the tip branch.
            e.Graphics.DrawString(tot, Font, Brushes.Black, 0, l)
            l2 = PaperWidth - PaperWidth * Hpm / 100 - e.Graphics.MeasureString(sign & "  " & FormatNumber(gt, Decimals1), Font).Width
            e.Graphics.DrawString(sign & "  " & FormatNumber(gt, Decimals1), Font, Brushes.Black, l2, l)
            l = l + Font.Height
            e.Graphics.DrawString(Line1, Font, Brushes.Black, 0, l)
            l = l + Font.Height
            l = l + Font.Height
            Dim sf As New StringFormat()
            sf.Alignment = StringAlignment.Center
            ' The same fit-or-wrap test is applied to each of the three closing messages in turn.
            Dim msgsize As SizeF = e.Graphics.MeasureString(endmsg, Font, CInt(PaperWidth - PaperWidth * Hpm / 100))
            If e.Graphics.MeasureString(endmsg, Font).Width < PaperWidth - PaperWidth * Hpm / 100 Then
                l2 = (PaperWidth - PaperWidth * Hpm / 100 - e.Graphics.MeasureString(endmsg, Font).Width) / 2
                e.Graphics.DrawString(endmsg, Font, Brushes.Black, l2, l)
            Else
                e.Graphics.DrawString(endmsg, Font, Brushes.Black, New Rectangle(0, CInt(l), CInt(msgsize.Width), CInt(msgsize.Height)), sf)
            End If
            l = l + msgsize.Height
            l = l + Font.Height
            msgsize = e.Graphics.MeasureString(endmsg2, Font, CInt(PaperWidth - PaperWidth * Hpm / 100))
            If e.Graphics.MeasureString(endmsg2, Font).Width < PaperWidth - PaperWidth * Hpm / 100 Then
                l2 = (PaperWidth - PaperWidth * Hpm / 100 - e.Graphics.MeasureString(endmsg2, Font).Width) / 2
                e.Graphics.DrawString(endmsg2, Font, Brushes.Black, l2, l)
            Else
                e.Graphics.DrawString(endmsg2, Font, Brushes.Black, New Rectangle(0, CInt(l), CInt(msgsize.Width), CInt(msgsize.Height)), sf)
            End If
            l = l + msgsize.Height
            l = l + Font.Height
            msgsize = e.Graphics.MeasureString(endmsg3, Font, CInt(PaperWidth - PaperWidth * Hpm / 100))
            If e.Graphics.MeasureString(endmsg3, Font).Width < PaperWidth - PaperWidth * Hpm / 100 Then
                l2 = (PaperWidth - PaperWidth * Hpm / 100 - e.Graphics.MeasureString(endmsg3, Font).Width) / 2
                e.Graphics.DrawString(endmsg3, Font, Brushes.Black, l2, l)
            Else
                e.Graphics.DrawString(endmsg3, Font, Brushes.Black, New Rectangle(0, CInt(l), CInt(msgsize.Width), CInt(msgsize.Height)), sf)
            End If
        End If
        Font.Dispose()

    End Sub
    '''''''''''''''''''''''''''''''''       /DRAW FUNCTIONS''''''''''''''''''''''''''''''''''''''
    '''''''''''''''''''''''''''''''''PRINT DOCUMENT FUNCTIONS''''''''''''''''''''''''''''''''''''''
    Private Sub PrintDocument2_QueryPageSettings(ByVal sender As Object, ByVal e As System.Drawing.Printing.QueryPageSettingsEventArgs) Handles PrintDocument2.QueryPageSettings

    End Sub

    Private Sub PrintDocument3_BeginPrint(sender As Object, e As System.Drawing.Printing.PrintEventArgs) Handles PrintDocument3.BeginPrint

    End Sub

    Private Sub PrintDocument3_EndPrint(sender As Object, e As System.Drawing.Printing.PrintEventArgs) Handles PrintDocument3.EndPrint

    End Sub

End Class
