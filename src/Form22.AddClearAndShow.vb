Imports System.Data.SQLite

Partial Class Form22
    Inherits System.Windows.Forms.Form


    ''' <summary>
    ''' Validates every entry. If all checks pass, it looks up the employee number, inserts the
    ''' appointment, may register the customer through Form21, resets the inputs and redraws the
    ''' schedule through Button18_Click. Validation stops at the first failing check, shows a
    ''' message and moves focus to that field.
    ''' </summary>
    Private Sub Button17_Click(sender As System.Object, e As System.EventArgs) Handles Button17.Click

        ' Moves the button down one pixel around Pause(0.04) and then back, giving a pressed look.
        ' The same pattern opens the other two handlers.
        Button17.Top = Button17.Top + 1
        Pause(0.04)
        Button17.Top = Button17.Top - 1

        Dim FromTimeFromText As Date
        Dim ToTimeFromText As Date


        ' Trimmed text is written back into the boxes, so the length checks and the later
        ' zero-padding all see the trimmed values.
        Text2.Text = Trim(Text2.Text)
        Text7.Text = Trim(Text7.Text)
        Text9.Text = Trim(Text9.Text)
        Text8.Text = Trim(Text8.Text)

        ' strName collects up to three space-separated words of the customer name. Found records
        ' whether that customer already exists.
        Dim strName(2) As String, Found As Boolean

        ' intCount counts the spaces seen in the customer name. It decides which name parts are
        ' passed to Form21.
        Dim intLoop As Short, intCount As Short = 0
        Dim FromTimeOkay As Boolean, ToTimeOkay As Boolean

        If Len(Text2.Text) <= 2 And Len(Text7.Text) <= 2 Then
            If IsNumeric(Text2.Text) And IsNumeric(Text7.Text) Then
                If CDbl(Text2.Text) > 0 Then
                    If CDbl(Text2.Text) <= 12 And CDbl(Text7.Text) <= 59 And (Text7.Text Like "#" Or Text7.Text Like "##") Then
                        FromTimeOkay = True

                    End If
                End If
            End If
        End If

        If Len(Text9.Text) <= 2 And Len(Text8.Text) <= 2 Then
            If IsNumeric(Text9.Text) And IsNumeric(Text8.Text) Then
                If CDbl(Text9.Text) > 0 Then
                    If CDbl(Text9.Text) <= 12 And CDbl(Text8.Text) <= 59 And (Text8.Text Like "#" Or Text8.Text Like "##") Then
                        ToTimeOkay = True

                    End If
                End If
            End If
        End If


        ' Both time fields must pass before any date, name or AM/PM check runs. Otherwise the else
        ' branch at the end reports the bad times instead.
        If FromTimeOkay And ToTimeOkay Then

            If ImgChk1.Visible = True Then
                FromTimeFromText = CDate(Text2.Text + ":" + Text7.Text + " " + "AM")
            Else : FromTimeFromText = CDate(Text2.Text + ":" + Text7.Text + " " + "PM")
            End If

            If ImgChk3.Visible = True Then
                ToTimeFromText = CDate(Text9.Text + ":" + Text8.Text + " " + "AM")
            Else : ToTimeFromText = CDate(Text9.Text + ":" + Text8.Text + " " + "PM")
            End If

            ' Each ElseIf runs only if every check before it passed, so the user sees one message
            ' per click.
            If Not IsDate(Text1.Text) Then
                MsgBox("Please enter a date here", vbCritical, "Error")
                Text1.Text = ""
                Text1.Focus()

            ElseIf Trim(Text2.Text) = "" Then
                MsgBox("Please put a proper time here", vbCritical, "Error")
                Text2.Focus()
            ElseIf Len(Text2.Text) > 2 Or Not IsNumeric(Text2.Text) Or CDbl(Text2.Text) > 12 Or CDbl(Text2.Text) < 0 Then
                MsgBox("Please put a proper time here", vbCritical, "Error")
                Text2.Text = ""
                Text2.Focus()
            ElseIf Trim(Text7.Text) = "" Then
                MsgBox("Please put a proper time here", vbCritical, "Error")
                Text7.Focus()
            ElseIf Len(Text7.Text) > 2 Or Not IsNumeric(Text7.Text) Or CDbl(Text7.Text) > 59 Or CDbl(Text7.Text) < 0 Then
                MsgBox("Please put a proper time here", vbCritical, "Error")
                Text7.Text = ""
                Text7.Focus()
            ElseIf ImgChk1.Visible = ImgChk2.Visible Then
                MsgBox("Please select AM or PM for the appointment starting time", vbCritical, "Error")


            ElseIf Trim(Text9.Text) = "" Then
                MsgBox("Please put a proper time here", vbCritical, "Error")
                Text9.Focus()
            ElseIf CDbl(Microsoft.VisualBasic.Left(Text9.Text, 2)) > 12 And ImgChk3.Visible = True Then
                MsgBox("The latest time needs to be 12am.", vbCritical, "Error")
                Text9.Text = ""
                Text9.Focus()
            ElseIf Len(Text9.Text) > 2 Or Not IsNumeric(Text9.Text) Or CDbl(Text9.Text) > 12 Or CDbl(Text9.Text) < 0 Then
                MsgBox("Please put a proper time here", vbCritical, "Error")
                Text9.Text = ""
                Text9.Focus()
            ElseIf Trim(Text8.Text) = "" Then
                MsgBox("Please put a proper time here", vbCritical, "Error")
                Text8.Focus()
            ElseIf Len(Text8.Text) > 2 Or Not IsNumeric(Text8.Text) Or CDbl(Text8.Text) > 59 Or CDbl(Text8.Text) < 0 Then
                MsgBox("Please put a proper time here", vbCritical, "Error")
                Text8.Text = ""
                Text8.Focus()
            ElseIf ImgChk3.Visible = ImgChk4.Visible Then
                MsgBox("Please select AM or PM for the appointment starting time", vbCritical, "Error")


            ElseIf Trim(Text4.Text) = "" Then
                MsgBox("Please put a name here", vbCritical, "Error")
                Text4.Text = ""
                Text4.Focus()
            ElseIf Trim(Text6.Text) = "" Then
                MsgBox("Please put a phone number here", vbCritical, "Error")
                Text6.Text = ""
                Text6.Focus()
            ElseIf Trim(Text5.Text) = "" Then
                MsgBox("Please put a comment here", vbCritical, "Error")
                Text5.Text = ""
                Text5.Focus()
            ElseIf UCase(Trim(Combo1.Text)) = UCase(Trim(Text4.Text)) Then
                MsgBox("The employee name and customer name need to be different!", vbCritical, "Error")
                Text4.Text = ""
                Text4.Focus()

            Else

                Dim cnnEmployee As SQLiteConnection
                Dim cmdEmployee As SQLiteCommand
                Dim SQLString As String
                Dim rdrEmployee As SQLiteDataReader
                Dim strChosenEmployee As String
                Dim cnnMS As SQLiteConnection
                Dim cmdMS As SQLiteCommand
                Dim rdrMS As SQLiteDataReader
                Dim rdr92 As SQLiteDataReader

                ' The query reads TableString and SQLConnectionString only after OpenEmployee has
                ' run. The later appointment and customer queries likewise follow OpenAppointments
                ' and OpenCustomer, because they reuse the same two names.
                OpenEmployee()

                cnnEmployee = New SQLiteConnection(SQLConnectionString)
                ' FullName joins first and last name with one space, and the WHERE clause filters
                ' on that alias. The combo text must therefore match "First Last" exactly.
                SQLString = "SELECT (empfn || ' ' || empln) AS FullName, empnumber FROM " & TableString & " WHERE FullName = @empname"
                cmdEmployee = New SQLiteCommand(SQLString, cnnEmployee)
                cmdEmployee.Parameters.AddWithValue("@empname", Trim(Combo1.Text))

                cnnEmployee.Open()

                rdrEmployee = cmdEmployee.ExecuteReader
                ' If several rows match, the last row's empnumber wins. If none match,
                ' strChosenEmployee stays Nothing.
                While rdrEmployee.Read()
                    strChosenEmployee = rdrEmployee("empnumber")
                End While

                rdrEmployee.Close()
                cnnEmployee.Close()

                Dim FromTime1 As String, FromTime As String, ToTime As String

                ' In VB string comparison Nothing equals "", so an unmatched employee falls
                ' through to the "valid employee name" message.
                If strChosenEmployee <> "" Then


                    OpenAppointments()


                    cnnMS = New SQLiteConnection(SQLConnectionString)
                    cmdMS = New SQLiteCommand(SqlCommandString, cnnMS)

                    ' Single-digit fields are padded to two characters, so the stored times have
                    ' fixed width. For example, hour "9" and minute "5" become "09:05".
                    If Len(Text2.Text) = 1 Then Text2.Text = "0" + Text2.Text
                    If Len(Text7.Text) = 1 Then Text7.Text = "0" + Text7.Text
                    If Len(Text9.Text) = 1 Then Text9.Text = "0" + Text9.Text
                    If Len(Text8.Text) = 1 Then Text8.Text = "0" + Text8.Text

                    cnnMS.Open()

                    ' Times are compared as times of day. When the start is later than the end,
                    ' the hour and minute texts are swapped together with their AM/PM choices
                    ' (ImgChk3 then gives the start and ImgChk1 the end). For example, 3:00 PM to
                    ' 1:00 PM is stored as "01:00 PM" to "03:00 PM".
                    If FromTimeFromText <= ToTimeFromText Then
                        If ImgChk1.Visible = True Then
                            FromTime = Text2.Text + ":" + Text7.Text + " " + "AM"
                            FromTime1 = Text2.Text + ":" + Text7.Text + " " + "AM"
                        Else
                            FromTime = Text2.Text + ":" + Text7.Text + " " + "PM"
                            FromTime1 = Text2.Text + ":" + Text7.Text + " " + "PM"
                        End If

                        If ImgChk3.Visible = True Then
                            ToTime = Text9.Text + ":" + Text8.Text + " " + "AM"
                        Else
                            ToTime = Text9.Text + ":" + Text8.Text + " " + "PM"
                        End If


                    Else
                        If ImgChk3.Visible = True Then
                            FromTime = Text9.Text + ":" + Text8.Text + " " + "AM"
                            FromTime1 = Text9.Text + ":" + Text8.Text + " " + "AM"
                        Else
                            FromTime = Text9.Text + ":" + Text8.Text + " " + "PM"
                            FromTime1 = Text9.Text + ":" + Text8.Text + " " + "PM"
                        End If

                        If ImgChk1.Visible = True Then
                            ToTime = Text2.Text + ":" + Text7.Text + " " + "AM"
                        Else
                            ToTime = Text2.Text + ":" + Text7.Text + " " + "PM"
                        End If

                    End If

                    ' FromTime and ToTime are stored as text, FromTime1 as a Date parsed from the
                    ' same start text, and the date as CDate of Text1. The employee is stored by
                    ' number, not by name.
                    cmdMS = New SQLiteCommand("INSERT INTO " & TableString & " (FromTime,FromTime1,ToTime,[Date],Name,phone,Comments,employee) VALUES (@FromTimeSqlVar, @FromTime1SqlVar, @ToTimeSqlVar, @Text1, @Text4, @Text6, @Text5, @Employee1)", cnnMS)
                    cmdMS.Parameters.AddWithValue("@FromTimeSqlVar", FromTime)
                    cmdMS.Parameters.AddWithValue("@FromTime1SqlVar", CDate(FromTime1))
                    cmdMS.Parameters.AddWithValue("@ToTimeSqlVar", ToTime)
                    cmdMS.Parameters.AddWithValue("@Text1", CDate(Text1.Text))
                    cmdMS.Parameters.AddWithValue("@Text4", Trim(Text4.Text))
                    cmdMS.Parameters.AddWithValue("@Text6", Trim(Text6.Text))
                    cmdMS.Parameters.AddWithValue("@Text5", Trim(Text5.Text))
                    cmdMS.Parameters.AddWithValue("@Employee1", strChosenEmployee)

                    cmdMS.ExecuteNonQuery()
                    cnnMS.Close()


                    ' Spaces split the name into words. Two adjacent spaces raise intCount without
                    ' adding text, and words after the third are dropped. For example, "Ann B Lee"
                    ' gives {"Ann", "B", "Lee"} with intCount 2.
                    For intLoop = 1 To Len(Trim(Text4.Text))
                        If Mid(Trim(Text4.Text), intLoop, 1) = " " Then
                            intCount = intCount + 1
                        Else
                            If intCount < 3 Then
                                strName(intCount) = strName(intCount) & Mid(Trim(Text4.Text), intLoop, 1)
                            End If
                        End If
                    Next intLoop

                    ' Only names with exactly one or two spaces trigger the customer check. A
                    ' single word, or four or more words, saves the appointment without touching
                    ' customers.
                    If intCount = 1 Then
                        OpenCustomer()
                        cnnMS = New SQLiteConnection(SQLConnectionString)
                        ' Both sides are upper-cased, so the match ignores case. Any returned row
                        ' sets Found.
                        cmdMS = New SQLiteCommand("SELECT (FName || ' ' || Lname) AS FullName FROM " & TableString & " WHERE upper(FullName) = upper(@name)", cnnMS)
                        cmdMS.Parameters.AddWithValue("@name", Trim(Text4.Text))

                        cnnMS.Open()

                        rdrMS = cmdMS.ExecuteReader
                        While rdrMS.Read()
                            Found = True
                        End While

                        rdrMS.Close()
                        cnnMS.Close()

                        If Found <> True Then
                            ' The name parts and phone are passed to Form21 by filling its boxes.
                            ' Its Button20_Click is then invoked directly, and the form is closed.
                            With Form21
                                .Text1.Text = strName(0)
                                .Text2.Text = strName(1)
                                .Text3.Text = Text6.Text
                                .Button20_Click(Nothing, New System.EventArgs)
                                .Close()

                            End With

                        End If

                    ElseIf intCount = 2 Then
                        OpenCustomer()
                        cnnMS = New SQLiteConnection(SQLConnectionString)
                        cmdMS = New SQLiteCommand("SELECT (FName || ' ' || Lname) AS FullName FROM " & TableString & " WHERE upper(FullName) = upper(@name) OR upper(FullName) = upper(@name2)", cnnMS)

                        cmdMS.Parameters.AddWithValue("@name", Trim(Text4.Text))
                        cmdMS.Parameters.AddWithValue("@name2", strName(0) & " " & strName(2))

                        cnnMS.Open()

                        rdr92 = cmdMS.ExecuteReader
                        While rdr92.Read()
                            Found = True
                        End While

                        rdr92.Close()
                        cnnMS.Close()

                        If Found <> True Then
                            With Form21
                                .Text1.Text = strName(0)
                                ' With three words, the third becomes the last name and the middle
                                ' word is reduced to its first letter. "Ann B Lee" gives first
                                ' "Ann", initial "B", last "Lee".
                                .Text2.Text = strName(2)
                                .Text12.Text = Microsoft.VisualBasic.Left(strName(1), 1)
                                .Text3.Text = Text6.Text
                                .Button20_Click(Nothing, New System.EventArgs)
                                .Close()

                            End With

                        End If
                    End If

                    ClearGrid()

                    ImgOpt1.Visible = True
                    ImgUnOpt1.Visible = False
                    ImgOpt2.Visible = False
                    ImgUnOpt2.Visible = True
                    ImgOpt3.Visible = False
                    ImgUnOpt3.Visible = True
                    ImgOpt4.Visible = True
                    ImgUnOpt4.Visible = False
                    ImgOpt5.Visible = False
                    ImgUnOpt5.Visible = True

                    Text2.Text = "00"
                    Combo1.Text = "Select Employee"
                    Text7.Text = "00"
                    Text9.Text = "00"
                    Text8.Text = "00"
                    ImgChk1.Visible = False
                    ImgUnChk1.Visible = True
                    ImgChk2.Visible = False
                    ImgUnChk2.Visible = True
                    ImgChk3.Visible = False
                    ImgUnChk3.Visible = True
                    ImgChk4.Visible = False
                    ImgUnChk4.Visible = True

                    Text4.Text = ""
                    Text5.Text = ""
                    Text6.Text = ""
                    Label8.Visible = False
                    Text3.Visible = False
                    Text3.Text = ""


                Else
                    MsgBox("Please input a valid employee name here.", vbCritical, "Error")
                    Combo1.Text = "Select Employee"
                    Combo1.Focus()
                End If

            End If

            ' Runs after every outcome of the validation chain, including a failed check, so the
            ' schedule is redrawn either way.
            Call Button18_Click(Button18, New System.EventArgs)
        Else
            ' Both checks run independently. When both times are bad, two messages appear and
            ' focus ends on Text9.
            If FromTimeOkay = False Then
                MsgBox("'" + Text2.Text + " : " + Text7.Text + "' is not a valid time!" + vbLf + "Please input a valid ""from time""!", vbCritical, "Error")
                Text2.Focus()
            End If

            If ToTimeOkay = False Then
                MsgBox("'" + Text9.Text + " : " + Text8.Text + "' is not a valid time!" + vbLf + "Please input a valid ""to time""!", vbCritical, "Error")
                Text9.Focus()
            End If
        End If

    End Sub

    ''' <summary>
    ''' Returns every input to its starting state, including the date. Unlike the post-save reset,
    ''' it clears Text1 and toggles AutoComplete.
    ''' </summary>
    Private Sub Button20_Click(sender As System.Object, e As System.EventArgs) Handles Button20.Click
        Button20.Top = Button20.Top + 1
        Pause(0.04)
        Button20.Top = Button20.Top - 1

        ClearGrid()

        ' The text assignments below run while AutoComplete is False. It is switched back on only
        ' when AutoCompleteSetting is True.
        AutoComplete = False
        ImgOpt1.Visible = True
        ImgUnOpt1.Visible = False
        ImgOpt2.Visible = False
        ImgUnOpt2.Visible = True
        ImgOpt3.Visible = False
        ImgUnOpt3.Visible = True
        ImgOpt4.Visible = True
        ImgUnOpt4.Visible = False
        ImgOpt5.Visible = False
        ImgUnOpt5.Visible = True
        Text2.Text = "00"
        Combo1.Text = "Select Employee"
        Text7.Text = "00"
        Text9.Text = "00"
        Text8.Text = "00"
        ImgChk1.Visible = False
        ImgUnChk1.Visible = True
        ImgChk2.Visible = False
        ImgUnChk2.Visible = True
        ImgChk3.Visible = False
        ImgUnChk3.Visible = True
        ImgChk4.Visible = False
        ImgUnChk4.Visible = True
        Text4.Text = ""
        Text5.Text = ""
        Text6.Text = ""
        Label8.Visible = False
        Text3.Visible = False
        Text3.Text = ""
        Text1.Text = ""
        If AutoCompleteSetting = True Then AutoComplete = True
    End Sub
    ''' <summary>
    ''' Clears the grid, then redraws it for the chosen view. Text1 is the start date; Text3 is the
    ''' end date for the multi-day views.
    ''' </summary>
    Private Sub Button18_Click(sender As System.Object, e As System.EventArgs) Handles Button18.Click
        Button18.Top = Button18.Top + 1
        Pause(0.04)
        Button18.Top = Button18.Top - 1

        ClearGrid()

        ' Without a valid date in Text1, the grid stays cleared and no message is shown.
        If IsDate(Text1.Text) Then
            ' The day view needs only Text1. The week and month views also need a valid date in
            ' Text3.
            If ImgOpt1.Visible = True Then
                Call InitialDayGrid()
                Call PopulateDayGrid()

            ElseIf IsDate(Text1.Text) And IsDate(Text3.Text) Then

                d1 = CDate(Text1.Text)
                d2 = CDate(Text3.Text)
                ' The start must be strictly earlier than the end. A range with equal dates, such
                ' as Text1 and Text3 on the same day, gets the error message.
                If d1 < d2 Then
                    ' Any view other than day or week falls to the month grid. Both multi-day
                    ' views share PopulateMultiDayGrid, which runs after d1 and d2 are set.
                    If ImgOpt2.Visible = True Then
                        InitialWeekGrid()
                        PopulateMultiDayGrid()

                    Else : InitialMonthGrid()
                        PopulateMultiDayGrid()

                    End If

                Else : MsgBox("Please make sure ""from date"" is earlier date than ""to date""", vbCritical, "Error")
                End If
            End If

        End If
    End Sub
End Class
