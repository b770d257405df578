Imports System.Data.SQLite
Imports VB6 = Microsoft.VisualBasic.Compatibility.VB6
Partial Class Form21
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Merges two profiles: it loads the newer record into the form, folds its data into the older
    ''' record and updates that row, deletes the newer row, then points related rows at the older
    ''' id. It only does this after a yes and two non-blank numeric ids.
    ''' </summary>
    Private Sub Button2_Click(sender As System.Object, e As System.EventArgs) Handles Button2.Click
        ' Moves the button down one pixel and back around Pause(0.04) to show it being pressed.
        Button2.Top = Button2.Top + 1
        Pause(0.04)
        Button2.Top = Button2.Top - 1
        ' The first prompt fills customerid2 with the older id, and the second fills customerid1
        ' with the newer id, so the numbers run opposite to the prompt order.
        Dim customerid1 As String, customerid2 As String, emailStart As Integer
        Dim msg1 As String = "Are you sure you wish to merge two customer profiles into one?"
        Dim msg2 As String = "Yes"
        Dim msg3 As String = "No"
        Dim ignore1 As Boolean = False
        ' msgboxYN returns a string, and only the exact value "vbYes" goes on. Any other answer
        ' leaves the handler without changing anything.
        If msgboxYN(msg1, msg2, msg3, ignore1) = "vbYes" Then
            msg1 = "Enter the CustomerID of the first(older) customer profile or the lower CustomerID number:"
            msg2 = ""
            customerid2 = inputbox1(msg1, msg2)
            msg2 = "Enter the CustomerID of the second(newer) customer profile or the higher CustomerID number:"
            msg1 = ""
            customerid1 = inputbox1(msg2, msg1)
            ' Both ids must be non-blank, numeric and different after trimming, or nothing is read or
            ' written. Because And does not short-circuit, every test is evaluated.
            If Len(Trim(customerid2)) > 0 And IsNumeric(Trim(customerid2)) And Len(Trim(customerid1)) > 0 And IsNumeric(Trim(customerid1)) And Trim(customerid1) <> Trim(customerid2) Then
                ' Auto-complete is switched off for the first box filled below (each box's
                ' TextChanged switches it back on when AutoCompleteSetting is True).
                AutoComplete = False
                emailStart = 1
                Dim merged As Boolean = False
                ' SQLConnectionString, SqlCommandString and TableString are read right after
                ' OpenCustomer(), so it must run before the connection and query are built.
                OpenCustomer()
                Using mydetailconnection As New SQLiteConnection(SQLConnectionString)
                Dim mydetailcommand As New SQLiteCommand(SqlCommandString, mydetailconnection)
                mydetailconnection.Open()
                Dim reader As SQLiteDataReader = mydetailcommand.ExecuteReader()
                Dim source As New DataTable(TableString)
                source.Load(reader)
                BindingSource1.DataSource = source
                ' rowv is only declared here. Both loops below reassign it as their loop variable.
                Dim rowv As DataRowView = CType(BindingSource1.Current, DataRowView)
                Combo1.BeginUpdate()
                ' Walks every row until the newer id matches, and Exit For stops at the first
                ' match. If no row matches, the form keeps whatever its controls already held.
                For Each rowv In BindingSource1
                    If Trim(customerid1) = Trim(rowv.Row("customerid")) Then
                        Text4.Text = rowv.Row("customerid")
                        Text1.Text = rowv.Row("FName")
                        Text2.Text = rowv.Row("Lname")
                        If rowv.Row("specialssent") Then
                            ImgChk1.Visible = True
                            ImgUnChk1.Visible = False
                        End If
                        ' The table uses the text "none" for an empty column, so those values are
                        ' never copied into the boxes.
                        If Trim(rowv.Row("Address")) <> "none" Then Text9.Text = rowv.Row("Address") Else Text9.Text = ""
                        If Trim(rowv.Row("City")) <> "none" Then Text8.Text = rowv.Row("City") Else Text8.Text = ""
                        If Trim(rowv.Row("State")) <> "none" Then Text13.Text = rowv.Row("State") Else Text13.Text = ""
                        If Trim(rowv.Row("Zip")) <> "none" Then Text14.Text = rowv.Row("Zip") Else Text14.Text = ""
                        If Trim(rowv.Row("Country")) <> "none" Then Text15.Text = rowv.Row("Country") Else Text15.Text = ""
                        If Trim(rowv.Row("home")) <> "none" Then Text3.Text = rowv.Row("home") Else Text3.Text = ""
                        If Trim(rowv.Row("Cell")) <> "none" Then Text5.Text = rowv.Row("Cell") Else Text5.Text = ""
                        If Trim(rowv.Row("work")) <> "none" Then Text7.Text = rowv.Row("work") Else Text7.Text = ""
                        ' The combo is cleared only here, so the older profile's e-mails added
                        ' later are appended after the newer ones.
                        Combo1.Items.Clear()
                        If Trim(rowv.Row("Email")) <> "none" Then
                            For z = 1 To Len(Trim(rowv.Row("Email")))
                                If Mid(Trim(rowv.Row("Email")), z, 1) = ";" Then
                                    Combo1.Items.Add(Mid(Trim(rowv.Row("Email")), emailStart, z - emailStart))
                                    emailStart = z + 1
                                End If
                            Next z
                            Combo1.Text = VB6.GetItemString(Combo1, 0)
                        End If
                        If Trim(rowv.Row("birthdate")) <> "none" Then Text16.Text = rowv.Row("birthdate")
                        If Trim(rowv.Row("Picture")) <> "none" Then Text17.Text = rowv.Row("Picture")
                        If Trim(rowv.Row("Comments")) <> "none" Then Text6.Text = rowv.Row("Comments") Else Text6.Text = ""
                        If Trim(rowv.Row("Comment2")) <> "none" Then Text10.Text = rowv.Row("Comment2") Else Text10.Text = ""
                        If Trim(rowv.Row("Comment3")) <> "none" Then Text11.Text = rowv.Row("Comment3") Else Text11.Text = ""
                        Button18.Visible = False
                        Button19.Visible = True
                        Button21.Visible = True
                        Button17.Visible = True
                        Exit For
                    End If
                Next
                ' emailStart was advanced past the newer Email string, so it must go back to 1
                ' before the older string is scanned from its start.
                emailStart = 1
                ' Second pass: finds the older row, builds its merged values from that row and
                ' from the newer profile now in the form, and writes them with one UPDATE. It walks
                ' the table read above: the boxes' autocomplete, back on after the first box the
                ' first pass fills, binds BindingSource1 to its own narrower lookups.
                For Each rowv In source.DefaultView
                    If Trim(customerid2) = Trim(rowv.Row("customerid")) Then
                        ' Each merged value starts as "none", the same empty marker the table
                        ' uses, so an unset field is written back as "none".
                        Dim HomePhone As String = "none"
                        Dim CellPhone As String = "none"
                        Dim WorkPhone As String = "none"
                        Dim emails As String = "none"
                        Dim comments As String = "none"
                        Dim n2 As String = "none"
                        Dim n3 As String = "none"
                        If Trim(rowv.Row("Email")) <> "none" Then
                            For z = 1 To Len(Trim(rowv.Row("Email")))
                                If Mid(Trim(rowv.Row("Email")), z, 1) = ";" Then
                                    Combo1.Items.Add(Mid(Trim(rowv.Row("Email")), emailStart, z - emailStart))
                                    emailStart = z + 1
                                End If
                            Next z
                            Combo1.Text = VB6.GetItemString(Combo1, 0)
                        End If
                        If Combo1.Items.Count > 0 Then
                            emails = Trim(VB6.GetItemString(Combo1, 0)) & ";"
                            For i = 1 To Combo1.Items.Count - 1
                                emails = emails & Trim(VB6.GetItemString(Combo1, i)) & ";"
                            Next i
                        End If
                        ' The newer note goes after the older note on a new line. When the form's
                        ' note is blank, the older note is kept exactly as stored.
                        If Trim(Text6.Text) <> "" Then
                            If Trim(rowv.Row("Comments")) <> "none" Then
                                comments = rowv.Row("Comments") & vbCrLf & Text6.Text
                            Else
                                comments = Text6.Text
                            End If
                        Else
                            comments = rowv.Row("Comments")
                        End If
                        If Trim(Text10.Text) <> "" Then
                            If Trim(rowv.Row("Comment2")) <> "none" Then
                                n2 = rowv.Row("Comment2") & vbCrLf & Text10.Text
                            Else
                                n2 = Text10.Text
                            End If
                        Else
                            n2 = rowv.Row("Comment2")
                        End If
                        If Trim(Text11.Text) <> "" Then
                            If Trim(rowv.Row("Comment3")) <> "none" Then
                                n3 = rowv.Row("Comment3") & vbCrLf & Text11.Text
                            Else
                                n3 = Text11.Text
                            End If
                        Else
                            n3 = rowv.Row("Comment3")
                        End If
                        ' A non-blank newer phone replaces the older one, and the older number is
                        ' moved to the top of Comment2 so it is kept. For example, newer home
                        ' 555-1 and older home 555-2 give home = 555-1, and Comment2 starts with
                        ' 555-2.
                        If Trim(Text3.Text) <> "" Then
                            HomePhone = Text3.Text
                            If Trim(rowv.Row("home")) <> "none" Then
                                If n2 <> "none" Then
                                    n2 = rowv.Row("home") & vbCrLf & n2
                                Else
                                    n2 = rowv.Row("home")
                                End If
                            End If
                        Else
                            HomePhone = Trim(rowv.Row("home"))
                        End If
                        ' Because home, cell and work each insert above what is already there, a
                        ' displaced work number ends up above cell, which ends up above home.
                        If Trim(Text5.Text) <> "" Then
                            CellPhone = Text5.Text
                            If Trim(rowv.Row("Cell")) <> "none" Then
                                If n2 <> "none" Then
                                    n2 = rowv.Row("cell") & vbCrLf & n2
                                Else
                                    n2 = rowv.Row("cell")
                                End If
                            End If
                        Else
                            CellPhone = Trim(rowv.Row("Cell"))
                        End If
                        If Trim(Text7.Text) <> "" Then
                            WorkPhone = Text7.Text
                            If Trim(rowv.Row("work")) <> "none" Then
                                If n2 <> "none" Then
                                    n2 = rowv.Row("work") & vbCrLf & n2
                                Else
                                    n2 = rowv.Row("work")
                                End If
                            End If
                        Else
                            WorkPhone = Trim(rowv.Row("work"))
                        End If
                        ' All four boxes must be non-blank and not "none". The address goes into Comment3 as
                        ' "Address,City", a line break, then "State,Zip".
                        If Trim(Text9.Text) <> "none" And Trim(Text8.Text) <> "none" And Trim(Text13.Text) <> "none" And Trim(Text14.Text) <> "none" And Trim(Text9.Text) <> "" And Trim(Text8.Text) <> "" And Trim(Text13.Text) <> "" And Trim(Text14.Text) <> "" Then
                            If n3 <> "none" Then
                                n3 = Text9.Text & "," & Text8.Text & vbCrLf & Text13.Text & "," & Text14.Text & vbCrLf & n3
                            Else
                                n3 = Text9.Text & "," & Text8.Text & vbCrLf & Text13.Text & "," & Text14.Text
                            End If
                        End If
                        ' The newer profile's "FName LName" goes on the first line of Comment3,
                        ' above the address added just before.
                        If Trim(Text1.Text) <> "none" And Len(Trim(Text1.Text)) > 0 Then
                            If n3 <> "none" Then
                                n3 = Text1.Text & " " & Text2.Text & vbCrLf & n3
                            Else
                                n3 = Text1.Text & " " & Text2.Text
                            End If
                        End If
                        ' Values are bound as parameters. The table name comes from TableString,
                        ' which is set by OpenCustomer().
                        Dim mydetailcommand3 As New SQLiteCommand("UPDATE " & TableString & " SET home = @home, cell = @cell, [Work] = @work, email = @email, Comments = @Comments, comment2 = @comment2, comment3 = @comment3 WHERE customerid = @customerid", mydetailconnection)
                        mydetailcommand3.Parameters.AddWithValue("@home", HomePhone)
                        mydetailcommand3.Parameters.AddWithValue("@cell", CellPhone)
                        mydetailcommand3.Parameters.AddWithValue("@work", WorkPhone)
                        mydetailcommand3.Parameters.AddWithValue("@email", emails)
                        mydetailcommand3.Parameters.AddWithValue("@Comments", comments)
                        mydetailcommand3.Parameters.AddWithValue("@comment2", n2)
                        mydetailcommand3.Parameters.AddWithValue("@comment3", n3)
                        ' Only the older row, whose id came from the first prompt, gets the merged
                        ' values.
                        mydetailcommand3.Parameters.AddWithValue("@customerid", Trim(customerid2))
                        mydetailcommand3.ExecuteNonQuery()
                        merged = True
                        Button18.Visible = False
                        Button19.Visible = True
                        Button21.Visible = True
                        Button17.Visible = True
                        Exit For
                    End If
                Next
                Combo1.EndUpdate()
                ' Runs the Button20 handler directly, before the delete, while the form still
                ' shows the newer profile.
                Button20_Click(Button20, New System.EventArgs())
                ' Deletes the newer row by its trimmed id, on the same connection the reader used.
                ' The reader was already fully loaded into the DataTable.
                If merged Then
                Dim mydetailcommand2 As New SQLiteCommand("DELETE FROM " & TableString & " WHERE customerid = @customerid", mydetailconnection)
                mydetailcommand2.Parameters.AddWithValue("@customerid", Trim(customerid1))
                mydetailcommand2.ExecuteNonQuery()
                End If
                reader.Close()
                mydetailconnection.Close()
                End Using
                If merged Then
                ' OpenCross() runs before the second connection so that SQLConnectionString,
                ' SqlCommandString and TableString are read after it sets them.
                OpenCross()
                Dim mydetailconnection2 As New SQLiteConnection(SQLConnectionString)
                Dim mydetailcommand5 As New SQLiteCommand(SqlCommandString, mydetailconnection2)
                mydetailconnection2.Open()
                ' Moves every row in that table from the newer id to the older id, so records that
                ' belonged to the deleted profile now follow the kept one.
                Dim mydetailcommand4 As New SQLiteCommand("UPDATE " & TableString & " SET customerid = @customerid WHERE customerid = @customerid2", mydetailconnection2)
                mydetailcommand4.Parameters.AddWithValue("@customerid", customerid2)
                mydetailcommand4.Parameters.AddWithValue("@customerid2", Trim(customerid1))
                mydetailcommand4.ExecuteNonQuery()
                mydetailconnection2.Close()
                End If
                If AutoCompleteSetting = True Then AutoComplete = True
            End If
        End If
    End Sub

    ''' <summary>
    ''' Plays the same one-pixel press effect, then closes this form and brings Form1 to the front.
    ''' </summary>
    Private Sub Button3_Click(sender As System.Object, e As System.EventArgs) Handles Button3.Click
        Button3.Top = Button3.Top + 1
        Pause(0.04)
        Button3.Top = Button3.Top - 1
        Me.Close()
        Form1.Show()
        Form1.Activate()
    End Sub
    ''' <summary>
    ''' Process.Start with a web address opens it through the shell, which is normally the default
    ''' browser.
    ''' </summary>
    Private Sub LinkLabel1_LinkClicked_1(sender As System.Object, e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles LinkLabel1.LinkClicked
        System.Diagnostics.Process.Start("http://freecarrierlookup.com")
    End Sub


    ''' <summary>
    ''' Shows a fixed information box titled "Help" that explains why SMS needs the customer's
    ''' carrier.
    ''' </summary>
    Private Sub LinkLabel2_LinkClicked(sender As System.Object, e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles LinkLabel2.LinkClicked
        MsgBox("We strive to provide free services in our software." & vbCrLf &
               "We worked hard on making SMS available FREE of charge to you." & vbCrLf &
               "The only way to send SMS messages for FREE, is with this info." & vbCrLf &
               "In order to avoid entering the customer's carrier, we'd have to" & vbCrLf &
               "integrate to an SMS service that charges you per SMS message." & vbCrLf &
               "Do not forget we provided a link to a FREE carrier lookup website.",
               MsgBoxStyle.Information, "Help")
    End Sub
End Class
