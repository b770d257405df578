Imports System
Imports System.Data
Imports System.Data.SqlClient
Imports System.Data.SQLite

''' <summary>
''' Row1 holds the clicked grid row's index plus one, so 0 means no row is chosen; the Add and
''' Delete handlers reset it to 0 after they run. Name2 and Comment2 are the prompt texts, set in
''' Form63_Load.
''' </summary>
Friend Class Form63
    Inherits System.Windows.Forms.Form
    Dim Row1 As Int16
    Dim Name2 As String
    Dim Comment2 As String

    Private Sub Button19_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button19.Click
        ' The button drops one pixel, pauses for Pause(0.04) and springs back, giving a pressed
        ' look; the Add and Delete buttons do the same.
        Button19.Top = Button19.Top + 1
        Pause(0.04)
        Button19.Top = Button19.Top - 1

        ' The form closes before Form1 is shown and activated, so Form1 ends up in front.
        Me.Close()
        Form1.Show()
        Form1.Activate()

    End Sub

    Private Sub Button17_Click(sender As Object, e As EventArgs) Handles Button17.Click
        Dim Comments As String
        Dim Name As String
        Button17.Top = Button17.Top + 1
        Pause(0.04)
        Button17.Top = Button17.Top - 1
        ' CnclChck is shared state read after each prompt. If the name prompt is cancelled, the
        ' comments prompt never opens and Comments stays unassigned.
        Name = inputbox1(Name2, "")
        If CnclChck Then
            Name = "none"
        End If
        If Not (CnclChck) Then
            Comments = inputbox1(Comment2, "")
            If CnclChck Then
                Comments = "none"
            End If
        End If

        If CnclChck Then
            MsgBox("Operation Canceled!", MsgBoxStyle.Critical, "Operation Canceled!")
            ' The flag is cleared here so the next prompt starts uncancelled.
            CnclChck = False
        Else
            ' A blank or all-space name inserts nothing and shows no message.
            If Trim(Name) = "" Then
                'Do nothing
            Else
                OpenWaitList()
                Dim sqlconnection1 As New SQLiteConnection(SQLConnectionString)
                Dim command0 As New SQLiteCommand(SqlCommandString, sqlconnection1)
                sqlconnection1.Open()
                Dim comm1 As String
                If Trim(Comments) = "" Then
                    comm1 = "none"
                Else
                    comm1 = Comments
                End If
                Dim command1 As SQLiteCommand = New SQLiteCommand("INSERT INTO " & TableString & " (Comments,date1,time1,Name) VALUES (@Comments, @date1, @time1, @Name)", sqlconnection1)
                command1.Parameters.AddWithValue("@Comments", comm1)
                ' Today's short date string is turned back into a date, so only the calendar day
                ' is stored. TimeOfDay supplies the time of day separately; the Delete handler
                ' matches rows on this date and time pair.
                command1.Parameters.AddWithValue("@date1", CDate(Today.ToShortDateString))
                command1.Parameters.AddWithValue("@time1", TimeOfDay)
                command1.Parameters.AddWithValue("@Name", Name)
                command1.ExecuteNonQuery()
                sqlconnection1.Close()
                TableRefresh()
            End If
            Row1 = 0
        End If
    End Sub

    Private Sub Button18_Click(sender As Object, e As EventArgs) Handles Button18.Click
        Dim count8 As Int16
        Dim MSG As String
        Button18.Top = Button18.Top + 1
        Pause(0.04)
        Button18.Top = Button18.Top - 1
        MSG = "Select an item from the table to delete!"
        ' Row1 is 1-based. Clicking the third grid row sets Row1 to 3. The handler lowers it to 2,
        ' and two MoveNext calls from position 0 land on that third row.
        If Row1 > 0 Then
            Row1 = Row1 - 1
            OpenWaitList()
            Dim sqlconnection1 As New SQLiteConnection(SQLConnectionString)
            Dim command0 As New SQLiteCommand(SqlCommandString, sqlconnection1)
            sqlconnection1.Open()
            Dim reader As SQLiteDataReader
            reader = command0.ExecuteReader()
            Dim table As New DataTable(TableString)
            table.Load(reader)
            BindingSource1.DataSource = table
            Dim drv As DataRowView = BindingSource1.Current
            For count8 = 1 To Row1
                BindingSource1.MoveNext()
                drv = BindingSource1.Current
            Next count8
            Dim Date1 As String = drv.Row("date1")
            Dim Time1 As String = drv.Row("time1")
            ' Every row whose date and time both match the chosen row is deleted.
            Dim command1 As SQLiteCommand = New SQLiteCommand("DELETE FROM " & TableString & " WHERE Date1 = @Date1 and Time1 = @Time1", sqlconnection1)
            command1.Parameters.AddWithValue("@Date1", CDate(Date1))
            command1.Parameters.AddWithValue("@Time1", CDate(Time1))
            command1.ExecuteNonQuery()
            reader.Close()
            sqlconnection1.Close()
            TableRefresh()
        Else
            MsgBox(MSG, MsgBoxStyle.Critical, "Restaurant Maid")
        End If
        Row1 = 0
    End Sub


    Private Sub DataGridView1_CellClick(sender As Object, e As DataGridViewCellEventArgs) Handles DataGridView1.CellClick
        ' The condition needs RowCount above 1, so a grid holding only its empty new-entry row
        ' leaves Row1 unchanged.
        If DataGridView1.RowCount - 1 > 0 Then Row1 = If(DataGridView1.CurrentRow.IsNewRow, 0, DataGridView1.CurrentRow.Index + 1)
    End Sub

    Private Sub Form63_Load(eventSender As Object, eventArgs As EventArgs) Handles MyBase.Load
        CenterForm(Me)

        Name2 = "Name"
        Comment2 = "Comments"

        ' The grid loads first, and Row1 is set to 0 afterwards so that no row counts as chosen.
        TableRefresh()
        Row1 = 0

    End Sub

    Private Sub TableRefresh()
        ' TableRefresh sets the connection and query strings that the Delete handler reuses when
        ' it reloads the rows.
        SQLConnectionString = "Data Source=" & dbpath & ";Password=rm321"
        SqlCommandString = "select * from waitlist "
        Dim sqlconnection1 As New SQLiteConnection(SQLConnectionString)
        Dim command0 As New SQLiteCommand(SqlCommandString, sqlconnection1)
        sqlconnection1.Open()
        Dim reader As SQLiteDataReader
        reader = command0.ExecuteReader()
        Dim table As New DataTable(TableString)
        table.Load(reader)
        BindingSource1.DataSource = table
        DataGridView1.DataSource = BindingSource1

        reader.Close()
        sqlconnection1.Close()

        ' Columns 0 and 1 must be date1 and time1. Format "t" shows only the short time.
        DataGridView1.Columns(0).HeaderText = "Date"
        DataGridView1.Columns(1).HeaderText = "Time"
        DataGridView1.Columns(1).DefaultCellStyle.Format = "t"

        ' Clearing the selection keeps the grid in step with Row1 being 0, since nothing is chosen
        ' until a cell is clicked.
        DataGridView1.ClearSelection()

    End Sub


End Class
