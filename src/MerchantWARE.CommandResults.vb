Imports System.IO
Imports System.Data.SQLite

Partial Public Class MerchantWARE
    Inherits System.Windows.Forms.Form

    Private Sub Timer3_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer3.Tick
        Dim ReferenceID As String
        Dim MerchantReference As String

        'Check if the output file is available and can be opened
        If FExists(Application.StartupPath + "\CayGenOutput.txt") = True And IsFileInUse(Application.StartupPath + "\CayGenOutput.txt") = False Then 'Able to open the file, so an answer was retrieved
            'Stop timer
            Timer3.Enabled = False

            'Get response data from Output file ("CayGenOutput.txt")
            xmlString = ""
            FileOpen(1, Application.StartupPath + "\CayGenOutput.txt", OpenMode.Input)
            Do While Not EOF(1)
                xmlString = xmlString + vbNewLine + LineInput(1)
            Loop
            FileClose(1)
            'Kill the file
            KillOutputFile() 'The file is garbage now, and cannot be use, so destroy it

            'Check for error messages, and if positive, end process and report error
            Dim ErrorMessage As String = GetStringBetween(xmlString, "<Error>", "</Error>")
            If Not Trim(ErrorMessage) = "" Then 'A Device or software error occurred
                If Trim(ErrorMessage) = "5   Unable to connect to the remote server" Then 'wrong IP address set for device
                    MsgBox("Could not connect to the device. Check the IP address.", MsgBoxStyle.Critical, "Error")
                Else
                    MsgBox(ErrorMessage, MsgBoxStyle.Critical, "Error") 'Show the error message as received
                End If
                MsgBox("The Refund to the customer card failed, but the software labeled this invoice as refunded, so please refund cash to your customer instead.", MsgBoxStyle.Critical, "Error") 'Always give the fail message as well
                Button18.Visible = True 'Show the user that they can no longer try again
                Button18_Click(Button18, New EventArgs)
                GoTo Leave
            End If

            'Get Ticket information
            MerchantReference = Trim(Text3.Text) 'Set ID for this CC transaction
            Status = GetStringBetween(xmlString, "<ApprovalStatus>", "</ApprovalStatus>")
            AuthorizationCode = GetStringBetween(xmlString, "<AuthorizationCode>", "</AuthorizationCode>")
            ReferenceID = GetStringBetween(xmlString, "<ReferenceID>", "</ReferenceID>")
            PaymentType = GetStringBetween(xmlString, "<PaymentType>", "</PaymentType>")
            Dim TransDate As String = GetStringBetween(xmlString, "<TransactionDate>", "</TransactionDate>")
            AccountNumber = GetStringBetween(xmlString, "<AccountNumber>", "</AccountNumber>")
            AmountApproved = GetStringBetween(xmlString, "<AmountApproved>", "</AmountApproved>")
            If Trim(UCase(Status)) = "APPROVED" Then
                MsgBox("AuthCode: " + AuthorizationCode + vbNewLine + "ReferenceID: " + ReferenceID, MsgBoxStyle.OkOnly, Status)
            Else 'NOT Approved
                MsgBox("Result: " + Status, MsgBoxStyle.Critical, "Declined")
                MsgBox("The Refund to the customer card failed, but the software labeled this invoice as refunded, so please refund cash to your customer instead.", MsgBoxStyle.Critical, "Error")
            End If

            OpenCCTransactionLog()
            Dim SQLconnect = New SQLiteConnection(SQLConnectionString)
            Dim insertCommand As SQLiteCommand = New SQLiteCommand(SqlCommandString, SQLconnect)
            SQLconnect.Open()

            insertCommand = New SQLiteCommand("INSERT INTO " + TableString + " (DT, Integration, MerchantID, UserID, Amount, Invoice, Employee, Last4Digits, Approval, TransactionType, ErrorCode, ErrorMessage) VALUES (@DT, @Integration, @MerchantID, @UserID, @Amount, @Invoice, @Employee, @Last4Digits, @Approval, @TransactionType, @ErrorCode, @ErrorMessage)", SQLconnect)
            insertCommand.Parameters.AddWithValue("@DT", DateTime.Now)
            insertCommand.Parameters.AddWithValue("@Integration", "MerchantWare")
            insertCommand.Parameters.AddWithValue("@MerchantID", MerchantID)
            insertCommand.Parameters.AddWithValue("@UserID", UserID)
            insertCommand.Parameters.AddWithValue("@Amount", AmountApproved)
            insertCommand.Parameters.AddWithValue("@Invoice", MerchantReference)
            insertCommand.Parameters.AddWithValue("@Approval", "Refund")
            insertCommand.Parameters.AddWithValue("@Employee", "N/A")
            insertCommand.Parameters.AddWithValue("@Last4Digits", AccountNumber)
            insertCommand.Parameters.AddWithValue("@TransactionType", "REFUND")
            insertCommand.Parameters.AddWithValue("@ErrorCode", "Token: " + ReferenceID)
            insertCommand.Parameters.AddWithValue("@ErrorMessage", Status)
            insertCommand.ExecuteNonQuery()

            SQLconnect.Close()

            Button18.Visible = True
            If Trim(UCase(Status)) = "APPROVED" Then
                Me.Dispose()
            End If

        Else
            If Ticks1 > 35 Then 'Gives up if marker not honored within 30-ish seconds
                Button18.Visible = True
            End If
        End If
        Ticks1 += 1
