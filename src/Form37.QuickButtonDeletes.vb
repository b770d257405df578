Imports System.Data.SQLite

Partial Class Form37
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' PictureBox70, 74 and 78 pair with LblCom14, LblCom13 and LblCom12. Here the icon numbers
    ''' rise while the label numbers fall.
    ''' </summary>
    Friend WithEvents PictureBox70 As System.Windows.Forms.PictureBox
    Friend WithEvents PictureBox74 As System.Windows.Forms.PictureBox
    Friend WithEvents PictureBox78 As System.Windows.Forms.PictureBox
    Public WithEvents LblCom8 As System.Windows.Forms.Label
    Public WithEvents LblCom9 As System.Windows.Forms.Label
    Public WithEvents LblCom10 As System.Windows.Forms.Label
    Public WithEvents LblCom11 As System.Windows.Forms.Label
    Public WithEvents LblCom12 As System.Windows.Forms.Label
    Public WithEvents LblCom13 As System.Windows.Forms.Label
    Public WithEvents LblCom14 As System.Windows.Forms.Label
    ''' <summary>
    ''' PictureBox123, 127 and 131 pair with LblCom17, LblCom16 and LblCom15, again in opposite
    ''' directions.
    ''' </summary>
    Friend WithEvents PictureBox123 As System.Windows.Forms.PictureBox
    Friend WithEvents PictureBox127 As System.Windows.Forms.PictureBox
    Friend WithEvents PictureBox131 As System.Windows.Forms.PictureBox
    Public WithEvents LblCom15 As System.Windows.Forms.Label
    Public WithEvents LblCom16 As System.Windows.Forms.Label
    Public WithEvents LblCom17 As System.Windows.Forms.Label
    ''' <summary>
    ''' PictureBox82, 86, 90 and 94 pair with LblCom11, 10, 9 and 8, so a higher icon number reads a
    ''' lower label number.
    ''' </summary>
    Friend WithEvents PictureBox82 As System.Windows.Forms.PictureBox
    Friend WithEvents PictureBox86 As System.Windows.Forms.PictureBox

    ''' <summary>
    ''' Deletes the button named by LblCom3. Worked run: with rows at orders 1 to 5 and LblCom3
    ''' naming the row at order 2, that row is deleted and orders 3, 4 and 5 become 2, 3 and 4, so
    ''' the bar keeps a gapless sequence.
    ''' </summary>
    Private Sub PictureBox14_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PictureBox14.Click
        ' Moving Top down one pixel, waiting in pause(0.04) and moving it back gives a pressed
        ' look. The two adjustments cancel, so the icon always ends where it started.
        PictureBox14.Top = PictureBox14.Top + 1
        pause(0.04)
        PictureBox14.Top = PictureBox14.Top - 1

        Dim response As String
        ' Only the exact string "vbYes" lets the deletion go ahead. Any other return from msgboxYN
        ' leaves the table and the bar unchanged.
        response = msgboxYN("Are you sure you would like to DELETE the selected Button?", "Yes", "No", False)
        If response = "vbYes" Then

            Dim sCom As String
            ' The label is read at the moment of confirmation, so whatever text it holds then is
            ' the name that gets looked up.
            sCom = LblCom3.Text

            ' Holds 0 until a row is read. If no row has the trimmed name, the DELETE and UPDATE
            ' are skipped.
            Dim ButtonOrderToDel As Integer
            Dim found As Boolean = False

            ' Called before SQLConnectionString and TableString are read on the next lines, so
            ' whatever state it leaves is in place when the connection and command are built.
            OpenQuickButtons()
            Using connection As New SQLiteConnection(SQLConnectionString)
                ' The table name is joined into the SQL text because SQLite parameters can stand only
                ' for values, not for table names. The button name goes in through @ButtonName.
                Dim Command As New SQLiteCommand("SELECT * FROM " & TableString & " WHERE SubMenu = @SubMenu and ButtonName=@ButtonName", connection)
                Try
                    Command.Parameters.AddWithValue("@SubMenu", MainSubMenu)
                    ' Trim drops leading and trailing spaces from the label text, so padding in the label
                    ' does not stop a match on ButtonName.
                    Command.Parameters.AddWithValue("@ButtonName", Trim(sCom))
                    connection.Open()
                    Using reader As SQLiteDataReader = Command.ExecuteReader()

                        ' Exit While stops after the first row. If several rows share the name, only the
                        ' ButtonOrder of the first one returned is used.
                        While reader.Read()
                            ' The column value comes back as an Object and is converted to Integer implicitly
                            ' on assignment.
                            ButtonOrderToDel = reader("ButtonOrder")
                            found = True
                            Exit While
                        End While
                    End Using

                    If found Then
                        ' The DELETE must run before the UPDATE. When deleting order 2 from 1 to 5, shifting
                        ' first would move the row at 3 into slot 2, and the DELETE would then remove both
                        ' rows.
                        Command.Dispose()
                        Command = New SQLiteCommand("DELETE FROM " & TableString & " WHERE SubMenu = @SubMenu and ButtonOrder = @ButtonOrder", connection)
                        Command.Parameters.AddWithValue("@SubMenu", MainSubMenu)
                        Command.Parameters.AddWithValue("@ButtonOrder", ButtonOrderToDel)
                        ' No transaction is opened, so SQLite commits this DELETE on its own before the UPDATE
                        ' runs. If the UPDATE then fails, the row is already gone and the later orders keep
                        ' their old values.
                        Command.ExecuteNonQuery()

                        ' Every order strictly above the deleted one drops by one, so orders 1 to N become 1
                        ' to N-1. Rows below are untouched, and deleting the last button matches no rows here.
                        Command.Dispose()
                        Command = New SQLiteCommand("UPDATE " & TableString & " SET ButtonOrder = ButtonOrder-1 WHERE ButtonOrder > @ButtonOrder", connection)
                        Command.Parameters.AddWithValue("@ButtonOrder", ButtonOrderToDel)
                        Command.ExecuteNonQuery()
                    End If
                    ' The connection is closed only after the UPDATE, because the SELECT, DELETE and
                    ' UPDATE all reuse this one connection.
                    connection.Close()
                Finally
                    Command.Dispose()
                End Try
            End Using


            ' Runs after the connection is closed, so the redraw happens once the deleted row is
            ' gone and the remaining orders are already shifted.
            RefreshQuickButtons()
        End If
    End Sub

    ''' <summary>
    ''' Same sequence for the name in LblCom4. Example: with rows at orders 1, 2 and 3 and LblCom4
    ''' naming order 3, the row at 3 is deleted and the UPDATE finds nothing above 3, so no other
    ''' row changes.
    ''' </summary>
    Private Sub PictureBox18_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PictureBox18.Click
        PictureBox18.Top = PictureBox18.Top + 1
        pause(0.04)
        PictureBox18.Top = PictureBox18.Top - 1

        Dim response As String
        response = msgboxYN("Are you sure you would like to DELETE the selected Button?", "Yes", "No", False)
        If response = "vbYes" Then

            Dim sCom As String
            sCom = LblCom4.Text

            Dim ButtonOrderToDel As Integer

            OpenQuickButtons()
            Dim connection As New SQLiteConnection(SQLConnectionString)
            Dim Command As New SQLiteCommand("SELECT * FROM " & TableString & " WHERE SubMenu = @SubMenu and ButtonName=@ButtonName", connection)
            Command.Parameters.AddWithValue("@SubMenu", MainSubMenu)
            Command.Parameters.AddWithValue("@ButtonName", Trim(sCom))
            connection.Open()
            Dim reader As SQLiteDataReader = Command.ExecuteReader()

            While reader.Read()
                ' reader("ButtonOrder") finds the column by name, so the column order that SELECT
                ' * returns does not matter.
                ButtonOrderToDel = reader("ButtonOrder")
                Exit While
            End While
            reader.Close()

            If ButtonOrderToDel <> 0 Then
                Command = New SQLiteCommand("DELETE FROM " & TableString & " WHERE SubMenu = @SubMenu and ButtonOrder = @ButtonOrder", connection)
                Command.Parameters.AddWithValue("@SubMenu", MainSubMenu)
                Command.Parameters.AddWithValue("@ButtonOrder", ButtonOrderToDel)
                Command.ExecuteNonQuery()

                Command = New SQLiteCommand("UPDATE " & TableString & " SET ButtonOrder = ButtonOrder-1 WHERE ButtonOrder > @ButtonOrder", connection)
                Command.Parameters.AddWithValue("@ButtonOrder", ButtonOrderToDel)
                Command.ExecuteNonQuery()
            End If
            connection.Close()


            RefreshQuickButtons()
        End If
    End Sub

    ''' <summary>
    ''' Handles the icon paired with LblCom5. With orders 1 to 6 and the name at order 1, all five
    ''' remaining rows move down one to become 1 to 5, so the button that was second is now first.
    ''' </summary>
    Private Sub PictureBox22_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PictureBox22.Click
        PictureBox22.Top = PictureBox22.Top + 1
        pause(0.04)
        PictureBox22.Top = PictureBox22.Top - 1

        Dim response As String
        response = msgboxYN("Are you sure you would like to DELETE the selected Button?", "Yes", "No", False)
        If response = "vbYes" Then

            Dim sCom As String
            sCom = LblCom5.Text

            Dim ButtonOrderToDel As Integer

            OpenQuickButtons()
            Dim connection As New SQLiteConnection(SQLConnectionString)
            Dim Command As New SQLiteCommand("SELECT * FROM " & TableString & " WHERE SubMenu = @SubMenu and ButtonName=@ButtonName", connection)
            Command.Parameters.AddWithValue("@SubMenu", MainSubMenu)
            Command.Parameters.AddWithValue("@ButtonName", Trim(sCom))
            connection.Open()
            Dim reader As SQLiteDataReader = Command.ExecuteReader()

            While reader.Read()
                ' System.Data.SQLite returns integer columns as Int64. Converting to Integer here
                ' throws only for an order outside Integer's range.
                ButtonOrderToDel = reader("ButtonOrder")
                Exit While
            End While
            reader.Close()

            If ButtonOrderToDel <> 0 Then
                Command = New SQLiteCommand("DELETE FROM " & TableString & " WHERE SubMenu = @SubMenu and ButtonOrder = @ButtonOrder", connection)
                Command.Parameters.AddWithValue("@SubMenu", MainSubMenu)
                Command.Parameters.AddWithValue("@ButtonOrder", ButtonOrderToDel)
                Command.ExecuteNonQuery()

                Command = New SQLiteCommand("UPDATE " & TableString & " SET ButtonOrder = ButtonOrder-1 WHERE ButtonOrder > @ButtonOrder", connection)
                Command.Parameters.AddWithValue("@ButtonOrder", ButtonOrderToDel)
                Command.ExecuteNonQuery()
            End If
            connection.Close()


            RefreshQuickButtons()
        End If
    End Sub

    ''' <summary>
    ''' Deletes the button named in LblCom6. Because of the Trim, a label reading " Reports "
    ''' matches a row whose ButtonName is "Reports".
    ''' </summary>
    Private Sub PictureBox26_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PictureBox26.Click
        PictureBox26.Top = PictureBox26.Top + 1
        pause(0.04)
        PictureBox26.Top = PictureBox26.Top - 1

        Dim response As String
        response = msgboxYN("Are you sure you would like to DELETE the selected Button?", "Yes", "No", False)
        If response = "vbYes" Then

            Dim sCom As String
            sCom = LblCom6.Text

            Dim ButtonOrderToDel As Integer

            OpenQuickButtons()
            Dim connection As New SQLiteConnection(SQLConnectionString)
            Dim Command As New SQLiteCommand("SELECT * FROM " & TableString & " WHERE SubMenu = @SubMenu and ButtonName=@ButtonName", connection)
            ' The name is bound as a parameter value, so quotes or other SQL characters in a
            ' button name are compared literally rather than read as SQL.
            Command.Parameters.AddWithValue("@SubMenu", MainSubMenu)
            Command.Parameters.AddWithValue("@ButtonName", Trim(sCom))
            connection.Open()
            Dim reader As SQLiteDataReader = Command.ExecuteReader()

            While reader.Read()
                ButtonOrderToDel = reader("ButtonOrder")
                Exit While
            End While
            reader.Close()

            If ButtonOrderToDel <> 0 Then
                Command = New SQLiteCommand("DELETE FROM " & TableString & " WHERE SubMenu = @SubMenu and ButtonOrder = @ButtonOrder", connection)
                Command.Parameters.AddWithValue("@SubMenu", MainSubMenu)
                Command.Parameters.AddWithValue("@ButtonOrder", ButtonOrderToDel)
                Command.ExecuteNonQuery()

                Command = New SQLiteCommand("UPDATE " & TableString & " SET ButtonOrder = ButtonOrder-1 WHERE ButtonOrder > @ButtonOrder", connection)
                Command.Parameters.AddWithValue("@ButtonOrder", ButtonOrderToDel)
                Command.ExecuteNonQuery()
            End If
            connection.Close()


            RefreshQuickButtons()
        End If
    End Sub

    ''' <summary>
    ''' Deletes the button named in LblCom7, the last of the ascending group. The icon nudge happens
    ''' before the dialog, so the press still shows when the user answers No.
    ''' </summary>
    Private Sub PictureBox30_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PictureBox30.Click
        PictureBox30.Top = PictureBox30.Top + 1
        pause(0.04)
        PictureBox30.Top = PictureBox30.Top - 1

        Dim response As String
        response = msgboxYN("Are you sure you would like to DELETE the selected Button?", "Yes", "No", False)
        If response = "vbYes" Then

            Dim sCom As String
            sCom = LblCom7.Text

            Dim ButtonOrderToDel As Integer

            OpenQuickButtons()
            Dim connection As New SQLiteConnection(SQLConnectionString)
            Dim Command As New SQLiteCommand("SELECT * FROM " & TableString & " WHERE SubMenu = @SubMenu and ButtonName=@ButtonName", connection)
            Command.Parameters.AddWithValue("@SubMenu", MainSubMenu)
            Command.Parameters.AddWithValue("@ButtonName", Trim(sCom))
            connection.Open()
            Dim reader As SQLiteDataReader = Command.ExecuteReader()

            While reader.Read()
                ButtonOrderToDel = reader("ButtonOrder")
                Exit While
            End While
            reader.Close()

            If ButtonOrderToDel <> 0 Then
                Command = New SQLiteCommand("DELETE FROM " & TableString & " WHERE SubMenu = @SubMenu and ButtonOrder = @ButtonOrder", connection)
                Command.Parameters.AddWithValue("@SubMenu", MainSubMenu)
                Command.Parameters.AddWithValue("@ButtonOrder", ButtonOrderToDel)
                Command.ExecuteNonQuery()

                Command = New SQLiteCommand("UPDATE " & TableString & " SET ButtonOrder = ButtonOrder-1 WHERE ButtonOrder > @ButtonOrder", connection)
                Command.Parameters.AddWithValue("@ButtonOrder", ButtonOrderToDel)
                Command.ExecuteNonQuery()
            End If
            connection.Close()


            RefreshQuickButtons()
        End If
    End Sub

    ''' <summary>
    ''' PictureBox94 reads LblCom8, the lowest label in the reversed group of icons 82 to 94. The
    ''' lookup, delete and shift steps are unchanged.
    ''' </summary>
    Private Sub PictureBox94_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PictureBox94.Click
        PictureBox94.Top = PictureBox94.Top + 1
        pause(0.04)
        PictureBox94.Top = PictureBox94.Top - 1

        Dim response As String
        response = msgboxYN("Are you sure you would like to DELETE the selected Button?", "Yes", "No", False)
        If response = "vbYes" Then

            Dim sCom As String
            sCom = LblCom8.Text

            Dim ButtonOrderToDel As Integer

            OpenQuickButtons()
            Dim connection As New SQLiteConnection(SQLConnectionString)
            Dim Command As New SQLiteCommand("SELECT * FROM " & TableString & " WHERE SubMenu = @SubMenu and ButtonName=@ButtonName", connection)
            Command.Parameters.AddWithValue("@SubMenu", MainSubMenu)
            Command.Parameters.AddWithValue("@ButtonName", Trim(sCom))
            connection.Open()
            Dim reader As SQLiteDataReader = Command.ExecuteReader()

            While reader.Read()
                ButtonOrderToDel = reader("ButtonOrder")
                Exit While
            End While
            reader.Close()

            If ButtonOrderToDel <> 0 Then
                Command = New SQLiteCommand("DELETE FROM " & TableString & " WHERE SubMenu = @SubMenu and ButtonOrder = @ButtonOrder", connection)
                Command.Parameters.AddWithValue("@SubMenu", MainSubMenu)
                Command.Parameters.AddWithValue("@ButtonOrder", ButtonOrderToDel)
                Command.ExecuteNonQuery()

                Command = New SQLiteCommand("UPDATE " & TableString & " SET ButtonOrder = ButtonOrder-1 WHERE ButtonOrder > @ButtonOrder", connection)
                Command.Parameters.AddWithValue("@ButtonOrder", ButtonOrderToDel)
                Command.ExecuteNonQuery()
            End If
            connection.Close()


            RefreshQuickButtons()
        End If
    End Sub

    ''' <summary>
    ''' Deletes the button named in LblCom9. The shift closes only the gap it creates: with orders
    ''' 1, 2 and 4 and the name at order 2, the result is 1 and 3, and the earlier gap stays.
    ''' </summary>
    Private Sub PictureBox90_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PictureBox90.Click
        PictureBox90.Top = PictureBox90.Top + 1
        pause(0.04)
        PictureBox90.Top = PictureBox90.Top - 1

        Dim response As String
        response = msgboxYN("Are you sure you would like to DELETE the selected Button?", "Yes", "No", False)
        If response = "vbYes" Then

            Dim sCom As String
            sCom = LblCom9.Text

            Dim ButtonOrderToDel As Integer

            OpenQuickButtons()
            Dim connection As New SQLiteConnection(SQLConnectionString)
            Dim Command As New SQLiteCommand("SELECT * FROM " & TableString & " WHERE SubMenu = @SubMenu and ButtonName=@ButtonName", connection)
            Command.Parameters.AddWithValue("@SubMenu", MainSubMenu)
            Command.Parameters.AddWithValue("@ButtonName", Trim(sCom))
            connection.Open()
            Dim reader As SQLiteDataReader = Command.ExecuteReader()

            While reader.Read()
                ButtonOrderToDel = reader("ButtonOrder")
                Exit While
            End While
            reader.Close()

            If ButtonOrderToDel <> 0 Then
                Command = New SQLiteCommand("DELETE FROM " & TableString & " WHERE SubMenu = @SubMenu and ButtonOrder = @ButtonOrder", connection)
                Command.Parameters.AddWithValue("@SubMenu", MainSubMenu)
                Command.Parameters.AddWithValue("@ButtonOrder", ButtonOrderToDel)
                Command.ExecuteNonQuery()

                Command = New SQLiteCommand("UPDATE " & TableString & " SET ButtonOrder = ButtonOrder-1 WHERE ButtonOrder > @ButtonOrder", connection)
                Command.Parameters.AddWithValue("@ButtonOrder", ButtonOrderToDel)
                Command.ExecuteNonQuery()
            End If
            connection.Close()


            RefreshQuickButtons()
        End If
    End Sub

    ''' <summary>
    ''' Deletes the button named in LblCom10. Each click works from the current orders: after order
    ''' 2 is removed from 1 to 5, the row that was at 5 is at 4, and the next lookup reads 4.
    ''' </summary>
    Private Sub PictureBox86_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PictureBox86.Click
        PictureBox86.Top = PictureBox86.Top + 1
        pause(0.04)
        PictureBox86.Top = PictureBox86.Top - 1

        Dim response As String
        response = msgboxYN("Are you sure you would like to DELETE the selected Button?", "Yes", "No", False)
        If response = "vbYes" Then

            Dim sCom As String
            sCom = LblCom10.Text

            Dim ButtonOrderToDel As Integer

            OpenQuickButtons()
            Dim connection As New SQLiteConnection(SQLConnectionString)
            Dim Command As New SQLiteCommand("SELECT * FROM " & TableString & " WHERE SubMenu = @SubMenu and ButtonName=@ButtonName", connection)
            Command.Parameters.AddWithValue("@SubMenu", MainSubMenu)
            Command.Parameters.AddWithValue("@ButtonName", Trim(sCom))
            connection.Open()
            Dim reader As SQLiteDataReader = Command.ExecuteReader()

            While reader.Read()
                ButtonOrderToDel = reader("ButtonOrder")
                Exit While
            End While
            reader.Close()

            If ButtonOrderToDel <> 0 Then
                Command = New SQLiteCommand("DELETE FROM " & TableString & " WHERE SubMenu = @SubMenu and ButtonOrder = @ButtonOrder", connection)
                Command.Parameters.AddWithValue("@SubMenu", MainSubMenu)
                Command.Parameters.AddWithValue("@ButtonOrder", ButtonOrderToDel)
                Command.ExecuteNonQuery()

                Command = New SQLiteCommand("UPDATE " & TableString & " SET ButtonOrder = ButtonOrder-1 WHERE ButtonOrder > @ButtonOrder", connection)
                Command.Parameters.AddWithValue("@ButtonOrder", ButtonOrderToDel)
                Command.ExecuteNonQuery()
            End If
            connection.Close()


            RefreshQuickButtons()
        End If
    End Sub

    ''' <summary>
    ''' Deletes the button named in LblCom11. The row is found by ButtonName but deleted by
    ''' ButtonOrder within the sub-menu, so another sub-menu's row at that order stays.
    ''' </summary>
    Private Sub PictureBox82_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PictureBox82.Click
        PictureBox82.Top = PictureBox82.Top + 1
        pause(0.04)
        PictureBox82.Top = PictureBox82.Top - 1

        Dim response As String
        response = msgboxYN("Are you sure you would like to DELETE the selected Button?", "Yes", "No", False)
        If response = "vbYes" Then

            Dim sCom As String
            sCom = LblCom11.Text

            Dim ButtonOrderToDel As Integer

            OpenQuickButtons()
            Dim connection As New SQLiteConnection(SQLConnectionString)
            Dim Command As New SQLiteCommand("SELECT * FROM " & TableString & " WHERE SubMenu = @SubMenu and ButtonName=@ButtonName", connection)
            Command.Parameters.AddWithValue("@SubMenu", MainSubMenu)
            Command.Parameters.AddWithValue("@ButtonName", Trim(sCom))
            connection.Open()
            Dim reader As SQLiteDataReader = Command.ExecuteReader()

            While reader.Read()
                ButtonOrderToDel = reader("ButtonOrder")
                Exit While
            End While
            reader.Close()

            If ButtonOrderToDel <> 0 Then
                Command = New SQLiteCommand("DELETE FROM " & TableString & " WHERE SubMenu = @SubMenu and ButtonOrder = @ButtonOrder", connection)
                Command.Parameters.AddWithValue("@SubMenu", MainSubMenu)
                Command.Parameters.AddWithValue("@ButtonOrder", ButtonOrderToDel)
                Command.ExecuteNonQuery()

                Command = New SQLiteCommand("UPDATE " & TableString & " SET ButtonOrder = ButtonOrder-1 WHERE ButtonOrder > @ButtonOrder", connection)
                Command.Parameters.AddWithValue("@ButtonOrder", ButtonOrderToDel)
                Command.ExecuteNonQuery()
            End If
            connection.Close()


            RefreshQuickButtons()
        End If
    End Sub

    ''' <summary>
    ''' Deletes the button named in LblCom12. Each handler opens its own connection and closes it
    ''' before the redraw, so no connection is held between clicks.
    ''' </summary>
    Private Sub PictureBox78_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PictureBox78.Click
        PictureBox78.Top = PictureBox78.Top + 1
        pause(0.04)
        PictureBox78.Top = PictureBox78.Top - 1

        Dim response As String
        response = msgboxYN("Are you sure you would like to DELETE the selected Button?", "Yes", "No", False)
        If response = "vbYes" Then

            Dim sCom As String
            sCom = LblCom12.Text

            Dim ButtonOrderToDel As Integer

            OpenQuickButtons()
            Dim connection As New SQLiteConnection(SQLConnectionString)
            Dim Command As New SQLiteCommand("SELECT * FROM " & TableString & " WHERE SubMenu = @SubMenu and ButtonName=@ButtonName", connection)
            Command.Parameters.AddWithValue("@SubMenu", MainSubMenu)
            Command.Parameters.AddWithValue("@ButtonName", Trim(sCom))
            connection.Open()
            Dim reader As SQLiteDataReader = Command.ExecuteReader()

            While reader.Read()
                ButtonOrderToDel = reader("ButtonOrder")
                Exit While
            End While
            reader.Close()

            If ButtonOrderToDel <> 0 Then
                Command = New SQLiteCommand("DELETE FROM " & TableString & " WHERE SubMenu = @SubMenu and ButtonOrder = @ButtonOrder", connection)
                Command.Parameters.AddWithValue("@SubMenu", MainSubMenu)
                Command.Parameters.AddWithValue("@ButtonOrder", ButtonOrderToDel)
                Command.ExecuteNonQuery()

                Command = New SQLiteCommand("UPDATE " & TableString & " SET ButtonOrder = ButtonOrder-1 WHERE ButtonOrder > @ButtonOrder", connection)
                Command.Parameters.AddWithValue("@ButtonOrder", ButtonOrderToDel)
                Command.ExecuteNonQuery()
            End If
            connection.Close()


            RefreshQuickButtons()
        End If
    End Sub

    ''' <summary>
    ''' Deletes the button named in LblCom13. SELECT * reads the whole row, but only ButtonOrder is
    ''' taken from it.
    ''' </summary>
    Private Sub PictureBox74_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PictureBox74.Click
        PictureBox74.Top = PictureBox74.Top + 1
        pause(0.04)
        PictureBox74.Top = PictureBox74.Top - 1

        Dim response As String
        response = msgboxYN("Are you sure you would like to DELETE the selected Button?", "Yes", "No", False)
        If response = "vbYes" Then

            Dim sCom As String
            sCom = LblCom13.Text

            Dim ButtonOrderToDel As Integer

            OpenQuickButtons()
            Dim connection As New SQLiteConnection(SQLConnectionString)
            Dim Command As New SQLiteCommand("SELECT * FROM " & TableString & " WHERE SubMenu = @SubMenu and ButtonName=@ButtonName", connection)
            Command.Parameters.AddWithValue("@SubMenu", MainSubMenu)
            Command.Parameters.AddWithValue("@ButtonName", Trim(sCom))
            connection.Open()
            Dim reader As SQLiteDataReader = Command.ExecuteReader()

            While reader.Read()
                ButtonOrderToDel = reader("ButtonOrder")
                Exit While
            End While
            reader.Close()

            If ButtonOrderToDel <> 0 Then
                Command = New SQLiteCommand("DELETE FROM " & TableString & " WHERE SubMenu = @SubMenu and ButtonOrder = @ButtonOrder", connection)
                Command.Parameters.AddWithValue("@SubMenu", MainSubMenu)
                Command.Parameters.AddWithValue("@ButtonOrder", ButtonOrderToDel)
                Command.ExecuteNonQuery()

                Command = New SQLiteCommand("UPDATE " & TableString & " SET ButtonOrder = ButtonOrder-1 WHERE ButtonOrder > @ButtonOrder", connection)
                Command.Parameters.AddWithValue("@ButtonOrder", ButtonOrderToDel)
                Command.ExecuteNonQuery()
            End If
            connection.Close()


            RefreshQuickButtons()
        End If
    End Sub

    ''' <summary>
    ''' Deletes the button named in LblCom14. If it names order 10 among orders 1 to 12, orders 11
    ''' and 12 become 10 and 11, and rows 1 to 9 keep their places.
    ''' </summary>
    Private Sub PictureBox70_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PictureBox70.Click
        PictureBox70.Top = PictureBox70.Top + 1
        pause(0.04)
        PictureBox70.Top = PictureBox70.Top - 1

        Dim response As String
        response = msgboxYN("Are you sure you would like to DELETE the selected Button?", "Yes", "No", False)
        If response = "vbYes" Then

            Dim sCom As String
            sCom = LblCom14.Text

            Dim ButtonOrderToDel As Integer

            OpenQuickButtons()
            Dim connection As New SQLiteConnection(SQLConnectionString)
            Dim Command As New SQLiteCommand("SELECT * FROM " & TableString & " WHERE SubMenu = @SubMenu and ButtonName=@ButtonName", connection)
            Command.Parameters.AddWithValue("@SubMenu", MainSubMenu)
            Command.Parameters.AddWithValue("@ButtonName", Trim(sCom))
            connection.Open()
            Dim reader As SQLiteDataReader = Command.ExecuteReader()

            While reader.Read()
                ButtonOrderToDel = reader("ButtonOrder")
                Exit While
            End While
            reader.Close()

            If ButtonOrderToDel <> 0 Then
                Command = New SQLiteCommand("DELETE FROM " & TableString & " WHERE SubMenu = @SubMenu and ButtonOrder = @ButtonOrder", connection)
                Command.Parameters.AddWithValue("@SubMenu", MainSubMenu)
                Command.Parameters.AddWithValue("@ButtonOrder", ButtonOrderToDel)
                Command.ExecuteNonQuery()

                Command = New SQLiteCommand("UPDATE " & TableString & " SET ButtonOrder = ButtonOrder-1 WHERE ButtonOrder > @ButtonOrder", connection)
                Command.Parameters.AddWithValue("@ButtonOrder", ButtonOrderToDel)
                Command.ExecuteNonQuery()
            End If
            connection.Close()


            RefreshQuickButtons()
        End If
    End Sub

    ''' <summary>
    ''' Deletes the button named in LblCom15. Confirmation comes before any database work, so
    ''' declining also skips the OpenQuickButtons call and the redraw.
    ''' </summary>
    Private Sub PictureBox131_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PictureBox131.Click
        PictureBox131.Top = PictureBox131.Top + 1
        pause(0.04)
        PictureBox131.Top = PictureBox131.Top - 1

        Dim response As String
        response = msgboxYN("Are you sure you would like to DELETE the selected Button?", "Yes", "No", False)
        If response = "vbYes" Then

            Dim sCom As String
            sCom = LblCom15.Text

            Dim ButtonOrderToDel As Integer

            OpenQuickButtons()
            Dim connection As New SQLiteConnection(SQLConnectionString)
            Dim Command As New SQLiteCommand("SELECT * FROM " & TableString & " WHERE SubMenu = @SubMenu and ButtonName=@ButtonName", connection)
            Command.Parameters.AddWithValue("@SubMenu", MainSubMenu)
            Command.Parameters.AddWithValue("@ButtonName", Trim(sCom))
            connection.Open()
            Dim reader As SQLiteDataReader = Command.ExecuteReader()

            While reader.Read()
                ButtonOrderToDel = reader("ButtonOrder")
                Exit While
            End While
            reader.Close()

            If ButtonOrderToDel <> 0 Then
                Command = New SQLiteCommand("DELETE FROM " & TableString & " WHERE SubMenu = @SubMenu and ButtonOrder = @ButtonOrder", connection)
                Command.Parameters.AddWithValue("@SubMenu", MainSubMenu)
                Command.Parameters.AddWithValue("@ButtonOrder", ButtonOrderToDel)
                Command.ExecuteNonQuery()

                Command = New SQLiteCommand("UPDATE " & TableString & " SET ButtonOrder = ButtonOrder-1 WHERE ButtonOrder > @ButtonOrder", connection)
                Command.Parameters.AddWithValue("@ButtonOrder", ButtonOrderToDel)
                Command.ExecuteNonQuery()
            End If
            connection.Close()


            RefreshQuickButtons()
        End If
    End Sub

    ''' <summary>
    ''' Deletes the button named in LblCom16. With only two rows at orders 1 and 2 and the name at
    ''' order 1, the DELETE removes it and the UPDATE turns 2 into 1, leaving one button at order 1.
    ''' </summary>
    Private Sub PictureBox127_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PictureBox127.Click
        PictureBox127.Top = PictureBox127.Top + 1
        pause(0.04)
        PictureBox127.Top = PictureBox127.Top - 1

        Dim response As String
        response = msgboxYN("Are you sure you would like to DELETE the selected Button?", "Yes", "No", False)
        If response = "vbYes" Then

            Dim sCom As String
            sCom = LblCom16.Text

            Dim ButtonOrderToDel As Integer

            OpenQuickButtons()
            Dim connection As New SQLiteConnection(SQLConnectionString)
            Dim Command As New SQLiteCommand("SELECT * FROM " & TableString & " WHERE SubMenu = @SubMenu and ButtonName=@ButtonName", connection)
            Command.Parameters.AddWithValue("@SubMenu", MainSubMenu)
            Command.Parameters.AddWithValue("@ButtonName", Trim(sCom))
            connection.Open()
            Dim reader As SQLiteDataReader = Command.ExecuteReader()

            While reader.Read()
                ButtonOrderToDel = reader("ButtonOrder")
                Exit While
            End While
            reader.Close()

            If ButtonOrderToDel <> 0 Then
                Command = New SQLiteCommand("DELETE FROM " & TableString & " WHERE SubMenu = @SubMenu and ButtonOrder = @ButtonOrder", connection)
                Command.Parameters.AddWithValue("@SubMenu", MainSubMenu)
                Command.Parameters.AddWithValue("@ButtonOrder", ButtonOrderToDel)
                Command.ExecuteNonQuery()

                Command = New SQLiteCommand("UPDATE " & TableString & " SET ButtonOrder = ButtonOrder-1 WHERE ButtonOrder > @ButtonOrder", connection)
                Command.Parameters.AddWithValue("@ButtonOrder", ButtonOrderToDel)
                Command.ExecuteNonQuery()
            End If
            connection.Close()


            RefreshQuickButtons()
        End If
    End Sub

    ''' <summary>
    ''' Deletes the button named in LblCom17, the last of the fifteen handlers. If the table holds a
    ''' single row and it is the named one, the DELETE empties the table and the UPDATE matches
    ''' nothing, so the bar is redrawn with no rows.
    ''' </summary>
    Private Sub PictureBox123_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PictureBox123.Click
        PictureBox123.Top = PictureBox123.Top + 1
        pause(0.04)
        PictureBox123.Top = PictureBox123.Top - 1

        Dim response As String
        response = msgboxYN("Are you sure you would like to DELETE the selected Button?", "Yes", "No", False)
        If response = "vbYes" Then

            Dim sCom As String
            sCom = LblCom17.Text

            Dim ButtonOrderToDel As Integer

            OpenQuickButtons()
            Dim connection As New SQLiteConnection(SQLConnectionString)
            Dim Command As New SQLiteCommand("SELECT * FROM " & TableString & " WHERE SubMenu = @SubMenu and ButtonName=@ButtonName", connection)
            Command.Parameters.AddWithValue("@SubMenu", MainSubMenu)
            Command.Parameters.AddWithValue("@ButtonName", Trim(sCom))
            connection.Open()
            Dim reader As SQLiteDataReader = Command.ExecuteReader()

            While reader.Read()
                ButtonOrderToDel = reader("ButtonOrder")
                Exit While
            End While
            reader.Close()

            If ButtonOrderToDel <> 0 Then
                Command = New SQLiteCommand("DELETE FROM " & TableString & " WHERE SubMenu = @SubMenu and ButtonOrder = @ButtonOrder", connection)
                Command.Parameters.AddWithValue("@SubMenu", MainSubMenu)
                Command.Parameters.AddWithValue("@ButtonOrder", ButtonOrderToDel)
                Command.ExecuteNonQuery()

                Command = New SQLiteCommand("UPDATE " & TableString & " SET ButtonOrder = ButtonOrder-1 WHERE ButtonOrder > @ButtonOrder", connection)
                Command.Parameters.AddWithValue("@ButtonOrder", ButtonOrderToDel)
                Command.ExecuteNonQuery()
            End If
            connection.Close()


            RefreshQuickButtons()
        End If
    End Sub


End Class
