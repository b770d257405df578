Imports System.Data.SQLite
''' <summary>
''' Payment form that keeps processor account rows in a local SQLite table, builds each request as a
''' dictionary of fields and nested child dictionaries, sends it through the PDCX control and logs
''' the answer. Every card button follows the same order: create a fresh control, send the
''' secure-device setup request, build and send the transaction, show every response field, act on
''' Approved or Success, then write one log row. Shared module values such as payment, the charge
''' flags and the connection, query and table strings carry state between this form and the rest of
''' the program.
''' </summary>
Public Class MercuryPay
    ''' <summary>
    ''' Replaced by a new instance at the start of each transaction through InstantiatePDCX. If
    ''' construction fails it keeps its previous value, which is Nothing on the first attempt, and
    ''' ProcessTransaction then works with that value.
    ''' </summary>
    Private _pdcx As DSIPDCXLib.DsiPDCX
    ''' <summary>
    ''' Set once in Load and sent unchanged as the Memo field of every setup-free transaction
    ''' request built on this form.
    ''' </summary>
    Dim memo As String

    ''' <summary>
    ''' Runs when the form opens. It fills the UserID list from the account table, then prefills
    ''' employee, amount and invoice from shared values unless the Refund flag was set by the
    ''' caller.
    ''' </summary>
    Private Sub MercuryPay_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        memo = "Example Systems - Restaurant Maid 2.3"
        Dim dr As SQLiteDataReader

        'Lists openning
        OpenMercuryPay()

        'open the accounts table
        Dim Connect As New SQLiteConnection(SQLConnectionString)
        ' SQLConnectionString and SqlCommandString are shared values read right after
        ' OpenMercuryPay, so that call must come first for this reader to query the account table
        ' rather than whatever table was opened last.
        Dim Command As New SQLiteCommand(SqlCommandString, Connect)
        Connect.Open()
        dr = Command.ExecuteReader()

        Combo1.BeginUpdate()
        Combo1.Items.Clear()
        ' Every row adds its UserID to the list, but the password and merchant boxes are
        ' overwritten on each pass, so after the loop they hold the values of the last row read.
        ' Selecting a UserID later reloads the matching row through Combo1_SelectedValueChanged.
        Do While dr.Read
            Me.Combo1.Items.Add(dr("UserID").ToString)
            Me.TextBox1.Text = dr("password").ToString
            Me.cmbMerchantIDs.Text = dr("merchantID").ToString
        Loop
        ' Pairs with BeginUpdate above so the list is redrawn once after all rows are added
        ' instead of once per item.
        Me.Combo1.EndUpdate()
        dr.Close()
        Connect.Close()

        ' With no saved accounts the combo shows the literal text "none"; otherwise the text of
        ' the first item is shown.
        If Combo1.Items.Count > 0 Then Combo1.Text = Microsoft.VisualBasic.Compatibility.VB6.Support.GetItemString(Combo1, 0) Else Combo1.Text = "none"
        ' When Refund is True none of the employee, amount or invoice boxes are prefilled. The
        ' flag is reset to False below either way, so it affects only this one opening.
        If Refund = False Then
            ' An empty salesperson becomes the literal "none", so the OperatorID request field and
            ' the Employee log column are not blank on this path.
            If salesperson = "" Then salesperson = "none"
            Text2.Text = salesperson
            ' A payment starting with "Multiple" marks a split bill. The first charge flag still
            ' set, in the order charge1, charge2, charge3, picks which of the three Form50 amounts
            ' to charge now; the sale handlers clear that flag on approval so the next opening
            ' picks the next amount.
            If Strings.Left(payment, 8) = "Multiple" Then
                If charge1 = True Then
                    TextAmount.Text = Form50Text1
                ElseIf charge2 = True Then
                    TextAmount.Text = Form50Text2
                Else
                    TextAmount.Text = Form50Text3
                End If
            Else
                ' Single payments take the total from Form1's Text5. CSng throws
                ' InvalidCastException on non-numeric text. FormatNumber can add group separators,
                ' e.g. 1234.5 with 2 decimals gives "1,234.50" in a comma-grouping culture, which
                ' TextAmount_TextChanged strips back to "1234.50".
                amtcol = CSng(Form1.Text5.Text)
                TextAmount.Text = FormatNumber(amtcol, Decimals1)
            End If
            Text3.Text = invoiceid
        End If
        Refund = False
        ' Focus goes to the amount box whether or not it was prefilled; the box is read-only, so
        ' the value can only change through code.
        TextAmount.Focus()
    End Sub

    ''' <summary>
    ''' Creates a fresh control for each transaction. A failure is shown in a message box and
    ''' swallowed, so the calling handler keeps going with whatever _pdcx held before and
    ''' ProcessTransaction's own Catch deals with the outcome.
    ''' </summary>
    Private Sub InstantiatePDCX()
        Try
            _pdcx = New DSIPDCXLib.DsiPDCX()
        Catch ex As Exception
            Dim e As String = "Failed to instantiate PDCX control with Message: " & ex.Message
            MessageBox.Show(e, "Failed to instantiate PDCX control", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

    ''' <summary>
    ''' Builds a SecureDeviceInit setup request from the pad type, secure device and COM port fields
    ''' and sends it to the txtNETePayHostList hosts. Each response field becomes a "Key: Value"
    ''' line in Text11. Every transaction handler calls this before building its own request, so the
    ''' device settings currently on screen are sent each time.
    ''' </summary>
    Private Sub Initialize()
        Cursor.Current = Cursors.WaitCursor

        'build the request string
        Dim fields As Dictionary(Of String, Object) = New Dictionary(Of String, Object)
        fields.Add("TranType", "Setup")
        fields.Add("TranCode", "SecureDeviceInit")
        fields.Add("PadType", cmbPadTypes.Text)
        fields.Add("SecureDevice", cmbSecureDevices.Text)
        ' The COM port is sent as the text of the NumericUpDown value, e.g. "3"; an empty setting
        ' after Clear Fields sends "0".
        fields.Add("ComPort", nudComPort.Value.ToString)
        ' Setup requests pass "Admin" as the second argument of BuildXMLRequest, where every
        ' transaction request passes "Transaction".
        Dim request As String = XMLHelper.BuildXMLRequest(fields, "Admin").ToString

        'getting response, and parse it
        Dim response As String = ProcessTransaction(request, txtNETePayHostList.Text)
        ' ProcessTransaction returns an empty string after any exception, so a failed setup send
        ' leaves Text11 unchanged and the caller still continues to its own request.
        If Not String.IsNullOrEmpty(response) Then
            Dim responseFields As Dictionary(Of String, String) = XMLHelper.ParseXMLResponse(response)
            Dim sb As New System.Text.StringBuilder

            For Each kvp As KeyValuePair(Of String, String) In responseFields
                sb.AppendFormat("{0}: {1}{2}", kvp.Key, kvp.Value, Environment.NewLine)
            Next

            Text11.Text = sb.ToString
        End If
        ' Leaves the cursor at Default, which is why most callers set WaitCursor again right after
        ' calling Initialize.
        Cursor.Current = Cursors.Default
    End Sub

    ''' <summary>
    ''' Returns the merchant text up to the first space, e.g. "123456 Main" becomes "123456". Empty
    ''' text is returned unchanged and text with no space is returned whole. The log rows use the
    ''' full trimmed text instead.
    ''' </summary>
    Private Function GetMerchantID() As String
        Dim tmpStr As String = cmbMerchantIDs.Text
        If String.IsNullOrEmpty(tmpStr) Then Return tmpStr
        If tmpStr.Contains(" ") Then tmpStr = tmpStr.Substring(0, tmpStr.IndexOf(" "))
        Return tmpStr
    End Function

    ''' <summary>
    ''' Chooses the account source sent as AcctNo: "Prompt" when the Keyed Transaction image ImgChk3
    ''' is showing, otherwise "SecureDevice".
    ''' </summary>
    Private Function GetAcctNo() As String
        Dim v As String = "SecureDevice"
        If ImgChk3.Visible = True Then v = "Prompt"
        Return v
    End Function

    ''' <summary>
    ''' Configures the control and sends one request, returning the raw response string. Every
    ''' caller treats an empty return as "no answer" and then skips parsing, message boxes and
    ''' logging.
    ''' </summary>
    Private Function ProcessTransaction(ByVal request As String, ByVal hostList As String) As String
        Try
            ' conurl is 0 while the Show Dialogs image ImgChk2 is visible and 1 otherwise; the
            ' same value is passed to ServerIPConfig and to ProcessTransaction.
            Dim conurl As Short = If(ImgChk2.Visible = True, 0, 1)
            _pdcx.ServerIPConfig(hostList, conurl)
            ' The timeout boxes are plain text boxes, so their raw text is handed over through
            ' implicit conversion; non-numeric text raises an exception that the Catch below
            ' reports.
            _pdcx.SetConnectTimeout(nudConnectTimeout.Text)
            _pdcx.SetResponseTimeout(nudRepsonseTimeout.Text)
            Return _pdcx.ProcessTransaction(request, conurl, String.Empty, String.Empty)
        Catch ex As Exception
            ' Any exception, including one from a Nothing control left by a failed
            ' InstantiatePDCX, is shown with its full text in a message box.
            Dim sb As New System.Text.StringBuilder
            sb.AppendLine("Exception thrown submitting request!")
            sb.AppendLine("")
            sb.AppendLine(ex.ToString)
            MessageBox.Show(sb.ToString, "Exception", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
        ' Reached only when the Try block threw, since a successful send returns inside it.
        Return String.Empty
    End Function

    ''' <summary>
    ''' Two images drawn at the same spot act as one checkbox: clicking the visible one hides it and
    ''' shows the other. ImgChk3.Visible is the Keyed Transaction state read by GetAcctNo and saved
    ''' by Button5.
    ''' </summary>
    Private Sub ImgChk3_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles ImgChk3.Click
        ImgChk3.Visible = False
        ImgUnChk3.Visible = True
    End Sub

    ''' <summary>
    ''' Turns Keyed Transaction on, so GetAcctNo will send "Prompt" for later requests.
    ''' </summary>
    Private Sub ImgUnChk3_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles ImgUnChk3.Click
        ImgUnChk3.Visible = False
        ImgChk3.Visible = True
    End Sub

    ''' <summary>
    ''' Same checkbox pattern for Show Dialogs. ImgChk2.Visible is read by ProcessTransaction to
    ''' choose conurl and stored with the account by Button5.
    ''' </summary>
    Private Sub ImgChk2_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles ImgChk2.Click
        ImgChk2.Visible = False
        ImgUnChk2.Visible = True
    End Sub

    ''' <summary>
    ''' Turns Show Dialogs on, so later requests use conurl 0.
    ''' </summary>
    Private Sub ImgUnChk2_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles ImgUnChk2.Click
        ImgUnChk2.Visible = False
        ImgChk2.Visible = True
    End Sub

    ''' <summary>
    ''' Credit sale. The trimmed merchant, user, amount, invoice and employee values are captured
    ''' before any request is sent, so the log row records what was on screen at the time of the
    ''' click.
    ''' </summary>
    Private Sub Button17_Click(ByVal sender As Object, ByVal e As EventArgs) Handles Button17.Click
        ' Moves the button down one pixel, waits 0.04 through Pause and moves it back, giving a
        ' visible press before the work starts.
        Button17.Top = Button17.Top + 1
        Pause(0.04F)
        Button17.Top = Button17.Top - 1
        Dim sSiteID As String = Trim(cmbMerchantIDs.Text) 'Merchant ID
        Dim uID As String = Trim(Combo1.Text)
        Dim amnt As String = Trim(TextAmount.Text)
        Dim invoice As String = Trim(Text3.Text)
        Dim employee As String = Trim(Text2.Text)

        ' Control creation and device setup run before this request on every click; Initialize
        ' also overwrites Text11 with the setup response.
        InstantiatePDCX()
        Initialize()
        Cursor.Current = Cursors.WaitCursor

        Dim fields As Dictionary(Of String, Object) = New Dictionary(Of String, Object)
        fields.Add("TranType", "Credit")
        fields.Add("TranCode", "Sale")
        fields.Add("MerchantID", GetMerchantID())
        fields.Add("InvoiceNo", Text3.Text)
        ' The invoice number is sent as both InvoiceNo and RefNo.
        fields.Add("RefNo", Text3.Text)
        fields.Add("Frequency", "OneTime")
        ' RecordNo goes out as "RecordNumberRequested". On approval the response RecordNo is
        ' stored in payment after "Rec#:", which is the layout Button9 later splits txtRefNum on.
        fields.Add("RecordNo", "RecordNumberRequested")
        fields.Add("SecureDevice", cmbSecureDevices.Text)
        fields.Add("ComPort", nudComPort.Value.ToString)

        ' Amount and Account are child dictionaries, so BuildXMLRequest receives values that are
        ' either strings or nested dictionaries.
        Dim amount As New Dictionary(Of String, Object)
        amount.Add("Purchase", TextAmount.Text)
        fields.Add("Amount", amount)

        Dim account As New Dictionary(Of String, Object)
        account.Add("AcctNo", GetAcctNo())
        fields.Add("Account", account)

        fields.Add("OperatorID", Text2.Text)
        fields.Add("Memo", memo)
        Dim request As String = XMLHelper.BuildXMLRequest(fields, "Transaction").ToString

        ' Card sales and refunds go to the txtNETePayHostList hosts; the gift card handlers use
        ' txtGIFTePayHostList instead.
        Dim response As String = ProcessTransaction(request, txtNETePayHostList.Text)
        If Not String.IsNullOrEmpty(response) Then
            Dim responseFields As Dictionary(Of String, String) = XMLHelper.ParseXMLResponse(response)
            Dim sb As New System.Text.StringBuilder

            For Each kvp As KeyValuePair(Of String, String) In responseFields
                sb.AppendFormat("{0}: {1}{2}", kvp.Key, kvp.Value, Environment.NewLine)
            Next

            ' Every response field is listed in the message body, with the CmdStatus value as the
            ' caption.
            MsgBox(sb.ToString, MsgBoxStyle.Information, responseFields("CmdStatus"))

            ' Only "Approved" or "Success" count as success; any other status goes straight on to
            ' logging with payment and the charge flags untouched.
            If responseFields.ContainsKey("CmdStatus") AndAlso (responseFields("CmdStatus") = "Approved" Or responseFields("CmdStatus") = "Success") Then
                ' For a single payment, payment becomes the receipt text, e.g. "CC:****1234
                ' Auth:A1 Ref#:R9 Rec#:X7", built from the last four characters of AcctNo and the
                ' response codes. The form is then disposed and CustomerInfo continues the
                ' checkout.
                If Strings.Left(payment, 8) <> "Multiple" Then
                    payment = "CC:****" & Strings.Right(responseFields("AcctNo"), 4) & " Auth:" & responseFields("AuthCode") & " Ref#:" & responseFields("RefNo") & " Rec#:" & responseFields("RecordNo")
                    Me.Dispose()
                    CustomerInfo()
                Else
                    ' For a split bill the new card is put in front of the earlier ones:
                    ' "Multiple: CC:" plus the last four, plus everything from character 11 of the
                    ' old payment. E.g. "Multiple: CC:5678 " (18 characters) keeps Mid(payment,
                    ' 11, 8) = "CC:5678 " and becomes "Multiple: CC:1234 CC:5678 ". A payment of
                    ' 11 characters or fewer is replaced by the new entry alone.
                    If Len(payment) > 11 Then payment = "Multiple: CC:" & Strings.Right(responseFields("AcctNo"), 4) & " " & Mid(payment, 11, Len(payment) - 10) Else payment = "Multiple: CC:" & Strings.Right(responseFields("AcctNo"), 4) & " "
                    ' Clears the flag of the amount just charged, checked in the same charge1,
                    ' charge2, charge3 order Load used to choose it, then chargeit carries on with
                    ' the rest of the split.
                    If charge1 = True Then
                        charge1 = False
                    ElseIf charge2 = True Then
                        charge2 = False
                    Else
                        charge3 = False
                    End If
                    Me.Dispose()
                    chargeit()
                End If
            End If

            ' Each value is copied only when its key is present; a missing key leaves that
            ' variable Nothing, and that is what goes into the matching log column.
            Dim errorcode, accountnumber, apprcode, cardtype, transtype, errormessage As String
            If responseFields.ContainsKey("CmdStatus") Then errorcode = responseFields("CmdStatus")
            ' Strings.Right keeps at most four characters, so only the last four digits are
            ' logged; a shorter value is kept whole.
            If responseFields.ContainsKey("AcctNo") Then accountnumber = Strings.Right(responseFields("AcctNo"), 4)
            If responseFields.ContainsKey("AuthCode") Then apprcode = responseFields("AuthCode")
            If responseFields.ContainsKey("CardType") Then cardtype = responseFields("CardType")
            If responseFields.ContainsKey("TranCode") Then transtype = responseFields("TranCode")
            If responseFields.ContainsKey("TextResponse") Then errormessage = responseFields("TextResponse")

            'open log database
            OpenCCTransactionLog()

            ' logging into database
            Dim conn As New SQLiteConnection(SQLConnectionString)
            ' OpenCCTransactionLog is called just above, before the shared connection and table
            ' strings are read here. That order makes this insert target the transaction log
            ' rather than the account table that Load and the account buttons use.
            Dim sqlcom As New SQLiteCommand(SqlCommandString, conn)
            conn.Open()
            ' Thirteen parameters map one-to-one to the columns; PaymentType is filled from the
            ' @AccountType parameter, which here carries the response CardType.
            sqlcom = New SQLiteCommand("INSERT INTO " & TableString & " (DT, Integration, MerchantID, UserID, Amount, Invoice, Employee, Last4Digits, Approval, PaymentType, TransactionType, ErrorCode, ErrorMessage) VALUES (@DT, @Integration, @MerchantID, @UserID, @Amount, @Invoice, @Employee, @Last4Digits, @Approval, @AccountType, @TransactionType, @ErrorCode, @ErrorMessage)", conn)
            ' DT is the local clock time of the insert, taken after the response and any approval
            ' handling, not the time of the click.
            sqlcom.Parameters.AddWithValue("@DT", Date.Now)
            sqlcom.Parameters.AddWithValue("@Integration", "MercuryPay")
            ' Logs the full trimmed merchant text, not the space-truncated GetMerchantID value
            ' that went into the request.
            sqlcom.Parameters.AddWithValue("@MerchantID", sSiteID)
            sqlcom.Parameters.AddWithValue("@UserID", uID)
            sqlcom.Parameters.AddWithValue("@Amount", amnt)
            sqlcom.Parameters.AddWithValue("@Invoice", invoice)
            sqlcom.Parameters.AddWithValue("@Employee", employee)
            sqlcom.Parameters.AddWithValue("@Last4Digits", accountnumber)
            sqlcom.Parameters.AddWithValue("@Approval", apprcode)
            sqlcom.Parameters.AddWithValue("@AccountType", cardtype)
            sqlcom.Parameters.AddWithValue("@TransactionType", transtype)
            sqlcom.Parameters.AddWithValue("@ErrorCode", errorcode)
            sqlcom.Parameters.AddWithValue("@ErrorMessage", errormessage)
            ' A row is written for every answered request, approved or not. On approval it is
            ' written only after Dispose and CustomerInfo or chargeit have already returned.
            sqlcom.ExecuteNonQuery()
            conn.Close()
        End If
        Cursor.Current = Cursors.Default
    End Sub

    ''' <summary>
    ''' Debit sale. Same flow as the credit sale except TranType is Debit, no Frequency or RecordNo
    ''' is sent, and RefNo stands in for the authorization code in both payment and the log.
    ''' </summary>
    Private Sub Button18_Click(ByVal sender As Object, ByVal e As EventArgs) Handles Button18.Click
        Button18.Top = Button18.Top + 1
        Pause(0.04F)
        Button18.Top = Button18.Top - 1
        Dim sSiteID As String = Trim(cmbMerchantIDs.Text) 'Merchant ID
        Dim uID As String = Trim(Combo1.Text)
        Dim amnt As String = Trim(TextAmount.Text)
        Dim invoice As String = Trim(Text3.Text)
        Dim employee As String = Trim(Text2.Text)

        InstantiatePDCX()
        Initialize()
        Cursor.Current = Cursors.WaitCursor

        Dim fields As Dictionary(Of String, Object) = New Dictionary(Of String, Object)
        fields.Add("TranType", "Debit")
        fields.Add("TranCode", "Sale")
        fields.Add("MerchantID", GetMerchantID())
        fields.Add("InvoiceNo", Text3.Text)
        ' As in the credit sale, the invoice number doubles as the reference number.
        fields.Add("RefNo", Text3.Text)
        fields.Add("SecureDevice", cmbSecureDevices.Text)
        fields.Add("ComPort", nudComPort.Value.ToString)

        Dim amount As New Dictionary(Of String, Object)
        amount.Add("Purchase", TextAmount.Text)
        fields.Add("Amount", amount)

        Dim account As New Dictionary(Of String, Object)
        account.Add("AcctNo", GetAcctNo())
        fields.Add("Account", account)

        fields.Add("OperatorID", Text2.Text)
        fields.Add("Memo", memo)
        Dim request As String = XMLHelper.BuildXMLRequest(fields, "Transaction").ToString

        Dim response As String = ProcessTransaction(request, txtNETePayHostList.Text)
        If Not String.IsNullOrEmpty(response) Then
            Dim responseFields As Dictionary(Of String, String) = XMLHelper.ParseXMLResponse(response)
            Dim sb As New System.Text.StringBuilder

            For Each kvp As KeyValuePair(Of String, String) In responseFields
                sb.AppendFormat("{0}: {1}{2}", kvp.Key, kvp.Value, Environment.NewLine)
            Next

            MsgBox(sb.ToString, MsgBoxStyle.Information, responseFields("CmdStatus"))

            If responseFields.ContainsKey("CmdStatus") AndAlso (responseFields("CmdStatus") = "Approved" Or responseFields("CmdStatus") = "Success") Then
                If Strings.Left(payment, 8) <> "Multiple" Then
                    ' payment here is "CC:****1234 Auth:<RefNo>", with no "Ref#:" or "Rec#:"
                    ' markers, so it does not have the layout Button9 splits on.
                    payment = "CC:****" & Strings.Right(responseFields("AcctNo"), 4) & " Auth:" & responseFields("RefNo")
                    Me.Dispose()
                    CustomerInfo()
                Else
                    ' Split-bill text is rebuilt exactly as in the credit sale, newest card first,
                    ' with the same 11-character threshold.
                    If Len(payment) > 11 Then payment = "Multiple: CC:" & Strings.Right(responseFields("AcctNo"), 4) & " " & Mid(payment, 11, Len(payment) - 10) Else payment = "Multiple: CC:" & Strings.Right(responseFields("AcctNo"), 4) & " "
                    If charge1 = True Then
                        charge1 = False
                    ElseIf charge2 = True Then
                        charge2 = False
                    Else
                        charge3 = False
                    End If
                    Me.Dispose()
                    chargeit()
                End If
            End If

            Dim errorcode, accountnumber, apprcode, cardtype, transtype, errormessage As String
            If responseFields.ContainsKey("CmdStatus") Then errorcode = responseFields("CmdStatus")
            If responseFields.ContainsKey("AcctNo") Then accountnumber = Strings.Right(responseFields("AcctNo"), 4)
            ' Approval is taken from RefNo, matching the value written into payment above.
            If responseFields.ContainsKey("RefNo") Then apprcode = responseFields("RefNo")
            If responseFields.ContainsKey("CardType") Then cardtype = responseFields("CardType")
            If responseFields.ContainsKey("TranCode") Then transtype = responseFields("TranCode")
            If responseFields.ContainsKey("TextResponse") Then errormessage = responseFields("TextResponse")

            'open log database
            OpenCCTransactionLog()

            ' logging into database
            Dim conn As New SQLiteConnection(SQLConnectionString)
            Dim sqlcom As New SQLiteCommand(SqlCommandString, conn)
            conn.Open()
            sqlcom = New SQLiteCommand("INSERT INTO " & TableString & " (DT, Integration, MerchantID, UserID, Amount, Invoice, Employee, Last4Digits, Approval, PaymentType, TransactionType, ErrorCode, ErrorMessage) VALUES (@DT, @Integration, @MerchantID, @UserID, @Amount, @Invoice, @Employee, @Last4Digits, @Approval, @AccountType, @TransactionType, @ErrorCode, @ErrorMessage)", conn)
            sqlcom.Parameters.AddWithValue("@DT", Date.Now)
            sqlcom.Parameters.AddWithValue("@Integration", "MercuryPay")
            sqlcom.Parameters.AddWithValue("@MerchantID", sSiteID)
            sqlcom.Parameters.AddWithValue("@UserID", uID)
            sqlcom.Parameters.AddWithValue("@Amount", amnt)
            sqlcom.Parameters.AddWithValue("@Invoice", invoice)
            sqlcom.Parameters.AddWithValue("@Employee", employee)
            sqlcom.Parameters.AddWithValue("@Last4Digits", accountnumber)
            sqlcom.Parameters.AddWithValue("@Approval", apprcode)
            sqlcom.Parameters.AddWithValue("@AccountType", cardtype)
            sqlcom.Parameters.AddWithValue("@TransactionType", transtype)
            sqlcom.Parameters.AddWithValue("@ErrorCode", errorcode)
            sqlcom.Parameters.AddWithValue("@ErrorMessage", errormessage)
            sqlcom.ExecuteNonQuery()
            conn.Close()
        End If
        Cursor.Current = Cursors.Default
    End Sub

    ''' <summary>
    ''' Credit refund. Sends a Credit Return for the amount on screen to the txtNETePayHostList
    ''' hosts and logs the answer. Approval only closes the form; payment and the split-charge flags
    ''' are not touched.
    ''' </summary>
    Private Sub Button19_Click(ByVal sender As Object, ByVal e As EventArgs) Handles Button19.Click
        Button19.Top = Button19.Top + 1
        Pause(0.04F)
        Button19.Top = Button19.Top - 1
        Dim sSiteID As String = Trim(cmbMerchantIDs.Text) 'Merchant ID
        Dim uID As String = Trim(Combo1.Text)
        Dim amnt As String = Trim(TextAmount.Text)
        Dim invoice As String = Trim(Text3.Text)
        Dim employee As String = Trim(Text2.Text)

        InstantiatePDCX()
        Initialize()
        Cursor.Current = Cursors.WaitCursor

        Dim fields As Dictionary(Of String, Object) = New Dictionary(Of String, Object)
        fields.Add("TranType", "Credit")
        fields.Add("TranCode", "Return")
        fields.Add("MerchantID", GetMerchantID())
        fields.Add("InvoiceNo", Text3.Text)
        fields.Add("RefNo", Text3.Text)
        fields.Add("Frequency", "OneTime")
        fields.Add("RecordNo", "RecordNumberRequested")
        fields.Add("SecureDevice", cmbSecureDevices.Text)
        ' ComPort is added as the Decimal value itself, where the sale handlers add its string
        ' form; BuildXMLRequest receives it as an Object either way.
        fields.Add("ComPort", nudComPort.Value)

        Dim amount As New Dictionary(Of String, Object)
        ' The refund amount travels in the same Purchase element the sales use.
        amount.Add("Purchase", TextAmount.Text)
        fields.Add("Amount", amount)

        Dim account As New Dictionary(Of String, Object)
        account.Add("AcctNo", GetAcctNo())
        fields.Add("Account", account)

        fields.Add("OperatorID", Text2.Text)
        fields.Add("Memo", memo)
        Dim request As String = XMLHelper.BuildXMLRequest(fields, "Transaction").ToString

        Dim response As String = ProcessTransaction(request, txtNETePayHostList.Text)
        If Not String.IsNullOrEmpty(response) Then
            Dim responseFields As Dictionary(Of String, String) = XMLHelper.ParseXMLResponse(response)
            Dim sb As New System.Text.StringBuilder

            For Each kvp As KeyValuePair(Of String, String) In responseFields
                sb.AppendFormat("{0}: {1}{2}", kvp.Key, kvp.Value, Environment.NewLine)
            Next

            MsgBox(sb.ToString, MsgBoxStyle.Information, responseFields("CmdStatus"))

            ' A successful refund disposes the form and logging still runs afterwards in this same
            ' call.
            If responseFields.ContainsKey("CmdStatus") AndAlso (responseFields("CmdStatus") = "Approved" Or responseFields("CmdStatus") = "Success") Then
                Me.Dispose()
            End If

            Dim errorcode, accountnumber, apprcode, cardtype, transtype, errormessage As String
            If responseFields.ContainsKey("CmdStatus") Then errorcode = responseFields("CmdStatus")
            If responseFields.ContainsKey("AcctNo") Then accountnumber = Strings.Right(responseFields("AcctNo"), 4)
            If responseFields.ContainsKey("AuthCode") Then apprcode = responseFields("AuthCode")
            If responseFields.ContainsKey("CardType") Then cardtype = responseFields("CardType")
            If responseFields.ContainsKey("TranCode") Then transtype = responseFields("TranCode")
            If responseFields.ContainsKey("TextResponse") Then errormessage = responseFields("TextResponse")

            'open log database
            OpenCCTransactionLog()

            ' logging into database
            Dim conn As New SQLiteConnection(SQLConnectionString)
            Dim sqlcom As New SQLiteCommand(SqlCommandString, conn)
            conn.Open()
            sqlcom = New SQLiteCommand("INSERT INTO " & TableString & " (DT, Integration, MerchantID, UserID, Amount, Invoice, Employee, Last4Digits, Approval, PaymentType, TransactionType, ErrorCode, ErrorMessage) VALUES (@DT, @Integration, @MerchantID, @UserID, @Amount, @Invoice, @Employee, @Last4Digits, @Approval, @AccountType, @TransactionType, @ErrorCode, @ErrorMessage)", conn)
            sqlcom.Parameters.AddWithValue("@DT", Date.Now)
            sqlcom.Parameters.AddWithValue("@Integration", "MercuryPay")
            sqlcom.Parameters.AddWithValue("@MerchantID", sSiteID)
            sqlcom.Parameters.AddWithValue("@UserID", uID)
            sqlcom.Parameters.AddWithValue("@Amount", amnt)
            sqlcom.Parameters.AddWithValue("@Invoice", invoice)
            sqlcom.Parameters.AddWithValue("@Employee", employee)
            sqlcom.Parameters.AddWithValue("@Last4Digits", accountnumber)
            sqlcom.Parameters.AddWithValue("@Approval", apprcode)
            sqlcom.Parameters.AddWithValue("@AccountType", cardtype)
            sqlcom.Parameters.AddWithValue("@TransactionType", transtype)
            sqlcom.Parameters.AddWithValue("@ErrorCode", errorcode)
            sqlcom.Parameters.AddWithValue("@ErrorMessage", errormessage)
            sqlcom.ExecuteNonQuery()
            conn.Close()
        End If
        Cursor.Current = Cursors.Default
    End Sub

    ''' <summary>
    ''' Debit refund. Same as the credit refund but with TranType Debit, no Frequency or RecordNo,
    ''' and the log's Approval column taken from RefNo.
    ''' </summary>
    Private Sub Button20_Click(ByVal sender As Object, ByVal e As EventArgs) Handles Button20.Click
        Button20.Top = Button20.Top + 1
        Pause(0.04F)
        Button20.Top = Button20.Top - 1
        Dim sSiteID As String = Trim(cmbMerchantIDs.Text) 'Merchant ID
        Dim uID As String = Trim(Combo1.Text)
        Dim amnt As String = Trim(TextAmount.Text)
        Dim invoice As String = Trim(Text3.Text)
        Dim employee As String = Trim(Text2.Text)

        InstantiatePDCX()
        Initialize()
        Cursor.Current = Cursors.WaitCursor

        Dim fields As Dictionary(Of String, Object) = New Dictionary(Of String, Object)
        fields.Add("TranType", "Debit")
        fields.Add("TranCode", "Return")
        fields.Add("MerchantID", GetMerchantID())
        fields.Add("InvoiceNo", Text3.Text)
        fields.Add("RefNo", Text3.Text)
        fields.Add("SecureDevice", cmbSecureDevices.Text)
        fields.Add("ComPort", nudComPort.Value.ToString)

        Dim amount As New Dictionary(Of String, Object)
        amount.Add("Purchase", TextAmount.Text)
        fields.Add("Amount", amount)

        Dim account As New Dictionary(Of String, Object)
        account.Add("AcctNo", GetAcctNo())
        fields.Add("Account", account)

        fields.Add("OperatorID", Text2.Text)
        fields.Add("Memo", memo)
        Dim request As String = XMLHelper.BuildXMLRequest(fields, "Transaction").ToString

        Dim response As String = ProcessTransaction(request, txtNETePayHostList.Text)
        If Not String.IsNullOrEmpty(response) Then
            Dim responseFields As Dictionary(Of String, String) = XMLHelper.ParseXMLResponse(response)
            Dim sb As New System.Text.StringBuilder

            For Each kvp As KeyValuePair(Of String, String) In responseFields
                sb.AppendFormat("{0}: {1}{2}", kvp.Key, kvp.Value, Environment.NewLine)
            Next

            MsgBox(sb.ToString, MsgBoxStyle.Information, responseFields("CmdStatus"))

            If responseFields.ContainsKey("CmdStatus") AndAlso (responseFields("CmdStatus") = "Approved" Or responseFields("CmdStatus") = "Success") Then
                Me.Dispose()
            End If

            Dim errorcode, accountnumber, apprcode, cardtype, transtype, errormessage As String
            If responseFields.ContainsKey("CmdStatus") Then errorcode = responseFields("CmdStatus")
            If responseFields.ContainsKey("AcctNo") Then accountnumber = Strings.Right(responseFields("AcctNo"), 4)
            ' Approval comes from RefNo here, as in the debit sale, while the credit handlers use
            ' AuthCode.
            If responseFields.ContainsKey("RefNo") Then apprcode = responseFields("RefNo")
            If responseFields.ContainsKey("CardType") Then cardtype = responseFields("CardType")
            If responseFields.ContainsKey("TranCode") Then transtype = responseFields("TranCode")
            If responseFields.ContainsKey("TextResponse") Then errormessage = responseFields("TextResponse")

            'open log database
            OpenCCTransactionLog()

            ' logging into database
            Dim conn As New SQLiteConnection(SQLConnectionString)
            Dim sqlcom As New SQLiteCommand(SqlCommandString, conn)
            conn.Open()
            sqlcom = New SQLiteCommand("INSERT INTO " & TableString & " (DT, Integration, MerchantID, UserID, Amount, Invoice, Employee, Last4Digits, Approval, PaymentType, TransactionType, ErrorCode, ErrorMessage) VALUES (@DT, @Integration, @MerchantID, @UserID, @Amount, @Invoice, @Employee, @Last4Digits, @Approval, @AccountType, @TransactionType, @ErrorCode, @ErrorMessage)", conn)
            sqlcom.Parameters.AddWithValue("@DT", Date.Now)
            sqlcom.Parameters.AddWithValue("@Integration", "MercuryPay")
            sqlcom.Parameters.AddWithValue("@MerchantID", sSiteID)
            sqlcom.Parameters.AddWithValue("@UserID", uID)
            sqlcom.Parameters.AddWithValue("@Amount", amnt)
            sqlcom.Parameters.AddWithValue("@Invoice", invoice)
            sqlcom.Parameters.AddWithValue("@Employee", employee)
            sqlcom.Parameters.AddWithValue("@Last4Digits", accountnumber)
            sqlcom.Parameters.AddWithValue("@Approval", apprcode)
            sqlcom.Parameters.AddWithValue("@AccountType", cardtype)
            sqlcom.Parameters.AddWithValue("@TransactionType", transtype)
            sqlcom.Parameters.AddWithValue("@ErrorCode", errorcode)
            sqlcom.Parameters.AddWithValue("@ErrorMessage", errormessage)
            sqlcom.ExecuteNonQuery()
            conn.Close()
        End If
        Cursor.Current = Cursors.Default
    End Sub

    ''' <summary>
    ''' Gift card add value. Sends a PrePaid Reload with IpPort 9100 to the txtGIFTePayHostList
    ''' hosts. The form stays open whatever the result, and the log row gets a fixed payment type
    ''' instead of the card type.
    ''' </summary>
    Private Sub Button6_Click(ByVal sender As Object, ByVal e As EventArgs) Handles Button6.Click
        Button6.Top = Button6.Top + 1
        Pause(0.04F)
        Button6.Top = Button6.Top - 1
        Dim sSiteID As String = Trim(cmbMerchantIDs.Text) 'Merchant ID
        Dim uID As String = Trim(Combo1.Text)
        Dim amnt As String = Trim(TextAmount.Text)
        Dim invoice As String = Trim(Text3.Text)
        Dim employee As String = Trim(Text2.Text)

        InstantiatePDCX()
        Initialize()
        Cursor.Current = Cursors.WaitCursor

        Dim fields As Dictionary(Of String, Object) = New Dictionary(Of String, Object)
        fields.Add("TranType", "PrePaid")
        fields.Add("TranCode", "Reload")
        fields.Add("IpPort", "9100")
        fields.Add("MerchantID", GetMerchantID())
        fields.Add("InvoiceNo", Text3.Text)
        fields.Add("RefNo", Text3.Text)
        fields.Add("SecureDevice", cmbSecureDevices.Text)
        fields.Add("ComPort", nudComPort.Value.ToString)

        Dim amount As New Dictionary(Of String, Object)
        ' Val reads the leading number and returns a Double, e.g. "25.00" gives 25, "12abc" gives
        ' 12 and empty text gives 0; the other handlers send the amount text unchanged.
        amount.Add("Purchase", Val(TextAmount.Text))
        fields.Add("Amount", amount)

        Dim account As New Dictionary(Of String, Object)
        account.Add("AcctNo", GetAcctNo())
        fields.Add("Account", account)

        fields.Add("OperatorID", Text2.Text)
        fields.Add("Memo", memo)
        Dim request As String = XMLHelper.BuildXMLRequest(fields, "Transaction").ToString

        ' Gift operations use the second host list, so a blank txtGIFTePayHostList affects only
        ' the gift buttons.
        Dim response As String = ProcessTransaction(request, txtGIFTePayHostList.Text)
        If Not String.IsNullOrEmpty(response) Then
            Dim responseFields As Dictionary(Of String, String) = XMLHelper.ParseXMLResponse(response)
            Dim sb As New System.Text.StringBuilder

            For Each kvp As KeyValuePair(Of String, String) In responseFields
                sb.AppendFormat("{0}: {1}{2}", kvp.Key, kvp.Value, Environment.NewLine)
            Next

            MsgBox(sb.ToString, MsgBoxStyle.Information, responseFields("CmdStatus"))

            Dim errorcode, accountnumber, apprcode, cardtype, transtype, errormessage As String
            If responseFields.ContainsKey("CmdStatus") Then errorcode = responseFields("CmdStatus")
            If responseFields.ContainsKey("AcctNo") Then accountnumber = Strings.Right(responseFields("AcctNo"), 4)
            If responseFields.ContainsKey("AuthCode") Then apprcode = responseFields("AuthCode")
            If responseFields.ContainsKey("CardType") Then cardtype = responseFields("CardType")
            If responseFields.ContainsKey("TranCode") Then transtype = responseFields("TranCode")
            If responseFields.ContainsKey("TextResponse") Then errormessage = responseFields("TextResponse")

            'open log database
            OpenCCTransactionLog()

            ' logging into database
            Dim conn As New SQLiteConnection(SQLConnectionString)
            Dim sqlcom As New SQLiteCommand(SqlCommandString, conn)
            conn.Open()
            sqlcom = New SQLiteCommand("INSERT INTO " & TableString & " (DT, Integration, MerchantID, UserID, Amount, Invoice, Employee, Last4Digits, Approval, PaymentType, TransactionType, ErrorCode, ErrorMessage) VALUES (@DT, @Integration, @MerchantID, @UserID, @Amount, @Invoice, @Employee, @Last4Digits, @Approval, @AccountType, @TransactionType, @ErrorCode, @ErrorMessage)", conn)
            sqlcom.Parameters.AddWithValue("@DT", Date.Now)
            sqlcom.Parameters.AddWithValue("@Integration", "MercuryPay")
            sqlcom.Parameters.AddWithValue("@MerchantID", sSiteID)
            sqlcom.Parameters.AddWithValue("@UserID", uID)
            sqlcom.Parameters.AddWithValue("@Amount", amnt)
            sqlcom.Parameters.AddWithValue("@Invoice", invoice)
            sqlcom.Parameters.AddWithValue("@Employee", employee)
            sqlcom.Parameters.AddWithValue("@Last4Digits", accountnumber)
            sqlcom.Parameters.AddWithValue("@Approval", apprcode)
            ' PaymentType is always "Gift Add Value" here, whatever CardType the response carried.
            sqlcom.Parameters.AddWithValue("@AccountType", "Gift Add Value")
            sqlcom.Parameters.AddWithValue("@TransactionType", transtype)
            sqlcom.Parameters.AddWithValue("@ErrorCode", errorcode)
            sqlcom.Parameters.AddWithValue("@ErrorMessage", errormessage)
            sqlcom.ExecuteNonQuery()
            conn.Close()
        End If
        Cursor.Current = Cursors.Default
    End Sub

    ''' <summary>
    ''' Gift card balance. Sends a PrePaid Balance with a Purchase of 0.0 and only shows the answer:
    ''' nothing is logged, the form stays open and no screen values are captured.
    ''' </summary>
    Private Sub Button4_Click(ByVal sender As Object, ByVal e As EventArgs) Handles Button4.Click
        Button4.Top = Button4.Top + 1
        Pause(0.04F)
        Button4.Top = Button4.Top - 1


        InstantiatePDCX()
        Initialize()
        Cursor.Current = Cursors.WaitCursor

        Dim fields As Dictionary(Of String, Object) = New Dictionary(Of String, Object)
        fields.Add("TranType", "PrePaid")
        fields.Add("TranCode", "Balance")
        fields.Add("IpPort", "9100")
        fields.Add("MerchantID", GetMerchantID())
        fields.Add("InvoiceNo", Text3.Text)
        fields.Add("RefNo", Text3.Text)
        fields.Add("SecureDevice", cmbSecureDevices.Text)
        fields.Add("ComPort", nudComPort.Value.ToString)

        Dim amount As New Dictionary(Of String, Object)
        ' The amount box is ignored; the request always carries zero.
        amount.Add("Purchase", 0.0)
        fields.Add("Amount", amount)

        Dim account As New Dictionary(Of String, Object)
        account.Add("AcctNo", GetAcctNo())
        fields.Add("Account", account)

        fields.Add("OperatorID", Text2.Text)
        fields.Add("Memo", memo)
        Dim request As String = XMLHelper.BuildXMLRequest(fields, "Transaction").ToString

        Dim response As String = ProcessTransaction(request, txtGIFTePayHostList.Text)
        If Not String.IsNullOrEmpty(response) Then
            Dim responseFields As Dictionary(Of String, String) = XMLHelper.ParseXMLResponse(response)
            Dim sb As New System.Text.StringBuilder

            For Each kvp As KeyValuePair(Of String, String) In responseFields
                sb.AppendFormat("{0}: {1}{2}", kvp.Key, kvp.Value, Environment.NewLine)
            Next

            MsgBox(sb.ToString, MsgBoxStyle.Information, responseFields("CmdStatus"))
        End If
        Cursor.Current = Cursors.Default
    End Sub

    ''' <summary>
    ''' Gift card sale. Follows the credit sale flow, including the single and split payment
    ''' handling, but sends a PrePaid Sale with IpPort 9100 to the gift hosts and logs the fixed
    ''' payment type "Gift Card".
    ''' </summary>
    Private Sub Button8_Click(ByVal sender As Object, ByVal e As EventArgs) Handles Button8.Click
        Button8.Top = Button8.Top + 1
        Pause(0.04F)
        Button8.Top = Button8.Top - 1
        Dim sSiteID As String = Trim(cmbMerchantIDs.Text) 'Merchant ID
        Dim uID As String = Trim(Combo1.Text)
        Dim amnt As String = Trim(TextAmount.Text)
        Dim invoice As String = Trim(Text3.Text)
        Dim employee As String = Trim(Text2.Text)


        InstantiatePDCX()
        Initialize()
        Cursor.Current = Cursors.WaitCursor

        Dim fields As Dictionary(Of String, Object) = New Dictionary(Of String, Object)
        fields.Add("TranType", "PrePaid")
        fields.Add("TranCode", "Sale")
        fields.Add("IpPort", "9100")
        fields.Add("MerchantID", GetMerchantID())
        fields.Add("InvoiceNo", Text3.Text)
        fields.Add("RefNo", Text3.Text)
        fields.Add("SecureDevice", cmbSecureDevices.Text)
        fields.Add("ComPort", nudComPort.Value.ToString)

        Dim amount As New Dictionary(Of String, Object)
        amount.Add("Purchase", TextAmount.Text)
        fields.Add("Amount", amount)

        Dim account As New Dictionary(Of String, Object)
        account.Add("AcctNo", GetAcctNo())
        fields.Add("Account", account)

        fields.Add("OperatorID", Text2.Text)
        fields.Add("Memo", memo)
        Dim request As String = XMLHelper.BuildXMLRequest(fields, "Transaction").ToString

        Dim response As String = ProcessTransaction(request, txtGIFTePayHostList.Text)
        If Not String.IsNullOrEmpty(response) Then
            Dim responseFields As Dictionary(Of String, String) = XMLHelper.ParseXMLResponse(response)
            Dim sb As New System.Text.StringBuilder

            For Each kvp As KeyValuePair(Of String, String) In responseFields
                sb.AppendFormat("{0}: {1}{2}", kvp.Key, kvp.Value, Environment.NewLine)
            Next

            MsgBox(sb.ToString, MsgBoxStyle.Information, responseFields("CmdStatus"))

            If responseFields.ContainsKey("CmdStatus") AndAlso (responseFields("CmdStatus") = "Approved" Or responseFields("CmdStatus") = "Success") Then
                If Strings.Left(payment, 8) <> "Multiple" Then
                    ' payment stores RefNo after "Auth:", while the log's Approval column below
                    ' takes AuthCode, so the two can hold different values for the same sale.
                    payment = "CC:****" & Strings.Right(responseFields("AcctNo"), 4) & " Auth:" & responseFields("RefNo")
                    Me.Dispose()
                    CustomerInfo()
                Else
                    ' Same newest-first split-bill rebuild as the card sales, so gift and card
                    ' entries share one payment string.
                    If Len(payment) > 11 Then payment = "Multiple: CC:" & Strings.Right(responseFields("AcctNo"), 4) & " " & Mid(payment, 11, Len(payment) - 10) Else payment = "Multiple: CC:" & Strings.Right(responseFields("AcctNo"), 4) & " "
                    If charge1 = True Then
                        charge1 = False
                    ElseIf charge2 = True Then
                        charge2 = False
                    Else
                        charge3 = False
                    End If
                    Me.Dispose()
                    chargeit()
                End If
            End If

            Dim errorcode, accountnumber, apprcode, cardtype, transtype, errormessage As String
            If responseFields.ContainsKey("CmdStatus") Then errorcode = responseFields("CmdStatus")
            If responseFields.ContainsKey("AcctNo") Then accountnumber = Strings.Right(responseFields("AcctNo"), 4)
            If responseFields.ContainsKey("AuthCode") Then apprcode = responseFields("AuthCode")
            If responseFields.ContainsKey("CardType") Then cardtype = responseFields("CardType")
            If responseFields.ContainsKey("TranCode") Then transtype = responseFields("TranCode")
            If responseFields.ContainsKey("TextResponse") Then errormessage = responseFields("TextResponse")

            'open log database
            OpenCCTransactionLog()

            ' logging into database
            Dim conn As New SQLiteConnection(SQLConnectionString)
            Dim sqlcom As New SQLiteCommand(SqlCommandString, conn)
            conn.Open()
            sqlcom = New SQLiteCommand("INSERT INTO " & TableString & " (DT, Integration, MerchantID, UserID, Amount, Invoice, Employee, Last4Digits, Approval, PaymentType, TransactionType, ErrorCode, ErrorMessage) VALUES (@DT, @Integration, @MerchantID, @UserID, @Amount, @Invoice, @Employee, @Last4Digits, @Approval, @AccountType, @TransactionType, @ErrorCode, @ErrorMessage)", conn)
            sqlcom.Parameters.AddWithValue("@DT", Date.Now)
            sqlcom.Parameters.AddWithValue("@Integration", "MercuryPay")
            sqlcom.Parameters.AddWithValue("@MerchantID", sSiteID)
            sqlcom.Parameters.AddWithValue("@UserID", uID)
            sqlcom.Parameters.AddWithValue("@Amount", amnt)
            sqlcom.Parameters.AddWithValue("@Invoice", invoice)
            sqlcom.Parameters.AddWithValue("@Employee", employee)
            sqlcom.Parameters.AddWithValue("@Last4Digits", accountnumber)
            sqlcom.Parameters.AddWithValue("@Approval", apprcode)
            ' Fixed payment type; the response CardType is read above but not logged for gift
            ' sales.
            sqlcom.Parameters.AddWithValue("@AccountType", "Gift Card")
            sqlcom.Parameters.AddWithValue("@TransactionType", transtype)
            sqlcom.Parameters.AddWithValue("@ErrorCode", errorcode)
            sqlcom.Parameters.AddWithValue("@ErrorMessage", errormessage)
            sqlcom.ExecuteNonQuery()
            conn.Close()
        End If
        Cursor.Current = Cursors.Default
    End Sub

    ''' <summary>
    ''' Gift card refund. Sends a PrePaid Return for the amount on screen to the gift hosts;
    ''' approval only closes the form, and every answer is logged as "Gift Card".
    ''' </summary>
    Private Sub Button7_Click(ByVal sender As Object, ByVal e As EventArgs) Handles Button7.Click
        Button7.Top = Button7.Top + 1
        Pause(0.04F)
        Button7.Top = Button7.Top - 1
        Dim sSiteID As String = Trim(cmbMerchantIDs.Text) 'Merchant ID
        Dim uID As String = Trim(Combo1.Text)
        Dim amnt As String = Trim(TextAmount.Text)
        Dim invoice As String = Trim(Text3.Text)
        Dim employee As String = Trim(Text2.Text)

        InstantiatePDCX()
        Initialize()
        Cursor.Current = Cursors.WaitCursor

        Dim fields As Dictionary(Of String, Object) = New Dictionary(Of String, Object)
        fields.Add("TranType", "PrePaid")
        fields.Add("TranCode", "Return")
        fields.Add("IpPort", "9100")
        fields.Add("MerchantID", GetMerchantID())
        fields.Add("InvoiceNo", Text3.Text)
        fields.Add("RefNo", Text3.Text)
        fields.Add("SecureDevice", cmbSecureDevices.Text)
        fields.Add("ComPort", nudComPort.Value.ToString)

        Dim amount As New Dictionary(Of String, Object)
        amount.Add("Purchase", TextAmount.Text)
        fields.Add("Amount", amount)

        Dim account As New Dictionary(Of String, Object)
        account.Add("AcctNo", GetAcctNo())
        fields.Add("Account", account)

        fields.Add("OperatorID", Text2.Text)
        fields.Add("Memo", memo)
        Dim request As String = XMLHelper.BuildXMLRequest(fields, "Transaction").ToString

        Dim response As String = ProcessTransaction(request, txtGIFTePayHostList.Text)
        If Not String.IsNullOrEmpty(response) Then
            Dim responseFields As Dictionary(Of String, String) = XMLHelper.ParseXMLResponse(response)
            Dim sb As New System.Text.StringBuilder

            For Each kvp As KeyValuePair(Of String, String) In responseFields
                sb.AppendFormat("{0}: {1}{2}", kvp.Key, kvp.Value, Environment.NewLine)
            Next

            MsgBox(sb.ToString, MsgBoxStyle.Information, responseFields("CmdStatus"))

            ' As with the card refunds, success leaves payment and the charge flags as they were.
            If responseFields.ContainsKey("CmdStatus") AndAlso (responseFields("CmdStatus") = "Approved" Or responseFields("CmdStatus") = "Success") Then
                Me.Dispose()
            End If

            Dim errorcode, accountnumber, apprcode, cardtype, transtype, errormessage As String
            If responseFields.ContainsKey("CmdStatus") Then errorcode = responseFields("CmdStatus")
            If responseFields.ContainsKey("AcctNo") Then accountnumber = Strings.Right(responseFields("AcctNo"), 4)
            If responseFields.ContainsKey("AuthCode") Then apprcode = responseFields("AuthCode")
            If responseFields.ContainsKey("CardType") Then cardtype = responseFields("CardType")
            If responseFields.ContainsKey("TranCode") Then transtype = responseFields("TranCode")
            If responseFields.ContainsKey("TextResponse") Then errormessage = responseFields("TextResponse")

            'open log database
            OpenCCTransactionLog()

            ' logging into database
            Dim conn As New SQLiteConnection(SQLConnectionString)
            Dim sqlcom As New SQLiteCommand(SqlCommandString, conn)
            conn.Open()
            sqlcom = New SQLiteCommand("INSERT INTO " & TableString & " (DT, Integration, MerchantID, UserID, Amount, Invoice, Employee, Last4Digits, Approval, PaymentType, TransactionType, ErrorCode, ErrorMessage) VALUES (@DT, @Integration, @MerchantID, @UserID, @Amount, @Invoice, @Employee, @Last4Digits, @Approval, @AccountType, @TransactionType, @ErrorCode, @ErrorMessage)", conn)
            sqlcom.Parameters.AddWithValue("@DT", Date.Now)
            sqlcom.Parameters.AddWithValue("@Integration", "MercuryPay")
            sqlcom.Parameters.AddWithValue("@MerchantID", sSiteID)
            sqlcom.Parameters.AddWithValue("@UserID", uID)
            sqlcom.Parameters.AddWithValue("@Amount", amnt)
            sqlcom.Parameters.AddWithValue("@Invoice", invoice)
            sqlcom.Parameters.AddWithValue("@Employee", employee)
            sqlcom.Parameters.AddWithValue("@Last4Digits", accountnumber)
            sqlcom.Parameters.AddWithValue("@Approval", apprcode)
            sqlcom.Parameters.AddWithValue("@AccountType", "Gift Card")
            sqlcom.Parameters.AddWithValue("@TransactionType", transtype)
            sqlcom.Parameters.AddWithValue("@ErrorCode", errorcode)
            sqlcom.Parameters.AddWithValue("@ErrorMessage", errormessage)
            sqlcom.ExecuteNonQuery()
            conn.Close()
        End If
        Cursor.Current = Cursors.Default
    End Sub

    ''' <summary>
    ''' Cancel. While Button17 is visible it calls CloseAllFormsBut1, clears MultiPayAmnts and shows
    ''' and activates Form1; otherwise it only disposes this form.
    ''' </summary>
    Private Sub Button22_Click(ByVal sender As Object, ByVal e As EventArgs) Handles Button22.Click
        Button22.Top = Button22.Top + 1
        Pause(0.04F)
        Button22.Top = Button22.Top - 1
        If Button17.Visible = True Then
            CloseAllFormsBut1()
            MultiPayAmnts = ""
            Form1.Show()
            Form1.Activate()
        Else
            Me.Dispose()
        End If
    End Sub

    ''' <summary>
    ''' This form is disposed before ChangeProcessor is shown modally, so it is already gone while
    ''' the other form is open.
    ''' </summary>
    Private Sub Button21_Click(ByVal sender As Object, ByVal e As EventArgs) Handles Button21.Click
        Button21.Top = Button21.Top + 1
        Pause(0.04F)
        Button21.Top = Button21.Top - 1
        Me.Dispose()
        ChangeProcessor.ShowDialog()
    End Sub

    ''' <summary>
    ''' Strips commas so the amount sent and logged has no group separators. Only text with a comma
    ''' is assigned: Mono raises TextChanged again even for the same empty text.
    ''' </summary>
    Private Sub TextAmount_TextChanged(ByVal sender As Object, ByVal e As EventArgs) Handles TextAmount.TextChanged
        If TextAmount.Text.Contains(",") Then TextAmount.Text = Replace(TextAmount.Text, ",", "")
    End Sub

    ''' <summary>
    ''' Gift card issue. Sends a PrePaid Issue with IpPort 9100 to the gift hosts for the amount on
    ''' screen; the form stays open and every answer is logged as "Gift Issuing".
    ''' </summary>
    Private Sub Button1_Click(ByVal sender As Object, ByVal e As EventArgs) Handles Button1.Click
        Button1.Top = Button1.Top + 1
        Pause(0.04F)
        Button1.Top = Button1.Top - 1
        Dim sSiteID As String = Trim(cmbMerchantIDs.Text) 'Merchant ID
        Dim uID As String = Trim(Combo1.Text)
        Dim amnt As String = Trim(TextAmount.Text)
        Dim invoice As String = Trim(Text3.Text)
        Dim employee As String = Trim(Text2.Text)

        InstantiatePDCX()
        Initialize()
        Cursor.Current = Cursors.WaitCursor

        Dim fields As Dictionary(Of String, Object) = New Dictionary(Of String, Object)
        fields.Add("TranType", "PrePaid")
        fields.Add("TranCode", "Issue")
        fields.Add("IpPort", "9100")
        fields.Add("MerchantID", GetMerchantID())
        fields.Add("InvoiceNo", Text3.Text)
        fields.Add("RefNo", Text3.Text)
        fields.Add("SecureDevice", cmbSecureDevices.Text)
        fields.Add("ComPort", nudComPort.Value.ToString)

        Dim amount As New Dictionary(Of String, Object)
        amount.Add("Purchase", TextAmount.Text)
        fields.Add("Amount", amount)

        Dim account As New Dictionary(Of String, Object)
        account.Add("AcctNo", GetAcctNo())
        fields.Add("Account", account)

        fields.Add("OperatorID", Text2.Text)
        fields.Add("Memo", memo)
        Dim request As String = XMLHelper.BuildXMLRequest(fields, "Transaction").ToString

        Dim response As String = ProcessTransaction(request, txtGIFTePayHostList.Text)
        If Not String.IsNullOrEmpty(response) Then
            Dim responseFields As Dictionary(Of String, String) = XMLHelper.ParseXMLResponse(response)
            Dim sb As New System.Text.StringBuilder

            For Each kvp As KeyValuePair(Of String, String) In responseFields
                sb.AppendFormat("{0}: {1}{2}", kvp.Key, kvp.Value, Environment.NewLine)
            Next

            ' No approval branch follows, so an issued card does not change payment or the charge
            ' flags.
            MsgBox(sb.ToString, MsgBoxStyle.Information, responseFields("CmdStatus"))

            Dim errorcode, accountnumber, apprcode, cardtype, transtype, errormessage As String
            If responseFields.ContainsKey("CmdStatus") Then errorcode = responseFields("CmdStatus")
            If responseFields.ContainsKey("AcctNo") Then accountnumber = Strings.Right(responseFields("AcctNo"), 4)
            If responseFields.ContainsKey("AuthCode") Then apprcode = responseFields("AuthCode")
            If responseFields.ContainsKey("CardType") Then cardtype = responseFields("CardType")
            If responseFields.ContainsKey("TranCode") Then transtype = responseFields("TranCode")
            If responseFields.ContainsKey("TextResponse") Then errormessage = responseFields("TextResponse")

            'open log database
            OpenCCTransactionLog()

            ' logging into database
            Dim conn As New SQLiteConnection(SQLConnectionString)
            Dim sqlcom As New SQLiteCommand(SqlCommandString, conn)
            conn.Open()
            sqlcom = New SQLiteCommand("INSERT INTO " & TableString & " (DT, Integration, MerchantID, UserID, Amount, Invoice, Employee, Last4Digits, Approval, PaymentType, TransactionType, ErrorCode, ErrorMessage) VALUES (@DT, @Integration, @MerchantID, @UserID, @Amount, @Invoice, @Employee, @Last4Digits, @Approval, @AccountType, @TransactionType, @ErrorCode, @ErrorMessage)", conn)
            sqlcom.Parameters.AddWithValue("@DT", Date.Now)
            sqlcom.Parameters.AddWithValue("@Integration", "MercuryPay")
            sqlcom.Parameters.AddWithValue("@MerchantID", sSiteID)
            sqlcom.Parameters.AddWithValue("@UserID", uID)
            sqlcom.Parameters.AddWithValue("@Amount", amnt)
            sqlcom.Parameters.AddWithValue("@Invoice", invoice)
            sqlcom.Parameters.AddWithValue("@Employee", employee)
            sqlcom.Parameters.AddWithValue("@Last4Digits", accountnumber)
            sqlcom.Parameters.AddWithValue("@Approval", apprcode)
            sqlcom.Parameters.AddWithValue("@AccountType", "Gift Issuing")
            sqlcom.Parameters.AddWithValue("@TransactionType", transtype)
            sqlcom.Parameters.AddWithValue("@ErrorCode", errorcode)
            sqlcom.Parameters.AddWithValue("@ErrorMessage", errormessage)
            sqlcom.ExecuteNonQuery()
            conn.Close()
        End If
        Cursor.Current = Cursors.Default
    End Sub

    ''' <summary>
    ''' Loads every setting of the chosen UserID from the account table. The match is trimmed and
    ''' case-insensitive, so "Till1 " matches "TILL1". If several rows match, the last one read
    ''' wins; if none match, the fields keep their current values.
    ''' </summary>
    Private Sub Combo1_SelectedValueChanged(ByVal sender As Object, ByVal e As EventArgs) Handles Combo1.SelectedValueChanged

        'userID, password, MerchantID, SecureDevice, PADType, Com, NETePayHost, GIFTePayHost, ConnectTimeout, RepsonseTimeout, ShowDialogs, KeyedTransaction
        Dim dr As SQLiteDataReader
        'new lists opening
        OpenMercuryPay()

        ' opening database
        Dim Connect As New SQLiteConnection(SQLConnectionString)
        Dim Command As New SQLiteCommand(SqlCommandString, Connect)
        Connect.Open()
        dr = Command.ExecuteReader()

        Do While dr.Read
            ' Compares against the combo text, which can be typed freely, not only picked from the
            ' list.
            If Trim(UCase(Combo1.Text)) = Trim(UCase(dr("userID").ToString)) Then
                Me.TextBox1.Text = dr("password").ToString
                Me.cmbMerchantIDs.Text = dr("merchantID").ToString
                Me.cmbSecureDevices.Text = dr("SecureDevice").ToString
                Me.cmbPadTypes.Text = dr("PADType").ToString
                ' The stored COMPort text is converted to Decimal implicitly; a NumericUpDown
                ' rejects values outside 0 to 255 with ArgumentOutOfRangeException.
                Me.nudComPort.Value = dr("COMPort").ToString
                Me.txtNETePayHostList.Text = dr("NETePayHost").ToString
                Me.txtGIFTePayHostList.Text = dr("GIFTePayHost").ToString
                Me.nudConnectTimeout.Text = dr("ConnectTimeout").ToString
                Me.nudRepsonseTimeout.Text = dr("RepsonseTimeout").ToString
                ' The stored flag is converted to Boolean implicitly and decides which image of
                ' the Show Dialogs pair is visible.
                If dr("ShowDialogs") Then
                    ImgChk2.Visible = True
                    ImgUnChk2.Visible = False
                Else
                    ImgChk2.Visible = False
                    ImgUnChk2.Visible = True
                End If
                ' Same for the Keyed Transaction pair, which GetAcctNo reads on the next request.
                If dr("KeyedTransaction") Then
                    ImgChk3.Visible = True
                    ImgUnChk3.Visible = False
                Else
                    ImgChk3.Visible = False
                    ImgUnChk3.Visible = True
                End If
            End If
        Loop
        dr.Close()
        Connect.Close()

        TextAmount.Focus()
    End Sub

    ''' <summary>
    ''' Saves a new account. Every setting must be non-empty after trimming; nudComPort.Value is a
    ''' number, so its check always passes, 0 included. Existing rows are never updated, which is
    ''' why the message below says to remove and add again.
    ''' </summary>
    Private Sub Button5_Click(ByVal sender As Object, ByVal e As EventArgs) Handles Button5.Click
        If Trim(TextBox1.Text) <> "" And Trim(cmbMerchantIDs.Text) <> "" And Trim(Combo1.Text) <> "" And
            Trim(cmbSecureDevices.Text) <> "" And Trim(cmbPadTypes.Text) <> "" And Trim(nudComPort.Value) <> "" And
            Trim(txtNETePayHostList.Text) <> "" And Trim(txtGIFTePayHostList.Text) <> "" And Trim(nudConnectTimeout.Text) <> "" And
            Trim(nudRepsonseTimeout.Text) <> "" Then

            Dim dr As SQLiteDataReader
            Dim recExist As Boolean

            OpenMercuryPay()

            ' opening database
            Dim Connect As New SQLiteConnection(SQLConnectionString)
            Dim Command As New SQLiteCommand(SqlCommandString, Connect)
            Connect.Open()
            dr = Command.ExecuteReader()
            ' The duplicate test uses the same trimmed, case-insensitive rule as
            ' Combo1_SelectedValueChanged, so "till1" counts as an existing "TILL1".
            Do While dr.Read
                If Trim(UCase(Combo1.Text)) = Trim(UCase(dr("UserID").ToString)) Then recExist = True
            Loop
            ' The reader is closed before Command is replaced by the INSERT on the same open
            ' connection.
            dr.Close()

            If recExist = False Then
                ' logging into database
                Command = New SQLiteCommand("INSERT INTO " & TableString & " (userID,[password],MerchantID,SecureDevice,PADType,COMPort,NETePayHost,GIFTePayHost,ConnectTimeout," &
                                            "RepsonseTimeout,ShowDialogs,KeyedTransaction) VALUES (@UserID, @password, @MerchantID, @SecureDevice, @PADType, @COMPort, @NETePayHost, @GIFTePayHost, @ConnectTimeout, @RepsonseTimeout, @ShowDialogs, @KeyedTransaction)", Connect)
                Command.Parameters.AddWithValue("@UserID", Trim(Combo1.Text))
                ' The password is stored exactly as typed, without trimming, and Button3 compares
                ' it the same way.
                Command.Parameters.AddWithValue("@password", TextBox1.Text)
                Command.Parameters.AddWithValue("@MerchantID", Trim(cmbMerchantIDs.Text))
                Command.Parameters.AddWithValue("@SecureDevice", Trim(cmbSecureDevices.Text))
                Command.Parameters.AddWithValue("@PADType", Trim(cmbPadTypes.Text))
                Command.Parameters.AddWithValue("@COMPort", Trim(nudComPort.Value))
                Command.Parameters.AddWithValue("@NETePayHost", Trim(txtNETePayHostList.Text))
                Command.Parameters.AddWithValue("@GIFTePayHost", Trim(txtGIFTePayHostList.Text))
                Command.Parameters.AddWithValue("@ConnectTimeout", Trim(nudConnectTimeout.Text))
                Command.Parameters.AddWithValue("@RepsonseTimeout", Trim(nudRepsonseTimeout.Text))
                ' The checkbox states are stored as the visibility of ImgChk2 and ImgChk3.
                Command.Parameters.AddWithValue("@ShowDialogs", ImgChk2.Visible)
                Command.Parameters.AddWithValue("@KeyedTransaction", ImgChk3.Visible)
                Command.ExecuteNonQuery()
                MsgBox("Operation Completed!", MsgBoxStyle.Information, "Done")

                'Now lets put the new userID into our ComboBox:
                Combo1.Items.Add(Trim(Combo1.Text))
            Else
                MsgBox("This UserID is already saved!" & vbNewLine & "If you need to change its Password or MerchantID," & vbNewLine &
                       "simply remove it and add it again with a correct Password or MerchantID.", MsgBoxStyle.Information, "Already Exists")
            End If

            dr.Close()
            Connect.Close()
        Else
            MsgBox("Please fillout all of the Settings first!", MsgBoxStyle.Critical, "Error")
        End If
    End Sub

    ''' <summary>
    ''' Clears every account field on screen and unchecks both image pairs; nothing is written to
    ''' the database.
    ''' </summary>
    Private Sub Button2_Click(ByVal sender As Object, ByVal e As EventArgs) Handles Button2.Click
        Combo1.Text = ""
        TextBox1.Text = ""
        cmbMerchantIDs.Text = ""
        txtNETePayHostList.Text = ""
        txtGIFTePayHostList.Text = ""
        nudConnectTimeout.Text = ""
        nudRepsonseTimeout.Text = ""
        ' Nothing assigned to a Decimal property becomes 0.
        nudComPort.Value = Nothing
        cmbSecureDevices.Text = ""
        cmbPadTypes.Text = ""
        ImgChk2.Visible = False
        ImgUnChk2.Visible = True
        ImgChk3.Visible = False
        ImgUnChk3.Visible = True
    End Sub

    ''' <summary>
    ''' Removes an account. The DELETE needs UserID, password and MerchantID all to equal the stored
    ''' row; if any differs nothing is deleted, a message is shown and the list item and fields are
    ''' left as they are.
    ''' </summary>
    Private Sub Button3_Click(ByVal sender As Object, ByVal e As EventArgs) Handles Button3.Click
        Dim i As Integer

        OpenMercuryPay()
        ' opening database
        Dim Connect As New SQLiteConnection(SQLConnectionString)
        Dim Command As New SQLiteCommand(SqlCommandString, Connect)
        Connect.Open()

        ' delete to remove the account from database
        Command = New SQLiteCommand("DELETE FROM " & TableString & " WHERE UserID = @UserID And password = @password And MerchantID = @MerchantID", Connect)
        ' UserID and MerchantID are trimmed as in Button5, and the password is compared untrimmed,
        ' matching how Button5 stored it.
        Command.Parameters.AddWithValue("@UserID", Trim(Combo1.Text))
        Command.Parameters.AddWithValue("@password", TextBox1.Text)
        Command.Parameters.AddWithValue("@MerchantID", Trim(cmbMerchantIDs.Text))
        If Command.ExecuteNonQuery() = 0 Then
            Connect.Close()
            MsgBox("No saved account matches this UserID, Password and MerchantID.", MsgBoxStyle.Critical, "Error")
            Exit Sub
        End If

        Connect.Close()
        'Now the Combo box delete part!
        If Trim(Combo1.Text) <> "" Then
            ' Removes the first item whose text equals Combo1.Text exactly, case-sensitive and
            ' untrimmed. Setting i to Count ends the loop: with 3 items and a match at 0, Count
            ' drops to 2, i becomes 2, and Next makes it 3, past the bound of 2 fixed when the
            ' loop started.
            For i = 0 To Combo1.Items.Count - 1
                If Microsoft.VisualBasic.Compatibility.VB6.Support.GetItemString(Combo1, i) = Combo1.Text Then
                    Combo1.Items.RemoveAt(i)
                    i = Combo1.Items.Count
                End If
            Next
            Combo1.Text = ""
        End If

        'And at last clean the tex boxes!
        TextBox1.Text = ""
        cmbMerchantIDs.Text = ""
        txtNETePayHostList.Text = ""
        txtGIFTePayHostList.Text = ""
        nudConnectTimeout.Text = ""
        nudRepsonseTimeout.Text = ""
        nudComPort.Value = Nothing
        cmbSecureDevices.Text = ""
        cmbPadTypes.Text = ""
        ImgChk2.Visible = False
        ImgUnChk2.Visible = True
        ImgChk3.Visible = False
        ImgUnChk3.Visible = True
    End Sub

    ''' <summary>
    ''' Credit void. Splits the hidden txtRefNum text, which the refund screens (Form15) fill with
    ''' the credit sale's payment string after "Auth:", e.g. "A1 Ref#:R9 Rec#:X7", into the record
    ''' number, the reference number and the leading auth code. It then sends a VoidSaleByRecordNo
    ''' with those values as RecordNo, RefNo and TranInfo AuthCode.
    ''' </summary>
    Private Sub Button9_Click(ByVal sender As Object, ByVal e As EventArgs) Handles Button9.Click
        Button9.Top = Button9.Top + 1
        Pause(0.04F)
        Button9.Top = Button9.Top - 1

        Dim sSiteID As String = Trim(cmbMerchantIDs.Text) 'Merchant ID
        Dim uID As String = Trim(Combo1.Text)
        Dim amnt As String = Trim(TextAmount.Text)
        Dim invoice As String = Trim(Text3.Text)
        Dim employee As String = Trim(Text2.Text)

        Dim aCreditID As String
        Dim RefNum As String
        Dim CreditId As String
        Dim parts As Object

        ' For that 18-character text, CreditId is "X7"; after "Ref#:" comes "R9 Rec#:X7" (10
        ' characters), and 10 - 2 - 6 = 2 leaves "R9". Then 18 - 2 - 2 - 12 = 2 leaves "A1". The 6
        ' is the length of " Rec#:" and the 12 covers " Ref#:" plus " Rec#:".
        parts = Split(txtRefNum.Text, "Rec#:")
        ' Text without "Rec#:" makes Split return a single element, so parts(1) raises
        ' IndexOutOfRangeException before any request is built; the same holds for a missing
        ' "Ref#:" on the next split.
        CreditId = parts(1)
        parts = Split(txtRefNum.Text, "Ref#:")
        RefNum = Strings.Left(parts(1), Len(parts(1)) - Len(CreditId) - 6)
        aCreditID = Strings.Left(txtRefNum.Text, Len(txtRefNum.Text) - Len(RefNum) - Len(CreditId) - 12)

        InstantiatePDCX()
        ' Initialize resets the cursor to Default and this handler does not set WaitCursor again,
        ' so the send runs under the normal cursor.
        Initialize()


        Dim fields As Dictionary(Of String, Object) = New Dictionary(Of String, Object)
        fields.Add("TranType", "Credit")
        fields.Add("TranCode", "VoidSaleByRecordNo")
        fields.Add("MerchantID", GetMerchantID())
        fields.Add("InvoiceNo", Text3.Text)
        fields.Add("RefNo", RefNum)
        fields.Add("Frequency", "OneTime")
        ' The parsed record number replaces the "RecordNumberRequested" placeholder that the sale
        ' sent.
        fields.Add("RecordNo", CreditId)
        fields.Add("SecureDevice", cmbSecureDevices.Text)
        fields.Add("ComPort", nudComPort.Value)

        Dim amount As New Dictionary(Of String, Object)
        amount.Add("Purchase", TextAmount.Text)
        fields.Add("Amount", amount)

        Dim account As New Dictionary(Of String, Object)
        account.Add("AcctNo", GetAcctNo())
        fields.Add("Account", account)

        ' TranInfo is declared as Object, so the Add call below is resolved at run time.
        Dim TranInfo As Object = New Dictionary(Of String, Object)
        TranInfo.Add("AuthCode", aCreditID)
        fields.Add("TranInfo", TranInfo)

        fields.Add("OperatorID", Text2.Text)
        fields.Add("Memo", memo)
        Dim request As String = XMLHelper.BuildXMLRequest(fields, "Transaction").ToString

        Dim response As String = ProcessTransaction(request, txtNETePayHostList.Text)
        If Not String.IsNullOrEmpty(response) Then
            Dim responseFields As Dictionary(Of String, String) = XMLHelper.ParseXMLResponse(response)
            Dim sb As New System.Text.StringBuilder

            For Each kvp As KeyValuePair(Of String, String) In responseFields
                sb.AppendFormat("{0}: {1}{2}", kvp.Key, kvp.Value, Environment.NewLine)
            Next

            MsgBox(sb.ToString, MsgBoxStyle.Information, responseFields("CmdStatus"))

            ' A successful void only closes the form; payment and the charge flags stay as they
            ' were, and the log row below is still written.
            If responseFields.ContainsKey("CmdStatus") AndAlso (responseFields("CmdStatus") = "Approved" Or responseFields("CmdStatus") = "Success") Then
                Me.Dispose()
            End If

            Dim errorcode, accountnumber, apprcode, cardtype, transtype, errormessage As String
            If responseFields.ContainsKey("CmdStatus") Then errorcode = responseFields("CmdStatus")
            If responseFields.ContainsKey("AcctNo") Then accountnumber = Strings.Right(responseFields("AcctNo"), 4)
            If responseFields.ContainsKey("AuthCode") Then apprcode = responseFields("AuthCode")
            If responseFields.ContainsKey("CardType") Then cardtype = responseFields("CardType")
            If responseFields.ContainsKey("TranCode") Then transtype = responseFields("TranCode")
            If responseFields.ContainsKey("TextResponse") Then errormessage = responseFields("TextResponse")

            'open log database
            OpenCCTransactionLog()

            ' logging into database
            Dim conn As New SQLiteConnection(SQLConnectionString)
            Dim sqlcom As New SQLiteCommand(SqlCommandString, conn)
            conn.Open()
            ' Same log layout as the credit sale, with PaymentType from the response CardType and
            ' Approval from AuthCode.
            sqlcom = New SQLiteCommand("INSERT INTO " & TableString & " (DT, Integration, MerchantID, UserID, Amount, Invoice, Employee, Last4Digits, Approval, PaymentType, TransactionType, ErrorCode, ErrorMessage) VALUES (@DT, @Integration, @MerchantID, @UserID, @Amount, @Invoice, @Employee, @Last4Digits, @Approval, @AccountType, @TransactionType, @ErrorCode, @ErrorMessage)", conn)
            sqlcom.Parameters.AddWithValue("@DT", Date.Now)
            sqlcom.Parameters.AddWithValue("@Integration", "MercuryPay")
            sqlcom.Parameters.AddWithValue("@MerchantID", sSiteID)
            sqlcom.Parameters.AddWithValue("@UserID", uID)
            sqlcom.Parameters.AddWithValue("@Amount", amnt)
            sqlcom.Parameters.AddWithValue("@Invoice", invoice)
            sqlcom.Parameters.AddWithValue("@Employee", employee)
            sqlcom.Parameters.AddWithValue("@Last4Digits", accountnumber)
            sqlcom.Parameters.AddWithValue("@Approval", apprcode)
            sqlcom.Parameters.AddWithValue("@AccountType", cardtype)
            sqlcom.Parameters.AddWithValue("@TransactionType", transtype)
            sqlcom.Parameters.AddWithValue("@ErrorCode", errorcode)
            sqlcom.Parameters.AddWithValue("@ErrorMessage", errormessage)
            sqlcom.ExecuteNonQuery()
            conn.Close()
        End If
        Cursor.Current = Cursors.Default
    End Sub


End Class
