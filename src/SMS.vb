Imports System.Data.SQLite
Imports System.Net.Mail

Partial Friend Class SMS
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Sends a test text message (emailSetup's "Send test SMS"). A carrier passes an e-mail sent to
    ''' the phone number at its gateway (e.g. 5551234567@vtext.com) on as an SMS, so the message
    ''' goes out as an e-mail through the SMTP account saved in emailSetup.
    ''' </summary>
    Private Sub Button17_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button17.Click
        Button17.Top = Button17.Top + 1
        Call Pause(0.04)
        Button17.Top = Button17.Top - 1
        Me.Close()
    End Sub

    Private Sub SMS_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load
        Call CenterForm(Me)
        ' The carriers' e-mail-to-SMS gateways, the list the customer screen (Form5) offers.
        Dim carriers As String = "@itelemigcelular.com.br, @message.alltel.com, @message.pioneerenidcellular.com, @messaging.cellone-sf.com, @messaging.centurytel.net, @messaging.sprintpcs.com, @mobile.att.net, @mobile.cell1se.com, @mobile.celloneusa.com, @mobile.dobson.net, @mobile.mycingular.com, @mobile.mycingular.net, @mobile.surewest.com, @msg.acsalaska.com, @msg.clearnet.com, @msg.mactel.com, @msg.myvzw.com, @msg.telus.com, @mycellular.com, @mycingular.com, @mycingular.net, @mycingular.textmsg.com, @o2.net.br, @ondefor.com, @pcs.rogers.com, @personal-net.com.ar, @personal.net.py, @portafree.com, @qwest.com, @qwestmp.com, @sbcemail.com, @sms.bluecell.com, @sms.cwjamaica.com, @sms.edgewireless.com, @sms.hickorytech.com, @sms.net.nz, @sms.pscel.com, @smsc.vzpacifica.net, @speedmemo.com, @suncom1.com, @sungram.com, @telesurf.com.py, @teletexto.rcp.net.pe, @text.houstoncellular.net, @text.telus.com, @timnet.com, @timnet.com.br, @tms.suncom.com, @tmomail.net, @tsttmobile.co.tt, @txt.att.net, @txt.bellmobility.ca, @typetalk.ruralcellular.com, @unistar.unifon.com.ar, @uscc.textmsg.com, @voicestream.net, @vtext.com, @wireless.bellsouth.com"
        Combo1.BeginUpdate()
        For Each carrier As String In carriers.Split(","c)
            Combo1.Items.Add(Trim(carrier))
        Next
        Combo1.EndUpdate()
        Text2.Text = "This is a test SMS from " & CompanyName1 & "."
    End Sub

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        Button1.Top = Button1.Top + 1
        Call Pause(0.04)
        Button1.Top = Button1.Top - 1
        Try
            SendSMS()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "Error")
            Exit Sub
        End Try
        MsgBox("SMS sent successfully!", 64, "Information")
    End Sub

    ' The SMTP account of emailSetup, read by SMSMessage.
    Private server As String, port As String, username As String, password As String, ssl As Boolean

    ''' <summary>
    ''' Sends the message SMSMessage makes through the SMTP account saved in emailSetup.
    ''' </summary>
    Friend Sub SendSMS()
        Dim mail As MailMessage = SMSMessage()
        Dim SmtpServer As New SmtpClient(server)
        SmtpServer.Port = Val(port)
        SmtpServer.EnableSsl = ssl
        SmtpServer.UseDefaultCredentials = False
        SmtpServer.Credentials = New System.Net.NetworkCredential(username, password)
        SmtpServer.Send(mail)
    End Sub

    ''' <summary>
    ''' The e-mail for Text2 to the number in Text1 (its digits) at the gateway chosen in Combo1,
    ''' from the address saved in emailSetup.
    ''' </summary>
    Friend Function SMSMessage() As MailMessage
        Dim number As String = ""
        For Each ch As Char In Text1.Text
            If Char.IsDigit(ch) Then number = number & ch
        Next
        Dim gateway As String = Trim(Combo1.Text)
        If gateway <> "" And Strings.Left(gateway, 1) <> "@" Then gateway = "@" & gateway
        If number = "" Or gateway = "" Then Throw New Exception("Please enter the cell phone number and choose its carrier!")

        Dim email As String = "none"
        server = "none"
        Call OpenemailSetup()
        Dim cn As New SQLiteConnection(SQLConnectionString)
        Dim cmd As New SQLiteCommand(SqlCommandString, cn)
        cn.Open()
        Dim dr As SQLiteDataReader = cmd.ExecuteReader
        If dr.Read Then
            email = dr("email").ToString
            server = dr("server").ToString
            port = dr("port").ToString
            username = dr("username").ToString
            password = dr("password").ToString
            ssl = CBool(dr("ssl"))
        End If
        dr.Close()
        cn.Close()
        If email = "none" Or server = "none" Then Throw New Exception("Please set up and save the e-mail account the SMS are sent from first!")

        Dim mail As New MailMessage()
        mail.From = New MailAddress(email)
        mail.To.Add(number & gateway)
        mail.Subject = ""
        mail.Body = Text2.Text
        Return mail
    End Function
End Class
