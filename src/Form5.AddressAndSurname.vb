Imports VB6 = Microsoft.VisualBasic.Compatibility.VB6

Partial Friend Class Form5
    Inherits System.Windows.Forms.Form

    Public WithEvents Image1 As System.Windows.Forms.PictureBox
    ''' <summary>
    ''' True while a lookup copies a stored customer into the boxes: the type-ahead handlers then
    ''' leave AutoComplete off, so the loaded values are neither completed nor looked up.
    ''' </summary>
    Private LoadingCustomer As Boolean

    ''' <summary>
    ''' Type-ahead for the state box. It relies on the shared AutoComplete flag: when the flag is
    ''' set, the first stored state that starts with the typed text is appended, and only the added
    ''' part is left selected.
    ''' </summary>
    Private Sub Text13_TextChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Text13.TextChanged
        'Okay, code to autofill controls as you type
        If AutoComplete Then
            ' The flag is cleared before Text13.Text is rewritten below, so the TextChanged raised
            ' by that rewrite skips the query instead of re-entering this handler; the last line
            ' of the handler restores it.
            AutoComplete = False
            If Trim(Text13.Text) <> "" Then
                ' The connection string is rebuilt from dbpath on every lookup and kept in the
                ' shared SQLConnectionString, which Text2_Leave later reads without building its
                ' own.
                SQLConnectionString = "Data Source=" & dbpath & ";Password=rm321"
                Dim iTitle, iLen, iStart As Short
                Dim SQLConnection1 As New System.Data.SQLite.SQLiteConnection(SQLConnectionString)
                Dim command1 As New System.Data.SQLite.SQLiteCommand("SELECT * FROM Customer WHERE State LIKE @Text13 ORDER BY State", SQLConnection1)
                ' This is a prefix match on the typed text plus "%". SQLite LIKE ignores ASCII
                ' case by default, so typing "ca" also finds "California".
                command1.Parameters.AddWithValue("@Text13", Text13.Text & "%")
                ' Open connection.
                SQLConnection1.Open()
                ' Execute query.
                Dim reader As System.Data.SQLite.SQLiteDataReader = command1.ExecuteReader()
                ' Every matching row is loaded, but only the first one in State order is used for
                ' the completion.
                Dim Records As New DataTable(TableString)
                Records.Load(reader)
                BindingSource1.DataSource = Records
                Dim rowView As DataRowView = BindingSource1.Current
                ' Go to the first record.
                If BindingSource1.Count > 0 Then
                    BindingSource1.MoveFirst()
                    rowView = BindingSource1.Current
                    ' For example, typing "Ca" with "California" as the first match gives iLen 10,
                    ' iTitle 2 and iStart 8. Right then supplies "lifornia", and the typed "Ca"
                    ' keeps its own case.
                    iLen = Len(rowView.Row.Item("State"))
                    iTitle = Len(Text13.Text)
                    iStart = iLen - iTitle
                    Text13.Text = Text13.Text & Microsoft.VisualBasic.Right(CStr(rowView.Row.Item("State")), iStart)
                    ' Selecting only the appended suffix means the next typed character replaces
                    ' it, and the query runs again on the longer prefix.
                    Text13.SelectionStart = iTitle
                    Text13.SelectionLength = iStart
                End If
                ' Close reader and connection.
                reader.Close()
                SQLConnection1.Close()
            End If
        End If
        ' The flag comes back on only when AutoCompleteSetting allows it. With the setting off,
        ' the flag stays False after the first change and no further completions happen.
        If AutoCompleteSetting And Not LoadingCustomer Then AutoComplete = True
    End Sub

    ''' <summary>
    ''' Backspace (8), DEL (127) and Escape (27) clear AutoComplete. The TextChanged raised by that
    ''' deletion then skips the lookup, so the suffix the user removed is not appended again, and
    ''' that handler re-enables the flag afterwards.
    ''' </summary>
    Private Sub Text13_KeyPress(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles Text13.KeyPress
        Dim KeyAscii As Short = Asc(eventArgs.KeyChar)
        ' With an empty box the flag is left as it is and the key passes straight through.
        If Trim(Text13.Text) = "" Then GoTo EventExitSub
        If KeyAscii = 127 Or KeyAscii = 8 Or KeyAscii = 27 Then AutoComplete = False
EventExitSub:
        ' KeyAscii is written back unchanged, because nothing above alters it; a zero code would
        ' be swallowed by marking the key handled.
        eventArgs.KeyChar = Chr(KeyAscii)
        If KeyAscii = 0 Then
            eventArgs.Handled = True
        End If
    End Sub

    ''' <summary>
    ''' Type-ahead for the zip box, built the same way as the state handler. For example, typing
    ''' "90" with "90210" as the first zip in sort order gives iStart 3, so "210" is appended and
    ''' selected.
    ''' </summary>
    Private Sub Text14_TextChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Text14.TextChanged
        'Okay, code to autofill controls as you type
        If AutoComplete Then
            AutoComplete = False
            If Trim(Text14.Text) <> "" Then
                SQLConnectionString = "Data Source=" & dbpath & ";Password=rm321"
                Dim iTitle, iLen, iStart As Short
                Dim SQLConnection1 As New System.Data.SQLite.SQLiteConnection(SQLConnectionString)
                Dim command1 As New System.Data.SQLite.SQLiteCommand("SELECT * FROM Customer WHERE zip LIKE @Text14 ORDER BY zip", SQLConnection1)
                command1.Parameters.AddWithValue("@Text14", Text14.Text & "%")
                ' Open connection.
                SQLConnection1.Open()
                ' Execute query.
                Dim reader As System.Data.SQLite.SQLiteDataReader = command1.ExecuteReader()
                Dim Records As New DataTable(TableString)
                Records.Load(reader)
                BindingSource1.DataSource = Records
                Dim rowView As DataRowView = BindingSource1.Current
                ' Go to the first record.
                If BindingSource1.Count > 0 Then
                    BindingSource1.MoveFirst()
                    rowView = BindingSource1.Current
                    ' The column is read as "Zip" although the query names it zip. DataTable
                    ' column lookup falls back to a case-insensitive match when the name is
                    ' unique.
                    iLen = Len(rowView.Row.Item("Zip"))
                    iTitle = Len(Text14.Text)
                    iStart = iLen - iTitle
                    Text14.Text = Text14.Text & Microsoft.VisualBasic.Right(CStr(rowView.Row.Item("Zip")), iStart)
                    Text14.SelectionStart = iTitle
                    Text14.SelectionLength = iStart
                End If
                ' Close reader and connection.
                reader.Close()
                SQLConnection1.Close()
            End If
        End If
        ' This restores the flag that was cleared on entry, just as the state handler does.
        If AutoCompleteSetting And Not LoadingCustomer Then AutoComplete = True
    End Sub

    ''' <summary>
    ''' This is the same key filter as the state box, so deleting in the zip box suppresses one
    ''' completion.
    ''' </summary>
    Private Sub Text14_KeyPress(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles Text14.KeyPress
        Dim KeyAscii As Short = Asc(eventArgs.KeyChar)
        If Trim(Text14.Text) = "" Then GoTo EventExitSub
        If KeyAscii = 127 Or KeyAscii = 8 Or KeyAscii = 27 Then AutoComplete = False
EventExitSub:
        eventArgs.KeyChar = Chr(KeyAscii)
        If KeyAscii = 0 Then
            eventArgs.Handled = True
        End If
    End Sub

    ''' <summary>
    ''' Type-ahead for the country box. Because the first row in country order wins, typing "Ca"
    ''' when both "Cambodia" and "Canada" are stored completes to "Cambodia".
    ''' </summary>
    Private Sub Text15_TextChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Text15.TextChanged
        'Okay, code to autofill controls as you type
        If AutoComplete Then
            AutoComplete = False
            If Trim(Text15.Text) <> "" Then
                SQLConnectionString = "Data Source=" & dbpath & ";Password=rm321"
                Dim iTitle, iLen, iStart As Short
                Dim SQLConnection1 As New System.Data.SQLite.SQLiteConnection(SQLConnectionString)
                Dim command1 As New System.Data.SQLite.SQLiteCommand("SELECT * FROM Customer WHERE country LIKE @Text15 ORDER BY country", SQLConnection1)
                command1.Parameters.AddWithValue("@Text15", Text15.Text & "%")
                ' Open connection.
                SQLConnection1.Open()
                ' Execute query.
                Dim reader As System.Data.SQLite.SQLiteDataReader = command1.ExecuteReader()
                Dim Records As New DataTable(TableString)
                Records.Load(reader)
                BindingSource1.DataSource = Records
                Dim rowView As DataRowView = BindingSource1.Current
                ' Go to the first record.
                If BindingSource1.Count > 0 Then
                    BindingSource1.MoveFirst()
                    rowView = BindingSource1.Current
                    iLen = Len(rowView.Row.Item("Country"))
                    iTitle = Len(Text15.Text)
                    iStart = iLen - iTitle
                    ' The typed prefix is kept and only the remainder of the stored country is
                    ' appended and then selected.
                    Text15.Text = Text15.Text & Microsoft.VisualBasic.Right(CStr(rowView.Row.Item("Country")), iStart)
                    Text15.SelectionStart = iTitle
                    Text15.SelectionLength = iStart
                End If
                ' Close reader and connection.
                reader.Close()
                SQLConnection1.Close()
            End If
        End If
        If AutoCompleteSetting And Not LoadingCustomer Then AutoComplete = True
    End Sub

    ''' <summary>
    ''' This is the same key filter again, for the country box.
    ''' </summary>
    Private Sub Text15_KeyPress(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles Text15.KeyPress
        Dim KeyAscii As Short = Asc(eventArgs.KeyChar)
        If Trim(Text15.Text) = "" Then GoTo EventExitSub
        If KeyAscii = 127 Or KeyAscii = 8 Or KeyAscii = 27 Then AutoComplete = False
EventExitSub:
        eventArgs.KeyChar = Chr(KeyAscii)
        If KeyAscii = 0 Then
            eventArgs.Handled = True
        End If
    End Sub

    ''' <summary>
    ''' Text17 holds a picture path. Text2_Leave fills it from the Picture column, so loading a
    ''' customer shows their photo through this handler.
    ''' </summary>
    Private Sub Text17_TextChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Text17.TextChanged
        Dim OldImage As System.Drawing.Image = Image1.Image
        If FExists(Trim(Text17.Text)) Then Image1.Image = System.Drawing.Image.FromFile(Trim(Text17.Text))
        ' A blank path clears the photo. A non-blank path that FExists rejects leaves whatever
        ' image was already shown. A photo replaced or cleared is disposed, which frees its file.
        If Trim(Text17.Text) = "" Then Image1.Image = Nothing
        If OldImage IsNot Nothing AndAlso Not OldImage Is Image1.Image Then OldImage.Dispose()
    End Sub

    ''' <summary>
    ''' Type-ahead for the surname box. It follows the same pattern, but rows whose Lname is the
    ''' "none" placeholder are never offered as completions.
    ''' </summary>
    Private Sub Text2_TextChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Text2.TextChanged
        'Okay, code to autofill controls as you type
        If AutoComplete Then
            AutoComplete = False
            If Trim(Text2.Text) <> "" Then
                SQLConnectionString = "Data Source=" & dbpath & ";Password=rm321"
                Dim iTitle, iLen, iStart As Short
                Dim SQLConnection1 As New System.Data.SQLite.SQLiteConnection(SQLConnectionString)
                Dim command1 As New System.Data.SQLite.SQLiteCommand("SELECT * FROM Customer WHERE Lname LIKE @Text2 and LName <> @none ORDER BY Lname", SQLConnection1)
                command1.Parameters.AddWithValue("@Text2", Text2.Text & "%")
                command1.Parameters.AddWithValue("@none", "none")
                ' Open connection.
                SQLConnection1.Open()
                ' Execute query.
                Dim reader As System.Data.SQLite.SQLiteDataReader = command1.ExecuteReader()
                Dim Records As New DataTable(TableString)
                Records.Load(reader)
                BindingSource1.DataSource = Records
                Dim rowView As DataRowView = BindingSource1.Current
                ' Go to the first record.
                If BindingSource1.Count > 0 Then
                    BindingSource1.MoveFirst()
                    rowView = BindingSource1.Current
                    iLen = Len(rowView.Row.Item("Lname"))
                    iTitle = Len(Text2.Text)
                    iStart = iLen - iTitle
                    ' For example, typing "Smi" with "Smithers" as the first match appends "thers"
                    ' and selects those five characters.
                    Text2.Text = Text2.Text & Microsoft.VisualBasic.Right(CStr(rowView.Row.Item("Lname")), iStart)
                    Text2.SelectionStart = iTitle
                    Text2.SelectionLength = iStart
                End If
                ' Close reader and connection.
                reader.Close()
                SQLConnection1.Close()
            End If
        End If
        ' The flag is restored so the next surname keystroke can complete again.
        If AutoCompleteSetting And Not LoadingCustomer Then AutoComplete = True
    End Sub

    ''' <summary>
    ''' This is the same key filter, for the surname box.
    ''' </summary>
    Private Sub Text2_KeyPress(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles Text2.KeyPress
        Dim KeyAscii As Short = Asc(eventArgs.KeyChar)
        If Trim(Text2.Text) = "" Then GoTo EventExitSub
        If KeyAscii = 127 Or KeyAscii = 8 Or KeyAscii = 27 Then AutoComplete = False
EventExitSub:
        eventArgs.KeyChar = Chr(KeyAscii)
        If KeyAscii = 0 Then
            eventArgs.Handled = True
        End If
    End Sub

    ''' <summary>
    ''' On leaving the surname box, the form looks up a customer by first name and surname, and by
    ''' initial if one is given, then copies the stored fields into the form. AutoComplete is
    ''' cleared first so that filling the state, zip, country and surname boxes below does not start
    ''' their type-ahead queries.
    ''' </summary>
    Private Sub Text2_Leave(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Text2.Leave
        AutoComplete = False
        Dim AtLeastOne As Boolean
        Dim J As Short
        Dim ilast As Short = 1
        ' The lookup needs both names, and it is skipped once a customer has been loaded, because
        ' Button18 is only made visible after a successful load.
        If Trim(Text1.Text) <> "" And Trim(Text2.Text) <> "" And Not Button18.Visible Then
            OpenCustomer()
            ' The connection is created after OpenCustomer is called, and it uses the shared
            ' SQLConnectionString as it stands at that point.
            Dim SQLConnection1 As New System.Data.SQLite.SQLiteConnection(SQLConnectionString)
            Dim iAmount As Integer
            ' The trimmed inputs and the stored names are both upper-cased by the database. Stored
            ' values are not trimmed, so a stored name with trailing spaces does not match. Rows
            ' with customerid 0 are excluded.
            Dim command1 As New System.Data.SQLite.SQLiteCommand("SELECT * FROM Customer WHERE upper(Lname) = upper(@Text2) and upper(FName) = upper(@Text1) and customerid <> 0", SQLConnection1)
            command1.Parameters.AddWithValue("@Text1", Trim(Text1.Text))
            command1.Parameters.AddWithValue("@Text2", Trim(Text2.Text))
            ' The count uses the same filter and is read before the rows, so a duplicate warning
            ' can be shown before anything is loaded.
            Dim command2 As New System.Data.SQLite.SQLiteCommand("SELECT COUNT(*) FROM Customer WHERE upper(Lname) = upper(@Text2) and upper(FName) = upper(@Text1) and customerid <> 0", SQLConnection1)
            command2.Parameters.AddWithValue("@Text1", Trim(Text1.Text))
            command2.Parameters.AddWithValue("@Text2", Trim(Text2.Text))
            Dim reader As System.Data.SQLite.SQLiteDataReader = Nothing
            SQLConnection1.Open()
            Try
            LoadingCustomer = True
            iAmount = CInt(command2.ExecuteScalar)
            reader = command1.ExecuteReader()
            ' This is only a notice: loading carries on with the first row that qualifies below.
            If iAmount > 1 Then
                MsgBox("There are more than one records matching this name." & vbLf & "You can view more details in the 'Customer'>'Browse Customer Data'" & vbLf & "menu later and see if the two records need to merged or not. ", MsgBoxStyle.Information, "Information")
            End If
            ' Combo1 repainting is suspended while the e-mail list is rebuilt.
            Combo1.BeginUpdate()
            Try
            Do While reader.Read()
                ' When an initial is typed, only a row whose mi matches it, ignoring case, is
                ' loaded. If no row matches, nothing is filled in and the buttons stay as they
                ' were.
                If Trim(Text12.Text) <> "" And Trim(Text12.Text) <> "none" Then
                    If UCase(Trim(Text12.Text)) = UCase(Trim(reader.Item("mi"))) Then
                        'found the record...get the data
                        Text4.Text = reader.Item("customerid")
                        Text1.Text = reader.Item("FName")
                        Text2.Text = reader.Item("Lname")
                        ' A true specialssent only switches to the checked image. A false value
                        ' leaves whatever images are currently shown.
                        If reader.Item("specialssent") Then
                            ImgChk1.Visible = True
                            ImgUnChk1.Visible = False
                        End If
                        ' Any field holding the "none" placeholder is skipped, so the matching box
                        ' keeps its current contents instead of being cleared.
                        If Trim(reader.Item("Address")) <> "none" Then Text9.Text = reader.Item("Address")
                        If Trim(reader.Item("city")) <> "none" Then Text8.Text = reader.Item("city")
                        If Trim(reader.Item("State")) <> "none" Then Text13.Text = reader.Item("State")
                        If Trim(reader.Item("Zip")) <> "none" Then Text14.Text = reader.Item("Zip")
                        If Trim(reader.Item("Country")) <> "none" Then Text15.Text = reader.Item("Country")
                        If Trim(reader.Item("home")) <> "none" Then Text3.Text = reader.Item("home")
                        If Trim(reader.Item("Cell")) <> "none" Then Text5.Text = reader.Item("Cell")
                        If Trim(reader.Item("work")) <> "none" Then Text7.Text = reader.Item("work")
                        If Trim(reader.Item("Carrier")) <> "none" Then ComboBox1.Text = reader.Item("Carrier")
                        ' The e-mail list is cleared even when the stored Email is "none", which
                        ' leaves the list empty.
                        Combo1.Items.Clear()
                        If Trim(reader.Item("Email")) <> "none" Then
                            ' Addresses are split on semicolons, with ilast starting at 1. For
                            ' "a@x;b@y;", J=4 adds Mid from 1 for 3 characters ("a@x") and sets
                            ' ilast to 5, then J=8 adds "b@y".
                            For J = 1 To Len(Trim(reader.Item("Email")))
                                If Mid(Trim(reader.Item("Email")), J, 1) = ";" Then
                                    Combo1.Items.Add(Mid(Trim(reader.Item("Email")), ilast, J - ilast))
                                    ilast = J + 1
                                End If
                            Next J
                            ' The first address split out is shown as the combo text.
                            Combo1.Text = VB6.GetItemString(Combo1, 0)
                        End If
                        If Trim(reader.Item("birthdate")) <> "none" Then Text16.Text = reader.Item("birthdate")
                        ' Assigning the path raises Text17_TextChanged, which loads the photo into
                        ' Image1.
                        If Trim(reader.Item("Picture")) <> "none" Then Text17.Text = reader.Item("Picture")
                        If Trim(reader.Item("Comments")) <> "none" Then Text6.Text = reader.Item("Comments")
                        If Trim(reader.Item("comment2")) <> "none" Then Text10.Text = reader.Item("comment2")
                        If Trim(reader.Item("comment3")) <> "none" Then Text11.Text = reader.Item("comment3")
                        ' Leaving the loop means the first qualifying row wins, even when several
                        ' rows share the name.
                        AtLeastOne = True
                        Exit Do
                    End If
                Else
                    ' Without an initial, the first matching row is loaded and its initial is
                    ' copied into Text12. The "none" placeholder is shown as blank.
                    If Trim(UCase(reader.Item("mi"))) <> "NONE" Then
                        Text12.Text = Trim(reader.Item("mi"))
                    Else
                        Text12.Text = ""
                    End If
                    ' The fields are copied exactly as in the initial-match branch above, with the
                    ' same "none" skipping and the same e-mail splitting.
                    Text4.Text = reader.Item("customerid")
                    Text1.Text = reader.Item("FName")
                    Text2.Text = reader.Item("Lname")
                    If reader.Item("specialssent") Then
                        ImgChk1.Visible = True
                        ImgUnChk1.Visible = False
                    End If
                    If Trim(reader.Item("Address")) <> "none" Then Text9.Text = reader.Item("Address")
                    If Trim(reader.Item("city")) <> "none" Then Text8.Text = reader.Item("city")
                    If Trim(reader.Item("State")) <> "none" Then Text13.Text = reader.Item("State")
                    If Trim(reader.Item("Zip")) <> "none" Then Text14.Text = reader.Item("Zip")
                    If Trim(reader.Item("Country")) <> "none" Then Text15.Text = reader.Item("Country")
                    If Trim(reader.Item("home")) <> "none" Then Text3.Text = reader.Item("home")
                    If Trim(reader.Item("Cell")) <> "none" Then Text5.Text = reader.Item("Cell")
                    If Trim(reader.Item("work")) <> "none" Then Text7.Text = reader.Item("work")
                    If Trim(reader.Item("Carrier")) <> "none" Then ComboBox1.Text = reader.Item("Carrier")
                    Combo1.Items.Clear()
                    If Trim(reader.Item("Email")) <> "none" Then
                        ' ilast is still 1 here, because each call runs at most one branch once
                        ' before leaving the loop.
                        For J = 1 To Len(Trim(reader.Item("Email")))
                            If Mid(Trim(reader.Item("Email")), J, 1) = ";" Then
                                Combo1.Items.Add(Mid(Trim(reader.Item("Email")), ilast, J - ilast))
                                ilast = J + 1
                            End If
                        Next J
                        Combo1.Text = VB6.GetItemString(Combo1, 0)
                    End If
                    If Trim(reader.Item("birthdate")) <> "none" Then Text16.Text = reader.Item("birthdate")
                    If Trim(reader.Item("Picture")) <> "none" Then Text17.Text = reader.Item("Picture")
                    If Trim(reader.Item("Comments")) <> "none" Then Text6.Text = reader.Item("Comments")
                    If Trim(reader.Item("comment2")) <> "none" Then Text10.Text = reader.Item("comment2")
                    If Trim(reader.Item("comment3")) <> "none" Then Text11.Text = reader.Item("comment3")
                    AtLeastOne = True
                    Exit Do
                End If
            Loop
            Finally
            ' Repainting resumes after the loop, whichever branch ran, if none did, or if reading
            ' failed.
            Combo1.EndUpdate()
            End Try
            Finally
            LoadingCustomer = False
            If reader IsNot Nothing Then reader.Close()
            SQLConnection1.Close()
            End Try
        End If
        ' After a load, Button19 is hidden and Button18 and Button17 are shown. Button18 being
        ' visible then blocks a second lookup when the surname box is left again.
        If AtLeastOne Then
            Button19.Visible = False
            Button18.Visible = True
            Button17.Visible = True
        End If
        ' AutoComplete was cleared on entry and is re-enabled only when AutoCompleteSetting allows
        ' it.
        If AutoCompleteSetting Then AutoComplete = True
    End Sub

End Class
