Imports System.Web

Partial Public Class MerchantWARE
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Runs on every timer tick and polls for the terminal's result file next to the executable.
    ''' When the file appears and is no longer locked, the handler reads it and either reports an
    ''' error, or parses the status and EMV data. It then settles the sale's payment string and
    ''' writes a row to the card transaction log. Otherwise it counts the tick, so the Button18
    ''' escape can be shown after a long wait.
    ''' </summary>
    Private Sub Timer1_Tick(sender As System.Object, e As System.EventArgs) Handles Timer1.Tick

        Dim tmpStr As String
        ' One connection and command pair is reused by both log inserts below; each insert opens
        ' and closes its own connection.
        Dim conn As System.Data.SQLite.SQLiteConnection
        Dim cmd As System.Data.SQLite.SQLiteCommand
        ' Both checks are needed: the file may exist while the terminal program is still writing
        ' it, and reading it then would yield a truncated result.
        If Module1.FExists(Application.StartupPath & "\CayGenOutput.txt") = True And Module1.IsFileInUse(Application.StartupPath & "\CayGenOutput.txt") = False Then

            ' Stopping the timer first keeps a later tick from processing the same file again
            ' while message boxes are open on this one.
            Timer1.Enabled = False
            xmlString = ""
            FileOpen(1, Application.StartupPath & "\CayGenOutput.txt", OpenMode.Input)
            Do Until EOF(1)
                ' Each line is prefixed with a CR/LF, so the text starts with a line break. The
                ' tag lookups below search for markers and are unaffected by it.
                xmlString = xmlString & vbCrLf & LineInput(1)
            Loop
            FileClose(1)
            ' The output file is removed once read, so a later poll cannot mistake this result for
            ' a new transaction.
            Call KillOutputFile()

            ' A non-empty Error element means the terminal never produced a transaction result, so
            ' none of the result fields are parsed.
            tmpStr = Module1.GetStringBetween(xmlString, "<Error>", "</Error>")
            If Trim(tmpStr) <> "" Then
                ' The comparison is exact after trimming, so only this precise text gets the
                ' friendlier connection message; any other error text is shown as received.
                If Trim(tmpStr) = "5   Unable to connect to the remote server" Then
                    MsgBox("Could not connect to the device. Check the IP address.", MsgBoxStyle.Critical + MsgBoxStyle.OkOnly, "Error")
                Else
                    MsgBox(tmpStr, MsgBoxStyle.Critical + MsgBoxStyle.OkOnly, "Error")
                End If
                Button18.Visible = True
                ' Shows Button18 and runs its Click handler directly. The early exit skips both
                ' the transaction log insert and the Ticks1 increment.
                Button18_Click(Button18, New System.EventArgs())
                Exit Sub
            End If

            ' EMV and EmvReceipt are reset on every result, so a magnetic-stripe or declined
            ' result never reuses chip data from an earlier card.
            EMV = False
            EmvReceipt = ""

            ' These fields live on the form, not in this method, so the receipt and logging code
            ' can read them after this handler returns.
            Status = Module1.GetStringBetween(xmlString, "<Status>", "</Status>")
            AuthorizationCode = Module1.GetStringBetween(xmlString, "<AuthorizationCode>", "</AuthorizationCode>")
            AccountNumber = Module1.GetStringBetween(xmlString, "<AccountNumber>", "</AccountNumber>")
            Token = Module1.GetStringBetween(xmlString, "<Token>", "</Token>")
            PaymentType = Module1.GetStringBetween(xmlString, "<PaymentType>", "</PaymentType>")
            TransactionType = Module1.GetStringBetween(xmlString, "<TransactionType>", "</TransactionType>")
            ErrorMessage1 = Module1.GetStringBetween(xmlString, "<ErrorMessage>", "</ErrorMessage>")
            ' CSng throws if AmountApproved is missing or not numeric, so every non-error result
            ' must carry this element.
            AmountApproved = CSng(Module1.GetStringBetween(xmlString, "<AmountApproved>", "</AmountApproved>"))

            ' A non-empty Aid element is the only test for a chip transaction; without it
            ' EmvReceipt stays empty.
            If Module1.GetStringBetween(xmlString, "<Aid>", "</Aid>") <> "" Then
                EMV = True
                Dim VisaOrMastercard As Boolean = False
                ' Only the first 4 or 6 characters of the label are compared, ignoring case. "VISA
                ' CREDIT" and "Mastercard" both set VisaOrMastercard, which later drops
                ' CardExpiryDate from the receipt.
                If LCase(Strings.Left(Module1.GetStringBetween(xmlString, "<ApplicationLabel>", "</ApplicationLabel>"), 4)) = "visa" Or LCase(Strings.Left(Module1.GetStringBetween(xmlString, "<ApplicationLabel>", "</ApplicationLabel>"), 6)) = "master" Then
                    VisaOrMastercard = True
                End If
                Dim tmpStr1 As String = Module1.GetStringBetween(xmlString, "<EMV>", "</EMV>")
                ' An empty element such as <Tag></Tag> becomes <Tag><Tag>. After the next replace
                ' and split, that piece ends in ">" and is blanked, so empty elements never reach
                ' the receipt.
                tmpStr1 = Replace(tmpStr1, "></", "><", , , CompareMethod.Binary)
                tmpStr1 = Replace(tmpStr1, "</", "~", , , CompareMethod.Binary)
                ' Every closing tag is now "~", so <Aid>A0</Aid><Label>VISA</Label> splits into
                ' "<Aid>A0", "Aid><Label>VISA" and "Label>".
                Dim lines() As String = Trim(tmpStr1).Split(New Char() {"~"c})
                Dim l, i As Integer
                Dim l1() As String
                For i = 0 To UBound(lines)
                    ' A piece ending in ">" carries no value, like the trailing "Label>" piece or
                    ' an emptied element, and is skipped.
                    If Strings.Right(Trim(lines(i)), 1) = ">" Then
                        lines(i) = ""
                    Else
                        ' Splitting on ">" leaves the value as the last piece and "<Tag" just
                        ' before it. For "Aid><Label>VISA", l1 is {"Aid","<Label","VISA"} and l is
                        ' 2.
                        l1 = Trim(lines(i)).Split(New Char() {">"c})
                        l = Trim(lines(i)).Split(New Char() {">"c}).Length() - 1
                        ' The first kept pair starts the receipt string with no separator; later
                        ' pairs are prefixed with "~" in the other branch.
                        If Trim(EmvReceipt) = "" Then
                            ' Right(…, Len-1) strips the leading "<" from the tag name. Each
                            ' excluded name is compared only as a lower-cased prefix of that
                            ' length, so any tag beginning with one of these names is also left
                            ' out.
                            If LCase(Strings.Left(Strings.Right(Trim(l1(l - 1)), Len(Trim(l1(l - 1))) - 1), 21)) <> "applicationexpirydate" _
                            AndAlso LCase(Strings.Left(Strings.Right(Trim(l1(l - 1)), Len(Trim(l1(l - 1))) - 1), 24)) <> "applicationeffectivedate" _
                            AndAlso LCase(Strings.Left(Strings.Right(Trim(l1(l - 1)), Len(Trim(l1(l - 1))) - 1), 29)) <> "applicationinterchangeprofile" _
                            AndAlso LCase(Strings.Left(Strings.Right(Trim(l1(l - 1)), Len(Trim(l1(l - 1))) - 1), 24)) <> "applicationversionnumber" _
                            AndAlso LCase(Strings.Left(Strings.Right(Trim(l1(l - 1)), Len(Trim(l1(l - 1))) - 1), 29)) <> "applicationtransactioncounter" _
                            AndAlso LCase(Strings.Left(Strings.Right(Trim(l1(l - 1)), Len(Trim(l1(l - 1))) - 1), 23)) <> "applicationusagecontrol" _
                            AndAlso LCase(Strings.Left(Strings.Right(Trim(l1(l - 1)), Len(Trim(l1(l - 1))) - 1), 24)) <> "applicationpreferredname" _
                            AndAlso LCase(Strings.Left(Strings.Right(Trim(l1(l - 1)), Len(Trim(l1(l - 1))) - 1), 22)) <> "applicationdisplayname" _
                            AndAlso LCase(Strings.Left(Strings.Right(Trim(l1(l - 1)), Len(Trim(l1(l - 1))) - 1), 9)) <> "maskedpan" _
                            AndAlso LCase(Strings.Left(Strings.Right(Trim(l1(l - 1)), Len(Trim(l1(l - 1))) - 1), 17)) <> "pansequencenumber" _
                            AndAlso LCase(Strings.Left(Strings.Right(Trim(l1(l - 1)), Len(Trim(l1(l - 1))) - 1), 10)) <> "cvmresults" _
                            AndAlso LCase(Strings.Left(Strings.Right(Trim(l1(l - 1)), Len(Trim(l1(l - 1))) - 1), 21)) <> "issuerapplicationdata" _
                            AndAlso LCase(Strings.Left(Strings.Right(Trim(l1(l - 1)), Len(Trim(l1(l - 1))) - 1), 27)) <> "terminalverificationresults" _
                            AndAlso LCase(Strings.Left(Strings.Right(Trim(l1(l - 1)), Len(Trim(l1(l - 1))) - 1), 19)) <> "unpredictablenumber" _
                            AndAlso LCase(Strings.Left(Strings.Right(Trim(l1(l - 1)), Len(Trim(l1(l - 1))) - 1), 16)) <> "amountauthorized" _
                            AndAlso LCase(Strings.Left(Strings.Right(Trim(l1(l - 1)), Len(Trim(l1(l - 1))) - 1), 11)) <> "amountother" _
                            AndAlso LCase(Strings.Left(Strings.Right(Trim(l1(l - 1)), Len(Trim(l1(l - 1))) - 1), 12)) <> "posentrymode" _
                            AndAlso LCase(Strings.Left(Strings.Right(Trim(l1(l - 1)), Len(Trim(l1(l - 1))) - 1), 12)) <> "terminaltype" _
                            AndAlso LCase(Strings.Left(Strings.Right(Trim(l1(l - 1)), Len(Trim(l1(l - 1))) - 1), 15)) <> "ifdserialnumber" _
                            AndAlso LCase(Strings.Left(Strings.Right(Trim(l1(l - 1)), Len(Trim(l1(l - 1))) - 1), 19)) <> "terminalcountrycode" _
                            AndAlso LCase(Strings.Left(Strings.Right(Trim(l1(l - 1)), Len(Trim(l1(l - 1))) - 1), 10)) <> "terminalid" _
                            AndAlso LCase(Strings.Left(Strings.Right(Trim(l1(l - 1)), Len(Trim(l1(l - 1))) - 1), 25)) <> "terminalactioncodedefault" _
                            AndAlso LCase(Strings.Left(Strings.Right(Trim(l1(l - 1)), Len(Trim(l1(l - 1))) - 1), 24)) <> "terminalactioncodedenial" _
                            AndAlso LCase(Strings.Left(Strings.Right(Trim(l1(l - 1)), Len(Trim(l1(l - 1))) - 1), 24)) <> "terminalactioncodeonline" _
                            AndAlso LCase(Strings.Left(Strings.Right(Trim(l1(l - 1)), Len(Trim(l1(l - 1))) - 1), 15)) <> "transactiontype" _
                            AndAlso LCase(Strings.Left(Strings.Right(Trim(l1(l - 1)), Len(Trim(l1(l - 1))) - 1), 23)) <> "transactioncurrencycode" _
                            AndAlso LCase(Strings.Left(Strings.Right(Trim(l1(l - 1)), Len(Trim(l1(l - 1))) - 1), 28)) <> "transactionstatusinformation" _
                            AndAlso LCase(Strings.Left(Strings.Right(Trim(l1(l - 1)), Len(Trim(l1(l - 1))) - 1), 25)) <> "cryptograminformationdata" _
                            AndAlso LCase(Strings.Left(Strings.Right(Trim(l1(l - 1)), Len(Trim(l1(l - 1))) - 1), 9)) <> "cvmmethod" _
                            AndAlso LCase(Strings.Left(Strings.Right(Trim(l1(l - 1)), Len(Trim(l1(l - 1))) - 1), 23)) <> "issueractioncodedefault" _
                            AndAlso LCase(Strings.Left(Strings.Right(Trim(l1(l - 1)), Len(Trim(l1(l - 1))) - 1), 22)) <> "issueractioncodedenial" _
                            AndAlso LCase(Strings.Left(Strings.Right(Trim(l1(l - 1)), Len(Trim(l1(l - 1))) - 1), 22)) <> "issueractioncodeonline" _
                            AndAlso LCase(Strings.Left(Strings.Right(Trim(l1(l - 1)), Len(Trim(l1(l - 1))) - 1), 25)) <> "authorizationresponsecode" Then
                                ' The empty Then branch means an expiry date is left off for Visa
                                ' or Mastercard labels; all other card labels keep it.
                                If VisaOrMastercard = True And LCase(Strings.Left(Strings.Right(Trim(l1(l - 1)), Len(Trim(l1(l - 1))) - 1), 14)) = "cardexpirydate" Then
                                Else
                                    ' Pairs are stored as Name=Value, so "<Label" and "VISA"
                                    ' become "Label=VISA".
                                    EmvReceipt = Strings.Right(Trim(l1(l - 1)), Len(Trim(l1(l - 1))) - 1) & "=" & l1(l)
                                End If
                            End If
                        Else
                            ' This list must stay identical to the one above, or the first kept
                            ' pair would follow different rules from the rest.
                            If LCase(Strings.Left(Strings.Right(Trim(l1(l - 1)), Len(Trim(l1(l - 1))) - 1), 21)) <> "applicationexpirydate" _
                            AndAlso LCase(Strings.Left(Strings.Right(Trim(l1(l - 1)), Len(Trim(l1(l - 1))) - 1), 24)) <> "applicationeffectivedate" _
                            AndAlso LCase(Strings.Left(Strings.Right(Trim(l1(l - 1)), Len(Trim(l1(l - 1))) - 1), 29)) <> "applicationinterchangeprofile" _
                            AndAlso LCase(Strings.Left(Strings.Right(Trim(l1(l - 1)), Len(Trim(l1(l - 1))) - 1), 24)) <> "applicationversionnumber" _
                            AndAlso LCase(Strings.Left(Strings.Right(Trim(l1(l - 1)), Len(Trim(l1(l - 1))) - 1), 29)) <> "applicationtransactioncounter" _
                            AndAlso LCase(Strings.Left(Strings.Right(Trim(l1(l - 1)), Len(Trim(l1(l - 1))) - 1), 23)) <> "applicationusagecontrol" _
                            AndAlso LCase(Strings.Left(Strings.Right(Trim(l1(l - 1)), Len(Trim(l1(l - 1))) - 1), 24)) <> "applicationpreferredname" _
                            AndAlso LCase(Strings.Left(Strings.Right(Trim(l1(l - 1)), Len(Trim(l1(l - 1))) - 1), 22)) <> "applicationdisplayname" _
                            AndAlso LCase(Strings.Left(Strings.Right(Trim(l1(l - 1)), Len(Trim(l1(l - 1))) - 1), 9)) <> "maskedpan" _
                            AndAlso LCase(Strings.Left(Strings.Right(Trim(l1(l - 1)), Len(Trim(l1(l - 1))) - 1), 17)) <> "pansequencenumber" _
                            AndAlso LCase(Strings.Left(Strings.Right(Trim(l1(l - 1)), Len(Trim(l1(l - 1))) - 1), 10)) <> "cvmresults" _
                            AndAlso LCase(Strings.Left(Strings.Right(Trim(l1(l - 1)), Len(Trim(l1(l - 1))) - 1), 21)) <> "issuerapplicationdata" _
                            AndAlso LCase(Strings.Left(Strings.Right(Trim(l1(l - 1)), Len(Trim(l1(l - 1))) - 1), 27)) <> "terminalverificationresults" _
                            AndAlso LCase(Strings.Left(Strings.Right(Trim(l1(l - 1)), Len(Trim(l1(l - 1))) - 1), 19)) <> "unpredictablenumber" _
                            AndAlso LCase(Strings.Left(Strings.Right(Trim(l1(l - 1)), Len(Trim(l1(l - 1))) - 1), 16)) <> "amountauthorized" _
                            AndAlso LCase(Strings.Left(Strings.Right(Trim(l1(l - 1)), Len(Trim(l1(l - 1))) - 1), 11)) <> "amountother" _
                            AndAlso LCase(Strings.Left(Strings.Right(Trim(l1(l - 1)), Len(Trim(l1(l - 1))) - 1), 12)) <> "posentrymode" _
                            AndAlso LCase(Strings.Left(Strings.Right(Trim(l1(l - 1)), Len(Trim(l1(l - 1))) - 1), 12)) <> "terminaltype" _
                            AndAlso LCase(Strings.Left(Strings.Right(Trim(l1(l - 1)), Len(Trim(l1(l - 1))) - 1), 15)) <> "ifdserialnumber" _
                            AndAlso LCase(Strings.Left(Strings.Right(Trim(l1(l - 1)), Len(Trim(l1(l - 1))) - 1), 19)) <> "terminalcountrycode" _
                            AndAlso LCase(Strings.Left(Strings.Right(Trim(l1(l - 1)), Len(Trim(l1(l - 1))) - 1), 10)) <> "terminalid" _
                            AndAlso LCase(Strings.Left(Strings.Right(Trim(l1(l - 1)), Len(Trim(l1(l - 1))) - 1), 25)) <> "terminalactioncodedefault" _
                            AndAlso LCase(Strings.Left(Strings.Right(Trim(l1(l - 1)), Len(Trim(l1(l - 1))) - 1), 24)) <> "terminalactioncodedenial" _
                            AndAlso LCase(Strings.Left(Strings.Right(Trim(l1(l - 1)), Len(Trim(l1(l - 1))) - 1), 24)) <> "terminalactioncodeonline" _
                            AndAlso LCase(Strings.Left(Strings.Right(Trim(l1(l - 1)), Len(Trim(l1(l - 1))) - 1), 15)) <> "transactiontype" _
                            AndAlso LCase(Strings.Left(Strings.Right(Trim(l1(l - 1)), Len(Trim(l1(l - 1))) - 1), 23)) <> "transactioncurrencycode" _
                            AndAlso LCase(Strings.Left(Strings.Right(Trim(l1(l - 1)), Len(Trim(l1(l - 1))) - 1), 28)) <> "transactionstatusinformation" _
                            AndAlso LCase(Strings.Left(Strings.Right(Trim(l1(l - 1)), Len(Trim(l1(l - 1))) - 1), 25)) <> "cryptograminformationdata" _
                            AndAlso LCase(Strings.Left(Strings.Right(Trim(l1(l - 1)), Len(Trim(l1(l - 1))) - 1), 9)) <> "cvmmethod" _
                            AndAlso LCase(Strings.Left(Strings.Right(Trim(l1(l - 1)), Len(Trim(l1(l - 1))) - 1), 23)) <> "issueractioncodedefault" _
                            AndAlso LCase(Strings.Left(Strings.Right(Trim(l1(l - 1)), Len(Trim(l1(l - 1))) - 1), 22)) <> "issueractioncodedenial" _
                            AndAlso LCase(Strings.Left(Strings.Right(Trim(l1(l - 1)), Len(Trim(l1(l - 1))) - 1), 22)) <> "issueractioncodeonline" _
                            AndAlso LCase(Strings.Left(Strings.Right(Trim(l1(l - 1)), Len(Trim(l1(l - 1))) - 1), 25)) <> "authorizationresponsecode" Then
                                If VisaOrMastercard = True And LCase(Strings.Left(Strings.Right(Trim(l1(l - 1)), Len(Trim(l1(l - 1))) - 1), 14)) = "cardexpirydate" Then
                                Else
                                    ' Subsequent pairs join with "~", giving for example
                                    ' "Aid=A0~Label=VISA".
                                    EmvReceipt = EmvReceipt & "~" & Strings.Right(Trim(l1(l - 1)), Len(Trim(l1(l - 1))) - 1) & "=" & l1(l)
                                End If
                            End If
                        End If
                    End If

                Next i
            End If

            ' Status is trimmed and upper-cased, so only the word APPROVED counts. Every other
            ' status, including declines, goes to the error branch.
            If Trim(UCase(Status)) = "APPROVED" Then
                ' A higher approved amount means the customer added a tip on the terminal. With
                ' strAmount 20.00 and AmountApproved 23.50, a 3.50 item line is added, and
                ' processing continues as a full approval.
                If AmountApproved > CSng(strAmount) Then
                    ' FormatNumber uses Decimals1 decimal places for the shown tip; the unrounded
                    ' difference is what goes to the invoice.
                    MsgBox("There was a TIP added by the customer in the amount of $" & FormatNumber(AmountApproved - CSng(strAmount), Decimals1) & vbCrLf & "which will be added to the invoice as the last/additional item line.", MsgBoxStyle.Information, "TIP added!")
                    Form1.AddTipInInvoiceAsItem(AmountApproved - CSng(strAmount))
                ElseIf AmountApproved < CSng(strAmount) Then
                    MsgBox("The Approved amount on the customer's card ($" & AmountApproved & "), was lower than the total amount that needed to be collected ($" & CSng(strAmount) & "). The customer needs to pay an additional $" & FormatNumber(CSng(strAmount) - AmountApproved, Decimals1) & "", MsgBoxStyle.Information, "Partial Approval!")
                    MsgBox("Authorization Code: " & AuthorizationCode & vbCrLf & "Reference Number: " & Token, , Status)
                    OpenCCTransactionLog()
                    conn = New System.Data.SQLite.SQLiteConnection(Module1.SQLConnectionString)
                    cmd = New System.Data.SQLite.SQLiteCommand(SqlCommandString, conn)
                    conn.Open()
                    ' Row layout: the Approval column holds "AuthCode:" plus the code, and
                    ' ErrorCode holds "Token:" plus the token. Amount is the approved amount, not
                    ' the amount requested.
                    cmd = New System.Data.SQLite.SQLiteCommand("INSERT INTO " & TableString & " (DT, Integration, MerchantID, UserID, Amount, Invoice, Employee, Last4Digits, Approval, PaymentType, TransactionType, ErrorCode, ErrorMessage) VALUES (@DT, @Integration, @MerchantID, @UserID, @Amount, @Invoice, @Employee, @Last4Digits, @Approval, @PaymentType, @TransactionType, @ErrorCode, @ErrorMessage)", conn)
                    cmd.Parameters.AddWithValue("@DT", DateTime.Now)
                    cmd.Parameters.AddWithValue("@Integration", "MerchantWare")
                    cmd.Parameters.AddWithValue("@MerchantID", MerchantID)
                    cmd.Parameters.AddWithValue("@UserID", UserID)
                    cmd.Parameters.AddWithValue("@Amount", AmountApproved)
                    cmd.Parameters.AddWithValue("@Invoice", Invoice)
                    cmd.Parameters.AddWithValue("@Employee", Trim(salesperson))
                    cmd.Parameters.AddWithValue("@Last4Digits", Strings.Right(AccountNumber, 4))
                    cmd.Parameters.AddWithValue("@Approval", "AuthCode:" & AuthorizationCode)
                    cmd.Parameters.AddWithValue("@PaymentType", PaymentType)
                    cmd.Parameters.AddWithValue("@TransactionType", TransactionType)
                    cmd.Parameters.AddWithValue("@ErrorCode", "Token:" & Token)
                    cmd.Parameters.AddWithValue("@ErrorMessage", Status & " " & ErrorMessage1)
                    cmd.ExecuteNonQuery()
                    conn.Close()
                    ' PartialApproval receives only the approved amount; the remaining balance is
                    ' left for the invoice form to collect.
                    Form1.PartialApproval(CSng(AmountApproved))
                    Button18_Click(Button18, New System.EventArgs())
                    ' Exiting here skips the shared insert below, so a partial approval is logged
                    ' exactly once, by the insert above.
                    Exit Sub
                End If
                MsgBox("Authorization Code: " & AuthorizationCode & vbCrLf & "Reference Number: " & Token, MsgBoxStyle.OkOnly, Status)
                ' A payment string without the "Multiple" prefix is a single-tender sale. Its
                ' payment text is replaced, for example "CC:****1234 AuthCode:A1 RefNum:T9".
                If Strings.Left(payment, 8) <> "Multiple" Then
                    payment = "CC:****" & Strings.Right(AccountNumber, 4) & " AuthCode:" & AuthorizationCode & " RefNum:" & Token
                    If PreAuthorization = True Then
                        SignatureCaptureDevice = False
                    Else
                        SignatureCaptureDevice = True
                    End If
                    SignatureCaptureDevice = False
                    ' Invoke runs JustClose on the form's thread and returns before CustomerInfo
                    ' is called, so the form is closed first.
                    Invoke(New MethodInvoker(AddressOf JustClose))
                    Module1.CustomerInfo()
                ElseIf Len(payment) > 11 Then
                    payment = "Multiple: CC:" & Strings.Right(AccountNumber, 4) & " AuthCode:" & AuthorizationCode & " " & Mid(payment, 11, Len(payment) - 10)
                    ' Only the first pending charge flag is cleared: charge1 if set, else charge2,
                    ' else charge3. This marks one card slot of the split payment as done before
                    ' chargeit runs.
                    If charge1 = True Then
                        charge1 = False
                    ElseIf charge2 = True Then
                        charge2 = False
                    Else
                        charge3 = False
                    End If
                    If PreAuthorization = True Then
                        SignatureCaptureDevice = False
                    Else
                        SignatureCaptureDevice = True
                    End If
                    SignatureCaptureDevice = False
                    Invoke(New MethodInvoker(AddressOf JustClose))
                    ' After this form closes, chargeit continues the split payment with the
                    ' updated flags and payment text.
                    Module1.chargeit()
                Else
                    ' A "Multiple" string of 11 characters or fewer has nothing after the prefix
                    ' worth keeping, so only this card's entry remains.
                    payment = "Multiple: CC:" & Strings.Right(AccountNumber, 4) & " AuthCode:" & AuthorizationCode & " "
                    If charge1 = True Then
                        charge1 = False
                    ElseIf charge2 = True Then
                        charge2 = False
                    Else
                        charge3 = False
                    End If
                    If PreAuthorization = True Then
                        SignatureCaptureDevice = False
                    Else
                        SignatureCaptureDevice = True
                    End If
                    SignatureCaptureDevice = False
                    Invoke(New MethodInvoker(AddressOf JustClose))
                    Module1.chargeit()
                End If
            Else
                ' Declines and any non-APPROVED status show the raw status and message, and leave
                ' the sale's payment string unchanged.
                MsgBox("Result Code: " & Status & vbCrLf & ErrorMessage1, MsgBoxStyle.Critical + MsgBoxStyle.OkOnly, "Error")
                If EMV = True Then
                    ' Only chip results print a decline slip, using the EmvReceipt pairs built
                    ' above.
                    PrintDeclinedEMVReceipt()
                End If
            End If

            ' Full approvals, including tipped ones, and all declines reach this shared insert. It
            ' uses the same row layout as the partial-approval insert.
            OpenCCTransactionLog()
            conn = New System.Data.SQLite.SQLiteConnection(Module1.SQLConnectionString)
            cmd = New System.Data.SQLite.SQLiteCommand(SqlCommandString, conn)
            conn.Open()
            cmd = New System.Data.SQLite.SQLiteCommand("INSERT INTO " & TableString & " (DT, Integration, MerchantID, UserID, Amount, Invoice, Employee, Last4Digits, Approval, PaymentType, TransactionType, ErrorCode, ErrorMessage) VALUES (@DT, @Integration, @MerchantID, @UserID, @Amount, @Invoice, @Employee, @Last4Digits, @Approval, @PaymentType, @TransactionType, @ErrorCode, @ErrorMessage)", conn)
            cmd.Parameters.AddWithValue("@DT", DateTime.Now)
            cmd.Parameters.AddWithValue("@Integration", "MerchantWare")
            cmd.Parameters.AddWithValue("@MerchantID", MerchantID)
            cmd.Parameters.AddWithValue("@UserID", UserID)
            cmd.Parameters.AddWithValue("@Amount", AmountApproved)
            cmd.Parameters.AddWithValue("@Invoice", Invoice)
            cmd.Parameters.AddWithValue("@Employee", Trim(salesperson))
            cmd.Parameters.AddWithValue("@Last4Digits", Strings.Right(AccountNumber, 4))
            cmd.Parameters.AddWithValue("@Approval", "AuthCode:" & AuthorizationCode)
            cmd.Parameters.AddWithValue("@PaymentType", PaymentType)
            cmd.Parameters.AddWithValue("@TransactionType", TransactionType)
            cmd.Parameters.AddWithValue("@ErrorCode", "Token:" & Token)
            cmd.Parameters.AddWithValue("@ErrorMessage", Status & " " & ErrorMessage1)
            cmd.ExecuteNonQuery()
            conn.Close()

            ' After a processed result the timer stays off, so Button18 is the way to leave the
            ' form on a decline. An approval has already closed the form (JustClose).
            If Not Me.IsDisposed Then Button18.Visible = True
        Else
            ' No usable file yet. Once Ticks1 passes 35 polls, Button18 is shown so the cashier is
            ' not stuck waiting on an unresponsive terminal.
            If Ticks1 > 35 Then
                Button18.Visible = True
            End If
        End If
        ' Counts every tick that reaches here, both waiting and processed ones. The error and
        ' partial-approval exits return before this line.
        Ticks1 += 1
    End Sub

    ''' <summary>
    ''' Closes the form once a card is approved (Timer1_Tick, through MethodInvoker), disposing it as
    ''' the other approved paths do (wb_DocumentCompleted), so the next sale starts a new one.
    ''' </summary>
    Private Sub JustClose()
        Me.Dispose()
    End Sub
End Class
