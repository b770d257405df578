Partial Friend Class Form37
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Clicking it moves the button named in LblCom14 one place earlier.
    ''' </summary>
    Friend WithEvents PictureBox69 As System.Windows.Forms.PictureBox
    ''' <summary>
    ''' Clicking it moves the button named in LblCom13 one place earlier.
    ''' </summary>
    Friend WithEvents PictureBox73 As System.Windows.Forms.PictureBox
    ''' <summary>
    ''' Clicking it moves the button named in LblCom17 one place earlier.
    ''' </summary>
    Friend WithEvents PictureBox122 As System.Windows.Forms.PictureBox
    ''' <summary>
    ''' Clicking it moves the button named in LblCom16 one place earlier.
    ''' </summary>
    Friend WithEvents PictureBox126 As System.Windows.Forms.PictureBox
    ''' <summary>
    ''' Clicking it moves the button named in LblCom15 one place earlier.
    ''' </summary>
    Friend WithEvents PictureBox130 As System.Windows.Forms.PictureBox
    ''' <summary>
    ''' Clicking it moves the button named in LblCom11 one place later.
    ''' </summary>
    Friend WithEvents PictureBox80 As System.Windows.Forms.PictureBox
    ''' <summary>
    ''' Clicking it moves the button named in LblCom10 one place later.
    ''' </summary>
    Friend WithEvents PictureBox84 As System.Windows.Forms.PictureBox

    ''' <summary>
    ''' Moves the button named in LblCom13 one place earlier by swapping its ButtonOrder with the
    ''' largest smaller ButtonOrder in MainSubMenu. The table is left untouched when the button is
    ''' at order 1 or below, or when it has no predecessor.
    ''' </summary>
    Private Sub PictureBox73_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PictureBox73.Click
        ' Nudges the arrow down one pixel and, after Pause, back up again, so the control ends
        ' where it started.
        PictureBox73.Top = PictureBox73.Top + 1
        Pause(0.04)
        PictureBox73.Top = PictureBox73.Top - 1
        ' The name is read before OpenQuickButtons runs, so it is the label text as it stood when
        ' the click arrived.
        Dim VButtonName As String = LblCom13.Text
        OpenQuickButtons()
        Dim cn As New SQLite.SQLiteConnection(SQLConnectionString)

        ' The bound name is trimmed, so a label padded with spaces still matches the stored
        ' ButtonName exactly. The table name is concatenated into the SQL rather than bound, so
        ' TableString must hold a usable table name.
        Dim LookupCmd As New SQLite.SQLiteCommand("SELECT * FROM " & TableString & " WHERE SubMenu = @SubMenu and ButtonName=@ButtonName", cn)
        LookupCmd.Parameters.AddWithValue("@SubMenu", MainSubMenu)
        LookupCmd.Parameters.AddWithValue("@ButtonName", Trim(VButtonName))
        cn.Open()
        Dim LookupReader As SQLite.SQLiteDataReader = LookupCmd.ExecuteReader
        Dim ButtonOrderValue As Integer
        ' Only the first matching row is read. Any further rows with the same name and submenu are
        ' ignored, and if none match, ButtonOrderValue keeps the Integer default of 0.
        While (LookupReader.Read())
            ButtonOrderValue = LookupReader("ButtonOrder")
            Exit While
        End While

        ' Order 1 counts as already first. The default 0 left by a missing row also fails this
        ' test, so neither case reaches the queries below.
        If ButtonOrderValue > 1 Then
            Dim PreviousButtonOrderValue As String
            ' MAX over the orders below the current one picks the immediate predecessor even
            ' across gaps. With orders 1, 3 and 5 and the button at 5, the result is 3.
            Dim PreviousCmd As New SQLite.SQLiteCommand("SELECT MAX(ButtonOrder) FROM " & TableString & " WHERE SubMenu = @SubMenu and ButtonOrder < @ButtonOrder", cn)
            PreviousCmd.Parameters.AddWithValue("@SubMenu", MainSubMenu)
            PreviousCmd.Parameters.AddWithValue("@ButtonOrder", ButtonOrderValue)
            ' MAX over no rows yields NULL rather than an empty result, so NULL is mapped to 0 to
            ' mean no predecessor. When it is not NULL, the query runs a second time to fetch the
            ' value.
            If IsDBNull(PreviousCmd.ExecuteScalar) = True Then
                PreviousButtonOrderValue = 0
            Else
                PreviousButtonOrderValue = PreviousCmd.ExecuteScalar
            End If
            ' Zero is the no-predecessor marker here and the parking value in the swap below, so
            ' real orders are expected to start above 0.
            If PreviousButtonOrderValue <> 0 Then
                ' Three-step swap through 0. With current 5 and previous 3, row 5 becomes 0, then
                ' row 3 becomes 5, then row 0 becomes 3. Setting 5 straight to 3 would leave two
                ' rows at 3, and the next update could not tell them apart.
                Dim UpdCmd As New SQLite.SQLiteCommand("UPDATE " & TableString & " SET ButtonOrder = @TempButtonOrder WHERE SubMenu = @SubMenu and ButtonOrder = @CurrentButtonOrder", cn)
                UpdCmd.Parameters.AddWithValue("@SubMenu", MainSubMenu)
                UpdCmd.Parameters.AddWithValue("@TempButtonOrder", 0)
                UpdCmd.Parameters.AddWithValue("@CurrentButtonOrder", ButtonOrderValue)
                UpdCmd.ExecuteNonQuery()
                UpdCmd = New SQLite.SQLiteCommand("UPDATE " & TableString & " SET ButtonOrder = @NewButtonOrder WHERE SubMenu = @SubMenu and ButtonOrder = @PreviousButtonOrder", cn)
                UpdCmd.Parameters.AddWithValue("@SubMenu", MainSubMenu)
                UpdCmd.Parameters.AddWithValue("@NewButtonOrder", ButtonOrderValue)
                UpdCmd.Parameters.AddWithValue("@PreviousButtonOrder", PreviousButtonOrderValue)
                UpdCmd.ExecuteNonQuery()
                ' This step moves every row of the submenu sitting at 0 to the previous value. It relies on 0
                ' being free when the swap starts, so that only the parked row is affected.
                UpdCmd = New SQLite.SQLiteCommand("UPDATE " & TableString & " SET ButtonOrder = @NewButtonOrder WHERE SubMenu = @SubMenu and ButtonOrder = @TempButtonOrder", cn)
                UpdCmd.Parameters.AddWithValue("@SubMenu", MainSubMenu)
                UpdCmd.Parameters.AddWithValue("@NewButtonOrder", PreviousButtonOrderValue)
                UpdCmd.Parameters.AddWithValue("@TempButtonOrder", 0)
                UpdCmd.ExecuteNonQuery()
            End If
        End If

        ' The reader from the name lookup stays open through the updates and is closed only here,
        ' just before the connection.
        LookupReader.Close()
        cn.Close()
        ' Runs after cn.Close, once all three swap updates have executed.
        RefreshQuickButtons()

    End Sub

    ''' <summary>
    ''' Same up-move as PictureBox73_Click, for the button named in LblCom14. The handlers differ
    ''' only in the arrow nudged and the label read.
    ''' </summary>
    Private Sub PictureBox69_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PictureBox69.Click
        PictureBox69.Top = PictureBox69.Top + 1
        Pause(0.04)
        PictureBox69.Top = PictureBox69.Top - 1
        ' VButtonName is the only input that differs between the up handlers.
        Dim VButtonName As String = LblCom14.Text
        OpenQuickButtons()
        Dim cn As New SQLite.SQLiteConnection(SQLConnectionString)

        Dim LookupCmd As New SQLite.SQLiteCommand("SELECT * FROM " & TableString & " WHERE SubMenu = @SubMenu and ButtonName=@ButtonName", cn)
        LookupCmd.Parameters.AddWithValue("@SubMenu", MainSubMenu)
        LookupCmd.Parameters.AddWithValue("@ButtonName", Trim(VButtonName))
        cn.Open()
        Dim LookupReader As SQLite.SQLiteDataReader = LookupCmd.ExecuteReader
        Dim ButtonOrderValue As Integer
        While (LookupReader.Read())
            ButtonOrderValue = LookupReader("ButtonOrder")
            Exit While
        End While

        ' Example: with orders 1, 2 and 4 and this button at 2, the test passes and the button
        ' swaps with 1. At order 1 the handler goes straight to closing the reader.
        If ButtonOrderValue > 1 Then
            ' Declared as String, so the scalar and the 0 are held as text, and the <> 0 test
            ' below relies on VB converting the text back to a number.
            Dim PreviousButtonOrderValue As String
            Dim PreviousCmd As New SQLite.SQLiteCommand("SELECT MAX(ButtonOrder) FROM " & TableString & " WHERE SubMenu = @SubMenu and ButtonOrder < @ButtonOrder", cn)
            PreviousCmd.Parameters.AddWithValue("@SubMenu", MainSubMenu)
            PreviousCmd.Parameters.AddWithValue("@ButtonOrder", ButtonOrderValue)
            If IsDBNull(PreviousCmd.ExecuteScalar) = True Then
                PreviousButtonOrderValue = 0
            Else
                PreviousButtonOrderValue = PreviousCmd.ExecuteScalar
            End If
            ' The swap happens only when a predecessor exists, so a click on the first button
            ' changes nothing in the table.
            If PreviousButtonOrderValue <> 0 Then
                Dim UpdCmd As New SQLite.SQLiteCommand("UPDATE " & TableString & " SET ButtonOrder = @TempButtonOrder WHERE SubMenu = @SubMenu and ButtonOrder = @CurrentButtonOrder", cn)
                UpdCmd.Parameters.AddWithValue("@SubMenu", MainSubMenu)
                UpdCmd.Parameters.AddWithValue("@TempButtonOrder", 0)
                UpdCmd.Parameters.AddWithValue("@CurrentButtonOrder", ButtonOrderValue)
                UpdCmd.ExecuteNonQuery()
                UpdCmd = New SQLite.SQLiteCommand("UPDATE " & TableString & " SET ButtonOrder = @NewButtonOrder WHERE SubMenu = @SubMenu and ButtonOrder = @PreviousButtonOrder", cn)
                UpdCmd.Parameters.AddWithValue("@SubMenu", MainSubMenu)
                UpdCmd.Parameters.AddWithValue("@NewButtonOrder", ButtonOrderValue)
                UpdCmd.Parameters.AddWithValue("@PreviousButtonOrder", PreviousButtonOrderValue)
                UpdCmd.ExecuteNonQuery()
                UpdCmd = New SQLite.SQLiteCommand("UPDATE " & TableString & " SET ButtonOrder = @NewButtonOrder WHERE SubMenu = @SubMenu and ButtonOrder = @TempButtonOrder", cn)
                UpdCmd.Parameters.AddWithValue("@SubMenu", MainSubMenu)
                UpdCmd.Parameters.AddWithValue("@NewButtonOrder", PreviousButtonOrderValue)
                UpdCmd.Parameters.AddWithValue("@TempButtonOrder", 0)
                UpdCmd.ExecuteNonQuery()
            End If
        End If

        ' The reader is closed before the connection it reads from.
        LookupReader.Close()
        cn.Close()
        RefreshQuickButtons()

    End Sub

    ''' <summary>
    ''' Moves the button named in LblCom15 one place earlier, using the same lookup, MAX neighbour
    ''' query and three-step swap as the other up handlers.
    ''' </summary>
    Private Sub PictureBox130_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PictureBox130.Click
        PictureBox130.Top = PictureBox130.Top + 1
        Pause(0.04)
        PictureBox130.Top = PictureBox130.Top - 1
        Dim VButtonName As String = LblCom15.Text
        OpenQuickButtons()
        Dim cn As New SQLite.SQLiteConnection(SQLConnectionString)

        Dim LookupCmd As New SQLite.SQLiteCommand("SELECT * FROM " & TableString & " WHERE SubMenu = @SubMenu and ButtonName=@ButtonName", cn)
        LookupCmd.Parameters.AddWithValue("@SubMenu", MainSubMenu)
        LookupCmd.Parameters.AddWithValue("@ButtonName", Trim(VButtonName))
        cn.Open()
        ' The reader holds the row located by submenu and name, and only its ButtonOrder column is
        ' used.
        Dim LookupReader As SQLite.SQLiteDataReader = LookupCmd.ExecuteReader
        Dim ButtonOrderValue As Integer
        While (LookupReader.Read())
            ButtonOrderValue = LookupReader("ButtonOrder")
            Exit While
        End While

        ' A button already at 1, or a name with no row (order left at 0), ends the handler after
        ' the redraw without any update.
        If ButtonOrderValue > 1 Then
            Dim PreviousButtonOrderValue As String
            Dim PreviousCmd As New SQLite.SQLiteCommand("SELECT MAX(ButtonOrder) FROM " & TableString & " WHERE SubMenu = @SubMenu and ButtonOrder < @ButtonOrder", cn)
            PreviousCmd.Parameters.AddWithValue("@SubMenu", MainSubMenu)
            PreviousCmd.Parameters.AddWithValue("@ButtonOrder", ButtonOrderValue)
            ' A NULL here means no smaller order exists in MainSubMenu, for example when the
            ' button's order is the lowest even though it is above 1.
            If IsDBNull(PreviousCmd.ExecuteScalar) = True Then
                PreviousButtonOrderValue = 0
            Else
                PreviousButtonOrderValue = PreviousCmd.ExecuteScalar
            End If
            ' Example: with orders 2, 7 and 9 and this button at 7, the previous order is 2. After
            ' the swap this button holds 2 and the other holds 7.
            If PreviousButtonOrderValue <> 0 Then
                Dim UpdCmd As New SQLite.SQLiteCommand("UPDATE " & TableString & " SET ButtonOrder = @TempButtonOrder WHERE SubMenu = @SubMenu and ButtonOrder = @CurrentButtonOrder", cn)
                UpdCmd.Parameters.AddWithValue("@SubMenu", MainSubMenu)
                UpdCmd.Parameters.AddWithValue("@TempButtonOrder", 0)
                UpdCmd.Parameters.AddWithValue("@CurrentButtonOrder", ButtonOrderValue)
                UpdCmd.ExecuteNonQuery()
                UpdCmd = New SQLite.SQLiteCommand("UPDATE " & TableString & " SET ButtonOrder = @NewButtonOrder WHERE SubMenu = @SubMenu and ButtonOrder = @PreviousButtonOrder", cn)
                UpdCmd.Parameters.AddWithValue("@SubMenu", MainSubMenu)
                UpdCmd.Parameters.AddWithValue("@NewButtonOrder", ButtonOrderValue)
                UpdCmd.Parameters.AddWithValue("@PreviousButtonOrder", PreviousButtonOrderValue)
                UpdCmd.ExecuteNonQuery()
                UpdCmd = New SQLite.SQLiteCommand("UPDATE " & TableString & " SET ButtonOrder = @NewButtonOrder WHERE SubMenu = @SubMenu and ButtonOrder = @TempButtonOrder", cn)
                UpdCmd.Parameters.AddWithValue("@SubMenu", MainSubMenu)
                UpdCmd.Parameters.AddWithValue("@NewButtonOrder", PreviousButtonOrderValue)
                UpdCmd.Parameters.AddWithValue("@TempButtonOrder", 0)
                UpdCmd.ExecuteNonQuery()
            End If
        End If

        ' Closing order matches the other handlers: reader, then connection, then redraw.
        LookupReader.Close()
        cn.Close()
        RefreshQuickButtons()

    End Sub

    ''' <summary>
    ''' Moves the button named in LblCom16 one place earlier, swapping orders with its nearest lower
    ''' neighbour in MainSubMenu.
    ''' </summary>
    Private Sub PictureBox126_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PictureBox126.Click
        PictureBox126.Top = PictureBox126.Top + 1
        Pause(0.04)
        PictureBox126.Top = PictureBox126.Top - 1
        Dim VButtonName As String = LblCom16.Text
        OpenQuickButtons()
        Dim cn As New SQLite.SQLiteConnection(SQLConnectionString)

        Dim LookupCmd As New SQLite.SQLiteCommand("SELECT * FROM " & TableString & " WHERE SubMenu = @SubMenu and ButtonName=@ButtonName", cn)
        LookupCmd.Parameters.AddWithValue("@SubMenu", MainSubMenu)
        LookupCmd.Parameters.AddWithValue("@ButtonName", Trim(VButtonName))
        cn.Open()
        Dim LookupReader As SQLite.SQLiteDataReader = LookupCmd.ExecuteReader
        Dim ButtonOrderValue As Integer
        While (LookupReader.Read())
            ButtonOrderValue = LookupReader("ButtonOrder")
            Exit While
        End While

        ' The guard rules out 0 as the current order, which keeps 0 free to serve as the parking
        ' value.
        If ButtonOrderValue > 1 Then
            Dim PreviousButtonOrderValue As String
            Dim PreviousCmd As New SQLite.SQLiteCommand("SELECT MAX(ButtonOrder) FROM " & TableString & " WHERE SubMenu = @SubMenu and ButtonOrder < @ButtonOrder", cn)
            PreviousCmd.Parameters.AddWithValue("@SubMenu", MainSubMenu)
            PreviousCmd.Parameters.AddWithValue("@ButtonOrder", ButtonOrderValue)
            If IsDBNull(PreviousCmd.ExecuteScalar) = True Then
                PreviousButtonOrderValue = 0
            Else
                PreviousButtonOrderValue = PreviousCmd.ExecuteScalar
            End If
            ' The three updates run one after another on the same open connection, and their order
            ' is fixed: park, shift the neighbour, then unpark.
            If PreviousButtonOrderValue <> 0 Then
                Dim UpdCmd As New SQLite.SQLiteCommand("UPDATE " & TableString & " SET ButtonOrder = @TempButtonOrder WHERE SubMenu = @SubMenu and ButtonOrder = @CurrentButtonOrder", cn)
                UpdCmd.Parameters.AddWithValue("@SubMenu", MainSubMenu)
                UpdCmd.Parameters.AddWithValue("@TempButtonOrder", 0)
                UpdCmd.Parameters.AddWithValue("@CurrentButtonOrder", ButtonOrderValue)
                UpdCmd.ExecuteNonQuery()
                UpdCmd = New SQLite.SQLiteCommand("UPDATE " & TableString & " SET ButtonOrder = @NewButtonOrder WHERE SubMenu = @SubMenu and ButtonOrder = @PreviousButtonOrder", cn)
                UpdCmd.Parameters.AddWithValue("@SubMenu", MainSubMenu)
                UpdCmd.Parameters.AddWithValue("@NewButtonOrder", ButtonOrderValue)
                UpdCmd.Parameters.AddWithValue("@PreviousButtonOrder", PreviousButtonOrderValue)
                UpdCmd.ExecuteNonQuery()
                UpdCmd = New SQLite.SQLiteCommand("UPDATE " & TableString & " SET ButtonOrder = @NewButtonOrder WHERE SubMenu = @SubMenu and ButtonOrder = @TempButtonOrder", cn)
                UpdCmd.Parameters.AddWithValue("@SubMenu", MainSubMenu)
                UpdCmd.Parameters.AddWithValue("@NewButtonOrder", PreviousButtonOrderValue)
                UpdCmd.Parameters.AddWithValue("@TempButtonOrder", 0)
                UpdCmd.ExecuteNonQuery()
            End If
        End If

        ' Reached whether or not a swap happened, so the redraw always follows a click.
        LookupReader.Close()
        cn.Close()
        RefreshQuickButtons()

    End Sub

    ''' <summary>
    ''' Moves the button named in LblCom17 one place earlier, in the same way as the other up
    ''' handlers.
    ''' </summary>
    Private Sub PictureBox122_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PictureBox122.Click
        PictureBox122.Top = PictureBox122.Top + 1
        Pause(0.04)
        PictureBox122.Top = PictureBox122.Top - 1
        ' Taken from LblCom17 before OpenQuickButtons is called, like the other handlers.
        Dim VButtonName As String = LblCom17.Text
        OpenQuickButtons()
        Dim cn As New SQLite.SQLiteConnection(SQLConnectionString)

        Dim LookupCmd As New SQLite.SQLiteCommand("SELECT * FROM " & TableString & " WHERE SubMenu = @SubMenu and ButtonName=@ButtonName", cn)
        LookupCmd.Parameters.AddWithValue("@SubMenu", MainSubMenu)
        LookupCmd.Parameters.AddWithValue("@ButtonName", Trim(VButtonName))
        cn.Open()
        Dim LookupReader As SQLite.SQLiteDataReader = LookupCmd.ExecuteReader
        Dim ButtonOrderValue As Integer
        While (LookupReader.Read())
            ButtonOrderValue = LookupReader("ButtonOrder")
            Exit While
        End While

        ' With a single button in the submenu at order 1, this test already stops the handler. At
        ' a higher order, the MAX query yields NULL and the swap is skipped.
        If ButtonOrderValue > 1 Then
            Dim PreviousButtonOrderValue As String
            Dim PreviousCmd As New SQLite.SQLiteCommand("SELECT MAX(ButtonOrder) FROM " & TableString & " WHERE SubMenu = @SubMenu and ButtonOrder < @ButtonOrder", cn)
            PreviousCmd.Parameters.AddWithValue("@SubMenu", MainSubMenu)
            PreviousCmd.Parameters.AddWithValue("@ButtonOrder", ButtonOrderValue)
            If IsDBNull(PreviousCmd.ExecuteScalar) = True Then
                PreviousButtonOrderValue = 0
            Else
                PreviousButtonOrderValue = PreviousCmd.ExecuteScalar
            End If
            ' Example: current 4 and previous 3 give row 4 → 0, row 3 → 4, then row 0 → 3, so
            ' adjacent orders simply trade places.
            If PreviousButtonOrderValue <> 0 Then
                Dim UpdCmd As New SQLite.SQLiteCommand("UPDATE " & TableString & " SET ButtonOrder = @TempButtonOrder WHERE SubMenu = @SubMenu and ButtonOrder = @CurrentButtonOrder", cn)
                UpdCmd.Parameters.AddWithValue("@SubMenu", MainSubMenu)
                UpdCmd.Parameters.AddWithValue("@TempButtonOrder", 0)
                UpdCmd.Parameters.AddWithValue("@CurrentButtonOrder", ButtonOrderValue)
                UpdCmd.ExecuteNonQuery()
                UpdCmd = New SQLite.SQLiteCommand("UPDATE " & TableString & " SET ButtonOrder = @NewButtonOrder WHERE SubMenu = @SubMenu and ButtonOrder = @PreviousButtonOrder", cn)
                UpdCmd.Parameters.AddWithValue("@SubMenu", MainSubMenu)
                UpdCmd.Parameters.AddWithValue("@NewButtonOrder", ButtonOrderValue)
                UpdCmd.Parameters.AddWithValue("@PreviousButtonOrder", PreviousButtonOrderValue)
                UpdCmd.ExecuteNonQuery()
                UpdCmd = New SQLite.SQLiteCommand("UPDATE " & TableString & " SET ButtonOrder = @NewButtonOrder WHERE SubMenu = @SubMenu and ButtonOrder = @TempButtonOrder", cn)
                UpdCmd.Parameters.AddWithValue("@SubMenu", MainSubMenu)
                UpdCmd.Parameters.AddWithValue("@NewButtonOrder", PreviousButtonOrderValue)
                UpdCmd.Parameters.AddWithValue("@TempButtonOrder", 0)
                UpdCmd.ExecuteNonQuery()
            End If
        End If

        LookupReader.Close()
        cn.Close()
        ' Called last, after the connection is closed, whatever path the handler took.
        RefreshQuickButtons()

    End Sub

    ''' <summary>
    ''' Moves the button named in LblCom8 one place later by swapping its ButtonOrder with the
    ''' smallest larger ButtonOrder in MainSubMenu. The table is left untouched when no larger order
    ''' exists.
    ''' </summary>
    Private Sub PictureBox92_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PictureBox92.Click
        PictureBox92.Top = PictureBox92.Top + 1
        Pause(0.04)
        PictureBox92.Top = PictureBox92.Top - 1
        ' The down handlers read the labels LblCom8 to LblCom11, which are separate from the
        ' labels read by the up handlers.
        Dim VButtonName As String = LblCom8.Text
        OpenQuickButtons()
        Dim cn As New SQLite.SQLiteConnection(SQLConnectionString)

        Dim LookupCmd As New SQLite.SQLiteCommand("SELECT * FROM " & TableString & " WHERE SubMenu = @SubMenu and ButtonName=@ButtonName", cn)
        LookupCmd.Parameters.AddWithValue("@SubMenu", MainSubMenu)
        LookupCmd.Parameters.AddWithValue("@ButtonName", Trim(VButtonName))
        cn.Open()
        Dim LookupReader As SQLite.SQLiteDataReader = LookupCmd.ExecuteReader
        Dim ButtonOrderValue As Integer
        While (LookupReader.Read())
            ButtonOrderValue = LookupReader("ButtonOrder")
            Exit While
        End While

        ' Unlike the up handlers, there is no guard on ButtonOrderValue first. The neighbour query
        ' alone decides whether a move happens.
        Dim NextButtonOrderValue As String
        ' MIN over the larger orders picks the immediate successor across gaps. With orders 2, 6
        ' and 9 and the button at 2, the result is 6.
        Dim NextCmd As New SQLite.SQLiteCommand("SELECT MIN(ButtonOrder) FROM " & TableString & " WHERE SubMenu = @SubMenu and ButtonOrder > @ButtonOrder", cn)
        NextCmd.Parameters.AddWithValue("@SubMenu", MainSubMenu)
        NextCmd.Parameters.AddWithValue("@ButtonOrder", ButtonOrderValue)
        ' NULL from MIN over no rows means the button is already last. It becomes 0, which skips
        ' the swap.
        If IsDBNull(NextCmd.ExecuteScalar) = True Then
            NextButtonOrderValue = 0
        Else
            NextButtonOrderValue = NextCmd.ExecuteScalar
        End If
        If NextButtonOrderValue <> 0 Then
            ' Example: current 2 and next 6 give row 2 → 0, then row 6 → 2, then row 0 → 6. The
            ' two buttons trade places while every other order stays as it was.
            Dim UpdCmd As New SQLite.SQLiteCommand("UPDATE " & TableString & " SET ButtonOrder = @TempButtonOrder WHERE SubMenu = @SubMenu and ButtonOrder = @CurrentButtonOrder", cn)
            UpdCmd.Parameters.AddWithValue("@SubMenu", MainSubMenu)
            UpdCmd.Parameters.AddWithValue("@TempButtonOrder", 0)
            UpdCmd.Parameters.AddWithValue("@CurrentButtonOrder", ButtonOrderValue)
            UpdCmd.ExecuteNonQuery()
            UpdCmd = New SQLite.SQLiteCommand("UPDATE " & TableString & " SET ButtonOrder = @NewButtonOrder WHERE SubMenu = @SubMenu and ButtonOrder = @NextButtonOrder", cn)
            UpdCmd.Parameters.AddWithValue("@SubMenu", MainSubMenu)
            UpdCmd.Parameters.AddWithValue("@NewButtonOrder", ButtonOrderValue)
            UpdCmd.Parameters.AddWithValue("@NextButtonOrder", NextButtonOrderValue)
            UpdCmd.ExecuteNonQuery()
            ' The parked row leaves 0 only in this step, so 0 is free again once the handler
            ' finishes.
            UpdCmd = New SQLite.SQLiteCommand("UPDATE " & TableString & " SET ButtonOrder = @NewButtonOrder WHERE SubMenu = @SubMenu and ButtonOrder = @TempButtonOrder", cn)
            UpdCmd.Parameters.AddWithValue("@SubMenu", MainSubMenu)
            UpdCmd.Parameters.AddWithValue("@NewButtonOrder", NextButtonOrderValue)
            UpdCmd.Parameters.AddWithValue("@TempButtonOrder", 0)
            UpdCmd.ExecuteNonQuery()
        End If

        ' The lookup reader stays open across the updates and is closed only here.
        LookupReader.Close()
        cn.Close()
        RefreshQuickButtons()

    End Sub

    ''' <summary>
    ''' Moves the button named in LblCom9 one place later, using the same MIN neighbour query and
    ''' three-step swap as PictureBox92_Click.
    ''' </summary>
    Private Sub PictureBox88_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PictureBox88.Click
        PictureBox88.Top = PictureBox88.Top + 1
        Pause(0.04)
        PictureBox88.Top = PictureBox88.Top - 1
        ' Only this label and the nudged arrow distinguish this handler from the other down
        ' handlers.
        Dim VButtonName As String = LblCom9.Text
        OpenQuickButtons()
        Dim cn As New SQLite.SQLiteConnection(SQLConnectionString)

        Dim LookupCmd As New SQLite.SQLiteCommand("SELECT * FROM " & TableString & " WHERE SubMenu = @SubMenu and ButtonName=@ButtonName", cn)
        LookupCmd.Parameters.AddWithValue("@SubMenu", MainSubMenu)
        LookupCmd.Parameters.AddWithValue("@ButtonName", Trim(VButtonName))
        cn.Open()
        Dim LookupReader As SQLite.SQLiteDataReader = LookupCmd.ExecuteReader
        Dim ButtonOrderValue As Integer
        While (LookupReader.Read())
            ButtonOrderValue = LookupReader("ButtonOrder")
            Exit While
        End While

        ' Held as String, so the <> 0 test below depends on VB converting the text to a number.
        Dim NextButtonOrderValue As String
        Dim NextCmd As New SQLite.SQLiteCommand("SELECT MIN(ButtonOrder) FROM " & TableString & " WHERE SubMenu = @SubMenu and ButtonOrder > @ButtonOrder", cn)
        NextCmd.Parameters.AddWithValue("@SubMenu", MainSubMenu)
        NextCmd.Parameters.AddWithValue("@ButtonOrder", ButtonOrderValue)
        If IsDBNull(NextCmd.ExecuteScalar) = True Then
            NextButtonOrderValue = 0
        Else
            NextButtonOrderValue = NextCmd.ExecuteScalar
        End If
        ' Example: with orders 1, 2 and 3 and this button at 3, MIN finds nothing, the value is 0
        ' and nothing is updated.
        If NextButtonOrderValue <> 0 Then
            Dim UpdCmd As New SQLite.SQLiteCommand("UPDATE " & TableString & " SET ButtonOrder = @TempButtonOrder WHERE SubMenu = @SubMenu and ButtonOrder = @CurrentButtonOrder", cn)
            UpdCmd.Parameters.AddWithValue("@SubMenu", MainSubMenu)
            UpdCmd.Parameters.AddWithValue("@TempButtonOrder", 0)
            UpdCmd.Parameters.AddWithValue("@CurrentButtonOrder", ButtonOrderValue)
            UpdCmd.ExecuteNonQuery()
            UpdCmd = New SQLite.SQLiteCommand("UPDATE " & TableString & " SET ButtonOrder = @NewButtonOrder WHERE SubMenu = @SubMenu and ButtonOrder = @NextButtonOrder", cn)
            UpdCmd.Parameters.AddWithValue("@SubMenu", MainSubMenu)
            UpdCmd.Parameters.AddWithValue("@NewButtonOrder", ButtonOrderValue)
            UpdCmd.Parameters.AddWithValue("@NextButtonOrder", NextButtonOrderValue)
            UpdCmd.ExecuteNonQuery()
            UpdCmd = New SQLite.SQLiteCommand("UPDATE " & TableString & " SET ButtonOrder = @NewButtonOrder WHERE SubMenu = @SubMenu and ButtonOrder = @TempButtonOrder", cn)
            UpdCmd.Parameters.AddWithValue("@SubMenu", MainSubMenu)
            UpdCmd.Parameters.AddWithValue("@NewButtonOrder", NextButtonOrderValue)
            UpdCmd.Parameters.AddWithValue("@TempButtonOrder", 0)
            UpdCmd.ExecuteNonQuery()
        End If

        ' Closing order: reader, then connection, then RefreshQuickButtons.
        LookupReader.Close()
        cn.Close()
        RefreshQuickButtons()

    End Sub

    ''' <summary>
    ''' Moves the button named in LblCom10 one place later by trading ButtonOrder values with its
    ''' nearest higher neighbour in MainSubMenu.
    ''' </summary>
    Private Sub PictureBox84_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PictureBox84.Click
        PictureBox84.Top = PictureBox84.Top + 1
        Pause(0.04)
        PictureBox84.Top = PictureBox84.Top - 1
        Dim VButtonName As String = LblCom10.Text
        OpenQuickButtons()
        Dim cn As New SQLite.SQLiteConnection(SQLConnectionString)

        Dim LookupCmd As New SQLite.SQLiteCommand("SELECT * FROM " & TableString & " WHERE SubMenu = @SubMenu and ButtonName=@ButtonName", cn)
        LookupCmd.Parameters.AddWithValue("@SubMenu", MainSubMenu)
        LookupCmd.Parameters.AddWithValue("@ButtonName", Trim(VButtonName))
        cn.Open()
        Dim LookupReader As SQLite.SQLiteDataReader = LookupCmd.ExecuteReader
        Dim ButtonOrderValue As Integer
        ' Exit While stops after the first row, so duplicate names in one submenu resolve to
        ' whichever row SQLite returns first.
        While (LookupReader.Read())
            ButtonOrderValue = LookupReader("ButtonOrder")
            Exit While
        End While

        Dim NextButtonOrderValue As String
        Dim NextCmd As New SQLite.SQLiteCommand("SELECT MIN(ButtonOrder) FROM " & TableString & " WHERE SubMenu = @SubMenu and ButtonOrder > @ButtonOrder", cn)
        NextCmd.Parameters.AddWithValue("@SubMenu", MainSubMenu)
        NextCmd.Parameters.AddWithValue("@ButtonOrder", ButtonOrderValue)
        If IsDBNull(NextCmd.ExecuteScalar) = True Then
            NextButtonOrderValue = 0
        Else
            NextButtonOrderValue = NextCmd.ExecuteScalar
        End If
        ' Only a real successor leads to the swap. The 0 from a NULL result means the button is
        ' last.
        If NextButtonOrderValue <> 0 Then
            Dim UpdCmd As New SQLite.SQLiteCommand("UPDATE " & TableString & " SET ButtonOrder = @TempButtonOrder WHERE SubMenu = @SubMenu and ButtonOrder = @CurrentButtonOrder", cn)
            UpdCmd.Parameters.AddWithValue("@SubMenu", MainSubMenu)
            UpdCmd.Parameters.AddWithValue("@TempButtonOrder", 0)
            UpdCmd.Parameters.AddWithValue("@CurrentButtonOrder", ButtonOrderValue)
            UpdCmd.ExecuteNonQuery()
            UpdCmd = New SQLite.SQLiteCommand("UPDATE " & TableString & " SET ButtonOrder = @NewButtonOrder WHERE SubMenu = @SubMenu and ButtonOrder = @NextButtonOrder", cn)
            UpdCmd.Parameters.AddWithValue("@SubMenu", MainSubMenu)
            UpdCmd.Parameters.AddWithValue("@NewButtonOrder", ButtonOrderValue)
            UpdCmd.Parameters.AddWithValue("@NextButtonOrder", NextButtonOrderValue)
            UpdCmd.ExecuteNonQuery()
            UpdCmd = New SQLite.SQLiteCommand("UPDATE " & TableString & " SET ButtonOrder = @NewButtonOrder WHERE SubMenu = @SubMenu and ButtonOrder = @TempButtonOrder", cn)
            UpdCmd.Parameters.AddWithValue("@SubMenu", MainSubMenu)
            UpdCmd.Parameters.AddWithValue("@NewButtonOrder", NextButtonOrderValue)
            UpdCmd.Parameters.AddWithValue("@TempButtonOrder", 0)
            UpdCmd.ExecuteNonQuery()
        End If

        ' Reached on both paths, so the reader and the connection are closed even when no swap
        ' happened.
        LookupReader.Close()
        cn.Close()
        RefreshQuickButtons()

    End Sub

    ''' <summary>
    ''' Moves the button named in LblCom11 one place later, in the same way as the other down
    ''' handlers.
    ''' </summary>
    Private Sub PictureBox80_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PictureBox80.Click
        PictureBox80.Top = PictureBox80.Top + 1
        Pause(0.04)
        PictureBox80.Top = PictureBox80.Top - 1
        Dim VButtonName As String = LblCom11.Text
        OpenQuickButtons()
        Dim cn As New SQLite.SQLiteConnection(SQLConnectionString)

        Dim LookupCmd As New SQLite.SQLiteCommand("SELECT * FROM " & TableString & " WHERE SubMenu = @SubMenu and ButtonName=@ButtonName", cn)
        LookupCmd.Parameters.AddWithValue("@SubMenu", MainSubMenu)
        LookupCmd.Parameters.AddWithValue("@ButtonName", Trim(VButtonName))
        cn.Open()
        Dim LookupReader As SQLite.SQLiteDataReader = LookupCmd.ExecuteReader
        Dim ButtonOrderValue As Integer
        ' ButtonOrder is converted to Integer here, so the neighbour queries compare against a
        ' whole number.
        While (LookupReader.Read())
            ButtonOrderValue = LookupReader("ButtonOrder")
            Exit While
        End While

        Dim NextButtonOrderValue As String
        Dim NextCmd As New SQLite.SQLiteCommand("SELECT MIN(ButtonOrder) FROM " & TableString & " WHERE SubMenu = @SubMenu and ButtonOrder > @ButtonOrder", cn)
        NextCmd.Parameters.AddWithValue("@SubMenu", MainSubMenu)
        NextCmd.Parameters.AddWithValue("@ButtonOrder", ButtonOrderValue)
        If IsDBNull(NextCmd.ExecuteScalar) = True Then
            NextButtonOrderValue = 0
        Else
            NextButtonOrderValue = NextCmd.ExecuteScalar
        End If
        ' Example: current 5 and next 8 give row 5 → 0, then row 8 → 5, then row 0 → 8. The
        ' parking step keeps the two updates from colliding on the same value.
        If NextButtonOrderValue <> 0 Then
            Dim UpdCmd As New SQLite.SQLiteCommand("UPDATE " & TableString & " SET ButtonOrder = @TempButtonOrder WHERE SubMenu = @SubMenu and ButtonOrder = @CurrentButtonOrder", cn)
            UpdCmd.Parameters.AddWithValue("@SubMenu", MainSubMenu)
            UpdCmd.Parameters.AddWithValue("@TempButtonOrder", 0)
            UpdCmd.Parameters.AddWithValue("@CurrentButtonOrder", ButtonOrderValue)
            UpdCmd.ExecuteNonQuery()
            UpdCmd = New SQLite.SQLiteCommand("UPDATE " & TableString & " SET ButtonOrder = @NewButtonOrder WHERE SubMenu = @SubMenu and ButtonOrder = @NextButtonOrder", cn)
            UpdCmd.Parameters.AddWithValue("@SubMenu", MainSubMenu)
            UpdCmd.Parameters.AddWithValue("@NewButtonOrder", ButtonOrderValue)
            UpdCmd.Parameters.AddWithValue("@NextButtonOrder", NextButtonOrderValue)
            UpdCmd.ExecuteNonQuery()
            UpdCmd = New SQLite.SQLiteCommand("UPDATE " & TableString & " SET ButtonOrder = @NewButtonOrder WHERE SubMenu = @SubMenu and ButtonOrder = @TempButtonOrder", cn)
            UpdCmd.Parameters.AddWithValue("@SubMenu", MainSubMenu)
            UpdCmd.Parameters.AddWithValue("@NewButtonOrder", NextButtonOrderValue)
            UpdCmd.Parameters.AddWithValue("@TempButtonOrder", 0)
            UpdCmd.ExecuteNonQuery()
        End If

        LookupReader.Close()
        cn.Close()
        ' Runs after the swap is written and the connection is closed, so it follows the completed
        ' reorder.
        RefreshQuickButtons()

    End Sub

End Class
