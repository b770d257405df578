Imports cipeinet.MenuVariables.MDTLine1
Imports cipeinet.MenuVariables.MDTLine2
Imports cipeinet.MenuVariables.MDTLine3

Imports System.Data.SqlServerCe
Imports System.Drawing.Printing
Imports System.Web.Services

Imports System.Data.SqlClient
Imports System.Math

Imports cipeinet
Imports System.IO.Ports

Imports System.Security.Permissions

Imports System.Data.SQLite

Imports System.Runtime.ExceptionServices
Imports System.Security
Imports Excel = Microsoft.Office.Interop.Excel
Imports ADODB
Imports System.ComponentModel

Partial Class Form1
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Draws the whole receipt on one page. The parts are the logo, an optional barcode, centered
    ''' company lines, the header fields, one line per grid row, the tax and total lines, blanks for
    ''' tip and total, then three closing messages.
    ''' </summary>
    Private Sub PrintDocument3_PrintPage(sender As System.Object, e As System.Drawing.Printing.PrintPageEventArgs) Handles PrintDocument3.PrintPage
        Dim cn As SQLiteConnection

        Dim rd As SQLiteDataReader

        Dim printY As Single
        Dim DocWidth As Single
        Dim line5, line4, line3 As String
        Dim lineInvoice, line2, line6, line7, line8 As String

        Dim FoodItem As Single
        Dim itemid As String
        Dim qty As Single
        Dim itemNumber As Short

        Dim DataGridRows As Short
        Dim DataGridLineNumber As Integer
        Dim itemdescription As String

        Dim cm1 As Single

        Dim b As Image

        Dim newWidth, newheight, wscale As Single

        Dim cs1 As StringFormat
        Dim stringSize As SizeF

        Dim tax As Single
        Dim tax2 As Single

        ' PrintFont starts as the receipt font. The barcode block swaps it out and then restores
        ' it.
        Dim PrintFont As New Font(ReceiptFontName, ReceiptFontSize)


        ' These totals are filled only inside the item loop, so an empty grid prints zero tax and
        ' a zero total.
        gt = 0
        tx = 0
        tx2 = 0


        DataGridRows = DataGridView1.RowCount
        DataGridLineNumber = 0

        dd = CDate(Today.ToShortDateString)
        tt = CDate(TimeOfDay.ToShortTimeString)

        ' The page width from setup is divided by a fixed factor and compared with the printable
        ' width the printer reports. If the two are within 5 units, the reported width wins. For
        ' example, a computed 279 against a reported 282 uses 282, while a reported 200 falls back
        ' to 279.
        If Abs(PrinterPaperWidthOldWay / 14.39640911223211 - e.Graphics.VisibleClipBounds.Width) < 5 Then
            DocWidth = e.Graphics.VisibleClipBounds.Width
        Else
            DocWidth = PrinterPaperWidthOldWay / 14.39640911223211
        End If

        lineInvoice = "Invoice #: "
        line8 = "Register ID: "
        line6 = "Location: "
        line7 = "Date and time: "
        line5 = "Employee: "
        ' The vertical cursor starts at the top margin of PrintDocument1's default page settings.
        ' Every later line is placed relative to it.
        printY = PrintDocument1.DefaultPageSettings.Margins.Top
        ' The logo prints only when the path is not "none", the file exists and ReceiptLogo is on.
        If logo <> "none" And FExists(logo) And ReceiptLogo Then
            b = Image.FromFile(logo)
            ' The usable width is DocWidth less Hpm percent of it. With DocWidth 280 and Hpm 10,
            ' that is 280 - 28 = 252.
            If b.Width > DocWidth - (DocWidth * Hpm) / 100 Then
                ' A wider logo is scaled down proportionally. A 504 x 200 image against 252 usable
                ' gives wscale 0.5, so it is drawn at 252 x 100.
                wscale = ((DocWidth - (DocWidth * Hpm) / 100) / b.Width)

                newWidth = b.Width * wscale
                newheight = b.Height * wscale
                e.Graphics.DrawImage(b, 0, 0, newWidth, newheight)
                printY = printY + newheight
            Else
                ' A narrower logo is centered using half the spare width. A logo exactly as wide
                ' as the usable width is drawn at the left edge at its own size.
                If b.Width < DocWidth - (DocWidth * Hpm) / 100 Then

                    cm1 = ((DocWidth - (DocWidth * Hpm) / 100) - b.Width) / 2
                    e.Graphics.DrawImage(b, cm1, 0)
                    printY = printY + b.Height
                Else
                    e.Graphics.DrawImage(b, 0, 0)
                    printY = printY + b.Height
                End If
            End If

            b.Dispose()

            ' One blank font line separates the logo from the text below.
            printY = printY + PrintFont.Height

        End If
        ' The setup routine runs before the connection is built. The shared SQLConnectionString
        ' and SqlCommandString are then used to open the connection and run the command.
        OpenSetupNT()
        cn = New SQLiteConnection(SQLConnectionString)
        Dim cmd = New SQLiteCommand(SqlCommandString, cn)
        cn.Open()
        rd = cmd.ExecuteReader()

        ' Only the first row is read. The new invoice number is its invnum plus one, so invnum
        ' 1041 gives invoiceid "1042". With no rows, invoiceid keeps its previous value.
        While rd.Read
            bii = CInt(rd("invnum").ToString)
            invoiceid = CStr(bii + 1)


            Exit While
        End While
        rd.Close()
        cn.Close()


        ' The invoice number is wrapped in asterisks, drawn in BarcodeFont1 and centered. After
        ' that the receipt font is restored and one extra blank line is added.
        If BarcodeReceipt Then

            PrintFont.Dispose()
            PrintFont = New Font(BarcodeFont1, ReceiptFontSize)
            cm1 = ((DocWidth - ((DocWidth * Hpm) / 100) - (e.Graphics.MeasureString("*" & invoiceid & "*", PrintFont).Width)) / 2)
            e.Graphics.DrawString("*" & invoiceid & "*", PrintFont, Brushes.Black, cm1, printY)
            printY = printY + PrintFont.Height

            PrintFont.Dispose()
            PrintFont = New Font(ReceiptFontName, ReceiptFontSize)
            printY = printY + PrintFont.Height
        End If


        ' Centering offset = (usable width - text width) / 2. With 252 usable and a 100-wide name,
        ' the text starts at 76.
        cm1 = ((DocWidth - ((DocWidth * Hpm) / 100) - (e.Graphics.MeasureString(CompanyName1, PrintFont).Width)) / 2)

        e.Graphics.DrawString(CompanyName1, PrintFont, Brushes.Black, cm1, printY)
        printY = printY + PrintFont.Height

        cm1 = ((DocWidth - ((DocWidth * Hpm) / 100) - (e.Graphics.MeasureString(CompanyPhone, PrintFont).Width)) / 2)
        e.Graphics.DrawString(CompanyPhone, PrintFont, Brushes.Black, cm1, printY)
        printY = printY + PrintFont.Height
        cm1 = ((DocWidth - ((DocWidth * Hpm) / 100) - (e.Graphics.MeasureString(CompanyAddress, PrintFont).Width)) / 2)
        e.Graphics.DrawString(CompanyAddress, PrintFont, Brushes.Black, cm1, printY)

        printY = printY + PrintFont.Height
        printY = printY + PrintFont.Height

        e.Graphics.DrawString(lineInvoice & invoiceid, PrintFont, Brushes.Black, 0, printY)

        printY = printY + PrintFont.Height
        printY = printY + PrintFont.Height

        e.Graphics.DrawString(line8 & register, PrintFont, Brushes.Black, 0, printY)
        ' The location is right-aligned, so it ends at the right edge.
        cm1 = ((DocWidth - ((DocWidth * Hpm) / 100) - (e.Graphics.MeasureString(line6 & CompanyLocation, PrintFont).Width)))
        e.Graphics.DrawString(line6 & CompanyLocation, PrintFont, Brushes.Black, cm1, printY)
        printY = printY + PrintFont.Height

        e.Graphics.DrawString(line7 & dd & " / " & tt, PrintFont, Brushes.Black, 0, printY)
        printY = printY + PrintFont.Height

        ' The employee line prints only when salesperson is neither "none" nor empty.
        If salesperson <> "none" And salesperson <> "" Then
            e.Graphics.DrawString(line5 & EmpFN & " " & EmpLN, PrintFont, Brushes.Black, 0, printY)
            printY = printY + PrintFont.Height
        End If

        printY = printY + PrintFont.Height
        ' The dashes grow until the line is wider than the usable width. This rule is drawn again
        ' under the items and under the total.
        Line1 = "-"
        Do While DocWidth - ((DocWidth * Hpm) / 100) > e.Graphics.MeasureString(Line1, PrintFont).Width
            Line1 = Line1 & "-"
        Loop
        e.Graphics.DrawString(Line1, PrintFont, Brushes.Black, 0, printY)
        printY = printY + PrintFont.Height

        QtyTotal = 0

        ' Walks every grid row once. The row index advances right after the cells are read.
        Do Until DataGridLineNumber > DataGridView1.RowCount - 1

            ' Cells are read by column name. Every row needs the itemno, price, qty, itemid,
            ' description, tax and tax2 columns.
            itemNumber = DataGridView1.Rows(DataGridLineNumber).Cells("itemno").Value
            FoodItem = DataGridView1.Rows(DataGridLineNumber).Cells("price").Value
            qty = DataGridView1.Rows(DataGridLineNumber).Cells("qty").Value
            itemid = DataGridView1.Rows(DataGridLineNumber).Cells("itemid").Value
            itemdescription = DataGridView1.Rows(DataGridLineNumber).Cells("description").Value
            tax = DataGridView1.Rows(DataGridLineNumber).Cells("tax").Value
            tax2 = DataGridView1.Rows(DataGridLineNumber).Cells("tax2").Value
            DataGridLineNumber = DataGridLineNumber + 1

            ' The tax and total figures are re-read from the text boxes on every pass, rounded to
            ' Decimals1. Any non-numeric text makes CSng throw here.
            tx = FormatNumber(CSng(Text2.Text), Decimals1)
            tx2 = FormatNumber(CSng(Text8.Text), Decimals1)
            gt = FormatNumber(CSng(Text5.Text), Decimals1)
            ' QtyTotal is reset to zero before the loop and accumulates the quantity of every row.
            QtyTotal = QtyTotal + qty
            e.Graphics.DrawString(qty & " " & itemdescription, PrintFont, Brushes.Black, 0, printY)
            ' The price is right-aligned. With 252 usable and a price string 40 wide, it is drawn
            ' at x = 212.
            cm1 = DocWidth - ((DocWidth * Hpm) / 100) - e.Graphics.MeasureString("  " & FormatNumber(FoodItem, Decimals1), PrintFont).Width
            e.Graphics.DrawString("  " & FormatNumber(FoodItem, Decimals1), PrintFont, Brushes.Black, cm1, printY)
            printY = printY + PrintFont.Height

        Loop
        e.Graphics.DrawString(Line1, PrintFont, Brushes.Black, 0, printY)
        printY = printY + PrintFont.Height

        line3 = "Collected: "
        line6 = "Change Due: "
        line8 = "TIP: "
        line7 = "TOTAL: "

        ' The first tax line always prints. The second prints only when taxname2, trimmed, is not
        ' "none".
        e.Graphics.DrawString(taxname1 & ": ", PrintFont, Brushes.Black, 0, printY)
        cm1 = DocWidth - ((DocWidth * Hpm) / 100) - e.Graphics.MeasureString(sign & "  " & FormatNumber(tx, Decimals1), PrintFont).Width
        e.Graphics.DrawString(sign & "  " & FormatNumber(tx, Decimals1), PrintFont, Brushes.Black, cm1, printY)

        printY = printY + PrintFont.Height
        If Trim(taxname2) <> "none" Then
            e.Graphics.DrawString(taxname2 & ": ", PrintFont, Brushes.Black, 0, printY)
            cm1 = DocWidth - ((DocWidth * Hpm) / 100) - e.Graphics.MeasureString(sign & "  " & FormatNumber(tx2, Decimals1), PrintFont).Width
            e.Graphics.DrawString(sign & "  " & FormatNumber(tx2, Decimals1), PrintFont, Brushes.Black, cm1, printY)

            printY = printY + PrintFont.Height
        End If
        e.Graphics.DrawString(line7, PrintFont, Brushes.Black, 0, printY)
        cm1 = DocWidth - ((DocWidth * Hpm) / 100) - e.Graphics.MeasureString(sign & "  " & FormatNumber(gt, Decimals1), PrintFont).Width
        e.Graphics.DrawString(sign & "  " & FormatNumber(gt, Decimals1), PrintFont, Brushes.Black, cm1, printY)
        printY = printY + PrintFont.Height
        e.Graphics.DrawString(Line1, PrintFont, Brushes.Black, 0, printY)
        printY = printY + PrintFont.Height

        printY = printY + PrintFont.Height
        ' The tip and total blanks are right-aligned and separated by a blank line for
        ' handwriting.
        cm1 = DocWidth - ((DocWidth * Hpm) / 100) - e.Graphics.MeasureString(line8 & "__________", PrintFont).Width
        e.Graphics.DrawString(line8 & "__________", PrintFont, Brushes.Black, cm1, printY)

        printY = printY + PrintFont.Height
        printY = printY + PrintFont.Height
        cm1 = DocWidth - ((DocWidth * Hpm) / 100) - e.Graphics.MeasureString(line7 & "__________", PrintFont).Width
        e.Graphics.DrawString(line7 & "__________", PrintFont, Brushes.Black, cm1, printY)

        printY = printY + PrintFont.Height
        printY = printY + PrintFont.Height
        ' Center alignment applies only when a closing message is too wide for one line and is
        ' drawn into a rectangle.
        cs1 = New StringFormat()
        cs1.Alignment = StringAlignment.Center

        ' Measuring with the usable width as a limit gives the wrapped height. This height is used
        ' to advance printY whichever branch draws the message.
        stringSize = e.Graphics.MeasureString(endmsg, PrintFont, DocWidth - ((DocWidth * Hpm) / 100))

        ' A message that fits on one line is centered by offset. A longer one is wrapped and
        ' centered inside a rectangle at the left edge.
        If e.Graphics.MeasureString(endmsg, PrintFont).Width < DocWidth - ((DocWidth * Hpm) / 100) Then
            cm1 = ((DocWidth - ((DocWidth * Hpm) / 100) - (e.Graphics.MeasureString(endmsg, PrintFont).Width)) / 2)
            e.Graphics.DrawString(endmsg, PrintFont, Brushes.Black, cm1, printY)
        Else

            e.Graphics.DrawString(endmsg, PrintFont, Brushes.Black, New Rectangle(0, printY, stringSize.Width, stringSize.Height), cs1)
        End If


        ' The cursor moves past the message height plus one blank line before the next message.
        printY = printY + stringSize.Height
        printY = printY + PrintFont.Height
        ' The second closing message uses the same fit-or-wrap rule.
        stringSize = e.Graphics.MeasureString(endmsg2, PrintFont, DocWidth - ((DocWidth * Hpm) / 100))

        If e.Graphics.MeasureString(endmsg2, PrintFont).Width < DocWidth - ((DocWidth * Hpm) / 100) Then
            cm1 = ((DocWidth - ((DocWidth * Hpm) / 100) - (e.Graphics.MeasureString(endmsg2, PrintFont).Width)) / 2)
            e.Graphics.DrawString(endmsg2, PrintFont, Brushes.Black, cm1, printY)
        Else

            e.Graphics.DrawString(endmsg2, PrintFont, Brushes.Black, New Rectangle(0, printY, stringSize.Width, stringSize.Height), cs1)
        End If
        printY = printY + stringSize.Height
        printY = printY + PrintFont.Height
        ' The third closing message uses the same rule, and nothing is drawn after it.
        stringSize = e.Graphics.MeasureString(endmsg3, PrintFont, DocWidth - ((DocWidth * Hpm) / 100))

        If e.Graphics.MeasureString(endmsg3, PrintFont).Width < DocWidth - ((DocWidth * Hpm) / 100) Then
            cm1 = ((DocWidth - ((DocWidth * Hpm) / 100) - (e.Graphics.MeasureString(endmsg3, PrintFont).Width)) / 2)
            e.Graphics.DrawString(endmsg3, PrintFont, Brushes.Black, cm1, printY)
        Else

            e.Graphics.DrawString(endmsg3, PrintFont, Brushes.Black, New Rectangle(0, printY, stringSize.Width, stringSize.Height), cs1)
        End If
        PrintFont.Dispose()
    End Sub

    Private Sub PrintDocument3_QueryPageSettings(sender As System.Object, e As System.Drawing.Printing.QueryPageSettingsEventArgs) Handles PrintDocument3.QueryPageSettings


    End Sub



    Private Sub printdocument4_BeginPrint(sender As System.Object, e As System.Drawing.Printing.PrintEventArgs) Handles PrintDocument4.BeginPrint

    End Sub

    Private Sub printdocument4_EndPrint(sender As System.Object, e As System.Drawing.Printing.PrintEventArgs) Handles PrintDocument4.EndPrint

    End Sub

    ''' <summary>
    ''' Prints the kitchen copy. It shows a heading, date and time, the invoice number, the optional
    ''' employee, then only the grid rows routed to the kitchen.
    ''' </summary>
    Private Sub printdocument4_PrintPage(sender As System.Object, e As System.Drawing.Printing.PrintPageEventArgs) Handles PrintDocument4.PrintPage
        Dim cn As SQLiteConnection

        Dim rd As SQLiteDataReader
        Dim printY As Single
        Dim docWidth As Single
        Dim line1 As String
        Dim line4 As String
        Dim itemdescription As String
        Dim line5 As String
        Dim PrintFont As Font
        Dim qty As Single

        Dim DataGridRows As Short
        Dim DataGridLineNumber As Integer


        line1 = "Invoice #: "
        line4 = "Kitchen Copy"
        line5 = "Employee: "


        ' The font for this copy comes from the KitchenBarFontName and KitchenBarFontSize of the
        ' first setup row. PrintFont is assigned only there.
        OpenSetup6()
        cn = New SQLiteConnection(SQLConnectionString)
        Dim cmd = New SQLiteCommand(SqlCommandString, cn)
        cn.Open()
        rd = cmd.ExecuteReader()

        While rd.Read

            PrintFont = New Font(rd("KitchenBarFontName").ToString, CSng(rd("KitchenBarFontSize").ToString))

            Exit While
        End While
        rd.Close()
        cn.Close()

        DataGridRows = DataGridView1.RowCount
        DataGridLineNumber = 0

        dd = CDate(Today.ToShortDateString)
        tt = CDate(TimeOfDay.ToShortTimeString)
        If Abs(PrinterPaperWidthOldWay / 14.39640911223211 - e.Graphics.VisibleClipBounds.Width) < 5 Then
            docWidth = e.Graphics.VisibleClipBounds.Width
        Else
            docWidth = PrinterPaperWidthOldWay / 14.39640911223211
        End If
        ' The heading, date and invoice lines each sit below two font heights of spacing.
        printY = PrintDocument4.DefaultPageSettings.Margins.Top
        printY = printY + PrintFont.Height
        printY = printY + PrintFont.Height
        e.Graphics.DrawString(line4, PrintFont, Brushes.Black, 0, printY)
        printY = printY + PrintFont.Height
        printY = printY + PrintFont.Height
        e.Graphics.DrawString(dd & " " & tt, PrintFont, Brushes.Black, 0, printY)
        printY = printY + PrintFont.Height
        printY = printY + PrintFont.Height
        e.Graphics.DrawString(line1 & invoiceid, PrintFont, Brushes.Black, 0, printY)
        printY = printY + PrintFont.Height
        printY = printY + PrintFont.Height
        ' Unlike the receipt, an extra blank line comes before the employee line here.
        If salesperson <> "none" And salesperson <> "" Then
            printY = printY + PrintFont.Height
            e.Graphics.DrawString(line5 & EmpFN & " " & EmpLN, PrintFont, Brushes.Black, 0, printY)
            printY = printY + PrintFont.Height
        End If

        printY = printY + PrintFont.Height
        QtyTotal = 0
        ' Every row is read, but only qty and description are printed.
        Do Until DataGridLineNumber > DataGridView1.RowCount - 1

            qty = DataGridView1.Rows(DataGridLineNumber).Cells("qty").Value

            itemdescription = DataGridView1.Rows(DataGridLineNumber).Cells("description").Value
            ' Any PrintTo value containing "K" qualifies, so a row marked "KB" prints on both the
            ' kitchen and bar copies.
            If DataGridView1("PrintTo", DataGridLineNumber).Value.Contains("K") Then
                e.Graphics.DrawString(qty & " " & itemdescription, PrintFont, Brushes.Black, 0, printY)
                printY = printY + PrintFont.Height

            End If

            DataGridLineNumber = DataGridLineNumber + 1
        Loop
        printY = printY + PrintFont.Height
        printY = printY + PrintFont.Height
        PrintFont.Dispose()


    End Sub

    Private Sub printdocument4_QueryPageSettings(sender As System.Object, e As System.Drawing.Printing.QueryPageSettingsEventArgs) Handles PrintDocument4.QueryPageSettings

    End Sub

    Private Sub printdocument5_BeginPrint(sender As System.Object, e As System.Drawing.Printing.PrintEventArgs) Handles PrintDocument5.BeginPrint

    End Sub

    Private Sub printdocument5_EndPrint(sender As System.Object, e As System.Drawing.Printing.PrintEventArgs) Handles PrintDocument5.EndPrint

    End Sub

    ''' <summary>
    ''' Prints the bar copy. It matches the kitchen copy in layout and font source, and selects rows
    ''' by a "B" in the grid column at index 8.
    ''' </summary>
    Private Sub printdocument5_PrintPage(sender As System.Object, e As System.Drawing.Printing.PrintPageEventArgs) Handles PrintDocument5.PrintPage
        Dim cn As SQLiteConnection

        Dim rd As SQLiteDataReader
        Dim printY As Single
        Dim docWidth As Single
        Dim line1 As String
        Dim line4 As String
        Dim itemdescription As String
        Dim line5 As String
        Dim PrintFont As Font
        Dim qty As Single

        Dim DataGridRows As Short
        Dim DataGridLineNumber As Integer


        line1 = "Invoice #: "
        line4 = "Bar Copy"
        line5 = "Employee: "


        OpenSetup6()
        cn = New SQLiteConnection(SQLConnectionString)
        Dim cmd = New SQLiteCommand(SqlCommandString, cn)
        cn.Open()
        rd = cmd.ExecuteReader()

        While rd.Read

            PrintFont = New Font(rd("KitchenBarFontName").ToString, CSng(rd("KitchenBarFontSize").ToString))

            Exit While
        End While
        rd.Close()
        cn.Close()

        DataGridRows = DataGridView1.RowCount
        DataGridLineNumber = 0

        dd = CDate(Today.ToShortDateString)
        tt = CDate(TimeOfDay.ToShortTimeString)
        If Abs(PrinterPaperWidthOldWay / 14.39640911223211 - e.Graphics.VisibleClipBounds.Width) < 5 Then
            docWidth = e.Graphics.VisibleClipBounds.Width
        Else
            docWidth = PrinterPaperWidthOldWay / 14.39640911223211
        End If
        printY = PrintDocument5.DefaultPageSettings.Margins.Top
        printY = printY + PrintFont.Height
        printY = printY + PrintFont.Height
        e.Graphics.DrawString(line4, PrintFont, Brushes.Black, 0, printY)
        printY = printY + PrintFont.Height
        printY = printY + PrintFont.Height
        e.Graphics.DrawString(dd & " " & tt, PrintFont, Brushes.Black, 0, printY)
        printY = printY + PrintFont.Height
        printY = printY + PrintFont.Height
        e.Graphics.DrawString(line1 & invoiceid, PrintFont, Brushes.Black, 0, printY)
        printY = printY + PrintFont.Height
        printY = printY + PrintFont.Height
        If salesperson <> "none" And salesperson <> "" Then
            printY = printY + PrintFont.Height
            e.Graphics.DrawString(line5 & EmpFN & " " & EmpLN, PrintFont, Brushes.Black, 0, printY)
            printY = printY + PrintFont.Height
        End If

        printY = printY + PrintFont.Height
        QtyTotal = 0
        Do Until DataGridLineNumber > DataGridView1.RowCount - 1

            qty = DataGridView1.Rows(DataGridLineNumber).Cells("qty").Value

            itemdescription = DataGridView1.Rows(DataGridLineNumber).Cells("description").Value
            ' The route is read from column index 8, not by name, so that column's position fixes
            ' which rows reach the bar.
            If DataGridView1(8, DataGridLineNumber).Value.Contains("B") Then
                e.Graphics.DrawString(qty & " " & itemdescription, PrintFont, Brushes.Black, 0, printY)
                printY = printY + PrintFont.Height

            End If

            DataGridLineNumber = DataGridLineNumber + 1
        Loop
        printY = printY + PrintFont.Height
        printY = printY + PrintFont.Height
        PrintFont.Dispose()


    End Sub

    Private Sub printdocument5_QueryPageSettings(sender As System.Object, e As System.Drawing.Printing.QueryPageSettingsEventArgs) Handles PrintDocument5.QueryPageSettings

    End Sub


    Public Sub Meintenance()


    End Sub
    ''' <summary>
    ''' Shows the first page of modifier buttons for the submenu in MainSubMenu.
    ''' </summary>
    Sub RefreshModifiers()
        ' All ten buttons are hidden first, so none left over from the previous submenu stay on
        ' screen.
        Button26.Visible = False
        Button27.Visible = False
        Button28.Visible = False
        Button29.Visible = False
        Button30.Visible = False
        Button31.Visible = False
        Button32.Visible = False
        Button33.Visible = False
        Button34.Visible = False
        Button35.Visible = False
        OpenModifiers()

        Dim cn As SQLiteConnection

        Dim cm As SQLiteCommand

        Dim cd As SQLiteDataReader
        Dim HasModifier As Boolean
        cn = New SQLiteConnection(SQLConnectionString)

        ' The submenu is matched ignoring case and outer spaces. MainSubMenu " Burgers " matches a
        ' Menu value of "burgers". The query has no ORDER BY, so rows come in the order SQLite
        ' returns them.
        cm = New SQLiteCommand("SELECT * FROM " & TableString & " WHERE UPPER(TRIM(Menu))=@SubMenu", cn)
        cm.Parameters.AddWithValue("@SubMenu", UCase(Trim(MainSubMenu)))

        cn.Open()
        cd = cm.ExecuteReader()

        Do While cd.Read()
            ' Rows whose modifier, trimmed and lowercased, is "none" add no button.
            If Trim(LCase(cd("modifier").ToString)) <> "none" Then
                ' A True return from AddModifierButton ends the loop. Any modifier other than
                ' "none" sets HasModifier, whichever way the call returns.
                If AddModifierButton(Trim(cd("modifier").ToString)) Then
                    HasModifier = True
                    Exit Do

                Else

                    HasModifier = True
                End If

            End If
        Loop

        cd.Close()
        cn.Close()
        ' Button34 and Button35 become visible once at least one real modifier was met.
        If HasModifier Then
            Button34.Visible = True
            Button35.Visible = True
        End If
        ' Focus goes back to Text1 so typing continues there after the buttons change.
        Text1.Focus()
    End Sub
    ''' <summary>
    ''' Shows the next page of modifiers, starting after the one whose text is on Button33.
    ''' </summary>
    Private Sub Button35_Click(sender As System.Object, e As System.EventArgs) Handles Button35.Click
        Dim cn As SQLiteConnection

        Dim cd As SQLiteDataReader
        Dim ButtonsCleared As Boolean

        Dim PassedLastShown As Boolean
        Dim cm As SQLiteCommand

        ' Moves the button down one pixel for 0.04 and then back, as a pressed effect.
        Button35.Top = Button35.Top + 1

        Pause(0.04)

        Button35.Top = Button35.Top - 1

        OpenModifiers()

        cn = New SQLiteConnection(SQLConnectionString)

        ' Runs the same query as RefreshModifiers. Paging relies on the rows coming back in the
        ' same order both times.
        cm = New SQLiteCommand("SELECT * FROM " & TableString & " WHERE UPPER(TRIM(Menu))=@SubMenu", cn)
        cm.Parameters.AddWithValue("@SubMenu", UCase(Trim(MainSubMenu)))

        cn.Open()
        cd = cm.ExecuteReader()

        Do While cd.Read()
            ' Rows are skipped until one whose trimmed modifier equals Button33's trimmed text.
            ' The matching row itself is also skipped. If none matches, the buttons stay as they
            ' are.
            If Not PassedLastShown Then
                If Trim(Button33.Text) = Trim(cd("modifier").ToString) Then PassedLastShown = True


            Else

                ' On the first row after the match, Button26 to Button33 are hidden once, and
                ' ButtonsCleared records that this was done. Button34 and Button35 stay visible. If the
                ' match is the last row, nothing is hidden.
                If Not ButtonsCleared Then
                    Button26.Visible = False
                    Button27.Visible = False
                    Button28.Visible = False
                    Button29.Visible = False
                    Button30.Visible = False
                    Button31.Visible = False
                    Button32.Visible = False
                    Button33.Visible = False
                    ButtonsCleared = True
                End If
                If Trim(LCase(cd("modifier").ToString)) <> "none" Then
                    If AddModifierButton(Trim(cd("modifier").ToString)) Then

                        Exit Do
                    End If
                End If

            End If
        Loop

        cd.Close()
        cn.Close()
        Text1.Focus()
    End Sub
End Class
