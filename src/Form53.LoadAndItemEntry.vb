Imports Microsoft.VisualBasic.Compatibility

Partial Friend Class Form53
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Clicking the picture behind slot 24 runs the same handler as its image, so both parts of the
    ''' slot act alike.
    ''' </summary>
    Private Sub PicCom24_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles PicCom24.Click
        Call ImgCom24_Click(ImgCom24, New System.EventArgs())
    End Sub

    Private Sub Form53_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load

        ' Timer1 keeps the three order lists scrolled together, checking every 500 ms.
        Timer1.Interval = 500
        Timer1.Enabled = True

        ' Compact layout, used only when SmallScreen equals 600: it restyles the buttons and moves
        ' or shrinks controls before the form is centred.
        If SmallScreen = 600 Then

            'remove all buttons' back color
            Button2.BackgroundImage = Nothing
            Button2.FlatStyle = FlatStyle.Standard
            Button2.ForeColor = Color.Black
            Button2.Font = New Drawing.Font("Tahoma", 8)
            Button2.Size = New System.Drawing.Size(60, 50)

            Button5.BackgroundImage = Nothing
            Button5.FlatStyle = FlatStyle.Standard
            Button5.ForeColor = Color.Black
            Button5.Font = New Drawing.Font("Tahoma", 8)
            Button5.Size = New System.Drawing.Size(55, 35)


            Button6.BackgroundImage = Nothing
            Button6.FlatStyle = FlatStyle.Standard
            Button6.ForeColor = Color.Black
            Button6.Font = New Drawing.Font("Tahoma", 8)
            Button6.Size = New System.Drawing.Size(55, 35)


            Button7.BackgroundImage = Nothing
            Button7.FlatStyle = FlatStyle.Standard
            Button7.ForeColor = Color.Black
            Button7.Font = New Drawing.Font("Tahoma", 8)
            Button7.Size = New System.Drawing.Size(55, 35)


            Button8.BackgroundImage = Nothing
            Button8.FlatStyle = FlatStyle.Standard
            Button8.ForeColor = Color.Black
            Button8.Font = New Drawing.Font("Tahoma", 8)
            Button8.Size = New System.Drawing.Size(55, 35)


            Button13.BackgroundImage = Nothing
            Button13.FlatStyle = FlatStyle.Standard
            Button13.ForeColor = Color.Black
            Button13.Font = New Drawing.Font("Tahoma", 8)
            Button13.Size = New System.Drawing.Size(55, 35)


            Button14.BackgroundImage = Nothing
            Button14.FlatStyle = FlatStyle.Standard
            Button14.ForeColor = Color.Black
            Button14.Font = New Drawing.Font("Tahoma", 8)
            Button14.Size = New System.Drawing.Size(55, 35)


            Button25.BackgroundImage = Nothing
            Button25.FlatStyle = FlatStyle.Standard
            Button25.ForeColor = Color.Black
            Button25.Font = New Drawing.Font("Tahoma", 8)
            Button25.Size = New System.Drawing.Size(55, 35)


            Button26.BackgroundImage = Nothing
            Button26.FlatStyle = FlatStyle.Standard
            Button26.ForeColor = Color.Black
            Button26.Font = New Drawing.Font("Tahoma", 8)
            Button26.Size = New System.Drawing.Size(55, 35)

            Button27.BackgroundImage = Nothing
            Button27.FlatStyle = FlatStyle.Standard
            Button27.ForeColor = Color.Black
            Button27.Font = New Drawing.Font("Tahoma", 8)
            Button27.Size = New System.Drawing.Size(55, 35)


            Button28.BackgroundImage = Nothing
            Button28.FlatStyle = FlatStyle.Standard
            Button28.ForeColor = Color.Black
            Button28.Font = New Drawing.Font("Tahoma", 8)
            Button28.Size = New System.Drawing.Size(55, 35)


            Button35.BackgroundImage = Nothing
            Button35.FlatStyle = FlatStyle.Standard
            Button35.ForeColor = Color.Black
            Button35.Font = New Drawing.Font("Tahoma", 8)
            Button35.Size = New System.Drawing.Size(60, 35)

            ' Frame4 grows 20 px wider and moves 20 px left, so its right edge stays where it was.
            Frame4.Width = Frame4.Width + 20
            Frame4.Left = Frame4.Left - 20
            Frame4.Height = Frame4.Height - 10

            Frame5.Top = Frame5.Top - 10
            Frame5.Height = Frame5.Height - 12

            Button31.Top = Button31.Top - 5
            Button30.Top = Button30.Top - 5


            Frame3.Top = Frame3.Top - 22
            Frame3.Height = Frame3.Height - 67

            Button15.Top = Button15.Top - 5
            Button16.Top = Button16.Top - 5
            Button17.Top = Button17.Top - 5
            Button18.Top = Button18.Top - 5
            Button19.Top = Button19.Top - 5
            Button20.Top = Button20.Top - 5
            Button21.Top = Button21.Top - 5
            Button22.Top = Button22.Top - 5
            Button23.Top = Button23.Top - 5
            Button24.Top = Button24.Top - 5

            Button15.Left = Button15.Left + 10
            Button16.Left = Button16.Left + 10
            Button17.Left = Button17.Left + 10
            Button18.Left = Button18.Left + 10
            Button19.Left = Button19.Left + 10
            Button20.Left = Button20.Left + 10
            Button21.Left = Button21.Left + 10
            Button22.Left = Button22.Left + 10
            Button23.Left = Button23.Left + 10
            Button24.Left = Button24.Left + 10

            ' After shrinking to 55 px wide, each button in this row moves 25 px further left than
            ' the one before it. Traced: Button6 moves +75, Button7 +50, Button8 +25, Button27 0,
            ' Button26 −25, Button14 −50, Button25 −75 and Button13 −100, which closes the gaps
            ' the narrower buttons leave.
            Button6.Left = Button6.Left - 5 + 80
            Button7.Left = Button7.Left - 30 + 80
            Button8.Left = Button8.Left - 55 + 80

            Button27.Left = Button27.Left - 80 + 80
            Button26.Left = Button26.Left - 105 + 80
            Button14.Left = Button14.Left - 130 + 80
            Button25.Left = Button25.Left - 155 + 80
            Button13.Left = Button13.Left - 180 + 80

            ' Button32 and Button33 are placed from the already-shifted Button6 and Button13, so
            ' these lines must stay after the row shifts above. Moving them earlier would set them
            ' from the old positions.
            Button32.Top = Button32.Top - 66
            Button33.Top = Button33.Top - 66
            Button32.Left = Button6.Left - 50
            Button33.Left = Button13.Left + 60

            ' Button35 takes Button2's left edge only after Button2 has moved 20 px, so the two
            ' stay aligned in one column.
            Button2.Left = Button2.Left + 20
            Button35.Left = Button2.Left

            Button2.Top = Button2.Top - 62
            Button35.Top = Button35.Top - 60

            ' Controls higher on the form move up by different amounts (105 down to 70 px) to fill
            ' the space freed by the shorter frames and lists.
            Text2.Top = Text2.Top - 105
            Label8.Top = Label8.Top - 100
            Button28.Top = Button28.Top - 95
            Text7.Top = Text7.Top - 85
            Label9.Top = Label9.Top - 85
            Text4.Top = Text4.Top - 85
            Label6.Top = Label6.Top - 85
            Text3.Top = Text3.Top - 78
            Label1.Top = Label1.Top - 78
            Text1.Top = Text1.Top - 70
            Label2.Top = Label2.Top - 70

            List1.Height = List1.Height - 40
            List2.Height = List2.Height - 40
            List3.Height = List3.Height - 40

            Button5.Height = Button5.Height - 10
            Button5.Top = Button5.Top - 80
            Button37.Top = Button37.Top - 15
            Button29.Top = Button29.Top - 15
            Button34.Top = Button34.Top - 15
            Button12.Top = Button12.Top - 15
            Button11.Top = Button11.Top - 15
            Button10.Top = Button10.Top - 15
            Button9.Top = Button9.Top - 15

            Label23.Top = Label23.Top - 105
            ImgUnChk3.Top = ImgUnChk3.Top - 105
            ImgChk3.Top = ImgChk3.Top - 105
            Button4.Left = Button4.Left - 8
            ' The height is set before CenterForm runs, so centring uses the final compact size.
            Me.Height = 600


        End If
        ' CenterForm runs for both layouts, after any resizing.
        CenterForm(Me)

        ' The form starts as a new order rather than a view of an existing one. Text1_KeyPress
        ' checks vieword before adding a line.
        vieword = False
        ' The salesperson is written before the table name on purpose. Setting Text3 fires
        ' Text3_TextChanged, which overwrites Text4 with the waiter stored for that table, if
        ' there is one.
        Text4.Text = salesperson
        MenuNum = 1
        Text3.Text = Trim(tn)
        ' k is the line number the next added item will get. It starts at 1 for an empty order.
        k = 1

        ' List1 to List5 are parallel columns of one order: line number, quantity, description,
        ' item code and printer route. They are always cleared together.
        List1.Items.Clear()
        List2.Items.Clear()
        List3.Items.Clear()
        List4.Items.Clear()
        List5.Items.Clear()

        RefreshSubMenuButtons()
        ' The query text comes from SqlCommandString, which is read only after OpenSetup6 has run.
        OpenSetup6()

        Dim cn2 = New SQLite.SQLiteConnection(SQLConnectionString)

        Dim cm2 = New SQLite.SQLiteCommand(SqlCommandString, cn2)

        cn2.Open()

        Dim ds2 As SQLite.SQLiteDataReader = cm2.ExecuteReader

        Dim WaiterCopy As Boolean

        ' Only the first setup row is read. If the table is empty, WaiterCopy stays False and the
        ' waiter copy is shown as off.
        While ds2.Read
            CompressedReceipt = ds2("CompressReceipt")

            WaiterCopy = ds2("WaiterCopy")

            Exit While
        End While

        ds2.Close()

        cn2.Close()

        ' The setting is applied by calling the click handler of the opposite image, so the normal
        ' toggle code sets the visual state.
        If WaiterCopy Then
            'show waiter copy on
            Call ImgUnChk3_Click(ImgUnChk3, New System.EventArgs())
        Else
            'show waiter copy off
            Call ImgChk3_Click(ImgChk3, New System.EventArgs())
        End If

    End Sub

    ''' <summary>
    ''' A quick button is shown for every LblComN whose caption differs from its default "ButtonN"
    ''' text. Button30 and Button31 appear only if at least one such slot was shown.
    ''' </summary>
    Private Sub ShowFullOrderButtons()

        Dim Clicked As Boolean

        If LblCom1.Text <> "Button1" Then
            Call ShowQuickButton1()
            Clicked = True
        End If

        If LblCom2.Text <> "Button2" Then
            Call ShowQuickButton2()
            Clicked = True
        End If

        If LblCom3.Text <> "Button3" Then
            Call ShowQuickButton3()
            Clicked = True
        End If

        If LblCom4.Text <> "Button4" Then
            Call ShowQuickButton4()
            Clicked = True
        End If

        If LblCom5.Text <> "Button5" Then
            Call ShowQuickButton5()
            Clicked = True
        End If

        If LblCom6.Text <> "Button6" Then
            Call ShowQuickButton6()
            Clicked = True
        End If

        If LblCom7.Text <> "Button7" Then
            Call ShowQuickButton7()
            Clicked = True
        End If


        If LblCom8.Text <> "Button8" Then
            Call ShowQuickButton8()
            Clicked = True
        End If

        If LblCom9.Text <> "Button9" Then
            Call ShowQuickButton9()
            Clicked = True
        End If

        If LblCom10.Text <> "Button10" Then
            Call ShowQuickButton10()
            Clicked = True
        End If

        If LblCom11.Text <> "Button11" Then
            Call ShowQuickButton11()
            Clicked = True
        End If

        If LblCom12.Text <> "Button12" Then
            Call ShowQuickButton12()
            Clicked = True
        End If

        If LblCom13.Text <> "Button13" Then
            Call ShowQuickButton13()
            Clicked = True
        End If

        If LblCom14.Text <> "Button14" Then
            Call ShowQuickButton14()
            Clicked = True
        End If

        If LblCom15.Text <> "Button15" Then
            Call ShowQuickButton15()
            Clicked = True
        End If

        If LblCom16.Text <> "Button16" Then
            Call ShowQuickButton16()
            Clicked = True
        End If

        If LblCom17.Text <> "Button17" Then
            Call ShowQuickButton17()
            Clicked = True
        End If

        If LblCom18.Text <> "Button18" Then
            Call ShowQuickButton18()
            Clicked = True
        End If

        If LblCom19.Text <> "Button19" Then
            Call ShowQuickButton19()
            Clicked = True
        End If

        If LblCom20.Text <> "Button20" Then
            Call ShowQuickButton20()
            Clicked = True
        End If

        If LblCom21.Text <> "Button21" Then
            Call ShowQuickButton21()
            Clicked = True
        End If

        If LblCom22.Text <> "Button22" Then
            Call ShowQuickButton22()
            Clicked = True
        End If

        If LblCom23.Text <> "Button23" Then
            Call ShowQuickButton23()
            Clicked = True
        End If

        If LblCom24.Text <> "Button24" Then
            Call ShowQuickButton24()
            Clicked = True
        End If

        ' Clicked stays False when all 24 labels keep their default captions, so Button30 and
        ' Button31 keep their current visibility.
        If Clicked = True Then
            Button30.Visible = True
            Button31.Visible = True
        End If

    End Sub

    ''' <summary>
    ''' Clicking any of the three lists selects the same row in the other two. Text2 shows the
    ''' 1-based line, so index 2 shows "3". With no selection, the index is −1 and Text2 shows "0".
    ''' </summary>
    Private Sub List1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles List1.Click
        List2.SelectedIndex = List1.SelectedIndex
        List3.SelectedIndex = List1.SelectedIndex
        Text2.Text = List1.SelectedIndex + 1
    End Sub

    Private Sub List2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles List2.Click
        List1.SelectedIndex = List2.SelectedIndex
        List3.SelectedIndex = List2.SelectedIndex
        Text2.Text = List2.SelectedIndex + 1

    End Sub

    Private Sub List3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles List3.Click
        List2.SelectedIndex = List3.SelectedIndex
        List1.SelectedIndex = List3.SelectedIndex
        Text2.Text = List3.SelectedIndex + 1

    End Sub

    ''' <summary>
    ''' x holds the last top index copied. List3 drives scrolling, and List1 and List2 are updated
    ''' only when its top index has changed since the last tick.
    ''' </summary>
    Private Sub Timer1_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer1.Tick
        Dim n As Integer
        n = List3.TopIndex
        If n <> x Then
            List2.TopIndex = n
            List1.TopIndex = n
            x = n
        End If
    End Sub
    Private Sub Text1_TextChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Text1.TextChanged

        ' AutoComplete acts as a re-entry guard. Writing the completed code into Text1 below fires
        ' this handler again, and the nested call finds the flag False and skips the lookup.
        If AutoComplete Then

            AutoComplete = False

            ' An empty or blank box triggers no lookup.
            If Trim(Text1.Text) = "" Then

            Else
                OpenInventory()

                Dim m As Short
                Dim n As Short
                Dim i As Short

                Dim cn2 = New SQLite.SQLiteConnection(SQLConnectionString)

                Dim cm2 = New SQLite.SQLiteCommand(SqlCommandString, cn2)

                cn2.Open()

                Dim ds2 As SQLite.SQLiteDataReader = cm2.ExecuteReader

                While ds2.Read

                    ' The first inventory row, in reader order, whose ItemID starts with the typed
                    ' text (ignoring case) wins. Example: "BE" against "BEER1" gives n=5, i=2 and
                    ' m=3. Text1 becomes "BEER1" with characters 3 to 5 selected, so the next
                    ' keystroke replaces the suggested tail. The appended part keeps the stored
                    ' ItemID's case.
                    If UCase(Text1.Text) = UCase(Strings.Left(ds2("ItemID").ToString, Len(Text1.Text))) Then
                        n = Len(ds2("ItemID").ToString)
                        i = Len(Text1.Text)
                        m = n - i
                        Text1.Text = Text1.Text & Strings.Right(ds2("ItemID").ToString, m)
                        Text1.SelectionStart = i
                        Text1.SelectionLength = m
                        Exit While
                    End If


                End While

                ds2.Close()
                cn2.Close()

            End If

        End If

        ' The flag is turned back on only when the AutoCompleteSetting option is on. If the option
        ' is off, completion stays disabled after the first pass.
        If AutoCompleteSetting Then
            AutoComplete = True
        End If


    End Sub
    ''' <summary>
    ''' Pressing Enter with both an item code and a quantity adds one order line. The item is looked
    ''' up in inventory, low stock is reported, the printer route is built from the item's class,
    ''' and the code box is reset.
    ''' </summary>
    Public Sub Text1_KeyPress(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles Text1.KeyPress
        Dim keyascii As Short = Asc(eventArgs.KeyChar)

        Dim itemmessage As String
        Dim TempArray(10) As String
        Dim itemfound As Boolean
        Dim Stock As Single
        Dim LineQty As Single
        Dim Ok As Boolean

        itemmessage = "No such item in inventory ! Would you like to insert this item in inventory now?"
        itemfound = False

        If Trim(Text1.Text) <> "" Then

            ' Delete (127), Backspace (8) and Escape turn completion off. KeyPress fires before
            ' TextChanged, so deleting a suggested tail does not bring it straight back.
            If (keyascii = 127 Or keyascii = 8 Or keyascii = System.Windows.Forms.Keys.Escape) Then
                AutoComplete = False
            End If
            'activate button and add itemdescription and supply price to the list if they enter in the itemid in inventory

            If keyascii = System.Windows.Forms.Keys.Enter And (Trim(Text1.Text) <> "") And (Trim(Text7.Text) <> "") Then
                If vieword Then
                    Button2.Visible = True
                    Button28.Text = "Delete a Line"
                    k = 1
                    List1.Items.Clear()
                    List2.Items.Clear()
                    List3.Items.Clear()
                    List4.Items.Clear()
                    List5.Items.Clear()
                    Text2.Text = ""
                    Text7.Text = "1"
                    vieword = False
                End If
                OpenInventory()

                Dim cn2 = New SQLite.SQLiteConnection(SQLConnectionString)

                ' The code is trimmed and upper-cased for the query, and the loop checks the match
                ' again with both sides trimmed and upper-cased.
                Dim cm = New SQLite.SQLiteCommand("SELECT * FROM Inventory WHERE ItemID = @Text1", cn2)

                cm.Parameters.AddWithValue("@Text1", Trim(UCase(Text1.Text)))

                cn2.Open()

                Dim ds As SQLite.SQLiteDataReader = cm.ExecuteReader
                Try

                While ds.Read
                    If Trim(UCase(Text1.Text)) = Trim(UCase(ds("ItemID").ToString)) Then
                        TempArray(0) = ds("itemdescription").ToString
                        ' A supply price that reads as zero or non-numeric is stored as 0.0001
                        ' instead of 0.
                        If Val(ds("supplyprice").ToString) <> 0 Then
                            TempArray(1) = ds("supplyprice").ToString
                        Else
                            TempArray(1) = 0.0001
                        End If

                        TempArray(2) = ds("Class").ToString

                        TempArray(4) = ds("stock").ToString

                        ' The low-stock warning uses the item's lsa flag and its lsan threshold.
                        ' It only informs and does not block the line.
                        If ds("lsa").ToString And ds("stock") <= ds("lsan").ToString Then
                            MsgBox("Your stock is low for this item ! You have only " & ds("stock").ToString & " qty. of this item left! Please go to the Low stock report to find out about other items you may be running low on!", MsgBoxStyle.Information, "LOW STOCK !")
                        End If

                        ' When dtq reads "False", quantity is tracked, and a stock of zero or less
                        ' gets a stronger warning.
                        If ds("dtq").ToString = "False" And ds("stock") <= 0 Then
                            MsgBox("Your stock quantity is " & ds("stock").ToString & " for this item!" & vbNewLine & "Please go to ""Inventory"" and add quantity for" & vbNewLine & "this item or mark it as ""Do not track quantity""!", MsgBoxStyle.Information, "LOW STOCK !")
                        End If

                        Single.TryParse(TempArray(4), Stock)

                        If Not Single.TryParse(Text7.Text, LineQty) Then
                            Ok = True
                        ElseIf ds("dtq").ToString Then
                            Ok = False
                        Else
                            If Stock < LineQty Then
                                Ok = True
                            Else
                                Ok = False
                            End If
                        End If

                        TempArray(5) = ds("supplierid").ToString

                        itemfound = True
                        Exit While
                    End If
                End While
                ds.Close()

                OpenMarkup()

                ' The markup table named by TableString is searched by class with both sides
                ' upper-cased, and the same connection is reused after the first reader is closed.
                cm = New SQLite.SQLiteCommand("SELECT * FROM " & TableString & " WHERE upper(Class) = @Class", cn2)

                cm.Parameters.AddWithValue("@Class", (Trim(UCase(TempArray(2)))))

                Dim ds2 As SQLite.SQLiteDataReader = cm.ExecuteReader

                ' Route letters are appended for each matching row: K for kitchen, B for bar and R
                ' for receipt. A class sent to the kitchen and the receipt printer gives "KR". If
                ' several rows match, their letters are concatenated.
                While ds2.Read
                    If ds2("KitchenPrinter") Then
                        TempArray(6) = TempArray(6) & "K"
                    End If

                    If ds2("BarPrinter") Then
                        TempArray(6) = TempArray(6) & "B"
                    End If

                    If ds2("ReceiptPrinter") Then
                        TempArray(6) = TempArray(6) & "R"
                    End If

                End While

                ds2.Close()

                Finally
                    ds.Close()
                    cn2.Close()
                End Try

                ' A line is added only when the item was found and the stock check passed. All
                ' five lists receive one entry each, so their indexes stay aligned.
                If itemfound Then
                    If Not Ok Then
                        List1.Items.Add(CStr(k))
                        List2.Items.Add(Text7.Text)
                        List3.Items.Add(TempArray(0))
                        List4.Items.Add(Trim(UCase(Text1.Text)))
                        ' A MODIFIER line copies the route of the line above it, so it prints
                        ' wherever its parent item prints. For example, it gets "B" after a bar
                        ' drink. As the first line of an order, it uses its own class route.
                        If TempArray(2) = "MODIFIER" And List5.Items.Count > 0 Then
                            List5.Items.Add(VB6.GetItemString(List5, List5.Items.Count - 1))
                        Else
                            List5.Items.Add(Trim(UCase(TempArray(6))))
                        End If
                        k = k + 1
                    End If
                Else
                    ' An unknown code offers to open Form2, with the typed code filled in, so the
                    ' item can be created in inventory.
                    If msgboxYN(itemmessage, "Yes", "No", False) = "vbYes" Then

                        With Form2
                            .Text1.Text = Text1.Text
                            .Show()
                            .Activate()
                            .Text2.Focus()
                        End With

                    End If

                End If
                ' Whatever the outcome, the code box is emptied and the quantity goes back to 1,
                ' ready for the next item.
                itemfound = False
                Text1.Text = ""
                Text7.Text = "1"
            End If
        End If

        eventArgs.KeyChar = Chr(keyascii)
        If keyascii = 0 Then
            eventArgs.Handled = True
        End If
    End Sub
    ''' <summary>
    ''' Each change of table name scans the table grid for an exact, case-sensitive match with the
    ''' trimmed text and loads that table's waiter into Text4. With no match, Text4 keeps its
    ''' previous value.
    ''' </summary>
    Private Sub Text3_TextChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Text3.TextChanged

        OpenTableGrid()

        Dim cn2 = New SQLite.SQLiteConnection(SQLConnectionString)

        Dim cm2 = New SQLite.SQLiteCommand(SqlCommandString, cn2)

        cn2.Open()

        Dim ds2 As SQLite.SQLiteDataReader = cm2.ExecuteReader

        While ds2.Read

            If (ds2("tablename").ToString) = Trim(Text3.Text) Then

                Text4.Text = ds2("waiter").ToString

                Exit While
            End If

        End While

        ds2.Close()

        cn2.Close()

    End Sub

    ''' <summary>
    ''' Enter in the quantity box, with a numeric quantity and a code present, sends a synthetic
    ''' Enter (character 13) to Text1_KeyPress. The line is then added exactly as if Enter had been
    ''' pressed in the code box.
    ''' </summary>
    Private Sub Text7_KeyPress(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles Text7.KeyPress
        Dim keyascii As Short = Asc(eventArgs.KeyChar)
        eventArgs.KeyChar = Chr(keyascii)
        If (Trim(Text1.Text) <> "") And IsNumeric(Text7.Text) AndAlso (keyascii = System.Windows.Forms.Keys.Enter And (Trim(Text1.Text) <> "")) Then
            Call Text1_KeyPress(Text1, New System.Windows.Forms.KeyPressEventArgs(ChrW(Keys.Return)))
        End If

    End Sub

    ''' <summary>
    ''' All eight modifier buttons and the Button32/33 pair are hidden first. Only modifiers linked
    ''' to the current MainSubMenu are then added back.
    ''' </summary>
    Private Sub RefreshModifiers()

        HideModifierButton77()
        HideModifierButton78()
        HideModifierButton79()
        HideModifierButton80()
        HideModifierButton81()
        HideModifierButton82()
        HideModifierButton83()
        HideModifierButton84()
        Button32.Visible = False
        Button33.Visible = False

        Dim Clicked As Boolean

        OpenModifiers()

        Dim cn2 = New SQLite.SQLiteConnection(SQLConnectionString)

        ' The menu name is compared trimmed and upper-cased on both sides, so spacing and case in
        ' the stored Menu column do not matter.
        Dim cm2 = New SQLite.SQLiteCommand("SELECT * FROM " & TableString & " WHERE UPPER(TRIM(Menu))=@SubMenu", cn2)

        cm2.Parameters.AddWithValue("@SubMenu", UCase(Trim(MainSubMenu)))

        cn2.Open()

        Dim ds2 As SQLite.SQLiteDataReader = cm2.ExecuteReader

        While ds2.Read

            ' Rows whose modifier is "none", in any case, are skipped.
            If Trim(LCase(ds2("modifier").ToString)) <> "none" Then

                ' Clicked becomes True for every modifier added, whatever AddModifierButton
                ' returns. A True result also ends the loop, so no further modifiers are added
                ' after it.
                If AddModifierButton(Trim(ds2("modifier").ToString)) Then
                    Clicked = True
                    Exit While
                Else
                    Clicked = True
                End If
            End If

        End While

        ds2.Close()

        cn2.Close()

        ' Button32 and Button33 appear only when at least one real modifier exists for the
        ' submenu.
        If Clicked = True Then
            Button32.Visible = True
            Button33.Visible = True
        End If


    End Sub

    ''' <summary>
    ''' Hiding a submenu button also restores the white text and shared background from PictureBox1,
    ''' and sets its caption to "none".
    ''' </summary>
    Private Sub HideSubMenuButton24()
        Button24.ForeColor = Color.White
        Button24.BackgroundImage = PictureBox1.Image
        Button24.Visible = False
        Button24.Text = "none"
    End Sub

    Private Sub HideSubMenuButton18()
        Button18.ForeColor = Color.White
        Button18.BackgroundImage = PictureBox1.Image
        Button18.Visible = False
        Button18.Text = "none"
    End Sub

    Private Sub HideSubMenuButton17()
        Button17.ForeColor = Color.White
        Button17.BackgroundImage = PictureBox1.Image
        Button17.Visible = False
        Button17.Text = "none"
    End Sub

    Private Sub HideSubMenuButton20()
        Button20.ForeColor = Color.White
        Button20.BackgroundImage = PictureBox1.Image
        Button20.Visible = False
        Button20.Text = "none"
    End Sub

    Private Sub HideSubMenuButton19()
        Button19.ForeColor = Color.White
        Button19.BackgroundImage = PictureBox1.Image
        Button19.Visible = False
        Button19.Text = "none"
    End Sub

    Private Sub HideSubMenuButton21()
        Button21.ForeColor = Color.White
        Button21.BackgroundImage = PictureBox1.Image
        Button21.Visible = False
        Button21.Text = "none"
    End Sub

    Private Sub HideSubMenuButton22()
        Button22.ForeColor = Color.White
        Button22.BackgroundImage = PictureBox1.Image
        Button22.Visible = False
        Button22.Text = "none"
    End Sub

    Private Sub HideSubMenuButton23()
        Button23.ForeColor = Color.White
        Button23.BackgroundImage = PictureBox1.Image
        Button23.Visible = False
        Button23.Text = "none"
    End Sub

    ''' <summary>
    ''' Showing a submenu button restores its standard look and returns focus to Text1, so the
    ''' operator can keep typing item codes.
    ''' </summary>
    Private Sub ShowSubMenuButton24()
        Button24.Visible = True
        Button24.ForeColor = Color.White
        Button24.BackgroundImage = PictureBox1.Image
        Text1.Focus()
    End Sub

    Private Sub ShowSubMenuButton18()
        Button18.Visible = True
        Button18.ForeColor = Color.White
        Button18.BackgroundImage = PictureBox1.Image
        Text1.Focus()
    End Sub

    Private Sub ShowSubMenuButton17()
        Button17.Visible = True
        Button17.ForeColor = Color.White
        Button17.BackgroundImage = PictureBox1.Image
        Text1.Focus()
    End Sub

End Class
