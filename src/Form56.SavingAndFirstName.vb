Imports VB6 = Microsoft.VisualBasic.Compatibility.VB6

Partial Friend Class Form56
    Inherits System.Windows.Forms.Form

    Dim Text1Focus As Boolean

    ''' <summary>
    ''' Saves the form as a new customer and opens the order screen. It moves the button down one
    ''' pixel for the Pause(0.04) interval as press feedback. It then runs Button5_Click so that an
    ''' e-mail still typed in Combo1 is added to the list before the list is saved.
    ''' </summary>
    Private Sub Button19_Click(sender As System.Object, e As System.EventArgs) Handles Button19.Click
        Button19.Top = Button19.Top + 1
        Pause(0.04)
        Button19.Top = Button19.Top - 1
        Button5_Click(Button5, New System.EventArgs())
        Dim dbconn As SQLite.SQLiteConnection
        Dim dbmyreader As SQLite.SQLiteDataReader
        Dim i As Int16
        Dim custnum As Integer
        Dim prompt As String
        Dim prompt2 As String
        Dim MyCommand As SQLite.SQLiteCommand

        prompt = "Please enter the first name of the customer:"
        ' Builds the last-name prompt from Label2's caption minus its final character, so a
        ' caption of "Surname:" gives "Please enter the Surname of the customer:". Label2.Text
        ' must not be empty, or Left gets a length of -1 and throws.
        prompt2 = "Please enter the " & Microsoft.VisualBasic.Left(Label2.Text, Len(Label2.Text) - 1) & " of the customer:"
        OpenSetupNT()
        dbconn = New SQLite.SQLiteConnection(SQLConnectionString)
        MyCommand = New SQLite.SQLiteCommand(SqlCommandString, dbconn)
        dbconn.Open()
        ' Runs the query held in SqlCommandString and reads only the first row's CustNum. The new
        ' id is that value plus one, so a stored 41 puts 42 in Text4.
        dbmyreader = MyCommand.ExecuteReader()
        While dbmyreader.Read()
            custnum = ((dbmyreader("CustNum").ToString))
            Text4.Text = custnum + 1
            Exit While
        End While
        dbmyreader.Close()
        dbconn.Close()
        ' Prompts again until both names are filled in. When CnclChck is True after inputbox1,
        ' both boxes are set to "cancel", which is not empty, so every loop ends and the check
        ' below can run.
        While Text1.Text = "" Or Text2.Text = ""
            While Text1.Text = ""
                Text1.Text = inputbox1(prompt, "")
                If CnclChck = True Then
                    Text1.Text = "cancel"
                    Text2.Text = "cancel"
                End If
            End While
            While Text2.Text = ""
                Text2.Text = inputbox1(prompt2, "")
                If CnclChck = True Then
                    Text2.Text = "cancel"
                End If
            End While
        End While
        ' On cancel, the names are cleared, CnclChck is reset so the next prompt starts fresh, and
        ' this form closes without writing anything.
        If CnclChck = True Then
            Text1.Text = ""
            Text2.Text = ""
            MsgBox("Transaction Canceled!", MsgBoxStyle.Critical, "Transaction Canceled!")
            CnclChck = False
            Me.Close()
            Exit Sub
        End If
        ' ExistingCustomer is read right after CheckIfExisting. When it is True, the record is
        ' handed to Text2_Leave and Button17_Click instead of being inserted. The flag is then
        ' reset so the next save starts as new.
        CheckIfExisting()
        If ExistingCustomer = True Then
            Text2_Leave(Text2, New System.EventArgs())
            Button17_Click(Button17, New System.EventArgs())
            ExistingCustomer = False
            Exit Sub
        End If
        Dim MyCommand2 As SQLite.SQLiteCommand
        OpenSetupNT()
        dbconn = New SQLite.SQLiteConnection(SQLConnectionString)
        MyCommand = New SQLite.SQLiteCommand(SqlCommandString, dbconn)
        dbconn.Open()
        ' The stored counter is raised by one only after the existing-customer check has passed.
        ' Its new value then equals the id just placed in Text4: counter 41, id 42, counter
        ' becomes 42.
        MyCommand2 = New SQLite.SQLiteCommand("UPDATE " & TableString & " SET CustNum = CustNum + 1", dbconn)
        MyCommand2.ExecuteNonQuery()
        dbconn.Close()
        Dim MiddleI As String
        Dim address As String
        Dim city As String
        Dim State As String
        Dim Zip As String
        Dim Country As String
        Dim home As String
        Dim Cell As String
        Dim Work As String
        Dim Email As String
        Dim Birthdate As String
        Dim Picture As String
        Dim Comments As String
        Dim comment2 As String
        Dim comment3 As String
        Dim specialssent As Boolean
        Dim MyCommand3 As SQLite.SQLiteCommand
        OpenCustomer()
        dbconn = New SQLite.SQLiteConnection(SQLConnectionString)
        MyCommand = New SQLite.SQLiteCommand(SqlCommandString, dbconn)
        ' Each blank field is stored as the literal "none", not as an empty string. The
        ' autocomplete query in Text1_TextChanged excludes FName values equal to "none" for the
        ' same reason.
        If Trim(Text12.Text) = "" Then
            MiddleI = "none"
        Else
            MiddleI = Trim(Text12.Text)
        End If
        If Text9.Text <> "" Then
            address = Trim(Text9.Text)
        Else
            address = "none"
        End If
        If Text8.Text <> "" Then
            city = Trim(Text8.Text)
        Else
            city = "none"
        End If
        If Text13.Text <> "" Then
            State = Trim(Text13.Text)
        Else
            State = "none"
        End If
        If Text14.Text <> "" Then
            Zip = Trim(Text14.Text)
        Else
            Zip = "none"
        End If
        If Text15.Text <> "" Then
            Country = Trim(Text15.Text)
        Else
            Country = "none"
        End If
        If Text3.Text <> "" Then
            home = Trim(Text3.Text)
        Else
            home = "none"
        End If
        If Text5.Text <> "" Then
            Cell = Trim(Text5.Text)
        Else
            Cell = "none"
        End If
        If Text7.Text <> "" Then
            Work = Trim(Text7.Text)
        Else
            Work = "none"
        End If
        If Combo1.Items.Count > 0 Then
            Email = Trim(VB6.GetItemString(Combo1, 0)) & ";"
            For i = 1 To Combo1.Items.Count - 1
                Email = Email & Trim(VB6.GetItemString(Combo1, i)) & ";"
            Next
        Else
            Email = "none"
        End If
        ' The list is emptied once its contents are captured, so the next customer starts with no
        ' addresses.
        Combo1.Items.Clear()
        If Text16.Text <> "" Then
            Birthdate = Trim(Text16.Text)
        Else
            Birthdate = "none"
        End If
        If Text17.Text <> "" Then
            Picture = Trim(Text17.Text)
        Else
            Picture = "none"
        End If
        If Trim(Text6.Text) <> "" Then
            Comments = Trim(Text6.Text)
        Else
            Comments = "none"
        End If
        If Trim(Text10.Text) <> "" Then
            comment2 = Trim(Text10.Text)
        Else
            comment2 = "none"
        End If
        If Trim(Text11.Text) <> "" Then
            comment3 = Trim(Text11.Text)
        Else
            comment3 = "none"
        End If
        ' The promotional-mailing flag comes from which picture box is showing. ImgChk1 being
        ' visible counts as checked.
        If ImgChk1.Visible = True Then
            specialssent = "1"
        Else
            specialssent = "0"
        End If
        dbconn.Open()
        ' Every value is passed as a named parameter. Only the table name is joined into the SQL
        ' text.
        MyCommand3 = New SQLite.SQLiteCommand("INSERT INTO " & TableString & " (customerid,FName,Lname,mi, Address, city, State, Zip, Country, home, Cell, [Work], Email, birthdate, Picture, Comments, comment2, comment3, specialssent) VALUES (@customerid, @FName, @Lname, @mi, @Address, @city, @State, @Zip, @Country, @home, @Cell, @work, @Email, @birthdate, @Picture, @Comments, @comment2, @comment3, @specialssent)", dbconn)
        MyCommand3.Parameters.AddWithValue("@customerid", Text4.Text)
        MyCommand3.Parameters.AddWithValue("@FName", Trim(Text1.Text))
        MyCommand3.Parameters.AddWithValue("@Lname", Trim(Text2.Text))
        MyCommand3.Parameters.AddWithValue("@mi", MiddleI)
        MyCommand3.Parameters.AddWithValue("@Address", address)
        MyCommand3.Parameters.AddWithValue("@city", city)
        MyCommand3.Parameters.AddWithValue("@State", State)
        MyCommand3.Parameters.AddWithValue("@Zip", Zip)
        MyCommand3.Parameters.AddWithValue("@Country", Country)
        MyCommand3.Parameters.AddWithValue("@home", home)
        MyCommand3.Parameters.AddWithValue("@Cell", Cell)
        MyCommand3.Parameters.AddWithValue("@work", Work)
        MyCommand3.Parameters.AddWithValue("@Email", Email)
        MyCommand3.Parameters.AddWithValue("@birthdate", Birthdate)
        MyCommand3.Parameters.AddWithValue("@Picture", Picture)
        MyCommand3.Parameters.AddWithValue("@Comments", Comments)
        MyCommand3.Parameters.AddWithValue("@comment2", comment2)
        MyCommand3.Parameters.AddWithValue("@comment3", comment3)
        MyCommand3.Parameters.AddWithValue("@specialssent", specialssent)
        MyCommand3.ExecuteNonQuery()
        dbconn.Close()
        ' The customer id and Text3's phone are put in customerid and tn before the order form is
        ' shown. Label10 on that form gets DeliveryOrPickup to mark the order type.
        Dim Form53Instance As Form53
        Form53Instance = Form53
        tn = Trim(Text3.Text)
        customerid = Text4.Text
        Form53Instance.Show()
        Form53Instance.Activate()
        Form53Instance.Label10.Text = DeliveryOrPickup
        ' Blanks every field and resets the check and option images, so the form is empty if it is
        ' shown again.
        Text1.Text = ""
        Text2.Text = ""
        Text3.Text = ""
        Text5.Text = ""
        Text6.Text = ""
        Text7.Text = ""
        Text8.Text = ""
        Text9.Text = ""
        Text10.Text = ""
        Text11.Text = ""
        Text12.Text = ""
        Text13.Text = ""
        Text14.Text = ""
        Text15.Text = ""
        Text16.Text = ""
        Text17.Text = ""
        Combo1.Text = ""
        ImgChk1.Visible = False
        ImgUnChk1.Visible = True
        ImgChk1.Visible = False
        ImgUnChk1.Visible = True
        ImgUnOpt1_Click(ImgUnOpt1, New System.EventArgs())
        ' Closes Form55 as well as this form once the order form is up.
        Form55.Close()
        Me.Close()
    End Sub

    ''' <summary>
    ''' Saves the edits to the customer whose id is in Text4. It uses the same name prompts and
    ''' "none" defaults as Button19_Click. On cancel it only shows a message and leaves this form
    ''' open.
    ''' </summary>
    Private Sub Button18_Click(sender As System.Object, e As System.EventArgs) Handles Button18.Click
        Button18.Top = Button18.Top + 1
        Pause(0.04)
        Button18.Top = Button18.Top - 1
        Dim customerFound As Boolean
        customerFound = False
        Dim prompt1 As String
        Dim prompt2 As String
        prompt1 = "Please enter the first name of the customer:"
        prompt2 = "Please enter the " & Microsoft.VisualBasic.Left(Label2.Text, Len(Label2.Text) - 1) & " of the customer:"
        While Text1.Text = "" Or Text2.Text = ""
            While Text1.Text = ""
                Text1.Text = inputbox1(prompt1, "")
                If CnclChck = True Then
                    Text1.Text = "cancel"
                    Text2.Text = "cancel"
                End If
            End While
            While Text2.Text = ""
                Text2.Text = inputbox1(prompt2, "")
                If CnclChck = True Then
                    Text2.Text = "cancel"
                End If
            End While
        End While
        If CnclChck = True Then
            Text1.Text = ""
            Text2.Text = ""
            MsgBox("Transaction Canceled!", MsgBoxStyle.Critical, "Transaction Canceled!")
            CnclChck = False
            Exit Sub
        End If
        ' This runs only after the names are known, so that a typed but unlisted e-mail is added
        ' to Combo1 before the list is joined.
        Button5_Click(Button5, New System.EventArgs())
        Dim address As String
        Dim city As String
        Dim home As String
        Dim cell As String
        Dim Work As String
        Dim MiddleI As String
        Dim Email As String
        Dim Birthdate As String
        Dim State As String
        Dim Country As String
        Dim Picture As String
        Dim Comments As String
        Dim comment2 As String
        Dim comment3 As String
        Dim Zip As String
        Dim specialssent As Boolean
        If Trim(Text12.Text) = "" Then
            MiddleI = "none"
        Else
            MiddleI = Trim(Text12.Text)
        End If
        If Text9.Text <> "" Then
            address = Trim(Text9.Text)
        Else
            address = "none"
        End If
        If Text8.Text <> "" Then
            city = Trim(Text8.Text)
        Else
            city = "none"
        End If
        If Text13.Text <> "" Then
            State = Trim(Text13.Text)
        Else
            State = "none"
        End If
        If Text14.Text <> "" Then
            Zip = Trim(Text14.Text)
        Else
            Zip = "none"
        End If
        If Text15.Text <> "" Then
            Country = Trim(Text15.Text)
        Else
            Country = "none"
        End If
        If Text3.Text <> "" Then
            home = Trim(Text3.Text)
        Else
            home = "none"
        End If
        If Text5.Text <> "" Then
            cell = Trim(Text5.Text)
        Else
            cell = "none"
        End If
        If Text7.Text <> "" Then
            Work = Trim(Text7.Text)
        Else
            Work = "none"
        End If
        If Combo1.Items.Count > 0 Then
            Email = Trim(VB6.GetItemString(Combo1, 0)) & ";"
            Dim i As Int16
            For i = 1 To Combo1.Items.Count - 1
                Email = Email & Trim(VB6.GetItemString(Combo1, i)) & ";"
            Next
        Else
            Email = "none"
        End If
        Combo1.Items.Clear()
        If Text16.Text <> "" Then
            Birthdate = Trim(Text16.Text)
        Else
            Birthdate = "none"
        End If
        If Text17.Text <> "" Then
            Picture = Trim(Text17.Text)
        Else
            Picture = "none"
        End If
        If Trim(Text6.Text) <> "" Then
            Comments = Trim(Text6.Text)
        Else
            Comments = "none"
        End If
        If Trim(Text10.Text) <> "" Then
            comment2 = Trim(Text10.Text)
        Else
            comment2 = "none"
        End If
        If Trim(Text11.Text) <> "" Then
            comment3 = Trim(Text11.Text)
        Else
            comment3 = "none"
        End If
        ' Here specialssent is set as a real Boolean rather than from "1" or "0" text.
        If ImgChk1.Visible = True Then
            specialssent = True
        Else
            specialssent = False
        End If
        ' The parameters are bound by name, so their order need not match the placeholders. The
        ' customerid is trimmed so that stray spaces in Text4 still match the WHERE clause.
        OpenCustomer()
        Dim dbconn As SQLite.SQLiteConnection
        Dim MyCommand3 As SQLite.SQLiteCommand
        dbconn = New SQLite.SQLiteConnection(SQLConnectionString)
        MyCommand3 = New SQLite.SQLiteCommand("UPDATE " & TableString & " SET FName= @FName, Lname= @Lname, mi = @mi, Address = @Address, city = @city, State = @State, Zip = @Zip, Country = @Country, home = @home, cell = @cell, [Work] = @work, email = @email, birthdate = @birthdate, Picture = @Picture, Comments = @Comments, comment2 = @comment2, comment3 = @comment3, specialssent = @specialssent WHERE customerid = @customerid", dbconn)
        MyCommand3.Parameters.AddWithValue("@FName", Trim(Text1.Text))
        MyCommand3.Parameters.AddWithValue("@Lname", Trim(Text2.Text))
        MyCommand3.Parameters.AddWithValue("@mi", MiddleI)
        MyCommand3.Parameters.AddWithValue("@Address", address)
        MyCommand3.Parameters.AddWithValue("@city", city)
        MyCommand3.Parameters.AddWithValue("@State", State)
        MyCommand3.Parameters.AddWithValue("@Zip", Zip)
        MyCommand3.Parameters.AddWithValue("@Country", Country)
        MyCommand3.Parameters.AddWithValue("@home", home)
        MyCommand3.Parameters.AddWithValue("@cell", cell)
        MyCommand3.Parameters.AddWithValue("@work", Work)
        MyCommand3.Parameters.AddWithValue("@email", Email)
        MyCommand3.Parameters.AddWithValue("@birthdate", Birthdate)
        MyCommand3.Parameters.AddWithValue("@Picture", Picture)
        MyCommand3.Parameters.AddWithValue("@Comments", Comments)
        MyCommand3.Parameters.AddWithValue("@comment2", comment2)
        MyCommand3.Parameters.AddWithValue("@comment3", comment3)
        MyCommand3.Parameters.AddWithValue("@specialssent", specialssent)
        MyCommand3.Parameters.AddWithValue("@customerid", Trim(Text4.Text))
        dbconn.Open()
        ' A non-zero count means the WHERE clause matched a row, and only then does customerFound
        ' become True. When no row matches, the form stays open with a "Customer not Found!"
        ' message.
        Dim rowsUpdated As Integer = MyCommand3.ExecuteNonQuery()
        If rowsUpdated > 0 Then
            customerFound = True
        End If
        dbconn.Close()
        If customerFound = False Then
            MsgBox("Customer not Found!", MsgBoxStyle.Critical, "Error")
        Else
            ' On success the order form opens with the updated customer, and both this form and
            ' Form55 close. The clearing that follows still runs on the closed form.
            customerid = Text4.Text
            Dim Form53Instance As Form53
            Form53Instance = Form53
            tn = Trim(Text3.Text)
            Form53Instance.Show()
            Form53Instance.Activate()
            Form53Instance.Label10.Text = DeliveryOrPickup
            Form55.Close()
            Me.Close()
        End If
        ' The fields are cleared on both outcomes. Button19 is then shown and Button18 hidden, so
        ' the next save inserts a new customer instead of updating one.
        Text1.Text = ""
        Text2.Text = ""
        Text3.Text = ""
        Text5.Text = ""
        Text6.Text = ""
        Text7.Text = ""
        Text8.Text = ""
        Text9.Text = ""
        Text10.Text = ""
        Text11.Text = ""
        Text12.Text = ""
        Text13.Text = ""
        Text14.Text = ""
        Text15.Text = ""
        Text16.Text = ""
        Text17.Text = ""
        Combo1.Text = ""
        ImgChk1.Visible = False
        ImgUnChk1.Visible = True
        ImgChk1.Visible = False
        ImgUnChk1.Visible = True
        ImgUnOpt1_Click(ImgUnOpt1, New System.EventArgs())
        Button19.Visible = True
        Button18.Visible = False
    End Sub

    Private Sub Button5_Click(sender As System.Object, e As System.EventArgs) Handles Button5.Click
        Button5.Top = Button5.Top + 1
        Pause(0.04)
        Button5.Top = Button5.Top - 1
        Dim done As Boolean
        done = False
        Dim x As Int16
        If Trim(Combo1.Text) <> "" Then
            For x = 0 To Combo1.Items.Count - 1
                If VB6.GetItemString(Combo1, x) = Combo1.Text Then
                    done = True
                End If
            Next
            If done = False Then
                Combo1.Items.Add(Trim(Combo1.Text))
                Combo1.Text = ""
            End If
        End If
    End Sub

    ''' <summary>
    ''' Removes the first list item that equals the text typed in Combo1, then clears the box. If
    ''' nothing matches, the list is unchanged.
    ''' </summary>
    Private Sub Button6_Click(sender As System.Object, e As System.EventArgs) Handles Button6.Click
        Button6.Top = Button6.Top + 1
        Pause(0.04)
        Button6.Top = Button6.Top - 1
        Dim x As Int16
        If Trim(Combo1.Text) <> "" Then
            For x = 0 To Combo1.Items.Count - 1
                If VB6.GetItemString(Combo1, x) = Combo1.Text Then
                    Combo1.Items.RemoveAt(x)
                    ' Setting x to the item count ends the For loop right after the removal. After
                    ' a removal the indexes shift down and the old upper bound would reach past
                    ' the end.
                    x = Combo1.Items.Count
                End If
            Next
            Combo1.Text = ""
        End If
    End Sub

    Private Sub Form56_Load(eventSender As System.Object, eventArgs As System.EventArgs) Handles MyBase.Load
        CenterForm(Me)
    End Sub

    ''' <summary>
    ''' The keys 127, 8 and 27 (Delete, Backspace and Escape) switch AutoComplete off while the box
    ''' has text. The following TextChanged then does not refill the suffix that was just erased.
    ''' </summary>
    Private Sub Text1_KeyPress(eventSender As System.Object, eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles Text1.KeyPress
        Dim KeyAscii As Short = Asc(eventArgs.KeyChar)
        If Trim(Text1.Text) <> "" Then
            If KeyAscii = 127 Or KeyAscii = 8 Or KeyAscii = 27 Then
                AutoComplete = False
            End If
        End If
        ' The key is written back unchanged. It is suppressed only when it maps to code 0.
        eventArgs.KeyChar = Chr(KeyAscii)
        If KeyAscii = 0 Then
            eventArgs.Handled = True
        End If
    End Sub

    ''' <summary>
    ''' Fills in the rest of the first matching stored first name while the user types. AutoComplete
    ''' is switched off before any change to Text1. Because of that, the assignment below, which
    ''' raises TextChanged again, does not start a second lookup.
    ''' </summary>
    Private Sub Text1_TextChanged(eventSender As System.Object, eventArgs As System.EventArgs) Handles Text1.TextChanged
        If AutoComplete = True Then
            AutoComplete = False
            If Trim(Text1.Text) <> "" Then
                SQLConnectionString = "Data Source=" & dbpath & ";Password=rm321"
                Dim dbconn As SQLite.SQLiteConnection
                Dim dbmyreader As SQLite.SQLiteDataReader
                Dim MyCommand As SQLite.SQLiteCommand
                dbconn = New SQLite.SQLiteConnection(SQLConnectionString)
                Dim dt As DataTable
                Dim drv As DataRowView
                Dim Name1Len As Int16
                Dim TextLen As Int16
                Dim dif As Int16
                ' Uses a prefix LIKE match on the typed text, sorted by first name. It skips rows
                ' whose FName is "BUSINESS" or the "none" placeholder.
                MyCommand = New SQLite.SQLiteCommand("SELECT * FROM Customer WHERE FName LIKE @Text1 and FName <> @BUSINESS and FName <> @none ORDER BY FName", dbconn)
                MyCommand.Parameters.AddWithValue("@Text1", Text1.Text & "%")
                MyCommand.Parameters.AddWithValue("@BUSINESS", "BUSINESS")
                MyCommand.Parameters.AddWithValue("@none", "none")
                dbconn.Open()
                dbmyreader = MyCommand.ExecuteReader()
                dt = New DataTable(TableString)
                dt.Load(dbmyreader)
                ' The loaded rows go into BindingSource1 so that the first one can be read through
                ' Current as a DataRowView.
                BindingSource1.DataSource = dt
                drv = BindingSource1.Current
                If BindingSource1.Count > 0 Then
                    BindingSource1.MoveFirst()
                    drv = BindingSource1.Current
                    ' Appends the part of the first match beyond what was typed, then selects only
                    ' that part so the next keystroke replaces it. Typing "Jo" with "John" first
                    ' gives lengths 4 and 2, a difference of 2: "hn" is appended and characters 2
                    ' to 3 are selected.
                    Name1Len = Len(drv.Row("FName"))
                    TextLen = Len(Text1.Text)
                    dif = Name1Len - TextLen
                    Text1.Text = Text1.Text & Microsoft.VisualBasic.Right(drv.Row("FName"), dif)
                    Text1.SelectionStart = TextLen
                    Text1.SelectionLength = dif

                End If
                dbmyreader.Close()
                dbconn.Close()
            End If
        ElseIf Text1Focus = False And Trim(UCase(Text1.Text)) = "BUSINESS" Then
            ImgUnOpt2_Click(ImgUnOpt2, New System.EventArgs())
        End If
        ' AutoComplete is turned back on after every change while AutoCompleteSetting is True. A
        ' switch-off from a key or from the block above therefore lasts for one text change only.
        If AutoCompleteSetting = True Then
            AutoComplete = True
        End If
    End Sub

End Class
