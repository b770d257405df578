Imports System.Data.SQLite
Partial Friend Class Form37
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Used only by ChangePicture, which sets its Filter on every use and replaces any earlier
    ''' value.
    ''' </summary>
    Friend WithEvents OpenFileDialog1 As System.Windows.Forms.OpenFileDialog
    Friend WithEvents PictureBox72 As System.Windows.Forms.PictureBox
    Friend WithEvents PictureBox76 As System.Windows.Forms.PictureBox
    ''' <summary>
    ''' Second set of arrows: PictureBox129 reads LblCom15, PictureBox125 reads LblCom16 and
    ''' PictureBox121 reads LblCom17.
    ''' </summary>
    Friend WithEvents PictureBox121 As System.Windows.Forms.PictureBox
    Friend WithEvents PictureBox125 As System.Windows.Forms.PictureBox
    Friend WithEvents PictureBox129 As System.Windows.Forms.PictureBox

    ''' <summary>
    ''' Moves the button named by LblCom12 one place later by swapping its ButtonOrder with the
    ''' smallest larger ButtonOrder in the same submenu. Example: with orders 3, 5 and 8 and this
    ''' button at 5, the neighbour query returns 8. The button is parked at 0, the button at 8
    ''' becomes 5, and then the parked row becomes 8. Gaps in the numbering are kept, not closed.
    ''' When the button is already last, nothing is written.
    ''' </summary>
    Private Sub PictureBox76_Click(sender As Object, e As EventArgs) Handles PictureBox76.Click
        ' Nudges the image down one pixel and back around the Pause call, giving visible press
        ' feedback before the database work starts.
        PictureBox76.Top = PictureBox76.Top + 1

        Pause(0.04)
        PictureBox76.Top = PictureBox76.Top - 1


        Dim ButtonName As String
        ' Read before OpenQuickButtons and the queries run, so the move applies to whatever name
        ' the label shows at click time.
        ButtonName = LblCom12.Text

        ' Keeps its Integer default of 0 when no row matches the name in this submenu.
        Dim qCurrentButtonOrder As Integer

        ' Each handler calls OpenQuickButtons before touching the database and RefreshQuickButtons
        ' after closing the connection, and that pairing should be kept when editing.
        OpenQuickButtons()

        Dim Con As New SQLiteConnection(SQLConnectionString)

        ' A table name can't be a parameter, so TableString is concatenated into the SQL while the
        ' submenu and name are bound as parameters.
        Dim Cmd As New SQLiteCommand("SELECT * FROM " + TableString + " WHERE SubMenu = @SubMenu and ButtonName=@ButtonName", Con)

        Cmd.Parameters.AddWithValue("@SubMenu", MainSubMenu)
        Cmd.Parameters.AddWithValue("@ButtonName", Trim(ButtonName))


        Dim Reader As SQLiteDataReader
        Con.Open()

        Reader = Cmd.ExecuteReader

        ' Only the first matching row is used. If the same name appears twice in a submenu,
        ' whichever row SQLite returns first decides which order is moved.
        While Reader.Read
            qCurrentButtonOrder = Reader("ButtonOrder")

            Exit While

        End While

        ' Finds the next later position, not current plus one: with orders 2 and 7 in the submenu
        ' and the button at 2, this returns 7.
        Dim Cmd2 As New SQLiteCommand("SELECT MIN(ButtonOrder) FROM " + TableString + " WHERE SubMenu = @SubMenu and ButtonOrder > @ButtonOrder", Con)
        Cmd2.Parameters.AddWithValue("@SubMenu", MainSubMenu)
        Cmd2.Parameters.AddWithValue("@ButtonOrder", qCurrentButtonOrder)

        ' Holds the neighbour's order as a String. The assignments below and the comparison with 0
        ' depend on Visual Basic's implicit conversion between text and numbers.
        Dim qNextButtonOrder As String

        ' MIN over no rows yields NULL, which arrives as DBNull, meaning no later button exists;
        ' that case is mapped to 0. The query runs a second time in the Else branch to fetch the
        ' value itself.
        If IsDBNull(Cmd2.ExecuteScalar()) = True Then
            qNextButtonOrder = 0
        Else
            qNextButtonOrder = Cmd2.ExecuteScalar()
        End If

        ' A value of 0 signals the button is already last, so all three updates are skipped. The
        ' jump still lands on the cleanup, which closes the reader and connection and refreshes
        ' the buttons.
        If qNextButtonOrder = 0 Then
            GoTo getout
        End If

        ' A two-way swap of unique positions needs a parking value, so 0 is used: after this step
        ' the moved row is the only one at 0, which lets the third step find it again. Running the
        ' second step first would leave two rows sharing the current order with no way to tell
        ' them apart.
        Dim Cmd3 As New SQLiteCommand("UPDATE " + TableString + " SET ButtonOrder = @TempButtonOrder WHERE SubMenu = @SubMenu and ButtonOrder = @CurrentButtonOrder", Con)
        Cmd3.Parameters.AddWithValue("@SubMenu", MainSubMenu)
        Cmd3.Parameters.AddWithValue("@TempButtonOrder", 0)
        Cmd3.Parameters.AddWithValue("@CurrentButtonOrder", qCurrentButtonOrder)
        Cmd3.ExecuteNonQuery()

        ' The neighbour takes the moved button's old order, which is free because that row is
        ' parked at 0.
        Dim Cmd4 As New SQLiteCommand("UPDATE " + TableString + " SET ButtonOrder = @NewButtonOrder WHERE SubMenu = @SubMenu and ButtonOrder = @NextButtonOrder", Con)
        Cmd4.Parameters.AddWithValue("@SubMenu", MainSubMenu)
        Cmd4.Parameters.AddWithValue("@NewButtonOrder", qCurrentButtonOrder)
        Cmd4.Parameters.AddWithValue("@NextButtonOrder", qNextButtonOrder)
        Cmd4.ExecuteNonQuery()

        ' The parked row takes the neighbour's old order, which completes the swap and leaves 0
        ' unused again.
        Dim Cmd5 As New SQLiteCommand("UPDATE " + TableString + " SET ButtonOrder = @NewButtonOrder WHERE SubMenu = @SubMenu and ButtonOrder = @TempButtonOrder", Con)
        Cmd5.Parameters.AddWithValue("@SubMenu", MainSubMenu)
        Cmd5.Parameters.AddWithValue("@NewButtonOrder", qNextButtonOrder)
        Cmd5.Parameters.AddWithValue("@TempButtonOrder", 0)
        Cmd5.ExecuteNonQuery()

' Reached both after the swap and through the early jump. The reader from the first query stays
' open during the updates and is closed only here.
getout:
        Reader.Close()
        Con.Close()
        ' Runs after Con.Close, so the rebuilt buttons read the updated order.
        RefreshQuickButtons()

    End Sub

    ''' <summary>
    ''' Same swap as PictureBox76_Click, moving the button named by LblCom13 one place later within
    ''' MainSubMenu.
    ''' </summary>
    Private Sub PictureBox72_Click(sender As Object, e As EventArgs) Handles PictureBox72.Click
        PictureBox72.Top = PictureBox72.Top + 1

        Pause(0.04)
        PictureBox72.Top = PictureBox72.Top - 1


        Dim ButtonName As String
        ButtonName = LblCom13.Text

        Dim qCurrentButtonOrder As Integer

        OpenQuickButtons()

        Dim Con As New SQLiteConnection(SQLConnectionString)

        Dim Cmd As New SQLiteCommand("SELECT * FROM " + TableString + " WHERE SubMenu = @SubMenu and ButtonName=@ButtonName", Con)

        Cmd.Parameters.AddWithValue("@SubMenu", MainSubMenu)
        Cmd.Parameters.AddWithValue("@ButtonName", Trim(ButtonName))


        Dim Reader As SQLiteDataReader
        Con.Open()

        Reader = Cmd.ExecuteReader

        While Reader.Read
            qCurrentButtonOrder = Reader("ButtonOrder")

            Exit While

        End While

        Dim Cmd2 As New SQLiteCommand("SELECT MIN(ButtonOrder) FROM " + TableString + " WHERE SubMenu = @SubMenu and ButtonOrder > @ButtonOrder", Con)
        Cmd2.Parameters.AddWithValue("@SubMenu", MainSubMenu)
        Cmd2.Parameters.AddWithValue("@ButtonOrder", qCurrentButtonOrder)

        Dim qNextButtonOrder As String

        If IsDBNull(Cmd2.ExecuteScalar()) = True Then
            qNextButtonOrder = 0
        Else
            qNextButtonOrder = Cmd2.ExecuteScalar()
        End If

        If qNextButtonOrder = 0 Then
            GoTo getout
        End If

        Dim Cmd3 As New SQLiteCommand("UPDATE " + TableString + " SET ButtonOrder = @TempButtonOrder WHERE SubMenu = @SubMenu and ButtonOrder = @CurrentButtonOrder", Con)
        Cmd3.Parameters.AddWithValue("@SubMenu", MainSubMenu)
        Cmd3.Parameters.AddWithValue("@TempButtonOrder", 0)
        Cmd3.Parameters.AddWithValue("@CurrentButtonOrder", qCurrentButtonOrder)
        Cmd3.ExecuteNonQuery()

        Dim Cmd4 As New SQLiteCommand("UPDATE " + TableString + " SET ButtonOrder = @NewButtonOrder WHERE SubMenu = @SubMenu and ButtonOrder = @NextButtonOrder", Con)
        Cmd4.Parameters.AddWithValue("@SubMenu", MainSubMenu)
        Cmd4.Parameters.AddWithValue("@NewButtonOrder", qCurrentButtonOrder)
        Cmd4.Parameters.AddWithValue("@NextButtonOrder", qNextButtonOrder)
        Cmd4.ExecuteNonQuery()

        Dim Cmd5 As New SQLiteCommand("UPDATE " + TableString + " SET ButtonOrder = @NewButtonOrder WHERE SubMenu = @SubMenu and ButtonOrder = @TempButtonOrder", Con)
        Cmd5.Parameters.AddWithValue("@SubMenu", MainSubMenu)
        Cmd5.Parameters.AddWithValue("@NewButtonOrder", qNextButtonOrder)
        Cmd5.Parameters.AddWithValue("@TempButtonOrder", 0)
        Cmd5.ExecuteNonQuery()

getout:
        Reader.Close()
        Con.Close()
        RefreshQuickButtons()

    End Sub

    ''' <summary>
    ''' Same swap, for the button named by LblCom14. A change to the swap logic has to be repeated
    ''' in all six handlers.
    ''' </summary>
    Private Sub PictureBox68_Click(sender As Object, e As EventArgs) Handles PictureBox68.Click
        PictureBox68.Top = PictureBox68.Top + 1

        Pause(0.04)
        PictureBox68.Top = PictureBox68.Top - 1


        Dim ButtonName As String
        ButtonName = LblCom14.Text

        Dim qCurrentButtonOrder As Integer

        OpenQuickButtons()

        Dim Con As New SQLiteConnection(SQLConnectionString)

        Dim Cmd As New SQLiteCommand("SELECT * FROM " + TableString + " WHERE SubMenu = @SubMenu and ButtonName=@ButtonName", Con)

        Cmd.Parameters.AddWithValue("@SubMenu", MainSubMenu)
        Cmd.Parameters.AddWithValue("@ButtonName", Trim(ButtonName))


        Dim Reader As SQLiteDataReader
        Con.Open()

        Reader = Cmd.ExecuteReader

        While Reader.Read
            qCurrentButtonOrder = Reader("ButtonOrder")

            Exit While

        End While

        Dim Cmd2 As New SQLiteCommand("SELECT MIN(ButtonOrder) FROM " + TableString + " WHERE SubMenu = @SubMenu and ButtonOrder > @ButtonOrder", Con)
        Cmd2.Parameters.AddWithValue("@SubMenu", MainSubMenu)
        Cmd2.Parameters.AddWithValue("@ButtonOrder", qCurrentButtonOrder)

        Dim qNextButtonOrder As String

        If IsDBNull(Cmd2.ExecuteScalar()) = True Then
            qNextButtonOrder = 0
        Else
            qNextButtonOrder = Cmd2.ExecuteScalar()
        End If

        If qNextButtonOrder = 0 Then
            GoTo getout
        End If

        Dim Cmd3 As New SQLiteCommand("UPDATE " + TableString + " SET ButtonOrder = @TempButtonOrder WHERE SubMenu = @SubMenu and ButtonOrder = @CurrentButtonOrder", Con)
        Cmd3.Parameters.AddWithValue("@SubMenu", MainSubMenu)
        Cmd3.Parameters.AddWithValue("@TempButtonOrder", 0)
        Cmd3.Parameters.AddWithValue("@CurrentButtonOrder", qCurrentButtonOrder)
        Cmd3.ExecuteNonQuery()

        Dim Cmd4 As New SQLiteCommand("UPDATE " + TableString + " SET ButtonOrder = @NewButtonOrder WHERE SubMenu = @SubMenu and ButtonOrder = @NextButtonOrder", Con)
        Cmd4.Parameters.AddWithValue("@SubMenu", MainSubMenu)
        Cmd4.Parameters.AddWithValue("@NewButtonOrder", qCurrentButtonOrder)
        Cmd4.Parameters.AddWithValue("@NextButtonOrder", qNextButtonOrder)
        Cmd4.ExecuteNonQuery()

        Dim Cmd5 As New SQLiteCommand("UPDATE " + TableString + " SET ButtonOrder = @NewButtonOrder WHERE SubMenu = @SubMenu and ButtonOrder = @TempButtonOrder", Con)
        Cmd5.Parameters.AddWithValue("@SubMenu", MainSubMenu)
        Cmd5.Parameters.AddWithValue("@NewButtonOrder", qNextButtonOrder)
        Cmd5.Parameters.AddWithValue("@TempButtonOrder", 0)
        Cmd5.ExecuteNonQuery()

getout:
        Reader.Close()
        Con.Close()
        RefreshQuickButtons()

    End Sub

    ''' <summary>
    ''' Same swap, for the button named by LblCom15.
    ''' </summary>
    Private Sub PictureBox129_Click(sender As Object, e As EventArgs) Handles PictureBox129.Click
        PictureBox129.Top = PictureBox129.Top + 1

        Pause(0.04)
        PictureBox129.Top = PictureBox129.Top - 1


        Dim ButtonName As String
        ButtonName = LblCom15.Text

        Dim qCurrentButtonOrder As Integer

        OpenQuickButtons()

        Dim Con As New SQLiteConnection(SQLConnectionString)

        Dim Cmd As New SQLiteCommand("SELECT * FROM " + TableString + " WHERE SubMenu = @SubMenu and ButtonName=@ButtonName", Con)

        Cmd.Parameters.AddWithValue("@SubMenu", MainSubMenu)
        Cmd.Parameters.AddWithValue("@ButtonName", Trim(ButtonName))


        Dim Reader As SQLiteDataReader
        Con.Open()

        Reader = Cmd.ExecuteReader

        While Reader.Read
            qCurrentButtonOrder = Reader("ButtonOrder")

            Exit While

        End While

        Dim Cmd2 As New SQLiteCommand("SELECT MIN(ButtonOrder) FROM " + TableString + " WHERE SubMenu = @SubMenu and ButtonOrder > @ButtonOrder", Con)
        Cmd2.Parameters.AddWithValue("@SubMenu", MainSubMenu)
        Cmd2.Parameters.AddWithValue("@ButtonOrder", qCurrentButtonOrder)

        Dim qNextButtonOrder As String

        If IsDBNull(Cmd2.ExecuteScalar()) = True Then
            qNextButtonOrder = 0
        Else
            qNextButtonOrder = Cmd2.ExecuteScalar()
        End If

        If qNextButtonOrder = 0 Then
            GoTo getout
        End If

        Dim Cmd3 As New SQLiteCommand("UPDATE " + TableString + " SET ButtonOrder = @TempButtonOrder WHERE SubMenu = @SubMenu and ButtonOrder = @CurrentButtonOrder", Con)
        Cmd3.Parameters.AddWithValue("@SubMenu", MainSubMenu)
        Cmd3.Parameters.AddWithValue("@TempButtonOrder", 0)
        Cmd3.Parameters.AddWithValue("@CurrentButtonOrder", qCurrentButtonOrder)
        Cmd3.ExecuteNonQuery()

        Dim Cmd4 As New SQLiteCommand("UPDATE " + TableString + " SET ButtonOrder = @NewButtonOrder WHERE SubMenu = @SubMenu and ButtonOrder = @NextButtonOrder", Con)
        Cmd4.Parameters.AddWithValue("@SubMenu", MainSubMenu)
        Cmd4.Parameters.AddWithValue("@NewButtonOrder", qCurrentButtonOrder)
        Cmd4.Parameters.AddWithValue("@NextButtonOrder", qNextButtonOrder)
        Cmd4.ExecuteNonQuery()

        Dim Cmd5 As New SQLiteCommand("UPDATE " + TableString + " SET ButtonOrder = @NewButtonOrder WHERE SubMenu = @SubMenu and ButtonOrder = @TempButtonOrder", Con)
        Cmd5.Parameters.AddWithValue("@SubMenu", MainSubMenu)
        Cmd5.Parameters.AddWithValue("@NewButtonOrder", qNextButtonOrder)
        Cmd5.Parameters.AddWithValue("@TempButtonOrder", 0)
        Cmd5.ExecuteNonQuery()

