Imports System.Data.SQLite
Imports VB6 = Microsoft.VisualBasic.Compatibility.VB6.Support

Partial Class Form22
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Opens the customer form for a typed name. The name is split into at most three words,
    ''' matched against first name plus last name, and its words are passed to Form21.
    ''' </summary>
    Private Sub Button22_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button22.Click
        Dim Nwrds As Short
        Dim i As Short
        Dim CustomerFound As Boolean
        Dim t(2) As String
        Dim Tname As String

        ' Moves the button down one pixel for 0.04 seconds so it looks pressed.
        Button22.Top = Button22.Top + 1
        Pause(0.04)
        Button22.Top = Button22.Top - 1

        ' Each space starts a new word, so Nwrds counts spaces. Other characters go into t(Nwrds),
        ' and the Nwrds < 3 guard keeps writes inside t(0) to t(2). "John Smith" gives Nwrds 1,
        ' t(0) "John" and t(1) "Smith". "John A Smith" gives Nwrds 2, with "A" in t(1) and "Smith"
        ' in t(2).
        Tname = Trim(Text4.Text)
        Do While InStr(Tname, "  ") > 0
            Tname = Replace(Tname, "  ", " ")
        Loop
        For i = 1 To Len(Tname)
            If Mid(Tname, i, 1) = " " Then
                Nwrds = Nwrds + 1
            Else
                If Nwrds < 3 Then
                    t(Nwrds) = t(Nwrds) & Mid(Tname, i, 1)
                End If
            End If
        Next i

        ' Two words, one space. Any other count of spaces does nothing.
        If Nwrds = 1 Then
            OpenCustomer()
            'build SQL command for cusomter file
            Dim Objcnsql As New SQLiteConnection(SQLConnectionString)
            ' The query reads its table from TableString after OpenCustomer runs. Both sides are
            ' compared in upper case, so "john smith" matches "John Smith"; the parameter also
            ' keeps the typed text out of the SQL.
            Dim Objcmdsql As New SQLiteCommand("SELECT (FName || ' ' || Lname) AS FullName FROM " & TableString & " WHERE upper(FullName) = upper(@name)", Objcnsql)
            Objcmdsql.Parameters.AddWithValue("@name", Tname)


            Dim Objdtrsql As SQLiteDataReader
            Objcnsql.Open()
            Try
            Objdtrsql = Objcmdsql.ExecuteReader

            ' The loop only records whether at least one row matched; the row values are never
            ' read.
            Do While Objdtrsql.Read
                CustomerFound = True
            Loop
            Finally
                If Objdtrsql IsNot Nothing Then Objdtrsql.Close()
                Objcnsql.Close()
            End Try
            ' With two words, Form21 opens only when the customer exists.
            If CustomerFound = True Then
                With Form21
                    .Text1.Text = t(0)
                    .Text2.Text = t(1)
                    ' Runs Form21's last-name leave handler directly, as if focus had left that
                    ' box, so its handling runs before the form is shown.
                    .Text2_Leave(Nothing, New System.EventArgs())
                    .Show()
                    .Activate()
                End With
            End If
        ElseIf Nwrds = 2 Then
            OpenCustomer()
            'build SQL command for cusomter file
            Dim Objcnsql As New SQLiteConnection(SQLConnectionString)
            Dim Objcmdsql As New SQLiteCommand("SELECT (FName || ' ' || Lname) AS FullName FROM " & TableString & " WHERE upper(FullName) = upper(@name)", Objcnsql)
            Objcmdsql.Parameters.AddWithValue("@name", Tname)


            Dim Objdtrsql As SQLiteDataReader
            Objcnsql.Open()
            Try
            Objdtrsql = Objcmdsql.ExecuteReader

            Do While Objdtrsql.Read
                CustomerFound = True
            Loop
            Finally
                If Objdtrsql IsNot Nothing Then Objdtrsql.Close()
                Objcnsql.Close()
            End Try
            ' With three words the result is reversed: Form21 opens only when no customer matched
            ' the whole text. It receives the first and third words, and the middle word is
            ' dropped.
            If CustomerFound = False Then
                With Form21
                    .Text1.Text = t(0)
                    .Text2.Text = t(2)
                    .Text2_Leave(Nothing, New System.EventArgs())
                    .Show()
                    .Activate()
                End With
            End If
        End If
    End Sub
    ''' <summary>
    ''' Loading fills the employee list, reads the grid hours and sets the date box to today, in
    ''' that order, each step from a separate query over SQLConnectionString.
    ''' </summary>
    Private Sub Form22_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load
        Form22Loading = True
        CenterForm(Me)
        DataGridView1.BackgroundColor = BackColor
        DataGridView1.GridColor = ColorTranslator.FromOle(&HFFC0C0) 'light blue
        DataGridView1.RowsDefaultCellStyle.BackColor = Color.Gray
        DataGridView1.ForeColor = Color.Black
        DataGridView1.RowHeadersDefaultCellStyle.BackColor = BackColor
        DataGridView1.ColumnHeadersDefaultCellStyle.BackColor = BackColor


        ' OpenEmployee is called just before SqlCommandString is used, and that query's rows are
        ' read as employees through empfn and empln.
        OpenEmployee()

        Dim Objcnsql As New SQLiteConnection(SQLConnectionString)
        Dim Objcmdsql As New SQLiteCommand(SqlCommandString, Objcnsql)
        Dim Objdtrsql As SQLiteDataReader
        Objcnsql.Open()
        Try
        Objdtrsql = Objcmdsql.ExecuteReader
        ' BeginUpdate and EndUpdate stop the combo box from redrawing after every added name.
        Combo1.BeginUpdate()
        Do While Objdtrsql.Read
            ' Names are stored as first name, one space, last name. PopulateDayGrid matches
            ' appointment rows to column headers in the same format.
            Combo1.Items.Add(Objdtrsql("empfn") & " " & Objdtrsql("empln"))
        Loop
        Combo1.EndUpdate()
        Finally
            If Objdtrsql IsNot Nothing Then Objdtrsql.Close()
            Objcnsql.Close()
        End Try

        ' The same pattern follows OpenAppointmentsSetup: SqlCommandString is used next, now as
        ' the setup query.
        OpenAppointmentsSetup()

        Objcnsql = New SQLiteConnection(SQLConnectionString)
        Objcmdsql = New SQLiteCommand(SqlCommandString, Objcnsql)
        Objcnsql.Open()
        Try
        Objdtrsql = Objcmdsql.ExecuteReader
        ' Only the first setup row is used, because the loop exits after one pass. With no rows,
        ' GridStartTime and GridEndTime keep their earlier values.
        Do While Objdtrsql.Read
            ' The comparison ignores case and surrounding spaces, so " None " also selects the
            ' default hours.
            If Trim(LCase(Objdtrsql("TimeFrom").ToString)) <> "none" Then
                GridStartTime = Objdtrsql("TimeFrom").ToString
                GridEndTime = Objdtrsql("TimeTo").ToString
            Else
                GridStartTime = "9:00 AM"
                GridEndTime = "5:00 PM"
            End If
            Exit Do
        Loop
        Finally
            If Objdtrsql IsNot Nothing Then Objdtrsql.Close()
            Objcnsql.Close()
        End Try
        ' Today is converted to text in the current culture's date format, and PopulateDayGrid
        ' later parses it back from this box.
        Text1.Text = Today
        Form22Loading = False

    End Sub
    ''' <summary>
    ''' Fills the day grid, whose columns are employees and whose rows are time slots labelled in
    ''' their row headers. Each appointment on Text1's date is written into its employee's column
    ''' from its rounded start slot to its rounded end slot.
    ''' </summary>
    Private Sub PopulateDayGrid()
        Dim j As Short
        Dim Rng As Short
        Dim ThisDate As Date
        Dim FromTimeRow As Short
        Dim ToTimeRow As Short
        Dim StartingTime As String
        Dim EnddingTime As String
        Dim midstring As String
        Dim column As DataGridViewColumn
        Dim SpanTaken As Boolean

        ' Implicit conversion from the text box; text that is not a date throws here.
        ThisDate = Text1.Text

        ' Overwrites the shared connection and command strings, so any later code reading
        ' SqlCommandString gets this appointments query.
        SQLConnectionString = "Data Source=" & dbpath & ";Password=rm321"
        ' Joins each appointment to its employee and keeps only bookings on @date1. Ordering by
        ' FromTime1 and then employee means earlier bookings reach a cell first, and overlapping
        ' ones are appended after them.
        SqlCommandString = "select appointments.FromTime, appointments.FromTime1," & _
        " appointments.ToTime, appointments.[Date] as Date, appointments.Name," & _
        " appointments.phone, appointments.Comments as comments1, appointments.employee," & _
        " employee.EmpFN, employee.EmpLN from appointments,employee" & _
        " where appointments.employee=employee.empnumber and Date=@date1 order by FromTime1,employee"

        Dim Objcnsql As New SQLiteConnection(SQLConnectionString)
        Dim Objcmdsql As New SQLiteCommand(SqlCommandString, Objcnsql)
        Objcmdsql.Parameters.AddWithValue("@date1", ThisDate)


        Dim Objdtrsql As SQLiteDataReader
        Objcnsql.Open()
        Try
        Objdtrsql = Objcmdsql.ExecuteReader
        While Objdtrsql.Read
            ' Both slot indexes start at -1 for each record, so a booking whose times both match no
            ' row header is not written. Despite the Col in their names, they hold row numbers.
            FromTimeRow = -1
            ToTimeRow = -1
            For i = 0 To NumEmployees - 1

                ' The appointment is written only in the column whose header equals the employee's
                ' full name.
                If Objdtrsql("empfn") & " " & Objdtrsql("empln") = DataGridView1.Columns(i).HeaderText Then

                    ' The rounding below reads minutes at characters 4 and 5, which assumes times
                    ' shaped like "hh:mm AM".
                    StartingTime = Objdtrsql("FromTime")
                    EnddingTime = Objdtrsql("ToTime")

                    '<><><><><><> round start and end time <><><><><><>
                    If Mid(StartingTime, 4, 2) <> "00" And Mid(StartingTime, 4, 2) <> "15" And Mid(StartingTime, 4, 2) <> "30" And Mid(StartingTime, 4, 2) <> "45" Then
                        ' Start times round down to a quarter hour: "09:07 AM" becomes "09:00 AM"
                        ' and "09:22 AM" becomes "09:15 AM". The string comparison works because
                        ' the minutes are always two digits.
                        If Mid(StartingTime, 4, 2) < "15" Then
                            Mid(StartingTime, 4, 2) = "00"
                        ElseIf Mid(StartingTime, 4, 2) < "30" Then
                            Mid(StartingTime, 4, 2) = "15"
                        ElseIf Mid(StartingTime, 4, 2) < "45" Then
                            Mid(StartingTime, 4, 2) = "30"
                        Else : Mid(StartingTime, 4, 2) = "45"
                        End If
                    End If

                    If Mid(EnddingTime, 4, 2) <> "00" And Mid(EnddingTime, 4, 2) <> "15" And Mid(EnddingTime, 4, 2) <> "30" And Mid(EnddingTime, 4, 2) <> "45" Then
                        ' End times round up instead: "10:05 AM" becomes "10:15 AM". Minutes past
                        ' 45 stay at "45" because the hour is not carried, so "10:50 AM" becomes
                        ' "10:45 AM".
                        If Mid(EnddingTime, 4, 2) < "15" Then
                            Mid(EnddingTime, 4, 2) = "15"
                        ElseIf Mid(EnddingTime, 4, 2) < "30" Then
                            Mid(EnddingTime, 4, 2) = "30"
                        ElseIf Mid(EnddingTime, 4, 2) < "45" Then
                            Mid(EnddingTime, 4, 2) = "45"
                        Else : Mid(EnddingTime, 4, 2) = "45"
                        End If
                    End If
                    '<><><><><><><><><><><><><><><><><><><><><><><><><><><><><><><><><><><><><><><><><><><><><><

                    For j = 0 To DataGridView1.RowCount - 1

                        ' Row headers such as "9:00 AM" get a leading zero, making them 8
                        ' characters long so that the hour, minute and AM/PM positions line up
                        ' with the appointment times.
                        If Len(DataGridView1.Rows(j).HeaderCell.Value) = 8 Then
                            midstring = DataGridView1.Rows(j).HeaderCell.Value
                        Else
                            midstring = ("0" & DataGridView1.Rows(j).HeaderCell.Value)

                        End If
                        ' A slot matches when hour, minutes and AM/PM all agree. If several rows
                        ' match, the last one wins.
                        If Strings.Left(StartingTime, 2) = Strings.Left(midstring, 2) And Strings.Right(StartingTime, 2) = Strings.Right(midstring, 2) _
                        AndAlso Mid(StartingTime, 4, 2) = Mid(midstring, 4, 2) Then
                            FromTimeRow = j
                        End If

                        If Strings.Left(EnddingTime, 2) = Strings.Left(midstring, 2) And Strings.Right(EnddingTime, 2) = Strings.Right(midstring, 2) _
                        AndAlso Mid(EnddingTime, 4, 2) = Mid(midstring, 4, 2) Then
                            ToTimeRow = j
                        End If

                    Next j

                    ' A booking that runs past the last slot, or starts before the first, is shown
                    ' up to the grid's edge.
                    If FromTimeRow >= 0 And ToTimeRow < 0 Then ToTimeRow = DataGridView1.RowCount - 1
                    If ToTimeRow >= 0 And FromTimeRow < 0 Then FromTimeRow = 0
                    If FromTimeRow >= 0 And ToTimeRow >= 0 Then

                        ' Number of rows the booking covers, counting both ends: a start slot of
                        ' row 4 and an end slot of row 7 give Rng 4.
                        Rng = ToTimeRow - FromTimeRow + 1
                        SpanTaken = False
                        For j = FromTimeRow To ToTimeRow
                            ' If any cell in the span already holds text, another booking overlaps
                            ' it, and the new text is appended rather than overwriting.
                            If Trim(DataGridView1.Item(i, j).Value) <> "" Then

                                ' There is something there
                                SpanTaken = True
                            End If
                        Next j

                        '<><><><><><><><><><><><><><><>set font<><><><><><><><>

                        Text11.Font = VB6.FontChangeName(Text11.Font, DataGridView1.Font.Name)
                        ' Copies the grid's font onto Text11 so that its Font.Height matches a
                        ' line of grid text.
                        Text11.Font = VB6.FontChangeSize(Text11.Font, DataGridView1.Font.SizeInPoints)
                        Text11.Font = VB6.FontChangeBold(Text11.Font, DataGridView1.Font.Bold)
                        Text11.Font = VB6.FontChangeItalic(Text11.Font, DataGridView1.Font.Italic)
                        Text11.Font = VB6.FontChangeStrikeout(Text11.Font, DataGridView1.Font.Strikeout)
                        Text11.Font = VB6.FontChangeUnderline(Text11.Font, DataGridView1.Font.Underline)
                        '<><><><><><><><><><><><><><><><><><><><><><><><><><><><><><><><><><><>
                        If SpanTaken = False Then ' No concatenation necessary
                            ' Layout of a booking: its first row holds the name, the second the
                            ' comments, the third "FromTime-ToTime", and any later rows are only
                            ' coloured.
                            DataGridView1.Rows(FromTimeRow).Cells(i).Value = Objdtrsql("Name")
                            DataGridView1.Item(i, FromTimeRow).Style.BackColor = ColorTranslator.FromOle(&HFFC0C0)
                            If Rng > 1 Then
                                DataGridView1.DefaultCellStyle.WrapMode = DataGridViewTriState.True
                                DataGridView1.Item(i, (FromTimeRow + 1)).Style.BackColor = ColorTranslator.FromOle(&HFFC0C0)
                                Text11.Text = Objdtrsql("comments1")
                                DataGridView1.Rows(FromTimeRow + 1).Cells(i).Value = Objdtrsql("comments1")
                                ' Raises the comment row to at least one line of grid text; rows
                                ' that are already taller are left alone.
                                NewHeight = (Text11.Font.Height)
                                If DataGridView1.Rows(FromTimeRow + 1).Height < NewHeight Then
                                    DataGridView1.Rows(FromTimeRow + 1).Height = NewHeight
                                End If
                                If Rng > 2 Then
                                    DataGridView1.Rows(FromTimeRow + 2).Cells(i).Value = Objdtrsql("FromTime") & "-" & Objdtrsql("ToTime")
                                    DataGridView1.Item(i, FromTimeRow + 2).Style.BackColor = ColorTranslator.FromOle(&HFFC0C0)
                                    If Rng > 3 Then
                                        For j = (FromTimeRow + 3) To ToTimeRow
                                            DataGridView1.Item(i, j).Style.BackColor = ColorTranslator.FromOle(&HFFC0C0)
                                        Next j
                                    End If
                                End If
                            End If
                        Else
                            ' For overlapping bookings, each new value is joined to the cell's
                            ' existing text with three Chr(1) characters between them. The cells
                            ' are coloured the same as a single booking.
                            DataGridView1.Rows(FromTimeRow).Cells(i).Value = DataGridView1.Item(i, FromTimeRow).Value & Chr(1) & Chr(1) & Chr(1) & Objdtrsql("Name")
                            DataGridView1.Item(i, FromTimeRow).Style.BackColor = ColorTranslator.FromOle(&HFFC0C0)
                            If Rng > 1 Then
                                DataGridView1.DefaultCellStyle.WrapMode = DataGridViewTriState.True
                                DataGridView1.Item(i, (FromTimeRow + 1)).Style.BackColor = ColorTranslator.FromOle(&HFFC0C0)
                                Text11.Text = DataGridView1.Item(i, (FromTimeRow + 1)).Value & "|" & Objdtrsql("comments1")
                                DataGridView1.Rows(FromTimeRow + 1).Cells(i).Value = DataGridView1.Item(i, (FromTimeRow + 1)).Value & Chr(1) & Chr(1) & Chr(1) & Objdtrsql("comments1")
                                NewHeight = (Text11.Font.Height)
                                If DataGridView1.Rows(FromTimeRow + 1).Height < NewHeight Then
                                    DataGridView1.Rows(FromTimeRow + 1).Height = NewHeight
                                End If
                                If Rng > 2 Then
                                    DataGridView1.Rows(FromTimeRow + 2).Cells(i).Value = DataGridView1.Item(i, (FromTimeRow + 2)).Value & Chr(1) & Chr(1) & Chr(1) & Objdtrsql("FromTime") & "-" & Objdtrsql("ToTime")
                                    DataGridView1.Item(i, FromTimeRow + 2).Style.BackColor = ColorTranslator.FromOle(&HFFC0C0)
                                    If Rng > 3 Then
                                        For j = (FromTimeRow + 3) To ToTimeRow
                                            DataGridView1.Item(i, j).Style.BackColor = ColorTranslator.FromOle(&HFFC0C0)
                                        Next j
                                    End If
                                End If
                            End If
                        End If

                    End If

                End If
                ' Cleared after every column, so no text or overlap flag carries over to the next
                ' column or record.
                Text11.Text = ""
                SpanTaken = False

            Next i
        End While

        Finally
            If Objdtrsql IsNot Nothing Then Objdtrsql.Close()
            Objcnsql.Close()
        End Try
        ' Sorting is turned off on every column, because rows are tied to time slots and a sort
        ' would mix them up.
        For Each column In DataGridView1.Columns
            column.SortMode = DataGridViewColumnSortMode.NotSortable
        Next
        DataGridView1.AutoResizeColumns()
        DataGridView1.ClearSelection()
    End Sub

    ''' <summary>
    ''' Fills the multi-day grid, whose rows are the days from d1 to d2 and whose columns are
    ''' employees. Every appointment in the table is read and placed by its date.
    ''' </summary>
    Private Sub PopulateMultiDayGrid()
        Dim j As Short
        Dim ThisDate As Date
        Dim PastFoundDay As Boolean
        Dim column As DataGridViewColumn

        SQLConnectionString = "Data Source=" & dbpath & ";Password=rm321"
        ' This query has no date filter, so bookings outside d1 to d2 are read and then skipped by
        ' the day loop.
        SqlCommandString = "select appointments.FromTime, appointments.FromTime1," & _
        " appointments.ToTime, appointments.[Date], appointments.Name," & _
        " appointments.phone, appointments.Comments as comments1, appointments.employee," & _
        " employee.EmpFN, employee.EmpLN from appointments,employee" & _
        " where appointments.employee=employee.empnumber order by Date,FromTime1,employee"


        Dim Objcnsql As New SQLiteConnection(SQLConnectionString)
        Dim Objcmdsql As New SQLiteCommand(SqlCommandString, Objcnsql)
        Dim Objdtrsql As SQLiteDataReader
        Objcnsql.Open()
        Try
        Objdtrsql = Objcmdsql.ExecuteReader
        While Objdtrsql.Read
            PastFoundDay = False
            Dim DayFound As Boolean = False
            ' OADate values count whole days as units, so the difference d2 - d1 is the number of
            ' day rows after the first, and row j is d1 plus j days.
            For j = 0 To d2.ToOADate - d1.ToOADate
                ThisDate = Date.FromOADate(d1.ToOADate + j)
                ' DayFound records that this record's day has been found. Because the rows are
                ' ordered by date, the next day cannot match, so the loop can stop.
                If Objdtrsql("Date") = ThisDate Then
                    DayFound = True
                    For i = 0 To NumEmployees - 1
                        ' Only the first column whose header matches is filled; Exit For skips the
                        ' rest.
                        If Objdtrsql("empfn") & " " & Objdtrsql("empln") = DataGridView1.Columns(i).HeaderText Then
                            '<><><><><><><><><><><><><><><>set font<><><><><><><><>
                            Text11.Font = VB6.FontChangeName(Text11.Font, DataGridView1.Font.Name)
                            Text11.Font = VB6.FontChangeSize(Text11.Font, DataGridView1.Font.SizeInPoints)
                            Text11.Font = VB6.FontChangeBold(Text11.Font, DataGridView1.Font.Bold)
                            Text11.Font = VB6.FontChangeItalic(Text11.Font, DataGridView1.Font.Italic)
                            Text11.Font = VB6.FontChangeStrikeout(Text11.Font, DataGridView1.Font.Strikeout)
                            Text11.Font = VB6.FontChangeUnderline(Text11.Font, DataGridView1.Font.Underline)

                            ' Wrapping lets the Chr(13)-separated name, times and comments appear
                            ' on separate lines in one cell.
                            DataGridView1.DefaultCellStyle.WrapMode = DataGridViewTriState.True
                            '<><><><><><><><><><><><><><><><><><><><><><><><><><><><><><><><><><><>

                            DataGridView1.Item(i, j).Style.BackColor = ColorTranslator.FromOle(&HFFC0C0)
                            ' An empty cell gets "Name, CR, From-To, CR, comments". A cell that
                            ' already has text gets the same block appended after a Chr(13), so
                            ' each extra booking that day stacks below the earlier ones.
                            If Trim(DataGridView1.Item(i, j).Value) = "" Then
                                Text11.Text = Objdtrsql("Name") & Chr(13) & Objdtrsql("FromTime") & "-" & Objdtrsql("ToTime") & Chr(13) & Objdtrsql("comments1")
                                DataGridView1.Rows(j).Cells(i).Value = Objdtrsql("Name") & Chr(13) & Objdtrsql("FromTime") & "-" & Objdtrsql("ToTime") & Chr(13) & Objdtrsql("comments1")
                                NewHeight = (Text11.Font.Height)
                                If DataGridView1.Rows(j).Height < NewHeight Then
                                    DataGridView1.Rows(j).Height = NewHeight
                                End If
                            Else
                                Text11.Text = DataGridView1.Item(i, j).Value & Chr(13) & Objdtrsql("Name") & Chr(13) & Objdtrsql("FromTime") & "-" & Objdtrsql("ToTime") & Chr(13) & Objdtrsql("comments1")
                                DataGridView1.Rows(j).Cells(i).Value = DataGridView1.Item(i, j).Value & Chr(13) & Objdtrsql("Name") & Chr(13) & Objdtrsql("FromTime") & "-" & Objdtrsql("ToTime") & Chr(13) & Objdtrsql("comments1")
                                NewHeight = (Text11.Font.Height)
                                If DataGridView1.Rows(j).Height < NewHeight Then
                                    DataGridView1.Rows(j).Height = NewHeight
                                End If
                            End If
                            Exit For
                        End If
                    Next i

                Else
                    ' On the first day after the matching one, PastFoundDay is set so that the loop
                    ' stops below.
                    If DayFound = True Then
                        PastFoundDay = True
                    End If
                End If

                If DayFound = True Then
                    If PastFoundDay = True Then
                        ' Jumps j past the last day offset, so the For loop ends after this pass
                        ' without checking the remaining days.
                        j = d2.ToOADate - d1.ToOADate + 1
                    End If
                End If
            Next j


            Text11.Text = ""
        End While
        Finally
            If Objdtrsql IsNot Nothing Then Objdtrsql.Close()
            Objcnsql.Close()
        End Try
        For Each column In DataGridView1.Columns
            column.SortMode = DataGridViewColumnSortMode.NotSortable
        Next
        DataGridView1.AutoResizeColumns()
        DataGridView1.ClearSelection()

    End Sub

    ''' <summary>
    ''' Clicking a checked image only clears that one box; it does not tick its partner.
    ''' </summary>
    Private Sub ImgChk1_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles ImgChk1.Click
        ImgChk1.Visible = False
        ImgUnChk1.Visible = True
    End Sub

    Private Sub ImgChk2_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles ImgChk2.Click
        ImgChk2.Visible = False
        ImgUnChk2.Visible = True
    End Sub

    Private Sub ImgChk3_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles ImgChk3.Click
        ImgChk3.Visible = False
        ImgUnChk3.Visible = True
    End Sub

    Private Sub ImgChk4_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles ImgChk4.Click
        ImgChk4.Visible = False
        ImgUnChk4.Visible = True
    End Sub

    ''' <summary>
    ''' Ticking box 1 clears box 2 by running ImgChk2's click handler, and the reverse is true for
    ''' box 2. Boxes 3 and 4 are paired the same way, so at most one box of each pair is ticked.
    ''' </summary>
    Private Sub ImgUnChk1_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles ImgUnChk1.Click
        ImgUnChk1.Visible = False
        ImgChk1.Visible = True
        ImgChk2_Click(ImgChk2, New System.EventArgs())
    End Sub

    Private Sub ImgUnChk2_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles ImgUnChk2.Click
        ImgUnChk2.Visible = False
        ImgChk2.Visible = True
        ImgChk1_Click(ImgChk1, New System.EventArgs())
    End Sub

    ''' <summary>
    ''' Boxes 3 and 4 form the second exclusive pair: ticking box 3 clears box 4 through ImgChk4's
    ''' click handler.
    ''' </summary>
    Private Sub ImgUnChk3_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles ImgUnChk3.Click
        ImgUnChk3.Visible = False
        ImgChk3.Visible = True
        ImgChk4_Click(ImgChk4, New System.EventArgs())
    End Sub

    Private Sub ImgUnChk4_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles ImgUnChk4.Click
        ImgUnChk4.Visible = False
        ImgChk4.Visible = True
        ImgChk3_Click(ImgChk3, New System.EventArgs())
    End Sub


End Class
