' Adds, updates, deletes and finds customers in the Customer table from the boxes of this form.
' Whether a customer is loaded is read from the buttons: a successful lookup or add hides Button20
' and shows Button19, Button17 and Button21, and Clear All reverses that, so Find and the phone
' lookups skip their search while Button19 is visible. Saving goes through AddCustomerParameters,
' which writes "none" for blank boxes, and loading turns "none" back into untouched boxes. The
' business layout marks a row by storing BUSINESS as its first name.
Imports System.Data.SQLite
Imports VB6 = Microsoft.VisualBasic.Compatibility.VB6

Partial Friend Class Form21
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Person layout: the first name, initial and birthdate come back and the last name moves to
    ''' their right (twips, as in Form5 and Form56).
    ''' </summary>
    Private Sub ImgUnOpt1_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles ImgUnOpt1.Click
        ' Shows the person option as chosen and the business option as not, then brings back the
        ' person-only boxes.
        ImgOpt1.Visible = True
        ImgUnOpt1.Visible = False
        ImgOpt2.Visible = False
        ImgUnOpt2.Visible = True
        Text1.Visible = True
        Label1.Visible = True
        ' Clears a leftover BUSINESS marker so a person is not saved as a business.
        Text1.Text = ""
        Text12.Visible = True
        Label14.Visible = True
        Text16.Visible = True
        Label18.Visible = True
        ' Form positions are in pixels, so the twip values are converted for the current screen
        ' resolution.
        Label2.Left = VB6.TwipsToPixelsX(4560)
        Text2.Left = VB6.TwipsToPixelsX(6000)
        Text2.Width = VB6.TwipsToPixelsX(2295)
        Label2.Text = "Last Name:"
    End Sub

    ''' <summary>
    ''' Business layout: the person-only fields hide, Text2 takes the business name and the hidden
    ''' Text1 holds the BUSINESS marker that the lookups read.
    ''' </summary>
    Private Sub ImgUnOpt2_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles ImgUnOpt2.Click
        ImgOpt2.Visible = True
        ImgUnOpt2.Visible = False
        ImgOpt1.Visible = False
        ImgUnOpt1.Visible = True
        Text1.Visible = False
        Label1.Visible = False
        Text12.Visible = False
        Label14.Visible = False
        Text16.Visible = False
        Label18.Visible = False
        ' The business name box moves left and widens, since the name fields that sat beside it
        ' are hidden.
        Label2.Left = 0
        Text2.Left = VB6.TwipsToPixelsX(1440)
        Text2.Width = VB6.TwipsToPixelsX(4000)
        ' Text1 is hidden here, so its text is the only first name the save and the duplicate
        ' check see.
        If Trim(Text1.Text) <> "BUSINESS" Then
            Text1.Text = "BUSINESS"
        End If
        Label2.Text = "Business"
    End Sub

    ''' <summary>
    ''' Looks the customer up by home phone (also called by CallerID).
    ''' </summary>
    Public Sub Text3_Leave(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Text3.Leave
        FindByPhone("home", Text3)
    End Sub

    ''' <summary>
    ''' Looks the customer up by cell phone (also called by CallerID).
    ''' </summary>
    Public Sub Text5_Leave(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Text5.Leave
        FindByPhone("Cell", Text5)
    End Sub

    ''' <summary>
    ''' Add: saves the boxes as a new customer numbered from Setup.CustNum. A name that is stored
    ''' already is loaded instead of saved twice. Form22 calls it to register a new caller.
    ''' </summary>
    Public Sub Button20_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button20.Click
        Button20.Top = Button20.Top + 1
        Pause(0.04)
        Button20.Top = Button20.Top - 1
        ' Commits an address still typed in Combo1 to the list first, so AddCustomerParameters
        ' includes it in Email.
        Button5_Click(Button5, New System.EventArgs())
        If Not NamesGiven() Then Exit Sub
        OpenCustomer()
        Dim connection As New SQLiteConnection(SQLConnectionString)
        ' The duplicate test ignores case and compares the initial as it is stored, with "none"
        ' for a blank one, e.g. "smith"/"ann" matches "Smith"/"Ann".
        Dim command As New SQLiteCommand("SELECT COUNT(*) FROM Customer WHERE upper(Lname) = upper(@Lname) AND upper(FName) = upper(@FName) AND upper(mi) = upper(@mi)", connection)
        command.Parameters.AddWithValue("@Lname", Trim(Text2.Text))
        command.Parameters.AddWithValue("@FName", Trim(Text1.Text))
        command.Parameters.AddWithValue("@mi", NoneIfBlank(Text12.Text))
        connection.Open()
        If CInt(command.ExecuteScalar()) > 0 Then
            connection.Close()
            ' Loads the existing customer through the name lookup instead of adding a second row.
            Text2_Leave(Text2, New System.EventArgs())
            Exit Sub
        End If
        ' The connection is still open from the count, so the Setup queries reuse it.
        OpenSetupNT()
        command = New SQLiteCommand("SELECT CustNum FROM Setup", connection)
        ' The new number is the stored counter plus one, and the counter then advances to it:
        ' CustNum 41 gives customer 42 and leaves 42 in Setup.
        Text4.Text = CInt(command.ExecuteScalar()) + 1
        command = New SQLiteCommand("UPDATE Setup SET CustNum = CustNum + 1", connection)
        command.ExecuteNonQuery()
        command = New SQLiteCommand("INSERT INTO Customer (customerid, FName, Lname, mi, Address, city, State, Zip, Country, home, Cell, [Work], Email, birthdate, Picture, Comments, comment2, comment3, specialssent, Carrier) VALUES (@customerid, @FName, @Lname, @mi, @Address, @city, @State, @Zip, @Country, @home, @Cell, @Work, @Email, @birthdate, @Picture, @Comments, @comment2, @comment3, @specialssent, @Carrier)", connection)
        ' Text4 now holds the new number, which AddCustomerParameters binds as @customerid.
        AddCustomerParameters(command)
        command.ExecuteNonQuery()
        connection.Close()
        ' Switches to the loaded state, so later lookups stop and Update and Delete act on this
        ' customer.
        Button20.Visible = False
        Button19.Visible = True
        Button17.Visible = True
        Button21.Visible = True
    End Sub

    ''' <summary>
    ''' Update: saves the edits to the loaded customer (Text4).
    ''' </summary>
    Private Sub Button19_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button19.Click
        Button19.Top = Button19.Top + 1
        Pause(0.04)
        Button19.Top = Button19.Top - 1
        Button5_Click(Button5, New System.EventArgs())
        If Not NamesGiven() Then Exit Sub
        OpenCustomer()
        Dim connection As New SQLiteConnection(SQLConnectionString)
        Dim command As New SQLiteCommand("UPDATE Customer SET FName = @FName, Lname = @Lname, mi = @mi, Address = @Address, city = @city, State = @State, Zip = @Zip, Country = @Country, home = @home, Cell = @Cell, [Work] = @Work, Email = @Email, birthdate = @birthdate, Picture = @Picture, Comments = @Comments, comment2 = @comment2, comment3 = @comment3, specialssent = @specialssent, Carrier = @Carrier WHERE customerid = @customerid", connection)
        AddCustomerParameters(command)
        connection.Open()
        ' Zero rows means no customer has the id in Text4, for example when it is blank because
        ' nothing was loaded.
        Dim rowsUpdated As Integer = command.ExecuteNonQuery()
        connection.Close()
        If rowsUpdated = 0 Then
            MsgBox("Customer not Found!", MsgBoxStyle.Critical, "Error")
        Else
            MsgBox("Database Succesfully updated!", MsgBoxStyle.Information, "Information")
        End If
    End Sub

    ''' <summary>
    ''' Delete: removes the loaded customer after a yes. Its past sales are kept and pass to
    ''' customer 0, so the invoices still show.
    ''' </summary>
    Private Sub Button21_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button21.Click
        Button21.Top = Button21.Top + 1
        Pause(0.04)
        Button21.Top = Button21.Top - 1
        ' Runs only with a loaded customer; 0 is the number that receives the sales of deleted
        ' customers and is never deleted by this method.
        If Trim(Text4.Text) <> "" And Trim(Text4.Text) <> "0" Then
            If msgboxYN("Are you sure you want to delete this customer?", "Yes", "No", False) = "vbYes" Then
                OpenCustomer()
                Dim connection As New SQLiteConnection(SQLConnectionString)
                ' The sale lines are moved to customer 0 before the customer row goes, so no line
                ' is left pointing at a missing id.
                Dim command As New SQLiteCommand("UPDATE [Cross] SET customerid = 0 WHERE customerid = @customerid", connection)
                command.Parameters.AddWithValue("@customerid", Trim(Text4.Text))
                connection.Open()
                command.ExecuteNonQuery()
                command = New SQLiteCommand("DELETE FROM Customer WHERE customerid = @customerid", connection)
                command.Parameters.AddWithValue("@customerid", Trim(Text4.Text))
                command.ExecuteNonQuery()
                connection.Close()
                ' Clears the form and returns the buttons to the add state.
                Button17_Click(Button17, New System.EventArgs())
            End If
        End If
    End Sub

    ''' <summary>
    ''' Clear All: empties the form for the next customer.
    ''' </summary>
    Private Sub Button17_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button17.Click
        Button17.Top = Button17.Top + 1
        Pause(0.04)
        Button17.Top = Button17.Top - 1
        ' AutoComplete is off while the boxes are emptied and comes back only if
        ' AutoCompleteSetting allows it.
        AutoComplete = False
        ' Resets to the person layout, which also clears Text1.
        ImgUnOpt1_Click(ImgUnOpt1, New System.EventArgs())
        For Each box As TextBox In New TextBox() {Text1, Text2, Text3, Text4, Text5, Text6, Text7, Text8, Text9, Text10, Text11, Text12, Text13, Text14, Text15, Text16, Text17}
            box.Text = ""
        Next
        ' The address list is emptied as well as its typed text.
        Combo1.Items.Clear()
        Combo1.Text = ""
        ComboBox1.Text = ""
        ImgChk1.Visible = False
        ImgUnChk1.Visible = True
        Button20.Visible = True
        Button19.Visible = False
        Button17.Visible = False
        Button21.Visible = False
        If AutoCompleteSetting Then AutoComplete = True
    End Sub

    ''' <summary>
    ''' Find: tries the name, then each phone, then the e-mail, as leaving those boxes does.
    ''' </summary>
    Private Sub Button18_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button18.Click
        Button18.Top = Button18.Top + 1
        Pause(0.04)
        Button18.Top = Button18.Top - 1
        ' Each lookup shows Button19 when it finds a customer, so the later lookups run only while
        ' nothing has been found, and the message shows only when all five fail.
        Text2_Leave(Text2, New System.EventArgs())
        If Not Button19.Visible Then Text3_Leave(Text3, New System.EventArgs())
        If Not Button19.Visible Then Text5_Leave(Text5, New System.EventArgs())
        If Not Button19.Visible Then Text7_Leave(Text7, New System.EventArgs())
        If Not Button19.Visible Then Combo1_Leave(Combo1, New System.EventArgs())
        If Not Button19.Visible Then MsgBox("Customer not Found!", MsgBoxStyle.Critical, "Error")
    End Sub

    ''' <summary>
    ''' Adds the address typed in Combo1 to its list unless the list holds it already.
    ''' </summary>
    Private Sub Button5_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button5.Click
        Button5.Top = Button5.Top + 1
        Pause(0.04)
        Button5.Top = Button5.Top - 1
        ' Compares the trimmed text, so " a@x " is not added when "a@x" is already listed.
        If Trim(Combo1.Text) <> "" And Not Combo1.Items.Contains(Trim(Combo1.Text)) Then
            Combo1.Items.Add(Trim(Combo1.Text))
            Combo1.Text = ""
        End If
    End Sub

    ''' <summary>
    ''' Removes the address typed or chosen in Combo1 from its list.
    ''' </summary>
    Private Sub Button6_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button6.Click
        Button6.Top = Button6.Top + 1
        Pause(0.04)
        Button6.Top = Button6.Top - 1
        If Trim(Combo1.Text) <> "" Then
            Combo1.Items.Remove(Combo1.Text)
            Combo1.Text = ""
        End If
    End Sub

    ''' <summary>
    ''' Picks the customer's picture; Text17_TextChanged shows it.
    ''' </summary>
    Private Sub Button9_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button9.Click
        If OpenFileDialog1.ShowDialog() = DialogResult.OK Then
            Text17.Text = OpenFileDialog1.FileName
        End If
    End Sub

    ''' <summary>
    ''' Loads the first customer whose phone in the given column equals the box, unless one is
    ''' loaded already (Button19 shown).
    ''' </summary>
    Private Sub FindByPhone(ByVal column As String, ByVal phone As TextBox)
        AutoComplete = False
        ' Blank, the placeholder "(000)000-0000" and the stored "none" are not searched, and
        ' nothing is searched while a customer is loaded.
        If Trim(phone.Text) <> "" And Trim(phone.Text) <> "(000)000-0000" And Trim(phone.Text) <> "none" And Button19.Visible = False Then
            OpenCustomer()
            Dim connection As New SQLiteConnection(SQLConnectionString)
            ' The column name is spliced into the SQL; the callers here pass "home" or "Cell".
            ' Both sides are upper-cased, so the match ignores case.
            Dim command As New SQLiteCommand("SELECT * FROM Customer WHERE upper(" & column & ") = @phone", connection)
            command.Parameters.AddWithValue("@phone", UCase(Trim(phone.Text)))
            connection.Open()
            Dim reader As SQLiteDataReader = command.ExecuteReader()
            Try
            ' LoadingCustomer stays True while the boxes are filled and is cleared in Finally even
            ' if a read fails, along with closing the reader and connection.
            LoadingCustomer = True
            If reader.Read() Then
                ' A first name of BUSINESS marks a business row, so the matching layout is set
                ' before the boxes are filled.
                If reader("FName") = "BUSINESS" Then ImgUnOpt2_Click(ImgUnOpt2, New System.EventArgs()) Else ImgUnOpt1_Click(ImgUnOpt1, New System.EventArgs())
                ' A stored "none" initial shows as an empty box.
                If Trim(UCase(reader("mi"))) <> "NONE" Then Text12.Text = Trim(reader("mi")) Else Text12.Text = ""
                Text4.Text = reader("customerid")
                Text1.Text = reader("FName")
                Text2.Text = reader("Lname")
                ' Only a true flag changes the check images; a false one leaves them as they are.
                If reader("specialssent") Then
                    ImgChk1.Visible = True
                    ImgUnChk1.Visible = False
                End If
                ' The two arrays pair by index: column 0, Address, goes to Text9, and column 8,
                ' Carrier, goes to ComboBox1.
                Dim columns() As String = {"Address", "city", "State", "Zip", "Country", "home", "Cell", "work", "Carrier", "birthdate", "Picture", "Comments", "comment2", "comment3"}
                Dim boxes() As Control = {Text9, Text8, Text13, Text14, Text15, Text3, Text5, Text7, ComboBox1, Text16, Text17, Text6, Text10, Text11}
                For i As Integer = 0 To columns.Length - 1
                    ' A "none" column leaves its box unchanged.
                    If Trim(reader(columns(i))) <> "none" Then boxes(i).Text = reader(columns(i))
                Next
                Combo1.Items.Clear()
                If Trim(reader("Email")) <> "none" Then
                    ' Addresses are stored with ";" after each one, so "a@x;b@y;" splits into two
                    ' addresses and an empty last piece that is skipped.
                    For Each address As String In Split(Trim(reader("Email")), ";")
                        If address <> "" Then Combo1.Items.Add(address)
                    Next
                    If Combo1.Items.Count > 0 Then Combo1.Text = VB6.GetItemString(Combo1, 0)
                End If
                Button20.Visible = False
                Button19.Visible = True
                Button17.Visible = True
                Button21.Visible = True
            End If
            Finally
            LoadingCustomer = False
            reader.Close()
            connection.Close()
            End Try
        End If
        If AutoCompleteSetting Then AutoComplete = True
    End Sub

    ''' <summary>
    ''' Asks for a missing first or last name; False when the user cancels.
    ''' </summary>
    Private Function NamesGiven() As Boolean
        ' Cleared first so a cancel left over from an earlier prompt does not end this one.
        CnclChck = False
        ' Re-asks until a first name is given or the prompt is cancelled; in the business layout
        ' Text1 already holds BUSINESS, so no prompt shows.
        While Trim(Text1.Text) = "" And CnclChck = False
            Text1.Text = inputbox1("Please enter the first name of the customer:", "")
        End While
        While Trim(Text2.Text) = "" And CnclChck = False
            ' The prompt names the field from Label2 less its last character, e.g. "Last Name:"
            ' gives "Last Name".
            Text2.Text = inputbox1("Please enter the " & Microsoft.VisualBasic.Left(Label2.Text, Len(Label2.Text) - 1) & " of the customer:", "")
        End While
        ' The flag is reset before returning so the next prompt starts uncancelled.
        If CnclChck = True Then
            CnclChck = False
            MsgBox("Transaction Canceled!", MsgBoxStyle.Critical, "Transaction Canceled!")
            Return False
        End If
        Return True
    End Function

    ''' <summary>
    ''' The Customer columns from the boxes; a blank box is stored as "none", as elsewhere.
    ''' </summary>
    Private Sub AddCustomerParameters(ByVal command As SQLiteCommand)
        ' Puts ";" after each address, e.g. two items give "a@x;b@y;"; an empty list gives "",
        ' which is stored as "none".
        Dim Email As String = ""
        Dim i As Integer
        For i = 0 To Combo1.Items.Count - 1
            Email = Email & Trim(VB6.GetItemString(Combo1, i)) & ";"
        Next
        ' Text4 is only trimmed, not turned into "none", since it is the key the UPDATE matches
        ' on.
        command.Parameters.AddWithValue("@customerid", Trim(Text4.Text))
        command.Parameters.AddWithValue("@FName", Trim(Text1.Text))
        command.Parameters.AddWithValue("@Lname", Trim(Text2.Text))
        command.Parameters.AddWithValue("@mi", NoneIfBlank(Text12.Text))
        command.Parameters.AddWithValue("@Address", NoneIfBlank(Text9.Text))
        command.Parameters.AddWithValue("@city", NoneIfBlank(Text8.Text))
        command.Parameters.AddWithValue("@State", NoneIfBlank(Text13.Text))
        command.Parameters.AddWithValue("@Zip", NoneIfBlank(Text14.Text))
        command.Parameters.AddWithValue("@Country", NoneIfBlank(Text15.Text))
        command.Parameters.AddWithValue("@home", NoneIfBlank(Text3.Text))
        command.Parameters.AddWithValue("@Cell", NoneIfBlank(Text5.Text))
        command.Parameters.AddWithValue("@Work", NoneIfBlank(Text7.Text))
        command.Parameters.AddWithValue("@Email", NoneIfBlank(Email))
        command.Parameters.AddWithValue("@birthdate", NoneIfBlank(Text16.Text))
        command.Parameters.AddWithValue("@Picture", NoneIfBlank(Text17.Text))
        command.Parameters.AddWithValue("@Comments", NoneIfBlank(Text6.Text))
        command.Parameters.AddWithValue("@comment2", NoneIfBlank(Text10.Text))
        command.Parameters.AddWithValue("@comment3", NoneIfBlank(Text11.Text))
        ' The special-offers flag is stored as whether the ticked image is showing.
        command.Parameters.AddWithValue("@specialssent", ImgChk1.Visible)
        command.Parameters.AddWithValue("@Carrier", NoneIfBlank(ComboBox1.Text))
    End Sub

    ''' <summary>
    ''' Blank or all-space text gives "none" and anything else comes back trimmed, e.g. " Bob "
    ''' gives "Bob".
    ''' </summary>
    Private Function NoneIfBlank(ByVal value As String) As String
        If Trim(value) = "" Then Return "none"
        Return Trim(value)
    End Function

End Class
