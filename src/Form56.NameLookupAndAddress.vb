Imports Microsoft.VisualBasic.Compatibility

Partial Friend Class Form56
	Inherits System.Windows.Forms.Form

	Public WithEvents Image1 As System.Windows.Forms.PictureBox

    ''' <summary>
    ''' Looks up customers whose first and last names match the entries, ignoring case and
    ''' surrounding spaces, and copies one row into the form. AutoComplete is off for the whole
    ''' method, so assigning Text1 and Text2 below does not start a last-name autocomplete. At the
    ''' end it comes back on only when AutoCompleteSetting is True.
    ''' </summary>
    Private Sub Text1_Leave(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Text1.Leave
        AutoComplete = False
        Dim i As Short
        Dim j As Short
        ' j marks where the next e-mail address starts in the Email string; it starts at 1 because
        ' Mid counts from 1.
        j = 1

        ' Searches only when both names are non-blank and no customer has yet been filled in,
        ' which is signalled by Button18 being hidden.
        If (Trim(Text1.Text) <> "" And Trim(Text2.Text) <> "") And Button18.Visible = False Then
            OpenCustomer()
            Dim connection As New SQLite.SQLiteConnection(SQLConnectionString)
            Dim reader As SQLite.SQLiteDataReader
            Dim command As SQLite.SQLiteCommand
            Dim countCommand As SQLite.SQLiteCommand
            ' Rows with customerid 0 are excluded. Columns and parameters are both upper-cased in
            ' SQL, so a typed "smith" matches a stored "Smith".
            command = New SQLite.SQLiteCommand("SELECT * FROM Customer WHERE upper(Lname) = upper(@Text2) and upper(FName) = upper(@Text1) and customerid <> 0", connection)
            command.Parameters.AddWithValue("@Text1", Trim(Text1.Text))
            command.Parameters.AddWithValue("@Text2", Trim(Text2.Text))
            ' Uses the same filter as command but only counts, so duplicates can be reported before
            ' any row is read.
            countCommand = New SQLite.SQLiteCommand("SELECT COUNT(*) FROM Customer WHERE upper(Lname) = upper(@Text2) and upper(FName) = upper(@Text1) and customerid <> 0", connection)
            countCommand.Parameters.AddWithValue("@Text1", Trim(Text1.Text))
            countCommand.Parameters.AddWithValue("@Text2", Trim(Text2.Text))

            connection.Open()

            ' Both commands run on the one open connection, and the count runs first.
            Dim Result As Integer = countCommand.ExecuteScalar()

            reader = command.ExecuteReader()
            ' This is only a notice; the loop below still fills the form from a single row.
            If Result > 1 Then
                MsgBox("There are more than one records matching this name." & vbLf & "You can view more details in the 'Customer'>'Browse Customer Data'" & vbLf & "menu later and see if the two records need to merged or not. ", MsgBoxStyle.Information, "Information")

            End If
            ' BeginUpdate stops the combo box redrawing while its items are cleared and refilled;
            ' EndUpdate at EndOfLookup runs whether the loop leaves by GoTo or runs out of rows.
            Combo1.BeginUpdate()
            Do While reader.Read()
                ' With a middle initial entered, rows are compared by mi and the first match,
                ' ignoring case, is used; if no row matches, the form is left unchanged. Without
                ' one, the first row returned is used and its mi is copied into Text12.
                If Trim(Text12.Text) <> "" And Trim(Text12.Text) <> "none" Then
                    If UCase(Trim(Text12.Text)) = UCase(Trim(reader("mi"))) Then
                        Text4.Text = reader("customerid")
                        ' Replaces the typed names with the stored spelling and case.
                        Text1.Text = reader("FName")
                        Text2.Text = reader("Lname")
                        If reader("specialssent") Then
                            ImgChk1.Visible = True
                            ImgUnChk1.Visible = False
                        End If
                        ' A column holding "none" means no value; such columns leave the existing
                        ' box text as it was instead of clearing it.
                        If Trim(reader("Address")) <> "none" Then
                            Text9.Text = reader("Address")
                        End If
                        If Trim(reader("city")) <> "none" Then
                            Text8.Text = reader("city")
                        End If
                        If Trim(reader("State")) <> "none" Then
                            Text13.Text = reader("State")
                        End If
                        If Trim(reader("Zip")) <> "none" Then
                            Text14.Text = reader("Zip")
                        End If
                        If Trim(reader("Country")) <> "none" Then
                            Text15.Text = reader("Country")
                        End If
                        If Trim(reader("home")) <> "none" Then
                            Text3.Text = reader("home")
                        End If
                        If Trim(reader("Cell")) <> "none" Then
                            Text5.Text = reader("Cell")
                        End If
                        If Trim(reader("work")) <> "none" Then
                            Text7.Text = reader("work")
                        End If
                        ' The old addresses are cleared even when this row's Email is "none".
                        Combo1.Items.Clear()
                        If Trim(reader("Email")) <> "none" Then
                            For i = 1 To Len(Trim(reader("Email")))
                                If Mid(Trim(reader("Email")), i, 1) = ";" Then
                                    Combo1.Items.Add(Mid(Trim(reader("Email")), j, i - j))
                                    j = i + 1
                                End If
                            Next
                            ' Shows the first address, read from index 0 of Combo1's items.
                            Combo1.Text = VB6.GetItemString(Combo1, 0)
                        End If

                        If Trim(reader("birthdate")) <> "none" Then
                            Text16.Text = reader("birthdate")
                        End If

                        ' Unlike the other fields here, a "none" Picture clears Text17, and that
                        ' in turn clears Image1 through Text17_TextChanged.
                        If Trim(reader("Picture")) <> "none" Then
                            Text17.Text = reader("Picture")
                        Else
                            Text17.Text = ""
                        End If

                        If Trim(reader("Comments")) <> "none" Then
                            Text6.Text = reader("Comments")
                        End If

                        If Trim(reader("Comment2")) <> "none" Then
                            Text10.Text = reader("Comment2")
                        End If

                        If Trim(reader("comment3")) <> "none" Then
                            Text11.Text = reader("comment3")
                        End If

                        ' Swapping the buttons marks the form as holding a found customer; with
                        ' Button18 now visible, later Leave events do not search again.
                        Button19.Visible = False
                        Button18.Visible = True
                        Button17.Visible = True
                        ' Leaves the reader loop after the first row used and goes straight to the
                        ' cleanup at EndOfLookup.
                        GoTo EndOfLookup
                    End If
                Else
                    ' The stored mi is upper-cased before the comparison, so any casing of "none"
                    ' blanks the initial.
                    If Trim(UCase(reader("mi"))) <> "NONE" Then
                        Text12.Text = Trim(reader("mi"))
                    Else
                        Text12.Text = ""
                    End If

                    Text4.Text = reader("customerid")
                    Text1.Text = reader("FName")
                    Text2.Text = reader("Lname")
                    If reader("specialssent") Then
                        ImgChk1.Visible = True
                        ImgUnChk1.Visible = False
                    End If
                    If Trim(reader("Address")) <> "none" Then
                        Text9.Text = reader("Address")
                    End If
                    If Trim(reader("city")) <> "none" Then
                        Text8.Text = reader("city")
                    End If
                    If Trim(reader("State")) <> "none" Then
                        Text13.Text = reader("State")
                    End If
                    If Trim(reader("Zip")) <> "none" Then
                        Text14.Text = reader("Zip")
                    End If
                    If Trim(reader("Country")) <> "none" Then
                        Text15.Text = reader("Country")
                    End If
                    If Trim(reader("home")) <> "none" Then
                        Text3.Text = reader("home")
                    End If
                    If Trim(reader("Cell")) <> "none" Then
                        Text5.Text = reader("Cell")
                    End If
                    If Trim(reader("work")) <> "none" Then
                        Text7.Text = reader("work")
                    End If
                    Combo1.Items.Clear()
                    If Trim(reader("Email")) <> "none" Then
                        For i = 1 To Len(Trim(reader("Email")))
                            If Mid(Trim(reader("Email")), i, 1) = ";" Then
                                Combo1.Items.Add(Mid(Trim(reader("Email")), j, i - j))
                                j = i + 1
                            End If
                        Next
                        Combo1.Text = VB6.GetItemString(Combo1, 0)
                    End If

                    If Trim(reader("birthdate")) <> "none" Then
                        Text16.Text = reader("birthdate")
                    End If

                    ' In this branch a "none" Picture leaves Text17 unchanged.
                    If Trim(reader("Picture")) <> "none" Then
                        Text17.Text = reader("Picture")
                    End If

                    If Trim(reader("Comments")) <> "none" Then
                        Text6.Text = reader("Comments")
                    End If

                    If Trim(reader("Comment2")) <> "none" Then
                        Text10.Text = reader("Comment2")
                    End If

                    If Trim(reader("comment3")) <> "none" Then
                        Text11.Text = reader("comment3")
                    End If

                    Button19.Visible = False
                    Button18.Visible = True
                    Button17.Visible = True
                    GoTo EndOfLookup
                End If
            Loop
' Common exit for both the GoTo and the normal end of the loop; the reader is closed before its
' connection.
EndOfLookup:
            Combo1.EndUpdate()
            reader.Close()
            connection.Close()
        End If

        ' Turns autocomplete back on only when the setting allows it; otherwise it stays off after
        ' this handler.
        If AutoCompleteSetting = True Then
            AutoComplete = True
        End If
    End Sub

	''' <summary>
	''' Autocompletes the state. It finds stored State values that start with the typed text,
	''' appends the rest of the alphabetically first one, and selects the appended part so the next
	''' keystroke replaces it. Clearing AutoComplete first stops the Text13.Text assignment below,
	''' which raises TextChanged again, from running a second lookup.
	''' </summary>
	Private Sub Text13_TextChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Text13.TextChanged
		If AutoComplete = True Then
            AutoComplete = False
            If Trim(Text13.Text) <> "" Then
                ' Rebuilds the shared SQLConnectionString from dbpath; Text1_Leave reads the same
                ' variable when it opens its connection.
                SQLConnectionString = "Data Source=" & dbpath & ";Password=rm321"
                Dim connection As New SQLite.SQLiteConnection(SQLConnectionString)
                Dim reader As SQLite.SQLiteDataReader
                Dim command As SQLite.SQLiteCommand
                Dim t1 As DataTable
                Dim r As DataRowView
                Dim start As Short
                Dim slen As Short
                Dim cright As Short

                ' LIKE with a trailing % is a prefix match, and SQLite's LIKE ignores ASCII case
                ' by default, so "ca" matches "California".
                command = New SQLite.SQLiteCommand("SELECT * FROM Customer WHERE State LIKE @Text13 ORDER BY State", connection)

                command.Parameters.AddWithValue("@Text13", Text13.Text & "%")

                connection.Open()

                reader = command.ExecuteReader()
                ' Loading the reader into a DataTable lets the BindingSource walk the rows; ORDER
                ' BY State makes MoveFirst land on the alphabetically first match.
                t1 = New DataTable(TableString)
                t1.Load(reader)
                BindingSource1.DataSource = t1
                r = BindingSource1.Current
                ' When nothing matches, the text is left as typed.
                If BindingSource1.Count > 0 Then
                    BindingSource1.MoveFirst()
                    r = BindingSource1.Current

                    ' Example: typed "Ca" with first match "California" gives slen 10, start 2 and
                    ' cright 8, so Right adds "lifornia" and the eight added characters are
                    ' selected. The typed part keeps the user's case, because only the tail comes
                    ' from the row.
                    slen = Len(r.Row("State"))
                    start = Len(Text13.Text)
                    cright = slen - start

                    Text13.Text = Text13.Text & Microsoft.VisualBasic.Right(r.Row("State"), cright)
                    Text13.SelectionStart = start
                    Text13.SelectionLength = cright
                End If
                reader.Close()
                connection.Close()
            End If
        End If

        If AutoCompleteSetting = True Then
            AutoComplete = True
        End If
    End Sub

	''' <summary>
	''' Characters 8, 127 or 27 (backspace, delete and escape in ASCII) in a non-empty box turn
	''' AutoComplete off. The TextChanged caused by deleting then skips its lookup instead of
	''' re-appending the suggestion, and restores the flag from AutoCompleteSetting.
	''' </summary>
	Private Sub Text13_KeyPress(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles Text13.KeyPress
		Dim KeyAscii As Short = Asc(eventArgs.KeyChar)
        If Trim(Text13.Text) <> "" Then
            If KeyAscii = 127 Or KeyAscii = 8 Or KeyAscii = 27 Then
                AutoComplete = False
            End If
        End If
		' KeyAscii is written back unchanged; only a NUL character is marked handled and so
		' discarded.
		eventArgs.KeyChar = Chr(KeyAscii)
		If KeyAscii = 0 Then
			eventArgs.Handled = True
		End If
	End Sub

	''' <summary>
	''' Works the same way as Text13_TextChanged, but prefix-matches and completes from the zip
	''' column.
	''' </summary>
	Private Sub Text14_TextChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Text14.TextChanged
		If AutoComplete = True Then
            AutoComplete = False
            If Trim(Text14.Text) <> "" Then
                SQLConnectionString = "Data Source=" & dbpath & ";Password=rm321"
                Dim connection As New SQLite.SQLiteConnection(SQLConnectionString)
                Dim reader As SQLite.SQLiteDataReader
                Dim command As SQLite.SQLiteCommand
                Dim t1 As DataTable
                Dim r As DataRowView
                Dim start As Short
                Dim slen As Short
                Dim cright As Short

                command = New SQLite.SQLiteCommand("SELECT * FROM Customer WHERE zip LIKE @Text14 ORDER BY zip", connection)

                command.Parameters.AddWithValue("@Text14", Text14.Text & "%")

                connection.Open()

                reader = command.ExecuteReader()
                t1 = New DataTable(TableString)
                t1.Load(reader)
                BindingSource1.DataSource = t1
                r = BindingSource1.Current
                If BindingSource1.Count > 0 Then
                    BindingSource1.MoveFirst()
                    r = BindingSource1.Current

                    ' Example: typed "90" with first zip "90210" gives cright 3, so "210" is
                    ' appended and selected from position 2.
                    slen = Len(r.Row("Zip"))
                    start = Len(Text14.Text)
                    cright = slen - start

                    Text14.Text = Text14.Text & Microsoft.VisualBasic.Right(r.Row("Zip"), cright)
                    Text14.SelectionStart = start
                    Text14.SelectionLength = cright
                End If
                reader.Close()
                connection.Close()
            End If
        End If

        If AutoCompleteSetting = True Then
            AutoComplete = True
        End If
	End Sub

	''' <summary>
	''' Handles keys the same way as Text13_KeyPress, for the zip box.
	''' </summary>
	Private Sub Text14_KeyPress(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles Text14.KeyPress
		Dim KeyAscii As Short = Asc(eventArgs.KeyChar)
        If Trim(Text14.Text) <> "" Then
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
	''' Works the same way as Text13_TextChanged, but prefix-matches and completes from the country
	''' column.
	''' </summary>
	Private Sub Text15_TextChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Text15.TextChanged
		If AutoComplete = True Then
            AutoComplete = False
            If Trim(Text15.Text) <> "" Then
                SQLConnectionString = "Data Source=" & dbpath & ";Password=rm321"
                Dim connection As New SQLite.SQLiteConnection(SQLConnectionString)
                Dim reader As SQLite.SQLiteDataReader
                Dim command As SQLite.SQLiteCommand
                Dim t1 As DataTable
                Dim r As DataRowView
                Dim start As Short
                Dim slen As Short
                Dim cright As Short

                command = New SQLite.SQLiteCommand("SELECT * FROM Customer WHERE country LIKE @Text15 ORDER BY country", connection)

                command.Parameters.AddWithValue("@Text15", Text15.Text & "%")

                connection.Open()

                reader = command.ExecuteReader()
                t1 = New DataTable(TableString)
                t1.Load(reader)
                BindingSource1.DataSource = t1
                r = BindingSource1.Current
                If BindingSource1.Count > 0 Then
                    BindingSource1.MoveFirst()
                    r = BindingSource1.Current

                    slen = Len(r.Row("Country"))
                    start = Len(Text15.Text)
                    cright = slen - start

                    Text15.Text = Text15.Text & Microsoft.VisualBasic.Right(r.Row("Country"), cright)
                    Text15.SelectionStart = start
                    Text15.SelectionLength = cright
                End If
                reader.Close()
                connection.Close()
            End If
        End If

        If AutoCompleteSetting = True Then
            AutoComplete = True
        End If
	End Sub

	''' <summary>
	''' Handles keys the same way as Text13_KeyPress, for the country box.
	''' </summary>
	Private Sub Text15_KeyPress(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles Text15.KeyPress
		Dim KeyAscii As Short = Asc(eventArgs.KeyChar)
        If Trim(Text15.Text) <> "" Then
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
	''' Shows the picture at the trimmed path. A non-blank path that FExists does not accept leaves
	''' the previous image in place; only a blank path clears it.
	''' </summary>
	Private Sub Text17_TextChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Text17.TextChanged
        If FExists(Trim(Text17.Text)) = True Then
            ' Image.FromFile keeps the file open for as long as the loaded image exists.
            Dim previous As Image = Image1.Image
            Image1.Image = Image.FromFile(Trim(Text17.Text))
            If previous IsNot Nothing Then previous.Dispose()
        End If
        If Trim(Text17.Text) = "" Then
            Dim previous As Image = Image1.Image
            Image1.Image = Nothing
            If previous IsNot Nothing Then previous.Dispose()
        End If
	End Sub

    ''' <summary>
    ''' Autocompletes the last name the same way as Text13_TextChanged. It also fires when
    ''' Text1_Leave writes Text2, but AutoComplete is off at that moment, so no lookup runs then.
    ''' </summary>
    Private Sub Text2_TextChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Text2.TextChanged

		If AutoComplete = True Then
            AutoComplete = False
            If Trim(Text2.Text) <> "" Then
                SQLConnectionString = "Data Source=" & dbpath & ";Password=rm321"
                Dim connection As New SQLite.SQLiteConnection(SQLConnectionString)
                Dim reader As SQLite.SQLiteDataReader
                Dim command As SQLite.SQLiteCommand
                Dim t1 As DataTable
                Dim r As DataRowView
                Dim start As Short
                Dim slen As Short
                Dim cright As Short

                ' Rows whose Lname is the "none" placeholder are excluded, so the placeholder is
                ' never offered as a completion.
                command = New SQLite.SQLiteCommand("SELECT * FROM Customer WHERE Lname LIKE @Text2 and LName <> @none ORDER BY Lname", connection)

                command.Parameters.AddWithValue("@Text2", Text2.Text & "%")
                command.Parameters.AddWithValue("@none", "none")

                connection.Open()

                reader = command.ExecuteReader()
                t1 = New DataTable(TableString)
                t1.Load(reader)
                BindingSource1.DataSource = t1
                r = BindingSource1.Current
                If BindingSource1.Count > 0 Then
                    BindingSource1.MoveFirst()
                    r = BindingSource1.Current

                    slen = Len(r.Row("Lname"))
                    start = Len(Text2.Text)
                    cright = slen - start

                    Text2.Text = Text2.Text & Microsoft.VisualBasic.Right(r.Row("Lname"), cright)
                    Text2.SelectionStart = start
                    Text2.SelectionLength = cright
                End If
                reader.Close()
                connection.Close()
            End If
        End If

        If AutoCompleteSetting = True Then
            AutoComplete = True
        End If
    End Sub

	''' <summary>
	''' Handles keys the same way as Text13_KeyPress, for the last-name box.
	''' </summary>
	Private Sub Text2_KeyPress(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles Text2.KeyPress
		Dim KeyAscii As Short = Asc(eventArgs.KeyChar)
        If Trim(Text2.Text) <> "" Then
            If KeyAscii = 127 Or KeyAscii = 8 Or KeyAscii = 27 Then
                AutoComplete = False
            End If
        End If
		eventArgs.KeyChar = Chr(KeyAscii)
		If KeyAscii = 0 Then
			eventArgs.Handled = True
		End If
	End Sub

End Class
