Partial Class Form37
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Moves the button shown in LblCom1 one place up. It looks up that button's ButtonOrder, finds
    ''' the largest order below it in the same submenu, and exchanges the two values.
    ''' </summary>
    Private Sub PictureBox4_Click(sender As Object, e As EventArgs) Handles PictureBox4.Click
        ' The box drops one pixel and comes back after Pause, so Top ends where it started and
        ' only the in-between position differs, giving a pressed look.
        PictureBox4.Top = PictureBox4.Top + 1
        Pause(0.04)
        PictureBox4.Top = PictureBox4.Top - 1
        ' The label text names the row to move. Trim is applied when it is bound, so padding in
        ' the label does not stop the match.
        Dim ButtonName As String = LblCom1.Text
        OpenQuickButtons()
        Dim SQLConnect As SQLite.SQLiteConnection = New SQLite.SQLiteConnection(SQLConnectionString)
        ' TableString is joined into the SQL text because a table name cannot be a parameter. The
        ' SubMenu and ButtonName values go in as parameters.
        Dim SQLCommand As SQLite.SQLiteCommand = New SQLite.SQLiteCommand("SELECT * FROM " + TableString + " WHERE SubMenu = @SubMenu and ButtonName=@ButtonName", SQLConnect)
        SQLCommand.Parameters.AddWithValue("@SubMenu", MainSubMenu)
        SQLCommand.Parameters.AddWithValue("@ButtonName", Trim(ButtonName))
        ' Stays 0 if no row matches the name. The guard below then skips the whole move.
        Dim CurrentButtonOrder As Integer
        SQLConnect.Open()
        Dim SQLReader As SQLite.SQLiteDataReader = SQLCommand.ExecuteReader
        ' Only the first matching row is read. If two rows share a name in the submenu, the row
        ' SQLite returns first decides which order moves.
        While SQLReader.Read()
            CurrentButtonOrder = SQLReader("ButtonOrder")
            Exit While
        End While
        ' Order 1 has nothing above it, so only values of 2 or more look for a predecessor. For
        ' example, with CurrentButtonOrder = 1 the handler goes straight to closing and
        ' refreshing.
        If CurrentButtonOrder > 1 Then
            ' MAX over the orders below the current one finds the nearest predecessor even when
            ' there are gaps. With orders 1, 3 and 6 and current 6, the result is 3.
            SQLCommand = New SQLite.SQLiteCommand("SELECT MAX(ButtonOrder) FROM " + TableString + " WHERE SubMenu = @SubMenu and ButtonOrder < @ButtonOrder", SQLConnect)
            SQLCommand.Parameters.AddWithValue("@SubMenu", MainSubMenu)
            SQLCommand.Parameters.AddWithValue("@ButtonOrder", CurrentButtonOrder)
            Dim PreviousButtonOrder As String
            ' MAX returns NULL when no row in the submenu has a smaller order, and NULL arrives as
            ' DBNull. Mapping it to 0 makes the check below skip the swap.
            If IsDBNull(SQLCommand.ExecuteScalar) Then
                PreviousButtonOrder = 0
            Else
                PreviousButtonOrder = SQLCommand.ExecuteScalar
            End If
            If PreviousButtonOrder <> 0 Then
                ' A three-step swap that uses 0 as a parking value. With current 5 and previous 3,
                ' the row at 5 becomes 0, the row at 3 becomes 5, then the row at 0 becomes 3.
                ' Doing this in two steps would leave both rows at the same order, and the second
                ' update could no longer tell them apart. The code relies on no row already
                ' holding 0.
                SQLCommand = New SQLite.SQLiteCommand("UPDATE " + TableString + " SET ButtonOrder = @TempButtonOrder WHERE SubMenu = @SubMenu and ButtonOrder = @CurrentButtonOrder", SQLConnect)
                SQLCommand.Parameters.AddWithValue("@SubMenu", MainSubMenu)
                SQLCommand.Parameters.AddWithValue("@TempButtonOrder", 0)
                SQLCommand.Parameters.AddWithValue("@CurrentButtonOrder", CurrentButtonOrder)
                SQLCommand.ExecuteNonQuery()
                SQLCommand = New SQLite.SQLiteCommand("UPDATE " + TableString + " SET ButtonOrder = @NewButtonOrder WHERE SubMenu = @SubMenu and ButtonOrder = @PreviousButtonOrder", SQLConnect)
                SQLCommand.Parameters.AddWithValue("@SubMenu", MainSubMenu)
                SQLCommand.Parameters.AddWithValue("@NewButtonOrder", CurrentButtonOrder)
                SQLCommand.Parameters.AddWithValue("@PreviousButtonOrder", PreviousButtonOrder)
                SQLCommand.ExecuteNonQuery()
                SQLCommand = New SQLite.SQLiteCommand("UPDATE " + TableString + " SET ButtonOrder = @NewButtonOrder WHERE SubMenu = @SubMenu and ButtonOrder = @TempButtonOrder", SQLConnect)
                SQLCommand.Parameters.AddWithValue("@SubMenu", MainSubMenu)
                SQLCommand.Parameters.AddWithValue("@NewButtonOrder", PreviousButtonOrder)
                SQLCommand.Parameters.AddWithValue("@TempButtonOrder", 0)
                SQLCommand.ExecuteNonQuery()
            End If
        End If
        ' The reader stays open on the same connection while the scalar query and updates run. It
        ' is closed only here, just before the connection.
        SQLReader.Close()
        SQLConnect.Close()
        ' Runs after the connection is closed, so it redraws from the committed new order.
        RefreshQuickButtons()
    End Sub

    ''' <summary>
    ''' Moves the button named in LblCom3 one place up within MainSubMenu, using the same lookup,
    ''' predecessor search and parked swap as the other up arrows.
    ''' </summary>
    Private Sub PictureBox13_Click(sender As Object, e As EventArgs) Handles PictureBox13.Click
        PictureBox13.Top = PictureBox13.Top + 1
        Pause(0.04)
        PictureBox13.Top = PictureBox13.Top - 1
        Dim ButtonName As String = LblCom3.Text
        OpenQuickButtons()
        Dim SQLConnect As SQLite.SQLiteConnection = New SQLite.SQLiteConnection(SQLConnectionString)
        Dim SQLCommand As SQLite.SQLiteCommand = New SQLite.SQLiteCommand("SELECT * FROM " + TableString + " WHERE SubMenu = @SubMenu and ButtonName=@ButtonName", SQLConnect)
        SQLCommand.Parameters.AddWithValue("@SubMenu", MainSubMenu)
        SQLCommand.Parameters.AddWithValue("@ButtonName", Trim(ButtonName))
        Dim CurrentButtonOrder As Integer
        SQLConnect.Open()
        Dim SQLReader As SQLite.SQLiteDataReader = SQLCommand.ExecuteReader
        While SQLReader.Read()
            ' ButtonOrder arrives as a database value and is narrowed to Integer by Visual Basic's
            ' implicit conversion. A value too large for Integer would throw an OverflowException
            ' here.
            CurrentButtonOrder = SQLReader("ButtonOrder")
            Exit While
        End While
        If CurrentButtonOrder > 1 Then
            SQLCommand = New SQLite.SQLiteCommand("SELECT MAX(ButtonOrder) FROM " + TableString + " WHERE SubMenu = @SubMenu and ButtonOrder < @ButtonOrder", SQLConnect)
            SQLCommand.Parameters.AddWithValue("@SubMenu", MainSubMenu)
            SQLCommand.Parameters.AddWithValue("@ButtonOrder", CurrentButtonOrder)
            Dim PreviousButtonOrder As String
            ' ExecuteScalar runs the MAX query once for the NULL test and a second time for the
            ' value. Both runs see the same data, because nothing writes between them.
            If IsDBNull(SQLCommand.ExecuteScalar) Then
                PreviousButtonOrder = 0
            Else
                PreviousButtonOrder = SQLCommand.ExecuteScalar
            End If
            ' PreviousButtonOrder is a String, so it holds "0" or the text of the MAX result. The
            ' comparison with 0 converts that text back to a number.
            If PreviousButtonOrder <> 0 Then
                ' Each of the three UPDATEs matches rows by SubMenu and ButtonOrder, so only rows
                ' in MainSubMenu whose order equals the value are changed.
                SQLCommand = New SQLite.SQLiteCommand("UPDATE " + TableString + " SET ButtonOrder = @TempButtonOrder WHERE SubMenu = @SubMenu and ButtonOrder = @CurrentButtonOrder", SQLConnect)
                SQLCommand.Parameters.AddWithValue("@SubMenu", MainSubMenu)
                SQLCommand.Parameters.AddWithValue("@TempButtonOrder", 0)
                SQLCommand.Parameters.AddWithValue("@CurrentButtonOrder", CurrentButtonOrder)
                SQLCommand.ExecuteNonQuery()
                SQLCommand = New SQLite.SQLiteCommand("UPDATE " + TableString + " SET ButtonOrder = @NewButtonOrder WHERE SubMenu = @SubMenu and ButtonOrder = @PreviousButtonOrder", SQLConnect)
                SQLCommand.Parameters.AddWithValue("@SubMenu", MainSubMenu)
                SQLCommand.Parameters.AddWithValue("@NewButtonOrder", CurrentButtonOrder)
                SQLCommand.Parameters.AddWithValue("@PreviousButtonOrder", PreviousButtonOrder)
                SQLCommand.ExecuteNonQuery()
                SQLCommand = New SQLite.SQLiteCommand("UPDATE " + TableString + " SET ButtonOrder = @NewButtonOrder WHERE SubMenu = @SubMenu and ButtonOrder = @TempButtonOrder", SQLConnect)
                SQLCommand.Parameters.AddWithValue("@SubMenu", MainSubMenu)
                SQLCommand.Parameters.AddWithValue("@NewButtonOrder", PreviousButtonOrder)
                SQLCommand.Parameters.AddWithValue("@TempButtonOrder", 0)
                SQLCommand.ExecuteNonQuery()
            End If
        End If
        ' The reader from the name lookup is closed only now, after every command that shared its
        ' connection has run.
        SQLReader.Close()
        SQLConnect.Close()
        RefreshQuickButtons()
    End Sub

    ''' <summary>
    ''' Moves the button named in LblCom2 one place up. PictureBox8 moves the same label's button
    ''' down.
    ''' </summary>
    Private Sub PictureBox9_Click(sender As Object, e As EventArgs) Handles PictureBox9.Click
        PictureBox9.Top = PictureBox9.Top + 1
        Pause(0.04)
        PictureBox9.Top = PictureBox9.Top - 1
        Dim ButtonName As String = LblCom2.Text
        OpenQuickButtons()
        Dim SQLConnect As SQLite.SQLiteConnection = New SQLite.SQLiteConnection(SQLConnectionString)
        Dim SQLCommand As SQLite.SQLiteCommand = New SQLite.SQLiteCommand("SELECT * FROM " + TableString + " WHERE SubMenu = @SubMenu and ButtonName=@ButtonName", SQLConnect)
        SQLCommand.Parameters.AddWithValue("@SubMenu", MainSubMenu)
        SQLCommand.Parameters.AddWithValue("@ButtonName", Trim(ButtonName))
        Dim CurrentButtonOrder As Integer
        SQLConnect.Open()
        Dim SQLReader As SQLite.SQLiteDataReader = SQLCommand.ExecuteReader
        While SQLReader.Read()
            CurrentButtonOrder = SQLReader("ButtonOrder")
            ' Exit While stops after one row, so the loop acts as "take the first match if there
            ' is one".
            Exit While
        End While
        ' With LblCom2 usually holding order 2, a press normally swaps orders 2 and 1. The guard
        ' only blocks a name that is not found or that already has order 1.
        If CurrentButtonOrder > 1 Then
            SQLCommand = New SQLite.SQLiteCommand("SELECT MAX(ButtonOrder) FROM " + TableString + " WHERE SubMenu = @SubMenu and ButtonOrder < @ButtonOrder", SQLConnect)
            SQLCommand.Parameters.AddWithValue("@SubMenu", MainSubMenu)
            SQLCommand.Parameters.AddWithValue("@ButtonOrder", CurrentButtonOrder)
            Dim PreviousButtonOrder As String
            If IsDBNull(SQLCommand.ExecuteScalar) Then
                PreviousButtonOrder = 0
            Else
                PreviousButtonOrder = SQLCommand.ExecuteScalar
            End If
            ' A non-zero predecessor means a real neighbour exists. Zero is reserved for parking,
            ' so it never counts as a valid order to swap with.
            If PreviousButtonOrder <> 0 Then
                SQLCommand = New SQLite.SQLiteCommand("UPDATE " + TableString + " SET ButtonOrder = @TempButtonOrder WHERE SubMenu = @SubMenu and ButtonOrder = @CurrentButtonOrder", SQLConnect)
                SQLCommand.Parameters.AddWithValue("@SubMenu", MainSubMenu)
                SQLCommand.Parameters.AddWithValue("@TempButtonOrder", 0)
                SQLCommand.Parameters.AddWithValue("@CurrentButtonOrder", CurrentButtonOrder)
                SQLCommand.ExecuteNonQuery()
                ' At this point the moving row holds 0, so matching on the predecessor's order
                ' touches only the neighbour in this submenu. The
                ' neighbour takes the current order.
                SQLCommand = New SQLite.SQLiteCommand("UPDATE " + TableString + " SET ButtonOrder = @NewButtonOrder WHERE SubMenu = @SubMenu and ButtonOrder = @PreviousButtonOrder", SQLConnect)
                SQLCommand.Parameters.AddWithValue("@SubMenu", MainSubMenu)
                SQLCommand.Parameters.AddWithValue("@NewButtonOrder", CurrentButtonOrder)
                SQLCommand.Parameters.AddWithValue("@PreviousButtonOrder", PreviousButtonOrder)
                SQLCommand.ExecuteNonQuery()
                ' The parked row is the one that started at CurrentButtonOrder. It now takes the
                ' neighbour's old order, which completes the exchange.
                SQLCommand = New SQLite.SQLiteCommand("UPDATE " + TableString + " SET ButtonOrder = @NewButtonOrder WHERE SubMenu = @SubMenu and ButtonOrder = @TempButtonOrder", SQLConnect)
                SQLCommand.Parameters.AddWithValue("@SubMenu", MainSubMenu)
                SQLCommand.Parameters.AddWithValue("@NewButtonOrder", PreviousButtonOrder)
                SQLCommand.Parameters.AddWithValue("@TempButtonOrder", 0)
                SQLCommand.ExecuteNonQuery()
            End If
        End If
        SQLReader.Close()
        SQLConnect.Close()
        RefreshQuickButtons()
    End Sub

    ''' <summary>
    ''' Moves the button named in LblCom4 one place up in MainSubMenu.
    ''' </summary>
    Private Sub PictureBox17_Click(sender As Object, e As EventArgs) Handles PictureBox17.Click
        PictureBox17.Top = PictureBox17.Top + 1
        Pause(0.04)
        PictureBox17.Top = PictureBox17.Top - 1
        Dim ButtonName As String = LblCom4.Text
        OpenQuickButtons()
        Dim SQLConnect As SQLite.SQLiteConnection = New SQLite.SQLiteConnection(SQLConnectionString)
        Dim SQLCommand As SQLite.SQLiteCommand = New SQLite.SQLiteCommand("SELECT * FROM " + TableString + " WHERE SubMenu = @SubMenu and ButtonName=@ButtonName", SQLConnect)
        SQLCommand.Parameters.AddWithValue("@SubMenu", MainSubMenu)
        SQLCommand.Parameters.AddWithValue("@ButtonName", Trim(ButtonName))
        Dim CurrentButtonOrder As Integer
        SQLConnect.Open()
        Dim SQLReader As SQLite.SQLiteDataReader = SQLCommand.ExecuteReader
        While SQLReader.Read()
            CurrentButtonOrder = SQLReader("ButtonOrder")
            Exit While
        End While
        ' For example, if the orders under MainSubMenu are 1, 2 and 4 and LblCom4 names the row at
        ' 4, the search below returns 2. The two rows swap and order 3 stays unused.
        If CurrentButtonOrder > 1 Then
            SQLCommand = New SQLite.SQLiteCommand("SELECT MAX(ButtonOrder) FROM " + TableString + " WHERE SubMenu = @SubMenu and ButtonOrder < @ButtonOrder", SQLConnect)
            SQLCommand.Parameters.AddWithValue("@SubMenu", MainSubMenu)
            SQLCommand.Parameters.AddWithValue("@ButtonOrder", CurrentButtonOrder)
            Dim PreviousButtonOrder As String
            ' IsDBNull tests the boxed scalar result directly, so the empty-aggregate case is
            ' caught before any conversion to String.
            If IsDBNull(SQLCommand.ExecuteScalar) Then
                PreviousButtonOrder = 0
            Else
                PreviousButtonOrder = SQLCommand.ExecuteScalar
            End If
            If PreviousButtonOrder <> 0 Then
                ' After this step no row holds CurrentButtonOrder, so the next update cannot catch
                ' the moving row by mistake.
                SQLCommand = New SQLite.SQLiteCommand("UPDATE " + TableString + " SET ButtonOrder = @TempButtonOrder WHERE SubMenu = @SubMenu and ButtonOrder = @CurrentButtonOrder", SQLConnect)
                SQLCommand.Parameters.AddWithValue("@SubMenu", MainSubMenu)
                SQLCommand.Parameters.AddWithValue("@TempButtonOrder", 0)
                SQLCommand.Parameters.AddWithValue("@CurrentButtonOrder", CurrentButtonOrder)
                SQLCommand.ExecuteNonQuery()
                SQLCommand = New SQLite.SQLiteCommand("UPDATE " + TableString + " SET ButtonOrder = @NewButtonOrder WHERE SubMenu = @SubMenu and ButtonOrder = @PreviousButtonOrder", SQLConnect)
                SQLCommand.Parameters.AddWithValue("@SubMenu", MainSubMenu)
                SQLCommand.Parameters.AddWithValue("@NewButtonOrder", CurrentButtonOrder)
                SQLCommand.Parameters.AddWithValue("@PreviousButtonOrder", PreviousButtonOrder)
                SQLCommand.ExecuteNonQuery()
                SQLCommand = New SQLite.SQLiteCommand("UPDATE " + TableString + " SET ButtonOrder = @NewButtonOrder WHERE SubMenu = @SubMenu and ButtonOrder = @TempButtonOrder", SQLConnect)
                SQLCommand.Parameters.AddWithValue("@SubMenu", MainSubMenu)
                SQLCommand.Parameters.AddWithValue("@NewButtonOrder", PreviousButtonOrder)
                SQLCommand.Parameters.AddWithValue("@TempButtonOrder", 0)
                SQLCommand.ExecuteNonQuery()
            End If
        End If
        ' The connection closes only after all three updates. If any update throws, the reader and
        ' connection are left open, because there is no Try block.
        SQLReader.Close()
        SQLConnect.Close()
        RefreshQuickButtons()
    End Sub

    ''' <summary>
    ''' Moves the button named in LblCom5 one place up.
    ''' </summary>
    Private Sub PictureBox21_Click(sender As Object, e As EventArgs) Handles PictureBox21.Click
        PictureBox21.Top = PictureBox21.Top + 1
        Pause(0.04)
        PictureBox21.Top = PictureBox21.Top - 1
        Dim ButtonName As String = LblCom5.Text
        OpenQuickButtons()
        Dim SQLConnect As SQLite.SQLiteConnection = New SQLite.SQLiteConnection(SQLConnectionString)
        ' The row is found by SubMenu and ButtonName together, so a name that appears in several
        ' submenus is resolved to the one in MainSubMenu.
        Dim SQLCommand As SQLite.SQLiteCommand = New SQLite.SQLiteCommand("SELECT * FROM " + TableString + " WHERE SubMenu = @SubMenu and ButtonName=@ButtonName", SQLConnect)
        SQLCommand.Parameters.AddWithValue("@SubMenu", MainSubMenu)
        SQLCommand.Parameters.AddWithValue("@ButtonName", Trim(ButtonName))
        Dim CurrentButtonOrder As Integer
        SQLConnect.Open()
        Dim SQLReader As SQLite.SQLiteDataReader = SQLCommand.ExecuteReader
        While SQLReader.Read()
            CurrentButtonOrder = SQLReader("ButtonOrder")
            Exit While
        End While
        ' A negative or zero order also fails this test, so such rows are never moved up.
        If CurrentButtonOrder > 1 Then
            SQLCommand = New SQLite.SQLiteCommand("SELECT MAX(ButtonOrder) FROM " + TableString + " WHERE SubMenu = @SubMenu and ButtonOrder < @ButtonOrder", SQLConnect)
            SQLCommand.Parameters.AddWithValue("@SubMenu", MainSubMenu)
            SQLCommand.Parameters.AddWithValue("@ButtonOrder", CurrentButtonOrder)
            Dim PreviousButtonOrder As String
            If IsDBNull(SQLCommand.ExecuteScalar) Then
                PreviousButtonOrder = 0
            Else
                PreviousButtonOrder = SQLCommand.ExecuteScalar
            End If
            If PreviousButtonOrder <> 0 Then
                ' The first of three updates. The row being moved is parked at 0 so that two rows
                ' never share an order in the middle of the exchange.
                SQLCommand = New SQLite.SQLiteCommand("UPDATE " + TableString + " SET ButtonOrder = @TempButtonOrder WHERE SubMenu = @SubMenu and ButtonOrder = @CurrentButtonOrder", SQLConnect)
                SQLCommand.Parameters.AddWithValue("@SubMenu", MainSubMenu)
                SQLCommand.Parameters.AddWithValue("@TempButtonOrder", 0)
                SQLCommand.Parameters.AddWithValue("@CurrentButtonOrder", CurrentButtonOrder)
                SQLCommand.ExecuteNonQuery()
                SQLCommand = New SQLite.SQLiteCommand("UPDATE " + TableString + " SET ButtonOrder = @NewButtonOrder WHERE SubMenu = @SubMenu and ButtonOrder = @PreviousButtonOrder", SQLConnect)
                SQLCommand.Parameters.AddWithValue("@SubMenu", MainSubMenu)
                SQLCommand.Parameters.AddWithValue("@NewButtonOrder", CurrentButtonOrder)
                SQLCommand.Parameters.AddWithValue("@PreviousButtonOrder", PreviousButtonOrder)
                SQLCommand.ExecuteNonQuery()
                SQLCommand = New SQLite.SQLiteCommand("UPDATE " + TableString + " SET ButtonOrder = @NewButtonOrder WHERE SubMenu = @SubMenu and ButtonOrder = @TempButtonOrder", SQLConnect)
                SQLCommand.Parameters.AddWithValue("@SubMenu", MainSubMenu)
                SQLCommand.Parameters.AddWithValue("@NewButtonOrder", PreviousButtonOrder)
                SQLCommand.Parameters.AddWithValue("@TempButtonOrder", 0)
                SQLCommand.ExecuteNonQuery()
            End If
        End If
        SQLReader.Close()
        SQLConnect.Close()
        RefreshQuickButtons()
    End Sub

    ''' <summary>
    ''' Moves the button named in LblCom6 one place up.
    ''' </summary>
    Private Sub PictureBox25_Click(sender As Object, e As EventArgs) Handles PictureBox25.Click
        PictureBox25.Top = PictureBox25.Top + 1
        Pause(0.04)
        PictureBox25.Top = PictureBox25.Top - 1
        Dim ButtonName As String = LblCom6.Text
        OpenQuickButtons()
        Dim SQLConnect As SQLite.SQLiteConnection = New SQLite.SQLiteConnection(SQLConnectionString)
        Dim SQLCommand As SQLite.SQLiteCommand = New SQLite.SQLiteCommand("SELECT * FROM " + TableString + " WHERE SubMenu = @SubMenu and ButtonName=@ButtonName", SQLConnect)
        SQLCommand.Parameters.AddWithValue("@SubMenu", MainSubMenu)
        SQLCommand.Parameters.AddWithValue("@ButtonName", Trim(ButtonName))
        Dim CurrentButtonOrder As Integer
        SQLConnect.Open()
        Dim SQLReader As SQLite.SQLiteDataReader = SQLCommand.ExecuteReader
        While SQLReader.Read()
            CurrentButtonOrder = SQLReader("ButtonOrder")
            Exit While
        End While
        ' The predecessor query runs only inside this branch, so a first-place button costs only
        ' the name lookup before the refresh.
        If CurrentButtonOrder > 1 Then
            SQLCommand = New SQLite.SQLiteCommand("SELECT MAX(ButtonOrder) FROM " + TableString + " WHERE SubMenu = @SubMenu and ButtonOrder < @ButtonOrder", SQLConnect)
            SQLCommand.Parameters.AddWithValue("@SubMenu", MainSubMenu)
            SQLCommand.Parameters.AddWithValue("@ButtonOrder", CurrentButtonOrder)
            Dim PreviousButtonOrder As String
            If IsDBNull(SQLCommand.ExecuteScalar) Then
                PreviousButtonOrder = 0
            Else
                PreviousButtonOrder = SQLCommand.ExecuteScalar
            End If
            If PreviousButtonOrder <> 0 Then
                ' For example, with current 6 and previous 4: the row at 6 becomes 0, the row at 4
                ' becomes 6, and the row at 0 becomes 4.
                SQLCommand = New SQLite.SQLiteCommand("UPDATE " + TableString + " SET ButtonOrder = @TempButtonOrder WHERE SubMenu = @SubMenu and ButtonOrder = @CurrentButtonOrder", SQLConnect)
                SQLCommand.Parameters.AddWithValue("@SubMenu", MainSubMenu)
                SQLCommand.Parameters.AddWithValue("@TempButtonOrder", 0)
                SQLCommand.Parameters.AddWithValue("@CurrentButtonOrder", CurrentButtonOrder)
                SQLCommand.ExecuteNonQuery()
                SQLCommand = New SQLite.SQLiteCommand("UPDATE " + TableString + " SET ButtonOrder = @NewButtonOrder WHERE SubMenu = @SubMenu and ButtonOrder = @PreviousButtonOrder", SQLConnect)
                SQLCommand.Parameters.AddWithValue("@SubMenu", MainSubMenu)
                SQLCommand.Parameters.AddWithValue("@NewButtonOrder", CurrentButtonOrder)
                SQLCommand.Parameters.AddWithValue("@PreviousButtonOrder", PreviousButtonOrder)
                SQLCommand.ExecuteNonQuery()
                SQLCommand = New SQLite.SQLiteCommand("UPDATE " + TableString + " SET ButtonOrder = @NewButtonOrder WHERE SubMenu = @SubMenu and ButtonOrder = @TempButtonOrder", SQLConnect)
                SQLCommand.Parameters.AddWithValue("@SubMenu", MainSubMenu)
                SQLCommand.Parameters.AddWithValue("@NewButtonOrder", PreviousButtonOrder)
                SQLCommand.Parameters.AddWithValue("@TempButtonOrder", 0)
                SQLCommand.ExecuteNonQuery()
            End If
        End If
        ' Both handles are released before RefreshQuickButtons runs, so that refresh is not
        ' working against this open reader.
        SQLReader.Close()
        SQLConnect.Close()
        RefreshQuickButtons()
    End Sub

    ''' <summary>
    ''' Moves the button named in LblCom7, the last label, one place up.
    ''' </summary>
    Private Sub PictureBox29_Click(sender As Object, e As EventArgs) Handles PictureBox29.Click
        PictureBox29.Top = PictureBox29.Top + 1
        Pause(0.04)
        PictureBox29.Top = PictureBox29.Top - 1
        Dim ButtonName As String = LblCom7.Text
        OpenQuickButtons()
        Dim SQLConnect As SQLite.SQLiteConnection = New SQLite.SQLiteConnection(SQLConnectionString)
        Dim SQLCommand As SQLite.SQLiteCommand = New SQLite.SQLiteCommand("SELECT * FROM " + TableString + " WHERE SubMenu = @SubMenu and ButtonName=@ButtonName", SQLConnect)
        SQLCommand.Parameters.AddWithValue("@SubMenu", MainSubMenu)
        SQLCommand.Parameters.AddWithValue("@ButtonName", Trim(ButtonName))
        Dim CurrentButtonOrder As Integer
        SQLConnect.Open()
        Dim SQLReader As SQLite.SQLiteDataReader = SQLCommand.ExecuteReader
        While SQLReader.Read()
            CurrentButtonOrder = SQLReader("ButtonOrder")
            Exit While
        End While
        ' Orders do not have to be consecutive. Any order above 1 may have a smaller neighbour,
        ' found by MAX below.
        If CurrentButtonOrder > 1 Then
            SQLCommand = New SQLite.SQLiteCommand("SELECT MAX(ButtonOrder) FROM " + TableString + " WHERE SubMenu = @SubMenu and ButtonOrder < @ButtonOrder", SQLConnect)
            SQLCommand.Parameters.AddWithValue("@SubMenu", MainSubMenu)
            SQLCommand.Parameters.AddWithValue("@ButtonOrder", CurrentButtonOrder)
            Dim PreviousButtonOrder As String
            If IsDBNull(SQLCommand.ExecuteScalar) Then
                PreviousButtonOrder = 0
            Else
                PreviousButtonOrder = SQLCommand.ExecuteScalar
            End If
            If PreviousButtonOrder <> 0 Then
                ' The same parked exchange as the other handlers. The @TempButtonOrder value 0
                ' must match in the first and third statements for the parked row to be found
                ' again.
                SQLCommand = New SQLite.SQLiteCommand("UPDATE " + TableString + " SET ButtonOrder = @TempButtonOrder WHERE SubMenu = @SubMenu and ButtonOrder = @CurrentButtonOrder", SQLConnect)
                SQLCommand.Parameters.AddWithValue("@SubMenu", MainSubMenu)
                SQLCommand.Parameters.AddWithValue("@TempButtonOrder", 0)
                SQLCommand.Parameters.AddWithValue("@CurrentButtonOrder", CurrentButtonOrder)
                SQLCommand.ExecuteNonQuery()
                SQLCommand = New SQLite.SQLiteCommand("UPDATE " + TableString + " SET ButtonOrder = @NewButtonOrder WHERE SubMenu = @SubMenu and ButtonOrder = @PreviousButtonOrder", SQLConnect)
                SQLCommand.Parameters.AddWithValue("@SubMenu", MainSubMenu)
                SQLCommand.Parameters.AddWithValue("@NewButtonOrder", CurrentButtonOrder)
                SQLCommand.Parameters.AddWithValue("@PreviousButtonOrder", PreviousButtonOrder)
                SQLCommand.ExecuteNonQuery()
                SQLCommand = New SQLite.SQLiteCommand("UPDATE " + TableString + " SET ButtonOrder = @NewButtonOrder WHERE SubMenu = @SubMenu and ButtonOrder = @TempButtonOrder", SQLConnect)
                SQLCommand.Parameters.AddWithValue("@SubMenu", MainSubMenu)
                SQLCommand.Parameters.AddWithValue("@NewButtonOrder", PreviousButtonOrder)
                SQLCommand.Parameters.AddWithValue("@TempButtonOrder", 0)
                SQLCommand.ExecuteNonQuery()
            End If
        End If
        SQLReader.Close()
        SQLConnect.Close()
        ' After the refresh, the moved button may appear under a different LblCom label than the
        ' one that was read.
        RefreshQuickButtons()
    End Sub

    ''' <summary>
    ''' Moves the button named in LblCom1 one place down. It finds the smallest order above the
    ''' current one in the submenu and exchanges the two values with the same three-step parking on
    ''' 0.
    ''' </summary>
    Private Sub PictureBox5_Click(sender As Object, e As EventArgs) Handles PictureBox5.Click
        PictureBox5.Top = PictureBox5.Top + 1
        Pause(0.04)
        PictureBox5.Top = PictureBox5.Top - 1
        Dim ButtonName As String = LblCom1.Text
        OpenQuickButtons()
        Dim SQLConnect As SQLite.SQLiteConnection = New SQLite.SQLiteConnection(SQLConnectionString)
        Dim SQLCommand As SQLite.SQLiteCommand = New SQLite.SQLiteCommand("SELECT * FROM " + TableString + " WHERE SubMenu = @SubMenu and ButtonName=@ButtonName", SQLConnect)
        SQLCommand.Parameters.AddWithValue("@SubMenu", MainSubMenu)
        SQLCommand.Parameters.AddWithValue("@ButtonName", Trim(ButtonName))
        Dim CurrentButtonOrder As Integer
        SQLConnect.Open()
        Dim SQLReader As SQLite.SQLiteDataReader = SQLCommand.ExecuteReader
        While SQLReader.Read()
            CurrentButtonOrder = SQLReader("ButtonOrder")
            Exit While
        End While
        ' There is no lower-bound guard here. The last button is stopped because MIN returns NULL
        ' when nothing has a higher order. If the name was not found, CurrentButtonOrder is 0 and
        ' the query takes the smallest positive order in the submenu.
        SQLCommand = New SQLite.SQLiteCommand("SELECT MIN(ButtonOrder) FROM " + TableString + " WHERE SubMenu = @SubMenu and ButtonOrder > @ButtonOrder", SQLConnect)
        SQLCommand.Parameters.AddWithValue("@SubMenu", MainSubMenu)
        SQLCommand.Parameters.AddWithValue("@ButtonOrder", CurrentButtonOrder)
        ' Holds the nearest higher order as text, or "0" when there is none.
        Dim NextButtonOrder As String
        If IsDBNull(SQLCommand.ExecuteScalar) Then
            NextButtonOrder = 0
        Else
            NextButtonOrder = SQLCommand.ExecuteScalar
        End If
        ' For example, with current 2 and next 3: the row at 2 becomes 0, the row at 3 becomes 2,
        ' then the row at 0 becomes 3. The button moves one place later.
        If NextButtonOrder <> 0 Then
            SQLCommand = New SQLite.SQLiteCommand("UPDATE " + TableString + " SET ButtonOrder = @TempButtonOrder WHERE SubMenu = @SubMenu and ButtonOrder = @CurrentButtonOrder", SQLConnect)
            SQLCommand.Parameters.AddWithValue("@SubMenu", MainSubMenu)
            SQLCommand.Parameters.AddWithValue("@TempButtonOrder", 0)
            SQLCommand.Parameters.AddWithValue("@CurrentButtonOrder", CurrentButtonOrder)
            SQLCommand.ExecuteNonQuery()
            ' The parameter is named @NextButtonOrder here instead of @PreviousButtonOrder, but
            ' the step plays the same role: the neighbour takes the current order.
            SQLCommand = New SQLite.SQLiteCommand("UPDATE " + TableString + " SET ButtonOrder = @NewButtonOrder WHERE SubMenu = @SubMenu and ButtonOrder = @NextButtonOrder", SQLConnect)
            SQLCommand.Parameters.AddWithValue("@SubMenu", MainSubMenu)
            SQLCommand.Parameters.AddWithValue("@NewButtonOrder", CurrentButtonOrder)
            SQLCommand.Parameters.AddWithValue("@NextButtonOrder", NextButtonOrder)
            SQLCommand.ExecuteNonQuery()
            SQLCommand = New SQLite.SQLiteCommand("UPDATE " + TableString + " SET ButtonOrder = @NewButtonOrder WHERE SubMenu = @SubMenu and ButtonOrder = @TempButtonOrder", SQLConnect)
            SQLCommand.Parameters.AddWithValue("@SubMenu", MainSubMenu)
            SQLCommand.Parameters.AddWithValue("@NewButtonOrder", NextButtonOrder)
            SQLCommand.Parameters.AddWithValue("@TempButtonOrder", 0)
            SQLCommand.ExecuteNonQuery()
        End If
        ' The reader and connection are closed in the same order as in the up handlers: reader
        ' first, then connection.
        SQLReader.Close()
        SQLConnect.Close()
        RefreshQuickButtons()
    End Sub

    ''' <summary>
    ''' Moves the button named in LblCom2 one place down, the mirror of PictureBox9, which moves the
    ''' same label's button up.
    ''' </summary>
    Private Sub PictureBox8_Click(sender As Object, e As EventArgs) Handles PictureBox8.Click
        PictureBox8.Top = PictureBox8.Top + 1
        Pause(0.04)
        PictureBox8.Top = PictureBox8.Top - 1
        Dim ButtonName As String = LblCom2.Text
        OpenQuickButtons()
        Dim SQLConnect As SQLite.SQLiteConnection = New SQLite.SQLiteConnection(SQLConnectionString)
        Dim SQLCommand As SQLite.SQLiteCommand = New SQLite.SQLiteCommand("SELECT * FROM " + TableString + " WHERE SubMenu = @SubMenu and ButtonName=@ButtonName", SQLConnect)
        SQLCommand.Parameters.AddWithValue("@SubMenu", MainSubMenu)
        SQLCommand.Parameters.AddWithValue("@ButtonName", Trim(ButtonName))
        Dim CurrentButtonOrder As Integer
        SQLConnect.Open()
        Dim SQLReader As SQLite.SQLiteDataReader = SQLCommand.ExecuteReader
        While SQLReader.Read()
            CurrentButtonOrder = SQLReader("ButtonOrder")
            Exit While
        End While
        ' MIN over the orders above the current one skips gaps. With orders 2, 5 and 9 and current
        ' 2, the result is 5.
        SQLCommand = New SQLite.SQLiteCommand("SELECT MIN(ButtonOrder) FROM " + TableString + " WHERE SubMenu = @SubMenu and ButtonOrder > @ButtonOrder", SQLConnect)
        SQLCommand.Parameters.AddWithValue("@SubMenu", MainSubMenu)
        SQLCommand.Parameters.AddWithValue("@ButtonOrder", CurrentButtonOrder)
        Dim NextButtonOrder As String
        ' DBNull here means the button already has the highest order in MainSubMenu, so the press
        ' changes nothing in the table but still refreshes.
        If IsDBNull(SQLCommand.ExecuteScalar) Then
            NextButtonOrder = 0
        Else
            NextButtonOrder = SQLCommand.ExecuteScalar
        End If
        ' A zero result, whether from DBNull or a stored 0, leaves the table untouched.
        If NextButtonOrder <> 0 Then
            SQLCommand = New SQLite.SQLiteCommand("UPDATE " + TableString + " SET ButtonOrder = @TempButtonOrder WHERE SubMenu = @SubMenu and ButtonOrder = @CurrentButtonOrder", SQLConnect)
            SQLCommand.Parameters.AddWithValue("@SubMenu", MainSubMenu)
            SQLCommand.Parameters.AddWithValue("@TempButtonOrder", 0)
            SQLCommand.Parameters.AddWithValue("@CurrentButtonOrder", CurrentButtonOrder)
            SQLCommand.ExecuteNonQuery()
            ' The moving row is parked at 0 before this step, so only the neighbour at
            ' NextButtonOrder in MainSubMenu takes
            ' CurrentButtonOrder.
            SQLCommand = New SQLite.SQLiteCommand("UPDATE " + TableString + " SET ButtonOrder = @NewButtonOrder WHERE SubMenu = @SubMenu and ButtonOrder = @NextButtonOrder", SQLConnect)
            SQLCommand.Parameters.AddWithValue("@SubMenu", MainSubMenu)
            SQLCommand.Parameters.AddWithValue("@NewButtonOrder", CurrentButtonOrder)
            SQLCommand.Parameters.AddWithValue("@NextButtonOrder", NextButtonOrder)
            SQLCommand.ExecuteNonQuery()
            SQLCommand = New SQLite.SQLiteCommand("UPDATE " + TableString + " SET ButtonOrder = @NewButtonOrder WHERE SubMenu = @SubMenu and ButtonOrder = @TempButtonOrder", SQLConnect)
            SQLCommand.Parameters.AddWithValue("@SubMenu", MainSubMenu)
            SQLCommand.Parameters.AddWithValue("@NewButtonOrder", NextButtonOrder)
            SQLCommand.Parameters.AddWithValue("@TempButtonOrder", 0)
            SQLCommand.ExecuteNonQuery()
        End If
        SQLReader.Close()
        SQLConnect.Close()
        ' The refresh runs whether or not a swap happened, so the labels always reflect the
        ' current table after any press.
        RefreshQuickButtons()
    End Sub

End Class
