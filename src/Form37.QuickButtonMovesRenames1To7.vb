Imports System.Data.SQLite

Partial Class Form37
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Clickable images wired to the handlers below. PictureBox12, 16, 20, 24 and 28 move the
    ''' buttons in LblCom3 to LblCom7 down. PictureBox6, 7, 11, 15, 19, 23 and 27 rename the buttons
    ''' in LblCom1 to LblCom7. PictureBox3 and PictureBox10 delete the buttons in LblCom1 and
    ''' LblCom2.
    ''' </summary>
    Friend WithEvents PictureBox27 As System.Windows.Forms.PictureBox
    Friend WithEvents PictureBox28 As System.Windows.Forms.PictureBox

#Region "Buttons"

    ''' <summary>
    ''' Moves the button named in LblCom3 one place down by swapping its ButtonOrder with the next
    ''' higher ButtonOrder in the same sub-menu. For example, with orders 1 to 5 and this button at
    ''' 3, the next order is 4, so the row at 3 ends up at 4 and the row at 4 ends up at 3. When no
    ''' order in the sub-menu is higher, no row changes.
    ''' </summary>
    Private Sub PictureBox12_Click(sender As Object, e As EventArgs) Handles PictureBox12.Click
        ' Nudges the image down one pixel and, after Pause, back again, so the click looks like a
        ' press. The database work starts only after the image is restored.
        PictureBox12.Top = PictureBox12.Top + 1
        Pause(0.04)
        PictureBox12.Top = PictureBox12.Top - 1

        Dim selButtonName As String
        ' The name is read from the label before any database work, and it is trimmed when bound
        ' to @ButtonName below.
        selButtonName = LblCom3.Text

        OpenQuickButtons()

        Dim ExecuteUpdate As SQLiteCommand
        Dim sqlConnection1 As New SQLiteConnection(SQLConnectionString)
        ' The row must match both the current sub-menu and the trimmed name. Only its ButtonOrder
        ' column is used later.
        Dim sqlComm As New SQLiteCommand("SELECT * FROM " & TableString & " WHERE SubMenu = @SubMenu and ButtonName=@ButtonName", sqlConnection1)
        Dim SQLReader As SQLiteDataReader
        sqlComm.Parameters.AddWithValue("@SubMenu", MainSubMenu)
        sqlComm.Parameters.AddWithValue("@ButtonName", Trim(selButtonName))
        ' Keeps the Integer default of 0 if no row matches the name.
        Dim iButtonOrderCurrent As Integer
        Dim iButtonOrderNext As String

        sqlConnection1.Open()
        SQLReader = sqlComm.ExecuteReader()
        ' The loop exits after the first Read, so if two rows share the name in this sub-menu,
        ' only the first row returned is moved.
        Do While SQLReader.Read()
            iButtonOrderCurrent = SQLReader("ButtonOrder")
            Exit Do
        Loop

        ' The smallest ButtonOrder above the current one is the button directly below in the list,
        ' even if the orders have gaps. For example, with orders 2, 5 and 9 and the current button
        ' at 2, the query gives 5.
        Dim sqlCommGetMin As New SQLiteCommand("SELECT MIN(ButtonOrder) FROM " & TableString & " WHERE SubMenu = @SubMenu and ButtonOrder > @ButtonOrder", sqlConnection1)
        sqlCommGetMin.Parameters.AddWithValue("@SubMenu", MainSubMenu)
        sqlCommGetMin.Parameters.AddWithValue("@ButtonOrder", iButtonOrderCurrent)
        ' MIN over zero rows gives NULL, which happens when the button already has the highest
        ' order in its sub-menu. Storing 0 then marks "no next button" and skips the swap.
        If IsDBNull(sqlCommGetMin.ExecuteScalar) Then
            iButtonOrderNext = 0
        Else
            iButtonOrderNext = sqlCommGetMin.ExecuteScalar
        End If

        ' The swap passes through a temporary order of 0. Setting the current row straight to the
        ' next order would leave two rows with the same ButtonOrder, and the second UPDATE could
        ' not tell them apart. With current 3 and next 4, the steps are 3 to 0, 4 to 3, then 0 to
        ' 4. The steps assume that no real button holds order 0.
        If iButtonOrderNext <> 0 Then
            ExecuteUpdate = New SQLiteCommand("UPDATE " & TableString & " SET ButtonOrder = @TempButtonOrder WHERE SubMenu = @SubMenu and ButtonOrder = @CurrentButtonOrder", sqlConnection1)
            ExecuteUpdate.Parameters.AddWithValue("@SubMenu", MainSubMenu)
            ExecuteUpdate.Parameters.AddWithValue("@TempButtonOrder", 0)
            ExecuteUpdate.Parameters.AddWithValue("@CurrentButtonOrder", iButtonOrderCurrent)
            ExecuteUpdate.ExecuteNonQuery()

            ' The neighbour takes the order the current row has just given up.
            ExecuteUpdate = New SQLiteCommand("UPDATE " & TableString & " SET ButtonOrder = @NewButtonOrder WHERE SubMenu = @SubMenu and ButtonOrder = @NextButtonOrder", sqlConnection1)
            ExecuteUpdate.Parameters.AddWithValue("@SubMenu", MainSubMenu)
            ExecuteUpdate.Parameters.AddWithValue("@NewButtonOrder", iButtonOrderCurrent)
            ExecuteUpdate.Parameters.AddWithValue("@NextButtonOrder", iButtonOrderNext)
            ExecuteUpdate.ExecuteNonQuery()

            ' The row parked at 0 takes the neighbour's old order, which completes the swap.
            ExecuteUpdate = New SQLiteCommand("UPDATE " & TableString & " SET ButtonOrder = @NewButtonOrder WHERE SubMenu = @SubMenu and ButtonOrder = @TempButtonOrder", sqlConnection1)
            ExecuteUpdate.Parameters.AddWithValue("@SubMenu", MainSubMenu)
            ExecuteUpdate.Parameters.AddWithValue("@NewButtonOrder", iButtonOrderNext)
            ExecuteUpdate.Parameters.AddWithValue("@TempButtonOrder", 0)
            ExecuteUpdate.ExecuteNonQuery()

        End If

        ' The reader stays open on this connection while the three updates run. It is closed only
        ' here, just before the connection.
        SQLReader.Close()
        sqlConnection1.Close()

        ' Runs only after all three updates have executed and the connection is closed.
        RefreshQuickButtons()

    End Sub

    ''' <summary>
    ''' Same move-down steps as for LblCom3, applied to the button named in LblCom4.
    ''' </summary>
    Private Sub PictureBox16_Click(sender As Object, e As EventArgs) Handles PictureBox16.Click
        PictureBox16.Top = PictureBox16.Top + 1
        Pause(0.04)
        PictureBox16.Top = PictureBox16.Top - 1

        Dim selButtonName As String
        selButtonName = LblCom4.Text

        OpenQuickButtons()

        Dim ExecuteUpdate As SQLiteCommand
        Dim sqlConnection1 As New SQLiteConnection(SQLConnectionString)
        Dim sqlComm As New SQLiteCommand("SELECT * FROM " & TableString & " WHERE SubMenu = @SubMenu and ButtonName=@ButtonName", sqlConnection1)
        Dim SQLReader As SQLiteDataReader
        sqlComm.Parameters.AddWithValue("@SubMenu", MainSubMenu)
        sqlComm.Parameters.AddWithValue("@ButtonName", Trim(selButtonName))
        Dim iButtonOrderCurrent As Integer
        Dim iButtonOrderNext As String

        sqlConnection1.Open()
        SQLReader = sqlComm.ExecuteReader()
        Do While SQLReader.Read()
            ' Only the first matching row's order is kept. A later duplicate name would be left
            ' where it is.
            iButtonOrderCurrent = SQLReader("ButtonOrder")
            Exit Do
        Loop

        Dim sqlCommGetMin As New SQLiteCommand("SELECT MIN(ButtonOrder) FROM " & TableString & " WHERE SubMenu = @SubMenu and ButtonOrder > @ButtonOrder", sqlConnection1)
        sqlCommGetMin.Parameters.AddWithValue("@SubMenu", MainSubMenu)
        sqlCommGetMin.Parameters.AddWithValue("@ButtonOrder", iButtonOrderCurrent)
        ' If this button is last, for example at 4 among orders 1 to 4, the result is NULL and the
        ' order stays unchanged.
        If IsDBNull(sqlCommGetMin.ExecuteScalar) Then
            iButtonOrderNext = 0
        Else
            iButtonOrderNext = sqlCommGetMin.ExecuteScalar
        End If

        ' A gap is handled the same way. With current 2 and next 5, the rows go 2 to 0, 5 to 2,
        ' then 0 to 5, so order 3 and order 4 are still unused afterwards.
        If iButtonOrderNext <> 0 Then
            ExecuteUpdate = New SQLiteCommand("UPDATE " & TableString & " SET ButtonOrder = @TempButtonOrder WHERE SubMenu = @SubMenu and ButtonOrder = @CurrentButtonOrder", sqlConnection1)
            ExecuteUpdate.Parameters.AddWithValue("@SubMenu", MainSubMenu)
            ExecuteUpdate.Parameters.AddWithValue("@TempButtonOrder", 0)
            ExecuteUpdate.Parameters.AddWithValue("@CurrentButtonOrder", iButtonOrderCurrent)
            ExecuteUpdate.ExecuteNonQuery()

            ExecuteUpdate = New SQLiteCommand("UPDATE " & TableString & " SET ButtonOrder = @NewButtonOrder WHERE SubMenu = @SubMenu and ButtonOrder = @NextButtonOrder", sqlConnection1)
            ExecuteUpdate.Parameters.AddWithValue("@SubMenu", MainSubMenu)
            ExecuteUpdate.Parameters.AddWithValue("@NewButtonOrder", iButtonOrderCurrent)
            ExecuteUpdate.Parameters.AddWithValue("@NextButtonOrder", iButtonOrderNext)
            ExecuteUpdate.ExecuteNonQuery()

            ExecuteUpdate = New SQLiteCommand("UPDATE " & TableString & " SET ButtonOrder = @NewButtonOrder WHERE SubMenu = @SubMenu and ButtonOrder = @TempButtonOrder", sqlConnection1)
            ExecuteUpdate.Parameters.AddWithValue("@SubMenu", MainSubMenu)
            ExecuteUpdate.Parameters.AddWithValue("@NewButtonOrder", iButtonOrderNext)
            ExecuteUpdate.Parameters.AddWithValue("@TempButtonOrder", 0)
            ExecuteUpdate.ExecuteNonQuery()

        End If

        ' The reader and the connection are closed in this order after the updates.
        SQLReader.Close()
        sqlConnection1.Close()

        RefreshQuickButtons()

    End Sub

    ''' <summary>
    ''' Moves the button named in LblCom5 down one place in its sub-menu, using the same lookup of
    ''' the next higher order and the same three-step swap.
    ''' </summary>
    Private Sub PictureBox20_Click(sender As Object, e As EventArgs) Handles PictureBox20.Click
        PictureBox20.Top = PictureBox20.Top + 1
        Pause(0.04)
        PictureBox20.Top = PictureBox20.Top - 1

        Dim selButtonName As String
        selButtonName = LblCom5.Text

        OpenQuickButtons()

        Dim ExecuteUpdate As SQLiteCommand
        Dim sqlConnection1 As New SQLiteConnection(SQLConnectionString)
        Dim sqlComm As New SQLiteCommand("SELECT * FROM " & TableString & " WHERE SubMenu = @SubMenu and ButtonName=@ButtonName", sqlConnection1)
        Dim SQLReader As SQLiteDataReader
        sqlComm.Parameters.AddWithValue("@SubMenu", MainSubMenu)
        sqlComm.Parameters.AddWithValue("@ButtonName", Trim(selButtonName))
        Dim iButtonOrderCurrent As Integer
        Dim iButtonOrderNext As String

        sqlConnection1.Open()
        SQLReader = sqlComm.ExecuteReader()
        Do While SQLReader.Read()
            ' Remains 0 when no row has this sub-menu and name, and the next query then searches
            ' above 0.
            iButtonOrderCurrent = SQLReader("ButtonOrder")
            Exit Do
        Loop

        Dim sqlCommGetMin As New SQLiteCommand("SELECT MIN(ButtonOrder) FROM " & TableString & " WHERE SubMenu = @SubMenu and ButtonOrder > @ButtonOrder", sqlConnection1)
        sqlCommGetMin.Parameters.AddWithValue("@SubMenu", MainSubMenu)
        sqlCommGetMin.Parameters.AddWithValue("@ButtonOrder", iButtonOrderCurrent)
        ' A non-NULL result is the order of the button that will change places with this one.
        If IsDBNull(sqlCommGetMin.ExecuteScalar) Then
            iButtonOrderNext = 0
        Else
            iButtonOrderNext = sqlCommGetMin.ExecuteScalar
        End If

        ' Order 0 is held only briefly, between the first and third update.
        If iButtonOrderNext <> 0 Then
            ExecuteUpdate = New SQLiteCommand("UPDATE " & TableString & " SET ButtonOrder = @TempButtonOrder WHERE SubMenu = @SubMenu and ButtonOrder = @CurrentButtonOrder", sqlConnection1)
            ExecuteUpdate.Parameters.AddWithValue("@SubMenu", MainSubMenu)
            ExecuteUpdate.Parameters.AddWithValue("@TempButtonOrder", 0)
            ExecuteUpdate.Parameters.AddWithValue("@CurrentButtonOrder", iButtonOrderCurrent)
            ExecuteUpdate.ExecuteNonQuery()

            ExecuteUpdate = New SQLiteCommand("UPDATE " & TableString & " SET ButtonOrder = @NewButtonOrder WHERE SubMenu = @SubMenu and ButtonOrder = @NextButtonOrder", sqlConnection1)
            ExecuteUpdate.Parameters.AddWithValue("@SubMenu", MainSubMenu)
            ExecuteUpdate.Parameters.AddWithValue("@NewButtonOrder", iButtonOrderCurrent)
            ExecuteUpdate.Parameters.AddWithValue("@NextButtonOrder", iButtonOrderNext)
            ExecuteUpdate.ExecuteNonQuery()

            ExecuteUpdate = New SQLiteCommand("UPDATE " & TableString & " SET ButtonOrder = @NewButtonOrder WHERE SubMenu = @SubMenu and ButtonOrder = @TempButtonOrder", sqlConnection1)
            ExecuteUpdate.Parameters.AddWithValue("@SubMenu", MainSubMenu)
            ExecuteUpdate.Parameters.AddWithValue("@NewButtonOrder", iButtonOrderNext)
            ExecuteUpdate.Parameters.AddWithValue("@TempButtonOrder", 0)
            ExecuteUpdate.ExecuteNonQuery()

        End If

        SQLReader.Close()
        sqlConnection1.Close()

        ' The refresh runs whether or not a swap happened.
        RefreshQuickButtons()

    End Sub

    ''' <summary>
    ''' Moves the button named in LblCom6 down one place within MainSubMenu, by the same swap
    ''' through order 0.
    ''' </summary>
    Private Sub PictureBox24_Click(sender As Object, e As EventArgs) Handles PictureBox24.Click
        PictureBox24.Top = PictureBox24.Top + 1
        Pause(0.04)
        PictureBox24.Top = PictureBox24.Top - 1

        Dim selButtonName As String
        selButtonName = LblCom6.Text

        OpenQuickButtons()

        Dim ExecuteUpdate As SQLiteCommand
        Dim sqlConnection1 As New SQLiteConnection(SQLConnectionString)
        Dim sqlComm As New SQLiteCommand("SELECT * FROM " & TableString & " WHERE SubMenu = @SubMenu and ButtonName=@ButtonName", sqlConnection1)
        Dim SQLReader As SQLiteDataReader
        sqlComm.Parameters.AddWithValue("@SubMenu", MainSubMenu)
        sqlComm.Parameters.AddWithValue("@ButtonName", Trim(selButtonName))
        Dim iButtonOrderCurrent As Integer
        Dim iButtonOrderNext As String

        sqlConnection1.Open()
        SQLReader = sqlComm.ExecuteReader()
        Do While SQLReader.Read()
            iButtonOrderCurrent = SQLReader("ButtonOrder")
            Exit Do
        Loop

        ' Example: with orders 1, 2, 3 and 6 in the sub-menu and this button at 3, the query gives
        ' 6, so the two rows exchange 3 and 6.
        Dim sqlCommGetMin As New SQLiteCommand("SELECT MIN(ButtonOrder) FROM " & TableString & " WHERE SubMenu = @SubMenu and ButtonOrder > @ButtonOrder", sqlConnection1)
        sqlCommGetMin.Parameters.AddWithValue("@SubMenu", MainSubMenu)
        sqlCommGetMin.Parameters.AddWithValue("@ButtonOrder", iButtonOrderCurrent)
        If IsDBNull(sqlCommGetMin.ExecuteScalar) Then
            iButtonOrderNext = 0
        Else
            iButtonOrderNext = sqlCommGetMin.ExecuteScalar
        End If

        ' Skipped when this button is the last in its sub-menu, so a click on the last row writes
        ' nothing.
        If iButtonOrderNext <> 0 Then
            ExecuteUpdate = New SQLiteCommand("UPDATE " & TableString & " SET ButtonOrder = @TempButtonOrder WHERE SubMenu = @SubMenu and ButtonOrder = @CurrentButtonOrder", sqlConnection1)
            ExecuteUpdate.Parameters.AddWithValue("@SubMenu", MainSubMenu)
            ExecuteUpdate.Parameters.AddWithValue("@TempButtonOrder", 0)
            ExecuteUpdate.Parameters.AddWithValue("@CurrentButtonOrder", iButtonOrderCurrent)
            ExecuteUpdate.ExecuteNonQuery()

            ExecuteUpdate = New SQLiteCommand("UPDATE " & TableString & " SET ButtonOrder = @NewButtonOrder WHERE SubMenu = @SubMenu and ButtonOrder = @NextButtonOrder", sqlConnection1)
            ExecuteUpdate.Parameters.AddWithValue("@SubMenu", MainSubMenu)
            ExecuteUpdate.Parameters.AddWithValue("@NewButtonOrder", iButtonOrderCurrent)
            ExecuteUpdate.Parameters.AddWithValue("@NextButtonOrder", iButtonOrderNext)
            ExecuteUpdate.ExecuteNonQuery()

            ExecuteUpdate = New SQLiteCommand("UPDATE " & TableString & " SET ButtonOrder = @NewButtonOrder WHERE SubMenu = @SubMenu and ButtonOrder = @TempButtonOrder", sqlConnection1)
            ExecuteUpdate.Parameters.AddWithValue("@SubMenu", MainSubMenu)
            ExecuteUpdate.Parameters.AddWithValue("@NewButtonOrder", iButtonOrderNext)
            ExecuteUpdate.Parameters.AddWithValue("@TempButtonOrder", 0)
            ExecuteUpdate.ExecuteNonQuery()

        End If

        SQLReader.Close()
        sqlConnection1.Close()

        RefreshQuickButtons()

    End Sub

    ''' <summary>
    ''' Moves the button named in LblCom7 down one place. When it already holds the highest order in
    ''' its sub-menu, the MIN query finds nothing and the click changes no rows.
    ''' </summary>
    Private Sub PictureBox28_Click(sender As Object, e As EventArgs) Handles PictureBox28.Click
        PictureBox28.Top = PictureBox28.Top + 1
        Pause(0.04)
        PictureBox28.Top = PictureBox28.Top - 1

        Dim selButtonName As String
        selButtonName = LblCom7.Text

        OpenQuickButtons()

        Dim ExecuteUpdate As SQLiteCommand
        Dim sqlConnection1 As New SQLiteConnection(SQLConnectionString)
        Dim sqlComm As New SQLiteCommand("SELECT * FROM " & TableString & " WHERE SubMenu = @SubMenu and ButtonName=@ButtonName", sqlConnection1)
        Dim SQLReader As SQLiteDataReader
        sqlComm.Parameters.AddWithValue("@SubMenu", MainSubMenu)
        sqlComm.Parameters.AddWithValue("@ButtonName", Trim(selButtonName))
        Dim iButtonOrderCurrent As Integer
        Dim iButtonOrderNext As String

        sqlConnection1.Open()
        SQLReader = sqlComm.ExecuteReader()
        Do While SQLReader.Read()
            iButtonOrderCurrent = SQLReader("ButtonOrder")
            Exit Do
        Loop

        ' Example: with orders 1 to 7 and this button at 6, the query gives 7, so after the swap
        ' this button is last.
        Dim sqlCommGetMin As New SQLiteCommand("SELECT MIN(ButtonOrder) FROM " & TableString & " WHERE SubMenu = @SubMenu and ButtonOrder > @ButtonOrder", sqlConnection1)
        sqlCommGetMin.Parameters.AddWithValue("@SubMenu", MainSubMenu)
        sqlCommGetMin.Parameters.AddWithValue("@ButtonOrder", iButtonOrderCurrent)
        If IsDBNull(sqlCommGetMin.ExecuteScalar) Then
            iButtonOrderNext = 0
        Else
            iButtonOrderNext = sqlCommGetMin.ExecuteScalar
        End If

        ' Each update opens no connection of its own and uses the connection still open for the
        ' reader.
        If iButtonOrderNext <> 0 Then
            ExecuteUpdate = New SQLiteCommand("UPDATE " & TableString & " SET ButtonOrder = @TempButtonOrder WHERE SubMenu = @SubMenu and ButtonOrder = @CurrentButtonOrder", sqlConnection1)
            ExecuteUpdate.Parameters.AddWithValue("@SubMenu", MainSubMenu)
            ExecuteUpdate.Parameters.AddWithValue("@TempButtonOrder", 0)
            ExecuteUpdate.Parameters.AddWithValue("@CurrentButtonOrder", iButtonOrderCurrent)
            ExecuteUpdate.ExecuteNonQuery()

            ExecuteUpdate = New SQLiteCommand("UPDATE " & TableString & " SET ButtonOrder = @NewButtonOrder WHERE SubMenu = @SubMenu and ButtonOrder = @NextButtonOrder", sqlConnection1)
            ExecuteUpdate.Parameters.AddWithValue("@SubMenu", MainSubMenu)
            ExecuteUpdate.Parameters.AddWithValue("@NewButtonOrder", iButtonOrderCurrent)
            ExecuteUpdate.Parameters.AddWithValue("@NextButtonOrder", iButtonOrderNext)
            ExecuteUpdate.ExecuteNonQuery()

            ExecuteUpdate = New SQLiteCommand("UPDATE " & TableString & " SET ButtonOrder = @NewButtonOrder WHERE SubMenu = @SubMenu and ButtonOrder = @TempButtonOrder", sqlConnection1)
            ExecuteUpdate.Parameters.AddWithValue("@SubMenu", MainSubMenu)
            ExecuteUpdate.Parameters.AddWithValue("@NewButtonOrder", iButtonOrderNext)
            ExecuteUpdate.Parameters.AddWithValue("@TempButtonOrder", 0)
            ExecuteUpdate.ExecuteNonQuery()

        End If

        SQLReader.Close()
        sqlConnection1.Close()

        RefreshQuickButtons()

    End Sub

#End Region

#Region "Edit Labels"

    ''' <summary>
    ''' Renames the button shown in LblCom1. It asks for a name through inputbox1 and stops if
    ''' CnclChck was set. Otherwise it rewrites ButtonName on every row whose name equals the label
    ''' text, refreshes, and calls ChangePicture with the new name. ButtonOrder is not touched, so
    ''' the button keeps its place in the list.
    ''' </summary>
    Private Sub PictureBox6_Click(sender As Object, e As EventArgs) Handles PictureBox6.Click
        PictureBox6.Top = PictureBox6.Top + 1
        Pause(0.04)
        PictureBox6.Top = PictureBox6.Top - 1
        Dim NewButtonName As String
        Dim sqlConnection1 As SQLiteConnection
        Dim sqlComm As SQLiteCommand
        Dim SelButtonName As String

        SelButtonName = LblCom1.Text
        ' The prompt starts empty. The text the user enters is trimmed only when it is stored.
        NewButtonName = inputbox1("Enter the desired name for this Button :", "")
        ' CnclChck is a shared flag that marks a cancelled prompt. It is reset to False before
        ' leaving so that the next prompt does not count as cancelled too.
        If CnclChck = True Then
            MsgBox("Operation Canceled!", vbCritical, "Operation Canceled!")
            CnclChck = False
            Exit Sub
        End If

        OpenQuickButtons()
        sqlConnection1 = New SQLiteConnection(SQLConnectionString)
        ' Matches on the name alone, not on SubMenu, and uses the old name exactly as the label
        ' shows it, without Trim.
        sqlComm = New SQLiteCommand("UPDATE " & TableString & " SET ButtonName = @NewButtonName WHERE ButtonName = @OldButtonName", sqlConnection1)
        sqlComm.Parameters.AddWithValue("@NewButtonName", Trim(NewButtonName))
        sqlComm.Parameters.AddWithValue("@OldButtonName", SelButtonName)
        sqlConnection1.Open()
        Try
            sqlComm.ExecuteNonQuery()
        Finally
            sqlConnection1.Close()
        End Try
        RefreshQuickButtons()
        ' Gets the name as typed, while the database holds its trimmed form. For example, " Notes
        ' " is stored as "Notes" but passed here as " Notes ".
        Call ChangePicture(NewButtonName)
    End Sub

    ''' <summary>
    ''' Renames the button shown in LblCom2, with the same prompt, the same cancel handling and the
    ''' same name-only UPDATE.
    ''' </summary>
    Private Sub PictureBox7_Click(sender As Object, e As EventArgs) Handles PictureBox7.Click
        PictureBox7.Top = PictureBox7.Top + 1
        Pause(0.04)
        PictureBox7.Top = PictureBox7.Top - 1
        Dim NewButtonName As String
        Dim sqlConnection1 As SQLiteConnection
        Dim sqlComm As SQLiteCommand
        Dim SelButtonName As String

        SelButtonName = LblCom2.Text
        ' After the prompt closes, the reply is checked only through CnclChck, not through the
        ' returned text.
        NewButtonName = inputbox1("Enter the desired name for this Button :", "")
        If CnclChck = True Then
            MsgBox("Operation Canceled!", vbCritical, "Operation Canceled!")
            CnclChck = False
            Exit Sub
        End If

        OpenQuickButtons()
        sqlConnection1 = New SQLiteConnection(SQLConnectionString)
        ' Any row in any sub-menu whose name equals LblCom2's text is renamed.
        sqlComm = New SQLiteCommand("UPDATE " & TableString & " SET ButtonName = @NewButtonName WHERE ButtonName = @OldButtonName", sqlConnection1)
        sqlComm.Parameters.AddWithValue("@NewButtonName", Trim(NewButtonName))
        sqlComm.Parameters.AddWithValue("@OldButtonName", SelButtonName)
        sqlConnection1.Open()
        Try
            sqlComm.ExecuteNonQuery()
        Finally
            sqlConnection1.Close()
        End Try
        RefreshQuickButtons()
        ' Runs after the refresh, with the untrimmed input.
        Call ChangePicture(NewButtonName)
    End Sub

    ''' <summary>
    ''' Renames the button shown in LblCom3, the first row that also has a move-down handler.
    ''' </summary>
    Private Sub PictureBox11_Click(sender As Object, e As EventArgs) Handles PictureBox11.Click
        PictureBox11.Top = PictureBox11.Top + 1
        Pause(0.04)
        PictureBox11.Top = PictureBox11.Top - 1
        Dim NewButtonName As String
        Dim sqlConnection1 As SQLiteConnection
        Dim sqlComm As SQLiteCommand
        Dim SelButtonName As String
        SelButtonName = LblCom3.Text
        NewButtonName = inputbox1("Enter the desired name for this Button :", "")
        ' A cancelled prompt shows a message and writes nothing, and the flag is cleared before
        ' leaving.
        If CnclChck = True Then
            MsgBox("Operation Canceled!", vbCritical, "Operation Canceled!")
            CnclChck = False
            Exit Sub
        End If
        OpenQuickButtons()
        sqlConnection1 = New SQLiteConnection(SQLConnectionString)
        ' The row's SubMenu and ButtonOrder stay as they were.
        sqlComm = New SQLiteCommand("UPDATE " & TableString & " SET ButtonName = @NewButtonName WHERE ButtonName = @OldButtonName", sqlConnection1)
        sqlComm.Parameters.AddWithValue("@NewButtonName", Trim(NewButtonName))
        sqlComm.Parameters.AddWithValue("@OldButtonName", SelButtonName)
        sqlConnection1.Open()
        Try
            sqlComm.ExecuteNonQuery()
        Finally
            sqlConnection1.Close()
        End Try
        RefreshQuickButtons()
        Call ChangePicture(NewButtonName)
    End Sub

    ''' <summary>
    ''' Renames the button shown in LblCom4, following the same steps as the other rename handlers.
    ''' </summary>
    Private Sub PictureBox15_Click(sender As Object, e As EventArgs) Handles PictureBox15.Click
        PictureBox15.Top = PictureBox15.Top + 1
        Pause(0.04)
        PictureBox15.Top = PictureBox15.Top - 1
        Dim NewButtonName As String
        Dim sqlConnection1 As SQLiteConnection
        Dim sqlComm As SQLiteCommand
        Dim SelButtonName As String
        SelButtonName = LblCom4.Text
        NewButtonName = inputbox1("Enter the desired name for this Button :", "")
        If CnclChck = True Then
            MsgBox("Operation Canceled!", vbCritical, "Operation Canceled!")
            CnclChck = False
            Exit Sub
        End If
        OpenQuickButtons()
        sqlConnection1 = New SQLiteConnection(SQLConnectionString)
        sqlComm = New SQLiteCommand("UPDATE " & TableString & " SET ButtonName = @NewButtonName WHERE ButtonName = @OldButtonName", sqlConnection1)
        sqlComm.Parameters.AddWithValue("@NewButtonName", Trim(NewButtonName))
        sqlComm.Parameters.AddWithValue("@OldButtonName", SelButtonName)
        sqlConnection1.Open()
        Try
            sqlComm.ExecuteNonQuery()
        Finally
            sqlConnection1.Close()
        End Try
        RefreshQuickButtons()
        Call ChangePicture(NewButtonName)
    End Sub

    ''' <summary>
    ''' Renames the button shown in LblCom5, with the same prompt, cancel check and update.
    ''' </summary>
    Private Sub PictureBox19_Click(sender As Object, e As EventArgs) Handles PictureBox19.Click
        PictureBox19.Top = PictureBox19.Top + 1
        Pause(0.04)
        PictureBox19.Top = PictureBox19.Top - 1
        Dim NewButtonName As String
        Dim sqlConnection1 As SQLiteConnection
        Dim sqlComm As SQLiteCommand
        Dim SelButtonName As String
        SelButtonName = LblCom5.Text
        NewButtonName = inputbox1("Enter the desired name for this Button :", "")
        If CnclChck = True Then
            MsgBox("Operation Canceled!", vbCritical, "Operation Canceled!")
            CnclChck = False
            Exit Sub
        End If
        OpenQuickButtons()
        sqlConnection1 = New SQLiteConnection(SQLConnectionString)
        ' If no row has the label's exact text, for example because it has extra spaces, the
        ' update matches nothing, but the refresh and ChangePicture still run.
        sqlComm = New SQLiteCommand("UPDATE " & TableString & " SET ButtonName = @NewButtonName WHERE ButtonName = @OldButtonName", sqlConnection1)
        sqlComm.Parameters.AddWithValue("@NewButtonName", Trim(NewButtonName))
        sqlComm.Parameters.AddWithValue("@OldButtonName", SelButtonName)
        sqlConnection1.Open()
        Try
            sqlComm.ExecuteNonQuery()
        Finally
            sqlConnection1.Close()
        End Try
        RefreshQuickButtons()
        Call ChangePicture(NewButtonName)
    End Sub

    ''' <summary>
    ''' Renames the button shown in LblCom6, with the same prompt, cancel check and update.
    ''' </summary>
    Private Sub PictureBox23_Click(sender As Object, e As EventArgs) Handles PictureBox23.Click
        PictureBox23.Top = PictureBox23.Top + 1
        Pause(0.04)
        PictureBox23.Top = PictureBox23.Top - 1
        Dim NewButtonName As String
        Dim sqlConnection1 As SQLiteConnection
        Dim sqlComm As SQLiteCommand
        Dim SelButtonName As String
        SelButtonName = LblCom6.Text
        NewButtonName = inputbox1("Enter the desired name for this Button :", "")
        If CnclChck = True Then
            MsgBox("Operation Canceled!", vbCritical, "Operation Canceled!")
            CnclChck = False
            Exit Sub
        End If
        OpenQuickButtons()
        sqlConnection1 = New SQLiteConnection(SQLConnectionString)
        sqlComm = New SQLiteCommand("UPDATE " & TableString & " SET ButtonName = @NewButtonName WHERE ButtonName = @OldButtonName", sqlConnection1)
        sqlComm.Parameters.AddWithValue("@NewButtonName", Trim(NewButtonName))
        sqlComm.Parameters.AddWithValue("@OldButtonName", SelButtonName)
        sqlConnection1.Open()
        Try
            sqlComm.ExecuteNonQuery()
        Finally
            sqlConnection1.Close()
        End Try
        ' The order is the same as in the other rename handlers: close the connection, refresh,
        ' then ChangePicture.
        RefreshQuickButtons()
        Call ChangePicture(NewButtonName)
    End Sub

    ''' <summary>
    ''' Renames the button shown in LblCom7, the last of the seven label rows.
    ''' </summary>
    Private Sub PictureBox27_Click(sender As Object, e As EventArgs) Handles PictureBox27.Click
        PictureBox27.Top = PictureBox27.Top + 1
        Pause(0.04)
        PictureBox27.Top = PictureBox27.Top - 1
        Dim NewButtonName As String
        Dim sqlConnection1 As SQLiteConnection
        Dim sqlComm As SQLiteCommand
        Dim SelButtonName As String
        SelButtonName = LblCom7.Text
        NewButtonName = inputbox1("Enter the desired name for this Button :", "")
        If CnclChck = True Then
            MsgBox("Operation Canceled!", vbCritical, "Operation Canceled!")
            CnclChck = False
            Exit Sub
        End If
        OpenQuickButtons()
        sqlConnection1 = New SQLiteConnection(SQLConnectionString)
        ' The new name is bound trimmed and the old name untrimmed, as in the other rename
        ' handlers.
        sqlComm = New SQLiteCommand("UPDATE " & TableString & " SET ButtonName = @NewButtonName WHERE ButtonName = @OldButtonName", sqlConnection1)
        sqlComm.Parameters.AddWithValue("@NewButtonName", Trim(NewButtonName))
        sqlComm.Parameters.AddWithValue("@OldButtonName", SelButtonName)
        sqlConnection1.Open()
        Try
            sqlComm.ExecuteNonQuery()
        Finally
            sqlConnection1.Close()
        End Try
        RefreshQuickButtons()
        Call ChangePicture(NewButtonName)
    End Sub

