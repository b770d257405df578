Partial Class Form37
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Picture boxes 32, 36, 40, 44, 48, 52, 56 and 60 move down the sub-menu shown on Button17
    ''' through Button24, in that order, and picture boxes 34, 38, 42, 46 and 50 delete the sub-menu
    ''' shown on Button17 through Button21.
    ''' </summary>
    Friend WithEvents PictureBox60 As System.Windows.Forms.PictureBox
    Friend WithEvents PictureBox56 As System.Windows.Forms.PictureBox
    Friend WithEvents PictureBox52 As System.Windows.Forms.PictureBox
    Friend WithEvents PictureBox48 As System.Windows.Forms.PictureBox
    Friend WithEvents PictureBox50 As System.Windows.Forms.PictureBox
    Friend WithEvents PictureBox44 As System.Windows.Forms.PictureBox
    Friend WithEvents PictureBox46 As System.Windows.Forms.PictureBox
    Friend WithEvents PictureBox40 As System.Windows.Forms.PictureBox
    Friend WithEvents PictureBox42 As System.Windows.Forms.PictureBox
    Friend WithEvents PictureBox36 As System.Windows.Forms.PictureBox
    Friend WithEvents PictureBox38 As System.Windows.Forms.PictureBox
    Friend WithEvents PictureBox32 As System.Windows.Forms.PictureBox
    Friend WithEvents PictureBox34 As System.Windows.Forms.PictureBox

    ''' <summary>
    ''' Moves the sub-menu on Button17 down one place. It finds the row's ButtonOrder, swaps that
    ''' order with the row holding the next order through a temporary value of 0, then rebuilds the
    ''' buttons from the database.
    ''' </summary>
    Private Sub PictureBox32_Click(sender As System.Object, e As System.EventArgs) Handles PictureBox32.Click
        ' The picture box drops one pixel and returns after the Pause call, which gives a pressed
        ' look before any database work starts.
        PictureBox32.Top = PictureBox32.Top + 1
        Pause(0.04)
        PictureBox32.Top = PictureBox32.Top - 1

        ' The name is taken before the database is touched, so RefreshSubMenuButtons at the end
        ' can rewrite the button captions without affecting this lookup.
        Dim sSubMenuName As String : sSubMenuName = Button17.Text

        ' Called before any SQL is built from TableString or any connection is opened with
        ' SQLConnectionString, so whatever it does is in place for every statement below.
        OpenQuickSubMenuButtons()
        Dim databaseConnection As New SQLite.SQLiteConnection(SQLConnectionString)
        ' The table name is joined into the SQL text, but the button name goes in as a parameter,
        ' so quotes in a sub-menu name do not change the statement.
        Dim selectCommand As New SQLite.SQLiteCommand("SELECT * FROM " & TableString & " WHERE ButtonName=@ButtonName", databaseConnection)
        selectCommand.Parameters.AddWithValue("@ButtonName", Trim(sSubMenuName))
        databaseConnection.Open()
        Dim myReader As SQLite.SQLiteDataReader = selectCommand.ExecuteReader
        ' If no row matches the name, the loop never runs and the order stays at the Integer
        ' default of 0, which then drives the updates below.
        Dim iMenuItemOrder As Integer

        ' Only the first returned row is read. If several rows share the name, the first one
        ' decides which order is moved.
        While myReader.Read()
            iMenuItemOrder = CInt(myReader.Item("ButtonOrder"))
            Exit While
        End While

        Dim command As SQLite.SQLiteCommand
        Dim result As Integer
        'Need to update with a temp order number first as no two menu items can have the same orderid for the menu item onclick to work correctly
        'The same orders on the form causes the database manipulation and form manipulation to go out of sync...
        command = New SQLite.SQLiteCommand("UPDATE " & TableString & " SET ButtonOrder = @TempButtonOrder WHERE ButtonOrder = @CurrentButtonOrder", databaseConnection)

        ' The swap relies on no stored row already holding order 0, because the third update moves
        ' every row at 0 to the original order, including any row that was at 0 beforehand.
        command.Parameters.AddWithValue("@TempButtonOrder", 0)
        command.Parameters.AddWithValue("@CurrentButtonOrder", iMenuItemOrder + 1)
        ' The result is the number of rows that held order n+1. It is 0 when the sub-menu is
        ' already last, and then the If below is skipped and nothing changes.
        result = command.ExecuteNonQuery()

        If result > 0 Then
            ' Worked case with the sub-menu at order 3: the row at 4 has just moved to 0, this
            ' update moves the row at 3 to 4, and the next one moves the row at 0 to 3.
            command = New SQLite.SQLiteCommand("UPDATE " & TableString & " SET ButtonOrder = @NewButtonOrder WHERE ButtonOrder = @PreviousButtonOrder", databaseConnection)

            command.Parameters.AddWithValue("@NewButtonOrder", iMenuItemOrder + 1)
            command.Parameters.AddWithValue("@PreviousButtonOrder", iMenuItemOrder)
            command.ExecuteNonQuery()

            ' This last step has to run after the previous one. Done earlier, the parked row would
            ' share order 3 with the sub-menu that has not yet moved.
            command = New SQLite.SQLiteCommand("UPDATE " & TableString & " SET ButtonOrder = @NewButtonOrder WHERE ButtonOrder = @TempButtonOrder", databaseConnection)
            command.Parameters.AddWithValue("@NewButtonOrder", iMenuItemOrder)
            command.Parameters.AddWithValue("@TempButtonOrder", 0)
            command.ExecuteNonQuery()
        End If

        ' The reader stays open while the updates run on the same connection, and it is closed
        ' before the connection is closed.
        myReader.Close()
        databaseConnection.Close()

        ' The buttons are rebuilt only after all updates have run and the connection is closed, so
        ' they show the swapped order.
        RefreshSubMenuButtons()
    End Sub
    ''' <summary>
    ''' Same three-step swap as the Button17 handler, applied to the sub-menu shown on Button18.
    ''' </summary>
    Private Sub PictureBox36_Click(sender As System.Object, e As System.EventArgs) Handles PictureBox36.Click
        PictureBox36.Top = PictureBox36.Top + 1
        Pause(0.04)
        PictureBox36.Top = PictureBox36.Top - 1

        ' Button18's caption, trimmed in the query, picks which row's ButtonOrder is swapped with
        ' the next one.
        Dim sSubMenuName As String : sSubMenuName = Button18.Text

        OpenQuickSubMenuButtons()
        Dim databaseConnection As New SQLite.SQLiteConnection(SQLConnectionString)
        Dim selectCommand As New SQLite.SQLiteCommand("SELECT * FROM " & TableString & " WHERE ButtonName=@ButtonName", databaseConnection)
        selectCommand.Parameters.AddWithValue("@ButtonName", Trim(sSubMenuName))
        databaseConnection.Open()
        Dim myReader As SQLite.SQLiteDataReader = selectCommand.ExecuteReader
        Dim iMenuItemOrder As Integer

        ' Only the first matching row is used. With no match, the order used below is 0.
        While myReader.Read()
            iMenuItemOrder = CInt(myReader.Item("ButtonOrder"))
            Exit While
        End While

        Dim command As SQLite.SQLiteCommand
        Dim result As Integer
        'Need to update with a temp order number first as no two menu items can have the same orderid for the menu item onclick to work correctly
        'The same orders on the form causes the database manipulation and form manipulation to go out of sync...
        command = New SQLite.SQLiteCommand("UPDATE " & TableString & " SET ButtonOrder = @TempButtonOrder WHERE ButtonOrder = @CurrentButtonOrder", databaseConnection)

        command.Parameters.AddWithValue("@TempButtonOrder", 0)
        command.Parameters.AddWithValue("@CurrentButtonOrder", iMenuItemOrder + 1)
        ' Worked case with Button18's sub-menu at order 2: this parks the row at 3 on order 0 and
        ' reports 1 row, so the swap goes ahead.
        result = command.ExecuteNonQuery()

        ' When nothing held n+1, the sub-menu is last and keeps its place.
        If result > 0 Then
            command = New SQLite.SQLiteCommand("UPDATE " & TableString & " SET ButtonOrder = @NewButtonOrder WHERE ButtonOrder = @PreviousButtonOrder", databaseConnection)

            command.Parameters.AddWithValue("@NewButtonOrder", iMenuItemOrder + 1)
            command.Parameters.AddWithValue("@PreviousButtonOrder", iMenuItemOrder)
            command.ExecuteNonQuery()

            ' Restores the parked row to the freed order n, completing the exchange of the two
            ' orders.
            command = New SQLite.SQLiteCommand("UPDATE " & TableString & " SET ButtonOrder = @NewButtonOrder WHERE ButtonOrder = @TempButtonOrder", databaseConnection)
            command.Parameters.AddWithValue("@NewButtonOrder", iMenuItemOrder)
            command.Parameters.AddWithValue("@TempButtonOrder", 0)
            command.ExecuteNonQuery()
        End If

        myReader.Close()
        databaseConnection.Close()

        ' Redraws the buttons from the updated table.
        RefreshSubMenuButtons()
    End Sub

    ''' <summary>
    ''' Moves the sub-menu shown on Button19 down one place by the same temporary-order swap.
    ''' </summary>
    Private Sub PictureBox40_Click(sender As System.Object, e As System.EventArgs) Handles PictureBox40.Click
        PictureBox40.Top = PictureBox40.Top + 1
        Pause(0.04)
        PictureBox40.Top = PictureBox40.Top - 1

        Dim sSubMenuName As String : sSubMenuName = Button19.Text

        ' Runs before the connection and the table-name SQL are built, matching every other
        ' handler.
        OpenQuickSubMenuButtons()
        Dim databaseConnection As New SQLite.SQLiteConnection(SQLConnectionString)
        Dim selectCommand As New SQLite.SQLiteCommand("SELECT * FROM " & TableString & " WHERE ButtonName=@ButtonName", databaseConnection)
        selectCommand.Parameters.AddWithValue("@ButtonName", Trim(sSubMenuName))
        databaseConnection.Open()
        Dim myReader As SQLite.SQLiteDataReader = selectCommand.ExecuteReader
        Dim iMenuItemOrder As Integer

        ' The first row for the trimmed Button19 caption gives n. If none matches, n stays 0.
        While myReader.Read()
            iMenuItemOrder = CInt(myReader.Item("ButtonOrder"))
            Exit While
        End While

        Dim command As SQLite.SQLiteCommand
        Dim result As Integer
        'Need to update with a temp order number first as no two menu items can have the same orderid for the menu item onclick to work correctly
        'The same orders on the form causes the database manipulation and form manipulation to go out of sync...
        command = New SQLite.SQLiteCommand("UPDATE " & TableString & " SET ButtonOrder = @TempButtonOrder WHERE ButtonOrder = @CurrentButtonOrder", databaseConnection)

        command.Parameters.AddWithValue("@TempButtonOrder", 0)
        command.Parameters.AddWithValue("@CurrentButtonOrder", iMenuItemOrder + 1)
        ' Rows at n+1 are parked on 0 first, so no two rows share an order between the steps.
        result = command.ExecuteNonQuery()

        ' The second and third updates run only when a following item exists.
        If result > 0 Then
            command = New SQLite.SQLiteCommand("UPDATE " & TableString & " SET ButtonOrder = @NewButtonOrder WHERE ButtonOrder = @PreviousButtonOrder", databaseConnection)

            command.Parameters.AddWithValue("@NewButtonOrder", iMenuItemOrder + 1)
            command.Parameters.AddWithValue("@PreviousButtonOrder", iMenuItemOrder)
            ' Worked case with n equal to 5: the row at 5 moves to 6, and then the row parked at 0
            ' takes order 5.
            command.ExecuteNonQuery()

            command = New SQLite.SQLiteCommand("UPDATE " & TableString & " SET ButtonOrder = @NewButtonOrder WHERE ButtonOrder = @TempButtonOrder", databaseConnection)
            command.Parameters.AddWithValue("@NewButtonOrder", iMenuItemOrder)
            command.Parameters.AddWithValue("@TempButtonOrder", 0)
            command.ExecuteNonQuery()
        End If

        ' Both the reader and the connection are closed before the buttons are rebuilt.
        myReader.Close()
        databaseConnection.Close()

        RefreshSubMenuButtons()
    End Sub

    ''' <summary>
    ''' Moves the sub-menu shown on Button20 down one place by the same temporary-order swap.
    ''' </summary>
    Private Sub PictureBox44_Click(sender As System.Object, e As System.EventArgs) Handles PictureBox44.Click
        PictureBox44.Top = PictureBox44.Top + 1
        Pause(0.04)
        PictureBox44.Top = PictureBox44.Top - 1

        ' Button20's caption names the row. Surrounding spaces are removed only in the query
        ' parameter.
        Dim sSubMenuName As String : sSubMenuName = Button20.Text

        OpenQuickSubMenuButtons()
        Dim databaseConnection As New SQLite.SQLiteConnection(SQLConnectionString)
        Dim selectCommand As New SQLite.SQLiteCommand("SELECT * FROM " & TableString & " WHERE ButtonName=@ButtonName", databaseConnection)
        selectCommand.Parameters.AddWithValue("@ButtonName", Trim(sSubMenuName))
        databaseConnection.Open()
        Dim myReader As SQLite.SQLiteDataReader = selectCommand.ExecuteReader
        Dim iMenuItemOrder As Integer

        ' Reads one row at most. Later rows with the same name are ignored.
        While myReader.Read()
            iMenuItemOrder = CInt(myReader.Item("ButtonOrder"))
            Exit While
        End While

        Dim command As SQLite.SQLiteCommand
        Dim result As Integer
        'Need to update with a temp order number first as no two menu items can have the same orderid for the menu item onclick to work correctly
        'The same orders on the form causes the database manipulation and form manipulation to go out of sync...
        command = New SQLite.SQLiteCommand("UPDATE " & TableString & " SET ButtonOrder = @TempButtonOrder WHERE ButtonOrder = @CurrentButtonOrder", databaseConnection)

        command.Parameters.AddWithValue("@TempButtonOrder", 0)
        command.Parameters.AddWithValue("@CurrentButtonOrder", iMenuItemOrder + 1)
        ' Zero affected rows means the sub-menu is already at the bottom of the order.
        result = command.ExecuteNonQuery()

        If result > 0 Then
            command = New SQLite.SQLiteCommand("UPDATE " & TableString & " SET ButtonOrder = @NewButtonOrder WHERE ButtonOrder = @PreviousButtonOrder", databaseConnection)

            command.Parameters.AddWithValue("@NewButtonOrder", iMenuItemOrder + 1)
            command.Parameters.AddWithValue("@PreviousButtonOrder", iMenuItemOrder)
            ' Moves the selected sub-menu into the slot the following item just left.
            command.ExecuteNonQuery()

            command = New SQLite.SQLiteCommand("UPDATE " & TableString & " SET ButtonOrder = @NewButtonOrder WHERE ButtonOrder = @TempButtonOrder", databaseConnection)
            command.Parameters.AddWithValue("@NewButtonOrder", iMenuItemOrder)
            command.Parameters.AddWithValue("@TempButtonOrder", 0)
            ' The following item leaves temporary order 0 and takes the selected sub-menu's old
            ' order.
            command.ExecuteNonQuery()
        End If

        myReader.Close()
        databaseConnection.Close()

        ' The buttons are redrawn from the new order after the connection closes.
        RefreshSubMenuButtons()
    End Sub

    ''' <summary>
    ''' Moves the sub-menu shown on Button21 down one place by the same temporary-order swap.
    ''' </summary>
    Private Sub PictureBox48_Click(sender As System.Object, e As System.EventArgs) Handles PictureBox48.Click
        PictureBox48.Top = PictureBox48.Top + 1
        Pause(0.04)
        PictureBox48.Top = PictureBox48.Top - 1

        Dim sSubMenuName As String : sSubMenuName = Button21.Text

        ' Called before any SQL is built, as in the other handlers.
        OpenQuickSubMenuButtons()
        Dim databaseConnection As New SQLite.SQLiteConnection(SQLConnectionString)
        Dim selectCommand As New SQLite.SQLiteCommand("SELECT * FROM " & TableString & " WHERE ButtonName=@ButtonName", databaseConnection)
        selectCommand.Parameters.AddWithValue("@ButtonName", Trim(sSubMenuName))
        databaseConnection.Open()
        Dim myReader As SQLite.SQLiteDataReader = selectCommand.ExecuteReader
        Dim iMenuItemOrder As Integer

        ' The ButtonOrder of the first row named by Button21's trimmed caption is the order n
        ' being moved.
        While myReader.Read()
            iMenuItemOrder = CInt(myReader.Item("ButtonOrder"))
            Exit While
        End While

        Dim command As SQLite.SQLiteCommand
        Dim result As Integer
        'Need to update with a temp order number first as no two menu items can have the same orderid for the menu item onclick to work correctly
        'The same orders on the form causes the database manipulation and form manipulation to go out of sync...
        command = New SQLite.SQLiteCommand("UPDATE " & TableString & " SET ButtonOrder = @TempButtonOrder WHERE ButtonOrder = @CurrentButtonOrder", databaseConnection)

        command.Parameters.AddWithValue("@TempButtonOrder", 0)
        command.Parameters.AddWithValue("@CurrentButtonOrder", iMenuItemOrder + 1)
        ' Worked case with n equal to 1 and items at 1, 2 and 3: the row at 2 goes to 0, leaving
        ' orders 1 and 3 taken.
        result = command.ExecuteNonQuery()

        If result > 0 Then
            command = New SQLite.SQLiteCommand("UPDATE " & TableString & " SET ButtonOrder = @NewButtonOrder WHERE ButtonOrder = @PreviousButtonOrder", databaseConnection)

            command.Parameters.AddWithValue("@NewButtonOrder", iMenuItemOrder + 1)
            command.Parameters.AddWithValue("@PreviousButtonOrder", iMenuItemOrder)
            ' Continuing that case, the row at 1 moves to 2, so orders 0, 2 and 3 are taken.
            command.ExecuteNonQuery()

            command = New SQLite.SQLiteCommand("UPDATE " & TableString & " SET ButtonOrder = @NewButtonOrder WHERE ButtonOrder = @TempButtonOrder", databaseConnection)
            command.Parameters.AddWithValue("@NewButtonOrder", iMenuItemOrder)
            command.Parameters.AddWithValue("@TempButtonOrder", 0)
            ' Finishing that case, the row at 0 takes order 1, so the two items have exchanged
            ' places and the orders are 1, 2 and 3 again.
            command.ExecuteNonQuery()
        End If

        myReader.Close()
        databaseConnection.Close()

        ' Rebuilds the buttons so Button21 and the button below it show the new order.
        RefreshSubMenuButtons()
    End Sub

    ''' <summary>
    ''' Moves the sub-menu shown on Button22 down one place by the same temporary-order swap.
    ''' </summary>
    Private Sub PictureBox52_Click(sender As System.Object, e As System.EventArgs) Handles PictureBox52.Click
        PictureBox52.Top = PictureBox52.Top + 1
        Pause(0.04)
        PictureBox52.Top = PictureBox52.Top - 1

        ' The caption of Button22 picks the row to move.
        Dim sSubMenuName As String : sSubMenuName = Button22.Text

        OpenQuickSubMenuButtons()
        Dim databaseConnection As New SQLite.SQLiteConnection(SQLConnectionString)
        Dim selectCommand As New SQLite.SQLiteCommand("SELECT * FROM " & TableString & " WHERE ButtonName=@ButtonName", databaseConnection)
        selectCommand.Parameters.AddWithValue("@ButtonName", Trim(sSubMenuName))
        databaseConnection.Open()
        Dim myReader As SQLite.SQLiteDataReader = selectCommand.ExecuteReader
        Dim iMenuItemOrder As Integer

        ' With no match, n stays 0, so the updates below work on orders 0 and 1.
        While myReader.Read()
            iMenuItemOrder = CInt(myReader.Item("ButtonOrder"))
            Exit While
        End While

        Dim command As SQLite.SQLiteCommand
        Dim result As Integer
        'Need to update with a temp order number first as no two menu items can have the same orderid for the menu item onclick to work correctly
        'The same orders on the form causes the database manipulation and form manipulation to go out of sync...
        command = New SQLite.SQLiteCommand("UPDATE " & TableString & " SET ButtonOrder = @TempButtonOrder WHERE ButtonOrder = @CurrentButtonOrder", databaseConnection)

        command.Parameters.AddWithValue("@TempButtonOrder", 0)
        command.Parameters.AddWithValue("@CurrentButtonOrder", iMenuItemOrder + 1)
        ' Only an existing item at n+1 lets the swap proceed.
        result = command.ExecuteNonQuery()

        If result > 0 Then
            command = New SQLite.SQLiteCommand("UPDATE " & TableString & " SET ButtonOrder = @NewButtonOrder WHERE ButtonOrder = @PreviousButtonOrder", databaseConnection)

            command.Parameters.AddWithValue("@NewButtonOrder", iMenuItemOrder + 1)
            command.Parameters.AddWithValue("@PreviousButtonOrder", iMenuItemOrder)
            ' Runs only inside the If, after the next item has been parked on 0.
            command.ExecuteNonQuery()

            command = New SQLite.SQLiteCommand("UPDATE " & TableString & " SET ButtonOrder = @NewButtonOrder WHERE ButtonOrder = @TempButtonOrder", databaseConnection)
            command.Parameters.AddWithValue("@NewButtonOrder", iMenuItemOrder)
            command.Parameters.AddWithValue("@TempButtonOrder", 0)
            ' Order 0 is emptied again once this runs, so the next swap can reuse it as its
            ' temporary value.
            command.ExecuteNonQuery()
        End If

        myReader.Close()
        databaseConnection.Close()

        ' The button captions are refreshed from the table after the swap.
        RefreshSubMenuButtons()
    End Sub

    ''' <summary>
    ''' Moves the sub-menu shown on Button23 down one place by the same temporary-order swap.
    ''' </summary>
    Private Sub PictureBox56_Click(sender As System.Object, e As System.EventArgs) Handles PictureBox56.Click
        PictureBox56.Top = PictureBox56.Top + 1
        Pause(0.04)
        PictureBox56.Top = PictureBox56.Top - 1

        ' Button23's text, trimmed, is matched against ButtonName.
        Dim sSubMenuName As String : sSubMenuName = Button23.Text

        OpenQuickSubMenuButtons()
        Dim databaseConnection As New SQLite.SQLiteConnection(SQLConnectionString)
        Dim selectCommand As New SQLite.SQLiteCommand("SELECT * FROM " & TableString & " WHERE ButtonName=@ButtonName", databaseConnection)
        selectCommand.Parameters.AddWithValue("@ButtonName", Trim(sSubMenuName))
        databaseConnection.Open()
        Dim myReader As SQLite.SQLiteDataReader = selectCommand.ExecuteReader
        Dim iMenuItemOrder As Integer

        ' Exit While keeps the order from the first row that matches.
        While myReader.Read()
            iMenuItemOrder = CInt(myReader.Item("ButtonOrder"))
            Exit While
        End While

        Dim command As SQLite.SQLiteCommand
        Dim result As Integer
        'Need to update with a temp order number first as no two menu items can have the same orderid for the menu item onclick to work correctly
        'The same orders on the form causes the database manipulation and form manipulation to go out of sync...
        command = New SQLite.SQLiteCommand("UPDATE " & TableString & " SET ButtonOrder = @TempButtonOrder WHERE ButtonOrder = @CurrentButtonOrder", databaseConnection)

        command.Parameters.AddWithValue("@TempButtonOrder", 0)
        command.Parameters.AddWithValue("@CurrentButtonOrder", iMenuItemOrder + 1)
        ' Worked case with n equal to 7 and 7 as the highest order: no row holds 8, the result is
        ' 0, and the menu order is left unchanged.
        result = command.ExecuteNonQuery()

        If result > 0 Then
            command = New SQLite.SQLiteCommand("UPDATE " & TableString & " SET ButtonOrder = @NewButtonOrder WHERE ButtonOrder = @PreviousButtonOrder", databaseConnection)

            command.Parameters.AddWithValue("@NewButtonOrder", iMenuItemOrder + 1)
            command.Parameters.AddWithValue("@PreviousButtonOrder", iMenuItemOrder)
            ' Moves order n to n+1 while the original holder of n+1 waits at 0.
            command.ExecuteNonQuery()

            command = New SQLite.SQLiteCommand("UPDATE " & TableString & " SET ButtonOrder = @NewButtonOrder WHERE ButtonOrder = @TempButtonOrder", databaseConnection)
            command.Parameters.AddWithValue("@NewButtonOrder", iMenuItemOrder)
            command.Parameters.AddWithValue("@TempButtonOrder", 0)
            ' Puts the parked row on order n, the last of the three steps.
            command.ExecuteNonQuery()
        End If

        myReader.Close()
        databaseConnection.Close()

        ' Redraws the sub-menu buttons from the updated orders.
        RefreshSubMenuButtons()
    End Sub

    ''' <summary>
    ''' Moves the sub-menu shown on Button24, the last of these buttons, down one place by the same
    ''' temporary-order swap.
    ''' </summary>
    Private Sub PictureBox60_Click(sender As System.Object, e As System.EventArgs) Handles PictureBox60.Click
        PictureBox60.Top = PictureBox60.Top + 1
        Pause(0.04)
        PictureBox60.Top = PictureBox60.Top - 1

        ' Button24's caption picks the row. The swap still needs a row at the next order to exist
        ' in the table.
        Dim sSubMenuName As String : sSubMenuName = Button24.Text

        OpenQuickSubMenuButtons()
        Dim databaseConnection As New SQLite.SQLiteConnection(SQLConnectionString)
        Dim selectCommand As New SQLite.SQLiteCommand("SELECT * FROM " & TableString & " WHERE ButtonName=@ButtonName", databaseConnection)
        selectCommand.Parameters.AddWithValue("@ButtonName", Trim(sSubMenuName))
        databaseConnection.Open()
        Dim myReader As SQLite.SQLiteDataReader = selectCommand.ExecuteReader
        Dim iMenuItemOrder As Integer

        ' The first matching row gives n. A missing name leaves n at 0.
        While myReader.Read()
            iMenuItemOrder = CInt(myReader.Item("ButtonOrder"))
            Exit While
        End While

        Dim command As SQLite.SQLiteCommand
        Dim result As Integer
        'Need to update with a temp order number first as no two menu items can have the same orderid for the menu item onclick to work correctly
        'The same orders on the form causes the database manipulation and form manipulation to go out of sync...
        command = New SQLite.SQLiteCommand("UPDATE " & TableString & " SET ButtonOrder = @TempButtonOrder WHERE ButtonOrder = @CurrentButtonOrder", databaseConnection)

        command.Parameters.AddWithValue("@TempButtonOrder", 0)
        command.Parameters.AddWithValue("@CurrentButtonOrder", iMenuItemOrder + 1)
        ' Parks the row at n+1 on order 0 and counts it.
        result = command.ExecuteNonQuery()

        If result > 0 Then
            command = New SQLite.SQLiteCommand("UPDATE " & TableString & " SET ButtonOrder = @NewButtonOrder WHERE ButtonOrder = @PreviousButtonOrder", databaseConnection)

            command.Parameters.AddWithValue("@NewButtonOrder", iMenuItemOrder + 1)
            command.Parameters.AddWithValue("@PreviousButtonOrder", iMenuItemOrder)
            ' Runs only when the count above is greater than zero.
            command.ExecuteNonQuery()

            command = New SQLite.SQLiteCommand("UPDATE " & TableString & " SET ButtonOrder = @NewButtonOrder WHERE ButtonOrder = @TempButtonOrder", databaseConnection)
            command.Parameters.AddWithValue("@NewButtonOrder", iMenuItemOrder)
            command.Parameters.AddWithValue("@TempButtonOrder", 0)
            ' Closes the gap at n with the parked row.
            command.ExecuteNonQuery()
        End If

        myReader.Close()
        databaseConnection.Close()

        ' Rebuilds the buttons after the connection is closed.
        RefreshSubMenuButtons()
    End Sub

    ''' <summary>
    ''' Deletes the sub-menu shown on Button17 after a Yes answer. It removes every TableString row
    ''' at that sub-menu's order and every QuickButtons row tied to its name, then shifts the later
    ''' orders down by one so no gap is left.
    ''' </summary>
    Private Sub PictureBox34_Click(sender As System.Object, e As System.EventArgs) Handles PictureBox34.Click
        PictureBox34.Top = PictureBox34.Top + 1
        Pause(0.04)
        PictureBox34.Top = PictureBox34.Top - 1

        ' The same confirmation text is used by every delete handler.
        ' Nothing is read or changed unless msgboxYN returns the string "vbYes". Any other answer
        ' leaves the database as it was.
        If msgboxYN("Are you sure you would like to DELETE the selected sub-menu and all of the buttons that potentially belong to it?", "Yes", "No", False) = "vbYes" Then
            ' The name is read inside the If, so the caption is only used once the deletion is
            ' confirmed.
            Dim sSubMenuName As String : sSubMenuName = Button17.Text
            Dim iMenuItemOrder As Integer
            OpenQuickSubMenuButtons()
            Dim databaseConnection As New SQLite.SQLiteConnection(SQLConnectionString)
            Dim selectCommand As New SQLite.SQLiteCommand("SELECT * FROM " & TableString & " WHERE ButtonName=@ButtonName", databaseConnection)
            selectCommand.Parameters.AddWithValue("@ButtonName", Trim(sSubMenuName))
            databaseConnection.Open()
            Dim myReader As SQLite.SQLiteDataReader = selectCommand.ExecuteReader

            While myReader.Read()
                ' The order is read from the first row that matches the trimmed name. If no row
                ' matches, it stays 0.
                iMenuItemOrder = CInt(myReader.Item("ButtonOrder"))
                Exit While
            End While

            If myReader.HasRows Then
                ' Rows are deleted by ButtonOrder, not by name, so every row holding that order is
                ' removed.
                Dim deleteCommand As New SQLite.SQLiteCommand("DELETE FROM " & TableString & " WHERE ButtonOrder = @ButtonOrder", databaseConnection)
                deleteCommand.Parameters.AddWithValue("@ButtonOrder", iMenuItemOrder)
                deleteCommand.ExecuteNonQuery()
                deleteCommand.Dispose()

                ' QuickButtons rows are matched on the caption as shown, without Trim, unlike the
                ' lookup above.
                deleteCommand = New SQLite.SQLiteCommand("DELETE FROM QuickButtons WHERE SubMenu = @SubMenu", databaseConnection)
                deleteCommand.Parameters.AddWithValue("@SubMenu", sSubMenuName)
                deleteCommand.ExecuteNonQuery()
                deleteCommand.Dispose()

                ' Worked case with orders 1 to 5 and order 3 deleted: rows 4 and 5 become 3 and 4,
                ' giving 1, 2, 3 and 4 with no gap.
                Dim updateCommand As New SQLite.SQLiteCommand("UPDATE " & TableString & " SET ButtonOrder = ButtonOrder-1 WHERE ButtonOrder > @ButtonOrder", databaseConnection)
                updateCommand.Parameters.AddWithValue("@ButtonOrder", iMenuItemOrder)
                updateCommand.ExecuteNonQuery()
                updateCommand.Dispose()
            End If

            ' The reader opened by the lookup is closed only after the deletes and the shift have
            ' run.
            myReader.Close()
            databaseConnection.Close()

            ' Rebuilds the buttons so the deleted sub-menu disappears and the later ones move up.
            RefreshSubMenuButtons()
        End If
    End Sub

    ''' <summary>
    ''' Deletes the sub-menu shown on Button18 after confirmation, by the same delete-then-shift
    ''' sequence.
    ''' </summary>
    Private Sub PictureBox38_Click(sender As System.Object, e As System.EventArgs) Handles PictureBox38.Click
        PictureBox38.Top = PictureBox38.Top + 1
        Pause(0.04)
        PictureBox38.Top = PictureBox38.Top - 1

        ' Only the string "vbYes" leads to deletion.
        If msgboxYN("Are you sure you would like to DELETE the selected sub-menu and all of the buttons that potentially belong to it?", "Yes", "No", False) = "vbYes" Then
            ' Button18's caption names both the TableString row and the QuickButtons rows to
            ' delete.
            Dim sSubMenuName As String : sSubMenuName = Button18.Text
            Dim iMenuItemOrder As Integer
            OpenQuickSubMenuButtons()
            Dim databaseConnection As New SQLite.SQLiteConnection(SQLConnectionString)
            Dim selectCommand As New SQLite.SQLiteCommand("SELECT * FROM " & TableString & " WHERE ButtonName=@ButtonName", databaseConnection)
            selectCommand.Parameters.AddWithValue("@ButtonName", Trim(sSubMenuName))
            databaseConnection.Open()
            Dim myReader As SQLite.SQLiteDataReader = selectCommand.ExecuteReader

            While myReader.Read()
                ' The first matching row's order is the one deleted and closed up.
                iMenuItemOrder = CInt(myReader.Item("ButtonOrder"))
                Exit While
            End While

            If myReader.HasRows Then
                Dim deleteCommand As New SQLite.SQLiteCommand("DELETE FROM " & TableString & " WHERE ButtonOrder = @ButtonOrder", databaseConnection)
                deleteCommand.Parameters.AddWithValue("@ButtonOrder", iMenuItemOrder)
                ' Deletes every row at that order.
                deleteCommand.ExecuteNonQuery()
                deleteCommand.Dispose()

                deleteCommand = New SQLite.SQLiteCommand("DELETE FROM QuickButtons WHERE SubMenu = @SubMenu", databaseConnection)
                deleteCommand.Parameters.AddWithValue("@SubMenu", sSubMenuName)
                ' Removes the buttons whose SubMenu equals the untrimmed caption.
                deleteCommand.ExecuteNonQuery()
                deleteCommand.Dispose()

                Dim updateCommand As New SQLite.SQLiteCommand("UPDATE " & TableString & " SET ButtonOrder = ButtonOrder-1 WHERE ButtonOrder > @ButtonOrder", databaseConnection)
                updateCommand.Parameters.AddWithValue("@ButtonOrder", iMenuItemOrder)
                ' Worked case with order 2 deleted out of 1 to 4: rows 3 and 4 become 2 and 3.
                updateCommand.ExecuteNonQuery()
                updateCommand.Dispose()
            End If

            myReader.Close()
            databaseConnection.Close()

            ' Redraws the buttons once the connection is closed.
            RefreshSubMenuButtons()
        End If
    End Sub

    ''' <summary>
    ''' Deletes the sub-menu shown on Button19 after confirmation, by the same sequence.
    ''' </summary>
    Private Sub PictureBox42_Click(sender As System.Object, e As System.EventArgs) Handles PictureBox42.Click
        PictureBox42.Top = PictureBox42.Top + 1
        Pause(0.04)
        PictureBox42.Top = PictureBox42.Top - 1

        If msgboxYN("Are you sure you would like to DELETE the selected sub-menu and all of the buttons that potentially belong to it?", "Yes", "No", False) = "vbYes" Then
            ' Button19's caption is read only after the Yes answer.
            Dim sSubMenuName As String : sSubMenuName = Button19.Text
            Dim iMenuItemOrder As Integer
            OpenQuickSubMenuButtons()
            Dim databaseConnection As New SQLite.SQLiteConnection(SQLConnectionString)
            Dim selectCommand As New SQLite.SQLiteCommand("SELECT * FROM " & TableString & " WHERE ButtonName=@ButtonName", databaseConnection)
            selectCommand.Parameters.AddWithValue("@ButtonName", Trim(sSubMenuName))
            databaseConnection.Open()
            Dim myReader As SQLite.SQLiteDataReader = selectCommand.ExecuteReader

            While myReader.Read()
                ' If no row has the trimmed name, the order stays 0 and nothing below is deleted
                ' or shifted.
                iMenuItemOrder = CInt(myReader.Item("ButtonOrder"))
                Exit While
            End While

            If myReader.HasRows Then
                Dim deleteCommand As New SQLite.SQLiteCommand("DELETE FROM " & TableString & " WHERE ButtonOrder = @ButtonOrder", databaseConnection)
                deleteCommand.Parameters.AddWithValue("@ButtonOrder", iMenuItemOrder)
                ' Removes the TableString rows at the found order.
                deleteCommand.ExecuteNonQuery()
                deleteCommand.Dispose()

                deleteCommand = New SQLite.SQLiteCommand("DELETE FROM QuickButtons WHERE SubMenu = @SubMenu", databaseConnection)
                deleteCommand.Parameters.AddWithValue("@SubMenu", sSubMenuName)
                ' Then the buttons filed under that sub-menu name.
                deleteCommand.ExecuteNonQuery()
                deleteCommand.Dispose()

                Dim updateCommand As New SQLite.SQLiteCommand("UPDATE " & TableString & " SET ButtonOrder = ButtonOrder-1 WHERE ButtonOrder > @ButtonOrder", databaseConnection)
                updateCommand.Parameters.AddWithValue("@ButtonOrder", iMenuItemOrder)
                ' The shift must come after the delete. Run first, it would move the next item onto
                ' the order about to be deleted.
                updateCommand.ExecuteNonQuery()
                updateCommand.Dispose()
            End If

            myReader.Close()
            databaseConnection.Close()

            ' Rebuilds the buttons from the closed-up order.
            RefreshSubMenuButtons()
        End If
    End Sub

    ''' <summary>
    ''' Deletes the sub-menu shown on Button20 after confirmation, by the same sequence.
    ''' </summary>
    Private Sub PictureBox46_Click(sender As System.Object, e As System.EventArgs) Handles PictureBox46.Click
        PictureBox46.Top = PictureBox46.Top + 1
        Pause(0.04)
        PictureBox46.Top = PictureBox46.Top - 1

        If msgboxYN("Are you sure you would like to DELETE the selected sub-menu and all of the buttons that potentially belong to it?", "Yes", "No", False) = "vbYes" Then
            ' Button20's caption gives the name used by both deletes.
            Dim sSubMenuName As String : sSubMenuName = Button20.Text
            Dim iMenuItemOrder As Integer
            OpenQuickSubMenuButtons()
            Dim databaseConnection As New SQLite.SQLiteConnection(SQLConnectionString)
            Dim selectCommand As New SQLite.SQLiteCommand("SELECT * FROM " & TableString & " WHERE ButtonName=@ButtonName", databaseConnection)
            selectCommand.Parameters.AddWithValue("@ButtonName", Trim(sSubMenuName))
            databaseConnection.Open()
            Dim myReader As SQLite.SQLiteDataReader = selectCommand.ExecuteReader

            While myReader.Read()
                ' Only the first matching row's order is used.
                iMenuItemOrder = CInt(myReader.Item("ButtonOrder"))
                Exit While
            End While

            If myReader.HasRows Then
                Dim deleteCommand As New SQLite.SQLiteCommand("DELETE FROM " & TableString & " WHERE ButtonOrder = @ButtonOrder", databaseConnection)
                deleteCommand.Parameters.AddWithValue("@ButtonOrder", iMenuItemOrder)
                ' Every row holding that order is deleted, whatever its name.
                deleteCommand.ExecuteNonQuery()
                deleteCommand.Dispose()

                deleteCommand = New SQLite.SQLiteCommand("DELETE FROM QuickButtons WHERE SubMenu = @SubMenu", databaseConnection)
                deleteCommand.Parameters.AddWithValue("@SubMenu", sSubMenuName)
                ' QuickButtons rows are matched on SubMenu without trimming.
                deleteCommand.ExecuteNonQuery()
                deleteCommand.Dispose()

                Dim updateCommand As New SQLite.SQLiteCommand("UPDATE " & TableString & " SET ButtonOrder = ButtonOrder-1 WHERE ButtonOrder > @ButtonOrder", databaseConnection)
                updateCommand.Parameters.AddWithValue("@ButtonOrder", iMenuItemOrder)
                ' Worked case with order 5 deleted out of 1 to 5: no row is above 5, so this update
                ' changes nothing.
                updateCommand.ExecuteNonQuery()
                updateCommand.Dispose()
            End If

            myReader.Close()
            databaseConnection.Close()

            ' The buttons are rebuilt after the connection closes.
            RefreshSubMenuButtons()
        End If
    End Sub

    ''' <summary>
    ''' Deletes the sub-menu shown on Button21 after confirmation, by the same sequence.
    ''' </summary>
    Private Sub PictureBox50_Click(sender As System.Object, e As System.EventArgs) Handles PictureBox50.Click
        PictureBox50.Top = PictureBox50.Top + 1
        Pause(0.04)
        PictureBox50.Top = PictureBox50.Top - 1

        If msgboxYN("Are you sure you would like to DELETE the selected sub-menu and all of the buttons that potentially belong to it?", "Yes", "No", False) = "vbYes" Then
            ' Button21's caption names the sub-menu being removed.
            Dim sSubMenuName As String : sSubMenuName = Button21.Text
            Dim iMenuItemOrder As Integer
            OpenQuickSubMenuButtons()
            Dim databaseConnection As New SQLite.SQLiteConnection(SQLConnectionString)
            Dim selectCommand As New SQLite.SQLiteCommand("SELECT * FROM " & TableString & " WHERE ButtonName=@ButtonName", databaseConnection)
            selectCommand.Parameters.AddWithValue("@ButtonName", Trim(sSubMenuName))
            databaseConnection.Open()
            Dim myReader As SQLite.SQLiteDataReader = selectCommand.ExecuteReader

            While myReader.Read()
                ' The first matching row supplies the order.
                iMenuItemOrder = CInt(myReader.Item("ButtonOrder"))
                Exit While
            End While

            If myReader.HasRows Then
                Dim deleteCommand As New SQLite.SQLiteCommand("DELETE FROM " & TableString & " WHERE ButtonOrder = @ButtonOrder", databaseConnection)
                deleteCommand.Parameters.AddWithValue("@ButtonOrder", iMenuItemOrder)
                ' Removes the rows at that order from TableString.
                deleteCommand.ExecuteNonQuery()
                deleteCommand.Dispose()

                deleteCommand = New SQLite.SQLiteCommand("DELETE FROM QuickButtons WHERE SubMenu = @SubMenu", databaseConnection)
                deleteCommand.Parameters.AddWithValue("@SubMenu", sSubMenuName)
                ' Removes the buttons whose SubMenu matches the caption.
                deleteCommand.ExecuteNonQuery()
                deleteCommand.Dispose()

                Dim updateCommand As New SQLite.SQLiteCommand("UPDATE " & TableString & " SET ButtonOrder = ButtonOrder-1 WHERE ButtonOrder > @ButtonOrder", databaseConnection)
                updateCommand.Parameters.AddWithValue("@ButtonOrder", iMenuItemOrder)
                ' Every later item moves down one, so the orders stay a run with no gap.
                updateCommand.ExecuteNonQuery()
                updateCommand.Dispose()
            End If

            myReader.Close()
            databaseConnection.Close()

            ' Redraws the sub-menu buttons, which now show one sub-menu fewer.
            RefreshSubMenuButtons()
        End If
    End Sub

End Class
