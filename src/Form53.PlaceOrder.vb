Imports System.Data.SQLite
Imports Microsoft.VisualBasic.Compatibility.VB6
Imports Microsoft.VisualBasic.PowerPacks.Printing.Compatibility.VB6
Partial Friend Class Form53
    Inherits System.Windows.Forms.Form

#Region "Controls"

#Region "Save"

    ''' <summary>
    ''' Saves the order held in the parallel lists List1 to List5, where each row lines up by index:
    ''' List1 holds item numbers, List2 quantities, List3 the text printed beside each quantity,
    ''' List4 item ids and List5 a flag string of R, K and/or B letters. Each row is first taken out
    ''' of stock and then written to the table grid. After that, separate tickets are printed for
    ''' the waiter, kitchen and bar, each listing only the rows flagged for it. Label10 decides
    ''' whether delivery or pickup customer details are added. Button3_Click and Button9_Click then
    ''' run, and the form is reset for the next order.
    ''' </summary>
    Private Sub Button2_Click(sender As System.Object, e As System.EventArgs) Handles Button2.Click

        ' Clicks that come within half a second of the last accepted click are ignored.
        ' m_LastAcceptedClick is set only in the last line, after all writes and printing, so the
        ' window starts when the previous save ended. Example: the previous save ended at
        ' 12:00:00.0 and a new click comes at 12:00:00.3; the 0.3 s gap is under 0.5 s, so the sub
        ' exits.
        If DateTime.UtcNow - m_LastAcceptedClick < TimeSpan.FromSeconds(0.5) Then
            'A valid click recently occurred, do nothing.
            Exit Sub
        End If

        ' Timer1 stays off for the whole save and is turned back on only in the closing lines.
        Timer1.Enabled = False

        Dim bar, kitchen As Boolean
        Dim i As Int16
        Dim knb, rcp As Boolean
        Dim waiterprint, kitchenprint, barprint As String

        ' Moves the button down one pixel for 0.04 s and then back, as press feedback.
        Button2.Top = Button2.Top + 1
        Pause(0.04)
        Button2.Top = Button2.Top - 1

        Dim DeliveryText As String
        Dim PickupText As String

        ' These two strings are compared against Label10.Text to choose the delivery or pickup
        ' block on every ticket, and again to decide whether Button3_Click runs.
        DeliveryText = "DELIVERY"
        PickupText = "PICKUP"

        ' When List2 is empty, nothing is written or printed; only the timer and the click stamp
        ' are reset.
        If List2.Items.Count > 0 Then
            'Save to pending
            'Update inventory

            For i = 0 To List5.Items.Count - 1
                ' A flag string can hold several letters, so "KB" sets both kitchen and bar.
                ' Contains is case-sensitive, so lowercase letters never match.
                If GetItemString(List5, i).ToString.Contains("R") Then
                    rcp = True
                End If
                If GetItemString(List5, i).ToString.Contains("K") Then
                    kitchen = True
                End If
                If GetItemString(List5, i).ToString.Contains("B") Then
                    bar = True
                End If
            Next


            ' For each row, the inventory update runs first and the table-grid write second. Each
            ' statement runs on its own connection with no transaction, so if row 3 fails, rows 0
            ' to 2 have already been written.
            For i = 0 To List1.Items.Count - 1
                ' The UPDATE below takes its table name from TableString, which is read after
                ' OpenInventory runs, so that call must come before the command is built.
                OpenInventory()
                Dim cn As New SQLiteConnection(SQLConnectionString)
                Dim cm As New SQLiteCommand(SqlCommandString, cn)
                cn.Open()
                Dim cm3 As New SQLiteCommand("UPDATE " & TableString &
                                             " SET stock = stock - @stock WHERE itemid = @itemid and dtq = @dtq", cn)
                ' The quantity goes through CDbl, so non-numeric quantity text throws before the
                ' update. Example: quantity "2" for item id " A12 " subtracts 2 from the stock of
                ' the row whose itemid is "A12" and whose dtq is 0. Rows with any other dtq are
                ' never touched.
                cm3.Parameters.AddWithValue("@stock", CDbl(GetItemString(List2, i)))
                cm3.Parameters.AddWithValue("@itemid", Trim(GetItemString(List4, i)))
                cm3.Parameters.AddWithValue("@dtq", 0)
                cm3.ExecuteNonQuery()
                cn.Close()

                'Save to pending for future waiter printing

                'Check if waiter is present
                Dim tw As String
                ' A blank waiter box becomes "none". Because the waiter is part of the match key
                ' in compressed mode, the same item ordered under different waiters stays in
                ' separate rows.
                If Trim(Text4.Text) <> "" Then
                    tw = Trim(Text4.Text)
                Else
                    tw = "none"
                End If

                'ifthe item exists in the tablegrid, add to qty else insert new row
                If CompressedReceipt = True Then
                    Dim tablepresent As Boolean = False
                    Dim presentvalue As Integer
                    OpenTableGrid()
                    cn = New SQLiteConnection(SQLConnectionString)
                    ' The match uses the trimmed, uppercased item id, the trimmed table name from
                    ' Text3 and the waiter. The inventory update above uses the item id without
                    ' UCase.
                    cm = New SQLiteCommand("SELECT COUNT(*) FROM " & TableString & " WHERE itemid = @itemid and tablename = @tablename and waiter = @waiter", cn)
                    cm.Parameters.AddWithValue("@itemid", Trim(UCase(GetItemString(List4, i))))
                    cm.Parameters.AddWithValue("@tablename", Trim(Text3.Text))
                    cm.Parameters.AddWithValue("@waiter", tw)
                    cn.Open()
                    presentvalue = CInt(cm.ExecuteScalar)
                    ' Example: table "5" already holds qty 2 of item A12 for waiter "none".
                    ' Ordering 3 more finds a count of 1 and runs the UPDATE, leaving qty 5. On
                    ' the first order the count is 0, so a row with qty 3 is inserted.
                    If presentvalue > 0 Then
                        tablepresent = True
                    End If

                    If Not tablepresent Then
                        cm3 = New SQLiteCommand("INSERT INTO " & TableString & " (itemno,tablename,qty,ItemID,waiter) VALUES (@itemno, @tablename, @qty, @ItemID, @waiter)", cn)
                        cm3.Parameters.AddWithValue("@itemno", GetItemString(List1, i))
                        cm3.Parameters.AddWithValue("@tablename", Trim(Text3.Text))
                        cm3.Parameters.AddWithValue("@qty", GetItemString(List2, i))
                        cm3.Parameters.AddWithValue("@ItemID", Trim(UCase(GetItemString(List4, i))))
                        cm3.Parameters.AddWithValue("@waiter", tw)
                        cm3.ExecuteNonQuery()
                    Else
                        cm3 = New SQLiteCommand("UPDATE " & TableString & " SET qty = qty + @qty WHERE itemid = @itemid and tablename = @tablename and waiter = @waiter", cn)
                        cm3.Parameters.AddWithValue("@qty", GetItemString(List2, i))
                        cm3.Parameters.AddWithValue("@itemid", Trim(UCase(GetItemString(List4, i))))
                        cm3.Parameters.AddWithValue("@tablename", Trim(Text3.Text))
                        cm3.Parameters.AddWithValue("@waiter", tw)
                        cm3.ExecuteNonQuery()
                    End If

                    cn.Close()
                Else
                    ' Without compression, the same item ordered twice for a table ends up as two
                    ' rows.
                    OpenTableGrid()
                    cn = New SQLiteConnection(SQLConnectionString)
                    cm = New SQLiteCommand(SqlCommandString, cn)
                    cn.Open()
                    cm3 = New SQLiteCommand("INSERT INTO " & TableString & " (itemno,tablename,qty,ItemID,waiter) VALUES (@itemno, @tablename, @qty, @ItemID, @waiter)", cn)
                    cm3.Parameters.AddWithValue("@itemno", GetItemString(List1, i))
                    cm3.Parameters.AddWithValue("@tablename", Trim(Text3.Text))
                    cm3.Parameters.AddWithValue("@qty", GetItemString(List2, i))
                    cm3.Parameters.AddWithValue("@ItemID", Trim(UCase(GetItemString(List4, i))))
                    cm3.Parameters.AddWithValue("@waiter", tw)
                    cm3.ExecuteNonQuery()
                    cn.Close()
                End If

            Next

            ' kitchenprint labels the table name and waiterprint labels the logged-in employee's
            ' name (EmpFN, EmpLN) on every ticket.
            waiterprint = "Employee: "
            kitchenprint = "For: "
            Dim WaiterCopyTitle As String
            WaiterCopyTitle = "Waiter's copy"
            Dim KitchenCopyTitle As String
            KitchenCopyTitle = "Kitchen copy"
            Dim BarCopyTitle As String
            BarCopyTitle = "Bar copy"

            'print for the waiter
            'check if flagged receipt

            If rcp = True And ReceiptPrinterPresent = True And ImgChk3.Visible = True Then
                ' ReceiptPrintSet runs before the font is set and any line is printed; keep it
                ' first.
                ReceiptPrintSet()
                OpenSetup6()
                Dim cn As New SQLiteConnection(SQLConnectionString)
                Dim cm As New SQLiteCommand(SqlCommandString, cn)

                cn.Open()
                Dim dr As SQLiteDataReader = cm.ExecuteReader

                ' The loop reads every setup row without exiting, so the font of the last row is
                ' the one used. The kitchen and bar tickets take the first row instead.
                While dr.Read()
                    SharePrinter.Printer.FontName = dr("ReceiptFontName").ToString
                    ' CSng throws if the stored font size is not numeric.
                    SharePrinter.Printer.FontSize = CSng(dr("ReceiptFontSize").ToString)
                End While
                dr.Close()
                cn.Close()

                ' Every ticket header has the same layout: two blank lines, the copy title, the
                ' date and time, the table and the employee.
                SharePrinter.Printer.Print()
                SharePrinter.Printer.Print()
                SharePrinter.Printer.Print(WaiterCopyTitle)
                SharePrinter.Printer.Print()
                SharePrinter.Printer.Print(Today & " " & TimeOfDay)
                SharePrinter.Printer.Print()
                SharePrinter.Printer.Print(kitchenprint & " " & Trim(Text3.Text))
                SharePrinter.Printer.Print()
                SharePrinter.Printer.Print(waiterprint & " " & EmpFN & " " & EmpLN)
                SharePrinter.Printer.Print()

                ' The customer row is found by comparing the trimmed table name in Text3 with the
                ' trimmed "home" column, so for delivery the table name is the customer's home
                ' value. Only the first match is printed. With no match, only the two banner lines
                ' appear.
                If Label10.Text = DeliveryText Then
                    SharePrinter.Printer.Print()
                    SharePrinter.Printer.Print("*** " & DeliveryText & " ***")
                    OpenCustomer()
                    Dim cn6 As New SQLiteConnection(SQLConnectionString)
                    Dim cm6 As New SQLiteCommand(SqlCommandString, cn6)

                    cn6.Open()
                    Dim dr6 As SQLiteDataReader = cm6.ExecuteReader
                    While dr6.Read()
                        If Trim(Text3.Text) = Trim(dr6("home").ToString) Then
                            SharePrinter.Printer.Print(dr6("FName").ToString & " " & dr6("Lname").ToString)
                            SharePrinter.Printer.Print(dr6("Address").ToString)
                            ' "none" marks an empty comment field, and such fields are skipped.
                            If dr6("Comments").ToString <> "none" Then
                                SharePrinter.Printer.Print(dr6("Comments").ToString)
                            End If
                            If dr6("Comment2").ToString <> "none" Then
                                SharePrinter.Printer.Print(dr6("Comment2").ToString)
                            End If
                            If dr6("comment3").ToString <> "none" Then
                                SharePrinter.Printer.Print(dr6("comment3").ToString)
                            End If
                            Exit While
                        End If
                    End While
                    dr6.Close()
                    cn6.Close()
                    SharePrinter.Printer.Print("*** " & DeliveryText & " ***")
                    SharePrinter.Printer.Print()
                ElseIf Label10.Text = PickupText Then
                    SharePrinter.Printer.Print()
                    SharePrinter.Printer.Print("*** " & PickupText & " ***")
                    OpenCustomer()
                    Dim cn6 As New SQLiteConnection(SQLConnectionString)
                    Dim cm6 As New SQLiteCommand(SqlCommandString, cn6)

                    cn6.Open()
                    Dim dr6 As SQLiteDataReader = cm6.ExecuteReader
                    While dr6.Read()
                        If Trim(Text3.Text) = Trim(dr6("home").ToString) Then
                            SharePrinter.Printer.Print(dr6("FName").ToString & " " & dr6("Lname").ToString)
                            SharePrinter.Printer.Print(dr6("home").ToString)
                            Exit While
                        End If
                    End While
                    dr6.Close()
                    cn6.Close()
                    SharePrinter.Printer.Print("*** " & PickupText & " ***")
                    SharePrinter.Printer.Print()
                End If

                ' Only rows flagged R appear here, each as quantity, a space and the List3 text.
                ' For example, quantity 2 with text X prints "2 X".
                For i = 0 To List1.Items.Count - 1
                    If GetItemString(List5, i).ToString.Contains("R") Then
                        SharePrinter.Printer.Print(GetItemString(List2, i) & " " & GetItemString(List3, i))
                    End If
                Next

                ' Three blank lines are printed, and EndDoc then sends the job.
                SharePrinter.Printer.Print()
                SharePrinter.Printer.Print()
                SharePrinter.Printer.Print()
                SharePrinter.Printer.EndDoc()
            End If

            ' The kitchen ticket needs a K-flagged row and a kitchen printer. It is printed
            ' whether or not the waiter copy was.
            If kitchen = True And KitchenPrinterPresent = True Then
                KitchenPrintSet()
                OpenSetup6()
                Dim cn As New SQLiteConnection(SQLConnectionString)
                Dim cm As New SQLiteCommand(SqlCommandString, cn)

                cn.Open()
                Dim dr As SQLiteDataReader = cm.ExecuteReader

                ' Only the first setup row is read for the kitchen/bar font fields.
                While dr.Read()
                    SharePrinter.Printer.FontName = dr("KitchenBarFontName").ToString
                    SharePrinter.Printer.FontSize = CSng(dr("KitchenBarFontSize").ToString)
                    Exit While
                End While
                dr.Close()
                cn.Close()

                SharePrinter.Printer.Print()
                SharePrinter.Printer.Print()
                ' The header matches the waiter copy except for the title.
                SharePrinter.Printer.Print(KitchenCopyTitle)
                SharePrinter.Printer.Print()
                SharePrinter.Printer.Print(Today & " " & TimeOfDay)
                SharePrinter.Printer.Print()
                SharePrinter.Printer.Print(kitchenprint & " " & Trim(Text3.Text))
                SharePrinter.Printer.Print()
                SharePrinter.Printer.Print(waiterprint & " " & EmpFN & " " & EmpLN)
                SharePrinter.Printer.Print()

                If Label10.Text = DeliveryText Then
                    SharePrinter.Printer.Print()
                    SharePrinter.Printer.Print("*** " & DeliveryText & " ***")
                    OpenCustomer()
                    Dim cn6 As New SQLiteConnection(SQLConnectionString)
                    Dim cm6 As New SQLiteCommand(SqlCommandString, cn6)

                    cn6.Open()
                    Dim dr6 As SQLiteDataReader = cm6.ExecuteReader
                    While dr6.Read()
                        If Trim(Text3.Text) = Trim(dr6("home").ToString) Then
                            SharePrinter.Printer.Print(dr6("FName").ToString & " " & dr6("Lname").ToString)
                            SharePrinter.Printer.Print(dr6("Address").ToString)
                            If dr6("Comments").ToString <> "none" Then
                                SharePrinter.Printer.Print(dr6("Comments").ToString)
                            End If
                            If dr6("Comment2").ToString <> "none" Then
                                SharePrinter.Printer.Print(dr6("Comment2").ToString)
                            End If
                            If dr6("comment3").ToString <> "none" Then
                                SharePrinter.Printer.Print(dr6("comment3").ToString)
                            End If
                            Exit While
                        End If
                    End While
                    dr6.Close()
                    cn6.Close()
                    SharePrinter.Printer.Print("*** " & DeliveryText & " ***")
                    SharePrinter.Printer.Print()
                ElseIf Label10.Text = PickupText Then
                    SharePrinter.Printer.Print()
                    SharePrinter.Printer.Print("*** " & PickupText & " ***")
                    OpenCustomer()
                    Dim cn6 As New SQLiteConnection(SQLConnectionString)
                    Dim cm6 As New SQLiteCommand(SqlCommandString, cn6)

                    cn6.Open()
                    Dim dr6 As SQLiteDataReader = cm6.ExecuteReader
                    While dr6.Read()
                        If Trim(Text3.Text) = Trim(dr6("home").ToString) Then
                            SharePrinter.Printer.Print(dr6("FName").ToString & " " & dr6("Lname").ToString)
                            SharePrinter.Printer.Print(dr6("home").ToString)
                            Exit While
                        End If
                    End While
                    dr6.Close()
                    cn6.Close()
                    SharePrinter.Printer.Print("*** " & PickupText & " ***")
                    SharePrinter.Printer.Print()
                End If


                ' This ticket has one extra blank line before its item list, which holds only
                ' K-flagged rows.
                SharePrinter.Printer.Print()
                For i = 0 To List1.Items.Count - 1
                    If GetItemString(List5, i).ToString.Contains("K") Then
                        SharePrinter.Printer.Print(GetItemString(List2, i) & " " & GetItemString(List3, i))
                    End If
                Next
                SharePrinter.Printer.Print()
                SharePrinter.Printer.Print()
                SharePrinter.Printer.Print()
                SharePrinter.Printer.EndDoc()
            End If

            ' The bar ticket uses the same KitchenBar font fields as the kitchen ticket, so
            ' changing them affects both.
            If bar = True And BarPrinterPresent = True Then
                BarPrintSet()
                OpenSetup6()
                Dim cn5 As New SQLiteConnection(SQLConnectionString)
                Dim cm5 As New SQLiteCommand(SqlCommandString, cn5)

                cn5.Open()
                Dim dr5 As SQLiteDataReader = cm5.ExecuteReader

                While dr5.Read()
                    SharePrinter.Printer.FontName = dr5("KitchenBarFontName").ToString
                    SharePrinter.Printer.FontSize = CSng(dr5("KitchenBarFontSize").ToString)
                    Exit While
                End While
                dr5.Close()
                cn5.Close()

                SharePrinter.Printer.Print()
                SharePrinter.Printer.Print()
                SharePrinter.Printer.Print(BarCopyTitle)
                SharePrinter.Printer.Print()
                SharePrinter.Printer.Print(Today & " " & TimeOfDay)
                SharePrinter.Printer.Print()
                SharePrinter.Printer.Print(kitchenprint & " " & Trim(Text3.Text))
                SharePrinter.Printer.Print()
                SharePrinter.Printer.Print(waiterprint & " " & EmpFN & " " & EmpLN)
                SharePrinter.Printer.Print()

                If Label10.Text = DeliveryText Then
                    SharePrinter.Printer.Print()
                    SharePrinter.Printer.Print("*** " & DeliveryText & " ***")
                    OpenCustomer()
                    Dim cn6 As New SQLiteConnection(SQLConnectionString)
                    Dim cm6 As New SQLiteCommand(SqlCommandString, cn6)

                    cn6.Open()
                    Dim dr6 As SQLiteDataReader = cm6.ExecuteReader
                    While dr6.Read()
                        If Trim(Text3.Text) = Trim(dr6("home").ToString) Then
                            SharePrinter.Printer.Print(dr6("FName").ToString & " " & dr6("Lname").ToString)
                            SharePrinter.Printer.Print(dr6("Address").ToString)
                            If dr6("Comments").ToString <> "none" Then
                                SharePrinter.Printer.Print(dr6("Comments").ToString)
                            End If
                            If dr6("Comment2").ToString <> "none" Then
                                SharePrinter.Printer.Print(dr6("Comment2").ToString)
                            End If
                            If dr6("comment3").ToString <> "none" Then
                                SharePrinter.Printer.Print(dr6("comment3").ToString)
                            End If
                            Exit While
                        End If
                    End While
                    dr6.Close()
                    cn6.Close()
                    SharePrinter.Printer.Print("*** " & DeliveryText & " ***")
                    SharePrinter.Printer.Print()
                ElseIf Label10.Text = PickupText Then
                    SharePrinter.Printer.Print()
                    SharePrinter.Printer.Print("*** " & PickupText & " ***")
                    OpenCustomer()
                    Dim cn6 As New SQLiteConnection(SQLConnectionString)
                    Dim cm6 As New SQLiteCommand(SqlCommandString, cn6)

                    cn6.Open()
                    Dim dr6 As SQLiteDataReader = cm6.ExecuteReader
                    While dr6.Read()
                        If Trim(Text3.Text) = Trim(dr6("home").ToString) Then
                            SharePrinter.Printer.Print(dr6("FName").ToString & " " & dr6("Lname").ToString)
                            SharePrinter.Printer.Print(dr6("home").ToString)
                            Exit While
                        End If
                    End While
                    dr6.Close()
                    cn6.Close()
                    SharePrinter.Printer.Print("*** " & PickupText & " ***")
                    SharePrinter.Printer.Print()
                End If
                ' Only rows whose flag contains B are listed.
                For i = 0 To List1.Items.Count - 1
                    If GetItemString(List5, i).ToString.Contains("B") Then
                        SharePrinter.Printer.Print(GetItemString(List2, i) & " " & GetItemString(List3, i))
                    End If
                Next
                SharePrinter.Printer.Print()
                SharePrinter.Printer.Print()
                SharePrinter.Printer.Print()
                SharePrinter.Printer.EndDoc()
            End If

            ' Delivery orders also run Button3_Click. Label10 is cleared only afterwards, so both
            ' handlers still see the delivery or pickup label.
            If Label10.Text = DeliveryText Then
                Button3_Click(Button3, New EventArgs())
            End If

            'Save to pending_d
            Button9_Click(Button9, New EventArgs())

            ' ReceiptPrintSet runs again after the kitchen and bar tickets, so the receipt setup
            ' is the last one applied. Clearing Label10 means the next order starts as neither
            ' delivery nor pickup.
            ReceiptPrintSet()
            Label10.Text = ""

        End If
        ' The timer is re-enabled and the click time is stamped only here, whether or not anything
        ' was saved.
        Timer1.Enabled = True
        m_LastAcceptedClick = DateTime.UtcNow

    End Sub

#End Region

#End Region


End Class
