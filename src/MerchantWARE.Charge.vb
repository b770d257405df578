Option Strict Off
Option Explicit On

Partial Public Class MerchantWARE
    Inherits System.Windows.Forms.Form

    ' VARIABLES TO HOLD INPUT DATA


    ''' <summary>
    ''' Handles the charge button: it reads the inputs, clears the five result labels, then lets
    ''' CheckBox2 choose the path, either an unchecked form POST to the hosted page in wb or a
    ''' checked request file for the terminal followed by the helper and the timer.
    ''' </summary>
    Private Sub Button19_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button19.Click

        ' FOR BUTTON EFFECT ONLY
        Button19.Top = Button19.Top + 1
        ' The button drops one pixel, waits 0.04 seconds and rises again, which gives it a pressed
        ' look before any work starts.
        Pause(0.04)
        Button19.Top = Button19.Top - 1


        Dim strClerkID As String
        Dim strOrderNumber As String
        Dim strForceDuplicate As String
        Dim strTransType As String
        Dim strCompany As String
        Dim strMerchantID As String
        Dim strKey As String
        Dim SoftwareName As String
        Dim SoftwareVersion As String


        ' GATHERING INPUT DATA VALUES
        strName = Trim(Combo1.Text)
        strMerchantID = Trim(TextBox1.Text)
        strKey = Trim(TextBox2.Text)
        ' salesperson, Form1.label1 and Ver come from outside this form and become the clerk, DBA
        ' and version fields of both request formats.
        strClerkID = Trim(salesperson)
        strCompany = Trim(Form1.label1.Text)
        strAmount = Trim(TextAmount.Text)
        strOrderNumber = Trim(Text3.Text)
        strTransType = "SALE"
        SoftwareName = "Restaurant Maid"
        SoftwareVersion = Ver

        ' strForceDuplicate is a String, so under Option Strict Off the Boolean is stored as the
        ' text "True" or "False", and that text goes into the POST body.
        If CheckBox1.Checked = True Then strForceDuplicate = True
        If Not CheckBox1.Checked = True Then strForceDuplicate = False

        ' BLANKING OUT PREV. VALUES
        lblResult.Text = ""
        lblRefID.Text = ""
        lblAuthCode.Text = ""
        lblResultURL.Text = ""
        lblLast4Digits.Text = ""

        ' Unchecked CheckBox2 selects the hosted web page and checked selects the networked
        ' terminal; nothing else picks the path.
        If CheckBox2.Checked = False Then


            ' ASCII encoding turns any non-ASCII character left in the body into '?'. The typed
            ' values are escaped with Uri.EscapeDataString before they are appended, so a '&' or
            ' '=' in one of them stays in its own field.
            Dim Encoding As New System.Text.ASCIIEncoding
            Dim strParamsMASK As String

            strParamsMASK = ""
            strParamsMASK = strParamsMASK & "TransType=" & strTransType
            strParamsMASK = strParamsMASK & "&Name=" & Uri.EscapeDataString(strName)
            strParamsMASK = strParamsMASK & "&SiteID=" & Uri.EscapeDataString(strMerchantID)
            strParamsMASK = strParamsMASK & "&Key=" & Uri.EscapeDataString(strKey)
            ' For example, amount 12.50 and order 1042 add "&Amount=12.50&OrderNumber=1042" to the
            ' body.
            strParamsMASK = strParamsMASK & "&Amount=" & Uri.EscapeDataString(strAmount)
            strParamsMASK = strParamsMASK & "&OrderNumber=" & Uri.EscapeDataString(strOrderNumber)
            strParamsMASK = strParamsMASK & "&ClerkID=" & Uri.EscapeDataString(strClerkID)
            strParamsMASK = strParamsMASK & "&DBA=" & Uri.EscapeDataString(strCompany)
            strParamsMASK = strParamsMASK & "&SoftwareName=" & SoftwareName
            strParamsMASK = strParamsMASK & "&SoftwareVersion=" & SoftwareVersion
            strParamsMASK = strParamsMASK & "&ForceDuplicate=" & strForceDuplicate

            Dim MyByteArray As Byte()
            MyByteArray = Encoding.GetBytes(strParamsMASK)

            ' MOVING BROWSER
            wb.Location = New Point(0, 0)
            wb.Visible = True
            If (wb.IsOffline = True) Then
                MsgBox("You must have an active internet connection to process Credit Cards with MerchantWare!", MsgBoxStyle.Critical, "Error")
            Else

                ' In small-screen mode the browser loses 112 pixels of height and the form becomes
                ' 600 high; otherwise the form is 686 high.
                If SmallScreen = 600 Then
                    wb.Height = wb.Height - 112
                    Me.Height = 600
                Else
                    Me.Height = 686
                End If

                ' Centering comes after the resize, so it uses the new height.
                CenterForm(Me)
                wb.Visible = True
                Frame1.Visible = False
                ' Passing the byte array with a form-urlencoded header makes the browser send a
                ' POST rather than a GET; the header line must end with a newline.
                wb.Navigate("https://ps1.merchantware.net/TransPortWeb/transportweb.aspx", Nothing, MyByteArray, "Content-Type: application/x-www-form-urlencoded" & System.Environment.NewLine)
            End If

        Else


            ' UserID is filled from the Combo1 name, not from the TextBox2 key.
            MerchantID = strMerchantID
            UserID = strName
            Amount = strAmount
            Invoice = strOrderNumber

            Dim strChk As String
            strChk = Application.StartupPath & "\" & "CayGen.exe"
            ' If the helper executable is missing from the startup folder, the handler stops
            ' before it writes any request or touches the timer.
            If Not (FExists(strChk)) Then
                MsgBox("In order to fully utilize the Cayan integration, you will need to install one more file from us (CayGen.exe) on your PC first." & vbCrLf & "The file (CayGen.exe) has to be installed in the SAME folder (" & Application.StartupPath & ") where you installed your POS program." & vbCrLf _
                    & "Please contact our support team (support@vendor.example) to obtain this file and simple instructions.", MsgBoxStyle.Information + MsgBoxStyle.OkOnly, "Error: CayGen.exe cannot be found in the folder" & Application.StartupPath)
                Exit Sub
            End If

            ' The only check on the address is that it is not blank and not the literal "none";
            ' its format is never tested.
            If Trim(Text6.Text) = "" Or Trim(Text6.Text) = "none" Then
                MsgBox("A proper IP address for the Genius device must be entered!", MsgBoxStyle.Critical + MsgBoxStyle.OkOnly, "Critical Error")
                Exit Sub
            End If

            Dim strGeniusIP = Trim(Text6.Text)
            Dim ForceDuplicate As Boolean
            If CheckBox1.Checked = True Then ForceDuplicate = True
            If Not CheckBox1.Checked = True Then ForceDuplicate = False

            Dim strSend As String
            strSend = ""
            ' ------------------------------------
            strSend = strSend & "<Command>PROCESS CARD</Command>"
            ' ------------------------------------
            strSend = strSend & vbCrLf & "<Name>" & strName & "</Name>"
            strSend = strSend & vbCrLf & "<SiteID>" & strMerchantID & "</SiteID>"
            strSend = strSend & vbCrLf & "<Key>" & strKey & "</Key>"
            strSend = strSend & vbCrLf & "<IPAddress>" & strGeniusIP & "</IPAddress>"
            strSend = strSend & vbCrLf & "<TerminalID>" & Trim(TextBox3.Text) & "</TerminalID>"
            ' Concatenating the Boolean writes "True" or "False" between the tags.
            strSend = strSend & vbCrLf & "<ForceDuplicate>" & ForceDuplicate & "</ForceDuplicate>"
            strSend = strSend & vbCrLf & "<ClerkID>" & strClerkID & "</ClerkID>"
            strSend = strSend & vbCrLf & "<DBA>" & strCompany & "</DBA>"
            strSend = strSend & vbCrLf & "<OrderNum>" & strOrderNumber & "</OrderNum>"
            strSend = strSend & vbCrLf & "<TransType>" & strTransType & "</TransType>"
            strSend = strSend & vbCrLf & "<SoftwareName>" & SoftwareName & "</SoftwareName>"
            strSend = strSend & vbCrLf & "<SoftwareVersion>" & SoftwareVersion & "</SoftwareVersion>"
            strSend = strSend & vbCrLf & "<Amount>" & strAmount & "</Amount>"

            ' // PREPPING THE INPUT FILE (INPUTFILE.TXT)
            InputLog(strSend)

            ' // PREPARING FOR THE OUTPUT FILE
            KillOutputFile()

            ' Process.Start returns immediately, so the helper runs alongside the form and the
            ' click handler ends without waiting for a result.
            Process.Start(Application.StartupPath & "\CayGen.exe")

            Button18.Visible = False

            ' // VERY IMPORTANT! MAKE SURE TO RESET THE TICKS VARIABLE HERE!
            Ticks1 = 0
            ' Turning the timer off before setting the interval and back on restarts the
            ' countdown, so the first tick comes a full 2000 ms from here even if the timer was
            ' already running.
            Timer1.Enabled = False
            Timer1.Interval = 2000
            Timer1.Enabled = True


        End If

    End Sub

End Class