#End Region

#Region "Delete Labels"

    ''' <summary>
    ''' Deletes the button shown in LblCom1 after a Yes/No confirmation. It then moves every higher
    ''' ButtonOrder down by one so that the list stays gap-free.
    ''' </summary>
    Private Sub PictureBox3_Click(sender As Object, e As EventArgs) Handles PictureBox3.Click
        PictureBox3.Top = PictureBox3.Top + 1
        Pause(0.04)
        PictureBox3.Top = PictureBox3.Top - 1

        ' msgboxYN returns a string. Only the exact text "vbYes" goes on, and any other reply
        ' leaves the table untouched.
        If msgboxYN("Are you sure you would like to DELETE the selected Button?", "Yes", "No", False) = "vbYes" Then
            Dim selButtonName As String
            selButtonName = LblCom1.Text

            OpenQuickButtons()

            Dim ExecuteUpdate As SQLiteCommand
            Dim sqlConnection1 As New SQLiteConnection(SQLConnectionString)
            ' Looks the row up by trimmed name within the current sub-menu.
            Dim sqlComm As New SQLiteCommand("SELECT * FROM " & TableString & " WHERE SubMenu = @SubMenu and ButtonName=@ButtonName", sqlConnection1)
            Dim SQLReader As SQLiteDataReader
            sqlComm.Parameters.AddWithValue("@SubMenu", MainSubMenu)
            sqlComm.Parameters.AddWithValue("@ButtonName", Trim(selButtonName))
            ' Stays 0 if no row has this name. The DELETE and the shift below are then skipped.
            Dim iButtonOrder As Integer

            sqlConnection1.Open()
            SQLReader = sqlComm.ExecuteReader()
            Do While SQLReader.Read()
                ' Takes the order of the first matching row only.
                iButtonOrder = SQLReader("ButtonOrder")
                Exit Do
            Loop
            SQLReader.Close()

            If iButtonOrder <> 0 Then
                ' Deletes by order within the sub-menu, so a button of another sub-menu holding the
                ' same order stays.
                ExecuteUpdate = New SQLiteCommand("DELETE FROM " & TableString & " WHERE SubMenu = @SubMenu and ButtonOrder = @ButtonOrder", sqlConnection1)
                ExecuteUpdate.Parameters.AddWithValue("@SubMenu", MainSubMenu)
                ExecuteUpdate.Parameters.AddWithValue("@ButtonOrder", iButtonOrder)
                ExecuteUpdate.ExecuteNonQuery()

                ' Closes the gap left by the delete. With orders 1 to 5 and order 2 deleted, orders 3,
                ' 4 and 5 become 2, 3 and 4, so the move-down lookup still finds consecutive
                ' neighbours.
                ExecuteUpdate = New SQLiteCommand("UPDATE " & TableString & " SET ButtonOrder = ButtonOrder-1 WHERE ButtonOrder > @ButtonOrder", sqlConnection1)
                ExecuteUpdate.Parameters.AddWithValue("@ButtonOrder", iButtonOrder)
                ExecuteUpdate.ExecuteNonQuery()
            End If
            sqlConnection1.Close()
            ' Runs only on the Yes path, so a declined prompt causes no refresh.
            RefreshQuickButtons()
        End If
    End Sub

    ''' <summary>
    ''' Deletes the button shown in LblCom2 after confirmation and moves the higher orders down by
    ''' one, as for LblCom1.
    ''' </summary>
    Private Sub PictureBox10_Click(sender As Object, e As EventArgs) Handles PictureBox10.Click
        PictureBox10.Top = PictureBox10.Top + 1
        Pause(0.04)
        PictureBox10.Top = PictureBox10.Top - 1

        If msgboxYN("Are you sure you would like to DELETE the selected Button?", "Yes", "No", False) = "vbYes" Then
            Dim selButtonName As String
            selButtonName = LblCom2.Text

            OpenQuickButtons()

            Dim ExecuteUpdate As SQLiteCommand
            Dim sqlConnection1 As New SQLiteConnection(SQLConnectionString)
            ' The name is matched after trimming within the current sub-menu. The first row found
            ' supplies the order that is removed.
            Dim sqlComm As New SQLiteCommand("SELECT * FROM " & TableString & " WHERE SubMenu = @SubMenu and ButtonName=@ButtonName", sqlConnection1)
            Dim SQLReader As SQLiteDataReader
            sqlComm.Parameters.AddWithValue("@SubMenu", MainSubMenu)
            sqlComm.Parameters.AddWithValue("@ButtonName", Trim(selButtonName))
            Dim iButtonOrder As Integer

            sqlConnection1.Open()
            SQLReader = sqlComm.ExecuteReader()
            Do While SQLReader.Read()
                iButtonOrder = SQLReader("ButtonOrder")
                Exit Do
            Loop
            SQLReader.Close()

            If iButtonOrder <> 0 Then
                ' Example: if the name maps to order 4, the row at 4 in this sub-menu is deleted.
                ExecuteUpdate = New SQLiteCommand("DELETE FROM " & TableString & " WHERE SubMenu = @SubMenu and ButtonOrder = @ButtonOrder", sqlConnection1)
                ExecuteUpdate.Parameters.AddWithValue("@SubMenu", MainSubMenu)
                ExecuteUpdate.Parameters.AddWithValue("@ButtonOrder", iButtonOrder)
                ExecuteUpdate.ExecuteNonQuery()

                ' With order 4 deleted from orders 1 to 6, orders 5 and 6 become 4 and 5.
                ExecuteUpdate = New SQLiteCommand("UPDATE " & TableString & " SET ButtonOrder = ButtonOrder-1 WHERE ButtonOrder > @ButtonOrder", sqlConnection1)
                ExecuteUpdate.Parameters.AddWithValue("@ButtonOrder", iButtonOrder)
                ExecuteUpdate.ExecuteNonQuery()
            End If
            sqlConnection1.Close()
            RefreshQuickButtons()
        End If
    End Sub

#End Region

End Class
