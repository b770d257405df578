Imports System.Data.SQLite
Imports VB6 = Microsoft.VisualBasic.Compatibility.VB6

Partial Friend Class Form5
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Autocomplete is turned off first so that filling Text8 below does not start a city query; it
    ''' is turned back on only when AutoCompleteSetting allows it.
    ''' </summary>
    Private Sub Text7_Leave(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Text7.Leave
        AutoComplete = False
        Dim i As Short = 1
        Dim found As Boolean
        Dim y As Short
        ' Blank, the empty phone mask and the "none" sentinel are not looked up.
        If Trim(Text7.Text) <> "" And Trim(Text7.Text) <> "(000)000-0000" And Trim(Text7.Text) <> "none" And Button18.Visible = False Then
            OpenCustomer()
            Dim thisConnection As New SQLiteConnection(SQLConnectionString)
            ' Both sides are uppercased, so the work phone matches regardless of letter case;
            ' only the first customer with this number is loaded.
            Dim thisCommand As New SQLiteCommand("SELECT * FROM Customer WHERE upper(work) = @Text7", thisConnection)
            thisCommand.Parameters.AddWithValue("@Text7", UCase(Trim(Text7.Text)))
            Dim reader As SQLiteDataReader = Nothing
            Combo1.BeginUpdate()
            Try
            LoadingCustomer = True
            thisConnection.Open()
            reader = thisCommand.ExecuteReader()
            While reader.Read
                If Trim(UCase(reader.Item("mi"))) <> "NONE" Then
                    Text12.Text = Trim(reader.Item("mi"))
                Else
                    Text12.Text = ""
                End If
                Text4.Text = reader.Item("customerid")
                Text1.Text = reader.Item("FName")
                Text2.Text = reader.Item("Lname")
                If reader.Item("specialssent") Then
                    ImgChk1.Visible = True
                    ImgUnChk1.Visible = False
                End If
                ' A stored "none" means the field was never given, so the box keeps its current
                ' text rather than showing the sentinel.
                If Trim(reader.Item("Address")) <> "none" Then Text9.Text = reader.Item("Address")
                AutoComplete = False
                If Trim(reader.Item("city")) <> "none" Then Text8.Text = reader.Item("city")
                If Trim(reader.Item("State")) <> "none" Then Text13.Text = reader.Item("State")
                If Trim(reader.Item("Zip")) <> "none" Then Text14.Text = reader.Item("Zip")
                If Trim(reader.Item("Country")) <> "none" Then Text15.Text = reader.Item("Country")
                If Trim(reader.Item("home")) <> "none" Then Text3.Text = reader.Item("home")
                If Trim(reader.Item("Cell")) <> "none" Then Text5.Text = reader.Item("Cell")
                Combo1.Items.Clear()
                If Trim(reader.Item("Email")) <> "none" Then
                    i = 1
                    For y = 1 To Len(Trim(reader.Item("Email")))
                        If Mid(Trim(reader.Item("Email")), y, 1) = ";" Then
                            Combo1.Items.Add(Mid(Trim(reader.Item("Email")), i, y - i))

                            i = y + 1
                        End If
                    Next y
                    ' Item 0 exists only if the Email value holds at least one ';'.
                    Combo1.Text = VB6.GetItemString(Combo1, 0)
                End If
                If Trim(reader.Item("birthdate")) <> "none" Then Text16.Text = reader.Item("birthdate")
                If Trim(reader.Item("Picture")) <> "none" Then Text17.Text = reader.Item("Picture")
                If Trim(reader.Item("Comments")) <> "none" Then Text6.Text = reader.Item("Comments")
                If Trim(reader.Item("comment2")) <> "none" Then Text10.Text = reader.Item("comment2")
                If Trim(reader.Item("comment3")) <> "none" Then Text11.Text = reader.Item("comment3")

                found = True
                Exit While
            End While
            Finally
            LoadingCustomer = False
            Combo1.EndUpdate()
            If reader IsNot Nothing Then reader.Close()
            thisConnection.Close()
            End Try
        End If
        ' After a match, Button19 is hidden and Button18 and Button17 are shown, and Button18
        ' being visible stops further lookups on later leaves.
        If found = True Then
            Button19.Visible = False
            Button18.Visible = True
            Button17.Visible = True
        End If
        If AutoCompleteSetting = True Then
            AutoComplete = True
        End If
    End Sub

    Private Sub Text8_TextChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Text8.TextChanged
        ' The flag also guards against re-entry, because assigning Text8.Text below raises this
        ' event again.
        If AutoComplete = True Then
            AutoComplete = False
            If Trim(Text8.Text) <> "" Then
                ' The shared connection string is rebuilt here from dbpath, and Text7_Leave's
                ' later query uses the same value.
                SQLConnectionString = "Data Source=" & dbpath & ";Password=rm321"

                Dim thisConnection As New SQLiteConnection(SQLConnectionString)
                ' The prefix match is ordered by city, so the suggestion is the alphabetically
                ' first stored city starting with what was typed.
                Dim thisCommand As New SQLiteCommand("SELECT * FROM Customer WHERE city LIKE @Text8 ORDER BY city", thisConnection)
                thisCommand.Parameters.AddWithValue("@Text8", Text8.Text & "%")
                thisConnection.Open()
                Dim reader As SQLiteDataReader
                reader = thisCommand.ExecuteReader()
                Dim table As New DataTable(TableString)


                table.Load(reader)
                BindingSource1.DataSource = table
                Dim RV As DataRowView
                RV = BindingSource1.Current
                If BindingSource1.Count > 0 Then
                    Dim ftext As Short
                    Dim stext As Short
                    Dim full As Short
                    BindingSource1.MoveFirst()
                    RV = BindingSource1.Current
                    ' For "Spr" and a first match "Springfield", full is 11, stext is 3 and ftext
                    ' is 8, so "ingfield" is appended.
                    full = Len(RV.Row.Item("city"))
                    stext = Len(Me.Text8.Text)
                    ftext = full - stext
                    Me.Text8.Text = Text8.Text & Microsoft.VisualBasic.Right(RV.Row.Item("city"), ftext)

                    ' Selecting the appended part lets the next keystroke replace the suggestion,
                    ' while the typed prefix is left as typed.
                    Me.Text8.SelectionStart = stext
                    Me.Text8.SelectionLength = ftext
                End If
                reader.Close()
                thisConnection.Close()
            End If
        End If
        If AutoCompleteSetting = True And Not LoadingCustomer Then
            AutoComplete = True
        End If
    End Sub

    Private Sub Text8_KeyPress(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles Text8.KeyPress
        Dim KeyAscii As Short = Asc(eventArgs.KeyChar)
        If Trim(Text8.Text) <> "" Then
            ' Delete (127), backspace and escape switch autocomplete off, so the TextChanged
            ' raised by this key does not refill the text just removed; that handler then turns it
            ' back on when AutoCompleteSetting allows it.
            If KeyAscii = 127 Or KeyAscii = System.Windows.Forms.Keys.Back Or KeyAscii = System.Windows.Forms.Keys.Escape Then
                AutoComplete = False
            End If
        End If
        eventArgs.KeyChar = Chr(KeyAscii)
        ' A code of zero marks the key as handled, so it never reaches the box.
        If KeyAscii = 0 Then
            eventArgs.Handled = True
        End If
    End Sub

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        ' Moving the button down one pixel and back after a short pause gives a visible press
        ' effect.
        Button1.Top = Button1.Top + 1
        Pause(0.04)
        Button1.Top = Button1.Top - 1
        ' The shared customer fields are set to the same "none" sentinel the database uses for
        ' missing values, and customerid to "0", before FinishSale runs, so the sale goes on with
        ' no customer attached.
        FName = "none"
        Lname = "none"

        Address = "none"

        city = "none"

        State = "none"

        Zip = "none"

        Country = "none"

        home = "none"

        Cell = "none"

        Work = "none"

        customerid = "0"
        ' The form is disposed before FinishSale is called, so the handler's remaining work must
        ' not touch this form's controls.
        Me.Dispose()

        FinishSale()
    End Sub

    Private Sub LinkLabel1_LinkClicked_1(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles LinkLabel1.LinkClicked
        ' Opens the carrier lookup page through the shell, which uses the default browser.
        System.Diagnostics.Process.Start("http://freecarrierlookup.com")
    End Sub

    Private Sub LinkLabel2_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles LinkLabel2.LinkClicked
        ' Explains why the customer's SMS carrier has to be entered by hand.
        MsgBox("We strive to provide free services in our software." & vbCrLf & "We worked hard on making SMS available FREE of charge to you." & vbCrLf & "The only way to send SMS messages for FREE, is with this info." & vbCrLf & "In order to avoid entering the customer's carrier, we'd have to" & vbCrLf & "integrate to an SMS service that charges you per SMS message." & vbCrLf & "Do not forget we provided a link to a FREE carrier lookup website.", MsgBoxStyle.Information, "Help")
    End Sub
End Class
