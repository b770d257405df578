Imports System.Data.SQLite

Partial Friend Class Form37
    Inherits System.Windows.Forms.Form

    Friend WithEvents PictureBox71 As System.Windows.Forms.PictureBox
    Friend WithEvents PictureBox75 As System.Windows.Forms.PictureBox
    Friend WithEvents PictureBox77 As System.Windows.Forms.PictureBox
    Friend WithEvents PictureBox120 As System.Windows.Forms.PictureBox
    Friend WithEvents PictureBox124 As System.Windows.Forms.PictureBox
    Friend WithEvents PictureBox128 As System.Windows.Forms.PictureBox
    ''' <summary>
    ''' PictureBox93, 89, 85, 81 and 77 are the move-earlier controls for LblCom8 through LblCom12,
    ''' in that order. LblCom13 to LblCom17 have no move control in this class.
    ''' </summary>
    Friend WithEvents PictureBox79 As System.Windows.Forms.PictureBox
    Friend WithEvents PictureBox81 As System.Windows.Forms.PictureBox
    Friend WithEvents PictureBox83 As System.Windows.Forms.PictureBox
    Friend WithEvents PictureBox85 As System.Windows.Forms.PictureBox

    ''' <summary>
    ''' Renames the button shown in LblCom8. The old name is captured from the label before
    ''' prompting, and the trimmed entry is written over every row whose ButtonName equals that old
    ''' name. The screen is then refreshed and ChangePicture receives the entered text; a cancel
    ''' leaves the database untouched.
    ''' </summary>
    Private Sub PictureBox91_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PictureBox91.Click
        Dim NewButtonName, OldButtonName As String
        Dim conDatabase As SQLiteConnection
        Dim cmdDatabase As SQLiteCommand

        ' Shifting the picture box down one pixel, holding for Pause(0.04) and shifting it back
        ' gives a pressed look. The two moves cancel, so the control ends where it started.
        PictureBox91.Top = PictureBox91.Top + 1
        Call Pause(0.04)
        PictureBox91.Top = PictureBox91.Top - 1
        ' The old name must be read before the prompt and before RefreshQuickButtons, since it is
        ' the only key the UPDATE has for finding the row.
        OldButtonName = LblCom8.Text

        ' A cancel is detected only through the shared CnclChck flag, not through the returned
        ' text.
        NewButtonName = inputbox1("Enter the desired name for this Button :", "")
        ' CnclChck is reset to False after the cancel message, so a later prompt on this or
        ' another control does not see a stale cancel.
        If CnclChck = True Then
            MsgBox("Operation Canceled!", MsgBoxStyle.Critical, "Operation Canceled!")
            CnclChck = False
        Else
            ' OpenQuickButtons runs before SQLConnectionString and TableString are read for the
            ' new connection.
            OpenQuickButtons()
            conDatabase = New SQLite.SQLiteConnection(SQLConnectionString)
            ' TableString is concatenated into the SQL text, while both names travel as
            ' parameters. The WHERE clause tests the name alone, so every row holding the old name
            ' is renamed whatever its SubMenu. If no row matches, nothing changes and no error is
            ' raised.
            cmdDatabase = New SQLite.SQLiteCommand("UPDATE " & TableString & " SET ButtonName = @NewButtonName WHERE ButtonName = @OldButtonName", conDatabase)
            ' Trim strips surrounding spaces, so typing "  Print  " stores "Print". An empty entry
            ' that is not a cancel is not rejected and renames the row to an empty string.
            cmdDatabase.Parameters.AddWithValue("@NewButtonName", Trim(NewButtonName))
            cmdDatabase.Parameters.AddWithValue("@OldButtonName", OldButtonName)
            conDatabase.Open()
            Try
                cmdDatabase.ExecuteNonQuery()
            Finally
                conDatabase.Close()
            End Try
            ' RefreshQuickButtons is called only after the connection is closed, so it sees the
            ' updated row.
            Call RefreshQuickButtons()
            Call ChangePicture(NewButtonName)
        End If
    End Sub

    ''' <summary>
    ''' Runs the same rename sequence for LblCom9. The label's current text is the old name, the
    ''' trimmed entry replaces it in every row holding that name, and a cancel leaves the table as
    ''' it was.
    ''' </summary>
    Private Sub PictureBox87_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PictureBox87.Click
        Dim NewButtonName, OldButtonName As String
        Dim conDatabase As SQLiteConnection
        Dim cmdDatabase As SQLiteCommand

        PictureBox87.Top = PictureBox87.Top + 1
        Call Pause(0.04)
        PictureBox87.Top = PictureBox87.Top - 1
        ' LblCom9 supplies the key here; changing which label this handler reads changes which row
        ' it renames.
        OldButtonName = LblCom9.Text

        NewButtonName = inputbox1("Enter the desired name for this Button :", "")
        If CnclChck = True Then
            MsgBox("Operation Canceled!", MsgBoxStyle.Critical, "Operation Canceled!")
            CnclChck = False
        Else
            OpenQuickButtons()
            conDatabase = New SQLite.SQLiteConnection(SQLConnectionString)
            cmdDatabase = New SQLite.SQLiteCommand("UPDATE " & TableString & " SET ButtonName = @NewButtonName WHERE ButtonName = @OldButtonName", conDatabase)
            cmdDatabase.Parameters.AddWithValue("@NewButtonName", Trim(NewButtonName))
            cmdDatabase.Parameters.AddWithValue("@OldButtonName", OldButtonName)
            conDatabase.Open()
            Try
                cmdDatabase.ExecuteNonQuery()
            Finally
                conDatabase.Close()
            End Try
            Call RefreshQuickButtons()
            Call ChangePicture(NewButtonName)
        End If
    End Sub

    ''' <summary>
    ''' Renames the button shown in LblCom10, using the same capture, prompt, update and refresh
    ''' order as the LblCom8 handler.
    ''' </summary>
    Private Sub PictureBox83_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PictureBox83.Click
        Dim NewButtonName, OldButtonName As String
        Dim conDatabase As SQLiteConnection
        Dim cmdDatabase As SQLiteCommand

        PictureBox83.Top = PictureBox83.Top + 1
        Call Pause(0.04)
        PictureBox83.Top = PictureBox83.Top - 1
        OldButtonName = LblCom10.Text

        NewButtonName = inputbox1("Enter the desired name for this Button :", "")
        ' As in the other rename handlers, the flag is cleared after the cancel message so the
        ' next prompt starts clean.
        If CnclChck = True Then
            MsgBox("Operation Canceled!", MsgBoxStyle.Critical, "Operation Canceled!")
            CnclChck = False
        Else
            OpenQuickButtons()
            conDatabase = New SQLite.SQLiteConnection(SQLConnectionString)
            cmdDatabase = New SQLite.SQLiteCommand("UPDATE " & TableString & " SET ButtonName = @NewButtonName WHERE ButtonName = @OldButtonName", conDatabase)
            cmdDatabase.Parameters.AddWithValue("@NewButtonName", Trim(NewButtonName))
            cmdDatabase.Parameters.AddWithValue("@OldButtonName", OldButtonName)
            conDatabase.Open()
            Try
                cmdDatabase.ExecuteNonQuery()
            Finally
                conDatabase.Close()
            End Try
            Call RefreshQuickButtons()
            Call ChangePicture(NewButtonName)
        End If
    End Sub

    ''' <summary>
    ''' Renames the button shown in LblCom11. The press feedback runs before the prompt, so the
    ''' nudge is seen even when the user then cancels.
    ''' </summary>
    Private Sub PictureBox79_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PictureBox79.Click
        Dim NewButtonName, OldButtonName As String
        Dim conDatabase As SQLiteConnection
        Dim cmdDatabase As SQLiteCommand

        PictureBox79.Top = PictureBox79.Top + 1
        Call Pause(0.04)
        PictureBox79.Top = PictureBox79.Top - 1
        OldButtonName = LblCom11.Text

        NewButtonName = inputbox1("Enter the desired name for this Button :", "")
        If CnclChck = True Then
            MsgBox("Operation Canceled!", MsgBoxStyle.Critical, "Operation Canceled!")
            CnclChck = False
        Else
            OpenQuickButtons()
            conDatabase = New SQLite.SQLiteConnection(SQLConnectionString)
            ' Matching by old name means two buttons that share a name are renamed together by one
            ' click.
            cmdDatabase = New SQLite.SQLiteCommand("UPDATE " & TableString & " SET ButtonName = @NewButtonName WHERE ButtonName = @OldButtonName", conDatabase)
            cmdDatabase.Parameters.AddWithValue("@NewButtonName", Trim(NewButtonName))
            cmdDatabase.Parameters.AddWithValue("@OldButtonName", OldButtonName)
            conDatabase.Open()
            Try
                cmdDatabase.ExecuteNonQuery()
            Finally
                conDatabase.Close()
            End Try
            Call RefreshQuickButtons()
            Call ChangePicture(NewButtonName)
        End If
    End Sub

    ''' <summary>
    ''' Renames the button shown in LblCom12, the last label that also has a move-earlier control.
    ''' </summary>
    Private Sub PictureBox75_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PictureBox75.Click
        Dim NewButtonName, OldButtonName As String
        Dim conDatabase As SQLiteConnection
        Dim cmdDatabase As SQLiteCommand

        PictureBox75.Top = PictureBox75.Top + 1
        Call Pause(0.04)
        PictureBox75.Top = PictureBox75.Top - 1
        OldButtonName = LblCom12.Text

        NewButtonName = inputbox1("Enter the desired name for this Button :", "")
        If CnclChck = True Then
            MsgBox("Operation Canceled!", MsgBoxStyle.Critical, "Operation Canceled!")
            CnclChck = False
        Else
            OpenQuickButtons()
            conDatabase = New SQLite.SQLiteConnection(SQLConnectionString)
            cmdDatabase = New SQLite.SQLiteCommand("UPDATE " & TableString & " SET ButtonName = @NewButtonName WHERE ButtonName = @OldButtonName", conDatabase)
            cmdDatabase.Parameters.AddWithValue("@NewButtonName", Trim(NewButtonName))
            cmdDatabase.Parameters.AddWithValue("@OldButtonName", OldButtonName)
            ' The connection is opened only for this one UPDATE and closed straight after, before
            ' the refresh.
            conDatabase.Open()
            Try
                cmdDatabase.ExecuteNonQuery()
            Finally
                conDatabase.Close()
            End Try
            Call RefreshQuickButtons()
            Call ChangePicture(NewButtonName)
        End If
    End Sub

    ''' <summary>
    ''' Renames the button shown in LblCom13; this label has only a rename control in this class.
    ''' </summary>
    Private Sub PictureBox71_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PictureBox71.Click
        Dim NewButtonName, OldButtonName As String
        Dim conDatabase As SQLiteConnection
        Dim cmdDatabase As SQLiteCommand

        PictureBox71.Top = PictureBox71.Top + 1
        Call Pause(0.04)
        PictureBox71.Top = PictureBox71.Top - 1
        OldButtonName = LblCom13.Text

        NewButtonName = inputbox1("Enter the desired name for this Button :", "")
        If CnclChck = True Then
            MsgBox("Operation Canceled!", MsgBoxStyle.Critical, "Operation Canceled!")
            CnclChck = False
        Else
            OpenQuickButtons()
            conDatabase = New SQLite.SQLiteConnection(SQLConnectionString)
            cmdDatabase = New SQLite.SQLiteCommand("UPDATE " & TableString & " SET ButtonName = @NewButtonName WHERE ButtonName = @OldButtonName", conDatabase)
            ' Example: entering " Backup " while LblCom13 reads "Save" changes every row named
            ' "Save" to "Backup".
            cmdDatabase.Parameters.AddWithValue("@NewButtonName", Trim(NewButtonName))
            cmdDatabase.Parameters.AddWithValue("@OldButtonName", OldButtonName)
            conDatabase.Open()
            Try
                cmdDatabase.ExecuteNonQuery()
            Finally
                conDatabase.Close()
            End Try
            Call RefreshQuickButtons()
            Call ChangePicture(NewButtonName)
        End If
    End Sub

    ''' <summary>
    ''' Renames the button shown in LblCom14 by the same steps as the other rename handlers.
    ''' </summary>
    Private Sub PictureBox67_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PictureBox67.Click
        Dim NewButtonName, OldButtonName As String
        Dim conDatabase As SQLiteConnection
        Dim cmdDatabase As SQLiteCommand

        PictureBox67.Top = PictureBox67.Top + 1
        Call Pause(0.04)
        PictureBox67.Top = PictureBox67.Top - 1
        OldButtonName = LblCom14.Text

        NewButtonName = inputbox1("Enter the desired name for this Button :", "")
        If CnclChck = True Then
            MsgBox("Operation Canceled!", MsgBoxStyle.Critical, "Operation Canceled!")
            CnclChck = False
        Else
            OpenQuickButtons()
            conDatabase = New SQLite.SQLiteConnection(SQLConnectionString)
            cmdDatabase = New SQLite.SQLiteCommand("UPDATE " & TableString & " SET ButtonName = @NewButtonName WHERE ButtonName = @OldButtonName", conDatabase)
            cmdDatabase.Parameters.AddWithValue("@NewButtonName", Trim(NewButtonName))
            cmdDatabase.Parameters.AddWithValue("@OldButtonName", OldButtonName)
            conDatabase.Open()
            Try
                cmdDatabase.ExecuteNonQuery()
            Finally
                conDatabase.Close()
            End Try
            Call RefreshQuickButtons()
            Call ChangePicture(NewButtonName)
        End If
    End Sub

    ''' <summary>
    ''' Renames the button shown in LblCom15. The picture box numbers run downward (128, 124, 120)
    ''' as the labels they serve run upward (15, 16, 17).
    ''' </summary>
    Private Sub PictureBox128_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PictureBox128.Click
        Dim NewButtonName, OldButtonName As String
        Dim conDatabase As SQLiteConnection
        Dim cmdDatabase As SQLiteCommand

        PictureBox128.Top = PictureBox128.Top + 1
        Call Pause(0.04)
        PictureBox128.Top = PictureBox128.Top - 1
        OldButtonName = LblCom15.Text

        NewButtonName = inputbox1("Enter the desired name for this Button :", "")
        If CnclChck = True Then
            MsgBox("Operation Canceled!", MsgBoxStyle.Critical, "Operation Canceled!")
            CnclChck = False
        Else
            OpenQuickButtons()
            conDatabase = New SQLite.SQLiteConnection(SQLConnectionString)
            cmdDatabase = New SQLite.SQLiteCommand("UPDATE " & TableString & " SET ButtonName = @NewButtonName WHERE ButtonName = @OldButtonName", conDatabase)
            cmdDatabase.Parameters.AddWithValue("@NewButtonName", Trim(NewButtonName))
            cmdDatabase.Parameters.AddWithValue("@OldButtonName", OldButtonName)
            conDatabase.Open()
            Try
                cmdDatabase.ExecuteNonQuery()
            Finally
                conDatabase.Close()
            End Try
            Call RefreshQuickButtons()
            Call ChangePicture(NewButtonName)
        End If
    End Sub

    ''' <summary>
    ''' Renames the button shown in LblCom16, reading the old name from that label before the
    ''' prompt.
    ''' </summary>
    Private Sub PictureBox124_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PictureBox124.Click
        Dim NewButtonName, OldButtonName As String
        Dim conDatabase As SQLiteConnection
        Dim cmdDatabase As SQLiteCommand

        PictureBox124.Top = PictureBox124.Top + 1
        Call Pause(0.04)
        PictureBox124.Top = PictureBox124.Top - 1
        OldButtonName = LblCom16.Text

        NewButtonName = inputbox1("Enter the desired name for this Button :", "")
        If CnclChck = True Then
            MsgBox("Operation Canceled!", MsgBoxStyle.Critical, "Operation Canceled!")
            CnclChck = False
        Else
            OpenQuickButtons()
            conDatabase = New SQLite.SQLiteConnection(SQLConnectionString)
            cmdDatabase = New SQLite.SQLiteCommand("UPDATE " & TableString & " SET ButtonName = @NewButtonName WHERE ButtonName = @OldButtonName", conDatabase)
            cmdDatabase.Parameters.AddWithValue("@NewButtonName", Trim(NewButtonName))
            cmdDatabase.Parameters.AddWithValue("@OldButtonName", OldButtonName)
            conDatabase.Open()
            Try
                cmdDatabase.ExecuteNonQuery()
            Finally
                conDatabase.Close()
            End Try
            Call RefreshQuickButtons()
            Call ChangePicture(NewButtonName)
        End If
    End Sub

    ''' <summary>
    ''' Renames the button shown in LblCom17, the last of the rename controls.
    ''' </summary>
    Private Sub PictureBox120_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PictureBox120.Click
        Dim NewButtonName, OldButtonName As String
        Dim conDatabase As SQLiteConnection
        Dim cmdDatabase As SQLiteCommand

        PictureBox120.Top = PictureBox120.Top + 1
        Call Pause(0.04)
        PictureBox120.Top = PictureBox120.Top - 1
        OldButtonName = LblCom17.Text

        NewButtonName = inputbox1("Enter the desired name for this Button :", "")
        If CnclChck = True Then
            MsgBox("Operation Canceled!", MsgBoxStyle.Critical, "Operation Canceled!")
            CnclChck = False
        Else
            OpenQuickButtons()
            conDatabase = New SQLite.SQLiteConnection(SQLConnectionString)
            cmdDatabase = New SQLite.SQLiteCommand("UPDATE " & TableString & " SET ButtonName = @NewButtonName WHERE ButtonName = @OldButtonName", conDatabase)
            cmdDatabase.Parameters.AddWithValue("@NewButtonName", Trim(NewButtonName))
            cmdDatabase.Parameters.AddWithValue("@OldButtonName", OldButtonName)
            conDatabase.Open()
            Try
                cmdDatabase.ExecuteNonQuery()
            Finally
                conDatabase.Close()
            End Try
            ' RefreshQuickButtons and then ChangePicture run only on the confirmed path; neither
            ' is reached after a cancel.
            Call RefreshQuickButtons()
            Call ChangePicture(NewButtonName)
        End If
    End Sub


    ''' <summary>
    ''' Moves the button shown in LblCom8 one place earlier in MainSubMenu. It reads that button's
    ''' ButtonOrder and finds the largest smaller ButtonOrder in the same submenu. It then exchanges
    ''' the two values through a temporary value of 0, so gaps in the numbering are skipped over
    ''' rather than needing to be closed.
    ''' </summary>
    Private Sub PictureBox93_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PictureBox93.Click
        Dim ButtonName As String
        Dim CurrentButtonOrder As Integer
        Dim conDatabase As SQLiteConnection
        Dim cmdDatabase, cmdTemp As SQLiteCommand
        Dim rdrDatabase As SQLiteDataReader
        ' PreviousButtonOrder holds the predecessor's ButtonOrder, or 0 when there is none; 0
        ' doubles as the marker for nothing to swap.
        Dim PreviousButtonOrder As String

        PictureBox93.Top = PictureBox93.Top + 1
        Call Pause(0.04)
        PictureBox93.Top = PictureBox93.Top - 1
        ' The label text is trimmed before the lookup, so stray spaces around the displayed name
        ' still match the stored name.
        ButtonName = LblCom8.Text
        Call OpenQuickButtons()
        conDatabase = New SQLite.SQLiteConnection(SQLConnectionString)
        ' Filtering on both SubMenu and ButtonName limits the lookup to the button as it appears
        ' in the current submenu.
        cmdDatabase = New SQLite.SQLiteCommand("SELECT * FROM " & TableString & " WHERE SubMenu = @SubMenu and ButtonName=@ButtonName", conDatabase)

        cmdDatabase.Parameters.AddWithValue("@SubMenu", MainSubMenu)
        cmdDatabase.Parameters.AddWithValue("@ButtonName", Trim(ButtonName))

        conDatabase.Open()
        rdrDatabase = cmdDatabase.ExecuteReader

        ' Only the first matching row is read, so if the name occurs more than once in the submenu
        ' the later rows are ignored. If none match, CurrentButtonOrder keeps its default of 0.
        While rdrDatabase.Read
            CurrentButtonOrder = rdrDatabase("ButtonOrder")
            Exit While
        End While

        ' A button at order 1, or one not found (CurrentButtonOrder 0), is left where it is. Only
        ' larger orders go on to look for a predecessor.
        If CurrentButtonOrder > 1 Then
            ' MAX over orders below CurrentButtonOrder picks the nearest earlier button even when
            ' the numbers are not contiguous. With orders 1, 3 and 5 and CurrentButtonOrder 5, the
            ' result is 3.
            cmdTemp = New SQLite.SQLiteCommand("SELECT MAX(ButtonOrder) FROM " & TableString & " WHERE SubMenu = @SubMenu and ButtonOrder < @ButtonOrder", conDatabase)

            cmdTemp.Parameters.AddWithValue("@SubMenu", MainSubMenu)
            cmdTemp.Parameters.AddWithValue("@ButtonOrder", CurrentButtonOrder)

            ' MAX yields NULL when no row in the submenu has a smaller order, which becomes 0 here
            ' so the swap is skipped.
            If IsDBNull(cmdTemp.ExecuteScalar()) Then
                PreviousButtonOrder = 0
            Else
                PreviousButtonOrder = cmdTemp.ExecuteScalar()
            End If

            ' From here the three UPDATEs must run in this order.
            If PreviousButtonOrder <> 0 Then
                ' Step one parks the moving button at 0. Without it, step two would give two rows
                ' order CurrentButtonOrder and step three could not tell them apart. This relies on
                ' no other row in the submenu already holding order 0, since step three moves every
                ' such row at 0.
                cmdTemp = New SQLite.SQLiteCommand("UPDATE " & TableString & " SET ButtonOrder = @TempButtonOrder WHERE SubMenu = @SubMenu and ButtonOrder = @CurrentButtonOrder", conDatabase)

                cmdTemp.Parameters.AddWithValue("@SubMenu", MainSubMenu)
                cmdTemp.Parameters.AddWithValue("@TempButtonOrder", 0)
                cmdTemp.Parameters.AddWithValue("@CurrentButtonOrder", CurrentButtonOrder)

                cmdTemp.ExecuteNonQuery()

                ' Step two gives the predecessor the moving button's old order: with
                ' CurrentButtonOrder 5 and PreviousButtonOrder 3, rows at 3 become 5.
                cmdTemp = New SQLite.SQLiteCommand("UPDATE " & TableString & " SET ButtonOrder = @NewButtonOrder WHERE SubMenu = @SubMenu and ButtonOrder = @PreviousButtonOrder", conDatabase)

                cmdTemp.Parameters.AddWithValue("@SubMenu", MainSubMenu)
                cmdTemp.Parameters.AddWithValue("@NewButtonOrder", CurrentButtonOrder)
                cmdTemp.Parameters.AddWithValue("@PreviousButtonOrder", PreviousButtonOrder)

                cmdTemp.ExecuteNonQuery()

                ' Step three gives the parked button the predecessor's old order and completes the
                ' swap. Rows at 0 become 3, so the moved button now sits at 3 and its former
                ' predecessor at 5.
                cmdTemp = New SQLite.SQLiteCommand("UPDATE " & TableString & " SET ButtonOrder = @NewButtonOrder WHERE SubMenu = @SubMenu and ButtonOrder = @TempButtonOrder", conDatabase)

                cmdTemp.Parameters.AddWithValue("@SubMenu", MainSubMenu)
                cmdTemp.Parameters.AddWithValue("@NewButtonOrder", PreviousButtonOrder)
                cmdTemp.Parameters.AddWithValue("@TempButtonOrder", 0)

                cmdTemp.ExecuteNonQuery()

            End If
        End If


        ' The reader is closed before the connection, and both are closed whether or not a swap
        ' happened.
        rdrDatabase.Close()
        conDatabase.Close()

        ' The refresh runs once per click, even when nothing moved.
        Call RefreshQuickButtons()
    End Sub

    ''' <summary>
    ''' Moves the button shown in LblCom9 one place earlier, using the same lookup and three-step
    ''' swap as the LblCom8 handler.
    ''' </summary>
    Private Sub PictureBox89_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PictureBox89.Click
        Dim ButtonName As String
        Dim CurrentButtonOrder As Integer
        Dim conDatabase As SQLiteConnection
        Dim cmdDatabase, cmdTemp As SQLiteCommand
        Dim rdrDatabase As SQLiteDataReader
        Dim PreviousButtonOrder As String

        PictureBox89.Top = PictureBox89.Top + 1
        Call Pause(0.04)
        PictureBox89.Top = PictureBox89.Top - 1
        ButtonName = LblCom9.Text
        Call OpenQuickButtons()
        conDatabase = New SQLite.SQLiteConnection(SQLConnectionString)
        cmdDatabase = New SQLite.SQLiteCommand("SELECT * FROM " & TableString & " WHERE SubMenu = @SubMenu and ButtonName=@ButtonName", conDatabase)

        cmdDatabase.Parameters.AddWithValue("@SubMenu", MainSubMenu)
        cmdDatabase.Parameters.AddWithValue("@ButtonName", Trim(ButtonName))

        conDatabase.Open()
        rdrDatabase = cmdDatabase.ExecuteReader

        While rdrDatabase.Read
            CurrentButtonOrder = rdrDatabase("ButtonOrder")
            Exit While
        End While

        ' Example: if LblCom9's row has order 2 and the only earlier row has order 1,
        ' PreviousButtonOrder is 1 and the two rows trade orders 1 and 2.
        If CurrentButtonOrder > 1 Then
            cmdTemp = New SQLite.SQLiteCommand("SELECT MAX(ButtonOrder) FROM " & TableString & " WHERE SubMenu = @SubMenu and ButtonOrder < @ButtonOrder", conDatabase)

            cmdTemp.Parameters.AddWithValue("@SubMenu", MainSubMenu)
            cmdTemp.Parameters.AddWithValue("@ButtonOrder", CurrentButtonOrder)

            If IsDBNull(cmdTemp.ExecuteScalar()) Then
                PreviousButtonOrder = 0
            Else
                PreviousButtonOrder = cmdTemp.ExecuteScalar()
            End If

            If PreviousButtonOrder <> 0 Then
                ' The parking value of 0 keeps the two rows distinct while their orders are
                ' exchanged.
                cmdTemp = New SQLite.SQLiteCommand("UPDATE " & TableString & " SET ButtonOrder = @TempButtonOrder WHERE SubMenu = @SubMenu and ButtonOrder = @CurrentButtonOrder", conDatabase)

                cmdTemp.Parameters.AddWithValue("@SubMenu", MainSubMenu)
                cmdTemp.Parameters.AddWithValue("@TempButtonOrder", 0)
                cmdTemp.Parameters.AddWithValue("@CurrentButtonOrder", CurrentButtonOrder)

                cmdTemp.ExecuteNonQuery()

                cmdTemp = New SQLite.SQLiteCommand("UPDATE " & TableString & " SET ButtonOrder = @NewButtonOrder WHERE SubMenu = @SubMenu and ButtonOrder = @PreviousButtonOrder", conDatabase)

                cmdTemp.Parameters.AddWithValue("@SubMenu", MainSubMenu)
                cmdTemp.Parameters.AddWithValue("@NewButtonOrder", CurrentButtonOrder)
                cmdTemp.Parameters.AddWithValue("@PreviousButtonOrder", PreviousButtonOrder)

                cmdTemp.ExecuteNonQuery()

                cmdTemp = New SQLite.SQLiteCommand("UPDATE " & TableString & " SET ButtonOrder = @NewButtonOrder WHERE SubMenu = @SubMenu and ButtonOrder = @TempButtonOrder", conDatabase)

                cmdTemp.Parameters.AddWithValue("@SubMenu", MainSubMenu)
                cmdTemp.Parameters.AddWithValue("@NewButtonOrder", PreviousButtonOrder)
                cmdTemp.Parameters.AddWithValue("@TempButtonOrder", 0)

                cmdTemp.ExecuteNonQuery()

            End If
        End If


        rdrDatabase.Close()
        conDatabase.Close()

        Call RefreshQuickButtons()
    End Sub

    ''' <summary>
    ''' Moves the button shown in LblCom10 one place earlier within MainSubMenu by exchanging
    ''' ButtonOrder values with its nearest predecessor.
    ''' </summary>
    Private Sub PictureBox85_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PictureBox85.Click
        Dim ButtonName As String
        Dim CurrentButtonOrder As Integer
        Dim conDatabase As SQLiteConnection
        Dim cmdDatabase, cmdTemp As SQLiteCommand
        Dim rdrDatabase As SQLiteDataReader
        Dim PreviousButtonOrder As String

        PictureBox85.Top = PictureBox85.Top + 1
        Call Pause(0.04)
        PictureBox85.Top = PictureBox85.Top - 1
        ButtonName = LblCom10.Text
        Call OpenQuickButtons()
        conDatabase = New SQLite.SQLiteConnection(SQLConnectionString)
        cmdDatabase = New SQLite.SQLiteCommand("SELECT * FROM " & TableString & " WHERE SubMenu = @SubMenu and ButtonName=@ButtonName", conDatabase)

        cmdDatabase.Parameters.AddWithValue("@SubMenu", MainSubMenu)
        cmdDatabase.Parameters.AddWithValue("@ButtonName", Trim(ButtonName))

        conDatabase.Open()
        rdrDatabase = cmdDatabase.ExecuteReader

        While rdrDatabase.Read
            CurrentButtonOrder = rdrDatabase("ButtonOrder")
            Exit While
        End While

        If CurrentButtonOrder > 1 Then
            cmdTemp = New SQLite.SQLiteCommand("SELECT MAX(ButtonOrder) FROM " & TableString & " WHERE SubMenu = @SubMenu and ButtonOrder < @ButtonOrder", conDatabase)

            cmdTemp.Parameters.AddWithValue("@SubMenu", MainSubMenu)
            cmdTemp.Parameters.AddWithValue("@ButtonOrder", CurrentButtonOrder)

            ' If the button is already the earliest in its submenu, even at an order above 1, MAX
            ' returns NULL and nothing changes.
            If IsDBNull(cmdTemp.ExecuteScalar()) Then
                PreviousButtonOrder = 0
            Else
                PreviousButtonOrder = cmdTemp.ExecuteScalar()
            End If

            If PreviousButtonOrder <> 0 Then
                cmdTemp = New SQLite.SQLiteCommand("UPDATE " & TableString & " SET ButtonOrder = @TempButtonOrder WHERE SubMenu = @SubMenu and ButtonOrder = @CurrentButtonOrder", conDatabase)

                cmdTemp.Parameters.AddWithValue("@SubMenu", MainSubMenu)
                cmdTemp.Parameters.AddWithValue("@TempButtonOrder", 0)
                cmdTemp.Parameters.AddWithValue("@CurrentButtonOrder", CurrentButtonOrder)

                cmdTemp.ExecuteNonQuery()

                cmdTemp = New SQLite.SQLiteCommand("UPDATE " & TableString & " SET ButtonOrder = @NewButtonOrder WHERE SubMenu = @SubMenu and ButtonOrder = @PreviousButtonOrder", conDatabase)

                cmdTemp.Parameters.AddWithValue("@SubMenu", MainSubMenu)
                cmdTemp.Parameters.AddWithValue("@NewButtonOrder", CurrentButtonOrder)
                cmdTemp.Parameters.AddWithValue("@PreviousButtonOrder", PreviousButtonOrder)

                cmdTemp.ExecuteNonQuery()

                cmdTemp = New SQLite.SQLiteCommand("UPDATE " & TableString & " SET ButtonOrder = @NewButtonOrder WHERE SubMenu = @SubMenu and ButtonOrder = @TempButtonOrder", conDatabase)

                cmdTemp.Parameters.AddWithValue("@SubMenu", MainSubMenu)
                cmdTemp.Parameters.AddWithValue("@NewButtonOrder", PreviousButtonOrder)
                cmdTemp.Parameters.AddWithValue("@TempButtonOrder", 0)

                cmdTemp.ExecuteNonQuery()

            End If
        End If


        rdrDatabase.Close()
        conDatabase.Close()

        Call RefreshQuickButtons()
    End Sub

    ''' <summary>
    ''' Moves the button shown in LblCom11 one place earlier, by the same steps as the LblCom8
    ''' handler.
    ''' </summary>
    Private Sub PictureBox81_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PictureBox81.Click
        Dim ButtonName As String
        Dim CurrentButtonOrder As Integer
        Dim conDatabase As SQLiteConnection
        Dim cmdDatabase, cmdTemp As SQLiteCommand
        Dim rdrDatabase As SQLiteDataReader
        Dim PreviousButtonOrder As String

        PictureBox81.Top = PictureBox81.Top + 1
        Call Pause(0.04)
        PictureBox81.Top = PictureBox81.Top - 1
        ButtonName = LblCom11.Text
        Call OpenQuickButtons()
        conDatabase = New SQLite.SQLiteConnection(SQLConnectionString)
        cmdDatabase = New SQLite.SQLiteCommand("SELECT * FROM " & TableString & " WHERE SubMenu = @SubMenu and ButtonName=@ButtonName", conDatabase)

        cmdDatabase.Parameters.AddWithValue("@SubMenu", MainSubMenu)
        cmdDatabase.Parameters.AddWithValue("@ButtonName", Trim(ButtonName))

        conDatabase.Open()
        rdrDatabase = cmdDatabase.ExecuteReader

        While rdrDatabase.Read
            CurrentButtonOrder = rdrDatabase("ButtonOrder")
            Exit While
        End While

        If CurrentButtonOrder > 1 Then
            cmdTemp = New SQLite.SQLiteCommand("SELECT MAX(ButtonOrder) FROM " & TableString & " WHERE SubMenu = @SubMenu and ButtonOrder < @ButtonOrder", conDatabase)

            cmdTemp.Parameters.AddWithValue("@SubMenu", MainSubMenu)
            cmdTemp.Parameters.AddWithValue("@ButtonOrder", CurrentButtonOrder)

            If IsDBNull(cmdTemp.ExecuteScalar()) Then
                PreviousButtonOrder = 0
            Else
                PreviousButtonOrder = cmdTemp.ExecuteScalar()
            End If

            If PreviousButtonOrder <> 0 Then
                cmdTemp = New SQLite.SQLiteCommand("UPDATE " & TableString & " SET ButtonOrder = @TempButtonOrder WHERE SubMenu = @SubMenu and ButtonOrder = @CurrentButtonOrder", conDatabase)

                cmdTemp.Parameters.AddWithValue("@SubMenu", MainSubMenu)
                cmdTemp.Parameters.AddWithValue("@TempButtonOrder", 0)
                cmdTemp.Parameters.AddWithValue("@CurrentButtonOrder", CurrentButtonOrder)

                ' Each of the three statements is executed separately on the same open connection.
                cmdTemp.ExecuteNonQuery()

                cmdTemp = New SQLite.SQLiteCommand("UPDATE " & TableString & " SET ButtonOrder = @NewButtonOrder WHERE SubMenu = @SubMenu and ButtonOrder = @PreviousButtonOrder", conDatabase)

                cmdTemp.Parameters.AddWithValue("@SubMenu", MainSubMenu)
                cmdTemp.Parameters.AddWithValue("@NewButtonOrder", CurrentButtonOrder)
                cmdTemp.Parameters.AddWithValue("@PreviousButtonOrder", PreviousButtonOrder)

                cmdTemp.ExecuteNonQuery()

                cmdTemp = New SQLite.SQLiteCommand("UPDATE " & TableString & " SET ButtonOrder = @NewButtonOrder WHERE SubMenu = @SubMenu and ButtonOrder = @TempButtonOrder", conDatabase)

                cmdTemp.Parameters.AddWithValue("@SubMenu", MainSubMenu)
                cmdTemp.Parameters.AddWithValue("@NewButtonOrder", PreviousButtonOrder)
                cmdTemp.Parameters.AddWithValue("@TempButtonOrder", 0)

                cmdTemp.ExecuteNonQuery()

            End If
        End If


        rdrDatabase.Close()
        conDatabase.Close()

        Call RefreshQuickButtons()
    End Sub

    ''' <summary>
    ''' Moves the button shown in LblCom12, the last label with a move control. The swap steps and
    ''' their order match the other move handlers.
    ''' </summary>
    Private Sub PictureBox77_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PictureBox77.Click
        Dim ButtonName As String
        Dim CurrentButtonOrder As Integer
        Dim conDatabase As SQLiteConnection
        Dim cmdDatabase, cmdTemp As SQLiteCommand
        Dim rdrDatabase As SQLiteDataReader
        Dim PreviousButtonOrder As String

        PictureBox77.Top = PictureBox77.Top + 1
        Call Pause(0.04)
        PictureBox77.Top = PictureBox77.Top - 1
        ButtonName = LblCom12.Text
        Call OpenQuickButtons()
        conDatabase = New SQLite.SQLiteConnection(SQLConnectionString)
        cmdDatabase = New SQLite.SQLiteCommand("SELECT * FROM " & TableString & " WHERE SubMenu = @SubMenu and ButtonName=@ButtonName", conDatabase)

        cmdDatabase.Parameters.AddWithValue("@SubMenu", MainSubMenu)
        cmdDatabase.Parameters.AddWithValue("@ButtonName", Trim(ButtonName))

        conDatabase.Open()
        rdrDatabase = cmdDatabase.ExecuteReader

        While rdrDatabase.Read
            CurrentButtonOrder = rdrDatabase("ButtonOrder")
            Exit While
        End While

        If CurrentButtonOrder > 1 Then
            cmdTemp = New SQLite.SQLiteCommand("SELECT MAX(ButtonOrder) FROM " & TableString & " WHERE SubMenu = @SubMenu and ButtonOrder < @ButtonOrder", conDatabase)

            cmdTemp.Parameters.AddWithValue("@SubMenu", MainSubMenu)
            cmdTemp.Parameters.AddWithValue("@ButtonOrder", CurrentButtonOrder)

            If IsDBNull(cmdTemp.ExecuteScalar()) Then
                PreviousButtonOrder = 0
            Else
                PreviousButtonOrder = cmdTemp.ExecuteScalar()
            End If

            ' Nothing is written unless both a current order above 1 and an earlier order were
            ' found.
            If PreviousButtonOrder <> 0 Then
                cmdTemp = New SQLite.SQLiteCommand("UPDATE " & TableString & " SET ButtonOrder = @TempButtonOrder WHERE SubMenu = @SubMenu and ButtonOrder = @CurrentButtonOrder", conDatabase)

                cmdTemp.Parameters.AddWithValue("@SubMenu", MainSubMenu)
                cmdTemp.Parameters.AddWithValue("@TempButtonOrder", 0)
                cmdTemp.Parameters.AddWithValue("@CurrentButtonOrder", CurrentButtonOrder)

                cmdTemp.ExecuteNonQuery()

                cmdTemp = New SQLite.SQLiteCommand("UPDATE " & TableString & " SET ButtonOrder = @NewButtonOrder WHERE SubMenu = @SubMenu and ButtonOrder = @PreviousButtonOrder", conDatabase)

                cmdTemp.Parameters.AddWithValue("@SubMenu", MainSubMenu)
                cmdTemp.Parameters.AddWithValue("@NewButtonOrder", CurrentButtonOrder)
                cmdTemp.Parameters.AddWithValue("@PreviousButtonOrder", PreviousButtonOrder)

                cmdTemp.ExecuteNonQuery()

                cmdTemp = New SQLite.SQLiteCommand("UPDATE " & TableString & " SET ButtonOrder = @NewButtonOrder WHERE SubMenu = @SubMenu and ButtonOrder = @TempButtonOrder", conDatabase)

                cmdTemp.Parameters.AddWithValue("@SubMenu", MainSubMenu)
                cmdTemp.Parameters.AddWithValue("@NewButtonOrder", PreviousButtonOrder)
                cmdTemp.Parameters.AddWithValue("@TempButtonOrder", 0)

                cmdTemp.ExecuteNonQuery()

            End If
        End If


        rdrDatabase.Close()
        conDatabase.Close()

        ' RefreshQuickButtons runs after the connection closes, whether or not the order changed.
        Call RefreshQuickButtons()
    End Sub


End Class