Leave:
    End Sub
    Private Sub Timer4_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer4.Tick
        Dim ReferenceID As String
        Dim MerchantReference As String

        'Check if the output file is available and can be opened
        If FExists(Application.StartupPath + "\CayGenOutput.txt") = True And IsFileInUse(Application.StartupPath + "\CayGenOutput.txt") = False Then 'Able to open the file, so an answer was retrieved
            'Stop timer
            Timer4.Enabled = False

            'Get response data from Output file ("CayGenOutput.txt")
            xmlString = ""
            FileOpen(1, Application.StartupPath + "\CayGenOutput.txt", OpenMode.Input)
            Do While Not EOF(1)
                xmlString = xmlString + vbNewLine + LineInput(1)
            Loop
            FileClose(1)
            'Kill the file
            KillOutputFile() 'The file is garbage now, and cannot be use, so destroy it

            'Check for error messages, and if positive, end process and report error
            Dim ErrorMessage As String = GetStringBetween(xmlString, "<Error>", "</Error>")
            If Not Trim(ErrorMessage) = "" Then 'A Device or software error occurred
                If Trim(ErrorMessage) = "5   Unable to connect to the remote server" Then 'wrong IP address set for device
                    MsgBox("Could not connect to the device. Check the IP address.", MsgBoxStyle.Critical, "Error")
                Else
                    MsgBox(ErrorMessage, MsgBoxStyle.Critical, "Error") 'Show the error message as received
                End If
                MsgBox("The Void to the customer card failed, but the software labeled this invoice as refunded, so please refund cash to your customer instead.", MsgBoxStyle.Critical, "Error") 'Always give the fail message as well
                Button18.Visible = True 'Show the user that they can no longer try again
                Button18_Click(Button18, New EventArgs)
                GoTo Leave
            End If

            'Get Ticket information
            MerchantReference = Trim(Text3.Text) 'Set ID for this CC transaction
            Status = GetStringBetween(xmlString, "<ApprovalStatus>", "</ApprovalStatus>")
            AuthorizationCode = GetStringBetween(xmlString, "<AuthorizationCode>", "</AuthorizationCode>")
            ReferenceID = GetStringBetween(xmlString, "<ReferenceID>", "</ReferenceID>")
            PaymentType = GetStringBetween(xmlString, "<PaymentType>", "</PaymentType>")
            Dim TransDate As String = GetStringBetween(xmlString, "<TransactionDate>", "</TransactionDate>")
            AccountNumber = GetStringBetween(xmlString, "<AccountNumber>", "</AccountNumber>")

            If Trim(UCase(Status)) = "APPROVED" Then
                MsgBox("AuthCode: " + AuthorizationCode + vbNewLine + "ReferenceID: " + ReferenceID, MsgBoxStyle.OkOnly, Status)
            Else 'NOT Approved
                MsgBox("Result: " + Status, MsgBoxStyle.Critical, "Declined")
                MsgBox("The Void to the customer card failed, but the software labeled this invoice as refunded, so please refund cash to your customer instead.", MsgBoxStyle.Critical, "Error")
            End If

            OpenCCTransactionLog()
            Dim SQLconnect = New SQLiteConnection(SQLConnectionString)
            Dim insertCommand As SQLiteCommand = New SQLiteCommand(SqlCommandString, SQLconnect)
            SQLconnect.Open()

            insertCommand = New SQLiteCommand("INSERT INTO " + TableString + " (DT, Integration, MerchantID, UserID, Amount, Invoice, Employee, Last4Digits, Approval, TransactionType, ErrorCode, ErrorMessage) VALUES (@DT, @Integration, @MerchantID, @UserID, @Amount, @Invoice, @Employee, @Last4Digits, @Approval, @TransactionType, @ErrorCode, @ErrorMessage)", SQLconnect)
            insertCommand.Parameters.AddWithValue("@DT", DateTime.Now)
            insertCommand.Parameters.AddWithValue("@Integration", "MerchantWare")
            insertCommand.Parameters.AddWithValue("@MerchantID", MerchantID)
            insertCommand.Parameters.AddWithValue("@UserID", UserID)
            insertCommand.Parameters.AddWithValue("@Amount", Amount)
            insertCommand.Parameters.AddWithValue("@Invoice", Invoice)
            insertCommand.Parameters.AddWithValue("@Approval", "Void")
            insertCommand.Parameters.AddWithValue("@Employee", "N/A")
            insertCommand.Parameters.AddWithValue("@Last4Digits", AccountNumber)
            insertCommand.Parameters.AddWithValue("@TransactionType", "VOID")
            insertCommand.Parameters.AddWithValue("@ErrorCode", "Token: " + ReferenceID)
            insertCommand.Parameters.AddWithValue("@ErrorMessage", Status)
            insertCommand.ExecuteNonQuery()

            SQLconnect.Close()

            Button18.Visible = True
            If Trim(UCase(Status)) = "APPROVED" Then
                Me.Dispose()
            End If

        Else 'simulated 30 seconds, and answer not growing in
            If Ticks1 > 35 Then 'Gives up if marker not honored within 30-ish seconds
                Button18.Visible = True
            End If 'Ticks1 > 35 then it has exhausted all time expectations and is forced close
        End If
        Ticks1 += 1
