Imports System.Data.SqlClient
Imports ADODB
Imports System.Data.SqlServerCe
Imports System.Data.SQLite
Imports ISSI.CompoundFileStorage
Imports cipeinet
Imports System.Net.Sockets
Imports Word = Microsoft.Office.Interop.Word
Imports Excel = Microsoft.Office.Interop.Excel

Partial Class Form1
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Shows a further page of modifiers for the current submenu. It first scans the modifier rows
    ''' to find where the next page starts, then rereads them from that position and refills the
    ''' eight modifier buttons.
    ''' </summary>
    Private Sub Button34_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button34.Click

        ' Nudges the button down one pixel for a short pause and back again as a visual press;
        ' every button handler below opens with the same three lines.
        Button34.Top = Button34.Top + 1
        Pause(0.04)
        Button34.Top = Button34.Top - 1

        OpenModifiers()
        Dim ModifierCheck As SQLiteDataReader
        Dim modifierconn As New SQLite.SQLiteConnection(SQLConnectionString)
        ' The query has no ORDER BY, so positions are counted in the order rows come back, and
        ' both passes below run this same command.
        Dim modifiercm As New SQLiteCommand("SELECT * FROM " & TableString & " WHERE UPPER(TRIM(Menu))=@SubMenu", modifierconn)
        modifiercm.Parameters.AddWithValue("@SubMenu", UCase(Trim(MainSubMenu)))
        modifierconn.Open()
        ModifierCheck = modifiercm.ExecuteReader
        Dim Count As Integer = 0
        Dim FurtherModifiers As Boolean
        Dim ButtonNo As Integer
        Do While ModifierCheck.Read

            ' Count is the 1-based position of the row in the result, and rows whose modifier is
            ' none still advance it.
            Count = Count + 1

            ' A match counts only past the eighth row, and ButtonNo is its position minus eight.
            ' Example: if Button26's text is found at row 12, ButtonNo becomes 4 and the second
            ' pass starts placing from row 4. With no such row, FurtherModifiers stays False and
            ' the buttons are left as they were.
            If Trim(Button26.Text) = Trim(ModifierCheck("modifier").ToString) And Count > 8 Then

                FurtherModifiers = True
                ButtonNo = Count - 8
                Count = 0
                Exit Do

            End If

        Loop
        ' The first reader is closed before the same command is executed again on the still-open
        ' connection.
        ModifierCheck.Close()

        If FurtherModifiers = True Then

            Dim rst7 As SQLiteDataReader
            rst7 = modifiercm.ExecuteReader
            Dim counter As Integer = 0
            Dim start As Boolean = False
            Do While rst7.Read
                counter = counter + 1

                ' The eight modifier buttons are hidden once, on the first row read, so that
                ' AddModifierButton refills them starting from Button26; if the reread returns no
                ' rows they are left as they were.
                If start = False Then

                    Button26.Visible = False
                    Button27.Visible = False
                    Button28.Visible = False
                    Button29.Visible = False
                    Button30.Visible = False
                    Button31.Visible = False
                    Button32.Visible = False
                    Button33.Visible = False

                    start = True

                End If

                ' Rows before position ButtonNo are skipped, as are rows whose trimmed,
                ' lower-cased modifier is none; both kinds still advance counter.
                If Not Trim(LCase(rst7("modifier").ToString)) = "none" And counter >= ButtonNo Then

                    ' AddModifierButton returns True once Button33 is filled, which ends the page
                    ' at eight buttons and leaves later rows unread.
                    If AddModifierButton(Trim(rst7("modifier").ToString)) = True Then


                        Exit Do

                    End If

                End If

            Loop

            rst7.Close()

        End If

        modifierconn.Close()
        ' Focus returns to Text1 so keyboard entry carries on after the press.
        Text1.Focus()
    End Sub


    ''' <summary>
    ''' Enters this modifier as though it were typed: the button text goes into Text1, and
    ''' Text1_KeyPress is called with Chr(13), the Enter character. Button27 through Button33 do the
    ''' same with their own text.
    ''' </summary>
    Private Sub Button26_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button26.Click

        Button26.Top = Button26.Top + 1
        Dim PausePeriod As Single = 0.04
        Pause(PausePeriod)
        Button26.Top = Button26.Top - 1

        ' AutoComplete is switched off while the simulated Enter is processed. Afterwards it is
        ' turned back on only if AutoCompleteSetting is True, and otherwise stays False.
        AutoComplete = False
        Text1.Text = Button26.Text
        Text1_KeyPress(Text1, New System.Windows.Forms.KeyPressEventArgs(Chr(13)))

        If AutoCompleteSetting = True Then
            AutoComplete = True
        End If
        Text1.Focus()

    End Sub

    Private Sub Button27_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button27.Click

        Button27.Top = Button27.Top + 1
        Dim PausePeriod As Single = 0.04
        Pause(PausePeriod)
        Button27.Top = Button27.Top - 1

        AutoComplete = False
        Text1.Text = Button27.Text
        Text1_KeyPress(Text1, New System.Windows.Forms.KeyPressEventArgs(Chr(13)))

        If AutoCompleteSetting = True Then
            AutoComplete = True
        End If
        Text1.Focus()

    End Sub

    Private Sub Button28_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button28.Click

        Button28.Top = Button28.Top + 1
        Dim PausePeriod As Single = 0.04
        Pause(PausePeriod)
        Button28.Top = Button28.Top - 1

        AutoComplete = False
        Text1.Text = Button28.Text
        Text1_KeyPress(Text1, New System.Windows.Forms.KeyPressEventArgs(Chr(13)))

        If AutoCompleteSetting = True Then
            AutoComplete = True
        End If
        Text1.Focus()

    End Sub

    Private Sub Button29_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button29.Click

        Button29.Top = Button29.Top + 1
        Dim PausePeriod As Single = 0.04
        Pause(PausePeriod)
        Button29.Top = Button29.Top - 1

        AutoComplete = False
        Text1.Text = Button29.Text
        Text1_KeyPress(Text1, New System.Windows.Forms.KeyPressEventArgs(Chr(13)))

        If AutoCompleteSetting = True Then
            AutoComplete = True
        End If
        Text1.Focus()

    End Sub

    Private Sub Button30_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button30.Click

        Button30.Top = Button30.Top + 1
        Dim PausePeriod As Single = 0.04
        Pause(PausePeriod)
        Button30.Top = Button30.Top - 1

        AutoComplete = False
        Text1.Text = Button30.Text
        Text1_KeyPress(Text1, New System.Windows.Forms.KeyPressEventArgs(Chr(13)))

        If AutoCompleteSetting = True Then
            AutoComplete = True
        End If
        Text1.Focus()

    End Sub

    Private Sub Button31_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button31.Click

        Button31.Top = Button31.Top + 1
        Dim PausePeriod As Single = 0.04
        Pause(PausePeriod)
        Button31.Top = Button31.Top - 1

        AutoComplete = False
        Text1.Text = Button31.Text
        Text1_KeyPress(Text1, New System.Windows.Forms.KeyPressEventArgs(Chr(13)))

        If AutoCompleteSetting = True Then
            AutoComplete = True
        End If
        Text1.Focus()

    End Sub

    Private Sub Button32_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button32.Click

        Button32.Top = Button32.Top + 1
        Dim PausePeriod As Single = 0.04
        Pause(PausePeriod)
        Button32.Top = Button32.Top - 1

        AutoComplete = False
        Text1.Text = Button32.Text
        Text1_KeyPress(Text1, New System.Windows.Forms.KeyPressEventArgs(Chr(13)))

        If AutoCompleteSetting = True Then
            AutoComplete = True
        End If
        Text1.Focus()

    End Sub

    Private Sub Button33_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button33.Click

        Button33.Top = Button33.Top + 1
        Dim PausePeriod As Single = 0.04
        Pause(PausePeriod)
        Button33.Top = Button33.Top - 1

        AutoComplete = False
        Text1.Text = Button33.Text
        Text1_KeyPress(Text1, New System.Windows.Forms.KeyPressEventArgs(Chr(13)))

        If AutoCompleteSetting = True Then
            AutoComplete = True
        End If
        Text1.Focus()

    End Sub

    ''' <summary>
    ''' Rebuilds the category row from every row of the table, ordered by ButtonOrder then
    ''' ButtonName. It then opens the first category through Button17's Click handler. If no
    ''' category is placed, the quick-item slots and Button13/Button14 are hidden instead.
    ''' </summary>
    Public Sub RefreshSubMenuButtons()

        ' The category buttons are hidden first because AddQuickSubMenuButton fills only invisible
        ' buttons, starting at Button17.
        HideSubMenuButton17()
        HideSubMenuButton18()
        HideSubMenuButton19()
        HideSubMenuButton20()
        HideSubMenuButton21()
        HideSubMenuButton22()
        HideSubMenuButton23()
        HideSubMenuButton24()

        Button16.Visible = False
        Button15.Visible = False

        OpenQuickSubMenuButtons()


        Dim rst7 As SQLiteDataReader
        Dim someconn2 As New SQLite.SQLiteConnection(SQLConnectionString)
        Dim cm7 As New SQLiteCommand("SELECT * FROM " & TableString & " ORDER BY ButtonOrder,ButtonName", someconn2)

        someconn2.Open()
        rst7 = cm7.ExecuteReader
        Dim added As Boolean = False
        Do While rst7.Read

            ' Rows named none, compared trimmed and case-insensitively, get no button.
            If Not Trim(LCase(rst7("ButtonName").ToString)) = "none" Then

                ' Stops reading once AddQuickSubMenuButton reports the eighth slot is filled;
                ' later rows are not shown.
                If AddQuickSubMenuButton(Trim(rst7("ButtonName").ToString)) = True Then

                    added = True
                    Exit Do

                End If

                ' added records that at least one button was placed, whether or not the slots are
                ' now full.
                added = True

            End If

        Loop

        rst7.Close()
        someconn2.Close()

        If added = True Then
            Button16.Visible = True
            Button15.Visible = True

            ' Calls the handler directly with a new EventArgs, as if the first category button had
            ' been pressed.
            Button17_Click(Button17, New EventArgs())
        Else
            ' With no categories, any quick items left from an earlier fill are cleared, together
            ' with Button13 and Button14.
            HideQuickButton5()
            HideQuickButton6()
            HideQuickButton7()
            HideQuickButton8()
            HideQuickButton10()
            HideQuickbutton11()
            HideQuickbutton12()
            HideQuickbutton14()
            HideQuickbutton15()
            HideQuickbutton16()
            HideQuickbutton17()

            Button14.Visible = False
            Button13.Visible = False

        End If

    End Sub

    ''' <summary>
    ''' Puts ButtonName on the first hidden button from Button17 to Button24 and shows it. Returns
    ''' True when that was Button24, or when all eight were already visible, in which case the name
    ''' is dropped; otherwise returns False. Example: with Button17 to Button19 showing, the name
    ''' goes on Button20 and the result is False.
    ''' </summary>
    Private Function AddQuickSubMenuButton(ByVal ButtonName As String) As Boolean

        AddQuickSubMenuButton = False

        If Button17.Visible = False Then

            Button17.Text = ButtonName
            Button17.Visible = True
        ElseIf Button18.Visible = False Then

            Button18.Text = ButtonName
            Button18.Visible = True
        ElseIf Button19.Visible = False Then

            Button19.Text = ButtonName
            Button19.Visible = True
        ElseIf Button20.Visible = False Then

            Button20.Text = ButtonName
            Button20.Visible = True
        ElseIf Button21.Visible = False Then

            Button21.Text = ButtonName
            Button21.Visible = True

        ElseIf Button22.Visible = False Then

            Button22.Text = ButtonName
            Button22.Visible = True
        ElseIf Button23.Visible = False Then

            Button23.Text = ButtonName
            Button23.Visible = True
        ElseIf Button24.Visible = False Then

            Button24.Text = ButtonName
            Button24.Visible = True
            Return True
        Else
            Return True

        End If

    End Function

    ''' <summary>
    ''' Refills the picture quick-item slots with the rows whose SubMenu equals MainSubMenu, in
    ''' ButtonOrder then ButtonName order, and stops when all eleven slots are used.
    ''' </summary>
    Public Sub RefreshQuickButtons()

        ' AddQuickButton picks a slot by whether its LblCom label is visible, so the slots are
        ' cleared before any refilling.
        HideQuickButton5()
        HideQuickButton6()
        HideQuickButton7()
        HideQuickButton8()
        HideQuickButton10()
        HideQuickbutton11()
        HideQuickbutton12()
        HideQuickbutton14()
        HideQuickbutton15()
        HideQuickbutton16()
        HideQuickbutton17()

        ' Hidden here and shown again below only if at least one item is placed, so an empty
        ' submenu leaves them hidden.
        Button14.Visible = False
        Button13.Visible = False

        OpenQuickButtons()

        Dim rst9 As SQLiteDataReader
        Dim someconn4 As New SQLite.SQLiteConnection(SQLConnectionString)
        Dim cm9 As New SQLiteCommand("SELECT * FROM " & TableString & " WHERE SubMenu = @SubMenu ORDER BY ButtonOrder,ButtonName", someconn4)
        cm9.Parameters.AddWithValue("@SubMenu", MainSubMenu)
        someconn4.Open()
        Dim added As Boolean = False
        Try
        rst9 = cm9.ExecuteReader
        Do While rst9.Read

            ' Rows named none, compared trimmed and case-insensitively, are skipped and do not set
            ' added.
            If Not Trim(LCase(rst9("ButtonName").ToString)) = "none" Then

                ' The picture path is passed trimmed, and AddQuickButton decides whether it can be
                ' loaded; a True result means every slot is now taken.
                If AddQuickButton(Trim(rst9("ButtonName").ToString), Trim(rst9("ButtonPicture").ToString)) = True Then

                    added = True
                    Exit Do

                End If

                added = True
            End If

        Loop
        Finally
            If rst9 IsNot Nothing Then rst9.Close()
            someconn4.Close()
        End Try

        If added = True Then

            Button14.Visible = True
            Button13.Visible = True

        End If
        Text1.Focus()
    End Sub
    ''' <summary>
    ''' Places one item in the first slot whose label is hidden, in the order 5, 6, 7, 8, 10, 11,
    ''' 12, 14, 15, 16, 17, then shows it through the matching ShowQuickButton call. Returns True
    ''' when slot 17 is filled or all slots were already taken, which ends the caller's loop;
    ''' otherwise returns False.
    ''' </summary>
    Private Function AddQuickButton(ByVal ButtonName As String, ByVal ButtonPicture As String) As Boolean

        AddQuickButton = False

        If LblCom5.Visible = False Then

            ' A picture is loaded only when the path is not exactly the lowercase text none and
            ' FExists accepts it; otherwise the slot's image is set to Nothing so an earlier
            ' picture does not carry over. This none test is case-sensitive, unlike the name test
            ' in RefreshQuickButtons, and because And does not short-circuit, FExists is evaluated
            ' even when the path is none.
            If Not ButtonPicture = "none" And FExists(ButtonPicture) Then

                SetQuickPicture(PicCom5, Image.FromFile(ButtonPicture))

            Else
                SetQuickPicture(PicCom5, Nothing)
            End If

            LblCom5.Text = ButtonName
            ShowQuickButton5()

        ElseIf LblCom6.Visible = False Then

            If Not ButtonPicture = "none" And FExists(ButtonPicture) Then
                SetQuickPicture(PicCom6, Image.FromFile(ButtonPicture))
            Else
                SetQuickPicture(PicCom6, Nothing)
            End If
            LblCom6.Text = ButtonName
            ShowQuickButton6()

        ElseIf LblCom7.Visible = False Then

            If Not ButtonPicture = "none" And FExists(ButtonPicture) Then
                SetQuickPicture(PicCom7, Image.FromFile(ButtonPicture))
            Else
                SetQuickPicture(PicCom7, Nothing)
            End If
            LblCom7.Text = ButtonName
            ShowQuickButton7()

        ElseIf LblCom8.Visible = False Then

            If Not ButtonPicture = "none" And FExists(ButtonPicture) Then
                SetQuickPicture(PicCom8, Image.FromFile(ButtonPicture))
            Else
                SetQuickPicture(PicCom8, Nothing)
            End If
            LblCom8.Text = ButtonName
            ShowQuickButton8()

        ElseIf LblCom10.Visible = False Then

            If Not ButtonPicture = "none" And FExists(ButtonPicture) Then
                SetQuickPicture(PicCom10, Image.FromFile(ButtonPicture))
            Else
                SetQuickPicture(PicCom10, Nothing)
            End If
            LblCom10.Text = ButtonName
            ShowQuickButton10()

        ElseIf LblCom11.Visible = False Then

            If Not ButtonPicture = "none" And FExists(ButtonPicture) Then
                SetQuickPicture(PicCom11, Image.FromFile(ButtonPicture))
            Else
                SetQuickPicture(PicCom11, Nothing)
            End If
            LblCom11.Text = ButtonName
            ShowQuickButton11()

        ElseIf LblCom12.Visible = False Then
            If Not ButtonPicture = "none" And FExists(ButtonPicture) Then
                SetQuickPicture(PicCom12, Image.FromFile(ButtonPicture))
            Else
                SetQuickPicture(PicCom12, Nothing)
            End If
            LblCom12.Text = ButtonName
            ShowQuickButton12()

        ElseIf LblCom14.Visible = False Then

            If Not ButtonPicture = "none" And FExists(ButtonPicture) Then
                SetQuickPicture(PicCom14, Image.FromFile(ButtonPicture))
            Else
                SetQuickPicture(PicCom14, Nothing)
            End If
            LblCom14.Text = ButtonName
            ShowQuickButton14()

        ElseIf LblCom15.Visible = False Then

            If Not ButtonPicture = "none" And FExists(ButtonPicture) Then
                SetQuickPicture(PicCom15, Image.FromFile(ButtonPicture))
            Else
                SetQuickPicture(PicCom15, Nothing)
            End If
            LblCom15.Text = ButtonName
            ShowQuickButton15()

        ElseIf LblCom16.Visible = False Then

            If Not ButtonPicture = "none" And FExists(ButtonPicture) Then
                SetQuickPicture(PicCom16, Image.FromFile(ButtonPicture))
            Else
                SetQuickPicture(PicCom16, Nothing)
            End If
            LblCom16.Text = ButtonName
            ShowQuickButton16()

        ElseIf LblCom17.Visible = False Then

            If Not ButtonPicture = "none" And FExists(ButtonPicture) Then
                SetQuickPicture(PicCom17, Image.FromFile(ButtonPicture))
            Else
                SetQuickPicture(PicCom17, Nothing)
            End If
            LblCom17.Text = ButtonName
            ShowQuickButton17()

            ' Slot 17 is the last one, so True tells RefreshQuickButtons to stop reading rows.
            Return True
        Else
            Return True
        End If

    End Function

    ''' <summary>
    ''' Puts ButtonName on the first hidden modifier button from Button26 to Button33 and shows it.
    ''' Returns True when Button33 took it, or when all eight were already visible and the name is
    ''' dropped, which stops Button34_Click's loop; otherwise returns False.
    ''' </summary>
    Private Function AddModifierButton(ByVal ButtonName As String) As Boolean

        AddModifierButton = False

        If Button26.Visible = False Then

            Button26.Text = ButtonName
            Button26.Visible = True

        ElseIf Button27.Visible = False Then

            Button27.Text = ButtonName
            Button27.Visible = True

        ElseIf Button28.Visible = False Then

            Button28.Text = ButtonName
            Button28.Visible = True

        ElseIf Button29.Visible = False Then

            Button29.Text = ButtonName
            Button29.Visible = True

        ElseIf Button30.Visible = False Then

            Button30.Text = ButtonName
            Button30.Visible = True

        ElseIf Button31.Visible = False Then

            Button31.Text = ButtonName
            Button31.Visible = True

        ElseIf Button32.Visible = False Then

            Button32.Text = ButtonName
            Button32.Visible = True


        ElseIf Button33.Visible = False Then

            Button33.Text = ButtonName
            Button33.Visible = True

            Return True
        Else

            Return True
        End If

    End Function

    Private Sub SetQuickPicture(ByVal Pic As PictureBox, ByVal NewImage As Image)
        Dim OldImage As Image = Pic.Image
        Pic.Image = NewImage
        If OldImage IsNot Nothing Then OldImage.Dispose()
    End Sub
End Class
