' Checks the typed employee number against the employee table, then finds or creates that
' employee's row for today in the time-clock table and writes the current time into the first
' empty slot. Each lookup runs right after its Open call, OpenEmployee and then OpenTimeClock, and
' every query here reads TableString, so those calls and queries must stay in that order. Button17
' closes this form and brings Form1 back.
Imports System.Data.SQLite

Partial Friend Class Form19
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' TimeClock: an employee types the employee number in Text1 and punches. The day's TimeClock
    ''' row of that employee (Date bound as today's midnight, as Form26 looks it up) gets the time
    ''' in its first empty slot, in1, out1, in2, out2, in3, out3 in turn, written as HH:MM:SS AM/PM
    ''' as Form26 and Form20 read it. A first punch of the day adds the row.
    ''' </summary>
    Private Sub Button17_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button17.Click
        ' Nudges the button down one pixel for a moment so it looks pressed, then returns to
        ' Form1.
        Button17.Top = Button17.Top + 1
        Call Pause(0.04)
        Button17.Top = Button17.Top - 1
        Me.Close()
        Form1.Show()
        Form1.Activate()
    End Sub

    Private Sub Form19_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load
        Call CenterForm(Me)
    End Sub

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        Dim Name As String = ""
        ' Stays "in1" when today has no row, so a first punch fills in1; a found row resets it to
        ' "" until an empty slot is seen.
        Dim Slot As String = "in1"
        Dim Found As Boolean = False
        Dim Slots() As String = {"in1", "out1", "in2", "out2", "in3", "out3"}
        Button1.Top = Button1.Top + 1
        Call Pause(0.04)
        Button1.Top = Button1.Top - 1

        Call OpenEmployee()
        Dim cn As New SQLiteConnection(SQLConnectionString)
        Dim cmd As New SQLiteCommand("SELECT * FROM " & TableString & " WHERE EmpNumber = @EmpNumber", cn)
        cmd.Parameters.AddWithValue("@EmpNumber", Trim(Text1.Text))
        cn.Open()
        Dim dr As SQLiteDataReader = cmd.ExecuteReader
        ' A matched row always yields at least the space between the names, so Name stays "" only
        ' when no employee matched.
        If dr.Read Then Name = dr("EmpFN").ToString & " " & dr("EmpLN").ToString
        dr.Close()
        cn.Close()
        If Name = "" Then
            MsgBox("No such employee number!", MsgBoxStyle.Critical, "Error")
            Text1.Focus()
            Exit Sub
        End If

        Call OpenTimeClock()
        cn = New SQLiteConnection(SQLConnectionString)
        cmd = New SQLiteCommand("SELECT * FROM " & TableString & " WHERE empnumber = @empnumber And Date = @date", cn)
        cmd.Parameters.AddWithValue("@empnumber", Trim(Text1.Text))
        ' Today carries no time part, so every punch of one day binds the same date value.
        cmd.Parameters.AddWithValue("@date", Today)
        cn.Open()
        dr = cmd.ExecuteReader
        If dr.Read Then
            Found = True
            Slot = ""
            ' Slots are tried in order; with in1 and out1 filled and in2 blank, Slot becomes
            ' "in2".
            For Each s As String In Slots
                If Trim(dr(s).ToString) = "" Then
                    Slot = s
                    Exit For
                End If
            Next
        End If
        dr.Close()
        ' Slot is "" only when a row was found and all six slots are filled.
        If Slot = "" Then
            cn.Close()
            MsgBox("All three in and out times of today are taken. Please ask a manager to correct the time clock table.", MsgBoxStyle.Critical, "Error")
            Exit Sub
        End If

        ' Invariant culture keeps the AM/PM marker in English on any system locale, e.g. "1:05:09
        ' PM".
        Dim PunchTime As String = Now.ToString("h:mm:ss tt", System.Globalization.CultureInfo.InvariantCulture)
        If Found Then
            ' Slot always comes from the Slots array, so only those six column names can be
            ' spliced into the SQL.
            cmd = New SQLiteCommand("UPDATE " & TableString & " SET " & Slot & " = @time WHERE empnumber = @empnumber And Date = @date", cn)
        Else
            cmd = New SQLiteCommand("INSERT INTO " & TableString & " (empnumber, Date, in1) VALUES (@empnumber, @date, @time)", cn)
        End If
        cmd.Parameters.AddWithValue("@time", PunchTime)
        cmd.Parameters.AddWithValue("@empnumber", Trim(Text1.Text))
        cmd.Parameters.AddWithValue("@date", Today)
        cmd.ExecuteNonQuery()
        cn.Close()

        ' The first two letters pick the word: "in2" gives IN, while "out1" gives "ou" and so OUT.
        Label2.Text = Name & IIf(Microsoft.VisualBasic.Left(Slot, 2) = "in", " punched IN at ", " punched OUT at ") & PunchTime
        Text1.Text = ""
        Text1.Focus()
    End Sub
End Class