Leave:
    End Sub
    Private Sub Timer5_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer5.Tick
        Dim Token As String
        Dim Message As String
        Dim Balance As String
        Dim ErrorMessage As String

        'Check if the output file is available and can be opened
        If FExists(Application.StartupPath + "\CayGenOutput.txt") = True And IsFileInUse(Application.StartupPath + "\CayGenOutput.txt") = False Then 'Able to open the file, so an answer was retrieved
            'Stop timer
            Timer5.Enabled = False

            'Get response data from Output file ("CayGenOutput.txt")
            xmlString = ""
            FileOpen(1, Application.StartupPath + "\CayGenOutput.txt", OpenMode.Input)
            Do While Not EOF(1)
                xmlString = xmlString + vbNewLine + LineInput(1)
            Loop
            FileClose(1)
            'Kill the file
            KillOutputFile() 'The file is garbage now, and cannot be use, so destroy it

            'Check for error messages, and if positive, end process and report error
            ErrorMessage = GetStringBetween(xmlString, "<Error>", "</Error>")
            If Not Trim(ErrorMessage) = "" Then 'A Device or software error occurred
                If Trim(ErrorMessage) = "5   Unable to connect to the remote server" Then 'wrong IP address set for device
                    MsgBox("Could not connect to the device. Check the IP address.", MsgBoxStyle.Critical, "Error")
                Else
                    MsgBox(ErrorMessage, MsgBoxStyle.Critical, "Error") 'Show the error message as received
                End If
                Button18.Visible = True 'Show the user that they can no longer try again
                Button18_Click(Button18, New EventArgs)
                GoTo Leave
            End If

            'Get Ticket information
            Status = GetStringBetween(xmlString, "<ApprovalStatus>", "</ApprovalStatus>")
            Token = GetStringBetween(xmlString, "<Token>", "</Token>")
            Message = GetStringBetween(xmlString, "<ResponseMessage>", "</ResponseMessage>")
            Balance = GetStringBetween(xmlString, "<CardBalance>", "</CardBalance>")
            ErrorMessage = GetStringBetween(xmlString, "<ErrorMessage>", "</ErrorMessage>")

            If Trim(ErrorMessage) = "" Then
                MsgBox("ApprovalStatus: " & Status & vbNewLine & "Token: " & Token & vbNewLine & "ResponseMessage: " & Message & vbNewLine & "CardBalance: " & Balance, MsgBoxStyle.OkOnly, "Result")
            Else
                MsgBox(ErrorMessage, MsgBoxStyle.Critical, "Error")
            End If

            Button18.Visible = True

        Else 'simulated 30 seconds, and answer not growing in
            If Ticks1 > 35 Then 'Gives up if marker not honored within 30-ish seconds
                Button18.Visible = True
            End If 'Ticks1 > 35 then it has exhausted all time expectations and is forced close
        End If
        Ticks1 += 1
