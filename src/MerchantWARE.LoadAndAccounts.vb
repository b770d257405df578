Imports System.Management
Imports System.Data.SQLite
Imports System.Data.SqlServerCe
Imports Microsoft.VisualBasic.Compatibility.VB6

Imports System.Security

Partial Public Class MerchantWARE
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Polls for the helper program's output file and handles it once it exists and is no longer
    ''' locked. Until both hold, the tick only advances Ticks1, so a half-written file is never
    ''' read.
    ''' </summary>
    Private Sub Timer2_Tick(sender As System.Object, e As System.EventArgs) Handles Timer2.Tick

        Dim ErrorCode As String

        If (FExists(Application.StartupPath & "\CayGenOutput.txt") = True) And (IsFileInUse(Application.StartupPath & "\CayGenOutput.txt") = False) Then

            ' The timer is stopped before any message box appears. Message boxes pump messages, so
            ' an enabled timer could tick again and read the same file twice.
            Timer2.Enabled = False

            xmlString = ""

            ' Reads the whole file through file number 1. Each line is preceded by a newline, so
            ' xmlString starts with one and keeps line breaks between tags.
            FileOpen(1, Application.StartupPath & "\CayGenOutput.txt", OpenMode.Input)
            Do While Not EOF(1)
                xmlString = xmlString & vbNewLine & LineInput(1)
            Loop
            FileClose(1)

            KillOutputFile()

            ' A non-blank Error element takes precedence. In that case the approval fields are
            ' never read and nothing is logged.
            ErrorCode = GetStringBetween(xmlString, "<Error>", "</Error>")

            If Trim(ErrorCode) <> "" Then 'Error

                ' Only this exact connection text gets the hint about the device address (Text6).
                ' Every other error text is shown as it arrived.
                If Trim(ErrorCode) = "5   Unable to connect to the remote server" Then
                    MsgBox("Could not connect to the device. Check the IP address.", MsgBoxStyle.Critical, "Error")
                Else
                    MsgBox(ErrorCode, MsgBoxStyle.Critical, "Error")
                End If
                Button18.Visible = True
                Button9.Visible = True
                Me.Cursor = Cursors.Default

                ' Calls the close handler directly. It resets the screen and then either returns
                ' to the main form or disposes this one, so nothing after this call may touch the
                ' form.
                Button18_Click(Me.Button18, New System.EventArgs())
                Exit Sub
            Else

                ' This local shadows the Invoice field, so the log row uses Text3 as it reads when
                ' the result arrives.
                Dim Invoice As String = Trim(Text3.Text)

                Status = GetStringBetween(xmlString, "<ApprovalStatus>", "</ApprovalStatus>")
                AuthorizationCode = GetStringBetween(xmlString, "<AuthorizationCode>", "</AuthorizationCode>")
                Dim ReferenceID As String = GetStringBetween(xmlString, "<ReferenceID>", "</ReferenceID>")
                PaymentType = GetStringBetween(xmlString, "<PaymentType>", "</PaymentType>")
                Dim TransactionDate As String = GetStringBetween(xmlString, "<TransactionDate>", "</TransactionDate>")
                AccountNumber = GetStringBetween(xmlString, "<AccountNumber>", "</AccountNumber>")

                ' The comparison is trimmed and case-insensitive. Any other status, including an
                ' empty one when the tag is missing, takes the declined branch.
                If Trim(UCase(Status)) = "APPROVED" Then

                    MsgBox("AuthCode: " & AuthorizationCode & vbNewLine & "ReferenceID: " & ReferenceID, , Status)

                    ' The difference between strAmount and Amount is recorded as a tip item. For
                    ' example, "25.00" and "20.00" add 5. CSng throws if either string is empty or
                    ' not numeric.
                    Form1.AddTipInDataBaseAsItem(Invoice, CSng(strAmount) - CSng(Amount))
                    ' The form is disposed, but this handler keeps running. The approved result is
                    ' therefore still logged below from the fields.
                    Me.Dispose()

                Else

                    MsgBox("Result: " & Status, MsgBoxStyle.Critical, "Declined")

                End If

                ' Must run before the connection and insert are built, because both read
                ' SQLConnectionString and TableString right after this call.
                OpenCCTransactionLog()

                Dim con As New SQLiteConnection(SQLConnectionString)
                Dim sql As New SQLiteCommand(SqlCommandString, con)

                Try
                con.Open()

                ' Both approved and declined results are logged. The reference ID goes into the
                ' ErrorCode column with a "Token: " prefix, and the status goes into ErrorMessage.
                sql = New SQLiteCommand("INSERT INTO " & TableString & " (DT, Integration, MerchantID, UserID, Amount, Invoice, Employee, Last4Digits, Approval, TransactionType, ErrorCode, ErrorMessage) VALUES (@DT, @Integration, @MerchantID, @UserID, @Amount, @Invoice, @Employee, @Last4Digits, @Approval, @TransactionType, @ErrorCode, @ErrorMessage)", con)

                sql.Parameters.AddWithValue("@DT", Date.Now)
                sql.Parameters.AddWithValue("@Integration", "MerchantWare")
                sql.Parameters.AddWithValue("@MerchantID", MerchantID)
                sql.Parameters.AddWithValue("@UserID", UserID)
                sql.Parameters.AddWithValue("@Amount", strAmount)
                sql.Parameters.AddWithValue("@Invoice", Invoice)
                sql.Parameters.AddWithValue("@Approval", "AuthCode:" & AuthorizationCode)
                sql.Parameters.AddWithValue("@Employee", Trim(salesperson))
                sql.Parameters.AddWithValue("@Last4Digits", AccountNumber)
                sql.Parameters.AddWithValue("@TransactionType", "POST-AUTHORIZATION")
                sql.Parameters.AddWithValue("@ErrorCode", "Token: " & ReferenceID)
                sql.Parameters.AddWithValue("@ErrorMessage", Status)
                sql.ExecuteNonQuery()

                con.Close()
                Finally
                    sql.Dispose()
                    con.Dispose()
                End Try

                If Not Me.IsDisposed Then
                    Button18.Visible = True
                    Button9.Visible = True
                    Me.Cursor = Cursors.Default
                End If

            End If

        Else
            ' After more than 35 ticks without a file, the buttons and cursor come back. The timer
            ' stays enabled, so a late file is still picked up.
            If Ticks1 > 35 Then

                Button18.Visible = True
                Button9.Visible = True
                Me.Cursor = Cursors.Default

            End If

        End If

        Ticks1 = Ticks1 + 1

    End Sub

    ''' <summary>
    ''' Nudges the button down and back as click feedback, then disposes this form and opens
    ''' ChangeProcessor modally.
    ''' </summary>
    Private Sub Button17_Click(sender As System.Object, e As System.EventArgs) Handles Button17.Click
        Button17.Top = Button17.Top + 1
        Pause(0.04)
        Button17.Top = Button17.Top - 1
        Me.Dispose()
        ChangeProcessor.ShowDialog()
        Exit Sub
    End Sub

    ''' <summary>
    ''' Resets the screen to its collapsed entry layout and clears all inputs and the cached UserID
    ''' and XML.
    ''' </summary>
    Private Sub Button18_Click(sender As System.Object, e As System.EventArgs) Handles Button18.Click

        Button18.Top = Button18.Top + 1
        Pause(0.04)
        Button18.Top = Button18.Top - 1

        '' Close  '''
        Timer1.Enabled = False

        Me.Height = 207
        CenterForm(Me)
        wb.Location = New Point(22, 237)
        wb.Visible = False
        Frame1.Visible = True

        Me.Combo1.Text = ""
        Me.TextBox1.Text = ""
        Me.TextBox2.Text = ""
        Me.TextBox3.Text = ""
        Me.Text6.Text = ""
        Me.Text3.Text = ""
        Me.TextAmount.Text = ""
        UserID = ""
        xmlString = ""

        ' The visibility of Button19 decides the exit path. When it is visible, every other form
        ' is closed, the multi-payment amounts are cleared and the main form comes back. Otherwise
        ' only this form is disposed.
        If Me.Button19.Visible = True Then
            CloseAllFormsBut1()
            MultiPayAmnts = ""
            Form1.Show()
            Form1.Activate()
        Else
            Me.Dispose()
        End If

    End Sub


    ''' <summary>
    ''' Fires for every page the embedded browser loads, but acts only on the processed-result page.
    ''' The inputs are captured first so the log row reflects what was charged.
    ''' </summary>
    Private Sub wb_DocumentCompleted(sender As Object, e As WebBrowserDocumentCompletedEventArgs) Handles wb.DocumentCompleted

        MerchantID = Trim(Me.TextBox1.Text)
        UserID = Trim(Me.Combo1.Text)
        Amount = Trim(Me.TextAmount.Text)
        Invoice = Trim(Me.Text3.Text)

        resultURL = wb.Url.ToString

        If resultURL.StartsWith("https://ps1.merchantware.net/TransPortWeb/Processed.aspx?") = True Then

            ' The query string is split on "&" and read by position: item 0 gives the result, 1
            ' the reference, 2 the authorization code and 4 the card number. Item 0 still carries
            ' the page address, but URLParse keeps only the text after the first "=", so
            ' "...aspx?a=APPROVED" yields "APPROVED".
            Dim Array As System.Array = resultURL.Split(New Char() {"&"c})
            URLParse(Array(0), lblResult)
            URLParse(Array(1), lblRefID)
            URLParse(Array(2), lblAuthCode)
            lblResultURL.Text = resultURL

            Me.Height = 207
            CenterForm(Me)
            wb.Location = New Point(22, 237)
            wb.Visible = False
            Frame1.Visible = True

            If Trim(UCase(lblResult.Text)) = "APPROVED" Then

                URLParse(Array(4), lblLast4Digits)

                ' Overwrites the parsed value with its last four characters. For example,
                ' "x=000000001234" becomes "1234".
                lblLast4Digits.Text = Strings.Right(Split(Trim(Array(4)), "=")(1), 4)

                MsgBox("Authorization Code: " & lblAuthCode.Text & vbNewLine & "Reference Number: " & lblRefID.Text, , lblResult.Text)

                ' payment is shared with the sale. A single payment is replaced outright, and then
                ' the sale continues in CustomerInfo.
                If Strings.Left(payment, 8) <> "Multiple" Then

                    payment = "CC:****" & lblLast4Digits.Text & " AuthCode:" & lblAuthCode.Text & " RefNum:" & lblRefID.Text
                    Me.Dispose()
                    CustomerInfo()

                Else

                    ' "Multiple: " is ten characters, so Mid from position 11 keeps the earlier
                    ' card entries without the prefix. The new card goes in front. For example,
                    ' "Multiple: CC:1111 AuthCode:A " becomes "Multiple: CC:2222 AuthCode:B
                    ' CC:1111 AuthCode:A ".
                    If Len(payment) > 11 Then

                        payment = "Multiple: CC:" & lblLast4Digits.Text & " AuthCode:" & lblAuthCode.Text & " " & Mid(payment, 11, Len(payment) - 10)

                    Else

                        payment = "Multiple: CC:" & lblLast4Digits.Text & " AuthCode:" & lblAuthCode.Text & " "

                    End If

                    ' Clears the first portion flag that is still set, in the same order Load uses
                    ' to pick the amount. chargeit then carries on with the remaining portions.
                    If charge1 Then

                        charge1 = False

                    ElseIf charge2 Then

                        charge2 = False

                    Else

                        charge3 = False

                    End If

                    Me.Dispose()
                    chargeit()

                End If

            Else

                ' Non-approved results are only reported here. They are still logged below with
                ' whatever card digits the label holds.
                MsgBox("Result Code: " & lblResult.Text, MsgBoxStyle.Critical, "Error")

            End If

            OpenCCTransactionLog()

            Dim con As New SQLiteConnection(SQLConnectionString)
            Dim sql As New SQLiteCommand(SqlCommandString, con)

            con.Open()

            ' Unlike the helper-program log row, this insert sets no TransactionType. The
            ' reference number goes into ErrorCode with a "RefNum:" prefix.
            sql = New SQLiteCommand("INSERT INTO " & TableString & " (DT, Integration, MerchantID, UserID, Amount, Invoice, Employee, Last4Digits, Approval, ErrorCode, ErrorMessage) VALUES (@DT, @Integration, @MerchantID, @UserID, @Amount, @Invoice, @Employee, @Last4Digits, @Approval, @ErrorCode, @ErrorMessage)", con)

            sql.Parameters.AddWithValue("@DT", Date.Now)
            sql.Parameters.AddWithValue("@Integration", "MerchantWare")
            sql.Parameters.AddWithValue("@MerchantID", MerchantID)
            sql.Parameters.AddWithValue("@UserID", UserID)
            sql.Parameters.AddWithValue("@Amount", Amount)
            sql.Parameters.AddWithValue("@Invoice", Invoice)
            sql.Parameters.AddWithValue("@Employee", Trim(salesperson))
            sql.Parameters.AddWithValue("@Last4Digits", lblLast4Digits.Text)
            sql.Parameters.AddWithValue("@Approval", "AuthCode:" & lblAuthCode.Text)
            sql.Parameters.AddWithValue("@ErrorCode", "RefNum:" & lblRefID.Text)
            sql.Parameters.AddWithValue("@ErrorMessage", lblResult.Text)
            sql.ExecuteNonQuery()

            con.Close()

        End If

    End Sub

    ''' <summary>
    ''' Puts the text after the first "=" of a name=value pair into the label. A pair without "="
    ''' raises an index error, and a value containing another "=" is cut at it.
    ''' </summary>
    Private Sub URLParse(ByVal temp As String, label As Label)

        Dim Array As System.Array = temp.Split(New Char() {"="c})
        Dim temp2 As String = Array(1)
        label.Text = temp2
        Exit Sub

    End Sub

    Private Sub MerchantWARE_Load(sender As System.Object, e As System.EventArgs) Handles MyBase.Load

        UserID = ""
        AmountApproved = 0
        xmlString = ""

        ' Clears the shared PreAuthorization flag so this screen always starts as a plain sale.
        PreAuthorization = False

        Me.Height = 207
        CenterForm(Me)

        ' A caller may fill Combo1 and the other boxes before showing the form. Those values are
        ' saved here because the account loading below overwrites the boxes, and they are put back
        ' near the end.
        If Trim(Combo1.Text) <> "" Then

            UserID = Combo1.Text
            Invoice = Text3.Text

            ' Strips the "Token:" prefix so only the token value is kept.
            Token = Replace(txtRefNum.Text, "Token:", "")
            Amount = TextAmount.Text

        End If

        ' Must come before the query. It sets the connection and the command that lists the stored
        ' merchant accounts.
        OpenMerchantWare()

        Dim con As New SQLiteConnection(SQLConnectionString)
        Dim sql As New SQLiteCommand(SqlCommandString, con)

        con.Open()

        Dim sqlredr As SQLiteDataReader = sql.ExecuteReader

        Combo1.BeginUpdate()
        Combo1.Items.Clear()
        Combo1.Text = ""
        Combo1.Focus()

        While (sqlredr.Read() = True)

            ' Only the first row fills the detail fields, because Combo1.Text is blank until then.
            ' Every row is still added to the list.
            If Trim(Combo1.Text) = "" Then
                Combo1.Text = Trim(sqlredr("accountname").ToString)
                TextBox1.Text = Trim(sqlredr("SiteID").ToString)
                TextBox2.Text = Trim(sqlredr("Key1").ToString)
                Text6.Text = sqlredr("IPAddress").ToString
                ' "none" is what the save handler stores for a blank terminal ID, so it is treated
                ' as empty here.
                If (sqlredr("TerminalID").ToString <> "") And (sqlredr("TerminalID").ToString <> "none") Then
                    TextBox3.Text = sqlredr("TerminalID").ToString
                End If
                ' Flags are saved as 0 or 1, and CBool turns "0" or "1" (or "True"/"False") into
                ' the check state. An empty value would throw.
                If Not CBool(sqlredr("Genius").ToString) Then
                    CheckBox2.Checked = False
                Else
                    CheckBox2.Checked = True
                End If

                If Not CBool(sqlredr("ForcedDuplicates").ToString) Then
                    CheckBox1.Checked = False
                Else
                    CheckBox1.Checked = True
                End If
            End If

            Combo1.Items.Add(Trim(sqlredr("accountname").ToString))
        End While

        Combo1.EndUpdate()

        sqlredr.Close()
        con.Close()

        ' On a sale, the amount comes from the current split portion of a multiple payment or from
        ' the main form's total, and the invoice is taken from invoiceid.
        If Module1.Refund = False Then

            If salesperson = "" Then salesperson = "none"

            If Strings.Left(payment, 8) = "Multiple" Then

                If charge1 = True Then
                    Me.TextAmount.Text = Form50Text1
                ElseIf charge2 = True Then
                    Me.TextAmount.Text = Form50Text2
                Else
                    Me.TextAmount.Text = Form50Text3
                End If

            Else

                amtcol = Form1.Text5.Text
                Me.TextAmount.Text = FormatNumber(amtcol, Decimals1)

            End If

            Me.Text3.Text = invoiceid

        End If

        ' Refund is reset so the refund path applies only to the load that saw it set.
        Refund = False

        ' Restores the caller-supplied values saved above, which override the defaults just
        ' loaded.
        If UserID <> "" Then
            Me.Combo1.Text = UserID
            Me.Text3.Text = Invoice
            Me.txtRefNum.Text = Token
            Me.TextAmount.Text = Amount
        End If

        ' When the helper program is absent, a notice and link are shown and Timer7 is restarted
        ' with a 500 ms interval.
        If FExists(Application.StartupPath & "\CayGen.exe") = False Then

            Label3.Visible = True
            LinkLabel1.Visible = True

            Timer7.Enabled = False
            Timer7.Interval = 500
            Timer7.Enabled = True

        End If

        Me.Text3.Focus()

    End Sub

    ''' <summary>
    ''' Saves a new merchant account. It requires a name, SiteID and key, and refuses a name already
    ''' stored (compared trimmed and case-insensitive).
    ''' </summary>
    Private Sub Button1_Click(sender As System.Object, e As System.EventArgs) Handles Button1.Click

        Dim accountFound As Boolean

        If (Trim(Me.TextBox1.Text) <> "") And (Trim(Me.TextBox2.Text) <> "") And (Trim(Me.Combo1.Text) <> "") Then

            OpenMerchantWare()

            Dim con As New SQLiteConnection(SQLConnectionString)
            Dim sql As New SQLiteCommand(SqlCommandString, con)

            con.Open()

            Dim sqlredr As SQLiteDataReader = sql.ExecuteReader

            While (sqlredr.Read() = True)

                If Trim(UCase(Combo1.Text)) = Trim(UCase(sqlredr("accountname").ToString)) Then
                    accountFound = True
                End If

            End While
            sqlredr.Close()

            If accountFound = False Then

                Dim i, v As Integer
                ' The check boxes are stored as 0 or 1 integers, matching what the load code
                ' passes to CBool.
                If Me.CheckBox1.Checked = False Then
                    i = 0
                Else
                    i = 1
                End If
                If Me.CheckBox2.Checked = False Then
                    v = 0
                Else
                    v = 1
                End If

                Dim s As String
                ' Blank device address and terminal ID are stored as "none" rather than empty.
                If Trim(Me.Text6.Text) = "" Then
                    s = "none"
                Else
                    s = Trim(Me.Text6.Text)
                End If

                Dim z As String
                If Trim(Me.TextBox3.Text) = "" Then
                    z = "none"
                Else
                    z = Trim(Me.TextBox3.Text)
                End If

                sql = New SQLiteCommand("INSERT INTO " & TableString & " (accountname,SiteID,Key1,ForcedDuplicates,Genius,IPAddress,TerminalID) VALUES (@accountname, @SiteID, @Key1, @ForcedDuplicates, @Genius, @IPAddress, @TerminalID)", con)

                sql.Parameters.AddWithValue("@accountname", Trim(Combo1.Text))
                sql.Parameters.AddWithValue("@SiteID", Trim(Me.TextBox1.Text))
                sql.Parameters.AddWithValue("@Key1", Trim(Me.TextBox2.Text))
                sql.Parameters.AddWithValue("@ForcedDuplicates", i)
                sql.Parameters.AddWithValue("@Genius", v)
                sql.Parameters.AddWithValue("@IPAddress", s)
                sql.Parameters.AddWithValue("@TerminalID", z)

                sql.ExecuteNonQuery()

                MsgBox("Operation Completed!", MsgBoxStyle.Information, "Done")

                Me.Combo1.Items.Add(Trim(Combo1.Text))

            Else

                ' Existing accounts are never updated. Changing one means removing it and adding
                ' it again.
                MsgBox("This Account Name is already saved!" & vbNewLine & "If you need to change its SiteID or Key," & vbNewLine & "simply remove it and add it again with a correct SiteID or Key.", MsgBoxStyle.Information, "Already Exists")

            End If

            sqlredr.Close()
            con.Close()

        Else

            MsgBox("Please enter an AccountName, SiteID and a Key first!", MsgBoxStyle.Critical, "Error")

        End If

    End Sub

    Private Sub Button2_Click(sender As System.Object, e As System.EventArgs) Handles Button2.Click

        Me.CheckBox1.Checked = False
        Me.CheckBox2.Checked = False
        Me.Combo1.Text = ""
        Me.TextBox1.Text = ""
        Me.TextBox2.Text = ""
        Me.Text6.Text = ""
        Me.TextBox3.Text = ""

    End Sub

    ''' <summary>
    ''' Deletes stored rows whose name, SiteID and key all match the boxes; when a row was deleted,
    ''' drops the name from the list.
    ''' </summary>
    Private Sub Command18_Click(sender As System.Object, e As System.EventArgs) Handles Command18.Click

        OpenMerchantWare()

        Dim myConnection As New SQLite.SQLiteConnection(SQLConnectionString)
        Dim myCommand As SQLite.SQLiteCommand = New SQLite.SQLiteCommand(SqlCommandString, myConnection)

        myConnection.Open()

        Dim sql As SQLiteCommand = New SQLiteCommand("DELETE FROM " & TableString & " WHERE accountname = @accountname And SiteID = @SiteID And Key1 = @Key1", myConnection)

        sql.Parameters.AddWithValue("@accountname", Trim(Combo1.Text))
        sql.Parameters.AddWithValue("@SiteID", Trim(Me.TextBox1.Text))
        sql.Parameters.AddWithValue("@Key1", Trim(Me.TextBox2.Text))
        Dim Deleted As Integer = sql.ExecuteNonQuery()

        myConnection.Close()

        If Deleted > 0 And Trim(Combo1.Text) <> "" Then

            Dim Num2 As Integer

            For Num2 = 0 To Combo1.Items.Count - 1
                ' The match is exact and case-sensitive here, unlike the lookup handlers. Setting
                ' Num2 to Count stops the loop after the first removal, so indexes are not walked
                ' past a shrunken list.
                If Support.GetItemString(Combo1, Num2) = Combo1.Text Then
                    Combo1.Items.RemoveAt(Num2)
                    Num2 = Combo1.Items.Count
                End If
            Next

            Combo1.Text = ""

        End If

        Me.TextBox1.Text = ""
        Me.TextBox2.Text = ""

    End Sub

    ''' <summary>
    ''' On every selection change, all stored accounts are re-read and the details are filled from
    ''' the one whose name matches, trimmed and case-insensitive.
    ''' </summary>
    Private Sub Combo1_SelectedValueChanged(sender As Object, e As System.EventArgs) Handles Combo1.SelectedValueChanged

        OpenMerchantWare()

        Dim myConnection As New SQLite.SQLiteConnection(SQLConnectionString)
        Dim myCommand As SQLite.SQLiteCommand = New SQLite.SQLiteCommand(SqlCommandString, myConnection)

        myConnection.Open()

        Dim myReaderC As SQLite.SQLiteDataReader = myCommand.ExecuteReader

        While myReaderC.Read() = True

            If Trim(UCase(Combo1.Text)) = Trim(UCase(myReaderC("accountname").ToString)) Then
                Me.TextBox1.Text = myReaderC("SiteID").ToString
                Me.TextBox2.Text = myReaderC("Key1").ToString
                Me.Text6.Text = myReaderC("IPAddress").ToString
                ' The terminal ID box is only overwritten when a real value is stored. A stored
                ' "none" leaves the box unchanged.
                If (myReaderC("TerminalID").ToString <> "") And (myReaderC("TerminalID").ToString <> "none") Then
                    Me.TextBox3.Text = myReaderC("TerminalID").ToString
                End If
                If Not CBool(myReaderC("Genius").ToString) Then
                    CheckBox2.Checked = False
                Else
                    CheckBox2.Checked = True
                End If

                If Not CBool(myReaderC("ForcedDuplicates").ToString) Then
                    CheckBox1.Checked = False
                Else
                    CheckBox1.Checked = True
                End If
            End If

        End While

        myReaderC.Close()
        myConnection.Close()

        Me.TextAmount.Focus()

    End Sub

End Class
