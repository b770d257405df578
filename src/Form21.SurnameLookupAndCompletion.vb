Imports System.Data.SQLite
Imports VB6 = Microsoft.VisualBasic.Compatibility.VB6
Partial Friend Class Form21
    Inherits System.Windows.Forms.Form
#Region "Form Events"

    ''' <summary>
    ''' The KeyPress handlers on this form share one pattern: when the box already holds non-blank
    ''' text, Delete (127), Backspace (8) or Escape (27) clears AutoComplete. The TextChanged that
    ''' follows then skips its lookup instead of re-filling the suggestion that was just removed,
    ''' and that TextChanged restores AutoComplete from AutoCompleteSetting once it finishes.
    ''' Len(Trim(...)) acts as the test here, since any non-zero length counts as True.
    ''' </summary>
    Private Sub Text13_KeyPress(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles Text13.KeyPress
        Dim KeyAscii As Short = Asc(eventArgs.KeyChar)

        If Len(Trim(Text13.Text)) Then
            If KeyAscii = 127 Or KeyAscii = 8 Or KeyAscii = 27 Then AutoComplete = False
        End If

        ' KeyAscii is written back unchanged. A zero value marks the key as handled, so the
        ' character never reaches the box.
        eventArgs.KeyChar = Chr(KeyAscii)
        If KeyAscii = 0 Then
            eventArgs.Handled = True
        End If
    End Sub


    ''' <summary>
    ''' Autocompletes the postcode from Customer.zip. The first zip that starts with the typed text
    ''' is appended, and its added part is selected, so the next keystroke overwrites the
    ''' suggestion.
    ''' </summary>
    Private Sub Text14_TextChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Text14.TextChanged
        Dim SelL, Tl, TTl As Short
        If AutoComplete Then
            ' Setting Text14.Text further down raises this same event again. Clearing the flag
            ' first makes that nested call do nothing, which stops endless recursion.
            AutoComplete = False
            If Trim(Text14.Text) <> "" Then
                ' This assignment also sets the shared SQLConnectionString that Text2_Leave later
                ' uses to open its own connection.
                SQLConnectionString = "Data Source=" & dbpath & ";Password=rm321"
                Dim Cnn As New SQLiteConnection(SQLConnectionString)
                Dim reader As SQLiteDataReader
                Dim Cmd As SQLiteCommand
                Cmd = New SQLiteCommand("SELECT * FROM Customer WHERE zip LIKE @Text14 ORDER BY zip", Cnn)
                ' The trailing % makes this a prefix match. SQLite's LIKE ignores case for ASCII
                ' letters, so typing "ab" matches "AB12".
                Cmd.Parameters.AddWithValue("@Text14", Text14.Text & "%")
                Cnn.Open()
                reader = Cmd.ExecuteReader()
                ' The matches are loaded into a DataTable and bound to BindingSource1. After
                ' MoveFirst, the current row is the lowest zip, following the ORDER BY.
                Dim dt As New DataTable(TableString)
                dt.Load(reader)
                BindingSource1.DataSource = dt
                Dim rowView As DataRowView = CType(BindingSource1.Current, DataRowView)
                If BindingSource1.Count > 0 Then
                    BindingSource1.MoveFirst()
                    rowView = CType(BindingSource1.Current, DataRowView)
                    TTl = Len(rowView.Row.Item("Zip"))
                    Tl = Len(Text14.Text)
                    ' Worked example: the user typed "12" and the first match is "12345". TTl is
                    ' 5, Tl is 2 and SelL is 3, so "345" is appended and the text becomes "12345".
                    SelL = TTl - Tl
                    Text14.Text = Text14.Text & Microsoft.VisualBasic.Right(rowView.Row.Item("Zip"), SelL)
                    ' The selection starts right after the typed characters and covers only the
                    ' appended part. In the example that is 3 characters starting at position 2.
                    Text14.SelectionStart = Tl
                    Text14.SelectionLength = SelL
                End If
                reader.Close()
                Cnn.Close()
            End If
        End If
        ' AutoComplete is turned back on only when AutoCompleteSetting is true. With the setting
        ' off, AutoComplete stays false after the first change.
        If AutoCompleteSetting And Not LoadingCustomer Then AutoComplete = True
    End Sub


    Private Sub Text14_KeyPress(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles Text14.KeyPress
        Dim KeyAscii As Short = Asc(eventArgs.KeyChar)

        If Len(Trim(Text14.Text)) Then
            If KeyAscii = 127 Or KeyAscii = 8 Or KeyAscii = 27 Then AutoComplete = False
        End If

        eventArgs.KeyChar = Chr(KeyAscii)
        If KeyAscii = 0 Then
            eventArgs.Handled = True
        End If
    End Sub

    ''' <summary>
    ''' Works like the postcode handler, but completes from Customer.country.
    ''' </summary>
    Private Sub Text15_TextChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Text15.TextChanged
        Dim SelL, Tl, TTl As Short
        If AutoComplete Then
            AutoComplete = False
            If Trim(Text15.Text) <> "" Then
                SQLConnectionString = "Data Source=" & dbpath & ";Password=rm321"
                Dim Cnn As New SQLiteConnection(SQLConnectionString)
                Dim reader As SQLiteDataReader
                Dim Cmd As SQLiteCommand
                Cmd = New SQLiteCommand("SELECT * FROM Customer WHERE country LIKE @Text15 ORDER BY country", Cnn)
                Cmd.Parameters.AddWithValue("@Text15", Text15.Text & "%")
                Cnn.Open()
                reader = Cmd.ExecuteReader()
                Dim dt As New DataTable(TableString)
                dt.Load(reader)
                BindingSource1.DataSource = dt
                Dim rowView As DataRowView = CType(BindingSource1.Current, DataRowView)
                If BindingSource1.Count > 0 Then
                    BindingSource1.MoveFirst()
                    rowView = CType(BindingSource1.Current, DataRowView)
                    TTl = Len(rowView.Row.Item("Country"))
                    Tl = Len(Text15.Text)
                    ' Example: typing "ca" matches "Canada", so SelL is 6 - 2 = 4. Right gives
                    ' "nada", and the box shows "canada" with "nada" selected. The typed letters
                    ' keep their own case.
                    SelL = TTl - Tl
                    Text15.Text = Text15.Text & Microsoft.VisualBasic.Right(rowView.Row.Item("Country"), SelL)
                    Text15.SelectionStart = Tl
                    Text15.SelectionLength = SelL
                End If
                reader.Close()
                Cnn.Close()
            End If
        End If
        If AutoCompleteSetting And Not LoadingCustomer Then AutoComplete = True
    End Sub

    Private Sub Text15_KeyPress(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles Text15.KeyPress
        Dim KeyAscii As Short = Asc(eventArgs.KeyChar)

        If Len(Trim(Text15.Text)) Then
            If KeyAscii = 127 Or KeyAscii = 8 Or KeyAscii = 27 Then AutoComplete = False
        End If

        eventArgs.KeyChar = Chr(KeyAscii)
        If KeyAscii = 0 Then
            eventArgs.Handled = True
        End If
    End Sub

    ''' <summary>
    ''' Shows the picture whose path is held in this box. It loads the image when FExists accepts
    ''' the trimmed path and clears it when the box is blank. Any other path leaves the current
    ''' image in place.
    ''' </summary>
    Private Sub Text17_TextChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Text17.TextChanged
        Dim OldImage As System.Drawing.Image = Image1.Image
        If FExists(Trim(Text17.Text)) Then Image1.Image = System.Drawing.Image.FromFile(Trim(Text17.Text))
        If Trim(Text17.Text) = "" Then Image1.Image = Nothing
        If OldImage IsNot Nothing AndAlso Not OldImage Is Image1.Image Then OldImage.Dispose()
    End Sub


    ''' <summary>
    ''' Autocompletes the surname from Customer.Lname.
    ''' </summary>
    Private Sub Text2_TextChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Text2.TextChanged
        Dim SelL, Tl, TTl As Short
        If AutoComplete Then
            AutoComplete = False
            If Trim(Text2.Text) <> "" Then
                SQLConnectionString = "Data Source=" & dbpath & ";Password=rm321"
                Dim Cnn As New SQLiteConnection(SQLConnectionString)
                Dim reader As SQLiteDataReader
                Dim Cmd As SQLiteCommand
                ' Rows whose Lname is the literal "none" are left out. Text2_Leave also treats
                ' "none" as an empty value, so a placeholder surname is never offered as a
                ' suggestion.
                Cmd = New SQLiteCommand("SELECT * FROM Customer WHERE Lname LIKE @Text2 and LName <> @none ORDER BY Lname", Cnn)
                Cmd.Parameters.AddWithValue("@Text2", Text2.Text & "%")
                Cmd.Parameters.AddWithValue("@none", "none")
                Cnn.Open()
                reader = Cmd.ExecuteReader()
                Dim dt As New DataTable(TableString)
                dt.Load(reader)
                BindingSource1.DataSource = dt
                Dim rowView As DataRowView = CType(BindingSource1.Current, DataRowView)
                If BindingSource1.Count > 0 Then
                    BindingSource1.MoveFirst()
                    rowView = CType(BindingSource1.Current, DataRowView)
                    TTl = Len(rowView.Row.Item("Lname"))
                    Tl = Len(Text2.Text)
                    ' Example: typing "Smi" matches "Smith", so SelL is 5 - 3 = 2 and "th" is
                    ' appended and selected.
                    SelL = TTl - Tl
                    Text2.Text = Text2.Text & Microsoft.VisualBasic.Right(rowView.Row.Item("Lname"), SelL)
                    Text2.SelectionStart = Tl
                    Text2.SelectionLength = SelL
                End If
                reader.Close()
                Cnn.Close()
            End If
        End If
        If AutoCompleteSetting And Not LoadingCustomer Then AutoComplete = True
    End Sub


    Private Sub Text2_KeyPress(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles Text2.KeyPress
        Dim KeyAscii As Short = Asc(eventArgs.KeyChar)

        If Len(Trim(Text2.Text)) Then
            If KeyAscii = 127 Or KeyAscii = 8 Or KeyAscii = 27 Then AutoComplete = False
        End If

        eventArgs.KeyChar = Chr(KeyAscii)
        If KeyAscii = 0 Then
            eventArgs.Handled = True
        End If
    End Sub

    ''' <summary>
    ''' When focus leaves the surname box, looks up the customer by first and last name and fills
    ''' the form from the first matching row.
    ''' </summary>
    Public Sub Text2_Leave(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Text2.Leave
        ' The fields below set Text2, Text3, Text14 and Text15. Turning AutoComplete off first
        ' keeps their TextChanged handlers from running lookups or changing the values being
        ' loaded.
        AutoComplete = False
        Dim i As Short
        Dim m As Short = 1

        ' The lookup runs only when both names are non-blank and Button19 is hidden. A successful
        ' load makes Button19 visible, so leaving the surname box again afterwards does not
        ' reload.
        If Trim(Text1.Text) <> "" And Trim(Text2.Text) <> "" And Button19.Visible = False Then
            OpenCustomer()
            Dim Cnn As New SQLiteConnection(SQLConnectionString)
            Dim Rst As SQLiteDataReader
            ' Both names are compared upper-cased on each side, so the match ignores case and
            ' surrounding spaces. Rows with customerid 0 are never returned.
            Dim Cmd = New SQLiteCommand("SELECT * FROM Customer WHERE upper(Lname) = upper(@Text2) and upper(FName) = upper(@Text1) and customerid <> 0", Cnn)
            Cmd.Parameters.AddWithValue("@Text1", Trim(Text1.Text))
            Cmd.Parameters.AddWithValue("@Text2", Trim(Text2.Text))
            Dim Cmd1 = New SQLiteCommand("SELECT COUNT(*) FROM Customer WHERE upper(Lname) = upper(@Text2) and upper(FName) = upper(@Text1) and customerid <> 0", Cnn)
            Cmd1.Parameters.AddWithValue("@Text1", Trim(Text1.Text))
            Cmd1.Parameters.AddWithValue("@Text2", Trim(Text2.Text))
            ' One open connection serves both commands. The count runs first so the duplicate
            ' warning can appear before any field is filled.
            Cnn.Open()
            Dim Cnt As Integer = Cmd1.ExecuteScalar
            Rst = Cmd.ExecuteReader
            ' A count of 2 or more only shows a message. Loading still goes ahead with the first
            ' row the reader returns that fits any typed initial.
            If Cnt > 1 Then
                MsgBox("There are more than one records matching this name." & vbLf & "You can view more details in the 'Customer'>'Browse Customer Data'" & vbLf & "menu later and see if the two records need to merged or not. ", MsgBoxStyle.Information, "Information")
            End If
            ' Repainting of Combo1 is suspended while its items are cleared and refilled, and
            ' resumed by the EndUpdate after the loop.
            Combo1.BeginUpdate()
            Try
            LoadingCustomer = True
            Do While Rst.Read
                ' If a middle initial other than "none" has been entered, the row is loaded only
                ' when its mi column matches that initial, ignoring case. Otherwise the row is
                ' loaded whatever its middle initial, and the initial is copied from it.
                If Trim(Text12.Text) <> "" And Trim(Text12.Text) <> "none" Then
                    If UCase(Trim(Text12.Text)) = UCase(Trim(Rst("mi"))) Then
                        Text4.Text = Rst("customerid")
                        Text1.Text = Rst("FName")
                        Text2.Text = Rst("Lname")
                        ' A true specialssent shows the checked image. A false value changes
                        ' neither image.
                        If Rst("specialssent") Then
                            ImgChk1.Visible = True
                            ImgUnChk1.Visible = False
                        End If
                        ' Throughout the load, a column holding "none" is skipped. That leaves the
                        ' control with whatever text it already had, not an empty value.
                        If Trim(Rst("Address")) <> "none" Then
                            Text9.Text = Rst("Address")
                        End If
                        If Trim(Rst("city")) <> "none" Then
                            Text8.Text = Rst("city")
                        End If
                        If Trim(Rst("State")) <> "none" Then
                            Text13.Text = Rst("State")
                        End If
                        If Trim(Rst("Zip")) <> "none" Then
                            Text14.Text = Rst("Zip")
                        End If
                        If Trim(Rst("Country")) <> "none" Then
                            Text15.Text = Rst("Country")
                        End If
                        If Trim(Rst("home")) <> "none" Then
                            Text3.Text = Rst("home")
                        End If
                        If Trim(Rst("Cell")) <> "none" Then
                            Text5.Text = Rst("Cell")
                        End If
                        If Trim(Rst("work")) <> "none" Then
                            Text7.Text = Rst("work")
                        End If
                        If Trim(Rst("Carrier")) <> "none" Then
                            ComboBox1.Text = Rst("Carrier")
                        End If
                        Combo1.Items.Clear()
                        If Trim(Rst("Email")) <> "none" Then

                            m = 1
                            For i = 1 To Len(Trim(Rst("Email")))
                                If Mid(Trim(Rst("Email")), i, 1) = ";" Then
                                    Combo1.Items.Add(Mid(Trim(Rst("Email")), m, i - m))
                                    m = i + 1
                                End If
                            Next


                            With Combo1
                                ' The box then shows the first address in the list.
                                .Text = VB6.GetItemString(Combo1, 0)
                            End With
                        End If
                        If Trim(Rst("birthdate")) <> "none" Then
                            Text16.Text = Rst("birthdate")
                        End If
                        ' Setting Text17 raises Text17_TextChanged, which loads the picture. In
                        ' this branch a "none" picture sets the box to blank, which clears the
                        ' image.
                        If Trim(Rst("Picture")) <> "none" Then
                            Text17.Text = Rst("Picture")
                        Else
                            Text17.Text = ""
                        End If
                        If Trim(Rst("Comments")) <> "none" Then
                            Text6.Text = Rst("Comments")
                        End If
                        If Trim(Rst("Comment2")) <> "none" Then
                            Text10.Text = Rst("Comment2")
                        End If
                        If Trim(Rst("comment3")) <> "none" Then
                            Text11.Text = Rst("comment3")
                        End If
                        ' After a load, Button20 is hidden and Button19, Button17 and Button21 are
                        ' shown. Button19 being visible then blocks the next lookup, as checked at
                        ' the top of this method.
                        Button20.Visible = False
                        Button19.Visible = True
                        Button17.Visible = True
                        Button21.Visible = True
                    End If
                Else
                    ' Here "none" is compared upper-cased, so any casing of the placeholder gives
                    ' a blank middle initial.
                    If Trim(UCase(Rst("mi"))) <> "NONE" Then
                        Text12.Text = Trim(Rst("mi"))
                    Else
                        Text12.Text = ""
                    End If
                    Text4.Text = Rst("customerid")
                    Text1.Text = Rst("FName")
                    Text2.Text = Rst("Lname")
                    If Rst("specialssent") Then
                        ImgChk1.Visible = True
                        ImgUnChk1.Visible = False
                    End If
                    If Trim(Rst("Address")) <> "none" Then
                        Text9.Text = Rst("Address")
                    End If
                    If Trim(Rst("city")) <> "none" Then
                        Text8.Text = Rst("city")
                    End If
                    If Trim(Rst("State")) <> "none" Then
                        Text13.Text = Rst("State")
                    End If
                    If Trim(Rst("Zip")) <> "none" Then
                        Text14.Text = Rst("Zip")
                    End If
                    If Trim(Rst("Country")) <> "none" Then
                        Text15.Text = Rst("Country")
                    End If
                    If Trim(Rst("home")) <> "none" Then
                        Text3.Text = Rst("home")
                    End If
                    If Trim(Rst("Cell")) <> "none" Then
                        Text5.Text = Rst("Cell")
                    End If
                    If Trim(Rst("work")) <> "none" Then
                        Text7.Text = Rst("work")
                    End If
                    If Trim(Rst("Carrier")) <> "none" Then
                        ComboBox1.Text = Rst("Carrier")
                    End If
                    Combo1.Items.Clear()
                    If Trim(Rst("Email")) <> "none" Then
                        m = 1
                        For i = 1 To Len(Trim(Rst("Email")))
                            If Mid(Trim(Rst("Email")), i, 1) = ";" Then
                                Combo1.Items.Add(Mid(Trim(Rst("Email")), m, i - m))
                                m = i + 1
                            End If
                        Next

                        With Combo1
                            .Text = VB6.GetItemString(Combo1, 0)
                        End With
                    End If
                    If Trim(Rst("birthdate")) <> "none" Then
                        Text16.Text = Rst("birthdate")
                    End If
                    ' Unlike the middle-initial branch, a "none" picture leaves Text17 unchanged,
                    ' so the image shown before stays.
                    If Trim(Rst("Picture")) <> "none" Then
                        Text17.Text = Rst("Picture")
                    End If
                    If Trim(Rst("Comments")) <> "none" Then
                        Text6.Text = Rst("Comments")
                    End If
                    If Trim(Rst("Comment2")) <> "none" Then
                        Text10.Text = Rst("Comment2")
                    End If
                    If Trim(Rst("comment3")) <> "none" Then
                        Text11.Text = Rst("comment3")
                    End If
                    Button20.Visible = False
                    Button19.Visible = True
                    Button17.Visible = True
                    Button21.Visible = True
                End If
                ' The loop ends once a row has been loaded; with a middle initial entered, rows
                ' whose initial does not match are passed over.
                If Trim(Text12.Text) = "" Or Trim(Text12.Text) = "none" Or UCase(Trim(Text12.Text)) = UCase(Trim(Rst("mi"))) Then Exit Do
            Loop
            Finally
            LoadingCustomer = False
            Combo1.EndUpdate()
            Rst.Close()
            Cnn.Close()
            End Try
        End If
        ' AutoComplete is restored only after all the assignments above, so the loaded values
        ' never trigger a suggestion.
        If AutoCompleteSetting Then AutoComplete = True
    End Sub

    ''' <summary>
    ''' Autocompletes the home phone from Customer.home, using the same prefix lookup and selection
    ''' as the other fields.
    ''' </summary>
    Private Sub Text3_TextChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Text3.TextChanged
        Dim SelL, Tl, TTl As Short
        If AutoComplete Then
            AutoComplete = False
            If Trim(Text3.Text) <> "" Then
                SQLConnectionString = "Data Source=" & dbpath & ";Password=rm321"
                Dim Cnn As New SQLiteConnection(SQLConnectionString)
                Dim reader As SQLiteDataReader
                Dim Cmd As SQLiteCommand
                Cmd = New SQLiteCommand("SELECT * FROM Customer WHERE home LIKE @Text3 ORDER BY home", Cnn)
                Cmd.Parameters.AddWithValue("@Text3", Text3.Text & "%")
                Cnn.Open()
                reader = Cmd.ExecuteReader()
                Dim dt As New DataTable(TableString)
                dt.Load(reader)
                BindingSource1.DataSource = dt
                Dim rowView As DataRowView = CType(BindingSource1.Current, DataRowView)
                If BindingSource1.Count > 0 Then
                    BindingSource1.MoveFirst()
                    rowView = CType(BindingSource1.Current, DataRowView)
                    TTl = Len(rowView.Row.Item("home"))
                    Tl = Len(Text3.Text)
                    ' Example: typing "555" matches "5551234", so SelL is 7 - 3 = 4, and "1234" is
                    ' appended and selected.
                    SelL = TTl - Tl
                    Text3.Text = Text3.Text & Microsoft.VisualBasic.Right(rowView.Row.Item("home"), SelL)
                    Text3.SelectionStart = Tl
                    Text3.SelectionLength = SelL
                End If
                reader.Close()
                Cnn.Close()
            End If
        End If
        If AutoCompleteSetting And Not LoadingCustomer Then AutoComplete = True
    End Sub


    ''' <summary>
    ''' Same key handling as the other boxes: deletion or Escape in a non-blank home-phone box stops
    ''' the next completion.
    ''' </summary>
    Private Sub Text3_KeyPress(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles Text3.KeyPress
        Dim KeyAscii As Short = Asc(eventArgs.KeyChar)

        If Len(Trim(Text3.Text)) Then
            If KeyAscii = 127 Or KeyAscii = 8 Or KeyAscii = 27 Then AutoComplete = False
        End If

        eventArgs.KeyChar = Chr(KeyAscii)
        If KeyAscii = 0 Then
            eventArgs.Handled = True
        End If
    End Sub


#End Region

End Class