Leave:
    End Sub
    Private Sub Timer6_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer6.Tick
        Dim ErrorMessage As String
        Dim Token As String
        Dim Message As String
        Dim GiftNumber As String

        'Check if the output file is available and can be opened
        If FExists(Application.StartupPath + "\CayGenOutput.txt") = True And IsFileInUse(Application.StartupPath + "\CayGenOutput.txt") = False Then 'Able to open the file, so an answer was retrieved
            'Stop timer
            Timer6.Enabled = False

            'Get response data from Output file ("CayGenOutput.txt")
            xmlString = ""
            FileOpen(1, Application.StartupPath + "\CayGenOutput.txt", OpenMode.Input)
            Do While Not EOF(1)
                xmlString = xmlString + vbNewLine + LineInput(1)
            Loop
            FileClose(1)
            'Kill the file
            KillOutputFile() 'The file is garbage now, and cannot be use, so destroy it

            'Check for error messages, and if positive, end process and report error
            ErrorMessage = GetStringBetween(xmlString, "<Error>", "</Error>")
            If Not Trim(ErrorMessage) = "" Then 'A Device or software error occurred
                If Trim(ErrorMessage) = "5   Unable to connect to the remote server" Then 'wrong IP address set for device
                    MsgBox("Could not connect to the device. Check the IP address.", MsgBoxStyle.Critical, "Error")
                Else
                    MsgBox(ErrorMessage, MsgBoxStyle.Critical, "Error") 'Show the error message as received
                End If
                Button18.Visible = True 'Show the user that they can no longer try again
                Button18_Click(Button18, New EventArgs)
                GoTo Leave
            End If

            'Get Ticket information
            Status = GetStringBetween(xmlString, "<ApprovalStatus>", "</ApprovalStatus>")
            Token = GetStringBetween(xmlString, "<Token>", "</Token>")
            Message = GetStringBetween(xmlString, "<ResponseMessage>", "</ResponseMessage>")
            Dim Balance As String = GetStringBetween(xmlString, "<CardBalance>", "</CardBalance>")
            GiftNumber = GetStringBetween(xmlString, "<GiftcardNumber>", "</GiftcardNumber>")
            ErrorMessage = GetStringBetween(xmlString, "<ErrorMessage>", "</ErrorMessage>")

            If Trim(ErrorMessage) = "" Then
                MsgBox("ApprovalStatus: " & Status & vbNewLine & "Token: " & Token & vbNewLine & "ResponseMessage: " & Message & vbNewLine & "CardBalance: " & Balance, MsgBoxStyle.OkOnly, "Result")
            Else
                MsgBox(ErrorMessage, MsgBoxStyle.Critical, "Error")
            End If

            OpenCCTransactionLog()
            Dim SQLconnect = New SQLiteConnection(SQLConnectionString)
            Dim insertCommand As SQLiteCommand = New SQLiteCommand(SqlCommandString, SQLconnect)
            SQLconnect.Open()

            insertCommand = New SQLiteCommand("INSERT INTO " + TableString + " (DT, Integration, MerchantID, UserID, Amount, Invoice, Employee, Last4Digits, Approval, TransactionType, ErrorCode, ErrorMessage) VALUES (@DT, @Integration, @MerchantID, @UserID, @Amount, @Invoice, @Employee, @Last4Digits, @Approval, @TransactionType, @ErrorCode, @ErrorMessage)", SQLconnect)
            insertCommand.Parameters.AddWithValue("@DT", DateTime.Now)
            insertCommand.Parameters.AddWithValue("@Integration", "MerchantWare")
            insertCommand.Parameters.AddWithValue("@MerchantID", MerchantID)
            insertCommand.Parameters.AddWithValue("@UserID", UserID)
            insertCommand.Parameters.AddWithValue("@Amount", Amount)
            insertCommand.Parameters.AddWithValue("@Invoice", Invoice)
            insertCommand.Parameters.AddWithValue("@Employee", Trim(salesperson))
            insertCommand.Parameters.AddWithValue("@Last4Digits", Strings.Right(GiftNumber, 4))
            insertCommand.Parameters.AddWithValue("@Approval", "N/A")
            insertCommand.Parameters.AddWithValue("@TransactionType", "GIFT ADD VALUE")
            insertCommand.Parameters.AddWithValue("@ErrorCode", "Token:" + Token)
            insertCommand.Parameters.AddWithValue("@ErrorMessage", Status + " " + ErrorMessage)
            insertCommand.ExecuteNonQuery()

            SQLconnect.Close()

            Button18.Visible = True

        Else
            If Ticks1 > 35 Then 'Gives up if marker not honored within 30-ish seconds
                Button18.Visible = True
            End If
        End If
        Ticks1 += 1
