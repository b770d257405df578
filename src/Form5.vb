Option Strict Off
Option Explicit On

Imports System.Data.SQLite
Imports VB6 = Microsoft.VisualBasic.Compatibility.VB6

Partial Friend Class Form5
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Looks up and commits a customer's details on a sale screen. When focus leaves the e-mail
    ''' combo, Combo1_Leave queries the Customer table for rows whose Email column contains the
    ''' typed text. On a match it copies the stored fields into the boxes, splits the stored
    ''' semicolon-terminated address list into Combo1's items and swaps the visible buttons.
    ''' Button17_Click then reads the boxes back into shared variables, writing "none" for blanks,
    ''' which is the same marker the lookup skips. It then disposes the form and calls FinishSale.
    ''' </summary>
    Friend WithEvents BindingSource1 As System.Windows.Forms.BindingSource
    Friend WithEvents Button19 As System.Windows.Forms.Button
    Friend WithEvents Button18 As System.Windows.Forms.Button
    Friend WithEvents Button17 As System.Windows.Forms.Button
    Friend WithEvents Button9 As System.Windows.Forms.Button
    Friend WithEvents Button6 As System.Windows.Forms.Button
    Friend WithEvents Button2 As System.Windows.Forms.Button
    Friend WithEvents Button1 As System.Windows.Forms.Button
    Public WithEvents Frame7 As System.Windows.Forms.GroupBox
    Friend WithEvents LinkLabel2 As System.Windows.Forms.LinkLabel
    Public WithEvents ComboBox1 As System.Windows.Forms.ComboBox
    Friend WithEvents LinkLabel1 As System.Windows.Forms.LinkLabel
    Public WithEvents Label22 As System.Windows.Forms.Label

    ''' <summary>
    ''' Button17 is made visible when Combo1_Leave finds a record, so this commit normally follows a
    ''' successful lookup.
    ''' </summary>
    Private Sub Button17_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Button17.Click
        ' Moving the button down one pixel, pausing and moving it back gives a pressed look before
        ' the values are read.
        Button17.Top = Button17.Top + 1
        Pause(0.04)
        Button17.Top = Button17.Top - 1
        ' First and last names are stored trimmed even when empty; only the fields below get the
        ' "none" placeholder.
        FName = Trim(Text1.Text)
        Lname = Trim(Text2.Text)
        ' Each test is on the untrimmed text, so a box holding only spaces is stored as an empty
        ' string rather than "none".
        If Text9.Text <> "" Then
            Address = Trim(Text9.Text)
        Else
            Address = "none"
        End If
        If Text8.Text <> "" Then
            city = Trim(Text8.Text)
        Else
            city = "none"
        End If
        If Text13.Text <> "" Then
            State = Trim(Text13.Text)
        Else
            State = "none"
        End If
        If Text14.Text <> "" Then
            Zip = Trim(Text14.Text)
        Else
            Zip = "none"
        End If
        If Text15.Text <> "" Then
            Country = Trim(Text15.Text)
        Else
            Country = "none"
        End If
        If Text3.Text <> "" Then
            home = Trim(Text3.Text)
        Else
            home = "none"
        End If
        If Text5.Text <> "" Then
            Cell = Trim(Text5.Text)
        Else
            Cell = "none"
        End If
        If Text7.Text <> "" Then
            Work = Trim(Text7.Text)
        Else
            Work = "none"
        End If
        ' customerid is copied untrimmed from Text4, which the lookup fills from the record's
        ' customerid column.
        customerid = Text4.Text
        ' The shared variables are already assigned at this point, so FinishSale runs after the
        ' form is disposed with the values copied above.
        Dispose()
        FinishSale()
    End Sub

    ''' <summary>
    ''' Runs the lookup when focus leaves the e-mail combo and fills the form from the first stored
    ''' row whose address list holds the typed address.
    ''' </summary>
    Private Sub Combo1_Leave(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Combo1.Leave
        ' AutoComplete stays off during the lookup and is switched back on at the end only when
        ' AutoCompleteSetting is true.
        AutoComplete = False
        Dim i As Short
        Dim k As Short
        Dim Found As Boolean
        Dim j As Short
        ' k is the 1-based start of the next address while splitting the Email column, and it
        ' advances past each semicolon.
        k = 1
        ' The lookup runs only for non-blank text other than "none", and only while Button18 is
        ' hidden, so leaving the box again after a match does nothing.
        If Trim(Combo1.Text) <> "" And Trim(Combo1.Text) <> "none" And Button18.Visible = False Then
            OpenCustomer()
            Dim connection As New SQLiteConnection(SQLConnectionString)
            Dim reader As SQLiteDataReader
            Dim command As New SQLiteCommand("SELECT * FROM Customer WHERE Email LIKE @Combo1 ORDER BY Email", connection)
            ' The % on both sides makes this a substring match, and the parameter keeps the typed
            ' text out of the SQL string; % or _ typed by the user still act as wildcards.
            command.Parameters.AddWithValue("@Combo1", "%" & Combo1.Text & "%")
            connection.Open()
            reader = command.ExecuteReader()
            Combo1.BeginUpdate()
            Try
            LoadingCustomer = True
            While reader.Read()
                k = 1
                If Len(Trim(Combo1.Text)) + 1 = Len(Trim(reader("Email"))) Then
                    If Trim(UCase(Combo1.Text)) & ";" = Trim(UCase(reader("Email"))) Then

                        ' A first name of "BUSINESS" selects the second option, and the first
                        ' option otherwise. Each handler is invoked only when its unselected image
                        ' shows, so an option that is already chosen is not clicked again.
                        If reader("FName") = "BUSINESS" Then
                            If ImgUnOpt2.Visible = True Then
                                ImgUnOpt2_Click(ImgUnOpt2, New System.EventArgs())
                            End If
                        Else
                            If ImgUnOpt1.Visible = True Then
                                ImgUnOpt1_Click(ImgUnOpt1, New System.EventArgs())
                            End If
                        End If

                        ' The "none" test on mi ignores case, but the tests on the columns below
                        ' need exactly lowercase "none".
                        If Trim(UCase(reader("mi"))) <> "NONE" Then
                            Text12.Text = Trim(reader("mi"))
                        Else
                            Text12.Text = ""
                        End If
                        Text4.Text = reader("customerid")
                        Text1.Text = reader("FName")
                        Text2.Text = reader("Lname")
                        ' A true specialssent only switches to the checked image; a false value
                        ' leaves the images as they were.
                        If reader("specialssent") Then
                            ImgChk1.Visible = True
                            ImgUnChk1.Visible = False
                        End If
                        ' Columns holding "none" leave their box untouched, so anything typed
                        ' before the lookup stays in those fields.
                        If Trim(reader("Address")) <> "none" Then Text9.Text = reader("Address")
                        If Trim(reader("city")) <> "none" Then Text8.Text = reader("city")
                        If Trim(reader("State")) <> "none" Then Text13.Text = reader("State")
                        If Trim(reader("Zip")) <> "none" Then Text14.Text = reader("Zip")
                        If Trim(reader("Country")) <> "none" Then Text15.Text = reader("Country")
                        If Trim(reader("home")) <> "none" Then Text3.Text = reader("home")
                        If Trim(reader("Cell")) <> "none" Then Text5.Text = reader("Cell")
                        If Trim(reader("work")) <> "none" Then Text7.Text = reader("work")
                        If Trim(reader("Carrier")) <> "none" Then ComboBox1.Text = reader("Carrier")
                        If Trim(reader("birthdate")) <> "none" Then Text16.Text = reader("birthdate")
                        If Trim(reader("Picture")) <> "none" Then Text17.Text = reader("Picture")
                        If Trim(reader("Comments")) <> "none" Then Text6.Text = reader("Comments")
                        If Trim(reader("comment2")) <> "none" Then Text10.Text = reader("comment2")
                        If Trim(reader("comment3")) <> "none" Then Text11.Text = reader("comment3")
                        Combo1.Items.Clear()
                        If Trim(reader("Email")) <> "none" Then
                            For i = 1 To Len(Trim(reader("Email")))
                                If Mid(Trim(reader("Email")), i, 1) = ";" Then
                                    Combo1.Items.Add(Mid(Trim(reader("Email")), k, i - k))
                                    k = i + 1
                                End If
                            Next i
                            ' Index 0 exists only if the column has at least one semicolon.
                            Combo1.Text = VB6.GetItemString(Combo1, 0)
                        End If
                        Found = True
                        ' Stops at the first match; no later row is read.
                        Exit While
                    End If
                End If
                If Len(Trim(Combo1.Text)) + 1 < Len(Trim(reader("Email"))) Then
                    For j = 1 To Len(Trim(reader("Email"))) - Len(Trim(Combo1.Text)) + 1
                        If Trim(UCase(Combo1.Text)) & ";" = Trim(UCase(Mid(reader("Email"), j, Len(Trim(Combo1.Text)) + 1))) AndAlso (j = 1 OrElse Trim(Mid(reader("Email"), j - 1, 1)) = "" OrElse Mid(reader("Email"), j - 1, 1) = ";") Then

                            If reader("FName") = "BUSINESS" Then
                                If ImgUnOpt2.Visible = True Then
                                    ImgUnOpt2_Click(ImgUnOpt2, New System.EventArgs())
                                End If
                            Else
                                If ImgUnOpt1.Visible = True Then
                                    ImgUnOpt1_Click(ImgUnOpt1, New System.EventArgs())
                                End If
                            End If

                            If Trim(UCase(reader("mi"))) <> "NONE" Then
                                Text12.Text = Trim(reader("mi"))
                            Else
                                Text12.Text = ""
                            End If
                            Text4.Text = reader("customerid")
                            Text1.Text = reader("FName")
                            Text2.Text = reader("Lname")
                            If reader("specialssent") Then
                                ImgChk1.Visible = True
                                ImgUnChk1.Visible = False
                            End If
                            If Trim(reader("Address")) <> "none" Then Text9.Text = reader("Address")
                            If Trim(reader("city")) <> "none" Then Text8.Text = reader("city")
                            If Trim(reader("State")) <> "none" Then Text13.Text = reader("State")
                            If Trim(reader("Zip")) <> "none" Then Text14.Text = reader("Zip")
                            If Trim(reader("Country")) <> "none" Then Text15.Text = reader("Country")
                            If Trim(reader("home")) <> "none" Then Text3.Text = reader("home")
                            If Trim(reader("Cell")) <> "none" Then Text5.Text = reader("Cell")
                            If Trim(reader("work")) <> "none" Then Text7.Text = reader("work")
                            If Trim(reader("Carrier")) <> "none" Then ComboBox1.Text = reader("Carrier")
                            If Trim(reader("birthdate")) <> "none" Then Text16.Text = reader("birthdate")
                            If Trim(reader("Picture")) <> "none" Then Text17.Text = reader("Picture")
                            If Trim(reader("Comments")) <> "none" Then Text6.Text = reader("Comments")
                            If Trim(reader("comment2")) <> "none" Then Text10.Text = reader("comment2")
                            If Trim(reader("comment3")) <> "none" Then Text11.Text = reader("comment3")
                            Combo1.Items.Clear()
                            If Trim(reader("Email")) <> "none" Then
                                For i = 1 To Len(Trim(reader("Email")))
                                    If Mid(Trim(reader("Email")), i, 1) = ";" Then
                                        Combo1.Items.Add(Mid(Trim(reader("Email")), k, i - k))
                                        k = i + 1
                                    End If
                                Next i
                                Combo1.Text = VB6.GetItemString(Combo1, 0)
                            End If
                            Found = True
                            ' Stops at the first match; no later row is read.
                            Exit While
                        End If
                    Next j
                End If
            End While
            Finally
            LoadingCustomer = False
            ' Repainting of the combo was suspended by BeginUpdate during the refill and resumes
            ' here.
            Combo1.EndUpdate()
            'Cleanup
            reader.Close()
            connection.Close()
            End Try
        End If
        ' After a match Button19 is hidden and Button18 and Button17 are shown. This exposes the
        ' commit button and, through the Button18 check, blocks further lookups.
        If Found Then
            Button19.Visible = False
            Button18.Visible = True
            Button17.Visible = True
        End If

        If AutoCompleteSetting Then
            AutoComplete = True
        End If

    End Sub

End Class
