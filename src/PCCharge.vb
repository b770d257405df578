' Runs PCCharge credit-card sales, voids and credit returns through the SIM payment object, and
' keeps PCCharge connection settings per user in a SQLite table. On load, the form shows the first
' stored settings row and lists every UserID. It then takes the amount either from the current
' split-payment leg or from Form1. Each transaction button copies the form fields into SIM, calls
' Process, shows the outcome and appends a row to the card-transaction log table, then clears
' SIM's properties. Before any SQL runs, OpenPCCharge or OpenCCTransactionLog is called so the
' shared connection string, query and table name point at the right table. Sales also require
' CheckMID to accept the stored activation value for the merchant number.
Imports System.Data.SQLite
Imports Microsoft.VisualBasic.Compatibility.VB6

Friend Class PCCharge

    Dim RCSThread As Threading.Thread
    Dim Card As String
    Dim ExpDate As String
    Dim Member As String

    ''' <summary>
    ''' Sets up the card reader and default connection values, loads saved settings, then fills the
    ''' amount and invoice unless a refund is pending.
    ''' </summary>
    Private Sub PCCharge_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        CenterForm(Me)
        SIM.UseUSBCardReader = True
        ' Binding the device list can select the first device, so the next line blanks the text; a
        ' device then only shows if a saved settings row names one.
        cboUSBDevices.DataSource = SIM.GetUSBDeviceList()
        cboUSBDevices.Text = ""
        txtMXIPaddress.Text = "127.0.0.1"
        txtMXPort.Text = "31419"
        txtSwipeTimeout.Text = "120"

        ' Must run before the connection below, because it supplies SQLConnectionString and
        ' SqlCommandString for the settings table.
        OpenPCCharge()
        Dim SQLConnection As New SQLiteConnection(SQLConnectionString)
        Dim SqlCommand = New SQLiteCommand(SqlCommandString, SQLConnection)
        SQLConnection.Open()
        Dim SQLDbReader = SqlCommand.ExecuteReader()
        Combo1.BeginUpdate()
        Combo1.Text = ""
        Combo1.Focus()
        Combo1.Items.Clear()
        Do While SQLDbReader.Read()
            ' Combo1.Text stays blank until a row with a non-blank UserID fills it. So the fields
            ' end up holding that first such row, while every row's UserID is still added to the
            ' list.
            If Trim(Combo1.Text) = "" Then
                Combo1.Text = Trim(SQLDbReader("UserID").ToString())
                TextBox1.Text = Trim(SQLDbReader("password").ToString())
                txtMXIPaddress.Text = SQLDbReader("IPaddress").ToString()
                txtMXPort.Text = SQLDbReader("port").ToString()
                cboProc.Text = SQLDbReader("processor").ToString()
                txtMerchant.Text = SQLDbReader("merchantnum").ToString()
                TextBox2.Text = SQLDbReader("activated").ToString()
                txtSwipeTimeout.Text = SQLDbReader("swipetimeout").ToString()
                cboUSBDevices.Text = SQLDbReader("usbdevice").ToString()
            End If
            Combo1.Items.Add(Trim(SQLDbReader("UserID").ToString()))
        Loop
        Combo1.EndUpdate()
        SQLDbReader.Close()
        SQLConnection.Close()

        ' When Refund is set, the amount and invoice fields are left as they are.
        If Refund = False Then
            If salesperson = "" Then
                salesperson = "none"
            End If
            ' A payment string starting with "Multiple" means a split payment. The first of
            ' charge1/charge2 that is still True picks which stored leg amount to charge, and the
            ' third leg is used when neither is set.
            If Strings.Left(payment, 8) = "Multiple" Then
                If charge1 = True Then
                    TextAmount.Text = Form50Text1
                ElseIf charge2 = True Then
                    TextAmount.Text = Form50Text2
                Else
                    TextAmount.Text = Form50Text3
                End If
            Else
                ' Single payment: the grand total from Form1 is formatted to Decimals1 decimal
                ' places.
                amtcol = Form1.Text5.Text
                TextAmount.Text = FormatNumber(amtcol, Decimals1)
            End If
            Text3.Text = invoiceid
        End If
        ' Cleared on every load so the next opening fills the amount normally.
        Refund = False

        TextAmount.Focus()
    End Sub
    Private Sub cboUSBDevices_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cboUSBDevices.SelectedIndexChanged
        SIM.USBDeviceIndex = cboUSBDevices.SelectedIndex
        SIM.UseUSBCardReader = True
    End Sub
    ''' <summary>
    ''' Sale button. It checks activation and required fields, charges the card with Action 1,
    ''' updates the global payment description on approval, and logs the attempt whatever the
    ''' result.
    ''' </summary>
    Private Sub Button17_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button17.Click
        Dim MerchantNumberString As String
        Dim UserIDString As String
        Dim GrandTotalString As String
        Dim TicketString As String

        ' Captured before processing. The log insert below uses these copies, while on approval
        ' the form is disposed before the insert runs.
        MerchantNumberString = Trim(txtMerchant.Text)
        UserIDString = Trim(Combo1.Text)
        GrandTotalString = Trim(TextAmount.Text)
        TicketString = Trim(Text3.Text)


        ' If activation fails, no charge is attempted; the user is sent to the payment form
        ' instead.
        If CheckMID() = True Then
            Label5.Visible = True
            ' Moving the button down one pixel and back, with a short pause, gives a visual press;
            ' the other buttons do the same.
            Button17.Top = Button17.Top + 1
            pause(0.04)
            Button17.Top = Button17.Top - 1
            ' Every connection field, including the USB device, must be non-blank before SIM is
            ' configured.
            If Trim(TextBox1.Text) <> "" And Trim(txtMXIPaddress.Text) <> "" And Trim(Combo1.Text) <> "" And Trim(txtMXPort.Text) <> "" And Trim(cboProc.Text) <> "" And Trim(txtMerchant.Text) <> "" And Trim(txtSwipeTimeout.Text) <> "" And Trim(cboUSBDevices.Text) <> "" Then


                SIM.PaymentEngine = 0
                SIM.MerchantNumber = txtMerchant.Text
                SIM.Processor = cboProc.Text
                ' SIM receives the user and password joined with pipes after a fixed "User1"
                ' prefix, for example "User1|clerk|pw".
                SIM.UserID = "User1|" & Combo1.Text & "|" & TextBox1.Text
                SIM.IPAddress = txtMXIPaddress.Text
                SIM.Port = txtMXPort.Text
                SIM.SSL = False
                SIM.CommMethod = 0
                SIM.Amount = TextAmount.Text
                SIM.Ticket = Text3.Text
                SIM.Action = 1
                SIM.Timeout = "60"
                SIM.SwipeTimeout = txtSwipeTimeout.Text
                SIM.LoggingLevel = "3"
                SIM.MaxLogSize = "3"

                ' Process returning False means the request itself failed, and SIM's error code
                ' and description are shown. True means a response came back, which may still be a
                ' decline.
                If SIM.Process Then
                    ' Only a result of CAPTURED or APPROVED, ignoring case and surrounding spaces,
                    ' counts as an approval. Any other result is shown as an error, with the auth
                    ' code text as the details.
                    If Trim(UCase(SIM.GetResult)) = "CAPTURED" Or Trim(UCase(SIM.GetResult)) = "APPROVED" Then
                        MsgBox("Authorization Code: " & SIM.GetAuthCode & vbNewLine & _
                            "Reference Number: " & SIM.GetReference, , SIM.GetResult)
                        If Strings.Left(payment, 8) <> "Multiple" Then
                            ' Single payment: the payment text gets the card's last four digits,
                            ' auth code and TroutD. The form is then closed and the customer-info
                            ' step follows.
                            payment = "CC:****" & Strings.Right(SIM.GetCard, 4) & " AuthCode:" & SIM.GetAuthCode & " TroutD:" & SIM.GetTroutD()
                            Dispose()
                            CustomerInfo()
                        Else
                            ' "Multiple: " is ten characters, so Mid from position 11 keeps
                            ' whatever earlier legs already added. For example, "Multiple: CC:1111
                            ' AuthCode:A " becomes "Multiple: CC:2222 AuthCode:B CC:1111
                            ' AuthCode:A ", with the newest card placed first.
                            If Len(payment) > 11 Then
                                payment = "Multiple: CC:" & Strings.Right(SIM.GetCard, 4) & " AuthCode:" & SIM.GetAuthCode & " " & Mid(payment, 11, Len(payment) - 10)
                            Else
                                payment = "Multiple: CC:" & Strings.Right(SIM.GetCard, 4) & " AuthCode:" & SIM.GetAuthCode & " "
                            End If
                            ' Clears the flag of the leg just charged, in the same order used to
                            ' pick the amount on load, so ChargeIt moves on to the next leg.
                            If charge1 = True Then
                                charge1 = False
                            ElseIf charge2 = True Then
                                charge2 = False
                            Else
                                charge3 = False
                            End If
                            Dispose()
                            ChargeIt()
                        End If
                    Else
                        MsgBox("Error Details: " & SIM.GetAuthCode, MsgBoxStyle.Critical, SIM.GetResult)
                    End If
                Else
                    MsgBox(SIM.ErrorCode & ": " & SIM.ErrorDescription)
                End If
                ' The log row is written for approvals, declines and failed requests alike; the
                ' outcome is recorded in the ErrorCode and ErrorMessage columns.
                OpenCCTransactionLog()
                Dim SQLConnectionCCT = New SQLiteConnection(SQLConnectionString)
                Dim SqlCommandCCT = New SQLiteCommand(SqlCommandString, SQLConnectionCCT)
                SQLConnectionCCT.Open()
                ' This replaces the command built just above, which is never executed. The table
                ' name comes from OpenCCTransactionLog, and all values are bound as parameters.
                SqlCommandCCT = New SQLiteCommand("INSERT INTO " & _
                                TableString & _
                                " (DT, Integration, MerchantID, UserID, Amount, Invoice, Last4Digits, Approval, ErrorCode, ErrorMessage) VALUES (@DT, @Integration, @MerchantID, @UserID, @Amount, @Invoice, @Last4Digits, @Approval, @ErrorCode, @ErrorMessage)", _
                           SQLConnectionCCT)
                SqlCommandCCT.Parameters.AddWithValue("@DT", DateTime.Now)
                SqlCommandCCT.Parameters.AddWithValue("@Integration", "PCCharge")
                SqlCommandCCT.Parameters.AddWithValue("@MerchantID", MerchantNumberString)
                SqlCommandCCT.Parameters.AddWithValue("@UserID", UserIDString)
                SqlCommandCCT.Parameters.AddWithValue("@Amount", GrandTotalString)
                SqlCommandCCT.Parameters.AddWithValue("@Invoice", TicketString)
                SqlCommandCCT.Parameters.AddWithValue("@Last4Digits", Strings.Right(SIM.GetCard, 4))
                SqlCommandCCT.Parameters.AddWithValue("@Approval", "AuthCode:" & SIM.GetAuthCode & " TroutD:" & SIM.GetTroutD())
                SqlCommandCCT.Parameters.AddWithValue("@ErrorCode", SIM.GetResult & "; " & SIM.GetAuthCode)
                SqlCommandCCT.Parameters.AddWithValue("@ErrorMessage", SIM.ErrorDescription)

                SqlCommandCCT.ExecuteNonQuery()
                SQLConnectionCCT.Close()
                ' Resets SIM so values from this transaction are not carried into the next one.
                SIM.ClearProps()
            Else
                MsgBox("Please fill out all of the fields first!" & vbNewLine & "Do not leave any empty fields on this screen.", _
                MsgBoxStyle.Critical, "Error")
            End If
        Else
            MsgBox("You need to pay the integration fee," & vbNewLine & "before you can use the PCCharge integration to this software!", _
            MsgBoxStyle.Information, "Information")
            ' Shown when CheckMID returns False, whether the activation value is missing,
            ' malformed, expired or does not match.
            With PayPalPayment
                .Show()
                .Activate()
            End With
        End If
        Label5.Visible = False
    End Sub
    ''' <summary>
    ''' Cancel or back button. When the sale button is visible, the form is in checkout mode: every
    ''' form but Form1 is closed and the stored split amounts are cleared. Otherwise only this form
    ''' is closed.
    ''' </summary>
    Private Sub Button22_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button22.Click
        Button22.Top = Button22.Top + 1
        pause(0.04)
        Button22.Top = Button22.Top - 1
        If Button17.Visible = True Then
            CloseAllFormsBut1()
            MultiPayAmnts = ""
            Form1.Show()
            Form1.Activate()
        Else
            Dispose()
        End If
    End Sub
    ''' <summary>
    ''' Void button. It sends Action 3 against the TroutD typed in txtTroutD; no amount is set, and
    ''' neither activation nor required fields are checked. The attempt is logged with the approval
    ''' text "Void".
    ''' </summary>
    Private Sub Button18_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button18.Click
        Button18.Top = Button18.Top + 1
        pause(0.04)
        Button18.Top = Button18.Top - 1
        Dim GrandTotalString As String
        Dim MerchantNumberString As String
        Dim UserIDString As String
        Dim TicketString As String
        MerchantNumberString = Trim(txtMerchant.Text)
        UserIDString = Trim(Combo1.Text)
        GrandTotalString = Trim(TextAmount.Text)
        TicketString = Trim(Text3.Text)

        SIM.PaymentEngine = 0
        SIM.MerchantNumber = txtMerchant.Text
        SIM.Processor = cboProc.Text
        SIM.UserID = "User1|" & Combo1.Text & "|" & TextBox1.Text
        SIM.IPAddress = txtMXIPaddress.Text
        SIM.Port = txtMXPort.Text
        SIM.SSL = False
        SIM.CommMethod = 0
        ' The TroutD identifies which earlier transaction SIM acts on.
        SIM.TroutD = txtTroutD.Text
        SIM.Action = 3
        SIM.Timeout = "60"
        SIM.LoggingLevel = "3"
        SIM.MaxLogSize = "3"

        If SIM.Process Then
            ' Shows the raw result, result code, response text, auth code and reference without
            ' judging approval.
            MsgBox(SIM.GetResult & vbNewLine & _
            SIM.GetResultCode & vbNewLine & _
            SIM.GetResponseText & vbNewLine & _
            SIM.GetAuthCode & vbNewLine & _
            SIM.GetReference)
        Else
            MsgBox(SIM.ErrorCode & ": " & SIM.ErrorDescription)
        End If
        OpenCCTransactionLog()
        Dim SQLConnectionCCT = New SQLiteConnection(SQLConnectionString)
        Dim SqlCommandCCT = New SQLiteCommand(SqlCommandString, SQLConnectionCCT)
        SQLConnectionCCT.Open()
        SqlCommandCCT = New SQLiteCommand("INSERT INTO " & _
                        TableString & _
                        " (DT, Integration, MerchantID, UserID, Amount, Invoice, Last4Digits, Approval, ErrorCode, ErrorMessage) VALUES (@DT, @Integration, @MerchantID, @UserID, @Amount, @Invoice, @Last4Digits, @Approval, @ErrorCode, @ErrorMessage)", _
                   SQLConnectionCCT)
        SqlCommandCCT.Parameters.AddWithValue("@DT", DateTime.Now)
        SqlCommandCCT.Parameters.AddWithValue("@Integration", "PCCharge")
        SqlCommandCCT.Parameters.AddWithValue("@MerchantID", MerchantNumberString)
        SqlCommandCCT.Parameters.AddWithValue("@UserID", UserIDString)
        SqlCommandCCT.Parameters.AddWithValue("@Amount", GrandTotalString)
        SqlCommandCCT.Parameters.AddWithValue("@Invoice", TicketString)
        SqlCommandCCT.Parameters.AddWithValue("@Last4Digits", Strings.Right(SIM.GetCard, 4))
        SqlCommandCCT.Parameters.AddWithValue("@Approval", "Void")
        SqlCommandCCT.Parameters.AddWithValue("@ErrorCode", SIM.GetResult & "; " & SIM.GetAuthCode)
        SqlCommandCCT.Parameters.AddWithValue("@ErrorMessage", SIM.ErrorDescription)

        SqlCommandCCT.ExecuteNonQuery()
        SQLConnectionCCT.Close()
        SIM.ClearProps()
    End Sub
    ''' <summary>
    ''' Credit-return button. It works like the void button but sends Action 2 and also passes the
    ''' amount field. The log row's approval text is "Credit Return".
    ''' </summary>
    Private Sub Button19_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button19.Click
        Button19.Top = Button19.Top + 1
        pause(0.04)
        Button19.Top = Button19.Top - 1
        Dim GrandTotalString As String
        Dim MerchantNumberString As String
        Dim UserIDString As String
        Dim TicketString As String
        MerchantNumberString = Trim(txtMerchant.Text)
        UserIDString = Trim(Combo1.Text)
        GrandTotalString = Trim(TextAmount.Text)
        TicketString = Trim(Text3.Text)

        SIM.PaymentEngine = 0
        SIM.MerchantNumber = txtMerchant.Text
        SIM.Processor = cboProc.Text
        SIM.UserID = "User1|" & Combo1.Text & "|" & TextBox1.Text
        SIM.IPAddress = txtMXIPaddress.Text
        SIM.Port = txtMXPort.Text
        SIM.SSL = False
        SIM.CommMethod = 0
        SIM.TroutD = txtTroutD.Text
        SIM.Amount = TextAmount.Text
        SIM.Action = 2
        SIM.Timeout = "60"
        SIM.LoggingLevel = "3"
        SIM.MaxLogSize = "3"

        If SIM.Process Then
            MsgBox(SIM.GetResult & vbNewLine & _
            SIM.GetResultCode & vbNewLine & _
            SIM.GetResponseText & vbNewLine & _
            SIM.GetAuthCode & vbNewLine & _
            SIM.GetReference)
        Else
            MsgBox(SIM.ErrorCode & ": " & SIM.ErrorDescription)
        End If
        OpenCCTransactionLog()
        Dim SQLConnectionCCT = New SQLiteConnection(SQLConnectionString)
        Dim SqlCommandCCT = New SQLiteCommand(SqlCommandString, SQLConnectionCCT)
        SQLConnectionCCT.Open()
        SqlCommandCCT = New SQLiteCommand("INSERT INTO " & _
                        TableString & _
                        " (DT, Integration, MerchantID, UserID, Amount, Invoice, Last4Digits, Approval, ErrorCode, ErrorMessage) VALUES (@DT, @Integration, @MerchantID, @UserID, @Amount, @Invoice, @Last4Digits, @Approval, @ErrorCode, @ErrorMessage)", _
                   SQLConnectionCCT)
        SqlCommandCCT.Parameters.AddWithValue("@DT", DateTime.Now)
        SqlCommandCCT.Parameters.AddWithValue("@Integration", "PCCharge")
        SqlCommandCCT.Parameters.AddWithValue("@MerchantID", MerchantNumberString)
        SqlCommandCCT.Parameters.AddWithValue("@UserID", UserIDString)
        SqlCommandCCT.Parameters.AddWithValue("@Amount", GrandTotalString)
        SqlCommandCCT.Parameters.AddWithValue("@Invoice", TicketString)
        SqlCommandCCT.Parameters.AddWithValue("@Last4Digits", Strings.Right(SIM.GetCard, 4))
        SqlCommandCCT.Parameters.AddWithValue("@Approval", "Credit Return")
        SqlCommandCCT.Parameters.AddWithValue("@ErrorCode", SIM.GetResult & "; " & SIM.GetAuthCode)
        SqlCommandCCT.Parameters.AddWithValue("@ErrorMessage", SIM.ErrorDescription)

        SqlCommandCCT.ExecuteNonQuery()
        SQLConnectionCCT.Close()
        SIM.ClearProps()
    End Sub
    ''' <summary>
    ''' The form is disposed before the processor-selection dialog opens modally, so this form does
    ''' not stay open behind it.
    ''' </summary>
    Private Sub Button21_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button21.Click
        Button21.Top = Button21.Top + 1
        pause(0.04)
        Button21.Top = Button21.Top - 1
        Dispose()
        With ChangeProcessor
            .ShowDialog()
        End With
    End Sub
    ''' <summary>
    ''' Saves the settings. If the UserID already exists, compared case-insensitively after
    ''' trimming, that row is updated; otherwise a new row is inserted and the user added to the
    ''' list.
    ''' </summary>
    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        If Trim(TextBox1.Text) <> "" And Trim(txtMXIPaddress.Text) <> "" And Trim(Combo1.Text) <> "" And Trim(txtMXPort.Text) <> "" And Trim(cboProc.Text) <> "" And Trim(txtMerchant.Text) <> "" And Trim(txtSwipeTimeout.Text) <> "" And Trim(cboUSBDevices.Text) <> "" Then
            Dim DUPLICATE As Boolean
            OpenPCCharge()
            Dim SQLConnection = New SQLiteConnection(SQLConnectionString)
            Dim SqlCommand = New SQLiteCommand(SqlCommandString, SQLConnection)
            SQLConnection.Open()
            Dim SQLDbReader = SqlCommand.ExecuteReader()
            ' Every row is scanned; DUPLICATE only records whether any row matched.
            Do While SQLDbReader.Read()
                If Trim(UCase(Combo1.Text)) = Trim(UCase(SQLDbReader("UserID").ToString())) Then
                    DUPLICATE = True
                End If
            Loop
            ' The reader must be closed before the same connection runs the INSERT or UPDATE.
            SQLDbReader.Close()
            If DUPLICATE = False Then
                SqlCommand = New SQLiteCommand("INSERT INTO " & _
                           TableString & _
                           " (UserID,[password],IPaddress,port,processor,MerchantNum,swipetimeout,usbdevice, activated) VALUES (@UserID, @password, @IPaddress, @port, @processor, @MerchantNum, @swipetimeout, @usbdevice, @activated)", _
                           SQLConnection)
                SqlCommand.Parameters.AddWithValue("@UserID", Trim(Combo1.Text))
                SqlCommand.Parameters.AddWithValue("@password", Trim(TextBox1.Text))
                SqlCommand.Parameters.AddWithValue("@IPaddress", Trim(txtMXIPaddress.Text))
                SqlCommand.Parameters.AddWithValue("@port", Trim(txtMXPort.Text))
                SqlCommand.Parameters.AddWithValue("@processor", Trim(cboProc.Text))
                SqlCommand.Parameters.AddWithValue("@MerchantNum", Trim(txtMerchant.Text))
                SqlCommand.Parameters.AddWithValue("@swipetimeout", Trim(txtSwipeTimeout.Text))
                SqlCommand.Parameters.AddWithValue("@usbdevice", Trim(cboUSBDevices.Text))
                SqlCommand.Parameters.AddWithValue("@activated", Trim(TextBox2.Text))
                SqlCommand.ExecuteNonQuery()
                MsgBox("Operation Completed!", MsgBoxStyle.Information, "Done")
                Combo1.Items.Add(Trim(Combo1.Text))
            Else
                ' The WHERE clause relies on SQL equality with the trimmed UserID, not on the
                ' UCase comparison used to set DUPLICATE.
                SqlCommand = New SQLiteCommand("UPDATE " & _
                           TableString & _
                           " SET password = @password, IPaddress = @IPaddress, port = @port ,processor = @processor ,MerchantNum = @MerchantNum, swipetimeout = @swipetimeout, usbdevice = @usbdevice, activated = @activated WHERE UserID = @UserID", _
                           SQLConnection)
                SqlCommand.Parameters.AddWithValue("@password", Trim(TextBox1.Text))
                SqlCommand.Parameters.AddWithValue("@IPaddress", Trim(txtMXIPaddress.Text))
                SqlCommand.Parameters.AddWithValue("@port", Trim(txtMXPort.Text))
                SqlCommand.Parameters.AddWithValue("@processor", Trim(cboProc.Text))
                SqlCommand.Parameters.AddWithValue("@MerchantNum", Trim(txtMerchant.Text))
                SqlCommand.Parameters.AddWithValue("@swipetimeout", Trim(txtSwipeTimeout.Text))
                SqlCommand.Parameters.AddWithValue("@usbdevice", Trim(cboUSBDevices.Text))
                SqlCommand.Parameters.AddWithValue("@activated", Trim(TextBox2.Text))
                SqlCommand.Parameters.AddWithValue("@UserID", Trim(Combo1.Text))
                SqlCommand.ExecuteNonQuery()
                MsgBox("Operation Completed!", MsgBoxStyle.Information, "Done")
            End If
            SQLDbReader.Close()
            SQLConnection.Close()
        Else
            MsgBox("Please fill out all of the fields first!" & vbNewLine & "Do not leave any empty fields on this screen.", _
                   MsgBoxStyle.Critical, "Error")
        End If
    End Sub
    ''' <summary>
    ''' Clears the fields only; nothing in the table changes until Save or Delete is clicked.
    ''' </summary>
    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
        Combo1.Text = ""
        TextBox1.Text = ""
        TextBox2.Text = ""
        txtMXIPaddress.Text = ""
        txtMXPort.Text = ""
        cboProc.Text = ""
        txtMerchant.Text = ""
        txtSwipeTimeout.Text = ""
        cboUSBDevices.Text = ""
    End Sub
    ''' <summary>
    ''' Deletes the settings row only when both the UserID and the password match what is typed.
    ''' </summary>
    Private Sub Command18_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Command18.Click
        OpenPCCharge()
        Dim SQLConnection = New SQLiteConnection(SQLConnectionString)
        Dim Cnt1 As Integer
        Dim SqlCommand = New SQLiteCommand(SqlCommandString, SQLConnection)
        SQLConnection.Open()
        SqlCommand = New SQLiteCommand("DELETE FROM " & _
                   TableString & _
                   " WHERE UserID = @UserID And password = @password", _
                   SQLConnection)
        SqlCommand.Parameters.AddWithValue("@UserID", Trim(Combo1.Text))
        SqlCommand.Parameters.AddWithValue("@password", Trim(TextBox1.Text))
        Dim Deleted As Integer = SqlCommand.ExecuteNonQuery()
        SQLConnection.Close()
        ' The list entry is removed only if a row was actually deleted. The password box is
        ' cleared either way.
        If Deleted > 0 And Trim(Combo1.Text) <> "" Then
            For Cnt1 = 0 To Combo1.Items.Count - 1
                ' Setting Cnt1 to the item count ends the loop after the first exact match. This
                ' also keeps the loop from reading past the shortened list.
                If GetItemString(Combo1, Cnt1) = Combo1.Text Then
                    Combo1.Items.RemoveAt(Cnt1)
                    Cnt1 = Combo1.Items.Count
                End If
            Next
            Combo1.Text = ""
        End If
        TextBox1.Text = ""
    End Sub
    ''' <summary>
    ''' Fills the fields from the stored row whose UserID matches the selection, ignoring case. If
    ''' several rows match, the last one read wins; if none match, the fields keep their values.
    ''' </summary>
    Private Sub Combo1_SelectedValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Combo1.SelectedValueChanged
        OpenPCCharge()
        Dim SQLConnection = New SQLiteConnection(SQLConnectionString)
        Dim SqlCommand = New SQLiteCommand(SqlCommandString, SQLConnection)
        SQLConnection.Open()
        Dim SQLDbReader = SqlCommand.ExecuteReader()
        Do While SQLDbReader.Read()
            If Trim(UCase(Combo1.Text)) = Trim(UCase(SQLDbReader("userID").ToString())) Then
                TextBox1.Text = Trim(SQLDbReader("password").ToString())
                txtMXIPaddress.Text = SQLDbReader("IPaddress").ToString()
                txtMXPort.Text = SQLDbReader("port").ToString()
                cboProc.Text = SQLDbReader("processor").ToString()
                txtMerchant.Text = SQLDbReader("merchantnum").ToString()
                TextBox2.Text = SQLDbReader("activated").ToString()
                txtSwipeTimeout.Text = SQLDbReader("swipetimeout").ToString()
                cboUSBDevices.Text = SQLDbReader("usbdevice").ToString()
            End If
        Loop
        SQLDbReader.Close()
        SQLConnection.Close()
    End Sub
    ''' <summary>
    ''' Returns True only if the activation value for this user passes one of two checks: an exact
    ''' match with a code derived from the digits of the merchant number, or a four-part starred key
    ''' whose first part matches a second derived code and whose encoded date is valid. Every other
    ''' path leaves the default return value, False.
    ''' </summary>
    Private Function CheckMID() As Boolean

        Dim ACTIVED As String
        OpenPCCharge()
        Dim SQLConnection = New SQLiteConnection(SQLConnectionString)
        Dim SqlCommand = New SQLiteCommand(SqlCommandString, SQLConnection)
        SQLConnection.Open()
        Dim SQLDbReader = SqlCommand.ExecuteReader()
        ' ACTIVED ends up holding the activated value of the last row whose UserID matches; it
        ' stays empty if no row matches.
        Do While SQLDbReader.Read()
            If Trim(UCase(Combo1.Text)) = Trim(UCase(SQLDbReader("userID").ToString())) Then
                ACTIVED = Trim(SQLDbReader("activated").ToString())
            End If
        Loop
        SQLDbReader.Close()
        SQLConnection.Close()

        Dim merchantnumber As String
        merchantnumber = Trim(txtMerchant.Text)
        Dim MidLen As Short
        Dim CurrentLetter As Short
        Dim Number1 As String
        Dim CheckSum1 As String
        ' Only digit characters are kept, then reversed. For example, merchant "AB-1234" gives
        ' "1234", then "4321".
        For CurrentLetter = 1 To Len(merchantnumber)
            If IsNumeric(Mid(merchantnumber, CurrentLetter, 1)) Then
                Number1 = Number1 & Mid(merchantnumber, CurrentLetter, 1)
            End If
        Next CurrentLetter
        MidLen = Len(Number1)
        For CurrentLetter = MidLen To 1 Step -1
            CheckSum1 = CheckSum1 & Mid(Number1, CurrentLetter, 1)
        Next CurrentLetter
        Dim ChecksumNumber1 As String
        ' The reversed digit string is converted to a number by implicit conversion, scaled, and
        ' turned back into a string. Below, it is cut to 12 characters, reversed, and stripped of
        ' non-digits such as the decimal point to form the expected code.
        ChecksumNumber1 = ((CheckSum1 + 2564) / 33.865 * 2.56)
        If Len(ChecksumNumber1) > 12 Then
            ChecksumNumber1 = Strings.Left(ChecksumNumber1, 12)
        End If
        MidLen = Len(ChecksumNumber1)
        Dim ChecksumNumber2 As String
        For CurrentLetter = MidLen To 1 Step -1
            ChecksumNumber2 = ChecksumNumber2 & Mid(ChecksumNumber1, CurrentLetter, 1)
        Next CurrentLetter
        Dim ChecksumNumber3 As String
        For CurrentLetter = 1 To Len(ChecksumNumber2)
            If IsNumeric(Mid(ChecksumNumber2, CurrentLetter, 1)) Then
                ChecksumNumber3 = ChecksumNumber3 & Mid(ChecksumNumber2, CurrentLetter, 1)
            End If
        Next CurrentLetter

        ' When no stored value exists but one is typed in TextBox2, the typed value is used. It is
        ' also written to every row sharing this merchant number.
        If Trim(ACTIVED) = "" And Trim(TextBox2.Text) <> "" Then
            ACTIVED = TextBox2.Text
            OpenPCCharge()
            SQLConnection = New SQLiteConnection(SQLConnectionString)
            SqlCommand = New SQLiteCommand(SqlCommandString, SQLConnection)
            SQLConnection.Open()
            SqlCommand = New SQLiteCommand("UPDATE " & _
                       TableString & _
                       " SET activated = @activated WHERE MerchantNum = @MerchantNum", _
                       SQLConnection)
            SqlCommand.Parameters.AddWithValue("@activated", Trim(TextBox2.Text))
            SqlCommand.Parameters.AddWithValue("@MerchantNum", Trim(txtMerchant.Text))
            SqlCommand.ExecuteNonQuery()
            SQLConnection.Close()

        End If
        If Trim(ACTIVED) <> "" Then
            ' Direct match with the derived code: no date limit applies.
            If Trim(ChecksumNumber3) = Trim(ACTIVED) Then
                'thanks for upgrading!
                CheckMID = True
            Else
                Dim act_key1() As String
                ' Otherwise a key with at least four parts separated by "*" is expected. Anything
                ' shorter, or without a "*", gets the invalid-password message and returns False.
                act_key1 = Split(ACTIVED, "*")
                If Trim(ACTIVED) = "" Or ACTIVED.Contains("*") = False Or UBound(act_key1) < 3 Then
                    MsgBox("Invalid Integration Password!", MsgBoxStyle.Critical, "Error")
                Else
                    Dim act1 As String


                    ' Parts 1 to 3 are each reversed and then divided by 2.56. The three results
                    ' are joined with slashes and must form a valid date.
                    For CurrentLetter = Len(act_key1(1)) To 1 Step -1
                        act1 = act1 & Mid(act_key1(1), CurrentLetter, 1)
                    Next CurrentLetter
                    Dim act2 As String
                    For CurrentLetter = Len(act_key1(2)) To 1 Step -1
                        act2 = act2 & Mid(act_key1(2), CurrentLetter, 1)
                    Next CurrentLetter
                    Dim act3 As String
                    For CurrentLetter = Len(act_key1(3)) To 1 Step -1
                        act3 = act3 & Mid(act_key1(3), CurrentLetter, 1)
                    Next CurrentLetter
                    act_key1(1) = act1 / 2.56
                    act_key1(2) = act2 / 2.56
                    act_key1(3) = act3 / 2.56
                    Dim ACTNUM As Short
                    ' ACTNUM counts the split parts, so a key with more than four parts fails here
                    ' without a message.
                    For CurrentLetter = 0 To UBound(act_key1)
                        ACTNUM = ACTNUM + 1
                    Next CurrentLetter
                    If ACTNUM = 4 And IsDate(act_key1(1) & "/" & act_key1(2) & "/" & act_key1(3)) Then
                        Dim puttheages1 = Trim(txtMerchant.Text)
                        Dim actage1 As String
                        ' The same digit-keep-and-reverse steps as above, but with different
                        ' constants. Here a result longer than 12 characters is cut to 9.
                        For CurrentLetter = 1 To Len(puttheages1)
                            If IsNumeric(Mid(puttheages1, CurrentLetter, 1)) Then
                                actage1 = actage1 & Mid(puttheages1, CurrentLetter, 1)
                            End If
                        Next CurrentLetter
                        Dim act13 As String
                        For CurrentLetter = Len(actage1) To 1 Step -1
                            act13 = act13 & Mid(actage1, CurrentLetter, 1)
                        Next CurrentLetter
                        Dim act15 As String
                        Dim act16 As String
                        act15 = ((act13 + 4835) / 37.652 * 3.87)
                        If Len(act15) > 12 Then
                            act15 = Strings.Left(act15, 9)
                        End If
                        For CurrentLetter = Len(act15) To 1 Step -1
                            act16 = act16 & Mid(act15, CurrentLetter, 1)
                        Next CurrentLetter
                        Dim act17 As String
                        For CurrentLetter = 1 To Len(act16)
                            If IsNumeric(Mid(act16, CurrentLetter, 1)) Then
                                act17 = act17 & Mid(act16, CurrentLetter, 1)
                            End If
                        Next CurrentLetter
                        ' Part 0 of the key must equal this derived digit string exactly.
                        If act17 = act_key1(0) Then
                            Dim thedate As Date
                            thedate = (act_key1(1) & "/" & act_key1(2) & "/" & act_key1(3))
                            Dim frutyloops51 As Date
                            ' The decoded date must fall between today and 100 days from today,
                            ' both inclusive; a past date or a later one returns False without a
                            ' message.
                            frutyloops51 = DateAdd(DateInterval.Day, 100, Today)

                            If thedate <= frutyloops51 Then
                                If Today <= thedate Then
                                    'thanks for upgrading!
                                    CheckMID = True
                                End If
                            End If
                        End If
                    End If


                End If


            End If
        End If


    End Function
End Class
