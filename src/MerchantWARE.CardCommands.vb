Imports ADODB.DataTypeEnum
Imports System.Drawing.Font
Imports System.Drawing.Text
Imports System.IO


Partial Public Class MerchantWARE
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Sends a VOID for the reference number in txtRefNum. Unlike the other commands, it uses the
    ''' text-box values without trimming and sends no amount.
    ''' </summary>
    Private Sub Button5_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Button5.Click
        Dim cmd, key, SID As String
        Dim ACode, RefNum As String
        ' Moving the button down one pixel, pausing, then moving it back gives a visible press
        ' effect before any work is done.
        Button5.Top = Button5.Top + 1
        Pause(0.04)
        Button5.Top = Button5.Top - 1

        MerchantID = Trim(TextBox1.Text)
        UserID = Trim(Combo1.Text)
        Amount = Trim(TextAmount.Text)
        Invoice = Trim(Text3.Text)

        strName = Combo1.Text

        SID = TextBox1.Text
        key = TextBox2.Text
        RefNum = txtRefNum.Text
        ACode = "VOID"

        ' The result labels are cleared before the helper-file check, so they end up empty even
        ' when the method exits because the helper is missing.
        lblResult.Text = ""
        lblRefID.Text = ""
        lblAuthCode.Text = ""
        lblResultURL.Text = ""
        lblLast4Digits.Text = ""

        Dim FilePath As String = Application.StartupPath & "\CayGen.exe"
        Dim FileExist As Boolean = FExists(FilePath)

        ' Without the helper executable next to the application, no command is built or sent and
        ' no timer starts.
        If Not FileExist Then
            MsgBox("In order to fully utilize the Cayan integration, you will need to install one more file from us (" & "CayGen.exe" & ") on your PC first." & vbCrLf _
                    & "The file (" & "CayGen.exe" & ") has to be installed in the SAME folder (" & Application.StartupPath & ") where you installed your POS program." & vbCrLf _
                    & "Please contact Alexandria's support team (support@posvendor.example) to obtain this file and simple instructions.",
                   MsgBoxStyle.Information, "Error: " & "CayGen.exe" & " cannot be found in the folder" & Application.StartupPath)
            Exit Sub
        End If

        ' The command is built as a newline-separated sequence of tagged values. Field values are
        ' inserted exactly as typed, with no escaping of angle brackets or ampersands.
        cmd = ""
        cmd = cmd & "<Command>" & ACode & "</Command>"
        cmd = cmd & vbCrLf & "<Name>" & strName & "</Name>"
        cmd = cmd & vbCrLf & "<SiteID>" & SID & "</SiteID>"
        cmd = cmd & vbCrLf & "<Key>" & key & "</Key>"

        cmd = cmd & vbCrLf & "<RefNum>" & RefNum & "</RefNum>"
        ' The command is passed to InputLog and KillOutputFile is called before Process.Start, so
        ' both finish before the helper process exists.
        InputLog(cmd)
        KillOutputFile()

        Process.Start(Application.StartupPath & "\CayGen.exe")


        ' Disabling and re-enabling Timer4 restarts its 2000 ms interval from now. This gives the
        ' helper about two seconds before the first tick for this VOID command.
        Button18.Visible = False
        Ticks1 = 0
        Timer4.Enabled = False
        Timer4.Interval = 2000
        Timer4.Enabled = True
    End Sub

    ''' <summary>
    ''' Sends a REFUND against the reference number in txtRefNum for the amount in TextAmount. All
    ''' values are trimmed first.
    ''' </summary>
    Private Sub Button3_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Button3.Click
        Dim cmd, key, refundAmount, SID As String
        Dim ACode, RefNum As String

        Button3.Top = Button3.Top + 1
        Pause(0.04)
        Button3.Top = Button3.Top - 1


        MerchantID = Trim(TextBox1.Text)
        UserID = Trim(Combo1.Text)
        Amount = Trim(TextAmount.Text)
        Invoice = Trim(Text3.Text)

        strName = Trim(Combo1.Text)
        SID = Trim(TextBox1.Text)
        key = Trim(TextBox2.Text)
        RefNum = Trim(txtRefNum.Text)
        ' The amount from TextAmount is written into the Amount tag below.
        refundAmount = Trim(TextAmount.Text)
        ACode = "REFUND"

        lblResult.Text = ""
        lblRefID.Text = ""
        lblAuthCode.Text = ""
        lblResultURL.Text = ""
        lblLast4Digits.Text = ""

        Dim FilePath As String = Application.StartupPath & "\CayGen.exe"
        Dim FileExist As Boolean = FExists(FilePath)

        If Not FileExist Then
            MsgBox("In order to fully utilize the Cayan integration, you will need to install one more file from us (" & "CayGen.exe" & ") on your PC first." & vbCrLf _
                    & "The file (" & "CayGen.exe" & ") has to be installed in the SAME folder (" & Application.StartupPath & ") where you installed your POS program." & vbCrLf _
                    & "Please contact Alexandria's support team (support@posvendor.example) to obtain this file and simple instructions.",
                   MsgBoxStyle.Information, "Error: " & "CayGen.exe" & " cannot be found in the folder" & Application.StartupPath)
            Exit Sub
        End If

        cmd = ""
        cmd = cmd & "<Command>" & ACode & "</Command>"
        cmd = cmd & vbCrLf & "<Name>" & strName & "</Name>"
        cmd = cmd & vbCrLf & "<SiteID>" & SID & "</SiteID>"
        cmd = cmd & vbCrLf & "<Key>" & key & "</Key>"
        cmd = cmd & vbCrLf & "<RefNum>" & RefNum & "</RefNum>"
        cmd = cmd & vbCrLf & "<Amount>" & refundAmount & "</Amount>"
        InputLog(cmd)
        KillOutputFile()

        Process.Start(Application.StartupPath & "\CayGen.exe")


        Button18.Visible = False
        Ticks1 = 0
        ' The refund has its own timer (Timer3), so a tick handler can tell which command it is
        ' waiting on.
        Timer3.Enabled = False
        Timer3.Interval = 2000
        Timer3.Enabled = True

    End Sub

    ''' <summary>
    ''' The replacement runs on every edit. For example, typing 1,234.50 leaves 1234.50, so the
    ''' amount reaches the helper without thousands separators.
    ''' </summary>
    Private Sub TextAmount_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextAmount.TextChanged
        'formats the amount into 10010 and not 100,10
        If TextAmount.Text.Contains(",") Then TextAmount.Text = Replace(TextAmount.Text, ",", "")
    End Sub

    ''' <summary>
    ''' Adds value to a gift card. The card number is asked for in a prompt, while the amount and
    ''' order number come from the form.
    ''' </summary>
    Private Sub Button6_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Button6.Click
        Dim cmd, apikey, giftCardNumber, giftCardExtraData As String
        Dim ACode As String

        Button6.Top = Button6.Top + 1
        Pause(0.04)
        Button6.Top = Button6.Top - 1

        UserID = Trim(Combo1.Text)
        MerchantID = Trim(TextBox1.Text)
        Invoice = Trim(Text3.Text)
        apikey = Trim(TextBox2.Text)
        Amount = Trim(TextAmount.Text)

        ' The card number is whatever the prompt returns, typed or swiped. It is sent unchecked,
        ' so an empty answer still produces a command.
        giftCardNumber = inputbox1("Please type or swipe the Gift Card number", "")

        ' The extra-data tag is always sent empty for this command.
        giftCardExtraData = ""

        ACode = "GIFT ADD VALUE"

        lblResult.Text = ""
        lblRefID.Text = ""
        lblAuthCode.Text = ""
        lblResultURL.Text = ""
        lblLast4Digits.Text = ""

        Dim FilePath As String = Application.StartupPath & "\CayGen.exe"
        Dim FileExist As Boolean = FExists(FilePath)

        If Not FileExist Then
            MsgBox("In order to fully utilize the Cayan integration, you will need to install one more file from us (" & "CayGen.exe" & ") on your PC first." & vbCrLf _
                    & "The file (" & "CayGen.exe" & ") has to be installed in the SAME folder (" & Application.StartupPath & ") where you installed your POS program." & vbCrLf _
                    & "Please contact Alexandria's support team (support@posvendor.example) to obtain this file and simple instructions.",
                   MsgBoxStyle.Information, "Error: " & "CayGen.exe" & " cannot be found in the folder" & Application.StartupPath)
            Exit Sub
        End If

        cmd = ""
        cmd = cmd & "<Command>" & ACode & "</Command>"
        cmd = cmd & vbCrLf & "<Name>" & UserID & "</Name>"
        cmd = cmd & vbCrLf & "<SiteID>" & MerchantID & "</SiteID>"
        cmd = cmd & vbCrLf & "<Key>" & apikey & "</Key>"
        cmd = cmd & vbCrLf & "<OrderNum>" & Invoice & "</OrderNum>"
        cmd = cmd & vbCrLf & "<Amount>" & Amount & "</Amount>"
        cmd = cmd & vbCrLf & "<GiftcardNumber>" & giftCardNumber & "</GiftcardNumber>"
        cmd = cmd & vbCrLf & "<GiftcardextraData>" & giftCardExtraData & "</GiftcardextraData>"
        InputLog(cmd)
        KillOutputFile()

        Process.Start(Application.StartupPath & "\CayGen.exe")


        Button18.Visible = False
        Ticks1 = 0
        ' GIFT ADD VALUE is tracked by Timer6, restarted with a 2000 ms interval.
        Timer6.Enabled = False
        Timer6.Interval = 2000
        Timer6.Enabled = True

    End Sub

    ''' <summary>
    ''' Requests a gift card balance. No amount is included, only the order number from Text3 and
    ''' the prompted card number.
    ''' </summary>
    Private Sub Button4_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Button4.Click
        Dim giftCardNumber, cmd, key1, orderin As String
        Dim ACode, giftCardExtraData As String

        Button4.Top = Button4.Top + 1
        Pause(0.04)
        Button4.Top = Button4.Top - 1

        UserID = Trim(Combo1.Text)
        MerchantID = Trim(TextBox1.Text)
        ' The key is not trimmed here, unlike the other fields of this command.
        key1 = TextBox2.Text


        orderin = Trim(Text3.Text)
        giftCardNumber = inputbox1("Please type or swipe the Gift Card number", "")

        giftCardExtraData = ""

        ACode = "GIFT BALANCE"

        lblResult.Text = ""
        lblRefID.Text = ""
        lblAuthCode.Text = ""
        lblResultURL.Text = ""
        lblLast4Digits.Text = ""

        Dim FilePath As String = Application.StartupPath & "\CayGen.exe"
        Dim FileExist As Boolean = FExists(FilePath)

        If Not FileExist Then
            MsgBox("In order to fully utilize the Cayan integration, you will need to install one more file from us (" & "CayGen.exe" & ") on your PC first." & vbCrLf _
                    & "The file (" & "CayGen.exe" & ") has to be installed in the SAME folder (" & Application.StartupPath & ") where you installed your POS program." & vbCrLf _
                    & "Please contact Alexandria's support team (support@posvendor.example) to obtain this file and simple instructions.",
                   MsgBoxStyle.Information, "Error: " & "CayGen.exe" & " cannot be found in the folder" & Application.StartupPath)
            Exit Sub
        End If

        cmd = ""
        cmd = cmd & "<Command>" & ACode & "</Command>"
        cmd = cmd & vbCrLf & "<Name>" & UserID & "</Name>"
        cmd = cmd & vbCrLf & "<SiteID>" & MerchantID & "</SiteID>"
        cmd = cmd & vbCrLf & "<Key>" & key1 & "</Key>"
        cmd = cmd & vbCrLf & "<OrderNum>" & orderin & "</OrderNum>"
        cmd = cmd & vbCrLf & "<GiftcardNumber>" & giftCardNumber & "</GiftcardNumber>"
        cmd = cmd & vbCrLf & "<GiftcardextraData>" & giftCardExtraData & "</GiftcardextraData>"
        InputLog(cmd)
        KillOutputFile()

        Process.Start(Application.StartupPath & "\CayGen.exe")


        Button18.Visible = False
        Ticks1 = 0
        ' GIFT BALANCE is tracked by Timer5.
        Timer5.Enabled = False
        Timer5.Interval = 2000
        Timer5.Enabled = True
    End Sub

    ''' <summary>
    ''' Click fires after the check state has toggled, so Checked already holds the new value. All
    ''' prompts here appear only when the box is being turned on.
    ''' </summary>
    Private Sub CheckBox2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CheckBox2.Click
        If CheckBox2.Checked Then
            MsgBox("If you'd like to have the Genius device to show the customers an option for a TIP and to handle the TIPs, please call the Cayan tech support and have them setup your Genius device to prompt for TIPs (have the TIP function enabled on your Genius device).", MsgBoxStyle.Information, "TIP Handling")

            Dim FilePath As String = Application.StartupPath & "\CayGen.exe"
            Dim FileExist As Boolean = FExists(FilePath)

            If Not FileExist Then
                Dim mm1, rr1, rr2 As String
                Dim e1 As Boolean
                mm1 = "In order to fully utilize the Cayan integration, you will need to install one more file from us (" & "CayGen.exe" & ") on your PC first. " & _
                       "Would you like to downlaod and install it right now?"
                rr1 = "Install Now"
                rr2 = "Not Now"
                e1 = False

                ' msgboxYN returns a string, and only the exact value vbYes leads to the install
                ' link. Any other answer leaves the box checked without installing anything.
                Select Case msgboxYN(mm1, rr1, rr2, e1)
                    Case "vbYes"
                        ' Calls the link handler directly, with event args that carry no link,
                        ' instead of waiting for a real click.
                        LinkLabel1_LinkClicked(LinkLabel1, New System.Windows.Forms.LinkLabelLinkClickedEventArgs(Nothing))
                    Case Else
                End Select
            End If
        End If


    End Sub