getout:
        Reader.Close()
        Con.Close()
        RefreshQuickButtons()

    End Sub

    ''' <summary>
    ''' Same swap, for the button named by LblCom16.
    ''' </summary>
    Private Sub PictureBox125_Click(sender As Object, e As EventArgs) Handles PictureBox125.Click
        PictureBox125.Top = PictureBox125.Top + 1

        Pause(0.04)
        PictureBox125.Top = PictureBox125.Top - 1


        Dim ButtonName As String
        ButtonName = LblCom16.Text

        Dim qCurrentButtonOrder As Integer

        OpenQuickButtons()

        Dim Con As New SQLiteConnection(SQLConnectionString)

        Dim Cmd As New SQLiteCommand("SELECT * FROM " + TableString + " WHERE SubMenu = @SubMenu and ButtonName=@ButtonName", Con)

        Cmd.Parameters.AddWithValue("@SubMenu", MainSubMenu)
        Cmd.Parameters.AddWithValue("@ButtonName", Trim(ButtonName))


        Dim Reader As SQLiteDataReader
        Con.Open()

        Reader = Cmd.ExecuteReader

        While Reader.Read
            qCurrentButtonOrder = Reader("ButtonOrder")

            Exit While

        End While

        Dim Cmd2 As New SQLiteCommand("SELECT MIN(ButtonOrder) FROM " + TableString + " WHERE SubMenu = @SubMenu and ButtonOrder > @ButtonOrder", Con)
        Cmd2.Parameters.AddWithValue("@SubMenu", MainSubMenu)
        Cmd2.Parameters.AddWithValue("@ButtonOrder", qCurrentButtonOrder)

        Dim qNextButtonOrder As String

        If IsDBNull(Cmd2.ExecuteScalar()) = True Then
            qNextButtonOrder = 0
        Else
            qNextButtonOrder = Cmd2.ExecuteScalar()
        End If

        If qNextButtonOrder = 0 Then
            GoTo getout
        End If

        Dim Cmd3 As New SQLiteCommand("UPDATE " + TableString + " SET ButtonOrder = @TempButtonOrder WHERE SubMenu = @SubMenu and ButtonOrder = @CurrentButtonOrder", Con)
        Cmd3.Parameters.AddWithValue("@SubMenu", MainSubMenu)
        Cmd3.Parameters.AddWithValue("@TempButtonOrder", 0)
        Cmd3.Parameters.AddWithValue("@CurrentButtonOrder", qCurrentButtonOrder)
        Cmd3.ExecuteNonQuery()

        Dim Cmd4 As New SQLiteCommand("UPDATE " + TableString + " SET ButtonOrder = @NewButtonOrder WHERE SubMenu = @SubMenu and ButtonOrder = @NextButtonOrder", Con)
        Cmd4.Parameters.AddWithValue("@SubMenu", MainSubMenu)
        Cmd4.Parameters.AddWithValue("@NewButtonOrder", qCurrentButtonOrder)
        Cmd4.Parameters.AddWithValue("@NextButtonOrder", qNextButtonOrder)
        Cmd4.ExecuteNonQuery()

        Dim Cmd5 As New SQLiteCommand("UPDATE " + TableString + " SET ButtonOrder = @NewButtonOrder WHERE SubMenu = @SubMenu and ButtonOrder = @TempButtonOrder", Con)
        Cmd5.Parameters.AddWithValue("@SubMenu", MainSubMenu)
        Cmd5.Parameters.AddWithValue("@NewButtonOrder", qNextButtonOrder)
        Cmd5.Parameters.AddWithValue("@TempButtonOrder", 0)
        Cmd5.ExecuteNonQuery()

getout:
        Reader.Close()
        Con.Close()
        RefreshQuickButtons()

    End Sub

    ''' <summary>
    ''' Same swap, for the button named by LblCom17, the last of the six arrow handlers.
    ''' </summary>
    Private Sub PictureBox121_Click(sender As Object, e As EventArgs) Handles PictureBox121.Click
        PictureBox121.Top = PictureBox121.Top + 1

        Pause(0.04)
        PictureBox121.Top = PictureBox121.Top - 1


        Dim ButtonName As String
        ButtonName = LblCom17.Text

        Dim qCurrentButtonOrder As Integer

        OpenQuickButtons()

        Dim Con As New SQLiteConnection(SQLConnectionString)

        Dim Cmd As New SQLiteCommand("SELECT * FROM " + TableString + " WHERE SubMenu = @SubMenu and ButtonName=@ButtonName", Con)

        Cmd.Parameters.AddWithValue("@SubMenu", MainSubMenu)
        Cmd.Parameters.AddWithValue("@ButtonName", Trim(ButtonName))


        Dim Reader As SQLiteDataReader
        Con.Open()

        Reader = Cmd.ExecuteReader

        While Reader.Read
            qCurrentButtonOrder = Reader("ButtonOrder")

            Exit While

        End While

        Dim Cmd2 As New SQLiteCommand("SELECT MIN(ButtonOrder) FROM " + TableString + " WHERE SubMenu = @SubMenu and ButtonOrder > @ButtonOrder", Con)
        Cmd2.Parameters.AddWithValue("@SubMenu", MainSubMenu)
        Cmd2.Parameters.AddWithValue("@ButtonOrder", qCurrentButtonOrder)

        Dim qNextButtonOrder As String

        If IsDBNull(Cmd2.ExecuteScalar()) = True Then
            qNextButtonOrder = 0
        Else
            qNextButtonOrder = Cmd2.ExecuteScalar()
        End If

        If qNextButtonOrder = 0 Then
            GoTo getout
        End If

        Dim Cmd3 As New SQLiteCommand("UPDATE " + TableString + " SET ButtonOrder = @TempButtonOrder WHERE SubMenu = @SubMenu and ButtonOrder = @CurrentButtonOrder", Con)
        Cmd3.Parameters.AddWithValue("@SubMenu", MainSubMenu)
        Cmd3.Parameters.AddWithValue("@TempButtonOrder", 0)
        Cmd3.Parameters.AddWithValue("@CurrentButtonOrder", qCurrentButtonOrder)
        Cmd3.ExecuteNonQuery()

        Dim Cmd4 As New SQLiteCommand("UPDATE " + TableString + " SET ButtonOrder = @NewButtonOrder WHERE SubMenu = @SubMenu and ButtonOrder = @NextButtonOrder", Con)
        Cmd4.Parameters.AddWithValue("@SubMenu", MainSubMenu)
        Cmd4.Parameters.AddWithValue("@NewButtonOrder", qCurrentButtonOrder)
        Cmd4.Parameters.AddWithValue("@NextButtonOrder", qNextButtonOrder)
        Cmd4.ExecuteNonQuery()

        Dim Cmd5 As New SQLiteCommand("UPDATE " + TableString + " SET ButtonOrder = @NewButtonOrder WHERE SubMenu = @SubMenu and ButtonOrder = @TempButtonOrder", Con)
        Cmd5.Parameters.AddWithValue("@SubMenu", MainSubMenu)
        Cmd5.Parameters.AddWithValue("@NewButtonOrder", qNextButtonOrder)
        Cmd5.Parameters.AddWithValue("@TempButtonOrder", 0)
        Cmd5.ExecuteNonQuery()

