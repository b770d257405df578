Imports System.Data.SQLite
Imports Microsoft.Office.Interop


Partial Friend Class Form22
    Inherits System.Windows.Forms.Form
	
	
	''' <summary>
	''' Text1 gets the picked date while AutoComplete still has its previous value, so
	''' Text1_TextChanged can rebuild the grid for that date. The flag is then cleared so that the
	''' field resets below start no autocomplete lookups or grid rebuilds.
	''' </summary>
	Private Sub MonthView1_DateSelected(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DateRangeEventArgs) Handles MonthView1.DateSelected
		' ImgOpt1-3 work as a radio group, where a visible Opt image marks the chosen view and its
		' UnOpt twin is hidden. Picking a date always returns to the Opt1 view and selects Opt4 in
		' the second pair.
		ImgOpt1.Visible = True
		ImgUnOpt1.Visible = False
		ImgOpt2.Visible = False
		ImgUnOpt2.Visible = True
		ImgOpt3.Visible = False
		ImgUnOpt3.Visible = True
		ImgOpt4.Visible = True
		ImgUnOpt4.Visible = False
		ImgOpt5.Visible = False
		ImgUnOpt5.Visible = True
		Text1.Text = CStr(MonthView1.SelectionStart.Date)
		AutoComplete = False
		' Clears the appointment entry fields: the hour and minute boxes go to "00", the employee
		' combo gets its prompt text, and all four AM/PM check images are unchecked.
		Text2.Text = "00"
		Combo1.Text = "Select Employee"
		Text7.Text = "00"
		Text9.Text = "00"
		Text8.Text = "00"
		ImgChk1.Visible = False
		ImgUnChk1.Visible = True
		ImgChk2.Visible = False
		ImgUnChk2.Visible = True
        ImgChk3.Visible = False
        ImgUnChk3.Visible = True
        ImgChk4.Visible = False
        ImgUnChk4.Visible = True
        Text4.Text = ""
        Text5.Text = ""
        Text6.Text = ""
        ' The to-date box and its label are hidden, because the Opt1 view reads only Text1.
        Label8.Visible = False
        Text3.Visible = False
        Text3.Text = ""
        ' AutoComplete comes back only when AutoCompleteSetting is on. Otherwise it stays off, and
        ' the TextChanged handlers that test it do nothing.
        If AutoCompleteSetting Then AutoComplete = True
    End Sub

    ''' <summary>
    ''' Fills the entry fields from the appointment shown in the clicked cell. It finds the employee
    ''' number from the column header, reads that employee's appointments for the date in Text1, and
    ''' copies the one that matches the cell text and the row's time.
    ''' </summary>
    Private Sub DataGridView1_CellClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DataGridView1.CellClick
        Dim i As Short
        Dim empid As String
        Dim apptdate As Date
        Dim dbaf As DateTime
        Dim dbat As DateTime
        Dim formattedString As String
        ' Clicks are handled only in the Opt1 view. A grid whose first column is headed "Time
        ' Span" is also ignored.
        If ImgOpt1.Visible = True Then

            If DataGridView1.Columns(0).HeaderText = "Time Span" Then
            Else
                Dim intCurrentRow, intCurrentCol As Short
                intCurrentRow = DataGridView1.CurrentRow.Index
                intCurrentCol = DataGridView1.CurrentCell.ColumnIndex
                ' Only rows whose header ends in "M", as an AM or PM time does, are handled. A
                ' click on any other row does nothing.
                If Strings.Right(DataGridView1.Rows(intCurrentRow).HeaderCell.Value, 1) = "M" Then
                    ' OpenEmployee runs before TableString is read into this query text.
                    ' OpenAppointments is called in the same order before the second query.
                    OpenEmployee()
                    Dim conn As SQLiteConnection
                    conn = New SQLiteConnection(SQLConnectionString)
                    Dim cmd As New SQLiteCommand("SELECT (empfn || ' ' || empln) AS FullName, " & _
                                                 "empnumber " & _
                                                 "FROM " & TableString & " WHERE FullName = @empname", conn)
                    Dim reader, reader2 As SQLiteDataReader
                    ' The column header is matched against first and last name joined by one
                    ' space. If several employees match, the last empnumber read wins. If none
                    ' match, empid stays Nothing.
                    cmd.Parameters.AddWithValue("@empname", DataGridView1.Columns.Item(intCurrentCol).HeaderText)
                    conn.Open()
                    reader = cmd.ExecuteReader()
                    While reader.Read()
                        empid = reader.Item("empnumber")
                    End While
                    reader.Close()
                    conn.Close()
                    ' The appointment date comes from Text1, and CDate throws if that text is not
                    ' a date.
                    apptdate = CDate(Text1.Text)
                    OpenAppointments()
                    conn = New SQLiteConnection(SQLConnectionString)
                    cmd = New SQLiteCommand("SELECT * FROM " & TableString & " WHERE employee = @employee and [Date]=@Date", conn)
                    cmd.Parameters.AddWithValue("@employee", Trim(empid))
                    cmd.Parameters.AddWithValue("@Date", apptdate)
                    conn.Open()
                    reader2 = cmd.ExecuteReader()
                    While reader2.Read()
                        ' formattedString comes only from the clicked cell, so it is rebuilt with
                        ' the same value for every appointment row.
                        formattedString = ""
                        ' The cell text is kept up to its first Chr(1). If the cell starts with
                        ' Chr(1), its first three characters are skipped and reading starts at the
                        ' fourth. For example, "Ann Lee" followed by Chr(1) and more text yields
                        ' "Ann Lee".
                        If Strings.Left(DataGridView1.Rows(intCurrentRow).Cells(intCurrentCol).Value, 1) <> Chr(1) Then
                            For i = 1 To Len(DataGridView1.Rows(intCurrentRow).Cells(intCurrentCol).Value)
                                If Mid(DataGridView1.Rows(intCurrentRow).Cells(intCurrentCol).Value, i, 1) <> Chr(1) Then
                                    formattedString = formattedString & Mid(DataGridView1.Rows(intCurrentRow).Cells(intCurrentCol).Value, i, 1)
                                Else
                                    ' Setting i to the length ends the loop, because Next then
                                    ' moves i past the limit.
                                    i = Len(DataGridView1.Rows(intCurrentRow).Cells(intCurrentCol).Value)
                                End If
                            Next
                        Else
                            For i = 4 To Len(DataGridView1.Rows(intCurrentRow).Cells(intCurrentCol).Value)
                                If Mid(DataGridView1.Rows(intCurrentRow).Cells(intCurrentCol).Value, i, 1) <> Chr(1) Then
                                    formattedString = formattedString & Mid(DataGridView1.Rows(intCurrentRow).Cells(intCurrentCol).Value, i, 1)
                                Else
                                    i = Len(DataGridView1.Rows(intCurrentRow).Cells(intCurrentCol).Value)
                                End If
                            Next
                        End If

                        ' A cell can match an appointment by customer name, by its "From-To" time
                        ' text, or by its comments, tested in that order. Every row is checked, so
                        ' a later matching row overwrites the fields filled by an earlier one.
                        If reader2.Item("Name") = formattedString Then
                            ' The end time is parsed from the last eight characters of ToTime,
                            ' such as "11:00 AM".
                            dbat = CDate(Strings.Right(reader2.Item("ToTime"), 8))
                            dbaf = CDate(DataGridView1.Rows(intCurrentRow).HeaderCell.Value)
                            ' Only the name branch allows 14 minutes of slack. For a row headed
                            ' 10:00 AM and an appointment from 10:10 AM to 11:00 AM, 10:10 is at
                            ' or before 10:14 and 10:00 is at or before 11:00, so the appointment
                            ' matches.
                            If reader2.Item("FromTime") <= dbaf.AddMinutes(14) And dbaf <= dbat Then
                                ' Autocomplete is switched off so that filling Text4 and Text6
                                ' below starts no customer lookups.
                                AutoComplete = False
                                ' The AM or PM suffix of the start time checks ImgChk1 or ImgChk2.
                                ' The end time's suffix does the same for ImgChk3 and ImgChk4.
                                If Strings.Right(reader2.Item("FromTime"), 2) = "AM" Then
                                    ImgChk1.Visible = True
                                    ImgUnChk1.Visible = False
                                    ImgChk2.Visible = False
                                    ImgUnChk2.Visible = True
                                Else
                                    ImgChk1.Visible = False
                                    ImgUnChk1.Visible = True
                                    ImgChk2.Visible = True
                                    ImgUnChk2.Visible = False
                                End If
                                If Strings.Right(reader2.Item("ToTime"), 2) = "AM" Then
                                    ImgChk3.Visible = True
                                    ImgUnChk3.Visible = False
                                    ImgChk4.Visible = False
                                    ImgUnChk4.Visible = True
                                Else
                                    ImgChk3.Visible = False
                                    ImgUnChk3.Visible = True
                                    ImgChk4.Visible = True
                                    ImgUnChk4.Visible = False
                                End If
                                ' The times are read in an "hh:mm AM" layout, so "09:30 AM" gives
                                ' hour "09" from characters 1-2 and minute "30" from characters
                                ' 4-5.
                                Text2.Text = Strings.Left(reader2.Item("FromTime"), 2)
                                Text7.Text = Mid(reader2.Item("FromTime"), 4, 2)
                                Text9.Text = Strings.Left(reader2.Item("ToTime"), 2)
                                Text8.Text = Mid(reader2.Item("ToTime"), 4, 2)
                                Text4.Text = reader2.Item("Name")
                                AutoComplete = False
                                Text6.Text = reader2.Item("phone")
                                Text5.Text = reader2.Item("Comments")
                                ' The employee combo is set to the clicked column's employee name.
                                Combo1.Text = DataGridView1.Columns(intCurrentCol).HeaderText
                                If AutoCompleteSetting Then AutoComplete = True
                            End If
                        ElseIf reader2.Item("FromTime") & "-" & reader2.Item("ToTime") = formattedString Then
                            dbat = CDate(Strings.Right(reader2.Item("ToTime"), 8))
                            dbaf = CDate(DataGridView1.Rows(intCurrentRow).HeaderCell.Value)
                            ' Unlike the name branch, this one has no slack: the appointment must
                            ' start at or before the row's time.
                            If reader2.Item("FromTime") <= dbaf And dbaf <= dbat Then
                                AutoComplete = False
                                If Strings.Right(reader2.Item("FromTime"), 2) = "AM" Then
                                    ImgChk1.Visible = True
                                    ImgUnChk1.Visible = False
                                    ImgChk2.Visible = False
                                    ImgUnChk2.Visible = True
                                Else
                                    ImgChk1.Visible = False
                                    ImgUnChk1.Visible = True
                                    ImgChk2.Visible = True
                                    ImgUnChk2.Visible = False
                                End If
                                If Strings.Right(reader2.Item("ToTime"), 2) = "AM" Then
                                    ImgChk3.Visible = True
                                    ImgUnChk3.Visible = False
                                    ImgChk4.Visible = False
                                    ImgUnChk4.Visible = True
                                Else
                                    ImgChk3.Visible = False
                                    ImgUnChk3.Visible = True
                                    ImgChk4.Visible = True
                                    ImgUnChk4.Visible = False
                                End If
                                Text2.Text = Strings.Left(reader2.Item("FromTime"), 2)
                                Text7.Text = Mid(reader2.Item("FromTime"), 4, 2)
                                Text9.Text = Strings.Left(reader2.Item("ToTime"), 2)
                                Text8.Text = Mid(reader2.Item("ToTime"), 4, 2)
                                Text4.Text = reader2.Item("Name")
                                AutoComplete = False
                                Text6.Text = reader2.Item("phone")
                                Text5.Text = reader2.Item("Comments")
                                Combo1.Text = DataGridView1.Columns(intCurrentCol).HeaderText
                                If AutoCompleteSetting Then AutoComplete = True
                            End If
                        ElseIf reader2.Item("Comments") = formattedString Then
                            dbat = CDate(Strings.Right(reader2.Item("ToTime"), 8))
                            dbaf = CDate(DataGridView1.Rows(intCurrentRow).HeaderCell.Value)
                            If reader2.Item("FromTime") <= dbaf And dbaf <= dbat Then
                                AutoComplete = False
                                If Strings.Right(reader2.Item("FromTime"), 2) = "AM" Then
                                    ImgChk1.Visible = True
                                    ImgUnChk1.Visible = False
                                    ImgChk2.Visible = False
                                    ImgUnChk2.Visible = True
                                Else
                                    ImgChk1.Visible = False
                                    ImgUnChk1.Visible = True
                                    ImgChk2.Visible = True
                                    ImgUnChk2.Visible = False
                                End If
                                If Strings.Right(reader2.Item("ToTime"), 2) = "AM" Then
                                    ImgChk3.Visible = True
                                    ImgUnChk3.Visible = False
                                    ImgChk4.Visible = False
                                    ImgUnChk4.Visible = True
                                Else
                                    ImgChk3.Visible = False
                                    ImgUnChk3.Visible = True
                                    ImgChk4.Visible = True
                                    ImgUnChk4.Visible = False
                                End If
                                Text2.Text = Strings.Left(reader2.Item("FromTime"), 2)
                                Text7.Text = Mid(reader2.Item("FromTime"), 4, 2)
                                Text9.Text = Strings.Left(reader2.Item("ToTime"), 2)
                                Text8.Text = Mid(reader2.Item("ToTime"), 4, 2)
                                Text4.Text = reader2.Item("Name")
                                AutoComplete = False
                                Text6.Text = reader2.Item("phone")
                                Text5.Text = reader2.Item("Comments")
                                Combo1.Text = DataGridView1.Columns(intCurrentCol).HeaderText
                                If AutoCompleteSetting Then AutoComplete = True
                            End If
                        End If
                    End While
                    reader2.Close()
                    conn.Close()
                End If
            End If
        End If
    End Sub


    ''' <summary>
    ''' Selects the single-day view. When AutoComplete is on, it hides the to-date box, sets the
    ''' from-date to today and then runs Button18_Click with Button18 as sender. Setting Text1 can
    ''' itself raise Text1_TextChanged.
    ''' </summary>
    Private Sub ImgUnOpt1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ImgUnOpt1.Click
        ImgOpt1.Visible = True
        ImgUnOpt1.Visible = False
        ImgOpt2.Visible = False
        ImgUnOpt2.Visible = True
        ImgOpt3.Visible = False
        ImgUnOpt3.Visible = True
        If AutoComplete = True Then
            Label8.Visible = False
            Text3.Visible = False
            Text1.Text = CStr(Today)
            Text3.Text = ""
            Button18_Click(Button18, New System.EventArgs())
        End If
    End Sub

	
	''' <summary>
	''' The week view sets the range from seven days before today to today. OLE Automation date
	''' values count one unit per day, so subtracting 7 moves back seven days.
	''' </summary>
	Private Sub ImgUnOpt2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ImgUnOpt2.Click
		ImgOpt2.Visible = True
		ImgUnOpt2.Visible = False
		ImgOpt1.Visible = False
		ImgUnOpt1.Visible = True
		ImgOpt3.Visible = False
		ImgUnOpt3.Visible = True
		If AutoComplete = True Then
			Label8.Visible = True
			Text3.Visible = True
			Text1.Text = CStr(DateTime.FromOADate(Today.ToOADate - 7))
			Text3.Text = CStr(Today)
			Button18_Click(Button18, New System.EventArgs())
		End If
	End Sub
	
	
	''' <summary>
	''' The month view goes back a fixed 30 days, not one calendar month.
	''' </summary>
	Private Sub ImgUnOpt3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ImgUnOpt3.Click
		ImgOpt3.Visible = True
		ImgUnOpt3.Visible = False
		ImgOpt2.Visible = False
		ImgUnOpt2.Visible = True
		ImgOpt1.Visible = False
		ImgUnOpt1.Visible = True
		If AutoComplete = True Then
			Label8.Visible = True
			Text3.Visible = True
			Text1.Text = CStr(DateTime.FromOADate(Today.ToOADate - 30))
			Text3.Text = CStr(Today)
			Button18_Click(Button18, New System.EventArgs())
		End If
	End Sub
	
	''' <summary>
	''' Opt4 and Opt5 form a second radio pair, separate from the view options. Changing it reruns
	''' Button18_Click when AutoComplete is on.
	''' </summary>
	Private Sub ImgUnOpt4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ImgUnOpt4.Click
		ImgOpt4.Visible = True
		ImgUnOpt4.Visible = False
		ImgOpt5.Visible = False
		ImgUnOpt5.Visible = True
		If AutoComplete = True Then
			Button18_Click(Button18, New System.EventArgs())
		End If
	End Sub
	
	
	Private Sub ImgUnOpt5_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ImgUnOpt5.Click
		ImgOpt5.Visible = True
		ImgUnOpt5.Visible = False
		ImgOpt4.Visible = False
		ImgUnOpt4.Visible = True
		If AutoComplete = True Then
			Button18_Click(Button18, New System.EventArgs())
		End If
	End Sub
	
	''' <summary>
	''' Rebuilds the grid whenever the from-date text changes. The grid is cleared first, so invalid
	''' text leaves it empty. While Form22Loading is set, the day grid is built whatever view option
	''' is shown.
	''' </summary>
	Private Sub Text1_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Text1.TextChanged
		If AutoComplete = True Then
			ClearGrid()
            If IsDate(Text1.Text) Then
                If ImgOpt1.Visible Or Form22Loading Then
                    InitialDayGrid()
                    PopulateDayGrid()
                ElseIf IsDate(Text1.Text) And IsDate(Text3.Text) Then
                    ' d1 and d2 are form-level fields, so they keep the last range that was built.
                    d1 = CDate(Text1.Text)
                    d2 = CDate(Text3.Text)
                    If d1 < d2 Then
                        If ImgOpt2.Visible Then
                            InitialWeekGrid()
                            PopulateMultiDayGrid()
                        Else
                            InitialMonthGrid()
                            PopulateMultiDayGrid()
                        End If
                    Else
                        MsgBox("Please make sure ""from date"" is earlier date than ""to date""", MsgBoxStyle.Critical, "Error")
                    End If
                End If
            End If
        End If
	End Sub
	
	
	''' <summary>
	''' Repeats the Text1_TextChanged logic when focus leaves the to-date box. An edited to-date
	''' therefore takes effect only on leaving it. Form22Loading is not checked here.
	''' </summary>
	Private Sub Text3_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles Text3.Leave
        If AutoComplete = True Then
            ClearGrid()
            If IsDate(Text1.Text) Then
                If ImgOpt1.Visible = True Then
                    InitialDayGrid()
                    PopulateDayGrid()
                ElseIf IsDate(Text1.Text) And IsDate(Text3.Text) Then
                    d1 = CDate(Text1.Text)
                    d2 = CDate(Text3.Text)
                    If d1 < d2 Then
                        If ImgOpt2.Visible Then
                            InitialWeekGrid()
                            PopulateMultiDayGrid()
                        Else
                            InitialMonthGrid()
                            PopulateMultiDayGrid()
                        End If
                    Else
                        MsgBox("Please make sure ""from date"" is earlier date than ""to date""", MsgBoxStyle.Critical, "Error")
                    End If
                End If
            End If
        End If
	End Sub
	
	
	''' <summary>
	''' Completes the customer name inline. The first full name, in alphabetical order, that starts
	''' with the typed text is appended, and the appended part is left selected.
	''' </summary>
	Private Sub Text4_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Text4.TextChanged
        Dim CompletionLen As Short
        Dim TypedLen As Short
        If AutoComplete = True Then
            ' The flag is cleared first so that assigning Text4.Text below does not run this
            ' handler again.
            AutoComplete = False
            If Trim(Text4.Text) <> "" Then
                ' The connection string is rebuilt from dbpath before every lookup.
                SQLConnectionString = "Data Source=" & dbpath & ";Password=rm321"
                Dim conn As SQLiteConnection
                conn = New SQLiteConnection(SQLConnectionString)
                Dim cmd As New SQLiteCommand("SELECT * FROM Customer WHERE (FName || ' ' || Lname) LIKE @Text4 " & _
                             "ORDER BY (FName || ' ' || Lname)", conn)
                Dim r2 As SQLiteDataReader
                Dim tmpTable2 As DataTable
                Dim tmprow2 As DataRowView
                ' The typed text plus "%" makes a prefix match. SQLite's LIKE ignores case for
                ' ASCII letters by default, so "jo" matches "John".
                cmd.Parameters.AddWithValue("@Text4", Text4.Text & "%")
                conn.Open()
                r2 = cmd.ExecuteReader()
                tmpTable2 = New DataTable(TableString)
                tmpTable2.Load(r2)
                BindingSource1.DataSource = tmpTable2
                tmprow2 = BindingSource1.Current
                If BindingSource1.Count > 0 Then
                    BindingSource1.MoveFirst()
                    tmprow2 = BindingSource1.Current
                    ' CompletionLen becomes the number of characters still to add. If "Jo" is typed
                    ' and the first match is "John Smith" (10 characters), CompletionLen is 8, so
                    ' "hn Smith" is appended.
                    CompletionLen = Len(tmprow2.Row("FName") & " " & tmprow2.Row("Lname"))
                    TypedLen = Len(Text4.Text)
                    CompletionLen = CompletionLen - TypedLen
                    Text4.Text = Text4.Text & Microsoft.VisualBasic.Right(tmprow2.Row("FName") & " " & tmprow2.Row("Lname"), CompletionLen)
                    ' The appended tail is selected from the end of the typed text, so the next
                    ' keystroke replaces the suggestion.
                    Text4.SelectionStart = TypedLen
                    Text4.SelectionLength = CompletionLen
                End If
                r2.Close()
                conn.Close()
            End If
        End If

        ' Restoring the flag here also undoes a clear made by Text4_KeyPress, so only the one
        ' TextChanged after Delete, Backspace or Escape skips completion.
        If AutoCompleteSetting Then AutoComplete = True
	End Sub
	
	''' <summary>
	''' When the box is not empty, Delete (127), Backspace (8) and Escape (27) turn off
	''' autocomplete. Without this, erasing the selected suggestion would only bring it back at
	''' once.
	''' </summary>
	Private Sub Text4_KeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles Text4.KeyPress
		Dim KeyAscii As Short = Asc(e.KeyChar)
		If Trim(Text4.Text) <> "" Then
			If KeyAscii = 127 Or KeyAscii = 8 Or KeyAscii = 27 Then
				AutoComplete = False
			End If
		End If
		' The key character is written back unchanged, and a NUL character is marked handled so it
		' never reaches the box.
		e.KeyChar = Chr(KeyAscii)
		If KeyAscii = 0 Then
			e.Handled = True
		End If
    End Sub

    ''' <summary>
    ''' When focus leaves the name box, it looks up the customer by full name, ignoring case, fills
    ''' the phone box from the home column and may show a birthday warning.
    ''' </summary>
    Private Sub text4_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles Text4.Leave
        Dim tmpBDay As String
        Dim tmpToday, tmpBDay2 As Date
        Dim msgbox1 As String = "This customer's birthday is in: "
        Dim msgbox2 As String = " days!"
        AutoComplete = False
        ' days starts at 1 but is replaced by bDayNoteDays. When bDayNote is off, no warning is
        ' ever shown.
        Dim days As Short = 1
        Dim bdaydelta As Short
        If Trim(Text4.Text) <> "" Then
            OpenCustomer()
            Dim conn As SQLiteConnection
            conn = New SQLiteConnection(SQLConnectionString)
            Dim cmd As New SQLiteCommand("SELECT (FName || ' ' || Lname) " & _
                                        "AS FullName, home, birthdate  " & _
                                        "FROM " & TableString & " WHERE upper(FullName) = upper(@name)", conn)
            Dim reader As SQLiteDataReader
            ' Both sides are upper-cased and the typed name is trimmed. An exact name is needed
            ' here, unlike the prefix match in Text4_TextChanged.
            cmd.Parameters.AddWithValue("@name", Trim(Text4.Text))
            conn.Open()
            reader = cmd.ExecuteReader()
            ' Every customer with this name is processed. Duplicates leave the phone of the last
            ' one and can each raise a warning.
            While reader.Read()
                Text6.Text = reader.Item("home")
                If bDayNote = True Then
                    days = bDayNoteDays
                    ' check date box
                    If IsDate(reader.Item("birthdate")) Then
                        tmpBDay = reader.Item("birthdate")
                        tmpToday = Today
                        ' The month and day of the stored birthdate in the current year give
                        ' this year's birthday.
                        tmpBDay2 = DateSerial(Year(Today), CDate(tmpBDay).Month, CDate(tmpBDay).Day)
                        ' The difference between OLE Automation date values is in whole days.
                        bdaydelta = tmpBDay2.ToOADate - tmpToday.ToOADate
                        ' A birthday already past this year is moved 365 days ahead. A birthday 10
                        ' days ago gives -10, which becomes 355.
                        If bdaydelta < 0 Then
                            tmpBDay2 = DateTime.FromOADate(tmpBDay2.ToOADate + 365)
                            bdaydelta = tmpBDay2.ToOADate - tmpToday.ToOADate
                        End If
                    End If
                    ' bdaydelta stays 0 when the birthdate is not a date, so the check is repeated
                    ' to avoid a false alert. A birthday today gives 0 and is always reported.
                    If IsDate(reader.Item("birthdate")) Then
                        If bdaydelta <= days Then
                            MsgBox(msgbox1 & bdaydelta & msgbox2, MsgBoxStyle.Information, "Information")
                        End If
                    End If
                End If
            End While
            reader.Close()
            conn.Close()
        End If
        ' Leaving the box restores autocomplete according to AutoCompleteSetting, as the
        ' TextChanged handlers do.
        If AutoCompleteSetting Then AutoComplete = True
    End Sub
	
	''' <summary>
	''' Completes the phone number inline in the same way as Text4_TextChanged, but matching and
	''' ordering by the customer's home column.
	''' </summary>
	Private Sub Text6_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Text6.TextChanged
        Dim CompletionLen As Short
        Dim TypedLen As Short
        If AutoComplete = True Then
            AutoComplete = False
            If Trim(Text6.Text) <> "" Then
                SQLConnectionString = "Data Source=" & dbpath & ";Password=rm321"
                Dim conn As SQLiteConnection
                conn = New SQLiteConnection(SQLConnectionString)
                Dim cmd As New SQLiteCommand("SELECT * FROM Customer WHERE home LIKE @Text6 " & _
                             "ORDER BY home", conn)
                Dim r2 As SQLiteDataReader
                Dim tmpTable2 As DataTable
                Dim tmprow2 As DataRowView
                cmd.Parameters.AddWithValue("@Text6", Text6.Text & "%")
                conn.Open()
                r2 = cmd.ExecuteReader()
                tmpTable2 = New DataTable(TableString)
                tmpTable2.Load(r2)
                BindingSource1.DataSource = tmpTable2
                tmprow2 = BindingSource1.Current
                If BindingSource1.Count > 0 Then
                    BindingSource1.MoveFirst()
                    tmprow2 = BindingSource1.Current
                    CompletionLen = Len(tmprow2.Row("home"))
                    TypedLen = Len(Text6.Text)
                    CompletionLen = CompletionLen - TypedLen
                    Text6.Text = Text6.Text & Microsoft.VisualBasic.Right(tmprow2.Row("home"), CompletionLen)
                    Text6.SelectionStart = TypedLen
                    Text6.SelectionLength = CompletionLen
                End If
                r2.Close()
                conn.Close()
            End If
        End If
        If AutoCompleteSetting Then AutoComplete = True
	End Sub
	
	''' <summary>
	''' Works like Text4_KeyPress. Delete, Backspace or Escape in a non-empty phone box stops the
	''' next completion, so an erased suggestion is not put back.
	''' </summary>
	Private Sub Text6_KeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles Text6.KeyPress
		Dim KeyAscii As Short = Asc(e.KeyChar)
		If Trim(Text6.Text) <> "" Then
			If KeyAscii = 127 Or KeyAscii = 8 Or KeyAscii = 27 Then
				AutoComplete = False
			End If
		End If
		e.KeyChar = Chr(KeyAscii)
		If KeyAscii = 0 Then
			e.Handled = True
		End If
    End Sub

    ''' <summary>
    ''' Delete does not raise KeyPress, so it turns completion off here in a non-empty completing
    ''' field.
    ''' </summary>
    Private Sub Completing_KeyDown(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyEventArgs) Handles Text4.KeyDown, Text6.KeyDown
        If eventArgs.KeyCode = System.Windows.Forms.Keys.Delete And Trim(CType(eventSender, Control).Text) <> "" Then
            AutoComplete = False
        End If
    End Sub

End Class
