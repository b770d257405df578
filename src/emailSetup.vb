' Shows and saves the SMTP settings used to send email, with presets for Gmail and Yahoo accounts.
' The Load handler reads the stored row and either picks the matching provider and copies its
' values into the text boxes, or fills provider defaults. Pairs of images act as radio buttons
' (ImgOpt1/ImgOpt2) and a checkbox (ImgChk3/ImgUnChk3), and their Visible flags are the state that
' RefreshEmailSetup, the test-send button and the save button read. The test send uses the values
' currently on screen, while the save button writes those same values back to the table. Help
' labels reshape the shared GeneralWindow form to show provider-specific instructions.
Option Strict Off
Option Explicit On
Imports System.Data.SqlServerCe
Imports System.Data.SQLite
Imports System.Math
Imports System.Net.Mail
Imports System.Net.Mime


Partial Public Class emailSetup
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Runs OpenemailSetup before SQLConnectionString and TableString are used, then reads every
    ''' row of the table; because each row overwrites the controls, the last row read decides what
    ''' is shown.
    ''' </summary>
    Private Sub emailSetup_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load


        Label19.Location = New Point(9, 258) 'Yahoo note
        Combo1.Items.Clear()

        'check if there already are email credentials that limit us
        OpenemailSetup()
        Dim cnn2 As New SQLiteConnection(SQLConnectionString)
        Dim cmd2 As New SQLiteCommand("SELECT * FROM " & TableString, cnn2)
        Dim tokens(1) As String
        cnn2.Open()
        Dim reader2 As SQLiteDataReader = cmd2.ExecuteReader()
        While reader2.Read
            ' Both columns must differ from "none" for stored values to be used; a row with either
            ' set to "none" gets the defaults of whichever provider option is currently visible.
            If reader2("email").ToString <> "none" And reader2("server").ToString <> "none" Then
                'there is email data stored in the table
                tokens = Trim(reader2("email").ToString).Split(New Char() {"@"c})
                If Trim(tokens(1)) = "gmail.com" Or Trim(tokens(1)) = "googlemail.com" Or Trim(tokens(1)) = "google.com" Then
                    'we are dealing with Gmail/Google here
                    ImgUnOpt2_Click(ImgUnOpt2, New System.EventArgs)
                    Label15.Visible = True
                Else
                    'we are dealing with Yahoo email here
                    ImgUnOpt1_Click(ImgUnOpt1, New System.EventArgs)
                    Label15.Visible = False
                End If
                ' Text1 holds only the part before "@" and Combo1 the domain after it; the save
                ' and test buttons join them back with "@".
                Text1.Text = Trim(tokens(0)) '"Your email address"
                Combo1.Text = Trim(tokens(1)) '"Domain or extension of your email address"
                Text2.Text = reader2("server").ToString '"Your email server address"
                Text3.Text = reader2("port").ToString '"Your email server port"
                Text4.Text = reader2("username").ToString  '"Your email account username"
                Text5.Text = reader2("password").ToString '"Your email account password"
                Dim sslText As String = Trim(reader2("ssl").ToString)
                ' Accepts either "1" or a case-insensitive "true", so a value saved from the
                ' Boolean checkbox state reloads as checked whichever text form it is stored in;
                ' anything else, including empty, shows SSL off.
                Dim sslOn As Boolean = (sslText = "1" Or String.Compare(sslText, "true", True) = 0)
                ImgChk3.Visible = sslOn
                ImgUnChk3.Visible = Not sslOn

            Else
                ' Same preset code as RefreshEmailSetup, chosen by which provider image is visible
                ' when the form loads.
                If ImgOpt1.Visible = True Then
                    'Yahoo related data
                    Dim test As String = "yahoo.com, yahoo.com.ar, yahoo.com.au, yahoo.at, yahoo.nl, yahoo.be, yahoo.fr, yahoo.com.br, yahoo.ca, yahoo.en, yahoo.com.cn, yahoo.cn, yahoo.cz, yahoo.dk, yahoo.fi, yahoo.de, yahoo.gr, yahoo.com.hk, yahoo.hu, yahoo.co.in, yahoo.in, yahoo.co.id, yahoo.ie, yahoo.co.il, yahoo.it, yahoo.co.jp, yahoo.co.kr, yahoo.com.my, yahoo.com.mx, yahoo.ae, yahoo.co.nz, yahoo.no, yahoo.com.ph, yahoo.pl, yahoo.pt, yahoo.ro, yahoo.ru, yahoo.com.sg, yahoo.co.za, yahoo.es, yahoo.se, yahoo.ch, yahoo.com.tw, yahoo.co.th, yahoo.com.tr, yahoo.co.uk, yahoo.com.vn, att.yahoo.com, ameritech.net, att.net, bellsouth.net, btinternet.com, btopenworld.com, flash.net, y7mail.com, sbcyahoo.net, talk21.com, swbell.net, kimo.com, nvbell.net, prodigy.net, sbcglobal.net, ymail.com, rocketmail.com, wans.net, xtra.co.nz, pacbell.net, snet.net, worldnet.att.net, frontier.com"
                    ' Splitting on the comma alone leaves a leading space on every item after the
                    ' first (" yahoo.com.ar"), which is why each item is trimmed as it is added.
                    Dim tokens3() As String = Trim(test).Split(New Char() {","c})
                    Dim a As Int32
                    'add the values of the array to the combobox
                    Combo1.BeginUpdate()
                    For a = 0 To UBound(tokens3)
                        Combo1.Items.Add(Trim(tokens3(a)))
                    Next
                    Combo1.EndUpdate()
                    Label13.Text = "Your Yahoo email address"
                    Label10.Text = "smtp.mail.yahoo.com"
                    Label9.Text = "Your Yahoo username"
                    Label5.Text = "Your Yahoo password"
                    Text2.Text = "smtp.mail.yahoo.com"
                    Text3.Text = "587"
                    Label15.Visible = False
                    Label19.Visible = True
                    Combo1.Text = "yahoo.com"
                Else
                    'gmail related data
                    Dim test As String = "gmail.com, googlemail.com, google.com"
                    Dim tokens3() As String = Trim(test).Split(New Char() {","c})
                    Dim a As Int32
                    'add the values of the array to the combobox
                    Combo1.BeginUpdate()
                    For a = 0 To UBound(tokens3)
                        Combo1.Items.Add(Trim(tokens3(a)))
                    Next
                    Combo1.EndUpdate()
                    Label13.Text = "Your Google email address"
                    Label10.Text = "smtp.gmail.com"
                    Label9.Text = "Your Google username"
                    Label5.Text = "Your Google password"
                    Text2.Text = "smtp.gmail.com"
                    Text3.Text = "587"
                    Label15.Visible = True
                    Label19.Visible = False
                    Combo1.Text = "gmail.com"

                End If
            End If
        End While
        reader2.Close()
        cnn2.Close()
        ' Turning on sorting after the items are in reorders them alphabetically; the domain text
        ' already set stays as the selection text.
        Combo1.Sorted = True
    End Sub

    ''' <summary>
    ''' Selects Yahoo: shows the filled Yahoo option image and hides the empty one, does the reverse
    ''' for Google, then reloads the Yahoo preset.
    ''' </summary>
    Private Sub ImgUnOpt1_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles ImgUnOpt1.Click
        ImgOpt1.Visible = True
        ImgUnOpt1.Visible = False
        ImgOpt2.Visible = False
        ImgUnOpt2.Visible = True
        RefreshEmailSetup()
        MsgBox("We have recently discovered that ""Yahoo Mail"" made adjustments in their mail servers in order to discourage using their mail servers for FREE by third party programs [like ours]. In addition some types of Yahoo accounts and Yahoo domain extensions may not support this at all. So we now find it easier to recommend setting up this feature with Gmail. The Yahoo mail setup seems just a little more difficult than the Gmail setup process.")
    End Sub


    ''' <summary>
    ''' Selects Google by swapping the two option image pairs the other way, then reloads the Google
    ''' preset; unlike the Yahoo handler it shows no message.
    ''' </summary>
    Private Sub ImgUnOpt2_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles ImgUnOpt2.Click
        ImgUnOpt2.Visible = False
        ImgOpt2.Visible = True
        ImgOpt1.Visible = False
        ImgUnOpt1.Visible = True
        RefreshEmailSetup()
    End Sub




    ''' <summary>
    ''' Turns SSL on; exactly one of ImgChk3 and ImgUnChk3 is visible, and ImgChk3.Visible is the
    ''' value the test and save buttons read.
    ''' </summary>
    Private Sub ImgUnChk3_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles ImgUnChk3.Click
        ImgChk3.Visible = True
        ImgUnChk3.Visible = False
    End Sub

    ''' <summary>
    ''' Turns SSL off by showing the empty box instead of the checked one.
    ''' </summary>
    Private Sub ImgChk3_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles ImgChk3.Click
        ImgChk3.Visible = False
        ImgUnChk3.Visible = True
    End Sub
    ''' <summary>
    ''' Rebuilds the domain list, labels and default server and port for whichever provider
    ''' ImgOpt1.Visible indicates (true means Yahoo); the SSL checkbox is left as it is.
    ''' </summary>
    Private Sub RefreshEmailSetup()
        Dim test As String
        Dim tokens() As String
        Dim tokens2(1) As String

        ' Clearing first keeps domain lists from piling up when the user switches provider more
        ' than once.
        Combo1.Items.Clear()
        ' Address, domain, username and password are emptied because they belong to the previous
        ' provider; server and port are not cleared here since both branches below overwrite them.
        Text1.Text = ""
        Combo1.Text = ""
        Text4.Text = ""
        Text5.Text = ""

        If ImgOpt1.Visible = True Then
            'Yahoo related data 
            test = "yahoo.com, yahoo.com.ar, yahoo.com.au, yahoo.at, yahoo.nl, yahoo.be, yahoo.fr, yahoo.com.br, yahoo.ca, yahoo.en, yahoo.com.cn, yahoo.cn, yahoo.cz, yahoo.dk, yahoo.fi, yahoo.de, yahoo.gr, yahoo.com.hk, yahoo.hu, yahoo.co.in, yahoo.in, yahoo.co.id, yahoo.ie, yahoo.co.il, yahoo.it, yahoo.co.jp, yahoo.co.kr, yahoo.com.my, yahoo.com.mx, yahoo.ae, yahoo.co.nz, yahoo.no, yahoo.com.ph, yahoo.pl, yahoo.pt, yahoo.ro, yahoo.ru, yahoo.com.sg, yahoo.co.za, yahoo.es, yahoo.se, yahoo.ch, yahoo.com.tw, yahoo.co.th, yahoo.com.tr, yahoo.co.uk, yahoo.com.vn, att.yahoo.com, ameritech.net, att.net, bellsouth.net, btinternet.com, btopenworld.com, flash.net, y7mail.com, sbcyahoo.net, talk21.com, swbell.net, kimo.com, nvbell.net, prodigy.net, sbcglobal.net, ymail.com, rocketmail.com, wans.net, xtra.co.nz, pacbell.net, snet.net, worldnet.att.net, frontier.com"
            tokens = Trim(test).Split(New Char() {","c})
            Dim a As Int32
            'add the values of the array to the combobox
            Combo1.BeginUpdate()
            For a = 0 To UBound(tokens)
                Combo1.Items.Add(Trim(tokens(a)))
            Next
            Combo1.EndUpdate()
            Label13.Text = "Your Yahoo email address"
            Label10.Text = "smtp.mail.yahoo.com"
            Label9.Text = "Your Yahoo username"
            Label5.Text = "Your Yahoo password"
            Text2.Text = "smtp.mail.yahoo.com"
            ' Both presets use port 587 as the starting value; the user can change it before
            ' testing or saving.
            Text3.Text = "587"
            Label15.Visible = False
            Label19.Visible = True
            ' Sets the default domain for the provider.
            Combo1.Text = "yahoo.com"
        Else
            'gmail realted data
            test = "gmail.com, googlemail.com, google.com"
            tokens = Trim(test).Split(New Char() {","c})
            Dim a As Int32
            'add the values of the array to the combobox
            Combo1.BeginUpdate()
            For a = 0 To UBound(tokens)
                Combo1.Items.Add(Trim(tokens(a)))
            Next
            Combo1.EndUpdate()
            Label13.Text = "Your Google email address"
            Label10.Text = "smtp.gmail.com"
            Label9.Text = "Your Google username"
            Label5.Text = "Your Google password"
            Text2.Text = "smtp.gmail.com"
            Text3.Text = "587"
            ' Label15 opens the Gmail help and Label19 the Yahoo help, so only the current
            ' provider's help label is visible.
            Label15.Visible = True
            Label19.Visible = False
            Combo1.Text = "gmail.com"
        End If
        Combo1.Sorted = True
    End Sub

    ''' <summary>
    ''' Reuses the shared GeneralWindow form, resizing it and its label and moving its link labels
    ''' and Button7 to fit the Gmail instructions.
    ''' </summary>
    Private Sub Label15_Click_1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Label15.Click
        With GeneralWindow
            .Show()
            .Activate()
            .Label1.AutoSize = False
            .Size = New Size(630, 330)
            .Label1.Size = New Size(620, 300)
            .Label1.Location = New Point(10, 10)
            .Label1.Text = "In order for some 3rd party programs, like our program, to be able to link to your Gmail account, you need to check the Google option 'Less Secure Sign-In'." _
            & System.Environment.NewLine & "    " _
            & System.Environment.NewLine & "Google considers using your Gmail account through 3rd party programs, like ours, as 'less secure' for the reason of liability." _
            & System.Environment.NewLine & "    " _
            & System.Environment.NewLine & "But it is true that adding any 3rd party program to the mix, is always ""less secure"", than simply using your Gmail account directly and manually for writing mail." _
            & System.Environment.NewLine & "    " _
            & System.Environment.NewLine & "So we recommend that if you do not want to set your important Gmail account to this lower security level setting, remember that you can simply create a new Gmail account, just for the use with our software (for SMS and marketing only), in which account you will not have any sensitive data and do this setting for that account only." _
            & System.Environment.NewLine & "    " _
            & System.Environment.NewLine & "Sign-in into your Google account and go to: " _
            & System.Environment.NewLine & "    " _
            & System.Environment.NewLine & "Here is a link of a screenshot, so you can see how this option is supposed to look like on your Google Account Settings Page: "
            ' LinkLabel1 shows the account settings page address and LinkLabel2, made visible
            ' below, the screenshot address.
            .LinkLabel1.Text = "https://www.google.com/settings/security/lesssecureapps"

            .LinkLabel2.Visible = True
            .LinkLabel2.Text = "https://support.example/gmaillesssecure"

            .LinkLabel1.Location = New Point(263, 235)
            .LinkLabel2.Location = New Point(150, 283)
            .Button7.Location = New Point(520, 283)
            ' Centering runs after every size and position is set, so it uses the final window
            ' size.
            CenterForm(GeneralWindow)
        End With

    End Sub

    ''' <summary>
    ''' Moves the button down one pixel and back around a short Pause to give a pressed look, then
    ''' closes this form; nothing on screen is saved.
    ''' </summary>
    Private Sub Button17_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button17.Click 'main menu
        Button17.Top = Button17.Top + 1
        Pause(0.04)
        Button17.Top = Button17.Top - 1
        Me.Close()
    End Sub

    ''' <summary>
    ''' Sends a test message with the values currently on screen, so settings can be tried before
    ''' they are saved.
    ''' </summary>
    Private Sub Button18_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button18.Click
        Button18.Top = Button18.Top + 1
        Pause(0.04)
        Button18.Top = Button18.Top - 1
        ' Starts as False and is set only in the Catch block, so the success box appears only when
        ' Send returned without an exception.
        Dim EmailErr As Boolean
        Dim mail As New MailMessage()

        Try
            ' Joins the trimmed address part and domain; a malformed result makes the MailAddress
            ' constructor throw, which the Catch below reports.
            mail.From = New MailAddress(Trim(Text1.Text) & "@" & Trim(Combo1.Text))

            ' The recipient comes from the prompt; an empty or malformed answer makes the add fail
            ' and lands in the Catch block.
            mail.To.Add(inputbox1("Which email address do you want to send the test email to ?", ""))

            mail.Subject = "Test email from Restaurant Maid"
            mail.Body = "This is a test email from Restaurant Maid. If you are reading this email, that means your setup is working well and sending emails successfully."

            Dim SmtpServer As New SmtpClient(Trim(Text2.Text))
            SmtpServer.Host = Trim(Text2.Text)
            ' Val turns non-numeric text into 0, and the SmtpClient port setter rejects values
            ' that are not positive, so a bad port also ends in the Catch block.
            SmtpServer.Port = Val(Trim(Text3.Text))
            If ImgChk3.Visible = True Then
                SmtpServer.EnableSsl = True
            Else
                SmtpServer.EnableSsl = False
            End If
            ' Default credentials are switched off so the username and password from Text4 and
            ' Text5 are sent instead of the Windows login.
            SmtpServer.UseDefaultCredentials = False
            SmtpServer.Credentials = New System.Net.NetworkCredential(Trim(Text4.Text), Trim(Text5.Text))

            SmtpServer.Send(mail)
        Catch ex As Exception
            ' Shows the short message and then the full exception text, including inner
            ' exceptions, separated by " ||| ".
            MsgBox(ex.Message & " ||| " & ex.ToString)
            EmailErr = True
        End Try

        If EmailErr = False Then
            MsgBox("email sent successfully!", 64, "Information")
        End If

    End Sub

    ''' <summary>
    ''' Writes the on-screen settings back to the table after the pressed-button effect.
    ''' </summary>
    Private Sub Button19_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button19.Click
        Button19.Top = Button19.Top + 1
        Pause(0.04)
        Button19.Top = Button19.Top - 1

        'update the options into database

        OpenemailSetup()
        Dim cnn2 As New SQLiteConnection(SQLConnectionString)
        Dim cmd2 As SQLiteCommand
        cnn2.Open()
        ' Values go in as parameters while the table name is concatenated; with no WHERE clause
        ' the statement sets these columns on every row of the table.
        cmd2 = New SQLiteCommand("UPDATE " & TableString & " SET email = @email, server = @server, port = @port, username = @username, password = @password, ssl = @ssl", cnn2)

        cmd2.Parameters.AddWithValue("@service", Trim(Text1.Text) & "@" & Trim(Combo1.Text))
        cmd2.Parameters.AddWithValue("@email", Trim(Text1.Text) & "@" & Trim(Combo1.Text))
        cmd2.Parameters.AddWithValue("@server", Trim(Text2.Text))
        cmd2.Parameters.AddWithValue("@port", Trim(Text3.Text))
        cmd2.Parameters.AddWithValue("@username", Trim(Text4.Text))
        cmd2.Parameters.AddWithValue("@password", Trim(Text5.Text))
        ' Stores the SSL checkbox state as a Boolean; the Load handler turns it back into the
        ' checkbox by accepting "1" or "true".
        cmd2.Parameters.AddWithValue("@ssl", ImgChk3.Visible)
        cmd2.ExecuteNonQuery()
        cnn2.Close()
        MsgBox("Information saved successfully!", 64, "Information")
    End Sub

    ''' <summary>
    ''' Opens and brings forward the SMS form after the pressed-button effect.
    ''' </summary>
    Private Sub Button1_Click(ByVal sender As Object, ByVal e As EventArgs) Handles Button1.Click
        Button1.Top = Button1.Top + 1
        Pause(0.04)
        Button1.Top = Button1.Top - 1
        With SMS
            .Show()
            .Activate()
        End With
    End Sub

    ''' <summary>
    ''' Explains in a message box why email account details are requested for sending SMS.
    ''' </summary>
    Private Sub LinkLabel2_LinkClicked(ByVal sender As Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles LinkLabel2.LinkClicked
        MsgBox("We strive to provide free services in our software." & System.Environment.NewLine & "We worked hard on making SMS available FREE of charge to you." & System.Environment.NewLine & "The only way to send SMS messages for FREE, is with this info." & System.Environment.NewLine & "In order to avoid entering this info, we'd have to integrate" & System.Environment.NewLine & "to an SMS service that charges you per SMS message.", 64, "Help")
    End Sub

    ''' <summary>
    ''' Same GeneralWindow layout steps as the Gmail help, with a taller window and different
    ''' positions to fit the longer Yahoo text.
    ''' </summary>
    Private Sub Label19_Click(ByVal sender As Object, ByVal e As EventArgs) Handles Label19.Click
        With GeneralWindow
            .Show()
            .Activate()
            .Label1.AutoSize = False
            .Size = New Size(630, 384)
            .Label1.Size = New Size(620, 440)
            .Label1.Location = New Point(10, 10)
            .Label1.Text = "In order for some 3rd party programs, like our program, to be able to link to your Yahoo account, you need to check the Yahoo option 'Less Secure Sign-In'." _
            & System.Environment.NewLine & "Yahoo considers using your email account through 3rd party programs, like ours, as 'less secure' for the reason of liability." _
            & System.Environment.NewLine & "    " _
            & System.Environment.NewLine & "But it is true that adding any 3rd party program to the mix, is always ""less secure"", than simply using your Yahoo account directly and manually for writing mail." _
            & System.Environment.NewLine & "    " _
            & System.Environment.NewLine & "So we recommend that if you do not want to set your important Yahoo account to this lower security level setting, remember that you can simply create a new Yahoo account, just for the use with our software (for SMS and marketing only), in which account you will not have any sensitive data and do this setting for that account only." _
            & System.Environment.NewLine & "    " _
            & System.Environment.NewLine & "Sign-in into your Yahoo account and go to: " _
            & System.Environment.NewLine & "    " _
            & System.Environment.NewLine & "    *** In some cases, for some Yahoo domains and some Yahoo accounts, this feature is not available and you may have to go with a Gmail account. Both Yahoo and Gmail accounts are free to setup and use." _
            & System.Environment.NewLine & "    " _
            & System.Environment.NewLine & "Here are some screenshots of how this is supposed to look like on your Yahoo Account Settings Page, so you can see if this feature is available for your Yahoo account: "

            .LinkLabel2.Visible = True
            .LinkLabel1.Text = "https://login.yahoo.com/account/security#less-secure-apps"
            .LinkLabel2.Text = "https://support.example/yahoolesssecure"


            .LinkLabel1.Location = New Point(260, 219)
            .LinkLabel2.Location = New Point(370, 315)
            .Button7.Location = New Point(520, 337)
            CenterForm(GeneralWindow)
        End With
    End Sub


End Class