#Region "To Print THE Declined EMV Receipt data"


    ''' <summary>
    ''' Sets up the printer and page, then starts printing. Print raises PrintPage, which draws the
    ''' whole declined-transaction receipt.
    ''' </summary>
    Private Sub PrintDeclinedEMVReceipt()
        ' ReceiptPrintSet is called before ReceiptPrinterData is read, so the printer choice below
        ' uses whatever that call leaves in place.
        ReceiptPrintSet()

        ' A numeric setting is treated as an index into the installed-printer list. For example, 2
        ' selects the third installed printer. A non-numeric setting leaves the document's current
        ' printer unchanged.
        If IsNumeric(ReceiptPrinterData) Then
            PrintDocument1.PrinterSettings.PrinterName = Drawing.Printing.PrinterSettings.InstalledPrinters(Val(ReceiptPrinterData))
        End If


        ' All margins are zero, so PrintPage starts drawing at the top-left corner. That is why y
        ' starts at the top margin, 0.
        Dim ps As New Drawing.Printing.PageSettings
        With ps
            .Margins.Left = 0
            .Margins.Right = 0
            .Margins.Top = 0
            .Margins.Bottom = 0
            .Landscape = False
        End With
        PrintDocument1.DefaultPageSettings = ps

        PrintDocument1.Print()
    End Sub


    Private Sub PrintDocument1_BeginPrint(ByVal sender As System.Object, ByVal e As System.Drawing.Printing.PrintEventArgs) Handles PrintDocument1.BeginPrint

    End Sub

    Private Sub PrintDocument1_EndPrint(ByVal sender As System.Object, ByVal e As System.Drawing.Printing.PrintEventArgs) Handles PrintDocument1.EndPrint

    End Sub

    ''' <summary>
    ''' Draws one page from top to bottom, moving y down by one font height per line. HasMorePages
    ''' is never set, so the output is always a single page, however many entries EmvReceipt holds.
    ''' </summary>
    Private Sub PrintDocument1_PrintPage(ByVal sender As System.Object, ByVal e As System.Drawing.Printing.PrintPageEventArgs) Handles PrintDocument1.PrintPage
        Dim PaperWidth As Single
        Dim y As Single = 0
        Dim mfont As New Font(ReceiptFontName, ReceiptFontSize)
        Dim k As Integer


        ' The date and time are captured when the page is drawn, not when the transaction
        ' happened.
        dd = CDate(Today.ToShortDateString)
        tt = CDate(TimeOfDay.ToShortTimeString)

        Dim sngLanscape As Double

        ' The width derived from the stored paper setting is compared with the printable area
        ' Windows reports for this page.
        sngLanscape = PrinterPaperWidthOldWay / 14.39640911223211

        ' If the two widths are within 5 units, the reported clip width is used. Otherwise the
        ' derived width wins, so a mismatched printer still gets the configured paper width.
        If Math.Abs(sngLanscape - e.Graphics.VisibleClipBounds.Width) < 5 Then
            PaperWidth = e.Graphics.VisibleClipBounds.Width

        Else
            PaperWidth = PrinterPaperWidthOldWay / 14.39640911223211

        End If

        Dim sngTmp As Single
        Dim msg36 As String = " *** THIS TRANSACTION FAILED *** "
        Dim sDateTime As String
        sDateTime = "Date and time: "

        y = PrintDocument1.DefaultPageSettings.Margins.Top

        'COMPANY NAME
        sngTmp = PaperWidth - PaperWidth * Hpm / 100
        sngTmp = (sngTmp - e.Graphics.MeasureString(CompanyName1, mfont).Width) / 2
        e.Graphics.DrawString(CompanyName1, mfont, Brushes.Black, sngTmp, y)
        y = y + mfont.Height

        'PHONE
        sngTmp = PaperWidth - PaperWidth * Hpm / 100
        sngTmp = (sngTmp - e.Graphics.MeasureString(CompanyPhone, mfont).Width) / 2
        e.Graphics.DrawString(CompanyPhone, mfont, Brushes.Black, sngTmp, y)
        y = y + mfont.Height

        'ADDRESS
        sngTmp = PaperWidth - PaperWidth * Hpm / 100
        sngTmp = (sngTmp - e.Graphics.MeasureString(CompanyAddress, mfont).Width) / 2
        e.Graphics.DrawString(CompanyAddress, mfont, Brushes.Black, sngTmp, y)
        y = y + mfont.Height

        ' The extra step leaves a blank line between the address and the date line.
        y = y + mfont.Height
        'DATE
        e.Graphics.DrawString(sDateTime + dd + " / " + tt, mfont, Brushes.Black, 0, y)
        y = y + mfont.Height
        y = y + mfont.Height

        'draw a line separator
        Line1 = "-"
        ' Dashes are added until the string is at least as wide as the usable width. The separator
        ' therefore spans the line for any font or paper size.
        Do While PaperWidth - PaperWidth * Hpm / 100 > e.Graphics.MeasureString(Line1, mfont).Width
            Line1 = Line1 & "-"
        Loop

        e.Graphics.DrawString(Line1, mfont, Brushes.Black, 0, y)
        y = y + mfont.Height

        'TRANSACTION FAILED MESSAGE
        sngTmp = PaperWidth - PaperWidth * Hpm / 100
        sngTmp = (sngTmp - e.Graphics.MeasureString(msg36, mfont).Width) / 2
        e.Graphics.DrawString(msg36, mfont, Brushes.Black, sngTmp, y)
        y = y + mfont.Height
        ' The same separator string is drawn again, framing the failure message above and below.
        e.Graphics.DrawString(Line1, mfont, Brushes.Black, 0, y)
        y = y + mfont.Height

        Dim msg0 As String
        Dim msg1() As String
        Dim msg2() As String

        ' EmvReceipt is expected as entries separated by ~, each entry in label=value form.
        msg0 = Trim(EmvReceipt)
        ' Each piece becomes one printed row. Both a leading or trailing ~ and an entry without =
        ' leave nothing to read for the value, so every entry must carry a non-empty label and an
        ' = sign.
        msg1 = msg0.Split("~")

        y = y + mfont.Height

        For k = 0 To UBound(msg1)
            ' Each entry is trimmed before it is split, so spaces around the separators do not
            ' shift the columns. Only the first two parts are printed.
            msg2 = Trim(msg1(k)).Split("=")

            'PRINT PAIRS OF DATA ON TWO COLUMNS
            e.Graphics.DrawString(UCase(Strings.Left(msg2(0), 1)) + LCase(Strings.Right(msg2(0), Len(msg2(0)) - 1)) + ":", mfont, Brushes.Black, 0, y)
            sngTmp = PaperWidth - PaperWidth * Hpm / 100
            ' The value is right-aligned by subtracting its measured width from the usable width,
            ' so values line up on the right edge of the receipt.
            sngTmp = sngTmp - e.Graphics.MeasureString(msg2(1), mfont).Width
            e.Graphics.DrawString(msg2(1), mfont, Brushes.Black, sngTmp, y)
            y = y + mfont.Height
        Next
    End Sub

    Private Sub PrintDocument1_QueryPageSettings(ByVal sender As System.Object, ByVal e As System.Drawing.Printing.QueryPageSettingsEventArgs) Handles PrintDocument1.QueryPageSettings

    End Sub


