Option Strict Off
Option Explicit On
Imports System.Data
Imports System.Data.SQLite
Imports VB = Microsoft.VisualBasic
Imports Microsoft.VisualBasic.PowerPacks
Imports Microsoft.VisualBasic.Compatibility
Partial Friend Class Form21
	Inherits System.Windows.Forms.Form

    #Region "Windows Form Designer generated code "
    ''' <summary>
    ''' Fills and prints a customer record held in the Customer table of a SQLite database. Leaving
    ''' the work-phone box (Text7) loads the matching row into the text boxes, the e-mail combo and
    ''' the consent image, then changes which buttons are visible so that no second lookup runs.
    ''' Typing in the city box (Text8) completes the text from the first stored city that starts
    ''' with it and selects the added part. The shared AutoComplete flag ties these together: each
    ''' handler clears it while writing Text8 and restores it only when AutoCompleteSetting is true.
    ''' The print button reads back only what the boxes currently show.
    ''' </summary>
    Public WithEvents Text17 As System.Windows.Forms.TextBox
    Public WithEvents Text16 As System.Windows.Forms.TextBox
    Public WithEvents Text15 As System.Windows.Forms.TextBox
    Public WithEvents Text14 As System.Windows.Forms.TextBox
    Public WithEvents Text13 As System.Windows.Forms.TextBox
    Public WithEvents Text8 As System.Windows.Forms.TextBox
    Public WithEvents Text7 As System.Windows.Forms.TextBox
    Public WithEvents Text5 As System.Windows.Forms.TextBox
    Public WithEvents Text3 As System.Windows.Forms.TextBox
    Public WithEvents Combo1 As System.Windows.Forms.ComboBox
    Public WithEvents Text12 As System.Windows.Forms.TextBox
    Public WithEvents Text1 As System.Windows.Forms.TextBox
    Public WithEvents Text2 As System.Windows.Forms.TextBox
    Public WithEvents Text11 As System.Windows.Forms.TextBox
    Public WithEvents Text10 As System.Windows.Forms.TextBox
    Public WithEvents Text9 As System.Windows.Forms.TextBox
    Public WithEvents Text4 As System.Windows.Forms.TextBox
    Public WithEvents Text6 As System.Windows.Forms.TextBox
    Public WithEvents ImgChk1 As System.Windows.Forms.PictureBox
    Public WithEvents ImgUnChk1 As System.Windows.Forms.PictureBox
    #End Region

    Public Sub Text7_Leave(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Text7.Leave
        ' AutoComplete is cleared first so that writing the stored city into Text8 below does not
        ' trigger the city completion in Text8_TextChanged.
        AutoComplete = False
        Dim SpcLoc, AtLoc As Short
        ' SpcLoc marks where the current e-mail address starts in the stored list, using 1-based
        ' Mid positions.
        SpcLoc = 1
        ' No lookup runs for a blank box, the input-mask text, the stored "none" placeholder, or
        ' when Button19 is already visible, which happens once a customer has been loaded.
        If Trim(Text7.Text) <> "" And Trim(Text7.Text) <> "(000)000-0000" And Trim(Text7.Text) <> "none" And Button19.Visible = False Then
            Call OpenCustomer()
            Dim DBConnect As New SQLiteConnection(SQLConnectionString)
            Dim DBCommand As New SQLiteCommand("SELECT * FROM Customer " & _
                                                "WHERE upper(work) = @Text7", DBConnect)

            ' The match ignores case because both sides are uppercased, and only leading and
            ' trailing spaces are trimmed from the typed number.
            DBCommand.Parameters.AddWithValue("@Text7", UCase(Trim(Text7.Text)))

            Dim DBReader As SQLiteDataReader
            DBConnect.Open()
            DBReader = DBCommand.ExecuteReader

            Combo1.BeginUpdate()
            Try
            LoadingCustomer = True

            ' Only the first customer with this work number is loaded.
            While DBReader.Read()

                If Trim(UCase(DBReader("mi"))) <> "NONE" Then
                    Text12.Text = Trim(DBReader("mi"))
                Else
                    Text12.Text = ""
                End If

                Text4.Text = DBReader("customerid")
                Text1.Text = DBReader("FName")
                Text2.Text = DBReader("Lname")
                If DBReader("specialssent") Then
                    ImgChk1.Visible = True
                    ImgUnChk1.Visible = False
                End If
                ' Columns hold the text "none" when empty, so such values leave the box as it was
                ' instead of showing the placeholder.
                If Trim(DBReader("Address")) <> "none" Then
                    Text9.Text = DBReader("Address")
                End If
                If Trim(DBReader("city")) <> "none" Then
                    Text8.Text = DBReader("city")
                End If
                If Trim(DBReader("State")) <> "none" Then
                    Text13.Text = DBReader("State")
                End If
                If Trim(DBReader("Zip")) <> "none" Then
                    Text14.Text = DBReader("Zip")
                End If
                If Trim(DBReader("Country")) <> "none" Then
                    Text15.Text = DBReader("Country")
                End If
                If Trim(DBReader("home")) <> "none" Then
                    Text3.Text = DBReader("home")
                End If
                If Trim(DBReader("Cell")) <> "none" Then
                    Text5.Text = DBReader("Cell")
                End If

                Combo1.Items.Clear()
                If Trim(DBReader("Email")) <> "none" Then
                    SpcLoc = 1
                    For AtLoc = 1 To Len(Trim(DBReader("Email")))
                        If Mid(Trim(DBReader("Email")), AtLoc, 1) = ";" Then
                            Combo1.Items.Add(Mid(Trim(DBReader("Email")), SpcLoc, AtLoc - SpcLoc))
                            SpcLoc = AtLoc + 1
                        End If
                    Next AtLoc

                    ' The combo shows the first address as its text, while all the addresses
                    ' remain in the drop-down list.
                    Combo1.Text = VB6.GetItemString(Combo1, 0)
                End If
                If Trim(DBReader("birthdate")) <> "none" Then
                    Text16.Text = DBReader("birthdate")
                End If
                If Trim(DBReader("Picture")) <> "none" Then
                    Text17.Text = DBReader("Picture")
                End If
                If Trim(DBReader("Comments")) <> "none" Then
                    Text6.Text = DBReader("Comments")
                End If
                If Trim(DBReader("Comment2")) <> "none" Then
                    Text10.Text = DBReader("Comment2")
                End If
                If Trim(DBReader("comment3")) <> "none" Then
                    Text11.Text = DBReader("comment3")
                End If

                ' Showing Button19 is what blocks any further lookups on leaving Text7.
                Button20.Visible = False
                Button19.Visible = True
                Button17.Visible = True
                Button21.Visible = True
                Exit While

            End While
            Finally
            LoadingCustomer = False
            Combo1.EndUpdate()
            DBReader.Close()
            DBConnect.Close()
            End Try
        End If

        ' AutoComplete is switched back on only when the user setting allows completion, so it
        ' stays off otherwise.
        If AutoCompleteSetting = True Then
            AutoComplete = True
        End If
    End Sub

    Private Sub Text8_TextChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Text8.TextChanged

        If AutoComplete = True Then
            ' Clearing the flag stops the Text8.Text assignment below from re-entering this
            ' handler and completing again.
            AutoComplete = False
            If Trim(Text8.Text) <> "" Then
                Dim SPos, StrLn, TxSel As Short

                ' The shared connection string is rebuilt from dbpath before every lookup.
                SQLConnectionString = "Data Source=" & dbpath & ";Password=rm321"


                Dim DBConnect As New SQLiteConnection(SQLConnectionString)
                Dim DBCommand As New SQLiteCommand("SELECT * FROM Customer WHERE city LIKE @Text8 ORDER BY city", DBConnect)

                ' The trailing % makes this a prefix match, and SQLite's LIKE ignores ASCII case,
                ' so typing "spr" also finds "Springfield".
                DBCommand.Parameters.AddWithValue("@Text8", Text8.Text & "%")
                DBConnect.Open()
                Dim DBReader As SQLiteDataReader
                DBReader = DBCommand.ExecuteReader
                Dim citiesTable As New DataTable(TableString)
                citiesTable.Load(DBReader)

                BindingSource1.DataSource = citiesTable

                Dim drv As DataRowView
                drv = BindingSource1.Current
                ' The bound DataTable is sorted by city, so MoveFirst gives the alphabetically
                ' first match.
                If BindingSource1.Count > 0 Then
                    BindingSource1.MoveFirst()
                    drv = BindingSource1.Current

                    StrLn = Len(drv.Row("city"))
                    TxSel = Len(Text8.Text)

                    ' For typed "Spr" and the stored city "Springfield", StrLn = 11 and TxSel = 3,
                    ' so SPos = 8. Right gives "ingfield", which makes the text "Springfield" with
                    ' characters 3 to 10 selected. The next key typed then replaces the suggested
                    ' tail.
                    SPos = StrLn - TxSel
                    Text8.Text = Text8.Text & VB.Right(drv.Row("city"), SPos)
                    Text8.SelectionStart = TxSel
                    Text8.SelectionLength = SPos

                End If
                DBReader.Close()

                DBConnect.Close()
            End If
        End If
        If AutoCompleteSetting = True And Not LoadingCustomer Then
            AutoComplete = True
        End If
    End Sub

    Private Sub Text8_KeyPress(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles Text8.KeyPress
        Dim KeyAscii As Short = Asc(eventArgs.KeyChar)
        If Trim(Text8.Text) <> "" Then
            ' Delete (127), Backspace (8) and Escape (27) turn off completion, so the TextChanged
            ' event that removes the selected tail does not put it straight back. TextChanged
            ' turns the flag on again afterwards if the setting allows.
            If KeyAscii = 127 Or KeyAscii = 8 Or KeyAscii = 27 Then
                AutoComplete = False
            End If
        End If
        ' The key is passed through unchanged, and it is swallowed only when its code is 0.
        eventArgs.KeyChar = Chr(KeyAscii)
        If KeyAscii = 0 Then
            eventArgs.Handled = True
        End If
    End Sub

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        Dim Emails As String

        Dim i As Short
        ' The button is moved down one pixel for Pause(0.04) and then back, which gives a pressed
        ' look before printing starts.
        Button1.Top = Button1.Top + 1
        Call Pause(0.04)
        Button1.Top = Button1.Top - 1
        ' ReportsPrintSet runs before anything is sent to SharePrinter.Printer.
        Call ReportsPrintSet()

        ' The middle initial is printed between the first and last names only when Text12 has one.
        If Trim(Text12.Text) = "" Then
            SharePrinter.Printer.Print("Customer Information for: " & Text1.Text & " " & Text2.Text)
        Else
            SharePrinter.Printer.Print("Customer Information for: " & Text1.Text & " " & Text12.Text & " " & Text2.Text)
        End If
        SharePrinter.Printer.Print("")

        ' The address block is printed only when a street address is present. City, state and zip
        ' share one line, and country goes on the next.
        If Trim(Text9.Text) <> "" Then
            SharePrinter.Printer.Print("Address:")
            SharePrinter.Printer.Print(Trim(Text9.Text))
            SharePrinter.Printer.Print(Trim(Text8.Text) & ", " & Trim(Text13.Text) & " " & Trim(Text14.Text))
            SharePrinter.Printer.Print(Trim(Text15.Text))
            SharePrinter.Printer.Print("")
        End If
        ' All three phone boxes print even when blank, which gives empty lines in that section.
        SharePrinter.Printer.Print("Phone Number(s):")
        SharePrinter.Printer.Print(Trim(Text3.Text))
        SharePrinter.Printer.Print(Trim(Text5.Text))
        SharePrinter.Printer.Print(Trim(Text7.Text))
        SharePrinter.Printer.Print("")
        If Combo1.Items.Count > 0 Then
            Emails = Trim(VB6.GetItemString(Combo1, 0)) & ";"

            For i = 1 To Combo1.Items.Count - 1
                Emails = Emails & Trim(VB6.GetItemString(Combo1, i)) & ";"
            Next
            SharePrinter.Printer.Print("e-mail(s):")
            SharePrinter.Printer.Print(Trim(Emails))
            SharePrinter.Printer.Print("")
        End If
        If Trim(Text16.Text) <> "" Then
            SharePrinter.Printer.Print("Customer Birthday: " & Trim(Text16.Text))
            SharePrinter.Printer.Print("")
        End If

        ' Each of the three comment boxes prints under its own "Comments:" heading, and only when
        ' it is not blank.
        If Trim(Text6.Text) <> "" Then
            SharePrinter.Printer.Print("Comments: ")
            SharePrinter.Printer.Print(Trim(Text6.Text))
            SharePrinter.Printer.Print("")
        End If
        If Trim(Text10.Text) <> "" Then
            SharePrinter.Printer.Print("Comments: ")
            SharePrinter.Printer.Print(Trim(Text10.Text))
            SharePrinter.Printer.Print("")
        End If
        If Trim(Text11.Text) <> "" Then
            SharePrinter.Printer.Print("Comments: ")
            SharePrinter.Printer.Print(Trim(Text11.Text))
            SharePrinter.Printer.Print("")
        End If
        ' Marketing consent is read from whether the checked image is visible, which Text7_Leave
        ' sets from the specialssent column.
        If ImgChk1.Visible = True Then
            SharePrinter.Printer.Print("This customer can be contacted with marketing material.")
        Else
            SharePrinter.Printer.Print("This customer preferes not to be contacted with marketing material.")
        End If

        ' EndDoc sends the finished sheet to the printer.
        SharePrinter.Printer.EndDoc()

    End Sub

    ''' <summary>
    ''' Delete does not raise KeyPress, so it turns completion off here in a non-empty completing
    ''' field.
    ''' </summary>
    Private Sub Completing_KeyDown(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyEventArgs) Handles Text2.KeyDown, Text3.KeyDown, Text8.KeyDown, Text14.KeyDown, Text15.KeyDown
        If eventArgs.KeyCode = System.Windows.Forms.Keys.Delete And Trim(CType(eventSender, Control).Text) <> "" Then
            AutoComplete = False
        End If
    End Sub

End Class
