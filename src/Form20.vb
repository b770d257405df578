Imports VB = Microsoft.VisualBasic
Imports VB6 = Microsoft.VisualBasic.Compatibility.VB6
Imports System.Data.SQLite

Partial Friend Class Form20
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Prefix for the date caption in Label5; it is set once in Form20_Load and read nowhere else
    ''' in this form.
    ''' </summary>
    Private q1 As String

    ''' <summary>
    ''' Prints the current report text, then clears the whole form through the Clear All handler, so
    ''' a report must be calculated before printing and has to be recalculated to print it again.
    ''' </summary>
    Private Sub Button22_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button22.Click
        'default printer is used here

        Dim p As Single

        'Animate button click
        Button22.Top = Button22.Top + 1
        p = 0.04
        Pause(p)
        Button22.Top = Button22.Top - 1

        ' ReportsPrintSet runs before Print so its printer setup is in place when the text is
        ' sent; EndDoc then ends the print job.
        Call ReportsPrintSet()

        'print text on printer
        SharePrinter.Printer.Print(Text5.Text)

        SharePrinter.Printer.EndDoc()

        ' Reuses the Clear All handler, which replays its own button animation and empties the
        ' date, employee and report fields as well as the hidden lists.
        Call Button23_Click(Button23, New System.EventArgs()) 'clear fields

    End Sub

    ''' <summary>
    ''' Returns to the main menu: this form is closed first, then Form1 is shown and brought to the
    ''' front.
    ''' </summary>
    Private Sub Button24_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button24.Click

        Dim p As Single

        'Animate button click
        Button24.Top = Button24.Top + 1
        p = 0.04
        Pause(p)
        Button24.Top = Button24.Top - 1

        'close the form and show the parent
        Close()
        Form1.Show()
        Form1.Activate()

    End Sub

    ''' <summary>
    ''' Builds the paycheck report in Text5. After checking the two dates and the employee number,
    ''' it reads the employee row for pay type, pay rate and three deductions. For hourly staff it
    ''' totals clocked minutes within the range. For commissioned staff it gathers invoices, their
    ''' line prices and item commission rates. It then writes gross and net pay and, for
    ''' commissioned staff, a table of sold lines. Each query opens its own connection and closes it
    ''' before the next one starts.
    ''' </summary>
    Private Sub Button21_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button21.Click

        Dim p As Single

        'Animate button click
        Button21.Top = Button21.Top + 1
        p = 0.04
        Pause(p)
        Button21.Top = Button21.Top - 1

        ' i is reused as the loop counter in the time parsing, the cross loop and the inventory
        ' loop, and it also briefly holds the month of d1; every use assigns it first.
        Dim i, m2, n2, digits, minutepos As Short
        Dim hourly, commission, greater, less As Boolean
        Dim mycon As SQLiteConnection
        Dim reader As SQLiteDataReader
        Dim d1, d2 As Date

        Dim deduction1, deduction2, deduction3 As Double
        Dim sum, commissionm, hourstotal, hoursworked As Single
        Dim totalprice, totalcomm As Single
        Dim totalqty As Integer

        ' The wait cursor is restored at the end of the handler, which every path reaches,
        ' including the validation failures below.
        Me.Cursor = Cursors.WaitCursor

        'go to check for existence of employee number
        Call Text3_Leave(Text3, New System.EventArgs())

        ' The hidden lists hold intermediate results of the commission calculation; clearing them
        ' keeps a repeated click from appending to the previous run. The running totals declared
        ' above are locals, so they start from zero on every click.
        commissionm = 0
        List2.Items.Clear() 'invoiceid
        List3.Items.Clear() 'price
        List4.Items.Clear() 'itemid
        List5.Items.Clear()
        hourly = False
        commission = False

        Dim EndOfDayReportString As String

        'calculate hours worked
        mycon = New SQLiteConnection(SqlConnectionString)
        Dim mycmd1 As New SQLiteCommand(SqlCommandString, mycon)

        ' Validation stops at the first failing check, shows one message and moves focus to that
        ' field. The rest of the handler then finds hourly and commission still False and only
        ' restores the cursor.
        If Not IsDate(Text1.Text) Then
            MsgBox("Please enter a date here", MsgBoxStyle.OkOnly + MsgBoxStyle.Critical, "Error")
            Text1.Focus()
        ElseIf Not IsDate(Text2.Text) Then
            MsgBox("Please enter a date here", MsgBoxStyle.OkOnly + MsgBoxStyle.Critical, "Error")
            Text2.Focus()
        ElseIf VB.Trim(Text3.Text) = "" Then
            MsgBox("Please enter an employee number!", MsgBoxStyle.OkOnly + MsgBoxStyle.Critical, "Error")
            Text3.Focus()

        ElseIf CDate(Text1.Text) > CDate(Text2.Text) Then
            'check to make sure date1 is earlier than date2
            MsgBox("Please make sure ""from date"" is earlier date than ""to date""", MsgBoxStyle.OkOnly + MsgBoxStyle.Critical, "Error")
            Text1.Focus()
        Else

            Call OpenEmployee()

            Try
            mycon.Open()
            reader = mycmd1.ExecuteReader()

            ' Scans the employee rows for the first one whose empnumber equals Text3, with both
            ' sides trimmed and upper-cased. If no row matches, both pay flags stay False and only
            ' the report header is written.
            While (reader.Read())
                If VB.Trim(UCase(Text3.Text)) = VB.Trim(UCase(reader.Item("empnumber").ToString())) Then
                    ' The flag and amount columns are read as text and converted by Visual Basic's
                    ' implicit conversion into Boolean, Single and Double, so text that cannot be
                    ' converted raises an error on the click. hourstotal receives the pay rate,
                    ' not a count of hours.
                    hourly = reader.Item("hourly").ToString
                    commission = reader.Item("commision").ToString
                    hourstotal = reader.Item("payrate").ToString
                    deduction1 = reader.Item("deduction1").ToString
                    deduction2 = reader.Item("deduction2").ToString
                    deduction3 = reader.Item("deduction3").ToString
                    ' Builds the deductions line that sits between gross and net pay, with each of
                    ' the three amounts preceded by " - " and sign; it is set only when an
                    ' employee row matches.
                    EndOfDayReportString = " - " & sign & reader.Item("deduction1").ToString & " - " & sign & reader.Item("deduction2").ToString & " - " & sign & reader.Item("deduction3").ToString
                    Exit While
                End If
            End While

            Catch
                Me.Cursor = Cursors.Default
                Throw
            Finally
                If reader IsNot Nothing Then reader.Close()
                mycon.Close()
            End Try

            d1 = CDate(Text1.Text)
            d2 = CDate(Text2.Text)
            ' This line assigns rather than appends, which discards any report left from a
            ' previous click.
            Text5.Text = "Employee Name: " & Text4.Text & vbNewLine
            Text5.Text = Text5.Text & "Employee Number: " & Text3.Text & vbNewLine
            Text5.Text = Text5.Text & "Pay Period : From " & d1 & " To " & d2 & vbNewLine

            'If hourly paid
            If Len(Text4.Text) > 0 And hourly Then
                Call OpenTimeClock()

                mycon = New SQLiteConnection(SqlConnectionString)
                mycmd1 = New SQLiteCommand(SqlCommandString, mycon)
                mycon.Open()
                reader = mycmd1.ExecuteReader()
                While (reader.Read())
                    greater = False
                    less = False

                    ' Time-clock rows are matched to Text3 with the same trimming and case
                    ' folding used for the employee lookup.
                    If VB.Trim(UCase(reader.Item("empnumber").ToString())) = VB.Trim(UCase(Text3.Text)) Then

                        ' Splits the clock date and both range limits into year, month and day so
                        ' the two chains below can compare them field by field.
                        m2 = Month(CDate(reader.Item("Date").ToString()))
                        n2 = DateAndTime.Day(CDate(reader.Item("Date").ToString()))
                        Dim i2 As Short = Year(CDate(reader.Item("Date").ToString()))
                        i = Month(d1)
                        Dim m4 As Short = DateAndTime.Day(d1)
                        Dim j2 As Short = Year(d1)
                        Dim k1 As Short = Month(d2)
                        Dim n4 As Short = DateAndTime.Day(d2)
                        Dim l1 As Short = Year(d2)

                        ' greater becomes True when the clock date is on or after d1. Years are
                        ' compared first, then months, then days, and an equal date counts as
                        ' inside. For example, clock day 2 against start day 1 in the same year
                        ' and month gives True.
                        If i2 < j2 Then
                            greater = False
                        ElseIf i2 > j2 Then
                            greater = True
                        ElseIf m2 < i Then
                            greater = False
                        ElseIf m2 > i Then
                            greater = True
                        ElseIf n2 < m4 Then
                            greater = False
                        ElseIf n2 > m4 Then
                            greater = True
                        Else
                            greater = True
                        End If

                        ' less is the mirror test: it is True when the clock date is on or before
                        ' d2, so both ends of the range are inclusive.
                        If i2 > l1 Then
                            less = False
                        ElseIf i2 < l1 Then
                            less = True
                        ElseIf m2 > k1 Then
                            less = False
                        ElseIf m2 < k1 Then
                            less = True
                        ElseIf n2 > n4 Then
                            less = False
                        ElseIf n2 < n4 Then
                            less = True
                        Else
                            less = True
                        End If

                        ' Only rows inside the range are parsed. Each of the three in/out pairs
                        ' becomes minutes after midnight, and a pair that is skipped stays at 0
                        ' and adds nothing.
                        If greater And less Then
                            Dim mstart1, mstart2, mstart3, mstop1, mstop2, mstop3, dstart1 As Short

                            mstart1 = 0
                            mstart2 = 0
                            mstart3 = 0
                            mstop1 = 0
                            mstop2 = 0
                            mstop3 = 0
                            ' Both times of a pair must be longer than one character; otherwise
                            ' the pair is left out of the total.
                            If Len(reader.Item("in1").ToString()) > 1 And Len(reader.Item("out1").ToString()) > 1 Then
                                dstart1 = Len(reader.Item("in1").ToString())
                                ' The hour is read by widening the left prefix one character at a
                                ' time, and each numeric prefix overwrites mstart1, so the longest
                                ' one wins. With "12:15 AM", prefix "1" gives 60, "12" gives 720
                                ' and then 0 because it is 12 AM, and "12:" is not numeric. A PM
                                ' hour other than 12 has 12 added, so "1:05 PM" gives 13 × 60 =
                                ' 780.
                                For i = 1 To dstart1
                                    If IsNumeric(VB.Left(reader.Item("in1").ToString(), i)) Then
                                        digits = i
                                        mstart1 = CShort(VB.Left(reader.Item("in1").ToString(), i) * 60)
                                        If UCase(VB.Right(reader.Item("in1").ToString(), 2)) = "PM" And VB.Left(reader.Item("in1").ToString(), i) <> "12" Then
                                            mstart1 = CShort((CDbl(VB.Left(reader.Item("in1").ToString(), i)) + 12) * 60)
                                        ElseIf UCase(VB.Right(reader.Item("in1").ToString(), 2)) = "AM" And VB.Left(reader.Item("in1").ToString(), i) = "12" Then
                                            mstart1 = 0
                                        End If
                                    Else
                                        ' The first non-numeric prefix marks the separator, so the
                                        ' minutes are expected one position after it. Setting i to
                                        ' dstart1 makes Next end the loop.
                                        digits = i - 1
                                        minutepos = i + 1
                                        i = dstart1
                                    End If
                                Next i

                                ' Minutes are read as two characters when those are numeric,
                                ' otherwise as one, so "9:5PM" adds 5 and "9:30 AM" adds 30,
                                ' giving 540 + 30 = 570.
                                If IsNumeric(Mid(reader.Item("in1").ToString(), minutepos, 2)) Then
                                    mstart1 = CShort(mstart1 + CDbl(Mid(reader.Item("in1").ToString(), minutepos, 2)))
                                Else
                                    mstart1 = CShort(mstart1 + CDbl(Mid(reader.Item("in1").ToString(), minutepos, 1)))
                                End If

                                ' The out time is parsed the same way. "5:00 PM" gives 17 × 60 =
                                ' 1020, so with an in time of "9:30 AM" the pair is worth 450
                                ' minutes.
                                dstart1 = Len(reader.Item("out1").ToString())
                                For i = 1 To dstart1
                                    If IsNumeric(VB.Left(reader.Item("out1").ToString(), i)) Then
                                        digits = i
                                        mstop1 = CShort(VB.Left(reader.Item("out1").ToString(), i) * 60)
                                        If UCase(VB.Right(reader.Item("out1").ToString(), 2)) = "PM" And VB.Left(reader.Item("out1").ToString(), i) <> "12" Then
                                            mstop1 = CShort((CDbl(VB.Left(reader.Item("out1").ToString(), i)) + 12) * 60)
                                        ElseIf UCase(VB.Right(reader.Item("out1").ToString(), 2)) = "AM" And VB.Left(reader.Item("out1").ToString(), i) = "12" Then
                                            mstop1 = 0
                                        End If
                                    Else
                                        digits = i - 1
                                        minutepos = i + 1
                                        i = dstart1
                                    End If
                                Next i

                                If IsNumeric(Mid(reader.Item("out1").ToString(), minutepos, 2)) Then
                                    mstop1 = CShort(mstop1 + CDbl(Mid(reader.Item("out1").ToString(), minutepos, 2)))
                                Else
                                    mstop1 = CShort(mstop1 + CDbl(Mid(reader.Item("out1").ToString(), minutepos, 1)))
                                End If
                            End If

                            ' Second in/out pair, parsed with the same prefix scan and minute
                            ' rules as the first.
                            If Len(reader.Item("in2").ToString()) > 1 And Len(reader.Item("out2").ToString()) > 1 Then
                                dstart1 = Len(reader.Item("in2").ToString())
                                For i = 1 To dstart1
                                    If IsNumeric(VB.Left(reader.Item("in2").ToString(), i)) Then
                                        digits = i
                                        mstart2 = CShort(VB.Left(reader.Item("in2").ToString(), i) * 60)
                                        If UCase(VB.Right(reader.Item("in2").ToString(), 2)) = "PM" And VB.Left(reader.Item("in2").ToString(), i) <> "12" Then
                                            mstart2 = CShort((CDbl(VB.Left(reader.Item("in2").ToString(), i)) + 12) * 60)
                                        ElseIf UCase(VB.Right(reader.Item("in2").ToString(), 2)) = "AM" And VB.Left(reader.Item("in2").ToString(), i) = "12" Then
                                            mstart2 = 0
                                        End If
                                    Else
                                        digits = i - 1
                                        minutepos = i + 1
                                        i = dstart1
                                    End If
                                Next i

                                If IsNumeric(Mid(reader.Item("in2").ToString(), minutepos, 2)) Then
                                    mstart2 = CShort(mstart2 + CDbl(Mid(reader.Item("in2").ToString(), minutepos, 2)))
                                Else
                                    mstart2 = CShort(mstart2 + CDbl(Mid(reader.Item("in2").ToString(), minutepos, 1)))
                                End If

                                dstart1 = Len(reader.Item("out2").ToString())
                                For i = 1 To dstart1
                                    If IsNumeric(VB.Left(reader.Item("out2").ToString(), i)) Then
                                        digits = i
                                        mstop2 = CShort(VB.Left(reader.Item("out2").ToString(), i) * 60)
                                        If UCase(VB.Right(reader.Item("out2").ToString(), 2)) = "PM" And VB.Left(reader.Item("out2").ToString(), i) <> "12" Then
                                            mstop2 = CShort((CDbl(VB.Left(reader.Item("out2").ToString(), i)) + 12) * 60)
                                        ElseIf UCase(VB.Right(reader.Item("out2").ToString(), 2)) = "AM" And VB.Left(reader.Item("out2").ToString(), i) = "12" Then
                                            mstop2 = 0
                                        End If
                                    Else
                                        digits = i - 1
                                        minutepos = i + 1
                                        i = dstart1
                                    End If
                                Next i

                                If IsNumeric(Mid(reader.Item("out2").ToString(), minutepos, 2)) Then
                                    mstop2 = CShort(mstop2 + CDbl(Mid(reader.Item("out2").ToString(), minutepos, 2)))
                                Else
                                    mstop2 = CShort(mstop2 + CDbl(Mid(reader.Item("out2").ToString(), minutepos, 1)))
                                End If
                            End If

                            ' Third in/out pair, parsed with the same rules. When its times are
                            ' too short, mstart3 and mstop3 keep the 0 set above.
                            If Len(reader.Item("in3").ToString()) > 1 And Len(reader.Item("out3").ToString()) > 1 Then
                                dstart1 = Len(reader.Item("in3").ToString())
                                For i = 1 To dstart1
                                    If IsNumeric(VB.Left(reader.Item("in3").ToString(), i)) Then
                                        digits = i
                                        mstart3 = CShort(VB.Left(reader.Item("in3").ToString(), i) * 60)
                                        If UCase(VB.Right(reader.Item("in3").ToString(), 2)) = "PM" And VB.Left(reader.Item("in3").ToString(), i) <> "12" Then
                                            mstart3 = CShort((CDbl(VB.Left(reader.Item("in3").ToString(), i)) + 12) * 60)
                                        ElseIf UCase(VB.Right(reader.Item("in3").ToString(), 2)) = "AM" And VB.Left(reader.Item("in3").ToString(), i) = "12" Then
                                            mstart3 = 0
                                        End If
                                    Else
                                        digits = i - 1
                                        minutepos = i + 1
                                        i = dstart1
                                    End If
                                Next i

                                If IsNumeric(Mid(reader.Item("in3").ToString(), minutepos, 2)) Then
                                    mstart3 = CShort(mstart3 + CDbl(Mid(reader.Item("in3").ToString(), minutepos, 2)))
                                Else
                                    mstart3 = CShort(mstart3 + CDbl(Mid(reader.Item("in3").ToString(), minutepos, 1)))
                                End If


                                dstart1 = Len(reader.Item("out3").ToString())
                                For i = 1 To dstart1
                                    If IsNumeric(VB.Left(reader.Item("out3").ToString(), i)) Then
                                        digits = i
                                        mstop3 = CShort(VB.Left(reader.Item("out3").ToString(), i) * 60)
                                        If UCase(VB.Right(reader.Item("out3").ToString(), 2)) = "PM" And VB.Left(reader.Item("out3").ToString(), i) <> "12" Then
                                            mstop3 = CShort((CDbl(VB.Left(reader.Item("out3").ToString(), i)) + 12) * 60)
                                        ElseIf UCase(VB.Right(reader.Item("out3").ToString(), 2)) = "AM" And VB.Left(reader.Item("out3").ToString(), i) = "12" Then
                                            mstop3 = 0
                                        End If
                                    Else
                                        digits = i - 1
                                        minutepos = i + 1
                                        i = dstart1
                                    End If
                                Next i

                                If IsNumeric(Mid(reader.Item("out3").ToString(), minutepos, 2)) Then
                                    mstop3 = CShort(mstop3 + CDbl(Mid(reader.Item("out3").ToString(), minutepos, 2)))
                                Else
                                    mstop3 = CShort(mstop3 + CDbl(Mid(reader.Item("out3").ToString(), minutepos, 1)))
                                End If
                            End If

                            ' Adds each pair's out minus in to the running minute total for the
                            ' range, and an out time earlier than its in time adds a negative
                            ' amount. Example: pairs of 450 and 240 minutes add 690.
                            sum = sum + CShort(mstop1 - mstart1) + CShort(mstop2 - mstart2) + CShort(mstop3 - mstart3)
                        End If
                    End If
                End While

                reader.Close()
                mycon.Close()

                ' Converts minutes to hours: 690 / 60 = 11.5.
                hoursworked = sum / 60

                Text5.Text = Text5.Text & "____________________________________________________" & vbNewLine
                Text5.Text = Text5.Text & "                       HOURLY PAY :                 " & vbNewLine
                Text5.Text = Text5.Text & "____________________________________________________" & vbNewLine
                Text5.Text = Text5.Text & "Hours Worked : " & CStr(hoursworked) & vbNewLine
                ' Hourly pay is the hours times the pay rate held in hourstotal, shown with
                ' Decimals1 decimal places; for example, 11.5 × 12 = 138.
                Text5.Text = Text5.Text & "Net Hourly Pay : " & VB.FormatNumber(hoursworked * hourstotal, Decimals1) & vbNewLine
            End If

            ' Commission is worked out in three passes over separate queries. Invoice ids for the
            ' period go into List2. Their line prices and item ids go into List3 and List4. Item
            ' classes and commission rates come from the inventory rows.
            If commission Then
                Call OpenInvoice()

                mycon = New SQLiteConnection(SqlConnectionString)
                mycmd1 = New SQLiteCommand(SqlCommandString, mycon)
                mycon.Open()
                reader = mycmd1.ExecuteReader()
                List2.BeginUpdate()

                While (reader.Read())
                    ' An invoice qualifies when its date lies from d1 to d2 inclusive and its
                    ' salesperson equals the employee number after trimming and case folding.
                    If CDate(reader.Item("Date").ToString()) >= d1 And CDate(reader.Item("Date").ToString()) <= d2 _
                        And VB.Trim(UCase(reader.Item("salesperson").ToString())) = VB.Trim(UCase(Text3.Text)) Then
                        List2.Items.Add(reader.Item("invoiceid").ToString())
                    End If
                End While
                List2.EndUpdate()
                reader.Close()
                mycon.Close()

                'now go for price
                Call OpenCross()
                mycon = New SQLiteConnection(SqlConnectionString)
                mycmd1 = New SQLiteCommand(SqlCommandString, mycon)
                mycon.Open()
                reader = mycmd1.ExecuteReader()
                List3.BeginUpdate()
                List4.BeginUpdate()
                While (reader.Read())
                    ' Every cross row is checked against every collected invoice id. Price and
                    ' item id are added together, so List3 and List4 stay index-aligned with one
                    ' entry per sold line.
                    For i = 0 To List2.Items.Count - 1
                        If reader.Item("invoiceid").ToString() = VB6.GetItemString(List2, i) Then
                            List3.Items.Add(reader.Item("price").ToString())
                            List4.Items.Add(reader.Item("itemid").ToString())
                        End If
                    Next
                End While
                List3.EndUpdate()
                List4.EndUpdate()
                reader.Close()
                mycon.Close()

                Call OpenInventory()
                mycon = New SQLiteConnection(SqlConnectionString)
                mycmd1 = New SQLiteCommand(SqlCommandString, mycon)
                mycon.Open()
                reader = mycmd1.ExecuteReader()
                List5.BeginUpdate()
                While (reader.Read())
                    ' For each inventory row, every sold line with the same item id adds that
                    ' item's class to List5 and adds price × comm / 100 to commissionm; a line
                    ' priced 200 at comm 5 adds 10. An item sold on several lines is counted once
                    ' per line.
                    For i = 0 To List4.Items.Count - 1
                        If reader.Item("itemid").ToString() = VB6.GetItemString(List4, i) Then
                            List5.Items.Add(reader.Item("Class").ToString())
                            commissionm = commissionm + VB6.GetItemString(List3, i) * reader.Item("comm").ToString() / 100
                        End If
                    Next
                End While
                List5.EndUpdate()
                reader.Close()
                mycon.Close()

                Text5.Text = Text5.Text & vbNewLine
                Text5.Text = Text5.Text & "____________________________________________________" & vbNewLine
                Text5.Text = Text5.Text & "                      COMMISSION PAY :               " & vbNewLine
                Text5.Text = Text5.Text & "____________________________________________________" & vbNewLine
                ' Counts invoices, taken from List2, not sold lines.
                Text5.Text = Text5.Text & "Invoices Tendered: " & List2.Items.Count & vbNewLine
                Text5.Text = Text5.Text & "Earned commission: " & VB.FormatNumber(commissionm, Decimals1) & vbNewLine

            End If
        End If

        ' The pay summary appears only when the employee row set at least one pay type.
        ' hoursworked stays 0 when the hourly section did not run, so a commission-only employee
        ' shows an hourly part of 0.
        If commission Or hourly Then
            Text5.Text = Text5.Text & "Gross Pay : (Hourly: " & VB.FormatNumber(hoursworked * hourstotal, Decimals1) & ")+(Commission: " & VB.FormatNumber(commissionm, Decimals1) & ")" & vbNewLine
            Text5.Text = Text5.Text & EndOfDayReportString & vbNewLine
            ' Net pay is hourly pay plus the commission, rounded first to Decimals1 places by
            ' FormatNumber, minus the three deductions; for example, 138 + 10 − 20 − 5 − 0 = 123.
            Text5.Text = Text5.Text & "Net Pay : " & VB.FormatNumber(hoursworked * hourstotal + VB.FormatNumber(commissionm, Decimals1) - deduction1 - deduction2 - deduction3, Decimals1) & vbNewLine
        End If

        ' The sales table comes from one join of invoices, their cross lines, inventory and
        ' employees. The join is read twice: once to count matching lines and once to fill arrays
        ' and measure column widths.
        If commission Then
            Text5.Text = Text5.Text & vbNewLine
            Dim invoiceubound As Short = 0
            Dim startdate, enddate As Date
            Dim invdate, invitemid As String

            startdate = CDate(Text1.Text)
            enddate = CDate(Text2.Text)

            invdate = "Date"
            invitemid = "ItemID"
            Dim invquantity As String = "Quantity"
            Dim invprice As String = "Price"
            Dim invcomm As String = "Commission"


            ' These assignments replace the shared connection and command strings, so any code
            ' that reads them afterwards sees this join.
            SqlConnectionString = "Data Source=" & dbpath & ";Password=rm321"
            SqlCommandString = "select employee.empfn, employee.empln, employee.commision, [cross].itemid, [cross].price, [cross].qty, invoice.[Date], inventory.comm from invoice,[cross],inventory,employee where invoice.invoiceid=[cross].invoiceid and [cross].itemid=inventory.itemid and invoice.salesperson=employee.empnumber order by invoice.[Date]"
            mycon = New SQLiteConnection(SqlConnectionString)
            mycmd1 = New SQLiteCommand(SqlCommandString, mycon)
            mycon.Open()
            reader = mycmd1.ExecuteReader()

            While (reader.Read())
                ' Here the employee is matched by full name, first and last name joined by one
                ' space, against Text4 rather than by number; only lines dated within the range
                ' are counted.
                If startdate <= reader.Item("Date") And reader.Item("Date") <= enddate And reader.Item("empfn").ToString() & " " & reader.Item("empln").ToString() = Text4.Text Then
                    invoiceubound = invoiceubound + 1
                End If
            End While


            ' With no matching lines the table is skipped, and only the reader and connection are
            ' closed below.
            If invoiceubound > 0 Then
                reader.Close()

                Dim i1 As Short
                Dim m3 As Short
                Dim n3 As Short
                Dim invprice2 As Short
                Dim invcomm2 As Short
                Dim row As Short
                Dim invdate1() As Date
                Dim invitemid1() As String
                Dim invquantity1() As Short
                Dim invprice1() As Single
                Dim invcomm1() As Single

                ' ReDim with the count as the upper bound gives count + 1 slots, indices 0 to
                ' count, which leaves one spare slot.
                ReDim invdate1(invoiceubound)
                ReDim invitemid1(invoiceubound)
                ReDim invquantity1(invoiceubound)
                ReDim invprice1(invoiceubound)
                ReDim invcomm1(invoiceubound)

                ' Starting at -1 lets the pre-increment fill index 0 first. After the loop the
                ' variable holds the last filled index, which the row loop uses as its upper
                ' bound.
                invoiceubound = -1
                ' The same command runs again on the still-open connection for the second pass.
                reader = mycmd1.ExecuteReader()

                While (reader.Read())
                    If startdate <= reader.Item("Date") And reader.Item("Date") <= enddate And reader.Item("empfn").ToString() & " " & reader.Item("empln").ToString() = Text4.Text Then

                        invoiceubound = invoiceubound + 1
                        invdate1(invoiceubound) = reader.Item("Date").ToString()
                        invitemid1(invoiceubound) = reader.Item("itemid").ToString()
                        invquantity1(invoiceubound) = reader.Item("qty").ToString()

                        invprice1(invoiceubound) = reader.Item("price").ToString()
                        ' A line's commission is price × comm / 100, without the quantity. It is
                        ' set only when the employee's commision column converts to True;
                        ' otherwise the slot keeps 0.
                        If reader.Item("commision").ToString() Then
                            invcomm1(invoiceubound) = reader.Item("price").ToString() * reader.Item("comm").ToString() / 100
                        End If

                        ' Each column width is the longest trimmed text seen in that column. The
                        ' price and commission widths include sign and Decimals1 formatting so the
                        ' right-aligned amounts fit. invprice2 holds the Quantity column width.
                        If m3 < Len(VB.Trim(reader.Item("Date").ToString())) Then
                            m3 = Len(VB.Trim(reader.Item("Date").ToString()))
                        End If
                        If n3 < Len(VB.Trim(reader.Item("itemid").ToString())) Then
                            n3 = Len(VB.Trim(reader.Item("itemid").ToString()))
                        End If
                        If invprice2 < Len(VB.Trim(reader.Item("qty").ToString())) Then
                            invprice2 = Len(VB.Trim(reader.Item("qty").ToString()))
                        End If

                        If i1 < Len(sign & VB.FormatNumber(reader.Item("price").ToString(), Decimals1)) Then
                            i1 = Len(sign & VB.FormatNumber(reader.Item("price").ToString(), Decimals1))
                        End If
                        If invcomm2 < Len(sign & VB.FormatNumber(reader.Item("price").ToString() * reader.Item("comm").ToString() / 100, Decimals1)) Then
                            invcomm2 = Len(sign & VB.FormatNumber(reader.Item("price").ToString() * reader.Item("comm").ToString() / 100, Decimals1))
                        End If
                    End If
                End While

                ' Each width is at least its header length plus one: 5 for Date, 7 for ItemID, 9
                ' for Quantity, 6 for Price and 11 for Commission.
                If m3 < Len(invdate) + 1 Then m3 = Len(invdate) + 1
                If n3 < Len(invitemid) + 1 Then n3 = Len(invitemid) + 1
                If invprice2 < Len(invquantity) + 1 Then invprice2 = Len(invquantity) + 1
                If i1 < Len(invprice) + 1 Then i1 = Len(invprice) + 1
                If invcomm2 < Len(invcomm) + 1 Then invcomm2 = Len(invcomm) + 1


                ' The rule spans the five widths plus 6 for the six vertical bars; with the
                ' minimum widths that is 5 + 7 + 9 + 6 + 11 + 6 = 44 dashes.
                For n2 = 1 To m3 + n3 + invprice2 + i1 + invcomm2 + 6
                    Text5.Text = Text5.Text & "-"
                Next n2

                Text5.Text = Text5.Text & vbNewLine
                ' Text columns are left-aligned with trailing spaces; the Price header is
                ' right-aligned with leading spaces to line up with the amounts below it.
                Text5.Text = Text5.Text & "|" & invdate & Space(m3 - Len(invdate)) & "|" & invitemid & Space(n3 - Len(invitemid)) & "|" & invquantity & Space(invprice2 - Len(invquantity)) & "|" & Space(i1 - Len(invprice)) & invprice & "|" & invcomm & Space(invcomm2 - Len(invcomm)) & "|" & vbNewLine
                For n2 = 1 To m3 + n3 + invprice2 + i1 + invcomm2 + 6
                    Text5.Text = Text5.Text & "-"
                Next n2

                Text5.Text = Text5.Text & vbNewLine

                For row = 0 To invoiceubound
                    ' Each row pads its text columns on the right and its amounts on the left. The
                    ' commission cell uses FormatNumber with -1, which takes the number of decimal
                    ' places from the regional settings.
                    Text5.Text = Text5.Text & "|" & VB.Trim(invdate1(row)) & Space(m3 - Len(VB.Trim(invdate1(row)))) & "|" & VB.Trim(invitemid1(row)) & Space(n3 - Len(VB.Trim(invitemid1(row)))) & "|" & VB.Trim(invquantity1(row)) & Space(invprice2 - Len(VB.Trim(invquantity1(row)))) & "|" & Space(i1 - Len(sign & VB.FormatNumber(invprice1(row), Decimals1))) & sign & VB.FormatNumber(invprice1(row), Decimals1) & "|" & Space(invcomm2 - Len(VB.FormatNumber(invcomm1(row), -1))) & VB.FormatNumber(invcomm1(row), -1) & "|" & vbNewLine
                    ' The totals sum the printed lines: quantities, prices and line commissions.
                    totalqty = totalqty + invquantity1(row)
                    totalprice = totalprice + invprice1(row)
                    totalcomm = totalcomm + invcomm1(row)
                Next row

                For n2 = 1 To m3 + n3 + invprice2 + i1 + invcomm2 + 6
                    Text5.Text = Text5.Text & "-"
                Next n2

                Text5.Text = Text5.Text & vbNewLine

                ' The footer labels reuse the column headers, for example "Quantity: 7".
                Text5.Text = Text5.Text & invquantity & ": " & totalqty & vbNewLine
                Text5.Text = Text5.Text & invprice & ": " & sign & VB.FormatNumber(totalprice, Decimals1) & vbNewLine
                Text5.Text = Text5.Text & invcomm & ": " & sign & VB.FormatNumber(totalcomm, Decimals1) & vbNewLine


            End If
            ' Closes the reader from whichever pass ran last and the connection that both passes
            ' used.
            reader.Close()
            mycon.Close()

        End If
        Me.Cursor = Cursors.Default

    End Sub

    ''' <summary>
    ''' Clears every field, including both date fields, which stay empty until the user picks dates
    ''' or clicks Label5; the hidden lists are emptied too.
    ''' </summary>
    Private Sub Button23_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button23.Click

        Dim p As Single

        'Animate button click
        Button23.Top = Button23.Top + 1
        p = 0.04
        Pause(p)
        Button23.Top = Button23.Top - 1

        List2.Items.Clear()
        List3.Items.Clear()
        List4.Items.Clear()
        List5.Items.Clear()

        Text1.Text = ""
        Text2.Text = ""
        Text3.Text = ""
        Text4.Text = ""
        Text5.Text = ""

    End Sub

    ''' <summary>
    ''' Centres the form, sets both dates to today, hides the two calendars until their date fields
    ''' are clicked, and shows today's date in Label5.
    ''' </summary>
    Private Sub Form20_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load
        Call CenterForm(Me)
        q1 = "Today's date: "

        Text2.Text = Today
        Text1.Text = Today

        MonthView1.Visible = False
        MonthView2.Visible = False

        Label5.Text = q1 & Today

    End Sub

    ''' <summary>
    ''' Clicking the date caption resets both range fields to today.
    ''' </summary>
    Private Sub Label5_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Label5.Click

        Text2.Text = Today
        Text1.Text = Today

    End Sub

    ''' <summary>
    ''' Writes the picked day into the From field and hides the calendar; SelectionStart.Date drops
    ''' any time part.
    ''' </summary>
    Private Sub MonthView1_DateSelected(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DateRangeEventArgs) Handles MonthView1.DateSelected
        Text1.Text = MonthView1.SelectionStart.Date
        MonthView1.Visible = False
    End Sub

    ''' <summary>
    ''' Does the same for the To field with the second calendar.
    ''' </summary>
    Private Sub MonthView2_DateSelected(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DateRangeEventArgs) Handles MonthView2.DateSelected
        Text2.Text = MonthView2.SelectionStart.Date
        MonthView2.Visible = False
    End Sub

    ''' <summary>
    ''' Fills Text4 with "first last" for the first employee whose number matches Text3, trimmed and
    ''' case-insensitive. Nothing happens for an empty number, and when no row matches Text4 keeps
    ''' its previous text.
    ''' </summary>
    Private Sub Text3_Leave(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Text3.Leave
        If Text3.Text <> "" Then
            Dim mycn As SQLiteConnection
            Dim reader As SQLiteDataReader
            Dim Command As SQLiteCommand

            Call OpenEmployee()

            mycn = New SQLiteConnection(SqlConnectionString)
            Command = New SQLiteCommand(SqlCommandString, mycn)
            mycn.Open()
            reader = Command.ExecuteReader()

            'find the employee number and fill in the name
            While (reader.Read())
                If VB.Trim(UCase(Text3.Text)) = VB.Trim(UCase(reader.Item("empnumber").ToString())) Then
                    Text4.Text = reader.Item("empfn").ToString() & " " & reader.Item("empln").ToString()
                    Exit While
                End If

            End While

            reader.Close()
            mycn.Close()


        End If
    End Sub

    ''' <summary>
    ''' The calendar opens on click. Text1_Leave hides it again unless focus has moved into it, so a
    ''' date can still be picked from it.
    ''' </summary>
    Private Sub Text1_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Text1.Click
        MonthView1.Visible = True
    End Sub

    Private Sub Text1_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles Text1.Leave
        If Not MonthView1.Focused Then MonthView1.Visible = False
    End Sub

    ''' <summary>
    ''' The To date calendar is shown on click and hidden on leave in the same way.
    ''' </summary>
    Private Sub Text2_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Text2.Click
        MonthView2.Visible = True
    End Sub

    Private Sub Text2_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles Text2.Leave
        If Not MonthView2.Focused Then MonthView2.Visible = False
    End Sub

    Private Sub Text3_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Text3.TextChanged

    End Sub
End Class
