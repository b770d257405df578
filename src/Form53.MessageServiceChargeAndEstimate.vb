Imports System.Data.SQLite
Imports Microsoft.VisualBasic.PowerPacks.Printing.Compatibility.VB6
Imports VB6 = Microsoft.VisualBasic.Compatibility.VB6

Partial Class Form53
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Prints one framed message to each printer whose present flag is set, as three separate
    ''' documents; if no flag is set, nothing prints, and an empty message still prints the header
    ''' and markers.
    ''' </summary>
    Private Sub Button34_Click(sender As Object, e As EventArgs) Handles Button34.Click
        Timer1.Enabled = False
        ' The button is moved down one pixel and back after a brief Pause, so it looks pressed.
        Button34.Top = Button34.Top + 1
        Pause(0.04)
        Button34.Top = Button34.Top - 1

        Dim Message As String = inputbox1("Please Input the Message for the Kitchen/Bar:", "")
        ' CnclChck is read as the cancel signal after inputbox1 returns and must be cleared here;
        ' if it stayed set, Button35's prompt loop would stop at once and treat the next entry as
        ' cancelled.
        If CnclChck Then
            MsgBox("Operation Canceled!", MsgBoxStyle.Critical, "Operation Canceled!")
            CnclChck = False
        Else
            If (ReceiptPrinterPresent = True) Then
                ' Each block first calls its Set routine to choose the printer, then writes the
                ' same lines, and finishes with EndDoc before the next printer is chosen.
                ReceiptPrintSet()
                SharePrinter.Printer.Print()
                SharePrinter.Printer.Print("Waiter's copy")
                ' Date and time are joined as text, so their format follows the current culture.
                SharePrinter.Printer.Print(Today() & " " & TimeOfDay)
                SharePrinter.Printer.Print("Table#: " & Trim(Text3.Text))
                SharePrinter.Printer.Print("Waiter: " & Trim(Text4.Text))
                SharePrinter.Printer.Print()
                SharePrinter.Printer.Print("*** Beginning of Message ***")
                SharePrinter.Printer.Print()
                SharePrinter.Printer.Print(Message)
                SharePrinter.Printer.Print()
                SharePrinter.Printer.Print("*** End of Message ***")
                SharePrinter.Printer.Print()
                SharePrinter.Printer.EndDoc()
            End If

            If (KitchenPrinterPresent = True) Then
                KitchenPrintSet()
                SharePrinter.Printer.Print()
                SharePrinter.Printer.Print("Kitchen copy")
                SharePrinter.Printer.Print(Today() & " " & TimeOfDay)
                SharePrinter.Printer.Print("Table#: " & Trim(Text3.Text))
                SharePrinter.Printer.Print("Waiter: " & Trim(Text4.Text))
                SharePrinter.Printer.Print()
                SharePrinter.Printer.Print("*** Beginning of Message ***")
                SharePrinter.Printer.Print()
                SharePrinter.Printer.Print(Message)
                SharePrinter.Printer.Print()
                SharePrinter.Printer.Print("*** End of Message ***")
                SharePrinter.Printer.Print()
                SharePrinter.Printer.EndDoc()
            End If


            If (BarPrinterPresent = True) Then
                BarPrintSet()
                SharePrinter.Printer.Print()
                SharePrinter.Printer.Print("Bar copy")
                SharePrinter.Printer.Print(Today() & " " & TimeOfDay)
                SharePrinter.Printer.Print("Table#: " & Trim(Text3.Text))
                SharePrinter.Printer.Print("Waiter: " & Trim(Text4.Text))
                SharePrinter.Printer.Print()
                SharePrinter.Printer.Print("*** Beginning of Message ***")
                SharePrinter.Printer.Print()
                SharePrinter.Printer.Print(Message)
                SharePrinter.Printer.Print()
                SharePrinter.Printer.Print("*** End of Message ***")
                SharePrinter.Printer.Print()
                SharePrinter.Printer.EndDoc()
            End If
        End If
        ' Reached on both the cancel path and the print path.
        Timer1.Enabled = True
    End Sub

    ''' <summary>
    ''' Asks for a percentage, then makes sure three rows exist: an inventory item, a markup class
    ''' with zero tax and a supplier NONE. It then enters the item on the order with quantity 1.
    ''' </summary>
    Private Sub Button35_Click(sender As Object, e As EventArgs) Handles Button35.Click
        Button35.Top = Button35.Top + 1
        Pause(0.04)
        Button35.Top = Button35.Top - 1
        Dim msg, Item2, ItemCategory, servicecharge As String
        msg = "Please input the Service Charge % :"
        Item2 = "Service Charge"
        servicecharge = ""
        ' An empty string is not numeric, so the prompt always shows at least once; input such as
        ' "abc" shows it again until a number is typed or the prompt is cancelled.
        Do While (Not IsNumeric(servicecharge) And Not CnclChck)
            servicecharge = inputbox1(msg, "")
        Loop
        If CnclChck = False Then

            Dim Service1 As Single
            Dim Item1, ItemP, string1, string2 As String
            Dim Upd1, Upd2, Upd3, Upd4 As Boolean
            Dim cn As SQLiteConnection
            Dim cmd As SQLiteCommand
            Dim ra As Integer

            ' Worked example: input "10" gives Item1 "Service Charge 10%", stored as itemid
            ' "SERVICE CHARGE 10%", and description "10% Service Charge"; input "12.5" gives
            ' "Service Charge 12.5%". The supply price keeps the text exactly as typed.
            Service1 = CSng(servicecharge)
            Item1 = Item2 & " " & CStr(Service1) & "%"
            ItemCategory = CStr(Service1) & "% " & Item2
            ItemP = servicecharge
            string1 = "0"
            string2 = "0"

            ' Each Open* call comes just before the SQL that joins TableString, because
            ' TableString is read at the moment the command text is built.
            OpenInventory()

            cn = New SQLiteConnection(SQLConnectionString)
            Try
            cn.Open()
            ' Update first and insert only when no row changed, so pressing again with the same
            ' percentage rewrites one row instead of adding a duplicate; the match uses
            ' upper(itemid), so stored letter case does not matter.
            cmd = New SQLiteCommand("UPDATE " & TableString & " SET itemdescription = @itemdescription, supplyprice = @supplyprice, class = @Class WHERE upper(itemid) = @itemid", cn)
            cmd.Parameters.AddWithValue("@itemdescription", ItemCategory)
            cmd.Parameters.AddWithValue("@supplyprice", ItemP)
            cmd.Parameters.AddWithValue("@Class", UCase(Item2))
            cmd.Parameters.AddWithValue("@itemid", Trim(UCase(Item1)))
            ra = cmd.ExecuteNonQuery
            If (ra > 0) Then Upd2 = True

            If Upd2 = False Then
                cmd.Dispose()
                cmd = New SQLiteCommand("INSERT INTO " & TableString & " (itemid, itemdescription, supplyprice, datesupplied, Class, dtq) VALUES (@itemid, @itemdescription, @supplyprice, @datesupplied, @Class, @dtq)", cn)
                cmd.Parameters.AddWithValue("@itemid", Trim(UCase(Item1)))
                ' Only the insert cuts the description to 50 characters. New rows get dtq 1, which
                ' keeps them out of the restock in Button37, because that restock only touches dtq
                ' 0 rows.
                cmd.Parameters.AddWithValue("@itemdescription", Microsoft.VisualBasic.Left(Trim(ItemCategory), 50))
                cmd.Parameters.AddWithValue("@supplyprice", ItemP)
                ' Today's short date text is turned back into a Date, so the stored value has no
                ' time of day.
                cmd.Parameters.AddWithValue("@datesupplied", CDate(Today.ToShortDateString))
                cmd.Parameters.AddWithValue("@Class", UCase(Item2))
                cmd.Parameters.AddWithValue("@dtq", 1)
                cmd.ExecuteNonQuery()
            End If
            Finally
                If cmd IsNot Nothing Then cmd.Dispose()
                cn.Close()
                cn.Dispose()
            End Try

            OpenMarkup()
            cn = New SQLiteConnection(SQLConnectionString)
            cn.Open()
            ' The markup row is keyed only by the class "SERVICE CHARGE", so every percentage
            ' shares one tax setting, with tax and tax2 written as "0".
            cmd = New SQLiteCommand("UPDATE " & TableString & " SET tax = @tax, tax2=@tax2 WHERE upper(Class) = @Class", cn)
            cmd.Parameters.AddWithValue("@tax", string1)
            cmd.Parameters.AddWithValue("@tax2", string2)
            cmd.Parameters.AddWithValue("@Class", UCase(Item2))
            ra = cmd.ExecuteNonQuery
            If (ra > 0) Then Upd1 = True

            If Upd1 = False Then
                cmd = New SQLiteCommand("INSERT INTO " & TableString & " (tax,tax2,Class) VALUES (@tax,@tax2,@Class)", cn)
                cmd.Parameters.AddWithValue("@tax", string1)
                cmd.Parameters.AddWithValue("@tax2", string2)
                cmd.Parameters.AddWithValue("@Class", UCase(Item2))
                cmd.ExecuteNonQuery()
            End If
            cn.Close()

            OpenSupplier()

            cn = New SQLiteConnection(SQLConnectionString)
            cn.Open()
            cmd = New SQLiteCommand("UPDATE " & TableString & " SET supplierweb = @supplierweb, supplierservice = @supplierservice, Comments = @Comments WHERE upper(supplierid) = @supplierid", cn)
            cmd.Parameters.AddWithValue("@supplierweb", "none")
            cmd.Parameters.AddWithValue("@supplierservice", "none")
            cmd.Parameters.AddWithValue("@Comments", "none")
            cmd.Parameters.AddWithValue("@supplierweb", "none")
            cmd.Parameters.AddWithValue("@supplierservice", "none")
            cmd.Parameters.AddWithValue("@Comments", "none")
            cmd.Parameters.AddWithValue("@supplierid", "NONE")
            ra = cmd.ExecuteNonQuery
            ' On a single-line If, both assignments after Then run only when a row was updated.
            If (ra > 0) Then Upd4 = True : Upd3 = True
            If Upd4 = False Then
                cmd = New SQLiteCommand("INSERT INTO " & TableString & " (supplierweb, supplierservice, Comments, supplierid) VALUES (@supplierweb, @supplierservice, @Comments, @supplierid)", cn)
                cmd.Parameters.AddWithValue("@supplierweb", "none")
                cmd.Parameters.AddWithValue("@supplierservice", "none")
                cmd.Parameters.AddWithValue("@Comments", "none")
                cmd.Parameters.AddWithValue("@supplierid", "NONE")
                cmd.ExecuteNonQuery()
            End If
            cn.Close()
            ' AutoComplete is off while the item is entered by code; it is switched back on only
            ' if AutoCompleteSetting is set, so otherwise it stays off.
            AutoComplete = False
            Text1.Text = Item1
            Text7.Text = "1"
            ' Calls the Text1 KeyPress handler with an Enter key, the same path a typed Enter
            ' takes, so the stored item is entered with the quantity in Text7.
            Text1_KeyPress(Text1, New System.Windows.Forms.KeyPressEventArgs(Microsoft.VisualBasic.ChrW(Keys.Enter)))
            If AutoCompleteSetting Then AutoComplete = True
        Else
            ' Clears the cancel flag so later prompts are not seen as cancelled.
            CnclChck = False
        End If
        Text1.Focus()
    End Sub

    ''' <summary>
    ''' Loads the placed lines for this table onto Form1 and shows their total. The steps are: run
    ''' Form1's Button7, collect the grid rows for the table, restock them, enter each line on
    ''' Form1, update the waiter, read the total, then run Button7 and Button4 again.
    ''' </summary>
    Private Sub Button37_Click(sender As Object, e As EventArgs) Handles Button37.Click
        Timer1.Enabled = False
        Button37.Top = Button37.Top + 1
        Pause(0.04)
        Button37.Top = Button37.Top - 1

        CnclChck = False
        ' Runs before any check, so it also runs when the table turns out to have no placed lines.
        Form1.Button7_Click(Form1.Button7, New System.EventArgs)

        Dim cn As SQLiteConnection
        Dim cmd As SQLiteCommand
        Dim rs As SQLiteDataReader
        Dim I As Short

        I = 0
        List1.Items.Clear()
        List2.Items.Clear()
        List3.Items.Clear()
        List4.Items.Clear()
        List5.Items.Clear()
        OpenTableGrid()
        cn = New SQLiteConnection(SQLConnectionString)
        cmd = New SQLiteCommand(SqlCommandString, cn)
        cn.Open()
        rs = cmd.ExecuteReader
        List2.BeginUpdate()
        List4.BeginUpdate()
        ' Every table grid row is read and filtered here in code, not in SQL.
        Do While rs.Read
            If rs.Item("tablename").ToString = Trim(Text3.Text) Then
                List2.Items.Add(rs.Item("qty").ToString())
                List4.Items.Add(rs.Item("ItemID").ToString())
            End If
        Loop
        List2.EndUpdate()
        List4.EndUpdate()
        rs.Close()
        cn.Close()
        ' No matching rows means the order was never placed; nothing else is changed and a warning
        ' is shown.
        If List2.Items.Count > 0 Then
            FromTable = True
            FromTableNo = Trim(Text3.Text)
            ' Each line's quantity is added back to stock, one connection per line, before any
            ' line is entered on Form1. Only inventory rows with dtq 0 are matched, so service
            ' charge items are never restocked.
            For I = 0 To List2.Items.Count - 1
                OpenInventory()
                cn = New SQLiteConnection(SQLConnectionString)
                cmd = New SQLiteCommand(SqlCommandString, cn)
                cn.Open()
                cmd = New SQLiteCommand("UPDATE " & TableString & " SET stock = stock + @stock WHERE itemid = @itemid and dtq = @dtq", cn)
                cmd.Parameters.AddWithValue("@stock", VB6.GetItemString(List2, I))
                cmd.Parameters.AddWithValue("@itemid", UCase(Trim(VB6.GetItemString(List4, I))))
                cmd.Parameters.AddWithValue("@dtq", 0)
                cmd.ExecuteNonQuery()
                cn.Close()
            Next
            ' AutoComplete is cleared before every line and restored after it, on the same terms
            ' as in Button35.
            For I = 0 To List2.Items.Count - 1
                AutoComplete = False
                ' Worked example: "Service Charge 10%" in lower case has length 18, so Mid from
                ' position 16 for 2 characters gives "10" and drops the "%"; "Service Charge
                ' 12.5%" gives "12.5". That value goes to ForcedServiceCharge instead of being
                ' entered as an item.
                If Microsoft.VisualBasic.Left(Trim(LCase(VB6.GetItemString(List4, I))), 14) = "service charge" Then
                    Form1.ForcedServiceCharge(Mid(Trim(LCase(VB6.GetItemString(List4, I))), 16, Len(Trim(VB6.GetItemString(List4, I))) - 16))
                Else
                    Form1.Text7.Text = VB6.GetItemString(List2, I)
                    Form1.Text1.Text = VB6.GetItemString(List4, I)
                    ' Nothing is passed as the sender.
                    Form1.Text1_KeyPress(Nothing, New System.Windows.Forms.KeyPressEventArgs(Microsoft.VisualBasic.ChrW(Keys.Enter)))
                End If
                If AutoCompleteSetting Then AutoComplete = True
            Next

            ' The employee lookup runs only when the waiter has changed. Only the first matching
            ' row is used, and if no row matches, EmpFN and EmpLN keep their old values.
            If salesperson <> Trim(Text4.Text) Then
                Dim rs2 As SQLiteDataReader

                salesperson = Trim(Text4.Text)
                OpenEmployee()

                cn = New SQLiteConnection(SQLConnectionString)
                cmd = New SQLiteCommand("SELECT * FROM " & TableString & " WHERE EmpNumber = @EmpNumber", cn)
                cmd.Parameters.AddWithValue("@EmpNumber", salesperson)
                cn.Open()
                rs2 = cmd.ExecuteReader
                Do While rs2.Read
                    EmpFN = CStr(rs2.Item("empfn"))
                    EmpLN = CStr(rs2.Item("empln"))
                    Exit Do
                Loop
                rs2.Close()
                cn.Close()
            End If

            table1 = Trim(Text3.Text)
            Dim ppr1 As String
            List2.Items.Clear()
            List4.Items.Clear()
            ' The total is read from Form1.Text5 and formatted with Decimals1 before Button7 runs
            ' again, so the message shows the figure as it stood right after the lines were
            ' loaded.
            ppr1 = FormatNumber(Form1.Text5.Text, Decimals1)
            Form1.Button7_Click(Form1.Button7, New System.EventArgs)
            Text1.Focus()
            Button4_Click(Button4, New System.EventArgs)
            MsgBox("Price total: " & ppr1, MsgBoxStyle.Information, "Price Estimate")
        Else
            Text1.Focus()
            MsgBox("The order has to be Placed/Printed first in order to use this function!", MsgBoxStyle.Critical, "Place Order first")
        End If
        ' Reached on both the loaded path and the warning path.
        Timer1.Enabled = True
    End Sub

    ''' <summary>
    ''' Swaps the visible image to the unchecked one and returns focus to Text1 for item entry.
    ''' </summary>
    Private Sub ImgChk3_Click(sender As Object, e As EventArgs) Handles ImgChk3.Click
        ImgChk3.Visible = False
        ImgUnChk3.Visible = True
        Text1.Focus()
    End Sub

    Private Sub ImgUnChk3_Click(sender As Object, e As EventArgs) Handles ImgUnChk3.Click
        ImgUnChk3.Visible = False
        ImgChk3.Visible = True
        Text1.Focus()
    End Sub
End Class
