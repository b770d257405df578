Option Strict Off
Option Explicit On

Imports System
Imports System.Data.SqlClient

Partial Friend Class Form21
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Looks up a customer when focus leaves the e-mail combo box and copies that record into the
    ''' form. The Leave handler runs a SQLite LIKE query on the typed text. It then checks each
    ''' returned row's semicolon-separated Email column for the typed address followed by a
    ''' semicolon. A hit fills the text boxes and the option and check images, refills the combo
    ''' with every address in that column, and switches the visible button set. Button19's
    ''' visibility works as a loaded flag: the lookup sets it and skips itself while it is set, and
    ''' the ImgChk1/ImgUnChk1 pair shows the offers flag.
    ''' </summary>
    Friend WithEvents BindingSource1 As System.Windows.Forms.BindingSource
    ''' <summary>
    ''' True while a lookup copies a stored customer into the boxes: the type-ahead handlers then
    ''' leave AutoComplete off, so the loaded values are neither completed nor looked up.
    ''' </summary>
    Private LoadingCustomer As Boolean
    Friend WithEvents Button9 As System.Windows.Forms.Button
    Friend WithEvents Button6 As System.Windows.Forms.Button
    Friend WithEvents Button5 As System.Windows.Forms.Button
    Friend WithEvents Button21 As System.Windows.Forms.Button
    ''' <summary>
    ''' When this button is visible a customer record is loaded, and Combo1_Leave tests it so that
    ''' it does not run the lookup again.
    ''' </summary>
    Friend WithEvents Button19 As System.Windows.Forms.Button
    Friend WithEvents Button20 As System.Windows.Forms.Button
    Friend WithEvents Button18 As System.Windows.Forms.Button
    Friend WithEvents Button17 As System.Windows.Forms.Button
    Friend WithEvents OpenFileDialog1 As System.Windows.Forms.OpenFileDialog
    Friend WithEvents Button1 As System.Windows.Forms.Button
    Friend WithEvents Button2 As System.Windows.Forms.Button
    Friend WithEvents Button3 As System.Windows.Forms.Button
    Public WithEvents Frame7 As System.Windows.Forms.GroupBox
    Friend WithEvents LinkLabel2 As System.Windows.Forms.LinkLabel
    ''' <summary>
    ''' Receives the Carrier column when a customer is found.
    ''' </summary>
    Public WithEvents ComboBox1 As System.Windows.Forms.ComboBox
    Friend WithEvents LinkLabel1 As System.Windows.Forms.LinkLabel
    Public WithEvents Label22 As System.Windows.Forms.Label

	Private Sub Combo1_Leave(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Combo1.Leave
		' Autocomplete is off while the handler rewrites Combo1's items and text, and the last
		' line turns it back on only if the setting asks for it.
		AutoComplete = False
		
		Dim I As Short
		Dim A As Short
		Dim E As Short
		I = 1
		
		
		' The empty-column placeholder "none" is compared case-sensitively here, unlike the mi
		' test below, which uppercases.
		If Trim(Combo1.Text) <> "" And Trim(Combo1.Text) <> "none" And Not Button19.Visible Then
            OpenCustomer()
            Dim tcon As New SQLite.SQLiteConnection(SQLConnectionString)
            Dim command As New SQLite.SQLiteCommand("SELECT * FROM Customer WHERE Email LIKE @Combo1 ORDER BY Email", tcon)
            ' The % wrapping makes LIKE a substring search, so rows are only candidates, and the
            ' exact match against the semicolon-delimited list is decided inside the loop.
            command.Parameters.AddWithValue("@Combo1", "%" + Combo1.Text + "%")
            Dim reader As SQLite.SQLiteDataReader
            tcon.Open()
            reader = command.ExecuteReader

            ' Suspends repainting while Combo1's items are cleared and refilled for a match.
            Combo1.BeginUpdate()
            Try
            LoadingCustomer = True
            Do While reader.Read


                If Len(Trim(Combo1.Text)) + 1 = Len(Trim(reader.Item("Email"))) Then

                    If Trim(UCase(Combo1.Text)) & ";" = Trim(UCase(reader.Item("Email"))) Then

                        ' FName BUSINESS selects the business option. The option's click handler
                        ' is called only when its unselected image is visible, so an option that
                        ' is already selected is not clicked again.
                        If reader.Item("FName") = "BUSINESS" Then
                            If ImgUnOpt2.Visible Then ImgUnOpt2_Click(ImgUnOpt2, New System.EventArgs())
                        ElseIf ImgUnOpt1.Visible Then
                            ImgUnOpt1_Click(ImgUnOpt1, New System.EventArgs())
                        End If

                        ' mi is uppercased before the test, so NONE in any letter case clears
                        ' Text12.
                        If Trim(UCase(reader.Item("mi"))) <> "NONE" Then Text12.Text = Trim(reader.Item("mi")) Else Text12.Text = ""


                        Text4.Text = reader.Item("customerid")
                        Text1.Text = reader.Item("FName")
                        Text2.Text = reader.Item("Lname")

                        ' A false flag leaves the check images as they were rather than clearing
                        ' them.
                        If reader.Item("specialssent") Then
                            ImgChk1.Visible = True
                            ImgUnChk1.Visible = False
                        End If


                        ' A column holding "none" leaves its box untouched instead of blanking it,
                        ' so earlier contents stay.
                        If Trim(reader.Item("Address")) <> "none" Then Text9.Text = reader.Item("Address")
                        If Trim(reader.Item("city")) <> "none" Then Text8.Text = reader.Item("city")
                        If Trim(reader.Item("State")) <> "none" Then Text13.Text = reader.Item("State")
                        If Trim(reader.Item("Zip")) <> "none" Then Text14.Text = reader.Item("Zip")
                        If Trim(reader.Item("Country")) <> "none" Then Text15.Text = reader.Item("Country")
                        If Trim(reader.Item("home")) <> "none" Then Text3.Text = reader.Item("home")
                        If Trim(reader.Item("Cell")) <> "none" Then Text5.Text = reader.Item("Cell")
                        If Trim(reader.Item("work")) <> "none" Then Text7.Text = reader.Item("work")
                        If Trim(reader.Item("Carrier")) <> "none" Then ComboBox1.Text = reader.Item("Carrier")
                        If Trim(reader.Item("birthdate")) <> "none" Then Text16.Text = reader.Item("birthdate")
                        If Trim(reader.Item("Picture")) <> "none" Then Text17.Text = reader.Item("Picture")
                        If Trim(reader.Item("Comments")) <> "none" Then Text6.Text = reader.Item("Comments")
                        If Trim(reader.Item("comment2")) <> "none" Then Text10.Text = reader.Item("comment2")
                        If Trim(reader.Item("comment3")) <> "none" Then Text11.Text = reader.Item("comment3")


                        Combo1.Items.Clear()
                        If Trim(reader.Item("Email")) <> "none" Then

                            I = 1
                            For E = 1 To Len(Trim(reader.Item("Email")))

                                If Mid(Trim(reader.Item("Email")), E, 1) = ";" Then Combo1.Items.Add(Mid(Trim(reader.Item("Email")), I, E - I)) : I = E + 1

                            Next E

                            ' Shows the first address in the list, which can differ from the one
                            ' that was typed.
                            Combo1.Text = Microsoft.VisualBasic.Compatibility.VB6.GetItemString(Combo1, 0)
                        End If
                        ' Switches to the loaded button set, and the visible Button19 then blocks
                        ' further lookups in this handler.
                        Button20.Visible = False : Button19.Visible = True : Button17.Visible = True
                        Button21.Visible = True
                        Exit Do


                    End If

                End If


                ' Multi-address case: the column is longer than one address plus a semicolon, so
                ' the typed address is searched for inside it.
                If Len(Trim(Combo1.Text)) + 1 < Len(Trim(reader.Item("Email"))) Then

                    For A = 1 To Len(Trim(reader.Item("Email"))) - Len(Trim(Combo1.Text)) + 1




                        ' Mid reads the untrimmed column, so A counts from its raw first
                        ' character.
                        If (A = 1 OrElse Trim(Mid(reader.Item("Email"), A - 1, 1)) = "" OrElse Mid(reader.Item("Email"), A - 1, 1) = ";") AndAlso Trim(UCase(Combo1.Text)) & ";" = Trim(UCase(Mid(reader.Item("Email"), A, Len(Trim(Combo1.Text)) + 1))) Then

                            If reader.Item("FName") = "BUSINESS" Then
                                If ImgUnOpt2.Visible Then ImgUnOpt2_Click(ImgUnOpt2, New System.EventArgs())
                            ElseIf ImgUnOpt1.Visible Then
                                ImgUnOpt1_Click(ImgUnOpt1, New System.EventArgs())
                            End If


                            If Trim(UCase(reader.Item("mi"))) <> "NONE" Then Text12.Text = Trim(reader.Item("mi")) Else Text12.Text = ""

                            Text4.Text = reader.Item("customerid")
                            Text1.Text = reader.Item("FName")
                            Text2.Text = reader.Item("Lname")

                            If reader.Item("specialssent") Then
                                ImgChk1.Visible = True
                                ImgUnChk1.Visible = False
                            End If
                            If Trim(reader.Item("Address")) <> "none" Then Text9.Text = reader.Item("Address")
                            If Trim(reader.Item("city")) <> "none" Then Text8.Text = reader.Item("city")
                            If Trim(reader.Item("State")) <> "none" Then Text13.Text = reader.Item("State")
                            If Trim(reader.Item("Zip")) <> "none" Then Text14.Text = reader.Item("Zip")
                            If Trim(reader.Item("Country")) <> "none" Then Text15.Text = reader.Item("Country")
                            If Trim(reader.Item("home")) <> "none" Then Text3.Text = reader.Item("home")
                            If Trim(reader.Item("Cell")) <> "none" Then Text5.Text = reader.Item("Cell")
                            If Trim(reader.Item("work")) <> "none" Then Text7.Text = reader.Item("work")
                            If Trim(reader.Item("Carrier")) <> "none" Then ComboBox1.Text = reader.Item("Carrier")
                            If Trim(reader.Item("birthdate")) <> "none" Then Text16.Text = reader.Item("birthdate")
                            If Trim(reader.Item("Picture")) <> "none" Then Text17.Text = reader.Item("Picture")

                            If Trim(reader.Item("Comments")) <> "none" Then Text6.Text = reader.Item("Comments")
                            If Trim(reader.Item("comment2")) <> "none" Then Text10.Text = reader.Item("comment2")
                            If Trim(reader.Item("comment3")) <> "none" Then Text11.Text = reader.Item("comment3")


                            Combo1.Items.Clear()
                            If Trim(reader.Item("Email")) <> "none" Then


                                I = 1
                                For E = 1 To Len(Trim(reader.Item("Email")))

                                    If Mid(Trim(reader.Item("Email")), E, 1) = ";" Then Combo1.Items.Add(Mid(Trim(reader.Item("Email")), I, E - I)) : I = E + 1

                                Next E

                                Combo1.Text = Microsoft.VisualBasic.Compatibility.VB6.GetItemString(Combo1, 0)

                            End If

                            Button20.Visible = False : Button19.Visible = True : Button17.Visible = True
                            Button21.Visible = True


                            ' Stops at the first hit; no later row is read.
                            Exit Do
                        End If
                    Next A
                End If


            Loop
            Finally
            LoadingCustomer = False
            Combo1.EndUpdate()

            reader.Close()
            tcon.Close()
            End Try
        End If

        If AutoCompleteSetting = True Then AutoComplete = True
    End Sub

	''' <summary>
	''' Clears the offers flag on screen: the unchecked image replaces the checked one that a true
	''' specialssent shows after lookup.
	''' </summary>
	Private Sub ImgChk1_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles ImgChk1.Click
		ImgChk1.Visible = False
		ImgUnChk1.Visible = True
	End Sub

End Class
