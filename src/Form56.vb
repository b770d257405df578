Imports System.Data.SQLite
Imports VB6 = Microsoft.VisualBasic.Compatibility.VB6

Partial Friend Class Form56
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Looks up a customer by e-mail address, fills this form from the matching Customer row, then
    ''' hands the customer id and home phone on to Form53. When focus leaves Combo1, Combo1_Leave
    ''' queries the database and picks the row whose semicolon-terminated Email list holds the typed
    ''' address. It switches to person or business layout through the ImgUnOpt1 and ImgUnOpt2
    ''' handlers, then copies each column that is not the sentinel "none" into the text boxes. Pairs
    ''' of picture boxes stand in for a checkbox and two option buttons, with one image of each pair
    ''' visible. Once a match shows Button18, later lookups are skipped while it stays visible.
    ''' </summary>
    Friend WithEvents BindingSource1 As System.Windows.Forms.BindingSource
    Friend WithEvents Button19 As System.Windows.Forms.Button
    Friend WithEvents Button18 As System.Windows.Forms.Button
    Friend WithEvents Button17 As System.Windows.Forms.Button
    Friend WithEvents Button6 As System.Windows.Forms.Button
    Friend WithEvents Button5 As System.Windows.Forms.Button
    ''' <summary>
    ''' Set to True by CheckIfExisting when a row with the same names exists; nothing here sets it
    ''' back to False.
    ''' </summary>
    Dim ExistingCustomer As Boolean
    ''' <summary>
    ''' Its value is copied into Form53.Label10 when Button17 moves on to that form.
    ''' </summary>
    Public DeliveryOrPickup As String
    Public WithEvents Text6 As System.Windows.Forms.TextBox
    ''' <summary>
    ''' Holds the customerid of the matched row; Button17_Click copies it into customerid.
    ''' </summary>
    Public WithEvents Text4 As System.Windows.Forms.TextBox
    Public WithEvents Text9 As System.Windows.Forms.TextBox
    Public WithEvents Text10 As System.Windows.Forms.TextBox
    Public WithEvents Text11 As System.Windows.Forms.TextBox
    ''' <summary>
    ''' Holds the typed e-mail address, and after a match it lists every address split out of that
    ''' customer's Email column.
    ''' </summary>
    Public WithEvents Combo1 As System.Windows.Forms.ComboBox
    ''' <summary>
    ''' Holds the home phone; Button17_Click passes it on trimmed as tn.
    ''' </summary>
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
    ''' <summary>
    ''' Holds the first name, or the marker "BUSINESS" while the business layout is chosen.
    ''' </summary>
    Public WithEvents Text1 As System.Windows.Forms.TextBox
    ''' <summary>
    ''' Holds the middle initial; only its first character is used when searching by name.
    ''' </summary>
    Public WithEvents Text12 As System.Windows.Forms.TextBox
    Public WithEvents ImgOpt2 As System.Windows.Forms.PictureBox
    Public WithEvents ImgOpt1 As System.Windows.Forms.PictureBox
    Public WithEvents Label18 As System.Windows.Forms.Label
    Public WithEvents Label2 As System.Windows.Forms.Label
    Public WithEvents Label1 As System.Windows.Forms.Label
    Public WithEvents Label14 As System.Windows.Forms.Label
    Public WithEvents Label10 As System.Windows.Forms.Label
    Public WithEvents ImgChk1 As System.Windows.Forms.PictureBox
    Public WithEvents ImgUnChk1 As System.Windows.Forms.PictureBox
    Public WithEvents ImgUnOpt1 As System.Windows.Forms.PictureBox
    Public WithEvents ImgUnOpt2 As System.Windows.Forms.PictureBox

    ''' <summary>
    ''' Counts rows whose last name, middle initial and first name match the typed ones, ignoring
    ''' case, and flags a duplicate customer.
    ''' </summary>
    Private Sub CheckIfExisting()

        ' Both first and last name must be non-blank, otherwise no query runs and ExistingCustomer
        ' keeps its value.
        If Trim(Text1.Text) <> "" And Trim(Text2.Text) <> "" Then

            Dim temp_mi As String
            ' A blank initial is searched as "none", the same sentinel Combo1_Leave treats as an
            ' empty column, so "Ann Lee" with no initial matches a row whose mi is "none".
            If Trim(Text12.Text) <> "" Then
                temp_mi = Trim(Microsoft.VisualBasic.Left(Text12.Text, 1))
            Else
                temp_mi = "none"
            End If

            ' OpenCustomer is called before each connection is built, here and in Combo1_Leave.
            OpenCustomer()
            Dim SQLConnection As New SQLiteConnection(SQLConnectionString)
            ' The table name is joined into the SQL text from TableString, while the three values
            ' go in as parameters; both sides are upper-cased by the database, so "lee" matches "Lee".
            Dim SQLQuery As New SQLiteCommand("SELECT COUNT(*) FROM " & TableString & " WHERE upper(Lname) = upper(@Lname) And upper(mi)= upper(@mi) And upper(FName)= upper(@FName)", SQLConnection)
            SQLQuery.Parameters.AddWithValue("@Lname", Trim(Text2.Text))
            SQLQuery.Parameters.AddWithValue("@mi", Trim(temp_mi))
            SQLQuery.Parameters.AddWithValue("@FName", Trim(Text1.Text))
            SQLConnection.Open()
            Dim count As Integer = SQLQuery.ExecuteScalar()
            ' A count of zero leaves ExistingCustomer unchanged rather than clearing it.
            If count > 0 Then
                ExistingCustomer = True
            End If
            SQLConnection.Close()

        End If

    End Sub
    ''' <summary>
    ''' ImgChk1 and ImgUnChk1 act as one checkbox: ImgChk1 visible means checked, and a click swaps
    ''' which image shows.
    ''' </summary>
    Private Sub ImgChk1_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles ImgChk1.Click




        ImgChk1.Visible = False
        ImgUnChk1.Visible = True
    End Sub


    Private Sub Button17_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button17.Click


        Dim tempform As Form53
        ' Moves the button down one pixel and back after Pause, so it looks pressed.
        Button17.Top = Button17.Top + 1
        Pause(0.04)
        Button17.Top = Button17.Top - 1


        ' customerid and tn must be set before Form53 is shown, since it is opened straight after.
        customerid = Text4.Text
        tempform = Form53
        tn = Trim(Text3.Text)
        tempform.Show()
        tempform.Activate()
        ' Label10 is set after Show and Activate, so Form53 receives DeliveryOrPickup once it is
        ' already visible.
        tempform.Label10.Text = DeliveryOrPickup
        Form55.Close()
        Me.Close()
    End Sub

    ''' <summary>
    ''' When focus leaves Combo1, finds the Customer row whose Email list contains the typed address
    ''' and fills the form from it.
    ''' </summary>
    Private Sub Combo1_Leave(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Combo1.Leave
        ' AutoComplete is cleared for the lookup and set to True again at the end only when
        ' AutoCompleteSetting is true.
        AutoComplete = False
        Dim LetterPosition As Short
        ' StartPosition is declared once for the whole lookup and is reset for each row.
        Dim StartPosition As Short = 1

        ' Skips the lookup for blank text, the sentinel "none", or when Button18 is already
        ' showing after an earlier match.
        If (Trim(Combo1.Text) <> "") And (Trim(Combo1.Text) <> "none") And (Not (Button18.Visible)) Then
            OpenCustomer()
            Dim SQLConnection As New SQLiteConnection(SQLConnectionString)
            ' LIKE with % on both sides brings back every row whose Email contains the text
            ' anywhere; the loop below keeps only rows where it is followed by a semicolon.
            Dim SQLQuery As New SQLiteCommand("SELECT * FROM Customer WHERE Email LIKE @Combo1 ORDER BY Email", SQLConnection)
            SQLQuery.Parameters.AddWithValue("@Combo1", "%" & Combo1.Text & "%")
            SQLConnection.Open()

            Dim SQLResult As SQLiteDataReader = SQLQuery.ExecuteReader()
            Combo1.BeginUpdate()
            Try
            While SQLResult.Read()
                StartPosition = 1
                If Len(Trim(Combo1.Text)) + 1 = Len(Trim(SQLResult.Item("Email"))) Then
                    If Trim(UCase(Combo1.Text)) & ";" = Trim(UCase(SQLResult.Item("Email"))) Then
                        ' The layout handler runs before Text1 is filled, because ImgUnOpt1_Click
                        ' clears Text1 and ImgUnOpt2_Click sets it to "BUSINESS".
                        If SQLResult.Item("FName") = "BUSINESS" Then

                            If ImgUnOpt2.Visible = True Then
                                ImgUnOpt2_Click(ImgUnOpt2, New System.EventArgs())
                            End If
                        Else
                            If ImgUnOpt1.Visible = True Then
                                ImgUnOpt1_Click(ImgUnOpt1, New System.EventArgs())
                            End If
                        End If

                        If Trim(UCase(SQLResult.Item("mi"))) <> "NONE" Then
                            Text12.Text = Trim(SQLResult.Item("mi"))
                        Else
                            Text12.Text = ""
                        End If

                        Text4.Text = SQLResult.Item("customerid")
                        Text1.Text = SQLResult.Item("FName")
                        Text2.Text = SQLResult.Item("Lname")

                        ' A true specialssent shows the checked image, while a false one leaves
                        ' the checkbox as it was.
                        If SQLResult.Item("specialssent") Then
                            ImgChk1.Visible = True
                            ImgUnChk1.Visible = False
                        End If

                        ' Each column holding "none" is skipped, so the text box keeps whatever it
                        ' held before.
                        If Trim(SQLResult.Item("Address")) <> "none" Then
                            Text9.Text = SQLResult.Item("Address")
                        End If
                        If Trim(SQLResult.Item("city")) <> "none" Then
                            Text8.Text = SQLResult.Item("city")
                        End If
                        If Trim(SQLResult.Item("State")) <> "none" Then
                            Text13.Text = SQLResult.Item("State")
                        End If
                        If Trim(SQLResult.Item("Zip")) <> "none" Then
                            Text14.Text = SQLResult.Item("Zip")
                        End If
                        If Trim(SQLResult.Item("Country")) <> "none" Then
                            Text15.Text = SQLResult.Item("Country")
                        End If
                        If Trim(SQLResult.Item("home")) <> "none" Then
                            Text3.Text = SQLResult.Item("home")
                        End If
                        If Trim(SQLResult.Item("Cell")) <> "none" Then
                            Text5.Text = SQLResult.Item("Cell")
                        End If
                        If Trim(SQLResult.Item("work")) <> "none" Then
                            Text7.Text = SQLResult.Item("work")
                        End If
                        If Trim(SQLResult.Item("birthdate")) <> "none" Then
                            Text16.Text = SQLResult.Item("birthdate")
                        End If
                        If Trim(SQLResult.Item("Picture")) <> "none" Then
                            Text17.Text = SQLResult.Item("Picture")
                        End If
                        If Trim(SQLResult.Item("Comments")) <> "none" Then
                            Text6.Text = SQLResult.Item("Comments")
                        End If
                        If Trim(SQLResult.Item("comment2")) <> "none" Then
                            Text10.Text = SQLResult.Item("comment2")
                        End If
                        If Trim(SQLResult.Item("comment3")) <> "none" Then
                            Text11.Text = SQLResult.Item("comment3")
                        End If

                        Combo1.Items.Clear()
                        If Trim(SQLResult.Item("Email")) <> "none" Then
                            For LetterPosition = 1 To Len(Trim(SQLResult.Item("Email")))
                                If Mid(Trim(SQLResult.Item("Email")), LetterPosition, 1) = ";" Then
                                    Combo1.Items.Add(Mid(Trim(SQLResult.Item("Email")), StartPosition, LetterPosition - StartPosition))
                                    StartPosition = LetterPosition + 1
                                End If
                            Next

                            ' Shows the first address of the matched customer.
                            Combo1.Text = VB6.GetItemString(Combo1, 0)

                        End If

                        ' Hides Button19 and shows Button18 and Button17; Button18 being visible
                        ' stops this lookup from running again.
                        Button19.Visible = False
                        Button18.Visible = True
                        Button17.Visible = True
                        Exit While

                    End If
                End If
                ' Case for a row with several addresses: a window of the typed length plus one
                ' slides along Email looking for the text followed by ";".
                If Len(Trim(Combo1.Text)) + 1 < Len(Trim(SQLResult.Item("Email"))) Then
                    Dim CurrentPosition As Short
                    For CurrentPosition = 1 To Len(Trim(SQLResult.Item("Email"))) - Len(Trim(Combo1.Text)) + 1

                        ' This window is cut from the untrimmed Email, while the loop bound uses
                        ' the trimmed length.
                        If (CurrentPosition = 1 OrElse Mid(SQLResult.Item("Email"), CurrentPosition - 1, 1) = ";" OrElse Trim(Mid(SQLResult.Item("Email"), CurrentPosition - 1, 1)) = "") AndAlso Trim(UCase(Combo1.Text)) & ";" = Trim(UCase(Mid(SQLResult.Item("Email"), CurrentPosition, Len(Trim(Combo1.Text)) + 1))) Then
                            If SQLResult.Item("FName") = "BUSINESS" Then

                                If ImgUnOpt2.Visible = True Then
                                    ImgUnOpt2_Click(ImgUnOpt2, New System.EventArgs())
                                End If
                            Else
                                If ImgUnOpt1.Visible = True Then
                                    ImgUnOpt1_Click(ImgUnOpt1, New System.EventArgs())
                                End If
                            End If

                            If Trim(UCase(SQLResult.Item("mi"))) <> "NONE" Then
                                Text12.Text = Trim(SQLResult.Item("mi"))
                            Else
                                Text12.Text = ""
                            End If

                            Text4.Text = SQLResult.Item("customerid")
                            Text1.Text = SQLResult.Item("FName")
                            Text2.Text = SQLResult.Item("Lname")

                            If SQLResult.Item("specialssent") Then
                                ImgChk1.Visible = True
                                ImgUnChk1.Visible = False
                            End If

                            If Trim(SQLResult.Item("Address")) <> "none" Then
                                Text9.Text = SQLResult.Item("Address")
                            End If
                            If Trim(SQLResult.Item("city")) <> "none" Then
                                Text8.Text = SQLResult.Item("city")
                            End If
                            If Trim(SQLResult.Item("State")) <> "none" Then
                                Text13.Text = SQLResult.Item("State")
                            End If
                            If Trim(SQLResult.Item("Zip")) <> "none" Then
                                Text14.Text = SQLResult.Item("Zip")
                            End If
                            If Trim(SQLResult.Item("Country")) <> "none" Then
                                Text15.Text = SQLResult.Item("Country")
                            End If
                            If Trim(SQLResult.Item("home")) <> "none" Then
                                Text3.Text = SQLResult.Item("home")
                            End If
                            If Trim(SQLResult.Item("Cell")) <> "none" Then
                                Text5.Text = SQLResult.Item("Cell")
                            End If
                            If Trim(SQLResult.Item("work")) <> "none" Then
                                Text7.Text = SQLResult.Item("work")
                            End If
                            If Trim(SQLResult.Item("birthdate")) <> "none" Then
                                Text16.Text = SQLResult.Item("birthdate")
                            End If
                            If Trim(SQLResult.Item("Picture")) <> "none" Then
                                Text17.Text = SQLResult.Item("Picture")
                            End If
                            If Trim(SQLResult.Item("Comments")) <> "none" Then
                                Text6.Text = SQLResult.Item("Comments")
                            End If
                            If Trim(SQLResult.Item("comment2")) <> "none" Then
                                Text10.Text = SQLResult.Item("comment2")
                            End If
                            If Trim(SQLResult.Item("comment3")) <> "none" Then
                                Text11.Text = SQLResult.Item("comment3")
                            End If

                            Combo1.Items.Clear()
                            If Trim(SQLResult.Item("Email")) <> "none" Then
                                For LetterPosition = 1 To Len(Trim(SQLResult.Item("Email")))
                                    If Mid(Trim(SQLResult.Item("Email")), LetterPosition, 1) = ";" Then
                                        Combo1.Items.Add(Mid(Trim(SQLResult.Item("Email")), StartPosition, LetterPosition - StartPosition))
                                        StartPosition = LetterPosition + 1
                                    End If
                                Next

                                Combo1.Text = VB6.GetItemString(Combo1, 0)

                            End If

                            Button19.Visible = False
                            Button18.Visible = True
                            Button17.Visible = True
                            ' Stops scanning after the first match; no later rows are read.
                            Exit While
                        End If
                    Next
                End If
            End While
            Finally
            ' The reader and connection are closed on every path, including when a read throws.
            Combo1.EndUpdate()

            SQLResult.Close()
            SQLConnection.Close()
            End Try
        End If

        If AutoCompleteSetting Then
            AutoComplete = True
        End If

    End Sub

    ''' <summary>
    ''' Checks the box by showing ImgChk1 in place of ImgUnChk1.
    ''' </summary>
    Private Sub ImgUnChk1_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles ImgUnChk1.Click

        ImgUnChk1.Visible = False
        ImgChk1.Visible = True


    End Sub

    ''' <summary>
    ''' Selects the person layout: shows the first name, initial and birthdate fields and moves the
    ''' last-name box back beside them.
    ''' </summary>
    Private Sub ImgUnOpt1_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles ImgUnOpt1.Click

        ImgOpt1.Visible = True
        ImgUnOpt1.Visible = False
        ImgOpt2.Visible = False
        ImgUnOpt2.Visible = True

        Text1.Visible = True
        Label1.Visible = True
        ' Clearing Text1 removes any "BUSINESS" marker left by the business layout.
        Text1.Text = ""

        Text12.Visible = True
        Label14.Visible = True

        Text16.Visible = True
        Label18.Visible = True

        ' Positions are given in twips and turned into pixels; at 96 DPI there are 15 twips per
        ' pixel, so 4560 twips is 304 pixels.
        Label2.Left = VB6.TwipsToPixelsX(4560)
        Text2.Left = VB6.TwipsToPixelsX(6000)
        Text2.Width = VB6.TwipsToPixelsX(2295)
        Label2.Text = "Last Name:"

    End Sub

    ''' <summary>
    ''' Selects the business layout: hides the person-only fields and widens the name box to hold
    ''' the business name.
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
        ' 1440 twips is one inch, so the name box starts an inch from the left and runs 4000 twips
        ' wide.
        Text2.Left = VB6.TwipsToPixelsX(1440)
        Text2.Width = VB6.TwipsToPixelsX(4000)
        ' Text1 is hidden but still carries "BUSINESS", the same FName value Combo1_Leave reads to
        ' choose this layout.
        If Trim(Text1.Text) <> "BUSINESS" Then
            Text1.Text = "BUSINESS"
        End If
        Label2.Text = "Business"

    End Sub

End Class
