Option Strict Off
Option Explicit On

Partial Friend Class Form56
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' When the last-name field loses focus with both names filled in, this looks up customers by a
    ''' case-insensitive, trimmed first and last name and copies the first returned row that fits
    ''' any typed initial into the form.
    ''' </summary>
    Private Sub Text2_Leave(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Text2.Leave
        ' Completion is off while the fields are filled, so writing Text3 below does not start a
        ' home-phone completion query in Text3_TextChanged.
        AutoComplete = False
        Dim charIndex As Short
        Dim startIndex As Short
        startIndex = 1

        ' Button18 is hidden only while no record has been loaded, so this block runs only then.
        ' All three tests are always evaluated because And does not short-circuit.
        If Trim(Text1.Text) <> "" And Trim(Text2.Text) <> "" And Button18.Visible = False Then
            ' OpenCustomer runs before SQLConnectionString is read on the next line.
            OpenCustomer()
            Dim cnnDB As New SQLite.SQLiteConnection(SQLConnectionString)
            Dim cmdDB As New SQLite.SQLiteCommand("SELECT * FROM Customer WHERE upper(Lname) = upper(@Text2) and upper(FName) = upper(@Text1) and customerid <> 0", cnnDB)
            cmdDB.Parameters.AddWithValue("@Text1", Trim(Text1.Text))
            cmdDB.Parameters.AddWithValue("@Text2", Trim(Text2.Text))

            ' A second query counts the same matches, because the reader cannot report its row
            ' count before it is read.
            Dim cmdNameDB As New SQLite.SQLiteCommand("SELECT COUNT(*) FROM Customer WHERE upper(Lname) = upper(@Text2) and upper(FName) = upper(@Text1) and customerid <> 0", cnnDB)
            cmdNameDB.Parameters.AddWithValue("@Text1", Trim(Text1.Text))
            cmdNameDB.Parameters.AddWithValue("@Text2", Trim(Text2.Text))

            cnnDB.Open()

            ' The count is taken before the reader is opened, and both run on the one open
            ' connection.
            Dim countnamerecords As Integer = CInt(cmdNameDB.ExecuteScalar)
            Dim readerDB As SQLite.SQLiteDataReader = cmdDB.ExecuteReader()


            ' The warning is shown but does not stop the load; the first returned row is still
            ' used.
            If countnamerecords > 1 Then
                MsgBox("There are more than one records matching this name." & vbLf & "You can view more details in the 'Customer'>'Browse Customer Data'" & vbLf & "menu later and see if the two records need to merged or not. ", MsgBoxStyle.Information, "Information")
            End If
            Combo1.BeginUpdate()
            ' The Exit Do at the end of the body stops the loop once a row has been loaded.
            Do While readerDB.Read()
                ' A typed middle initial narrows the choice; when Text12 is empty or "none", the
                ' first row is loaded and its initial is written into Text12.
                If Trim(Text12.Text) <> "" And Trim(Text12.Text) <> "none" Then
                    ' A trimmed, case-insensitive match on the initial. If this row's initial
                    ' differs, no field is filled and the next row is examined.
                    If UCase(Trim(Text12.Text)) = UCase(Trim(CStr(readerDB("mi")))) Then

                        Text4.Text = CStr(readerDB("customerid"))
                        Text1.Text = CStr(readerDB("FName"))
                        Text2.Text = CStr(readerDB("Lname"))
                        ' Only a true flag changes the check images; a false flag leaves them as
                        ' they were.
                        If CBool(readerDB("specialssent")) = True Then
                            ImgChk1.Visible = True
                            ImgUnChk1.Visible = False
                        End If
                        ' Columns holding "none" are skipped, so the matching box keeps whatever
                        ' text it already had.
                        If Trim(readerDB("Address")) <> "none" Then
                            Text9.Text = CStr(readerDB("Address"))
                        End If
                        If Trim(CStr(readerDB("city"))) <> "none" Then
                            Text8.Text = CStr(readerDB("city"))
                        End If

                        If Trim(CStr(readerDB("State"))) <> "none" Then
                            Text13.Text = CStr(readerDB("State"))
                        End If
                        If Trim(CStr(readerDB("Zip"))) <> "none" Then
                            Text14.Text = CStr(readerDB("Zip"))
                        End If
                        If Trim(CStr(readerDB("Country"))) <> "none" Then
                            Text15.Text = CStr(readerDB("Country"))
                        End If
                        If Trim(CStr(readerDB("home"))) <> "none" Then
                            Text3.Text = CStr(readerDB("home"))
                        End If
                        If Trim(CStr(readerDB("Cell"))) <> "none" Then
                            Text5.Text = CStr(readerDB("Cell"))
                        End If
                        If Trim(CStr(readerDB("work"))) <> "none" Then
                            Text7.Text = CStr(readerDB("work"))
                        End If

                        Combo1.Items.Clear()
                        If Trim(CStr(readerDB("Email"))) <> "none" Then
                            For charIndex = 1 To Len(Trim(CStr(readerDB("Email"))))
                                If Mid(Trim(CStr(readerDB("Email"))), charIndex, 1) = ";" Then
                                    Combo1.Items.Add(Mid(Trim(CStr(readerDB("Email"))), startIndex, charIndex - startIndex))
                                    startIndex = charIndex + 1
                                End If
                            Next charIndex
                            ' The combo box's visible text is set to the first parsed address.
                            Combo1.Text = Microsoft.VisualBasic.Compatibility.VB6.Support.GetItemString(Combo1, 0)
                        End If
                        If Trim(CStr(readerDB("birthdate"))) <> "none" Then
                            Text16.Text = CStr(readerDB("birthdate"))
                        End If
                        ' In this branch the picture path is cleared when the column holds "none".
                        ' The branch below leaves Text17 unchanged in that case.
                        If Trim(CStr(readerDB("Picture"))) <> "none" Then
                            Text17.Text = CStr(readerDB("Picture"))
                        Else
                            Text17.Text = ""
                        End If
                        If Trim(CStr(readerDB("Comments"))) <> "none" Then
                            Text6.Text = CStr(readerDB("Comments"))
                        End If
                        If Trim(CStr(readerDB("Comment2"))) <> "none" Then
                            Text10.Text = CStr(readerDB("Comment2"))
                        End If
                        If Trim(CStr(readerDB("comment3"))) <> "none" Then
                            Text11.Text = CStr(readerDB("comment3"))
                        End If
                        ' Hiding Button19 and showing Button18 and Button17 marks the form as
                        ' holding a loaded record, which also stops both Leave handlers from
                        ' loading again.
                        Button19.Visible = False
                        Button18.Visible = True
                        Button17.Visible = True
                    End If
                Else
                    ' The initial is compared in upper case here, so "none", "None" and "NONE" all
                    ' clear Text12.
                    If Trim(UCase(readerDB("mi"))) <> "NONE" Then

                        Text12.Text = Trim(CStr(readerDB("mi")))
                    Else
                        Text12.Text = ""
                    End If

                    ' The same field copying as the branch above, but applied to the first row
                    ' without any check on the initial.
                    Text4.Text = CStr(readerDB("customerid"))
                    Text1.Text = CStr(readerDB("FName"))
                    Text2.Text = CStr(readerDB("Lname"))
                    If CBool(readerDB("specialssent")) = True Then
                        ImgChk1.Visible = True
                        ImgUnChk1.Visible = False
                    End If
                    If Trim(CStr(readerDB("Address"))) <> "none" Then
                        Text9.Text = CStr(readerDB("Address"))
                    End If
                    If Trim(CStr(readerDB("city"))) <> "none" Then
                        Text8.Text = CStr(readerDB("city"))
                    End If
                    If Trim(CStr(readerDB("State"))) <> "none" Then
                        Text13.Text = CStr(readerDB("State"))
                    End If
                    If Trim(CStr(readerDB("Zip"))) <> "none" Then
                        Text14.Text = CStr(readerDB("Zip"))
                    End If
                    If Trim(CStr(readerDB("Country"))) <> "none" Then
                        Text15.Text = CStr(readerDB("Country"))
                    End If
                    If Trim(CStr(readerDB("home"))) <> "none" Then
                        Text3.Text = CStr(readerDB("home"))
                    End If
                    If Trim(CStr(readerDB("Cell"))) <> "none" Then
                        Text5.Text = CStr(readerDB("Cell"))
                    End If
                    If Trim(CStr(readerDB("work"))) <> "none" Then
                        Text7.Text = CStr(readerDB("work"))
                    End If

                    Combo1.Items.Clear()
                    If Trim(CStr(readerDB("Email"))) <> "none" Then
                        For charIndex = 1 To Len(Trim(CStr(readerDB("Email"))))
                            If Mid(Trim(CStr(readerDB("Email"))), charIndex, 1) = ";" Then
                                Combo1.Items.Add(Mid(Trim(CStr(readerDB("Email"))), startIndex, charIndex - startIndex))
                                startIndex = charIndex + 1
                            End If
                        Next charIndex
                        Combo1.Text = Microsoft.VisualBasic.Compatibility.VB6.Support.GetItemString(Combo1, 0)
                    End If
                    If Trim(CStr(readerDB("birthdate"))) <> "none" Then
                        Text16.Text = CStr(readerDB("birthdate"))
                    End If
                    If Trim(CStr(readerDB("Picture"))) <> "none" Then
                        Text17.Text = CStr(readerDB("Picture"))
                    End If
                    If Trim(CStr(readerDB("Comments"))) <> "none" Then
                        Text6.Text = CStr(readerDB("Comments"))
                    End If
                    If Trim(CStr(readerDB("Comment2"))) <> "none" Then
                        Text10.Text = CStr(readerDB("Comment2"))
                    End If
                    If Trim(CStr(readerDB("comment3"))) <> "none" Then
                        Text11.Text = CStr(readerDB("comment3"))
                    End If
                    Button19.Visible = False
                    Button18.Visible = True
                    Button17.Visible = True
                End If
                ' Ends the loop once a row has been loaded.
                If Button18.Visible Then Exit Do
            Loop
            Combo1.EndUpdate()
            readerDB.Close()
            cnnDB.Close()
        End If
        ' Completion is turned back on only when AutoCompleteSetting allows it; otherwise it stays
        ' off after leaving the field.
        If AutoCompleteSetting = True Then
            AutoComplete = True
        End If
    End Sub


    ''' <summary>
    ''' Completes the home phone while it is typed. The first stored number, in sorted order, that
    ''' begins with the typed text is appended, and the added part is left selected.
    ''' </summary>
    Private Sub Text3_TextChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Text3.TextChanged
        If AutoComplete = True Then

            ' Completion is switched off before Text3.Text is set below, because that assignment
            ' raises TextChanged again and would otherwise start another query inside this one.
            AutoComplete = False

            If Trim(Text3.Text) <> "" Then

                ' The connection string is rebuilt from dbpath on every completion query.
                SQLConnectionString = "Data Source=" & dbpath & ";Password=rm321"
                'Open a connection
                Dim cnnDB As New SQLite.SQLiteConnection(SQLConnectionString)
                ' The typed text followed by '%' matches every home number that starts with it,
                ' and ORDER BY makes the first row the lowest such number.
                Dim cmdDB As New SQLite.SQLiteCommand("SELECT * FROM Customer WHERE home LIKE @Text3 ORDER BY home", cnnDB)
                cmdDB.Parameters.AddWithValue("@Text3", Text3.Text & "%")
                cnnDB.Open()

                Dim readerDB As SQLite.SQLiteDataReader = cmdDB.ExecuteReader()

                ' Create DataTable and fill it
                Dim table1 As New DataTable(TableString)
                table1.Load(readerDB)

                ' Through the BindingSource, the first row can be read with MoveFirst and Current
                ' instead of indexing the table.
                BindingSource1.DataSource = table1

                Dim currentrow As DataRowView
                currentrow = BindingSource1.Current
                Dim remainingLength, homeLength, typedLength As Short

                If BindingSource1.Count > 0 Then
                    BindingSource1.MoveFirst()

                    currentrow = BindingSource1.Current

                    ' Example: typed "(555)12" is 7 characters and stored "(555)123-4567" is 13,
                    ' so remainingLength is 6 and Right adds "3-4567".
                    homeLength = Len(currentrow.Row.Item("home"))

                    typedLength = Len(Text3.Text)
                    remainingLength = homeLength - typedLength
                    ' Appending only the remainder keeps the characters exactly as the user typed
                    ' them.
                    Text3.Text = Text3.Text + Microsoft.VisualBasic.Right(CStr(currentrow.Row.Item("home")), remainingLength)
                    ' The selection starts just after the typed part and covers the added text, so
                    ' the next keystroke replaces the suggestion. In the example above it starts
                    ' at 7 and covers 6 characters.
                    Text3.SelectionStart = typedLength
                    Text3.SelectionLength = remainingLength

                End If

                ' Clean up.
                readerDB.Close()
                cnnDB.Close()

            End If
        End If
        If AutoCompleteSetting = True Then
            AutoComplete = True
        End If
    End Sub
    ''' <summary>
    ''' Delete (127), Backspace (8) or Escape (27) in a non-empty field turn completion off. The
    ''' next TextChanged then skips its query, so a deleted suggestion is not put straight back.
    ''' That TextChanged turns completion on again at its end when AutoCompleteSetting is true.
    ''' </summary>
    Private Sub Text3_KeyPress(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles Text3.KeyPress
        Dim KeyAscii As Short = Asc(eventArgs.KeyChar)
        If Trim(Text3.Text) <> "" Then
            If KeyAscii = 127 Or KeyAscii = 8 Or KeyAscii = 27 Then
                AutoComplete = False
            End If
        End If
        eventArgs.KeyChar = Chr(KeyAscii)
        If KeyAscii = 0 Then
            eventArgs.Handled = True
        End If
    End Sub

    ''' <summary>
    ''' Delete does not raise KeyPress, so it turns completion off here in a non-empty completing
    ''' field.
    ''' </summary>
    Private Sub Completing_KeyDown(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyEventArgs) Handles Text3.KeyDown, Text1.KeyDown, Text2.KeyDown, Text5.KeyDown, Text7.KeyDown, Text8.KeyDown, Text13.KeyDown, Text14.KeyDown, Text15.KeyDown
        If eventArgs.KeyCode = System.Windows.Forms.Keys.Delete And Trim(CType(eventSender, Control).Text) <> "" Then
            AutoComplete = False
        End If
    End Sub

    ''' <summary>
    ''' When the home-phone field loses focus, this loads the first customer whose stored home number
    ''' equals the typed one, compared trimmed and in upper case. Unlike the name lookup, no count
    ''' is taken and the initial is not checked.
    ''' </summary>
    Public Sub Text3_Leave(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Text3.Leave
        AutoComplete = False
        Dim charIndex As Short
        Dim startIndex As Short
        startIndex = 1

        ' Empty text, "(000)000-0000" and "none" are not looked up. As with the name lookup,
        ' nothing loads while Button18 is visible.
        If Trim(Text3.Text) <> "" And Trim(Text3.Text) <> "(000)000-0000" And Trim(Text3.Text) <> "none" And Button18.Visible = False Then
            OpenCustomer()
            Dim cnnDB As New SQLite.SQLiteConnection(SQLConnectionString)
            Dim cmdDB As New SQLite.SQLiteCommand("SELECT * FROM Customer WHERE upper(home) = @Text3", cnnDB)
            cmdDB.Parameters.AddWithValue("@Text3", UCase(Trim(Text3.Text)))

            cnnDB.Open()

            Dim readerDB As SQLite.SQLiteDataReader = cmdDB.ExecuteReader()

            Combo1.BeginUpdate()
            ' The Exit Do at the end of the body stops the loop after the first matching row.
            Do While readerDB.Read()

                If Trim(UCase(readerDB("mi"))) <> "NONE" Then
                    Text12.Text = Trim(CStr(readerDB("mi")))
                Else
                    Text12.Text = ""
                End If
                Text4.Text = CStr(readerDB("customerid"))
                Text1.Text = CStr(readerDB("FName"))
                Text2.Text = CStr(readerDB("Lname"))
                If CBool(readerDB("specialssent")) = True Then
                    ImgChk1.Visible = True
                    ImgUnChk1.Visible = False
                End If
                If Trim(CStr(readerDB("Address"))) <> "none" Then
                    Text9.Text = CStr(readerDB("Address"))
                End If
                If Trim(CStr(readerDB("city"))) <> "none" Then
                    Text8.Text = CStr(readerDB("city"))
                End If
                If Trim(CStr(readerDB("State"))) <> "none" Then
                    Text13.Text = CStr(readerDB("State"))
                End If
                If Trim(CStr(readerDB("Zip"))) <> "none" Then
                    Text14.Text = CStr(readerDB("Zip"))
                End If
                If Trim(CStr(readerDB("Country"))) <> "none" Then
                    Text15.Text = CStr(readerDB("Country"))
                End If

                ' The home number is not copied back, since it is the value just matched.
                If Trim(CStr(readerDB("Cell"))) <> "none" Then
                    Text5.Text = CStr(readerDB("Cell"))
                End If
                If Trim(CStr(readerDB("work"))) <> "none" Then
                    Text7.Text = CStr(readerDB("work"))
                End If

                Combo1.Items.Clear()
                If Trim(CStr(readerDB("Email"))) <> "none" Then
                    ' startIndex is reset before the e-mail list is parsed.
                    startIndex = 1
                    For charIndex = 1 To Len(Trim(CStr(readerDB("Email"))))
                        If Mid(Trim(CStr(readerDB("Email"))), charIndex, 1) = ";" Then
                            Combo1.Items.Add(Mid(Trim(CStr(readerDB("Email"))), startIndex, charIndex - startIndex))
                            startIndex = charIndex + 1
                        End If
                    Next charIndex
                    Combo1.Text = Microsoft.VisualBasic.Compatibility.VB6.Support.GetItemString(Combo1, 0)
                End If
                If Trim(CStr(readerDB("birthdate"))) <> "none" Then
                    Text16.Text = CStr(readerDB("birthdate"))
                End If
                If Trim(CStr(readerDB("Picture"))) <> "none" Then
                    Text17.Text = CStr(readerDB("Picture"))
                End If
                If Trim(CStr(readerDB("Comments"))) <> "none" Then
                    Text6.Text = CStr(readerDB("Comments"))
                End If
                If Trim(CStr(readerDB("Comment2"))) <> "none" Then
                    Text10.Text = CStr(readerDB("Comment2"))
                End If
                If Trim(CStr(readerDB("comment3"))) <> "none" Then
                    Text11.Text = CStr(readerDB("comment3"))
                End If
                ' The first matched row marks the form as loaded.
                Button19.Visible = False
                Button18.Visible = True
                Button17.Visible = True
                Exit Do

            Loop
            Combo1.EndUpdate()
            readerDB.Close()
            cnnDB.Close()
        End If
        ' As in Text2_Leave, completion comes back on only when AutoCompleteSetting allows it.
        If AutoCompleteSetting = True Then
            AutoComplete = True
        End If
    End Sub

End Class