#End Region

    ''' <summary>
    ''' Sends a PREAUTH for the amount in TextAmount to the terminal at the IP address in Text6. It
    ''' runs only when the terminal-device option, CheckBox2, is on.
    ''' </summary>
    Private Sub Button10_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Button10.Click
        Dim cmd As String
        Dim SID, key, invoice1 As String
        Dim ACode, Name, Ver As String
        Dim ClerkID, DBA As String
        Dim ForceDuplicate As String
        Button10.Top = Button10.Top + 1
        Pause(0.04)
        Button10.Top = Button10.Top - 1

        ' PreAuthorization is set before any of the checks below, so it is already True when a
        ' check exits early.
        PreAuthorization = True

        strName = Trim(Combo1.Text)
        SID = Trim(TextBox1.Text)
        key = Trim(TextBox2.Text)
        ClerkID = Trim(salesperson)
        ' The business name comes from the label on the main form's default instance.
        DBA = Trim(Form1.label1.Text)
        strAmount = Trim(TextAmount.Text)
        invoice1 = Trim(Text3.Text)
        ACode = "PREAUTH"
        Name = "Restaurant Maid"
        Ver = Module1.Ver

        'can force a duplicage to be charged in case you send it again because as we have pick up the credit card number if it is
        'a repeat payment for a lesson package and other situation which you need to charge it again, then you can enable 
        'In order to force a charge that was already sent in (that is an exact duplicate) you need to add <ForceDuplicate>true</ForceDuplicate> 

        If CheckBox1.Checked = True Then
            ForceDuplicate = True
        Else
            ForceDuplicate = False
        End If

        lblResult.Text = ""
        lblRefID.Text = ""
        lblAuthCode.Text = ""
        lblResultURL.Text = ""
        lblLast4Digits.Text = ""


        ' Pre-authorization is refused unless the terminal-device option is checked. The check
        ' comes before the shared fields are updated, so a refusal leaves them as they were.
        If CheckBox2.Checked = False Then
            MsgBox("This option is only available/compatible to the Genius device!", MsgBoxStyle.Critical, "Error")
            Exit Sub
        End If

        ' These shared fields are updated only after the device check passes.
        MerchantID = SID
        UserID = strName
        Amount = strAmount
        Invoice = invoice1

        Dim FilePath As String = Application.StartupPath & "\CayGen.exe"
        Dim FileExist As Boolean = FExists(FilePath)

        If Not FileExist Then
            MsgBox("In order to fully utilize the Cayan integration, you will need to install one more file from us (" & "CayGen.exe" & ") on your PC first." & vbCrLf _
                    & "The file (" & "CayGen.exe" & ") has to be installed in the SAME folder (" & Application.StartupPath & ") where you installed your POS program." & vbCrLf _
                    & "Please contact Alexandria's support team (support@posvendor.example) to obtain this file and simple instructions.",
                   MsgBoxStyle.Information, "Error: " & "CayGen.exe" & " cannot be found in the folder" & Application.StartupPath)
            Exit Sub
        End If

        ' An empty entry or the literal none stops the command. No other validation is applied to
        ' the address.
        If Trim(Text6.Text) = "" Or Trim(Text6.Text) = "none" Then MsgBox("A proper IP address for the Genius device must be entered!", MsgBoxStyle.Critical, "Critical Error") : Exit Sub
        Dim IPP As String = Trim(Text6.Text)
        Dim DUP As Boolean
        ' CheckBox1 decides the ForceDuplicate tag. When it is on, the helper is asked to accept a
        ' charge identical to one already sent.
        If CheckBox1.Checked = True Then
            DUP = True
        Else
            DUP = False
        End If

        cmd = ""
        cmd = cmd & "<Command>PREAUTH</Command>"
        cmd = cmd & vbCrLf & "<Name>" & strName & "</Name>"
        cmd = cmd & vbCrLf & "<SiteID>" & SID & "</SiteID>"
        cmd = cmd & vbCrLf & "<Key>" & key & "</Key>"
        cmd = cmd & vbCrLf & "<IPAddress>" & IPP & "</IPAddress>"
        cmd = cmd & vbCrLf & "<TerminalID>" & Trim(TextBox3.Text) & "</TerminalID>"
        ' Concatenating the Boolean writes True or False as text in the tag.
        cmd = cmd & vbCrLf & "<ForceDuplicate>" & DUP & "</ForceDuplicate>"
        cmd = cmd & vbCrLf & "<ClerkID>" & ClerkID & "</ClerkID>"
        cmd = cmd & vbCrLf & "<DBA>" & DBA & "</DBA>"
        cmd = cmd & vbCrLf & "<OrderNum>" & invoice1 & "</OrderNum>"
        cmd = cmd & vbCrLf & "<TransType>" & ACode & "</TransType>"
        cmd = cmd & vbCrLf & "<SoftwareName>" & Name & "</SoftwareName>"
        cmd = cmd & vbCrLf & "<SoftwareVersion>" & Ver & "</SoftwareVersion>"
        cmd = cmd & vbCrLf & "<Amount>" & strAmount & "</Amount>"
        InputLog(cmd)
        KillOutputFile()

        Process.Start(Application.StartupPath & "\CayGen.exe")


        Button18.Visible = False
        Ticks1 = 0
        ' PREAUTH is tracked by Timer1, restarted with a 2000 ms interval.
        Timer1.Enabled = False
        Timer1.Interval = 2000
        Timer1.Enabled = True
    End Sub

    ''' <summary>
    ''' Finalizes an earlier authorization, identified by txtRefNum, with a new total the user
    ''' enters. It needs the same device address as PREAUTH.
    ''' </summary>
    Private Sub Button9_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Button9.Click
        Dim cmd As String
        Dim SID, key, invoice1, ref1 As String
        Dim ACode, Name, Ver As String
        Dim ClerkID, DBA As String

        Button9.Top = Button9.Top + 1
        Pause(0.04)
        Button9.Top = Button9.Top - 1

        ref1 = txtRefNum.Text
        ' The prompt starts with the current TextAmount value, so pressing OK unchanged finalizes
        ' the original amount.
        strAmount = inputbox1("Enter the New Total:", TextAmount.Text)
        ' A numeric answer is normalized through Single. For example, 25.50 becomes 25.5. Any
        ' non-numeric answer becomes 0.
        If IsNumeric(strAmount) Then
            strAmount = CStr(CSng(strAmount))
        Else
            strAmount = CStr(0)
        End If

        ' Stops on cancel, or when the total is zero or negative. For example, an answer of abc
        ' becomes 0 and ends here, before any state changes.
        If CnclChck Or CDbl(strAmount) <= 0 Then Exit Sub

        PreAuthorization = True

        strName = Trim(Combo1.Text)
        SID = Trim(TextBox1.Text)
        key = Trim(TextBox2.Text)
        ClerkID = Trim(salesperson)
        DBA = Trim(Form1.label1.Text)
        invoice1 = Trim(Text3.Text)


        ACode = "POSTAUTH"
        Name = "Restaurant Maid"
        Ver = Module1.Ver

        lblResult.Text = ""
        lblRefID.Text = ""
        lblAuthCode.Text = ""
        lblResultURL.Text = ""
        lblLast4Digits.Text = ""

        MerchantID = SID
        UserID = strName
        ' Amount keeps the text-box total, while the new total from the prompt is what goes into
        ' the command's Amount tag.
        Amount = TextAmount.Text
        Invoice = invoice1

        Dim FilePath As String = Application.StartupPath & "\CayGen.exe"
        Dim FileExist As Boolean = FExists(FilePath)

        If Not FileExist Then
            MsgBox("In order to fully utilize the Cayan integration, you will need to install one more file from us (" & "CayGen.exe" & ") on your PC first." & vbCrLf _
                    & "The file (" & "CayGen.exe" & ") has to be installed in the SAME folder (" & Application.StartupPath & ") where you installed your POS program." & vbCrLf _
                    & "Please contact Alexandria's support team (support@posvendor.example) to obtain this file and simple instructions.",
                   MsgBoxStyle.Information, "Error: " & "CayGen.exe" & " cannot be found in the folder" & Application.StartupPath)
            Exit Sub
        End If

        If Trim(Text6.Text) = "" Or Trim(Text6.Text) = "none" Then MsgBox("A proper IP address for the Genius device must be entered!", MsgBoxStyle.Critical, "Critical Error") : Exit Sub
        Dim IPP As String = Trim(Text6.Text)
        Dim DUP As Boolean
        If CheckBox1.Checked = True Then
            DUP = True
        Else
            DUP = False
        End If

        cmd = ""
        cmd = cmd & "<Command>POSTAUTH</Command>"
        cmd = cmd & vbCrLf & "<Name>" & strName & "</Name>"
        cmd = cmd & vbCrLf & "<SiteID>" & SID & "</SiteID>"
        cmd = cmd & vbCrLf & "<Key>" & key & "</Key>"
        cmd = cmd & vbCrLf & "<IPAddress>" & IPP & "</IPAddress>"
        cmd = cmd & vbCrLf & "<TerminalID>" & Trim(TextBox3.Text) & "</TerminalID>"
        cmd = cmd & vbCrLf & "<ForceDuplicate>" & DUP & "</ForceDuplicate>"
        cmd = cmd & vbCrLf & "<ClerkID>" & ClerkID & "</ClerkID>"
        cmd = cmd & vbCrLf & "<DBA>" & DBA & "</DBA>"
        cmd = cmd & vbCrLf & "<OrderNum>" & invoice1 & "</OrderNum>"
        ' RefNum ties the final amount to the earlier pre-authorization. It is taken from
        ' txtRefNum without trimming.
        cmd = cmd & vbCrLf & "<RefNum>" & ref1 & "</RefNum>"
        cmd = cmd & vbCrLf & "<TransType>" & ACode & "</TransType>"
        cmd = cmd & vbCrLf & "<SoftwareName>" & Name & "</SoftwareName>"
        cmd = cmd & vbCrLf & "<SoftwareVersion>" & Ver & "</SoftwareVersion>"
        cmd = cmd & vbCrLf & "<Amount>" & strAmount & "</Amount>"
        InputLog(cmd)
        KillOutputFile()
        Process.Start(Application.StartupPath & "\CayGen.exe")
        Button18.Visible = False
        ' The button is hidden and the wait cursor is shown while the helper runs. Nothing in this
        ' method restores either of them.
        Button9.Visible = False
        Me.Cursor = Cursors.WaitCursor

        Ticks1 = 0
        ' POSTAUTH is tracked by Timer2.
        Timer2.Enabled = False
        Timer2.Interval = 2000
        Timer2.Enabled = True

    End Sub


End Class
