Imports System.Data.SQLite
Partial Class Form37
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' PictureBox59 starts the rename of the sub-menu shown on Button24, and PictureBox62 starts
    ''' the delete of that same sub-menu.
    ''' </summary>
    Friend WithEvents PictureBox59 As System.Windows.Forms.PictureBox
    Friend WithEvents PictureBox62 As System.Windows.Forms.PictureBox
    ''' <summary>
    ''' PictureBox55 renames and PictureBox58 deletes the sub-menu whose name is the text of
    ''' Button23.
    ''' </summary>
    Friend WithEvents PictureBox55 As System.Windows.Forms.PictureBox
    Friend WithEvents PictureBox58 As System.Windows.Forms.PictureBox
    ''' <summary>
    ''' PictureBox51 renames and PictureBox54 deletes the sub-menu whose name is the text of
    ''' Button22.
    ''' </summary>
    Friend WithEvents PictureBox51 As System.Windows.Forms.PictureBox
    Friend WithEvents PictureBox54 As System.Windows.Forms.PictureBox
    ''' <summary>
    ''' PictureBox47, 43, 39, 35 and 31 only rename, and they read their names from Button21, 20,
    ''' 19, 18 and 17 in that order.
    ''' </summary>
    Friend WithEvents PictureBox47 As System.Windows.Forms.PictureBox
    Friend WithEvents PictureBox43 As System.Windows.Forms.PictureBox
    Friend WithEvents PictureBox39 As System.Windows.Forms.PictureBox
    Friend WithEvents PictureBox35 As System.Windows.Forms.PictureBox
    Friend WithEvents PictureBox31 As System.Windows.Forms.PictureBox

    ''' <summary>
    ''' Deletes the sub-menu shown on Button22 after a confirmation: it finds the sub-menu's
    ''' ButtonOrder, removes its row and its quick buttons, then closes the gap in the order.
    ''' </summary>
    Private Sub PictureBox54_Click(sender As System.Object, e As System.EventArgs) Handles PictureBox54.Click
        ' The image is nudged one pixel down, held for Pause and put back, so the click shows as a
        ' press before any dialog opens.
        PictureBox54.Top += 1
        Pause(0.04)
        PictureBox54.Top -= 1

        Dim SubMenuName As String
        Dim SubMenuOrder As Integer
        ' Only the exact string "vbYes" from msgboxYN goes on; any other answer ends the handler
        ' before anything is read or written.
        If Not msgboxYN("Are you sure you would like to DELETE the selected sub-menu and all of the buttons that potentially belong to it?", "Yes", "No", False) = "vbYes" Then
            Exit Sub
        End If
        ' The name is taken from the button before any other call, so all three statements use the
        ' name the user saw when confirming.
        SubMenuName = Button22.Text
        ' OpenQuickSubMenuButtons runs before TableString is read to build the queries below.
        OpenQuickSubMenuButtons()
        Dim cnn As SQLiteConnection
        cnn = New SQLiteConnection(SQLConnectionString)
        ' TableString is joined into the SQL text because a table name cannot be a parameter,
        ' while the button name is passed as a parameter, so quotes in it need no escaping.
        Dim SQLCommand1 As New SQLiteCommand("SELECT * FROM " & TableString & " WHERE ButtonName=@ButtonName", cnn)
        SQLCommand1.Parameters.AddWithValue("@ButtonName", Trim(SubMenuName))
        cnn.Open()
        Dim reader As SQLiteDataReader = SQLCommand1.ExecuteReader
        ' Only the first matching row is read, so if several rows shared the name, the ButtonOrder
        ' of the first one returned decides which row is removed.
        While reader.Read
            SubMenuOrder = reader("ButtonOrder")
            Exit While
        End While
        If reader.HasRows Then
            ' The row is removed by its position rather than its name, so whatever row holds
            ' SubMenuOrder is the one that goes.
            SQLCommand1 = New SQLiteCommand("DELETE FROM " & TableString & " WHERE ButtonOrder = @ButtonOrder", cnn)
            SQLCommand1.Parameters.AddWithValue("@ButtonOrder", SubMenuOrder)
            SQLCommand1.ExecuteNonQuery()
            SQLCommand1.Dispose()
            ' Quick buttons are matched on the untrimmed button text, unlike the trimmed name used in
            ' the lookup above.
            SQLCommand1 = New SQLiteCommand("DELETE FROM QuickButtons WHERE SubMenu = @SubMenu", cnn)
            SQLCommand1.Parameters.AddWithValue("@SubMenu", SubMenuName)
            SQLCommand1.ExecuteNonQuery()
            SQLCommand1.Dispose()
            ' Worked example: with sub-menus at ButtonOrder 1, 2, 3 and 4, deleting order 2 leaves
            ' 1, 3 and 4, and this update turns them into 1, 2 and 3, so the positions stay
            ' contiguous. It must run after the delete, because otherwise the row at SubMenuOrder+1
            ' would be shifted onto SubMenuOrder and the delete would remove it as well.
            SQLCommand1 = New SQLiteCommand("UPDATE " & TableString & " SET ButtonOrder = ButtonOrder-1 WHERE ButtonOrder > @ButtonOrder", cnn)
            SQLCommand1.Parameters.AddWithValue("@ButtonOrder", SubMenuOrder)
            SQLCommand1.ExecuteNonQuery()
            SQLCommand1.Dispose()
        End If
        ' The reader opened by the first query stays open across the writes and is closed only
        ' here, just before the connection.
        reader.Close()
        cnn.Close()
        ' RefreshSubMenuButtons is called only after the connection is closed, once every change
        ' has been written.
        RefreshSubMenuButtons()
    End Sub

    ''' <summary>
    ''' Runs the same delete sequence as PictureBox54_Click, applied to the sub-menu named on
    ''' Button23.
    ''' </summary>
    Private Sub PictureBox58_Click(sender As System.Object, e As System.EventArgs) Handles PictureBox58.Click
        PictureBox58.Top += 1
        Pause(0.04)
        PictureBox58.Top -= 1

        Dim SubMenuName As String
        Dim SubMenuOrder As Integer
        If Not msgboxYN("Are you sure you would like to DELETE the selected sub-menu and all of the buttons that potentially belong to it?", "Yes", "No", False) = "vbYes" Then
            Exit Sub
        End If
        ' Button23's text serves both as the ButtonName looked up (trimmed) and as the SubMenu
        ' whose quick buttons are deleted (as is).
        SubMenuName = Button23.Text
        OpenQuickSubMenuButtons()
        Dim cnn As SQLiteConnection
        cnn = New SQLiteConnection(SQLConnectionString)
        Dim SQLCommand1 As New SQLiteCommand("SELECT * FROM " & TableString & " WHERE ButtonName=@ButtonName", cnn)
        SQLCommand1.Parameters.AddWithValue("@ButtonName", Trim(SubMenuName))
        cnn.Open()
        Dim reader As SQLiteDataReader = SQLCommand1.ExecuteReader
        While reader.Read
            ' ButtonOrder is converted from the reader's value to Integer on assignment, and
            ' SubMenuOrder then drives both the delete and the renumbering.
            SubMenuOrder = reader("ButtonOrder")
            Exit While
        End While
        If reader.HasRows Then
            SQLCommand1 = New SQLiteCommand("DELETE FROM " & TableString & " WHERE ButtonOrder = @ButtonOrder", cnn)
            SQLCommand1.Parameters.AddWithValue("@ButtonOrder", SubMenuOrder)
            SQLCommand1.ExecuteNonQuery()
            SQLCommand1.Dispose()
            SQLCommand1 = New SQLiteCommand("DELETE FROM QuickButtons WHERE SubMenu = @SubMenu", cnn)
            SQLCommand1.Parameters.AddWithValue("@SubMenu", SubMenuName)
            SQLCommand1.ExecuteNonQuery()
            SQLCommand1.Dispose()
            ' Every sub-menu after the removed one moves up by one, and those before it keep their
            ' ButtonOrder.
            SQLCommand1 = New SQLiteCommand("UPDATE " & TableString & " SET ButtonOrder = ButtonOrder-1 WHERE ButtonOrder > @ButtonOrder", cnn)
            SQLCommand1.Parameters.AddWithValue("@ButtonOrder", SubMenuOrder)
            SQLCommand1.ExecuteNonQuery()
            SQLCommand1.Dispose()
        End If
        reader.Close()
        cnn.Close()
        RefreshSubMenuButtons()
    End Sub

    ''' <summary>
    ''' Delete handler for the sub-menu named on Button24, with the same order of confirm, lookup,
    ''' delete and renumber as the other two delete handlers.
    ''' </summary>
    Private Sub PictureBox62_Click(sender As System.Object, e As System.EventArgs) Handles PictureBox62.Click
        PictureBox62.Top += 1
        Pause(0.04)
        PictureBox62.Top -= 1

        Dim SubMenuName As String
        Dim SubMenuOrder As Integer
        ' A No answer leaves the database untouched, although the press effect above has already
        ' run either way.
        If Not msgboxYN("Are you sure you would like to DELETE the selected sub-menu and all of the buttons that potentially belong to it?", "Yes", "No", False) = "vbYes" Then
            Exit Sub
        End If
        SubMenuName = Button24.Text
        OpenQuickSubMenuButtons()
        Dim cnn As SQLiteConnection
        cnn = New SQLiteConnection(SQLConnectionString)
        Dim SQLCommand1 As New SQLiteCommand("SELECT * FROM " & TableString & " WHERE ButtonName=@ButtonName", cnn)
        SQLCommand1.Parameters.AddWithValue("@ButtonName", Trim(SubMenuName))
        cnn.Open()
        Dim reader As SQLiteDataReader = SQLCommand1.ExecuteReader
        While reader.Read
            SubMenuOrder = reader("ButtonOrder")
            Exit While
        End While
        If reader.HasRows Then
            ' Example: if Button24 shows a sub-menu stored at ButtonOrder 5 among 6 rows, the row at 5
            ' is deleted and the row at 6 becomes 5.
            SQLCommand1 = New SQLiteCommand("DELETE FROM " & TableString & " WHERE ButtonOrder = @ButtonOrder", cnn)
            SQLCommand1.Parameters.AddWithValue("@ButtonOrder", SubMenuOrder)
            SQLCommand1.ExecuteNonQuery()
            SQLCommand1.Dispose()
            ' Removing the quick buttons by SubMenu name keeps QuickButtons from holding rows for a
            ' sub-menu that no longer exists.
            SQLCommand1 = New SQLiteCommand("DELETE FROM QuickButtons WHERE SubMenu = @SubMenu", cnn)
            SQLCommand1.Parameters.AddWithValue("@SubMenu", SubMenuName)
            SQLCommand1.ExecuteNonQuery()
            SQLCommand1.Dispose()
            SQLCommand1 = New SQLiteCommand("UPDATE " & TableString & " SET ButtonOrder = ButtonOrder-1 WHERE ButtonOrder > @ButtonOrder", cnn)
            SQLCommand1.Parameters.AddWithValue("@ButtonOrder", SubMenuOrder)
            SQLCommand1.ExecuteNonQuery()
            SQLCommand1.Dispose()
        End If
        reader.Close()
        cnn.Close()
        RefreshSubMenuButtons()
    End Sub

    ''' <summary>
    ''' Renames the sub-menu shown on Button17: it asks for a new name and refuses it if any
    ''' sub-menu already has that name, ignoring case. Otherwise it renames the sub-menu row and
    ''' moves its quick buttons to the new name.
    ''' </summary>
    Private Sub PictureBox31_Click(sender As System.Object, e As System.EventArgs) Handles PictureBox31.Click
        PictureBox31.Top += 1
        Pause(0.04)
        PictureBox31.Top -= 1

        ' The old name is read from the button before the prompt, and both updates match on that
        ' name.
        Dim OldName As String = Button17.Text
        ' inputbox1 is given an empty default, so the prompt opens blank.
        Dim NewName As String = inputbox1("Enter the new name of the Sub-Menu:", "")
        ' CnclChck is checked right after inputbox1 returns and reset to False here, so a cancel
        ' is reported once and the next prompt starts from a cleared flag.
        If CnclChck = True Then
            MsgBox("Operation Canceled!", vbCritical, "Operation Canceled!")
            CnclChck = False
            Exit Sub
        End If
        OpenQuickSubMenuButtons()
        Dim cnn As SQLiteConnection
        cnn = New SQLiteConnection(SQLConnectionString)
        ' The duplicate check compares upper-cased names on both sides. Worked example: typing "
        ' menu a " becomes "MENU A" after UCase and Trim, which matches a stored "Menu A" through
        ' upper(), so the count is 1 and the rename is refused. SQLite's built-in upper() folds
        ' only ASCII letters.
        Dim SQLCommand1 As New SQLiteCommand("SELECT COUNT(*) FROM " & TableString & " WHERE upper(ButtonName)=@ButtonName", cnn)
        SQLCommand1.Parameters.AddWithValue("@ButtonName", Trim(UCase(NewName)))
        cnn.Open()
        ' ExecuteScalar returns COUNT(*) as an object, which is converted to Integer here, and
        ' zero means the new name is free.
        Dim NameCount As Integer = SQLCommand1.ExecuteScalar
        ' Because the current sub-menu also counts, renaming it to its own name, or to the same
        ' name in different case, is refused as a duplicate.
        If NameCount < 1 Then
            ' The stored name receives the trimmed input, while the old name is matched exactly as
            ' Button17 displays it.
            Dim SQLCommand2 As New SQLiteCommand("UPDATE " & TableString & " SET ButtonName = @NewButtonName WHERE ButtonName = @OldButtonName", cnn)
            SQLCommand2.Parameters.AddWithValue("@NewButtonName", Trim(NewName))
            SQLCommand2.Parameters.AddWithValue("@OldButtonName", OldName)
            Dim SQLCommand4 As New SQLiteCommand("UPDATE QuickButtons SET SubMenu = @NewButtonName WHERE SubMenu = @OldButtonName", cnn)
            SQLCommand4.Parameters.AddWithValue("@NewButtonName", Trim(NewName))
            SQLCommand4.Parameters.AddWithValue("@OldButtonName", OldName)
            ' Both updates run only after the duplicate check has passed, the sub-menu row first
            ' and then its quick buttons; the refused path writes nothing.
            SQLCommand2.ExecuteNonQuery()
            SQLCommand4.ExecuteNonQuery()
            SQLCommand2.Dispose()
            SQLCommand4.Dispose()
            RefreshSubMenuButtons()
        Else
            MsgBox("This sub-menu button name was already used." & vbNewLine & "A sub-menu button already exists with this name." & vbNewLine _
   & "In order to avoid duplicate errors and problems arising from duplicates, another button with the same name cannot be created.", vbCritical, "Error")
        End If
        ' The connection is closed on both the rename path and the refused path.
        cnn.Close()
    End Sub

    ''' <summary>
    ''' Rename handler for the sub-menu shown on Button18, with the same prompt, cancel check,
    ''' duplicate check and two updates as PictureBox31_Click.
    ''' </summary>
    Private Sub PictureBox35_Click(sender As System.Object, e As System.EventArgs) Handles PictureBox35.Click
        PictureBox35.Top += 1
        Pause(0.04)
        PictureBox35.Top -= 1

        Dim OldName As String = Button18.Text
        Dim NewName As String = inputbox1("Enter the new name of the Sub-Menu:", "")
        ' When the user cancels, no connection is opened and nothing is written; only the message
        ' is shown.
        If CnclChck = True Then
            MsgBox("Operation Canceled!", vbCritical, "Operation Canceled!")
            CnclChck = False
            Exit Sub
        End If
        OpenQuickSubMenuButtons()
        Dim cnn As SQLiteConnection
        cnn = New SQLiteConnection(SQLConnectionString)
        ' A name that is empty after Trim is checked like any other name and matches only a stored
        ' ButtonName that is itself empty.
        Dim SQLCommand1 As New SQLiteCommand("SELECT COUNT(*) FROM " & TableString & " WHERE upper(ButtonName)=@ButtonName", cnn)
        SQLCommand1.Parameters.AddWithValue("@ButtonName", Trim(UCase(NewName)))
        cnn.Open()
        Dim NameCount As Integer = SQLCommand1.ExecuteScalar
        If NameCount < 1 Then
            Dim SQLCommand2 As New SQLiteCommand("UPDATE " & TableString & " SET ButtonName = @NewButtonName WHERE ButtonName = @OldButtonName", cnn)
            SQLCommand2.Parameters.AddWithValue("@NewButtonName", Trim(NewName))
            SQLCommand2.Parameters.AddWithValue("@OldButtonName", OldName)
            ' SQLCommand4 moves the quick buttons to the new name, so they stay attached to the
            ' renamed sub-menu.
            Dim SQLCommand4 As New SQLiteCommand("UPDATE QuickButtons SET SubMenu = @NewButtonName WHERE SubMenu = @OldButtonName", cnn)
            SQLCommand4.Parameters.AddWithValue("@NewButtonName", Trim(NewName))
            SQLCommand4.Parameters.AddWithValue("@OldButtonName", OldName)
            SQLCommand2.ExecuteNonQuery()
            SQLCommand4.ExecuteNonQuery()
            SQLCommand2.Dispose()
            SQLCommand4.Dispose()
            RefreshSubMenuButtons()
        Else
            MsgBox("This sub-menu button name was already used." & vbNewLine & "A sub-menu button already exists with this name." & vbNewLine _
   & "In order to avoid duplicate errors and problems arising from duplicates, another button with the same name cannot be created.", vbCritical, "Error")
        End If
        cnn.Close()
    End Sub

    ''' <summary>
    ''' Renames the sub-menu named on Button19 in the same way as the other rename handlers.
    ''' </summary>
    Private Sub PictureBox39_Click(sender As System.Object, e As System.EventArgs) Handles PictureBox39.Click
        PictureBox39.Top += 1
        Pause(0.04)
        PictureBox39.Top -= 1

        Dim OldName As String = Button19.Text
        Dim NewName As String = inputbox1("Enter the new name of the Sub-Menu:", "")
        If CnclChck = True Then
            MsgBox("Operation Canceled!", vbCritical, "Operation Canceled!")
            CnclChck = False
            Exit Sub
        End If
        OpenQuickSubMenuButtons()
        Dim cnn As SQLiteConnection
        cnn = New SQLiteConnection(SQLConnectionString)
        Dim SQLCommand1 As New SQLiteCommand("SELECT COUNT(*) FROM " & TableString & " WHERE upper(ButtonName)=@ButtonName", cnn)
        SQLCommand1.Parameters.AddWithValue("@ButtonName", Trim(UCase(NewName)))
        cnn.Open()
        Dim NameCount As Integer = SQLCommand1.ExecuteScalar
        ' Example: with stored names "Tools" and "Reports", entering "tools" gives a count of 1
        ' and is refused, while entering "Tools2" gives 0 and goes ahead.
        If NameCount < 1 Then
            Dim SQLCommand2 As New SQLiteCommand("UPDATE " & TableString & " SET ButtonName = @NewButtonName WHERE ButtonName = @OldButtonName", cnn)
            SQLCommand2.Parameters.AddWithValue("@NewButtonName", Trim(NewName))
            SQLCommand2.Parameters.AddWithValue("@OldButtonName", OldName)
            Dim SQLCommand4 As New SQLiteCommand("UPDATE QuickButtons SET SubMenu = @NewButtonName WHERE SubMenu = @OldButtonName", cnn)
            SQLCommand4.Parameters.AddWithValue("@NewButtonName", Trim(NewName))
            SQLCommand4.Parameters.AddWithValue("@OldButtonName", OldName)
            SQLCommand2.ExecuteNonQuery()
            SQLCommand4.ExecuteNonQuery()
            SQLCommand2.Dispose()
            SQLCommand4.Dispose()
            ' RefreshSubMenuButtons runs only when the rename went through.
            RefreshSubMenuButtons()
        Else
            MsgBox("This sub-menu button name was already used." & vbNewLine & "A sub-menu button already exists with this name." & vbNewLine _
   & "In order to avoid duplicate errors and problems arising from duplicates, another button with the same name cannot be created.", vbCritical, "Error")
        End If
        cnn.Close()
    End Sub

    ''' <summary>
    ''' Rename handler for the sub-menu on Button20.
    ''' </summary>
    Private Sub PictureBox43_Click(sender As System.Object, e As System.EventArgs) Handles PictureBox43.Click
        PictureBox43.Top += 1
        Pause(0.04)
        PictureBox43.Top -= 1

        ' The old name must equal the stored ButtonName and SubMenu values exactly for the updates
        ' to change any row.
        Dim OldName As String = Button20.Text
        Dim NewName As String = inputbox1("Enter the new name of the Sub-Menu:", "")
        If CnclChck = True Then
            MsgBox("Operation Canceled!", vbCritical, "Operation Canceled!")
            CnclChck = False
            Exit Sub
        End If
        OpenQuickSubMenuButtons()
        Dim cnn As SQLiteConnection
        cnn = New SQLiteConnection(SQLConnectionString)
        Dim SQLCommand1 As New SQLiteCommand("SELECT COUNT(*) FROM " & TableString & " WHERE upper(ButtonName)=@ButtonName", cnn)
        SQLCommand1.Parameters.AddWithValue("@ButtonName", Trim(UCase(NewName)))
        cnn.Open()
        Dim NameCount As Integer = SQLCommand1.ExecuteScalar
        If NameCount < 1 Then
            Dim SQLCommand2 As New SQLiteCommand("UPDATE " & TableString & " SET ButtonName = @NewButtonName WHERE ButtonName = @OldButtonName", cnn)
            SQLCommand2.Parameters.AddWithValue("@NewButtonName", Trim(NewName))
            SQLCommand2.Parameters.AddWithValue("@OldButtonName", OldName)
            ' The quick buttons are matched on the same old name as the sub-menu row, so both
            ' tables switch to the new name together.
            Dim SQLCommand4 As New SQLiteCommand("UPDATE QuickButtons SET SubMenu = @NewButtonName WHERE SubMenu = @OldButtonName", cnn)
            SQLCommand4.Parameters.AddWithValue("@NewButtonName", Trim(NewName))
            SQLCommand4.Parameters.AddWithValue("@OldButtonName", OldName)
            SQLCommand2.ExecuteNonQuery()
            SQLCommand4.ExecuteNonQuery()
            SQLCommand2.Dispose()
            SQLCommand4.Dispose()
            RefreshSubMenuButtons()
        Else
            MsgBox("This sub-menu button name was already used." & vbNewLine & "A sub-menu button already exists with this name." & vbNewLine _
   & "In order to avoid duplicate errors and problems arising from duplicates, another button with the same name cannot be created.", vbCritical, "Error")
        End If
        cnn.Close()
    End Sub

    ''' <summary>
    ''' Rename handler for the sub-menu on Button21.
    ''' </summary>
    Private Sub PictureBox47_Click(sender As System.Object, e As System.EventArgs) Handles PictureBox47.Click
        PictureBox47.Top += 1
        Pause(0.04)
        PictureBox47.Top -= 1

        Dim OldName As String = Button21.Text
        Dim NewName As String = inputbox1("Enter the new name of the Sub-Menu:", "")
        ' The cancel flag is read before the database is opened, so a cancelled prompt opens no
        ' connection.
        If CnclChck = True Then
            MsgBox("Operation Canceled!", vbCritical, "Operation Canceled!")
            CnclChck = False
            Exit Sub
        End If
        OpenQuickSubMenuButtons()
        Dim cnn As SQLiteConnection
        cnn = New SQLiteConnection(SQLConnectionString)
        Dim SQLCommand1 As New SQLiteCommand("SELECT COUNT(*) FROM " & TableString & " WHERE upper(ButtonName)=@ButtonName", cnn)
        SQLCommand1.Parameters.AddWithValue("@ButtonName", Trim(UCase(NewName)))
        cnn.Open()
        Dim NameCount As Integer = SQLCommand1.ExecuteScalar
        If NameCount < 1 Then
            Dim SQLCommand2 As New SQLiteCommand("UPDATE " & TableString & " SET ButtonName = @NewButtonName WHERE ButtonName = @OldButtonName", cnn)
            SQLCommand2.Parameters.AddWithValue("@NewButtonName", Trim(NewName))
            SQLCommand2.Parameters.AddWithValue("@OldButtonName", OldName)
            Dim SQLCommand4 As New SQLiteCommand("UPDATE QuickButtons SET SubMenu = @NewButtonName WHERE SubMenu = @OldButtonName", cnn)
            SQLCommand4.Parameters.AddWithValue("@NewButtonName", Trim(NewName))
            SQLCommand4.Parameters.AddWithValue("@OldButtonName", OldName)
            SQLCommand2.ExecuteNonQuery()
            SQLCommand4.ExecuteNonQuery()
            SQLCommand2.Dispose()
            SQLCommand4.Dispose()
            RefreshSubMenuButtons()
        Else
            ' Shown when a stored sub-menu already has the name in any letter case, and nothing is
            ' changed.
            MsgBox("This sub-menu button name was already used." & vbNewLine & "A sub-menu button already exists with this name." & vbNewLine _
   & "In order to avoid duplicate errors and problems arising from duplicates, another button with the same name cannot be created.", vbCritical, "Error")
        End If
        cnn.Close()
    End Sub

    ''' <summary>
    ''' Renames the sub-menu on Button22, the same sub-menu that PictureBox54 deletes.
    ''' </summary>
    Private Sub PictureBox51_Click(sender As System.Object, e As System.EventArgs) Handles PictureBox51.Click
        PictureBox51.Top += 1
        Pause(0.04)
        PictureBox51.Top -= 1

        Dim OldName As String = Button22.Text
        Dim NewName As String = inputbox1("Enter the new name of the Sub-Menu:", "")
        If CnclChck = True Then
            MsgBox("Operation Canceled!", vbCritical, "Operation Canceled!")
            CnclChck = False
            Exit Sub
        End If
        ' As in every handler, OpenQuickSubMenuButtons is called before the queries that use
        ' TableString.
        OpenQuickSubMenuButtons()
        Dim cnn As SQLiteConnection
        cnn = New SQLiteConnection(SQLConnectionString)
        Dim SQLCommand1 As New SQLiteCommand("SELECT COUNT(*) FROM " & TableString & " WHERE upper(ButtonName)=@ButtonName", cnn)
        SQLCommand1.Parameters.AddWithValue("@ButtonName", Trim(UCase(NewName)))
        cnn.Open()
        Dim NameCount As Integer = SQLCommand1.ExecuteScalar
        If NameCount < 1 Then
            Dim SQLCommand2 As New SQLiteCommand("UPDATE " & TableString & " SET ButtonName = @NewButtonName WHERE ButtonName = @OldButtonName", cnn)
            SQLCommand2.Parameters.AddWithValue("@NewButtonName", Trim(NewName))
            SQLCommand2.Parameters.AddWithValue("@OldButtonName", OldName)
            Dim SQLCommand4 As New SQLiteCommand("UPDATE QuickButtons SET SubMenu = @NewButtonName WHERE SubMenu = @OldButtonName", cnn)
            SQLCommand4.Parameters.AddWithValue("@NewButtonName", Trim(NewName))
            SQLCommand4.Parameters.AddWithValue("@OldButtonName", OldName)
            SQLCommand2.ExecuteNonQuery()
            SQLCommand4.ExecuteNonQuery()
            SQLCommand2.Dispose()
            SQLCommand4.Dispose()
            RefreshSubMenuButtons()
        Else
            MsgBox("This sub-menu button name was already used." & vbNewLine & "A sub-menu button already exists with this name." & vbNewLine _
   & "In order to avoid duplicate errors and problems arising from duplicates, another button with the same name cannot be created.", vbCritical, "Error")
        End If
        cnn.Close()
    End Sub

    ''' <summary>
    ''' Renames the sub-menu on Button23, which PictureBox58 deletes.
    ''' </summary>
    Private Sub PictureBox55_Click(sender As System.Object, e As System.EventArgs) Handles PictureBox55.Click
        PictureBox55.Top += 1
        Pause(0.04)
        PictureBox55.Top -= 1

        Dim OldName As String = Button23.Text
        Dim NewName As String = inputbox1("Enter the new name of the Sub-Menu:", "")
        If CnclChck = True Then
            MsgBox("Operation Canceled!", vbCritical, "Operation Canceled!")
            CnclChck = False
            Exit Sub
        End If
        OpenQuickSubMenuButtons()
        Dim cnn As SQLiteConnection
        cnn = New SQLiteConnection(SQLConnectionString)
        Dim SQLCommand1 As New SQLiteCommand("SELECT COUNT(*) FROM " & TableString & " WHERE upper(ButtonName)=@ButtonName", cnn)
        SQLCommand1.Parameters.AddWithValue("@ButtonName", Trim(UCase(NewName)))
        cnn.Open()
        Dim NameCount As Integer = SQLCommand1.ExecuteScalar
        If NameCount < 1 Then
            Dim SQLCommand2 As New SQLiteCommand("UPDATE " & TableString & " SET ButtonName = @NewButtonName WHERE ButtonName = @OldButtonName", cnn)
            ' The new name is trimmed before it is stored, so leading and trailing spaces typed at
            ' the prompt are dropped.
            SQLCommand2.Parameters.AddWithValue("@NewButtonName", Trim(NewName))
            SQLCommand2.Parameters.AddWithValue("@OldButtonName", OldName)
            Dim SQLCommand4 As New SQLiteCommand("UPDATE QuickButtons SET SubMenu = @NewButtonName WHERE SubMenu = @OldButtonName", cnn)
            SQLCommand4.Parameters.AddWithValue("@NewButtonName", Trim(NewName))
            SQLCommand4.Parameters.AddWithValue("@OldButtonName", OldName)
            SQLCommand2.ExecuteNonQuery()
            SQLCommand4.ExecuteNonQuery()
            SQLCommand2.Dispose()
            SQLCommand4.Dispose()
            RefreshSubMenuButtons()
        Else
            MsgBox("This sub-menu button name was already used." & vbNewLine & "A sub-menu button already exists with this name." & vbNewLine _
   & "In order to avoid duplicate errors and problems arising from duplicates, another button with the same name cannot be created.", vbCritical, "Error")
        End If
        cnn.Close()
    End Sub

    ''' <summary>
    ''' Renames the sub-menu on Button24, which PictureBox62 deletes; this is the last of the eight
    ''' rename handlers.
    ''' </summary>
    Private Sub PictureBox59_Click(sender As System.Object, e As System.EventArgs) Handles PictureBox59.Click
        PictureBox59.Top += 1
        Pause(0.04)
        PictureBox59.Top -= 1

        Dim OldName As String = Button24.Text
        Dim NewName As String = inputbox1("Enter the new name of the Sub-Menu:", "")
        If CnclChck = True Then
            MsgBox("Operation Canceled!", vbCritical, "Operation Canceled!")
            CnclChck = False
            Exit Sub
        End If
        OpenQuickSubMenuButtons()
        Dim cnn As SQLiteConnection
        cnn = New SQLiteConnection(SQLConnectionString)
        Dim SQLCommand1 As New SQLiteCommand("SELECT COUNT(*) FROM " & TableString & " WHERE upper(ButtonName)=@ButtonName", cnn)
        SQLCommand1.Parameters.AddWithValue("@ButtonName", Trim(UCase(NewName)))
        cnn.Open()
        ' NameCount holds the number of sub-menus already using the name, ignoring case, and only 0
        ' lets the rename go ahead.
        Dim NameCount As Integer = SQLCommand1.ExecuteScalar
        If NameCount < 1 Then
            Dim SQLCommand2 As New SQLiteCommand("UPDATE " & TableString & " SET ButtonName = @NewButtonName WHERE ButtonName = @OldButtonName", cnn)
            SQLCommand2.Parameters.AddWithValue("@NewButtonName", Trim(NewName))
            SQLCommand2.Parameters.AddWithValue("@OldButtonName", OldName)
            Dim SQLCommand4 As New SQLiteCommand("UPDATE QuickButtons SET SubMenu = @NewButtonName WHERE SubMenu = @OldButtonName", cnn)
            SQLCommand4.Parameters.AddWithValue("@NewButtonName", Trim(NewName))
            SQLCommand4.Parameters.AddWithValue("@OldButtonName", OldName)
            ' The sub-menu row is renamed before its quick buttons, so both carry the new name by
            ' the time the handler finishes.
            SQLCommand2.ExecuteNonQuery()
            SQLCommand4.ExecuteNonQuery()
            SQLCommand2.Dispose()
            SQLCommand4.Dispose()
            RefreshSubMenuButtons()
        Else
            MsgBox("This sub-menu button name was already used." & vbNewLine & "A sub-menu button already exists with this name." & vbNewLine _
   & "In order to avoid duplicate errors and problems arising from duplicates, another button with the same name cannot be created.", vbCritical, "Error")
        End If
        cnn.Close()
    End Sub
End Class
