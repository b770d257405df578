Imports System.Data.SQLite
Imports Microsoft.VisualBasic.Compatibility.VB6

Partial Friend Class Form22
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Deletes one appointment. First it confirms with the user, then checks every field in order,
    ''' then looks up the employee number for the name in Combo1. It then deletes the rows that
    ''' match all entered values, resets the form to its defaults and finally runs Button18's click
    ''' handler.
    ''' </summary>
    Private Sub Button21_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Button21.Click
        Dim d As Date
        Dim Employee, str As String
        ' These locals hide the form-level d1 and d2, so the week and month date range is not
        ' touched here.
        Dim d1, d2 As Date

        ' Moves the button down one pixel, pauses briefly and moves it back, giving a pressed
        ' look.
        Button21.Top = Button21.Top + 1
        Pause(0.04)
        Button21.Top = Button21.Top - 1

        str = "Are you sure you want to delete the selected appointment?"
        ' The method goes on only when msgboxYN returns the text "vbYes". Any other answer skips
        ' validation, the delete and the closing refresh.
        If msgboxYN(str, "Yes", "No", False) = "vbYes" Then

            ' Builds the start time from the hour and minute boxes, with the suffix chosen by
            ' ImgChk1. For example, Text2 "9", Text7 "30" and ImgChk1 visible give 9:30 AM.
            If ImgChk1.Visible = True Then
                If IsDate(Text2.Text & ":" & Text7.Text & " AM") Then d1 = CDate(Text2.Text & ":" & Text7.Text & " AM")
            Else
                If IsDate(Text2.Text & ":" & Text7.Text & " PM") Then d1 = CDate(Text2.Text & ":" & Text7.Text & " PM")
            End If

            If ImgChk3.Visible = True Then
                If IsDate(Text9.Text & ":" & Text8.Text & " AM") Then d2 = CDate(Text9.Text & ":" & Text8.Text & " AM")
            Else
                If IsDate(Text9.Text & ":" & Text8.Text & " PM") Then d2 = CDate(Text9.Text & ":" & Text8.Text & " PM")
            End If

            ' Validation chain. The first failing check shows its message, may clear and focus
            ' that box, and ends the chain. The delete in the final Else runs only when every
            ' check passes.
            If IsDate(Text1.Text) = False Then
                MsgBox("Please enter a date here", MsgBoxStyle.Critical + MsgBoxStyle.OkOnly, "Error")
                Text1.Text = ""
                Text1.Focus()

            ElseIf Trim(Text2.Text) = "" Then
                MsgBox("Please put a proper time here or click on an existing appointment first", MsgBoxStyle.Critical + MsgBoxStyle.OkOnly, "Error")
                Text2.Focus()

            ElseIf IsNumeric(Microsoft.VisualBasic.Left(Text2.Text, 2)) AndAlso CDbl(Microsoft.VisualBasic.Left(Text2.Text, 2)) < 6 And ImgChk1.Visible = True Then
                MsgBox("The earliest time needs to be 6am.", MsgBoxStyle.Critical + MsgBoxStyle.OkOnly, "Error")
                Text2.Text = ""
                Text2.Focus()

            ElseIf Len(Text2.Text) > 2 OrElse IsNumeric(Text2.Text) = False OrElse CDbl(Text2.Text) > 24 OrElse CDbl(Text2.Text) < 0 Then
                MsgBox("Please put a proper time here or click on an existing appointment first", MsgBoxStyle.Critical + MsgBoxStyle.OkOnly, "Error")
                Text2.Text = ""
                Text2.Focus()

            ElseIf Trim(Text7.Text) = "" Then
                MsgBox("Please put a proper time here or click on an existing appointment first", MsgBoxStyle.Critical + MsgBoxStyle.OkOnly, "Error")
                Text7.Focus()

            ElseIf Len(Text7.Text) > 2 OrElse IsNumeric(Text7.Text) = False OrElse CDbl(Text7.Text) > 59 OrElse CDbl(Text7.Text) < 0 Then
                MsgBox("Please put a proper time here or click on an existing appointment first", MsgBoxStyle.Critical + MsgBoxStyle.OkOnly, "Error")
                Text7.Text = ""
                Text7.Focus()

            ElseIf ImgChk1.Visible = ImgChk2.Visible Then
                MsgBox("Please select AM or PM for the appointment starting time", MsgBoxStyle.Critical + MsgBoxStyle.OkOnly, "Error")

            ElseIf Trim(Text9.Text) = "" Then
                MsgBox("Please put a proper time here or click on an existing appointment first", MsgBoxStyle.Critical + MsgBoxStyle.OkOnly, "Error")
                Text9.Focus()

            ElseIf IsNumeric(Microsoft.VisualBasic.Left(Text9.Text, 2)) AndAlso CDbl(Microsoft.VisualBasic.Left(Text9.Text, 2)) < 6 And ImgChk3.Visible = True Then
                MsgBox("The latest time needs to be 12am.", MsgBoxStyle.Critical + MsgBoxStyle.OkOnly, "Error")
                Text9.Text = ""
                Text9.Focus()

            ElseIf Len(Text9.Text) > 2 OrElse IsNumeric(Text9.Text) = False OrElse CDbl(Text9.Text) > 24 OrElse CDbl(Text9.Text) < 0 Then
                MsgBox("Please put a proper time here", MsgBoxStyle.Critical + MsgBoxStyle.OkOnly, "Error")
                Text9.Text = ""
                Text9.Focus()

            ElseIf Trim(Text8.Text) = "" Then
                MsgBox("Please put a proper time here or click on an existing appointment first", MsgBoxStyle.Critical + MsgBoxStyle.OkOnly, "Error")
                Text8.Focus()

            ElseIf Len(Text8.Text) > 2 OrElse IsNumeric(Text8.Text) = False OrElse CDbl(Text8.Text) > 59 OrElse CDbl(Text8.Text) < 0 Then
                MsgBox("Please put a proper time here or click on an existing appointment first", MsgBoxStyle.Critical + MsgBoxStyle.OkOnly, "Error")
                Text8.Text = ""
                Text8.Focus()

            ElseIf ImgChk3.Visible = ImgChk4.Visible Then
                MsgBox("Please select AM or PM for the appointment starting time", MsgBoxStyle.Critical + MsgBoxStyle.OkOnly, "Error")

            ElseIf Trim(Text4.Text) = "" Then
                MsgBox("Please put a name here or click on an existing appointment first", MsgBoxStyle.Critical + MsgBoxStyle.OkOnly, "Error")
                Text4.Text = ""
                Text4.Focus()

            ElseIf Trim(Text6.Text) = "" Then
                MsgBox("Please put a phone number here or click on an existing appointment first", MsgBoxStyle.Critical + MsgBoxStyle.OkOnly, "Error")
                Text6.Text = ""
                Text6.Focus()

            ElseIf Trim(Text5.Text) = "" Then
                MsgBox("Please put a comment here or click on an existing appointment first", MsgBoxStyle.Critical + MsgBoxStyle.OkOnly, "Error")
                Text5.Text = ""
                Text5.Focus()

            Else
                'get the emp number first
                Dim SQLconnect As SQLiteConnection
                Dim SQLcommand As SQLiteCommand
                Dim SQLreader As SQLiteDataReader
                Dim SQLcommand3 As SQLiteCommand

                ' OpenEmployee runs before the connection and query are built. The lines after it
                ' read SQLConnectionString and TableString and expect the empfn, empln and
                ' empnumber columns.
                OpenEmployee()
                SQLconnect = New SQLiteConnection(SQLConnectionString)
                ' The full name is first name, a space and last name, compared with the trimmed
                ' combo text. For example, empfn "Ann" and empln "Lee" match "Ann Lee".
                SQLcommand = New SQLiteCommand("SELECT (empfn || ' ' || empln) AS FullName, empnumber FROM " & TableString & " WHERE FullName = @empname", SQLconnect)
                SQLcommand.Parameters.AddWithValue("@empname", Trim(Combo1.Text))
                SQLconnect.Open()
                SQLreader = SQLcommand.ExecuteReader

                ' If several employees share that full name, the last row read supplies the
                ' number. If none match, Employee is never assigned.
                Do While SQLreader.Read
                    Employee = SQLreader("empnumber")
                Loop
                SQLreader.Close()
                SQLconnect.Close()

                ' Text1 has already passed IsDate in the chain above, so CDate gets a date string
                ' here.
                d = CDate(Text1.Text)

                ' An unassigned String compares equal to "" in VB. When no employee matched, this
                ' branch is skipped and the error message below is shown.
                If Employee <> "" Then

                    'time to actually delete something
                    OpenAppointments()
                    ' OpenAppointments is called before this connection is built. The DELETE
                    ' statements then use TableString for the appointment rows.
                    SQLconnect = New SQLiteConnection(SQLConnectionString)
                    SQLcommand = New SQLiteCommand(SqlCommandString, SQLconnect)
                    SQLconnect.Open()


                    ' The four branches differ only in the AM/PM suffix added to FromTime and
                    ' ToTime. The hour and minute text is used exactly as typed, so it has to
                    ' match the stored text character for character: "9:30 AM" does not match
                    ' "09:30 AM".
                    If ImgChk1.Visible = True Then
                        If ImgChk3.Visible = True Then
                            ' Deletes every row that matches all seven values, so exact duplicates
                            ' all go together. If no row matches, nothing is deleted and no
                            ' message is shown.
                            SQLcommand3 = New SQLiteCommand("DELETE FROM " & TableString & " WHERE [Date] = @date1 and Name = @Text4 and phone = @Text6 and Comments = @Text5 and employee = @Employee1 and FromTime = @FromTime and ToTime = @ToTime", SQLconnect)
                            SQLcommand3.Parameters.AddWithValue("@date1", d)
                            SQLcommand3.Parameters.AddWithValue("@Text4", Trim(Text4.Text))
                            SQLcommand3.Parameters.AddWithValue("@Text6", Trim(Text6.Text))
                            SQLcommand3.Parameters.AddWithValue("@Text5", Trim(Text5.Text))
                            SQLcommand3.Parameters.AddWithValue("@Employee1", Employee)
                            SQLcommand3.Parameters.AddWithValue("@FromTime", Text2.Text & ":" & Text7.Text & " AM")
                            SQLcommand3.Parameters.AddWithValue("@ToTime", Text9.Text & ":" & Text8.Text & " AM")
                            SQLcommand3.ExecuteNonQuery()

                        Else
                            SQLcommand3 = New SQLiteCommand("DELETE FROM " & TableString & " WHERE [Date] = @date1 and Name = @Text4 and phone = @Text6 and Comments = @Text5 and employee = @Employee1 and FromTime = @FromTime and ToTime = @ToTime", SQLconnect)
                            SQLcommand3.Parameters.AddWithValue("@date1", d)
                            SQLcommand3.Parameters.AddWithValue("@Text4", Trim(Text4.Text))
                            SQLcommand3.Parameters.AddWithValue("@Text6", Trim(Text6.Text))
                            SQLcommand3.Parameters.AddWithValue("@Text5", Trim(Text5.Text))
                            SQLcommand3.Parameters.AddWithValue("@Employee1", Employee)
                            SQLcommand3.Parameters.AddWithValue("@FromTime", Text2.Text & ":" & Text7.Text & " AM")
                            SQLcommand3.Parameters.AddWithValue("@ToTime", Text9.Text & ":" & Text8.Text & " PM")
                            SQLcommand3.ExecuteNonQuery()

                        End If
                    Else
                        If ImgChk3.Visible = True Then
                            SQLcommand3 = New SQLiteCommand("DELETE FROM " & TableString & " WHERE [Date] = @date1 and Name = @Text4 and phone = @Text6 and Comments = @Text5 and employee = @Employee1 and FromTime = @FromTime and ToTime = @ToTime", SQLconnect)
                            SQLcommand3.Parameters.AddWithValue("@date1", d)
                            SQLcommand3.Parameters.AddWithValue("@Text4", Trim(Text4.Text))
                            SQLcommand3.Parameters.AddWithValue("@Text6", Trim(Text6.Text))
                            SQLcommand3.Parameters.AddWithValue("@Text5", Trim(Text5.Text))
                            SQLcommand3.Parameters.AddWithValue("@Employee1", Employee)
                            SQLcommand3.Parameters.AddWithValue("@FromTime", Text2.Text & ":" & Text7.Text & " PM")
                            SQLcommand3.Parameters.AddWithValue("@ToTime", Text9.Text & ":" & Text8.Text & " AM")
                            SQLcommand3.ExecuteNonQuery()

                        Else
                            SQLcommand3 = New SQLiteCommand("DELETE FROM " & TableString & " WHERE [Date] = @date1 and Name = @Text4 and phone = @Text6 and Comments = @Text5 and employee = @Employee1 and FromTime = @FromTime and ToTime = @ToTime", SQLconnect)
                            SQLcommand3.Parameters.AddWithValue("@date1", d)
                            SQLcommand3.Parameters.AddWithValue("@Text4", Trim(Text4.Text))
                            SQLcommand3.Parameters.AddWithValue("@Text6", Trim(Text6.Text))
                            SQLcommand3.Parameters.AddWithValue("@Text5", Trim(Text5.Text))
                            SQLcommand3.Parameters.AddWithValue("@Employee1", Employee)
                            SQLcommand3.Parameters.AddWithValue("@FromTime", Text2.Text & ":" & Text7.Text & " PM")
                            SQLcommand3.Parameters.AddWithValue("@ToTime", Text9.Text & ":" & Text8.Text & " PM")
                            SQLcommand3.ExecuteNonQuery()
                        End If
                    End If

                    SQLconnect.Close()

                    'now we need to clear everything

                    ClearGrid()

                    'updating screen
                    ImgOpt1.Visible = True
                    ' Resets the options to their defaults. Options 1 and 4 are selected and
                    ' options 2, 3 and 5 are not, so later grid builds load all employees.
                    ImgUnOpt1.Visible = False
                    ImgOpt2.Visible = False
                    ImgUnOpt2.Visible = True
                    ImgOpt3.Visible = False
                    ImgUnOpt3.Visible = True
                    ImgOpt4.Visible = True
                    ImgUnOpt4.Visible = False
                    ImgOpt5.Visible = False
                    ImgUnOpt5.Visible = True

                    ' The time boxes go back to "00" and the combo to placeholder text. That
                    ' placeholder will not match any employee's full name.
                    Text2.Text = "00"
                    Combo1.Text = "Select Employee"
                    Text7.Text = "00"
                    Text9.Text = "00"
                    Text8.Text = "00"

                    ' All four AM/PM boxes are unticked, so the next delete fails the AM/PM check
                    ' until one of each pair is chosen again.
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

                    Label8.Visible = False
                    Text3.Visible = False
                    Text3.Text = ""

                Else
                    ' The name lookup found nothing. The date and time fields are kept and only
                    ' the combo is reset.
                    MsgBox("Please input a valid employee name here.", MsgBoxStyle.Critical + MsgBoxStyle.OkOnly, "Error")
                    Combo1.Text = "Select Employee"
                    Combo1.Focus()
                End If
            End If
            ' Button18's click handler is called directly whenever the user confirmed, whether the
            ' chain stopped at a validation message, the employee was not found, or the delete
            ' ran.
            Button18_Click(Button18, New System.EventArgs)
        End If
    End Sub
    ''' <summary>
    ''' Prints the grid. It sets up the shared printer, matches the printer font to the grid,
    ''' resizes the column arrays and starts the print document.
    ''' </summary>
    Private Sub Button19_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Button19.Click

        Dim iTotalColumns As Integer
        Dim oColumn As DataGridViewColumn
        Dim Font As System.Drawing.Font

        Button19.Top = Button19.Top + 1
        Pause(0.04)
        Button19.Top = Button19.Top - 1

        ' ReportsPrintSet runs first, and the device name it leaves on SharePrinter.Printer is
        ' copied into PrintDocument1.
        ReportsPrintSet()
        PrintDocument1.PrinterSettings.PrinterName = SharePrinter.Printer.DeviceName

        Font = SharePrinter.Printer.Font
        ' The printer font is given the grid's font name and then its point size, so printed text
        ' uses the grid's typeface.
        SharePrinter.Printer.Font = Support.FontChangeName(SharePrinter.Printer.Font, DataGridView1.Font.Name)
        SharePrinter.Printer.Font = Support.FontChangeSize(SharePrinter.Printer.Font, DataGridView1.Font.SizeInPoints)
        Font = Nothing

        ' Counts only visible columns. The ReDim statements below use that count as the upper
        ' bound, so 3 visible columns give arrays indexed 0 to 3.
        iTotalColumns = 0
        For Each oColumn In DataGridView1.Columns
            If oColumn.Visible Then iTotalColumns = iTotalColumns + 1
        Next

        ReDim oColumnLefts(iTotalColumns)
        ReDim oColumnWidths(iTotalColumns)
        ReDim oColumnTypes(iTotalColumns)

        ' PrintDocument.Print raises the document's page events, and the drawing is done in those
        ' events.
        PrintDocument1.Print()

        ' Send End of Document
        SharePrinter.Printer.EndDoc()

    End Sub

    ''' <summary>
    ''' Builds the day grid. It makes one column per employee, either all of them or only the one
    ''' named in Combo1, and one row per quarter hour from GridStartTime to GridEndTime inclusive.
    ''' </summary>
    Private Sub InitialDayGrid()
        Dim SQLconnect As SQLite.SQLiteConnection
        Dim SQLcommand As SQLite.SQLiteCommand
        Dim SQLreader As SQLite.SQLiteDataReader
        Dim SQLcount As SQLite.SQLiteCommand
        Dim StartTime As Date
        Dim EndTime As Date
        Dim Duration As TimeSpan
        Dim EmployeeNames() As String
        Dim SlotText As String
        Dim SlotTime As Date
        NumEmployees = 0

        ' The all-employees branch runs when option 4 is selected or while the form is still
        ' loading.
        If ImgOpt4.Visible = True Or Form22Loading = True Then
            OpenEmployee()
            SQLconnect = New SQLite.SQLiteConnection(SQLConnectionString)
            SQLcommand = New SQLite.SQLiteCommand(SqlCommandString, SQLconnect)
            ' Both the row query and the COUNT use the same open connection. The count sizes the
            ' EmployeeNames array before the reader fills it.
            SQLcount = New SQLite.SQLiteCommand("SELECT COUNT(*) FROM " & TableString, SQLconnect)

            SQLconnect.Open()
            SQLreader = SQLcommand.ExecuteReader
            ' ExecuteScalar's result is converted to Short when stored in NumEmployees.
            NumEmployees = SQLcount.ExecuteScalar
            If NumEmployees > 0 Then
                'Redim, to accomodate as many students as the count we just performed
                ReDim EmployeeNames(NumEmployees - 1)
                ' The index starts at -1 so that the first increment inside the loop stores the
                ' first name at index 0.
                i = -1
                'Loop through the filtered incidents, adding to the array of students
                'The index i is global
                Do While SQLreader.Read
                    i = i + 1
                    EmployeeNames(i) = SQLreader.Item("empfn") & " " & SQLreader.Item("empln")
                Loop
            End If
            'Close the SQLite reader
            SQLreader.Close()
            'Close the SQLite connection
            SQLconnect.Close()
        Else
            ' Single-employee branch. NumEmployees becomes 1 only if a full name matches Combo1.
            ' Otherwise it stays 0 and no columns or rows are added.
            OpenEmployee()
            SQLconnect = New SQLite.SQLiteConnection(SQLConnectionString)
            Dim NameReader As SQLite.SQLiteDataReader
            Dim NameCommand As SQLite.SQLiteCommand

            NameCommand = New SQLite.SQLiteCommand("SELECT (empfn || ' ' || empln) AS FullName, empnumber FROM " & TableString & " WHERE FullName = @empname", SQLconnect)

            NameCommand.Parameters.AddWithValue("@empname", Trim(Combo1.Text))
            SQLconnect.Open()
            NameReader = NameCommand.ExecuteReader

            Do While NameReader.Read
                NumEmployees = 1
                ReDim EmployeeNames(NumEmployees - 1)
                EmployeeNames(0) = NameReader.Item("FullName")
            Loop
            'Close the SQLite reader
            NameReader.Close()
            'Close the SQLite connection
            SQLconnect.Close()
        End If

        'Clear all rows
        ClearGrid()

        ' With no employees the grid stays empty. ClearGrid has already removed the old rows,
        ' unless the form is loading.
        If NumEmployees > 0 Then
            'Append columns
            With DataGridView1
                'Add as many columns as the record count
                .ColumnCount = NumEmployees
                For i = 0 To NumEmployees - 1
                    'Header text
                    DataGridView1.Columns(i).HeaderText = EmployeeNames(i)
                Next i

                'define time
                StartTime = CDate(GridStartTime)
                EndTime = CDate(GridEndTime)
                Duration = EndTime - StartTime

                ' One row per 15 minutes, plus one because both ends are included. For example,
                ' 8:00 to 17:00 is 540 minutes, which gives 36 and so 37 rows indexed 0 to 36.
                For i = 0 To Duration.TotalMinutes / 15
                    'Add the rows i.e. the dates
                    .Rows.Add()

                Next

                'fill shit in
                SlotTime = GridStartTime

                ' Row i is labelled with the start time plus 15 times i minutes, giving 8:00,
                ' 8:15, 8:30 and so on. ToShortTimeString uses the current culture's short time
                ' format.
                For i = 0 To Duration.TotalMinutes / 15
                    SlotText = SlotTime.ToShortTimeString
                    'Fill
                    .Rows(i).HeaderCell.Value = SlotText
                    SlotTime = SlotTime.AddMinutes(15)
                Next

                'Enable auto-sizing of the row-headers so that they are sized as per their contents

                .AutoResizeRowHeadersWidth(DataGridViewRowHeadersWidthSizeMode.AutoSizeToAllHeaders)

                ' Widths are sized to the employee names in the headers and to any cell contents.
                .AutoResizeColumns()

            End With
        End If
    End Sub
    ''' <summary>
    ''' Builds the week grid with the same employee columns as the day grid. Here only ImgOpt4
    ''' chooses the all-employees branch; the loading flag does not. There is one row per date from
    ''' d1 to d2 inclusive.
    ''' </summary>
    Private Sub InitialWeekGrid()
        Dim SQLconnect As SQLite.SQLiteConnection
        Dim SQLcommand As SQLite.SQLiteCommand
        Dim SQLreader As SQLite.SQLiteDataReader
        Dim SQLcount As SQLite.SQLiteCommand
        Dim RowIndex As Short
        Dim EmployeeNames() As String
        Dim DateText As String
        NumEmployees = 0

        If ImgOpt4.Visible = True Then
            OpenEmployee()
            SQLconnect = New SQLite.SQLiteConnection(SQLConnectionString)
            SQLcommand = New SQLite.SQLiteCommand(SqlCommandString, SQLconnect)
            SQLcount = New SQLite.SQLiteCommand("SELECT COUNT(*) FROM " & TableString, SQLconnect)

            SQLconnect.Open()
            SQLreader = SQLcommand.ExecuteReader
            NumEmployees = SQLcount.ExecuteScalar
            If NumEmployees > 0 Then
                'Redim, to accomodate as many students as the count we just performed
                ReDim EmployeeNames(NumEmployees - 1)
                i = -1
                'Loop through the filtered incidents, adding to the array of students
                'The index i is global
                Do While SQLreader.Read
                    i = i + 1
                    EmployeeNames(i) = SQLreader.Item("empfn") & " " & SQLreader.Item("empln")
                Loop
            End If
            'Close the SQLite reader
            SQLreader.Close()
            'Close the SQLite connection
            SQLconnect.Close()
        Else
            OpenEmployee()
            SQLconnect = New SQLite.SQLiteConnection(SQLConnectionString)
            Dim NameReader As SQLite.SQLiteDataReader
            Dim NameCommand As SQLite.SQLiteCommand

            NameCommand = New SQLite.SQLiteCommand("SELECT (empfn || ' ' || empln) AS FullName, empnumber FROM " & TableString & " WHERE FullName = @empname", SQLconnect)

            NameCommand.Parameters.AddWithValue("@empname", Trim(Combo1.Text))
            SQLconnect.Open()
            NameReader = NameCommand.ExecuteReader

            Do While NameReader.Read
                NumEmployees = 1
                ReDim EmployeeNames(NumEmployees - 1)
                EmployeeNames(0) = NameReader.Item("FullName")
            Loop
            'Close the SQLite reader
            NameReader.Close()
            'Close the SQLite connection
            SQLconnect.Close()
        End If
        'Clear all rows
        ClearGrid()

        If NumEmployees > 0 Then
            'Append columns
            With DataGridView1
                'Add as many columns as the record count
                .ColumnCount = NumEmployees
                For i = 0 To NumEmployees - 1
                    'Header text
                    DataGridView1.Columns(i).HeaderText = EmployeeNames(i)
                Next i
                'Add the rows i.e. the dates
                For RowIndex = 0 To d2.ToOADate - d1.ToOADate
                    ' The row count is the OLE date difference plus one. For example, d1 a Monday
                    ' and d2 the following Sunday differ by 6, which gives 7 rows. When d2 is
                    ' before d1 the loop adds no rows.
                    .Rows.Add()
                    ' Row RowIndex is dated d1 plus RowIndex days. VB's Date-to-String conversion
                    ' turns it into header text.
                    DateText = Date.FromOADate(d1.ToOADate + RowIndex)
                    'Fill
                    .Rows(RowIndex).HeaderCell.Value = DateText
                Next

                'Enable auto-sizing of the row-headers so that they are sized as per their contents

                .AutoResizeRowHeadersWidth(DataGridViewRowHeadersWidthSizeMode.AutoSizeToAllHeaders)

                .AutoResizeColumns()

            End With
        End If
    End Sub
    ''' <summary>
    ''' Builds the month grid. The code is identical to InitialWeekGrid, so the span of rows depends
    ''' only on the d1 and d2 values in place when it is called.
    ''' </summary>
    Private Sub InitialMonthGrid()
        Dim SQLconnect As SQLite.SQLiteConnection
        Dim SQLcommand As SQLite.SQLiteCommand
        Dim SQLreader As SQLite.SQLiteDataReader
        Dim SQLcount As SQLite.SQLiteCommand
        Dim RowIndex As Short
        Dim EmployeeNames() As String
        Dim DateText As String
        NumEmployees = 0

        If ImgOpt4.Visible = True Then
            OpenEmployee()
            SQLconnect = New SQLite.SQLiteConnection(SQLConnectionString)
            SQLcommand = New SQLite.SQLiteCommand(SqlCommandString, SQLconnect)
            SQLcount = New SQLite.SQLiteCommand("SELECT COUNT(*) FROM " & TableString, SQLconnect)

            SQLconnect.Open()
            SQLreader = SQLcommand.ExecuteReader
            NumEmployees = SQLcount.ExecuteScalar
            If NumEmployees > 0 Then
                'Redim, to accomodate as many students as the count we just performed
                ReDim EmployeeNames(NumEmployees - 1)
                i = -1
                'Loop through the filtered incidents, adding to the array of students
                'The index i is global
                Do While SQLreader.Read
                    i = i + 1
                    EmployeeNames(i) = SQLreader.Item("empfn") & " " & SQLreader.Item("empln")
                Loop
            End If
            'Close the SQLite reader
            SQLreader.Close()
            'Close the SQLite connection
            SQLconnect.Close()
        Else
            OpenEmployee()
            SQLconnect = New SQLite.SQLiteConnection(SQLConnectionString)
            Dim NameReader As SQLite.SQLiteDataReader
            Dim NameCommand As SQLite.SQLiteCommand

            NameCommand = New SQLite.SQLiteCommand("SELECT (empfn || ' ' || empln) AS FullName, empnumber FROM " & TableString & " WHERE FullName = @empname", SQLconnect)

            NameCommand.Parameters.AddWithValue("@empname", Trim(Combo1.Text))
            SQLconnect.Open()
            NameReader = NameCommand.ExecuteReader

            Do While NameReader.Read
                NumEmployees = 1
                ReDim EmployeeNames(NumEmployees - 1)
                EmployeeNames(0) = NameReader.Item("FullName")
            Loop
            'Close the SQLite reader
            NameReader.Close()
            'Close the SQLite connection
            SQLconnect.Close()
        End If
        'Clear all rows
        ClearGrid()

        If NumEmployees > 0 Then
            'Append columns
            With DataGridView1
                'Add as many columns as the record count
                .ColumnCount = NumEmployees
                For i = 0 To NumEmployees - 1
                    'Header text
                    DataGridView1.Columns(i).HeaderText = EmployeeNames(i)
                Next i
                'Add the rows i.e. the dates
                For RowIndex = 0 To d2.ToOADate - d1.ToOADate
                    .Rows.Add()
                    DateText = Date.FromOADate(d1.ToOADate + RowIndex)
                    'Fill
                    .Rows(RowIndex).HeaderCell.Value = DateText
                Next

                'Enable auto-sizing of the row-headers so that they are sized as per their contents
                .AutoResizeRowHeadersWidth(DataGridViewRowHeadersWidthSizeMode.AutoSizeToAllHeaders)
                ' Widths are sized to the employee names in the headers and to any cell contents.
                .AutoResizeColumns()

            End With
        End If
    End Sub
    Private Sub ClearGrid()
        ' Rows are removed only when the grid has some and the form is not loading.
        If DataGridView1.RowCount > 0 And Form22Loading = False Then
            DataGridView1.Rows.Clear()
        End If
    End Sub
End Class
