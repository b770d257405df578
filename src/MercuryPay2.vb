' Loading fills the terminal credentials from the first stored row and, unless a refund is
' underway, the salesperson, amount and invoice for the current payment; the Refund flag is
' cleared on every load. Each transaction button passes one transaction code to Transaction.
' Transaction sends the amount, invoice, reference number and employee to the terminal, shows
' every returned field, logs the answer, and advances the checkout only on approval. For a
' multiple payment, the charge1, charge2 and charge3 flags choose which Form50 amount is charged,
' and they are cleared in that same order. Saving the credentials writes the row that Load reads
' back.
Imports System.Data.SQLite
''' <summary>
''' Card payments through Mercury's terminal service (MercuryTerminalClient.Terminal), the second
''' Mercury integration: the terminal (TerminalID, TerminalSerial) and the API key and password are
''' kept in the local MercuryPay2 table. TextBox1 holds the invoice number where the sibling forms
''' use Text3. Like MercuryPay: an approved sale continues the checkout (CustomerInfo, or chargeit
''' for a part of a multiple payment) with the payment text "CC:****nnnn Auth:... Ref#:<ref>", which
''' a refund splits on "Ref#:"; every answer is written to CCTransactionLog. A gift sale continues
''' the checkout as a card sale does; gift Issue, Add Value and Balance leave the form open.
''' </summary>
Partial Friend Class MercuryPay2

    Private Sub MercuryPay2_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        CenterForm(Me)
        OpenMercuryPay2()
        Dim SQLConn As New SQLiteConnection(SQLConnectionString)
        Dim SQLCmd As New SQLiteCommand(SqlCommandString, SQLConn)
        SQLConn.Open()
        Dim ReadSQL As SQLiteDataReader = SQLCmd.ExecuteReader()
        ' Only the first row the query returns is read; with no row the four boxes stay as
        ' designed.
        If ReadSQL.Read() Then
            txtTerminalID.Text = ReadSQL("TerminalID").ToString
            txtTerminalSerial.Text = ReadSQL("TerminalSerial").ToString
            txtApiKey.Text = ReadSQL("ApiKey").ToString
            txtApiPassword.Text = ReadSQL("ApiPassword").ToString
        End If
        ReadSQL.Close()
        SQLConn.Close()
        ' On a refund the salesperson, amount and invoice boxes are left as the caller set them;
        ' resetting Refund afterwards makes the next opening fill them again.
        If Not Refund Then
            If salesperson = "" Then salesperson = "none"
            Text2.Text = salesperson
            ' The first flag still set picks the amount, so with charge1 already cleared and
            ' charge2 set, Form50Text2 is charged; with neither set, the third amount is used.
            If Strings.Left(payment, 8) = "Multiple" Then
                If charge1 Then
                    TextAmount.Text = Form50Text1
                ElseIf charge2 Then
                    TextAmount.Text = Form50Text2
                Else
                    TextAmount.Text = Form50Text3
                End If
            Else
                ' The last two FormatNumber arguments turn off digit grouping, so 1234.5 with
                ' Decimals1 = 2 shows "1234.50", not "1,234.50".
                amtcol = CSng(Form1.Text5.Text)
                TextAmount.Text = FormatNumber(amtcol, Decimals1, , , TriState.False)
            End If
            TextBox1.Text = invoiceid
        End If
        Refund = False
    End Sub

    ''' <summary>Sends one transaction, continues the sale on an approved one and logs the answer.</summary>
    Private Sub Transaction(ByVal tranCode As String)
        ' The password is passed untrimmed, matching how Button3 stores it, so spaces that belong
        ' to it survive.
        Dim terminal As New MercuryTerminalClient.Terminal With {.TerminalID = Trim(txtTerminalID.Text), .TerminalSerial = Trim(txtTerminalSerial.Text), .ApiKey = Trim(txtApiKey.Text), .ApiPassword = txtApiPassword.Text}
        Dim amount As String = Trim(TextAmount.Text), invoice As String = Trim(TextBox1.Text), employee As String = Trim(Text2.Text)
        Dim r As Dictionary(Of String, String) = terminal.Process(tranCode, amount, invoice, Trim(txtRefNum.Text), employee)
        Dim sb As New System.Text.StringBuilder
        For Each kvp As KeyValuePair(Of String, String) In r
            sb.AppendFormat("{0}: {1}{2}", kvp.Key, kvp.Value, Environment.NewLine)
        Next
        Dim approved As Boolean = r("CmdStatus") = "Approved"
        MsgBox(sb.ToString, If(approved, MsgBoxStyle.Information, MsgBoxStyle.Critical), r("CmdStatus"))
        Dim last4 As String = "", auth As String = "", refNo As String = "", cardType As String = ""
        ' Fields the answer lacks stay empty, so the log row and payment text are still built;
        ' Right returns the whole number when it is shorter than four characters.
        If r.ContainsKey("AcctNo") Then last4 = Strings.Right(r("AcctNo"), 4)
        If r.ContainsKey("AuthCode") Then auth = r("AuthCode")
        If r.ContainsKey("RefNo") Then refNo = r("RefNo")
        If r.ContainsKey("CardType") Then cardType = r("CardType")

        OpenCCTransactionLog()
        Dim SQLConn As New SQLiteConnection(SQLConnectionString)
        SQLConn.Open()
        ' The table name comes from the shared TableString, so OpenCCTransactionLog must run just
        ' before this command is built.
        Dim SQLCmd As New SQLiteCommand("INSERT INTO " & TableString & " (DT, Integration, MerchantID, UserID, Amount, Invoice, Employee, Last4Digits, Approval, PaymentType, TransactionType, ErrorCode, ErrorMessage) VALUES (@DT, @Integration, @MerchantID, @UserID, @Amount, @Invoice, @Employee, @Last4Digits, @Approval, @PaymentType, @TransactionType, @ErrorCode, @ErrorMessage)", SQLConn)
        SQLCmd.Parameters.AddWithValue("@DT", DateTime.Now)
        SQLCmd.Parameters.AddWithValue("@Integration", "MercuryPay2")
        ' The terminal ID and serial go into the MerchantID and UserID columns that the log shares
        ' with other integrations.
        SQLCmd.Parameters.AddWithValue("@MerchantID", terminal.TerminalID)
        SQLCmd.Parameters.AddWithValue("@UserID", terminal.TerminalSerial)
        SQLCmd.Parameters.AddWithValue("@Amount", amount)
        SQLCmd.Parameters.AddWithValue("@Invoice", invoice)
        SQLCmd.Parameters.AddWithValue("@Employee", employee)
        SQLCmd.Parameters.AddWithValue("@Last4Digits", last4)
        ' This always holds " Ref#:", even when the auth code and reference are both empty.
        SQLCmd.Parameters.AddWithValue("@Approval", auth & " Ref#:" & refNo)
        SQLCmd.Parameters.AddWithValue("@PaymentType", cardType)
        SQLCmd.Parameters.AddWithValue("@TransactionType", tranCode)
        SQLCmd.Parameters.AddWithValue("@ErrorCode", r("CmdStatus"))
        SQLCmd.Parameters.AddWithValue("@ErrorMessage", r("TextResponse"))
        SQLCmd.ExecuteNonQuery()
        SQLConn.Close()

        ' A declined answer has been shown and logged, and the form stays open for another try.
        If Not approved Then Exit Sub
        If tranCode = "Sale" Or tranCode = "DebitSale" Or tranCode = "GiftSale" Then
            If Strings.Left(payment, 8) <> "Multiple" Then
                ' AcctNo "XXXX1234", AuthCode "A1" and RefNo "99" give "CC:****1234 Auth:A1
                ' Ref#:99".
                payment = "CC:****" & last4 & " Auth:" & auth & " Ref#:" & refNo
                Me.Dispose()
                CustomerInfo()
            Else
                ' Mid from position 11 keeps everything after the ten-character "Multiple: "
                ' prefix, so the new card goes in front: "Multiple: CC:5678 " becomes "Multiple:
                ' CC:1234 CC:5678 ".
                If Len(payment) > 11 Then
                    payment = "Multiple: CC:" & last4 & " " & Mid(payment, 11, Len(payment) - 10)
                Else
                    payment = "Multiple: CC:" & last4 & " "
                End If
                ' Clearing the flag that Load used to pick the amount lets chargeit move on to the
                ' next amount of the multiple payment.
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
        ElseIf tranCode <> "GiftIssue" And tranCode <> "GiftAddValue" And tranCode <> "GiftBalance" Then
            Me.Dispose()
        End If
    End Sub

    Private Sub Button17_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button17.Click
        Transaction("Sale")
    End Sub

    Private Sub Button13_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button13.Click
        Transaction("DebitSale")
    End Sub

    Private Sub Button19_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button19.Click
        Transaction("Return")
    End Sub

    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
        Transaction("DebitReturn")
    End Sub

    Private Sub Button9_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button9.Click
        Transaction("VoidSale")
    End Sub

    Private Sub Button8_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button8.Click
        Transaction("GiftSale")
    End Sub

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        Transaction("GiftIssue")
    End Sub

    Private Sub Button4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button4.Click
        Transaction("GiftBalance")
    End Sub

    Private Sub Button6_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button6.Click
        Transaction("GiftAddValue")
    End Sub

    Private Sub Button7_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button7.Click
        Transaction("GiftReturn")
    End Sub

    Private Sub Button21_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button21.Click
        Me.Dispose()
        ChangeProcessor.ShowDialog()
    End Sub

    Private Sub Button22_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button22.Click
        ' A visible Sale button means a sale is in progress, so cancelling drops it: only Form1
        ' stays open, and the multiple payment amounts are cleared.
        If Button17.Visible = True Then
            CloseAllFormsBut1()
            MultiPayAmnts = ""
            Form1.Show()
            Form1.Activate()
        Else
            Me.Dispose()
        End If
    End Sub

    ''' <summary>Saves the terminal: a known TerminalID and serial get the key and password shown.</summary>
    Private Sub Button3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button3.Click
        ' All four fields are required; the password is checked trimmed but stored as typed.
        If Trim(txtTerminalID.Text) = "" Or Trim(txtTerminalSerial.Text) = "" Or Trim(txtApiKey.Text) = "" Or Trim(txtApiPassword.Text) = "" Then
            MsgBox("Please enter the TerminalID, TerminalSerial, ApiKey and ApiPassword first!", MsgBoxStyle.Critical, "Error")
            Exit Sub
        End If
        OpenMercuryPay2()
        Dim SQLConn As New SQLiteConnection(SQLConnectionString)
        SQLConn.Open()
        ' Load reads back only the first row its query returns.
        Dim SQLCmd As New SQLiteCommand("INSERT OR REPLACE INTO " & TableString & " (TerminalID, TerminalSerial, ApiKey, ApiPassword) VALUES (@TerminalID, @TerminalSerial, @ApiKey, @ApiPassword)", SQLConn)
        SQLCmd.Parameters.AddWithValue("@TerminalID", Trim(txtTerminalID.Text))
        SQLCmd.Parameters.AddWithValue("@TerminalSerial", Trim(txtTerminalSerial.Text))
        SQLCmd.Parameters.AddWithValue("@ApiKey", Trim(txtApiKey.Text))
        SQLCmd.Parameters.AddWithValue("@ApiPassword", txtApiPassword.Text)
        SQLCmd.ExecuteNonQuery()
        SQLConn.Close()
        MsgBox("Operation Completed!", MsgBoxStyle.Information, "Done")
    End Sub
End Class
