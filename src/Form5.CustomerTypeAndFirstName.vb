Imports System.Data.SQLite
Imports VB = Microsoft.VisualBasic
Imports VB6 = Microsoft.VisualBasic.Compatibility.VB6

Partial Friend Class Form5
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Runs a customer entry form: pairs of picture boxes act as radio buttons that switch between
    ''' a person layout and a business layout, typing in Text1 completes a first name from the
    ''' Customer table, and leaving Text1 loads a matching customer's stored fields into the
    ''' controls. The shared autocomplete flag ties these handlers together. Each handler clears it
    ''' before writing Text1.Text so the write does not start another lookup, and sets it back only
    ''' when autocompletesetting is True. Business customers are held with the first name BUSINESS,
    ''' which the completion query skips and which TextChanged turns into the business layout when
    ''' Text1Focus is False. Button18 becoming visible marks a loaded record and stops further
    ''' lookups when Text1 is left.
    ''' </summary>
    Dim Text1Focus As Boolean

    ''' <summary>
    ''' Text1_Leave fills these controls from the Customer columns: Text1 FName, Text2 Lname, Text12
    ''' mi, Text4 customerid, Text9 Address, Text8 city, Text13 State, Text14 Zip, Text15 Country,
    ''' Text3 home, Text5 Cell, Text7 work, ComboBox1 Carrier, Combo1 the split Email list, Text16
    ''' birthdate, Text17 Picture, and Text6, Text10 and Text11 the three comment columns.
    ''' </summary>
    Public WithEvents Text6 As System.Windows.Forms.TextBox
    Public WithEvents Text4 As System.Windows.Forms.TextBox
    Public WithEvents Text9 As System.Windows.Forms.TextBox
    Public WithEvents Text10 As System.Windows.Forms.TextBox
    Public WithEvents Text11 As System.Windows.Forms.TextBox
    Public WithEvents Combo1 As System.Windows.Forms.ComboBox
    Public WithEvents Text3 As System.Windows.Forms.TextBox
    Public WithEvents Text5 As System.Windows.Forms.TextBox
    Public WithEvents Text7 As System.Windows.Forms.TextBox
    Public WithEvents Text8 As System.Windows.Forms.TextBox
    Public WithEvents Text13 As System.Windows.Forms.TextBox
    Public WithEvents Text14 As System.Windows.Forms.TextBox
    Public WithEvents Text15 As System.Windows.Forms.TextBox
    Public WithEvents Text16 As System.Windows.Forms.TextBox
    Public WithEvents Text17 As System.Windows.Forms.TextBox
    Public WithEvents Text2 As System.Windows.Forms.TextBox
    Public WithEvents Text1 As System.Windows.Forms.TextBox
    Public WithEvents Text12 As System.Windows.Forms.TextBox
    ''' <summary>
    ''' Each choice is drawn as a pair of images, one selected and one unselected, and exactly one
    ''' of each pair is kept visible; ImgChk1 and ImgUnChk1 work the same way as a check box for
    ''' specialssent.
    ''' </summary>
    Public WithEvents ImgOpt2 As System.Windows.Forms.PictureBox
    Public WithEvents ImgOpt1 As System.Windows.Forms.PictureBox
    Public WithEvents Label18 As System.Windows.Forms.Label
    Public WithEvents Label2 As System.Windows.Forms.Label
    Public WithEvents Label1 As System.Windows.Forms.Label
    Public WithEvents Label14 As System.Windows.Forms.Label
    Public WithEvents ImgChk1 As System.Windows.Forms.PictureBox
    Public WithEvents ImgUnChk1 As System.Windows.Forms.PictureBox
    Public WithEvents ImgUnOpt1 As System.Windows.Forms.PictureBox
    Public WithEvents ImgUnOpt2 As System.Windows.Forms.PictureBox

    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click

        ' Moving the button down one pixel and back after a short pause gives a pressed look
        ' before the program is started.
        Button2.Top = Button2.Top + 1
        Pause(0.04)
        Button2.Top = Button2.Top - 1


        ' The program is looked for in the application's own folder; Process.Start raises an
        ' exception if no file exists at that path.
        System.Diagnostics.Process.Start(Application.StartupPath & "\KeyboardExecuter.exe")
    End Sub

    Private Sub Form5_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load

        ' The carrier domains are added once per form load, in alphabetical order, each with its
        ' leading @ so it can follow a phone number directly.
        CenterForm(Me)
        ComboBox1.Items.Add("@itelemigcelular.com.br")
        ComboBox1.Items.Add("@message.alltel.com")
        ComboBox1.Items.Add("@message.pioneerenidcellular.com")
        ComboBox1.Items.Add("@messaging.cellone-sf.com")
        ComboBox1.Items.Add("@messaging.centurytel.net")
        ComboBox1.Items.Add("@messaging.sprintpcs.com")
        ComboBox1.Items.Add("@mobile.att.net")
        ComboBox1.Items.Add("@mobile.cell1se.com")
        ComboBox1.Items.Add("@mobile.celloneusa.com")
        ComboBox1.Items.Add("@mobile.dobson.net")
        ComboBox1.Items.Add("@mobile.mycingular.com")
        ComboBox1.Items.Add("@mobile.mycingular.net")
        ComboBox1.Items.Add("@mobile.surewest.com")
        ComboBox1.Items.Add("@msg.acsalaska.com")
        ComboBox1.Items.Add("@msg.clearnet.com")
        ComboBox1.Items.Add("@msg.mactel.com")
        ComboBox1.Items.Add("@msg.myvzw.com")
        ComboBox1.Items.Add("@msg.telus.com")
        ComboBox1.Items.Add("@mycellular.com")
        ComboBox1.Items.Add("@mycingular.com")
        ComboBox1.Items.Add("@mycingular.net")
        ComboBox1.Items.Add("@mycingular.textmsg.com")
        ComboBox1.Items.Add("@o2.net.br")
        ComboBox1.Items.Add("@ondefor.com")
        ComboBox1.Items.Add("@pcs.rogers.com")
        ComboBox1.Items.Add("@personal-net.com.ar")
        ComboBox1.Items.Add("@personal.net.py")
        ComboBox1.Items.Add("@portafree.com")
        ComboBox1.Items.Add("@qwest.com")
        ComboBox1.Items.Add("@qwestmp.com")
        ComboBox1.Items.Add("@sbcemail.com")
        ComboBox1.Items.Add("@sms.bluecell.com")
        ComboBox1.Items.Add("@sms.cwjamaica.com")
        ComboBox1.Items.Add("@sms.edgewireless.com")
        ComboBox1.Items.Add("@sms.hickorytech.com")
        ComboBox1.Items.Add("@sms.net.nz")
        ComboBox1.Items.Add("@sms.pscel.com")
        ComboBox1.Items.Add("@smsc.vzpacifica.net")
        ComboBox1.Items.Add("@speedmemo.com")
        ComboBox1.Items.Add("@suncom1.com")
        ComboBox1.Items.Add("@sungram.com")
        ComboBox1.Items.Add("@telesurf.com.py")
        ComboBox1.Items.Add("@teletexto.rcp.net.pe")
        ComboBox1.Items.Add("@text.houstoncellular.net")
        ComboBox1.Items.Add("@text.telus.com")
        ComboBox1.Items.Add("@timnet.com")
        ComboBox1.Items.Add("@timnet.com.br")
        ComboBox1.Items.Add("@tms.suncom.com")
        ComboBox1.Items.Add("@tmomail.net")
        ComboBox1.Items.Add("@tsttmobile.co.tt")
        ComboBox1.Items.Add("@txt.att.net")
        ComboBox1.Items.Add("@txt.bellmobility.ca")
        ComboBox1.Items.Add("@typetalk.ruralcellular.com")
        ComboBox1.Items.Add("@unistar.unifon.com.ar")
        ComboBox1.Items.Add("@uscc.textmsg.com")
        ComboBox1.Items.Add("@voicestream.net")
        ComboBox1.Items.Add("@vtext.com")
        ComboBox1.Items.Add("@wireless.bellsouth.com")
    End Sub

    ''' <summary>
    ''' Selecting the person option shows the first name, middle initial and birthdate fields and
    ''' clears Text1, so the BUSINESS marker from the business layout does not carry over as a first
    ''' name.
    ''' </summary>
    Private Sub ImgOpt1_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles ImgOpt1.Click
        ImgOpt1.Visible = True
        ImgUnOpt1.Visible = False
        ImgOpt2.Visible = False
        ImgUnOpt2.Visible = True
        Text1.Visible = True
        Label1.Visible = True
        Text1.Text = ""
        Text12.Visible = True
        Label14.Visible = True
        Text16.Visible = True
        Label18.Visible = True
        ' Twips are converted with the screen resolution: at 96 DPI, 1440 twips make 96 pixels, so
        ' 4560 gives 304, 6000 gives 400 and 2295 gives 153.
        Label2.Left = VB6.TwipsToPixelsX(4560)
        Text2.Left = VB6.TwipsToPixelsX(6000)
        Text2.Width = VB6.TwipsToPixelsX(2295)
        Label2.Text = "Last Name:"
    End Sub

    ''' <summary>
    ''' Selecting the business option hides the person-only fields and widens Text2, so a business
    ''' name can be typed where the last name goes (4000 twips are about 267 pixels at 96 DPI).
    ''' </summary>
    Private Sub ImgOpt2_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles ImgOpt2.Click
        ImgOpt2.Visible = True
        ImgUnOpt2.Visible = False
        ImgOpt1.Visible = False
        ImgUnOpt1.Visible = True
        Text1.Visible = False
        Label1.Visible = False
        Text12.Visible = False
        Label14.Visible = False
        Text16.Visible = False
        Label18.Visible = False
        Label2.Left = 0
        Text2.Left = VB6.TwipsToPixelsX(1440)
        Text2.Width = VB6.TwipsToPixelsX(4000)
        ' The guard skips the write when Text1 already reads BUSINESS. This matters because
        ' TextChanged calls ImgUnOpt2_Click for that text, and an unconditional write would fire
        ' TextChanged again. A lower-case business is rewritten once as BUSINESS, and the next
        ' pass stops here.
        If Trim(Text1.Text) <> "BUSINESS" Then
            Text1.Text = "BUSINESS"
        End If
        Label2.Text = "Business"
    End Sub

    ''' <summary>
    ''' Same steps as ImgOpt1_Click, so clicking either image of the person pair gives the same
    ''' layout.
    ''' </summary>
    Private Sub ImgUnOpt1_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles ImgUnOpt1.Click
        ImgOpt1.Visible = True
        ImgUnOpt1.Visible = False
        ImgOpt2.Visible = False
        ImgUnOpt2.Visible = True
        Text1.Visible = True
        Label1.Visible = True
        Text1.Text = ""
        Text12.Visible = True
        Label14.Visible = True
        Text16.Visible = True
        Label18.Visible = True
        Label2.Left = VB6.TwipsToPixelsX(4560)
        Text2.Left = VB6.TwipsToPixelsX(6000)
        Text2.Width = VB6.TwipsToPixelsX(2295)
        Label2.Text = "Last Name:"
    End Sub

    ''' <summary>
    ''' Same steps as ImgOpt2_Click. TextChanged calls this handler directly when Text1 holds
    ''' BUSINESS.
    ''' </summary>
    Private Sub ImgUnOpt2_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles ImgUnOpt2.Click
        ImgOpt2.Visible = True
        ImgUnOpt2.Visible = False
        ImgOpt1.Visible = False
        ImgUnOpt1.Visible = True
        Text1.Visible = False
        Label1.Visible = False
        Text12.Visible = False
        Label14.Visible = False
        Text16.Visible = False
        Label18.Visible = False
        Label2.Left = 0
        Text2.Left = VB6.TwipsToPixelsX(1440)
        Text2.Width = VB6.TwipsToPixelsX(4000)
        If Trim(Text1.Text) <> "BUSINESS" Then
            Text1.Text = "BUSINESS"
        End If
        Label2.Text = "Business"
    End Sub

    Private Sub Text1_TextChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Text1.TextChanged

        ' Completion runs only while the shared flag is set. Clearing it before Text1.Text is
        ' written below keeps that write from re-entering this branch and running the query again.
        If autocomplete Then

            autocomplete = False

            If Trim(Text1.Text) <> "" Then

                SQLConnectionString = "Data Source=" & dbpath & ";Password=rm321"
                Dim cn As New SQLiteConnection(SQLConnectionString)
                ' LIKE with the typed text followed by % is a prefix match, which SQLite compares
                ' without regard to case for ASCII letters. BUSINESS and none are excluded so that
                ' business records and empty placeholders are never offered as first names.
                ' Ordering by FName makes the first row the alphabetically first match.
                Dim cmd As New SQLiteCommand("SELECT * FROM Customer WHERE FName LIKE @Text1 and FName <> @BUSINESS and FName <> @none ORDER BY FName", _
                                             cn)
                cmd.Parameters.AddWithValue("@Text1", Text1.Text & "%")
                cmd.Parameters.AddWithValue("@BUSINESS", "BUSINESS")
                cmd.Parameters.AddWithValue("@none", "none")
                Dim rdr As SQLiteDataReader
                cn.Open()
                rdr = cmd.ExecuteReader()

                Dim resultsTable As New DataTable(TableString)
                resultsTable.Load(rdr)

                BindingSource1.DataSource = resultsTable

                Dim currentRowView As DataRowView = DirectCast(BindingSource1.Current, DataRowView)

                Dim addedLength As Short
                Dim typedLength As Short
                Dim maxlength As Short
                ' With no matching row the typed text is left unchanged.
                If BindingSource1.Count > 0 Then

                    ' move to the first record:
                    BindingSource1.MoveFirst()

                    ' get the row data:
                    currentRowView = DirectCast(BindingSource1.Current, DataRowView)
                    ' display the current name:
                    maxlength = Len(currentRowView.Row("FName"))
                    ' For a typed jo and a stored John: maxlength is 4, typedLength 2 and
                    ' addedLength 2. Right gives hn, so Text1 becomes john with the user's own
                    ' letters kept. Characters 2 to 4 are then selected, so the next keystroke
                    ' replaces the suggested hn.
                    typedLength = Len(Text1.Text)
                    addedLength = maxlength - typedLength
                    Text1.Text = Text1.Text & VB.Right(currentRowView.Row("FName"), addedLength)
                    Text1.SelectionStart = typedLength
                    Text1.SelectionLength = addedLength

                End If

                rdr.Close()

                cn.Close()
            End If

        ElseIf (Text1Focus = False And Trim(UCase(Text1.Text)) = "BUSINESS") Then

            ImgUnOpt2_Click(ImgUnOpt2, New System.EventArgs())

        End If

        ' The flag is set again only when the user setting allows completion, so with the setting
        ' off it stays False after the first pass.
        If autocompletesetting And Not LoadingCustomer Then
            autocomplete = True
        End If
    End Sub

    Private Sub Text1_KeyPress(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles Text1.KeyPress
        Dim KeyAscii As Short = Asc(eventArgs.KeyChar)
        ' Delete (127), Backspace (8) and Escape (27) clear the flag so that removing the selected
        ' suggestion does not bring it straight back. TextChanged then skips one completion and
        ' sets the flag again from autocompletesetting.
        If (Trim(Text1.Text) <> "") And (KeyAscii = 127 Or KeyAscii = 8 Or KeyAscii = 27) Then
            autocomplete = False
        End If
        eventArgs.KeyChar = Chr(KeyAscii)
        ' A key code of 0 is marked as handled so that nothing is inserted.
        If KeyAscii = 0 Then
            eventArgs.Handled = True
        End If
    End Sub

    Private Sub Text1_Leave(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Text1.Leave
        ' Cleared so that the Text1.Text writes made while filling the form do not start a
        ' completion query. A loaded FName of BUSINESS still reaches the layout switch in
        ' TextChanged.
        autocomplete = False
        Dim existingCustomer As Boolean
        Dim addressStart As Short
        Dim i As Short
        ' Mid counts from 1, so the first e-mail part starts at character 1.
        addressStart = 1
        ' The lookup needs both a first and a last name, and it runs only while Button18 is
        ' hidden. Button18 is shown below once a record has been loaded, so leaving Text1 again
        ' does not reload over the user's edits.
        If Trim(Text1.Text) <> "" And Trim(Text2.Text) <> "" And Button18.Visible = False Then
            OpenCustomer()

            ' Both commands share one connection and the SQLConnectionString set elsewhere.
            ' Comparing upper() of the columns with upper() of the trimmed text makes the match
            ' exact but case-blind. Rows with customerid 0 are left out.
            Dim cn1 As New SQLiteConnection(SQLConnectionString)
            Dim cmd1 As New SQLiteCommand("SELECT * FROM Customer WHERE upper(Lname) = upper(@Text2) and upper(FName) = upper(@Text1) and customerid <> 0", cn1)
            cmd1.Parameters.AddWithValue("@Text1", Trim(Text1.Text))
            cmd1.Parameters.AddWithValue("@Text2", Trim(Text2.Text))

            Dim cmd2 As New SQLiteCommand("SELECT COUNT(*) FROM Customer WHERE upper(Lname) = upper(@Text2) and upper(FName) = upper(@Text1) and customerid <> 0", cn1)
            cmd2.Parameters.AddWithValue("@Text1", Trim(Text1.Text))
            cmd2.Parameters.AddWithValue("@Text2", Trim(Text2.Text))

            cn1.Open()

            Dim rccount As Integer
            ' The count is read first, on the same open connection, only to warn about duplicate
            ' names; the reader below supplies the data.
            rccount = cmd2.ExecuteScalar()

            Dim rdr As SQLiteDataReader
            rdr = cmd1.ExecuteReader()

            If rccount > 1 Then
                MsgBox("There are more than one records matching this name." & vbLf & _
                          "You can view more details in the 'Customer'>'Browse Customer Data'" & vbLf & _
                          "menu later and see if the two records need to merged or not. ", MsgBoxStyle.Information, "Information")
            End If

            ' Repainting of Combo1 is suspended while its items are rebuilt, and it is resumed by
            ' EndUpdate after the loop.
            Combo1.BeginUpdate()
            Try
            LoadingCustomer = True
            Do While rdr.Read()
                ' A middle initial that is blank or the literal none means no filter. Any other
                ' value must equal the row's mi, ignoring case and spaces, before that row is
                ' loaded.
                If Trim(Text12.Text) <> "" And Trim(Text12.Text) <> "none" Then
                    If UCase(Trim(Text12.Text)) = UCase(Trim(rdr.Item("mi"))) Then
                        ' existing customer is found
                        Text4.Text = rdr.Item("customerid") 'giving customerid found so subsequent save will not result in second customer
                        Text1.Text = rdr.Item("FName")
                        Text2.Text = rdr.Item("Lname")
                        If rdr.Item("specialssent") Then
                            ImgChk1.Visible = True
                            ImgUnChk1.Visible = False
                        End If
                        ' A stored value of none marks an empty field, so the form control keeps
                        ' whatever it already held.
                        If Trim(rdr.Item("Address")) <> "none" Then
                            Text9.Text = rdr.Item("Address")
                        End If
                        If Trim(rdr.Item("city")) <> "none" Then
                            Text8.Text = rdr.Item("city")
                        End If
                        If Trim(rdr.Item("State")) <> "none" Then
                            Text13.Text = rdr.Item("State")
                        End If
                        If Trim(rdr.Item("Zip")) <> "none" Then
                            Text14.Text = rdr.Item("Zip")
                        End If
                        If Trim(rdr.Item("Country")) <> "none" Then
                            Text15.Text = rdr.Item("Country")
                        End If
                        If Trim(rdr.Item("home")) <> "none" Then
                            Text3.Text = rdr.Item("home")
                        End If
                        If Trim(rdr.Item("Cell")) <> "none" Then
                            Text5.Text = rdr.Item("Cell")
                        End If
                        If Trim(rdr.Item("work")) <> "none" Then
                            Text7.Text = rdr.Item("work")
                        End If
                        If Trim(rdr.Item("Carrier")) <> "none" Then
                            ComboBox1.Text = rdr.Item("Carrier")
                        End If
                        Combo1.Items.Clear()
                        If Trim(rdr.Item("Email")) <> "none" Then
                            For i = 1 To Len(Trim(rdr.Item("Email")))
                                If Mid(Trim(rdr.Item("Email")), i, 1) = ";" Then
                                    Combo1.Items.Add(Mid(Trim(rdr.Item("Email")), addressStart, i - addressStart))
                                    addressStart = i + 1
                                End If
                            Next i
                            ' The first address found is shown as the combo's current text.
                            Combo1.Text = VB6.GetItemString(Combo1, 0)
                        End If
                        If Trim(rdr.Item("birthdate")) <> "none" Then
                            Text16.Text = rdr.Item("birthdate")
                        End If
                        ' In this branch, a Picture of none clears Text17 so that an earlier path
                        ' is not kept with this record.
                        If Trim(rdr.Item("Picture")) <> "none" Then
                            Text17.Text = rdr.Item("Picture")

                        Else
                            Text17.Text = ""
                        End If
                        If Trim(rdr.Item("Comments")) <> "none" Then
                            Text6.Text = rdr.Item("Comments")
                        End If
                        If Trim(rdr.Item("comment2")) <> "none" Then
                            Text10.Text = rdr.Item("comment2")
                        End If
                        If Trim(rdr.Item("comment3")) <> "none" Then
                            Text11.Text = rdr.Item("comment3")
                        End If
                        existingCustomer = True
                    End If
                Else
                    ' Without a middle initial to filter on, the row's mi is copied into the form;
                    ' the none marker is compared in upper case and shown as blank.
                    If Trim(UCase(rdr.Item("mi"))) <> "NONE" Then
                        Text12.Text = Trim(rdr.Item("mi"))
                    Else
                        Text12.Text = ""
                    End If
                    Text4.Text = rdr.Item("customerid") 'giving customerid found so subsequent save will not result in second customer
                    ' Writing the name back gives Text1 and Text2 the stored spelling. Because the
                    ' flag is cleared, a business row's BUSINESS reaches the layout switch in
                    ' TextChanged rather than completion.
                    Text1.Text = rdr.Item("FName")
                    Text2.Text = rdr.Item("Lname")
                    ' The check image is only turned on here, never off, so a false specialssent
                    ' leaves the box as it was.
                    If rdr.Item("specialssent") Then
                        ImgChk1.Visible = True
                        ImgUnChk1.Visible = False
                    End If
                    If Trim(rdr.Item("Address")) <> "none" Then
                        Text9.Text = rdr.Item("Address")
                    End If
                    If Trim(rdr.Item("city")) <> "none" Then
                        Text8.Text = rdr.Item("city")
                    End If
                    If Trim(rdr.Item("State")) <> "none" Then
                        Text13.Text = rdr.Item("State")
                    End If
                    If Trim(rdr.Item("Zip")) <> "none" Then
                        Text14.Text = rdr.Item("Zip")
                    End If
                    If Trim(rdr.Item("Country")) <> "none" Then
                        Text15.Text = rdr.Item("Country")
                    End If
                    If Trim(rdr.Item("home")) <> "none" Then
                        Text3.Text = rdr.Item("home")
                    End If
                    If Trim(rdr.Item("Cell")) <> "none" Then
                        Text5.Text = rdr.Item("Cell")
                    End If
                    If Trim(rdr.Item("work")) <> "none" Then
                        Text7.Text = rdr.Item("work")
                    End If
                    If Trim(rdr.Item("Carrier")) <> "none" Then
                        ComboBox1.Text = rdr.Item("Carrier")
                    End If
                    ' Clearing first means the list holds only this record's addresses.
                    ' addressStart is not reset, which holds only because a single row is ever read.
                    Combo1.Items.Clear()
                    If Trim(rdr.Item("Email")) <> "none" Then
                        For i = 1 To Len(Trim(rdr.Item("Email")))
                            If Mid(Trim(rdr.Item("Email")), i, 1) = ";" Then
                                Combo1.Items.Add(Mid(Trim(rdr.Item("Email")), addressStart, i - addressStart))
                                addressStart = i + 1
                            End If
                        Next i
                        Combo1.Text = VB6.GetItemString(Combo1, 0)
                    End If
                    If Trim(rdr.Item("birthdate")) <> "none" Then
                        Text16.Text = rdr.Item("birthdate")
                    End If
                    ' Unlike the filtered branch, a Picture of none leaves Text17 unchanged.
                    If Trim(rdr.Item("Picture")) <> "none" Then
                        Text17.Text = rdr.Item("Picture")
                    End If
                    If Trim(rdr.Item("Comments")) <> "none" Then
                        Text6.Text = rdr.Item("Comments")
                    End If
                    If Trim(rdr.Item("comment2")) <> "none" Then
                        Text10.Text = rdr.Item("comment2")
                    End If
                    If Trim(rdr.Item("comment3")) <> "none" Then
                        Text11.Text = rdr.Item("comment3")
                    End If
                    existingCustomer = True
                    'existing customer is found
                End If
                ' Reading stops once a row has been loaded. Without a middle initial that is the
                ' first row; otherwise later rows are tried until one's mi matches the filter.
                If existingCustomer Then Exit Do

            Loop
            Finally
            LoadingCustomer = False
            Combo1.EndUpdate()
            rdr.Close()
            cn1.Close()
            End Try
        End If
        ' A loaded record hides Button19 and shows Button18 and Button17. Showing Button18 also
        ' blocks the lookup on later leaves.
        If existingCustomer = True Then
            Button19.Visible = False
            Button18.Visible = True
            Button17.Visible = True
        End If
        ' Restores completion, which was cleared at the start of this handler, but only when the
        ' user setting allows it.
        If autocompletesetting = True Then
            autocomplete = True
        End If
    End Sub
End Class