getout:
        Reader.Close()
        Con.Close()
        RefreshQuickButtons()

    End Sub

    ''' <summary>
    ''' Asks whether to choose a new picture and, on yes, lets the user pick an image file and
    ''' stores its path in ButtonPicture. The UPDATE matches on ButtonName alone, so every row with
    ''' that name gets the new path, whatever its SubMenu. The argument is passed ByRef but only
    ''' read.
    ''' </summary>
    Private Sub ChangePicture(ByRef ButtonName1 As String)

        ' Assigned only when the file dialog returns OK.
        Dim qButtonPicture As String

        Dim ChangePicturemsg As String = "Would you like to select a new Picture for this Button?"
        Dim ChangePictureYes As String = "Yes"
        Dim ChangePictureNo As String = "No"
        ' Passed to msgboxYN along with the prompt and button captions; this method only inspects
        ' the text msgboxYN returns.
        Dim ChangePictureCancel As Boolean = False

        ' msgboxYN returns text, and only the exact string vbYes leads on. Any other result leaves
        ' the database untouched.
        If msgboxYN(ChangePicturemsg, ChangePictureYes, ChangePictureNo, ChangePictureCancel) = "vbYes" Then

            With OpenFileDialog1
                ' Each description|pattern pair is one entry, so the user browses one extension at
                ' a time, with JPG shown first because the default filter index is 1.
                .Filter = "JPG files (*.jpg)|*.jpg|BMP files (*.bmp)|*.bmp|GIF files (*.gif)|*.gif|ICO files (*.ico)|*.ico|TIF files (*.tif)|*.tif|PIF files (*.pif)|*.pif|PNG files (*.png)|*.png|JPEG files (*.jpeg)|*.jpeg"

                If .ShowDialog() = Windows.Forms.DialogResult.OK Then
                    ' Only the full path is stored, not the image data, so the button picture
                    ' depends on the file staying at that location.
                    qButtonPicture = .FileName

                Else
                    Exit Sub
                End If
            End With

            ' The same OpenQuickButtons and RefreshQuickButtons pairing used by the arrow handlers
            ' wraps this update.
            OpenQuickButtons()

            'Set our variables, the ConnectionString and the queryString.

            Dim Con As New SQLiteConnection(SQLConnectionString)
            Dim Cmd As New SQLiteCommand("UPDATE " + TableString + " SET ButtonPicture = @ButtonPicture WHERE ButtonName = @ButtonName", Con)
            ' Both values are trimmed before binding, so the stored path and the name match carry
            ' no surrounding spaces.
            Cmd.Parameters.AddWithValue("@ButtonPicture", Trim(qButtonPicture))
            Cmd.Parameters.AddWithValue("@ButtonName", Trim(ButtonName1))
            Con.Open()
            Cmd.ExecuteNonQuery()
            Con.Close()
            ' Redraws the buttons after the connection closes, so the new picture path is picked
            ' up.
            RefreshQuickButtons()


        End If

    End Sub

End Class
