Option Strict Off
Option Explicit On
Imports System.Data.SQLite
Imports Microsoft.VisualBasic.Compatibility
Partial Friend Class Form5
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Completes the home phone from the first saved home number, in ascending order, that starts
    ''' with the typed text, and selects the added tail so the next keystroke overwrites it.
    ''' </summary>
    Private Sub Text3_TextChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Text3.TextChanged
        ' AutoComplete is both the on switch and a re-entry guard: clearing it before Text3.Text
        ' is assigned below makes the TextChanged raised by that assignment skip the query instead
        ' of recursing.
        If AutoComplete = True Then
            AutoComplete = False
            If Trim(Text3.Text) <> "" Then

                ' Rebuilds the shared connection string, which the Leave handlers reuse as it
                ' stands.
                SQLConnectionString = "Data Source=" & dbpath & ";Password=rm321"

                Dim sqlConnection1 As New SQLiteConnection(SQLConnectionString)
                Dim cmd As New SQLiteCommand("SELECT * FROM Customer WHERE home LIKE @Text3 ORDER BY home", sqlConnection1)
                ' Appending % turns LIKE into a prefix match, and the typed text goes in as a
                ' parameter rather than being spliced into the SQL.
                cmd.Parameters.AddWithValue("@Text3", Text3.Text & "%")
                Dim reader As SQLiteDataReader
                Dim TextboxAutoComplete As Short
                Dim OriginalLen As Short
                Dim NewStartPos As Short

                sqlConnection1.Open()
                reader = cmd.ExecuteReader


                Dim dt As New DataTable(TableString) 'table name
                Dim dr As DataRowView

                ' Loading into a DataTable reads every matching row now, so the reader can be
                ' closed once the first row has been used.
                dt.Load(reader)

                BindingSource1.DataSource = dt

                dr = BindingSource1.Current

                If BindingSource1.Count > 0 Then
                    ' Because of ORDER BY home, the first row is the lowest-sorting number with
                    ' the typed prefix.
                    BindingSource1.MoveFirst()
                    dr = BindingSource1.Current
                    OriginalLen = Len(dr.Row.Item("home"))
                    NewStartPos = Len(Text3.Text)
                    ' Example: typed "555" (length 3) with first match "555-1234" (length 8) gives
                    ' 5, so Right appends "-1234", and the selection starts at 3 with length 5.
                    TextboxAutoComplete = OriginalLen - NewStartPos
                    Text3.Text = Text3.Text & Strings.Right(dr.Row.Item("home"), TextboxAutoComplete)
                    ' Selecting only the appended part lets continued typing replace the
                    ' suggestion, and that change runs a fresh query with the longer prefix.
                    Text3.SelectionStart = NewStartPos
                    Text3.SelectionLength = TextboxAutoComplete
                End If
                reader.Close()
                sqlConnection1.Close()
            End If
        End If
        ' The flag comes back on only when AutoCompleteSetting is set, so with the setting off
        ' completion stays disabled after this pass.
        If AutoCompleteSetting And Not LoadingCustomer Then AutoComplete = True
    End Sub

    ''' <summary>
    ''' In a non-blank box, Backspace or character codes 127 and 27 clear AutoComplete, so the next
    ''' TextChanged skips completion and the deleted suggestion is not refilled at once; that
    ''' handler then restores the flag according to AutoCompleteSetting.
    ''' </summary>
    Private Sub Text3_KeyPress(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles Text3.KeyPress
        Dim KeyAscii As Short = Asc(eventArgs.KeyChar)

        If Trim(Text3.Text) = "" Then
        Else
            If KeyAscii = 127 Or KeyAscii = 8 Or KeyAscii = 27 Then 'delete or bkspspace
                AutoComplete = False
            End If
        End If
        ' Writes the character back unchanged; a character with code 0 is marked handled, so the
        ' box ignores it.
        eventArgs.KeyChar = Chr(KeyAscii)
        If KeyAscii = 0 Then
            eventArgs.Handled = True
        End If

    End Sub

    ''' <summary>
    ''' Delete does not raise KeyPress, so it turns completion off here in a non-empty completing
    ''' field.
    ''' </summary>
    Private Sub Completing_KeyDown(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyEventArgs) Handles Text1.KeyDown, Text2.KeyDown, Text3.KeyDown, Text5.KeyDown, Text7.KeyDown, Text8.KeyDown, Text13.KeyDown, Text14.KeyDown, Text15.KeyDown
        If eventArgs.KeyCode = System.Windows.Forms.Keys.Delete And Trim(CType(eventSender, Control).Text) <> "" Then
            AutoComplete = False
        End If
    End Sub


    ''' <summary>
    ''' When the home box holds a number and Button18 is hidden, finds the first customer whose home
    ''' number matches exactly, ignoring case and outer spaces, copies the columns into the form and
    ''' switches the buttons.
    ''' </summary>
    Private Sub Text3_Leave(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Text3.Leave
        Dim i As Short
        Dim strt As Short
        Dim DataInText As Boolean
        ' Clearing AutoComplete first means the Text5 and Text7 assignments below raise
        ' TextChanged without starting a completion query.
        AutoComplete = False
        strt = 1
        ' Skips blank text, the all-zero mask text and the "none" marker; once a load succeeds,
        ' Button18 is visible and blocks another lookup.
        If Trim(Text3.Text) <> "" And Trim(Text3.Text) <> "(000)000-0000" And Trim(Text3.Text) <> "none" And Button18.Visible = False Then

            ' Runs before the query, which uses the shared SQLConnectionString as it stands rather
            ' than rebuilding it.
            OpenCustomer()

            'Check exists
            Dim sqlConnection1 As New SQLiteConnection(SQLConnectionString)
            ' upper() on the column with UCase on the trimmed input makes this an exact,
            ' case-insensitive match, unlike the LIKE prefix query used while typing.
            Dim cmd As New SQLiteCommand("SELECT * FROM Customer WHERE upper(home) = @Text3", sqlConnection1) 'select customer info from table
            cmd.Parameters.AddWithValue("@Text3", UCase(Trim(Text3.Text)))
            Dim reader As SQLiteDataReader


            sqlConnection1.Open()
            reader = cmd.ExecuteReader
            ' Pauses Combo1's redrawing until EndUpdate after the loop.
            Combo1.BeginUpdate()
            Try
            LoadingCustomer = True
            ' If several customers share the number, only the first row read is loaded.
            Do While reader.Read()

                ' mi is compared with "NONE" after UCase, so any casing of none clears Text12,
                ' while the other columns are compared case-sensitively with lowercase "none".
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

                If Trim(reader("Address")) <> "none" Then Text9.Text = reader("Address")
                If Trim(reader("city")) <> "none" Then Text8.Text = reader("city")
                If Trim(reader("State")) <> "none" Then Text13.Text = reader("State")
                If Trim(reader("Zip")) <> "none" Then Text14.Text = reader("Zip")
                If Trim(reader("Country")) <> "none" Then Text15.Text = reader("Country")

                If Trim(reader("Cell")) <> "none" Then Text5.Text = reader("Cell")
                If Trim(reader("work")) <> "none" Then Text7.Text = reader("work")
                If Trim(reader("Carrier")) <> "none" Then ComboBox1.Text = reader("Carrier")
                Combo1.Items.Clear()
                strt = 1
                If Trim(reader("Email")) <> "none" Then
                    For I = 1 To Len(Trim(reader("Email")))
                        If Mid(Trim(reader("Email")), I, 1) = ";" Then
                            Combo1.Items.Add(Mid(Trim(reader("Email")), strt, I - strt))
                            strt = I + 1
                        End If
                    Next I
                    Combo1.Text = VB6.GetItemString(Combo1, 0)
                End If
                If Trim(reader("birthdate")) <> "none" Then Text16.Text = reader("birthdate")
                If Trim(reader("Picture")) <> "none" Then Text17.Text = reader("Picture")
                If Trim(reader("Comments")) <> "none" Then Text6.Text = reader("Comments")
                If Trim(reader("comment2")) <> "none" Then Text10.Text = reader("comment2")
                If Trim(reader("comment3")) <> "none" Then Text11.Text = reader("comment3")

                DataInText = True
                Exit Do
            Loop
            Finally
            LoadingCustomer = False
            Combo1.EndUpdate()
            reader.Close()
            sqlConnection1.Close()
            End Try
        End If
        ' DataInText is set only inside the read loop, so the buttons change only when at least
        ' one row matched.
        If DataInText = True Then

            Button19.Visible = False
            Button18.Visible = True
            Button17.Visible = True
        End If
        If AutoCompleteSetting = True Then AutoComplete = True
    End Sub

    ''' <summary>
    ''' Same prefix completion as the home box, run against the Cell column ordered by cell.
    ''' </summary>
    Private Sub Text5_TextChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Text5.TextChanged
        If AutoComplete = True Then
            AutoComplete = False
            If Trim(Text5.Text) <> "" Then

                SQLConnectionString = "Data Source=" & dbpath & ";Password=rm321"

                Dim sqlConnection1 As New SQLiteConnection(SQLConnectionString)
                Dim cmd As New SQLiteCommand("SELECT * FROM Customer WHERE cell LIKE @Text5 ORDER BY cell", sqlConnection1)
                cmd.Parameters.AddWithValue("@Text5", Text5.Text & "%")
                Dim reader As SQLiteDataReader
                Dim TextboxAutoComplete As Short
                Dim OriginalLen As Short
                Dim NewStartPos As Short

                sqlConnection1.Open()
                reader = cmd.ExecuteReader


                Dim dt As New DataTable(TableString) 'table name
                Dim dr As DataRowView

                dt.Load(reader)

                BindingSource1.DataSource = dt

                dr = BindingSource1.Current

                If BindingSource1.Count > 0 Then
                    BindingSource1.MoveFirst()
                    dr = BindingSource1.Current
                    OriginalLen = Len(dr.Row.Item("Cell"))
                    NewStartPos = Len(Text5.Text)
                    ' Example: typed "07" and first match "0712" give 2, so "12" is appended and
                    ' selected from position 2.
                    TextboxAutoComplete = OriginalLen - NewStartPos
                    Text5.Text = Text5.Text & Strings.Right(dr.Row.Item("Cell"), TextboxAutoComplete)
                    Text5.SelectionStart = NewStartPos
                    Text5.SelectionLength = TextboxAutoComplete
                End If
                reader.Close()
                sqlConnection1.Close()
            End If
        End If
        If AutoCompleteSetting = True And Not LoadingCustomer Then AutoComplete = True
    End Sub

    ''' <summary>
    ''' Same key handling as the home box, applied to the cell box.
    ''' </summary>
    Private Sub Text5_KeyPress(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles Text5.KeyPress
        Dim KeyAscii As Short = Asc(eventArgs.KeyChar)

        If Trim(Text5.Text) = "" Then
        Else
            If KeyAscii = 127 Or KeyAscii = 8 Or KeyAscii = 27 Then 'delete or bkspspace
                AutoComplete = False
            End If
        End If
        eventArgs.KeyChar = Chr(KeyAscii)
        If KeyAscii = 0 Then
            eventArgs.Handled = True
        End If

    End Sub

    ''' <summary>
    ''' Mirrors the home lookup with an exact, case-insensitive match on Cell, filling the home
    ''' phone in place of the cell phone.
    ''' </summary>
    Private Sub Text5_Leave(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Text5.Leave
        Dim i As Short
        Dim strt As Short
        Dim DataInText As Boolean
        AutoComplete = False
        strt = 1

        If Trim(Text5.Text) <> "" And Trim(Text5.Text) <> "(000)000-0000" And Trim(Text5.Text) <> "none" And Button18.Visible = False Then
            OpenCustomer()

            'Check exists
            Dim sqlConnection1 As New SQLiteConnection(SQLConnectionString)
            Dim cmd As New SQLiteCommand("SELECT * FROM Customer WHERE upper(Cell) = @Text5", sqlConnection1) 'select customer info from table
            cmd.Parameters.AddWithValue("@Text5", UCase(Trim(Text5.Text)))
            Dim reader As SQLiteDataReader


            sqlConnection1.Open()
            reader = cmd.ExecuteReader
            Combo1.BeginUpdate()
            Try
            LoadingCustomer = True
            Do While reader.Read()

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

                If Trim(reader("Address")) <> "none" Then Text9.Text = reader("Address")
                If Trim(reader("city")) <> "none" Then Text8.Text = reader("city")
                If Trim(reader("State")) <> "none" Then Text13.Text = reader("State")
                If Trim(reader("Zip")) <> "none" Then Text14.Text = reader("Zip")
                If Trim(reader("Country")) <> "none" Then Text15.Text = reader("Country")

                ' Assigning Text3.Text raises Text3_TextChanged, but AutoComplete was cleared at
                ' the start, so no completion query runs.
                If Trim(reader("home")) <> "none" Then Text3.Text = reader("home")
                If Trim(reader("work")) <> "none" Then Text7.Text = reader("work")
                If Trim(reader("Carrier")) <> "none" Then ComboBox1.Text = reader("Carrier")
                Combo1.Items.Clear()
                strt = 1
                If Trim(reader("Email")) <> "none" Then
                    For I = 1 To Len(Trim(reader("Email")))
                        If Mid(Trim(reader("Email")), I, 1) = ";" Then
                            Combo1.Items.Add(Mid(Trim(reader("Email")), strt, I - strt))
                            strt = I + 1
                        End If
                    Next I
                    Combo1.Text = VB6.GetItemString(Combo1, 0)
                End If
                If Trim(reader("birthdate")) <> "none" Then Text16.Text = reader("birthdate")
                If Trim(reader("Picture")) <> "none" Then Text17.Text = reader("Picture")
                If Trim(reader("Comments")) <> "none" Then Text6.Text = reader("Comments")
                If Trim(reader("comment2")) <> "none" Then Text10.Text = reader("comment2")
                If Trim(reader("comment3")) <> "none" Then Text11.Text = reader("comment3")

                DataInText = True
                Exit Do
            Loop
            Finally
            LoadingCustomer = False
            Combo1.EndUpdate()
            reader.Close()
            sqlConnection1.Close()
            End Try
        End If
        ' The buttons switch only when the loop read at least one row; otherwise Button18 stays
        ' hidden and a later Leave tries again.
        If DataInText = True Then

            Button19.Visible = False
            Button18.Visible = True
            Button17.Visible = True
        End If
        If AutoCompleteSetting = True Then AutoComplete = True
    End Sub

    ''' <summary>
    ''' Prefix completion for the work phone; [Work] in the WHERE clause and work in ORDER BY name
    ''' the same column, since SQLite column names ignore case.
    ''' </summary>
    Private Sub Text7_TextChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Text7.TextChanged
        If AutoComplete = True Then
            AutoComplete = False
            If Trim(Text7.Text) <> "" Then
                SQLConnectionString = "Data Source=" & dbpath & ";Password=rm321"

                Dim sqlConnection1 As New SQLiteConnection(SQLConnectionString)
                Dim cmd As New SQLiteCommand("SELECT * FROM Customer WHERE [Work] LIKE @Text7 ORDER BY work", sqlConnection1)
                cmd.Parameters.AddWithValue("@Text7", Text7.Text & "%")
                Dim reader As SQLiteDataReader
                Dim TextboxAutoComplete As Short
                Dim OriginalLen As Short
                Dim NewStartPos As Short

                sqlConnection1.Open()
                reader = cmd.ExecuteReader


                Dim dt As New DataTable(TableString) 'table name
                Dim dr As DataRowView

                dt.Load(reader)

                BindingSource1.DataSource = dt

                dr = BindingSource1.Current

                If BindingSource1.Count > 0 Then
                    BindingSource1.MoveFirst()
                    dr = BindingSource1.Current
                    OriginalLen = Len(dr.Row.Item("work"))
                    NewStartPos = Len(Text7.Text)
                    ' When the typed text is as long as the match, for example "5551234" against
                    ' "5551234", the difference is 0, so nothing is appended and the selection is
                    ' empty.
                    TextboxAutoComplete = OriginalLen - NewStartPos
                    Text7.Text = Text7.Text & Strings.Right(dr.Row.Item("work"), TextboxAutoComplete)
                    Text7.SelectionStart = NewStartPos
                    Text7.SelectionLength = TextboxAutoComplete
                End If
                reader.Close()
                sqlConnection1.Close()
            End If
        End If
        If AutoCompleteSetting = True And Not LoadingCustomer Then AutoComplete = True
    End Sub

    ''' <summary>
    ''' Same key handling as the home and cell boxes, applied to the work box.
    ''' </summary>
    Private Sub Text7_KeyPress(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles Text7.KeyPress
        Dim KeyAscii As Short = Asc(eventArgs.KeyChar)

        If Trim(Text7.Text) = "" Then
        Else
            If KeyAscii = 127 Or KeyAscii = 8 Or KeyAscii = 27 Then 'delete or bkspspace
                AutoComplete = False
            End If
        End If
        eventArgs.KeyChar = Chr(KeyAscii)
        If KeyAscii = 0 Then
            eventArgs.Handled = True
        End If

    End Sub

End Class
