Imports System.Data.SQLite
Imports System.Drawing.Printing
Imports Microsoft.VisualBasic.Compatibility

''' <summary>
''' Runs card and gift card payments by starting an external payment terminal program with
''' command-line switches, then reading the result file it writes. Each transaction button copies
''' the account, amount, invoice and clerk into the string fields, records SaleType, deletes any old
''' result file, starts the program and restarts Timer1. Timer1 polls every half second until the
''' file exists and is free, then parses it according to SaleType. It applies tips or partial
''' approvals, hands control back to the invoice flow, prints a failed-chip receipt when needed and
''' writes one log row. Saved merchant accounts are read from and written to a SQLite table.
''' </summary>
Friend Class XCHARGE
    Inherits System.Windows.Forms.Form
    ''' <summary>
    ''' String fields captured when a transaction starts and read later by Timer1_Tick, so the log
    ''' records what was sent even after the boxes change or the form is disposed. SaleType must
    ''' equal one of the exact strings Timer1_Tick tests, for example "Gift Card VOID" in that case,
    ''' or no branch parses the result. OldAmount is set only by the post-authorization button.
    ''' </summary>
    Dim SaleType, InputData, MerchantID, UserID, Amount, OldAmount, Invoice, Employee, RefNum As String
    ''' <summary>
    ''' Time of the last accepted transaction click. Every transaction button shares it, so a click
    ''' on any of them within 0.5 s of the previous accepted click is ignored. Starting at
    ''' DateTime.MinValue lets the first click through.
    ''' </summary>
    Private m_LastAcceptedClick As DateTime = DateTime.MinValue
    Private Sub XCHARGE_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load
        Dim SQLConn As SQLiteConnection
        Dim SQLCmd As SQLiteCommand
        Dim ReadSQL As SQLiteDataReader

        ' UserID is cleared first so the test at the end of this handler restores only values
        ' captured just below.
        UserID = ""
        ' PreAuthorization is reset on every load; within this class only the pre-authorization
        ' button sets it True.
        PreAuthorization = False
        CenterForm(Me)
        ' If the caller filled Combo1 before the form loaded, its account, invoice, reference
        ' number and amount are saved here. The reload below clears Combo1 and overwrites those
        ' boxes, and the saved values are written back at the end.
        If Trim(Combo1.Text) <> "" Then
            UserID = Combo1.Text
            Invoice = Text3.Text
            RefNum = txtRefNum.Text
            Amount = TextAmount.Text
        End If
        ' OpenXCharge is called before the connection and command are built from
        ' SQLConnectionString and SqlCommandString; every account handler in this class keeps that
        ' order.
        OpenXCharge()
        SQLConn = New SQLiteConnection(SQLConnectionString)
        SQLCmd = New SQLiteCommand(SqlCommandString, SQLConn)

        SQLConn.Open()
        ReadSQL = SQLCmd.ExecuteReader()

        ' BeginUpdate and EndUpdate bracket the list rebuild so the drop-down is redrawn once
        ' rather than once per added row.
        Combo1.BeginUpdate()

        Combo1.Items.Clear()
        Combo1.Text = ""
        Combo1.Focus()
        ' Each stored account row adds its trimmed UserID to the drop-down, and the path, password
        ' and merchant ID boxes are filled from rows read while Combo1 has no text.
        Do While ReadSQL.Read() = True
            If Trim(Combo1.Text) = "" Then
                Text1.Text = ReadSQL.Item("xcpath").ToString
                Combo1.Items.Add(ReadSQL.Item("UserID").ToString)
                TextBox1.Text = ReadSQL.Item("password").ToString
                TextBox2.Text = ReadSQL.Item("merchantID").ToString
            End If
            Combo1.Items.Add(Trim(ReadSQL.Item("UserID").ToString))
        Loop

        Combo1.EndUpdate()
        ' The reader is closed before its connection, and both are closed before the form's boxes
        ' are set from other sources below.
        ReadSQL.Close()
        SQLConn.Close()

        ' With at least one saved account the first list entry becomes the shown account; with
        ' none the box shows "none".
        If Combo1.Items.Count > 0 Then
            Combo1.Text = VB6.GetItemString(Combo1, 0)
        Else
            Combo1.Text = "none"
        End If
        ' For a sale (Refund False) the clerk and amount are prefilled. An empty salesperson is
        ' stored back as "none", so the clerk box, and with it the /CLERK switch, is never blank.
        If Not Refund Then
            If salesperson = "" Then
                salesperson = "none"
            End If
            Text2.Text = salesperson
            ' For a split payment the amount comes from the first set flag among charge1, charge2
            ' and charge3, in that order. Timer1_Tick clears the flags in the same order after
            ' each approval, so the part chosen here is the part whose flag is cleared.
            If Strings.Left(payment, 8) = "Multiple" Then
                If charge1 Then
                    TextAmount.Text = Form50Text1
                ElseIf charge2 Then
                    TextAmount.Text = Form50Text2
                Else
                    TextAmount.Text = Form50Text3
                End If
            Else
                ' For a single payment the invoice total in Form1.Text5 is converted with CSng and
                ' formatted to Decimals1 places. Any grouping commas FormatNumber adds are then
                ' stripped by TextAmount_TextChanged; for example 1234.5 with two places can
                ' become "1,234.50" and then "1234.50".
                amtcol = CSng(Form1.Text5.Text)
                TextAmount.Text = FormatNumber(amtcol, Decimals1)
            End If
            Text3.Text = invoiceid
        End If
        ' Refund is cleared on every load, so a caller has to set it again before each opening
        ' that should skip the sale defaults.
        Refund = False
        ' Writes back the values captured at the top, overriding the defaults just filled in.
        If UserID <> "" Then
            Combo1.Text = UserID
            Text3.Text = Invoice
            txtRefNum.Text = RefNum
            TextAmount.Text = Amount
        End If
        ' Focus ends on the amount box whichever path was taken above.
        TextAmount.Focus()
    End Sub
    ''' <summary>
    ''' Cancel clears every box and UserID, then either returns to Form1 after closing other forms
    ''' or disposes this form. Timer1_Tick also calls this handler after a partial approval, before
    ''' disposing the form itself.
    ''' </summary>
    Private Sub Button22_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button22.Click
        ' Shifts the button down one pixel for 0.04 s to show a press. Every button handler that
        ' starts a transaction opens with the same step.
        Button22.Top = Button22.Top + 1
        Pause(0.04)
        Button22.Top = Button22.Top - 1
        Combo1.Text = ""
        TextBox1.Text = ""
        TextBox2.Text = ""
        TextAmount.Text = ""
        Text3.Text = ""
        Text2.Text = ""
        Text1.Text = ""
        UserID = ""
        ' The path depends only on Button17's visibility, which nothing in this class changes.
        ' MultiPayAmnts is emptied only on the return-to-Form1 path.
        If Button17.Visible = True Then
            CloseAllFormsBut1()
            MultiPayAmnts = ""
            Form1.Show()
            Form1.Activate()
        Else
            Me.Dispose()
        End If
        ' Timer1 is stopped last, so a result file written after cancelling is never read or
        ' logged.
        Timer1.Enabled = False
    End Sub
    ''' <summary>
    ''' Disposes this screen before showing ChangeProcessor as a modal dialog, so the processor
    ''' choice opens without this form behind it.
    ''' </summary>
    Private Sub Button21_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button21.Click
        Button21.Top = Button21.Top + 1
        Pause(0.04)
        Button21.Top = Button21.Top - 1
        Me.Dispose()
        ChangeProcessor.ShowDialog()
    End Sub
    ''' <summary>
    ''' Starts a card return with the RETURN type. Amount, merchant ID, receipt (the invoice) and
    ''' clerk are each followed by their LOCK switch, and the result is sent to XCResultFile.txt in
    ''' the application folder. The other transaction buttons follow the same steps and differ only
    ''' in SaleType and switches.
    ''' </summary>
    Private Sub Button19_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button19.Click
        ' Compare the time of the current click to the previously accepted click
        If (DateTime.UtcNow - m_LastAcceptedClick >= TimeSpan.FromSeconds(0.5)) Then
            Button19.Top = Button19.Top + 1
            Pause(0.04)
            Button19.Top = Button19.Top - 1

            ' SaleType selects the Timer1_Tick branch that parses and logs this result.
            SaleType = "Credit Refund"
            ' These snapshots are what Timer1_Tick logs; the command line below reads the boxes
            ' again directly.
            MerchantID = Trim(TextBox2.Text)
            UserID = Trim(Combo1.Text)
            Amount = Trim(TextAmount.Text)
            Invoice = Trim(Text3.Text)
            Employee = Trim(Text2.Text)

            Dim TestX As String = Trim(Text1.Text) ' X-Charge Path (Less the Result File option)
            ' With a program path that does not exist nothing is started, the old result file is
            ' left alone and Timer1 is not touched.
            If FExists(TestX) = True Then
                ' Contains the full path
                Dim TestY As String = Application.StartupPath & "\XCResultFile.txt"
                ' Deleting any earlier result first means Timer1_Tick can only find the file this
                ' launch writes; otherwise the first tick would parse a previous transaction's
                ' result.
                If FExists(TestY) = True Then
                    Kill(Application.StartupPath & "\XCResultFile.txt")
                End If
                Dim RetVal As Object, XCData As String
                ' Values follow their switches unquoted and space-separated, and the password box
                ' is sent as /PASSWORD. The /RESULTFILE path must match the one Timer1_Tick opens.
                XCData = "/TRANSACTIONTYPE:RETURN /LOCKTRANTYPE /AMOUNT:" & Trim(TextAmount.Text) & " /LOCKAMOUNT /MID:" & Trim(TextBox2.Text) & " /LOCKMID /RECEIPT:" & Trim(Text3.Text) & " /LOCKRECEIPT /CLERK:" & Trim(Text2.Text) & " /LOCKCLERK /RESULTFILE:" & Application.StartupPath & "\XCResultFile.txt" & " /AUTOCLOSE /SMALLWINDOW /STAYONTOP " & "/USERID:" & Trim(Combo1.Text) & " /PASSWORD:" & Trim(TextBox1.Text)
                ' Shell returns as soon as the program has started, without waiting for it to
                ' finish, which is why the result is polled by Timer1 instead of read here. RetVal
                ' is not used.
                RetVal = Shell(Trim(Text1.Text) & " " & XCData, vbNormalFocus)
                ' Disabling and then enabling restarts the 500 ms countdown even if an earlier
                ' transaction left the timer running.
                Timer1.Enabled = False
                Timer1.Interval = 500
                Timer1.Enabled = True
            Else
                MsgBox(Trim(Text1.Text) & " is not a valid path or file name!", , "Error:")
            End If
            ' Update the time of the last accepted click
            m_LastAcceptedClick = DateTime.UtcNow
        End If
    End Sub
    ''' <summary>
    ''' Debit purchase launch (DEBITPURCHASE). Its result goes through the Debit Sale branch, which
    ''' handles tips, partial approvals and declined chip receipts the same way as a credit sale.
    ''' </summary>
    Private Sub Button18_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button18.Click
        ' Compare the time of the current click to the previously accepted click
        If (DateTime.UtcNow - m_LastAcceptedClick >= TimeSpan.FromSeconds(0.5)) Then
            Button18.Top = Button18.Top + 1
            Pause(0.04)
            Button18.Top = Button18.Top - 1

            SaleType = "Debit Sale"
            MerchantID = Trim(TextBox2.Text)
            UserID = Trim(Combo1.Text)
            Amount = Trim(TextAmount.Text)
            Invoice = Trim(Text3.Text)
            Employee = Trim(Text2.Text)

            Dim TestX As String = Trim(Text1.Text) ' X-Charge Path (Less the Result File option)
            If FExists(TestX) = True Then
                ' Contains the full path
                Dim TestY As String = Application.StartupPath & "\XCResultFile.txt"
                If FExists(TestY) = True Then
                    Kill(Application.StartupPath & "\XCResultFile.txt")
                End If
                Dim RetVal As Object, XCData As String
                XCData = "/TRANSACTIONTYPE:DEBITPURCHASE /LOCKTRANTYPE /AMOUNT:" & Trim(TextAmount.Text) & " /LOCKAMOUNT /MID:" & Trim(TextBox2.Text) & " /LOCKMID /RECEIPT:" & Trim(Text3.Text) & " /LOCKRECEIPT /CLERK:" & Trim(Text2.Text) & " /LOCKCLERK /RESULTFILE:" & Application.StartupPath & "\XCResultFile.txt" & " /AUTOCLOSE /SMALLWINDOW /STAYONTOP " & "/USERID:" & Trim(Combo1.Text) & " /PASSWORD:" & Trim(TextBox1.Text)
                RetVal = Shell(Trim(Text1.Text) & " " & XCData, vbNormalFocus)
                Timer1.Enabled = False
                Timer1.Interval = 500
                Timer1.Enabled = True
            Else
                MsgBox(Trim(Text1.Text) & " is not a valid path or file name!", , "Error:")
            End If
            ' Update the time of the last accepted click
            m_LastAcceptedClick = DateTime.UtcNow
        End If
    End Sub
    ''' <summary>
    ''' Debit return launch (DEBITRETURN). The Debit Refund branch logs it with the fixed type
    ''' "Debit Refund/Void".
    ''' </summary>
    Private Sub Button20_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button20.Click
        ' Compare the time of the current click to the previously accepted click
        If (DateTime.UtcNow - m_LastAcceptedClick >= TimeSpan.FromSeconds(0.5)) Then
            Button20.Top = Button20.Top + 1
            Pause(0.04)
            Button20.Top = Button20.Top - 1

            SaleType = "Debit Refund"
            MerchantID = Trim(TextBox2.Text)
            UserID = Trim(Combo1.Text)
            Amount = Trim(TextAmount.Text)
            Invoice = Trim(Text3.Text)
            Employee = Trim(Text2.Text)

            Dim TestX As String = Trim(Text1.Text) ' X-Charge Path (Less the Result File option)
            If FExists(TestX) = True Then
                ' Contains the full path
                Dim TestY As String = Application.StartupPath & "\XCResultFile.txt"
                If FExists(TestY) = True Then
                    Kill(Application.StartupPath & "\XCResultFile.txt")
                End If
                Dim RetVal As Object, XCData As String
                XCData = "/TRANSACTIONTYPE:DEBITRETURN /LOCKTRANTYPE /AMOUNT:" & Trim(TextAmount.Text) & " /LOCKAMOUNT /MID:" & Trim(TextBox2.Text) & " /LOCKMID /RECEIPT:" & Trim(Text3.Text) & " /LOCKRECEIPT /CLERK:" & Trim(Text2.Text) & " /LOCKCLERK /RESULTFILE:" & Application.StartupPath & "\XCResultFile.txt" & " /AUTOCLOSE /SMALLWINDOW /STAYONTOP " & "/USERID:" & Trim(Combo1.Text) & " /PASSWORD:" & Trim(TextBox1.Text)
                RetVal = Shell(Trim(Text1.Text) & " " & XCData, vbNormalFocus)
                Timer1.Enabled = False
                Timer1.Interval = 500
                Timer1.Enabled = True
            Else
                MsgBox(Trim(Text1.Text) & " is not a valid path or file name!", , "Error:")
            End If
            ' Update the time of the last accepted click
            m_LastAcceptedClick = DateTime.UtcNow
        End If
    End Sub
    ''' <summary>
    ''' Credit purchase launch (PURCHASE). On approval Timer1_Tick passes control to CustomerInfo or
    ''' chargeit, depending on whether payment starts with "Multiple".
    ''' </summary>
    Private Sub Button17_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button17.Click
        ' Compare the time of the current click to the previously accepted click
        If (DateTime.UtcNow - m_LastAcceptedClick >= TimeSpan.FromSeconds(0.5)) Then
            Button17.Top = Button17.Top + 1
            Pause(0.04)
            Button17.Top = Button17.Top - 1


            SaleType = "Credit Sale"
            MerchantID = Trim(TextBox2.Text)
            UserID = Trim(Combo1.Text)
            Amount = Trim(TextAmount.Text)
            Invoice = Trim(Text3.Text)
            Employee = Trim(Text2.Text)


            Dim TestX As String = Trim(Text1.Text) ' X-Charge Path (Less the Result File option)
            If FExists(TestX) = True Then
                ' Contains the full path
                Dim TestY As String = Application.StartupPath & "\XCResultFile.txt"
                If FExists(TestY) = True Then
                    Kill(Application.StartupPath & "\XCResultFile.txt")
                End If
                Dim RetVal As Object, XCData As String
                XCData = "/TRANSACTIONTYPE:PURCHASE /LOCKTRANTYPE /AMOUNT:" & Trim(TextAmount.Text) & " /LOCKAMOUNT /MID:" & Trim(TextBox2.Text) & " /LOCKMID /RECEIPT:" & Trim(Text3.Text) & " /LOCKRECEIPT /CLERK:" & Trim(Text2.Text) & " /LOCKCLERK /RESULTFILE:" & Application.StartupPath & "\XCResultFile.txt" & " /AUTOCLOSE /SMALLWINDOW /STAYONTOP " & "/USERID:" & Trim(Combo1.Text) & " /PASSWORD:" & Trim(TextBox1.Text)
                RetVal = Shell(Trim(Text1.Text) & " " & XCData, vbNormalFocus)
                Timer1.Enabled = False
                Timer1.Interval = 500
                Timer1.Enabled = True
            Else
                MsgBox(Trim(Text1.Text) & " is not a valid path or file name!", , "Error:")
            End If
            ' Update the time of the last accepted click
            m_LastAcceptedClick = DateTime.UtcNow
        End If
    End Sub
    ''' <summary>
    ''' Saves a new account row only when UserID, password, merchant ID and program path are all
    ''' filled in and the UserID is not stored yet. Existing rows are never updated; the message
    ''' tells staff to remove and re-add an account to change it.
    ''' </summary>
    Private Sub Button3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button3.Click
        Dim userExists As Boolean
        If Trim(TextBox1.Text) <> "" And Trim(TextBox2.Text) <> "" And Trim(Combo1.Text) <> "" And Trim(Text1.Text) <> "" Then
            OpenXCharge()
            Dim SQLConn As New SQLiteConnection(SQLConnectionString)
            Dim SQLCmd As New SQLiteCommand(SqlCommandString, SQLConn)
            SQLConn.Open()
            Dim ReadSQL As SQLiteDataReader = SQLCmd.ExecuteReader()

            ' The duplicate test trims and upper-cases both sides, so a typed "shop1 " matches a
            ' stored "SHOP1".
            Do While ReadSQL.Read = True
                If Trim(UCase(Combo1.Text)) = Trim(UCase(ReadSQL.Item("UserID").ToString)) Then
                    userExists = True
                End If
            Loop
            ' The reader is closed before the INSERT runs on the same open connection.
            ReadSQL.Close()

            If userExists = False Then
                ' Values travel as parameters; only the table name is concatenated. The password
                ' is stored exactly as typed, while UserID, merchant ID and path are trimmed.
                SQLCmd = New SQLiteCommand("INSERT INTO " & TableString & " (UserID,[password],MerchantID,xcpath) VALUES (@UserID, @password, @MerchantID, @xcpath)", SQLConn)
                SQLCmd.Parameters.AddWithValue("@UserID", Trim(Combo1.Text))
                SQLCmd.Parameters.AddWithValue("@password", TextBox1.Text)
                SQLCmd.Parameters.AddWithValue("@MerchantID", Trim(TextBox2.Text))
                SQLCmd.Parameters.AddWithValue("@xcpath", Trim(Text1.Text))
                SQLCmd.ExecuteNonQuery()
                MsgBox("Operation Completed!", MsgBoxStyle.Information, "Done")
                ' After the insert, the trimmed UserID joins the drop-down so it can be picked
                ' without reloading the form.
                Combo1.Items.Add(Trim(Combo1.Text))
            Else
                MsgBox("This UserID is already saved!" & vbNewLine & "If you need to change its Password or MerchantID," & vbNewLine & "simply remove it and add it again with a correct Password or MerchantID.", MsgBoxStyle.Information, "Already Exists")
            End If
            ReadSQL.Close()
            SQLConn.Close()
        Else
            MsgBox("Please enter a UserID, Password, MerchantID and the path to the X-Charge program first!", MsgBoxStyle.Critical, "Error")
        End If
    End Sub
    ''' <summary>
    ''' Clears only the account boxes; the program path, amount, invoice and clerk stay as they are.
    ''' </summary>
    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
        Combo1.Text = ""
        TextBox1.Text = ""
        TextBox2.Text = ""
    End Sub
    ''' <summary>
    ''' Deletes the stored row whose UserID, password and merchant ID all equal the boxes (UserID
    ''' and merchant ID trimmed, password as typed). When a row was deleted it drops the matching
    ''' drop-down entry; either way it clears the password and merchant ID boxes.
    ''' </summary>
    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        Dim h As Integer

        OpenXCharge()
        Dim SQLConn As New SQLiteConnection(SQLConnectionString)
        Dim SQLCmd As New SQLiteCommand(SqlCommandString, SQLConn)

        SQLConn.Open()
        SQLCmd = New SQLiteCommand("DELETE FROM " & TableString & " WHERE UserID = @UserID And password = @password And MerchantID = @MerchantID", SQLConn)
        SQLCmd.Parameters.AddWithValue("@UserID", Trim(Combo1.Text))
        SQLCmd.Parameters.AddWithValue("@password", TextBox1.Text)
        SQLCmd.Parameters.AddWithValue("@MerchantID", Trim(TextBox2.Text))
        Dim Deleted As Integer = SQLCmd.ExecuteNonQuery()
        SQLConn.Close()

        If Deleted > 0 And Trim(Combo1.Text) <> "" Then
            ' Removes the first item exactly equal to Combo1.Text, with case counting. Setting h
            ' to the new count lets Next carry it past the bound fixed when the loop began: with 3
            ' items and a match at 0, h becomes 2, Next makes it 3, and the loop ends against the
            ' bound 2.
            For h = 0 To Combo1.Items.Count - 1
                If VB6.GetItemString(Combo1, h) = Combo1.Text Then
                    Combo1.Items.RemoveAt(h)
                    h = Combo1.Items.Count
                End If
            Next h
            Combo1.Text = ""
        End If
        TextBox1.Text = ""
        TextBox2.Text = ""
    End Sub
    ''' <summary>
    ''' Picking an account rereads every stored row and copies password, merchant ID and path from
    ''' rows whose UserID matches after trimming and upper-casing. If several match, the last one
    ''' read wins; if none match, the boxes keep their values.
    ''' </summary>
    Private Sub Combo1_SelectedValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles Combo1.SelectedValueChanged
        OpenXCharge()
        Dim SQLConn As New SQLiteConnection(SQLConnectionString)
        Dim SQLCmd As New SQLiteCommand(SqlCommandString, SQLConn)

        SQLConn.Open()
        Dim ReadSQL As SQLiteDataReader = SQLCmd.ExecuteReader()

        Do While ReadSQL.Read = True
            If Trim(UCase(Combo1.Text)) = Trim(UCase(ReadSQL.Item("userID").ToString)) Then
                TextBox1.Text = ReadSQL.Item("password").ToString
                TextBox2.Text = ReadSQL.Item("merchantID").ToString
                Text1.Text = ReadSQL.Item("xcpath").ToString
            End If
        Loop
        ReadSQL.Close()
        SQLConn.Close()
        TextAmount.Focus()
    End Sub
    ''' <summary>
    ''' Strips thousands separators so the amount sent on /AMOUNT and later converted with CSng has
    ''' no commas; "1,234.50" becomes "1234.50". Only text with a comma is assigned (Mono raises
    ''' TextChanged again even for the same empty text).
    ''' </summary>
    Private Sub TextAmount_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles TextAmount.TextChanged
        If TextAmount.Text.Contains(",") Then TextAmount.Text = Replace(TextAmount.Text, ",", "")
    End Sub
    ''' <summary>
    ''' Gift card value load (GiftIssue). Gift launches omit /MID and add /HIDEMAINMENU and
    ''' /TOOLBAREXITBUTTON.
    ''' </summary>
    Private Sub Button6_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button6.Click
        ' Compare the time of the current click to the previously accepted click
        If (DateTime.UtcNow - m_LastAcceptedClick >= TimeSpan.FromSeconds(0.5)) Then
            Button6.Top = Button6.Top + 1
            Pause(0.04)
            Button6.Top = Button6.Top - 1
            SaleType = "Gift Card Add Value"
            MerchantID = Trim(TextBox2.Text)
            UserID = Trim(Combo1.Text)
            Amount = Trim(TextAmount.Text)
            Invoice = Trim(Text3.Text)
            Employee = Trim(Text2.Text)

            Dim TestX As String = Trim(Text1.Text) ' X-Charge Path (Less the Result File option)
            If FExists(TestX) = True Then
                ' Contains the full path
                Dim TestY As String = Application.StartupPath & "\XCResultFile.txt"
                If FExists(TestY) = True Then
                    Kill(Application.StartupPath & "\XCResultFile.txt")
                End If
                Dim RetVal As Object, XCData As String
                ' The Gift Card Add Value branch logs this result without testing for success and
                ' does not dispose the form, so staff leave with Cancel.
                XCData = "/TRANSACTIONTYPE:GiftIssue /LOCKTRANTYPE /AMOUNT:" & Trim(TextAmount.Text) & " /LOCKAMOUNT /RECEIPT:" & Trim(Text3.Text) & " /LOCKRECEIPT /CLERK:" & Trim(Text2.Text) & " /LOCKCLERK /RESULTFILE:" & Application.StartupPath & "\XCResultFile.txt" & " /AUTOCLOSE /SMALLWINDOW /STAYONTOP" & " /HIDEMAINMENU /TOOLBAREXITBUTTON /USERID:" & Trim(Combo1.Text) & " /PASSWORD:" & Trim(TextBox1.Text)
                RetVal = Shell(Trim(Text1.Text) & " " & XCData, vbNormalFocus)
                Timer1.Enabled = False
                Timer1.Interval = 500
                Timer1.Enabled = True
            Else
                MsgBox(Trim(Text1.Text) & " is not a valid path or file name!", , "Error:")
            End If
            ' Update the time of the last accepted click
            m_LastAcceptedClick = DateTime.UtcNow
        End If
    End Sub
    ''' <summary>
    ''' Gift balance inquiry. SaleType and the snapshots are recorded as for the other buttons.
    ''' </summary>
    Private Sub Button4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button4.Click
        ' Compare the time of the current click to the previously accepted click
        If (DateTime.UtcNow - m_LastAcceptedClick >= TimeSpan.FromSeconds(0.5)) Then
            Button4.Top = Button4.Top + 1
            Pause(0.04)
            Button4.Top = Button4.Top - 1

            SaleType = "Gift Card Balance"
            MerchantID = Trim(TextBox2.Text)
            UserID = Trim(Combo1.Text)
            Amount = Trim(TextAmount.Text)
            Invoice = Trim(Text3.Text)
            Employee = Trim(Text2.Text)

            Dim TestX As String = Trim(Text1.Text) ' X-Charge Path (Less the Result File option)
            If FExists(TestX) = True Then
                ' Contains the full path
                Dim TestY As String = Application.StartupPath & "\XCResultFile.txt"
                If FExists(TestY) = True Then
                    Kill(Application.StartupPath & "\XCResultFile.txt")
                End If
                Dim RetVal As Object, XCData As String
                ' Only the transaction type, clerk, result file, window options and account
                ' switches are sent; no amount or receipt number goes with the inquiry.
                XCData = "/TRANSACTIONTYPE:GiftBalanceInquiry /LOCKTRANTYPE  /LOCKAMOUNT /CLERK:" & Trim(Text2.Text) & " /LOCKCLERK /RESULTFILE:" & Application.StartupPath & "\XCResultFile.txt" & " /AUTOCLOSE /SMALLWINDOW /STAYONTOP" & " /HIDEMAINMENU /TOOLBAREXITBUTTON " & "/USERID:" & Trim(Combo1.Text) & " /PASSWORD:" & Trim(TextBox1.Text)
                RetVal = Shell(Trim(Text1.Text) & " " & XCData, vbNormalFocus)
            Else
                MsgBox(Trim(Text1.Text) & " is not a valid path or file name!", , "Error:")
            End If
            ' Update the time of the last accepted click
            m_LastAcceptedClick = DateTime.UtcNow
        End If
    End Sub
    ''' <summary>
    ''' Gift card redemption (GiftRedeem). The Gift Card Sale branch handles tips and partial
    ''' approvals like a card sale but records the gift transaction ID as the approval.
    ''' </summary>
    Private Sub Button8_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button8.Click
        ' Compare the time of the current click to the previously accepted click
        If (DateTime.UtcNow - m_LastAcceptedClick >= TimeSpan.FromSeconds(0.5)) Then
            Button8.Top = Button8.Top + 1
            Pause(0.04)
            Button8.Top = Button8.Top - 1
            SaleType = "Gift Card Sale"
            MerchantID = Trim(TextBox2.Text)
            UserID = Trim(Combo1.Text)
            Amount = Trim(TextAmount.Text)
            Invoice = Trim(Text3.Text)
            Employee = Trim(Text2.Text)

            Dim TestX As String = Trim(Text1.Text) ' X-Charge Path (Less the Result File option)
            If FExists(TestX) = True Then
                ' Contains the full path
                Dim TestY As String = Application.StartupPath & "\XCResultFile.txt"
                If FExists(TestY) = True Then
                    Kill(Application.StartupPath & "\XCResultFile.txt")
                End If
                Dim RetVal As Object, XCData As String
                ' Same gift switches as the value load; the amount and invoice are locked as for
                ' card sales.
                XCData = "/TRANSACTIONTYPE:GiftRedeem /LOCKTRANTYPE /AMOUNT:" & Trim(TextAmount.Text) & " /LOCKAMOUNT /RECEIPT:" & Trim(Text3.Text) & " /LOCKRECEIPT /CLERK:" & Trim(Text2.Text) & " /LOCKCLERK /RESULTFILE:" & Application.StartupPath & "\XCResultFile.txt" & " /AUTOCLOSE /SMALLWINDOW /STAYONTOP" & " /HIDEMAINMENU /TOOLBAREXITBUTTON " & "/USERID:" & Trim(Combo1.Text) & " /PASSWORD:" & Trim(TextBox1.Text)
                RetVal = Shell(Trim(Text1.Text) & " " & XCData, vbNormalFocus)
                Timer1.Enabled = False
                Timer1.Interval = 500
                Timer1.Enabled = True
            Else
                MsgBox(Trim(Text1.Text) & " is not a valid path or file name!", , "Error:")
            End If
            ' Update the time of the last accepted click
            m_LastAcceptedClick = DateTime.UtcNow
        End If
    End Sub
    ''' <summary>
    ''' Voids a gift transaction identified by the hidden txtRefNum box.
    ''' </summary>
    Private Sub Button5_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button5.Click
        ' Compare the time of the current click to the previously accepted click
        If (DateTime.UtcNow - m_LastAcceptedClick >= TimeSpan.FromSeconds(0.5)) Then
            Button5.Top = Button5.Top + 1
            Pause(0.04)
            Button5.Top = Button5.Top - 1
            SaleType = "Gift Card VOID"
            MerchantID = Trim(TextBox2.Text)
            UserID = Trim(Combo1.Text)
            Amount = Trim(TextAmount.Text)
            Invoice = Trim(Text3.Text)
            Employee = Trim(Text2.Text)

            Dim TestX As String = Trim(Text1.Text) ' X-Charge Path (Less the Result File option)
            If FExists(TestX) = True Then
                ' Contains the full path
                Dim TestY As String = Application.StartupPath & "\XCResultFile.txt"
                If FExists(TestY) = True Then
                    Kill(Application.StartupPath & "\XCResultFile.txt")
                End If
                Dim RetVal As Object, XCData As String
                ' txtRefNum goes out as /XCTRANSACTIONID, and no amount or clerk is sent; an empty
                ' txtRefNum is sent as an empty value.
                XCData = "/TRANSACTIONTYPE:GiftVoid /LOCKTRANTYPE /XCTRANSACTIONID:" & Trim(txtRefNum.Text) & " /LOCKXCTRANSACTIONID /LOCKRECEIPT" & " /RESULTFILE:" & Application.StartupPath & "\XCResultFile.txt" & " /AUTOCLOSE /SMALLWINDOW /STAYONTOP" & " /HIDEMAINMENU /TOOLBAREXITBUTTON " & "/USERID:" & Trim(Combo1.Text) & " /PASSWORD:" & Trim(TextBox1.Text)
                RetVal = Shell(Trim(Text1.Text) & " " & XCData, vbNormalFocus)
                Timer1.Enabled = False
                Timer1.Interval = 500
                Timer1.Enabled = True
            Else
                MsgBox(Trim(Text1.Text) & " is not a valid path or file name!", , "Error:")
            End If
            ' Update the time of the last accepted click
            m_LastAcceptedClick = DateTime.UtcNow
        End If
    End Sub
    ''' <summary>
    ''' Gift card return (GiftReturn) with amount, receipt and clerk; the Gift Card Refund branch
    ''' logs it.
    ''' </summary>
    Private Sub Button7_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button7.Click
        ' Compare the time of the current click to the previously accepted click
        If (DateTime.UtcNow - m_LastAcceptedClick >= TimeSpan.FromSeconds(0.5)) Then
            Button7.Top = Button7.Top + 1
            Pause(0.04)
            Button7.Top = Button7.Top - 1
            SaleType = "Gift Card Refund"
            MerchantID = Trim(TextBox2.Text)
            UserID = Trim(Combo1.Text)
            Amount = Trim(TextAmount.Text)
            Invoice = Trim(Text3.Text)
            Employee = Trim(Text2.Text)

            Dim TestX As String = Trim(Text1.Text) ' X-Charge Path (Less the Result File option)
            If FExists(TestX) = True Then
                ' Contains the full path
                Dim TestY As String = Application.StartupPath & "\XCResultFile.txt"
                If FExists(TestY) = True Then
                    Kill(Application.StartupPath & "\XCResultFile.txt")
                End If
                Dim RetVal As Object, XCData As String
                XCData = "/TRANSACTIONTYPE:GiftReturn /LOCKTRANTYPE /AMOUNT:" & Trim(TextAmount.Text) & " /LOCKAMOUNT /RECEIPT:" & Trim(Text3.Text) & " /LOCKRECEIPT /CLERK:" & Trim(Text2.Text) & " /LOCKCLERK /RESULTFILE:" & Application.StartupPath & "\XCResultFile.txt" & " /AUTOCLOSE /SMALLWINDOW /STAYONTOP" & " /HIDEMAINMENU /TOOLBAREXITBUTTON " & "/USERID:" & Trim(Combo1.Text) & " /PASSWORD:" & Trim(TextBox1.Text)
                RetVal = Shell(Trim(Text1.Text) & " " & XCData, vbNormalFocus)
                Timer1.Enabled = False
                Timer1.Interval = 500
                Timer1.Enabled = True
            Else
                MsgBox(Trim(Text1.Text) & " is not a valid path or file name!", , "Error:")
            End If
            ' Update the time of the last accepted click
            m_LastAcceptedClick = DateTime.UtcNow
        End If
    End Sub
    ''' <summary>
    ''' Polls for the result of the last launch. Each SaleType branch reads the file line by line,
    ''' keeps values by their key prefix (RESULT=, APPROVALCODE=, ACCOUNT= and so on), acts on the
    ''' outcome, then inserts a log row. The locals start as Nothing on every tick, so a key absent
    ''' from the file is logged unset.
    ''' </summary>
    Private Sub Timer1_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer1.Tick
        Dim AccountType, Approval, Last4Digits, TransactionType, ErrorMessage, ErrorCode, Fn, XcTransactionId, ApprovedAmount As String
        Fn = Application.StartupPath & "\XCResultFile.txt"
        ' The in-use test stops a file the other program still holds open from being read. Once
        ' both tests pass, the timer is stopped at once so message boxes and printing, which let
        ' Windows messages run, cannot start a second pass over the same file.
        If FExists(Fn) = True And IsFileInUse(Application.StartupPath & "\XCResultFile.txt") = False Then
            ' Check for the existence of the Result File
            Timer1.Enabled = False
            ' EMV and EmvReceipt are reset for each result, so chip data from an earlier
            ' transaction is never printed with this one.
            EMV = False
            EmvReceipt = ""
            ' Credit Sale also covers pre-authorizations, because Button10 sets the same SaleType.
            If SaleType = "Credit Sale" Then
                ' File number 1 is reused by every branch, so each loop must end in FileClose(1)
                ' or the next FileOpen(1) on that number fails.
                FileOpen(1, Application.StartupPath & "\XCResultFile.txt", OpenMode.Input)
                Do Until EOF(1)
                    InputData = LineInput(1)
                    ' Receipt lines build the chip receipt. A line is skipped when its lower-case
                    ' text contains any listed word anywhere, in key or value. Kept lines lose the
                    ' 8-character prefix and are joined with "~", so RECEIPT_ENTRYMETHOD=INSERTED
                    ' then RECEIPT_A=1 give "ENTRYMETHOD=INSERTED~A=1".
                    If Strings.Left(Trim(UCase(InputData)), 8) = "RECEIPT_" Then
                        If Not (
                        LCase(LCase(InputData)).Contains("salestax") OrElse
                        LCase(LCase(InputData)).Contains("receiptnumber") OrElse
                        LCase(InputData).Contains("signaturetext") OrElse
                        LCase(InputData).Contains("subtotal") OrElse
                        LCase(InputData).Contains("tip") OrElse
                        LCase(InputData).Contains("transactiondatetime") OrElse
                        LCase(LCase(InputData)).Contains("cardnumber") OrElse
                        LCase(LCase(InputData)).Contains("transactionid") OrElse
                        LCase(LCase(InputData)).Contains("transactiontype") OrElse
                        LCase(LCase(InputData)).Contains("verbiage")
                        ) Then
                            If Trim(EmvReceipt) = "" Then
                                EmvReceipt = Strings.Right(Trim(InputData), Len(Trim(InputData)) - 8)
                            Else
                                EmvReceipt &= "~" & Strings.Right(Trim(InputData), Len(Trim(InputData)) - 8)
                            End If
                        End If
                        ' An entry method of INSERTED, compared without case, sets EMV; only then
                        ' does a failed result print a receipt.
                        If Strings.Left(Trim(UCase(InputData)), 20) = "RECEIPT_ENTRYMETHOD=" Then
                            If UCase(Trim(Strings.Right(Trim(InputData), Len(Trim(InputData)) - 20))) = "INSERTED" Then
                                EMV = True
                            End If
                        End If
                    ElseIf Strings.Left(Trim(UCase(InputData)), 7) = "RESULT=" Then
                        ' RESULT is upper-cased, so the success test compares with "SUCCESS"; the
                        ' approval code and other values keep their original case.
                        ErrorMessage = Strings.Right(Trim(UCase(InputData)), Len(Trim(InputData)) - 7)
                    ElseIf Strings.Left(Trim(UCase(InputData)), 13) = "APPROVALCODE=" Then
                        Approval = Strings.Right(Trim(InputData), Len(Trim(InputData)) - 13)
                    ElseIf Strings.Left(Trim(UCase(InputData)), 8) = "ACCOUNT=" Then
                        ' Only the last four characters of the ACCOUNT= value are kept, so
                        ' "ACCOUNT=XXXX1234" gives "1234".
                        Last4Digits = Strings.Right(Trim(InputData), 4)
                    ElseIf Strings.Left(Trim(UCase(InputData)), 12) = "ACCOUNTTYPE=" Then
                        ' The ACCOUNT= test cannot catch these lines, because the eighth character
                        ' of ACCOUNTTYPE= is T, not =.
                        AccountType = Strings.Right(Trim(InputData), Len(Trim(InputData)) - 12)
                    ElseIf Strings.Left(Trim(UCase(InputData)), 5) = "TYPE=" Then
                        TransactionType = Strings.Right(Trim(InputData), Len(Trim(InputData)) - 5)
                    ElseIf Strings.Left(Trim(UCase(InputData)), 16) = "XCTRANSACTIONID=" Then
                        ' In this branch ErrorCode receives the XCTRANSACTIONID value, which is
                        ' logged in the ErrorCode column.
                        ErrorCode = Strings.Right(Trim(InputData), Len(Trim(InputData)) - 16)
                    ElseIf Strings.Left(Trim(UCase(InputData)), 15) = "APPROVEDAMOUNT=" Then
                        ApprovedAmount = Strings.Right(Trim(InputData), Len(Trim(InputData)) - 15)
                    End If
                Loop
                ' The file is closed before any message box or later launch, since the next
                ' transaction deletes it.
                FileClose(1)
                ' On success the approved amount is compared with the amount sent: a higher figure
                ' means a tip was added, a lower one a partial approval, and an equal one goes
                ' straight to the payment text.
                If ErrorMessage = "SUCCESS" Then
                    ' Tip example: Amount "20.00" and APPROVEDAMOUNT 23.50 give a 3.50 tip, which
                    ' is shown and passed to Form1.AddTipInInvoiceAsItem; the flow then carries on
                    ' as a full approval.
                    If CSng(ApprovedAmount) > CSng(Amount) Then
                        MsgBox("There was a TIP added by the customer in the amount of $" & FormatNumber(CSng(ApprovedAmount) - CSng(Amount), Decimals1) & vbNewLine & "which will be added to the invoice as the last/additional item line.", MsgBoxStyle.Information, "TIP added!")
                        Form1.AddTipInInvoiceAsItem(CSng(ApprovedAmount) - CSng(Amount))
                    ElseIf CSng(ApprovedAmount) < CSng(Amount) Then
                        MsgBox("The Approved amount on the customer's card ($" & CSng(ApprovedAmount) & "), was lower than the total amount that needed to be collected ($" & CSng(Amount) & "). The customer needs to pay an additional $" & FormatNumber((CSng(Amount) - CSng(ApprovedAmount)), Decimals1), MsgBoxStyle.Information, "Partial Approval!")
                        ' OpenCCTransactionLog has to run before TableString is used here: the
                        ' same name takes account columns after OpenXCharge and these log columns
                        ' after this call.
                        OpenCCTransactionLog()
                        Dim SQLCon As New SQLiteConnection(SQLConnectionString)
                        Dim SQLCom As New SQLiteCommand(SqlCommandString, SQLCon)
                        SQLCon.Open()
                        SQLCom = New SQLiteCommand("INSERT INTO " & TableString & " (DT, Integration, MerchantID, UserID, Amount, Invoice, Employee, Last4Digits, Approval, PaymentType, TransactionType, ErrorCode, ErrorMessage) VALUES (@DT, @Integration, @MerchantID, @UserID, @Amount, @Invoice, @Employee, @Last4Digits, @Approval, @XCAccountType, @XCTransactionType, @ErrorCode, @ErrorMessage)", SQLCon)
                        SQLCom.Parameters.AddWithValue("@DT", DateTime.Now())
                        SQLCom.Parameters.AddWithValue("@Integration", "X-Charge")
                        SQLCom.Parameters.AddWithValue("@MerchantID", MerchantID)
                        SQLCom.Parameters.AddWithValue("@UserID", UserID)
                        SQLCom.Parameters.AddWithValue("@Amount", CSng(ApprovedAmount))
                        SQLCom.Parameters.AddWithValue("@Invoice", Invoice)
                        SQLCom.Parameters.AddWithValue("@Employee", Employee)
                        SQLCom.Parameters.AddWithValue("@Last4Digits", Last4Digits)
                        SQLCom.Parameters.AddWithValue("@Approval", Approval)
                        SQLCom.Parameters.AddWithValue("@XCAccountType", AccountType)
                        SQLCom.Parameters.AddWithValue("@XCTransactionType", TransactionType)
                        SQLCom.Parameters.AddWithValue("@ErrorCode", ErrorCode)
                        SQLCom.Parameters.AddWithValue("@ErrorMessage", ErrorMessage)
                        SQLCom.ExecuteNonQuery()
                        SQLCon.Close()
                        Form1.PartialApproval(CSng(ApprovedAmount))
                        ' Cancel clears the boxes, stops Timer1 and returns to Form1 or disposes,
                        ' before this handler disposes the form itself.
                        Button22_Click(Button22, New System.EventArgs())
                        Me.Dispose()
                        Exit Sub
                    End If
                    ' Single payment: payment becomes text such as "CC:****1234 Approval:12345".
                    ' Val keeps only the leading number of the approval code, so "012345" gives
                    ' 12345 and "12AB" gives 12.
                    If Strings.Left(payment, 8) <> "Multiple" Then
                        payment = "CC:" & "****" & Last4Digits & " Approval:" & Val(Approval)
                        ' The form is disposed before CustomerInfo or chargeit runs. The insert
                        ' below still works because it reads only fields and locals, not controls.
                        Me.Dispose()
                        CustomerInfo()
                    Else
                        ' Split payment: the new card goes in front of whatever followed
                        ' "Multiple: " (character 11 onward). For example, "Multiple: CC:5678 "
                        ' becomes "Multiple: CC:1234 CC:5678 ". A payment of 11 characters or
                        ' fewer is replaced outright.
                        If Len(payment) > 11 Then
                            payment = "Multiple: CC:" & Last4Digits & " " & Mid(payment, 11, Len(payment) - 10)
                        Else
                            payment = "Multiple: CC:" & Last4Digits & " "
                        End If
                        ' Clears the first set charge flag, the same order the load handler used
                        ' to pick the amount, so the flag of the part just charged is the one
                        ' cleared.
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
                ElseIf EMV = True Then
                    PrintDeclinedEMVReceipt()
                End If
                ' Every outcome except a partial approval reaches this insert, approved or not,
                ' with the amount originally sent.
                OpenCCTransactionLog()
                Dim SQLConn As New SQLiteConnection(SQLConnectionString)
                Dim SQLCmd As New SQLiteCommand(SqlCommandString, SQLConn)
                SQLConn.Open()
                SQLCmd = New SQLiteCommand("INSERT INTO " & TableString & " (DT, Integration, MerchantID, UserID, Amount, Invoice, Employee, Last4Digits, Approval, PaymentType, TransactionType, ErrorCode, ErrorMessage) VALUES (@DT, @Integration, @MerchantID, @UserID, @Amount, @Invoice, @Employee, @Last4Digits, @Approval, @XCAccountType, @XCTransactionType, @ErrorCode, @ErrorMessage)", SQLConn)
                SQLCmd.Parameters.AddWithValue("@DT", DateTime.Now())
                SQLCmd.Parameters.AddWithValue("@Integration", "X-Charge")
                SQLCmd.Parameters.AddWithValue("@MerchantID", MerchantID)
                SQLCmd.Parameters.AddWithValue("@UserID", UserID)
                SQLCmd.Parameters.AddWithValue("@Amount", Amount)
                SQLCmd.Parameters.AddWithValue("@Invoice", Invoice)
                SQLCmd.Parameters.AddWithValue("@Employee", Employee)
                SQLCmd.Parameters.AddWithValue("@Last4Digits", Last4Digits)
                SQLCmd.Parameters.AddWithValue("@Approval", Approval)
                SQLCmd.Parameters.AddWithValue("@XCAccountType", AccountType)
                SQLCmd.Parameters.AddWithValue("@XCTransactionType", TransactionType)
                SQLCmd.Parameters.AddWithValue("@ErrorCode", ErrorCode)
                SQLCmd.Parameters.AddWithValue("@ErrorMessage", ErrorMessage)
                SQLCmd.ExecuteNonQuery()
                SQLConn.Close()
            ElseIf SaleType = "Debit Sale" Then
                FileOpen(1, Application.StartupPath & "\XCResultFile.txt", OpenMode.Input)
                Do Until EOF(1)
                    InputData = LineInput(1)
                    If Strings.Left(Trim(UCase(InputData)), 8) = "RECEIPT_" Then
                        If Not (
                        LCase(LCase(InputData)).Contains("salestax") OrElse
                        LCase(LCase(InputData)).Contains("receiptnumber") OrElse
                        LCase(InputData).Contains("signaturetext") OrElse
                        LCase(InputData).Contains("subtotal") OrElse
                        LCase(InputData).Contains("tip") OrElse
                        LCase(InputData).Contains("transactiondatetime") OrElse
                        LCase(LCase(InputData)).Contains("cardnumber") OrElse
                        LCase(LCase(InputData)).Contains("transactionid") OrElse
                        LCase(LCase(InputData)).Contains("transactiontype") OrElse
                        LCase(LCase(InputData)).Contains("verbiage")
                        ) Then
                            If Trim(EmvReceipt) = "" Then
                                EmvReceipt = Strings.Right(Trim(InputData), Len(Trim(InputData)) - 8)
                            Else
                                EmvReceipt &= "~" & Strings.Right(Trim(InputData), Len(Trim(InputData)) - 8)
                            End If
                        End If
                        If Strings.Left(Trim(UCase(InputData)), 20) = "RECEIPT_ENTRYMETHOD=" Then
                            If UCase(Trim(Strings.Right(Trim(InputData), Len(Trim(InputData)) - 20))) = "INSERTED" Then
                                EMV = True
                            End If
                        End If
                    ElseIf Strings.Left(Trim(UCase(InputData)), 7) = "RESULT=" Then
                        ErrorMessage = Strings.Right(Trim(UCase(InputData)), Len(Trim(InputData)) - 7)
                    ElseIf Strings.Left(Trim(UCase(InputData)), 13) = "APPROVALCODE=" Then
                        Approval = Strings.Right(Trim(InputData), Len(Trim(InputData)) - 13)
                    ElseIf Strings.Left(Trim(UCase(InputData)), 8) = "ACCOUNT=" Then
                        Last4Digits = Strings.Right(Trim(InputData), 4)
                    ElseIf Strings.Left(Trim(UCase(InputData)), 12) = "ACCOUNTTYPE=" Then
                        AccountType = Strings.Right(Trim(InputData), Len(Trim(InputData)) - 12)
                    ElseIf Strings.Left(Trim(UCase(InputData)), 5) = "TYPE=" Then
                        TransactionType = Strings.Right(Trim(InputData), Len(Trim(InputData)) - 5)
                    ElseIf Strings.Left(Trim(UCase(InputData)), 15) = "APPROVEDAMOUNT=" Then
                        ApprovedAmount = Strings.Right(Trim(InputData), Len(Trim(InputData)) - 15)
                    End If
                Loop
                FileClose(1)
                ' Tip, partial approval, payment text and charge flags are handled exactly as in
                ' the Credit Sale branch.
                If ErrorMessage = "SUCCESS" Then
                    If CSng(ApprovedAmount) > CSng(Amount) Then
                        MsgBox("There was a TIP added by the customer in the amount of $" & FormatNumber(CSng(ApprovedAmount) - CSng(Amount), Decimals1) & vbNewLine & "which will be added to the invoice as the last/additional item line.", MsgBoxStyle.Information, "TIP added!")
                        Form1.AddTipInInvoiceAsItem(CSng(ApprovedAmount) - CSng(Amount))
                    ElseIf CSng(ApprovedAmount) < CSng(Amount) Then
                        MsgBox("The Approved amount on the customer's card ($" & CSng(ApprovedAmount) & "), was lower than the total amount that needed to be collected ($" & CSng(Amount) & "). The customer needs to pay an additional $" & FormatNumber((CSng(Amount) - CSng(ApprovedAmount)), Decimals1), MsgBoxStyle.Information, "Partial Approval!")
                        OpenCCTransactionLog()
                        Dim SQLCon As New SQLiteConnection(SQLConnectionString)
                        Dim SQLCom As New SQLiteCommand(SqlCommandString, SQLCon)
                        SQLCon.Open()
                        SQLCom = New SQLiteCommand("INSERT INTO " & TableString & " (DT, Integration, MerchantID, UserID, Amount, Invoice, Employee, Last4Digits, Approval, PaymentType, TransactionType, ErrorCode, ErrorMessage) VALUES (@DT, @Integration, @MerchantID, @UserID, @Amount, @Invoice, @Employee, @Last4Digits, @Approval, @XCAccountType, @XCTransactionType, @ErrorCode, @ErrorMessage)", SQLCon)
                        SQLCom.Parameters.AddWithValue("@DT", DateTime.Now())
                        SQLCom.Parameters.AddWithValue("@Integration", "X-Charge")
                        SQLCom.Parameters.AddWithValue("@MerchantID", MerchantID)
                        SQLCom.Parameters.AddWithValue("@UserID", UserID)
                        SQLCom.Parameters.AddWithValue("@Amount", CSng(ApprovedAmount))
                        SQLCom.Parameters.AddWithValue("@Invoice", Invoice)
                        SQLCom.Parameters.AddWithValue("@Employee", Employee)
                        SQLCom.Parameters.AddWithValue("@Last4Digits", Last4Digits)
                        SQLCom.Parameters.AddWithValue("@Approval", Approval)
                        SQLCom.Parameters.AddWithValue("@XCAccountType", AccountType)
                        SQLCom.Parameters.AddWithValue("@XCTransactionType", TransactionType)
                        SQLCom.Parameters.AddWithValue("@ErrorCode", ErrorMessage)
                        SQLCom.Parameters.AddWithValue("@ErrorMessage", ErrorMessage)
                        SQLCom.ExecuteNonQuery()
                        SQLCon.Close()
                        Form1.PartialApproval(CSng(ApprovedAmount))
                        Button22_Click(Button22, New System.EventArgs())
                        Me.Dispose()
                        Exit Sub
                    End If
                    If Strings.Left(payment, 8) <> "Multiple" Then
                        payment = "CC:" & "****" & Last4Digits & " Approval:" & Val(Approval)
                        Me.Dispose()
                        CustomerInfo()
                    Else
                        If Len(payment) > 11 Then
                            payment = "Multiple: CC:" & Last4Digits & " " & Mid(payment, 11, Len(payment) - 10)
                        Else
                            payment = "Multiple: CC:" & Last4Digits & " "
                        End If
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
                ElseIf EMV = True Then
                    ' Same chip-only failed receipt rule as for credit sales.
                    PrintDeclinedEMVReceipt()
                End If
                OpenCCTransactionLog()
                Dim SQLConn As New SQLiteConnection(SQLConnectionString)
                Dim SQLCmd As New SQLiteCommand(SqlCommandString, SQLConn)
                SQLConn.Open()
                SQLCmd = New SQLiteCommand("INSERT INTO " & TableString & " (DT, Integration, MerchantID, UserID, Amount, Invoice, Employee, Last4Digits, Approval, PaymentType, TransactionType, ErrorCode, ErrorMessage) VALUES (@DT, @Integration, @MerchantID, @UserID, @Amount, @Invoice, @Employee, @Last4Digits, @Approval, @XCAccountType, @XCTransactionType, @ErrorCode, @ErrorMessage)", SQLConn)
                SQLCmd.Parameters.AddWithValue("@DT", DateTime.Now())
                SQLCmd.Parameters.AddWithValue("@Integration", "X-Charge")
                SQLCmd.Parameters.AddWithValue("@MerchantID", MerchantID)
                SQLCmd.Parameters.AddWithValue("@UserID", UserID)
                SQLCmd.Parameters.AddWithValue("@Amount", Amount)
                SQLCmd.Parameters.AddWithValue("@Invoice", Invoice)
                SQLCmd.Parameters.AddWithValue("@Employee", Employee)
                SQLCmd.Parameters.AddWithValue("@Last4Digits", Last4Digits)
                SQLCmd.Parameters.AddWithValue("@Approval", Approval)
                SQLCmd.Parameters.AddWithValue("@XCAccountType", AccountType)
                SQLCmd.Parameters.AddWithValue("@XCTransactionType", TransactionType)
                SQLCmd.Parameters.AddWithValue("@ErrorCode", ErrorMessage)
                SQLCmd.Parameters.AddWithValue("@ErrorMessage", ErrorMessage)
                SQLCmd.ExecuteNonQuery()
                SQLConn.Close()
            ElseIf SaleType = "Credit Refund" Then
                FileOpen(1, Application.StartupPath & "\XCResultFile.txt", OpenMode.Input)
                Do Until EOF(1)
                    InputData = LineInput(1)
                    If Strings.Left(Trim(UCase(InputData)), 7) = "RESULT=" Then
                        ErrorCode = Strings.Right(Trim(UCase(InputData)), Len(Trim(InputData)) - 7)
                    ElseIf Strings.Left(Trim(UCase(InputData)), 13) = "APPROVALCODE=" Then
                        Approval = Strings.Right(Trim(InputData), Len(Trim(InputData)) - 13)
                    ElseIf Strings.Left(Trim(UCase(InputData)), 8) = "ACCOUNT=" Then
                        Last4Digits = Strings.Right(Trim(InputData), 4)
                    ElseIf Strings.Left(Trim(UCase(InputData)), 12) = "ACCOUNTTYPE=" Then
                        AccountType = Strings.Right(Trim(InputData), Len(Trim(InputData)) - 12)
                    End If
                Loop
                FileClose(1)
                ' Only SUCCESS disposes the form; after any other result it stays open for another
                ' try. The row is logged either way, typed "Credit Refund/Void".
                If ErrorCode = "SUCCESS" Then
                    Me.Dispose()
                End If
                OpenCCTransactionLog()
                Dim SQLConn As New SQLiteConnection(SQLConnectionString)
                Dim SQLCmd As New SQLiteCommand(SqlCommandString, SQLConn)
                SQLConn.Open()
                SQLCmd = New SQLiteCommand("INSERT INTO " & TableString & " (DT, Integration, MerchantID, UserID, Amount, Invoice, Employee, Last4Digits, Approval, PaymentType, TransactionType, ErrorCode, ErrorMessage) VALUES (@DT, @Integration, @MerchantID, @UserID, @Amount, @Invoice, @Employee, @Last4Digits, @Approval, @XCAccountType, @XCTransactionType, @ErrorCode, @ErrorMessage)", SQLConn)
                SQLCmd.Parameters.AddWithValue("@DT", DateTime.Now())
                SQLCmd.Parameters.AddWithValue("@Integration", "X-Charge")
                SQLCmd.Parameters.AddWithValue("@MerchantID", MerchantID)
                SQLCmd.Parameters.AddWithValue("@UserID", UserID)
                SQLCmd.Parameters.AddWithValue("@Amount", Amount)
                SQLCmd.Parameters.AddWithValue("@Invoice", Invoice)
                SQLCmd.Parameters.AddWithValue("@Employee", Employee)
                SQLCmd.Parameters.AddWithValue("@Last4Digits", Last4Digits)
                SQLCmd.Parameters.AddWithValue("@Approval", Approval)
                SQLCmd.Parameters.AddWithValue("@XCAccountType", AccountType)
                SQLCmd.Parameters.AddWithValue("@XCTransactionType", "Credit Refund/Void")
                SQLCmd.Parameters.AddWithValue("@ErrorCode", ErrorCode)
                SQLCmd.Parameters.AddWithValue("@ErrorMessage", ErrorCode)
                SQLCmd.ExecuteNonQuery()
                SQLConn.Close()
            ElseIf SaleType = "Debit Refund" Then
                FileOpen(1, Application.StartupPath & "\XCResultFile.txt", OpenMode.Input)
                Do Until EOF(1)
                    InputData = LineInput(1)
                    If Strings.Left(Trim(UCase(InputData)), 7) = "RESULT=" Then
                        ErrorCode = Strings.Right(Trim(UCase(InputData)), Len(Trim(InputData)) - 7)
                    ElseIf Strings.Left(Trim(UCase(InputData)), 13) = "APPROVALCODE=" Then
                        Approval = Strings.Right(Trim(InputData), Len(Trim(InputData)) - 13)
                    ElseIf Strings.Left(Trim(UCase(InputData)), 8) = "ACCOUNT=" Then
                        Last4Digits = Strings.Right(Trim(InputData), 4)
                    ElseIf Strings.Left(Trim(UCase(InputData)), 12) = "ACCOUNTTYPE=" Then
                        AccountType = Strings.Right(Trim(InputData), Len(Trim(InputData)) - 12)
                    End If
                Loop
                FileClose(1)
                ' As with credit refunds, the form stays open unless RESULT is SUCCESS.
                If ErrorCode = "SUCCESS" Then
                    Me.Dispose()
                End If
                OpenCCTransactionLog()
                Dim SQLConn As New SQLiteConnection(SQLConnectionString)
                Dim SQLCmd As New SQLiteCommand(SqlCommandString, SQLConn)
                SQLConn.Open()
                SQLCmd = New SQLiteCommand("INSERT INTO " & TableString & " (DT, Integration, MerchantID, UserID, Amount, Invoice, Employee, Last4Digits, Approval, PaymentType, TransactionType, ErrorCode, ErrorMessage) VALUES (@DT, @Integration, @MerchantID, @UserID, @Amount, @Invoice, @Employee, @Last4Digits, @Approval, @XCAccountType, @XCTransactionType, @ErrorCode, @ErrorMessage)", SQLConn)
                SQLCmd.Parameters.AddWithValue("@DT", DateTime.Now())
                SQLCmd.Parameters.AddWithValue("@Integration", "X-Charge")
                SQLCmd.Parameters.AddWithValue("@MerchantID", MerchantID)
                SQLCmd.Parameters.AddWithValue("@UserID", UserID)
                SQLCmd.Parameters.AddWithValue("@Amount", Amount)
                SQLCmd.Parameters.AddWithValue("@Invoice", Invoice)
                SQLCmd.Parameters.AddWithValue("@Employee", Employee)
                SQLCmd.Parameters.AddWithValue("@Last4Digits", Last4Digits)
                SQLCmd.Parameters.AddWithValue("@Approval", Approval)
                SQLCmd.Parameters.AddWithValue("@XCAccountType", AccountType)
                SQLCmd.Parameters.AddWithValue("@XCTransactionType", "Debit Refund/Void")
                SQLCmd.Parameters.AddWithValue("@ErrorCode", ErrorCode)
                SQLCmd.Parameters.AddWithValue("@ErrorMessage", ErrorCode)
                SQLCmd.ExecuteNonQuery()
                SQLConn.Close()
            ElseIf SaleType = "Gift Card Add Value" Then
                FileOpen(1, Application.StartupPath & "\XCResultFile.txt", OpenMode.Input)
                Do Until EOF(1)
                    InputData = LineInput(1)
                    If Strings.Left(Trim(UCase(InputData)), 7) = "RESULT=" Then
                        ErrorMessage = Strings.Right(Trim(UCase(InputData)), Len(Trim(InputData)) - 7)
                    ElseIf Strings.Left(Trim(UCase(InputData)), 16) = "XCTRANSACTIONID=" Then
                        ErrorCode = Strings.Right(Trim(InputData), Len(Trim(InputData)) - 16)
                    ElseIf Strings.Left(Trim(UCase(InputData)), 8) = "ACCOUNT=" Then
                        Last4Digits = Strings.Right(Trim(InputData), 4)
                    End If
                Loop
                FileClose(1)
                OpenCCTransactionLog()
                Dim SQLConn As New SQLiteConnection(SQLConnectionString)
                Dim SQLCmd As New SQLiteCommand(SqlCommandString, SQLConn)
                SQLConn.Open()
                SQLCmd = New SQLiteCommand("INSERT INTO " & TableString & " (DT, Integration, MerchantID, UserID, Amount, Invoice, Employee, Last4Digits, Approval, PaymentType, TransactionType, ErrorCode, ErrorMessage) VALUES (@DT,@Integration, @MerchantID, @UserID, @Amount, @Invoice, @Employee, @Last4Digits, @Approval, @XCAccountType, @XCTransactionType, @ErrorCode, @ErrorMessage)", SQLConn)
                SQLCmd.Parameters.AddWithValue("@DT", DateTime.Now())
                SQLCmd.Parameters.AddWithValue("@Integration", "X-Charge")
                SQLCmd.Parameters.AddWithValue("@MerchantID", MerchantID)
                SQLCmd.Parameters.AddWithValue("@UserID", UserID)
                SQLCmd.Parameters.AddWithValue("@Amount", Amount)
                SQLCmd.Parameters.AddWithValue("@Invoice", Invoice)
                SQLCmd.Parameters.AddWithValue("@Employee", Employee)
                SQLCmd.Parameters.AddWithValue("@Last4Digits", Last4Digits)
                SQLCmd.Parameters.AddWithValue("@Approval", ErrorCode)
                SQLCmd.Parameters.AddWithValue("@XCAccountType", "Gift")
                SQLCmd.Parameters.AddWithValue("@XCTransactionType", "GIFT ADD VALUE")
                SQLCmd.Parameters.AddWithValue("@ErrorCode", ErrorMessage)
                SQLCmd.Parameters.AddWithValue("@ErrorMessage", ErrorMessage)
                SQLCmd.ExecuteNonQuery()
                SQLConn.Close()
            ElseIf SaleType = "Gift Card Sale" Then
                FileOpen(1, Application.StartupPath & "\XCResultFile.txt", OpenMode.Input)
                Do Until EOF(1)
                    InputData = LineInput(1)
                    If Strings.Left(Trim(UCase(InputData)), 7) = "RESULT=" Then
                        ErrorMessage = Strings.Right(Trim(UCase(InputData)), Len(Trim(InputData)) - 7)
                    ElseIf Strings.Left(Trim(UCase(InputData)), 16) = "XCTRANSACTIONID=" Then
                        ErrorCode = Strings.Right(Trim(InputData), Len(Trim(InputData)) - 16)
                    ElseIf Strings.Left(Trim(UCase(InputData)), 8) = "ACCOUNT=" Then
                        Last4Digits = Strings.Right(Trim(InputData), 4)
                    ElseIf Strings.Left(Trim(UCase(InputData)), 5) = "TYPE=" Then
                        TransactionType = Strings.Right(Trim(InputData), Len(Trim(InputData)) - 5)
                    ElseIf Strings.Left(Trim(UCase(InputData)), 15) = "APPROVEDAMOUNT=" Then
                        ApprovedAmount = Strings.Right(Trim(InputData), Len(Trim(InputData)) - 15)
                    End If
                Loop
                FileClose(1)
                If ErrorMessage = "SUCCESS" Then
                    If CSng(ApprovedAmount) > CSng(Amount) Then
                        MsgBox("There was a TIP added by the customer in the amount of $" & FormatNumber(CSng(ApprovedAmount) - CSng(Amount), Decimals1) & vbNewLine & "which will be added to the invoice as the last/additional item line.", MsgBoxStyle.Information, "TIP added!")
                        Form1.AddTipInInvoiceAsItem(CSng(ApprovedAmount) - CSng(Amount))
                    ElseIf CSng(ApprovedAmount) < CSng(Amount) Then
                        MsgBox("The Approved amount on the customer's card ($" & CSng(ApprovedAmount) & "), was lower than the total amount that needed to be collected ($" & CSng(Amount) & "). The customer needs to pay an additional $" & FormatNumber((CSng(Amount) - CSng(ApprovedAmount)), Decimals1), MsgBoxStyle.Information, "Partial Approval!")
                        OpenCCTransactionLog()
                        Dim SQLCon As New SQLiteConnection(SQLConnectionString)
                        Dim SQLCom As New SQLiteCommand(SqlCommandString, SQLCon)
                        SQLCon.Open()
                        SQLCom = New SQLiteCommand("INSERT INTO " & TableString & " (DT, Integration, MerchantID, UserID, Amount, Invoice, Employee, Last4Digits, Approval, PaymentType, TransactionType, ErrorCode, ErrorMessage) VALUES (@DT, @Integration, @MerchantID, @UserID, @Amount, @Invoice, @Employee, @Last4Digits, @Approval, @XCAccountType, @XCTransactionType, @ErrorCode, @ErrorMessage)", SQLCon)
                        SQLCom.Parameters.AddWithValue("@DT", DateTime.Now())
                        SQLCom.Parameters.AddWithValue("@Integration", "X-Charge")
                        SQLCom.Parameters.AddWithValue("@MerchantID", MerchantID)
                        SQLCom.Parameters.AddWithValue("@UserID", UserID)
                        SQLCom.Parameters.AddWithValue("@Amount", CSng(ApprovedAmount))
                        SQLCom.Parameters.AddWithValue("@Invoice", Invoice)
                        SQLCom.Parameters.AddWithValue("@Employee", Employee)
                        SQLCom.Parameters.AddWithValue("@Last4Digits", Last4Digits)
                        SQLCom.Parameters.AddWithValue("@Approval", ErrorCode)
                        SQLCom.Parameters.AddWithValue("@XCAccountType", TransactionType)
                        SQLCom.Parameters.AddWithValue("@XCTransactionType", "Purchase")
                        SQLCom.Parameters.AddWithValue("@ErrorCode", ErrorMessage)
                        SQLCom.Parameters.AddWithValue("@ErrorMessage", ErrorMessage)
                        SQLCom.ExecuteNonQuery()
                        SQLCon.Close()
                        Form1.PartialApproval(CSng(ApprovedAmount))
                        Button22_Click(Button22, New System.EventArgs())
                        Me.Dispose()
                        Exit Sub
                    End If

                    If Strings.Left(payment, 8) <> "Multiple" Then
                        ' Here Val takes the numeric start of the gift transaction ID held in
                        ' ErrorCode.
                        payment = "CC:" & "****" & Last4Digits & " Approval:" & Val(ErrorCode)
                        Me.Dispose()
                        CustomerInfo()
                    Else
                        If Len(payment) > 11 Then
                            payment = "Multiple: CC:" & Last4Digits & " " & Mid(payment, 11, Len(payment) - 10)
                        Else
                            payment = "Multiple: CC:" & Last4Digits & " "
                        End If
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
                End If
                OpenCCTransactionLog()
                Dim SQLConn As New SQLiteConnection(SQLConnectionString)
                Dim SQLCmd As New SQLiteCommand(SqlCommandString, SQLConn)
                SQLConn.Open()
                SQLCmd = New SQLiteCommand("INSERT INTO " & TableString & " (DT, Integration, MerchantID, UserID, Amount, Invoice, Employee, Last4Digits, Approval, PaymentType, TransactionType, ErrorCode, ErrorMessage) VALUES (@DT, @Integration, @MerchantID, @UserID, @Amount, @Invoice, @Employee, @Last4Digits, @Approval, @XCAccountType, @XCTransactionType, @ErrorCode, @ErrorMessage)", SQLConn)
                SQLCmd.Parameters.AddWithValue("@DT", DateTime.Now())
                SQLCmd.Parameters.AddWithValue("@Integration", "X-Charge")
                SQLCmd.Parameters.AddWithValue("@MerchantID", MerchantID)
                SQLCmd.Parameters.AddWithValue("@UserID", UserID)
                SQLCmd.Parameters.AddWithValue("@Amount", Amount)
                SQLCmd.Parameters.AddWithValue("@Invoice", Invoice)
                SQLCmd.Parameters.AddWithValue("@Employee", Employee)
                SQLCmd.Parameters.AddWithValue("@Last4Digits", Last4Digits)
                SQLCmd.Parameters.AddWithValue("@Approval", ErrorCode)
                SQLCmd.Parameters.AddWithValue("@XCAccountType", TransactionType)
                SQLCmd.Parameters.AddWithValue("@XCTransactionType", "Purchase")
                SQLCmd.Parameters.AddWithValue("@ErrorCode", ErrorMessage)
                SQLCmd.Parameters.AddWithValue("@ErrorMessage", ErrorMessage)
                SQLCmd.ExecuteNonQuery()
                SQLConn.Close()
            ElseIf SaleType = "Gift Card VOID" Then
                FileOpen(1, Application.StartupPath & "\XCResultFile.txt", OpenMode.Input)
                Do Until EOF(1)
                    InputData = LineInput(1)
                    If Strings.Left(Trim(UCase(InputData)), 7) = "RESULT=" Then
                        ErrorMessage = Strings.Right(Trim(UCase(InputData)), Len(Trim(InputData)) - 7)
                    ElseIf Strings.Left(Trim(UCase(InputData)), 16) = "XCTRANSACTIONID=" Then
                        Approval = Strings.Right(Trim(InputData), Len(Trim(InputData)) - 16)
                    ElseIf Strings.Left(Trim(UCase(InputData)), 5) = "TYPE=" Then
                        AccountType = Strings.Right(Trim(InputData), Len(Trim(InputData)) - 5)
                    End If
                Loop
                FileClose(1)
                ' Only a successful void closes the form; otherwise it stays open to retry with
                ' the same reference number.
                If ErrorMessage = "SUCCESS" Then
                    Me.Dispose()
                End If
                OpenCCTransactionLog()
                Dim SQLConn As New SQLiteConnection(SQLConnectionString)
                Dim SQLCmd As New SQLiteCommand(SqlCommandString, SQLConn)
                SQLConn.Open()
                SQLCmd = New SQLiteCommand("INSERT INTO " & TableString & " (DT, Integration, MerchantID, UserID, Amount, Invoice, Employee, Last4Digits, Approval, PaymentType, TransactionType, ErrorCode, ErrorMessage) VALUES (@DT, @Integration, @MerchantID, @UserID, @Amount, @Invoice, @Employee, @Last4Digits, @Approval, @XCAccountType, @XCTransactionType, @ErrorCode, @ErrorMessage)", SQLConn)
                SQLCmd.Parameters.AddWithValue("@DT", DateTime.Now())
                SQLCmd.Parameters.AddWithValue("@Integration", "X-Charge")
                SQLCmd.Parameters.AddWithValue("@MerchantID", MerchantID)
                SQLCmd.Parameters.AddWithValue("@UserID", UserID)
                SQLCmd.Parameters.AddWithValue("@Amount", Amount)
                SQLCmd.Parameters.AddWithValue("@Invoice", Invoice)
                SQLCmd.Parameters.AddWithValue("@Employee", Employee)
                SQLCmd.Parameters.AddWithValue("@Last4Digits", "N/A")
                SQLCmd.Parameters.AddWithValue("@Approval", Approval)
                SQLCmd.Parameters.AddWithValue("@XCAccountType", AccountType)
                SQLCmd.Parameters.AddWithValue("@XCTransactionType", AccountType)
                SQLCmd.Parameters.AddWithValue("@ErrorCode", ErrorMessage)
                SQLCmd.Parameters.AddWithValue("@ErrorMessage", ErrorMessage)
                SQLCmd.ExecuteNonQuery()
                SQLConn.Close()
            ElseIf SaleType = "Gift Card Refund" Then
                FileOpen(1, Application.StartupPath & "\XCResultFile.txt", OpenMode.Input)
                Do Until EOF(1)
                    InputData = LineInput(1)
                    If Strings.Left(Trim(UCase(InputData)), 7) = "RESULT=" Then
                        ErrorCode = Strings.Right(Trim(UCase(InputData)), Len(Trim(InputData)) - 7)
                    ElseIf Strings.Left(Trim(UCase(InputData)), 16) = "XCTRANSACTIONID=" Then
                        Approval = Strings.Right(Trim(InputData), Len(Trim(InputData)) - 16)
                    ElseIf Strings.Left(Trim(UCase(InputData)), 5) = "TYPE=" Then
                        AccountType = Strings.Right(Trim(InputData), Len(Trim(InputData)) - 5)
                    ElseIf Strings.Left(Trim(UCase(InputData)), 8) = "ACCOUNT=" Then
                        Last4Digits = Strings.Right(Trim(InputData), 4)
                    End If
                Loop
                FileClose(1)
                If ErrorCode = "SUCCESS" Then
                    Me.Dispose()
                End If
                OpenCCTransactionLog()
                Dim SQLConn As New SQLiteConnection(SQLConnectionString)
                Dim SQLCmd As New SQLiteCommand(SqlCommandString, SQLConn)
                SQLConn.Open()
                SQLCmd = New SQLiteCommand("INSERT INTO " & TableString & " (DT, Integration, MerchantID, UserID, Amount, Invoice, Employee, Last4Digits, Approval, PaymentType, TransactionType, ErrorCode, ErrorMessage) VALUES (@DT, @Integration, @MerchantID, @UserID, @Amount, @Invoice, @Employee, @Last4Digits, @Approval, @XCAccountType, @XCTransactionType, @ErrorCode, @ErrorMessage)", SQLConn)
                SQLCmd.Parameters.AddWithValue("@DT", DateTime.Now())
                SQLCmd.Parameters.AddWithValue("@Integration", "X-Charge")
                SQLCmd.Parameters.AddWithValue("@MerchantID", MerchantID)
                SQLCmd.Parameters.AddWithValue("@UserID", UserID)
                SQLCmd.Parameters.AddWithValue("@Amount", Amount)
                SQLCmd.Parameters.AddWithValue("@Invoice", Invoice)
                SQLCmd.Parameters.AddWithValue("@Employee", Employee)
                SQLCmd.Parameters.AddWithValue("@Last4Digits", Last4Digits)
                SQLCmd.Parameters.AddWithValue("@Approval", Approval)
                SQLCmd.Parameters.AddWithValue("@XCAccountType", AccountType)
                SQLCmd.Parameters.AddWithValue("@XCTransactionType", AccountType)
                SQLCmd.Parameters.AddWithValue("@ErrorCode", ErrorCode)
                SQLCmd.Parameters.AddWithValue("@ErrorMessage", ErrorCode)
                SQLCmd.ExecuteNonQuery()
                SQLConn.Close()
            ElseIf SaleType = "Post Authorization" Then
                FileOpen(1, Application.StartupPath & "\XCResultFile.txt", OpenMode.Input)
                Do Until EOF(1)
                    InputData = LineInput(1)
                    If Strings.Left(Trim(UCase(InputData)), 8) = "RECEIPT_" Then
                        If Not (
                        LCase(LCase(InputData)).Contains("salestax") OrElse
                        LCase(LCase(InputData)).Contains("receiptnumber") OrElse
                        LCase(InputData).Contains("signaturetext") OrElse
                        LCase(InputData).Contains("subtotal") OrElse
                        LCase(InputData).Contains("tip") OrElse
                        LCase(InputData).Contains("transactiondatetime") OrElse
                        LCase(LCase(InputData)).Contains("cardnumber") OrElse
                        LCase(LCase(InputData)).Contains("transactionid") OrElse
                        LCase(LCase(InputData)).Contains("transactiontype") OrElse
                        LCase(LCase(InputData)).Contains("verbiage")
                        ) Then
                            If Trim(EmvReceipt) = "" Then
                                EmvReceipt = Strings.Right(Trim(InputData), Len(Trim(InputData)) - 8)
                            Else
                                EmvReceipt &= "~" & Strings.Right(Trim(InputData), Len(Trim(InputData)) - 8)
                            End If
                        End If
                        If Strings.Left(Trim(UCase(InputData)), 20) = "RECEIPT_ENTRYMETHOD=" Then
                            If UCase(Trim(Strings.Right(Trim(InputData), Len(Trim(InputData)) - 20))) = "INSERTED" Then
                                EMV = True
                            End If
                        End If
                    ElseIf Strings.Left(Trim(UCase(InputData)), 7) = "RESULT=" Then
                        ErrorMessage = Strings.Right(Trim(UCase(InputData)), Len(Trim(InputData)) - 7)
                    ElseIf Strings.Left(Trim(UCase(InputData)), 13) = "APPROVALCODE=" Then
                        Approval = Strings.Right(Trim(InputData), Len(Trim(InputData)) - 13)
                    ElseIf Strings.Left(Trim(UCase(InputData)), 8) = "ACCOUNT=" Then
                        Last4Digits = Strings.Right(Trim(InputData), 4)
                    ElseIf Strings.Left(Trim(UCase(InputData)), 12) = "ACCOUNTTYPE=" Then
                        AccountType = Strings.Right(Trim(InputData), Len(Trim(InputData)) - 12)
                    ElseIf Strings.Left(Trim(UCase(InputData)), 5) = "TYPE=" Then
                        TransactionType = Strings.Right(Trim(InputData), Len(Trim(InputData)) - 5)
                    ElseIf Strings.Left(Trim(UCase(InputData)), 16) = "XCTRANSACTIONID=" Then
                        XcTransactionId = Strings.Right(Trim(InputData), Len(Trim(InputData)) - 16)
                    End If
                Loop
                FileClose(1)
                If ErrorMessage = "SUCCESS" Then
                    ' On success the new total minus OldAmount goes to the invoice in Text3
                    ' through Form1.AddTipInDataBaseAsItem; 46 against "40.00" adds 6. Text3 is
                    ' read before the form is disposed.
                    Form1.AddTipInDataBaseAsItem(Text3.Text, CSng(Amount) - CSng(OldAmount))
                    Me.Dispose()
                ElseIf EMV = True Then
                    PrintDeclinedEMVReceipt()
                End If
                OpenCCTransactionLog()
                Dim SQLConn As New SQLiteConnection(SQLConnectionString)
                Dim SQLCmd As New SQLiteCommand(SqlCommandString, SQLConn)
                SQLConn.Open()
                SQLCmd = New SQLiteCommand("INSERT INTO " & TableString & " (DT, Integration, MerchantID, UserID, Amount, Invoice, Employee, Last4Digits, Approval, PaymentType, TransactionType, ErrorCode, ErrorMessage) VALUES (@DT, @Integration, @MerchantID, @UserID, @Amount, @Invoice, @Employee, @Last4Digits, @Approval, @XCAccountType, @XCTransactionType, @ErrorCode, @ErrorMessage)", SQLConn)
                SQLCmd.Parameters.AddWithValue("@DT", DateTime.Now())
                SQLCmd.Parameters.AddWithValue("@Integration", "X-Charge")
                SQLCmd.Parameters.AddWithValue("@MerchantID", MerchantID)
                SQLCmd.Parameters.AddWithValue("@UserID", UserID)
                ' CSng turns the stored text total back into a number for the log.
                SQLCmd.Parameters.AddWithValue("@Amount", CSng(Amount))
                SQLCmd.Parameters.AddWithValue("@Invoice", Invoice)
                SQLCmd.Parameters.AddWithValue("@Employee", Employee)
                SQLCmd.Parameters.AddWithValue("@Last4Digits", Last4Digits)
                SQLCmd.Parameters.AddWithValue("@Approval", Approval)
                SQLCmd.Parameters.AddWithValue("@XCAccountType", TransactionType)
                SQLCmd.Parameters.AddWithValue("@XCTransactionType", "POST-AUTHORIZATION")
                SQLCmd.Parameters.AddWithValue("@ErrorCode", XcTransactionId)
                SQLCmd.Parameters.AddWithValue("@ErrorMessage", ErrorMessage)
                SQLCmd.ExecuteNonQuery()
                SQLConn.Close()
            End If
        End If
    End Sub
    ''' <summary>
    ''' Prints the failed-chip receipt built from EmvReceipt. After ReceiptPrintSet runs, a numeric
    ''' ReceiptPrinterData is used as an index into the installed printer list and must be valid
    ''' there; otherwise PrintDocument1 keeps its current printer. Margins are zeroed so the page
    ''' layout starts at the top left.
    ''' </summary>
    Private Sub PrintDeclinedEMVReceipt()
        Call ReceiptPrintSet()
        If IsNumeric(ReceiptPrinterData) Then
            PrintDocument1.PrinterSettings.PrinterName = PrinterSettings.InstalledPrinters(CInt(Val(ReceiptPrinterData)))
        End If
        Dim pagesetup As New PageSettings
        With pagesetup
            .Margins.Left = 0
            .Margins.Right = 0
            .Margins.Top = 0
            .Margins.Bottom = 0
            .Landscape = False
        End With
        PrintDocument1.DefaultPageSettings = pagesetup
        ' Print raises PrintPage, which reads EmvReceipt, so the receipt text must be complete
        ' first; every caller runs this after the result file loop.
        PrintDocument1.Print()
    End Sub
    Private Sub PrintDocument1_BeginPrint(ByVal sender As System.Object, ByVal e As System.Drawing.Printing.PrintEventArgs) Handles PrintDocument1.BeginPrint
    End Sub
    Private Sub PrintDocument1_EndPrint(ByVal sender As System.Object, ByVal e As System.Drawing.Printing.PrintEventArgs) Handles PrintDocument1.EndPrint
    End Sub
    ''' <summary>
    ''' Draws one page: company name, phone and address centred, the date and time, a dashed rule,
    ''' the centred failure banner, another rule, then one row per receipt entry. HasMorePages is
    ''' never set, so exactly one page is printed.
    ''' </summary>
    Private Sub PrintDocument1_PrintPage(ByVal sender As System.Object, ByVal e As System.Drawing.Printing.PrintPageEventArgs) Handles PrintDocument1.PrintPage
        Dim PageWidth, XPoint, YPoint As Single
        Dim ItemLineArray, Detail As String()
        Dim Fnt As New Font(ReceiptFontName, ReceiptFontSize)
        ' dd and tt receive the current date and time as strings, printed after "Date and time: ".
        dd = CStr(CDate(Today.ToShortDateString))
        tt = CStr(CDate(TimeOfDay.ToShortTimeString))
        Dim _xmm As Double
        ' Page width is PrinterPaperWidthOldWay scaled by the fixed divisor, unless that result is
        ' within 5 units of the printable width Graphics reports, in which case the reported width
        ' is used. For example, 280 against 283 uses 283; against 200 it keeps 280.
        _xmm = PrinterPaperWidthOldWay / 14.39640911223211
        If Math.Abs(_xmm - e.Graphics.VisibleClipBounds.Width) < 5 Then
            PageWidth = e.Graphics.VisibleClipBounds.Width
        Else
            PageWidth = PrinterPaperWidthOldWay / 14.39640911223211
        End If
        Const Failed As String = " *** THIS TRANSACTION FAILED *** "
        Const DateTimeLabel As String = "Date and time: "
        Dim PosInline As Integer
        Dim tmpString As String
        YPoint = PrintDocument1.DefaultPageSettings.Margins.Top
        '''''''''''''
        'JOB BEGINS
        '''''''''''''
        If True = True Then
            ' Centred lines use the width left after taking off hpm percent and halve the spare
            ' room: width 280, hpm 10 and text 100 wide give (252 - 100) / 2 = 76.
            XPoint = PageWidth - PageWidth * hpm / 100
            XPoint = (XPoint - e.Graphics.MeasureString(CompanyName1, Fnt).Width) / 2
            e.Graphics.DrawString(CompanyName1, Fnt, System.Drawing.Brushes.Black, XPoint, YPoint)
            YPoint = YPoint + Fnt.Height

            XPoint = PageWidth - PageWidth * hpm / 100
            XPoint = (XPoint - e.Graphics.MeasureString(CompanyPhone, Fnt).Width) / 2
            e.Graphics.DrawString(CompanyPhone, Fnt, System.Drawing.Brushes.Black, XPoint, YPoint)
            YPoint = YPoint + Fnt.Height

            XPoint = PageWidth - PageWidth * hpm / 100
            XPoint = (XPoint - e.Graphics.MeasureString(CompanyAddress, Fnt).Width) / 2
            e.Graphics.DrawString(CompanyAddress, Fnt, System.Drawing.Brushes.Black, XPoint, YPoint)
            YPoint = YPoint + Fnt.Height

            YPoint = YPoint + Fnt.Height
            e.Graphics.DrawString(DateTimeLabel & dd & " / " & tt, Fnt, System.Drawing.Brushes.Black, 0, YPoint)
            YPoint = YPoint + Fnt.Height
            YPoint = YPoint + Fnt.Height
            ' The rule grows one dash at a time until it is at least as wide as the usable width,
            ' so it fits any paper width and font.
            Line1 = "-"
            Do While PageWidth - PageWidth * hpm / 100 > e.Graphics.MeasureString(Line1, Fnt).Width
                Line1 = Line1 & "-"
            Loop
            e.Graphics.DrawString(Line1, Fnt, System.Drawing.Brushes.Black, 0, YPoint)
            YPoint = YPoint + Fnt.Height
            XPoint = PageWidth - PageWidth * hpm / 100
            XPoint = (XPoint - e.Graphics.MeasureString(Failed, Fnt).Width) / 2
            e.Graphics.DrawString(Failed, Fnt, System.Drawing.Brushes.Black, XPoint, YPoint)
            YPoint = YPoint + Fnt.Height
            e.Graphics.DrawString(Line1, Fnt, System.Drawing.Brushes.Black, 0, YPoint)
            YPoint = YPoint + Fnt.Height

            ' Splits the "~"-joined receipt built in Timer1_Tick back into entries; an extra blank
            ' line separates them from the banner.
            ItemLineArray = Trim(EmvReceipt).Split("~"c)
            YPoint = YPoint + Fnt.Height
            For PosInline = 0 To UBound(ItemLineArray)
                ' Each entry must hold an "=" and a non-empty key; text after a second "=" is not
                ' printed.
                Detail = Trim(ItemLineArray(PosInline)).Split("="c)
                ' The key is title-cased, so "ENTRYMETHOD" prints as "Entrymethod:", and the value
                ' is right-aligned against the usable width.
                tmpString = UCase(Strings.Left(Detail(0), 1)) & LCase(Strings.Right(Detail(0), Len(Detail(0)) - 1)) & ":"
                e.Graphics.DrawString(tmpString, Fnt, System.Drawing.Brushes.Black, 0, YPoint)
                XPoint = PageWidth - PageWidth * hpm / 100
                XPoint = (XPoint - e.Graphics.MeasureString(Detail(1), Fnt).Width)
                e.Graphics.DrawString(Detail(1), Fnt, System.Drawing.Brushes.Black, XPoint, YPoint)
                YPoint = YPoint + Fnt.Height
            Next
        End If
    End Sub
    Private Sub PrintDocument1_QueryPageSettings(ByVal sender As System.Object, ByVal e As System.Drawing.Printing.QueryPageSettingsEventArgs) Handles PrintDocument1.QueryPageSettings
    End Sub
    ''' <summary>
    ''' Pre-authorization launch. SaleType stays "Credit Sale", so the result gets the same tip,
    ''' partial approval, chip receipt and logging handling as a sale.
    ''' </summary>
    Private Sub Button10_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button10.Click
        ' Compare the time of the current click to the previously accepted click
        If (DateTime.UtcNow - m_LastAcceptedClick >= TimeSpan.FromSeconds(0.5)) Then
            Button10.Top = Button10.Top + 1
            Pause(0.04)
            Button10.Top = Button10.Top - 1
            ' PreAuthorization is the only state that tells this launch apart from a plain credit
            ' sale once the command has been sent.
            PreAuthorization = True
            SaleType = "Credit Sale"
            MerchantID = Trim(TextBox2.Text)
            UserID = Trim(Combo1.Text)
            Amount = Trim(TextAmount.Text)
            Invoice = Trim(Text3.Text)
            Employee = Trim(Text2.Text)

            Dim TestX As String = Trim(Text1.Text) ' X-Charge Path (Less the Result File option)
            If FExists(TestX) = True Then
                ' Contains the full path
                Dim TestY As String = Application.StartupPath & "\XCResultFile.txt"
                If FExists(TestY) = True Then
                    Kill(Application.StartupPath & "\XCResultFile.txt")
                End If
                Dim RetVal As Object, XCData As String
                ' Adds /RECEIPTINRESULT with the FIELDVALUES format on top of the sale switches;
                ' the Credit Sale branch collects the RECEIPT_ lines of the result into the chip
                ' receipt.
                XCData = "/TRANSACTIONTYPE:PREAUTH /LOCKTRANTYPE /AMOUNT:" & Trim(TextAmount.Text) & " /LOCKAMOUNT /MID:" & Trim(TextBox2.Text) & " /LOCKMID /RECEIPT:" & Trim(Text3.Text) & " /LOCKRECEIPT /CLERK:" & Trim(Text2.Text) & " /LOCKCLERK /RESULTFILE:" & Application.StartupPath & "\XCResultFile.txt" & " /AUTOCLOSE /SMALLWINDOW /STAYONTOP " & "/USERID:" & Trim(Combo1.Text) & " /PASSWORD:" & Trim(TextBox1.Text) & " /RECEIPTINRESULT /RECEIPTINRESULTFORMAT:FIELDVALUES"
                RetVal = Shell(Trim(Text1.Text) & " " & XCData, vbNormalFocus)
                Timer1.Enabled = False
                Timer1.Interval = 500
                Timer1.Enabled = True
            Else
                MsgBox(Trim(Text1.Text) & " is not a valid path or file name!", , "Error:")
            End If
            ' Update the time of the last accepted click
            m_LastAcceptedClick = DateTime.UtcNow
        End If
    End Sub
    ''' <summary>
    ''' Adjusts an earlier authorization, identified by txtRefNum, to a new total entered by staff.
    ''' </summary>
    Private Sub Button9_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button9.Click
        If (DateTime.UtcNow - m_LastAcceptedClick >= TimeSpan.FromSeconds(0.5)) Then
            Button9.Top = Button9.Top + 1
            Pause(0.04)
            Button9.Top = Button9.Top - 1

            SaleType = "Post Authorization"
            MerchantID = Trim(TextBox2.Text)
            UserID = Trim(Combo1.Text)
            'Amount - must be collected
            Invoice = Trim(Text3.Text)
            Employee = Trim(Text2.Text)
            ' The current total is kept so a successful result can add the difference to the
            ' invoice.
            OldAmount = TextAmount.Text
            ' inputbox1 is prefilled with the current amount. A numeric reply passes through CSng
            ' and is stored back as text, so "46.50" becomes "46.5"; anything else becomes 0.
            Amount = inputbox1("Enter the New Total:", TextAmount.Text)
            If IsNumeric(Amount) Then
                Amount = CSng(Amount)
            Else
                Amount = 0
            End If
            ' When CnclChck is True or the total is zero or less, the handler ends with nothing
            ' launched and the click time unchanged, so the next click is accepted at once.
            If CnclChck = True Or Amount <= 0 Then
                Exit Sub
            Else
                ' The amount box takes the new total so the /AMOUNT switch below sends it.
                TextAmount.Text = Amount
            End If

            Dim TestX As String = Trim(Text1.Text) ' X-Charge Path (Less the Result File option)
            If FExists(TestX) = True Then
                ' Contains the full path
                Dim TestY As String = Application.StartupPath & "\XCResultFile.txt"
                If FExists(TestY) = True Then
                    Kill(Application.StartupPath & "\XCResultFile.txt")
                End If
                Dim RetVal As Object, XCData As String
                ' ADJUSTMENT carries the original transaction ID from txtRefNum together with the
                ' new amount.
                XCData = "/TRANSACTIONTYPE:ADJUSTMENT /LOCKTRANTYPE /XCTRANSACTIONID:" & Trim(txtRefNum.Text) & " /LOCKXCTRANSACTIONID /AMOUNT:" & Trim(TextAmount.Text) & " /LOCKAMOUNT /MID:" & Trim(TextBox2.Text) & " /LOCKMID /RECEIPT:" & Trim(Text3.Text) & " /LOCKRECEIPT /CLERK:" & Trim(Text2.Text) & " /LOCKCLERK /RESULTFILE:" & Application.StartupPath & "\XCResultFile.txt" & " /AUTOCLOSE /SMALLWINDOW /STAYONTOP " & "/USERID:" & Trim(Combo1.Text) & " /PASSWORD:" & Trim(TextBox1.Text)
                ' From here on the launch, timer restart and click time update match the other
                ' transaction buttons.
                RetVal = Shell(Trim(Text1.Text) & " " & XCData, vbNormalFocus)
                Timer1.Enabled = False
                Timer1.Interval = 500
                Timer1.Enabled = True
            Else
                MsgBox(Trim(Text1.Text) & " is not a valid path or file name!", , "Error:")
            End If
            ' Update the time of the last accepted click
            m_LastAcceptedClick = DateTime.UtcNow
        End If
    End Sub
End Class
