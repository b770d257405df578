Option Strict Off
Option Explicit On

Imports RM.Module1
Imports System.Windows.Forms
Imports System.Data.SQLite

''' <summary>
''' Lets a user correct one employee's in and out times for one day in the time-clock table. Edit
''' checks the date and employee number, reads the names from the employee table and the day's row
''' from the time-clock table, fills the six time boxes, and only then shows Update. Update checks
''' the filled boxes as a gapless, strictly rising sequence in HH:MM:SS AM/PM form. It then writes
''' all six slots back for that date and employee and runs Clear All, which hides Update again.
''' Clicking the date box opens a month calendar that writes the picked date back into it.
''' </summary>
Friend Class Form26

    ''' <summary>
    ''' Returns to the main menu. It nudges the button down one pixel and back around a Pause as a
    ''' pressed look, closes this form, then shows Form1 and brings it forward.
    ''' </summary>
    Private Sub Button20_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button20.Click
        Button20.Top = Button20.Top + 1
        Pause(0.04)
        Button20.Top = Button20.Top - 1
        Me.Close()
        Form1.Show()
        Form1.Activate()
    End Sub

    ''' <summary>
    ''' Validates the time boxes, then saves them over the existing row for the date in Text9 and
    ''' the employee number in Text1. The slots map as in1=Text3, out1=Text4, in2=Text5, out2=Text6,
    ''' in3=Text7, out3=Text8. Unless a format check exits early, a final message reports the
    ''' result, and success means only that the UPDATE changed at least one row.
    ''' </summary>
    Private Sub Button19_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Button19.Click
        ' Both flags start False. AllEntered gates the format check and the save, and dateproper
        ' is set only when the UPDATE touches a row.
        Dim AllEntered, dateproper As Boolean
        Dim tempdate, inone, outone, intwo, outtwo, inthree, outthree As Date

        Button19.Top = Button19.Top + 1
        Pause(0.04)
        Button19.Top = Button19.Top - 1

        'check if the combination of in times and out times are valid
        If Trim(Text8.Text) <> "" Then
            ' The cascade picks the last filled slot, starting from out3. Every earlier slot must
            ' then be filled, parse as a date and be later than the one before. Trim makes the
            ' single space the designer puts in Text4 to Text8 count as empty. Because the highest
            ' filled box chooses the branch, a gap such as in2 blank with out2 filled lands in the
            ' out2 branch and fails its fill check.
            If IsDate(Text8.Text) = True Then
                If Trim(Text7.Text) <> "" And Trim(Text6.Text) <> "" And Trim(Text5.Text) <> "" And Trim(Text4.Text) <> "" And Trim(Text3.Text) <> "" And IsDate(Text7.Text) = True And IsDate(Text6.Text) = True And IsDate(Text5.Text) = True And IsDate(Text4.Text) = True And IsDate(Text3.Text) = True Then
                    ' With Option Strict Off the text converts to Date. A time with no date part
                    ' gets the same default date, so comparisons are by time of day alone, and a
                    ' shift past midnight such as in 10:00:00 PM, out 2:00:00 AM fails the order
                    ' check.
                    inone = Text3.Text
                    outone = Text4.Text
                    intwo = Text5.Text
                    outtwo = Text6.Text
                    inthree = Text7.Text
                    outthree = Text8.Text

                    ' The order is strict, so equal neighbouring times fail. Example: 8:00:00 AM,
                    ' 12:00:00 PM, 12:30:00 PM, 5:00:00 PM, 6:00:00 PM, 9:00:00 PM passes.
                    If inone < outone And outone < intwo And intwo < outtwo And outtwo < inthree And inthree < outthree Then
                        AllEntered = True
                    Else
                        MsgBox("Make sure that all of the consecutive times are later than the previous time.", MsgBoxStyle.Critical, "Entry Error")
                    End If
                Else
                    MsgBox("Make sure the in1,out1,in2,out2 and in3 boxes are filled with a proper time!" + vbCrLf + "The proper time format is HH:MM:SS AM/PM", MsgBoxStyle.Critical, "Entry Error")
                End If
            Else
                MsgBox("Make sure the ""out3"" box is filled with a proper time!" + vbCrLf + "The proper time format is HH:MM:SS AM/PM", MsgBoxStyle.Critical, "Entry Error")
            End If
        ElseIf Trim(Text7.Text) <> "" Then
            ' Same pattern with in3 as the last filled slot, so five values are checked and out3
            ' stays blank.
            If IsDate(Text7.Text) = True Then
                If Trim(Text6.Text) <> "" And Trim(Text5.Text) <> "" And Trim(Text4.Text) <> "" And Trim(Text3.Text) <> "" And IsDate(Text6.Text) = True And IsDate(Text5.Text) = True And IsDate(Text4.Text) = True And IsDate(Text3.Text) = True Then
                    inone = Text3.Text
                    outone = Text4.Text
                    intwo = Text5.Text
                    outtwo = Text6.Text
                    inthree = Text7.Text
                    If inone < outone And outone < intwo And intwo < outtwo And outtwo < inthree Then
                        AllEntered = True
                    Else
                        MsgBox("Make sure that all of the consecutive times are later than the previous time.", MsgBoxStyle.Critical, "Entry Error")
                    End If
                Else
                    MsgBox("Make sure the in1,out1,in2 and out2 boxes are filled with a proper time!" + vbCrLf + "The proper time format is HH:MM:SS AM/PM", MsgBoxStyle.Critical, "Entry Error")
                End If
            Else
                MsgBox("Make sure the ""in3"" box is filled with a proper time!" + vbCrLf + "The proper time format is HH:MM:SS AM/PM", MsgBoxStyle.Critical, "Entry Error")
            End If
        ElseIf Trim(Text6.Text) <> "" Then
            If IsDate(Text6.Text) = True Then
                If Trim(Text5.Text) <> "" And Trim(Text4.Text) <> "" And Trim(Text3.Text) <> "" And IsDate(Text5.Text) = True And IsDate(Text4.Text) = True And IsDate(Text3.Text) = True Then
                    inone = Text3.Text
                    outone = Text4.Text
                    intwo = Text5.Text
                    outtwo = Text6.Text
                    If inone < outone And outone < intwo And intwo < outtwo Then
                        AllEntered = True
                    Else
                        MsgBox("Make sure that all of the consecutive times are later than the previous time.", MsgBoxStyle.Critical, "Entry Error")
                    End If
                Else
                    MsgBox("Make sure the in1,out1 and in2 boxes are filled with a proper time!" + vbCrLf + "The proper time format is HH:MM:SS AM/PM", MsgBoxStyle.Critical, "Entry Error")
                End If
            Else
                MsgBox("Make sure the ""out2"" box is filled with a proper time!" + vbCrLf + "The proper time format is HH:MM:SS AM/PM", MsgBoxStyle.Critical, "Entry Error")
            End If
        ElseIf Trim(Text5.Text) <> "" Then
            ' Example: in1 8:00:00 AM, out1 12:00:00 PM and in2 1:00:00 PM with the rest blank end
            ' here and pass, since 8:00 < 12:00 < 13:00 by time of day.
            If IsDate(Text5.Text) = True Then
                If Trim(Text4.Text) <> "" And Trim(Text3.Text) <> "" And IsDate(Text4.Text) = True And IsDate(Text3.Text) = True Then
                    inone = Text3.Text
                    outone = Text4.Text
                    intwo = Text5.Text
                    If inone < outone And outone < intwo Then
                        AllEntered = True
                    Else
                        MsgBox("Make sure that all of the consecutive times are later than the previous time.", MsgBoxStyle.Critical, "Entry Error")
                    End If
                Else
                    MsgBox("Make sure the in1 and out1 boxes are filled with a proper time!" + vbCrLf + "The proper time format is HH:MM:SS AM/PM", MsgBoxStyle.Critical, "Entry Error")
                End If
            Else
                MsgBox("Make sure the ""in2"" box is filled with a proper time!" + vbCrLf + "The proper time format is HH:MM:SS AM/PM", MsgBoxStyle.Critical, "Entry Error")
            End If
        ElseIf Trim(Text4.Text) <> "" Then
            If IsDate(Text4.Text) = True Then
                If Trim(Text3.Text) <> "" And IsDate(Text3.Text) = True Then
                    inone = Text3.Text
                    outone = Text4.Text

                    If inone < outone Then
                        AllEntered = True
                    Else
                        MsgBox("Make sure that all of the consecutive times are later than the previous time.", MsgBoxStyle.Critical, "Entry Error")
                    End If
                Else
                    MsgBox("Make sure the ""in1"" box is filled with a proper time!" + vbCrLf + "The proper time format is HH:MM:SS AM/PM", MsgBoxStyle.Critical, "Entry Error")
                End If
            Else
                MsgBox("Make sure the ""out1"" box is filled with a proper time!" + vbCrLf + "The proper time format is HH:MM:SS AM/PM", MsgBoxStyle.Critical, "Entry Error")
            End If
        Else
            ' Only in1 is filled, or every box is blank. A lone in1 needs no order check, but a
            ' fully blank form is refused here.
            If Trim(Text3.Text) <> "" And IsDate(Text3.Text) = True Then
                AllEntered = True
            Else
                MsgBox("Make sure the ""in1"" box is filled with a proper time!" + vbCrLf + "The proper time format is HH:MM:SS AM/PM", MsgBoxStyle.Critical, "Entry Error")
            End If
        End If

        ' IsDate also accepts forms such as 13:00 or 8 AM, so each filled box is matched against
        ' the stricter 12-hour pattern before anything is written.
        If AllEntered = True Then
            ' The pattern takes an hour from 1 to 12, with an optional leading zero for 1 to 9,
            ' then two-digit minutes and seconds from 00 to 59, one space, and AM or PM. (?i)
            ' makes the suffix case-insensitive, so 8:05:00 am matches, while 08:05 AM and
            ' 13:05:00 PM do not.
            Dim timeregexp As New System.Text.RegularExpressions.Regex("^(1[012]|[1-9]|0[1-9]):[0-5][0-9]:[0-5][0-9] (?i)(am|pm)")
            If Trim(Text3.Text) <> "" Then
                ' A failure exits at once, so neither the save nor the final result message
                ' happens.
                If timeregexp.IsMatch(Trim(Text3.Text)) = False Then
                    MsgBox("The entered time: " + Trim(Text3.Text) + ", is not a valid time format." + vbCrLf + _
                        "The required time format is HH:MM:SS AM/PM", MsgBoxStyle.Critical, "Invalid Time Format")
                    Exit Sub
                End If
            End If
            If Trim(Text4.Text) <> "" Then
                If timeregexp.IsMatch(Trim(Text4.Text)) = False Then
                    MsgBox("The entered time: " + Trim(Text4.Text) + ", is not a valid time format." + vbCrLf + _
                        "The required time format is HH:MM:SS AM/PM", MsgBoxStyle.Critical, "Invalid Time Format")
                    Exit Sub
                End If
            End If
            If Trim(Text5.Text) <> "" Then
                If timeregexp.IsMatch(Trim(Text5.Text)) = False Then
                    MsgBox("The entered time: " + Trim(Text5.Text) + ", is not a valid time format." + vbCrLf + _
                        "The required time format is HH:MM:SS AM/PM", MsgBoxStyle.Critical, "Invalid Time Format")
                    Exit Sub
                End If
            End If
            If Trim(Text6.Text) <> "" Then
                If timeregexp.IsMatch(Trim(Text6.Text)) = False Then
                    MsgBox("The entered time: " + Trim(Text6.Text) + ", is not a valid time format." + vbCrLf + _
                        "The required time format is HH:MM:SS AM/PM", MsgBoxStyle.Critical, "Invalid Time Format")
                    Exit Sub
                End If
            End If
            If Trim(Text7.Text) <> "" Then
                If timeregexp.IsMatch(Trim(Text7.Text)) = False Then
                    MsgBox("The entered time: " + Trim(Text7.Text) + ", is not a valid time format." + vbCrLf + _
                        "The required time format is HH:MM:SS AM/PM", MsgBoxStyle.Critical, "Invalid Time Format")
                    Exit Sub
                End If
            End If
            If Trim(Text8.Text) <> "" Then
                If timeregexp.IsMatch(Trim(Text8.Text)) = False Then
                    MsgBox("The entered time: " + Trim(Text8.Text) + ", is not a valid time format." + vbCrLf + _
                        "The required time format is HH:MM:SS AM/PM", MsgBoxStyle.Critical, "Invalid Time Format")
                    Exit Sub
                End If
            End If

            ' The save runs only when Text9 holds a date. Otherwise control falls through to the
            ' failure message.
            If IsDate(Text9.Text) = True Then
                tempdate = CDate(Text9.Text)

                ' OpenTimeClock is called before SQLConnectionString and TableString are read, the
                ' same order Edit uses for its lookups.
                OpenTimeClock()
                Dim SQLTimeClockConnection As New SQLiteConnection(SQLConnectionString)
                Dim SQLTimeClockCommand As SQLiteCommand
                Dim updateinone, updateoutone, updateintwo, updateouttwo, updateinthree, updateoutthree As String
                Dim updateresult As Integer
                SQLTimeClockConnection.Open()

                ' Each update value stays Nothing when its box is blank, so a blank slot is bound
                ' as Nothing for that column rather than keeping its old value.
                If Trim(Text3.Text) <> "" Then
                    updateinone = Trim(Text3.Text)
                End If

                If Trim(Text4.Text) <> "" Then
                    updateoutone = Trim(Text4.Text)
                End If

                If Trim(Text5.Text) <> "" Then
                    updateintwo = Trim(Text5.Text)
                End If

                If Trim(Text6.Text) <> "" Then
                    updateouttwo = Trim(Text6.Text)
                End If

                If Trim(Text7.Text) <> "" Then
                    updateinthree = Trim(Text7.Text)
                End If
                If Trim(Text8.Text) <> "" Then
                    updateoutthree = Trim(Text8.Text)
                End If

                ' Only the table name is concatenated; every value is bound as a parameter. The
                ' row is matched on the date and the trimmed employee number, bound the same way
                ' as in Edit's lookup, so it is the row Edit loaded as long as Text1 and Text9
                ' were not changed in between.
                SQLTimeClockCommand = New SQLiteCommand("UPDATE " + TableString + " SET in1 = @in1, out1 = @out1, in2 = @in2, out2 = @out2, in3 = @in3, out3 = @out3 WHERE [Date] = @Date And empnumber = @empnumber", SQLTimeClockConnection)

                SQLTimeClockCommand.Parameters.AddWithValue("@in1", updateinone)
                SQLTimeClockCommand.Parameters.AddWithValue("@out1", updateoutone)
                SQLTimeClockCommand.Parameters.AddWithValue("@in2", updateintwo)
                SQLTimeClockCommand.Parameters.AddWithValue("@out2", updateouttwo)
                SQLTimeClockCommand.Parameters.AddWithValue("@in3", updateinthree)
                SQLTimeClockCommand.Parameters.AddWithValue("@out3", updateoutthree)
                SQLTimeClockCommand.Parameters.AddWithValue("@Date", tempdate)
                SQLTimeClockCommand.Parameters.AddWithValue("@empnumber", Trim(Text1.Text))

                ' ExecuteNonQuery returns the number of changed rows. Zero means no row matched
                ' the date and employee number, which is reported as a failure.
                updateresult = SQLTimeClockCommand.ExecuteNonQuery()
                If updateresult > 0 Then
                    dateproper = True

                End If
                ' Clear All runs whether or not a row changed. It resets every box and hides
                ' Update, so any further change needs a new Edit.
                Button18_Click(Button18, New System.EventArgs())
                SQLTimeClockConnection.Close()
            End If
        End If

        ' This is also reached after a validation message, so a rejected entry shows its specific
        ' message followed by the general failure message.
        If dateproper = True Then
            MsgBox("Operation completed!", MsgBoxStyle.Information, "Information")
        Else
            MsgBox("Operation unsuccessful!", MsgBoxStyle.Critical, "Error")
        End If

    End Sub

    ''' <summary>
    ''' Clear All nudges the button, empties the employee and time boxes, resets the date to today
    ''' and hides Update until Edit finds an entry again.
    ''' </summary>
    Private Sub Button18_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Button18.Click

        Button18.Top = Button18.Top + 1
        Pause(0.04)
        Button18.Top = Button18.Top - 1

        Text1.Text = ""
        Text2.Text = ""
        Text3.Text = ""
        Text4.Text = ""
        Text5.Text = ""
        Text6.Text = ""
        Text7.Text = ""
        Text8.Text = ""
        ' Today converts to text in the current culture's short date form, which IsDate later
        ' reads back.
        Text9.Text = Today
        Text10.Text = ""
        Button19.Visible = False

    End Sub

    ''' <summary>
    ''' Edit validates the date and employee number, then looks up the employee table and then the
    ''' time-clock table, each on its own connection. Update is made visible only at the end of a
    ''' successful run, and the early exits do not hide it.
    ''' </summary>
    Private Sub Button17_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Button17.Click
        Dim tempdate As Date
        Dim employeefound, timeentryfound As Boolean
        Dim employeereader, timeclockreader As SQLiteDataReader
        Dim SQLEmployeesConnection As SQLiteConnection
        Dim SQLEmployeesCommand As SQLiteCommand
        Dim SQLTimeClockConnection As SQLiteConnection
        Dim SQLTimeClockCommand As SQLiteCommand

        Button17.Top = Button17.Top + 1
        Pause(0.04)
        Button17.Top = Button17.Top - 1
        employeefound = False
        ' A non-date in Text9 is cleared and focused. An empty employee number is checked only
        ' after the date passes.
        If IsDate(Text9.Text) = False Then
            MsgBox("Please enter a date here", vbCritical, "Error")
            Text9.Text = ""
            Text9.Focus()
            Exit Sub
        ElseIf Trim(Text1.Text) = "" Then
            MsgBox("Please enter an employee number!", vbCritical, "Error")
            Text1.Text = ""
            Text1.Focus()
            Exit Sub
        Else
            tempdate = CDate(Text9.Text)
            ' OpenEmployee is called before the connection string and table name are read for the
            ' employee query.
            OpenEmployee()
            SQLEmployeesConnection = New SQLiteConnection(SQLConnectionString)
            SQLEmployeesCommand = New SQLiteCommand("SELECT * FROM " + TableString + " WHERE empnumber = @empnumber", SQLEmployeesConnection)
            SQLEmployeesCommand.Parameters.AddWithValue("@empnumber", Trim(Text1.Text))
            SQLEmployeesConnection.Open()
            Try
                employeereader = SQLEmployeesCommand.ExecuteReader()
                ' Every matching row is read and the last one supplies the names. Any row at all marks
                ' the employee as found.
                While employeereader.Read()
                    Text2.Text = employeereader("empfn")
                    Text10.Text = employeereader("empln")
                    employeefound = True
                End While
            Finally
                If employeereader IsNot Nothing Then
                    employeereader.Close()
                End If
                SQLEmployeesConnection.Close()
            End Try

            ' Names shown by an earlier lookup stay on screen when this number is not found,
            ' because nothing clears them here.
            If employeefound = False Then
                MsgBox("No such employee number!", vbCritical, "Error")
                Exit Sub
            End If
            timeentryfound = False
            OpenTimeClock()
            SQLTimeClockConnection = New SQLiteConnection(SQLConnectionString)
            SQLTimeClockCommand = New SQLiteCommand("SELECT * FROM " + TableString + " WHERE empnumber = @empnumber And Date = @date", SQLTimeClockConnection)
            SQLTimeClockCommand.Parameters.AddWithValue("@empnumber", Trim(Text1.Text))
            SQLTimeClockCommand.Parameters.AddWithValue("@date", tempdate)
            SQLTimeClockConnection.Open()
            timeclockreader = SQLTimeClockCommand.ExecuteReader()
            Text3.Text = ""
            Text4.Text = ""
            Text5.Text = ""
            Text6.Text = ""
            Text7.Text = ""
            Text8.Text = ""
            ' The time boxes are emptied first and a time column is copied only when its text is
            ' non-empty, so a blank column leaves its box empty. When several
            ' rows share the same day, later rows overwrite earlier ones slot by slot.
            While timeclockreader.Read()
                timeentryfound = True
                If timeclockreader("in1").ToString <> "" Then
                    Text3.Text = timeclockreader("in1")
                End If
                If timeclockreader("out1").ToString <> "" Then
                    Text4.Text = timeclockreader("out1")
                End If
                If timeclockreader("in2").ToString <> "" Then
                    Text5.Text = timeclockreader("in2")
                End If
                If timeclockreader("out2").ToString <> "" Then
                    Text6.Text = timeclockreader("out2")
                End If
                If timeclockreader("in3").ToString <> "" Then
                    Text7.Text = timeclockreader("in3")
                End If
                If timeclockreader("out3").ToString <> "" Then
                    Text8.Text = timeclockreader("out3")
                End If
            End While
            ' Each reader is closed before its connection.
            timeclockreader.Close()
            SQLTimeClockConnection.Close()
            If timeentryfound = False Then
                MsgBox("No entry in the time clock for this date and employee number!", vbCritical, "Error")
                Exit Sub
            Else
                ' Update becomes usable only once a time-clock row for this employee and date has
                ' been loaded.
                Button19.Visible = True
            End If


        End If
    End Sub

    ''' <summary>
    ''' Calls CenterForm, defaults the date to today, and hides Update and the calendar until they
    ''' are needed.
    ''' </summary>
    Private Sub Form26_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load
        CenterForm(Me)
        Text9.Text = Today
        Button19.Visible = False
        MonthView1.Visible = False
        Button18.Focus()
    End Sub

    ''' <summary>
    ''' Has no Handles clause. When called, it runs the same lookup as Edit.
    ''' </summary>
    Private Sub Label21_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs)
        Button17_Click(Button17, New System.EventArgs())
    End Sub

    ''' <summary>
    ''' Writes the date part of the picked day into the date box as text, then hides the calendar.
    ''' </summary>
    Private Sub MonthView1_DateSelected(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DateRangeEventArgs) Handles MonthView1.DateSelected
        Text9.Text = MonthView1.SelectionStart.Date
        MonthView1.Visible = False
    End Sub
    ''' <summary>
    ''' Clicking the date box shows the calendar for picking a day.
    ''' </summary>
    Private Sub Text9_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Text9.Click
        MonthView1.Visible = True
    End Sub

    ''' <summary>
    ''' Hides the calendar when focus leaves the date box, except when focus moved into the calendar
    ''' itself, so a date can still be picked with it.
    ''' </summary>
    Private Sub Text9_Leave(ByVal sender As Object, ByVal e As EventArgs) Handles Text9.Leave
        If MonthView1.Focused() = False Then
            MonthView1.Visible = False
        End If
    End Sub
End Class
