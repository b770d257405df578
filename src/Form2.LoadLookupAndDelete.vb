Imports RM.Module1
Imports Word = Microsoft.Office.Interop.Word
Imports System.Data.SQLite
Imports Microsoft.Office.Interop

Partial Friend Class Form2
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Runs an inventory item editor form. Pressing Enter in Text1 loads one item, plus its markup
    ''' class, supplier and recipe rows, from SQLite into the controls, and typing in Text1
    ''' autocompletes against inventory item IDs. Each query is built from the shared TableString
    ''' and SQLConnectionString right after an Open call such as OpenInventory, so that call has to
    ''' come first. Deleting either removes the item row or renames it to the DELETED ITEM
    ''' placeholder, then repoints cross-reference and sales grid rows. The AutoComplete flag and
    ''' Timer1 are switched off around programmatic edits of Text1, so Text1_TextChanged does not
    ''' complete text that code writes.
    ''' </summary>
    Private Sub Button17_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button17.Click

        Dim rDeleteAnswer, DeleteItem, Found As Boolean
        Dim RetDel, DelSucc, DelUnsucc As String
        Dim DeletedItemRows As Integer

        ' Moves the button down one pixel and back after a short pause to give a pressed look; the
        ' other button handlers open with the same three lines.
        Button17.Top = Button17.Top + 1
        Pause(0.04)
        Button17.Top = Button17.Top - 1

        ' The two reserved IDs are compared after trimming and upper-casing, so "deleted item" or
        ' " Partial Approval " are refused as well.
        If (Trim(UCase(Text1.Text)) <> "DELETED ITEM") And (Trim(UCase(Text1.Text)) <> "PARTIAL APPROVAL") Then

            ' An empty ID does nothing at all: no lookup and no message.
            If Trim(Text1.Text) <> "" Then

                'to customize for every specific instance use variables, and not specific text
                RetDel = "Are you sure you want to delete this item ?"
                DelSucc = "Data Deleted Succesfully!"
                DelUnsucc = "The user chose not to delete the data or the data was not found in the database;" & vbLf & "therefore it was not deleted !"

                ' msgboxYN returns a string, and only "vbYes" counts as consent. Any other answer
                ' leaves rDeleteAnswer False, but the lookup below still runs and fills the form
                ' before the failure message appears.
                If msgboxYN(RetDel, "Yes", "No", False) = "vbYes" Then

                    rDeleteAnswer = True

                End If

                'Search the datafolder after the table name
                OpenInventory()

                'Query the database and assign the values to a database, then assign them to a variable
                Dim cn1 As New SQLiteConnection(SQLConnectionString)
                ' Counts the existing placeholder rows. If at least one exists, the item is
                ' deleted outright; otherwise the item row itself is renamed to become the
                ' placeholder, so the next deletion takes the first path.
                Dim cmdc As New SQLiteCommand("SELECT COUNT(*) FROM " & TableString & " WHERE upper(itemid) = @itemid", cn1)

                cmdc.Parameters.AddWithValue("@itemid", UCase("Deleted Item"))

                ' upper(itemid) on the column and the upper-cased input make the lookup
                ' case-insensitive: typing "burger" finds a row stored as "Burger".
                Dim cmd As New SQLiteCommand("SELECT * FROM " & TableString & " WHERE upper(itemid) = @itemid", cn1)
                cmd.Parameters.AddWithValue("@itemid", Trim(UCase(Text1.Text)))

                cn1.Open()

                ' ExecuteScalar returns an Object and is converted to Integer implicitly.
                DeletedItemRows = cmdc.ExecuteScalar

                If DeletedItemRows > 0 Then

                    DeleteItem = True

                End If

                ' The reader stays open on cn1 while the DELETE or UPDATE inside the loop runs on
                ' the same connection.
                Dim dr As SQLiteDataReader = cmd.ExecuteReader

                Do While dr.Read

                    ' The fields are filled whether or not the user agreed. Combo1 receives the
                    ' item's class, which decides below whether the modifier rows are removed.
                    Text2.Text = dr.Item("itemdescription")
                    Text3.Text = dr.Item("supplyprice")
                    Text4.Text = dr.Item("datesupplied")
                    Combo1.Text = dr.Item("Class")
                    Combo2.Text = dr.Item("supplierid")
                    Text11.Text = ""
                    Text12.Text = dr.Item("invoicepath")
                    Text13.Text = dr.Item("stock")
                    Found = True
                    Text1.ReadOnly = True
                    ' Text11 is first cleared and then set to "0", so it always ends as "0" for a
                    ' found item.
                    Text11.Text = "0"

                    If rDeleteAnswer Then

                        If DeleteItem Then

                            Dim cmd4 As New SQLiteCommand("DELETE FROM " & TableString & " WHERE upper(itemid) = @itemid", cn1)
                            cmd4.Parameters.AddWithValue("@itemid", Trim(UCase(Text1.Text)))

                            ' Runs only when a placeholder row already exists and the user
                            ' answered yes.
                            cmd4.ExecuteNonQuery()

                        Else

                            ' Both the ID and the description become DELETED ITEM, so the row
                            ' stays in the table under the reserved ID, which the autocomplete and
                            ' the delete guard both skip.
                            Dim cmd4 As New SQLiteCommand("UPDATE " & TableString & " SET itemid = @itemid, itemdescription = @itemdescription WHERE upper(itemid) = @itemid2", cn1)
                            cmd4.Parameters.AddWithValue("@itemid", "DELETED ITEM")
                            cmd4.Parameters.AddWithValue("@itemdescription", "DELETED ITEM")
                            cmd4.Parameters.AddWithValue("@itemid2", Trim(UCase(Text1.Text)))

                            cmd4.ExecuteNonQuery()

                        End If
                    End If
                Loop

                dr.Close()
                cn1.Close()

                ' Restores the standard layout: it hides the modifier-only list, combo and frame
                ' that Button24 shows and reshows the labels and check images that Button24 hides.
                List1.Visible = False
                Button4.Visible = False
                Combo3.Visible = False
                Frame3.Visible = False
                Label10.Visible = True
                Label26.Visible = True
                Label33.Visible = True
                Label8.Visible = True
                ImgChk5.Visible = True
                ImgUnChk5.Visible = True
                ImgChk6.Visible = True
                ImgUnChk6.Visible = True
                ImgChk7.Visible = True

                ' Found is set only when the lookup returned a row, so an unknown ID or a "No"
                ' answer both end in the DelUnsucc message.
                If Found And rDeleteAnswer = True Then

                    'Delete the modifiers of this item
                    If UCase(Trim(Combo1.Text)) = "MODIFIER" Then

                        'Search the datafolder after the table name
                        OpenModifiers()

                        'Query the database and assign the values to a database, then assign them to a variable
                        cn1 = New SQLiteConnection(SQLConnectionString)
                        Dim cmd5 As New SQLiteCommand(SqlCommandString, cn1)

                        cn1.Open()

                        ' Removes every row in the modifiers table whose modifier column equals
                        ' the upper-cased ID.
                        Dim cmd6 As New SQLiteCommand("DELETE FROM " & TableString & " WHERE modifier = @modifier", cn1)
                        cmd6.Parameters.AddWithValue("@modifier", Trim(UCase(Text1.Text)))

                        cmd6.ExecuteNonQuery()
                        cn1.Close()

                    End If

                    'Assign the upcoming command text to cross reference to 'deleted item
                    'Search the datafolder after the table name
                    OpenCross()

                    'Query the database and assign the values to a database, then assign them to a variable
                    cn1 = New SQLiteConnection(SQLConnectionString)
                    Dim cmd1 As New SQLiteCommand(SqlCommandString, cn1)

                    cn1.Open()

                    ' Rows that pointed at the item are kept but repointed to the text "Deleted
                    ' Item", so their other columns survive the deletion.
                    Dim cmd2 As New SQLiteCommand("UPDATE " & TableString & " SET itemid = @itemid WHERE upper(itemid) = @itemid2", cn1)
                    cmd2.Parameters.AddWithValue("@itemid", "Deleted Item")
                    cmd2.Parameters.AddWithValue("@itemid2", Trim(UCase(Text1.Text)))

                    cmd2.ExecuteNonQuery()
                    cn1.Close()

                    ' Switches TableString to the sales grid table, so the next UPDATE repoints
                    ' sales rows the same way as the cross-reference rows.
                    OpenSalesGrid()

                    'Query the database and assign the values to a database, then assign them to a variable
                    cn1 = New SQLiteConnection(SQLConnectionString)
                    Dim cmd3 As New SQLiteCommand(SqlCommandString, cn1)

                    cn1.Open()

                    Dim cmd7 As New SQLiteCommand("UPDATE " & TableString & " SET itemid = @itemid WHERE upper(itemid) = @itemid2", cn1)
                    cmd7.Parameters.AddWithValue("@itemid", "Deleted Item")
                    cmd7.Parameters.AddWithValue("@itemid2", Trim(UCase(Text1.Text)))

                    cmd7.ExecuteNonQuery()
                    cn1.Close()

                    MsgBox(DelSucc, vbInformation, "Restaurant Maid")

                    List1.Visible = False
                    Button4.Visible = False
                    Combo3.Visible = False
                    Frame3.Visible = False
                    Label10.Visible = True
                    Label26.Visible = True
                    Label33.Visible = True
                    Label8.Visible = True
                    ImgChk5.Visible = True
                    ImgUnChk5.Visible = True
                    ImgChk6.Visible = True
                    ImgUnChk6.Visible = True
                    ImgChk7.Visible = True

                    'delete the empty record after the subsequent command
                    Button20_Click(Button20, New System.EventArgs())

                Else

                    MsgBox(DelUnsucc, vbCritical, "Restaurant Maid")

                End If

            End If

        Else
            MsgBox("This is a 'special' ItemId to be used only by the software, it cannot be deleted!", vbCritical, "Error")
        End If

    End Sub

    Private Sub Button21_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button21.Click

        Dim PercentageProfit, PercentageTax1, PercentageTax2, SupplyPrice, SellingPrice As Single

        Button21.Top = Button21.Top + 1
        Pause(0.04)
        Button21.Top = Button21.Top - 1

        'Send the input and the description
        Form24.Text1.Text = "*" & Trim(UCase(Text1.Text)) & "*"
        Form24.Text2.Text = Text2.Text

        'PRICE CALCULATION:
        'V(F(x)) = C(i) + %(P(i)) [price calculation from percentage profit]

        'TEXT3 = COST OF THE ITEM (COST)
        'TEXT14 = PROFIT PERCENTAGE FROM COST OF THE ITEM (%PROFIT)
        'TEXT5 = TAX(2) PERCENTAGE (USUALLY THERE IS NO 2ND TAX THEREFORE THIS IS MORE OF A FAILSAFE 'CATCH) (+%TAX2)

        'CHECK IF THE CONDITIONS ARE CORRECT
        'COMPUTE
        'FORM IT AS A STRING TO SEND TO FORM24.TEXT3
        If IsNumeric(Text3.Text) And IsNumeric(Text14.Text) And IsNumeric(Text15.Text) And IsNumeric(Text5.Text) Then

            'ch.1 if 0 then force to a logically small number (eg. 0.0001)

            If Val(Text3.Text) <> 0 Then
                ' The string converts implicitly to Single. A zero cost is replaced with 0.0001,
                ' so the result is tiny but not exactly zero.
                SupplyPrice = Text3.Text
            Else
                SupplyPrice = 0.0001
            End If

            PercentageProfit = Text14.Text
            PercentageTax1 = Text15.Text
            PercentageTax2 = Text5.Text
            ' Cost plus markup percent: a cost of 10 with a markup of 25 gives 10 + 10 * 25 / 100
            ' = 12.5. The tax percentages are read but do not enter this sum.
            SellingPrice = SupplyPrice + SupplyPrice * PercentageProfit / 100

            ' Prefixes the shared sign value and formats to Decimals1 places, so 12.5 with two
            ' places becomes "12.50" after the sign and a space.
            Form24.Text3.Text = sign & " " & FormatNumber(SellingPrice, Decimals1)

        End If

        Form24.Show()
        Form24.Activate()

    End Sub

    Private Sub Button22_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button22.Click

        Button22.Top = Button22.Top + 1
        Pause(0.04)
        Button22.Top = Button22.Top - 1

        ' Shows and activates Form27; this handler reads and writes no fields of this form.
        Form27.Show()
        Form27.Activate()

    End Sub

    Private Sub Button24_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button24.Click

        Button24.Top = Button24.Top + 1
        Pause(0.04)
        Button24.Top = Button24.Top - 1

        'input window
        Text1.Text = inputbox1("Please input the modifier text:", "")

        If CnclChck = False Then

            'unset the autocomplete function to avoid problems
            Timer1.Enabled = False

            ' With autocomplete and the polling timer off, the direct Leave calls and field writes
            ' below cannot trigger completion; both are restored at the end.
            AutoComplete = False
            Text1_Leave(Text1, New System.EventArgs())
            ' The description is the ID with a dash prefix: "extra cheese" gives "- EXTRA CHEESE".
            Text2.Text = "- " & Trim(UCase(Text1.Text))
            Combo1.Text = "MODIFIER"

            Combo1_Leave(Combo1, New System.EventArgs())
            ' Loads the setup table to take a default supplier. The code assumes at least one row
            ' comes back, because the first row's CompanyName is read without a count check.
            OpenSetup()

            Dim cn1 As New SQLiteConnection(SQLConnectionString)
            Dim cmd1 As New SQLiteCommand(SqlCommandString, cn1)

            cn1.Open()
            Dim dRListB As SQLiteDataReader = cmd1.ExecuteReader
            Dim dt As New DataTable(TableString)
            dt.Load(dRListB)

            BindingSource1.DataSource = dt

            Dim row As DataRowView = BindingSource1.Current
            ' The BindingSource is moved to the first row before reading, so the first row in
            ' query order becomes the supplier.
            BindingSource1.MoveFirst()
            row = BindingSource1.Current
            Combo2.Text = row.Row("CompanyName")

            dRListB.Close()
            cn1.Close()

            ' Shows the checked image and then runs ImgUnChk1's click handler directly. Cost is
            ' set to "0", which the price code then treats as 0.0001.
            ImgChk1.Visible = True
            ImgUnChk1.Visible = False
            ImgUnChk1_Click(ImgUnChk1, New System.EventArgs())
            Text3.Text = "0"

            ' Switches to the modifier layout, the reverse of the layout that the delete handler
            ' restores: the menu picker and frame are shown, and the standard labels and check
            ' images are hidden.
            List1.Visible = True
            Button4.Visible = True
            Combo3.Visible = True
            Frame3.Visible = True
            Label10.Visible = False
            Label26.Visible = False
            Label33.Visible = False
            Label8.Visible = False
            ImgChk5.Visible = False
            ImgUnChk5.Visible = False
            ImgChk6.Visible = False
            ImgUnChk6.Visible = False
            ImgChk7.Visible = False
            Combo3.Text = "Select menu(s) that apply to this modifier"

            Text19.Focus()

            'note1
            'the settings about the ability to choose the item as main menu item or mini menu item
            'are controlled from the AFTER EVENT script
            'new note
            'assigned here
            Combo1.Enabled = False

            'note2
            'in the after event script there is the if statement to decide show or not
            Button3.Visible = False
            Button2.Visible = False

            'set the autocomplete function to true, looko at setup
            If AutoCompleteSetting Then
                AutoComplete = True
            End If

            'set the timer controll back on
            Timer1.Enabled = True

        End If

    End Sub

    Private Sub Timer1_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer1.Tick

        Dim Pos As Integer

        ' List3 holds the recipe quantities and List2 the ingredients, filled pairwise by index in
        ' Text1_KeyPress. Copying List3's top index keeps each quantity beside its ingredient when
        ' List3 is scrolled.
        Pos = List3.TopIndex

        ' LastListPosition keeps the last synced index, so List2 is touched only when the scroll
        ' position has actually changed. With the 500 ms interval set in Load, this happens at
        ' most twice a second.
        If Pos <> LastListPosition Then

            List2.TopIndex = Pos
            LastListPosition = Pos

        End If

    End Sub

    Private Sub Form2_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load

        CenterForm(Me)

        'Set the timer on
        Timer1.Enabled = True

        'set the time beteen the polls for the autocomplete function
        Timer1.Interval = 500

        ' The delete, price and Button19 buttons stay hidden until Text1_KeyPress loads an
        ' existing item and shows them.
        Button19.Visible = False
        Button17.Visible = False

        Button21.Visible = False

        ' Today's date is converted to text implicitly, so its format follows the current culture.
        Text4.Text = Today

        MonthView1.Visible = False

        '-----CATEGORY-----:
        'connect and bind the data
        'Search the datafolder after the Markup table name
        OpenMarkup()

        'Query the database and assign the values to a database, then assign them to a variable
        Dim cn2 As New SQLiteConnection(SQLConnectionString)
        Dim cmd2 As New SQLiteCommand(SqlCommandString, cn2)

        cn2.Open()

        Dim dr2 As SQLiteDataReader = cmd2.ExecuteReader

        Combo1.BeginUpdate()
        Do While dr2.Read

            Combo1.Items.Add(dr2.Item("Class"))
        Loop
        Combo1.EndUpdate()
        dr2.Close()
        cn2.Close()

        '-----SUPPLIER-----:
        'connect and bind the data
        'Search the datafolder after the Supplier table name
        OpenSupplier()

        'Query the database and assign the values to a database, then assign them to a variable
        cn2 = New SQLiteConnection(SQLConnectionString)
        cmd2 = New SQLiteCommand(SqlCommandString, cn2)

        cn2.Open()

        Dim dr3 As SQLiteDataReader = cmd2.ExecuteReader

        Combo2.BeginUpdate()
        Do While dr3.Read

            Combo2.Items.Add(dr3.Item("supplierid"))
        Loop
        Combo2.EndUpdate()
        dr3.Close()
        cn2.Close()

        '-----QUICK SUB MENU BUTTONS-----:
        'connect and bind the data
        'Search the datafolder after the Quick Sub Menu Buttons table name
        OpenQuickSubMenuButtons()

        'Query the database and assign the values to a database, then assign them to a variable
        cn2 = New SQLiteConnection(SQLConnectionString)
        cmd2 = New SQLiteCommand(SqlCommandString, cn2)

        cn2.Open()

        Dim dr9 As SQLiteDataReader = cmd2.ExecuteReader

        Combo3.BeginUpdate()
        Do While dr9.Read

            Combo3.Items.Add(dr9.Item("buttonname").ToString)

        Loop

        Combo3.EndUpdate()
        dr9.Close()
        cn2.Close()

        '-----INVENTORY-----:
        'connect and bind the data
        'Search the datafolder after the Inventory table name
        OpenInventory()

        'Query the database and assign the values to a database, then assign them to a variable
        cn2 = New SQLiteConnection(SQLConnectionString)
        cmd2 = New SQLiteCommand(SqlCommandString, cn2)

        cn2.Open()

        Dim dr4 As SQLiteDataReader = cmd2.ExecuteReader

        Combo4.BeginUpdate()
        Do While dr4.Read

            Combo4.Items.Add(dr4.Item("ItemID"))
        Loop
        Combo4.EndUpdate()
        dr4.Close()
        cn2.Close()

        ' The tax labels copy their captions from Form1 and add " (%)", so both forms show the
        ' same tax names.
        Label16.Text = Form1.Label3.Text & " (%)"
        Label7.Text = Form1.Label15.Text & " (%)"


        'TAX2 ABILITY MANAGEMENT
        'the management of the tax 2 feature is controlled by form1, where it stores this feature in the second tax checkbox
        'check if tax2 is enabled

        If Form1.Label15.Visible Then
            Label7.Visible = True
            Text5.Visible = True

        Else
            Label7.Visible = False
            Text5.Visible = False
            Text5.Text = "0"

        End If
    End Sub

    Private Sub MonthView1_DateSelected(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DateRangeEventArgs) Handles MonthView1.DateSelected

        ' Writes the date part of the picked day to Text4 and hides the calendar again.
        Text4.Text = MonthView1.SelectionStart.Date
        MonthView1.Visible = False

    End Sub


    Private Sub Text1_KeyPress(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles Text1.KeyPress

        Dim KeyAscii As Short
        Dim KeyStatus As Boolean
        Dim SupplyPrice, Percentage As Single

        KeyAscii = Asc(eventArgs.KeyChar)
        KeyStatus = False

        ' When Text1 is empty, every key passes through untouched: no lookup and no price preview.
        If Trim(Text1.Text) <> "" Then

            ' Delete (127), Backspace (8) and Escape (27) turn off autocomplete and the timer
            ' before the text changes. Text1_TextChanged then finds AutoComplete False, does not
            ' re-append the part just erased, and turns both back on at its end.
            If KeyAscii = 127 Or KeyAscii = 8 Or KeyAscii = 27 Then
                'unset the autocomplete function to avoid problems
                AutoComplete = False

                'set the timer controll off
                Timer1.Enabled = False
            End If

            ' Enter (13) loads the item whose ID matches the trimmed, upper-cased text, ignoring
            ' case.
            If KeyAscii = 13 And Not Trim(Text1.Text) = "" Then

                'Search the datafolder after the Inventory table name
                OpenInventory()

                Dim cn1 As New SQLiteConnection(SQLConnectionString)
                Dim cmd As New SQLiteCommand("SELECT * FROM " & TableString & " WHERE upper(itemid) = @ItemID", cn1)

                cmd.Parameters.AddWithValue("@ItemID", Trim(UCase(Text1.Text)))

                cn1.Open()

                Dim dr As SQLiteDataReader = cmd.ExecuteReader

                Do While dr.Read

                    Text2.Text = dr.Item("itemdescription")
                    Text3.Text = dr.Item("supplyprice")
                    Text4.Text = dr.Item("datesupplied")
                    Combo1.Text = dr.Item("Class")
                    Combo2.Text = dr.Item("supplierid")

                    'Pictures
                    If dr.Item("lsa") Then
                        ImgChk2.Visible = True
                        ImgUnChk2.Visible = False
                    Else
                        ImgChk2.Visible = False
                        ImgUnChk2.Visible = True
                    End If

                    'Pictures
                    If (dr.Item("dtq")) Then
                        ImgChk1.Visible = True
                        ImgUnChk1.Visible = False
                        Text11.Visible = False
                        Text13.Visible = False
                        Label12.Visible = False
                        Label20.Visible = False

                        ImgChk2.Visible = False
                        ImgUnChk2.Visible = False
                        Text20.Visible = False
                        Label25.Visible = False
                        Label27.Visible = False

                    Else
                        ImgChk1.Visible = False
                        ImgUnChk1.Visible = True
                        Text11.Visible = True
                        Text13.Visible = True
                        Label12.Visible = True
                        Label20.Visible = True

                        ImgUnChk2.Visible = True
                        Text20.Visible = True
                        Label25.Visible = True
                        Label27.Visible = True
                    End If

                    Text11.Text = ""
                    Text12.Text = dr.Item("invoicepath")
                    Text13.Text = dr.Item("stock")

                    Text20.Text = dr.Item("lsan")
                    Text14.Text = dr.Item("markup")
                    Text8.Text = dr.Item("comm")

                    If dr.Item("weighed") Then
                        ImgChk4.Visible = True
                        ImgUnChk4.Visible = False
                    Else
                        ImgChk4.Visible = False
                        ImgUnChk4.Visible = True
                    End If

                    'these two lines of code mitaged the trigger from a keypressevent but not from an event
                    KeyStatus = True
                    ' Hides the new-item buttons and shows the edit, delete and price buttons for
                    ' the loaded item.
                    Button18.Visible = False
                    Button23.Visible = False
                    Button24.Visible = False
                    Button19.Visible = True
                    Button17.Visible = True
                    Button21.Visible = True
                    Button5.Visible = True
                    'important to unset it as it allows for the text to be edited, part of the different actions steering
                    Text1.ReadOnly = True
                    Text11.Text = "0"

                    ' TIP, SERVICE and MODIFIER items get a locked class and hidden Button2 and
                    ' Button3. Any other class unlocks them again, because a previous item may
                    ' have left them locked.
                    If Trim(UCase(Combo1.Text)) = "TIP" Or Trim(UCase(Combo1.Text)) = "SERVICE" Or Trim(UCase(Combo1.Text)) = "MODIFIER" Then
                        Combo1.Enabled = False
                        Button3.Visible = False
                        Button2.Visible = False
                    Else
                        Combo1.Enabled = True
                        Button3.Visible = True
                        Button2.Visible = True
                    End If

                Loop

                dr.Close()
                cn1.Close()

                If KeyStatus Then

                    OpenMarkup()

                    Dim cn2 As New SQLiteConnection(SQLConnectionString)
                    ' Looks up the loaded item's class in the markup table. The tax values are
                    ' also kept in Tax1EditCheck and Tax2EditCheck.
                    Dim cmd2 As New SQLiteCommand("SELECT * FROM " & TableString & " WHERE upper(Class) = @Class", cn2)

                    cmd2.Parameters.AddWithValue("@Class", Trim(UCase(Combo1.Text)))

                    cn2.Open()

                    Dim dr4 As SQLiteDataReader = cmd2.ExecuteReader

                    Do While dr4.Read

                        Text15.Text = dr4.Item("tax")
                        Tax1EditCheck = Text15.Text

                        ' tax2 is loaded only when the second tax is enabled. When it is disabled,
                        ' Text5 keeps the "0" that Load put there.
                        If Text5.Visible Then
                            Text5.Text = dr4.Item("tax2")
                            Tax2EditCheck = Text5.Text
                        End If

                        If dr4.Item("KitchenPrinter") Then
                            ImgChk5.Visible = True
                            ImgUnChk5.Visible = False
                        Else
                            ImgChk5.Visible = False
                            ImgUnChk5.Visible = True
                        End If

                        If dr4.Item("BarPrinter") Then
                            ImgChk6.Visible = True
                            ImgUnChk6.Visible = False
                        Else
                            ImgChk6.Visible = False
                            ImgUnChk6.Visible = True
                        End If

                    Loop

                    dr4.Close()
                    cn2.Close()

                    OpenSupplier()

                    cn2 = New SQLiteConnection(SQLConnectionString)
                    ' Fills the supplier's web, service and comment fields; with no match they
                    ' keep their previous values.
                    cmd2 = New SQLiteCommand("SELECT * FROM " & TableString & " WHERE upper(supplierid) = @supplierid", cn2)

                    cmd2.Parameters.AddWithValue("@supplierid", Trim(UCase(Combo2.Text)))

                    cn2.Open()

                    Dim dr6 As SQLiteDataReader = cmd2.ExecuteReader

                    Do While dr6.Read

                        Text16.Text = dr6.Item("supplierweb")
                        Text17.Text = dr6.Item("supplierservice")
                        Text18.Text = dr6.Item("Comments")
                    Loop

                    dr6.Close()
                    cn2.Close()

                    'Search the datafolder after the Recipe Deductions table name
                    OpenRecipeDeductions()

                    'empty all fields

                    List2.Items.Clear()
                    List3.Items.Clear()

                    cn2 = New SQLiteConnection(SQLConnectionString)
                    ' Reads the whole recipe deductions table and keeps only the rows whose
                    ' MainItem equals the ID after trimming and upper-casing both. List2 and List3
                    ' are cleared first, so a previous item's rows do not stay.
                    cmd2 = New SQLiteCommand(SqlCommandString, cn2)

                    cn2.Open()
                    Dim dr7 As SQLiteDataReader = cmd2.ExecuteReader

                    List2.BeginUpdate()
                    List3.BeginUpdate()

                    Do While dr7.Read

                        If UCase(Trim((dr7.Item("MainItem")).ToString)) = UCase(Trim(Text1.Text)) Then
                            ' Ingredient and quantity are added together, so index n in List2 and
                            ' List3 always describes the same recipe row.
                            List2.Items.Add(Trim((dr7.Item("RecipeIngredient")).ToString))
                            List3.Items.Add(Trim((dr7.Item("Qty")).ToString))
                        End If
                    Loop

                    List2.EndUpdate()
                    List3.EndUpdate()

                    dr7.Close()
                    cn2.Close()

                End If

                KeyStatus = False

                'set the focus on the description: useful in case we input the previous one in addition (next one)
                Text2.Focus()

            End If

            ' Every key typed into a non-empty Text1 refreshes the selling price preview in Text19
            ' from the current cost and markup. Unlike Button21, this does not require the tax
            ' fields to be numeric.
            If IsNumeric(Text3.Text) AndAlso IsNumeric(Text14.Text) Then

                If Val(Text3.Text) <> 0 Then
                    SupplyPrice = Text3.Text
                Else
                    SupplyPrice = 0.0001
                End If

                Percentage = Text14.Text
                ' Uses the same formula as Button21: a cost of 8 and a markup of 50 give 8 + 8 *
                ' 50 / 100 = 12, shown with Decimals1 places. A cost of 0 is treated as 0.0001.
                Text19.Text = FormatNumber(SupplyPrice + SupplyPrice * Percentage / 100, Decimals1)

            End If

        End If

        ' KeyAscii is never changed above, so the key is written back as it was; Handled is set
        ' only for a zero character.
        eventArgs.KeyChar = Chr(KeyAscii)
        If KeyAscii = 0 Then eventArgs.Handled = True

    End Sub

    Private Sub Text1_TextChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Text1.TextChanged

        'Code to integrate the autocomplete function in the text box
        'This code implies a Timer
        'set the timer controll off
        Timer1.Enabled = False

        If AutoComplete Then

            'unset the autocomplete function to avoid problems
            AutoComplete = False

            If Trim(Text1.Text) <> "" Then

                'Search the databasefolder after the table name
                SQLConnectionString = "Data Source=" & dbpath & ";Password=rm321"

                Dim cn As New SQLiteConnection(SQLConnectionString)
                'Fill the array with the values of the database
                'search all the records after a specified text

                Dim cmd As New SQLiteCommand("SELECT * FROM Inventory WHERE ItemID LIKE @Text1 ORDER BY ItemID", cn)

                ' Prefix search: typing "bu" searches for "BU%". SQLite's LIKE ignores ASCII case
                ' by default, so "Burger" matches too.
                cmd.Parameters.AddWithValue("@Text1", UCase(Text1.Text) & "%")

                cn.Open()

                Dim dr As SQLiteDataReader = cmd.ExecuteReader

                Dim dt As New DataTable(TableString)
                dt.Load(dr)

                BindingSource1.DataSource = dt

                Dim row As DataRowView = BindingSource1.Current

                ' Nothing is completed when no ID starts with the typed text.
                If BindingSource1.Count > 0 Then

                    BindingSource1.MoveFirst()
                    row = BindingSource1.Current

                    'skip all the "DELETED ITEM" items so as to be able to delete different items with the same name "DELETED ITEM"
                    'after it finds a not deleted item or reaches the end of the recordset it stops
                    Do While row.Row("itemid") = "DELETED ITEM"
                        ' Skips over placeholder rows in ID order and stops at the first real ID
                        ' or at the last row. The check after the loop catches the case where only
                        ' placeholder rows matched.
                        If BindingSource1.Position + 1 < BindingSource1.Count Then
                            BindingSource1.MoveNext()
                            row = BindingSource1.Current
                        Else
                            Exit Do
                        End If
                    Loop

                    'write the autocomplete code here, because, there may be cases
                    'in which after exiting the bucle through moving to the end of the recordset
                    'the row is again "DELETED ITEM", in which case it should not be performed as it 'would create
                    'more problems (i.e: continuing whilst the autocomplete is selected with the mouse wheel off the box, causing the focus to switch from it to the mouse
                    row = BindingSource1.Current

                    'perform this instruction only if the items aren't "DELETED ITEM"
                    If row.Row("itemid") <> "DELETED ITEM" Then

                        'Length of actual item column
                        Dim I, J, Diff As Short

                        ' Example: typing "bu" matches "Burger", so I = 6, J = 2 and Diff = 4. The
                        ' last four characters, "rger", are appended, which gives "burger" and
                        ' keeps the case the user typed.
                        I = Len(row.Row("itemid"))

                        'Length of written item column (what appears, even if it's still the not the actual item string)
                        J = Len(Text1.Text)

                        'Difference between the two
                        Diff = I - J

                        'Place at the end of the string the difference between the actual string and what already appeared on screen
                        'This way you can autocomplete the string
                        Text1.Text = Text1.Text & Microsoft.VisualBasic.Right(row.Row("itemid"), Diff)

                        'Represent the missing part of the string as selected:
                        'for this purpose write the standarised code (The selection length's length is the same as the one of the actual written user string)
                        'to select a string:
                        '.start at the "native" string length
                        '.end at the end of the string
                        Text1.SelectionStart = J
                        Text1.SelectionLength = Diff

                    End If
                End If

                dr.Close()
                cn.Close()

            End If

        End If

        'set the autocomplete function to true, look at setup
        If AutoCompleteSetting Then
            AutoComplete = True
        End If

        'set the timer controll back on
        Timer1.Enabled = True

    End Sub

    ''' <summary>
    ''' Delete does not raise KeyPress, so it turns completion off here in a non-empty completing
    ''' field.
    ''' </summary>
    Private Sub Completing_KeyDown(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyEventArgs) Handles Text1.KeyDown, Combo1.KeyDown, Combo2.KeyDown
        If eventArgs.KeyCode = System.Windows.Forms.Keys.Delete And Trim(CType(eventSender, Control).Text) <> "" Then
            AutoComplete = False
        End If
    End Sub

End Class
