Imports System.Data.SQLite
''' <summary>
''' Card payments through the ChargeItPro device service (ChargeItProClient.Device). The account
''' (UserID, password) and the station running the device service (Setup) are kept in the local
''' ChargeItPro table. Like XCHARGE and PCCharge: a sale reads its amount and invoice from the sale
''' in progress, an approval continues the checkout (CustomerInfo, or chargeit for a part of a
''' multiple payment) with the payment text "CC:****nnnn Approval:... UniqueTransID:<id>" that a
''' refund splits on "UniqueTransID:", and every answer is written to CCTransactionLog. The gift
''' buttons are numbered as XCHARGE's: 4 Balance, 6 Add Value, 7 Refund, 8 Sale; a gift sale
''' continues the checkout as a card sale does, and Add Value and Balance leave the form open.
''' </summary>
Partial Friend Class ChargeItPro

    Private Sub ChargeItPro_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        CenterForm(Me)
        OpenChargeItPro()
        Dim SQLConn As New SQLiteConnection(SQLConnectionString)
        Dim SQLCmd As New SQLiteCommand(SqlCommandString, SQLConn)
        SQLConn.Open()
        Dim ReadSQL As SQLiteDataReader = SQLCmd.ExecuteReader()
        Combo1.Items.Clear()
        Do While ReadSQL.Read()
            If Combo1.Items.Count = 0 Then
                Combo1.Text = ReadSQL("UserID").ToString
                TextBox1.Text = ReadSQL("password").ToString
                TextBox2.Text = ReadSQL("Setup").ToString
            End If
            Combo1.Items.Add(ReadSQL("UserID").ToString)
        Loop
        ReadSQL.Close()
        SQLConn.Close()
        If Not Refund Then
            If salesperson = "" Then salesperson = "none"
            Text2.Text = salesperson
            If Strings.Left(payment, 8) = "Multiple" Then
                If charge1 Then
                    TextAmount.Text = Form50Text1
                ElseIf charge2 Then
                    TextAmount.Text = Form50Text2
                Else
                    TextAmount.Text = Form50Text3
                End If
            Else
                amtcol = CSng(Form1.Text5.Text)
                TextAmount.Text = FormatNumber(amtcol, Decimals1, , , TriState.False)
            End If
            Text3.Text = invoiceid
        End If
        Refund = False
    End Sub

    ''' <summary>Sends one transaction, continues the sale on an approved one and logs the answer.</summary>
    Private Sub Transaction(ByVal tranType As String)
        Dim device As New ChargeItProClient.Device With {.UserID = Trim(Combo1.Text), .Password = TextBox1.Text, .Setup = Trim(TextBox2.Text)}
        Dim amount As String = Trim(TextAmount.Text), invoice As String = Trim(Text3.Text), employee As String = Trim(Text2.Text)
        Dim approved As Boolean = device.Process(tranType, amount, invoice, Trim(TextBox_UniqueTransRef.Text))
        MsgBox(device.ResultText & vbNewLine & "Approval: " & device.ApprovalCode & vbNewLine & "UniqueTransID: " & device.UniqueTransID & If(device.Balance <> "", vbNewLine & "Balance: " & device.Balance, ""), If(approved, MsgBoxStyle.Information, MsgBoxStyle.Critical), tranType)

        OpenCCTransactionLog()
        Dim SQLConn As New SQLiteConnection(SQLConnectionString)
        SQLConn.Open()
        Dim SQLCmd As New SQLiteCommand("INSERT INTO " & TableString & " (DT, Integration, UserID, Amount, Invoice, Employee, Last4Digits, Approval, PaymentType, TransactionType, ErrorCode, ErrorMessage) VALUES (@DT, @Integration, @UserID, @Amount, @Invoice, @Employee, @Last4Digits, @Approval, @PaymentType, @TransactionType, @ErrorCode, @ErrorMessage)", SQLConn)
        SQLCmd.Parameters.AddWithValue("@DT", DateTime.Now)
        SQLCmd.Parameters.AddWithValue("@Integration", "ChargeItPro")
        SQLCmd.Parameters.AddWithValue("@UserID", device.UserID)
        SQLCmd.Parameters.AddWithValue("@Amount", amount)
        SQLCmd.Parameters.AddWithValue("@Invoice", invoice)
        SQLCmd.Parameters.AddWithValue("@Employee", employee)
        SQLCmd.Parameters.AddWithValue("@Last4Digits", device.AccountLast4)
        SQLCmd.Parameters.AddWithValue("@Approval", device.ApprovalCode & " UniqueTransID:" & device.UniqueTransID)
        SQLCmd.Parameters.AddWithValue("@PaymentType", device.CardType)
        SQLCmd.Parameters.AddWithValue("@TransactionType", tranType)
        SQLCmd.Parameters.AddWithValue("@ErrorCode", If(approved, "APPROVED", "DECLINED"))
        SQLCmd.Parameters.AddWithValue("@ErrorMessage", device.ResultText)
        SQLCmd.ExecuteNonQuery()
        SQLConn.Close()

        If Not approved Then Exit Sub
        If tranType = "CreditSale" Or tranType = "DebitSale" Or tranType = "GiftSale" Then
            If Strings.Left(payment, 8) <> "Multiple" Then
                payment = "CC:****" & device.AccountLast4 & " Approval:" & device.ApprovalCode & " UniqueTransID:" & device.UniqueTransID
                Me.Dispose()
                CustomerInfo()
            Else
                If Len(payment) > 11 Then
                    payment = "Multiple: CC:" & device.AccountLast4 & " " & Mid(payment, 11, Len(payment) - 10)
                Else
                    payment = "Multiple: CC:" & device.AccountLast4 & " "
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
        ElseIf tranType <> "GiftAddValue" And tranType <> "GiftBalance" Then
            Me.Dispose()
        End If
    End Sub

    Private Sub Button17_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button17.Click
        Transaction("CreditSale")
    End Sub

    Private Sub Button18_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button18.Click
        Transaction("DebitSale")
    End Sub

    Private Sub Button19_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button19.Click
        Transaction("CreditReturn")
    End Sub

    Private Sub Button20_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button20.Click
        Transaction("DebitReturn")
    End Sub

    Private Sub Button9_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button9.Click
        Transaction("Void")
    End Sub

    Private Sub Button8_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button8.Click
        Transaction("GiftSale")
    End Sub

    Private Sub Button6_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button6.Click
        Transaction("GiftAddValue")
    End Sub

    Private Sub Button4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button4.Click
        Transaction("GiftBalance")
    End Sub

    Private Sub Button7_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button7.Click
        Transaction("GiftReturn")
    End Sub

    Private Sub Button21_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button21.Click
        Me.Dispose()
        ChangeProcessor.ShowDialog()
    End Sub

    Private Sub Button22_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button22.Click
        If Button17.Visible = True Then
            CloseAllFormsBut1()
            MultiPayAmnts = ""
            Form1.Show()
            Form1.Activate()
        Else
            Me.Dispose()
        End If
    End Sub

    ''' <summary>Saves the account: a new UserID is added, a known one gets the password and Setup shown.</summary>
    Private Sub Button3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button3.Click
        If Trim(Combo1.Text) = "" Or Trim(TextBox1.Text) = "" Or Trim(TextBox2.Text) = "" Then
            MsgBox("Please enter a UserID, Password and the Setup (the station running the device service) first!", MsgBoxStyle.Critical, "Error")
            Exit Sub
        End If
        OpenChargeItPro()
        Dim SQLConn As New SQLiteConnection(SQLConnectionString)
        SQLConn.Open()
        Dim SQLCmd As New SQLiteCommand("UPDATE " & TableString & " SET [password] = @password, Setup = @Setup WHERE UserID = @UserID", SQLConn)
        SQLCmd.Parameters.AddWithValue("@password", TextBox1.Text)
        SQLCmd.Parameters.AddWithValue("@Setup", Trim(TextBox2.Text))
        SQLCmd.Parameters.AddWithValue("@UserID", Trim(Combo1.Text))
        If SQLCmd.ExecuteNonQuery() = 0 Then
            SQLCmd.CommandText = "INSERT INTO " & TableString & " (UserID, [password], Setup) VALUES (@UserID, @password, @Setup)"
            SQLCmd.ExecuteNonQuery()
            Combo1.Items.Add(Trim(Combo1.Text))
        End If
        SQLConn.Close()
        MsgBox("Operation Completed!", MsgBoxStyle.Information, "Done")
    End Sub

    Private Sub Button5_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button5.Click
        Combo1.Text = ""
        TextBox1.Text = ""
        TextBox2.Text = ""
    End Sub
End Class