Leave:
    End Sub
    Private Sub Timer7_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer7.Tick
        If Label3.Visible = True Then
            Label3.Visible = False
            LinkLabel1.Visible = False
        Else
            Label3.Visible = True
            LinkLabel1.Visible = True
        End If
        If Ticks1 > 4 Then
            Timer7.Enabled = False
            Label3.Visible = True
            LinkLabel1.Visible = True
        End If
        Ticks1 = Ticks1 + 1
    End Sub

    Private Sub LinkLabel1_LinkClicked(sender As Object, e As LinkLabelLinkClickedEventArgs) Handles LinkLabel1.LinkClicked
        MsgBox("Please select a temporary destination for the file to be downloaded to!", MsgBoxStyle.OkOnly, "Select the Download Location")
        If Not FolderBrowserDialog1.ShowDialog = Windows.Forms.DialogResult.Cancel Then
            Dim DestinationPath As String = FolderBrowserDialog1.SelectedPath.ToString + "\CayGen Installer.exe"
            Cursor.Current = Cursors.WaitCursor
            My.Computer.Network.DownloadFile("https://downloads.example/CayGen/CayGen Installer.exe", DestinationPath)
            Cursor.Current = Cursors.Default
            MsgBox("The short installation of this file will start now. During the installation of this file, you will be given a chance to chose the location to install to. Please make sure to install this file into the same location that you have installed our software in already (you have installed our software in this location: """ + Application.StartupPath + """)!", MsgBoxStyle.Information, "Information")
            System.Diagnostics.Process.Start(DestinationPath)
            Application.Exit()
        Else
            Me.Close()
        End If
    End Sub

    Private Sub PictureBox4_Click(sender As Object, e As EventArgs) Handles PictureBox4.Click
        TextBox1.PasswordChar = ""
        PictureBox4.Visible = False
        PictureBox6.Visible = True
    End Sub

    Private Sub PictureBox3_Click(sender As Object, e As EventArgs) Handles PictureBox3.Click
        TextBox2.PasswordChar = ""
        PictureBox3.Visible = False
        PictureBox2.Visible = True
    End Sub

    Private Sub PictureBox6_Click(sender As Object, e As EventArgs) Handles PictureBox6.Click
        TextBox1.PasswordChar = "*"
        PictureBox4.Visible = True
        PictureBox6.Visible = False
    End Sub

    Private Sub PictureBox2_Click(sender As Object, e As EventArgs) Handles PictureBox2.Click
        TextBox2.PasswordChar = "*"
        PictureBox3.Visible = True
        PictureBox2.Visible = False
    End Sub
End Class
